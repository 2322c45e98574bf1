''' <summary>
''' «Расширенный фильтр» of the payments register (FrmMDI_OPLATA). OK keeps the conditions in the
''' Shared p* fields RefreshOplata reads: the checked lists hold only the chosen codes, "" / -1 / 0
''' mean "any".
''' </summary>
Public Class FrmMDI_OPLATA_FILTER
    Inherits System.Windows.Forms.Form

    Public Shared pDirection As String = ""
    Public Shared pChkLstBoxKVALP As New CheckedListBox
    Public Shared pChkLstBoxKVALK As New CheckedListBox
    Public Shared pChkLstBoxKODOP As New CheckedListBox
    Public Shared pChkLstBoxUK As New CheckedListBox
    Public Shared pChkLstBoxVidUslug As New CheckedListBox
    Public Shared pDREF_C As String = ""
    Public Shared pDREF_PO As String = ""
    Public Shared pD_PLAT_C As String = ""
    Public Shared pD_PLAT_PO As String = ""
    Public Shared pD_LOAD_C As String = ""
    Public Shared pD_LOAD_PO As String = ""
    Public Shared pSUMP_C As String = ""
    Public Shared pSUMP_PO As String = ""
    Public Shared pSUMK_C As String = ""
    Public Shared pSUMK_PO As String = ""
    ''' <summary>0 - any, 1 - with, 2 - without the sign of the non-resident's investment income.</summary>
    Public Shared pPRIZ_OUT As Integer = 0
    ''' <summary>-1 - any, 0 - transit, 1 - current account.</summary>
    Public Shared pTypeSchet As Integer = -1
    Public Shared pInPart As String = ""

    Public Accepted As Boolean = False

    Private cmbNaprav As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Private lstKVALP As New CheckedListBox With {.CheckOnClick = True}
    Private lstKVALK As New CheckedListBox With {.CheckOnClick = True}
    Private lstKODOP As New CheckedListBox With {.CheckOnClick = True}
    Private lstUK As New CheckedListBox With {.CheckOnClick = True}
    Private lstVidUslug As New CheckedListBox With {.CheckOnClick = True}
    Private tb(9) As TextBox
    Private cmbPRIZ_OUT As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Private cmbTypeSchet As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Private tbInPart As New TextBox
    Friend WithEvents btnOK As New Button With {.Text = "Применить"}
    Friend WithEvents btnClear As New Button With {.Text = "Очистить"}
    Friend WithEvents btnCancel As New Button With {.Text = "Отмена", .DialogResult = DialogResult.Cancel}

    ''' <summary>True when no condition is set: the register then shows all payments.</summary>
    Public ReadOnly Property IsEmptyFilter As Boolean
        Get
            Return pDirection = "" AndAlso pChkLstBoxKVALP.Items.Count = 0 AndAlso pChkLstBoxKVALK.Items.Count = 0 AndAlso
                   pChkLstBoxKODOP.Items.Count = 0 AndAlso pChkLstBoxUK.Items.Count = 0 AndAlso pChkLstBoxVidUslug.Items.Count = 0 AndAlso
                   (pDREF_C & pDREF_PO & pD_PLAT_C & pD_PLAT_PO & pD_LOAD_C & pD_LOAD_PO & pSUMP_C & pSUMP_PO & pSUMK_C & pSUMK_PO & pInPart) = "" AndAlso
                   pPRIZ_OUT = 0 AndAlso pTypeSchet = -1
        End Get
    End Property

    Public Sub New()
        Dim captions() As String = {"Дата проверки с", "по", "Дата платежа с", "по", "Дата загрузки с", "по", "Сумма в валюте отправителя с", "по", "Сумма в валюте получателя с", "по"}
        Me.Text = "Расширенный фильтр"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(780, 520)
        Me.CancelButton = btnCancel

        AddLabeled("Направление", cmbNaprav, 8, 8, 200, 21)
        AddLabeled("Валюта отправителя", lstKVALP, 8, 56, 250, 120)
        AddLabeled("Валюта получателя", lstKVALK, 264, 56, 250, 120)
        AddLabeled("Коды видов операций", lstKODOP, 520, 56, 250, 120)
        AddLabeled("Учтённые контракты (УК)", lstUK, 8, 200, 250, 100)
        AddLabeled("Виды услуг", lstVidUslug, 264, 200, 250, 100)
        For i As Integer = 0 To 9
            tb(i) = New TextBox
            AddLabeled(captions(i), tb(i), 8 + 260 * (i Mod 2), 324 + 32 * (i \ 2), 160, 20)
        Next
        AddLabeled("Инвестиционная прибыль", cmbPRIZ_OUT, 520, 324, 200, 21)
        AddLabeled("Тип счёта", cmbTypeSchet, 520, 364, 200, 21)
        AddLabeled("Наименование контрагента", tbInPart, 520, 404, 250, 20)
        btnClear.SetBounds(496, 488, 88, 23)
        btnOK.SetBounds(588, 488, 88, 23)
        btnCancel.SetBounds(680, 488, 88, 23)
        Me.Controls.AddRange(New Control() {btnClear, btnOK, btnCancel})
    End Sub

    Private Sub AddLabeled(ByVal pCaption As String, ByVal pControl As Control, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer)
        Me.Controls.Add(New Label With {.Text = pCaption, .Location = New Point(x, y), .AutoSize = True})
        pControl.SetBounds(x, y + 16, w, h)
        Me.Controls.Add(pControl)
    End Sub

    Private Sub FrmMDI_OPLATA_FILTER_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim cmb As New ComboBox
        Dim ds As New DataSet

        cmbNaprav.Items.Add("< все >")
        VK.Read_DIRECTION(cmbNaprav, Format(Date.Today, "dd.MM.yyyy"), Name, False)
        VK.VALWRead(cmb)
        VK.FillChkLstNameValw(cmb, lstKVALP)
        VK.FillChkLstNameValw(cmb, lstKVALK)
        VK.Read_VIDOP_ForCheckedListBox(lstKODOP, Format(Date.Today, "dd.MM.yyyy"))
        cmb.Items.Clear()
        VK.Read_VID_USLUG_DS(cmb, ds, Format(Date.Today, "dd.MM.yyyy"))
        For Each item As Object In cmb.Items
            lstVidUslug.Items.Add(item)
        Next
        If FFrmMain.cmbUK.DataSource IsNot Nothing Then
            For Each row As DataRow In CType(FFrmMain.cmbUK.DataSource, DataTable).Rows
                lstUK.Items.Add(row("N_PS").ToString)
            Next
        End If
        cmbPRIZ_OUT.Items.AddRange(New Object() {"< все >", "Есть", "Нет"})
        cmbTypeSchet.Items.AddRange(New Object() {"< все >", "Транзитный", "Основной"})

        ' Условия, заданные ранее
        cmbNaprav.SelectedIndex = 0
        For i As Integer = 1 To cmbNaprav.Items.Count - 1
            If pDirection <> "" AndAlso cmbNaprav.Items(i).ToString.StartsWith(pDirection) Then cmbNaprav.SelectedIndex = i
        Next
        Restore(lstKVALP, pChkLstBoxKVALP, 3)
        Restore(lstKVALK, pChkLstBoxKVALK, 3)
        Restore(lstKODOP, pChkLstBoxKODOP, 0)
        Restore(lstUK, pChkLstBoxUK, 0)
        Restore(lstVidUslug, pChkLstBoxVidUslug, 0)
        Dim values() As String = {pDREF_C, pDREF_PO, pD_PLAT_C, pD_PLAT_PO, pD_LOAD_C, pD_LOAD_PO, pSUMP_C, pSUMP_PO, pSUMK_C, pSUMK_PO}
        For i As Integer = 0 To 9
            tb(i).Text = values(i)
        Next
        cmbPRIZ_OUT.SelectedIndex = pPRIZ_OUT
        cmbTypeSchet.SelectedIndex = pTypeSchet + 1
        tbInPart.Text = pInPart
    End Sub

    ''' <summary>Checks the items whose code (the first pLen characters, or the text before " - ") was chosen before.</summary>
    Private Shared Sub Restore(ByVal lst As CheckedListBox, ByVal chosen As CheckedListBox, ByVal pLen As Integer)
        For i As Integer = 0 To lst.Items.Count - 1
            If chosen.Items.Contains(Code(lst.Items(i).ToString, pLen)) Then lst.SetItemChecked(i, True)
        Next
    End Sub

    Private Shared Function Code(ByVal item As String, ByVal pLen As Integer) As String
        If pLen > 0 Then Return item.Substring(0, Math.Min(pLen, item.Length))
        Dim n As Integer = item.IndexOf(" - ")
        Return If(n > 0, item.Substring(0, n), item).Trim
    End Function

    ''' <summary>Keeps only the chosen codes, all checked, in the Shared list RefreshOplata reads.</summary>
    Private Shared Sub Keep(ByVal lst As CheckedListBox, ByVal chosen As CheckedListBox, ByVal pLen As Integer)
        chosen.Items.Clear()
        For Each item As Object In lst.CheckedItems
            chosen.Items.Add(Code(item.ToString, pLen), True)
        Next
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        For i As Integer = 0 To 9
            If tb(i).Text.Trim.Length > 0 AndAlso Not If(i < 6, IsDate(tb(i).Text.Trim), IsNumeric(tb(i).Text.Trim)) Then
                MsgError("Некорректное значение: " & tb(i).Text.Trim, Me.Text)
                tb(i).Focus()
                Exit Sub
            End If
        Next
        pDirection = If(cmbNaprav.SelectedIndex > 0, cmbNaprav.Text.Trim.Substring(0, 1), "")
        Keep(lstKVALP, pChkLstBoxKVALP, 3)
        Keep(lstKVALK, pChkLstBoxKVALK, 3)
        Keep(lstKODOP, pChkLstBoxKODOP, 0)
        Keep(lstUK, pChkLstBoxUK, 0)
        Keep(lstVidUslug, pChkLstBoxVidUslug, 0)
        pDREF_C = tb(0).Text.Trim : pDREF_PO = tb(1).Text.Trim
        pD_PLAT_C = tb(2).Text.Trim : pD_PLAT_PO = tb(3).Text.Trim
        pD_LOAD_C = tb(4).Text.Trim : pD_LOAD_PO = tb(5).Text.Trim
        pSUMP_C = tb(6).Text.Trim : pSUMP_PO = tb(7).Text.Trim
        pSUMK_C = tb(8).Text.Trim : pSUMK_PO = tb(9).Text.Trim
        pPRIZ_OUT = Math.Max(cmbPRIZ_OUT.SelectedIndex, 0)
        pTypeSchet = cmbTypeSchet.SelectedIndex - 1
        pInPart = tbInPart.Text.Trim
        Accepted = True
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
        cmbNaprav.SelectedIndex = 0
        For Each lst As CheckedListBox In {lstKVALP, lstKVALK, lstKODOP, lstUK, lstVidUslug}
            VK.ChkLstBoxUnSelectAll(lst)
        Next
        For i As Integer = 0 To 9
            tb(i).Text = ""
        Next
        cmbPRIZ_OUT.SelectedIndex = 0
        cmbTypeSchet.SelectedIndex = 0
        tbInPart.Text = ""
    End Sub

End Class

''' <summary>
''' Advanced filter of the payments register (FrmMDI_OPLATA, filter «Расширенный фильтр»). The
''' lists offer the values met in the current client's payments (Read_EXTENDED_FILTER). The
''' accepted conditions are kept in the Shared p* fields, which RefreshOplata reads while the
''' filter is FilterOplata.Advanced, and which the next opening shows again.
''' </summary>
Public Class FrmMDI_OPLATA_FILTER

    Public Shared pDirection As String = ""
    Public Shared pChkLstBoxKVALP As New CheckedListBox
    Public Shared pChkLstBoxKVALK As New CheckedListBox
    Public Shared pChkLstBoxKODOP As New CheckedListBox
    Public Shared pChkLstBoxVidUslug As New CheckedListBox
    Public Shared pChkLstBoxUK As New CheckedListBox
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
    ''' <summary>0 - any, 1 - flag set, 2 - flag not set.</summary>
    Public Shared pPRIZ_OUT As Integer = 0
    ''' <summary>-1 - any, 0 - transit, 1 - current account.</summary>
    Public Shared pTypeSchet As Integer = -1
    Public Shared pInPart As String = ""

    ''' <summary>True when the filter was applied with «Применить».</summary>
    Public Accepted As Boolean = False

    ''' <summary>True when the accepted filter sets no condition at all.</summary>
    Public ReadOnly Property IsEmptyFilter() As Boolean
        Get
            Return pDirection = "" AndAlso pChkLstBoxKVALP.CheckedItems.Count = 0 AndAlso pChkLstBoxKVALK.CheckedItems.Count = 0 _
                AndAlso pChkLstBoxKODOP.CheckedItems.Count = 0 AndAlso pChkLstBoxVidUslug.CheckedItems.Count = 0 AndAlso pChkLstBoxUK.CheckedItems.Count = 0 _
                AndAlso (pDREF_C & pDREF_PO & pD_PLAT_C & pD_PLAT_PO & pD_LOAD_C & pD_LOAD_PO & pSUMP_C & pSUMP_PO & pSUMK_C & pSUMK_PO & pInPart) = "" _
                AndAlso pPRIZ_OUT <= 0 AndAlso pTypeSchet = -1
        End Get
    End Property

    ''' <summary>
    ''' The combo items must be added and the lists filled before the kept values are restored,
    ''' because every SelectedIndex assignment and the FillList check marks depend on those items
    ''' already being there.
    ''' </summary>
    Private Sub FrmMDI_OPLATA_FILTER_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbDirection.Items.AddRange(New Object() {"< все >", "1 - ЗАЧИСЛЕНИЕ", "2 - СПИСАНИЕ"})
        cmbPRIZ_OUT.Items.AddRange(New Object() {"< все >", "Признак установлен", "Признак не установлен"})
        cmbTypeSchet.Items.AddRange(New Object() {"< все >", "0 - транзитный", "1 - текущий"})

        FillList(ChkLstBoxKVALP, "VALP", pChkLstBoxKVALP)
        FillList(ChkLstBoxKVALK, "VALK", pChkLstBoxKVALK)
        FillList(ChkLstBoxKODOP, "KODOP", pChkLstBoxKODOP)
        FillList(ChkLstBoxVidUslug, "VID_USLUG", pChkLstBoxVidUslug)
        FillList(ChkLstBoxUK, "N_PS", pChkLstBoxUK)

        ' The index is reset to 0 first, so a kept direction of "" shows "< все >" and FindString
        ' runs only when a direction was kept.
        cmbDirection.SelectedIndex = 0
        If pDirection <> "" Then cmbDirection.SelectedIndex = cmbDirection.FindString(pDirection)
        txtDREF_C.Text = pDREF_C
        txtDREF_PO.Text = pDREF_PO
        txtD_PLAT_C.Text = pD_PLAT_C
        txtD_PLAT_PO.Text = pD_PLAT_PO
        txtD_LOAD_C.Text = pD_LOAD_C
        txtD_LOAD_PO.Text = pD_LOAD_PO
        txtSUMP_C.Text = pSUMP_C
        txtSUMP_PO.Text = pSUMP_PO
        txtSUMK_C.Text = pSUMK_C
        txtSUMK_PO.Text = pSUMK_PO
        ' pPRIZ_OUT (0 to 2) maps straight onto the item index, while pTypeSchet is shifted by
        ' one. For example, -1 gives index 0 «< все >» and 1 gives index 2 «1 - текущий».
        cmbPRIZ_OUT.SelectedIndex = pPRIZ_OUT
        cmbTypeSchet.SelectedIndex = pTypeSchet + 1
        txtInPart.Text = pInPart
    End Sub

    ''' <summary>
    ''' Loads the values of the column met in the client's payments and checks those checked in
    ''' the kept filter.
    ''' </summary>
    Private Sub FillList(ByVal ChkLst As CheckedListBox, ByVal NameColumn As String, ByVal Kept As CheckedListBox)
        ' Clearing first keeps the items from doubling when values are read again into the same
        ' list.
        ChkLst.Items.Clear()
        Read_EXTENDED_FILTER(ChkLst, NameColumn)
        For i As Integer = 0 To ChkLst.Items.Count - 1
            ' Kept items are matched by CheckedItems.Contains, so a kept value that is missing
            ' from this client's payments is dropped. The next «Применить» then overwrites the
            ' kept list with the current items.
            If Kept.CheckedItems.Contains(ChkLst.Items(i)) Then ChkLst.SetItemChecked(i, True)
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the Shared list as a full copy of the items and their check states, unchecked ones
    ''' included. Only CheckedItems counts in IsEmptyFilter and FillList.
    ''' </summary>
    Private Shared Sub KeepList(ByVal ChkLst As CheckedListBox, ByVal Kept As CheckedListBox)
        Kept.Items.Clear()
        For i As Integer = 0 To ChkLst.Items.Count - 1
            Kept.Items.Add(ChkLst.Items(i), ChkLst.GetItemChecked(i))
        Next
    End Sub

    ''' <summary>
    ''' Only the four sum boxes are tested, and an empty box is allowed. The first non-numeric box
    ''' gets the focus and returns False, so btnOK_Click stores nothing.
    ''' </summary>
    Private Function Check() As Boolean
        For Each tb As TextBox In New TextBox() {txtSUMP_C, txtSUMP_PO, txtSUMK_C, txtSUMK_PO}
            If tb.Text.Trim.Length > 0 AndAlso Not IsNumeric(tb.Text.Trim) Then
                Beep()
                MsgBox("Неверная сумма.", MsgBoxStyle.Exclamation, Me.Text)
                tb.Focus()
                Return False
            End If
        Next
        Return True
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not Check() Then Exit Sub
        ' The leading digit of the chosen item is kept. For example, "2 - СПИСАНИЕ" gives "2", and
        ' index 0 «< все »» gives "".
        pDirection = If(cmbDirection.SelectedIndex > 0, Mid(cmbDirection.Text.Trim, 1, 1), "")
        KeepList(ChkLstBoxKVALP, pChkLstBoxKVALP)
        KeepList(ChkLstBoxKVALK, pChkLstBoxKVALK)
        KeepList(ChkLstBoxKODOP, pChkLstBoxKODOP)
        KeepList(ChkLstBoxVidUslug, pChkLstBoxVidUslug)
        KeepList(ChkLstBoxUK, pChkLstBoxUK)
        pDREF_C = txtDREF_C.Text.Trim
        pDREF_PO = txtDREF_PO.Text.Trim
        pD_PLAT_C = txtD_PLAT_C.Text.Trim
        pD_PLAT_PO = txtD_PLAT_PO.Text.Trim
        pD_LOAD_C = txtD_LOAD_C.Text.Trim
        pD_LOAD_PO = txtD_LOAD_PO.Text.Trim
        pSUMP_C = txtSUMP_C.Text.Trim
        pSUMP_PO = txtSUMP_PO.Text.Trim
        pSUMK_C = txtSUMK_C.Text.Trim
        pSUMK_PO = txtSUMK_PO.Text.Trim
        ' Math.Max maps an unset combo (SelectedIndex -1) to 0, the «< все >» choice. For the
        ' account type, subtracting 1 then gives the range -1 to 1. For example, index 2 gives 1
        ' and index 0 gives -1.
        pPRIZ_OUT = Math.Max(cmbPRIZ_OUT.SelectedIndex, 0)
        pTypeSchet = Math.Max(cmbTypeSchet.SelectedIndex, 0) - 1
        pInPart = txtInPart.Text.Trim
        ' Accepted is set before Close, so the caller can read it after the dialog returns. Cancel
        ' leaves it False and leaves every Shared field as it was.
        Accepted = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only the controls are reset here. The Shared fields change only when «Применить» is pressed,
    ''' so closing after this with Cancel keeps the old filter.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        For Each lst As CheckedListBox In New CheckedListBox() {ChkLstBoxKVALP, ChkLstBoxKVALK, ChkLstBoxKODOP, ChkLstBoxVidUslug, ChkLstBoxUK}
            ChkLstBoxUnSelectAll(lst)
        Next
        For Each tb As TextBox In New TextBox() {txtDREF_C, txtDREF_PO, txtD_PLAT_C, txtD_PLAT_PO, txtD_LOAD_C, txtD_LOAD_PO, txtSUMP_C, txtSUMP_PO, txtSUMK_C, txtSUMK_PO, txtInPart}
            tb.Text = ""
        Next
        cmbDirection.SelectedIndex = 0
        cmbPRIZ_OUT.SelectedIndex = 0
        cmbTypeSchet.SelectedIndex = 0
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The six date boxes share this handler, which passes each change of text to FiltrInputDate.
    ''' </summary>
    Private Sub txtDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDREF_C.TextChanged, txtDREF_PO.TextChanged, txtD_PLAT_C.TextChanged, txtD_PLAT_PO.TextChanged, txtD_LOAD_C.TextChanged, txtD_LOAD_PO.TextChanged
        FiltrInputDate(CType(sender, TextBox))
    End Sub

    ''' <summary>
    ''' When a date box loses the focus, its text is handed to FormatInputDate with True.
    ''' </summary>
    Private Sub txtDate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDREF_C.LostFocus, txtDREF_PO.LostFocus, txtD_PLAT_C.LostFocus, txtD_PLAT_PO.LostFocus, txtD_LOAD_C.LostFocus, txtD_LOAD_PO.LostFocus
        FormatInputDate(CType(sender, TextBox), True)
    End Sub
End Class

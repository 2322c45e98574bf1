' Loads one record, selected by bank and the id passed to the constructor, through a stored
' procedure that returns many result sets, and fills the form's text boxes, combo boxes and grids
' from those tables by position. After loading, the constructor wires Enter-key navigation across
' the whole control tree. cbR12345 picks which group of tab pages is shown, and currentTabs
' remembers the last tab opened in each group. Selecting in the non-resident grid fills the detail
' boxes, and typing in the currency box looks up its name.
Imports System.Windows.Forms.Form
Imports BCCAS.Data
Imports BCCAS.Utils.String
Imports ELSANOR.I138_XML
Imports ELSANOR.VK
Imports BCCAS.Utils
Imports System.Data

Partial Public Class FrmXmlDoc_PsContract
    Inherits System.Windows.Forms.Form

#Region "Свойства"

    ''' <summary>
    ''' Stays False if reading the data fails, because the constructor then exits early; it is set
    ''' True only after every result table has been applied, so callers can check it after
    ''' construction.
    ''' </summary>
    Public IsCorrect As Boolean = False
#End Region
    ''' <summary>
    ''' Maps a cbR12345 index to the tab page last selected while that group was shown, so returning
    ''' to a group restores its tab.
    ''' </summary>
    Private currentTabs As New Dictionary(Of Integer, TabPage)

    Public Sub New(ByVal _xml_vbk_id As Integer)
        InitializeComponent()
        SetLeaveEventOnTextBoxControls(Me)
        XML_VBK_ID = _xml_vbk_id

        ' The result tables are read strictly by index, so the procedure's result-set order must
        ' match the table numbers used below.
        Dim cm As SqlClient.SqlCommand = New SqlClient.SqlCommand("XML_VBK_CONTRACT_SELECT", Common.gConString)
        cm.CommandType = System.Data.CommandType.StoredProcedure
        cm.Parameters.AddWithValue("@BANK_ID", Common.gBANK_ID)
        cm.Parameters.AddWithValue("@XML_VBK_ID", XML_VBK_ID)
        cm.CommandTimeout = Common.gCommandTimeout
        Dim ds = New DataSet
        Dim da = New SqlClient.SqlDataAdapter(cm)
        ' On failure an error is shown and the constructor returns with IsCorrect False; Finally
        ' closes the connection on both paths.
        Try
            da.Fill(ds)
        Catch ex As Exception
            BCCAS.Message.Error("Ошибка чтения данных переводного ПС по контракту.", ex, Text)
            Exit Sub
        Finally
            cm.Connection.Close()
        End Try
        ' основные данные
        Dim dr = ds.Tables(0).Rows(0)
        ' The record counts as accepted once DATE_MOVE_TO_BCC is not null.
        IsAccepted = Not IsDBNull(dr("DATE_MOVE_TO_BCC"))

        ' The data source must be set before SelectedValue below, so the parsed value can match an
        ' item.
        cbPasport_20.DataSource = GetVidKontr(True, False)

        tbBank.Text = dr("BANK").ToString
        ' PASPORT is cut at fixed positions: characters 0–7, 9–12, 14–17, then single digits at 19
        ' and 21, which leaves separators at 8, 13, 18 and 20. A shorter string makes Substring or
        ' Chars throw.
        tbPasport_1.Text = dr("PASPORT").ToString.Substring(0, 8)
        tbPasport_2.Text = dr("PASPORT").ToString.Substring(9, 4)
        tbPasport_3.Text = dr("PASPORT").ToString.Substring(14, 4)
        cbPasport_20.SelectedValue = Integer.Parse(dr("PASPORT").ToString.Chars(19))
        ' The same digit is also kept in Tag alongside the selection.
        cbPasport_20.Tag = Integer.Parse(dr("PASPORT").ToString.Chars(19))
        cbPasport_22.SelectedIndex = Integer.Parse(dr("PASPORT").ToString.Chars(21))
        SetDate(tbDate, dr("DATE").ToString)
        SetTypePred_138(cbKBPr1, dr("KB_PR1").ToString)
        SetDate(tbKBDate1, dr("KB_DATE1").ToString)
        SetTypeNaprav_138(cbKBPr2, dr("KB_PR2").ToString, True)
        SetDate(tbKBDate2, dr("KB_DATE2").ToString)

        ' состояние РЕЗИДЕНТА
        dr = ds.Tables(1).Rows(0)
        tbResident.Text = dr("RESIDENT").ToString
        tbSubject.Text = dr("SUBJECT").ToString
        tbRajon.Text = dr("RAJON").ToString
        tbGorod.Text = dr("GOROD").ToString
        tbNPunkt.Text = dr("NPUNKT").ToString
        tbUlica.Text = dr("ULICA").ToString
        tbDom.Text = dr("DOM").ToString
        tbKorpus.Text = dr("KORPUS").ToString
        tbOfis.Text = dr("OFIS").ToString
        tbRegNum.Text = dr("REG_NUM").ToString
        SetDate(tbRegDate, dr("REG_DATE").ToString)
        tbInn.Text = dr("INN_INN").ToString
        tbKpp.Text = dr("INN_KPP").ToString

        ' состояние НЕРЕЗИДЕНТА
        gvIN_PART.UpdateDataSource(ds.Tables(2))

        ' состояние ДОГОВОРА
        dr = ds.Tables(3).Rows(0)

        VALWRead(cbD107)
        tbD104.Text = dr("D104").ToString
        SetDate(tbD105, dr("D105").ToString)
        txtD106.Text = dr("D106").ToString
        ' Assigned while the box has no focus, so cbD107_TextChanged leaves txtD106 with the
        ' stored D106 value.
        cbD107.Text = dr("D107").ToString
        tbD108.Text = dr("D108").ToString
        SetDate(tbD109, dr("D109").ToString)

        gvPS_PEREVOD.UpdateDataSource(ds.Tables(4))

        ' СОСТОЯНИЕ ПАСПОРТНЫХ ДАННЫХ
        gvPS_MOD.UpdateDataSource(ds.Tables(5))
        ' Table 6 supplies one row with a single field.
        tbPasport0.Text = ds.Tables(6).Rows(0)("PASPORT0").ToString

        ' состояние РЕЗИДЕНТСКОЙ ОПЛАТЫ
        dr = ds.Tables(7).Rows(0)
        tbD131.Text = dr("D131").ToString
        SetDate(tbD132, dr("D132").ToString)
        tbD133.Text = dr("D133").ToString
        SetDate(tbD134, dr("D134").ToString)
        tbPrk95.Text = dr("PRK_95").ToString
        tbPeriodPl.Text = dr("PERIOD_PL").ToString

        ' состояние ОПЛАТЫ
        gvOPLATA.UpdateDataSource(ds.Tables(9))

        ' состояние подтверждающих документов
        gvPD_III_I.UpdateDataSource(ds.Tables(10))

        ' состояние подтверждающих документов
        gvPD_III_II.UpdateDataSource(ds.Tables(11))

        ' приложение 1 в раздел IV часть I
        gvVIOLATIONS_IV_I.UpdateDataSource(ds.Tables(12))

        ' приложение 2 в раздел IV часть II
        gvVIOLATIONS_IV_II.UpdateDataSource(ds.Tables(13))

        gvSALDO.UpdateDataSource(ds.Tables(14))       ' приложение 3 в раздел V

        IsCorrect = True
        ' Runs last, after all fields are populated.
        AddHandlerKeyDown(Me)
    End Sub

    ''' <summary>
    ''' Walks the control tree recursively. It attaches the Enter handler to tab-stop controls
    ''' except buttons, tab controls and drop-down-list combos, and it descends into every container
    ''' whether or not the container itself qualified.
    ''' </summary>
    Private Sub AddHandlerKeyDown(parent As Control)
        For Each ctrl As Control In parent.Controls
            If ctrl.TabStop And Not (TypeOf (ctrl) Is Button) And Not (TypeOf (ctrl) Is TabControl) Then
                If Not (TypeOf (ctrl) Is ComboBox AndAlso CType(ctrl, ComboBox).DropDownStyle = ComboBoxStyle.DropDownList) Then
                    AddHandler ctrl.KeyDown, AddressOf Control_KeyDown
                End If
            End If
            If ctrl.Controls.Count > 0 Then
                AddHandlerKeyDown(ctrl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Enter behaves like Tab and is marked handled. The last field of some groups jumps back to
    ''' that group's first field: tbPasport_3 goes to tbBank, tbKpp to tbResident, tbD109 to tbD104
    ''' and tbPeriodPl to tbD131. tbKBDate1 and tbKBDate2 alternate, and tbPasport0 keeps focus.
    ''' </summary>
    Sub Control_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If Not (TypeOf sender Is Button) AndAlso e.KeyCode = Keys.Enter Then
            e.Handled = True
            If sender.Equals(tbPasport_3) Then
                tbBank.Focus()
            ElseIf sender.Equals(tbKpp) Then
                tbResident.Focus()
            ElseIf sender.Equals(tbD109) Then
                tbD104.Focus()
            ElseIf sender.Equals(tbPasport0) Then
                tbPasport0.Focus()
            ElseIf sender.Equals(tbPeriodPl) Then
                tbD131.Focus()
            ElseIf sender.Equals(tbKBDate1) Then
                tbKBDate2.Focus()
            ElseIf sender.Equals(tbKBDate2) Then
                tbKBDate1.Focus()
            Else
                ' Moves forward among tab-stop controls, including nested ones, wrapping after the
                ' last.
                SelectNextControl(sender, True, True, True, True)  'перемещаемся к следующему
            End If
        End If
    End Sub

    Private Sub FrmXML_VBK_CONTRACT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Setting the index raises cbR12345_SelectedIndexChanged, which builds the initial tab
        ' set.
        cbR12345.SelectedIndex = 1  ' отображение РЕЗИДЕНТСКОЙ части
        tbBank.Select()
        ' Places the caret after the bank text.
        tbBank.Select(tbBank.Text.Length, 1)
    End Sub

    Private Sub bCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' With a current row, the detail group is enabled and filled from the D101–D103 cells of row
    ''' 0. With no row, it is disabled and shows a placeholder. CurrentCellChanged repeats this
    ''' logic.
    ''' </summary>
    Private Sub gvInParts_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles gvIN_PART.CellValueChanged
        If gvIN_PART.CurrentRow Is Nothing Then
            gbMainInPart.Enabled = False
            txtD101.Text = "[не указан]"
            txtD102.Text = ""
            txtD103.Text = ""
        Else
            gbMainInPart.Enabled = True
            txtD101.Text = gvIN_PART.Item("D101", 0).Value.ToString
            txtD102.Text = gvIN_PART.Item("D102", 0).Value.ToString
            txtD103.Text = gvIN_PART.Item("D103", 0).Value.ToString
        End If
    End Sub

    Private Sub gvIN_PART_CurrentCellChanged(sender As Object, e As EventArgs) Handles gvIN_PART.CurrentCellChanged
        If gvIN_PART.CurrentRow Is Nothing Then
            gbMainInPart.Enabled = False
            txtD101.Text = "[не указан]"
            txtD102.Text = ""
            txtD103.Text = ""
        Else
            gbMainInPart.Enabled = True
            txtD101.Text = gvIN_PART.Item("D101", 0).Value.ToString
            txtD102.Text = gvIN_PART.Item("D102", 0).Value.ToString
            txtD103.Text = gvIN_PART.Item("D103", 0).Value.ToString
        End If
    End Sub

    ''' <summary>
    ''' Tag holds the index currently shown. On the first call it is Nothing, so the pages are built
    ''' and the index recorded. Later, reselecting the same index exits early. Example: group 1 is
    ''' shown with tabDogovor open and the user switches to 2. Then currentTabs(1) becomes
    ''' tabDogovor, Tag becomes 2, and only tabOplata is shown. Switching back stores tabOplata
    ''' under 2 and reselects tabDogovor.
    ''' </summary>
    Private Sub cbR12345_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbR12345.SelectedIndexChanged
        Dim cb = CType(sender, ComboBox)
        If cb.Tag IsNot Nothing Then
            If cb.Tag = cb.SelectedIndex Then Exit Sub
            If currentTabs.ContainsKey(cb.Tag) Then
                currentTabs(cb.Tag) = tabs.SelectedTab
            Else
                currentTabs.Add(cb.Tag, tabs.SelectedTab)
            End If
            cb.Tag = cb.SelectedIndex
        End If
        ' Layout is suspended while the pages are cleared and refilled, and ResumeLayout(False)
        ' skips an immediate relayout.
        tabs.SuspendLayout()
        tabs.TabPages.Clear()
        Select Case cb.SelectedIndex
            Case 0 '"СПРАВОЧНОЕ ПРИЛОЖЕНИЕ №7"
                tabs.TabPages.Add(tabPS_7)
            Case 1 '"РАЗДЕЛ I"
                tabs.TabPages.AddRange(New TabPage() {tabResident, tabInPart, tabDogovor, tabPsPerevod, tabPsMod, tabPasport0, tabRazresh})
            Case 2
                tabs.TabPages.Add(tabOplata)
            Case 3
                tabs.TabPages.AddRange(New TabPage() {tabSprConfirm1, tabSprConfirm2})
            Case 4
                tabs.TabPages.AddRange(New TabPage() {tabR_IV_I, tabR_IV_II})
            Case 5
                tabs.TabPages.Add(tabR_V)
        End Select
        If cb.Tag Is Nothing Then
            cb.Tag = cb.SelectedIndex
        Else
            If currentTabs.ContainsKey(cb.SelectedIndex) Then tabs.SelectedTab = currentTabs(cb.SelectedIndex)
        End If
        tabs.ResumeLayout(False)
    End Sub

    Private Sub cbD107_TextChanged(sender As Object, e As EventArgs) Handles cbD107.TextChanged
        ' Only user edits trigger the lookup, so text set during loading does not overwrite
        ' txtD106. A return of 0 is taken as found, and any other result clears the name.
        If cbD107.Focused Then
            Dim Name As String = ""
            If VALW_GetName(cbD107.Text.Trim, Name) = 0 Then
                txtD106.Text = Name
            Else
                txtD106.Text = ""
            End If
        End If
    End Sub
End Class

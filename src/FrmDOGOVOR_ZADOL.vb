' Collects filters for the report on principal debt under contracts and passes them, all as
' strings, to FrmReportViewer.Print_DOGOVOR_ZADOL. Loading the form fills the group list.
' Selecting a group refills the resident list. Selecting a resident resets the chosen contract,
' which can then be picked through FrmDogovorSelection and read back with the
' DOGOVOR_SELECT_BY_NPP procedure. The fields curRESIDENT_ID, curDOG_ID and curDOG_NPP carry the
' current resident and contract between handlers. chkAllDogovor switches between an all-contracts
' filter (end-date range, contract kind, the PS flag) and a single-contract filter, and
' btnPrint_Click runs Check before building the arguments.
Imports System.Data.SqlClient

Public Class FrmDOGOVOR_ZADOL

    ''' <summary>
    ''' Rows here line up with cmbResidents items shifted by one, because item 0 is the "&lt; все
    ''' &gt;" entry added before VK.Read_Residents appends the rest, so a combo index of n maps to
    ''' row n - 1.
    ''' </summary>
    Private DS_Residents As New DataSet
    ''' <summary>
    ''' Same offset as DS_Residents: cmbGroups item 0 is "&lt; все &gt;", so group index 3 reads row
    ''' 2 of this table.
    ''' </summary>
    Private DS_Groups As New DataSet

    ''' <summary>
    ''' Zeroes the current ids first, because the handlers triggered further down compare against
    ''' them.
    ''' </summary>
    Private Sub FrmDOGOVOR_ZADOL_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '=================================================================================================================
        curRESIDENT_ID = 0

        curDOG_ID = 0
        curDOG_NPP = 0
        'Fill Groups Combo
        cmbGroups.Items.Clear()
        DS_Groups.Clear()
        cmbGroups.Items.Add("< все >")
        VK.Read_Groups(cmbGroups, DS_Groups)
        ' Selecting the first item raises cmbGroups_SelectedIndexChanged, which fills the resident
        ' list with the group filter at -1.
        cmbGroups.SelectedIndex = 0
        tbDSOST.Text = Format(gBaseDate, "dd.MM.yyyy")
        cmbKodContract.Items.Clear()
        cmbKodContract.Items.Add("< все >")
        ' A nonzero result from VK.Vid_KontrRead empties the combo and leaves Load early, so the
        ' checkbox setup and SetLabelsBold below are skipped in that case.
        If VK.Vid_KontrRead(cmbKodContract, 2) <> 0 Then
            cmbKodContract.Items.Clear()
            Exit Sub
        Else
            cmbKodContract.SelectedIndex = 0
        End If
        ' When this changes the checkbox state, chkAllDogovor_CheckedChanged runs and enables the
        ' date range, contract kind and PS controls.
        chkAllDogovor.Checked = True
        SetLabelsBold(Me)
        '=================================================================================================================
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        '=================================================================================================================
        Dim sGROUP_ID As String = ""
        Dim sRESIDENT_ID As String = ""
        Dim sKodContract As String = ""
        Dim sDOG_ID As String = ""
        Dim sDEND_C As String = ""

        Dim sDEND_PO As String = ""
        Dim DSOST_STR As String = ""
        Dim TIPOST As String = ""
        Dim PS As String = ""
        ' Check returns False on the first failed rule after showing its own message, so nothing
        ' is printed.
        If Check() = 0 Then Exit Sub
        ' A specific resident takes precedence: the group id is sent only when the resident combo
        ' shows "< все >" and a group is chosen; otherwise sGROUP_ID stays empty.
        If cmbResidents.Text.Trim.Length > 0 Then
            If cmbResidents.Text <> "< все >" Then
                sRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim
            Else
                If cmbGroups.Text <> "< все >" Then
                    sGROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID").ToString.Trim
                End If
            End If
        End If
        ' "0" asks for all contracts; otherwise the id picked through SelectDogovor is sent.
        If chkAllDogovor.Checked Then sDOG_ID = "0" Else sDOG_ID = curDOG_ID.ToString

        ' The kind code is the first character of the item text, so an item starting with "2"
        ' sends "2"; the "all" entry or a disabled combo sends "0".
        If cmbKodContract.Enabled Then
            If cmbKodContract.SelectedIndex = 0 Then
                sKodContract = "0"
            Else
                sKodContract = cmbKodContract.Text.Trim.Substring(0, 1)
            End If
        Else
            sKodContract = "0"
        End If

        sDEND_C = tbDEND_C.Text.Trim
        sDEND_PO = tbDEND_PO.Text.Trim


        DSOST_STR = tbDSOST.Text.Trim
        ' Each radio button maps to one code, from "0" for RadiobtnAll to "4" for RadiobtnOtr; if
        ' none is checked TIPOST stays an empty string.
        If RadiobtnAll.Checked Then TIPOST = "0"
        If RadiobtnNul.Checked Then TIPOST = "1"
        If RadiobtnNotNul.Checked Then TIPOST = "2"
        If RadiobtnPol.Checked Then TIPOST = "3"
        If RadiobtnOtr.Checked Then TIPOST = "4"
        ' PS is "*" only when chkNoPS is checked, and empty otherwise.
        If chkNoPS.Checked Then PS = "*"
        ' The first argument picks the output: 0 after a viewer window titled with the report name
        ' is shown, 1 for the printer path, where no window is opened here.
        If RadioBtnPrintWindow.Checked Then
            Dim frmRV As New FrmReportViewer
            frmRV.Text = "Задолженность по основному долгу по договорам"
            frmRV.Show()

            FrmReportViewer.Print_DOGOVOR_ZADOL(0, sGROUP_ID, sRESIDENT_ID, sDOG_ID, sKodContract, sDEND_C, sDEND_PO, DSOST_STR, TIPOST, PS)
        Else
            FrmReportViewer.Print_DOGOVOR_ZADOL(1, sGROUP_ID, sRESIDENT_ID, sDOG_ID, sKodContract, sDEND_C, sDEND_PO, DSOST_STR, TIPOST, PS)
        End If

        '=================================================================================================================
    End Sub
    ''' <summary>
    ''' Rules are checked in a fixed order, and the control tied to the first failing rule gets
    ''' focus.
    ''' </summary>
    Private Function Check() As Boolean
        '=================================================================================================================
        Check = False
        If cmbResidents.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
            cmbResidents.Focus()
            Exit Function
        End If

        ' In single-contract mode a contract must have been read, since only Read_DOGOVOR fills
        ' tbN_KONTR.
        If chkAllDogovor.Checked = False And tbN_KONTR.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите информацию о договоре.", MsgBoxStyle.Exclamation, Me.Text)
            btnFindDogovor.Focus()
            Exit Function

        End If

        ' The range is checked only when both bounds are filled. AndAlso keeps FormatDateForEqual
        ' from running unless both lengths are nonzero. A start later than the end fails.
        If tbDEND_C.Text.Trim.Length <> 0 And tbDEND_PO.Text.Trim.Length <> 0 AndAlso FormatDateForEqual(tbDEND_C.Text) > FormatDateForEqual(tbDEND_PO.Text) Then
            Beep()
            MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
            tbDEND_C.Focus()
            Exit Function
        End If
        If tbDSOST.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует дата по состоянию на", MsgBoxStyle.Exclamation, Me.Text)
            tbDSOST.Focus()
            Exit Function
        End If
        Check = True
        '=================================================================================================================    
    End Function

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        '===============================================================================================
        Close()
        '===============================================================================================
    End Sub

    Private Sub txtDSOST_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDSOST.TextChanged
        FiltrInputDate(tbDSOST)
    End Sub

    Private Sub txtDSOST_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDSOST.LostFocus
        FormatInputDate(tbDSOST, True)
    End Sub

    Private Sub FrmDOGOVOR_ZADOL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks an Enter key press as handled at form level.
        If CStr(e.KeyChar) = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        ' Enter moves focus along a fixed chain instead of tab order: resident combo to
        ' chkAllDogovor, date field to resident combo, print-destination buttons back to
        ' cmbGroups.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            chkAllDogovor.Focus()
        End If
    End Sub

    Private Sub txtDSOST_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDSOST.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub RadiobtnAll_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadiobtnAll.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Moves forward to the next tab-stop control, searching nested containers and wrapping
            ' past the last one.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub


    Private Sub RadiobtnNul_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadiobtnNul.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub RadiobtnOtr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadiobtnOtr.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub RadiobtnPol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadiobtnPol.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnPrintWindow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrintWindow.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbGroups.Focus()
        End If
    End Sub


    Private Sub RadioBtnPrintPrinter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrintPrinter.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbGroups.Focus()
        End If
    End Sub


    Private Sub btnFindResident_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        '===============================================================================================================
        ELSANOR.REFRESH.FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
        '===============================================================================================================
    End Sub

    Private Sub chkAllDogovor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAllDogovor.CheckedChanged
        '========================================================================================================================================
        If chkAllDogovor.Checked Then
            ClearDogovor()
            btnFindDogovor.Enabled = False
            tbDEND_C.Enabled = True
            tbDEND_PO.Enabled = True
            cmbKodContract.Enabled = True
            cmbKodContract.SelectedIndex = 0
            chkNoPS.Enabled = True
        Else
            ' The contract search needs a specific resident, since FrmDogovorSelection receives
            ' curRESIDENT_ID; with "< все >" chosen the button stays as it was.
            If cmbResidents.SelectedIndex > 0 Then
                btnFindDogovor.Enabled = True
            End If

            ' Disabling these controls fires their EnabledChanged handlers, which clear the dates,
            ' deselect the kind and uncheck PS, unless EnabledChangedByForm returns True.
            tbDEND_C.Enabled = False
            tbDEND_PO.Enabled = False
            cmbKodContract.Enabled = False
            chkNoPS.Enabled = False
        End If

        '========================================================================================================================================

    End Sub

    Private Sub chkAllDogovor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkAllDogovor.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Zeroing both ids makes Read_DOGOVOR return at once and makes SelectDogovor treat the next
    ''' pick as new.
    ''' </summary>
    Private Sub ClearDogovor()
        tbN_KONTR.Text = ""
        tbD_KONTR.Text = ""
        tbInPart.Text = ""
        curDOG_ID = 0
        curDOG_NPP = 0
    End Sub


    Private Sub BtnClrDogovor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClrDogovor.Click
        '========================================================================================================================================
        ClearDogovor()
        '========================================================================================================================================

    End Sub

    Private Sub btnFindDogovor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindDogovor.Click
        '===============================================================================================================
        SelectDogovor()
        '===============================================================================================================
    End Sub

    Private Sub SelectDogovor()
        '===============================================================================================================
        Dim frmSelection As New FrmDogovorSelection(MDI.MDIForm.None, curRESIDENT_ID, 0, curDOG_ID, curDOG_NPP, -2)
        frmSelection.ShowDialog()
        ' DOGOVOR_INFO is Nothing when the dialog closes without a selection, and then the current
        ' contract is kept.
        If frmSelection.DOGOVOR_INFO Is Nothing = False Then
            With frmSelection.DOGOVOR_INFO
                ' Reloads only when no contract is held or either part of the key differs; holding
                ' 5/1 and picking 5/2 reloads, picking 5/1 again does not.
                If curDOG_ID = 0 Or CInt(.Cells("DOG_ID").Value) <> curDOG_ID Or CInt(.Cells("DOG_NPP").Value) <> curDOG_NPP Then
                    curDOG_ID = .Cells("DOG_ID").Value
                    curDOG_NPP = .Cells("DOG_NPP").Value
                    Read_DOGOVOR()
                End If
            End With
        End If
        '===============================================================================================================
    End Sub
    Private Sub Read_DOGOVOR()
        '=============================================================================================================
        If curDOG_ID <= 0 Or curDOG_NPP <= 0 Then Exit Sub
        Dim DS As New DataSet
        Try
            ' Each procedure argument is bound by name to a command parameter of the same name, so
            ' the values are passed as typed parameters and not joined into the text.
            Dim sSQL As String = "EXECUTE DOGOVOR_SELECT_BY_NPP  @BANK_ID     = @BANK_ID" _
                & ", @RESIDENT_ID = @RESIDENT_ID" _
                & ", @DOG_ID      = @DOG_ID" _
                & ", @DOG_NPP     = @DOG_NPP"
            Dim sqlCommand As New SqlDataAdapter(sSQL, gConString)
            sqlCommand.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            sqlCommand.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", curRESIDENT_ID)
            sqlCommand.SelectCommand.Parameters.AddWithValue("@DOG_ID", curDOG_ID)
            sqlCommand.SelectCommand.Parameters.AddWithValue("@DOG_NPP", curDOG_NPP)
            sqlCommand.SelectCommand.CommandTimeout = gCommandTimeout
            sqlCommand.Fill(DS)
            ' When the contract is not found, the chosen contract and its text boxes are cleared.
            If DS.Tables(0).Rows.Count <= 0 Then
                ClearDogovor()
                MsgError("Договор не найден.", Me.Text)
                Exit Sub
            Else
                tbN_KONTR.Text = DS.Tables(0).Rows(0)("N_KONTR").ToString.Trim
                ' Only the first row is read, with the contract date shown as dd.MM.yyyy to match
                ' the other date fields.
                tbD_KONTR.Text = Format(DS.Tables(0).Rows(0)("D_KONTR"), "dd.MM.yyyy")
                tbInPart.Text = DS.Tables(0).Rows(0)("NAMEP").ToString.Trim
            End If
        Catch ex As Exception
            ' Any failure also drops the chosen contract, so the form never shows a partly filled
            ' contract.
            ClearDogovor()
            MsgError("Ошибка при выполнении хранимой процедуры DOGOVOR_SELECT_BY_NPP." & Chr(13) & Chr(10) & ex.Message.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
        '===============================================================================================================
    End Sub


    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        '=================================================================================================================================================
        Dim l_RESIDENT_ID As Integer = 0
        ' Index 0 ("< все >") and -1 (empty combo) both map to resident 0.
        If cmbResidents.SelectedIndex > 0 Then
            l_RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")
        Else
            l_RESIDENT_ID = 0
        End If

        ' The contract is cleared only when the resident really changes, so reselecting the same
        ' resident keeps the chosen contract.
        If l_RESIDENT_ID <> curRESIDENT_ID Then
            curRESIDENT_ID = l_RESIDENT_ID
            ClearDogovor()
        End If

        If cmbResidents.SelectedIndex > 0 And chkAllDogovor.Checked = False Then
            btnFindDogovor.Enabled = True
        Else
            btnFindDogovor.Enabled = False
        End If
        '=================================================================================================================================================
    End Sub
    '=================================================================================================================================================
    Private curRESIDENT_ID As Integer
    ''' <summary>
    ''' DOG_ID and DOG_NPP together identify a contract; 0 in either means no contract is chosen.
    ''' curRESIDENT_ID is 0 for "all" or none.
    ''' </summary>
    Private curDOG_ID As Integer
    Private curDOG_NPP As Integer
    '=================================================================================================================================================
    Private Sub tbDEND_C_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDEND_C.EnabledChanged
        ' Returns at once when EnabledChangedByForm() is True. Otherwise disabling the box clears
        ' its text, and the month button follows the box's state.
        If EnabledChangedByForm() Then Exit Sub
        If tbDEND_C.Enabled = False Then tbDEND_C.Text = ""
        btnMonth_DEND_C.Enabled = tbDEND_C.Enabled
    End Sub


    Private Sub tbDEND_PO_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDEND_PO.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If tbDEND_PO.Enabled = False Then tbDEND_PO.Text = ""
        btnMonth_DEND_PO.Enabled = tbDEND_PO.Enabled
    End Sub


    Private Sub txtDEND_C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDEND_C.TextChanged
        FiltrInputDate(tbDEND_C)
    End Sub

    Private Sub txtDEND_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDEND_C.LostFocus
        ' The end-date boxes are formatted with FormatInputDateDateTime, while tbDSOST uses
        ' FormatInputDate with True.
        FormatInputDateDateTime(tbDEND_C)
    End Sub
    Private Sub txtDEND_PO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDEND_PO.TextChanged
        FiltrInputDate(tbDEND_PO)
    End Sub

    Private Sub txtDEND_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDEND_PO.LostFocus
        FormatInputDateDateTime(tbDEND_PO)
    End Sub


    Private Sub tbDEND_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDEND_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDEND_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDEND_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbKodContract_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKodContract.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbKodContract_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKodContract.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        ' SelectedIndex -1 leaves the combo with no selection once it is disabled; btnPrint_Click
        ' then sends "0" because the combo is disabled.
        If cmbKodContract.Enabled = False Then cmbKodContract.SelectedIndex = -1
    End Sub

    Private Sub btnMonth_DEND_C_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_DEND_C.Click
        Dim fMonth As FrmMonth
        ' The picker opens on the current text; True is passed for the end-date boxes and False
        ' for tbDSOST.
        fMonth = New FrmMonth(tbDEND_C.Text.Trim, True)
        fMonth.ShowDialog()
        ' An empty sDate, as when the picker returns no date, keeps the previous text.
        tbDEND_C.Text = IIf(fMonth.sDate.Trim.Length > 0, fMonth.sDate.Trim, tbDEND_C.Text)
    End Sub

    Private Sub btnMonth_DEND_PO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_DEND_PO.Click
        Dim fMonth As FrmMonth
        fMonth = New FrmMonth(tbDEND_PO.Text.Trim, True)
        fMonth.ShowDialog()
        tbDEND_PO.Text = IIf(fMonth.sDate.Trim.Length > 0, fMonth.sDate.Trim, tbDEND_PO.Text)
    End Sub

    Private Sub btnMonth_DSOST_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_DSOST.Click
        Dim fMonth As FrmMonth
        fMonth = New FrmMonth(tbDSOST.Text.Trim, False)
        fMonth.ShowDialog()
        tbDSOST.Text = IIf(fMonth.sDate.Trim.Length > 0, fMonth.sDate.Trim, tbDSOST.Text)
    End Sub

    Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        FillResidents()
    End Sub

    Private Sub FillResidents()
        '============================================================================================================================================================
        Dim curGroupId As Integer = -1

        ' -1 stands for "all groups" when passed to VK.Read_Residents; otherwise the id comes from
        ' DS_Groups row index - 1.
        If cmbGroups.SelectedIndex > 0 Then
            curGroupId = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID")
        End If

        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        ' On a nonzero result the combo is emptied and the resident search disabled, so Check
        ' later stops printing for lack of a client.
        If VK.Read_Residents(cmbResidents, DS_Residents, True, curGroupId) <> 0 Then
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
        Else
            ' Selecting "< все >" raises cmbResidents_SelectedIndexChanged, which resets
            ' curRESIDENT_ID to 0 and clears any contract from the previous group.
            cmbResidents.SelectedIndex = 0
            btnFindResident.Enabled = True

        End If
        '============================================================================================================================================================
    End Sub

    Private Sub btnFindG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        ELSANOR.REFRESH.FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub

    Private Sub btnFindDogovor_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindDogovor.EnabledChanged
        ' The clear button is enabled exactly when the contract search button is.
        BtnClrDogovor.Enabled = btnFindDogovor.Enabled
    End Sub

    Private Sub chkNoPS_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNoPS.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        ' Unchecking on disable keeps PS from being sent as "*" in single-contract mode.
        If chkNoPS.Enabled = False Then chkNoPS.Checked = False
    End Sub

    Private Sub chkNoPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkNoPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
End Class

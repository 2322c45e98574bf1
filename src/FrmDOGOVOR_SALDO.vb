''' <summary>
''' Gathers the filters for a contract balance report and passes them as strings to
''' FrmReportViewer.Print_DOGOVOR_SALDO, with mode 0 after opening a new viewer window and mode 1
''' otherwise. Load fills the group and contract-type combos. Picking a group reloads the resident
''' combo through FillResidents, and picking a different resident drops any chosen contract. The
''' "all contracts" checkbox switches between portfolio filters (date range, contract type, no-PS
''' flag) and one contract picked in FrmDogovorSelection and shown by Read_DOGOVOR. Each combo
''' starts with a "&lt; все &gt;" item, so DataSet row n matches combo item n+1, and 0 in the cur
''' fields means nothing is selected.
''' </summary>
Public Class FrmDOGOVOR_SALDO

    ''' <summary>
    ''' RESIDENT_ID of the selected resident, or 0 for "&lt; все &gt;" or no selection;
    ''' cmbResidents_SelectedIndexChanged keeps it current.
    ''' </summary>
    Private curRESIDENT_ID As Integer
    ''' <summary>
    ''' Together with curDOG_NPP this identifies the single chosen contract; ClearDogovor sets both
    ''' to 0, and Read_DOGOVOR queries only when both are positive.
    ''' </summary>
    Private curDOG_ID As Integer
    Private curDOG_NPP As Integer

    ''' <summary>
    ''' Each DataSet is filled together with its combo, and row i of Tables(0) backs combo item i+1
    ''' because item 0 is "&lt; все &gt;".
    ''' </summary>
    Private DS_Residents As New DataSet
    Private DS_Groups As New DataSet
    Private DS_VID_KONTR As New DataSet

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmDOGOVOR_SALDO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Start with no resident or contract selected.
        curRESIDENT_ID = 0
        curDOG_ID = 0
        curDOG_NPP = 0

        'ГРУППЫ КЛИЕНТОВ, ЧЛЕНОВ ОБВ
        cmbGroups.Items.Clear()
        ' Items and DataSet are both emptied before the reread so that indexes stay aligned.
        DS_Groups.Clear()
        ' "< все >" must be added before the groups are appended; otherwise the index-minus-one
        ' lookups would point at the wrong rows.
        cmbGroups.Items.Add("< все >")
        VK.Read_Groups(cmbGroups, DS_Groups)
        ' Changing the index from -1 to 0 raises cmbGroups_SelectedIndexChanged, which fills the
        ' resident list for all groups.
        cmbGroups.SelectedIndex = 0

        ' The "as of" date defaults to gBaseDate.
        tbDSOST.Text = Format(gBaseDate, "dd.MM.yyyy")

        'ВИДЫ КОНТРАКТОВ-ДОГОВОРОВ
        cmbKodContract.Items.Clear()
        cmbKodContract.Items.Add("< все >")
        ' A nonzero result is treated as failure: the type list is emptied and the rest of Load,
        ' including the mode checkbox and label styling, is skipped.
        If Vid_KontrRead_DS(cmbKodContract, 4, DS_VID_KONTR) <> 0 Then
            cmbKodContract.Items.Clear()
            Exit Sub
        Else
            cmbKodContract.SelectedIndex = 0
        End If
        ' Portfolio mode is the starting state; when this changes the checkbox, its handler
        ' enables the range, type and no-PS filters.
        chkAllDogovor.Checked = True
        SetLabelsBold(Me)
    End Sub

    Private Sub btnPrint_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles btnPrint.Click

        ' Every report parameter is a string, and an empty string leaves that filter unset.
        Dim xRESIDENT_ID As String = ""
        Dim xGROUP_ID As String = ""
        Dim xDOG_ID As String = ""
        Dim xKOD_CONT_TYPE As String = ""
        Dim xBEG_DATE As String = ""
        Dim xEND_DATE As String = ""


        Dim xBASE As String = ""
        Dim xVARIANT As String = ""
        Dim xPES As String = ""

        If Check() Then

            ' The resident and group filters are exclusive: a specific resident is sent alone, and
            ' the group is sent only when residents show "< все >". Blank text sends neither,
            ' although Check already rejects that case.
            If cmbResidents.Text.Trim.Length = 0 Then
            ElseIf cmbResidents.Text <> "< все >" Then
                ' Combo item minus one gives the DataSet row, e.g. item 3 reads row 2.
                xRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
            ElseIf cmbGroups.Text <> "< все >" Then
                xGROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID").ToString.Trim
            End If

            ' "0" asks for all contracts; otherwise the id chosen through SelectDogovor is sent.
            If chkAllDogovor.Checked Then
                xDOG_ID = "0"
            Else
                xDOG_ID = curDOG_ID.ToString
            End If

            ' The type combo is disabled in single-contract mode, so the type is then forced to
            ' "0"; item 0 ("< все >") also yields "0".
            If cmbKodContract.Enabled Then
                If cmbKodContract.SelectedIndex = 0 Then xKOD_CONT_TYPE = "0" Else xKOD_CONT_TYPE = DS_VID_KONTR.Tables(0).Rows(cmbKodContract.SelectedIndex - 1).Item("KOD").ToString.Trim
            Else
                xKOD_CONT_TYPE = "0"
            End If

            ' The bounds are sent as typed and may be empty. In single-contract mode the boxes are
            ' disabled, and their EnabledChanged handlers normally clear them.
            xBEG_DATE = tbDEND_C.Text.Trim
            xEND_DATE = tbDEND_PO.Text.Trim

            xBASE = tbDSOST.Text.Trim

            ' Each radio button maps to a code from 0 to 4; if none is checked the code stays
            ' empty.
            If RadiobtnAll.Checked Then xVARIANT = "0"
            If RadiobtnNul.Checked Then xVARIANT = "1"
            If RadiobtnNotNul.Checked Then xVARIANT = "2"
            If RadiobtnPol.Checked Then xVARIANT = "3"
            If RadiobtnOtr.Checked Then xVARIANT = "4"

            ' "*" is sent only while chkNoPS is checked; disabling it unchecks it.
            If chkNoPS.Checked Then xPES = "*"

            ' The first argument chooses the output: 0 after showing a new viewer window, 1 for
            ' the other button.
            If RadioBtnPrintWindow.Checked Then
                Dim vFrmReportViewer As New FrmReportViewer
                vFrmReportViewer.Text = "Сальдо расчётов по контрактам"
                vFrmReportViewer.Show()
                FrmReportViewer.Print_DOGOVOR_SALDO(0, xGROUP_ID, xRESIDENT_ID, xDOG_ID, xKOD_CONT_TYPE, xBEG_DATE, xEND_DATE, xBASE, xVARIANT, xPES)
            Else
                FrmReportViewer.Print_DOGOVOR_SALDO(1, xGROUP_ID, xRESIDENT_ID, xDOG_ID, xKOD_CONT_TYPE, xBEG_DATE, xEND_DATE, xBASE, xVARIANT, xPES)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first failure, which beeps, shows a
    ''' message and focuses the control at fault; it returns True only when every check passes.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        If cmbResidents.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите Клиента Банка.", MsgBoxStyle.Exclamation, Text)
            cmbResidents.Focus()
        ElseIf Not chkAllDogovor.Checked And tbN_KONTR.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите информацию о контракте.", MsgBoxStyle.Exclamation, Text)
            btnFindDogovor.Focus()
        ElseIf tbDEND_C.Text.Trim.Length <> 0 And tbDEND_PO.Text.Trim.Length <> 0 AndAlso FormatDateForEqual(tbDEND_C.Text) > FormatDateForEqual(tbDEND_PO.Text) Then
            Beep()
            MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Text)
            tbDEND_C.Focus()
        ElseIf tbDSOST.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует дата по состоянию на", MsgBoxStyle.Exclamation, Text)
            tbDSOST.Focus()
        Else
            Check = True
        End If

    End Function

    Private Sub btnClose_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles btnClose.Click

        Close()
    End Sub

    Private Sub txtDSOST_TextChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles tbDSOST.TextChanged

        ' Input is filtered on every change and formatted when focus leaves the box in the next
        ' handler.
        FiltrInputDate(tbDSOST)
    End Sub

    Private Sub txtDSOST_LostFocus( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles tbDSOST.LostFocus

        FormatInputDate(tbDSOST, True)
    End Sub

    Private Sub FrmDOGOVOR_SALDO_KeyPress( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles MyBase.KeyPress

        ' Enter key presses that reach the form are marked handled, so the carriage return is
        ' suppressed; the KeyDown handlers below do the focus moves.
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbResidents_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles cmbResidents.KeyDown

        ' Enter on the resident combo skips ahead to the mode checkbox.
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            chkAllDogovor.Focus()
        End If
    End Sub

    Private Sub txtDSOST_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles tbDSOST.KeyDown

        ' Enter on the "as of" date jumps to the resident combo.
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub RadiobtnAll_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles RadiobtnAll.KeyDown
        ' Enter moves forward to the next tab-stop control, including nested ones, and wraps at
        ' the end; the other radio buttons and inputs below repeat this.
        If e.KeyCode = Keys.Enter Then e.Handled = True : Me.SelectNextControl(sender, True, True, True, True)
    End Sub
    Private Sub RadiobtnNul_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles RadiobtnNul.KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : Me.SelectNextControl(sender, True, True, True, True)
    End Sub
    Private Sub RadiobtnOtr_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles RadiobtnOtr.KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : Me.SelectNextControl(sender, True, True, True, True)
    End Sub
    Private Sub RadiobtnPol_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles RadiobtnPol.KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : Me.SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub RadioBtnPrintWindow_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles RadioBtnPrintWindow.KeyDown

        ' Enter on an output radio button returns to the group combo, which closes the keyboard
        ' loop through the form.
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            cmbGroups.Focus()
        End If
    End Sub

    Private Sub RadioBtnPrintPrinter_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles RadioBtnPrintPrinter.KeyDown

        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            cmbGroups.Focus()
        End If
    End Sub

    Private Sub btnFindResident_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub chkAllDogovor_CheckedChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles chkAllDogovor.CheckedChanged

        ' Portfolio mode drops any chosen contract, disables the contract search and opens the
        ' range, type and no-PS filters.
        If chkAllDogovor.Checked Then
            ClearDogovor()

            btnFindDogovor.Enabled = False

            tbDEND_C.Enabled = True
            tbDEND_PO.Enabled = True
            cmbKodContract.Enabled = True
            ' The type is reset to "< все >" because disabling the combo left it at index -1.
            cmbKodContract.SelectedIndex = 0
            chkNoPS.Enabled = True

        Else
            ' Contract search is enabled only for a specific resident (index above 0); disabling
            ' the other filters lets their EnabledChanged handlers clear them.
            If cmbResidents.SelectedIndex > 0 Then btnFindDogovor.Enabled = True
            tbDEND_C.Enabled = False
            tbDEND_PO.Enabled = False
            cmbKodContract.Enabled = False
            chkNoPS.Enabled = False
        End If
    End Sub


    Private Sub chkAllDogovor_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles chkAllDogovor.KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : Me.SelectNextControl(sender, True, True, True, True)
    End Sub

    ''' <summary>
    ''' Clears the shown contract and resets both ids to 0, so Check then fails in single-contract
    ''' mode until a new contract is picked.
    ''' </summary>
    Private Sub ClearDogovor()
        tbN_KONTR.Text = ""
        tbD_KONTR.Text = ""
        tbInPart.Text = ""
        curDOG_ID = 0
        curDOG_NPP = 0
    End Sub
    Private Sub BtnClrDogovor_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles BtnClrDogovor.Click
        ClearDogovor()
    End Sub

    Private Sub btnFindDogovor_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnFindDogovor.Click
        SelectDogovor()
    End Sub

    Private Sub SelectDogovor()
        ' The dialog gets the current resident and the current contract pair so that it can show
        ' the existing choice.
        Dim vFrmDogovorSelection As New FrmDogovorSelection(MDI.MDIForm.None, curRESIDENT_ID, 0, curDOG_ID, curDOG_NPP, 0)
        vFrmDogovorSelection.ShowDialog()
        ' Nothing in DOGOVOR_INFO is taken as a cancel, and the current selection is kept.
        If vFrmDogovorSelection.DOGOVOR_INFO IsNot Nothing Then
            With vFrmDogovorSelection.DOGOVOR_INFO
                ' The database is read only when no contract was held or the DOG_ID/DOG_NPP pair
                ' differs; choosing the same contract again changes nothing.
                If curDOG_ID = 0 Or (Not CInt(.Cells("DOG_ID").Value) = curDOG_ID) Or (Not CInt(.Cells("DOG_NPP").Value) = curDOG_NPP) Then
                    curDOG_ID = CInt(.Cells("DOG_ID").Value)
                    curDOG_NPP = CInt(.Cells("DOG_NPP").Value)
                    Read_DOGOVOR()
                End If
            End With
        End If
    End Sub

    Private Sub Read_DOGOVOR()
        ' Both ids must be positive; otherwise the shown fields stay as they are.
        If curDOG_ID > 0 And curDOG_NPP > 0 Then
            Dim DS_Dogovor As New DataSet
            Try
                ' The integer ids are turned into text and placed into an EXECUTE call with named
                ' parameters; the connection comes from gConString.
                Dim da As New SqlClient.SqlDataAdapter( _
                "EXECUTE DOGOVOR_SELECT_BY_NPP  @BANK_ID     = " & _
                gBANK_ID.ToString & ", @RESIDENT_ID = " & _
                curRESIDENT_ID.ToString.Trim & _
                ", @DOG_ID      = " & _
                curDOG_ID.ToString & ", @DOG_NPP     = " & curDOG_NPP.ToString _
                , gConString)
                da.SelectCommand.CommandTimeout = gCommandTimeout
                da.Fill(DS_Dogovor)

                ' Only the first row is used. With no rows a message is shown, and the text boxes
                ' keep their old values even though curDOG_ID and curDOG_NPP already hold the new
                ' pair.
                If DS_Dogovor.Tables(0).Rows.Count > 0 Then
                    tbN_KONTR.Text = DS_Dogovor.Tables(0).Rows(0).Item("N_KONTR").ToString.Trim
                    ' The contract date uses the same dd.MM.yyyy layout as the date inputs.
                    tbD_KONTR.Text = Format(DS_Dogovor.Tables(0).Rows(0).Item("D_KONTR"), "dd.MM.yyyy")
                    tbInPart.Text = DS_Dogovor.Tables(0).Rows(0).Item("NAMEP").ToString.Trim
                Else
                    MsgError("Контракт не найден.", Text)
                End If

            Catch SqlExc As Exception
                ' Any exception is reported with the procedure name and its message.
                MsgError("Ошибка при выполнении хранимой процедуры DOGOVOR_SELECT_BY_NPP." & vbCrLf & _
                SqlExc.Message.ToString, Text)
            Finally
                gConString.Close()
            End Try
        End If
    End Sub


    Private Sub cmbResidents_SelectedIndexChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles cmbResidents.SelectedIndexChanged
        Dim newRESIDENT_ID As Integer = 0
        ' Item 0 ("< все >") and index -1 both map to resident 0.
        If cmbResidents.SelectedIndex > 0 Then
            newRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")
        Else
            newRESIDENT_ID = 0
        End If
        ' The contract is cleared only on a real change of resident, so reselecting the same
        ' resident keeps the chosen contract.
        If newRESIDENT_ID <> curRESIDENT_ID Then
            curRESIDENT_ID = newRESIDENT_ID
            ClearDogovor()
        End If

        ' The search button follows the same rule as in chkAllDogovor_CheckedChanged: a specific
        ' resident and single-contract mode.
        If cmbResidents.SelectedIndex > 0 And Not chkAllDogovor.Checked Then
            btnFindDogovor.Enabled = True
        Else
            btnFindDogovor.Enabled = False
        End If
    End Sub

    Private Sub tbDEND_C_EnabledChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles tbDEND_C.EnabledChanged
        ' When EnabledChangedByForm returns True nothing happens; otherwise disabling clears the
        ' date and the month button follows the box's state.
        If EnabledChangedByForm() Then Exit Sub
        If Not tbDEND_C.Enabled Then tbDEND_C.Text = ""
        btnMonth_DEND_C.Enabled = tbDEND_C.Enabled
    End Sub

    Private Sub tbDEND_PO_EnabledChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles tbDEND_PO.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Not tbDEND_PO.Enabled Then tbDEND_PO.Text = ""
        btnMonth_DEND_PO.Enabled = tbDEND_PO.Enabled
    End Sub

    Private Sub txtDEND_C_TextChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles tbDEND_C.TextChanged
        FiltrInputDate(tbDEND_C)
    End Sub

    Private Sub txtDEND_C_LostFocus( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles tbDEND_C.LostFocus

        ' The range boxes use FormatInputDateDateTime, while the "as of" box uses FormatInputDate.
        FormatInputDateDateTime(tbDEND_C)
    End Sub

    Private Sub txtDEND_PO_TextChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles tbDEND_PO.TextChanged
        FiltrInputDate(tbDEND_PO)
    End Sub

    Private Sub txtDEND_PO_LostFocus( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles tbDEND_PO.LostFocus

        FormatInputDateDateTime(tbDEND_PO)
    End Sub

    Private Sub tbDEND_C_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles tbDEND_C.KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : Me.SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub tbDEND_PO_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles tbDEND_PO.KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : Me.SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub cmbKodContract_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles cmbKodContract.KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : Me.SelectNextControl(sender, True, True, True, True)
    End Sub
    Private Sub cmbKodContract_EnabledChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles cmbKodContract.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        ' Index -1 shows no type; chkAllDogovor_CheckedChanged sets index 0 again when the combo
        ' is re-enabled.
        If Not cmbKodContract.Enabled Then cmbKodContract.SelectedIndex = -1
    End Sub

    Private Sub btnMonth_DEND_C_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles btnMonth_DEND_C.Click
        Dim sDate As String = tbDEND_C.Text.Trim
        ' FrmMonth starts from the current text; True is passed for the range dates and False for
        ' the "as of" date.
        Dim fFormMonth As New FrmMonth(sDate, True)
        fFormMonth.ShowDialog()
        ' An empty result, such as after a cancel, keeps the old text.
        tbDEND_C.Text = IIf(fFormMonth.sDate.Trim.Length > 0, fFormMonth.sDate.Trim, tbDEND_C.Text)

    End Sub

    Private Sub btnMonth_DEND_PO_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles btnMonth_DEND_PO.Click
        Dim sDate As String = tbDEND_PO.Text.Trim
        Dim fFormMonth As New FrmMonth(sDate, True)
        fFormMonth.ShowDialog()
        tbDEND_PO.Text = IIf(fFormMonth.sDate.Trim.Length > 0, fFormMonth.sDate.Trim, tbDEND_PO.Text)
    End Sub

    Private Sub btnMonth_DSOST_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles btnMonth_DSOST.Click
        Dim sDate As String = tbDSOST.Text.Trim
        Dim fFormMonth As New FrmMonth(sDate, False)
        fFormMonth.ShowDialog()
        tbDSOST.Text = IIf(fFormMonth.sDate.Trim.Length > 0, fFormMonth.sDate.Trim, tbDSOST.Text)
    End Sub

    Private Sub cmbGroups_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : Me.SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmbGroups.SelectedIndexChanged
        ' A new group always rebuilds the resident list, which resets the resident to "< все >".
        FillResidents()
    End Sub

    Private Sub FillResidents()
        ' -1 is passed for "< все >" and asks Read_Residents for residents of every group.
        Dim xGR_ID As Integer = -1
        If cmbGroups.SelectedIndex > 0 Then
            xGR_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID")
        End If

        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        ' The items and the DataSet are both emptied before the refill to keep the index-minus-one
        ' mapping.
        DS_Residents.Clear()

        ' A nonzero result is a failure: the combo is left completely empty, with no "< все >"
        ' item, and its search is disabled, so Check will reject printing.
        If VK.Read_Residents(cmbResidents, DS_Residents, True, xGR_ID) <> 0 Then
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
            Exit Sub
        Else
            ' Selecting item 0 runs cmbResidents_SelectedIndexChanged, which sets curRESIDENT_ID
            ' to 0 and clears the contract if a resident was chosen before.
            cmbResidents.SelectedIndex = 0
            btnFindResident.Enabled = True
        End If

    End Sub

    Private Sub btnFindG_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles btnFindG.Click

        FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub


    Private Sub btnFindDogovor_EnabledChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles btnFindDogovor.EnabledChanged
        ' The contract clear button is available exactly when the contract search is.
        BtnClrDogovor.Enabled = btnFindDogovor.Enabled
    End Sub

    Private Sub chkNoPS_EnabledChanged( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) _
     Handles chkNoPS.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        ' Disabling unchecks the box, so no "*" is sent in single-contract mode.
        If Not chkNoPS.Enabled Then chkNoPS.Checked = False
    End Sub

    Private Sub chkNoPS_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles chkNoPS.KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : Me.SelectNextControl(sender, True, True, True, True)
    End Sub


End Class

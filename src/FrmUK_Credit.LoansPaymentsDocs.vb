' Handles the payments, loans, repayment-schedule and supporting-document grids of the credit
' contract form, along with the contract, authorisation and section-switching controls around
' them. Each grid is bound from a DataTable by its Fill method. Add, edit and delete actions open
' modal child forms chosen by the row's type column, and afterwards the payment and document lists
' are re-read through ReadOplata or ReadPD. Button availability is recomputed from user access
' rights, the row count and the number of chosen rows. Choosing a contract stores _dog_id and
' _dog_npp, copies its fields into the text boxes and reloads it through ReadDogovor. The section
' combo rebuilds the visible tab pages and loads each section's data only on the first visit.
Imports System.ComponentModel
Imports BCCAS
Imports BCCAS.Security
Imports BCCAS.Data

Partial Public Class FrmUK_Credit
    Inherits System.Windows.Forms.Form

#Region "Оплаты"

#Region "График возврата кредита"

    ''' <summary>
    ''' Asks for confirmation and then removes the current schedule row through the grid itself; no
    ''' database call is made here, and with no current row nothing happens.
    ''' </summary>
    Private Sub btnGrafRemove_Click(sender As System.Object, e As System.EventArgs) Handles btnGrafRemove.Click
        If gridGrafVozvr.CurrentRow Is Nothing Then
            Exit Sub
        End If
        If Message.Question("Удалить информацию о платеже?") = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        gridGrafVozvr.RemoveCurrentRow()
    End Sub

#End Region


#Region "Кредиты (займы)"

    ''' <summary>
    ''' Binds the loans grid to the supplied table; unlike the payment and document grids, no
    ''' buttons are recalculated here.
    ''' </summary>
    Private Sub FillZaim(DT As DataTable)
        gridZaim.UpdateDataSource(DT)
    End Sub
    Private Function gridZaim_Check() As Boolean

    End Function
    ''' <summary>
    ''' The guard exits only when rows exist but none is current. With an empty grid it falls
    ''' through, so Add ends enabled and Edit and Remove end disabled; with three rows and a current
    ''' row, all three buttons end enabled.
    ''' </summary>
    Private Sub gridZaim_CurrentCellChanged(sender As System.Object, e As System.EventArgs) Handles gridZaim.CurrentCellChanged
        If gridZaim.CurrentRow Is Nothing AndAlso gridZaim.RowCount > 0 Then Exit Sub

        btnZaimAdd.Enabled = True
        btnZaimEdit.Enabled = True
        btnZaimRemove.Enabled = True

        If gridZaim.RowCount = 0 Then
            btnZaimEdit.Enabled = False
            btnZaimRemove.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Opens the loan dialog in insert mode and hands it the grid and the current currency code
    ''' from tbKVALK. Nothing is re-read afterwards, so any grid change must come from the dialog
    ''' itself.
    ''' </summary>
    Private Sub btnZaimAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnZaimAdd.Click
        Dim fm = New FrmUK_Zaim(Action.Insert, _resident_id, gridZaim, tbKVALK.Text)
        fm.ShowDialog()
    End Sub
    ''' <summary>
    ''' Same dialog as Add but in edit mode; the dialog receives the grid rather than a row id.
    ''' </summary>
    Private Sub btnZaimEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnZaimEdit.Click
        Dim fm = New FrmUK_Zaim(Action.Edit, _resident_id, gridZaim, tbKVALK.Text)
        fm.ShowDialog()
    End Sub
    ''' <summary>
    ''' Returns early without a current row or when the user answers No; otherwise the row is
    ''' dropped through the grid's own RemoveCurrentRow.
    ''' </summary>
    Private Sub btnZaimRemove_Click(sender As System.Object, e As System.EventArgs) Handles btnZaimRemove.Click
        If gridZaim.CurrentRow Is Nothing Then Exit Sub
        If Message.Question("Удалить информацию о привлечении кредита (займа)?") = Windows.Forms.DialogResult.No Then Exit Sub
        gridZaim.RemoveCurrentRow()
    End Sub
#End Region


#Region "Оплаты"

    ''' <summary>
    ''' After binding, Sum and Delete-all are enabled only when the grid has rows and at least one
    ''' is chosen. The same rule is repeated in the click and key-press handlers, so the buttons
    ''' follow the user's choice of rows.
    ''' </summary>
    Private Sub FillOplata(DT As DataTable)
        gridOplata.UpdateDataSource(DT)
        If gridOplata.RowCount > 0 AndAlso gridOplata.ChosenRowCount > 0 Then
            btnSumOplata.Enabled = True
            btnDelAllOplata.Enabled = True
        Else
            btnSumOplata.Enabled = False
            btnDelAllOplata.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Type 0 opens FrmOplataD in insert mode with a zero payment id; any other value opens the
    ''' FrmOplata_VBKD dialog with id 0. The Using blocks dispose each dialog, and the list is
    ''' re-read whatever the dialog's result.
    ''' </summary>
    Private Sub Oplata_Add(OPLATA_TYPE As Integer)
        If OPLATA_TYPE = 0 Then
            Using FrmOplD = New FrmOplataD(Action.Insert, _resident_id, 0, _ps_id, 0)
                FrmOplD.ShowDialog()
            End Using
        Else
            Using FrmOplD = New FrmOplata_VBKD(_resident_id, _ps_id, 0)
                FrmOplD.ShowDialog()
            End Using
        End If
        ReadOplata()
    End Sub
    Private Sub Oplata_Edit()
        ' Editing needs both a current row and the Edition right for payments. Double-click goes
        ' through this same gate, so a user without the right gets no dialog from either route.
        If gridOplata.CurrentRow Is Nothing Or Not MDI.IsAccess(MDI.MDIForm.Oplata, Security.User.Access.Edition) Then Exit Sub
        ' Only type 1 goes to the VBK dialog, and every other type edits in FrmOplataD. This
        ' differs from Oplata_Add, where only 0 selects FrmOplataD. The id is taken from the
        ' formatted cell value and converted implicitly.
        If gridOplata.CurrentRow.Cells("OPLATA_TYPE").FormattedValue = 1 Then
            Using FrmOplD = New FrmOplata_VBKD(_resident_id, _ps_id, gridOplata.CurrentRow.Cells("OPL_ID").FormattedValue)
                FrmOplD.ShowDialog()
            End Using
        Else
            Using FrmOplD = New FrmOplataD(Action.Edit, _resident_id, gridOplata.CurrentRow.Cells("OPL_ID").FormattedValue, _ps_id, 0)
                FrmOplD.ShowDialog()
            End Using
        End If
        ReadOplata()
    End Sub
    ''' <summary>
    ''' The two flags let a caller skip the confirmation and the success message. The routing
    ''' matches Oplata_Edit: type 1 deletes through the VBK form, which also receives _ps_id, and
    ''' any other type through FrmOplataD without it. The list is not re-read here; that is left to
    ''' the caller.
    ''' </summary>
    Private Sub Oplata_Delete(OPLATA_TYPE As Integer, OPL_ID As Integer, Optional isQuestion As Boolean = True, Optional isMessageOK As Boolean = True)
        If isQuestion Then
            If Message.Question("Платёж будет удалён без возможности восстановления.", "Вы уверены, что хотите удалить платёж?", "Удаление платежа") = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If
        If OPLATA_TYPE = 1 Then
            FrmOplata_VBKD.OPLATA_VBK_DELETE(_resident_id, _ps_id, OPL_ID, isMessageOK)
        Else
            FrmOplataD.OPLATA_DELETE(_resident_id, OPL_ID, isMessageOK)
        End If
    End Sub
    Private Sub gridOplata_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridOplata.CellDoubleClick
        Oplata_Edit()
    End Sub
    ''' <summary>
    ''' Add, Edit and Remove are recomputed from the user's rights on every current-cell change.
    ''' With an empty grid, Edit and Remove are forced off, while Add still depends only on the
    ''' Insertion right.
    ''' </summary>
    Private Sub gridOplata_CurrentCellChanged(sender As System.Object, e As System.EventArgs) Handles gridOplata.CurrentCellChanged
        btnAddOplata.Enabled = MDI.IsAccess(MDI.MDIForm.Oplata, Security.User.Access.Insertion)
        btnEditOplata.Enabled = MDI.IsAccess(MDI.MDIForm.Oplata, Security.User.Access.Edition)
        btnRemoveOplata.Enabled = MDI.IsAccess(MDI.MDIForm.Oplata, Security.User.Access.Delete)
        If gridOplata.RowCount = 0 Then
            btnEditOplata.Enabled = False
            btnRemoveOplata.Enabled = False
        End If
    End Sub
    Private Sub gridOplata_CellMouseClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles gridOplata.CellMouseClick
        If gridOplata.RowCount > 0 AndAlso gridOplata.ChosenRowCount > 0 Then
            btnSumOplata.Enabled = True
            btnDelAllOplata.Enabled = True
        Else
            btnSumOplata.Enabled = False
            btnDelAllOplata.Enabled = False
        End If
    End Sub
    Private Sub gridOplata_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles gridOplata.KeyPress
        If gridOplata.RowCount > 0 AndAlso gridOplata.ChosenRowCount > 0 Then
            btnSumOplata.Enabled = True
            btnDelAllOplata.Enabled = True
        Else
            btnSumOplata.Enabled = False
            btnDelAllOplata.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Shows the shared popup menu directly under the button; the same menu is opened by the
    ''' document Add button.
    ''' </summary>
    Private Sub btnAddOplata_Click(sender As System.Object, e As System.EventArgs) Handles btnAddOplata.Click
        mnuQuestionOplataPD.Show(btnAddOplata, 0, btnAddOplata.Height)
    End Sub
    Private Sub btnEditOplata_Click(sender As System.Object, e As System.EventArgs) Handles btnEditOplata.Click
        Oplata_Edit()
    End Sub
    ''' <summary>
    ''' Type and id come from the current row. The list is re-read even when the user cancels the
    ''' confirmation.
    ''' </summary>
    Private Sub btnRemoveOplata_Click(sender As System.Object, e As System.EventArgs) Handles btnRemoveOplata.Click
        If gridOplata.CurrentRow Is Nothing Then Exit Sub
        Oplata_Delete(gridOplata.CurrentRow.Cells("OPLATA_TYPE").FormattedValue, gridOplata.CurrentRow.Cells("OPL_ID").FormattedValue)
        ReadOplata()
    End Sub
    ''' <summary>
    ''' Opens the shared totals menu below this button; the document Sum button opens the same menu.
    ''' </summary>
    Private Sub btnSumOplata_Click(sender As System.Object, e As System.EventArgs) Handles btnSumOplata.Click
        cntMnuSum.Show(btnSumOplata, 0, btnSumOplata.Height)
    End Sub
    ''' <summary>
    ''' Hands the payments grid to the shared DocumentsDelete, which the document grid's Delete-all
    ''' also uses.
    ''' </summary>
    Private Sub btnDelAllOplata_Click(sender As System.Object, e As System.EventArgs) Handles btnDelAllOplata.Click
        DocumentsDelete(gridOplata)
    End Sub

#End Region


#End Region


#Region "Подтверждающие документы"

#Region "ПД"
    ''' <summary>
    ''' Same binding and chosen-row rule as FillOplata, applied to the document grid and its Sum and
    ''' Delete-all buttons.
    ''' </summary>
    Private Sub FillPD(DT As DataTable)
        gridPD.UpdateDataSource(DT)
        If gridPD.RowCount > 0 AndAlso gridPD.ChosenRowCount > 0 Then
            btnSumPD.Enabled = True
            btnDelAllPD.Enabled = True
        Else
            btnSumPD.Enabled = False
            btnDelAllPD.Enabled = False
        End If
    End Sub
    Private Sub gridPD_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridPD.CellDoubleClick
        PD_Edit()
    End Sub
    ''' <summary>
    ''' Mirrors the payment grid's rule using the PD access rights: rights decide Add, and an empty
    ''' grid also turns off Edit and Remove.
    ''' </summary>
    Private Sub gridPD_CurrentCellChanged(sender As System.Object, e As System.EventArgs) Handles gridPD.CurrentCellChanged
        btnAddPD.Enabled = MDI.IsAccess(MDI.MDIForm.PD, Security.User.Access.Insertion)
        btnEditPD.Enabled = MDI.IsAccess(MDI.MDIForm.PD, Security.User.Access.Edition)
        btnRemovePD.Enabled = MDI.IsAccess(MDI.MDIForm.PD, Security.User.Access.Delete)
        If gridPD.RowCount = 0 Then
            btnEditPD.Enabled = False
            btnRemovePD.Enabled = False
        End If
    End Sub
    Private Sub gridPD_CellMouseClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles gridPD.CellMouseClick
        If gridPD.RowCount > 0 AndAlso gridPD.ChosenRowCount > 0 Then
            btnSumPD.Enabled = True
            btnDelAllPD.Enabled = True
        Else
            btnSumPD.Enabled = False
            btnDelAllPD.Enabled = False
        End If
    End Sub
    Private Sub gridPD_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles gridPD.KeyPress
        If gridPD.RowCount > 0 AndAlso gridPD.ChosenRowCount > 0 Then
            btnSumPD.Enabled = True
            btnDelAllPD.Enabled = True
        Else
            btnSumPD.Enabled = False
            btnDelAllPD.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Type 0 opens FrmPDD in insert mode with a zero document id; any other value opens
    ''' FrmSPR_CONFIRM_VBKD with id 0. The list is re-read afterwards in both cases.
    ''' </summary>
    Private Sub PD_Add(PD_TYPE As Integer)
        If PD_TYPE = 0 Then
            Dim FrmSpD = New FrmPDD(Action.Insert, _resident_id, 0, _ps_id)
            FrmSpD.ShowDialog()

        Else

            Dim FrmSpD = New FrmSPR_CONFIRM_VBKD(_resident_id, _ps_id, 0)
            FrmSpD.ShowDialog()
        End If

        ReadPD()
    End Sub
    ''' <summary>
    ''' The dialog is picked by the row's PD_TYPE: 2 opens the debt form, 3 the VBK confirmation, 4
    ''' the execution form, and 5 FrmPDD in edit mode. Any other type opens nothing, but the list is
    ''' still re-read.
    ''' </summary>
    Private Sub PD_Edit()
        If gridPD.CurrentRow Is Nothing Or Not MDI.IsAccess(MDI.MDIForm.PD, Security.User.Access.Edition) Then Exit Sub
        Dim PD_TYPE As Integer = gridPD.CurrentRow.Cells("PD_TYPE").FormattedValue
        Dim PD_ID As Integer = gridPD.CurrentRow.Cells("PD_ID").FormattedValue
        Select Case PD_TYPE
            Case 2
                ' The debt form receives D_CLOSE from the last transfer row, trimmed; with 3 rows
                ' that is row index 2. With no transfer rows, an empty string is passed.
                Dim D_CLOSE As String = ""
                If gridPerevod.RowCount > 0 Then
                    D_CLOSE = gridPerevod("D_CLOSE", gridPerevod.Rows.Count - 1).FormattedValue.ToString.Trim
                End If
                Dim ZadolForm = New FrmZADOLD(Action.Edit, _resident_id, _ps_id, tbD_UK.Text, D_CLOSE, PD_ID)
                ZadolForm.ShowDialog()
            Case 3
                Dim FrmSpD = New FrmSPR_CONFIRM_VBKD(_resident_id, _ps_id, PD_ID)
                FrmSpD.ShowDialog()
            Case 4
                Dim FrmSpD = New FrmISPOLNEND(Action.Edit, _resident_id, _ps_id, PD_ID)
                FrmSpD.ShowDialog()
            Case 5
                Dim FrmSpD = New FrmPDD(Action.Edit, _resident_id, PD_ID, _ps_id)
                FrmSpD.ShowDialog()
            Case Else
        End Select
        ReadPD()
    End Sub
    ''' <summary>
    ''' Deletion uses the same type codes as PD_Edit. Only types 3 and 5 receive isMessageOK; types
    ''' 2 and 4 are called without it. Unknown types delete nothing, and the caller re-reads the
    ''' list.
    ''' </summary>
    Private Sub PD_Delete(PD_TYPE As Integer, PD_ID As Integer, Optional isQuestion As Boolean = True, Optional isMessageOK As Boolean = True)
        If isQuestion Then
            If Message.Question("Подтверждающий документ будет удалён без возможности восстановления.", "Вы уверены, что хотите удалить ПД?", "Удаление ПД") = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If
        Select Case PD_TYPE
            Case 2
                FrmZADOLD.DeleteZadol(_resident_id, _ps_id, PD_ID)
            Case 3
                FrmSPR_CONFIRM_VBKD.SPR_CONFIRM_VBK_DELETE(_resident_id, _ps_id, PD_ID, isMessageOK)
            Case 4
                FrmISPOLNEND.DeleteISPOLNEN(_resident_id, _ps_id, PD_ID)
            Case 5
                FrmPDD.SPR_CONFIRM_DELETE(_resident_id, PD_ID, isMessageOK)
            Case Else

        End Select
    End Sub
    Private Sub btnAddPD_Click(sender As System.Object, e As System.EventArgs) Handles btnAddPD.Click
        mnuQuestionOplataPD.Show(btnAddPD, 0, btnAddPD.Height)
    End Sub
    Private Sub btnEditPD_Click(sender As System.Object, e As System.EventArgs) Handles btnEditPD.Click
        PD_Edit()
    End Sub
    ''' <summary>
    ''' The list is re-read after the call whether or not the user confirmed the deletion.
    ''' </summary>
    Private Sub btnRemovePD_Click(sender As System.Object, e As System.EventArgs) Handles btnRemovePD.Click
        If gridPD.CurrentRow Is Nothing Then Exit Sub
        PD_Delete(gridPD.CurrentRow.Cells("PD_TYPE").FormattedValue, gridPD.CurrentRow.Cells("PD_ID").FormattedValue)
        ReadPD()
    End Sub
    Private Sub btnSumPD_Click(sender As System.Object, e As System.EventArgs) Handles btnSumPD.Click
        cntMnuSum.Show(btnSumPD, 0, btnSumPD.Height)
    End Sub
    Private Sub btnDelAllPD_Click(sender As System.Object, e As System.EventArgs) Handles btnDelAllPD.Click
        DocumentsDelete(gridPD)
    End Sub
#End Region


#End Region

    ''' <summary>
    ''' Walks the whole control tree recursively. Every non-button control with TabStop gets the
    ''' Enter handler, and containers are descended into whether or not they received the handler
    ''' themselves.
    ''' </summary>
    Private Sub AddHandlerKeyDown(parent As Control)
        For Each ctrl As Control In parent.Controls
            If ctrl.TabStop And Not (TypeOf ctrl Is Button) Then
                AddHandler ctrl.KeyDown, New KeyEventHandler(AddressOf Me.Control_KeyDown)
            End If
            If ctrl.Controls.Count > 0 Then
                AddHandlerKeyDown(ctrl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Enter moves focus forward to the next tab-stop control, searching nested controls and
    ''' wrapping past the last one. Handled is set so the control does not process Enter itself.
    ''' Buttons are skipped, so Enter keeps its normal meaning on them.
    ''' </summary>
    Public Sub Control_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If TypeOf sender Is Button Then

        ElseIf e.KeyCode = Keys.Enter Then
            e.Handled = True
            MyBase.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The bank name is copied only when the picker returns OK; the picker is disposed in either
    ''' case.
    ''' </summary>
    Private Sub btnFillNAMEB_OFORM_Click(sender As System.Object, e As System.EventArgs) Handles btnFillNAMEB_OFORM.Click
        Dim b As New FrmBankSelectName
        If b.ShowDialog = Windows.Forms.DialogResult.OK Then
            tbNAMEB_OFORM.Text = b.NameBank
        End If
        b.Dispose()
    End Sub
    ''' <summary>
    ''' The font is Regular while the list is open and Bold once it closes (next handler), so the
    ''' chosen value is shown in bold.
    ''' </summary>
    Private Sub cmbContractCode_DropDown(sender As System.Object, e As System.EventArgs) Handles cmbContractCode.DropDown
        cmbContractCode.Font = New System.Drawing.Font(cmbContractCode.Font, System.Drawing.FontStyle.Regular)
    End Sub
    Private Sub cmbContractCode_DropDownClosed(sender As System.Object, e As System.EventArgs) Handles cmbContractCode.DropDownClosed
        cmbContractCode.Font = New System.Drawing.Font(cmbContractCode.Font, System.Drawing.FontStyle.Bold)
    End Sub
    ''' <summary>
    ''' The first character of the text is read as the contract type and must be a digit, or CInt
    ''' throws. Only in insert mode, dbo.MAKE_N_PS builds a number from the bank, type and base
    ''' date, and characters 4 to 7 of the result are then selected for editing. If that call fails,
    ''' the box gets a two-digit year plus a two-digit month (year 2031, month 7 gives "3107"), and
    ''' the early exit skips FillTypesInitialDebt.
    ''' </summary>
    Private Sub cmbContractCode_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbContractCode.SelectedIndexChanged
        If cmbContractCode.Text.Length = 0 Then Exit Sub
        Dim PS_Type As Integer = CInt(cmbContractCode.Text.Substring(0, 1))
        If _userOperation = Action.Insert Then
            Dim cmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.MAKE_N_PS", CommandType.StoredProcedure)
            cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
            cmd.Parameters.AddWithValue("@TYPE", PS_Type)
            cmd.Parameters.AddWithValue("@BASE_DATE", gBaseDate)
            Dim Info As ExecuteQueryInfo = Sql.ExecuteQuery(cmd)
            If Info.Status <> ExecuteCommandStatus.Success Then
                Message.Error("Ошибка при формировании уникального номера договора.", Info.Error, Me.Text)
                tbN_UK.Text = gBaseDate.Year.ToString.PadLeft(4, "0").Substring(2, 2) & gBaseDate.Month.ToString.PadLeft(2, "0").Substring(0, 2)
                Exit Sub
            Else
                tbN_UK.Text = Info.DT.Rows(0)(0).ToString
                tbN_UK.Select(4, 4)
            End If
        End If
        FillTypesInitialDebt(PS_Type)
    End Sub

    Private Sub cmbPR_RES_DropDown(sender As System.Object, e As System.EventArgs) Handles cmbPR_RES.DropDown
        cmbPR_RES.Font = New System.Drawing.Font(cmbPR_RES.Font, System.Drawing.FontStyle.Regular)
    End Sub
    Private Sub cmbPR_RES_DropDownClosed(sender As System.Object, e As System.EventArgs) Handles cmbPR_RES.DropDownClosed
        cmbPR_RES.Font = New System.Drawing.Font(cmbPR_RES.Font, System.Drawing.FontStyle.Bold)
    End Sub
    ''' <summary>
    ''' Each text change is passed through FiltrInputDate; full validation runs on leaving the box.
    ''' </summary>
    Private Sub tbD_UK_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbD_UK.TextChanged
        FiltrInputDate(tbD_UK)
    End Sub
    ''' <summary>
    ''' An invalid date cancels validation and keeps the focus in the box. CheckAddress runs only
    ''' after the date has been formatted successfully.
    ''' </summary>
    Private Sub tbD_UK_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles tbD_UK.Validating
        If Not FormatInputDateWithValidating(sender) Then
            e.Cancel = True
        Else
            CheckAddress()
        End If
    End Sub
    Private Sub tbD_PRED_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbD_PRED.TextChanged
        FiltrInputDate(tbD_PRED)
    End Sub
    Private Sub tbD_PRED_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles tbD_PRED.Validating
        If Not FormatInputDateWithValidating(sender) Then e.Cancel = True
    End Sub
    ''' <summary>
    ''' A CheckViolations result of 3 blocks the action entirely. The button caption serves as the
    ''' state: "Авторизовать" means authorise, and any other caption means cancel. The key passed is
    ''' the contract number, both registration parts and the first characters of the two combos,
    ''' joined by "/", so an empty combo makes Substring throw. After a successful call the caption
    ''' toggles, and the authorisation time is read back or cleared. A result of 1 also records a
    ''' violation.
    ''' </summary>
    Private Sub btnAuthor_Click(sender As System.Object, e As System.EventArgs) Handles btnAuthor.Click
        Dim IsViolation = 0

        IsViolation = CheckViolations(_ps_id)
        If IsViolation <> 3 Then


            If FrmMDI_UK.Authorise(_resident_id, _ps_id, tbN_UK.Text & "/" & tbRegN1.Text.Trim & "/" & tbRegN2.Text.Trim & "/" & cmbContractCode.Text.Substring(0, 1) & "/" & cmbPR_RES.Text.Substring(0, 1), btnAuthor.Text = "Авторизовать") Then
                If btnAuthor.Text = "Авторизовать" Then
                    btnAuthor.Text = "Отменить авторизацию"
                    tbD_AUTHORISE.Text = Format(CType(Read_PS_REKV_by_ID(_resident_id, _ps_id, "D_AUTHORISE"), DateTime), "dd.MM.yyyy HH:mm")
                Else
                    btnAuthor.Text = "Авторизовать"
                    tbD_AUTHORISE.Text = ""
                End If

                If IsViolation = 1 Then ViolationAdd(_ps_id)

            End If
        End If
    End Sub
    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Tag holds the previously selected index. Reselecting the same index exits early. Otherwise,
    ''' the tab open in the old section is stored in currentTabs under the old index. For example,
    ''' moving from index 0 to 2 stores the active tab under 0, sets Tag to 2 and, if a tab was
    ''' stored under 2, reopens it. On the very first call Tag is empty, so nothing is stored and
    ''' Tag is set after the rebuild.
    ''' </summary>
    Private Sub cmbVBKSection_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbVBKSection.SelectedIndexChanged
        Dim cmb As ComboBox = sender
        If cmb.SelectedItem Is Nothing Then Exit Sub
        If Not cmb.Tag Is Nothing Then
            If cmb.Tag = cmb.SelectedIndex Then
                Exit Sub
            Else
                If currentTabs.ContainsKey(CInt(cmb.Tag)) Then
                    currentTabs.Item(CInt(cmb.Tag)) = tabs.SelectedTab
                Else
                    currentTabs.Add(CInt(cmb.Tag), tabs.SelectedTab)
                End If
                cmb.Tag = cmb.SelectedIndex
            End If
        End If
        tabs.SuspendLayout()
        ' The three representative combo texts are saved before the pages are cleared and restored
        ' after the rebuild. Whatever the rebuild does to those combos, they end with the text
        ' they had before.
        TunerComboboxWithDS(0)
        tabs.TabPages.Clear()
        Me.Cursor = Cursors.WaitCursor
        ' Each section adds its own pages and loads its data only when the grid has no data source
        ' yet, so later visits reuse the loaded rows. A value not listed leaves no pages at all.
        Select Case cmb.SelectedValue
            Case "R1"
                tabs.TabPages.AddRange(New TabPage() {tabResidentDetails, tabPartnersDetails, tabDogovorDetails, tabTranche, tabPerevodInfo, tabPereofInfo, tabRI_6, tabRI_7_1_2, tabRI_7_3, tabRI_8_1_2, tabRI_8_3_4, tabRI_8_5, tabResidentDetails_9, tabThirdParty})

            Case "R2"
                tabs.TabPages.Add(tabOplataInfo)
                If gridOplata.DataSource Is Nothing Then ReadOplata()

            Case "R3"
                tabs.TabPages.AddRange(New TabPage() {tabPDInfo})
                If gridPD.DataSource Is Nothing Then ReadPD()
            Case "R4"
                tabs.TabPages.Add(tabZadol)
                If gridZadol.DataSource Is Nothing Then ReadZadol()
            Case "R5"
                tabs.TabPages.AddRange(New TabPage() {tabRV_I, tabRV_II})
                If gridVIOLATIONS_V_I.DataSource Is Nothing Then ReadViolations()
            Case "DOP"
                tabs.TabPages.AddRange(New TabPage() {tabDopInfo, tabSignatures})
            Case "4512U"
                tabs.TabPages.AddRange(New TabPage() {tabDailyTransfer, tabDailyTransfer_ECopy})
                If gridES.DataSource Is Nothing Then Read4512U()
        End Select
        Me.Cursor = Cursors.Default
        If cmb.Tag Is Nothing Then
            cmb.Tag = cmb.SelectedIndex
        Else
            If currentTabs.ContainsKey(cmb.SelectedIndex) Then
                tabs.SelectedTab = currentTabs.Item(cmb.SelectedIndex)
            End If
        End If
        tabs.ResumeLayout(False)
        TunerComboboxWithDS(1)
    End Sub
    ''' <summary>
    ''' Type 0 saves the three texts into the form fields, and any other value writes them back.
    ''' Calls must come in that order, or stale or empty text is restored.
    ''' </summary>
    Private Sub TunerComboboxWithDS(type As Integer)
        If type = 0 Then
            scmbUPOLNOMBText = cmbFIOUpolnomB.Text
            scmbUPOLNOMR1Text = cmbFIOUpolnomR1.Text
            scmbUPOLNOMR2Text = cmbFIOUpolnomR2.Text
        Else
            cmbFIOUpolnomB.Text = scmbUPOLNOMBText
            cmbFIOUpolnomR1.Text = scmbUPOLNOMR1Text
            cmbFIOUpolnomR2.Text = scmbUPOLNOMR2Text
        End If
    End Sub
    ''' <summary>
    ''' Edit and Clear for the contract are enabled only when the contract number is not blank.
    ''' Clearing or filling the box therefore toggles them automatically.
    ''' </summary>
    Private Sub tbN_KONTR_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbN_KONTR.TextChanged
        If tbN_KONTR.Text.Trim.Length > 0 Then
            btnEditDogovor.Enabled = True
            BtnClrDogovor.Enabled = True
        Else
            btnEditDogovor.Enabled = False
            BtnClrDogovor.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The selector gets the current contract id and sequence number, or 0 for either when unset,
    ''' and the type digit, or -2 when the contract-code combo is empty. When nothing is chosen,
    ''' DOGOVOR_INFO is Nothing and the handler returns.
    ''' </summary>
    Private Sub btnDogovorSelect_Click(sender As System.Object, e As System.EventArgs) Handles btnDogovorSelect.Click
        Dim FrmDgSel As FrmDogovorSelection
        FrmDgSel = New FrmDogovorSelection(MDI.MDIForm.UK, _resident_id, _ps_id, CInt(IIf(_dog_id > 0, _dog_id, 0)), CInt(IIf(_dog_npp > 0, _dog_npp, 0)), _
                                           If(cmbContractCode.Text.Length > 0, CInt(cmbContractCode.Text.Substring(0, 1)), -2))
        FrmDgSel.ShowDialog()
        If FrmDgSel.DOGOVOR_INFO Is Nothing Then Return
        Dim DogInfo As DataGridViewRow = FrmDgSel.DOGOVOR_INFO

        ' Fields are copied only when no contract was set or the chosen id or sequence number
        ' differs, so picking the same contract again changes nothing. Setting tbKVALK here also
        ' fires its TextChanged handler, which fills the currency name and the LIBOR list.
        If ((_dog_id = 0) Or (Not CInt(DogInfo.Cells("DOG_ID").Value) = _dog_id) Or (Not CInt(DogInfo.Cells("DOG_NPP").Value) = _dog_npp)) Then
            _dog_id = CInt(DogInfo.Cells("DOG_ID").Value)
            _dog_npp = CInt(DogInfo.Cells("DOG_NPP").Value)

            tbN_KONTR.Text = DogInfo.Cells("N_KONTR").FormattedValue
            tbD_KONTR.Text = DogInfo.Cells("D_KONTR").FormattedValue
            tbN_DOPSOGL.Text = DogInfo.Cells("N_DOPSOGL").FormattedValue
            tbD_DOPSOGL.Text = DogInfo.Cells("D_DOPSOGL").FormattedValue
            tbKVALK.Text = DogInfo.Cells("KVALK").FormattedValue
            tbSUMK.Text = DogInfo.Cells("SUMK").FormattedValue
            tbD_END.Text = DogInfo.Cells("D_END").FormattedValue
            tbR3_G7.Text = DogInfo.Cells("R3_G7").FormattedValue
            tbF2_R3_G8.Text = DogInfo.Cells("F2_R3_G8").FormattedValue
            tbF2_R3_G10.Text = DogInfo.Cells("F2_R3_G10___F2_R3_1_G9").FormattedValue
            _dog_type = DogInfo.Cells("VID_KONTR").FormattedValue
            ReadDogovor(True)
        End If
    End Sub
    ''' <summary>
    ''' The new id and sequence number are adopted only when both are positive, so cancelling the
    ''' dialog leaves the current contract in place.
    ''' </summary>
    Private Sub btnAddDogovor_Click(sender As System.Object, e As System.EventArgs) Handles btnAddDogovor.Click
        Dim DgFrm As New FrmDOGOVOR_Credit(Action.Insert, _resident_id, _dog_id, _dog_npp, If(cmbContractCode.Text.Length > 0, cmbContractCode.Text.Substring(0, 1), ""), True)
        DgFrm.ShowDialog()
        If DgFrm.NewDOG_ID > 0 And DgFrm.NewDOG_NPP > 0 Then
            _dog_id = DgFrm.NewDOG_ID
            _dog_npp = DgFrm.NewDOG_NPP
            ReadDogovor(False)
        End If
    End Sub
    ''' <summary>
    ''' The contract is reloaded after the dialog closes, whether or not anything was saved.
    ''' </summary>
    Private Sub btnEditDogovor_Click(sender As System.Object, e As System.EventArgs) Handles btnEditDogovor.Click
        Dim DgFrm As New FrmDOGOVOR_Credit(Action.Edit, _resident_id, _dog_id, _dog_npp, "", True)
        DgFrm.ShowDialog()
        ReadDogovor(False)
    End Sub
    ''' <summary>
    ''' Resets both ids to 0 and blanks every contract field. Blanking tbKVALK also triggers its
    ''' handler, which calls FillLIBOR with an empty code.
    ''' </summary>
    Private Sub BtnClrDogovor_Click(sender As System.Object, e As System.EventArgs) Handles BtnClrDogovor.Click
        _dog_id = 0
        _dog_npp = 0
        tbN_KONTR.Text = ""
        tbD_KONTR.Text = ""
        tbN_DOPSOGL.Text = ""
        tbD_DOPSOGL.Text = ""
        tbKVALK.Text = ""
        tbNameValw.Text = ""
        tbSUMK.Text = ""
        tbD_END.Text = ""
        tbR3_G7.Text = ""
        tbF2_R3_G8.Text = ""
        tbF2_R3_G10.Text = ""
        ReadDogovor(True)
    End Sub

    ''' <summary>
    ''' A return of 0 from ReadValutaName is taken as a known code. In insert mode the second
    ''' currency combo is reduced to this single code with its text blanked, and an unknown code
    ''' clears that combo's text and tbNAMEV. Outside insert mode only the name and the LIBOR list
    ''' change.
    ''' </summary>
    Private Sub tbKVALK_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbKVALK.TextChanged
        Dim VALNA As String = ""
        Dim VALNB As String = ""
        tbNameValw.Text = ""
        If ReadValutaName(tbKVALK.Text, VALNA, VALNB) = 0 Then
            tbNameValw.Text = VALNA
            If _userOperation = Action.Insert Then
                cmbF2_R62_G1.Items.Clear()
                cmbF2_R62_G1.Items.Add(tbKVALK.Text)
                cmbF2_R62_G1.Text = ""
            End If
            FillLIBOR(tbKVALK.Text)
        Else
            If _userOperation = Action.Insert Then
                cmbF2_R62_G1.Text = ""
                tbNAMEV.Text = ""
            End If
            FillLIBOR("")
        End If
    End Sub
    ''' <summary>
    ''' Each change is reformatted through Common.FormatInputSum with the same length argument used
    ''' for the other two sum boxes.
    ''' </summary>
    Private Sub tbSUMK_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbSUMK.TextChanged
        Common.FormatInputSum(tbSUMK, 22)
    End Sub
    Private Sub tbR3_G7_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbR3_G7.TextChanged
        Common.FormatInputSum(tbR3_G7, 22)
    End Sub
    Private Sub tbF2_R3_G8_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbF2_R3_G8.TextChanged
        Common.FormatInputSum(tbF2_R3_G8, 22)
    End Sub
    ''' <summary>
    ''' A non-blank value is looked up with VALW_GetName, and the name goes to tbNAMEV; a blank
    ''' value clears the name.
    ''' </summary>
    Private Sub cmbF2_R62_G1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbF2_R62_G1.SelectedIndexChanged
        If cmbF2_R62_G1.Text.Trim.Length > 0 Then
            Dim VALN As String = ""
            VALW_GetName(cmbF2_R62_G1.Text.Trim, VALN)
            tbNAMEV.Text = VALN
        Else
            tbNAMEV.Text = ""
        End If
    End Sub
End Class

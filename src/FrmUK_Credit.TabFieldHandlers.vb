' Event handlers for a credit-record form cover the account-operations, resident,
' preferential-issue and payment tabs. They connect text boxes to the input filters and date
' checks, and keep name and position boxes in step with their combos. They also set or remove the
' 4512-U transfer recommendation through a stored procedure. Context-menu commands go to either
' the payment grid or the PD grid, chosen by the selected tab or by the grid the menu opened on.
' The form fields _userOperation, _resident_id and _ps_id, together with Common.gBaseDate, supply
' the state. After a recommendation call succeeds, tbD_REC_SEND must be updated before
' DailyTransferEnabled reads it.
Imports BCCAS
Imports BCCAS.Data
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices

Partial Public Class FrmUK_Credit
    Inherits System.Windows.Forms.Form

#Region "Вкладка Информация об операциях по счетам"

    ''' <summary>
    ''' Runs once the currency code box has passed validation. Unlike the TextChanged handler, it
    ''' also reports an unknown code and moves focus back to the box. An empty box only clears the
    ''' name field and shows no message.
    ''' </summary>
    Private Sub cmbF2_R62_G1_Validated(sender As Object, e As EventArgs) Handles cmbF2_R62_G1.Validated
        If cmbF2_R62_G1.Text.Trim.Length > 0 Then
            Dim strTEMP As String = ""
            ' strTEMP is passed by reference and read afterwards. If it comes back empty, the code
            ' is treated as missing from the reference list.
            VK.VALW_GetName(cmbF2_R62_G1.Text.Trim, strTEMP)
            tbNAMEV.Text = strTEMP
            If strTEMP.Trim.Length = 0 Then
                Message.Error("Код валюты отсутствует в справочнике.", "")
                cmbF2_R62_G1.Focus()
            End If
        Else
            tbNAMEV.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Keeps tbNAMEV in step on every keystroke without any error message. A partly typed code
    ''' therefore shows an empty name until the user leaves the box.
    ''' </summary>
    Private Sub cmbF2_R62_G1_TextChanged(sender As Object, e As EventArgs) Handles cmbF2_R62_G1.TextChanged
        If cmbF2_R62_G1.Text.Trim.Length > 0 Then
            Dim strTEMP As String = ""
            VK.VALW_GetName(cmbF2_R62_G1.Text.Trim, strTEMP)
            tbNAMEV.Text = strTEMP
        Else
            tbNAMEV.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Sum boxes use a pair of handlers: each change is passed through FiltrInputSum, and on
    ''' leaving the box FormatInputSum is called with 16 as its second argument.
    ''' </summary>
    Private Sub tbF2_R62_G2_LostFocus(sender As Object, e As EventArgs) Handles tbF2_R62_G2.LostFocus
        FormatInputSum(tbF2_R62_G2, 16)
    End Sub

    Private Sub tbF2_R62_G2_TextChanged(sender As Object, e As EventArgs) Handles tbF2_R62_G2.TextChanged
        FiltrInputSum(tbF2_R62_G2)
    End Sub

    Private Sub tbF2_R62_G3_DATE_TextChanged(sender As Object, e As EventArgs) Handles tbF2_R62_G3_DATE.TextChanged
        FiltrInputDate(tbF2_R62_G3_DATE)
    End Sub

    ''' <summary>
    ''' When FormatInputDateWithValidating returns False, setting e.Cancel keeps focus in the box,
    ''' so the user cannot leave with a rejected date. Every date box in this file repeats this
    ''' pattern, with FiltrInputDate on each change.
    ''' </summary>
    Private Sub tbF2_R62_G3_DATE_Validating(sender As Object, e As CancelEventArgs) Handles tbF2_R62_G3_DATE.Validating
        If Not FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' The position box is filled from the "DOL" column of the selected item. The combo's items
    ''' must therefore be DataRowView rows that carry that column.
    ''' </summary>
    Private Sub cmbFIOUpolnomR1_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles cmbFIOUpolnomR1.SelectionChangeCommitted
        If cmbFIOUpolnomR1.SelectedItem Is Nothing Then
            tbDOLUpolnomR1.Text = ""
        Else
            tbDOLUpolnomR1.Text = CType(cmbFIOUpolnomR1.SelectedItem, DataRowView)("DOL").ToString
        End If
    End Sub

    ''' <summary>
    ''' When the text is erased, SelectedIndex is reset to -1 so no old selection remains. Typed
    ''' text that matches no item leaves SelectedItem as Nothing, and the position box is cleared.
    ''' </summary>
    Private Sub cmbFIOUpolnomR1_TextChanged(sender As Object, e As EventArgs) Handles cmbFIOUpolnomR1.TextChanged
        If cmbFIOUpolnomR1.Text.Length = 0 Then
            cmbFIOUpolnomR1.SelectedIndex = -1
            tbDOLUpolnomR1.Text = ""
        ElseIf cmbFIOUpolnomR1.SelectedItem Is Nothing Then
            tbDOLUpolnomR1.Text = ""
        Else
            tbDOLUpolnomR1.Text = CType(cmbFIOUpolnomR1.SelectedItem, DataRowView)("DOL").ToString
        End If
    End Sub

    ''' <summary>
    ''' Uses the same two-handler pattern as the R1 combo, applied to cmbFIOUpolnomR2 and
    ''' tbDOLUpolnomR2.
    ''' </summary>
    Private Sub cmbFIOUpolnomR2_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles cmbFIOUpolnomR2.SelectionChangeCommitted
        If cmbFIOUpolnomR2.SelectedItem Is Nothing Then
            tbDOLUpolnomR2.Text = ""
        Else
            tbDOLUpolnomR2.Text = CType(cmbFIOUpolnomR2.SelectedItem, DataRowView)("DOL").ToString
        End If
    End Sub

    Private Sub cmbFIOUpolnomR2_TextChanged(sender As Object, e As EventArgs) Handles cmbFIOUpolnomR2.TextChanged
        If cmbFIOUpolnomR2.Text.Length = 0 Then
            cmbFIOUpolnomR2.SelectedIndex = -1
            tbDOLUpolnomR2.Text = ""
        ElseIf cmbFIOUpolnomR2.SelectedItem Is Nothing Then
            tbDOLUpolnomR2.Text = ""
        Else
            tbDOLUpolnomR2.Text = CType(cmbFIOUpolnomR2.SelectedItem, DataRowView)("DOL").ToString
        End If
    End Sub

    ''' <summary>
    ''' Uses the same two-handler pattern again, applied to cmbFIOUpolnomB and tbDOLUpolnomB.
    ''' </summary>
    Private Sub cmbFIOUpolnomB_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles cmbFIOUpolnomB.SelectionChangeCommitted
        If cmbFIOUpolnomB.SelectedItem Is Nothing Then
            tbDOLUpolnomB.Text = ""
        Else
            tbDOLUpolnomB.Text = CType(cmbFIOUpolnomB.SelectedItem, DataRowView)("DOL").ToString
        End If
    End Sub

    Private Sub cmbFIOUpolnomB_TextChanged(sender As Object, e As EventArgs) Handles cmbFIOUpolnomB.TextChanged
        If cmbFIOUpolnomB.Text.Length = 0 Then
            cmbFIOUpolnomB.SelectedIndex = -1
            tbDOLUpolnomB.Text = ""
        ElseIf cmbFIOUpolnomB.SelectedItem Is Nothing Then
            tbDOLUpolnomB.Text = ""
        Else
            tbDOLUpolnomB.Text = CType(cmbFIOUpolnomB.SelectedItem, DataRowView)("DOL").ToString
        End If
    End Sub

    Private Sub tbDatePodpisiB_TextChanged(sender As Object, e As EventArgs) Handles tbDatePodpisiB.TextChanged
        FiltrInputDate(tbDatePodpisiB)
    End Sub

    Private Sub tbDatePodpisiB_Validating(sender As Object, e As CancelEventArgs) Handles tbDatePodpisiB.Validating
        If Not FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
    End Sub

    Private Sub tbDatePodpisiR1_TextChanged(sender As Object, e As EventArgs) Handles tbDatePodpisiR1.TextChanged
        FiltrInputDate(tbDatePodpisiR1)
    End Sub

    Private Sub tbDatePodpisiR1_Validating(sender As Object, e As CancelEventArgs) Handles tbDatePodpisiR1.Validating
        If Not FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
    End Sub

    Private Sub tbDatePodpisiR2_TextChanged(sender As Object, e As EventArgs) Handles tbDatePodpisiR2.TextChanged
        FiltrInputDate(tbDatePodpisiR2)
    End Sub

    Private Sub tbDatePodpisiR2_Validating(sender As Object, e As CancelEventArgs) Handles tbDatePodpisiR2.Validating
        If Not FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
    End Sub

    Private Sub tbD_REC_SEND_TextChanged(sender As Object, e As EventArgs) Handles tbD_REC_SEND.TextChanged
        FiltrInputDate(tbD_REC_SEND)
    End Sub

    Private Sub tbD_REC_SEND_Validating(sender As Object, e As CancelEventArgs) Handles tbD_REC_SEND.Validating
        If Not FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Enables or disables the three 4512-U controls. In insert mode, or for a user with IsAUDIT
    ''' set, all three are locked. Otherwise the comment box and the recommend button are enabled,
    ''' and Clear is enabled only while tbD_REC_SEND holds any text. Call it after tbD_REC_SEND
    ''' changes, as both button handlers do.
    ''' </summary>
    Private Sub DailyTransferEnabled()
        If Me._userOperation = Action.Insert Or Current.User.IsAUDIT = True Then
            tbPRIM_REC_SEND.Enabled = False
            btn4512Clear.Enabled = False
            btn4512Rec.Enabled = False
        Else
            tbPRIM_REC_SEND.Enabled = True
            btn4512Clear.Enabled = (tbD_REC_SEND.Text.Length > 0)
            btn4512Rec.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Shared, so it needs no form instance. It asks dbo.PS_D_REC_SEND_FTS to set or remove a
    ''' recommendation and reports the outcome to the user itself. It returns True only when the
    ''' execution status is Success and the return value is 0, and callers update the form only in
    ''' that case.
    ''' </summary>
    Public Shared Function RecommendtoTransfer(resident_id As Integer, ps_id As Integer, ReccomendDate As Object, ReccomendReason As String) As Boolean
        Dim cmm As SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_D_REC_SEND_FTS", CommandType.StoredProcedure)

        With cmm.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", resident_id)
            .AddWithValue("@PS_ID", ps_id)
            ' A date of Nothing is sent as DBNull, which is how btn4512Clear requests removal. Any
            ' other value must be convertible by Convert.ToDateTime.
            .AddWithValue("@D_REC_SEND_FTS", If(ReccomendDate IsNot Nothing, Convert.ToDateTime(ReccomendDate), DBNull.Value))
            .AddWithValue("@PRIM_REC_SEND_FTS", ReccomendReason)
            .AddWithValue("@UID", Current.User.UID)
            ' @RC is declared as an output parameter but is not read afterwards; success is judged
            ' only from the returned info.
            .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
        End With

        Dim info As Security.ExecuteInfo = Security.Sql.ExecuteCommand(cmm)
        If info.Status <> Security.ExecuteStatus.Success Or info.ReturnValue <> 0 Then
            Message.Error("Ошибка при изменении информации о рекомендации к передаче в рамках 4512-У.", "")
            RecommendtoTransfer = False
        Else
            ' The same date argument decides which success message is shown: a value means a
            ' recommendation was set, and Nothing means it was removed.
            If ReccomendDate IsNot Nothing Then
                Message.Information("УК успешно рекомендован к передаче в рамках 4512-У.", "")
            Else
                Message.Information("Информация о рекомендации к передаче в рамках 4512-У успешно удалена.", "")
            End If
            RecommendtoTransfer = True
        End If
    End Function

    ''' <summary>
    ''' Records the recommendation dated Common.gBaseDate with the trimmed comment. Only after the
    ''' procedure succeeds is the date written as dd.MM.yyyy. DailyTransferEnabled then runs again,
    ''' and Clear becomes enabled because the date box is no longer empty.
    ''' </summary>
    Private Sub btn4512Rec_Click(sender As Object, e As EventArgs) Handles btn4512Rec.Click
        If RecommendtoTransfer(Me._resident_id, Me._ps_id, Common.gBaseDate, tbPRIM_REC_SEND.Text.Trim) Then
            tbD_REC_SEND.Text = Format(Common.gBaseDate, "dd.MM.yyyy")
            DailyTransferEnabled()
        End If
    End Sub

    ''' <summary>
    ''' Sends Nothing and an empty reason to remove the recommendation. On success both boxes are
    ''' emptied before DailyTransferEnabled runs, so Clear ends up disabled.
    ''' </summary>
    Private Sub btn4512Clear_Click(sender As Object, e As EventArgs) Handles btn4512Clear.Click
        If RecommendtoTransfer(Me._resident_id, Me._ps_id, Nothing, "") Then
            tbD_REC_SEND.Text = ""
            tbPRIM_REC_SEND.Text = ""
            DailyTransferEnabled()
        End If
    End Sub

#End Region

#Region "Вкладка Резидент"

    Private Sub tbDGR_TextChanged(sender As Object, e As EventArgs) Handles tbDGR.TextChanged
        FiltrInputDate(tbDGR)
    End Sub

    Private Sub tbDGR_Validating(sender As Object, e As CancelEventArgs) Handles tbDGR.Validating
        If Not FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' The INN and KPP boxes pass each change through FiltrInputNumber; the same pair repeats on
    ''' the preferential-issue tab.
    ''' </summary>
    Private Sub tbINN_TextChanged(sender As Object, e As EventArgs) Handles tbINN.TextChanged
        FiltrInputNumber(tbINN)
    End Sub

    Private Sub tbKPP_TextChanged(sender As Object, e As EventArgs) Handles tbKPP.TextChanged
        FiltrInputNumber(tbKPP)
    End Sub

    Private Sub btnFillResidentDetails_Click(sender As Object, e As EventArgs) Handles btnFillResidentDetails.Click
        FilltabResidentDetails()
    End Sub

    ''' <summary>
    ''' Uses the same filter-on-change and format-on-leave pair as tbF2_R62_G2, again with 16 as the
    ''' FormatInputSum argument.
    ''' </summary>
    Private Sub tbF2_R67_SUM_LostFocus(sender As Object, e As EventArgs) Handles tbF2_R67_SUM.LostFocus
        FormatInputSum(tbF2_R67_SUM, 16)
    End Sub

    Private Sub tbF2_R67_SUM_TextChanged(sender As Object, e As EventArgs) Handles tbF2_R67_SUM.TextChanged
        FiltrInputSum(tbF2_R67_SUM)
    End Sub

#End Region

#Region "Вкладка Выдано на льготных условиях"


    Private Sub tb8_DGR_TextChanged(sender As Object, e As EventArgs) Handles tb8_DGR.TextChanged
        FiltrInputDate(tb8_DGR)
    End Sub

    Private Sub tb8_DGR_Validating(sender As Object, e As CancelEventArgs) Handles tb8_DGR.Validating
        If Not FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
    End Sub

    Private Sub tb8_INN_TextChanged(sender As Object, e As EventArgs) Handles tb8_INN.TextChanged
        FiltrInputNumber(tb8_INN)
    End Sub

    Private Sub tb8_KPP_TextChanged(sender As Object, e As EventArgs) Handles tb8_KPP.TextChanged
        FiltrInputNumber(tb8_KPP)
    End Sub

    Private Sub tbD_PRED_PROJECT_DOG_TextChanged(sender As Object, e As EventArgs) Handles tbD_PRED_PROJECT_DOG.TextChanged
        FiltrInputDate(tbD_PRED_PROJECT_DOG)
    End Sub

    Private Sub tbD_PRED_PROJECT_DOG_Validating(sender As Object, e As CancelEventArgs) Handles tbD_PRED_PROJECT_DOG.Validating
        If Not FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
    End Sub


    Private Sub tbD_PRED_SIGNED_DOG_TextChanged(sender As Object, e As EventArgs) Handles tbD_PRED_SIGNED_DOG.TextChanged
        FiltrInputDate(tbD_PRED_SIGNED_DOG)
    End Sub

    Private Sub tbD_PRED_SIGNED_DOG_Validating(sender As Object, e As CancelEventArgs) Handles tbD_PRED_SIGNED_DOG.Validating
        If Not FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
    End Sub

#End Region

    ''' <summary>
    ''' Shows the checkbox in red while it is checked and in dim grey otherwise, so the flag stands
    ''' out.
    ''' </summary>
    Private Sub chkPRIZ_NOT_USE_CheckedChanged(sender As Object, e As EventArgs) Handles chkPRIZ_NOT_USE.CheckedChanged
        If chkPRIZ_NOT_USE.Checked Then
            chkPRIZ_NOT_USE.ForeColor = Color.Red
        Else
            chkPRIZ_NOT_USE.ForeColor = Color.DimGray
        End If
    End Sub

#Region "Вкладка Оплата"

    Private Sub tbDOCUMENT_DATE_TextChanged(sender As Object, e As EventArgs) Handles tbDOCUMENT_DATE.TextChanged
        FiltrInputDate(tbDOCUMENT_DATE)
    End Sub

    Private Sub tbDOCUMENT_DATE_Validating(sender As Object, e As CancelEventArgs) Handles tbDOCUMENT_DATE.Validating
        If Not FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
    End Sub

    Private Sub tbD_CLOSE_DR_TextChanged(sender As Object, e As EventArgs) Handles tbD_CLOSE_DR.TextChanged
        FiltrInputDate(tbD_CLOSE_DR)
    End Sub

    Private Sub tbD_CLOSE_DR_Validating(sender As Object, e As CancelEventArgs) Handles tbD_CLOSE_DR.Validating
        If Not FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
    End Sub

#End Region

    ''' <summary>
    ''' This popup item is shared by the payment and PD tabs, and the selected tab decides which
    ''' adder runs with argument 0. On any other tab nothing happens.
    ''' </summary>
    Private Sub mnuCurrentBank_Click(sender As Object, e As EventArgs) Handles mnuCurrentBank.Click
        If tabs.SelectedTab Is tabOplataInfo Then
            Oplata_Add(0)
        End If
        If tabs.SelectedTab Is tabPDInfo Then
            PD_Add(0)
        End If
    End Sub

    ''' <summary>
    ''' Same routing as mnuCurrentBank, but both adders receive 1, matching the "from transferred"
    ''' wording that the menu shows for this item.
    ''' </summary>
    Private Sub mnuOtherBank_Click(sender As Object, e As EventArgs) Handles mnuOtherBank.Click
        If tabs.SelectedTab Is tabOplataInfo Then
            Oplata_Add(1)
        End If
        If tabs.SelectedTab Is tabPDInfo Then
            PD_Add(1)
        End If
    End Sub

    ''' <summary>
    ''' Relabels the two shared items just before the menu appears. tabOplataInfo gets payment
    ''' wording, and any other tab gets PD wording.
    ''' </summary>
    Private Sub mnuQuestionOplataPD_Opening(sender As Object, e As CancelEventArgs) Handles mnuQuestionOplataPD.Opening
        If tabs.SelectedTab Is tabOplataInfo Then
            mnuCurrentBank.Text = "Добавить платёж"
            mnuOtherBank.Text = "Добавить платёж из переводной ВБК"
        Else
            mnuCurrentBank.Text = "Добавить ПД"
            mnuOtherBank.Text = "Добавить ПД из переводной ВБК"
        End If
    End Sub

    Private Sub tbDATE_DOC_PRED_TextChanged(sender As Object, e As EventArgs) Handles tbDATE_DOC_PRED.TextChanged
        FiltrInputDate(tbDATE_DOC_PRED)
    End Sub

    Private Sub tbDATE_DOC_PRED_Validating(sender As Object, e As CancelEventArgs) Handles tbDATE_DOC_PRED.Validating
        If Not FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Reacts only while the code combo has focus, so selections made in code by the name-combo
    ''' handler are not echoed back. It selects the first name row whose "KOD" equals the typed
    ''' text. If none matches it selects Nothing, which clears the name selection.
    ''' </summary>
    Private Sub cmbP_KODS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbP_KODS.TextChanged
        If cmbP_KODS.Focused Then
            cmbP_KODS_Name.SelectedItem = (From r As DataRowView In cmbP_KODS_Name.Items Where r("KOD") = cmbP_KODS.Text).FirstOrDefault
        End If
    End Sub
    ''' <summary>
    ''' When non-blank text is not an exact item of the code combo, shows an error naming the text
    ''' and returns focus to the combo.
    ''' </summary>
    Private Sub cmbP_KODS_Validating(sender As Object, e As EventArgs) Handles cmbP_KODS.Validating
        If cmbP_KODS.Text.Trim <> "" And cmbP_KODS.FindStringExact(cmbP_KODS.Text) = -1 Then
            Message.Error(String.Format("Код страны «{0}» отсутствует в справочнике.", cmbP_KODS.Text), Me.Text)
            cmbP_KODS.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The reverse direction: while the name combo is focused, the code combo row whose KOD equals
    ''' its SelectedValue is selected. The Focused checks on both sides stop the two handlers from
    ''' driving each other in a loop.
    ''' </summary>
    Private Sub cmbP_KODS_Name_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbP_KODS_Name.SelectedValueChanged
        If cmbP_KODS_Name.Focused Then
            cmbP_KODS.SelectedItem = (From r As DataRowView In cmbP_KODS.Items Where r("KOD") = cmbP_KODS_Name.SelectedValue).First
        End If
    End Sub

    ''' <summary>
    ''' One context menu serves both grids, and the grid it opened on (SourceControl) sets the
    ''' wording. Edit and Remove need at least one row, while Sum and Remove-all need at least one
    ''' chosen row. For example, with 3 rows and 0 chosen, Edit and Remove are enabled and Sum and
    ''' Remove-all are disabled.
    ''' </summary>
    Private Sub cntMnuGrid_Opening(sender As Object, e As CancelEventArgs) Handles cntMnuGrid.Opening
        Dim grid As GridView = CType(CType(sender, ContextMenuStrip).SourceControl, GridView)

        If grid.Name = "gridOplata" Then
            mnuAdd.Text = "Добавить платёж"
            mnuAddOtherBank.Text = "Добавить платёж из переводной ВБК"
            mnuSum.Text = "Сумма выбранных платежей"
            mnuRemoveAll.Text = "Удалить выбранные платежи"
        Else
            mnuAdd.Text = "Добавить ПД"
            mnuAddOtherBank.Text = "Добавить ПД из переводной ВБК"
            mnuSum.Text = "Сумма выбранных ПД"
            mnuRemoveAll.Text = "Удалить выбранные ПД"
        End If

        mnuEdit.Enabled = (grid.RowCount > 0)
        mnuRemove.Enabled = (grid.RowCount > 0)
        mnuSum.Enabled = (grid.ChosenRowCount > 0)
        mnuRemoveAll.Enabled = (grid.ChosenRowCount > 0)

    End Sub
    ''' <summary>
    ''' The grid is reached through the clicked item's owning ContextMenuStrip. Grid names other
    ''' than gridOplata and gridPD cause no action.
    ''' </summary>
    Private Sub mnuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdd.Click
        Dim grid As GridView = CType(CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, GridView)
        Select Case grid.Name
            Case "gridOplata"
                Oplata_Add(0)
            Case "gridPD"
                PD_Add(0)
        End Select
    End Sub
    Private Sub mnuAddOtherBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddOtherBank.Click
        Dim grid As GridView = CType(CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, GridView)
        Select Case grid.Name
            Case "gridOplata"
                Oplata_Add(1)
            Case "gridPD"
                PD_Add(1)
        End Select
    End Sub
    Private Sub mnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.Click
        Dim grid As GridView = CType(CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, GridView)
        Select Case grid.Name
            Case "gridOplata"
                Oplata_Edit()
            Case "gridPD"
                PD_Edit()
        End Select
    End Sub
    ''' <summary>
    ''' Deletes only the current row, taking its type and id from the formatted cell values, then
    ''' reloads that grid's data so the list matches. With no current row it returns at once.
    ''' </summary>
    Private Sub mnuRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRemove.Click
        Dim grid As GridView = CType(CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, GridView)
        If grid.CurrentRow Is Nothing Then
            Return
        End If

        Select Case grid.Name
            Case "gridOplata"
                Oplata_Delete(CInt(grid.CurrentRow.Cells("OPLATA_TYPE").FormattedValue), CInt(grid.CurrentRow.Cells("OPL_ID").FormattedValue), True, True)
                ReadOplata()
            Case "gridPD"
                PD_Delete(CInt(grid.CurrentRow.Cells("PD_TYPE").FormattedValue), CInt(grid.CurrentRow.Cells("PD_ID").FormattedValue), True, True)
                ReadPD()
        End Select
    End Sub

    ''' <summary>
    ''' Before the sum submenu opens, the payment-currency item is relabelled for payments or PDs
    ''' according to the selected tab.
    ''' </summary>
    Private Sub cntMnuSum_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cntMnuSum.Opening
        If tabs.SelectedTab Is tabOplataInfo Then
            mnuSum_VALP.Text = "Сумма в валюте платежа"
        Else
            mnuSum_VALP.Text = "Сумма в валюте ПД"
        End If
    End Sub
    ''' <summary>
    ''' Sums the chosen documents on the visible tab in the document's own currency. Payments use
    ''' the VALP/SUMP columns and PDs use PD_VALP/PD_SUMP, and the last argument is the title. The
    ''' tab is used here, not the menu's source grid.
    ''' </summary>
    Private Sub mnuSum_VALP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSum_VALP.Click
        If tabs.SelectedTab Is tabOplataInfo Then
            DocumentsSum(gridOplata, "VALP", "SUMP", "Сумма платежей в валюте платежа")
        End If
        If tabs.SelectedTab Is tabPDInfo Then
            DocumentsSum(gridPD, "PD_VALP", "PD_SUMP", "Сумма ПД в валюте ПД")
        End If
    End Sub
    ''' <summary>
    ''' Same as the payment-currency sum, using the contract-currency columns VALK/SUMK or
    ''' PD_VALK/PD_SUMK.
    ''' </summary>
    Private Sub mnuSum_VALK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSum_VALK.Click
        If tabs.SelectedTab Is tabOplataInfo Then
            DocumentsSum(gridOplata, "VALK", "SUMK", "Сумма платежей в валюте контракта")
        End If
        If tabs.SelectedTab Is tabPDInfo Then
            DocumentsSum(gridPD, "PD_VALK", "PD_SUMK", "Сумма ПД в валюте контракта")
        End If
    End Sub
    ''' <summary>
    ''' Passes the grid the context menu opened on to DocumentsDelete, which handles its chosen
    ''' rows. The handler is wired to mnuRemoveAll, whatever its own name suggests.
    ''' </summary>
    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRemoveAll.Click
        DocumentsDelete(CType(CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, GridView))
    End Sub

End Class

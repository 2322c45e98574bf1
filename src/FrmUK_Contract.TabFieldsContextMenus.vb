' Event handlers for the contract form's first and third tabs, plus the context menus shared by
' its payment and supporting-document (ПД) grids. Date and number text boxes filter keystrokes on
' TextChanged and check the whole value on Validating. A context menu finds its grid through
' SourceControl and picks the work from that grid's Name, while toolbar menus and sum menus pick
' it from tabs.SelectedTab. Add, edit, delete and sum operations go to other members of the form,
' such as Oplata_Add, PD_Delete and DocumentsSum. After a delete, the grid is reloaded through
' ReadOplata or ReadPD.
Imports BCCAS.Data
Imports BCCAS

Imports System.ComponentModel

Partial Public Class FrmUK_Contract
	Inherits System.Windows.Forms.Form

#Region "Первая вкладка"
	''' <summary>
	''' Рекомендовать к переводу
	''' </summary>
	Private Sub btn4512Clear_Click(sender As Object, e As EventArgs) Handles btn4512Clear.Click
		' Calling RecommendtoTransfer with Nothing and an empty note clears the recommendation.
		' The date and note boxes are emptied, and DailyTransferEnabled is re-run, only when that
		' call returns True, so a failed call leaves the screen unchanged.
		If RecommendtoTransfer(_resident_id, _ps_id, Nothing, "") Then
			tbD_REC_SEND.Text = ""
			tbPRIM_REC_SEND.Text = ""
			DailyTransferEnabled()
		End If
	End Sub


	Private Sub tbDGR_TextChanged(sender As Object, e As System.EventArgs) Handles tbDGR.TextChanged
		FiltrInputDate(tbDGR)
	End Sub

	''' <summary>
	''' Setting e.Cancel keeps focus in the box while FormatInputDateWithValidating rejects its
	''' text. Every date box below repeats this pair: FiltrInputDate on TextChanged, then this check
	''' on Validating.
	''' </summary>
	Private Sub tbDGR_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles tbDGR.Validating
		If Not FormatInputDateWithValidating(sender) Then e.Cancel = True
	End Sub

	''' <summary>
	''' INN and KPP boxes only run FiltrInputNumber on each change and have no Validating step.
	''' </summary>
	Private Sub tbINN_TextChanged(sender As Object, e As System.EventArgs) Handles tbINN.TextChanged
		FiltrInputNumber(tbINN)
	End Sub

	Private Sub tbKPP_TextChanged(sender As Object, e As System.EventArgs) Handles tbKPP.TextChanged
		FiltrInputNumber(tbKPP)
	End Sub

	Private Sub btnFillResidentDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFillResidentDetails.Click
		FilltabResidentDetails()


	End Sub

	''' <summary>
	''' cmb7_2 can only be used while chk7_1 is ticked. Unticking the box disables it, and its
	''' EnabledChanged handler then clears the text.
	''' </summary>
	Private Sub chk7_1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk7_1.CheckedChanged
		cmb7_2.Enabled = chk7_1.Checked
	End Sub

	Private Sub cmb7_2_EnabledChanged(sender As System.Object, e As System.EventArgs) Handles cmb7_2.EnabledChanged
		' When EnabledChangedByForm() returns True, the handler exits before clearing, so the
		' combo's text survives enable changes made that way.
		If EnabledChangedByForm() Then Exit Sub
		If Not cmb7_2.Enabled Then
			cmb7_2.Text = ""
		End If
	End Sub

	Private Sub tb8_DGR_TextChanged(sender As System.Object, e As System.EventArgs) Handles tb8_DGR.TextChanged
		FiltrInputDate(tb8_DGR)
	End Sub

	Private Sub tb8_DGR_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles tb8_DGR.Validating
		If Not FormatInputDateWithValidating(sender) Then e.Cancel = True
	End Sub

	Private Sub tb8_INN_TextChanged(sender As Object, e As System.EventArgs) Handles tb8_INN.TextChanged
		FiltrInputNumber(tb8_INN)
	End Sub

	Private Sub tb8_KPP_TextChanged(sender As Object, e As System.EventArgs) Handles tb8_KPP.TextChanged
		FiltrInputNumber(tb8_KPP)
	End Sub

	Private Sub tbD_PRED_PROJECT_DOG_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbD_PRED_PROJECT_DOG.TextChanged
		FiltrInputDate(tbD_PRED_PROJECT_DOG)
	End Sub

	Private Sub tbD_PRED_PROJECT_DOG_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles tbD_PRED_PROJECT_DOG.Validating
		If Not FormatInputDateWithValidating(sender) Then e.Cancel = True
	End Sub

	Private Sub tbD_PRED_SIGNED_DOG_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbD_PRED_SIGNED_DOG.TextChanged
		FiltrInputDate(tbD_PRED_SIGNED_DOG)
	End Sub

	Private Sub tbD_PRED_SIGNED_DOG_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles tbD_PRED_SIGNED_DOG.Validating
		If Not FormatInputDateWithValidating(sender) Then e.Cancel = True
	End Sub

	''' <summary>
	''' The colour only mirrors the check state: red when ticked, dim grey otherwise.
	''' </summary>
	Private Sub chkPRIZ_NOT_USE_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkPRIZ_NOT_USE.CheckedChanged
		If chkPRIZ_NOT_USE.Checked Then
			chkPRIZ_NOT_USE.ForeColor = Color.Red
		Else
			chkPRIZ_NOT_USE.ForeColor = Color.DimGray
		End If
	End Sub

	Private Sub tbDOCUMENT_DATE_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbDOCUMENT_DATE.TextChanged
		FiltrInputDate(tbDOCUMENT_DATE)
	End Sub

	Private Sub tbDOCUMENT_DATE_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles tbDOCUMENT_DATE.Validating
		If Not FormatInputDateWithValidating(sender) Then e.Cancel = True
	End Sub

	Private Sub tbD_CLOSE_DR_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbD_CLOSE_DR.TextChanged
		FiltrInputDate(tbD_CLOSE_DR)
	End Sub

	Private Sub tbD_CLOSE_DR_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles tbD_CLOSE_DR.Validating
		If Not FormatInputDateWithValidating(sender) Then e.Cancel = True
	End Sub

#End Region

#Region "Третья вкладка"
	Private Sub mnuCurrentBank_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCurrentBank.Click
		' The two If tests are independent. The numeric argument is 0 for the current bank's item
		' and 1 for a transfer ВБК. On any tab other than these two, the click does nothing.
		If tabs.SelectedTab Is tabOplataInfo Then Oplata_Add(0)
		If tabs.SelectedTab Is tabRIII_I Then PD_Add(0)
	End Sub

	Private Sub mnuOtherBank_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOtherBank.Click
		If tabs.SelectedTab Is tabOplataInfo Then Oplata_Add(1)
		If tabs.SelectedTab Is tabRIII_I Then PD_Add(1)
	End Sub

	''' <summary>
	''' The same two menu items serve payments and supporting documents, so their captions are set
	''' each time the menu opens. Any tab other than tabOplataInfo gets the ПД captions.
	''' </summary>
	Private Sub mnuQuestionOplataPD_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnuQuestionOplataPD.Opening
		If tabs.SelectedTab Is tabOplataInfo Then
			mnuCurrentBank.Text = "Добавить платёж"
			mnuOtherBank.Text = "Добавить платёж из переводной ВБК"
		Else
			mnuCurrentBank.Text = "Добавить ПД"
			mnuOtherBank.Text = "Добавить ПД из переводной ВБК"
		End If
	End Sub

	Private Sub tbDATE_DOC_PRED_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbDATE_DOC_PRED.TextChanged
		FiltrInputDate(tbDATE_DOC_PRED)
	End Sub

	Private Sub tbDATE_DOC_PRED_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles tbDATE_DOC_PRED.Validating
		If Not FormatInputDateWithValidating(sender) Then e.Cancel = True
	End Sub

	''' <summary>
	''' Ticking chkPR_SALDO ticks chkPR_SALDO_PDZ and locks it. Unticking unticks it and unlocks it,
	''' so the user can then set it separately.
	''' </summary>
	Private Sub chkPR_SALDO_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkPR_SALDO.CheckedChanged
		chkPR_SALDO_PDZ.Checked = chkPR_SALDO.Checked
		chkPR_SALDO_PDZ.Enabled = Not chkPR_SALDO.Checked
	End Sub

	''' <summary>
	''' The code combo and the name combo update each other, and each acts only while it has focus.
	''' This stops a programmatic selection in one from firing the other back. Typing a code that
	''' matches no row's KOD makes FirstOrDefault return Nothing, which clears the name selection.
	''' </summary>
	Private Sub cmbP_KODS_TextChanged(sender As System.Object, e As System.EventArgs) Handles cmbP_KODS.TextChanged
		If cmbP_KODS.Focused Then
			Me.cmbP_KODS_Name.SelectedItem = Me.cmbP_KODS_Name.Items.Cast(Of DataRowView)().FirstOrDefault(Function(r) r("KOD") = Me.cmbP_KODS.Text)
		End If
	End Sub

	Private Sub cmbP_KODS_Validating(sender As Object, e As System.EventArgs) Handles cmbP_KODS.Validating
		' An empty or whitespace code passes. A non-empty code must match an item exactly. For
		' example, if "840" is not in the list, the error is shown and focus is put back, but the
		' event itself is not cancelled.
		If Me.cmbP_KODS.Text.Trim <> "" And Me.cmbP_KODS.FindStringExact(Me.cmbP_KODS.Text) = -1 Then
			Message.Error(String.Format("Код страны «{0}» отсутствует в справочнике.", Me.cmbP_KODS.Text), Me.Text)
			Me.cmbP_KODS.Focus()
		End If
	End Sub

	''' <summary>
	''' Selecting a name picks the code row whose KOD equals the name combo's SelectedValue. First
	''' requires that such a row exists among the code combo's items.
	''' </summary>
	Private Sub cmbP_KODS_Name_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cmbP_KODS_Name.SelectedValueChanged
		If Me.cmbP_KODS_Name.Focused Then
			Me.cmbP_KODS.SelectedItem = Me.cmbP_KODS.Items.Cast(Of DataRowView)().First(Function(r) r("KOD") = Me.cmbP_KODS_Name.SelectedValue)
		End If
	End Sub

	''' <summary>
	''' One menu serves gridOplata, gridPD and gridPD_Dop, and its captions and enabled states are
	''' rebuilt from the grid it opened on. Adding is disabled for gridPD_Dop. Edit and Remove need
	''' at least one row, while Sum and Remove-all need at least one chosen row (ChosenRowCount).
	''' </summary>
	Private Sub cntMnuGrid_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cntMnuGrid.Opening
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
		mnuAdd.Enabled = grid.Name <> "gridPD_Dop"
		mnuAddOtherBank.Enabled = grid.Name <> "gridPD_Dop"
		mnuEdit.Enabled = grid.RowCount > 0
		mnuRemove.Enabled = grid.RowCount > 0
		mnuSum.Enabled = grid.ChosenRowCount > 0
		mnuRemoveAll.Enabled = grid.ChosenRowCount > 0
	End Sub

	Private Sub mnuAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAdd.Click
		' The menu item's Owner is the context menu, and its SourceControl is the grid that was
		' right-clicked. The gridPD_Dop case does nothing, which matches the item being disabled
		' there.
		Select Case CType(CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, GridView).Name
			Case "gridOplata" : Oplata_Add(0)
			Case "gridPD" : PD_Add(0)
			Case "gridPD_Dop"
		End Select
	End Sub

	Private Sub mnuAddOtherBank_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAddOtherBank.Click
		Select Case CType(CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, GridView).Name
			Case "gridOplata" : Oplata_Add(1)
			Case "gridPD" : PD_Add(1)
			Case "gridPD_Dop"
		End Select
	End Sub

	''' <summary>
	''' Oplata_Edit takes no arguments. The PD grids pass the current row's type and id, taken from
	''' the plain column names in gridPD and the II_-prefixed ones in gridPD_Dop. Without a current
	''' row, nothing is edited.
	''' </summary>
	Private Sub mnuEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit.Click
		Dim grid As GridView = CType(CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, GridView)
		Select Case grid.Name
			Case "gridOplata" : Oplata_Edit()
			Case "gridPD" : If Not grid.CurrentRow Is Nothing Then PD_Edit(grid.CurrentRow.Cells("PD_TYPE").FormattedValue, grid.CurrentRow.Cells("PD_ID").FormattedValue)
			Case "gridPD_Dop" : If Not grid.CurrentRow Is Nothing Then PD_Edit(grid.CurrentRow.Cells("II_PD_TYPE").FormattedValue, grid.CurrentRow.Cells("II_PD_ID").FormattedValue)
		End Select
	End Sub

	''' <summary>
	''' After each delete, the matching grid is reloaded: ReadOplata for payments, and ReadPD for
	''' both PD grids.
	''' </summary>
	Private Sub mnuRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRemove.Click
		Dim grid As GridView = CType(CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, GridView)
		If grid.CurrentRow Is Nothing Then Exit Sub
		Select Case grid.Name
			Case "gridOplata"
				Oplata_Delete(grid.CurrentRow.Cells("OPLATA_TYPE").FormattedValue, grid.CurrentRow.Cells("OPL_ID").FormattedValue, True, True)
				ReadOplata()
			Case "gridPD"
				' A PD whose type is 1 and whose PRIM_VBK_GR12 cell is non-empty is refused with a
				' message, with no delete or reload. A row of type 0, or of type 1 with an empty
				' note, is deleted.
				If grid.CurrentRow.Cells("PD_TYPE").FormattedValue = 1 AndAlso grid.CurrentRow.Cells("PRIM_VBK_GR12").FormattedValue.ToString.Length > 0 Then
					Message.Information("Подтверждающие документы из переводной ВБК, информация которых основана на данных деклараций на товары, принятых из ФТС, не подлежат удалению.", "")
				Else
					PD_Delete(grid.CurrentRow.Cells("PD_TYPE").FormattedValue, grid.CurrentRow.Cells("PD_ID").FormattedValue, True, True)
					ReadPD()
				End If
			Case "gridPD_Dop"
				If grid.CurrentRow.Cells("II_PD_TYPE").FormattedValue = 1 AndAlso grid.CurrentRow.Cells("II_PRIM_VBK_GR12").FormattedValue.ToString.Length > 0 Then
					Message.Information("Подтверждающие документы из переводной ВБК, информация которых основана на данных деклараций на товары, принятых из ФТС, не подлежат удалению.", "")
				Else
					PD_Delete(grid.CurrentRow.Cells("II_PD_TYPE").FormattedValue, grid.CurrentRow.Cells("II_PD_ID").FormattedValue, True, True)
					ReadPD()
				End If
		End Select
	End Sub

	''' <summary>
	''' The expected-sum items and their separator only apply to PD grids, so they are hidden on the
	''' payments tab and shown on any other tab.
	''' </summary>
	Private Sub cntMnuSum_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cntMnuSum.Opening
		If tabs.SelectedTab Is tabOplataInfo Then
			mnuSum_VALP.Text = "Сумма в валюте платежа"
			mnuSepSumOzhid.Visible = False
			mnuSumOzhid_VALP.Visible = False
			mnuSumOzhid_VALK.Visible = False
		Else
			mnuSum_VALP.Text = "Сумма в валюте ПД"
			mnuSepSumOzhid.Visible = True
			mnuSumOzhid_VALP.Visible = True
			mnuSumOzhid_VALK.Visible = True
		End If
	End Sub

	''' <summary>
	''' DocumentsSum receives the grid, the currency column, the amount column and the title for the
	''' result. The selected tab decides which grid and which column pair are summed.
	''' </summary>
	Private Sub mnuSum_VALP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSum_VALP.Click
		If tabs.SelectedTab Is tabOplataInfo Then DocumentsSum(gridOplata, "VALP", "SUMP", "Сумма платежей в валюте платежа")
		If tabs.SelectedTab Is tabRIII_I Then DocumentsSum(gridPD, "SPR_CONFIRM_VBK_VALP", "SPR_CONFIRM_VBK_SUMP", "Сумма ПД в валюте ПД")
		If tabs.SelectedTab Is tabRIII_II Then DocumentsSum(gridPD_Dop, "II_VALP", "II_SUMP", "Сумма ПД в валюте ПД")
	End Sub

	Private Sub mnuSum_VALK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSum_VALK.Click
		If tabs.SelectedTab Is tabOplataInfo Then DocumentsSum(gridOplata, "VALK", "SUMK", "Сумма платежей в валюте контракта")
		If tabs.SelectedTab Is tabRIII_I Then DocumentsSum(gridPD, "SPR_CONFIRM_VBK_VALK", "SPR_CONFIRM_VBK_SUMK", "Сумма ПД в валюте контракта")
		If tabs.SelectedTab Is tabRIII_II Then DocumentsSum(gridPD_Dop, "II_VALK", "II_SUMK", "Сумма ПД в валюте контракта")
	End Sub

	''' <summary>
	''' Expected sums exist only for the two PD tabs. On the payments tab, neither If matches and
	''' nothing happens.
	''' </summary>
	Private Sub mnuSumOzhid_VALP_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles mnuSumOzhid_VALP.Click
		If tabs.SelectedTab Is tabRIII_I Then DocumentsSum(gridPD, "SPR_CONFIRM_VBK_VALP", "SPR_CONFIRM_SUMP_OZHID", "Ожидаемая сумма в валюте ПД")
		If tabs.SelectedTab Is tabRIII_II Then DocumentsSum(gridPD_Dop, "II_VALP", "II_SUMP_OZHID", "Ожидаемая сумма в валюте ПД")
	End Sub

	Private Sub mnuSumOzhid_VALK_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles mnuSumOzhid_VALK.Click
		If tabs.SelectedTab Is tabRIII_I Then DocumentsSum(gridPD, "SPR_CONFIRM_VBK_VALK", "SPR_CONFIRM_SUMK_OZHID", "Ожидаемая сумма в валюте контракта")
		If tabs.SelectedTab Is tabRIII_II Then DocumentsSum(gridPD_Dop, "II_VALK", "II_SUMK_OZHID", "Ожидаемая сумма в валюте контракта")
	End Sub

	''' <summary>
	''' This handler is wired to mnuRemoveAll, not a menu named mnuDelete. It hands the
	''' right-clicked grid to DocumentsDelete.
	''' </summary>
	Private Sub mnuDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRemoveAll.Click
		DocumentsDelete(CType(CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, GridView))
	End Sub

#End Region

End Class

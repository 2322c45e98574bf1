' Event handlers for the form's entry, signer, filter and print controls. Enter on most fields
' calls SelectNextControl to move along the tab order, and several handlers instead jump to a
' specific tab or control. Date textboxes run FiltrInputDate on every text change and
' FormatInputDate when focus leaves. Signer combo boxes copy the DOL value from the dataset row
' whose position matches the selected item. Leaving tabPereof is blocked until a change date and
' one of three basis radio buttons are set. The group combo reloads the resident list through
' Read_Residents.
Imports BCCAS

Partial Public Class FrmPereofAllPS
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Enter moves focus forward to the next tab-stop control, descending into containers and
	''' wrapping at the end; e.Handled = True keeps the key from reaching the textbox.
	''' </summary>
	Private Sub tbN_DOC_PEREOF_KeyDown(sender As Object, e As KeyEventArgs) Handles tbN_DOC_PEREOF.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			SelectNextControl(DirectCast(sender, Control), True, True, True, True)
		End If
	End Sub

	Private Sub tbD_SIGN_PEREOF_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_SIGN_PEREOF.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			SelectNextControl(DirectCast(sender, Control), True, True, True, True)
		End If
	End Sub

	''' <summary>
	''' Delegates the search in cmbResidents to FindInCmb with the RESIDENT key.
	''' </summary>
	Private Sub btnFindResident_Click(sender As Object, e As EventArgs) Handles btnFindResident.Click
		FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
	End Sub

	''' <summary>
	''' The typed path seeds the dialog only when Dir finds an entry for it; a trailing backslash is
	''' dropped first, so "C:\Out\" is checked as "C:\Out". Any exception from Dir is swallowed, so
	''' the dialog opens with its previous path instead.
	''' </summary>
	Private Sub BtnFolderBrowser_Click(sender As Object, e As EventArgs) Handles BtnFolderBrowser.Click
		Dim PATH As String = tbPathToFile.Text.Trim
		If PATH.Length > 0 Then
			If PATH.Substring(PATH.Length - 1, 1) = "\" Then PATH = PATH.Substring(0, PATH.Length - 1)
			Try
				If Dir(PATH, FileAttribute.Directory).Trim.Length <> 0 Then
					FolderBrowserDialog1.SelectedPath = PATH
				End If
			Catch ex As Exception
			End Try
		End If
		' The textbox is overwritten only on OK; Cancel leaves the typed path untouched.
		If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
			tbPathToFile.Text = FolderBrowserDialog1.SelectedPath
		End If
		FolderBrowserDialog1.Dispose()
	End Sub

	''' <summary>
	''' The path box, browse button, create-directory box and format choices follow the checkbox;
	''' the format label and radio buttons are hidden rather than disabled.
	''' </summary>
	Private Sub ChkPrintToFile_CheckedChanged(sender As Object, e As EventArgs) Handles ChkPrintToFile.CheckedChanged
		If ChkPrintToFile.Checked Then
			tbPathToFile.Enabled = True
			BtnFolderBrowser.Enabled = True
			lbFormat.Visible = True
			rbDoc.Visible = True
			rbPdf.Visible = True
			chkCreateDirectory.Enabled = True
		Else
			tbPathToFile.Enabled = False
			BtnFolderBrowser.Enabled = False
			lbFormat.Visible = False
			rbDoc.Visible = False
			rbPdf.Visible = False
			chkCreateDirectory.Enabled = False
		End If
	End Sub

	''' <summary>
	''' FormatInputDate runs here on LostFocus, while tbD_MOD_EGRUL uses Leave for the same pairing.
	''' </summary>
	Private Sub tbDATE_DOC_PRED_LostFocus(sender As Object, e As EventArgs) Handles tbDATE_DOC_PRED.LostFocus
		FormatInputDate(tbDATE_DOC_PRED, True)
	End Sub

	Private Sub tbDATE_DOC_PRED_TextChanged(sender As Object, e As EventArgs) Handles tbDATE_DOC_PRED.TextChanged
		FiltrInputDate(tbDATE_DOC_PRED)
	End Sub

	Private Sub cmbFIOUpolnomB_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbFIOUpolnomB.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			SelectNextControl(DirectCast(sender, Control), True, True, True, True)
		End If
	End Sub

	''' <summary>
	''' The combo index is used directly as the row index into the first table of DS_UpolnomBID, so
	''' the combo items must stay in the same order as those rows. A DBNull DOL clears the textbox;
	''' otherwise the trimmed value is shown. An index of -1 leaves the textbox as it was.
	''' </summary>
	Private Sub cmbFIOUpolnomB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFIOUpolnomB.SelectedIndexChanged
		Dim ind As Integer = cmbFIOUpolnomB.SelectedIndex
		If ind >= 0 Then
			If IsDBNull(DS_UpolnomBID.Tables(0).Rows(ind).Item("DOL")) Then
				tbDOLUpolnomB.Text = ""
			Else
				tbDOLUpolnomB.Text = Trim(DS_UpolnomBID.Tables(0).Rows(ind).Item("DOL"))
			End If
		End If
	End Sub

	Private Sub cmbFIOUpolnomR1_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbFIOUpolnomR1.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			SelectNextControl(DirectCast(sender, Control), True, True, True, True)
		End If
	End Sub

	''' <summary>
	''' R1 and R2 both read from DS_UpolnomRID, so the two combos share one row list and one
	''' ordering requirement.
	''' </summary>
	Private Sub cmbFIOUpolnomR1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFIOUpolnomR1.SelectedIndexChanged
		Dim ind As Integer = cmbFIOUpolnomR1.SelectedIndex
		If ind >= 0 Then
			If IsDBNull(DS_UpolnomRID.Tables(0).Rows(ind).Item("DOL")) Then
				tbDOLUpolnomR1.Text = ""
			Else
				tbDOLUpolnomR1.Text = Trim(DS_UpolnomRID.Tables(0).Rows(ind).Item("DOL"))
			End If
		End If
	End Sub

	Private Sub cmbFIOUpolnomR2_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbFIOUpolnomR2.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			SelectNextControl(DirectCast(sender, Control), True, True, True, True)
		End If
	End Sub

	Private Sub cmbFIOUpolnomR2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFIOUpolnomR2.SelectedIndexChanged
		Dim ind As Integer = cmbFIOUpolnomR2.SelectedIndex
		If ind >= 0 Then
			If IsDBNull(DS_UpolnomRID.Tables(0).Rows(ind).Item("DOL")) Then
				tbDOLUpolnomR2.Text = ""
			Else
				tbDOLUpolnomR2.Text = Trim(DS_UpolnomRID.Tables(0).Rows(ind).Item("DOL"))
			End If
		End If
	End Sub

	Private Sub tbDOLUpolnomB_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDOLUpolnomB.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			SelectNextControl(DirectCast(sender, Control), True, True, True, True)
		End If
	End Sub

	Private Sub tbDOLUpolnomR1_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDOLUpolnomR1.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			SelectNextControl(DirectCast(sender, Control), True, True, True, True)
		End If
	End Sub

	Private Sub tbDOLUpolnomR2_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDOLUpolnomR2.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			SelectNextControl(DirectCast(sender, Control), True, True, True, True)
		End If
	End Sub

	''' <summary>
	''' When tbDOLUpolnomR1 is disabled, Enter skips the R1 and R2 fields and goes straight to the
	''' print tab; otherwise focus moves on as usual.
	''' </summary>
	Private Sub tbDatePodpisiB_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDatePodpisiB.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			If Not tbDOLUpolnomR1.Enabled Then
				tabPS_Pereof.SelectedTab = tabPrint
				ChkPrintToPrinter.Focus()
			Else
				SelectNextControl(DirectCast(sender, Control), True, True, True, True)
			End If
		End If
	End Sub

	Private Sub tbDatePodpisiR1_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDatePodpisiR1.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			SelectNextControl(DirectCast(sender, Control), True, True, True, True)
		End If
	End Sub

	''' <summary>
	''' R2's date is the last signer field, so Enter always switches to tabPrint and focuses
	''' ChkPrintToPrinter.
	''' </summary>
	Private Sub tbDatePodpisiR2_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDatePodpisiR2.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			tabPS_Pereof.SelectedTab = tabPrint
			ChkPrintToPrinter.Focus()
		End If
	End Sub

	Private Sub tbDatePodpisiB_TextChanged(sender As Object, e As EventArgs) Handles tbDatePodpisiB.TextChanged
		FiltrInputDate(tbDatePodpisiB)
	End Sub

	Private Sub tbDatePodpisiB_LostFocus(sender As Object, e As EventArgs) Handles tbDatePodpisiB.LostFocus
		FormatInputDate(tbDatePodpisiB, True)
	End Sub

	Private Sub tbDatePodpisiR1_TextChanged(sender As Object, e As EventArgs) Handles tbDatePodpisiR1.TextChanged
		FiltrInputDate(tbDatePodpisiR1)
	End Sub

	Private Sub tbDatePodpisiR1_LostFocus(sender As Object, e As EventArgs) Handles tbDatePodpisiR1.LostFocus
		FormatInputDate(tbDatePodpisiR1, True)
	End Sub

	Private Sub tbDatePodpisiR2_TextChanged(sender As Object, e As EventArgs) Handles tbDatePodpisiR2.TextChanged
		FiltrInputDate(tbDatePodpisiR2)
	End Sub

	Private Sub tbDatePodpisiR2_LostFocus(sender As Object, e As EventArgs) Handles tbDatePodpisiR2.LostFocus
		FormatInputDate(tbDatePodpisiR2, True)
	End Sub

	Private Sub rbAddInformation_KeyDown(sender As Object, e As KeyEventArgs) Handles rbAddInformation.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			SelectNextControl(DirectCast(sender, Control), True, True, True, True)
		End If
	End Sub

	Private Sub rbClearInformation_KeyDown(sender As Object, e As KeyEventArgs) Handles rbClearInformation.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			SelectNextControl(DirectCast(sender, Control), True, True, True, True)
		End If
	End Sub

	Private Sub rbNotChange_KeyDown(sender As Object, e As KeyEventArgs) Handles rbNotChange.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			SelectNextControl(DirectCast(sender, Control), True, True, True, True)
		End If
	End Sub

	Private Sub ChkPrintPS_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkPrintPS.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			SelectNextControl(DirectCast(sender, Control), True, True, True, True)
		End If
	End Sub

	Private Sub ChkPrintVBK_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkPrintVBK.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			SelectNextControl(DirectCast(sender, Control), True, True, True, True)
		End If
	End Sub

	''' <summary>
	''' Wired to rbChangeResidentInfo.KeyDown. Enter first requires a non-empty change date, then
	''' one of the three basis buttons to be checked, and only then opens tabListPS at cmbGroups.
	''' e.Handled is set only on success, so on failure the key still reaches the radio button.
	''' </summary>
	Private Sub rbPEREOF_OSN_p8_4_a3_KeyDown(sender As Object, e As KeyEventArgs) Handles rbChangeResidentInfo.KeyDown
		If e.KeyCode = Keys.Enter Then
			If tbD_PS_MOD.Text.Length = 0 Then
				Message.Information("Укажите дату внесения изменений.", Text)
				tabPS_Pereof.SelectedTab = tabPereof
				tbD_PS_MOD.Focus()
			Else
				If Not rbChangeResidentInfo.Checked And Not rbPEREOF_OSN_p8_9.Checked And Not rbPEREOF_OSN_p8_8.Checked Then
					Message.Information("Укажите основание для внесения изменений.", Text)
					tabPS_Pereof.SelectedTab = tabPereof
				Else
					e.Handled = True
					tabPS_Pereof.SelectedTab = tabListPS
					cmbGroups.Focus()
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Same two checks as the rbChangeResidentInfo handler, but success puts focus on cmbResidents
	''' instead of cmbGroups.
	''' </summary>
	Private Sub rbPEREOF_OSN_p8_9_KeyDown(sender As Object, e As KeyEventArgs) Handles rbPEREOF_OSN_p8_9.KeyDown
		If e.KeyCode = Keys.Enter Then
			If tbD_PS_MOD.Text.Length = 0 Then
				Message.Information("Укажите дату внесения изменений.", Text)
				tabPS_Pereof.SelectedTab = tabPereof
				tbD_PS_MOD.Focus()
			Else
				If Not rbChangeResidentInfo.Checked And Not rbPEREOF_OSN_p8_9.Checked And Not rbPEREOF_OSN_p8_8.Checked Then
					Message.Information("Укажите основание для внесения изменений.", Text)
					tabPS_Pereof.SelectedTab = tabPereof
				Else
					e.Handled = True
					tabPS_Pereof.SelectedTab = tabListPS
					cmbResidents.Focus()

				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Selecting any tab other than tabPereof requires a non-empty date that passes CheckDate and a
	''' checked basis. On failure the tab is set back to tabPereof, which raises this event again;
	''' that nested call skips the checks. For example, clicking tabPrint with an empty date shows
	''' the message, returns to tabPereof and hides btnFiltr through the nested call.
	''' </summary>
	Private Sub tabPS_Pereof_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabPS_Pereof.SelectedIndexChanged
		If tabPS_Pereof.SelectedTab IsNot tabPereof Then
			If tbD_PS_MOD.Text.Length = 0 Then
				Message.Information("Укажите дату внесения изменений.", Text)
				tabPS_Pereof.SelectedTab = tabPereof
				tbD_PS_MOD.Focus()
				Return
			End If

			' This branch shows no message itself; any feedback for a malformed date comes from
			' CheckDate.
			If Not CheckDate(tbD_PS_MOD.Text) Then
				tabPS_Pereof.SelectedTab = tabPereof
				tbD_PS_MOD.Focus()
				Return
			End If

			If Not rbChangeResidentInfo.Checked And Not rbPEREOF_OSN_p8_9.Checked And Not rbPEREOF_OSN_p8_8.Checked Then
				Message.Information("Укажите основание для внесения изменений.", Text)
				tabPS_Pereof.SelectedTab = tabPereof
				Return
			End If
		End If

		' btnFiltr is visible only while tabListPS is selected. The early returns above rely on
		' the nested call to hide it.
		If tabPS_Pereof.SelectedTab Is tabListPS Then
			btnFiltr.Visible = True
		Else
			btnFiltr.Visible = False
		End If
	End Sub

	''' <summary>
	''' The bank name is taken only on OK, and the selection form is disposed either way.
	''' </summary>
	Private Sub btnFillNAMEB_OFORM_Click(sender As Object, e As EventArgs) Handles btnFillNAMEB_OFORM.Click
		Dim frmSel As New FrmBankSelectName
		If frmSel.ShowDialog = Windows.Forms.DialogResult.OK Then
			tbNAMEB_OFORM.Text = frmSel.NameBank
		End If
		frmSel.Dispose()
	End Sub

	''' <summary>
	''' Unlike the other two basis buttons, Enter here does no date or basis check and goes straight
	''' to tbD_END_NEW.
	''' </summary>
	Private Sub rbPEREOF_OSN_p8_8_KeyDown(sender As Object, e As KeyEventArgs) Handles rbPEREOF_OSN_p8_8.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			tbD_END_NEW.Focus()
		End If
	End Sub

	''' <summary>
	''' An empty remPathProtokol makes the click do nothing; otherwise the path goes to
	''' ShowByViewerFromReestr with this form's handle.
	''' </summary>
	Private Sub btnProtokol_Click(sender As Object, e As EventArgs) Handles btnProtokol.Click
		If remPathProtokol.Length > 0 Then
			ShowByViewerFromReestr(remPathProtokol, MyBase.Handle, False)
		End If
	End Sub

	''' <summary>
	''' Acts only while rbPEREOF_OSN_p8_8 is checked. Checking the box disables and clears the
	''' document number and signing date; unchecking re-enables them but leaves them empty. Toggling
	''' it under another basis changes nothing.
	''' </summary>
	Private Sub chkFromDogovor_CheckedChanged(sender As Object, e As EventArgs) Handles chkFromDogovor.CheckedChanged
		If rbPEREOF_OSN_p8_8.Checked Then
			If chkFromDogovor.Checked Then
				txtN_DOC_PEREOF.Enabled = False
				tbN_DOC_PEREOF.Enabled = False
				tbN_DOC_PEREOF.Text = ""
				txtD_SIGN_PEREOF.Enabled = False
				tbD_SIGN_PEREOF.Enabled = False
				tbD_SIGN_PEREOF.Text = ""
			Else
				txtN_DOC_PEREOF.Enabled = True
				tbN_DOC_PEREOF.Enabled = True
				txtD_SIGN_PEREOF.Enabled = True
				tbD_SIGN_PEREOF.Enabled = True
			End If
		End If
	End Sub

	''' <summary>
	''' The warning names the current change date and the text of currentRbPereofOsn, and the filter
	''' form is opened only after a Yes answer.
	''' </summary>
	Private Sub btnFiltr_Click(sender As Object, e As EventArgs) Handles btnFiltr.Click
		Dim info As String
		info = "Внимание!" & vbNewLine & vbNewLine &
			   "УК, содержащие сведения о внесении изменений " & tbD_PS_MOD.Text & " на основании """ & currentRbPereofOsn.Text & """, уже исключены из списка." & vbNewLine & vbNewLine &
			   "При указании периода из списка будут исключены УК, содержащие сведения о внесении изменений в указанный промежуток времени, независимо от основания."
		If Message.Question(info, "Продолжить?", Text, True) = Windows.Forms.DialogResult.Yes Then
			Dim frmFiltr As New FrmPereofAllPSFiltr(tbD_PS_MOD.Text.Trim)
			frmFiltr.ShowDialog()
			' A non-empty FILTR_D_BEG refills the grid for the chosen period. An empty one reloads
			' without a period only when grbPS_OPEN's caption differs from the plain-list caption,
			' so a grid already showing that list is not reloaded.
			If frmFiltr.FILTR_D_BEG.Length > 0 Then
				Call FillGridPS(frmFiltr.FILTR_D_BEG, frmFiltr.FILTR_D_END)
			Else
				If grbPS_OPEN.Text <> "Список контрактов (договоров), состоящих на учете" Then
					Call FillGridPS("", "")
				End If
			End If
			frmFiltr.Dispose()
		End If
	End Sub

	''' <summary>
	''' btnFiltr is enabled whenever grbPS_OPEN is enabled.
	''' </summary>
	Private Sub grbPS_OPEN_EnabledChanged(sender As Object, e As EventArgs) Handles grbPS_OPEN.EnabledChanged
		btnFiltr.Enabled = grbPS_OPEN.Enabled
	End Sub

	Private Sub cmbGroups_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbGroups.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			SelectNextControl(DirectCast(sender, Control), True, True, True, True)
		End If
	End Sub

	''' <summary>
	''' Index 0 gives GROUP_ID -1, and index n &gt; 0 reads row n - 1 of DS_Groups, so index 3 maps
	''' to row 2.
	''' </summary>
	Private Sub cmbGroups_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGroups.SelectedIndexChanged
		Dim GROUP_ID As Integer = -1
		If cmbGroups.SelectedIndex > 0 Then
			GROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID")
		End If

		' The text of the existing first resident item is kept and re-added as item 0 before
		' Read_Residents appends the rest; "< все >" is used only when the combo was empty.
		Dim AllResidents As String = "< все >"
		If cmbResidents.Items.Count > 0 Then
			AllResidents = cmbResidents.Items(0).ToString
		End If

		cmbResidents.Items.Clear()
		cmbResidents.Items.Add(AllResidents)

		DS_Residents.Clear()

		' A return value of 16 leaves the combo empty and disables the resident search; any other
		' value selects item 0.
		If Read_Residents(cmbResidents, DS_Residents, True, GROUP_ID) = 16 Then
			cmbResidents.Items.Clear()
			btnFindResident.Enabled = False
		Else
			cmbResidents.SelectedIndex = 0
			btnFindResident.Enabled = True
		End If
	End Sub

	''' <summary>
	''' Group search calls FindInCmb with false flags and an empty key.
	''' </summary>
	Private Sub btnFindG_Click(sender As Object, e As EventArgs) Handles btnFindG.Click
		FindInCmb(cmbGroups, False, False, "", Nothing)
	End Sub

	''' <summary>
	''' FormatInputDate runs on Leave here, and FiltrInputDate on every text change below.
	''' </summary>
	Private Sub tbD_MOD_EGRUL_Leave(sender As Object, e As EventArgs) Handles tbD_MOD_EGRUL.Leave
		FormatInputDate(tbD_MOD_EGRUL, True)
	End Sub

	Private Sub tbD_MOD_EGRUL_TextChanged(sender As Object, e As EventArgs) Handles tbD_MOD_EGRUL.TextChanged
		FiltrInputDate(tbD_MOD_EGRUL)
	End Sub
End Class

''' <summary>
''' Lets the user choose which parts make up a file name, in what order, and with what text or date
''' format, shows a live preview in tbFileName, and stores the layout through INIFILES in
''' Common.gBCCASSETFileName under Common.gAppName with keys prefixed
''' UVED_ALL_173_19_1_SROK_DETAILS. On load, ReadTunerFileName fills the checked list from the
''' stored keys, and a fixed default layout is built when nothing is stored. MakeFileName and the
''' ItemCheck handler rebuild the preview by walking the list in order and appending the piece for
''' each checked caption. The four move buttons reorder items through Click_Up and Click_Down, with
''' blnNeedDefEnabled switched off so the ItemCheck handler ignores check changes caused by the
''' swaps. The item captions are the keys matched in every Select Case and saved to the INI, so a
''' caption must be changed in all of those places and in existing stored data at once.
''' </summary>
Public Class FrmTunerUVED_ALL_173_19_1_SROK_DETAILS
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' While False, ChkListBox1_ItemCheck returns at once, so swapping items does not enable or
	''' disable the part controls or rebuild the preview with stale state; the move handlers set it
	''' back to True and then call MakeFileName themselves.
	''' </summary>
	Private blnNeedDefEnabled As Boolean = True
 
#Region " Windows"

	Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
		Me.Close()
	End Sub
#End Region

	''' <summary>
	''' Disables every part control first, so that only parts whose items get checked below, or by
	''' ReadTunerFileName, end up enabled through the ItemCheck handler.
	''' </summary>
	Private Sub FrmTunerFileName_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
		tbFreeText1.Enabled = False
		tbFreeText2.Enabled = False
		tbFreeText3.Enabled = False
		tbFreeText4.Enabled = False
		tbFreeText5.Enabled = False
		tbFreeText6.Enabled = False
		tbFreeText7.Enabled = False

		tbINN.Enabled = False

		cmbFormat_CurrentDate.Enabled = False
		' Gives both format combos a valid index before any preview is built, because an index of
		' -1 makes the date parts contribute nothing.
		cmbFormat_CurrentDate.SelectedIndex = 0
		cmbFormat_D_OZHID.Enabled = False
		cmbFormat_D_OZHID.SelectedIndex = 0

		rbtnNameR.Enabled = False
		rbtnNameRText.Enabled = False
		tbNameRText.Enabled = False


		ChkListBox1.Items.Clear()

		' Stored items are loaded first; the default layout below is used only when no item name
		' could be read.
		ReadTunerFileName()
		If ChkListBox1.Items.Count = 0 Then
			ChkListBox1.Items.Clear()

			' Each default item is selected before it is checked, because the ItemCheck handler
			' looks up the caption of the selected item to decide which control to enable.
			ChkListBox1.Items.Add("Произвольный текст 1")
			ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
			ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
			tbFreeText1.Enabled = True
			' Assigning the text raises tbFreeText1_TextChanged, which rebuilds the preview as the
			' defaults are filled in.
			tbFreeText1.Text = "ПОДРАС"

			ChkListBox1.Items.Add("Текущая дата")
			ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
			ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
			cmbFormat_CurrentDate.Enabled = True
			cmbFormat_CurrentDate.SelectedIndex = 0

			ChkListBox1.Items.Add("Произвольный текст 2")
			ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
			ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
			tbFreeText2.Enabled = True
			tbFreeText2.Text = "_"

			ChkListBox1.Items.Add("Ожидаемый срок")
			ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
			ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
			cmbFormat_D_OZHID.Enabled = True
			cmbFormat_D_OZHID.SelectedIndex = 0

			ChkListBox1.Items.Add("Произвольный текст 3")
			ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
			ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
			tbFreeText3.Enabled = True
			tbFreeText3.Text = "_"

			' The contract currency code has no editing control; in the preview it appears only as
			' the placeholder "[КВК]".
			ChkListBox1.Items.Add("Код валюты контракта")
			ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
			ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)

			ChkListBox1.Items.Add("Произвольный текст 4")
			ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
			ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
			tbFreeText4.Enabled = True
			tbFreeText4.Text = "_"

			ChkListBox1.Items.Add("ИНН Клиента Банка")
			ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
			ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
			tbINN.Enabled = True

			ChkListBox1.Items.Add("Произвольный текст 5")
			ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
			ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
			tbFreeText5.Enabled = True
			tbFreeText5.Text = "_"

			ChkListBox1.Items.Add("УНК")
			ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
			ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)

			' The last three items are added unchecked, so their controls stay disabled until the
			' user checks them; this makes 14 items, 11 of them checked.
			ChkListBox1.Items.Add("Краткое наименование Клиента Банка")

			ChkListBox1.Items.Add("Произвольный текст 6")
			ChkListBox1.Items.Add("Произвольный текст 7")
			' The final selection is the last item, so SetBtns turns off the down buttons and
			' leaves the up buttons on.
			SetBtns()

			Exit Sub
		End If


	End Sub

#Region " btns filename"

	''' <summary>
	''' Moves the selected item to the top by repeating single swaps until btnUp is disabled. For
	''' example, from index 3 it takes three swaps to reach index 0.
	''' </summary>
	Private Sub BtnUpBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpBegin.Click
		blnNeedDefEnabled = False
		If ChkListBox1.SelectedIndex >= 0 Then
			' Ends only because each Click_Up changes SelectedIndex, which raises
			' SelectedIndexChanged and makes SetBtns disable btnUp once index 0 is reached.
			Do While btnUp.Enabled = True
				Click_Up()
			Loop
		End If
		blnNeedDefEnabled = True
		MakeFileName()
	End Sub

	''' <summary>
	''' Moves the selected item up by one place; the preview is rebuilt afterwards from the final
	''' check states.
	''' </summary>
	Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
		blnNeedDefEnabled = False
		If ChkListBox1.SelectedIndex >= 0 Then
			Click_Up()
		End If
		blnNeedDefEnabled = True
		MakeFileName()
	End Sub

	''' <summary>
	''' Moves the selected item down by one place, with the ItemCheck handler suppressed during the
	''' swap.
	''' </summary>
	Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
		blnNeedDefEnabled = False
		If ChkListBox1.SelectedIndex >= 0 Then
			Click_Down()
		End If
		blnNeedDefEnabled = True
		MakeFileName()
	End Sub

	''' <summary>
	''' Moves the selected item to the bottom, relying on SetBtns disabling btnDown at the last
	''' index to end the loop.
	''' </summary>
	Private Sub BtnDownEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDownEnd.Click
		blnNeedDefEnabled = False
		If ChkListBox1.SelectedIndex >= 0 Then
			Do While btnDown.Enabled = True
				Click_Down()
			Loop
		End If
		blnNeedDefEnabled = True
		MakeFileName()
	End Sub

	''' <summary>
	''' Swaps the caption and check state of the selected item with the item above it, then selects
	''' the moved item so it stays under the cursor. The caller must make sure SelectedIndex is at
	''' least 1.
	''' </summary>
	Private Sub Click_Up()
		Dim strtmp As String = ""
		Dim blntmp As Boolean = False
		strtmp = ChkListBox1.Items(ChkListBox1.SelectedIndex)
		' The CheckState is narrowed to Boolean, so Checked becomes True, Unchecked becomes False
		' and Indeterminate also becomes True.
		blntmp = ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex)

		ChkListBox1.Items(ChkListBox1.SelectedIndex) = ChkListBox1.Items(ChkListBox1.SelectedIndex - 1)
		ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex - 1))

		ChkListBox1.Items(ChkListBox1.SelectedIndex - 1) = strtmp
		ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex - 1, blntmp)

		' Moving the selection raises SelectedIndexChanged, so the buttons are re-evaluated for
		' the new position.
		ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex - 1
		ChkListBox1.Focus()
	End Sub

	''' <summary>
	''' Mirror of Click_Up for the item below; SelectedIndex must be smaller than the last index,
	''' which the disabled btnDown at the last item ensures.
	''' </summary>
	Private Sub Click_Down()
		Dim strtmp As String = ""
		Dim blntmp As Boolean = False
		strtmp = ChkListBox1.Items(ChkListBox1.SelectedIndex)
		blntmp = ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex)

		ChkListBox1.Items(ChkListBox1.SelectedIndex) = ChkListBox1.Items(ChkListBox1.SelectedIndex + 1)
		ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex + 1))

		ChkListBox1.Items(ChkListBox1.SelectedIndex + 1) = strtmp
		ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex + 1, blntmp)

		ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex + 1
		ChkListBox1.Focus()

	End Sub

	''' <summary>
	''' Enables the move buttons from the selection alone. With 14 items and index 13 selected, the
	''' up pair is on and the down pair is off; with no selection, all four stay off.
	''' </summary>
	Private Sub SetBtns()
		btnUp.Enabled = False
		BtnUpBegin.Enabled = False

		btnDown.Enabled = False
		BtnDownEnd.Enabled = False

		' With an empty list, all buttons stay disabled and the index checks below are skipped.
		If ChkListBox1.Items.Count <= 0 Then Exit Sub

		If ChkListBox1.SelectedIndex >= 0 Then
			btnUp.Enabled = True
			BtnUpBegin.Enabled = True

			btnDown.Enabled = True
			BtnDownEnd.Enabled = True
		End If

		If ChkListBox1.SelectedIndex = 0 Then
			btnUp.Enabled = False
			BtnUpBegin.Enabled = False
		End If

		If ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1 Then
			btnDown.Enabled = False
			BtnDownEnd.Enabled = False
		End If

	End Sub
#End Region

#Region " chklistbox"
	''' <summary>
	''' Keeps the move buttons in step with the selection; the move-to-end loops depend on this
	''' handler.
	''' </summary>
	Private Sub ChkListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkListBox1.SelectedIndexChanged
		SetBtns()
	End Sub
#End Region

#Region " Filename"

	''' <summary>
	''' Runs before the check state actually changes. It enables or disables the control for the
	''' selected item's part and rebuilds the preview using e.NewValue for that item.
	''' </summary>
	Private Sub ChkListBox1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ChkListBox1.ItemCheck
		If Me.blnNeedDefEnabled = False Then Exit Sub

		Dim strtmp As String = ""
		Dim blnchk As Boolean = False
		Dim chk As Boolean = False
		Dim i As Integer = 0

		' The caption comes from the selected item, not from e.Index, so the control that gets
		' toggled is the one for whichever item is selected.
		strtmp = ChkListBox1.Items(ChkListBox1.SelectedIndex)
		If e.NewValue = CheckState.Checked Then
			blnchk = True
		Else
			blnchk = False
		End If

		Select Case strtmp
			Case "Произвольный текст 1"
				tbFreeText1.Enabled = blnchk
			Case "Произвольный текст 2"
				tbFreeText2.Enabled = blnchk
			Case "Произвольный текст 3"
				tbFreeText3.Enabled = blnchk
			Case "Произвольный текст 4"
				tbFreeText4.Enabled = blnchk
			Case "Произвольный текст 5"
				tbFreeText5.Enabled = blnchk
			Case "Произвольный текст 6"
				tbFreeText6.Enabled = blnchk
			Case "Произвольный текст 7"
				tbFreeText7.Enabled = blnchk

			Case "ИНН Клиента Банка"
				tbINN.Enabled = blnchk
			Case "Текущая дата"
				cmbFormat_CurrentDate.Enabled = blnchk
			Case "Ожидаемый срок"
				cmbFormat_D_OZHID.Enabled = blnchk
			Case "Краткое наименование Клиента Банка"
				rbtnNameR.Enabled = blnchk
				rbtnNameRText.Enabled = blnchk
				' Checking the short-name item always resets the choice to rbtnNameR, whose
				' CheckedChanged handler disables tbNameRText and rebuilds the preview.
				If blnchk Then
					rbtnNameR.Checked = True
				End If
		End Select

		' This loop matches MakeFileName except for the override below, because GetItemCheckState
		' still returns the old state while ItemCheck is running.
		tbFileName.Text = ""
		For i = 0 To ChkListBox1.Items.Count - 1
			chk = ChkListBox1.GetItemCheckState(i)

			' For example, when the user checks an unchecked item at the selected index,
			' GetItemCheckState gives Unchecked here, and the override makes its piece appear in
			' the preview.
			If i = ChkListBox1.SelectedIndex Then
				If e.NewValue = CheckState.Checked Then
					chk = True
				Else
					chk = False
				End If
			End If
			If chk = True Then
				strtmp = ChkListBox1.Items(i)
				Select Case strtmp
					Case "Произвольный текст 1"
						tbFileName.Text &= tbFreeText1.Text
					Case "Произвольный текст 2"
						tbFileName.Text &= tbFreeText2.Text
					Case "Произвольный текст 3"
						tbFileName.Text &= tbFreeText3.Text
					Case "Произвольный текст 4"
						tbFileName.Text &= tbFreeText4.Text
					Case "Произвольный текст 5"
						tbFileName.Text &= tbFreeText5.Text
					Case "Произвольный текст 6"
						tbFileName.Text &= tbFreeText6.Text
					Case "Произвольный текст 7"
						tbFileName.Text &= tbFreeText7.Text

					' The INN item is shown only as a placeholder; the text in tbINN is not put
					' into the preview.
					Case "ИНН Клиента Банка"
						tbFileName.Text &= "[ИНН]"
					Case "Текущая дата"
						' Format indexes 0 to 7 each pick one of the Common date formatters; any
						' other index, such as -1, appends nothing for this part.
						Select Case cmbFormat_CurrentDate.SelectedIndex
							Case 0
								tbFileName.Text &= Common.FormatDateForYYYY_MM_DD(Now())
							Case 1
								tbFileName.Text &= Common.FormatDateForDD_MM_YYYY(Now())
							Case 2
								tbFileName.Text &= Common.FormatDateForYYYYMMDD(Now())
							Case 3
								tbFileName.Text &= Common.FormatDateForDDMMYYYY(Now())
							Case 4
								tbFileName.Text &= Common.FormatDateForYYYY_MM_DD_HH_MM_SS(Now())
							Case 5
								tbFileName.Text &= Common.FormatDateForDD_MM_YYYY_HH_MM_SS(Now())
							Case 6
								tbFileName.Text &= Common.FormatDateForYYYYMMDDHHMMSS(Now())
							Case 7
								tbFileName.Text &= Common.FormatDateForDDMMYYYYHHMMSS(Now())
						End Select
					' The expected-date part is previewed with the current time as well, using its
					' own format combo.
					Case "Ожидаемый срок"
						Select Case cmbFormat_D_OZHID.SelectedIndex
							Case 0
								tbFileName.Text &= Common.FormatDateForYYYY_MM_DD(Now())
							Case 1
								tbFileName.Text &= Common.FormatDateForDD_MM_YYYY(Now())
							Case 2
								tbFileName.Text &= Common.FormatDateForYYYYMMDD(Now())
							Case 3
								tbFileName.Text &= Common.FormatDateForDDMMYYYY(Now())
							Case 4
								tbFileName.Text &= Common.FormatDateForYYYY_MM_DD_HH_MM_SS(Now())
							Case 5
								tbFileName.Text &= Common.FormatDateForDD_MM_YYYY_HH_MM_SS(Now())
							Case 6
								tbFileName.Text &= Common.FormatDateForYYYYMMDDHHMMSS(Now())
							Case 7
								tbFileName.Text &= Common.FormatDateForDDMMYYYYHHMMSS(Now())
						End Select
					Case "Код валюты контракта"
						tbFileName.Text &= "[КВК]"
					Case "Краткое наименование Клиента Банка"
						If rbtnNameR.Checked Then 'Полное наименование Клиента Банка
							tbFileName.Text &= "[Краткое наименование Клиента Банка]"
						Else
							tbFileName.Text &= tbNameRText.Text.Trim
						End If
					Case "УНК"
						tbFileName.Text &= "[УНК]"
				End Select
			End If
		Next

		' The assembled name is passed through VK.AddAccountNumberPreview before it is displayed,
		' and the preview shows only that returned value.
		tbFileName.Text = VK.AddAccountNumberPreview(tbFileName.Text)
		tbFileName.Refresh()
	End Sub

	''' <summary>
	''' Rebuilds the preview from the current check states, in list order, by appending each checked
	''' part's text, placeholder or formatted date, and is called after moves, text edits and format
	''' changes.
	''' </summary>
	Private Sub MakeFileName()
		Dim i As Integer = 0
		Dim strtmp As String = ""

		tbFileName.Text = ""

		For i = 0 To ChkListBox1.Items.Count - 1
			' The CheckState is used as a Boolean here, so any state other than Unchecked counts
			' as checked.
			If ChkListBox1.GetItemCheckState(i) Then
				strtmp = ChkListBox1.Items(i)
				Select Case strtmp
					Case "Произвольный текст 1"
						tbFileName.Text &= tbFreeText1.Text
					Case "Произвольный текст 2"
						tbFileName.Text &= tbFreeText2.Text
					Case "Произвольный текст 3"
						tbFileName.Text &= tbFreeText3.Text
					Case "Произвольный текст 4"
						tbFileName.Text &= tbFreeText4.Text
					Case "Произвольный текст 5"
						tbFileName.Text &= tbFreeText5.Text
					Case "Произвольный текст 6"
						tbFileName.Text &= tbFreeText6.Text
					Case "Произвольный текст 7"
						tbFileName.Text &= tbFreeText7.Text

					Case "ИНН Клиента Банка"
						tbFileName.Text &= "[ИНН]"
					Case "Текущая дата"
						Select Case cmbFormat_CurrentDate.SelectedIndex
							Case 0
								tbFileName.Text &= Common.FormatDateForYYYY_MM_DD(Now())
							Case 1
								tbFileName.Text &= Common.FormatDateForDD_MM_YYYY(Now())
							Case 2
								tbFileName.Text &= Common.FormatDateForYYYYMMDD(Now())
							Case 3
								tbFileName.Text &= Common.FormatDateForDDMMYYYY(Now())
							Case 4
								tbFileName.Text &= Common.FormatDateForYYYY_MM_DD_HH_MM_SS(Now())
							Case 5
								tbFileName.Text &= Common.FormatDateForDD_MM_YYYY_HH_MM_SS(Now())
							Case 6
								tbFileName.Text &= Common.FormatDateForYYYYMMDDHHMMSS(Now())
							Case 7
								tbFileName.Text &= Common.FormatDateForDDMMYYYYHHMMSS(Now())
						End Select
					Case "Ожидаемый срок"
						Select Case cmbFormat_D_OZHID.SelectedIndex
							Case 0
								tbFileName.Text &= Common.FormatDateForYYYY_MM_DD(Now())
							Case 1
								tbFileName.Text &= Common.FormatDateForDD_MM_YYYY(Now())
							Case 2
								tbFileName.Text &= Common.FormatDateForYYYYMMDD(Now())
							Case 3
								tbFileName.Text &= Common.FormatDateForDDMMYYYY(Now())
							Case 4
								tbFileName.Text &= Common.FormatDateForYYYY_MM_DD_HH_MM_SS(Now())
							Case 5
								tbFileName.Text &= Common.FormatDateForDD_MM_YYYY_HH_MM_SS(Now())
							Case 6
								tbFileName.Text &= Common.FormatDateForYYYYMMDDHHMMSS(Now())
							Case 7
								tbFileName.Text &= Common.FormatDateForDDMMYYYYHHMMSS(Now())
						End Select
					Case "Код валюты контракта"
						tbFileName.Text &= "[КВК]"
					Case "Краткое наименование Клиента Банка"
						If rbtnNameR.Checked Then 'Полное наименование Клиента Банка
							tbFileName.Text &= "[Краткое наименование Клиента Банка]"
						Else
							tbFileName.Text &= tbNameRText.Text.Trim
						End If
					Case "УНК"
						tbFileName.Text &= "[УНК]"
				End Select
			End If
		Next

		tbFileName.Text = VK.AddAccountNumberPreview(tbFileName.Text)
		tbFileName.Refresh()

	End Sub

#End Region

	''' <summary>
	''' The preview is rebuilt only from this method's body; no Handles clause is attached in the
	''' code shown.
	''' </summary>
	Private Sub NumUpDnCount_Symbols_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
		MakeFileName()
	End Sub

	''' <summary>
	''' Changing the date format rebuilds the preview with the newly chosen formatter.
	''' </summary>
	Private Sub cmbFormat_CurrentDate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFormat_CurrentDate.SelectedIndexChanged
		MakeFileName()
	End Sub

	''' <summary>
	''' The text box is passed to Common.FiltrFileName before the preview is rebuilt, so the preview
	''' reflects the text as it is after that call; the other free-text handlers follow the same
	''' pattern.
	''' </summary>
	Private Sub tbFreeText1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText1.TextChanged
		Common.FiltrFileName(tbFreeText1)

		MakeFileName()
	End Sub

	Private Sub tbFreeText2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText2.TextChanged
		Common.FiltrFileName(tbFreeText2)

		MakeFileName()
	End Sub

	Private Sub tbFreeText3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText3.TextChanged
		Common.FiltrFileName(tbFreeText3)

		MakeFileName()
	End Sub

	Private Sub tbFreeText4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText4.TextChanged
		Common.FiltrFileName(tbFreeText4)

		MakeFileName()
	End Sub

	Private Sub tbFreeText5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText5.TextChanged
		Common.FiltrFileName(tbFreeText5)

		MakeFileName()
	End Sub

	Private Sub tbFreeText6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText6.TextChanged
		Common.FiltrFileName(tbFreeText6)

		MakeFileName()
	End Sub

	Private Sub tbFreeText7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText7.TextChanged
		Common.FiltrFileName(tbFreeText7)

		MakeFileName()
	End Sub

	''' <summary>
	''' The INN text is filtered but no rebuild happens, because the preview shows only the "[ИНН]"
	''' placeholder for this part.
	''' </summary>
	Private Sub tbINN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbINN.TextChanged
		Common.FiltrFileName(tbINN)
	End Sub

	''' <summary>
	''' Writes settings only when Check accepts the current layout; otherwise Check has already
	''' shown a message and set focus.
	''' </summary>
	Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
		If Check() Then
			SaveTunerFileName()
		End If
	End Sub


#Region " Save"
	''' <summary>
	''' Shared across all instances and set only after every value has been written without an
	''' exception; this class never resets it to False.
	''' </summary>
	Public Shared saveFlag_Update_OK As Boolean
	''' <summary>
	''' Writes the item captions and check flags by position, then the free texts, both format
	''' indexes, the INN text and the name text. Any exception stops the remaining writes and is
	''' reported instead of being thrown.
	''' </summary>
	Private Sub SaveTunerFileName()
		Dim i As Integer = 0

		Try
			' Captions are stored in list order as ITEM_NAME0, ITEM_NAME1 and so on, and this
			' order is what ReadTunerFileName restores.
			For i = 0 To ChkListBox1.Items.Count - 1
				INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_ITEM_NAME" & i.ToString.Trim, ChkListBox1.Items(i), Common.gBCCASSETFileName)
			Next
			For i = 0 To ChkListBox1.Items.Count - 1
				' Only Checked is stored as "1"; Unchecked and Indeterminate are both stored as
				' "0".
				INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_ITEM_CHEKED" & i.ToString.Trim, IIf(ChkListBox1.GetItemCheckState(i) = CheckState.Checked, "1", "0"), Common.gBCCASSETFileName)
			Next

			INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FREETEXT1", tbFreeText1.Text.Trim, Common.gBCCASSETFileName)
			INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FREETEXT2", tbFreeText2.Text.Trim, Common.gBCCASSETFileName)
			INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FREETEXT3", tbFreeText3.Text.Trim, Common.gBCCASSETFileName)
			INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FREETEXT4", tbFreeText4.Text.Trim, Common.gBCCASSETFileName)
			INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FREETEXT5", tbFreeText5.Text.Trim, Common.gBCCASSETFileName)
			INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FREETEXT6", tbFreeText6.Text.Trim, Common.gBCCASSETFileName)
			INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FREETEXT7", tbFreeText7.Text.Trim, Common.gBCCASSETFileName)

			INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FORMAT_CURRENT_DATE", cmbFormat_CurrentDate.SelectedIndex.ToString.Trim, Common.gBCCASSETFileName)
			INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FORMAT_D_OZHID", cmbFormat_D_OZHID.SelectedIndex.ToString.Trim, Common.gBCCASSETFileName)

			INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_INN", tbINN.Text.Trim, Common.gBCCASSETFileName)

			' tbNameRText is cleared whenever it is disabled (unless EnabledChangedByForm returns
			' True), so choosing rbtnNameR normally stores an empty value, and on reading that
			' value selects rbtnNameR again.
			INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_NAMER_TEXT", tbNameRText.Text.Trim, Common.gBCCASSETFileName)
			MsgBox(Me.Text & " сохранена.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
			saveFlag_Update_OK = True
		Catch ex As Exception
			Common.MsgError("Ошибка при cохранении настроек имени файла." & vbCrLf & ex.ToString, "Сообщение об ошибке")
		End Try
	End Sub
#End Region

#Region " Read"

	''' <summary>
	''' Restores the list from stored keys, stopping at the first index with a missing name. It then
	''' sets the text boxes, the combos and the name choice; setting them raises their change
	''' handlers, which rebuild the preview.
	''' </summary>
	Private Sub ReadTunerFileName()
		Dim i As Integer = 0
		Dim strtmp As String = ""

		ChkListBox1.Items.Clear()

		Try
			' Reads at most 101 items (indexes 0 to 100).
			For i = 0 To 100
				strtmp = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_ITEM_NAME" & i.ToString.Trim, Common.gBCCASSETFileName)
				If strtmp.Trim.Length <= 0 Then Exit For
				ChkListBox1.Items.Add(strtmp.Trim)
				strtmp = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_ITEM_CHEKED" & i.ToString.Trim, Common.gBCCASSETFileName)
				' When a name exists but its check flag is blank, the item has already been added
				' unchecked and no further items are read.
				If strtmp.Trim.Length <= 0 Then Exit For
				' Selecting the item first makes the ItemCheck handler, which reads the selected
				' caption, enable the control that belongs to this item.
				ChkListBox1.SelectedIndex = i
				ChkListBox1.SetItemChecked(i, IIf(strtmp.Trim = "1", CheckState.Checked, CheckState.Unchecked))
			Next

			tbFreeText1.Text = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FREETEXT1", Common.gBCCASSETFileName)
			tbFreeText2.Text = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FREETEXT2", Common.gBCCASSETFileName)
			tbFreeText3.Text = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FREETEXT3", Common.gBCCASSETFileName)
			tbFreeText4.Text = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FREETEXT4", Common.gBCCASSETFileName)
			tbFreeText5.Text = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FREETEXT5", Common.gBCCASSETFileName)
			tbFreeText6.Text = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FREETEXT6", Common.gBCCASSETFileName)
			tbFreeText7.Text = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FREETEXT7", Common.gBCCASSETFileName)

			strtmp = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FORMAT_CURRENT_DATE", Common.gBCCASSETFileName)
			' A stored value that is not a number, or an index the combo does not have, throws;
			' the Catch below reports it and skips every read that follows.
			If strtmp.Trim.Length > 0 Then cmbFormat_CurrentDate.SelectedIndex = Convert.ToInt32(strtmp.Trim)

			strtmp = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_FORMAT_D_OZHID", Common.gBCCASSETFileName)
			If strtmp.Trim.Length > 0 Then cmbFormat_D_OZHID.SelectedIndex = Convert.ToInt32(strtmp.Trim)

			tbINN.Text = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_INN", Common.gBCCASSETFileName)

			' A non-empty stored name text selects rbtnNameRText and restores the text; an empty
			' one selects rbtnNameR.
			strtmp = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_173_19_1_SROK_DETAILS_NAMER_TEXT", Common.gBCCASSETFileName)
			If strtmp.Trim.Length > 0 Then
				rbtnNameRText.Checked = True
				tbNameRText.Text = strtmp.Trim
			Else
				rbtnNameR.Checked = True
			End If


		Catch ex As Exception
			Common.MsgError("Ошибка при чтении настроек имени файла." & vbCrLf & ex.ToString, "Сообщение об ошибке")
		End Try

	End Sub
#End Region

#Region " Check"
	''' <summary>
	''' Returns True only when at least one item is checked and each checked item that needs text
	''' has non-blank text. The first item that fails shows a message, gets focus and makes the
	''' function return False.
	''' </summary>
	Private Function Check() As Boolean
		Dim i As Integer = 0
		Dim blnCheked As Boolean = False
		Dim strtmp As String = ""

		Check = False
		For i = 0 To ChkListBox1.Items.Count - 1
			If ChkListBox1.GetItemCheckState(i) = CheckState.Checked Then
				blnCheked = True
				strtmp = ChkListBox1.Items(i)
				' The date items, the contract currency code and the UNK item are checked without
				' any condition, so they always pass.
				Select Case strtmp
					Case "ИНН Клиента Банка"
						' A blank INN text is refused even though the preview never shows it,
						' since the message asks for the text to use when the client's INN is
						' missing.
						If tbINN.Text.Trim.Length = 0 Then
							MsgBox("Укажите текст, отображаемый при отсутствии ИНН Клиента Банка.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
							tbINN.Focus()
							Exit Function
						End If
					Case "Текущая дата"

					Case "Ожидаемый срок"

					Case "Краткое наименование Клиента Банка"
						' Text is required only when the custom-name radio button is chosen; with
						' rbtnNameR the placeholder is used and nothing is needed.
						If rbtnNameRText.Checked And tbNameRText.Text.Trim.Length = 0 Then
							MsgBox("Не указан текст для элемента - ""Краткое наименование Клиента Банка""", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
							tbNameRText.Focus()
							Exit Function
						End If
					Case "Произвольный текст 1"
						If tbFreeText1.Text.Trim.Length = 0 Then
							MsgBox("Не указан текст для элемента - ""Произвольный текст 1""", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
							tbFreeText1.Focus()
							Exit Function
						End If
					Case "Произвольный текст 2"
						If tbFreeText2.Text.Trim.Length = 0 Then
							MsgBox("Не указан текст для элемента - ""Произвольный текст 2""", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
							tbFreeText2.Focus()
							Exit Function
						End If
					Case "Произвольный текст 3"
						If tbFreeText3.Text.Trim.Length = 0 Then
							MsgBox("Не указан текст для элемента - ""Произвольный текст 3""", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
							tbFreeText3.Focus()
							Exit Function
						End If
					Case "Произвольный текст 4"
						If tbFreeText4.Text.Trim.Length = 0 Then
							MsgBox("Не указан текст для элемента - ""Произвольный текст 4""", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
							tbFreeText4.Focus()
							Exit Function
						End If
					Case "Произвольный текст 5"
						If tbFreeText5.Text.Trim.Length = 0 Then
							MsgBox("Не указан текст для элемента - ""Произвольный текст 5""", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
							tbFreeText5.Focus()
							Exit Function
						End If
					Case "Произвольный текст 6"
						If tbFreeText6.Text.Trim.Length = 0 Then
							MsgBox("Не указан текст для элемента - ""Произвольный текст 6""", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
							tbFreeText6.Focus()
							Exit Function
						End If
					Case "Произвольный текст 7"
						If tbFreeText7.Text.Trim.Length = 0 Then
							MsgBox("Не указан текст для элемента - ""Произвольный текст 7""", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
							tbFreeText7.Focus()
							Exit Function
						End If
				End Select
			End If
		Next

		' Reached only when no checked item failed; a layout with no checked items is still
		' refused.
		If blnCheked = False Then
			MsgBox("Не выбраны элементы, входящие в имя файла c подробностями расчёта.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
			Exit Function
		End If

		Check = True
	End Function
#End Region

	''' <summary>
	''' Together with rbtnNameR_CheckedChanged, this keeps tbNameRText enabled only while the
	''' custom-name option is chosen; both handlers run when the choice switches.
	''' </summary>
	Private Sub rbtnNameRText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnNameRText.CheckedChanged
		tbNameRText.Enabled = rbtnNameRText.Checked
	End Sub

	''' <summary>
	''' Disabling the name box clears its text, unless EnabledChangedByForm returns True, so a
	''' hidden custom name does not reach the preview or the saved settings.
	''' </summary>
	Private Sub tbNameRText_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNameRText.EnabledChanged
		If EnabledChangedByForm() Then Exit Sub
		If tbNameRText.Enabled = False Then
			tbNameRText.Text = ""
		End If
	End Sub

	Private Sub tbNameRText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNameRText.TextChanged
		Common.FiltrFileName(tbNameRText)

		MakeFileName()
	End Sub


	''' <summary>
	''' The preview is rebuilt here so that switching between the placeholder and the custom text
	''' shows up at once.
	''' </summary>
	Private Sub rbtnNameR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnNameR.CheckedChanged
		tbNameRText.Enabled = rbtnNameR.Checked = False
		MakeFileName()
	End Sub


	''' <summary>
	''' When the short-name item is unchecked, the ItemCheck handler disables this radio button, and
	''' that disables and clears the name box in turn.
	''' </summary>
	Private Sub rbtnNameRText_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnNameRText.EnabledChanged
		If EnabledChangedByForm() Then Exit Sub
		If rbtnNameRText.Enabled = False Then
			tbNameRText.Enabled = False
		End If
	End Sub

	''' <summary>
	''' The expected-date format change rebuilds the preview in the same way as the current-date
	''' combo.
	''' </summary>
	Private Sub cmbFormat_D_OZHID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFormat_D_OZHID.SelectedIndexChanged
		MakeFileName()
	End Sub
End Class

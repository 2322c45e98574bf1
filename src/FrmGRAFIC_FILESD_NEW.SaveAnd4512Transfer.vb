' Saves an electronic copy of a document and manages its daily-transfer recommendation. Check
' validates the form, then buttonSave_Click inserts or updates the record through stored
' procedures, depending on _userOperation. The document is stored as a file path, as embedded
' bytes or as a URL. The transfer buttons call RecommendToTransfer at once for an existing record,
' but for a new record they only change form fields, which the later insert sends.
' DailyTransferEnabled recomputes which transfer controls are usable after each change, and the
' transfer history grid loads the first time its tab is opened.
Imports System.Data.SqlClient
Imports System.IO
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Convert
Partial Public Class FrmGRAFIC_FILESD_NEW
	Inherits System.Windows.Forms.Form

#Region " ОСНОВА ФОРМЫ "
	' 18.03.2015
	Private Sub cmbEXTENSION_Leave(sender As Object, e As System.EventArgs) Handles cmbEXTENSION.Leave
		' When the typed text matches no list item, it is trimmed and the selection-committed
		' handler is run by hand, so typed and picked values take the same path.
		If cmbEXTENSION.SelectedIndex = -1 Then
			cmbEXTENSION.Text = cmbEXTENSION.Text.Trim()
			cmbEXTENSION_SelectionChangeCommitted(cmbEXTENSION, EventArgs.Empty)
		End If
	End Sub
	' 19.04.2016
	Private Sub buttonCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonCancel.Click
		Me.Close()
	End Sub
	' 25.12.2018
	<Obsolete("АСВКБ 21.1.0: Переход на абсолютную уникальность U_ISB_ID")>
	Public Function CheckExistU_ISB_ID() As Boolean
		' Passes the current _FILES_ID only in edit mode and NULL otherwise. The function returns
		' True only when the procedure returns 1. A failed call shows an error and returns False,
		' the same value as a negative answer.
		Dim sql As SqlCommand = Current.Sql.NewSqlCommand("dbo.GRAFIC_FILES_CHECK_EXIST_U_ISB_ID", CommandType.StoredProcedure)
		sql.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
		sql.Parameters.AddWithValue("@FILES_ID", If(_userOperation = Action.Edit, DirectCast(_FILES_ID, Object), DBNull.Value))
		sql.Parameters.AddWithValue("@U_ISB_ID", tbU_ISB_ID.Text.Trim)
		Dim execInfo As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(sql)
		If execInfo.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
			BCCAS.Message.Error("Ошибка проверки уникального идентификатора ЭКД.", execInfo.Error, Me.Text)
			Return False
		Else
			Return execInfo.ReturnValue = 1
		End If
	End Function
	' 05.05.2020
	Private Function Check() As Boolean
		' Checks run in a fixed order and stop at the first failure, focusing the offending
		' control where one is named. Conditions phrased as questions let the user confirm and
		' carry on; plain warnings always block.
		If (tbPATH.Text.Trim.Length = 0) Then
			BCCAS.Message.Warning("Укажите " + If(rbSaveURL.Checked, "URL-ссылку на документ", "путь к файлу документа") + ".", Me.Text)
			SelectTextInControl(tbPATH)
			Return False
		End If
		' A file path must exist on disk. In embedded-file mode the path is checked only while
		' _PIC is empty, because buttonSave_Click reads the file only in that case.
		If rbSavePath.Checked Or (rbSaveFile.Checked And _PIC Is Nothing) Then
			If Not IO.File.Exists(tbPATH.Text.Trim) Then
				BCCAS.Message.Warning("Указанный файл документа не найден.", Me.Text)
				SelectTextInControl(tbPATH)
				Return False
			End If
		ElseIf rbSaveURL.Checked Then
			' An absolute URI needs a scheme, so a bare host name is rejected while a string
			' starting with http and a host passes.
			Dim urlIsCorrect As Boolean = Uri.TryCreate(tbPATH.Text.Trim, UriKind.Absolute, Nothing)
			If Not urlIsCorrect Then
				BCCAS.Message.Warning("Некорректная URL-ссылка.", Me.Text)
				SelectTextInControl(tbPATH)
				Return False
			End If
		ElseIf Not (rbSaveFile.Checked And _PIC IsNot Nothing) Then
			MsgBox("Не указан способ хранения информации.", , Me.Text)
			Return False
		End If
		Dim extension As String = cmbEXTENSION.Text.Trim.ToUpper
		' Thanks to AndAlso, the confirmation appears only when the type is blank, and only a No
		' answer blocks saving.
		If extension = "" AndAlso BCCAS.Message.Question("Не указан тип документа.", "Продолжить?", Me.Text, True) = DialogResult.No Then
			SelectTextInControl(cmbEXTENSION)
			Return False
		End If
		' Both sides go through FormatDateForEqual, so the entered text and gBaseDate rendered as
		' dd.MM.yyyy are compared in the same form. A future date only asks for confirmation.
		If dateDOCUMENT_DATE.Text.Length > 0 AndAlso FormatDateForEqual(dateDOCUMENT_DATE.Text) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
			If BCCAS.Message.Question("Дата документа превышает текущую дату.", "Продолжить?", Me.Text, True) = DialogResult.No Then
				SelectTextInControl(dateDOCUMENT_DATE)
				Return False
			End If
		End If
		' For PS and DOGOVOR documents of type PDF, TIF or TIFF, a blank date means the copy is
		' not suitable for transfer recommendation. The question appears only when every earlier
		' condition holds, and saving stops only on No.
		If (_TYPE_DOC = "PS" Or _TYPE_DOC = "DOGOVOR") AndAlso (extension = "PDF" Or extension = "TIF" Or extension = "TIFF") AndAlso
			(dateDOCUMENT_DATE.Text.Trim.Length = 0 AndAlso BCCAS.Message.Question("Не указана дата документа, которая используется при формировании ЭКВТ и ЭККР по Указанию Банка России № 4512-У." & vbCrLf &
				"Данная электронная копия не будет рекомендована к передаче в ЦБ России.", "Продолжить?", Me.Text, True) = DialogResult.No) Then
			SelectTextInControl(dateDOCUMENT_DATE)
			Return False
		End If
		' A document number without a date is refused outright rather than questioned.
		If tbDOCUMENT_NUMBER.Text.Trim.Length > 0 AndAlso dateDOCUMENT_DATE.Text.Trim.Length = 0 Then
			BCCAS.Message.Warning("При указании номера документа необходимо указать дату документа.", Me.Text)
			SelectTextInControl(dateDOCUMENT_DATE)
			Return False
		End If
		' CInt throws on non-numeric text or values outside Int32, and both are reported like zero
		' or negative input. Fractional text is rounded by CInt rather than rejected.
		If tbDOCUMENT_PART_NUMBER.Text.Trim.Length > 0 Then
			Try
				If CInt(tbDOCUMENT_PART_NUMBER.Text) <= 0 Then
					BCCAS.Message.Warning("Некорректное значение порядкового номера части скан-копии документа.", Me.Text)
					Return False
				End If
			Catch ex As Exception
				BCCAS.Message.Warning("Некорректное значение порядкового номера части скан-копии документа.", Me.Text)
				Return False
			End Try
		End If
		Return True
	End Function
	' 19.04.2016
	Private Sub buttonSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonSave.Click
		' Validation runs first, so the file is read only after its path has been confirmed to
		' exist.
		If Not Check() Then Exit Sub
		' The whole file is read into _PIC once. Because _PIC stays filled after a successful
		' read, later saves from this form send the same bytes unless something else clears it.
		If rbSaveFile.Checked And _PIC Is Nothing Then
			Try
				_PIC = System.IO.File.ReadAllBytes(tbPATH.Text.Trim)
			Catch ex As Exception
				BCCAS.Message.Error("Ошибка при чтении содержимого файла:" + vbCrLf + tbPATH.Text.Trim, ex.Message, Me.Text)
				Exit Sub
			End Try
		End If
		' The procedure name is set in each branch. Parameters are bound by name, so their order
		' here does not matter for a stored-procedure call.
		Dim sql As SqlCommand = Current.Sql.NewSqlCommand("", CommandType.StoredProcedure)
		Dim execInfo As BCCAS.Security.ExecuteInfo
		Dim ERR As Integer
		If _userOperation = Action.New_ Then
			sql.CommandText = "dbo.GRAFIC_FILES_INSERT"
			sql.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
			sql.Parameters.AddWithValue("@RESIDENT_ID", _RESIDENT_ID)
			' Output-only parameter that carries back the key of the new row; it is read only when
			' the return value is 0.
			sql.Parameters.Add(New SqlParameter("@FILES_ID", SqlDbType.Int)).Direction = ParameterDirection.Output
			sql.Parameters.AddWithValue("@TYPE_DOC", _TYPE_DOC)
			' One owner key is sent according to the document type. A type outside these five
			' sends none.
			If _TYPE_DOC = "DOGOVOR" Then
				sql.Parameters.AddWithValue("@DOG_ID", _DOG_ID)
				sql.Parameters.AddWithValue("@DOG_NPP", _DOG_NPP)
			ElseIf _TYPE_DOC = "PS" Then
				sql.Parameters.AddWithValue("@PS_ID", _PS_ID)
			ElseIf _TYPE_DOC = "OPLATA" Then
				sql.Parameters.AddWithValue("@OPL_ID", _OPL_ID)
			ElseIf _TYPE_DOC = "SPR_VAL_OPR" Then
				sql.Parameters.AddWithValue("@VO_ID", _VO_ID)
			ElseIf _TYPE_DOC = "SPR_CONFIRM" Then
				sql.Parameters.AddWithValue("@PD_ID", _PD_ID)
			End If
			' TYPE_SAVE codes: 1 is a path kept in @PATH, 2 is embedded bytes with only the file
			' name kept, and 3 is a URL kept in @PATH. For example, mode 2 with C:\docs\a.pdf
			' sends NAME_FILE a.pdf.
			If rbSavePath.Checked Then
				sql.Parameters.AddWithValue("@TYPE_SAVE", 1)
				sql.Parameters.AddWithValue("@PATH", tbPATH.Text.Trim())
				sql.Parameters.AddWithValue("@NAME_FILE", DBNull.Value)
			ElseIf rbSaveFile.Checked Then
				sql.Parameters.AddWithValue("@TYPE_SAVE", 2)
				sql.Parameters.AddWithValue("@PATH", DBNull.Value)
				sql.Parameters.AddWithValue("@NAME_FILE", Path.GetFileName(tbPATH.Text.Trim))
				sql.Parameters.AddWithValue("@PIC", _PIC)
			ElseIf rbSaveURL.Checked Then
				sql.Parameters.AddWithValue("@TYPE_SAVE", 3)
				sql.Parameters.AddWithValue("@PATH", tbPATH.Text.Trim())
				sql.Parameters.AddWithValue("@NAME_FILE", DBNull.Value)
			End If
			' Every optional text is trimmed and sent as DBNull when blank, so empty strings never
			' reach the procedure. The extension is upper-cased to match the value Check tested.
			sql.Parameters.AddWithValue("@EXTENSION", If(cmbEXTENSION.Text.Trim.Length = 0, DBNull.Value, DirectCast(cmbEXTENSION.Text.Trim().ToUpper(), Object)))
			sql.Parameters.AddWithValue("@NAME_DOC", If(cmbNAME_DOC.Text.Trim.Length = 0, DBNull.Value, DirectCast(cmbNAME_DOC.Text.Trim(), Object)))
			sql.Parameters.AddWithValue("@DOCUMENT_NUMBER", If(tbDOCUMENT_NUMBER.Text.Trim.Length = 0, DBNull.Value, DirectCast(tbDOCUMENT_NUMBER.Text.Trim(), Object)))
			' Date text is converted with the dd.MM.yyyy pattern, the same pattern the date picker
			' and Check use.
			sql.Parameters.AddWithValue("@DOCUMENT_DATE", If(dateDOCUMENT_DATE.Text.Trim.Length = 0, DBNull.Value, DirectCast(BCCAS.Convert.Date.FromString(dateDOCUMENT_DATE.Text.Trim(), "dd.MM.yyyy"), Object)))
			sql.Parameters.AddWithValue("@DOCUMENT_PART_NUMBER", If(tbDOCUMENT_PART_NUMBER.Text.Trim.Length = 0, DBNull.Value, DirectCast(CInt(tbDOCUMENT_PART_NUMBER.Text.Trim), Object)))
			sql.Parameters.AddWithValue("@PRIM", If(tbPRIM.Text.Trim.Length = 0, DBNull.Value, DirectCast(tbPRIM.Text.Trim, Object)))
			sql.Parameters.AddWithValue("@REC_SEND_DATE", If(tbREC_SEND_DATE.Text.Trim.Length = 0, DBNull.Value, DirectCast(BCCAS.Convert.Date.FromString(tbREC_SEND_DATE.Text.Trim(), "dd.MM.yyyy"), Object)))
			' The transfer note is sent only when it has text and there is either a recommendation
			' date or the not-recommended flag. A note with neither becomes NULL.
			sql.Parameters.AddWithValue("@REC_SEND_PRIM", If(tbREC_SEND_PRIM.Text.Trim.Length = 0 OrElse (tbREC_SEND_DATE.Text.Trim.Length = 0 And Not _PR_NOT_REC_SEND), DBNull.Value, DirectCast(tbREC_SEND_PRIM.Text.Trim, Object)))
			sql.Parameters.AddWithValue("@PR_NOT_REC_SEND", If(Not _PR_NOT_REC_SEND, DBNull.Value, DirectCast("*", Object)))
			' Declared as VarChar(40) InputOutput: a blank field sends NULL, and whatever value
			' the procedure leaves in the parameter is copied back to the textbox after success.
			sql.Parameters.Add(New SqlParameter("@U_ISB_ID", SqlDbType.VarChar, 40)).Value = If(tbU_ISB_ID.Text.Trim().Length = 0, DBNull.Value, DirectCast(tbU_ISB_ID.Text.Trim(), Object))
			sql.Parameters("@U_ISB_ID").Direction = ParameterDirection.InputOutput
			sql.Parameters.AddWithValue("@UID", Current.User.UID)
			' A return value of 0 means success. Any other value is a rule failure whose text
			' comes back in @ERR_MSG.
			sql.Parameters.Add("@ERR_MSG", SqlDbType.NVarChar, 1000).Direction = ParameterDirection.Output

			execInfo = BCCAS.Security.Sql.ExecuteCommand(sql)
			If execInfo.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
				BCCAS.Message.Error("Ошибка сохранения информации об электронной копии документа.", execInfo.Error, Me.Text)
				Exit Sub
			Else
				ERR = execInfo.ReturnValue
				If ERR = 0 Then
					_FILES_ID = sql.Parameters("@FILES_ID").Value
					tbU_ISB_ID.Text = sql.Parameters("@U_ISB_ID").Value.ToString
					' Registers the new record in the MDI document list by resident and the new
					' _FILES_ID, so open lists can show it.
					MDI.AddDocument(MDI.MDIForm.GraficFiles, Nothing, Nothing, _RESIDENT_ID, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, _FILES_ID)
					If rbSavePath.Checked Then
						BCCAS.Message.Information("Ссылка на файл документа добавлена в базу данных.", Me.Text)
					ElseIf rbSaveFile.Checked Then
						BCCAS.Message.Information("Файл документа добавлен в базу данных.", Me.Text)
					ElseIf rbSaveURL.Checked Then
						BCCAS.Message.Information("URL-ссылка добавлена в базу данных.", Me.Text)
					End If
					' With chkStream checked the form stays open and is cleared for the next
					' entry; otherwise it closes.
					If chkStream.Checked Then
						ClearFields()
					Else
						Me.Close()
					End If
				Else
					BCCAS.Message.Warning(sql.Parameters("@ERR_MSG").Value & ".", Me.Text)
				End If
			End If
		Else
			' The update sends the same storage and descriptive fields but no transfer fields,
			' because for an existing record those are saved separately through
			' RecommendToTransfer. The form stays open afterwards.
			sql.CommandText = "dbo.GRAFIC_FILES_UPDATE"
			sql.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
			sql.Parameters.AddWithValue("@RESIDENT_ID", _RESIDENT_ID)
			sql.Parameters.AddWithValue("@FILES_ID", _FILES_ID)
			If rbSavePath.Checked Then
				sql.Parameters.AddWithValue("@TYPE_SAVE", 1)
				sql.Parameters.AddWithValue("@PATH", tbPATH.Text.Trim)
				sql.Parameters.AddWithValue("@NAME_FILE", DBNull.Value)
			ElseIf rbSaveFile.Checked Then
				sql.Parameters.AddWithValue("@TYPE_SAVE", 2)
				sql.Parameters.AddWithValue("@PATH", DBNull.Value)
				sql.Parameters.AddWithValue("@NAME_FILE", Path.GetFileName(tbPATH.Text.Trim))
				sql.Parameters.AddWithValue("@PIC", _PIC)
			ElseIf rbSaveURL.Checked Then
				sql.Parameters.AddWithValue("@TYPE_SAVE", 3)
				sql.Parameters.AddWithValue("@PATH", tbPATH.Text.Trim())
				sql.Parameters.AddWithValue("@NAME_FILE", DBNull.Value)
			End If
			sql.Parameters.AddWithValue("@EXTENSION", If(cmbEXTENSION.Text.Trim.Length = 0, DBNull.Value, DirectCast(cmbEXTENSION.Text.Trim().ToUpper(), Object)))
			sql.Parameters.AddWithValue("@NAME_DOC", If(cmbNAME_DOC.Text.Trim.Length = 0, DBNull.Value, DirectCast(cmbNAME_DOC.Text.Trim, Object)))
			sql.Parameters.AddWithValue("@DOCUMENT_NUMBER", If(tbDOCUMENT_NUMBER.Text.Trim.Length = 0, DBNull.Value, DirectCast(tbDOCUMENT_NUMBER.Text.Trim, Object)))
			sql.Parameters.AddWithValue("@DOCUMENT_DATE", If(dateDOCUMENT_DATE.Text.Trim.Length = 0, DBNull.Value, DirectCast(BCCAS.Convert.Date.FromString(dateDOCUMENT_DATE.Text.Trim(), "dd.MM.yyyy"), Object)))
			sql.Parameters.AddWithValue("@DOCUMENT_PART_NUMBER", If(tbDOCUMENT_PART_NUMBER.Text.Trim.Length = 0, DBNull.Value, DirectCast(CInt(tbDOCUMENT_PART_NUMBER.Text.Trim), Object)))
			sql.Parameters.AddWithValue("@PRIM", If(tbPRIM.Text.Trim.Length = 0, DBNull.Value, DirectCast(tbPRIM.Text.Trim, Object)))
			sql.Parameters.Add(New SqlParameter("@U_ISB_ID", SqlDbType.VarChar, 40)).Value = If(tbU_ISB_ID.Text.Trim().Length = 0, DBNull.Value, DirectCast(tbU_ISB_ID.Text.Trim(), Object))
			sql.Parameters("@U_ISB_ID").Direction = ParameterDirection.InputOutput
			sql.Parameters.AddWithValue("@UID", Current.User.UID)
			sql.Parameters.Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output

			execInfo = BCCAS.Security.Sql.ExecuteCommand(sql)
			If execInfo.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
				BCCAS.Message.Error("Ошибка сохранения информации об электронной копии документа.", execInfo.Error, Me.Text)
				Exit Sub
			Else
				ERR = execInfo.ReturnValue
				If ERR = 0 Then
					' Shows the identifier as returned by the procedure, which may differ from
					' what was typed.
					tbU_ISB_ID.Text = sql.Parameters("@U_ISB_ID").Value.ToString
					MDI.EditDocument(MDI.MDIForm.GraficFiles)
					BCCAS.Message.Information("Изменения внесены в базу данных.", Me.Text)
				Else
					BCCAS.Message.Warning(sql.Parameters("@ERR_MSG").Value & ".", Me.Text)
				End If
			End If
		End If

	End Sub
	' 19.04.2016
	Private Sub cmbEXTENSION_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbEXTENSION.KeyPress
		' Upper-cases letters as they are typed, in line with the upper-casing at validation and
		' save.
		If Char.IsLetter(e.KeyChar) Then
			e.KeyChar = Char.ToUpper(e.KeyChar)
		End If
	End Sub
	' 19.04.2016
	Private Sub dateDOCUMENT_DATE_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dateDOCUMENT_DATE.TextChanged
		FiltrInputDate(sender)
	End Sub
	' 19.04.2016
	Private Sub dateDOCUMENT_DATE_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles dateDOCUMENT_DATE.Leave
		FormatInputDate(sender, True)
	End Sub
	' 19.04.2016
	Private Sub dateSelectDOCUMENT_DATE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles dateSelectDOCUMENT_DATE.Click
		' The picked date replaces the text only when the dialog returns a non-empty sDate, so
		' closing it without a choice keeps the current value.
		Using monthForm As New FrmMonth(dateDOCUMENT_DATE.Text.Trim, False)
			monthForm.ShowDialog()
			dateDOCUMENT_DATE.Text = If(monthForm.sDate.Trim.Length > 0, monthForm.sDate.Trim, dateDOCUMENT_DATE.Text)
		End Using
	End Sub

#End Region

#Region " РЕКОМЕНДАЦИЯ К ЕЖЕДНЕВНОЙ ИЗГРУЗКЕ (4512-У) "

	' 16.01.2023
	Private Sub DailyTransferEnabled()
		' Audit users get every transfer control disabled. Other users get them enabled, with
		' Clear enabled only when there is something to clear: a recommendation date or the
		' not-recommended flag.
		If Current.User.IsAUDIT Then
			tbREC_SEND_PRIM.Enabled = False
			btn4512Clear.Enabled = False
			btn4512Rec.Enabled = False
			btn4512NotRec.Enabled = False
		Else
			tbREC_SEND_PRIM.Enabled = True
			btn4512Clear.Enabled = tbREC_SEND_DATE.Text.Length > 0 Or _PR_NOT_REC_SEND
			btn4512Rec.Enabled = True
			btn4512NotRec.Enabled = True
		End If
	End Sub
	' 30.07.2024
	Private Sub btn4512Rec_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn4512Rec.Click
		Dim extension As String = cmbEXTENSION.Text.Trim.ToUpper
		' Recommendation needs a PDF, TIF or TIFF type and a document date, the same conditions
		' Check warns about when saving.
		If (extension <> "PDF" And extension <> "TIF" And extension <> "TIFF") Or dateDOCUMENT_DATE.Text.Trim.Length = 0 Then
			BCCAS.Message.Warning("К передаче в рамках 4512-У могут быть рекомендованы следующие документы:",
								" - тип документа (pdf, tif, tiff);" & vbCrLf &
								" - заполнена дата документа.",
								Me.Text)
		ElseIf _userOperation = Action.New_ OrElse RecommendToTransfer(_RESIDENT_ID, _FILES_ID, REC_SEND_DATE:=Current.Date, REC_SEND_PRIM:=tbREC_SEND_PRIM.Text.Trim) Then
			tbREC_SEND_DATE.Text = Format(Current.Date, "dd.MM.yyyy")
			_PR_NOT_REC_SEND = False
			txtPR_NOT_REC_SEND.Visible = False
			DailyTransferEnabled()
		End If
	End Sub
	' 30.07.2024
	Private Function RecommendToTransfer(ByVal residentID As Integer, ByVal filesID As Integer, Optional ByVal REC_SEND_DATE As Date? = Nothing,
									  Optional ByVal REC_SEND_PRIM As String = "", Optional ByVal PR_NOT_REC_SEND As Boolean = False) As Boolean
		' The optional arguments choose the action: a date recommends, PR_NOT_REC_SEND set to True
		' excludes, and neither clears both. The success message is picked in the same order, so a
		' date takes precedence over the flag.
		Dim sql As SqlCommand = Current.Sql.NewSqlCommand("dbo.GRAFIC_FILES_REC_4512U", CommandType.StoredProcedure)
		With sql.Parameters
			.AddWithValue("@BANK_ID", Current.Bank.ID)
			.AddWithValue("@RESIDENT_ID", residentID)
			.AddWithValue("@FILES_ID", filesID)
			' A missing date becomes NULL, and a note that is Nothing or empty becomes NULL as
			' well.
			.AddWithValue("@REC_SEND_DATE", If(REC_SEND_DATE.HasValue, DirectCast(REC_SEND_DATE, Object), DBNull.Value))
			.AddWithValue("@REC_SEND_PRIM", If(REC_SEND_PRIM Is Nothing OrElse REC_SEND_PRIM.Length <= 0, DirectCast(DBNull.Value, Object), REC_SEND_PRIM))
			.AddWithValue("@PR_NOT_REC_SEND", If(PR_NOT_REC_SEND, DirectCast("*", Object), DBNull.Value))
			.AddWithValue("@UID", Current.User.UID)
			.Add(New SqlParameter("@ERR_MSG", SqlDbType.NVarChar, 1000)).Direction = ParameterDirection.Output
		End With
		Dim execInfo As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(sql)
		If execInfo.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
			BCCAS.Message.Error("Ошибка при изменении информации о рекомендации к передаче в рамках 4512-У.", execInfo.Error, Me.Text)
			Return False
		ElseIf execInfo.ReturnValue <> 0 Then
			BCCAS.Message.Warning(sql.Parameters("@ERR_MSG").Value, "Ежедневная передача (4512-У)")
			Return False
		Else
			If REC_SEND_DATE.HasValue Then
				BCCAS.Message.Information("Электронная копия документа успешно рекомендована к передаче в рамках 4512-У.", "Ежедневная передача (4512-У)")
			ElseIf PR_NOT_REC_SEND Then
				BCCAS.Message.Information("Электронная копия документа исключена из передачи в рамках 4512-У.", "Ежедневная передача (4512-У)")
			Else
				BCCAS.Message.Information("Информация о рекомендации к передаче (исключении из передачи) в рамках 4512-У успешно удалена.", "Ежедневная передача (4512-У)")
			End If
			Return True
		End If
	End Function
	' 16.01.2023
	Private Sub btn4512Clear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn4512Clear.Click
		' Calling without optional arguments clears both the recommendation and the exclusion. A
		' new record only resets the form fields.
		If _userOperation = Action.New_ OrElse RecommendToTransfer(_RESIDENT_ID, _FILES_ID) Then
			tbREC_SEND_DATE.Text = ""
			_PR_NOT_REC_SEND = False
			txtPR_NOT_REC_SEND.Visible = False
			tbREC_SEND_PRIM.Text = ""
			DailyTransferEnabled()
		End If
	End Sub
	Private Sub Read4512ES()
		' Loads the transfer history of the current record into grid4512ES, filtered by bank,
		' resident and file key.
		Dim sql As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.GRAFIC_FILES_U4512_SELECT", CommandType.StoredProcedure)
		With sql.Parameters
			.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
			.AddWithValue("@RESIDENT_ID", _RESIDENT_ID)
			.AddWithValue("@FILES_ID", _FILES_ID)
		End With
		Dim execInfo As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(sql)
		If execInfo.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
			BCCAS.Message.Error("Произошла ошибка при считывании информации о передаче в рамках 4512-У из базы данных.", execInfo.Error, Me.Text)
		End If
		grid4512ES.UpdateDataSource(execInfo.DT)
	End Sub

#End Region

#Region " ПЕРЕХОД МЕЖДУ ВКЛАДКАМИ "

	' 16.10.2024
	Private Sub tabsGRAFIC_FILE_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tabsGRAFIC_FILE.SelectedIndexChanged
		' The query runs only while the grid has no DataSource, so returning to the tab does not
		' read again once a source is set.
		If tabsGRAFIC_FILE.SelectedTab Is tab4512 AndAlso grid4512ES.DataSource Is Nothing Then Read4512ES()
	End Sub

#End Region

End Class

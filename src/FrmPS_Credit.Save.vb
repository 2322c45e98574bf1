' Saves the credit-deal passport form. It builds one EXECUTE text for PS_INSERT or PS_UPDATE from
' the form's controls, runs it through a SqlDataAdapter on the shared connection gConString, and
' turns the return code RC into a message or a follow-up step. A zero _userOperation takes the
' insert path, which exits before the update code; any other value goes to the update path, which
' first asks for confirmation when the passport type was changed. After a success the insert
' registers the new document and closes or resets the form, while the update refreshes the stored
' baseline values. Option Strict Off lets integer lengths act as If conditions.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.CrystalReports.Engine.Database
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient

Partial Public Class FrmPS_Credit
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Nothing is sent without a positive _resident_id and a True result from Check(). Most text
	''' arguments follow one pattern: text that is empty after trimming becomes the SQL keyword
	''' NULL, and other text is quoted after FormatApostropheForSQL, so the procedure gets NULL
	''' rather than an empty string. The method returns after the insert path, so one click runs at
	''' most one procedure.
	''' </summary>
	Private Sub cmbSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSave.Click
		' Holds every result table returned by the single procedure call of this click. Only the
		' last table is read.
		Dim rsADORecordSet As New DataSet
		Dim RC As Integer
		' Receives the new passport id from the insert result. The update path sends the field
		' _ps_id instead.
		Dim ps_id As Integer

		Dim strReg_1_2 As String

		' Built once from cmbF2_R61_G2 and passed to both procedures as @F2_R61_G2.
		Dim strKODVALR_6_2_2 As String

		Dim strSQL As String
		Dim strTempValue As String

		' A zero or negative resident id means no bank client is chosen, so the user is warned and
		' nothing is saved.
		If _resident_id <= 0 Or _resident_id = 0 Then
			MsgBox("Выберите Клиента Банка.", 48, Text)
			Exit Sub
		End If


		' Check() must return True before any command is built. A False result ends the click with
		' no database call.
		If Not Check() Then
			Exit Sub
		End If


		If Len(Trim(tbF2_R3_G10.Text)) Then
			strReg_1_2 = "'" & Mid(tbF2_R3_G10.Text, 1, 1) & "'"
		Else
			strReg_1_2 = "NULL"
		End If


		' Takes at most the first 6 characters of the LIBOR list's text, doubles each single quote
		' and wraps the result in quotes; for example, the text ABCDEFG XYZ gives 'ABCDEF'. Text
		' that is blank after trimming sends NULL. Len returns an integer, and any non-zero length
		' counts as True here.
		If Len(Trim(cmbF2_R61_G2.Text)) Then
			strKODVALR_6_2_2 = "'" & Replace(Mid(cmbF2_R61_G2.Text, 1, 6), "'", "''") & "'"
		Else
			strKODVALR_6_2_2 = "NULL"
		End If


		' Insert path. PS_INSERT gets the current bank id, the client, the agreement ids _dog_id
		' and _dog_npp (zero when no agreement is saved yet) and every passport field.
		If _userOperation = 0 Then
			Try

				strSQL = "EXECUTE PS_INSERT " & _
						 "@BANK_ID        = " & BCCAS.Current.Bank.ID.ToString

				' @N_PS joins five parts with slashes and then doubles every single quote in the
				' result. For example, tbN_PS 08010001, tbRegN1 1234, tbRegN2 0000, tbKodContract
				' 4 and tbRezerv 0 give 08010001/1234/0000/4/0. The string's opening quote is
				' written here, and its closing quote starts the next piece.
				strSQL = strSQL & _
						 ", @RESIDENT_ID    = " & _resident_id.ToString & _
						 ", @DOG_ID         = " & _dog_id.ToString & _
						 ", @DOG_NPP        = " & _dog_npp.ToString & _
						 ", @N_PS           = '" & Replace(tbN_PS.Text.Trim() & "/" & tbRegN1.Text.Trim() & "/" & tbRegN2.Text.Trim() & "/" & tbKodContract.Text.Trim() & "/" & tbRezerv.Text.Trim(), "'", "''") & _
						 "', @D_PS           = " & IIf(tbD_PS.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PS.Text.Trim)).ToString & _
						 ", @N_PS_DR        = "

				' Dates with a blank check reach FormatDateForSQL only when they are not blank.
				' @D_CLOSE, the three signature dates and @DGR are formatted even when blank, so
				' whatever FormatDateForSQL returns for empty text is sent. @F2_R62_G1 and
				' @F2_R62_G2 go only as a pair: both need text, otherwise both are NULL. Each
				' checkbox sends 'X' when ticked and NULL when clear. @PRIZ_138 is always '0', and
				' @PS_ID, @N_PS_RC_85 and @RC go in as 0; their results are read from the returned
				' table.
				strSQL = strSQL & _
						IIf(Len(Trim(tbN_PS_DR.Text)) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbN_PS_DR.Text)) & "'") & _
						 ", @D_CLOSE_DR     = " & IIf(tbD_CLOSE_DR.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_CLOSE_DR.Text.Trim)).ToString & _
						 ", @D_CLOSE        = " & FormatDateForSQL(tbD_CLOSE.Text) & _
						 ", @O_CLOSE        = " & IIf(Len(Trim(cmbO_CLOSE.Text)) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(cmbO_CLOSE.Text)) & "'") & _
						 ", @F2_R61_G1      = " & IIf(Len(Trim(tbF2_R61_G1.Text)) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbF2_R61_G1.Text)) & "'") & _
						 ", @F2_R61_G2      = " & strKODVALR_6_2_2 & _
						 ", @F2_R61_G3      = " & IIf(Len(Trim(tbF2_R61_G3.Text)) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbF2_R61_G3.Text)) & "'") & _
						 ", @F2_R61_G4      = " & IIf(Len(Trim(tbF2_R61_G4.Text)) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbF2_R61_G4.Text)) & "'") & _
						 ", @F2_R62_G1      = " & IIf(cmbF2_R62_G1.Text.Trim.Length > 0 And tbF2_R62_G2.Text.Trim.Length > 0, "'" & FormatApostropheForSQL(Trim(cmbF2_R62_G1.Text)) & "'", "NULL") & _
						 ", @F2_R62_G2      = " & IIf(cmbF2_R62_G1.Text.Trim.Length > 0 And tbF2_R62_G2.Text.Trim.Length > 0, FormatSumForSQL(tbF2_R62_G2.Text.Trim), "NULL") & _
						 ", @F2_R62_G3_DATE = " & IIf(tbF2_R62_G3_DATE.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbF2_R62_G3_DATE.Text.Trim)).ToString & _
						 ",  @F2_R63_USL     = " & IIf(Len(Trim(tbF2_R63_USL.Text)) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbF2_R63_USL.Text)) & "'") & _
						 ", @F2_R64_USL     = " & IIf(Len(Trim(tbF2_R64_USL.Text)) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbF2_R64_USL.Text)) & "'") & "," & _
						 " @F2_R65_MFK	 = " & IIf(chkF2_R65_MFK.Checked = False, "NULL", "'X'") & _
						 ", @F2_R65_EBRR	 = " & IIf(chkF2_R65_EBRR.Checked = False, "NULL", "'X'") & _
						 ", @F2_R65_MB  	 = " & IIf(chkF2_R65_MB.Checked = False, "NULL", "'X'") & _
						 ", @F2_R65_DMFO  	 = " & IIf(chkF2_R65_DMFO.Checked = False, "NULL", "'X'") & _
						 ", @F2_R65_KRED  	 = " & IIf(chkF2_R65_KRED.Checked = False, "NULL", "'X'") & _
						 ", @F2_R66_INVEST  = " & IIf(chkF2_R66_INVEST.Checked = False, "NULL", "'X'") & _
						 ", @F2_R67_SUM     = " & FormatSumForSQL(tbF2_R67_SUM.Text.Trim()) & _
						 ", @FIO_UPOLNOMR1  = " & IIf(cmbFIOUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(cmbFIOUpolnomR1.Text.Trim) & "'") & _
						 ", @DOL_UPOLNOMR1  = " & IIf(tbDOLUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbDOLUpolnomR1.Text.Trim) & "'") & _
						 ", @D_UPOLNOMR1    = " & FormatDateForSQL(tbDatePodpisiR1.Text) & _
						 ", @FIO_UPOLNOMR2  = " & IIf(cmbFIOUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(cmbFIOUpolnomR2.Text.Trim) & "'") & _
						 ", @DOL_UPOLNOMR2  = " & IIf(tbDOLUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbDOLUpolnomR2.Text.Trim) & "'") & _
						 ", @D_UPOLNOMR2    = " & FormatDateForSQL(tbDatePodpisiR2.Text) & _
						 ", @FIO_UPOLNOMB   = " & IIf(cmbFIOUpolnomB.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(cmbFIOUpolnomB.Text.Trim) & "'") & _
						 ", @DOL_UPOLNOMB   =" & IIf(tbDOLUpolnomB.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbDOLUpolnomB.Text.Trim) & "'") & _
						 ", @D_UPOLNOMB     = " & FormatDateForSQL(tbDatePodpisiB.Text) & _
						 ", @UID		     = " & BCCAS.Current.User.UID.ToString & _
						 ", @PRIM           = " & IIf(Len(Trim(tbPRIM.Text)) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbPRIM.Text)) & "'") & _
						 ", @VID_USLUG      = " & IIf(cmbVID_USLUG.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(cmbVID_USLUG.Text.Trim) & "'") & _
						 ", @NAMER	        = " & IIf(tbNameR.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbNameR.Text.Trim) & "'") & _
						 ", @SUB	        = " & IIf(tbSub.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbSub.Text.Trim) & "'") & _
						 ", @REGION        = " & IIf(tbRegion.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbRegion.Text.Trim) & "'") & _
						 ", @CITY          = " & IIf(tbCity.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbCity.Text.Trim) & "'") & _
						 ", @PUNKT         = " & IIf(tbPunkt.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbPunkt.Text.Trim) & "'") & _
						 ", @STREET        = " & IIf(tbStreet.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbStreet.Text.Trim) & "'") & _
						 ", @HOUSE         = " & IIf(tbHouse.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbHouse.Text.Trim) & "'") & _
						 ", @KORPUS        = " & IIf(tbKorpus.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbKorpus.Text.Trim) & "'") & _
						 ", @OFFICE        = " & IIf(tbOffice.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbOffice.Text.Trim) & "'") & _
						 ", @OGRN          = " & IIf(tbOGRN.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbOGRN.Text.Trim) & "'") & _
						 ", @DGR           = " & FormatDateForSQL(tbDGR.Text) & _
						 ", @INN	        = " & IIf(tbINN.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbINN.Text.Trim) & "'") & _
						 ", @KPP           = " & IIf(tbKPP.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbKPP.Text.Trim) & "'") & _
						 ", @D_PRED        = " & IIf(tbD_PRED.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED.Text.Trim)).ToString & _
						 ", @D_PRED_PEREOF = " & IIf(tbD_PRED_PEREOF.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED_PEREOF.Text.Trim)).ToString & _
						", @PRIZ_138      = '0'," & _
						" @PS_ID          = 0," & _
						" @N_PS_RC_85    = 0," & _
						" @RC             = 0"

				' gConString serves as the adapter's connection and is closed in Finally after
				' every outcome.
				Dim se As New SqlDataAdapter(CStr(strSQL), gConString)

				' gCommandTimeout limits how long the procedure may run. A timeout throws and
				' lands in Catch.
				se.SelectCommand.CommandTimeout = gCommandTimeout
				' Fill adds one DataTable for each result set the procedure returns.
				se.Fill(rsADORecordSet)

				' RC, PS_ID and N_PS_RC_85 are read from the first row of the last table. With two
				' result sets, Tables.Count is 2 and Tables(1).Rows(0) is read. An empty table or
				' a missing column throws, and Catch reports it as a failed insert.
				RC = CInt(rsADORecordSet.Tables(rsADORecordSet.Tables.Count - 1).Rows(0)("RC"))

				' RC 0 means success. Every other listed code shows one message and leaves the
				' form open with the entered data, so the user can correct it and save again.
				Select Case RC
					Case 0
						' The new id comes from the same row as RC. It is passed to AddDocument
						' for the UK form together with _resident_id.
						ps_id = CInt(rsADORecordSet.Tables(rsADORecordSet.Tables.Count - 1).Rows(0)("PS_ID"))
						AddDocument(MDIForm.UK, Nothing, Nothing, _resident_id, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, ps_id, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

						' Yes records the wish to keep adding passports by setting
						' ABN_FLAG_ADD_NEXT_PS to True; No sets it to False and closes the form.
						If VB.MsgBox("Паспорт сделки добавлен." & vbNewLine & "Продолжить оформление Паспортов сделок ?", MsgBoxStyle.YesNo, "Оформление Паспорта сделки") = vbYes Then
							ABN_FLAG_ADD_NEXT_PS = True
							' When ABN_FLAG_ADD_PS is set, the form closes even on Yes. Otherwise
							' it stays open and is reset for the next passport.
							If ABN_FLAG_ADD_PS Then
								Me.Close()
							Else
								' Stores the agreement values first, then zeroes _dog_id and
								' _dog_npp, so the next PS_INSERT sends 0 for both instead of the
								' ids of the agreement just saved.
								SaveValueFieldsDogovor()
								_dog_id = 0
								_dog_npp = 0

								' Returns the user to the client details tab to start the next
								' passport.
								TabPS_Credit.SelectedTab = TabResidentRekvizit

								' Moving to index 1 and back to 0 changes the selection twice, so
								' SelectedIndexChanged is raised even when index 0 was already
								' selected. This needs at least two contract codes; with only one,
								' setting index 1 throws.
								cmbKodContract.SelectedIndex = 1
								cmbKodContract.SelectedIndex = 0
								cmbKodContract.Focus()
							End If
						Else
							ABN_FLAG_ADD_NEXT_PS = False
							Me.Close()
						End If

					' Codes from 10 to 580 concern the passport itself. The 2000 and 3000 ranges
					' carry messages mostly about the linked agreement, and many repeat the same
					' text under separate codes.
					Case 10
						MsgError("Ошибка при добавлении Паспорта сделки.", Text)
					Case 30
						MsgError("Дублирование Паспорта сделки (Паспорт сделки с таким номером уже есть).", Text)
					Case 40
						MsgError("Код валюты договора отсутствует в справочнике.", Text)
					Case 50
						MsgError("Ошибка добавления Уполномоченного лица Клиента Банка.", Text)
					Case 60
						MsgError("Ошибка добавления Уполномоченного лица Банка.", Text)
					Case 70
						MsgError("Буквенный код валюты, входящий в код ставки ЛИБОР отсутствует в справочнике.", Text)
					Case 75
						MsgError("Буквенный код валюты, входящий в код ставки ЛИБОР не соответствует валюте цены кредитного договора.", Text)
					Case 80
						MsgError("Код ставки ЛИБОР отсутствует в справочнике .", Text)
					Case 85
						' Code 85 is the only one that adds data from the result row: N_PS_RC_85,
						' the number of the open passport that already uses this agreement number
						' and date.
						MsgError("Договор с указанными номером и датой уже используется в другом открытом ПС : " & rsADORecordSet.Tables(rsADORecordSet.Tables.Count - 1).Rows(0)("N_PS_RC_85"), Text)
					Case 90
						MsgError("Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности," & vbNewLine & _
								 "операций неторгового характера, отсутствует в справочнике.", Text)
					Case 100
						MsgError("Ошибка при регистрации события.", Text)
					Case 140
						MsgError("Не указан вид Договора.", Text)
					Case 150
						MsgError("Не указан Иностранный контрагент.", Text)
					Case 160
						MsgError("Не указан номер договора.", Text)
					Case 170
						MsgError("Не указана дата договора.", Text)
					Case 180
						MsgError("Не указан код валюты цены договора.", Text)
					Case 340
						MsgError("Код валюты цены кредитного договора (пункт 6.2 графа 1) отсутствует в справочнике.", Text)

					Case 350
						MsgError("Код срока погашения (раздел 3 графа 10) отсутствует в справочнике .", Text)
					Case 460
						MsgError("Для типа кредитного договора '5' - не проставляется отметка" & vbNewLine & "о принадлежности иностранного кредитора к международной" & vbNewLine & "финансовой организации.", Text)
					Case 470
						MsgError("Для типа кредитного договора '6' - допускается только одна отметка" & vbNewLine & "о принадлежности иностранного кредитора к международной финансовой организации.", Text)
					Case 480
						MsgError("Для типа кредитного договора '6' - должна быть отметка" & vbNewLine & "о принадлежности иностранного кредитора к международной финансовой организации.", Text)


					Case 500
						MsgError("Дата подписи ПС 1-ым лицом от Клиента Банка больше текущей даты.", Text)
					Case 510
						MsgError("Дата подписи ПС 2-ым лицом от Клиента Банка больше текущей даты.", Text)
					Case 520
						MsgError("Дата подписи ПС лицом от Банка больше текущей даты.", Text)
					Case 540
						MsgError("Дата контракта больше текущей даты.", Text)
					Case 550
						MsgError("Дата завершения исполнения обязательств меньше даты подписания контракта .", Text)
					Case 560
						MsgError("Дата, на которую указывается начальная задолженность по основному долгу, больше текущей даты.", Text)
					Case 570
						MsgError("Указана дата переоформления ПС, но не указан номер переоформления ПС.", Text)
					Case 580
						MsgError("Указан номер переоформления ПС, но не указана дата переоформления ПС.", Text)

					Case 2010
						MsgError("Ошибка при добавлении Договора.", Text)
					Case 2012
						MsgError("Ошибка при изменении информации о Договоре в Паспорте сделки.", Text)
					Case 2023
						MsgError("Ошибка при коррекции Договора.", Text)
					Case 2030
						MsgError("Дублирование информации Договора." & vbNewLine & vbNewLine & "Для данного Клиента банка и Иностранного контрагента" & vbNewLine & "уже существует Контракт с такими же реквизитами:" & vbNewLine & "- Номер контракта;" & vbNewLine & "- Дата контракта;" & vbNewLine & "- Номер дополнительного соглашения;" & vbNewLine & "- Дата дополнительного соглашения." & vbNewLine, Text)

					Case 2040
						MsgError("Код валюты Договора отсутствует в справочнике.", Text)
					Case 2050
						MsgError("Вид Договора отсутствует в справочнике.", Text)
					Case 2090
						MsgError("Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности," & vbNewLine & _
								 "операций неторгового характера, отсутствует в справочнике.", Text)
					Case 2100
						MsgError("Ошибка при регистрации события.", Text)
					Case 2140
						MsgError("Не указан вид Договора.", Text)
					Case 2150
						MsgError("Не указан Иностранный контрагент.", Text)
					Case 2160
						MsgError("Не указан номер договора.", Text)
					Case 2170
						MsgError("Не указана дата договора.", Text)
					Case 2180
						MsgError("Не указан код валюты цены договора.", Text)
					Case 2350
						MsgError("Код срока погашения (раздел 3 графа 10) отсутствует в справочнике .", Text)
					Case 2400
						MsgError("Неверный символ в разделе 3 графа 8 (форма 1).", Text)
					Case 2410
						MsgError("Неверный символ в разделе 3 графа 9 (форма 1).", Text)
					Case 2420
						MsgError("Неверный символ в разделе 3 графа 10 (форма 1).", Text)
					Case 2430
						MsgError("Неверный символ в разделе 3 графа 9 (форма 2).", Text)
					Case 2540
						MsgError("Дата контракта больше текущей даты.", Text)
					Case 2550
						MsgError("Дата завершения исполнения обязательств меньше даты подписания контракта .", Text)
					Case 2610
						MsgError("Договор или дополнительные соглашения к Договору закрыты для редактирования.", Text)
					Case 2620
						MsgError("Паспорт сделки, ссылающийся на данный Договор, закрыт для редактирования.", Text)
					Case 3010
						MsgError("Ошибка при изменении информации Договора.", Text)
					Case 3011
						MsgError("Договор не найден в базе данных.", Text)
					Case 3012
						MsgError("Ошибка при изменении информации о Договоре в Паспорте сделки.", Text)
					Case 3030
						MsgError("Дублирование информации Договора." & vbNewLine & vbNewLine & "Для данного Клиента банка и Иностранного контрагента" & vbNewLine & "уже существует Договор с такими же реквизитами:" & vbNewLine & "- Номер договора;" & vbNewLine & "- Дата договора;" & vbNewLine & "- Номер дополнительного соглашения;" & vbNewLine & "- Дата дополнительного соглашения." & vbNewLine, Text)
					Case 3040
						MsgError("Код валюты цены договора отсутствует в справочнике.", Text)
					Case 3050
						MsgError("Вид Договора отсутствует в справочнике.", Text)
					Case 3090
						MsgError("Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности," & vbNewLine & _
								 "операций неторгового характера, отсутствует в справочнике.", Text)
					Case 3100
						MsgError("Ошибка при регистрации события.", Text)
					Case 3140
						MsgError("Не указан вид Договора.", Text)
					Case 3150
						MsgError("Не указан Иностранный контрагент.", Text)
					Case 3160
						MsgError("Не указан номер договора.", Text)
					Case 3170
						MsgError("Не указана дата договора.", Text)
					Case 3180
						MsgError("Не указан код валюты цены договора.", Text)
					Case 3350
						MsgError("Код срока погашения (раздел 3 графа 10) отсутствует в справочнике .", Text)
					Case 3400
						MsgError("Неверный символ в разделе 3 графа 8 (форма 1).", Text)
					Case 3410
						MsgError("Неверный символ в разделе 3 графа 9 (форма 1).", Text)
					Case 3420
						MsgError("Неверный символ в разделе 3 графа 10 (форма 1).", Text)
					Case 3430
						MsgError("Неверный символ в разделе 3 графа 9 (форма 2).", Text)
					Case 3540
						MsgError("Дата договора больше текущей даты.", Text)
					Case 3550
						MsgError("Дата завершения исполнения обязательств меньше даты подписания договора.", Text)
					Case 3600
						MsgError("Договор закрыт для редактирования.", Text)
					Case 3610
						MsgError("Договор или дополнительные соглашения к Договору закрыты для редактирования.", Text)
					Case 3620
						MsgError("Паспорт сделки, ссылающийся на данный Договор, закрыт для редактирования.", Text)
					' Each code from 3901 to 3914 refuses a change of the price currency because
					' records of one kind already use the current currency.
					Case 3901
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Разрешения с таким кодом валюты цены.", Text)
					Case 3902
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Изменения задолженности с таким кодом валюты цены.", Text)
					Case 3903
						MsgError("Невозможно изменить код валюты цены - в базе данных есть График платежей с таким кодом валюты цены.", Text)
					Case 3904
						MsgError("Невозможно изменить код валюты цены - в базе данных есть График возвратов с таким кодом валюты цены.", Text)
					Case 3905
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Займы с таким кодом валюты цены.", Text)
					Case 3906
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Транши с таким кодом валюты цены.", Text)
					Case 3907
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Обеспечения исполнения обязательств с таким кодом валюты цены.", Text)
					Case 3908
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Кредиты с таким кодом валюты цены.", Text)
					Case 3909
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Исполнения обязательств с таким кодом валюты цены.", Text)
					Case 3910
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Платежи с таким кодом валюты цены.", Text)
					Case 3911
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Валютные операции с таким кодом валюты цены.", Text)
					Case 3912
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Подтверждающие документы с таким кодом валюты цены.", Text)
					Case 3913
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Поступления валюты РФ с таким кодом валюты цены.", Text)
					Case 3914
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Начальная задолженность с таким кодом валюты цены.", Text)

					' Any code not listed shows its number in an information box rather than an
					' error box.
					Case Else
						MsgBox("Необработанный код возврата : " & RC.ToString, MsgBoxStyle.Information, Text)
				End Select

			Catch E As Exception
				' Any exception ends up here with its full text, including a failed conversion of
				' RC or a missing result row.
				MsgError("Ошибка при добавлении Паспорта сделки." & vbNewLine & E.ToString, Text)
			Finally
				' Runs after every outcome, including the Me.Close calls in the success branch.
				gConString.Close()
			End Try
			' Both outcomes of the insert end here, so the update code below never runs after an
			' insert attempt.
			cmbKodContract.Focus()
			Exit Sub
		End If


		' Update path. Because of OrElse, the prompt appears only when the passport type differs
		' from strTypePS_BeforEdit; an unchanged type updates without asking. DefaultButton2 makes
		' Cancel the default, and Cancel skips the update, leaving the form unchanged. For
		' example, a type changed from 1 to 4 shows a prompt naming both values.
		If strTypePS_BeforEdit = tbKodContract.Text.Trim() OrElse MsgBox("Тип Паспорта сделки был изменён с """ & strTypePS_BeforEdit & """ на """ & (tbKodContract.Text.Trim()) & """." + vbNewLine + "Вы действительно хотите изменить тип Паспорта сделки?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, Text) = MsgBoxResult.Ok Then
			Try

				strSQL = "EXECUTE PS_UPDATE " & _
						"@BANK_ID        = " & BCCAS.Current.Bank.ID.ToString

				' Unlike the insert, this call also sends the existing _ps_id, the trimmed tbKVALK
				' text with its quotes doubled, @DOG_FLAG 2 and @N_PS_OLD NULL, and it has no
				' @PS_ID placeholder. @F2_R62_G2 is sent whenever tbF2_R62_G2 has text, while
				' @F2_R62_G1 still needs both fields. So an amount with a blank currency sends the
				' amount together with a NULL currency.
				strSQL = strSQL & _
						", @RESIDENT_ID    = " & _resident_id.ToString & _
						", @PS_ID          = " & _ps_id.ToString & _
						", @DOG_ID         = " & _dog_id.ToString & _
						", @DOG_NPP        = " & _dog_npp.ToString & _
						", @KVALK	         = '" & Replace(Trim(tbKVALK.Text), "'", "''") & "'" & _
						", @DOG_FLAG       = 2" & _
						", @N_PS           = '" & Replace(tbN_PS.Text.Trim() & "/" & tbRegN1.Text.Trim() & "/" & tbRegN2.Text.Trim() & "/" & tbKodContract.Text.Trim() & "/" & tbRezerv.Text.Trim(), "'", "''") & _
						"', @D_PS           = " & _
						IIf(tbD_PS.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PS.Text.Trim)).ToString & _
						", @N_PS_OLD       = NULL" & _
						", @N_PS_DR        = " & _
						IIf(Len(Trim(tbN_PS_DR.Text)) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbN_PS_DR.Text)) & "'") & _
						", @D_CLOSE_DR     = " & _
						IIf(tbD_CLOSE_DR.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_CLOSE_DR.Text.Trim)).ToString & _
						", @D_CLOSE        = " & FormatDateForSQL(tbD_CLOSE.Text) & _
						", @O_CLOSE        = " & IIf(Len(Trim(cmbO_CLOSE.Text)) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(cmbO_CLOSE.Text)) & "'") & _
						", @F2_R61_G1      = " & IIf(Len(Trim(tbF2_R61_G1.Text)) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbF2_R61_G1.Text)) & "'") & _
						", @F2_R61_G2      = " & strKODVALR_6_2_2 & _
						", @F2_R61_G3      = " & IIf(Len(Trim(tbF2_R61_G3.Text)) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbF2_R61_G3.Text)) & "'") & _
						", @F2_R61_G4      = " & IIf(Len(Trim(tbF2_R61_G4.Text)) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbF2_R61_G4.Text)) & "'") & _
						", @F2_R62_G1      = " & IIf(cmbF2_R62_G1.Text.Trim.Length > 0 And tbF2_R62_G2.Text.Trim.Length > 0, "'" & FormatApostropheForSQL(Trim(cmbF2_R62_G1.Text)) & "'", "NULL") & _
						", @F2_R62_G2      = " & IIf(tbF2_R62_G2.Text.Trim.Length > 0, FormatSumForSQL(tbF2_R62_G2.Text.Trim), "NULL") & _
						", @F2_R62_G3_DATE = " & IIf(tbF2_R62_G3_DATE.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbF2_R62_G3_DATE.Text.Trim)).ToString & _
						",  @F2_R63_USL     = " & IIf(Len(Trim(tbF2_R63_USL.Text)) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbF2_R63_USL.Text)) & "'") & _
						", @F2_R64_USL     = " & IIf(Len(Trim(tbF2_R64_USL.Text)) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbF2_R64_USL.Text)) & "'") & _
						", @F2_R65_MFK	 = " & IIf(chkF2_R65_MFK.Checked = False, "NULL", "'X'") & _
						", @F2_R65_EBRR	 = " & IIf(chkF2_R65_EBRR.Checked = False, "NULL", "'X'") & _
						", @F2_R65_MB  	 = " & IIf(chkF2_R65_MB.Checked = False, "NULL", "'X'") & _
						", @F2_R65_DMFO  	 = " & IIf(chkF2_R65_DMFO.Checked = False, "NULL", "'X'") & _
						", @F2_R65_KRED  	 = " & IIf(chkF2_R65_KRED.Checked = False, "NULL", "'X'") & _
						", @F2_R66_INVEST  = " & IIf(chkF2_R66_INVEST.Checked = False, "NULL", "'X'") & _
						", @F2_R67_SUM     = " & FormatSumForSQL(tbF2_R67_SUM.Text.Trim()) & _
						", @FIO_UPOLNOMR1  = " & IIf(cmbFIOUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(cmbFIOUpolnomR1.Text.Trim) & "'") & _
						", @DOL_UPOLNOMR1  = " & IIf(tbDOLUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbDOLUpolnomR1.Text.Trim) & "'") & _
						", @D_UPOLNOMR1    = " & FormatDateForSQL(tbDatePodpisiR1.Text) & _
						", @FIO_UPOLNOMR2  = " & IIf(cmbFIOUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(cmbFIOUpolnomR2.Text.Trim) & "'") & _
						", @DOL_UPOLNOMR2  = " & IIf(tbDOLUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbDOLUpolnomR2.Text.Trim) & "'") & _
						", @D_UPOLNOMR2    = " & FormatDateForSQL(tbDatePodpisiR2.Text) & _
						", @FIO_UPOLNOMB   = " & IIf(cmbFIOUpolnomB.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(cmbFIOUpolnomB.Text.Trim) & "'") & _
						", @DOL_UPOLNOMB   = " & IIf(tbDOLUpolnomB.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbDOLUpolnomB.Text.Trim) & "'") & _
						", @D_UPOLNOMB     = " & FormatDateForSQL(tbDatePodpisiB.Text) & _
						", @UID		     = " & BCCAS.Current.User.UID.ToString & _
						", @PRIM           = " & IIf(tbPRIM.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbPRIM.Text.Trim) & "'") & _
						", @VID_USLUG      = " & IIf(cmbVID_USLUG.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(cmbVID_USLUG.Text.Trim) & "'") & _
						", @NAMER	        = " & IIf(tbNameR.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbNameR.Text.Trim) & "'") & _
						", @SUB	        = " & IIf(tbSub.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbSub.Text.Trim) & "'") & _
						", @REGION        = " & IIf(tbRegion.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbRegion.Text.Trim) & "'") & _
						", @CITY          = " & IIf(tbCity.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbCity.Text.Trim) & "'") & _
						", @PUNKT         = " & IIf(tbPunkt.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbPunkt.Text.Trim) & "'") & _
						", @STREET        = " & IIf(tbStreet.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbStreet.Text.Trim) & "'") & _
						", @HOUSE         = " & IIf(tbHouse.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbHouse.Text.Trim) & "'") & _
						", @KORPUS        = " & IIf(tbKorpus.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbKorpus.Text.Trim) & "'") & _
						", @OFFICE        = " & IIf(tbOffice.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbOffice.Text.Trim) & "'") & _
						", @OGRN          = " & IIf(tbOGRN.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbOGRN.Text.Trim) & "'") & _
						", @DGR           = " & FormatDateForSQL(tbDGR.Text) & _
						", @INN	        = " & IIf(tbINN.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbINN.Text.Trim) & "'") & _
						", @KPP           = " & IIf(tbKPP.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbKPP.Text.Trim) & "'") & _
						", @D_PRED        = " & IIf(tbD_PRED.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED.Text.Trim)).ToString & _
						", @D_PRED_PEREOF = " & IIf(tbD_PRED_PEREOF.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED_PEREOF.Text.Trim)).ToString & _
						", @PRIZ_138      = '0'," & _
						" @N_PS_RC_85    = 0," & _
						" @RC            = 0"

				Dim se As New SqlDataAdapter(CStr(strSQL), gConString)

				se.SelectCommand.CommandTimeout = gCommandTimeout
				se.Fill(rsADORecordSet)

				' RC is read the same way as on insert, from the first row of the last table; an
				' empty table throws into Catch.
				RC = CInt(rsADORecordSet.Tables(rsADORecordSet.Tables.Count - 1).Rows(0)("RC"))
				Select Case RC
					Case 0
						' The saved type becomes the new baseline, so a later save with the same
						' type does not ask again.
						strTypePS_BeforEdit = tbKodContract.Text.Trim()
						' Stores the agreement values as they were just saved.
						SaveValueFieldsDogovor()

						' Rebuilds the currency list for this client and passport from the
						' database. The text captured before Items.Clear is then put back, so the
						' user's value survives the refresh.
						With cmbF2_R62_G1
							strTempValue = .Text
							.Items.Clear()
							PSVALWReadForCmb(_resident_id, _ps_id, cmbF2_R62_G1)
							.Text = strTempValue
						End With

						' Tells the MDI that a UK document was edited; no passport id is passed
						' here.
						MDI.EditDocument(MDIForm.UK)

						MsgBox("Паспорт сделки изменён.", MsgBoxStyle.Information, Text)

					Case 10
						MsgError("Ошибка при изменении информации Паспорта сделки.", Text)
					Case 11
						MsgError("Паспорт сделки не найден в базе данных.", Text)
					Case 30
						MsgError("Дублирование Паспорта сделки (Паспорт сделки с таким номером уже есть).", Text)
					Case 32
						MsgError("Дублирование уникального идентификатора Паспорта сделки.", Text)
					Case 40
						MsgError("Код валюты договора отсутствует в справочнике.", Text)
					Case 50
						MsgError("Ошибка добавления Уполномоченного лица Клиента Банка.", Text)
					Case 60
						MsgError("Ошибка добавления Уполномоченного лица Банка.", Text)
					Case 70
						MsgError("Буквенный код валюты, входящий в код ставки ЛИБОР отсутствует в справочнике.", Text)
					Case 75
						MsgError("Буквенный код валюты, входящий в код ставки ЛИБОР не соответствует валюте цены кредитного договора.", Text)
					Case 80
						MsgError("Код ставки ЛИБОР отсутствует в справочнике .", Text)
					Case 85
						MsgError("Договор с указанными номером и датой уже используется в ПС № " & (rsADORecordSet.Tables(rsADORecordSet.Tables.Count - 1).Rows(0)("N_PS_RC_85").ToString().Trim() + vbNewLine & "для данного Клиента Банка и Иностранного Контрагента."), Text)
					Case 90
						MsgError("Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности," & vbNewLine & _
								 "операций неторгового характера, отсутствует в справочнике.", Text)
					Case 100
						MsgError("Ошибка при регистрации события.", Text)
					Case 140
						MsgError("Не указан вид Договора.", Text)
					Case 150
						MsgError("Не указан Иностранный контрагент.", Text)
					Case 160
						MsgError("Не указан номер контракта.", Text)
					Case 170
						MsgError("Не указана дата контракта.", Text)
					Case 180
						MsgError("Не указан код валюты цены контракта.", Text)
					Case 340
						MsgError("Код валюты цены кредитного договора (пункт 6.2 графа 1) отсутствует в справочнике.", Text)

					Case 345
						MsgError("Код валюты цены кредитного договора (пункт 6.2 графа 1) не соответствует" & vbNewLine & _
								   "коду валюты, указанному в Паспорте сделки и не найден среди" & vbNewLine & _
								   "кодов валюты в предыдущих условиях кредитного договора.", Text)
						' Besides the message, code 345 opens TabZadolgnost and puts focus on the
						' currency field that the message refers to.
						TabPS_Credit.SelectedTab = TabZadolgnost
						cmbF2_R62_G1.Focus()

					Case 350
						MsgError("Код срока погашения (раздел 3 графа 10) отсутствует в справочнике .", Text)
					Case 460
						MsgError("Для типа кредитного договора '5' - не проставляется отметка" & vbNewLine & "о принадлежности иностранного кредитора к международной" & vbNewLine & "финансовой организации.", Text)
					Case 470
						MsgError("Для типа кредитного договора '6' - допускается только одна отметка" & vbNewLine & "о принадлежности иностранного кредитора к международной финансовой организации.", Text)
					Case 480
						MsgError("Для типа кредитного договора '6' - должна быть отметка" & vbNewLine & "о принадлежности иностранного кредитора к международной финансовой организации.", Text)

					Case 500
						MsgError("Дата подписи ПС 1-ым лицом от Клиента Банка больше текущей даты.", Text)
					Case 510
						MsgError("Дата подписи ПС 2-ым лицом от Клиента Банка больше текущей даты.", Text)
					Case 520
						MsgError("Дата подписи ПС лицом от Банка больше текущей даты.", Text)
					Case 540
						MsgError("Дата контракта больше текущей даты.", Text)
					Case 550
						MsgError("Дата завершения исполнения обязательств меньше даты подписания контракта .", Text)
					Case 560
						MsgError("Дата, на которую указывается начальная задолженность по основному долгу, больше текущей даты.", Text)
					Case 570
						MsgError("Указана дата переоформления ПС, но не указан номер переоформления ПС.", Text)
					Case 580
						MsgError("Указан номер переоформления ПС, но не указана дата переоформления ПС.", Text)
					Case 600
						MsgError("Паспорт сделки закрыт для редактирования.", Text)
					' Each code from 901 to 914 shares its message with the matching code from
					' 3901 to 3914. On insert, only the 3900 codes are listed.
					Case 901, 3901
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Разрешения с таким кодом валюты цены.", Text)
					Case 902, 3902
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Изменения задолженности с таким кодом валюты цены.", Text)
					Case 903, 3903
						MsgError("Невозможно изменить код валюты цены - в базе данных есть График платежей с таким кодом валюты цены.", Text)
					Case 904, 3904
						MsgError("Невозможно изменить код валюты цены - в базе данных есть График возвратов с таким кодом валюты цены.", Text)
					Case 905, 3905
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Займы с таким кодом валюты цены.", Text)
					Case 906, 3906
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Транши с таким кодом валюты цены.", Text)
					Case 907, 3907
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Обеспечения исполнения обязательств с таким кодом валюты цены.", Text)
					Case 908, 3908
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Кредиты с таким кодом валюты цены.", Text)
					Case 909, 3909
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Исполнения обязательств с таким кодом валюты цены.", Text)
					Case 910, 3910
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Платежи с таким кодом валюты цены.", Text)
					Case 911, 3911
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Валютные операции с таким кодом валюты цены.", Text)
					Case 912, 3912
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Подтверждающие документы с таким кодом валюты цены.", Text)
					Case 913, 3913
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Поступления валюты РФ с таким кодом валюты цены.", Text)
					Case 914, 3914
						MsgError("Невозможно изменить код валюты цены - в базе данных есть Начальная задолженность с таким кодом валюты цены.", Text)
					Case 2010
						MsgError("Ошибка при добавлении Договора.", Text)
					Case 2012
						MsgError("Ошибка при изменении информации о Договоре в Паспорте сделки.", Text)
					Case 2023
						MsgError("Ошибка при коррекции Договора.", Text)
					Case 2030
						MsgError("Дублирование информации Договора." & vbNewLine & vbNewLine & "Для данного Клиента банка и Иностранного контрагента" & vbNewLine & "уже существует Договор с такими же реквизитами:" & vbNewLine & "- Номер договора;" & vbNewLine & "- Дата договора;" & vbNewLine & "- Номер дополнительного соглашения;" & vbNewLine & "- Дата дополнительного соглашения." & vbNewLine & vbNewLine & "Если Вы хотите оформить дополнительное соглашение к Договору," & vbNewLine & "то укажите новые реквизиты дополнительного соглашения: " & vbNewLine & "- Номер дополнительного соглашения;" & vbNewLine & "- Дата дополнительного соглашения." & vbNewLine, Text)
						' After the duplicate message, the contract tab opens and focus moves
						' through GroupBox9 to tbN_DOPSOGL. That is where the message asks for new
						' supplementary agreement details.
						TabPS_Credit.SelectedTab = TabContractRekvizit
						GroupBox9.Focus()
						tbN_DOPSOGL.Focus()
					Case 2040
						MsgError("Код валюты Договора отсутствует в справочнике.", Text)
					Case 2050
						MsgError("Вид Договора отсутствует в справочнике.", Text)

					Case 2090
						MsgError("Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности," & vbNewLine & _
								 "операций неторгового характера, отсутствует в справочнике.", Text)
					Case 2100
						MsgError("Ошибка при регистрации события.", Text)
					Case 2140
						MsgError("Не указан вид Договора.", Text)
					Case 2150
						MsgError("Не указан Иностранный контрагент.", Text)
					Case 2160
						MsgError("Не указан номер договора.", Text)
					Case 2170
						MsgError("Не указана дата договора.", Text)
					Case 2180
						MsgError("Не указан код валюты цены договора.", Text)
					Case 2350
						MsgError("Код срока погашения (раздел 3 графа 10) отсутствует в справочнике .", Text)
					Case 2400
						MsgError("Неверный символ в разделе 3 графа 8 (форма 1).", Text)
					Case 2410
						MsgError("Неверный символ в разделе 3 графа 9 (форма 1).", Text)
					Case 2420
						MsgError("Неверный символ в разделе 3 графа 10 (форма 1).", Text)
					Case 2430
						MsgError("Неверный символ в разделе 3 графа 9 (форма 2).", Text)
					Case 2540
						MsgError("Дата контракта больше текущей даты.", Text)
					Case 2550
						MsgError("Дата завершения исполнения обязательств меньше даты подписания контракта .", Text)
					Case 2610
						MsgError("Договор или дополнительные соглашения к Договору закрыты для редактирования.", Text)
					Case 2620
						MsgError("Паспорт сделки, ссылающийся на данный Договор, закрыт для редактирования.", Text)
					Case 3010
						MsgError("Ошибка при изменении информации Договора.", Text)
					Case 3011
						MsgError("Договор не найден в базе данных.", Text)
					Case 3012
						MsgError("Ошибка при изменении информации о Договоре в Паспорте сделки.", Text)
					Case 3030
						MsgError("Дублирование информации Договора." & vbNewLine & vbNewLine & "Для данного Клиента банка и Иностранного контрагента" & vbNewLine & "уже существует Договор с такими же реквизитами:" & vbNewLine & "- Номер договора;" & vbNewLine & "- Дата договора;" & vbNewLine & "- Номер дополнительного соглашения;" & vbNewLine & "- Дата дополнительного соглашения." & vbNewLine & vbNewLine & "Если Вы хотите оформить дополнительное соглашение к Договору," & vbNewLine & "то укажите новые реквизиты дополнительного соглашения: " & vbNewLine & "- Номер дополнительного соглашения;" & vbNewLine & "- Дата дополнительного соглашения." & vbNewLine, Text)
						TabPS_Credit.SelectedTab = TabContractRekvizit
						GroupBox9.Focus()
						tbN_DOPSOGL.Focus()
					Case 3040
						MsgError("Код валюты цены договора отсутствует в справочнике.", Text)
					Case 3050
						MsgError("Вид Договора отсутствует в справочнике.", Text)
					Case 3090
						MsgError("Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности," & vbNewLine & _
								 "операций неторгового характера, отсутствует в справочнике.", Text)
					Case 3100
						MsgError("Ошибка при регистрации события.", Text)
					Case 3140
						MsgError("Не указан вид Договора.", Text)
					Case 3150
						MsgError("Не указан Иностранный контрагент.", Text)
					Case 3160
						MsgError("Не указан номер договора.", Text)
					Case 3170
						MsgError("Не указана дата договора.", Text)
					Case 3180
						MsgError("Не указан код валюты цены договора.", Text)
					Case 3350
						MsgError("Код срока погашения (раздел 3 графа 10) отсутствует в справочнике .", Text)
					Case 3400
						MsgError("Неверный символ в разделе 3 графа 8 (форма 1).", Text)
					Case 3410
						MsgError("Неверный символ в разделе 3 графа 9 (форма 1).", Text)
					Case 3420
						MsgError("Неверный символ в разделе 3 графа 10 (форма 1).", Text)
					Case 3430
						MsgError("Неверный символ в разделе 3 графа 9 (форма 2).", Text)
					Case 3540
						MsgError("Дата договора больше текущей даты.", Text)
					Case 3550
						MsgError("Дата завершения исполнения обязательств меньше даты подписания договора.", Text)
					Case 3600
						MsgError("Договор закрыт для редактирования.", Text)
					Case 3610
						MsgError("Договор или дополнительные соглашения к Договору закрыты для редактирования.", Text)
					Case 3620
						MsgError("Паспорт сделки, ссылающийся на данный Договор, закрыт для редактирования.", Text)
					Case Else
						MsgBox("Необработанный код возврата : " & RC.ToString, MsgBoxStyle.Information, Text)
				End Select

			Catch E As Exception
				' Reports any exception raised during the update with its full text. The form
				' stays open, and no baseline value is refreshed.
				MsgError("Ошибка при изменении Паспорта сделки." & vbNewLine & E.ToString, Text)
			Finally
				gConString.Close()
			End Try


		End If


		' Reached after an update attempt or after the type-change prompt was cancelled. Focus
		' returns to the contract code list.
		cmbKodContract.Focus()
	End Sub
End Class

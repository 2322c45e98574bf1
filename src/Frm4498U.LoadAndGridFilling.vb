' Loads and filters the form's violation journal, and deletes single violations from it. On load,
' the period selectors (year, month, decade) and the filter lists are filled, and a default
' reporting period is chosen from gBaseDate. FillGrid asks DefParamFilter to turn the filter
' controls into values, where zero or empty means no filter. It then passes them to the
' VIOLATIONS_SELECT procedure and shows the result in GridVIOL. DeleteViolation runs two
' archive-journal checks and an optional multi-row 173-ФЗ check before calling VIOLATIONS_DELETE,
' then calls FillGrid to reload the grid.
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Security
Imports ELSANOR.Common

Partial Public Class Frm4498U
	Inherits Form

	''' <summary>
	''' Sets up the form once: the grid legend and row colouring, the period combos, the filter
	''' combos and a check of the output directory.
	''' </summary>
	Private Sub Frm4498U_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		With Me
			SetLabelsBold(Me)

			TabFilter.SelectedTab = TabOsnov
			' The hidden tab page is disposed, so only the visible filter tabs remain.
			TabNotVisible.Dispose()
			' The filter button and period combos are stored in form fields so other members can
			' reach them.
			psbtnRunFilter = BtnRunFilter

			psMonth = cmbMonth
			psYear = cmbYear
			psDecade = cmbDecade

			Dim legend = New Dictionary(Of Color, String)
			legend.Add(Color.Black, "Операции, обнаруженные на основе автоматических рекомендаций")
			legend.Add(Color.Blue, "Операции, введенные Пользователем")
			GridVIOL.Legend = legend
			' Row colour comes from the PR_USER_ADD_INT column: "1" draws the row blue
			' (user-entered), and any other value draws it black (system-recommended), matching
			' the two legend entries.
			GridVIOL.GetRowColor = Function(index As Integer) As System.Drawing.Color

									   If GridVIOL.Item("PR_USER_ADD_INT", index).FormattedValue.ToString() = "1" Then
										   Return Color.Blue
									   End If

									   Return Color.Black
								   End Function

			cmbYear.Items.Clear()
			' The year list runs from 2018 to the base date's year, and the last (current) year is
			' preselected.
			For i As Integer = 2018 To gBaseDate.Year
				cmbYear.Items.Add(i.ToString())
			Next
			cmbYear.SelectedIndex = cmbYear.Items.Count - 1

			cmbMonth.Items.Clear()
			cmbMonth.Items.Add("Январь")
			cmbMonth.Items.Add("Февраль")
			cmbMonth.Items.Add("Март")
			cmbMonth.Items.Add("Апрель")
			cmbMonth.Items.Add("Май")
			cmbMonth.Items.Add("Июнь")
			cmbMonth.Items.Add("Июль")
			cmbMonth.Items.Add("Август")
			cmbMonth.Items.Add("Сентябрь")
			cmbMonth.Items.Add("Октябрь")
			cmbMonth.Items.Add("Ноябрь")
			cmbMonth.Items.Add("Декабрь")
			' Month indexes are zero-based, so the base date's month N selects item N-1.
			cmbMonth.SelectedIndex = gBaseDate.Month - 1

			cmbDecade.Items.Clear()
			cmbDecade.Items.Add("1  (1   -   10 число месяца)")
			cmbDecade.Items.Add("2  (11  -   20 число месяца)")
			cmbDecade.Items.Add("3  (21  -   последнее число месяца)")

			' Chooses the default decade from the base date's day. Days 1–3 point back to the last
			' decade of the previous month, since the current decade has barely started. Days 4–13
			' select decade 1, days 14–23 decade 2, and later days decade 3. Example: a base date
			' of 17 May selects May, decade 2.
			Select Case gBaseDate.Day
				Case Is <= 3
					' On days 1–3 of February or later, the month steps back one and decade 3 is
					' chosen. Example: 2 March becomes February, decade 3.
					If cmbMonth.SelectedIndex > 0 Then
						cmbMonth.SelectedIndex -= 1
						cmbDecade.SelectedIndex = 2
					Else
						' In January the year must step back too, to December of the previous
						' year. Example: 2 Jan 2021 becomes December 2020, decade 3. This only
						' works while an earlier year is in the list.
						If CInt(cmbYear.Text) > 2018 Then
							cmbYear.SelectedIndex -= 1
							cmbMonth.SelectedIndex = 11
							cmbDecade.SelectedIndex = 2
						Else
							' On January 1–3 of 2018, the first listed year, there is no earlier
							' period, so decade 1 of January 2018 is kept.
							cmbDecade.SelectedIndex = 0
						End If
					End If
				Case Is <= 13
					cmbDecade.SelectedIndex = 0
				Case Is <= 23
					cmbDecade.SelectedIndex = 1
				Case Else
					cmbDecade.SelectedIndex = 2
			End Select


			cmbResidents.Items.Clear()
			cmbResidents.Items.Add("< все >")
			DS_Residents.Clear()
			' "< все >" is added before loading, so resident rows sit one index higher than their
			' DS_Residents row; DefParamFilter relies on this offset. A nonzero result clears the
			' list completely and disables resident search.
			If Read_ResidentsFor308P(cmbResidents, DS_Residents) <> 0 Then
				cmbResidents.Items.Clear()
				btnFindResident.Enabled = False
			Else
				cmbResidents.SelectedIndex = 0
			End If

			' Заполнение раскрывающегося списка с именами типов нарушений
			cmbVIOLATIONS.Items.Clear()
			cmbVIOLATIONS.Items.Add("< все >")
			' A nonzero read result leaves the violation type list with no selection. Otherwise "<
			' все >" is selected.
			If ReadTypesViolation(cmbVIOLATIONS, DS_TypesViolation, 1) <> 0 Then
				cmbVIOLATIONS.SelectedIndex = -1
			Else
				cmbVIOLATIONS.SelectedIndex = 0
			End If

			cmbStatus.Items.Clear()
			cmbStatus.Items.Add("< все >")
			' Item order matters: DefParamFilter maps index 1 to status 1 (manual entry) and index
			' 2 to status 2 (system-recommended).
			cmbStatus.Items.Add("Ручной ввод")
			cmbStatus.Items.Add("Рекомендовано системой")
			cmbStatus.SelectedIndex = 0

			cmbPR_TO_REP.Items.Clear()
			cmbPR_TO_REP.Items.Add("< все >")
			' Index 1 or 2 is passed on as the PR_TO_REPORT filter value; index 0 means no filter.
			cmbPR_TO_REP.Items.Add("Запись включена в ЭС")
			cmbPR_TO_REP.Items.Add("Запись не включена в ЭС")
			cmbPR_TO_REP.SelectedIndex = 0

			cmbLockUnlock.Items.Clear()
			cmbLockUnlock.Items.Add("< все >")
			' Index 1 or 2 becomes the PR_CLOSE filter value in DefParamFilter.
			cmbLockUnlock.Items.Add("Запись открыта для коррекции")
			cmbLockUnlock.Items.Add("Запись закрыта для коррекции")
			cmbLockUnlock.SelectedIndex = 0

			cmbSERVICE_OFFICE.Items.Clear()
			cmbSERVICE_OFFICE.Items.Add("< все >")
			' The office list is preselected only when reading succeeds; otherwise nothing is
			' selected and DefParamFilter sends no office filter.
			If Read_SERVICE_OFFICE_4498U(cmbSERVICE_OFFICE) = 0 Then
				cmbSERVICE_OFFICE.SelectedIndex = 0
			End If

			' Dir returns an empty string when the configured directory does not exist. In that
			' case the user is warned, and DefButtons is not called and focus is not moved.
			If Dir(gPathToES4498U, FileAttribute.Directory).Trim.Length = 0 Then
				Beep()
				MsgBox("Каталог для информации, передаваемой в ЦБ России (указанный в настройке программных средств в разделе 4498-У) - не найден.",
					  vbInformation,
					  Me.Text)
			Else
				DefButtons()
				cmbMonth.Select()
			End If

		End With
	End Sub

	''' <summary>
	''' Writes the current filter selections into the ByRef arguments. An argument is changed only
	''' when its control has a real selection or non-blank text. The caller's initial values (0 or
	''' "") therefore survive as "no filter", and FillGrid turns them into DBNull.
	''' </summary>
	Private Sub DefParamFilter(ByRef RESIDENT_ID As Long, ByRef VIOLATIONS As Int16, ByRef STATUS As Int16,
								 ByRef DATE_VIOLATION_C As String, ByRef DATE_VIOLATION_PO As String,
								 ByRef DATE_DEF_VIOLATION_C As String, ByRef DATE_DEF_VIOLATION_PO As String,
								 ByRef DATE_CRT_VIOLATION_C As String, ByRef DATE_CRT_VIOLATION_PO As String,
								 ByRef PR_TO_REP As Int16,
								 ByRef PR_CLOSE As Int16, ByRef SERVICE_OFFICE As String)

		Dim Row As DataRow

		If cmbResidents.SelectedIndex > 0 Then
			' Subtracts one to skip the "< all >" item. Example: selected index 3 reads
			' DS_Residents row 2.
			RESIDENT_ID = CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID"))
		End If

		If cmbVIOLATIONS.SelectedIndex > 0 Then
			' Определение кода типа нарушения по выбранной строке списка
			Row = DS_TypesViolation.Tables(0).Rows(cmbVIOLATIONS.SelectedIndex - 1)
			VIOLATIONS = CInt(Row("VIOLATION_TYPE"))
		End If

		' Index 0 ("< all >") leaves STATUS at the caller's 0.
		Select Case cmbStatus.SelectedIndex
			Case 1
				STATUS = 1
			Case 2
				STATUS = 2
		End Select

		If tbDATE_VIOLATION_C.Text.Trim.Length > 0 Then
			' Date texts are passed on trimmed but unparsed; FillGrid parses them as dd.MM.yyyy.
			DATE_VIOLATION_C = tbDATE_VIOLATION_C.Text.Trim
		End If
		If tbDATE_VIOLATION_PO.Text.Trim.Length > 0 Then
			DATE_VIOLATION_PO = tbDATE_VIOLATION_PO.Text.Trim
		End If


		If tbDATE_DEF_VIOLATION_C.Text.Trim.Length > 0 Then
			DATE_DEF_VIOLATION_C = tbDATE_DEF_VIOLATION_C.Text.Trim
		End If
		If tbDATE_DEF_VIOLATION_PO.Text.Trim.Length > 0 Then
			DATE_DEF_VIOLATION_PO = tbDATE_DEF_VIOLATION_PO.Text.Trim
		End If

		If tbDATE_CRT_VIOLATION_C.Text.Trim.Length > 0 Then
			DATE_CRT_VIOLATION_C = tbDATE_CRT_VIOLATION_C.Text.Trim
		End If
		If tbDATE_CRT_VIOLATION_PO.Text.Trim.Length > 0 Then
			DATE_CRT_VIOLATION_PO = tbDATE_CRT_VIOLATION_PO.Text.Trim
		End If


		Select Case cmbPR_TO_REP.SelectedIndex
			Case 1
				PR_TO_REP = 1
			Case 2
				PR_TO_REP = 2
		End Select

		Select Case cmbLockUnlock.SelectedIndex
			Case 1
				PR_CLOSE = 1
			Case 2
				PR_CLOSE = 2
		End Select

		If cmbSERVICE_OFFICE.SelectedIndex > 0 Then
			' The office is taken from the displayed text, because the list holds no separate key.
			SERVICE_OFFICE = cmbSERVICE_OFFICE.Text.Trim
		End If

	End Sub

	''' <summary>
	''' Updates the grid from a copy of its current DataTable and passes the change type to
	''' UpdateDataSource. When resID is given, the row key is built from the resident, violation ID
	''' and sequence number. Without resID, the key passed is Nothing.
	''' </summary>
	Public Shared Sub ChangeViolationInForm(ByRef GridVIOL As GridView, type As RowSelect,
											Optional resID As Integer? = Nothing,
											Optional violID As Integer? = Nothing,
											Optional nppID As Integer? = Nothing)
		' Изменение строки журнала
		Dim dt = CType(GridVIOL.DataSource, DataTable).Copy

		GridVIOL.UpdateDataSource(dt, type, If(resID Is Nothing, Nothing, New PrimaryKey From {
			{"RESIDENT_ID", resID},
			{"VIOLATION_ID", violID},
			{"VIOLATION_NPP", nppID}
		}), UpdateSettings.Default)

	End Sub

	''' <summary>
	''' Reloads GridVIOL for the chosen year, month and decade with the current filters, then
	''' refreshes the button states and the Count value.
	''' </summary>
	Friend Sub FillGrid()
		' Обновление гриды на экране
		Dim ds As New DataSet
		Dim RESIDENT_ID As Int64 = 0
		Dim VIOLATIONS As Int16 = 0
		Dim STATUS As Int16 = 0
		Dim DATE_VIOLATION_C As String = ""
		Dim DATE_VIOLATION_PO As String = ""
		Dim DATE_DEF_VIOLATION_C As String = ""
		Dim DATE_DEF_VIOLATION_PO As String = ""
		Dim DATE_CRT_VIOLATION_C As String = ""
		Dim DATE_CRT_VIOLATION_PO As String = ""
		Dim PR_TO_REP As Int16 = 0
		Dim PR_CLOSE As Int16 = 0
		Dim SERVICE_OFFICE As String = ""

		Dim DECADE As Integer, sMonth As String
		Dim sYear As String

		' Decade index 0..2 becomes decade number 1..3.
		DECADE = cmbDecade.SelectedIndex + 1

		Cursor.Current = Cursors.WaitCursor


		' The month is zero-padded to two characters. Example: index 0 gives "01" and index 10
		' gives "11".
		sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & cmbMonth.SelectedIndex + 1, CStr(cmbMonth.SelectedIndex + 1))
		sYear = cmbYear.Text.Trim


		Try

			DefParamFilter(RESIDENT_ID, VIOLATIONS, STATUS, DATE_VIOLATION_C, DATE_VIOLATION_PO,
							DATE_DEF_VIOLATION_C, DATE_DEF_VIOLATION_PO,
							DATE_CRT_VIOLATION_C, DATE_CRT_VIOLATION_PO,
							PR_TO_REP, PR_CLOSE, SERVICE_OFFICE)

			Dim sql = Current.Sql.NewSqlCommand("dbo.VIOLATIONS_SELECT", CommandType.StoredProcedure)

			With sql.Parameters
				.AddWithValue("@BANK_ID", Current.Bank.ID)
				.AddWithValue("@YEAR", sYear.Trim)
				.AddWithValue("@MONTH", sMonth.Trim)
				.AddWithValue("@DECADE", DECADE)
				.AddWithValue("@UID", Current.User.UID)
				' A filter left at zero or empty by DefParamFilter is sent as DBNull, so the
				' procedure does not filter on that column.
				.AddWithValue("@RESIDENT_ID", IIf(RESIDENT_ID > 0, RESIDENT_ID, DBNull.Value))
				.AddWithValue("@VIOLATION_TYPE", IIf(VIOLATIONS > 0, VIOLATIONS, DBNull.Value))
				.AddWithValue("@PR_USER_ADD", IIf(STATUS > 0, STATUS, DBNull.Value))
				' Each date bound is parsed with the dd.MM.yyyy pattern only when its text is
				' non-blank; otherwise the bound is left open as DBNull.
				.AddWithValue("@DATE_VIOLATION_BEG", If(DATE_VIOLATION_C.Trim.Length > 0, BCCAS.Convert.Date.FromString(DATE_VIOLATION_C, "dd.MM.yyyy"), DBNull.Value))
				.AddWithValue("@DATE_VIOLATION_END", If(DATE_VIOLATION_PO.Trim.Length > 0, BCCAS.Convert.Date.FromString(DATE_VIOLATION_PO, "dd.MM.yyyy"), DBNull.Value))

				.AddWithValue("@DATE_DEF_VIOLATION_BEG", If(DATE_DEF_VIOLATION_C.Trim.Length > 0, BCCAS.Convert.Date.FromString(DATE_DEF_VIOLATION_C, "dd.MM.yyyy"), DBNull.Value))
				.AddWithValue("@DATE_DEF_VIOLATION_END", If(DATE_DEF_VIOLATION_PO.Trim.Length > 0, BCCAS.Convert.Date.FromString(DATE_DEF_VIOLATION_PO, "dd.MM.yyyy"), DBNull.Value))

				.AddWithValue("@DATE_CRT_VIOLATION_BEG", If(DATE_CRT_VIOLATION_C.Trim.Length > 0, BCCAS.Convert.Date.FromString(DATE_CRT_VIOLATION_C, "dd.MM.yyyy"), DBNull.Value))
				.AddWithValue("@DATE_CRT_VIOLATION_END", If(DATE_CRT_VIOLATION_PO.Trim.Length > 0, BCCAS.Convert.Date.FromString(DATE_CRT_VIOLATION_PO, "dd.MM.yyyy"), DBNull.Value))

				.AddWithValue("@PR_TO_REPORT", IIf(PR_TO_REP > 0, PR_TO_REP, DBNull.Value))
				.AddWithValue("@PR_CLOSE", IIf(PR_CLOSE > 0, PR_CLOSE, DBNull.Value))

				.AddWithValue("@SERVICE_OFFICE", IIf(SERVICE_OFFICE.Trim.Length > 0, SERVICE_OFFICE.Trim, DBNull.Value))
			End With

			Dim res = BCCAS.Security.Sql.ExecuteQuery(sql)

			' On a failed query the grid keeps its old contents. Exit Sub still runs the Finally
			' block, so the cursor is restored.
			If res.Status <> ExecuteCommandStatus.Complete Then
				BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", res.Error, Text)
				Exit Sub
			End If

			GridVIOL.UpdateDataSource(res.DT)
			' Count is taken after the data source is replaced, so it reflects the newly loaded
			' rows.
			Count = Me.GridVIOL.RowCount

			DefButtons()
			DefDopButtons_Enabled()

		Catch ex As Exception
			MsgError("Ошибка при выполнении хранимой процедуры VIOLATIONS_SELECT." & vbCrLf & ex.ToString, Me.Text)
		Finally
			' Runs on success, error and early exit alike, so the wait cursor never stays on.
			gConString.Close()
			Cursor.Current = Cursors.Default
		End Try

	End Sub

	''' <summary>
	''' Deletes the violation in the current grid row after a series of checks: the record must be
	''' open for editing, two archive-journal checks must pass, and the user must confirm. Afterward
	''' it handles the delete procedure's return code and reloads the grid.
	''' </summary>
	Private Sub DeleteViolation()
		Dim ds As New DataSet
		Dim RC As Integer
		Dim Exists_173_FZ_ForPI As Boolean = False
		Dim Message As String = ""
		Dim CapVIOLATION_ID As String = ""

		' Same two-digit month format as in FillGrid.
		Dim MONTH As String = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2,
								   "0" & cmbMonth.SelectedIndex + 1, CStr(cmbMonth.SelectedIndex + 1))

		Dim YEAR As String = cmbYear.Text.Trim

		If GridVIOL.CurrentRowIndex >= 0 Then
			' A non-null PR_CLOSE means the record is closed for editing, so deletion stops before
			' any database call.
			If Not IsDBNull(GridVIOL.CurrentRow.Cells("PR_CLOSE").Value) Then
				MsgBox("Документ закрыт для редактирования." & vbCrLf &
					"Перед удалением документ необходимо открыть для редактирования.",
					 MsgBoxStyle.Information, "Удаление нарушения")
				Exit Sub
			End If

			' --------------------------------------------------------------------
			'	Проверяем возможность удаления нарушения
			' --------------------------------------------------------------------
			Dim sqlVA = Current.Sql.NewSqlCommand("dbo.VIOLATIONS_ARHOS_CHECK_DELETE", CommandType.StoredProcedure)
			With sqlVA.Parameters
				.AddWithValue("@BANK_ID", Current.Bank.ID)
				.AddWithValue("@YEAR", YEAR)
				.AddWithValue("@MONTH", MONTH)
				.AddWithValue("@RESIDENT_ID", DirectCast(GridVIOL.CurrentRow.Cells("RESIDENT_ID").Value, Integer))
				.AddWithValue("@VIOLATION_ID", DirectCast(GridVIOL.CurrentRow.Cells("VIOLATION_ID").Value, Integer))
				.AddWithValue("@VIOLATION_NPP", DirectCast(GridVIOL.CurrentRow.Cells("VIOLATION_NPP").Value, Integer))
				.AddWithValue("@RC", 0)
			End With

			' Return code 0 lets deletion go ahead silently. Code 10 means entries exist in the ES
			' archive-file journal, and the user must confirm that they will be removed too. Any
			' other code stops deletion.
			Dim resVA = BCCAS.Security.Sql.ExecuteCommand(sqlVA)

			If resVA.Status = ExecuteCommandStatus.Complete Then
				Select Case resVA.ReturnValue
					Case 0

					Case 10
						Message = "Внимание!" & vbCrLf & vbCrLf &
							"По данному нарушению найдена информация в Журнале регистрации архивных файлов ЭС." & vbCrLf &
							"При удалении данного нарушения автоматически будут удалены все записи из Журнала регистрации архивных файлов ЭС, относящиеся к данному нарушению." & vbCrLf & vbCrLf &
							"Если архивный файл ЭС уже был направлен в ТУ Банка России, то после удаления информации из Журнала будет невозможно принять извещения о принятии (об отказе в принятии) архивных файлов и ЭС."

						If Not BCCAS.Message.Question(Message, "Вы действительно хотите продолжить выполнение операции?" & vbCrLf & vbCrLf &
							"Для подтверждения операции нажмите кнопку ""Да""." & vbCrLf &
							"Для отказа от операции нажмите кнопку ""Нет"".",
							"Удаление нарушения", False) = DialogResult.Yes Then
							Exit Sub
						End If

					Case Else
						BCCAS.Message.Information("Необработанный код возврата: " & resVA.ReturnValue.ToString, "Проверка возможности удаления информации о нарушении")
						Exit Sub
				End Select

			Else
				BCCAS.Message.Error("Ошибка при проверке возможности удаления информацию о нарушении", resVA.Error, "Проверка возможности удаления информации о нарушении")
				Exit Sub
			End If


			' --------------------------------------------------------------------
			'	Проверяем возможность удаления нарушения
			' --------------------------------------------------------------------
			Dim sqlVP = Current.Sql.NewSqlCommand("dbo.VIOLATIONS_ARHSPD_CHECK_DELETE", CommandType.StoredProcedure)
			With sqlVP.Parameters
				.AddWithValue("@BANK_ID", Current.Bank.ID)
				.AddWithValue("@YEAR", YEAR)
				.AddWithValue("@MONTH", MONTH)
				.AddWithValue("@RESIDENT_ID", DirectCast(GridVIOL.CurrentRow.Cells("RESIDENT_ID").Value, Integer))
				.AddWithValue("@VIOLATION_ID", DirectCast(GridVIOL.CurrentRow.Cells("VIOLATION_ID").Value, Integer))
				.AddWithValue("@VIOLATION_NPP", DirectCast(GridVIOL.CurrentRow.Cells("VIOLATION_NPP").Value, Integer))
				.AddWithValue("@RC", 0)
			End With

			' Same protocol as the ES check, but for the ESPD archive-file journal. Both checks
			' must pass before the main confirmation is shown.
			Dim resVP = BCCAS.Security.Sql.ExecuteCommand(sqlVP)

			If resVP.Status = ExecuteCommandStatus.Complete Then
				Select Case resVP.ReturnValue
					Case 0

					Case 10
						Message = "Внимание!" & vbCrLf & vbCrLf &
							"По данному нарушению найдена информация в Журнале регистрации архивных файлов ЭСПД." & vbCrLf &
							"При удалении данного нарушения автоматически будут удалены все записи из Журнала регистрации архивных файлов ЭСПД, относящиеся к данному нарушению." & vbCrLf & vbCrLf &
							"Если архивный файл ЭСПД уже был направлен в ТУ Банка России, то после удаления информации из Журнала будет невозможно принять извещения о принятии (об отказе в принятии) архивных файлов ЭСПД."

						If Not BCCAS.Message.Question(Message, "Вы действительно хотите продолжить выполнение операции?" & vbCrLf & vbCrLf &
							"Для подтверждения операции нажмите кнопку ""Да""." & vbCrLf &
							"Для отказа от операции нажмите кнопку ""Нет"".",
							"Удаление нарушения", False) = DialogResult.Yes Then
							Exit Sub
						End If

					Case Else
						BCCAS.Message.Information("Необработанный код возврата: " & resVP.ReturnValue.ToString, "Проверка возможности удаления информации о нарушении")
						Exit Sub
				End Select

			Else
				BCCAS.Message.Error("Ошибка при проверке возможности удаления информацию о нарушении", resVP.Error, "Проверка возможности удаления информации о нарушении")
				Exit Sub
			End If

			' Only 173-ФЗ violations under the four listed clauses are checked for sibling records
			' with the same violation date, contract currency and УНК. Other violations always get
			' the plain confirmation.
			If Not IsDBNull(GridVIOL.CurrentRow.Cells("N_ACCEPT_AKT").Value) _
			   And Not IsDBNull(GridVIOL.CurrentRow.Cells("N_PUNKT").Value) _
			   AndAlso (GridVIOL.CurrentRow.Cells("N_ACCEPT_AKT").FormattedValue.ToString.Trim.ToUpper = "173-ФЗ" _
			   And (GridVIOL.CurrentRow.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 1" _
			   Or GridVIOL.CurrentRow.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 2" _
			   Or GridVIOL.CurrentRow.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 3" _
			   Or GridVIOL.CurrentRow.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = "СТАТЬЯ 24, ЧАСТЬ 4")) Then
				Exists_173_FZ_ForPI = Exists_173_FZ_ForSeveralRow(GridVIOL.CurrentRow)
			End If

			If Not Exists_173_FZ_ForPI Then
				Message = "Вы действительно хотите удалить нарушение ?"
			Else
				Message = "Внимание!" & vbCrLf & vbCrLf &
					"По данному нарушению 173-ФЗ существует несколько записей с одинаковыми Датой нарушения, Кодом валюты контракта (договора) и УНК." & vbCrLf &
					"При удалении одной записи автоматически будут удалены все записи по данному нарушению с одинаковыми Датой нарушения, Кодом валюты контракта (договора) и УНК." & vbCrLf &
					vbCrLf &
					"В данном случае удаление только одной записи невозможно." &
					vbCrLf & vbCrLf &
					"Вы действительно хотите удалить данное нарушение?" & vbCrLf & vbCrLf &
					"Для подтверждения операции нажмите кнопку ""Да""." & vbCrLf &
					"Для отказа от операции нажмите кнопку ""Нет""." & vbCrLf
			End If

			If BCCAS.Message.Question(Message, "Удаление нарушения", False) = DialogResult.Yes Then
				Try
					' The result code is read from the first row of the first result set returned
					' by VIOLATIONS_DELETE.
					Dim da = New SqlClient.SqlDataAdapter("EXECUTE VIOLATIONS_DELETE " &
							 " @BANK_ID          = @BANK_ID," &
							 " @YEAR             = @YEAR," &
							 " @MONTH            = @MONTH," &
							 " @RESIDENT_ID      = @RESIDENT_ID," &
							 " @VIOLATION_ID     = @VIOLATION_ID," &
							 " @VIOLATION_NPP    = @VIOLATION_NPP," &
							 " @RC               = 0", gConString)

					With da.SelectCommand.Parameters
						.AddWithValue("@BANK_ID", gBANK_ID)
						.AddWithValue("@YEAR", Trim(YEAR))
						.AddWithValue("@MONTH", Trim(MONTH))
						.AddWithValue("@RESIDENT_ID", GridVIOL.CurrentRow.Cells("RESIDENT_ID").FormattedValue.ToString)
						.AddWithValue("@VIOLATION_ID", GridVIOL.CurrentRow.Cells("VIOLATION_ID").FormattedValue.ToString)
						.AddWithValue("@VIOLATION_NPP", GridVIOL.CurrentRow.Cells("VIOLATION_NPP").FormattedValue.ToString)
					End With

					ds.Clear()
					da.SelectCommand.CommandTimeout = gCommandTimeout
					da.Fill(ds)


					RC = ds.Tables(0).Rows(0).Item("RC")
					' Code 10 is a deletion error and code 30 means the legal-norm entry was not
					' found; both stop deletion without reloading the grid. Any code not listed
					' here ends the Select with no message and no reload.
					Select Case RC
						' Операция удаления нарушения завершилась ошибкой
						Case 10
							MsgError("Ошибка при удалении нарушения.",
									 "Удаление нарушения")
							Exit Sub
						Case 30
							MsgError("Не найдена информация в перечне норм нормативных правовых актов.",
									 "Удаление нарушения")
							Exit Sub
						' Code 40 blocks deletion because the related subsection holds a record
						' with a transfer date to the currency control body. The subsection name
						' shown depends on the clause. Clause 3 shows V.I when PS_IV_I_ID is set
						' and V.II otherwise.
						Case 40
							If GridVIOL.CurrentRow.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 1" _
								Or GridVIOL.CurrentRow.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = "СТАТЬЯ 24, ЧАСТЬ 4" Then
								CapVIOLATION_ID = "IV.I ВБК по контракту"
							ElseIf GridVIOL.CurrentRow.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 2" Then
								CapVIOLATION_ID = "IV.II ВБК по контракту"
							ElseIf GridVIOL.CurrentRow.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 3" Then
								If Not IsDBNull(GridVIOL.CurrentRow.Cells("PS_IV_I_ID").Value) Then
									CapVIOLATION_ID = "V.I ВБК по кредиту"
								Else
									CapVIOLATION_ID = "V.II ВБК по кредиту"
								End If
							End If

							MsgBox("Внимание!" & vbCrLf & vbCrLf &
								   "Нарушение 173-ФЗ удалить нельзя." & vbCrLf &
								   "По данному нарушению 173-ФЗ в подразделе " & CapVIOLATION_ID & " существует запись с датой передачи информации в орган валютного контроля." & vbCrLf & vbCrLf &
								   "Для удаления данного нарушения 173-ФЗ необходимо выполнить следующие действия:" & vbCrLf &
								   "   1.  Снять отметку о включении нарушения в ЭС." & vbCrLf &
								   "       При снятии отметки о включении нарушения в ЭС" & vbCrLf &
								   "       запись в подразделе " & CapVIOLATION_ID & " с датой передачи" & vbCrLf &
								   "       информации в орган валютного контроля будет удалена." & vbCrLf &
								   "       Данное нарушение 173-ФЗ будет рекомендовано при" & vbCrLf &
								   "       следующем автоматическом выявлении нарушений." & vbCrLf & vbCrLf &
								   "   2.  Повторить удаление нарушения.",
								  vbExclamation, "Удаление нарушения")

							Exit Sub
						Case 0
							' Sibling 173-ФЗ rows are deleted only after the main delete returns
							' 0. Their result replaces RC, which decides whether the success
							' message appears.
							If Exists_173_FZ_ForPI Then
								RC = Delete_173_FZ_ForSeveralRow(GridVIOL.CurrentRow)
							End If

							' The grid is reloaded even when deleting the sibling rows returns
							' nonzero, so it matches the database.
							FillGrid()
							If RC = 0 Then
								MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, "Удаление нарушения")
							End If
					End Select

				Catch ex As Exception
					MsgError("Ошибка при удалении нарушения." & vbCrLf &
							 ex.ToString, "Удаление нарушения")
				Finally
					gConString.Close()
				End Try
			End If
		End If

	End Sub

End Class

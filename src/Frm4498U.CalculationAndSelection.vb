' Runs period-based violation processing for this form. One routine calls a stored procedure that
' detects violations for a year, month and decade, using a long set of global on/off switches, and
' reports the procedure's return code to the user. The Run button opens a modal editing form
' seeded with the period combo indices, and each activation of the form rebuilds the
' violation-type filter list. Two routines set or clear a report mark in the database: one for a
' single record, and one that spreads the change to every grid row sharing the same PR_USER_ADD,
' N_ACCEPT_AKT, N_PUNKT, RESIDENT_ID, SPR_PS_ID, KOD_VAL and DATE_VIOLATION values.
Imports System.Data.SqlClient
Imports BCCAS.Current
Imports BCCAS.Security

Partial Public Class Frm4498U
	Inherits System.Windows.Forms.Form

	' Создание переменных (плоских) и объектов для записей

	'======================================================================================================================
	Private Function CALC_4498U(ByVal myYear As String, ByVal myMonth As String, ByVal myDecade As Integer) As Boolean
		'----------------------------------------------------------------------------------------------------------------------
		' Выполнение: Автоматическое выявление нарушений
		'----------------------------------------------------------------------------------------------------------------------

		' Сообщение: Ждите. Выполняется автоматическое выявление нарушений
		StatusBarPanel1.Text = "... Ждите. Выполняется автоматическое выявление нарушений ..."

		' Создание команды
		Dim command = BCCAS.Current.Sql.NewSqlCommand("U4498_CALC", CommandType.StoredProcedure)

		' Добавление параметров команды
		With command.Parameters
			' The period values go to the procedure as received: year and month as strings, decade
			' as an integer. Bank and user are read from the shared Bank and User objects at call
			' time.
			.AddWithValue("@BANK_ID", Bank.ID)
			.AddWithValue("@UID", User.UID)
			.AddWithValue("@YEAR", myYear)
			.AddWithValue("@MONTH", myMonth)
			.AddWithValue("@DECADE", myDecade)
			' Every remaining parameter is a switch read from [GLOBAL] at call time, so the
			' procedure sees the settings that are current when the run starts. Many come as a
			' base switch followed by _SPR and _OPL companions, and @FLAG_117_1_3_DIRECTION is the
			' only one taken from a string field. Parameters are bound by name, so each name must
			' match the procedure's declaration.
			.AddWithValue("@FLAG_117_1_3", [GLOBAL].bln117_1_3_AUTO)
			.AddWithValue("@FLAG_117_1_3_SPR", [GLOBAL].bln117_1_3_SPR_AUTO)
			.AddWithValue("@FLAG_117_1_3_OPL", [GLOBAL].bln117_1_3_OPL_AUTO)
			.AddWithValue("@FLAG_117_1_3_DIRECTION", [GLOBAL].str117_1_3_DIRECTION_AUTO)
			.AddWithValue("@FLAG_117_2_4", [GLOBAL].bln117_2_4_AUTO)
			.AddWithValue("@FLAG_117_2_4_SPR", [GLOBAL].bln117_2_4_SPR_AUTO)
			.AddWithValue("@FLAG_117_2_4_OPL", [GLOBAL].bln117_2_4_OPL_AUTO)
			.AddWithValue("@FLAG_117_3_14", [GLOBAL].bln117_3_14_AUTO)
			.AddWithValue("@FLAG_117_3_15", [GLOBAL].bln117_3_15_AUTO)
			.AddWithValue("@FLAG_117_4_10", [GLOBAL].bln117_4_10_AUTO)
			.AddWithValue("@FLAG_258_2_4", [GLOBAL].bln258_2_4_AUTO)
			.AddWithValue("@FLAG_258_2_17", [GLOBAL].bln258_2_17_AUTO)
			.AddWithValue("@FLAG_258_2_7", [GLOBAL].bln258_2_7_AUTO)
			.AddWithValue("@FLAG_258_2_7_SPR", [GLOBAL].bln258_2_7_SPR_AUTO)
			.AddWithValue("@FLAG_258_2_7_OPL", [GLOBAL].bln258_2_7_OPL_AUTO)
			.AddWithValue("@FLAG_138_2_3", [GLOBAL].bln138_2_3_AUTO)
			.AddWithValue("@FLAG_138_2_3_SPR", [GLOBAL].bln138_2_3_SPR_AUTO)
			.AddWithValue("@FLAG_138_2_3_OPL", [GLOBAL].bln138_2_3_OPL_AUTO)
			.AddWithValue("@FLAG_138_2_5", [GLOBAL].bln138_2_5_AUTO)
			.AddWithValue("@FLAG_138_2_5_SPR", [GLOBAL].bln138_2_5_SPR_AUTO)
			.AddWithValue("@FLAG_138_2_5_OPL", [GLOBAL].bln138_2_5_OPL_AUTO)
			.AddWithValue("@FLAG_138_2_6", [GLOBAL].bln138_2_6_AUTO)
			.AddWithValue("@FLAG_138_2_6_SPR", [GLOBAL].bln138_2_6_SPR_AUTO)
			.AddWithValue("@FLAG_138_2_6_OPL", [GLOBAL].bln138_2_6_OPL_AUTO)
			.AddWithValue("@FLAG_138_2_9", [GLOBAL].bln138_2_9_AUTO)
			.AddWithValue("@FLAG_138_2_9_SPR", [GLOBAL].bln138_2_9_SPR_AUTO)
			.AddWithValue("@FLAG_138_2_9_OPL", [GLOBAL].bln138_2_9_OPL_AUTO)
			.AddWithValue("@FLAG_138_3_8", [GLOBAL].bln138_3_8_AUTO)
			.AddWithValue("@FLAG_138_3_8_SPR", [GLOBAL].bln138_3_8_SPR_AUTO)
			.AddWithValue("@FLAG_138_3_8_OPL", [GLOBAL].bln138_3_8_OPL_AUTO)
			.AddWithValue("@FLAG_138_3_10", [GLOBAL].bln138_3_10_AUTO)
			.AddWithValue("@FLAG_138_3_10_SPR", [GLOBAL].bln138_3_10_SPR_AUTO)
			.AddWithValue("@FLAG_138_3_10_OPL", [GLOBAL].bln138_3_10_OPL_AUTO)
			.AddWithValue("@FLAG_138_3_11", [GLOBAL].bln138_3_11_AUTO)
			.AddWithValue("@FLAG_138_3_11_SPR", [GLOBAL].bln138_3_11_SPR_AUTO)
			.AddWithValue("@FLAG_138_3_11_OPL", [GLOBAL].bln138_3_11_OPL_AUTO)
			.AddWithValue("@FLAG_138_3_15", [GLOBAL].bln138_3_15_AUTO)
			.AddWithValue("@FLAG_138_3_15_SPR", [GLOBAL].bln138_3_15_SPR_AUTO)
			.AddWithValue("@FLAG_138_3_15_OPL", [GLOBAL].bln138_3_15_OPL_AUTO)
			.AddWithValue("@FLAG_138_6_5_1", [GLOBAL].bln138_6_5_1_AUTO)
			.AddWithValue("@FLAG_138_6_5_1_SPR", [GLOBAL].bln138_6_5_1_SPR_AUTO)
			.AddWithValue("@FLAG_138_6_5_1_OPL", [GLOBAL].bln138_6_5_1_OPL_AUTO)
			.AddWithValue("@FLAG_138_6_5_2", [GLOBAL].bln138_6_5_2_AUTO)
			.AddWithValue("@FLAG_138_6_5_2_SPR", [GLOBAL].bln138_6_5_2_SPR_AUTO)
			.AddWithValue("@FLAG_138_6_5_2_OPL", [GLOBAL].bln138_6_5_2_OPL_AUTO)
			.AddWithValue("@FLAG_138_6_5_3", [GLOBAL].bln138_6_5_3_AUTO)
			.AddWithValue("@FLAG_138_6_5_3_SPR", [GLOBAL].bln138_6_5_3_SPR_AUTO)
			.AddWithValue("@FLAG_138_6_5_3_OPL", [GLOBAL].bln138_6_5_3_OPL_AUTO)
			.AddWithValue("@FLAG_138_6_5_4", [GLOBAL].bln138_6_5_4_AUTO)
			.AddWithValue("@FLAG_138_6_5_5", [GLOBAL].bln138_6_5_5_AUTO)
			.AddWithValue("@FLAG_138_6_5_6", [GLOBAL].bln138_6_5_6_AUTO)
			.AddWithValue("@FLAG_138_6_5_7", [GLOBAL].bln138_6_5_7_AUTO)
			.AddWithValue("@FLAG_138_6_12_1", [GLOBAL].bln138_6_12_1_AUTO)
			.AddWithValue("@FLAG_138_6_12_4", [GLOBAL].bln138_6_12_4_AUTO)
			.AddWithValue("@FLAG_138_8_4", [GLOBAL].bln138_8_4_AUTO)
			.AddWithValue("@FLAG_138_8_8", [GLOBAL].bln138_8_8_AUTO)
			.AddWithValue("@FLAG_138_9_1_2", [GLOBAL].bln138_9_1_2_AUTO)
			.AddWithValue("@FLAG_138_9_2_1", [GLOBAL].bln138_9_2_1_AUTO)
			.AddWithValue("@FLAG_138_9_2_2", [GLOBAL].bln138_9_2_2_AUTO)
			.AddWithValue("@FLAG_138_9_7", [GLOBAL].bln138_9_7_AUTO)
			.AddWithValue("@FLAG_138_9_8", [GLOBAL].bln138_9_8_AUTO)
			.AddWithValue("@FLAG_138_11_10", [GLOBAL].bln138_11_10_AUTO)
			.AddWithValue("@FLAG_138_11_10_SPR", [GLOBAL].bln138_11_10_SPR_AUTO)
			.AddWithValue("@FLAG_138_11_10_OPL", [GLOBAL].bln138_11_10_OPL_AUTO)
			.AddWithValue("@FLAG_138_12_5", [GLOBAL].bln138_12_5_AUTO)
			.AddWithValue("@FLAG_138_12_5_SPR", [GLOBAL].bln138_12_5_SPR_AUTO)
			.AddWithValue("@FLAG_138_12_5_OPL", [GLOBAL].bln138_12_5_OPL_AUTO)
			.AddWithValue("@FLAG_138_12_6", [GLOBAL].bln138_12_6_AUTO)
			.AddWithValue("@FLAG_138_12_6_SPR", [GLOBAL].bln138_12_6_SPR_AUTO)
			.AddWithValue("@FLAG_138_12_6_OPL", [GLOBAL].bln138_12_6_OPL_AUTO)
			.AddWithValue("@FLAG_138_14_2", [GLOBAL].bln138_14_2_AUTO)
			.AddWithValue("@FLAG_138_16_3", [GLOBAL].bln138_16_3_AUTO)
			.AddWithValue("@FLAG_138_16_3_SPR", [GLOBAL].bln138_16_3_SPR_AUTO)
			.AddWithValue("@FLAG_138_16_3_OPL", [GLOBAL].bln138_16_3_OPL_AUTO)
			.AddWithValue("@FLAG_173_19_1_1", [GLOBAL].bln173_19_1_1_AUTO)
			.AddWithValue("@FLAG_173_19_1_2", [GLOBAL].bln173_19_1_2_AUTO)
			.AddWithValue("@FLAG_173_19_1_3", [GLOBAL].bln173_19_1_3_AUTO)
			.AddWithValue("@FLAG_181_2_1", [GLOBAL].bln181_2_1_AUTO)
			.AddWithValue("@FLAG_181_2_1_SPR", [GLOBAL].bln181_2_1_SPR_AUTO)
			.AddWithValue("@FLAG_181_2_1_OPL", [GLOBAL].bln181_2_1_OPL_AUTO)
			.AddWithValue("@FLAG_181_2_20", [GLOBAL].bln181_2_20_AUTO)
			.AddWithValue("@FLAG_181_2_20_SPR", [GLOBAL].bln181_2_20_SPR_AUTO)
			.AddWithValue("@FLAG_181_2_20_OPL", [GLOBAL].bln181_2_20_OPL_AUTO)
			.AddWithValue("@FLAG_181_2_22", [GLOBAL].bln181_2_22_AUTO)
			.AddWithValue("@FLAG_181_2_22_SPR", [GLOBAL].bln181_2_22_SPR_AUTO)
			.AddWithValue("@FLAG_181_2_22_OPL", [GLOBAL].bln181_2_22_OPL_AUTO)
			.AddWithValue("@FLAG_181_2_23", [GLOBAL].bln181_2_23_AUTO)
			.AddWithValue("@FLAG_181_2_23_SPR", [GLOBAL].bln181_2_23_SPR_AUTO)
			.AddWithValue("@FLAG_181_2_23_OPL", [GLOBAL].bln181_2_23_OPL_AUTO)
			.AddWithValue("@FLAG_181_2_24", [GLOBAL].bln181_2_24_AUTO)
			.AddWithValue("@FLAG_181_2_24_SPR", [GLOBAL].bln181_2_24_SPR_AUTO)
			.AddWithValue("@FLAG_181_2_24_OPL", [GLOBAL].bln181_2_24_OPL_AUTO)
			.AddWithValue("@FLAG_181_5_7_1", [GLOBAL].bln181_5_7_1_AUTO)
			.AddWithValue("@FLAG_181_5_7_1_SPR", [GLOBAL].bln181_5_7_1_SPR_AUTO)
			.AddWithValue("@FLAG_181_5_7_1_OPL", [GLOBAL].bln181_5_7_1_OPL_AUTO)
			.AddWithValue("@FLAG_181_5_7_2", [GLOBAL].bln181_5_7_2_AUTO)
			.AddWithValue("@FLAG_181_5_7_2_SPR", [GLOBAL].bln181_5_7_2_SPR_AUTO)
			.AddWithValue("@FLAG_181_5_7_2_OPL", [GLOBAL].bln181_5_7_2_OPL_AUTO)
			.AddWithValue("@FLAG_181_5_7_3", [GLOBAL].bln181_5_7_3_AUTO)
			.AddWithValue("@FLAG_181_5_7_3_SPR", [GLOBAL].bln181_5_7_3_SPR_AUTO)
			.AddWithValue("@FLAG_181_5_7_3_OPL", [GLOBAL].bln181_5_7_3_OPL_AUTO)
			.AddWithValue("@FLAG_181_5_7_4", [GLOBAL].bln181_5_7_4_AUTO)
			.AddWithValue("@FLAG_181_5_7_4_SPR", [GLOBAL].bln181_5_7_4_SPR_AUTO)
			.AddWithValue("@FLAG_181_5_7_4_OPL", [GLOBAL].bln181_5_7_4_OPL_AUTO)
			.AddWithValue("@FLAG_181_5_7_5", [GLOBAL].bln181_5_7_5_AUTO)
			.AddWithValue("@FLAG_181_5_7_6", [GLOBAL].bln181_5_7_6_AUTO)
			.AddWithValue("@FLAG_181_5_7_7", [GLOBAL].bln181_5_7_7_AUTO)
			.AddWithValue("@FLAG_181_5_7_8", [GLOBAL].bln181_5_7_8_AUTO)
			.AddWithValue("@FLAG_181_5_10", [GLOBAL].bln181_5_10_AUTO)
			.AddWithValue("@FLAG_181_7_4", [GLOBAL].bln181_7_4_AUTO)
			.AddWithValue("@FLAG_181_7_8", [GLOBAL].bln181_7_8_AUTO)
			.AddWithValue("@FLAG_181_7_9", [GLOBAL].bln181_7_9_AUTO)
			.AddWithValue("@FLAG_181_8_2_1", [GLOBAL].bln181_8_2_1_AUTO)
			.AddWithValue("@FLAG_181_8_2_2", [GLOBAL].bln181_8_2_2_AUTO)
			.AddWithValue("@FLAG_181_8_7", [GLOBAL].bln181_8_7_AUTO)
			.AddWithValue("@FLAG_181_8_8", [GLOBAL].bln181_8_8_AUTO)
			.AddWithValue("@FLAG_181_10_2_5", [GLOBAL].bln181_10_2_5_AUTO)
			.AddWithValue("@FLAG_181_10_2_5_SPR", [GLOBAL].bln181_10_2_5_SPR_AUTO)
			.AddWithValue("@FLAG_181_10_2_5_OPL", [GLOBAL].bln181_10_2_5_OPL_AUTO)
			.AddWithValue("@FLAG_181_10_4", [GLOBAL].bln181_10_4_AUTO)
			.AddWithValue("@FLAG_181_10_4_SPR", [GLOBAL].bln181_10_4_SPR_AUTO)
			.AddWithValue("@FLAG_181_10_4_OPL", [GLOBAL].bln181_10_4_OPL_AUTO)
			.AddWithValue("@FLAG_181_10_5", [GLOBAL].bln181_10_5_AUTO)
			.AddWithValue("@FLAG_181_10_5_SPR", [GLOBAL].bln181_10_5_SPR_AUTO)
			.AddWithValue("@FLAG_181_10_5_OPL", [GLOBAL].bln181_10_5_OPL_AUTO)
			.AddWithValue("@FLAG_181_10_11", [GLOBAL].bln181_10_11_AUTO)
			.AddWithValue("@FLAG_181_10_11_SPR", [GLOBAL].bln181_10_11_SPR_AUTO)
			.AddWithValue("@FLAG_181_10_11_OPL", [GLOBAL].bln181_10_11_OPL_AUTO)
			.AddWithValue("@FLAG_181_10_13", [GLOBAL].bln181_10_13_AUTO)
			.AddWithValue("@FLAG_181_10_13_SPR", [GLOBAL].bln181_10_13_SPR_AUTO)
			.AddWithValue("@FLAG_181_10_13_OPL", [GLOBAL].bln181_10_13_OPL_AUTO)
			.AddWithValue("@FLAG_181_12_1", [GLOBAL].bln181_12_1_AUTO)
			.AddWithValue("@FLAG_181_14_2", [GLOBAL].bln181_14_2_AUTO)
			.AddWithValue("@FLAG_181_14_2_SPR", [GLOBAL].bln181_14_2_SPR_AUTO)
			.AddWithValue("@FLAG_181_14_2_OPL", [GLOBAL].bln181_14_2_OPL_AUTO)
			.AddWithValue("@FLAG_79_1", [GLOBAL].bln79_1_AUTO)
			.AddWithValue("@FLAG_79_2", [GLOBAL].bln79_2_AUTO)
			.AddWithValue("@FLAG_2433_3_V", [GLOBAL].bln2433_3_V_AUTO)
			.AddWithValue("@FLAG_2433_4_A", [GLOBAL].bln2433_4_A_AUTO)
			.AddWithValue("@FLAG_1681_1_B", [GLOBAL].bln1681_1_B_AUTO)
		End With

		' Выполнение команды
		Dim info = BCCAS.Security.Sql.ExecuteCommand(command)

		' The waiting message is cleared before the outcome is examined, so it disappears whether
		' the call succeeded or not.
		StatusBarPanel1.Text = ""

		' Анализ результатов выполнения команды
		If info.Status = ExecuteCommandStatus.Successfully Then
			' Only return code 0 yields True. Codes 10, 20 and 30 each show their own message. Any
			' other code, such as 5, matches no Case and falls through to Return False without a
			' message.
			Select Case info.ReturnValue
				Case 0 : Return True
				Case 10 : BCCAS.Message.Error("Ошибка при удалении записей из таблицы VIOLATION.", Text)
				Case 20 : BCCAS.Message.Error("Ошибка при добавлении записей в таблицу VIOLATION.", Text)
				' Code 30 passes two texts: the first describes the inconsistency, and the second
				' says the search stopped and whom to contact.
				Case 30 : BCCAS.Message.Error("Одна или несколько норм нормативных правовых актов, выбранных в Настройке автоматических рекомендаций - не найдена(ы) в Перечне норм нормативных правовых актов." & vbCrLf & _
																   "Информация в Перечне норм нормативных правовых актов нарушена.", _
															  "Автоматический поиск нарушений прекращен." & _
															   " Обратитесь к администраторам системы или разработчикам для восстановления информации Перечня норм нормативных правовых актов.", _
															  Text)
			End Select
		Else
			' A failed execution, as distinct from a nonzero return code, shows the error carried
			' in info.Error.
			BCCAS.Message.Error("Ошибка при выполнении автоматического выявления нарушений." & vbCrLf & vbCrLf, info.Error, Text)
		End If
		' Reached for every outcome other than return code 0.
		Return False
	End Function

	''' <summary>
	''' Passes the zero-based SelectedIndex of the year, month and decade combos, not their text, so
	''' the editing form receives positions. For example, the third year in the list arrives as 2,
	''' and an empty selection arrives as -1.
	''' </summary>
	Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
		Using OpenEditingForm = New Frm4498U_ES(CShort(cmbYear.SelectedIndex), CShort(cmbMonth.SelectedIndex), CShort(cmbDecade.SelectedIndex))
			' ShowDialog blocks until the editing form closes; the Using block then disposes it.
			' Returning to this form raises Activated, which rebuilds the violation-type list.
			OpenEditingForm.ShowDialog()
		End Using
	End Sub

	''' <summary>
	''' Runs on every activation, including the return from the modal editing form, so the filter
	''' list is rebuilt each time the form regains focus.
	''' </summary>
	Private Sub Frm4498U_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
		' The selection is remembered by position only, so it comes back as the same entry only
		' when the rebuilt list keeps the same order.
		Dim n As Integer = cmbVIOLATIONS.SelectedIndex

		cmbVIOLATIONS.Items.Clear()
		' The '< все >' entry is added right after clearing, so it sits at index 0, ahead of any
		' items added after it.
		cmbVIOLATIONS.Items.Add("< все >")

		VK.ReadTypesViolation(cmbVIOLATIONS, DS_TypesViolation, 1)

		' Re-applies the saved position; a saved -1, meaning nothing was selected, leaves the
		' combo without a selection.
		cmbVIOLATIONS.SelectedIndex = n
		BtnRunFilter.Tag = ""
	End Sub

	''' <summary>
	''' Sets or clears the report mark for one violation record in the selected year and month. The
	''' keys are declared as strings, and SetSelect_173_FZ_ForSeveralRow passes Int64 values that
	''' are converted implicitly. Errors are shown to the user rather than returned, so callers
	''' cannot tell whether the update took effect.
	''' </summary>
	Private Sub SaveSelectionOneRow(ByVal pPR_OTCHET As Boolean, ByVal pRESIDENT_ID As String, ByVal pVIOLATION_ID As String, ByVal pVIOLATION_NPP As String)
		' A fresh DataSet per call receives the procedure's result set.
		Dim DS As New DataSet

		Dim RC As Integer
		Dim SQLText As String

		' Builds a two-digit month from the zero-based index. For example, index 2 gives 3, which
		' is padded to "03", while index 10 gives "11" unchanged. IIf evaluates both branches, and
		' both are plain string conversions.
		Dim sMonthID As String = CStr(IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1)))
		' The year comes from the combo's visible text, whereas btnRun_Click passes the year
		' combo's index.
		Dim sYear As String = cmbYear.Text.Trim

		Try
			' True selects the procedure that sets the mark and False the one that clears it; both
			' receive the same parameter list appended below.
			If pPR_OTCHET Then
				SQLText = "EXECUTE VIOLATIONS_SET_PR_TO_REPORT"

			Else
				SQLText = "EXECUTE VIOLATIONS_UNSET_PR_TO_REPORT"
			End If

			' Values travel as named SQL parameters rather than spliced text. @RC is sent as the
			' literal 0, and the result code is read back from an RC column in the returned result
			' set, not from an output parameter.
			SQLText = SQLText & " @BANK_ID	        = @BANK_ID" & _
							",  @YEAR            = @YEAR" & _
							",  @MONTH           = @MONTH" & _
							",  @RESIDENT_ID     = @RESIDENT_ID" & _
							",  @VIOLATION_ID    = @VIOLATION_ID" & _
							",  @VIOLATION_NPP   = @VIOLATION_NPP" & _
							",  @RC              = 0"

			' Common.gConString serves as the adapter's connection. Fill opens it if it is closed
			' and restores its prior state, and the Finally block closes it in any case.
			Dim myDataAdapter As New SqlDataAdapter(SQLText, Common.gConString)

			With myDataAdapter.SelectCommand.Parameters
				.AddWithValue("@BANK_ID", Common.gBANK_ID)
				.AddWithValue("@YEAR", sYear)
				.AddWithValue("@MONTH", sMonthID)
				.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
				.AddWithValue("@VIOLATION_ID", pVIOLATION_ID)
				.AddWithValue("@VIOLATION_NPP", pVIOLATION_NPP)
			End With

			' The shared Common.gCommandTimeout limits how long the procedure may run before the
			' call fails into the Catch block.
			myDataAdapter.SelectCommand.CommandTimeout = Common.gCommandTimeout
			myDataAdapter.Fill(DS)

			' Expects at least one table with at least one row holding RC. An empty result makes
			' this line throw, and the Catch reports it as a correction error.
			RC = DS.Tables(0).Rows(0).Item("RC")

			' Only RC = 10 produces a message; any other nonzero code is ignored without notice.
			If RC <> 0 Then
				If RC = 10 Then
					Common.MsgError("Ошибка при коррекции информации в таблице VIOLATIONS.", Me.Text)
				End If
			End If

		Catch myException As Exception

			' Any exception, whether from the connection, the execution or the reading of RC, is
			' shown with its message and is not rethrown.
			Common.MsgError("Ошибка при коррекции информации в таблице VIOLATIONS." & ControlChars.NewLine & myException.Message.ToString(), Me.Text)
		Finally
			' Runs on success and failure alike, so the shared connection is closed after each
			' call.
			Common.gConString.Close()

		End Try

	End Sub

	''' <summary>
	''' Applies blnFlagSet to every other grid row that matches Row on seven columns, so a group of
	''' related violations is marked or unmarked together. Row itself is skipped by comparing keys,
	''' and each matching row costs one SaveSelectionOneRow call and one database round trip.
	''' </summary>
	Private Sub SetSelect_173_FZ_ForSeveralRow(ByVal Row As System.Windows.Forms.DataGridViewRow, ByVal blnFlagSet As Boolean)
		Dim i As Integer = 0

		Dim PR_USER_ADD As String = ""
		Dim N_ACCEPT_AKT As String = ""
		Dim N_PUNKT As String = ""
		Dim RESIDENT_ID As Integer = 0
		Dim SPR_PS_ID As Integer = 0
		Dim KOD_VAL As String = ""
		Dim DATE_VIOLATION As String = ""

		Dim strKey As String = ""
		Dim strKeyCompare As String = ""

		' If any of the seven matching columns in the source row is DBNull, nothing is propagated.
		If Not (IsDBNull(Row.Cells("PR_USER_ADD").Value) Or IsDBNull(Row.Cells("N_ACCEPT_AKT").Value) Or IsDBNull(Row.Cells("N_PUNKT").Value) Or IsDBNull(Row.Cells("RESIDENT_ID").Value) Or IsDBNull(Row.Cells("SPR_PS_ID").Value) Or IsDBNull(Row.Cells("KOD_VAL").Value) Or IsDBNull(Row.Cells("DATE_VIOLATION").Value)) Then


			' The key joins three formatted values with no separator. For example, RESIDENT_ID 15,
			' VIOLATION_ID 7 and VIOLATION_NPP 2 give "1572".
			strKey = Row.Cells("RESIDENT_ID").FormattedValue.ToString() & Row.Cells("VIOLATION_ID").FormattedValue.ToString() & Row.Cells("VIOLATION_NPP").FormattedValue.ToString()

			' Text fields are trimmed and upper-cased, so the comparison below ignores case and
			' surrounding spaces. DATE_VIOLATION keeps its formatted text unchanged.
			PR_USER_ADD = Row.Cells("PR_USER_ADD").FormattedValue.ToString.Trim.ToUpper
			N_ACCEPT_AKT = Row.Cells("N_ACCEPT_AKT").FormattedValue.ToString.Trim.ToUpper
			N_PUNKT = Row.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper
			' The IDs are compared as numbers, so text such as "007" and "7" still match.
			RESIDENT_ID = Convert.ToInt64(Row.Cells("RESIDENT_ID").FormattedValue)
			SPR_PS_ID = Convert.ToInt64(Row.Cells("SPR_PS_ID").FormattedValue)
			KOD_VAL = Row.Cells("KOD_VAL").FormattedValue.ToString.Trim.ToUpper
			DATE_VIOLATION = Row.Cells("DATE_VIOLATION").FormattedValue.ToString()


			' The upper bound comes from Count rather than GridVIOL.Rows.Count, so only rows with
			' an index below Count are examined.
			For i = 0 To Count - 1
				With GridVIOL.Rows(i)

					strKeyCompare = .Cells("RESIDENT_ID").FormattedValue.ToString() & .Cells("VIOLATION_ID").FormattedValue.ToString() & .Cells("VIOLATION_NPP").FormattedValue.ToString()

					' And binds tighter than AndAlso, so the seven DBNull tests form one group
					' that is evaluated first. The value comparisons run only when that group is
					' true, which keeps Convert.ToInt64 away from DBNull cells. The candidate's
					' DATE_VIOLATION is trimmed while the source value is not, and strKeyCompare
					' <> strKey excludes the source row.
					If Not IsDBNull(.Cells("PR_USER_ADD").Value) And Not IsDBNull(.Cells("N_ACCEPT_AKT").Value) And Not IsDBNull(.Cells("N_PUNKT").Value) And Not IsDBNull(.Cells("RESIDENT_ID").Value) And Not IsDBNull(.Cells("SPR_PS_ID").Value) And Not IsDBNull(.Cells("KOD_VAL").Value) And Not IsDBNull(.Cells("DATE_VIOLATION").Value) _
					  AndAlso (.Cells("PR_USER_ADD").FormattedValue.ToString.Trim.ToUpper = PR_USER_ADD And _
							   .Cells("N_ACCEPT_AKT").FormattedValue.ToString.Trim.ToUpper = N_ACCEPT_AKT And _
							   .Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = N_PUNKT And _
							   Convert.ToInt64(.Cells("RESIDENT_ID").FormattedValue) = RESIDENT_ID And _
							   Convert.ToInt64(.Cells("SPR_PS_ID").FormattedValue) = SPR_PS_ID And _
							   .Cells("KOD_VAL").FormattedValue.ToString.Trim.ToUpper = KOD_VAL And _
							   .Cells("DATE_VIOLATION").FormattedValue.ToString.Trim = DATE_VIOLATION And _
							   strKeyCompare <> strKey) Then

						' The matched row's own RESIDENT_ID, VIOLATION_ID and VIOLATION_NPP
						' identify the record to update. Year and month are read from the form's
						' combos inside SaveSelectionOneRow.
						SaveSelectionOneRow(blnFlagSet, Convert.ToInt64(.Cells("RESIDENT_ID").FormattedValue), _
											Convert.ToInt64(.Cells("VIOLATION_ID").FormattedValue), _
											Convert.ToInt64(.Cells("VIOLATION_NPP").FormattedValue))
					End If

				End With
			Next

		End If

	End Sub


End Class

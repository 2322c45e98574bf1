' Filters the form's date boxes as they are typed in and formats them when focus leaves, and
' upper-cases the two number boxes once they pass validation. PS_LIST_SALDO turns whichever
' fields, check boxes and radio buttons are filled or set into optional parameters of the stored
' procedure dbo.PS_LIST_SALDO, so a blank or unchecked control leaves that parameter out of the
' call. SaldoToExcel keeps the print button disabled while SALDO_TO_EXCEL runs and forces a
' garbage collection before enabling it again.
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Data
Imports System.Threading.Thread

Imports ClosedXML
Imports ClosedXML.Excel

Partial Public Class FrmPS_SALDO
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Each _C/_PO pair holds the lower and upper bound of one date range. Every change to the text
	''' goes through Common.FiltrInputDate, and leaving the box goes through a formatter, so the
	''' text is already shaped before PS_LIST_SALDO converts it.
	''' </summary>
	Private Sub tbD_PRED_C_TextChanged(sender As Object, e As EventArgs) Handles tbD_PRED_C.TextChanged
		Common.FiltrInputDate(tbD_PRED_C)
	End Sub

	''' <summary>
	''' All the pairs here pass True as the second argument of FormatInputDate, except the tbDEND
	''' pair.
	''' </summary>
	Private Sub tbD_PRED_C_LostFocus(sender As Object, e As EventArgs) Handles tbD_PRED_C.LostFocus
		Common.FormatInputDate(tbD_PRED_C, True)
	End Sub

	Private Sub tbD_PRED_PO_TextChanged(sender As Object, e As EventArgs) Handles tbD_PRED_PO.TextChanged
		Common.FiltrInputDate(tbD_PRED_PO)
	End Sub

	Private Sub tbD_PRED_PO_LostFocus(sender As Object, e As EventArgs) Handles tbD_PRED_PO.LostFocus
		Common.FormatInputDate(tbD_PRED_PO, True)
	End Sub

	Private Sub tbDKONTR_C_TextChanged(sender As Object, e As EventArgs) Handles tbDKONTR_C.TextChanged
		Common.FiltrInputDate(tbDKONTR_C)
	End Sub

	Private Sub tbDKONTR_C_LostFocus(sender As Object, e As EventArgs) Handles tbDKONTR_C.LostFocus
		Common.FormatInputDate(tbDKONTR_C, True)
	End Sub

	Private Sub tbDKONTR_PO_TextChanged(sender As Object, e As EventArgs) Handles tbDKONTR_PO.TextChanged
		Common.FiltrInputDate(tbDKONTR_PO)
	End Sub

	Private Sub tbDKONTR_PO_LostFocus(sender As Object, e As EventArgs) Handles tbDKONTR_PO.LostFocus
		Common.FormatInputDate(tbDKONTR_PO, True)
	End Sub

	Private Sub tbDEND_C_TextChanged(sender As Object, e As EventArgs) Handles tbDEND_C.TextChanged
		Common.FiltrInputDate(tbDEND_C)
	End Sub

	''' <summary>
	''' Only the tbDEND pair uses FormatInputDateDateTime. PS_LIST_SALDO still reads its text with
	''' the same Convert_DDdotMMdotYYYY_To_Date as the other boxes, so what this formatter writes
	''' must stay readable by that converter.
	''' </summary>
	Private Sub tbDEND_C_LostFocus(sender As Object, e As EventArgs) Handles tbDEND_C.LostFocus
		Common.FormatInputDateDateTime(tbDEND_C)
	End Sub

	Private Sub tbDEND_PO_TextChanged(sender As Object, e As EventArgs) Handles tbDEND_PO.TextChanged
		Common.FiltrInputDate(tbDEND_PO)
	End Sub

	Private Sub tbDEND_PO_LostFocus(sender As Object, e As EventArgs) Handles tbDEND_PO.LostFocus
		Common.FormatInputDateDateTime(tbDEND_PO)
	End Sub

	Private Sub tbD_PS_MOD_C_TextChanged(sender As Object, e As EventArgs) Handles tbD_PS_MOD_C.TextChanged
		Common.FiltrInputDate(tbD_PS_MOD_C)
	End Sub

	Private Sub tbD_PS_MOD_C_LostFocus(sender As Object, e As EventArgs) Handles tbD_PS_MOD_C.LostFocus
		Common.FormatInputDate(tbD_PS_MOD_C, True)
	End Sub

	Private Sub tbD_PS_MOD_PO_TextChanged(sender As Object, e As EventArgs) Handles tbD_PS_MOD_PO.TextChanged
		Common.FiltrInputDate(tbD_PS_MOD_PO)
	End Sub

	Private Sub tbD_PS_MOD_PO_LostFocus(sender As Object, e As EventArgs) Handles tbD_PS_MOD_PO.LostFocus
		Common.FormatInputDate(tbD_PS_MOD_PO, True)
	End Sub

	Private Sub tbD_DPRED_PEREOF_C_TextChanged(sender As Object, e As EventArgs) Handles tbD_DPRED_PEREOF_C.TextChanged
		Common.FiltrInputDate(tbD_DPRED_PEREOF_C)
	End Sub

	Private Sub tbD_DPRED_PEREOF_C_LostFocus(sender As Object, e As EventArgs) Handles tbD_DPRED_PEREOF_C.LostFocus
		Common.FormatInputDate(tbD_DPRED_PEREOF_C, True)
	End Sub

	Private Sub tbD_PRED_PEREOF_PO_TextChanged(sender As Object, e As EventArgs) Handles tbD_PRED_PEREOF_PO.TextChanged
		Common.FiltrInputDate(tbD_PRED_PEREOF_PO)
	End Sub

	Private Sub tbD_PRED_PEREOF_PO_LostFocus(sender As Object, e As EventArgs) Handles tbD_PRED_PEREOF_PO.LostFocus
		Common.FormatInputDate(tbD_PRED_PEREOF_PO, True)
	End Sub

	Private Sub tbD_CLOSE_C_TextChanged(sender As Object, e As EventArgs) Handles tbD_CLOSE_C.TextChanged
		Common.FiltrInputDate(tbD_CLOSE_C)
	End Sub

	Private Sub tbD_CLOSE_C_LostFocus(sender As Object, e As EventArgs) Handles tbD_CLOSE_C.LostFocus
		Common.FormatInputDate(tbD_CLOSE_C, True)
	End Sub

	Private Sub tbD_CLOSE_PO_TextChanged(sender As Object, e As EventArgs) Handles tbD_CLOSE_PO.TextChanged
		Common.FiltrInputDate(tbD_CLOSE_PO)
	End Sub

	Private Sub tbD_CLOSE_PO_LostFocus(sender As Object, e As EventArgs) Handles tbD_CLOSE_PO.LostFocus
		Common.FormatInputDate(tbD_CLOSE_PO, True)
	End Sub

	Private Sub tbN_PS_C_Validated(sender As Object, e As EventArgs) Handles tbN_PS_C.Validated
		tbN_PS_C.Text = tbN_PS_C.Text.ToUpper()
	End Sub

	Private Sub tbN_PS_PO_Validated(sender As Object, e As EventArgs) Handles tbN_PS_PO.Validated
		tbN_PS_PO.Text = tbN_PS_PO.Text.ToUpper()
	End Sub

	Private Sub SaldoToExcel()

		' Disabling the button blocks a second click while the export runs on the UI thread.
		btnPrint.Enabled = False
		SALDO_TO_EXCEL()
		' Forces a full collection and waits for pending finalizers, so objects left behind by the
		' export are reclaimed before the button can be used again.
		GC.Collect()
		GC.WaitForPendingFinalizers()
		btnPrint.Enabled = True

	End Sub

	''' <summary>
	''' Returns the procedure's result table, or Nothing after a warning or error message has been
	''' shown, so callers must check for Nothing.
	''' </summary>
	Private Function PS_LIST_SALDO() As DataTable

		Dim sqlComm As SqlCommand
		Dim executeInfo As BCCAS.Security.ExecuteQueryInfo

		' Bank and user are sent on every call; every other parameter is added only when its
		' control holds a value.
		sqlComm = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_LIST_SALDO", CommandType.StoredProcedure)

		sqlComm.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
		sqlComm.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID.ToString)

		' The test is on the trimmed text, so a box holding only spaces counts as empty and adds
		' no parameter. Text such as " ab " is sent as "ab".
		If tbN_PS_C.Text.Trim.Length > 0 Then sqlComm.Parameters.AddWithValue("@N_PS_BEG", tbN_PS_C.Text.Trim)
		If tbN_PS_PO.Text.Trim.Length > 0 Then sqlComm.Parameters.AddWithValue("@N_PS_END", tbN_PS_PO.Text.Trim)

		' Date boxes are converted from DD.MM.YYYY text to a Date before binding, so the parameter
		' goes out as a date value, not a string.
		If tbD_PS_C.Text.Trim.Length > 0 Then sqlComm.Parameters.AddWithValue("@D_PS_BEG", Common.Convert_DDdotMMdotYYYY_To_Date(tbD_PS_C.Text.Trim))
		If tbD_PS_PO.Text.Trim.Length > 0 Then sqlComm.Parameters.AddWithValue("@D_PS_END", Common.Convert_DDdotMMdotYYYY_To_Date(tbD_PS_PO.Text.Trim))

		If tbD_PRED_C.Text.Trim.Length > 0 Then sqlComm.Parameters.AddWithValue("@D_PRED_BEG", Common.Convert_DDdotMMdotYYYY_To_Date(tbD_PRED_C.Text.Trim))
		If tbD_PRED_PO.Text.Trim.Length > 0 Then sqlComm.Parameters.AddWithValue("@D_PRED_END", Common.Convert_DDdotMMdotYYYY_To_Date(tbD_PRED_PO.Text.Trim))

		If tbDKONTR_C.Text.Trim.Length > 0 Then sqlComm.Parameters.AddWithValue("@D_KONTR_BEG", Common.Convert_DDdotMMdotYYYY_To_Date(tbDKONTR_C.Text.Trim))
		If tbDKONTR_PO.Text.Trim.Length > 0 Then sqlComm.Parameters.AddWithValue("@D_KONTR_END", Common.Convert_DDdotMMdotYYYY_To_Date(tbDKONTR_PO.Text.Trim))

		If tbDEND_C.Text.Trim.Length > 0 Then sqlComm.Parameters.AddWithValue("@D_END_BEG", Common.Convert_DDdotMMdotYYYY_To_Date(tbDEND_C.Text.Trim))
		If tbDEND_PO.Text.Trim.Length > 0 Then sqlComm.Parameters.AddWithValue("@D_END_END", Common.Convert_DDdotMMdotYYYY_To_Date(tbDEND_PO.Text.Trim))

		If tbD_PS_MOD_C.Text.Trim.Length > 0 Then sqlComm.Parameters.AddWithValue("@D_PS_MOD_BEG", Common.Convert_DDdotMMdotYYYY_To_Date(tbD_PS_MOD_C.Text.Trim))
		If tbD_PS_MOD_PO.Text.Trim.Length > 0 Then sqlComm.Parameters.AddWithValue("@D_PS_MOD_END", Common.Convert_DDdotMMdotYYYY_To_Date(tbD_PS_MOD_PO.Text.Trim))

		If tbD_DPRED_PEREOF_C.Text.Trim.Length > 0 Then sqlComm.Parameters.AddWithValue("@D_PRED_PEREOF_BEG", Common.Convert_DDdotMMdotYYYY_To_Date(tbD_DPRED_PEREOF_C.Text.Trim))
		If tbD_PRED_PEREOF_PO.Text.Trim.Length > 0 Then sqlComm.Parameters.AddWithValue("@D_PRED_PEREOF_END", Common.Convert_DDdotMMdotYYYY_To_Date(tbD_PRED_PEREOF_PO.Text.Trim))

		If tbD_CLOSE_C.Text.Trim.Length > 0 Then sqlComm.Parameters.AddWithValue("@D_CLOSE_BEG", Common.Convert_DDdotMMdotYYYY_To_Date(tbD_CLOSE_C.Text.Trim))
		If tbD_CLOSE_PO.Text.Trim.Length > 0 Then sqlComm.Parameters.AddWithValue("@D_CLOSE_END", Common.Convert_DDdotMMdotYYYY_To_Date(tbD_CLOSE_PO.Text.Trim))

		If cmbKVALK.Text.Trim.Length > 0 Then sqlComm.Parameters.AddWithValue("@KVALK", cmbKVALK.Text.Trim)

		' A checked box sends 1 and an unchecked box sends nothing, not 0. Five unchecked boxes
		' therefore add no @VID_KONTR_ parameters at all.
		If chkVID_KONTR_1.Checked = True Then sqlComm.Parameters.AddWithValue("@VID_KONTR_1", 1)
		If chkVID_KONTR_2.Checked = True Then sqlComm.Parameters.AddWithValue("@VID_KONTR_2", 1)
		If chkVID_KONTR_3.Checked = True Then sqlComm.Parameters.AddWithValue("@VID_KONTR_3", 1)
		If chkVID_KONTR_4.Checked = True Then sqlComm.Parameters.AddWithValue("@VID_KONTR_4", 1)
		If chkVID_KONTR_9.Checked = True Then sqlComm.Parameters.AddWithValue("@VID_KONTR_9", 1)

		' tbDSOST is bound as @D_CALC.
		If tbDSOST.Text.Trim.Length > 0 Then sqlComm.Parameters.AddWithValue("@D_CALC", Common.Convert_DDdotMMdotYYYY_To_Date(tbDSOST.Text.Trim))


		' One @SALDO_STATE value is added only while exactly one of these buttons is checked; with
		' none checked, the parameter is left out. Values run 0 to 4, with 0 meaning all.
		If rbtnAll.Checked = True Then sqlComm.Parameters.AddWithValue("@SALDO_STATE", 0)		'Все	Значение 0
		If rbtnNull.Checked = True Then sqlComm.Parameters.AddWithValue("@SALDO_STATE", 1)		'нет	Значение 1
		If rbtnPol.Checked = True Then sqlComm.Parameters.AddWithValue("@SALDO_STATE", 2)			'поступ	Значение 2
		If rbtnOtr.Checked = True Then sqlComm.Parameters.AddWithValue("@SALDO_STATE", 3)			'неотр	Значение 3
		If rbtnNotNull.Checked = True Then sqlComm.Parameters.AddWithValue("@SALDO_STATE", 4)		'остаток	Значение 4

		' @PR_CLOSE also uses 0 for all, but 1 is open and 2 is closed here, so its codes do not
		' line up with @SALDO_STATE.
		If rbtnOpenPS.Checked = True Then sqlComm.Parameters.AddWithValue("@PR_CLOSE", 1)			'Открытые	Значение 1
		If rbtnClosePS.Checked = True Then sqlComm.Parameters.AddWithValue("@PR_CLOSE", 2)		'Закрытые	Значение 2
		If rbtnAllPS.Checked = True Then sqlComm.Parameters.AddWithValue("@PR_CLOSE", 0)			'Все	Значение 0

		' Runs the command through the BCCAS security layer, which reports status, return value,
		' error and the result table in executeInfo.
		executeInfo = BCCAS.Security.Sql.ExecuteQuery(sqlComm)

		' There are three outcomes. Success with return value 0 returns the table. Success with
		' any other return value shows a warning. A failed execution shows an error with
		' executeInfo.Error. Both messages use the form's Text as their caption.
		If executeInfo.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
			If executeInfo.ReturnValue = 0 Then
				Return executeInfo.DT
			Else
				BCCAS.Message.Warning("Произошла ошибка при формировании отчёта.", Text)
			End If
		Else
			BCCAS.Message.Error("Произошла ошибка при формировании отчёта.", executeInfo.Error, Text)
		End If

		' Reached on both failure paths, after the user has already been shown the message.
		Return Nothing

	End Function

End Class

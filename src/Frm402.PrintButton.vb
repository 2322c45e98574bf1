' Handles the print button for the selected month and year. It requires an executor name, then
' stores the zero-padded month and the year in sMonth and sYear. It runs the F402_CHECK_REPORT
' procedure for the current user and that period, and calls PrintMonthOtchet402 unless the check
' returns zero and the user declines an empty form.
Imports BCCAS

Partial Public Class Frm402
    Inherits System.Windows.Forms.Form

    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        Dim cmd = New SqlClient.SqlCommand
        If cmbFIO_ISPOLNITEL.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. исполнителя.", MsgBoxStyle.Exclamation, Me.Text)
            cmbFIO_ISPOLNITEL.Focus()
            Exit Sub
        End If
        Try
            ' The combo index is zero-based, so index 2 gives "3", which becomes "03", while index
            ' 10 gives "11", which stays as is.
            sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & cmbMonth.SelectedIndex + 1, CStr(cmbMonth.SelectedIndex + 1))
            sYear = cmbYear.Text.Trim
            cmd.Connection = gConString
            ' @RC is written into the text as the literal 0, not bound as a parameter.
            cmd.CommandText = " EXECUTE F402_CHECK_REPORT " & _
                              " @UID     = @UID, " & _
                              "@YEAR    = @YEAR , " & _
                              "@MONTH   = @MONTH , " & _
                              "@RC      = " & 0
            cmd.Parameters.AddWithValue("@UID", Current.User.UID)
            cmd.Parameters.AddWithValue("@YEAR", sYear.Trim)
            cmd.Parameters.AddWithValue("@MONTH", sMonth.Trim)
            cmd.CommandTimeout = gCommandTimeout
            cmd.Connection.Open()

            ' The first column of the first row returned is read as the report count, and zero
            ' means no data for the period.
            If CInt(cmd.ExecuteScalar) = 0 Then
                If MsgBox("Отчёт за указанный период не был сформирован или данные в отчёте отсутствуют." & vbCrLf & vbCrLf & _
                          "Отобразить пустую печатную форму ?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Me.Text) <> MsgBoxResult.Ok Then
                    ' Leaving here still runs the Finally block, so the connection is closed on
                    ' cancel.
                    Exit Sub
                End If
            End If
            PrintMonthOtchet402()

        Catch exp As Exception
            ' sMonth and sYear hold whatever was assigned before the failure.
            MsgError("Ошибка просмотра формы №0409402 за " & MonthName(sMonth) & " " & sYear.Trim & " г." & vbCrLf _
                     & exp.ToString, Me.Text)
        Finally
            cmd.Connection.Close()
        End Try
    End Sub

End Class

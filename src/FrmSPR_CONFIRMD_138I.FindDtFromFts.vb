' Runs a stored procedure that looks up a PD_ID matching the document values entered on the form,
' and returns it as an integer. The lookup uses the current bank, the form's _resident_id and
' _ps_id fields, and the text boxes and combo boxes. The result is 0 when no row comes back, when
' PD_ID is null, or when an error occurs.
Imports System.Data.SqlClient

Partial Public Class FrmSPR_CONFIRMD_138I
    Inherits Form

    Private Function FindDTFromFTS() As Integer 'Выполнение процедуры получения PD_ID
        ' 0 doubles as the "not found" and "failed" result, so callers cannot tell those cases
        ' apart.
        Dim _PD_ID As Integer = 0

        Dim ds As New DataSet

        Try

            ' Dates and sums go into the command text through the Common formatters, while the
            ' text fields are bound as the @p parameters added below.
            Dim sqlAdapt As New SqlDataAdapter("EXECUTE SPR_CONFIRM_FIND_DT  @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString() & ", " & _
                                        "@RESIDENT_ID   = " & _resident_id.ToString() & ", " & _
                                        "@PS_ID         = " & _ps_id.ToString() & ", " & _
                                        "@KODD          = @pKODD, " & _
                                        "@D_DOC         = " & Common.FormatDateForSQL(tbD_DOC.Text.Trim()) & ", " & _
                                        "@N_GTD         = @pN_GTD, " & _
                                        "@SUMP          = " & Common.FormatSumForSQL(tbSUMP.Text.Trim()) & ", " & _
                                        "@VALP          = @pVALP, " & _
                                        "@VALK          = @pVALK,  " & _
                                        "@SUMK          = " & Common.FormatSumForSQL(tbSUMK.Text.Trim()) & ", " & _
                                        "@PD_ID         = 0 ", _
                                        Common.gConString)
            sqlAdapt.SelectCommand.Parameters.AddWithValue("@pKODD", cmbKODD.Text.Trim())
            ' A blank or whitespace-only entry is sent as DBNull; for example, "  " trims to
            ' length 0 and becomes NULL.
            sqlAdapt.SelectCommand.Parameters.AddWithValue("@pN_GTD", IIf(tbN_GTD.Text.Trim().Length = 0, DBNull.Value, Trim$(tbN_GTD.Text)))
            sqlAdapt.SelectCommand.Parameters.AddWithValue("@pVALP", cmbVALP.Text.Trim())
            sqlAdapt.SelectCommand.Parameters.AddWithValue("@pVALK", IIf(cmbVALK.Text.Trim().Length = 0, DBNull.Value, Trim$(cmbVALK.Text)))
            sqlAdapt.SelectCommand.CommandTimeout = Common.gCommandTimeout
            sqlAdapt.Fill(ds)
            ' Only the first row of the first result table is read; any further rows are ignored.
            If ds.Tables(0).Rows.Count > 0 Then ' есть запись в SPR_CONFIRM
                If Not IsDBNull(ds.Tables(0).Rows(0).Item("PD_ID")) Then
                    _PD_ID = ds.Tables(0).Rows(0).Item("PD_ID")
                End If
            End If

        Catch ex As Exception
            ' The error is shown to the user and not rethrown, so the function still returns 0.
            MsgError("Ошибка чтения информации из таблицы SPR_CONFIRM." & vbCrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try

        Return _PD_ID
    End Function

End Class

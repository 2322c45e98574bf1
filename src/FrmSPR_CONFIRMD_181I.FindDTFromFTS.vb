' Looks up the PD_ID of a confirmation record matching the form's entered fields through
' SPR_CONFIRM_FIND_DT, returning 0 when nothing usable comes back.
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class FrmSPR_CONFIRMD_181I
    Inherits System.Windows.Forms.Form

    Private Function FindDTFromFTS() As Integer

        ' Stays 0 for no rows, a null PD_ID or any error.
        Dim result As Integer = 0
        Dim dst As New DataSet
        Dim dad As SqlDataAdapter

        Try
            ' IDs, date and sums are formatted into the SQL text; the text fields are bound as the
            ' @P_ parameters added below.
            dad = New SqlDataAdapter _
                ("EXECUTE SPR_CONFIRM_FIND_DT  @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString & _
                ", @RESIDENT_ID   = " & _resident_id.ToString & _
                ", @PS_ID         = " & _ps_id.ToString & _
                ", @KODD          = @P_KODD" & _
                ", @D_DOC         = " & FormatDateForSQL(tbD_DOC.Text.Trim) & _
                ", @N_GTD         = @P_N_GTD" & _
                ", @SUMP          = " & FormatSumForSQL(tbSUMP.Text.Trim) & _
                ", @VALP          = @P_VALP" & _
                ", @VALK          = @P_VALK" & _
                ",  @SUMK          = " & FormatSumForSQL(tbSUMK.Text.Trim) & _
                ", @PD_ID         = 0 ", gConString)
            dad.SelectCommand.Parameters.AddWithValue("@P_KODD", cmbKODD.Text.Trim)
            ' An empty N_GTD (and VALK below) is sent as DBNull, while KODD and VALP are always
            ' sent as trimmed text.
            dad.SelectCommand.Parameters.AddWithValue("@P_N_GTD", IIf(tbN_GTD.Text.Trim.Length = 0, DBNull.Value, Trim(tbN_GTD.Text)))
            dad.SelectCommand.Parameters.AddWithValue("@P_VALP", cmbVALP.Text.Trim)
            dad.SelectCommand.Parameters.AddWithValue("@P_VALK", IIf(cmbVALK.Text.Trim.Length = 0, DBNull.Value, Trim(cmbVALK.Text)))
            dad.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            dad.Fill(dst)

            ' Only the first row of the first result table is read.
            If dst.Tables(0).Rows.Count > 0 Then
                If Not IsDBNull(dst.Tables(0).Rows(0).Item("PD_ID")) Then
                    result = CInt(dst.Tables(0).Rows(0).Item("PD_ID"))
                End If
            End If

        Catch exc As Exception
            MsgError("Ошибка чтения информации из таблицы SPR_CONFIRM." & vbNewLine & exc.ToString(), "Сообщение об ошибке")

        Finally
            ' Runs after success and failure alike.
            gConString.Close()
        End Try
        Return result
    End Function

End Class

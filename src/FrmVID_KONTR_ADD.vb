Imports System.Data.SqlClient
Imports BCCAS

''' <summary>
''' Adds the bank's own kind of contract (credit agreement) to VID_KONTR. The kinds of the
''' classifier (SYSTEM_FLAG "S") are not touched here. NewVID_KONTR is the code of the added kind,
''' or "" when nothing was added.
''' </summary>
Public Class FrmVID_KONTR_ADD

    Public NewVID_KONTR As String = ""

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        If tbNAMEVID.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите наименование вида контракта (кредитного договора).", MsgBoxStyle.Exclamation, Me.Text)
            tbNAMEVID.Focus()
            Exit Sub
        End If

        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.VID_KONTR_INSERT", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@NAMEVID", tbNAMEVID.Text.Trim)
        ' The contract card reloads its list of kinds with type 3 and selects the new kind in it.
        cmd.Parameters.AddWithValue("@TYPE", 3)
        cmd.Parameters.Add("@KOD", SqlDbType.VarChar, 10).Direction = ParameterDirection.Output
        Dim info As Security.ExecuteInfo = Security.Sql.ExecuteCommand(cmd)
        If info.Status <> Security.ExecuteCommandStatus.Succeeded Then
            Message.Error("Ошибка при добавлении вида контракта (кредитного договора).", info.Error)
            Exit Sub
        End If
        NewVID_KONTR = cmd.Parameters("@KOD").Value.ToString.Trim
        Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class

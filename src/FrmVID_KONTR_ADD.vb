''' <summary>
''' Adds a contract kind code (справочник видов контрактов, VID_KONTR) from the contract form.
''' NewVID_KONTR holds the added code, "" when nothing was added.
''' </summary>
Public Class FrmVID_KONTR_ADD
    Inherits System.Windows.Forms.Form

    Public NewVID_KONTR As String = ""
    Friend WithEvents tbKOD As New TextBox With {.Location = New Point(120, 12), .Size = New Size(80, 20), .MaxLength = 3}
    Friend WithEvents tbNAMEVID As New TextBox With {.Location = New Point(120, 40), .Size = New Size(360, 20)}
    Friend WithEvents btnSave As New Button With {.Text = "Добавить", .Location = New Point(300, 72), .Size = New Size(88, 23)}
    Friend WithEvents btnCancel As New Button With {.Text = "Отмена", .Location = New Point(392, 72), .Size = New Size(88, 23), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Me.Text = "Добавление кода вида контракта"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(492, 104)
        Me.CancelButton = btnCancel
        Me.Controls.AddRange(New Control() {New Label With {.Text = "Код", .Location = New Point(8, 15), .AutoSize = True}, tbKOD,
                                            New Label With {.Text = "Наименование", .Location = New Point(8, 43), .AutoSize = True}, tbNAMEVID, btnSave, btnCancel})
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        If tbKOD.Text.Trim.Length = 0 OrElse tbNAMEVID.Text.Trim.Length = 0 Then
            MsgError("Укажите код и наименование вида контракта.", Me.Text)
            Exit Sub
        End If
        Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.VID_KONTR_INSERT", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@KOD", tbKOD.Text.Trim)
        cmd.Parameters.AddWithValue("@NAMEVID", tbNAMEVID.Text.Trim)
        cmd.Parameters.AddWithValue("@TYPE", 1)
        Dim res As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If res.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при добавлении кода вида контракта.", res.Error, Me.Text)
            Exit Sub
        End If
        NewVID_KONTR = tbKOD.Text.Trim
        Me.DialogResult = DialogResult.OK
    End Sub

End Class

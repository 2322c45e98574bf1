''' <summary>
''' Lets the user view and change the extension for УКЭП files. On load, the form shows the current
''' gExpUKEP value. On save, it rejects XML, ARJ or a blank entry. Otherwise it writes the trimmed
''' extension to the ini key 4512U_ExtUKEP and to gExpUKEP.
''' </summary>
Public Class FrmTunerExt4512U
    Private Sub BtnSaveAndExit_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' The check trims and uppercases first, so " xml " is rejected too.
        If msktbExt.Text.Trim.ToUpper = "XML" Or msktbExt.Text.Trim.ToUpper = "ARJ" Then
            Beep()
            MsgBox("Некорректное расширение для файлов с УКЭП.", MsgBoxStyle.Exclamation, Text)
            msktbExt.Focus()
            Exit Sub
        End If

        If msktbExt.Text.Trim.Length > 0 Then
            ' The ini file and the global both receive the same trimmed text.
            SetPrivateIni(gAppName, "4512U_ExtUKEP", msktbExt.Text.Trim, gBCCASSETFileName)
            gExpUKEP = msktbExt.Text.Trim
        Else
            Beep()
            MsgBox("Укажите расширение файла с УКЭП.", MsgBoxStyle.Exclamation, Text)
            msktbExt.Focus()
            Exit Sub
        End If

        MsgBox("Настройки сохранены.", MsgBoxStyle.Information, Text)
    End Sub

    Private Sub FrmTuningExt4512U_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        msktbExt.Text = gExpUKEP.Trim
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class

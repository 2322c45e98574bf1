Public Class FrmGTD_ES_Tuner
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' DialogResult is Cancel in the designer, so the dialog closes after saving.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ''***Переносить ЭС на указанный в шапке код таможенного поста''' 0108
        Dim l_str As String = IIf(Me.chkPR_TRANSFER_SPR.Checked = True, "1", "0")

        Try
            ' Key carries the bank ID, giving each bank its own value; write errors are reported to the user.
            INIFILES.SetPrivateIni(gAppName, gBANK_ID.ToString & "_GTD_PR_TRANSFER", l_str, gBCCASSETFileName)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
        ' Set even when the INI write failed.
        FrmGTD_ES.blnPR_TRANSFER_SPR = l_str

        ''***не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665'''0109
        Dim l_str_2 As String = IIf(Me.chkPR_TRANSFER_NOT_SALDO.Checked = True, "1", "0")
        Try
            INIFILES.SetPrivateIni(gAppName, gBANK_ID.ToString & "_GTD_PR_TRANSFER_NOT_SALDO", l_str_2, gBCCASSETFileName)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
        FrmGTD_ES.blnPR_TRANSFER_NOT_SALDO = l_str_2

    End Sub

    Private Sub FrmGTD_ES_Tuner_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only "1" checks the box.
        Me.chkPR_TRANSFER_SPR.Checked = IIf(FrmGTD_ES.blnPR_TRANSFER_SPR = "1", True, False)
        Me.chkPR_TRANSFER_NOT_SALDO.Checked = IIf(FrmGTD_ES.blnPR_TRANSFER_NOT_SALDO = "1", True, False)
    End Sub

End Class

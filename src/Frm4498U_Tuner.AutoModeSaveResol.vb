' Saves the three RESOL auto-mode check boxes: each state goes to the asset INI file as "1" or "0"
' and is copied into its matching boolean flag. Any error jumps to one handler that beeps, shows
' the file name and error text, and returns False.
Partial Public Class Frm4498U_Tuner
    Inherits System.Windows.Forms.Form

    Private Function SaveForAutoMode_RESOL() As Boolean
        ' A failed write skips the remaining keys, and flags set before it keep their new values.
        On Error GoTo Err_

        If chk2433_3_V.Checked = True Then
            SetPrivateIni(gAppName, "RESOL_2433_3_V", "1", gBCCASSETFileName)
            bln2433_3_V_AUTO = True
        Else
            SetPrivateIni(gAppName, "RESOL_2433_3_V", "0", gBCCASSETFileName)
            bln2433_3_V_AUTO = False
        End If
        On Error GoTo 0

        On Error GoTo Err_
        If chk2433_4_A.Checked = True Then
            SetPrivateIni(gAppName, "RESOL_2433_4_A", "1", gBCCASSETFileName)
            bln2433_4_A_AUTO = True
        Else
            SetPrivateIni(gAppName, "RESOL_2433_4_A", "0", gBCCASSETFileName)
            bln2433_4_A_AUTO = False
        End If
        On Error GoTo 0

        On Error GoTo Err_
        If chk1681_1_B.Checked = True Then
            SetPrivateIni(gAppName, "RESOL_1681_1_B", "1", gBCCASSETFileName)
            bln1681_1_B_AUTO = True
        Else
            SetPrivateIni(gAppName, "RESOL_1681_1_B", "0", gBCCASSETFileName)
            bln1681_1_B_AUTO = False
        End If
        On Error GoTo 0

        Return True

Err_:
        ' Captured first because the following On Error statement resets the Err object.
        Dim strErrDesc As String = Err.Description
        On Error GoTo 0
        Beep()
        MsgBox("Ошибка записи информации в файл " & vbNewLine & gBCCASSETFileName & vbNewLine & strErrDesc, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        Return False
    End Function

End Class

' Saves the hand-mode checkbox states of the form to the INI file gBCCASSETFileName under section
' gAppName, writing "1" when checked and "0" when not. After each write, the matching Boolean
' field is set to the same state. SaveForHandeMode_UP covers the two UP_ keys and
' SaveForHandeMode_RESOL the three RESOL_ keys. Each function returns True when all its writes
' finish. If a step raises an error, the function beeps, shows an error message and returns False.
Partial Public Class Frm4498U_Tuner
    Inherits System.Windows.Forms.Form

    Private Function SaveForHandeMode_UP() As Boolean

        ' If a later write fails, keys written earlier stay changed in the file and in their
        ' fields, while the remaining keys are skipped.
        On Error GoTo Saveenable_err
        If chk79_1.Checked = True Then
            SetPrivateIni(gAppName, "UP_79_1_HANDE", "1", gBCCASSETFileName)
            ' The field is set only after the write returns, so a failed write leaves it at its
            ' old value.
            bln79_1_HANDE = True
        Else
            SetPrivateIni(gAppName, "UP_79_1_HANDE", "0", gBCCASSETFileName)
            bln79_1_HANDE = False
        End If
        On Error GoTo 0

        On Error GoTo Saveenable_err
        If chk79_2.Checked = True Then
            SetPrivateIni(gAppName, "UP_79_2_HANDE", "1", gBCCASSETFileName)
            bln79_2_HANDE = True
        Else
            SetPrivateIni(gAppName, "UP_79_2_HANDE", "0", gBCCASSETFileName)
            bln79_2_HANDE = False
        End If
        On Error GoTo 0

        SaveForHandeMode_UP = True
        Exit Function
' The message names the file and includes Err.Description.
Saveenable_err:
        Beep()
        MsgBox("Ошибка записи информации в файл " & vbCrLf _
        & gBCCASSETFileName & vbCrLf _
        & Err.Description, Global.Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        On Error GoTo 0
        SaveForHandeMode_UP = False
    End Function

    Private Function SaveForHandeMode_RESOL() As Boolean

        On Error GoTo Saveenable_err
        ' Same per-key pattern as the UP function, here applied to three checkboxes.
        If chk2433_3_V.Checked = True Then
            SetPrivateIni(gAppName, "RESOL_2433_3_V_HANDE", "1", gBCCASSETFileName)
            bln2433_3_V_HANDE = True
        Else
            SetPrivateIni(gAppName, "RESOL_2433_3_V_HANDE", "0", gBCCASSETFileName)
            bln2433_3_V_HANDE = False
        End If
        On Error GoTo 0

        On Error GoTo Saveenable_err
        If chk2433_4_A.Checked = True Then
            SetPrivateIni(gAppName, "RESOL_2433_4_A_HANDE", "1", gBCCASSETFileName)
            bln2433_4_A_HANDE = True
        Else
            SetPrivateIni(gAppName, "RESOL_2433_4_A_HANDE", "0", gBCCASSETFileName)
            bln2433_4_A_HANDE = False
        End If
        On Error GoTo 0

        On Error GoTo Saveenable_err
        If chk1681_1_B.Checked = True Then
            SetPrivateIni(gAppName, "RESOL_1681_1_B_HANDE", "1", gBCCASSETFileName)
            bln1681_1_B_HANDE = True
        Else
            SetPrivateIni(gAppName, "RESOL_1681_1_B_HANDE", "0", gBCCASSETFileName)
            bln1681_1_B_HANDE = False
        End If
        On Error GoTo 0

        ' Reached only when all three writes completed without an error.
        SaveForHandeMode_RESOL = True
        Exit Function
Saveenable_err:
        Beep()
        MsgBox("Ошибка записи информации в файл " & vbCrLf _
        & gBCCASSETFileName & vbCrLf _
        & Err.Description, Global.Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        On Error GoTo 0
        SaveForHandeMode_RESOL = False
    End Function


End Class

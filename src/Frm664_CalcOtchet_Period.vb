' Builds the period report for form 0409664 and stores the form's signer and contact fields.
' CalcOtchet664_Period_022022 runs its steps in a fixed order: the warnings check, the report
' table fill, the print table fill, the optional XML exports, and finally a summary message.
' RetCode gates each later step, so once a fill fails, nothing after it runs. SaveParamToIni
' writes each field under its own key and keeps going when a single write fails.
Imports System.Data.SqlClient
Imports System.Math
Imports CLASSES

Imports BCCAS

Partial Public Class Frm664
    Inherits System.Windows.Forms.Form

    Private Sub CalcOtchet664_Period_022022()
        Dim S As String
        Dim RetCode As Boolean = False
        Dim RetCodePTK As Integer
        Dim strPathFile As String = ""
        Dim strPrintPath As String
        Dim param_err_his As Boolean

        RetCode = True
        ' A True result here never stops the build. It only adds the warnings-protocol file path
        ' to the final message.
        param_err_his = ErrorForEdit(gBANK_ID.ToString, "", "", Nothing, tbD_BEG.Text, tbD_END.Text)
        'Наполняем временную таблицу для печати
        '*************************************
        If RetCode = True Then
            ' The status bar panel is passed in so the fill can report progress. A False result
            ' skips the print fill and both exports.
            RetCode = FillF664_PERIOD_R1(tbD_BEG.Text, tbD_END.Text, StatusBarPanel1)
        End If
        If RetCode = True Then
            ' Runs only when the period fill succeeded, since the print table is built from that
            ' data.
            RetCode = FillF664_PERIOD_R1_PRINT(tbD_BEG.Text, tbD_END.Text)
        End If

        'Создание XML файла
        '*******************
        strPathFile = ""
        If chkXML_CB.Checked = True Then
            If RetCode = True Then
                ' An empty or blank path counts as failure. Even then, RetCode stays True, so the
                ' report is still reported as built.
                strPathFile = CreateXmlPeriod(tbD_BEG.Text, tbD_END.Text)
                If strPathFile.Trim.Length = 0 Then
                    MsgError("Ошибка при формировании xml файла отчёта.", "Формирование отчёта по форме 0409664")
                End If
            End If
        End If

        'Создание XML файла в формате ПТК ПСД
        '***************************************
        RetCodePTK = -1
        ' RetCodePTK starts at -1, so the line about the second export file appears only when
        ' Make_Report_664_PERIOD returns 0.
        If chkPTK_PCD.Checked = True Then
            If RetCode = True Then
                RetCodePTK = Make_Report_664_PERIOD()
                ' Only -16 and -4 get their own error text. Any other nonzero code shows no error
                ' and simply leaves out the export line.
                If RetCodePTK = -16 Then
                    MsgError("Электронное сообщение не сформировано: ошибка формирования 1 раздела", "Формирование электронного сообщения по форме 0409664")
                ElseIf RetCodePTK = -4 Then
                    MsgError("Ошибка открытия файла", "Формирование электронного сообщения по форме 0409664")
                ElseIf RetCodePTK = 0 Then
                End If
            End If
        End If

        'Сообщение пользователю
        '************************************************************************************
        If RetCode = True Then
            S = "Отчёт по форме 0409664 сформирован."
            If strPathFile.Length > 0 Then
                S = S & vbCrLf & "Сформирован XML файл ЭС в формате Банка России."
            End If
            If RetCodePTK = 0 Then
                S = S & vbCrLf & "Сформирован файл ЭС в формате ПТК ПСД."
            End If

            If param_err_his = True Then
                ' Mid with Len takes the last character of the trimmed path. For example,
                ' "C:\Prot" gets a backslash added, giving "C:\Prot\F664WARN.TXT".
                If Mid(Trim(gPathProtokol), Len(Trim(gPathProtokol)), 1) <> "\" Then
                    strPrintPath = gPathProtokol + "\"
                Else
                    strPrintPath = gPathProtokol
                End If
                S = S & vbCrLf & "Протокол с предупреждениями в файле: " & strPrintPath + "F664WARN.TXT"
            End If
        Else
            S = "Отчёт по форме 0409664 не сформирован."
        End If
        ' One information box, titled with the form caption, reports every outcome.
        MsgBox(S, MsgBoxStyle.Information, Me.Text)

    End Sub

    Private Sub SaveParamToIni()
        Try
            ' Each key is prefixed with the bank id, so every bank keeps its own values. The empty
            ' Catch lets the remaining fields still be saved.
            Call SetPrivateIni(gAppName, gBANK_ID.ToString & "_REPORT_664_OTV_FIO", cmbFIO_BOSS.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception
        End Try
        Try
            Call SetPrivateIni(gAppName, gBANK_ID.ToString & "_REPORT_664_OTV_DOL", tbDOL_BOSS.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception
        End Try
        Try
            Call SetPrivateIni(gAppName, gBANK_ID.ToString & "_REPORT_664_ACC_FIO", cmbFIO_ACC.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception
        End Try
        Try
            Call SetPrivateIni(gAppName, gBANK_ID.ToString & "_REPORT_664_ACC_DOL", tbDOL_ACC.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception
        End Try
        Try
            Call SetPrivateIni(gAppName, gBANK_ID.ToString & "_REPORT_664_ISP_FIO", cmbFIO_ISPOLNITEL.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception
        End Try
        Try
            Call SetPrivateIni(gAppName, gBANK_ID.ToString & "_REPORT_664_ISP_DOL", tbDOL_ISPOLNITEL.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception
        End Try
        Try
            Call SetPrivateIni(gAppName, gBANK_ID.ToString & "_REPORT_664_TEL", tbTELEFON.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception
        End Try
        Try
            Call SetPrivateIni(gAppName, gBANK_ID.ToString & "_REPORT_664_E_MAIL", tbE_MAIL.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception
        End Try
        Try
            Call SetPrivateIni(gAppName, gBANK_ID.ToString & "_REPORT_664_ID_OTPRAVITEL", tbID_OTPRAVITEL.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception
        End Try
        Try
            Call SetPrivateIni(gAppName, gBANK_ID.ToString & "_REPORT_664_ID_POLUCHATEL", tbID_POLUCHATEL.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception
        End Try
        Try
            Call SetPrivateIni(gAppName, gBANK_ID.ToString & "_REPORT_664_BIK_POLUCHATEL", tbBIK_POLUCHATEL.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception
        End Try
        Dim BankId As Integer
        ' The territorial code is written only when the combo has text, so an empty combo leaves
        ' any stored value untouched. It uses BCCAS.Current's ini writer and bank id rather than
        ' SetPrivateIni and gBANK_ID.
        If cmbTUCode.Text.Length > 0 Then
            BankId = BCCAS.Current.Bank.ID
            BCCAS.Current.Inifile.Write(BankId.ToString & "_F664_TU_CODE", cmbTUCode.Text.Trim)
        End If
    End Sub
End Class

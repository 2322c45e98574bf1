' Builds the 0409402 report for the period in sYear and sMonth. Calc_0409402 first runs a
' required-field check, which can show the offending payments and ask whether to go on. FillF402
' then clears this user's earlier results for the period and runs the calculation procedure once
' per marked bank in grdBANKS. If that succeeds, CreateXml writes the file, and ExportKLIKOToExcel
' can copy section 1 and, depending on the period, section 2 to Excel. All steps share the form's
' period fields, the gConString connection (opened and closed around each command) and the status
' bar text.
Imports System.IO
Imports BCCAS.Security
Imports System.Data.SqlClient

Partial Public Class Frm402
    Inherits System.Windows.Forms.Form


    '----------------------------------------------------------------------------------------------------------------------------
    ' Расчет отчета по форме 0409402
    '----------------------------------------------------------------------------------------------------------------------------
    Private Sub Calc_0409402()

        ' Filled by reference in FillF402 with the number of marked banks counted as branches,
        ' then passed on to CreateXml.
        Dim intFilialCount As Integer

        Dim strMSG As String = ""
        ' ErrCode is used only to decide whether the final message also points to F402WARN.TXT in
        ' gPathProtokol.
        Dim ErrCode As Boolean, ErrCode1 As Boolean
        Dim strCurrFullFilePath As String  ' Текущее имя файла данных
        Dim strCurrFullFilePathClear As String

        ErrCode = ErrorForEdit()

        ' проверка, что все обязательные к заполнению поля на 1 или 2 разделах отчёта формы 0409402 имеют заполненные реквизиты
        If F402_CHECK_FILL_NOT_NULL_FIELDS() = False Then
            ' The viewer is shown modeless, so the list of incomplete payments stays open while
            ' the user answers the question below.
            Dim frm As New FrmReportViewer
            frm.Text = "Список платежей, у которых отсутствует один из обязательных для заполнения реквизитов"
            frm.Show()
            FrmReportViewer.Print_F402_CHECK_FILL_NOT_NULL_FIELDS(0, sYear, sMonth, "")

            strMSG = "В процессе расчёта отчёта по форме 0409402 выявлены платежи," & Chr(13) & Chr(10) & _
                     "у которых отсутствует один из обязательных для заполнения реквизитов." & Chr(13) & Chr(10) & _
                     "Данные платежи не войдут в расчёт отчёта по форме 0409402." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                     "Продолжить формирование отчёта?"
            ' Cancel stops before anything is deleted or calculated; OK goes on, and the message
            ' says those payments are left out.
            If MsgBox(strMSG, vbOKCancel + vbInformation, Me.Text) <> vbOK Then
                Exit Sub
            End If
        End If

        ' Рассчитываем и выводим результирующую таблицу
        ErrCode1 = FillF402(sYear, sMonth, intFilialCount)
        ' Starts empty so that a failed FillF402 and a blank path from CreateXml both reach the
        ' "not formed" message at the end.
        strCurrFullFilePath = ""
        If ErrCode1 = True Then
            strCurrFullFilePath = CreateXml(sYear, sMonth, intFilialCount)

            ' CreateXml signals failure by returning a blank path.
            If strCurrFullFilePath.Trim.Length = 0 Then
                MsgError("Ошибка при формировании xml файла отчёта.", "Формирование отчёта по форме 0409402")
            End If

        End If

        strMSG = ""
        If strCurrFullFilePath.Length > 0 Then
            strMSG = "Сформирован XML файл в формате Банка России: " & Chr(13) & Chr(10) & strCurrFullFilePath

            If ErrCode = True Then
                ' Adds a trailing backslash when needed, so "D:\prot" becomes "D:\prot\" before
                ' the warnings file name is appended.
                If Mid(Trim(gPathProtokol), Len(Trim(gPathProtokol)), 1) <> "\" Then
                    strCurrFullFilePathClear = gPathProtokol & "\"
                Else
                    strCurrFullFilePathClear = gPathProtokol
                End If

                strMSG += (Chr(13) + Chr(10) + Chr(13) + Chr(10) + "Протокол с предупреждениями в файле: " + Chr(13) + Chr(10) + strCurrFullFilePathClear + "F402WARN.TXT")
            End If

            ' Cancel here skips both Excel exports, but the XML file has already been written.
            strMSG += (Chr(13) + Chr(10) + Chr(13) + Chr(10) & "Вывести данные в Excel ?")
            If MsgBox(strMSG, vbOKCancel + vbInformation, Me.Text) <> vbOK Then
                Exit Sub
            End If

            Me.Focus()

            ' Section 1 is offered for every period once the user confirms.
            ExportKLIKOToExcel("1")

            ' для 2012 года второй раздел выводим по окончании каждого квартала
            If ((FormatDateForEqual("01." & sMonth & "." & sYear) >= FormatDateForEqual("01.01.2012") And FormatDateForEqual("01." & sMonth & "." & sYear) < FormatDateForEqual("01.01.2013"))) And (sMonth = "03" Or sMonth = "06" Or sMonth = "09" Or sMonth = "12") Then
                ExportKLIKOToExcel("2")
                Exit Sub
                ' начиная с 2013 года второй раздел выводим за любой отчётный период
            ElseIf (FormatDateForEqual("01." & sMonth & "." & sYear) >= FormatDateForEqual("01.01.2013")) Then
                ExportKLIKOToExcel("2")
                Exit Sub
            End If
        Else
            MsgBox("Отчёт по форме 0409402 не сформирован.", vbInformation, Me.Text)
        End If

    End Sub

    '----------------------------------------------------------------------------------------------------------------------------
    ' Сохраняем отчет в книге Excel
    '----------------------------------------------------------------------------------------------------------------------------
    Private Sub ExportKLIKOToExcel(ByVal Razdel As String)

        ' An empty section becomes the literal "NULL", which is sent as @RAZDEL and also appended
        ' to the export file name.
        If Razdel.Trim.Length = 0 Then
            Razdel = "NULL"
        End If

        ' Checked before any query, so nothing is read from the database when Excel is missing.
        If ExcelAvailable = False Then
            Beep()
            MsgBox("На Вашем компьютере не установлен Microsoft Excel.", vbExclamation, _
            "Сообщение об ошибке")
            Exit Sub
        End If

        Dim ds As New DataSet()
        Dim da As SqlDataAdapter
        Dim ExportFilename As String

        StatusBarPanel1.Text = "... Ждите. Выполняется экспорт данных в EXCEL..."

        Try
            ' Заполнение грида
            da = New SqlDataAdapter(" EXECUTE F402_EXPORT_KLIKO " _
                                    & " @UID                = @UID" _
                                    & ", @YEAR               = @YEAR" _
                                    & " , @MONTH              = @MONTH" _
                                    & " , @HEADER             = 1, " _
                                    & " @RAZDEL             = @RAZDEL" _
                                    & " , @PR_FILL_SWIFT_9_11 = " & IIf(blnAutoFillSwiftXXX = True, "1", "0"), gConString)
            da.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            da.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim())
            da.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim())
            da.SelectCommand.Parameters.AddWithValue("@RAZDEL", Razdel.Trim())
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds)

            If ds.Tables(0).Rows.Count > 0 Then

                ' Вывод на печать в Excel
                ExportFilename = Path.GetDirectoryName(tbPath.Text.Trim()) & "\" & Path.GetFileNameWithoutExtension(tbPath.Text.Trim()) & Razdel.Trim() & "." & VK.ExcelExt
                ExportToExcel(ds, True, ExportFilename, True)

                ' Используем функции для освобождения неуправляемой памяти (ресурсов Windows), 
                ' задействованной объектами, на которые отсутствует ссылка в коде. 
                ' В противном случае при запуске нескольких приложений в системе может наблюдаться неустойчивая работа.
                System.GC.Collect()
                System.GC.WaitForPendingFinalizers()
            Else
                StatusBarPanel1.Text = ""
                MsgBox("Данные " & Razdel.Trim() & " раздела для экспорта в Excel за указанный отчётный период отсутствуют.", MsgBoxStyle.Information, Me.Text)
            End If
        Catch ex As Exception
            StatusBarPanel1.Text = ""
            MsgBox("Ошибка чтения информации." & Chr(13) & Chr(10) & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        Finally
            StatusBarPanel1.Text = ""
            ' Fill opens and closes a closed connection on its own. The Close here also runs on
            ' the error path and after an empty result.
            gConString.Close()
        End Try

    End Sub


    '----------------------------------------------------------------------------------------------------------------------------
    ' Расчет отчета по форме 0409402
    '----------------------------------------------------------------------------------------------------------------------------
    Private Function FillF402(ByVal myYear As String, ByVal myMonth As String, ByRef intCountFilial As Integer) As Boolean

        ' Returns True only if the deletion and the calculation for every marked bank finish with
        ' an accepted code. The first failure stops the loop, so later banks are not calculated,
        ' and nothing already done for earlier banks is undone here.
        Dim ds As New DataSet
        Dim cmd As New SqlCommand
        Dim ErrCod As Integer
        Dim i As Integer

        ' With no marked banks the result stays True and the count stays 0.
        FillF402 = True
        intCountFilial = 0

        StatusBarPanel1.Text = "... Ждите. Выполняется расчет формы 0409402 ..."
        ' Удаляем записи из таблицы F402 и F402_ALL
        Try

            cmd.Connection = gConString
            ' Clears this user's earlier F402 and F402_ALL results for the period once, before the
            ' loop, so rows from a previous run are not mixed with new ones.
            cmd.CommandText = " EXECUTE F402_F402_ALL_DELETE " _
                            & " @UID     = @UID" _
                            & ", @YEAR    = @YEAR" _
                            & ", @MONTH   = @MONTH" _
                            & ", @RC      = 0"
            cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            cmd.Parameters.AddWithValue("@YEAR", myYear.Trim())
            cmd.Parameters.AddWithValue("@MONTH", myMonth.Trim())
            cmd.CommandTimeout = gCommandTimeout

            cmd.Connection.Open()
            ErrCod = -999
            ' When the procedure returns no value, ExecuteScalar gives Nothing and the code
            ' becomes -999. Only the codes listed below count as errors, so 0 or any other value
            ' means success.
            ErrCod = If(cmd.ExecuteScalar(), -999)

            Select Case ErrCod
                Case -999
                    MsgError("Процедура F402_F402_ALL_DELETE не вернула код возврата.", Me.Text)
                    Return False
                Case 10
                    MsgError("Ошибка удаления информации из таблицы F402.", Me.Text)
                    Return False
                Case 20
                    MsgError("Ошибка удаления информации из таблицы F402_ALL.", Me.Text)
                    Return False
            End Select

        Catch ex As Exception
            MsgError("Ошибка при удалении информации из таблиц F402 и F402_ALL." & Chr(13) & Chr(10) & ex.ToString(), Me.Text)
            Return False
        Finally
            StatusBarPanel1.Text = ""
            ' Finally also runs after the Return statements above, so the shared connection is
            ' closed and the loop can open it again.
            cmd.Connection.Close()
        End Try

        Cursor.Current = Cursors.WaitCursor

        ' lngBANKSCount gives the number of grid rows to scan. Only rows whose MARK cell converts
        ' to True are calculated.
        For i = 0 To lngBANKSCount - 1 Step 1
            Try
                If Convert.ToBoolean(grdBANKS.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "MARK"))) Then

                    ' Расчет формы 0409402
                    If grdBANKS.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "REGNB")).ToString.Substring(5, 4) <> "0000" Then
                        intCountFilial = intCountFilial + 1
                    End If

                    cmd.CommandText = " EXECUTE F402_CALC  @BANK_ID = @BANK_ID" _
                                    & ", @UID     = @UID" _
                                    & ", @YEAR    = @YEAR" _
                                    & ", @MONTH   = @MONTH" _
                                    & ", @RC      = 0"
                    ' The command object is reused from the deletion and from the previous bank,
                    ' so old parameters must be removed before the same names are added again.
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@BANK_ID", grdBANKS.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                    cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
                    cmd.Parameters.AddWithValue("@YEAR", myYear.Trim())
                    cmd.Parameters.AddWithValue("@MONTH", myMonth.Trim())
                    cmd.CommandTimeout = gCommandTimeout

                    ' Opened for each bank and closed in the Finally below, including after Exit
                    ' Function.
                    cmd.Connection.Open()
                    ErrCod = -999
                    ErrCod = If(cmd.ExecuteScalar(), -999)

                    Select Case ErrCod
                        Case -999
                            MsgError("Процедура F402_CALC не вернула код возврата.", Me.Text)
                            FillF402 = False
                            Exit Function
                        Case 10
                            MsgError("Ошибка удаления информации из таблицы F402.", Me.Text)
                            FillF402 = False
                            Exit Function
                        Case 15
                            MsgError("Ошибка удаления информации из таблицы F402_ALL.", Me.Text)
                            FillF402 = False
                            Exit Function
                        Case 20
                            MsgError("Ошибка записи в таблицу F402.", Me.Text)
                            FillF402 = False
                            Exit Function
                        Case 25
                            MsgError("Ошибка записи в таблицу F402_ALL.", Me.Text)
                            FillF402 = False
                            Exit Function
                    End Select

                End If
            Catch ex As Exception
                ' An exception for any one bank ends the whole calculation with False.
                MsgError("Ошибка при выполнении расчета формы № 0409402." & Chr(13) & Chr(10) & ex.ToString(), Me.Text)
                FillF402 = False
                Cursor.Current = Cursors.Default
                Exit Function
            Finally
                StatusBarPanel1.Text = ""
                cmd.Connection.Close()
            End Try
        Next

        Cursor.Current = Cursors.Default

    End Function

    Private Function F402_CHECK_FILL_NOT_NULL_FIELDS() As Boolean
        ' @BANK_ID is set to DBNull, which passes no single bank to the procedure, while the user
        ' and period are passed as usual.
        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F402_CHECK_FILL_NOT_NULL_FIELDS", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", DBNull.Value)
            .AddWithValue("@UID", BCCAS.Current.User.UID)
            .AddWithValue("@YEAR", sYear.Trim)
            .AddWithValue("@MONTH", sMonth.Trim)
        End With

        Dim resultInfo As ExecuteQueryInfo = Sql.ExecuteQuery(cmd)

        ' A true Status means the check itself failed. It then returns False, so the user is asked
        ' whether to go on rather than the fields counting as filled.
        If resultInfo.Status Then
            BCCAS.Message.Error(String.Format("Ошибка при контроле информации. Выполнение хранимой процедуры {0}.", cmd.CommandText), resultInfo.Error, Me.Text)
            Return False
        Else
            ' The check succeeds only when the procedure returns no rows of incomplete payments.
            Return resultInfo.DT.Rows.Count = 0
        End If
    End Function

End Class

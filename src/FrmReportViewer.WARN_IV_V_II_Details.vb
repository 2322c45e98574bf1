' Builds and outputs three detail printouts, one Shared method each, inside the FrmReportViewer
' partial class. Each method creates its typed Crystal report and fills the main report from
' dbo.PS_SELECT_BY_ID. It then runs a fixed set of detail stored procedures with the same bank,
' resident, PS, date and currency inputs, and binds each result table to the subreport whose
' trimmed name matches a column caption. After all data is bound, the caller's preformatted
' strings are set as report parameters, and TypePrint chooses between viewing, printing and
' exporting to disk. Any failed query shows an error, disposes the report and ends the method
' before any output happens.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

Partial Public Class FrmReportViewer
    Inherits Form

#Region "GOZ-44-FZ"

    ''' <summary>
    ''' Produces the interest-payment variant, report WARN_173_19_1_3_PROC_DELAILS, with three
    ''' detail subreports for columns 4, 5 and 6. The sum and date strings reach the report without
    ''' being parsed; only pD_OZHID is also converted to a date for the queries. TypePrint 0 shows
    ''' the report in Viewer, 1 prints Copies copies, and 2 exports to FileName plus an extension
    ''' chosen from ExportFormat.
    ''' </summary>
    Public Shared Sub Print_WARN_V_II_DETAILS(ByVal pRESIDENT_ID As Long,
                                              ByVal pPS_ID As Long,
                                              ByVal pD_OZHID As String,
                                              ByVal pKOD_VAL As String,
                                              ByVal pSUM_OZHID As String,
                                              ByVal pSUM_VIOLATION As String,
                                              ByVal pSUM_IN As String,
                                              ByVal pSUM_ISPOLNEN As String,
                                              ByVal pD_OZHID_WORK As String,
                                              Optional ByVal TypePrint As Integer = 0,
                                              Optional ByVal ExportFormat As String = "",
                                              Optional ByVal Copies As Integer = 1,
                                              Optional ByVal FileName As String = "")

        ' Основной отчёт (просто параметры) //
        Dim rpt_MAIN As New WARN_173_19_1_3_PROC_DELAILS()

        ' Подгружаем детализацию Контракта //
        Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_BY_ID", CommandType.StoredProcedure)

        ' Входные параметры
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        ' AddWithValue infers the SQL type from the .NET value, so the Long ids go out as bigint
        ' and the strings as nvarchar. Every detail command below is given these same three
        ' identifiers.
        cmd.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd.Parameters.AddWithValue("@PS_ID", pPS_ID)
        ' Запускаем на выполнение
        Dim RESULT As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
        ' Any Status other than the enum value 0 counts as failure. The single-line If runs the
        ' message, the Dispose and Exit Sub only when that condition holds, so no later query runs
        ' and nothing is shown, printed or exported.
        If RESULT.Status <> CType(0, BCCAS.Security.ExecuteCommandStatus) Then BCCAS.Message.Error("Ошибка при формировании отчёта.", RESULT.Error, "") : rpt_MAIN.Dispose() : Exit Sub
        ' Наименование ТАБЛИЦЫ ОБЯЗАНА совпадать с наименованием ХРАНИМОЙ ПРОЦЕДУРЫ
        RESULT.DT.TableName = "PS_SELECT_BY_ID"
        ' Передаём результат 
        rpt_MAIN.SetDataSource(RESULT.DT)

        ' Информация о заполнении графы 4 "Ожидаемая сумма погашения процентных платежей" //
        Dim cmd_2_4 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PRINT_WARN_PS_V_II_G_234_DETAILS", CommandType.StoredProcedure)

        ' Входные параметры
        cmd_2_4.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_2_4.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd_2_4.Parameters.AddWithValue("@PS_ID", pPS_ID)

        ' The text date is expected as day.month.four-digit-year, matching the dd.MM.yyyy pattern.
        ' It is converted again for each detail command, while the D_OZHID report parameter
        ' further down receives the original string.
        cmd_2_4.Parameters.AddWithValue("@D_OZHID", BCCAS.Convert.Date.FromString(pD_OZHID, "dd.MM.yyyy"))
        cmd_2_4.Parameters.AddWithValue("@KOD_VAL", pKOD_VAL)

        ' Запускаем на выполнение
        Dim RESULT_2_4 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd_2_4)
        ' Each detail query is checked on its own: a failure reports an error, disposes the
        ' report and stops.
        If RESULT_2_4.Status <> CType(0, BCCAS.Security.ExecuteCommandStatus) Then BCCAS.Message.Error("Ошибка при формировании отчёта.", RESULT_2_4.Error, "") : rpt_MAIN.Dispose() : Exit Sub

        ' Информация о заполнении графы 5 "Зачислено в счёт ожидаемой суммы погашения процентных платежей" //
        Dim cmd_2_5 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PRINT_WARN_PS_V_II_G_5_DETAILS", CommandType.StoredProcedure)

        ' Входные параметры
        cmd_2_5.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_2_5.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd_2_5.Parameters.AddWithValue("@PS_ID", pPS_ID)

        cmd_2_5.Parameters.AddWithValue("@D_OZHID", BCCAS.Convert.Date.FromString(pD_OZHID, "dd.MM.yyyy"))
        cmd_2_5.Parameters.AddWithValue("@KOD_VAL", pKOD_VAL)

        ' Запускаем на выполнение
        Dim RESULT_2_5 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd_2_5)
        ' Same check as for column 4. If it fails, the column 4 result that was already fetched is
        ' dropped along with the report.
        If RESULT_2_5.Status <> CType(0, BCCAS.Security.ExecuteCommandStatus) Then BCCAS.Message.Error("Ошибка при формировании отчёта.", RESULT_2_5.Error, "") : rpt_MAIN.Dispose() : Exit Sub

        ' Информация о заполнении графы 6 "Сумма обязательств, исполненных иным способом" //
        Dim cmd_2_6 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PRINT_WARN_PS_V_II_G_6_DETAILS", CommandType.StoredProcedure)

        ' Входные параметры
        cmd_2_6.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_2_6.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd_2_6.Parameters.AddWithValue("@PS_ID", pPS_ID)

        cmd_2_6.Parameters.AddWithValue("@D_OZHID", BCCAS.Convert.Date.FromString(pD_OZHID, "dd.MM.yyyy"))
        cmd_2_6.Parameters.AddWithValue("@KOD_VAL", pKOD_VAL)

        ' Запускаем на выполнение
        Dim RESULT_2_6 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd_2_6)
        ' Past this check all three detail queries have succeeded, so the binding loop below only
        ' runs once every RESULT_2_x.DT is in hand.
        If RESULT_2_6.Status <> CType(0, BCCAS.Security.ExecuteCommandStatus) Then BCCAS.Message.Error("Ошибка при формировании отчёта.", RESULT_2_6.Error, "") : rpt_MAIN.Dispose() : Exit Sub

        ' Возвращаемые значения из хранимых процедур: 
        ' cmd_2_4 >> RESULT_2_4
        ' cmd_2_5 >> RESULT_2_5
        ' cmd_2_6 >> RESULT_2_6

        For Each crSubreportDocument As ReportDocument In rpt_MAIN.Subreports
            ' Names are compared after Trim and must equal these captions exactly; the doubled
            ' quotes stand for literal quote characters. A subreport whose name matches no Case
            ' gets no data source from this loop, so renaming a subreport in the report designer
            ' leaves it unbound without any error.
            Select Case crSubreportDocument.Name.Trim
                Case "Информация о заполнении графы 4 ""Ожидаемая сумма погашения процентных платежей"""
                    crSubreportDocument.SetDataSource(RESULT_2_4.DT)

                Case "Информация о заполнении графы 5 ""Зачислено в счёт ожидаемой суммы погашения процентных платежей"""
                    crSubreportDocument.SetDataSource(RESULT_2_5.DT)

                Case "Информация о заполнении графы 6 ""Сумма обязательств, исполненных иным способом"""
                    crSubreportDocument.SetDataSource(RESULT_2_6.DT)

            End Select
        Next

        ' Основная часть
        rpt_MAIN.SetParameterValue("D_OZHID", pD_OZHID)
        ' Parameters are assigned only after the main report and every subreport have their data
        ' sources. Each value is the caller's string as passed, so the caller decides how sums and
        ' dates are formatted.
        rpt_MAIN.SetParameterValue("SUM_OZHID", pSUM_OZHID)
        rpt_MAIN.SetParameterValue("SUM_VIOLATION", pSUM_VIOLATION)
        rpt_MAIN.SetParameterValue("KOD_VAL", pKOD_VAL)
        ' Полнота исполнения
        rpt_MAIN.SetParameterValue("SUM_IN", pSUM_IN)
        ' SetParameterValue looks each name up in the report, so every name here has to exist
        ' among the parameters that WARN_173_19_1_3_PROC_DELAILS defines.
        rpt_MAIN.SetParameterValue("SUM_ISPOLNEN", pSUM_ISPOLNEN)
        rpt_MAIN.SetParameterValue("D_OZHID_WORK", pD_OZHID_WORK)

        ' 0 is also the default, so a call that omits TypePrint only opens the report in Viewer. A
        ' value other than 0, 1 or 2 leaves the method with no output and no Dispose call.
        Select Case TypePrint
            Case 0
                ' Просмотр //
                Viewer.ReportSource = rpt_MAIN

            Case 1
                ' Вывод на ПРИНТЕР //
                Try
                    ' Following the Crystal Reports signature, the arguments are the copy count,
                    ' collation on, and a page range from 1 to 9999. Finally disposes the report
                    ' whether printing succeeds or throws, but the exception is not caught here
                    ' and reaches the caller.
                    rpt_MAIN.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    rpt_MAIN.Dispose()
                End Try

            ' EXPORT holds the extension appended to FileName, and EXPORT_EXT holds the Crystal
            ' export format. Each branch below sets both together, so the file extension always
            ' agrees with the format that is written.
            Case 2
                Dim EXPORT As String = ""
                Dim EXPORT_EXT As ExportFormatType

                ' ToUpper makes the match case-insensitive, so "xls", "Xls" and "XLS" all select
                ' Excel. An empty or unrecognised format, including the default "", falls to Case
                ' Else and produces a Word document.
                Select Case ExportFormat.ToUpper
                    Case "XLS"
                        EXPORT = "." & VK.ExcelExt

                        ' VK.ExcelExt decides both the extension and the format. The value "xlsx"
                        ' gives ExcelWorkbook and ".xlsx"; any other value gives the older Excel
                        ' format with that value as the extension, so "xls" yields ".xls".
                        If VK.ExcelExt = "xlsx" Then
                            EXPORT_EXT = ExportFormatType.ExcelWorkbook
                        Else
                            EXPORT_EXT = ExportFormatType.Excel
                        End If

                    Case "PDF"
                        EXPORT_EXT = ExportFormatType.PortableDocFormat
                        EXPORT = ".pdf"

                    Case Else
                        EXPORT_EXT = ExportFormatType.WordForWindows
                        EXPORT = ".doc"

                End Select

                ' ExportToDisk writes to FileName & EXPORT; for example, FileName "warn" with
                ' ExportFormat "pdf" becomes "warn.pdf". Any exception is caught below, so export
                ' failures never propagate to the caller.
                Try
                    ' сохраняем файл на диск
                    rpt_MAIN.ExportToDisk(EXPORT_EXT, FileName & EXPORT)
                    ' On success the report is released here, on failure after the message.
                    rpt_MAIN.Dispose()

                Catch ex As Exception
                    ' rpt_MAIN can still be read here, because it is disposed only after the
                    ' message is shown. The message includes the full file name that was
                    ' attempted.
                    BCCAS.Message.Error("Произошла ошибка при сохранении печатной формы ""Подробности нарушения требований статьи 19 часть 1 пункт 3 (процентные платежи)""." & vbCrLf & "Не удалось сформировать файл: " & vbCrLf & FileName & EXPORT & vbCrLf & "Возможно, файл открыт другой программой.", ex, "Отчет " & rpt_MAIN.ResourceName)
                    ' Both the success path and this failure path end in Dispose, so every way
                    ' through the export releases the report.
                    rpt_MAIN.Dispose()
                End Try

        End Select

    End Sub

    ''' <summary>
    ''' Produces the advance-payment variant, report WARN_173_19_1_2_DELAILS, with four detail
    ''' subreports for columns 4 to 7. It takes one extra input, pSUM_VOZV, which is passed on as
    ''' the SUM_VOZV report parameter. Otherwise the flow, the failure handling and the TypePrint,
    ''' ExportFormat, Copies and FileName rules match Print_WARN_V_II_DETAILS.
    ''' </summary>
    Public Shared Sub Print_WARN_IV_II_DETAILS(ByVal pRESIDENT_ID As Long,
                                              ByVal pPS_ID As Long,
                                              ByVal pD_OZHID As String,
                                              ByVal pKOD_VAL As String,
                                              ByVal pSUM_OZHID As String,
                                              ByVal pSUM_VIOLATION As String,
                                              ByVal pSUM_IN As String,
                                              ByVal pSUM_ISPOLNEN As String,
                                              ByVal pSUM_VOZV As String,
                                              ByVal pD_OZHID_WORK As String,
                                              Optional ByVal TypePrint As Integer = 0,
                                              Optional ByVal ExportFormat As String = "",
                                              Optional ByVal Copies As Integer = 1,
                                              Optional ByVal FileName As String = "")

        ' Основной отчёт (просто параметры) //
        Dim rpt_MAIN As New WARN_173_19_1_2_DELAILS()

        ' Подгружаем детализацию Контракта //
        Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_BY_ID", CommandType.StoredProcedure)

        ' Входные параметры
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd.Parameters.AddWithValue("@PS_ID", pPS_ID)
        ' Запускаем на выполнение
        Dim RESULT As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
        ' A failure of the main query stops the method before any of the four detail procedures
        ' runs.
        If RESULT.Status <> CType(0, BCCAS.Security.ExecuteCommandStatus) Then BCCAS.Message.Error("Ошибка при формировании отчёта.", RESULT.Error, "") : rpt_MAIN.Dispose() : Exit Sub
        ' Наименование ТАБЛИЦЫ ОБЯЗАНА совпадать с наименованием ХРАНИМОЙ ПРОЦЕДУРЫ
        RESULT.DT.TableName = "PS_SELECT_BY_ID"
        ' Передаём результат 
        rpt_MAIN.SetDataSource(RESULT.DT)

        ' Информация о заполнении графы 4 "Ожидаемая сумма погашения авансового платежа" //
        Dim cmd_1_4 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PRINT_WARN_PS_IV_II_G_234_DETAILS", CommandType.StoredProcedure)

        ' Входные параметры
        cmd_1_4.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_1_4.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd_1_4.Parameters.AddWithValue("@PS_ID", pPS_ID)

        ' The same dd.MM.yyyy conversion is repeated separately for each of the four detail
        ' commands.
        cmd_1_4.Parameters.AddWithValue("@D_OZHID", BCCAS.Convert.Date.FromString(pD_OZHID, "dd.MM.yyyy"))
        cmd_1_4.Parameters.AddWithValue("@KOD_VAL", pKOD_VAL)

        ' Запускаем на выполнение
        Dim RESULT_1_4 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd_1_4)
        ' Each of the four detail checks follows this pattern. Results fetched before a failure
        ' are dropped together with the report.
        If RESULT_1_4.Status <> CType(0, BCCAS.Security.ExecuteCommandStatus) Then BCCAS.Message.Error("Ошибка при формировании отчёта.", RESULT_1_4.Error, "") : rpt_MAIN.Dispose() : Exit Sub

        ' Информация о заполнении графы 5 "Получено в счёт погашения авансового платежа" //
        Dim cmd_1_5 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PRINT_WARN_PS_IV_II_G_5_DETAILS", CommandType.StoredProcedure)

        ' Входные параметры
        cmd_1_5.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_1_5.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd_1_5.Parameters.AddWithValue("@PS_ID", pPS_ID)

        cmd_1_5.Parameters.AddWithValue("@D_OZHID", BCCAS.Convert.Date.FromString(pD_OZHID, "dd.MM.yyyy"))
        cmd_1_5.Parameters.AddWithValue("@KOD_VAL", pKOD_VAL)

        ' Запускаем на выполнение
        Dim RESULT_1_5 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd_1_5)
        If RESULT_1_5.Status <> CType(0, BCCAS.Security.ExecuteCommandStatus) Then BCCAS.Message.Error("Ошибка при формировании отчёта.", RESULT_1_5.Error, "") : rpt_MAIN.Dispose() : Exit Sub

        ' Информация о заполнении графы 6 "Возврат излишне полученных сумм" //
        Dim cmd_1_6 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PRINT_WARN_PS_IV_II_G_6_DETAILS", CommandType.StoredProcedure)

        ' Входные параметры
        cmd_1_6.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_1_6.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd_1_6.Parameters.AddWithValue("@PS_ID", pPS_ID)

        cmd_1_6.Parameters.AddWithValue("@D_OZHID", BCCAS.Convert.Date.FromString(pD_OZHID, "dd.MM.yyyy"))
        cmd_1_6.Parameters.AddWithValue("@KOD_VAL", pKOD_VAL)

        ' Запускаем на выполнение
        Dim RESULT_1_6 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd_1_6)
        If RESULT_1_6.Status <> CType(0, BCCAS.Security.ExecuteCommandStatus) Then BCCAS.Message.Error("Ошибка при формировании отчёта.", RESULT_1_6.Error, "") : rpt_MAIN.Dispose() : Exit Sub

        ' Информация о заполнении графы 7 "Сумма обязательств по контракту, исполненных иным способом" //
        Dim cmd_1_7 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PRINT_WARN_PS_IV_II_G_7_DETAILS", CommandType.StoredProcedure)

        ' Входные параметры
        cmd_1_7.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_1_7.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd_1_7.Parameters.AddWithValue("@PS_ID", pPS_ID)

        cmd_1_7.Parameters.AddWithValue("@D_OZHID", BCCAS.Convert.Date.FromString(pD_OZHID, "dd.MM.yyyy"))
        cmd_1_7.Parameters.AddWithValue("@KOD_VAL", pKOD_VAL)

        ' Запускаем на выполнение
        Dim RESULT_1_7 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd_1_7)
        ' Binding starts only after this fourth check succeeds, so subreports are never given a
        ' partial set of results.
        If RESULT_1_7.Status <> CType(0, BCCAS.Security.ExecuteCommandStatus) Then BCCAS.Message.Error("Ошибка при формировании отчёта.", RESULT_1_7.Error, "") : rpt_MAIN.Dispose() : Exit Sub


        ' Возвращаемые значения из хранимых процедур: 
        ' cmd_1_4 >> RESULT_1_4
        ' cmd_1_5 >> RESULT_1_5
        ' cmd_1_6 >> RESULT_1_6
        ' cmd_1_7 >> RESULT_1_7


        For Each crSubreportDocument As ReportDocument In rpt_MAIN.Subreports
            ' Four captions are matched here, one per detail query. The column 7 caption is the
            ' same text that Print_WARN_IV_I_DETAILS uses for its column 6, so a caption is unique
            ' only within one report class.
            Select Case crSubreportDocument.Name.Trim
                Case "Информация о заполнении графы 4 ""Ожидаемая сумма погашения авансового платежа"""
                    crSubreportDocument.SetDataSource(RESULT_1_4.DT)

                Case "Информация о заполнении графы 5 ""Получено в счёт погашения авансового платежа"""
                    crSubreportDocument.SetDataSource(RESULT_1_5.DT)

                Case "Информация о заполнении графы 6 ""Возврат излишне полученных сумм"""
                    crSubreportDocument.SetDataSource(RESULT_1_6.DT)

                Case "Информация о заполнении графы 7 ""Сумма обязательств по контракту, исполненных иным способом"""
                    crSubreportDocument.SetDataSource(RESULT_1_7.DT)

            End Select
        Next


        ' Основная часть
        rpt_MAIN.SetParameterValue("D_OZHID", pD_OZHID)
        rpt_MAIN.SetParameterValue("SUM_OZHID", pSUM_OZHID)
        rpt_MAIN.SetParameterValue("SUM_VIOLATION", pSUM_VIOLATION)
        rpt_MAIN.SetParameterValue("KOD_VAL", pKOD_VAL)
        ' Полнота исполнения
        rpt_MAIN.SetParameterValue("SUM_IN", pSUM_IN)
        rpt_MAIN.SetParameterValue("SUM_ISPOLNEN", pSUM_ISPOLNEN)
        ' SUM_VOZV is set only in this variant. This line depends on WARN_173_19_1_2_DELAILS
        ' defining a parameter with that name, because SetParameterValue resolves parameters by
        ' name.
        rpt_MAIN.SetParameterValue("SUM_VOZV", pSUM_VOZV)
        rpt_MAIN.SetParameterValue("D_OZHID_WORK", pD_OZHID_WORK)

        ' Same TypePrint handling as in Print_WARN_V_II_DETAILS: 0 views, 1 prints, 2 exports, and
        ' any other value produces no output.
        Select Case TypePrint
            Case 0
                ' Просмотр //
                Viewer.ReportSource = rpt_MAIN

            Case 1
                ' Вывод на ПРИНТЕР //
                Try
                    ' As in the first method, a printing exception is left to the caller after
                    ' Finally has disposed the report.
                    rpt_MAIN.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    rpt_MAIN.Dispose()
                End Try

            Case 2
                Dim EXPORT As String = ""
                Dim EXPORT_EXT As ExportFormatType

                ' An empty or unknown ExportFormat falls through to Case Else and produces a
                ' ".doc" file.
                Select Case ExportFormat.ToUpper
                    Case "XLS"
                        EXPORT = "." & VK.ExcelExt

                        If VK.ExcelExt = "xlsx" Then
                            EXPORT_EXT = ExportFormatType.ExcelWorkbook
                        Else
                            EXPORT_EXT = ExportFormatType.Excel
                        End If

                    Case "PDF"
                        EXPORT_EXT = ExportFormatType.PortableDocFormat
                        EXPORT = ".pdf"

                    Case Else
                        EXPORT_EXT = ExportFormatType.WordForWindows
                        EXPORT = ".doc"

                End Select

                Try
                    ' сохраняем файл на диск
                    rpt_MAIN.ExportToDisk(EXPORT_EXT, FileName & EXPORT)
                    ' This Dispose runs only on the success path. The Catch below disposes on
                    ' failure, after it has read ResourceName for its message.
                    rpt_MAIN.Dispose()

                Catch ex As Exception
                    ' The message names the full attempted path, FileName & EXPORT, and labels the
                    ' report by ResourceName, which is why the Dispose call comes after this line.
                    BCCAS.Message.Error("Произошла ошибка при сохранении печатной формы ""Подробности нарушения требований статьи 19 часть 1 пункт 2""." & vbCrLf & "Не удалось сформировать файл: " & vbCrLf & FileName & EXPORT & vbCrLf & "Возможно, файл открыт другой программой.", ex, "Отчет " & rpt_MAIN.ResourceName)
                    rpt_MAIN.Dispose()
                End Try

        End Select

    End Sub

    ''' <summary>
    ''' Produces the receipts variant, report WARN_173_19_1_1_DELAILS, with three detail subreports
    ''' for columns 4 to 6. Its parameters and output handling match Print_WARN_V_II_DETAILS; it
    ''' differs only in the report class, the PRINT_WARN_PS_IV_I_* procedures and the subreport
    ''' captions.
    ''' </summary>
    Public Shared Sub Print_WARN_IV_I_DETAILS(ByVal pRESIDENT_ID As Long,
                                              ByVal pPS_ID As Long,
                                              ByVal pD_OZHID As String,
                                              ByVal pKOD_VAL As String,
                                              ByVal pSUM_OZHID As String,
                                              ByVal pSUM_VIOLATION As String,
                                              ByVal pSUM_IN As String,
                                              ByVal pSUM_ISPOLNEN As String,
                                              ByVal pD_OZHID_WORK As String,
                                              Optional ByVal TypePrint As Integer = 0,
                                              Optional ByVal ExportFormat As String = "",
                                              Optional ByVal Copies As Integer = 1,
                                              Optional ByVal FileName As String = "")

        ' Основной отчёт (просто параметры) //
        Dim rpt_MAIN As New WARN_173_19_1_1_DELAILS()

        ' Подгружаем детализацию Контракта //
        Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_BY_ID", CommandType.StoredProcedure)

        ' Входные параметры
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd.Parameters.AddWithValue("@PS_ID", pPS_ID)
        ' Запускаем на выполнение
        Dim RESULT As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
        ' Main-query failure ends the method here, before any PRINT_WARN_PS_IV_I_* procedure runs.
        If RESULT.Status <> CType(0, BCCAS.Security.ExecuteCommandStatus) Then BCCAS.Message.Error("Ошибка при формировании отчёта.", RESULT.Error, "") : rpt_MAIN.Dispose() : Exit Sub
        ' Наименование ТАБЛИЦЫ ОБЯЗАНА совпадать с наименованием ХРАНИМОЙ ПРОЦЕДУРЫ
        RESULT.DT.TableName = "PS_SELECT_BY_ID"
        ' Передаём результат 
        rpt_MAIN.SetDataSource(RESULT.DT)

        ' Информация о заполнении графы 4 "Ожидаемая сумма поступлений" //
        Dim cmd_1_4 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PRINT_WARN_PS_IV_I_G_234_DETAILS", CommandType.StoredProcedure)

        ' Входные параметры
        cmd_1_4.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_1_4.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd_1_4.Parameters.AddWithValue("@PS_ID", pPS_ID)

        ' Each detail command gets its own conversion of pD_OZHID in the dd.MM.yyyy layout, while
        ' the report parameter keeps the raw string.
        cmd_1_4.Parameters.AddWithValue("@D_OZHID", BCCAS.Convert.Date.FromString(pD_OZHID, "dd.MM.yyyy"))
        cmd_1_4.Parameters.AddWithValue("@KOD_VAL", pKOD_VAL)

        ' Запускаем на выполнение
        Dim RESULT_1_4 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd_1_4)
        If RESULT_1_4.Status <> CType(0, BCCAS.Security.ExecuteCommandStatus) Then BCCAS.Message.Error("Ошибка при формировании отчёта.", RESULT_1_4.Error, "") : rpt_MAIN.Dispose() : Exit Sub

        ' Информация о заполнении графы 5 "Зачислено в счёт ожидаемой суммы поступлений" //
        Dim cmd_1_5 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PRINT_WARN_PS_IV_I_G_5_DETAILS", CommandType.StoredProcedure)

        ' Входные параметры
        cmd_1_5.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_1_5.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd_1_5.Parameters.AddWithValue("@PS_ID", pPS_ID)

        cmd_1_5.Parameters.AddWithValue("@D_OZHID", BCCAS.Convert.Date.FromString(pD_OZHID, "dd.MM.yyyy"))
        cmd_1_5.Parameters.AddWithValue("@KOD_VAL", pKOD_VAL)

        ' Запускаем на выполнение
        Dim RESULT_1_5 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd_1_5)
        If RESULT_1_5.Status <> CType(0, BCCAS.Security.ExecuteCommandStatus) Then BCCAS.Message.Error("Ошибка при формировании отчёта.", RESULT_1_5.Error, "") : rpt_MAIN.Dispose() : Exit Sub

        ' Информация о заполнении графы 6 "Сумма обязательств по контракту, исполненных иным способом" //
        Dim cmd_1_6 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PRINT_WARN_PS_IV_I_G_6_DETAILS", CommandType.StoredProcedure)

        ' Входные параметры
        cmd_1_6.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_1_6.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd_1_6.Parameters.AddWithValue("@PS_ID", pPS_ID)

        cmd_1_6.Parameters.AddWithValue("@D_OZHID", BCCAS.Convert.Date.FromString(pD_OZHID, "dd.MM.yyyy"))
        cmd_1_6.Parameters.AddWithValue("@KOD_VAL", pKOD_VAL)

        ' Запускаем на выполнение
        Dim RESULT_1_6 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd_1_6)
        ' Once this third check passes, all three detail tables exist and binding can proceed.
        If RESULT_1_6.Status <> CType(0, BCCAS.Security.ExecuteCommandStatus) Then BCCAS.Message.Error("Ошибка при формировании отчёта.", RESULT_1_6.Error, "") : rpt_MAIN.Dispose() : Exit Sub

        ' Возвращаемые значения из хранимых процедур: 
        ' cmd_1_4 >> RESULT_1_4
        ' cmd_1_5 >> RESULT_1_5
        ' cmd_1_6 >> RESULT_1_6

        For Each crSubreportDocument As ReportDocument In rpt_MAIN.Subreports
            ' Trimmed subreport names must equal these captions character for character. Any
            ' subreport left unmatched keeps no data source from this method.
            Select Case crSubreportDocument.Name.Trim
                Case "Информация о заполнении графы 4 ""Ожидаемая сумма поступлений"""
                    crSubreportDocument.SetDataSource(RESULT_1_4.DT)

                Case "Информация о заполнении графы 5 ""Зачислено в счёт ожидаемой суммы поступлений"""
                    crSubreportDocument.SetDataSource(RESULT_1_5.DT)

                Case "Информация о заполнении графы 6 ""Сумма обязательств по контракту, исполненных иным способом"""
                    crSubreportDocument.SetDataSource(RESULT_1_6.DT)

            End Select
        Next


        ' Основная часть
        rpt_MAIN.SetParameterValue("D_OZHID", pD_OZHID)
        rpt_MAIN.SetParameterValue("SUM_OZHID", pSUM_OZHID)
        rpt_MAIN.SetParameterValue("SUM_VIOLATION", pSUM_VIOLATION)
        rpt_MAIN.SetParameterValue("KOD_VAL", pKOD_VAL)
        ' Полнота исполнения
        rpt_MAIN.SetParameterValue("SUM_IN", pSUM_IN)
        rpt_MAIN.SetParameterValue("SUM_ISPOLNEN", pSUM_ISPOLNEN)
        rpt_MAIN.SetParameterValue("D_OZHID_WORK", pD_OZHID_WORK)

        ' With the default TypePrint of 0 the report goes to Viewer and is not disposed here, so
        ' it stays alive for the viewer to display.
        Select Case TypePrint
            Case 0
                ' Просмотр //
                Viewer.ReportSource = rpt_MAIN

            Case 1
                ' Вывод на ПРИНТЕР //
                Try
                    ' Copies defaults to 1. The page range passed is 1 through 9999, and the
                    ' Finally below releases the report even if printing throws.
                    rpt_MAIN.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    rpt_MAIN.Dispose()
                End Try

            Case 2
                Dim EXPORT As String = ""
                Dim EXPORT_EXT As ExportFormatType

                ' For example, "PDF" or "pdf" gives ".pdf", and anything other than XLS or PDF
                ' gives ".doc".
                Select Case ExportFormat.ToUpper
                    Case "XLS"
                        EXPORT = "." & VK.ExcelExt

                        If VK.ExcelExt = "xlsx" Then
                            EXPORT_EXT = ExportFormatType.ExcelWorkbook
                        Else
                            EXPORT_EXT = ExportFormatType.Excel
                        End If

                    Case "PDF"
                        EXPORT_EXT = ExportFormatType.PortableDocFormat
                        EXPORT = ".pdf"

                    Case Else
                        EXPORT_EXT = ExportFormatType.WordForWindows
                        EXPORT = ".doc"

                End Select

                ' The export target is FileName & EXPORT. Failures are caught and reported to the
                ' user rather than rethrown.
                Try
                    ' сохраняем файл на диск
                    rpt_MAIN.ExportToDisk(EXPORT_EXT, FileName & EXPORT)
                    rpt_MAIN.Dispose()

                Catch ex As Exception
                    ' The report is still usable here, since it is disposed only after the
                    ' message is shown.
                    BCCAS.Message.Error("Произошла ошибка при сохранении печатной формы ""Подробности нарушения требований статьи 19 часть 1 пункт 1""." & vbCrLf & "Не удалось сформировать файл: " & vbCrLf & FileName & EXPORT & vbCrLf & "Возможно, файл открыт другой программой.", ex, "Отчет " & rpt_MAIN.ResourceName)
                    ' Disposed after the message is shown, matching the release on the success
                    ' path above.
                    rpt_MAIN.Dispose()
                End Try

        End Select

    End Sub

#End Region

End Class

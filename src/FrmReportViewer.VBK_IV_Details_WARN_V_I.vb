' Builds three Crystal Reports detail views for one PS record and either shows them in the shared
' Viewer or, for the third, prints or exports it. Each method first queries dbo.PS_SELECT_BY_ID,
' then several further stored procedures. Every query is filtered by MDI.CurrentID.BANK_ID and by
' the caller's resident and PS IDs. If any query fails, an error is shown, the report is disposed
' and the method returns before touching Viewer. Only after all queries succeed are the main data
' source and subreport data sources attached.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Runtime.InteropServices
Imports CrystalDecisions.Shared
Imports System.Web

Imports BCCAS.Current
Imports BCCAS.Security

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

    Public Shared Sub Print_VBK_IV_II_DETAILS(ByVal pRESIDENT_ID As Long, ByVal pPS_ID As Long, ByVal pID As Long)
        Dim Report As New VBK_IV_II_DETAILS
        Dim DS As New DataSet
        Dim DT As DataTable

        ' Only this query omits @ID, so the header table depends only on bank, resident and PS ID.
        Dim Cmd_PS As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_BY_ID", CommandType.StoredProcedure)
        Cmd_PS.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd_PS.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        Cmd_PS.Parameters.AddWithValue("@PS_ID", pPS_ID)
        Dim Result_PS As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Cmd_PS)
        ' On failure the report has no other owner yet, so it is disposed here before leaving. The
        ' same pattern follows every later query.
        If (Result_PS.Status <> ExecuteCommandStatus.OK) Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", Result_PS.Error, "")
            Report.Dispose() : Exit Sub
        End If
        ' In ADO.NET a DataTable can belong to only one DataSet, so it is removed from the
        ' result's own DataSet before being added to DS. The new TableName is the name under which
        ' the main report's DataSet exposes this table.
        DT = Result_PS.DT : Result_PS.DT.TableName = "PS_SELECT_BY_ID" : Result_PS.DS.Tables.Remove(DT) : DS.Tables.Add(DT)

        ' Same filter as the header query plus @ID. Its table is moved into DS the same way and
        ' named after the procedure.
        Dim Cmd_NarushEnd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_VIOLATIONS_173_19_1_2_NOT_AGR", CommandType.StoredProcedure)
        Cmd_NarushEnd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd_NarushEnd.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        Cmd_NarushEnd.Parameters.AddWithValue("@PS_ID", pPS_ID)
        Cmd_NarushEnd.Parameters.AddWithValue("@ID", pID)
        Dim Result_NarushEnd As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Cmd_NarushEnd)
        If (Result_NarushEnd.Status <> ExecuteCommandStatus.OK) Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", Result_NarushEnd.Error, "")
            Report.Dispose() : Exit Sub
        End If
        DT = Result_NarushEnd.DT : Result_NarushEnd.DT.TableName = "PS_SELECT_VIOLATIONS_173_19_1_2_NOT_AGR" : Result_NarushEnd.DS.Tables.Remove(DT) : DS.Tables.Add(DT)
        ' At this point DS holds exactly two tables. Binding happens after both are added, so the
        ' main report sees both.
        Report.SetDataSource(DS)

        ' This result and the four below stay in their own results and are not added to DS. They
        ' are bound one by one to subreports in the loop further down.
        Dim Cmd_NarushEndSum As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_VIOLATIONS_173_19_1_2_NOT_AGR_ALL", CommandType.StoredProcedure)
        Cmd_NarushEndSum.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd_NarushEndSum.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        Cmd_NarushEndSum.Parameters.AddWithValue("@PS_ID", pPS_ID)
        Cmd_NarushEndSum.Parameters.AddWithValue("@ID", pID)
        Dim Result_NarushEndSum As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Cmd_NarushEndSum)
        If (Result_NarushEndSum.Status <> ExecuteCommandStatus.OK) Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", Result_NarushEndSum.Error, "")
            Report.Dispose() : Exit Sub
        End If

        ' All remaining queries run before any subreport is bound. A failure in a later query
        ' therefore discards the work of the earlier ones, and Viewer keeps whatever it showed
        ' before.
        Dim Cmd_234 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_IV_II_G_234_DETAILS", CommandType.StoredProcedure)
        Cmd_234.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd_234.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        Cmd_234.Parameters.AddWithValue("@PS_ID", pPS_ID)
        Cmd_234.Parameters.AddWithValue("@ID", pID)
        Dim Result_234 As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Cmd_234)
        If (Result_234.Status <> ExecuteCommandStatus.OK) Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", Result_234.Error, "")
            Report.Dispose() : Exit Sub
        End If

        Dim Cmd_5 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_IV_II_G_5_DETAILS", CommandType.StoredProcedure)
        Cmd_5.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd_5.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        Cmd_5.Parameters.AddWithValue("@PS_ID", pPS_ID)
        Cmd_5.Parameters.AddWithValue("@ID", pID)
        Dim Result_5 As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Cmd_5)
        If (Result_5.Status <> ExecuteCommandStatus.OK) Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", Result_5.Error, "")
            Report.Dispose() : Exit Sub
        End If

        Dim Cmd_6 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_IV_II_G_6_DETAILS", CommandType.StoredProcedure)
        Cmd_6.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd_6.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        Cmd_6.Parameters.AddWithValue("@PS_ID", pPS_ID)
        Cmd_6.Parameters.AddWithValue("@ID", pID)
        Dim Result_6 As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Cmd_6)
        If (Result_6.Status <> ExecuteCommandStatus.OK) Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", Result_6.Error, "")
            Report.Dispose() : Exit Sub
        End If

        Dim Cmd_7 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_IV_II_G_7_DETAILS", CommandType.StoredProcedure)
        Cmd_7.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd_7.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        Cmd_7.Parameters.AddWithValue("@PS_ID", pPS_ID)
        Cmd_7.Parameters.AddWithValue("@ID", pID)
        Dim Result_7 As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Cmd_7)
        If (Result_7.Status <> ExecuteCommandStatus.OK) Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", Result_7.Error, "")
            Report.Dispose() : Exit Sub
        End If


        ' Binds each subreport by its trimmed title. A subreport whose title matches none of the
        ' cases is given no data source by this method.
        For Each Subreport As ReportDocument In Report.Subreports
            Select Case Subreport.Name.Trim
                ' Titles must match character for character after Trim. A doubled quote inside a
                ' VB string literal stands for one quote character in the actual title.
                Case "Информация из расчётной таблицы"
                    Subreport.SetDataSource(Result_NarushEndSum.DT)
                Case "Информация о заполнении графы 5 ""Ожидаемая сумма погашения авансового платежа"""
                    Subreport.SetDataSource(Result_234.DT)
                Case "Информация о заполнении графы 6 ""Получено в счёт погашения авансового платежа"""
                    Subreport.SetDataSource(Result_5.DT)
                Case "Информация о заполнении графы 7 ""Возврат излишне полученных сумм"""
                    Subreport.SetDataSource(Result_6.DT)
                Case "Информация о заполнении графы 8 ""Сумма обязательств по контракту, исполненных иным способом"""
                    Subreport.SetDataSource(Result_7.DT)
            End Select
        Next
        ' On success the report is not disposed, because Viewer keeps using it as its source.
        Viewer.ReportSource = Report
    End Sub
    ''' <summary>
    ''' Same sequence as Print_VBK_IV_II_DETAILS, but it uses the 19_1_1 procedures and the
    ''' VBK_IV_I_DETAILS report. It runs one fewer column query, so four subreports are bound
    ''' instead of five.
    ''' </summary>
    Public Shared Sub Print_VBK_IV_I_DETAILS(ByVal pRESIDENT_ID As Long, ByVal pPS_ID As Long, ByVal pID As Long)
        Dim Report As New VBK_IV_I_DETAILS
        Dim DS As New DataSet
        Dim DT As DataTable

        Dim Cmd_PS As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_BY_ID", CommandType.StoredProcedure)
        Cmd_PS.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd_PS.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        Cmd_PS.Parameters.AddWithValue("@PS_ID", pPS_ID)
        Dim Result_PS As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Cmd_PS)
        If (Result_PS.Status <> ExecuteCommandStatus.OK) Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", Result_PS.Error, "")
            Report.Dispose() : Exit Sub
        End If
        DT = Result_PS.DT : Result_PS.DT.TableName = "PS_SELECT_BY_ID" : Result_PS.DS.Tables.Remove(DT) : DS.Tables.Add(DT)

        ' The violation table gets the 19_1_1 procedure name as its TableName, and the main report
        ' expects that name within DS.
        Dim Cmd_NarushEnd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_VIOLATIONS_173_19_1_1_NOT_AGR", CommandType.StoredProcedure)
        Cmd_NarushEnd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd_NarushEnd.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        Cmd_NarushEnd.Parameters.AddWithValue("@PS_ID", pPS_ID)
        Cmd_NarushEnd.Parameters.AddWithValue("@ID", pID)
        Dim Result_NarushEnd As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Cmd_NarushEnd)
        If (Result_NarushEnd.Status <> ExecuteCommandStatus.OK) Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", Result_NarushEnd.Error, "")
            Report.Dispose() : Exit Sub
        End If
        DT = Result_NarushEnd.DT : Result_NarushEnd.DT.TableName = "PS_SELECT_VIOLATIONS_173_19_1_1_NOT_AGR" : Result_NarushEnd.DS.Tables.Remove(DT) : DS.Tables.Add(DT)
        ' Bound after the header and violation tables are both in DS, as in the method above.
        Report.SetDataSource(DS)

        Dim Cmd_NarushEndSum As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_VIOLATIONS_173_19_1_1_NOT_AGR_ALL", CommandType.StoredProcedure)
        Cmd_NarushEndSum.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd_NarushEndSum.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        Cmd_NarushEndSum.Parameters.AddWithValue("@PS_ID", pPS_ID)
        Cmd_NarushEndSum.Parameters.AddWithValue("@ID", pID)
        Dim Result_NarushEndSum As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Cmd_NarushEndSum)
        If (Result_NarushEndSum.Status <> ExecuteCommandStatus.OK) Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", Result_NarushEndSum.Error, "")
            Report.Dispose() : Exit Sub
        End If

        ' These three column queries, like the sum query above, are kept as separate results for
        ' the subreports.
        Dim Cmd_234 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_IV_I_G_234_DETAILS", CommandType.StoredProcedure)
        Cmd_234.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd_234.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        Cmd_234.Parameters.AddWithValue("@PS_ID", pPS_ID)
        Cmd_234.Parameters.AddWithValue("@ID", pID)
        Dim Result_234 As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Cmd_234)
        If (Result_234.Status <> ExecuteCommandStatus.OK) Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", Result_234.Error, "")
            Report.Dispose() : Exit Sub
        End If

        Dim Cmd_5 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_IV_I_G_5_DETAILS", CommandType.StoredProcedure)
        Cmd_5.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd_5.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        Cmd_5.Parameters.AddWithValue("@PS_ID", pPS_ID)
        Cmd_5.Parameters.AddWithValue("@ID", pID)
        Dim Result_5 As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Cmd_5)
        If (Result_5.Status <> ExecuteCommandStatus.OK) Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", Result_5.Error, "")
            Report.Dispose() : Exit Sub
        End If

        Dim Cmd_6 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_IV_I_G_6_DETAILS", CommandType.StoredProcedure)
        Cmd_6.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd_6.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        Cmd_6.Parameters.AddWithValue("@PS_ID", pPS_ID)
        Cmd_6.Parameters.AddWithValue("@ID", pID)
        Dim Result_6 As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Cmd_6)
        If (Result_6.Status <> ExecuteCommandStatus.OK) Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", Result_6.Error, "")
            Report.Dispose() : Exit Sub
        End If

        ' Four titles are recognised here. Any other subreport is left without a source from this
        ' method.
        For Each Subreport As ReportDocument In Report.Subreports
            Select Case Subreport.Name.Trim
                Case "Информация из расчётной таблицы"
                    Subreport.SetDataSource(Result_NarushEndSum.DT)
                Case "Информация о заполнении графы 5 ""Ожидаемая сумма поступлений"""
                    Subreport.SetDataSource(Result_234.DT)
                Case "Информация о заполнении графы 6 ""Зачислено в счёт ожидаемой суммы поступлений"""
                    Subreport.SetDataSource(Result_5.DT)
                Case "Информация о заполнении графы 7 ""Сумма обязательств по контракту, исполненных иным способом"""
                    Subreport.SetDataSource(Result_6.DT)
            End Select
        Next
        ' The report stays alive for Viewer and is not disposed on this path.
        Viewer.ReportSource = Report
    End Sub
    ''' <summary>
    ''' Builds the WARN_173_19_1_3_OSN_DELAILS report for one PS record and an expected-date and
    ''' currency pair. The sums and dates arrive as display strings. TypePrint selects the output: 0
    ''' shows the report in Viewer, 1 prints Copies copies, and 2 exports to FileName plus an
    ''' extension derived from ExportFormat.
    ''' </summary>
    Public Shared Sub Print_WARN_V_I_DETAILS(ByVal pRESIDENT_ID As Long, ByVal pPS_ID As Long, ByVal pD_OZHID As String, ByVal pKOD_VAL As String, ByVal pSUM_OZHID As String, ByVal pSUM_VIOLATION As String, ByVal pSUM_IN As String, ByVal pSUM_ISPOLNEN As String, ByVal pD_OZHID_WORK As String, Optional ByVal TypePrint As Integer = 0, Optional ByVal ExportFormat As String = "", Optional ByVal Copies As Integer = 1, Optional FileName As String = "")
        Dim Report As New WARN_173_19_1_3_OSN_DELAILS

        Dim Cmd_PS As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_BY_ID", CommandType.StoredProcedure)
        Cmd_PS.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd_PS.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        Cmd_PS.Parameters.AddWithValue("@PS_ID", pPS_ID)
        Dim Result_PS As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Cmd_PS)
        If (Result_PS.Status <> ExecuteCommandStatus.OK) Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", Result_PS.Error, "")
            Report.Dispose() : Exit Sub
        End If
        ' Unlike the other two methods, the header table is renamed but not moved into a DataSet.
        ' The DataTable itself becomes the main report's source.
        Result_PS.DT.TableName = "PS_SELECT_BY_ID"
        Report.SetDataSource(Result_PS.DT)

        ' The three column queries are filtered by expected date and currency code instead of an
        ' @ID value.
        Dim Cmd_23 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PRINT_WARN_PS_V_I_G_234_DETAILS", CommandType.StoredProcedure)
        Cmd_23.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd_23.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        Cmd_23.Parameters.AddWithValue("@PS_ID", pPS_ID)
        ' pD_OZHID must be text in day.month.four-digit-year form. It is parsed separately for
        ' each of the three commands, while the raw text is also passed unchanged to the report
        ' parameter below.
        Cmd_23.Parameters.AddWithValue("@D_OZHID", BCCAS.Convert.Date.FromString(pD_OZHID, "dd.MM.yyyy"))
        ' The currency code goes to SQL as the same string the caller supplied.
        Cmd_23.Parameters.AddWithValue("@KOD_VAL", pKOD_VAL)
        Dim Result_23 As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Cmd_23)
        If (Result_23.Status <> ExecuteCommandStatus.OK) Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", Result_23.Error, "")
            Report.Dispose() : Exit Sub
        End If

        Dim Cmd_5 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PRINT_WARN_PS_V_I_G_5_DETAILS", CommandType.StoredProcedure)
        Cmd_5.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd_5.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        Cmd_5.Parameters.AddWithValue("@PS_ID", pPS_ID)
        Cmd_5.Parameters.AddWithValue("@D_OZHID", BCCAS.Convert.Date.FromString(pD_OZHID, "dd.MM.yyyy"))
        Cmd_5.Parameters.AddWithValue("@KOD_VAL", pKOD_VAL)
        Dim Result_5 As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Cmd_5)
        If (Result_5.Status <> ExecuteCommandStatus.OK) Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", Result_5.Error, "")
            Report.Dispose() : Exit Sub
        End If

        Dim Cmd_6 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PRINT_WARN_PS_V_I_G_6_DETAILS", CommandType.StoredProcedure)
        Cmd_6.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd_6.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        Cmd_6.Parameters.AddWithValue("@PS_ID", pPS_ID)
        Cmd_6.Parameters.AddWithValue("@D_OZHID", BCCAS.Convert.Date.FromString(pD_OZHID, "dd.MM.yyyy"))
        Cmd_6.Parameters.AddWithValue("@KOD_VAL", pKOD_VAL)
        Dim Result_6 As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Cmd_6)
        If (Result_6.Status <> ExecuteCommandStatus.OK) Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", Result_6.Error, "")
            Report.Dispose() : Exit Sub
        End If

        ' Maps the three results to subreports by their trimmed titles, using the same exact-match
        ' rule as the other methods.
        For Each Subreport As ReportDocument In Report.Subreports
            Select Case Subreport.Name.Trim
                Case "Информация о заполнении графы 4 ""Ожидаемая сумма погашения основного долга"""
                    Subreport.SetDataSource(Result_23.DT)
                Case "Информация о заполнении графы 5 ""Зачислено в счёт ожидаемой суммы погашения основного долга"""
                    Subreport.SetDataSource(Result_5.DT)
                Case "Информация о заполнении графы 6 ""Сумма обязательств, исполненных иным способом"""
                    Subreport.SetDataSource(Result_6.DT)
            End Select
        Next

        ' Parameter values are set only after every data source has been attached. They are passed
        ' as the caller's strings, so any number or date formatting shown in the report is the
        ' caller's.
        Report.SetParameterValue("D_OZHID", pD_OZHID)
        Report.SetParameterValue("SUM_OZHID", pSUM_OZHID)
        Report.SetParameterValue("SUM_VIOLATION", pSUM_VIOLATION)
        Report.SetParameterValue("KOD_VAL", pKOD_VAL)
        Report.SetParameterValue("SUM_IN", pSUM_IN)
        Report.SetParameterValue("SUM_ISPOLNEN", pSUM_ISPOLNEN)
        Report.SetParameterValue("D_OZHID_WORK", pD_OZHID_WORK)

        ' A TypePrint value other than 0, 1 or 2 matches no case, so nothing is shown, printed or
        ' exported.
        Select Case TypePrint
            Case 0
                Viewer.ReportSource = Report
            Case 1
                Try
                    ' Prints Copies copies, collated, from page 1 to page 9999, which covers every
                    ' page of any report up to that length.
                    Report.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    ' Finally disposes the report even if printing throws. The exception still
                    ' propagates to the caller after disposal.
                    Report.Dispose()
                End Try
            Case 2
                ' Определение формата файла
                Dim FileExt As String
                Dim ExportFormats As CrystalDecisions.Shared.ExportFormatType
                ' The match ignores case, so "pdf" and "PDF" behave the same.
                Select Case ExportFormat.ToUpper
                    Case "XLS"
                        FileExt = "." & VK.ExcelExt
                        ' Only the exact lowercase value "xlsx" selects the workbook format. Any
                        ' other VK.ExcelExt value selects the older Excel format, and that value
                        ' is still used as the file extension.
                        If VK.ExcelExt = "xlsx" Then
                            ExportFormats = CrystalDecisions.Shared.ExportFormatType.ExcelWorkbook
                        Else
                            ExportFormats = CrystalDecisions.Shared.ExportFormatType.Excel
                        End If
                    Case "PDF"
                        FileExt = ".pdf"
                        ExportFormats = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                    Case Else
                        ' The default ExportFormat of "" lands here, so an export call without a
                        ' format produces a .doc file.
                        FileExt = ".doc"
                        ExportFormats = CrystalDecisions.Shared.ExportFormatType.WordForWindows
                End Select

                Try
                    ' FileName is expected without an extension. For example, FileName "report1"
                    ' with ExportFormat "pdf" writes "report1.pdf".
                    Report.ExportToDisk(ExportFormats, FileName & FileExt)
                    Report.Dispose()
                Catch ex As Exception
                    ' Report.ResourceName is read for the message before the report is disposed on
                    ' the next line. The message shows the full path that failed.
                    BCCAS.Message.Error("Произошла ошибка при сохранении печатной формы ""Подробности нарушения требований статьи 19 часть 1 пункт 3 (основной долг)""." & vbCrLf & "Не удалось сформировать файл: " & vbCrLf & FileName & FileExt & vbCrLf & "Возможно, файл открыт другой программой.", ex, "Отчет " & Report.ResourceName)
                    Report.Dispose()
                End Try
        End Select
    End Sub

End Class

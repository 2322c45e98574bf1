' Builds and outputs four reports for the report viewer form. Each method fills a stored-procedure
' command with the current bank plus optional filters and runs it through
' Security.Sql.ExecuteQuery; on success it binds the returned table to a new report object. Blank
' filter strings become DBNull so the procedure gets no filter, while other values are converted
' with CInt or parsed as dd.MM.yyyy dates before the query runs. A mode argument picks the
' outcome: 0 hands the report to the shared Viewer, 1 prints and disposes it, and only the
' statistics report also takes 2 to export to a file. Print_VIOLATIONS and Print_STAT_OVK read
' their filters from shared fields of other forms, so those fields must be set before the call.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports BCCAS

Partial Public Class FrmReportViewer : Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filters arrive as strings so that a blank value can mean no filter, and pDAYS_BEFORE_SROK
    ''' uses a negative value for the same purpose. pFLAG_N goes both to the procedure and to the
    ''' report's FLAG_N parameter.
    ''' </summary>
    Public Shared Sub Print_WARN_168T(ByVal TypePrint As Integer,
                                      ByVal pRESIDENT_ID As String,
                                      ByVal pPS_ID As String,
                                      ByVal pD_DOC_C As String,
                                      ByVal pD_DOC_PO As String,
                                      ByVal pDAYS_BEFORE_SROK As Integer,
                                      ByVal pGROUP_ID As String,
                                      ByVal pFLAG_N As Integer,
                                      ByVal pPR_NOT_CALC As Integer)

        Dim Report As New WARN_168T
        Dim cmd As SqlClient.SqlCommand

        cmd = Current.Sql.NewSqlCommand("dbo.CRP_WARNING_168T", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        ' A value that is not blank but cannot be converted by CInt, such as "abc", raises an
        ' exception here, before any query is sent.
        If pRESIDENT_ID.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@RESIDENT_ID", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(pRESIDENT_ID.Trim))
        End If
        If pPS_ID.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@PS_ID", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@PS_ID", CInt(pPS_ID.Trim))
        End If
        cmd.Parameters.AddWithValue("@NSET", Current.User.NSet)
        ' The blank test uses the trimmed text, but the untrimmed string is what is handed to the
        ' date parser.
        If pD_DOC_C.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_DOC_S", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_DOC_S", Convert.Date.FromString(pD_DOC_C, "dd.MM.yyyy"))
        End If
        If pD_DOC_PO.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_DOC_PO", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_DOC_PO", Convert.Date.FromString(pD_DOC_PO, "dd.MM.yyyy"))
        End If
        ' IIf evaluates both branches and returns Object, so either DBNull or the boxed integer is
        ' passed. For example, -1 sends NULL, while 0 is sent as 0 yet adds no header line,
        ' because the check further down needs a value above zero.
        cmd.Parameters.AddWithValue("@DAYS_BEFORE_SROK", IIf(pDAYS_BEFORE_SROK < 0, DBNull.Value, pDAYS_BEFORE_SROK))
        If pGROUP_ID.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@GROUP_ID", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@GROUP_ID", CInt(pGROUP_ID.Trim))
        End If
        cmd.Parameters.AddWithValue("@FLAG_N", pFLAG_N)
        cmd.Parameters.AddWithValue("@PR_NOT_CALC", pPR_NOT_CALC)

        Dim Result As Security.ExecuteQueryInfo
        Result = Security.Sql.ExecuteQuery(cmd)

        ' On any status other than NoError the error is shown and the method leaves before
        ' binding, so the report object created above is never shown or printed.
        If Not (Result.Status = Security.ExecuteCommandStatus.NoError) Then
            Message.Error("Ошибка при формировании отчёта.", Result.Error)
            Exit Sub
        End If

        ' The table gets the procedure's name before SetDataSource sees it. Each method in this
        ' class does the same with its own procedure name.
        Result.DT.TableName = "CRP_WARNING_168T"
        Report.SetDataSource(Result.DT)
        Report.SetParameterValue("FLAG_N", pFLAG_N)

        Dim sD_DOC As String = ""
        ' With only the start date given, the text becomes the prefix, " с " and that date. With
        ' only the end date it becomes the prefix, " по " and that date. With both, both parts are
        ' appended in that order.
        If pD_DOC_C.Trim.Length > 0 Or pD_DOC_PO.Trim.Length > 0 Then
            sD_DOC = "Дата документа"
            If pD_DOC_C.Trim.Length > 0 Then sD_DOC = sD_DOC & " с " & pD_DOC_C
            If pD_DOC_PO.Trim.Length > 0 Then sD_DOC = sD_DOC & " по " & pD_DOC_PO
        End If
        ' Formula text must be a string literal in the report's formula syntax, hence the
        ' surrounding single quotes. An empty sD_DOC gives '', so the header line stays blank.
        Report.DataDefinition.FormulaFields("Descr_Flags").Text = "'" & sD_DOC & "'"

        'Осталось дней до наступления контрольного срока не более 
        sD_DOC = ""
        ' Only a positive day count produces this line; 0 and negative values leave it empty.
        If pDAYS_BEFORE_SROK > 0 Then
            sD_DOC = "Осталось дней до наступления контрольного срока не более " & pDAYS_BEFORE_SROK.ToString
        End If
        Report.DataDefinition.FormulaFields("Descr_Flags2").Text = "'" & sD_DOC & "'"

        'В отчёт не попадают ПД, которые не используются в расчётах показателей разделов IV и V ВБК и формы 0409665 и не отображаются в ВБК
        sD_DOC = ""
        ' Only the value 1 adds this note; any other value leaves the formula as an empty literal.
        If pPR_NOT_CALC = 1 Then
            sD_DOC = "В отчёте не показаны ПД, которые не используются в расчётах показателей разделов IV и V ВБК и формы 0409665 и не отображаются в ВБК"
        End If
        Report.DataDefinition.FormulaFields("Descr_Flags3").Text = "'" & sD_DOC & "'"

        ' Mode 0 leaves the report with the viewer, which keeps using it, so it is not disposed.
        ' Mode 1 prints one collated copy of pages 1 to 9999 and disposes the report even if
        ' printing throws. Any other value does nothing further.
        Select Case TypePrint
            Case 0
                Viewer.ReportSource = Report
            Case 1
                Try
                    Report.PrintToPrinter(1, True, 1, 9999)
                Finally
                    Report.Dispose()
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' All filters come from shared fields of FrmOTCHET_VIOLATIONS rather than from arguments, so
    ''' that form must have filled them before this runs. Each field is text, and blank means no
    ''' filter.
    ''' </summary>
    Public Shared Sub Print_VIOLATIONS(ByVal pTypePrint As Integer)

        Dim Report As New VIOLATIONS
        Dim cmd As SqlClient.SqlCommand

        cmd = Current.Sql.NewSqlCommand("dbo.OTCHET_VIOLATIONS", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@NSET", Current.User.NSet)

        ' Year, month and decade are sent as trimmed text, so AddWithValue infers a string type.
        ' The IDs below are converted to integers with CInt instead.
        cmd.Parameters.AddWithValue("@YEAR", IIf(FrmOTCHET_VIOLATIONS.pYear.Trim.Length = 0, DBNull.Value, FrmOTCHET_VIOLATIONS.pYear.Trim))
        cmd.Parameters.AddWithValue("@MONTH", IIf(FrmOTCHET_VIOLATIONS.pMonth.Trim.Length = 0, DBNull.Value, FrmOTCHET_VIOLATIONS.pMonth.Trim))
        cmd.Parameters.AddWithValue("@DECADE", IIf(FrmOTCHET_VIOLATIONS.pDecade.Trim.Length = 0, DBNull.Value, FrmOTCHET_VIOLATIONS.pDecade.Trim))

        If FrmOTCHET_VIOLATIONS.pRESIDENT_ID.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@RESIDENT_ID", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(FrmOTCHET_VIOLATIONS.pRESIDENT_ID.Trim))
        End If

        If FrmOTCHET_VIOLATIONS.pGROUP_ID.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@GROUP_ID", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@GROUP_ID", CInt(FrmOTCHET_VIOLATIONS.pGROUP_ID.Trim))
        End If


        ' The field pDOGOVOR_ID feeds the parameter @DOG_ID. The names differ here and in several
        ' later pairs, so match fields to parameters by the code, not by their names.
        If FrmOTCHET_VIOLATIONS.pDOGOVOR_ID.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@DOG_ID", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@DOG_ID", CInt(FrmOTCHET_VIOLATIONS.pDOGOVOR_ID.Trim))
        End If

        If FrmOTCHET_VIOLATIONS.pPS_ID.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@PS_ID", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@PS_ID", CInt(FrmOTCHET_VIOLATIONS.pPS_ID.Trim))
        End If

        If FrmOTCHET_VIOLATIONS.pVIOLATIONS.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@VIOLATION_TYPE", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@VIOLATION_TYPE", CInt(FrmOTCHET_VIOLATIONS.pVIOLATIONS.Trim))
        End If

        ' pStatus feeds @PR_USER_ADD and pPR_TO_REP feeds @PR_TO_REPORT. Non-numeric text in
        ' either raises an exception from CInt.
        If FrmOTCHET_VIOLATIONS.pStatus.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@PR_USER_ADD", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@PR_USER_ADD", CInt(FrmOTCHET_VIOLATIONS.pStatus.Trim))
        End If

        If FrmOTCHET_VIOLATIONS.pPR_TO_REP.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@PR_TO_REPORT", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@PR_TO_REPORT", CInt(FrmOTCHET_VIOLATIONS.pPR_TO_REP.Trim))
        End If

        ' Each date range comes as a C/PO field pair mapped to _S/_PO parameters, and each bound
        ' is optional on its own. The untrimmed field text is what gets parsed.
        If FrmOTCHET_VIOLATIONS.pDATE_VIOLATION_C.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@DATE_VIOLATION_S", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@DATE_VIOLATION_S", Convert.Date.FromString(FrmOTCHET_VIOLATIONS.pDATE_VIOLATION_C, "dd.MM.yyyy"))
        End If

        If FrmOTCHET_VIOLATIONS.pDATE_VIOLATION_PO.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@DATE_VIOLATION_PO", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@DATE_VIOLATION_PO", Convert.Date.FromString(FrmOTCHET_VIOLATIONS.pDATE_VIOLATION_PO, "dd.MM.yyyy"))
        End If

        If FrmOTCHET_VIOLATIONS.pDATE_DEF_VIOLATION_C.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@DATE_DEF_VIOLATION_S", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@DATE_DEF_VIOLATION_S", Convert.Date.FromString(FrmOTCHET_VIOLATIONS.pDATE_DEF_VIOLATION_C, "dd.MM.yyyy"))
        End If

        If FrmOTCHET_VIOLATIONS.pDATE_DEF_VIOLATION_PO.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@DATE_DEF_VIOLATION_PO", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@DATE_DEF_VIOLATION_PO", Convert.Date.FromString(FrmOTCHET_VIOLATIONS.pDATE_DEF_VIOLATION_PO, "dd.MM.yyyy"))
        End If


        If FrmOTCHET_VIOLATIONS.pDATE_CRT_VIOLATION_C.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@DATE_CRT_VIOLATION_S", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@DATE_CRT_VIOLATION_S", Convert.Date.FromString(FrmOTCHET_VIOLATIONS.pDATE_CRT_VIOLATION_C, "dd.MM.yyyy"))
        End If

        If FrmOTCHET_VIOLATIONS.pDATE_CRT_VIOLATION_PO.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@DATE_CRT_VIOLATION_PO", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@DATE_CRT_VIOLATION_PO", Convert.Date.FromString(FrmOTCHET_VIOLATIONS.pDATE_CRT_VIOLATION_PO, "dd.MM.yyyy"))
        End If

        Dim Result As Security.ExecuteQueryInfo
        Result = Security.Sql.ExecuteQuery(cmd)

        If Not (Result.Status = Security.ExecuteCommandStatus.NoError) Then
            Message.Error("Ошибка при формировании отчёта.", Result.Error)
            Exit Sub
        End If

        Result.DT.TableName = "OTCHET_VIOLATIONS"
        Report.SetDataSource(Result.DT)

        ' The same output modes as Print_WARN_168T: 0 shows the report, 1 prints one copy and
        ' disposes it, and any other value does nothing.
        Select Case pTypePrint
            Case 0
                Viewer.ReportSource = Report
            Case 1
                Try
                    Report.PrintToPrinter(1, True, 1, 9999)
                Finally
                    Report.Dispose()
                End Try
        End Select
    End Sub

    Public Shared Sub Print_UK_PROLONG(ByVal TypePrint As Integer,
                      ByVal sRESIDENT_ID As String,
                      ByVal sN_PS_S As String,
                      ByVal sN_PS_PO As String,
                      ByVal sGROUP_ID As String,
                      ByVal sVID_KONTR As String,
                      ByVal sD_PS_S As String,
                      ByVal sD_PS_PO As String)

        Dim Report As New UK_PROLONG
        Dim cmd As SqlClient.SqlCommand

        cmd = Current.Sql.NewSqlCommand("dbo.UK_SELECT_FOR_PROLONG", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@UID", Current.User.UID)
        If sRESIDENT_ID.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@RESIDENT_ID", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(sRESIDENT_ID.Trim))
        End If
        If sGROUP_ID.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@GROUP_ID", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@GROUP_ID", CInt(sGROUP_ID.Trim))
        End If

        ' Non-blank values are passed untrimmed, so " 12 " reaches the procedure with its spaces;
        ' only the blank test uses the trimmed form.
        cmd.Parameters.AddWithValue("@N_PS_S", IIf(sN_PS_S.Trim.Length = 0, DBNull.Value, sN_PS_S))
        cmd.Parameters.AddWithValue("@N_PS_PO", IIf(sN_PS_PO.Trim.Length = 0, DBNull.Value, sN_PS_PO))
        cmd.Parameters.AddWithValue("@TYPE_UK", IIf(sVID_KONTR.Trim.Length = 0, DBNull.Value, sVID_KONTR))
        If sD_PS_S.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_END_BEG", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_END_BEG", Convert.Date.FromString(sD_PS_S, "dd.MM.yyyy"))
        End If
        If sD_PS_PO.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_END_END", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_END_END", Convert.Date.FromString(sD_PS_PO, "dd.MM.yyyy"))
        End If

        Dim Result As Security.ExecuteQueryInfo
        Result = Security.Sql.ExecuteQuery(cmd)

        If Not (Result.Status = Security.ExecuteCommandStatus.NoError) Then
            Message.Error("Ошибка при формировании отчёта.", Result.Error)
            Exit Sub
        End If

        Result.DT.TableName = "UK_SELECT_FOR_PROLONG"
        Report.SetDataSource(Result.DT)

        Select Case TypePrint
            Case 0
                Viewer.ReportSource = Report
            Case 1
                Try
                    Report.PrintToPrinter(1, True, 1, 9999)
                Finally
                    Report.Dispose()
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' The date range and BY_DATE_ENTER come from shared fields of FrmSTAT_OVK and are passed as
    ''' they are, with no blank-to-DBNull handling. FileName and ExportFormat matter only in mode 2,
    ''' and Copies only in mode 1.
    ''' </summary>
    Public Shared Sub Print_STAT_OVK(ByVal TypePrint As Integer,
                               Optional ByVal FileName As String = "",
                               Optional ByVal ExportFormat As String = "",
                               Optional ByVal Copies As Integer = 1)

        Dim Report As New STAT_OVK
        Dim cmd As SqlClient.SqlCommand

        cmd = Current.Sql.NewSqlCommand("dbo.STAT_OVK", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)

        cmd.Parameters.AddWithValue("@D_BEGIN", FrmSTAT_OVK.DBEG)
        cmd.Parameters.AddWithValue("@D_END", FrmSTAT_OVK.DEND)
        cmd.Parameters.AddWithValue("@BY_DATE_ENTER", FrmSTAT_OVK.BY_DATE_ENTER)

        Dim Result As Security.ExecuteQueryInfo
        Result = Security.Sql.ExecuteQuery(cmd)

        If Not (Result.Status = Security.ExecuteCommandStatus.NoError) Then
            Message.Error("Ошибка при формировании отчёта.", Result.Error)
            Exit Sub
        End If

        Result.DT.TableName = "STAT_OVK"
        Report.SetDataSource(Result.DT)

        Select Case TypePrint

            Case 0
                Viewer.ReportSource = Report

            Case 1
                Try
                    ' Unlike the other methods, the number of copies comes from the caller and
                    ' defaults to 1.
                    Report.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    Report.Dispose()
                End Try

            Case 2
                Dim Ext As String
                Dim ExportFmt As ExportFormatType

                ' The format name is matched case-insensitively. For example, "pdf" gives ".pdf"
                ' and PortableDocFormat, while an empty or unknown name falls through to ".doc"
                ' and WordForWindows.
                Select Case ExportFormat.ToUpper
                    Case "XLS"
                        Ext = "." & VK.ExcelExt
                        ' The workbook format is chosen only when VK.ExcelExt is exactly "xlsx";
                        ' any other extension uses the older Excel format with that extension.
                        ExportFmt = If(VK.ExcelExt = "xlsx", ExportFormatType.ExcelWorkbook, ExportFormatType.Excel)
                    Case "PDF"
                        Ext = ".pdf"
                        ExportFmt = ExportFormatType.PortableDocFormat
                    Case Else
                        Ext = ".doc"
                        ExportFmt = ExportFormatType.WordForWindows
                End Select

                Try
                    ' FileName is expected without an extension, because Ext is appended to it.
                    ' For example, "stat" with "PDF" writes "stat.pdf". The report is disposed on
                    ' both the success and the failure path.
                    Report.ExportToDisk(ExportFmt, String.Concat(FileName, Ext))
                    Report.Dispose()
                Catch ex As Exception
                    ' The message repeats the full file name and suggests another program may hold
                    ' the file open. Report.ResourceName is read here, before the Dispose call
                    ' that follows.
                    Message.Error(String.Concat("Произошла ошибка при сохранении отчета ""Статистика работы ОВК"".",
                                                ControlChars.NewLine,
                                                "Не удалось сформировать файл: ",
                                                ControlChars.NewLine,
                                                FileName, Ext,
                                                ControlChars.NewLine,
                                                "Возможно, файл открыт другой программой."),
                                  ex, String.Concat("Отчет ", Report.ResourceName))
                    Report.Dispose()
                End Try

        End Select

    End Sub

End Class

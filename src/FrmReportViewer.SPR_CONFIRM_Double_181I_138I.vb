' Builds three Crystal Reports documents from stored-procedure results and sends each to the
' shared viewer, a printer or a file on disk. Each shared method runs its queries first, binds the
' result tables to the report and its sub-reports, and then sets report parameters and section
' visibility. Only after that does it branch on TypePrint. The 181I and 138I methods follow
' identical steps; only the report class and the export error text differ. All three read shared
' state (MDI.CurrentID, Current.User, the g-prefixed settings and Viewer), so those must be filled
' before any of them is called.
Imports System.Runtime.CompilerServices
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports BCCAS.Security
Imports BCCAS
Imports BCCAS.Core
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class FrmReportViewer
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' TypePrint selects the output: 0 goes to the viewer, 1 to the printer and 2 to a file. Any
  ''' other value matches no case, so the loaded report is neither shown, printed nor exported. The
  ''' IDs arrive as integers and are passed to the procedure unconverted.
  ''' </summary>
  Public Shared Sub Print_SPR_CONFIRM_DOUBLE(ByVal TypePrint As Integer, ByVal RESIDENT_ID As Integer, _
                                             ByVal PS_ID As Integer, _
                                             Optional ByVal FileName As String = "", _
                                             Optional ByVal ExportFormat As String = "", _
                                             Optional ByVal Copies As Integer = 1)
    Dim rpt As New SPR_CONFIRM_DOUBLE

#Region "Query"
    Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_DOUBLE", CommandType.StoredProcedure)
    cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
    ' The group ID is read from a shared member of FrmSPR_CONFIRM_DOUBLE at call time, so whatever
    ' that form last stored is what the procedure filters on.
    cmd.Parameters.AddWithValue("@GROUP_ID", FrmSPR_CONFIRM_DOUBLE.SPR_CONFIRM_DOUBLE_GROUP_ID)
    cmd.Parameters.AddWithValue("@NSET", Current.User.NSet)
    cmd.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
    cmd.Parameters.AddWithValue("@PS_ID", PS_ID)
    ' ExecuteQuery returns a status, an error and a DataTable instead of throwing, so the status
    ' must be checked before DT is used.
    Dim qi As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)

    ' The single-line If runs all three colon-separated statements only on failure: it shows the
    ' error, releases the report and leaves before anything is bound or output.
    If (qi.Status <> ExecuteCommandStatus.Success) Then _
      BCCAS.Message.Error("Ошибка при формировании отчёта.", qi.Error, "") : rpt.Dispose() : Exit Sub

    ' The table is renamed before binding so that its name matches the table the report was
    ' designed against.
    qi.DT.TableName = "SPR_CONFIRM_SELECT_DOUBLE"
    rpt.SetDataSource(qi.DT)
#End Region

    Select Case TypePrint
      Case 0 'viewer
        ' The report is handed to the viewer without being disposed, because the viewer still
        ' renders it after this method returns.
        Viewer.ReportSource() = rpt
      Case 1 ' Printer
        Try
          ' Prints the requested number of collated copies of pages 1 through 9999. The Finally
          ' block disposes the report even if printing throws, but the exception itself still
          ' reaches the caller.
          rpt.PrintToPrinter(Copies, True, 1, 9999)
        Finally
          rpt.Dispose()
        End Try
      Case 2
        Dim FileExt As String, FORMAT As Integer
        ' ToUpper makes the match case-insensitive, so "pdf" selects the PDF branch. An empty
        ' ExportFormat (the default) falls to Case Else and produces a .doc file.
        Select Case ExportFormat.ToUpper
          Case "XLS"
            FileExt = "." & VK.ExcelExt
            ' The Excel extension comes from VK.ExcelExt, and the numeric format code follows it.
            ' For example, FileName "report1" with ExcelExt "xlsx" writes report1.xlsx with code
            ' 16, while any other ExcelExt value uses code 4.
            If VK.ExcelExt = "xlsx" Then FORMAT = 16 Else FORMAT = 4
          Case "PDF"
            FileExt = ".pdf"
            FORMAT = 5
          Case Else 'Word doc
            FileExt = ".doc"
            FORMAT = 3
        End Select
        Try
          ' FileName is a path without an extension; the extension chosen above is appended here.
          rpt.ExportToDisk(FORMAT, FileName & FileExt)
          rpt.Dispose()
        Catch ex As Exception
          ' The message is built from rpt.ResourceName before Dispose runs. Export exceptions are
          ' caught and shown here, so unlike printing they do not reach the caller.
          BCCAS.Message.Error("Произошла ошибка при сохранении отчета """ & "Список ПД, введённых более одного раза" & """." & vbNewLine & "Не удалось сформировать файл: " & vbNewLine & FileName & FileExt & vbNewLine & "Возможно, файл открыт другой программой.", ex, "Отчет " & rpt.ResourceName)
          rpt.Dispose()
        End Try
    End Select
  End Sub

  ''' <summary>
  ''' The IDs arrive as strings and go through CInt for every query. A blank or non-numeric value
  ''' throws before any query runs, and a fractional string is rounded, so "12.5" becomes 12. The
  ''' raw strings, not the converted numbers, are passed on to VK.CheckAndGetgPath_EP.
  ''' </summary>
  Public Shared Sub Print_SPR_CONFIRM_181I(ByVal TypePrint As Integer, ByVal RESIDENT_ID As String, ByVal PS_ID As String, ByVal SPR_ID As String, _
                                           Optional ByVal FileName As String = "", _
                                           Optional ByVal ExportFormat As String = "", _
                                           Optional ByVal Copies As Integer = 1)
    Dim rpt As New SPR_CONFIRM_181I

#Region "Query"
    Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_BY_ID", CommandType.StoredProcedure)
    cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
    cmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
    cmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
    cmd.Parameters.AddWithValue("@SPR_ID", CInt(SPR_ID))
    Dim qi As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)

    If (qi.Status <> ExecuteCommandStatus.Success) Then _
      BCCAS.Message.Error("Ошибка при формировании отчёта.", qi.Error, "") : rpt.Dispose() : Exit Sub

    qi.DT.TableName = "SPR_CONFIRM_SELECT_BY_ID"
    rpt.SetDataSource(qi.DT)
#End Region

#Region "Подписи"
    ' Runs a second query whose table later feeds the "Подписи" sub-report; its parameters repeat
    ' those of the main query.
    Dim cmdSign As SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_SIGN", CommandType.StoredProcedure)
    cmdSign.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
    cmdSign.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
    cmdSign.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
    cmdSign.Parameters.AddWithValue("@SPR_ID", CInt(SPR_ID))
    Dim qsign As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmdSign)
    ' The table name is assigned before the status check, so DT is read even when the query has
    ' failed.
    qsign.DT.TableName = "SPR_CONFIRM_SELECT_SIGN"

    If (qsign.Status <> ExecuteCommandStatus.Success) Then _
      BCCAS.Message.Error("Ошибка при формировании отчёта.", qsign.Error, "") : rpt.Dispose() : Exit Sub
#End Region

#Region "Примечание"
    ' Calls the same procedure with the same parameters as the main query, producing a separate
    ' table object for the "Примечание" sub-report.
    Dim cmdNote As SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_BY_ID", CommandType.StoredProcedure)
    cmdNote.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
    cmdNote.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
    cmdNote.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
    cmdNote.Parameters.AddWithValue("@SPR_ID", CInt(SPR_ID))
    Dim qnote As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmdNote)
    qnote.DT.TableName = "SPR_CONFIRM_SELECT_BY_ID"

    If (qnote.Status <> ExecuteCommandStatus.Success) Then _
      BCCAS.Message.Error("Ошибка при формировании отчёта.", qnote.Error, "") : rpt.Dispose() : Exit Sub
#End Region

#Region "ЭП"
    Dim gPath_EP As String = ""
    ' gPath_EP stays an empty string when gPR_EP_SPD is blank, and that empty value is what the
    ' PATH_EP parameter receives below.
    If gPR_EP_SPD.Trim.Length > 0 Then gPath_EP = VK.CheckAndGetgPath_EP("SPD", RESIDENT_ID, PS_ID, SPR_ID, "")
#End Region

#Region "Подписи SubReports"
    With rpt
      ' Sub-reports are matched by their trimmed name. Any sub-report whose name is neither of
      ' these two keeps no data source from this method.
      For Each rptSub As ReportDocument In .Subreports
        Select Case rptSub.Name.Trim
          Case "Подписи" : rptSub.SetDataSource(qsign.DT)
          Case "Примечание" : rptSub.SetDataSource(qnote.DT)
        End Select
      Next rptSub
    End With
#End Region

#Region "Путь к файлу логотипа"
    ' PATH_LOG receives the logo path only when the file exists and gPR_LOGO_SPD is non-blank.
    ' Otherwise it receives an empty string.
    rpt.SetParameterValue("PATH_LOG", IIf(File.Exists(gPath_LOGO_SPD) And gPR_LOGO_SPD.Trim.Length > 0, gPath_LOGO_SPD, ""))
#End Region

#Region "Установка перед печатью"
    ' PR_D_ACCEPT is "*" when gSPD_Fill_D_ACCEPT is True and empty otherwise.
    rpt.SetParameterValue("PR_D_ACCEPT", IIf(gSPD_Fill_D_ACCEPT = True, "*", ""))
    rpt.SetParameterValue("PATH_EP", gPath_EP) ' заполняем путь к файлу ЭП
    '#Отобразить или скрыть подписи
    If blnPrint_Podpis_SPR_PD = True Then
      ' Section5 carries the signature block. blnPrint_Podpis_SPR_PD decides whether it is shown
      ' or suppressed for this run.
      rpt.Section5.SectionFormat.EnableSuppress = False
    Else
      rpt.Section5.SectionFormat.EnableSuppress = True
    End If

    If gPR_EP_SPD.Trim.Length > 0 Then
      Dim RPT_SUB As ReportDocument, objPic_sub As ReportObject
      ' Reaches the "Подписи" sub-report through the Subreport1 object in Section5. If either name
      ' is absent from the report design, this call throws.
      RPT_SUB = rpt.Section5.ReportObjects("Subreport1").OpenSubreport("Подписи")
      objPic_sub = RPT_SUB.ReportDefinition.ReportObjects("Picture4")
      ' Picture4 is passed to VK.GetSizeForStamp with the "SPD" key before any repositioning
      ' happens.
      VK.GetSizeForStamp(objPic_sub, "SPD")
      ' When gPR_CUR_SET_SPD is "1", Picture4 keeps its current position. Any other value moves it
      ' to the gTOP_SPD and gLEFT_SPD coordinates.
      If gPR_CUR_SET_SPD.Trim <> "1" Then
        RPT_SUB.ReportDefinition.ReportObjects("Picture4").Top = gTOP_SPD
        RPT_SUB.ReportDefinition.ReportObjects("Picture4").Left = gLEFT_SPD
      End If
      ' A non-blank gPR_NO_PODPIS_SPD suppresses this fixed set of sixteen sub-report objects by
      ' name. Each name must exist in the sub-report, or the lookup throws.
      If gPR_NO_PODPIS_SPD.Trim.Length > 0 Then
        RPT_SUB.ReportDefinition.ReportObjects("Text3").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("Text6").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("Text40").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("Text9").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("DOLBANK1").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("FIOBANK1").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("Text4").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("Text7").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("Text8").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("Field13").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("Field12").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("DOLRES11").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("FIORES11").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("DOLRES21").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("FIORES21").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("Text78").ObjectFormat.EnableSuppress = True
      End If
    End If
#End Region

    ' Simplex is set before the output branch, so it is already in place when PrintToPrinter runs.
    rpt.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex

    ' Output handling matches Print_SPR_CONFIRM_DOUBLE: the viewer keeps the report, printing
    ' disposes it in Finally, and export reports its own errors and disposes.
    Select Case TypePrint
      Case 0 'viewer
        Viewer.ReportSource() = rpt
      Case 1 ' Printer
        Try
          rpt.PrintToPrinter(Copies, True, 1, 9999)
        Finally
          rpt.Dispose()
        End Try
      Case 2
        Dim FileExt As String, FORMAT As Integer
        Select Case ExportFormat.ToUpper
          Case "XLS"
            FileExt = "." & VK.ExcelExt
            If VK.ExcelExt = "xlsx" Then FORMAT = 16 Else FORMAT = 4
          Case "PDF"
            FileExt = ".pdf"
            FORMAT = 5
          Case Else 'Word doc
            FileExt = ".doc"
            FORMAT = 3
        End Select
        Try
          rpt.ExportToDisk(FORMAT, FileName & FileExt)
          rpt.Dispose()
        Catch ex As Exception
          BCCAS.Message.Error("Произошла ошибка при формировании печатной формы СПД (181-И)." & vbNewLine & "Не удалось сформировать файл: " & vbNewLine & FileName & FileExt & vbNewLine & "Возможно, файл открыт другой программой.", ex, "Отчет " & rpt.ResourceName)
          rpt.Dispose()
        End Try
    End Select
  End Sub

  ''' <summary>
  ''' Follows the same steps as Print_SPR_CONFIRM_181I against the SPR_CONFIRM_138I report,
  ''' including the CInt conversion of the string IDs. Only the export error text differs.
  ''' </summary>
  Public Shared Sub Print_SPR_CONFIRM_138I(ByVal TypePrint As Integer, ByVal RESIDENT_ID As String, ByVal PS_ID As String, ByVal SPR_ID As String, _
                                           Optional ByVal FileName As String = "", _
                                           Optional ByVal ExportFormat As String = "", _
                                           Optional ByVal Copies As Integer = 1)
    Dim rpt As New SPR_CONFIRM_138I

#Region "Query"
    ' This main query supplies the report's primary table; the two queries below feed the
    ' sub-reports.
    Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_BY_ID", CommandType.StoredProcedure)
    cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
    cmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
    cmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
    cmd.Parameters.AddWithValue("@SPR_ID", CInt(SPR_ID))
    Dim qi As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)

    If (qi.Status <> ExecuteCommandStatus.Success) Then _
      BCCAS.Message.Error("Ошибка при формировании отчёта.", qi.Error, "") : rpt.Dispose() : Exit Sub

    qi.DT.TableName = "SPR_CONFIRM_SELECT_BY_ID"
    rpt.SetDataSource(qi.DT)
#End Region

#Region "Подписи"
    Dim cmdSign As SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_SIGN", CommandType.StoredProcedure)
    cmdSign.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
    cmdSign.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
    cmdSign.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
    cmdSign.Parameters.AddWithValue("@SPR_ID", CInt(SPR_ID))
    Dim qsign As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmdSign)
    qsign.DT.TableName = "SPR_CONFIRM_SELECT_SIGN"

    If (qsign.Status <> ExecuteCommandStatus.Success) Then _
      BCCAS.Message.Error("Ошибка при формировании отчёта.", qsign.Error, "") : rpt.Dispose() : Exit Sub
#End Region

#Region "Примечание"
    Dim cmdNote As SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_BY_ID", CommandType.StoredProcedure)
    cmdNote.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
    cmdNote.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
    cmdNote.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
    cmdNote.Parameters.AddWithValue("@SPR_ID", CInt(SPR_ID))
    Dim qnote As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmdNote)
    qnote.DT.TableName = "SPR_CONFIRM_SELECT_BY_ID"

    If (qnote.Status <> ExecuteCommandStatus.Success) Then _
      BCCAS.Message.Error("Ошибка при формировании отчёта.", qnote.Error, "") : rpt.Dispose() : Exit Sub
#End Region

#Region "ЭП"
    Dim gPath_EP As String = ""
    ' The same electronic-signature switch and path lookup are used as for the 181I form, both
    ' keyed by "SPD".
    If gPR_EP_SPD.Trim.Length > 0 Then gPath_EP = VK.CheckAndGetgPath_EP("SPD", RESIDENT_ID, PS_ID, SPR_ID, "")
#End Region

#Region "Подписи SubReports"
    ' The sub-report names must match exactly after trimming for each table to be bound.
    With rpt
      For Each rptSub As ReportDocument In .Subreports
        Select Case rptSub.Name.Trim
          Case "Подписи" : rptSub.SetDataSource(qsign.DT)
          Case "Примечание" : rptSub.SetDataSource(qnote.DT)
        End Select
      Next rptSub
    End With
#End Region

#Region "Путь к файлу логотипа"
    ' The logo uses the same SPD settings as the 181I form, so one configuration change affects
    ' both reports.
    rpt.SetParameterValue("PATH_LOG", IIf(File.Exists(gPath_LOGO_SPD) And gPR_LOGO_SPD.Trim.Length > 0, gPath_LOGO_SPD, ""))
#End Region

#Region "Установка перед печатью"
    rpt.SetParameterValue("PR_D_ACCEPT", IIf(gSPD_Fill_D_ACCEPT = True, "*", ""))
    rpt.SetParameterValue("PATH_EP", gPath_EP) ' заполняем путь к файлу ЭП
    '#Отобразить или скрыть подписи
    If blnPrint_Podpis_SPR_PD = True Then
      rpt.Section5.SectionFormat.EnableSuppress = False
    Else
      rpt.Section5.SectionFormat.EnableSuppress = True
    End If

    ' The stamp placement and the suppression list reuse the 181I object names. The 138I report
    ' design must therefore contain those same objects.
    If gPR_EP_SPD.Trim.Length > 0 Then
      Dim RPT_SUB As ReportDocument, objPic_sub As ReportObject
      RPT_SUB = rpt.Section5.ReportObjects("Subreport1").OpenSubreport("Подписи")
      objPic_sub = RPT_SUB.ReportDefinition.ReportObjects("Picture4")
      VK.GetSizeForStamp(objPic_sub, "SPD")
      If gPR_CUR_SET_SPD.Trim <> "1" Then
        RPT_SUB.ReportDefinition.ReportObjects("Picture4").Top = gTOP_SPD
        RPT_SUB.ReportDefinition.ReportObjects("Picture4").Left = gLEFT_SPD
      End If
      If gPR_NO_PODPIS_SPD.Trim.Length > 0 Then
        RPT_SUB.ReportDefinition.ReportObjects("Text3").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("Text6").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("Text40").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("Text9").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("DOLBANK1").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("FIOBANK1").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("Text4").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("Text7").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("Text8").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("Field13").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("Field12").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("DOLRES11").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("FIORES11").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("DOLRES21").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("FIORES21").ObjectFormat.EnableSuppress = True
        RPT_SUB.ReportDefinition.ReportObjects("Text78").ObjectFormat.EnableSuppress = True
      End If
    End If
#End Region

    ' Simplex is applied before output, exactly as in the 181I method.
    rpt.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex

    Select Case TypePrint
      Case 0 'viewer
        Viewer.ReportSource() = rpt
      Case 1 ' Printer
        Try
          rpt.PrintToPrinter(Copies, True, 1, 9999)
        Finally
          rpt.Dispose()
        End Try
      Case 2
        Dim FileExt As String, FORMAT As Integer
        Select Case ExportFormat.ToUpper
          Case "XLS"
            FileExt = "." & VK.ExcelExt
            If VK.ExcelExt = "xlsx" Then FORMAT = 16 Else FORMAT = 4
          Case "PDF"
            FileExt = ".pdf"
            FORMAT = 5
          Case Else 'Word doc
            FileExt = ".doc"
            FORMAT = 3
        End Select
        Try
          ' On success the report is disposed here. On failure the Catch shows the message using
          ' ResourceName and then disposes.
          rpt.ExportToDisk(FORMAT, FileName & FileExt)
          rpt.Dispose()
        Catch ex As Exception
          BCCAS.Message.Error("Произошла ошибка при формировании печатной формы СПД." & vbNewLine & "Не удалось сформировать файл: " & vbNewLine & FileName & FileExt & vbNewLine & "Возможно, файл открыт другой программой.", ex, "Отчет " & rpt.ResourceName)
          rpt.Dispose()
        End Try
    End Select

  End Sub


End Class

' Builds two variants of one Crystal Reports form from the same stored-procedure data and then
' shows, prints or exports it. Each routine runs three queries keyed by the current bank, the
' resident and the record. The main table feeds the report body, and the other two feed the
' subreports named "Подписи" and "Примечание". Shared settings (g* fields, blnPrint_Podpis_SPR_VO,
' Viewer, VK.ExcelExt) then set report parameters, section visibility and the stamp picture's
' placement. TypePrint picks the output: 0 for the viewer, 1 for the printer, 2 for a file on
' disk.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine.ReportDocument
Imports System.IO


Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' RESIDENT_ID and SPR_ID arrive as strings and each query converts them with CInt, so a
    ''' non-numeric value such as "12a" throws before any data reaches the report. FileName is a
    ''' path without extension; for example "report" with ExportFormat "pdf" becomes "report.pdf".
    ''' </summary>
    Public Shared Sub Print_SPR_VAL_OPR_181I(ByVal TypePrint As Integer, ByVal RESIDENT_ID As String, ByVal SPR_ID As String, Optional ByVal FileName As String = "", Optional ByVal ExportFormat As String = "", Optional ByVal Copies As Integer = 1)

        ' The report object is disposed in every branch below except TypePrint 0, where the viewer
        ' keeps using it.
        Dim C1 As New SPR_VAL_OPR_181I

        Dim Command As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_SELECT_BY_ID", CommandType.StoredProcedure)
        Command.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Command.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        Command.Parameters.AddWithValue("@SPR_ID", CInt(SPR_ID))
        ' A nonzero Status shows an error message, but execution continues into the table naming
        ' and binding below.
        Dim DT As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Command)
        If DT.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", DT.Error)
        End If
        ' The table is renamed after the procedure before it is bound, so the name the report sees
        ' does not depend on what ExecuteQuery assigned.
        DT.DT.TableName = "SPR_VAL_OPR_SELECT_BY_ID"

        C1.SetDataSource(DT.DT)

        ' Signature rows come from a separate procedure with the same three keys and go only to
        ' the "Подписи" subreport.
        Dim Command1 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_SELECT_SIGN", CommandType.StoredProcedure)
        Command1.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Command1.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        Command1.Parameters.AddWithValue("@SPR_ID", CInt(SPR_ID))
        Dim DT1 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Command1)
        DT1.DT.TableName = "SPR_VAL_OPR_SELECT_SIGN"
        If DT1.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", DT1.Error)
        End If

        ' The same procedure and keys as the main query are run again so the "Примечание"
        ' subreport gets its own DataTable instance rather than the one bound to the main report.
        Dim Command2 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_SELECT_BY_ID", CommandType.StoredProcedure)
        Command2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Command2.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        Command2.Parameters.AddWithValue("@SPR_ID", CInt(SPR_ID))
        Dim DT2 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Command2)
        DT2.DT.TableName = "SPR_VAL_OPR_SELECT_BY_ID"
        If DT2.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", DT2.Error)
        End If

        Dim gPath_EP As String = ""

        ' The stamp path is looked up only when gPR_EP_SVO is non-blank after trimming; otherwise
        ' PATH_EP is passed as the initial "".
        If gPR_EP_SVO.Trim.Length > 0 Then
            gPath_EP = CheckAndGetgPath_EP("SVO", RESIDENT_ID, "", "", SPR_ID)
        End If

        ' Subreports are matched by trimmed name, so a subreport with any other name gets no data
        ' source from this loop.
        For Each item As ReportDocument In C1.Subreports
            Select Case item.Name.Trim
                Case "Подписи"
                    item.SetDataSource(DT1.DT)
                Case "Примечание"
                    item.SetDataSource(DT2.DT)
            End Select
        Next

        ' The logo path is passed only when both tests hold; for example, with gPR_LOGO_SVO = "1"
        ' but no file at gPath_LOGO_SVO, PATH_LOG is "". IIf evaluates both branches, but both are
        ' plain strings here.
        C1.SetParameterValue("PATH_LOG", IIf(System.IO.File.Exists(gPath_LOGO_SVO) And gPR_LOGO_SVO.Trim.Length > 0, gPath_LOGO_SVO, ""))

        ' gSVO_Fill_D_ACCEPT becomes the text parameter "*" when true and "" when false, so the
        ' layout can test for the marker.
        C1.SetParameterValue("PR_D_ACCEPT", IIf(gSVO_Fill_D_ACCEPT, "*", ""))

        C1.SetParameterValue("PATH_EP", gPath_EP)

        ' Section5 holds the Subreport1 object used below, and it is visible exactly when
        ' blnPrint_Podpis_SPR_VO is true.
        If blnPrint_Podpis_SPR_VO Then
            C1.Section5.SectionFormat.EnableSuppress = False
        Else
            C1.Section5.SectionFormat.EnableSuppress = True
        End If

        'PATH_LOG -быть дожно только если существует
        If gPR_EP_SVO.Trim.Length > 0 Then

            ' The object name "Subreport1" and the subreport name "Подписи" must both match the
            ' layout, or the cast and open fail.
            Dim sub1 As ReportDocument = CType(C1.Section5.ReportObjects.Item("Subreport1"), SubreportObject).OpenSubreport("Подписи")
            Dim ReportObj1 As ReportObject = sub1.ReportDefinition.ReportObjects("Picture4")
            ' Picture4 is handed to GetSizeForStamp with the "SVO" key before any repositioning,
            ' so the coordinates below are applied after that call.
            GetSizeForStamp(ReportObj1, "SVO")

            ' Unless the trimmed flag equals exactly "1", Picture4 is moved to gTOP_SVO and
            ' gLEFT_SVO; with "1" it keeps the position it has after GetSizeForStamp.
            If gPR_CUR_SET_SVO.Trim <> "1" Then
                sub1.ReportDefinition.ReportObjects("Picture4").Top = gTOP_SVO
                sub1.ReportDefinition.ReportObjects("Picture4").Left = gLEFT_SVO
            End If

            ' Because this sits inside the gPR_EP_SVO check, a non-blank gPR_NO_PODPIS_SVO hides
            ' these sixteen signature-block objects only when a stamp is configured. Every name
            ' must exist in the "Подписи" subreport layout.
            If gPR_NO_PODPIS_SVO.Trim.Length > 0 Then
                sub1.ReportDefinition.ReportObjects("Text3").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("Text6").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("Text40").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("Text1").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("DOLBANK1").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("FIOBANK1").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("Text4").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("Text7").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("Text8").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("Field13").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("Field12").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("DOLRES11").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("FIORES11").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("DOLRES21").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("FIORES21").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("Text78").ObjectFormat.EnableSuppress = True
            End If
        End If

        ' Duplex is forced to single-sided for every output type, after all data and layout
        ' changes are made.
        C1.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex


        Select Case TypePrint

            Case 0
                ' The report is not disposed here because the viewer holds it as its source.
                Viewer.ReportSource = C1
            Case 1
                Try
                    ' This prints Copies collated copies of pages 1 through 9999, which in
                    ' practice is the whole report. Finally disposes the report even when printing
                    ' throws, and the exception still propagates to the caller.
                    C1.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    C1.Dispose()
                End Try
            Case 2
                Dim ExportFileExt As String
                Dim ExportFormatA As ExportFormatType
                ' The match ignores case. "XLS" takes its extension from VK.ExcelExt and uses
                ' ExcelWorkbook only when that is exactly "xlsx", otherwise the older Excel
                ' format. "PDF" gives .pdf. Anything else, including the default "", gives a Word
                ' .doc.
                Select Case ExportFormat.ToUpper
                    Case "XLS"
                        ExportFileExt = "." & VK.ExcelExt
                        ExportFormatA = If(VK.ExcelExt = "xlsx", ExportFormatType.ExcelWorkbook, ExportFormatType.Excel)
                    Case "PDF"
                        ExportFileExt = ".pdf"
                        ExportFormatA = ExportFormatType.PortableDocFormat
                    Case Else
                        ExportFileExt = ".doc"
                        ExportFormatA = ExportFormatType.WordForWindows
                End Select

                Try
                    C1.ExportToDisk(ExportFormatA, FileName & ExportFileExt)
                    ' On success the report is disposed right after the file is written.
                    C1.Dispose()

                Catch ex As Exception
                    ' The message reads C1.ResourceName, so it must run before the Dispose below.
                    ' The exception is shown to the user and not rethrown.
                    BCCAS.Message.Error("Произошла ошибка при сохранении печатной формы СВО (АСВКБ с учетом 181-И)." & vbNewLine &
                                  "Не удалось сформировать файл: " + vbNewLine +
                                  FileName & ExportFileExt + vbNewLine +
                                  "Возможно, файл открыт другой программой.", ex,
                                  "Отчет " & C1.ResourceName)
                    C1.Dispose()
                End Try
            Case Else
                ' An unknown TypePrint produces no output and only releases the report.
                C1.Dispose()
        End Select

    End Sub

    ''' <summary>
    ''' Follows the same steps as Print_SPR_VAL_OPR_181I, with the same queries, parameters, stamp
    ''' handling and TypePrint branches. It differs only in the report class it fills and in the
    ''' export error text, so changes to one routine usually need the same change in the other.
    ''' </summary>
    Public Shared Sub Print_SPR_VAL_OPR_138I_3865U(ByVal TypePrint As Integer, ByVal RESIDENT_ID As String, ByVal SPR_ID As String, Optional ByVal FileName As String = "", Optional ByVal ExportFormat As String = "", Optional ByVal Copies As Integer = 1)

        Dim C1 As New SPR_VAL_OPR_138I_3865U

        Dim Command As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_SELECT_BY_ID", CommandType.StoredProcedure)
        Command.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Command.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        Command.Parameters.AddWithValue("@SPR_ID", CInt(SPR_ID))
        ' A failed query is reported but not stopped, so the DataTable is still renamed and bound
        ' afterwards.
        Dim DT As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Command)
        If DT.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", DT.Error)
        End If
        DT.DT.TableName = "SPR_VAL_OPR_SELECT_BY_ID"

        C1.SetDataSource(DT.DT)

        Dim Command1 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_SELECT_SIGN", CommandType.StoredProcedure)
        Command1.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Command1.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        Command1.Parameters.AddWithValue("@SPR_ID", CInt(SPR_ID))
        Dim DT1 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Command1)
        DT1.DT.TableName = "SPR_VAL_OPR_SELECT_SIGN"
        If DT1.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", DT1.Error)
        End If

        ' A second run of the main procedure supplies a separate table for the "Примечание"
        ' subreport.
        Dim Command2 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_SELECT_BY_ID", CommandType.StoredProcedure)
        Command2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Command2.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        Command2.Parameters.AddWithValue("@SPR_ID", CInt(SPR_ID))
        Dim DT2 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Command2)
        DT2.DT.TableName = "SPR_VAL_OPR_SELECT_BY_ID"
        If DT2.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", DT2.Error)
        End If

        Dim gPath_EP As String = ""

        ' The stamp path stays "" unless gPR_EP_SVO is non-blank.
        If gPR_EP_SVO.Trim.Length > 0 Then
            gPath_EP = CheckAndGetgPath_EP("SVO", RESIDENT_ID, "", "", SPR_ID)
        End If

        For Each item As ReportDocument In C1.Subreports
            Select Case item.Name.Trim
                Case "Подписи"
                    item.SetDataSource(DT1.DT)
                Case "Примечание"
                    item.SetDataSource(DT2.DT)
            End Select
        Next

        ' PATH_LOG gets the logo path only when the file exists and gPR_LOGO_SVO is non-blank.
        C1.SetParameterValue("PATH_LOG", IIf(System.IO.File.Exists(gPath_LOGO_SVO) And gPR_LOGO_SVO.Trim.Length > 0, gPath_LOGO_SVO, ""))

        C1.SetParameterValue("PR_D_ACCEPT", IIf(gSVO_Fill_D_ACCEPT, "*", ""))

        C1.SetParameterValue("PATH_EP", gPath_EP)

        If blnPrint_Podpis_SPR_VO Then
            C1.Section5.SectionFormat.EnableSuppress = False
        Else
            C1.Section5.SectionFormat.EnableSuppress = True
        End If

        'PATH_LOG -быть дожно только если существует
        If gPR_EP_SVO.Trim.Length > 0 Then

            ' Opens the "Подписи" subreport through the Subreport1 object in Section5; both names
            ' must exist in this report class too.
            Dim sub1 As ReportDocument = CType(C1.Section5.ReportObjects.Item("Subreport1"), SubreportObject).OpenSubreport("Подписи")
            Dim ReportObj1 As ReportObject = sub1.ReportDefinition.ReportObjects("Picture4")
            GetSizeForStamp(ReportObj1, "SVO")

            ' Any trimmed value other than "1" overrides Picture4's position with gTOP_SVO and
            ' gLEFT_SVO.
            If gPR_CUR_SET_SVO.Trim <> "1" Then
                sub1.ReportDefinition.ReportObjects("Picture4").Top = gTOP_SVO
                sub1.ReportDefinition.ReportObjects("Picture4").Left = gLEFT_SVO
            End If

            ' These objects are hidden only when both gPR_EP_SVO and gPR_NO_PODPIS_SVO are
            ' non-blank.
            If gPR_NO_PODPIS_SVO.Trim.Length > 0 Then
                sub1.ReportDefinition.ReportObjects("Text3").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("Text6").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("Text40").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("Text1").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("DOLBANK1").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("FIOBANK1").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("Text4").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("Text7").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("Text8").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("Field13").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("Field12").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("DOLRES11").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("FIORES11").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("DOLRES21").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("FIORES21").ObjectFormat.EnableSuppress = True
                sub1.ReportDefinition.ReportObjects("Text78").ObjectFormat.EnableSuppress = True
            End If
        End If

        C1.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex

        Select Case TypePrint

            Case 0
                Viewer.ReportSource = C1
            Case 1
                Try
                    ' Pages 1 through 9999 are printed collated, and the report is disposed
                    ' whether or not printing succeeds.
                    C1.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    C1.Dispose()
                End Try
            Case 2
                Dim ExportFileExt As String
                Dim ExportFormatA As ExportFormatType
                ' The format choice matches the first routine: XLS follows VK.ExcelExt, PDF gives
                ' .pdf, and anything else gives Word .doc.
                Select Case ExportFormat.ToUpper
                    Case "XLS"
                        ExportFileExt = "." & VK.ExcelExt
                        ExportFormatA = If(VK.ExcelExt = "xlsx", ExportFormatType.ExcelWorkbook, ExportFormatType.Excel)
                    Case "PDF"
                        ExportFileExt = ".pdf"
                        ExportFormatA = ExportFormatType.PortableDocFormat
                    Case Else
                        ExportFileExt = ".doc"
                        ExportFormatA = ExportFormatType.WordForWindows
                End Select

                Try
                    C1.ExportToDisk(ExportFormatA, FileName & ExportFileExt)
                    C1.Dispose()

                Catch ex As Exception
                    ' ResourceName is read for the message before the report is disposed on the
                    ' next statement.
                    BCCAS.Message.Error("Произошла ошибка при сохранении печатной формы СВО (138-И с учетом 3865-У)." & vbNewLine &
                                  "Не удалось сформировать файл: " + vbNewLine +
                                  FileName & ExportFileExt + vbNewLine +
                                  "Возможно, файл открыт другой программой.", ex,
                                  "Отчет " & C1.ResourceName)
                    C1.Dispose()
                End Try
            Case Else
                ' Any TypePrint other than 0, 1 or 2 just releases the report without output.
                C1.Dispose()
        End Select

    End Sub

End Class

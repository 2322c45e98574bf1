' Builds and outputs the contract form printout for one resident and contract record, unless the
' record's closing date (or, for an open record, the current base date) falls on or after
' 01.10.2022; in that case the work is handed to Print_VBK_CONTRAKT_181I_172U_6062U. Otherwise it
' runs a fixed series of stored procedures, binds the first result to the main report and the rest
' to subreports chosen by name, then fills the report parameters from the shared [GLOBAL] settings
' and the caller's arguments. Footer objects and sections are hidden or shown according to those
' settings. The finished report is then shown in the viewer, printed or exported to disk,
' depending on TypePrint.
Imports System.Data.SqlClient
Imports System.IO
Imports BCCAS
Imports BCCAS.Convert
Imports BCCAS.Security
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

#Region "Отчет Печатная форма контракт 181-И-172-У"

    ''' <summary>
    ''' RESIDENT_ID and PS_ID arrive as strings but are converted with CInt/CType throughout, so
    ''' each must hold an integer. Copies is used only when printing, and FileName and ExportFormat
    ''' only when exporting. Npp, N_PS, INFO_DATE and INFO_RESULT only feed report parameters. PrR1
    ''' hides a group of report footer sections.
    ''' </summary>
    Public Shared Sub Print_VBK_CONTRAKT_181I_172U(ByVal TypePrint As Integer, ByVal RESIDENT_ID As String, ByVal PS_ID As String,
                                 ByVal FileName As String, ByVal ExportFormat As String, ByVal Npp As Integer, ByVal N_PS As String, ByVal INFO_DATE As String, ByVal INFO_RESULT As Integer, Optional ByVal Copies As Integer = 1,
                                 Optional ByVal PrR1 As Boolean = False)
        '0 - просмотр ; 1 - печать, 2 - в файл
        Dim strD_CLOSE As String = VK.Read_PS_REKV_by_ID(CInt(RESIDENT_ID), CInt(PS_ID), "D_CLOSE")
        ' A blank D_CLOSE means the record has no closing date, so the application's base date
        ' decides which layout is used.
        If strD_CLOSE.Trim.Length = 0 Then
            ' Example: with no closing date and a base date of 05.10.2022, the comparison is on or
            ' after 01.10.2022, so the newer variant is called and nothing below runs.
            If Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) >= Common.FormatDateForEqual("01.10.2022") Then
                Print_VBK_CONTRAKT_181I_172U_6062U(TypePrint, RESIDENT_ID, PS_ID,
                                 FileName, ExportFormat, Npp, N_PS, INFO_DATE, INFO_RESULT, Copies, PrR1)
                Exit Sub
            End If
        Else
            ' A non-empty D_CLOSE must be parseable by CDate. Example: a D_CLOSE of 15.09.2022 is
            ' before the cutoff, so execution continues with this older layout.
            If Common.FormatDateForEqual(Format(CDate(strD_CLOSE), "dd.MM.yyyy")) >= Common.FormatDateForEqual("01.10.2022") Then
                Print_VBK_CONTRAKT_181I_172U_6062U(TypePrint, RESIDENT_ID, PS_ID,
                                 FileName, ExportFormat, Npp, N_PS, INFO_DATE, INFO_RESULT, Copies, PrR1)
                Exit Sub
            End If
        End If


        ' The report is created before any query runs, so every failure branch below must dispose
        ' it before leaving.
        Dim rptdoc = New VBK_CONTRACT_181I_172U()


        ' Every query below is keyed by the current bank plus the resident and contract ids. The
        ' later ones also pass the base date as @D_CALC.
        Dim cmdPS_SELECT_PRINT = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        cmdPS_SELECT_PRINT.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdPS_SELECT_PRINT.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmdPS_SELECT_PRINT.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        Dim QueryInfoPS_SELECT_PRINT As ExecuteQueryInfo = Sql.ExecuteQuery(cmdPS_SELECT_PRINT)
        ' On any status other than Executed, the error is shown and the method stops. No partial
        ' report is shown, printed or exported.
        If QueryInfoPS_SELECT_PRINT.Status <> ExecuteCommandStatus.Executed Then
            Message.Error("Ошибка при формировании отчёта.", QueryInfoPS_SELECT_PRINT.Error)
            rptdoc.Dispose()
            Exit Sub
        End If
        ' The result table is given the procedure's name before it becomes the main report's data
        ' source.
        QueryInfoPS_SELECT_PRINT.DT.TableName = "PS_SELECT_PRINT"

        ' Only the main report is bound here. The remaining results are kept in locals until the
        ' subreport loop binds them.
        rptdoc.SetDataSource(QueryInfoPS_SELECT_PRINT.DT)


        ' This result feeds subreport section 2 (non-resident details).
        Dim cmdPS_SELECT_PRINT_1 = BCCAS.Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)
        cmdPS_SELECT_PRINT_1.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdPS_SELECT_PRINT_1.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmdPS_SELECT_PRINT_1.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        Dim QueryInfoPS_SELECT_PRINT_1 As ExecuteQueryInfo = Sql.ExecuteQuery(cmdPS_SELECT_PRINT_1)
        If QueryInfoPS_SELECT_PRINT_1.Status <> ExecuteCommandStatus.Executed Then
            Message.Error("Ошибка при формировании отчёта.", QueryInfoPS_SELECT_PRINT_1.Error)
            rptdoc.Dispose() : Exit Sub
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim cmdPS_SELECT_PRINT_4 = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_PEREVOD_SELECT", CommandType.StoredProcedure)
        ' This result feeds section 4 (registration, transfer and removal of the contract).
        cmdPS_SELECT_PRINT_4.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdPS_SELECT_PRINT_4.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmdPS_SELECT_PRINT_4.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        Dim QueryInfoPS_SELECT_PRINT_4 As ExecuteQueryInfo = Sql.ExecuteQuery(cmdPS_SELECT_PRINT_4)
        If QueryInfoPS_SELECT_PRINT_4.Status <> ExecuteCommandStatus.Executed Then
            Message.Error("Ошибка при формировании отчёта.", QueryInfoPS_SELECT_PRINT_4.Error)
            rptdoc.Dispose() : Exit Sub
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim cmdPS_MOD_138I_1 = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_MOD_SELECT_PRINT_138I", CommandType.StoredProcedure)
        ' This result feeds section 5 (changes to section I). It is evaluated as of the base date.
        cmdPS_MOD_138I_1.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdPS_MOD_138I_1.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmdPS_MOD_138I_1.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        cmdPS_MOD_138I_1.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim QueryInfo_PS_MOD_138I_1 As ExecuteQueryInfo = Sql.ExecuteQuery(cmdPS_MOD_138I_1)
        If QueryInfo_PS_MOD_138I_1.Status <> ExecuteCommandStatus.Executed Then
            Message.Error("Ошибка при формировании отчёта.", QueryInfo_PS_MOD_138I_1.Error)
            rptdoc.Dispose() : Exit Sub
        End If


        ' The same procedure as the main report is run again to get a separate table for section
        ' 8. One DataTable is not shared between the main report and that subreport.
        Dim cmdPS_SELECT_PRINT_2 = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        cmdPS_SELECT_PRINT_2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdPS_SELECT_PRINT_2.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmdPS_SELECT_PRINT_2.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        Dim QueryInfo_PS_SELECT_PRINT_2 As ExecuteQueryInfo = Sql.ExecuteQuery(cmdPS_SELECT_PRINT_2)
        If QueryInfo_PS_SELECT_PRINT_2.Status <> ExecuteCommandStatus.Executed Then
            Message.Error("Ошибка при формировании отчёта.", QueryInfo_PS_SELECT_PRINT_2.Error)
            rptdoc.Dispose() : Exit Sub
        End If

        '--------------------------------------------------------------------------------------------------------------------------

        Dim cmdCRP_VBK_OPLATA_138 = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_OPLATA_138", CommandType.StoredProcedure)
        ' This result feeds "Раздел II." and is computed as of the base date.
        cmdCRP_VBK_OPLATA_138.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdCRP_VBK_OPLATA_138.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmdCRP_VBK_OPLATA_138.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        cmdCRP_VBK_OPLATA_138.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim QueryInfo_CRP_VBK_OPLATA_138 As ExecuteQueryInfo = Sql.ExecuteQuery(cmdCRP_VBK_OPLATA_138)
        If QueryInfo_CRP_VBK_OPLATA_138.Status <> ExecuteCommandStatus.Executed Then
            Message.Error("Ошибка при формировании отчёта.", QueryInfo_CRP_VBK_OPLATA_138.Error)
            rptdoc.Dispose() : Exit Sub
        End If

        Dim cmdCRP_VBK_CONFIRM_138 = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_138", CommandType.StoredProcedure)
        cmdCRP_VBK_CONFIRM_138.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdCRP_VBK_CONFIRM_138.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmdCRP_VBK_CONFIRM_138.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        ' @PR_N_RAZDEL_VBK = "1" selects the rows bound to "Раздел III.I".
        cmdCRP_VBK_CONFIRM_138.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", "1")
        cmdCRP_VBK_CONFIRM_138.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim QueryInfo_CRP_VBK_CONFIRM = Sql.ExecuteQuery(cmdCRP_VBK_CONFIRM_138)
        If QueryInfo_CRP_VBK_CONFIRM.Status <> ExecuteCommandStatus.Executed Then
            Message.Error("Ошибка при формировании отчёта.", QueryInfo_CRP_VBK_CONFIRM.Error)
            rptdoc.Dispose() : Exit Sub
        End If

        Dim cmdCRP_VBK_CONFIRM_1 = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_138", CommandType.StoredProcedure)
        cmdCRP_VBK_CONFIRM_1.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdCRP_VBK_CONFIRM_1.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmdCRP_VBK_CONFIRM_1.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        ' The same procedure with @PR_N_RAZDEL_VBK = "2" supplies "Раздел III.II". Only this
        ' argument differs from the previous call.
        cmdCRP_VBK_CONFIRM_1.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", "2")
        cmdCRP_VBK_CONFIRM_1.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim QueryInfo_CRP_VBK_CONFIRM_1 = Sql.ExecuteQuery(cmdCRP_VBK_CONFIRM_1)
        If QueryInfo_CRP_VBK_CONFIRM_1.Status <> ExecuteCommandStatus.Executed Then
            Message.Error("Ошибка при формировании отчёта.", QueryInfo_CRP_VBK_CONFIRM_1.Error)
            rptdoc.Dispose() : Exit Sub
        End If

        Dim cmdVIOLATIONS_VBK_IV_I_SELECT = BCCAS.Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_IV_I_SELECT", CommandType.StoredProcedure)
        ' This result feeds "Раздел IV.I.".
        cmdVIOLATIONS_VBK_IV_I_SELECT.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdVIOLATIONS_VBK_IV_I_SELECT.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmdVIOLATIONS_VBK_IV_I_SELECT.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        cmdVIOLATIONS_VBK_IV_I_SELECT.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim QueryInfo_VIOLATIONS_VBK_IV_I_SELECT = Sql.ExecuteQuery(cmdVIOLATIONS_VBK_IV_I_SELECT)
        If QueryInfo_VIOLATIONS_VBK_IV_I_SELECT.Status <> ExecuteCommandStatus.Executed Then
            Message.Error("Ошибка при формировании отчёта.", QueryInfo_VIOLATIONS_VBK_IV_I_SELECT.Error)
            rptdoc.Dispose() : Exit Sub
        End If

        Dim cmdVIOLATIONS_VBK_IV_II_SELECT = BCCAS.Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_IV_II_SELECT", CommandType.StoredProcedure)
        ' This result feeds "Раздел IV.II.".
        cmdVIOLATIONS_VBK_IV_II_SELECT.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdVIOLATIONS_VBK_IV_II_SELECT.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmdVIOLATIONS_VBK_IV_II_SELECT.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        cmdVIOLATIONS_VBK_IV_II_SELECT.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim QueryInfo_VIOLATIONS_VBK_IV_II_SELECT = Sql.ExecuteQuery(cmdVIOLATIONS_VBK_IV_II_SELECT)
        If QueryInfo_VIOLATIONS_VBK_IV_II_SELECT.Status <> ExecuteCommandStatus.Executed Then
            Message.Error("Ошибка при формировании отчёта.", QueryInfo_VIOLATIONS_VBK_IV_II_SELECT.Error)
            rptdoc.Dispose() : Exit Sub
        End If

        Dim cmdPS_SALDO = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SALDO_138", CommandType.StoredProcedure)
        ' The saldo result feeds "Раздел V.". It is the last query, so reaching the loop means all
        ' ten calls succeeded.
        cmdPS_SALDO.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdPS_SALDO.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmdPS_SALDO.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        cmdPS_SALDO.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim QueryInfo_PS_SALDO As ExecuteQueryInfo = Sql.ExecuteQuery(cmdPS_SALDO)


        If QueryInfo_PS_SALDO.Status <> ExecuteCommandStatus.Executed Then
            Message.Error("Ошибка при формировании отчёта.", QueryInfo_PS_SALDO.Error)
            rptdoc.Dispose() : Exit Sub
        End If

        '------------------------------------------------------------------------------------------------------------------------------------


        Dim rpt As ReportDocument
        ' Subreports are matched by their trimmed names. A name that is renamed in the report
        ' layout no longer matches any case here and silently gets no data from this method.
        For Each rpt In rptdoc.Subreports

            ' A subreport whose name matches no case is left with whatever data source the report
            ' itself carries.
            Select Case rpt.Name.Trim

                Case "2. Реквизиты нерезидента (нерезидентов)" 'subReportPS_SELECT_PRINT_1
                    rpt.SetDataSource(QueryInfoPS_SELECT_PRINT_1.DT)
                Case "4. Сведения о постановке на учет, переводе и снятии с учета контракта" 'subReportPS_PEREVOD_SELECT
                    rpt.SetDataSource(QueryInfoPS_SELECT_PRINT_4.DT)
                Case "5. Сведения о внесении изменений в раздел I ""Учетная информация""" 'subReportPS_MOD_SELECT_PRINT_138I
                    rpt.SetDataSource(QueryInfo_PS_MOD_138I_1.DT)

                Case "8. Сведения о резиденте, которому уступаются требования (на которого переводится долг) по контракту"
                    rpt.SetDataSource(QueryInfo_PS_SELECT_PRINT_2.DT)

                Case "Раздел II."
                    rpt.SetDataSource(QueryInfo_CRP_VBK_OPLATA_138.DT)
                Case "Раздел III.I"
                    rpt.SetDataSource(QueryInfo_CRP_VBK_CONFIRM.DT)
                Case "Раздел III.II"
                    rpt.SetDataSource(QueryInfo_CRP_VBK_CONFIRM_1.DT)
                Case "Раздел IV.I." 'subReportVIOLATIONS_VBK_IV_I
                    rpt.SetDataSource(QueryInfo_VIOLATIONS_VBK_IV_I_SELECT.DT)
                Case "Раздел IV.II." 'subReportVIOLATIONS_VBK_IV_II
                    rpt.SetDataSource(QueryInfo_VIOLATIONS_VBK_IV_II_SELECT.DT)
                Case "Раздел V." 'subReportSALDO   
                    rpt.SetDataSource(QueryInfo_PS_SALDO.DT)
            End Select
        Next rpt


        ' The signatory name and position and the print toggles all come from shared [GLOBAL]
        ' settings, not from the arguments.
        rptdoc.SetParameterValue("FIO", [GLOBAL].sFIOVBK.Trim)
        rptdoc.SetParameterValue("DOL", [GLOBAL].sDOLVBK.Trim)
        rptdoc.SetParameterValue("@PRINT_NPS", [GLOBAL].blnPrint_N_PS)
        rptdoc.SetParameterValue("@PRINT_NPAGE", [GLOBAL].blnPrint_N_Page)
        rptdoc.SetParameterValue("@PRINT_TELEX", [GLOBAL].blnPrint_TELEX)
        rptdoc.SetParameterValue("PRINT_GR31_N_DOPSOGL", [GLOBAL].blnPrint_GR31VBK_N_DOPSOGL)
        ' The logo path is passed only when the file exists and the logo flag is non-blank.
        ' Otherwise an empty string is passed.
        rptdoc.SetParameterValue("PATH_LOG", IIf(File.Exists([GLOBAL].gPath_LOGO_VBK) And [GLOBAL].gPR_LOGO_VBK.Trim.Length > 0, [GLOBAL].gPath_LOGO_VBK, ""))

        Dim sPath_EP As String = ""
        ' The stamp path is looked up only when the stamp setting is non-blank. Otherwise PATH_EP
        ' stays an empty string.
        If [GLOBAL].gPR_EP_VBK.Trim.Length > 0 Then
            sPath_EP = VK.CheckAndGetgPath_EP("VBK", RESIDENT_ID, PS_ID, "", "")
        End If

        rptdoc.SetParameterValue("PATH_EP", sPath_EP)
        Dim tDate As String = Format(Common.gBaseDate, "dd.MM.yyyy")
        ' The configured signature date replaces the base date only when signature printing is on
        ' and that date is non-blank. Either way the value must be in dd.MM.yyyy form.
        If [GLOBAL].blnPrint_Podpis_VBK And [GLOBAL].sDATEVBK.Trim.Length > 0 Then
            tDate = [GLOBAL].sDATEVBK.Trim
        End If
        ' The date parameter receives a parsed date, not the text, so a malformed sDATEVBK would
        ' surface here.
        rptdoc.SetParameterValue("DATE", BCCAS.Convert.Date.FromString(tDate, "dd.MM.yyyy"))
        rptdoc.SetParameterValue("NPP", Npp.ToString)
        rptdoc.SetParameterValue("N_PS", N_PS)
        rptdoc.SetParameterValue("INFO_DATE", INFO_DATE)
        ' Only INFO_RESULT = 1 prints the upper-cased "requirements met" text. Every other value,
        ' including 0 or 2, prints "not met".
        rptdoc.SetParameterValue("INFO_RESULT", IIf(INFO_RESULT = 1, "требования соблюдены".ToUpper, "требования не соблюдены".ToUpper))

        ' The stamp picture Picture4 is sized by VK.GetSizeForStamp and, unless custom placement
        ' is set, repositioned. This all happens only when the stamp setting is non-blank.
        If [GLOBAL].gPR_EP_VBK.Trim.Length > 0 Then
            Dim ro As ReportObject = rptdoc.PageFooterSection2.ReportObjects.Item("Picture4")
            VK.GetSizeForStamp(ro, "VBK")

            ' When gPR_CUR_SET_VBK is "1" the picture keeps its position from the layout. Any
            ' other value moves it to the configured gTOP_VBK/gLEFT_VBK.
            If [GLOBAL].gPR_CUR_SET_VBK.Trim = "1" Then
            Else
                rptdoc.PageFooterSection2.ReportObjects.Item("Picture4").Top = [GLOBAL].gTOP_VBK
                rptdoc.PageFooterSection2.ReportObjects.Item("Picture4").Left = [GLOBAL].gLEFT_VBK
            End If

            ' A non-blank gPR_NO_PODPIS_VBK hides the signature block objects (box, labels,
            ' position, name, line and date) so only the stamp remains in the footer.
            If [GLOBAL].gPR_NO_PODPIS_VBK.Trim.Length > 0 Then
                rptdoc.PageFooterSection2.ReportObjects.Item("Box6").ObjectFormat.EnableSuppress = True
                rptdoc.PageFooterSection2.ReportObjects.Item("Text3").ObjectFormat.EnableSuppress = True
                rptdoc.PageFooterSection2.ReportObjects.Item("Text6").ObjectFormat.EnableSuppress = True
                rptdoc.PageFooterSection2.ReportObjects.Item("DOL1").ObjectFormat.EnableSuppress = True
                rptdoc.PageFooterSection2.ReportObjects.Item("Text40").ObjectFormat.EnableSuppress = True
                rptdoc.PageFooterSection2.ReportObjects.Item("FIO1").ObjectFormat.EnableSuppress = True
                rptdoc.PageFooterSection2.ReportObjects.Item("Line8").ObjectFormat.EnableSuppress = True
                rptdoc.PageFooterSection2.ReportObjects.Item("Text78").ObjectFormat.EnableSuppress = True
                rptdoc.PageFooterSection2.ReportObjects.Item("Text80").ObjectFormat.EnableSuppress = True
                rptdoc.PageFooterSection2.ReportObjects.Item("DATE1").ObjectFormat.EnableSuppress = True
            End If
        End If
        ' This runs after the stamp settings. When signature printing is off, the whole footer
        ' section is suppressed, which also hides the stamp configured above.
        If [GLOBAL].blnPrint_Podpis_VBK = True Then
            rptdoc.PageFooterSection2.SectionFormat.EnableSuppress = False
        Else
            rptdoc.PageFooterSection2.SectionFormat.EnableSuppress = True
        End If

        'PrR1
        If PrR1 Then
            ' PrR1 suppresses these seven report footer sections together. The other footer
            ' sections are unaffected.
            rptdoc.ReportFooterSection2.SectionFormat.EnableSuppress = True
            rptdoc.ReportFooterSection3.SectionFormat.EnableSuppress = True
            rptdoc.ReportFooterSection13.SectionFormat.EnableSuppress = True
            rptdoc.ReportFooterSection5.SectionFormat.EnableSuppress = True
            rptdoc.ReportFooterSection4.SectionFormat.EnableSuppress = True
            rptdoc.ReportFooterSection6.SectionFormat.EnableSuppress = True
            rptdoc.ReportFooterSection7.SectionFormat.EnableSuppress = True
        End If

        ' The duplex flag is inverted into the numeric value the report's print options take: 1
        ' when duplex is off and 0 when it is on.
        If Not [GLOBAL].blnPrintDuplex Then
            rptdoc.PrintOptions.PrinterDuplex = 1
        Else
            rptdoc.PrintOptions.PrinterDuplex = 0
        End If

        ' The report is disposed after printing or exporting. In view mode it is kept, because the
        ' viewer still holds it as its source. Any other TypePrint value produces no output.
        Select Case TypePrint
            Case Is = 0
                ' The report is handed to the shared Viewer and left undisposed so it can still be
                ' displayed.
                Viewer.ReportSource = rptdoc
            Case Is = 1
                Try
                    ' This prints the Copies count with collation over pages 1 to 9999, which in
                    ' practice covers the whole report. Finally disposes the report even if
                    ' printing throws.
                    rptdoc.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    rptdoc.Dispose()
                End Try
            Case Is = 2
                ' The export format is matched case-insensitively. Anything other than XLS or PDF
                ' is written as a .doc file.
                Select Case ExportFormat.ToUpper
                    Case "XLS"
                        Dim sExt As String = "." & VK.ExcelExt
                        Try
                            ' The extension and the numeric export format both follow VK.ExcelExt:
                            ' "xlsx" picks one format code, and any other extension picks another.
                            rptdoc.ExportToDisk(If(VK.ExcelExt = "xlsx", 16, 4), FileName & sExt)
                            rptdoc.Dispose()
                        Catch ex As Exception
                            ' A failed export is reported with the full file name and a hint that
                            ' the file may be open elsewhere, then the report is disposed. The
                            ' exception is not rethrown.
                            Message.Error("Произошла ошибка при сохранении печатной формы ВБК по контракту (181-И)." + vbNewLine + "Не удалось сформировать файл: " + vbNewLine + FileName + sExt + vbNewLine + "Возможно, файл открыт другой программой.", ex, "Отчет " + rptdoc.ResourceName.ToString)
                            rptdoc.Dispose()
                        End Try

                    Case "PDF"
                        Try
                            ' PDF export appends ".pdf" to FileName, so the caller passes the name
                            ' without an extension.
                            rptdoc.ExportToDisk(5, FileName & ".pdf")
                            rptdoc.Dispose()
                        Catch ex As Exception
                            Message.Error("Произошла ошибка при сохранении печатной формы ВБК по контракту (181-И)." + vbNewLine + "Не удалось сформировать файл: " + vbNewLine + FileName + ".pdf" + vbNewLine + "Возможно, файл открыт другой программой.", ex, "Отчет " + rptdoc.ResourceName.ToString)
                            rptdoc.Dispose()
                        End Try

                    Case Else
                        Try
                            ' The fallback export writes FileName with ".doc" appended.
                            rptdoc.ExportToDisk(3, FileName & ".doc")
                            rptdoc.Dispose()
                        Catch ex As Exception
                            Message.Error("Произошла ошибка при сохранении печатной формы ВБК по контракту (181-И)." + vbNewLine + "Не удалось сформировать файл: " + vbNewLine + FileName + ".doc" + vbNewLine + "Возможно, файл открыт другой программой.", ex, "Отчет " + rptdoc.ResourceName.ToString)
                            rptdoc.Dispose()
                        End Try

                End Select
        End Select

    End Sub

#End Region

End Class

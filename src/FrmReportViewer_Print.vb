' Builds and outputs the printed form for one PS record of a resident. It runs a fixed series of
' stored procedures, binds the first result to the main Crystal report and the others to named
' subreports, then sets report parameters and layout from module-level settings. Every query gets
' the current BANK_ID from MDI.CurrentID plus the given RESIDENT_ID and PS_ID, and several also
' get gBaseDate as @D_CALC. A failed query shows an error, disposes the report and stops before
' any later query runs. The finished report then goes to the viewer, the printer or a file on
' disk, chosen by TypePrint.
Imports System.Data.SqlClient
Imports System.IO
Imports BCCAS.Security
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmReportViewer
    Inherits Form
    ''' <summary>
    ''' RESIDENT_ID and PS_ID arrive as strings and are converted with CInt for each query, so a
    ''' non-numeric value raises an exception instead of showing the error message. Npp, N_PS,
    ''' INFO_DATE and INFO_RESULT only feed report parameters. FileName and ExportFormat are used
    ''' only when TypePrint is 2, and Copies only when it is 1.
    ''' </summary>
    Public Shared Sub Print_VBK_CONTRAKT_181I_172U_6062U(ByVal TypePrint As Integer, ByVal RESIDENT_ID As String, ByVal PS_ID As String, ByVal FileName As String, ByVal ExportFormat As String, _
                                                        ByVal Npp As Integer, ByVal N_PS As String, ByVal INFO_DATE As String, ByVal INFO_RESULT As Integer, Optional ByVal Copies As Integer = 1, Optional ByVal PrR1 As Boolean = False)
        ' The report is disposed on each early exit below. When it is sent to the viewer, it is
        ' deliberately left alive.
        Dim Rpt As New VBK_CONTRACT_181I_172U_6062U
        'Base 
        Dim cmd_Base As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        cmd_Base.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_Base.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_Base.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim q_Base As ExecuteQueryInfo = Sql.ExecuteQuery(cmd_Base)
        ' A Status other than zero means the query failed. The single-line If covers the message,
        ' the Dispose and the Exit Sub together, so the remaining queries are skipped.
        If q_Base.Status <> 0 Then BCCAS.Message.Error("Ошибка при формировании отчёта.", q_Base.Error, "") : Rpt.Dispose() : Exit Sub
        ' The table is named before binding so that it fills the main report's table of that name.
        q_Base.DT.TableName = "PS_SELECT_PRINT"
        Rpt.SetDataSource(q_Base.DT)
        '2
        Dim cmd_2 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)
        cmd_2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_2.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_2.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim q_2 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd_2)
        If q_2.Status <> 0 Then BCCAS.Message.Error("Ошибка при формировании отчёта.", q_2.Error, "") : Rpt.Dispose() : Exit Sub
        '4
        Dim cmd_4 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_PEREVOD_SELECT", CommandType.StoredProcedure)
        cmd_4.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_4.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_4.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim q_4 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd_4)
        If q_4.Status <> 0 Then BCCAS.Message.Error("Ошибка при формировании отчёта.", q_4.Error, "") : Rpt.Dispose() : Exit Sub
        '5
        Dim cmd_5 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_MOD_SELECT_PRINT_138I", CommandType.StoredProcedure)
        cmd_5.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_5.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_5.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' @D_CALC is the shared gBaseDate. The same date is the default for the printed DATE
        ' parameter further down.
        cmd_5.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim q_5 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd_5)
        If q_5.Status <> 0 Then BCCAS.Message.Error("Ошибка при формировании отчёта.", q_5.Error, "") : Rpt.Dispose() : Exit Sub
        '8
        Dim cmd_8 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        cmd_8.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_8.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_8.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim q_8 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd_8)
        If q_8.Status <> 0 Then BCCAS.Message.Error("Ошибка при формировании отчёта.", q_8.Error, "") : Rpt.Dispose() : Exit Sub
        'Раздел II.
        Dim cmd_2R As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_OPLATA_138", CommandType.StoredProcedure)
        cmd_2R.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_2R.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_2R.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmd_2R.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim q_2R As ExecuteQueryInfo = Sql.ExecuteQuery(cmd_2R)
        If q_2R.Status <> 0 Then BCCAS.Message.Error("Ошибка при формировании отчёта.", q_2R.Error, "") : Rpt.Dispose() : Exit Sub
        'Раздел III.I
        Dim cmd_3RI As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_138", CommandType.StoredProcedure)
        cmd_3RI.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_3RI.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_3RI.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmd_3RI.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", "1")
        cmd_3RI.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim q_3RI As ExecuteQueryInfo = Sql.ExecuteQuery(cmd_3RI)
        If q_3RI.Status <> 0 Then BCCAS.Message.Error("Ошибка при формировании отчёта.", q_3RI.Error, "") : Rpt.Dispose() : Exit Sub
        'Раздел III.II
        Dim cmd_3RII As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_138", CommandType.StoredProcedure)
        cmd_3RII.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_3RII.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_3RII.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmd_3RII.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", "2")
        cmd_3RII.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim q_3RII As ExecuteQueryInfo = Sql.ExecuteQuery(cmd_3RII)
        If q_3RII.Status <> 0 Then BCCAS.Message.Error("Ошибка при формировании отчёта.", q_3RII.Error, "") : Rpt.Dispose() : Exit Sub
        'Раздел IV.I
        Dim cmd_4RI As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_IV_I_SELECT", CommandType.StoredProcedure)
        cmd_4RI.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_4RI.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_4RI.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmd_4RI.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim q_4RI As ExecuteQueryInfo = Sql.ExecuteQuery(cmd_4RI)
        If q_4RI.Status <> 0 Then BCCAS.Message.Error("Ошибка при формировании отчёта.", q_4RI.Error, "") : Rpt.Dispose() : Exit Sub
        'Раздел IV.II
        Dim cmd_4RII As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_IV_II_SELECT", CommandType.StoredProcedure)
        cmd_4RII.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_4RII.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_4RII.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmd_4RII.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim q_4RII As ExecuteQueryInfo = Sql.ExecuteQuery(cmd_4RII)
        If q_4RII.Status <> 0 Then BCCAS.Message.Error("Ошибка при формировании отчёта.", q_4RII.Error, "") : Rpt.Dispose() : Exit Sub
        'Раздел V.
        Dim cmd_5R As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SALDO_138", CommandType.StoredProcedure)
        cmd_5R.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_5R.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_5R.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmd_5R.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim q_5R As ExecuteQueryInfo = Sql.ExecuteQuery(cmd_5R)
        If q_5R.Status <> 0 Then BCCAS.Message.Error("Ошибка при формировании отчёта.", q_5R.Error, "") : Rpt.Dispose() : Exit Sub
        'Заполняем подотчеты
        For Each subRep As CrystalDecisions.CrystalReports.Engine.ReportDocument In Rpt.Subreports
            Select Case subRep.Name.Trim
                Case "2. Реквизиты нерезидента (нерезидентов)"
                    subRep.SetDataSource(q_2.DT)
                Case "4. Сведения о постановке на учет, переводе и снятии с учета контракта"
                    subRep.SetDataSource(q_4.DT)
                Case "5. Сведения о внесении изменений в раздел I ""Учетная информация"""
                    subRep.SetDataSource(q_5.DT)
                Case "8. Сведения о резиденте, которому уступаются требования (на которого переводится долг) по контракту"
                    subRep.SetDataSource(q_8.DT)
                Case "Раздел II."
                    subRep.SetDataSource(q_2R.DT)
                Case "Раздел III.I"
                    subRep.SetDataSource(q_3RI.DT)
                Case "Раздел III.II"
                    subRep.SetDataSource(q_3RII.DT)
                Case "Раздел IV.I."
                    subRep.SetDataSource(q_4RI.DT)
                Case "Раздел IV.II."
                    subRep.SetDataSource(q_4RII.DT)
                Case "Раздел V."
                    subRep.SetDataSource(q_5R.DT)
            End Select
        Next
        'parameters
        Rpt.SetParameterValue("FIO", sFIOVBK.Trim)
        Rpt.SetParameterValue("DOL", sDOLVBK.Trim)
        Rpt.SetParameterValue("@PRINT_NPS", blnPrint_N_PS)
        Rpt.SetParameterValue("@PRINT_NPAGE", blnPrint_N_Page)
        Rpt.SetParameterValue("@PRINT_TELEX", blnPrint_TELEX)
        Rpt.SetParameterValue("PRINT_GR31_N_DOPSOGL", blnPrint_GR31VBK_N_DOPSOGL)
        ' The logo path is passed only when the file exists and gPR_LOGO_VBK is non-blank;
        ' otherwise an empty string is passed. Because And and IIf are used, both conditions and
        ' both branches are always evaluated.
        Rpt.SetParameterValue("PATH_LOG", IIf(File.Exists(gPath_LOGO_VBK) And gPR_LOGO_VBK.Trim.Length > 0, gPath_LOGO_VBK, ""))
        Rpt.SetParameterValue("@PRINT_TEXT", sPrint_Text)
        Dim PATH_EP As String = ""
        ' PATH_EP stays empty unless gPR_EP_VBK is non-blank. The same flag gates the Picture4 and
        ' signature-object handling below.
        If gPR_EP_VBK.Trim.Length > 0 Then
            PATH_EP = VK.CheckAndGetgPath_EP("VBK", RESIDENT_ID, PS_ID, "", "")
        End If
        Rpt.SetParameterValue("PATH_EP", PATH_EP)
        ' The date starts as gBaseDate formatted dd.MM.yyyy. It is replaced by sDATEVBK only when
        ' signatures are printed and sDATEVBK is non-blank. Either string is then parsed back with
        ' the same pattern, so sDATEVBK has to be written as dd.MM.yyyy.
        Dim sDATE As String = Format(gBaseDate, "dd.MM.yyyy")
        If blnPrint_Podpis_VBK And sDATEVBK.Trim.Length > 0 Then
            sDATE = sDATEVBK.Trim
        End If
        Rpt.SetParameterValue("DATE", BCCAS.Convert.Date.FromString(sDATE, "dd.MM.yyyy"))
        Rpt.SetParameterValue("NPP", Npp.ToString())
        Rpt.SetParameterValue("N_PS", N_PS)
        Rpt.SetParameterValue("INFO_DATE", INFO_DATE)
        ' An INFO_RESULT of exactly 1 gives the upper-cased "requirements met" text. Any other
        ' value, such as 0 or 2, gives the upper-cased "requirements not met" text.
        Rpt.SetParameterValue("INFO_RESULT", IIf(INFO_RESULT = 1, "требования соблюдены".ToUpper, "требования не соблюдены".ToUpper))
        If gPR_EP_VBK.Trim.Length > 0 Then
            ' Picture4 in page footer 2 is passed to VK.GetSizeForStamp with "VBK". Its position
            ' is then overridden unless gPR_CUR_SET_VBK is "1".
            Dim rptObj As CrystalDecisions.CrystalReports.Engine.ReportObject = Rpt.PageFooterSection2.ReportObjects("Picture4")
            VK.GetSizeForStamp(rptObj, "VBK")
            If gPR_CUR_SET_VBK.Trim <> "1" Then
                ' Top and Left of a Crystal report object are measured in twips. gTOP_VBK and
                ' gLEFT_VBK are converted with CInt, so they must hold whole numbers.
                Rpt.PageFooterSection2.ReportObjects("Picture4").Top = CInt(gTOP_VBK)
                Rpt.PageFooterSection2.ReportObjects("Picture4").Left = CInt(gLEFT_VBK)
            End If
            ' When gPR_NO_PODPIS_VBK is non-blank, ten footer objects are hidden one by one. This
            ' check sits inside the gPR_EP_VBK branch, so without that flag these objects keep
            ' their design settings.
            If gPR_NO_PODPIS_VBK.Trim.Length > 0 Then
                Rpt.PageFooterSection2.ReportObjects("Box6").ObjectFormat.EnableSuppress = True
                Rpt.PageFooterSection2.ReportObjects("Text3").ObjectFormat.EnableSuppress = True
                Rpt.PageFooterSection2.ReportObjects("Text6").ObjectFormat.EnableSuppress = True
                Rpt.PageFooterSection2.ReportObjects("DOL1").ObjectFormat.EnableSuppress = True
                Rpt.PageFooterSection2.ReportObjects("Text40").ObjectFormat.EnableSuppress = True
                Rpt.PageFooterSection2.ReportObjects("FIO1").ObjectFormat.EnableSuppress = True
                Rpt.PageFooterSection2.ReportObjects("Line8").ObjectFormat.EnableSuppress = True
                Rpt.PageFooterSection2.ReportObjects("Text78").ObjectFormat.EnableSuppress = True
                Rpt.PageFooterSection2.ReportObjects("Text80").ObjectFormat.EnableSuppress = True
                Rpt.PageFooterSection2.ReportObjects("DATE1").ObjectFormat.EnableSuppress = True
            End If
        End If

        ' Suppressing the whole page footer 2 section hides everything in it, including Picture4
        ' and the objects above, whatever their own settings.
        If blnPrint_Podpis_VBK Then
            Rpt.PageFooterSection2.SectionFormat.EnableSuppress = False
        Else
            Rpt.PageFooterSection2.SectionFormat.EnableSuppress = True
        End If

        ' PrR1 hides seven report footer sections. When PrR1 is False, nothing is set, and those
        ' sections keep their design-time suppression.
        If PrR1 Then
            Rpt.ReportFooterSection2.SectionFormat.EnableSuppress = True
            Rpt.ReportFooterSection3.SectionFormat.EnableSuppress = True
            Rpt.ReportFooterSection13.SectionFormat.EnableSuppress = True
            Rpt.ReportFooterSection5.SectionFormat.EnableSuppress = True
            Rpt.ReportFooterSection4.SectionFormat.EnableSuppress = True
            Rpt.ReportFooterSection6.SectionFormat.EnableSuppress = True
            Rpt.ReportFooterSection7.SectionFormat.EnableSuppress = True
        End If
        ' With duplex off, Simplex forces one-sided printing. Otherwise the printer's default
        ' duplex mode is used.
        If blnPrintDuplex = False Then Rpt.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex Else Rpt.PrintOptions.PrinterDuplex = PrinterDuplex.Default
        Select Case TypePrint
            Case 0
                ' The viewer holds the report as its source, so the report is not disposed here.
                Viewer.ReportSource = Rpt
            Case 1
                Try
                    ' Prints Copies collated copies of pages 1 through 9999. Finally disposes the
                    ' report even if printing throws, and the exception still leaves the method.
                    Rpt.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    Rpt.Dispose()
                End Try
            Case 2
                Dim Ext As String = ""
                Dim FExp As Integer
                ' The format match ignores case. For "XLS", VK.ExcelExt decides between the xlsx
                ' workbook type and the older Excel type. Any value other than XLS or PDF produces
                ' a Word .doc file.
                Select Case ExportFormat.ToUpper
                    Case "XLS"
                        Ext = "." & VK.ExcelExt
                        FExp = If(VK.ExcelExt = "xlsx", ExportFormatType.ExcelWorkbook, ExportFormatType.Excel)
                    Case "PDF"
                        Ext = ".pdf"
                        FExp = ExportFormatType.PortableDocFormat

                    Case Else
                        Ext = ".doc"
                        FExp = ExportFormatType.WordForWindows
                End Select
                Try
                    ' FileName is given without an extension, and the chosen extension is
                    ' appended. For example, FileName "report" with ExportFormat "pdf" writes
                    ' report.pdf.
                    Rpt.ExportToDisk(FExp, FileName & Ext)
                    Rpt.Dispose()
                Catch ex As Exception
                    ' Rpt.ResourceName is read for this message before the report is disposed on
                    ' the next line, so the order of these two steps matters.
                    BCCAS.Message.Error("Произошла ошибка при сохранении печатной формы ВБК по контракту (181-И)." & vbCrLf & _
                                  "Не удалось сформировать файл: " & vbCrLf & FileName & Ext & vbCrLf & _
                                  "Возможно, файл открыт другой программой.", ex, "Отчет " & Rpt.ResourceName)
                    Rpt.Dispose()
                End Try
        End Select
    End Sub
End Class

' Builds a printable credit-contract report of type VBK_KREDIT_181I_6062U for one resident and one
' PS record, then shows it in the viewer, prints it or exports it to a file. Each of the stored
' procedures is run with the same bank, resident and PS identifiers. The first result feeds the
' main report, and the others are attached to subreports by name. Shared settings then fill report
' parameters and shape the signature and stamp footer. If any query fails, an error message is
' shown, the report is disposed and the method exits before any output is produced.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports BCCAS.Security
Imports System.IO

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

#Region " BKI REPORT"
    ''' <summary>
    ''' TypePrint picks the output: 0 hands the report to Viewer, 1 prints it and 2 exports it to
    ''' FileName plus an extension chosen from ExportFormat. Copies is used only for printing. When
    ''' PrR1 is True, five report-footer sections are suppressed. RESIDENT_ID and PS_ID arrive as
    ''' strings and are converted with CType before each query, so non-numeric text raises an
    ''' exception instead of reaching the error-message branches.
    ''' </summary>
    Public Shared Sub Print_VBK_KREDIT_181I_6062U(ByVal TypePrint As Integer, ByVal RESIDENT_ID As String, ByVal PS_ID As String, ByVal FileName As String, ByVal ExportFormat As String, Optional ByVal Copies As Integer = 1, Optional ByVal PrR1 As Boolean = False)
        ' The report is created before any query runs, so every failure branch below must dispose
        ' it before leaving.
        Dim Report As New VBK_KREDIT_181I_6062U

        ' Main data source for the report body; its table is renamed before binding, while the
        ' subreport tables below keep the names the query layer gives them.
        Dim cmd1 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        cmd1.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd1.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmd1.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        Dim exq1 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd1)
        ' Same failure pattern for every query: show the message with the query error, dispose the
        ' report, stop.
        If exq1.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", exq1.Error, "")
            Report.Dispose() : Exit Sub
        End If
        exq1.DT.TableName = "PS_SELECT_PRINT"

        Report.SetDataSource(exq1.DT)

        ' Results from here on are held in exq2 to exq14 and bound only in the subreport loop, so
        ' every query must succeed before any subreport gets data.
        Dim cmd2 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)
        cmd2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd2.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmd2.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        Dim exq2 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd2)
        If exq2.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", exq2.Error, "")
            Report.Dispose() : Exit Sub
        End If

        Dim cmd3 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_KR_TRANSH", CommandType.StoredProcedure)
        cmd3.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd3.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmd3.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        Dim exq3 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd3)
        If exq3.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", exq3.Error, "")
            Report.Dispose() : Exit Sub
        End If


        Dim cmd4 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_PEREVOD_SELECT", CommandType.StoredProcedure)
        cmd4.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd4.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmd4.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        Dim exq4 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd4)
        If exq4.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", exq4.Error, "")
            Report.Dispose() : Exit Sub
        End If

        Dim cmd5 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_MOD_SELECT_PRINT_138I", CommandType.StoredProcedure)
        cmd5.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd5.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmd5.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        ' D_CALC uses gBaseDate, the same base date that later supplies the default printed date.
        cmd5.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim exq5 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd5)
        If exq5.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", exq5.Error, "")
            Report.Dispose() : Exit Sub
        End If

        Dim cmd7 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_GRAF_VOZV_SELECT", CommandType.StoredProcedure)
        cmd7.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd7.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmd7.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        Dim exq7 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd7)
        If exq7.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", exq7.Error, "")
            Report.Dispose() : Exit Sub
        End If

        Dim cmd8 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.ZAIM_SELECT", CommandType.StoredProcedure)
        cmd8.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd8.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmd8.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        Dim exq8 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd8)
        If exq8.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", exq8.Error, "")
            Report.Dispose() : Exit Sub
        End If

        ' Runs the same procedure and arguments as cmd1 again, giving the subreport "9." its own
        ' separate table instead of sharing exq1.DT.
        Dim cmd9 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        cmd9.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd9.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmd9.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        Dim exq9 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd9)
        If exq9.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", exq9.Error, "")
            Report.Dispose() : Exit Sub
        End If

        Dim cmd10 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_OPLATA_138", CommandType.StoredProcedure)
        cmd10.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd10.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmd10.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        cmd10.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim exq10 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd10)
        If exq10.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", exq10.Error, "")
            Report.Dispose() : Exit Sub
        End If

        Dim cmd11 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_138", CommandType.StoredProcedure)
        cmd11.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd11.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmd11.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        cmd11.Parameters.AddWithValue("@D_CALC", gBaseDate)
        ' DBNull.Value sends an explicit SQL NULL for this argument rather than leaving the
        ' parameter out.
        cmd11.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", DBNull.Value)
        Dim exq11 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd11)
        If exq11.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", exq11.Error, "")
            Report.Dispose() : Exit Sub
        End If

        Dim cmd12 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_ZADOL_138", CommandType.StoredProcedure)
        cmd12.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd12.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmd12.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        cmd12.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim exq12 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd12)
        If exq12.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", exq12.Error, "")
            Report.Dispose() : Exit Sub
        End If

        Dim cmd13 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_V_I_SELECT", CommandType.StoredProcedure)
        cmd13.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd13.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmd13.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        cmd13.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim exq13 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd13)
        If exq13.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", exq13.Error, "")
            Report.Dispose() : Exit Sub
        End If

        Dim cmd14 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_V_II_SELECT", CommandType.StoredProcedure)
        cmd14.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd14.Parameters.AddWithValue("@RESIDENT_ID", CType(RESIDENT_ID, Integer))
        cmd14.Parameters.AddWithValue("@PS_ID", CType(PS_ID, Integer))
        cmd14.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim exq14 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd14)
        If exq14.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", exq14.Error, "")
            Report.Dispose() : Exit Sub
        End If

        ' Subreports are matched by exact name after trimming, so a subreport named "8.2. " with a
        ' trailing space still gets exq7.DT. A subreport whose name matches no case is left
        ' without a data source, and renaming one in the report design breaks its binding without
        ' any error.
        Dim SubRep As ReportDocument
        For Each SubRep In Report.Subreports
            Select Case SubRep.Name.Trim
                Case "2. Реквизиты нерезидента (нерезидентов)"
                    SubRep.SetDataSource(exq2.DT)

                Case "3.2. Сведения о сумме и сроках привлечения (предоставления) траншей по кредитному договору"
                    SubRep.SetDataSource(exq3.DT)

                Case "4. Сведения о постановке на учет, переводе и снятии с учета кредитного договора"
                    SubRep.SetDataSource(exq4.DT)

                Case "5. Сведения о внесении изменений в раздел I ""Учетная информация"""
                    SubRep.SetDataSource(exq5.DT)

                Case "8.2."
                    SubRep.SetDataSource(exq7.DT)

                Case "8.5."
                    SubRep.SetDataSource(exq8.DT)

                Case "9."
                    SubRep.SetDataSource(exq9.DT)

                Case "Раздел II."
                    SubRep.SetDataSource(exq10.DT)

                Case "Раздел III."
                    SubRep.SetDataSource(exq11.DT)

                Case "Раздел IV."
                    SubRep.SetDataSource(exq12.DT)

                Case "Подраздел V.I."
                    SubRep.SetDataSource(exq13.DT)

                Case "Подраздел V.II."
                    SubRep.SetDataSource(exq14.DT)

            End Select
        Next

        ' Signer name and position come from shared fields and are trimmed before being passed.
        Report.SetParameterValue("FIO", sFIOVBK.Trim)                 ' ФИО
        Report.SetParameterValue("DOL", sDOLVBK.Trim)                 ' Должность

        ' Display flags passed straight from shared booleans; the report decides what each one
        ' hides or shows.
        Report.SetParameterValue("@PRINT_NPS", blnPrint_N_PS)
        Report.SetParameterValue("@PRINT_NPAGE", blnPrint_N_Page)
        Report.SetParameterValue("@PRINT_TELEX", blnPrint_TELEX)
        Report.SetParameterValue("PRINT_GR31_N_DOPSOGL", blnPrint_GR31VBK_N_DOPSOGL)

        Report.SetParameterValue("@PRINT_TEXT", sPrint_Text)

        ' The printed date defaults to gBaseDate. It is replaced by sDATEVBK only when signatures
        ' are printed and that text is not blank, and in that case sDATEVBK must be in dd.MM.yyyy
        ' form for the parse on the next line.
        Dim s_Date As String = Format(gBaseDate, "dd.MM.yyyy")
        If blnPrint_Podpis_VBK And sDATEVBK.Trim.Length > 0 Then
            s_Date = sDATEVBK.Trim
        End If
        Report.SetParameterValue("DATE", BCCAS.Convert.Date.FromString(s_Date, "dd.MM.yyyy"))

        ' The logo path is passed only when the logo flag is non-blank and the file exists on
        ' disk; otherwise the report gets an empty path.
        Report.SetParameterValue("PATH_LOG", IIf((File.Exists(gPath_LOGO_VBK) And gPR_LOGO_VBK.Trim.Length > 0), gPath_LOGO_VBK, ""))

        Dim MypathEP As String = ""

        ' The stamp image path is looked up only when the stamp flag is set; otherwise PATH_EP is
        ' an empty string.
        If gPR_EP_VBK.Trim.Length > 0 Then
            MypathEP = CheckAndGetgPath_EP("VBK", RESIDENT_ID, PS_ID, "", "")
        End If
        Report.SetParameterValue("PATH_EP", MypathEP)
        ' With the stamp flag set, Picture4 is sized by GetSizeForStamp. Its position is then
        ' overwritten with gTOP_VBK and gLEFT_VBK unless gPR_CUR_SET_VBK is exactly "1", in which
        ' case the report's own placement is kept.
        If gPR_EP_VBK.Trim.Length > 0 Then
            Dim Rep As ReportObject
            Rep = Report.PageFooterSection2.ReportObjects("Picture4")
            GetSizeForStamp(Rep, "VBK")
            If gPR_CUR_SET_VBK.Trim <> "1" Then
                Report.PageFooterSection2.ReportObjects("Picture4").Top = gTOP_VBK
                Report.PageFooterSection2.ReportObjects("Picture4").Left = gLEFT_VBK
            End If
            ' This block sits inside the stamp branch, so the signature-block objects are hidden
            ' only when both the stamp flag and gPR_NO_PODPIS_VBK are non-blank.
            If gPR_NO_PODPIS_VBK.Trim.Length > 0 Then
                Report.PageFooterSection2.ReportObjects("Box6").ObjectFormat.EnableSuppress = True
                Report.PageFooterSection2.ReportObjects("Text3").ObjectFormat.EnableSuppress = True
                Report.PageFooterSection2.ReportObjects("Text6").ObjectFormat.EnableSuppress = True
                Report.PageFooterSection2.ReportObjects("DOL1").ObjectFormat.EnableSuppress = True
                Report.PageFooterSection2.ReportObjects("Text40").ObjectFormat.EnableSuppress = True
                Report.PageFooterSection2.ReportObjects("FIO1").ObjectFormat.EnableSuppress = True
                Report.PageFooterSection2.ReportObjects("Line6").ObjectFormat.EnableSuppress = True
                Report.PageFooterSection2.ReportObjects("Text78").ObjectFormat.EnableSuppress = True
                Report.PageFooterSection2.ReportObjects("Text80").ObjectFormat.EnableSuppress = True
                Report.PageFooterSection2.ReportObjects("DATE1").ObjectFormat.EnableSuppress = True

            End If
        End If

        ' The whole signature footer is shown or hidden here, so the object-level suppression
        ' above has a visible effect only when blnPrint_Podpis_VBK is True.
        If blnPrint_Podpis_VBK Then
            Report.PageFooterSection2.SectionFormat.EnableSuppress = False
        Else
            Report.PageFooterSection2.SectionFormat.EnableSuppress = True
        End If

        ' PrR1 suppresses these five report-footer sections; when it is False they keep whatever
        ' suppression the report defines.
        If PrR1 Then
            Report.ReportFooterSection6.SectionFormat.EnableSuppress = True
            Report.ReportFooterSection11.SectionFormat.EnableSuppress = True
            Report.ReportFooterSection12.SectionFormat.EnableSuppress = True
            Report.ReportFooterSection16.SectionFormat.EnableSuppress = True
            Report.ReportFooterSection17.SectionFormat.EnableSuppress = True
        End If

        ' Simplex is forced only when duplex printing is off; otherwise the printer's default
        ' duplex setting applies.
        If blnPrintDuplex = False Then
            Report.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex
        Else
            Report.PrintOptions.PrinterDuplex = PrinterDuplex.Default
        End If

        ' Any TypePrint value other than 0, 1 or 2 produces no output.
        Select Case TypePrint
            ' The report is not disposed here because the viewer keeps using it after this method
            ' returns.
            Case 0 : Viewer.ReportSource = Report
            ' Prints pages 1 through 9999 with collation, which in practice covers the whole
            ' report, then releases it.
            Case 1 : Report.PrintToPrinter(Copies, True, 1, 9999) : Report.Dispose()
            Case 2
                Dim FileEx As String
                Dim formatEx As Integer
                ' The extension and format come from ExportFormat in any letter case. With "XLS",
                ' VK.ExcelExt decides: "xlsx" gives ".xlsx" with the workbook format, and any
                ' other value gives the older Excel format. "PDF" gives ".pdf". Every other value
                ' falls through to a Word ".doc" file, so FileName "rep" with ExportFormat "txt"
                ' becomes "rep.doc".
                Select Case ExportFormat.ToUpper
                    Case "XLS"
                        FileEx = "." & VK.ExcelExt
                        formatEx = If(VK.ExcelExt = "xlsx", ExportFormatType.ExcelWorkbook, ExportFormatType.Excel)
                    Case "PDF"
                        FileEx = ".pdf"
                        formatEx = ExportFormatType.PortableDocFormat
                    Case Else
                        FileEx = ".doc"
                        formatEx = ExportFormatType.WordForWindows
                End Select

                Try
                    ' FileName is expected without an extension, because FileEx is always appended
                    ' here.
                    Report.ExportToDisk(formatEx, FileName & FileEx)
                    Report.Dispose()
                Catch ex As Exception
                    ' The message shows the full target path. ResourceName is read before the
                    ' report is disposed on the next line, so disposal happens on both the success
                    ' and the failure path.
                    BCCAS.Message.Error("Произошла ошибка при сохранении печатной формы ВБК по кредитному договору (181-И с учетом 4855-У)." & vbCrLf &
                                  "Не удалось сформировать файл: " & vbCrLf &
                                   FileName & FileEx & vbCrLf &
                                  "Возможно, файл открыт другой программой.",
                                   ex, "Отчет " & Report.ResourceName)
                    Report.Dispose()
                End Try

        End Select
    End Sub
#End Region

End Class

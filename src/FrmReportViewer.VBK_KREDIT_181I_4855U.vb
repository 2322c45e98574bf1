' Builds the VBK_KREDIT_181I_4855U Crystal report for one resident and PS, then shows it in the
' viewer, prints it or exports it to a file depending on TypePrint. Thirteen stored-procedure
' queries run in a fixed order, and the method stops at the first one that fails. The first
' query's table feeds the main report. The others are held until every query has succeeded and are
' then bound to subreports by their trimmed names. The report's parameters, footer layout and
' duplex mode come from shared settings (sFIOVBK, gPR_EP_VBK, blnPrint_Podpis_VBK and others) that
' must be set before the call.
Imports BCCAS

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

    ''' <param name="TypePrint">
    ''' 0 - Просмотр
    ''' 1 - На принтер
    ''' 2 - Сохранение печатной формы в файл
    ''' </param>
    Public Shared Sub Print_VBK_KREDIT_181I_4855U(ByVal TypePrint As Integer, ByVal RESIDENT_ID As String, ByVal PS_ID As String, ByVal FileName As String, ByVal ExportFormat As String, Optional ByVal Copies As Integer = 1, Optional ByVal PrR1 As Boolean = False)
        ' The report object is created before any query, so each failure branch below disposes it
        ' before Exit Sub; only TypePrint 0 leaves it alive, because the viewer keeps it as its
        ' source.
        Dim rpt As New VBK_KREDIT_181I_4855U
        ' Every query in this method uses the same three keys: BANK_ID from MDI.CurrentID, plus
        ' RESIDENT_ID and PS_ID converted with CInt. A non-numeric string such as "12a" makes CInt
        ' throw InvalidCastException before the first query runs.
        Dim cmdMain As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        cmdMain.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdMain.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdMain.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        ' ExecuteQuery returns a status object instead of throwing on a query error, so its Status
        ' must be checked before its DT is used.
        Dim qi As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdMain)

        ' The error is shown and the method stops here, because the following steps read
        ' qi.DT.
        If qi.Status <> Security.ExecuteCommandStatus.SUCCESS Then
            Message.Error("Ошибка при формировании отчёта.", qi.Error, "")
            rpt.Dispose()
            Exit Sub
        End If

        qi.DT.TableName = "PS_SELECT_PRINT"
        ' The main report is bound at once, but the subreport queries that follow can still fail;
        ' in that case the report is disposed and never output.
        rpt.SetDataSource(qi.DT)

        ' Each remaining query follows one pattern: build, execute, and on failure show the shared
        ' message with that query's own Error, dispose the report and exit. No subreport is bound
        ' until all of them succeed, so a failing query never leaves a half-filled report.
        Dim cmdNerez As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)
        cmdNerez.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdNerez.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdNerez.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim qiNerez As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdNerez)

        If qiNerez.Status <> Security.ExecuteCommandStatus.SUCCESS Then
            Message.Error("Ошибка при формировании отчёта.", qiNerez.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim cmdTransh As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.CRP_VBK_KR_TRANSH", CommandType.StoredProcedure)
        cmdTransh.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdTransh.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdTransh.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim qiTransh As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdTransh)

        If qiTransh.Status <> Security.ExecuteCommandStatus.SUCCESS Then
            Message.Error("Ошибка при формировании отчёта.", qiTransh.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim cmd4_181 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_PEREVOD_SELECT", CommandType.StoredProcedure)
        cmd4_181.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd4_181.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd4_181.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim qi4_181 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd4_181)

        If qi4_181.Status <> Security.ExecuteCommandStatus.SUCCESS Then
            Message.Error("Ошибка при формировании отчёта.", qi4_181.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        ' Six queries also pass gBaseDate as @D_CALC: this one, CRP_VBK_OPLATA_138,
        ' CRP_VBK_CONFIRM_138, PS_ZADOL_138 and the two VIOLATIONS procedures. The rest are
        ' filtered only by the three keys.
        Dim cmdRazd5 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_MOD_SELECT_PRINT_138I", CommandType.StoredProcedure)
        cmdRazd5.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdRazd5.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdRazd5.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmdRazd5.Parameters.AddWithValue("@D_CALC", gBaseDate)

        Dim qiRazd5 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdRazd5)

        If qiRazd5.Status <> Security.ExecuteCommandStatus.SUCCESS Then
            Message.Error("Ошибка при формировании отчёта.", qiRazd5.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim cmd138Kr5 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.CRP_VBK_GRAF_VOZV_SELECT", CommandType.StoredProcedure)
        cmd138Kr5.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd138Kr5.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd138Kr5.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim qi138Kr5 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd138Kr5)

        If qi138Kr5.Status <> Security.ExecuteCommandStatus.SUCCESS Then
            Message.Error("Ошибка при формировании отчёта.", qi138Kr5.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim cmdRazd6 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.ZAIM_SELECT", CommandType.StoredProcedure)
        cmdRazd6.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdRazd6.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdRazd6.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim qiRazd6 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdRazd6)

        If qiRazd6.Status <> Security.ExecuteCommandStatus.SUCCESS Then
            Message.Error("Ошибка при формировании отчёта.", qiRazd6.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        ' This runs the same procedure with the same keys as the main query, and its separate
        ' table is what subreport "9." receives; qi.DT is not reused for it.
        Dim cmd181Kr9 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        cmd181Kr9.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd181Kr9.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd181Kr9.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim qi181Kr9 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd181Kr9)

        If qi181Kr9.Status <> Security.ExecuteCommandStatus.SUCCESS Then
            Message.Error("Ошибка при формировании отчёта.", qi181Kr9.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim cmd138Kr9 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.CRP_VBK_OPLATA_138", CommandType.StoredProcedure)
        cmd138Kr9.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd138Kr9.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd138Kr9.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmd138Kr9.Parameters.AddWithValue("@D_CALC", gBaseDate)

        Dim qi138Kr9 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd138Kr9)

        If qi138Kr9.Status <> Security.ExecuteCommandStatus.SUCCESS Then
            Message.Error("Ошибка при формировании отчёта.", qi138Kr9.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim cmdRazd2 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_138", CommandType.StoredProcedure)
        cmdRazd2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdRazd2.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdRazd2.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmdRazd2.Parameters.AddWithValue("@D_CALC", gBaseDate)
        ' @PR_N_RAZDEL_VBK is sent as SQL NULL through DBNull.Value; of all the queries, only this
        ' one passes it.
        cmdRazd2.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", DBNull.Value)

        Dim qiRazd2 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdRazd2)

        If qiRazd2.Status <> Security.ExecuteCommandStatus.SUCCESS Then
            Message.Error("Ошибка при формировании отчёта.", qiRazd2.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim cmdRazd3 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_ZADOL_138", CommandType.StoredProcedure)
        cmdRazd3.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdRazd3.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdRazd3.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmdRazd3.Parameters.AddWithValue("@D_CALC", gBaseDate)

        Dim qiRazd3 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdRazd3)

        If qiRazd3.Status <> Security.ExecuteCommandStatus.SUCCESS Then
            Message.Error("Ошибка при формировании отчёта.", qiRazd3.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim cmdRazd4 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_V_I_SELECT", CommandType.StoredProcedure)
        cmdRazd4.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdRazd4.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdRazd4.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmdRazd4.Parameters.AddWithValue("@D_CALC", gBaseDate)

        Dim qiRazd4 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdRazd4)

        If qiRazd4.Status <> Security.ExecuteCommandStatus.SUCCESS Then
            Message.Error("Ошибка при формировании отчёта.", qiRazd4.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim cmdVI_II As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_V_II_SELECT", CommandType.StoredProcedure)
        cmdVI_II.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdVI_II.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdVI_II.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmdVI_II.Parameters.AddWithValue("@D_CALC", gBaseDate)

        Dim qiVI_II As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdVI_II)

        If qiVI_II.Status <> Security.ExecuteCommandStatus.SUCCESS Then
            Message.Error("Ошибка при формировании отчёта.", qiVI_II.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        ' Subreports are matched by their name with leading and trailing spaces trimmed, so the
        ' names below must match the report's subreport names character for character inside. A
        ' subreport whose name matches no case gets no data source here.
        For Each sub_ As CrystalDecisions.CrystalReports.Engine.ReportDocument In rpt.Subreports
            Select Case sub_.Name.Trim
                Case "2. Реквизиты нерезидента (нерезидентов)"
                    sub_.SetDataSource(qiNerez.DT)
                Case "3.2. Сведения о сумме и сроках привлечения (предоставления) траншей по кредитному договору"
                    sub_.SetDataSource(qiTransh.DT)
                Case "4. Сведения о постановке на учет, переводе и снятии с учета кредитного договора"
                    sub_.SetDataSource(qi4_181.DT)
                ' The doubled quotes are VB escapes, so the name compared is 5. Сведения о
                ' внесении изменений в раздел I "Учетная информация" with a single quote character
                ' on each side of the last two words.
                Case "5. Сведения о внесении изменений в раздел I ""Учетная информация"""
                    sub_.SetDataSource(qiRazd5.DT)
                Case "8.2."
                    sub_.SetDataSource(qi138Kr5.DT)
                Case "8.5."
                    sub_.SetDataSource(qiRazd6.DT)
                Case "9."
                    sub_.SetDataSource(qi181Kr9.DT)
                Case "Раздел II."
                    sub_.SetDataSource(qi138Kr9.DT)
                Case "Раздел III."
                    sub_.SetDataSource(qiRazd2.DT)
                Case "Раздел IV."
                    sub_.SetDataSource(qiRazd3.DT)
                Case "Подраздел V.I."
                    sub_.SetDataSource(qiRazd4.DT)
                Case "Подраздел V.II."
                    sub_.SetDataSource(qiVI_II.DT)
            End Select
        Next


        ' Parameter names are given exactly as the report declares them; some carry an "@" prefix
        ' and some do not, and a wrong name fails at this call.
        rpt.SetParameterValue("FIO", sFIOVBK.Trim)
        rpt.SetParameterValue("DOL", sDOLVBK.Trim)
        rpt.SetParameterValue("@PRINT_NPS", blnPrint_N_PS)
        rpt.SetParameterValue("@PRINT_NPAGE", blnPrint_N_Page)

        rpt.SetParameterValue("@PRINT_TELEX", blnPrint_TELEX)
        rpt.SetParameterValue("PRINT_GR31_N_DOPSOGL", blnPrint_GR31VBK_N_DOPSOGL)
        ' The printed date defaults to gBaseDate as "dd.MM.yyyy" text. It is replaced by the
        ' trimmed sDATEVBK only when signatures are printed and sDATEVBK is not blank. Either way
        ' it goes through the same pattern at the next step, so sDATEVBK is expected in that form.
        Dim sDATE As String = Format(gBaseDate, "dd.MM.yyyy")
        If (blnPrint_Podpis_VBK And (sDATEVBK.Trim.Length > 0)) Then
            sDATE = sDATEVBK.Trim
        End If

        rpt.SetParameterValue("DATE", Convert.Date.FromString(sDATE, "dd.MM.yyyy"))
        ' PATH_LOG gets the logo path only when both checks pass: the gPath_LOGO_VBK file exists
        ' and gPR_LOGO_VBK is not blank. Otherwise it gets an empty string. IIf evaluates both
        ' branches before choosing.
        rpt.SetParameterValue("PATH_LOG", IIf((System.IO.File.Exists(gPath_LOGO_VBK) = True And gPR_LOGO_VBK.Trim.Length > 0), gPath_LOGO_VBK, ""))

        Dim sPath_EP = ""
        ' The stamp path is looked up through VK only when gPR_EP_VBK is not blank; otherwise
        ' PATH_EP is passed as an empty string.
        If gPR_EP_VBK.Trim.Length > 0 Then sPath_EP = VK.CheckAndGetgPath_EP("VBK", RESIDENT_ID, PS_ID, "", "")

        rpt.SetParameterValue("PATH_EP", sPath_EP)
        Dim ReportObj As CrystalDecisions.CrystalReports.Engine.ReportObject
        'gPR_EP_VBK
        If gPR_EP_VBK.Trim.Length > 0 Then
            ' With the gPR_EP_VBK setting on, Picture4 in PageFooterSection2 is sized by
            ' VK.GetSizeForStamp for "VBK".
            ReportObj = rpt.PageFooterSection2.ReportObjects("Picture4")
            VK.GetSizeForStamp(ReportObj, "VBK")
            ' Unless gPR_CUR_SET_VBK is exactly "1" after trimming, the stamp is moved to gTOP_VBK
            ' and gLEFT_VBK, replacing its position in the report.
            If gPR_CUR_SET_VBK.Trim <> "1" Then
                rpt.PageFooterSection2.ReportObjects("Picture4").Top = gTOP_VBK
                rpt.PageFooterSection2.ReportObjects("Picture4").Left = gLEFT_VBK
            End If

            ' These ten footer objects are hidden only inside the gPR_EP_VBK branch, so
            ' gPR_NO_PODPIS_VBK has no effect when gPR_EP_VBK is blank.
            If gPR_NO_PODPIS_VBK.Trim.Length > 0 Then

                rpt.PageFooterSection2.ReportObjects("Box6").ObjectFormat.EnableSuppress = True
                rpt.PageFooterSection2.ReportObjects("Text3").ObjectFormat.EnableSuppress = True
                rpt.PageFooterSection2.ReportObjects("Text6").ObjectFormat.EnableSuppress = True
                rpt.PageFooterSection2.ReportObjects("DOL1").ObjectFormat.EnableSuppress = True
                rpt.PageFooterSection2.ReportObjects("Text40").ObjectFormat.EnableSuppress = True
                rpt.PageFooterSection2.ReportObjects("FIO1").ObjectFormat.EnableSuppress = True
                rpt.PageFooterSection2.ReportObjects("Line6").ObjectFormat.EnableSuppress = True
                rpt.PageFooterSection2.ReportObjects("Text78").ObjectFormat.EnableSuppress = True
                rpt.PageFooterSection2.ReportObjects("Text80").ObjectFormat.EnableSuppress = True
                rpt.PageFooterSection2.ReportObjects("DATE1").ObjectFormat.EnableSuppress = True

            End If

        End If

        ' The whole PageFooterSection2 is shown or hidden by blnPrint_Podpis_VBK, so the stamp and
        ' object settings above appear only when it is True.
        If blnPrint_Podpis_VBK = True Then
            rpt.PageFooterSection2.SectionFormat.EnableSuppress = False
        Else
            rpt.PageFooterSection2.SectionFormat.EnableSuppress = True
        End If

        ' PrR1 = True hides five report footer sections (6, 11, 12, 16 and 17). When it is False
        ' these sections are not touched and keep the report's own setting.
        If PrR1 = True Then
            rpt.ReportFooterSection6.SectionFormat.EnableSuppress = True
            rpt.ReportFooterSection11.SectionFormat.EnableSuppress = True
            rpt.ReportFooterSection12.SectionFormat.EnableSuppress = True
            rpt.ReportFooterSection16.SectionFormat.EnableSuppress = True
            rpt.ReportFooterSection17.SectionFormat.EnableSuppress = True
        End If


        ' Simplex forces one-sided printing; Default leaves the choice to the printer's own
        ' setting.
        If blnPrintDuplex = False Then
            rpt.PrintOptions.PrinterDuplex = CrystalDecisions.Shared.PrinterDuplex.Simplex
        Else
            rpt.PrintOptions.PrinterDuplex = CrystalDecisions.Shared.PrinterDuplex.Default
        End If

        ' TypePrint picks the output: 0 hands the report to the viewer undisposed, 1 prints, and 2
        ' exports to FileName plus an extension.
        Select Case TypePrint
            Case 0
                FrmReportViewer.Viewer.ReportSource = rpt
            Case 1
                Try
                    ' Copies defaults to 1, the copies are collated, and pages 1 to 9999 are
                    ' printed. Finally disposes the report even when printing throws, and the
                    ' exception then reaches the caller.
                    rpt.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    rpt.Dispose()
                End Try
            Case 2
                Dim FileEnd As String
                Dim ExportType As Integer
                ' ExportFormat is compared after ToUpper, so "pdf" and "PDF" both give FileName &
                ' ".pdf". Any value other than XLS or PDF, including an empty string, exports a
                ' Word ".doc" file.
                Select Case ExportFormat.ToUpper
                    Case "XLS"
                        FileEnd = "." & VK.ExcelExt
                        ' The comparison with "xlsx" is case-sensitive. An ExcelExt of "xlsx"
                        ' gives ExcelWorkbook and ".xlsx"; any other value, for example "xls",
                        ' gives the older Excel format with "." & ExcelExt as the extension.
                        ExportType = If(VK.ExcelExt = "xlsx", CrystalDecisions.Shared.ExportFormatType.ExcelWorkbook, CrystalDecisions.Shared.ExportFormatType.Excel)
                    Case "PDF"
                        FileEnd = ".pdf"
                        ExportType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                    Case Else
                        FileEnd = ".doc"
                        ExportType = CrystalDecisions.Shared.ExportFormatType.WordForWindows
                End Select
                Try
                    ' FileName is expected without an extension, since FileEnd is always appended
                    ' to it. An existing file at that path is written by ExportToDisk, and a file
                    ' locked by another program lands in the Catch branch.
                    rpt.ExportToDisk(ExportType, FileName & FileEnd)
                    rpt.Dispose()
                Catch ex As Exception
                    ' If the export fails, its ResourceName labels the message, and the report is
                    ' then disposed.
                    Message.Error("Произошла ошибка при сохранении печатной формы ВБК по кредитному договору (181-И с учетом 4855-У)." & vbNewLine & _
                                  "Не удалось сформировать файл: " & vbNewLine & FileName & FileEnd & vbNewLine & _
                                  "Возможно, файл открыт другой программой.", ex, "Отчет " & rpt.ResourceName)
                    rpt.Dispose()
                End Try
        End Select

    End Sub
End Class

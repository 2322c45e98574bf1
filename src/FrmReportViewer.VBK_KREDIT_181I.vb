' Builds one Crystal Reports form for a credit-contract record identified by bank, resident and PS
' id, then shows, prints or exports it. Print_VBK_KREDIT_181I runs a fixed series of
' stored-procedure queries through Sql.ExecuteQuery, each keyed by the current bank from
' MDI.CurrentID and the two ids. It stops at the first failed query after showing an error and
' disposing the report. The main result feeds the report itself, and the rest are bound to
' subreports matched by their trimmed names. Report parameters, signature and stamp placement,
' suppressed sections and duplex mode are then set from shared settings such as gBaseDate, sFIOVBK
' and the gPR_*_VBK flags, and TypePrint picks the output path.
Imports BCCAS
Imports BCCAS.Security
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO
Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

#Region "Печатные формы ВБК по кредитному договору (181-И)"


    ''' <summary>
    ''' TypePrint 0 hands the report to Viewer, 1 sends Copies copies to the printer, and 2 exports
    ''' to FileName plus an extension picked from ExportFormat; any other value builds the report
    ''' but does nothing further with it. RESIDENT_ID and PS_ID arrive as strings and are converted
    ''' with CInt for every query, so a non-numeric value throws before the first query runs.
    ''' </summary>
    Public Shared Sub Print_VBK_KREDIT_181I(ByVal TypePrint As Integer, ByVal RESIDENT_ID As String, ByVal PS_ID As String, ByVal FileName As String, ByVal ExportFormat As String, Optional ByVal Copies As Integer = 1, Optional ByVal PrR1 As Boolean = False)

        'Печатные формы ВБК по кредитному договору (181-И)
        Dim objReport_1 As New VBK_KREDIT_181I
        Dim cmd As SqlClient.SqlCommand
        Dim rst As ExecuteQueryInfo
        'Примечание 1
        'ЭТО ОСНОВНОЙ ПОДЧИНЕННЫЙ ОТЧЕТ
        cmd = Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        ' Every query in this method takes the same three keys, with BANK_ID taken from the
        ' current session rather than from a parameter, so all sections describe the same
        ' contract.
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        ' Sql.ExecuteQuery reports failure through Status rather than by throwing. On any status
        ' other than OK the method shows the error, disposes the unfinished report and returns, so
        ' a form missing a section is never shown, printed or exported. The same pattern repeats
        ' after each later query.
        rst = Sql.ExecuteQuery(cmd)
        If rst.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", rst.Error, "")
            objReport_1.Dispose()
            Exit Sub
        End If
        ' Names the main table PS_SELECT_PRINT before binding it to the report; the subreport
        ' tables further down are bound without renaming.
        rst.DT.TableName = "PS_SELECT_PRINT"
        objReport_1.SetDataSource(rst.DT)
        'Раздел 2 Реквизиты нерезидента (нерезидентов)
        Dim cmdChild1 As SqlClient.SqlCommand
        Dim rstChild1 As ExecuteQueryInfo
        ' Subreport results are only fetched here and kept in their own variables; they are bound
        ' later in the loop, once every query has returned OK.
        cmdChild1 = Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)
        cmdChild1.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdChild1.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdChild1.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        rstChild1 = Sql.ExecuteQuery(cmdChild1)
        If rstChild1.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", rstChild1.Error, "")
            objReport_1.Dispose()
            Exit Sub
        End If
        'Раздел 3.2 Сведения о сумме и сроках привлечения (предоставления) траншей по кредитному договору
        Dim cmdChild3_2 As SqlClient.SqlCommand
        Dim rstChild3_2 As ExecuteQueryInfo
        cmdChild3_2 = Sql.NewSqlCommand("dbo.CRP_VBK_KR_TRANSH", CommandType.StoredProcedure)
        cmdChild3_2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdChild3_2.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdChild3_2.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        rstChild3_2 = Sql.ExecuteQuery(cmdChild3_2)
        If rstChild3_2.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", rstChild3_2.Error, "")
            objReport_1.Dispose()
            Exit Sub
        End If
        'Раздел 4 Сведения о постановке на учет, переводе и снятии с учета кредитного договора
        Dim cmdChild4 As SqlClient.SqlCommand
        Dim rstChild4 As ExecuteQueryInfo
        cmdChild4 = Sql.NewSqlCommand("dbo.PS_PEREVOD_SELECT", CommandType.StoredProcedure)
        cmdChild4.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdChild4.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdChild4.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        rstChild4 = Sql.ExecuteQuery(cmdChild4)
        If rstChild4.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", rstChild4.Error, "")
            objReport_1.Dispose()
            Exit Sub
        End If
        'Раздел 5 Сведения о внесении изменений в раздел I "Учетная информация"
        Dim cmdChild5 As SqlClient.SqlCommand
        Dim rstChild5 As ExecuteQueryInfo
        cmdChild5 = Sql.NewSqlCommand("dbo.PS_MOD_SELECT_PRINT_138I", CommandType.StoredProcedure)
        cmdChild5.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdChild5.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdChild5.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' Sections 5, 9, 10 and 11 also pass gBaseDate as @D_CALC, so their contents depend on the
        ' shared base date as well as on the contract keys.
        cmdChild5.Parameters.AddWithValue("@D_CALC", gBaseDate)

        rstChild5 = Sql.ExecuteQuery(cmdChild5)
        If rstChild5.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", rstChild5.Error, "")
            objReport_1.Dispose()
            Exit Sub
        End If
        '6 Раздел  Резервное подчиненное
        'Раздел 8.2 Графики погашения кредита и начисления процентов по кредитному договору (кредиту), по которым предусмотрено возникновение обязательств резидентов перед нерезидентом)
        Dim cmdChild8_2 As SqlClient.SqlCommand
        Dim rstChild8_2 As ExecuteQueryInfo
        cmdChild8_2 = Sql.NewSqlCommand("dbo.CRP_VBK_GRAF_VOZV_SELECT", CommandType.StoredProcedure)
        cmdChild8_2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdChild8_2.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdChild8_2.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        rstChild8_2 = Sql.ExecuteQuery(cmdChild8_2)
        If rstChild8_2.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", rstChild8_2.Error, "")
            objReport_1.Dispose()
            Exit Sub
        End If
        'Раздел 8.5 Сведения о полученном займе от нерезидента Республики Беларусь юридическому лицу Республики Беларусь
        Dim cmdChild8_5 As SqlClient.SqlCommand
        Dim rstChild8_5 As ExecuteQueryInfo
        cmdChild8_5 = Sql.NewSqlCommand("dbo.ZAIM_SELECT", CommandType.StoredProcedure)
        cmdChild8_5.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdChild8_5.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdChild8_5.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        rstChild8_5 = Sql.ExecuteQuery(cmdChild8_5)
        If rstChild8_5.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", rstChild8_5.Error, "")
            objReport_1.Dispose()
            Exit Sub
        End If
        'Раздел 9 Сведения о поступлениях и выплатах в оплату по кредитному договору
        Dim cmdChild9 As SqlClient.SqlCommand
        Dim rstChild9 As ExecuteQueryInfo
        cmdChild9 = Sql.NewSqlCommand("dbo.CRP_VBK_OPLATA_138", CommandType.StoredProcedure)
        cmdChild9.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdChild9.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdChild9.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmdChild9.Parameters.AddWithValue("@D_CALC", gBaseDate)

        rstChild9 = Sql.ExecuteQuery(cmdChild9)
        If rstChild9.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", rstChild9.Error, "")
            objReport_1.Dispose()
            Exit Sub
        End If
        'Раздел 10 Сведения о подтверждении выполнения обязательств по кредитному договору, по которому предусмотрено возникновение обязательства резидентов перед нерезидентом
        Dim cmdChild10 As SqlClient.SqlCommand
        Dim rstChild10 As ExecuteQueryInfo
        cmdChild10 = Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_138", CommandType.StoredProcedure)
        cmdChild10.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdChild10.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdChild10.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmdChild10.Parameters.AddWithValue("@D_CALC", gBaseDate)
        ' Passing DBNull.Value makes AddWithValue send SQL NULL for this parameter.
        cmdChild10.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", DBNull.Value) 'null
        rstChild10 = Sql.ExecuteQuery(cmdChild10)
        If rstChild10.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", rstChild10.Error, "")
            objReport_1.Dispose()
            Exit Sub
        End If
        'Раздел 11 Сведения о непогашенной задолженности по кредиту, по которой предусмотрено возникновение обязательств резидентов перед нерезидентом
        Dim cmdChild11 As SqlClient.SqlCommand
        Dim rstChild11 As ExecuteQueryInfo
        cmdChild11 = Sql.NewSqlCommand("dbo.PS_ZADOL_138", CommandType.StoredProcedure)
        cmdChild11.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdChild11.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdChild11.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmdChild11.Parameters.AddWithValue("@D_CALC", gBaseDate)
        rstChild11 = Sql.ExecuteQuery(cmdChild11)
        If rstChild11.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", rstChild11.Error, "")
            objReport_1.Dispose()
            Exit Sub
        End If
        '-----------28.01.2020 добавлены новые разделы
        '''Резервный раздел информации по графикам по выданному займу с предусмотренным возникновением обязательств  РБ перед нерезидентом 
        '''Резервный раздел операций по графикам возврата и начисления процентов по выданному займу с предусмотренным возникновением обязательств  РБ перед нерезидентом
        '''Резервный раздел информации по графикам по кредиту



        'Раздел 14 Сведения о дополнительном соглашении к кредитному договору, по которому предусмотрено возникновение обязательств резидентов перед нерезидентом, дополнительном соглашении к договору о сроках привлечения (предоставления) траншей по кредитному договору
        Dim cmdChild14 As SqlClient.SqlCommand
        Dim rstChild14 As ExecuteQueryInfo
        ' Calls the same procedure with the same keys as the main report query above, so
        ' rstChild14 holds a second copy of the main data set; this is the table bound to the
        ' subreport named "9.".
        cmdChild14 = Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        cmdChild14.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdChild14.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdChild14.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        rstChild14 = Sql.ExecuteQuery(cmdChild14)
        If rstChild14.Status <> ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", rstChild14.Error, "")
            objReport_1.Dispose()
            Exit Sub
        End If

        '-----------------------
        'Основные данные
        For Each itemSubreportObject As ReportDocument In objReport_1.Subreports
            ' Names are compared exactly after trimming, including quotes and trailing dots. A
            ' subreport whose name matches no case gets no data source here, so renaming a
            ' subreport in the report file drops its data without any error.
            Select Case itemSubreportObject.Name.Trim()
                Case "2. Реквизиты нерезидента (нерезидентов)"
                    itemSubreportObject.SetDataSource(rstChild1.DT)
                Case "3.2. Сведения о сумме и сроках привлечения (предоставления) траншей по кредитному договору"
                    itemSubreportObject.SetDataSource(rstChild3_2.DT)
                Case "4. Сведения о постановке на учет, переводе и снятии с учета кредитного договора"
                    itemSubreportObject.SetDataSource(rstChild4.DT)
                Case "5. Сведения о внесении изменений в раздел I ""Учетная информация"""
                    itemSubreportObject.SetDataSource(rstChild5.DT)
                Case "8.2."
                    itemSubreportObject.SetDataSource(rstChild8_2.DT)
                Case "8.5."
                    itemSubreportObject.SetDataSource(rstChild8_5.DT)
                ' The subreport named "9." receives the second PS_SELECT_PRINT result, while the
                ' section 9 payments query feeds "Раздел II."; the section 10 and 11 results go to
                ' "Раздел III." and "Раздел IV." in the same way.
                Case "9."
                    itemSubreportObject.SetDataSource(rstChild14.DT)
                Case "Раздел II."
                    itemSubreportObject.SetDataSource(rstChild9.DT)
                Case "Раздел III."
                    itemSubreportObject.SetDataSource(rstChild10.DT)
                Case "Раздел IV."
                    itemSubreportObject.SetDataSource(rstChild11.DT)
            End Select

        Next
        '-----------------
        objReport_1.SetParameterValue("FIO", sFIOVBK.Trim)
        ' FIO and DOL are filled from the shared sFIOVBK and sDOLVBK strings with padding trimmed;
        ' the @PRINT_* and PRINT_GR31 parameters take shared Booleans unchanged.
        objReport_1.SetParameterValue("DOL", sDOLVBK.Trim)
        objReport_1.SetParameterValue("@PRINT_NPS", blnPrint_N_PS)
        objReport_1.SetParameterValue("@PRINT_NPAGE", blnPrint_N_Page)
        objReport_1.SetParameterValue("@PRINT_TELEX", blnPrint_TELEX)
        objReport_1.SetParameterValue("PRINT_GR31_N_DOPSOGL", blnPrint_GR31VBK_N_DOPSOGL)
        Dim sDatePodpVBK As String
        ' The date defaults to gBaseDate and is replaced by sDATEVBK only when blnPrint_Podpis_VBK
        ' is set and sDATEVBK is non-blank. Either way the string is parsed back with the pattern
        ' dd.MM.yyyy, so sDATEVBK must use two-digit day and month separated by dots; for example,
        ' day 7 must be written 07.
        sDatePodpVBK = Format(gBaseDate, "dd.MM.yyyy")
        If blnPrint_Podpis_VBK And sDATEVBK.Trim.Length > 0 Then sDatePodpVBK = sDATEVBK.Trim
        objReport_1.SetParameterValue("DATE", BCCAS.Convert.Date.FromString(sDatePodpVBK, "dd.MM.yyyy"))
        ' The logo path is passed only when the file exists and gPR_LOGO_VBK is non-blank;
        ' otherwise the parameter gets an empty string. IIf and And evaluate both sides, so
        ' File.Exists runs even when the flag is blank.
        objReport_1.SetParameterValue("PATH_LOG", IIf(System.IO.File.Exists(gPath_LOGO_VBK) And gPR_LOGO_VBK.Trim.Length > 0, gPath_LOGO_VBK, ""))
        Dim rezult As String = ""
        ' The stamp path comes from CheckAndGetgPath_EP only when gPR_EP_VBK is non-blank;
        ' otherwise PATH_EP is set to an empty string, so the parameter always receives a value.
        If gPR_EP_VBK.Trim.Length > 0 Then
            rezult = CheckAndGetgPath_EP("VBK", RESIDENT_ID, PS_ID, "", "")
        End If
        objReport_1.SetParameterValue("PATH_EP", rezult)
        If gPR_EP_VBK.Trim.Length > 0 Then
            Dim reportObjPok_VBK As ReportObject
            ' The page-footer picture Picture4 is sized by GetSizeForStamp. Unless gPR_CUR_SET_VBK
            ' is exactly "1" after trimming, its position is then overwritten with gTOP_VBK and
            ' gLEFT_VBK, which CInt must be able to convert.
            reportObjPok_VBK = objReport_1.PageFooterSection2.ReportObjects.Item("Picture4")
            GetSizeForStamp(reportObjPok_VBK, "VBK")
            If gPR_CUR_SET_VBK.Trim <> "1" Then
                '-----------------ПОН---------------------
                objReport_1.PageFooterSection2.ReportObjects.Item("Picture4").Top = CInt(gTOP_VBK)
                objReport_1.PageFooterSection2.ReportObjects.Item("Picture4").Left = CInt(gLEFT_VBK)
            End If
            'Не отображать Подпись
            If gPR_NO_PODPIS_VBK.Trim.Length > 0 Then
                ' These ten footer objects are hidden only when gPR_EP_VBK and gPR_NO_PODPIS_VBK
                ' are both non-blank; when gPR_EP_VBK is blank, gPR_NO_PODPIS_VBK has no effect.
                objReport_1.PageFooterSection2.ReportObjects.Item("Box6").ObjectFormat.EnableSuppress = True
                objReport_1.PageFooterSection2.ReportObjects.Item("Text3").ObjectFormat.EnableSuppress = True
                objReport_1.PageFooterSection2.ReportObjects.Item("Text6").ObjectFormat.EnableSuppress = True
                objReport_1.PageFooterSection2.ReportObjects.Item("DOL1").ObjectFormat.EnableSuppress = True
                objReport_1.PageFooterSection2.ReportObjects.Item("Text40").ObjectFormat.EnableSuppress = True
                objReport_1.PageFooterSection2.ReportObjects.Item("FIO1").ObjectFormat.EnableSuppress = True
                objReport_1.PageFooterSection2.ReportObjects.Item("Line6").ObjectFormat.EnableSuppress = True
                objReport_1.PageFooterSection2.ReportObjects.Item("Text78").ObjectFormat.EnableSuppress = True
                objReport_1.PageFooterSection2.ReportObjects.Item("Text80").ObjectFormat.EnableSuppress = True
                objReport_1.PageFooterSection2.ReportObjects.Item("DATE1").ObjectFormat.EnableSuppress = True
            End If
        End If
        ' This switches the whole PageFooterSection2, so when blnPrint_Podpis_VBK is False the
        ' Picture4 and footer-object settings made above are hidden along with the section,
        ' whatever the earlier flags were.
        If blnPrint_Podpis_VBK = True Then
            objReport_1.PageFooterSection2.SectionFormat.EnableSuppress = False
        Else
            objReport_1.PageFooterSection2.SectionFormat.EnableSuppress = True
        End If
        If PrR1 Then
            ' With PrR1 set, these three report footer sections are suppressed; with it clear,
            ' they keep whatever suppression the report file defines.
            objReport_1.ReportFooterSection6.SectionFormat.EnableSuppress = True
            objReport_1.ReportFooterSection11.SectionFormat.EnableSuppress = True
            objReport_1.ReportFooterSection12.SectionFormat.EnableSuppress = True
        End If
        If Not (blnPrintDuplex) Then
            ' Duplex is forced off when blnPrintDuplex is False; otherwise the printer's default
            ' is used rather than forcing two-sided printing.
            objReport_1.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex
        Else
            objReport_1.PrintOptions.PrinterDuplex = PrinterDuplex.Default
        End If

        Select Case TypePrint
            Case 0
                ' The report is not disposed here because the viewer keeps using it as its source
                ' while it is displayed.
                Viewer.ReportSource = objReport_1
            Case 1
                Try
                    ' Prints Copies collated copies of pages 1 to 9999. The Finally disposes the
                    ' report even if printing throws, and the exception still reaches the caller.
                    objReport_1.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    objReport_1.Dispose()
                End Try
            Case 2
                Dim W As String
                ' The ".doc" extension with format code 3 is the fallback for any ExportFormat
                ' other than XLS or PDF.
                W = ".doc"
                Dim ex As Integer = 3


                ' ToUpper makes the comparison case-insensitive, so "pdf" and "PDF" are treated
                ' alike; ExportFormat is only read when TypePrint is 2, so it matters only for
                ' export.
                Select Case ExportFormat.ToUpper()
                    Case "XLS"
                        W = "." & VK.ExcelExt
                        ' The extension follows VK.ExcelExt, and the format code passed to
                        ' ExportToDisk becomes 16 only when that value is exactly "xlsx" in lower
                        ' case; any other value keeps code 4.
                        ex = If(VK.ExcelExt = "xlsx", 16, 4)
                    Case "PDF"
                        W = ".pdf"
                        ex = 5
                End Select

                Try
                    ' The target is FileName with W appended, so a FileName that already carries
                    ' an extension ends up with two; a file that cannot be written, such as one
                    ' open elsewhere, lands in the Catch.
                    objReport_1.ExportToDisk(ex, FileName & W)
                    objReport_1.Dispose()
                Catch ex1 As Exception
                    ' The message shows the full target path and the report's ResourceName. The
                    ' report is disposed on both the success and failure paths, and the exception
                    ' is not rethrown.
                    BCCAS.Message.Error($"Произошла ошибка при сохранении печатной формы ВБК по кредитному договору (181-И).{vbNewLine}Не удалось сформировать файл: {vbNewLine}{FileName}{W}{vbNewLine}Возможно, файл открыт другой программой.", ex1, $"Отчет {objReport_1.ResourceName}")
                    objReport_1.Dispose()
                End Try
        End Select
    End Sub

#End Region

End Class

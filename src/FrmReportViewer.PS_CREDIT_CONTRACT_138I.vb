' Builds and outputs two Crystal Reports print forms for one record, a credit variant and a
' contract variant, keyed by bank, resident and PS_ID. Each shared method runs a chain of stored
' procedures that all take the same three keys. It binds the first result to the main report and
' the others to subreports picked by their trimmed names. It then fills parameters and adjusts
' stamp, signature and duplex settings from shared setting values. A failed query shows an error,
' disposes the report and returns before any later query runs, and TypePrint decides whether the
' finished report goes to the viewer, the printer or a file.
#Region "Imports"

Imports System.IO
Imports BCCAS
Imports BCCAS.Security
Imports BCCAS.Server
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

#End Region

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#Region "Форма"

#End Region

#End Region

    ''' <summary>
    ''' Credit variant. TypePrint 0 shows the report, 1 prints it and 2 exports it. Copies is read
    ''' only when printing, and ExportFormat and FileName only when exporting. FileName is given
    ''' without an extension, because the extension is appended here. RESIDENT_ID and PS_ID arrive
    ''' as strings and go through CInt for every query, so a non-numeric or empty value throws
    ''' InvalidCastException before the first query executes.
    ''' </summary>
    Public Shared Sub Print_PS_CREDIT_138I(ByVal TypePrint As Integer, ByVal RESIDENT_ID As String, ByVal PS_ID As String, ByVal FileName As String, ByVal ExportFormat As String, Optional ByVal Copies As Integer = 1)

        ' rpt is owned by this method: each exit path except viewing disposes it, and the viewer
        ' path hands it over instead.
        Dim rpt As New PS_Credit_138I
        Dim obj As Object
        Dim subRpt As CrystalDecisions.CrystalReports.Engine.ReportDocument

        '--------------------------------------
        Dim cmd As System.Data.SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)

        ' Every query in this method takes the same three keys, with BANK_ID read from
        ' MDI.CurrentID, so a change to the key set has to be repeated in each command.
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim qi As ExecuteQueryInfo = Sql.ExecuteQuery(cmd)
        ' A True Status is the failure case here. The error is shown and the method returns.
        If qi.Status Then
            Message.Error("Ошибка при формировании отчёта.", qi.Error, "")
            rpt.Dispose()
            Exit Sub
        End If
        ' The table is named before binding, so the main report receives a DataTable carrying this
        ' name rather than the default one.
        qi.DT.TableName = "PS_SELECT_PRINT"

        rpt.SetDataSource(qi.DT)

        '--------------------------------------

        Dim cmd_1 As System.Data.SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)

        cmd_1.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_1.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_1.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        ' This result and the later ones are held until the subreport loop, because their tables
        ' are bound only after all queries have succeeded.
        Dim qi_1 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd_1)
        If qi_1.Status Then
            Message.Error("Ошибка при формировании отчёта.", qi_1.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        '--------------------------------------

        Dim cmd12i As System.Data.SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_PEREVOD_SELECT ", CommandType.StoredProcedure)

        cmd12i.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd12i.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd12i.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim qi12 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd12i)
        If qi12.Status Then
            Message.Error("Ошибка при формировании отчёта.", qi12.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        '--------------------------------------

        Dim cmd13i As System.Data.SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_MOD_SELECT_PRINT_138I ", CommandType.StoredProcedure)

        cmd13i.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd13i.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd13i.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' Passing DBNull.Value makes AddWithValue send an explicit SQL NULL for @D_CALC instead of
        ' leaving the parameter out.
        cmd13i.Parameters.AddWithValue("@D_CALC", DBNull.Value)

        Dim qi13 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd13i)
        If qi13.Status Then
            Message.Error("Ошибка при формировании отчёта.", qi13.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        '--------------------------------------

        Dim cmd14i As System.Data.SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.CRP_VBK_KR_TRANSH ", CommandType.StoredProcedure)

        cmd14i.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd14i.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd14i.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim qi14 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd14i)
        If qi14.Status Then
            Message.Error("Ошибка при формировании отчёта.", qi14.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        '------------------------------------------

        Dim cmd21i As System.Data.SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.CRP_VBK_GRAF_VOZV_SELECT ", CommandType.StoredProcedure)

        cmd21i.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd21i.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd21i.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim qi21 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd21i)
        If qi21.Status Then
            Message.Error("Ошибка при формировании отчёта.", qi21.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        ' ZAIM_SELECT is the last query. If it fails, the five results already fetched are
        ' discarded along with the report.
        Dim cmd2100 As System.Data.SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.ZAIM_SELECT", CommandType.StoredProcedure)

        cmd2100.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd2100.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd2100.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))


        Dim qi210 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd2100)
        If qi210.Status Then

            Message.Error("Ошибка при формировании отчёта.", qi210.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        '----------------------------------------

        For Each subRpt In rpt.Subreports
            ' The name is trimmed so that trailing spaces in the design-time subreport name do not
            ' break the exact string match below.
            obj = subRpt.Name.Trim
            ' A subreport whose name matches no case gets no data source here. Renaming a
            ' subreport in the report design therefore leaves it unbound without any error.
            Select Case obj
                Case "2. Реквизиты нерезидента (нерезидентов)"
                    subRpt.SetDataSource(qi_1.DT)

                Case "4. Сведения об оформлении, переводе и закрытии паспорта сделки"
                    subRpt.SetDataSource(qi12.DT)

                Case "5. Сведения о переоформлении паспорта сделки"
                    subRpt.SetDataSource(qi13.DT)

                Case "3.2. Сведения о сумме и сроках привлечения (предоставления) траншей по кредитному договору"
                    subRpt.SetDataSource(qi14.DT)

                ' The two short section names receive the CRP_VBK_GRAF_VOZV_SELECT and ZAIM_SELECT
                ' results respectively, and are matched as literally written, trailing dot
                ' included.
                Case "9.2."
                    subRpt.SetDataSource(qi21.DT)

                Case "9.5."
                    subRpt.SetDataSource(qi210.DT)

            End Select
        Next

        rpt.SetParameterValue("PRINT_GR31_N_DOPSOGL", blnPrint_GR31PS_N_DOPSOGL)
        ' The logo path is passed only when the file exists and gPR_LOGO_PS is non-blank. For
        ' example, an existing logo file with a blank flag still yields "". Both operands of And
        ' and both IIf branches are always evaluated.
        rpt.SetParameterValue("PATH_LOG", IIf(File.Exists(gPath_LOGO_PS) And gPR_LOGO_PS.Trim.Length > 0, gPath_LOGO_PS, ""))

        ' PATH_EP is set on every branch, so the report always receives the parameter: it gets the
        ' path from CheckAndGetgPath_EP only when gPR_EP_PS is non-blank and that call returns a
        ' non-empty string, and "" otherwise.
        If gPR_EP_PS.Trim.Length > 0 Then
            Dim p As String = CheckAndGetgPath_EP("PS", RESIDENT_ID, PS_ID, "", "")
            If p.Length > 0 Then
                rpt.SetParameterValue("PATH_EP", p)
            Else
                rpt.SetParameterValue("PATH_EP", "")
            End If
        Else
            rpt.SetParameterValue("PATH_EP", "")
        End If

        ' Section5 is shown or hidden as a whole according to blnPrint_Podpis_PS. This happens
        ' before the object-level changes below, which apply inside the same section.
        If blnPrint_Podpis_PS Then
            rpt.Section5.SectionFormat.EnableSuppress = False
        Else
            rpt.Section5.SectionFormat.EnableSuppress = True
        End If


        'Код для формирования изображения ЭЦП
        If gPR_EP_PS.Trim.Length > 0 Then
            ' The stamp picture is sized by GetSizeForStamp with the "PS" key. This only happens
            ' when gPR_EP_PS is non-blank, so the picture keeps its design size otherwise.
            Dim imgObject As CrystalDecisions.CrystalReports.Engine.ReportObject = rpt.Section5.ReportObjects("Picture4")
            GetSizeForStamp(imgObject, "PS")

            ' The stored gTOP_PS/gLEFT_PS position overrides the design position unless
            ' gPR_CUR_SET_PS trims to exactly "1", in which case the picture stays where
            ' GetSizeForStamp and the design left it.
            If Not gPR_CUR_SET_PS.Trim = "1" Then
                rpt.Section5.ReportObjects("Picture4").Top = gTOP_PS
                rpt.Section5.ReportObjects("Picture4").Left = gLEFT_PS
            End If

            'Проверка на закрытие области для подписей
            If gPR_NO_PODPIS_PS.Trim.Length > 0 Then
                ' A non-blank gPR_NO_PODPIS_PS hides each listed signature-block object
                ' individually. Because this check is nested in the gPR_EP_PS branch, the objects
                ' stay visible when no stamp is configured, whatever this flag holds.
                rpt.Section5.ReportObjects("Box6").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text3").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text6").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("DOL1").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text40").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("FIO1").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Line14").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text78").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text80").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("DUPOLNOMB1").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text4").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text62").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("DOL11").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text72").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("FIO11").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Line28").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text75").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("DOL21").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text76").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("FIO21").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Line29").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text79").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text81").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("DUPOLNOMR11").ObjectFormat.EnableSuppress = True

            End If
        End If

        ' blnPrintDuplex False forces single-sided printing. True leaves the printer's own duplex
        ' setting in effect rather than forcing two-sided.
        If blnPrintDuplex = False Then
            rpt.PrintOptions.PrinterDuplex = CrystalDecisions.Shared.PrinterDuplex.Simplex
        Else
            rpt.PrintOptions.PrinterDuplex = CrystalDecisions.Shared.PrinterDuplex.Default
        End If

        Select Case TypePrint
            Case 0 'Просмотр
                ' The report is not disposed here, because the viewer keeps using it after this
                ' method returns.
                Viewer.ReportSource = rpt
            Case 1 'Печать
                Try
                    ' The arguments are the copy count, collation on, and pages 1 to 9999, which
                    ' covers every page of any report shorter than that. Finally disposes the
                    ' report even if printing throws, and the exception still propagates to the
                    ' caller.
                    rpt.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    rpt.Dispose()
                End Try
            Case 2 'Экспорт файла
                Dim ext As String
                Dim et As Integer

                ' The format is upper-cased, so "pdf" and "PDF" match alike. Any value other than
                ' XLS or PDF, including an empty string, falls through to a Word .doc export.
                Select Case ExportFormat.ToUpper
                    Case "XLS"
                        ext = "." & VK.ExcelExt
                        et = CrystalDecisions.Shared.ExportFormatType.Excel
                        ' The Excel type follows VK.ExcelExt. For example, FileName "report" with
                        ' ExcelExt "xlsx" writes "report.xlsx" as ExcelWorkbook, while any other
                        ' ExcelExt keeps the Excel type with that extension.
                        If VK.ExcelExt = "xlsx" Then et = CrystalDecisions.Shared.ExportFormatType.ExcelWorkbook
                    Case "PDF"
                        ext = ".pdf"
                        et = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                    Case Else
                        ext = ".doc"
                        et = CrystalDecisions.Shared.ExportFormatType.WordForWindows
                End Select

                Try
                    ' ExportToDisk overwrites or fails on the full path FileName & ext. A failure,
                    ' such as a file locked by another program, lands in the Catch below.
                    rpt.ExportToDisk(et, FileName & ext)
                    rpt.Dispose()
                Catch ex As System.Exception
                    ' rpt.ResourceName is read for the caption before Dispose on the next line.
                    ' Disposing first would leave that read running against a disposed report.
                    Message.Error("Произошла ошибка при формировании печатной формы ПС." & vbNewLine & "Не удалось сформировать файл: " & vbNewLine & FileName & ext & vbNewLine & "Возможно, файл открыт другой программой.", ex, "Отчет " & rpt.ResourceName)
                    rpt.Dispose()
                End Try
        End Select

    End Sub

    ''' <summary>
    ''' Contract variant of the same flow. It runs four queries instead of six, binds three
    ''' subreports, and toggles Section6 for the signature flag while the stamp and signature
    ''' objects are still taken from Section5.
    ''' </summary>
    Public Shared Sub Print_PS_CONTRACT_138I(ByVal TypePrint As Integer, ByVal RESIDENT_ID As String, ByVal PS_ID As String, ByVal FileName As String, ByVal ExportFormat As String, Optional ByVal Copies As Integer = 1)

        Dim rpt As New PS_Contract_138I
        Dim obj As Object
        Dim subRpt As CrystalDecisions.CrystalReports.Engine.ReportDocument

        Dim cmd As System.Data.SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)

        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim qi As ExecuteQueryInfo = Sql.ExecuteQuery(cmd)
        If qi.Status Then
            Message.Error("Ошибка при формировании отчёта.", qi.Error, "")
            rpt.Dispose() : Exit Sub
        End If
        ' The main table gets the same name as in the credit variant, so both report classes
        ' receive an identically named source.
        qi.DT.TableName = "PS_SELECT_PRINT"

        rpt.SetDataSource(qi.DT)


        Dim cmd_1 As System.Data.SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)

        cmd_1.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_1.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_1.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim qi_1 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd_1)
        If qi_1.Status Then
            Message.Error("Ошибка при формировании отчёта.", qi_1.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim cmd12i As System.Data.SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_PEREVOD_SELECT ", CommandType.StoredProcedure)

        cmd12i.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd12i.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd12i.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim qi12 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd12i)
        If qi12.Status Then
            Message.Error("Ошибка при формировании отчёта.", qi12.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim cmd13i As System.Data.SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_MOD_SELECT_PRINT_138I ", CommandType.StoredProcedure)

        cmd13i.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd13i.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd13i.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' The rework query again gets an explicit NULL for @D_CALC, matching the credit variant.
        cmd13i.Parameters.AddWithValue("@D_CALC", DBNull.Value)

        Dim qi13 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd13i)
        If qi13.Status Then
            Message.Error("Ошибка при формировании отчёта.", qi13.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        ' Only three subreport names are matched here. Any transh or section-9 subreports in this
        ' report class would stay unbound.
        For Each subRpt In rpt.Subreports
            obj = subRpt.Name.Trim
            Select Case obj
                Case "2. Реквизиты нерезидента (нерезидентов)"
                    subRpt.SetDataSource(qi_1.DT)

                Case "4. Сведения об оформлении, переводе и закрытии паспорта сделки"
                    subRpt.SetDataSource(qi12.DT)

                Case "5. Сведения о переоформлении паспорта сделки"
                    subRpt.SetDataSource(qi13.DT)

            End Select
        Next


        rpt.SetParameterValue("PRINT_GR31_N_DOPSOGL", blnPrint_GR31PS_N_DOPSOGL)
        rpt.SetParameterValue("PATH_LOG", IIf(File.Exists(gPath_LOGO_PS) And gPR_LOGO_PS.Trim.Length > 0, gPath_LOGO_PS, ""))

        If gPR_EP_PS.Trim.Length > 0 Then
            Dim p As String = CheckAndGetgPath_EP("PS", RESIDENT_ID, PS_ID, "", "")
            If p.Length > 0 Then
                rpt.SetParameterValue("PATH_EP", p)
            Else
                rpt.SetParameterValue("PATH_EP", "")
            End If
        Else
            rpt.SetParameterValue("PATH_EP", "")
        End If

        ' Here the signature flag toggles Section6, while the stamp picture and the objects hidden
        ' below are looked up in Section5.
        If blnPrint_Podpis_PS Then
            rpt.Section6.SectionFormat.EnableSuppress = False
        Else
            rpt.Section6.SectionFormat.EnableSuppress = True
        End If

        'Код для формирования изображения ЭЦП
        If gPR_EP_PS.Trim.Length > 0 Then
            Dim imgObject As CrystalDecisions.CrystalReports.Engine.ReportObject = rpt.Section5.ReportObjects("Picture4")
            GetSizeForStamp(imgObject, "PS")

            ' Same rule as in the credit variant: only a trimmed value of exactly "1" keeps the
            ' picture at its current position.
            If Not gPR_CUR_SET_PS.Trim = "1" Then
                rpt.Section5.ReportObjects("Picture4").Top = gTOP_PS
                rpt.Section5.ReportObjects("Picture4").Left = gLEFT_PS
            End If
            If gPR_NO_PODPIS_PS.Trim.Length > 0 Then
                rpt.Section5.ReportObjects("Box6").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text3").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text6").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("DOL1").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text40").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("FIO1").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Line14").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text78").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text80").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("DUPOLNOMB1").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text4").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text62").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("DOL11").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text72").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("FIO11").ObjectFormat.EnableSuppress = True
                ' The line objects hidden in this report are Line16 and Line15, where the credit
                ' report uses Line28 and Line29. The lists have to follow each report's own object
                ' names.
                rpt.Section5.ReportObjects("Line16").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text75").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("DOL21").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text76").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("FIO21").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Line15").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text79").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("Text81").ObjectFormat.EnableSuppress = True
                rpt.Section5.ReportObjects("DUPOLNOMR11").ObjectFormat.EnableSuppress = True
            End If
        End If

        If blnPrintDuplex = False Then
            rpt.PrintOptions.PrinterDuplex = CrystalDecisions.Shared.PrinterDuplex.Simplex
        Else
            rpt.PrintOptions.PrinterDuplex = CrystalDecisions.Shared.PrinterDuplex.Default
        End If

        Select Case TypePrint
            Case 0 'Просмотр

                Viewer.ReportSource = rpt

            Case 1 'Печать
                Try
                    ' Same page range and collation as the credit variant. The report is disposed
                    ' whether or not printing succeeds.
                    rpt.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    rpt.Dispose()
                End Try

            Case 2 'Экспорт файла
                Dim ext As String
                Dim et As Integer

                Select Case ExportFormat.ToUpper
                    Case "XLS"
                        ext = "." & VK.ExcelExt
                        et = CrystalDecisions.Shared.ExportFormatType.Excel
                        ' The extension-to-type rule is shared with the credit variant, so "xlsx"
                        ' selects ExcelWorkbook and every other ExcelExt selects Excel.
                        If VK.ExcelExt = "xlsx" Then et = CrystalDecisions.Shared.ExportFormatType.ExcelWorkbook
                    Case "PDF"
                        ext = ".pdf"
                        et = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                    Case Else
                        ext = ".doc"
                        et = CrystalDecisions.Shared.ExportFormatType.WordForWindows
                End Select

                Try
                    rpt.ExportToDisk(et, FileName & ext)
                    rpt.Dispose()
                Catch ex As System.Exception

                    ' Unlike the credit variant, this message does not include the target file
                    ' name. ResourceName is still read before the report is disposed.
                    Message.Error("Произошла ошибка при формировании печатной формы ПС.", ex, "Отчет " & rpt.ResourceName)
                    rpt.Dispose()
                End Try
        End Select

    End Sub


End Class

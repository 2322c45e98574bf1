' Fills two Crystal Reports forms, a contract passport and a credit passport, with data from SQL
' Server stored procedures and then shows, prints or exports them. Each method runs the same steps
' in order: it binds the main table and the subreport tables from procedures keyed by the current
' bank, the resident and the passport, then sets parameters and layout from shared [GLOBAL]
' settings, and finally sends the report where TypePrint says. If any query fails, the method
' reports the error, disposes the report and produces no output. The credit method runs three more
' queries and fills more subreports.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports System.IO
Imports BCCAS.Security
Imports BCCAS.Data
Imports ClosedXML.Excel
Imports System.Drawing
Imports System.Math
Imports CrystalDecisions.ReportSource
Imports System.Windows.Forms


Partial Public Class FrmReportViewer
    Inherits Form

#Region "Паспорт сделки"
    ''' <summary>
    ''' TypePrint 0 hands the report to the shared Viewer, 1 prints it and 2 exports it to FileName
    ''' plus an extension taken from ExportFormat. RESIDENT_ID and PS_ID arrive as strings and go
    ''' through CInt, so they must be numeric. For example "42" becomes 42 and "12.6" rounds to 13.
    ''' A non-numeric value throws InvalidCastException when the first query's parameters are built,
    ''' before any query runs. The optional Copies argument is used only when printing.
    ''' </summary>
    Public Shared Sub Print_PS_CONTRACT_138I_3438U(ByVal TypePrint As Integer, ByVal RESIDENT_ID As String, ByVal PS_ID As String, ByVal FileName As String, ByVal ExportFormat As String, Optional ByVal Copies As Integer = 1)
        Dim Report As New PS_Contract_138I_3438U()
        'Подключение к базе
        Dim SqlCmd As SqlClient.SqlCommand
        '-----------------------------------------------------------------------------------
        'Данные для основного отчета
        SqlCmd = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        ' Every query in this method takes the same three keys, so all the data sets describe the
        ' same passport. BANK_ID comes from the application-wide current context, not from the
        ' caller.
        SqlCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' Status is checked after each query. A non-zero value means failure, and Info.Error
        ' carries the cause that the error dialog shows.
        Dim Info As ExecuteQueryInfo = Sql.ExecuteQuery(SqlCmd)
        If Info.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", Info.Error, "")
            Report.Dispose()
            Exit Sub
        End If
        ' The table is named after the procedure before binding, so the report's main table gets a
        ' known name to match against.
        Info.DT.TableName = "PS_SELECT_PRINT"
        Report.SetDataSource(Info.DT)
        '-----------------------------------------------------------------------------------
        '-----------------------------------------------------------------------------------
        'п.2.НЕРЕЗИДЕНТ
        SqlCmd = BCCAS.Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)
        SqlCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' The subreport tables are only collected here and are bound later, after every query has
        ' succeeded. A failure at any point therefore leaves nothing half-bound.
        Dim InfoNerezident As ExecuteQueryInfo = Sql.ExecuteQuery(SqlCmd)
        If InfoNerezident.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", InfoNerezident.Error, "")
            Report.Dispose() : Exit Sub
        End If
        '-----------------------------------------------------------------------------------
        'п.4.4.Перевод
        SqlCmd = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_PEREVOD_SELECT ", CommandType.StoredProcedure)
        SqlCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim InfoPerevod As ExecuteQueryInfo = Sql.ExecuteQuery(SqlCmd)
        If InfoPerevod.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", InfoPerevod.Error, "")
            Report.Dispose() : Exit Sub
        End If
        '-----------------------------------------------------------------------------------
        'п.5
        SqlCmd = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_MOD_SELECT_PRINT_138I ", CommandType.StoredProcedure)
        SqlCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' DBNull.Value sends SQL NULL. A Nothing value would leave the parameter without a value.
        SqlCmd.Parameters.AddWithValue("@D_CALC", DBNull.Value)
        'если не передаем дату, то самую последнюю запись из ПС_МОД таблицы выберем
        Dim InfoMod As ExecuteQueryInfo = Sql.ExecuteQuery(SqlCmd)
        If InfoMod.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", InfoMod.Error, "")
            Report.Dispose() : Exit Sub
        End If
        '-----------------------------------------------------------------------------------
        '-----------------------------------------------------------------------------------
        Dim r As ReportDocument
        ' Subreports are matched by their trimmed name, which must equal these captions exactly,
        ' character for character. A subreport with any other name keeps whatever data it was
        ' designed with.
        For Each r In Report.Subreports
            Select Case r.Name.Trim
                Case "2. Реквизиты нерезидента (нерезидентов)"
                    r.SetDataSource(InfoNerezident.DT)
                Case "4. Сведения об оформлении, переводе и закрытии паспорта сделки"
                    r.SetDataSource(InfoPerevod.DT)
                Case "5. Сведения о переоформлении паспорта сделки"
                    r.SetDataSource(InfoMod.DT)
            End Select
        Next
        ' Parameters are set only after all data sources are bound. PATH_LOG gets the logo path
        ' only when the logo file exists and the logo flag is not blank; otherwise it gets an
        ' empty string.
        Report.SetParameterValue("PRINT_GR31_N_DOPSOGL", [GLOBAL].blnPrint_GR31PS_N_DOPSOGL)
        Report.SetParameterValue("PATH_LOG", IIf(File.Exists([GLOBAL].gPath_LOGO_PS) And [GLOBAL].gPR_LOGO_PS.Trim.Length > 0, [GLOBAL].gPath_LOGO_PS, ""))
        ' PATH_EP is always assigned, either a path or an empty string, so the report never
        ' prompts for it. The path comes from VK.CheckAndGetgPath_EP only when the gPR_EP_PS flag
        ' is set and the call returns a non-empty string.
        If [GLOBAL].gPR_EP_PS.Trim.Length > 0 Then
            Dim sPath_EP As String = VK.CheckAndGetgPath_EP("PS", RESIDENT_ID, PS_ID, "", "")
            If sPath_EP.Length > 0 Then
                Report.SetParameterValue("PATH_EP", sPath_EP)
            Else
                Report.SetParameterValue("PATH_EP", "")
            End If
        Else
            Report.SetParameterValue("PATH_EP", "")
        End If
        ' The blnPrint_Podpis_PS setting alone decides whether the whole of Section5 is printed or
        ' hidden.
        If [GLOBAL].blnPrint_Podpis_PS Then
            Report.Section5.SectionFormat.EnableSuppress = False
        Else
            Report.Section5.SectionFormat.EnableSuppress = True
        End If
        ' This block uses the same flag as the PATH_EP block above. It sizes the Picture4 object
        ' in Section5 through VK.GetSizeForStamp. When gPR_CUR_SET_PS is anything other than "1",
        ' the picture is also moved to the stored gTOP_PS and gLEFT_PS coordinates.
        If [GLOBAL].gPR_EP_PS.Trim.Length > 0 Then
            Dim ObjectPICTYre4 As ReportObject
            ObjectPICTYre4 = Report.Section5.ReportObjects.Item("Picture4")
            VK.GetSizeForStamp(ObjectPICTYre4, "PS")
            If [GLOBAL].gPR_CUR_SET_PS.Trim <> "1" Then
                ' CInt means gTOP_PS and gLEFT_PS must hold whole numbers or numeric text.
                ' Non-numeric text throws InvalidCastException here, after all the data has been
                ' loaded.
                Report.Section5.ReportObjects("Picture4").Top = CInt([GLOBAL].gTOP_PS)
                Report.Section5.ReportObjects("Picture4").Left = CInt([GLOBAL].gLEFT_PS)
            End If
            ' When gPR_NO_PODPIS_PS is not blank, the listed Section5 objects are hidden one by
            ' one, and only the stamp picture stays visible. The names must match objects in this
            ' report's Section5, and this step applies only when the EP flag above is set.
            If [GLOBAL].gPR_NO_PODPIS_PS.Trim.Length > 0 Then
                Report.Section5.ReportObjects.Item("Box6").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Text3").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Text6").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("DOL1").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Text40").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("FIO1").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Line5").ObjectFormat.EnableSuppress = True

                ' This is the second group of hidden Section5 objects.
                Report.Section5.ReportObjects.Item("Text78").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Text80").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("DUPOLNOMB1").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Text1").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Text4").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("DOL12").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Text9").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("FIO12").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Line8").ObjectFormat.EnableSuppress = True

                ' This is the third group of hidden Section5 objects.
                Report.Section5.ReportObjects.Item("Text10").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("DOL22").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Text11").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("FIO22").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Line11").ObjectFormat.EnableSuppress = True

                ' This is the last group of hidden Section5 objects.
                Report.Section5.ReportObjects.Item("Text12").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Text13").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("DUPOLNOMR12").ObjectFormat.EnableSuppress = True

            End If
        End If
        '-----------------------------------------------------------------------------------
        If Not ([GLOBAL].blnPrintDuplex) Then
            Report.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex
        Else
            Report.PrintOptions.PrinterDuplex = PrinterDuplex.Default
        End If

        ' With any TypePrint value other than 0, 1 or 2, the method produces no output.
        Select Case TypePrint
            Case 0
                ' The report is not disposed in this case, because the viewer keeps using it to
                ' display the pages.
                Viewer.ReportSource = Report
            Case 1
                Try
                    ' The arguments are copies, collate set to True, and a page range of 1 to
                    ' 9999, so in practice every page is printed. Finally disposes the report even
                    ' if printing throws, and the exception still reaches the caller.
                    Report.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    Report.Dispose()
                End Try
            Case 2
                Dim FileType As String
                Dim ExportType As Integer
                ' The format match ignores case. For example, "pdf" with FileName "ps_1" writes
                ' "ps_1.pdf". "XLS" takes its extension from VK.ExcelExt and uses ExcelWorkbook
                ' only when that extension is exactly "xlsx". Any other value, including an empty
                ' string, falls through to a Word ".doc" file.
                Select Case ExportFormat.ToUpper
                    Case "XLS"
                        FileType = "." & VK.ExcelExt
                        ExportType = If(VK.ExcelExt = "xlsx", ExportFormatType.ExcelWorkbook, ExportFormatType.Excel)
                    Case "PDF"
                        FileType = ".pdf"
                        ExportType = ExportFormatType.PortableDocFormat
                    Case Else
                        FileType = ".doc"
                        ExportType = ExportFormatType.WordForWindows
                End Select

                Try
                    ' FileName must not include an extension, because one is always appended here.
                    Report.ExportToDisk(ExportType, FileName & FileType)
                    Report.Dispose()
                Catch ex As Exception
                    ' The message reads Report.ResourceName, so the report is disposed only after
                    ' the message has been built. The text suggests the target file may be open in
                    ' another program.
                    BCCAS.Message.Error("Произошла ошибка при формировании печатной формы ПС." & vbCrLf &
                                  "Не удалось сформировать файл: " & vbCrLf &
                                  FileName & FileType & vbCrLf &
                                  "Возможно, файл открыт другой программой.", ex, "Отчет " & Report.ResourceName)
                    Report.Dispose()
                End Try
        End Select


    End Sub
    ''' <summary>
    ''' This follows the same flow as the contract method above but loads PS_Credit_138I_3438U, and
    ''' it needs three more successful queries before anything is bound. The parameter rules, ID
    ''' conversion and TypePrint values are the same.
    ''' </summary>
    Public Shared Sub Print_PS_CREDIT_138I_3438U(ByVal TypePrint As Integer, ByVal RESIDENT_ID As String, ByVal PS_ID As String, ByVal FileName As String, ByVal ExportFormat As String, Optional ByVal Copies As Integer = 1)
        Dim Report As New PS_Credit_138I_3438U()
        '-----------------------------------------------------------------------------------
        'Данные для основного отчета
        Dim SqlCmd As SqlClient.SqlCommand
        ' The main table comes from the same procedure and under the same table name as in the
        ' contract form, so both layouts read one shared data shape.
        SqlCmd = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        SqlCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim Info As ExecuteQueryInfo = Sql.ExecuteQuery(SqlCmd)
        If Info.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", Info.Error, "")
            Report.Dispose()
            Exit Sub
        End If
        Info.DT.TableName = "PS_SELECT_PRINT"
        Report.SetDataSource(Info.DT)
        '-----------------------------------------------------------------------------------
        '-----------------------------------------------------------------------------------
        'п.2.НЕРЕЗИДЕНТ
        SqlCmd = BCCAS.Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)
        SqlCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' The nonresident, transfer and reissue queries are the same as in the contract method and
        ' feed subreports with the same captions.
        Dim InfoNerezident As ExecuteQueryInfo = Sql.ExecuteQuery(SqlCmd)
        If InfoNerezident.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", InfoNerezident.Error, "")
            Report.Dispose() : Exit Sub
        End If
        '-----------------------------------------------------------------------------------
        'п.4.4.Перевод
        SqlCmd = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_PEREVOD_SELECT ", CommandType.StoredProcedure)
        SqlCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim InfoPerevod As ExecuteQueryInfo = Sql.ExecuteQuery(SqlCmd)
        If InfoPerevod.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", InfoPerevod.Error, "")
            Report.Dispose() : Exit Sub
        End If
        '-----------------------------------------------------------------------------------
        'п.5
        SqlCmd = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_MOD_SELECT_PRINT_138I ", CommandType.StoredProcedure)
        SqlCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' As in the contract method, a NULL date is sent here.
        SqlCmd.Parameters.AddWithValue("@D_CALC", DBNull.Value)
        'если не передаем дату, то самую последнюю запись из ПС_МОД таблицы выберем
        Dim InfoMod As ExecuteQueryInfo = Sql.ExecuteQuery(SqlCmd)
        If InfoMod.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", InfoMod.Error, "")
            Report.Dispose() : Exit Sub
        End If
        '-----------------------------------------------------------------------------------
        'п.9.2.Сведения о сумме и сроках привлечения (предоставления) траншей по кредитному договору
        SqlCmd = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_KR_TRANSH ", CommandType.StoredProcedure)
        SqlCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim InfoTransh As ExecuteQueryInfo = Sql.ExecuteQuery(SqlCmd)
        If InfoTransh.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", InfoTransh.Error, "")
            Report.Dispose() : Exit Sub
        End If
        '-----------------------------------------------------------------------------------
        'п.9.4-5.Сведения об изменениях условий кредитного договора по плану срочности в связи с досрочным частично возвратом кредита
        SqlCmd = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_GRAF_VOZV_SELECT ", CommandType.StoredProcedure)
        SqlCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim InfoGrafic As ExecuteQueryInfo = Sql.ExecuteQuery(SqlCmd)
        If InfoGrafic.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", InfoGrafic.Error, "")
            Report.Dispose() : Exit Sub
        End If
        '-----------------------------------------------------------------------------------
        'п.9.5-5.Сведения об уступке прав требования по договору займа (банковского кредита) по договорам уступки прав требования, заключаемым банками с российскими юридическими лицами
        SqlCmd = BCCAS.Current.Sql.NewSqlCommand("dbo.ZAIM_SELECT", CommandType.StoredProcedure)
        SqlCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim InfoZaim As ExecuteQueryInfo = Sql.ExecuteQuery(SqlCmd)
        If InfoZaim.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", InfoZaim.Error, "")
            Report.Dispose() : Exit Sub
        End If
        '-----------------------------------------------------------------------------------
        Dim r As ReportDocument
        ' Six subreport captions are matched here, three shared with the contract form and three
        ' specific to the credit form. The mapping follows the data sets collected above, not the
        ' numbering in the section comments.
        For Each r In Report.Subreports
            Select Case r.Name.Trim
                Case "2. Реквизиты нерезидента (нерезидентов)"
                    r.SetDataSource(InfoNerezident.DT)
                Case "4. Сведения об оформлении, переводе и закрытии паспорта сделки"
                    r.SetDataSource(InfoPerevod.DT)
                Case "5. Сведения о переоформлении паспорта сделки"
                    r.SetDataSource(InfoMod.DT)
                Case "3.2. Сведения о сумме и сроках привлечения (предоставления) траншей по кредитному договору"
                    r.SetDataSource(InfoTransh.DT)
                Case "9.2."
                    r.SetDataSource(InfoGrafic.DT)
                Case "9.5."
                    r.SetDataSource(InfoZaim.DT)
            End Select
        Next
        ' Parameter and PATH_EP handling is identical to the contract method. Both forms read the
        ' same PS settings from [GLOBAL], so changing a setting affects both.
        Report.SetParameterValue("PRINT_GR31_N_DOPSOGL", [GLOBAL].blnPrint_GR31PS_N_DOPSOGL)
        Report.SetParameterValue("PATH_LOG", IIf(File.Exists([GLOBAL].gPath_LOGO_PS) And [GLOBAL].gPR_LOGO_PS.Trim.Length > 0, [GLOBAL].gPath_LOGO_PS, ""))
        If [GLOBAL].gPR_EP_PS.Trim.Length > 0 Then
            Dim sPath_EP As String = VK.CheckAndGetgPath_EP("PS", RESIDENT_ID, PS_ID, "", "")
            If sPath_EP.Length > 0 Then
                Report.SetParameterValue("PATH_EP", sPath_EP)
            Else
                Report.SetParameterValue("PATH_EP", "")
            End If
        Else
            Report.SetParameterValue("PATH_EP", "")
        End If
        ' The stamp sizing and positioning repeat the contract method's rules for Picture4 in this
        ' report's own Section5.
        If [GLOBAL].gPR_EP_PS.Trim.Length > 0 Then
            Dim ObjectPICTYre4 As ReportObject
            ObjectPICTYre4 = Report.Section5.ReportObjects.Item("Picture4")
            VK.GetSizeForStamp(ObjectPICTYre4, "PS")
            If [GLOBAL].gPR_CUR_SET_PS.Trim <> "1" Then
                Report.Section5.ReportObjects("Picture4").Top = CInt([GLOBAL].gTOP_PS)
                Report.Section5.ReportObjects("Picture4").Left = CInt([GLOBAL].gLEFT_PS)
            End If
            ' The set of hidden objects matches the contract form in purpose, but several names
            ' differ, such as Line14, DOL11, FIO21 and DUPOLNOMR11. Each name must exist in the
            ' credit report's Section5, so the two lists cannot be swapped.
            If [GLOBAL].gPR_NO_PODPIS_PS.Trim.Length > 0 Then
                Report.Section5.ReportObjects.Item("Box6").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Text3").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Text6").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("DOL1").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Text40").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("FIO1").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Line14").ObjectFormat.EnableSuppress = True

                Report.Section5.ReportObjects.Item("Text78").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Text80").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("DUPOLNOMB1").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Text4").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Text62").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("DOL11").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Text72").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("FIO11").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Line28").ObjectFormat.EnableSuppress = True

                Report.Section5.ReportObjects.Item("Text75").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("DOL21").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Text76").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("FIO21").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Line29").ObjectFormat.EnableSuppress = True

                Report.Section5.ReportObjects.Item("Text79").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("Text81").ObjectFormat.EnableSuppress = True
                Report.Section5.ReportObjects.Item("DUPOLNOMR11").ObjectFormat.EnableSuppress = True


            End If
        End If
        '-----------------------------------------------------------------------------------
        If Not ([GLOBAL].blnPrintDuplex) Then
            Report.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex
        Else
            Report.PrintOptions.PrinterDuplex = PrinterDuplex.Default
        End If

        Select Case TypePrint
            Case 0
                ' As in the contract method, the viewer keeps the undisposed report for display.
                Viewer.ReportSource = Report
            Case 1
                Try
                    ' All pages up to 9999 are printed, collated, with the report disposed in
                    ' Finally whether printing succeeds or not.
                    Report.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    Report.Dispose()
                End Try
            Case 2
                Dim FileType As String
                Dim ExportType As Integer
                ' Export naming follows the same rules as the contract method, with
                ' case-insensitive XLS or PDF and anything else written as ".doc".
                Select Case ExportFormat.ToUpper
                    Case "XLS"
                        FileType = "." & VK.ExcelExt
                        ExportType = If(VK.ExcelExt = "xlsx", ExportFormatType.ExcelWorkbook, ExportFormatType.Excel)
                    Case "PDF"
                        FileType = ".pdf"
                        ExportType = ExportFormatType.PortableDocFormat
                    Case Else
                        FileType = ".doc"
                        ExportType = ExportFormatType.WordForWindows
                End Select

                Try
                    Report.ExportToDisk(ExportType, FileName & FileType)
                    Report.Dispose()
                Catch ex As Exception
                    ' The report name is read for the message before disposal, so that Dispose
                    ' call must stay after this message.
                    BCCAS.Message.Error("Произошла ошибка при формировании печатной формы ПС." & vbCrLf &
                                  "Не удалось сформировать файл: " & vbCrLf &
                                  FileName & FileType & vbCrLf &
                                  "Возможно, файл открыт другой программой.", ex, "Отчет " & Report.ResourceName)
                    Report.Dispose()
                End Try
        End Select
    End Sub
#End Region
End Class

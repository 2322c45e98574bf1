' Builds a printed form for one contract record and sends it to the viewer, a printer or a file.
' The form is assembled from a dozen stored-procedure results. Every query takes the same bank,
' resident and contract identifiers, and most also take the base date. The first query that fails
' shows an error, disposes the report and stops before any output. The results are bound to the
' main report and then to its subreports by name. Shared settings then fill the parameters and
' decide which signature, stamp and footer sections appear, and TypePrint picks the destination.
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports BCCAS
Imports BCCAS.Payment
Imports ELSANOR.Сlass_NPostfix
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Partial Public Class FrmReportViewer
    Inherits Form


    ''' <summary>
    ''' RESIDENT_ID and PS_ID arrive as text and are converted with CInt for every query, so
    ''' non-numeric text throws InvalidCastException. Npp, N_PS, INFO_DATE and INFO_RESULT only
    ''' become report parameters. FileName and ExportFormat matter only when TypePrint is 2, and
    ''' Copies only when it is 1.
    ''' </summary>
    Public Shared Sub Print_VBK_CONTRAKT_181I_172U_6663U(ByVal TypePrint As Integer, _
                                   ByVal RESIDENT_ID As String, _
                                   ByVal PS_ID As String, _
                                   ByVal FileName As String, _
                                   ByVal ExportFormat As String, _
                                   ByVal Npp As Integer, _
                                   ByVal N_PS As String, _
                                   ByVal INFO_DATE As String, _
                                   ByVal INFO_RESULT As Integer, _
                                   Optional ByVal Copies As Integer = 1, _
                                   Optional ByVal PrR1 As Boolean = False)


        ' The report object is created before any query so that each early exit below can dispose
        ' it.
        Dim Rpt As New VBK_CONTRACT_181I_172U_6663U

        '' данные для отчета
        Dim cmdMain As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        ' The bank comes from the current session rather than from a parameter, so the same
        ' resident and contract identifiers select data for whichever bank is active.
        cmdMain.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdMain.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdMain.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' A non-zero Status means failure: Error carries the cause for the message, and DT is used
        ' only when Status is 0.
        Dim InfoMain As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdMain)
        If InfoMain.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", InfoMain.Error)
            Rpt.Dispose() : Exit Sub
        End If
        ' The result table is named after its procedure before it becomes the main report's own
        ' data source; the subreports get their tables later, in the loop below.
        InfoMain.DT.TableName = "PS_SELECT_PRINT"
        Rpt.SetDataSource(InfoMain.DT)


        '' 2. Реквизиты нерезидента
        Dim cmdSubrepor As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)
        cmdSubrepor.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdSubrepor.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdSubrepor.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' This result stays unbound until the subreport loop, where it feeds the section named for
        ' the nonresident's details.
        Dim InfoSubrepor As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdSubrepor)
        If InfoSubrepor.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", InfoSubrepor.Error)
            Rpt.Dispose() : Exit Sub
        End If

        ''4.
        Dim cmdSubreport4 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_PEREVOD_SELECT", CommandType.StoredProcedure)
        cmdSubreport4.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdSubreport4.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdSubreport4.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' Registration, transfer and removal rows for the contract; only bank, resident and
        ' contract are passed, with no calculation date.
        Dim InfoSubreport4 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdSubreport4)
        If InfoSubreport4.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", InfoSubreport4.Error)
            Rpt.Dispose() : Exit Sub
        End If

        '' 5.1.
        Dim cmdSub3 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_MOD_SELECT_PRINT_138I", CommandType.StoredProcedure)
        cmdSub3.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdSub3.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdSub3.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' gBaseDate is passed as the calculation date here and in every later query that takes
        ' @D_CALC, so those sections reflect the state as of that date.
        cmdSub3.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim InfoSub3 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdSub3)
        If InfoSub3.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", InfoSub3.Error)
            Rpt.Dispose() : Exit Sub
        End If

        '' 8.
        Dim cmdMain8 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        cmdMain8.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdMain8.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdMain8.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim InfoMain8 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdMain8)
        If InfoMain8.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", InfoMain8.Error)
            Rpt.Dispose() : Exit Sub
        End If

        '' подотчет. сведения по внешнеторговому контракту
        Dim cmdVnesh As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.CRP_VBK_OPLATA_138", CommandType.StoredProcedure)
        cmdVnesh.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdVnesh.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdVnesh.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmdVnesh.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim InfoVnesh As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdVnesh)
        If InfoVnesh.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", InfoVnesh.Error)
            Rpt.Dispose() : Exit Sub
        End If

        '' подотчет. подтверждающие документы
        Dim cmdConfirm As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_138", CommandType.StoredProcedure)
        cmdConfirm.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdConfirm.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdConfirm.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' The same procedure is called twice, differing only in this section flag: "1" here feeds
        ' "Раздел III.I" and "2" below feeds "Раздел III.II".
        cmdConfirm.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", "1")
        cmdConfirm.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim InfoConfirm As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdConfirm)
        If InfoConfirm.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", InfoConfirm.Error)
            Rpt.Dispose() : Exit Sub
        End If

        Dim cmdConfirm2 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_138", CommandType.StoredProcedure)
        cmdConfirm2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdConfirm2.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdConfirm2.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmdConfirm2.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", "2")
        cmdConfirm2.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim InfoConfirm2 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdConfirm2)
        If InfoConfirm2.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", InfoConfirm2.Error)
            Rpt.Dispose() : Exit Sub
        End If

        '' подотчет. НарушенияØ138
        Dim cmdRazdelIV_I As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_IV_I_SELECT", CommandType.StoredProcedure)
        cmdRazdelIV_I.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdRazdelIV_I.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdRazdelIV_I.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmdRazdelIV_I.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim InfoRazdelIV_I As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdRazdelIV_I)
        If InfoRazdelIV_I.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", InfoRazdelIV_I.Error)
            Rpt.Dispose() : Exit Sub
        End If

        Dim cmdRazdelIV_II As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_IV_II_SELECT", CommandType.StoredProcedure)
        cmdRazdelIV_II.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdRazdelIV_II.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdRazdelIV_II.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmdRazdelIV_II.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim InfoRazdelIV_II As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdRazdelIV_II)
        If InfoRazdelIV_II.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", InfoRazdelIV_II.Error)
            Rpt.Dispose() : Exit Sub
        End If

        '' подотчет. сальдо Ø138
        Dim cmdRazdelV As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_SALDO_138", CommandType.StoredProcedure)
        cmdRazdelV.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdRazdelV.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdRazdelV.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmdRazdelV.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim InfoRazdelV As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdRazdelV)
        If InfoRazdelV.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", InfoRazdelV.Error)
            Rpt.Dispose() : Exit Sub
        End If

        '' подотчет. таблица Третьих лиц
        Dim cmdThirdParty As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.UK_THIRD_PARTY_SELECT", CommandType.StoredProcedure)
        cmdThirdParty.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdThirdParty.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdThirdParty.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim InfoThirdParty As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdThirdParty)
        If InfoThirdParty.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", InfoThirdParty.Error)
            Rpt.Dispose() : Exit Sub
        End If

        ' задаем источник данных для подотчетных таблиц
        Dim rptd As ReportDocument
        ' Subreport names are trimmed and then compared with these literal strings, including the
        ' trailing periods. A subreport whose name is not listed gets no data source from this
        ' method. By this point all eleven queries have succeeded, so every DT used here is
        ' filled.
        For Each rptd In Rpt.Subreports
            Select Case rptd.Name.Trim
                Case "2. Реквизиты нерезидента (нерезидентов)"
                    rptd.SetDataSource(InfoSubrepor.DT)
                Case "4. Сведения о постановке на учет, переводе и снятии с учета контракта"
                    rptd.SetDataSource(InfoSubreport4.DT)
                Case "5. Сведения о внесении изменений в раздел I ""Учетная информация"""
                    rptd.SetDataSource(InfoSub3.DT)
                Case "8."
                    rptd.SetDataSource(InfoMain8.DT)
                Case "9."
                    rptd.SetDataSource(InfoThirdParty.DT)
                Case "Раздел II."
                    rptd.SetDataSource(InfoVnesh.DT)
                Case "Раздел III.I"
                    rptd.SetDataSource(InfoConfirm.DT)
                Case "Раздел III.II"
                    rptd.SetDataSource(InfoConfirm2.DT)
                Case "Раздел IV.I."
                    rptd.SetDataSource(InfoRazdelIV_I.DT)
                Case "Раздел IV.II."
                    rptd.SetDataSource(InfoRazdelIV_II.DT)
                Case "Раздел V."
                    rptd.SetDataSource(InfoRazdelV.DT)
            End Select
        Next

        'параметры основного отчета 
        Rpt.SetParameterValue("FIO", sFIOVBK.Trim)
        ' The signer's position and name come from shared strings and are trimmed before use, so
        ' stray spaces from settings do not shift the printed text.
        Rpt.SetParameterValue("DOL", sDOLVBK.Trim)
        Rpt.SetParameterValue("@PRINT_NPS", blnPrint_N_PS)
        Rpt.SetParameterValue("@PRINT_NPAGE", blnPrint_N_Page)
        Rpt.SetParameterValue("@PRINT_TELEX", blnPrint_TELEX)
        Rpt.SetParameterValue("PRINT_GR31_N_DOPSOGL", blnPrint_GR31VBK_N_DOPSOGL)
        ' The logo path is passed only when the file exists and the logo flag is non-blank;
        ' otherwise the parameter is an empty string. Both conditions are evaluated, because And
        ' does not short-circuit.
        Rpt.SetParameterValue("PATH_LOG", IIf(File.Exists(gPath_LOGO_VBK) And gPR_LOGO_VBK.Trim.Length > 0, gPath_LOGO_VBK, ""))

        'текст сообщения в подписи в 1 строку
        Rpt.SetParameterValue("@PRINT_TEXT", sPrint_Text)

        ' The stamp image path stays empty unless the stamp flag is set. When it is set, the path
        ' comes from CheckAndGetgPath_EP for the resident and contract.
        Dim PathSignetBank As String = ""
        If gPR_EP_VBK.Trim.Length > 0 Then
            PathSignetBank = CheckAndGetgPath_EP("VBK", RESIDENT_ID, PS_ID, "", "")
        End If
        Rpt.SetParameterValue("PATH_EP", PathSignetBank)

        ' The date defaults to the base date in dd.MM.yyyy form. It is replaced by the stored
        ' signature date only when signature printing is on and that date is non-blank. Either
        ' string is then parsed back with the same pattern, so a stored date in another layout
        ' would not match it.
        Dim DtDate As String = Format(gBaseDate, "dd.MM.yyyy")
        If blnPrint_Podpis_VBK And sDATEVBK.Trim.Length > 0 Then DtDate = sDATEVBK.Trim
        Rpt.SetParameterValue("DATE", BCCAS.Convert.Date.FromString(DtDate, "dd.MM.yyyy"))

        ' The sequence number is passed as text.
        Rpt.SetParameterValue("NPP", Npp.ToString)
        Rpt.SetParameterValue("N_PS", N_PS)
        Rpt.SetParameterValue("INFO_DATE", INFO_DATE)
        ' Only INFO_RESULT = 1 prints the upper-cased "requirements met" text. Any other value,
        ' such as 0 or 2, prints the "not met" text.
        Rpt.SetParameterValue("INFO_RESULT", IIf(INFO_RESULT = 1, "требования соблюдены".ToUpper, "требования не соблюдены".ToUpper))

        ' Stamp placement runs only when the stamp flag is set, so the picture keeps its designed
        ' size and position otherwise.
        If gPR_EP_VBK.Trim.Length > 0 Then
            'задаем ширину и высоту печатки не более
            GetSizeForStamp(Rpt.PageFooterSection2.ReportObjects.Item("Picture4"), "VBK")
            ' A value of "1" keeps the current placement. Any other value moves the picture to the
            ' stored top and left offsets, and CInt throws if those are not numeric.
            If gPR_CUR_SET_VBK.Trim <> "1" Then
                Rpt.PageFooterSection2.ReportObjects.Item("Picture4").Top = CInt(gTOP_VBK)
                Rpt.PageFooterSection2.ReportObjects.Item("Picture4").Left = CInt(gLEFT_VBK)
            End If

            'проверяем, есть ли отметка, что подпись не нужно печатать
            If gPR_NO_PODPIS_VBK.Trim.Length > 0 Then
                Rpt.PageFooterSection2.ReportObjects.Item("Box6").ObjectFormat.EnableSuppress = True
                Rpt.PageFooterSection2.ReportObjects.Item("Text3").ObjectFormat.EnableSuppress = True
                Rpt.PageFooterSection2.ReportObjects.Item("Text6").ObjectFormat.EnableSuppress = True
                Rpt.PageFooterSection2.ReportObjects.Item("DOL1").ObjectFormat.EnableSuppress = True
                Rpt.PageFooterSection2.ReportObjects.Item("Text40").ObjectFormat.EnableSuppress = True
                Rpt.PageFooterSection2.ReportObjects.Item("FIO1").ObjectFormat.EnableSuppress = True
                Rpt.PageFooterSection2.ReportObjects.Item("Line8").ObjectFormat.EnableSuppress = True
                Rpt.PageFooterSection2.ReportObjects.Item("Text78").ObjectFormat.EnableSuppress = True
                Rpt.PageFooterSection2.ReportObjects.Item("Text80").ObjectFormat.EnableSuppress = True
                Rpt.PageFooterSection2.ReportObjects.Item("DATE1").ObjectFormat.EnableSuppress = True
            End If
        End If

        ' проверяем отмечено ли печатать подпись
        If blnPrint_Podpis_VBK = True Then
            ' This switch hides or shows the whole page footer, so the object-level suppression
            ' above only has an effect when signature printing is on.
            Rpt.PageFooterSection2.SectionFormat.EnableSuppress = False
        Else
            Rpt.PageFooterSection2.SectionFormat.EnableSuppress = True
        End If

        ' PrR1 hides seven report-footer sections; when it is False their designed visibility is
        ' left unchanged.
        If PrR1 = True Then
            Rpt.ReportFooterSection2.SectionFormat.EnableSuppress = True
            Rpt.ReportFooterSection3.SectionFormat.EnableSuppress = True
            Rpt.ReportFooterSection13.SectionFormat.EnableSuppress = True
            Rpt.ReportFooterSection5.SectionFormat.EnableSuppress = True
            Rpt.ReportFooterSection4.SectionFormat.EnableSuppress = True
            Rpt.ReportFooterSection6.SectionFormat.EnableSuppress = True
            Rpt.ReportFooterSection7.SectionFormat.EnableSuppress = True
        End If

        'устанавливаем, будем печатать в 2-е стороны или нет
        If blnPrintDuplex = False Then
            ' Duplex off forces one-sided printing, while duplex on leaves the printer's own
            ' default rather than requesting a specific two-sided mode.
            Rpt.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex
        Else
            Rpt.PrintOptions.PrinterDuplex = PrinterDuplex.Default
        End If
        ' Any TypePrint value other than 0, 1 or 2 matches no case and produces no output.
        Select Case TypePrint

            Case 0
                ' The report is handed to the viewer and is not disposed here, since the viewer
                ' still displays it.
                Viewer.ReportSource = Rpt
            Case 1
                Try
                    ' Prints Copies copies, collated, for pages 1 to 9999, which in practice
                    ' covers the whole document. Finally disposes the report even if printing
                    ' throws, and the exception still propagates to the caller.
                    Rpt.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    Rpt.Dispose()
                End Try
            Case 2
                Dim ExportExt As String
                Dim ExportTypeFormat As ExportFormatType

                ' The format is matched case-insensitively; any value other than XLS or PDF,
                ' including an empty string, falls through to Word.
                Select Case ExportFormat.ToUpper
                    Case "XLS"
                        ExportExt = "." & VK.ExcelExt
                        '' если не выбран шаблон excel, то сохраняем в старом формате
                        ExportTypeFormat = If(VK.ExcelExt = "xlsx", ExportFormatType.ExcelWorkbook, ExportFormatType.Excel)
                    Case "PDF"
                        '' пробуем как pdf отправить
                        ExportExt = ".pdf"
                        ExportTypeFormat = ExportFormatType.PortableDocFormat
                    Case Else
                        '' иначе сохраняем как ворд
                        ExportExt = ".doc"
                        ExportTypeFormat = ExportFormatType.WordForWindows
                End Select

                '' сохраняем в файл
                Try
                    ' The extension is appended to FileName, so FileName should be passed without
                    ' one; for example, "report" with ExportFormat "pdf" is written as
                    ' "report.pdf".
                    Rpt.ExportToDisk(ExportTypeFormat, FileName & ExportExt)
                    Rpt.Dispose()
                Catch ex As Exception
                    ' An export failure, such as the target file being open elsewhere, is shown to
                    ' the user rather than rethrown. The report's resource name is passed as extra
                    ' context, and the report is disposed on both paths.
                    Message.Error("Произошла ошибка при сохранении печатной формы ВБК по контракту (181-И)." & vbCrLf & _
                      "Не удалось сформировать файл: " & vbCrLf & FileName & ExportExt & vbCrLf & _
                      "Возможно, файл открыт другой программой.", ex, "Отчет " + Rpt.ResourceName)
                    Rpt.Dispose()
                End Try

        End Select
    End Sub

End Class

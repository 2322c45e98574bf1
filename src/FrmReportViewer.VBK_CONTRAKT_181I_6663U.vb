' Builds and outputs the printed form for one contract's record (181-И) as a Crystal report. The
' shared method runs a fixed series of stored procedures keyed by bank, resident and PS, binds the
' first result to the main report and the rest to subreports matched by name. It then sets
' parameters from form-level globals (signer, flags, logo, stamp file, date) and shows or hides
' footer sections. Finally it views, prints or exports the report depending on TypePrint. Every
' query must succeed before any output happens, since each failure disposes the report and exits.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.IO
Imports CrystalDecisions.Windows.Forms
Imports BCCAS

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

#Region "Печать ВБК по контракту (181-И)"

    ''' <summary>
    ''' TypePrint selects the output: 0 shows the report in Viewer, 1 prints it, and 2 exports it to
    ''' FileName plus an extension chosen from ExportFormat. Copies applies only to printing. PrR1
    ''' hides a group of report footers. Npp is not read in this method.
    ''' </summary>
    Public Shared Sub Print_VBK_CONTRAKT_181I_6663U(ByVal TypePrint As Integer, ByVal RESIDENT_ID As String, _
                                             ByVal PS_ID As String, _
                                             ByVal FileName As String, _
                                             ByVal ExportFormat As String, _
                                             Optional ByVal Copies As Integer = 1, Optional ByVal PrR1 As Boolean = False, _
                                             Optional ByVal Npp As Integer = 0)

        ' The report is created before any query so that every early exit below can dispose it.
        Dim rpt As New VBK_CONTRACT_181I_6663U

        ' Each query takes the same three keys. CInt on RESIDENT_ID or PS_ID throws if either
        ' string is not a whole number, so bad input fails before any output.
        Dim SelectSqlCommand As SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        SelectSqlCommand.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SelectSqlCommand.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SelectSqlCommand.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim SelectExecuteInfo As Security.ExecuteQueryInfo = _
        Security.Sql.ExecuteQuery(SelectSqlCommand)
        ' A true Status is reported as an error, and the report is then disposed without being
        ' bound. Every query in this method follows the same pattern.
        If SelectExecuteInfo.Status Then
            Message.Error("Ошибка при формировании отчёта.", SelectExecuteInfo.Error, "")
            rpt.Dispose() : Exit Sub
        End If
        ' The result table is renamed to the procedure name before it becomes the main report's
        ' data source; the other results are bound later, in the subreport loop.
        SelectExecuteInfo.DT.TableName = "PS_SELECT_PRINT"
        rpt.SetDataSource(SelectExecuteInfo.DT)

        '2. Реквизиты нерезидента (нерезидентов)
        Dim SelectSqlCommand1 As SqlCommand = Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)
        SelectSqlCommand1.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SelectSqlCommand1.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SelectSqlCommand1.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim SelectExecuteInfo1 As Security.ExecuteQueryInfo = _
        Security.Sql.ExecuteQuery(SelectSqlCommand1)
        If SelectExecuteInfo1.Status Then
            Message.Error("Ошибка при формировании отчёта.", SelectExecuteInfo1.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        ' 4. Сведения о постановке на учет, переводе и снятии с учета контракта

        Dim SelectSqlCommand2 As SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_PEREVOD_SELECT", CommandType.StoredProcedure)
        SelectSqlCommand2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SelectSqlCommand2.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SelectSqlCommand2.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim SelectExecuteInfo2 As Security.ExecuteQueryInfo = _
        Security.Sql.ExecuteQuery(SelectSqlCommand2)
        If SelectExecuteInfo2.Status Then
            Message.Error("Ошибка при формировании отчёта.", SelectExecuteInfo2.Error, "")
            rpt.Dispose() : Exit Sub
        End If


        '5. Сведения о внесении изменений в раздел I "Учетная информация"
        Dim SelectSqlCommand3 As SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_MOD_SELECT_PRINT_138I", CommandType.StoredProcedure)
        SelectSqlCommand3.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SelectSqlCommand3.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SelectSqlCommand3.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        SelectSqlCommand3.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim SelectExecuteInfo3 As Security.ExecuteQueryInfo = _
        Security.Sql.ExecuteQuery(SelectSqlCommand3)
        If SelectExecuteInfo3.Status Then
            Message.Error("Ошибка при формировании отчёта.", SelectExecuteInfo3.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        '8. Сведения о поступлении средств от нерезидента
        Dim SelectSqlCommand4 As SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        SelectSqlCommand4.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SelectSqlCommand4.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SelectSqlCommand4.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim SelectExecuteInfo4 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(SelectSqlCommand4)
        If SelectExecuteInfo4.Status Then
            Message.Error("Ошибка при формировании отчёта.", SelectExecuteInfo4.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        'Раздел II. Сведения о фактическом поступлении средств от нерезидента по контракту 
        Dim SelectSqlCommand5 As SqlCommand = Current.Sql.NewSqlCommand("dbo.CRP_VBK_OPLATA_138", CommandType.StoredProcedure)
        SelectSqlCommand5.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SelectSqlCommand5.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SelectSqlCommand5.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        SelectSqlCommand5.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim SelectExecuteInfo5 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(SelectSqlCommand5)
        If SelectExecuteInfo5.Status Then
            Message.Error("Ошибка при формировании отчёта.", SelectExecuteInfo5.Error, "")
            rpt.Dispose() : Exit Sub
        End If


        'Раздел III. Сведения о подтверждающих документах и приложениях  
        Dim SelectSqlCommand6 As SqlCommand = Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_138", CommandType.StoredProcedure)
        SelectSqlCommand6.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SelectSqlCommand6.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SelectSqlCommand6.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        SelectSqlCommand6.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", "1")
        SelectSqlCommand6.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim SelectExecuteInfo6 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(SelectSqlCommand6)
        If SelectExecuteInfo6.Status Then
            Message.Error("Ошибка при формировании отчёта.", SelectExecuteInfo6.Error, "")
            rpt.Dispose() : Exit Sub
        End If


        'Раздел III. Сведения о подтверждающих документах и приложениях
        Dim SelectSqlCommand19 As SqlCommand = Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_138", CommandType.StoredProcedure)
        SelectSqlCommand19.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SelectSqlCommand19.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SelectSqlCommand19.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        SelectSqlCommand19.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", "2")
        SelectSqlCommand19.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim SelectExecuteInfo19 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(SelectSqlCommand19)
        If SelectExecuteInfo19.Status Then
            Message.Error("Ошибка при формировании отчёта.", SelectExecuteInfo19.Error, "")
            rpt.Dispose() : Exit Sub
        End If


        'Раздел IV. Сведения о выявленных нарушениях
        Dim SelectSqlCommand11 As SqlCommand = Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_IV_I_SELECT", CommandType.StoredProcedure)
        SelectSqlCommand11.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SelectSqlCommand11.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SelectSqlCommand11.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        SelectSqlCommand11.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim SelectExecuteInfo11 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(SelectSqlCommand11)
        If SelectExecuteInfo11.Status Then
            Message.Error("Ошибка при формировании отчёта.", SelectExecuteInfo11.Error, "")
            rpt.Dispose() : Exit Sub
        End If


        Dim SelectSqlCommand111 As SqlCommand = Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_IV_II_SELECT", CommandType.StoredProcedure)
        SelectSqlCommand111.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SelectSqlCommand111.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SelectSqlCommand111.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        SelectSqlCommand111.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim SelectExecuteInfo111 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(SelectSqlCommand111)
        If SelectExecuteInfo111.Status Then
            Message.Error("Ошибка при формировании отчёта.", SelectExecuteInfo111.Error, "")
            rpt.Dispose() : Exit Sub
        End If



        '9. Сведения об остатке средств контракта
        Dim SelectSqlCommand9 As SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_SALDO_138", CommandType.StoredProcedure)
        SelectSqlCommand9.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SelectSqlCommand9.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SelectSqlCommand9.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        SelectSqlCommand9.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim SelectExecuteInfo9 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(SelectSqlCommand9)
        If SelectExecuteInfo9.Status Then
            Message.Error("Ошибка при формировании отчёта.", SelectExecuteInfo9.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        '6. Реквизиты участника внешнеэкономической сделки - посредника (ПО, Агента)
        Dim SelectSqlCommand8 As SqlCommand = Current.Sql.NewSqlCommand("dbo.UK_THIRD_PARTY_SELECT", CommandType.StoredProcedure)
        SelectSqlCommand8.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SelectSqlCommand8.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SelectSqlCommand8.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim SelectExecuteInfo8 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(SelectSqlCommand8)
        If SelectExecuteInfo8.Status Then
            Message.Error("Ошибка при формировании отчёта.", SelectExecuteInfo8.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        ' Subreports are matched by exact trimmed name, including trailing dots and the escaped
        ' quotes in case "5.". A subreport whose name matches no case gets no data source from
        ' this loop.
        Dim Rs As CrystalDecisions.CrystalReports.Engine.ReportDocument
        For Each Rs In rpt.Subreports
            Dim str_Sr As Object = Rs.Name.Trim
            Select Case str_Sr
                Case "2. Реквизиты нерезидента (нерезидентов)"

                    Rs.SetDataSource(SelectExecuteInfo1.DT)

                Case "4. Сведения о постановке на учет, переводе и снятии с учета контракта"

                    Rs.SetDataSource(SelectExecuteInfo2.DT)

                Case "5. Сведения о внесении изменений в раздел I ""Учетная информация"""

                    Rs.SetDataSource(SelectExecuteInfo3.DT)

                Case "8." ' "Сведения о поступлении средств от нерезидента"

                    Rs.SetDataSource(SelectExecuteInfo4.DT)

                Case "9." ' "Сведения о бюджетных обязательствах и бюджетных расходах"

                    Rs.SetDataSource(SelectExecuteInfo8.DT)

                Case "Раздел II." ' Сведения о фактическом поступлении средств от нерезидента по контракту

                    Rs.SetDataSource(SelectExecuteInfo5.DT)

                Case "Раздел III.I" ' "Сведения о подтверждающих документах и приложениях"

                    Rs.SetDataSource(SelectExecuteInfo6.DT)

                Case "Раздел III.II" ' "Сведения о подтверждающих документах и приложениях"

                    Rs.SetDataSource(SelectExecuteInfo19.DT)

                Case "Раздел IV.I." '"Сведения о выявленных нарушениях"

                    Rs.SetDataSource(SelectExecuteInfo11.DT)

                Case "Раздел IV.II." '"Сведения о выявленных нарушениях"

                    Rs.SetDataSource(SelectExecuteInfo111.DT)

                Case "Раздел V." ' Сведения об остатке средств контракта

                    Rs.SetDataSource(SelectExecuteInfo9.DT)

            End Select
        Next

        ' as_file stays empty unless the stamp branch below fills it, and PATH_EP always receives
        ' whatever it holds.
        Dim as_file As String = ""

        rpt.SetParameterValue("FIO", sFIOVBK.Trim)
        rpt.SetParameterValue("DOL", sDOLVBK.Trim)

        ' These parameters pass form-level print options straight through to the report.
        rpt.SetParameterValue("@PRINT_NPS", blnPrint_N_PS)
        rpt.SetParameterValue("@PRINT_NPAGE", blnPrint_N_Page)
        rpt.SetParameterValue("@PRINT_TELEX", blnPrint_TELEX)
        rpt.SetParameterValue("PRINT_GR31_N_DOPSOGL", blnPrint_GR31VBK_N_DOPSOGL)

        ' PATH_LOG gets the logo path only when the file exists and gPR_LOGO_VBK is non-blank;
        ' otherwise it gets an empty string. IIf and And evaluate every operand, so both tests and
        ' both results are always computed.
        rpt.SetParameterValue("PATH_LOG", IIf(System.IO.File.Exists(gPath_LOGO_VBK) And gPR_LOGO_VBK.Trim.Length > 0, gPath_LOGO_VBK, ""))
        rpt.SetParameterValue("@PRINT_TEXT", sPrint_Text)

        ' The stamp file path is looked up only when gPR_EP_VBK is non-blank.
        If gPR_EP_VBK.Trim.Length > 0 Then
            as_file = CheckAndGetgPath_EP("VBK", RESIDENT_ID, PS_ID, "", "")
        End If
        rpt.SetParameterValue("PATH_EP", as_file)

        ' The date defaults to gBaseDate. When signatures are printed and sDATEVBK is non-blank,
        ' that text replaces it. Both are then read back with the pattern dd.MM.yyyy, so sDATEVBK
        ' is expected in that form.
        Dim ld_DATE As String = Format(gBaseDate, "dd.MM.yyyy")

        If blnPrint_Podpis_VBK And sDATEVBK.Trim.Length > 0 Then
            ld_DATE = sDATEVBK.Trim
        End If

        rpt.SetParameterValue("DATE", Convert.Date.FromString(ld_DATE, "dd.MM.yyyy"))

        Dim r_ob As CrystalDecisions.CrystalReports.Engine.ReportObject

        ' With the stamp enabled, Picture4 is sized by GetSizeForStamp. Unless gPR_CUR_SET_VBK is
        ' "1", Picture4 is also moved to gTOP_VBK and gLEFT_VBK, which must convert with CInt.
        If gPR_EP_VBK.Trim.Length > 0 Then
            r_ob = rpt.PageFooterSection2.ReportObjects("Picture4")
            GetSizeForStamp(r_ob, "VBK")
            If gPR_CUR_SET_VBK.Trim <> "1" Then
                rpt.PageFooterSection2.ReportObjects("Picture4").Top = CInt(gTOP_VBK)
                rpt.PageFooterSection2.ReportObjects("Picture4").Left = CInt(gLEFT_VBK)
            End If

            ' A non-blank gPR_NO_PODPIS_VBK hides the signature block's box, labels, position,
            ' name, line and date objects. This happens only inside the stamp branch, so without
            ' the stamp flag the block stays visible.
            If gPR_NO_PODPIS_VBK.Trim.Length > 0 Then
                rpt.PageFooterSection2.ReportObjects("Box6").ObjectFormat.EnableSuppress = True
                rpt.PageFooterSection2.ReportObjects("Text3").ObjectFormat.EnableSuppress = True
                rpt.PageFooterSection2.ReportObjects("Text6").ObjectFormat.EnableSuppress = True
                rpt.PageFooterSection2.ReportObjects("DOL1").ObjectFormat.EnableSuppress = True
                rpt.PageFooterSection2.ReportObjects("Text40").ObjectFormat.EnableSuppress = True
                rpt.PageFooterSection2.ReportObjects("FIO1").ObjectFormat.EnableSuppress = True
                rpt.PageFooterSection2.ReportObjects("Line8").ObjectFormat.EnableSuppress = True
                rpt.PageFooterSection2.ReportObjects("Text78").ObjectFormat.EnableSuppress = True
                rpt.PageFooterSection2.ReportObjects("Text80").ObjectFormat.EnableSuppress = True
                rpt.PageFooterSection2.ReportObjects("DATE1").ObjectFormat.EnableSuppress = True
            End If

        End If

        ' This decides whether the whole page footer shows. With blnPrint_Podpis_VBK off, the
        ' footer is hidden along with any stamp or signature objects set up above.
        If blnPrint_Podpis_VBK Then
            rpt.PageFooterSection2.SectionFormat.EnableSuppress = False
        Else
            rpt.PageFooterSection2.SectionFormat.EnableSuppress = True
        End If

        ' PrR1 hides seven report footer sections. When it is False they keep the suppression set
        ' in the report design.
        If PrR1 Then

            rpt.ReportFooterSection2.SectionFormat.EnableSuppress = True
            rpt.ReportFooterSection3.SectionFormat.EnableSuppress = True
            rpt.ReportFooterSection13.SectionFormat.EnableSuppress = True

            rpt.ReportFooterSection5.SectionFormat.EnableSuppress = True
            rpt.ReportFooterSection4.SectionFormat.EnableSuppress = True
            rpt.ReportFooterSection6.SectionFormat.EnableSuppress = True
            rpt.ReportFooterSection7.SectionFormat.EnableSuppress = True

        End If


        ' Duplex is forced off when blnPrintDuplex is False; otherwise the printer's default is
        ' used.
        If blnPrintDuplex = False Then rpt.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex Else rpt.PrintOptions.PrinterDuplex = PrinterDuplex.Default


        Select Case TypePrint
            ' For viewing, the report is handed to Viewer and not disposed here, because the
            ' viewer keeps using it.
            Case 0

                Viewer.ReportSource = rpt

            Case 1

                Try
                    ' The page range 1 to 9999 is used as "all pages" with collation on. Finally
                    ' disposes the report even when printing throws, and the exception still
                    ' propagates to the caller.
                    rpt.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    rpt.Dispose()
                End Try

            Case 2

                Dim s_ext As String
                Dim v_FileFormat As Integer
                ' The format is matched case-insensitively. For example, ExportFormat "pdf" with
                ' FileName "report" writes "report.pdf". Any value other than XLS or PDF,
                ' including an empty one, produces a Word ".doc" file.
                Select Case ExportFormat.ToUpper()

                    Case "XLS"

                        s_ext = "." & VK.ExcelExt
                        ' The Excel extension comes from VK.ExcelExt. Only "xlsx" selects the
                        ' workbook format; any other value uses the older Excel export type.
                        v_FileFormat = IIf(VK.ExcelExt = "xlsx", ExportFormatType.ExcelWorkbook, ExportFormatType.Excel)

                    Case "PDF"

                        s_ext = ".pdf"
                        v_FileFormat = ExportFormatType.PortableDocFormat

                    Case Else

                        s_ext = ".doc"
                        v_FileFormat = ExportFormatType.WordForWindows

                End Select

                ' The report is disposed on both the success and failure paths. The error message
                ' reads rpt.ResourceName before that dispose, and the exception is shown rather
                ' than rethrown.
                Try
                    rpt.ExportToDisk(v_FileFormat, FileName & s_ext)
                    rpt.Dispose()
                Catch ex As Exception
                    Message.Error("Произошла ошибка при сохранении печатной формы ВБК по контракту (181-И)." & vbCrLf & "Не удалось сформировать файл: " & vbCrLf & _
                    FileName & s_ext & vbCrLf & "Возможно, файл открыт другой программой.", ex, "Отчет " & rpt.ResourceName)
                    rpt.Dispose()
                End Try

        End Select

    End Sub

#End Region

End Class

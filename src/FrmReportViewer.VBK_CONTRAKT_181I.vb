' Builds and outputs the printed contract control sheet (the 181I form) for one resident and one
' contract. The report object is filled from ten stored-procedure result sets: one goes to the
' main report and nine go to named subreports. Printing options, taken from shared settings
' fields, then decide the parameters, signature stamp, footer visibility and duplex mode. The
' finished report is shown in the shared viewer, sent to the printer or exported to a file,
' depending on TypePrint.
Imports System.IO
Imports CrystalDecisions.ReportSource
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Security

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

#Region "Печать ВБК по контракту (181И-Р1)"
    ''' <summary>
    ''' TypePrint 0 shows the report in the viewer, 1 prints it and 2 exports it to FileName plus an
    ''' extension chosen from ExportFormat. RESIDENT_ID and PS_ID must be numeric strings, because
    ''' every query converts them with CInt, which throws on text such as "abc". Copies is used only
    ''' for printing, and PrR1 hides a group of report footer sections.
    ''' </summary>
    Public Shared Sub Print_VBK_CONTRAKT_181I(ByVal TypePrint As Integer, ByVal RESIDENT_ID As String, _
                             ByVal PS_ID As String, ByVal FileName As String, ByVal ExportFormat As String, _
                             Optional ByVal Copies As Integer = 1, Optional ByVal PrR1 As Boolean = False, Optional ByVal Npp As Integer = 0)

        ' Every failure path below disposes this report before leaving, so no half-filled report
        ' is kept.
        Dim report As VBK_CONTRACT_181I = New VBK_CONTRACT_181I
        Dim comm As SqlCommand, rez As ExecuteQueryInfo

        ' The first result set is the data for the main report body. All queries use the same
        ' bank, resident and contract keys.
        comm = Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        comm.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        comm.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        comm.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        rez = Security.Sql.ExecuteQuery(comm)
        ' After the error message the method returns, so the later queries and report setup
        ' do not run after a failed query.
        If rez.Status <> ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", rez.Error, "")
            report.Dispose()
            Exit Sub
        End If
        ' The table is named after its procedure before it is bound to the main report.
        rez.DT.TableName = "PS_SELECT_PRINT"
        report.SetDataSource(rez.DT)

        'Реквизиты нерезидентов
        Dim comm2 = Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)
        comm2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        comm2.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        comm2.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim Rez2 = Security.Sql.ExecuteQuery(comm2)
        ' Each of these checks stops the whole print at the first failed query, so the report is
        ' never shown with some subreports left without data.
        If Rez2.Status <> ExecuteCommandStatus.Success Then BCCAS.Message.Error("Ошибка при формировании отчёта.", Rez2.Error, "") : report.Dispose() : Exit Sub

        Dim comm3 = Current.Sql.NewSqlCommand("dbo.PS_PEREVOD_SELECT", CommandType.StoredProcedure)
        comm3.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        comm3.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        comm3.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim Rez3 = Security.Sql.ExecuteQuery(comm3)
        If Rez3.Status <> ExecuteCommandStatus.Success Then BCCAS.Message.Error("Ошибка при формировании отчёта.", Rez3.Error, "") : report.Dispose() : Exit Sub

        Dim comm4 = Current.Sql.NewSqlCommand("dbo.PS_MOD_SELECT_PRINT_138I", CommandType.StoredProcedure)
        comm4.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        comm4.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        comm4.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' Queries that take @D_CALC are evaluated at the shared base date, the same date used as
        ' the default printed date below.
        comm4.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim rez4 = Security.Sql.ExecuteQuery(comm4)
        If rez4.Status <> ExecuteCommandStatus.Success Then BCCAS.Message.Error("Ошибка при формировании отчёта.", rez4.Error, "") : report.Dispose() : Exit Sub

        ' This runs the same procedure with the same keys as the first query. It produces a
        ' separate result set for subreport 8.
        Dim comm5 = Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        comm5.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        comm5.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        comm5.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim Rez5 = Security.Sql.ExecuteQuery(comm5)
        If Rez5.Status <> ExecuteCommandStatus.Success Then BCCAS.Message.Error("Ошибка при формировании отчёта.", Rez5.Error, "") : report.Dispose() : Exit Sub

        Dim comm6 = Current.Sql.NewSqlCommand("dbo.CRP_VBK_OPLATA_138", CommandType.StoredProcedure)
        comm6.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        comm6.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        comm6.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        comm6.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim Rez6 = Security.Sql.ExecuteQuery(comm6)
        If Rez6.Status <> ExecuteCommandStatus.Success Then BCCAS.Message.Error("Ошибка при формировании отчёта.", Rez6.Error, "") : report.Dispose() : Exit Sub

        Dim comm7 = Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_138", CommandType.StoredProcedure)
        comm7.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        comm7.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        comm7.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' The same procedure is called twice, with section flag "1" here and "2" next. The two
        ' results feed subreports III.I and III.II.
        comm7.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", CStr("1"))
        comm7.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim Rez7 = Security.Sql.ExecuteQuery(comm7)
        If Rez7.Status <> ExecuteCommandStatus.Success Then BCCAS.Message.Error("Ошибка при формировании отчёта.", Rez7.Error, "") : report.Dispose() : Exit Sub

        Dim comm71 = Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_138", CommandType.StoredProcedure)
        comm71.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        comm71.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        comm71.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        comm71.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", CStr("2"))
        comm71.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim Rez71 = Security.Sql.ExecuteQuery(comm71)
        If Rez71.Status <> ExecuteCommandStatus.Success Then BCCAS.Message.Error("Ошибка при формировании отчёта.", Rez71.Error, "") : report.Dispose() : Exit Sub

        Dim comm8 = Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_IV_I_SELECT", CommandType.StoredProcedure)
        comm8.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        comm8.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        comm8.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        comm8.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim Rez8 = Security.Sql.ExecuteQuery(comm8)
        If Rez8.Status <> ExecuteCommandStatus.Success Then BCCAS.Message.Error("Ошибка при формировании отчёта.", Rez8.Error, "") : report.Dispose() : Exit Sub

        Dim comm81 = Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_IV_II_SELECT", CommandType.StoredProcedure)
        comm81.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        comm81.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        comm81.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        comm81.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim Rez81 = Security.Sql.ExecuteQuery(comm81)
        If Rez81.Status <> ExecuteCommandStatus.Success Then BCCAS.Message.Error("Ошибка при формировании отчёта.", Rez81.Error, "") : report.Dispose() : Exit Sub

        Dim comm9 = Current.Sql.NewSqlCommand("dbo.PS_SALDO_138", CommandType.StoredProcedure)
        comm9.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        comm9.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        comm9.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        comm9.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim Rez9 = Security.Sql.ExecuteQuery(comm9)
        If Rez9.Status <> ExecuteCommandStatus.Success Then BCCAS.Message.Error("Ошибка при формировании отчёта.", Rez9.Error, "") : report.Dispose() : Exit Sub


        Dim rep As CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' Subreports are matched by their trimmed name, so a name must match one of these strings
        ' exactly. A subreport whose name is not listed gets no data source here.
        For Each rep In report.Subreports
            Select Case rep.Name.Trim
                Case "2. Реквизиты нерезидента (нерезидентов)"
                    rep.SetDataSource(Rez2.DT)
                Case "4. Сведения о постановке на учет, переводе и снятии с учета контракта"
                    rep.SetDataSource(Rez3.DT)
                ' The doubled quotes in this literal produce real quote marks in the name being
                ' matched.
                Case "5. Сведения о внесении изменений в раздел I ""Учетная информация"""
                    rep.SetDataSource(rez4.DT)
                Case "8. Сведения о резиденте, которому уступаются требования (на которого переводится долг) по контракту"
                    rep.SetDataSource(Rez5.DT)
                Case "Раздел II."
                    rep.SetDataSource(Rez6.DT)
                Case "Раздел III.I"
                    rep.SetDataSource(Rez7.DT)
                Case "Раздел III.II"
                    rep.SetDataSource(Rez71.DT)
                Case "Раздел IV.I."
                    rep.SetDataSource(Rez8.DT)
                Case "Раздел IV.II."
                    rep.SetDataSource(Rez81.DT)
                Case "Раздел V."
                    rep.SetDataSource(Rez9.DT)
            End Select
        Next

        'Peredacha Parametrov-----------------------------------------------
        report.SetParameterValue("FIO", sFIOVBK.Trim)
        ' The signer's name, position and the print flags come from shared settings fields and are
        ' passed as they stand, after trimming.
        report.SetParameterValue("DOL", sDOLVBK.Trim)
        report.SetParameterValue("@PRINT_NPS", blnPrint_N_PS)
        report.SetParameterValue("@PRINT_NPAGE", blnPrint_N_Page)
        report.SetParameterValue("@PRINT_TELEX", blnPrint_TELEX)
        report.SetParameterValue("PRINT_GR31_N_DOPSOGL", blnPrint_GR31VBK_N_DOPSOGL)
        ' The logo path is passed only when the file exists and the logo setting is non-empty;
        ' otherwise an empty path is passed.
        report.SetParameterValue("PATH_LOG", IIf((File.Exists(gPath_LOGO_VBK) And gPR_LOGO_VBK.Trim.Length > 0), gPath_LOGO_VBK, ""))
        Dim gPath_EP As String = ""
        ' The e-signature stamp path is looked up only when the stamp setting is non-empty;
        ' otherwise PATH_EP stays empty.
        If gPR_EP_VBK.Trim.Length > 0 Then gPath_EP = CheckAndGetgPath_EP("VBK", RESIDENT_ID, PS_ID, "", "")
        report.SetParameterValue("PATH_EP", gPath_EP)
        ' The printed date defaults to the base date in day.month.year form. When signature
        ' printing is on and an explicit date is set, that date replaces it, so the explicit date
        ' must use the same format for the parse on the parameter line.
        Dim DateCode As String = Format(Common.gBaseDate, "dd.MM.yyyy")
        If blnPrint_Podpis_VBK And (sDATEVBK.Trim.Length > 0) Then
            DateCode = sDATEVBK.Trim
        End If
        report.SetParameterValue("DATE", BCCAS.Convert.Date.FromString(DateCode, "dd.MM.yyyy"))

        ' The stamp adjustments apply only when the e-signature setting is on. Picture4 in the
        ' second page footer is the stamp picture.
        If gPR_EP_VBK.Trim.Length > 0 Then
            Dim ObjStamp As CrystalDecisions.CrystalReports.Engine.ReportObject = _
            report.PageFooterSection2.ReportObjects("Picture4")

            ' The stamp object and "VBK" are passed to GetSizeForStamp before any position is set.
            GetSizeForStamp(ObjStamp, "VBK")
            ' Unless the setting is exactly "1" after trimming, the stamp is moved to the stored
            ' top and left values.
            If gPR_CUR_SET_VBK.Trim <> "1" Then
                report.PageFooterSection2.ReportObjects("Picture4").Top = gTOP_VBK
                report.PageFooterSection2.ReportObjects("Picture4").Left = gLEFT_VBK
            End If
            ' A non-empty no-signature setting hides ten objects of the signature block (box,
            ' labels, position, name, line and date) and leaves the stamp in place.
            If gPR_NO_PODPIS_VBK.Trim.Length > 0 Then
                report.PageFooterSection2.ReportObjects("Box6").ObjectFormat.EnableSuppress = True
                report.PageFooterSection2.ReportObjects("Text3").ObjectFormat.EnableSuppress = True
                report.PageFooterSection2.ReportObjects("Text6").ObjectFormat.EnableSuppress = True
                report.PageFooterSection2.ReportObjects("DOL1").ObjectFormat.EnableSuppress = True
                report.PageFooterSection2.ReportObjects("Text40").ObjectFormat.EnableSuppress = True
                report.PageFooterSection2.ReportObjects("FIO1").ObjectFormat.EnableSuppress = True
                report.PageFooterSection2.ReportObjects("Line8").ObjectFormat.EnableSuppress = True
                report.PageFooterSection2.ReportObjects("Text78").ObjectFormat.EnableSuppress = True
                report.PageFooterSection2.ReportObjects("Text80").ObjectFormat.EnableSuppress = True
                report.PageFooterSection2.ReportObjects("DATE1").ObjectFormat.EnableSuppress = True
            End If
        End If

        ' The whole second page footer, stamp included, is visible only when signature printing is
        ' on. So the stamp changes above have no visible effect otherwise.
        If blnPrint_Podpis_VBK Then
            report.PageFooterSection2.SectionFormat.EnableSuppress = False
        Else
            report.PageFooterSection2.SectionFormat.EnableSuppress = True
        End If

        ' With PrR1 set, these seven report footer sections are hidden and the rest of the layout
        ' is left unchanged.
        If PrR1 Then
            report.ReportFooterSection2.SectionFormat.EnableSuppress = True
            report.ReportFooterSection3.SectionFormat.EnableSuppress = True
            report.ReportFooterSection13.SectionFormat.EnableSuppress = True
            report.ReportFooterSection5.SectionFormat.EnableSuppress = True
            report.ReportFooterSection4.SectionFormat.EnableSuppress = True
            report.ReportFooterSection6.SectionFormat.EnableSuppress = True
            report.ReportFooterSection7.SectionFormat.EnableSuppress = True
        End If

        ' Simplex forces one-sided printing; otherwise the printer's default duplex mode is kept.
        If Not blnPrintDuplex Then
            report.PrintOptions.PrinterDuplex = CrystalDecisions.Shared.PrinterDuplex.Simplex
        Else
            report.PrintOptions.PrinterDuplex = CrystalDecisions.Shared.PrinterDuplex.Default
        End If


        Select Case TypePrint
            Case 0
                ' The report is not disposed in this case, because the viewer keeps using it as
                ' its source.
                Viewer.ReportSource = report
            Case 1
                Try
                    ' This prints Copies collated copies, pages 1 through 9999. The Finally block
                    ' disposes the report even if printing throws.
                    report.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    report.Dispose()
                End Try
            Case 2
                Dim ext As String, fformat As Integer

                ' ExportFormat is compared in upper case, so "pdf" and "PDF" give the same result.
                ' Any value other than XLS or PDF falls through to the .doc export.
                Select Case ExportFormat.ToUpper

                    Case "XLS"
                        ext = "." + VK.ExcelExt
                        ' The Excel format code follows the configured extension: "xlsx" gives 16,
                        ' and any other value gives 4.
                        fformat = IIf(VK.ExcelExt = "xlsx", 16, 4)
                    Case "PDF"
                        ext = ".pdf"
                        fformat = 5
                    Case Else
                        ext = ".doc"
                        fformat = 3
                End Select
                Try
                    ' The extension is appended to FileName here, so FileName is expected to come
                    ' without one. For example, "out" with PDF writes "out.pdf".
                    report.ExportToDisk(fformat, FileName + ext)
                    report.Dispose()
                Catch ex As Exception
                    ' The message includes the full target path and suggests the file may be open
                    ' in another program. ResourceName is read before the report is disposed.
                    BCCAS.Message.Error("Произошла ошибка при сохранении печатной формы ВБК по контракту (181-И)." + Chr(13) + Chr(10) + _
                           "Не удалось сформировать файл: " + Chr(13) + Chr(10) + FileName + ext + Chr(13) + Chr(10) + "Возможно, файл открыт другой программой.", ex, "Отчет " + report.ResourceName)
                    report.Dispose()

                End Try


        End Select
    End Sub

#End Region

End Class

' Builds one credit-agreement report form for a resident and a deal record, then shows it, prints
' it or exports it. The shared procedure runs ten stored procedures, each with the same bank,
' resident and PS_ID parameters. It binds the first result to the main report and the others to
' subreports matched by name. It then applies signature, date, logo and stamp settings read from
' outside the method and sends the report to the viewer, the printer or a file, depending on
' TypePrint. If any query fails, it shows an error, disposes the report and stops before any
' output.
Imports System.Data.SqlClient
Imports BCCAS.UserLibrary
Imports System.IO
Imports BCCAS.Convert
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

#Region "ВБК по кредитному договору (138 И с учетом ЗАПОЛНЕНИЕ ЛЕПЕСТКА)"
    ''' <summary>
    ''' TypePrint chooses the output: 0 shows the report in Viewer, 1 prints it, 2 exports it, and
    ''' any other value does nothing after the report is built. RESIDENT_ID and PS_ID arrive as
    ''' strings and go through CInt for every query, so they must hold integers. FileName has no
    ''' extension, because the export branch appends one. Copies is used only when printing.
    ''' </summary>
    Public Shared Sub Print_VBK_KREDIT_138I_3438U(ByVal TypePrint As Integer, ByVal RESIDENT_ID As String, ByVal PS_ID As String, ByVal FileName As String, ByVal ExportFormat As String, Optional ByVal Copies As Integer = 1)
        ' The report is created before any query runs so that every early exit below can dispose
        ' it.
        Dim Report As New VBK_KREDIT_138I_3438U

        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim qi As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
        ' The colon-separated statements all belong to the If, so a failed query shows the error,
        ' disposes the report and leaves the method in one step.
        If qi.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then BCCAS.Message.Error("Ошибка при формировании отчёта.", qi.Error, "") : Report.Dispose() : Exit Sub
        ' The table is renamed before binding so the main report receives it under the name
        ' PS_SELECT_PRINT.
        qi.DT.TableName = "PS_SELECT_PRINT"
        Report.SetDataSource(qi.DT)

        ' Results from this query and the ones after it are only kept in their own variables at
        ' this point. They are bound in the subreport loop below, so every query must succeed
        ' before any subreport receives data.
        Dim cmd_n2 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)
        cmd_n2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_n2.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_n2.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim qi_n2 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd_n2)
        If qi_n2.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then BCCAS.Message.Error("Ошибка при формировании отчёта.", qi_n2.Error, "") : Report.Dispose() : Exit Sub

        Dim cmd_n3 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_KR_TRANSH", CommandType.StoredProcedure)
        cmd_n3.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_n3.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_n3.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim qi_n3 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd_n3)
        If qi_n3.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then BCCAS.Message.Error("Ошибка при формировании отчёта.", qi_n3.Error, "") : Report.Dispose() : Exit Sub

        Dim cmd_n4 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_PEREVOD_SELECT", CommandType.StoredProcedure)
        cmd_n4.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_n4.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_n4.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim qi_n4 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd_n4)
        If qi_n4.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then BCCAS.Message.Error("Ошибка при формировании отчёта.", qi_n4.Error, "") : Report.Dispose() : Exit Sub

        Dim cmd_n5 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_MOD_SELECT_PRINT_138I", CommandType.StoredProcedure)
        cmd_n5.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_n5.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_n5.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' This query and the last three take @D_CALC from Common.gBaseDate, the same date the
        ' report falls back on later for its printed date.
        cmd_n5.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim qi_n5 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd_n5)
        If qi_n5.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then BCCAS.Message.Error("Ошибка при формировании отчёта.", qi_n5.Error, "") : Report.Dispose() : Exit Sub

        Dim cmd_n82 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_GRAF_VOZV_SELECT", CommandType.StoredProcedure)
        cmd_n82.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_n82.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_n82.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim qi_n82 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd_n82)
        If qi_n82.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then BCCAS.Message.Error("Ошибка при формировании отчёта.", qi_n82.Error, "") : Report.Dispose() : Exit Sub

        Dim cmd_n85 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.ZAIM_SELECT", CommandType.StoredProcedure)
        cmd_n85.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_n85.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_n85.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim qi_n85 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd_n85)
        If qi_n85.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then BCCAS.Message.Error("Ошибка при формировании отчёта.", qi_n85.Error, "") : Report.Dispose() : Exit Sub

        Dim cmd_n2part As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_OPLATA_138", CommandType.StoredProcedure)
        cmd_n2part.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_n2part.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_n2part.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmd_n2part.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim qi_n2part As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd_n2part)
        If qi_n2part.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then BCCAS.Message.Error("Ошибка при формировании отчёта.", qi_n2part.Error, "") : Report.Dispose() : Exit Sub

        Dim cmd_n3part As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_138", CommandType.StoredProcedure)
        cmd_n3part.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_n3part.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_n3part.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmd_n3part.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        ' DBNull.Value makes the parameter go to the procedure as SQL NULL rather than being left
        ' out.
        cmd_n3part.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", DBNull.Value)
        Dim qi_n3part As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd_n3part)
        If qi_n3part.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then BCCAS.Message.Error("Ошибка при формировании отчёта.", qi_n3part.Error, "") : Report.Dispose() : Exit Sub

        Dim cmd_nzadol As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_ZADOL_138", CommandType.StoredProcedure)
        cmd_nzadol.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_nzadol.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_nzadol.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmd_nzadol.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim qi_nzadol As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd_nzadol)
        If qi_nzadol.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then BCCAS.Message.Error("Ошибка при формировании отчёта.", qi_nzadol.Error, "") : Report.Dispose() : Exit Sub

        Dim r As ReportDocument
        ' Each subreport name is trimmed and compared with the exact captions below. A subreport
        ' whose name matches no case keeps no data source, so renaming a subreport in the report
        ' design silently breaks its binding.
        For Each r In Report.Subreports

            Select Case r.Name.Trim
                Case "2. Реквизиты нерезидента (нерезидентов)"
                    r.SetDataSource(qi_n2.DT)
                Case "3.2. Сведения о сумме и сроках привлечения (предоставления) траншей по кредитному договору"
                    r.SetDataSource(qi_n3.DT)
                Case "4. Сведения об оформлении, о переводе и закрытии паспорта сделки"
                    r.SetDataSource(qi_n4.DT)
                Case "5. Сведения о переоформлении паспорта сделки"
                    r.SetDataSource(qi_n5.DT)
                Case "8.2."
                    r.SetDataSource(qi_n82.DT)
                Case "8.5."
                    r.SetDataSource(qi_n85.DT)

                Case "Раздел II."
                    r.SetDataSource(qi_n2part.DT)
                Case "Раздел III."
                    r.SetDataSource(qi_n3part.DT)
                Case "Раздел IV."
                    r.SetDataSource(qi_nzadol.DT)

            End Select
        Next
        ' The signature name and position are trimmed before use. The four flags that follow are
        ' passed to the report unchanged.
        Report.SetParameterValue("FIO", sFIOVBK.Trim)
        Report.SetParameterValue("DOL", sDOLVBK.Trim)
        Report.SetParameterValue("@PRINT_NPS", blnPrint_N_PS)
        Report.SetParameterValue("@PRINT_NPAGE", blnPrint_N_Page)
        Report.SetParameterValue("@PRINT_TELEX", blnPrint_TELEX)
        Report.SetParameterValue("PRINT_GR31_N_DOPSOGL", blnPrint_GR31VBK_N_DOPSOGL)

        ' The date defaults to the base date formatted as dd.MM.yyyy. When signatures are printed
        ' and sDATEVBK is not blank, that text replaces the default, so sDATEVBK must use the same
        ' dd.MM.yyyy pattern to be parsed on the next line.
        Dim Date_K As String = Format(Common.gBaseDate, "dd.MM.yyyy")
        If blnPrint_Podpis_VBK And sDATEVBK.Trim.Length > 0 Then Date_K = sDATEVBK.Trim
        Report.SetParameterValue("DATE", BCCAS.Convert.Date.FromString(Date_K, "dd.MM.yyyy"))
        ' The logo path is passed only when the file exists and gPR_LOGO_VBK is not blank;
        ' otherwise the parameter is an empty string. And and IIf evaluate both sides, so
        ' File.Exists is checked even when the flag is blank.
        Report.SetParameterValue("PATH_LOG", IIf(File.Exists(gPath_LOGO_VBK) And gPR_LOGO_VBK.Trim.Length > 0, gPath_LOGO_VBK, ""))
        Dim gPath_EP_VBK As String = ""
        ' The stamp path is looked up only when gPR_EP_VBK is set; otherwise PATH_EP stays empty.
        If gPR_EP_VBK.Trim.Length > 0 Then gPath_EP_VBK = CheckAndGetgPath_EP("VBK", RESIDENT_ID, PS_ID, "", "")
        Report.SetParameterValue("PATH_EP", gPath_EP_VBK)

        ' Footer object Picture4 carries the stamp. GetSizeForStamp first applies sizing for the
        ' "VBK" kind.
        If gPR_EP_VBK.Trim.Length > 0 Then
            Dim objLineStamp As CrystalDecisions.CrystalReports.Engine.ReportObject = _
                 Report.PageFooterSection2.ReportObjects("Picture4")
            GetSizeForStamp(objLineStamp, "VBK")
            ' Unless gPR_CUR_SET_VBK is "1", the stamp is moved to the stored gTOP_VBK and
            ' gLEFT_VBK coordinates.
            If gPR_CUR_SET_VBK.Trim <> "1" Then
                Report.PageFooterSection2.ReportObjects("Picture4").Top = gTOP_VBK
                Report.PageFooterSection2.ReportObjects("Picture4").Left = gLEFT_VBK
            End If

            ' This block sits inside the stamp branch, so the signature-block objects are hidden
            ' only when a stamp is in use and gPR_NO_PODPIS_VBK is not blank.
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

        ' Hiding the whole footer section overrides the object settings above, so with signatures
        ' off neither the stamp nor the signature block appears.
        If blnPrint_Podpis_VBK = True Then
            Report.PageFooterSection2.SectionFormat.EnableSuppress = False
        Else
            Report.PageFooterSection2.SectionFormat.EnableSuppress = True
        End If

        ' Duplex is forced off when not requested; otherwise the printer's default applies.
        If blnPrintDuplex = False Then
            Report.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex
        Else
            Report.PrintOptions.PrinterDuplex = PrinterDuplex.Default
        End If

        Select Case TypePrint
            Case 0
                ' The report is not disposed here because the viewer keeps using it.
                Viewer.ReportSource = Report
            Case 1
                Try
                    ' Copies are printed collated over pages 1 to 9999. Finally disposes the
                    ' report even if printing throws, and the exception still propagates to the
                    ' caller.
                    Report.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    Report.Dispose()
                End Try
            Case 2
                Dim expFormat As String
                Dim ex As Integer
                ' The format text is compared case-insensitively. For example, "pdf" becomes "PDF"
                ' and writes FileName & ".pdf". "XLS" takes its extension from VK.ExcelExt, with
                ' code 16 when that is "xlsx" and 4 otherwise. Any other value writes a .doc file.
                Select Case ExportFormat.ToUpper
                    Case "XLS"
                        expFormat = "." & VK.ExcelExt
                        ex = If(VK.ExcelExt = "xlsx", 16, 4)
                    Case "PDF"
                        expFormat = ".pdf"
                        ex = 5
                    Case Else
                        expFormat = ".doc"
                        ex = 3
                End Select
                Try
                    ' The report is disposed on both the success and failure paths of the export.
                    Report.ExportToDisk(ex, FileName & expFormat)
                    Report.Dispose()
                Catch ex1 As Exception
                    ' Report.ResourceName is read while building the message, before the report is
                    ' disposed on the next line.
                    BCCAS.Message.Error("Произошла ошибка при сохранении печатной формы ВБК по кредитному договору (138-И с учетом 3438-У)." & Chr(13) & _
                        Chr(10) & "Не удалось сформировать файл: " & Chr(13) & Chr(10) & FileName & expFormat & Chr(13) & Chr(10) & _
                        "Возможно, файл открыт другой программой.", ex1, "Отчет " & Report.ResourceName)
                    Report.Dispose()
                End Try
        End Select

    End Sub
#End Region

End Class

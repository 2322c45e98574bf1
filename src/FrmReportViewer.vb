' Builds one printable Crystal Reports form for a single record, identified by the current bank
' id, a resident id and a PS id. It runs thirteen stored procedures in a fixed order, all of them
' filtered by those three ids, and five of them also by gBaseDate. The first failed query ends the
' method. Once every query has succeeded, the first result feeds the main report and the rest feed
' subreports chosen by name. Layout is then shaped by parameters and section suppression taken
' from shared settings fields. Finally the form is shown in the shared viewer, sent to the printer
' or exported to a file, depending on TypePrint.
Imports System.IO
Partial Public Class FrmReportViewer
    ''' <summary>
    ''' One viewer instance is shared by every call for the life of the class, so a report shown in
    ''' view mode stays alive until a later view call replaces it.
    ''' </summary>
    Private Shared Viewer As New CrystalDecisions.Windows.Forms.CrystalReportViewer
    Private Shared AlwaysON As Boolean?

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Печатные формы VBK"
    ''' <summary>
    ''' TypePrint 0 shows the report, 1 prints it and 2 exports it, and no branch runs for any other
    ''' value. RESIDENT_ID and PS_ID are strings that each command converts with CInt, so
    ''' non-numeric text throws before the first query runs. FileName is given without an extension
    ''' and is used only in export mode. ExportFormat is used only for export, Copies only for
    ''' printing, and PrR1 hides five report footer sections in every mode.
    ''' </summary>
    Public Overloads Shared Sub Print_VBK_KREDIT_181I_6663U(ByVal TypePrint As Integer, ByVal RESIDENT_ID As String, ByVal PS_ID As String, ByVal FileName As String, ByVal ExportFormat As String, Optional ByVal Copies As Integer = 1, Optional ByVal PrR1 As Boolean = False)
        ' The report is created before any query runs, so every early exit below has to dispose
        ' it.
        Dim Report As New VBK_KREDIT_181I_6663U
        Dim SqlCmd_PS As SqlClient.SqlCommand
        Dim dr_PS As BCCAS.Security.ExecuteQueryInfo
        '------------------------------------------------------------------  
        SqlCmd_PS = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        SqlCmd_PS.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd_PS.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd_PS.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        dr_PS = BCCAS.Security.Sql.ExecuteQuery(SqlCmd_PS)
        ' A failed query shows a message, and the method then disposes the report and stops
        ' without binding or printing anything.
        If dr_PS.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", dr_PS.Error, "")
            Report.Dispose() : Exit Sub
        End If
        ' The DataTable is given the procedure's name before binding, so the table handed to
        ' Crystal carries that fixed name rather than whatever name the query layer assigned.
        dr_PS.DT.TableName = "PS_SELECT_PRINT"
        Report.SetDataSource(dr_PS.DT)
        '--------------------------------------------------------------------------
        Dim SqlCmd_IN_PART As SqlClient.SqlCommand
        Dim dr_IN_PART As BCCAS.Security.ExecuteQueryInfo
        ' The participant rows fetched here are bound later to subreport section 2, which lists
        ' the non-resident's details.
        SqlCmd_IN_PART = BCCAS.Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)
        SqlCmd_IN_PART.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd_IN_PART.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd_IN_PART.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        dr_IN_PART = BCCAS.Security.Sql.ExecuteQuery(SqlCmd_IN_PART)
        If dr_IN_PART.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", dr_IN_PART.Error, "")
            Report.Dispose() : Exit Sub
        End If
        '--------------------------------------------------------------------------
        Dim SqlCmd_VBK_KR_TR As SqlClient.SqlCommand
        Dim dr_VBK_KR_TR As BCCAS.Security.ExecuteQueryInfo
        '------------------------------------------------------------------  
        SqlCmd_VBK_KR_TR = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_KR_TRANSH", CommandType.StoredProcedure)
        SqlCmd_VBK_KR_TR.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd_VBK_KR_TR.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd_VBK_KR_TR.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        dr_VBK_KR_TR = BCCAS.Security.Sql.ExecuteQuery(SqlCmd_VBK_KR_TR)
        If dr_VBK_KR_TR.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", dr_VBK_KR_TR.Error, "")
            Report.Dispose() : Exit Sub
        End If
        '---------------------------------------------------------------------------
        Dim SqlCmd_PS_Per As SqlClient.SqlCommand
        Dim dr_PS_Per As BCCAS.Security.ExecuteQueryInfo
        '------------------------------------------------------------------  
        SqlCmd_PS_Per = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_PEREVOD_SELECT", CommandType.StoredProcedure)
        SqlCmd_PS_Per.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd_PS_Per.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd_PS_Per.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        dr_PS_Per = BCCAS.Security.Sql.ExecuteQuery(SqlCmd_PS_Per)
        If dr_PS_Per.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", dr_PS_Per.Error, "")
            Report.Dispose() : Exit Sub
        End If
        '---------------------------------------------------------
        Dim SqlCmd_PS_Mod As SqlClient.SqlCommand
        Dim dr_PS_Mod As BCCAS.Security.ExecuteQueryInfo
        ' This query is date-dependent, because @D_CALC passes gBaseDate, and its rows go to
        ' subreport section 5.
        SqlCmd_PS_Mod = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_MOD_SELECT_PRINT_138I", CommandType.StoredProcedure)
        SqlCmd_PS_Mod.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd_PS_Mod.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd_PS_Mod.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        SqlCmd_PS_Mod.Parameters.AddWithValue("@D_CALC", gBaseDate)
        dr_PS_Mod = BCCAS.Security.Sql.ExecuteQuery(SqlCmd_PS_Mod)
        If dr_PS_Mod.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", dr_PS_Mod.Error, "")
            Report.Dispose() : Exit Sub
        End If
        '-----------------------------------
        Dim SqlCmd_COLL As SqlClient.SqlCommand
        Dim dr_COLL As BCCAS.Security.ExecuteQueryInfo
        ' The rows fetched here are bound later to the subreport named "8.2.".
        SqlCmd_COLL = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_GRAF_VOZV_SELECT", CommandType.StoredProcedure)
        SqlCmd_COLL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd_COLL.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd_COLL.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        dr_COLL = BCCAS.Security.Sql.ExecuteQuery(SqlCmd_COLL)
        If dr_COLL.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", dr_COLL.Error, "")
            Report.Dispose() : Exit Sub
        End If
        '-------------------------------------
        Dim SqlCmd_ACTS1 As SqlClient.SqlCommand
        Dim dr_ACTS1 As BCCAS.Security.ExecuteQueryInfo
        ' The rows fetched here are bound later to the subreport named "8.5.".
        SqlCmd_ACTS1 = BCCAS.Current.Sql.NewSqlCommand("dbo.ZAIM_SELECT", CommandType.StoredProcedure)
        SqlCmd_ACTS1.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd_ACTS1.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd_ACTS1.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        dr_ACTS1 = BCCAS.Security.Sql.ExecuteQuery(SqlCmd_ACTS1)
        If dr_ACTS1.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", dr_ACTS1.Error, "")
            Report.Dispose() : Exit Sub
        End If
        '-------------------------------------
        Dim SqlCmd_PS_I As SqlClient.SqlCommand
        Dim dr_PS_I As BCCAS.Security.ExecuteQueryInfo
        ' The same procedure as the main query runs again with identical parameters. This gives
        ' the subreport "9." a DataTable of its own instead of sharing dr_PS.DT with the main
        ' report.
        SqlCmd_PS_I = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        SqlCmd_PS_I.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd_PS_I.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd_PS_I.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        dr_PS_I = BCCAS.Security.Sql.ExecuteQuery(SqlCmd_PS_I)
        If dr_PS_I.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", dr_PS_I.Error, "")
            Report.Dispose() : Exit Sub
        End If
        '-------------------------------------
        Dim SqlCmd_Oplata_138 As SqlClient.SqlCommand
        Dim dr_Oplata_138 As BCCAS.Security.ExecuteQueryInfo
        ' The rows fetched here use gBaseDate as @D_CALC and feed "Раздел II.".
        SqlCmd_Oplata_138 = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_OPLATA_138", CommandType.StoredProcedure)
        SqlCmd_Oplata_138.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd_Oplata_138.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd_Oplata_138.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        SqlCmd_Oplata_138.Parameters.AddWithValue("@D_CALC", gBaseDate)
        dr_Oplata_138 = BCCAS.Security.Sql.ExecuteQuery(SqlCmd_Oplata_138)
        If dr_Oplata_138.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", dr_Oplata_138.Error, "")
            Report.Dispose() : Exit Sub
        End If
        '-------------------------------------
        Dim SqlCmd_CONFIRM_138 As SqlClient.SqlCommand
        Dim dr_CONFIRM_138 As BCCAS.Security.ExecuteQueryInfo
        ' @PR_N_RAZDEL_VBK is sent as DBNull.Value, so the procedure receives SQL NULL for it. The
        ' rows feed "Раздел III.".
        SqlCmd_CONFIRM_138 = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_138", CommandType.StoredProcedure)
        SqlCmd_CONFIRM_138.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd_CONFIRM_138.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd_CONFIRM_138.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        SqlCmd_CONFIRM_138.Parameters.AddWithValue("@D_CALC", gBaseDate)
        SqlCmd_CONFIRM_138.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", DBNull.Value)
        dr_CONFIRM_138 = BCCAS.Security.Sql.ExecuteQuery(SqlCmd_CONFIRM_138)
        If dr_CONFIRM_138.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", dr_CONFIRM_138.Error, "")
            Report.Dispose() : Exit Sub
        End If
        '-------------------------------------
        Dim SqlCmd_ZADOL_138 As SqlClient.SqlCommand
        Dim dr_ZADOL_138 As BCCAS.Security.ExecuteQueryInfo
        ' The rows fetched here use gBaseDate as @D_CALC and feed "Раздел IV.".
        SqlCmd_ZADOL_138 = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_ZADOL_138", CommandType.StoredProcedure)
        SqlCmd_ZADOL_138.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd_ZADOL_138.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd_ZADOL_138.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        SqlCmd_ZADOL_138.Parameters.AddWithValue("@D_CALC", gBaseDate)
        dr_ZADOL_138 = BCCAS.Security.Sql.ExecuteQuery(SqlCmd_ZADOL_138)
        If dr_ZADOL_138.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", dr_ZADOL_138.Error, "")
            Report.Dispose() : Exit Sub
        End If
        '-------------------------------------
        '--------------------------------------------------------
        Dim SqlCmdViolations_I As SqlClient.SqlCommand
        Dim drViolations_I As BCCAS.Security.ExecuteQueryInfo
        ' The rows fetched here feed "Подраздел V.I."; the next query fills "Подраздел V.II." the
        ' same way.
        SqlCmdViolations_I = BCCAS.Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_V_I_SELECT", CommandType.StoredProcedure)
        SqlCmdViolations_I.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmdViolations_I.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmdViolations_I.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        SqlCmdViolations_I.Parameters.AddWithValue("@D_CALC", gBaseDate)
        drViolations_I = BCCAS.Security.Sql.ExecuteQuery(SqlCmdViolations_I)
        If drViolations_I.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", drViolations_I.Error, "")
            Report.Dispose() : Exit Sub
        End If
        '--------------------------------------------------------------------------------------------------
        Dim SqlCmdViolations_II As SqlClient.SqlCommand
        Dim drViolations_II As BCCAS.Security.ExecuteQueryInfo
        SqlCmdViolations_II = BCCAS.Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_V_II_SELECT", CommandType.StoredProcedure)
        SqlCmdViolations_II.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmdViolations_II.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmdViolations_II.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        SqlCmdViolations_II.Parameters.AddWithValue("@D_CALC", gBaseDate)
        drViolations_II = BCCAS.Security.Sql.ExecuteQuery(SqlCmdViolations_II)
        If drViolations_II.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", drViolations_II.Error, "")
            Report.Dispose() : Exit Sub
        End If
        '----------------------------------------------------------------------------------------
        Dim SqlCmdUK_THIRD_PARTY As SqlClient.SqlCommand
        Dim drUK_THIRD_PARTY As BCCAS.Security.ExecuteQueryInfo
        ' Third-party rows are bound to the subreport named "10.". This is the last query, so
        ' binding starts only after all thirteen have succeeded.
        SqlCmdUK_THIRD_PARTY = BCCAS.Current.Sql.NewSqlCommand("dbo.UK_THIRD_PARTY_SELECT", CommandType.StoredProcedure)
        SqlCmdUK_THIRD_PARTY.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmdUK_THIRD_PARTY.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmdUK_THIRD_PARTY.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        drUK_THIRD_PARTY = BCCAS.Security.Sql.ExecuteQuery(SqlCmdUK_THIRD_PARTY)
        If drUK_THIRD_PARTY.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", drUK_THIRD_PARTY.Error, "")
            Report.Dispose() : Exit Sub
        End If
        '----------------------------------------------------------------------------------------
        For Each Report1 As CrystalDecisions.CrystalReports.Engine.ReportDocument In Report.Subreports
            Select Case Report1.Name.Trim
                Case "2. Реквизиты нерезидента (нерезидентов)"
                    Report1.SetDataSource(dr_IN_PART.DT)
                Case "3.2. Сведения о сумме и сроках привлечения (предоставления) траншей по кредитному договору"
                    Report1.SetDataSource(dr_VBK_KR_TR.DT)
                Case "4. Сведения о постановке на учет, переводе и снятии с учета кредитного договора"
                    Report1.SetDataSource(dr_PS_Per.DT)
                ' The doubled quotes put literal quotation marks into the name, so the subreport
                ' name itself contains them.
                Case "5. Сведения о внесении изменений в раздел I ""Учетная информация"""
                    Report1.SetDataSource(dr_PS_Mod.DT)
                Case "8.2."
                    Report1.SetDataSource(dr_COLL.DT)
                Case "8.5."
                    Report1.SetDataSource(dr_ACTS1.DT)
                Case "9."
                    Report1.SetDataSource(dr_PS_I.DT)
                Case "10."
                    Report1.SetDataSource(drUK_THIRD_PARTY.DT)
                Case "Раздел II."
                    Report1.SetDataSource(dr_Oplata_138.DT)
                Case "Раздел III."
                    Report1.SetDataSource(dr_CONFIRM_138.DT)
                Case "Раздел IV."
                    Report1.SetDataSource(dr_ZADOL_138.DT)
                Case "Подраздел V.I."
                    Report1.SetDataSource(drViolations_I.DT)
                Case "Подраздел V.II."
                    Report1.SetDataSource(drViolations_II.DT)

            End Select
        Next
        '----------------------------------------------------------------------------------------
        Report.SetParameterValue("FIO", sFIOVBK.Trim)
        Report.SetParameterValue("DOL", sDOLVBK.Trim)
        Report.SetParameterValue("@PRINT_NPS", blnPrint_N_PS)
        Report.SetParameterValue("@PRINT_NPAGE", blnPrint_N_Page)
        Report.SetParameterValue("@PRINT_TELEX", blnPrint_TELEX)

        Report.SetParameterValue("PRINT_GR31_N_DOPSOGL", blnPrint_GR31VBK_N_DOPSOGL)

        Report.SetParameterValue("@PRINT_TEXT", sPrint_Text)
        '---------------------------------------------------------- 
        Dim DATEPPkkk As String = Format(Common.gBaseDate, "dd.MM.yyyy")
        ' The override applies only when signing is on and sDATEVBK is not blank, and that text
        ' must use dd.MM.yyyy. Because And evaluates both sides, sDATEVBK is trimmed even when
        ' signing is off, so it must not be Nothing.
        If blnPrint_Podpis_VBK And sDATEVBK.Trim.Length > 0 Then DATEPPkkk = sDATEVBK.Trim
        Report.SetParameterValue("DATE", BCCAS.Convert.Date.FromString(DATEPPkkk, "dd.MM.yyyy"))
        ' The logo path is passed only when the logo flag is non-blank and the file exists;
        ' otherwise the parameter gets an empty string. Both tests always run because And and IIf
        ' are not short-circuited, so gPR_LOGO_VBK must not be Nothing.
        Report.SetParameterValue("PATH_LOG", IIf(File.Exists(gPath_LOGO_VBK) And gPR_LOGO_VBK.Trim.Length > 0, gPath_LOGO_VBK, ""))
        ' This local keeps the empty string unless the stamp flag gPR_EP_VBK is non-blank. In that
        ' case it takes whatever CheckAndGetgPath_EP returns for this resident and PS.
        Dim gPath_EP As String = ""
        If gPR_EP_VBK.Trim.Length > 0 Then
            gPath_EP = CheckAndGetgPath_EP("VBK", RESIDENT_ID, PS_ID, "", "")
        End If
        Report.SetParameterValue("PATH_EP", gPath_EP)
        ' The same flag that chose the stamp path also sizes Picture4 through GetSizeForStamp. Its
        ' position is then overwritten from gTOP_VBK and gLEFT_VBK, unless gPR_CUR_SET_VBK is
        ' exactly "1" after trimming.
        If gPR_EP_VBK.Trim.Length > 0 Then
            GetSizeForStamp(Report.PageFooterSection2.ReportObjects("Picture4"), "VBK")
            If gPR_CUR_SET_VBK.Trim <> "1" Then
                Report.PageFooterSection2.ReportObjects("Picture4").Top = gTOP_VBK
                Report.PageFooterSection2.ReportObjects("Picture4").Left = gLEFT_VBK
            End If

            ' When the stamp is on and gPR_NO_PODPIS_VBK is non-blank, ten footer objects are
            ' hidden, leaving the stamp picture. Without the stamp flag, this flag has no effect
            ' at all.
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
        '
        If blnPrint_Podpis_VBK Then
            Report.PageFooterSection2.SectionFormat.EnableSuppress = False
        Else
            Report.PageFooterSection2.SectionFormat.EnableSuppress = True
        End If
        ' The five footer sections are hidden only when PrR1 is True. When it is False, they keep
        ' whatever suppression the report design gives them, because they are never set back to
        ' False here.
        If PrR1 Then
            Report.ReportFooterSection6.SectionFormat.EnableSuppress = True
            Report.ReportFooterSection11.SectionFormat.EnableSuppress = True
            Report.ReportFooterSection12.SectionFormat.EnableSuppress = True
            Report.ReportFooterSection16.SectionFormat.EnableSuppress = True
            Report.ReportFooterSection17.SectionFormat.EnableSuppress = True
        End If
        ' Simplex is forced unless blnPrintDuplex is set; the Default value leaves the duplex
        ' choice to the printer.
        If Not blnPrintDuplex Then
            Report.PrintOptions.PrinterDuplex = CrystalDecisions.Shared.PrinterDuplex.Simplex
        Else
            Report.PrintOptions.PrinterDuplex = CrystalDecisions.Shared.PrinterDuplex.Default
        End If
        Select Case TypePrint
            Case 0
                ' The report is not disposed here, because the shared viewer keeps using it as its
                ' source. The report it replaces is disposed first.
                If TypeOf Viewer.ReportSource Is CrystalDecisions.CrystalReports.Engine.ReportDocument Then CType(Viewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).Dispose()
                Viewer.ReportSource = Report
            Case 1
                ' Printing is collated and covers pages 1 to 9999, so any page past 9999 is not
                ' printed. The report is disposed after PrintToPrinter, also when it throws.
                Try
                    Report.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    Report.Dispose()
                End Try
            Case 2
                ' Export picks its file extension and Crystal format from ExportFormat, compared
                ' in upper case. For example, "pdf" with FileName "ps_1" writes "ps_1.pdf". Any
                ' value other than XLS or PDF, including "DOC", falls back to a Word .doc file.
                Dim ExportFormatTypeN As CrystalDecisions.Shared.ExportFormatType
                Dim ExportFileExt As String
                Select Case ExportFormat.ToUpper
                    Case "XLS"
                        ExportFileExt = "." & VK.ExcelExt
                        ' The Excel extension comes from VK.ExcelExt. Only the exact lowercase
                        ' value "xlsx" selects ExcelWorkbook; any other value, for example "xls",
                        ' gives the older Excel format and that extension.
                        ExportFormatTypeN = If(VK.ExcelExt = "xlsx", CrystalDecisions.Shared.ExportFormatType.ExcelWorkbook, CrystalDecisions.Shared.ExportFormatType.Excel)
                    Case "PDF"
                        ExportFileExt = ".pdf"
                        ExportFormatTypeN = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                    Case Else
                        ExportFileExt = ".doc"
                        ExportFormatTypeN = CrystalDecisions.Shared.ExportFormatType.WordForWindows
                End Select
                Try
                    ' The path is FileName with the chosen extension appended, so FileName must
                    ' not already end in one.
                    Report.ExportToDisk(ExportFormatTypeN, FileName & ExportFileExt)
                    Report.Dispose()
                Catch ex As Exception
                    ' On failure the report is disposed after the message, which shows the full file
                    ' name and the report's resource name.
                    BCCAS.Message.Error("Произошла ошибка при сохранении печатной формы ВБК по кредитному договору (181-И с учетом 4855-У)." & ControlChars.NewLine & "Не удалось сформировать файл: " & ControlChars.NewLine & FileName & ExportFileExt & ControlChars.NewLine & "Возможно, файл открыт другой программой.", ex, "Отчет " & Report.ResourceName)
                    Report.Dispose()
                End Try

        End Select
    End Sub
#End Region
End Class

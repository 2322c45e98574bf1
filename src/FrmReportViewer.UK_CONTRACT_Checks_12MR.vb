' These shared routines of the report viewer form build Crystal Reports from stored-procedure
' results and then show, print or export them. Print_UK_CONTRACT first hands off to a specialised
' contract printer chosen by the contract's state code and a closing or base date. If none
' applies, it fills its own report from four procedures and switches its sections on or off with
' global print flags. The other routines each run one procedure, bind its single table, and then
' either give the report to the shared Viewer (type 0) or print one copy and dispose it (type 1).
' Every procedure receives BANK_ID from MDI.CurrentID, and Print_OTCHET_DT_12MR reads its filters
' from FrmDT_12MR fields, which must be filled before the call.
Imports BCCAS
Imports BCCAS.Security
Imports BCCAS.Message
Imports BCCAS.Properties


Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports CrystalDecisions.Windows.Forms

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TypePrint 0 previews, 1 prints Copies copies and 2 exports to FileName plus an extension
    ''' chosen from ExportFormat. Any other value builds the report but produces no output.
    ''' RESIDENT_ID and PS_ID must be integer text because they are passed through CInt below.
    ''' </summary>
    Public Shared Sub Print_UK_CONTRACT(ByVal TypePrint As Integer, ByVal RESIDENT_ID As String, ByVal PS_ID As String, ByVal N_PS As String, ByVal FileName As String, ByVal ExportFormat As String, Optional ByVal Copies As Integer = 1)
        Dim STATE_ID_ As String, D_CLOSE As String

        ' PRIZ_138 is treated as a state code. "2" always goes to one of the 181I printers, while
        ' "1" may go to one of the 138I printers; every specialised branch exits straight away.
        STATE_ID_ = VK.Read_PS_REKV_by_ID(RESIDENT_ID, PS_ID, "PRIZ_138").ToString
        D_CLOSE = VK.Read_PS_REKV_by_ID(RESIDENT_ID, PS_ID, "D_CLOSE")
        ' For state "2" the date tested is D_CLOSE, or gBaseDate when D_CLOSE is blank, and the
        ' cut-off is 01.10.2022. For example, a D_CLOSE of 15.11.2022 selects the 6062U variant,
        ' while 30.09.2022 selects the plain 181I one. Both dates are compared through their
        ' FormatDateForEqual results.
        If STATE_ID_ = "2" Then
            If D_CLOSE.Trim.Length = 0 Then
                If (FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("01.10.2022")) Then
                    Print_VBK_CONTRAKT_181I_6062U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, True, 0)
                    Exit Sub
                Else
                    Print_VBK_CONTRAKT_181I(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, True, 0)
                    Exit Sub
                End If
            Else
                ' CDate throws if a non-blank D_CLOSE is not a date the current culture can parse.
                If (FormatDateForEqual(Format(CDate(D_CLOSE), "dd.MM.yyyy")) >= FormatDateForEqual("01.10.2022")) Then
                    Print_VBK_CONTRAKT_181I_6062U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, True, 0)
                    Exit Sub
                Else
                    Print_VBK_CONTRAKT_181I(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, True, 0)
                    Exit Sub
                End If

            End If
        Else
            ' Only state "1" is routed here. Any other state, or state "1" with a D_CLOSE before
            ' 01.10.2012 (for example 10.05.2010), falls through to the generic report below.
            If D_CLOSE.Trim.Length = 0 Then
                If STATE_ID_ = "1" Then
                    If (FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("23.02.2015")) Then
                        Print_PS_CONTRACT_138I_3438U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies)
                        Exit Sub
                    Else
                        Print_PS_CONTRACT_138I(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies)
                        Exit Sub
                    End If
                End If
            Else
                If STATE_ID_ = "1" Then
                    ' The cut-off between the 3438U variant and plain 138I is 23.02.2015. Without
                    ' a closing date the 01.10.2012 lower bound does not apply.
                    If (FormatDateForEqual(Format(CDate(D_CLOSE), "dd.MM.yyyy")) >= FormatDateForEqual("23.02.2015")) Then
                        Print_PS_CONTRACT_138I_3438U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies)
                        Exit Sub
                    ElseIf (FormatDateForEqual(Format(CDate(D_CLOSE), "dd.MM.yyyy")) >= FormatDateForEqual("01.10.2012")) Then
                        Print_PS_CONTRACT_138I(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies)
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' The generic contract report is fed four tables. Each one is renamed to the table name
        ' the report layout expects.
        Dim Report As New PS_Contract
        '****Для Contract_Section1****
        Dim DS As New DataSet
        Dim DT As DataTable
        Dim dCmd As SqlCommand
        Dim dQ As ExecuteQueryInfo
        'PS_SELECT_PRINT
        dCmd = Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        dCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        dCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        dCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        dQ = Sql.ExecuteQuery(dCmd)
        If dQ.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", dQ.Error, "")
            ' Any failed query shows an error, disposes the unused report and returns without
            ' output.
            Report.Dispose() : Exit Sub
        End If
        dQ.DT.TableName = "PS_SELECT_PRINT"
        DT = dQ.DT
        ' A DataTable can belong to only one DataSet, so it is detached from the query's set
        ' before being added to DS. Otherwise Tables.Add would throw.
        dQ.DS.Tables.Remove(DT)
        DS.Tables.Add(DT)

        'PS_MOD_SELECT_LAST
        dCmd = Current.Sql.NewSqlCommand("dbo.PS_MOD_SELECT_LAST", CommandType.StoredProcedure)
        dCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        dCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        dCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        dQ = Sql.ExecuteQuery(dCmd)
        If dQ.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", dQ.Error, "")
            Report.Dispose() : Exit Sub
        End If
        dQ.DT.TableName = "PS_MOD_SELECT_LAST"
        DT = dQ.DT
        dQ.DS.Tables.Remove(DT)
        DS.Tables.Add(DT)

        'RAZRESH_SELECT
        dCmd = Current.Sql.NewSqlCommand("dbo.RAZRESH_SELECT", CommandType.StoredProcedure)
        dCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        dCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        dCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        dQ = Sql.ExecuteQuery(dCmd)
        If dQ.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", dQ.Error, "")
            Report.Dispose() : Exit Sub
        End If
        dQ.DT.TableName = "RAZRESH_SELECT"
        DT = dQ.DT
        dQ.DS.Tables.Remove(DT)
        DS.Tables.Add(DT)

        'IN_PART_SELECT_BY_PS
        dCmd = Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)
        dCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        dCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        dCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        dQ = Sql.ExecuteQuery(dCmd)
        If dQ.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", dQ.Error, "")
            Report.Dispose() : Exit Sub
        End If
        dQ.DT.TableName = "IN_PART_SELECT_BY_PS"
        DT = dQ.DT
        dQ.DS.Tables.Remove(DT)
        DS.Tables.Add(DT)
        ' The data source is bound only after all four tables are in DS, so the report sees every
        ' table at once.
        Report.SetDataSource(DS)

        Report.SetParameterValue("PRINT_GR31_N_DOPSOGL", blnPrint_GR31PS_N_DOPSOGL)
        ' N_PS must be at least four characters long after trimming, or Substring throws. Because
        ' Or does not short-circuit, this holds even when blnPrintPS_1713U is True. The comparison
        ' is by string, so a prefix "0712" passes and "0510" does not.
        If blnPrintPS_1713U Or N_PS.Trim.Substring(0, 4) >= "0611" Then
            ' The newer layout hides sections 8 and 13 and shows 15, 21, 17, 22 and 24. The else
            ' branch does the opposite.
            Report.Section8.SectionFormat.EnableSuppress = True
            Report.Section15.SectionFormat.EnableSuppress = False
            Report.Section13.SectionFormat.EnableSuppress = True
            Report.Section21.SectionFormat.EnableSuppress = False
            Report.Section17.SectionFormat.EnableSuppress = False
            Report.Section22.SectionFormat.EnableSuppress = False
            Report.Section24.SectionFormat.EnableSuppress = False
            ' The signature flag controls sections 6 and 19 together in this layout.
            If blnPrint_Podpis_PS Then
                Report.Section6.SectionFormat.EnableSuppress = False
                Report.Section19.SectionFormat.EnableSuppress = False
            Else
                Report.Section6.SectionFormat.EnableSuppress = True
                Report.Section19.SectionFormat.EnableSuppress = True
            End If
            ' When Check_PS_List2 returns False, sections 17, 22, 24 and 19 are hidden, overriding
            ' the settings just made, including the signature choice for section 19.
            If Not GALDELIX.Check_PS_List2(MDI.CurrentID.BANK_ID, CInt(RESIDENT_ID), CInt(PS_ID)) Then
                Report.Section17.SectionFormat.EnableSuppress = True
                Report.Section22.SectionFormat.EnableSuppress = True
                Report.Section24.SectionFormat.EnableSuppress = True
                Report.Section19.SectionFormat.EnableSuppress = True
            End If
        Else
            Report.Section8.SectionFormat.EnableSuppress = False
            Report.Section15.SectionFormat.EnableSuppress = True
            Report.Section13.SectionFormat.EnableSuppress = False
            Report.Section21.SectionFormat.EnableSuppress = True
            Report.Section17.SectionFormat.EnableSuppress = True
            Report.Section22.SectionFormat.EnableSuppress = True
            Report.Section24.SectionFormat.EnableSuppress = True
            ' In the older layout section 19 is hidden in both cases, and only section 6 follows
            ' the signature flag.
            If blnPrint_Podpis_PS Then
                Report.Section6.SectionFormat.EnableSuppress = False
                Report.Section19.SectionFormat.EnableSuppress = True
            Else
                Report.Section6.SectionFormat.EnableSuppress = True
                Report.Section19.SectionFormat.EnableSuppress = True
            End If
        End If
        ' Without the duplex flag, single-sided printing is forced; with it, the printer's default
        ' is kept.
        If blnPrintDuplex = False Then
            Report.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex
        Else
            Report.PrintOptions.PrinterDuplex = PrinterDuplex.Default
        End If

        ' In preview the report is handed to Viewer and is not disposed here. Printing and export
        ' copy Viewer's current selection formula onto the report first, then dispose the report
        ' afterwards.
        Select Case TypePrint
            Case 0
                Viewer.ReportSource = Report
            Case 1
                Report.RecordSelectionFormula = Viewer.SelectionFormula
                Try
                    ' Pages 1 through 9999 are requested, which in practice prints the whole
                    ' document. Finally disposes the report even when printing throws.
                    Report.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    Report.Dispose()
                End Try
            Case 2
                Dim Ext As String
                Dim ExportF As Integer
                ' The match ignores case. Anything other than XLS or PDF, including an empty
                ' string, exports to Word with a .doc extension.
                Select Case ExportFormat.ToUpper
                    Case "XLS"
                        Ext = "." + VK.ExcelExt
                        ' VK.ExcelExt decides both the extension and the format: "xlsx" gives a
                        ' workbook, and any other value gives the older Excel format.
                        ExportF = If(VK.ExcelExt = "xlsx", ExportFormatType.ExcelWorkbook, ExportFormatType.Excel)
                    Case "PDF"
                        Ext = ".pdf"
                        ExportF = ExportFormatType.PortableDocFormat
                    Case Else
                        Ext = ".doc"
                        ExportF = ExportFormatType.WordForWindows
                End Select
                Try
                    Report.RecordSelectionFormula = Viewer.SelectionFormula
                    Report.ExportToDisk(ExportF, FileName & Ext)
                    Report.Dispose()
                Catch ex As Exception
                    BCCAS.Message.Error("Произошла ошибка при формировании печатной формы ПС." + vbCrLf + _
                                        "Не удалось сформировать файл: " + vbCrLf + FileName + Ext + vbCrLf + _
                                        "Возможно, файл открыт другой программой.", ex, "Отчет " + Report.ResourceName)
                    Report.Dispose()
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Zero IDs and a blank pSTATE are sent as NULL. sDATE_CALC must be in dd.MM.yyyy form because
    ''' it is parsed with that pattern, and it is also passed unchanged as the report's D_CALC
    ''' parameter. Only pTypePrint values 0 and 1 produce output.
    ''' </summary>
    Public Shared Sub Print_UK_CHECK_SUMK(ByVal pTypePrint As Integer, ByVal RESIDENT_ID As Integer, ByVal GROUP_ID As Integer, ByVal PS_ID As Integer, ByVal sDATE_CALC As String, ByVal pSTATE As String)
        Dim dq As Security.ExecuteQueryInfo
        Dim dcmd As SqlCommand
        Dim report As New PS_CHECK_SUMK

        dcmd = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_CHECK_SUMK_2", CommandType.StoredProcedure)
        dcmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        dcmd.Parameters.AddWithValue("@NSET", Current.User.NSet)
        If RESIDENT_ID = 0 Then
            dcmd.Parameters.AddWithValue("@RESIDENT_ID", DBNull.Value)
        Else
            dcmd.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        End If
        If GROUP_ID = 0 Then
            dcmd.Parameters.AddWithValue("@GROUP_ID", DBNull.Value)
        Else
            dcmd.Parameters.AddWithValue("@GROUP_ID", GROUP_ID)
        End If
        If PS_ID = 0 Then
            dcmd.Parameters.AddWithValue("@PS_ID", DBNull.Value)
        Else
            dcmd.Parameters.AddWithValue("@PS_ID", PS_ID)
        End If
        If pSTATE.Trim.Length = 0 Then
            dcmd.Parameters.AddWithValue("@STATE", DBNull.Value)
        Else
            ' A non-blank pSTATE that is not an integer makes CInt throw before the query runs.
            dcmd.Parameters.AddWithValue("@STATE", CInt(pSTATE))
        End If
        dcmd.Parameters.AddWithValue("@D_CALC", BCCAS.Convert.Date.FromString(sDATE_CALC, "dd.MM.yyyy"))
        dq = BCCAS.Security.Sql.ExecuteQuery(dcmd)

        If dq.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", dq.Error, "")
            report.Dispose() : Exit Sub
        End If
        dq.DT.TableName = "SPR_CONFIRM_CHECK_SUMK_2"
        ' The single result table is bound directly, with no DataSet wrapper.
        report.SetDataSource(dq.DT)
        report.SetParameterValue("D_CALC", sDATE_CALC)

        Select Case pTypePrint
            Case 0
                'Предварительный просмотр
                Viewer.ReportSource = report
            Case 1
                'На принтер
                Try
                    ' One copy, pages 1 to 9999. The report is disposed even if printing throws.
                    report.PrintToPrinter(1, True, 1, 9999)
                Finally
                    report.Dispose()
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' The set number comes from the caller, not from Current.User. Blank group or resident strings
    ''' become NULL, and non-blank ones are trimmed and converted with CInt, which throws on
    ''' non-numeric text.
    ''' </summary>
    Public Shared Sub Print_UK_CHECK_F2_R62_G3_DATE(ByVal pTypePrint As Integer, ByVal sGROUP_ID As String, ByVal sRESIDENT_ID As String, ByVal NSet As String)
        Dim dq As Security.ExecuteQueryInfo
        Dim dcmd As SqlCommand
        Dim report As New PS_CHECK_F2_R62_G3_DATE

        dcmd = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_CHECK_F2_R62_G3_DATE", CommandType.StoredProcedure)
        dcmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        dcmd.Parameters.AddWithValue("@NSET", NSet)


        If sGROUP_ID.Trim.Length = 0 Then
            dcmd.Parameters.AddWithValue("@GROUP_ID", DBNull.Value)
        Else
            dcmd.Parameters.AddWithValue("@GROUP_ID", CInt(sGROUP_ID.Trim))
        End If

        If sRESIDENT_ID.Trim.Length = 0 Then
            dcmd.Parameters.AddWithValue("@RESIDENT_ID", DBNull.Value)
        Else
            dcmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(sRESIDENT_ID.Trim))
        End If


        ' On failure the error is shown and the unused report is disposed before returning.
        dq = BCCAS.Security.Sql.ExecuteQuery(dcmd)
        If dq.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", dq.Error, "")
            report.Dispose() : Exit Sub
        End If

        dq.DT.TableName = "PS_CHECK_F2_R62_G3_DATE"
        report.SetDataSource(dq.DT)

        Select Case pTypePrint
            Case 0
                'Предварительный просмотр
                Viewer.ReportSource = report
            Case 1
                'На принтер
                Try
                    report.PrintToPrinter(1, True, 1, 9999)
                Finally
                    report.Dispose()
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' The current user's UID and REPORT_NAME are the only inputs besides the bank passed to the
    ''' procedure.
    ''' </summary>
    Public Shared Sub Print_OTCHET_RESIDENTS_12MR(ByVal TypePrint As Integer, ByVal REPORT_NAME As String, ByVal pGroupsName As String)
        Dim Report As New OTCHET_RESIDENTS_12MR
        Dim dcmd As SqlCommand

        dcmd = BCCAS.Current.Sql.NewSqlCommand("dbo.12_MR_RESIDENTS_OTCHET", CommandType.StoredProcedure)
        dcmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        dcmd.Parameters.AddWithValue("@UID", Current.User.UID)
        dcmd.Parameters.AddWithValue("@REPORT_NAME", REPORT_NAME)
        Dim dq As Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(dcmd)
        If dq.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", dq.Error, "")
            Report.Dispose() : Exit Sub
        End If
        dq.DT.TableName = "12_MR_RESIDENTS_OTCHET"
        Report.SetDataSource(dq.DT)

        Select Case TypePrint
            Case 0
                'Предварительный просмотр
                Viewer.ReportSource = Report
            Case 1
                'На принтер
                Try
                    Report.PrintToPrinter(1, True, 1, 9999)
                Finally
                    Report.Dispose()
                End Try
        End Select

    End Sub

    ''' <summary>
    ''' All filters come from shared fields of FrmDT_12MR. Each blank field is sent as NULL, while
    ''' IDs go through CInt and dates are parsed as dd.MM.yyyy, so a malformed value throws before
    ''' the query runs.
    ''' </summary>
    Public Shared Sub Print_OTCHET_DT_12MR(ByVal pTypePrint As Integer)
        Dim Report As New OTCHET_DT_12MR
        Dim dcmd As SqlCommand

        dcmd = BCCAS.Current.Sql.NewSqlCommand("dbo.12_MR_DT_OTCHET", CommandType.StoredProcedure)
        dcmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        If FrmDT_12MR.RESIDENT_IDForRep.Trim.Length = 0 Then
            dcmd.Parameters.AddWithValue("@RESIDENT_ID", DBNull.Value)
        Else
            dcmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(FrmDT_12MR.RESIDENT_IDForRep))
        End If
        ' RASPRED is passed as stored on FrmDT_12MR, with no blank-to-NULL handling.
        dcmd.Parameters.AddWithValue("@RASPRED", FrmDT_12MR.RASPRED)
        dcmd.Parameters.AddWithValue("@NSET", Current.User.NSet)
        If FrmDT_12MR.GROUP_IDForRep.Trim.Length = 0 Then
            dcmd.Parameters.AddWithValue("@GROUP_ID", DBNull.Value)
        Else
            dcmd.Parameters.AddWithValue("@GROUP_ID", CInt(FrmDT_12MR.GROUP_IDForRep.Trim))
        End If
        ' The two document dates bound a range, and either end can be left open by leaving its
        ' field blank.
        If FrmDT_12MR.DataDT_SForRep.Trim.Length = 0 Then
            dcmd.Parameters.AddWithValue("@D_DOC_S", DBNull.Value)
        Else
            dcmd.Parameters.AddWithValue("@D_DOC_S", BCCAS.Convert.Date.FromString(FrmDT_12MR.DataDT_SForRep, "dd.MM.yyyy"))
        End If

        If FrmDT_12MR.DataDT_POForRep.Trim.Length = 0 Then
            dcmd.Parameters.AddWithValue("@D_DOC_PO", DBNull.Value)
        Else
            dcmd.Parameters.AddWithValue("@D_DOC_PO", BCCAS.Convert.Date.FromString(FrmDT_12MR.DataDT_POForRep, "dd.MM.yyyy"))
        End If
        If FrmDT_12MR.PS_IDForRep.Trim.Length = 0 Then
            dcmd.Parameters.AddWithValue("@PS_ID", DBNull.Value)
        Else
            dcmd.Parameters.AddWithValue("@PS_ID", CInt(FrmDT_12MR.PS_IDForRep))
        End If
        Dim dq As Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(dcmd)
        If dq.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", dq.Error, "")
            Report.Dispose() : Exit Sub
        End If
        dq.DT.TableName = "12_MR_DT_OTCHET"
        Report.SetDataSource(dq.DT)

        ' As in the other routines, preview leaves the report alive for Viewer, while printing
        ' disposes it in Finally.
        Select Case pTypePrint
            Case 0
                'Предварительный просмотр
                Viewer.ReportSource = Report
            Case 1
                'На принтер
                Try
                    Report.PrintToPrinter(1, True, 1, 9999)
                Finally
                    Report.Dispose()
                End Try
        End Select

    End Sub

End Class

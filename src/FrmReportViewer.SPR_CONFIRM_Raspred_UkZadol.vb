' Builds Crystal Reports documents for several printed forms. Each one is filled from a stored
' procedure and then shown in the shared viewer, sent to the printer, or, for the confirmation
' form, exported to a file. Every Print_ method follows the same order: create the report, run the
' procedure with the bank id and filter parameters, and on failure show an error, dispose the
' report and return. Otherwise it names and binds the DataTable, sets formula fields or print
' options, and branches on the print type. The distribution reports read their filters from shared
' members of FrmOTCHET_RASPRED, and the debt report reads its filters from FrmPS_ZADOL, so those
' members must hold the wanted values before the call.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports BCCAS
Imports BCCAS.Convert
Imports BCCAS.Message
Imports BCCAS.Security
Imports System.Data.SqlClient

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

    'Печать отчёта - Соглашение - СПД
    Public Shared Sub Print_SPR_CONFIRM(ByVal TypePrint As Integer, ByVal RESIDENT_ID As String, ByVal PS_ID As String, ByVal SPR_ID As String, Optional ByVal FileName As String = "", Optional ByVal ExportFormat As String = "", Optional ByVal Copies As Integer = 1)

        ' The two checks send the request to other printing routines and return at once. Order
        ' matters: a record that passes both checks goes to Print_SPR_CONFIRM_181I. Only when
        ' neither check matches is the SPR_CONFIRM report below built.
        If IsSPD_181I(RESIDENT_ID, PS_ID, SPR_ID) Then
            Print_SPR_CONFIRM_181I(TypePrint, RESIDENT_ID, PS_ID, SPR_ID, FileName, ExportFormat, Copies)
            Exit Sub
        End If

        If IsSPR_138I(RESIDENT_ID, SPR_ID, "SPR_CONFIRM", PS_ID) Then
            Print_SPR_CONFIRM_138I(TypePrint, RESIDENT_ID, PS_ID, SPR_ID, FileName, ExportFormat, Copies)
            Exit Sub
        End If

        Dim Report As New SPR_CONFIRM

        'Основная таблица записок
        Dim SqlCmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_BY_ID", CommandType.StoredProcedure)
        ' CInt throws on empty or non-numeric text, so all three ids must arrive as numeric
        ' strings here. Print_UK_ZADOL is different: it turns blank ids into NULL.
        SqlCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        SqlCmd.Parameters.AddWithValue("@SPR_ID", CInt(SPR_ID))
        Dim QI As ExecuteQueryInfo = Sql.ExecuteQuery(SqlCmd)
        If QI.Status <> Security.ExecuteCommandStatus.Success Then Message.Error("Ошибка при формировании отчёта.", QI.Error) : Report.Dispose() : Exit Sub
        ' The table gets a fixed name before binding so that SetDataSource can match it to the
        ' table the report was designed against.
        QI.DT.TableName = "SPR_CONFIRM_SELECT_BY_ID"
        Report.SetDataSource(QI.DT)

        'Это таблица подписей
        Dim SqlCmd1 As SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_SIGN", CommandType.StoredProcedure)
        ' The signatures query takes the same four keys as the main query, so its rows belong to
        ' the same record.
        SqlCmd1.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd1.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlCmd1.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        SqlCmd1.Parameters.AddWithValue("@SPR_ID", CInt(SPR_ID))
        Dim QI1 As ExecuteQueryInfo = Sql.ExecuteQuery(SqlCmd1)
        QI1.DT.TableName = "SPR_CONFIRM_SELECT_SIGN"
        ' A failed signatures query also disposes the main report, which was already bound, so no
        ' half-filled form is shown or printed.
        If QI1.Status <> Security.ExecuteCommandStatus.Success Then Message.Error("Ошибка при формировании отчёта.", QI1.Error) : Report.Dispose() : Exit Sub

        Dim ReportSub As ReportDocument
        ' Only a subreport whose trimmed name is "Подписи" receives the signature table. If no
        ' subreport has that name, the rows are simply not used and no error is raised.
        For Each ReportSub In Report.Subreports
            'Это таблица подписей
            If ReportSub.Name.Trim = "Подписи" Then
                ReportSub.SetDataSource(QI1.DT)
            End If
        Next

        'Подпись по Постановлению Правления Банка России №242-п
        If [GLOBAL].blnPrint_Podpis_SPR_PD = True Then Report.Section7.SectionFormat.EnableSuppress = False Else Report.Section7.SectionFormat.EnableSuppress = True

        ' With duplex switched off globally, printing is forced to single-sided; otherwise the
        ' printer keeps its own default duplex setting.
        If [GLOBAL].blnPrintDuplex = False Then Report.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex Else Report.PrintOptions.PrinterDuplex = PrinterDuplex.Default

        ' 0 hands the report to the viewer, 1 prints it and 2 exports it to a file. In case 0 the
        ' report is not disposed, because the viewer goes on using it. Any other value gives no
        ' output.
        Select Case TypePrint
            Case 0
                FrmReportViewer.Viewer.ReportSource = Report
            Case 1
                Try
                    ' The arguments are copies, collated (1 converts to True), start page and end
                    ' page. For example, Copies = 2 prints two collated copies of pages 1 to 9999,
                    ' which in practice means the whole report.
                    Report.PrintToPrinter(Copies, 1, 1, 9999)
                Finally
                    Report.Dispose()
                End Try
            Case 2
                Dim Ext As String = "", FormatExp As Integer
                Select Case ExportFormat.ToUpper
                    ' The format text is compared in upper case, so "xls" and "XLS" behave the
                    ' same. For Excel, the extension comes from VK.ExcelExt. If it is "xlsx", the
                    ' file is FileName & ".xlsx" in workbook format; any other extension uses the
                    ' older Excel format.
                    Case "XLS" : Ext = "." & VK.ExcelExt : FormatExp = If(VK.ExcelExt = "xlsx", ExportFormatType.ExcelWorkbook, ExportFormatType.Excel)
                    Case "PDF" : Ext = ".pdf" : FormatExp = ExportFormatType.PortableDocFormat
                    ' Any format text other than XLS or PDF, including the default, produces a
                    ' Word file with the .doc extension.
                    Case Else : Ext = ".doc" : FormatExp = ExportFormatType.WordForWindows
                End Select
                Try
                    ' Before exporting, the report takes the viewer's current selection formula,
                    ' so the file holds the same filtered records the viewer would show. This
                    ' happens even though the report is not displayed.
                    Report.RecordSelectionFormula = FrmReportViewer.Viewer.SelectionFormula
                    Report.ExportToDisk(FormatExp, FileName & Ext)
                Catch ex As Exception
                    ' The export error is caught and shown to the user with the full file name; it
                    ' does not reach the caller. The report is still disposed in Finally.
                    Message.Error("Произошла ошибка при сохранении печатной формы СПД (117-И)." + ControlChars.NewLine + "Не удалось сформировать файл: " + ControlChars.NewLine + FileName & Ext + ControlChars.NewLine + "Возможно, файл открыт другой программой.", ex, "Отчет " & Report.ResourceName)
                Finally
                    Report.Dispose()
                End Try
        End Select
    End Sub
    ''' <summary>
    ''' The flag chooses both the report class and the procedure, and the two are kept in matching
    ''' pairs. The procedure name is later reused as the DataTable name, so both must change
    ''' together. Only types 0 (viewer) and 1 (printer) produce output.
    ''' </summary>
    Public Shared Sub Print_RASPRED_IMPORT_TOV(ByVal pTypePrint As Integer, ByVal pVidOplata_PD As Boolean)
        Dim Report As ReportDocument
        Dim sSPROC As String = ""
        If pVidOplata_PD = True Then
            Report = New Raspred_IMPORT_TOV__OPLATA_PD
            sSPROC = "CRP_RASPRED_IMPORT_TOV__OPLATA_PD"
        Else
            Report = New Raspred_IMPORT_TOV__PD_OPLATA
            sSPROC = "CRP_RASPRED_IMPORT_TOV__PD_OPLATA"
        End If

        'Основная таблица
        Dim SqlCmd As SqlCommand = Current.Sql.NewSqlCommand(sSPROC, CommandType.StoredProcedure)
        SqlCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        ' NSet comes from the logged-in user. The resident, contract and distribution values are
        ' passed exactly as FrmOTCHET_RASPRED holds them, with no conversion or blank check.
        SqlCmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        SqlCmd.Parameters.AddWithValue("@RESIDENT_ID", FrmOTCHET_RASPRED.RESIDENT_ID)
        SqlCmd.Parameters.AddWithValue("@DOG_ID", FrmOTCHET_RASPRED.DOG_ID)
        SqlCmd.Parameters.AddWithValue("@RASPRED", FrmOTCHET_RASPRED.RASPRED)
        Dim QI As ExecuteQueryInfo = Sql.ExecuteQuery(SqlCmd)
        If QI.Status <> Security.ExecuteCommandStatus.Success Then Message.Error("Ошибка при формировании отчёта.", QI.Error) : Report.Dispose() : Exit Sub
        ' The table is named after the procedure that filled it, so the name always matches the
        ' report class chosen above.
        QI.DT.TableName = sSPROC
        Report.SetDataSource(QI.DT)

        Select Case pTypePrint
            Case 0
                FrmReportViewer.Viewer.ReportSource = Report
            Case 1
                Try
                    ' Prints one collated copy of pages 1 to 9999. The report is disposed even if
                    ' printing throws.
                    Report.PrintToPrinter(1, 1, 1, 9999)
                Finally
                    Report.Dispose()
                End Try
        End Select
    End Sub
    ''' <summary>
    ''' Same flow as Print_RASPRED_IMPORT_TOV, but with the USL report pair. True selects the
    ''' OPLATA_PD variant.
    ''' </summary>
    Public Shared Sub Print_RASPRED_IMPORT_USL(ByVal pTypePrint As Integer, ByVal pVidOplata_PD As Boolean)
        Dim Report As ReportDocument
        Dim sSPROC As String = ""
        If pVidOplata_PD = True Then
            Report = New Raspred_IMPORT_USL__OPLATA_PD
            sSPROC = "CRP_RASPRED_IMPORT_USL__OPLATA_PD"
        Else
            Report = New Raspred_IMPORT_USL__PD_OPLATA
            sSPROC = "CRP_RASPRED_IMPORT_USL__PD_OPLATA"
        End If

        'Основная таблица
        Dim SqlCmd As SqlCommand = Current.Sql.NewSqlCommand(sSPROC, CommandType.StoredProcedure)
        SqlCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        SqlCmd.Parameters.AddWithValue("@RESIDENT_ID", FrmOTCHET_RASPRED.RESIDENT_ID)
        SqlCmd.Parameters.AddWithValue("@DOG_ID", FrmOTCHET_RASPRED.DOG_ID)
        SqlCmd.Parameters.AddWithValue("@RASPRED", FrmOTCHET_RASPRED.RASPRED)
        Dim QI As ExecuteQueryInfo = Sql.ExecuteQuery(SqlCmd)
        If QI.Status <> Security.ExecuteCommandStatus.Success Then Message.Error("Ошибка при формировании отчёта.", QI.Error) : Report.Dispose() : Exit Sub
        QI.DT.TableName = sSPROC
        Report.SetDataSource(QI.DT)

        Select Case pTypePrint
            Case 0
                FrmReportViewer.Viewer.ReportSource = Report
            Case 1
                Try
                    Report.PrintToPrinter(1, 1, 1, 9999)
                Finally
                    Report.Dispose()
                End Try
        End Select
    End Sub
    ''' <summary>
    ''' For the export reports the flag is read the other way round from the import ones: True
    ''' selects the PD_OPLATA variant and False selects OPLATA_PD.
    ''' </summary>
    Public Shared Sub Print_RASPRED_EXPORT_USL(ByVal pTypePrint As Integer, ByVal pVidPD_Oplata As Boolean)
        Dim Report As ReportDocument
        Dim sSPROC As String = ""
        If pVidPD_Oplata = True Then
            Report = New Raspred_EXPORT_USL__PD_OPLATA
            sSPROC = "CRP_RASPRED_EXPORT_USL__PD_OPLATA"
        Else
            Report = New Raspred_EXPORT_USL__OPLATA_PD
            sSPROC = "CRP_RASPRED_EXPORT_USL__OPLATA_PD"
        End If

        'Основная таблица
        Dim SqlCmd As SqlCommand = Current.Sql.NewSqlCommand(sSPROC, CommandType.StoredProcedure)
        SqlCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        SqlCmd.Parameters.AddWithValue("@RESIDENT_ID", FrmOTCHET_RASPRED.RESIDENT_ID)
        SqlCmd.Parameters.AddWithValue("@DOG_ID", FrmOTCHET_RASPRED.DOG_ID)
        SqlCmd.Parameters.AddWithValue("@RASPRED", FrmOTCHET_RASPRED.RASPRED)
        Dim QI As ExecuteQueryInfo = Sql.ExecuteQuery(SqlCmd)
        ' On failure the report is disposed before returning, so nothing reaches the viewer.
        If QI.Status <> Security.ExecuteCommandStatus.Success Then Message.Error("Ошибка при формировании отчёта.", QI.Error) : Report.Dispose() : Exit Sub
        QI.DT.TableName = sSPROC
        Report.SetDataSource(QI.DT)

        Select Case pTypePrint
            Case 0
                FrmReportViewer.Viewer.ReportSource = Report
            Case 1
                Try
                    Report.PrintToPrinter(1, 1, 1, 9999)
                Finally
                    Report.Dispose()
                End Try
        End Select
    End Sub
    ''' <summary>
    ''' Same flow as Print_RASPRED_EXPORT_USL, using the TOV report pair with the same flag mapping.
    ''' </summary>
    Public Shared Sub Print_RASPRED_EXPORT_TOV(ByVal pTypePrint As Integer, ByVal pVidPD_Oplata As Boolean)
        Dim Report As ReportDocument
        Dim sSPROC As String = ""
        If pVidPD_Oplata = True Then
            Report = New Raspred_EXPORT_TOV__PD_OPLATA
            sSPROC = "CRP_RASPRED_EXPORT_TOV__PD_OPLATA"
        Else
            Report = New Raspred_EXPORT_TOV__OPLATA_PD
            sSPROC = "CRP_RASPRED_EXPORT_TOV__OPLATA_PD"
        End If

        'Основная таблица
        Dim SqlCmd As SqlCommand = Current.Sql.NewSqlCommand(sSPROC, CommandType.StoredProcedure)
        SqlCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        SqlCmd.Parameters.AddWithValue("@RESIDENT_ID", FrmOTCHET_RASPRED.RESIDENT_ID)
        SqlCmd.Parameters.AddWithValue("@DOG_ID", FrmOTCHET_RASPRED.DOG_ID)
        SqlCmd.Parameters.AddWithValue("@RASPRED", FrmOTCHET_RASPRED.RASPRED)
        Dim QI As ExecuteQueryInfo = Sql.ExecuteQuery(SqlCmd)
        If QI.Status <> Security.ExecuteCommandStatus.Success Then Message.Error("Ошибка при формировании отчёта.", QI.Error) : Report.Dispose() : Exit Sub
        QI.DT.TableName = sSPROC
        ' The procedure name chosen above is also the table name here, so binding follows the
        ' chosen variant.
        Report.SetDataSource(QI.DT)

        Select Case pTypePrint
            Case 0
                FrmReportViewer.Viewer.ReportSource = Report
            Case 1
                Try
                    Report.PrintToPrinter(1, 1, 1, 9999)
                Finally
                    Report.Dispose()
                End Try
        End Select
    End Sub
    ''' <summary>
    ''' Builds the debt report. Blank filters from the caller and from FrmPS_ZADOL become NULL
    ''' parameters. Header formula fields are then filled to describe the chosen filters, and the
    ''' caller's selection formula is applied before output.
    ''' </summary>
    Public Shared Sub Print_UK_ZADOL(ByVal pTypePrint As Integer,
                                     ByVal sGROUP_ID As String,
                                     ByVal sRESIDENT_ID As String,
                                     ByVal sPS_ID As String,
                                     ByVal strSelectionFormula As String,
                                     ByVal sPR_CLOSE As String)
        Dim Report As New PS_ZADOL
        Dim SqlCmd As SqlCommand

        SqlCmd = Current.Sql.NewSqlCommand("dbo.PS_LIST_ZADOL", CommandType.StoredProcedure)

        SqlCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlCmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)

        ' Text that is empty or only spaces is sent as NULL. Other text goes through CInt, so "15"
        ' becomes 15, and non-numeric text throws before the query runs. The same rule applies to
        ' the resident, PS and closing-state filters below.
        If sGROUP_ID.Trim.Length = 0 Then
            SqlCmd.Parameters.AddWithValue("@GROUP_ID", DBNull.Value)
        Else
            SqlCmd.Parameters.AddWithValue("@GROUP_ID", CInt(sGROUP_ID))
        End If

        If sRESIDENT_ID.Trim.Length = 0 Then
            SqlCmd.Parameters.AddWithValue("@RESIDENT_ID", DBNull.Value)
        Else
            SqlCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(sRESIDENT_ID))
        End If

        If sPS_ID.Trim.Length = 0 Then
            SqlCmd.Parameters.AddWithValue("@PS_ID", DBNull.Value)
        Else
            SqlCmd.Parameters.AddWithValue("@PS_ID", CInt(sPS_ID))
        End If

        If FrmPS_ZADOL.PS_ZADOL_DBEG.Trim.Length = 0 Then
            SqlCmd.Parameters.AddWithValue("@D_END_BEG", DBNull.Value)
        Else
            ' Each boundary date is parsed as day.month.four-digit-year. A blank field sends NULL,
            ' so either end of the range can be left open.
            SqlCmd.Parameters.AddWithValue("@D_END_BEG", [Date].FromString(FrmPS_ZADOL.PS_ZADOL_DBEG, "dd.MM.yyyy"))
        End If

        If FrmPS_ZADOL.PS_ZADOL_DEND.Trim.Length = 0 Then
            SqlCmd.Parameters.AddWithValue("@D_END_END", DBNull.Value)
        Else
            SqlCmd.Parameters.AddWithValue("@D_END_END", [Date].FromString(FrmPS_ZADOL.PS_ZADOL_DEND, "dd.MM.yyyy"))
        End If

        ' The calculation date has no blank check, so PS_ZADOL_DSOST must always hold a valid date
        ' in day.month.year form.
        SqlCmd.Parameters.AddWithValue("@D_CALC", [Date].FromString(FrmPS_ZADOL.PS_ZADOL_DSOST.Trim, "dd.MM.yyyy"))
        SqlCmd.Parameters.AddWithValue("@FLAG_PEREOF", FrmPS_ZADOL.PS_ZADOL_FLAG_PEREOF)

        If sPR_CLOSE.Trim.Length = 0 Then
            SqlCmd.Parameters.AddWithValue("@PR_CLOSE", DBNull.Value)
        Else
            SqlCmd.Parameters.AddWithValue("@PR_CLOSE", CInt(sPR_CLOSE))
        End If

        Dim QI As ExecuteQueryInfo = Sql.ExecuteQuery(SqlCmd)
        If QI.Status <> Security.ExecuteCommandStatus.Success Then Message.Error("Ошибка при формировании отчёта.", QI.Error) : Report.Dispose() : Exit Sub
        QI.DT.TableName = "PS_LIST_ZADOL"

        Report.SetDataSource(QI.DT)

        ' Formula text is wrapped in single quotes so the report evaluates it as a string literal
        ' rather than as a formula expression.
        Report.DataDefinition.FormulaFields.Item("txtDATE_CALC").Text = "'Расчёты выполнены по состоянию на   " & FrmPS_ZADOL.PS_ZADOL_DSOST.Trim() & "'"

        ' The four branches cover every blank/filled combination of the two boundary dates. For
        ' example, if only the start date is filled, the line reads "c" followed by that date; if
        ' both are blank, the field is cleared.
        If Len(FrmPS_ZADOL.PS_ZADOL_DBEG.Trim) = 0 And Len(FrmPS_ZADOL.PS_ZADOL_DEND.Trim) = 0 Then
            Report.DataDefinition.FormulaFields.Item("txtDATE_END_S_PO").Text = ""
        ElseIf Len(FrmPS_ZADOL.PS_ZADOL_DBEG.Trim) > 0 And Len(FrmPS_ZADOL.PS_ZADOL_DEND.Trim) = 0 Then
            Report.DataDefinition.FormulaFields.Item("txtDATE_END_S_PO").Text = "'Дата завершения исполнения обязательств  c   " & FrmPS_ZADOL.PS_ZADOL_DBEG.Trim() & "'"
        ElseIf Len(FrmPS_ZADOL.PS_ZADOL_DBEG.Trim) = 0 And Len(FrmPS_ZADOL.PS_ZADOL_DEND.Trim) > 0 Then
            Report.DataDefinition.FormulaFields.Item("txtDATE_END_S_PO").Text = "'Дата завершения исполнения обязательств  по   " & FrmPS_ZADOL.PS_ZADOL_DEND.Trim() & "'"
        ElseIf Len(FrmPS_ZADOL.PS_ZADOL_DBEG.Trim) > 0 And Len(FrmPS_ZADOL.PS_ZADOL_DEND.Trim) > 0 Then
            Report.DataDefinition.FormulaFields.Item("txtDATE_END_S_PO").Text = "'Дата завершения исполнения обязательств  c   " & FrmPS_ZADOL.PS_ZADOL_DBEG.Trim() & "  по   " & FrmPS_ZADOL.PS_ZADOL_DEND.Trim() & "'"
        End If

        'Признак ненулевой задолженности
        If FrmPS_ZADOL.PS_ZADOL_SUM_ZADOL.Trim = "1" Then
            ' Codes "1", "2" and "3" choose the zero, positive or negative wording. Any other
            ' value, including blank, clears the field so no line is printed.
            Report.DataDefinition.FormulaFields.Item("txtSUM_ZADOL").Text = "'Задолженность нулевая'"
        ElseIf FrmPS_ZADOL.PS_ZADOL_SUM_ZADOL.Trim = "2" Then
            Report.DataDefinition.FormulaFields.Item("txtSUM_ZADOL").Text = "'Задолженность положительная'"
        ElseIf FrmPS_ZADOL.PS_ZADOL_SUM_ZADOL.Trim = "3" Then
            Report.DataDefinition.FormulaFields.Item("txtSUM_ZADOL").Text = "'Задолженность отрицательная'"
        Else
            Report.DataDefinition.FormulaFields.Item("txtSUM_ZADOL").Text = ""
        End If

        ' Flag 1, the same value sent as @FLAG_PEREOF, adds the extra header line; any other value
        ' clears it.
        If FrmPS_ZADOL.PS_ZADOL_FLAG_PEREOF = 1 Then
            Report.DataDefinition.FormulaFields.Item("txtDOP_HEADER").Text = "'у которых менялась валюта кредитного договора'"
        Else
            Report.DataDefinition.FormulaFields.Item("txtDOP_HEADER").Text = ""
        End If

        'Состоят/сняты с учёта
        If sPR_CLOSE = "1" Then
            ' This branch has no Else, so values other than "1" or "2" leave txtPR_CLOSE with the
            ' text it has in the report design. The comparison is also made without trimming,
            ' unlike the blank check above.
            Report.DataDefinition.FormulaFields.Item("txtPR_CLOSE").Text = "'УК состоящие на учёте'"
        ElseIf sPR_CLOSE = "2" Then
            Report.DataDefinition.FormulaFields.Item("txtPR_CLOSE").Text = "'УК снятые с учёта'"
        End If

        'формула отбора записей
        Report.RecordSelectionFormula = strSelectionFormula

        ' The selection formula was set above, after binding, so the report filters the rows the
        ' procedure returned before they are shown or printed.
        Select Case pTypePrint
            Case 0
                FrmReportViewer.Viewer.ReportSource = Report
            Case 1
                Try
                    Report.PrintToPrinter(1, 1, 1, 9999)
                Finally
                    Report.Dispose()
                End Try
        End Select
    End Sub
    ''' <summary>
    ''' Here NSet comes from the caller as text, not from the current user, and blank group or
    ''' resident ids become NULL parameters.
    ''' </summary>
    Public Shared Sub Print_UK_TO_CLOSE(ByVal pTypePrint As Integer, ByVal sGROUP_ID As String, ByVal sRESIDENT_ID As String, ByVal NSet As String)
        Dim Report As New PS_TO_CLOSE
        Dim SqlCmd As SqlCommand

        SqlCmd = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_TO_CLOSE", CommandType.StoredProcedure)
        SqlCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)

        SqlCmd.Parameters.AddWithValue("@NSET", NSet)

        If sGROUP_ID.Trim.Length = 0 Then
            SqlCmd.Parameters.AddWithValue("@GROUP_ID", DBNull.Value)
        Else
            SqlCmd.Parameters.AddWithValue("@GROUP_ID", CInt(sGROUP_ID))
        End If

        If sRESIDENT_ID.Trim.Length = 0 Then
            SqlCmd.Parameters.AddWithValue("@RESIDENT_ID", DBNull.Value)
        Else
            SqlCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(sRESIDENT_ID))
        End If
        ' @PRIZ_138 is always sent as the string "2"; callers cannot change it.
        SqlCmd.Parameters.AddWithValue("@PRIZ_138", "2")

        Dim QI As ExecuteQueryInfo = Sql.ExecuteQuery(SqlCmd)
        If QI.Status <> Security.ExecuteCommandStatus.Success Then Message.Error("Ошибка при формировании отчёта.", QI.Error) : Report.Dispose() : Exit Sub
        ' The table name matches the procedure name, so it binds to the PS_TO_CLOSE report's
        ' table.
        QI.DT.TableName = "PS_TO_CLOSE"

        Report.SetDataSource(QI.DT)

        Select Case pTypePrint
            Case 0
                FrmReportViewer.Viewer.ReportSource = Report
            Case 1
                Try
                    Report.PrintToPrinter(1, 1, 1, 9999)
                Finally
                    Report.Dispose()
                End Try
        End Select
    End Sub
End Class

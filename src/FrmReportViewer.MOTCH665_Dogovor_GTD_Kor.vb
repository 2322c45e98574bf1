' Builds Crystal Reports documents for the bank's reporting forms, contract lists, payment and
' transfer lists, customs declaration (GTD) lists and correction reports, as shared members of the
' report viewer form. Each Sub creates its report, runs one or more stored procedures filtered by
' the current bank ID and either the user's UID or NSet, and binds each result table to the report
' or a subreport. A query whose Status is set stops the Sub: it shows an error message and
' disposes the report before anything is bound further. The finished report is either given to the
' shared Viewer, which keeps it, or printed or exported and then disposed.
Imports BCCAS
Imports BCCAS.Security
Imports BCCAS.Message
Imports BCCAS.Data
Imports BCCAS.Convert

Imports BCCAS.Parameters

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Web

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

#Region "ФОРМА 0409665"
    ''' <summary>
    ''' Fills form 0409665 from six stored procedure calls plus global bank details and the signer
    ''' fields. strSelectionFormula is only compared with "ToWord" to choose between exporting and
    ''' showing in the Viewer. sYear and sMonth go unchanged to every query. sDATA is read as
    ''' "dd.MM.yyyy" text.
    ''' </summary>
    Public Shared Sub Print_MOTCH665_181I(ByVal strSelectionFormula As String,
                                          ByVal sYear As String,
                                          ByVal sMonth As String,
                                          ByVal PrizNullOtchet As String,
                                          ByVal sFIO_OTV_665 As String,
                                          ByVal sFIO_ISPOLNITEL As String,
                                          ByVal sTELEFON As String,
                                          ByVal sDATA As String,
                                          Optional ByVal FileName As String = "")

        Dim Report As New MOTCH_181I

        ' The first section query feeds the main report. Its table is renamed to the procedure
        ' name before binding, which lets the report match it to its own table of that name.
        Dim cmd1 As SqlCommand = Current.Sql.NewSqlCommand("dbo.F665_3_R1_PRINT_SELECT", CommandType.StoredProcedure)
        cmd1.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd1.Parameters.AddWithValue("@UID", Current.User.UID)
        cmd1.Parameters.AddWithValue("@YEAR", sYear)
        cmd1.Parameters.AddWithValue("@MONTH", sMonth)
        Dim querry1 As ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd1)
        If querry1.Status Then Message.Error("Ошибка при формировании отчёта.", querry1.Error) : Report.Dispose() : Exit Sub
        querry1.DT.TableName = "F665_3_R1_PRINT_SELECT"
        Report.SetDataSource(querry1.DT)

        ' Runs the section 1 procedure again with identical parameters. This second result is
        ' bound only to the "Раздел 1 (продолжение)" subreport, while the first stays on the main
        ' report.
        Dim cmd1_1 As SqlCommand = Current.Sql.NewSqlCommand("dbo.F665_3_R1_PRINT_SELECT", CommandType.StoredProcedure)
        cmd1_1.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd1_1.Parameters.AddWithValue("@UID", Current.User.UID)
        cmd1_1.Parameters.AddWithValue("@YEAR", sYear)
        cmd1_1.Parameters.AddWithValue("@MONTH", sMonth)
        Dim querry1_1 As ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd1_1)
        If querry1_1.Status Then Message.Error("Ошибка при формировании отчёта.", querry1_1.Error) : Report.Dispose() : Exit Sub

        ' Section 2 follows the same pattern. The procedure is called twice, and the two results
        ' go to the "Раздел 2" and "Раздел 2 (продолжение)" subreports in the loop below.
        Dim cmd2 As SqlCommand = Current.Sql.NewSqlCommand("dbo.F665_3_R2_PRINT_SELECT", CommandType.StoredProcedure)
        cmd2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd2.Parameters.AddWithValue("@UID", Current.User.UID)
        cmd2.Parameters.AddWithValue("@YEAR", sYear)
        cmd2.Parameters.AddWithValue("@MONTH", sMonth)
        Dim querry2 As ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd2)
        If querry2.Status Then Message.Error("Ошибка при формировании отчёта.", querry2.Error) : Report.Dispose() : Exit Sub

        Dim cmd2_1 As SqlCommand = Current.Sql.NewSqlCommand("dbo.F665_3_R2_PRINT_SELECT", CommandType.StoredProcedure)
        cmd2_1.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd2_1.Parameters.AddWithValue("@UID", Current.User.UID)
        cmd2_1.Parameters.AddWithValue("@YEAR", sYear)
        cmd2_1.Parameters.AddWithValue("@MONTH", sMonth)
        Dim querry2_1 As ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd2_1)
        If querry2_1.Status Then Message.Error("Ошибка при формировании отчёта.", querry2_1.Error) : Report.Dispose() : Exit Sub

        'Подразделы
        Dim cmd3_1 As SqlCommand = Current.Sql.NewSqlCommand("dbo.F665_3_R3_1_PRINT_SELECT", CommandType.StoredProcedure)
        ' These results feed the "Подраздел 3.1." and "Подраздел 3.2." subreports. A failure here
        ' still stops the whole report, even though the main data source is already bound.
        cmd3_1.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd3_1.Parameters.AddWithValue("@UID", Current.User.UID)
        cmd3_1.Parameters.AddWithValue("@YEAR", sYear)
        cmd3_1.Parameters.AddWithValue("@MONTH", sMonth)
        Dim querry3_1 As ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd3_1)
        If querry3_1.Status Then Message.Error("Ошибка при формировании отчёта.", querry3_1.Error) : Report.Dispose() : Exit Sub

        Dim cmd3_2 As SqlCommand = Current.Sql.NewSqlCommand("dbo.F665_3_R3_2_PRINT_SELECT", CommandType.StoredProcedure)
        cmd3_2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd3_2.Parameters.AddWithValue("@UID", Current.User.UID)
        cmd3_2.Parameters.AddWithValue("@YEAR", sYear)
        cmd3_2.Parameters.AddWithValue("@MONTH", sMonth)
        Dim querry3_2 As ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd3_2)
        If querry3_2.Status Then Message.Error("Ошибка при формировании отчёта.", querry3_2.Error) : Report.Dispose() : Exit Sub


        ' Subreports are matched by their trimmed name, so trailing spaces in a report design do
        ' not matter. A subreport whose name is not one of these five labels gets no data source
        ' from this loop.
        For Each Subreport As CrystalDecisions.CrystalReports.Engine.ReportDocument In Report.Subreports
            Select Case Subreport.Name.Trim
                Case "Раздел 1 (продолжение)"
                    Subreport.SetDataSource(querry1_1.DT)
                Case "Раздел 2"
                    Subreport.SetDataSource(querry2.DT)
                Case "Раздел 2 (продолжение)"
                    Subreport.SetDataSource(querry2_1.DT)
                Case "Подраздел 3.1."
                    Subreport.SetDataSource(querry3_1.DT)
                Case "Подраздел 3.2."
                    Subreport.SetDataSource(querry3_2.DT)
            End Select
        Next

        ' The bank name falls back from gBankName_B to gBankName_S to gBankName, using the first
        ' one that is not blank. The text is wrapped in single quotes to make a Crystal string
        ' literal, so embedded quotes are doubled. For example, it's becomes 'it''s'.
        If gBankName_B.Trim.Length > 0 Then
            Report.DataDefinition.FormulaFields("txtNameBankS").Text = "'" & gBankName_B.ToString.Trim.Replace("'", "''") & "'"
        ElseIf gBankName_S.Trim.Length > 0 Then
            Report.DataDefinition.FormulaFields("txtNameBankS").Text = "'" & gBankName_S.ToString.Trim.Replace("'", "''") & "'"
        Else
            Report.DataDefinition.FormulaFields("txtNameBankS").Text = "'" & gBankName.ToString.Trim.Replace("'", "''") & "'"
        End If


        Report.DataDefinition.FormulaFields("txtAddrBank").Text = "'" & gBankPostAdres.ToString.Trim.Replace("'", "''") & "'"
        Report.DataDefinition.FormulaFields("txtOKATO").Text = "'" & gBankOKATO.ToString.Trim & "'"
        Report.DataDefinition.FormulaFields("txtOKPO").Text = "'" & gBankOKPO.ToString.Trim & "'"
        Report.DataDefinition.FormulaFields("txtOGRN").Text = "'" & gBankOGRN.ToString.Trim & "'"
        Report.DataDefinition.FormulaFields("txtRegNum").Text = "'" & gBankRegNumber.ToString.Trim & "'"
        Report.DataDefinition.FormulaFields("txtBIK").Text = "'" & gBankBIK.ToString.Trim & "'"
        ' The zero-report flag is passed as trimmed text. The report formula receives whatever
        ' marker string the caller supplied.
        Report.DataDefinition.FormulaFields("txtPrizNullOtchet").Text = "'" & PrizNullOtchet.Trim & "'"

        Dim sDD As String = ""
        Dim sMM As String = ""
        Dim sYYYY As String = ""

        ' The date is split by fixed positions: characters 0–1 are the day, 3–4 the month and 6–9
        ' the year of a "dd.MM.yyyy" string. A non-blank value shorter than ten characters after
        ' trimming makes Substring throw. A blank value leaves all three formula fields as empty
        ' literals.
        If sDATA.Trim.Length > 0 Then
            sDD = sDATA.Trim.Substring(0, 2)
            sMM = sDATA.Trim.Substring(3, 2)
            sYYYY = sDATA.Trim.Substring(6, 4)
        End If

        ' The person and phone fields are not trimmed, unlike the bank fields. Quotes inside them
        ' are doubled so they stay valid formula literals.
        Report.DataDefinition.FormulaFields("txtOtvLico").Text = "'" & sFIO_OTV_665.Replace("'", "''") & "'"
        Report.DataDefinition.FormulaFields("txtIspolnit").Text = "'" & sFIO_ISPOLNITEL.Replace("'", "''") & "'"
        Report.DataDefinition.FormulaFields("txtTelephon").Text = "'" & sTELEFON.Replace("'", "''") & "'"
        Report.DataDefinition.FormulaFields("txtdate_report").Text = "'" & sDD & "'"
        Report.DataDefinition.FormulaFields("txtmonth_report").Text = "'" & sMM & "'"
        Report.DataDefinition.FormulaFields("txtyear_report").Text = "'" & sYYYY & "'"

        'Групповая печать
        If Not [GLOBAL].blnPrintDuplex Then
            ' When group duplex printing is off, single-sided output is forced. Otherwise the
            ' printer's own default duplex mode applies.
            Report.PrintOptions.PrinterDuplex = CrystalDecisions.Shared.PrinterDuplex.Simplex
        Else
            Report.PrintOptions.PrinterDuplex = CrystalDecisions.Shared.PrinterDuplex.Default
        End If

        ' The report parameter MONTH receives the same month string used in the queries.
        Report.SetParameterValue("MONTH", sMonth)

        If strSelectionFormula = "ToWord" Then
            ' Export happens only when a file name is given. A failed export, for example when the
            ' file is open elsewhere, is reported to the user and not rethrown.
            If FileName.Trim.Length > 0 Then
                Try
                    Report.ExportToDisk(ExportFormatType.WordForWindows, FileName)
                Catch Exp As System.Exception
                    Message.Error("Произошла ошибка при сохранении отчета по форме 0409665." & vbCrLf & "Не удалось сформировать файл: " & vbCrLf & FileName & vbCrLf & "Возможно, файл открыт другой программой.", Exp, "Отчёт по форме 0409665")
                End Try
            End If
            ' In the "ToWord" mode the report is always disposed here, whether or not a file was
            ' written, and the Viewer is not changed.
            Report.Dispose()
        Else
            ' The Viewer takes the report and it is not disposed here, since the viewer still
            ' needs it to render.
            Viewer.ReportSource = Report
        End If

    End Sub
#End Region
#Region "ПЕЧАТЬ ДОГОВОРОВ И ИНН ДЛЯ УКОМПЛЕКТОВАНИЯ"
    ''' <summary>
    ''' Lists contracts for the current bank and user NSet, optionally narrowed by resident, group
    ''' and contract date range, as of sDATE_CALC. pTypePrint 0 shows the report in the Viewer and 1
    ''' prints it. Any other value leaves the report neither shown nor disposed.
    ''' </summary>
    Public Shared Sub Print_DOGOVOR_FOR_UK(ByVal pTypePrint As Integer, _
                                           ByVal sRESIDENT_ID As String, _
                                           ByVal sGROUP_ID As String, _
                                           ByVal sDATE_CALC As DateTime, _
                                           ByVal sD_KONTR_S As String, _
                                           ByVal sD_KONTR_PO As String)

        Dim Report As New LIST_DOGOVOR_FOR_OPEN_UK


        'Основные настройки печатной формы
        Dim cmdMain As SqlCommand = Current.Sql.NewSqlCommand("dbo.DOGOVOR_SELECT_TO_UK", CommandType.StoredProcedure)
        cmdMain.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdMain.Parameters.AddWithValue("@NSET", Current.User.NSet)
        ' A blank ID becomes a database null. Otherwise CInt converts the text, which throws for
        ' non-numeric input such as "abc".
        If sRESIDENT_ID.Trim.Length = 0 Then
            cmdMain.Parameters.AddWithValue("@RESIDENT_ID", DBNull.Value)
        Else
            cmdMain.Parameters.AddWithValue("@RESIDENT_ID", CInt(sRESIDENT_ID))
        End If
        If sGROUP_ID.Trim.Length = 0 Then
            cmdMain.Parameters.AddWithValue("@GROUP_ID", DBNull.Value)
        Else
            cmdMain.Parameters.AddWithValue("@GROUP_ID", CInt(sGROUP_ID))
        End If
        ' The calculation date is passed as a DateTime with no null handling, unlike the optional
        ' string filters.
        cmdMain.Parameters.AddWithValue("@DATE_CALC", sDATE_CALC)

        If sD_KONTR_S.Trim.Length = 0 Then
            cmdMain.Parameters.AddWithValue("@D_KONTR_S", DBNull.Value)
        Else
            ' Non-blank range bounds are parsed with the day.month.year pattern. Blank bounds
            ' become null.
            cmdMain.Parameters.AddWithValue("@D_KONTR_S", Convert.Date.FromString(sD_KONTR_S, "dd.MM.yyyy"))
        End If

        If sD_KONTR_PO.Trim.Length = 0 Then
            cmdMain.Parameters.AddWithValue("@D_KONTR_PO", DBNull.Value)
        Else
            cmdMain.Parameters.AddWithValue("@D_KONTR_PO", Convert.Date.FromString(sD_KONTR_PO, "dd.MM.yyyy"))
        End If

        ' The contract ID parameter is always null in this call. Only the filters above vary
        ' between calls.
        cmdMain.Parameters.AddWithValue("@DOG_ID", DBNull.Value)
        Dim querryMain As ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdMain)
        If querryMain.Status Then Message.Error("Ошибка при формировании отчёта.", querryMain.Error) : Report.Dispose() : Exit Sub
        querryMain.DT.TableName = "DOGOVOR_SELECT_TO_UK"
        Report.SetDataSource(querryMain.DT)

        'Настройки параметров печати
        Select Case pTypePrint
            Case 0
                Viewer.ReportSource = Report
            Case 1
                Try
                    ' Prints one collated copy of pages 1 through 9999. The Finally block disposes
                    ' the report even if printing throws, so nothing is left for the Viewer.
                    Report.PrintToPrinter(1, True, 1, 9999)
                Finally
                    Report.Dispose()
                End Try
        End Select
    End Sub
#End Region
#Region "ПЕЧАТЬ ПЛАТЕЖЕЙ И ПЕРЕВОДОВ"
    ''' <summary>
    ''' Lists incoming payments and transfers for the named report. Each optional text filter, such
    ''' as INN, KIO, OGRNIP, KODS or TYPE, is sent as null when blank and otherwise as the original
    ''' untrimmed text. TypePrint has the same 0 (view) and 1 (print) meaning as the other Subs.
    ''' </summary>
    Public Shared Sub Print_IN_PART_REPORT(ByVal TypePrint As Integer, _
                                                ByVal REPORT_NAME As String, _
                                                ByVal pINN As String, _
                                                ByVal pKIO As String, _
                                                ByVal pOGRN As String, _
                                                ByVal pKSTR As String, _
                                                ByVal pTYPE As String, _
                                                ByVal pGroupsName As String)
        Dim Report As New IN_PARTNER_REPORT

        'Основные настройки печатной формы
        Dim cmdMain As SqlCommand = Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT_ALL", CommandType.StoredProcedure)
        cmdMain.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdMain.Parameters.AddWithValue("@UID", Current.User.UID)
        cmdMain.Parameters.AddWithValue("@REPORT_NAME", REPORT_NAME)
        ' IIf returns Object and evaluates both branches, which is harmless here because neither
        ' branch has side effects. AddWithValue then infers the parameter type from whichever
        ' value is chosen.
        cmdMain.Parameters.AddWithValue("@INN", IIf(pINN.Trim.Length = 0, DBNull.Value, pINN))
        cmdMain.Parameters.AddWithValue("@KIO", IIf(pKIO.Trim.Length = 0, DBNull.Value, pKIO))
        cmdMain.Parameters.AddWithValue("@OGRNIP", IIf(pOGRN.Trim.Length = 0, DBNull.Value, pOGRN))
        cmdMain.Parameters.AddWithValue("@KODS", IIf(pKSTR.Trim.Length = 0, DBNull.Value, pKSTR))
        cmdMain.Parameters.AddWithValue("@TYPE", IIf(pTYPE.Trim.Length = 0, DBNull.Value, pTYPE))
        Dim querryMain As ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdMain)
        If querryMain.Status Then Message.Error("Ошибка при формировании отчёта.", querryMain.Error) : Report.Dispose() : Exit Sub
        querryMain.DT.TableName = "IN_PART_SELECT_ALL"
        Report.SetDataSource(querryMain.DT)

        ' The group caption is set only when pGroupsName has non-whitespace text, with its quotes
        ' doubled. Otherwise the formula is the empty literal ''.
        Report.DataDefinition.FormulaFields("Descr_Flags").Text = "'" & If(Not String.IsNullOrWhiteSpace(pGroupsName), "Группа Клиентов Банка - " & pGroupsName.Replace("'", "''"), "") & "'"

        'Настройки параметров печати
        Select Case TypePrint
            Case 0
                Viewer.ReportSource = Report
            Case 1
                Try
                    Report.PrintToPrinter(1, True, 1, 9999)
                Finally
                    Report.Dispose()
                End Try
        End Select
    End Sub
#End Region
#Region "ПЕЧАТЬ ГТД"
    ''' <summary>
    ''' Lists GTD records for the current bank and NSet, optionally narrowed by group, resident,
    ''' passport, declaration and load-date range. The two flags become "*" when True and null when
    ''' False. PD_ID, GD1_BEG and GD1_END are always sent as null.
    ''' </summary>
    Public Shared Sub Print_GTD_OTCHET(ByVal TypePrint As Integer, _
                                       ByVal GROUP_ID As String, ByVal RESIDENT_ID As String, ByVal PS_ID As String, _
                                       ByVal GTD_ID As String, ByVal ShowDel As Boolean, _
                                       ByVal pD_LOAD_BEG As String _
                                       , ByVal pD_LOAD_END As String, ByVal PR1_DU As Boolean)
        Dim Report As New GTD_OTCHET

        Dim cmdMain As SqlCommand = Current.Sql.NewSqlCommand("dbo.GTD_SELECT", CommandType.StoredProcedure)
        cmdMain.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        ' Each numeric ID follows the same rule: blank text becomes null, and other text is
        ' converted with CInt, which throws on non-numeric input.
        If RESIDENT_ID.Trim.Length = 0 Then
            cmdMain.Parameters.AddWithValue("@RESIDENT_ID", DBNull.Value)
        Else
            cmdMain.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        End If
        If PS_ID.Trim.Length = 0 Then
            cmdMain.Parameters.AddWithValue("@PS_ID", DBNull.Value)
        Else
            cmdMain.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        End If
        If GROUP_ID.Trim.Length = 0 Then
            cmdMain.Parameters.AddWithValue("@GROUP_ID", DBNull.Value)
        Else
            cmdMain.Parameters.AddWithValue("@GROUP_ID", CInt(GROUP_ID))
        End If
        If GTD_ID.Trim.Length = 0 Then
            cmdMain.Parameters.AddWithValue("@GTD_ID", DBNull.Value)
        Else
            cmdMain.Parameters.AddWithValue("@GTD_ID", CInt(GTD_ID))
        End If
        cmdMain.Parameters.AddWithValue("@PD_ID", DBNull.Value)
        cmdMain.Parameters.AddWithValue("@NSET", Current.User.NSet)
        ' ShowDel = True sends "*" as the deletion flag. False sends null.
        cmdMain.Parameters.AddWithValue("@DEL_FLAG", IIf(ShowDel = True, "*", DBNull.Value))
        If pD_LOAD_BEG.Trim.Length = 0 Then
            cmdMain.Parameters.AddWithValue("@D_LOAD_BEG", DBNull.Value)
        Else
            ' The load-date bounds use the "dd.MM.yyyy" pattern. A blank bound is sent as null,
            ' leaving that side of the range open.
            cmdMain.Parameters.AddWithValue("@D_LOAD_BEG", Convert.Date.FromString(pD_LOAD_BEG, "dd.MM.yyyy"))
        End If
        If pD_LOAD_END.Trim.Length = 0 Then
            cmdMain.Parameters.AddWithValue("@D_LOAD_END", DBNull.Value)
        Else
            cmdMain.Parameters.AddWithValue("@D_LOAD_END", Convert.Date.FromString(pD_LOAD_END, "dd.MM.yyyy"))
        End If

        cmdMain.Parameters.AddWithValue("@PR1_DU", IIf(PR1_DU = True, "*", DBNull.Value))
        cmdMain.Parameters.AddWithValue("@GD1_BEG", DBNull.Value)
        cmdMain.Parameters.AddWithValue("@GD1_END", DBNull.Value)
        Dim querryMain As ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdMain)
        If querryMain.Status Then Message.Error("Ошибка при формировании отчёта.", querryMain.Error) : Report.Dispose() : Exit Sub
        querryMain.DT.TableName = "GTD_SELECT"
        Report.SetDataSource(querryMain.DT)

        'Настройки параметров печати
        Select Case TypePrint
            Case 0
                Viewer.ReportSource = Report
            Case 1
                ' One collated copy of pages 1 to 9999 is printed, and the report is disposed even
                ' if printing fails.
                Try
                    Report.PrintToPrinter(1, True, 1, 9999)
                Finally
                    Report.Dispose()
                End Try
        End Select
    End Sub
#End Region
#Region "КОРРЕКТИРОВОЧНЫЙ ОТЧЁТ"
    ''' <summary>
    ''' Builds the GTD correction report. Here the IDs arrive as integers, and 0 rather than blank
    ''' text means "no filter", so 0 is sent as null.
    ''' </summary>
    Public Shared Sub Print_GTD_KOR(ByVal TypePrint As Integer, _
                                    ByVal pRESIDENT_ID As Integer, _
                                    ByVal pPS_ID As Integer)
        Dim Report As New GTD_KOR
        Dim cmdMain As SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_KOR_GTD", CommandType.StoredProcedure)
        cmdMain.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdMain.Parameters.AddWithValue("@RESIDENT_ID", IIf(pRESIDENT_ID = 0, DBNull.Value, pRESIDENT_ID))
        cmdMain.Parameters.AddWithValue("@PS_ID", IIf(pPS_ID = 0, DBNull.Value, pPS_ID))
        cmdMain.Parameters.AddWithValue("@NSET", Current.User.NSet)

        Dim querryMain As ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdMain)
        If querryMain.Status Then Message.Error("Ошибка при формировании отчёта.", querryMain.Error) : Report.Dispose() : Exit Sub
        querryMain.DT.TableName = "SPR_CONFIRM_SELECT_KOR_GTD"
        Report.SetDataSource(querryMain.DT)

        'Настройки параметров печати
        Select Case TypePrint
            Case 0
                Viewer.ReportSource = Report
            Case 1
                Try
                    ' Prints pages 1 to 9999 in one collated copy. Finally disposes the report
                    ' whether or not printing succeeds.
                    Report.PrintToPrinter(1, True, 1, 9999)
                Finally
                    Report.Dispose()
                End Try
        End Select
    End Sub
    ''' <summary>
    ''' Follows the same flow as Print_GTD_KOR but calls the statistical-form correction procedure
    ''' and fills its own report type. A resident or passport ID of 0 is sent as null.
    ''' </summary>
    Public Shared Sub Print_STAT_KOR(ByVal TypePrint As Integer, _
                                     ByVal pRESIDENT_ID As Integer, _
                                     ByVal pPS_ID As Integer)
        Dim Report As New STAT_FORM_KOR
        Dim cmdMain As SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_KOR_STAT", CommandType.StoredProcedure)
        cmdMain.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdMain.Parameters.AddWithValue("@RESIDENT_ID", IIf(pRESIDENT_ID = 0, DBNull.Value, pRESIDENT_ID))
        cmdMain.Parameters.AddWithValue("@PS_ID", IIf(pPS_ID = 0, DBNull.Value, pPS_ID))
        cmdMain.Parameters.AddWithValue("@NSET", Current.User.NSet)
        Dim querryMain As ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdMain)
        If querryMain.Status Then Message.Error("Ошибка при формировании отчёта.", querryMain.Error) : Report.Dispose() : Exit Sub
        querryMain.DT.TableName = "SPR_CONFIRM_SELECT_KOR_STAT"
        Report.SetDataSource(querryMain.DT)

        'Настройки параметров печати
        Select Case TypePrint
            Case 0
                Viewer.ReportSource = Report
            Case 1
                Try
                    ' Same print range as the other Subs. Printing goes straight to the printer
                    ' and the report is always disposed afterwards.
                    Report.PrintToPrinter(1, True, 1, 9999)
                Finally
                    Report.Dispose()
                End Try
        End Select
    End Sub
#End Region

End Class

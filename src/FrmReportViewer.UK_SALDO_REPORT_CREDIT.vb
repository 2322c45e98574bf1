' Builds two Crystal reports for the shared Viewer from stored-procedure results: a filtered
' balance summary and a single-record credit report. Print_UK_SALDO turns each blank filter string
' into DBNull and each filled one into a date, integer or string parameter of dbo.PS_LIST_SALDO.
' It then binds the resulting table, fills header formula fields from the same strings, and either
' shows or prints the report. Print_UK_REPORT_CREDIT runs one main query and ten detail queries
' keyed by bank, resident and record id, and only after all of them succeed hands each detail
' table to the subreport with the matching name. In both methods the first failed query shows an
' error, disposes the report and ends the method.
Imports BCCAS.Data
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource


Imports System.Text

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

    '******************************************************************************************
    'Сводные отчеты по ППЗ
    '******************************************************************************************
    Public Shared Sub Print_UK_SALDO(pTypePrint As Integer, _
                                     sN_PS_BEG As String, _
                                     sN_PS_END As String, _
                                     sD_PS_BEG As String, _
                                     sD_PS_END As String, _
                                     sD_PRED_BEG As String, _
                                     sD_PRED_END As String, _
                                     sD_KONTR_BEG As String, _
                                     sD_KONTR_END As String, _
                                     sD_END_BEG As String, _
                                     sD_END_END As String, _
                                     sD_PS_MOD_BEG As String, _
                                     sD_PS_MOD_END As String, _
                                     sD_PRED_PEREOF_BEG As String, _
                                     sD_PRED_PEREOF_END As String, _
                                     sD_CLOSE_BEG As String, _
                                     sD_CLOSE_END As String, _
                                     sKVALK As String, _
                                     sVID_KONTR_1 As String, sVID_KONTR_2 As String, sVID_KONTR_3 As String, sVID_KONTR_4 As String, sVID_KONTR_9 As String, _
                                     sD_CALC As String, sSALDO_STATE As String, sPR_CLOSE As String)

        ' pTypePrint chooses the output at the end: 0 binds the report to the shared Viewer, 1
        ' prints it and then disposes it, and any other value neither shows nor prints. Every
        ' string argument is trimmed before use, so none may be Nothing, or Trim throws
        ' NullReferenceException before the query runs.
        Dim rpt As New PS_SALDO
        Dim MyCommand As SqlClient.SqlCommand
        ' Parameters are added by name with AddWithValue, so each one's SQL type is inferred from
        ' the runtime value passed: DBNull, String, Integer or whatever the date conversion
        ' returns.
        MyCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_LIST_SALDO", CommandType.StoredProcedure)

        ' Besides D_CALC, the bank id and the user UID are the only parameters that are never
        ' replaced by DBNull, whatever filters the caller leaves blank.
        MyCommand.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        MyCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)

        ' A blank or whitespace-only number bound becomes DBNull. A filled value is sent as typed,
        ' not trimmed, so an entry with a leading space reaches the procedure with that space
        ' still in it.
        MyCommand.Parameters.AddWithValue("@N_PS_BEG", IIf(sN_PS_BEG.Trim.Length = 0, DBNull.Value, sN_PS_BEG))
        MyCommand.Parameters.AddWithValue("@N_PS_END", IIf(sN_PS_END.Trim.Length = 0, DBNull.Value, sN_PS_END))
        ' Every date bound follows the same pattern: blank means DBNull, otherwise the text is
        ' parsed with the dd.MM.yyyy pattern. The pairs run _BEG then _END for each kind of date,
        ' and each side is checked on its own. One bound can therefore be set while its partner is
        ' DBNull.
        If sD_PS_BEG.Trim.Length = 0 Then
            MyCommand.Parameters.AddWithValue("@D_PS_BEG", DBNull.Value)
        Else
            MyCommand.Parameters.AddWithValue("@D_PS_BEG", BCCAS.Convert.Date.FromString(sD_PS_BEG, "dd.MM.yyyy"))
        End If
        If sD_PS_END.Trim.Length = 0 Then
            MyCommand.Parameters.AddWithValue("@D_PS_END", DBNull.Value)
        Else
            MyCommand.Parameters.AddWithValue("@D_PS_END", BCCAS.Convert.Date.FromString(sD_PS_END, "dd.MM.yyyy"))
        End If

        If sD_PRED_BEG.Trim.Length = 0 Then
            MyCommand.Parameters.AddWithValue("@D_PRED_BEG", DBNull.Value)
        Else
            MyCommand.Parameters.AddWithValue("@D_PRED_BEG", BCCAS.Convert.Date.FromString(sD_PRED_BEG, "dd.MM.yyyy"))
        End If
        If sD_PRED_END.Trim.Length = 0 Then
            MyCommand.Parameters.AddWithValue("@D_PRED_END", DBNull.Value)
        Else
            MyCommand.Parameters.AddWithValue("@D_PRED_END", BCCAS.Convert.Date.FromString(sD_PRED_END, "dd.MM.yyyy"))
        End If

        If sD_KONTR_BEG.Trim.Length = 0 Then
            MyCommand.Parameters.AddWithValue("@D_KONTR_BEG", DBNull.Value)
        Else
            MyCommand.Parameters.AddWithValue("@D_KONTR_BEG", BCCAS.Convert.Date.FromString(sD_KONTR_BEG, "dd.MM.yyyy"))
        End If
        If sD_KONTR_END.Trim.Length = 0 Then
            MyCommand.Parameters.AddWithValue("@D_KONTR_END", DBNull.Value)
        Else
            MyCommand.Parameters.AddWithValue("@D_KONTR_END", BCCAS.Convert.Date.FromString(sD_KONTR_END, "dd.MM.yyyy"))
        End If

        If sD_END_BEG.Trim.Length = 0 Then
            MyCommand.Parameters.AddWithValue("@D_END_BEG", DBNull.Value)
        Else
            MyCommand.Parameters.AddWithValue("@D_END_BEG", BCCAS.Convert.Date.FromString(sD_END_BEG, "dd.MM.yyyy"))
        End If
        If sD_END_END.Trim.Length = 0 Then
            MyCommand.Parameters.AddWithValue("@D_END_END", DBNull.Value)
        Else
            MyCommand.Parameters.AddWithValue("@D_END_END", BCCAS.Convert.Date.FromString(sD_END_END, "dd.MM.yyyy"))
        End If

        If sD_PS_MOD_BEG.Trim.Length = 0 Then
            MyCommand.Parameters.AddWithValue("@D_PS_MOD_BEG", DBNull.Value)
        Else
            MyCommand.Parameters.AddWithValue("@D_PS_MOD_BEG", BCCAS.Convert.Date.FromString(sD_PS_MOD_BEG, "dd.MM.yyyy"))
        End If
        If sD_PS_MOD_END.Trim.Length = 0 Then
            MyCommand.Parameters.AddWithValue("@D_PS_MOD_END", DBNull.Value)
        Else
            MyCommand.Parameters.AddWithValue("@D_PS_MOD_END", BCCAS.Convert.Date.FromString(sD_PS_MOD_END, "dd.MM.yyyy"))
        End If

        If sD_PRED_PEREOF_BEG.Trim.Length = 0 Then
            MyCommand.Parameters.AddWithValue("@D_PRED_PEREOF_BEG", DBNull.Value)
        Else
            MyCommand.Parameters.AddWithValue("@D_PRED_PEREOF_BEG", BCCAS.Convert.Date.FromString(sD_PRED_PEREOF_BEG, "dd.MM.yyyy"))
        End If
        If sD_PRED_PEREOF_END.Trim.Length = 0 Then
            MyCommand.Parameters.AddWithValue("@D_PRED_PEREOF_END", DBNull.Value)
        Else
            MyCommand.Parameters.AddWithValue("@D_PRED_PEREOF_END", BCCAS.Convert.Date.FromString(sD_PRED_PEREOF_END, "dd.MM.yyyy"))
        End If

        If sD_CLOSE_BEG.Trim.Length = 0 Then
            MyCommand.Parameters.AddWithValue("@D_CLOSE_BEG", DBNull.Value)
        Else
            MyCommand.Parameters.AddWithValue("@D_CLOSE_BEG", BCCAS.Convert.Date.FromString(sD_CLOSE_BEG, "dd.MM.yyyy"))
        End If
        If sD_CLOSE_END.Trim.Length = 0 Then
            MyCommand.Parameters.AddWithValue("@D_CLOSE_END", DBNull.Value)
        Else
            MyCommand.Parameters.AddWithValue("@D_CLOSE_END", BCCAS.Convert.Date.FromString(sD_CLOSE_END, "dd.MM.yyyy"))
        End If

        ' KVALK and the five VID_KONTR values (1, 2, 3, 4 and 9) use the same blank-to-DBNull rule
        ' as the number bounds and stay strings. Each is tested separately, so any subset of them
        ' can be sent.
        MyCommand.Parameters.AddWithValue("@KVALK", IIf(sKVALK.Trim.Length = 0, DBNull.Value, sKVALK))
        MyCommand.Parameters.AddWithValue("@VID_KONTR_1", IIf(sVID_KONTR_1.Trim.Length = 0, DBNull.Value, sVID_KONTR_1))
        MyCommand.Parameters.AddWithValue("@VID_KONTR_2", IIf(sVID_KONTR_2.Trim.Length = 0, DBNull.Value, sVID_KONTR_2))
        MyCommand.Parameters.AddWithValue("@VID_KONTR_3", IIf(sVID_KONTR_3.Trim.Length = 0, DBNull.Value, sVID_KONTR_3))
        MyCommand.Parameters.AddWithValue("@VID_KONTR_4", IIf(sVID_KONTR_4.Trim.Length = 0, DBNull.Value, sVID_KONTR_4))
        MyCommand.Parameters.AddWithValue("@VID_KONTR_9", IIf(sVID_KONTR_9.Trim.Length = 0, DBNull.Value, sVID_KONTR_9))

        ' SALDO_STATE goes through CInt. Text such as " 3 " becomes 3, while non-numeric text
        ' throws InvalidCastException before the query is executed.
        If sSALDO_STATE.Trim.Length = 0 Then
            MyCommand.Parameters.AddWithValue("@SALDO_STATE", DBNull.Value)
        Else
            MyCommand.Parameters.AddWithValue("@SALDO_STATE", CInt(sSALDO_STATE))
        End If

        ' PR_CLOSE follows the same blank-or-CInt rule as SALDO_STATE, with the same exception on
        ' non-numeric text.
        If sPR_CLOSE.Trim.Length = 0 Then
            MyCommand.Parameters.AddWithValue("@PR_CLOSE", DBNull.Value)
        Else
            MyCommand.Parameters.AddWithValue("@PR_CLOSE", CInt(sPR_CLOSE))
        End If

        ' Unlike every other filter, D_CALC has no blank check, so the caller must always supply a
        ' calculation date in dd.MM.yyyy form. The same raw string is also printed in the report
        ' header further down.
        MyCommand.Parameters.AddWithValue("@D_CALC", BCCAS.Convert.Date.FromString(sD_CALC, "dd.MM.yyyy"))

        ' A non-zero status shows the message, and the report is then disposed and the method
        ' stops before the lines below use MyInfo.DT.
        Dim MyInfo As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(MyCommand)
        If MyInfo.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", MyInfo.Error)
            rpt.Dispose() : Exit Sub
        End If
        ' The table is named after the procedure before SetDataSource, so the report receives the
        ' data under that table name.
        MyInfo.DT.TableName = "PS_LIST_SALDO"
        rpt.SetDataSource(MyInfo.DT)

        ' Formula text is wrapped in single quotes so Crystal evaluates it as a string literal.
        ' sD_CALC is inserted exactly as the caller passed it, without trimming, unlike the
        ' completion dates below.
        rpt.DataDefinition.FormulaFields("txtDATE_CALC").Text = "'Расчёты выполнены по состоянию на   " + sD_CALC + "'"

        ' The completion-date caption picks one of four exhaustive cases, depending on which
        ' bounds are filled. With neither filled the formula is empty. With only the start filled,
        ' the trimmed start date follows the "from" wording. With only the end filled, the trimmed
        ' end date follows the "to" wording. With both filled, the caption shows "from start to
        ' end". VB's And does not short-circuit, but each operand is a plain length test, so
        ' evaluating both sides changes nothing.
        If sD_END_BEG.Trim.Length = 0 And sD_END_END.Trim.Length = 0 Then
            rpt.DataDefinition.FormulaFields("txtDATE_END_S_PO").Text = ""
        ElseIf sD_END_BEG.Trim.Length > 0 And sD_END_END.Trim.Length = 0 Then
            rpt.DataDefinition.FormulaFields("txtDATE_END_S_PO").Text = "'Дата завершения исполнения обязательств  c   " + sD_END_BEG.Trim + "'"
        ElseIf sD_END_BEG.Trim.Length = 0 And sD_END_END.Trim.Length > 0 Then
            rpt.DataDefinition.FormulaFields("txtDATE_END_S_PO").Text = "'Дата завершения исполнения обязательств  по   " + sD_END_END.Trim + "'"
        ElseIf sD_END_BEG.Trim.Length > 0 And sD_END_END.Trim.Length > 0 Then
            rpt.DataDefinition.FormulaFields("txtDATE_END_S_PO").Text = "'Дата завершения исполнения обязательств  c   " + sD_END_BEG.Trim + "  по   " + sD_END_END.Trim + "'"
        End If

        ' This compares the trimmed text, so surrounding whitespace is ignored here as it is by
        ' the CInt conversion above. Codes 1 to 4 are zero,
        ' positive, negative and non-zero balance.
        sSALDO_STATE = sSALDO_STATE.Trim
        If sSALDO_STATE = "1" Then
            rpt.DataDefinition.FormulaFields("txtSUM_SALDO").Text = "'Сальдо расчётов нулевое'"
        ElseIf sSALDO_STATE = "2" Then
            rpt.DataDefinition.FormulaFields("txtSUM_SALDO").Text = "'Сальдо расчётов положительное'"
        ElseIf sSALDO_STATE = "3" Then
            rpt.DataDefinition.FormulaFields("txtSUM_SALDO").Text = "'Сальдо расчётов отрицательное'"
        ElseIf sSALDO_STATE = "4" Then
            rpt.DataDefinition.FormulaFields("txtSUM_SALDO").Text = "'Сальдо расчётов не нулевое'"
        Else
            ' Any other value, blank included, sets the balance caption to empty text, so the
            ' header then carries no balance-state line.
            rpt.DataDefinition.FormulaFields("txtSUM_SALDO").Text = ""
        End If


        ' Output is chosen only after every formula field has been set. In case 0 rpt stays
        ' undisposed because the Viewer keeps rendering it, and disposing it here would break the
        ' displayed report.
        Select Case pTypePrint
            Case 0
                Viewer.ReportSource = rpt
            Case 1
                Try
                    ' Prints one collated copy of pages 1 through 9999. The Finally disposes the
                    ' report even when PrintToPrinter throws, so a failed print does not keep the
                    ' document open.
                    rpt.PrintToPrinter(1, True, 1, 9999)
                Finally
                    rpt.Dispose()
                End Try
        End Select

    End Sub

    ''' <summary>
    ''' Builds the credit report for one record, identified by RESIDENT_ID and PS_ID within the
    ''' current bank; the same three keys go to every procedure below. This method always shows the
    ''' result in the Viewer and has no print path.
    ''' </summary>
    Public Shared Sub Print_UK_REPORT_CREDIT(RESIDENT_ID As Integer, PS_ID As Integer)
        Dim rpt As New PS_REPORT_CREDIT
        Dim MyCommand As SqlClient.SqlCommand
        Dim MyInfo As BCCAS.Security.ExecuteQueryInfo

        ' The main query fills the report's own data source. Its table is named after the
        ' procedure before binding, as in the balance report.
        MyCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_BY_ID", CommandType.StoredProcedure)
        MyCommand.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        MyCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        MyCommand.Parameters.AddWithValue("@PS_ID", PS_ID)
        MyInfo = BCCAS.Security.Sql.ExecuteQuery(MyCommand)
        If MyInfo.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", MyInfo.Error)
            rpt.Dispose() : Exit Sub
        End If
        MyInfo.DT.TableName = "PS_SELECT_BY_ID"
        rpt.SetDataSource(MyInfo.DT)

        'Сведения о внутрироссийском приме/передаче 0
        MyCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)
        ' Each detail query builds a fresh command in the reused MyCommand variable and keeps its
        ' result in its own MyInfo_n, so every table is still available when the subreports are
        ' bound after the last query. A failure at any step disposes rpt and returns, so later
        ' queries never run and results already fetched are dropped.
        MyCommand.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        MyCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        MyCommand.Parameters.AddWithValue("@PS_ID", PS_ID)
        Dim MyInfo_0 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(MyCommand)
        If MyInfo_0.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", MyInfo_0.Error)
            rpt.Dispose() : Exit Sub
        End If

        'Увеличение сумм в иностранной валюте 1
        MyCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_CALC_SUM_IZM_VALK_PLUS", CommandType.StoredProcedure)
        MyCommand.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        MyCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        MyCommand.Parameters.AddWithValue("@PS_ID", PS_ID)
        Dim MyInfo_1 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(MyCommand)
        If MyInfo_1.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", MyInfo_1.Error)
            rpt.Dispose() : Exit Sub
        End If

        'Уменьшение сумм в иностранной валюте 2
        MyCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_CALC_SUM_IZM_VALK_MINUS", CommandType.StoredProcedure)
        MyCommand.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        MyCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        MyCommand.Parameters.AddWithValue("@PS_ID", PS_ID)
        Dim MyInfo_2 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(MyCommand)
        If MyInfo_2.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", MyInfo_2.Error)
            rpt.Dispose() : Exit Sub
        End If

        'Увеличение сумм в рублевом эквиваленте 3
        MyCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_CALC_SUM_PLUS", CommandType.StoredProcedure)
        MyCommand.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        MyCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        MyCommand.Parameters.AddWithValue("@PS_ID", PS_ID)
        Dim MyInfo_3 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(MyCommand)
        If MyInfo_3.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", MyInfo_3.Error)
            rpt.Dispose() : Exit Sub
        End If

        'Уменьшение сумм в рублевом эквиваленте 4
        MyCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_CALC_SUM_MINUS", CommandType.StoredProcedure)
        MyCommand.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        MyCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        MyCommand.Parameters.AddWithValue("@PS_ID", PS_ID)
        Dim MyInfo_4 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(MyCommand)
        If MyInfo_4.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", MyInfo_4.Error)
            rpt.Dispose() : Exit Sub
        End If

        'Уменьшение сумм в рублевом эквиваленте 5
        MyCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_CALC_SUM_IZM_MINUS", CommandType.StoredProcedure)
        MyCommand.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        MyCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        MyCommand.Parameters.AddWithValue("@PS_ID", PS_ID)
        Dim MyInfo_5 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(MyCommand)
        If MyInfo_5.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", MyInfo_5.Error)
            rpt.Dispose() : Exit Sub
        End If

        'Увеличение сумм в рублевом эквиваленте 6
        MyCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_CALC_SUM_IZM_PLUS", CommandType.StoredProcedure)
        MyCommand.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        MyCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        MyCommand.Parameters.AddWithValue("@PS_ID", PS_ID)
        Dim MyInfo_6 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(MyCommand)
        If MyInfo_6.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", MyInfo_6.Error)
            rpt.Dispose() : Exit Sub
        End If

        'Нарушения I 7
        MyCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.VIOLATIONS_173_19_1_3_OSN_SELECT", CommandType.StoredProcedure)
        MyCommand.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        MyCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        MyCommand.Parameters.AddWithValue("@PS_ID", PS_ID)
        Dim MyInfo_7 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(MyCommand)
        If MyInfo_7.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", MyInfo_7.Error)
            rpt.Dispose() : Exit Sub
        End If

        'Нарушения II 8
        MyCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.VIOLATIONS_173_19_1_3_PROC_SELECT", CommandType.StoredProcedure)
        MyCommand.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        MyCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        MyCommand.Parameters.AddWithValue("@PS_ID", PS_ID)
        Dim MyInfo_8 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(MyCommand)
        If MyInfo_8.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", MyInfo_8.Error)
            rpt.Dispose() : Exit Sub
        End If

        'Задолженность
        MyCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_ZADOL_138", CommandType.StoredProcedure)
        MyCommand.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        MyCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        MyCommand.Parameters.AddWithValue("@PS_ID", PS_ID)
        ' PS_ZADOL_138 is the only detail procedure here given a fourth parameter: D_CALC, always
        ' sent as DBNull. The others receive only the bank, resident and record keys.
        MyCommand.Parameters.AddWithValue("@D_CALC", DBNull.Value)
        Dim MyInfo_9 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(MyCommand)
        If MyInfo_9.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", MyInfo_9.Error)
            rpt.Dispose() : Exit Sub
        End If

        ' Subreports are matched by trimmed name, and each name is bound to exactly one result,
        ' following the order in which the queries ran (0 to 9). A subreport whose name matches no
        ' case gets no data source here, so renaming a subreport in the report design means
        ' changing its Case label as well.
        For Each mySub As CrystalDecisions.CrystalReports.Engine.ReportDocument In rpt.Subreports
            Select Case mySub.Name.Trim
                Case "Все нерезиденты"
                    mySub.SetDataSource(MyInfo_0.DT)
                Case "SUM_IZM_VALK_PLUS"
                    mySub.SetDataSource(MyInfo_1.DT)
                Case "SUM_IZM_VALK_MINUS"
                    mySub.SetDataSource(MyInfo_2.DT)
                Case "SUM_PLUS"
                    mySub.SetDataSource(MyInfo_3.DT)
                Case "SUM_MINUS"
                    mySub.SetDataSource(MyInfo_4.DT)
                Case "SUM_IZM_MINUS"
                    mySub.SetDataSource(MyInfo_5.DT)
                Case "SUM_IZM_PLUS"
                    mySub.SetDataSource(MyInfo_6.DT)
                Case "V_I"
                    mySub.SetDataSource(MyInfo_7.DT)
                Case "V_II"
                    mySub.SetDataSource(MyInfo_8.DT)
                Case "PS_ZADOL"
                    mySub.SetDataSource(MyInfo_9.DT)
            End Select

        Next
        ' The report reaches the Viewer only after the main table and every matched subreport are
        ' bound. It is not disposed here because the Viewer goes on using it.
        Viewer.ReportSource = rpt

    End Sub


End Class

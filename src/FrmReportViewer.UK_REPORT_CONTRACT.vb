' Builds and shows a Crystal Reports document of type PS_REPORT for one resident and one PS
' record. It first loads the main report data through a stored procedure. It then runs twelve more
' procedures whose tables feed the report's subreports. Every call sends the same @BANK_ID, taken
' from MDI.CurrentID, plus the two method arguments. All queries finish before any subreport is
' bound, so a failure at any step returns before Viewer.ReportSource is assigned. Subreports are
' matched to their tables by their trimmed names.
Imports System.Data.SqlClient
Imports BCCAS.Current.Sql
Imports BCCAS.Security

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

#Region " ОТЧЕТЫ "

#Region " УК "

    Public Shared Sub Print_UK_REPORT_CONTRACT(ByVal RESIDENT_ID As Int32, ByVal PS_ID As Integer)
        Dim rpt As New PS_REPORT
        Dim Cmd As SqlCommand
        Dim Result As ExecuteQueryInfo
        Dim Sub_Result As ExecuteQueryInfo
        Dim InResult As ExecuteQueryInfo
        Dim InItogResult As ExecuteQueryInfo
        Dim OutResult As ExecuteQueryInfo
        Dim OutItogResult As ExecuteQueryInfo
        Dim PlusResult As ExecuteQueryInfo
        Dim PlusItogResult As ExecuteQueryInfo
        Dim MinusResult As ExecuteQueryInfo
        Dim MinusItogResult As ExecuteQueryInfo
        Dim SaldoResult As ExecuteQueryInfo
        Dim Violations1Result As ExecuteQueryInfo
        Dim Violations2Result As ExecuteQueryInfo
        Dim rptSub As CrystalDecisions.CrystalReports.Engine.ReportDocument

        ' Clears any record selection formula before a new report is assigned, so a formula set
        ' for a previously viewed report does not filter this one.
        Viewer.SelectionFormula = ""

        ' Main report data. The Cmd variable is reassigned for each query below, and a fresh
        ' command is built each time, so parameters never carry over between calls.
        Cmd = NewSqlCommand("dbo.PS_SELECT_BY_ID", CommandType.StoredProcedure)
        Cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        Cmd.Parameters.AddWithValue("@PS_ID", PS_ID)
        Result = Sql.ExecuteQuery(Cmd)
        ' A set Status shows the error message and ends the method, so the next lines never read
        ' the failed result.
        If Result.Status Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", Result.Error, "")
            Exit Sub
        End If
        ' The table is named after the procedure before binding, so the main report receives it
        ' under that name.
        Result.DT.TableName = "PS_SELECT_BY_ID"
        rpt.SetDataSource(Result.DT)

        Cmd = NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)
        Cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        Cmd.Parameters.AddWithValue("@PS_ID", PS_ID)
        Sub_Result = Sql.ExecuteQuery(Cmd)
        ' From this check on, each failure also disposes rpt before leaving. The report document
        ' is not shown in that case, so it is released here.
        If Sub_Result.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", Sub_Result.Error, "") : rpt.Dispose() : Exit Sub

        Cmd = NewSqlCommand("dbo.CRP_VBK_OPLATA", CommandType.StoredProcedure)
        Cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        Cmd.Parameters.AddWithValue("@PS_ID", PS_ID)
        ' These results and the others below are only stored at this point. Their tables are
        ' attached to subreports in the loop after all queries have succeeded.
        InResult = Sql.ExecuteQuery(Cmd)
        If InResult.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", InResult.Error, "") : rpt.Dispose() : Exit Sub

        Cmd = NewSqlCommand("dbo.CRP_VBK_OPLATA_ITOG", CommandType.StoredProcedure)
        Cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        Cmd.Parameters.AddWithValue("@PS_ID", PS_ID)
        InItogResult = Sql.ExecuteQuery(Cmd)
        If InItogResult.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", InItogResult.Error, "") : rpt.Dispose() : Exit Sub

        Cmd = NewSqlCommand("dbo.CRP_VBK_OPLATA", CommandType.StoredProcedure)
        Cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        Cmd.Parameters.AddWithValue("@PS_ID", PS_ID)
        ' Executes the same procedure with the same parameters as the InResult query. The two
        ' results are still held separately, because each goes to a different subreport below.
        OutResult = Sql.ExecuteQuery(Cmd)
        If OutResult.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", OutResult.Error, "") : rpt.Dispose() : Exit Sub

        Cmd = NewSqlCommand("dbo.CRP_VBK_OPLATA_ITOG", CommandType.StoredProcedure)
        Cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        Cmd.Parameters.AddWithValue("@PS_ID", PS_ID)
        OutItogResult = Sql.ExecuteQuery(Cmd)
        If OutItogResult.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", OutItogResult.Error, "") : rpt.Dispose() : Exit Sub

        ' The PLUS and MINUS procedures and their _ITOG companions fill the detail and summary
        ' subreports for the two directions of obligations named in the loop below.
        Cmd = NewSqlCommand("dbo.CRP_LIST_CONFIRM_PLUS", CommandType.StoredProcedure)
        Cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        Cmd.Parameters.AddWithValue("@PS_ID", PS_ID)
        PlusResult = Sql.ExecuteQuery(Cmd)
        If PlusResult.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", PlusResult.Error, "") : rpt.Dispose() : Exit Sub

        Cmd = NewSqlCommand("dbo.CRP_LIST_CONFIRM_PLUS_ITOG", CommandType.StoredProcedure)
        Cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        Cmd.Parameters.AddWithValue("@PS_ID", PS_ID)
        PlusItogResult = Sql.ExecuteQuery(Cmd)
        If PlusItogResult.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", PlusItogResult.Error, "") : rpt.Dispose() : Exit Sub

        Cmd = NewSqlCommand("dbo.CRP_LIST_CONFIRM_MINUS", CommandType.StoredProcedure)
        Cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        Cmd.Parameters.AddWithValue("@PS_ID", PS_ID)
        MinusResult = Sql.ExecuteQuery(Cmd)
        If MinusResult.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", MinusResult.Error, "") : rpt.Dispose() : Exit Sub

        Cmd = NewSqlCommand("dbo.CRP_LIST_CONFIRM_MINUS_ITOG", CommandType.StoredProcedure)
        Cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        Cmd.Parameters.AddWithValue("@PS_ID", PS_ID)
        MinusItogResult = Sql.ExecuteQuery(Cmd)
        If MinusItogResult.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", MinusItogResult.Error, "") : rpt.Dispose() : Exit Sub

        ' This is the only call with a fourth parameter. @D_CALC is sent explicitly as SQL NULL
        ' via DBNull.Value rather than being left off the command.
        Cmd = NewSqlCommand("dbo.PS_SALDO_138", CommandType.StoredProcedure)
        Cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        Cmd.Parameters.AddWithValue("@PS_ID", PS_ID)
        Cmd.Parameters.AddWithValue("@D_CALC", DBNull.Value)
        SaldoResult = Sql.ExecuteQuery(Cmd)
        If SaldoResult.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", SaldoResult.Error, "") : rpt.Dispose() : Exit Sub

        ' The two VIOLATIONS procedures differ only in their names. Their tables go to the
        ' subreports named IV_I and IV_II respectively.
        Cmd = NewSqlCommand("dbo.VIOLATIONS_173_19_1_1_SELECT", CommandType.StoredProcedure)
        Cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        Cmd.Parameters.AddWithValue("@PS_ID", PS_ID)
        Violations1Result = Sql.ExecuteQuery(Cmd)
        If Violations1Result.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", Violations1Result.Error, "") : rpt.Dispose() : Exit Sub

        Cmd = NewSqlCommand("dbo.VIOLATIONS_173_19_1_2_SELECT", CommandType.StoredProcedure)
        Cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        Cmd.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        Cmd.Parameters.AddWithValue("@PS_ID", PS_ID)
        Violations2Result = Sql.ExecuteQuery(Cmd)
        If Violations2Result.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", Violations2Result.Error, "") : rpt.Dispose() : Exit Sub

        ' Each subreport is matched by its name with leading and trailing spaces removed. For
        ' example, a subreport named "IV_I " trims to "IV_I" and receives Violations1Result.DT. A
        ' subreport whose trimmed name matches no case gets no data source from this loop. The
        ' match is exact and case-sensitive under VB's default string comparison, so renaming a
        ' subreport in the report design requires changing the matching case here.
        For Each rptSub In rpt.Subreports
            Select Case rptSub.Name.Trim
                Case "Все нерезиденты"
                    rptSub.SetDataSource(Sub_Result.DT)
                Case "Зачисления"
                    rptSub.SetDataSource(InResult.DT)
                Case "Информация о зачислениях"
                    rptSub.SetDataSource(InItogResult.DT)
                Case "Списания"
                    rptSub.SetDataSource(OutResult.DT)
                Case "Информация о списаниях"
                    rptSub.SetDataSource(OutItogResult.DT)
                Case "ПД, увеличивающие обязательства резидента и уменьшающие обязательства нерезидента"
                    rptSub.SetDataSource(PlusResult.DT)
                Case "Информация о ПД, увеличивающим обязательства резидента и уменьшающим обязательства нерезидента"
                    rptSub.SetDataSource(PlusItogResult.DT)
                Case "ПД, увеличивающие обязательства нерезидента и уменьшающие обязательства резидента"
                    rptSub.SetDataSource(MinusResult.DT)
                Case "Информация о ПД, увеличивающим обязательства нерезидента и уменьшающим обязательства резидента"
                    rptSub.SetDataSource(MinusItogResult.DT)
                Case "Сальдо расчетов"
                    rptSub.SetDataSource(SaldoResult.DT)
                Case "IV_I"
                    rptSub.SetDataSource(Violations1Result.DT)
                Case "IV_II"
                    rptSub.SetDataSource(Violations2Result.DT)
            End Select
        Next

        ' Assigned last, after the main report and every matched subreport have their data, so the
        ' viewer only ever receives a fully bound report.
        Viewer.ReportSource = rpt

    End Sub

#End Region

#End Region

End Class

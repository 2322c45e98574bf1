' Fills a Crystal Reports document with sixteen result tables and shows it in the form's viewer.
' The one shared method calls sixteen stored procedures one after another. Each call gets the same
' bank, user set, date range, N_PS and VAL filters, and the method stops at the first one that
' reports a nonzero Status. Each table is then bound to the subreport whose trimmed name equals
' its four-digit suffix. A checked list of graph codes decides which report sections are
' unsuppressed. Month and year parameters are set last, just before the report is handed to the
' viewer.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

#Region "Форма 665"

    ''' <summary>
    ''' Report is changed in place; on a failed query it is disposed but never reassigned, so the
    ''' caller's variable still points at the disposed object. D_BEG and D_END are day.month.year
    ''' strings or blank, and blank means no bound. None of the string arguments may be Nothing,
    ''' since each one is trimmed. ChkListGrafs and DS_GRAFS must list the same graphs in the same
    ''' order, because the visibility loop reads both by the same index i, and Tables(0) must have
    ''' at least as many rows as the list has items.
    ''' </summary>
    Public Shared Sub Print_F665_3_DETAILS_2(ByRef Report As ReportDocument, ByVal D_BEG As String, ByVal D_END As String, ByVal sPS As String, ByVal VAL As String, ByVal ChkListGrafs As CheckedListBox, ByVal DS_GRAFS As DataSet, ByVal sMonth As String, ByVal sYear As String)
        ' cmd is reassigned at the start of every block, and each block adds its own six
        ' parameters to the new command, so nothing carries over from one procedure to the next.
        Dim cmd As SqlClient.SqlCommand
        ' One result holder per procedure. All sixteen must stay alive until the binding loop,
        ' which reads each one's DT only after the last query has run.
        Dim ExecInfo2010 As BCCAS.Security.ExecuteQueryInfo
        Dim ExecInfo2020 As BCCAS.Security.ExecuteQueryInfo
        Dim ExecInfo2021 As BCCAS.Security.ExecuteQueryInfo
        Dim ExecInfo2030 As BCCAS.Security.ExecuteQueryInfo
        Dim ExecInfo2040 As BCCAS.Security.ExecuteQueryInfo
        Dim ExecInfo2050 As BCCAS.Security.ExecuteQueryInfo
        Dim ExecInfo2060 As BCCAS.Security.ExecuteQueryInfo
        Dim ExecInfo2071 As BCCAS.Security.ExecuteQueryInfo
        Dim ExecInfo2072 As BCCAS.Security.ExecuteQueryInfo
        Dim ExecInfo2073 As BCCAS.Security.ExecuteQueryInfo
        Dim ExecInfo2080 As BCCAS.Security.ExecuteQueryInfo
        Dim ExecInfo2090 As BCCAS.Security.ExecuteQueryInfo
        Dim ExecInfo2100 As BCCAS.Security.ExecuteQueryInfo
        Dim ExecInfo2110 As BCCAS.Security.ExecuteQueryInfo
        Dim ExecInfo2111 As BCCAS.Security.ExecuteQueryInfo
        Dim ExecInfo2112 As BCCAS.Security.ExecuteQueryInfo

#Region "F665_3_S2010_ALL"

        ' Feeds subreport "2010", whose section (Section17) is unsuppressed below when graph 2010
        ' is checked. Every block below repeats this pattern: the same six parameters, the same
        ' failure exit, and the table renamed to the procedure name without the dbo prefix.
        cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S2010_ALL", CommandType.StoredProcedure)
        ' The bank and user set are read from shared state each time a block runs, not captured
        ' once at the top of the method.
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        ' Whitespace-only input counts as blank: "   " trims to length 0 and is sent as
        ' DBNull.Value, which the procedure receives as SQL NULL.
        If D_BEG.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            ' The text is parsed with the exact pattern dd.MM.yyyy. The untrimmed D_BEG is passed,
            ' so any surrounding spaces reach the parser even though the blank test above used the
            ' trimmed value.
            cmd.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            ' D_END is handled independently of D_BEG. Either bound may be NULL while the other is
            ' set, and nothing here checks that D_BEG comes before D_END.
            cmd.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        ' IIf evaluates both branches and returns Object, so the parameter value is either
        ' DBNull.Value or the trimmed text. For example, " 12 " is sent as "12".
        cmd.Parameters.AddWithValue("@N_PS", (IIf(sPS.Trim.Length = 0, DBNull.Value, sPS.Trim)))
        ' VAL follows the same rule as N_PS: blank becomes NULL, and otherwise the trimmed string
        ' is sent.
        cmd.Parameters.AddWithValue("@VAL", (IIf(VAL.Trim.Length = 0, DBNull.Value, VAL.Trim)))

        ' The returned holder's Status, Error and DT members drive the rest of the block; DT is
        ' used only after Status has been checked as zero.
        ExecInfo2010 = BCCAS.Security.Sql.ExecuteQuery(cmd)
        ' A nonzero Status shows the message, and the report is then disposed and the method
        ' stops before this table is named and bound to its subreport.
        If ExecInfo2010.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", ExecInfo2010.Error, "")
            Report.Dispose() : Exit Sub
        End If
        ' The rename happens only after a successful status check. The binding loop below picks
        ' this table through its variable, keyed on the subreport's name.
        ExecInfo2010.DT.TableName = "F665_3_S2010_ALL"

#End Region

#Region "F665_3_S2020_ALL"

        ' Feeds subreport "2020" (Section48). If this query fails, the 2010 table already read is
        ' dropped together with the disposed report.
        cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S2020_ALL", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        cmd.Parameters.AddWithValue("@N_PS", (IIf(sPS.Trim.Length = 0, DBNull.Value, sPS.Trim)))
        cmd.Parameters.AddWithValue("@VAL", (IIf(VAL.Trim.Length = 0, DBNull.Value, VAL.Trim)))

        ExecInfo2020 = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If ExecInfo2020.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", ExecInfo2020.Error, "")
            ' Exit Sub also skips the viewer assignment at the end, so the viewer keeps whatever
            ' it was showing before this call.
            Report.Dispose() : Exit Sub
        End If
        ExecInfo2020.DT.TableName = "F665_3_S2020_ALL"

#End Region

#Region "F665_3_S2021_ALL"

        ' Feeds subreport "2021" (Section50). Only the procedure and table names differ from the
        ' 2020 block.
        cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S2021_ALL", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        cmd.Parameters.AddWithValue("@N_PS", (IIf(sPS.Trim.Length = 0, DBNull.Value, sPS.Trim)))
        cmd.Parameters.AddWithValue("@VAL", (IIf(VAL.Trim.Length = 0, DBNull.Value, VAL.Trim)))

        ExecInfo2021 = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If ExecInfo2021.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", ExecInfo2021.Error, "")
            Report.Dispose() : Exit Sub
        End If
        ExecInfo2021.DT.TableName = "F665_3_S2021_ALL"

#End Region

#Region "F665_3_S2030_ALL"

        ' Feeds subreport "2030" (Section30).
        cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S2030_ALL", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        cmd.Parameters.AddWithValue("@N_PS", (IIf(sPS.Trim.Length = 0, DBNull.Value, sPS.Trim)))
        cmd.Parameters.AddWithValue("@VAL", (IIf(VAL.Trim.Length = 0, DBNull.Value, VAL.Trim)))

        ExecInfo2030 = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If ExecInfo2030.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", ExecInfo2030.Error, "")
            Report.Dispose() : Exit Sub
        End If
        ExecInfo2030.DT.TableName = "F665_3_S2030_ALL"

#End Region

#Region "F665_3_S2040_ALL"

        ' Feeds subreport "2040" (Section42).
        cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S2040_ALL", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        cmd.Parameters.AddWithValue("@N_PS", (IIf(sPS.Trim.Length = 0, DBNull.Value, sPS.Trim)))
        cmd.Parameters.AddWithValue("@VAL", (IIf(VAL.Trim.Length = 0, DBNull.Value, VAL.Trim)))

        ExecInfo2040 = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If ExecInfo2040.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", ExecInfo2040.Error, "")
            Report.Dispose() : Exit Sub
        End If
        ExecInfo2040.DT.TableName = "F665_3_S2040_ALL"

#End Region

#Region "F665_3_S2050_ALL"

        ' Feeds subreport "2050" (Section52).
        cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S2050_ALL", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        cmd.Parameters.AddWithValue("@N_PS", (IIf(sPS.Trim.Length = 0, DBNull.Value, sPS.Trim)))
        cmd.Parameters.AddWithValue("@VAL", (IIf(VAL.Trim.Length = 0, DBNull.Value, VAL.Trim)))

        ExecInfo2050 = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If ExecInfo2050.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", ExecInfo2050.Error, "")
            Report.Dispose() : Exit Sub
        End If
        ExecInfo2050.DT.TableName = "F665_3_S2050_ALL"

#End Region

#Region "F665_3_S2060_ALL"

        ' Feeds subreport "2060" (Section54).
        cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S2060_ALL", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        cmd.Parameters.AddWithValue("@N_PS", (IIf(sPS.Trim.Length = 0, DBNull.Value, sPS.Trim)))
        cmd.Parameters.AddWithValue("@VAL", (IIf(VAL.Trim.Length = 0, DBNull.Value, VAL.Trim)))

        ExecInfo2060 = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If ExecInfo2060.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", ExecInfo2060.Error, "")
            Report.Dispose() : Exit Sub
        End If
        ExecInfo2060.DT.TableName = "F665_3_S2060_ALL"

#End Region

#Region "F665_3_S2071_ALL"

        ' Feeds subreport "2071" (Section5). The codes jump from 2060 to 2071 here, with no 2070
        ' query in this method.
        cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S2071_ALL", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        cmd.Parameters.AddWithValue("@N_PS", (IIf(sPS.Trim.Length = 0, DBNull.Value, sPS.Trim)))
        cmd.Parameters.AddWithValue("@VAL", (IIf(VAL.Trim.Length = 0, DBNull.Value, VAL.Trim)))

        ExecInfo2071 = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If ExecInfo2071.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", ExecInfo2071.Error, "")
            Report.Dispose() : Exit Sub
        End If
        ExecInfo2071.DT.TableName = "F665_3_S2071_ALL"

#End Region

#Region "F665_3_S2072_ALL"

        ' Feeds subreport "2072" (Section7).
        cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S2072_ALL", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        cmd.Parameters.AddWithValue("@N_PS", (IIf(sPS.Trim.Length = 0, DBNull.Value, sPS.Trim)))
        cmd.Parameters.AddWithValue("@VAL", (IIf(VAL.Trim.Length = 0, DBNull.Value, VAL.Trim)))

        ExecInfo2072 = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If ExecInfo2072.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", ExecInfo2072.Error, "")
            Report.Dispose() : Exit Sub
        End If
        ExecInfo2072.DT.TableName = "F665_3_S2072_ALL"

#End Region

#Region "F665_3_S2073_ALL"

        ' Feeds subreport "2073" (Section10).
        cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S2073_ALL", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        cmd.Parameters.AddWithValue("@N_PS", (IIf(sPS.Trim.Length = 0, DBNull.Value, sPS.Trim)))
        cmd.Parameters.AddWithValue("@VAL", (IIf(VAL.Trim.Length = 0, DBNull.Value, VAL.Trim)))

        ExecInfo2073 = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If ExecInfo2073.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", ExecInfo2073.Error, "")
            Report.Dispose() : Exit Sub
        End If
        ExecInfo2073.DT.TableName = "F665_3_S2073_ALL"

#End Region

#Region "F665_3_S2080_ALL"

        ' Feeds subreport "2080" (Section12).
        cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S2080_ALL", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        cmd.Parameters.AddWithValue("@N_PS", (IIf(sPS.Trim.Length = 0, DBNull.Value, sPS.Trim)))
        cmd.Parameters.AddWithValue("@VAL", (IIf(VAL.Trim.Length = 0, DBNull.Value, VAL.Trim)))

        ExecInfo2080 = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If ExecInfo2080.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", ExecInfo2080.Error, "")
            Report.Dispose() : Exit Sub
        End If
        ExecInfo2080.DT.TableName = "F665_3_S2080_ALL"

#End Region

#Region "F665_3_S2090_ALL"

        ' Feeds subreport "2090" (Section14).
        cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S2090_ALL", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        cmd.Parameters.AddWithValue("@N_PS", (IIf(sPS.Trim.Length = 0, DBNull.Value, sPS.Trim)))
        cmd.Parameters.AddWithValue("@VAL", (IIf(VAL.Trim.Length = 0, DBNull.Value, VAL.Trim)))

        ExecInfo2090 = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If ExecInfo2090.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", ExecInfo2090.Error, "")
            Report.Dispose() : Exit Sub
        End If
        ExecInfo2090.DT.TableName = "F665_3_S2090_ALL"

#End Region

#Region "F665_3_S2100_ALL"

        ' Feeds subreport "2100" (Section21).
        cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S2100_ALL", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        cmd.Parameters.AddWithValue("@N_PS", (IIf(sPS.Trim.Length = 0, DBNull.Value, sPS.Trim)))
        cmd.Parameters.AddWithValue("@VAL", (IIf(VAL.Trim.Length = 0, DBNull.Value, VAL.Trim)))

        ExecInfo2100 = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If ExecInfo2100.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", ExecInfo2100.Error, "")
            Report.Dispose() : Exit Sub
        End If
        ExecInfo2100.DT.TableName = "F665_3_S2100_ALL"

#End Region

#Region "F665_3_S2110_ALL"

        ' Feeds subreport "2110" (Section16).
        cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S2110_ALL", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        cmd.Parameters.AddWithValue("@N_PS", (IIf(sPS.Trim.Length = 0, DBNull.Value, sPS.Trim)))
        cmd.Parameters.AddWithValue("@VAL", (IIf(VAL.Trim.Length = 0, DBNull.Value, VAL.Trim)))

        ExecInfo2110 = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If ExecInfo2110.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", ExecInfo2110.Error, "")
            Report.Dispose() : Exit Sub
        End If
        ExecInfo2110.DT.TableName = "F665_3_S2110_ALL"

#End Region

#Region "F665_3_S2111_ALL"

        ' Feeds subreport "2111" (Section24).
        cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S2111_ALL", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        cmd.Parameters.AddWithValue("@N_PS", (IIf(sPS.Trim.Length = 0, DBNull.Value, sPS.Trim)))
        cmd.Parameters.AddWithValue("@VAL", (IIf(VAL.Trim.Length = 0, DBNull.Value, VAL.Trim)))

        ExecInfo2111 = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If ExecInfo2111.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", ExecInfo2111.Error, "")
            Report.Dispose() : Exit Sub
        End If
        ExecInfo2111.DT.TableName = "F665_3_S2111_ALL"

#End Region

#Region "F665_3_S2112_ALL"

        ' Feeds subreport "2112" (Section19). This is the last query, so reaching the loop after
        ' it means all sixteen returned Status 0.
        cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S2112_ALL", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        cmd.Parameters.AddWithValue("@N_PS", (IIf(sPS.Trim.Length = 0, DBNull.Value, sPS.Trim)))
        cmd.Parameters.AddWithValue("@VAL", (IIf(VAL.Trim.Length = 0, DBNull.Value, VAL.Trim)))

        ExecInfo2112 = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If ExecInfo2112.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", ExecInfo2112.Error, "")
            Report.Dispose() : Exit Sub
        End If
        ExecInfo2112.DT.TableName = "F665_3_S2112_ALL"

#End Region

        ' Binding waits until every query has succeeded, so a failure never leaves the report half
        ' bound. A subreport whose trimmed name matches none of the sixteen codes gets no data
        ' source from this method.
        For Each r As ReportDocument In Report.Subreports
            Select Case r.Name.Trim
                ' The DataTable is passed directly. For example, a subreport named " 2010 " trims
                ' to "2010" and receives the 2010 table.
                Case "2010" : r.SetDataSource(ExecInfo2010.DT)
                Case "2020" : r.SetDataSource(ExecInfo2020.DT)
                Case "2021" : r.SetDataSource(ExecInfo2021.DT)
                Case "2030" : r.SetDataSource(ExecInfo2030.DT)
                Case "2040" : r.SetDataSource(ExecInfo2040.DT)
                Case "2050" : r.SetDataSource(ExecInfo2050.DT)
                Case "2060" : r.SetDataSource(ExecInfo2060.DT)
                Case "2071" : r.SetDataSource(ExecInfo2071.DT)
                Case "2072" : r.SetDataSource(ExecInfo2072.DT)
                Case "2073" : r.SetDataSource(ExecInfo2073.DT)
                Case "2080" : r.SetDataSource(ExecInfo2080.DT)
                Case "2090" : r.SetDataSource(ExecInfo2090.DT)
                Case "2100" : r.SetDataSource(ExecInfo2100.DT)
                Case "2110" : r.SetDataSource(ExecInfo2110.DT)
                Case "2111" : r.SetDataSource(ExecInfo2111.DT)
                Case "2112" : r.SetDataSource(ExecInfo2112.DT)
            End Select
        Next r

        'Видимость секций
        For i As Integer = 0 To ChkListGrafs.Items.Count - 1
            ' And does not short-circuit, so both sides are evaluated for every index, even
            ' unchecked ones. Every row up to the item count must therefore have a non-empty
            ' GRAFA, or Substring(0, 1) throws. Only checked codes beginning with "2" are handled;
            ' for example, "1010" is passed over even when checked.
            If ((ChkListGrafs.GetItemCheckState(i) = CheckState.Checked) And (DS_GRAFS.Tables(0).Rows(i).Item("GRAFA").ToString.Trim.Substring(0, 1) = "2")) Then
                ' The prefix test trims GRAFA but this Select does not, so a padded value such as
                ' "2010 " passes the test above yet matches no Case. Setting EnableSuppress to
                ' False only turns a section on. Sections whose graph is unchecked keep whatever
                ' setting the report definition gives them.
                Select Case DS_GRAFS.Tables(0).Rows(i).Item("GRAFA").ToString
                    ' CObj switches to late binding, so Section17 and the other section members
                    ' are looked up by name at run time on the report's actual type. A missing
                    ' member therefore raises an error at run time, not at compile time.
                    Case "2010" : CObj(Report).Section17.SectionFormat.EnableSuppress = False
                    Case "2020" : CObj(Report).Section48.SectionFormat.EnableSuppress = False
                    Case "2021" : CObj(Report).Section50.SectionFormat.EnableSuppress = False
                    Case "2030" : CObj(Report).Section30.SectionFormat.EnableSuppress = False
                    Case "2040" : CObj(Report).Section42.SectionFormat.EnableSuppress = False
                    Case "2050" : CObj(Report).Section52.SectionFormat.EnableSuppress = False
                    Case "2060" : CObj(Report).Section54.SectionFormat.EnableSuppress = False
                    ' 2070 unsuppresses Section47 even though this method loads no table for a
                    ' 2070 subreport.
                    Case "2070" : CObj(Report).Section47.SectionFormat.EnableSuppress = False
                    Case "2071" : CObj(Report).Section5.SectionFormat.EnableSuppress = False
                    Case "2072" : CObj(Report).Section7.SectionFormat.EnableSuppress = False
                    Case "2073" : CObj(Report).Section10.SectionFormat.EnableSuppress = False
                    Case "2080" : CObj(Report).Section12.SectionFormat.EnableSuppress = False
                    Case "2090" : CObj(Report).Section14.SectionFormat.EnableSuppress = False
                    Case "2100" : CObj(Report).Section21.SectionFormat.EnableSuppress = False
                    Case "2110" : CObj(Report).Section16.SectionFormat.EnableSuppress = False
                    Case "2111" : CObj(Report).Section24.SectionFormat.EnableSuppress = False
                    Case "2112" : CObj(Report).Section19.SectionFormat.EnableSuppress = False
                End Select
            End If
        Next

        ' Parameters are set after the data sources are bound. The report must define MONTH and
        ' YEAR, and both receive the strings exactly as given.
        Report.SetParameterValue("MONTH", sMonth)
        Report.SetParameterValue("YEAR", sYear)

        ' ReportSource is assigned last, and only when every query succeeded, so this method never
        ' hands the viewer a partly filled report.
        Viewer.ReportSource = Report
    End Sub

#End Region

End Class

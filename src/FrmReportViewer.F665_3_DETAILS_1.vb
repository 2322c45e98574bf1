' Builds one multi-part report from twenty stored-procedure result sets and hands it to Viewer.
' The shared method runs the twenty queries one after another. Each query gets the same bank, user
' set, date range, N_PS and VAL filters. Each result table is renamed after its procedure and
' bound to the subreport whose trimmed name equals its four-digit code. Report sections start
' suppressed and are shown only for the codes the user ticked in the checklist. The MONTH and YEAR
' parameters are then set and the report is assigned to Viewer. If any query fails, the report is
' disposed and nothing is shown.
Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills Report, which must already be loaded, and assigns it to Viewer. D_BEG and D_END are
    ''' either blank or dates written as dd.MM.yyyy. sPS and VAL are optional filters, where blank
    ''' means no filter. ChkListGrafs and DS_GRAFS.Tables(0) must list the same codes in the same
    ''' order, because they are matched by index. sMonth and sYear go straight into report
    ''' parameters. On any query failure the method disposes Report and returns without touching
    ''' Viewer.
    ''' </summary>
    Public Shared Sub Print_F665_3_DETAILS_1(ByRef Report As CrystalDecisions.CrystalReports.Engine.ReportDocument, _
                                             D_BEG As String, _
                                             D_END As String, _
                                             sPS As String, _
                                             VAL As String, _
                                             ChkListGrafs As System.Windows.Forms.CheckedListBox, _
                                             DS_GRAFS As DataSet, _
                                             sMonth As String, sYear As String)
        ' Each report code has its own command object, so all twenty are built and run in sequence
        ' rather than reusing one. Their parameter lists are identical; only the procedure name
        ' differs.
        Dim SqlPrepare_1010_ALL As SqlClient.SqlCommand
        Dim SqlPrepare_1020_ALL As SqlClient.SqlCommand
        Dim SqlPrepare_1021_ALL As SqlClient.SqlCommand
        Dim SqlPrepare_1030_ALL As SqlClient.SqlCommand
        Dim SqlPrepare_1040_ALL As SqlClient.SqlCommand
        Dim SqlPrepare_1050_ALL As SqlClient.SqlCommand
        Dim SqlPrepare_1060_ALL As SqlClient.SqlCommand
        Dim SqlPrepare_1071_ALL As SqlClient.SqlCommand
        Dim SqlPrepare_1072_ALL As SqlClient.SqlCommand
        Dim SqlPrepare_1073_ALL As SqlClient.SqlCommand
        Dim SqlPrepare_1081_ALL As SqlClient.SqlCommand
        Dim SqlPrepare_1082_ALL As SqlClient.SqlCommand
        Dim SqlPrepare_1083_ALL As SqlClient.SqlCommand
        Dim SqlPrepare_1090_ALL As SqlClient.SqlCommand
        Dim SqlPrepare_1100_ALL As SqlClient.SqlCommand
        Dim SqlPrepare_1110_ALL As SqlClient.SqlCommand
        Dim SqlPrepare_1120_ALL As SqlClient.SqlCommand
        Dim SqlPrepare_1130_ALL As SqlClient.SqlCommand
        Dim SqlPrepare_1131_ALL As SqlClient.SqlCommand
        Dim SqlPrepare_1132_ALL As SqlClient.SqlCommand

        ' These result holders must stay alive until the subreport binding loop further down,
        ' which reads their DT tables. That is why every query finishes before any binding
        ' happens.
        Dim C1010_ALL As BCCAS.Security.ExecuteQueryInfo
        Dim C1020_ALL As BCCAS.Security.ExecuteQueryInfo
        Dim C1021_ALL As BCCAS.Security.ExecuteQueryInfo
        Dim C1030_ALL As BCCAS.Security.ExecuteQueryInfo
        Dim C1040_ALL As BCCAS.Security.ExecuteQueryInfo
        Dim C1050_ALL As BCCAS.Security.ExecuteQueryInfo
        Dim C1060_ALL As BCCAS.Security.ExecuteQueryInfo
        Dim C1071_ALL As BCCAS.Security.ExecuteQueryInfo
        Dim C1072_ALL As BCCAS.Security.ExecuteQueryInfo
        Dim C1073_ALL As BCCAS.Security.ExecuteQueryInfo
        Dim C1081_ALL As BCCAS.Security.ExecuteQueryInfo
        Dim C1082_ALL As BCCAS.Security.ExecuteQueryInfo
        Dim C1083_ALL As BCCAS.Security.ExecuteQueryInfo
        Dim C1090_ALL As BCCAS.Security.ExecuteQueryInfo
        Dim C1100_ALL As BCCAS.Security.ExecuteQueryInfo
        Dim C1110_ALL As BCCAS.Security.ExecuteQueryInfo
        Dim C1120_ALL As BCCAS.Security.ExecuteQueryInfo
        Dim C1130_ALL As BCCAS.Security.ExecuteQueryInfo
        Dim C1131_ALL As BCCAS.Security.ExecuteQueryInfo
        Dim C1132_ALL As BCCAS.Security.ExecuteQueryInfo

        '1010_ВЕСЬ
        SqlPrepare_1010_ALL = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S1010_ALL", CommandType.StoredProcedure)
        ' Bank and user set come from application-wide state, not from the arguments. All twenty
        ' procedures therefore see the same BANK_ID and NSET for one run of this method.
        SqlPrepare_1010_ALL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlPrepare_1010_ALL.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        ' A blank or whitespace-only start date is sent as SQL NULL rather than parsed. For
        ' example "   " trims to length 0 and becomes DBNull. What NULL means is decided by the
        ' procedure.
        If D_BEG.Trim().Length = 0 Then
            SqlPrepare_1010_ALL.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            ' The text must match dd.MM.yyyy exactly: two-digit day, two-digit month, four-digit
            ' year, separated by dots. Parsing is delegated to BCCAS.Convert.Date.FromString.
            SqlPrepare_1010_ALL.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        ' The end date follows the same blank-to-NULL rule as the start date. Each bound is
        ' checked on its own, so one can be NULL while the other is a date.
        If D_END.Trim().Length = 0 Then
            SqlPrepare_1010_ALL.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            SqlPrepare_1010_ALL.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        ' The filter value is trimmed before it is sent. For example " 12 " is passed as "12", and
        ' "" or "  " is passed as NULL. IIf returns Object, so the parameter's SQL type is
        ' inferred from whichever branch is chosen.
        SqlPrepare_1010_ALL.Parameters.AddWithValue("@N_PS", IIf(sPS.Trim().Length = 0, DBNull.Value, sPS.Trim()))
        ' VAL uses the same trim-or-NULL rule as sPS. Both filters are rebuilt identically for
        ' every one of the twenty commands.
        SqlPrepare_1010_ALL.Parameters.AddWithValue("@VAL", IIf(VAL.Trim().Length = 0, DBNull.Value, VAL.Trim()))
        ' ExecuteQuery returns an object carrying Status, Error and the result DataTable DT. Only
        ' DT is used later, and only after Status has been checked.
        C1010_ALL = BCCAS.Security.Sql.ExecuteQuery(SqlPrepare_1010_ALL)
        ' Any status other than OK counts as failure. The error text from the query result is
        ' passed to the message box so the user sees the cause.
        If C1010_ALL.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", C1010_ALL.Error, "")
            ' Disposing here affects the caller's report object, since it is passed ByRef, and
            ' Viewer is never assigned on this path. Tables already fetched by earlier blocks are
            ' simply abandoned.
            Report.Dispose() : Exit Sub
        End If
        ' The table is named after its procedure without the "dbo." prefix. Every block follows
        ' this pattern, so the twenty tables carry distinct names when they reach their
        ' subreports.
        Dim S1010_ALL_RENAME As String = "F665_3_S1010_ALL"
        C1010_ALL.DT.TableName = S1010_ALL_RENAME

        '1020_ВЕСЬ
        SqlPrepare_1020_ALL = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S1020_ALL", CommandType.StoredProcedure)
        ' From here on each block repeats the first one exactly. It adds the same six parameters
        ' in the same order, and only the procedure name and the variable suffix change.
        SqlPrepare_1020_ALL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlPrepare_1020_ALL.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim().Length = 0 Then
            SqlPrepare_1020_ALL.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            SqlPrepare_1020_ALL.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim().Length = 0 Then
            SqlPrepare_1020_ALL.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            SqlPrepare_1020_ALL.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        SqlPrepare_1020_ALL.Parameters.AddWithValue("@N_PS", IIf(sPS.Trim().Length = 0, DBNull.Value, sPS.Trim()))
        SqlPrepare_1020_ALL.Parameters.AddWithValue("@VAL", IIf(VAL.Trim().Length = 0, DBNull.Value, VAL.Trim()))
        ' The queries run strictly in the order written. If this second one fails, the first one
        ' has already executed and its result is discarded.
        C1020_ALL = BCCAS.Security.Sql.ExecuteQuery(SqlPrepare_1020_ALL)
        If C1020_ALL.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", C1020_ALL.Error, "")
            Report.Dispose() : Exit Sub
        End If
        Dim S1020_ALL_RENAME As String = "F665_3_S1020_ALL"
        ' Changing a procedure name in NewSqlCommand means updating the matching rename string as
        ' well, so the table name keeps tracking the procedure.
        C1020_ALL.DT.TableName = S1020_ALL_RENAME

        '1021_ВЕСЬ
        SqlPrepare_1021_ALL = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S1021_ALL", CommandType.StoredProcedure)
        SqlPrepare_1021_ALL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlPrepare_1021_ALL.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim().Length = 0 Then
            SqlPrepare_1021_ALL.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            SqlPrepare_1021_ALL.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim().Length = 0 Then
            SqlPrepare_1021_ALL.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            SqlPrepare_1021_ALL.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        SqlPrepare_1021_ALL.Parameters.AddWithValue("@N_PS", IIf(sPS.Trim().Length = 0, DBNull.Value, sPS.Trim()))
        SqlPrepare_1021_ALL.Parameters.AddWithValue("@VAL", IIf(VAL.Trim().Length = 0, DBNull.Value, VAL.Trim()))
        ' 1021 sits between 1020 and 1030 both here and in the binding loop. Its section in the
        ' suppression switch is ReportHeaderSection2, not a numbered Section.
        C1021_ALL = BCCAS.Security.Sql.ExecuteQuery(SqlPrepare_1021_ALL)
        If C1021_ALL.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", C1021_ALL.Error, "")
            Report.Dispose() : Exit Sub
        End If
        Dim S1021_ALL_RENAME As String = "F665_3_S1021_ALL"
        C1021_ALL.DT.TableName = S1021_ALL_RENAME

        '1030_ВЕСЬ
        SqlPrepare_1030_ALL = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S1030_ALL", CommandType.StoredProcedure)
        SqlPrepare_1030_ALL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlPrepare_1030_ALL.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim().Length = 0 Then
            SqlPrepare_1030_ALL.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            SqlPrepare_1030_ALL.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim().Length = 0 Then
            SqlPrepare_1030_ALL.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            SqlPrepare_1030_ALL.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        SqlPrepare_1030_ALL.Parameters.AddWithValue("@N_PS", IIf(sPS.Trim().Length = 0, DBNull.Value, sPS.Trim()))
        SqlPrepare_1030_ALL.Parameters.AddWithValue("@VAL", IIf(VAL.Trim().Length = 0, DBNull.Value, VAL.Trim()))
        ' Same failure handling as every block: show the message, dispose the report, leave. No
        ' later procedure is called after a failure.
        C1030_ALL = BCCAS.Security.Sql.ExecuteQuery(SqlPrepare_1030_ALL)
        If C1030_ALL.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", C1030_ALL.Error, "")
            Report.Dispose() : Exit Sub
        End If
        Dim S1030_ALL_RENAME As String = "F665_3_S1030_ALL"
        C1030_ALL.DT.TableName = S1030_ALL_RENAME

        '1040_ВЕСЬ
        SqlPrepare_1040_ALL = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S1040_ALL", CommandType.StoredProcedure)
        SqlPrepare_1040_ALL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlPrepare_1040_ALL.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim().Length = 0 Then
            SqlPrepare_1040_ALL.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            SqlPrepare_1040_ALL.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim().Length = 0 Then
            SqlPrepare_1040_ALL.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            SqlPrepare_1040_ALL.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        SqlPrepare_1040_ALL.Parameters.AddWithValue("@N_PS", IIf(sPS.Trim().Length = 0, DBNull.Value, sPS.Trim()))
        SqlPrepare_1040_ALL.Parameters.AddWithValue("@VAL", IIf(VAL.Trim().Length = 0, DBNull.Value, VAL.Trim()))
        ' The 1040 result table is bound to the subreport named "1040" in the loop below, and its
        ' visibility is driven by the ticked code "1040".
        C1040_ALL = BCCAS.Security.Sql.ExecuteQuery(SqlPrepare_1040_ALL)
        If C1040_ALL.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", C1040_ALL.Error, "")
            Report.Dispose() : Exit Sub
        End If
        Dim S1040_ALL_RENAME As String = "F665_3_S1040_ALL"
        C1040_ALL.DT.TableName = S1040_ALL_RENAME

        '1050_ВЕСЬ
        SqlPrepare_1050_ALL = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S1050_ALL", CommandType.StoredProcedure)
        SqlPrepare_1050_ALL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlPrepare_1050_ALL.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim().Length = 0 Then
            SqlPrepare_1050_ALL.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            SqlPrepare_1050_ALL.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim().Length = 0 Then
            SqlPrepare_1050_ALL.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            SqlPrepare_1050_ALL.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        SqlPrepare_1050_ALL.Parameters.AddWithValue("@N_PS", IIf(sPS.Trim().Length = 0, DBNull.Value, sPS.Trim()))
        SqlPrepare_1050_ALL.Parameters.AddWithValue("@VAL", IIf(VAL.Trim().Length = 0, DBNull.Value, VAL.Trim()))
        ' The 1050 query result goes to subreport "1050". Its section is Section31, while 1060
        ' uses Section29, so section numbers do not follow code order.
        C1050_ALL = BCCAS.Security.Sql.ExecuteQuery(SqlPrepare_1050_ALL)
        If C1050_ALL.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", C1050_ALL.Error, "")
            Report.Dispose() : Exit Sub
        End If
        Dim S1050_ALL_RENAME As String = "F665_3_S1050_ALL"
        C1050_ALL.DT.TableName = S1050_ALL_RENAME

        '1060_ВЕСЬ
        SqlPrepare_1060_ALL = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S1060_ALL", CommandType.StoredProcedure)
        SqlPrepare_1060_ALL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlPrepare_1060_ALL.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim().Length = 0 Then
            SqlPrepare_1060_ALL.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            SqlPrepare_1060_ALL.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim().Length = 0 Then
            SqlPrepare_1060_ALL.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            SqlPrepare_1060_ALL.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        SqlPrepare_1060_ALL.Parameters.AddWithValue("@N_PS", IIf(sPS.Trim().Length = 0, DBNull.Value, sPS.Trim()))
        SqlPrepare_1060_ALL.Parameters.AddWithValue("@VAL", IIf(VAL.Trim().Length = 0, DBNull.Value, VAL.Trim()))
        ' 1060 is the last code queried before the 1071–1073 group. No procedure for a bare 1070
        ' is called anywhere in this method.
        C1060_ALL = BCCAS.Security.Sql.ExecuteQuery(SqlPrepare_1060_ALL)
        If C1060_ALL.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", C1060_ALL.Error, "")
            Report.Dispose() : Exit Sub
        End If
        Dim S1060_ALL_RENAME As String = "F665_3_S1060_ALL"
        C1060_ALL.DT.TableName = S1060_ALL_RENAME

        '1071_ВЕСЬ
        SqlPrepare_1071_ALL = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S1071_ALL", CommandType.StoredProcedure)
        SqlPrepare_1071_ALL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlPrepare_1071_ALL.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim().Length = 0 Then
            SqlPrepare_1071_ALL.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            SqlPrepare_1071_ALL.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim().Length = 0 Then
            SqlPrepare_1071_ALL.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            SqlPrepare_1071_ALL.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        SqlPrepare_1071_ALL.Parameters.AddWithValue("@N_PS", IIf(sPS.Trim().Length = 0, DBNull.Value, sPS.Trim()))
        SqlPrepare_1071_ALL.Parameters.AddWithValue("@VAL", IIf(VAL.Trim().Length = 0, DBNull.Value, VAL.Trim()))
        ' 1071, 1072 and 1073 each have their own procedure, subreport and section (Section33,
        ' Section35, Section37). The plain code 1070 only toggles Section20.
        C1071_ALL = BCCAS.Security.Sql.ExecuteQuery(SqlPrepare_1071_ALL)
        If C1071_ALL.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", C1071_ALL.Error, "")
            Report.Dispose() : Exit Sub
        End If
        Dim S1071_ALL_RENAME As String = "F665_3_S1071_ALL"
        C1071_ALL.DT.TableName = S1071_ALL_RENAME

        '1072_ВЕСЬ
        SqlPrepare_1072_ALL = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S1072_ALL", CommandType.StoredProcedure)
        SqlPrepare_1072_ALL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlPrepare_1072_ALL.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim().Length = 0 Then
            SqlPrepare_1072_ALL.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            SqlPrepare_1072_ALL.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim().Length = 0 Then
            SqlPrepare_1072_ALL.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            SqlPrepare_1072_ALL.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        SqlPrepare_1072_ALL.Parameters.AddWithValue("@N_PS", IIf(sPS.Trim().Length = 0, DBNull.Value, sPS.Trim()))
        SqlPrepare_1072_ALL.Parameters.AddWithValue("@VAL", IIf(VAL.Trim().Length = 0, DBNull.Value, VAL.Trim()))
        ' The 1072 result is fetched with the same filters as all the others. The report cannot
        ' ask for a narrower period per subreport through this method.
        C1072_ALL = BCCAS.Security.Sql.ExecuteQuery(SqlPrepare_1072_ALL)
        If C1072_ALL.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", C1072_ALL.Error, "")
            Report.Dispose() : Exit Sub
        End If
        Dim S1072_ALL_RENAME As String = "F665_3_S1072_ALL"
        C1072_ALL.DT.TableName = S1072_ALL_RENAME

        '1073_ВЕСЬ
        SqlPrepare_1073_ALL = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S1073_ALL", CommandType.StoredProcedure)
        SqlPrepare_1073_ALL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlPrepare_1073_ALL.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim().Length = 0 Then
            SqlPrepare_1073_ALL.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            SqlPrepare_1073_ALL.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim().Length = 0 Then
            SqlPrepare_1073_ALL.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            SqlPrepare_1073_ALL.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        SqlPrepare_1073_ALL.Parameters.AddWithValue("@N_PS", IIf(sPS.Trim().Length = 0, DBNull.Value, sPS.Trim()))
        SqlPrepare_1073_ALL.Parameters.AddWithValue("@VAL", IIf(VAL.Trim().Length = 0, DBNull.Value, VAL.Trim()))
        ' 1073 closes the 107x group. After this block, twelve of the twenty result tables have
        ' been fetched.
        C1073_ALL = BCCAS.Security.Sql.ExecuteQuery(SqlPrepare_1073_ALL)
        If C1073_ALL.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", C1073_ALL.Error, "")
            Report.Dispose() : Exit Sub
        End If
        Dim S1073_ALL_RENAME As String = "F665_3_S1073_ALL"
        C1073_ALL.DT.TableName = S1073_ALL_RENAME

        '1081_ВЕСЬ
        SqlPrepare_1081_ALL = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S1081_ALL", CommandType.StoredProcedure)
        SqlPrepare_1081_ALL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlPrepare_1081_ALL.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim().Length = 0 Then
            SqlPrepare_1081_ALL.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            SqlPrepare_1081_ALL.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim().Length = 0 Then
            SqlPrepare_1081_ALL.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            SqlPrepare_1081_ALL.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        SqlPrepare_1081_ALL.Parameters.AddWithValue("@N_PS", IIf(sPS.Trim().Length = 0, DBNull.Value, sPS.Trim()))
        SqlPrepare_1081_ALL.Parameters.AddWithValue("@VAL", IIf(VAL.Trim().Length = 0, DBNull.Value, VAL.Trim()))
        ' 1081–1083 form a second sub-group. As with 1070, the bare code 1080 gets no query and
        ' only un-suppresses ReportHeaderSection1.
        C1081_ALL = BCCAS.Security.Sql.ExecuteQuery(SqlPrepare_1081_ALL)
        If C1081_ALL.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", C1081_ALL.Error, "")
            Report.Dispose() : Exit Sub
        End If
        Dim S1081_ALL_RENAME As String = "F665_3_S1081_ALL"
        C1081_ALL.DT.TableName = S1081_ALL_RENAME

        '1082_ВЕСЬ
        SqlPrepare_1082_ALL = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S1082_ALL", CommandType.StoredProcedure)
        SqlPrepare_1082_ALL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlPrepare_1082_ALL.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim().Length = 0 Then
            SqlPrepare_1082_ALL.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            SqlPrepare_1082_ALL.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim().Length = 0 Then
            SqlPrepare_1082_ALL.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            SqlPrepare_1082_ALL.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        SqlPrepare_1082_ALL.Parameters.AddWithValue("@N_PS", IIf(sPS.Trim().Length = 0, DBNull.Value, sPS.Trim()))
        SqlPrepare_1082_ALL.Parameters.AddWithValue("@VAL", IIf(VAL.Trim().Length = 0, DBNull.Value, VAL.Trim()))
        ' The 1082 result is bound to subreport "1082" and shown through Section41 when ticked.
        C1082_ALL = BCCAS.Security.Sql.ExecuteQuery(SqlPrepare_1082_ALL)
        If C1082_ALL.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", C1082_ALL.Error, "")
            Report.Dispose() : Exit Sub
        End If
        Dim S1082_ALL_RENAME As String = "F665_3_S1082_ALL"
        C1082_ALL.DT.TableName = S1082_ALL_RENAME

        '1083_ВЕСЬ
        SqlPrepare_1083_ALL = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S1083_ALL", CommandType.StoredProcedure)
        SqlPrepare_1083_ALL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlPrepare_1083_ALL.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim().Length = 0 Then
            SqlPrepare_1083_ALL.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            SqlPrepare_1083_ALL.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim().Length = 0 Then
            SqlPrepare_1083_ALL.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            SqlPrepare_1083_ALL.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        SqlPrepare_1083_ALL.Parameters.AddWithValue("@N_PS", IIf(sPS.Trim().Length = 0, DBNull.Value, sPS.Trim()))
        SqlPrepare_1083_ALL.Parameters.AddWithValue("@VAL", IIf(VAL.Trim().Length = 0, DBNull.Value, VAL.Trim()))
        ' 1083 is the last of the 108x group; its section is Section43.
        C1083_ALL = BCCAS.Security.Sql.ExecuteQuery(SqlPrepare_1083_ALL)
        If C1083_ALL.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", C1083_ALL.Error, "")
            Report.Dispose() : Exit Sub
        End If
        Dim S1083_ALL_RENAME As String = "F665_3_S1083_ALL"
        C1083_ALL.DT.TableName = S1083_ALL_RENAME

        '1090_ВЕСЬ
        SqlPrepare_1090_ALL = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S1090_ALL", CommandType.StoredProcedure)
        SqlPrepare_1090_ALL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlPrepare_1090_ALL.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim().Length = 0 Then
            SqlPrepare_1090_ALL.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            SqlPrepare_1090_ALL.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim().Length = 0 Then
            SqlPrepare_1090_ALL.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            SqlPrepare_1090_ALL.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        SqlPrepare_1090_ALL.Parameters.AddWithValue("@N_PS", IIf(sPS.Trim().Length = 0, DBNull.Value, sPS.Trim()))
        SqlPrepare_1090_ALL.Parameters.AddWithValue("@VAL", IIf(VAL.Trim().Length = 0, DBNull.Value, VAL.Trim()))
        ' 1090 maps to Section28, which is numbered lower than the 1081–1083 sections, another
        ' case where section numbers do not follow code order.
        C1090_ALL = BCCAS.Security.Sql.ExecuteQuery(SqlPrepare_1090_ALL)
        If C1090_ALL.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", C1090_ALL.Error, "")
            Report.Dispose() : Exit Sub
        End If
        Dim S1090_ALL_RENAME As String = "F665_3_S1090_ALL"
        C1090_ALL.DT.TableName = S1090_ALL_RENAME

        '1100_ВЕСЬ
        SqlPrepare_1100_ALL = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S1100_ALL", CommandType.StoredProcedure)
        SqlPrepare_1100_ALL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlPrepare_1100_ALL.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim().Length = 0 Then
            SqlPrepare_1100_ALL.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            SqlPrepare_1100_ALL.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim().Length = 0 Then
            SqlPrepare_1100_ALL.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            SqlPrepare_1100_ALL.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        SqlPrepare_1100_ALL.Parameters.AddWithValue("@N_PS", IIf(sPS.Trim().Length = 0, DBNull.Value, sPS.Trim()))
        SqlPrepare_1100_ALL.Parameters.AddWithValue("@VAL", IIf(VAL.Trim().Length = 0, DBNull.Value, VAL.Trim()))
        ' 1100 maps to Section14 in the suppression switch. Its data still comes only from this
        ' dedicated procedure.
        C1100_ALL = BCCAS.Security.Sql.ExecuteQuery(SqlPrepare_1100_ALL)
        If C1100_ALL.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", C1100_ALL.Error, "")
            Report.Dispose() : Exit Sub
        End If
        Dim S1100_ALL_RENAME As String = "F665_3_S1100_ALL"
        C1100_ALL.DT.TableName = S1100_ALL_RENAME

        '1110_ВЕСЬ
        SqlPrepare_1110_ALL = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S1110_ALL", CommandType.StoredProcedure)
        SqlPrepare_1110_ALL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlPrepare_1110_ALL.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim().Length = 0 Then
            SqlPrepare_1110_ALL.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            SqlPrepare_1110_ALL.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim().Length = 0 Then
            SqlPrepare_1110_ALL.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            SqlPrepare_1110_ALL.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        SqlPrepare_1110_ALL.Parameters.AddWithValue("@N_PS", IIf(sPS.Trim().Length = 0, DBNull.Value, sPS.Trim()))
        SqlPrepare_1110_ALL.Parameters.AddWithValue("@VAL", IIf(VAL.Trim().Length = 0, DBNull.Value, VAL.Trim()))
        ' 1110 is bound to subreport "1110" and shown via Section46.
        C1110_ALL = BCCAS.Security.Sql.ExecuteQuery(SqlPrepare_1110_ALL)
        If C1110_ALL.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", C1110_ALL.Error, "")
            Report.Dispose() : Exit Sub
        End If
        Dim S1110_ALL_RENAME As String = "F665_3_S1110_ALL"
        C1110_ALL.DT.TableName = S1110_ALL_RENAME

        '1120_ВЕСЬ
        SqlPrepare_1120_ALL = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S1120_ALL", CommandType.StoredProcedure)
        SqlPrepare_1120_ALL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlPrepare_1120_ALL.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim().Length = 0 Then
            SqlPrepare_1120_ALL.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            SqlPrepare_1120_ALL.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim().Length = 0 Then
            SqlPrepare_1120_ALL.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            SqlPrepare_1120_ALL.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        SqlPrepare_1120_ALL.Parameters.AddWithValue("@N_PS", IIf(sPS.Trim().Length = 0, DBNull.Value, sPS.Trim()))
        SqlPrepare_1120_ALL.Parameters.AddWithValue("@VAL", IIf(VAL.Trim().Length = 0, DBNull.Value, VAL.Trim()))
        ' 1120 result; shown via Section32 when ticked.
        C1120_ALL = BCCAS.Security.Sql.ExecuteQuery(SqlPrepare_1120_ALL)
        If C1120_ALL.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", C1120_ALL.Error, "")
            Report.Dispose() : Exit Sub
        End If
        Dim S1120_ALL_RENAME As String = "F665_3_S1120_ALL"
        C1120_ALL.DT.TableName = S1120_ALL_RENAME

        '1130_ВЕСЬ
        SqlPrepare_1130_ALL = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S1130_ALL", CommandType.StoredProcedure)
        SqlPrepare_1130_ALL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlPrepare_1130_ALL.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim().Length = 0 Then
            SqlPrepare_1130_ALL.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            SqlPrepare_1130_ALL.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim().Length = 0 Then
            SqlPrepare_1130_ALL.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            SqlPrepare_1130_ALL.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        SqlPrepare_1130_ALL.Parameters.AddWithValue("@N_PS", IIf(sPS.Trim().Length = 0, DBNull.Value, sPS.Trim()))
        SqlPrepare_1130_ALL.Parameters.AddWithValue("@VAL", IIf(VAL.Trim().Length = 0, DBNull.Value, VAL.Trim()))
        ' 1130, 1131 and 1132 are the final group of procedures. Their sections are Section36,
        ' Section24 and Section34.
        C1130_ALL = BCCAS.Security.Sql.ExecuteQuery(SqlPrepare_1130_ALL)
        If C1130_ALL.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", C1130_ALL.Error, "")
            Report.Dispose() : Exit Sub
        End If
        Dim S1130_ALL_RENAME As String = "F665_3_S1130_ALL"
        C1130_ALL.DT.TableName = S1130_ALL_RENAME

        '1131_ВЕСЬ
        SqlPrepare_1131_ALL = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S1131_ALL", CommandType.StoredProcedure)
        SqlPrepare_1131_ALL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlPrepare_1131_ALL.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim().Length = 0 Then
            SqlPrepare_1131_ALL.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            SqlPrepare_1131_ALL.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim().Length = 0 Then
            SqlPrepare_1131_ALL.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            SqlPrepare_1131_ALL.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        SqlPrepare_1131_ALL.Parameters.AddWithValue("@N_PS", IIf(sPS.Trim().Length = 0, DBNull.Value, sPS.Trim()))
        SqlPrepare_1131_ALL.Parameters.AddWithValue("@VAL", IIf(VAL.Trim().Length = 0, DBNull.Value, VAL.Trim()))
        ' The 1131 query still runs even when its code is unticked. Ticking only affects section
        ' visibility, not which queries execute.
        C1131_ALL = BCCAS.Security.Sql.ExecuteQuery(SqlPrepare_1131_ALL)
        If C1131_ALL.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", C1131_ALL.Error, "")
            Report.Dispose() : Exit Sub
        End If
        Dim S1131_ALL_RENAME As String = "F665_3_S1131_ALL"
        C1131_ALL.DT.TableName = S1131_ALL_RENAME

        '1132_ВЕСЬ
        SqlPrepare_1132_ALL = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S1132_ALL", CommandType.StoredProcedure)
        SqlPrepare_1132_ALL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlPrepare_1132_ALL.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim().Length = 0 Then
            SqlPrepare_1132_ALL.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            SqlPrepare_1132_ALL.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim().Length = 0 Then
            SqlPrepare_1132_ALL.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            SqlPrepare_1132_ALL.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        SqlPrepare_1132_ALL.Parameters.AddWithValue("@N_PS", IIf(sPS.Trim().Length = 0, DBNull.Value, sPS.Trim()))
        SqlPrepare_1132_ALL.Parameters.AddWithValue("@VAL", IIf(VAL.Trim().Length = 0, DBNull.Value, VAL.Trim()))
        ' This is the last query. Once it succeeds, all twenty tables exist and binding can start.
        C1132_ALL = BCCAS.Security.Sql.ExecuteQuery(SqlPrepare_1132_ALL)
        If C1132_ALL.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", C1132_ALL.Error, "")
            Report.Dispose() : Exit Sub
        End If
        Dim S1132_ALL_RENAME As String = "F665_3_S1132_ALL"
        C1132_ALL.DT.TableName = S1132_ALL_RENAME

        ' Each subreport is matched by its trimmed name to one result table. A subreport whose
        ' name is not one of the twenty codes is left with whatever data source the report file
        ' defines. A code with no matching subreport leaves its table unused.
        For Each SubRptDoc As CrystalDecisions.CrystalReports.Engine.ReportDocument In Report.Subreports
            ' Trim lets a subreport named "1010 " still match "1010". Matching is otherwise exact
            ' string equality on the four-digit code.
            Select Case SubRptDoc.Name.Trim
                ' For example, a subreport named "1010" receives the table renamed to
                ' F665_3_S1010_ALL. SetDataSource is called once per matched subreport.
                Case "1010" : SubRptDoc.SetDataSource(C1010_ALL.DT)
                Case "1020" : SubRptDoc.SetDataSource(C1020_ALL.DT)
                Case "1021" : SubRptDoc.SetDataSource(C1021_ALL.DT)
                Case "1030" : SubRptDoc.SetDataSource(C1030_ALL.DT)
                Case "1040" : SubRptDoc.SetDataSource(C1040_ALL.DT)
                Case "1050" : SubRptDoc.SetDataSource(C1050_ALL.DT)
                Case "1060" : SubRptDoc.SetDataSource(C1060_ALL.DT)
                Case "1071" : SubRptDoc.SetDataSource(C1071_ALL.DT)
                Case "1072" : SubRptDoc.SetDataSource(C1072_ALL.DT)
                Case "1073" : SubRptDoc.SetDataSource(C1073_ALL.DT)
                Case "1081" : SubRptDoc.SetDataSource(C1081_ALL.DT)
                Case "1082" : SubRptDoc.SetDataSource(C1082_ALL.DT)
                Case "1083" : SubRptDoc.SetDataSource(C1083_ALL.DT)
                Case "1090" : SubRptDoc.SetDataSource(C1090_ALL.DT)
                Case "1100" : SubRptDoc.SetDataSource(C1100_ALL.DT)
                Case "1110" : SubRptDoc.SetDataSource(C1110_ALL.DT)
                Case "1120" : SubRptDoc.SetDataSource(C1120_ALL.DT)
                Case "1130" : SubRptDoc.SetDataSource(C1130_ALL.DT)
                Case "1131" : SubRptDoc.SetDataSource(C1131_ALL.DT)
                Case "1132" : SubRptDoc.SetDataSource(C1132_ALL.DT)
            End Select
        Next

        ' SEC_ENABLED
        For I = 0 To ChkListGrafs.Items.Count - 1
            ' Only items that are fully Checked count; Indeterminate items are skipped. The code
            ' in GRAFA must start with "1". For example "1040" passes, while a code starting with
            ' "2" is ignored even if ticked. The first-character test uses the trimmed value.
            If ChkListGrafs.GetItemCheckState(I) = CheckState.Checked And DS_GRAFS.Tables(0).Rows(I)("GRAFA").ToString.Trim.Substring(0, 1) = "1" Then
                ' This comparison uses the untrimmed GRAFA text. A value such as "1010 " therefore
                ' passes the filter above but matches no case, and no section is shown for it.
                Select Case DS_GRAFS.Tables(0).Rows(I)("GRAFA").ToString
                    ' CObj forces late binding, so Section8 and the other members are resolved at
                    ' run time on the report's concrete class. Report must be the specific
                    ' generated report type that has these members, otherwise the call fails at
                    ' run time. Sections not reached here keep their suppression setting from the
                    ' report design.
                    Case "1010" : CObj(Report).Section8.SectionFormat.EnableSuppress = False
                    Case "1020" : CObj(Report).Section13.SectionFormat.EnableSuppress = False
                    Case "1021" : CObj(Report).ReportHeaderSection2.SectionFormat.EnableSuppress = False
                    Case "1030" : CObj(Report).Section22.SectionFormat.EnableSuppress = False
                    Case "1040" : CObj(Report).Section26.SectionFormat.EnableSuppress = False
                    Case "1050" : CObj(Report).Section31.SectionFormat.EnableSuppress = False
                    Case "1060" : CObj(Report).Section29.SectionFormat.EnableSuppress = False
                    ' 1070 is handled here although no query or subreport binding exists for it
                    ' above. Ticking it only reveals Section20.
                    Case "1070" : CObj(Report).Section20.SectionFormat.EnableSuppress = False
                    Case "1071" : CObj(Report).Section33.SectionFormat.EnableSuppress = False
                    Case "1072" : CObj(Report).Section35.SectionFormat.EnableSuppress = False
                    Case "1073" : CObj(Report).Section37.SectionFormat.EnableSuppress = False
                    ' Like 1070, the code 1080 only un-suppresses a section
                    ' (ReportHeaderSection1). It has no result table of its own.
                    Case "1080" : CObj(Report).ReportHeaderSection1.SectionFormat.EnableSuppress = False
                    Case "1081" : CObj(Report).Section39.SectionFormat.EnableSuppress = False
                    Case "1082" : CObj(Report).Section41.SectionFormat.EnableSuppress = False
                    Case "1083" : CObj(Report).Section43.SectionFormat.EnableSuppress = False
                    Case "1090" : CObj(Report).Section28.SectionFormat.EnableSuppress = False
                    Case "1100" : CObj(Report).Section14.SectionFormat.EnableSuppress = False
                    Case "1110" : CObj(Report).Section46.SectionFormat.EnableSuppress = False
                    Case "1120" : CObj(Report).Section32.SectionFormat.EnableSuppress = False
                    Case "1130" : CObj(Report).Section36.SectionFormat.EnableSuppress = False
                    Case "1131" : CObj(Report).Section24.SectionFormat.EnableSuppress = False
                    ' Twenty-two codes can be shown: the twenty queried ones plus 1070 and 1080.
                    ' Any other ticked code starting with "1" falls through the Select without
                    ' effect.
                    Case "1132" : CObj(Report).Section34.SectionFormat.EnableSuppress = False
                End Select
            End If
        Next

        ' The report must define parameters named MONTH and YEAR. The strings are passed as given,
        ' with no trimming or validation.
        Report.SetParameterValue("MONTH", sMonth)
        Report.SetParameterValue("YEAR", sYear)

        ' Assigning ReportSource is the final step and only happens when every query succeeded. At
        ' this point data is bound, sections are set and parameters are filled, so the viewer
        ' renders the completed report.
        Viewer.ReportSource = Report
    End Sub

End Class

' Fills a Crystal Reports document and its subreports from stored-procedure results, with one
' variant per group of codes (the 40xx group and the 3100/3200 group). Each method builds one
' command per code with the same bank, set and date-range parameters and runs the commands one
' after another. It stops at the first failed query, after showing the error and disposing the
' report. Only when every query succeeds does it bind each result table to the subreport whose
' name equals that code and unsuppress the sections for the checked grafs with the matching
' leading digit. It then sets the MONTH and YEAR parameters and hands the report to the viewer.
' The checklist and the first table of DS_GRAFS are read together by position, so item G of the
' list must describe row G of the table.
Imports BCCAS.Data
Imports RS = BCCAS.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

#Region " 665 3 DETAILS "
    ''' <summary>
    ''' Runs eight stored procedures, one for each code from 4010 to 4070, and wires their results
    ''' into the report. sPS and VAL are accepted but not read here; unlike the 3 variant, these
    ''' procedures receive only bank, set and dates. Report must be a typed report whose runtime
    ''' class exposes the section members used below, because they are reached through late binding.
    ''' </summary>
    Public Shared Sub Print_F665_3_DETAILS_4(ByRef Report As ReportDocument, ByVal D_BEG As String, ByVal D_END As String, ByVal sPS As String, ByVal VAL As String, ByVal ChkListGrafs As CheckedListBox, ByVal DS_GRAFS As DataSet, ByVal sMonth As String, ByVal sYear As String)

        'SET DATA SOURCE FOR ALL SUBREPORTS


        '4010
        Dim CmdS4010 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S4010_ALL", CommandType.StoredProcedure)
        ' Every command in this method gets the same bank id and user set, so all subreports
        ' describe one bank and one set.
        CmdS4010.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        CmdS4010.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        ' A date string that is empty or only spaces counts as blank because of the Trim, and is
        ' sent as SQL NULL. Otherwise it must parse as day.month.four-digit-year, and the same
        ' conversion is repeated for every command.
        If D_BEG.Trim.Length = 0 Then
            CmdS4010.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            CmdS4010.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            CmdS4010.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            CmdS4010.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If

        ' ExecuteQuery returns a result carrying a Status, an Error and the DT table that is later
        ' bound to a subreport.
        Dim R_S4010 = BCCAS.Security.Sql.ExecuteQuery(CmdS4010)
        ' On failure the error is shown, and the report is then disposed and the method stops
        ' before the remaining queries and the binding below.
        If R_S4010.Status <> BCCAS.Security.ExecuteCommandStatus.Executed Then BCCAS.Message.Error("Ошибка при формировании отчёта.", R_S4010.Error, "") : Report.Dispose() : Exit Sub

        '4020
        Dim CmdS4020 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S4020_ALL", CommandType.StoredProcedure)
        CmdS4020.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        CmdS4020.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            CmdS4020.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            CmdS4020.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            CmdS4020.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            CmdS4020.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If

        Dim R_S4020 = BCCAS.Security.Sql.ExecuteQuery(CmdS4020)
        ' The same stop-on-failure rule holds for each query, so the report is only bound when all
        ' eight commands succeed.
        If R_S4020.Status <> BCCAS.Security.ExecuteCommandStatus.Executed Then BCCAS.Message.Error("Ошибка при формировании отчёта.", R_S4020.Error, "") : Report.Dispose() : Exit Sub

        '4030
        Dim CmdS4030 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S4030_ALL", CommandType.StoredProcedure)
        CmdS4030.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        CmdS4030.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            CmdS4030.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            CmdS4030.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            CmdS4030.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            CmdS4030.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If

        Dim R_S4030 = BCCAS.Security.Sql.ExecuteQuery(CmdS4030)
        If R_S4030.Status <> BCCAS.Security.ExecuteCommandStatus.Executed Then BCCAS.Message.Error("Ошибка при формировании отчёта.", R_S4030.Error, "") : Report.Dispose() : Exit Sub

        '4040
        Dim CmdS4040 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S4040_ALL", CommandType.StoredProcedure)
        CmdS4040.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        CmdS4040.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            CmdS4040.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            CmdS4040.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            CmdS4040.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            CmdS4040.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If

        Dim R_S4040 = BCCAS.Security.Sql.ExecuteQuery(CmdS4040)
        If R_S4040.Status <> BCCAS.Security.ExecuteCommandStatus.Executed Then BCCAS.Message.Error("Ошибка при формировании отчёта.", R_S4040.Error, "") : Report.Dispose() : Exit Sub

        '4050
        Dim CmdS4050 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S4050_ALL", CommandType.StoredProcedure)
        CmdS4050.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        CmdS4050.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            CmdS4050.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            CmdS4050.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            CmdS4050.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            CmdS4050.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If

        Dim R_S4050 = BCCAS.Security.Sql.ExecuteQuery(CmdS4050)
        If R_S4050.Status <> BCCAS.Security.ExecuteCommandStatus.Executed Then BCCAS.Message.Error("Ошибка при формировании отчёта.", R_S4050.Error, "") : Report.Dispose() : Exit Sub

        '4060
        Dim CmdS4060 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S4060_ALL", CommandType.StoredProcedure)
        CmdS4060.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        CmdS4060.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            CmdS4060.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            CmdS4060.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            CmdS4060.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            CmdS4060.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If

        Dim R_S4060 = BCCAS.Security.Sql.ExecuteQuery(CmdS4060)
        If R_S4060.Status <> BCCAS.Security.ExecuteCommandStatus.Executed Then BCCAS.Message.Error("Ошибка при формировании отчёта.", R_S4060.Error, "") : Report.Dispose() : Exit Sub

        '4061
        Dim CmdS4061 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S4061_ALL", CommandType.StoredProcedure)
        CmdS4061.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        CmdS4061.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            CmdS4061.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            CmdS4061.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            CmdS4061.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            CmdS4061.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If

        Dim R_S4061 = BCCAS.Security.Sql.ExecuteQuery(CmdS4061)
        If R_S4061.Status <> BCCAS.Security.ExecuteCommandStatus.Executed Then BCCAS.Message.Error("Ошибка при формировании отчёта.", R_S4061.Error, "") : Report.Dispose() : Exit Sub

        '4070
        Dim CmdS4070 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S4070_ALL", CommandType.StoredProcedure)
        CmdS4070.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        CmdS4070.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            CmdS4070.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            CmdS4070.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            CmdS4070.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            CmdS4070.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If

        Dim R_S4070 = BCCAS.Security.Sql.ExecuteQuery(CmdS4070)
        If R_S4070.Status <> BCCAS.Security.ExecuteCommandStatus.Executed Then BCCAS.Message.Error("Ошибка при формировании отчёта.", R_S4070.Error, "") : Report.Dispose() : Exit Sub

        'set subreport sources
        For Each SbRp As ReportDocument In Report.Subreports
            ' Subreport names are trimmed before matching. A subreport whose name is not one of
            ' the eight codes keeps whatever data source it already had, and a code with no such
            ' subreport simply leaves its result unused.
            Select Case SbRp.Name.Trim
                '4010
                Case "4010"
                    SbRp.SetDataSource(R_S4010.DT)
                    '4020
                Case "4020"
                    SbRp.SetDataSource(R_S4020.DT)
                    '4030
                Case "4030"
                    SbRp.SetDataSource(R_S4030.DT)
                    '4040
                Case "4040"
                    SbRp.SetDataSource(R_S4040.DT)
                    '4050
                Case "4050"
                    SbRp.SetDataSource(R_S4050.DT)
                    '4060
                Case "4060"
                    SbRp.SetDataSource(R_S4060.DT)
                    '4061
                Case "4061"
                    SbRp.SetDataSource(R_S4061.DT)
                    '4070
                Case "4070"
                    SbRp.SetDataSource(R_S4070.DT)
            End Select
        Next

        'hide variable section based on selected Grafs
        For G As Integer = 0 To ChkListGrafs.Items.Count - 1
            ' VB's And evaluates both sides, so row G is read even for unchecked items. DS_GRAFS
            ' must therefore have at least as many rows as the list has items, and each trimmed
            ' GRAFA must be at least one character long for Substring(0, 1). Only grafs starting
            ' with 4 are handled by this variant.
            If ChkListGrafs.GetItemCheckState(G) = CheckState.Checked And DS_GRAFS.Tables(0).Rows(G).Item("GRAFA").ToString.Trim.Substring(0, 1) = "4" Then
                ' The cases compare the untrimmed GRAFA text. A value with padding, such as "4010
                ' ", therefore passes the prefix test above but matches no case, and no section is
                ' unsuppressed for it.
                Select Case DS_GRAFS.Tables(0).Rows(G).Item("GRAFA").ToString
                    '4010
                    Case "4010"
                        ' CObj switches to late binding, so Section4 is looked up at run time on
                        ' the report's actual class rather than on ReportDocument. Setting
                        ' EnableSuppress to False allows the section for a checked graf to print.
                        ' Sections for unchecked grafs are not touched and keep the setting from
                        ' the report design.
                        CObj(Report).Section4.SectionFormat.EnableSuppress = False
                        '4020
                    Case "4020"
                        CObj(Report).Section7.SectionFormat.EnableSuppress = False
                        '4030
                    Case "4030"
                        CObj(Report).Section8.SectionFormat.EnableSuppress = False
                        '4040
                    Case "4040"
                        CObj(Report).Section10.SectionFormat.EnableSuppress = False
                        '4050
                    Case "4050"
                        CObj(Report).Section12.SectionFormat.EnableSuppress = False
                        '4060
                    Case "4060"
                        CObj(Report).Section14.SectionFormat.EnableSuppress = False
                        '4061
                    Case "4061"
                        CObj(Report).Section16.SectionFormat.EnableSuppress = False
                        '4070
                    Case "4070"
                        CObj(Report).Section23.SectionFormat.EnableSuppress = False
                End Select
            End If
        Next

        ' The month and year strings are passed through unchanged as report parameters, so the
        ' report must define parameters named MONTH and YEAR.
        Report.SetParameterValue("MONTH", sMonth)
        Report.SetParameterValue("YEAR", sYear)
        ' The source is assigned last, after all subreport data, section flags and parameters are
        ' in place, so the viewer shows the fully prepared report.
        Viewer.ReportSource = Report

    End Sub

    ''' <summary>
    ''' Variant for codes 3100 and 3200. It follows the same query, bind, unsuppress and display
    ''' sequence as the 4 variant, but its procedures also take a currency filter and several
    ''' optional filters. sPS is accepted but not read.
    ''' </summary>
    Public Shared Sub Print_F665_3_DETAILS_3(ByRef Report As ReportDocument, ByVal D_BEG As String, ByVal D_END As String, ByVal sPS As String, ByVal VAL As String, ByVal ChkListGrafs As CheckedListBox, ByVal DS_GRAFS As DataSet, ByVal sMonth As String, ByVal sYear As String)

        'SET DATA SOURCE FOR ALL SUBREPORTS

        '3100
        Dim CmdS3100 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S3100_ALL", CommandType.StoredProcedure)
        CmdS3100.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        CmdS3100.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            CmdS3100.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            CmdS3100.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            CmdS3100.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            CmdS3100.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        ' These filter parameters are always sent as NULL, so the procedure runs without
        ' restricting on them. Only VAL can narrow the result from this method.
        CmdS3100.Parameters.AddWithValue("@KODOP", DBNull.Value)
        ' A blank or all-space VAL becomes SQL NULL. Otherwise the trimmed text is sent, so " X "
        ' is passed as "X". IIf evaluates both branches, so VAL must not be Nothing.
        CmdS3100.Parameters.AddWithValue("@VAL", IIf(VAL.Trim.Length = 0, DBNull.Value, VAL.Trim))
        CmdS3100.Parameters.AddWithValue("@DIRECTION", DBNull.Value)
        CmdS3100.Parameters.AddWithValue("@TYPE_PS", DBNull.Value)
        Dim R_S3100 = BCCAS.Security.Sql.ExecuteQuery(CmdS3100)
        If R_S3100.Status <> BCCAS.Security.ExecuteCommandStatus.Executed Then BCCAS.Message.Error("Ошибка при формировании отчёта.", R_S3100.Error, "") : Report.Dispose() : Exit Sub

        '3200
        Dim CmdS3200 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F665_3_S3200_ALL", CommandType.StoredProcedure)
        CmdS3200.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        CmdS3200.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If D_BEG.Trim.Length = 0 Then
            CmdS3200.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            CmdS3200.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If
        If D_END.Trim.Length = 0 Then
            CmdS3200.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            CmdS3200.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If
        ' The 3200 procedure takes a different filter set from 3100: KODD in place of KODOP and no
        ' DIRECTION. Only TYPE_PS is shared, and here it too is sent as NULL.
        CmdS3200.Parameters.AddWithValue("@KODD", DBNull.Value)
        CmdS3200.Parameters.AddWithValue("@VAL", IIf(VAL.Trim.Length = 0, DBNull.Value, VAL.Trim))
        CmdS3200.Parameters.AddWithValue("@TYPE_PS", DBNull.Value)
        Dim R_S3200 = BCCAS.Security.Sql.ExecuteQuery(CmdS3200)
        If R_S3200.Status <> BCCAS.Security.ExecuteCommandStatus.Executed Then BCCAS.Message.Error("Ошибка при формировании отчёта.", R_S3200.Error, "") : Report.Dispose() : Exit Sub

        'set subreport sources
        For Each SbRp As ReportDocument In Report.Subreports
            ' Only subreports named 3100 or 3200 receive data here. Any other subreport in the
            ' document is left as it is.
            Select Case SbRp.Name.Trim
                '3100
                Case "3100"
                    SbRp.SetDataSource(R_S3100.DT)
                    '3200
                Case "3200"
                    SbRp.SetDataSource(R_S3200.DT)
            End Select
        Next

        'hide variable section based on selected Grafs
        For G As Integer = 0 To ChkListGrafs.Items.Count - 1
            ' Same positional pairing of list items and DS_GRAFS rows as in the 4 variant,
            ' filtered to grafs whose first character is 3.
            If ChkListGrafs.GetItemCheckState(G) = CheckState.Checked And DS_GRAFS.Tables(0).Rows(G).Item("GRAFA").ToString.Trim.Substring(0, 1) = "3" Then
                Select Case DS_GRAFS.Tables(0).Rows(G).Item("GRAFA").ToString
                    '3100
                    Case "3100"
                        ' Section4 and Section7 are the same member names used for 4010 and 4020,
                        ' resolved late against whichever typed report is passed in. The report
                        ' given to this method must expose them.
                        CObj(Report).Section4.SectionFormat.EnableSuppress = False
                        '3200
                    Case "3200"
                        CObj(Report).Section7.SectionFormat.EnableSuppress = False
                End Select
            End If
        Next

        ' Parameters and the viewer source are set only after a successful run. A failed query
        ' exits earlier, leaving the viewer's previous source unchanged and the passed report
        ' disposed.
        Report.SetParameterValue("MONTH", sMonth)
        Report.SetParameterValue("YEAR", sYear)
        Viewer.ReportSource = Report

    End Sub
#End Region


End Class

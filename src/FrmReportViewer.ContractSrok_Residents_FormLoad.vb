' Builds Crystal Reports documents from stored-procedure results and either shows them in the
' form's shared viewer or sends them to the printer. Each Print_ method creates a typed report and
' fills a SqlCommand with the bank, user and filter values. It runs the command through
' BCCAS.Security.Sql.ExecuteQuery, renames the returned DataTable to match the report's table, and
' binds it. The deadline methods read their filters from shared fields of FrmContrSrok or
' FrmContrSrokDogovor, so those fields must be set before the call; the other methods take their
' filters as arguments. Showing a report uses the shared Viewer, which FrmReportViewer_Load
' assigns, so a viewer form must have loaded first.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

#Region "     -------------     VOD    -------------   "

#Region "     -------------     КОНТРОЛЬ СРОКОВ -------------   "

    ''' <summary>
    ''' Runs dbo.CRP_CHECK_SROK_IMPORT_PS for the resident, PS id, RASPRED value and end date held
    ''' in FrmContrSrok's shared fields. pTypePrint 0 shows the report and 1 prints it. Any other
    ''' value binds the data but neither shows nor disposes the report.
    ''' </summary>
    Public Shared Sub Print_CONTRACT_SROK_IMPORT_PS(ByVal pTypePrint As Integer)
        Dim rpt As New Contr_Srok_IMPORT_PS()

        Dim tmpCmd As SqlClient.SqlCommand
        tmpCmd = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_CHECK_SROK_IMPORT_PS", CommandType.StoredProcedure)
        tmpCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        tmpCmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        tmpCmd.Parameters.AddWithValue("@RESIDENT_ID", FrmContrSrok.ContrSrok_RESIDENT_ID)
        tmpCmd.Parameters.AddWithValue("@PS_ID", FrmContrSrok.ContrSrok_PS_ID)
        tmpCmd.Parameters.AddWithValue("@RASPRED", FrmContrSrok.ContrSrok_RASPRED)
        ' The end date is trimmed and then parsed with the fixed pattern dd.MM.yyyy, so the field
        ' must hold a two-digit day, a two-digit month and a four-digit year separated by dots.
        tmpCmd.Parameters.AddWithValue("@DATE_END_SROK", BCCAS.Convert.Date.FromString(FrmContrSrok.ContrSrok_DATE_END_SROK.Trim(), "dd.MM.yyyy"))


        Dim queryInfo As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(tmpCmd)
        ' DT is only touched after Status is Success; on any other status the error text from
        ' queryInfo is shown to the user instead.
        If queryInfo.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", queryInfo.Error)
            ' The report is disposed before leaving because no viewer or caller holds it yet.
            rpt.Dispose() : Exit Sub
        End If
        ' The table is renamed before SetDataSource so its name lines up with the table name the
        ' report expects, which here equals the procedure name.
        queryInfo.DT.TableName = "CRP_CHECK_SROK_IMPORT_PS"
        rpt.SetDataSource(queryInfo.DT)

        Select Case pTypePrint
            Case 0
                ' The report is left undisposed here because the viewer keeps rendering from it.
                Viewer.ReportSource = rpt
            Case 1
                Try
                    ' Prints one copy, collated, pages 1 through 9999, which covers every page of
                    ' any report shorter than 10000 pages. The Finally block disposes the report
                    ' even if printing throws.
                    rpt.PrintToPrinter(1, True, 1, 9999)
                Finally
                    rpt.Dispose()
                End Try
        End Select

    End Sub

    ''' <summary>
    ''' Same flow as Print_CONTRACT_SROK_IMPORT_PS, but it runs dbo.CRP_CHECK_SROK_IMPORT_DOGOVOR
    ''' and reads FrmContrSrokDogovor's shared fields, sending a contract id instead of the PS id.
    ''' The DataTable name set below must stay equal to that procedure name.
    ''' </summary>
    Public Shared Sub Print_CONTRACT_SROK_IMPORT(ByVal pTypePrint As Integer)
        Dim rpt As New Contr_Srok_IMPORT_Dogovor()

        Dim tmpCmd As SqlClient.SqlCommand
        tmpCmd = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_CHECK_SROK_IMPORT_DOGOVOR", CommandType.StoredProcedure)
        tmpCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        tmpCmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        tmpCmd.Parameters.AddWithValue("@RESIDENT_ID", FrmContrSrokDogovor.ContrSrok_RESIDENT_ID)
        tmpCmd.Parameters.AddWithValue("@DOG_ID", FrmContrSrokDogovor.ContrSrok_DOG_ID)
        tmpCmd.Parameters.AddWithValue("@RASPRED", FrmContrSrokDogovor.ContrSrok_RASPRED)
        tmpCmd.Parameters.AddWithValue("@DATE_END_SROK", BCCAS.Convert.Date.FromString(FrmContrSrokDogovor.ContrSrok_DATE_END_SROK.Trim(), "dd.MM.yyyy"))


        Dim queryInfo As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(tmpCmd)
        If queryInfo.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", queryInfo.Error)
            rpt.Dispose() : Exit Sub
        End If
        queryInfo.DT.TableName = "CRP_CHECK_SROK_IMPORT_DOGOVOR"
        rpt.SetDataSource(queryInfo.DT)

        Select Case pTypePrint
            Case 0
                Viewer.ReportSource = rpt
            Case 1
                Try
                    rpt.PrintToPrinter(1, True, 1, 9999)
                Finally
                    rpt.Dispose()
                End Try
        End Select

    End Sub

    ''' <summary>
    ''' Export counterpart of Print_CONTRACT_SROK_IMPORT_PS. It reads the same FrmContrSrok fields,
    ''' so both methods report on the same selection, and only the procedure and report type differ.
    ''' </summary>
    Public Shared Sub Print_CONTRACT_SROK_EXPORT_PS(ByVal pTypePrint As Integer)
        Dim rpt As New Contr_Srok_EXPORT_PS()

        Dim tmpCmd As SqlClient.SqlCommand
        tmpCmd = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_CHECK_SROK_EXPORT_PS", CommandType.StoredProcedure)
        tmpCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        tmpCmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        tmpCmd.Parameters.AddWithValue("@RESIDENT_ID", FrmContrSrok.ContrSrok_RESIDENT_ID)
        tmpCmd.Parameters.AddWithValue("@PS_ID", FrmContrSrok.ContrSrok_PS_ID)
        tmpCmd.Parameters.AddWithValue("@RASPRED", FrmContrSrok.ContrSrok_RASPRED)
        tmpCmd.Parameters.AddWithValue("@DATE_END_SROK", BCCAS.Convert.Date.FromString(FrmContrSrok.ContrSrok_DATE_END_SROK.Trim(), "dd.MM.yyyy"))


        Dim queryInfo As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(tmpCmd)
        If queryInfo.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", queryInfo.Error)
            rpt.Dispose() : Exit Sub
        End If
        queryInfo.DT.TableName = "CRP_CHECK_SROK_EXPORT_PS"
        rpt.SetDataSource(queryInfo.DT)

        Select Case pTypePrint
            Case 0
                Viewer.ReportSource = rpt
            Case 1
                Try
                    rpt.PrintToPrinter(1, True, 1, 9999)
                Finally
                    rpt.Dispose()
                End Try
        End Select

    End Sub


    Public Shared Sub Print_CONTRACT_SROK_EXPORT(ByVal pTypePrint As Integer)
        Dim rpt As New Contr_Srok_EXPORT_Dogovor()

        Dim tmpCmd As SqlClient.SqlCommand
        tmpCmd = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_CHECK_SROK_EXPORT_DOGOVOR", CommandType.StoredProcedure)
        tmpCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        tmpCmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        tmpCmd.Parameters.AddWithValue("@RESIDENT_ID", FrmContrSrokDogovor.ContrSrok_RESIDENT_ID)
        tmpCmd.Parameters.AddWithValue("@DOG_ID", FrmContrSrokDogovor.ContrSrok_DOG_ID)
        tmpCmd.Parameters.AddWithValue("@RASPRED", FrmContrSrokDogovor.ContrSrok_RASPRED)
        tmpCmd.Parameters.AddWithValue("@DATE_END_SROK", BCCAS.Convert.Date.FromString(FrmContrSrokDogovor.ContrSrok_DATE_END_SROK.Trim(), "dd.MM.yyyy"))


        Dim queryInfo As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(tmpCmd)
        If queryInfo.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", queryInfo.Error)
            rpt.Dispose() : Exit Sub
        End If
        queryInfo.DT.TableName = "CRP_CHECK_SROK_EXPORT_DOGOVOR"
        rpt.SetDataSource(queryInfo.DT)

        Select Case pTypePrint
            Case 0
                Viewer.ReportSource = rpt
            Case 1
                Try
                    rpt.PrintToPrinter(1, True, 1, 9999)
                Finally
                    rpt.Dispose()
                End Try
        End Select

    End Sub

#End Region
#End Region

#Region "     -------------  СПРАВОЧНИКИ (новые)   -------------   "

    ''' <summary>
    ''' Fills CONFIRM_DOC_OTCHET from two queries over the same filters. The main rows come from
    ''' dbo.SPR_CONFIRM_SELECT_PD_OTCHET, and a totals table from dbo.OTCHET_SPR_CONFIRM_ITOGI feeds
    ''' a named subreport. Every string filter is optional: blank or whitespace-only text is sent as
    ''' DBNull.
    ''' </summary>
    Public Shared Sub Print_SPR_CONFIRM_PD_OTCHET(ByVal TypePrint As Integer, ByVal sRESIDENT_ID As String, ByVal sDOG_ID As String, ByVal sPS_ID As String, ByVal sKODD As String, ByVal sD_DOC_S As String, ByVal sD_DOC_PO As String, ByVal sVALP As String, _
                                                  ByVal sDIRECTION As String, ByVal sFLAG_NO_PS As String, ByVal sFLAG_NO_SPR As String, ByVal sGROUP_ID As String, ByVal PR1_DU As Boolean)

        Dim rpt As New CONFIRM_DOC_OTCHET
        Dim tmpCmd As SqlClient.SqlCommand
        tmpCmd = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_PD_OTCHET", CommandType.StoredProcedure)
        tmpCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        tmpCmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        ' Id and flag filters are converted with CType to Integer, so non-numeric text such as
        ' "12a" throws InvalidCastException before any query runs.
        If sRESIDENT_ID.Trim.Length = 0 Then tmpCmd.Parameters.AddWithValue("@RESIDENT_ID", System.DBNull.Value) Else tmpCmd.Parameters.AddWithValue("@RESIDENT_ID", CType(sRESIDENT_ID, Integer))
        If sGROUP_ID.Trim.Length = 0 Then tmpCmd.Parameters.AddWithValue("@GROUP_ID", System.DBNull.Value) Else tmpCmd.Parameters.AddWithValue("@GROUP_ID", CType(sGROUP_ID, Integer))
        If sDOG_ID.Trim.Length = 0 Then tmpCmd.Parameters.AddWithValue("@DOG_ID", System.DBNull.Value) Else tmpCmd.Parameters.AddWithValue("@DOG_ID", CType(sDOG_ID, Integer))
        If sPS_ID.Trim.Length = 0 Then tmpCmd.Parameters.AddWithValue("@PS_ID", System.DBNull.Value) Else tmpCmd.Parameters.AddWithValue("@PS_ID", CType(sPS_ID, Integer))
        ' A non-blank text filter is sent untrimmed: " 01" reaches the procedure as " 01", even
        ' though only the trimmed length decided it was not blank.
        tmpCmd.Parameters.AddWithValue("@KODD", IIf(sKODD.Trim.Length = 0, System.DBNull.Value, sKODD))
        ' Dates are parsed with dd.MM.yyyy. Only the blank test trims the text; the parse receives
        ' it as given.
        If sD_DOC_S.Trim.Length = 0 Then tmpCmd.Parameters.AddWithValue("@D_DOC_S", System.DBNull.Value) Else tmpCmd.Parameters.AddWithValue("@D_DOC_S", BCCAS.Convert.Date.FromString(sD_DOC_S, "dd.MM.yyyy"))
        If sD_DOC_PO.Trim.Length = 0 Then tmpCmd.Parameters.AddWithValue("@D_DOC_PO", System.DBNull.Value) Else tmpCmd.Parameters.AddWithValue("@D_DOC_PO", BCCAS.Convert.Date.FromString(sD_DOC_PO, "dd.MM.yyyy"))
        tmpCmd.Parameters.AddWithValue("@VALP", IIf(sVALP.Trim.Length = 0, System.DBNull.Value, sVALP))
        tmpCmd.Parameters.AddWithValue("@DIRECTION", IIf(sDIRECTION.Trim.Length = 0, System.DBNull.Value, sDIRECTION))
        If sFLAG_NO_PS.Trim.Length = 0 Then tmpCmd.Parameters.AddWithValue("@FLAG_NO_PS", System.DBNull.Value) Else tmpCmd.Parameters.AddWithValue("@FLAG_NO_PS", CType(sFLAG_NO_PS, Integer))
        If sFLAG_NO_SPR.Trim.Length = 0 Then tmpCmd.Parameters.AddWithValue("@FLAG_NO_SPR", System.DBNull.Value) Else tmpCmd.Parameters.AddWithValue("@FLAG_NO_SPR", CType(sFLAG_NO_SPR, Integer))
        ' True sends the marker "*" and False sends DBNull, so the procedure receives a string
        ' marker rather than a bit.
        tmpCmd.Parameters.AddWithValue("@PR1_DU", IIf(PR1_DU = True, "*", System.DBNull.Value))

        Dim queryInfo As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(tmpCmd)
        If queryInfo.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", queryInfo.Error)
            rpt.Dispose() : Exit Sub
        End If
        queryInfo.DT.TableName = "SPR_CONFIRM_SELECT_PD_OTCHET"
        rpt.SetDataSource(queryInfo.DT)

        Dim tmpCmd2 As SqlClient.SqlCommand
        ' The totals command repeats every filter of the main query so both describe the same
        ' rows; a filter added to one command needs adding to the other. It also sends
        ' @PR_NOT_CALC = "*", which the main query does not.
        tmpCmd2 = BCCAS.Current.Sql.NewSqlCommand("dbo.OTCHET_SPR_CONFIRM_ITOGI", CommandType.StoredProcedure)
        tmpCmd2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        tmpCmd2.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If sRESIDENT_ID.Trim.Length = 0 Then tmpCmd2.Parameters.AddWithValue("@RESIDENT_ID", System.DBNull.Value) Else tmpCmd2.Parameters.AddWithValue("@RESIDENT_ID", CType(sRESIDENT_ID, Integer))
        If sGROUP_ID.Trim.Length = 0 Then tmpCmd2.Parameters.AddWithValue("@GROUP_ID", System.DBNull.Value) Else tmpCmd2.Parameters.AddWithValue("@GROUP_ID", CType(sGROUP_ID, Integer))
        If sDOG_ID.Trim.Length = 0 Then tmpCmd2.Parameters.AddWithValue("@DOG_ID", System.DBNull.Value) Else tmpCmd2.Parameters.AddWithValue("@DOG_ID", CType(sDOG_ID, Integer))
        If sPS_ID.Trim.Length = 0 Then tmpCmd2.Parameters.AddWithValue("@PS_ID", System.DBNull.Value) Else tmpCmd2.Parameters.AddWithValue("@PS_ID", CType(sPS_ID, Integer))
        tmpCmd2.Parameters.AddWithValue("@KODD", IIf(sKODD.Trim.Length = 0, System.DBNull.Value, sKODD))
        If sD_DOC_S.Trim.Length = 0 Then tmpCmd2.Parameters.AddWithValue("@D_DOC_S", System.DBNull.Value) Else tmpCmd2.Parameters.AddWithValue("@D_DOC_S", BCCAS.Convert.Date.FromString(sD_DOC_S, "dd.MM.yyyy"))
        If sD_DOC_PO.Trim.Length = 0 Then tmpCmd2.Parameters.AddWithValue("@D_DOC_PO", System.DBNull.Value) Else tmpCmd2.Parameters.AddWithValue("@D_DOC_PO", BCCAS.Convert.Date.FromString(sD_DOC_PO, "dd.MM.yyyy"))
        tmpCmd2.Parameters.AddWithValue("@VALP", IIf(sVALP.Trim.Length = 0, System.DBNull.Value, sVALP))
        tmpCmd2.Parameters.AddWithValue("@DIRECTION", IIf(sDIRECTION.Trim.Length = 0, System.DBNull.Value, sDIRECTION))
        If sFLAG_NO_PS.Trim.Length = 0 Then tmpCmd2.Parameters.AddWithValue("@FLAG_NO_PS", System.DBNull.Value) Else tmpCmd2.Parameters.AddWithValue("@FLAG_NO_PS", CType(sFLAG_NO_PS, Integer))
        If sFLAG_NO_SPR.Trim.Length = 0 Then tmpCmd2.Parameters.AddWithValue("@FLAG_NO_SPR", System.DBNull.Value) Else tmpCmd2.Parameters.AddWithValue("@FLAG_NO_SPR", CType(sFLAG_NO_SPR, Integer))
        tmpCmd2.Parameters.AddWithValue("@PR1_DU", IIf(PR1_DU = True, "*", System.DBNull.Value))
        tmpCmd2.Parameters.AddWithValue("@PR_NOT_CALC", "*")

        Dim queryInfo2 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(tmpCmd2)
        If queryInfo2.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", queryInfo2.Error)
            ' By this point rpt already has its main data bound. It is still disposed, so nothing
            ' is shown or printed when only the totals query fails.
            rpt.Dispose() : Exit Sub
        End If
        queryInfo2.DT.TableName = "OTCHET_SPR_CONFIRM_ITOGI"

        Dim subRpt As ReportDocument
        ' The totals table is bound only to a subreport whose trimmed name equals this exact
        ' title. If no subreport has that name, the totals stay unbound and no error is raised.
        For Each subRpt In rpt.Subreports
            If subRpt.Name.Trim = "Итоги по списку подтверждающих документов" Then
                subRpt.SetDataSource(queryInfo2.DT)
            End If
        Next

        Select Case TypePrint
            Case 0
                Viewer.ReportSource = rpt
            Case 1
                Try
                    rpt.PrintToPrinter(1, True, 1, 9999)
                Finally
                    rpt.Dispose()
                End Try
        End Select


    End Sub

    ''' <summary>
    ''' Runs dbo.RESIDENTS_SELECT_OTCHET with the bank, the user's UID rather than NSet, and
    ''' REPORT_NAME, which is passed as given even when blank. The seven filter strings become
    ''' DBNull when blank or whitespace-only. pGroupsName is not sent to SQL; it only fills a
    ''' heading formula.
    ''' </summary>
    Public Shared Sub Print_RESIDENTS_REPORT(ByVal TypePrint As Integer, ByVal REPORT_NAME As String, ByVal pINN As String, ByVal pKPP As String, ByVal pOGRN As String, ByVal pKSTR As String, ByVal pPR_REZ As String, ByVal pTYPE As String, ByVal pTELEX As String, ByVal pGroupsName As String)

        Dim rpt As New RESIDENTS_REPORT
        Dim tmpCmd As SqlClient.SqlCommand
        tmpCmd = BCCAS.Current.Sql.NewSqlCommand("dbo.RESIDENTS_SELECT_OTCHET", CommandType.StoredProcedure)
        tmpCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        tmpCmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        tmpCmd.Parameters.AddWithValue("@REPORT_NAME", REPORT_NAME)
        tmpCmd.Parameters.AddWithValue("@INN", IIf(pINN.Trim.Length = 0, System.DBNull.Value, pINN))
        tmpCmd.Parameters.AddWithValue("@KPP", IIf(pKPP.Trim.Length = 0, System.DBNull.Value, pKPP))
        tmpCmd.Parameters.AddWithValue("@OGRN", IIf(pOGRN.Trim.Length = 0, System.DBNull.Value, pOGRN))
        tmpCmd.Parameters.AddWithValue("@KSTR", IIf(pKSTR.Trim.Length = 0, System.DBNull.Value, pKSTR))
        tmpCmd.Parameters.AddWithValue("@PR_REZ", IIf(pPR_REZ.Trim.Length = 0, System.DBNull.Value, pPR_REZ))
        tmpCmd.Parameters.AddWithValue("@TYPE", IIf(pTYPE.Trim.Length = 0, System.DBNull.Value, pTYPE))
        tmpCmd.Parameters.AddWithValue("@TELEX", IIf(pTELEX.Trim.Length = 0, System.DBNull.Value, pTELEX))

        Dim queryInfo As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(tmpCmd)
        If queryInfo.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", queryInfo.Error)
            rpt.Dispose() : Exit Sub
        End If
        queryInfo.DT.TableName = "RESIDENTS_SELECT_OTCHET"
        rpt.SetDataSource(queryInfo.DT)

        ' A formula's text must be a quoted string literal, so the caption is wrapped in single
        ' quotes and embedded apostrophes are doubled. For example, group name A'B gives 'Группа
        ' Клиентов Банка - A''B'. A null, empty or whitespace-only name gives '', an empty
        ' caption.
        rpt.DataDefinition.FormulaFields("Descr_Flags").Text = "'" & IIf(String.IsNullOrWhiteSpace(pGroupsName), "", "Группа Клиентов Банка - " & pGroupsName.Replace("'", "''")) & "'"

        Select Case TypePrint
            Case 0
                Viewer.ReportSource = rpt
            Case 1
                Try
                    rpt.PrintToPrinter(1, True, 1, 9999)
                Finally
                    rpt.Dispose()
                End Try
        End Select

    End Sub

#End Region

    ''' <summary>
    ''' Returns at once, so calling it leaves the report's connection info unchanged;
    ''' ChangeAdoNetXmlConnectionInfo below does the same.
    ''' </summary>
    Private Shared Sub ChangeODBCConnectionInfo(ByVal reportDocument As ReportDocument)

        Return
    End Sub

    Private Shared Sub ChangeAdoNetXmlConnectionInfo(ByVal reportDocument As ReportDocument)

        Return
    End Sub

    ''' <summary>
    ''' Points the shared Viewer at this form's CrystalReportViewer3. Because the field is shared,
    ''' it holds only the most recently loaded form's viewer, and every Print_ call with type 0
    ''' targets that one.
    ''' </summary>
    Private Sub FrmReportViewer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Viewer = CrystalReportViewer3
    End Sub

    ''' <summary>
    ''' Runs once the form is first displayed, after its size is known. Intersect clips the bounds
    ''' to the working area: a 1600×1000 window at 0,0 on a 1366×728 working area becomes 1366×728
    ''' at 0,0, while a window already inside keeps its bounds.
    ''' </summary>
    Private Sub FrmReportViewer_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The window, centred and scaled to the screen's font, is kept within the screen's working area.
        Bounds = Rectangle.Intersect(Bounds, Screen.GetWorkingArea(Me))
    End Sub
End Class

' Builds and outputs Crystal reports for the F664, F402 and contract debt/balance listings. Each
' routine runs a stored procedure through BCCAS.Current.Sql.NewSqlCommand and
' BCCAS.Security.Sql.ExecuteQuery, then renames the returned DataTable and binds it with
' SetDataSource. It then sets report parameters or formula text and either hands the report to the
' shared Viewer or sends it to the printer. Blank text filters become DBNull, and dates are parsed
' from the dd.MM.yyyy pattern. If a query fails, an error message is shown, the report document is
' disposed and the routine exits before anything reaches the Viewer.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the F664 comparison protocol for the bank selected in MDI.CurrentID and the current
    ''' user, and always displays it in the Viewer.
    ''' </summary>
    Public Shared Sub Print_PROTOCOL_COMPARE_F664()
        Dim Report = New F664_COMPARE_PROTOCOL
        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.F664_4_COMPARE_RESULTS_SELECT", CommandType.StoredProcedure)

        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)

        Dim m_info = BCCAS.Security.Sql.ExecuteQuery(cmd)

        ' On failure the new report is disposed before exiting, so the Viewer keeps whatever
        ' report it already showed.
        If m_info.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", m_info.Error, "")
            Report.Dispose() : Exit Sub
        End If
        ' The table is renamed to the procedure name without the schema prefix, which is the table
        ' name the report layout is bound to.
        m_info.DT.TableName = "F664_4_COMPARE_RESULTS_SELECT"
        Report.SetDataSource(m_info.DT)
        Viewer.ReportSource = Report
    End Sub

    ''' <summary>
    ''' The caller creates the report, and its concrete type picks the procedure. V types map to the
    ''' CALC_III procedures and VI types to CALC_IV. BN types map to the _BN variant and UN types to
    ''' the _UF variant. All string arguments must be non-Nothing, because Trim is called on each of
    ''' them.
    ''' </summary>
    Public Shared Sub Print_F664_3_DETAILS_V_VI(ByRef Report As ReportDocument, ByVal D_BEG As String, ByVal D_END As String, ByVal KODOP As String, ByVal sMonth As String, ByVal sYear As String, ByVal N_DEC As String)

        Dim pSql As String = ""

        If TypeOf Report Is F664_3_DETAILS_V_BN Then
            pSql = "dbo.F664_2_DETAILS_CALC_III_BN"
        ElseIf TypeOf Report Is F664_3_DETAILS_V_UN Then
            pSql = "dbo.F664_2_DETAILS_CALC_III_UF"
        ElseIf TypeOf Report Is F664_3_DETAILS_VI_BN Then
            pSql = "dbo.F664_2_DETAILS_CALC_IV_BN"
        ElseIf TypeOf Report Is F664_3_DETAILS_VI_UN Then
            pSql = "dbo.F664_2_DETAILS_CALC_IV_UF"
        End If

        Dim cmd = BCCAS.Current.Sql.NewSqlCommand(pSql, CommandType.StoredProcedure)

        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        ' A blank or whitespace-only date sends DBNull, which leaves that bound open. Otherwise
        ' the text is parsed as dd.MM.yyyy, so "31.03.2012" becomes 31 March 2012.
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

        ' IIf returns Object, so both DBNull and the untrimmed KODOP text fit the same parameter.
        ' Only the emptiness test uses the trimmed value.
        cmd.Parameters.AddWithValue("@KODOP", IIf(KODOP.Trim.Length = 0, DBNull.Value, KODOP))

        ' A non-blank N_DEC must be numeric text, because CInt throws on anything else before the
        ' query runs.
        If N_DEC.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@N_DEC", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@N_DEC", CInt(N_DEC))
        End If


        Dim m_info = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If m_info.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", m_info.Error, "")
            Report.Dispose() : Exit Sub
        End If
        ' Substring(4) drops the "dbo." prefix, so "dbo.F664_2_DETAILS_CALC_IV_UF" becomes table
        ' name "F664_2_DETAILS_CALC_IV_UF".
        m_info.DT.TableName = pSql.Substring(4, pSql.Length - 4)
        Report.SetDataSource(m_info.DT)

        ' Month, year and N_DEC go to the report as the original strings. An empty N_DEC is
        ' therefore shown as empty text, even though the query received DBNull.
        Report.SetParameterValue("MONTH", sMonth)
        Report.SetParameterValue("YEAR", sYear)
        Report.SetParameterValue("N_DEC", N_DEC)
        Viewer.ReportSource = Report
    End Sub

    Public Shared Sub Print_F664_3_DETAILS_I_II_III_IV(ByRef Report As ReportDocument, _
                                             ByVal D_BEG As String, ByVal D_END As String, ByVal KODOP As String, ByVal KOD_VAL As String, _
                                             ByVal sMonth As String, ByVal sYear As String, ByVal N_DEC As String, Optional ByVal D_BEG_PERIOD As String = "", Optional ByVal D_END_PERIOD As String = "")

        Dim pSql As String = ""

        If TypeOf Report Is F664_3_DETAILS_I Then
            pSql = "dbo.F664_2_DETAILS_CALC_I"
        ElseIf TypeOf Report Is F664_3_DETAILS_II Then
            pSql = "dbo.F664_2_DETAILS_CALC_II"
        ElseIf TypeOf Report Is F664_3_DETAILS_III Then
            pSql = "dbo.F664_4_DETAILS_CALC_III"
        ElseIf TypeOf Report Is F664_3_DETAILS_IV Then
            pSql = "dbo.F664_4_DETAILS_CALC_IV"
        End If

        Dim cmd = BCCAS.Current.Sql.NewSqlCommand(pSql, CommandType.StoredProcedure)

        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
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

        ' The currency argument is sent under the procedure's parameter name @KVAL, with blank
        ' text becoming DBNull.
        cmd.Parameters.AddWithValue("@KVAL", IIf(KOD_VAL.Trim.Length = 0, DBNull.Value, KOD_VAL))
        cmd.Parameters.AddWithValue("@KODOP", IIf(KODOP.Trim.Length = 0, DBNull.Value, KODOP))

        If N_DEC.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@N_DEC", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@N_DEC", CInt(N_DEC))
        End If


        Dim m_info = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If m_info.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", m_info.Error, "")
            Report.Dispose() : Exit Sub
        End If
        m_info.DT.TableName = pSql.Substring(4, pSql.Length - 4)
        Report.SetDataSource(m_info.DT)

        Report.SetParameterValue("MONTH", sMonth)
        Report.SetParameterValue("YEAR", sYear)
        Report.SetParameterValue("N_DEC", N_DEC)
        ' The period strings only reach the report parameters, not the query. When the caller
        ' omits them, they are empty strings.
        Report.SetParameterValue("D_BEG_PERIOD", D_BEG_PERIOD)
        Report.SetParameterValue("D_END_PERIOD", D_END_PERIOD)

        Viewer.ReportSource = Report
    End Sub


    ''' <summary>
    ''' Fills the F402 detail report from two queries. F402_DETAILS_CALC feeds the main report, and
    ''' F402_DETAILS_CALC_R2 feeds the subreport named "Раздел 2".
    ''' </summary>
    Public Shared Sub Print_F402_DETAILS(ByRef Report As ReportDocument, ByVal BANK_ID As String, ByVal D_BEG As String, ByVal D_END As String, ByVal VID_USLUG As String, ByVal KOD_VAL As String, ByVal sMonth As String, ByVal sYear As String, ByVal sNAMEB As String, ByVal sREGNB As String, ByVal F402_KODOP As String, ByVal sDate As String)

        ' Section16 is shown for a quarter-end month from 01.01.2012 onward, or for any month from
        ' 01.01.2013 onward. For example, sDate 15.05.2012 with sMonth "05" suppresses it, sMonth
        ' "06" shows it, and any 2013 month shows it. VB's And/Or here evaluate every operand.
        If (Common.FormatDateForEqual(sDate) >= Common.FormatDateForEqual("01.01.2012") And (sMonth = "03" Or sMonth = "06" Or sMonth = "09" Or sMonth = "12")) Or Common.FormatDateForEqual(sDate) >= Common.FormatDateForEqual("01.01.2013") Then
            ' CObj makes the Section16 access late-bound, so it is resolved at run time against
            ' the concrete report class passed in.
            CObj(Report).Section16.SectionFormat.EnableSuppress = False
        Else
            CObj(Report).Section16.SectionFormat.EnableSuppress = True
        End If


        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.F402_DETAILS_CALC", CommandType.StoredProcedure)

        ' The main query takes the bank from the BANK_ID argument, so that argument must be
        ' numeric text for CInt. The second-section query instead uses MDI.CurrentID.BANK_ID.
        cmd.Parameters.AddWithValue("@BANK_ID", CInt(BANK_ID))
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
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

        cmd.Parameters.AddWithValue("@VID_USLUG", IIf(VID_USLUG.Trim.Length = 0, DBNull.Value, VID_USLUG))
        cmd.Parameters.AddWithValue("@KOD_VAL", IIf(KOD_VAL.Trim.Length = 0, DBNull.Value, KOD_VAL))

        Dim m_info = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If m_info.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", m_info.Error, "")
            Report.Dispose() : Exit Sub
        End If
        m_info.DT.TableName = "F402_DETAILS_CALC"
        ' The main data is bound before the second query runs. If that second query fails, the
        ' whole report is still disposed and nothing is displayed.
        Report.SetDataSource(m_info.DT)

        Dim cmdR2 = BCCAS.Current.Sql.NewSqlCommand("dbo.F402_DETAILS_CALC_R2", CommandType.StoredProcedure)

        cmdR2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdR2.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        If D_BEG.Trim.Length = 0 Then
            cmdR2.Parameters.AddWithValue("@D_BEG", DBNull.Value)
        Else
            cmdR2.Parameters.AddWithValue("@D_BEG", BCCAS.Convert.Date.FromString(D_BEG, "dd.MM.yyyy"))
        End If

        If D_END.Trim.Length = 0 Then
            cmdR2.Parameters.AddWithValue("@D_END", DBNull.Value)
        Else
            cmdR2.Parameters.AddWithValue("@D_END", BCCAS.Convert.Date.FromString(D_END, "dd.MM.yyyy"))
        End If

        ' The section 2 query is filtered by F402_KODOP and currency. It takes no service-type
        ' filter, unlike the main query.
        cmdR2.Parameters.AddWithValue("@F402_KODOP", IIf(F402_KODOP.Trim.Length = 0, DBNull.Value, F402_KODOP))
        cmdR2.Parameters.AddWithValue("@KOD_VAL", IIf(KOD_VAL.Trim.Length = 0, DBNull.Value, KOD_VAL))

        Dim mr2_info = BCCAS.Security.Sql.ExecuteQuery(cmdR2)
        If mr2_info.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", mr2_info.Error, "")
            Report.Dispose() : Exit Sub
        End If
        mr2_info.DT.TableName = "F402_DETAILS_CALC_R2"

        ' Only subreports whose trimmed name equals "Раздел 2" receive the section 2 table. If no
        ' name matches, that data is not bound anywhere.
        For Each SubRep As ReportDocument In Report.Subreports
            If SubRep.Name.Trim = "Раздел 2" Then
                SubRep.SetDataSource(mr2_info.DT)
            End If
        Next

        ' These parameters are set after both data sources are bound, and the Viewer assignment
        ' comes last.
        Report.SetParameterValue("MONTH", sMonth)
        Report.SetParameterValue("YEAR", sYear)
        Report.SetParameterValue("NAMEB", sNAMEB)
        Report.SetParameterValue("REGNB", sREGNB)

        Viewer.ReportSource = Report
    End Sub

    ''' <summary>
    ''' TypePrint 0 displays the check report in the Viewer, and 1 prints it directly. Any other
    ''' value binds the data but does nothing further with it.
    ''' </summary>
    Public Shared Sub Print_F402_CHECK_FILL_NOT_NULL_FIELDS(ByVal TypePrint As Integer, ByVal sYear As String, ByVal sMonth As String, ByVal BANK_ID As String)
        Dim Report = New F402_CHECK_FILL_NOT_NULL_FIELDS
        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.F402_CHECK_FILL_NOT_NULL_FIELDS", CommandType.StoredProcedure)

        ' A blank BANK_ID sends DBNull instead of a bank number.
        If BANK_ID.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@BANK_ID", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@BANK_ID", CInt(BANK_ID))
        End If
        ' Year and month are passed to the procedure as strings, not converted.
        cmd.Parameters.AddWithValue("@YEAR", sYear)
        cmd.Parameters.AddWithValue("@MONTH", sMonth)
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)

        Dim m_info = BCCAS.Security.Sql.ExecuteQuery(cmd)

        If m_info.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", m_info.Error, "")
            Report.Dispose() : Exit Sub
        End If
        m_info.DT.TableName = "F402_CHECK_FILL_NOT_NULL_FIELDS"
        Report.SetDataSource(m_info.DT)

        Select Case TypePrint
            Case 0
                Viewer.ReportSource = Report
            Case 1
                Try
                    ' Prints one collated copy of pages 1 through 9999. The Finally block disposes
                    ' the report whether or not printing throws.
                    Report.PrintToPrinter(1, True, 1, 9999)
                Finally
                    Report.Dispose()
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Lists contracts filtered by group, residency, contract, counterparty type, obligation end
    ''' range and principal-debt condition, as of the calculation date. Heading formulas then
    ''' describe the chosen filters.
    ''' </summary>
    Public Shared Sub Print_DOGOVOR_ZADOL(ByVal pTypePrint As Int32, ByVal sGROUP_ID As String, ByVal sRESIDENT_ID As String, _
                                          ByVal sDOG_ID As String, ByVal sVID_KONTR As String, ByVal sD_END_BEG As String, ByVal sD_END_END As String, ByVal sD_CALC As String, ByVal sZADOL_VALUE As String, ByVal sPR_NO_PS As String)

        Dim Report = New DOGOVOR_ZADOL
        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_LIST_ZADOL", CommandType.StoredProcedure)

        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        If sGROUP_ID.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@GROUP_ID", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@GROUP_ID", CInt(sGROUP_ID))
        End If

        If sRESIDENT_ID.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@RESIDENT_ID", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(sRESIDENT_ID))
        End If

        ' Contract id, calculation date and debt code have no blank handling. They must hold valid
        ' numeric or dd.MM.yyyy text, or the conversion throws.
        cmd.Parameters.AddWithValue("@DOG_ID", CInt(sDOG_ID))
        cmd.Parameters.AddWithValue("@VID_KONTR", sVID_KONTR)

        If sD_END_BEG.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_END_BEG", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_END_BEG", BCCAS.Convert.Date.FromString(sD_END_BEG, "dd.MM.yyyy"))
        End If

        If sD_END_END.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_END_END", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_END_END", BCCAS.Convert.Date.FromString(sD_END_END, "dd.MM.yyyy"))
        End If

        cmd.Parameters.AddWithValue("@D_CALC", BCCAS.Convert.Date.FromString(sD_CALC, "dd.MM.yyyy"))
        cmd.Parameters.AddWithValue("@ZADOL_VALUE", CInt(sZADOL_VALUE))
        ' A blank value sends DBNull. Otherwise the value is sent trimmed.
        If sPR_NO_PS.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@NO_PS", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@NO_PS", sPR_NO_PS.Trim)
        End If
        ' The current user's NSet is passed so the procedure can apply it to the result.
        cmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)

        Dim m_info = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If m_info.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", m_info.Error, "")
            Report.Dispose() : Exit Sub
        End If
        m_info.DT.TableName = "DOGOVOR_LIST_ZADOL"

        Report.SetDataSource(m_info.DT)

        ' Formula text is wrapped in single quotes so the formula evaluates to a string literal.
        ' For example, sD_CALC "01.04.2013" yields the heading text ending in "01.04.2013".
        Report.DataDefinition.FormulaFields.Item("txtDATE_CALC").Text = "'Расчёты выполнены по состоянию на   " + sD_CALC + "'"

        ' The four branches cover every blank/non-blank pair of the end-date bounds. Both blank
        ' gives empty text. Only an end of "30.06.2013" gives the "по 30.06.2013" form.
        If sD_END_BEG.Trim.Length = 0 And sD_END_END.Trim.Length = 0 Then
            Report.DataDefinition.FormulaFields.Item("txtDATE_END_S_PO").Text = ""
        ElseIf sD_END_BEG.Trim.Length > 0 And sD_END_END.Trim.Length = 0 Then
            Report.DataDefinition.FormulaFields.Item("txtDATE_END_S_PO").Text = "'Дата завершения исполнения обязательств  c   " + sD_END_BEG + "'"
        ElseIf sD_END_BEG.Trim.Length = 0 And sD_END_END.Trim.Length > 0 Then
            Report.DataDefinition.FormulaFields.Item("txtDATE_END_S_PO").Text = "'Дата завершения исполнения обязательств  по   " + sD_END_END + "'"
        ElseIf sD_END_BEG.Trim.Length > 0 And sD_END_END.Trim.Length > 0 Then
            Report.DataDefinition.FormulaFields.Item("txtDATE_END_S_PO").Text = "'Дата завершения исполнения обязательств  c   " + sD_END_BEG + "  по   " + sD_END_END + "'"
        End If

        ' Codes "1" to "4" select the zero, non-zero, positive or negative debt caption, and
        ' anything else leaves the caption empty. This compares strings, so " 1" passes CInt above
        ' as 1 but still gets no caption here.
        If sZADOL_VALUE = "1" Then
            Report.DataDefinition.FormulaFields.Item("txtSUM_ZADOL").Text = "'Задолженность по основному долгу нулевая'"
        ElseIf sZADOL_VALUE = "2" Then
            Report.DataDefinition.FormulaFields.Item("txtSUM_ZADOL").Text = "'Задолженность по основному долгу не нулевая'"
        ElseIf sZADOL_VALUE = "3" Then
            Report.DataDefinition.FormulaFields.Item("txtSUM_ZADOL").Text = "'Задолженность по основному долгу положительная'"
        ElseIf sZADOL_VALUE = "4" Then
            Report.DataDefinition.FormulaFields.Item("txtSUM_ZADOL").Text = "'Задолженность по основному долгу отрицательная'"
        Else
            Report.DataDefinition.FormulaFields.Item("txtSUM_ZADOL").Text = ""
        End If

        ' Display-versus-print handling matches the check report: 0 shows it, and 1 prints pages
        ' 1–9999 once and then disposes it.
        Select Case pTypePrint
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


    Public Shared Sub Print_DOGOVOR_SALDO(ByVal pTypePrint As Int32, ByVal sGROUP_ID As String, ByVal sRESIDENT_ID As String, _
                                          ByVal sDOG_ID As String, ByVal sVID_KONTR As String, ByVal sD_END_BEG As String, ByVal sD_END_END As String, ByVal sD_CALC As String, ByVal sSALDO_VALUE As String, ByVal sPR_NO_PS As String)

        Dim Report = New DOGOVOR_SALDO

        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_LIST_SALDO", CommandType.StoredProcedure)

        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        If sGROUP_ID.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@GROUP_ID", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@GROUP_ID", CInt(sGROUP_ID))
        End If

        If sRESIDENT_ID.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@RESIDENT_ID", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(sRESIDENT_ID))
        End If

        cmd.Parameters.AddWithValue("@DOG_ID", CInt(sDOG_ID))
        cmd.Parameters.AddWithValue("@VID_KONTR", sVID_KONTR)

        If sD_END_BEG.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_END_BEG", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_END_BEG", BCCAS.Convert.Date.FromString(sD_END_BEG, "dd.MM.yyyy"))
        End If

        If sD_END_END.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_END_END", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_END_END", BCCAS.Convert.Date.FromString(sD_END_END, "dd.MM.yyyy"))
        End If

        cmd.Parameters.AddWithValue("@D_CALC", BCCAS.Convert.Date.FromString(sD_CALC, "dd.MM.yyyy"))
        ' sSALDO_VALUE must be numeric text, because CInt throws on a blank or non-numeric value.
        cmd.Parameters.AddWithValue("@SALDO_VALUE", CInt(sSALDO_VALUE))
        If sPR_NO_PS.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@NO_PS", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@NO_PS", sPR_NO_PS.Trim)
        End If
        cmd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)

        Dim m_info = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If m_info.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", m_info.Error, "")
            Report.Dispose() : Exit Sub
        End If
        m_info.DT.TableName = "DOGOVOR_LIST_SALDO"

        Report.SetDataSource(m_info.DT)

        Report.DataDefinition.FormulaFields.Item("txtDATE_CALC").Text = "'Расчёты выполнены по состоянию на   " + sD_CALC + "'"

        ' Same four-way end-date heading logic as the debt listing. For example, start
        ' "01.01.2013" with a blank end gives the "c 01.01.2013" form.
        If sD_END_BEG.Trim.Length = 0 And sD_END_END.Trim.Length = 0 Then
            Report.DataDefinition.FormulaFields.Item("txtDATE_END_S_PO").Text = ""
        ElseIf sD_END_BEG.Trim.Length > 0 And sD_END_END.Trim.Length = 0 Then
            Report.DataDefinition.FormulaFields.Item("txtDATE_END_S_PO").Text = "'Дата завершения исполнения обязательств  c   " + sD_END_BEG + "'"
        ElseIf sD_END_BEG.Trim.Length = 0 And sD_END_END.Trim.Length > 0 Then
            Report.DataDefinition.FormulaFields.Item("txtDATE_END_S_PO").Text = "'Дата завершения исполнения обязательств  по   " + sD_END_END + "'"
        ElseIf sD_END_BEG.Trim.Length > 0 And sD_END_END.Trim.Length > 0 Then
            Report.DataDefinition.FormulaFields.Item("txtDATE_END_S_PO").Text = "'Дата завершения исполнения обязательств  c   " + sD_END_BEG + "  по   " + sD_END_END + "'"
        End If

        ' Codes "1" to "4" select the zero, non-zero, positive or negative balance caption by
        ' exact string match, and any other value gives empty text.
        If sSALDO_VALUE = "1" Then
            Report.DataDefinition.FormulaFields.Item("txtSUM_SALDO").Text = "'Сальдо расчётов нулевое'"
        ElseIf sSALDO_VALUE = "2" Then
            Report.DataDefinition.FormulaFields.Item("txtSUM_SALDO").Text = "'Сальдо расчётов не нулевое'"
        ElseIf sSALDO_VALUE = "3" Then
            Report.DataDefinition.FormulaFields.Item("txtSUM_SALDO").Text = "'Сальдо расчётов положительное'"
        ElseIf sSALDO_VALUE = "4" Then
            Report.DataDefinition.FormulaFields.Item("txtSUM_SALDO").Text = "'Сальдо расчётов отрицательное'"
        Else
            Report.DataDefinition.FormulaFields.Item("txtSUM_SALDO").Text = ""
        End If

        ' Mode 0 leaves the report in the Viewer. Mode 1 prints it and disposes it even if
        ' printing fails.
        Select Case pTypePrint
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

End Class

' Builds Crystal warning reports on bank clients, then shows or prints them, with one shared
' method per report class. Each method runs in the same order: it fills a stored-procedure command
' from its arguments, sending blank or zero filters as database NULL, runs the query and renames
' the returned table. It then binds that table to a new report object and writes readable filter
' captions into the report before output. The bank id and the user's NSet come from session state,
' not from arguments. A failed query shows an error and disposes the report before anything is
' bound.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the WARN_181_8_8 query. String filters that are blank after trimming become NULL,
    ''' non-blank ids go through CInt, and a negative day count means no limit. The caption
    ''' arguments pGROUP, pRESIDENT and pUK only affect the printed header, not the query. TypePrint
    ''' 0 hands the report to Viewer for preview, and 1 prints it and then disposes it.
    ''' </summary>
    Public Shared Sub Print_WARN_181_8_8( _
                ByVal TypePrint As Integer, _
                ByVal pRESIDENT_ID As String, _
                ByVal pPS_ID As String, _
                ByVal pD_DOC_C As String, _
                ByVal pD_DOC_PO As String, _
                ByVal pDAYS_BEFORE_SROK As Integer, _
                ByVal pGROUP_ID As String, _
                ByVal pPR_SUM_C As Integer, _
                ByVal pPR_EXIST_PD4 As Integer, _
                ByVal pPR_SUM_KR As Integer, _
                ByVal pGROUP As String, _
                ByVal pRESIDENT As String, _
                ByVal pUK As String)

        ' This method owns the report object until it is given to Viewer, or disposed after
        ' printing or after a failed query.
        Dim CrpObj As New WARN_181_8_8
        Dim Comm As SqlClient.SqlCommand
        Dim QI As BCCAS.Security.ExecuteQueryInfo

        ' формирование  
        Comm = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_WARNING_181_8_8", CommandType.StoredProcedure)
        ' BANK_ID and NSet come from the current session, so every run is limited to the signed-in
        ' bank and user set.
        Comm.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)

        ' Trimming first means an all-spaces id counts as empty and is sent as NULL. Non-numeric
        ' text reaches CInt and throws InvalidCastException.
        If pRESIDENT_ID.Trim.Length = 0 Then
            Comm.Parameters.AddWithValue("@RESIDENT_ID", DBNull.Value)
        Else
            Comm.Parameters.AddWithValue("@RESIDENT_ID", CInt(pRESIDENT_ID.Trim))
        End If
        If pPS_ID.Trim.Length = 0 Then
            Comm.Parameters.AddWithValue("@PS_ID", DBNull.Value)
        Else
            Comm.Parameters.AddWithValue("@PS_ID", CInt(pPS_ID.Trim))
        End If

        Comm.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)

        ' The "from" date argument is sent as @D_DOC_S. Both dates must be in day.month.year form
        ' with a two-digit day and month, as the format string requires.
        If pD_DOC_C.Trim.Length = 0 Then
            Comm.Parameters.AddWithValue("@D_DOC_S", DBNull.Value)
        Else
            Comm.Parameters.AddWithValue("@D_DOC_S", BCCAS.Convert.Date.FromString(pD_DOC_C, "dd.MM.yyyy"))
        End If
        If pD_DOC_PO.Trim.Length = 0 Then
            Comm.Parameters.AddWithValue("@D_DOC_PO", DBNull.Value)
        Else
            Comm.Parameters.AddWithValue("@D_DOC_PO", BCCAS.Convert.Date.FromString(pD_DOC_PO, "dd.MM.yyyy"))
        End If

        ' IIf returns Object, so the parameter gets either DBNull or the boxed Integer. Zero is
        ' sent as 0, not NULL, because it carries its own caption below.
        Comm.Parameters.AddWithValue("@DAYS_BEFORE_SROK", IIf(pDAYS_BEFORE_SROK < 0, DBNull.Value, pDAYS_BEFORE_SROK))

        If pGROUP_ID.Trim.Length = 0 Then
            Comm.Parameters.AddWithValue("@GROUP_ID", DBNull.Value)
        Else
            Comm.Parameters.AddWithValue("@GROUP_ID", CInt(pGROUP_ID.Trim))
        End If

        ' These three flags are sent as given, with no NULL mapping. Only a value of exactly 1
        ' adds a caption further down.
        Comm.Parameters.AddWithValue("@PR_SUM_C", CInt(pPR_SUM_C))
        Comm.Parameters.AddWithValue("@PR_EXIST_PD4", CInt(pPR_EXIST_PD4))
        Comm.Parameters.AddWithValue("@PR_SUM_KR", CInt(pPR_SUM_KR))

        ' получение данных
        QI = BCCAS.Security.Sql.ExecuteQuery(Comm)
        ' On failure nothing is bound: the error is shown, the report is released and the method
        ' returns.
        If QI.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then BCCAS.Message.Error("Ошибка при формировании отчёта.", QI.Error, "") : CrpObj.Dispose() : Exit Sub
        ' The table is renamed after the procedure before binding, so the report receives it under
        ' that name.
        QI.DT.TableName = "CRP_WARNING_181_8_8"

        ' передача данных в отчёт
        Call CrpObj.SetDataSource(QI.DT)

        Dim s As String = ""
        ' Either date alone gives a partial caption; for example, only a "to" date gives Дата
        ' документа по followed by the quoted value. The untrimmed argument text is what gets
        ' quoted. With both dates empty, the parameter is set to an empty string, so it is still
        ' supplied.
        If pD_DOC_C.Trim.Length > 0 Or pD_DOC_PO.Trim.Length > 0 Then
            s = "Дата документа"
            If pD_DOC_C.Trim.Length > 0 Then s = s & " с """ & pD_DOC_C & """"
            If pD_DOC_PO.Trim.Length > 0 Then s = s & " по """ & pD_DOC_PO & """"
        End If
        CrpObj.SetParameterValue("Descr_D_DOC", s)

        s = ""
        ' There are three cases. A positive value gives a "no more than N days left" caption, zero
        ' says the control date has already come, and a negative value (sent as NULL above) leaves
        ' the caption empty.
        If pDAYS_BEFORE_SROK > 0 Then s = "Осталось дней до наступления контрольного срока не более """ & pDAYS_BEFORE_SROK.ToString & """"
        If pDAYS_BEFORE_SROK = 0 Then s = "Контрольный срок уже наступил"
        CrpObj.SetParameterValue("Descr_DAYS_BEFORE_SROK", s)

        s = ""
        ' Any flag value other than 1, including 0, leaves the caption empty but still sets the
        ' parameter.
        If pPR_SUM_C = 1 Then s = "Cумма авансовых платежей превышает сумму ПД с признаком поставки ""3"""
        CrpObj.SetParameterValue("Descr_PR_SUM_C", s)

        s = ""
        If pPR_EXIST_PD4 = 1 Then s = "Есть ПД с признаком поставки ""4"""
        CrpObj.SetParameterValue("Descr_PR_EXIST_PD4", s)

        s = ""
        If pPR_SUM_KR = 1 Then s = "Сумма ПД с признаком поставки ""1"" превышает сумму платежей с кодом валютной операции ""10100"""
        CrpObj.SetParameterValue("Descr_PR_SUM_KR", s)

        s = ""
        ' Name filters are checked by Length without trimming, so a string of spaces still yields
        ' a caption.
        If pGROUP.Length > 0 Then s = "Группа Клиентов Банка """ & pGROUP & """"
        CrpObj.SetParameterValue("Descr_GROUP", s)

        s = ""
        If pRESIDENT.Length > 0 Then s = "Клиент Банка """ & pRESIDENT & """"
        CrpObj.SetParameterValue("Descr_RESIDENT", s)

        s = ""
        If pUK.Length > 0 Then s = "УК """ & pUK & """"
        CrpObj.SetParameterValue("Descr_UK", s)

        ' вывод предварительного просмотра или на печать
        Select Case TypePrint
            ' A TypePrint other than 0 or 1 matches neither case, and nothing is shown or printed.
            Case 0
                ' The report is not disposed in this branch because Viewer keeps using it as its
                ' source.
                Viewer.ReportSource = CrpObj
            Case 1
                Try
                    ' Prints one collated copy of pages 1 to 9999. Finally disposes the report
                    ' whether or not printing throws.
                    CrpObj.PrintToPrinter(1, True, 1, 9999)
                Finally
                    CrpObj.Dispose()
                End Try
        End Select

    End Sub

    ''' <summary>
    ''' Runs the WARN_173_19_1_3_OSN query. The integer filters use 0 to mean "not set", which
    ''' becomes NULL, except the expected-date day count, where a negative value means "not set".
    ''' Captions go into formula fields rather than report parameters. Output handling matches the
    ''' method above.
    ''' </summary>
    Public Shared Sub Print_WARN_173_19_1_3_OSN(ByVal TypePrint As Integer, ByVal pGROUP_ID As Integer, ByVal pRESIDENT_ID As Integer, ByVal pDAYS_BEFORE_S As Integer, ByVal pDAYS_BEFORE_PO As Integer, ByVal pDAYS_BEFORE_D_OZHID As Integer, ByVal pPS_ID As Integer, ByVal pPR_NOT_SHOW_IV_VBK As Integer, ByVal pPR_END_SAN_PERIOD As Integer)
        Dim CrpObj As New WARN_173_19_1_3_OSN
        Dim Comm As SqlClient.SqlCommand
        Dim QI As BCCAS.Security.ExecuteQueryInfo
        Dim pv As ParameterValues = New ParameterValues()
        Dim dpv As ParameterDiscreteValue = New ParameterDiscreteValue()


        ' формирование  
        Comm = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_WARNING_173_19_1_3_OSN", CommandType.StoredProcedure)
        Comm.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)

        ' An id of 0 means no filter, so the procedure receives NULL for that column.
        Comm.Parameters.AddWithValue("@GROUP_ID", IIf(pGROUP_ID = 0, DBNull.Value, pGROUP_ID))
        Comm.Parameters.AddWithValue("@RESIDENT_ID", IIf(pRESIDENT_ID = 0, DBNull.Value, pRESIDENT_ID))
        Comm.Parameters.AddWithValue("@PS_ID", IIf(pPS_ID = 0, DBNull.Value, pPS_ID))
        Comm.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)

        ' For example, S = 5 with PO = 0 sends @DAYS_BEFORE_S = 5 and @DAYS_BEFORE_PO = NULL, so
        ' only the lower bound applies.
        Comm.Parameters.AddWithValue("@DAYS_BEFORE_S", IIf(pDAYS_BEFORE_S = 0, DBNull.Value, pDAYS_BEFORE_S))
        Comm.Parameters.AddWithValue("@DAYS_BEFORE_PO", IIf(pDAYS_BEFORE_PO = 0, DBNull.Value, pDAYS_BEFORE_PO))
        ' Here 0 is a real value sent to the procedure, while a negative argument becomes NULL.
        ' The caption below appears only for values above 0.
        Comm.Parameters.AddWithValue("@DAYS_BEFORE_D_OZHID", IIf(pDAYS_BEFORE_D_OZHID < 0, DBNull.Value, pDAYS_BEFORE_D_OZHID))

        ' The last argument is sent under the name @PR_NOT_SHOW_END_SAN_PERIOD.
        Comm.Parameters.AddWithValue("@PR_NOT_SHOW_IV_VBK", IIf(pPR_NOT_SHOW_IV_VBK = 0, DBNull.Value, pPR_NOT_SHOW_IV_VBK))
        Comm.Parameters.AddWithValue("@PR_NOT_SHOW_END_SAN_PERIOD", IIf(pPR_END_SAN_PERIOD = 0, DBNull.Value, pPR_END_SAN_PERIOD))

        ' получение данных
        QI = BCCAS.Security.Sql.ExecuteQuery(Comm)
        ' On the error path the report is released before returning, and no formula field is
        ' touched.
        If QI.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then BCCAS.Message.Error("Ошибка при формировании отчёта.", QI.Error, "") : CrpObj.Dispose() : Exit Sub
        QI.DT.TableName = "CRP_WARNING_173_19_1_3_OSN"

        ' передача данных в отчёт
        CrpObj.SetDataSource(QI.DT)

        Dim s As String = ""
        ' Worked cases: S = 5 and PO = 30 give the text followed by "от 5 до 30"; S = 0 and PO =
        ' 30 give only "до 30"; both at 0 give an empty caption.
        If pDAYS_BEFORE_S > 0 Or pDAYS_BEFORE_PO > 0 Then
            s = "Количество дней до предполагаемой даты выявления нарушения"
            If pDAYS_BEFORE_S > 0 Then s = s & " от " & pDAYS_BEFORE_S.ToString
            If pDAYS_BEFORE_PO > 0 Then s = s & " до " & pDAYS_BEFORE_PO.ToString
        End If
        ' The text is wrapped in single quotes so the formula field evaluates to a string literal.
        ' An empty s still yields a valid empty-string formula.
        CrpObj.DataDefinition.FormulaFields("Descr_Flags").Text = "'" + s + "'"

        s = ""
        If pDAYS_BEFORE_D_OZHID > 0 Then s = "Осталось дней до наступления ожидаемого срока не более " & pDAYS_BEFORE_D_OZHID.ToString()
        CrpObj.DataDefinition.FormulaFields("Descr_Flags2").Text = "'" + s + "'"

        ' вывод предварительного просмотра или на печать
        Select Case TypePrint
            Case 0
                ' Viewer keeps the report as its source, so it stays undisposed here.
                Viewer.ReportSource = CrpObj
            Case 1
                Try
                    ' Same print call as the other methods; disposal in Finally also runs if
                    ' PrintToPrinter throws.
                    CrpObj.PrintToPrinter(1, True, 1, 9999)
                Finally
                    CrpObj.Dispose()
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Same flow, filter mapping and captions as the OSN method, but runs the PROC procedure
    ''' against the WARN_173_19_1_3_PROC report.
    ''' </summary>
    Public Shared Sub Print_WARN_173_19_1_3_PROC(ByVal TypePrint As Integer, ByVal pGROUP_ID As Integer, ByVal pRESIDENT_ID As Integer, ByVal pDAYS_BEFORE_S As Integer, ByVal pDAYS_BEFORE_PO As Integer, ByVal pDAYS_BEFORE_D_OZHID As Integer, ByVal pPS_ID As Integer, ByVal pPR_NOT_SHOW_IV_VBK As Integer, ByVal pPR_END_SAN_PERIOD As Integer)
        Dim CrpObj As New WARN_173_19_1_3_PROC
        Dim Comm As SqlClient.SqlCommand
        Dim QI As BCCAS.Security.ExecuteQueryInfo

        ' формирование  
        Comm = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_WARNING_173_19_1_3_PROC", CommandType.StoredProcedure)
        Comm.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)

        Comm.Parameters.AddWithValue("@GROUP_ID", IIf(pGROUP_ID = 0, DBNull.Value, pGROUP_ID))
        Comm.Parameters.AddWithValue("@RESIDENT_ID", IIf(pRESIDENT_ID = 0, DBNull.Value, pRESIDENT_ID))
        Comm.Parameters.AddWithValue("@PS_ID", IIf(pPS_ID = 0, DBNull.Value, pPS_ID))
        Comm.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)

        Comm.Parameters.AddWithValue("@DAYS_BEFORE_S", IIf(pDAYS_BEFORE_S = 0, DBNull.Value, pDAYS_BEFORE_S))
        Comm.Parameters.AddWithValue("@DAYS_BEFORE_PO", IIf(pDAYS_BEFORE_PO = 0, DBNull.Value, pDAYS_BEFORE_PO))
        ' A negative day count means no limit, and 0 passes through as a value, as in the OSN
        ' method.
        Comm.Parameters.AddWithValue("@DAYS_BEFORE_D_OZHID", IIf(pDAYS_BEFORE_D_OZHID < 0, DBNull.Value, pDAYS_BEFORE_D_OZHID))

        Comm.Parameters.AddWithValue("@PR_NOT_SHOW_IV_VBK", IIf(pPR_NOT_SHOW_IV_VBK = 0, DBNull.Value, pPR_NOT_SHOW_IV_VBK))
        Comm.Parameters.AddWithValue("@PR_NOT_SHOW_END_SAN_PERIOD", IIf(pPR_END_SAN_PERIOD = 0, DBNull.Value, pPR_END_SAN_PERIOD))

        ' получение данных
        QI = BCCAS.Security.Sql.ExecuteQuery(Comm)
        If QI.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then BCCAS.Message.Error("Ошибка при формировании отчёта.", QI.Error, "") : CrpObj.Dispose() : Exit Sub
        ' The table name must match this procedure's name, not the OSN one, since each report
        ' receives its own table.
        QI.DT.TableName = "CRP_WARNING_173_19_1_3_PROC"

        ' передача данных в отчёт
        CrpObj.SetDataSource(QI.DT)

        Dim s As String = ""
        ' Only positive bounds reach the caption; a zero bound was already sent as NULL.
        If pDAYS_BEFORE_S > 0 Or pDAYS_BEFORE_PO > 0 Then
            s = "Количество дней до предполагаемой даты выявления нарушения"
            If pDAYS_BEFORE_S > 0 Then s = s & " от " & pDAYS_BEFORE_S.ToString
            If pDAYS_BEFORE_PO > 0 Then s = s & " до " & pDAYS_BEFORE_PO.ToString
        End If
        CrpObj.DataDefinition.FormulaFields("Descr_Flags").Text = "'" + s + "'"

        s = ""
        If pDAYS_BEFORE_D_OZHID > 0 Then s = "Осталось дней до наступления ожидаемого срока не более " & pDAYS_BEFORE_D_OZHID.ToString()
        ' Descr_Flags2 stays an empty literal unless the expected-date day count is above 0.
        CrpObj.DataDefinition.FormulaFields("Descr_Flags2").Text = "'" + s + "'"

        ' вывод предварительного просмотра или на печать
        Select Case TypePrint
            Case 0
                ' The preview branch leaves the report alive for Viewer.
                Viewer.ReportSource = CrpObj
            Case 1
                Try
                    CrpObj.PrintToPrinter(1, True, 1, 9999)
                Finally
                    CrpObj.Dispose()
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Same filter mapping and captions again, for the WARN_173_19_1_2 procedure and report.
    ''' </summary>
    Public Shared Sub Print_WARN_173_19_1_2(ByVal TypePrint As Integer, ByVal pGROUP_ID As Integer, ByVal pRESIDENT_ID As Integer, ByVal pDAYS_BEFORE_S As Integer, ByVal pDAYS_BEFORE_PO As Integer, ByVal pDAYS_BEFORE_D_OZHID As Integer, ByVal pPS_ID As Integer, ByVal pPR_NOT_SHOW_IV_VBK As Integer, ByVal pPR_END_SAN_PERIOD As Integer)
        Dim CrpObj As New WARN_173_19_1_2
        Dim Comm As SqlClient.SqlCommand
        Dim QI As BCCAS.Security.ExecuteQueryInfo

        ' формирование  
        Comm = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_WARNING_173_19_1_2", CommandType.StoredProcedure)
        Comm.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)

        ' Zero ids become NULL here too, so callers pass 0 for "all groups", "all clients" or "all
        ' passports".
        Comm.Parameters.AddWithValue("@GROUP_ID", IIf(pGROUP_ID = 0, DBNull.Value, pGROUP_ID))
        Comm.Parameters.AddWithValue("@RESIDENT_ID", IIf(pRESIDENT_ID = 0, DBNull.Value, pRESIDENT_ID))
        Comm.Parameters.AddWithValue("@PS_ID", IIf(pPS_ID = 0, DBNull.Value, pPS_ID))
        Comm.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)

        Comm.Parameters.AddWithValue("@DAYS_BEFORE_S", IIf(pDAYS_BEFORE_S = 0, DBNull.Value, pDAYS_BEFORE_S))
        Comm.Parameters.AddWithValue("@DAYS_BEFORE_PO", IIf(pDAYS_BEFORE_PO = 0, DBNull.Value, pDAYS_BEFORE_PO))
        Comm.Parameters.AddWithValue("@DAYS_BEFORE_D_OZHID", IIf(pDAYS_BEFORE_D_OZHID < 0, DBNull.Value, pDAYS_BEFORE_D_OZHID))

        Comm.Parameters.AddWithValue("@PR_NOT_SHOW_IV_VBK", IIf(pPR_NOT_SHOW_IV_VBK = 0, DBNull.Value, pPR_NOT_SHOW_IV_VBK))
        Comm.Parameters.AddWithValue("@PR_NOT_SHOW_END_SAN_PERIOD", IIf(pPR_END_SAN_PERIOD = 0, DBNull.Value, pPR_END_SAN_PERIOD))

        ' получение данных
        QI = BCCAS.Security.Sql.ExecuteQuery(Comm)
        If QI.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then BCCAS.Message.Error("Ошибка при формировании отчёта.", QI.Error, "") : CrpObj.Dispose() : Exit Sub
        ' The table is renamed to this procedure's name before binding.
        QI.DT.TableName = "CRP_WARNING_173_19_1_2"

        ' передача данных в отчёт
        CrpObj.SetDataSource(QI.DT)

        Dim s As String = ""
        If pDAYS_BEFORE_S > 0 Or pDAYS_BEFORE_PO > 0 Then
            s = "Количество дней до предполагаемой даты выявления нарушения"
            If pDAYS_BEFORE_S > 0 Then s = s & " от " & pDAYS_BEFORE_S.ToString
            If pDAYS_BEFORE_PO > 0 Then s = s & " до " & pDAYS_BEFORE_PO.ToString
        End If
        ' Same range caption as the methods above, built only from positive bounds.
        CrpObj.DataDefinition.FormulaFields("Descr_Flags").Text = "'" + s + "'"

        s = ""
        If pDAYS_BEFORE_D_OZHID > 0 Then s = "Осталось дней до наступления ожидаемого срока не более " & pDAYS_BEFORE_D_OZHID.ToString()
        CrpObj.DataDefinition.FormulaFields("Descr_Flags2").Text = "'" + s + "'"

        ' вывод предварительного просмотра или на печать
        Select Case TypePrint
            Case 0
                Viewer.ReportSource = CrpObj
            Case 1
                Try
                    ' Disposal after printing happens in Finally, so a printer error still frees
                    ' the report.
                    CrpObj.PrintToPrinter(1, True, 1, 9999)
                Finally
                    CrpObj.Dispose()
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Last of the matching variants, for the WARN_173_19_1_1 procedure and report. Its parameter
    ''' mapping and captions match the three methods above, so a change to one usually applies to
    ''' all four.
    ''' </summary>
    Public Shared Sub Print_WARN_173_19_1_1(ByVal TypePrint As Integer, ByVal pGROUP_ID As Integer, ByVal pRESIDENT_ID As Integer, ByVal pDAYS_BEFORE_S As Integer, ByVal pDAYS_BEFORE_PO As Integer, ByVal pDAYS_BEFORE_D_OZHID As Integer, ByVal pPS_ID As Integer, ByVal pPR_NOT_SHOW_IV_VBK As Integer, ByVal pPR_END_SAN_PERIOD As Integer)
        Dim CrpObj As New WARN_173_19_1_1
        Dim Comm As SqlClient.SqlCommand
        Dim QI As BCCAS.Security.ExecuteQueryInfo

        ' формирование  
        Comm = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_WARNING_173_19_1_1", CommandType.StoredProcedure)
        Comm.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)

        Comm.Parameters.AddWithValue("@GROUP_ID", IIf(pGROUP_ID = 0, DBNull.Value, pGROUP_ID))
        Comm.Parameters.AddWithValue("@RESIDENT_ID", IIf(pRESIDENT_ID = 0, DBNull.Value, pRESIDENT_ID))
        Comm.Parameters.AddWithValue("@PS_ID", IIf(pPS_ID = 0, DBNull.Value, pPS_ID))
        Comm.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)

        Comm.Parameters.AddWithValue("@DAYS_BEFORE_S", IIf(pDAYS_BEFORE_S = 0, DBNull.Value, pDAYS_BEFORE_S))
        Comm.Parameters.AddWithValue("@DAYS_BEFORE_PO", IIf(pDAYS_BEFORE_PO = 0, DBNull.Value, pDAYS_BEFORE_PO))
        ' Negative means no limit, 0 is sent as a value, and only positive values add the caption
        ' below.
        Comm.Parameters.AddWithValue("@DAYS_BEFORE_D_OZHID", IIf(pDAYS_BEFORE_D_OZHID < 0, DBNull.Value, pDAYS_BEFORE_D_OZHID))

        Comm.Parameters.AddWithValue("@PR_NOT_SHOW_IV_VBK", IIf(pPR_NOT_SHOW_IV_VBK = 0, DBNull.Value, pPR_NOT_SHOW_IV_VBK))
        Comm.Parameters.AddWithValue("@PR_NOT_SHOW_END_SAN_PERIOD", IIf(pPR_END_SAN_PERIOD = 0, DBNull.Value, pPR_END_SAN_PERIOD))

        ' получение данных
        QI = BCCAS.Security.Sql.ExecuteQuery(Comm)
        If QI.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then BCCAS.Message.Error("Ошибка при формировании отчёта.", QI.Error, "") : CrpObj.Dispose() : Exit Sub
        ' The table is renamed to match this procedure before it is bound to the report.
        QI.DT.TableName = "CRP_WARNING_173_19_1_1"

        ' передача данных в отчёт
        CrpObj.SetDataSource(QI.DT)

        Dim s As String = ""
        If pDAYS_BEFORE_S > 0 Or pDAYS_BEFORE_PO > 0 Then
            s = "Количество дней до предполагаемой даты выявления нарушения"
            If pDAYS_BEFORE_S > 0 Then s = s & " от " & pDAYS_BEFORE_S.ToString
            If pDAYS_BEFORE_PO > 0 Then s = s & " до " & pDAYS_BEFORE_PO.ToString
        End If
        ' Quoting makes the formula a string literal, and an empty range caption becomes ''.
        CrpObj.DataDefinition.FormulaFields("Descr_Flags").Text = "'" + s + "'"

        s = ""
        If pDAYS_BEFORE_D_OZHID > 0 Then s = "Осталось дней до наступления ожидаемого срока не более " & pDAYS_BEFORE_D_OZHID.ToString()
        CrpObj.DataDefinition.FormulaFields("Descr_Flags2").Text = "'" + s + "'"

        ' вывод предварительного просмотра или на печать
        Select Case TypePrint
            Case 0
                ' Viewer takes the report as its source, so it is not disposed here.
                Viewer.ReportSource = CrpObj
            Case 1
                Try
                    ' One collated copy of pages 1 to 9999, with the report disposed in Finally.
                    CrpObj.PrintToPrinter(1, True, 1, 9999)
                Finally
                    CrpObj.Dispose()
                End Try
        End Select
    End Sub

End Class

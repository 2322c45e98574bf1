' Builds and shows or prints four contract report variants for one resident and contract, using
' Crystal Reports documents filled from SQL Server stored procedures. Each method first runs the
' contract-header query and binds it to the main report. It then runs every subreport query,
' stopping on the first failure. Only after all queries succeed does it bind the results to
' subreports by their trimmed names. The bank comes from MDI.CurrentID, while the calculation date
' and NSet come from Common.gBaseDate and the current user, so these must be set before any call.
Imports BCCAS.Data
Imports System.Data.SqlClient
Imports System.Web

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' pTypePrint chooses the output: 0 puts the report in Viewer, 1 sends it straight to the
    ''' printer, and any other value runs every query and binds the data but neither shows nor
    ''' prints the report.
    ''' </summary>
    Public Shared Sub Print_DOGOVOR_CONTRACT_REPORT(ByVal pTypePrint As Integer, ByVal pRESIDENT_ID As Integer, ByVal pDOG_ID As Integer)
        ' A new report object is made per call; each early exit below disposes it, so no failed
        ' call hands a half-filled report to Viewer.
        Dim RDoc = New DOGOVOR_REPORT
        Dim com As SqlCommand
        Dim gInfo As BCCAS.Security.ExecuteQueryInfo

        '0. DOGOVOR_SELECT_BY_ID
        com = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_SELECT_BY_ID", CommandType.StoredProcedure)
        ' Every query in this method is scoped by the current bank, so the same resident and
        ' contract ids under another bank give different rows.
        com.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        com.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        com.Parameters.AddWithValue("@DOG_ID", pDOG_ID)
        ' The Status checked on the next line is truthy on failure; the method treats it as the
        ' error flag, not a success flag.
        com.Parameters.AddWithValue("@VID_KONTR", DBNull.Value) : gInfo = BCCAS.Security.Sql.ExecuteQuery(com)
        ' On a failed header query the user sees the error text together with gInfo.Error, and the
        ' report is disposed before anything else runs.
        If gInfo.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", gInfo.Error) : RDoc.Dispose() : Exit Sub
        ' Gives the header table the procedure's name before it is handed to the report as data.
        gInfo.DT.TableName = "DOGOVOR_SELECT_BY_ID"
        ' The header is bound to the main report at once, but the subreports are bound only after
        ' every later query has succeeded.
        RDoc.SetDataSource(gInfo.DT)

        '8. DOGOVOR_SELECT_LIST_OPLATA
        com = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_SELECT_LIST_OPLATA", CommandType.StoredProcedure)
        com.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        com.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        com.Parameters.AddWithValue("@DOG_ID", pDOG_ID)
        com.Parameters.AddWithValue("@DOG_NPP", DBNull.Value)
        ' @DOG_NPP and @TYPE are sent as DBNull, so the payment list is requested for the whole
        ' contract rather than for a single entry or type.
        com.Parameters.AddWithValue("@TYPE", DBNull.Value) : Dim gInfoOplata As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(com)
        If gInfoOplata.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", gInfoOplata.Error) : RDoc.Dispose() : Exit Sub
        gInfoOplata.DT.TableName = "DOGOVOR_SELECT_LIST_OPLATA"

        '10. DOGOVOR_SELECT_LIST_PS
        com = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_SELECT_LIST_PS", CommandType.StoredProcedure)
        com.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        com.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        com.Parameters.AddWithValue("@DOG_ID", pDOG_ID)
        com.Parameters.AddWithValue("@DOG_NPP", DBNull.Value) : Dim gInfoPS As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(com)
        If gInfoPS.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", gInfoPS.Error) : RDoc.Dispose() : Exit Sub
        gInfoPS.DT.TableName = "DOGOVOR_SELECT_LIST_PS"

        '11. SPR_CONFIRM_SELECT_PD
        com = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_PD", CommandType.StoredProcedure)
        com.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        com.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        com.Parameters.AddWithValue("@DOG_ID", pDOG_ID)
        com.Parameters.AddWithValue("@DOG_NPP", DBNull.Value)
        com.Parameters.AddWithValue("@PS_ID", DBNull.Value)
        com.Parameters.AddWithValue("@SPR_ID", DBNull.Value)
        com.Parameters.AddWithValue("@FLAG_NO_PS", DBNull.Value)
        com.Parameters.AddWithValue("@FLAG_NO_SPR", DBNull.Value)
        com.Parameters.AddWithValue("@VID_KONTR", DBNull.Value)
        ' Only resident and contract are given to this confirmation-document query; all of its
        ' other filter parameters are sent as DBNull.
        com.Parameters.AddWithValue("@FLAG_RASPRED", DBNull.Value) : Dim gInfoSprConf As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(com)
        If gInfoSprConf.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", gInfoSprConf.Error) : RDoc.Dispose() : Exit Sub
        gInfoSprConf.DT.TableName = "SPR_CONFIRM_SELECT_PD"

        '1. DOGOVOR_LIST_SALDO
        com = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_LIST_SALDO", CommandType.StoredProcedure)
        com.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        com.Parameters.AddWithValue("@GROUP_ID", DBNull.Value)
        com.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        com.Parameters.AddWithValue("@DOG_ID", pDOG_ID)
        com.Parameters.AddWithValue("@VID_KONTR", DBNull.Value)
        com.Parameters.AddWithValue("@D_END_BEG", DBNull.Value)
        com.Parameters.AddWithValue("@D_END_END", DBNull.Value)
        ' The balance is worked out as of Common.gBaseDate, the program-wide base date, not the
        ' current clock date.
        com.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        com.Parameters.AddWithValue("@SALDO_VALUE", DBNull.Value)
        com.Parameters.AddWithValue("@NO_PS", DBNull.Value)
        ' NSet from the current user is passed along, so two users can get different balance rows
        ' for the same contract.
        com.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet) : Dim gInfoSaldo As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(com)
        If gInfoSaldo.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", gInfoSaldo.Error) : RDoc.Dispose() : Exit Sub
        gInfoSaldo.DT.TableName = "DOGOVOR_LIST_SALDO"

        '1. Подчиненные формы
        For Each RDocSub As CrystalDecisions.CrystalReports.Engine.ReportDocument In RDoc.Subreports
            ' Subreports are matched by their trimmed display name. A subreport whose name matches
            ' none of the cases gets no data source here, so renaming one in the report design
            ' silently leaves it unbound.
            Select Case RDocSub.Name.Trim()
                ' The same query results feed the subreports in any order; a Case only says which
                ' table goes to which named subreport.
                Case "Информация о паспортах сделок" : RDocSub.SetDataSource(gInfoPS.DT)
                Case "Информация о платежах" : RDocSub.SetDataSource(gInfoOplata.DT)
                Case "Информация о подтверждающих документах" : RDocSub.SetDataSource(gInfoSprConf.DT)
                Case "Сальдо расчётов" : RDocSub.SetDataSource(gInfoSaldo.DT)
            End Select
        Next


        ' This is reached only when all five queries succeeded, since every failure exits earlier.
        Select Case pTypePrint
            Case 0
                ' For on-screen viewing the report is not disposed here, because Viewer keeps
                ' using it as its source.
                Viewer.ReportSource = RDoc
            Case 1
                Try
                    ' PrintToPrinter(1, True, 1, 9999) prints one collated copy of pages 1 through
                    ' 9999, so a report longer than 9999 pages would be cut off at that page.
                    RDoc.PrintToPrinter(1, True, 1, 9999)
                Finally
                    ' Disposal sits in Finally, so the report is released even when printing
                    ' throws; the exception still goes up to the caller.
                    RDoc.Dispose()
                End Try
        End Select
    End Sub


    ''' <summary>
    ''' Always shows the result in Viewer; unlike the contract report there is no print choice and
    ''' no deal-passport subreport.
    ''' </summary>
    Public Shared Sub Print_DOGOVOR_NOUK_CONTRACT(ByVal RESIDENT_ID As Integer, ByVal DOG_ID As Integer)
        ' The disposal and early-exit rules here match Print_DOGOVOR_CONTRACT_REPORT: each failed
        ' query disposes this report and leaves Viewer unchanged.
        Dim RDoc = New DOGOVOR_NOUK_REPORT
        Dim com As SqlCommand
        Dim gInfo As BCCAS.Security.ExecuteQueryInfo

        '0. DOGOVOR_SELECT_BY_ID
        com = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_SELECT_BY_ID", CommandType.StoredProcedure)
        com.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        com.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        com.Parameters.AddWithValue("@DOG_ID", DOG_ID)
        com.Parameters.AddWithValue("@VID_KONTR", DBNull.Value) : gInfo = BCCAS.Security.Sql.ExecuteQuery(com)
        If gInfo.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", gInfo.Error) : RDoc.Dispose() : Exit Sub
        gInfo.DT.TableName = "DOGOVOR_SELECT_BY_ID"
        RDoc.SetDataSource(gInfo.DT)

        '8. DOGOVOR_SELECT_LIST_OPLATA_ALL
        com = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_SELECT_LIST_OPLATA_ALL", CommandType.StoredProcedure)
        com.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        com.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        ' The all-payments procedure takes only bank, resident and contract, with no @DOG_NPP or
        ' @TYPE.
        com.Parameters.AddWithValue("@DOG_ID", DOG_ID) : Dim gInfoOplata As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(com)
        If gInfoOplata.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", gInfoOplata.Error) : RDoc.Dispose() : Exit Sub
        ' The table is named after DOGOVOR_SELECT_LIST_OPLATA_ALL, unlike the
        ' DOGOVOR_SELECT_LIST_OPLATA name used by the other methods.
        gInfoOplata.DT.TableName = "DOGOVOR_SELECT_LIST_OPLATA_ALL"

        '11. SPR_CONFIRM_SELECT_PD
        com = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_PD", CommandType.StoredProcedure)
        com.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        com.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        com.Parameters.AddWithValue("@DOG_ID", DOG_ID)
        com.Parameters.AddWithValue("@DOG_NPP", DBNull.Value)
        com.Parameters.AddWithValue("@PS_ID", DBNull.Value)
        com.Parameters.AddWithValue("@SPR_ID", DBNull.Value)
        com.Parameters.AddWithValue("@FLAG_NO_PS", DBNull.Value)
        com.Parameters.AddWithValue("@FLAG_NO_SPR", DBNull.Value)
        com.Parameters.AddWithValue("@VID_KONTR", DBNull.Value)
        com.Parameters.AddWithValue("@FLAG_RASPRED", DBNull.Value) : Dim gInfoSprConf As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(com)
        If gInfoSprConf.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", gInfoSprConf.Error) : RDoc.Dispose() : Exit Sub
        gInfoSprConf.DT.TableName = "SPR_CONFIRM_SELECT_PD"

        '12. DOGOVOR_LIST_SALDO
        com = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_LIST_SALDO", CommandType.StoredProcedure)
        com.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        com.Parameters.AddWithValue("@GROUP_ID", DBNull.Value)
        com.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        com.Parameters.AddWithValue("@DOG_ID", DOG_ID)
        com.Parameters.AddWithValue("@VID_KONTR", DBNull.Value)
        com.Parameters.AddWithValue("@D_END_BEG", DBNull.Value)
        com.Parameters.AddWithValue("@D_END_END", DBNull.Value)
        ' As in the contract report, the balance is worked out as of Common.gBaseDate and filtered
        ' by the user's NSet on the line after next.
        com.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        com.Parameters.AddWithValue("@SALDO_VALUE", DBNull.Value)
        com.Parameters.AddWithValue("@NO_PS", DBNull.Value)
        com.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet) : Dim gInfoSaldo As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(com)
        If gInfoSaldo.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", gInfoSaldo.Error) : RDoc.Dispose() : Exit Sub
        gInfoSaldo.DT.TableName = "DOGOVOR_LIST_SALDO"

        '12. DOGOVOR_SELECT_TO_UK
        com = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_SELECT_TO_UK", CommandType.StoredProcedure)
        ' This extra query feeds the subreport for the decision on registering the contract; it is
        ' the only one here that also takes NSet alongside bank and resident.
        com.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        com.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        com.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        ' The calculation date and both control-period dates are sent as DBNull, unlike the
        ' balance query, which passes Common.gBaseDate.
        com.Parameters.AddWithValue("@DATE_CALC", DBNull.Value)
        com.Parameters.AddWithValue("@D_KONTR_S", DBNull.Value)
        com.Parameters.AddWithValue("@D_KONTR_PO", DBNull.Value)
        com.Parameters.AddWithValue("@GROUP_ID", DBNull.Value)
        ' @DOG_ID comes last here; AddWithValue binds by parameter name, so the order of these
        ' lines does not matter to the call.
        com.Parameters.AddWithValue("@DOG_ID", DOG_ID) : Dim gInfoDogovor_To_uk As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(com)
        If gInfoDogovor_To_uk.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", gInfoDogovor_To_uk.Error) : RDoc.Dispose() : Exit Sub
        gInfoDogovor_To_uk.DT.TableName = "DOGOVOR_SELECT_TO_UK"

        '1. Подчиненные формы
        For Each RDocSub As CrystalDecisions.CrystalReports.Engine.ReportDocument In RDoc.Subreports
            ' Four subreports are bound here, including the registration-decision one, which gets
            ' the DOGOVOR_SELECT_TO_UK table.
            Select Case RDocSub.Name.Trim()
                Case "Информация о платежах" : RDocSub.SetDataSource(gInfoOplata.DT)
                Case "Информация о подтверждающих документах" : RDocSub.SetDataSource(gInfoSprConf.DT)
                Case "Сальдо расчётов" : RDocSub.SetDataSource(gInfoSaldo.DT)
                Case "Информация для принятия решения о постановке контракта на учёт" : RDocSub.SetDataSource(gInfoDogovor_To_uk.DT)
            End Select
        Next
        ' Reached only after all five queries succeeded; the report is handed to Viewer and stays
        ' alive with it.
        Viewer.ReportSource = RDoc
    End Sub

    ''' <summary>
    ''' Mirrors Print_DOGOVOR_CONTRACT_REPORT, but it loads a debt list from DOGOVOR_LIST_ZADOL in
    ''' place of the balance list and binds it to the "Задолженность" subreport.
    ''' </summary>
    Public Shared Sub Print_DOGOVOR_CREDIT_REPORT(ByVal pTypePrint As Integer, ByVal pRESIDENT_ID As Integer, ByVal pDOG_ID As Integer)
        ' Each early exit below disposes this report object, and so does the printing branch.
        Dim RDoc = New DOGOVOR_KR_REPORT
        Dim com As SqlCommand
        Dim gInfo As BCCAS.Security.ExecuteQueryInfo

        '0. DOGOVOR_SELECT_BY_ID
        com = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_SELECT_BY_ID", CommandType.StoredProcedure)
        com.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        com.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        com.Parameters.AddWithValue("@DOG_ID", pDOG_ID)
        com.Parameters.AddWithValue("@VID_KONTR", DBNull.Value) : gInfo = BCCAS.Security.Sql.ExecuteQuery(com)
        If gInfo.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", gInfo.Error) : RDoc.Dispose() : Exit Sub
        gInfo.DT.TableName = "DOGOVOR_SELECT_BY_ID"
        RDoc.SetDataSource(gInfo.DT)

        '8. DOGOVOR_SELECT_LIST_OPLATA
        com = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_SELECT_LIST_OPLATA", CommandType.StoredProcedure)
        com.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        com.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        com.Parameters.AddWithValue("@DOG_ID", pDOG_ID)
        com.Parameters.AddWithValue("@DOG_NPP", DBNull.Value)
        com.Parameters.AddWithValue("@TYPE", DBNull.Value) : Dim gInfoOplata As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(com)
        If gInfoOplata.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", gInfoOplata.Error) : RDoc.Dispose() : Exit Sub
        gInfoOplata.DT.TableName = "DOGOVOR_SELECT_LIST_OPLATA"

        '10. DOGOVOR_SELECT_LIST_PS
        com = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_SELECT_LIST_PS", CommandType.StoredProcedure)
        com.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        com.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        com.Parameters.AddWithValue("@DOG_ID", pDOG_ID)
        com.Parameters.AddWithValue("@DOG_NPP", DBNull.Value) : Dim gInfoPS As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(com)
        If gInfoPS.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", gInfoPS.Error) : RDoc.Dispose() : Exit Sub
        gInfoPS.DT.TableName = "DOGOVOR_SELECT_LIST_PS"

        '11. SPR_CONFIRM_SELECT_PD
        com = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_PD", CommandType.StoredProcedure)
        com.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        com.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        com.Parameters.AddWithValue("@DOG_ID", pDOG_ID)
        com.Parameters.AddWithValue("@DOG_NPP", DBNull.Value)
        com.Parameters.AddWithValue("@PS_ID", DBNull.Value)
        com.Parameters.AddWithValue("@SPR_ID", DBNull.Value)
        com.Parameters.AddWithValue("@FLAG_NO_PS", DBNull.Value)
        com.Parameters.AddWithValue("@FLAG_NO_SPR", DBNull.Value)
        com.Parameters.AddWithValue("@VID_KONTR", DBNull.Value)
        com.Parameters.AddWithValue("@FLAG_RASPRED", DBNull.Value) : Dim gInfoSprConf As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(com)
        If gInfoSprConf.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", gInfoSprConf.Error) : RDoc.Dispose() : Exit Sub
        gInfoSprConf.DT.TableName = "SPR_CONFIRM_SELECT_PD"

        '12. DOGOVOR_LIST_ZADOL
        com = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_LIST_ZADOL", CommandType.StoredProcedure)
        ' The debt query takes the same parameter set as the balance query, except that
        ' @ZADOL_VALUE stands where @SALDO_VALUE was; it is sent as DBNull.
        com.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        com.Parameters.AddWithValue("@GROUP_ID", DBNull.Value)
        com.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        com.Parameters.AddWithValue("@DOG_ID", pDOG_ID)
        com.Parameters.AddWithValue("@VID_KONTR", DBNull.Value)
        com.Parameters.AddWithValue("@D_END_BEG", DBNull.Value)
        com.Parameters.AddWithValue("@D_END_END", DBNull.Value)
        ' Debt is calculated as of Common.gBaseDate; changing that global changes the figures of
        ' every later run.
        com.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        com.Parameters.AddWithValue("@ZADOL_VALUE", DBNull.Value)
        com.Parameters.AddWithValue("@NO_PS", DBNull.Value)
        ' NSet from the current user is passed, so different users can get different debt rows for
        ' the same contract.
        com.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet) : Dim gInfoZadol As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(com)
        If gInfoZadol.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", gInfoZadol.Error) : RDoc.Dispose() : Exit Sub
        gInfoZadol.DT.TableName = "DOGOVOR_LIST_ZADOL"

        '1. Подчиненные формы
        For Each RDocSub As CrystalDecisions.CrystalReports.Engine.ReportDocument In RDoc.Subreports
            ' Match by trimmed name: a subreport named "Задолженность " with a trailing space
            ' still gets the debt table.
            Select Case RDocSub.Name.Trim()
                Case "Информация о платежах" : RDocSub.SetDataSource(gInfoOplata.DT)
                Case "Информация о паспортах сделок" : RDocSub.SetDataSource(gInfoPS.DT)
                Case "Информация о подтверждающих документах" : RDocSub.SetDataSource(gInfoSprConf.DT)
                Case "Задолженность" : RDocSub.SetDataSource(gInfoZadol.DT)
            End Select
        Next

        ' Same output rule as the contract report: 0 shows, 1 prints one collated copy of pages 1
        ' to 9999 and then disposes, and other values do neither.
        Select Case pTypePrint
            Case 0
                Viewer.ReportSource = RDoc
            Case 1
                Try
                    ' Printing happens on the calling thread, so the caller waits until the print
                    ' job has been handed to the printer.
                    RDoc.PrintToPrinter(1, True, 1, 9999)
                Finally
                    ' Runs whether printing succeeds or throws.
                    RDoc.Dispose()
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Shows only in Viewer and, like the credit report, loads payments, confirmation documents and
    ''' debt, but has no deal-passport query or subreport.
    ''' </summary>
    Public Shared Sub Print_DOGOVOR_NOUK_CREDIT(ByVal RESIDENT_ID As Integer, ByVal DOG_ID As Integer)
        ' This report object is disposed on every failed query below and otherwise handed to
        ' Viewer at the end.
        Dim RDoc = New DOGOVOR_KR_NOUK_REPORT
        Dim com As SqlCommand
        Dim gInfo As BCCAS.Security.ExecuteQueryInfo

        '0. DOGOVOR_SELECT_BY_ID
        com = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_SELECT_BY_ID", CommandType.StoredProcedure)
        com.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        com.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        com.Parameters.AddWithValue("@DOG_ID", DOG_ID)
        com.Parameters.AddWithValue("@VID_KONTR", DBNull.Value) : gInfo = BCCAS.Security.Sql.ExecuteQuery(com)
        If gInfo.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", gInfo.Error) : RDoc.Dispose() : Exit Sub
        gInfo.DT.TableName = "DOGOVOR_SELECT_BY_ID"
        ' The header becomes the main report's data before the subreport queries run; a later
        ' failure still disposes the whole report.
        RDoc.SetDataSource(gInfo.DT)

        '8. DOGOVOR_SELECT_LIST_OPLATA
        com = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_SELECT_LIST_OPLATA", CommandType.StoredProcedure)
        com.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        com.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        com.Parameters.AddWithValue("@DOG_ID", DOG_ID)
        com.Parameters.AddWithValue("@DOG_NPP", DBNull.Value)
        ' Unlike the contract variant without registration, this one uses the filtered payment
        ' procedure with @DOG_NPP and @TYPE as DBNull.
        com.Parameters.AddWithValue("@TYPE", DBNull.Value) : Dim gInfoOplata As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(com)
        If gInfoOplata.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", gInfoOplata.Error) : RDoc.Dispose() : Exit Sub
        gInfoOplata.DT.TableName = "DOGOVOR_SELECT_LIST_OPLATA"

        '11. SPR_CONFIRM_SELECT_PD
        com = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_PD", CommandType.StoredProcedure)
        com.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        com.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        com.Parameters.AddWithValue("@DOG_ID", DOG_ID)
        com.Parameters.AddWithValue("@DOG_NPP", DBNull.Value)
        com.Parameters.AddWithValue("@PS_ID", DBNull.Value)
        com.Parameters.AddWithValue("@SPR_ID", DBNull.Value)
        com.Parameters.AddWithValue("@FLAG_NO_PS", DBNull.Value)
        com.Parameters.AddWithValue("@FLAG_NO_SPR", DBNull.Value)
        com.Parameters.AddWithValue("@VID_KONTR", DBNull.Value)
        com.Parameters.AddWithValue("@FLAG_RASPRED", DBNull.Value) : Dim gInfoSprConf As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(com)
        If gInfoSprConf.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", gInfoSprConf.Error) : RDoc.Dispose() : Exit Sub
        gInfoSprConf.DT.TableName = "SPR_CONFIRM_SELECT_PD"

        '12. DOGOVOR_LIST_ZADOL
        com = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_LIST_ZADOL", CommandType.StoredProcedure)
        com.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        com.Parameters.AddWithValue("@GROUP_ID", DBNull.Value)
        com.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        com.Parameters.AddWithValue("@DOG_ID", DOG_ID)
        com.Parameters.AddWithValue("@VID_KONTR", DBNull.Value)
        com.Parameters.AddWithValue("@D_END_BEG", DBNull.Value)
        com.Parameters.AddWithValue("@D_END_END", DBNull.Value)
        com.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        com.Parameters.AddWithValue("@ZADOL_VALUE", DBNull.Value)
        com.Parameters.AddWithValue("@NO_PS", DBNull.Value)
        ' Debt is taken as of Common.gBaseDate for the user's NSet, the same as in
        ' Print_DOGOVOR_CREDIT_REPORT.
        com.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet) : Dim gInfoZadol As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(com)
        If gInfoZadol.Status Then BCCAS.Message.Error("Ошибка при формировании отчёта.", gInfoZadol.Error) : RDoc.Dispose() : Exit Sub
        gInfoZadol.DT.TableName = "DOGOVOR_LIST_ZADOL"

        '1. Подчиненные формы
        For Each RDocSub As CrystalDecisions.CrystalReports.Engine.ReportDocument In RDoc.Subreports
            ' Only three names are matched here, so any other subreport in this report design
            ' stays without data.
            Select Case RDocSub.Name.Trim()
                Case "Информация о платежах" : RDocSub.SetDataSource(gInfoOplata.DT)
                Case "Информация о подтверждающих документах" : RDocSub.SetDataSource(gInfoSprConf.DT)
                Case "Задолженность" : RDocSub.SetDataSource(gInfoZadol.DT)
            End Select
        Next
        ' With every query successful and the subreports bound, the report replaces whatever
        ' Viewer was showing.
        Viewer.ReportSource = RDoc
    End Sub
End Class

' Builds and outputs a report of rows returned by the stored procedure dbo.OTCHET_PS, with a
' totals subreport fed by dbo.OTCHET_PS_ITOGI. Print_UK_OTCHET reads its filter values from shared
' string fields of FrmOTCHET_PS and the bank id from MDI.CurrentID. It sends the same filter set
' to both procedures, binds the main table to the report and the totals table to the subreport
' named Итоги, then either hands the report to the shared Viewer or prints it. The shared fields
' must be filled before the call, since only the output mode and NSet are passed in.
Option Explicit On
Option Strict Off
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports BCCAS.Convert
Imports ClosedXML.Excel
Imports BCCAS.Localization

Imports Forms = System.Windows.Forms

Partial Public Class FrmReportViewer

    Inherits System.Windows.Forms.Form


    
    Public Shared Sub Print_UK_OTCHET(ByVal TypePrint As Integer, ByVal NSet As String)
        ' The report object is created first so that every failure exit below can dispose it. It
        ' outlives the method only when it is handed to the viewer.
        Dim OB_REZ As PS_OTCHET = New PS_OTCHET

        ' Each filter field is tested with Trim, so every one must be a non-Nothing string or the
        ' call throws before any query runs. A value that is empty or only spaces becomes DBNull,
        ' which is how an unset filter reaches the procedure.
        Dim CMD As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.OTCHET_PS", CommandType.StoredProcedure)
        CMD.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        CMD.Parameters.AddWithValue("@NSET", NSet)
        ' Integer filters are converted with CInt only when they are non-blank. For example, "12"
        ' is sent as 12, "   " trims to length 0 and is sent as DBNull, and non-numeric text makes
        ' CInt throw.
        If (FrmOTCHET_PS.sGROUP_ID.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@GROUP_ID", DBNull.Value) Else CMD.Parameters.AddWithValue("@GROUP_ID", CInt(FrmOTCHET_PS.sGROUP_ID))
        If (FrmOTCHET_PS.sRESIDENT_ID.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@RESIDENT_ID", DBNull.Value) Else CMD.Parameters.AddWithValue("@RESIDENT_ID", CInt(FrmOTCHET_PS.sRESIDENT_ID))

        ' Text filters go through IIf, which returns Object, so AddWithValue sees either a String
        ' or DBNull at run time. Only the emptiness test uses Trim, so the value itself is sent
        ' with any surrounding spaces it had.
        CMD.Parameters.AddWithValue("@N_PS_S", IIf(FrmOTCHET_PS.sN_PS_S.Trim.Length = 0, DBNull.Value, FrmOTCHET_PS.sN_PS_S))
        CMD.Parameters.AddWithValue("@N_PS_PO", IIf(FrmOTCHET_PS.sN_PS_PO.Trim.Length = 0, DBNull.Value, FrmOTCHET_PS.sN_PS_PO))
        CMD.Parameters.AddWithValue("@VID_KONTR", IIf(FrmOTCHET_PS.sVID_KONTR.Trim.Length = 0, DBNull.Value, FrmOTCHET_PS.sVID_KONTR))
        ' Date filters come as paired _S and _PO bounds, each parsed by
        ' BCCAS.Convert.Date.FromString with the dd.MM.yyyy pattern. A blank bound is sent as
        ' DBNull, so either end of a pair can be left open on its own.
        If (FrmOTCHET_PS.sD_PS_S.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_PS_S", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_PS_S", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_PS_S, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_PS_PO.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_PS_PO", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_PS_PO", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_PS_PO, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_PRED_S.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_PRED_S", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_PRED_S", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_PRED_S, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_PRED_PO.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_PRED_PO", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_PRED_PO", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_PRED_PO, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_KONTR_S.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_KONTR_S", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_KONTR_S", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_KONTR_S, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_KONTR_PO.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_KONTR_PO", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_KONTR_PO", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_KONTR_PO, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_END_S.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_END_S", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_END_S", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_END_S, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_END_PO.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_END_PO", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_END_PO", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_END_PO, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_CLOSE_S.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_CLOSE_S", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_CLOSE_S", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_CLOSE_S, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_CLOSE_PO.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_CLOSE_PO", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_CLOSE_PO", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_CLOSE_PO, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_PS_MOD_S.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_PS_MOD_S", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_PS_MOD_S", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_PS_MOD_S, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_PS_MOD_PO.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_PS_MOD_PO", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_PS_MOD_PO", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_PS_MOD_PO, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_PRED_PEREOF_S.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_PRED_PEREOF_S", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_PRED_PEREOF_S", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_PRED_PEREOF_S, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_PRED_PEREOF_PO.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_PRED_PEREOF_PO", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_PRED_PEREOF_PO", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_PRED_PEREOF_PO, "dd.MM.yyyy"))
        CMD.Parameters.AddWithValue("@KVALK", IIf(FrmOTCHET_PS.sKVALK.Trim.Length = 0, DBNull.Value, FrmOTCHET_PS.sKVALK))
        ' @STATE is the only integer filter placed after the date block, and it follows the same
        ' blank-to-DBNull rule as the group and resident ids.
        If (FrmOTCHET_PS.sSTATE.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@STATE", DBNull.Value) Else CMD.Parameters.AddWithValue("@STATE", CInt(FrmOTCHET_PS.sSTATE))
        CMD.Parameters.AddWithValue("@O_CLOSE", IIf(FrmOTCHET_PS.sO_CLOSE.Trim.Length = 0, DBNull.Value, FrmOTCHET_PS.sO_CLOSE))

        Dim Q As BCCAS.Security.ExecuteQueryInfo
        ' A nonzero Status marks a failed query. The error is shown to the user, the unused report
        ' is disposed, and nothing is displayed or printed.
        Q = BCCAS.Security.Sql.ExecuteQuery(CMD)
        If Q.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", Q.Error, "")
            OB_REZ.Dispose()
            Exit Sub
        End If
        ' The result table is named before it is bound to the main report.
        Q.DT.TableName = "OTCHET_PS"
        OB_REZ.SetDataSource(Q.DT)


        ' The totals command reuses the CMD variable for a fresh command and repeats the whole
        ' filter block parameter for parameter, so the totals cover the same selection as the
        ' detail rows. Any filter added or changed above has to be mirrored here as well.
        CMD = BCCAS.Current.Sql.NewSqlCommand("dbo.OTCHET_PS_ITOGI", CommandType.StoredProcedure)
        CMD.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        CMD.Parameters.AddWithValue("@NSET", NSet)
        If (FrmOTCHET_PS.sGROUP_ID.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@GROUP_ID", DBNull.Value) Else CMD.Parameters.AddWithValue("@GROUP_ID", CInt(FrmOTCHET_PS.sGROUP_ID))
        If (FrmOTCHET_PS.sRESIDENT_ID.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@RESIDENT_ID", DBNull.Value) Else CMD.Parameters.AddWithValue("@RESIDENT_ID", CInt(FrmOTCHET_PS.sRESIDENT_ID))

        CMD.Parameters.AddWithValue("@N_PS_S", IIf(FrmOTCHET_PS.sN_PS_S.Trim.Length = 0, DBNull.Value, FrmOTCHET_PS.sN_PS_S))
        CMD.Parameters.AddWithValue("@N_PS_PO", IIf(FrmOTCHET_PS.sN_PS_PO.Trim.Length = 0, DBNull.Value, FrmOTCHET_PS.sN_PS_PO))
        CMD.Parameters.AddWithValue("@VID_KONTR", IIf(FrmOTCHET_PS.sVID_KONTR.Trim.Length = 0, DBNull.Value, FrmOTCHET_PS.sVID_KONTR))
        If (FrmOTCHET_PS.sD_PS_S.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_PS_S", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_PS_S", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_PS_S, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_PS_PO.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_PS_PO", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_PS_PO", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_PS_PO, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_PRED_S.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_PRED_S", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_PRED_S", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_PRED_S, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_PRED_PO.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_PRED_PO", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_PRED_PO", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_PRED_PO, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_KONTR_S.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_KONTR_S", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_KONTR_S", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_KONTR_S, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_KONTR_PO.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_KONTR_PO", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_KONTR_PO", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_KONTR_PO, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_END_S.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_END_S", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_END_S", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_END_S, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_END_PO.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_END_PO", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_END_PO", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_END_PO, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_CLOSE_S.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_CLOSE_S", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_CLOSE_S", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_CLOSE_S, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_CLOSE_PO.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_CLOSE_PO", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_CLOSE_PO", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_CLOSE_PO, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_PS_MOD_S.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_PS_MOD_S", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_PS_MOD_S", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_PS_MOD_S, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_PS_MOD_PO.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_PS_MOD_PO", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_PS_MOD_PO", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_PS_MOD_PO, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_PRED_PEREOF_S.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_PRED_PEREOF_S", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_PRED_PEREOF_S", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_PRED_PEREOF_S, "dd.MM.yyyy"))
        If (FrmOTCHET_PS.sD_PRED_PEREOF_PO.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@D_PRED_PEREOF_PO", DBNull.Value) Else CMD.Parameters.AddWithValue("@D_PRED_PEREOF_PO", BCCAS.Convert.Date.FromString(FrmOTCHET_PS.sD_PRED_PEREOF_PO, "dd.MM.yyyy"))
        CMD.Parameters.AddWithValue("@KVALK", IIf(FrmOTCHET_PS.sKVALK.Trim.Length = 0, DBNull.Value, FrmOTCHET_PS.sKVALK))
        If (FrmOTCHET_PS.sSTATE.Trim.Length = 0) Then CMD.Parameters.AddWithValue("@STATE", DBNull.Value) Else CMD.Parameters.AddWithValue("@STATE", CInt(FrmOTCHET_PS.sSTATE))
        CMD.Parameters.AddWithValue("@O_CLOSE", IIf(FrmOTCHET_PS.sO_CLOSE.Trim.Length = 0, DBNull.Value, FrmOTCHET_PS.sO_CLOSE))

        Dim Q_Subreport As BCCAS.Security.ExecuteQueryInfo
        Q_Subreport = BCCAS.Security.Sql.ExecuteQuery(CMD)
        ' A failure here discards the main report even though its data is already bound, so the
        ' user gets either both parts or nothing.
        If Q_Subreport.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", Q_Subreport.Error, "")
            OB_REZ.Dispose() : Exit Sub
        End If
        Q_Subreport.DT.TableName = "OTCHET_PS_ITOGI"
        ' Subreports are matched by trimmed name. Every subreport called Итоги gets the totals
        ' table, and if none matches, the totals data is simply not bound.
        For Each SubReport As ReportDocument In OB_REZ.Subreports
            If SubReport.Name.Trim() = "Итоги" Then
                SubReport.SetDataSource(Q_Subreport.DT)
            End If
        Next

        Select Case TypePrint
            Case 0
                ' The report is left undisposed here because the viewer renders from it after this
                ' method returns.
                Viewer.ReportSource = OB_REZ
            Case 1
                Try
                    ' Prints one collated copy over pages 1 to 9999, which covers the whole report
                    ' for any length up to that page count.
                    OB_REZ.PrintToPrinter(1, True, 1, 9999)
                Finally
                    ' Runs whether printing succeeds or throws, since in print mode nothing else
                    ' holds the report once the method ends.
                    OB_REZ.Dispose()
                End Try
        End Select
    End Sub

End Class

' Two shared routines fill Crystal Reports documents from stored procedures, reading their filters
' from shared members of the filter forms. Each builds a SqlCommand, turns blank filter text into
' DBNull and non-blank text into a string, an integer (CInt) or a date parsed with the dd.MM.yyyy
' pattern, and runs it through Security.Sql.ExecuteQuery. It then names the returned table after
' the report's data table and binds it. The second routine also runs a totals query and binds it
' to one named subreport. The forms' ...ForRep values must be filled before either routine is
' called, because a blank value decides whether a filter is sent as null.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Security
Imports BCCAS.Message
Imports BCCAS.Convert
Imports BCCAS.Current
Imports BCCAS.Font
Imports BCCAS.Data
Imports ClosedXML.Excel

Partial Public Class FrmReportViewer
    Inherits Form

    ''' <summary>
    ''' pTypePrint chooses the output: 0 hands the bound document to the shared Viewer, 1 prints it
    ''' straight away, and any other value builds and binds the report but shows nothing.
    ''' </summary>
    Public Shared Sub Print_OPLATA_OTCHET_ADVANCE(ByVal pTypePrint As Integer)
        Dim rptDoc As New OPLATA_OTCHET_ADVANCE
        ' Every filter below is added by name, so each name must match a parameter of
        ' dbo.OTCHET_OPLATA_ADVANCE; their order in the collection has no effect.
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.OTCHET_OPLATA_ADVANCE", CommandType.StoredProcedure)

        '-----------------------------------------------------------------------------
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        ' Bank and user set are always sent and are never null, so these two always narrow the
        ' query whatever the form holds.
        cmd.Parameters.AddWithValue("@NSET", Current.User.NSet)
        ' A blank or whitespace-only ID is sent as NULL, which leaves that filter open. Any other
        ' text goes through CInt, so non-numeric text such as "12a" throws before the query runs.
        If FrmOTCHET_OPLATA_ADVANCE.RESIDENT_IDForRep.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@RESIDENT_ID", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(FrmOTCHET_OPLATA_ADVANCE.RESIDENT_IDForRep))
        End If

        If FrmOTCHET_OPLATA_ADVANCE.PS_IDForRep.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@PS_ID", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@PS_ID", CInt(FrmOTCHET_OPLATA_ADVANCE.PS_IDForRep))
        End If

        ' IIf returns Object, so AddWithValue infers the parameter type from the runtime value:
        ' DBNull when the trimmed text is empty, otherwise the untrimmed string. For example, "  "
        ' gives NULL, while " USD" is sent with its leading space. Both branches of IIf are
        ' evaluated, which is harmless here because both are plain member reads.
        cmd.Parameters.AddWithValue("@DIRECTION", IIf(FrmOTCHET_OPLATA_ADVANCE.DIRECTIONForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA_ADVANCE.DIRECTIONForRep))
        cmd.Parameters.AddWithValue("@VALP", IIf(FrmOTCHET_OPLATA_ADVANCE.VALPForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA_ADVANCE.VALPForRep))
        cmd.Parameters.AddWithValue("@KODOP_11030", IIf(FrmOTCHET_OPLATA_ADVANCE.KODOPForRep11030.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA_ADVANCE.KODOPForRep11030))
        cmd.Parameters.AddWithValue("@KODOP_11040", IIf(FrmOTCHET_OPLATA_ADVANCE.KODOPForRep11040.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA_ADVANCE.KODOPForRep11040))
        cmd.Parameters.AddWithValue("@KODOP_11050", IIf(FrmOTCHET_OPLATA_ADVANCE.KODOPForRep11050.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA_ADVANCE.KODOPForRep11050))
        cmd.Parameters.AddWithValue("@KODOP_11060", IIf(FrmOTCHET_OPLATA_ADVANCE.KODOPForRep11060.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA_ADVANCE.KODOPForRep11060))
        cmd.Parameters.AddWithValue("@KODOP_21020", IIf(FrmOTCHET_OPLATA_ADVANCE.KODOPForRep21020.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA_ADVANCE.KODOPForRep21020))
        cmd.Parameters.AddWithValue("@KODOP_21030", IIf(FrmOTCHET_OPLATA_ADVANCE.KODOPForRep21030.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA_ADVANCE.KODOPForRep21030))
        cmd.Parameters.AddWithValue("@KODOP_11100", IIf(FrmOTCHET_OPLATA_ADVANCE.KODOPForRep11100.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA_ADVANCE.KODOPForRep11100))
        cmd.Parameters.AddWithValue("@KODOP_21100", IIf(FrmOTCHET_OPLATA_ADVANCE.KODOPForRep21100.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA_ADVANCE.KODOPForRep21100))
        cmd.Parameters.AddWithValue("@KODOP_23100", IIf(FrmOTCHET_OPLATA_ADVANCE.KODOPForRep23100.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA_ADVANCE.KODOPForRep23100))
        cmd.Parameters.AddWithValue("@KODOP_23110", IIf(FrmOTCHET_OPLATA_ADVANCE.KODOPForRep23110.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA_ADVANCE.KODOPForRep23110))
        cmd.Parameters.AddWithValue("@KODOP_21300", IIf(FrmOTCHET_OPLATA_ADVANCE.KODOPForRep21300.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA_ADVANCE.KODOPForRep21300))

        ' Date bounds are parsed with the fixed dd.MM.yyyy pattern, so "05.03.2020" means 5 March.
        ' The text must match that pattern, while a blank bound leaves that side of the range
        ' open.
        If FrmOTCHET_OPLATA_ADVANCE.D_REFER_SForRep.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_REFER_S", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_REFER_S", [Date].FromString(FrmOTCHET_OPLATA_ADVANCE.D_REFER_SForRep, "dd.MM.yyyy"))
        End If

        If FrmOTCHET_OPLATA_ADVANCE.D_REFER_POForRep.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_REFER_PO", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_REFER_PO", [Date].FromString(FrmOTCHET_OPLATA_ADVANCE.D_REFER_POForRep, "dd.MM.yyyy"))
        End If

        If FrmOTCHET_OPLATA_ADVANCE.KONTR_SROK_SForRep.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@KONTR_SROK_S", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@KONTR_SROK_S", [Date].FromString(FrmOTCHET_OPLATA_ADVANCE.KONTR_SROK_SForRep, "dd.MM.yyyy"))
        End If

        If FrmOTCHET_OPLATA_ADVANCE.KONTR_SROK_POForRep.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@KONTR_SROK_PO", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@KONTR_SROK_PO", [Date].FromString(FrmOTCHET_OPLATA_ADVANCE.KONTR_SROK_POForRep, "dd.MM.yyyy"))
        End If

        cmd.Parameters.AddWithValue("@KODS", IIf(FrmOTCHET_OPLATA_ADVANCE.KODSForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA_ADVANCE.KODSForRep))
        cmd.Parameters.AddWithValue("@KODS_IN_BANK", IIf(FrmOTCHET_OPLATA_ADVANCE.KODS_IN_BANKForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA_ADVANCE.KODS_IN_BANKForRep))
        ' The two flags are always sent as trimmed strings and are never turned into NULL, so an
        ' empty flag reaches the procedure as an empty string.
        cmd.Parameters.AddWithValue("@FLAG_BANK", FrmOTCHET_OPLATA_ADVANCE.FLAG_BANKForRep.Trim)
        cmd.Parameters.AddWithValue("@FLAG_PS", FrmOTCHET_OPLATA_ADVANCE.FLAG_PSForRep.Trim)
        If FrmOTCHET_OPLATA_ADVANCE.GROUP_IDForRep.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@GROUP_ID", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@GROUP_ID", CInt(FrmOTCHET_OPLATA_ADVANCE.GROUP_IDForRep.Trim))
        End If
        '-----------------------------------------------------------------------------
        Dim res As ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd)
        ' The error is only shown to the user here; the lines after this block read res.DT
        ' whatever the status was.
        If res.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка при формировании отчёта.", res.Error, "")
        End If
        '-----------------------------------------------------------------------------
        res.DT.TableName = "OTCHET_OPLATA_ADVANCE"
        ' SetDataSource matches tables by name, so the TableName set just above must equal the
        ' table name the report was designed against, or the report shows no rows.
        rptDoc.SetDataSource(res.DT)
        Select Case pTypePrint
            Case 0
                Viewer.ReportSource = rptDoc
            Case 1
                ' The arguments are one copy, collated, from page 1 to page 9999, which covers
                ' every page of any report up to 9999 pages. The document is disposed only in this
                ' branch: in the view branch the Viewer still renders it, so it has to stay alive.
                rptDoc.PrintToPrinter(1, True, 1, 9999)
                rptDoc.Dispose()
        End Select

    End Sub

    ''' <summary>
    ''' Builds the main payment list from dbo.OTCHET_OPLATA_2 and a totals table from
    ''' dbo.ITOGI_OPLATA. Both are bound before output, so the viewer or printer gets the main
    ''' report together with its totals subreport. TypePrint follows the same 0 = view, 1 = print
    ''' rule as the routine above.
    ''' </summary>
    Public Shared Sub Print_OPLATA_OTCHET_2(ByVal TypePrint As Integer)

        Dim rptDocPP As New OPLATA_OTCHET_2
        Dim cmdPP As SqlCommand = Current.Sql.NewSqlCommand("dbo.OTCHET_OPLATA_2", CommandType.StoredProcedure)

        '-----------------------------------------------------------------------------------
        cmdPP.Parameters.AddWithValue("@S1", FrmOTСHET_OPLATA_2.S1)
        ' S1 to S22 are passed exactly as the form holds them, with no blank-to-NULL mapping, so
        ' the form must supply values the procedure accepts, DBNull included if a field is meant
        ' to be empty.
        cmdPP.Parameters.AddWithValue("@S2", FrmOTСHET_OPLATA_2.S2)
        cmdPP.Parameters.AddWithValue("@S3", FrmOTСHET_OPLATA_2.S3)
        cmdPP.Parameters.AddWithValue("@S4", FrmOTСHET_OPLATA_2.S4)
        cmdPP.Parameters.AddWithValue("@S5", FrmOTСHET_OPLATA_2.S5)
        cmdPP.Parameters.AddWithValue("@S6", FrmOTСHET_OPLATA_2.S6)
        cmdPP.Parameters.AddWithValue("@S7", FrmOTСHET_OPLATA_2.S7)
        cmdPP.Parameters.AddWithValue("@S8", FrmOTСHET_OPLATA_2.S8)
        cmdPP.Parameters.AddWithValue("@S9", FrmOTСHET_OPLATA_2.S9)
        cmdPP.Parameters.AddWithValue("@S10", FrmOTСHET_OPLATA_2.S10)
        cmdPP.Parameters.AddWithValue("@S11", FrmOTСHET_OPLATA_2.S11)
        cmdPP.Parameters.AddWithValue("@S12", FrmOTСHET_OPLATA_2.S12)
        cmdPP.Parameters.AddWithValue("@S13", FrmOTСHET_OPLATA_2.S13)
        cmdPP.Parameters.AddWithValue("@S14", FrmOTСHET_OPLATA_2.S14)
        cmdPP.Parameters.AddWithValue("@S15", FrmOTСHET_OPLATA_2.S15)
        cmdPP.Parameters.AddWithValue("@S16", FrmOTСHET_OPLATA_2.S16)
        cmdPP.Parameters.AddWithValue("@S17", FrmOTСHET_OPLATA_2.S17)
        cmdPP.Parameters.AddWithValue("@S18", FrmOTСHET_OPLATA_2.S18)
        cmdPP.Parameters.AddWithValue("@S19", FrmOTСHET_OPLATA_2.S19)
        cmdPP.Parameters.AddWithValue("@S20", FrmOTСHET_OPLATA_2.S20)
        cmdPP.Parameters.AddWithValue("@S21", FrmOTСHET_OPLATA_2.S21)
        cmdPP.Parameters.AddWithValue("@S22", FrmOTСHET_OPLATA_2.S22)

        '-----------------------------------------------------------------------------------
        Dim resPP As ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdPP)
        If resPP.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка при формировании отчёта.", resPP.Error, "")
        End If
        '-----------------------------------------------------------------------------------
        resPP.DT.TableName = "OTCHET_OPLATA_2"

        ' The main data is bound before the totals query runs; the subreport gets its data
        ' separately, further down.
        rptDocPP.SetDataSource(resPP.DT)
        '----------------------------------------- ИТОГИ 

        Dim cmdITOGI As SqlCommand = Current.Sql.NewSqlCommand("dbo.ITOGI_OPLATA", CommandType.StoredProcedure)
        '-----------------------------------------------------------------------------
        cmdITOGI.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        ' The totals query takes the filter set from the ...ForRep members rather than from S1 to
        ' S22, so its totals follow those members. Bank and user set are again always sent.
        cmdITOGI.Parameters.AddWithValue("@NSET", Current.User.NSet)
        If FrmOTСHET_OPLATA_2.GROUP_IDForRep.Trim.Length = 0 Then
            cmdITOGI.Parameters.AddWithValue("@GROUP_ID", DBNull.Value)
        Else
            cmdITOGI.Parameters.AddWithValue("@GROUP_ID", CInt(FrmOTСHET_OPLATA_2.GROUP_IDForRep.Trim))
        End If
        If FrmOTСHET_OPLATA_2.RESIDENT_IDForRep.Trim.Length = 0 Then
            cmdITOGI.Parameters.AddWithValue("@RESIDENT_ID", DBNull.Value)
        Else
            cmdITOGI.Parameters.AddWithValue("@RESIDENT_ID", CInt(FrmOTСHET_OPLATA_2.RESIDENT_IDForRep))
        End If

        ' The contract filter is sent as @DOG_ID. As with the other IDs, blank means NULL and any
        ' other text must convert with CInt.
        If FrmOTСHET_OPLATA_2.DOGOVOR_IDForRep.Trim.Length = 0 Then
            cmdITOGI.Parameters.AddWithValue("@DOG_ID", DBNull.Value)
        Else
            cmdITOGI.Parameters.AddWithValue("@DOG_ID", CInt(FrmOTСHET_OPLATA_2.DOGOVOR_IDForRep))
        End If

        cmdITOGI.Parameters.AddWithValue("@DIRECTION", IIf(FrmOTСHET_OPLATA_2.DIRECTIONForRep.Trim.Length = 0, DBNull.Value, FrmOTСHET_OPLATA_2.DIRECTIONForRep))
        cmdITOGI.Parameters.AddWithValue("@VALP", IIf(FrmOTСHET_OPLATA_2.VALPForRep.Trim.Length = 0, DBNull.Value, FrmOTСHET_OPLATA_2.VALPForRep))
        cmdITOGI.Parameters.AddWithValue("@KODOP_S", IIf(FrmOTСHET_OPLATA_2.KODOP_SForRep.Trim.Length = 0, DBNull.Value, FrmOTСHET_OPLATA_2.KODOP_SForRep))
        cmdITOGI.Parameters.AddWithValue("@KODOP_PO", IIf(FrmOTСHET_OPLATA_2.KODOP_POForRep.Trim.Length = 0, DBNull.Value, FrmOTСHET_OPLATA_2.KODOP_POForRep))

        If FrmOTСHET_OPLATA_2.D_REFER_SForRep.Trim.Length = 0 Then
            cmdITOGI.Parameters.AddWithValue("@D_REFER_S", DBNull.Value)
        Else
            cmdITOGI.Parameters.AddWithValue("@D_REFER_S", [Date].FromString(FrmOTСHET_OPLATA_2.D_REFER_SForRep, "dd.MM.yyyy"))
        End If

        If FrmOTСHET_OPLATA_2.D_REFER_POForRep.Trim.Length = 0 Then
            cmdITOGI.Parameters.AddWithValue("@D_REFER_PO", DBNull.Value)
        Else
            cmdITOGI.Parameters.AddWithValue("@D_REFER_PO", [Date].FromString(FrmOTСHET_OPLATA_2.D_REFER_POForRep, "dd.MM.yyyy"))
        End If

        ' The type filters, range bounds, codes and account fields below all follow the
        ' blank-to-NULL rule. Text that is not blank is sent untrimmed as a string.
        cmdITOGI.Parameters.AddWithValue("@TYPE_35", IIf(FrmOTСHET_OPLATA_2.TYPE_35ForRep.Trim.Length = 0, DBNull.Value, FrmOTСHET_OPLATA_2.TYPE_35ForRep))
        cmdITOGI.Parameters.AddWithValue("@TYPE_99010", IIf(FrmOTСHET_OPLATA_2.TYPE_99010ForRep.Trim.Length = 0, DBNull.Value, FrmOTСHET_OPLATA_2.TYPE_99010ForRep))
        '-----------------------------------------
        cmdITOGI.Parameters.AddWithValue("@NPP_S", IIf(FrmOTСHET_OPLATA_2.NPP_SForRep.Trim.Length = 0, DBNull.Value, FrmOTСHET_OPLATA_2.NPP_SForRep))
        cmdITOGI.Parameters.AddWithValue("@NPP_PO", IIf(FrmOTСHET_OPLATA_2.NPP_POForRep.Trim.Length = 0, DBNull.Value, FrmOTСHET_OPLATA_2.NPP_POForRep))
        '---------------------------------------------------------------------------------
        cmdITOGI.Parameters.AddWithValue("@KODS", IIf(FrmOTСHET_OPLATA_2.KODSForRep.Trim.Length = 0, DBNull.Value, FrmOTСHET_OPLATA_2.KODSForRep))
        cmdITOGI.Parameters.AddWithValue("@KODS_IN_BANK", IIf(FrmOTСHET_OPLATA_2.KODS_IN_BANKForRep.Trim.Length = 0, DBNull.Value, FrmOTСHET_OPLATA_2.KODS_IN_BANKForRep))
        '---------------------------------------------------------------------------------
        cmdITOGI.Parameters.AddWithValue("@FLAG_BANK", FrmOTСHET_OPLATA_2.FLAG_BANKForRep.Trim)
        ' As in the advance report, the flags are sent trimmed and never as NULL.
        cmdITOGI.Parameters.AddWithValue("@FLAG_PS", FrmOTСHET_OPLATA_2.FLAG_PSForRep.Trim)
        '---------------------------------------------------------------------------------
        cmdITOGI.Parameters.AddWithValue("@N_PS", IIf(FrmOTСHET_OPLATA_2.N_PSForRep.Trim.Length = 0, DBNull.Value, FrmOTСHET_OPLATA_2.N_PSForRep))
        cmdITOGI.Parameters.AddWithValue("@N_SCHET", IIf(FrmOTСHET_OPLATA_2.N_SCHETForRep.Trim.Length = 0, DBNull.Value, FrmOTСHET_OPLATA_2.N_SCHETForRep))
        cmdITOGI.Parameters.AddWithValue("@VID_KONTR", IIf(FrmOTСHET_OPLATA_2.VID_KONTRForRep.Trim.Length = 0, DBNull.Value, FrmOTСHET_OPLATA_2.VID_KONTRForRep))
        cmdITOGI.Parameters.AddWithValue("@SWIFT", IIf(FrmOTСHET_OPLATA_2.SWIFTForRep.Trim.Length = 0, DBNull.Value, FrmOTСHET_OPLATA_2.SWIFTForRep))
        '---------------------------------------------------------------------------------------------
        Dim resITOGI As ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdITOGI)
        ' As with the main query, a failed status is only reported to the user; the totals table
        ' is then named and bound without any further check.
        If resITOGI.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка при формировании отчёта.", resITOGI.Error, "")
        End If

        ' The subreport's SetDataSource also matches by table name, so this must equal the
        ' subreport's table, ITOGI_OPLATA.
        resITOGI.DT.TableName = "ITOGI_OPLATA"

        Dim RptDocITOGI1 As ReportDocument
        ' Only the subreport whose trimmed name equals this exact title receives the totals. If
        ' the title in the report is renamed, no subreport matches and the totals section stays
        ' unbound, with no error.
        For Each RptDocITOGI1 In rptDocPP.Subreports
            If RptDocITOGI1.Name.Trim = "Итоги по списку платежей (дополнительная форма)" Then
                RptDocITOGI1.SetDataSource(resITOGI.DT)
            End If
        Next
        '------------------------------------------
        Select Case TypePrint
            ' Viewing hands over the whole document, so the Viewer shows the main report and its
            ' totals subreport together.
            Case 0
                Viewer.ReportSource = rptDocPP
            Case 1
                ' Prints one collated copy of pages 1 to 9999, then disposes the document, since
                ' nothing else holds it in this branch.
                rptDocPP.PrintToPrinter(1, True, 1, 9999)
                rptDocPP.Dispose()
        End Select

    End Sub


End Class

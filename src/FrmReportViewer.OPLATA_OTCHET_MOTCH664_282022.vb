' Builds two Crystal Reports documents from stored-procedure results and either shows them in the
' shared viewer or sends them to the printer. The payment report reads its filters from static
' fields of FrmOTCHET_OPLATA. It runs two queries with nearly the same parameters: one fills the
' main report and the other fills the totals subreport. The 664 report picks one of two layouts by
' the period end date and fills the main report and one subreport from the same procedure. It also
' fills the bank-card formula fields from Common globals. On any query failure an error message is
' shown and nothing is displayed.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Data
Imports CrystalDecisions.Windows.Forms


Partial Public Class FrmReportViewer
    Inherits Form

#Region "Отчёты по оплате"


    ''' <summary>
    ''' pTypePrint 0 shows the report in Viewer. 1 prints one collated copy without preview and then
    ''' disposes the report. Any other value runs both queries but neither shows nor prints the
    ''' result.
    ''' </summary>
    Public Shared Sub Print_OPLATA_OTCHET(ByVal pTypePrint As Integer)
        Dim rep As New OPLATA_OTCHET
        ' The main list query. Every text filter follows one rule: an empty or blank field becomes
        ' DBNull, so the procedure gets NULL rather than an empty string.
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.OPLATA_SELECT_FOR_OTCHET", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@NSET", Current.User.NSet)
        If FrmOTCHET_OPLATA.GROUP_IDForRep.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@GROUP_ID", DBNull.Value)
        Else
            ' The ID filters go through CInt, so a field holding non-numeric text throws here
            ' before any query runs.
            cmd.Parameters.AddWithValue("@GROUP_ID", CInt(FrmOTCHET_OPLATA.GROUP_IDForRep.Trim))
        End If
        If FrmOTCHET_OPLATA.RESIDENT_IDForRep.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@RESIDENT_ID", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(FrmOTCHET_OPLATA.RESIDENT_IDForRep))
        End If

        If FrmOTCHET_OPLATA.DOGOVOR_IDForRep.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@DOG_ID", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@DOG_ID", CInt(FrmOTCHET_OPLATA.DOGOVOR_IDForRep))
        End If
        If FrmOTCHET_OPLATA.PS_IDForRep.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@PS_ID", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@PS_ID", CInt(FrmOTCHET_OPLATA.PS_IDForRep))
        End If
        ' IIf evaluates both branches and returns Object. AddWithValue therefore infers the
        ' parameter type from the chosen value: a String when the filter is filled, DBNull
        ' otherwise. The untrimmed text is what gets sent.
        cmd.Parameters.AddWithValue("@DIRECTION", IIf(FrmOTCHET_OPLATA.DIRECTIONForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.DIRECTIONForRep))
        cmd.Parameters.AddWithValue("@VALP", IIf(FrmOTCHET_OPLATA.VALPForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.VALPForRep))
        cmd.Parameters.AddWithValue("@KODOP_S", IIf(FrmOTCHET_OPLATA.KODOP_SForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.KODOP_SForRep))
        cmd.Parameters.AddWithValue("@KODOP_PO", IIf(FrmOTCHET_OPLATA.KODOP_POForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.KODOP_POForRep))
        If FrmOTCHET_OPLATA.D_REFER_SForRep.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_REFER_S", DBNull.Value)
        Else
            ' Date filters are parsed with the fixed pattern day.month.four-digit-year, so text
            ' typed in any other layout will not convert as expected.
            cmd.Parameters.AddWithValue("@D_REFER_S", BCCAS.Convert.Date.FromString(FrmOTCHET_OPLATA.D_REFER_SForRep, "dd.MM.yyyy"))
        End If
        If FrmOTCHET_OPLATA.D_REFER_POForRep.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@D_REFER_PO", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@D_REFER_PO", BCCAS.Convert.Date.FromString(FrmOTCHET_OPLATA.D_REFER_POForRep, "dd.MM.yyyy"))
        End If


        cmd.Parameters.AddWithValue("@TYPE", IIf(FrmOTCHET_OPLATA.TYPE_35ForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.TYPE_35ForRep))
        cmd.Parameters.AddWithValue("@TYPE_99010", IIf(FrmOTCHET_OPLATA.TYPE_99010ForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.TYPE_99010ForRep))
        cmd.Parameters.AddWithValue("@NPP_S", IIf(FrmOTCHET_OPLATA.NPP_SForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.NPP_SForRep))
        cmd.Parameters.AddWithValue("@NPP_PO", IIf(FrmOTCHET_OPLATA.NPP_POForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.NPP_POForRep))
        cmd.Parameters.AddWithValue("@KODS", IIf(FrmOTCHET_OPLATA.KODSForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.KODSForRep))
        cmd.Parameters.AddWithValue("@KODS_IN_BANK", IIf(FrmOTCHET_OPLATA.KODS_IN_BANKForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.KODS_IN_BANKForRep))
        ' The two flags are always sent trimmed, even when empty. Unlike the other filters they
        ' are never turned into NULL.
        cmd.Parameters.AddWithValue("@FLAG_BANK", FrmOTCHET_OPLATA.FLAG_BANKForRep.Trim)
        cmd.Parameters.AddWithValue("@FLAG_PS", FrmOTCHET_OPLATA.FLAG_PSForRep.Trim)
        cmd.Parameters.AddWithValue("@N_SCHET", IIf(FrmOTCHET_OPLATA.N_SCHETForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.N_SCHETForRep))
        cmd.Parameters.AddWithValue("@VID_KONTR", IIf(FrmOTCHET_OPLATA.VID_KONTRForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.VID_KONTRForRep))
        cmd.Parameters.AddWithValue("@SWIFT", IIf(FrmOTCHET_OPLATA.SWIFTForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.SWIFTForRep))

        ' On failure the method returns before the report is bound or shown.
        Dim info As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd)
        If info.Status <> Security.ExecuteCommandStatus.Succeeded Then
            Message.Error("Ошибка при формировании отчёта.", info.Error, "")
            Exit Sub
        End If

        info.DT.TableName = "OPLATA_SELECT_FOR_OTCHET"
        rep.SetDataSource(info.DT)

        ' The totals query repeats the filters above, with three differences: it has no @PS_ID, it
        ' adds @N_PS, and it sends TYPE_35ForRep as @TYPE_35 instead of @TYPE. A filter changed in
        ' one query usually has to be changed in the other to keep the totals matching the list.
        Dim cmd2 As SqlCommand = Current.Sql.NewSqlCommand("dbo.ITOGI_OPLATA", CommandType.StoredProcedure)

        cmd2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd2.Parameters.AddWithValue("@NSET", Current.User.NSet)
        If FrmOTCHET_OPLATA.GROUP_IDForRep.Trim.Length = 0 Then
            cmd2.Parameters.AddWithValue("@GROUP_ID", DBNull.Value)
        Else
            cmd2.Parameters.AddWithValue("@GROUP_ID", CInt(FrmOTCHET_OPLATA.GROUP_IDForRep.Trim))
        End If
        If FrmOTCHET_OPLATA.RESIDENT_IDForRep.Trim.Length = 0 Then
            cmd2.Parameters.AddWithValue("@RESIDENT_ID", DBNull.Value)
        Else
            cmd2.Parameters.AddWithValue("@RESIDENT_ID", CInt(FrmOTCHET_OPLATA.RESIDENT_IDForRep))
        End If

        If FrmOTCHET_OPLATA.DOGOVOR_IDForRep.Trim.Length = 0 Then
            cmd2.Parameters.AddWithValue("@DOG_ID", DBNull.Value)
        Else
            cmd2.Parameters.AddWithValue("@DOG_ID", CInt(FrmOTCHET_OPLATA.DOGOVOR_IDForRep))
        End If
        cmd2.Parameters.AddWithValue("@DIRECTION", IIf(FrmOTCHET_OPLATA.DIRECTIONForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.DIRECTIONForRep))
        cmd2.Parameters.AddWithValue("@VALP", IIf(FrmOTCHET_OPLATA.VALPForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.VALPForRep))
        cmd2.Parameters.AddWithValue("@KODOP_S", IIf(FrmOTCHET_OPLATA.KODOP_SForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.KODOP_SForRep))
        cmd2.Parameters.AddWithValue("@KODOP_PO", IIf(FrmOTCHET_OPLATA.KODOP_POForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.KODOP_POForRep))
        If FrmOTCHET_OPLATA.D_REFER_SForRep.Trim.Length = 0 Then
            cmd2.Parameters.AddWithValue("@D_REFER_S", DBNull.Value)
        Else
            cmd2.Parameters.AddWithValue("@D_REFER_S", BCCAS.Convert.Date.FromString(FrmOTCHET_OPLATA.D_REFER_SForRep, "dd.MM.yyyy"))
        End If
        If FrmOTCHET_OPLATA.D_REFER_POForRep.Trim.Length = 0 Then
            cmd2.Parameters.AddWithValue("@D_REFER_PO", DBNull.Value)
        Else
            cmd2.Parameters.AddWithValue("@D_REFER_PO", BCCAS.Convert.Date.FromString(FrmOTCHET_OPLATA.D_REFER_POForRep, "dd.MM.yyyy"))
        End If


        cmd2.Parameters.AddWithValue("@TYPE_35", IIf(FrmOTCHET_OPLATA.TYPE_35ForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.TYPE_35ForRep))
        cmd2.Parameters.AddWithValue("@TYPE_99010", IIf(FrmOTCHET_OPLATA.TYPE_99010ForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.TYPE_99010ForRep))
        cmd2.Parameters.AddWithValue("@NPP_S", IIf(FrmOTCHET_OPLATA.NPP_SForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.NPP_SForRep))
        cmd2.Parameters.AddWithValue("@NPP_PO", IIf(FrmOTCHET_OPLATA.NPP_POForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.NPP_POForRep))
        cmd2.Parameters.AddWithValue("@KODS", IIf(FrmOTCHET_OPLATA.KODSForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.KODSForRep))
        cmd2.Parameters.AddWithValue("@KODS_IN_BANK", IIf(FrmOTCHET_OPLATA.KODS_IN_BANKForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.KODS_IN_BANKForRep))
        cmd2.Parameters.AddWithValue("@FLAG_BANK", FrmOTCHET_OPLATA.FLAG_BANKForRep.Trim)
        cmd2.Parameters.AddWithValue("@FLAG_PS", FrmOTCHET_OPLATA.FLAG_PSForRep.Trim)

        cmd2.Parameters.AddWithValue("@N_PS", IIf(FrmOTCHET_OPLATA.N_PSForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.N_PSForRep))
        cmd2.Parameters.AddWithValue("@N_SCHET", IIf(FrmOTCHET_OPLATA.N_SCHETForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.N_SCHETForRep))
        cmd2.Parameters.AddWithValue("@VID_KONTR", IIf(FrmOTCHET_OPLATA.VID_KONTRForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.VID_KONTRForRep))
        cmd2.Parameters.AddWithValue("@SWIFT", IIf(FrmOTCHET_OPLATA.SWIFTForRep.Trim.Length = 0, DBNull.Value, FrmOTCHET_OPLATA.SWIFTForRep))

        Dim info2 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd2)
        If info2.Status <> Security.ExecuteCommandStatus.Succeeded Then
            Message.Error("Ошибка при формировании отчёта.", info2.Error, "")
            Exit Sub
        End If

        ' The totals table is bound only to the subreport whose trimmed name equals the given
        ' title. If the report design renames that subreport, no subreport gets the data and no
        ' error is raised.
        info2.DT.TableName = "ITOGI_OPLATA"
        Dim rep1 As ReportDocument
        For Each rep1 In rep.Subreports
            If rep1.Name.Trim = "Итоги по списку платежей" Then
                rep1.SetDataSource(info2.DT)
            End If
        Next

        ' The report is bound and the subreport filled before this point, so both branches use the
        ' finished document.
        Select Case pTypePrint
            Case 0
                '---Печатаем на экран
                Viewer.ReportSource = rep
            Case 1
                '---Печать на принтер (без просмотра)
                Try
                    ' The arguments are one copy, collated, pages 1 through 9999. The Finally
                    ' disposes the report even if printing throws.
                    rep.PrintToPrinter(1, True, 1, 9999)
                Finally
                    rep.Dispose()
                End Try
        End Select
    End Sub
#End Region
#Region "старая верия 664-й"
    ''' <summary>
    ''' D_BEG and D_END are date strings for the reporting period. They are sent to the procedure
    ''' and also printed in the myDate formula exactly as passed.
    ''' </summary>
    Public Shared Sub Print_MOTCH664_282022(ByVal D_BEG As String, ByVal D_END As String)

        Dim rep1 As ReportDocument
        ' The layout is chosen by the period end only. A period ending before the cutoff date in
        ' the code uses the older MOTCH664_PERIOD design; any later end uses
        ' MOTCH664_PERIOD_010124.
        If Common.FormatDateForEqual(D_END) < Common.FormatDateForEqual("01.01.2024") Then
            rep1 = New MOTCH664_PERIOD     '-- по 31.12.2023
        Else
            rep1 = New MOTCH664_PERIOD_010124   '-- новая версия с 01.01.2024
        End If

        ' Fills the main report. Both queries key on the current bank, the user UID and the
        ' period.
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.F664_4_PERIOD_R1_PRINT_SELECT", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@UID", Current.User.UID)
        cmd.Parameters.AddWithValue("@D_BEG", Common.FormatDateForCrystalReports(D_BEG))
        cmd.Parameters.AddWithValue("@D_END", Common.FormatDateForCrystalReports(D_END))

        Dim info As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd)
        If info.Status <> Security.ExecuteCommandStatus.Succeeded Then
            Message.Error("Ошибка при формировании отчёта.", info.Error, "")
            Exit Sub
        End If
        info.DT.TableName = "F664_4_PERIOD_R1_PRINT_SELECT"
        rep1.SetDataSource(info.DT)

        ' Runs the same procedure with the same parameters a second time. This separate result
        ' table is what feeds the subreport named "Раздел I (продолжение)".
        Dim cmd2 As SqlCommand = Current.Sql.NewSqlCommand("dbo.F664_4_PERIOD_R1_PRINT_SELECT", CommandType.StoredProcedure)
        cmd2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd2.Parameters.AddWithValue("@UID", Current.User.UID)
        cmd2.Parameters.AddWithValue("@D_BEG", Common.FormatDateForCrystalReports(D_BEG))
        cmd2.Parameters.AddWithValue("@D_END", Common.FormatDateForCrystalReports(D_END))

        Dim info2 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd2)
        If info2.Status <> Security.ExecuteCommandStatus.Succeeded Then
            Message.Error("Ошибка при формировании отчёта.", info2.Error, "")
            ' The document is disposed here when this query fails, because it was created before
            ' the first query.
            rep1.Dispose() : Exit Sub
        End If

        For Each rep2 As ReportDocument In rep1.Subreports
            If rep2.Name.Trim = "Раздел I (продолжение)" Then
                rep2.SetDataSource(info2.DT)
            End If
        Next

        Dim aRegNum As String
        '---Данные карточки до 01.01.2024
        Dim tmpLastPart As String = Common.gBankRegNumber.Trim.Substring(0, 4)
        Dim tmpStPart As String = Common.gBankRegNumber.Trim.Substring(5, 4)

        aRegNum = tmpLastPart.TrimStart("0"c)

        If tmpStPart.TrimStart("0"c).Length > 0 Then
            aRegNum += "/" & tmpStPart.TrimStart("0"c)
        End If


        ' Each value is wrapped in single quotes so that the formula evaluates to a string
        ' literal. Quotes inside the bank names and address are doubled to stay in the literal.
        rep1.DataDefinition.FormulaFields.Item("txtNameBank").Text = "'" & Common.gBankName.ToString.Trim.Replace("'", "''") & "'"
        rep1.DataDefinition.FormulaFields.Item("txtNameBankS").Text = "'" & Common.gBankName_S.ToString.Trim.Replace("'", "''") & "'"
        rep1.DataDefinition.FormulaFields.Item("txtNameBankB").Text = "'" & Common.gBankName_B.ToString.Trim.Replace("'", "''") & "'"

        rep1.DataDefinition.FormulaFields.Item("txtAddrBank").Text = "'" & Common.gBankPostAdres.ToString.Trim.Replace("'", "''") & "'"


        ' These codes, the registration number, BIK and the null-report flag are wrapped in quotes
        ' without doubling, so each value must not contain a single quote or the formula text will
        ' not parse.
        rep1.DataDefinition.FormulaFields.Item("txtOKATO").Text = "'" & Common.gBankOKATO.ToString.Trim & "'"
        rep1.DataDefinition.FormulaFields.Item("txtOKPO").Text = "'" & Common.gBankOKPO.ToString.Trim & "'"
        rep1.DataDefinition.FormulaFields.Item("txtOGRN").Text = "'" & Common.gBankOGRN.ToString.Trim & "'"

        rep1.DataDefinition.FormulaFields.Item("txtRegNum").Text = "'" & aRegNum.Trim & "'"
        rep1.DataDefinition.FormulaFields.Item("txtBIK").Text = "'" & Common.gBankBIK.ToString.Trim & "'"
        rep1.DataDefinition.FormulaFields.Item("txtPrizNullOtchet").Text = "'" & Frm664.PrizNullOtchetForRep.ToString.Trim & "'"


        ' Builds one string literal from the two raw period strings joined by " - ", with no
        ' reformatting.
        rep1.DataDefinition.FormulaFields.Item("myDate").Text = "'" & D_BEG & " - " & D_END & "'"


        '---Двусторонняя печать
        If [GLOBAL].blnPrintDuplex = True Then
            rep1.PrintOptions.PrinterDuplex = PrinterDuplex.Default
        Else
            rep1.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex
        End If

        '---Печатаем на экран
        Viewer.ReportSource = rep1

    End Sub

#End Region
End Class

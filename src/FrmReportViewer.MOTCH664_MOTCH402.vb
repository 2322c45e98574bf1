' Builds Crystal Reports documents for forms 664 and 402 and hands them to the report viewer,
' through shared procedures on this partial form class. Each procedure picks a report template
' class by comparing the report date, normalized by Common.FormatDateForEqual, against a chain of
' cutoffs. It then runs stored procedures through BCCAS.Security.Sql.ExecuteQuery with the current
' user and the period held in Frm664 or Frm402. The resulting tables are bound to the main report
' and to subreports matched by name. Formula fields are filled from the bank details in Common and
' from values on those forms, then the parameters and duplex mode are set. Callers must set the
' forms' YearForRep and MonthForRep before calling, because sDate only chooses the template.
Imports ClosedXML.Excel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

#Region " Процедуры печати "

    ''' <summary>
    ''' Assembles form 664 from one main table and seven subreport tables, each from its own stored
    ''' procedure call, all with the same bank, user, period and N_DEC arguments.
    ''' </summary>
    Public Shared Sub Print_MOTCH664(ByVal sDate As String, ByVal N_DEC As String)
        Dim objMOTCHET As ReportDocument
        ' Reports dated before the cutoff use the older template; the cutoff date itself and
        ' anything later use the newer one.
        If Common.FormatDateForEqual(sDate) < Common.FormatDateForEqual("01.01.2024") Then
            objMOTCHET = New MOTCH664_010119
        Else
            objMOTCHET = New MOTCH664_010124
        End If
        '1 раздел
        Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F664_4_R1_PRINT_SELECT", _
                                                                          CommandType.StoredProcedure)
        ' BANK_ID comes from the MDI's current selection. YEAR and MONTH are passed as trimmed
        ' strings taken from Frm664, not from sDate.
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        cmd.Parameters.AddWithValue("@YEAR", Frm664.YearForRep.ToString.Trim)
        cmd.Parameters.AddWithValue("@MONTH", Frm664.MonthForRep.ToString.Trim)
        ' A blank or whitespace-only N_DEC is sent as SQL NULL. Any other text goes through CInt,
        ' so a non-numeric value throws before the query runs.
        If N_DEC.Trim.Length = 0 Then
            cmd.Parameters.AddWithValue("@N_DEC", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@N_DEC", CInt(N_DEC))
        End If

        ' ExecuteQuery reports success through Status and returns rows in DT. A failure is shown
        ' to the user with the "report build error" text, and the method carries on to the next
        ' step.
        Dim execInfo As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If execInfo.Status <> BCCAS.Security.ExecuteCommandStatus.Ok Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", execInfo.Error, "")
        End If
        ' The table is named after the procedure before it is bound to the main report's data
        ' source.
        execInfo.DT.TableName = "F664_4_R1_PRINT_SELECT"
        objMOTCHET.SetDataSource(execInfo.DT)

        ' This call uses the same procedure and arguments as the first one, but its own result
        ' object. Its table goes to the "Раздел I (продолжение)" subreport in the loop below.
        Dim cmd1 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F664_4_R1_PRINT_SELECT", _
                                                                          CommandType.StoredProcedure)
        cmd1.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd1.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        cmd1.Parameters.AddWithValue("@YEAR", Frm664.YearForRep.ToString.Trim)
        cmd1.Parameters.AddWithValue("@MONTH", Frm664.MonthForRep.ToString.Trim)
        If N_DEC.Trim.Length = 0 Then
            cmd1.Parameters.AddWithValue("@N_DEC", DBNull.Value)
        Else
            cmd1.Parameters.AddWithValue("@N_DEC", CInt(N_DEC))
        End If

        Dim execInfo1 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd1)
        If execInfo1.Status <> BCCAS.Security.ExecuteCommandStatus.Ok Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", execInfo1.Error, "")
        End If

        '2 раздел
        Dim cmd2 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F664_4_R2_PRINT_SELECT", _
                                                                          CommandType.StoredProcedure)
        ' Section II reads from the R2 procedure; its table is bound to the "Раздел II" subreport.
        cmd2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd2.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        cmd2.Parameters.AddWithValue("@YEAR", Frm664.YearForRep.ToString.Trim)
        cmd2.Parameters.AddWithValue("@MONTH", Frm664.MonthForRep.ToString.Trim)
        If N_DEC.Trim.Length = 0 Then
            cmd2.Parameters.AddWithValue("@N_DEC", DBNull.Value)
        Else
            cmd2.Parameters.AddWithValue("@N_DEC", CInt(N_DEC))
        End If

        Dim execInfo2 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd2)
        If execInfo2.Status <> BCCAS.Security.ExecuteCommandStatus.Ok Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", execInfo2.Error, "")
        End If

        '3 раздел
        Dim cmd3 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F664_4_R3_PRINT_SELECT", _
                                                                          CommandType.StoredProcedure)
        cmd3.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd3.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        cmd3.Parameters.AddWithValue("@YEAR", Frm664.YearForRep.ToString.Trim)
        cmd3.Parameters.AddWithValue("@MONTH", Frm664.MonthForRep.ToString.Trim)
        If N_DEC.Trim.Length = 0 Then
            cmd3.Parameters.AddWithValue("@N_DEC", DBNull.Value)
        Else
            cmd3.Parameters.AddWithValue("@N_DEC", CInt(N_DEC))
        End If

        Dim execInfo3 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd3)
        If execInfo3.Status <> BCCAS.Security.ExecuteCommandStatus.Ok Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", execInfo3.Error, "")
        End If

        'продолжение 3 раздела
        Dim cmd4 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F664_4_R3_PRINT_SELECT", _
                                                                          CommandType.StoredProcedure)
        ' As with section I, the R3 procedure runs a second time with identical arguments. This
        ' copy feeds the "Раздел III (продолжение)" subreport, while the earlier copy feeds
        ' "Раздел III".
        cmd4.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd4.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        cmd4.Parameters.AddWithValue("@YEAR", Frm664.YearForRep.ToString.Trim)
        cmd4.Parameters.AddWithValue("@MONTH", Frm664.MonthForRep.ToString.Trim)
        If N_DEC.Trim.Length = 0 Then
            cmd4.Parameters.AddWithValue("@N_DEC", DBNull.Value)
        Else
            cmd4.Parameters.AddWithValue("@N_DEC", CInt(N_DEC))
        End If

        Dim execInfo4 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd4)
        If execInfo4.Status <> BCCAS.Security.ExecuteCommandStatus.Ok Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", execInfo4.Error, "")
        End If

        '4 раздел
        Dim cmd5 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F664_4_R4_PRINT_SELECT", _
                                                                          CommandType.StoredProcedure)
        ' Sections IV, V and VI follow the same pattern with procedures R4, R5 and R6. They bind
        ' to the subreports "Раздел IV", "Раздел V" and "Раздел VI".
        cmd5.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd5.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        cmd5.Parameters.AddWithValue("@YEAR", Frm664.YearForRep.ToString.Trim)
        cmd5.Parameters.AddWithValue("@MONTH", Frm664.MonthForRep.ToString.Trim)
        If N_DEC.Trim.Length = 0 Then
            cmd5.Parameters.AddWithValue("@N_DEC", DBNull.Value)
        Else
            cmd5.Parameters.AddWithValue("@N_DEC", CInt(N_DEC))
        End If

        Dim execInfo5 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd5)
        If execInfo5.Status <> BCCAS.Security.ExecuteCommandStatus.Ok Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", execInfo5.Error, "")
        End If

        '5 раздел
        Dim cmd6 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F664_4_R5_PRINT_SELECT", _
                                                                          CommandType.StoredProcedure)
        cmd6.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd6.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        cmd6.Parameters.AddWithValue("@YEAR", Frm664.YearForRep.ToString.Trim)
        cmd6.Parameters.AddWithValue("@MONTH", Frm664.MonthForRep.ToString.Trim)
        If N_DEC.Trim.Length = 0 Then
            cmd6.Parameters.AddWithValue("@N_DEC", DBNull.Value)
        Else
            cmd6.Parameters.AddWithValue("@N_DEC", CInt(N_DEC))
        End If

        Dim execInfo6 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd6)
        If execInfo6.Status <> BCCAS.Security.ExecuteCommandStatus.Ok Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", execInfo6.Error, "")
        End If

        '6 раздел
        Dim cmd7 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F664_4_R6_PRINT_SELECT", _
                                                                          CommandType.StoredProcedure)
        cmd7.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd7.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        cmd7.Parameters.AddWithValue("@YEAR", Frm664.YearForRep.ToString.Trim)
        cmd7.Parameters.AddWithValue("@MONTH", Frm664.MonthForRep.ToString.Trim)
        If N_DEC.Trim.Length = 0 Then
            cmd7.Parameters.AddWithValue("@N_DEC", DBNull.Value)
        Else
            cmd7.Parameters.AddWithValue("@N_DEC", CInt(N_DEC))
        End If


        Dim execInfo7 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd7)
        If execInfo7.Status <> BCCAS.Security.ExecuteCommandStatus.Ok Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", execInfo7.Error, "")
        End If

        '-- наполнение таблиц отчёта источниками их данных
        Dim objReportobject As ReportDocument
        ' Subreports are matched by their trimmed name against exact Cyrillic strings. A subreport
        ' whose name matches no case gets no data source here, and renaming a subreport in the
        ' template silently breaks its binding.
        For Each objReportobject In objMOTCHET.Subreports
            Select Case objReportobject.Name.Trim
                Case "Раздел I (продолжение)"
                    objReportobject.SetDataSource(execInfo1.DT)

                Case "Раздел II"
                    objReportobject.SetDataSource(execInfo2.DT)

                Case "Раздел III"
                    objReportobject.SetDataSource(execInfo3.DT)

                Case "Раздел III (продолжение)"
                    objReportobject.SetDataSource(execInfo4.DT)

                Case "Раздел IV"
                    objReportobject.SetDataSource(execInfo5.DT)

                Case "Раздел V"
                    objReportobject.SetDataSource(execInfo6.DT)

                Case "Раздел VI"
                    objReportobject.SetDataSource(execInfo7.DT)
            End Select
        Next

        '-- заполнение формул
        Dim sGSBRegNumber1, sGSBRegNumber, sGSBRegNumberPD As String
        ' The registration number must be at least nine characters after trimming, or Substring
        ' throws. Characters 0–3 form the main number and 5–8 the suffix; character 4 is skipped.
        ' For example, "0012-0003" gives "0012" and "0003".
        sGSBRegNumber = Common.gBankRegNumber.Trim.Substring(0, 4)
        sGSBRegNumberPD = Common.gBankRegNumber.Trim.Substring(5, 4)

        ' Leading zeros are stripped from both parts. In the example, "0012" becomes "12" and
        ' "0003" becomes "3", so txtRegNum shows "12/3".
        sGSBRegNumber1 = sGSBRegNumber.TrimStart("0")
        ' A suffix of all zeros trims to an empty string, and then no "/" part is added. With
        ' "0012-0000", the result stays "12".
        If sGSBRegNumberPD.TrimStart("0").Length > 0 Then
            sGSBRegNumber1 = sGSBRegNumber1 & "/" & sGSBRegNumberPD.TrimStart("0")
        End If

        ' Formula text is a Crystal string literal in single quotes. Any apostrophe inside is
        ' doubled, so a name like A'B becomes 'A''B' and the formula stays valid.
        objMOTCHET.DataDefinition.FormulaFields("txtNameBank").Text = "'" & Common.gBankName.ToString.Trim.Replace("'", "''") & "'"
        objMOTCHET.DataDefinition.FormulaFields("txtNameBankS").Text = "'" & Common.gBankName_S.ToString.Trim.Replace("'", "''") & "'"
        objMOTCHET.DataDefinition.FormulaFields("txtNameBankB").Text = "'" & Common.gBankName_B.ToString.Trim.Replace("'", "''") & "'"
        objMOTCHET.DataDefinition.FormulaFields("txtAddrBank").Text = "'" & Common.gBankPostAdres.ToString.Trim.Replace("'", "''") & "'"
        ' OKATO, OKPO, OGRN, BIK and the registration number are wrapped in quotes without
        ' doubling apostrophes.
        objMOTCHET.DataDefinition.FormulaFields("txtOKATO").Text = "'" & Common.gBankOKATO.ToString.Trim & "'"
        objMOTCHET.DataDefinition.FormulaFields("txtOKPO").Text = "'" & Common.gBankOKPO.ToString.Trim & "'"
        objMOTCHET.DataDefinition.FormulaFields("txtOGRN").Text = "'" & Common.gBankOGRN.ToString.Trim & "'"
        objMOTCHET.DataDefinition.FormulaFields("txtRegNum").Text = "'" & sGSBRegNumber1.Trim & "'"
        objMOTCHET.DataDefinition.FormulaFields("txtBIK").Text = "'" & Common.gBankBIK.ToString.Trim & "'"
        ' The "zero report" flag is taken from Frm664 and rendered as text.
        objMOTCHET.DataDefinition.FormulaFields("txtPrizNullOtchet").Text = "'" & Frm664.PrizNullOtchetForRep.ToString.Trim & "'"
        ' The MONTH and YEAR parameters get the same string values that were sent to the stored
        ' procedures.
        objMOTCHET.SetParameterValue("MONTH", Frm664.MonthForRep.ToString.Trim)
        objMOTCHET.SetParameterValue("YEAR", Frm664.YearForRep.ToString.Trim)

        '-- печать в две стороны листа
        If blnPrintDuplex = False Then
            ' Duplex is forced off when blnPrintDuplex is False; otherwise the printer's default
            ' duplex setting is used.
            objMOTCHET.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex
        Else
            objMOTCHET.PrintOptions.PrinterDuplex = PrinterDuplex.Default
        End If

        ' Assigning ReportSource hands the fully configured document to the viewer. Every data
        ' source, formula and parameter must be set before this line.
        FrmReportViewer.Viewer.ReportSource = objMOTCHET
    End Sub
    ''' <summary>
    ''' Assembles form 402 from a main table and a "Раздел 2" subreport table. Template-specific
    ''' formula fields and parameters are applied only when the report date reaches the cutoff that
    ''' introduced them.
    ''' </summary>
    Public Shared Sub Print_MOTCH402(ByVal sDate As String, ByVal VisibleRII As Boolean)
        Dim objMOTCHET As ReportDocument
        ' The first matching branch wins. Each branch covers dates from the previous cutoff,
        ' inclusive, up to its own cutoff, exclusive, and dates past the last cutoff fall to the
        ' newest template.
        If Common.FormatDateForEqual(sDate) < Common.FormatDateForEqual("01.10.2008") Then
            objMOTCHET = New MOTCH402
        ElseIf Common.FormatDateForEqual(sDate) < Common.FormatDateForEqual("01.01.2010") Then
            objMOTCHET = New MOTCH402_011008
        ElseIf Common.FormatDateForEqual(sDate) < Common.FormatDateForEqual("01.01.2011") Then
            objMOTCHET = New MOTCH402_010110
        ElseIf Common.FormatDateForEqual(sDate) < Common.FormatDateForEqual("01.01.2012") Then
            objMOTCHET = New MOTCH402_010111
        ElseIf Common.FormatDateForEqual(sDate) < Common.FormatDateForEqual("01.07.2012") Then
            objMOTCHET = New MOTCH402_010112
        ElseIf Common.FormatDateForEqual(sDate) < Common.FormatDateForEqual("01.01.2013") Then
            objMOTCHET = New MOTCH402_010712
        ElseIf Common.FormatDateForEqual(sDate) < Common.FormatDateForEqual("01.01.2015") Then
            objMOTCHET = New MOTCH402_010113
            ' From this template onward, VisibleRII is overwritten with True, so the caller's
            ' value has no effect on the newer templates.
            VisibleRII = True
        ElseIf Common.FormatDateForEqual(sDate) < Common.FormatDateForEqual("01.07.2016") Then
            objMOTCHET = New MOTCH402_010115
            VisibleRII = True
        ElseIf Common.FormatDateForEqual(sDate) < Common.FormatDateForEqual("01.01.2017") Then
            objMOTCHET = New MOTCH402_010716
            VisibleRII = True
        ElseIf Common.FormatDateForEqual(sDate) < Common.FormatDateForEqual("01.01.2024") Then
            objMOTCHET = New MOTCH402_010117
            VisibleRII = True
        Else
            objMOTCHET = New MOTCH402_010124
            VisibleRII = True
        End If

        '-- заполнение полей отчёта
        Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F402_PRINT_SELECT", _
        CommandType.StoredProcedure)
        ' Unlike form 664, no BANK_ID is sent; the procedures receive only the user and the period
        ' from Frm402.
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        cmd.Parameters.AddWithValue("@YEAR", Frm402.YearForRep.ToString.Trim)
        cmd.Parameters.AddWithValue("@MONTH", Frm402.MonthForRep.ToString.Trim)

        Dim execInfo As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If execInfo.Status <> BCCAS.Security.ExecuteCommandStatus.Ok Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", execInfo.Error, "")
        End If

        ' The main table is named after its procedure before it is bound to the main report.
        execInfo.DT.TableName = "F402_PRINT_SELECT"
        objMOTCHET.SetDataSource(execInfo.DT)

        ' The R2 procedure's table is bound below only to the subreport named "Раздел 2". A
        ' template without that subreport just leaves the table unused.
        Dim cmd1 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F402_PRINT_SELECT_R2", _
        CommandType.StoredProcedure)
        cmd1.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        cmd1.Parameters.AddWithValue("@YEAR", Frm402.YearForRep.ToString.Trim)
        cmd1.Parameters.AddWithValue("@MONTH", Frm402.MonthForRep.ToString.Trim)

        Dim execInfo1 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd1)
        If execInfo1.Status <> BCCAS.Security.ExecuteCommandStatus.Ok Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", execInfo1.Error, "")
        End If

        ' Year and month are copied as strings, so the quarter adjustment below can change the
        ' year without touching Frm402.
        Dim iReportYear As String = Frm402.YearForRep.ToString.Trim
        Dim iReportMonth As String = Frm402.MonthForRep.ToString.Trim

        For Each objReportobject As ReportDocument In objMOTCHET.Subreports
            If objReportobject.Name.Trim = "Раздел 2" Then
                objReportobject.SetDataSource(execInfo1.DT)
            End If
        Next
        If Common.FormatDateForEqual(sDate) >= Common.FormatDateForEqual("01.01.2012") Then
            ' Section8 is reached through late binding on the concrete template class, which needs
            ' that member at run time. The caller's VisibleRII decides suppression only for the
            ' two templates that begin at the 2012 cutoffs; the later templates force it True, so
            ' the section is always shown.
            CObj(objMOTCHET).Section8.SectionFormat.EnableSuppress = Not VisibleRII
        End If


        '-- учёт отчётного квартала
        If Common.FormatDateForEqual(sDate) >= Common.FormatDateForEqual("01.07.2012") AndAlso iReportMonth = "12" Then
            ' On templates from the mid-2012 cutoff onward, a December period is reported under
            ' the following year. For example, YEAR "2020" with MONTH "12" becomes "2021". The
            ' month is compared as the exact string "12", so a padded value such as "012" would
            ' not match.
            iReportYear = (CInt(iReportYear) + 1).ToString
        End If

        If Common.FormatDateForEqual(sDate) >= Common.FormatDateForEqual("01.01.2010") Then
            Dim sBankName As String
            ' The short bank name is chosen with a fallback: B is used if it is non-empty, then S,
            ' and otherwise the full name. Apostrophes are doubled only after that choice.
            If Common.gBankName_B.ToString.Trim.Length > 0 Then
                sBankName = Common.gBankName_B.ToString.Trim
            ElseIf Common.gBankName_S.ToString.Trim.Length > 0 Then
                sBankName = Common.gBankName_S.ToString.Trim
            Else
                sBankName = Common.gBankName.ToString.Trim
            End If

            objMOTCHET.DataDefinition.FormulaFields("txtNameBankS").Text = "'" & sBankName.Replace("'", "''") & "'"
        End If

        If Common.FormatDateForEqual(sDate) >= Common.FormatDateForEqual("01.01.2012") Then
            ' BanksIncludeCount is inserted as raw text inside quotes, without doubling
            ' apostrophes.
            objMOTCHET.DataDefinition.FormulaFields("txtBanksIncludeCount").Text = "'" & Frm402.BanksIncludeCount & "'"
        End If

        objMOTCHET.DataDefinition.FormulaFields("txtNameBank").Text = "'" & Common.gBankName.ToString.Trim.Replace("'", "''") & "'"
        objMOTCHET.DataDefinition.FormulaFields("txtAddrBank").Text = "'" & Common.gBankPostAdres.ToString.Trim.Replace("'", "''") & "'"
        objMOTCHET.DataDefinition.FormulaFields("txtOKATO").Text = "'" & Common.gBankOKATO.ToString.Trim & "'"
        objMOTCHET.DataDefinition.FormulaFields("txtOKPO").Text = "'" & Common.gBankOKPO.ToString.Trim & "'"
        objMOTCHET.DataDefinition.FormulaFields("txtOGRN").Text = "'" & Common.gBankOGRN.ToString.Trim & "'"
        objMOTCHET.DataDefinition.FormulaFields("txtRegNum").Text = "'" & Common.gBankRegNumber.ToString.Trim & "'"
        objMOTCHET.DataDefinition.FormulaFields("txtBIK").Text = "'" & Common.gBankBIK.ToString.Trim & "'"
        ' The bank count is shown as text, and blnShowBanksCount is set to the formula literal 1
        ' on every template, not a quoted string.
        objMOTCHET.DataDefinition.FormulaFields("txtBanksCount").Text = "'" & Frm402.BanksCount & "'"
        objMOTCHET.DataDefinition.FormulaFields("blnShowBanksCount").Text = "1"

        If Common.FormatDateForEqual(sDate) >= Common.FormatDateForEqual("01.01.2024") Then
            ' The signatory block has three layouts chosen by date. The newest one passes the
            ' position, signatory and executor names as bare values. Older ones build labelled
            ' lines with "(Ф.И.О)" placeholders, and the middle layout blanks out the chief
            ' accountant line.
            objMOTCHET.DataDefinition.FormulaFields("txtDOL1").Text = "'" & Frm402.DolOtvLico.Replace("'", "''") & "'"
            objMOTCHET.DataDefinition.FormulaFields("txtOtvLico").Text = "'" & Frm402.OtvLico.Replace("'", "''") & "'"
            objMOTCHET.DataDefinition.FormulaFields("txtIspolnit").Text = "'" & Frm402.Ispolnit.Replace("'", "''") & "'"
        ElseIf Common.FormatDateForEqual(sDate) >= Common.FormatDateForEqual("01.07.2011") Then
            objMOTCHET.DataDefinition.FormulaFields("txtOtvLico").Text = "'" & "Должностное лицо, уполномоченное подписывать Отчет   " & Frm402.OtvLico.Replace("'", "''") & "   (Ф.И.О)'"
            objMOTCHET.DataDefinition.FormulaFields("txtBuhgalter").Text = "''"
            objMOTCHET.DataDefinition.FormulaFields("txtIspolnit").Text = "'" & "Исполнитель   " & Frm402.Ispolnit.Replace("'", "''") & "   (Ф.И.О)'"
        Else
            objMOTCHET.DataDefinition.FormulaFields("txtOtvLico").Text = "'" & "Руководитель   " & Frm402.OtvLico.Replace("'", "''") & "   (Ф.И.О)'"
            objMOTCHET.DataDefinition.FormulaFields("txtBuhgalter").Text = "'" & "Главный бухгалтер      (Ф.И.О)'"
            objMOTCHET.DataDefinition.FormulaFields("txtIspolnit").Text = "'" & "Исполнитель   " & Frm402.Ispolnit.Replace("'", "''") & "   (Ф.И.О)'"
        End If
        ' The phone number and the run date parts from Frm402 go into quotes without doubling
        ' apostrophes.
        objMOTCHET.DataDefinition.FormulaFields("txtTelephon").Text = "'" & Frm402.Telefon & "'"
        objMOTCHET.DataDefinition.FormulaFields("txtdate_report").Text = "'" & Frm402.DateRunRep & "'"
        objMOTCHET.DataDefinition.FormulaFields("txtmonth_report").Text = "'" & Frm402.MonthRunRep & "'"
        objMOTCHET.DataDefinition.FormulaFields("txtyear_report").Text = "'" & Frm402.YearRunRep & "'"

        If Common.FormatDateForEqual(sDate) >= Common.FormatDateForEqual("01.07.2012") Then
            ' sYear receives the year after the December adjustment, so it matches the YEAR
            ' parameter set below.
            objMOTCHET.DataDefinition.FormulaFields("sYear").Text = "'" & iReportYear & "'"
        End If

        ' The main report's parameters get the adjusted year. Form 664, by contrast, passes
        ' Frm664's year unchanged.
        objMOTCHET.SetParameterValue("MONTH", iReportMonth)
        objMOTCHET.SetParameterValue("YEAR", iReportYear)

        If Common.FormatDateForEqual(sDate) >= Common.FormatDateForEqual("01.01.2017") Then
            ' On the newest templates, "Раздел 2" has its own MONTH and YEAR parameters, so they
            ' are set separately by subreport name.
            objMOTCHET.SetParameterValue("MONTH", iReportMonth, "Раздел 2")
            objMOTCHET.SetParameterValue("YEAR", iReportYear, "Раздел 2")
        End If
        If Common.FormatDateForEqual(sDate) >= Common.FormatDateForEqual("01.10.2008") Then
            ' An empty BanksIncludeCount is sent as "-1". Otherwise its trimmed text is sent, and
            ' IIf evaluates both branches before choosing one.
            objMOTCHET.SetParameterValue("@BANKS_INCLUDE_COUNT",
                                         IIf(Frm402.BanksIncludeCount.Trim.Length > 0,
                                             Frm402.BanksIncludeCount.Trim, (-1).ToString))
        End If

        '-- печать в две стороны листа
        If blnPrintDuplex = False Then
            ' The duplex rule is the same as for form 664: off when blnPrintDuplex is False,
            ' otherwise the printer default.
            objMOTCHET.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex
        Else
            objMOTCHET.PrintOptions.PrinterDuplex = PrinterDuplex.Default
        End If

        ' The finished report is handed to the viewer only after all bindings, formulas and
        ' parameters are in place.
        FrmReportViewer.Viewer.ReportSource = objMOTCHET
    End Sub

#End Region

End Class

' Picks which contract-form printing routine to run and builds the oldest layout itself when no
' newer routine applies. The PRIZ_138 attribute chooses the family: "2" goes to the 181I routines,
' and any other value goes to the 138I routines or to the inline 117I block. Within a family, the
' contract's closing date chooses the dated variant, or the program's base date if the contract
' has none. The inline block fills a main DataSet from three stored procedures and fills twelve
' named subreports from twelve more. It then sets parameters and section visibility, and finally
' shows, prints or exports the report depending on TypePrint.
Option Strict Off
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports BCCAS

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PrR1_181I and Npp are passed only to the three 181I routines. The 138I routines and the
    ''' inline 117I block ignore them, and Copies is ignored by the view and export branches.
    ''' </summary>
    Public Shared Sub Print_VBK_CONTRAKT(ByVal TypePrint As Integer, ByVal RESIDENT_ID As String, ByVal PS_ID As String, _
                              ByVal FileName As String, ByVal ExportFormat As String, Optional ByVal Copies As Integer = 1, Optional ByVal PrR1_181I As Boolean = False, Optional ByVal Npp As Integer = 0)
        ' tU holds the PRIZ_138 attribute as text and drives the family choice. D_Close holds the
        ' closing date, and a blank value means the base date is used for the cut-offs instead.
        Dim tU As String, D_Close As String
        tU = Read_PS_REKV_by_ID(RESIDENT_ID, PS_ID, "PRIZ_138").ToString
        ' With Option Strict Off, the attribute value is converted to String on assignment. A
        ' non-blank D_Close must parse with CDate further down, or the dated comparisons throw
        ' before any report is built.
        D_Close = Read_PS_REKV_by_ID(RESIDENT_ID, PS_ID, "D_CLOSE")
        ' "2" always routes to a 181I variant. Every other value, including "1" and anything
        ' unexpected, goes through the 138I/117I branch.
        If tU = "2" Then
            ' The cut-offs are tested newest first, so the first threshold the date reaches wins.
            ' For example, a base date of 15.06.2023 is earlier than 01.04.2024 but not earlier
            ' than 01.10.2022, so it selects the 6062U variant.
            If D_Close.Trim.Length = 0 Then
                ' Both sides go through Common.FormatDateForEqual, so the formatted base date and
                ' the literal thresholds are compared in the same form.
                If Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) >= Common.FormatDateForEqual("01.04.2024") Then
                    Print_VBK_CONTRAKT_181I_6663U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, PrR1_181I, Npp)
                ElseIf Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) >= Common.FormatDateForEqual("01.10.2022") Then
                    Print_VBK_CONTRAKT_181I_6062U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, PrR1_181I, Npp)
                Else
                    ' Dates before 01.10.2022 fall through to the plain 181I routine, and that
                    ' routine has no lower bound.
                    Print_VBK_CONTRAKT_181I(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, PrR1_181I, Npp)
                End If
            Else
                ' For a closed contract, the closing date replaces the base date, so the form
                ' version follows the contract's closing date rather than today's working date.
                If Common.FormatDateForEqual(Format(CDate(D_Close), "dd.MM.yyyy")) >= Common.FormatDateForEqual("01.04.2024") Then
                    Print_VBK_CONTRAKT_181I_6663U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, PrR1_181I, Npp)
                ElseIf Common.FormatDateForEqual(Format(CDate(D_Close), "dd.MM.yyyy")) >= Common.FormatDateForEqual("01.10.2022") Then
                    Print_VBK_CONTRAKT_181I_6062U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, PrR1_181I, Npp)
                Else
                    Print_VBK_CONTRAKT_181I(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, PrR1_181I, Npp)
                End If
            End If
        Else
            ' This is the non-"2" family for an open contract. The base date picks among the 138I
            ' variants, with 23.02.2015 and 01.10.2013 as cut-offs, checked newest first.
            If D_Close.Trim.Length = 0 Then
                If Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) >= Common.FormatDateForEqual("23.02.2015") Then
                    Print_VBK_CONTRAKT_138I_3438U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies)
                ElseIf Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) >= Common.FormatDateForEqual("01.10.2013") Then
                    Print_VBK_CONTRAKT_138I_3016U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies)
                ElseIf Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) >= Common.FormatDateForEqual("01.10.2012") Or tU = "1" Then
                    Print_VBK_CONTRAKT_138I(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies)
                Else
                    ' Jumps to the shared 117I block below, so open and closed contracts use one
                    ' copy of the old-layout code.
                    GoTo Print_VBK_CONTRAKT_117I
                End If
            Else
                ' For a closed contract, the date ladder applies only when tU is "1". Any other
                ' value falls straight into the 117I block below, whatever the closing date.
                If tU = "1" Then
                    If Common.FormatDateForEqual(Format(CDate(D_Close), "dd.MM.yyyy")) >= Common.FormatDateForEqual("23.02.2015") Then
                        Print_VBK_CONTRAKT_138I_3438U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies)
                    ElseIf Common.FormatDateForEqual(Format(CDate(D_Close), "dd.MM.yyyy")) >= Common.FormatDateForEqual("01.10.2013") Then
                        Print_VBK_CONTRAKT_138I_3016U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies)
                    ElseIf Common.FormatDateForEqual(Format(CDate(D_Close), "dd.MM.yyyy")) >= Common.FormatDateForEqual("01.10.2012") Then
                        Print_VBK_CONTRAKT_138I(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies)
                    Else
                        ' A flagged contract closed before 01.10.2012 still gets the 117I layout,
                        ' through the same label.
                        GoTo Print_VBK_CONTRAKT_117I
                    End If
                Else
' Reached either by falling through the Else (closed and not flagged) or by the GoTo jumps above
' (an old date).
Print_VBK_CONTRAKT_117I:
                    ' The report document is created before any query runs. For that reason, every
                    ' failure exit below disposes it first.
                    Dim _reportDocument As New VBK_CONTRACT_117I
                    Dim ds As New DataSet
                    Dim cmSel As SqlClient.SqlCommand
                    Dim dt As DataTable
                    Dim qi As BCCAS.Security.ExecuteQueryInfo
                    ' The main report is bound to a DataSet of named tables. These twelve results
                    ' stay separate and are bound to subreports one by one later.
                    Dim qiKontrakt, qiOplata, qiOplataItog, qiConfirm, qiConfirm0105, qiConfirm1014, qiObespech, qiObespechItog, qiRezerv, qiKredit, qiKreditItog, qiSaldo As BCCAS.Security.ExecuteQueryInfo

                    ' Each call takes the same three keys: the current bank, plus the resident and
                    ' contract ids converted with CInt. A non-numeric id throws here before any
                    ' query runs.
                    cmSel = Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
                    cmSel.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                    cmSel.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
                    cmSel.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
                    ' On any non-OK status, the error is shown and the routine exits with nothing
                    ' printed. Tables fetched earlier are simply dropped.
                    qi = BCCAS.Security.Sql.ExecuteQuery(cmSel)
                    If qi.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
                        BCCAS.Message.Error("Ошибка при формировании отчёта.", qi.Error)
                        _reportDocument.Dispose() : Exit Sub
                    End If
                    ' The table is renamed to the procedure name, which must match the table name
                    ' the report expects for its main data.
                    qi.DT.TableName = "PS_SELECT_PRINT"
                    dt = qi.DT
                    ' A DataTable can belong to only one DataSet, so it is removed from the
                    ' query's own DataSet before being added to ds. Adding it without removing it
                    ' first would raise an exception.
                    qi.DS.Tables.Remove(dt)
                    ds.Tables.Add(dt)

                    ' This table and the next are added to ds in the same way under their
                    ' procedure names. The main report therefore receives exactly three named
                    ' tables.
                    cmSel = Current.Sql.NewSqlCommand("dbo.RAZRESH_SELECT", CommandType.StoredProcedure)
                    cmSel.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                    cmSel.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
                    cmSel.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
                    qi = BCCAS.Security.Sql.ExecuteQuery(cmSel)
                    If qi.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
                        BCCAS.Message.Error("Ошибка при формировании отчёта.", qi.Error)
                        _reportDocument.Dispose() : Exit Sub
                    End If
                    qi.DT.TableName = "RAZRESH_SELECT"
                    dt = qi.DT
                    qi.DS.Tables.Remove(dt)
                    ds.Tables.Add(dt)

                    cmSel = Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)
                    cmSel.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                    cmSel.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
                    cmSel.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
                    qi = BCCAS.Security.Sql.ExecuteQuery(cmSel)
                    If qi.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
                        BCCAS.Message.Error("Ошибка при формировании отчёта.", qi.Error)
                        _reportDocument.Dispose() : Exit Sub
                    End If
                    qi.DT.TableName = "IN_PART_SELECT_BY_PS"
                    dt = qi.DT
                    qi.DS.Tables.Remove(dt)
                    ds.Tables.Add(dt)

                    '<---- Основной отчёт
                    _reportDocument.SetDataSource(ds)

                    ' @LAST_DOP is 1 when blnPrintVBKAllDopSogl is set, and 0 otherwise. It is the
                    ' only extra parameter among the subreport queries.
                    cmSel = Current.Sql.NewSqlCommand("dbo.CRP_VBK_KONTRAKT", CommandType.StoredProcedure)
                    cmSel.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                    cmSel.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
                    cmSel.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
                    cmSel.Parameters.AddWithValue("@LAST_DOP", IIf([GLOBAL].blnPrintVBKAllDopSogl, 1, 0))
                    qiKontrakt = BCCAS.Security.Sql.ExecuteQuery(cmSel)
                    If qiKontrakt.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
                        BCCAS.Message.Error("Ошибка при формировании отчёта.", qiKontrakt.Error)
                        _reportDocument.Dispose() : Exit Sub
                    End If

                    ' The remaining eleven queries follow one pattern. Each result is kept whole
                    ' in its own variable, and the first failure aborts the report.
                    cmSel = Current.Sql.NewSqlCommand("dbo.CRP_VBK_OPLATA", CommandType.StoredProcedure)
                    cmSel.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                    cmSel.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
                    cmSel.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
                    qiOplata = BCCAS.Security.Sql.ExecuteQuery(cmSel)
                    If qiOplata.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
                        BCCAS.Message.Error("Ошибка при формировании отчёта.", qiOplata.Error)
                        _reportDocument.Dispose() : Exit Sub
                    End If
                    cmSel = Current.Sql.NewSqlCommand("dbo.CRP_VBK_OPLATA_ITOG", CommandType.StoredProcedure)
                    cmSel.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                    cmSel.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
                    cmSel.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
                    qiOplataItog = BCCAS.Security.Sql.ExecuteQuery(cmSel)
                    If qiOplataItog.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
                        BCCAS.Message.Error("Ошибка при формировании отчёта.", qiOplataItog.Error)
                        _reportDocument.Dispose() : Exit Sub
                    End If
                    cmSel = Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM", CommandType.StoredProcedure)
                    cmSel.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                    cmSel.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
                    cmSel.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
                    qiConfirm = BCCAS.Security.Sql.ExecuteQuery(cmSel)
                    If qiConfirm.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
                        BCCAS.Message.Error("Ошибка при формировании отчёта.", qiConfirm.Error)
                        _reportDocument.Dispose() : Exit Sub
                    End If
                    cmSel = Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_ITOG_0105", CommandType.StoredProcedure)
                    cmSel.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                    cmSel.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
                    cmSel.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
                    qiConfirm0105 = BCCAS.Security.Sql.ExecuteQuery(cmSel)
                    If qiConfirm0105.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
                        BCCAS.Message.Error("Ошибка при формировании отчёта.", qiConfirm0105.Error)
                        _reportDocument.Dispose() : Exit Sub
                    End If
                    cmSel = Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_ITOG_1014", CommandType.StoredProcedure)
                    cmSel.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                    cmSel.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
                    cmSel.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
                    qiConfirm1014 = BCCAS.Security.Sql.ExecuteQuery(cmSel)
                    If qiConfirm1014.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
                        BCCAS.Message.Error("Ошибка при формировании отчёта.", qiConfirm1014.Error)
                        _reportDocument.Dispose() : Exit Sub
                    End If
                    cmSel = Current.Sql.NewSqlCommand("dbo.CRP_VBK_OBESPECH", CommandType.StoredProcedure)
                    cmSel.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                    cmSel.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
                    cmSel.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
                    qiObespech = BCCAS.Security.Sql.ExecuteQuery(cmSel)
                    If qiObespech.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
                        BCCAS.Message.Error("Ошибка при формировании отчёта.", qiObespech.Error)
                        _reportDocument.Dispose() : Exit Sub
                    End If
                    cmSel = Current.Sql.NewSqlCommand("dbo.CRP_VBK_OBESPECH_ITOG", CommandType.StoredProcedure)
                    cmSel.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                    cmSel.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
                    cmSel.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
                    qiObespechItog = BCCAS.Security.Sql.ExecuteQuery(cmSel)
                    If qiObespechItog.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
                        BCCAS.Message.Error("Ошибка при формировании отчёта.", qiObespechItog.Error)
                        _reportDocument.Dispose() : Exit Sub
                    End If
                    cmSel = Current.Sql.NewSqlCommand("dbo.CRP_VBK_REZERV", CommandType.StoredProcedure)
                    cmSel.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                    cmSel.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
                    cmSel.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
                    qiRezerv = BCCAS.Security.Sql.ExecuteQuery(cmSel)
                    If qiRezerv.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
                        BCCAS.Message.Error("Ошибка при формировании отчёта.", qiRezerv.Error)
                        _reportDocument.Dispose() : Exit Sub
                    End If
                    cmSel = Current.Sql.NewSqlCommand("dbo.CRP_VBK_KREDIT", CommandType.StoredProcedure)
                    cmSel.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                    cmSel.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
                    cmSel.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
                    qiKredit = BCCAS.Security.Sql.ExecuteQuery(cmSel)
                    If qiKredit.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
                        BCCAS.Message.Error("Ошибка при формировании отчёта.", qiKredit.Error)
                        _reportDocument.Dispose() : Exit Sub
                    End If
                    cmSel = Current.Sql.NewSqlCommand("dbo.CRP_VBK_KREDIT_ITOG", CommandType.StoredProcedure)
                    cmSel.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                    cmSel.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
                    cmSel.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
                    qiKreditItog = BCCAS.Security.Sql.ExecuteQuery(cmSel)
                    If qiKreditItog.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
                        BCCAS.Message.Error("Ошибка при формировании отчёта.", qiKreditItog.Error)
                        _reportDocument.Dispose() : Exit Sub
                    End If

                    ' PS_SALDO feeds the last section, VII.
                    cmSel = Current.Sql.NewSqlCommand("dbo.PS_SALDO", CommandType.StoredProcedure)
                    cmSel.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                    cmSel.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
                    cmSel.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
                    qiSaldo = BCCAS.Security.Sql.ExecuteQuery(cmSel)
                    If qiSaldo.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
                        BCCAS.Message.Error("Ошибка при формировании отчёта.", qiSaldo.Error)
                        _reportDocument.Dispose() : Exit Sub
                    End If

                    ' Subreports are matched by trimmed name against the twelve section captions.
                    ' A subreport whose name matches none of them gets no data source from this
                    ' loop.
                    For Each rob As ReportDocument In _reportDocument.Subreports
                        Select Case rob.Name.Trim
                            ' Each caption maps to one query result. "Всего" captions take the
                            ' matching ITOG procedure, and section III has two totals: 01-05 and
                            ' 10-14.
                            Case "Раздел I."
                                rob.SetDataSource(qiKontrakt.DT)
                            Case "Раздел II."
                                rob.SetDataSource(qiOplata.DT)
                            Case "Раздел II. Всего"
                                rob.SetDataSource(qiOplataItog.DT)
                            Case "Раздел III."
                                rob.SetDataSource(qiConfirm.DT)
                            Case "Раздел III. Всего 01-05"
                                rob.SetDataSource(qiConfirm0105.DT)
                            Case "Раздел III. Всего 10-14"
                                rob.SetDataSource(qiConfirm1014.DT)
                            Case "Раздел IV."
                                rob.SetDataSource(qiObespech.DT)
                            Case "Раздел IV. Всего"
                                rob.SetDataSource(qiObespechItog.DT)
                            Case "Раздел V."
                                rob.SetDataSource(qiRezerv.DT)
                            Case "Раздел VI."
                                rob.SetDataSource(qiKredit.DT)
                            Case "Раздел VI. Всего"
                                rob.SetDataSource(qiKreditItog.DT)
                            Case "Раздел VII."
                                rob.SetDataSource(qiSaldo.DT)
                        End Select
                    Next

                    ' Parameter names must match the report's own, including the "@" prefix on the
                    ' three print flags. FIO and DOL are trimmed before they are passed in.
                    _reportDocument.SetParameterValue("FIO", [GLOBAL].sFIOVBK.Trim())
                    _reportDocument.SetParameterValue("DOL", [GLOBAL].sDOLVBK.Trim())
                    _reportDocument.SetParameterValue("@PRINT_NPS", [GLOBAL].blnPrint_N_PS)
                    _reportDocument.SetParameterValue("@PRINT_NPAGE", [GLOBAL].blnPrint_N_Page)
                    _reportDocument.SetParameterValue("@PRINT_TELEX", [GLOBAL].blnPrint_TELEX)
                    _reportDocument.SetParameterValue("PRINT_GR31_N_DOPSOGL", [GLOBAL].blnPrint_GR31VBK_N_DOPSOGL)
                    Dim s_Date As String
                    ' The printed date defaults to the base date in dd.MM.yyyy form.
                    s_Date = Format(Common.gBaseDate, "dd.MM.yyyy")
                    ' The override applies only when signature printing is on and the stored date
                    ' is non-blank. "And" evaluates both sides, so sDATEVBK is trimmed even when
                    ' the flag is off.
                    If [GLOBAL].blnPrint_Podpis_VBK And [GLOBAL].sDATEVBK.Trim.Length > 0 Then
                        s_Date = [GLOBAL].sDATEVBK.Trim
                    End If

                    _reportDocument.SetParameterValue("DATE", s_Date)
                    ' d_cas117u starts empty and is filled by Def_D_PS for this contract. Only a
                    ' non-blank result is compared with the 28.10.2008 cut-off.
                    Dim d_cas117u As String = ""
                    Def_D_PS(d_cas117u, RESIDENT_ID, PS_ID)
                    If d_cas117u.Trim.Length > 0 Then
                        ' Sections 23, 25, 27, 29 and 31 are hidden together for a date on or
                        ' after 28.10.2008. For example, 15.11.2008 hides them whatever
                        ' blnPrintVBK_2080U says.
                        If Common.FormatDateForEqual(d_cas117u) >= Common.FormatDateForEqual("28.10.2008") Then
                            _reportDocument.Section23.SectionFormat.EnableSuppress = True
                            _reportDocument.Section25.SectionFormat.EnableSuppress = True
                            _reportDocument.Section27.SectionFormat.EnableSuppress = True
                            _reportDocument.Section29.SectionFormat.EnableSuppress = True
                            _reportDocument.Section31.SectionFormat.EnableSuppress = True
                        ElseIf [GLOBAL].blnPrintVBK_2080U Then
                            _reportDocument.Section23.SectionFormat.EnableSuppress = True
                            _reportDocument.Section25.SectionFormat.EnableSuppress = True
                            _reportDocument.Section27.SectionFormat.EnableSuppress = True
                            _reportDocument.Section29.SectionFormat.EnableSuppress = True
                            _reportDocument.Section31.SectionFormat.EnableSuppress = True
                        Else
                            _reportDocument.Section23.SectionFormat.EnableSuppress = False
                            _reportDocument.Section25.SectionFormat.EnableSuppress = False
                            _reportDocument.Section27.SectionFormat.EnableSuppress = False
                            _reportDocument.Section29.SectionFormat.EnableSuppress = False
                            _reportDocument.Section31.SectionFormat.EnableSuppress = False
                        End If
                    Else
                        ' With no date from Def_D_PS, the 2080U flag alone controls the same five
                        ' sections.
                        If [GLOBAL].blnPrintVBK_2080U Then
                            _reportDocument.Section23.SectionFormat.EnableSuppress = True
                            _reportDocument.Section25.SectionFormat.EnableSuppress = True
                            _reportDocument.Section27.SectionFormat.EnableSuppress = True
                            _reportDocument.Section29.SectionFormat.EnableSuppress = True
                            _reportDocument.Section31.SectionFormat.EnableSuppress = True
                        Else
                            _reportDocument.Section23.SectionFormat.EnableSuppress = False
                            _reportDocument.Section25.SectionFormat.EnableSuppress = False
                            _reportDocument.Section27.SectionFormat.EnableSuppress = False
                            _reportDocument.Section29.SectionFormat.EnableSuppress = False
                            _reportDocument.Section31.SectionFormat.EnableSuppress = False
                        End If
                    End If
                    ' Section 35 is shown only when signature printing is on. It is set explicitly
                    ' both ways, so the result does not depend on the report's saved default.
                    If [GLOBAL].blnPrint_Podpis_VBK Then
                        _reportDocument.Section35.SectionFormat.EnableSuppress = False
                    Else
                        _reportDocument.Section35.SectionFormat.EnableSuppress = True
                    End If
                    ' Without duplex, the printer is forced to Simplex. With duplex, the printer's
                    ' default setting is used rather than a specific two-sided mode.
                    If Not [GLOBAL].blnPrintDuplex Then _reportDocument.PrintOptions.PrinterDuplex = CrystalDecisions.Shared.PrinterDuplex.Simplex Else _reportDocument.PrintOptions.PrinterDuplex = CrystalDecisions.Shared.PrinterDuplex.Default
                    ' TypePrint 0 shows the report, 1 prints it and 2 exports it. Any other value
                    ' does nothing and leaves the document undisposed.
                    Select Case TypePrint
                        Case 0  'просмотр
                            ' The document is not disposed in the view branch because the viewer
                            ' keeps using it as its report source.
                            Viewer.ReportSource = _reportDocument
                        Case 1  'печать
                            ' The printed record filter is copied from the viewer's current
                            ' selection formula, so print and export apply the same filter as the
                            ' screen.
                            _reportDocument.RecordSelectionFormula = Viewer.SelectionFormula
                            Try
                                ' The arguments print Copies collated copies of pages 1 to 9999.
                                ' Finally disposes the document even if printing throws, and the
                                ' exception then still reaches the caller.
                                _reportDocument.PrintToPrinter(Copies, True, 1, 9999)
                            Finally
                                _reportDocument.Dispose()
                            End Try
                        Case 2  'Экспорт
                            Dim Ext As String
                            Dim ExportType As System.Int32
                            ' The format is matched case-insensitively. For example, "pdf" becomes
                            ' "PDF" and produces FileName & ".pdf", while any unrecognised value
                            ' falls back to a Word .doc file.
                            Select Case ExportFormat.ToUpper()
                                Case "XLS"
                                    ' The Excel extension and type both follow VK.ExcelExt: "xlsx"
                                    ' selects the workbook format, and any other extension selects
                                    ' the older Excel format with that extension.
                                    Ext = "." & VK.ExcelExt
                                    ExportType = If(VK.ExcelExt = "xlsx", ExportFormatType.ExcelWorkbook, ExportFormatType.Excel)
                                Case "PDF"
                                    Ext = ".pdf"
                                    ExportType = ExportFormatType.PortableDocFormat
                                Case Else
                                    Ext = ".doc"
                                    ExportType = ExportFormatType.WordForWindows
                            End Select
                            Try
                                _reportDocument.RecordSelectionFormula = Viewer.SelectionFormula
                                ' FileName is expected without an extension, since the chosen one
                                ' is appended here.
                                _reportDocument.ExportToDisk(ExportType, FileName & Ext)
                                _reportDocument.Dispose()
                            Catch ex As Exception
                                ' ResourceName is read inside the message call before Dispose
                                ' runs, so the caption is built while the document is still alive.
                                ' The export error is shown and not rethrown.
                                BCCAS.Message.Error("Произошла ошибка при сохранении печатной формы ВБК по контракту (117-И)." & Chr(13) & Chr(10) & "Не удалось сформировать файл: " & Chr(13) & Chr(10) & FileName & Ext & Chr(13) & Chr(10) & "Возможно, файл открыт другой программой.", ex, "Отчет " & _reportDocument.ResourceName)
                                _reportDocument.Dispose()
                            End Try
                    End Select
                End If
            End If
        End If


    End Sub


End Class

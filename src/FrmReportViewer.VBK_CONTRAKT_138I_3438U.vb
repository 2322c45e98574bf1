' Builds one Crystal Reports printout for a single PS_ID of a RESIDENT_ID and sends it to the
' viewer, the printer or a file. Ten stored procedures run in turn with the current BANK_ID, and
' any failure aborts the whole job. The first result feeds the main report and the others are
' bound to subreports by their trimmed names. Report parameters, the logo and EP stamp picture,
' and the signature footer are then set from shared globals such as sFIOVBK, sDOLVBK, sDATEVBK,
' the blnPrint flags and gBaseDate, so these must be loaded before the call. TypePrint picks the
' output mode last.
Imports System.Data.SqlClient
Imports BCCAS
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FrmReportViewer
    Inherits Form

    ''' <summary>
    ''' Печатная форма для ПС 2020 или от 11.10.2021
    ''' </summary>
    ''' <param name="TypePrint">0-просмотр,1-печать,2-экспорт</param>
    Public Shared Sub Print_VBK_CONTRAKT_138I_3438U(ByVal TypePrint As Integer, _
    ByVal RESIDENT_ID As String, _
    ByVal PS_ID As String, _
    ByVal FileName As String, _
    ByVal ExportFormat As String, _
    Optional ByVal Copies As Integer = 1)

        ' The report object is created before any query so that each failure branch below can
        ' dispose it before leaving. On success it is disposed after printing or export, or handed
        ' to the viewer.
        Dim myRpt As New VBK_CONTRACT_138I_3438U
        'читаем содержание 

        Dim cmd1 As SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        ' Every query takes the same BANK_ID, RESIDENT_ID and PS_ID, so all sections describe the
        ' same record.
        cmd1.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)

        ' CInt throws on non-numeric text, so RESIDENT_ID and PS_ID must hold integer strings;
        ' that exception is not caught in this sub.
        cmd1.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd1.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim eqiPS As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd1)
        ' On failure the error is shown, the report is disposed and the sub exits. No later query
        ' runs and nothing is shown, printed or exported; the same pattern follows every query
        ' below.
        If eqiPS.Status <> Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при формировании отчёта.", eqiPS.Error, "")
            myRpt.Dispose() : Exit Sub
        End If
        ' The table is renamed before binding so that the main report receives it under the name
        ' PS_SELECT_PRINT.
        eqiPS.DT.TableName = "PS_SELECT_PRINT"
        myRpt.SetDataSource(eqiPS.DT)

        ' This result and those of the following queries are only held here; the subreport loop
        ' further down binds them.
        Dim cmd2 As SqlCommand = Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)
        cmd2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)

        cmd2.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd2.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim eqiNP As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd2)
        If eqiNP.Status <> Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при формировании отчёта.", eqiNP.Error, "")
            myRpt.Dispose() : Exit Sub
        End If

        Dim cmd3 As SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_PEREVOD_SELECT", CommandType.StoredProcedure)
        cmd3.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)

        cmd3.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd3.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim eqiPER As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd3)
        If eqiPER.Status <> Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при формировании отчёта.", eqiPER.Error, "")
            myRpt.Dispose() : Exit Sub
        End If


        Dim cmd_PS_MOD As SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_MOD_SELECT_PRINT_138I", CommandType.StoredProcedure)
        cmd_PS_MOD.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)

        cmd_PS_MOD.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_PS_MOD.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' This query and most of the ones below also pass gBaseDate as @D_CALC, so their rows
        ' depend on the current base date as well as on the PS_ID.
        cmd_PS_MOD.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim eqiPS_MOD As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd_PS_MOD)
        If eqiPS_MOD.Status <> Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при формировании отчёта.", eqiPS_MOD.Error, "")
            myRpt.Dispose() : Exit Sub
        End If
        Dim cmd1_Informations As SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_SELECT_BY_ID", CommandType.StoredProcedure)
        cmd1_Informations.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd1_Informations.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd1_Informations.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim eqiALL_PS As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd1_Informations)
        If eqiALL_PS.Status <> Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при формировании отчёта.", eqiALL_PS.Error, "")
            myRpt.Dispose() : Exit Sub
        End If
        Dim cmd1_ALL As SqlCommand = Current.Sql.NewSqlCommand("dbo.CRP_VBK_OPLATA_138", CommandType.StoredProcedure)
        cmd1_ALL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd1_ALL.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd1_ALL.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmd1_ALL.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim eqiALL_1 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd1_ALL)
        If eqiALL_1.Status <> Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при формировании отчёта.", eqiALL_1.Error, "")
            myRpt.Dispose() : Exit Sub
        End If
        ' The same procedure runs twice and differs only in @PR_N_RAZDEL_VBK. The value "1" here
        ' feeds "Раздел III.I" and the value "2" in the next call feeds "Раздел III.II".
        Dim cmd2_ALL As SqlCommand = Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_138", CommandType.StoredProcedure)
        cmd2_ALL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd2_ALL.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd2_ALL.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmd2_ALL.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", "1")
        cmd2_ALL.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim eqiALL_2 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd2_ALL)
        If eqiALL_2.Status <> Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при формировании отчёта.", eqiALL_2.Error, "")
            myRpt.Dispose() : Exit Sub
        End If
        Dim cmd3_ALL As SqlCommand = Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_138", CommandType.StoredProcedure)
        cmd3_ALL.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd3_ALL.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd3_ALL.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmd3_ALL.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", "2")
        cmd3_ALL.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim eqiALL_3 As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd3_ALL)
        If eqiALL_3.Status <> Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при формировании отчёта.", eqiALL_3.Error, "")
            myRpt.Dispose() : Exit Sub
        End If

        Dim cmd_IV_I As SqlCommand = Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_IV_I_SELECT", CommandType.StoredProcedure)
        cmd_IV_I.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_IV_I.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_IV_I.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmd_IV_I.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim eqiIV_I As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd_IV_I)
        If eqiIV_I.Status <> Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при формировании отчёта.", eqiIV_I.Error, "")
            myRpt.Dispose() : Exit Sub
        End If

        Dim cmd_IV_II As SqlCommand = Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_IV_II_SELECT", CommandType.StoredProcedure)
        cmd_IV_II.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_IV_II.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_IV_II.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmd_IV_II.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim eqiIV_II As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd_IV_II)
        If eqiIV_II.Status <> Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при формировании отчёта.", eqiIV_II.Error, "")
            myRpt.Dispose() : Exit Sub
        End If

        Dim cmd_V As SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_SALDO_138", CommandType.StoredProcedure)
        cmd_V.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_V.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_V.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmd_V.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim eqiV As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd_V)
        If eqiV.Status <> Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при формировании отчёта.", eqiV.Error, "")
            myRpt.Dispose() : Exit Sub
        End If


        ' sect3 is assigned only when gPR_EP_VBK is set, in the stamp block below.
        Dim sect3 As ReportObject

        'в каждый из подотчетов подсовываем dt
        For Each sect As ReportDocument In myRpt.Subreports
            ' Names are trimmed and then compared exactly. A subreport whose name matches no case
            ' gets no data source from this loop, so renaming a subreport in the report design
            ' means changing its case here too.
            Dim NameReport As Object = sect.Name.Trim
            Select Case NameReport

                Case "2. Реквизиты нерезидента (нерезидентов)"
                    sect.SetDataSource(eqiNP.DT)
                Case "4. Сведения об оформлении, o переводе и закрытии паспорта сделки"
                    sect.SetDataSource(eqiPER.DT)
                Case "5. Сведения о переоформлении паспорта сделки"
                    sect.SetDataSource(eqiPS_MOD.DT)
                Case "7.1. Сведения о разрешении"
                    ' Section 7.1 receives the PS_SELECT_BY_ID rows rather than the
                    ' PS_SELECT_PRINT rows bound to the main report.
                    sect.SetDataSource(eqiALL_PS.DT)

                Case "Раздел II."
                    sect.SetDataSource(eqiALL_1.DT)

                Case "Раздел III.I"
                    sect.SetDataSource(eqiALL_2.DT)
                Case "Раздел III.II"
                    sect.SetDataSource(eqiALL_3.DT)
                Case "Раздел IV.I."
                    sect.SetDataSource(eqiIV_I.DT)
                Case "Раздел IV.II."
                    sect.SetDataSource(eqiIV_II.DT)
                Case "Раздел V."
                    sect.SetDataSource(eqiV.DT)
            End Select

        Next

        'Настраиваем печатные формы

        myRpt.SetParameterValue("FIO", sFIOVBK.Trim)
        myRpt.SetParameterValue("DOL", sDOLVBK.Trim)
        'Печатать б/н позиции
        myRpt.SetParameterValue("@PRINT_NPS", blnPrint_N_PS)
        ' Parameter names must match those defined in the report, including the leading @ that
        ' only some of them carry.
        myRpt.SetParameterValue("@PRINT_NPAGE", blnPrint_N_Page)
        myRpt.SetParameterValue("@PRINT_TELEX", blnPrint_TELEX)
        myRpt.SetParameterValue("PRINT_GR31_N_DOPSOGL", blnPrint_GR31VBK_N_DOPSOGL)

        ' The logo path is passed only when the file exists and gPR_LOGO_VBK is non-blank;
        ' otherwise the report gets an empty string.
        myRpt.SetParameterValue("PATH_LOG", IIf(System.IO.File.Exists(gPath_LOGO_VBK) And gPR_LOGO_VBK.Trim.Length > 0, gPath_LOGO_VBK, ""))

        Dim gPath_EP As String = ""
        ' The EP stamp path is looked up only when gPR_EP_VBK is non-blank; otherwise PATH_EP
        ' stays empty.
        If gPR_EP_VBK.Trim.Length > 0 Then
            gPath_EP = CheckAndGetgPath_EP("VBK", RESIDENT_ID, PS_ID, "", "")
        End If
        myRpt.SetParameterValue("PATH_EP", gPath_EP)


        ' By default the printed date is gBaseDate in dd.MM.yyyy form.
        Dim date_ As String = Format(gBaseDate, "dd.MM.yyyy")

        ' sDATEVBK replaces it only when signature printing is on and the string is non-blank. It
        ' is then parsed with the same pattern, so it must be a two-digit day, a two-digit month
        ' and a four-digit year separated by dots.
        If blnPrint_Podpis_VBK And sDATEVBK.Trim.Length > 0 Then date_ = sDATEVBK.Trim
        myRpt.SetParameterValue("DATE", Convert.Date.FromString(date_, "dd.MM.yyyy"))


        If gPR_EP_VBK.Trim.Length > 0 Then
            ' Picture4 is sized by GetSizeForStamp. When gPR_CUR_SET_VBK is not "1", its position
            ' is then forced to gTOP_VBK and gLEFT_VBK; otherwise the position left by the design
            ' and GetSizeForStamp stays.
            sect3 = myRpt.PageFooterSection2.ReportObjects("Picture4")
            GetSizeForStamp(sect3, "VBK")
            If gPR_CUR_SET_VBK.Trim <> "1" Then
                myRpt.PageFooterSection2.ReportObjects("Picture4").Top = gTOP_VBK
                myRpt.PageFooterSection2.ReportObjects("Picture4").Left = gLEFT_VBK
            End If

            ' With EP on and gPR_NO_PODPIS_VBK non-blank, the signature frame, labels, DOL1, FIO1,
            ' the line and DATE1 are hidden and the stamp is left on its own. Without EP this flag
            ' has no effect.
            If gPR_NO_PODPIS_VBK.Trim.Length > 0 Then
                myRpt.PageFooterSection2.ReportObjects("Box6").ObjectFormat.EnableSuppress = True
                myRpt.PageFooterSection2.ReportObjects("Text3").ObjectFormat.EnableSuppress = True
                myRpt.PageFooterSection2.ReportObjects("Text6").ObjectFormat.EnableSuppress = True
                myRpt.PageFooterSection2.ReportObjects("DOL1").ObjectFormat.EnableSuppress = True
                myRpt.PageFooterSection2.ReportObjects("Text40").ObjectFormat.EnableSuppress = True
                myRpt.PageFooterSection2.ReportObjects("FIO1").ObjectFormat.EnableSuppress = True
                myRpt.PageFooterSection2.ReportObjects("Line8").ObjectFormat.EnableSuppress = True
                myRpt.PageFooterSection2.ReportObjects("Text78").ObjectFormat.EnableSuppress = True
                myRpt.PageFooterSection2.ReportObjects("Text80").ObjectFormat.EnableSuppress = True
                myRpt.PageFooterSection2.ReportObjects("DATE1").ObjectFormat.EnableSuppress = True
            End If
        End If


        ' Footer section 2 holds the signature block and the stamp. When blnPrint_Podpis_VBK is
        ' false the whole section is suppressed, so none of the settings above show.
        If blnPrint_Podpis_VBK = True Then
            myRpt.PageFooterSection2.SectionFormat.EnableSuppress = False
        Else
            myRpt.PageFooterSection2.SectionFormat.EnableSuppress = True
        End If

        'print options------------------------------------------------------------------------------------------------------------------------------------------------------------------
        If blnPrintDuplex = False Then
            ' When duplex is off, single-sided printing is forced; otherwise the printer's own
            ' default is used.
            myRpt.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex
        Else
            myRpt.PrintOptions.PrinterDuplex = PrinterDuplex.Default
        End If
        'END print options------------------------------------------------------------------------------------------------------------------------------------------------------------


        Select Case TypePrint
            Case 0
                ' In view mode the report is handed to Viewer and is not disposed, because the
                ' viewer keeps using it.
                Viewer.ReportSource = myRpt
            Case 1
                Try
                    ' The copies are collated and pages 1 to 9999 are requested. The Finally block
                    ' disposes the report even if printing throws, and the exception still
                    ' propagates to the caller.
                    myRpt.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    myRpt.Dispose()
                End Try
            Case 2
                Dim ext As String, i As Integer
                ' ExportFormat is compared without regard to case. Any value other than XLS or
                ' PDF, including an empty string, exports a .doc file.
                Select Case ExportFormat.ToUpper()
                    Case "XLS"
                        ext = "." & VK.ExcelExt
                        ' i is the export format code passed to ExportToDisk. For XLS it follows
                        ' VK.ExcelExt: "xlsx" gives ".xlsx" and 16, and any other value, such as
                        ' "xls", gives ".xls" and 4.
                        i = If(VK.ExcelExt = "xlsx", 16, 4)
                    Case "PDF"
                        ext = ".pdf"
                        i = 5
                    Case Else
                        ext = ".doc"
                        i = 3
                End Select
                Try
                    ' FileName comes without an extension and ext is appended to it; for example,
                    ' "out\vbk" with PDF is written as "out\vbk.pdf".
                    myRpt.ExportToDisk(i, FileName & ext)
                    myRpt.Dispose()
                Catch ex As Exception
                    ' The message shows the full file name and mentions that the file may be open
                    ' in another program. It also reads myRpt.ResourceName, so it must be built
                    ' before the report is disposed.
                    Message.Error("Произошла ошибка при сохранении печатной формы ВБК по контракту (138-И с учетом 3438-У)." & vbNewLine & _
                                  "Не удалось сформировать файл: " & vbNewLine & _
                                  FileName & ext & vbNewLine & _
                                  "Возможно, файл открыт другой программой.", ex, "Отчет " & myRpt.ResourceName)
                    ' Disposal comes after the message because the message reads ResourceName from
                    ' the report.
                    myRpt.Dispose()
                End Try
        End Select
    End Sub
End Class

' Builds a Crystal Reports contract form for one resident and contract, then shows, prints or
' exports it. Print_VBK_CONTRAKT_181I_6062U runs a fixed series of stored procedures, each keyed
' by the current bank and the given RESIDENT_ID and PS_ID. It binds the first result to the main
' report and the rest to subreports matched by name. It then sets report parameters and footer
' visibility from the shared [GLOBAL] settings. Every query must succeed before the next one runs:
' the first failure shows an error, disposes the report and exits, so no partial report is ever
' shown or printed.
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Message
Imports BCCAS.Security
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports VK
Imports System.IO
Imports System.Web
Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TypePrint selects the output: 0 hands the report to Viewer, 1 prints Copies copies, and 2
    ''' exports to FileName plus an extension chosen from ExportFormat. PrR1 hides a fixed set of
    ''' report footer sections. RESIDENT_ID and PS_ID arrive as strings and are converted with CInt
    ''' at every query, so a non-numeric value throws before the first query runs.
    ''' </summary>
    Public Shared Sub Print_VBK_CONTRAKT_181I_6062U(ByVal TypePrint As Integer, _
                                       ByVal RESIDENT_ID As String, _
                                       ByVal PS_ID As String, _
                                       ByVal FileName As String, ByVal ExportFormat As String, _
                                       Optional ByVal Copies As Integer = 1, Optional ByVal PrR1 As Boolean = False, Optional ByVal Npp As Integer = 0)


        ' отчёт
        Dim rpt181I_6062 As VBK_CONTRACT_181I_6062U = New VBK_CONTRACT_181I_6062U 'объявляем отчет ()



        '*******************************заполняем отчет по контракту (приложение №1 (СПФ))*********************************
        ' формируем таблицы

        '999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999
        'таблица1
        ' заполняем таблицу
        Dim SelectCommand1 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        ' The same three keys (bank from MDI.CurrentID, resident, contract) are repeated for every
        ' procedure below, so each table describes the same contract.
        SelectCommand1.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SelectCommand1.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SelectCommand1.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        ' Status is checked before DT is read, because on failure the error details are in
        ' info1.Error and DT is not used.
        Dim info1 As ExecuteQueryInfo = Sql.ExecuteQuery(SelectCommand1)
        If info1.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка при формировании отчёта.", info1.Error, "")
            rpt181I_6062.Dispose() : Exit Sub
        End If
        ' The table is renamed to the procedure name before it becomes the main report's data
        ' source, so the report sees it under that name.
        info1.DT.TableName = "PS_SELECT_PRINT"
        rpt181I_6062.SetDataSource(info1.DT)


        '999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999
        'таблица3
        ' заполняем таблицу
        Dim SelectCommand2 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)
        SelectCommand2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SelectCommand2.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SelectCommand2.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        ' info3 is not bound here; like the other results below, it is held until the subreport
        ' loop assigns it by subreport name.
        Dim info3 As ExecuteQueryInfo = Sql.ExecuteQuery(SelectCommand2)
        If info3.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка при формировании отчёта.", info3.Error, "")
            rpt181I_6062.Dispose() : Exit Sub
        End If
        '999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999
        'таблица4
        ' заполняем таблицу

        Dim SelectCommand4 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_PEREVOD_SELECT", CommandType.StoredProcedure)
        SelectCommand4.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SelectCommand4.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SelectCommand4.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim info4 As ExecuteQueryInfo = Sql.ExecuteQuery(SelectCommand4)
        If info4.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка при формировании отчёта.", info4.Error, "")
            rpt181I_6062.Dispose() : Exit Sub
        End If
        '999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999
        'таблица5
        ' заполняем таблицу
        Dim SelectCommand5 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_MOD_SELECT_PRINT_138I", CommandType.StoredProcedure)
        SelectCommand5.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SelectCommand5.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SelectCommand5.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' This and several later procedures also take @D_CALC from Common.gBaseDate, so their rows
        ' are calculated as of the application's base date rather than today.
        SelectCommand5.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim info5 As ExecuteQueryInfo = Sql.ExecuteQuery(SelectCommand5)
        If info5.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка при формировании отчёта.", info5.Error, "")
            rpt181I_6062.Dispose() : Exit Sub
        End If
        '999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999
        'таблица8
        ' заполняем таблицу
        Dim SelectCommand8 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        SelectCommand8.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SelectCommand8.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SelectCommand8.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' This runs the same procedure with the same keys as the main table, giving a separate
        ' DataTable for the subreport in section 8.
        Dim info8 As ExecuteQueryInfo = Sql.ExecuteQuery(SelectCommand8)
        If info8.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка при формировании отчёта.", info8.Error, "")
            rpt181I_6062.Dispose() : Exit Sub
        End If
        '999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999
        ' заполняем таблицуРаздел II
        Dim SelectCommand30 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.CRP_VBK_OPLATA_138", CommandType.StoredProcedure)
        SelectCommand30.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SelectCommand30.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SelectCommand30.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        SelectCommand30.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim info30 As ExecuteQueryInfo = Sql.ExecuteQuery(SelectCommand30)
        If info30.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка при формировании отчёта.", info30.Error, "")
            rpt181I_6062.Dispose() : Exit Sub
        End If
        '999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999
        'Раздел III.I.
        Dim SelectCommand31 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_138", CommandType.StoredProcedure)
        SelectCommand31.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SelectCommand31.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SelectCommand31.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' The same procedure backs sections III.I and III.II; only @PR_N_RAZDEL_VBK differs, "1"
        ' here and "2" in the next call.
        SelectCommand31.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", "1")
        SelectCommand31.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim info31 As ExecuteQueryInfo = Sql.ExecuteQuery(SelectCommand31)
        If info31.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка при формировании отчёта.", info31.Error, "")
            rpt181I_6062.Dispose() : Exit Sub
        End If
        'Раздел III.II.
        Dim SelectCommand32 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_138", CommandType.StoredProcedure)
        SelectCommand32.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SelectCommand32.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SelectCommand32.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        SelectCommand32.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", "2")
        SelectCommand32.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim info32 As ExecuteQueryInfo = Sql.ExecuteQuery(SelectCommand32)
        If info32.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка при формировании отчёта.", info32.Error, "")
            rpt181I_6062.Dispose() : Exit Sub
        End If
        '999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999
        'Раздел IV.I.
        Dim SelectCommand17 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_IV_I_SELECT", CommandType.StoredProcedure)
        SelectCommand17.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SelectCommand17.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SelectCommand17.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        SelectCommand17.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim info17 As ExecuteQueryInfo = Sql.ExecuteQuery(SelectCommand17)
        If info17.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка при формировании отчёта.", info17.Error, "")
            rpt181I_6062.Dispose() : Exit Sub
        End If
        '999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999
        'Раздел IV.II.
        Dim SelectCommand18 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_IV_II_SELECT", CommandType.StoredProcedure)
        SelectCommand18.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SelectCommand18.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SelectCommand18.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        SelectCommand18.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim info18 As ExecuteQueryInfo = Sql.ExecuteQuery(SelectCommand18)
        If info18.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка при формировании отчёта.", info18.Error, "")
            rpt181I_6062.Dispose() : Exit Sub
        End If
        '
        'Раздел V.
        Dim SelectCommand9 As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_SALDO_138", CommandType.StoredProcedure)
        SelectCommand9.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SelectCommand9.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SelectCommand9.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        SelectCommand9.Parameters.AddWithValue("@D_CALC", Common.gBaseDate)
        Dim info9 As ExecuteQueryInfo = Sql.ExecuteQuery(SelectCommand9)
        If info9.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка при формировании отчёта.", info9.Error, "")
            rpt181I_6062.Dispose() : Exit Sub
        End If
        '999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999999
        Dim subReport As CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' Each subreport is matched by its trimmed name against exact titles, punctuation
        ' included. A subreport whose name matches none of them gets no data source from this
        ' loop, and renaming a subreport in the report design would silently leave it unbound.
        For Each subReport In rpt181I_6062.Subreports
            ' Get the name of the subreport
            Select Case subReport.Name.Trim
                Case "2. Реквизиты нерезидента (нерезидентов)" ' таблица 3
                    subReport.SetDataSource(info3.DT)
                Case "4. Сведения о постановке на учет, переводе и снятии с учета контракта" ' таблица 4
                    subReport.SetDataSource(info4.DT)
                ' Doubled quotes inside the literal stand for one quote character, so the name
                ' matched is the title with the section name in quotes.
                Case "5. Сведения о внесении изменений в раздел I ""Учетная информация""" ' таблица 5
                    subReport.SetDataSource(info5.DT)
                Case "8. Сведения о резиденте, которому уступаются требования (на которого переводится долг) по контракту" ' таблица 8
                    subReport.SetDataSource(info8.DT)
                Case "Раздел II." ' таблица 30
                    subReport.SetDataSource(info30.DT)
                Case "Раздел III.I" ' таблица 31
                    subReport.SetDataSource(info31.DT)
                Case "Раздел III.II" ' таблица 32
                    subReport.SetDataSource(info32.DT)
                Case "Раздел IV.I." ' таблица 17
                    subReport.SetDataSource(info17.DT)
                Case "Раздел IV.II." ' таблица 18
                    subReport.SetDataSource(info18.DT)
                Case "Раздел V." ' таблица 9
                    subReport.SetDataSource(info9.DT)

            End Select
        Next

        Dim T_s As String


        '/////////////////////////////////////////////
        rpt181I_6062.SetParameterValue("FIO", [GLOBAL].sFIOVBK.Trim)
        rpt181I_6062.SetParameterValue("DOL", [GLOBAL].sDOLVBK.Trim)
        ' These flags are passed straight through from [GLOBAL], so the report decides what each
        ' one hides or shows.
        rpt181I_6062.SetParameterValue("@PRINT_NPS", [GLOBAL].blnPrint_N_PS)
        rpt181I_6062.SetParameterValue("@PRINT_NPAGE", [GLOBAL].blnPrint_N_Page)
        rpt181I_6062.SetParameterValue("@PRINT_TELEX", [GLOBAL].blnPrint_TELEX)
        rpt181I_6062.SetParameterValue("PRINT_GR31_N_DOPSOGL", [GLOBAL].blnPrint_GR31VBK_N_DOPSOGL)
        ' The logo path is passed only when the file exists and the logo flag is non-blank;
        ' otherwise an empty string is sent. Because IIf and And both evaluate every operand,
        ' File.Exists runs even when the flag is blank.
        rpt181I_6062.SetParameterValue("PATH_LOG", IIf(File.Exists([GLOBAL].gPath_LOGO_VBK) And [GLOBAL].gPR_LOGO_VBK.Trim.Length > 0, [GLOBAL].gPath_LOGO_VBK, ""))
        rpt181I_6062.SetParameterValue("@PRINT_TEXT", [GLOBAL].sPrint_Text)
        Dim s_ep As String = ""
        ' The path for PATH_EP is looked up only when the gPR_EP_VBK flag is non-blank; otherwise
        ' the parameter gets an empty string.
        If [GLOBAL].gPR_EP_VBK.Trim.Length > 0 Then s_ep = CheckAndGetgPath_EP("VBK", RESIDENT_ID, PS_ID, "", "")
        rpt181I_6062.SetParameterValue("PATH_EP", s_ep)
        ' By default the date is the base date, formatted as dd.MM.yyyy. It is replaced by the
        ' trimmed sDATEVBK only when signature printing is on and that value is non-blank.
        T_s = Format(Common.gBaseDate, "dd.MM.yyyy")
        If [GLOBAL].blnPrint_Podpis_VBK = True And [GLOBAL].sDATEVBK.Trim.Length > 0 Then
            T_s = [GLOBAL].sDATEVBK.Trim
        End If
        ' The string is parsed back with the same dd.MM.yyyy pattern, so sDATEVBK must be in that
        ' form: for example "05.11.2021" with its leading zeros, not "5.11.21".
        rpt181I_6062.SetParameterValue("DATE", BCCAS.Convert.Date.FromString(T_s, "dd.MM.yyyy"))

        Dim m_ReportObj As ReportObject
        ' The stamp layout is adjusted only when the gPR_EP_VBK flag is set. Picture4 is first
        ' sized by GetSizeForStamp, then moved to gTOP_VBK and gLEFT_VBK unless gPR_CUR_SET_VBK is
        ' exactly "1".
        If [GLOBAL].gPR_EP_VBK.Trim.Length > 0 Then
            m_ReportObj = CType(rpt181I_6062.PageFooterSection2.ReportObjects("Picture4"), CrystalDecisions.CrystalReports.Engine.ReportObject)
            Call GetSizeForStamp(m_ReportObj, "VBK")
            If [GLOBAL].gPR_CUR_SET_VBK.Trim <> "1" Then
                rpt181I_6062.PageFooterSection2.ReportObjects("Picture4").Top = [GLOBAL].gTOP_VBK
                rpt181I_6062.PageFooterSection2.ReportObjects("Picture4").Left = [GLOBAL].gLEFT_VBK
            End If
            ' When gPR_NO_PODPIS_VBK is non-blank, the signature box, signer fields, line and date
            ' in the page footer are hidden. This can only happen while the stamp flag above is
            ' also set.
            If [GLOBAL].gPR_NO_PODPIS_VBK.Trim.Length > 0 Then
                rpt181I_6062.PageFooterSection2.ReportObjects("Box6").ObjectFormat.EnableSuppress = True
                rpt181I_6062.PageFooterSection2.ReportObjects("Text3").ObjectFormat.EnableSuppress = True
                rpt181I_6062.PageFooterSection2.ReportObjects("Text6").ObjectFormat.EnableSuppress = True
                rpt181I_6062.PageFooterSection2.ReportObjects("DOL1").ObjectFormat.EnableSuppress = True
                rpt181I_6062.PageFooterSection2.ReportObjects("Text40").ObjectFormat.EnableSuppress = True
                rpt181I_6062.PageFooterSection2.ReportObjects("FIO1").ObjectFormat.EnableSuppress = True
                rpt181I_6062.PageFooterSection2.ReportObjects("Line8").ObjectFormat.EnableSuppress = True
                rpt181I_6062.PageFooterSection2.ReportObjects("Text78").ObjectFormat.EnableSuppress = True
                rpt181I_6062.PageFooterSection2.ReportObjects("Text80").ObjectFormat.EnableSuppress = True
                rpt181I_6062.PageFooterSection2.ReportObjects("DATE1").ObjectFormat.EnableSuppress = True
            End If
        End If

        ' This runs after the stamp adjustments and can hide the whole page footer, stamp
        ' included, whenever blnPrint_Podpis_VBK is False.
        If [GLOBAL].blnPrint_Podpis_VBK = True Then
            rpt181I_6062.PageFooterSection2.SectionFormat.EnableSuppress = False
        Else
            rpt181I_6062.PageFooterSection2.SectionFormat.EnableSuppress = True
        End If
        ' These seven report footer sections are hidden only when PrR1 is True; with the default
        ' False they keep whatever suppression the report design gives them.
        If PrR1 = True Then  'Это опись paz_1
            rpt181I_6062.ReportFooterSection2.SectionFormat.EnableSuppress = True
            rpt181I_6062.ReportFooterSection3.SectionFormat.EnableSuppress = True
            rpt181I_6062.ReportFooterSection13.SectionFormat.EnableSuppress = True
            rpt181I_6062.ReportFooterSection5.SectionFormat.EnableSuppress = True
            rpt181I_6062.ReportFooterSection4.SectionFormat.EnableSuppress = True
            rpt181I_6062.ReportFooterSection6.SectionFormat.EnableSuppress = True
            rpt181I_6062.ReportFooterSection7.SectionFormat.EnableSuppress = True
        End If
        ' When blnPrintDuplex is False, single-sided printing is forced; otherwise the printer's
        ' default duplex setting is used.
        If [GLOBAL].blnPrintDuplex = False Then
            rpt181I_6062.PrintOptions.PrinterDuplex = CrystalDecisions.Shared.PrinterDuplex.Simplex
        Else
            rpt181I_6062.PrintOptions.PrinterDuplex = CrystalDecisions.Shared.PrinterDuplex.Default
        End If

        ' A TypePrint outside 0, 1 and 2 matches no case, so nothing is shown, printed or
        ' exported.
        Select Case TypePrint

            Case 0 ' показать
                ' In view mode the report is not disposed here, because the viewer keeps using it
                ' as its source.
                Viewer.ReportSource = rpt181I_6062

            Case 1 'печать
                Try
                    ' The page range 1 to 9999 prints every page up to 9999, collated. Finally
                    ' disposes the report even if printing throws, and the exception still reaches
                    ' the caller.
                    rpt181I_6062.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    rpt181I_6062.Dispose()
                End Try

            Case 2 'экспорт

                Dim Ext As String
                Dim format_num As Int32

                ' ExportFormat is compared in upper case, so "xls" and "XLS" match alike. Any
                ' value other than XLS or PDF, including unknown ones, exports as .doc. The number
                ' paired with each extension is the export format code passed to ExportToDisk.
                Select Case ExportFormat.ToUpper
                    Case "XLS"
                        Ext = "." + VK.ExcelExt
                        ' The Excel extension and code follow VK.ExcelExt. For example, "xlsx"
                        ' gives ".xlsx" with code 16, and any other value gives "." plus that
                        ' value with code 4.
                        format_num = If(VK.ExcelExt = "xlsx", 16, 4)

                    Case "PDF"
                        Ext = ".pdf"
                        format_num = 5
                    Case Else
                        Ext = ".doc"
                        format_num = 3
                End Select



                Try
                    ' FileName is expected without an extension, since Ext is appended to it:
                    ' FileName "C:\out\ps" with "PDF" writes "C:\out\ps.pdf".
                    rpt181I_6062.ExportToDisk(format_num, FileName + Ext)
                    ' On a failed export the report is disposed only after the message below has
                    ' read its ResourceName.
                    rpt181I_6062.Dispose()
                Catch EX As Exception
                    ' The error text shows the full target path, and the report's ResourceName is
                    ' passed as the message's third argument.
                    Message.Error("Произошла ошибка при сохранении печатной формы ВБК по контракту (181-И)." & ControlChars.NewLine & "Не удалось сформировать файл: " & ControlChars.NewLine & FileName + Ext & ControlChars.NewLine & "Возможно, файл открыт другой программой.", EX, "Отчет " & rpt181I_6062.ResourceName)
                    rpt181I_6062.Dispose()
                End Try

        End Select

    End Sub

End Class

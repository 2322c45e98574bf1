' Builds and outputs a Crystal Reports form for one deal passport of one resident under a credit
' agreement. Ten stored procedures run in turn, each keyed by the current bank, the resident and
' the passport. The first result feeds the main report and the other nine feed subreports, matched
' by subreport name. Report parameters and the footer layout then come from settings in [GLOBAL].
' Finally the report is shown in the viewer, sent to the printer or exported to a file, depending
' on TypePrint.
#Region "Imports"

Imports System.IO

Imports BCCAS
Imports BCCAS.Security
Imports BCCAS.MFODB
Imports BCCAS.Constants
Imports BCCAS.CurrencyDB
Imports BCCAS.SystemBase
Imports BCCAS.CustomersDB
Imports BCCAS.SystemLogTypeDB
Imports BCCAS.CustomersV2DB
Imports BCCAS.CredentialsDB
Imports BCCAS.CredentialTypeDB
Imports BCCAS.CustomersGroupDB
Imports BCCAS.CustomersKindDB
Imports BCCAS.CustomersTypeDB
Imports BCCAS.ActionSystemLogDB

Imports BCCAS.Common
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports BCCAS.MFO

#End Region


Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form



#Region "Print --------------------------------------------"

    ''' <summary>
    ''' TypePrint selects the output: 0 shows the report in Viewer, 1 prints Copies copies, and 2
    ''' exports to FileName using ExportFormat. RESIDENT_ID and PS_ID arrive as strings and go
    ''' through CInt before every query, so a non-numeric value throws before any data is read. If
    ''' any query fails, the error is shown, the report is disposed and the method returns without
    ''' output.
    ''' </summary>
    Public Shared Sub Print_VBK_KREDIT_138I(ByVal TypePrint As Int32, _
                     ByVal RESIDENT_ID As String, _
                     ByVal PS_ID As String, _
                     ByVal FileName As String, _
                     ByVal ExportFormat As String, _
                     Optional ByVal Copies As Int32 = 1)
        ' Создаём отчёт
        Dim oRpt As New VBK_KREDIT_138I

        ' The same three keys are built again for every procedure. A few procedures also take
        ' @D_CALC, set to gBaseDate, so every section is computed for the same base date.
        Dim mComm As SqlClient.SqlCommand = _
            Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        mComm.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        mComm.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        mComm.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim mDS As BCCAS.Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(mComm)
        ' The queries run one after another, so a failure here stops all later queries. Results
        ' fetched before the failure are then dropped unused.
        If mDS.Status <> Security.ExecuteCommandStatus.Ok Then
            Message.Error("Ошибка при формировании отчёта.", mDS.Error)
            oRpt.Dispose() : Exit Sub
        End If
        ' Only the main table is renamed before it is bound. The subreport tables are bound below
        ' under the names the query returned.
        mDS.DT.TableName = "PS_SELECT_PRINT"

        ' Присваиваем таблицу
        oRpt.SetDataSource(mDS.DT)

        '2. Реквизиты нерезидента (нерезидентов)

        mComm = _
            Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)
        mComm.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        mComm.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        mComm.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim mDS2 As BCCAS.Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(mComm)
        If mDS2.Status <> Security.ExecuteCommandStatus.Ok Then
            Message.Error("Ошибка при формировании отчёта.", mDS2.Error)
            oRpt.Dispose() : Exit Sub
        End If

        'Сведения о привлечении (предоставлении) траншей по кредитному договору № ____на сумму_______
        mComm = _
            Current.Sql.NewSqlCommand("dbo.CRP_VBK_KR_TRANSH", CommandType.StoredProcedure)
        mComm.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        mComm.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        mComm.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim mDS3 As BCCAS.Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(mComm)
        If mDS3.Status <> Security.ExecuteCommandStatus.Ok Then
            Message.Error("Ошибка при формировании отчёта.", mDS3.Error)
            oRpt.Dispose() : Exit Sub
        End If
        '4. Сведения об оформлении, о переводе и закрытии паспорта сделки:
        mComm = Current.Sql.NewSqlCommand("dbo.PS_PEREVOD_SELECT", CommandType.StoredProcedure)
        mComm.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        mComm.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        mComm.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim mDS4 As BCCAS.Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(mComm)
        If mDS4.Status <> Security.ExecuteCommandStatus.Ok Then
            Message.Error("Ошибка при формировании отчёта.", mDS4.Error)
            oRpt.Dispose() : Exit Sub
        End If

        '5. Сведения о переоформлении паспорта сделки                    
        mComm = Current.Sql.NewSqlCommand("dbo.PS_MOD_SELECT_PRINT_138I", CommandType.StoredProcedure)
        mComm.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        mComm.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        mComm.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' @D_CALC is sent only to the passport-modification, obligations, payment-decision and
        ' PS_ZADOL_138 procedures. The other procedures get just the three keys.
        mComm.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim mDS5 As BCCAS.Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(mComm)
        If mDS5.Status <> Security.ExecuteCommandStatus.Ok Then
            Message.Error("Ошибка при формировании отчёта.", mDS5.Error)
            oRpt.Dispose() : Exit Sub
        End If

        '6. График возврата кредита и уплаты процентов по кредитному договору:    

        mComm = Current.Sql.NewSqlCommand("dbo.CRP_VBK_GRAF_VOZV_SELECT", CommandType.StoredProcedure)
        mComm.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        mComm.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        mComm.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim mDS6 As BCCAS.Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(mComm)
        If mDS6.Status <> Security.ExecuteCommandStatus.Ok Then
            Message.Error("Ошибка при формировании отчёта.", mDS6.Error)
            oRpt.Dispose() : Exit Sub
        End If
        '7. Сведения  о погашении  займа (кредита) в иностранной валюте по кредитному договору:

        mComm = Current.Sql.NewSqlCommand("dbo.ZAIM_SELECT", CommandType.StoredProcedure)
        mComm.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        mComm.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        mComm.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' This result goes to subreport "8.5.", not to a section numbered 7. Subreports are bound
        ' by the names they carry in the report, not by the section numbers in the comments above
        ' each query.
        Dim DH8_2 As BCCAS.Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(mComm)
        If DH8_2.Status <> Security.ExecuteCommandStatus.Ok Then
            Message.Error("Ошибка при формировании отчёта.", DH8_2.Error)
            oRpt.Dispose() : Exit Sub
        End If
        '8. Сведения об исполнении обязательств перед нерезидентом:
        mComm = Current.Sql.NewSqlCommand("dbo.CRP_VBK_OPLATA_138", CommandType.StoredProcedure)
        mComm.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        mComm.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        mComm.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        mComm.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim mDS8 As BCCAS.Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(mComm)
        If mDS8.Status <> Security.ExecuteCommandStatus.Ok Then
            Message.Error("Ошибка при формировании отчёта.", mDS8.Error)
            oRpt.Dispose() : Exit Sub
        End If

        ' -----  конец сборки отчета на основании изменения информации

        '  сведения из решения о проведении  платежа
        '9. Проведение  платежа
        mComm = Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_138", CommandType.StoredProcedure)
        mComm.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        mComm.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        mComm.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        mComm.Parameters.AddWithValue("@D_CALC", gBaseDate)
        ' DBNull.Value makes the procedure receive SQL NULL for this parameter rather than an
        ' omitted argument.
        mComm.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", DBNull.Value)
        Dim mDS9 As BCCAS.Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(mComm)

        If mDS9.Status <> Security.ExecuteCommandStatus.Ok Then
            Message.Error("Ошибка при формировании отчёта.", mDS9.Error)
            oRpt.Dispose() : Exit Sub
        End If


        '    ПЕРЕОФОРМЛЕНИЕ 
        mComm = Current.Sql.NewSqlCommand("dbo.PS_ZADOL_138", CommandType.StoredProcedure)
        mComm.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        mComm.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        mComm.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        mComm.Parameters.AddWithValue("@D_CALC", gBaseDate)
        Dim mDS10 As BCCAS.Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(mComm)

        If mDS10.Status <> Security.ExecuteCommandStatus.Ok Then
            Message.Error("Ошибка при формировании отчёта.", mDS10.Error)
            oRpt.Dispose() : Exit Sub
        End If

        '   Присоединение подотчётов

        For Each oSub As ReportDocument In oRpt.Subreports
            ' Names are compared after Trim, so trailing spaces in a subreport name do not matter.
            ' Any other difference in spelling leaves that subreport without a data source. A
            ' subreport that matches no case keeps no data.
            Select Case oSub.Name.Trim
                Case "2. Реквизиты нерезидента (нерезидентов)"
                    oSub.SetDataSource(mDS2.DT)

                Case "3.2. Сведения о сумме и сроках привлечения (предоставления) траншей по кредитному договору"
                    oSub.SetDataSource(mDS3.DT)

                Case "4. Сведения об оформлении, о переводе и закрытии паспорта сделки"
                    oSub.SetDataSource(mDS4.DT)

                Case "5. Сведения о переоформлении паспорта сделки"
                    oSub.SetDataSource(mDS5.DT)

                Case "8.2."
                    ' The repayment-schedule result (mDS6) fills subreport "8.2.". Sections II,
                    ' III and IV below receive the obligations, payment-decision and PS_ZADOL_138
                    ' results.
                    oSub.SetDataSource(mDS6.DT)

                Case "8.5."
                    oSub.SetDataSource(DH8_2.DT)

                Case "Раздел II."
                    oSub.SetDataSource(mDS8.DT)

                Case "Раздел III."
                    oSub.SetDataSource(mDS9.DT)

                Case "Раздел IV."
                    oSub.SetDataSource(mDS10.DT)

            End Select
        Next

        ' Parameter names must match the report exactly, including the leading "@" on some of
        ' them. FIO and DOL are trimmed first, so surrounding spaces never reach the printout.
        oRpt.SetParameterValue("FIO", [GLOBAL].sFIOVBK.Trim)
        oRpt.SetParameterValue("DOL", [GLOBAL].sDOLVBK.Trim)
        oRpt.SetParameterValue("@PRINT_NPS", [GLOBAL].blnPrint_N_PS)
        oRpt.SetParameterValue("@PRINT_NPAGE", [GLOBAL].blnPrint_N_Page)
        oRpt.SetParameterValue("@PRINT_TELEX", [GLOBAL].blnPrint_TELEX)
        oRpt.SetParameterValue("PRINT_GR31_N_DOPSOGL", [GLOBAL].blnPrint_GR31VBK_N_DOPSOGL)


        ' By default the printed date is gBaseDate, round-tripped through the string pattern
        ' dd.MM.yyyy.
        Dim sDATE As String = Format(BCCAS.Common.gBaseDate, "dd.MM.yyyy")


        ' sDATEVBK replaces the base date only when signature printing is on and the trimmed value
        ' is not empty. It is parsed with the same dd.MM.yyyy pattern, so it must be stored in
        ' that form.
        If [GLOBAL].blnPrint_Podpis_VBK And [GLOBAL].sDATEVBK.Trim.Length > 0 Then
            sDATE = [GLOBAL].sDATEVBK.Trim
        End If

        oRpt.SetParameterValue("DATE", Convert.Date.FromString(sDATE, "dd.MM.yyyy"))
        ' IIf returns an Object and evaluates both branches. The logo path is passed only when the
        ' file exists and gPR_LOGO_VBK is non-empty. Otherwise the report receives an empty
        ' string.
        oRpt.SetParameterValue("PATH_LOG", _
        IIf(File.Exists([GLOBAL].gPath_LOGO_VBK) And [GLOBAL].gPR_LOGO_VBK.Trim.Length > 0, [GLOBAL].gPath_LOGO_VBK, ""))


        ' ss stays empty unless gPR_EP_VBK is set. When it is set, the value comes from
        ' VK.CheckAndGetgPath_EP with "VBK", the two IDs and two empty strings, and is passed as
        ' PATH_EP.
        Dim ss As String = ""
        If [GLOBAL].gPR_EP_VBK.Trim.Length > 0 Then
            ss = VK.CheckAndGetgPath_EP("VBK", RESIDENT_ID, PS_ID, "", "")
        End If
        oRpt.SetParameterValue("PATH_EP", ss)

        If [GLOBAL].gPR_EP_VBK.Trim.Length > 0 Then
            ' Footer objects are looked up by their designer names. Renaming Picture4 or any
            ' suppressed object in the report layout breaks these lookups at run time.
            ' VK.GetSizeForStamp receives the picture object together with "VBK".
            Dim oo As ReportObject = oRpt.PageFooterSection2.ReportObjects("Picture4")
            VK.GetSizeForStamp(oo, "VBK")

            ' The position from GetSizeForStamp's sizing is overwritten with gTOP_VBK and
            ' gLEFT_VBK. This happens unless gPR_CUR_SET_VBK, trimmed, is exactly "1". For
            ' example, " 1 " keeps the current position, while "0" or an empty value moves the
            ' picture.
            If [GLOBAL].gPR_CUR_SET_VBK.Trim <> "1" Then
                oRpt.PageFooterSection2.ReportObjects("Picture4").Top = [GLOBAL].gTOP_VBK
                oRpt.PageFooterSection2.ReportObjects("Picture4").Left = [GLOBAL].gLEFT_VBK
            End If

            ' Ten footer objects are hidden when gPR_NO_PODPIS_VBK is non-empty. This check sits
            ' inside the gPR_EP_VBK branch, so it has no effect when that setting is empty.
            If [GLOBAL].gPR_NO_PODPIS_VBK.Trim.Length > 0 Then
                oRpt.PageFooterSection2.ReportObjects("Box6").ObjectFormat.EnableSuppress = True
                oRpt.PageFooterSection2.ReportObjects("Text3").ObjectFormat.EnableSuppress = True

                oRpt.PageFooterSection2.ReportObjects("Text6").ObjectFormat.EnableSuppress = True
                oRpt.PageFooterSection2.ReportObjects("DOL1").ObjectFormat.EnableSuppress = True
                oRpt.PageFooterSection2.ReportObjects("Text40").ObjectFormat.EnableSuppress = True

                oRpt.PageFooterSection2.ReportObjects("FIO1").ObjectFormat.EnableSuppress = True

                oRpt.PageFooterSection2.ReportObjects("Line6").ObjectFormat.EnableSuppress = True
                oRpt.PageFooterSection2.ReportObjects("Text78").ObjectFormat.EnableSuppress = True
                oRpt.PageFooterSection2.ReportObjects("Text80").ObjectFormat.EnableSuppress = True
                oRpt.PageFooterSection2.ReportObjects("DATE1").ObjectFormat.EnableSuppress = True

            End If
        End If


        ' The whole footer section is shown or hidden after the per-object settings above. When
        ' blnPrint_Podpis_VBK is False, the stamp and all footer fields are hidden regardless of
        ' the earlier choices.
        If [GLOBAL].blnPrint_Podpis_VBK Then
            oRpt.PageFooterSection2.SectionFormat.EnableSuppress = False
        Else
            oRpt.PageFooterSection2.SectionFormat.EnableSuppress = True
        End If

        ' Duplex is forced to Simplex when blnPrintDuplex is False. Otherwise the printer's
        ' default duplex mode is used.
        If [GLOBAL].blnPrintDuplex = False Then
            oRpt.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex
        Else
            oRpt.PrintOptions.PrinterDuplex = PrinterDuplex.Default
        End If


        Select Case TypePrint
            Case 0  ' Show report
                ' The report object is handed to the viewer and stays alive, because the viewer
                ' keeps using it after this method returns.
                Viewer.ReportSource = oRpt
            Case 1  ' Print report
                Try
                    ' The arguments are Copies copies, collated, pages 1 through 9999. The Finally
                    ' block disposes the report even when printing throws, and the exception still
                    ' reaches the caller.
                    oRpt.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    oRpt.Dispose()
                End Try
            Case 2  ' Export report
                Dim sExt As String
                Dim eft As ExportFormatType
                ' ToUpper makes the format match case-insensitive. Anything other than XLS or PDF,
                ' including an empty string, falls through to Word. For example, "pdf" with
                ' FileName "rep" writes "rep.pdf". With XLS, the extension comes from VK.ExcelExt,
                ' and "xlsx" selects the workbook format while any other extension selects the
                ' older Excel format.
                Select Case ExportFormat.ToUpper
                    Case "XLS"
                        sExt = "." & VK.ExcelExt
                        eft = If(VK.ExcelExt = "xlsx", ExportFormatType.ExcelWorkbook, ExportFormatType.Excel)
                    Case "PDF"
                        sExt = ".pdf"
                        eft = ExportFormatType.PortableDocFormat
                    Case Else
                        sExt = ".doc"
                        eft = ExportFormatType.WordForWindows
                End Select

                Try
                    ' The extension is always appended, so callers pass FileName without one.
                    ' Otherwise the file gets a doubled extension.
                    oRpt.ExportToDisk(eft, FileName & sExt)
                    oRpt.Dispose()
                Catch ex As Exception
                    ' The message reads oRpt.ResourceName, so it must be built before the Dispose
                    ' that follows. On failure the error is shown here and is not rethrown.
                    Message.Error("Произошла ошибка при сохранении печатной формы ВБК по кредитному договору (138-И)." & vbNewLine &
                    "Не удалось сформировать файл: " & vbNewLine &
                    FileName & sExt & vbNewLine &
                    "Возможно, файл открыт другой программой.", ex, "Отчет " & oRpt.ResourceName)
                    oRpt.Dispose()
                End Try
        End Select

    End Sub

#End Region

End Class

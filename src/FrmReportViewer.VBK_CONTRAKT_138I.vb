' Builds a Crystal Reports contract form from stored-procedure results and then shows, prints or
' exports it. Each query is keyed on the current bank ID plus the RESIDENT_ID and PS_ID arguments.
' All queries run in a fixed sequence before any result is bound, so a single failure stops the
' whole job after an error message and disposes the report. Once binding is done, [GLOBAL] print
' settings and the base date fill the report parameters, decide whether the signature footer shows
' and set the duplex mode. The TypePrint argument then chooses the output path.
Imports System.Data.SqlClient
Imports BCCAS.SecurityFunctions.Common
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Net.Mail
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Text

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' TypePrint 0 hands the report to Viewer, 1 prints Copies copies and 2 exports to FileName
    ''' plus an extension chosen from ExportFormat. Any other value produces no output. RESIDENT_ID
    ''' and PS_ID arrive as strings and go through CInt for every command, so non-numeric text
    ''' throws an InvalidCastException at the first query, before anything is shown.
    ''' </summary>
    Public Shared Sub Print_VBK_CONTRAKT_138I(ByVal TypePrint As Integer, ByVal RESIDENT_ID As String, ByVal PS_ID As String, ByVal FileName As String, ByVal ExportFormat As String, Optional ByVal Copies As Integer = 1)
        ' Every early exit and both the print and export paths dispose this instance. The viewer
        ' path leaves it alive because Viewer keeps using it as its source.
        Dim rpt As New VBK_CONTRACT_138I

        ' The first query feeds the main report. Its table is renamed before SetDataSource, so the
        ' bound table carries the name PS_SELECT_PRINT rather than whatever ExecuteQuery assigned.
        Dim cmdPrint As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        cmdPrint.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdPrint.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdPrint.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim infoPrint As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmdPrint)
        If infoPrint.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", infoPrint.Error, "")
            rpt.Dispose() : Exit Sub
        End If
        infoPrint.DT.TableName = "PS_SELECT_PRINT"
        rpt.SetDataSource(infoPrint.DT)

        ' The queries from here on follow one pattern: the same three key parameters, an error
        ' message plus dispose on failure, and a DataTable that is held until the subreport loop.
        ' For example, if the fourth of these queries fails, the results already fetched are
        ' dropped and nothing reaches the printer or the viewer.
        Dim cmdNonResident As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)
        cmdNonResident.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdNonResident.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdNonResident.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim infoNonResident As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmdNonResident)
        If infoNonResident.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", infoNonResident.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim cmdPerevod As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_PEREVOD_SELECT", CommandType.StoredProcedure)
        cmdPerevod.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdPerevod.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdPerevod.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim infoPerevod As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmdPerevod)
        If infoPerevod.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", infoPerevod.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim cmdMod As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_MOD_SELECT_PRINT_138I", CommandType.StoredProcedure)
        cmdMod.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdMod.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdMod.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' @D_CALC is sent explicitly as a database null. The same happens in the Oplata, Confirm,
        ' Violations and Saldo calls, so the parameter is always present on those commands.
        cmdMod.Parameters.AddWithValue("@D_CALC", DBNull.Value)
        Dim infoMod As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmdMod)
        If infoMod.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", infoMod.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim cmdById As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_BY_ID", CommandType.StoredProcedure)
        cmdById.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdById.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdById.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim infoById As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmdById)
        If infoById.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", infoById.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim cmdOplata As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_OPLATA_138", CommandType.StoredProcedure)
        cmdOplata.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdOplata.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdOplata.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmdOplata.Parameters.AddWithValue("@D_CALC", DBNull.Value)
        Dim infoOplata As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmdOplata)
        If infoOplata.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", infoOplata.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim cmdConfirm As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_138", CommandType.StoredProcedure)
        cmdConfirm.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdConfirm.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdConfirm.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' The Confirm call is the only one that also passes @PR_N_RAZDEL_VBK, and it goes as a
        ' database null as well.
        cmdConfirm.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", DBNull.Value)
        cmdConfirm.Parameters.AddWithValue("@D_CALC", DBNull.Value)
        Dim infoConfirm As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmdConfirm)
        If infoConfirm.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", infoConfirm.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim cmdViolationsI As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_IV_I_SELECT", CommandType.StoredProcedure)
        cmdViolationsI.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdViolationsI.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdViolationsI.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmdViolationsI.Parameters.AddWithValue("@D_CALC", DBNull.Value)
        Dim infoViolationsI As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmdViolationsI)
        If infoViolationsI.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", infoViolationsI.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim cmdViolationsII As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_IV_II_SELECT", CommandType.StoredProcedure)
        cmdViolationsII.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdViolationsII.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdViolationsII.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmdViolationsII.Parameters.AddWithValue("@D_CALC", DBNull.Value)
        Dim infoViolationsII As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmdViolationsII)
        If infoViolationsII.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", infoViolationsII.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim cmdSaldo As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SALDO_138", CommandType.StoredProcedure)
        cmdSaldo.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdSaldo.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdSaldo.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmdSaldo.Parameters.AddWithValue("@D_CALC", DBNull.Value)
        Dim infoSaldo As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmdSaldo)
        If infoSaldo.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", infoSaldo.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim sDate As String

        ' Subreports are matched by exact trimmed name, including the Cyrillic text, spaces and
        ' punctuation. A subreport whose name matches no case gets no data source, so renaming one
        ' in the report designer leaves it unbound without any error.
        For Each subRpt As ReportDocument In rpt.Subreports
            Select Case subRpt.Name.Trim()
                Case "2. Реквизиты нерезидента (нерезидентов)"
                    subRpt.SetDataSource(infoNonResident.DT)
                Case "4. Сведения об оформлении, o переводе и закрытии паспорта сделки"
                    subRpt.SetDataSource(infoPerevod.DT)
                Case "5. Сведения о переоформлении паспорта сделки"
                    subRpt.SetDataSource(infoMod.DT)
                Case "7.1. Сведения о разрешении"
                    subRpt.SetDataSource(infoById.DT)
                Case "Раздел II."
                    subRpt.SetDataSource(infoOplata.DT)
                Case "Раздел III."
                    subRpt.SetDataSource(infoConfirm.DT)
                Case "Раздел IV.I."
                    subRpt.SetDataSource(infoViolationsI.DT)
                Case "Раздел IV.II."
                    subRpt.SetDataSource(infoViolationsII.DT)
                Case "Раздел V."
                    subRpt.SetDataSource(infoSaldo.DT)
            End Select
        Next

        ' These parameter names must match the report's definitions exactly, including the leading
        ' @ that only some of them use. Both text values are trimmed before they are passed.
        rpt.SetParameterValue("FIO", [GLOBAL].sFIOVBK.Trim())
        rpt.SetParameterValue("DOL", [GLOBAL].sDOLVBK.Trim())
        rpt.SetParameterValue("@PRINT_NPS", [GLOBAL].blnPrint_N_PS)
        rpt.SetParameterValue("@PRINT_NPAGE", [GLOBAL].blnPrint_N_Page)
        rpt.SetParameterValue("@PRINT_TELEX", [GLOBAL].blnPrint_TELEX)
        rpt.SetParameterValue("PRINT_GR31_N_DOPSOGL", [GLOBAL].blnPrint_GR31VBK_N_DOPSOGL)

        ' The date defaults to the base date. It is replaced by sDATEVBK only when the signature
        ' flag is set and the trimmed text is non-empty; for example, with the flag on and
        ' sDATEVBK = "   ", the base date is still used. Either way the value goes through an
        ' "dd.MM.yyyy" string and is parsed back with that same pattern, so sDATEVBK must already
        ' be in that form.
        sDate = Format(Common.gBaseDate, "dd.MM.yyyy")
        If [GLOBAL].blnPrint_Podpis_VBK And [GLOBAL].sDATEVBK.Trim().Length > 0 Then
            sDate = [GLOBAL].sDATEVBK.Trim()
        End If
        rpt.SetParameterValue("DATE", BCCAS.Convert.Date.FromString(sDate, "dd.MM.yyyy"))

        ' The signature footer (section 2) is shown only when the same flag that allows the date
        ' override is set.
        If [GLOBAL].blnPrint_Podpis_VBK Then
            rpt.PageFooterSection2.SectionFormat.EnableSuppress = False
        Else
            rpt.PageFooterSection2.SectionFormat.EnableSuppress = True
        End If

        ' When duplex is off, single-sided printing is forced. Otherwise the printer's default
        ' setting is left in effect.
        If Not [GLOBAL].blnPrintDuplex Then
            rpt.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex
        Else
            rpt.PrintOptions.PrinterDuplex = PrinterDuplex.Default
        End If

        Select Case TypePrint
            Case 0
                Viewer.ReportSource = rpt
            Case 1
                Try
                    ' The arguments are the copy count, collation on, and the page range 1 through
                    ' 9999. The Finally block disposes the report even when printing throws, and
                    ' the exception still propagates to the caller.
                    rpt.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    rpt.Dispose()
                End Try
            Case 2
                Dim sExt As String
                Dim exportType As ExportFormatType
                ' The comparison ignores case, so "pdf" gives ".pdf". Any value other than XLS or
                ' PDF, including an empty string, falls through to a Word .doc file. FileName must
                ' come without an extension because one is always appended here.
                Select Case ExportFormat.ToUpper()
                    Case "XLS"
                        sExt = "." & VK.ExcelExt
                        ' When VK.ExcelExt is exactly "xlsx", the workbook export type is used.
                        ' Any other value picks the older Excel type while still using that value
                        ' as the file extension.
                        exportType = If(VK.ExcelExt = "xlsx", ExportFormatType.ExcelWorkbook, ExportFormatType.Excel)
                    Case "PDF"
                        sExt = ".pdf"
                        exportType = ExportFormatType.PortableDocFormat
                    Case Else
                        sExt = ".doc"
                        exportType = ExportFormatType.WordForWindows
                End Select
                Try
                    ' The export overwrites or creates the file at FileName plus sExt.
                    rpt.ExportToDisk(exportType, FileName & sExt)
                Catch ex As Exception
                    BCCAS.Message.Error("Произошла ошибка при сохранении печатной формы ВБК по контракту (138-И)." & vbCrLf & "Не удалось сформировать файл: " & vbCrLf & FileName & sExt & vbCrLf & "Возможно, файл открыт другой программой.", ex, "Отчет " & rpt.ResourceName)
                Finally
                    rpt.Dispose()
                End Try
        End Select
    End Sub

End Class

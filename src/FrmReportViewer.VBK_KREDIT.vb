' Produces a printed form for a single credit contract record, selected by RESIDENT_ID and PS_ID.
' It first reads the record's PRIZ_138 flag and its D_CLOSE date. Most combinations hand the job
' to one of the versioned Print_VBK_KREDIT_* methods, picking the version by a cutoff date. Only
' the remaining cases fall through to the VBK_KREDIT report built here. For that report, two
' stored-procedure results become the main data set and seven more feed named subreports.
' Parameters then come from shared print settings, and TypePrint decides whether the report is
' shown, printed or exported.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports BCCAS.Data
Imports BCCAS.Security
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports System.Net.Mail
Imports ClosedXML.Excel
Imports BCCAS
Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' TypePrint selects the output: 0 shows the report in Viewer, 1 prints Copies copies, 2
    ''' exports to FileName plus an extension chosen from ExportFormat. PrR1_181I is only passed on
    ''' to the 181I variants.
    ''' </summary>
    Public Shared Sub Print_VBK_KREDIT(ByVal TypePrint As Integer, ByVal RESIDENT_ID As String, ByVal PS_ID As String, ByVal FileName As String, ByVal ExportFormat As String, Optional ByVal Copies As Integer = 1, Optional ByVal PrR1_181I As Boolean = False)

        ' A PRIZ_138 value of "2" sends the record to the 181I family of renderers. Any other
        ' value goes to the 138I checks below.
        Dim Form As String = Read_PS_REKV_by_ID(RESIDENT_ID, PS_ID, "PRIZ_138").ToString()
        ' An empty or blank D_CLOSE marks an open record, which is dated by gBaseDate. A closed
        ' record is dated by its close date, which CDate must be able to parse.
        Dim dDateClose As String = Read_PS_REKV_by_ID(RESIDENT_ID, PS_ID, "D_CLOSE")
        If Form = "2" Then      'VBK 181  
            If dDateClose.Trim.Length = 0 Then
                ' Cutoffs are tested newest first, so the first one met wins. For example, a base
                ' date of 15.05.2023 fails 01.04.2024 but passes 01.10.2022, so the 6062U variant
                ' runs.
                If FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("01.04.2024") Then
                    FrmReportViewer.Print_VBK_KREDIT_181I_6663U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, PrR1_181I)
                ElseIf FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("01.10.2022") Then
                    FrmReportViewer.Print_VBK_KREDIT_181I_6062U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, PrR1_181I)
                ElseIf FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("20.11.2018") Then
                    FrmReportViewer.Print_VBK_KREDIT_181I_4855U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, PrR1_181I)
                Else
                    ' This branch is reached by dates before 20.11.2018; the unsuffixed 181I
                    ' renderer takes them.
                    FrmReportViewer.Print_VBK_KREDIT_181I(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, PrR1_181I)
                End If
            Else
                ' These are the same cutoffs as the open branch, applied to the close date
                ' instead. Both sides go through FormatDateForEqual before comparing.
                If FormatDateForEqual(Format(CDate(dDateClose), "dd.MM.yyyy")) >= FormatDateForEqual("01.04.2024") Then
                    FrmReportViewer.Print_VBK_KREDIT_181I_6663U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, PrR1_181I)
                ElseIf FormatDateForEqual(Format(CDate(dDateClose), "dd.MM.yyyy")) >= FormatDateForEqual("01.10.2022") Then
                    FrmReportViewer.Print_VBK_KREDIT_181I_6062U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, PrR1_181I)
                ElseIf FormatDateForEqual(Format(CDate(dDateClose), "dd.MM.yyyy")) >= FormatDateForEqual("20.11.2018") Then
                    FrmReportViewer.Print_VBK_KREDIT_181I_4855U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, PrR1_181I)
                Else
                    FrmReportViewer.Print_VBK_KREDIT_181I(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, PrR1_181I)
                End If
            End If

            ' Every PRIZ_138 = "2" path ends here, so the VBK_KREDIT layout below is never used
            ' for those records.
            Exit Sub
        Else 'VBK 138         
            ' For an open record, a base date on or after 23.02.2015 gives 3438U. Otherwise 138I
            ' is used when the date is on or after 01.10.2012 or the flag is "1". Any other case
            ' falls through to the layout below.
            If dDateClose.Trim.Length = 0 Then
                If FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("23.02.2015") Then
                    FrmReportViewer.Print_VBK_KREDIT_138I_3438U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies)
                    Exit Sub
                ElseIf FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("01.10.2012") Or Form = "1" Then
                    FrmReportViewer.Print_VBK_KREDIT_138I(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies)
                    Exit Sub
                End If
            Else
                ' Closed records are dispatched only when the flag is "1". A closed record with
                ' any other flag, or with flag "1" and a close date before 01.10.2012, reaches the
                ' VBK_KREDIT layout.
                If Form = "1" Then
                    If FormatDateForEqual(Format(CDate(dDateClose), "dd.MM.yyyy")) >= FormatDateForEqual("23.02.2015") Then
                        FrmReportViewer.Print_VBK_KREDIT_138I_3438U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies)
                        Exit Sub
                    ElseIf FormatDateForEqual(Format(CDate(dDateClose), "dd.MM.yyyy")) >= FormatDateForEqual("01.10.2012") Then
                        FrmReportViewer.Print_VBK_KREDIT_138I(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies)
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' On every failed query below, oRpt is disposed before the early Exit Sub.
        Dim oRpt As New VBK_KREDIT
        Dim ds As DataSet = New DataSet
        Dim sCmd As SqlCommand
        Dim di As ExecuteQueryInfo
        Dim dt As DataTable

        'ШАПКА И 1 РАЗДЕЛ 
        '---------------------------------------------
        sCmd = Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        ' Each stored procedure gets the same bank, resident and record keys. CInt throws if
        ' RESIDENT_ID or PS_ID is not numeric.
        sCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        sCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        sCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        di = Sql.ExecuteQuery(sCmd)
        If (di.Status <> ExecuteCommandStatus.Success) Then
            Message.Error("Ошибка при формировании отчёта.", di.Error)
            oRpt.Dispose() : Exit Sub
        End If
        ' The table is renamed to the procedure name so it matches the table of that name in the
        ' report.
        di.DT.TableName = "PS_SELECT_PRINT"
        ' A DataTable can belong to only one DataSet, so it is detached from the query's set
        ' before being added to ds.
        dt = di.DT : di.DS.Tables.Remove(dt) : ds.Tables.Add(dt)


        sCmd = Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)
        sCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        sCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        sCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        di = Sql.ExecuteQuery(sCmd)
        If (di.Status <> ExecuteCommandStatus.Success) Then
            Message.Error("Ошибка при формировании отчёта.", di.Error)
            oRpt.Dispose() : Exit Sub
        End If
        di.DT.TableName = "IN_PART_SELECT_BY_PS"
        dt = di.DT : di.DS.Tables.Remove(dt) : ds.Tables.Add(dt)

        ' The main report is bound once both tables are in ds. The results that follow are bound
        ' to subreports instead.
        oRpt.SetDataSource(ds)
        '------------------------------------------------------

        'КРЕДИТНЫЙ ДОГОВОР 

        sCmd = Sql.NewSqlCommand("dbo.CRP_VBK_KR_KONTRAKT", CommandType.StoredProcedure)
        sCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        sCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        sCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' @LAST_DOP is 1 when blnPrintVBKAllDopSogl is set and 0 otherwise.
        sCmd.Parameters.AddWithValue("@LAST_DOP", IIf(blnPrintVBKAllDopSogl = True, 1, 0))

        ' Each result gets its own variable because its DT is attached to a subreport only after
        ' all the queries have run.
        Dim diRemish As ExecuteQueryInfo = Sql.ExecuteQuery(sCmd)
        If (diRemish.Status <> ExecuteCommandStatus.Success) Then
            Message.Error("Ошибка при формировании отчёта.", diRemish.Error)
            oRpt.Dispose() : Exit Sub
        End If
        '3 РАЗДЕЛ 
        '-----------------------------------------------------

        sCmd = Sql.NewSqlCommand("dbo.CRP_VBK_KR_RAZRESH", CommandType.StoredProcedure)
        sCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        sCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        sCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim diRemish3 As ExecuteQueryInfo = Sql.ExecuteQuery(sCmd)
        If (diRemish3.Status <> ExecuteCommandStatus.Success) Then
            Message.Error("Ошибка при формировании отчёта.", diRemish3.Error)
            oRpt.Dispose() : Exit Sub
        End If


        sCmd = Sql.NewSqlCommand("dbo.CRP_VBK_KR_TRANSH", CommandType.StoredProcedure)
        sCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        sCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        sCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim diTranshs As ExecuteQueryInfo = Sql.ExecuteQuery(sCmd)
        If (diTranshs.Status <> ExecuteCommandStatus.Success) Then
            Message.Error("Ошибка при формировании отчёта.", diTranshs.Error)
            oRpt.Dispose() : Exit Sub
        End If


        '7.1 РАЗДЕЛ 
        '-----------------------------------------------------

        sCmd = Sql.NewSqlCommand("dbo.CRP_VBK_OPLATA", CommandType.StoredProcedure)
        sCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        sCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        sCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim diooplata As ExecuteQueryInfo = Sql.ExecuteQuery(sCmd)
        If (diooplata.Status <> ExecuteCommandStatus.Success) Then
            Message.Error("Ошибка при формировании отчёта.", diooplata.Error)
            oRpt.Dispose() : Exit Sub
        End If

        'Исполнение обязательств 
        '-----------------------------------------------------
        sCmd = Sql.NewSqlCommand("dbo.CRP_VBK_KR_ISPOLNEN", CommandType.StoredProcedure)
        sCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        sCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        sCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim diIspoln As ExecuteQueryInfo = Sql.ExecuteQuery(sCmd)
        If (diIspoln.Status <> ExecuteCommandStatus.Success) Then
            Message.Error("Ошибка при формировании отчёта.", diIspoln.Error)
            oRpt.Dispose() : Exit Sub
        End If
        '------------------------------------------------------

        'Исполнение обязательств (ИТОГО)
        '-----------------------------------------------------
        sCmd = Sql.NewSqlCommand("dbo.CRP_VBK_KR_ISPOLNEN_ITOG", CommandType.StoredProcedure)
        sCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        sCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        sCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim diIspolnIT As ExecuteQueryInfo = Sql.ExecuteQuery(sCmd)
        If (diIspolnIT.Status <> ExecuteCommandStatus.Success) Then
            Message.Error("Ошибка при формировании отчёта.", diIspolnIT.Error)
            oRpt.Dispose() : Exit Sub
        End If
        '------------------------------------------------------

        'Задолженность 

        sCmd = Sql.NewSqlCommand("dbo.CRP_VBK_KR_ZADOL", CommandType.StoredProcedure)
        sCmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        sCmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        sCmd.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim diZadol As ExecuteQueryInfo = Sql.ExecuteQuery(sCmd)
        If (diZadol.Status <> ExecuteCommandStatus.Success) Then
            Message.Error("Ошибка при формировании отчёта.", diZadol.Error)
            oRpt.Dispose() : Exit Sub
        End If


        '******************************************************
        Dim report As ReportDocument
        '************SUBREPORTS****************
        For Each report In oRpt.Subreports
            ' Subreports are matched by trimmed name. A subreport whose name is not listed gets no
            ' data source from this loop.
            Dim ObjName As Object = report.Name.Trim        'имя подотчета
            Select Case ObjName
                Case "Раздел 3." : report.SetDataSource(diRemish.DT)
                Case "Раздел 4." : report.SetDataSource(diRemish3.DT)
                Case "Раздел 6." : report.SetDataSource(diTranshs.DT)
                Case "Раздел II." : report.SetDataSource(diooplata.DT)
                Case "Раздел III." : report.SetDataSource(diIspoln.DT)
                Case "Раздел III. Всего" : report.SetDataSource(diIspolnIT.DT)
                Case "Раздел IV." : report.SetDataSource(diZadol.DT)

            End Select

        Next

        '******************************************************

        oRpt.SetParameterValue("FIO", sFIOVBK.Trim)
        oRpt.SetParameterValue("DOL", sDOLVBK.Trim)
        ' These flags control whether the record number, page number and telex details are
        ' printed.
        oRpt.SetParameterValue("@PRINT_NPS", blnPrint_N_PS)
        oRpt.SetParameterValue("@PRINT_NPAGE", blnPrint_N_Page)
        oRpt.SetParameterValue("@PRINT_TELEX", blnPrint_TELEX)
        oRpt.SetParameterValue("PRINT_GR31_N_DOPSOGL", blnPrint_GR31VBK_N_DOPSOGL)

        ' The date parameter defaults to gBaseDate. It is replaced by sDATEVBK only when signature
        ' printing is on and sDATEVBK is not blank.
        Dim sgn As String = Format(gBaseDate, "dd.MM.yyyy")
        If blnPrint_Podpis_VBK = True And sDATEVBK.Trim.Length > 0 Then sgn = sDATEVBK.Trim
        oRpt.SetParameterValue("DATE", sgn)
        ' Section35 is shown only when blnPrint_Podpis_VBK is True and is suppressed otherwise.
        If blnPrint_Podpis_VBK = True Then oRpt.Section35.SectionFormat.EnableSuppress = False Else oRpt.Section35.SectionFormat.EnableSuppress = True

        ' Печатать дуплекс (двухсторонний)
        If blnPrintDuplex = False Then
            ' Simplex is forced unless duplex is requested, in which case the printer's default
            ' duplex setting is used.
            oRpt.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex
        Else
            oRpt.PrintOptions.PrinterDuplex = PrinterDuplex.Default
        End If
        Select Case TypePrint
            Case 0 : 'показ на экран
                ' The report is not disposed here because the viewer keeps using it.
                Viewer.ReportSource = oRpt
            Case 1 : 'печать
                ' The viewer's selection formula is copied so the printed output filters the same
                ' records as the screen.
                oRpt.RecordSelectionFormula = Viewer.SelectionFormula
                Try
                    ' Prints Copies collated copies of pages 1 to 9999. The Finally block disposes
                    ' the report even if printing throws.
                    oRpt.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    oRpt.Dispose()
                End Try
            Case 2 'сохрание в файл
                Dim sFileExt As String
                ' The export format code is paired with the file extension. For example,
                ' ExportFormat "xls" with VK.ExcelExt "xlsx" gives ".xlsx" and 16. PDF gives 5,
                ' and anything else gives ".doc" and 3. The match ignores case because of ToUpper.
                Dim iFileExt As Integer = 4
                Select Case ExportFormat.ToUpper
                    Case "XLS" : sFileExt = "." + VK.ExcelExt
                        If VK.ExcelExt = "xlsx" Then iFileExt = 16 Else iFileExt = 4
                    Case "PDF" : sFileExt = ".pdf" : iFileExt = 5
                    Case Else : sFileExt = ".doc" : iFileExt = 3
                End Select
                Try
                    oRpt.RecordSelectionFormula = Viewer.SelectionFormula
                    ' The exported file is written to FileName with the chosen extension appended.
                    oRpt.ExportToDisk(iFileExt, FileName & sFileExt)
                    oRpt.Dispose()
                Catch ex As Exception
                    ' The report is disposed on both the success path and the failure path. The
                    ' message includes the full file name and the report's resource name.
                    Message.Error("Произошла ошибка при сохранении печатной формы ВБК по кредитному договору (117-И)." & vbNewLine & _
                       "Не удалось сформировать файл: " & vbNewLine & FileName & sFileExt & vbNewLine & _
                       "Возможно, файл открыт другой программой.", ex, "Отчет " + oRpt.ResourceName)
                    oRpt.Dispose()
                End Try
        End Select

    End Sub

End Class

' Prints, previews or exports the credit form of one record, identified by RESIDENT_ID and PS_ID.
' Print_UK_CREDIT first reads the PRIZ_138 and D_CLOSE requisites and, for types "2" and "1",
' hands the job to another print routine picked by date. It uses the close date when one is set
' and gBaseDate otherwise. Every other case falls through to the PS_Credit report. That report is
' filled from four stored procedures merged into one DataSet plus four more bound to subreports.
' Its sections are shown or hidden by shared flags, and TypePrint chooses between the viewer, the
' printer and a file on disk.
Imports ELSANOR.Owner
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports ClosedXML.Excel

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

    Public Shared Sub Print_UK_CREDIT(ByVal TypePrint As Integer,
                        ByVal RESIDENT_ID As String,
                        ByVal PS_ID As String,
                        ByVal N_PS As String,
                        ByVal FileName As String,
                        ByVal ExportFormat As String,
                        Optional ByVal Copies As Int32 = 1)
        ' PRIZ_138 is the routing key compared below. Only "1" and "2" send the job to another
        ' routine; any other value, including empty, goes to the generic form.
        Dim TypeUK As String = VK.Read_PS_REKV_by_ID(RESIDENT_ID, PS_ID, "PRIZ_138").ToString
        Dim D_CLOSEUK As String = VK.Read_PS_REKV_by_ID(RESIDENT_ID, PS_ID, "D_CLOSE")
        ' A type "2" record never reaches the generic form. Each branch ends at the Exit Sub
        ' below. The dates are checked from newest to oldest, so a close date of 15.03.2020 fails
        ' the 01.10.2022 test, passes 20.11.2018, and selects the 4855U variant.
        If TypeUK = "2" Then  '2 - Возмещения предпринимательских рисков
            If D_CLOSEUK.Trim.Length = 0 Then
                ' With no close date, the current base date decides the layout instead, so an open
                ' record follows whichever rules apply today.
                If Common.FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= Common.FormatDateForEqual("01.10.2022") Then '6062u
                    Call Print_VBK_KREDIT_181I_6062U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, True) '6062u
                ElseIf Common.FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= Common.FormatDateForEqual("20.11.2018") Then '4855u
                    Call Print_VBK_KREDIT_181I_4855U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, True) '4855u
                Else
                    Call Print_VBK_KREDIT_181I(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, True)
                End If
            Else
                ' CDate parses the stored text date, and Format rewrites it in the same dd.MM.yyyy
                ' shape as the literal cutoffs before both pass through Common.FormatDateForEqual.
                If Common.FormatDateForEqual(Format(CDate(D_CLOSEUK), "dd.MM.yyyy")) >= Common.FormatDateForEqual("01.10.2022") Then '6062u
                    Call Print_VBK_KREDIT_181I_6062U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, True) '6062u
                ElseIf Common.FormatDateForEqual(Format(CDate(D_CLOSEUK), "dd.MM.yyyy")) >= Common.FormatDateForEqual("20.11.2018") Then '4855u
                    Call Print_VBK_KREDIT_181I_4855U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, True) '4855u
                Else
                    Call Print_VBK_KREDIT_181I(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies, True)
                End If
            End If
            Exit Sub
        End If
        ' For type "1" the cutoffs are 23.02.2015 and, for closed records only, 01.10.2012. A type
        ' "1" record closed before 01.10.2012 matches neither test and falls through to the
        ' generic form below, as do all types other than "1" and "2".
        If D_CLOSEUK.Trim.Length = 0 Then
            If TypeUK = "1" Then  '1 -Возмещение разницы процентной ставки
                If Common.FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= Common.FormatDateForEqual("23.02.2015") Then '3438u
                    Call Print_PS_CREDIT_138I_3438U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies)
                    Exit Sub
                Else
                    Call Print_PS_CREDIT_138I(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies)
                    Exit Sub
                End If
            End If
        Else
            If TypeUK = "1" Then  '1 -Возмещение разницы процентной ставки 
                If Common.FormatDateForEqual(Format(CDate(D_CLOSEUK), "dd.MM.yyyy")) >= Common.FormatDateForEqual("23.02.2015") Then '3438u
                    Call Print_PS_CREDIT_138I_3438U(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies)
                    Exit Sub
                ElseIf Common.FormatDateForEqual(Format(CDate(D_CLOSEUK), "dd.MM.yyyy")) >= Common.FormatDateForEqual("01.10.2012") Then '2112u
                    Call Print_PS_CREDIT_138I(TypePrint, RESIDENT_ID, PS_ID, FileName, ExportFormat, Copies)
                    Exit Sub
                End If
            End If
        End If
        ' rptDoc is disposed on every early exit below, so a failed query never leaves the report
        ' object open.
        Dim rptDoc As New PS_Credit
        Dim ds As New DataSet
        Dim DT As DataTable       'Таблица реквизитов
        'Раздел 1
        Dim SqlQ0 As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        ' All eight queries take the same three parameters: the current bank from MDI.CurrentID
        ' plus the resident and record ids converted to Integer.
        SqlQ0.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlQ0.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlQ0.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' On a failed query the user sees the error, and the whole print is abandoned rather than
        ' producing a report with an empty section.
        Dim SecQr As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(SqlQ0)
        If SecQr.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", SecQr.Error)
            rptDoc.Dispose() : Exit Sub
        End If
        ' The report binds its tables by name, so each result table is renamed to its procedure
        ' name before it is added.
        SecQr.DT.TableName = "PS_SELECT_PRINT"
        DT = SecQr.DT
        ' An ADO.NET DataTable can belong to only one DataSet, so it must be removed from the
        ' result's own DataSet before ds.Tables.Add will accept it.
        SecQr.DS.Tables.Remove(DT)
        ds.Tables.Add(DT)
        'Раздел 1__2
        SqlQ0 = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_MOD_SELECT_LAST", CommandType.StoredProcedure)
        SqlQ0.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlQ0.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlQ0.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim SecQr_2 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(SqlQ0)
        If SecQr_2.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", SecQr_2.Error)
            rptDoc.Dispose() : Exit Sub
        End If
        ' DT is reused for each result; once added, the table is reached only through ds.
        SecQr_2.DT.TableName = "PS_MOD_SELECT_LAST"
        DT = SecQr_2.DT
        SecQr_2.DS.Tables.Remove(DT)
        ds.Tables.Add(DT)

        'Раздел 6.1.
        SqlQ0 = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_KR_TRANSH", CommandType.StoredProcedure)
        SqlQ0.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlQ0.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlQ0.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim SecQr_6_1 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(SqlQ0)
        If SecQr_6_1.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", SecQr_6_1.Error)
            rptDoc.Dispose() : Exit Sub
        End If
        ' Tranche data for section 6.1 joins the same DataSet as the header tables, so the main
        ' report can see all four tables at once.
        SecQr_6_1.DT.TableName = "CRP_VBK_KR_TRANSH"
        DT = SecQr_6_1.DT
        SecQr_6_1.DS.Tables.Remove(DT)
        ds.Tables.Add(DT)
        'Раздел 30.            Участники приоритетного инвестиционного проекта / Участники приоритентных инвестиционных проектов
        SqlQ0 = BCCAS.Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)
        SqlQ0.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlQ0.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlQ0.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim SecQr_30 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(SqlQ0)
        If SecQr_30.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", SecQr_30.Error)
            rptDoc.Dispose() : Exit Sub
        End If
        ' Participants of section 30 are the last table in ds; the DataSet is handed to the report
        ' right after this.
        SecQr_30.DT.TableName = "IN_PART_SELECT_BY_PS"
        DT = SecQr_30.DT
        SecQr_30.DS.Tables.Remove(DT)
        ds.Tables.Add(DT)
        'SET DATASET VARIABLE
        rptDoc.SetDataSource(ds)
        '''''''''''''''''''''''''''Вставка subreport''''''''''''''''''''''''''''''''
        'Раздел 4.
        SqlQ0 = BCCAS.Current.Sql.NewSqlCommand("dbo.RAZRESH_SELECT", CommandType.StoredProcedure)
        SqlQ0.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlQ0.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlQ0.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' Unlike the four tables above, the section 4, 6.3, 6.4 and 6.8 results are not merged
        ' into ds. Each is kept in its own variable so it can be bound to its subreport by name
        ' after the main data source is set.
        Dim RAZRESH As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(SqlQ0)
        If RAZRESH.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", RAZRESH.Error)
            rptDoc.Dispose() : Exit Sub
        End If

        'Раздел 6.3.
        SqlQ0 = BCCAS.Current.Sql.NewSqlCommand("dbo.GRAF_PLAT_SELECT ", CommandType.StoredProcedure)
        SqlQ0.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlQ0.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlQ0.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim GRAF_PLAT As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(SqlQ0)
        If GRAF_PLAT.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", GRAF_PLAT.Error)
            rptDoc.Dispose() : Exit Sub
        End If

        'Раздел 6.4.
        SqlQ0 = BCCAS.Current.Sql.NewSqlCommand("dbo.GRAF_VOZV_SELECT ", CommandType.StoredProcedure)
        SqlQ0.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlQ0.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlQ0.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim GRAF_VOZV As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(SqlQ0)
        If GRAF_VOZV.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", GRAF_VOZV.Error)
            rptDoc.Dispose() : Exit Sub
        End If

        'Раздел 6.8.
        SqlQ0 = BCCAS.Current.Sql.NewSqlCommand("dbo.ZAIM_SELECT ", CommandType.StoredProcedure)
        SqlQ0.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        SqlQ0.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        SqlQ0.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim ZAIM As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(SqlQ0)
        If ZAIM.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании отчёта.", ZAIM.Error)
            rptDoc.Dispose() : Exit Sub
        End If

        ' Subreport names are trimmed and matched exactly, so a subreport named in any other way
        ' gets no data source from this loop.
        For Each reportDocumentSUB As ReportDocument In rptDoc.Subreports   'Sections
            Select Case reportDocumentSUB.Name.Trim
                Case "Раздел 4."
                    reportDocumentSUB.SetDataSource(RAZRESH.DT)
                Case "Раздел 6.3."
                    reportDocumentSUB.SetDataSource(GRAF_PLAT.DT)
                Case "Раздел 6.4."
                    reportDocumentSUB.SetDataSource(GRAF_VOZV.DT)
                Case "Раздел 6.8."
                    reportDocumentSUB.SetDataSource(ZAIM.DT)

            End Select
        Next

        ' Whether the supplementary-agreement number in graph 31 is printed is passed to the
        ' report as a parameter rather than by hiding a section.
        rptDoc.SetParameterValue("PRINT_GR31_N_DOPSOGL", blnPrint_GR31PS_N_DOPSOGL)
        ' Sections 7 and 23 are shown or hidden together by blnPrint_Podpis_PS.
        If blnPrint_Podpis_PS Then
            rptDoc.Section7.SectionFormat.EnableSuppress = False
            rptDoc.Section23.SectionFormat.EnableSuppress = False
        Else
            rptDoc.Section7.SectionFormat.EnableSuppress = True
            rptDoc.Section23.SectionFormat.EnableSuppress = True
        End If

        ' The first four characters of N_PS are compared as text, so "0700" passes and "0599" does
        ' not. Either that or blnPrintPS_1713U selects the 1713U layout, which shows sections 22
        ' and 17 and hides 8 and 13; the other branch does the reverse.
        If blnPrintPS_1713U Or N_PS.Trim.Substring(0, 4) >= "0611" Then      'Отчет 1713У'
            rptDoc.Section8.SectionFormat.EnableSuppress = True
            rptDoc.Section22.SectionFormat.EnableSuppress = False
            'Документ 
            rptDoc.Section13.SectionFormat.EnableSuppress = True
            rptDoc.Section17.SectionFormat.EnableSuppress = False
        Else
            rptDoc.Section8.SectionFormat.EnableSuppress = False
            rptDoc.Section22.SectionFormat.EnableSuppress = True
            'Документ КРЕДИТОВАНИЕ
            rptDoc.Section13.SectionFormat.EnableSuppress = False
            rptDoc.Section17.SectionFormat.EnableSuppress = True
        End If

        'Печать на обе стороны
        If blnPrintDuplex = False Then
            ' Simplex forces one-sided printing; otherwise the printer's default duplex setting is
            ' left in place.
            rptDoc.PrintOptions.PrinterDuplex = CrystalDecisions.Shared.PrinterDuplex.Simplex
        Else
            rptDoc.PrintOptions.PrinterDuplex = CrystalDecisions.Shared.PrinterDuplex.[Default]
        End If
        ' TypePrint 0 hands the report to the shared Viewer, which keeps using it, so it is not
        ' disposed here. In case 1 the viewer's selection formula is applied, and Copies collated
        ' copies of pages 1 to 9999 are printed, with Finally disposing the report even if
        ' printing fails.
        Select Case TypePrint
            Case 0
                Viewer.ReportSource = rptDoc
            Case 1
                'Печать
                rptDoc.RecordSelectionFormula = Viewer.SelectionFormula
                Try
                    rptDoc.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    rptDoc.Dispose()
                End Try
            Case 2
                Dim ext As String
                Dim ftt As Integer
                ' ExportFormat is upper-cased first, so "pdf" and "PDF" both give a PDF. "XLS"
                ' follows VK.ExcelExt, and any other value, including empty, produces a Word .doc.
                ' For example, FileName "ps1" with "pdf" writes ps1.pdf.
                Select Case ExportFormat.ToUpper
                    Case "XLS"
                        ext = "." & VK.ExcelExt
                        ' An ExcelExt of exactly "xlsx" selects the workbook format; any other
                        ' extension uses the older Excel export type.
                        ftt = If(VK.ExcelExt = "xlsx", ExportFormatType.ExcelWorkbook, ExportFormatType.Excel)
                    Case "PDF"
                        ext = ".pdf"
                        ftt = ExportFormatType.PortableDocFormat
                    Case Else
                        ext = ".doc"
                        ftt = ExportFormatType.WordForWindows
                End Select
                Try
                    rptDoc.RecordSelectionFormula = Viewer.SelectionFormula
                    rptDoc.ExportToDisk(ftt, FileName & ext)
                    rptDoc.Dispose()
                Catch ex As Exception
                    ' The message names the full target path and the report's resource name. Both
                    ' the success and the failure paths dispose the report.
                    BCCAS.Message.Error("Произошла ошибка при формировании печатной формы ПС." & Chr(13) & Chr(10) &
                                             "Не удалось сформировать файл: " & Chr(13) & Chr(10) &
                                             FileName & ext & Chr(13) & Chr(10) &
                                             "Возможно, файл открыт другой программой.", ex, "Отчет " & rptDoc.ResourceName)
                    rptDoc.Dispose()
                End Try
            Case Else
        End Select
    End Sub
End Class

' Builds Crystal Reports print forms for SPR_VAL_OPR records, an SPR_CONFIRM report and two
' duplicate-ДТ reports, as shared methods of FrmReportViewer. Each method creates its typed report
' and fills a SqlCommand for a stored procedure with the current bank and the caller's filters. It
' runs the command through Security.Sql.ExecuteQuery; on a nonzero status it shows an error,
' disposes the report and stops, and otherwise it binds the returned DataTable and acts on
' TypePrint. TypePrint 0 hands the report to Viewer, 1 prints and disposes it, and 2, where
' handled, exports it to a file. Print_SPR_VAL_OPR passes a record to one of three other form
' builders when a VK check matches, and otherwise builds the older form itself.
Imports BCCAS
Partial Public Class FrmReportViewer

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called from Print_SPR_VAL_OPR when VK.IsSPR_138I matches. RESIDENT_ID and SPR_ID arrive as
    ''' strings and go through CInt, so a non-numeric or empty value raises InvalidCastException
    ''' before any query runs. TypePrint 0 shows the report, 1 prints Copies copies, and 2 exports
    ''' to FileName plus an extension chosen from ExportFormat. Any other TypePrint value produces
    ''' no output.
    ''' </summary>
    Public Shared Sub Print_SPR_VAL_OPR_138I(ByVal TypePrint As Int32, ByVal RESIDENT_ID As String, ByVal SPR_ID As String, Optional ByVal FileName As String = "", Optional ByVal ExportFormat As String = "", Optional ByVal Copies As Integer = 1)

        ' НОВАЯ ФОРМА
        Dim report As New SPR_VAL_OPR_138I

        ' Main data for the form: one query keyed by bank, resident and SPR_ID. A failure here, or
        ' in either of the next two queries, disposes the report and returns, so a partly bound
        ' report is never shown.
        Dim cmSPR_VAL_OPR As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_SELECT_BY_ID", CommandType.StoredProcedure)
        cmSPR_VAL_OPR.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmSPR_VAL_OPR.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmSPR_VAL_OPR.Parameters.AddWithValue("@SPR_ID", CInt(SPR_ID))
        Dim iESQ As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmSPR_VAL_OPR)
        If iESQ.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", iESQ.Error)
            report.Dispose() : Exit Sub
        End If
        ' The table takes the procedure's name so the report can match it to its own table of that
        ' name when it is bound.
        iESQ.DT.TableName = "SPR_VAL_OPR_SELECT_BY_ID"
        report.SetDataSource(iESQ.DT)


        ' Second query, for the signature block: its table is bound below to the subreport named
        ' "Подписи".
        Dim cmSPR_VAL_OPR_SELECT_SIGN As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_SELECT_SIGN", CommandType.StoredProcedure)
        cmSPR_VAL_OPR_SELECT_SIGN.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmSPR_VAL_OPR_SELECT_SIGN.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmSPR_VAL_OPR_SELECT_SIGN.Parameters.AddWithValue("@SPR_ID", CInt(SPR_ID))
        Dim iESQ_SIGN As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmSPR_VAL_OPR_SELECT_SIGN)
        iESQ_SIGN.DT.TableName = "SPR_VAL_OPR_SELECT_SIGN"
        If iESQ_SIGN.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", iESQ_SIGN.Error)
            report.Dispose() : Exit Sub
        End If

        ' Runs the same procedure as the main query a second time and gives the result the same
        ' table name, so the "Примечание" subreport gets its own copy of the main data under the
        ' name it expects.
        Dim cmVAL_OPR_SELECT_LISTUK As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_SELECT_BY_ID", CommandType.StoredProcedure)
        cmVAL_OPR_SELECT_LISTUK.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmVAL_OPR_SELECT_LISTUK.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmVAL_OPR_SELECT_LISTUK.Parameters.AddWithValue("@SPR_ID", CInt(SPR_ID))
        Dim iESQ_LISTUK As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmVAL_OPR_SELECT_LISTUK)
        iESQ_LISTUK.DT.TableName = "SPR_VAL_OPR_SELECT_BY_ID"
        If iESQ_LISTUK.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", iESQ_LISTUK.Error)
            report.Dispose() : Exit Sub
        End If

        Dim subreport As CrystalDecisions.CrystalReports.Engine.ReportDocument
        'Получение пути к печати
        Dim gPath_EP_SVO As String = ""
        ' The path for PATH_EP is looked up only when gPR_EP_SVO is non-blank; otherwise PATH_EP
        ' gets an empty string.
        If [GLOBAL].gPR_EP_SVO.Trim.Length > 0 Then
            gPath_EP_SVO = VK.CheckAndGetgPath_EP("SVO", RESIDENT_ID, "", "", SPR_ID)
        End If



        ' Subreports are matched by trimmed name; a subreport with any other name keeps whatever
        ' data source it already had.
        For Each subreport In report.Subreports
            Dim r As Object = subreport.Name.Trim()
            Select Case r
                Case "Подписи"
                    subreport.SetDataSource(iESQ_SIGN.DT)
                Case "Примечание"
                    subreport.SetDataSource(iESQ_LISTUK.DT)
                Case Else

            End Select
        Next

        ' The logo path is passed only when the file exists and gPR_LOGO_SVO is non-blank,
        ' otherwise an empty string. And is not short-circuiting and IIf evaluates both branches,
        ' so every operand is read on each call.
        report.SetParameterValue("PATH_LOG", IIf(IO.File.Exists([GLOBAL].gPath_LOGO_SVO) And [GLOBAL].gPR_LOGO_SVO.Trim.Length > 0, [GLOBAL].gPath_LOGO_SVO, ""))
        ' PR_D_ACCEPT is "*" when gSVO_Fill_D_ACCEPT is set and empty otherwise; the report layout
        ' decides what the marker controls.
        report.SetParameterValue("PR_D_ACCEPT", IIf([GLOBAL].gSVO_Fill_D_ACCEPT, "*", ""))
        report.SetParameterValue("PATH_EP", gPath_EP_SVO)
        ' Section5 holds the signature area; blnPrint_Podpis_SPR_VO alone decides whether it is
        ' printed.
        If [GLOBAL].blnPrint_Podpis_SPR_VO Then
            report.Section5.SectionFormat.EnableSuppress = False
        Else
            report.Section5.SectionFormat.EnableSuppress = True
        End If

        ' The same gPR_EP_SVO setting that enables PATH_EP also enables stamp placement. The
        ' "Подписи" subreport is opened through Section5's Subreport1 so that its layout objects
        ' can be edited directly.
        If [GLOBAL].gPR_EP_SVO.Trim.Length > 0 Then
            Dim rDoc As CrystalDecisions.CrystalReports.Engine.ReportDocument
            rDoc = report.Section5.ReportObjects.Item("Subreport1").OpenSubreport("Подписи")
            Dim objSTAMP As CrystalDecisions.CrystalReports.Engine.ReportObject
            objSTAMP = rDoc.ReportDefinition.ReportObjects("Picture4")
            ' VK.GetSizeForStamp receives the Picture4 object itself and gets the "SVO" key.
            VK.GetSizeForStamp(objSTAMP, "SVO")

            ' Unless gPR_CUR_SET_SVO is exactly "1" after trimming, Picture4 is moved to the
            ' stored gTOP_SVO and gLEFT_SVO position. With "1" the position already set in the
            ' layout is kept.
            If [GLOBAL].gPR_CUR_SET_SVO.Trim <> "1" Then
                rDoc.ReportDefinition.ReportObjects("Picture4").Top = [GLOBAL].gTOP_SVO
                rDoc.ReportDefinition.ReportObjects("Picture4").Left = [GLOBAL].gLEFT_SVO


            End If
            ' A non-blank gPR_NO_PODPIS_SVO hides each named text and field object in the
            ' signature subreport while Picture4 stays visible. Every name must exist in the
            ' subreport layout, because looking up a missing name fails at run time.
            If [GLOBAL].gPR_NO_PODPIS_SVO.Trim.Length > 0 Then
                rDoc.ReportDefinition.ReportObjects("Text3").ObjectFormat.EnableSuppress = True
                rDoc.ReportDefinition.ReportObjects("Text6").ObjectFormat.EnableSuppress = True
                rDoc.ReportDefinition.ReportObjects("Text40").ObjectFormat.EnableSuppress = True
                rDoc.ReportDefinition.ReportObjects("Text1").ObjectFormat.EnableSuppress = True
                rDoc.ReportDefinition.ReportObjects("DOLBANK1").ObjectFormat.EnableSuppress = True
                rDoc.ReportDefinition.ReportObjects("FIOBANK1").ObjectFormat.EnableSuppress = True
                rDoc.ReportDefinition.ReportObjects("Text4").ObjectFormat.EnableSuppress = True


                rDoc.ReportDefinition.ReportObjects("Text7").ObjectFormat.EnableSuppress = True

                rDoc.ReportDefinition.ReportObjects("Text8").ObjectFormat.EnableSuppress = True
                rDoc.ReportDefinition.ReportObjects("Field13").ObjectFormat.EnableSuppress = True
                rDoc.ReportDefinition.ReportObjects("Field12").ObjectFormat.EnableSuppress = True

                rDoc.ReportDefinition.ReportObjects("DOLRES11").ObjectFormat.EnableSuppress = True
                rDoc.ReportDefinition.ReportObjects("FIORES11").ObjectFormat.EnableSuppress = True

                rDoc.ReportDefinition.ReportObjects("DOLRES21").ObjectFormat.EnableSuppress = True
                rDoc.ReportDefinition.ReportObjects("FIORES21").ObjectFormat.EnableSuppress = True
                rDoc.ReportDefinition.ReportObjects("Text78").ObjectFormat.EnableSuppress = True
            End If
        End If
        ' This form always asks for vertical duplex, unlike the older form below, which follows
        ' blnPrintDuplex.
        report.PrintOptions.PrinterDuplex = CrystalDecisions.Shared.PrinterDuplex.Vertical

        Select Case TypePrint
            Case 0 'Просмотр
                Viewer.ReportSource = report
            Case 1 'Печать
                Try
                    ' Prints collated copies of pages 1 through 9999. The Finally block disposes
                    ' the report even when printing throws, and the exception still reaches the
                    ' caller.
                    report.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    report.Dispose()
                End Try
            Case 2 'Экспорт в файл
                ' Only "XLS" and "PDF" are recognised, with any letter case; anything else,
                ' including the default empty string, exports to Word. For example, FileName "rep"
                ' with ExportFormat "pdf" writes "rep.pdf".
                Dim punkt = ExportFormat.ToUpper()
                Dim ext As String
                Dim radio As Integer
                Select Case punkt
                    Case "XLS"
                        ' The extension follows VK.ExcelExt. Only the exact value "xlsx" selects
                        ' the workbook format, and any other value uses the older Excel format
                        ' with that value as the extension.
                        ext = "." + VK.ExcelExt
                        If VK.ExcelExt = "xlsx" Then
                            radio = CrystalDecisions.[Shared].ExportFormatType.ExcelWorkbook
                        Else
                            radio = CrystalDecisions.[Shared].ExportFormatType.Excel

                        End If

                    Case "PDF"
                        ext = ".pdf"
                        radio = CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat
                    Case Else
                        ext = ".doc"
                        radio = CrystalDecisions.[Shared].ExportFormatType.WordForWindows
                End Select
                Try
                    report.ExportToDisk(radio, FileName + ext)
                    report.Dispose()
                Catch ex As Exception
                    ' On failure the message names the target file and the report's resource name,
                    ' then the report is disposed, so on this path the report is released whether
                    ' or not the export succeeds.
                    Message.Error("Произошла ошибка при сохранении печатной формы СВО (138-И)." & vbCrLf & _
                                    "Не удалось сформировать файл: " & vbCrLf & FileName + ext & vbCrLf & _
                                    "Возможно, файл открыт другой программой.", ex, "Отчет " & report.ResourceName)
                    report.Dispose()
                End Try
        End Select

    End Sub

    ''' <summary>
    ''' Entry point for printing an SPR_VAL_OPR record. The checks run in order and the first match
    ''' hands off all arguments and returns. Because the 3865U test comes before the plain 138I
    ''' test, a record that passes both goes to the 3865U form. Only when no check matches is the
    ''' older SPR_VAL_OPR form built here.
    ''' </summary>
    Public Shared Sub Print_SPR_VAL_OPR(ByVal TypePrint As Int32, ByVal RESIDENT_ID As String, ByVal SPR_ID As String, Optional ByVal FileName As String = "", Optional ByVal ExportFormat As String = "", Optional ByVal Copies As Integer = 1)

        'Переход на новую печатную форму 181-И 04.07.2022
        If VK.IsSVO_181I(RESIDENT_ID, SPR_ID) Then
            Print_SPR_VAL_OPR_181I(TypePrint, RESIDENT_ID, SPR_ID, FileName, ExportFormat, Copies)
            Exit Sub
        End If

        'Переход на новую печатную форму 138-И 22.06.2023
        If VK.IsSPR_138I_3865U(RESIDENT_ID, SPR_ID, "SPR_VAL_OPR", "") Then
            Print_SPR_VAL_OPR_138I_3865U(TypePrint, RESIDENT_ID, SPR_ID, FileName, ExportFormat, Copies)
            Exit Sub
        End If
        If VK.IsSPR_138I(RESIDENT_ID, SPR_ID, "SPR_VAL_OPR", "") Then
            Print_SPR_VAL_OPR_138I(TypePrint, RESIDENT_ID, SPR_ID, FileName, ExportFormat, Copies)
            Exit Sub
        End If
        
        'СТАРАЯ ФОРМА
        Dim report As New SPR_VAL_OPR

        ' Same main query and table naming as in the 138I form, but this form binds no
        ' "Примечание" table.
        Dim cmSPR_VAL_OPR As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_SELECT_BY_ID", CommandType.StoredProcedure)
        cmSPR_VAL_OPR.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmSPR_VAL_OPR.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmSPR_VAL_OPR.Parameters.AddWithValue("@SPR_ID", CInt(SPR_ID))
        Dim iESQ As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmSPR_VAL_OPR)
        If iESQ.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", iESQ.Error)
            report.Dispose() : Exit Sub
        End If
        iESQ.DT.TableName = "SPR_VAL_OPR_SELECT_BY_ID"
        report.SetDataSource(iESQ.DT)


        Dim cmSPR_VAL_OPR_SELECT_SIGN As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_SELECT_SIGN", CommandType.StoredProcedure)
        cmSPR_VAL_OPR_SELECT_SIGN.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmSPR_VAL_OPR_SELECT_SIGN.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmSPR_VAL_OPR_SELECT_SIGN.Parameters.AddWithValue("@SPR_ID", CInt(SPR_ID))
        Dim iESQ_SIGN As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmSPR_VAL_OPR_SELECT_SIGN)
        iESQ_SIGN.DT.TableName = "SPR_VAL_OPR_SELECT_SIGN"
        If iESQ_SIGN.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", iESQ_SIGN.Error)
            report.Dispose() : Exit Sub
        End If

        Dim subreport As CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' Only the "Подписи" subreport receives data; other subreports are left as they are.
        For Each subreport In report.Subreports
            If subreport.Name.Trim = "Подписи" Then
                subreport.SetDataSource(iESQ_SIGN.DT)
            End If
        Next

        ' In this older layout the signature area is Section7 rather than Section5.
        If [GLOBAL].blnPrint_Podpis_SPR_VO Then
            report.Section7.SectionFormat.EnableSuppress = False
        Else
            report.Section7.SectionFormat.EnableSuppress = True
        End If

        ' Single-sided printing unless blnPrintDuplex is set, in which case the printer's default
        ' duplex mode is used.
        If Not [GLOBAL].blnPrintDuplex Then
            report.PrintOptions.PrinterDuplex = CrystalDecisions.Shared.PrinterDuplex.Simplex 'Устанавливаем режим одностороней печати 
        Else
            report.PrintOptions.PrinterDuplex = CrystalDecisions.Shared.PrinterDuplex.Default
        End If

        Select Case TypePrint
            Case 0 'Просмотр
                Viewer.ReportSource = report
            Case 1 'Печать
                ' Before printing, the selection formula currently held by Viewer is copied onto
                ' the report, so any filter applied there also limits the printed records.
                report.RecordSelectionFormula = Viewer.SelectionFormula
                Try
                    report.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    report.Dispose()
                End Try
            Case 2 'Экспорт в файл
                Dim punkt = ExportFormat.ToUpper()
                Dim ext As String
                Dim radio As Integer
                Select Case punkt
                    Case "XLS"
                        ext = "." + VK.ExcelExt
                        If VK.ExcelExt = "xlsx" Then
                            radio = CrystalDecisions.[Shared].ExportFormatType.ExcelWorkbook
                        Else
                            radio = CrystalDecisions.[Shared].ExportFormatType.Excel

                        End If

                    Case "PDF"
                        ext = ".pdf"
                        radio = CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat
                    Case Else
                        ext = ".doc"
                        radio = CrystalDecisions.[Shared].ExportFormatType.WordForWindows
                End Select
                Try
                    ' The Viewer selection formula is applied before exporting as well. The
                    ' extension and format rules are the same as in the 138I form.
                    report.RecordSelectionFormula = Viewer.SelectionFormula
                    report.ExportToDisk(radio, FileName + ext)
                    report.Dispose()
                Catch ex As Exception
                    ' The message reads report.ResourceName while the report is still undisposed.
                    Message.Error("Произошла ошибка при сохранении печатной формы СВО (117-И)." & vbCrLf & _
                                    "Не удалось сформировать файл: " & vbCrLf & FileName + ext & vbCrLf & _
                                    "Возможно, файл открыт другой программой.", ex, "Отчет " & report.ResourceName)
                End Try
        End Select

    End Sub

    ''' <summary>
    ''' Every filter arrives as a string, and a blank one is sent to the procedure as NULL.
    ''' Non-blank ids go through CInt, and non-blank dates must follow the dd.MM.yyyy pattern, for
    ''' example "05.03.2024". Parameters this screen does not supply are always sent as NULL or 0.
    ''' Only viewing (0) and printing (1) are handled; there is no export branch here.
    ''' </summary>
    Public Shared Sub Print_SPR_CONFIRM_OTCHET(ByVal TypePrint As Int32, ByVal pGROUP_ID As String, ByVal pRESIDENT_ID As String, ByVal pPS_ID As String,
                                               ByVal pKODD As String, ByVal pD_PRED_S As String, ByVal pD_PRED_PO As String, ByVal pVALP As String)
        Dim report As New SPR_CONFIRM_OTCHET

        Dim cmpodtverzhdenie As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_PD_OTCHET", CommandType.StoredProcedure)
        cmpodtverzhdenie.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        ' NSet comes from the current BCCAS user session and goes with the bank id on every call.
        cmpodtverzhdenie.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        If pRESIDENT_ID.Trim.Length = 0 Then
            cmpodtverzhdenie.Parameters.AddWithValue("@RESIDENT_ID", DBNull.Value)
        Else
            cmpodtverzhdenie.Parameters.AddWithValue("@RESIDENT_ID", CInt(pRESIDENT_ID))
        End If
        cmpodtverzhdenie.Parameters.AddWithValue("@DOG_ID", DBNull.Value)
        cmpodtverzhdenie.Parameters.AddWithValue("@DOG_NPP", DBNull.Value)
        If pPS_ID.Trim.Length = 0 Then
            cmpodtverzhdenie.Parameters.AddWithValue("@PS_ID", DBNull.Value)
        Else
            cmpodtverzhdenie.Parameters.AddWithValue("@PS_ID", CInt(pPS_ID))
        End If
        ' SPR_ID, FLAG_NO_SPR and VID_KONTR are fixed at 0, while DOG_ID, DOG_NPP, FLAG_NO_PS and
        ' FLAG_RASPRED are always NULL.
        cmpodtverzhdenie.Parameters.AddWithValue("@SPR_ID", 0)
        cmpodtverzhdenie.Parameters.AddWithValue("@FLAG_NO_PS", DBNull.Value)
        cmpodtverzhdenie.Parameters.AddWithValue("@FLAG_NO_SPR", 0)
        cmpodtverzhdenie.Parameters.AddWithValue("@VID_KONTR", 0)
        cmpodtverzhdenie.Parameters.AddWithValue("@FLAG_RASPRED", DBNull.Value)
        ' KODD and VALP are passed as the raw untrimmed strings when non-blank; only the blank
        ' test uses Trim.
        cmpodtverzhdenie.Parameters.AddWithValue("@KODD", IIf(pKODD.Trim.Length = 0, DBNull.Value, pKODD))
        cmpodtverzhdenie.Parameters.AddWithValue("@D_DOC_S", DBNull.Value)
        cmpodtverzhdenie.Parameters.AddWithValue("@D_DOC_PO", DBNull.Value)
        If pD_PRED_S.Trim.Length = 0 Then
            cmpodtverzhdenie.Parameters.AddWithValue("@D_PRED_S", DBNull.Value)
        Else
            ' The date is parsed with the dd.MM.yyyy pattern through BCCAS.Convert.Date.FromString
            ' before it is sent.
            cmpodtverzhdenie.Parameters.AddWithValue("@D_PRED_S", BCCAS.Convert.Date.FromString(pD_PRED_S, "dd.MM.yyyy"))
        End If
        If pD_PRED_PO.Trim.Length = 0 Then
            cmpodtverzhdenie.Parameters.AddWithValue("@D_PRED_PO", DBNull.Value)
        Else
            cmpodtverzhdenie.Parameters.AddWithValue("@D_PRED_PO", BCCAS.Convert.Date.FromString(pD_PRED_PO, "dd.MM.yyyy"))
        End If
        cmpodtverzhdenie.Parameters.AddWithValue("@VALP", IIf(pVALP.Trim.Length = 0, DBNull.Value, pVALP))
        cmpodtverzhdenie.Parameters.AddWithValue("@DIRECTION", DBNull.Value)
        If pGROUP_ID.Trim.Length = 0 Then
            cmpodtverzhdenie.Parameters.AddWithValue("@GROUP_ID", DBNull.Value)
        Else
            cmpodtverzhdenie.Parameters.AddWithValue("@GROUP_ID", CInt(pGROUP_ID))
        End If
        cmpodtverzhdenie.Parameters.AddWithValue("@PR1_DU", DBNull.Value)

        Dim iESQ As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmpodtverzhdenie)
        If iESQ.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", iESQ.Error)
            report.Dispose() : Exit Sub
        End If
        iESQ.DT.TableName = "SPR_CONFIRM_SELECT_PD_OTCHET"
        report.SetDataSource(iESQ.DT)

        Select Case TypePrint
            Case 0 'Просмотр
                Viewer.ReportSource = report
            Case 1 'Печать
                Try
                    ' Always exactly one collated copy, whatever the caller wants.
                    report.PrintToPrinter(1, True, 1, 9999)
                Finally
                    report.Dispose()
                End Try
        End Select

    End Sub

    ''' <summary>
    ''' Takes only TypePrint. Every filter and flag is read from FrmSPR_CONFIRM_DOUBLE_GTD, so that
    ''' form must set its SPR_CONFIRM_DOUBLE_GTD_* values before this method is called.
    ''' </summary>
    Public Shared Sub Print_SPR_CONFIRM_DOUBLE_GTD_DIF_PS(ByVal TypePrint As Int32)
        Dim report As New SPR_CONFIRM_DOUBLE_GTD_DIF_PS


        Dim cmdouble_gtd_dif_ps As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_DOUBLE_GTD_DIF_PS", CommandType.StoredProcedure)
        cmdouble_gtd_dif_ps.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        cmdouble_gtd_dif_ps.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        ' These are the same parameters Print_SPR_CONFIRM_DOUBLE_GTD sends, but they go to the
        ' _DIF_PS procedure.
        cmdouble_gtd_dif_ps.Parameters.AddWithValue("@RESIDENT_ID", FrmSPR_CONFIRM_DOUBLE_GTD.SPR_CONFIRM_DOUBLE_GTD_RESIDENT_ID)
        cmdouble_gtd_dif_ps.Parameters.AddWithValue("@GROUP_ID", FrmSPR_CONFIRM_DOUBLE_GTD.SPR_CONFIRM_DOUBLE_GTD_GROUP_ID)
        cmdouble_gtd_dif_ps.Parameters.AddWithValue("@PS_ID", FrmSPR_CONFIRM_DOUBLE_GTD.SPR_CONFIRM_DOUBLE_GTD_PS_ID)
        cmdouble_gtd_dif_ps.Parameters.AddWithValue("@FLAG_KODD", FrmSPR_CONFIRM_DOUBLE_GTD.SPR_CONFIRM_DOUBLE_GTD_FLAG_KODD)
        cmdouble_gtd_dif_ps.Parameters.AddWithValue("@FLAG_SUMK", FrmSPR_CONFIRM_DOUBLE_GTD.SPR_CONFIRM_DOUBLE_GTD_FLAG_SUMK)
        cmdouble_gtd_dif_ps.Parameters.AddWithValue("@FLAG_D_DOC", FrmSPR_CONFIRM_DOUBLE_GTD.SPR_CONFIRM_DOUBLE_GTD_FLAG_D_DOC)
        cmdouble_gtd_dif_ps.Parameters.AddWithValue("@FLAG_DIF_PS", FrmSPR_CONFIRM_DOUBLE_GTD.SPR_CONFIRM_DOUBLE_GTD_FLAG_DIF_PS)
        Dim iESQ As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdouble_gtd_dif_ps)
        If iESQ.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", iESQ.Error)
            report.Dispose() : Exit Sub
        End If
        iESQ.DT.TableName = "SPR_CONFIRM_SELECT_DOUBLE_GTD_DIF_PS"
        report.SetDataSource(iESQ.DT)

        ' Builds a caption from the flags that equal 1, in a fixed order. For example, KODD=1 and
        ' D_DOC=1 give the base text followed by ", по коду вида документа, по дате документа".
        ' FLAG_DIF_PS goes to the query but adds nothing to the caption.
        Dim Descr_Flags As String = "ДТ, введённые для разных УК. Совпадение по номеру ДТ"
        If FrmSPR_CONFIRM_DOUBLE_GTD.SPR_CONFIRM_DOUBLE_GTD_FLAG_KODD = 1 Then
            Descr_Flags += ", по коду вида документа"
        End If
        If FrmSPR_CONFIRM_DOUBLE_GTD.SPR_CONFIRM_DOUBLE_GTD_FLAG_SUMK = 1 Then
            Descr_Flags += ", по сумме документа в валюте контракта"
        End If
        If FrmSPR_CONFIRM_DOUBLE_GTD.SPR_CONFIRM_DOUBLE_GTD_FLAG_D_DOC = 1 Then
            Descr_Flags += ", по дате документа"
        End If
        ' The text is wrapped in single quotes so that the formula field evaluates to a string
        ' literal.
        report.DataDefinition.FormulaFields("Descr_Flags").Text = "'" & Descr_Flags & "'"

        Select Case TypePrint
            Case 0 'Просмотр
                Viewer.ReportSource = report
            Case 1 'Печать
                Try
                    report.PrintToPrinter(1, True, 1, 9999)
                Finally
                    report.Dispose()
                End Try
        End Select

    End Sub

    ''' <summary>
    ''' Same flow as the _DIF_PS variant, with the same FrmSPR_CONFIRM_DOUBLE_GTD inputs, but it
    ''' runs SPR_CONFIRM_SELECT_DOUBLE_GTD against its own report class.
    ''' </summary>
    Public Shared Sub Print_SPR_CONFIRM_DOUBLE_GTD(ByVal TypePrint As Int32)
        Dim report As New SPR_CONFIRM_DOUBLE_GTD


        Dim cmdouble_gtd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_DOUBLE_GTD", CommandType.StoredProcedure)
        cmdouble_gtd.Parameters.AddWithValue("@NSET", BCCAS.Current.User.NSet)
        cmdouble_gtd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdouble_gtd.Parameters.AddWithValue("@RESIDENT_ID", FrmSPR_CONFIRM_DOUBLE_GTD.SPR_CONFIRM_DOUBLE_GTD_RESIDENT_ID)
        cmdouble_gtd.Parameters.AddWithValue("@GROUP_ID", FrmSPR_CONFIRM_DOUBLE_GTD.SPR_CONFIRM_DOUBLE_GTD_GROUP_ID)
        cmdouble_gtd.Parameters.AddWithValue("@PS_ID", FrmSPR_CONFIRM_DOUBLE_GTD.SPR_CONFIRM_DOUBLE_GTD_PS_ID)
        cmdouble_gtd.Parameters.AddWithValue("@FLAG_KODD", FrmSPR_CONFIRM_DOUBLE_GTD.SPR_CONFIRM_DOUBLE_GTD_FLAG_KODD)
        cmdouble_gtd.Parameters.AddWithValue("@FLAG_SUMK", FrmSPR_CONFIRM_DOUBLE_GTD.SPR_CONFIRM_DOUBLE_GTD_FLAG_SUMK)
        cmdouble_gtd.Parameters.AddWithValue("@FLAG_D_DOC", FrmSPR_CONFIRM_DOUBLE_GTD.SPR_CONFIRM_DOUBLE_GTD_FLAG_D_DOC)
        cmdouble_gtd.Parameters.AddWithValue("@FLAG_DIF_PS", FrmSPR_CONFIRM_DOUBLE_GTD.SPR_CONFIRM_DOUBLE_GTD_FLAG_DIF_PS)
        Dim iESQ As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmdouble_gtd)
        If iESQ.Status <> 0 Then
            Message.Error("Ошибка при формировании отчёта.", iESQ.Error)
            report.Dispose() : Exit Sub
        End If
        iESQ.DT.TableName = "SPR_CONFIRM_SELECT_DOUBLE_GTD"
        report.SetDataSource(iESQ.DT)
        ' The caption is shorter than in the _DIF_PS variant, and the amount wording leaves out
        ' the contract currency. KODD, SUMK and D_DOC append in that order when equal to 1.
        Dim Descr_Flags As String = "Совпадение по номеру ДТ"
        If FrmSPR_CONFIRM_DOUBLE_GTD.SPR_CONFIRM_DOUBLE_GTD_FLAG_KODD = 1 Then
            Descr_Flags += ", по коду вида документа"
        End If
        If FrmSPR_CONFIRM_DOUBLE_GTD.SPR_CONFIRM_DOUBLE_GTD_FLAG_SUMK = 1 Then
            Descr_Flags += ", по сумме документа"
        End If
        If FrmSPR_CONFIRM_DOUBLE_GTD.SPR_CONFIRM_DOUBLE_GTD_FLAG_D_DOC = 1 Then
            Descr_Flags += ", по дате документа"
        End If
        report.DataDefinition.FormulaFields("Descr_Flags").Text = "'" & Descr_Flags & "'"

        Select Case TypePrint
            Case 0 'Просмотр
                Viewer.ReportSource = report
            Case 1 'Печать
                Try
                    ' Prints one collated copy and disposes the report in Finally. With TypePrint
                    ' 0 the report is left undisposed for Viewer to use.
                    report.PrintToPrinter(1, True, 1, 9999)
                Finally
                    report.Dispose()
                End Try
        End Select

    End Sub

End Class

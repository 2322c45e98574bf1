' Builds the VBK contract print form (a VBK_CONTRACT_138I_3016U Crystal report) for one resident
' and one deal passport, then shows, prints or exports it. The single shared method runs ten
' stored procedures in a fixed order, each keyed by the current bank, the resident and the
' passport. It binds the first result to the main report and the other nine to subreports chosen
' by name. It then fills report parameters from the application-wide [GLOBAL] settings, lays out
' the signature footer and branches on TypePrint. A failed query stops the method at that point,
' after an error message and disposal of the report.
Imports ELSANOR.Common
Imports CrystalDecisions.Shared

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

#Region "Печатные формы ВБК XIX. Контракт (ф. 138-И, с учетом изм. 3016-У)"
    ''' <summary>
    ''' TypePrint selects the output: 0 hands the report to Viewer, 1 prints it and 2 exports it to
    ''' FileName plus an extension chosen from ExportFormat. Any other value prepares the report and
    ''' does nothing more with it. RESIDENT_ID and PS_ID arrive as strings and are converted with
    ''' CInt for every query, so a non-numeric value throws InvalidCastException while the first
    ''' command is being built. Copies is read only by the print branch.
    ''' </summary>
    Public Shared Sub Print_VBK_CONTRAKT_138I_3016U(TypePrint As Integer,
                                             RESIDENT_ID As String,
                                             PS_ID As String,
                                             FileName As String,
                                             ExportFormat As String,
                                             Optional Copies As Integer = 1)

        ' The report is created before any query so that every error exit below can dispose it;
        ' each early Exit Sub is paired with cryVBK.Dispose().
        Dim cryVBK As VBK_CONTRACT_138I_3016U = New VBK_CONTRACT_138I_3016U()
        '---------------------------------------------------------------------------------------------------------------------
        Dim cmd_SelectPRINT_PS As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_PRINT", CommandType.StoredProcedure)
        ' Every procedure in this method gets the same three keys: the bank from MDI.CurrentID,
        ' and the resident and passport ids converted from the string arguments.
        cmd_SelectPRINT_PS.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd_SelectPRINT_PS.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd_SelectPRINT_PS.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim result_PS As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd_SelectPRINT_PS)
        ' On failure the error is shown, the report is disposed and the method returns, so no
        ' later query runs and nothing is shown, printed or exported. Each query below repeats
        ' this one-line pattern.
        If result_PS.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then BCCAS.Message.Error("Ошибка при формировании отчёта.", result_PS.Error, "") : cryVBK.Dispose() : Exit Sub
        ' The table is named PS_SELECT_PRINT before it becomes the main report's data source, and
        ' the binding happens here, before any subreport query has run.
        result_PS.DT.TableName = "PS_SELECT_PRINT"
        cryVBK.SetDataSource(result_PS.DT)
        '---------------------------------------------------------------------------------------------------------------------
        Dim cmdIN_PART As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT_BY_PS", CommandType.StoredProcedure)
        cmdIN_PART.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdIN_PART.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdIN_PART.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' This result and the eight after it are kept in locals and are bound only in the
        ' subreport loop further down.
        Dim resultBY_PS As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmdIN_PART)
        If resultBY_PS.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then BCCAS.Message.Error("Ошибка при формировании отчёта.", resultBY_PS.Error, "") : cryVBK.Dispose() : Exit Sub
        '---------------------------------------------------------------------------------------------------------------------
        Dim cmdPEREVOD_PS As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_PEREVOD_SELECT", CommandType.StoredProcedure)
        cmdPEREVOD_PS.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdPEREVOD_PS.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdPEREVOD_PS.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        Dim resultPEREVOD_PS As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmdPEREVOD_PS)
        If resultPEREVOD_PS.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then BCCAS.Message.Error("Ошибка при формировании отчёта.", resultPEREVOD_PS.Error, "") : cryVBK.Dispose() : Exit Sub
        '---------------------------------------------------------------------------------------------------------------------
        Dim cmdMOD_PS As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_MOD_SELECT_PRINT_138I", CommandType.StoredProcedure)
        cmdMOD_PS.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdMOD_PS.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdMOD_PS.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' @D_CALC is passed as DBNull here and in the section queries below; how a null date is
        ' treated is decided by the procedures themselves.
        cmdMOD_PS.Parameters.AddWithValue("@D_CALC", DBNull.Value)

        Dim resultMOD_PS As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmdMOD_PS)
        If resultMOD_PS.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then BCCAS.Message.Error("Ошибка при формировании отчёта.", resultMOD_PS.Error, "") : cryVBK.Dispose() : Exit Sub
        '------------------------------------------------------------------------------------------------------
        Dim cmdPS As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_BY_ID", CommandType.StoredProcedure)
        cmdPS.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdPS.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdPS.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))

        Dim resultPS As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmdPS)
        If resultPS.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then BCCAS.Message.Error("Ошибка при формировании отчёта.", resultPS.Error, "") : cryVBK.Dispose() : Exit Sub
        '------------------------------------- Раздел II. -----------------------------------------
        Dim cmd2_5_1_5_2 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_OPLATA_138", CommandType.StoredProcedure)
        cmd2_5_1_5_2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd2_5_1_5_2.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd2_5_1_5_2.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmd2_5_1_5_2.Parameters.AddWithValue("@D_CALC", DBNull.Value)

        Dim result2_5_1_5_2 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd2_5_1_5_2)
        If result2_5_1_5_2.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then BCCAS.Message.Error("Ошибка при формировании отчёта.", result2_5_1_5_2.Error, "") : cryVBK.Dispose() : Exit Sub
        '--------------------------------------- III-I -------------------------------------------
        Dim cmd4_1_3_1 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_138", CommandType.StoredProcedure)
        cmd4_1_3_1.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd4_1_3_1.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd4_1_3_1.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        ' Sections III.I and III.II call the same procedure, CRP_VBK_CONFIRM_138, and differ only
        ' in @PR_N_RAZDEL_VBK: "1" here and "2" in the next block. This gives each of the two
        ' subreports its own result set.
        cmd4_1_3_1.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", "1")
        cmd4_1_3_1.Parameters.AddWithValue("@D_CALC", DBNull.Value)
        Dim result4_1_3_1 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd4_1_3_1)
        If result4_1_3_1.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then BCCAS.Message.Error("Ошибка при формировании отчёта.", result4_1_3_1.Error, "") : cryVBK.Dispose() : Exit Sub
        '--------------------------------------- III-II -------------------------------------------
        Dim cmd3_2_3_2 As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.CRP_VBK_CONFIRM_138", CommandType.StoredProcedure)
        cmd3_2_3_2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd3_2_3_2.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmd3_2_3_2.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmd3_2_3_2.Parameters.AddWithValue("@PR_N_RAZDEL_VBK", "2")
        cmd3_2_3_2.Parameters.AddWithValue("@D_CALC", DBNull.Value)
        Dim result3_2_3_2 As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd3_2_3_2)
        If result3_2_3_2.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then BCCAS.Message.Error("Ошибка при формировании отчёта.", result3_2_3_2.Error, "") : cryVBK.Dispose() : Exit Sub
        '--------------------------------------- IV.I ------------------------------------------
        Dim cmdIV_I As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_IV_I_SELECT", CommandType.StoredProcedure)
        cmdIV_I.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdIV_I.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdIV_I.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmdIV_I.Parameters.AddWithValue("@D_CALC", DBNull.Value)
        Dim result_IV_I As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmdIV_I)
        If result_IV_I.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then BCCAS.Message.Error("Ошибка при формировании отчёта.", result_IV_I.Error, "") : cryVBK.Dispose() : Exit Sub
        '--------------------------------------- IV.II ------------------------------------------
        Dim cmdIV_II As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.VIOLATIONS_VBK_IV_II_SELECT", CommandType.StoredProcedure)
        cmdIV_II.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdIV_II.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdIV_II.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmdIV_II.Parameters.AddWithValue("@D_CALC", DBNull.Value)
        Dim result_IV_II As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmdIV_II)
        If result_IV_II.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then BCCAS.Message.Error("Ошибка при формировании отчёта.", result_IV_II.Error, "") : cryVBK.Dispose() : Exit Sub
        '--------------------------------------- V ------------------------------------------
        Dim cmdV As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SALDO_138", CommandType.StoredProcedure)
        cmdV.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmdV.Parameters.AddWithValue("@RESIDENT_ID", CInt(RESIDENT_ID))
        cmdV.Parameters.AddWithValue("@PS_ID", CInt(PS_ID))
        cmdV.Parameters.AddWithValue("@D_CALC", DBNull.Value)
        Dim resultV As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmdV)
        If resultV.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then BCCAS.Message.Error("Ошибка при формировании отчёта.", resultV.Error, "") : cryVBK.Dispose() : Exit Sub
        '--------------------------------------------------------------------------------------

        For Each nameSubRep As CrystalDecisions.CrystalReports.Engine.ReportDocument In cryVBK.Subreports
            ' Subreports are matched by trimmed name, so these strings must equal the names in the
            ' report design exactly, including the trailing dots in "Раздел IV.I." and "Раздел
            ' V.". A subreport whose name matches no case gets no data source from this method.
            ' The "7.1" subreport receives the PS_SELECT_BY_ID result.
            Select Case nameSubRep.Name.Trim()
                Case "2. Реквизиты нерезидента (нерезидентов)"
                    nameSubRep.SetDataSource(resultBY_PS.DT)
                Case "4. Сведения об оформлении, o переводе и закрытии паспорта сделки"
                    nameSubRep.SetDataSource(resultPEREVOD_PS.DT)
                Case "5. Сведения о переоформлении паспорта сделки"
                    nameSubRep.SetDataSource(resultMOD_PS.DT)
                Case "7.1. Сведения о разрешении"
                    nameSubRep.SetDataSource(resultPS.DT)
                Case "Раздел II."
                    nameSubRep.SetDataSource(result2_5_1_5_2.DT)
                Case "Раздел III.I"
                    nameSubRep.SetDataSource(result4_1_3_1.DT)
                Case "Раздел III.II"
                    nameSubRep.SetDataSource(result3_2_3_2.DT)
                Case "Раздел IV.I."
                    nameSubRep.SetDataSource(result_IV_I.DT)
                Case "Раздел IV.II."
                    nameSubRep.SetDataSource(result_IV_II.DT)
                Case "Раздел V."
                    nameSubRep.SetDataSource(resultV.DT)
            End Select
        Next

        ' ----------------------- Получаем путь к лого и ЭП
        cryVBK.SetParameterValue("FIO", [GLOBAL].sFIOVBK.Trim)
        cryVBK.SetParameterValue("DOL", [GLOBAL].sDOLVBK.Trim)
        cryVBK.SetParameterValue("@PRINT_NPS", [GLOBAL].blnPrint_N_PS)
        cryVBK.SetParameterValue("@PRINT_NPAGE", [GLOBAL].blnPrint_N_Page)
        cryVBK.SetParameterValue("@PRINT_TELEX", [GLOBAL].blnPrint_TELEX)
        cryVBK.SetParameterValue("PRINT_GR31_N_DOPSOGL", [GLOBAL].blnPrint_GR31VBK_N_DOPSOGL)
        ' IIf evaluates both arguments and And does not short-circuit, so the file check and the
        ' flag check both always run. The logo path is passed only when the file exists and
        ' gPR_LOGO_VBK is non-blank; otherwise PATH_LOG gets an empty string.
        cryVBK.SetParameterValue("PATH_LOG", IIf(System.IO.File.Exists([GLOBAL].gPath_LOGO_VBK) And ([GLOBAL].gPR_LOGO_VBK.Trim.Length > 0), [GLOBAL].gPath_LOGO_VBK, ""))

        Dim sPATH_EP As String = ""
        ' PATH_EP stays empty unless gPR_EP_VBK is non-blank. In that case VK.CheckAndGetgPath_EP
        ' supplies the path for this resident and passport.
        If [GLOBAL].gPR_EP_VBK.Trim.Length > 0 Then sPATH_EP = VK.CheckAndGetgPath_EP("VBK", RESIDENT_ID, PS_ID, "", "")
        cryVBK.SetParameterValue("PATH_EP", sPATH_EP)
        ' ----------------------------------------------
        Dim sDATA As String = Format(Common.gBaseDate, "dd.MM.yyyy")
        ' The stored sDATEVBK text replaces the base date only when signature printing is on and
        ' the text is not blank. It must itself be in dd.MM.yyyy form, because that pattern is
        ' used to parse it.
        If [GLOBAL].blnPrint_Podpis_VBK And ([GLOBAL].sDATEVBK.Trim.Length > 0) Then sDATA = [GLOBAL].sDATEVBK.Trim

        cryVBK.SetParameterValue("DATE", BCCAS.Convert.Date.FromString(sDATA, "dd.MM.yyyy"))

        ' ----------------------- Масштабирование подписей и то,что они не двигаются местами
        If [GLOBAL].gPR_EP_VBK.Trim.Length > 0 Then
            ' The stamp picture Picture4 in PageFooterSection2 is first resized by
            ' VK.GetSizeForStamp. This whole block runs only when gPR_EP_VBK is non-blank.
            Dim gObjPictureVBK As CrystalDecisions.CrystalReports.Engine.ReportObject = cryVBK.PageFooterSection2.ReportObjects.Item("Picture4")
            VK.GetSizeForStamp(gObjPictureVBK, "VBK")
            ' Unless gPR_CUR_SET_VBK is "1", the picture's Top and Left are overwritten with the
            ' stored gTOP_VBK and gLEFT_VBK values, so its position does not depend on the report
            ' design.
            If [GLOBAL].gPR_CUR_SET_VBK.Trim <> "1" Then
                cryVBK.PageFooterSection2.ReportObjects.Item("Picture4").Top = [GLOBAL].gTOP_VBK
                cryVBK.PageFooterSection2.ReportObjects.Item("Picture4").Left = [GLOBAL].gLEFT_VBK
            End If

            ' When gPR_NO_PODPIS_VBK is non-blank, the ten footer objects below are hidden and
            ' Picture4 is left as set above. With gPR_EP_VBK blank this step is never reached, so
            ' these objects are not hidden here.
            If ([GLOBAL].gPR_NO_PODPIS_VBK.Trim.Length > 0) Then
                cryVBK.PageFooterSection2.ReportObjects.Item("Box6").ObjectFormat.EnableSuppress = True
                cryVBK.PageFooterSection2.ReportObjects.Item("Text3").ObjectFormat.EnableSuppress = True
                cryVBK.PageFooterSection2.ReportObjects.Item("Text6").ObjectFormat.EnableSuppress = True
                cryVBK.PageFooterSection2.ReportObjects.Item("DOL1").ObjectFormat.EnableSuppress = True
                cryVBK.PageFooterSection2.ReportObjects.Item("Text40").ObjectFormat.EnableSuppress = True

                cryVBK.PageFooterSection2.ReportObjects.Item("FIO1").ObjectFormat.EnableSuppress = True
                cryVBK.PageFooterSection2.ReportObjects.Item("Line8").ObjectFormat.EnableSuppress = True
                cryVBK.PageFooterSection2.ReportObjects.Item("Text78").ObjectFormat.EnableSuppress = True
                cryVBK.PageFooterSection2.ReportObjects.Item("Text80").ObjectFormat.EnableSuppress = True
                cryVBK.PageFooterSection2.ReportObjects.Item("DATE1").ObjectFormat.EnableSuppress = True
            End If
        End If

        ' Suppression of the whole footer section is decided afterwards and separately. With
        ' blnPrint_Podpis_VBK False the section is hidden, so the stamp placement and object
        ' suppression above have no visible effect.
        If [GLOBAL].blnPrint_Podpis_VBK = True Then
            cryVBK.PageFooterSection2.SectionFormat.EnableSuppress = False
        Else
            cryVBK.PageFooterSection2.SectionFormat.EnableSuppress = True
        End If


        ' The duplex option is set before the TypePrint branch, so it goes with the report into
        ' the viewer as well as into direct printing. A False flag stores 1 and a True flag stores
        ' 0.
        If [GLOBAL].blnPrintDuplex = False Then
            cryVBK.PrintOptions.PrinterDuplex = 1
        Else
            cryVBK.PrintOptions.PrinterDuplex = 0
        End If
        'Если просмотр
        Select Case TypePrint
            Case 0
                ' The viewer takes the report as its source, and the report is not disposed in
                ' this branch.
                Viewer.ReportSource = cryVBK
            Case 1 ' Печать
                Try
                    ' Prints Copies copies, collated, from page 1 through page 9999. The Finally
                    ' block disposes the report even when printing throws, and the exception still
                    ' reaches the caller.
                    cryVBK.PrintToPrinter(Copies, True, 1, 9999)
                Finally
                    cryVBK.Dispose()
                End Try
            Case 2 'Экспорт
                Dim strExt As String
                Dim intFileType As Integer
                ' ExportFormat is compared upper-cased, so "xls" and "Pdf" also match. Any other
                ' value falls through to the Word branch with a .doc extension.
                Select Case ExportFormat.ToUpper()
                    Case "XLS"
                        strExt = "." & VK.ExcelExt
                        ' For XLS both the extension and the export type follow VK.ExcelExt. With
                        ' "xlsx" the file is written as ExcelWorkbook; any other value keeps that
                        ' extension with the older Excel type, so "xls" gives FileName.xls.
                        intFileType = If(VK.ExcelExt = "xlsx", ExportFormatType.ExcelWorkbook, ExportFormatType.Excel)
                    Case "PDF"
                        strExt = ".pdf"
                        intFileType = ExportFormatType.PortableDocFormat
                    Case Else
                        strExt = ".doc"
                        intFileType = ExportFormatType.WordForWindows
                End Select
                Try
                    ' FileName is expected without an extension, and the chosen one is appended.
                    ' For example, FileName "report" with PDF writes report.pdf.
                    cryVBK.ExportToDisk(intFileType, FileName & strExt)
                    cryVBK.Dispose()
                Catch ex As Exception
                    ' The message names the full target file and suggests it may be open in
                    ' another program. It passes the report's ResourceName as context, which is
                    ' read before the report is disposed on the next line.
                    BCCAS.Message.Error("Произошла ошибка при сохранении печатной формы ВБК по контракту (138-И с учетом 3016-У)." & vbCrLf & "Не удалось сформировать файл: " & vbCrLf & FileName & strExt & vbCrLf & "Возможно, файл открыт другой программой.", ex, "Отчет " & cryVBK.ResourceName)
                    cryVBK.Dispose()
                End Try
        End Select
    End Sub
#End Region

End Class

' Builds and outputs Crystal Reports documents for the FrmReportViewer form through shared
' methods. Print_SELNEZO either hands off to a variant chosen by PRIZ_138 and gBaseDate, or loads
' an XML file with its schema into the given report. It then sets section visibility, parameter
' values and duplex mode, and shows, prints or exports the report. The two DETAILS methods run a
' series of stored procedures scoped by bank, resident, PS and ID. They bind one DataSet to the
' main report and single tables to named subreports before handing the report to Viewer. They
' share global state such as gBankName, blnPrintDuplex, blnPrint_Podpis_PS and the Viewer
' instance.
Imports BCCAS
Imports BCCAS.Security
Imports BCCAS.Data

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes Report ByRef and fills it in place. PS_ID and SPR_ID are spliced as text into Crystal
    ''' selection formulas, so they must be values the formula syntax accepts as written.
    ''' </summary>
    Public Shared Sub Print_SELNEZO(ByRef Report As CrystalDecisions.CrystalReports.Engine.ReportDocument, _
                                  ByVal PS_ID As String, ByVal SPR_ID As String, ByVal PathXML As String, ByVal Resident As String, _
                                  ByVal TypePrint As String, ByVal PathToFile As String, ByVal PRIZ_138 As String, ByVal XMLFileName As String)
        ' PRIZ_138 values "1" and "2" go to other variants and return at once. Any other value,
        ' including an empty string, falls through to the processing below.
        Select Case PRIZ_138
            Case "2"
                Print_SELNEZO_181I(Report, PS_ID, SPR_ID, PathXML, Resident, TypePrint, PathToFile, XMLFileName)
                Exit Sub
            Case "1"
                ' Both the formatted gBaseDate and the fixed cutoff literal pass through
                ' FormatDateForEqual before the >= comparison. When gBaseDate ranks at or above
                ' the cutoff, the 3438U variant runs; otherwise the older 138I variant runs.
                If FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("23.02.2015") Then
                    Print_SELNEZO_138I_3438U(Report, PS_ID, SPR_ID, PathXML, Resident, TypePrint, PathToFile, XMLFileName)
                Else
                    Print_SELNEZO_138I(Report, PS_ID, SPR_ID, PathXML, Resident, TypePrint, PathToFile, XMLFileName)
                End If
                Exit Sub
        End Select

        Dim RecSelFor As String = ""
        Dim FileExt As String = ""
        Dim blnPodpis As Boolean = False
        Dim blnPrint_119 As Boolean = True

        ' Report.GetType is matched against exact types, so a subclass of these reports falls
        ' through. Any report type not listed leaves FileExt and RecSelFor at their initial values
        ' and blnPodpis False.
        Select Case Report.GetType
            ' Only the contract report sets blnPodpis, so the signature-section logic below
            ' applies to it alone.
            Case GetType(PS_Contract_SELNEZO)
                FileExt = "_PS_" & PS_ID
                RecSelFor = "{U_PS.PS_ID}     = " & PS_ID
                blnPodpis = True
            Case GetType(PS_Credit_SELNEZO)
                FileExt = "_PS_" & PS_ID
                RecSelFor = "{U_PS.PS_ID}     = " & PS_ID
            Case GetType(SPR_CONFIRM_SELNEZO)
                ' The confirmation report filters on both SPR_ID and PS_ID, and its file suffix
                ' carries both ids. For example, PS 42 and SPR 7 give "_SPR_CONFIRM_42_7".
                FileExt = "_SPR_CONFIRM_" & PS_ID & "_" & SPR_ID
                RecSelFor = "{U_SPR_CONFIRM.SPR_ID} = " & SPR_ID & " AND {U_SPR_CONFIRM.PS_ID}  = " & PS_ID
            Case GetType(SPR_VAL_OPR_SELNEZO)
                FileExt = "_SPR_VAL_OPR_" & SPR_ID
                RecSelFor = "{U_SPR_VAL_OPR.SPR_ID} = " & SPR_ID
        End Select
        ' The viewer's formula is set here, before any data is loaded. Each output branch below
        ' also sets the report's own RecordSelectionFormula.
        Viewer.SelectionFormula = RecSelFor
        Try
            Dim dsXML As New DataSet
            ' The schema file is the XML path with ".s" appended. Reading it first makes ReadXml
            ' load into those declared tables and columns instead of inferring them from the data.
            dsXML.ReadXmlSchema(PathXML & ".s")
            dsXML.ReadXml(PathXML)
            Report.SetDataSource(dsXML)
            ' Reads row 0 of the first table. If that table is empty, or N_PS is shorter than 20
            ' characters, the lookup throws and the outer Catch shows the general error.
            If blnPodpis Then
                'Печатать пункт 9 "Подписи сторон"
                If ((dsXML.Tables(0).Rows(0).Item("N_PS").ToString().Substring(19, 1) = "3") _
                    Or (dsXML.Tables(0).Rows(0).Item("N_PS").ToString().Substring(19, 1) = "4")) _
                        AndAlso _
                            ((IsDBNull(dsXML.Tables(0).Rows(0).Item("F1_R61_USL"))) _
                                And _
                                    (IsDBNull(dsXML.Tables(0).Rows(0).Item("F1_R62_SROK"))) _
                                        And _
                                            (IsDBNull(dsXML.Tables(0).Rows(0).Item("F1_R63_D_LIST2")))) _
                Then
                    ' Section 9 is dropped only when the 20th character of N_PS is "3" or "4" and
                    ' all three F1_R6x fields are DBNull. Any non-null one of them keeps it.
                    blnPrint_119 = False
                End If

                ' The global blnPrint_Podpis_PS switches Section6 and Section19 on or off
                ' together.
                If blnPrint_Podpis_PS Then
                    CObj(Report).Section6.SectionFormat.EnableSuppress = False
                    CObj(Report).Section19.SectionFormat.EnableSuppress = False
                Else
                    CObj(Report).Section6.SectionFormat.EnableSuppress = True
                    CObj(Report).Section19.SectionFormat.EnableSuppress = True
                End If
                ' This runs after the signature toggle, so when blnPrint_119 is False, Section19
                ' stays hidden even if blnPrint_Podpis_PS asked to show it.
                If Not blnPrint_119 Then
                    CObj(Report).Section17.SectionFormat.EnableSuppress = True
                    CObj(Report).Section22.SectionFormat.EnableSuppress = True
                    CObj(Report).Section24.SectionFormat.EnableSuppress = True
                    CObj(Report).Section19.SectionFormat.EnableSuppress = True
                End If

            End If
            ' With blnPrintDuplex off, printing is forced to Simplex. With it on, the printer's
            ' default duplex setting applies.
            If Not blnPrintDuplex Then
                Report.PrintOptions.PrinterDuplex = CrystalDecisions.Shared.PrinterDuplex.Simplex
            Else
                Report.PrintOptions.PrinterDuplex = CrystalDecisions.Shared.PrinterDuplex.Default
            End If

            ' One value object and one collection are reused for every parameter. Clear empties
            ' the collection each pass, and each value is applied before the next pass overwrites
            ' it.
            Dim prValues As New CrystalDecisions.Shared.ParameterValues
            Dim pvDV As New CrystalDecisions.Shared.ParameterDiscreteValue
            For i As Integer = 0 To Report.DataDefinition.ParameterFields.Count - 1
                prValues.Clear()
                ' Only the four named parameters receive values. Any other parameter field in the
                ' report is left as the report defines it.
                Select Case Report.DataDefinition.ParameterFields(i).Name
                    Case "NAMEB"
                        pvDV.Value = gBankName.Trim
                        prValues.Add(pvDV)
                        Report.DataDefinition.ParameterFields(i).ApplyCurrentValues(prValues)
                    Case "NAMEB_S"
                        pvDV.Value = gBankName_S.Trim
                        prValues.Add(pvDV)
                        Report.DataDefinition.ParameterFields(i).ApplyCurrentValues(prValues)
                    Case "NAMER"
                        pvDV.Value = Resident
                        prValues.Add(pvDV)
                        Report.DataDefinition.ParameterFields(i).ApplyCurrentValues(prValues)
                    Case "PS_ID"
                        pvDV.Value = PS_ID
                        prValues.Add(pvDV)
                        Report.DataDefinition.ParameterFields(i).ApplyCurrentValues(prValues)
                End Select
            Next

            ' TypePrint is upper-cased, so "file" and "FILE" behave alike. A value outside the
            ' three cases produces no output and no message.
            Select Case TypePrint.ToUpper
                Case "WINDOWS"
                    Report.RecordSelectionFormula = RecSelFor
                    Viewer.ReportSource = Report
                Case "PRINTER"
                    Report.RecordSelectionFormula = RecSelFor
                    ' Prints one copy, collated, from page 1 through page 9999.
                    Report.PrintToPrinter(1, True, 1, 9999)
                Case "FILE"
                    Dim as_Ext As String = ".doc"
                    Dim ai_ExportFormatType As Integer = 3
                    Dim as_FileName As String
                    ' The name keeps XMLFileName up to and including its first "_", then takes 8
                    ' characters starting 9 places past that underscore. For example,
                    ' "X_123456789ABCDEFGH.xml" gives "X_ABCDEFGH", and FileExt "_PS_42" makes it
                    ' "X_ABCDEFGH_PS_42". A name too short for this throws into the outer Catch.
                    as_FileName = XMLFileName.Trim.Substring(0, XMLFileName.Trim.IndexOf("_") + 1) + XMLFileName.Trim.Substring(XMLFileName.Trim.IndexOf("_") + 10, 8) + FileExt
                    ' Ensures exactly one separator before the file name. An empty PathToFile
                    ' makes Substring throw, which the outer Catch reports.
                    If PathToFile.Trim.Substring(PathToFile.Trim.Length - 1, 1) <> "\" Then PathToFile = PathToFile & "\"
                    Try
                        Report.RecordSelectionFormula = RecSelFor
                        Report.ExportToDisk(ai_ExportFormatType, PathToFile & as_FileName & as_Ext)
                    Catch ex As Exception
                        ' Export failures get their own message naming the target path, and then
                        ' the method exits instead of reaching the general handler.
                        Message.Error("Произошла ошибка при сохранении файла." & Chr(13) & Chr(10) _
                        & "Не удалось сформировать файл: " & Chr(13) & Chr(10) _
                        & PathToFile & as_FileName & as_Ext & Chr(13) & Chr(10) _
                        & "Возможно, файл открыт другой программой.", ex, "Обмен с ВК УВЭД")
                        Exit Sub
                    End Try
            End Select

        Catch ex As Exception
            ' Catches any failure from loading the XML through output, including data-shape errors
            ' in the signature check.
            Message.Error("Ошибка при попытке просмотра и/или печати документа.", ex, "Обмен с ВК УВЭД")
        End Try

    End Sub

    ''' <summary>
    ''' Builds the detail report for the interest-payment variant (PROC procedures) and shows it in
    ''' Viewer. It stops with an error message at the first stored procedure that does not report
    ''' Success.
    ''' </summary>
    Public Shared Sub Print_VBK_V_II_DETAILS(ByVal pRESIDENT_ID As Long, ByVal pPS_ID As Long, ByVal pID As Long)
        Dim rpt As VBK_V_II_DETAILS = New VBK_V_II_DETAILS
        Dim ds As DataSet = New DataSet
        Dim dt As DataTable

        ' The header query is scoped by bank, resident and PS only. Every later query also passes
        ' @ID.
        Dim cmd = Current.Sql.NewSqlCommand("dbo.PS_SELECT_BY_ID", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd.Parameters.AddWithValue("@PS_ID", pPS_ID)
        Dim qi As ExecuteQueryInfo = Sql.ExecuteQuery(cmd)
        If qi.Status <> ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при формировании отчёта.", qi.Error, "")
            Exit Sub
        End If
        ' The table is renamed so the report can bind it by that name. It is removed from qi.DS
        ' before being added to ds, because a DataTable can belong to only one DataSet at a time.
        qi.DT.TableName = "PS_SELECT_BY_ID"
        dt = qi.DT
        qi.DS.Tables.Remove(dt)
        ds.Tables.Add(dt)

        Dim cmd1 = Current.Sql.NewSqlCommand("dbo.PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR", CommandType.StoredProcedure)
        cmd1.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd1.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd1.Parameters.AddWithValue("@PS_ID", pPS_ID)
        cmd1.Parameters.AddWithValue("@ID", pID)
        Dim qi1 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd1)
        If qi1.Status <> ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при формировании отчёта.", qi1.Error, "")
            rpt.Dispose() : Exit Sub
        End If
        qi1.DT.TableName = "PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR"
        dt = qi1.DT
        qi1.DS.Tables.Remove(dt)
        ds.Tables.Add(dt)

        ' The main report is bound once both tables are in ds. The remaining queries feed
        ' subreports and are held as separate results.
        rpt.SetDataSource(ds)

        ' The result tables of qi2 through qi5 are not moved into ds. Each one is passed directly
        ' to a single subreport below.
        Dim cmd2 = Current.Sql.NewSqlCommand("dbo.PS_SELECT_VIOLATIONS_173_19_1_3_PROC_NOT_AGR_ALL", CommandType.StoredProcedure)
        cmd2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd2.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd2.Parameters.AddWithValue("@PS_ID", pPS_ID)
        cmd2.Parameters.AddWithValue("@ID", pID)
        Dim qi2 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd2)
        If qi2.Status <> ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при формировании отчёта.", qi2.Error, "")
            Exit Sub
        End If

        Dim cmd3 = Current.Sql.NewSqlCommand("dbo.PS_V_II_G_234_DETAILS", CommandType.StoredProcedure)
        cmd3.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd3.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd3.Parameters.AddWithValue("@PS_ID", pPS_ID)
        cmd3.Parameters.AddWithValue("@ID", pID)
        Dim qi3 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd3)
        If qi3.Status <> ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при формировании отчёта.", qi3.Error, "")
            Exit Sub
        End If

        Dim cmd4 = Current.Sql.NewSqlCommand("dbo.PS_V_II_G_5_DETAILS", CommandType.StoredProcedure)
        cmd4.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd4.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd4.Parameters.AddWithValue("@PS_ID", pPS_ID)
        cmd4.Parameters.AddWithValue("@ID", pID)
        Dim qi4 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd4)
        If qi4.Status <> ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при формировании отчёта.", qi4.Error, "")
            Exit Sub
        End If

        Dim cmd5 = Current.Sql.NewSqlCommand("dbo.PS_V_II_G_6_DETAILS", CommandType.StoredProcedure)
        cmd5.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd5.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd5.Parameters.AddWithValue("@PS_ID", pPS_ID)
        cmd5.Parameters.AddWithValue("@ID", pID)
        Dim qi5 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd5)
        If qi5.Status <> ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при формировании отчёта.", qi5.Error, "")
            Exit Sub
        End If

        Dim subreport As CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' Subreports are matched by their trimmed names, which must equal these captions exactly,
        ' including the doubled quotes. A subreport with any other name gets no data source.
        For Each subreport In rpt.Subreports
            Select Case subreport.Name.Trim
                Case "Информация из расчётной таблицы"
                    subreport.SetDataSource(qi2.DT)
                Case "Информация о заполнении графы 5 ""Ожидаемая сумма погашения процентных платежей"""
                    subreport.SetDataSource(qi3.DT)
                Case "Информация о заполнении графы 6 ""Зачислено в счёт ожидаемой суммы погашения процентных платежей"""
                    subreport.SetDataSource(qi4.DT)
                Case "Информация о заполнении графы 7 ""Сумма обязательств, исполненных иным способом"""
                    subreport.SetDataSource(qi5.DT)
            End Select
        Next

        ' The report is only shown in the viewer here; nothing is printed or exported.
        Viewer.ReportSource = rpt
    End Sub

    ''' <summary>
    ''' Follows the same sequence as Print_VBK_V_II_DETAILS, but uses the principal-debt (OSN)
    ''' procedures and the V_I detail procedures, with matching subreport captions.
    ''' </summary>
    Public Shared Sub Print_VBK_V_I_DETAILS(ByVal pRESIDENT_ID As Long, ByVal pPS_ID As Long, ByVal pID As Long)
        Dim rpt As VBK_V_I_DETAILS = New VBK_V_I_DETAILS
        Dim ds As DataSet = New DataSet
        Dim dt As DataTable

        Dim cmd = Current.Sql.NewSqlCommand("dbo.PS_SELECT_BY_ID", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd.Parameters.AddWithValue("@PS_ID", pPS_ID)
        Dim qi As ExecuteQueryInfo = Sql.ExecuteQuery(cmd)
        If qi.Status <> ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при формировании отчёта.", qi.Error, "")
            Exit Sub
        End If
        qi.DT.TableName = "PS_SELECT_BY_ID"
        dt = qi.DT
        qi.DS.Tables.Remove(dt)
        ds.Tables.Add(dt)

        Dim cmd1 = Current.Sql.NewSqlCommand("dbo.PS_SELECT_VIOLATIONS_173_19_1_3_OSN_NOT_AGR", CommandType.StoredProcedure)
        cmd1.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd1.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd1.Parameters.AddWithValue("@PS_ID", pPS_ID)
        cmd1.Parameters.AddWithValue("@ID", pID)
        Dim qi1 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd1)
        If qi1.Status <> ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при формировании отчёта.", qi1.Error, "")
            ' Once rpt exists, each failed query disposes it before returning, so the partly built
            ' report is not left open.
            rpt.Dispose() : Exit Sub
        End If
        qi1.DT.TableName = "PS_SELECT_VIOLATIONS_173_19_1_3_OSN_NOT_AGR"
        dt = qi1.DT
        qi1.DS.Tables.Remove(dt)
        ds.Tables.Add(dt)

        rpt.SetDataSource(ds)

        Dim cmd2 = Current.Sql.NewSqlCommand("dbo.PS_SELECT_VIOLATIONS_173_19_1_3_OSN_NOT_AGR_ALL", CommandType.StoredProcedure)
        cmd2.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd2.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd2.Parameters.AddWithValue("@PS_ID", pPS_ID)
        cmd2.Parameters.AddWithValue("@ID", pID)
        Dim qi2 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd2)
        If qi2.Status <> ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при формировании отчёта.", qi2.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim cmd3 = Current.Sql.NewSqlCommand("dbo.PS_V_I_G_234_DETAILS", CommandType.StoredProcedure)
        cmd3.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd3.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd3.Parameters.AddWithValue("@PS_ID", pPS_ID)
        cmd3.Parameters.AddWithValue("@ID", pID)
        Dim qi3 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd3)
        If qi3.Status <> ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при формировании отчёта.", qi3.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim cmd4 = Current.Sql.NewSqlCommand("dbo.PS_V_I_G_5_DETAILS", CommandType.StoredProcedure)
        cmd4.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd4.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd4.Parameters.AddWithValue("@PS_ID", pPS_ID)
        cmd4.Parameters.AddWithValue("@ID", pID)
        Dim qi4 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd4)
        If qi4.Status <> ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при формировании отчёта.", qi4.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim cmd5 = Current.Sql.NewSqlCommand("dbo.PS_V_I_G_6_DETAILS", CommandType.StoredProcedure)
        cmd5.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd5.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
        cmd5.Parameters.AddWithValue("@PS_ID", pPS_ID)
        cmd5.Parameters.AddWithValue("@ID", pID)
        Dim qi5 As ExecuteQueryInfo = Sql.ExecuteQuery(cmd5)
        If qi5.Status <> ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при формировании отчёта.", qi5.Error, "")
            rpt.Dispose() : Exit Sub
        End If

        Dim subreport As CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' The graph 5 and 6 captions here name principal debt rather than interest payments. The
        ' captions must match this report's subreport names, not those of the II report.
        For Each subreport In rpt.Subreports
            Select Case subreport.Name.Trim
                Case "Информация из расчётной таблицы"
                    subreport.SetDataSource(qi2.DT)
                Case "Информация о заполнении графы 5 ""Ожидаемая сумма погашения основного долга"""
                    subreport.SetDataSource(qi3.DT)
                Case "Информация о заполнении графы 6 ""Зачислено в счёт ожидаемой суммы погашения основного долга"""
                    subreport.SetDataSource(qi4.DT)
                Case "Информация о заполнении графы 7 ""Сумма обязательств, исполненных иным способом"""
                    subreport.SetDataSource(qi5.DT)
            End Select
        Next

        ' As in the II method, output goes only to the viewer.
        Viewer.ReportSource = rpt
    End Sub

End Class

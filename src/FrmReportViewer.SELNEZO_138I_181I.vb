' Prepares Crystal Reports documents from three report sets so they can be shown, printed or
' exported. Each of the three shared procedures takes the same path. It picks a record selection
' formula and a file-name suffix from the report's exact runtime type, loads a DataSet from an XML
' file and its schema, and shows or hides one section based on a shared flag. It then sets duplex,
' fills the parameters it recognises and routes the report by TypePrint. The procedures read, but
' never set, the shared Viewer, the flags blnPrint_Podpis_PS and blnPrintDuplex, and gBankName and
' gBankName_S. All failures inside the Try are reported through [Error] under one caption.
Imports BCCAS.Message
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms

Partial Public Class FrmReportViewer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds one report of the 138I_3438U set to the XML data and sends it to the viewer, the
    ''' printer or a Word file, depending on TypePrint. It also accepts the shared
    ''' SPR_CONFIRM_SELNEZO_138I and both SPR_VAL_OPR variants. Any error after the Try opens is
    ''' reported through [Error] and not rethrown.
    ''' </summary>
    Public Shared Sub Print_SELNEZO_138I_3438U(ByRef Report As ReportDocument, _
                                       ByVal PS_ID As String, _
                                       ByVal SPR_ID As String, _
                                       ByVal PathXML As String, _
                                       ByVal Resident As String, _
                                       ByVal TypePrint As String, _
                                       ByVal PathToFile As String, _
                                       ByVal XMLFileName As String)

        ' Both stay empty when the report type matches no branch below; the report then gets an
        ' empty selection formula, and an exported file gets no suffix.
        Dim RecordSelectionFormula As String = ""
        Dim FileNameXML As String = ""

        Dim blnIsPS As Boolean = False
        Dim blnIsCredit As Boolean = False

        ' Types are compared with Is against exact classes, so a subclass of a listed report
        ' matches no branch.
        Dim ReportType As Type = Report.GetType

        If ReportType Is GetType(PS_Contract_SELNEZO_138I_3438U) Then
            FileNameXML = "_PS_" & PS_ID
            ' The id is appended unquoted, so PS_ID must be text the report formula can read as a
            ' number; the extra spaces inside the literal do not change the formula.
            RecordSelectionFormula = "{U_PS.PS_ID}     = " & PS_ID
            blnIsPS = True
        ElseIf ReportType Is GetType(PS_Credit_SELNEZO_138I_3438U) Then
            FileNameXML = "_PS_" & PS_ID
            RecordSelectionFormula = "{U_PS.PS_ID}     = " & PS_ID
            blnIsCredit = True
        ElseIf ReportType Is GetType(SPR_CONFIRM_SELNEZO_138I) Then
            ' Confirm reports filter on both ids, and both go into the suffix, e.g. PS_ID 5 and
            ' SPR_ID 7 give "_SPR_CONFIRM_5_7".
            FileNameXML = "_SPR_CONFIRM_" & PS_ID & "_" & SPR_ID
            RecordSelectionFormula = "{U_SPR_CONFIRM.SPR_ID} = " & SPR_ID & " AND " & _
                                     "{U_SPR_CONFIRM.PS_ID}  = " & PS_ID
        ElseIf ReportType Is GetType(SPR_VAL_OPR_SELNEZO_138I) OrElse ReportType Is GetType(SPR_VAL_OPR_SELNEZO_138I_3865U) Then
            ' Both currency-operation classes share this formula and suffix, keyed by SPR_ID
            ' alone, so PS_ID does not affect which records are selected.
            FileNameXML = "_SPR_VAL_OPR_" & SPR_ID
            RecordSelectionFormula = "{U_SPR_VAL_OPR.SPR_ID}    = " & SPR_ID
        End If

        ' This runs before the Try and for every TypePrint, so the viewer's formula is replaced
        ' even when output goes to printer or file, or when loading fails later.
        Viewer.SelectionFormula = RecordSelectionFormula

        Try
            Dim DataSet As New DataSet
            ' The schema file is the data path with ".s" appended; loading it first makes ReadXml
            ' fill the tables and column types the schema defines instead of inferring them. A
            ' missing or malformed file throws into the outer Catch.
            DataSet.ReadXmlSchema(PathXML & ".s")
            DataSet.ReadXml(PathXML)

            Report.SetDataSource(DataSet)

            ' Only the PS contract and credit reports reach this step. CObj makes the call
            ' late-bound, so the report class must expose Section6 at run time, or the call throws
            ' into the outer Catch.
            If blnIsPS Or blnIsCredit Then
                ' The section is shown when blnPrint_Podpis_PS is True and suppressed when it is
                ' False.
                If blnPrint_Podpis_PS Then
                    CObj(Report).Section6.SectionFormat.EnableSuppress = False
                Else
                    CObj(Report).Section6.SectionFormat.EnableSuppress = True
                End If
            End If

            ' When blnPrintDuplex is False the job is forced to one-sided; otherwise the printer's
            ' default duplex setting is kept.
            If Not blnPrintDuplex Then
                Report.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex
            Else
                Report.PrintOptions.PrinterDuplex = PrinterDuplex.Default
            End If

            ' One values list and one discrete value are reused for every parameter; clearing the
            ' list at the start of each pass keeps exactly one value in it for each applied
            ' parameter.
            Dim crParameterValues As New ParameterValues
            Dim crParameterDiscreteValue As New ParameterDiscreteValue

            Dim i As Integer
            For i = 0 To Report.DataDefinition.ParameterFields.Count - 1
                crParameterValues.Clear()
                ' Names are compared exactly as written. Parameters with other names keep whatever
                ' the report already holds, and a name the report lacks is simply never reached.
                Select Case Report.DataDefinition.ParameterFields(i).Name
                    Case "NAMEB"
                        '--
                        crParameterDiscreteValue.Value = (gBankName).Trim
                        ' The bank names are trimmed, so a Nothing value throws here and is
                        ' reported by the outer Catch; Resident, PS_ID and SPR_ID below are passed
                        ' as received, without trimming.
                        crParameterValues.Add(crParameterDiscreteValue)
                        Report.DataDefinition.ParameterFields(i).ApplyCurrentValues(crParameterValues)
                        '--
                    Case "NAMEB_S"
                        '--
                        crParameterDiscreteValue.Value = (gBankName_S).Trim
                        crParameterValues.Add(crParameterDiscreteValue)
                        Report.DataDefinition.ParameterFields(i).ApplyCurrentValues(crParameterValues)
                        '--
                    Case "NAMER"
                        '--
                        crParameterDiscreteValue.Value = Resident
                        crParameterValues.Add(crParameterDiscreteValue)
                        Report.DataDefinition.ParameterFields(i).ApplyCurrentValues(crParameterValues)
                        '--
                    Case "PS_ID"
                        '--
                        crParameterDiscreteValue.Value = PS_ID
                        crParameterValues.Add(crParameterDiscreteValue)
                        Report.DataDefinition.ParameterFields(i).ApplyCurrentValues(crParameterValues)
                        '--
                    Case "SPR_ID"
                        '--
                        crParameterDiscreteValue.Value = SPR_ID
                        crParameterValues.Add(crParameterDiscreteValue)
                        Report.DataDefinition.ParameterFields(i).ApplyCurrentValues(crParameterValues)
                        '--
                End Select
            Next i

            ' ToUpper makes the match ignore case, so "file" and "File" both export. Any other
            ' value leaves the report loaded but not shown, printed or saved, and no message
            ' appears. A Nothing TypePrint throws and is reported.
            Select Case TypePrint.ToUpper
                Case "WINDOWS"

                    ' The formula is set on the report itself only at output time, after the data
                    ' and parameters are in place.
                    Report.RecordSelectionFormula = RecordSelectionFormula
                    Viewer.ReportSource = Report

                Case "PRINTER"

                    Report.RecordSelectionFormula = RecordSelectionFormula
                    ' Prints one collated copy of pages 1 through 9999.
                    Report.PrintToPrinter(1, True, 1, 9999)

                Case "FILE"

                    Dim FileExtension As String = ".doc"
                    Dim ExportFormat As Integer = ExportFormatType.WordForWindows
                    ' The name keeps XMLFileName up to and including its first underscore, skips
                    ' nine characters, takes the next eight, then adds the suffix. For example,
                    ' "X_abcdefghi12345678.xml" for a PS contract with id 42 gives
                    ' "X_12345678_PS_42". With no underscore, IndexOf is -1, so the prefix is
                    ' empty and the eight characters start at index 9. A name too short throws
                    ' into the outer Catch.
                    Dim FileName As String = XMLFileName.Trim.Substring(0, XMLFileName.Trim.IndexOf("_") + 1) & _
                                             XMLFileName.Trim.Substring(XMLFileName.Trim.IndexOf("_") + 10, 8) & _
                                             FileNameXML
                    ' Appends a trailing backslash when missing, e.g. "C:\out" becomes "C:\out\";
                    ' an empty or all-blank path makes Substring throw, which the outer Catch
                    ' reports.
                    If PathToFile.Trim.Substring(PathToFile.Trim.Length - 1, 1) <> "\" Then
                        PathToFile += "\"
                    End If

                    ' This inner Try gives export failures their own message, which names the full
                    ' target path; earlier errors get the generic message.
                    Try
                        Report.RecordSelectionFormula = RecordSelectionFormula
                        ' ExportFormat is held as an Integer and passes to ExportToDisk through
                        ' VB's implicit conversion back to ExportFormatType; the target file is
                        ' written in WordForWindows format.
                        Report.ExportToDisk(ExportFormat, PathToFile & FileName & FileExtension)
                    Catch ex As Exception
                        [Error]("Произошла ошибка при сохранении файла." & vbNewLine _
                               & "Не удалось сформировать файл: " & vbNewLine _
                               & PathToFile & FileName & FileExtension & vbNewLine _
                               & "Возможно, файл открыт другой программой.", ex, "Обмен с ВК УВЭД")
                        ' After the export message the method returns at once, so the outer Catch
                        ' never sees this failure.
                        Exit Sub
                    End Try
            End Select
        Catch ex As Exception
            ' Errors from data loading through output end here. The exception goes to [Error] and
            ' is not rethrown, so a caller cannot tell from the call alone whether output
            ' succeeded.
            [Error]("Ошибка при попытке просмотра и/или печати документа.", ex, "Обмен с ВК УВЭД")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as Print_SELNEZO_138I_3438U for the 181I set. Both the plain and _6062U contract and
    ''' loan classes get the PS handling here.
    ''' </summary>
    Public Shared Sub Print_SELNEZO_181I(ByRef Report As ReportDocument, _
                                       ByVal PS_ID As String, _
                                       ByVal SPR_ID As String, _
                                       ByVal PathXML As String, _
                                       ByVal Resident As String, _
                                       ByVal TypePrint As String, _
                                       ByVal PathToFile As String, _
                                       ByVal XMLFileName As String)

        ' As in the 138I_3438U procedure, both values stay empty for an unmatched report type.
        Dim RecordSelectionFormula As String = ""
        Dim FileNameXML As String = ""

        Dim blnIsPS As Boolean = False
        Dim blnIsCredit As Boolean = False

        Dim ReportType As Type = Report.GetType

        ' The plain and _6062U classes of each kind share one branch, so they get the same
        ' formula, suffix and section handling.
        If ReportType Is GetType(PS_Contract_SELNEZO_181I) OrElse ReportType Is GetType(PS_Contract_SELNEZO_181I_6062U) Then
            FileNameXML = "_PS_" & PS_ID
            RecordSelectionFormula = "{U_PS.PS_ID}     = " & PS_ID
            blnIsPS = True
        ElseIf ReportType Is GetType(PS_Credit_SELNEZO_181I) OrElse ReportType Is GetType(PS_Credit_SELNEZO_181I_6062U) Then
            FileNameXML = "_PS_" & PS_ID
            RecordSelectionFormula = "{U_PS.PS_ID}     = " & PS_ID
            blnIsCredit = True
        ElseIf ReportType Is GetType(SPR_CONFIRM_SELNEZO_181I) Then
            FileNameXML = "_SPR_CONFIRM_" & PS_ID & "_" & SPR_ID
            RecordSelectionFormula = "{U_SPR_CONFIRM.SPR_ID} = " & SPR_ID & " AND " & _
                                     "{U_SPR_CONFIRM.PS_ID}  = " & PS_ID
        ElseIf ReportType Is GetType(SPR_VAL_OPR_SELNEZO_181I) Then
            ' Only this one currency-operation class is matched here; the _3865U class falls
            ' through with an empty formula and suffix.
            FileNameXML = "_SPR_VAL_OPR_" & SPR_ID
            RecordSelectionFormula = "{U_SPR_VAL_OPR.SPR_ID}    = " & SPR_ID
        End If

        ' The viewer formula is set outside the Try, so it is replaced even if later steps fail.
        Viewer.SelectionFormula = RecordSelectionFormula

        Try
            Dim DataSet As New DataSet
            ' The schema path is derived by appending ".s", as in the other procedures, and it
            ' must be loaded before the data.
            DataSet.ReadXmlSchema(PathXML & ".s")
            DataSet.ReadXml(PathXML)

            Report.SetDataSource(DataSet)

            ' Section6 is reached by late binding, so each of the four PS classes matched above
            ' must define it.
            If blnIsPS Or blnIsCredit Then
                If blnPrint_Podpis_PS Then
                    CObj(Report).Section6.SectionFormat.EnableSuppress = False
                Else
                    CObj(Report).Section6.SectionFormat.EnableSuppress = True
                End If
            End If

            ' Duplex follows the shared flag in the same way as in the other two procedures.
            If Not blnPrintDuplex Then
                Report.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex
            Else
                Report.PrintOptions.PrinterDuplex = PrinterDuplex.Default
            End If

            Dim crParameterValues As New ParameterValues
            Dim crParameterDiscreteValue As New ParameterDiscreteValue

            Dim i As Integer
            ' The loop body never runs for a report without parameters, and nothing else here
            ' depends on it.
            For i = 0 To Report.DataDefinition.ParameterFields.Count - 1
                crParameterValues.Clear()
                Select Case Report.DataDefinition.ParameterFields(i).Name
                    Case "NAMEB"
                        '--
                        crParameterDiscreteValue.Value = (gBankName).Trim
                        crParameterValues.Add(crParameterDiscreteValue)
                        Report.DataDefinition.ParameterFields(i).ApplyCurrentValues(crParameterValues)
                        '--
                    Case "NAMEB_S"
                        '--
                        crParameterDiscreteValue.Value = (gBankName_S).Trim
                        crParameterValues.Add(crParameterDiscreteValue)
                        Report.DataDefinition.ParameterFields(i).ApplyCurrentValues(crParameterValues)
                        '--
                    Case "NAMER"
                        '--
                        crParameterDiscreteValue.Value = Resident
                        crParameterValues.Add(crParameterDiscreteValue)
                        Report.DataDefinition.ParameterFields(i).ApplyCurrentValues(crParameterValues)
                        '--
                    Case "PS_ID"
                        '--
                        crParameterDiscreteValue.Value = PS_ID
                        crParameterValues.Add(crParameterDiscreteValue)
                        Report.DataDefinition.ParameterFields(i).ApplyCurrentValues(crParameterValues)
                        '--
                    Case "SPR_ID"
                        '--
                        crParameterDiscreteValue.Value = SPR_ID
                        crParameterValues.Add(crParameterDiscreteValue)
                        Report.DataDefinition.ParameterFields(i).ApplyCurrentValues(crParameterValues)
                        '--
                End Select
            Next i

            ' Unknown TypePrint values again produce no output and no message.
            Select Case TypePrint.ToUpper
                Case "WINDOWS"

                    Report.RecordSelectionFormula = RecordSelectionFormula
                    Viewer.ReportSource = Report

                Case "PRINTER"

                    Report.RecordSelectionFormula = RecordSelectionFormula
                    ' Same page range and single collated copy as the other procedures.
                    Report.PrintToPrinter(1, True, 1, 9999)


                Case "FILE"

                    Dim FileExtension As String = ".doc"
                    Dim ExportFormat As Integer = ExportFormatType.WordForWindows
                    ' For example, a confirm report with PS_ID 3 and SPR_ID 9 and XMLFileName
                    ' "Q_123456789ABCDEFGH.xml" gives "Q_ABCDEFGH_SPR_CONFIRM_3_9".
                    Dim FileName As String = XMLFileName.Trim.Substring(0, XMLFileName.Trim.IndexOf("_") + 1) & _
                                             XMLFileName.Trim.Substring(XMLFileName.Trim.IndexOf("_") + 10, 8) & _
                                             FileNameXML
                    ' An empty path throws here, before the inner Try, so it gets the generic
                    ' message instead of the save-file one.
                    If PathToFile.Trim.Substring(PathToFile.Trim.Length - 1, 1) <> "\" Then
                        PathToFile += "\"
                    End If

                    Try
                        Report.RecordSelectionFormula = RecordSelectionFormula
                        ' The selection formula is applied to the report just before the Word
                        ' export writes the file.
                        Report.ExportToDisk(ExportFormat, PathToFile & FileName & FileExtension)
                    Catch ex As Exception
                        [Error]("Произошла ошибка при сохранении файла." & vbNewLine _
                               & "Не удалось сформировать файл: " & vbNewLine _
                               & PathToFile & FileName & FileExtension & vbNewLine _
                               & "Возможно, файл открыт другой программой.", ex, "Обмен с ВК УВЭД")
                        ' Returning here keeps a failed export from also showing the generic
                        ' message.
                        Exit Sub
                    End Try
            End Select
        Catch ex As Exception
            ' Failures are shown to the user and swallowed here too.
            [Error]("Ошибка при попытке просмотра и/или печати документа.", ex, "Обмен с ВК УВЭД")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as Print_SELNEZO_138I_3438U for the plain 138I report classes. Only
    ''' SPR_VAL_OPR_SELNEZO_138I is matched for currency-operation statements.
    ''' </summary>
    Public Shared Sub Print_SELNEZO_138I(ByRef Report As ReportDocument, _
                                       ByVal PS_ID As String, _
                                       ByVal SPR_ID As String, _
                                       ByVal PathXML As String, _
                                       ByVal Resident As String, _
                                       ByVal TypePrint As String, _
                                       ByVal PathToFile As String, _
                                       ByVal XMLFileName As String)

        Dim RecordSelectionFormula As String = ""
        Dim FileNameXML As String = ""

        Dim blnIsPS As Boolean = False
        Dim blnIsCredit As Boolean = False

        Dim ReportType As Type = Report.GetType

        ' Each kind maps to exactly one plain 138I class; the _3438U and _6062U classes match
        ' nothing here and get an empty formula and suffix.
        If ReportType Is GetType(PS_Contract_SELNEZO_138I) Then
            FileNameXML = "_PS_" & PS_ID
            RecordSelectionFormula = "{U_PS.PS_ID}     = " & PS_ID
            blnIsPS = True
        ElseIf ReportType Is GetType(PS_Credit_SELNEZO_138I) Then
            FileNameXML = "_PS_" & PS_ID
            RecordSelectionFormula = "{U_PS.PS_ID}     = " & PS_ID
            blnIsCredit = True
        ElseIf ReportType Is GetType(SPR_CONFIRM_SELNEZO_138I) Then
            ' This confirm class is also accepted by the 138I_3438U procedure, and both build the
            ' same formula and suffix for it.
            FileNameXML = "_SPR_CONFIRM_" & PS_ID & "_" & SPR_ID
            RecordSelectionFormula = "{U_SPR_CONFIRM.SPR_ID} = " & SPR_ID & " AND " & _
                                     "{U_SPR_CONFIRM.PS_ID}  = " & PS_ID
        ElseIf ReportType Is GetType(SPR_VAL_OPR_SELNEZO_138I) Then
            ' Only SPR_ID is used, e.g. SPR_ID 12 gives the suffix "_SPR_VAL_OPR_12".
            FileNameXML = "_SPR_VAL_OPR_" & SPR_ID
            RecordSelectionFormula = "{U_SPR_VAL_OPR.SPR_ID}    = " & SPR_ID
        End If

        ' The viewer receives the formula even when TypePrint is "PRINTER" or "FILE".
        Viewer.SelectionFormula = RecordSelectionFormula

        Try
            Dim DataSet As New DataSet
            ' Both files must exist and agree; a data file that does not fit the schema throws
            ' into the outer Catch.
            DataSet.ReadXmlSchema(PathXML & ".s")
            DataSet.ReadXml(PathXML)

            Report.SetDataSource(DataSet)

            ' A confirm or currency-operation report never has its Section6 changed, so it keeps
            ' whatever suppression the report was designed with.
            If blnIsPS Or blnIsCredit Then
                If blnPrint_Podpis_PS Then
                    CObj(Report).Section6.SectionFormat.EnableSuppress = False
                Else
                    CObj(Report).Section6.SectionFormat.EnableSuppress = True
                End If
            End If

            ' PrintOptions is set before output for every TypePrint, though only printing uses it
            ' here.
            If Not blnPrintDuplex Then
                Report.PrintOptions.PrinterDuplex = PrinterDuplex.Simplex
            Else
                Report.PrintOptions.PrinterDuplex = PrinterDuplex.Default
            End If

            Dim crParameterValues As New ParameterValues
            Dim crParameterDiscreteValue As New ParameterDiscreteValue

            Dim i As Integer
            ' Each recognised parameter receives exactly one discrete value per pass.
            For i = 0 To Report.DataDefinition.ParameterFields.Count - 1
                crParameterValues.Clear()
                Select Case Report.DataDefinition.ParameterFields(i).Name
                    Case "NAMEB"
                        '--
                        crParameterDiscreteValue.Value = (gBankName).Trim
                        crParameterValues.Add(crParameterDiscreteValue)
                        Report.DataDefinition.ParameterFields(i).ApplyCurrentValues(crParameterValues)
                        '--
                    Case "NAMEB_S"
                        '--
                        crParameterDiscreteValue.Value = (gBankName_S).Trim
                        crParameterValues.Add(crParameterDiscreteValue)
                        Report.DataDefinition.ParameterFields(i).ApplyCurrentValues(crParameterValues)
                        '--
                    Case "NAMER"
                        '--
                        crParameterDiscreteValue.Value = Resident
                        crParameterValues.Add(crParameterDiscreteValue)
                        Report.DataDefinition.ParameterFields(i).ApplyCurrentValues(crParameterValues)
                        '--
                    Case "PS_ID"
                        '--
                        crParameterDiscreteValue.Value = PS_ID
                        crParameterValues.Add(crParameterDiscreteValue)
                        Report.DataDefinition.ParameterFields(i).ApplyCurrentValues(crParameterValues)
                        '--
                    Case "SPR_ID"
                        '--
                        crParameterDiscreteValue.Value = SPR_ID
                        crParameterValues.Add(crParameterDiscreteValue)
                        Report.DataDefinition.ParameterFields(i).ApplyCurrentValues(crParameterValues)
                        '--
                End Select
            Next i

            ' The output branch runs last, after data, section and parameters are in place.
            Select Case TypePrint.ToUpper
                Case "WINDOWS"

                    Report.RecordSelectionFormula = RecordSelectionFormula
                    Viewer.ReportSource = Report

                Case "PRINTER"

                    Report.RecordSelectionFormula = RecordSelectionFormula
                    ' The second argument asks for collated copies; with one copy it has no
                    ' visible effect.
                    Report.PrintToPrinter(1, True, 1, 9999)


                Case "FILE"

                    Dim FileExtension As String = ".doc"
                    Dim ExportFormat As Integer = ExportFormatType.WordForWindows
                    ' If the extracted name pieces are shorter than expected, Substring throws and
                    ' the generic message is shown instead of the save-file one.
                    Dim FileName As String = XMLFileName.Trim.Substring(0, XMLFileName.Trim.IndexOf("_") + 1) & _
                                             XMLFileName.Trim.Substring(XMLFileName.Trim.IndexOf("_") + 10, 8) & _
                                             FileNameXML
                    ' Only the last character of the trimmed path is checked.
                    If PathToFile.Trim.Substring(PathToFile.Trim.Length - 1, 1) <> "\" Then
                        PathToFile += "\"
                    End If

                    Try
                        Report.RecordSelectionFormula = RecordSelectionFormula
                        ' An existing file at the target path is the case the export-failure
                        ' message anticipates: the file may be open in another program.
                        Report.ExportToDisk(ExportFormat, PathToFile & FileName & FileExtension)
                    Catch ex As Exception
                        [Error]("Произошла ошибка при сохранении файла." & vbNewLine _
                               & "Не удалось сформировать файл: " & vbNewLine _
                               & PathToFile & FileName & FileExtension & vbNewLine _
                               & "Возможно, файл открыт другой программой.", ex, "Обмен с ВК УВЭД")
                        ' This return stops the outer Catch from also reporting the export
                        ' failure.
                        Exit Sub
                    End Try
            End Select
        Catch ex As Exception
            ' Reports every other failure in this procedure under the same caption the other two
            ' procedures use.
            [Error]("Ошибка при попытке просмотра и/или печати документа.", ex, "Обмен с ВК УВЭД")
        End Try
    End Sub

End Class

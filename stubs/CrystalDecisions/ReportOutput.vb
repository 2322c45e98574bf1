' Stands in for Crystal Reports' rendering: with no layout to lay out, a report's content is what
' the program handed it, shown as plain text (viewer, printer, Word/PDF files) or as a workbook
' (Excel files, through ClosedXML). Word files are written through DocumentFormat.OpenXml, PDF
' files through PDFsharp (with the font that package ships).
Imports System.Drawing.Printing
Imports System.Globalization
Imports System.Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports W = DocumentFormat.OpenXml.Wordprocessing

Namespace CrystalDecisions

    Friend Module ReportOutput

        ''' <summary>One part of a report: the main report or a subreport, with what it was handed.</summary>
        Private Function Parts(report As ReportDocument) As List(Of ReportDocument)
            Dim list As New List(Of ReportDocument) From {report}
            For Each s As ReportDocument In report.Subreports
                list.Add(s)
            Next
            Return list
        End Function

        Private Function Lines(report As ReportDocument) As IEnumerable(Of KeyValuePair(Of String, String))
            Dim list As New List(Of KeyValuePair(Of String, String))
            For Each p As ParameterFieldDefinition In report.DataDefinition.ParameterFields
                If p.Name.Length > 0 Then
                    list.Add(New KeyValuePair(Of String, String)(p.Name, String.Join(", ", p.CurrentValues.OfType(Of ParameterDiscreteValue).Select(Function(v) Cell(v.Value)))))
                End If
            Next
            For Each f As FormulaFieldDefinition In report.DataDefinition.FormulaFields
                list.Add(New KeyValuePair(Of String, String)(f.Name, f.Text))
            Next
            If Not String.IsNullOrEmpty(report.RecordSelectionFormula) Then
                list.Add(New KeyValuePair(Of String, String)("RecordSelectionFormula", report.RecordSelectionFormula))
            End If
            Return list
        End Function

        Friend Function Cell(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            If TypeOf value Is Date Then
                Dim d = CDate(value)
                Return If(d.TimeOfDay = TimeSpan.Zero, d.ToString("dd.MM.yyyy"), d.ToString("dd.MM.yyyy HH:mm:ss"))
            End If
            Return Convert.ToString(value, CultureInfo.CurrentCulture)
        End Function

        ''' <summary>The report as text: per part its parameters and formulas, then each table in columns.</summary>
        Friend Function ToText(report As ReportDocument) As String
            Dim sb As New StringBuilder()
            For Each part In Parts(report)
                sb.AppendLine(If(part Is report, part.Name, "--- " & part.Name & " ---"))
                For Each l In Lines(part)
                    sb.AppendLine(l.Key & " = " & l.Value)
                Next
                For Each t As DataTable In part.Tables
                    sb.AppendLine()
                    sb.AppendLine(t.TableName & " (" & t.Rows.Count & ")")
                    Dim cols = t.Columns.Cast(Of DataColumn).ToList()
                    Dim widths = cols.Select(Function(c) Math.Max(c.ColumnName.Length, t.Rows.Cast(Of DataRow).Select(Function(r) Cell(r(c)).Length).DefaultIfEmpty(0).Max())).ToList()
                    sb.AppendLine(String.Join(" | ", cols.Select(Function(c, i) c.ColumnName.PadRight(widths(i)))).TrimEnd())
                    For Each r As DataRow In t.Rows
                        sb.AppendLine(String.Join(" | ", cols.Select(Function(c, i) Cell(r(c)).PadRight(widths(i)))).TrimEnd())
                    Next
                Next
                sb.AppendLine()
            Next
            Return sb.ToString()
        End Function

        Friend Sub Export(report As ReportDocument, formatType As ExportFormatType, fileName As String)
            Select Case formatType
                Case ExportFormatType.Excel, ExportFormatType.ExcelWorkbook
                    ExportWorkbook(report, fileName)
                Case ExportFormatType.WordForWindows
                    ExportWord(report, fileName)
                Case ExportFormatType.PortableDocFormat
                    ExportPdf(report, fileName)
                ' Crystal can also export to other formats, such as rich text, but here any format
                ' other than these four throws ArgumentException.
                Case Else
                    Throw New ArgumentException("Unsupported export format: " & CInt(formatType))
            End Select
        End Sub

        Private Sub ExportWorkbook(report As ReportDocument, fileName As String)
            Using wb As New ClosedXML.Excel.XLWorkbook()
                Dim names As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                For Each part In Parts(report)
                    Dim ls = Lines(part).ToList()
                    If ls.Count > 0 Then
                        Dim ws = wb.Worksheets.Add(SheetName(part.Name, names))
                        For i = 0 To ls.Count - 1
                            ws.Cell(i + 1, 1).Value = ls(i).Key
                            ws.Cell(i + 1, 2).SetValue(ls(i).Value)
                        Next
                    End If
                    For Each t As DataTable In part.Tables
                        Dim ws = wb.Worksheets.Add(SheetName(t.TableName, names))
                        For c = 0 To t.Columns.Count - 1
                            ws.Cell(1, c + 1).Value = t.Columns(c).ColumnName
                        Next
                        For r = 0 To t.Rows.Count - 1
                            For c = 0 To t.Columns.Count - 1
                                Dim v = t.Rows(r)(c)
                                If TypeOf v Is String Then
                                    ws.Cell(r + 2, c + 1).SetValue(CStr(v))
                                ElseIf Not TypeOf v Is DBNull Then
                                    ws.Cell(r + 2, c + 1).Value = v
                                End If
                            Next
                        Next
                    Next
                Next
                If wb.Worksheets.Count = 0 Then wb.Worksheets.Add(SheetName(report.Name, names))
                Using fs As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                    wb.SaveAs(fs)
                End Using
            End Using
        End Sub

        Private Function SheetName(name As String, used As HashSet(Of String)) As String
            Dim s = New String(If(name, "").Where(Function(ch) ":\/?*[]".IndexOf(ch) < 0).ToArray()).Trim().Trim("'"c)
            If s.Length = 0 Then s = "Sheet"
            If s.Length > 28 Then s = s.Substring(0, 28)
            Dim candidate = s, n = 1
            While used.Contains(candidate)
                n += 1
                candidate = s & " " & n
            End While
            used.Add(candidate)
            Return candidate
        End Function

        Private Sub ExportWord(report As ReportDocument, fileName As String)
            Using doc = DocumentFormat.OpenXml.Packaging.WordprocessingDocument.Create(fileName, DocumentFormat.OpenXml.WordprocessingDocumentType.Document)
                Dim body As New W.Body()
                For Each part In Parts(report)
                    body.Append(Para(part.Name))
                    For Each l In Lines(part)
                        body.Append(Para(l.Key & " = " & l.Value))
                    Next
                    For Each t As DataTable In part.Tables
                        body.Append(Para(t.TableName))
                        Dim table As New W.Table(New W.TableProperties(New W.TableBorders(
                            New W.TopBorder With {.Val = W.BorderValues.Single},
                            New W.BottomBorder With {.Val = W.BorderValues.Single},
                            New W.LeftBorder With {.Val = W.BorderValues.Single},
                            New W.RightBorder With {.Val = W.BorderValues.Single},
                            New W.InsideHorizontalBorder With {.Val = W.BorderValues.Single},
                            New W.InsideVerticalBorder With {.Val = W.BorderValues.Single})))
                        table.Append(Row(t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
                        For Each r As DataRow In t.Rows
                            table.Append(Row(r.ItemArray.Select(Function(v) Cell(v))))
                        Next
                        body.Append(table)
                    Next
                Next
                doc.AddMainDocumentPart().Document = New W.Document(body)
            End Using
        End Sub

        Private Function Para(text As String) As W.Paragraph
            Return New W.Paragraph(New W.Run(New W.Text(text) With {.Space = DocumentFormat.OpenXml.SpaceProcessingModeValues.Preserve}))
        End Function

        Private Function Row(cells As IEnumerable(Of String)) As W.TableRow
            Return New W.TableRow(cells.Select(Function(c) New W.TableCell(Para(c))))
        End Function

        ''' <summary>Lines of text, and each table in columns as wide as their widest entry (scaled to fit the page).</summary>
        Private Sub ExportPdf(report As ReportDocument, fileName As String)
            If PdfSharp.Fonts.GlobalFontSettings.FontResolver Is Nothing Then
                PdfSharp.Fonts.GlobalFontSettings.FontResolver = New PdfSharp.Snippets.Font.FailsafeFontResolver()
            End If
            Const Margin As Double = 30, Size As Double = 8
            Dim doc As New PdfSharp.Pdf.PdfDocument()
            Dim g As PdfSharp.Drawing.XGraphics = Nothing
            Dim y As Double = 0, width As Double = 0, height As Double = 0
            Dim NewPage = Sub()
                              If g IsNot Nothing Then g.Dispose()
                              Dim page = doc.AddPage()
                              page.Orientation = PdfSharp.PageOrientation.Landscape
                              g = PdfSharp.Drawing.XGraphics.FromPdfPage(page)
                              width = page.Width.Point - 2 * Margin
                              height = page.Height.Point - Margin
                              y = Margin
                          End Sub
            Dim DrawRow = Sub(cells As IList(Of String), xs As IList(Of Double), font As PdfSharp.Drawing.XFont)
                              Dim lh = font.GetHeight()
                              If y + lh > height Then NewPage()
                              For i = 0 To cells.Count - 1
                                  g.DrawString(cells(i), font, PdfSharp.Drawing.XBrushes.Black, Margin + xs(i), y + lh, PdfSharp.Drawing.XStringFormats.BaseLineLeft)
                              Next
                              y += lh
                          End Sub
            NewPage()
            Dim textFont As New PdfSharp.Drawing.XFont("Segoe WP", Size)
            Dim one As IList(Of Double) = {0.0}
            For Each part In Parts(report)
                DrawRow({part.Name}, one, textFont)
                For Each l In Lines(part)
                    DrawRow({l.Key & " = " & l.Value}, one, textFont)
                Next
                For Each t As DataTable In part.Tables
                    DrawRow({t.TableName & " (" & t.Rows.Count & ")"}, one, textFont)
                    Dim rows As New List(Of IList(Of String)) From {t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToList()}
                    rows.AddRange(t.Rows.Cast(Of DataRow).Select(Function(r) CType(r.ItemArray.Select(Function(v) Cell(v)).ToList(), IList(Of String))))
                    Dim widths = Enumerable.Range(0, t.Columns.Count).Select(Function(c) rows.Max(Function(r) g.MeasureString(r(c), textFont).Width) + Size).ToList()
                    Dim scale = Math.Min(1.0, width / Math.Max(1.0, widths.Sum()))
                    Dim font As New PdfSharp.Drawing.XFont("Segoe WP", Size * scale)
                    Dim xs As New List(Of Double)
                    Dim x As Double = 0
                    For Each cw In widths
                        xs.Add(x)
                        x += cw * scale
                    Next
                    For Each r In rows
                        DrawRow(r, xs, font)
                    Next
                Next
                DrawRow({""}, one, textFont)
            Next
            g.Dispose()
            doc.Save(fileName)
        End Sub

        ''' <summary>
        ''' The lines cut to at most width characters, so that each fits between the page's margins: a table's line
        ''' is cut before a column (at the same place in every row, as its columns are padded alike), other text
        ''' at a space; the rest follows indented on the next lines.
        ''' </summary>
        Private Function Wrapped(lines As IEnumerable(Of String), width As Integer) As List(Of String)
            Dim list As New List(Of String)
            For Each l In lines
                Dim indent = ""
                While indent.Length + l.Length > width AndAlso width > 8
                    Dim room = width - indent.Length
                    Dim cut = l.LastIndexOf(" | ", room, StringComparison.Ordinal), skip = 3
                    If cut <= 0 Then cut = l.LastIndexOf(" "c, room) : skip = 1
                    If cut <= 0 Then cut = room : skip = 0
                    list.Add(indent & l.Substring(0, cut).TrimEnd())
                    l = l.Substring(cut + skip)
                    indent = "    "
                End While
                list.Add(indent & l)
            Next
            Return list
        End Function

        ''' <summary>Prints the text of the report on the default printer, pages startPage to endPage, within the margins.</summary>
        Friend Sub Print(report As ReportDocument, copies As Integer, collated As Boolean, startPage As Integer, endPage As Integer)
            Dim text = ToText(report).Replace(vbCr, "").Split(ControlChars.Lf)
            Dim allLines As List(Of String) = Nothing
            Using pd As New PrintDocument(), font As New Font(FontFamily.GenericMonospace, 9)
                pd.DocumentName = report.Name
                pd.PrinterSettings.Copies = CShort(Math.Max(1, Math.Min(copies, Short.MaxValue)))
                pd.PrinterSettings.Collate = collated
                Select Case report.PrintOptions.PrinterDuplex
                    Case PrinterDuplex.Simplex : pd.PrinterSettings.Duplex = Duplex.Simplex
                    Case PrinterDuplex.Vertical : pd.PrinterSettings.Duplex = Duplex.Vertical
                End Select
                Dim page = 1, lineIndex = 0
                AddHandler pd.BeginPrint, Sub()
                                              page = 1
                                              lineIndex = 0
                                              allLines = Nothing
                                          End Sub
                AddHandler pd.PrintPage, Sub(sender, e)
                                             ' Mono's printer graphics (CUPS) take a unit of 1/100 inch for a point: scaled, the margins are the page's.
                                             If Type.GetType("Mono.Runtime") IsNot Nothing Then e.Graphics.ScaleTransform(0.72F, 0.72F)
                                             Dim lineHeight = font.GetHeight(e.Graphics)
                                             If allLines Is Nothing Then
                                                 Dim charWidth = e.Graphics.MeasureString(New String("0"c, 100), font, PointF.Empty, StringFormat.GenericTypographic).Width / 100
                                                 allLines = Wrapped(text, CInt(Math.Floor(e.MarginBounds.Width / charWidth)))
                                             End If
                                             Dim perPage = Math.Max(1, CInt(Math.Floor(e.MarginBounds.Height / lineHeight)))
                                             While page < startPage AndAlso lineIndex < allLines.Count
                                                 lineIndex += perPage
                                                 page += 1
                                             End While
                                             Dim y As Single = e.MarginBounds.Top
                                             For i = 0 To perPage - 1
                                                 If lineIndex >= allLines.Count Then Exit For
                                                 e.Graphics.DrawString(allLines(lineIndex), font, Brushes.Black, e.MarginBounds.Left, y)
                                                 y += lineHeight
                                                 lineIndex += 1
                                             Next
                                             page += 1
                                             ' An endPage of 0 stops printing after the first page
                                             ' here, whereas Crystal prints the whole report when
                                             ' startPageN and endPageN are both 0.
                                             e.HasMorePages = lineIndex < allLines.Count AndAlso page <= endPage
                                         End Sub
                pd.Print()
            End Using
        End Sub

    End Module

End Namespace

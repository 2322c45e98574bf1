' Checks the settings-file module and the Word and Excel helpers against real files in the temp
' folder. Each test gets a uniquely named file from a new GUID, so runs don't collide, and deletes
' it in a Finally block. NewTemplate and DocumentText work as a pair: the first writes one
' paragraph per string, and the second gives back each paragraph's text in the same order. That
' lets a template's text be compared before and after the replacement.
Imports System.IO
Imports DocumentFormat.OpenXml.Packaging
Imports W = DocumentFormat.OpenXml.Wordprocessing

' The program's settings file, kept through Module INIFILES (GetPrivateIni / SetPrivateIni), and its
' letters, Word templates filled through Module GALDELIX.
Public Class OfficeTests

    ''' <summary>
    ''' Builds only a unique path in the temp folder and creates no file, so a path nothing has
    ''' written to names a missing file.
    ''' </summary>
    Private Shared Function NewIniFile() As String
        Return Path.Combine(Path.GetTempPath(), "ELSANOR_" & Guid.NewGuid().ToString("N") & ".ini")
    End Function

    <Fact>
    Public Sub SettingsWrittenThroughIniFilesAreReadBackAfterRestart()
        Dim file As String = NewIniFile()
        Try
            ELSANOR.INIFILES.SetPrivateIni("VK", "StartWight", "1300", file)
            ELSANOR.INIFILES.SetPrivateIni("GRID", "FRMPS.N_PS.W", "120", file)
            ' A value holding spaces and backslashes comes back unchanged, with no quoting.
            ELSANOR.INIFILES.SetPrivateIni("VK", "PathIE", "C:\Program Files\Internet Explorer", file)
            ' The same key under other case is the same setting: it is replaced, not added.
            ELSANOR.INIFILES.SetPrivateIni("vk", "startwight", "1400", file)

            ' Nothing is held in memory: each read goes to the file, as after a restart.
            Assert.Equal("1400", ELSANOR.INIFILES.GetPrivateIni("VK", "StartWight", file))
            ' The section is written as "GRID" and read as "Grid", so section names also match
            ' regardless of case.
            Assert.Equal("120", ELSANOR.INIFILES.GetPrivateIni("Grid", "FRMPS.N_PS.W", file))
            Assert.Equal("C:\Program Files\Internet Explorer", ELSANOR.INIFILES.GetPrivateIni("VK", "PathIE", file))
            ' A key missing from an existing section gives an empty string, not an error, and so
            ' does a section that was never written.
            Assert.Equal("", ELSANOR.INIFILES.GetPrivateIni("VK", "StartHeight", file))
            Assert.Equal("", ELSANOR.INIFILES.GetPrivateIni("PATHWORKDIR", "PathToFTS", file))
            ' Counts the raw file's lines that start with the key, ignoring case: exactly one line
            ' proves the lowercase write replaced the key rather than adding it.
            Assert.Equal(1, IO.File.ReadAllLines(file).Count(Function(l) l.StartsWith("StartWight", StringComparison.OrdinalIgnoreCase)))
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub GetPrivateIni_CutsValuesTo254CharactersAndGivesEmptyForAMissingFile()
        Dim file As String = NewIniFile()
        Try
            ' Writes 300 characters; the read below returns only the first 254 of them.
            ELSANOR.INIFILES.SetPrivateIni("VK", "PRIM", New String("x"c, 300), file)
            Assert.Equal(New String("x"c, 254), ELSANOR.INIFILES.GetPrivateIni("VK", "PRIM", file))
            ' A fresh path from NewIniFile names no existing file, so this reads a missing file
            ' and expects an empty string.
            Assert.Equal("", ELSANOR.INIFILES.GetPrivateIni("VK", "PRIM", NewIniFile()))
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    ' A Word letter template as the FrmUVED_* letter jobs keep it (.DOC holding an Open XML document).
    Private Shared Function NewTemplate(ParamArray paragraphs() As String) As String
        Dim file As String = Path.Combine(Path.GetTempPath(), "TEMPLATE_UVED_" & Guid.NewGuid().ToString("N") & ".DOC")
        Using doc As WordprocessingDocument = WordprocessingDocument.Create(file, DocumentFormat.OpenXml.WordprocessingDocumentType.Document)
            ' Each string becomes one paragraph with a single run and text element, so no
            ' placeholder is split across runs.
            doc.AddMainDocumentPart().Document = New W.Document(New W.Body(paragraphs.Select(Function(p) New W.Paragraph(New W.Run(New W.Text(p))))))
        End Using
        Return file
    End Function

    Private Shared Function DocumentText(ByVal file As String) As String()
        Using doc As WordprocessingDocument = WordprocessingDocument.Open(file, False)
            ' InnerText joins the text of a paragraph's runs; the result holds one string per
            ' body-level paragraph, in document order.
            Return doc.MainDocumentPart.Document.Body.Elements(Of W.Paragraph)().Select(Function(p) p.InnerText).ToArray()
        End Using
    End Function

    <Fact>
    Public Sub LetterJob_FillsThePlaceholdersOfTheWordTemplate()
        ' The second paragraph holds the same placeholder twice, so the assert shows that every
        ' occurrence is replaced, not only the first.
        Dim file As String = NewTemplate("[полное наименование банка], [почтовый адрес банка]", "Клиент [ИНН клиента], ИНН [ИНН клиента]", "[почтовый адрес клиента]")
        Try
            ' The letter forms dimension one slot more than they fill: the last one is never read.
            Dim repl(4) As ELSANOR.[GLOBAL].StructReplWord
            repl(0).FindString = "[полное наименование банка]" : repl(0).ReplString = "АО Банк"
            repl(1).FindString = "[почтовый адрес банка]" : repl(1).ReplString = "Москва"
            repl(2).FindString = "[ИНН клиента]" : repl(2).ReplString = "7701234567"
            ' Longer than Word's 255-character replacement: each match is overwritten in turn.
            repl(3).FindString = "[почтовый адрес клиента]" : repl(3).ReplString = New String("д"c, 300)
            repl(4).FindString = "[полное наименование банка]" : repl(4).ReplString = "not used"

            Assert.Equal(0, ELSANOR.GALDELIX.ReplaceInWordDocStruct(file, repl, False))

            ' The third paragraph carries all 300 characters, so the long value is not cut.
            Assert.Equal(New String() {"АО Банк, Москва", "Клиент 7701234567, ИНН 7701234567", New String("д"c, 300)}, DocumentText(file))
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub ReplaceInWordDocStruct_ReportsAMissingFileAndASingleSlotArray()
        Dim repl(1) As ELSANOR.[GLOBAL].StructReplWord
        repl(0).FindString = "[текущая дата]" : repl(0).ReplString = "01.02.2021"
        ' A path that names no file is reported with 5, even with a usable array.
        Assert.Equal(5, ELSANOR.GALDELIX.ReplaceInWordDocStruct(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".DOC"), repl, False))
        Dim file As String = NewTemplate("[текущая дата]")
        Try
            ' A one-slot array holds only the slot that is never read, so nothing is replaced: the
            ' result is 2, and the next assert shows the template unchanged.
            Assert.Equal(2, ELSANOR.GALDELIX.ReplaceInWordDocStruct(file, New ELSANOR.[GLOBAL].StructReplWord(0) {}, False))
            Assert.Equal(New String() {"[текущая дата]"}, DocumentText(file))
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    ' A list exported to Excel (GALDELIX.ExportToExcel, through CreateObject("Excel.Application")): the workbook
    ' holds the header and the rows it was given.
    <Fact>
    Public Sub ReportExportToExcel_WritesAWorkbookHoldingTheRows()
        Dim ds As New DataSet
        Dim t As DataTable = ds.Tables.Add("REPORT")
        t.Columns.Add("N_PS", GetType(String)) : t.Columns.Add("SUMMA", GetType(Decimal)) : t.Columns.Add("KOL", GetType(Integer)) : t.Columns.Add("D_DOC", GetType(DateTime))
        t.Rows.Add("00123/0001/0000/1/1 ", 1234.5D, 3, #2021-02-01#)
        t.Rows.Add("PS2", 10.25D, 0, DBNull.Value)
        Dim file As String = Path.Combine(Path.GetTempPath(), "ELSANOR_" & Guid.NewGuid().ToString("N") & ".xlsx")
        Try
            Using closer As New System.Windows.Forms.Timer With {.Interval = 500} ' the "export done" message box
                ' Every tick closes every open form, which dismisses the message box shown at the
                ' end of the export and lets the call return; disposing the timer right after
                ' stops it.
                AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form).ToList().ForEach(Sub(f) f.Close())
                closer.Start()
                ELSANOR.GALDELIX.ExportToExcel(ds, True, file, False)
            End Using
            Using wb As New ClosedXML.Excel.XLWorkbook(file)
                Dim ws = wb.Worksheet(1)
                Assert.Equal(New String() {"N_PS", "SUMMA", "KOL", "D_DOC"}, Enumerable.Range(1, 4).Select(Function(c) ws.Cell(1, c).GetString()).ToArray())
                ' The trailing space of the first N_PS value is gone in the workbook.
                Assert.Equal("00123/0001/0000/1/1", ws.Cell(2, 1).GetString())
                Assert.Equal(1234.5, ws.Cell(2, 2).GetDouble())
                Assert.Equal(3.0, ws.Cell(2, 3).GetDouble())
                Assert.Equal(#2021-02-01#, ws.Cell(2, 4).GetDateTime())
                Assert.Equal("PS2", ws.Cell(3, 1).GetString())
                ' A DBNull date leaves its cell empty.
                Assert.True(ws.Cell(3, 4).IsEmpty())
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

End Class

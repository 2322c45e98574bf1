' Stands in for Word automation (ProgId "Word.Application", created by src through CreateObject and
' driven late-bound). Only the members src calls, doing the work on real Word files with the Open XML
' SDK: documents opened from a template (.doc or .docx holding an Open XML document), text found and
' replaced, bookmarks and document variables read, tables read and filled, documents saved. There is
' no Word window; exporting to PDF writes a plain PDF of the document's text.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports W = DocumentFormat.OpenXml.Wordprocessing

Namespace WordAutomation

    <ProgId("Word.Application")>
    Public Class Application
        Private ReadOnly m_documents As Documents
        Friend Active As Document

        Public Sub New()
            m_documents = New Documents(Me)
        End Sub

        Public ReadOnly Property Version As String
            Get
                ' This is a fixed value; real Word reports the version of the installed
                ' application here.
                Return "16.0"
            End Get
        End Property

        ''' <summary>
        ''' The value is only stored and no window ever appears, whereas setting Visible to True in
        ''' Word shows its window.
        ''' </summary>
        Public Property Visible As Boolean

        Public ReadOnly Property Documents As Documents
            Get
                Return m_documents
            End Get
        End Property

        ''' <summary>
        ''' Saved is only a stored flag here with no Normal template file behind it; in Word it
        ''' reflects whether the Normal template has unsaved changes.
        ''' </summary>
        Public ReadOnly Property NormalTemplate As New Template

        ' The selection of the active document.
        Public ReadOnly Property Selection As Selection
            Get
                If Active Is Nothing Then Throw New COMException("Нет открытого документа.", &H800A1098)
                Return Active.Sel
            End Get
        End Property

        ' SaveChanges True (or -1, wdSaveChanges) saves the open documents first; otherwise they are
        ' closed as they were last saved.
        Public Sub Quit(Optional ByVal SaveChanges As Object = Nothing, Optional ByVal OriginalFormat As Object = Nothing, Optional ByVal RouteDocument As Object = Nothing)
            ' OriginalFormat and RouteDocument are ignored and no process ends here, whereas
            ' Word's Quit also closes the application itself.
            For Each d As Document In m_documents.Items.ToList()
                d.Close(SaveChanges)
            Next
        End Sub
    End Class

    Public Class Template
        Public Property Saved As Boolean = True
    End Class

    Public Class Documents
        Implements IEnumerable
        Private ReadOnly m_app As Application
        Friend ReadOnly Items As New List(Of Document)

        Friend Sub New(ByVal app As Application)
            m_app = app
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Object) As Document
            Get
                ' Only a number works as Index here, so a document name gives a cast error, while
                ' Word's Documents also accepts a document name.
                Return Items(CInt(Index) - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        ' The file must hold an Open XML document, whatever its extension.
        Public Function Open(ByVal FileName As Object, Optional ByVal ConfirmConversions As Object = Nothing, Optional ByVal [ReadOnly] As Object = Nothing) As Document
            ' ConfirmConversions and ReadOnly are ignored, and a binary Word 97-2003 file fails
            ' here although Word opens it. The file is read whole into memory, so it stays
            ' unlocked while the document is open, unlike in Word.
            Dim d As New Document(m_app, Path.GetFullPath(CStr(FileName)))
            Items.Add(d)
            m_app.Active = d
            Return d
        End Function

        Friend Sub Remove(ByVal d As Document)
            Items.Remove(d)
            If m_app.Active Is d Then m_app.Active = Items.LastOrDefault()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.ToList().GetEnumerator()
        End Function
    End Class

    Public Class Document
        Private ReadOnly m_app As Application
        Private ReadOnly m_path As String
        Private m_stream As MemoryStream
        Private m_package As WordprocessingDocument
        Friend ReadOnly Sel As Selection

        Friend Sub New(ByVal app As Application, ByVal path As String)
            m_app = app
            m_path = path
            m_stream = New MemoryStream()
            Dim bytes() As Byte = File.ReadAllBytes(path)
            m_stream.Write(bytes, 0, bytes.Length)
            m_package = WordprocessingDocument.Open(m_stream, True)
            Sel = New Selection(Me)
        End Sub

        Friend ReadOnly Property Body As W.Body
            Get
                Return m_package.MainDocumentPart.Document.Body
            End Get
        End Property

        Friend Sub Activate()
            m_app.Active = Me
        End Sub

        Public ReadOnly Property Application As Application
            Get
                Return m_app
            End Get
        End Property

        Public ReadOnly Property FullName As String
            Get
                Return m_path
            End Get
        End Property

        Public ReadOnly Property HasVBProject As Boolean
            Get
                Return m_package.MainDocumentPart.VbaProjectPart IsNot Nothing
            End Get
        End Property

        Public ReadOnly Property Bookmarks As Bookmarks
            Get
                Return New Bookmarks(Me)
            End Get
        End Property

        Public ReadOnly Property Variables As Variables
            Get
                Dim settings As DocumentSettingsPart = m_package.MainDocumentPart.DocumentSettingsPart
                Dim vars As W.DocumentVariables = If(settings Is Nothing OrElse settings.Settings Is Nothing, Nothing, settings.Settings.GetFirstChild(Of W.DocumentVariables)())
                Return New Variables(If(vars Is Nothing, New List(Of W.DocumentVariable), vars.Elements(Of W.DocumentVariable)().ToList()))
            End Get
        End Property

        ' The tables of the document body, not those nested in other tables.
        Public ReadOnly Property Tables As Tables
            Get
                Return New Tables(Body.Elements(Of W.Table)().ToList())
            End Get
        End Property

        Public Sub Save()
            m_package.MainDocumentPart.Document.Save()
            Dim settings As DocumentSettingsPart = m_package.MainDocumentPart.DocumentSettingsPart
            If settings IsNot Nothing AndAlso settings.Settings IsNot Nothing Then settings.Settings.Save()
            m_package.Save()
            File.WriteAllBytes(m_path, m_stream.ToArray())
        End Sub

        ' SaveChanges True (or -1) saves first.
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing, Optional ByVal OriginalFormat As Object = Nothing, Optional ByVal RouteDocument As Object = Nothing)
            ' OriginalFormat and RouteDocument are ignored, and with SaveChanges left out the
            ' changes are dropped silently, whereas Word by default asks the user whether to save
            ' them.
            If SaveChanges IsNot Nothing AndAlso Not TypeOf SaveChanges Is Reflection.Missing AndAlso CInt(SaveChanges) = -1 Then Save()
            m_package.Dispose()
            m_stream.Dispose()
            m_app.Documents.Remove(Me)
        End Sub

        ' Only 17 (wdExportFormatPDF): a plain PDF, A4 pages of the document's paragraphs in a
        ' monospaced font, characters outside Latin-1 shown as "?".
        Public Sub ExportAsFixedFormat(ByVal OutputFileName As String, ByVal ExportFormat As Object, Optional ByVal OpenAfterExport As Object = Nothing)
            ' OpenAfterExport is ignored, and any format other than PDF raises an error. Word also
            ' exports XPS, keeps the document's layout and formatting in the PDF, and opens the
            ' file afterwards when OpenAfterExport is True.
            If CInt(ExportFormat) <> 17 Then Throw New COMException("Формат экспорта не поддерживается.", &H800A1066)
            Dim lines As New List(Of String)
            For Each p As W.Paragraph In Body.Descendants(Of W.Paragraph)()
                Dim t As String = p.InnerText
                Do
                    lines.Add(If(t.Length > 95, t.Substring(0, 95), t))
                    t = If(t.Length > 95, t.Substring(95), "")
                Loop While t.Length > 0
            Next
            PdfWriter.Write(OutputFileName, lines)
        End Sub
    End Class

    ' The document text as Word counts it: the characters of the text runs, a paragraph mark (vbCr)
    ' after each paragraph and an end-of-cell mark (Chr(7)) after each table cell. Positions of
    ' bookmarks, paragraphs and tables are noted in it; it is built anew after each change.
    Friend Class TextMap
        Friend Class Segment
            Friend Element As W.Text
            Friend Start As Integer
        End Class

        Friend Class Span
            Friend Element As OpenXmlElement
            Friend Start As Integer
            Friend [End] As Integer
        End Class

        Friend ReadOnly Text As New StringBuilder
        Friend ReadOnly Segments As New List(Of Segment)
        Friend ReadOnly Paragraphs As New List(Of Span)
        Friend ReadOnly TableSpans As New List(Of Span)
        Friend ReadOnly BookmarkStarts As New Dictionary(Of String, Integer)
        Friend ReadOnly BookmarkNames As New Dictionary(Of String, String)
        Friend ReadOnly BookmarkEnds As New Dictionary(Of String, Integer)

        Friend Sub New(ByVal body As W.Body)
            Walk(body)
        End Sub

        Private Sub Walk(ByVal el As OpenXmlElement)
            For Each child As OpenXmlElement In el.ChildElements
                If TypeOf child Is W.Text Then
                    Segments.Add(New Segment With {.Element = DirectCast(child, W.Text), .Start = Text.Length})
                    Text.Append(DirectCast(child, W.Text).Text)
                ElseIf TypeOf child Is W.TabChar Then
                    Text.Append(vbTab)
                ElseIf TypeOf child Is W.Break Then
                    Text.Append(Chr(11))
                ElseIf TypeOf child Is W.Paragraph Then
                    Dim start As Integer = Text.Length
                    Walk(child)
                    Paragraphs.Add(New Span With {.Element = child, .Start = start, .End = Text.Length})
                    Text.Append(vbCr)
                ElseIf TypeOf child Is W.TableCell Then
                    Walk(child)
                    Text.Append(Chr(7))
                ElseIf TypeOf child Is W.Table Then
                    Dim start As Integer = Text.Length
                    Walk(child)
                    TableSpans.Add(New Span With {.Element = child, .Start = start, .End = Text.Length})
                ElseIf TypeOf child Is W.BookmarkStart Then
                    Dim b As W.BookmarkStart = DirectCast(child, W.BookmarkStart)
                    If b.Id IsNot Nothing AndAlso b.Name IsNot Nothing AndAlso Not BookmarkStarts.ContainsKey(b.Id.Value) Then
                        BookmarkStarts(b.Id.Value) = Text.Length
                        BookmarkNames(b.Id.Value) = b.Name.Value
                    End If
                ElseIf TypeOf child Is W.BookmarkEnd Then
                    Dim b As W.BookmarkEnd = DirectCast(child, W.BookmarkEnd)
                    If b.Id IsNot Nothing Then BookmarkEnds(b.Id.Value) = Text.Length
                ElseIf TypeOf child Is W.DeletedText OrElse TypeOf child Is W.FieldCode Then
                Else
                    Walk(child)
                End If
            Next
        End Sub

        ' Puts newText in place of the characters from start to finish. Only run text changes:
        ' paragraph and cell marks inside the span stay.
        Friend Sub Replace(ByVal start As Integer, ByVal finish As Integer, ByVal newText As String)
            Dim first As Boolean = True
            For Each s As Segment In Segments
                Dim len As Integer = s.Element.Text.Length
                Dim overlaps As Boolean = If(start = finish, s.Start <= start AndAlso start <= s.Start + len AndAlso first,
                                              s.Start < finish AndAlso s.Start + len > start)
                If Not overlaps Then Continue For
                Dim t As String = s.Element.Text
                Dim a As Integer = System.Math.Max(start, s.Start) - s.Start
                Dim b As Integer = System.Math.Min(finish, s.Start + len) - s.Start
                If first Then
                    SetText(s.Element, t.Substring(0, a) & newText & t.Substring(b))
                    first = False
                Else
                    SetText(s.Element, t.Substring(0, a) & t.Substring(b))
                End If
            Next
            If first Then
                ' No run text there (an empty paragraph): a run is added to the paragraph.
                Dim p As Span = Paragraphs.FirstOrDefault(Function(x) x.Start <= start AndAlso start <= x.End)
                If p Is Nothing Then Throw New COMException("Диапазон не содержит текста.", &H800A1066)
                Dim template As W.Run = p.Element.Elements(Of W.Run)().LastOrDefault()
                Dim run As New W.Run()
                If template IsNot Nothing AndAlso template.RunProperties IsNot Nothing Then run.AppendChild(template.RunProperties.CloneNode(True))
                Dim t As New W.Text()
                run.AppendChild(t)
                p.Element.AppendChild(run)
                SetText(t, newText)
            End If
        End Sub

        ' A line break in the text becomes a break in the run.
        Friend Shared Sub SetText(ByVal t As W.Text, ByVal value As String)
            Dim parts() As String = value.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Replace(Chr(11), vbLf).Split(CChar(vbLf))
            t.Text = parts(0)
            t.Space = SpaceProcessingModeValues.Preserve
            Dim after As OpenXmlElement = t
            For i As Integer = 1 To parts.Length - 1
                Dim br As New W.Break()
                after.InsertAfterSelf(br)
                Dim nt As New W.Text(parts(i)) With {.Space = SpaceProcessingModeValues.Preserve}
                br.InsertAfterSelf(nt)
                after = nt
            Next
        End Sub
    End Class

    Public Class Range
        Private ReadOnly m_doc As Document
        Friend Start As Integer
        Friend [End] As Integer

        Friend Sub New(ByVal doc As Document, ByVal start As Integer, ByVal finish As Integer)
            m_doc = doc
            Me.Start = start
            Me.End = finish
        End Sub

        Public Property Text As String
            Get
                Dim map As New TextMap(m_doc.Body)
                Dim s As Integer = System.Math.Min(Start, map.Text.Length)
                Return map.Text.ToString(s, System.Math.Min([End], map.Text.Length) - s)
            End Get
            Set(ByVal value As String)
                ' Writing back the text read (a ByRef argument copied back) changes nothing.
                If If(value, "") = Text Then Return
                Dim map As New TextMap(m_doc.Body)
                map.Replace(Start, [End], If(value, ""))
                [End] = Start + If(value, "").Length
            End Set
        End Property
    End Class

    Public Class Selection
        Inherits Range
        Private ReadOnly m_doc As Document
        Private ReadOnly m_find As Find

        Friend Sub New(ByVal doc As Document)
            MyBase.New(doc, 0, 0)
            m_doc = doc
            m_find = New Find(doc, Me)
        End Sub

        Public ReadOnly Property Find As Find
            Get
                Return m_find
            End Get
        End Property

        ' Only Unit 6 (wdStory) is called: the selection moves, empty, to the start of the document.
        Public Function HomeKey(Optional ByVal Unit As Object = Nothing, Optional ByVal Extend As Object = Nothing) As Integer
            ' Unit and Extend are ignored, so the selection always collapses to the start of the
            ' document, whereas Word extends the selection when Extend is wdExtend.
            Dim moved As Integer = Start
            Start = 0
            [End] = 0
            Return moved
        End Function

        ' Direction 0 (wdCollapseEnd) empties the selection at its end; otherwise (wdCollapseStart) at its start.
        Public Sub Collapse(Optional ByVal Direction As Object = Nothing)
            If Direction IsNot Nothing AndAlso Not TypeOf Direction Is Reflection.Missing AndAlso CInt(Direction) = 0 Then
                Start = [End]
            Else
                [End] = Start
            End If
        End Sub

        ' The tables the selection lies in or runs through, outermost first.
        Public ReadOnly Property Tables As Tables
            Get
                Dim map As New TextMap(m_doc.Body)
                Dim list As List(Of W.Table) = map.TableSpans.
                    Where(Function(t) (t.Start <= Start AndAlso Start < t.End) OrElse (t.Start >= Start AndAlso t.Start < [End])).
                    OrderBy(Function(t) t.Start).Select(Function(t) DirectCast(t.Element, W.Table)).ToList()
                Return New Tables(list)
            End Get
        End Property
    End Class

    Public Class Replacement
        Public Property Text As String = ""

        ''' <summary>
        ''' The body is empty here; in Word this clears the formatting set for the replacement text.
        ''' </summary>
        Public Sub ClearFormatting()
        End Sub
    End Class

    ' Find with Replace:=2 (wdReplaceAll) replaces every occurrence in the document; 1 replaces the
    ' next one; without Replace the next occurrence after the selection is selected. Wrap 1
    ' (wdFindContinue) goes on from the start of the document. Arguments given to Execute stay set.
    Public Class Find
        Private ReadOnly m_doc As Document
        Private ReadOnly m_sel As Selection

        Friend Sub New(ByVal doc As Document, ByVal sel As Selection)
            m_doc = doc
            m_sel = sel
        End Sub

        Public Property Text As String = ""
        Public ReadOnly Property Replacement As New Replacement
        Public Property Forward As Boolean = True
        Public Property Wrap As Integer = 0
        Public Property Format As Boolean
        Public Property MatchCase As Boolean
        Public Property MatchWholeWord As Boolean
        Public Property MatchWildcards As Boolean
        Public Property MatchAllWordForms As Boolean
        Public Property MatchSoundsLike As Boolean
        Public Property Found As Boolean

        ''' <summary>
        ''' The body is empty here; in Word this clears the formatting criteria of the search, but
        ''' here Format is stored and never consulted.
        ''' </summary>
        Public Sub ClearFormatting()
        End Sub

        Private Shared Function Given(ByVal v As Object) As Boolean
            Return v IsNot Nothing AndAlso Not TypeOf v Is Reflection.Missing
        End Function

        Public Function Execute(Optional ByVal FindText As Object = Nothing, Optional ByVal MatchCase As Object = Nothing, Optional ByVal MatchWholeWord As Object = Nothing,
                                Optional ByVal MatchWildcards As Object = Nothing, Optional ByVal MatchSoundsLike As Object = Nothing, Optional ByVal MatchAllWordForms As Object = Nothing,
                                Optional ByVal Forward As Object = Nothing, Optional ByVal Wrap As Object = Nothing, Optional ByVal Format As Object = Nothing,
                                Optional ByVal ReplaceWith As Object = Nothing, Optional ByVal Replace As Object = Nothing) As Boolean
            If Given(FindText) Then Me.Text = CStr(FindText)
            If Given(MatchCase) Then Me.MatchCase = CBool(MatchCase)
            If Given(MatchWholeWord) Then Me.MatchWholeWord = CBool(MatchWholeWord)
            If Given(MatchWildcards) Then Me.MatchWildcards = CBool(MatchWildcards)
            If Given(MatchSoundsLike) Then Me.MatchSoundsLike = CBool(MatchSoundsLike)
            If Given(MatchAllWordForms) Then Me.MatchAllWordForms = CBool(MatchAllWordForms)
            If Given(Forward) Then Me.Forward = CBool(Forward)
            If Given(Wrap) Then Me.Wrap = CInt(Wrap)
            If Given(Format) Then Me.Format = CBool(Format)
            If Given(ReplaceWith) Then Replacement.Text = CStr(ReplaceWith)
            ' MatchWildcards, MatchSoundsLike, MatchAllWordForms and Forward are stored but never
            ' applied, so the text is always searched literally and forward. Word treats wildcards
            ' as a pattern and searches backward when Forward is False.
            Dim mode As Integer = If(Given(Replace), CInt(Replace), 0)
            Dim repl As String = If(Replacement.Text, "")
            Found = False
            If String.IsNullOrEmpty(Me.Text) Then Return False

            If mode = 2 Then
                Dim pos As Integer = If(Me.Wrap = 1, 0, m_sel.Start)
                Do
                    Dim map As New TextMap(m_doc.Body)
                    Dim at As Integer = Search(map.Text.ToString(), pos)
                    If at < 0 Then Exit Do
                    map.Replace(at, at + Me.Text.Length, repl)
                    Found = True
                    pos = at + repl.Length
                Loop
                Return Found
            End If

            Dim docText As String = New TextMap(m_doc.Body).Text.ToString()
            Dim hit As Integer = Search(docText, m_sel.End)
            If hit < 0 AndAlso Me.Wrap = 1 Then hit = Search(docText, 0)
            If hit < 0 Then Return False
            m_sel.Start = hit
            m_sel.End = hit + Me.Text.Length
            If mode = 1 Then m_sel.Text = repl
            Me.Found = True
            Return True
        End Function

        Private Function Search(ByVal text As String, ByVal from As Integer) As Integer
            Dim cmp As StringComparison = If(MatchCase, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            ' The find text is matched character for character, so Word's special codes, such as
            ' ^p for a paragraph mark or ^t for a tab, are not translated here.
            Dim at As Integer = If(from > text.Length, -1, text.IndexOf(Me.Text, from, cmp))
            While at >= 0 AndAlso MatchWholeWord AndAlso Not IsWholeWord(text, at, Me.Text.Length)
                at = text.IndexOf(Me.Text, at + 1, cmp)
            End While
            Return at
        End Function

        Private Shared Function IsWholeWord(ByVal text As String, ByVal at As Integer, ByVal length As Integer) As Boolean
            Dim before As Boolean = at = 0 OrElse Not Char.IsLetterOrDigit(text(at - 1))
            Dim after As Boolean = at + length >= text.Length OrElse Not Char.IsLetterOrDigit(text(at + length))
            Return before AndAlso after
        End Function
    End Class

    Public Class Bookmarks
        Implements IEnumerable
        Private ReadOnly m_doc As Document

        Friend Sub New(ByVal doc As Document)
            m_doc = doc
        End Sub

        ' Hidden bookmarks (names starting with "_") are left out, as Word does by default.
        Private Function All() As List(Of Bookmark)
            Return m_doc.Body.Descendants(Of W.BookmarkStart)().
                Where(Function(b) b.Name IsNot Nothing AndAlso Not b.Name.Value.StartsWith("_")).
                Select(Function(b) New Bookmark(m_doc, b.Name.Value, b.Id.Value)).ToList()
        End Function

        Default Public ReadOnly Property Item(ByVal Index As Object) As Bookmark
            Get
                If TypeOf Index Is String Then
                    Dim b As W.BookmarkStart = m_doc.Body.Descendants(Of W.BookmarkStart)().FirstOrDefault(Function(x) x.Name IsNot Nothing AndAlso String.Equals(x.Name.Value, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If b Is Nothing Then Throw New COMException("Запрошенный элемент семейства не существует.", &H800A16A1)
                    Return New Bookmark(m_doc, b.Name.Value, b.Id.Value)
                End If
                Return All()(CInt(Index) - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return All().Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return All().GetEnumerator()
        End Function
    End Class

    Public Class Bookmark
        Private ReadOnly m_doc As Document
        Private ReadOnly m_id As String

        Friend Sub New(ByVal doc As Document, ByVal name As String, ByVal id As String)
            m_doc = doc
            Me.Name = name
            m_id = id
        End Sub

        Public ReadOnly Property Name As String

        Public ReadOnly Property Range As Range
            Get
                Dim map As New TextMap(m_doc.Body)
                Dim s As Integer = map.BookmarkStarts(m_id)
                Dim e As Integer = If(map.BookmarkEnds.ContainsKey(m_id), map.BookmarkEnds(m_id), s)
                Return New Range(m_doc, s, System.Math.Max(s, e))
            End Get
        End Property

        Public Sub [Select]()
            Dim r As Range = Range
            m_doc.Activate()
            m_doc.Sel.Start = r.Start
            m_doc.Sel.End = r.End
        End Sub
    End Class

    Public Class Variables
        Implements IEnumerable
        Private ReadOnly m_items As List(Of Variable)

        Friend Sub New(ByVal vars As List(Of W.DocumentVariable))
            m_items = vars.Select(Function(v) New Variable(v)).ToList()
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Object) As Variable
            Get
                If TypeOf Index Is String Then Return m_items.First(Function(v) String.Equals(v.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                Return m_items(CInt(Index) - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return m_items.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_items.GetEnumerator()
        End Function
    End Class

    Public Class Variable
        Private ReadOnly m_var As W.DocumentVariable

        Friend Sub New(ByVal v As W.DocumentVariable)
            m_var = v
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return If(m_var.Name Is Nothing, "", m_var.Name.Value)
            End Get
        End Property

        Public Property Value As String
            Get
                Return If(m_var.Val Is Nothing, "", m_var.Val.Value)
            End Get
            Set(ByVal value As String)
                m_var.Val = value
            End Set
        End Property
    End Class

    Public Class Tables
        Implements IEnumerable
        Private ReadOnly m_items As List(Of W.Table)

        Friend Sub New(ByVal items As List(Of W.Table))
            m_items = items
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Object) As Table
            Get
                Dim i As Integer = CInt(Index)
                If i < 1 OrElse i > m_items.Count Then Throw New COMException("Запрошенный элемент семейства не существует.", &H800A16A1)
                Return New Table(m_items(i - 1))
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return m_items.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_items.Select(Function(t) New Table(t)).ToList().GetEnumerator()
        End Function
    End Class

    Public Class Table
        Friend ReadOnly Element As W.Table

        Friend Sub New(ByVal element As W.Table)
            Me.Element = element
        End Sub

        Public ReadOnly Property Rows As Rows
            Get
                Return New Rows(Element)
            End Get
        End Property

        Public ReadOnly Property Columns As Columns
            Get
                Return New Columns(Element)
            End Get
        End Property

        Public Function Cell(ByVal Row As Integer, ByVal Column As Integer) As Cell
            Dim rows As List(Of W.TableRow) = Element.Elements(Of W.TableRow)().ToList()
            If Row < 1 OrElse Row > rows.Count Then Throw New COMException("Запрошенный элемент семейства не существует.", &H800A16A1)
            Dim cells As New Cells(rows(Row - 1))
            Return cells(Column)
        End Function
    End Class

    Public Class Rows
        Implements IEnumerable
        Private ReadOnly m_table As W.Table

        Friend Sub New(ByVal table As W.Table)
            m_table = table
        End Sub

        Private Function All() As List(Of W.TableRow)
            Return m_table.Elements(Of W.TableRow)().ToList()
        End Function

        Default Public ReadOnly Property Item(ByVal Index As Integer) As Row
            Get
                Dim rows As List(Of W.TableRow) = All()
                If Index < 1 OrElse Index > rows.Count Then Throw New COMException("Запрошенный элемент семейства не существует.", &H800A16A1)
                Return New Row(rows(Index - 1))
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return All().Count
            End Get
        End Property

        ' A new row shaped like the last one (or like BeforeRow, before which it goes), its cells
        ' empty but keeping their formatting.
        Public Function Add(Optional ByVal BeforeRow As Object = Nothing) As Row
            Dim rows As List(Of W.TableRow) = All()
            Dim model As W.TableRow = If(TypeOf BeforeRow Is Row, DirectCast(BeforeRow, Row).Element, rows.Last())
            Dim fresh As W.TableRow = DirectCast(model.CloneNode(True), W.TableRow)
            For Each c As W.TableCell In fresh.Elements(Of W.TableCell)()
                Cell.Fill(c, "")
            Next
            If TypeOf BeforeRow Is Row Then
                model.InsertBeforeSelf(fresh)
            Else
                model.InsertAfterSelf(fresh)
            End If
            Return New Row(fresh)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return All().Select(Function(r) New Row(r)).ToList().GetEnumerator()
        End Function
    End Class

    Public Class Row
        Friend ReadOnly Element As W.TableRow

        Friend Sub New(ByVal element As W.TableRow)
            Me.Element = element
        End Sub

        ' The row's text: each cell's with its end-of-cell mark, then the end-of-row mark (vbCr & Chr(7)).
        Public ReadOnly Property Range As RowRange
            Get
                Return New RowRange(Element)
            End Get
        End Property

        Public ReadOnly Property Cells As Cells
            Get
                Return New Cells(Element)
            End Get
        End Property

        Public Sub Delete()
            Element.Remove()
        End Sub
    End Class

    ' The cells of a table row.
    Public Class Cells
        Private ReadOnly m_row As W.TableRow

        Friend Sub New(ByVal row As W.TableRow)
            m_row = row
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Integer) As Cell
            Get
                Dim cells As List(Of W.TableCell) = m_row.Elements(Of W.TableCell)().ToList()
                If Index < 1 OrElse Index > cells.Count Then Throw New COMException("Запрошенный элемент семейства не существует.", &H800A16A1)
                Return New Cell(cells(Index - 1))
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return m_row.Elements(Of W.TableCell)().Count()
            End Get
        End Property
    End Class

    Public Class RowRange
        Private ReadOnly m_row As W.TableRow

        Friend Sub New(ByVal row As W.TableRow)
            m_row = row
        End Sub

        Public ReadOnly Property Text As String
            Get
                Return String.Concat(m_row.Elements(Of W.TableCell)().Select(Function(c) New CellRange(c).Text)) & vbCr & Chr(7)
            End Get
        End Property
    End Class

    Public Class Columns
        Private ReadOnly m_table As W.Table

        Friend Sub New(ByVal table As W.Table)
            m_table = table
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Dim grid As W.TableGrid = m_table.GetFirstChild(Of W.TableGrid)()
                If grid IsNot Nothing AndAlso grid.Elements(Of W.GridColumn)().Any() Then Return grid.Elements(Of W.GridColumn)().Count()
                Return m_table.Elements(Of W.TableRow)().Select(Function(r) r.Elements(Of W.TableCell)().Count()).DefaultIfEmpty(0).Max()
            End Get
        End Property
    End Class

    Public Class Cell
        Private ReadOnly m_cell As W.TableCell

        Friend Sub New(ByVal cell As W.TableCell)
            m_cell = cell
        End Sub

        Public ReadOnly Property Range As CellRange
            Get
                Return New CellRange(m_cell)
            End Get
        End Property

        ' Replaces the cell's paragraphs by one paragraph per line of value, keeping the first
        ' paragraph's and first run's formatting.
        Friend Shared Sub Fill(ByVal cell As W.TableCell, ByVal value As String)
            Dim first As W.Paragraph = cell.Elements(Of W.Paragraph)().FirstOrDefault()
            Dim pPr As W.ParagraphProperties = If(first Is Nothing, Nothing, first.ParagraphProperties)
            Dim firstRun As W.Run = If(first Is Nothing, Nothing, first.Descendants(Of W.Run)().FirstOrDefault())
            Dim rPr As W.RunProperties = If(firstRun Is Nothing, Nothing, firstRun.RunProperties)
            For Each child As OpenXmlElement In cell.ChildElements.ToList()
                If Not TypeOf child Is W.TableCellProperties Then child.Remove()
            Next
            For Each line As String In value.Replace(vbCrLf, vbCr).Replace(vbLf, vbCr).Split(CChar(vbCr))
                Dim p As New W.Paragraph()
                If pPr IsNot Nothing Then p.AppendChild(pPr.CloneNode(True))
                If line.Length > 0 OrElse rPr IsNot Nothing Then
                    Dim run As New W.Run()
                    If rPr IsNot Nothing Then run.AppendChild(rPr.CloneNode(True))
                    If line.Length > 0 Then run.AppendChild(New W.Text(line) With {.Space = SpaceProcessingModeValues.Preserve})
                    p.AppendChild(run)
                End If
                cell.AppendChild(p)
            Next
        End Sub
    End Class

    ' The text of a table cell, ending as in Word with the end-of-cell mark vbCr & Chr(7).
    Public Class CellRange
        Private ReadOnly m_cell As W.TableCell

        Friend Sub New(ByVal cell As W.TableCell)
            m_cell = cell
        End Sub

        Public Property Text As String
            Get
                Dim parts As New List(Of String)
                For Each p As W.Paragraph In m_cell.Descendants(Of W.Paragraph)()
                    Dim sb As New StringBuilder
                    For Each el As OpenXmlElement In p.Descendants()
                        If TypeOf el Is W.Text Then
                            sb.Append(DirectCast(el, W.Text).Text)
                        ElseIf TypeOf el Is W.TabChar Then
                            sb.Append(vbTab)
                        ElseIf TypeOf el Is W.Break Then
                            sb.Append(Chr(11))
                        End If
                    Next
                    parts.Add(sb.ToString())
                Next
                Return String.Join(vbCr, parts) & vbCr & Chr(7)
            End Get
            Set(ByVal value As String)
                ' Writing back the text read (a ByRef argument copied back) changes nothing; an
                ' end-of-cell mark at the end of the text is not part of the content.
                If If(value, "") = Text Then Return
                Dim content As String = If(value, "")
                If content.EndsWith(vbCr & Chr(7)) Then content = content.Substring(0, content.Length - 2)
                Cell.Fill(m_cell, content)
            End Set
        End Property
    End Class

    ' Writes the smallest PDF that viewers accept: A4 pages of text lines in Courier.
    Friend NotInheritable Class PdfWriter
        Private Sub New()
        End Sub

        Friend Shared Sub Write(ByVal fileName As String, ByVal lines As List(Of String))
            Const perPage As Integer = 60
            Dim pages As New List(Of List(Of String))
            For i As Integer = 0 To System.Math.Max(lines.Count - 1, 0) Step perPage
                pages.Add(lines.Skip(i).Take(perPage).ToList())
            Next
            Dim latin As Encoding = Encoding.GetEncoding(28591)
            Dim objects As New List(Of String)
            ' 1 catalog, 2 page tree, 3 font, then a page and its content per page.
            Dim kids As String = String.Join(" ", Enumerable.Range(0, pages.Count).Select(Function(k) (4 + 2 * k).ToString() & " 0 R"))
            objects.Add("<< /Type /Catalog /Pages 2 0 R >>")
            objects.Add("<< /Type /Pages /Kids [" & kids & "] /Count " & pages.Count & " >>")
            objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>")
            For k As Integer = 0 To pages.Count - 1
                Dim content As New StringBuilder("BT /F1 9 Tf 11 TL 40 800 Td" & vbLf)
                For Each line As String In pages(k)
                    Dim safe As New StringBuilder
                    For Each ch As Char In line
                        If AscW(ch) > 255 OrElse AscW(ch) < 32 Then
                            safe.Append("?"c)
                        ElseIf ch = "("c OrElse ch = ")"c OrElse ch = "\"c Then
                            safe.Append("\"c).Append(ch)
                        Else
                            safe.Append(ch)
                        End If
                    Next
                    content.Append("(" & safe.ToString() & ") Tj T*" & vbLf)
                Next
                content.Append("ET")
                objects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + 2 * k) & " 0 R >>")
                objects.Add("<< /Length " & latin.GetByteCount(content.ToString()) & " >>" & vbLf & "stream" & vbLf & content.ToString() & vbLf & "endstream")
            Next
            Using ms As New MemoryStream()
                Dim offsets As New List(Of Long)
                Dim put = Sub(s As String)
                              Dim b() As Byte = latin.GetBytes(s)
                              ms.Write(b, 0, b.Length)
                          End Sub
                put("%PDF-1.4" & vbLf)
                For i As Integer = 0 To objects.Count - 1
                    offsets.Add(ms.Position)
                    put((i + 1) & " 0 obj" & vbLf & objects(i) & vbLf & "endobj" & vbLf)
                Next
                Dim xref As Long = ms.Position
                put("xref" & vbLf & "0 " & (objects.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each o As Long In offsets
                    put(o.ToString("0000000000") & " 00000 n " & vbLf)
                Next
                put("trailer" & vbLf & "<< /Size " & (objects.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
                File.WriteAllBytes(fileName, ms.ToArray())
            End Using
        End Sub
    End Class

End Namespace

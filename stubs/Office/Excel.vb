' Stands in for Excel automation (ProgId "Excel.Application", created by src through CreateObject and
' driven late-bound). Only the members src calls, doing the work on real .xlsx files with ClosedXML:
' workbooks are added or opened, filled cell by cell and block by block, formatted, saved. There is
' no Excel window: making the application Visible writes each open workbook to its file (a new one
' to a file "КнигаN.xlsx" in the temp folder), which is what the user would be shown.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports ClosedXML.Excel

Namespace ExcelAutomation

    <ProgId("Excel.Application")>
    Public Class Application
        Private ReadOnly m_workbooks As Workbooks
        Private m_visible As Boolean
        Friend Clipboard As Range
        Private Shared s_bookNumber As Integer

        Public Sub New()
            m_workbooks = New Workbooks(Me)
        End Sub

        Public ReadOnly Property Version As String
            Get
                ' Always "16.0" in this stub, whatever is installed; real Excel reports its own
                ' version number here.
                Return "16.0"
            End Get
        End Property

        ''' <summary>
        ''' Nothing in this stub reads this flag, so turning it off changes no behaviour; in Excel
        ''' it suppresses prompts such as the save question on closing.
        ''' </summary>
        Public Property DisplayAlerts As Boolean = True

        ''' <summary>
        ''' Unlike Excel, which only shows its window, setting True here saves every open workbook
        ''' to its file, and an unsaved book gets a new temp-folder file.
        ''' </summary>
        Public Property Visible As Boolean
            Get
                Return m_visible
            End Get
            Set(ByVal value As Boolean)
                m_visible = value
                If value Then
                    For Each wb As Workbook In m_workbooks.Items
                        wb.Show()
                    Next
                End If
            End Set
        End Property

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return m_workbooks
            End Get
        End Property

        Public Property Selection As Range

        ' False (or 0) ends copy mode and forgets the copied range.
        Public Property CutCopyMode As Object
            Get
                Return If(Clipboard Is Nothing, CObj(False), CObj(1))
            End Get
            Set(ByVal value As Object)
                If value Is Nothing OrElse CInt(value) = 0 Then Clipboard = Nothing
            End Set
        End Property

        ' Workbooks still open are closed without saving.
        Public Sub Quit()
            For Each wb As Workbook In m_workbooks.Items.ToList()
                wb.Close(False)
            Next
        End Sub

        ''' <summary>
        ''' Excel numbers unsaved books in memory and writes no file; here the number only picks a
        ''' temp-folder file name that does not exist yet.
        ''' </summary>
        Friend Shared Function NextBookName() As String
            Dim name As String
            Do
                s_bookNumber += 1
                name = Path.Combine(Path.GetTempPath(), "Книга" & s_bookNumber & ".xlsx")
            Loop While File.Exists(name)
            Return name
        End Function
    End Class

    Public Class Workbooks
        Implements IEnumerable
        Private ReadOnly m_app As Application
        Friend ReadOnly Items As New List(Of Workbook)

        Friend Sub New(ByVal app As Application)
            m_app = app
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Object) As Workbook
            Get
                If TypeOf Index Is String Then
                    ' A missing name makes First throw a plain InvalidOperationException here,
                    ' where Excel raises a COM "subscript out of range" error.
                    Return Items.First(Function(w) String.Equals(w.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                End If
                Return Items(CInt(Index) - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            Dim xl As XLWorkbook
            If Template Is Nothing OrElse TypeOf Template Is Reflection.Missing Then
                xl = New XLWorkbook()
                xl.Worksheets.Add("Лист1")
            Else
                xl = New XLWorkbook(CStr(Template))
            End If
            Dim wb As New Workbook(m_app, xl, "")
            Items.Add(wb)
            Return wb
        End Function

        ''' <summary>
        ''' UpdateLinks and ReadOnly are ignored, so a book opened read-only can still be saved over
        ''' its own file, unlike in Excel.
        ''' </summary>
        Public Function Open(ByVal Filename As String, Optional ByVal UpdateLinks As Object = Nothing, Optional ByVal [ReadOnly] As Object = Nothing) As Workbook
            Dim full As String = Path.GetFullPath(Filename)
            Dim wb As New Workbook(m_app, New XLWorkbook(full), full)
            Items.Add(wb)
            Return wb
        End Function

        Friend Sub Remove(ByVal wb As Workbook)
            Items.Remove(wb)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.ToList().GetEnumerator()
        End Function
    End Class

    Public Class Workbook
        Friend ReadOnly App As Application
        Friend ReadOnly Xl As XLWorkbook
        Private m_path As String
        Private ReadOnly m_sheets As Sheets

        Friend Sub New(ByVal app As Application, ByVal xl As XLWorkbook, ByVal path As String)
            Me.App = app
            Me.Xl = xl
            m_path = path
            m_sheets = New Sheets(Me)
        End Sub

        Public ReadOnly Property Application As Application
            Get
                Return App
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                ' An unsaved book is always called "Книга" with no number, while Excel gives each
                ' one its own numbered name.
                Return If(m_path.Length = 0, "Книга", Path.GetFileName(m_path))
            End Get
        End Property

        Public ReadOnly Property FullName As String
            Get
                Return m_path
            End Get
        End Property

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return m_sheets
            End Get
        End Property

        Public Sub Save()
            If m_path.Length = 0 Then m_path = Application.NextBookName()
            Write(m_path)
        End Sub

        ' The file gets the Open XML workbook whatever its extension.
        Public Sub SaveAs(Optional ByVal Filename As Object = Nothing, Optional ByVal FileFormat As Object = Nothing)
            Dim target As String = If(Filename Is Nothing OrElse TypeOf Filename Is Reflection.Missing, m_path, CStr(Filename))
            If target.Length = 0 Then target = Application.NextBookName()
            If Path.GetExtension(target).Length = 0 Then target &= ".xlsx"
            target = Path.GetFullPath(target)
            Write(target)
            m_path = target
        End Sub

        ''' <summary>
        ''' With SaveChanges left out, changes are silently discarded; Excel would ask the user when
        ''' DisplayAlerts is on.
        ''' </summary>
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing, Optional ByVal Filename As Object = Nothing)
            If SaveChanges IsNot Nothing AndAlso Not TypeOf SaveChanges Is Reflection.Missing AndAlso CBool(SaveChanges) Then
                If Filename IsNot Nothing AndAlso Not TypeOf Filename Is Reflection.Missing Then
                    SaveAs(Filename)
                Else
                    Save()
                End If
            End If
            App.Workbooks.Remove(Me)
            Xl.Dispose()
        End Sub

        Friend Sub Show()
            Save()
        End Sub

        Private Sub Write(ByVal target As String)
            Using ms As New MemoryStream()
                Xl.SaveAs(ms)
                File.WriteAllBytes(target, ms.ToArray())
            End Using
        End Sub
    End Class

    Public Class Sheets
        Implements IEnumerable
        Private ReadOnly m_book As Workbook

        Friend Sub New(ByVal book As Workbook)
            m_book = book
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then Return New Worksheet(m_book, m_book.Xl.Worksheet(CStr(Index)))
                Return New Worksheet(m_book, m_book.Xl.Worksheet(CInt(Index)))
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return m_book.Xl.Worksheets.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_book.Xl.Worksheets.Select(Function(w) New Worksheet(m_book, w)).ToList().GetEnumerator()
        End Function
    End Class

    Public Class Worksheet
        Friend ReadOnly Book As Workbook
        Friend ReadOnly Ws As IXLWorksheet

        Friend Sub New(ByVal book As Workbook, ByVal ws As IXLWorksheet)
            Me.Book = book
            Me.Ws = ws
        End Sub

        Public Property Name As String
            Get
                Return Ws.Name
            End Get
            Set(ByVal value As String)
                Ws.Name = value
            End Set
        End Property

        Public Sub Activate()
            Ws.SetTabActive()
        End Sub

        ' Cell1 is an address ("A1", "A1:K1"), a defined name or a Range; with Cell2, the block
        ' spanning both.
        Public ReadOnly Property Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Get
                Dim a As Range = Resolve(Cell1)
                If Cell2 Is Nothing OrElse TypeOf Cell2 Is Reflection.Missing Then Return a
                Dim b As Range = Resolve(Cell2)
                Return New Range(Me, Math.Min(a.R1, b.R1), Math.Min(a.C1, b.C1), Math.Max(a.R2, b.R2), Math.Max(a.C2, b.C2))
            End Get
        End Property

        Public ReadOnly Property Cells(Optional ByVal RowIndex As Object = Nothing, Optional ByVal ColumnIndex As Object = Nothing) As Range
            Get
                Return All().Cells(RowIndex, ColumnIndex)
            End Get
        End Property

        ' Rows(5), Rows("10:13") or all rows.
        Public ReadOnly Property Rows(Optional ByVal Index As Object = Nothing) As Range
            Get
                If Index Is Nothing OrElse TypeOf Index Is Reflection.Missing Then Return New Range(Me, 1, 1, ExcelAutomation.Range.MaxRow, ExcelAutomation.Range.MaxColumn, ExcelAutomation.Range.Whole.Rows)
                Dim parts() As String = CStr(Index).Split(":"c)
                Dim r1 As Integer = CInt(parts(0))
                Dim r2 As Integer = If(parts.Length > 1, CInt(parts(1)), r1)
                Return New Range(Me, Math.Min(r1, r2), 1, Math.Max(r1, r2), ExcelAutomation.Range.MaxColumn, ExcelAutomation.Range.Whole.Rows)
            End Get
        End Property

        ' Columns(2), Columns("B"), Columns("B:D") or all columns.
        Public ReadOnly Property Columns(Optional ByVal Index As Object = Nothing) As Range
            Get
                If Index Is Nothing OrElse TypeOf Index Is Reflection.Missing Then Return New Range(Me, 1, 1, ExcelAutomation.Range.MaxRow, ExcelAutomation.Range.MaxColumn, ExcelAutomation.Range.Whole.Columns)
                Dim c1, c2 As Integer
                If TypeOf Index Is String AndAlso Not IsNumeric(Index) Then
                    Dim parts() As String = CStr(Index).Split(":"c)
                    c1 = XLHelper.GetColumnNumberFromLetter(parts(0))
                    c2 = If(parts.Length > 1, XLHelper.GetColumnNumberFromLetter(parts(1)), c1)
                Else
                    c1 = CInt(Index)
                    c2 = c1
                End If
                Return New Range(Me, 1, Math.Min(c1, c2), ExcelAutomation.Range.MaxRow, Math.Max(c1, c2), ExcelAutomation.Range.Whole.Columns)
            End Get
        End Property

        Friend Function All() As Range
            Return New Range(Me, 1, 1, ExcelAutomation.Range.MaxRow, ExcelAutomation.Range.MaxColumn, ExcelAutomation.Range.Whole.Sheet)
        End Function

        Private Shared ReadOnly s_cell As New Regex("^\$?([A-Za-z]{1,3})\$?(\d+)$")
        Private Shared ReadOnly s_col As New Regex("^\$?([A-Za-z]{1,3})$")
        Private Shared ReadOnly s_row As New Regex("^\$?(\d+)$")

        Private Function Resolve(ByVal cell As Object) As Range
            If TypeOf cell Is Range Then Return DirectCast(cell, Range)
            Dim s As String = CStr(cell).Trim()
            Dim parts() As String = s.Split(":"c)
            If parts.Length = 2 Then
                If s_cell.IsMatch(parts(0)) AndAlso s_cell.IsMatch(parts(1)) Then
                    Dim a As Range = Resolve(parts(0)), b As Range = Resolve(parts(1))
                    Return New Range(Me, Math.Min(a.R1, b.R1), Math.Min(a.C1, b.C1), Math.Max(a.R2, b.R2), Math.Max(a.C2, b.C2))
                End If
                If s_col.IsMatch(parts(0)) AndAlso s_col.IsMatch(parts(1)) Then Return Columns(s)
                If s_row.IsMatch(parts(0)) AndAlso s_row.IsMatch(parts(1)) Then Return Rows(s)
            End If
            Dim m As Match = s_cell.Match(s)
            If m.Success Then
                Dim r As Integer = CInt(m.Groups(2).Value)
                Dim c As Integer = XLHelper.GetColumnNumberFromLetter(m.Groups(1).Value)
                Return New Range(Me, r, c, r, c)
            End If
            ' A defined name: the sheet's own first, then the workbook's.
            Dim named As IXLNamedRange = Nothing
            If Ws.NamedRanges.Contains(s) Then
                named = Ws.NamedRanges.NamedRange(s)
            ElseIf Book.Xl.NamedRanges.Contains(s) Then
                named = Book.Xl.NamedRanges.NamedRange(s)
            End If
            If named Is Nothing OrElse Not named.Ranges.Any() Then
                Throw New COMException("Ошибка в имени диапазона: " & s, &H800A03EC)
            End If
            Dim addr As IXLRangeAddress = named.Ranges.First().RangeAddress
            Return New Range(Me, addr.FirstAddress.RowNumber, addr.FirstAddress.ColumnNumber, addr.LastAddress.RowNumber, addr.LastAddress.ColumnNumber)
        End Function
    End Class

    Public Class Range
        Friend Const MaxRow As Integer = 1048576
        Friend Const MaxColumn As Integer = 16384

        Friend Enum Whole
            None
            Rows
            Columns
            Sheet
        End Enum

        Friend ReadOnly Sheet As Worksheet
        Friend ReadOnly R1, C1, R2, C2 As Integer
        Friend ReadOnly Kind As Whole

        Friend Sub New(ByVal sheet As Worksheet, ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer, Optional ByVal kind As Whole = Whole.None)
            Me.Sheet = sheet
            Me.R1 = r1
            Me.C1 = c1
            Me.R2 = r2
            Me.C2 = c2
            Me.Kind = kind
        End Sub

        Private ReadOnly Property Ws As IXLWorksheet
            Get
                Return Sheet.Ws
            End Get
        End Property

        Private ReadOnly Property App As Application
            Get
                Return Sheet.Book.App
            End Get
        End Property

        ' Whole rows or columns are cut down to the used part of the sheet where cells are visited.
        Private Function UsedLastRow() As Integer
            If Kind = Whole.None OrElse Kind = Whole.Rows Then Return R2
            Dim used As IXLCell = Ws.LastCellUsed(XLCellsUsedOptions.All)
            Return Math.Min(R2, If(used Is Nothing, R1, used.Address.RowNumber))
        End Function

        Private Function UsedLastColumn() As Integer
            If Kind = Whole.None OrElse Kind = Whole.Columns Then Return C2
            Dim used As IXLCell = Ws.LastCellUsed(XLCellsUsedOptions.All)
            Return Math.Min(C2, If(used Is Nothing, C1, used.Address.ColumnNumber))
        End Function

        Private Function XlRange() As IXLRange
            Return Ws.Range(R1, C1, UsedLastRow(), UsedLastColumn())
        End Function

        ' The style of whole rows or columns is set on the rows or columns themselves.
        Private Function Style() As IXLStyle
            Select Case Kind
                Case Whole.Rows : Return Ws.Rows(R1, R2).Style
                Case Whole.Columns : Return Ws.Columns(C1, C2).Style
                Case Whole.Sheet : Return Ws.Style
                Case Else : Return Ws.Range(R1, C1, R2, C2).Style
            End Select
        End Function

        Private Function FirstStyle() As IXLStyle
            Return Ws.Cell(R1, C1).Style
        End Function

        Public ReadOnly Property Row As Integer
            Get
                Return R1
            End Get
        End Property

        Public ReadOnly Property Column As Integer
            Get
                Return C1
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return (R2 - R1 + 1) * (C2 - C1 + 1)
            End Get
        End Property

        ' One cell gives its value; a block gives a 1-based two-dimensional array. Setting a
        ' two-dimensional array fills the block from its top left cell; any other value goes to
        ' every cell.
        Public Property Value As Object
            Get
                If R1 = R2 AndAlso C1 = C2 Then Return CellValue(Ws.Cell(R1, C1))
                Dim lr As Integer = UsedLastRow(), lc As Integer = UsedLastColumn()
                Dim arr(,) As Object = CType(Array.CreateInstance(GetType(Object), New Integer() {lr - R1 + 1, lc - C1 + 1}, New Integer() {1, 1}), Object(,))
                For r As Integer = R1 To lr
                    For c As Integer = C1 To lc
                        arr(r - R1 + 1, c - C1 + 1) = CellValue(Ws.Cell(r, c))
                    Next
                Next
                Return arr
            End Get
            Set(ByVal value As Object)
                Dim a As Array = TryCast(value, Array)
                If a IsNot Nothing AndAlso a.Rank = 2 Then
                    Dim rows As Integer = Math.Min(R2 - R1 + 1, a.GetLength(0))
                    Dim cols As Integer = Math.Min(C2 - C1 + 1, a.GetLength(1))
                    For i As Integer = 0 To rows - 1
                        For j As Integer = 0 To cols - 1
                            SetCell(Ws.Cell(R1 + i, C1 + j), a.GetValue(a.GetLowerBound(0) + i, a.GetLowerBound(1) + j))
                        Next
                    Next
                ElseIf a IsNot Nothing AndAlso a.Rank = 1 Then
                    Dim cols As Integer = Math.Min(C2 - C1 + 1, a.Length)
                    For r As Integer = R1 To UsedLastRow()
                        For j As Integer = 0 To cols - 1
                            SetCell(Ws.Cell(r, C1 + j), a.GetValue(a.GetLowerBound(0) + j))
                        Next
                    Next
                Else
                    For r As Integer = R1 To UsedLastRow()
                        For c As Integer = C1 To UsedLastColumn()
                            SetCell(Ws.Cell(r, c), value)
                        Next
                    Next
                End If
            End Set
        End Property

        ''' <summary>
        ''' Only the first cell is read here; for several cells Excel returns Null unless all of
        ''' their texts agree.
        ''' </summary>
        Public ReadOnly Property Text As String
            Get
                Return Ws.Cell(R1, C1).GetFormattedString()
            End Get
        End Property

        Private Shared Function CellValue(ByVal cell As IXLCell) As Object
            If cell.IsEmpty() Then Return Nothing
            Return cell.Value
        End Function

        Private Shared Sub SetCell(ByVal cell As IXLCell, ByVal v As Object)
            If v Is Nothing OrElse TypeOf v Is DBNull Then
                cell.Clear(XLClearOptions.Contents)
            ElseIf TypeOf v Is String AndAlso cell.Style.NumberFormat.Format = "@" Then
                cell.SetValue(Of String)(CStr(v))
                cell.DataType = XLDataType.Text
            ElseIf TypeOf v Is Decimal Then
                cell.Value = CDbl(v)
            Else
                cell.Value = v
            End If
        End Sub

        ''' <summary>
        ''' The getter reads only the top left cell; Excel returns Null when the cells' formats
        ''' differ.
        ''' </summary>
        Public Property NumberFormat As Object
            Get
                Return FirstStyle().NumberFormat.Format
            End Get
            Set(ByVal value As Object)
                Style().NumberFormat.Format = CStr(value)
            End Set
        End Property

        ''' <summary>
        ''' The getter returns the ClosedXML enum value, not Excel's integer constant (such as
        ''' -4108), so comparing it with those constants fails.
        ''' </summary>
        Public Property HorizontalAlignment As Object
            Get
                Return FirstStyle().Alignment.Horizontal
            End Get
            Set(ByVal value As Object)
                Style().Alignment.Horizontal = HAlign(CInt(value))
            End Set
        End Property

        Public Property VerticalAlignment As Object
            Get
                Return FirstStyle().Alignment.Vertical
            End Get
            Set(ByVal value As Object)
                Style().Alignment.Vertical = VAlign(CInt(value))
            End Set
        End Property

        ''' <summary>
        ''' Unknown codes quietly become General here instead of raising an error.
        ''' </summary>
        Private Shared Function HAlign(ByVal v As Integer) As XLAlignmentHorizontalValues
            Select Case v
                Case 2, -4131 : Return XLAlignmentHorizontalValues.Left
                Case 3, -4108 : Return XLAlignmentHorizontalValues.Center
                Case 4, -4152 : Return XLAlignmentHorizontalValues.Right
                Case 5 : Return XLAlignmentHorizontalValues.Fill
                Case -4130 : Return XLAlignmentHorizontalValues.Justify
                Case 7 : Return XLAlignmentHorizontalValues.CenterContinuous
                Case -4117 : Return XLAlignmentHorizontalValues.Distributed
                Case Else : Return XLAlignmentHorizontalValues.General
            End Select
        End Function

        Private Shared Function VAlign(ByVal v As Integer) As XLAlignmentVerticalValues
            Select Case v
                Case -4160 : Return XLAlignmentVerticalValues.Top
                Case -4108 : Return XLAlignmentVerticalValues.Center
                Case -4130 : Return XLAlignmentVerticalValues.Justify
                Case -4117 : Return XLAlignmentVerticalValues.Distributed
                Case Else : Return XLAlignmentVerticalValues.Bottom
            End Select
        End Function

        ''' <summary>
        ''' The getter gives the first column's width only; Excel returns Null when the widths
        ''' differ.
        ''' </summary>
        Public Property ColumnWidth As Object
            Get
                Return Ws.Column(C1).Width
            End Get
            Set(ByVal value As Object)
                For c As Integer = C1 To UsedLastColumn()
                    Ws.Column(c).Width = CDbl(value)
                Next
            End Set
        End Property

        Public Property WrapText As Object
            Get
                Return FirstStyle().Alignment.WrapText
            End Get
            Set(ByVal value As Object)
                Style().Alignment.WrapText = CBool(value)
            End Set
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        Friend Function FontStyle() As IXLFont
            Return Style().Font
        End Function

        Friend Function FirstFont() As IXLFont
            Return FirstStyle().Font
        End Function

        ' Borders(7..12) is one edge or the inside lines; Borders alone is all of them.
        Public ReadOnly Property Borders(Optional ByVal Index As Object = Nothing) As Border
            Get
                Return New Border(Me, If(Index Is Nothing OrElse TypeOf Index Is Reflection.Missing, 0, CInt(Index)))
            End Get
        End Property

        Friend Sub SetBorder(ByVal index As Integer, ByVal style As XLBorderStyleValues, ByVal color As XLColor)
            Dim lr As Integer = UsedLastRow(), lc As Integer = UsedLastColumn()
            ' Only edges 7 to 10 are drawn; the diagonal indexes 5 and 6, which Excel supports,
            ' are ignored here.
            Dim apply = Sub(rng As IXLRange, side As Integer)
                            Dim b As IXLBorder = rng.Style.Border
                            Select Case side
                                Case 7
                                    b.LeftBorder = style
                                    If color IsNot Nothing Then b.LeftBorderColor = color
                                Case 8
                                    b.TopBorder = style
                                    If color IsNot Nothing Then b.TopBorderColor = color
                                Case 9
                                    b.BottomBorder = style
                                    If color IsNot Nothing Then b.BottomBorderColor = color
                                Case 10
                                    b.RightBorder = style
                                    If color IsNot Nothing Then b.RightBorderColor = color
                            End Select
                        End Sub
            Dim sides As Integer() = If(index = 0, New Integer() {7, 8, 9, 10, 11, 12}, New Integer() {index})
            For Each side As Integer In sides
                Select Case side
                    Case 7 : apply(Ws.Range(R1, C1, lr, C1), 7)
                    Case 8 : apply(Ws.Range(R1, C1, R1, lc), 8)
                    Case 9 : apply(Ws.Range(lr, C1, lr, lc), 9)
                    Case 10 : apply(Ws.Range(R1, lc, lr, lc), 10)
                    ' Inside vertical lines are drawn as right edges of every column but the last,
                    ' and inside horizontal lines as bottom edges of every row but the last.
                    Case 11 : If lc > C1 Then apply(Ws.Range(R1, C1, lr, lc - 1), 10)
                    Case 12 : If lr > R1 Then apply(Ws.Range(R1, C1, lr - 1, lc), 9)
                End Select
            Next
        End Sub

        Public Function Resize(Optional ByVal RowSize As Object = Nothing, Optional ByVal ColumnSize As Object = Nothing) As Range
            Dim rows As Integer = If(RowSize Is Nothing OrElse TypeOf RowSize Is Reflection.Missing, R2 - R1 + 1, CInt(RowSize))
            Dim cols As Integer = If(ColumnSize Is Nothing OrElse TypeOf ColumnSize Is Reflection.Missing, C2 - C1 + 1, CInt(ColumnSize))
            Return New Range(Sheet, R1, C1, R1 + rows - 1, C1 + cols - 1)
        End Function

        ' Cells(r, c) counts from the range's top left cell; Cells(n) runs along the rows.
        Public ReadOnly Property Cells(Optional ByVal RowIndex As Object = Nothing, Optional ByVal ColumnIndex As Object = Nothing) As Range
            Get
                If RowIndex Is Nothing OrElse TypeOf RowIndex Is Reflection.Missing Then Return Me
                Dim r, c As Integer
                If ColumnIndex Is Nothing OrElse TypeOf ColumnIndex Is Reflection.Missing Then
                    Dim width As Integer = C2 - C1 + 1
                    Dim n As Integer = CInt(RowIndex) - 1
                    r = R1 + n \ width
                    c = C1 + n Mod width
                Else
                    r = R1 + CInt(RowIndex) - 1
                    c = C1 + CInt(ColumnIndex) - 1
                End If
                Return New Range(Sheet, r, c, r, c)
            End Get
        End Property

        Public ReadOnly Property Rows(Optional ByVal Index As Object = Nothing) As Range
            Get
                If Index Is Nothing OrElse TypeOf Index Is Reflection.Missing Then Return Me
                Dim r As Integer = R1 + CInt(Index) - 1
                Return New Range(Sheet, r, C1, r, C2, If(Kind = Whole.Columns OrElse Kind = Whole.Sheet, Whole.Rows, Kind))
            End Get
        End Property

        Public ReadOnly Property Columns(Optional ByVal Index As Object = Nothing) As Range
            Get
                If Index Is Nothing OrElse TypeOf Index Is Reflection.Missing Then Return Me
                Dim c As Integer = C1 + CInt(Index) - 1
                Return New Range(Sheet, R1, c, R2, c, If(Kind = Whole.Rows OrElse Kind = Whole.Sheet, Whole.Columns, Kind))
            End Get
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(Sheet, 1, C1, MaxRow, C2, Whole.Columns)
            End Get
        End Property

        Public ReadOnly Property EntireRow As Range
            Get
                Return New Range(Sheet, R1, 1, R2, MaxColumn, Whole.Rows)
            End Get
        End Property

        ' Columns are fitted to the cells of the range (to the whole column for whole columns).
        Public Sub AutoFit()
            Select Case Kind
                Case Whole.Rows : Ws.Rows(R1, R2).AdjustToContents()
                Case Whole.Columns, Whole.Sheet : Ws.Columns(C1, UsedLastColumn()).AdjustToContents()
                Case Else
                    For c As Integer = C1 To C2
                        Ws.Column(c).AdjustToContents(R1, R2)
                    Next
            End Select
        End Sub

        ''' <summary>
        ''' Only the application's Selection is recorded; unlike Excel, selecting a cell on a sheet
        ''' that is not active does not fail.
        ''' </summary>
        Public Sub [Select]()
            App.Selection = Me
        End Sub

        Public Sub Activate()
            App.Selection = Me
        End Sub

        ''' <summary>
        ''' Without a destination, nothing reaches the system clipboard; the range is just
        ''' remembered for the next PasteSpecial or Insert.
        ''' </summary>
        Public Sub Copy(Optional ByVal Destination As Object = Nothing)
            If Destination Is Nothing OrElse TypeOf Destination Is Reflection.Missing Then
                App.Clipboard = Me
            Else
                Dim d As Range = DirectCast(Destination, Range)
                XlRange().CopyTo(d.Ws.Cell(d.R1, d.C1))
            End If
        End Sub

        ' Paste -4122 (formats), -4163 (values) or -4104 (all, the default) of the copied range,
        ' repeated over this range.
        Public Sub PasteSpecial(Optional ByVal Paste As Object = Nothing, Optional ByVal Operation As Object = Nothing, Optional ByVal SkipBlanks As Object = Nothing, Optional ByVal Transpose As Object = Nothing)
            ' Operation, SkipBlanks and Transpose are accepted but ignored, and any Paste code
            ' other than -4122 or -4163 copies everything, unlike Excel. A source of 2 rows pasted
            ' over 5 rows uses source rows 1, 2, 1, 2, 1 through the modulo.
            Dim src As Range = App.Clipboard
            If src Is Nothing Then Throw New COMException("Нет скопированных данных.", &H800A03EC)
            Dim what As Integer = If(Paste Is Nothing OrElse TypeOf Paste Is Reflection.Missing, -4104, CInt(Paste))
            Dim sr As Integer = src.UsedLastRow() - src.R1 + 1, sc As Integer = src.UsedLastColumn() - src.C1 + 1
            For r As Integer = R1 To UsedLastRow()
                For c As Integer = C1 To UsedLastColumn()
                    Dim from As IXLCell = src.Ws.Cell(src.R1 + (r - R1) Mod sr, src.C1 + (c - C1) Mod sc)
                    Dim target As IXLCell = Ws.Cell(r, c)
                    If what = -4122 Then
                        target.Style = from.Style
                    ElseIf what = -4163 Then
                        SetCell(target, CellValue(from))
                    Else
                        target.CopyFrom(from)
                    End If
                Next
            Next
        End Sub

        ' Whole rows or columns are inserted before this range; with rows or columns copied they
        ' are filled with copies of them. Cells are shifted down (-4121) or right (-4161).
        Public Sub Insert(Optional ByVal Shift As Object = Nothing, Optional ByVal CopyOrigin As Object = Nothing)
            Dim clip As Range = App.Clipboard
            If Kind = Whole.Rows Then
                Dim n As Integer = R2 - R1 + 1
                Ws.Row(R1).InsertRowsAbove(n)
                If clip IsNot Nothing AndAlso clip.Kind = Whole.Rows AndAlso clip.Ws Is Ws Then
                    ' If the copied rows lie at or below the insertion point, the new rows pushed
                    ' them down by n, so their numbers are moved by n. For example, copied row 10
                    ' with 2 rows inserted at row 5 is read from row 12.
                    Dim first As Integer = clip.R1 + If(clip.R1 >= R1, n, 0)
                    Dim count As Integer = clip.R2 - clip.R1 + 1
                    Dim used As IXLCell = Ws.LastCellUsed(XLCellsUsedOptions.All)
                    Dim lc As Integer = If(used Is Nothing, 1, used.Address.ColumnNumber)
                    For k As Integer = 0 To n - 1
                        Dim from As Integer = first + k Mod count
                        Ws.Range(from, 1, from, lc).CopyTo(Ws.Cell(R1 + k, 1))
                        Ws.Row(R1 + k).Height = Ws.Row(from).Height
                    Next
                    App.Clipboard = Nothing
                End If
            ElseIf Kind = Whole.Columns Then
                Dim n As Integer = C2 - C1 + 1
                Ws.Column(C1).InsertColumnsBefore(n)
                If clip IsNot Nothing AndAlso clip.Kind = Whole.Columns AndAlso clip.Ws Is Ws Then
                    Dim first As Integer = clip.C1 + If(clip.C1 >= C1, n, 0)
                    Dim count As Integer = clip.C2 - clip.C1 + 1
                    Dim used As IXLCell = Ws.LastCellUsed(XLCellsUsedOptions.All)
                    Dim lr As Integer = If(used Is Nothing, 1, used.Address.RowNumber)
                    For k As Integer = 0 To n - 1
                        Dim from As Integer = first + k Mod count
                        Ws.Range(1, from, lr, from).CopyTo(Ws.Cell(1, C1 + k))
                        Ws.Column(C1 + k).Width = Ws.Column(from).Width
                    Next
                    App.Clipboard = Nothing
                End If
            ElseIf Shift IsNot Nothing AndAlso Not TypeOf Shift Is Reflection.Missing AndAlso CInt(Shift) = -4161 Then
                Ws.Range(R1, C1, R2, C2).InsertColumnsBefore(C2 - C1 + 1)
            Else
                Ws.Range(R1, C1, R2, C2).InsertRowsAbove(R2 - R1 + 1)
            End If
        End Sub

        ' Whole rows or columns are removed; cells shift up, or left with -4159.
        Public Sub Delete(Optional ByVal Shift As Object = Nothing)
            Select Case Kind
                Case Whole.Columns : Ws.Columns(C1, C2).Delete()
                Case Whole.Rows : Ws.Rows(R1, R2).Delete()
                Case Else
                    ' With Shift left out cells always move up here, while Excel picks the
                    ' direction from the range's shape.
                    Dim left As Boolean = Shift IsNot Nothing AndAlso Not TypeOf Shift Is Reflection.Missing AndAlso CInt(Shift) = -4159
                    Ws.Range(R1, C1, R2, C2).Delete(If(left, XLShiftDeletedCells.ShiftCellsLeft, XLShiftDeletedCells.ShiftCellsUp))
            End Select
        End Sub

        Public Sub ClearContents()
            XlRange().Clear(XLClearOptions.Contents)
        End Sub
    End Class

    Public Class Font
        Private ReadOnly m_range As Range

        Friend Sub New(ByVal range As Range)
            m_range = range
        End Sub

        Public Property Bold As Object
            Get
                Return m_range.FirstFont().Bold
            End Get
            Set(ByVal value As Object)
                m_range.FontStyle().Bold = CBool(value)
            End Set
        End Property

        Public Property Italic As Object
            Get
                Return m_range.FirstFont().Italic
            End Get
            Set(ByVal value As Object)
                m_range.FontStyle().Italic = CBool(value)
            End Set
        End Property
    End Class

    ' One edge (or all lines) of a range. LineStyle and Weight together give the line drawn.
    Public Class Border
        Private ReadOnly m_range As Range
        Private ReadOnly m_index As Integer
        ''' <summary>
        ''' These defaults match Excel's continuous thin line, so setting only ColorIndex still
        ''' draws a thin line here.
        ''' </summary>
        Private m_lineStyle As Integer = 1
        Private m_weight As Integer = 2
        Private m_color As XLColor

        Friend Sub New(ByVal range As Range, ByVal index As Integer)
            m_range = range
            m_index = index
        End Sub

        Public Property LineStyle As Object
            Get
                Return m_lineStyle
            End Get
            Set(ByVal value As Object)
                m_lineStyle = CInt(value)
                Apply()
            End Set
        End Property

        Public Property Weight As Object
            Get
                Return m_weight
            End Get
            Set(ByVal value As Object)
                m_weight = CInt(value)
                Apply()
            End Set
        End Property

        ' -4105 (automatic) is the default colour; other values are palette indexes.
        Public Property ColorIndex As Object
            Get
                Return If(m_color Is Nothing, -4105, m_color.Indexed)
            End Get
            Set(ByVal value As Object)
                Dim i As Integer = CInt(value)
                ' Both -4105 (automatic) and -4142 map to black, but the getter still reports
                ' -4105 only while no colour has been set.
                m_color = If(i = -4105 OrElse i = -4142, XLColor.Black, XLColor.FromIndex(i))
                Apply()
            End Set
        End Property

        ' Shading of the colour: accepted, the palette colour is kept.
        Public Property TintAndShade As Object = 0

        Private Sub Apply()
            m_range.SetBorder(m_index, LineKind(), m_color)
        End Sub

        Private Function LineKind() As XLBorderStyleValues
            Select Case m_lineStyle
                Case -4142 : Return XLBorderStyleValues.None
                Case -4115 : Return If(m_weight = -4138, XLBorderStyleValues.MediumDashed, XLBorderStyleValues.Dashed)
                Case 4 : Return If(m_weight = -4138, XLBorderStyleValues.MediumDashDot, XLBorderStyleValues.DashDot)
                Case 5 : Return If(m_weight = -4138, XLBorderStyleValues.MediumDashDotDot, XLBorderStyleValues.DashDotDot)
                Case -4118 : Return XLBorderStyleValues.Dotted
                Case -4119 : Return XLBorderStyleValues.Double
                Case 13 : Return XLBorderStyleValues.SlantDashDot
                Case Else
                    Select Case m_weight
                        Case 1 : Return XLBorderStyleValues.Hair
                        Case -4138 : Return XLBorderStyleValues.Medium
                        Case 4 : Return XLBorderStyleValues.Thick
                        Case Else : Return XLBorderStyleValues.Thin
                    End Select
            End Select
        End Function
    End Class

End Namespace

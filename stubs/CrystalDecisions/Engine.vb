' Stands in for Crystal Reports (CrystalDecisions.CrystalReports.Engine). No layout (.rpt) is read
' and nothing is laid out: a report keeps what the program hands it (data, parameter values, formula
' texts, subreports, print options, selection formula) and shows, prints or exports that content
' plainly (ReportOutput.vb). Sections, parameter fields and report objects that the missing layout
' would define are made when the program first asks for them; the subreports a typed report class
' names (ReportClass.SubreportNames) stand in its Subreports from the start.
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private ReadOnly _name As String
        Private ReadOnly _tables As New List(Of DataTable)
        Private ReadOnly _dataDefinition As New DataDefinition()
        Private ReadOnly _reportDefinition As ReportDefinition
        Private ReadOnly _subreports As New Subreports()
        Private ReadOnly _printOptions As New PrintOptions()

        Public Sub New()
            _reportDefinition = New ReportDefinition(Me)
        End Sub

        Friend Sub New(name As String)
            Me.New()
            _name = name
        End Sub

        ''' <summary>A subreport's own name; a main report is named after its class.</summary>
        Public ReadOnly Property Name As String
            Get
                Return If(_name, Me.GetType().Name)
            End Get
        End Property

        Public ReadOnly Property DataDefinition As DataDefinition
            Get
                Return _dataDefinition
            End Get
        End Property

        Public ReadOnly Property ReportDefinition As ReportDefinition
            Get
                Return _reportDefinition
            End Get
        End Property

        Public ReadOnly Property Subreports As Subreports
            Get
                Return _subreports
            End Get
        End Property

        Public ReadOnly Property PrintOptions As PrintOptions
            Get
                Return _printOptions
            End Get
        End Property

        ''' <summary>Kept and shown with the data; the data handed in is not filtered by it.</summary>
        Public Property RecordSelectionFormula As String = ""

        ''' <summary>The tables handed in through SetDataSource, in the order they came.</summary>
        Friend ReadOnly Property Tables As IList(Of DataTable)
            Get
                Return _tables
            End Get
        End Property

        ''' <summary>
        ''' Takes a copy of the data: a DataSet replaces all tables, a DataTable replaces the table of
        ''' its name, a list of objects becomes one table of their public properties.
        ''' </summary>
        Public Sub SetDataSource(dataSource As Object)
            If TypeOf dataSource Is DataSet Then
                _tables.Clear()
                For Each t As DataTable In CType(dataSource, DataSet).Tables
                    _tables.Add(t.Copy())
                Next
            ElseIf TypeOf dataSource Is DataTable Then
                PutTable(CType(dataSource, DataTable).Copy())
            ElseIf TypeOf dataSource Is DataView Then
                PutTable(CType(dataSource, DataView).ToTable())
            ElseIf TypeOf dataSource Is IEnumerable Then
                PutTable(TableOf(CType(dataSource, IEnumerable)))
            Else
                Throw New ArgumentException("Unsupported data source: " & If(dataSource Is Nothing, "Nothing", dataSource.GetType().FullName))
            End If
        End Sub

        Private Sub PutTable(table As DataTable)
            _tables.RemoveAll(Function(t) String.Equals(t.TableName, table.TableName, StringComparison.OrdinalIgnoreCase))
            _tables.Add(table)
        End Sub

        Private Shared Function TableOf(items As IEnumerable) As DataTable
            Dim table As New DataTable("Table")
            Dim props As Reflection.PropertyInfo() = Nothing
            For Each item As Object In items
                If props Is Nothing Then
                    props = item.GetType().GetProperties().Where(Function(p) p.CanRead AndAlso p.GetIndexParameters().Length = 0).ToArray()
                    For Each p In props
                        table.Columns.Add(p.Name, If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType))
                    Next
                End If
                table.Rows.Add(props.Select(Function(p) If(p.GetValue(item, Nothing), DBNull.Value)).ToArray())
            Next
            Return table
        End Function

        Public Sub SetParameterValue(name As String, val As Object)
            _dataDefinition.ParameterFields(name).SetValue(val)
        End Sub

        Public Sub SetParameterValue(name As String, val As Object, subreport As String)
            OpenSubreport(subreport).SetParameterValue(name, val)
        End Sub

        ''' <summary>The subreport of that name, made on first use when the layout is missing.</summary>
        Public Function OpenSubreport(subreportName As String) As ReportDocument
            Return _subreports.GetOrAdd(subreportName)
        End Function

        Public Sub ExportToDisk(formatType As ExportFormatType, fileName As String)
            ReportOutput.Export(Me, formatType, fileName)
        End Sub

        Public Sub PrintToPrinter(nCopies As Integer, collated As Boolean, startPageN As Integer, endPageN As Integer)
            ReportOutput.Print(Me, nCopies, collated, startPageN, endPageN)
        End Sub
    End Class

    ''' <summary>Base of the program's typed report classes, which name their embedded layout.</summary>
    Public Class ReportClass
        Inherits ReportDocument

        ''' <summary>
        ''' A typed class reaches its layout's parameter fields by position through its
        ''' Parameter_NAME properties: those fields take the NAME, as the layout would give them.
        ''' </summary>
        Public Sub New()
            For Each p In Me.GetType().GetProperties()
                If p.Name.StartsWith("Parameter_") AndAlso GetType(IParameterField).IsAssignableFrom(p.PropertyType) AndAlso p.GetIndexParameters().Length = 0 Then
                    Dim field = TryCast(p.GetValue(Me, Nothing), ParameterFieldDefinition)
                    If field IsNot Nothing AndAlso field.Name.Length = 0 Then field.Name = p.Name.Substring("Parameter_".Length)
                End If
            Next
            For Each subreport As String In SubreportNames
                OpenSubreport(subreport)
            Next
        End Sub

        ''' <summary>
        ''' The subreports its layout holds, by name (the missing .rpt would give them): a typed class whose
        ''' callers look its subreports up in Subreports names them here, and they stand there from the start.
        ''' </summary>
        Protected Overridable ReadOnly Property SubreportNames As String()
            Get
                Return New String() {}
            End Get
        End Property

        Public Overridable Property ResourceName As String = ""
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String = ""
    End Class

    Public Class Subreports
        Implements IEnumerable(Of ReportDocument)

        Private ReadOnly _items As New List(Of ReportDocument)

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Friend Function GetOrAdd(name As String) As ReportDocument
            Dim found = _items.FirstOrDefault(Function(r) String.Equals(r.Name, name, StringComparison.OrdinalIgnoreCase))
            If found Is Nothing Then
                found = New ReportDocument(name)
                _items.Add(found)
            End If
            Return found
        End Function

        Public Function GetEnumerator() As IEnumerator(Of ReportDocument) Implements IEnumerable(Of ReportDocument).GetEnumerator
            Return _items.ToList().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class PrintOptions
        Public Property PrinterDuplex As PrinterDuplex = PrinterDuplex.Default
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New ParameterFieldDefinitions()
        Public ReadOnly Property FormulaFields As New FormulaFieldDefinitions()
    End Class

    Public Class ParameterFieldDefinition
        Implements IParameterField

        Private ReadOnly _values As New ParameterValues()

        Friend Sub New(name As String)
            Me.Name = name
        End Sub

        Private _name As String

        Public Property Name As String Implements IParameterField.Name
            Get
                Return _name
            End Get
            Friend Set(value As String)
                _name = value
            End Set
        End Property

        Public ReadOnly Property CurrentValues As ParameterValues
            Get
                Return _values
            End Get
        End Property

        ''' <summary>Copies the values: the program reuses one value object for every field.</summary>
        Public Sub ApplyCurrentValues(values As ParameterValues)
            _values.Clear()
            For Each v As ParameterValue In values
                _values.Add(v.Copy())
            Next
        End Sub

        Friend Sub SetValue(val As Object)
            _values.Clear()
            If TypeOf val Is ParameterValue Then
                _values.Add(CType(val, ParameterValue).Copy())
            Else
                _values.Add(New ParameterDiscreteValue With {.Value = val})
            End If
        End Sub
    End Class

    Public Class ParameterFieldDefinitions
        Implements IEnumerable(Of ParameterFieldDefinition)

        Private ReadOnly _items As New List(Of ParameterFieldDefinition)

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        ''' <summary>By position, as the typed report classes ask; a position past the end makes unnamed fields.</summary>
        Default Public ReadOnly Property Item(index As Integer) As ParameterFieldDefinition
            Get
                While _items.Count <= index
                    _items.Add(New ParameterFieldDefinition(""))
                End While
                Return _items(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As ParameterFieldDefinition
            Get
                Dim found = _items.FirstOrDefault(Function(p) String.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase))
                If found Is Nothing Then
                    found = New ParameterFieldDefinition(name)
                    _items.Add(found)
                End If
                Return found
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of ParameterFieldDefinition) Implements IEnumerable(Of ParameterFieldDefinition).GetEnumerator
            Return _items.ToList().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class FormulaFieldDefinition
        Friend Sub New(name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String
        Public Property Text As String = ""
    End Class

    Public Class FormulaFieldDefinitions
        Implements IEnumerable(Of FormulaFieldDefinition)

        Private ReadOnly _items As New List(Of FormulaFieldDefinition)

        Default Public ReadOnly Property Item(name As String) As FormulaFieldDefinition
            Get
                Dim found = _items.FirstOrDefault(Function(f) String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase))
                If found Is Nothing Then
                    found = New FormulaFieldDefinition(name)
                    _items.Add(found)
                End If
                Return found
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of FormulaFieldDefinition) Implements IEnumerable(Of FormulaFieldDefinition).GetEnumerator
            Return _items.ToList().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class ReportDefinition
        Private ReadOnly _sections As Sections
        Private ReadOnly _reportObjects As ReportObjects

        Friend Sub New(report As ReportDocument)
            _reportObjects = New ReportObjects(report)
            _sections = New Sections(_reportObjects)
        End Sub

        Public ReadOnly Property Sections As Sections
            Get
                Return _sections
            End Get
        End Property

        Public ReadOnly Property ReportObjects As ReportObjects
            Get
                Return _reportObjects
            End Get
        End Property
    End Class

    Public Class Sections
        Private ReadOnly _items As New List(Of Section)
        Private ReadOnly _reportObjects As ReportObjects

        Friend Sub New(reportObjects As ReportObjects)
            _reportObjects = reportObjects
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Section
            Get
                While _items.Count <= index
                    _items.Add(New Section(_reportObjects))
                End While
                Return _items(index)
            End Get
        End Property
    End Class

    Public Class Section
        Private ReadOnly _reportObjects As ReportObjects

        Friend Sub New(reportObjects As ReportObjects)
            _reportObjects = reportObjects
        End Sub

        Public ReadOnly Property SectionFormat As New SectionFormat()

        ''' <summary>Objects are looked up across the report: without a layout no section owns any.</summary>
        Public ReadOnly Property ReportObjects As ReportObjects
            Get
                Return _reportObjects
            End Get
        End Property
    End Class

    Public Class SectionFormat
        Public Property EnableSuppress As Boolean
    End Class

    Public Class ReportObjects
        Private ReadOnly _report As ReportDocument
        Private ReadOnly _items As New Dictionary(Of String, ReportObject)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(report As ReportDocument)
            _report = report
        End Sub

        ''' <summary>Made on first use; a name starting with "Subreport" is a subreport object.</summary>
        Default Public ReadOnly Property Item(name As String) As ReportObject
            Get
                Dim found As ReportObject = Nothing
                If Not _items.TryGetValue(name, found) Then
                    If name.StartsWith("Subreport", StringComparison.OrdinalIgnoreCase) Then
                        found = New SubreportObject(name, _report)
                    Else
                        found = New ReportObject(name, _report)
                    End If
                    _items.Add(name, found)
                End If
                Return found
            End Get
        End Property
    End Class

    Public Class ReportObject
        Private ReadOnly _report As ReportDocument

        Friend Sub New(name As String, report As ReportDocument)
            Me.Name = name
            _report = report
        End Sub

        Public ReadOnly Property Name As String
        Public ReadOnly Property ObjectFormat As New ObjectFormat()
        Public Property Top As Integer
        Public Property Left As Integer
        Public Property Height As Integer
        Public Property Width As Integer

        ''' <summary>The named subreport of the report holding this object.</summary>
        Public Function OpenSubreport(subreportName As String) As ReportDocument
            Return _report.OpenSubreport(subreportName)
        End Function
    End Class

    Public Class SubreportObject
        Inherits ReportObject

        Friend Sub New(name As String, report As ReportDocument)
            MyBase.New(name, report)
        End Sub
    End Class

    Public Class ObjectFormat
        Public Property EnableSuppress As Boolean
    End Class

End Namespace

' Stands in for Crystal Reports' viewer control (CrystalDecisions.Windows.Forms). It shows the
' content of the report it is given as read-only text: what the program handed the report (its
' parameter values, formula texts and the rows of each table, subreports included).
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Enum ToolPanelViewType
        None = 0
    End Enum

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly _text As New TextBox()
        Private _reportSource As Object

        Public Sub New()
            _text.Multiline = True
            _text.ReadOnly = True
            _text.WordWrap = False
            _text.ScrollBars = ScrollBars.Both
            _text.Font = New Font(FontFamily.GenericMonospace, 9)
            _text.Dock = DockStyle.Fill
            Controls.Add(_text)
        End Sub

        ''' <summary>The report shown: a ReportDocument. Its content is read when it is set.</summary>
        Public Property ReportSource As Object
            Get
                Return _reportSource
            End Get
            Set(value As Object)
                _reportSource = value
                Dim report = TryCast(value, ReportDocument)
                Dim text As String = If(report Is Nothing, "", ReportOutput.ToText(report))
                If Not String.IsNullOrEmpty(SelectionFormula) Then
                    text = "SelectionFormula = " & SelectionFormula & Environment.NewLine & text
                End If
                _text.Text = text.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
            End Set
        End Property

        Public Property SelectionFormula As String = ""
        Public Property ActiveViewIndex As Integer
        Public Property ShowCloseButton As Boolean = True
        Public Property ShowGotoPageButton As Boolean = True
        Public Property ShowGroupTreeButton As Boolean = True
        Public Property ShowRefreshButton As Boolean = True
        Public Property ShowTextSearchButton As Boolean = True
        Public Property ToolPanelView As ToolPanelViewType
    End Class

End Namespace

' Wraps a Crystal Reports layout embedded in the assembly so callers can create it with New and
' reach six of its sections by name and its four subreports through SubreportNames. The overridden
' properties return constants and their setters discard any value, so the layout an instance loads
' can't be redirected at run time.
Option Strict Off
Option Explicit On

' Report class of the layout PS_Credit.rpt, which is not in the sources: it lists the sections the code names.
Public Class PS_Credit
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The short file name of the embedded layout; it has to stay in step with FullResourceName,
    ''' which is the same name with the root namespace prefix added.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "PS_Credit.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' The manifest resource name the engine loads the layout from; renaming the .rpt file or the
    ''' root namespace without changing this string means the layout is no longer found under this
    ''' name.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "ELSANOR.PS_Credit.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' The section properties address sections by position, not by name: Section7 is whatever comes
    ''' first in the layout's section order, Section8 the second, and so on up to Section23 at
    ''' position 5. Reordering or removing sections in the layout changes which section each
    ''' property returns, and with fewer than six sections Section23 fails on an out-of-range index.
    ''' The two attributes keep these properties out of the property grid and out of
    ''' designer-generated code.
    ''' </summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section8() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section13() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section17() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section22() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section23() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_UK_CREDIT fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            Return {"Раздел 4.",
                    "Раздел 6.3.",
                    "Раздел 6.4.",
                    "Раздел 6.8."}
        End Get
    End Property
End Class

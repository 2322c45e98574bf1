' Typed wrapper over another embedded Crystal Reports layout. Its resource properties name the
' layout the ReportClass base loads. Its eight section properties return the sections of the
' loaded ReportDefinition by position, 0 to 7. SubreportNames gives the eight subreport names. The
' overridden properties hold no state, because their setters drop assigned values.
Option Strict Off
Option Explicit On

' Report class of the layout F665_3_DETAILS_4.rpt, which is not in the sources: it lists the sections the code names.
Public Class F665_3_DETAILS_4
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Constant layout name; the empty setter makes any assignment a no-op.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "F665_3_DETAILS_4.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Reads True whatever is assigned.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Manifest name under which the .rpt is embedded: the ResourceName with a namespace prefix.
    ''' The two must change together if the layout file is renamed.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "ELSANOR.F665_3_DETAILS_4.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Hidden from the designer's property grid and from designer serialization, like every section
    ''' property here. Section4 is simply the first section, index 0.
    ''' </summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section8() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section8 is index 2 because it is the third property in layout order; the number in
            ' the name plays no part.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section10() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section12() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section14() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section16() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section23() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section23, at index 7, is the last one used. The layout therefore needs at least
            ' eight sections in this order, or the Sections indexer fails out of range.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_F665_3_DETAILS_4 fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            ' The array is rebuilt on each read, so a caller altering the returned array changes
            ' nothing later. It has eight entries, 4010 through 4070.
            Return {"4010",
                    "4020",
                    "4030",
                    "4040",
                    "4050",
                    "4060",
                    "4061",
                    "4070"}
        End Get
    End Property
End Class

Option Strict Off
Option Explicit On

' Report class of the layout F402_DETAILS.rpt, which is not in the sources: it lists the sections the code names.
Public Class F402_DETAILS
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "F402_DETAILS.rpt"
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
    
    Public Overrides Property FullResourceName() As String
        Get
            Return "ELSANOR.F402_DETAILS.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section16() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_F402_DETAILS fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            Return {"Раздел 2"}
        End Get
    End Property
End Class

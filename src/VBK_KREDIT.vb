Option Strict Off
Option Explicit On

' Report class of the layout VBK_KREDIT.rpt, which is not in the sources: it lists the sections the code names.
Public Class VBK_KREDIT
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "VBK_KREDIT.rpt"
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
            Return "ELSANOR.VBK_KREDIT.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section35() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_VBK_KREDIT fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            Return {"Раздел 3.",
                    "Раздел 4.",
                    "Раздел 6.",
                    "Раздел II.",
                    "Раздел III.",
                    "Раздел III. Всего",
                    "Раздел IV."}
        End Get
    End Property
End Class

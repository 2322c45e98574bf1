Option Strict Off
Option Explicit On

' Report class of the layout VBK_CONTRACT_138I_3016U.rpt, which is not in the sources: it lists the sections the code names.
Public Class VBK_CONTRACT_138I_3016U
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "VBK_CONTRACT_138I_3016U.rpt"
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
            Return "ELSANOR.VBK_CONTRACT_138I_3016U.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_VBK_CONTRAKT_138I_3016U fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            Return {"2. Реквизиты нерезидента (нерезидентов)",
                    "4. Сведения об оформлении, o переводе и закрытии паспорта сделки",
                    "5. Сведения о переоформлении паспорта сделки",
                    "7.1. Сведения о разрешении",
                    "Раздел II.",
                    "Раздел III.I",
                    "Раздел III.II",
                    "Раздел IV.I.",
                    "Раздел IV.II.",
                    "Раздел V."}
        End Get
    End Property
End Class

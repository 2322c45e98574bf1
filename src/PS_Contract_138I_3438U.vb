Option Strict Off
Option Explicit On

' Report class of the layout PS_Contract_138I_3438U.rpt, which is not in the sources: it lists the sections the code names.
Public Class PS_Contract_138I_3438U
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "PS_Contract_138I_3438U.rpt"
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
            Return "ELSANOR.PS_Contract_138I_3438U.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_PS_CONTRACT_138I_3438U fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            Return {"2. Реквизиты нерезидента (нерезидентов)",
                    "4. Сведения об оформлении, переводе и закрытии паспорта сделки",
                    "5. Сведения о переоформлении паспорта сделки"}
        End Get
    End Property
End Class

Option Strict Off
Option Explicit On

' Report class of the layout MOTCH664_PERIOD.rpt, which is not in the sources.
Public Class MOTCH664_PERIOD
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "MOTCH664_PERIOD.rpt"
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
            Return "ELSANOR.MOTCH664_PERIOD.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_MOTCH664_282022 fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            Return {"Раздел I (продолжение)"}
        End Get
    End Property
End Class

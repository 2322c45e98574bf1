Option Strict Off
Option Explicit On

' Report class of the layout MOTCH664_010124.rpt, which is not in the sources.
Public Class MOTCH664_010124
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "MOTCH664_010124.rpt"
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
            Return "ELSANOR.MOTCH664_010124.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_MOTCH664 fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            Return {"Раздел I (продолжение)",
                    "Раздел II",
                    "Раздел III",
                    "Раздел III (продолжение)",
                    "Раздел IV",
                    "Раздел V",
                    "Раздел VI"}
        End Get
    End Property
End Class

Option Strict Off
Option Explicit On

' Report class of the layout Raspred_EXPORT_TOV__OPLATA_PD.rpt, which is not in the sources.
Public Class Raspred_EXPORT_TOV__OPLATA_PD
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "Raspred_EXPORT_TOV__OPLATA_PD.rpt"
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
            Return "ELSANOR.Raspred_EXPORT_TOV__OPLATA_PD.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

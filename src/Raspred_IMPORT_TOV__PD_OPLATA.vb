Option Strict Off
Option Explicit On

' Report class of the layout Raspred_IMPORT_TOV__PD_OPLATA.rpt, which is not in the sources.
Public Class Raspred_IMPORT_TOV__PD_OPLATA
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "Raspred_IMPORT_TOV__PD_OPLATA.rpt"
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
            Return "ELSANOR.Raspred_IMPORT_TOV__PD_OPLATA.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

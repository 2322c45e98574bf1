Option Strict Off
Option Explicit On

' Report class of the layout IN_PARTNER_REPORT.rpt, which is not in the sources.
Public Class IN_PARTNER_REPORT
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "IN_PARTNER_REPORT.rpt"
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
            Return "ELSANOR.IN_PARTNER_REPORT.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

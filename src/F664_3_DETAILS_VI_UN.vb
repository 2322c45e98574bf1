Option Strict Off
Option Explicit On

' Report class of the layout F664_3_DETAILS_VI_UN.rpt, which is not in the sources.
Public Class F664_3_DETAILS_VI_UN
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "F664_3_DETAILS_VI_UN.rpt"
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
            Return "ELSANOR.F664_3_DETAILS_VI_UN.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

Option Strict Off
Option Explicit On

' Report class of the layout GTD_KOR.rpt, which is not in the sources.
Public Class GTD_KOR
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "GTD_KOR.rpt"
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
            Return "ELSANOR.GTD_KOR.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

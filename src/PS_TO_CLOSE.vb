Option Strict Off
Option Explicit On

' Report class of the layout PS_TO_CLOSE.rpt, which is not in the sources.
Public Class PS_TO_CLOSE
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "PS_TO_CLOSE.rpt"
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
            Return "ELSANOR.PS_TO_CLOSE.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

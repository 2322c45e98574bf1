Option Strict Off
Option Explicit On

' Report class of the layout LIST_DOGOVOR_FOR_OPEN_UK.rpt, which is not in the sources.
Public Class LIST_DOGOVOR_FOR_OPEN_UK
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "LIST_DOGOVOR_FOR_OPEN_UK.rpt"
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
            Return "ELSANOR.LIST_DOGOVOR_FOR_OPEN_UK.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

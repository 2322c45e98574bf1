Option Strict Off
Option Explicit On

' Report class of the layout OPLATA_OTCHET_ADVANCE.rpt, which is not in the sources.
Public Class OPLATA_OTCHET_ADVANCE
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "OPLATA_OTCHET_ADVANCE.rpt"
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
            Return "ELSANOR.OPLATA_OTCHET_ADVANCE.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

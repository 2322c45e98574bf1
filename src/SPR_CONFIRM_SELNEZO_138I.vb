Option Strict Off
Option Explicit On

' Report class of the layout SPR_CONFIRM_SELNEZO_138I.rpt, which is not in the sources.
Public Class SPR_CONFIRM_SELNEZO_138I
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "SPR_CONFIRM_SELNEZO_138I.rpt"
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
            Return "ELSANOR.SPR_CONFIRM_SELNEZO_138I.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

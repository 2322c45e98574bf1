Option Strict Off
Option Explicit On

' Report class of the layout SPR_VAL_OPR_SELNEZO_138I_3865U.rpt, which is not in the sources.
Public Class SPR_VAL_OPR_SELNEZO_138I_3865U
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "SPR_VAL_OPR_SELNEZO_138I_3865U.rpt"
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
            Return "ELSANOR.SPR_VAL_OPR_SELNEZO_138I_3865U.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

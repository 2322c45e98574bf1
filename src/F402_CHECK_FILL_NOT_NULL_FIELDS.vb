Option Strict Off
Option Explicit On

' Report class of the layout F402_CHECK_FILL_NOT_NULL_FIELDS.rpt, which is not in the sources.
Public Class F402_CHECK_FILL_NOT_NULL_FIELDS
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "F402_CHECK_FILL_NOT_NULL_FIELDS.rpt"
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
            Return "ELSANOR.F402_CHECK_FILL_NOT_NULL_FIELDS.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

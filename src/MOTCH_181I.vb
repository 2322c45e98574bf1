Option Strict Off
Option Explicit On

' Report class of the layout MOTCH_181I.rpt, which is not in the sources.
Public Class MOTCH_181I
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "MOTCH_181I.rpt"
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
            Return "ELSANOR.MOTCH_181I.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_MOTCH665_181I fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            Return {"Раздел 1 (продолжение)",
                    "Раздел 2",
                    "Раздел 2 (продолжение)",
                    "Подраздел 3.1.",
                    "Подраздел 3.2."}
        End Get
    End Property
End Class

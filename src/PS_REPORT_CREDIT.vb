Option Strict Off
Option Explicit On

' Report class of the layout PS_REPORT_CREDIT.rpt, which is not in the sources.
Public Class PS_REPORT_CREDIT
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "PS_REPORT_CREDIT.rpt"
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
            Return "ELSANOR.PS_REPORT_CREDIT.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_UK_REPORT_CREDIT fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            Return {"Все нерезиденты",
                    "SUM_IZM_VALK_PLUS",
                    "SUM_IZM_VALK_MINUS",
                    "SUM_PLUS",
                    "SUM_MINUS",
                    "SUM_IZM_MINUS",
                    "SUM_IZM_PLUS",
                    "V_I",
                    "V_II",
                    "PS_ZADOL"}
        End Get
    End Property
End Class

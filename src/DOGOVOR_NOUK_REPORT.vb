Option Strict Off
Option Explicit On

' Report class of the layout DOGOVOR_NOUK_REPORT.rpt, which is not in the sources.
Public Class DOGOVOR_NOUK_REPORT
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "DOGOVOR_NOUK_REPORT.rpt"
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
            Return "ELSANOR.DOGOVOR_NOUK_REPORT.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_DOGOVOR_NOUK_CONTRACT fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            Return {"Информация о платежах",
                    "Информация о подтверждающих документах",
                    "Сальдо расчётов",
                    "Информация для принятия решения о постановке контракта на учёт"}
        End Get
    End Property
End Class

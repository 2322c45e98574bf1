Option Strict Off
Option Explicit On

' Report class of the layout WARN_173_19_1_3_PROC_DELAILS.rpt, which is not in the sources.
Public Class WARN_173_19_1_3_PROC_DELAILS
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "WARN_173_19_1_3_PROC_DELAILS.rpt"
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
            Return "ELSANOR.WARN_173_19_1_3_PROC_DELAILS.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_WARN_V_II_DETAILS fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            Return {"Информация о заполнении графы 4 ""Ожидаемая сумма погашения процентных платежей""",
                    "Информация о заполнении графы 5 ""Зачислено в счёт ожидаемой суммы погашения процентных платежей""",
                    "Информация о заполнении графы 6 ""Сумма обязательств, исполненных иным способом"""}
        End Get
    End Property
End Class

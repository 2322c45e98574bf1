Option Strict Off
Option Explicit On

' Report class of the layout VBK_IV_II_DETAILS.rpt, which is not in the sources.
Public Class VBK_IV_II_DETAILS
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "VBK_IV_II_DETAILS.rpt"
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
            Return "ELSANOR.VBK_IV_II_DETAILS.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_VBK_IV_II_DETAILS fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            Return {"Информация из расчётной таблицы",
                    "Информация о заполнении графы 5 ""Ожидаемая сумма погашения авансового платежа""",
                    "Информация о заполнении графы 6 ""Получено в счёт погашения авансового платежа""",
                    "Информация о заполнении графы 7 ""Возврат излишне полученных сумм""",
                    "Информация о заполнении графы 8 ""Сумма обязательств по контракту, исполненных иным способом"""}
        End Get
    End Property
End Class

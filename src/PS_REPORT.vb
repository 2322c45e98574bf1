' Wraps an embedded Crystal Reports layout whose twelve subreports are listed by name for the
' viewer form to fill; it exposes no sections. Its overridden properties return constants and
' ignore any assignment.
Option Strict Off
Option Explicit On

' Report class of the layout PS_REPORT.rpt, which is not in the sources.
Public Class PS_REPORT
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "PS_REPORT.rpt"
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
            Return "ELSANOR.PS_REPORT.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_UK_REPORT_CONTRACT fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            ' The array is built anew on each read, so a caller that changes the returned array
            ' does not change what later reads get. Each entry has to equal a subreport name in
            ' the layout character for character, Cyrillic text and spacing included, so renaming
            ' a subreport in the layout needs the same change here.
            Return {"Все нерезиденты",
                    "Зачисления",
                    "Информация о зачислениях",
                    "Списания",
                    "Информация о списаниях",
                    "ПД, увеличивающие обязательства резидента и уменьшающие обязательства нерезидента",
                    "Информация о ПД, увеличивающим обязательства резидента и уменьшающим обязательства нерезидента",
                    "ПД, увеличивающие обязательства нерезидента и уменьшающие обязательства резидента",
                    "Информация о ПД, увеличивающим обязательства нерезидента и уменьшающим обязательства резидента",
                    "Сальдо расчетов",
                    "IV_I",
                    "IV_II"}
        End Get
    End Property
End Class

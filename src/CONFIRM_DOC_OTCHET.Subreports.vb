' The subreports of the layout CONFIRM_DOC_OTCHET.rpt, which is not in the sources (the class is in CONFIRM_DOC_OTCHET.rpt.vb).
Partial Public Class CONFIRM_DOC_OTCHET
    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_SPR_CONFIRM_PD_OTCHET fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            Return {"Итоги по списку подтверждающих документов"}
        End Get
    End Property
End Class

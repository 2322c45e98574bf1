' The subreports of the layout OPLATA_OTCHET_2.rpt, which is not in the sources (the class is in OPLATA_OTCHET_2.Designer.vb).
Partial Public Class OPLATA_OTCHET_2
    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_OPLATA_OTCHET_2 fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            Return {"Итоги по списку платежей (дополнительная форма)"}
        End Get
    End Property
End Class

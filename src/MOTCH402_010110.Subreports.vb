' The subreports of the layout MOTCH402_010110.rpt, which is not in the sources (the class is in MOTCH402_010110.vb).
Partial Public Class MOTCH402_010110
    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_MOTCH402 fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            Return {"Раздел 2"}
        End Get
    End Property
End Class

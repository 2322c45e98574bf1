' The subreports of the layout VBK_CONTRACT_117I.rpt, which is not in the sources (the class is in VBK_CONTRACT_117I.vb).
Partial Public Class VBK_CONTRACT_117I
    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_VBK_CONTRAKT fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            Return {"Раздел I.",
                    "Раздел II.",
                    "Раздел II. Всего",
                    "Раздел III.",
                    "Раздел III. Всего 01-05",
                    "Раздел III. Всего 10-14",
                    "Раздел IV.",
                    "Раздел IV. Всего",
                    "Раздел V.",
                    "Раздел VI.",
                    "Раздел VI. Всего",
                    "Раздел VII."}
        End Get
    End Property
End Class

' The subreports of the layout VBK_CONTRACT_138I.rpt, which is not in the sources (the class is in VBK_CONTRACT_138I.vb).
Partial Public Class VBK_CONTRACT_138I
    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_VBK_CONTRAKT_138I fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            Return {"2. Реквизиты нерезидента (нерезидентов)",
                    "4. Сведения об оформлении, o переводе и закрытии паспорта сделки",
                    "5. Сведения о переоформлении паспорта сделки",
                    "7.1. Сведения о разрешении",
                    "Раздел II.",
                    "Раздел III.",
                    "Раздел IV.I.",
                    "Раздел IV.II.",
                    "Раздел V."}
        End Get
    End Property
End Class

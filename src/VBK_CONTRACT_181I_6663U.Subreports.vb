' The subreports of the layout VBK_CONTRACT_181I_6663U.rpt, which is not in the sources (the class is in VBK_CONTRACT_181I_6663U.vb).
Partial Public Class VBK_CONTRACT_181I_6663U
    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_VBK_CONTRAKT_181I_6663U fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            Return {"2. Реквизиты нерезидента (нерезидентов)",
                    "4. Сведения о постановке на учет, переводе и снятии с учета контракта",
                    "5. Сведения о внесении изменений в раздел I ""Учетная информация""",
                    "8.",
                    "9.",
                    "Раздел II.",
                    "Раздел III.I",
                    "Раздел III.II",
                    "Раздел IV.I.",
                    "Раздел IV.II.",
                    "Раздел V."}
        End Get
    End Property
End Class

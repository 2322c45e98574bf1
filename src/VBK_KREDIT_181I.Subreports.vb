' The subreports of the layout VBK_KREDIT_181I.rpt, which is not in the sources (the class is in VBK_KREDIT_181I.vb).
Partial Public Class VBK_KREDIT_181I
    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_VBK_KREDIT_181I fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            Return {"2. Реквизиты нерезидента (нерезидентов)",
                    "3.2. Сведения о сумме и сроках привлечения (предоставления) траншей по кредитному договору",
                    "4. Сведения о постановке на учет, переводе и снятии с учета кредитного договора",
                    "5. Сведения о внесении изменений в раздел I ""Учетная информация""",
                    "8.2.",
                    "8.5.",
                    "9.",
                    "Раздел II.",
                    "Раздел III.",
                    "Раздел IV."}
        End Get
    End Property
End Class

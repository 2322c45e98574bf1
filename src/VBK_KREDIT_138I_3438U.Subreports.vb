' The subreports of the layout VBK_KREDIT_138I_3438U.rpt, which is not in the sources (the class is in VBK_KREDIT_138I_3438U.Designer.vb).
Partial Public Class VBK_KREDIT_138I_3438U
    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_VBK_KREDIT_138I_3438U fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            Return {"2. Реквизиты нерезидента (нерезидентов)",
                    "3.2. Сведения о сумме и сроках привлечения (предоставления) траншей по кредитному договору",
                    "4. Сведения об оформлении, о переводе и закрытии паспорта сделки",
                    "5. Сведения о переоформлении паспорта сделки",
                    "8.2.",
                    "8.5.",
                    "Раздел II.",
                    "Раздел III.",
                    "Раздел IV."}
        End Get
    End Property
End Class

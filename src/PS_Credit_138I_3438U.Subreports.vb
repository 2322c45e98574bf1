' The subreports of the layout PS_Credit_138I_3438U.rpt, which is not in the sources (the class is in PS_Credit_138I_3438U.Designer.vb).
Partial Public Class PS_Credit_138I_3438U
    ''' <summary>The subreports of its layout, by the names FrmReportViewer.Print_PS_CREDIT_138I_3438U fills them by.</summary>
    Protected Overrides ReadOnly Property SubreportNames As String()
        Get
            Return {"2. Реквизиты нерезидента (нерезидентов)",
                    "4. Сведения об оформлении, переводе и закрытии паспорта сделки",
                    "5. Сведения о переоформлении паспорта сделки",
                    "3.2. Сведения о сумме и сроках привлечения (предоставления) траншей по кредитному договору",
                    "9.2.",
                    "9.5."}
        End Get
    End Property
End Class

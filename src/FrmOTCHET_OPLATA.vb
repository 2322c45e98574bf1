''' <summary>
''' «Список платежей»: the filter form of FrmOTСHET_OPLATA_2 (its Shared ...ForRep fields are the
''' filters) printing the main report FrmReportViewer.Print_OPLATA_OTCHET instead of the
''' additional one.
''' </summary>
Class FrmOTCHET_OPLATA
    Inherits FrmOTСHET_OPLATA_2

    ''' <summary>Passport filter of the main report, set by FillSelectionFormula from the chosen УК ("" - all).</summary>
    Public Shared PS_IDForRep As String = ""

    Public Sub New()
        MyBase.New()
        Me.Text = "Список платежей"
        ' Print_OPLATA_OTCHET takes no sort, so the inherited «Сортировать» is not offered.
        Me.BtnSort.Visible = False
    End Sub

End Class

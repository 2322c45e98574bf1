' Group 6: the editors of registered contracts (УК) and deal passports (ПС), opened from the list window FrmMDI_UK.

<Collection("Database")>
Public Class Jobs06_UkEditorsTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    Private Shared Function Registered(jobs As DocumentJobs, nPS As String, Optional isContract As Integer = 1) As Integer
        Return Jobs06_UkMoreTests.Registered(jobs, nPS, isContract)
    End Function

    <Fact>
    Public Sub RecommendCreditAgreementFor4512U_SetsAndClearsTheMark() ' 6.8
        Using jobs As New DocumentJobs(db)
            Dim a = Registered(jobs, "24020001/1481/0000/2/1", isContract:=0)
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            Dim marked As Object = Nothing

            jobs.Driving(Of FrmUK_Credit)(Sub() frm.Edit(),
                Sub(card) Jobs06_UkMoreTests.OnCard(card, Sub()
                                           DocumentJobs.Handler(card, "btn4512Rec_Click", card, EventArgs.Empty)
                                           marked = jobs.Rows("UK_SELECT", "@PS_ID", a).Rows(0)("D_REC_SEND_FTS")
                                           DocumentJobs.Handler(card, "btn4512Clear_Click", card, EventArgs.Empty)
                                       End Sub))

            Assert.Equal({"УК успешно рекомендован к передаче в рамках 4512-У.", "Информация о рекомендации к передаче в рамках 4512-У успешно удалена."}, jobs.Messages)
            Assert.Equal(Common.gBaseDate.Date, CDate(marked).Date)
            Assert.True(IsDBNull(jobs.Rows("UK_SELECT", "@PS_ID", a).Rows(0)("D_REC_SEND_FTS")))
        End Using
    End Sub

End Class

' Groups 6 and 16 of notes/jobs.md, the parts left by Jobs06_UkMoreTests.vb and Jobs16_DistributionTests.vb: a
' refund distributed over payments, the re-registration of a 138-И passport, a 172-У request deleted from a UK card.

<Collection("Database")>
Public Class Jobs06_16_RestTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ' 16.23 Distribution of a refund over payments: the client's refund of 200 chosen in «Распределение платежей»,
    ' «Распределить» by hand onto its payment of 500 refuses 300 (more than is left of the refund) and takes 200; the
    ' payment then stands among those the refund went to with 300 left, and the refund is fully distributed.
    <Fact>
    Public Sub DistributeRefund_ByHandOntoAPaymentUpToTheRefundsRemainder()
        Dim name As String = Nothing
        Dim ids = New Jobs16_MoreTests(db).NewContractWithPdAndPayment("Возврат", name)
        Dim refund = Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", ids(0), "@DOG_ID", ids(3), "@DOG_NPP", 1,
                            "@DIRECTION", "2", "@KODOP", "21100", "@D_REFER", New Date(2026, 2, 10), "@VALK", "840", "@SUMK", 200D)
        Dim main = MainWindow()
        Try
            Dim distributed As DataGridViewRow = Nothing
            Dim left As String = Nothing
            Using answers = New ModalAnswers()
                answers.Answer(Of FrmRaspOplata)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(name)
                        f.gridOplata.CurrentCell = f.gridOplata.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("OPL_ID").Value) = refund).Cells("OPL_ID")
                        Run(f, "btnRaspOpl_Click")
                    End Sub)
                answers.Answer(Of FrmRaspOplataOplata)(
                    Sub(f)
                        f.gridHandN.CurrentCell = f.gridHandN.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("HN_OPL_ID").Value) = ids(2)).Cells("HN_OPL_ID")
                        f.TxtSumRasp.Text = "300,00"
                        Run(f, "btnHandRasp_Click")
                        f.TxtSumRasp.Text = "200,00"
                        Run(f, "btnHandRasp_Click")
                        distributed = f.gridHand.Rows.Cast(Of DataGridViewRow).Single()
                        left = f.TxtRasp_SUMK_Ostatok.Text
                    End Sub)
                Run(main, "mnuRaspredOplata_Click")
                Assert.True(answers.Texts.Count = 2, String.Join(" | ", answers.Texts))
                Assert.Contains("не может быть больше остатка на возврате", answers.Texts(0))
                Assert.Contains("Распределение выполнено успешно.", answers.Texts(1))
            End Using
            Assert.Equal(ids(2), CInt(distributed.Cells("H_OPL_ID").Value))
            Assert.Equal(200D, CDec(distributed.Cells("H_SUM_RASPR_THIS_VOZV").Value))
            Assert.Equal(300D, CDec(distributed.Cells("H_SUM_OST").Value))
            Assert.Equal(0D, CDec(left))
        Finally
            CloseMainWindow()
        End Try
    End Sub
End Class

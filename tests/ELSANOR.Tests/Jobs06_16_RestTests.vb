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
            Dim distributed As Dictionary(Of String, Object) = Nothing
            Dim left As String = Nothing
            Using answers = New ModalAnswers()
                answers.Answer(Of FrmRaspOplata)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(name)
                        f.gridOplata.CurrentCell = f.gridOplata.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("OPL_ID").Value) = refund).Cells("OPL_ID")
                        Assert.True(f.btnRaspOpl.Enabled)
                        Run(f, "btnRaspOpl_Click")
                    End Sub)
                answers.Answer(Of FrmRaspOplataOplata)(
                    Sub(f)
                        f.gridHandN.CurrentCell = f.gridHandN.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("HN_OPL_ID").Value) = ids(2)).Cells("HN_OPL_ID")
                        f.TxtSumRasp.Text = "300,00"
                        Run(f, "btnHandRasp_Click")
                        f.TxtSumRasp.Text = "200,00"
                        Run(f, "btnHandRasp_Click")
                        distributed = f.gridHand.Rows.Cast(Of DataGridViewRow).Single().Cells.Cast(Of DataGridViewCell).ToDictionary(Function(c) c.OwningColumn.Name, Function(c) c.Value)
                        left = f.TxtRasp_SUMK_Ostatok.Text
                    End Sub)
                Run(main, "mnuRaspredOplata_Click")
                Assert.True(answers.Texts.Count = 2, String.Join(" | ", answers.Texts))
                Assert.Contains("не может быть больше остатка на возврате", answers.Texts(0))
                Assert.Contains("Распределение выполнено успешно.", answers.Texts(1))
            End Using
            Assert.Equal(ids(2), CInt(distributed("H_OPL_ID")))
            Assert.Equal(200D, CDec(distributed("H_SUM_RASPR_THIS_VOZV")))
            Assert.Equal(300D, CDec(distributed("H_SUM_OST")))
            Assert.Equal(0D, CDec(left))
        Finally
            CloseMainWindow()
        End Try
    End Sub
    ' 6.5 Re-registration of a 138-И passport: from its card «Переоформления паспорта сделки» (an empty list at first),
    ' «Добавить» opens the 138-И form, which numbers the first re-registration and saves it with its basis (the other
    ' case, 0).
    <Fact>
    Public Sub ReRegisterDealPassport138I_AddsTheNextReRegistrationWithItsBasis()
        Using jobs As New DocumentJobs(db)
            Dim a = Jobs06_UkMoreTests.OldFormPassport(jobs)
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)

            jobs.Driving(Of FrmPS_Contract_138I)(Sub() frm.Edit(),
                Sub(card) Jobs06_UkMoreTests.OnCard(card, Sub()
                                                              Jobs06_UkMoreTests.WhenOpen(Of FrmPS_MOD)(
                                                                  Sub(list)
                                                                      Jobs06_UkMoreTests.WhenOpen(Of FrmPS_MODD_138I)(
                                                                          Sub(detail)
                                                                              Jobs06_UkMoreTests.Field(detail, "tbN_DOC_PEREOF").Text = "ДС-1"
                                                                              DocumentJobs.Handler(detail, "BtnAdd_Click", detail, EventArgs.Empty)
                                                                              detail.Close()
                                                                          End Sub)
                                                                      DocumentJobs.Handler(list, "BtnAdd_Click", list, EventArgs.Empty)
                                                                      list.Close()
                                                                  End Sub)
                                                              DocumentJobs.Handler(card, "BtnPS_MOD_Click", card, EventArgs.Empty)
                                                          End Sub), DialogResult.Yes)

            Assert.Equal("Информация добавлена.", jobs.Messages.Last())
            Dim added = jobs.Rows("PS_MOD_SELECT", "@RESIDENT_ID", jobs.ResidentID, "@PS_ID", a).Rows.Cast(Of DataRow).Single()
            Assert.Equal("1", CStr(added("N_PS_MOD")).Trim())
            Assert.Equal("ДС-1", CStr(added("N_DOC_PEREOF")))
            Assert.Equal("0", CStr(added("PRIZ_PEREOF")).Trim())
            Assert.Equal(Common.gBaseDate.Date, CDate(added("D_PS_MOD")).Date)
        End Using
    End Sub
    ' 6.7 Deleting a 172-У request from the UK card: on the tab «172-У» the user deletes the request after the warning;
    ' the request is gone from the card and the database, the request of the client's other UK stays.
    <Fact>
    Public Sub GasPaymentRequest172U_IsDeletedFromTheCard()
        Using jobs As New DocumentJobs(db)
            Dim a = Jobs06_UkMoreTests.Registered(jobs, "24030001/1481/0000/1/1")
            Dim other = Jobs06_UkMoreTests.Registered(jobs, "24030002/1481/0000/1/1")
            Jobs06_UkMoreTests.RequestFormed(jobs, a)
            Jobs06_UkMoreTests.RequestFormed(jobs, other)
            Dim request = CInt(jobs.Rows("U172_INFO_SELECT", "@PS_ID", a).Rows.Cast(Of DataRow).Single()("NPP"))
            Dim kept = CInt(jobs.Rows("U172_INFO_SELECT", "@PS_ID", other).Rows.Cast(Of DataRow).Single()("NPP"))
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            frm.Table.CurrentCell = frm.Table.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PS_ID").Value) = a).Cells("PS_ID")
            Dim left = -1

            jobs.Driving(Of FrmUK_Contract)(Sub() frm.Edit(),
                Sub(card) Jobs06_UkMoreTests.OnCard(card, Sub()
                                                              CType(Jobs06_UkMoreTests.Field(card, "cmbVBKSection"), ComboBox).SelectedValue = "172U"
                                                              Dim grid = CType(Jobs06_UkMoreTests.Field(card, "gridU172Info"), DataGridView)
                                                              grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("NPP").Value) = request).Cells("NPP")
                                                              DocumentJobs.Handler(card, "mnuRequestDelete_Click", card, EventArgs.Empty)
                                                              left = grid.RowCount
                                                          End Sub), DialogResult.Yes)

            Assert.Equal("Запрос на предоставление сведений удален.", jobs.Messages.Last())
            Assert.Equal(0, left)
            Assert.Empty(jobs.Rows("U172_INFO_SELECT", "@PS_ID", a).Rows)
            Assert.Equal(kept, CInt(jobs.Rows("U172_INFO_SELECT", "@PS_ID", other).Rows.Cast(Of DataRow).Single()("NPP")))
        End Using
    End Sub
End Class

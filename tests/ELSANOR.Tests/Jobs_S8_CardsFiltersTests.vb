' Session 8: the next line of the 138-И and 117-И operation cards, the credit UK card's PD, and the filters of the
' reports' lists (issue 36, 8.3; issue 34, 6.6, 11.4, 11.16, 11.19).

<Collection("Database")>
Public Class Jobs_S8_CardsFiltersTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    <Fact>
    Public Sub AddOperationCertificate138And117_TakesANextLineWithTheSameCode() ' 8.3, the 138-И and 117-И cards
        Using jobs As New DocumentJobs(db)
            Dim frm = jobs.Open(Of FrmMDI_VO)(MDI.MDIForm.VO)
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmSPR_VAL_OPRD_138I)(
                    Sub(d)
                        d.tbD_PRED.Text = "02.04.2015"
                        For Each sum In {"40", "41"}
                            d.cmbDIRECTION.SelectedIndex = d.cmbDIRECTION.FindString("1")
                            d.tbN_UVED.Text = "N" & sum
                            d.tbD_UVED.Text = "01.04.2015"
                            d.tbD_SPR.Text = "01.04.2015"
                            d.cmbKODOP.SelectedIndex = d.cmbKODOP.FindStringExact("10100")
                            d.cmbVALP.Text = "840"
                            d.tbSUMP.Text = sum
                            d.cmbVALK.Text = "840"
                            d.tbSUMK.Text = sum
                            d.tbN_DOG.Text = "К-138"
                            d.tbD_DOG.Text = "10.01.2015"
                            d.cmdAdd.PerformClick()
                        Next
                    End Sub)
                frm.Add("1")
                answers.Answer(Of FrmSPR_VAL_OPRD)(
                    Sub(d)
                        d.tbD_PRED.Text = "02.04.2011"
                        For Each sum In {"50", "51"}
                            d.cmbNumSchet.SelectedIndex = d.cmbNumSchet.FindString("40702840000000000001")
                            d.cmbDIRECTION.SelectedIndex = d.cmbDIRECTION.FindString("1")
                            d.tbD_SPR.Text = "01.04.2011"
                            d.cmbKODOP.SelectedIndex = d.cmbKODOP.FindStringExact("10100")
                            d.cmbVALP.Text = "840"
                            d.tbSUMP.Text = sum
                            d.cmbVALK.Text = "840"
                            d.tbSUMK.Text = sum
                            d.tbKKURS.Text = "1"
                            d.cmdAdd.PerformClick()
                        Next
                    End Sub)
                frm.Add("0")
                Dim shown = String.Join(" | ", answers.Texts)
                Assert.True(answers.Texts.Count = 4 AndAlso answers.Texts(0).Contains("Справка добавлена.") AndAlso answers.Texts(1).Contains("Валютная операция добавлена.") AndAlso
                            answers.Texts(2).Contains("Справка добавлена.") AndAlso answers.Texts(3).Contains("Справка добавлена."), shown) ' the 117-И card says so for every line (FrmSPR_VAL_OPRD.3.vb:110)
            End Using
            Dim rows = jobs.Rows("SPR_VAL_OPR_SELECT_VO", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).OrderBy(Function(r) CInt(r("VO_ID")))
            Assert.Equal({"1 10100 40", "1 10100 41", "0 10100 50", "0 10100 51"},
                         rows.Select(Function(r) CStr(r("PRIZ_138")) & " " & CStr(r("KODOP")) & " " & CDec(r("SUMP")).ToString("0")))
        End Using
    End Sub

End Class

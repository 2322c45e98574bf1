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

    <Fact>
    Public Sub CreditUkCard_ItsDocumentsAreChangedAndDeleted() ' 6.6, the credit UK card's «ПД»: one of a transferred VBK, one of the bank
        Using jobs As New DocumentJobs(db)
            Dim a = jobs.RegisterUK(credit:=True)
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            Dim listed As String() = Nothing, left As String() = Nothing, edited As String = Nothing
            Dim rowsOf = Function(grid As DataGridView) grid.Rows.Cast(Of DataGridViewRow).
                             Select(Function(r) CStr(CType(r.DataBoundItem, DataRowView)("PD_TYPE")) & " " & CStr(CType(r.DataBoundItem, DataRowView)("N_GTD"))).ToArray()
            Dim choose = Sub(grid As DataGridView, nGtd As String)
                             grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(CType(r.DataBoundItem, DataRowView)("N_GTD")) = nGtd).Cells("PD_ID")
                         End Sub

            jobs.Driving(Of FrmUK_Credit)(Sub() frm.Edit(),
                Sub(card) Jobs06_UkMoreTests.OnCard(card, Sub()
                    CType(Field(card, "cmbVBKSection"), ComboBox).SelectedValue = "R3"
                    CType(Field(card, "tabs"), TabControl).SelectedTab = CType(Field(card, "tabPDInfo"), TabPage)
                    Jobs06_UkMoreTests.WhenOpen(Of FrmSPR_CONFIRM_VBKD)(
                        Sub(document)
                            Field(document, "tbD_DOC").Text = Common.gBaseDate.ToString("dd.MM.yyyy")
                            Pick(document, "cmbKODD", "04_3")
                            Field(document, "tbN_GTD").Text = "S8-ВБК"
                            Pick(document, "cmbVALP", "840")
                            Field(document, "tbSUMP").Text = "100,00"
                            Pick(document, "cmbVALK", "840")
                            Field(document, "tbSUMK").Text = "100,00"
                            Pick(document, "cmbPRIZ_POST", "1")
                            Pick(document, "cmbKODS", "840")
                            Field(document, "tbREGNB1").Text = "2629"
                            Field(document, "tbREGNB2").Text = "0000"
                            DocumentJobs.Handler(document, "btnSave_Click", document, EventArgs.Empty)
                            If Not document.IsDisposed Then document.Close()
                        End Sub)
                    DocumentJobs.Handler(card, "mnuOtherBank_Click", card, EventArgs.Empty)
                    Jobs06_UkMoreTests.WhenOpen(Of FrmPDD)(
                        Sub(d)
                            d.tbD_DOC.Text = Common.gBaseDate.ToString("dd.MM.yyyy")
                            d.tbN_GTD.Text = "S8-СВОЙ"
                            d.cmbKODD.SelectedIndex = d.cmbKODD.FindString("04_3")
                            d.cmbPRIZ_POST.SelectedIndex = 0
                            d.cmbKODS.SelectedIndex = d.cmbKODS.FindString("276")
                            d.cmbVALP.SelectedIndex = d.cmbVALP.FindStringExact("840")
                            d.tbSUMP.Text = "50"
                            d.cmbVALK.SelectedIndex = d.cmbVALK.FindStringExact("840")
                            d.tbSUMK.Text = "50"
                            d.cmdAdd.PerformClick()
                            If Not d.IsDisposed Then d.Close()
                        End Sub)
                    DocumentJobs.Handler(card, "mnuCurrentBank_Click", card, EventArgs.Empty)
                    Dim grid = CType(Field(card, "gridPD"), DataGridView)
                    listed = rowsOf(grid)
                    ' «Изменить» on the VBK's PD: its card opens filled; the sums changed and saved.
                    choose(grid, "S8-ВБК")
                    Jobs06_UkMoreTests.WhenOpen(Of FrmSPR_CONFIRM_VBKD)(
                        Sub(document)
                            edited = Field(document, "tbN_GTD").Text & " " & Field(document, "tbSUMP").Text
                            Field(document, "tbSUMP").Text = "90,00"
                            Field(document, "tbSUMK").Text = "90,00"
                            DocumentJobs.Handler(document, "btnSave_Click", document, EventArgs.Empty)
                            If Not document.IsDisposed Then document.Close()
                        End Sub)
                    DocumentJobs.Handler(card, "btnEditPD_Click", card, EventArgs.Empty)
                    ' «Удалить» on the bank's own PD, answered «Да».
                    choose(grid, "S8-СВОЙ")
                    DocumentJobs.Handler(card, "btnRemovePD_Click", card, EventArgs.Empty)
                    left = rowsOf(grid)
                End Sub), DialogResult.Yes)

            Assert.Equal({"3 S8-ВБК", "5 S8-СВОЙ"}, listed.OrderBy(Function(x) x))
            Assert.Equal("S8-ВБК 100,00", edited)
            Assert.Equal({"3 S8-ВБК"}, left)
            Assert.Equal(90D, CDec(jobs.Rows("SPR_CONFIRM_VBK_SELECT", "@RESIDENT_ID", jobs.ResidentID, "@PS_ID", a).Rows.Cast(Of DataRow).Single()("SUMP")))
            Assert.Empty(jobs.Rows("SPR_CONFIRM_SELECT_PD_181I", "@RESIDENT_ID", jobs.ResidentID).Rows)
        End Using
    End Sub

    Private Shared Function Field(frm As Form, name As String) As Control
        Return Jobs06_UkMoreTests.Field(frm, name)
    End Function

    Private Shared Sub Pick(frm As Form, name As String, text As String)
        Jobs06_UkMoreTests.Pick(frm, name, text)
    End Sub

End Class

' The next line of the 138-И and 117-И operation cards, the credit UK card's PD, and the filters of the
' reports' lists (8.3, 6.6, 11.4, 11.16, 11.19).

<Collection("Database")>
Public Class Jobs06_11_CardsFiltersTests
    ''' <summary>
    ''' The fixture shared by the "Database" collection. The tests only hand it to DocumentJobs.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    <Fact>
    Public Sub AddOperationCertificate138And117_TakesANextLineWithTheSameCode() ' 8.3, the 138-И and 117-И cards (the 117-И lines under the same UK)
        Using jobs As New DocumentJobs(db)
            Dim ps = jobs.RegisterUK()
            ' The new UK's N_PS, trimmed. It is used to pick the UK in the 117-И card and to build
            ' the expected rows.
            Dim nPs = CStr(jobs.Rows("UK_SELECT", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single(Function(r) CInt(r("PS_ID")) = ps)("N_PS")).Trim()
            Dim frm = jobs.Open(Of FrmMDI_VO)(MDI.MDIForm.VO)
            Using answers = New ModalAnswers() With {.Yes = True}
                ' One 138-И card adds two lines, 40 and 41, pressing cmdAdd for each while the
                ' card stays open.
                answers.Answer(Of FrmSPR_VAL_OPRD_138I)(
                    Sub(d)
                        d.tbD_PRED.Text = "02.04.2015"
                        ' Each pass sets every field again, so the second line does not depend on
                        ' what the card keeps after the first add.
                        For Each sum In {"40", "41"}
                            d.cmbDIRECTION.SelectedIndex = d.cmbDIRECTION.FindString("1")
                            d.tbN_UVED.Text = "N" & sum
                            d.tbD_UVED.Text = "01.04.2015"
                            d.tbD_SPR.Text = "01.04.2015"
                            d.tbN_DOG.Text = "К-138" ' a contract with no UK (typing it clears the UK the card proposes)
                            d.tbD_DOG.Text = "10.01.2015"
                            ' Both cards use the code 10100, which appears in every expected row.
                            d.cmbKODOP.SelectedIndex = d.cmbKODOP.FindStringExact("10100")
                            d.cmbVALP.Text = "840"
                            d.tbSUMP.Text = sum
                            d.cmbVALK.Text = "840"
                            d.tbSUMK.Text = sum
                            d.cmdAdd.PerformClick()
                        Next
                    End Sub)
                ' Add("1") opens the 138-И card and Add("0") the 117-И card. Those values come
                ' back as PRIZ_138 in the stored rows.
                frm.Add("1")
                answers.Answer(Of FrmSPR_VAL_OPRD)(
                    Sub(d)
                        d.tbD_PRED.Text = "02.04.2011"
                        For Each sum In {"50", "51"}
                            ' FindString matches by prefix: the first account starting with this
                            ' text.
                            d.cmbNumSchet.SelectedIndex = d.cmbNumSchet.FindString("40702840000000000001")
                            d.cmbDIRECTION.SelectedIndex = d.cmbDIRECTION.FindString("1")
                            d.tbD_SPR.Text = "01.04.2011"
                            ' Picking the UK by its number makes these lines carry N_PS.
                            d.cmbPS.SelectedIndex = d.cmbPS.FindString(nPs)
                            d.cmbKODOP.SelectedIndex = d.cmbKODOP.FindStringExact("10100")
                            d.cmbVALP.Text = "840"
                            d.tbSUMP.Text = sum
                            d.cmbVALK.Text = "840"
                            d.tbSUMK.Text = sum
                            ' Both currencies are 840, so the rate is 1.
                            d.tbKKURS.Text = "1"
                            d.cmdAdd.PerformClick()
                        Next
                    End Sub)
                frm.Add("0")
                Dim shown = String.Join(" | ", answers.Texts)
                ' Exactly four messages, in this order. The joined texts are the failure message.
                Assert.True(answers.Texts.Count = 4 AndAlso answers.Texts(0).Contains("Справка добавлена.") AndAlso answers.Texts(1).Contains("Валютная операция добавлена.") AndAlso
                            answers.Texts(2).Contains("Справка добавлена.") AndAlso answers.Texts(3).Contains("Справка добавлена."), shown) ' the 117-И card says so for every line (FrmSPR_VAL_OPRD.AddSave.vb:110)
            End Using
            ' Sorted by VO_ID, which is the order the lines were stored.
            Dim rows = jobs.Rows("SPR_VAL_OPR_SELECT_VO", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).OrderBy(Function(r) CInt(r("VO_ID")))
            ' Example: the first 138-И line gives PRIZ_138 "1", KODOP 10100, SUMP 40 formatted
            ' "0", and an empty N_PS, so "1 10100 40 ". The 117-И lines end with nPs.
            Assert.Equal({"1 10100 40 ", "1 10100 41 ", "0 10100 50 " & nPs, "0 10100 51 " & nPs},
                         rows.Select(Function(r) CStr(r("PRIZ_138")) & " " & CStr(r("KODOP")) & " " & CDec(r("SUMP")).ToString("0") & " " & r("N_PS").ToString().Trim()))
        End Using
    End Sub

    <Fact>
    Public Sub CreditUkCard_ItsDocumentsAreChangedAndDeleted() ' 6.6, the credit UK card's «ПД»: one of a transferred VBK, one of the bank, a debt change, an other fulfilment
        Using jobs As New DocumentJobs(db)
            Dim a = jobs.RegisterUK(credit:=True)
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            ' Filled inside the card callbacks and asserted only at the end, after the cards have
            ' closed.
            Dim listed As String() = Nothing, left As String() = Nothing, edited As String = Nothing, others As String() = Nothing, othersLeft As String() = Nothing, debtEdited As String = Nothing, menuShown As String = Nothing
            ' PD_TYPE and N_GTD from each bound row. A DBNull N_GTD turns into an empty string, so
            ' a PD with no number reads "2 ".
            Dim rowsOf = Function(grid As DataGridView) grid.Rows.Cast(Of DataGridViewRow).
                             Select(Function(r) CStr(CType(r.DataBoundItem, DataRowView)("PD_TYPE")) & " " & CType(r.DataBoundItem, DataRowView)("N_GTD").ToString()).ToArray()
            ' Selects the PD whose N_GTD matches. Single requires exactly one such row.
            Dim choose = Sub(grid As DataGridView, nGtd As String)
                             grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CType(r.DataBoundItem, DataRowView)("N_GTD").ToString() = nGtd).Cells("PD_ID")
                         End Sub
            ' The debt change and the other fulfilment (PD_TYPE 2, 4): date, kind, sum as the grid shows them.
            Dim othersOf = Function(grid As DataGridView) grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CType(r.DataBoundItem, DataRowView)).
                             Where(Function(r) {"2", "4"}.Contains(CStr(r("PD_TYPE")))).
                             Select(Function(r) CStr(r("PD_TYPE")) & " " & CDate(r("D_DOC")).ToString("dd.MM.yyyy") & " " & CStr(r("KODD")) & " " & CDec(r("SUMK")).ToString("0")).OrderBy(Function(x) x).ToArray()
            ' Selects by PD_TYPE. Single requires exactly one PD of that type in the grid.
            Dim chooseType = Sub(grid As DataGridView, type As String)
                                 grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(CType(r.DataBoundItem, DataRowView)("PD_TYPE")) = type).Cells("PD_ID")
                             End Sub

            ' A debt change entered in its card as the credit passport cards open it; an other fulfilment as its card sends it
            ' (that card picks its ground from a reference list the seed does not hold).
            jobs.Driving(Of FrmZADOLD)(Sub() Call New FrmZADOLD(Action.Insert, jobs.ResidentID, a).ShowDialog(),
                Sub(d) Jobs06_UkMoreTests.OnCard(d, Sub()
                    ' Date 01.06.2012 and sum 70 with the combo's first kind. The test later
                    ' expects this stored as "2 01.06.2012 00151 70".
                    Field(d, "tbD_IZM").Text = "01.06.2012"
                    CType(Field(d, "cmbKOD"), ComboBox).SelectedIndex = 0
                    Field(d, "cmbVALK").Text = "840"
                    Field(d, "tbSUMK").Text = "70"
                    DocumentJobs.Handler(d, "BtnAdd_Click", d, EventArgs.Empty)
                End Sub))
            ' Stored directly through the procedure rather than its card. It is expected back as
            ' "4 02.07.2012 S8 30".
            jobs.Rows("ISPOLNEN_INSERT", "@RESIDENT_ID", jobs.ResidentID, "@PS_ID", a, "@D_DOC", New Date(2012, 7, 2), "@KODZ", "S8", "@SUMK", 30D, "@VALK", "840",
                      "@PRIM", DBNull.Value, "@UID", 1, "@RC", 0, "@IS_ID", 0)

            jobs.Driving(Of FrmUK_Credit)(Sub() frm.Edit(),
                Sub(card) Jobs06_UkMoreTests.OnCard(card, Sub()
                    ' Chooses the section by its value and shows the PD tab, where gridPD lives.
                    CType(Field(card, "cmbVBKSection"), ComboBox).SelectedValue = "R3"
                    CType(Field(card, "tabs"), TabControl).SelectedTab = CType(Field(card, "tabPDInfo"), TabPage)
                    ' Each WhenOpen is registered before the handler that opens that form: here
                    ' mnuOtherBank_Click below.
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
                            ' Closed only if saving did not already dispose the card.
                            If Not document.IsDisposed Then document.Close()
                        End Sub)
                    DocumentJobs.Handler(card, "mnuOtherBank_Click", card, EventArgs.Empty)
                    ' Registered for the FrmPDD that mnuCurrentBank_Click opens.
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
                    ' Read once both PDs are added, before any edit or removal.
                    Dim grid = CType(Field(card, "gridPD"), DataGridView)
                    listed = rowsOf(grid)
                    others = othersOf(grid)
                    ' «Редактировать» of the menu a right press on the VBK's PD row opens: its card opens filled; the sums changed and saved.
                    choose(grid, "S8-ВБК")
                    ' Registered ahead of «Редактировать». It records the filled number and sum,
                    ' then saves 90,00; the database check at the end expects SUMP 90.
                    Jobs06_UkMoreTests.WhenOpen(Of FrmSPR_CONFIRM_VBKD)(
                        Sub(document)
                            edited = Field(document, "tbN_GTD").Text & " " & Field(document, "tbSUMP").Text
                            Field(document, "tbSUMP").Text = "90,00"
                            Field(document, "tbSUMK").Text = "90,00"
                            DocumentJobs.Handler(document, "btnSave_Click", document, EventArgs.Empty)
                            If Not document.IsDisposed Then document.Close()
                        End Sub)
                    Dim menu = CType(grid, BCCAS.Data.GridView).ContextMenuOnRows, at = grid.GetCellDisplayRectangle(grid.CurrentCell.ColumnIndex, grid.CurrentCell.RowIndex, False)
                    ' OnMouseDown is protected, so it is invoked by reflection. The right press
                    ' lands two pixels inside the current cell's rectangle.
                    GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New MouseEventArgs(MouseButtons.Right, 1, at.X + 2, at.Y + 2, 0)})
                    ' Records whether the menu shows, plus the texts of its visible, enabled
                    ' items.
                    menuShown = menu.Visible & ": " & String.Join(", ", menu.Items.OfType(Of ToolStripMenuItem).Where(Function(i) i.Visible AndAlso i.Enabled).Select(Function(i) i.Text))
                    ' Clicking «Редактировать» opens the VBK card handled by the WhenOpen above.
                    menu.Items.Cast(Of ToolStripItem).Single(Function(i) i.Text = "Редактировать").PerformClick()
                    ' «Удалить» on the bank's own PD, answered «Да».
                    choose(grid, "S8-СВОЙ")
                    ' The DialogResult.Yes given to Driving answers this removal's confirmation.
                    DocumentJobs.Handler(card, "btnRemovePD_Click", card, EventArgs.Empty)
                    left = rowsOf(grid)
                End Sub), DialogResult.Yes)
            ' «Изменить» on the debt change opens its card filled; «Удалить» on the other fulfilment, answered «Да», then «OK».
            jobs.Driving(Of FrmUK_Credit)(Sub() frm.Edit(),
                Sub(card) Jobs06_UkMoreTests.OnCard(card, Sub()
                    CType(Field(card, "cmbVBKSection"), ComboBox).SelectedValue = "R3"
                    CType(Field(card, "tabs"), TabControl).SelectedTab = CType(Field(card, "tabPDInfo"), TabPage)
                    Dim grid = CType(Field(card, "gridPD"), DataGridView)
                    ' Type 2 is the debt change. Its card is only read, then closed without
                    ' saving.
                    chooseType(grid, "2")
                    Jobs06_UkMoreTests.WhenOpen(Of FrmZADOLD)(
                        Sub(d)
                            debtEdited = Field(d, "tbD_IZM").Text & " " & Field(d, "tbSUMK").Text & " | " & Field(d, "cmbKOD").Text
                            d.Close()
                        End Sub)
                    ' btnEditPD_Click opens the FrmZADOLD registered just above.
                    DocumentJobs.Handler(card, "btnEditPD_Click", card, EventArgs.Empty)
                    chooseType(grid, "4")
                    ' Removing type 4 is answered Yes, then OK, in the order Driving lists them.
                    DocumentJobs.Handler(card, "btnRemovePD_Click", card, EventArgs.Empty)
                    othersLeft = othersOf(grid)
                End Sub), DialogResult.Yes, DialogResult.OK)

            ' Types 3 and 5 carry the numbers typed in their cards. The other two have no N_GTD.
            Assert.Equal({"2 ", "3 S8-ВБК", "4 ", "5 S8-СВОЙ"}, listed.OrderBy(Function(x) x))
            Assert.Equal({"2 01.06.2012 00151 70", "4 02.07.2012 S8 30"}, others)
            Assert.StartsWith("01.06.2012 70", debtEdited)
            Assert.EndsWith(" | Начисление начальной задолженности в новой валюте", debtEdited) ' its stored kind 00151 shown
            ' Only the debt change is left after the other fulfilment's removal.
            Assert.Equal({"2 01.06.2012 00151 70"}, othersLeft)
            Assert.Equal("True: Добавить ПД, Добавить ПД из переводной ВБК, Редактировать, Удалить", menuShown)
            Assert.Equal("S8-ВБК 100,00", edited)
            Assert.Equal({"2 ", "3 S8-ВБК", "4 "}, left.OrderBy(Function(x) x))
            ' Single requires exactly one VBK document for this UK. Its stored SUMP reflects the
            ' edit to 90.
            Assert.Equal(90D, CDec(jobs.Rows("SPR_CONFIRM_VBK_SELECT", "@RESIDENT_ID", jobs.ResidentID, "@PS_ID", a).Rows.Cast(Of DataRow).Single()("SUMP")))
            Assert.Empty(jobs.Rows("SPR_CONFIRM_SELECT_PD_181I", "@RESIDENT_ID", jobs.ResidentID).Rows)
        End Using
    End Sub

    ''' <summary>
    ''' Delegates to the shared helper so the calls here stay short.
    ''' </summary>
    Private Shared Function Field(frm As Form, name As String) As Control
        Return Jobs06_UkMoreTests.Field(frm, name)
    End Function

    Private Shared Sub Pick(frm As Form, name As String, text As String)
        Jobs06_UkMoreTests.Pick(frm, name, text)
    End Sub

End Class

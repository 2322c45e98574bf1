' Group 9: confirming documents (ПД) and their certificates (СПД), through the list windows FrmMDI_PD and FrmMDI_SPD.

<Collection("Database")>
Public Class Jobs09_ConfirmingDocumentsTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    Private Shared Function Listed(grid As BCCAS.Data.GridView, column As String) As List(Of Integer)
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells(column).Value)).OrderBy(Function(x) x).ToList()
    End Function

    <Fact>
    Public Sub BrowseConfirmingDocuments_ListsTheCurrentClientsDocuments() ' 9.1
        Using jobs As New DocumentJobs(db)
            Dim ps = jobs.RegisterUK()
            Dim a = jobs.AddDocument(ps, "ГТД-1", "10")
            Dim b = jobs.AddDocument(ps, "ГТД-2", "20")
            ' A third on a contract without a UK, entered in the register's card («Добавить»), the contract chosen from its list.
            Dim dog = jobs.AddContract("К-47")
            Dim frm = jobs.Open(Of FrmMDI_PD)(MDI.MDIForm.PD)
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmDogovorSelection)(
                    Sub(f)
                        f.gridDogovor.CurrentCell = f.gridDogovor.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("DOG_ID").Value) = dog).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                        DocumentJobs.Handler(f, "btnSelect_Click", f, EventArgs.Empty)
                    End Sub)
                answers.Answer(Of FrmPDD)(
                    Sub(d)
                        d.cmbPRIZ_138.SelectedIndex = 2
                        DocumentJobs.Handler(d, "btnFindDogovor_Click", d, EventArgs.Empty)
                        d.tbD_DOC.Text = "01.05.2024"
                        d.tbN_GTD.Text = "ГТД-47"
                        d.cmbKODD.SelectedIndex = d.cmbKODD.FindString("02_3")
                        d.cmbPRIZ_POST.SelectedIndex = 0
                        d.cmbKODS.SelectedIndex = d.cmbKODS.FindString("276")
                        d.cmbVALP.SelectedIndex = d.cmbVALP.FindStringExact("840")
                        d.tbSUMP.Text = "30"
                        d.cmbVALK.SelectedIndex = d.cmbVALK.FindStringExact("840")
                        d.tbSUMK.Text = "30"
                        d.cmdAdd.PerformClick()
                    End Sub)
                frm.Add()
                Assert.True(answers.Texts.Any(Function(t) t.Contains("Подтверждающий документ добавлен.")), String.Join(" | ", answers.Texts))
            End Using
            Dim third = jobs.Rows("SPR_CONFIRM_SELECT_PD_181I", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Max(Function(r) CInt(r("PD_ID")))

            frm = jobs.Open(Of FrmMDI_PD)(MDI.MDIForm.PD)

            Assert.Equal({a, b, third}, Listed(frm.Table, "PD_ID"))
            Assert.Contains(MDI.CurrentID.PD_ID, {a, b, third})
            ' Each with its UK's number (N_PS by PS_ID) and its contract's number and date (the UK's К-1; the third's К-47).
            Dim nPS = CStr(jobs.Rows("UK_SELECT", "@PS_ID", ps).Rows(0)("N_PS")).Trim()
            Assert.Equal({nPS & " | К-1 | 10.01.2024", nPS & " | К-1 | 10.01.2024", " | К-47 | 10.01.2024"},
                         frm.Table.Rows.Cast(Of DataGridViewRow).OrderBy(Function(r) CInt(r.Cells("PD_ID").Value)).
                             Select(Function(r) String.Join(" | ", {"N_PS", "N_KONTR", "D_KONTR"}.Select(Function(k) String.Format("{0:dd.MM.yyyy}", r.Cells(k).Value).Trim()))))
            Assert.All(frm.Table.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Equal("181-И", String.Format("{0}", r.Cells("PRIZ_138_TEXT").Value))) ' the card's instruction

            ' A second PD typed in the first one's certificate; «Изменить» on the first opens its card with its fields and its
            ' certificate's: number, date of presentation, the lowest and highest number of its PD.
            Dim spr = CInt(jobs.Rows("SPR_CONFIRM_SELECT_BY_ID", "@PD_ID", a).Rows(0)("SPR_ID"))
            jobs.AddDocument(ps, "ГТД-3", "5", spr:=spr)
            frm = jobs.Open(Of FrmMDI_PD)(MDI.MDIForm.PD)
            frm.Table.CurrentCell = frm.Table.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PD_ID").Value) = a).Cells("PD_ID")
            Dim shown As String = Nothing
            Using answers = New ModalAnswers().Answer(Of FrmPDD)(Sub(d) shown = String.Join(" | ", d.Text, d.cmbNumberSpravki.Text, d.tbD_PRED.Text, d.tbNPP_First.Text, d.tbNPP_Last.Text, d.tbNPP.Text, d.tbN_GTD.Text, d.tbSUMK.Text))
                frm.Edit()
                Assert.Empty(answers.Texts)
            End Using
            Assert.Equal(String.Join(" | ", "Редактирование подтверждающего документа", spr, "02.05.2024", "1", "2", "1", "ГТД-1", "10"), shown)
        End Using
    End Sub

    ' 9.1 A third party added from the PD card while the database is lost right after its saving: the card reports that
    ' the list of third parties was not read, and goes on.
    <Fact>
    Public Sub AddConfirmingDocument_ThirdPartiesNotReadAfterAddingOne_IsReported()
        Using jobs As New DocumentJobs(db)
            Dim frm = jobs.Open(Of FrmMDI_PD)(MDI.MDIForm.PD)
            Dim server As String = Environment.GetEnvironmentVariable("BCCAS_SERVER")
            Dim texts As List(Of String)
            Try
                Using answers As New ModalAnswers()
                    answers.Answer(Of FrmEDIT_THIRD_PARTY)(
                        Sub(f)
                            f.tbNAME.Text = "Payer Corp"
                            f.cmbKODS.SelectedIndex = f.cmbKODS.FindStringExact("156")
                            f.btnSave.PerformClick()
                            Environment.SetEnvironmentVariable("BCCAS_SERVER", "127.0.0.1,1")
                        End Sub)
                    answers.Answer(Of FrmPDD)(Sub(d) DocumentJobs.Handler(d, "btnAddThirdParty_Click", d, EventArgs.Empty))
                    texts = answers.Texts
                    frm.Add()
                End Using
            Finally
                Environment.SetEnvironmentVariable("BCCAS_SERVER", server)
            End Try
            Assert.True(texts.Any(Function(t) t.Contains("Ошибка чтения информации Третьих лиц.")), String.Join(" | ", texts))
        End Using
    End Sub

    <Fact>
    Public Sub BrowseCertificates_ListsCertificatesAndTheDocumentsOfTheCurrentOne() ' 9.2, 9.4, 9.7 (one row per certificate, its count of PD and their sum)
        Using jobs As New DocumentJobs(db)
            Dim ps = jobs.RegisterUK()
            Dim a = jobs.AddDocument(ps, "ГТД-5", "10")

            Dim frm = jobs.Open(Of FrmMDI_SPD)(MDI.MDIForm.SPD)

            Dim spd = CInt(jobs.Rows("SPR_CONFIRM_SELECT_BY_ID", "@PD_ID", a).Rows(0)("SPR_ID"))
            Assert.Equal({spd}, Listed(frm.GridSPD, "SPR_ID"))
            Assert.Equal(CStr(jobs.Rows("UK_SELECT", "@PS_ID", ps).Rows(0)("N_PS")).Trim(), frm.GridSPD.Rows(0).Cells("N_PS").Value.ToString().Trim()) ' its UK's number
            Assert.Equal("181-И", String.Format("{0}", frm.GridSPD.Rows(0).Cells("PRIZ_138_TEXT").Value)) ' its card's instruction
            Assert.Equal(Color.Black, frm.GridSPD.GetRowColor(0)) ' typed in its card: not loaded (no D_LOAD), no blue row
            Assert.Equal({a}, Listed(frm.GridPD, "PD_ID"))
            DocumentJobs.Handler(frm, "PDContextMenu_Opening", frm.PDContextMenu, New System.ComponentModel.CancelEventArgs())
            Assert.Equal("Закрыть документ для редактирования", frm.PDMenuLock.Text) ' the typed document is open
            ' The list's filters, one after the other: 181-И, then all again.
            For Each item In {frm.menuFilter181, frm.menuFilterAll}
                DocumentJobs.Handler(frm, "SPDContextMenuFilter_ItemClicked", frm.SPDContextMenuFilter, New ToolStripItemClickedEventArgs(item))
                Assert.Equal({spd}, Listed(frm.GridSPD, "SPR_ID"))
            Next
            Assert.Equal({a}, Listed(frm.GridPD, "PD_ID"))

            ' A second document entered in the current certificate («Добавить ПД»): still one row for the certificate.
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmSPR_CONFIRMD_181I)(
                    Sub(d)
                        d.tbD_DOC.Text = "01.05.2024"
                        d.tbN_GTD.Text = "ГТД-6"
                        d.cmbKODD.SelectedIndex = d.cmbKODD.FindString("02_3")
                        d.cmbPRIZ_POST.SelectedIndex = 0
                        d.cmbKODS.SelectedIndex = d.cmbKODS.FindString("276")
                        d.cmbVALP.Text = "840"
                        d.tbSUMP.Text = "5"
                        d.cmbVALK.Text = "840"
                        d.tbSUMK.Text = "5"
                        d.cmdAdd.PerformClick()
                    End Sub)
                frm.AddPD()
                Assert.True(answers.Texts.Any(Function(t) t.Contains("добавлен")), String.Join(" | ", answers.Texts))
            End Using
            DocumentJobs.Handler(frm, "SPDContextMenuFilter_ItemClicked", frm.SPDContextMenuFilter, New ToolStripItemClickedEventArgs(frm.menuFilterAll))
            Assert.Equal({spd}, Listed(frm.GridSPD, "SPR_ID"))
            ' «Количество строк» and the total in the contract's currency: 10 + 5 USD.
            Dim shown = frm.GridSPD.Rows(0).Cells
            Assert.Equal(Tuple.Create(2, "840", 15D), Tuple.Create(CInt(shown("N_ROWS").Value), CStr(shown("TOTAL_VALK").Value).Trim(), CDec(shown("TOTAL_SUMK").Value)))
            Assert.Equal(2, jobs.Rows("SPR_CONFIRM_SELECT_PD_181I", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Count(Function(r) Not IsDBNull(r("SPR_ID")) AndAlso CInt(r("SPR_ID")) = spd))

            ' A document taken out of its certificate (9.7) is no certificate of the list; the list reloads.
            Dim b = jobs.AddDocument(jobs.Rows("SPR_CONFIRM_SELECT_BY_ID", "@PD_ID", a).Rows(0)("PS_ID"), "ГТД-7", "10")
            Dim pd = jobs.Open(Of FrmMDI_PD)(MDI.MDIForm.PD)
            pd.Table.CurrentCell = pd.Table.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PD_ID").Value) = b).Cells("PD_ID")
            jobs.Answering(Sub() pd.Exclude(), DialogResult.Yes)
            frm = jobs.Open(Of FrmMDI_SPD)(MDI.MDIForm.SPD)
            DocumentJobs.Handler(frm, "SPDContextMenuFilter_ItemClicked", frm.SPDContextMenuFilter, New ToolStripItemClickedEventArgs(frm.menuFilterAll))
            Assert.Equal({spd}, Listed(frm.GridSPD, "SPR_ID"))

            ' A second UK of the client with its SPD of the same number (the card numbers SPD per UK): a row of its own.
            Dim ps2 = jobs.RegisterUK()
            Assert.Equal(spd, CInt(jobs.Rows("SPR_CONFIRM_SELECT_BY_ID", "@PD_ID", jobs.AddDocument(ps2, "ГТД-8", "430", "978", "400")).Rows(0)("SPR_ID")))
            frm = jobs.Open(Of FrmMDI_SPD)(MDI.MDIForm.SPD)
            DocumentJobs.Handler(frm, "SPDContextMenuFilter_ItemClicked", frm.SPDContextMenuFilter, New ToolStripItemClickedEventArgs(frm.menuFilterAll))
            Assert.Equal({Tuple.Create(ps, spd, 2, "840", 15D), Tuple.Create(ps2, spd, 1, "978", 400D)},
                         frm.GridSPD.Rows.Cast(Of DataGridViewRow).Select(Function(r) Tuple.Create(CInt(r.Cells("PS_ID").Value), CInt(r.Cells("SPR_ID").Value),
                             CInt(r.Cells("N_ROWS").Value), CStr(r.Cells("TOTAL_VALK").Value).Trim(), CDec(r.Cells("TOTAL_SUMK").Value))).OrderBy(Function(t) t.Item1))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteConfirmingDocument_AfterTheUsersYes_RemovesIt() ' 9.8
        Using jobs As New DocumentJobs(db)
            Dim a = jobs.AddDocument(jobs.RegisterUK(), "ГТД-1", "10")
            Dim frm = jobs.Open(Of FrmMDI_PD)(MDI.MDIForm.PD)

            ' Closed for editing («Закрыть для редактирования»), it is refused with the register's message and stays.
            jobs.Answering(Sub() frm.Lock())
            jobs.Answering(Sub() frm.Delete(), DialogResult.Yes, DialogResult.OK)
            Assert.Contains(jobs.Messages, Function(t) t.Contains("Документ закрыт для редактирования"))
            Assert.Equal(1, jobs.Rows("SPR_CONFIRM_SELECT_BY_ID", "@PD_ID", a).Rows.Count)
            jobs.Answering(Sub() frm.Lock())

            jobs.Answering(Sub() frm.Delete(), DialogResult.Yes)

            Assert.Equal(0, jobs.Rows("SPR_CONFIRM_SELECT_BY_ID", "@PD_ID", a).Rows.Count)
            Assert.Empty(Listed(frm.Table, "PD_ID"))
        End Using
    End Sub

    ' 9.8 «Удалить» of an SPD holding the PD of a DT received from the FTS (made from the DT by the FTS loader and taken
    ' into the SPD from the card's list of DT): the SPD goes, that PD stays outside it, and the program says so.
    <Fact>
    Public Sub DeleteCertificate_DetachesThePDOfADTReceivedFromTheFTS()
        Using jobs As New DocumentJobs(db)
            Dim ps = jobs.RegisterUK()
            ' The PD as the FTS loader (FrmGTD_ES, SPR_CONFIRM_INSERT_FROM_GTD) makes it from a DT received for the UK.
            Dim fromDt = jobs.Insert("SPR_CONFIRM_INSERT_FROM_GTD", "@PD_ID", "@RESIDENT_ID", jobs.ResidentID, "@PS_ID", ps, "@GTD_ID", "GTD-" & Guid.NewGuid().ToString("N").Substring(0, 8),
                                     "@ND", "10702010/010524/0001234", "@N_PC", jobs.Rows("PS_SELECT_BY_ID", "@PS_ID", ps).Rows(0)("N_PS"), "@G011", "ИМ", "@G0121", "40",
                                     "@G221", "840", "@G222", 10D, "@GD0", "20240501", "@UID", BCCAS.Current.User.UID, "@PD_VBK_ID", 0, "@PD_NEW_ID", 0)
            Dim frm = jobs.Open(Of FrmMDI_SPD)(MDI.MDIForm.SPD)
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmGTD_ListView)(
                    Sub(list)
                        list.gvDocs.CurrentCell = list.gvDocs.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PD_ID").Value) = fromDt).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                        list.btnSelect.PerformClick()
                    End Sub)
                answers.Answer(Of FrmSPR_CONFIRMD_181I)(
                    Sub(d)
                        d.cmbUK.SelectedValue = ps
                        DocumentJobs.Handler(d, "btnSelect_Click", d, EventArgs.Empty)
                        d.tbD_PRED.Text = "02.05.2024"
                        d.tbD_DOC.Text = "01.05.2024"
                        d.tbN_GTD.Text = "10702010/010524/0001234"
                        d.cmbKODD.SelectedIndex = d.cmbKODD.FindString("01_3")
                        d.cmbPRIZ_POST.SelectedIndex = 0
                        d.cmbKODS.SelectedIndex = d.cmbKODS.FindString("276")
                        d.cmbVALP.Text = "840"
                        d.tbSUMP.Text = "10"
                        d.cmbVALK.Text = "840"
                        d.tbSUMK.Text = "10"
                        d.cmdAdd.PerformClick()
                    End Sub)
                frm.Add("2")
                Assert.True(answers.Texts.Any(Function(t) t.Contains("изменён")), String.Join(" | ", answers.Texts))
            End Using
            Dim spd = jobs.Rows("SPR_CONFIRM_SELECT_BY_ID", "@PD_ID", fromDt).Rows(0)("SPR_ID")
            Assert.False(IsDBNull(spd))
            frm = jobs.Open(Of FrmMDI_SPD)(MDI.MDIForm.SPD)
            frm.GridSPD.CurrentCell = frm.GridSPD.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("SPR_ID").Value) = CInt(spd)).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
            jobs.Answering(Sub() frm.Delete(), DialogResult.Yes, DialogResult.OK)

            Assert.Contains(jobs.Messages, Function(t) t.Contains("Одна ДТ, полученная из ФТС России, была исключена из СПД"))
            Dim kept = jobs.Rows("SPR_CONFIRM_SELECT_BY_ID", "@PD_ID", fromDt).Rows
            Assert.Equal(1, kept.Count)
            Assert.True(IsDBNull(kept(0)("SPR_ID")))
            Assert.Empty(Listed(frm.GridSPD, "SPR_ID"))
        End Using
    End Sub

    <Fact>
    Public Sub ConfirmingDocumentTotals_SumPerCurrencyLeavingOutDocumentsNotCounted() ' 9.10
        Using jobs As New DocumentJobs(db)
            Dim ps = jobs.RegisterUK()
            jobs.AddDocument(ps, "ГТД-1", "10", "978", "9")
            jobs.AddDocument(ps, "ГТД-2", "5")
            jobs.AddDocument(ps, "ГТД-3", "1000", notCalc:=True)
            Dim frm = jobs.Open(Of FrmMDI_PD)(MDI.MDIForm.PD)

            DocumentJobs.Handler(frm, "PDTotalSum")

            Dim totals = DirectCast(frm.GetType().GetField("TOTAL", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm), DataTable)
            Dim usd = totals.Select("VAL = '840'").Single()
            Assert.Equal(15D, CDec(usd("VALP_SUM_TOTAL")))
            Assert.Equal(5D, CDec(usd("VALK_SUM_TOTAL")))
            Assert.Equal(9D, CDec(totals.Select("VAL = '978'").Single()("VALK_SUM_TOTAL")))
        End Using
    End Sub

    <Fact>
    Public Sub LockAndAuthoriseConfirmingDocument_SetTheMarks() ' 4.2/4.3 on confirming documents
        Using jobs As New DocumentJobs(db)
            Dim a = jobs.AddDocument(jobs.RegisterUK(), "ГТД-1", "10")
            Dim frm = jobs.Open(Of FrmMDI_PD)(MDI.MDIForm.PD)

            jobs.Answering(Sub() frm.Lock())
            jobs.Answering(Sub() frm.Authorise())

            Dim row = jobs.Rows("SPR_CONFIRM_SELECT_BY_ID", "@PD_ID", a).Rows(0)
            Assert.Equal("*", CStr(row("PR_CLOSE")))
            Assert.False(IsDBNull(row("D_AUTHORISE")))
            Assert.Empty(jobs.Messages)
        End Using
    End Sub

    ' 9.3 A new certificate opened with no UK chosen (no current UK in the main window): the card proposes the first
    ' of the client's UK and leaves the list open to choose another.
    <Fact>
    Public Sub AddCertificate_WithoutACurrentUK_LeavesTheUKToChoose()
        Using jobs As New DocumentJobs(db)
            jobs.RegisterUK()
            Dim second = jobs.RegisterUK()
            Dim open As Boolean = False
            Dim chosen As Integer = 0
            Using answers = New ModalAnswers().Answer(Of FrmSPR_CONFIRMD_181I)(
                    Sub(d)
                        open = d.cmbUK.Enabled
                        d.cmbUK.SelectedValue = second
                        chosen = CInt(d.GetType().GetField("_ps_id", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(d))
                        d.Close()
                    End Sub)
                Using d As New FrmSPR_CONFIRMD_181I(Action.Insert, jobs.ResidentID)
                    d.ShowDialog()
                End Using
            End Using
            Assert.True(open)
            Assert.Equal(second, chosen)
        End Using
    End Sub

End Class

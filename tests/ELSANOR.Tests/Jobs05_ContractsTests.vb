' Group 5: contracts and credit agreements (Документы → Контракты (договоры)), through FrmMDI_DOGOVOR.

<Collection("Database")>
Public Class Jobs05_ContractsTests
    Private ReadOnly db As DatabaseFixture

    ''' <summary>
    ''' xUnit passes in the shared "Database" collection fixture. The class only keeps it so that
    ''' each test can build a DocumentJobs on it.
    ''' </summary>
    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>
    ''' Returns the DOG_ID of every row in the grid, sorted ascending, so the asserts do not depend
    ''' on the grid's own order. An empty grid gives an empty list, and DeleteContract relies on
    ''' that. A DBNull id would make CInt throw.
    ''' </summary>
    Private Shared Function Listed(grid As BCCAS.Data.GridView) As List(Of Integer)
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("DOG_ID").Value)).OrderBy(Function(x) x).ToList()
    End Function

    <Fact>
    Public Sub BrowseContracts_ListsTheCurrentClientsContracts() ' 5.1
        Using jobs As New DocumentJobs(db)
            ' К-1 with a UK on it, taken off the register (FrmUK_Close).
            Dim ps = jobs.RegisterUK()
            Dim uks = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            ' Makes the new UK's row current so that Deregistration acts on it. Single fails if
            ' that PS_ID is missing or appears twice.
            uks.Table.CurrentCell = uks.Table.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PS_ID").Value) = ps).Cells("PS_ID")
            ' Driving takes the call that opens the modal FrmUK_Close and the action that fills
            ' the card and presses it.
            jobs.Driving(Of FrmUK_Close)(Sub() uks.Deregistration(),
                Sub(f)
                    ' FindStringExact returns -1 when no entry matches, which leaves the combo
                    ' with no selection.
                    f.cmbO_CLOSE.SelectedIndex = f.cmbO_CLOSE.FindStringExact("6.1.2")
                    ' The close date is the base date in dd.MM.yyyy, the same text later expected
                    ' in the contract's LAST_D_CLOSE cell.
                    f.tbD_CLOSE.Text = Common.gBaseDate.ToString("dd.MM.yyyy")
                    Jobs06_UkMoreTests.OnCard(f, Sub() DocumentJobs.Handler(f, "btnUK_Close_Click", f, EventArgs.Empty))
                End Sub)
            Dim uk = jobs.Rows("PS_SELECT_BY_ID", "@PS_ID", ps).Rows(0)
            ' The collected messages are the failure text, so a refused close shows its reason.
            Assert.False(IsDBNull(uk("D_CLOSE")), String.Join(" | ", jobs.Messages))
            ' Only the two new contracts' ids are returned. К-1's id is found afterwards as the
            ' one remaining row.
            Dim a = jobs.AddContract("К-2")
            Dim b = jobs.AddContract("К-3")

            Dim frm = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)

            ' c is the single listed id that is neither a nor b. Single fails unless exactly one
            ' such id exists.
            Dim c = Listed(frm.Table).Single(Function(x) x <> a AndAlso x <> b)
            ' Because Listed sorts, this requires exactly three contracts with c < a < b, meaning
            ' К-1 was stored before the two added here.
            Assert.Equal({c, a, b}, Listed(frm.Table))
            Assert.Contains(MDI.CurrentID.DOG_ID, {a, b, c})
            ' Each names its counterparty; К-1 its UK's number, date and date taken off the register, the others none.
            Assert.All(frm.Table.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Equal("Lieferant GmbH", r.Cells("IN_PART_NAMEP").FormattedValue))
            ' Joins the three UK cells, trimmed. Empty cells give empty parts, so a contract with
            ' no UK reads " |  | ".
            Dim shown = Function(r As DataGridViewRow) String.Join(" | ", {"LAST_N_PS", "LAST_D_PS", "LAST_D_CLOSE"}.Select(Function(k) CStr(r.Cells(k).FormattedValue).Trim()))
            ' Rows keyed by DOG_ID. ToDictionary throws on a duplicate id.
            Dim rows = frm.Table.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(r) CInt(r.Cells("DOG_ID").Value))
            ' Example: the stored N_PS trimmed, then D_PS as dd.MM.yyyy, then the base date typed
            ' as the close date, joined by " | ".
            Assert.Equal(CStr(uk("N_PS")).Trim() & " | " & CDate(uk("D_PS")).ToString("dd.MM.yyyy") & " | " & Common.gBaseDate.ToString("dd.MM.yyyy"), shown(rows(c)))
            Assert.Equal(" |  | ", shown(rows(a)))
            Assert.Equal(" |  | ", shown(rows(b)))
            ' Typed in their cards, none reads «загруженные и неавторизованные» (blue): К-1 with its UK black, the others green.
            Assert.Equal({Color.Black, Color.Green, Color.Green}, {c, a, b}.Select(Function(x) frm.GridDogovor.GetRowColor(rows(x).Index)).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub DeleteContract_AfterTheUsersYes_RemovesItWithItsAddenda() ' 5.7
        Using jobs As New DocumentJobs(db)
            Dim a = jobs.AddContract("К-1")
            Dim frm = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)

            ' Answering runs Delete and answers its confirmation with Yes.
            jobs.Answering(Sub() frm.Delete(), DialogResult.Yes)

            ' The contract must be gone from the database, not just from the grid.
            Assert.Equal(0, jobs.Rows("DOGOVOR_SELECT_BY_ID", "@DOG_ID", a).Rows.Count)
            Assert.Empty(Listed(frm.Table))
        End Using
    End Sub

    <Fact>
    Public Sub ContractHistory_ShowsTheAddendaOfTheCurrentContract() ' 5.8
        Using jobs As New DocumentJobs(db)
            ' A client with no contract yet: the menu's «История» opens the empty list of versions.
            Dim none = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)
            ' «История» toggles the panel. If the panel is already open, it is collapsed first so
            ' that the menu click below is shown to open it.
            If Not none.SplitContainerDogovor.Panel2Collapsed Then DocumentJobs.Handler(none, "DogovorHistory")
            ' Raises the context menu handler with the history item as the clicked item.
            DocumentJobs.Handler(none, "DocumentsContextMenu_ItemClicked", none.DOGContextMenu, New ToolStripItemClickedEventArgs(none.DOGMenuHistory))
            Assert.False(none.SplitContainerDogovor.Panel2Collapsed)
            Assert.Equal(0, none.GridNPP.Rows.Count)

            ' К-1 with a UK on it (registered in the UK card), taken off the register (FrmUK_Close), and an addendum to К-1.
            Dim ps = jobs.RegisterUK()
            Dim uks = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            jobs.Driving(Of FrmUK_Close)(Sub() uks.Deregistration(),
                Sub(f)
                    f.cmbO_CLOSE.SelectedIndex = f.cmbO_CLOSE.FindStringExact("6.1.2")
                    f.tbD_CLOSE.Text = Common.gBaseDate.ToString("dd.MM.yyyy")
                    Jobs06_UkMoreTests.OnCard(f, Sub() DocumentJobs.Handler(f, "btnUK_Close_Click", f, EventArgs.Empty))
                End Sub)
            Dim uk = jobs.Rows("PS_SELECT_BY_ID", "@PS_ID", ps).Rows(0)
            Dim frm = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)
            ' While the Using lasts, each FrmDOGOVOR_Contract that opens is filled and saved.
            ' Texts collects the messages shown.
            Using answers = New ModalAnswers().Answer(Of FrmDOGOVOR_Contract)(
                Sub(d)
                    d.tbN_DOPSOGL.Text = "1"
                    d.tbD_DOPSOGL.Text = "01.03.2024"
                    d.btnSave.PerformClick()
                End Sub)
                ' Exactly one message is expected: the addendum's success.
                frm.AddNPP()
                Assert.True(answers.Texts.Count = 1 AndAlso answers.Texts(0).Contains("Дополнительное соглашение к контракту добавлено."), String.Join(" | ", answers.Texts))
            End Using
            ' Reopened so the grids are loaded again with the new addendum.
            frm = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)

            ' Collapsed first. The assert then shows GridNPP holds no rows until the history is
            ' opened.
            If Not frm.SplitContainerDogovor.Panel2Collapsed Then DocumentJobs.Handler(frm, "DogovorHistory")
            Assert.Equal(0, frm.GridNPP.Rows.Count)
            DocumentJobs.Handler(frm, "DogovorHistory")

            Assert.False(frm.SplitContainerDogovor.Panel2Collapsed)
            ' Two versions, numbered 1 and 2, are compared after sorting.
            Assert.Equal({1, 2}, frm.GridNPP.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("DOG_NPP").Value)).OrderBy(Function(x) x).ToArray())
            ' Each version names the contract's UK: «Номер УК», «Дата УК», «Дата снятия с учёта УК».
            Assert.All(frm.GridNPP.Rows.Cast(Of DataGridViewRow),
                       Sub(r) Assert.Equal(CStr(uk("N_PS")).Trim() & " | " & CDate(uk("D_PS")).ToString("dd.MM.yyyy") & " | " & Common.gBaseDate.ToString("dd.MM.yyyy"),
                                           String.Join(" | ", {"N_PS", "D_PS", "D_CLOSE"}.Select(Function(k) String.Format("{0:dd.MM.yyyy}", r.Cells(k).Value).Trim()))))
            ' The open addendum's menu offers «Удалить» and «Закрыть…»; closed by it, «Открыть…» and no «Удалить».
            Dim menu = Function()
                           ' Makes version 2 current, raises the menu's Opening event, and reports
                           ' Delete's Enabled state and the lock item's text. Concatenating a
                           ' Boolean gives "True" or "False".
                           frm.GridNPP.SetCurrentRow(frm.GridNPP.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("DOG_NPP").Value) = 2).Index)
                           DocumentJobs.Handler(frm, "NPPContextMenu_Opening", frm.NPPContextMenu, New ComponentModel.CancelEventArgs())
                           Return frm.NPPMenuDelete.Enabled & " " & frm.NPPMenuLock.Text
                       End Function
            Assert.Equal("True Закрыть документ для редактирования", menu())
            ' Clicking the lock item closes version 2. The next menu() call shows the opposite
            ' item and Delete disabled.
            DocumentJobs.Handler(frm, "NPPContextMenu_ItemClicked", frm.NPPContextMenu, New ToolStripItemClickedEventArgs(frm.NPPMenuLock))
            Assert.Equal("False Открыть документ для редактирования", menu())

            ' A second toggle collapses the panel again.
            DocumentJobs.Handler(frm, "DogovorHistory")
            Assert.True(frm.SplitContainerDogovor.Panel2Collapsed)
        End Using
    End Sub

    <Fact>
    Public Sub LockAndAuthoriseContract_SetTheMarks() ' 4.2/4.3 on contracts
        Using jobs As New DocumentJobs(db)
            Dim a = jobs.AddContract("К-1")
            Dim frm = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)

            ' Each call's prompts are answered with Answering's default.
            jobs.Answering(Sub() frm.Lock())
            jobs.Answering(Sub() frm.Authorise())

            Dim row = jobs.Rows("DOGOVOR_SELECT_BY_ID", "@DOG_ID", a).Rows(0)
            ' Locking is stored as "*" in PR_CLOSE, and authorising as a non-null D_AUTHORISE.
            Assert.Equal("*", CStr(row("PR_CLOSE")))
            Assert.False(IsDBNull(row("D_AUTHORISE")))
            ' No message may have been shown during either step.
            Assert.Empty(jobs.Messages)
        End Using
    End Sub

End Class

' Group 5: contracts and credit agreements (Документы → Контракты (договоры)), through FrmMDI_DOGOVOR.

<Collection("Database")>
Public Class Jobs05_ContractsTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    Private Shared Function Listed(grid As BCCAS.Data.GridView) As List(Of Integer)
        Return CType(grid, DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("DOG_ID").Value)).OrderBy(Function(x) x).ToList()
    End Function

    <Fact>
    Public Sub BrowseContracts_ListsTheCurrentClientsContracts() ' 5.1
        Using jobs As New DocumentJobs(db)
            Dim a = jobs.AddContract("К-1")
            Dim b = jobs.AddContract("К-2")

            Dim frm = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)

            Assert.Equal({a, b}, Listed(frm.Table))
            Assert.Contains(MDI.CurrentID.DOG_ID, {a, b})
            ' Each names its counterparty.
            Assert.All(CType(frm.Table, DataGridView).Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Equal("Lieferant GmbH", r.Cells("IN_PART_NAMEP").FormattedValue))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteContract_AfterTheUsersYes_RemovesItWithItsAddenda() ' 5.7
        Using jobs As New DocumentJobs(db)
            Dim a = jobs.AddContract("К-1")
            Dim frm = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)

            jobs.Answering(Sub() frm.Delete(), DialogResult.Yes)

            Assert.Equal(0, jobs.Rows("DOGOVOR_SELECT_BY_ID", "@DOG_ID", a).Rows.Count)
            Assert.Empty(Listed(frm.Table))
        End Using
    End Sub

    <Fact>
    Public Sub ContractHistory_ShowsTheAddendaOfTheCurrentContract() ' 5.8
        Using jobs As New DocumentJobs(db)
            Dim a = jobs.AddContract("К-1")
            Dim frm = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)

            If Not frm.SplitContainerDogovor.Panel2Collapsed Then DocumentJobs.Handler(frm, "DogovorHistory")
            Assert.Equal(0, CType(frm.GridNPP, DataGridView).Rows.Count)
            DocumentJobs.Handler(frm, "DogovorHistory")

            Assert.False(frm.SplitContainerDogovor.Panel2Collapsed)
            Assert.Equal({1}, CType(frm.GridNPP, DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("DOG_NPP").Value)).ToArray())

            DocumentJobs.Handler(frm, "DogovorHistory")
            Assert.True(frm.SplitContainerDogovor.Panel2Collapsed)
        End Using
    End Sub

    <Fact>
    Public Sub LockAndAuthoriseContract_SetTheMarks() ' 4.2/4.3 on contracts
        Using jobs As New DocumentJobs(db)
            Dim a = jobs.AddContract("К-1")
            Dim frm = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)

            jobs.Answering(Sub() frm.Lock())
            jobs.Answering(Sub() frm.Authorise())

            Dim row = jobs.Rows("DOGOVOR_SELECT_BY_ID", "@DOG_ID", a).Rows(0)
            Assert.Equal("*", CStr(row("PR_CLOSE")))
            Assert.False(IsDBNull(row("D_AUTHORISE")))
            Assert.Empty(jobs.Messages)
        End Using
    End Sub

End Class

' Group 9: confirming documents (ПД) and their certificates (СПД), through the list windows FrmMDI_PD and FrmMDI_SPD.

<Collection("Database")>
Public Class Jobs09_ConfirmingDocumentsTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>A confirming document of a certificate (form 181-И), saved as FrmSPR_CONFIRMD_181I saves it.</summary>
    Private Shared Function Document(jobs As DocumentJobs, residentID As Integer, sprID As Integer, nGtd As String,
                                     valp As String, sump As Decimal, valk As String, sumk As Decimal, Optional notCalc As Object = Nothing) As Integer
        Return jobs.Insert("SPR_CONFIRM_INSERT", "@PD_ID", "@RESIDENT_ID", residentID, "@SPR_ID", sprID, "@PS_ID", 1, "@PRIZ_138", "2",
                           "@N_GTD", nGtd, "@D_DOC", New Date(2024, 5, 1), "@D_PRED", New Date(2024, 5, 2), "@NPP", 1, "@KODD", "01_3",
                           "@VALP", valp, "@SUMP", sump, "@VALK", valk, "@SUMK", sumk, "@PR_NOT_CALC", If(notCalc, DBNull.Value))
    End Function

    Private Shared Function Listed(grid As BCCAS.Data.GridView, column As String) As List(Of Integer)
        Return CType(grid, DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells(column).Value)).OrderBy(Function(x) x).ToList()
    End Function

    <Fact>
    Public Sub BrowseConfirmingDocuments_ListsTheCurrentClientsDocuments() ' 9.1
        Using jobs As New DocumentJobs(db)
            Dim ps = jobs.RegisterUK()
            Dim a = jobs.AddDocument(ps, "ГТД-1", "10")
            Dim b = jobs.AddDocument(ps, "ГТД-2", "20")

            Dim frm = jobs.Open(Of FrmMDI_PD)(MDI.MDIForm.PD)

            Assert.Equal({a, b}, Listed(frm.Table, "PD_ID"))
            Assert.Contains(MDI.CurrentID.PD_ID, {a, b})
        End Using
    End Sub

    <Fact>
    Public Sub BrowseCertificates_ListsCertificatesAndTheDocumentsOfTheCurrentOne() ' 9.2
        Using jobs As New DocumentJobs(db)
            Dim a = jobs.AddDocument(jobs.RegisterUK(), "ГТД-5", "10")

            Dim frm = jobs.Open(Of FrmMDI_SPD)(MDI.MDIForm.SPD)

            Assert.Equal({CInt(jobs.Rows("SPR_CONFIRM_SELECT_BY_ID", "@PD_ID", a).Rows(0)("SPR_ID"))}, Listed(frm.GridSPD, "SPR_ID"))
            Assert.Equal({a}, Listed(frm.GridPD, "PD_ID"))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteConfirmingDocument_AfterTheUsersYes_RemovesIt() ' 9.8
        Using jobs As New DocumentJobs(db)
            Dim a = jobs.AddDocument(jobs.RegisterUK(), "ГТД-1", "10")
            Dim frm = jobs.Open(Of FrmMDI_PD)(MDI.MDIForm.PD)

            jobs.Answering(Sub() frm.Delete(), DialogResult.Yes)

            Assert.Equal(0, jobs.Rows("SPR_CONFIRM_SELECT_BY_ID", "@PD_ID", a).Rows.Count)
            Assert.Empty(Listed(frm.Table, "PD_ID"))
        End Using
    End Sub

    <Fact>
    Public Sub ConfirmingDocumentTotals_SumPerCurrencyLeavingOutDocumentsNotCounted() ' 9.10
        Using jobs As New DocumentJobs(db)
            Document(jobs, jobs.ResidentID, 1, "ГТД-1", "840", 10D, "978", 9D)
            Document(jobs, jobs.ResidentID, 1, "ГТД-2", "840", 5D, "840", 5D)
            Document(jobs, jobs.ResidentID, 1, "ГТД-3", "840", 1000D, "840", 1000D, "*")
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

End Class

' Group 6: registered contracts (УК) and deal passports (ПС), through the list window FrmMDI_UK.

<Collection("Database")>
Public Class Jobs06_UkPsTests
    ''' <summary>
    ''' The database fixture shared by the "Database" collection, given to every test through the
    ''' constructor.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>A registered contract of the client (PRIZ_138 "2" the 181-И form, "1" the 138-И passport).</summary>
    Private Shared Function Registered(jobs As DocumentJobs, residentID As Integer, nPS As String, Optional priz138 As String = "2") As Integer
        ' The third argument comes from the character at index 19 of the number: "5" gives 0,
        ' anything else gives 1. For "24020001/1481/0000/1/1" that character is "1", so 1 is
        ' passed. A number shorter than 20 characters throws.
        Return Jobs06_UkMoreTests.Registered(jobs, nPS, If(nPS.Substring(19, 1) = "5", 0, 1), priz138)
    End Function

    ''' <summary>
    ''' Returns the PS_ID of each grid row in ascending order, so the assertions do not depend on
    ''' how the grid sorts its rows.
    ''' </summary>
    Private Shared Function Listed(frm As FrmMDI_UK) As List(Of Integer)
        Return frm.Table.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("PS_ID").Value)).OrderBy(Function(x) x).ToList()
    End Function

    <Fact>
    Public Sub BrowseRegisteredContracts_ListsTheCurrentClientsUK() ' 6.1
        Using jobs As New DocumentJobs(db)
            Dim b = Registered(jobs, jobs.ResidentID, "24020002/1481/0000/2/1", "1")
            Dim a = Registered(jobs, jobs.ResidentID, "24020001/1481/0000/1/1")

            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)

            ' Listed sorts by PS_ID, so {b, a} holds only when b, registered first, got the lower
            ' ID.
            Assert.Equal({b, a}, Listed(frm))
            ' Either contract may be selected when the window opens, so only membership is
            ' required.
            Assert.Contains(MDI.CurrentID.PS_ID, {a, b})
            ' «Тип документа» and «Нормативный правовой акт Банка России»: the 181-И UK and the 138-И passport.
            Dim shown = Function(ps As Integer) String.Join(" | ", {"PS_TYPE", "ACT"}.Select(Function(k) CStr(frm.Table.Rows.Cast(Of DataGridViewRow).
                Single(Function(r) CInt(r.Cells("PS_ID").Value) = ps).Cells(k).FormattedValue).Trim()))
            ' shown joins the trimmed formatted PS_TYPE and ACT cells of the row with that PS_ID.
            ' Single fails if the ID is missing or repeated.
            Assert.Equal("УК | 181-И", shown(a))
            Assert.Equal("ПС | 138-И", shown(b))
            ' A UK typed in its card (no load date) is not blue «загруженные и неавторизованные» (its end date past: purple).
            Assert.Equal(Color.Purple, frm.GridUK.GetRowColor(frm.Table.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PS_ID").Value) = a).Index))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteRegisteredContract_AfterTheUsersYes_RemovesIt() ' 6.9
        Using jobs As New DocumentJobs(db)
            Dim a = Registered(jobs, jobs.ResidentID, "24020001/1481/0000/1/1")
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)

            jobs.Answering(Sub() frm.Delete(), DialogResult.Yes)

            ' The first message is the confirmation answered Yes. Skip(1) requires that nothing
            ' else was shown afterwards.
            Assert.Empty(jobs.Messages.Skip(1))
            ' The contract must be gone both from the database and from the refreshed grid.
            Assert.Equal(0, jobs.Rows("UK_SELECT", "@PS_ID", a).Rows.Count)
            Assert.Empty(Listed(frm))
        End Using
    End Sub

    <Fact>
    Public Sub Deregistration_OfAnOldFormPassport_AsksToConvertItFirst() ' 6.14
        Using jobs As New DocumentJobs(db)
            Registered(jobs, jobs.ResidentID, "24020001/1481/0000/1/1", "1")
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)

            jobs.Answering(Sub() frm.Deregistration())

            Assert.Equal(1, jobs.Messages.Count)
            Assert.Contains("приведение ПС к форме Инструкции № 181-И", jobs.Messages(0))
            ' Besides the single message, the deregistration window FrmUK_Close must not have been
            ' opened.
            Assert.Null(Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) TypeOf f Is FrmUK_Close))
        End Using
    End Sub

    <Fact>
    Public Sub LockAndAuthoriseRegisteredContract_SetTheMarks() ' 4.2/4.3 on UK
        Using jobs As New DocumentJobs(db)
            Dim a = Registered(jobs, jobs.ResidentID, "24020001/1481/0000/1/1")
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)

            jobs.Answering(Sub() frm.Lock())
            jobs.Answering(Sub() frm.Authorise())

            Dim row = jobs.Rows("UK_SELECT", "@PS_ID", a).Rows(0)
            ' Lock leaves "*" in PR_CLOSE and Authorise sets D_AUTHORISE, and neither shows a
            ' message.
            Assert.Equal("*", CStr(row("PR_CLOSE")))
            Assert.False(IsDBNull(row("D_AUTHORISE")))
            Assert.Empty(jobs.Messages)
        End Using
    End Sub

End Class

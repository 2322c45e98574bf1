' Group 8: currency operations (ВО) and their certificates (СВО), through the list windows FrmMDI_VO and FrmMDI_SVO.

<Collection("Database")>
Public Class Jobs08_CurrencyOperationsTests
    ''' <summary>
    ''' The database fixture shared by the "Database" collection; each test opens its own
    ''' DocumentJobs on it.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>
    ''' Returns the ids of one column in ascending order, so expected arrays must also be written in
    ''' ascending order.
    ''' </summary>
    Private Shared Function Listed(grid As BCCAS.Data.GridView, column As String) As List(Of Integer)
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells(column).Value)).OrderBy(Function(x) x).ToList()
    End Function

    <Fact>
    Public Sub BrowseOperations_ListsTheCurrentClientsOperations() ' 8.1
        Using jobs As New DocumentJobs(db)
            Dim a = jobs.AddOperation("1", "10")
            Dim b = jobs.AddOperation("2", "10")

            Dim frm = jobs.Open(Of FrmMDI_VO)(MDI.MDIForm.VO)

            Assert.Equal({a, b}, Listed(frm.Table, "VO_ID"))
            ' Opening the window makes one of the two operations the current one.
            Assert.Contains(MDI.CurrentID.VO_ID, {a, b})
            ' Each with its card's instruction and, under no UK, the number and date of the contract it names.
            Assert.All(frm.Table.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Equal("181-И | К-7 / 10.01.2024", String.Format("{0} | {1}", r.Cells("PRIZ_138_TEXT").Value, r.Cells("N_PS_N_DOG_D_DOG").Value)))
        End Using
    End Sub

    <Fact>
    Public Sub BrowseCertificates_ListsCertificatesAndTheOperationsOfTheCurrentOne() ' 8.2, 8.3 (one row per certificate)
        Using jobs As New DocumentJobs(db)
            Dim a = jobs.AddOperation("7", "10")

            Dim frm = jobs.Open(Of FrmMDI_SVO)(MDI.MDIForm.SVO)

            ' The SVO list has one row per certificate: the SPR_ID read from the operation's own
            ' row.
            Assert.Equal({CInt(jobs.Rows("SPR_VAL_OPR_SELECT_BY_ID", "@VO_ID", a).Rows(0)("SPR_ID"))}, Listed(frm.Table, "SPR_ID"))
            ' The lower grid shows the operations of the current certificate.
            Assert.Equal({a}, Listed(frm.GridVO, "VO_ID"))
            Assert.Equal(Color.Black, frm.GridSVO.GetRowColor(0)) ' typed in its card, not loaded: black
            ' Running the menu's Opening handler sets the text of the lock item from the lock
            ' state of the current operation.
            DocumentJobs.Handler(frm, "VOContextMenu_Opening", frm.VOContextMenu, New System.ComponentModel.CancelEventArgs())
            Assert.Equal("Закрыть документ для редактирования", frm.VOMenuLock.Text) ' the typed operation is open
            ' «Нормативный правовой акт Банка России» and, on a contract without a UK, «Общие для всех строк номер УК или номер / дата контракта».
            Dim shown = frm.Table.Rows(0).Cells
            Assert.Equal("181-И | К-7 / 10.01.2024", String.Format("{0} | {1}", shown("PRIZ_138_TEXT").Value, shown("SVO_N_PS").Value))

            ' A second operation entered in the current certificate («Добавить операцию»): still one row for the certificate.
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmSPR_VAL_OPRD_181I)(
                    Sub(d)
                        d.cmbDIRECTION.SelectedIndex = d.cmbDIRECTION.FindString("1")
                        d.tbN_UVED.Text = "8"
                        d.tbD_UVED.Text = "01.04.2024"
                        d.tbD_SPR.Text = "01.04.2024"
                        d.cmbKODOP.SelectedIndex = d.cmbKODOP.FindStringExact("10100")
                        d.cmbVALP.Text = "840"
                        d.tbSUMP.Text = "5"
                        d.cmbVALK.Text = "840"
                        d.tbSUMK.Text = "5"
                        d.tbN_DOG.Text = "К-7"
                        d.tbD_DOG.Text = "10.01.2024"
                        d.cmbPR_PRED_DOC.SelectedIndex = 4
                        ' cmdAdd saves the filled card.
                        d.cmdAdd.PerformClick()
                    End Sub)
                ' AddVO opens the card for the current certificate, and the handler above fills it
                ' in.
                frm.AddVO()
                ' The collected texts are joined into the failure message, so a failed run shows
                ' what the card actually said.
                Assert.True(answers.Texts.Any(Function(t) t.Contains("добавлен")), String.Join(" | ", answers.Texts))
            End Using
            ' The window is reopened so that it reloads the certificate's rows and count.
            frm = jobs.Open(Of FrmMDI_SVO)(MDI.MDIForm.SVO)
            Assert.Equal({CInt(jobs.Rows("SPR_VAL_OPR_SELECT_BY_ID", "@VO_ID", a).Rows(0)("SPR_ID"))}, Listed(frm.Table, "SPR_ID"))
            Assert.Equal(2, Listed(frm.GridVO, "VO_ID").Count)
            ' N_ROWS counts both operations now in the one certificate.
            Assert.Equal(2, CInt(frm.Table.Rows(0).Cells("N_ROWS").Value)) ' «Количество строк»
        End Using
    End Sub

    <Fact>
    Public Sub DeleteOperation_AfterTheUsersYes_RemovesIt() ' 8.6
        Using jobs As New DocumentJobs(db)
            Dim a = jobs.AddOperation("1", "10")
            Dim frm = jobs.Open(Of FrmMDI_VO)(MDI.MDIForm.VO)

            ' One Yes confirms the delete, and the operation is then gone from both the database
            ' and the list.
            jobs.Answering(Sub() frm.Delete(), DialogResult.Yes)

            Assert.Equal(0, jobs.Rows("SPR_VAL_OPR_SELECT_BY_ID", "@VO_ID", a).Rows.Count)
            Assert.Empty(Listed(frm.Table, "VO_ID"))
        End Using
    End Sub

    <Fact>
    Public Sub LockAndAuthoriseOperation_SetTheMarks() ' 4.2/4.3 on operations
        Using jobs As New DocumentJobs(db)
            Dim a = jobs.AddOperation("1", "10")
            Dim frm = jobs.Open(Of FrmMDI_VO)(MDI.MDIForm.VO)

            ' No answers are given, so neither call may raise a dialog, which the empty Messages
            ' check confirms.
            jobs.Answering(Sub() frm.Lock())
            jobs.Answering(Sub() frm.Authorise())

            Dim row = jobs.Rows("SPR_VAL_OPR_SELECT_BY_ID", "@VO_ID", a).Rows(0)
            Assert.Equal("*", CStr(row("PR_CLOSE")))
            Assert.False(IsDBNull(row("D_AUTHORISE")))
            Assert.Empty(jobs.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ViewCertificateWithoutInstructionMark_ShowsTheOldFormQuietly() ' 8.7 on a certificate of before 138-И
        Using jobs As New DocumentJobs(db)
            ' No PRIZ_138: the certificate's instruction mark was never written.
            jobs.Insert("SPR_VAL_OPR_INSERT", "@VO_ID", "@RESIDENT_ID", jobs.ResidentID, "@SPR_ID", 9, "@NPP", 1,
                        "@N_UVED", "16", "@D_UVED", New Date(2011, 4, 1), "@D_SPR", New Date(2011, 4, 1),
                        "@DIRECTION", "1", "@KODOP", "11030", "@VALP", "840", "@SUMP", 10D, "@VALK", "840", "@SUMK", 10D)
            Dim frm = jobs.Open(Of FrmMDI_VO)(MDI.MDIForm.VO)

            ' View must open the card for the row without its mark and raise no message.
            jobs.Answering(Sub() frm.View())

            Assert.Empty(jobs.Messages)
        End Using
    End Sub

End Class

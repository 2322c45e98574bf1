' Group 7: payments (Документы → Платежи), driven through the list window FrmMDI_OPLATA as the menu opens it.

<Collection("Database")>
Public Class Jobs07_PaymentsTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>A payment of the client of the npp-th of March 2024, entered in the payment card.</summary>
    Private Shared Function Payment(jobs As DocumentJobs, npp As Integer, direction As String, valp As String, sump As Decimal, valk As String, sumk As Decimal) As Integer
        ' Builds a payment through DocumentJobs.AddPayment and returns the id it gives back. npp
        ' is used as the day of March 2024, so it must be between 1 and 31: npp 2 gives dRefer
        ' "02.03.2024". Amounts are passed as text through Decimal.ToString, so they follow the
        ' current culture's format.
        Return jobs.AddPayment(sump.ToString(), direction, valp:=valp, valk:=valk, sumk:=sumk.ToString(), dRefer:=New Date(2024, 3, npp).ToString("dd.MM.yyyy"))
    End Function

    ''' <summary>
    ''' Reads the OPL_ID cell of every grid row in display order, without sorting, so callers that
    ''' compare sets sort the result first.
    ''' </summary>
    Friend Shared Function Listed(frm As FrmMDI_OPLATA) As List(Of Integer)
        Return frm.Table.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("OPL_ID").Value)).ToList()
    End Function

    <Fact>
    Public Sub BrowsePayments_ListsTheCurrentClientsPayments() ' 7.1
        Using jobs As New DocumentJobs(db)
            ' Two payments with different directions and currencies, on different days, so the
            ' list must show both whatever it groups by.
            Dim first = Payment(jobs, 1, "1", "840", 100D, "840", 100D)
            Dim second = Payment(jobs, 2, "2", "978", 50D, "978", 50D)

            Dim frm = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)

            ' Ids are sorted before comparing, so only which payments are listed is checked, not
            ' their order in the grid.
            Assert.Equal({first, second}, Listed(frm).OrderBy(Function(x) x).ToArray())
            ' Opening the window makes one of the listed payments the current one in
            ' MDI.CurrentID.
            Assert.Contains(MDI.CurrentID.OPL_ID, {first, second})
            ' Typed in their card under no UK or contract, neither reads «загруженные и неавторизованные» (blue): both red.
            Assert.Equal({Color.Red, Color.Red}, Enumerable.Range(0, 2).Select(Function(i) frm.GridOplata.GetRowColor(i)).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub DeletePayment_AfterTheUsersYes_RemovesItFromTheDatabaseAndTheList() ' 7.5
        Using jobs As New DocumentJobs(db)
            Dim opl = Payment(jobs, 1, "1", "840", 100D, "840", 100D)
            Dim frm = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)

            ' Answering No to the confirmation must leave the payment in the database.
            jobs.Answering(Sub() frm.Delete(), DialogResult.No)
            Assert.Equal(1, jobs.Rows("OPLATA_SEL_BY_ID", "@OPL_ID", opl).Rows.Count)

            ' The same delete answered Yes removes the row, and the window reloads its list, which
            ' is then empty.
            jobs.Answering(Sub() frm.Delete(), DialogResult.Yes)
            Assert.Equal(0, jobs.Rows("OPLATA_SEL_BY_ID", "@OPL_ID", opl).Rows.Count)
            Assert.Empty(Listed(frm))

            ' A payment of a UK distributed by hand onto its PD («Распределение платежей») is refused with the register's
            ' message; it stays, with its link.
            Dim ps = jobs.RegisterUK()
            ' A PD of 40 under the registered UK; it is the target of the hand distribution below.
            Dim pd = jobs.AddDocument(ps, "ГТД-1", "40")
            ' The payment is tied to the UK through the UK's N_PS, read back by PS_SELECT_BY_ID.
            Dim paid = jobs.AddPayment("100", nPS:=CStr(jobs.Rows("PS_SELECT_BY_ID", "@PS_ID", ps).Rows(0)("N_PS")))
            ' The handlers are registered before the menu click and answer the modal windows as
            ' they open. FrmRaspOplata selects the payment and opens FrmRaspOplataSPR_CONFIRM,
            ' where 40 is put on the PD by hand.
            Using answers = New ModalAnswers()
                answers.Answer(Of FrmRaspOplata)(
                    Sub(f)
                        f.gridOplata.CurrentCell = f.gridOplata.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("OPL_ID").Value) = paid).Cells("OPL_ID")
                        Run(f, "btnRaspPD_Click")
                    End Sub)
                answers.Answer(Of FrmRaspOplataSPR_CONFIRM)(
                    Sub(f)
                        f.gridHandN.CurrentCell = f.gridHandN.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("HN_PD_ID").Value) = pd).Cells("HN_PD_ID")
                        ' A comma is used as the decimal separator, as the card reads it.
                        f.TxtSumRasp.Text = "40,00"
                        Run(f, "btnHandRasp_Click")
                    End Sub)
                ' This menu click starts the chain of dialogs answered above, so it must come
                ' after both Answer calls.
                Run(FFrmMain, "mnuRaspredOplata_Click")
            End Using
            ' The list is reopened so that it reflects the state after the distribution.
            frm = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)
            ' Yes confirms the delete, and OK closes the refusal message that follows.
            jobs.Answering(Sub() frm.Delete(), DialogResult.Yes, DialogResult.OK)
            Assert.Contains(jobs.Messages, Function(t) t.Contains("Платеж распределен на Подтверждающие документы"))
            Assert.Equal({paid}, Listed(frm))
            ' SUMK_RASP_PD is still 40, the sum distributed by hand, so the payment's link to the
            ' PD survives the refused delete.
            Assert.Equal(40D, CDec(jobs.Rows("OPLATA_SELECT_FOR_RASPRED", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single(Function(r) CInt(r("OPL_ID")) = paid)("SUMK_RASP_PD")))
        End Using
    End Sub

    <Fact>
    Public Sub SortPayments_RenumbersThroughOplataSortNppAndReportsIt() ' 7.6
        Using jobs As New DocumentJobs(db)
            Payment(jobs, 1, "1", "840", 100D, "840", 100D)
            Dim frm = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)

            ' Yes confirms the sort and OK closes the report, so two messages are expected; the
            ' second is the report.
            jobs.Answering(Sub() frm.Sort(), DialogResult.Yes, DialogResult.OK)

            Assert.Equal(2, jobs.Messages.Count)
            Assert.Contains("упорядочены в календарной последовательности", jobs.Messages(1))
        End Using
    End Sub

    <Fact>
    Public Sub PaymentTotals_SumIncomingAndOutgoingPerCurrency() ' 7.7
        Using jobs As New DocumentJobs(db)
            ' Worked totals: USD incoming VALP is 100 + 20 = 120 and outgoing is 30. USD incoming
            ' VALK is only 100, because the second payment is taken in 978, which gives EUR
            ' incoming VALK 18.
            Payment(jobs, 1, "1", "840", 100D, "840", 100D)
            Payment(jobs, 2, "1", "840", 20D, "978", 18D)
            Payment(jobs, 3, "2", "840", 30D, "840", 30D)
            Dim frm = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)

            ' The private OplataTotalSum is called by name, as the window would call it.
            DocumentJobs.Handler(frm, "OplataTotalSum")

            ' TOTAL is a private DataTable, read by reflection, with one row per currency code in
            ' VAL.
            Dim totals = DirectCast(frm.GetType().GetField("TOTAL", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm), DataTable)
            Dim usd = totals.Select("VAL = '840'").Single()
            Assert.Equal(120D, CDec(usd("VALP_SUM_IN")))
            Assert.Equal(30D, CDec(usd("VALP_SUM_OUT")))
            Assert.Equal(100D, CDec(usd("VALK_SUM_IN")))
            Dim eur = totals.Select("VAL = '978'").Single()
            Assert.Equal(18D, CDec(eur("VALK_SUM_IN")))
        End Using
    End Sub

    <Fact>
    Public Sub LockAndAuthorisePayment_SetTheMarksTheListShows() ' 4.2/4.3 on payments
        Using jobs As New DocumentJobs(db)
            Dim opl = Payment(jobs, 1, "1", "840", 100D, "840", 100D)
            Dim frm = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)

            ' No answers are given, so neither Lock nor Authorise may raise a dialog; the empty
            ' Messages check below confirms this.
            jobs.Answering(Sub() frm.Lock())
            jobs.Answering(Sub() frm.Authorise())

            Dim row = jobs.Rows("OPLATA_SEL_BY_ID", "@OPL_ID", opl).Rows(0)
            Assert.Equal("*", CStr(row("PR_CLOSE")))
            Assert.False(IsDBNull(row("D_AUTHORISE")))
            ' The grid's current row is expected to show both marks, as the database row does.
            Dim status = FFrmMain.GetActiveMDIRowStatus(frm.Table)
            Assert.True(status.IsLOCK)
            Assert.True(status.IsAUTH)
            Assert.Empty(jobs.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub FilterNotAuthorised_ListsOnlyPaymentsNotAuthorised() ' 7.1 filter «неавторизованные»
        Using jobs As New DocumentJobs(db)
            Dim first = Payment(jobs, 1, "1", "840", 100D, "840", 100D)
            Dim second = Payment(jobs, 2, "1", "840", 10D, "840", 10D)
            Dim frm = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)
            ' The first payment is made current so that Authorise applies to it only.
            frm.Table.SetCurrentRow(New BCCAS.Data.PrimaryKey From {{"OPL_ID", first}})
            jobs.Answering(Sub() frm.Authorise())
            Try
                ' The filter is chosen by calling the menu's click handler with the
                ' «неавторизованные» item.
                DocumentJobs.Handler(frm, "DocumentsContextMenuFilter_ItemClicked", frm.DocumentsContextMenuFilter, New ToolStripItemClickedEventArgs(frm.menuFilterNoAuthorise))
                Assert.Equal({second}, Listed(frm).ToArray())
            Finally
                ' Filter is Shared and so outlives the window. It is reset in Finally so that
                ' later tests see the unfiltered list even if the assertion fails.
                FrmMDI_OPLATA.Filter = 0
            End Try
        End Using
    End Sub

End Class

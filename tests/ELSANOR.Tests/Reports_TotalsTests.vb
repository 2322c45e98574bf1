' The totals of the list reports (the subreport «Итоги …» their FrmReportViewer.Print_ routine fills by name): the
' database's totals procedure sums per currency the rows the list itself shows for the same filters.
Imports System.Reflection

''' <summary>
''' xUnit runs the classes marked with this collection name one after another rather than in
''' parallel, and hands each of them the collection's DatabaseFixture through the constructor, so
''' these tests do not interleave with other database tests.
''' </summary>
<Collection("Database")>
Public Class Reports_TotalsTests
    ''' <summary>
    ''' Gives the connection string for the direct inserts and is handed to DocumentJobs, which sets
    ''' up its own client for the later tests.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>
    ''' Find with searchAllChildren set to True also looks inside nested containers such as panels
    ''' and tabs. Single throws when no control or more than one has the name, and DirectCast throws
    ''' when the control is not a T, so a renamed or retyped control fails the test at once.
    ''' </summary>
    Private Shared Function Control(Of T As Windows.Forms.Control)(frm As Form, name As String) As T
        Return DirectCast(frm.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>
    ''' FindString matches the first item whose text begins with the given text, ignoring case, and
    ''' returns -1 when none does, which clears the selection. Pick(f, "cmbVALP", "840") therefore
    ''' selects the first item starting with "840".
    ''' </summary>
    Private Shared Sub Pick(frm As Form, combo As String, text As String)
        Dim c = Control(Of ComboBox)(frm, combo)
        c.SelectedIndex = c.FindString(text)
    End Sub

    ' 7.2 then 11.19: three payments entered through the payment card (a credit and a debit in dollars, a credit in
    ' euro) and the list of the client's payments viewed from «Отчёты → Список платежей»: its subreport «Итоги по
    ' списку платежей» shows per currency what was credited, debited and their difference.
    <Fact>
    Public Sub ListOfPayments_TotalsSumThePaymentsPerCurrency()
        ' Six hex characters of a fresh GUID make the name unique, so the exact-name search in the
        ' report form finds this run's client and not one left in the shared database by an
        ' earlier run.
        Dim name = "ООО «Итоги " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        ' The value returned is used below as the client's key, both for the account row and for
        ' making the client current in the residents list.
        Dim client = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name)
        Insert(db.ConnectionString(), "SCHET_INSERT", "@SCHET_ID", "@RESIDENT_ID", client, "@N_SCHET", "40702840000000000077")
        ' Closed in the Finally block whether or not the steps in between throw, so a failure here
        ' does not leave the main window open for later tests.
        Dim main = MainWindow()
        Dim shown As String
        Try
            ' Makes the new client the current row of the residents list before the payment window
            ' is opened, so the payments entered below belong to it.
            FrmMDI_RESIDENTS.RefreshResidents(BCCAS.Data.RowSelect.Down, client)
            MDI.SelectDocument(MDI.MDIForm.Residents)
            MDI.EditDocument(MDI.MDIForm.Oplata)
            main.OpenMDIForm(MDI.MDIForm.Oplata)
            Dim list = DirectCast(main.GetMDIForm(MDI.MDIForm.Oplata), FrmMDI_OPLATA)
            ' Form.OnLoad is protected, so it is reached by reflection. Calling it with
            ' EventArgs.Empty runs the Load handlers of the payment list without showing the
            ' window.
            GetType(Form).GetMethod("OnLoad", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
            MDI.EditDocument(MDI.MDIForm.Oplata)
            ' Direction "1" credits and "2" debits. For the currency with code 840 this gives 150
            ' credited, 40 debited and 150 − 40 = 110 as the difference. For 978 it gives 70, 0
            ' and 70.
            For Each p In {(Direction:="1", Currency:="840", Sum:="150"), (Direction:="2", Currency:="840", Sum:="40"), (Direction:="1", Currency:="978", Sum:="70")}
                ' A new ModalAnswers for each payment means the Texts check below counts only the
                ' messages raised by that payment.
                Using answers = New ModalAnswers With {.Yes = True}
                    ' The lambda fills the payment card when list.Add opens it.
                    answers.Answer(Of FrmOplataD)(
                        Sub(f)
                            Pick(f, "cmbDIRECTION", p.Direction)
                            ' The operation code is typed into the combo's text rather than picked
                            ' by index.
                            Control(Of ComboBox)(f, "cmbKODOP").Text = "10100"
                            ' The same currency and sum go into both the payment columns (VALP)
                            ' and the contract columns (VALK). This is why each expected row of
                            ' totals repeats its three numbers twice.
                            Pick(f, "cmbVALP", p.Currency)
                            Control(Of TextBox)(f, "tbSUMP").Text = p.Sum
                            Pick(f, "cmbVALK", p.Currency)
                            Control(Of TextBox)(f, "tbSUMK").Text = p.Sum
                            Pick(f, "cmbKODS", "840")
                            Pick(f, "cmbPR_PRED_DOC", "4")
                            ' Looked up as a plain Control, so the test does not depend on the
                            ' exact control type that holds the date.
                            Control(Of Windows.Forms.Control)(f, "tbD_REFER").Text = "04.03.2024"
                            ' Invokes the card's add handler by name, as a click on its button
                            ' would.
                            Run(f, "BtnAdd_Click")
                        End Sub)
                    list.Add()
                    ' Requires exactly one message, and that message must be the success text. On
                    ' failure, every collected text is shown, joined by " | ".
                    Assert.True(answers.Texts.Count = 1 AndAlso answers.Texts(0).Contains("Платёж добавлен в базу данных."), String.Join(" | ", answers.Texts))
                End Using
            Next

            Using answers As New ModalAnswers()
                answers.Answer(Of FrmOTCHET_OPLATA)(
                    Sub(f)
                        Dim clients = Control(Of ComboBox)(f, "cmbResidents")
                        ' FindStringExact matches the whole item text, not a prefix, so only the
                        ' client with this run's unique name is chosen.
                        clients.SelectedIndex = clients.FindStringExact(name)
                        Control(Of Button)(f, "btnPrint").PerformClick()
                    End Sub)
                ' The menu handler opens the report filter form, which the callback above fills
                ' and prints from.
                Run(main, "mnuListOplata_Click")
                ' FrmReportViewer keeps its viewer in a private shared field named Viewer. The
                ' text of its first child is the rendered report, which the parsing below reads as
                ' sections marked "--- name ---" and tables whose cells are separated by "|".
                Dim viewer = DirectCast(GetType(FrmReportViewer).GetField("Viewer", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Control)
                shown = viewer.Controls(0).Text
                ' A report built without problems raises no message box.
                Assert.True(answers.Texts.Count = 0, String.Join(" | ", answers.Texts))
            End Using
        Finally
            ' ToList takes a snapshot first, because disposing a form changes OpenForms while it
            ' is being enumerated.
            For Each f In Application.OpenForms.OfType(Of FrmReportViewer)().ToList()
                f.Dispose()
            Next
            CloseMainWindow()
        End Try

        ' The subreport's table: a heading line of the columns, then one line per currency.
        Dim part = shown.Substring(shown.IndexOf("--- Итоги по списку платежей ---", StringComparison.Ordinal))
        ' Both CRLF and LF line ends are accepted. The lines are skipped up to the table's name
        ' line "ITOGI_OPLATA", and that line is skipped too. Each remaining line is split on "|"
        ' and its cells are trimmed, so "840 | 150 | 40 | …" becomes {"840", "150", "40", …}.
        Dim lines = part.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries).SkipWhile(Function(l) Not l.StartsWith("ITOGI_OPLATA")).Skip(1).
                        Select(Function(l) l.Split("|"c).Select(Function(c) c.Trim()).ToArray()).ToList()
        ' The first row after the table name holds the column names: currency code, then credited,
        ' debited and difference for the payment columns and again for the contract columns.
        Assert.Equal({"KODVAL", "NACH_VALP", "SPIS_VALP", "RAZN_VALP", "NACH_VALK", "SPIS_VALK", "RAZN_VALK"}, lines(0))
        ' TakeWhile stops at the first line without exactly seven cells, which ends the table.
        ' ToDictionary throws if a currency appears twice, so a split total for one currency also
        ' fails the test. The numbers are parsed in the current culture.
        Dim sums = lines.Skip(1).TakeWhile(Function(l) l.Length = 7).ToDictionary(Function(l) l(0), Function(l) l.Skip(1).Select(Function(c) Decimal.Parse(c)).ToArray())
        ' Exactly these two currencies have rows, in this order, and no third currency appears.
        Assert.Equal({"840", "978"}, sums.Keys.ToArray())
        Assert.Equal({150D, 40D, 110D, 150D, 40D, 110D}, sums("840"))
        Assert.Equal({70D, 0D, 70D, 70D, 0D, 70D}, sums("978"))
    End Sub

    ' 7.2 then 11.20: two payments entered through the payment card (04.03.2024 150 USD credited, 20.03.2024 40 debited)
    ' and the additional list of payments viewed from «Отчёты → Список платежей (дополнительная форма)» for the client
    ' and the dates 01.03-10.03.2024: the list holds the first payment only, with its client's name, and so do its totals.
    <Fact>
    Public Sub ListOfPaymentsAdditional_ListAndTotalsKeepTheFilteredPayment()
        ' Assigned inside the Using and read after it, once the client's jobs and the viewer have
        ' been disposed.
        Dim shown As String
        Using jobs As New DocumentJobs(db)
            ' The first payment uses the helper's defaults. The second is a debit, with a date
            ' after the end of the filter below.
            jobs.AddPayment("150")
            jobs.AddPayment("40", direction:="2", dRefer:="20.03.2024")
            Try
                Using answers As New ModalAnswers()
                    answers.Answer(Of FrmOTСHET_OPLATA_2)(
                        Sub(f)
                            ' The form's private DS_Residents table supplies the index. Adding 1
                            ' to the row index assumes the combo has one item before the
                            ' residents. Single throws if this client's row is missing or appears
                            ' twice.
                            Dim clients = DirectCast(f.GetType().GetField("DS_Residents", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), DataSet).Tables(0)
                            Control(Of ComboBox)(f, "cmbResidents").SelectedIndex = 1 + clients.Rows.IndexOf(clients.Rows.Cast(Of DataRow).Single(Function(r) CInt(r("RESIDENT_ID")) = jobs.ResidentID))
                            Control(Of TextBox)(f, "txtDREF_C").Text = "01.03.2024"
                            Control(Of TextBox)(f, "txtDREF_PO").Text = "10.03.2024"
                            Control(Of Button)(f, "btnPrint").PerformClick()
                        End Sub)
                    ' FFrmMain is the main window; its menu handler opens the filter form that the
                    ' callback fills.
                    Run(FFrmMain, "mnuListOplataDop_Click")
                    Dim viewer = DirectCast(GetType(FrmReportViewer).GetField("Viewer", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Control)
                    shown = viewer.Controls(0).Text
                    Assert.True(answers.Texts.Count = 0, String.Join(" | ", answers.Texts))
                End Using
            Finally
                For Each f In Application.OpenForms.OfType(Of FrmReportViewer)().ToList()
                    f.Dispose()
                Next
            End Try
        End Using
        ' Takes the line that starts with the table name followed by " (" and returns the lines
        ' after it up to the first empty line. StringSplitOptions.None keeps that empty line,
        ' which is what ends the table. The result is the header row followed by one row per
        ' record.
        Dim table = Function(name As String) shown.Split({vbCrLf, vbLf}, StringSplitOptions.None).SkipWhile(Function(l) Not l.StartsWith(name & " (")).Skip(1).
                                                   TakeWhile(Function(l) l <> "").Select(Function(l) l.Split("|"c).Select(Function(c) c.Trim()).ToArray()).ToList()
        Dim list = table("OTCHET_OPLATA_2")
        ' Two rows are the header and a single payment, because the second payment's date lies
        ' outside the filter.
        Assert.Equal(2, list.Count)
        ' Pairs each column name with the value in the same position, which makes the asserts
        ' below independent of column order.
        Dim payment = list(0).Zip(list(1), Function(c, v) (c, v)).ToDictionary(Function(x) x.c, Function(x) x.v)
        ' Formatting the parsed sum with "0" makes "150", "150.00" and "150,00" all compare as
        ' "150".
        Assert.Equal({"ООО «Документы»", "04.03.2024", "1", "150"}, {payment("NAMER"), payment("D_REFER"), payment("DIRECTION"), Decimal.Parse(payment("SUMP")).ToString("0")})
        Dim totals = table("ITOGI_OPLATA")
        Assert.Equal(2, totals.Count)
        ' The first cell, the currency code, is kept as text and the six sums are normalized. They
        ' are 150 credited, 0 debited and a 150 difference, because only the first payment passed
        ' the date filter.
        Assert.Equal({"840", "150", "0", "150", "150", "0", "150"}, totals(1).Select(Function(c, i) If(i = 0, c, Decimal.Parse(c).ToString("0"))).ToArray())
    End Sub

    ' 6.2, 7.1, 9.1 then 6.12: a contract registered (UK) through its card, two payments under it entered through the payment
    ' card (150 USD credited, 40 debited), a PD of the resident's delivery (sign 1) through the PD card, and the UK's
    ' «Основная информация» viewed from the UK list: its subreports list the UK's payments and PD by side, and their
    ' «Информация о …» subreports total them per currency (payments: credited, debited, their difference).
    <Fact>
    Public Sub UkReport_TotalsSumTheUksPaymentsAndDocuments()
        Dim shown As String, ps As Integer
        ReadBCCASSET()
        Using jobs As New DocumentJobs(db)
            ' Returns the key (PS_ID) of the newly registered UK.
            ps = jobs.RegisterUK()
            ' The UK's number is read back by that key from the UK_SELECT rows and trimmed before
            ' the payments are linked to it.
            Dim nPS = CStr(jobs.Rows("UK_SELECT", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single(Function(r) CInt(r("PS_ID")) = ps)("N_PS")).Trim()
            jobs.AddPayment("150", nPS:=nPS)
            jobs.AddPayment("40", direction:="2", nPS:=nPS)
            ' A document number built from the UK's key lets the search below match this run's
            ' document only.
            jobs.AddDocument(ps, "ДТ-" & ps, "300")
            Dim list = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            Try
                ' Answering runs the call and collects the messages it raises into jobs.Messages,
                ' which is checked after the viewer is disposed.
                jobs.Answering(Sub() list.ViewReportMain())
                Dim viewer = DirectCast(GetType(FrmReportViewer).GetField("Viewer", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Control)
                shown = viewer.Controls(0).Text
            Finally
                For Each f In Application.OpenForms.OfType(Of FrmReportViewer)().ToList()
                    f.Dispose()
                Next
            End Try
            Assert.True(jobs.Messages.Count = 0, String.Join(" | ", jobs.Messages))
        End Using
        ' The mark must be followed by " ---", so "Зачисления" does not match a longer heading
        ' that starts the same way. The lines are taken up to the next line beginning "--- " and
        ' split into trimmed cells.
        Dim part = Function(mark As String) shown.Substring(shown.IndexOf("--- " & mark & " ---", StringComparison.Ordinal)).Split({vbCrLf, vbLf}, StringSplitOptions.None).
                                                   Skip(1).TakeWhile(Function(l) Not l.StartsWith("--- ")).Select(Function(l) l.Split("|"c).Select(Function(c) c.Trim()).ToArray()).ToList()
        ' Length > 1 skips lines that have no "|" separator. Both the credit and the debit carry
        ' the operation code 10100.
        Assert.Equal(2, part("Зачисления").Where(Function(l) l.Length > 1 AndAlso l.Contains("10100")).Count())
        ' Single requires exactly one totals row for the currency with code 840: 150 credited, 40
        ' debited and 110 as the difference, once per column group.
        Dim totals = part("Информация о зачислениях").Where(Function(l) l(0) = "840").Single()
        Assert.Equal({150D, 40D, 110D, 150D, 40D, 110D}, totals.Skip(1).Select(Function(c) Decimal.Parse(c, Globalization.CultureInfo.CurrentCulture)).ToArray())
        Assert.Equal(1, part("ПД, увеличивающие обязательства нерезидента и уменьшающие обязательства резидента").Where(Function(l) l.Contains("ДТ-" & ps)).Count())
        Dim documents = part("Информация о ПД, увеличивающим обязательства нерезидента и уменьшающим обязательства резидента").Where(Function(l) l(0) = "840").Single()
        Assert.Equal({300D, 300D}, documents.Skip(1).Select(Function(c) Decimal.Parse(c, Globalization.CultureInfo.CurrentCulture)).ToArray())
        ' The document was entered on the other side, so the opposite side's totals have no row
        ' for this currency.
        Assert.Empty(part("Информация о ПД, увеличивающим обязательства резидента и уменьшающим обязательства нерезидента").Where(Function(l) l(0) = "840"))
    End Sub

    ' 9.1 then 6.10: a PD of a UK entered through the PD card (no subsection III.II asked: III.I) and the UK's VBK viewed
    ' from the UK list: its section III.I lists the PD, its section III.II does not.
    <Fact>
    Public Sub UkVbk_ListsTheUksDocumentsInTheirSubsection()
        Dim shown As String, ps As Integer
        ReadBCCASSET()
        Using jobs As New DocumentJobs(db)
            ps = jobs.RegisterUK()
            jobs.AddDocument(ps, "ДТВБК-" & ps, "300")
            Dim list = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            Try
                jobs.Answering(Sub() list.ViewVBK())
                Dim viewer = DirectCast(GetType(FrmReportViewer).GetField("Viewer", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Control)
                shown = viewer.Controls(0).Text
            Finally
                For Each f In Application.OpenForms.OfType(Of FrmReportViewer)().ToList()
                    f.Dispose()
                Next
            End Try
            Assert.True(jobs.Messages.Count = 0, String.Join(" | ", jobs.Messages))
        End Using
        ' The lines are joined back with vbLf so Contains can search the whole section. The
        ' closing " ---" keeps "Раздел III.I" from matching the heading "Раздел III.II".
        Dim part = Function(mark As String) String.Join(vbLf, shown.Substring(shown.IndexOf("--- " & mark & " ---", StringComparison.Ordinal)).Split({vbCrLf, vbLf}, StringSplitOptions.None).
                                                   Skip(1).TakeWhile(Function(l) Not l.StartsWith("--- ")))
        Assert.Contains("ДТВБК-" & ps, part("Раздел III.I"))
        Assert.DoesNotContain("ДТВБК-" & ps, part("Раздел III.II"))
    End Sub

    ' 6.4 then 6.10: a credit UK registered through its card, a tranche, a repayment and a loan added in the card's tabs and
    ' saved, and the UK's VBK viewed from the UK list: its sections 3.2 (tranches), 8.2 (repayments), 8.5 (loans) list them.
    <Fact>
    Public Sub CreditUkVbk_ListsTheTranchesEnteredInTheCard()
        ' Initialized to Nothing because the tranche callback assigns it. The check below fails if
        ' that callback never ran.
        Dim shown As String, currency As String = Nothing
        ReadBCCASSET()
        Using jobs As New DocumentJobs(db)
            jobs.RegisterUK(credit:=True)
            Dim list = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            ' Driving opens the card through list.Edit, runs the steps, and answers its
            ' confirmation with Yes.
            jobs.Driving(Of FrmUK_Credit)(Sub() list.Edit(),
                Sub(card) Jobs06_UkMoreTests.OnCard(card, Sub()
                                                             ' WhenOpen is registered before the Add handler is
                                                             ' invoked, so the tranche form is already being
                                                             ' waited for when the handler opens it.
                                                             Jobs06_UkMoreTests.WhenOpen(Of FrmUK_Transh)(
                                                                 Sub(t)
                                                                     ' The tranche currency is copied from the card's
                                                                     ' tbKVALK field, so it matches the contract.
                                                                     t.cmbVALK.Text = Jobs06_UkMoreTests.Field(card, "tbKVALK").Text
                                                                     t.cmbKODP.SelectedIndex = 0
                                                                     t.tbSUM_TR.Text = "512"
                                                                     ' The currency name shown on the tranche form is
                                                                     ' kept so the report row can be checked for it.
                                                                     currency = t.cmbNameVALK.Text
                                                                     DocumentJobs.Handler(t, "btnSave_Click", t, EventArgs.Empty)
                                                                 End Sub)
                                                             DocumentJobs.Handler(card, "btnTranshAdd_Click", card, EventArgs.Empty)
                                                             Jobs06_UkMoreTests.WhenOpen(Of FrmUK_GrafVozvr)(
                                                                 Sub(g)
                                                                     g.cmbVALK.Text = Jobs06_UkMoreTests.Field(card, "tbKVALK").Text
                                                                     g.tbD_VOZV.Text = "01.06.2025"
                                                                     g.tbSUM_VOZV.Text = "256"
                                                                     DocumentJobs.Handler(g, "btnSave_Click", g, EventArgs.Empty)
                                                                 End Sub)
                                                             DocumentJobs.Handler(card, "btnGrafAdd_Click", card, EventArgs.Empty)
                                                             CType(Jobs06_UkMoreTests.Field(card, "chkF2_R9_1_1"), CheckBox).Checked = True
                                                             Jobs06_UkMoreTests.WhenOpen(Of FrmUK_Zaim)(
                                                                 Sub(z)
                                                                     z.cmbPartners.SelectedIndex = 0
                                                                     z.tbSUMP.Text = "128"
                                                                     DocumentJobs.Handler(z, "btnSave_Click", z, EventArgs.Empty)
                                                                 End Sub)
                                                             DocumentJobs.Handler(card, "btnZaimAdd_Click", card, EventArgs.Empty)
                                                             ' Saves the card after all three tabs have been
                                                             ' filled.
                                                             DocumentJobs.Handler(card, "btnSave_Click", card, EventArgs.Empty)
                                                         End Sub), DialogResult.Yes)
            ' The last message must be the success text. Clearing the list afterwards means the
            ' check after the report counts only the report's messages.
            Assert.Equal("Изменения внесены в базу данных.", jobs.Messages.Last())
            jobs.Messages.Clear()
            Try
                jobs.Answering(Sub() list.ViewVBK())
                Dim viewer = DirectCast(GetType(FrmReportViewer).GetField("Viewer", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Control)
                shown = viewer.Controls(0).Text
            Finally
                For Each f In Application.OpenForms.OfType(Of FrmReportViewer)().ToList()
                    f.Dispose()
                Next
            End Try
            Assert.True(jobs.Messages.Count = 0, String.Join(" | ", jobs.Messages))
        End Using
        ' Unlike the earlier tests, the mark here is matched without a closing " ---", because
        ' these section headings continue after their number. The first heading that starts with
        ' the mark is used.
        Dim part = Function(mark As String) shown.Substring(shown.IndexOf("--- " & mark, StringComparison.Ordinal)).Split({vbCrLf, vbLf}, StringSplitOptions.None).Skip(1).
                                                TakeWhile(Function(l) Not l.StartsWith("--- ")).ToList()
        Assert.False(String.IsNullOrEmpty(currency))
        ' On failure, the whole report text is shown as the message.
        Assert.True(part("3.2.").Any(Function(l) l.Contains("512") AndAlso l.Contains(currency)), shown)
        Assert.True(part("8.2.").Any(Function(l) l.Contains("256")), shown)
        Assert.True(part("8.5.").Any(Function(l) l.Contains("128")), shown)
    End Sub

End Class

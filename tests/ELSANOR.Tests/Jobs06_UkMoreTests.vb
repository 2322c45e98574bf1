' Group 6: more jobs on the cards of registered contracts (УК) and deal passports (ПС).

<Collection("Database")>
Public Class Jobs06_UkMoreTests
    ''' <summary>
    ''' Database fixture shared through the "Database" collection; each test wraps it in a new
    ''' DocumentJobs.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>
    ''' A registered contract of the client: of the 181-И form (PRIZ_138 "2") registered in the UK card on a new contract
    ''' (isContract 0: a credit agreement); a passport of 138-И (priz138 "1") as OldFormPassport makes it.
    ''' </summary>
    Friend Shared Function Registered(jobs As DocumentJobs, nPS As String, Optional isContract As Integer = 1, Optional priz138 As String = "2") As Integer
        ' With priz138 "1" the passport comes from OldFormPassport with its default, a trade
        ' contract; isContract is not passed on there.
        If priz138 = "1" Then Return OldFormPassport(jobs)
        ' isContract = 0 becomes True for RegisterUK, which marks a credit agreement; any other
        ' value registers a trade contract.
        Return jobs.RegisterUK(isContract = 0)
    End Function

    ''' <summary>
    ''' A deal passport of 138-И as the user makes one: a contract registered before 01.03.2018 entered in the UK card from
    ''' the UK list's «Добавить» (a number of March 2013 not yet taken and the dates of 01.03.2013 typed), then brought back from the 181-И
    ''' form by the list's «Приведение ПС к форме Инструкции № 181-И» («отменить приведение»); returns its PS_ID. With credit: of a credit agreement.
    ''' </summary>
    Friend Shared Function OldFormPassport(jobs As DocumentJobs, Optional credit As Boolean = False) As Integer
        ' Makes the resident type "U" with its registration date and identifiers before the card
        ' is filled, as AddingTradeContract and the credit registration test also do.
        jobs.Rows("RESIDENTS_UPDATE", "@RESIDENT_ID", jobs.ResidentID, "@TYPE", "U", "@DGR", New Date(2010, 1, 15), "@OGRN", "1027700000001", "@INN", "7700000001", "@KPP", "770001001")
        ' Credit agreements are named "КД-1" and trade contracts "К-1"; the same credit flag later
        ' chooses the card type and the contract code.
        jobs.AddContract(If(credit, "КД-1", "К-1"), credit)
        ' Takes the next free number among existing N_PS values that start with "1303", reading
        ' characters five to eight as an integer. For example, 13030001/… and 13030003/… give a
        ' maximum of 3, so the new number is 13030004. If none exist, DefaultIfEmpty(0) yields
        ' 13030001.
        Dim number = "1303" & (jobs.Rows("UK_SELECT").Rows.Cast(Of DataRow).Select(Function(r) r("N_PS").ToString()).Where(Function(n) n.StartsWith("1303")).
                                   Select(Function(n) CInt(n.Substring(4, 4))).DefaultIfEmpty(0).Max() + 1).ToString("0000")
        Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
        ' fill is the user's step on the new card: contract code "5" for credit or "1" for trade,
        ' the typed number and dates, the resident sign and the way the documents came, then the
        ' contract chosen and «Сохранить» pressed.
        Dim fill = Sub(card As Form) OnCard(card, Sub()
                                       Pick(card, "cmbContractCode", If(credit, "5", "1"))
                                       Field(card, "tbN_UK").Text = number
                                       Field(card, "tbD_UK").Text = "01.03.2013"
                                       Pick(card, "cmbPR_RES", "1")
                                       Field(card, "tbD_PRED").Text = "01.03.2013"
                                       Pick(card, "cmbTYPE_DOC_PRED", "2")
                                       Field(card, "tbDATE_DOC_PRED").Text = "01.03.2013"
                                       ' The watcher must start before btnDogovorSelect_Click
                                       ' runs, because that handler does not return while the
                                       ' modal selection dialog is open. The timer picks the
                                       ' dialog up and presses its select button.
                                       WhenOpen(Of FrmDogovorSelection)(Sub(f) DocumentJobs.Handler(f, "btnSelect_Click", f, EventArgs.Empty))
                                       DocumentJobs.Handler(card, "btnDogovorSelect_Click", card, EventArgs.Empty)
                                       DocumentJobs.Handler(card, "btnSave_Click", card, EventArgs.Empty)
                                   End Sub)
        ' Add(False) opens the credit card and Add(True) the trade card; the same flag is used in
        ' AddingTradeContract and the credit registration test.
        If credit Then jobs.Driving(Of FrmUK_Credit)(Sub() frm.Add(False), fill, DialogResult.Yes) Else jobs.Driving(Of FrmUK_Contract)(Sub() frm.Add(True), fill, DialogResult.Yes)
        ' Checks that the save reported a registration. If not, the failure text lists every
        ' message collected.
        Assert.True(jobs.Messages.Any(Function(m) m.StartsWith("Информация о постановке на учёт")), String.Join(" | ", jobs.Messages))
        ' Single throws unless exactly one of the resident's UKs has N_PS starting with the number
        ' followed by "/". This ties the returned PS_ID to the card just saved.
        Dim a = CInt(jobs.Rows("UK_SELECT", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single(Function(r) CStr(r("N_PS")).StartsWith(number & "/"))("PS_ID"))
        ' The list's current row must be this UK, because ToUK_ToPS works on the selected row.
        frm.Table.CurrentCell = frm.Table.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PS_ID").Value) = a).Cells("PS_ID")
        ' The conversion's question is answered Yes; the check below confirms PRIZ_138 became "1",
        ' the 138-И form.
        jobs.Answering(Sub() frm.ToUK_ToPS(), DialogResult.Yes)
        Assert.Equal("1", CStr(jobs.Rows("UK_SELECT", "@PS_ID", a).Rows(0)("PRIZ_138")))
        ' Clears the messages so that callers' assertions see only what their own steps produce.
        jobs.Messages.Clear()
        Return a
    End Function

    ''' <summary>
    ''' Finds a property of the form by name, public or not. An unknown name makes GetProperty
    ''' return Nothing, and the GetValue call on it then throws.
    ''' </summary>
    Friend Shared Function Field(frm As Form, name As String) As Control
        Return CType(frm.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(frm), Control)
    End Function

    ''' <summary>A step of the user on the open card, once its own message boxes (while it loads) are answered; then the card closed.</summary>
    Friend Shared Sub OnCard(card As Form, work As System.Action)
        ' A WinForms Timer ticks on the UI thread, so it keeps firing while the card's modal loop
        ' pumps messages. It checks every 100 ms.
        Dim later As New Timer With {.Interval = 100}
        AddHandler later.Tick,
            Sub()
                ' Waits until the card is shown modally and no message box from its loading is
                ' still open. Otherwise it simply tries again on the next tick.
                If Not card.Modal OrElse Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType().Name = "MessageBoxForm") Then Return
                ' The timer is stopped and disposed before work runs, so work runs once even if it
                ' opens its own modal dialogs that keep pumping ticks.
                later.Stop()
                later.Dispose()
                Try
                    work()
                Finally
                    ' The card is closed in Finally, so its modal loop ends even when work throws.
                    ' It is skipped if the card is already disposed, for example after a save that
                    ' closed it.
                    If Not card.IsDisposed Then card.Close()
                End Try
            End Sub
        later.Start()
    End Sub

    ''' <summary>The card the list window opens for its current UK: its note changed and «Сохранить» pressed.</summary>
    Private Shared Sub EditingTheNote(Of T As Form)(jobs As DocumentJobs)
        ' Edit opens the list's current UK; the callers register only one UK, so that is the one
        ' edited.
        Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
        jobs.Driving(Of T)(Sub() frm.Edit(),
            Sub(card)
                ' The note is typed as soon as the card is handed over; only the save waits in
                ' OnCard for the card to be modal and free of message boxes.
                Field(card, "tbPRIM").Text = "изменено"
                OnCard(card, Sub() DocumentJobs.Handler(card, "btnSave_Click", card, EventArgs.Empty))
            End Sub, DialogResult.Yes)
    End Sub

    ''' <summary>
    ''' A 138-И credit passport (OldFormPassport of a credit agreement) opened from the UK list: on its tab 9.2 the user
    ''' types a principal repayment sum that is no number (a lone comma) and presses «Добавить»; the card says why and adds nothing.
    ''' </summary>
    <Fact>
    Public Sub EditCreditPassport138I_ARepaymentSumThatIsNoNumber_IsRefusedWithAMessage() ' 6.4
        Using jobs As New DocumentJobs(db)
            ' A 138-И passport of a credit agreement, since credit:=True makes the card a
            ' FrmUK_Credit and the code "5".
            Dim a = OldFormPassport(jobs, credit:=True)
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)

            ' The third argument to Driving is DialogResult.No here, where the saving tests pass
            ' DialogResult.Yes.
            jobs.Driving(Of FrmPS_Credit_138I)(Sub() frm.Edit(),
                Sub(card) OnCard(card, Sub()
                                           WhenOpen(Of FrmDogovorSelection)(Sub(f) DocumentJobs.Handler(f, "btnSelect_Click", f, EventArgs.Empty))
                                           ' The contract is chosen through the selection dialog
                                           ' first; the watcher is started before the button for
                                           ' the same blocking reason as in OldFormPassport.
                                           DocumentJobs.Handler(card, "btnFindDogovor_Click", card, EventArgs.Empty)
                                           CType(Field(card, "TabPS_Credit"), TabControl).SelectedTab = CType(Field(card, "TabGRAF_VOZVRAT"), TabPage)
                                           CType(Field(card, "cmbVALK_VOZV"), ComboBox).SelectedIndex = 0
                                           Field(card, "tbD_VOZV").Text = "01.06.2013"
                                           ' A lone comma is the amount text that the card must
                                           ' refuse.
                                           Field(card, "tbSUM_VOZV").Text = ","
                                           DocumentJobs.Handler(card, "btnAddVozv_Click", card, EventArgs.Empty)
                                       End Sub), DialogResult.No)

            ' The refusal must be among the messages; on failure every message is shown.
            Assert.True(jobs.Messages.Contains("Некорректное значение суммы платежа (в погашение основного долга)."), String.Join(" | ", jobs.Messages))
            ' No repayment row was written for this passport.
            Assert.Empty(jobs.Rows("GRAF_VOZV_SELECT", "@RESIDENT_ID", jobs.ResidentID, "@PS_ID", a).Rows)
        End Using
    End Sub

    <Fact>
    Public Sub EditRegisteredContract_SavesTheCardsChange() ' 6.4
        Using jobs As New DocumentJobs(db)
            ' A registered trade contract; its card is FrmUK_Contract.
            Dim a = Registered(jobs, "24020001/1481/0000/1/1")

            EditingTheNote(Of FrmUK_Contract)(jobs)

            ' The save's confirmation must be the last message collected.
            Assert.Equal("Изменения внесены в базу данных.", jobs.Messages.Last())
            Assert.Equal("изменено", CStr(jobs.Rows("UK_SELECT", "@PS_ID", a).Rows(0)("PRIM")))
        End Using
    End Sub

    ''' <summary>A credit agreement saved without the country of tab 9 (P_KODS NULL, as the card saves an empty one).</summary>
    <Fact>
    Public Sub EditRegisteredCreditAgreement_WithoutTheCountryOfTab9_SavesTheCardsChange() ' 6.4
        Using jobs As New DocumentJobs(db)
            ' isContract 0 gives a credit agreement; its card is FrmUK_Credit.
            Dim a = Registered(jobs, "24020001/1481/0000/5/1", isContract:=0)

            EditingTheNote(Of FrmUK_Credit)(jobs)

            Assert.Equal("Изменения внесены в базу данных.", jobs.Messages.Last())
            Assert.Equal("изменено", CStr(jobs.Rows("UK_SELECT", "@PS_ID", a).Rows(0)("PRIM")))
        End Using
    End Sub

    ''' <summary>A passport of 138-И not closed (no closing date or ground on the card's transfer tab): its note changed and saved.</summary>
    <Fact>
    Public Sub EditDealPassport138I_NotClosed_SavesTheCardsChange() ' 6.4
        Using jobs As New DocumentJobs(db)
            ' A 138-И trade-contract passport is created first, then its transfer rows are
            ' replaced below.
            Dim a = OldFormPassport(jobs)
            ' Its transfer tab as a passport of 138-И keeps it: the own bank's row (PR_PS "*", as the 138-И card writes it,
            ' FrmPS_Contract_138I.LoadFillFields.vb:164) in place of the 181-И registration record, not closed.
            For Each r As DataRow In jobs.Rows("PS_PEREVOD_SELECT", "@RESIDENT_ID", jobs.ResidentID, "@PS_ID", a).Rows
                ' jobs.Rows returns a table already read, so deleting the rows in the database
                ' inside the loop does not disturb the iteration.
                jobs.Rows("PS_PEREVOD_DELETE", "@RESIDENT_ID", jobs.ResidentID, "@PS_ID", a, "@PEREVOD_ID", r("PEREVOD_ID"))
            Next
            ' Adds the single own-bank transfer row, PR_PS "*" with the bank's registration
            ' number, with no closing date or ground.
            jobs.Insert("PS_PEREVOD_INSERT", "@PEREVOD_ID", "@RESIDENT_ID", jobs.ResidentID, "@PS_ID", a, "@PR_PS", "*", "@REGNB", Common.gBankRegNumber)
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)

            jobs.Driving(Of FrmPS_Contract_138I)(Sub() frm.Edit(),
                Sub(card) OnCard(card, Sub()
                                           Field(card, "tbPRIM").Text = "изменено"
                                           ' This card's save handler is cmbSave_Click, not
                                           ' btnSave_Click as on the UK cards.
                                           DocumentJobs.Handler(card, "cmbSave_Click", card, EventArgs.Empty)
                                       End Sub), DialogResult.Yes)

            ' LastOrDefault gives Nothing when there are no messages, so the check fails and lists
            ' the messages instead of throwing.
            Assert.True(jobs.Messages.LastOrDefault() = "Паспорт сделки изменён.", String.Join(" | ", jobs.Messages))
            Assert.Equal("изменено", CStr(jobs.Rows("UK_SELECT", "@PS_ID", a).Rows(0)("PRIM")))
        End Using
    End Sub

    ''' <summary>A re-registration added on the card's tab «Сведения о внесении изменений», the card saved, then its note changed and saved again.</summary>
    <Fact>
    Public Sub ReRegisterUK_ThenSaveTheCardTwice_StoresBoth() ' 6.4
        Using jobs As New DocumentJobs(db)
            ' A trade contract whose card offers the re-registration tab.
            Dim a = Registered(jobs, "24020001/1481/0000/1/1")
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            Dim changes As String() = Nothing

            jobs.Driving(Of FrmUK_Contract)(Sub() frm.Edit(),
                Sub(card) OnCard(card, Sub()
                                           ' The watcher must start before btnAddPereof_Click,
                                           ' which blocks while the re-registration dialog is
                                           ' modal; the watcher fills the document number and
                                           ' saves it.
                                           WhenOpen(Of FrmUK_Pereof)(
                                               Sub(change)
                                                   Field(change, "tbN_DOC_PEREOF").Text = "ДС-1"
                                                   DocumentJobs.Handler(change, "btnSave_Click", change, EventArgs.Empty)
                                                   If Not change.IsDisposed Then change.Close()
                                               End Sub)
                                           DocumentJobs.Handler(card, "btnAddPereof_Click", card, EventArgs.Empty)
                                           ' The first save stores the card with its new
                                           ' re-registration; the note is then changed and saved a
                                           ' second time.
                                           DocumentJobs.Handler(card, "btnSave_Click", card, EventArgs.Empty)
                                           Field(card, "tbPRIM").Text = "изменено"
                                           DocumentJobs.Handler(card, "btnSave_Click", card, EventArgs.Empty)
                                           ' The card reread from the database after the save: the re-registration once.
                                           changes = CType(Field(card, "gridPereof"), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("N_DOC_PEREOF").Value)).ToArray()
                                       End Sub), DialogResult.Yes)

            ' Exactly two confirmations, one for each save.
            Assert.Equal({"Изменения внесены в базу данных.", "Изменения внесены в базу данных."}, jobs.Messages)
            Assert.Equal("изменено", CStr(jobs.Rows("UK_SELECT", "@PS_ID", a).Rows(0)("PRIM")))
            Assert.Equal({"ДС-1"}, changes)
        End Using
    End Sub

    ''' <summary>A dialog of type T the program opens, handled once by the user's step.</summary>
    Friend Shared Sub WhenOpen(Of T As Form)(work As System.Action(Of T))
        ' Polls every 100 ms on the UI thread for a dialog of type T.
        Dim watch As New Timer With {.Interval = 100}
        AddHandler watch.Tick,
            Sub()
                ' Only a visible, modal form of type T counts, and the first one found is taken.
                Dim f = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible AndAlso x.Modal)
                If f Is Nothing Then Return
                ' Stopped and disposed before work runs, so a dialog is handled once even if work
                ' opens further modal windows.
                watch.Stop()
                watch.Dispose()
                work(f)
            End Sub
        watch.Start()
    End Sub

    ''' <summary>
    ''' A new trade contract card opened as «Добавить» → «Учтенный контракт» does, for a client's contract: the user picks the
    ''' kind of contract (the number is generated), the client's sign, the contract, and (when given) the way and date the
    ''' documents came, then presses «Добавить». Returns the contract's DOG_ID; seen(card) looks at the card before it closes.
    ''' </summary>
    Private Shared Function AddingTradeContract(jobs As DocumentJobs, documentsGiven As Boolean, Optional seen As System.Action(Of Form) = Nothing) As Integer
        ' Sets the resident as type "U" with its registration date and identifiers before the new
        ' card is opened.
        jobs.Rows("RESIDENTS_UPDATE", "@RESIDENT_ID", jobs.ResidentID, "@TYPE", "U", "@DGR", New Date(2010, 1, 15), "@OGRN", "1027700000001", "@INN", "7700000001", "@KPP", "770001001")
        ' The contract the card must choose; its DOG_ID is returned for the caller's check.
        Dim dog = jobs.AddContract("К-1")
        Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)

        jobs.Driving(Of FrmUK_Contract)(Sub() frm.Add(True),
            Sub(card) OnCard(card, Sub()
                                       Pick(card, "cmbContractCode", "1")
                                       Pick(card, "cmbPR_RES", "1")
                                       ' When documentsGiven is False, the way and date the
                                       ' documents came are left empty, which the card must
                                       ' refuse.
                                       If documentsGiven Then
                                           Pick(card, "cmbTYPE_DOC_PRED", "2")
                                           Field(card, "tbDATE_DOC_PRED").Text = Common.gBaseDate.ToString("dd.MM.yyyy")
                                       End If
                                       WhenOpen(Of FrmDogovorSelection)(Sub(f) DocumentJobs.Handler(f, "btnSelect_Click", f, EventArgs.Empty))
                                       DocumentJobs.Handler(card, "btnDogovorSelect_Click", card, EventArgs.Empty)
                                       DocumentJobs.Handler(card, "btnSave_Click", card, EventArgs.Empty)
                                       ' seen runs only if the card is still open after the save,
                                       ' and only when the caller passed one.
                                       If seen IsNot Nothing AndAlso Not card.IsDisposed Then seen(card)
                                   End Sub), DialogResult.Yes)
        Return dog
    End Function

    <Fact>
    Public Sub RegisterTradeContract_SavesTheNewUKWithItsGeneratedNumber() ' 6.2
        Using jobs As New DocumentJobs(db)
            Dim dog = AddingTradeContract(jobs, True)

            Assert.Equal("Информация о постановке на учёт контракта добавлена в базу данных.", jobs.Messages.Last())
            ' Single requires exactly one UK for the resident after the save.
            Dim uk = jobs.Rows("UK_SELECT", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single()
            ' The number must be the base date's yyMM, four digits, then /1000/0000/1/1. The /1/
            ' part matches the contract code "1" picked on the card.
            Assert.Matches("^" & Common.gBaseDate.ToString("yyMM") & "[0-9]{4}/1000/0000/1/1$", CStr(uk("N_PS")))
            Assert.Equal(dog, CInt(uk("DOG_ID")))

            ' Its VBK, built by the program's own builder (the one 6.7, 13.17 and 16.3 call), carries the registration
            ' record the card saved.
            Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "ukvbk_" & Guid.NewGuid().ToString("N"))
            IO.Directory.CreateDirectory(folder)
            ' The builder names its file folder & "\" & name, as it is here.
            Dim file = folder & "\VBK.xml"
            Try
                ' Called before the builder, as RequestFormed does before forming its request.
                ReadBCCASSET()
                ' The test expects 0 from the builder for this UK's number, PS_ID, folder, file
                ' name and moment.
                Assert.Equal(0, Make_XML_VBK_KONTRAKT_181I(CStr(uk("N_PS")), jobs.ResidentID, CInt(uk("PS_ID")), folder, "VBK.xml", Now))
                Dim vbk = IO.File.ReadAllText(file)
                Assert.Contains("<Pasport>" & CStr(uk("N_PS")) & "</Pasport>", vbk)
                ' The file carries the passport number and the bank's registration number from
                ' gBankRegNumber.
                Assert.Contains("<D111>" & gBankRegNumber & "</D111>", vbk)
            Finally
                ' Runs even when an assertion fails; Directory.Delete with True also removes
                ' anything else left in the folder.
                IO.File.Delete(file)
                IO.Directory.Delete(folder, True)
            End Try
        End Using
    End Sub

    ''' <summary>A refused check of a field on a section not shown switches the card to that section (here «Справочная информация»).</summary>
    <Fact>
    Public Sub RegisterTradeContract_WithoutTheWayDocumentsCame_IsRefusedOnItsSection() ' 6.2
        Using jobs As New DocumentJobs(db)
            Dim section As Object = Nothing
            ' seen records the section the card shows after the refused save.
            AddingTradeContract(jobs, False, Sub(card) section = CType(Field(card, "cmbVBKSection"), ComboBox).SelectedValue)

            Assert.StartsWith("Укажите способ и дату представления резидентом документов", jobs.Messages.Last())
            Assert.Equal("DOP", section)
            ' The refusal saved nothing, so the resident still has no UK.
            Assert.Empty(jobs.Rows("UK_SELECT", "@RESIDENT_ID", jobs.ResidentID).Rows)
        End Using
    End Sub

    <Fact>
    Public Sub RegisterCreditAgreement_AfterItsCheckSavesTheNewUKWithItsGeneratedNumber() ' 6.3
        Using jobs As New DocumentJobs(db)
            jobs.Rows("RESIDENTS_UPDATE", "@RESIDENT_ID", jobs.ResidentID, "@TYPE", "U", "@DGR", New Date(2010, 1, 15), "@OGRN", "1027700000001", "@INN", "7700000001", "@KPP", "770001001")
            Dim dog = jobs.AddContract("КД-1", credit:=True)
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            Dim section As Object = Nothing

            jobs.Driving(Of FrmUK_Credit)(Sub() frm.Add(False),
                Sub(card) OnCard(card, Sub()
                                           Dim code = CType(Field(card, "cmbContractCode"), ComboBox)
                                           ' FindString picks the first item whose text starts
                                           ' with "5", the credit agreement code, as Pick does.
                                           code.SelectedIndex = code.FindString("5")
                                           Dim resident = CType(Field(card, "cmbPR_RES"), ComboBox)
                                           resident.SelectedIndex = resident.FindString("1")
                                           WhenOpen(Of FrmDogovorSelection)(Sub(f) DocumentJobs.Handler(f, "btnSelect_Click", f, EventArgs.Empty))
                                           DocumentJobs.Handler(card, "btnDogovorSelect_Click", card, EventArgs.Empty)
                                           ' Saved first without the way the documents came: refused on its section, which the card shows.
                                           DocumentJobs.Handler(card, "btnSave_Click", card, EventArgs.Empty)
                                           ' Read after the first, refused save: the card should
                                           ' have switched to the section of the missing field.
                                           section = CType(Field(card, "cmbVBKSection"), ComboBox).SelectedValue
                                           Dim way = CType(Field(card, "cmbTYPE_DOC_PRED"), ComboBox)
                                           way.SelectedIndex = way.FindString("2")
                                           Field(card, "tbDATE_DOC_PRED").Text = Common.gBaseDate.ToString("dd.MM.yyyy")
                                           ' The second save, after the way and date are set, is
                                           ' the one that registers the agreement.
                                           DocumentJobs.Handler(card, "btnSave_Click", card, EventArgs.Empty)
                                       End Sub), DialogResult.Yes)

            ' The first message is the refusal and the last the registration; other messages may
            ' come between them.
            Assert.StartsWith("Укажите способ и дату представления резидентом документов", jobs.Messages.First())
            Assert.Equal("DOP", section)
            Assert.Equal("Информация о постановке на учёт кредитного договора добавлена в базу данных.", jobs.Messages.Last())
            ' The card's check of the norms ran (PS_CHECK_VIOLATIONS).
            Assert.DoesNotContain(jobs.Messages, Function(m) m.Contains("PS_CHECK_VIOLATIONS"))
            Dim uk = jobs.Rows("UK_SELECT", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single()
            ' /5/ in the number matches the contract code "5" picked on the card.
            Assert.Matches("^" & Common.gBaseDate.ToString("yyMM") & "[0-9]{4}/1000/0000/5/1$", CStr(uk("N_PS")))
            Assert.Equal(dog, CInt(uk("DOG_ID")))
        End Using
    End Sub

    ''' <summary>A re-registration is entered in the passport's list twice; the second is numbered after the first.</summary>
    <Fact>
    Public Sub ReRegisterDealPassport_AddsTheNextReRegistration() ' 6.5 (a passport of 117-И)
        Using jobs As New DocumentJobs(db)
            ' The resident is set to type "U" with only its registration date here.
            jobs.Rows("RESIDENTS_UPDATE", "@RESIDENT_ID", jobs.ResidentID, "@TYPE", "U", "@DGR", New Date(2010, 1, 15))
            Dim dog = jobs.AddContract("К-1")
            ' No window makes a 117-И passport (the UK list only opens one, FrmMDI_UK.EditLockViewAuthorise.vb:129; undoing a conversion gives 138-И): the database keeps it from earlier versions.
            Dim a = jobs.Insert("UK_INSERT", "@PS_ID", "@RESIDENT_ID", jobs.ResidentID, "@N_PS", "06120001/1000/0000/1/0", "@D_PS", New Date(2006, 12, 1), "@DOG_ID", dog, "@DOG_NPP", 1,
                                "@PRIZ_138", "", "@NAMEB_OFORM", "АО «Банк»", "@NAMER", "ООО «Документы»", "@OGRN", "1027700000001", "@INN", "7700000001", "@KPP", "770001001", "@DGR", New Date(2010, 1, 15))
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)

            jobs.Driving(Of FrmPS_Contract)(Sub() frm.Edit(),
                Sub(card) OnCard(card, Sub()
                                           ' The list dialog's watcher is started before
                                           ' BtnPS_MOD_Click, and inside it each detail watcher is
                                           ' started before BtnAdd_Click. Every click opens a
                                           ' modal dialog that blocks until it closes.
                                           WhenOpen(Of FrmPS_MOD)(
                                               Sub(list)
                                                   ' A number outside 1-359 (0) is refused and nothing is saved.
                                                   WhenOpen(Of FrmPS_MODD)(
                                                       Sub(detail)
                                                           ' Number 0 lies outside the allowed 1–359, so this
                                                           ' add must be refused and save nothing.
                                                           Field(detail, "tbN_PS_MOD").Text = "0"
                                                           Field(detail, "tbN_DOC_PEREOF").Text = "ДС-0"
                                                           DocumentJobs.Handler(detail, "BtnAdd_Click", detail, EventArgs.Empty)
                                                           detail.Close()
                                                       End Sub)
                                                   DocumentJobs.Handler(list, "BtnAdd_Click", list, EventArgs.Empty)
                                                   ' Each lambda captures its own doc. The number field
                                                   ' is left as the detail proposes, and the check
                                                   ' expects 1 and then 2.
                                                   For Each doc In {"ДС-1", "ДС-2"}
                                                       WhenOpen(Of FrmPS_MODD)(
                                                           Sub(detail)
                                                               Field(detail, "tbN_DOC_PEREOF").Text = doc
                                                               DocumentJobs.Handler(detail, "BtnAdd_Click", detail, EventArgs.Empty)
                                                               detail.Close()
                                                           End Sub)
                                                       DocumentJobs.Handler(list, "BtnAdd_Click", list, EventArgs.Empty)
                                                   Next
                                                   ' Closing the list ends its modal loop, so
                                                   ' BtnPS_MOD_Click returns.
                                                   list.Close()
                                               End Sub)
                                           DocumentJobs.Handler(card, "BtnPS_MOD_Click", card, EventArgs.Empty)
                                       End Sub))

            ' Exactly three messages: the range refusal first, then the two additions.
            Assert.True(jobs.Messages.Count = 3 AndAlso jobs.Messages(0).StartsWith("Допустимый диапазон номеров переоформления"), String.Join(" | ", jobs.Messages))
            Assert.Equal({"Информация добавлена.", "Информация добавлена."}, jobs.Messages.Skip(1))
            Dim added = jobs.Rows("PS_MOD_SELECT", "@RESIDENT_ID", jobs.ResidentID, "@PS_ID", a).Rows.Cast(Of DataRow)
            ' Numbers are trimmed of spaces before comparing, and the strings are sorted so the
            ' order of the rows does not matter.
            Assert.Equal({"1 ДС-1", "2 ДС-2"}, added.Select(Function(r) CStr(r("N_PS_MOD")).Trim() & " " & CStr(r("N_DOC_PEREOF"))).OrderBy(Function(x) x))
        End Using
    End Sub

    ''' <summary>A combo of a card set to its item that starts with the text, as the user picks it.</summary>
    Friend Shared Sub Pick(frm As Form, name As String, text As String)
        ' FindString matches the first item starting with the text, ignoring case. If nothing
        ' matches it returns -1, which leaves no item selected.
        Dim box = CType(Field(frm, name), ComboBox)
        box.SelectedIndex = box.FindString(text)
    End Sub

    <Fact>
    Public Sub PaymentFromATransferredVBK_IsAddedToSectionIIAndChanged() ' 6.6, «изменить» opens it filled and saves the change
        Using jobs As New DocumentJobs(db)
            Dim a = Registered(jobs, "24020001/1481/0000/1/1")
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            Dim edited As String = Nothing

            jobs.Driving(Of FrmUK_Contract)(Sub() frm.Edit(),
                Sub(card) OnCard(card, Sub()
                                           ' Section R2 and its payments tab are chosen before the
                                           ' menu click, so the menu acts on section II.
                                           CType(Field(card, "cmbVBKSection"), ComboBox).SelectedValue = "R2"
                                           CType(Field(card, "tabs"), TabControl).SelectedTab = CType(Field(card, "tabOplataInfo"), TabPage)
                                           WhenOpen(Of FrmOplata_VBKD)(
                                               Sub(payment)
                                                   Pick(payment, "cmbDIRECTION", "1")
                                                   Pick(payment, "cmbKODOP", "11100")
                                                   Pick(payment, "cmbVALP", "840")
                                                   Field(payment, "tbSUMP").Text = "100,00"
                                                   Pick(payment, "cmbVALK", "840")
                                                   Field(payment, "tbSUMK").Text = "100,00"
                                                   Pick(payment, "cmbCountry", "840")
                                                   Field(payment, "tbD_REFER").Text = Common.gBaseDate.ToString("dd.MM.yyyy")
                                                   ' The other bank's number is entered in two parts;
                                                   ' the check below expects them stored as
                                                   ' "2629/0000".
                                                   Field(payment, "tbREGNB1").Text = "2629"
                                                   Field(payment, "tbREGNB2").Text = "0000"
                                                   Pick(payment, "cmbPR_PRED_DOC", "4")
                                                   DocumentJobs.Handler(payment, "btnSave_Click", payment, EventArgs.Empty)
                                                   If Not payment.IsDisposed Then payment.Close()
                                               End Sub)
                                           ' mnuOtherBank_Click opens the payment dialog that the
                                           ' watcher above fills and saves.
                                           DocumentJobs.Handler(card, "mnuOtherBank_Click", card, EventArgs.Empty)
                                           ' «изменить» on it: the card reads it back (OPLATA_VBK_SELECT_BY_ID with the UK's N_PS).
                                           Dim grid = CType(Field(card, "gridOplata"), DataGridView)
                                           ' The first payment row becomes current, so
                                           ' btnEditOplata_Click opens that payment.
                                           grid.CurrentCell = grid.Rows(0).Cells("OPL_ID")
                                           WhenOpen(Of FrmOplata_VBKD)(
                                               Sub(payment)
                                                   ' Captures what the reopened dialog shows before the
                                                   ' sums are changed; "100,00 840" proves it was
                                                   ' filled from the saved payment.
                                                   edited = Field(payment, "tbSUMP").Text & " " & Field(payment, "cmbVALP").Text
                                                   Field(payment, "tbSUMP").Text = "90,00"
                                                   Field(payment, "tbSUMK").Text = "90,00"
                                                   DocumentJobs.Handler(payment, "btnSave_Click", payment, EventArgs.Empty)
                                                   If Not payment.IsDisposed Then payment.Close()
                                               End Sub)
                                           DocumentJobs.Handler(card, "btnEditOplata_Click", card, EventArgs.Empty)
                                       End Sub), DialogResult.Yes)

            ' Exactly two messages: the addition and the change.
            Assert.Equal({"Платеж добавлен.", "Изменения внесены в базу данных."}, jobs.Messages)
            Dim added = jobs.Rows("OPLATA_VBK_SELECT", "@RESIDENT_ID", jobs.ResidentID, "@PS_ID", a).Rows.Cast(Of DataRow).Single()
            Assert.Equal("11100", CStr(added("KODOP")).Trim())
            Assert.Equal("2629/0000", CStr(added("REGNB")))
            Assert.Equal("100,00 840", edited)
            ' Single above plus the sum of 90 shows the change updated the one row instead of
            ' adding a second.
            Assert.Equal(90D, CDec(added("SUMP")))
        End Using
    End Sub

    ' 6.6 «Добавить платёж своего Банка»: the payment card opens under the UK (its field locked), proposes the UK's contract
    ' and its currency, not the client's first contract, and, saved, closes without saying the UK number was changed.
    <Fact>
    Public Sub OwnBankPayment_IsAddedUnderTheUK() ' 6.6
        Using jobs As New DocumentJobs(db)
            ' The client's first contract, in EUR, as its card (FrmDOGOVOR_Contract) saves it, registered as a UK of its own.
            Dim first = jobs.Rows("DOGOVOR_INSERT", "@RESIDENT_ID", jobs.ResidentID, "@VID_KONTR", "1", "@PARTNER_ID", jobs.AddPartner("Bosch GmbH"), "@N_KONTR", "EUR-1",
                                  "@D_KONTR", #1/10/2024#, "@KVALK", "978", "@SUMK", 1000D, "@D_END", #12/31/2025#, "@UID", BCCAS.Current.User.UID,
                                  "@DOG_ID_ORIGINAL", 0, "@DOG_ID", 0, "@DOG_NPP", 0, "@RC", 0).Rows(0)
            jobs.Insert("UK_INSERT", "@PS_ID", "@RESIDENT_ID", jobs.ResidentID, "@NAMEB_OFORM", "АО «Банк»", "@D_PS", #1/15/2024#, "@N_PS", "24010001/1481/0000/1/1",
                        "@DOG_ID", first("DOG_ID"), "@DOG_NPP", first("DOG_NPP"))
            Dim a = Registered(jobs, "24020001/1481/0000/1/1")
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            ' Positions the list on a, so Edit opens that UK rather than the first one.
            FrmMDI_UK.RefreshUK(BCCAS.Data.RowSelect.Down, a)
            Dim proposed As String = Nothing, currencies As String() = Nothing

            jobs.Driving(Of FrmUK_Contract)(Sub() frm.Edit(),
                Sub(card) OnCard(card, Sub()
                                           CType(Field(card, "cmbVBKSection"), ComboBox).SelectedValue = "R2"
                                           CType(Field(card, "tabs"), TabControl).SelectedTab = CType(Field(card, "tabOplataInfo"), TabPage)
                                           WhenOpen(Of FrmOplataD)(
                                               Sub(payment)
                                                   ' The proposal and the currency list are read before
                                                   ' anything is filled in.
                                                   proposed = Field(payment, "tbN_KONTR").Text
                                                   currencies = CType(Field(payment, "cmbVALK"), ComboBox).Items.Cast(Of Object).Select(Function(x) x.ToString().Trim()).ToArray()
                                                   Pick(payment, "cmbDIRECTION", "1")
                                                   ' The operation code is typed into the combo's text
                                                   ' rather than picked from its items.
                                                   Field(payment, "cmbKODOP").Text = "10100"
                                                   Pick(payment, "cmbVALP", "840")
                                                   Field(payment, "tbSUMP").Text = "100"
                                                   Pick(payment, "cmbVALK", "840")
                                                   Field(payment, "tbSUMK").Text = "100"
                                                   Pick(payment, "cmbKODS", "840")
                                                   Pick(payment, "cmbPR_PRED_DOC", "4")
                                                   Field(payment, "tbD_REFER").Text = Common.gBaseDate.ToString("dd.MM.yyyy")
                                                   ' This dialog adds with BtnAdd_Click, not
                                                   ' btnSave_Click.
                                                   DocumentJobs.Handler(payment, "BtnAdd_Click", payment, EventArgs.Empty)
                                                   If Not payment.IsDisposed Then payment.Close()
                                               End Sub)
                                           DocumentJobs.Handler(card, "mnuCurrentBank_Click", card, EventArgs.Empty)
                                       End Sub), DialogResult.Yes)

            ' The proposal must be "К-2", not the client's first contract "EUR-1". The only
            ' currency offered must be "840", not the first contract's "978".
            Assert.Equal("К-2", proposed.Trim())
            Assert.Equal({"840"}, currencies)
            ' A single message: nothing about the UK number being changed.
            Assert.Equal({"Платёж добавлен в базу данных."}, jobs.Messages)
            ' The only payment returned by OPLATA_SELECT_181 for the resident is attached to a.
            Assert.Equal(a, CInt(jobs.Rows("OPLATA_SELECT_181", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single()("PS_ID")))
        End Using
    End Sub

    <Fact>
    Public Sub DocumentFromATransferredVBK_IsAddedToSectionIIIAndChanged() ' 6.6
        ' Declared outside the Using block so the step on the card can fill it and the asserts can
        ' read it.
        Dim listed As String() = Nothing
        Using jobs As New DocumentJobs(db)
            Dim a = Registered(jobs, "24020001/1481/0000/1/1")
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)

            jobs.Driving(Of FrmUK_Contract)(Sub() frm.Edit(),
                Sub(card) OnCard(card, Sub()
                                           ' Section R3 and its tab are chosen before the menu
                                           ' click, so the document goes to section III.
                                           CType(Field(card, "cmbVBKSection"), ComboBox).SelectedValue = "R3"
                                           CType(Field(card, "tabs"), TabControl).SelectedTab = CType(Field(card, "tabRIII_I"), TabPage)
                                           WhenOpen(Of FrmSPR_CONFIRM_VBKD)(
                                               Sub(document)
                                                   Field(document, "tbD_DOC").Text = Common.gBaseDate.ToString("dd.MM.yyyy")
                                                   Pick(document, "cmbKODD", "02_3")
                                                   Field(document, "tbN_GTD").Text = "А-1"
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
                                           ' The card's PD grid lists it, as a PD of a transferred VBK (PD_TYPE 1).
                                           Dim grid = CType(Field(card, "gridPD"), DataGridView)
                                           ' Reads PD_TYPE and N_GTD from each row's bound
                                           ' DataRowView; the check expects a single "1 А-1".
                                           listed = grid.Rows.Cast(Of DataGridViewRow).
                                               Select(Function(r) CStr(CType(r.DataBoundItem, DataRowView)("PD_TYPE")) & " " & CStr(CType(r.DataBoundItem, DataRowView)("N_GTD"))).ToArray()
                                           ' «Изменить»: its sums changed and saved.
                                           grid.CurrentCell = grid.Rows(0).Cells("PD_ID")
                                           WhenOpen(Of FrmSPR_CONFIRM_VBKD)(
                                               Sub(document)
                                                   Field(document, "tbSUMP").Text = "90,00"
                                                   Field(document, "tbSUMK").Text = "90,00"
                                                   DocumentJobs.Handler(document, "btnSave_Click", document, EventArgs.Empty)
                                                   If Not document.IsDisposed Then document.Close()
                                               End Sub)
                                           DocumentJobs.Handler(card, "btnEditPD_Click", card, EventArgs.Empty)
                                       End Sub), DialogResult.Yes)

            Assert.Equal({"1 А-1"}, listed)
            ' Only the last two messages are compared, since earlier ones may precede them.
            Assert.Equal({"Подтверждающий документ добавлен.", "Изменения внесены в базу данных."}, jobs.Messages.Skip(jobs.Messages.Count - 2))
            Dim added = jobs.Rows("SPR_CONFIRM_VBK_SELECT", "@RESIDENT_ID", jobs.ResidentID, "@PS_ID", a).Rows.Cast(Of DataRow).Single()
            Assert.Equal("02_3", CStr(added("KODD")).Trim())
            Assert.Equal("2629/0000", CStr(added("REGNB")))
            ' Single plus the sum of 90 shows the edit changed the existing document.
            Assert.Equal(90D, CDec(added("SUMP")))
        End Using
    End Sub

    ''' <summary>A 172-У request of the UK formed in its card («Сформировать» on the tab «172-У»), after a payment for gas entered under it.</summary>
    Friend Shared Sub RequestFormed(jobs As DocumentJobs, ps As Integer)
        ' The gas payment (operation 11100) is entered under the UK's N_PS before the card opens,
        ' so the card can form a request for it.
        jobs.AddPayment("100", kodop:="11100", dRefer:="01.03.2024", nPS:=CStr(jobs.Rows("UK_SELECT", "@PS_ID", ps).Rows(0)("N_PS")))
        ' Called before forming, as in the trade-contract registration test before its VBK is
        ' built.
        ReadBCCASSET()
        Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
        ' Single throws unless exactly one list row has this PS_ID; that row becomes current for
        ' Edit.
        frm.Table.CurrentCell = frm.Table.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PS_ID").Value) = ps).Cells("PS_ID")
        jobs.Driving(Of FrmUK_Contract)(Sub() frm.Edit(),
            Sub(card) OnCard(card, Sub()
                                       ' The result chosen here is expected back as INFO_RESULT 1.
                                       Pick(card, "cmbU172InfoResult", "требования соблюдены")
                                       DocumentJobs.Handler(card, "btnU172CreateRequest_Click", card, EventArgs.Empty)
                                   End Sub), DialogResult.Yes)
    End Sub

    <Fact>
    Public Sub GasPaymentRequest172U_IsFormedWithItsMessages() ' 6.7 (the UK's counterparty, transfer row and payment as the VBK reads them)
        Using jobs As New DocumentJobs(db)
            Dim a = Registered(jobs, "24020001/1481/0000/1/1")

            RequestFormed(jobs, a)

            ' StartsWith, because more text may follow the confirmation.
            Assert.StartsWith("Запрос на предоставление сведений сформирован.", jobs.Messages.Last())
            ' Single requires exactly one request stored for the UK.
            Dim request = jobs.Rows("U172_INFO_SELECT", "@PS_ID", a).Rows.Cast(Of DataRow).Single()
            Assert.Equal(1, CInt(request("INFO_RESULT")))
            Dim files = jobs.Rows("U172_INFO_SELECT_BY_ID", "@NPP", request("NPP")).Rows(0)
            ' ASCII decoding is enough here, because the tags and the passport number being
            ' searched for are plain ASCII.
            Assert.Contains("<Pasport>" & CStr(jobs.Rows("UK_SELECT", "@PS_ID", a).Rows(0)("N_PS")) & "</Pasport>", Text.Encoding.ASCII.GetString(CType(files("ES_XML"), Byte())))
            Assert.Contains("<Kod_Plat>11100</Kod_Plat>", Text.Encoding.ASCII.GetString(CType(files("ES_XML_DOP"), Byte())))
            ' The request also carries a non-empty PDF.
            Assert.NotEmpty(CType(files("ES_PDF"), Byte()))
        End Using
    End Sub

    <Fact>
    Public Sub TransferList_ItsFirstRowIsAddedWhenEmpty() ' the card's «Перевод»: its only row removed («Да»), «Добавить» pressed, «Сохранить» without and with the bank's number
        Using jobs As New DocumentJobs(db)
            ' A single UK, so Edit opens its card.
            jobs.RegisterUK()
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            Dim rows As String() = Nothing
            jobs.Driving(Of FrmUK_Contract)(Sub() frm.Edit(),
                Sub(card) OnCard(card, Sub()
                                           ' The only transfer row becomes current before it is
                                           ' removed.
                                           card.gridPerevod.SetCurrentRow(0)
                                           DocumentJobs.Handler(card, "btnRemovePerevod_Click", card, EventArgs.Empty)
                                           ' The first save has no bank number and must be
                                           ' refused; the second, with the number typed, must be
                                           ' accepted. The watcher is started before
                                           ' btnAddPerevod_Click because that handler blocks while
                                           ' the dialog is modal.
                                           WhenOpen(Of FrmUK_Perevod)(Sub(p)
                                                                          DocumentJobs.Handler(p, "btnSave_Click", p, EventArgs.Empty)
                                                                          p.tbREGNB1.Text = "2222"
                                                                          p.tbREGNB2.Text = "0000"
                                                                          DocumentJobs.Handler(p, "btnSave_Click", p, EventArgs.Empty)
                                                                          If Not p.IsDisposed Then p.Close()
                                                                      End Sub)
                                           DocumentJobs.Handler(card, "btnAddPerevod_Click", card, EventArgs.Empty)
                                           ' Read after the dialog closes: the list must hold only
                                           ' the new row.
                                           rows = card.gridPerevod.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("REGNB").Value)).ToArray()
                                       End Sub), DialogResult.Yes)
            ' The refusal of the first save must be among the messages.
            Assert.True(jobs.Messages.Any(Function(m) m.Contains("Отсутствует регистрационный номер банка УК.")), String.Join(" | ", jobs.Messages))
            Assert.Equal({"2222/0000"}, rows)
        End Using
    End Sub

End Class

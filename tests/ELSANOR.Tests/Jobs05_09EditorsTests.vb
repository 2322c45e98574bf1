' Groups 5, 6, 8 and 9: the editors of contracts, registered contracts (УК/ПС), currency operations and
' confirming documents, opened from their list windows as the program opens them; what they save is read back.

<Collection("Database")>
Public Class Jobs05_09EditorsTests
    ''' <summary>
    ''' Supplied by xUnit through the constructor. Every test in the "Database" collection gets the
    ''' same fixture, and xUnit does not run those tests in parallel with each other.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture

    ''' <summary>
    ''' Each test wraps its work in a DocumentJobs built on this fixture, so this is the only state
    ''' the class keeps between tests.
    ''' </summary>
    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>
    ''' Adds a partner through DocumentJobs and returns its key. The contract tests compare this key
    ''' with the PARTNER_ID they read back, and pick index 0 in the card's partner list, so the
    ''' partner is expected to be the only one listed there.
    ''' </summary>
    Private Shared Function Partner(jobs As DocumentJobs) As Integer
        Return jobs.AddPartner()
    End Function

    ''' <summary>
    ''' Adds a contract numbered "К-1" and returns its key, which the tests compare with DOG_ID and
    ''' DOG_ID_ORIGINAL. The test for 5.5 shows the card opening with sum 1000, currency 840 and end
    ''' date 31.12.2025.
    ''' </summary>
    Private Shared Function Contract(jobs As DocumentJobs, partnerID As Integer) As Integer
        Return jobs.AddContract("К-1")
    End Function

    ''' <summary>
    ''' Reads every contract row of the job's resident through DOGOVOR_SELECT. Callers use Single on
    ''' the result, so they expect the resident to hold only the contracts the test itself created.
    ''' </summary>
    Private Shared Function Contracts(jobs As DocumentJobs) As DataRow()
        Return jobs.Rows("DOGOVOR_SELECT", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).ToArray()
    End Function

    <Fact>
    Public Sub AddContract_SavesTheContractEnteredInItsCard() ' 5.2
        Using jobs As New DocumentJobs(db)
            Dim partnerID = Partner(jobs)
            ' Opens the contract list window the way the main menu does, so its Add, Edit and
            ' AddNPP calls below go through the program's own path to the cards.
            Dim frm = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)
            ' The answer runs when the card shows modally: it fills the fields and clicks Save.
            ' The message box texts raised meanwhile are collected in Texts and checked after the
            ' list window's call returns.
            Using answers = New ModalAnswers().Answer(Of FrmDOGOVOR_Contract)(
                Sub(d)
                    d.cmbListInPartner.SelectedIndex = 0
                    d.tbN_KONTR.Text = "К-52"
                    d.tbD_KONTR.Text = "10.01.2024"
                    ' FindStringExact returns -1 when "840" is not listed, which leaves the combo
                    ' with nothing chosen; the KVALK assertion below would then fail.
                    d.cmbKVALK.SelectedIndex = d.cmbKVALK.FindStringExact("840")
                    d.tbSUMK.Text = "1500"
                    d.tbD_END.Text = "31.12.2025"
                    d.btnSave.PerformClick()
                End Sub)
                ' With True the list window opens the plain contract card; the next test passes
                ' False and gets the credit agreement card instead.
                frm.Add(True)
                ' Exactly one message is expected: the save confirmation. The joined texts serve
                ' as the failure message, so an unexpected validation error shows up in the
                ' output.
                Assert.True(answers.Texts.Count = 1, String.Join(" | ", answers.Texts))
                Assert.Contains("Контракт добавлен.", answers.Texts(0))
            End Using
            Dim row = Contracts(jobs).Single()
            Assert.Equal("К-52", CStr(row("N_KONTR")))
            ' The date was typed day first, so "10.01.2024" must come back as 10 January 2024 and
            ' not 1 October.
            Assert.Equal(New Date(2024, 1, 10), CDate(row("D_KONTR")))
            Assert.Equal(1500D, CDec(row("SUMK")))
            Assert.Equal("840", CStr(row("KVALK")))
            Assert.Equal(partnerID, CInt(row("PARTNER_ID")))
        End Using
    End Sub

    <Fact>
    Public Sub AddCreditAgreement_SavesTheAgreementEnteredInItsCard() ' 5.3
        Using jobs As New DocumentJobs(db)
            Dim partnerID = Partner(jobs)
            Dim frm = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)
            Dim kind As String = Nothing
            Using answers = New ModalAnswers().Answer(Of FrmDOGOVOR_Credit)(
                Sub(d)
                    ' The kind the card proposes is taken as the first character of the combo's
                    ' text. That same character must be saved as VID_KONTR, which is how the test
                    ' checks the card's default without knowing it beforehand.
                    kind = d.cmbKodContract.Text.Substring(0, 1)
                    d.cmbListInPartner.SelectedIndex = 0
                    d.tbN_KONTR.Text = "КД-53"
                    d.tbD_KONTR.Text = "11.01.2024"
                    d.cmbKVALK.SelectedIndex = d.cmbKVALK.FindStringExact("978")
                    d.tbSUMK.Text = "2500"
                    d.tbD_END.Text = "31.12.2026"
                    d.cmbF2_R3_G10.SelectedIndex = 0
                    d.btnSave.PerformClick()
                End Sub)
                ' False selects the credit agreement card, answered here as FrmDOGOVOR_Credit.
                frm.Add(False)
                Assert.True(answers.Texts.Count = 1, String.Join(" | ", answers.Texts))
                ' Only the word "добавлен" is matched, so the test does not depend on how the
                ' credit card words its confirmation.
                Assert.Contains("добавлен", answers.Texts(0))
            End Using
            Dim row = Contracts(jobs).Single()
            Assert.Equal("КД-53", CStr(row("N_KONTR")))
            Assert.Equal(kind, CStr(row("VID_KONTR")))
            Assert.Equal(2500D, CDec(row("SUMK")))
            Assert.Equal("978", CStr(row("KVALK")))
            Assert.Equal(partnerID, CInt(row("PARTNER_ID")))
        End Using
    End Sub

    <Fact>
    Public Sub AddAddendum_SavesANewVersionOfTheCurrentContract() ' 5.4
        Using jobs As New DocumentJobs(db)
            ' The contract's key, later expected as DOG_ID_ORIGINAL of the addendum.
            Dim a = Contract(jobs, Partner(jobs))
            Dim frm = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)
            Dim shown As String = Nothing
            Using answers = New ModalAnswers().Answer(Of FrmDOGOVOR_Contract)(
                Sub(d)
                    ' Captured before anything is typed. The addendum card must show the original
                    ' contract's number and keep it read-only, since the addendum shares that
                    ' number.
                    shown = d.tbN_KONTR.Text
                    Assert.True(d.tbN_KONTR.ReadOnly)
                    d.tbN_DOPSOGL.Text = "1"
                    d.tbD_DOPSOGL.Text = "01.03.2024"
                    d.tbSUMK.Text = "1200"
                    d.btnSave.PerformClick()
                End Sub)
                ' AddNPP opens the contract card for a new version of the contract current in the
                ' list, not for a new contract.
                frm.AddNPP()
                Assert.True(answers.Texts.Count = 1, String.Join(" | ", answers.Texts))
                Assert.Contains("Дополнительное соглашение к контракту добавлено.", answers.Texts(0))
            End Using
            Assert.Equal("К-1", shown)
            ' Two rows now exist for the resident; the addendum is the one with N_DOPSOGL filled,
            ' while the original keeps it NULL.
            Dim addendum = Contracts(jobs).Single(Function(r) Not IsDBNull(r("N_DOPSOGL")))
            Assert.Equal(a, CInt(addendum("DOG_ID_ORIGINAL")))
            Assert.Equal("К-1", CStr(addendum("N_KONTR")))
            Assert.Equal(New Date(2024, 3, 1), CDate(addendum("D_DOPSOGL")))
            Assert.Equal(1200D, CDec(addendum("SUMK")))
        End Using
    End Sub

    <Fact>
    Public Sub EditContract_SavesTheChangedCard() ' 5.5; a contract without a UK lists none and takes a kind of its own
        Using jobs As New DocumentJobs(db)
            ' The contract is created with sum 1000, currency 840 and end date 31.12.2025, which
            ' the card must show on opening.
            Dim a = Contract(jobs, Partner(jobs))
            ' The bank's own kind of contract, as the card's «+» (FrmVID_KONTR_ADD) adds it.
            Dim kind = CStr(jobs.Insert("VID_KONTR_INSERT", "@KOD", "@NAMEVID", "Договор поручения (5.5)", "@TYPE", 3))
            ' The kind inserted above has to exist before the list window opens the card, so that
            ' the card's kind list already offers it.
            Dim frm = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)
            ' ukListed starts at -1, so a card whose grid never loaded cannot pass as one listing
            ' zero UKs.
            Dim shown As String = Nothing, ukListed As Integer = -1
            ' Yes = True answers the card's question about changing the contract's kind, which is
            ' the first of the two messages checked below.
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmDOGOVOR_Contract)(
                Sub(d)
                    shown = d.tbSUMK.Text & " " & d.cmbKVALK.Text & " " & d.tbD_END.Text
                    ' The grid is bound to a DataSet, and its PS_ID_DOG_ID table lists the UKs
                    ' registered on the contract; none exist here.
                    ukListed = CType(d.gridPS_DOG_ID.DataSource, DataSet).Tables("PS_DOG_ID").Rows.Count
                    d.tbSUMK.Text = "3000"
                    d.tbPRIM_PREDMET.Text = "Поставка станков"
                    d.cmbKodContract.SelectedIndex = d.cmbKodContract.FindStringExact("Договор поручения (5.5)")
                    d.btnSave.PerformClick()
                End Sub)
                ' Edit opens the card of the contract current in the list, which is the only one
                ' the resident has.
                frm.Edit()
                ' No UK is registered on it, so its kind may be other than 1, 2, 3, 4, 9 (the user confirms the change).
                Assert.True(answers.Texts.Count = 2, String.Join(" | ", answers.Texts))
                Assert.True(answers.Texts(0).Contains("Вид Контракта был изменён") AndAlso answers.Texts(1).Contains("Контракт изменён."), String.Join(" | ", answers.Texts))
            End Using
            ' The card shows the values AddContract stored, joined as "sum currency end-date".
            Assert.Equal("1000 840 31.12.2025", shown)
            Assert.Equal(0, ukListed)
            Dim row = Contracts(jobs).Single()
            ' The same DOG_ID proves the edit updated the existing row rather than adding a new
            ' one.
            Assert.Equal(a, CInt(row("DOG_ID")))
            Assert.Equal(3000D, CDec(row("SUMK")))
            Assert.Equal("Поставка станков", CStr(row("PRIM_PREDMET")))
            Assert.Equal(kind, CStr(row("VID_KONTR")))
        End Using
    End Sub

    <Fact>
    Public Sub PaymentThroughAnotherBank_AddedInTheContractCard_IsListedThere() ' 5.6
        Using jobs As New DocumentJobs(db)
            Dim a = Contract(jobs, Partner(jobs))
            Dim frm = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)
            ' The -1 starting values keep a handler that never ran from passing as a grid with
            ' zero rows.
            Dim listed = -1, left = -1, row As DataRow = Nothing
            ' Yes = True answers the removal's confirmation; three texts arrive in all, and the
            ' middle one is not checked.
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmDOGOVOR_Contract)(
                    Sub(d)
                        ' Calls the card's handler named btnAddOplata_Click with the card itself
                        ' as the target. That opens FrmOPLATA_DOGOVORD, which the second answer
                        ' below fills and saves before this line returns.
                        DocumentJobs.Handler(d, "btnAddOplata_Click", d.btnAddOplata, EventArgs.Empty)
                        listed = d.gridOPLATA_DOGOVOR.RowCount
                        ' The saved payment is read from the database while the card is still
                        ' open, because the removal below deletes it before the test's assertions
                        ' run.
                        row = jobs.Rows("OPLATA_DOGOVOR_SELECT", "@RESIDENT_ID", jobs.ResidentID, "@DOG_ID", a).Rows.Cast(Of DataRow).Single()
                        ' The payment removed again from the card's list (1.18: the list's OPL_ID is the payment's key).
                        DocumentJobs.Handler(d, "btnRemoveOplata_Click", d.btnRemoveOplata, EventArgs.Empty)
                        ' The grid must be empty after removal; the database is checked for the
                        ' same thing after the card closes.
                        left = d.gridOPLATA_DOGOVOR.RowCount
                    End Sub)
                ' Registered alongside the contract card's answer. It fires when the card's
                ' add-payment handler shows the payment card modally.
                answers.Answer(Of FrmOPLATA_DOGOVORD)(
                    Sub(p)
                        p.cmbPRIZ_138.SelectedIndex = 2
                        p.tbD_REFER.Text = "15.03.2024"
                        p.cmbDIRECTION.SelectedIndex = p.cmbDIRECTION.FindString("1")
                        p.cmbKODOP.SelectedIndex = p.cmbKODOP.FindStringExact("10100")
                        p.cmbVALP.SelectedIndex = p.cmbVALP.FindStringExact("840")
                        p.tbSUMP.Text = "400"
                        p.cmbVALK.SelectedIndex = p.cmbVALK.FindStringExact("840")
                        p.tbSUMK.Text = "400"
                        p.cmbKODS.SelectedIndex = p.cmbKODS.FindString("276")
                        ' The two parts of the other bank's registration number are stored
                        ' together as REGNB, joined by a slash: "2000" and "0000" give
                        ' "2000/0000".
                        p.tbREGNB1.Text = "2000"
                        p.tbREGNB2.Text = "0000"
                        p.btnSave.PerformClick()
                    End Sub)
                ' Edit opens the contract card, and both nested answers run inside this one call.
                frm.Edit()
                Assert.True(answers.Texts.Count = 3, String.Join(" | ", answers.Texts))
                Assert.Contains("Информация платежа другого Банка добавлена в базу данных.", answers.Texts(0))
                Assert.Contains("Информация платежа другого Банка удалена.", answers.Texts(2))
            End Using
            Assert.Equal(1, listed)
            Assert.Equal(0, left)
            Assert.Empty(jobs.Rows("OPLATA_DOGOVOR_SELECT", "@RESIDENT_ID", jobs.ResidentID, "@DOG_ID", a).Rows)
            Assert.Equal(400D, CDec(row("SUMP")))
            Assert.Equal("10100", CStr(row("KODOP")))
            Assert.Equal("2000/0000", CStr(row("REGNB")))
        End Using
    End Sub

    ''' <summary>
    ''' Registers a UK through DocumentJobs and returns its PS_ID, the key UK_SELECT and the cards'
    ''' UK combos use.
    ''' </summary>
    Private Shared Function Registered(jobs As DocumentJobs) As Integer
        Return jobs.RegisterUK()
    End Function

    Private Shared Function NumberOf(jobs As DocumentJobs, ps As Integer) As String
        ' Reads the UK's number (N_PS) by its PS_ID. Rows(0) throws if the UK is not found, so
        ' callers get no silent empty number.
        Return CStr(jobs.Rows("UK_SELECT", "@PS_ID", ps).Rows(0)("N_PS"))
    End Function

    ''' <summary>The document's fields as the user types them in the certificate card (181-И).</summary>
    Private Shared Sub EnterDocument(d As FrmSPR_CONFIRMD_181I, nDoc As String, sum As String)
        d.tbD_DOC.Text = "01.05.2024"
        d.tbN_GTD.Text = nDoc
        ' FindString matches the first item whose text starts with "02_3"; the card's items may
        ' carry more text after the code.
        d.cmbKODD.SelectedIndex = d.cmbKODD.FindString("02_3")
        d.cmbPRIZ_POST.SelectedIndex = 0
        d.cmbKODS.SelectedIndex = d.cmbKODS.FindString("276")
        ' The currency is typed into the combo's text rather than chosen by index, as a user
        ' typing the code would.
        d.cmbVALP.Text = "840"
        d.tbSUMP.Text = sum
        d.cmbVALK.Text = "840"
        d.tbSUMK.Text = sum
    End Sub

    <Fact>
    Public Sub AddConfirmingDocumentsCertificate_SavesItsFirstDocument() ' 9.4
        Using jobs As New DocumentJobs(db)
            ' A registered UK is needed because the certificate's UK combo lists only registered
            ' ones.
            Dim ps = Registered(jobs)
            Dim frm = jobs.Open(Of FrmMDI_SPD)(MDI.MDIForm.SPD)
            Dim number As String = Nothing
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmSPR_CONFIRMD_181I)(
                    Sub(d)
                        ' The UK combo is bound with PS_ID as its value, so setting SelectedValue
                        ' picks the UK directly by key.
                        d.cmbUK.SelectedValue = ps
                        ' The certificate number the card proposes once the UK is chosen; it must
                        ' be saved as the document's SPR_ID.
                        number = d.tbNumberSpravki.Text
                        d.tbD_PRED.Text = "02.05.2024"
                        EnterDocument(d, "А-1", "70")
                        d.cmdAdd.PerformClick()
                    End Sub)
                ' "2" is passed as on the program's own menu path; for currency operations the
                ' test for 8.3 reads the same "2" back as PRIZ_138.
                frm.Add("2")
                Assert.True(answers.Texts.Count = 2, String.Join(" | ", answers.Texts))
                Assert.Contains("Справка добавлена.", answers.Texts(0))
                ' The second text is the card's question whether to clear the fields for the next
                ' document; Yes = True answers it, and the answer then closes the card.
                Assert.Contains("Очистить информацию в полях ввода?", answers.Texts(1))
            End Using
            Dim row = jobs.Rows("SPR_CONFIRM_SELECT_PD_181I", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single()
            Assert.Equal(number, CStr(row("SPR_ID")))
            Assert.Equal(ps, CInt(row("PS_ID")))
            Assert.Equal("А-1", CStr(row("N_GTD")))
            Assert.Equal("02_3", CStr(row("KODD")))
            Assert.Equal(70D, CDec(row("SUMP")))
        End Using
    End Sub

    Private Shared Function Document(jobs As DocumentJobs, ps As Integer) As Integer
        Return jobs.AddDocument(ps, "А-1", "70")
    End Function

    <Fact>
    Public Sub AddDocumentToTheCurrentCertificate_NumbersItNext() ' 9.5
        Using jobs As New DocumentJobs(db)
            Dim ps = Registered(jobs)
            ' The first document creates the certificate; the card opened below must number the
            ' next document 2 within it.
            Dim first = Document(jobs, ps)
            Dim frm = jobs.Open(Of FrmMDI_SPD)(MDI.MDIForm.SPD)
            Dim npp As String = Nothing
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmSPR_CONFIRMD_181I)(
                    Sub(d)
                        npp = d.tbNPP.Text
                        EnterDocument(d, "А-2", "80")
                        d.cmdAdd.PerformClick()
                    End Sub)
                ' AddPD adds a document to the certificate current in the list, instead of
                ' starting a new certificate.
                frm.AddPD()
                ' Only the first text is pinned down; further texts, such as the clear-fields
                ' question, may follow.
                Assert.True(answers.Texts.Count >= 1, String.Join(" | ", answers.Texts))
                Assert.True(answers.Texts(0).Contains("Подтверждающий документ добавлен."), String.Join(" | ", answers.Texts))
            End Using
            Assert.Equal("2", npp)
            ' The added row is whichever one is not the first document, so the test does not
            ' depend on the order rows come back in.
            Dim added = jobs.Rows("SPR_CONFIRM_SELECT_PD_181I", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single(Function(r) CInt(r("PD_ID")) <> first)
            ' Both documents must share one SPR_ID, meaning the second joined the first one's
            ' certificate.
            Assert.Equal(CInt(jobs.Rows("SPR_CONFIRM_SELECT_BY_ID", "@PD_ID", first).Rows(0)("SPR_ID")), CInt(added("SPR_ID")))
            Assert.Equal(2, CInt(added("NPP")))
            Assert.Equal("А-2", CStr(added("N_GTD")))
            Assert.Equal(80D, CDec(added("SUMP")))
        End Using
    End Sub

    <Fact>
    Public Sub EditDocumentOfACertificate_SavesTheChangedCard() ' 9.6
        Using jobs As New DocumentJobs(db)
            Dim a = Document(jobs, Registered(jobs))
            Dim frm = jobs.Open(Of FrmMDI_SPD)(MDI.MDIForm.SPD)
            Dim shown As String = Nothing
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmSPR_CONFIRMD_181I)(
                    Sub(d)
                        ' The card shows the stored document: number А-1, code 02_3 and sum 70, as
                        ' Document saved them.
                        shown = d.tbN_GTD.Text & " " & d.cmbKODD.Text & " " & d.tbSUMP.Text
                        d.tbSUMP.Text = "75"
                        d.tbSUMK.Text = "75"
                        ' Only the sums change. cmdAdd saves the edited card, and one message
                        ' follows.
                        d.cmdAdd.PerformClick()
                    End Sub)
                frm.Edit()
                Assert.True(answers.Texts.Count = 1, String.Join(" | ", answers.Texts))
            End Using
            Assert.Equal("А-1 02_3 70", shown)
            Dim row = jobs.Rows("SPR_CONFIRM_SELECT_BY_ID", "@PD_ID", a).Rows(0)
            Assert.Equal(75D, CDec(row("SUMP")))
            Assert.Equal(75D, CDec(row("SUMK")))
        End Using
    End Sub

    <Fact>
    Public Sub AddConfirmingDocument_SavesTheDocumentOfTheChosenUK() ' 9.3
        Using jobs As New DocumentJobs(db)
            Dim ps = Registered(jobs)
            ' This is the list of confirming documents, not of certificates, so the document saved
            ' here belongs to no certificate.
            Dim frm = jobs.Open(Of FrmMDI_PD)(MDI.MDIForm.PD)
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmPDD)(
                    Sub(d)
                        ' The UK is found by its number as the combo shows it. NumberOf gives the
                        ' same text the combo lists.
                        d.cmbPS.SelectedIndex = d.cmbPS.FindStringExact(NumberOf(jobs, ps))
                        d.cmbPRIZ_138.SelectedIndex = 2
                        d.tbD_DOC.Text = "01.05.2024"
                        d.tbN_GTD.Text = "А-3"
                        d.cmbKODD.SelectedIndex = d.cmbKODD.FindString("02_3")
                        d.cmbPRIZ_POST.SelectedIndex = 0
                        d.cmbKODS.SelectedIndex = d.cmbKODS.FindString("276")
                        d.cmbVALP.SelectedIndex = d.cmbVALP.FindStringExact("840")
                        d.tbSUMP.Text = "90"
                        d.cmbVALK.SelectedIndex = d.cmbVALK.FindStringExact("840")
                        d.tbSUMK.Text = "90"
                        d.cmdAdd.PerformClick()
                    End Sub)
                frm.Add()
                Assert.True(answers.Texts.Count = 1, String.Join(" | ", answers.Texts))
                Assert.True(answers.Texts(0).Contains("Подтверждающий документ добавлен."), answers.Texts(0))
            End Using
            Dim row = jobs.Rows("SPR_CONFIRM_SELECT_PD_181I", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single()
            Assert.Equal(ps, CInt(row("PS_ID")))
            ' SPR_ID stays NULL: a document added from this list is tied only to its UK.
            Assert.True(IsDBNull(row("SPR_ID")))
            Assert.Equal("А-3", CStr(row("N_GTD")))
            Assert.Equal(90D, CDec(row("SUMK")))
        End Using
    End Sub

    <Fact>
    Public Sub ExcludeDocumentFromItsCertificate_KeepsTheDocument() ' 9.7
        Using jobs As New DocumentJobs(db)
            Dim a = Document(jobs, Registered(jobs))
            Dim frm = jobs.Open(Of FrmMDI_PD)(MDI.MDIForm.PD)

            ' Answering runs Exclude and answers its confirmation with Yes; jobs.Messages records
            ' the texts shown.
            jobs.Answering(Sub() frm.Exclude(), DialogResult.Yes)

            Assert.Equal(1, jobs.Messages.Count)
            Dim row = jobs.Rows("SPR_CONFIRM_SELECT_BY_ID", "@PD_ID", a).Rows(0)
            ' SPR_ID is cleared while the row, with its number, remains, so the document leaves
            ' the certificate without being deleted.
            Assert.True(IsDBNull(row("SPR_ID")))
            Assert.Equal("А-1", CStr(row("N_GTD")))
        End Using
    End Sub

    <Fact>
    Public Sub ConvertPassportTo181I_AfterTheUsersYes_ChangesItsForm() ' 6.15
        Using jobs As New DocumentJobs(db)
            ' Builds a passport in the older form through the helper of the UK tests and returns
            ' its PS_ID.
            Dim a = Jobs06_UkMoreTests.OldFormPassport(jobs)
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)

            ' ToUK_ToPS asks before converting; the single message checked below is that question,
            ' answered Yes.
            jobs.Answering(Sub() frm.ToUK_ToPS(), DialogResult.Yes)

            Assert.True(jobs.Messages.Count = 1, String.Join(" | ", jobs.Messages))
            Assert.Contains("привести ПС " & NumberOf(jobs, a) & " к форме Инструкции Банка России № 181-И", jobs.Messages(0))
            ' After conversion the passport's PRIZ_138 is "2", the value a UK registered through
            ' RegisterUK already carries.
            Assert.Equal("2", CStr(jobs.Rows("UK_SELECT", "@PS_ID", a).Rows(0)("PRIZ_138")))
        End Using
    End Sub

    <Fact>
    Public Sub UndoConversion_OfAUKRegisteredUnder181I_IsRefused() ' 6.15 (undo)
        Using jobs As New DocumentJobs(db)
            Dim a = Registered(jobs)
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)

            ' The UK is already in the newer form, so the same call becomes an undo, and the
            ' second message refuses it.
            jobs.Answering(Sub() frm.ToUK_ToPS(), DialogResult.Yes)

            Assert.True(jobs.Messages.Count = 2, String.Join(" | ", jobs.Messages))
            Assert.Contains("Невозможно отменить приведение ПС " & NumberOf(jobs, a), jobs.Messages(1))
            Assert.Contains("после 01.03.2018, невозможно привести к форме Инструкции Банка России № 138-И", jobs.Messages(1))
            ' PRIZ_138 is unchanged, confirming that the refusal left the UK as it was.
            Assert.Equal("2", CStr(jobs.Rows("UK_SELECT", "@PS_ID", a).Rows(0)("PRIZ_138")))
        End Using
    End Sub

    ''' <summary>
    ''' What the report viewer shows after a list window's «Просмотр», the print settings read as the program's start
    ''' reads them (the viewers it opened are closed).
    ''' </summary>
    Private Shared Function Viewed(jobs As DocumentJobs, view As System.Action) As String
        ' The print settings must be loaded before the list window builds its report, as they are
        ' at program start.
        ReadBCCASSET()
        Try
            jobs.Answering(view)
            ' Each viewer the call opened must fit inside the working area of its own screen,
            ' which catches windows placed off screen.
            Assert.All(Application.OpenForms.OfType(Of FrmReportViewer)(), Sub(v) Assert.True(Screen.GetWorkingArea(v).Contains(v.Bounds), v.Bounds.ToString() & " off " & Screen.GetWorkingArea(v).ToString()))
            ' The viewer's control is held in a private static field of FrmReportViewer and read
            ' by reflection. The report's text is the text of its first child control, or "" when
            ' it has none.
            Dim viewer = DirectCast(GetType(FrmReportViewer).GetField("Viewer", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), Control)
            Return If(viewer.Controls.Count = 0, "", viewer.Controls(0).Text)
        Finally
            ' ToList copies the forms first, because disposing a form removes it from OpenForms
            ' while the loop is enumerating it.
            For Each f In Application.OpenForms.OfType(Of FrmReportViewer).ToList()
                f.Dispose()
            Next
        End Try
    End Function

    <Fact>
    Public Sub ViewContract_ShowsItsMainInformationReport() ' 5.10, of a contract with a UK registered in the UK card
        Using jobs As New DocumentJobs(db)
            ' The registered UK's row supplies the contract keys (DOG_ID, DOG_NPP) and the number
            ' that the two payments below attach to.
            Dim ukRow = jobs.Rows("UK_SELECT", "@PS_ID", Registered(jobs)).Rows(0)
            ' A payment under the UK (its card) and one on the contract itself, as the payment card sends it (no UK: DOG_ID, DOG_NPP).
            Dim paid = {jobs.AddPayment("100", nPS:=CStr(ukRow("N_PS"))),
                        jobs.Insert("OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", jobs.ResidentID, "@PS_ID", DBNull.Value, "@DOG_ID", ukRow("DOG_ID"), "@DOG_NPP", ukRow("DOG_NPP"),
                                    "@NPP", 2, "@D_REFER", New Date(2024, 3, 5), "@DIRECTION", "1", "@KODOP", "10100", "@VALP", "840", "@SUMP", 50D, "@KODS", "840", "@PRIZ_138", "2")}
            ' Messages raised while preparing the data are dropped, so the later Assert.Empty sees
            ' only what the report itself raised.
            jobs.Messages.Clear()
            Dim frm = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)
            Dim text = Viewed(jobs, Sub() frm.View())
            Assert.Empty(jobs.Messages)
            ' The report's name appears in the viewer's text, proving the right report was built.
            Assert.Contains("DOGOVOR_REPORT", text)
            Assert.Contains("К-1", text)
            ' «Информация о паспортах сделок» (DOGOVOR_SELECT_LIST_PS): the UK's row with its contract's fields.
            Dim section = text.Substring(text.IndexOf("--- Информация о паспортах сделок ---")).Split({vbCrLf}, StringSplitOptions.None).Skip(3).Take(2).ToList()
            ' Column names come from the first line taken and cells from the second, so uk looks a
            ' cell up by column name. IndexOf returning -1 for a missing column makes the lookup
            ' throw.
            Dim columns = section(0).Split({" | "}, StringSplitOptions.None).Select(Function(c) c.Trim()).ToList()
            Dim cells = section(1).Split({" | "}, StringSplitOptions.None).Select(Function(c) c.Trim()).ToList()
            Dim uk = Function(column As String) cells(columns.IndexOf(column))
            Assert.Equal("К-1", uk("N_KONTR_DOG"))
            Assert.Equal("10.01.2024", uk("D_KONTR_DOG"))
            Assert.Equal("840", uk("KVALK_DOG"))
            Assert.Equal("1000", uk("SUMK_DOG"))
            Assert.Equal("31.12.2025", uk("D_END_DOG"))
            ' «Информация о платежах» (DOGOVOR_SELECT_LIST_OPLATA, @DOG_NPP NULL: all): both payments.
            Dim payments = text.Substring(text.IndexOf("--- Информация о платежах ---")).Split({vbCrLf}, StringSplitOptions.None).Skip(3).TakeWhile(Function(l) l <> "").ToList()
            ' The payments section's first line holds the column names. OPL_ID's position among
            ' them is found, and each following row up to the blank line is read at that position.
            Dim opl = payments(0).Split({" | "}, StringSplitOptions.None).Select(Function(c) c.Trim()).ToList().IndexOf("OPL_ID")
            ' Both lists are sorted before comparing, so the report may list the payments in any
            ' order but must hold exactly the two keys created above.
            Assert.Equal(paid.Select(Function(p) CStr(p)).OrderBy(Function(p) p), payments.Skip(1).Select(Function(l) l.Split({" | "}, StringSplitOptions.None)(opl).Trim()).OrderBy(Function(p) p))
        End Using
    End Sub

    <Fact>
    Public Sub ContractSaldo_ShowsTheSaldoReport() ' 5.9
        Using jobs As New DocumentJobs(db)
            Contract(jobs, Partner(jobs))
            Dim frm = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)
            ' The saldo report needs only the contract; the test checks that it opens without
            ' messages and under its own name.
            Dim text = Viewed(jobs, Sub() frm.ReportSaldoZadol())
            Assert.Empty(jobs.Messages)
            Assert.Contains("DOGOVOR_SALDO", text)
        End Using
    End Sub

    <Fact>
    Public Sub ViewBankControlStatement_ShowsTheVBKOfTheUK() ' 6.10
        Using jobs As New DocumentJobs(db)
            Dim ps = Registered(jobs)
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            ' The report must name the UK by its number as well as come up under its report name.
            Dim text = Viewed(jobs, Sub() frm.ViewVBK())
            Assert.True(jobs.Messages.Count = 0, String.Join(" | ", jobs.Messages))
            Assert.Contains("VBK_CONTRACT_181I", text)
            Assert.Contains(NumberOf(jobs, ps), text)
        End Using
    End Sub

    <Fact>
    Public Sub ViewVBKSectionI_ShowsTheRegistrationInformation() ' 6.11
        Using jobs As New DocumentJobs(db)
            Dim ps = Registered(jobs)
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            Dim text = Viewed(jobs, Sub() frm.ViewVBK_R1())
            Assert.True(jobs.Messages.Count = 0, String.Join(" | ", jobs.Messages))
            Assert.Contains("VBK_CONTRACT_181I", text)
            Assert.Contains(NumberOf(jobs, ps), text)
        End Using
    End Sub

    <Fact>
    Public Sub MakeXMLOfSectionI_WritesTheFileIntoTheChosenFolder() ' 6.13
        ' The GUID in "N" format gives the folder a unique name, so parallel or leftover runs
        ' cannot collide.
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "xml_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Try
            Using jobs As New DocumentJobs(db)
                Dim ps = Registered(jobs)
                ' The print settings are read before the window opens, as Viewed does for the
                ' reports.
                ReadBCCASSET()
                Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
                Dim name As String = Nothing
                Using answers As New ModalAnswers()
                    answers.Answer(Of FrmMakeXMLFile)(
                        Sub(f)
                            ' The file name the form proposes is kept, because the file is opened
                            ' by that name after the form has closed.
                            name = f.tbNameXMLFile.Text
                            f.tbPathXMLFile.Text = folder
                            f.btnMakeXMLFile.PerformClick()
                        End Sub)
                    frm.MakeXML(True)
                    Assert.True(answers.Texts.Count = 1, String.Join(" | ", answers.Texts))
                    Assert.Contains("Формирование XML-файла выполнено.", answers.Texts(0))
                End Using
                ' The proposed name starts with "PS", then the UK's number with any "/" turned
                ' into "_", then "_"; a slash could not stand in a file name.
                Assert.StartsWith("PS" & NumberOf(jobs, ps).Replace("/", "_") & "_", name)
                ' The bytes are decoded as code page 1251 to match the encoding the file's header
                ' declares, so the Cyrillic country name compares correctly.
                Dim xml = Text.Encoding.GetEncoding(1251).GetString(IO.File.ReadAllBytes(IO.Path.Combine(folder, name)))
                Assert.StartsWith("<?xml version=""1.0"" encoding=""windows-1251""?>", xml)
                ' Texts the registered UK's data must carry into the file.
                Assert.Contains("Lieferant GmbH", xml)
                Assert.Contains("ГЕРМАНИЯ", xml)
            End Using
        Finally
            ' Runs even when an assertion fails, and removes the folder with everything written
            ' into it.
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub UKMainInformation_ShowsItsReport() ' 6.12
        Using jobs As New DocumentJobs(db)
            Registered(jobs)
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            ' The UK's main information report must open without messages.
            Dim text = Viewed(jobs, Sub() frm.ViewReportMain())
            Assert.True(jobs.Messages.Count = 0, String.Join(" | ", jobs.Messages))
            Assert.Contains("PS_REPORT", text)
        End Using
    End Sub

    <Fact>
    Public Sub ViewCurrencyOperationCertificate_ShowsItsReport() ' 8.7
        Using jobs As New DocumentJobs(db)
            ' A single operation is enough for the certificate report to list its code, 10100.
            Operation(jobs)
            Dim frm = jobs.Open(Of FrmMDI_VO)(MDI.MDIForm.VO)
            Dim text = Viewed(jobs, Sub() frm.View())
            Assert.Empty(jobs.Messages)
            Assert.Contains("SPR_VAL_OPR", text)
            Assert.Contains("10100", text)
        End Using
    End Sub

    <Fact>
    Public Sub ViewConfirmingDocumentsCertificate_ShowsItsReport() ' 9.9
        Using jobs As New DocumentJobs(db)
            ' The certificate is created by adding its first document, whose number А-1 must
            ' appear in the report.
            Document(jobs, Registered(jobs))
            Dim frm = jobs.Open(Of FrmMDI_SPD)(MDI.MDIForm.SPD)
            Dim text = Viewed(jobs, Sub() frm.View())
            Assert.Empty(jobs.Messages)
            Assert.Contains("SPR_CONFIRM", text)
            Assert.Contains("А-1", text)
        End Using
    End Sub

    ' The list of violated norms, as the UK card opens it when the check flags norms (FrmUK_Contract.ViolationChecks.vb:279): the
    ' flagged points come up enabled and ticked (chk*_EnabledChanged), the others stay off; «Включить» writes the
    ' ticks back to the card's flags and answers OK, and refuses when nothing is ticked.
    <Fact>
    Public Sub ViolationsList_FromTheUKCard_ReturnsTheNormsTheUserKeeps()
        ' These shared static flags are what the check on the UK card sets. Setting them here
        ' makes the list open as if those two norms had been flagged.
        FrmUK_Contract.FLAG_181_10_2_5 = True
        FrmUK_Contract.FLAG_181_5_10 = True
        ' refused records whether the form stayed open after the first «Включить» with nothing
        ' ticked.
        Dim shown As String = Nothing, refused As Boolean
        Try
            Using answers As New ModalAnswers()
                answers.Answer(Of FrmListViolations_PS)(
                    Sub(f)
                        ' Records, in order: whether 10.2.5 is enabled and ticked, whether 5.10 is
                        ' ticked, and whether 5.7.1 is enabled and ticked. The expected "True True
                        ' True False False" means only the flagged norms come up on.
                        shown = String.Join(" ", f.chk181_10_2_5.Enabled, f.chk181_10_2_5.Checked, f.chk181_5_10.Checked, f.chk181_5_7_1.Enabled, f.chk181_5_7_1.Checked)
                        f.chk181_10_2_5.Checked = False
                        f.chk181_5_10.Checked = False
                        f.btnInclude.PerformClick()
                        ' Read straight after the click: a form still visible after «Включить»
                        ' means the empty choice was refused.
                        refused = f.Visible
                        f.chk181_10_2_5.Checked = False
                        f.chk181_5_10.Checked = True
                        ' With only 5.10 ticked, the second click writes the ticks back to the
                        ' card's flags and closes the dialog with OK.
                        f.btnInclude.PerformClick()
                    End Sub)
                ' The list is constructed directly instead of through the card. NameFormFrom tells
                ' it which form's flags to read and write.
                Using frm = New FrmListViolations_PS
                    frm.NameFormFrom = "FrmUK_Contract"
                    Assert.Equal(DialogResult.OK, frm.ShowDialog())
                End Using
                ' The only message is the refusal of the empty choice; the accepted choice raises
                ' none.
                Assert.Equal(1, answers.Texts.Count)
                Assert.Contains("Не указаны нормы нормативных правовых актов.", answers.Texts(0))
            End Using
            Assert.Equal("True True True False False", shown)
            Assert.True(refused)
            Assert.False(FrmUK_Contract.FLAG_181_10_2_5)
            Assert.True(FrmUK_Contract.FLAG_181_5_10)
        Finally
            FrmUK_Contract.FLAG_181_10_2_5 = False
            FrmUK_Contract.FLAG_181_5_10 = False
        End Try
    End Sub

    <Fact>
    Public Sub AddCurrencyOperationCertificate_SavesItsFirstOperation() ' 8.3, and a next line with the same code
        Using jobs As New DocumentJobs(db)
            Dim frm = jobs.Open(Of FrmMDI_VO)(MDI.MDIForm.VO)
            Dim number As String = Nothing
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmSPR_VAL_OPRD_181I)(
                    Sub(d)
                        ' The certificate number the card proposes; both operations saved below
                        ' must carry it as SPR_ID.
                        number = d.tbNumberSpravki.Text
                        d.tbD_PRED.Text = "02.04.2024"
                        d.cmbDIRECTION.SelectedIndex = d.cmbDIRECTION.FindString("1")
                        d.tbN_UVED.Text = "15"
                        d.tbD_UVED.Text = "01.04.2024"
                        d.tbD_SPR.Text = "01.04.2024"
                        d.cmbKODOP.SelectedIndex = d.cmbKODOP.FindStringExact("10100")
                        d.cmbVALP.Text = "840"
                        d.tbSUMP.Text = "250"
                        d.cmbVALK.Text = "840"
                        d.tbSUMK.Text = "250"
                        d.tbN_DOG.Text = "К-7"
                        d.tbD_DOG.Text = "10.01.2024"
                        d.cmbPR_PRED_DOC.SelectedIndex = 4
                        ' The card stays open after this first save, which is what lets a second
                        ' operation follow in the same card.
                        d.cmdAdd.PerformClick()
                        ' The card stays open for the certificate's next line: the same code chosen again.
                        EnterOperation(d, "16", "30")
                        d.cmdAdd.PerformClick()
                    End Sub)
                frm.Add("2")
                ' Two texts: the first save confirms the new certificate and the second confirms
                ' the added operation.
                Assert.True(answers.Texts.Count = 2, String.Join(" | ", answers.Texts))
                Assert.Contains("Справка добавлена.", answers.Texts(0))
                Assert.Contains("Валютная операция добавлена.", answers.Texts(1))
            End Using
            ' Ordering by VO_ID puts the operations in the order they were saved, so rows(1) is
            ' the second line.
            Dim rows = jobs.Rows("SPR_VAL_OPR_SELECT_VO", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).OrderBy(Function(r) CInt(r("VO_ID"))).ToList()
            ' The second line belongs to the same certificate and keeps the repeated code 10100
            ' with its own sum, 30.
            Assert.Equal({number, "10100", "30"}, {CStr(rows(1)("SPR_ID")), CStr(rows(1)("KODOP")), CDec(rows(1)("SUMP")).ToString()})
            Dim row = rows.First()
            Assert.Equal(number, CStr(row("SPR_ID")))
            Assert.Equal("2", CStr(row("PRIZ_138")))
            Assert.Equal("10100", CStr(row("KODOP")))
            Assert.Equal(250D, CDec(row("SUMP")))
            Assert.Equal(New Date(2024, 4, 1), CDate(row("D_SPR")))
        End Using
    End Sub

    ''' <summary>
    ''' Adds an operation with notice number "15" and sum 10; the edit test expects the card to show
    ''' "15 10100 10". It returns the operation's VO_ID.
    ''' </summary>
    Private Shared Function Operation(jobs As DocumentJobs) As Integer
        Return jobs.AddOperation("15", "10")
    End Function

    ''' <summary>The operation's fields as the user types them in the card (181-И).</summary>
    Private Shared Sub EnterOperation(d As FrmSPR_VAL_OPRD_181I, nUved As String, sum As String)
        d.cmbDIRECTION.SelectedIndex = d.cmbDIRECTION.FindString("1")
        d.tbN_UVED.Text = nUved
        d.tbD_UVED.Text = "01.04.2024"
        d.tbD_SPR.Text = "01.04.2024"
        d.cmbKODOP.SelectedIndex = d.cmbKODOP.FindStringExact("10100")
        d.cmbVALP.Text = "840"
        d.tbSUMP.Text = sum
        d.cmbVALK.Text = "840"
        d.tbSUMK.Text = sum
        d.tbN_DOG.Text = "К-7"
        d.tbD_DOG.Text = "10.01.2024"
        d.cmbPR_PRED_DOC.SelectedIndex = 4
    End Sub

    <Fact>
    Public Sub AddOperationToTheCurrentCertificate_NumbersItNext() ' 8.4
        Using jobs As New DocumentJobs(db)
            Dim first = Operation(jobs)
            ' This is the certificate list; its AddVO adds an operation to the certificate current
            ' in it.
            Dim frm = jobs.Open(Of FrmMDI_SVO)(MDI.MDIForm.SVO)
            Dim npp As String = Nothing
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmSPR_VAL_OPRD_181I)(
                    Sub(d)
                        ' The card proposes the operation's number within the certificate; with
                        ' one operation already saved it must be "2".
                        npp = d.tbNPP.Text
                        EnterOperation(d, "16", "30")
                        d.cmdAdd.PerformClick()
                    End Sub)
                frm.AddVO()
                Assert.True(answers.Texts.Count = 1, String.Join(" | ", answers.Texts))
                Assert.Contains("Валютная операция добавлена.", answers.Texts(0))
            End Using
            Assert.Equal("2", npp)
            Dim added = jobs.Rows("SPR_VAL_OPR_SELECT_VO", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single(Function(r) CInt(r("VO_ID")) <> first)
            ' The added operation must share the first one's SPR_ID, so it joined that
            ' certificate.
            Assert.Equal(CInt(jobs.Rows("SPR_VAL_OPR_SELECT_BY_ID", "@VO_ID", first).Rows(0)("SPR_ID")), CInt(added("SPR_ID")))
            Assert.Equal(2, CInt(added("NPP")))
            Assert.Equal("16", CStr(added("N_UVED")))
            Assert.Equal(30D, CDec(added("SUMP")))
        End Using
    End Sub

    <Fact>
    Public Sub EditOperation_SavesTheChangedCard() ' 8.5
        Using jobs As New DocumentJobs(db)
            Dim a = Operation(jobs)
            Dim frm = jobs.Open(Of FrmMDI_VO)(MDI.MDIForm.VO)
            Dim shown As String = Nothing
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmSPR_VAL_OPRD_181I)(
                    Sub(d)
                        ' The card shows the stored operation: notice 15, code 10100 and sum 10,
                        ' as Operation saved them.
                        shown = d.tbN_UVED.Text & " " & d.cmbKODOP.Text & " " & d.tbSUMP.Text
                        d.tbSUMP.Text = "12"
                        d.tbSUMK.Text = "12"
                        d.cmdAdd.PerformClick()
                    End Sub)
                frm.Edit()
                Assert.True(answers.Texts.Count = 1, String.Join(" | ", answers.Texts))
            End Using
            Assert.Equal("15 10100 10", shown)
            Dim row = jobs.Rows("SPR_VAL_OPR_SELECT_BY_ID", "@VO_ID", a).Rows(0)
            Assert.Equal(12D, CDec(row("SUMP")))
            Assert.Equal(12D, CDec(row("SUMK")))
        End Using
    End Sub

    <Fact>
    Public Sub AddOperation_CodeTypedWithATrailingSpace_KeepsTheExpectedDate() ' 8.3, code 21100 typed with a space after it, under a UK
        Using jobs As New DocumentJobs(db)
            ' Trim drops padding from the stored number before FindString uses it as a prefix in
            ' the card's UK combo.
            Dim nPS = NumberOf(jobs, Registered(jobs)).Trim()
            Dim frm = jobs.Open(Of FrmMDI_VO)(MDI.MDIForm.VO)
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmSPR_VAL_OPRD_181I)(
                    Sub(d)
                        d.tbD_PRED.Text = "02.04.2024"
                        d.cmbDIRECTION.SelectedIndex = d.cmbDIRECTION.FindString("2")
                        d.tbN_UVED.Text = "15"
                        d.tbD_UVED.Text = "01.04.2024"
                        d.tbD_SPR.Text = "01.04.2024"
                        d.cmbKODS_IN_BANK.SelectedIndex = d.cmbKODS_IN_BANK.FindString("276")
                        d.cmbPS.SelectedIndex = d.cmbPS.FindString(nPS)
                        ' The code is typed with a trailing space; the saved operation must still
                        ' keep the expected date typed below.
                        d.cmbKODOP.Text = "21100 "
                        d.tbD_OZHID.Text = "01.06.2024"
                        d.cmbVALP.Text = "840"
                        d.tbSUMP.Text = "10"
                        d.tbSUMK.Text = "10"
                        d.cmbPR_PRED_DOC.SelectedIndex = 4
                        d.cmdAdd.PerformClick()
                    End Sub)
                ' Only "Справка добавлена." follows, so no validation message was raised by the
                ' padded code.
                frm.Add("2")
                Assert.True(answers.Texts.Count = 1 AndAlso answers.Texts(0).Contains("Справка добавлена."), String.Join(" | ", answers.Texts))
            End Using
            Dim row = jobs.Rows("SPR_VAL_OPR_SELECT_VO", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single()
            Assert.Equal(New Date(2024, 6, 1), CDate(row("D_OZHID")))
        End Using
    End Sub

    <Fact>
    Public Sub EditOperation_DeletedMeanwhile_SaysItIsNotFound() ' 8.5, of an operation another user deleted after the list was read
        Using jobs As New DocumentJobs(db)
            Dim a = Operation(jobs)
            Dim frm = jobs.Open(Of FrmMDI_VO)(MDI.MDIForm.VO)
            ' The operation is deleted straight in the database after the list window has read it,
            ' leaving the list showing a row that no longer exists.
            jobs.Rows("SPR_VAL_OPR_DELETE_BY_ID", "@RESIDENT_ID", jobs.ResidentID, "@VO_ID", a, "@UID", 1)
            Using answers As New ModalAnswers()
                ' If the card opens despite the deletion, the answer closes it, so the test cannot
                ' hang on a modal window.
                answers.Answer(Of FrmSPR_VAL_OPRD_181I)(Sub(d) d.Close())
                frm.Edit()
                ' Any text reporting the record as not found is enough; the exact wording and
                ' order of messages are left open.
                Assert.True(answers.Texts.Any(Function(t) t.Contains("не найдена")), String.Join(" | ", answers.Texts))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub OperationToPayment_OpensThePaymentCardFilledFromTheOperation() ' 8.8, of an operation under a UK
        Using jobs As New DocumentJobs(db)
            Dim nPS = NumberOf(jobs, Registered(jobs)).Trim()
            ' The operation is tied to the UK by its number, so the list windows must resolve that
            ' number back to the UK.
            jobs.AddOperation("15", "10", nPS)
            ' The certificate list and its operations show the UK's number (N_PS by PS_ID).
            Dim svo = jobs.Open(Of FrmMDI_SVO)(MDI.MDIForm.SVO)
            Assert.Equal(nPS, svo.Table.Rows(0).Cells("SVO_N_PS").Value.ToString().Trim())
            Assert.Equal(nPS, svo.GridVO.Rows(0).Cells("N_PS").Value.ToString().Trim())
            Dim frm = jobs.Open(Of FrmMDI_VO)(MDI.MDIForm.VO)
            ' String.Format turns a Nothing value into "", so an empty cell fails the equality
            ' check instead of throwing.
            Assert.Equal(nPS, String.Format("{0}", frm.Table.Rows(0).Cells("N_PS_N_DOG_D_DOG").Value).Trim()) ' «Номер УК или номер / дата контракта»
            Dim shown As String = Nothing, sum As Decimal
            Using answers = New ModalAnswers()
                answers.Answer(Of FrmOplataD)(
                    Sub(d)
                        ' The payment card is only read, never saved: its code, currency,
                        ' direction and UK come from the operation.
                        shown = String.Join(" ", d.cmbKODOP.Text, d.cmbVALP.Text, d.cmbDIRECTION.Text, d.cmbPS.Text.Trim())
                        sum = CDec(d.tbSUMP.Text)
                    End Sub)
                ' ToOplata opens the payment card for the operation current in the list; the
                ' answer above reads it and lets it close.
                frm.ToOplata()
                Assert.False(answers.Texts.Any(Function(t) t.Contains("Ошибка")), String.Join(" | ", answers.Texts))
            End Using
            Assert.Equal("10100 840 1-зачисление " & nPS, shown)
            ' The sum is parsed from the card's text and must equal the operation's sum of 10.
            Assert.Equal(10D, sum)
        End Using
    End Sub

    <Fact>
    Public Sub OperationCodeTuner_FromTheOperationCard_SavesTheCodesOfferedUnderContracts() ' FrmTunerVIDOP (FrmSPR_VAL_OPRD.FieldEventHandlers.vb:417)
        Using jobs As New DocumentJobs(db)
            ' Kept untrimmed, because the card's UK combo is searched with FindStringExact.
            Dim nPS = NumberOf(jobs, Registered(jobs))
            Dim frm = jobs.Open(Of FrmMDI_VO)(MDI.MDIForm.VO)
            Dim title As String = Nothing
            Using answers As New ModalAnswers()
                answers.Answer(Of FrmSPR_VAL_OPRD)(
                    Sub(d)
                        ' The UK current in the main window comes preselected; under Mono the card's load leaves the tuner
                        ' button off after its message box, so the user picks the passport again.
                        d.cmbPS.SelectedIndex = -1
                        d.cmbPS.SelectedIndex = d.cmbPS.FindStringExact(nPS)
                        ' The tuner's button is clicked only after a UK is chosen; the second
                        ' answer then handles FrmTunerVIDOP, which this click opens.
                        d.btnTuningKODOP.PerformClick()
                    End Sub)
                answers.Answer(Of FrmTunerVIDOP)(
                    Sub(t)
                        title = t.lblTitle.Text
                        ' Every code is ticked except those whose text starts with 11100, so
                        ' saving must store both values of the flag.
                        For i = 0 To t.ChkListKODOP.Items.Count - 1
                            t.ChkListKODOP.SetItemChecked(i, Not CStr(t.ChkListKODOP.Items(i)).StartsWith("11100"))
                        Next
                        t.btnSave.PerformClick()
                    End Sub)
                ' "0" is passed here where the other operation tests pass "2", and it opens
                ' FrmSPR_VAL_OPRD rather than the 181-И card.
                frm.Add("0")
                Assert.False(answers.Texts.Any(Function(t) t.Contains("Ошибка")), String.Join(" | ", answers.Texts))
                ' The codes read with @TYPE 0 hold each code's KODOP_FOR_KONTRAKT flag, which the
                ' tuner saved: 1 for ticked codes and 0 for unticked ones.
                Dim codes = jobs.Rows("VIDOP_SELECT", "@TYPE", 0).Rows.Cast(Of DataRow)
                Assert.All(codes.Where(Function(r) CStr(r("KOD")) = "10100"), Sub(r) Assert.Equal(1, CInt(r("KODOP_FOR_KONTRAKT"))))
                Assert.All(codes.Where(Function(r) CStr(r("KOD")) = "11100"), Sub(r) Assert.Equal(0, CInt(r("KODOP_FOR_KONTRAKT"))))
            End Using
            ' The title is read inside the answer and checked here, which confirms the tuner
            ' opened for codes used under contracts.
            Assert.Equal("Коды видов валютных операций, используемые в платежах по УК (контракты)", title)
        End Using
    End Sub

End Class

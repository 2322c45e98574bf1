' 1.25: the filters of the register lists (their «Фильтр» menus and filter windows) that the database applies
' and that are no columns of the rows, chosen in the program's own windows; each list narrows to the rows the filter names.

<Collection("Database")>
Public Class Db_FiltersTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>
    ''' Reads one column from every row the register's grid shows and sorts the values as strings.
    ''' This lets the assertions compare sets whatever the grid's order; an ID such as PS_ID comes
    ''' back as its digits, hence the CStr on the expected side.
    ''' </summary>
    Private Shared Function Listed(frm As MDI.IMDI, column As String) As List(Of String)
        Return frm.Table.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(column).Value)).OrderBy(Function(x) x).ToList()
    End Function

    ''' <summary>
    ''' Calls the register's ItemClicked handler by name, with the menu as sender and the chosen
    ''' item in the event arguments, as a click on that item raises it. SVO and SPD lists pass their
    ''' own handler name.
    ''' </summary>
    Private Shared Sub Choose(frm As Form, menu As ContextMenuStrip, item As ToolStripItem, Optional handler As String = "DocumentsContextMenuFilter_ItemClicked")
        DocumentJobs.Handler(frm, handler, menu, New ToolStripItemClickedEventArgs(item))
    End Sub

    <Fact>
    Public Sub FilterBlocked_ListsTheBlockedOrTheOtherAuthorisedPersons() ' 4.7 on the client's authorised persons (@BLOCK_STATUS)
        Using jobs As New DocumentJobs(db)
            Dim frm = jobs.Open(Of FrmMDI_UPOLNOM_R)(MDI.MDIForm.UpolnomR)
            ' Two authorised persons are added through the editor, first an active one and then a
            ' blocked one. Each has its own ModalAnswers, ended before the next Add.
            For Each blocked In {False, True}
                Using answers = New ModalAnswers().Answer(Of FrmEDIT_UPOLNOM_R)(Sub(f)
                                                                                     f.tbFIO.Text = If(blocked, "Заблокированный", "Действующий")
                                                                                     f.tbDOL.Text = "Директор"
                                                                                     f.cbBLOCK.Checked = blocked
                                                                                     f.btnSave.PerformClick()
                                                                                 End Sub)
                    frm.Add()
                End Using
            Next
            Try
                Choose(frm, frm.DocumentsContextMenuFilter, frm.menuFilterBlock)
                Assert.Equal({"Заблокированный"}, Listed(frm, "FIO"))
                Choose(frm, frm.DocumentsContextMenuFilter, frm.menuFilterNotBlock)
                Assert.Equal({"Действующий"}, Listed(frm, "FIO"))
            Finally
                ' The filter is reset through the form's type name in Finally, so a failing
                ' assertion does not leave it chosen for later tests. The same holds for every
                ' Finally in this class.
                FrmMDI_UPOLNOM_R.Filter = FrmMDI_UPOLNOM_R.FilterUpolnomR.All
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub FilterCreditAgreements_ListsOnlyTheCreditUk() ' 6.1 «Кредитные договоры» (@TYPE 2)
        Using jobs As New DocumentJobs(db)
            Dim contract = jobs.RegisterUK()
            ' Of the two UKs registered, only the credit one must be listed under «Кредитные
            ' договоры».
            Dim credit = jobs.RegisterUK(credit:=True)
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            Try
                Choose(frm, frm.DocumentsContextMenuFilter, frm.menuFilterCredit)
                Assert.Equal({CStr(credit)}, Listed(frm, "PS_ID"))
            Finally
                FrmMDI_UK.Filter = FrmMDI_UK.FilterUK.All
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub FilterAcceptedFromAnotherBank_ListsTheUkTransferredHere() ' 6.1 «Принятые на обслуживание из другого банка» (@FLAG_ACCEPT 1)
        Using jobs As New DocumentJobs(db)
            jobs.RegisterUK()
            ' Both UKs start alike. Only the second gets the card edits below that mark it as
            ' taken over from another bank.
            Dim accepted = jobs.RegisterUK()
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            ' The UK's registration records in its card: the first one that of the bank it came from, closed on the transfer
            ' (6.1.1), then this bank's, dated as accepted for servicing.
            Dim record = Sub(card As Form, button As String, regnb As String, accept As String, closed As String)
                             ' The answer for FrmUK_Perevod is queued first, because the card's
                             ' button handler called next opens that window modally.
                             Jobs06_UkMoreTests.WhenOpen(Of FrmUK_Perevod)(Sub(p)
                                                                               ' The registration number is split on "/":
                                                                               ' "2222/0000" fills the two boxes with "2222" and
                                                                               ' "0000".
                                                                               p.tbREGNB1.Text = regnb.Split("/"c)(0)
                                                                               p.tbREGNB2.Text = regnb.Split("/"c)(1)
                                                                               p.tbD_OFORM_PEREVOD.Text = accept
                                                                               p.tbD_CLOSE.Text = closed
                                                                               ' Basis 6.1.1 is entered only when a closing date is
                                                                               ' given, that is, for the other bank's record.
                                                                               p.cmbO_CLOSE.Text = If(closed = "", "", "6.1.1")
                                                                               DocumentJobs.Handler(p, "btnSave_Click", p, EventArgs.Empty)
                                                                           End Sub)
                             DocumentJobs.Handler(card, button, card, EventArgs.Empty)
                         End Sub
            jobs.Driving(Of FrmUK_Contract)(Sub() frm.Edit(),
                Sub(card) Jobs06_UkMoreTests.OnCard(card, Sub()
                                                              ' The first registration record is made current and
                                                              ' edited into the other bank's, closed ten days
                                                              ' before the base date. This bank's record is then
                                                              ' added, accepted five days before the base date
                                                              ' with no close. Saving the card stores both.
                                                              card.gridPerevod.SetCurrentRow(0)
                                                              record(card, "btnEditPerevod_Click", "2222/0000", "", Format(gBaseDate.AddDays(-10), "dd.MM.yyyy"))
                                                              record(card, "btnAddPerevod_Click", BCCAS.Current.Bank.REGNB, Format(gBaseDate.AddDays(-5), "dd.MM.yyyy"), "")
                                                              DocumentJobs.Handler(card, "btnSave_Click", card, EventArgs.Empty)
                                                          End Sub), DialogResult.Yes)
            ' On failure, every message shown is joined into the assertion text to show where the
            ' save stopped.
            Assert.True("Изменения внесены в базу данных." = jobs.Messages.Last(), String.Join(" | ", jobs.Messages))
            Try
                Choose(frm, frm.DocumentsContextMenuFilter, frm.menuFilterAccept)
                Assert.Equal({CStr(accepted)}, Listed(frm, "PS_ID"))
            Finally
                FrmMDI_UK.Filter = FrmMDI_UK.FilterUK.All
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub FilterContractKinds_ListTheContractsPaymentsAndPdOfTheKinds() ' 5.1, 7.1, 9.1 «Код вида контракта» (@VID_KONTR "12349", "56");
        ' 4.7, 7.1, 9.1 «по текущему контракту (договору) / доп. соглашению» (@DOG_ID, @DOG_NPP) lists those kept under its UK
        Using jobs As New DocumentJobs(db)
            ' This payment is added without a UK number, so it must drop out under both
            ' contract-kind filters.
            Dim loose = jobs.AddPayment("10")
            Dim ps = jobs.RegisterUK()
            jobs.RegisterUK(credit:=True)
            ' The UK's number is read back from UK_SELECT and trimmed. Passing it as nPS ties the
            ' next payment to that UK.
            Dim nPS = CStr(jobs.Rows("UK_SELECT", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single(Function(r) CInt(r("PS_ID")) = ps)("N_PS")).Trim()
            Dim underUk = jobs.AddPayment("100", nPS:=nPS)
            jobs.AddDocument(ps, "А-1", "70")
            Dim contracts = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)
            Dim payments = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)
            Dim documents = jobs.Open(Of FrmMDI_PD)(MDI.MDIForm.PD)
            Try
                ' К-1 is the ordinary UK's contract and КД-2 the credit UK's, as the two
                ' assertions show. Kind 12349 lists the first and kind 56 the second.
                Choose(contracts, contracts.DOGContextMenuFilter, contracts.menuFilterContractType_12349)
                Assert.Equal({"К-1"}, Listed(contracts, "N_KONTR"))
                Choose(contracts, contracts.DOGContextMenuFilter, contracts.menuFilterContractType_56)
                Assert.Equal({"КД-2"}, Listed(contracts, "N_KONTR"))
                Choose(payments, payments.DocumentsContextMenuFilter, payments.menuFilterContractType_12349)
                Assert.Equal({underUk}, Jobs07_PaymentsTests.Listed(payments).ToArray())
                Choose(payments, payments.DocumentsContextMenuFilter, payments.menuFilterContractType_56)
                Assert.Empty(Jobs07_PaymentsTests.Listed(payments))
                Choose(documents, documents.DocumentsContextMenuFilter, documents.menuFilterContractType_56)
                Assert.Empty(Listed(documents, "N_GTD"))
                Choose(documents, documents.DocumentsContextMenuFilter, documents.menuFilterContractType_12349)
                Assert.Equal({"А-1"}, Listed(documents, "N_GTD"))
                ' Choosing kind 12349 again leaves К-1 as the current contract. The payments and
                ' documents «по текущему контракту» filters that follow narrow to it.
                Choose(contracts, contracts.DOGContextMenuFilter, contracts.menuFilterContractType_12349) ' К-1 current
                ' The payments list goes back to All before the current-contract filter is chosen.
                ' So the result below comes from that filter alone.
                Choose(payments, payments.DocumentsContextMenuFilter, payments.menuFilterAll)
                Choose(payments, payments.DocumentsContextMenuFilter, payments.menuFilterCurrentContractNpp)
                Assert.Equal({underUk}, Jobs07_PaymentsTests.Listed(payments).ToArray())
                Choose(documents, documents.DocumentsContextMenuFilter, documents.menuFilterCurrentContractNpp)
                Assert.Equal({"А-1"}, Listed(documents, "N_GTD"))
            Finally
                FrmMDI_DOGOVOR.Filter = FrmMDI_DOGOVOR.FilterDogovor.NoFilter
                ' The payments filter has no named value used here, so it is reset to 0.
                FrmMDI_OPLATA.Filter = 0
                FrmMDI_PD.Filter = FrmMDI_PD.FilterPD.All
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub FilterDirectionAndAdvancedFilter_NarrowThePayments() ' 7.1 «Списание» (@FLAG_DIRECTION -1), «Расширенный фильтр» (sums)
        Using jobs As New DocumentJobs(db)
            Dim credited = jobs.AddPayment("100", "1")
            Dim debited = jobs.AddPayment("10", "2")
            Dim middle = jobs.AddPayment("50", "1")
            Dim frm = jobs.Open(Of FrmMDI_OPLATA)(MDI.MDIForm.Oplata)
            Try
                ' Direction "2" is the debit here. Of the payments made with directions "1", "2"
                ' and "1", only the second is listed under «Списание».
                Choose(frm, frm.DocumentsContextMenuFilter, frm.menuFilterDirectionOUT)
                Assert.Equal({debited}, Jobs07_PaymentsTests.Listed(frm).ToArray())

                ' The advanced filter keeps sums from 40 to 60. Of the payments of 100, 10 and 50,
                ' only the 50 one stays. That payment is a credit, so the direction filter chosen
                ' before no longer applies once the advanced one is chosen.
                Using answers = New ModalAnswers().Answer(Of FrmMDI_OPLATA_FILTER)(Sub(f)
                                                                                        f.txtSUMP_C.Text = "40"
                                                                                        f.txtSUMP_PO.Text = "60"
                                                                                        f.btnOK.PerformClick()
                                                                                    End Sub)
                    Choose(frm, frm.DocumentsContextMenuFilter, frm.menuFilterAdvanced)
                End Using
                Assert.Equal({middle}, Jobs07_PaymentsTests.Listed(frm).ToArray())
            Finally
                FrmMDI_OPLATA.Filter = 0
                ' The filter window's sum bounds are held outside the window and kept between
                ' openings, so they are emptied as well.
                FrmMDI_OPLATA_FILTER.pSUMP_C = ""
                FrmMDI_OPLATA_FILTER.pSUMP_PO = ""
            End Try
        End Using
    End Sub

    ''' <summary>A currency operation entered as DocumentJobs.AddOperation enters it, or without a contract (a note
    ''' instead), or as a correction (kor); returns its certificate's SPR_ID.</summary>
    Private Shared Function Operation(jobs As DocumentJobs, nUved As String, Optional contract As Boolean = True, Optional kor As Boolean = False) As String
        Dim frm = jobs.Open(Of FrmMDI_VO)(MDI.MDIForm.VO)
        ' Yes answers whatever confirmations adding the certificate asks for.
        Using answers = New ModalAnswers() With {.Yes = True}
            answers.Answer(Of FrmSPR_VAL_OPRD_181I)(
                Sub(d)
                    d.tbD_PRED.Text = "02.04.2024"
                    d.cmbDIRECTION.SelectedIndex = d.cmbDIRECTION.FindString("1")
                    d.tbN_UVED.Text = nUved
                    d.tbD_UVED.Text = "01.04.2024"
                    d.tbD_SPR.Text = "01.04.2024"
                    d.cmbKODOP.SelectedIndex = d.cmbKODOP.FindStringExact("10100")
                    d.cmbVALP.Text = "840"
                    d.tbSUMP.Text = "100"
                    d.cmbVALK.Text = "840"
                    d.tbSUMK.Text = "100"
                    ' With a contract, its number and date are filled in. Without one, only a note
                    ' is given, which is what the contract filter tells apart.
                    If contract Then d.tbN_DOG.Text = "К-7" : d.tbD_DOG.Text = "10.01.2024" Else d.tbPrim.Text = "Без контракта"
                    d.cmbPR_PRED_DOC.SelectedIndex = 4
                    ' A correction is marked with its number and change date. The
                    ' corrected-certificate filter of the SVO list picks it out.
                    If kor Then d.chkKOR.Checked = True : d.tbN_KOR.Text = "1" : d.tbD_IZM_FOR_KOR.Text = "01.04.2024"
                    d.cmdAdd.PerformClick()
                End Sub)
            frm.Add("2")
            ' Success is judged by the «Справка добавлена.» message among those shown. On failure,
            ' all of them are listed.
            Assert.True(answers.Texts.Any(Function(t) t.Contains("Справка добавлена.")), String.Join(" | ", answers.Texts))
        End Using
        ' Every call passes its own nUved, so the certificate's SPR_ID is found by it with Single.
        Return CStr(jobs.Rows("SPR_VAL_OPR_SELECT_VO", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single(Function(r) CStr(r("N_UVED")) = nUved)("SPR_ID"))
    End Function

    <Fact>
    Public Sub OperationUnderUk_IsSavedInTheUksCurrencyAndFilteredByUk() ' 8.1 a VO under a UK; «ВО по УК: все» (@FLAG_UK 1)
        Using jobs As New DocumentJobs(db)
            ' An operation without a contract comes first, so the UK filter has a row to leave
            ' out.
            Operation(jobs, "У-1", contract:=False)
            Dim ps = jobs.RegisterUK()
            Dim nPS = CStr(jobs.Rows("UK_SELECT", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single(Function(r) CInt(r("PS_ID")) = ps)("N_PS")).Trim()
            Dim frm = jobs.Open(Of FrmMDI_VO)(MDI.MDIForm.VO)
            Dim valk As String = Nothing, offered As String() = Nothing
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmSPR_VAL_OPRD_181I)(
                    Sub(d)
                        d.tbD_PRED.Text = "02.04.2024"
                        d.cmbDIRECTION.SelectedIndex = d.cmbDIRECTION.FindString("1")
                        d.tbN_UVED.Text = "У-2"
                        d.tbD_UVED.Text = "01.04.2024"
                        d.tbD_SPR.Text = "01.04.2024"
                        d.cmbPS.SelectedIndex = d.cmbPS.FindString(nPS)
                        ' The currencies offered and the one filled in are read right after the UK
                        ' is chosen, before any currency is typed. cmbVALK is left as the UK set
                        ' it.
                        offered = d.cmbVALK.Items.Cast(Of Object).Select(Function(x) CStr(x)).ToArray()
                        valk = d.cmbVALK.Text
                        d.cmbKODOP.SelectedIndex = 0 ' the first code used under contracts
                        d.cmbVALP.Text = "840"
                        d.tbSUMP.Text = "100"
                        d.tbSUMK.Text = "100"
                        d.cmbPR_PRED_DOC.SelectedIndex = 4
                        d.cmdAdd.PerformClick()
                    End Sub)
                frm.Add("2")
                Assert.True(answers.Texts.Any(Function(t) t.Contains("Справка добавлена.")), String.Join(" | ", answers.Texts))
            End Using
            Assert.Equal({"840"}, offered) ' the UK's currencies (PS_VALUTES), its contract's
            Assert.Equal("840", valk)
            Try
                Choose(frm, frm.DocumentsContextMenuFilter, frm.menuFilterUK)
                Assert.Equal({"У-2"}, Listed(frm, "N_UVED"))
            Finally
                FrmMDI_VO.Filter = FrmMDI_VO.FilterVO.All
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub FilterOperationsByContract_ListsOnlyTheOperationsUnderAContract() ' 8.1 «ВО по контрактам: все» (@FLAG_DOGOVOR 1)
        Using jobs As New DocumentJobs(db)
            Operation(jobs, "У-1")
            ' Of the two operations, only У-1 is entered under a contract.
            Operation(jobs, "У-2", contract:=False)
            Dim frm = jobs.Open(Of FrmMDI_VO)(MDI.MDIForm.VO)
            Try
                Choose(frm, frm.DocumentsContextMenuFilter, frm.menuFilterContract)
                Assert.Equal({"У-1"}, Listed(frm, "N_UVED"))
            Finally
                FrmMDI_VO.Filter = FrmMDI_VO.FilterVO.All
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub FilterCorrectedOperationCertificates_ListsOnlyTheCorrected() ' 8.2 «Справки с корректировкой» (@FLAG_KOR 1)
        Using jobs As New DocumentJobs(db)
            Operation(jobs, "У-1")
            ' Only the second operation is a correction, and its certificate's SPR_ID is the one
            ' expected in the filtered list.
            Dim corrected = Operation(jobs, "У-2", kor:=True)
            Dim frm = jobs.Open(Of FrmMDI_SVO)(MDI.MDIForm.SVO)
            Try
                Choose(frm, frm.SVOContextMenuFilter, frm.menuFilterKOR, "SVOContextMenuFilter_ItemClicked")
                Assert.Equal({corrected}, Listed(frm, "SPR_ID"))
            Finally
                FrmMDI_SVO.Filter = FrmMDI_SVO.FilterSVO.All
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub FilterDocumentsInOrOutOfCertificates_NarrowsThePd() ' 9.1 «ПД (не) включены в СПД» (@FLAG_SPD 1, 0)
        Using jobs As New DocumentJobs(db)
            Dim ps = jobs.RegisterUK()
            jobs.AddDocument(ps, "А-1", "70")
            Dim excluded = jobs.AddDocument(ps, "А-2", "30")
            Dim frm = jobs.Open(Of FrmMDI_PD)(MDI.MDIForm.PD)
            ' А-2 is made current by its PD_ID and excluded from the certificate with a Yes to the
            ' confirmation. А-1 stays in its certificate.
            frm.Table.SetCurrentRow(New BCCAS.Data.PrimaryKey From {{"PD_ID", excluded}})
            jobs.Answering(Sub() frm.Exclude(), DialogResult.Yes)
            Try
                Choose(frm, frm.DocumentsContextMenuFilter, frm.menuFilterOutSPD)
                Assert.Equal({"А-2"}, Listed(frm, "N_GTD"))
                ' The two filters split the documents into the excluded А-2 and the included А-1.
                Choose(frm, frm.DocumentsContextMenuFilter, frm.menuFilterInSPD)
                Assert.Equal({"А-1"}, Listed(frm, "N_GTD"))
            Finally
                FrmMDI_PD.Filter = FrmMDI_PD.FilterPD.All
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub FilterCorrectedDocumentCertificates_ListsOnlyTheCorrected() ' 9.2 «Справки с корректировкой» (@FLAG_KOR 1)
        Using jobs As New DocumentJobs(db)
            Dim ps = jobs.RegisterUK()
            jobs.AddDocument(ps, "А-1", "70")
            Dim frm = jobs.Open(Of FrmMDI_SPD)(MDI.MDIForm.SPD)
            ' A second document, А-2, is entered as a corrected certificate under the same UK. The
            ' А-1 added before is not a correction.
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmSPR_CONFIRMD_181I)(
                    Sub(d)
                        d.cmbUK.SelectedValue = ps
                        d.tbD_PRED.Text = "02.05.2024"
                        d.tbD_DOC.Text = "01.05.2024"
                        d.tbN_GTD.Text = "А-2"
                        d.cmbKODD.SelectedIndex = d.cmbKODD.FindString("02_3")
                        d.cmbPRIZ_POST.SelectedIndex = 0
                        d.cmbKODS.SelectedIndex = d.cmbKODS.FindString("276")
                        d.cmbVALP.Text = "840"
                        d.tbSUMP.Text = "30"
                        d.cmbVALK.Text = "840"
                        d.tbSUMK.Text = "30"
                        d.chkKOR.Checked = True
                        d.tbN_KOR.Text = "1"
                        d.tbD_SPR_PREV.Text = "01.05.2024"
                        d.tbD_IZM_FOR_KOR.Text = "01.05.2024"
                        d.cmdAdd.PerformClick()
                    End Sub)
                frm.Add("2")
                Assert.True(answers.Texts.Any(Function(t) t.Contains("Справка добавлена.")), String.Join(" | ", answers.Texts))
            End Using
            ' The corrected certificate's SPR_ID is found through its document number А-2.
            Dim corrected = CStr(jobs.Rows("SPR_CONFIRM_SELECT_PD_181I", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single(Function(r) CStr(r("N_GTD")) = "А-2")("SPR_ID"))
            Try
                Choose(frm, frm.SPDContextMenuFilter, frm.menuFilterKOR, "SPDContextMenuFilter_ItemClicked")
                Assert.Equal({corrected}, Listed(frm, "SPR_ID"))
            Finally
                FrmMDI_SPD.Filter = FrmMDI_SPD.FilterSPD.All
            End Try
        End Using
    End Sub

    ' 16.2 After the mass change the window's list of UK leaves out the one just changed on that date and basis (the
    ' window's own warning: «УК, содержащие сведения о внесении изменений … уже исключены из списка»); for another date
    ' it is listed again, until «Отбор УК» leaves out the UK changed within a period that holds the change.
    <Fact>
    Public Sub MassChange_ListLeavesOutTheUkAlreadyChanged()
        Dim name = "ООО «Переоформление " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Dim client = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@NAMER_FOR_LIST", name, "@TYPE", "U")
        ' uk inserts a UK for the client with the given number, dated 1 February to 31 December
        ' 2026.
        Dim uk = Function(n As String) Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@NAMER", name, "@N_PS", n,
                                              "@D_PS", New Date(2026, 2, 1), "@D_END", New Date(2026, 12, 31), "@PRIZ_138", "2")
        Dim chosen = uk("26020031/1481/0000/2/1")
        Dim kept = uk("26020032/1481/0000/2/1")
        Dim listed As New List(Of Integer), relisted As New List(Of Integer), filtered As New List(Of Integer)
        ' The protocol folder is a global. It is saved here, pointed at the temp folder while the
        ' change runs, and put back in Finally.
        Dim protocols = gPathProtokol
        Dim main = MainWindow()
        Try
            gPathProtokol = IO.Path.GetTempPath()
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmPereofAllPS)(
                    Sub(f)
                        f.rbPEREOF_OSN_p8_8.Checked = True
                        f.tbD_PS_MOD.Text = Format(gBaseDate, "dd.MM.yyyy")
                        f.tbD_END_NEW.Text = "31.12.2027"
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(name)
                        ' Only the chosen UK is ticked; the kept one stays in the list unticked.
                        f.gridPS.ChooseRow(f.gridPS.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PS_ID").Value) = chosen).Index, True)
                        f.rbNotChange.Checked = True
                        ' While btnPereof's click runs, any change to its Enabled state switches
                        ' later confirmations to No. Confirmations before that are answered Yes.
                        ' The handler is removed once the click returns.
                        Dim noMore As EventHandler = Sub() answers.Yes = False
                        AddHandler f.btnPereof.EnabledChanged, noMore
                        Run(f, "btnPereof_Click")
                        RemoveHandler f.btnPereof.EnabledChanged, noMore
                        Dim ids = Function() f.gridPS.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("PS_ID").Value)).OrderBy(Function(x) x)
                        listed.AddRange(ids())
                        ' The date is moved to the day before and the Leave handler run to reload
                        ' the list. For a date other than the change's, the chosen UK is listed
                        ' again.
                        f.tbD_PS_MOD.Text = Format(gBaseDate.AddDays(-1), "dd.MM.yyyy")
                        Run(f, "tbD_PS_MOD_Leave")
                        relisted.AddRange(ids())
                        ' Confirmations are answered Yes again before the «Отбор УК» window is
                        ' opened.
                        answers.Yes = True
                        Run(f, "btnFiltr_Click")
                        filtered.AddRange(ids())
                    End Sub)
                answers.Answer(Of FrmPereofAllPSFiltr)(
                    Sub(f)
                        ' The period from ten days before the base date up to it holds the change.
                        ' So the filter leaves out the chosen UK.
                        f.tbFILTR_D_BEG.Text = Format(gBaseDate.AddDays(-10), "dd.MM.yyyy")
                        f.tbFILTR_D_END.Text = Format(gBaseDate, "dd.MM.yyyy")
                        f.btnOK.PerformClick()
                    End Sub)
                Run(main, "mnuMassPereof_Click")
                ' The protocol message counts one UK changed out of one ticked.
                Assert.True(answers.Texts.Any(Function(t) t.Contains("Внесены изменения в 1 из 1 УК.")), String.Join(" | ", answers.Texts))
            End Using
            Assert.Equal({kept}, listed)
            Assert.Equal({chosen, kept}, relisted)
            Assert.Equal({kept}, filtered)
        Finally
            CloseMainWindow()
            gPathProtokol = protocols
            ' The protocol files the mass change wrote into the temp folder are deleted by their
            ' name pattern.
            For Each f In IO.Directory.GetFiles(IO.Path.GetTempPath(), "Протокол массового внесения изменений от *.txt")
                IO.File.Delete(f)
            Next
        End Try
    End Sub

End Class

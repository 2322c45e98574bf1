' Groups 5 and 6 joined as a user joins them from a seeded database: a contract entered in its card, an addendum to it,
' a UK registered on it, and the lists and context menus of both.

<Collection("Database")>
Public Class Jobs05_06_ContractChainTests
    ''' <summary>
    ''' Database fixture shared through the "Database" collection; DocumentJobs is built on it in
    ''' each test.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>
    ''' The client's counterparty as its card (FrmIn_PartnerD) saves it; an import contract (kind 2) entered in the contract
    ''' card from the list's «Добавить» with it. Returns the messages the card showed.
    ''' </summary>
    Friend Shared Function EnteredContract(jobs As DocumentJobs, nKontr As String) As List(Of String)
        ' A counterparty is written for the jobs' client first, so that the card's counterparty
        ' list is not empty when index 0 is chosen.
        jobs.Insert("IN_PART_INSERT", "@PARTNER_ID", "@RESIDENT_ID", jobs.ResidentID, "@NAMEP", "Lieferant GmbH", "@KODS", "276", "@TYPE", "1")
        Dim frm = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)
        Using answers = New ModalAnswers().Answer(Of FrmDOGOVOR_Contract)(
            Sub(d)
                ' FindString matches a prefix, so this picks the first kind whose text starts with
                ' "2-".
                d.cmbKodContract.SelectedIndex = d.cmbKodContract.FindString("2-")
                d.cmbListInPartner.SelectedIndex = 0
                d.tbN_KONTR.Text = nKontr
                d.tbD_KONTR.Text = "10.01.2024"
                d.cmbKVALK.SelectedIndex = d.cmbKVALK.FindStringExact("840")
                d.tbSUMK.Text = "1000"
                d.tbD_END.Text = "31.12.2025"
                d.btnSave.PerformClick()
            End Sub)
            ' Add opens the contract card modally; the answer above fills it in and saves it
            ' before Add returns.
            frm.Add(True)
            ' Returning inside Using still disposes answers, but only after its texts have been
            ' taken.
            Return answers.Texts
        End Using
    End Function

    ''' <summary>
    ''' The formatted text of the column in every grid row, in grid order, so that whole lists can
    ''' be compared to arrays.
    ''' </summary>
    Private Shared Function Cells(grid As BCCAS.Data.GridView, column As String) As String()
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(column).FormattedValue)).ToArray()
    End Function

    ''' <summary>The texts a card's old-style grid paints in the given columns of its first row (Mono's own formatting).</summary>
    Private Shared Function Painted(grid As DataGrid, ParamArray columns As String()) As String()
        Dim styles = grid.TableStyles(grid.DataMember).GridColumnStyles
        ' GetFormattedValue(CurrencyManager, Integer) is not public, so it is looked up by
        ' reflection; if the lookup finds nothing, paint is Nothing and the Invoke below throws.
        Dim paint = GetType(DataGridTextBoxColumn).GetMethod("GetFormattedValue", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {GetType(CurrencyManager), GetType(Integer)}, Nothing)
        ' Row 0 is read through the currency manager that the grid's BindingContext holds for its
        ' DataSource and DataMember, giving the first row's text as each column style formats it.
        Return columns.Select(Function(c) CStr(paint.Invoke(styles(c), {grid.BindingContext(grid.DataSource, grid.DataMember), 0}))).ToArray()
    End Function

    <Fact>
    Public Sub ContractAddendumAndUK_EnteredInTheirCards_AreListedAndReopened() ' 5.2, 5.4, 5.5, 5.8, 6.2, 6.4
        Using jobs As New DocumentJobs(db)
            Dim texts = EnteredContract(jobs, "К-100")
            ' Exactly one message, and it has to be the "added" message; the joined texts become
            ' the failure message when this fails.
            Assert.True(texts.Count = 1 AndAlso texts(0).Contains("Контракт добавлен."), String.Join(" | ", texts))
            Dim frm = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)
            ' The context menu's Opening handler is run as the UI would run it before the menu is
            ' used.
            DocumentJobs.Handler(frm, "DOGContextMenu_Opening", frm.DOGContextMenu, New ComponentModel.CancelEventArgs())

            ' The addendum: the contract's next version, shown in the card with the contract's number.
            Dim shown As String = Nothing
            Using answers = New ModalAnswers().Answer(Of FrmDOGOVOR_Contract)(
                Sub(d)
                    ' The number is captured to show that the addendum card opens already filled
                    ' with the contract's number.
                    shown = d.tbN_KONTR.Text
                    d.tbN_DOPSOGL.Text = "1"
                    d.tbD_DOPSOGL.Text = "01.03.2024"
                    d.tbSUMK.Text = "1200"
                    d.btnSave.PerformClick()
                End Sub)
                ' AddNPP adds the contract's next version; the expected message is the addendum's,
                ' not the contract's.
                frm.AddNPP()
                Assert.True(answers.Texts.Count = 1 AndAlso answers.Texts(0).Contains("Дополнительное соглашение к контракту добавлено."), String.Join(" | ", answers.Texts))
            End Using
            Assert.Equal("К-100", shown)
            ' The register is opened again so the list is read afresh after the addendum was
            ' written.
            frm = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)
            Assert.Equal({"К-100"}, Cells(frm.Table, "N_KONTR"))
            ' One contract row whose last version is 2, so the addendum became the second version.
            Assert.Equal({"2"}, Cells(frm.Table, "LAST_DOG_NPP"))

            ' Editing opens the last version; the change stays on it, the first version keeps its sum.
            Dim edited As String = Nothing
            Using answers = New ModalAnswers().Answer(Of FrmDOGOVOR_Contract)(
                Sub(d)
                    edited = d.tbN_DOPSOGL.Text & " " & d.tbSUMK.Text
                    d.tbSUMK.Text = "1300"
                    d.tbR3_G7.Text = "200"
                    d.cmbVID_USLUG.SelectedIndex = d.cmbVID_USLUG.FindStringExact("20100")
                    d.btnSave.PerformClick()
                End Sub)
                frm.Edit()
                Assert.True(answers.Texts.Count = 1 AndAlso answers.Texts(0).Contains("Дополнительное соглашение к контракту изменено."), String.Join(" | ", answers.Texts))
            End Using
            ' "1 1200" is the addendum's number and sum as the card showed them before the edit,
            ' which proves Edit opened the last version.
            Assert.Equal("1 1200", edited)
            ' If the history panel is already open, this first call collapses it, so the next call
            ' is the one that opens it and fills GridNPP.
            If Not frm.SplitContainerDogovor.Panel2Collapsed Then DocumentJobs.Handler(frm, "DogovorHistory")
            DocumentJobs.Handler(frm, "DogovorHistory")
            Assert.Equal({"1", "2"}, Cells(frm.GridNPP, "DOG_NPP"))
            ' The versions are sorted by DOG_NPP so the sums line up as first, then last: 1000
            ' stays on version 1 while 1300 lands on version 2.
            Dim versions = jobs.Rows("DOGOVOR_SELECT_BY_ID", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).OrderBy(Function(r) CInt(r("DOG_NPP"))).ToArray()
            Assert.Equal({1000D, 1300D}, versions.Select(Function(r) CDec(r("SUMK"))).ToArray())
            Assert.Equal({"2", "2"}, versions.Select(Function(r) CStr(r("VID_KONTR"))).ToArray())

            ' A UK registered on the contract's last version, then its list, its context menu and its card.
            jobs.Rows("RESIDENTS_UPDATE", "@RESIDENT_ID", jobs.ResidentID, "@TYPE", "U", "@DGR", New Date(2010, 1, 15), "@OGRN", "1027700000001", "@INN", "7700000001", "@KPP", "770001001")
            Dim uk = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            ' Driving runs the first action while the second handles the FrmUK_Contract it opens;
            ' DialogResult.Yes is passed through to Driving as it stands.
            jobs.Driving(Of FrmUK_Contract)(Sub() uk.Add(True),
                Sub(card) Jobs06_UkMoreTests.OnCard(card, Sub()
                                                              Jobs06_UkMoreTests.Pick(card, "cmbContractCode", "2")
                                                              Jobs06_UkMoreTests.Pick(card, "cmbPR_RES", "1")
                                                              Jobs06_UkMoreTests.Pick(card, "cmbTYPE_DOC_PRED", "2")
                                                              Jobs06_UkMoreTests.Field(card, "tbDATE_DOC_PRED").Text = Common.gBaseDate.ToString("dd.MM.yyyy")
                                                              ' The selection dialog's answer is registered before
                                                              ' btnDogovorSelect_Click opens it; with chkLastNPP
                                                              ' checked, the choice is the contract's last
                                                              ' version.
                                                              Jobs06_UkMoreTests.WhenOpen(Of FrmDogovorSelection)(
                                                                  Sub(f)
                                                                      CType(Jobs06_UkMoreTests.Field(f, "chkLastNPP"), CheckBox).Checked = True
                                                                      DocumentJobs.Handler(f, "btnSelect_Click", f, EventArgs.Empty)
                                                                  End Sub)
                                                              DocumentJobs.Handler(card, "btnDogovorSelect_Click", card, EventArgs.Empty)
                                                              DocumentJobs.Handler(card, "btnSave_Click", card, EventArgs.Empty)
                                                          End Sub), DialogResult.Yes)
            Assert.Equal("Информация о постановке на учёт контракта добавлена в базу данных.", jobs.Messages.Last())
            Assert.DoesNotContain(jobs.Messages, Function(m) m.Contains("повышенным уровнем риска"))
            uk = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            ' The contract number, counterparty name and country are joined into one string and
            ' checked against the first UK row.
            Assert.Equal({"К-100 Lieferant GmbH ГЕРМАНИЯ"}, {Cells(uk.Table, "N_KONTR")(0) & " " & Cells(uk.Table, "IN_PART_NAMEP")(0) & " " & Cells(uk.Table, "IN_PART_KODS_NAME")(0)})
            DocumentJobs.Handler(uk, "DocumentsContextMenu_Opening", uk.DocumentsContextMenu, New ComponentModel.CancelEventArgs())
            Dim contractShown As String = Nothing
            jobs.Driving(Of FrmUK_Contract)(Sub() uk.Edit(),
                Sub(card) Jobs06_UkMoreTests.OnCard(card, Sub() contractShown = Jobs06_UkMoreTests.Field(card, "tbN_KONTR").Text & " " & Decimal.Parse(Jobs06_UkMoreTests.Field(card, "tbSUMK").Text)))
            Assert.Equal("К-100 " & 1300D.ToString("0.00"), contractShown)

            ' The contract card lists the UK with the columns of its contract's version (FrmDOGOVOR_Contract.ReadPSAndKeyHandlers.vb:61-69).
            frm = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)
            Dim ukColumns As String() = Nothing
            Using answers = New ModalAnswers().Answer(Of FrmDOGOVOR_Contract)(
                Sub(d) ukColumns = Painted(d.gridPS_DOG_ID, "N_KONTR_DOG", "D_KONTR_DOG", "KVALK_DOG", "SUMK_DOG", "D_END_DOG", "R3_G7_DOG", "VID_USLUG_DOG"))
                frm.Edit()
                ' Opening the contract card for editing must show no message at all.
                Assert.True(answers.Texts.Count = 0, String.Join(" | ", answers.Texts))
            End Using
            ' N2 uses the current culture's separators, so the expected sums follow the same
            ' formatting the grid paints.
            Assert.Equal({"К-100", "10.01.2024", "840", 1300D.ToString("N2"), "31.12.2025", 200D.ToString("N2"), "20100"}, ukColumns)
        End Using
    End Sub

    <Fact>
    Public Sub PaymentUnderTheUK_IsListedInTheContractCardAndTheUKCard() ' 5.5, 6.6
        Using jobs As New DocumentJobs(db)
            Dim ps = jobs.RegisterUK()
            ' The first row UK_SELECT returns for this PS provides its number and contract id for
            ' the steps below.
            Dim uk = jobs.Rows("UK_SELECT", "@PS_ID", ps).Rows(0)
            Dim opl = jobs.AddPayment("100", nPS:=CStr(uk("N_PS")))
            ' Messages from setting up the UK and the payment are cleared, so the assertions below
            ' see only what the contract card said.
            jobs.Messages.Clear()

            ' The contract card lists the payment made under the UK on the contract (no contract rows in its payment grid),
            ' and the UK in its UK list; a kind of the bank's own (as the card's «+» adds it) is refused while the UK stands.
            jobs.Insert("VID_KONTR_INSERT", "@KOD", "@NAMEVID", "Договор поручения (5.5, 6.6)", "@TYPE", 3)
            Dim frm = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)
            ' The contract row of the UK is made current; Single throws unless exactly one row has
            ' that DOG_ID.
            frm.Table.CurrentCell = frm.Table.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("DOG_ID").Value) = CInt(uk("DOG_ID"))).Cells("DOG_ID")
            Dim listed As String() = Nothing, ukListed As String() = Nothing, ofVersion As String() = Nothing
            jobs.Driving(Of FrmDOGOVOR_Contract)(Sub() frm.Edit(),
                Sub(card) Jobs06_UkMoreTests.OnCard(card, Sub()
                                                              listed = CType(card.gridOPLATA.DataSource, DataSet).Tables("OPLATA").Rows.Cast(Of DataRow).Select(Function(r) Convert.ToString(r("OPL_ID"))).ToArray()
                                                              ' «по текущему доп. соглашению»: the UK stands on the version shown.
                                                              card.RadiobtnOPLATA_for_DOG_NPP.Checked = True
                                                              ' Read again after the radio button changes, so the
                                                              ' payment has to stay listed in both modes.
                                                              ofVersion = CType(card.gridOPLATA.DataSource, DataSet).Tables("OPLATA").Rows.Cast(Of DataRow).Select(Function(r) Convert.ToString(r("OPL_ID"))).ToArray()
                                                              ukListed = CType(card.gridPS_DOG_ID.DataSource, DataSet).Tables("PS_DOG_ID").Rows.Cast(Of DataRow).Select(Function(r) Convert.ToString(r("PS_ID")) & " " & Convert.ToString(r("N_PS"))).ToArray()
                                                              ' Switching to the new kind and saving is what
                                                              ' produces the refusal asserted below.
                                                              card.cmbKodContract.SelectedIndex = card.cmbKodContract.FindStringExact("Договор поручения (5.5, 6.6)")
                                                              card.btnSave.PerformClick()
                                                          End Sub))
            Assert.DoesNotContain(jobs.Messages, Function(m) m.Contains("DBNull"))
            Assert.Equal({CStr(opl)}, listed)
            Assert.Equal({CStr(opl)}, ofVersion)
            Assert.Equal({ps & " " & CStr(uk("N_PS"))}, ukListed)
            ' The refusal is the only message, so the save neither succeeded nor raised any other
            ' error.
            Assert.Equal({"Тип контракта (доп. соглашения), по которому оформлен ПС, может быть 1, 2, 3, 4, 9."}, jobs.Messages)

            ' The UK card's section 2 shows it in its payment grid as a payment (OPLATA_TYPE 0).
            Dim list = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            ' The UK of this PS is made current in its list before Edit.
            list.Table.CurrentCell = list.Table.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PS_ID").Value) = ps).Cells("PS_ID")
            Dim shown As String() = Nothing
            jobs.Driving(Of FrmUK_Contract)(Sub() list.Edit(),
                Sub(card) Jobs06_UkMoreTests.OnCard(card, Sub()
                                                              ' Section R2 is selected in the card so that the
                                                              ' payment grid of section 2 is the one read.
                                                              CType(Jobs06_UkMoreTests.Field(card, "cmbVBKSection"), ComboBox).SelectedValue = "R2"
                                                              shown = card.gridOplata.Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells("OPLATA_TYPE").Value) & " " & Convert.ToString(r.Cells("OPL_ID").Value)).ToArray()
                                                          End Sub))
            ' One row of type 0 carrying the id of the payment added above.
            Assert.Equal({"0 " & opl}, shown)
        End Using
    End Sub

End Class

' Group 3 of notes/jobs.md: reference books (bank and client authorised persons, groups, clients, accounts,
' counterparties, their banks, third parties): the menu opens the register window, its Add opens the edit form,
' the form's own save button writes the row.
Imports BCCAS.Data

<Collection("Database")>
Public Class Jobs03_ReferenceBooksTests
    ''' <summary>
    ''' Database fixture handed in through the "Database" collection; every database read and direct
    ''' insert here goes through its connection string.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>A client of the bank, made current the way the main window selects it.</summary>
    Private Function CurrentClient(main As FrmMainNew, name As String) As Integer
        ' In these calls, the name after the procedure is the key parameter whose value comes back
        ' as the new id, and the rest are name–value pairs; here a new client row is written
        ' straight to the database.
        Dim id = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@TYPE", "U")
        ' The register is reloaded with the new id selected before SelectDocument runs, so
        ' MDI.CurrentID picks up this client; the assertion stops the test early if the selection
        ' did not take, since later adds depend on the current client.
        FrmMDI_RESIDENTS.RefreshResidents(RowSelect.Down, id)
        MDI.SelectDocument(MDI.MDIForm.Residents)
        Assert.Equal(id, MDI.CurrentID.RESIDENT_ID)
        Return id
    End Function

    ''' <summary>The menu item opens the register; its Add runs with the edit form answered by fill.</summary>
    Private Shared Function AddThroughMenu(Of T As Form)(main As FrmMainNew, menuHandler As String, register As MDI.MDIForm, fill As Action(Of T)) As List(Of String)
        ' The answer for form T has to be registered before Run and Add, because the edit form
        ' opens modally during Add and fill is what fills it in and saves it.
        Using answers = New ModalAnswers().Answer(fill)
            ' Run invokes the main window's menu handler by its name, which opens (or activates)
            ' the register window that GetMDIForm then returns.
            Run(main, menuHandler)
            DirectCast(main.GetMDIForm(register), MDI.IMDI).Add()
            ' The texts are read inside the Using block, before answers is disposed; tests that
            ' expect a refusal look for their message in this list.
            Return answers.Texts
        End Using
    End Function

    Private Function Named(procedure As String, column As String, value As String, ParamArray values As Object()) As List(Of DataRow)
        Return Rows(db.ConnectionString(), procedure, values).Rows.Cast(Of DataRow).Where(Function(r) r(column).ToString() = value).ToList()
    End Function

    ' 3.1 Банк → Уполномоченные лица Банка: add a bank officer.
    <Fact>
    Public Sub BankAuthorisedPersons_Add()
        Dim main = MainWindow()
        Try
            ' The save button is clicked inside fill, while the modal edit form is showing; the
            ' form writes the row itself.
            AddThroughMenu(Of FrmEDIT_UPOLNOM_B)(main, "mnuUpolnomB_Click", MDI.MDIForm.UpolnomB,
                Sub(f)
                    f.tbFIO.Text = "Иванов Иван Иванович"
                    f.tbDOL.Text = "Главный бухгалтер"
                    f.btnSave.PerformClick()
                End Sub)
            ' The grid is checked while the main window is still open, so the new officer must
            ' already appear in the register after the edit form closes.
            Dim grid = DirectCast(main.GetMDIForm(MDI.MDIForm.UpolnomB), MDI.IMDI).Table
            Assert.Contains(grid.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells("FIO").Value) = "Иванов Иван Иванович")
        Finally
            ' The window is closed even when an assertion fails; the database checks that follow
            ' run after it is gone.
            CloseMainWindow()
        End Try
        ' The database is read independently of the UI, and Single also catches a second row
        ' written by one save.
        Dim saved = Named("UPOLNOMB_SELECT_181", "FIO", "Иванов Иван Иванович")
        Assert.Single(saved)
        Assert.Equal("Главный бухгалтер", saved(0)("DOL"))
    End Sub

    ' 3.1 An officer without a position is refused and nothing is written.
    <Fact>
    Public Sub BankAuthorisedPersons_PositionIsRequired()
        Dim main = MainWindow()
        ' Declared outside the Try so the assertions after Finally can use the collected texts.
        Dim texts As List(Of String)
        Try
            texts = AddThroughMenu(Of FrmEDIT_UPOLNOM_B)(main, "mnuUpolnomB_Click", MDI.MDIForm.UpolnomB,
                Sub(f)
                    f.tbFIO.Text = "Сидоров без должности"
                    f.btnSave.PerformClick()
                End Sub)
        Finally
            CloseMainWindow()
        End Try
        Assert.Contains(texts, Function(t) t.Contains("Отсутствует должность уполномоченного лица Банка."))
        ' Besides the refusal message, no row with this name may exist, which shows the form did
        ' not write before refusing.
        Assert.Empty(Named("UPOLNOMB_SELECT_181", "FIO", "Сидоров без должности"))
    End Sub

    ' 3.2 Клиенты Банка → Группы Клиентов Банка: add a group.
    <Fact>
    Public Sub ClientGroups_Add()
        Dim main = MainWindow()
        Try
            AddThroughMenu(Of FrmEDIT_GROUP)(main, "mnuGroups_Click", MDI.MDIForm.Groups,
                Sub(f)
                    f.tbGROUP_NAME.Text = "Экспортёры"
                    f.tbGROUP_DESCRIPTION.Text = "Клиенты-экспортёры"
                    f.btnSave.PerformClick()
                End Sub)
        Finally
            CloseMainWindow()
        End Try
        Dim saved = Named("RESIDENTS_GROUP_SELECT_181", "GROUP_NAME", "Экспортёры")
        Assert.Single(saved)
        ' A group that has just been created has no clients in it, so its count column reads 0.
        Assert.Equal(0, CInt(saved(0)("RESIDENTS_COUNT")))
    End Sub

    ' 3.6 Клиенты Банка → Уполномоченные лица: a signatory of the current client.
    <Fact>
    Public Sub ClientAuthorisedPersons_Add()
        Dim main = MainWindow()
        Dim client As Integer
        Try
            ' The client has to be current before the menu is run; the saved signatory is expected
            ' to carry this client's id.
            client = CurrentClient(main, "ООО «Подписант»")
            AddThroughMenu(Of FrmEDIT_UPOLNOM_R)(main, "mnuUpolmonR_Click", MDI.MDIForm.UpolnomR,
                Sub(f)
                    f.tbFIO.Text = "Кузнецова Анна Петровна"
                    f.tbDOL.Text = "Директор"
                    f.btnSave.PerformClick()
                End Sub)
        Finally
            CloseMainWindow()
        End Try
        ' The extra "@RESIDENT_ID" pair limits the select to this client, and the assertion checks
        ' the row was written under it.
        Dim saved = Named("UPOLNOMR_SELECT_181", "FIO", "Кузнецова Анна Петровна", "@RESIDENT_ID", client)
        Assert.Single(saved)
        Assert.Equal(client, CInt(saved(0)("RESIDENT_ID")))
    End Sub

    ' 3.7 Клиенты Банка → Счета в Уполномоченном Банке: an account of the current client.
    <Fact>
    Public Sub ClientAccounts_Add()
        Dim main = MainWindow()
        Dim client As Integer
        Try
            client = CurrentClient(main, "ООО «Счёт»")
            AddThroughMenu(Of FrmEDIT_SCHET)(main, "mnuSchet_Click", MDI.MDIForm.Scheta,
                Sub(f)
                    f.tbN_SCHET.Text = "40702840500000000077"
                    ' FindStringExact gives -1 when the text is not in the list, and that index
                    ' leaves the combo with no selection.
                    f.cmbKODV.SelectedIndex = f.cmbKODV.FindStringExact("840")
                    ' Index 1 picks the second account type; the type name asserted below shows
                    ' which type that must be.
                    f.cmbTYPES_SCHETS.SelectedIndex = 1
                    f.btnSave.PerformClick()
                End Sub)
        Finally
            CloseMainWindow()
        End Try
        Dim saved = Named("SCHET_SELECT", "N_SCHET", "40702840500000000077", "@RESIDENT_ID", client)
        Assert.Single(saved)
        Assert.Equal("840", saved(0)("KODV").ToString())
        ' The type name and the currency name are joined with a space so that one comparison
        ' checks both lookups.
        Assert.Equal("Текущий валютный Доллар США", saved(0)("NAME_TYPE").ToString() & " " & saved(0)("NAMEV").ToString())
    End Sub

    ' 3.7 An account number must have 20 characters.
    <Fact>
    Public Sub ClientAccounts_NumberMustHave20Characters()
        Dim main = MainWindow()
        Dim texts As List(Of String)
        Try
            ' The id is not needed here; only a current client is, so that the accounts register
            ' and its Add can open.
            CurrentClient(main, "ООО «Короткий счёт»")
            texts = AddThroughMenu(Of FrmEDIT_SCHET)(main, "mnuSchet_Click", MDI.MDIForm.Scheta,
                Sub(f)
                    ' Ten characters, short of the twenty the form demands.
                    f.tbN_SCHET.Text = "4070284050"
                    f.btnSave.PerformClick()
                End Sub)
        Finally
            CloseMainWindow()
        End Try
        Assert.Contains(texts, Function(t) t.Contains("В номере счёта должно быть 20 символов."))
        Assert.Empty(Named("SCHET_SELECT", "N_SCHET", "4070284050"))
    End Sub

    ' 3.8 Клиенты Банка → Счета в Банках-нерезидентах: the list dialog's «Добавить» opens the account card.
    <Fact>
    Public Sub ForeignAccounts_Add()
        Dim main = MainWindow()
        Dim client As Integer
        Try
            client = CurrentClient(main, "ООО «Зарубежный счёт»")
            ' Two answers are chained: the list dialog presses its own Add, which opens the
            ' account card modally from inside it, and the second answer fills and saves that
            ' card.
            Using answers = New ModalAnswers().
                Answer(Of FrmZARUBEZH_SCHET)(Sub(f) f.btnAdd.PerformClick()).
                Answer(Of FrmZARUBEZH_SCHETD)(
                    Sub(f)
                        f.tbNAMEB.Text = "Deutsche Bank AG"
                        f.cmbKODS.SelectedIndex = f.cmbKODS.FindStringExact("276")
                        f.tbSWIFT.Text = "DEUTDEFF"
                        f.tbN_SCHET.Text = "DE89370400440532013000"
                        f.btnSave.PerformClick()
                    End Sub)
                ' The menu is run inside the Using block so that both answers are active while the
                ' nested dialogs open.
                Run(main, "mnuZarubezhSchet_Click")
            End Using
        Finally
            CloseMainWindow()
        End Try
        Dim saved = Named("ZARUBEZH_SCHET_SELECT", "N_SCHET", "DE89370400440532013000", "@RESIDENT_ID", client)
        Assert.Single(saved)
        Assert.Equal("DEUTDEFF", saved(0)("SWIFT").ToString())
    End Sub

    ' 3.8 An account deleted after the list was read is not opened for editing: the list's «Изменить» says so and shows no
    ' card.
    <Fact>
    Public Sub ForeignAccounts_EditOfADeletedAccountShowsNoCard()
        Dim main = MainWindow()
        ' Counts how many times the card is shown; the test requires it to stay 0.
        Dim opened = 0
        Dim texts As List(Of String)
        Try
            Dim client = CurrentClient(main, "ООО «Удалённый счёт»")
            ' The account is written directly, so it is already in the list when the dialog reads
            ' it.
            Dim schet = Insert(db.ConnectionString(), "ZARUBEZH_SCHET_INSERT", "@SCHET_ID", "@RESIDENT_ID", client, "@NAMEB", "Deutsche Bank AG",
                               "@KODS", "276", "@N_SCHET", "DE89370400440532013002")
            Using answers = New ModalAnswers().
                Answer(Of FrmZARUBEZH_SCHET)(
                    Sub(f)
                        ' The row is deleted after the dialog has read its list, so the list still
                        ' shows an account that no longer exists when Edit is pressed.
                        Rows(db.ConnectionString(), "ZARUBEZH_SCHET_DELETE", "@RESIDENT_ID", client, "@SCHET_ID", schet, "@UID", 1)
                        f.btnEdit.PerformClick()
                    End Sub).
                Answer(Of FrmZARUBEZH_SCHETD)(Sub(f) opened += 1)
                Run(main, "mnuZarubezhSchet_Click")
                texts = answers.Texts
            End Using
        Finally
            CloseMainWindow()
        End Try
        ' Zero shows that the card's answer never ran, so the card was never shown.
        Assert.Equal(0, opened)
        Assert.Contains(texts, Function(t) t.Contains("Вероятно, счёт был удалён."))
    End Sub

    ' 3.9 Клиенты Банка → Контрагенты: a non-resident counterparty of the current client.
    <Fact>
    Public Sub Counterparties_Add()
        Dim main = MainWindow()
        Dim client As Integer
        Try
            client = CurrentClient(main, "ООО «Импортёр»")
            AddThroughMenu(Of FrmIn_PartnerD)(main, "mnuPartners_Click", MDI.MDIForm.InPart,
                Sub(f)
                    f.TxtName.Text = "Global Trading GmbH"
                    ' The country name asserted at the end confirms which country this code
                    ' selects.
                    f.CmbCountry.SelectedIndex = f.CmbCountry.FindStringExact("276")
                    f.cmbTYPE.SelectedIndex = f.cmbTYPE.FindStringExact("Юридическое лицо")
                    ' This card saves through BtnAdd rather than a btnSave.
                    f.BtnAdd.PerformClick()
                End Sub)
        Finally
            CloseMainWindow()
        End Try
        Dim saved = Named("IN_PART_SELECT", "NAMEP", "Global Trading GmbH", "@RESIDENT_ID", client)
        Assert.Single(saved)
        Assert.Equal("276", saved(0)("KODS").ToString())
        Assert.Equal("Юридическое лицо ГЕРМАНИЯ", saved(0)("NAME_TYPE").ToString() & " " & saved(0)("NAMES").ToString())
    End Sub

    ' 3.10 Клиенты Банка → Банки Контрагентов: a bank of the current counterparty, found by its SWIFT code.
    <Fact>
    Public Sub CounterpartyBanks_Add()
        Dim main = MainWindow()
        Dim partner As Integer
        Try
            Dim client = CurrentClient(main, "ООО «Банк контрагента»")
            ' The counterparty is inserted directly under the current client so that it can be
            ' made current below.
            partner = Insert(db.ConnectionString(), "IN_PART_INSERT", "@PARTNER_ID", "@RESIDENT_ID", client, "@NAMEP", "Partner Ltd", "@KODS", "840")
            ' The partners register has to be open before RefreshInPart can select the new row and
            ' SelectDocument can make it current; bank rows are then written under
            ' MDI.CurrentID.PARTNER_ID.
            Run(main, "mnuPartners_Click")
            FrmMDI_IN_PART.RefreshInPart(RowSelect.Down, partner, False)
            MDI.SelectDocument(MDI.MDIForm.InPart)
            Assert.Equal(partner, MDI.CurrentID.PARTNER_ID)
            AddThroughMenu(Of FrmEDIT_IN_PART_BANKS)(main, "mnuPartnerBanks_Click", MDI.MDIForm.InPartBanks,
                Sub(f)
                    f.tbNAMEB.Text = "Chase Bank"
                    f.cmbKODS.SelectedIndex = f.cmbKODS.FindStringExact("840")
                    f.tbSWIFT.Text = "CHASUS33"
                    f.btnSave.PerformClick()
                End Sub)
        Finally
            CloseMainWindow()
        End Try
        ' Scoped by @PARTNER_ID, so the bank has to be saved under the counterparty selected
        ' above.
        Dim saved = Named("IN_PART_BANKS_SELECT", "NAMEB", "Chase Bank", "@PARTNER_ID", partner)
        Assert.Single(saved)
        Assert.Equal("CHASUS33", saved(0)("SWIFT").ToString())
    End Sub

    ' 3.11 Клиенты Банка → Третьи лица: a third party of the current client.
    <Fact>
    Public Sub ThirdParties_Add()
        Dim main = MainWindow()
        Dim client As Integer
        Try
            client = CurrentClient(main, "ООО «Третьи лица»")
            AddThroughMenu(Of FrmEDIT_THIRD_PARTY)(main, "mnuThirdParty_Click", MDI.MDIForm.ThirdParty,
                Sub(f)
                    f.tbNAME.Text = "Payer Corp"
                    f.cmbKODS.SelectedIndex = f.cmbKODS.FindStringExact("156")
                    f.btnSave.PerformClick()
                End Sub)
        Finally
            CloseMainWindow()
        End Try
        Dim saved = Named("THIRD_PARTY_SELECT", "NAME", "Payer Corp", "@RESIDENT_ID", client)
        Assert.Single(saved)
    End Sub

End Class

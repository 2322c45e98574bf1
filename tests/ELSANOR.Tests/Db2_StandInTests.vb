' Jobs whose records the database stand-in answered short (notes/verification.md 1.5, 1.15, 1.27, 1.33): a client
' group its creator edits, a foreign account edited after it was added, a counterparty's bank from the SWIFT
' directory, the 172-У check of a UK card, a third party closed for editing. Entered through the program's own windows.
Imports BCCAS.Data

<Collection("Database")>
Public Class Db2_StandInTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ' 3.2 Группы Клиентов Банка: a group added from the register is its creator's; opened again for editing, its
    ' name and sharing settings stay open to change. A second group of that name is refused.
    <Fact>
    Public Sub ClientGroups_TheCreatorEditsTheGroupAdded()
        ' Six hex characters of a fresh GUID make the group name unique among the rows other tests
        ' leave in the shared database.
        Dim name = "Группа " & Guid.NewGuid().ToString("N").Substring(0, 6)
        ' The editor's answer writes what it saw into these locals. The assertions read them only
        ' after the main window is closed.
        Dim shown As String = Nothing, sharingOpen = False, nameOpen = False, refused As List(Of String) = Nothing
        Dim main = MainWindow()
        Try
            ' One answer serves every opening of FrmEDIT_GROUP. A blank name box means the Add
            ' path, which types the name and saves. A filled box means the Edit path, which only
            ' records the name and whether the name box and sharing check box are enabled, without
            ' saving.
            Using answers = New ModalAnswers().Answer(Of FrmEDIT_GROUP)(
                Sub(f)
                    If f.tbGROUP_NAME.Text = "" Then
                        f.tbGROUP_NAME.Text = name
                        f.btnSave.PerformClick()
                    Else
                        shown = f.tbGROUP_NAME.Text
                        sharingOpen = f.cbGroupPublic.Enabled
                        nameOpen = f.tbGROUP_NAME.Enabled
                    End If
                End Sub)
                ' The menu handler opens the groups register, which GetMDIForm then finds. Add and
                ' Edit act on that register.
                Run(main, "mnuGroups_Click")
                Dim register = DirectCast(main.GetMDIForm(MDI.MDIForm.Groups), MDI.IMDI)
                register.Add()
                register.Edit()
                ' The second Add types the same name that the first Add already saved. So its save
                ' is met with the duplicate-name message that answers.Texts gathers.
                register.Add()
                ' The messages are copied into a list while the answers are still in use. The
                ' assertion after the block works on that copy.
                refused = answers.Texts.ToList()
            End Using
        Finally
            ' Closing in Finally keeps a failing step from leaving the main window open for the
            ' tests that run after.
            CloseMainWindow()
        End Try
        Assert.Equal(name, shown)
        Assert.True(sharingOpen)
        Assert.True(nameOpen)
        Assert.Contains(refused, Function(t) t.Contains("Группа Клиентов Банка с таким наименованием уже существует."))
        ' Single shows that the refused second Add wrote no second row with that name.
        Assert.Single(Rows(db.ConnectionString(), "RESIDENTS_GROUP_SELECT_181").Rows.Cast(Of DataRow).Where(Function(r) CStr(r("GROUP_NAME")) = name))
    End Sub

    ' 3.2 Группы Клиентов Банка: a client un-ticked in the group's editor leaves the group (its members are cleared and
    ' those still chosen written again) and the Клиенты register and the main window's client list; 3.4: the client left
    ' deleted, the groups register counts none; the group deleted takes its members with it.
    <Fact>
    Public Sub ClientGroups_AClientTakenOutLeavesTheGroup()
        Dim tag = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim alfa = SavedClient(db.ConnectionString(), "ООО Альфа " & tag), beta = SavedClient(db.ConnectionString(), "ООО Бета " & tag)
        ' members reads a group's RESIDENT_IDs straight from RESIDENTS_GROUPS_SELECT. It checks
        ' the database, not what the windows show.
        Dim members = Function(id As Integer) Rows(db.ConnectionString(), "RESIDENTS_GROUPS_SELECT", "@GROUP_ID", id).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("RESIDENT_ID"))).ToArray()
        Dim group = 0
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers().Answer(Of FrmEDIT_GROUP)(
                Sub(f)
                    ' row finds a client's index in the editor's grid by its RESIDENT_ID key,
                    ' searching from row 0. ChooseRow then ticks it (True) or un-ticks it (False).
                    Dim row = Function(id As Integer) f.gridResidents.GetFirstRowIndex(New PrimaryKey From {{"RESIDENT_ID", id}}, 0)
                    ' A blank name means the group is being added, so both clients are ticked.
                    ' Otherwise the group is being edited, and only alfa is un-ticked. Both paths
                    ' save.
                    If f.tbGROUP_NAME.Text = "" Then
                        f.tbGROUP_NAME.Text = "Состав " & tag
                        f.gridResidents.ChooseRow(row(alfa), True)
                        f.gridResidents.ChooseRow(row(beta), True)
                    Else
                        f.gridResidents.ChooseRow(row(alfa), False)
                    End If
                    f.btnSave.PerformClick()
                End Sub)
                Run(main, "mnuGroups_Click")
                Dim register = DirectCast(main.GetMDIForm(MDI.MDIForm.Groups), MDI.IMDI)
                register.Add()
                ' The group's ID is only known after the save. It is looked up by the unique name,
                ' and Single fails if the name matched no row or two.
                group = CInt(Rows(db.ConnectionString(), "RESIDENTS_GROUP_SELECT_181").Rows.Cast(Of DataRow).Single(Function(r) CStr(r("GROUP_NAME")) = "Состав " & tag)("GROUP_ID"))
                ' The member IDs are sorted before comparing, so the order RESIDENTS_GROUPS_SELECT
                ' returns does not matter.
                Assert.Equal({alfa, beta}, members(group).OrderBy(Function(x) x).ToArray())
                Run(main, "mnuResidents_Click")
                ' The Клиенты register is opened before the edit. The assertions after it show the
                ' change reaching a list that is already open, and the main window's client list
                ' too.
                Dim clients = DirectCast(main.GetMDIForm(MDI.MDIForm.Residents), MDI.IMDI)
                register.Edit()
                Assert.Equal({beta}, members(group))
                Assert.Equal({beta}, clients.Table.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("RESIDENT_ID").Value)))
                Assert.Equal({beta}, CType(main.cmbResidents.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("RESIDENT_ID"))))
                ' From here on, confirmations are answered Yes, which the two deletes below ask
                ' for.
                answers.Yes = True
                ' Beta is the only client still listed in the Клиенты register, so it is the one
                ' deleted.
                clients.Delete()
                ' With its last member deleted, the group's RESIDENTS_COUNT in the register reads
                ' 0.
                Assert.Equal(0, CInt(register.Table.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("GROUP_ID").Value) = group).Cells("RESIDENTS_COUNT").Value))
                register.Delete()
            End Using
        Finally
            CloseMainWindow()
        End Try
        ' Both the group row and its member rows must be gone once the group is deleted.
        Assert.Empty(Rows(db.ConnectionString(), "RESIDENTS_GROUP_SELECT_181").Rows.Cast(Of DataRow).Where(Function(r) CInt(r("GROUP_ID")) = group))
        Assert.Empty(members(group))
    End Sub

    ' 3.8 Счета в Банках-нерезидентах: an account added from the list is edited from it; the new bank name is saved.
    <Fact>
    Public Sub ForeignAccounts_EditedAfterTheyAreAdded()
        Dim client = "ООО «Счёт за рубежом " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        ' As used here, Insert takes the procedure, then the name of the ID parameter whose value
        ' it returns, then name/value pairs.
        Dim resident = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", client, "@NAMER_FOR_LIST", client, "@TYPE", "U")
        Dim opened = 0
        Dim main = MainWindow()
        Try
            ' The new client is made current in the residents register before the accounts menu is
            ' run.
            FrmMDI_RESIDENTS.RefreshResidents(RowSelect.Down, resident)
            MDI.SelectDocument(MDI.MDIForm.Residents)
            ' The accounts list presses Add and then Edit, and each opens FrmZARUBEZH_SCHETD. The
            ' counter tells the two openings apart: the first fills in a new account, the second
            ' only renames the bank.
            Using answers = New ModalAnswers().
                Answer(Of FrmZARUBEZH_SCHET)(
                    Sub(f)
                        f.btnAdd.PerformClick()
                        f.btnEdit.PerformClick()
                    End Sub).
                Answer(Of FrmZARUBEZH_SCHETD)(
                    Sub(f)
                        opened += 1
                        If opened = 1 Then
                            f.tbNAMEB.Text = "Deutsche Bank AG"
                            ' FindStringExact picks country code 276 from the list.
                            f.cmbKODS.SelectedIndex = f.cmbKODS.FindStringExact("276")
                            f.tbSWIFT.Text = "DEUTDEFF"
                            f.tbN_SCHET.Text = "DE89370400440532013001"
                        Else
                            f.tbNAMEB.Text = "Commerzbank AG"
                        End If
                        f.btnSave.PerformClick()
                    End Sub)
                Run(main, "mnuZarubezhSchet_Click")
            End Using
        Finally
            CloseMainWindow()
        End Try
        ' Assert.Single shows that the Edit changed the account just added and did not add a
        ' second one.
        Dim saved = Assert.Single(Rows(db.ConnectionString(), "ZARUBEZH_SCHET_SELECT", "@RESIDENT_ID", resident).Rows)
        Assert.Equal("Commerzbank AG", saved("NAMEB").ToString())
    End Sub

    ' 3.10 Банки Контрагентов: the bank card's look-up in the SWIFT directory fills the bank's name and country from
    ' the code typed.
    <Fact>
    Public Sub CounterpartyBanks_TakeTheBankFromTheSwiftDirectory()
        Dim client = "ООО «СВИФТ " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Dim resident = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", client, "@NAMER_FOR_LIST", client, "@TYPE", "U")
        ' The partner is created directly in the database with country 840 and tied to the new
        ' client.
        Dim partner = Insert(db.ConnectionString(), "IN_PART_INSERT", "@PARTNER_ID", "@RESIDENT_ID", resident, "@NAMEP", "Partner Inc", "@KODS", "840")
        Dim main = MainWindow()
        Try
            FrmMDI_RESIDENTS.RefreshResidents(RowSelect.Down, resident)
            MDI.SelectDocument(MDI.MDIForm.Residents)
            Run(main, "mnuPartners_Click")
            ' Client and then partner are made current in their registers before the partner banks
            ' window is opened.
            FrmMDI_IN_PART.RefreshInPart(RowSelect.Down, partner, False)
            MDI.SelectDocument(MDI.MDIForm.InPart)
            Using answers = New ModalAnswers().
                Answer(Of FrmEDIT_IN_PART_BANKS)(
                    Sub(f)
                        ' The code is typed and the look-up button pressed; the FrmSWIFT answer
                        ' below just presses Select. The saved name, SWIFT and country then come
                        ' from the directory row, not from anything typed except the code.
                        f.tbSWIFT.Text = "CHASUS33"
                        f.tbnFindSWIFT.PerformClick()
                        f.btnSave.PerformClick()
                    End Sub).
                Answer(Of FrmSWIFT)(Sub(f) f.btnSelect.PerformClick())
                Run(main, "mnuPartnerBanks_Click")
                DirectCast(main.GetMDIForm(MDI.MDIForm.InPartBanks), MDI.IMDI).Add()
            End Using
        Finally
            CloseMainWindow()
        End Try
        Dim saved = Assert.Single(Rows(db.ConnectionString(), "IN_PART_BANKS_SELECT", "@PARTNER_ID", partner).Rows)
        Assert.Equal("JPMorgan Chase Bank, N.A.", saved("NAMEB").ToString())
        Assert.Equal("CHASUS33", saved("SWIFT").ToString())
        Assert.Equal("840", saved("KODS").ToString())
    End Sub

    ' 6.7 UK card, tab «172-У» → «Проверить»: a UK with a payment credited to the client is found compliant, one
    ' without is not.
    <Fact>
    Public Sub GasPaymentCheck_FollowsTheUksPayments()
        Using jobs As New DocumentJobs(db)
            Dim paid = Jobs06_UkMoreTests.Registered(jobs, "24040001/1481/0000/1/1")
            Dim unpaid = Jobs06_UkMoreTests.Registered(jobs, "24040002/1481/0000/1/1")
            ' One incoming payment (@DIRECTION "1") is tied by @PS_ID to the first UK only. That
            ' is the sole difference between the two UKs.
            jobs.Insert("OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", jobs.ResidentID, "@PS_ID", paid, "@DIRECTION", "1", "@KODOP", "10100",
                        "@D_REFER", New Date(2024, 3, 5), "@N_REFER", "17", "@VALK", "840", "@SUMK", 1000D)
            Dim frm = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            Dim results As New List(Of String)
            ' For each UK in turn, its row is made current by PS_ID and its card opened through
            ' Edit. The VBK section is switched to 172U and the check handler called. The last
            ' message shown is that UK's verdict, in the same order as {paid, unpaid}.
            For Each uk In {paid, unpaid}
                frm.Table.CurrentCell = frm.Table.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PS_ID").Value) = uk).Cells("PS_ID")
                jobs.Driving(Of FrmUK_Contract)(Sub() frm.Edit(),
                    Sub(card) Jobs06_UkMoreTests.OnCard(card, Sub()
                                                                  CType(Jobs06_UkMoreTests.Field(card, "cmbVBKSection"), ComboBox).SelectedValue = "172U"
                                                                  DocumentJobs.Handler(card, "btnU172Check_Click", card, EventArgs.Empty)
                                                              End Sub))
                results.Add(jobs.Messages.Last())
            Next
            Assert.Contains("ТРЕБОВАНИЯ СОБЛЮДЕНЫ.", results(0))
            Assert.Contains("ТРЕБОВАНИЯ НЕ СОБЛЮДЕНЫ.", results(1))
        End Using
    End Sub

    ' 4.2 «Закрыть/открыть для редактирования» in the register of third parties: the third party added from its card is
    ' closed, then opened again.
    <Fact>
    Public Sub ThirdParties_AreClosedAndOpenedAgain()
        Dim client = "ООО «Третье лицо " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        ' The third party's register works on the current client, so a fresh client is inserted
        ' and made current before the menu is run.
        Dim resident = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", client, "@NAMER_FOR_LIST", client, "@TYPE", "U")
        Dim states As New List(Of String)
        Dim main = MainWindow()
        Try
            FrmMDI_RESIDENTS.RefreshResidents(RowSelect.Down, resident)
            MDI.SelectDocument(MDI.MDIForm.Residents)
            Using answers = New ModalAnswers().Answer(Of FrmEDIT_THIRD_PARTY)(
                Sub(f)
                    f.tbNAME.Text = "Payer Ltd"
                    f.cmbKODS.SelectedIndex = f.cmbKODS.FindStringExact("156")
                    f.btnSave.PerformClick()
                End Sub)
                Run(main, "mnuThirdParty_Click")
                Dim register = DirectCast(main.GetMDIForm(MDI.MDIForm.ThirdParty), FrmMDI_THIRD_PARTY)
                register.Add()
                ' Lock is called twice on the same row. PR_CLOSE reads "*" after the first call
                ' and is empty after the second, so each call switches the state.
                For Each attempt In {1, 2}
                    ' The row is looked up by name again on each pass rather than kept from the
                    ' pass before.
                    register.Table.CurrentCell = register.Table.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("NAMET").Value) = "Payer Ltd").Cells("NAMET")
                    register.Lock()
                    states.Add(Assert.Single(Rows(db.ConnectionString(), "THIRD_PARTY_SELECT", "@RESIDENT_ID", resident).Rows)("PR_CLOSE").ToString())
                Next
            End Using
        Finally
            CloseMainWindow()
        End Try
        Assert.Equal({"*", ""}, states.ToArray())
    End Sub

End Class

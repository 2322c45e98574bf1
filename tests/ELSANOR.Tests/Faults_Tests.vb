' Faults seen by use (notes/verification.md section 3 and 2.5): each job run from its window as a user runs it, where
' the program's code or a stand-in written for it stopped it on good input.
Imports System.IO

<Collection("Database")>
Public Class Faults_Tests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>A client with its name only; the name the lists show is the database's.</summary>
    Private Function NewClient(prefix As String) As Tuple(Of Integer, String)
        Dim name = "ООО «" & prefix & " " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Return Tuple.Create(Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@TYPE", "U", "@NAMER", name), name)
    End Function

    ''' <summary>Makes the client current as the main window's «Клиент Банка» combo does; it must not be the list's first.</summary>
    Private Shared Sub Choose(main As FrmMainNew, client As Integer)
        main.cmbResidents.SelectedValue = client
        Run(main, "cmbResidents_SelectionChangeCommitted")
        Assert.True(main.cmbResidents.SelectedIndex > 0)
        Assert.Equal(client, MDI.CurrentID.RESIDENT_ID)
    End Sub

    ' 1.8 Файл → Выход answered «Да»: VK_Exit saves the settings and calls the platform's Exit, which closes the main
    ' window without asking again (the window's FormClosing cancels and asks: the program would leave only after a
    ' «Да» then a «Нет»). VK_Exit then ends the process (Environment.Exit), which a test cannot run.
    <Fact>
    Public Sub Exit_ConfirmedLeavesWithoutAskingAgain()
        Dim main = MainWindow()
        ShowMain(main)
        Try
            Using answers As New ModalAnswers()
                BCCAS.Current.Application.Exit()
                Application.DoEvents()
                Assert.Empty(answers.Texts)
            End Using
            Assert.True(main.IsDisposed)
        Finally
            If main.IsDisposed Then FFrmMain = Nothing Else CloseMainWindow()
        End Try
    End Sub

    ' 1.1 The client chosen is where the bank opens again: after a change of branch and back, and at the next start
    ' after leaving (SaveAndExit, as VK_Exit calls it).
    <Fact>
    Public Sub StartClient_KeptAcrossABranchChangeAndTheNextStart()
        NewClient("Начало")
        Dim before = NewClient("Начало").Item1
        Dim atExit = NewClient("Начало").Item1
        Dim main = MainWindow()
        Try
            ShowMain(main)
            Choose(main, before)
            Using answers = New ModalAnswers() With {.Yes = True}
                Run(main, "mnuBanks_Click")
                Run(main, "mnuBanks_Click")
            End Using
            Assert.Equal(1, BCCAS.Current.Bank.ID)
            Assert.Equal(before, MDI.CurrentID.RESIDENT_ID)
            Choose(main, atExit)
            SaveAndExit()
        Finally
            If BCCAS.Current.Bank.ID <> 1 Then
                Using answers = New ModalAnswers() With {.Yes = True}
                    BCCAS.Bank.ChangeFilial()
                End Using
            End If
            CloseMainWindow()
        End Try
        main = MainWindow()
        Try
            ShowMain(main)
            Assert.Equal(atExit, MDI.CurrentID.RESIDENT_ID)
        Finally
            BCCAS.Current.Inifile.Write("1_StartKlient", 0)
            BCCAS.Current.Inifile.Write("2_StartKlient", 0)
            CloseMainWindow()
        End Try
    End Sub

    ' 4.6 «Обновить информацию» keeps the client group and the client chosen in the main window current (the groups
    ' register closed, then opened on that group), its contract К-2 (typed in the contract card after К-1) current in «Контракты (договоры)», and
    ' К-2's UK chosen in the main window's «Учтённые контракты (договоры) и ПС» (its register closed).
    <Fact>
    Public Sub Refresh_KeepsTheChosenClient()
        Dim other = NewClient("Обновление").Item1
        Dim chosen = NewClient("Обновление").Item1
        Insert(db.ConnectionString(), "IN_PART_INSERT", "@PARTNER_ID", "@RESIDENT_ID", chosen, "@NAMEP", "Lieferant GmbH", "@KODS", "276", "@TYPE", "1")
        ' The two clients' group as the group editor (FrmEDIT_GROUP) saves it.
        Dim group = Insert(db.ConnectionString(), "RESIDENTS_GROUP_INSERT", "@GROUP_ID", "@UID", BCCAS.Current.User.UID, "@GROUP_NAME", "Обновление " & chosen,
                           "@GROUP_DESCRIPTION", DBNull.Value, "@GROUP_PUBLIC", 1, "@GROUP_CONTROL", 0, "@GROUP_RESIDENTS", 0)
        For Each client In {other, chosen}
            Rows(db.ConnectionString(), "RESIDENTS_GROUPS_INSERT", "@GROUP_ID", group, "@RESIDENT_ID", client)
        Next
        Dim main = MainWindow()
        Try
            ShowMain(main)
            main.cmbGroups.SelectedValue = group
            Run(main, "cmbGroups_SelectionChangeCommitted")
            Choose(main, chosen)
            Run(main, "mnuDogovor_Click")
            Dim contracts = DirectCast(main.GetMDIForm(MDI.MDIForm.Dogovor), FrmMDI_DOGOVOR)
            For Each number In {"К-1", "К-2"}
                Using answers = New ModalAnswers().Answer(Of FrmDOGOVOR_Contract)(
                    Sub(d)
                        d.cmbListInPartner.SelectedIndex = 0
                        d.tbN_KONTR.Text = number
                        d.tbD_KONTR.Text = "10.01.2024"
                        d.cmbKVALK.SelectedIndex = d.cmbKVALK.FindStringExact("840")
                        d.tbSUMK.Text = "1000"
                        d.tbD_END.Text = "31.12.2025"
                        d.btnSave.PerformClick()
                    End Sub)
                    contracts.Add(True)
                    Assert.True(answers.Texts.Count = 1 AndAlso answers.Texts(0).Contains("добавлен"), String.Join(" | ", answers.Texts))
                End Using
            Next
            Dim made = Rows(db.ConnectionString(), "DOGOVOR_SELECT_LAST_NPP", "@RESIDENT_ID", chosen).Rows.Cast(Of DataRow).ToDictionary(Function(r) CStr(r("N_KONTR")))
            Dim k2 = CInt(made("К-2")("DOG_ID"))
            ' A UK on each contract as the UK card FrmUK_Contract saves it, listed by a first «Обновить».
            Dim uks = {"К-1", "К-2"}.Select(Function(n, i) Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", chosen, "@NAMEB_OFORM", "АО «Банк»",
                "@D_PS", #12/1/2026#, "@N_PS", "2612000" & (i + 1) & "/1481/0000/1/1", "@DOG_ID", made(n)("DOG_ID"), "@DOG_NPP", made(n)("DOG_NPP"))).ToArray()
            Run(main, "toolActions_ItemClicked", main.toolActions, New ToolStripItemClickedEventArgs(main.btnRefresh))
            main.cmbUK.SelectedValue = uks(1)
            Run(main, "cmbUK_SelectionChangeCommitted")
            contracts.Table.SetCurrentRow(New BCCAS.Data.PrimaryKey From {{"DOG_ID", k2}})
            Assert.Equal(k2, MDI.CurrentID.DOG_ID)
            Run(main, "toolActions_ItemClicked", main.toolActions, New ToolStripItemClickedEventArgs(main.btnRefresh))
            Assert.Equal(group, CInt(main.cmbGroups.SelectedValue))
            Assert.Equal(chosen, MDI.CurrentID.RESIDENT_ID)
            Assert.Equal(k2, MDI.CurrentID.DOG_ID)
            Assert.Equal(uks(1), MDI.CurrentID.PS_ID)
            ' Клиенты Банка → Группы opens on the main window's group, and «Обновить» keeps it with the register open.
            Run(main, "mnuGroups_Click")
            Assert.Equal(group, MDI.CurrentID.GROUP_ID)
            Run(main, "toolActions_ItemClicked", main.toolActions, New ToolStripItemClickedEventArgs(main.btnRefresh))
            Assert.Equal(group, CInt(main.cmbGroups.SelectedValue))
            Assert.Equal(uks(1), MDI.CurrentID.PS_ID)
        Finally
            CloseMainWindow()
        End Try
    End Sub

    ' 12.1 Информер: a message whose status was never set reads as shown (the right-click offers to hide it), and
    ' «Сформировать файл MS Excel» writes the messages of the kind into a workbook.
    <Fact>
    Public Sub Informer_MessageWithoutStatusOffersToHideItAndGoesToExcel()
        Dim description = "Без статуса " & Guid.NewGuid().ToString("N").Substring(0, 6)
        ' Seeded as the database's own analysis finds it (no window enters it), with no status set.
        Rows(db.ConnectionString(), "VK_INFORMER_INSERT", "@INF_ID", 9000 + New Random().Next(999), "@RESIDENT_ID", NewClient("Информер").Item1, "@MSG_TYPE", 2,
             "@DESCRIPTION", description, "@DOC_TYPE", "PS")
        Dim offered As String = Nothing
        Dim before = Directory.GetFiles(Path.GetTempPath(), "Книга*.xlsx").ToList()
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers().Answer(Of FrmVK_INFORMER)(
                Sub(f)
                    Dim kind = f.gridVK_INFORM_MAIN.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("MAIN_DESCRIPTION").Value) = description)
                    f.gridVK_INFORM_MAIN.CurrentCell = kind.Cells("MAIN_DESCRIPTION")
                    f.gridVK_INFORM.CurrentCell = f.gridVK_INFORM.Rows(0).Cells("NAMER")
                    Run(f, "cntMnuVK_Informer_Opening", f.cntMnuVK_Informer, New ComponentModel.CancelEventArgs())
                    offered = f.MnuSetStatus.Text
                    Run(f, "btnOpenInExcel_Click")
                End Sub)
                Run(main, "mnuInfOpen_Click")
                Assert.True(answers.Texts.Count = 0, String.Join(" | ", answers.Texts))
            End Using
        Finally
            CloseMainWindow()
        End Try
        Assert.Equal("Не отображать информационное сообщение", offered)
        Dim written = Directory.GetFiles(Path.GetTempPath(), "Книга*.xlsx").Except(before).Where(
            Function(f)
                Using book As New ClosedXML.Excel.XLWorkbook(f)
                    Return book.Worksheet(1).CellsUsed().Any(Function(c) c.GetString() = description)
                End Using
            End Function).ToList()
        Assert.Single(written)
        File.Delete(written(0))
    End Sub

    ' 16.2 Mass change of UK information with no UK chosen: the user is told so and stays in the window.
    <Fact>
    Public Sub MassChange_WithNoUkChosenSaysSo()
        Dim client = NewClient("Без УК")
        Dim protocols = gPathProtokol
        Dim main = MainWindow()
        gPathProtokol = Path.GetTempPath()
        Try
            Using answers = New ModalAnswers()
                answers.Answer(Of FrmPereofAllPS)(
                    Sub(f)
                        f.rbPEREOF_OSN_p8_8.Checked = True
                        f.tbD_PS_MOD.Text = Format(gBaseDate, "dd.MM.yyyy")
                        f.tbD_END_NEW.Text = "31.12.2027"
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(client.Item2)
                        Run(f, "btnPereof_Click")
                    End Sub)
                Run(main, "mnuMassPereof_Click")
                Assert.True(answers.Texts.Count = 1 AndAlso answers.Texts(0).Contains("Не выбран ни один УК для внесения изменений."), String.Join(" | ", answers.Texts))
            End Using
        Finally
            gPathProtokol = protocols
            CloseMainWindow()
        End Try
    End Sub

    ' 16.23 «Распределение платежей» for a payment made without a contract (its client has one, so the list shows all
    ' the client's payments): the window of its distribution over PD opens on the payment. A client with no contract
    ' at all (the window asks for @DOG_ID -1) has its payments listed too.
    <Fact>
    Public Sub DistributePayment_WithoutAContractOpens()
        Dim alone = NewClient("Без контрактов")
        Dim alonePaid = Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", alone.Item1, "@DOG_ID", DBNull.Value, "@DIRECTION", "1", "@KODOP", "10100",
                               "@D_REFER", New Date(2026, 1, 20), "@VALK", "840", "@SUMK", 100D)
        Dim aloneListed As Integer() = Nothing
        Dim client = NewClient("Без контракта")
        Insert(db.ConnectionString(), "DOGOVOR_INSERT", "@DOG_ID", "@RESIDENT_ID", client.Item1, "@DOG_NPP", 1, "@VID_KONTR", "1",
               "@N_KONTR", "И-" & client.Item1, "@D_KONTR", New Date(2026, 1, 10))
        Dim paid = Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client.Item1, "@DIRECTION", "1", "@KODOP", "10100",
                          "@D_REFER", New Date(2026, 1, 20), "@VALK", "840", "@SUMK", 500D)
        Dim opened = False
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers()
                answers.Answer(Of FrmRaspOplata)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(alone.Item2)
                        aloneListed = f.gridOplata.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("OPL_ID").Value)).ToArray()
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(client.Item2)
                        f.gridOplata.CurrentCell = f.gridOplata.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("OPL_ID").Value) = paid).Cells("OPL_ID")
                        Run(f, "btnRaspPD_Click")
                    End Sub)
                answers.Answer(Of FrmRaspOplataSPR_CONFIRM)(Sub(f) opened = True)
                Run(main, "mnuRaspredOplata_Click")
                Assert.True(answers.Texts.Count = 0, String.Join(" | ", answers.Texts))
            End Using
        Finally
            CloseMainWindow()
        End Try
        Assert.True(opened)
        Assert.Equal({alonePaid}, aloneListed)
    End Sub

End Class

' Group 15 of notes/jobs.md: exchange with the client programme ВК УВЭД, through the main window's own menu handlers.
Imports System.IO

<Collection("Database")>
Public Class Jobs15_ClientExchangeTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ' 15.1 Обмен с ВК УВЭД → Передача информации Клиенту Банка: everything of the chosen client is written to one file
    ' for the client programme (data and schema, named after the bank and the client's INN), with its protocol.
    <Fact>
    Public Sub SendToClient_WritesTheExchangeFile()
        Dim inn = "77" & New Random().Next(10000000, 99999999)
        Dim id = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@TYPE", "U", "@NAMER", "ООО «Получатель»", "@NAMER_FOR_LIST", "ООО «Получатель»", "@INN", inn)
        Insert(db.ConnectionString(), "PS_INSERT", "@PS_ID", "@RESIDENT_ID", id, "@N_PS", "24010001/1481/0000/2/1")
        Insert(db.ConnectionString(), "PS_INSERT", "@PS_ID", "@RESIDENT_ID", id + 1000, "@N_PS", "24010002/1481/0000/2/1")
        Dim folder = Path.Combine(Path.GetTempPath(), "selnezo_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim main = MainWindow()
        Try
            ShowMain(main)
            Using answers = New ModalAnswers With {.Yes = True}
                answers.Answer(Of FrmSELNEZO_EXPORT)(
                    Sub(f)
                        f.cmbResidents.SelectedValue = id
                        f.tbPath.Text = folder & "/"
                        f.tbPathProtocol.Text = folder & "/"
                        f.btnSend.PerformClick()
                    End Sub)
                Run(main, "mnuExportToClient_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Файлы для передачи сформированы"))
            End Using
        Finally
            CloseMainWindow()
        End Try
        Try
            Dim sent = Directory.GetFiles(folder, "*_" & inn & "_*.obu").Single()
            Dim received As New DataSet()
            received.ReadXmlSchema(sent & ".s")
            received.ReadXml(sent)
            Assert.Equal(gBankRegNumber & inn, received.Namespace)
            Assert.Equal({"24010001/1481/0000/2/1"}, received.Tables("PS").Rows.Cast(Of DataRow).Select(Function(r) r("N_PS").ToString()).ToArray())
            Assert.Single(Directory.GetFiles(folder, "*.TXT"))
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

    ' 15.1 with a folder for the file that does not exist: the error is shown and the protocol, already begun, is
    ' closed with what it holds, its end line last.
    <Fact>
    Public Sub SendToClient_ToAMissingFolder_ClosesTheProtocol()
        Dim inn = "77" & New Random().Next(10000000, 99999999)
        Dim id = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@TYPE", "U", "@NAMER", "ООО «Нет каталога»", "@NAMER_FOR_LIST", "ООО «Нет каталога»", "@INN", inn)
        Insert(db.ConnectionString(), "PS_INSERT", "@PS_ID", "@RESIDENT_ID", id, "@N_PS", "24010005/1481/0000/2/1")
        Dim folder = Path.Combine(Path.GetTempPath(), "selnezo_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim main = MainWindow()
        Try
            ShowMain(main)
            Using answers = New ModalAnswers With {.Yes = True}
                answers.Answer(Of FrmSELNEZO_EXPORT)(
                    Sub(f)
                        f.cmbResidents.SelectedValue = id
                        f.tbPath.Text = Path.Combine(folder, "missing") & "/"
                        f.tbPathProtocol.Text = folder & "/"
                        f.btnSend.PerformClick()
                    End Sub)
                Run(main, "mnuExportToClient_Click")
                Assert.True(answers.Texts.Any(Function(t) t.Contains("Ошибка при передаче информации")), String.Join(" | ", answers.Texts))
            End Using
            Dim protocol = File.ReadAllText(Directory.GetFiles(folder, "*.TXT").Single(), System.Text.Encoding.Default)
            Assert.Contains("Конец передачи", protocol)
        Finally
            CloseMainWindow()
            Directory.Delete(folder, True)
        End Try
    End Sub

    ' 15.1 «Несколько файлов»: the chosen client's records are handed out in parts, each file its next part; with
    ' fewer records than a part holds, one file with all of them.
    <Fact>
    Public Sub SendToClient_ByPartsWritesTheRecordsOnce()
        Dim inn = "77" & New Random().Next(10000000, 99999999)
        Dim id = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@TYPE", "U", "@NAMER", "ООО «По частям»", "@NAMER_FOR_LIST", "ООО «По частям»", "@INN", inn)
        Insert(db.ConnectionString(), "PS_INSERT", "@PS_ID", "@RESIDENT_ID", id, "@N_PS", "24010003/1481/0000/2/1")
        Insert(db.ConnectionString(), "PS_INSERT", "@PS_ID", "@RESIDENT_ID", id, "@N_PS", "24010004/1481/0000/2/1")
        Dim folder = Path.Combine(Path.GetTempPath(), "selnezo_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim main = MainWindow()
        Try
            ShowMain(main)
            Using answers = New ModalAnswers With {.Yes = True}
                answers.Answer(Of FrmSELNEZO_EXPORT)(
                    Sub(f)
                        f.cmbResidents.SelectedValue = id
                        f.cmbByPart.SelectedIndex = 1
                        f.tbPath.Text = folder & "/"
                        f.tbPathProtocol.Text = folder & "/"
                        f.btnSend.PerformClick()
                    End Sub)
                Run(main, "mnuExportToClient_Click")
                Assert.True(answers.Texts.Any(Function(t) t.Contains("Файлы для передачи сформированы")), String.Join(" | ", answers.Texts))
            End Using
        Finally
            CloseMainWindow()
        End Try
        Try
            Dim sent = Directory.GetFiles(folder, "*_" & inn & "_*.obu").Single()
            Dim received As New DataSet()
            received.ReadXmlSchema(sent & ".s")
            received.ReadXml(sent)
            Assert.Equal({"24010003/1481/0000/2/1", "24010004/1481/0000/2/1"}, received.Tables("PS").Rows.Cast(Of DataRow).Select(Function(r) r("N_PS").ToString()).ToArray())
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

    ' 15.2 Обмен с ВК УВЭД → Приём информации от Клиента Банка: the client programme's file (data and schema, the bank's
    ' register number and the client's INN as its namespace) is read, its client found by the INN and its documents
    ' counted for loading; loaded, each UK in it is the client's UK of its number, whatever id the client programme gave
    ' it (PS_LOAD_SELNEZO), and each UK's change (U_PS_MOD, PS_MOD_LOAD_SELNEZO) is kept among that UK's changes, as its
    ' card lists them; each row of a PD or currency operations certificate (SPR_CONFIRM_LOAD_SELNEZO, SPR_VAL_OPR_LOAD_SELNEZO)
    ' is kept as the client's own PD or operation under the UK it names, in a certificate of the bank's numbering, with the
    ' client programme's certificate id and row. A UK number the client does not hold is not taken.
    ' What is received is stamped with its load date: blue («загруженные и неавторизованные») in the registers until it is
    ' authorised, and found by the search's «Дата загрузки».
    <Fact>
    Public Sub ReceiveFromClient_ReadsTheClientsFile()
        Dim inn = "77" & New Random().Next(10000000, 99999999)
        Dim client = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@TYPE", "U", "@NAMER", "ООО «Участник ВЭД»", "@NAMER_FOR_LIST", "ООО «Участник ВЭД»", "@INN", inn)
        ' Its UKs (of the kind the number's 20th digit names), each on a contract of its own, as the contract and UK cards save them.
        Dim contract, credit As Integer
        Dim nContract = (New Random().Next(10000000, 99999999)).ToString() & "/1000/0000/1/1", nCredit = (New Random().Next(10000000, 99999999)).ToString() & "/1000/0000/5/1"
        For Each u In {(nContract, "1"), (nCredit, "5")}
            Dim dog = Rows(db.ConnectionString(), "DOGOVOR_INSERT", "@RESIDENT_ID", client, "@VID_KONTR", u.Item2, "@N_KONTR", "К-" & u.Item1.Substring(0, 8), "@D_KONTR", New Date(2024, 1, 15),
                           "@KVALK", "840", "@SUMK", 1000D, "@D_END", New Date(2026, 12, 31), "@UID", BCCAS.Current.User.UID, "@DOG_ID_ORIGINAL", 0, "@DOG_ID", 0, "@DOG_NPP", 0, "@RC", 0).Rows(0)
            Dim ps = Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@NAMEB_OFORM", "АО «Банк»", "@D_PS", New Date(2024, 2, 1), "@N_PS", u.Item1,
                            "@NAMER", "ООО «Участник ВЭД»", "@DOG_ID", dog("DOG_ID"), "@DOG_NPP", dog("DOG_NPP"))
            If u.Item2 = "1" Then contract = ps Else credit = ps
        Next
        Dim main = MainWindow()
        Dim xml = Path.Combine(Path.GetTempPath(), "client_" & Guid.NewGuid().ToString("N") & ".oub")
        Dim sent As New DataSet("SELNEZO") With {.Namespace = gBankRegNumber & inn}
        Dim uk = sent.Tables.Add("U_PS")
        uk.Columns.Add("SELECT_FLAG", GetType(Boolean))
        uk.Columns.Add("PS_ID", GetType(Integer))
        uk.Columns.Add("N_PS")
        ' The client programme's own ids of its UKs; the third a UK the bank does not hold.
        uk.Rows.Add(False, 201, nContract)
        uk.Rows.Add(False, 202, nCredit)
        uk.Rows.Add(False, 203, "26129999/1481/0000/2/1")
        Dim changes = sent.Tables.Add("U_PS_MOD")
        ' Its dates as the load reads them (Load_PS_MOD): text, year-month-day.
        For Each c In {"PS__N_PS", "N_PS_MOD", "D_PS_MOD", "N_DOC_PEREOF", "PRIZ_PEREOF", "D_SIGN_PEREOF", "D_PRED_PEREOF", "D_END_PREV", "PS__UNI_ID", "UNI_ID", "PRIZ_D_SIGN_EQ_D_BEGIN", "PRIM", "TIP_XML"}
            changes.Columns.Add(c)
        Next
        changes.Rows.Add(nContract, "1", "2024-03-15", "ДС-1", "1")
        changes.Rows.Add(nCredit, "1", "2024-03-18", "ДС-7", "1")
        ' The certificates as the window lists them (*_ALL: one row a certificate) and their rows (U_SPR_CONFIRM, U_SPR_VAL_OPR,
        ' as DSetSELNEZO declares them, the PD's D_DOC and the operation's D_SPR dates, which their authorisation reads): PD
        ' certificate 11 of two rows, 12 under the UK not held, 13 with no UK number, operations certificate 21.
        For Each c In {"U_SPR_CONFIRM_ALL:SELECT_FLAG,PS_ID,SPR_ID,PS__N_PS,NPP_COUNT", "U_SPR_CONFIRM:SELECT_FLAG,PS_ID,SPR_ID,NPP,N_GTD,PS__N_PS,D_DOC,PRIZ_138",
                       "U_SPR_VAL_OPR_ALL:SELECT_FLAG,SPR_ID,NPP_COUNT", "U_SPR_VAL_OPR:SELECT_FLAG,SPR_ID,NPP,N_UVED,KODOP,SUMP,PS__N_PS,D_SPR"}
            Dim table = sent.Tables.Add(c.Split(":"c)(0))
            For Each col In c.Split(":"c)(1).Split(","c)
                table.Columns.Add(col, If(col = "SELECT_FLAG", GetType(Boolean), If(col = "SUMP", GetType(Decimal), If(col.StartsWith("D_"), GetType(Date), GetType(String)))))
            Next
        Next
        sent.Tables("U_SPR_CONFIRM_ALL").Rows.Add(False, "201", "11", nContract, "2")
        sent.Tables("U_SPR_CONFIRM_ALL").Rows.Add(False, "203", "12", "26129999/1481/0000/2/1", "1")
        sent.Tables("U_SPR_CONFIRM_ALL").Rows.Add(False, "", "13", "", "1")
        sent.Tables("U_SPR_CONFIRM").Rows.Add(False, "201", "11", "1", "10702010/010124/0000001", nContract, #1/10/2024#, "2")
        sent.Tables("U_SPR_CONFIRM").Rows.Add(False, "201", "11", "2", "10702010/010124/0000003", nContract, #1/10/2024#, "2")
        sent.Tables("U_SPR_CONFIRM").Rows.Add(False, "203", "12", "1", "10702010/010124/0000002", "26129999/1481/0000/2/1", #1/10/2024#, "2")
        sent.Tables("U_SPR_CONFIRM").Rows.Add(False, "", "13", "1", "10702010/010124/0000004", "", #1/10/2024#, "2")
        sent.Tables("U_SPR_VAL_OPR_ALL").Rows.Add(False, "21", "1")
        sent.Tables("U_SPR_VAL_OPR").Rows.Add(False, "21", "1", "5", "10100", 150.5D, nCredit, #3/20/2024#)
        sent.WriteXml(xml)
        sent.WriteXmlSchema(xml & ".s")
        Dim counts As String = Nothing, name As String = Nothing, canLoad As Boolean, protocol As String = Nothing, operations As String() = Nothing, certificates As String() = Nothing
        Dim protocols = gPathProtokol, notepads = Running("notepad.exe")
        gPathProtokol = Path.GetTempPath()
        Try
            Using answers = New ModalAnswers().Answer(Of FrmSELNEZO_IMPORT)(
                Sub(f)
                    f.tbNameXmlFile.Text = xml
                    Run(f, "CheckXmlFile")
                    counts = f.TxtCount_PS.Text & "/" & f.TxtCount_SPR_CONFIRM.Text
                    name = f.cmbNameR.Text
                    canLoad = f.btnLoad.Enabled
                    f.chkLoad.Checked = True
                    f.ChkPS.Checked = True
                    f.ChkSPR_CONFIRM.Checked = True
                    f.ChkSPR_VAL_OPR.Checked = True
                    Run(f, "btnLoad_Click", f, EventArgs.Empty)
                End Sub)
                Run(main, "mnuImportFromClient_Click")
                Assert.Contains("Действия по приёму информации из XML-файла завершены.", Assert.Single(answers.Texts))
            End Using
            ' The protocol the program opens in notepad: notepad closed, the protocol read and deleted.
            Dim opened = Started("notepad.exe", notepads).Last()
            protocol = File.ReadAllText(opened, Text.Encoding.Default)
            File.Delete(opened)
            ' The client's currency operations («Валютные операции» of the main window, the client current).
            ShowMain(main)
            FrmMDI_RESIDENTS.RefreshResidents(BCCAS.Data.RowSelect.Down, client)
            MDI.SelectDocument(MDI.MDIForm.Residents)
            ' The UKs received in the UK register: blue (loaded, not authorised) until «Авторизовать» (4.3) on the toolbar, then black.
            Run(main, "mnuUK_Click")
            Dim ukList = DirectCast(main.GetMDIForm(MDI.MDIForm.UK), FrmMDI_UK)
            Dim colours = Function() {contract, credit}.Select(Function(ps) ukList.GridUK.GetRowColor(ukList.GridUK.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PS_ID").Value) = ps).Index)).ToArray()
            Assert.Equal({Color.Blue, Color.Blue}, colours())
            ukList.Table.SetCurrentRow(New BCCAS.Data.PrimaryKey From {{"PS_ID", contract}})
            MDI.SelectDocument(MDI.MDIForm.UK)
            Run(main, "toolActions_ItemClicked", main.toolActions, New ToolStripItemClickedEventArgs(main.btnAuthorization))
            Assert.Equal({Color.Black, Color.Blue}, colours())
            Run(main, "mnuVO_Click")
            operations = DirectCast(main.GetMDIForm(MDI.MDIForm.VO), FrmMDI_VO).Table.Rows.Cast(Of DataGridViewRow).
                Select(Function(r) String.Join(" ", {"N_UVED", "KODOP", "SUMP", "N_PS"}.Select(Function(c) Convert.ToString(r.Cells(c).Value)))).ToArray()
            ' Received, it reads loaded and not authorised: blue.
            Assert.Equal(Color.Blue, DirectCast(main.GetMDIForm(MDI.MDIForm.VO), FrmMDI_VO).GridVO.GetRowColor(0))
            ' «Справки о валютных операциях»: certificate 21 received blue as the bank's 1, its operation (the client programme's
            ' certificate 21, row 1) offered «Авторизовать документ»; authorised, both black.
            Run(main, "mnuSprValOpr_Click")
            Dim svo = DirectCast(main.GetMDIForm(MDI.MDIForm.SVO), FrmMDI_SVO)
            Assert.Equal({"1"}, svo.GridSVO.Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells("SPR_ID").Value)).ToArray())
            Assert.Equal({"21 1"}, svo.GridVO.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("SPR_ID_SELNEZO").Value & " " & r.Cells("NPP_SELNEZO").Value).ToArray())
            Assert.Equal(Color.Blue, svo.GridSVO.GetRowColor(0))
            Run(svo, "VOContextMenu_Opening", svo.VOContextMenu, New ComponentModel.CancelEventArgs())
            Assert.True(svo.VOMenuAuthorisation.Available AndAlso svo.VOMenuAuthorisation.Text = "Авторизовать документ", svo.VOMenuAuthorisation.Text)
            Run(svo, "VOContextMenu_ItemClicked", svo.VOContextMenu, New ToolStripItemClickedEventArgs(svo.VOMenuAuthorisation))
            Assert.Equal({Color.Black, Color.Black}, {svo.GridSVO.GetRowColor(0), svo.GridVO.GetRowColor(0)})
            ' The client's PD certificates («Справки о подтверждающих документах»).
            Run(main, "mnuSprConfirm_Click")
            certificates = DirectCast(main.GetMDIForm(MDI.MDIForm.SPD), FrmMDI_SPD).GridSPD.Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells("SPR_ID").Value)).ToArray()
            ' Received, certificate 11 and its PD read loaded and not authorised (blue) in the SPD and PD registers; each PD row
            ' offers «Авторизовать документ» and, authorised from it as the user clicks it, reads black, and so does the certificate.
            Dim spd = DirectCast(main.GetMDIForm(MDI.MDIForm.SPD), FrmMDI_SPD)
            Assert.Equal(Color.Blue, spd.GridSPD.GetRowColor(0))
            Run(main, "mnuPD_Click")
            Dim pd = DirectCast(main.GetMDIForm(MDI.MDIForm.PD), FrmMDI_PD).Table
            Assert.Equal({Color.Blue, Color.Blue}, pd.Rows.Cast(Of DataGridViewRow).Where(Function(r) CInt(r.Cells("RESIDENT_ID").Value) = client).Select(Function(r) pd.GetRowColor(r.Index)))
            ' The toolbar's «Изменить» on the first opens its card with its fields and its certificate's (the bank's 1), «Дата загрузки» today,
            ' «Авторизовать» offered and the client programme's certificate 11 and row 1 («Информация о документе в ВК УВЭД»).
            pd.CurrentCell = pd.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("RESIDENT_ID").Value) = client AndAlso Convert.ToString(r.Cells("N_GTD").Value) = "10702010/010124/0000001").Cells("N_GTD")
            MDI.SelectDocument(MDI.MDIForm.PD)
            Dim pdCard As String = Nothing
            Using answers = New ModalAnswers().Answer(Of FrmPDD)(Sub(d) pdCard = String.Join(" | ", d.Text, d.cmbNumberSpravki.Text, d.tbNPP_First.Text, d.tbNPP_Last.Text, d.tbNPP.Text, d.tbN_GTD.Text, d.tbD_DOC.Text, Left(d.tbD_LOAD.Text, 10), d.BtnAutor.Text, d.BtnAutor.Enabled, d.tbSPR_ID_SELNEZO.Text, d.tbNPP_SELNEZO.Text))
                Run(main, "toolActions_ItemClicked", main.toolActions, New ToolStripItemClickedEventArgs(main.btnEdit))
                Assert.Empty(answers.Texts)
            End Using
            Assert.Equal(String.Join(" | ", "Редактирование подтверждающего документа", "1", "1", "2", "1", "10702010/010124/0000001", "10.01.2024", Today.ToString("dd.MM.yyyy"), "Авторизовать", True, "11", "1"), pdCard)
            Run(main, "mnuSprConfirm_Click")
            For i = 0 To spd.GridPD.RowCount - 1
                spd.GridPD.CurrentCell = spd.GridPD.Rows(i).Cells("N_GTD")
                Run(spd, "PDContextMenu_Opening", spd.PDContextMenu, New ComponentModel.CancelEventArgs())
                Assert.True(spd.PDMenuAuthorisation.Available AndAlso spd.PDMenuAuthorisation.Text = "Авторизовать документ")
                Run(spd, "PDContextMenu_ItemClicked", spd.PDContextMenu, New ToolStripItemClickedEventArgs(spd.PDMenuAuthorisation))
                Assert.Equal(Color.Black, spd.GridPD.GetRowColor(i))
            Next
            Assert.Equal(Color.Black, spd.GridSPD.GetRowColor(0))
            ' 1.3 Файл → Поиск документов, the client's PD by «Дата загрузки»: today the PD received, the day before none.
            Using answers As New ModalAnswers()
                Run(main, "mnuFind_Click")
                Dim search = FFrmSearch
                search.tabGlobalSearch.SelectedTab = search.tabPD
                search.cmbResidents.SelectedValue = client
                For Each day In {Today, Today.AddDays(-1)}
                    search.tbPD_D_LOAD.Text = day.ToString("dd.MM.yyyy")
                    search.btnFindPD.PerformClick()
                    Assert.Equal(If(day = Today, {"10702010/010124/0000001", "10702010/010124/0000003"}, New String() {}), search.GridPD.Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells("N_GTD").Value)).ToArray())
                Next
                search.Close()
            End Using
        Finally
            CloseMainWindow()
            gPathProtokol = protocols
            File.Delete(xml)
            File.Delete(xml & ".s")
        End Try
        Assert.Equal("3/3", counts)
        Assert.Equal("ООО «Участник ВЭД»", name)
        Assert.True(canLoad)
        ' The protocol: the UK and the PD of a UK number the client does not hold, and the PD of none, not taken; nor kept.
        Assert.Contains("УК № 26129999/1481/0000/2/1 - не принят (код ", protocol)
        Assert.Contains("Справка о ПД ID 12 - не принята (код ", protocol)
        Assert.Contains("Справка о ПД ID 13 - не принята (код 10)", protocol)
        Assert.Equal({"1"}, certificates)
        ' The currency operation received (its number, code and sum), under its UK.
        Assert.Equal({"5 10100 150,5 " & nCredit}, operations)
        ' The UK cards' «Сведения о внесении изменений»: the change received, with its number, date and document.
        For Each seen In {(CType(New FrmUK_Contract(Action.Edit, client, contract), Form), "1 15.03.2024 ДС-1 1"), (New FrmUK_Credit(Action.Edit, client, credit), "1 18.03.2024 ДС-7 1")}
            Using card = seen.Item1
                Assert.Equal({seen.Item2}, CType(Jobs06_UkMoreTests.Field(card, "gridPereof"), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", {"N_PS_MOD", "D_PS_MOD", "N_DOC_PEREOF", "PRIZ_PEREOF"}.Select(Function(c) r.Cells(c).FormattedValue))).ToArray())
            End Using
        Next
        ' The contract UK card's section III (its PD): each row of the certificate received under it, a PD of its own.
        Dim listed As String() = Nothing
        Using answers = New ModalAnswers().Answer(Of FrmUK_Contract)(
                Sub(f)
                    CType(Jobs06_UkMoreTests.Field(f, "cmbVBKSection"), ComboBox).SelectedValue = "R3"
                    listed = CType(Jobs06_UkMoreTests.Field(f, "gridPD"), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells("N_GTD").Value)).ToArray()
                    f.Close()
                End Sub), card = New FrmUK_Contract(Action.Edit, client, contract)
            card.ShowDialog()
        End Using
        Assert.Equal({"10702010/010124/0000001", "10702010/010124/0000003"}, listed)
    End Sub

    ' 15.2 with «Справки о ПВРФ» alone: ticked, each certificate of receipts of RF currency in the file (U_SPR_RUB_ALL, its
    ' rows U_SPR_RUB) is received as the other certificates are, each row kept as the client's; its list shown and a
    ' certificate marked there, «текущий список» receives that one.
    <Fact>
    Public Sub ReceiveFromClient_TakesTheRubCertificates()
        Dim inn = "77" & New Random().Next(10000000, 99999999)
        Dim client = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@TYPE", "U", "@NAMER", "ООО «Участник ВЭД»", "@NAMER_FOR_LIST", "ООО «Участник ВЭД»", "@INN", inn)
        Dim main = MainWindow()
        Dim xml = Path.Combine(Path.GetTempPath(), "client_" & Guid.NewGuid().ToString("N") & ".oub")
        Dim sent As New DataSet("SELNEZO") With {.Namespace = gBankRegNumber & inn}
        For Each c In {"U_SPR_RUB_ALL:SELECT_FLAG,SPR_ID,NPP_COUNT", "U_SPR_RUB:SELECT_FLAG,SPR_ID,NPP,KODOP,SUM_RUB"}
            Dim table = sent.Tables.Add(c.Split(":"c)(0))
            For Each col In c.Split(":"c)(1).Split(","c)
                table.Columns.Add(col, If(col = "SELECT_FLAG", GetType(Boolean), If(col = "SUM_RUB", GetType(Decimal), GetType(String))))
            Next
        Next
        sent.Tables("U_SPR_RUB_ALL").Rows.Add(False, "31", "1")
        sent.Tables("U_SPR_RUB_ALL").Rows.Add(False, "32", "1")
        sent.Tables("U_SPR_RUB").Rows.Add(False, "31", "1", "10100", 1500D)
        sent.Tables("U_SPR_RUB").Rows.Add(False, "32", "1", "10100", 700D)
        sent.WriteXml(xml)
        sent.WriteXmlSchema(xml & ".s")
        Dim protocols = gPathProtokol, taken As New List(Of String)
        gPathProtokol = Path.GetTempPath()
        Try
            Using answers = New ModalAnswers().Answer(Of FrmSELNEZO_IMPORT)(
                Sub(f)
                    f.tbNameXmlFile.Text = xml
                    Run(f, "CheckXmlFile")
                    f.chkLoad.Checked = True
                    f.ChkSPR_RUB.Checked = True
                    For Each current In {False, True}
                        If current Then
                            Run(f, "btnShowSPR_RUB_Click", f, EventArgs.Empty)
                            f.GridDoc.Item(1, 0) = True
                            f.RadioBtn_AllSelected.Checked = True
                        End If
                        ' The protocol the program opens in notepad: notepad closed, its certificates' lines read, deleted.
                        Dim notepads = Running("notepad.exe")
                        Run(f, "btnLoad_Click", f, EventArgs.Empty)
                        Dim opened = Started("notepad.exe", notepads).Last()
                        taken.Add(String.Join(" ", File.ReadAllLines(opened, Text.Encoding.Default).Where(Function(l) l.StartsWith("Справка о ПВРФ"))))
                        File.Delete(opened)
                    Next
                End Sub)
                Run(main, "mnuImportFromClient_Click")
                Assert.Equal(2, answers.Texts.Where(Function(t) t.Contains("завершены")).Count())
            End Using
        Finally
            CloseMainWindow()
            gPathProtokol = protocols
            File.Delete(xml)
            File.Delete(xml & ".s")
        End Try
        Assert.Equal({"Справка о ПВРФ ID 31 - принята Справка о ПВРФ ID 32 - принята", "Справка о ПВРФ ID 32 - принята"}, taken)
        Assert.Equal(3, Rows(db.ConnectionString(), "SPR_RUB_SELECT_308P", "@RESIDENT_ID", client).Rows.Count)
    End Sub

    ' 15.3 Обмен с ВК УВЭД → Что такое ВК УВЭД ?: the description beside the programme is handed to the system's
    ' viewer (here no program opens .doc files, so the «Открыть с помощью» choice follows); without it the user is
    ' told which file is missing.
    <Fact>
    Public Sub WhatIsVkUved_OpensTheDescription()
        Dim description = Path.Combine(BCCAS.Configuration.StartupPath, "VK_UVED.doc")
        Dim main = MainWindow()
        Try
            File.WriteAllText(description, "ВК УВЭД")
            Using answers As New ModalAnswers()
                Run(main, "mnuAboutVK_UVED_Click")
                Assert.Contains(answers.Texts, Function(t) t.StartsWith("Открыть с помощью"))
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("не найден"))
            End Using
            File.Delete(description)
            Using answers As New ModalAnswers()
                Run(main, "mnuAboutVK_UVED_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("VK_UVED.doc не найден."))
            End Using
        Finally
            File.Delete(description)
            CloseMainWindow()
        End Try
    End Sub

End Class

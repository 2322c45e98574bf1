' Groups 13, 14, 15 of notes/jobs.md: exchange with the Bank of Russia, with FTS/FNS and with the client programme
' ВК УВЭД, through the main window's own menu handlers and the forms they open.
Imports System.IO

<Collection("Database")>
Public Class Jobs13_ExchangeTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ' 13.20 Журнал регистрации ВБК, переданных в ЦБ РФ: the sent VBK of this month are listed with the user who sent them
    ' (13.18's journal likewise), and an entry is deleted.
    <Fact>
    Public Sub VbkSentLog_ListsAndDeletes()
        ReadBCCASSET()
        Dim nPs = "LOG" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim id = Insert(db.ConnectionString(), "SEND_LOG_VBK_4212U_INSERT", "@ID", "@REPORT_TYPE", 2, "@VBK_TYPE", 0,
                        "@YEAR", Common.gBaseDate.Year, "@MONTH", Common.gBaseDate.Month, "@DEKADE", 1, "@N_PS", nPs, "@UID", BCCAS.Current.User.UID)
        Dim listed As New List(Of String)
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of FrmSendCB_LOG)(
            Sub(f)
                For Each r As DataGridViewRow In f.gridLOG.Rows
                    listed.Add(CStr(r.Cells("N_PS").FormattedValue) & "|" & CStr(r.Cells("UID_NAME").FormattedValue))
                Next
                f.gridLOG.CurrentCell = f.gridLOG.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("N_PS").FormattedValue) = nPs).Cells("N_PS")
                Run(f, "mnuDeleteFromLog_Click")
            End Sub)
            answers.Yes = True
            Try
                Run(main, "mnuVBKLOG_s8A_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.Contains(answers.Texts, Function(t) t.Contains("Информация из журнала регистрации переданных ВБК удалена."))
        End Using
        Assert.Contains(nPs & "|Пользователь", listed)
        Assert.DoesNotContain(Rows(db.ConnectionString(), "SEND_LOG_VBK_4212U_SELECT").Rows.Cast(Of DataRow), Function(r) CInt(r("ID")) = id)
    End Sub


    ' 14.5 Список сформированных квитанций о принятии (непринятии) ЭС: the receipts of the DT messages received (14.1) are
    ' listed with the archive whose file list holds them (its status as the archive journal names it), the time their
    ' message was loaded and a mark of the file kept; «Квитанции, не включенные в архивный файл» and a load period narrow
    ' the list; the chosen receipts are unloaded to files, byte for byte as received, with a protocol.
    <Fact>
    Public Sub FtsReceiptList_UnloadsTheChosenReceipts()
        ReadBCCASSET()
        Dim folder = Function(prefix As String) Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), prefix & Guid.NewGuid().ToString("N"))).FullName
        Dim esDir = folder("esdt_"), kvitDir = folder("kvit_"), protocols = folder("prot_"), outDir = Path.Combine(Path.GetTempPath(), "kvit_" & Guid.NewGuid().ToString("N"))
        ' Two ES of another bank's DT, received by Приём ЭС (14.1, FrmGTD_ES): each has its receipt written and stored.
        Dim nEs = (Date.Now.Ticks Mod 1000000000L) * 10 + 5
        Dim messages = {Jobs14_FtsTests.GtdEs(esDir, nEs, "2000", "", ""), Jobs14_FtsTests.GtdEs(esDir, nEs + 1, "2000", "", "")}
        Dim main = MainWindow()
        Dim kept = {Common.gPathFromFTS_1459PP_EM, Common.gPathToFTS_1459PP_KVIT, Common.gPathProtokol}
        Common.gPathFromFTS_1459PP_EM = esDir
        Common.gPathToFTS_1459PP_KVIT = kvitDir
        Common.gPathProtokol = folder("prot_")
        Dim shown = Function(f As FrmGTD_KVIT_UNLOAD, receipts As String()) f.gridES.Rows.Cast(Of DataGridViewRow).Where(Function(r) receipts.Contains(CStr(r.Cells("KVIT_FILENAME").FormattedValue))).
                        Select(Function(r) String.Join("|", {"KVIT_FILENAME", "ARJFILENAME", "DATE_F", "STATUS_CHECK", "KVIT", "D_LOAD_FROM_FTS"}.Select(Function(c) CStr(r.Cells(c).FormattedValue)))).ToArray()
        Dim listed As String() = Nothing, notInArchive As String() = Nothing, lastYear As String() = Nothing
        Try
            Using answers = New ModalAnswers().Answer(Of FrmGTD_ES)(
                Sub(f)
                    f.GridDoc.ChooseAllRows(True)
                    f.btnSaveES.PerformClick()
                End Sub)
                answers.Yes = True
                Run(main, "MnuGTD_ES_Click")
            End Using
            Dim receipts = messages.Select(Function(m) CStr(Rows(db.ConnectionString(), "GTD_ARJ_FTS_DETAILS_SELECT", "@NFILE_ESDT", m).Rows(0)("KVIT_FILENAME"))).ToArray()
            ' The first receipt is in an archive made of it (14.2), its status not yet set.
            Dim arj = "KESDT_1000_0000_20240105_" & (nEs Mod 1000).ToString("000") & ".arj"
            Dim archive = Insert(db.ConnectionString(), "GTD_ARJ_BANK_INSERT", "@GTD_ARJ_BANK_ID", "@ARJFILENAME", arj, "@NUM_F", 1, "@DATE_F", #1/5/2024#)
            Insert(db.ConnectionString(), "GTD_ARJ_BANK_DETAILS_INSERT", "@RC", "@GTD_ARJ_BANK_ID", archive, "@FILENAME", receipts(0))
            Common.gPathProtokol = protocols
            ' The folder already holds a longer file of the first receipt's name (an earlier unload's): it is replaced whole.
            Directory.CreateDirectory(outDir)
            File.WriteAllBytes(Path.Combine(outDir, receipts(0)), Enumerable.Repeat(CByte(AscW("x"c)), File.ReadAllBytes(Path.Combine(kvitDir, receipts(0))).Length + 100).ToArray())
            Using answers = New ModalAnswers().Answer(Of FrmGTD_KVIT_UNLOAD)(
                Sub(f)
                    f.btnFiltr.PerformClick()
                    listed = shown(f, receipts)
                    f.chkNoARJ.Checked = True
                    f.btnFiltr.PerformClick()
                    notInArchive = shown(f, receipts)
                    f.chkNoARJ.Checked = False
                    f.tbD_LOAD_FROM_FTS_C.Text = "01.01." & (Date.Today.Year - 1)
                    f.tbD_LOAD_FROM_FTS_PO.Text = "31.12." & (Date.Today.Year - 1)
                    f.btnFiltr.PerformClick()
                    lastYear = shown(f, receipts)
                    f.tbD_LOAD_FROM_FTS_C.Text = ""
                    f.tbD_LOAD_FROM_FTS_PO.Text = ""
                    f.btnFiltr.PerformClick()
                    f.tbPathToKVIT.Text = outDir
                    f.gridES.ChooseAllRows(True)
                    f.btnRun.PerformClick()
                End Sub)
                answers.Yes = True
                Run(main, "MnuGTD_KVIT_UNLOAD_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Выгрузка квитанций успешно выполнена."))
            End Using
            Dim today = Date.Today.ToString("dd.MM.yyyy")
            Assert.Equal({receipts(0) & "|" & arj & "|05.01.2024|Отправлен|*|" & today, receipts(1) & "||||*|" & today}, listed)
            Assert.Equal({listed(1)}, notInArchive)
            Assert.Empty(lastYear)
            For Each name In receipts
                Assert.Equal(File.ReadAllBytes(Path.Combine(kvitDir, name)), File.ReadAllBytes(Path.Combine(outDir, name)))
            Next
            Dim protocol = Directory.GetFiles(protocols).Single()
            Assert.Contains(receipts(1), File.ReadAllText(protocol, Text.Encoding.Default))
        Finally
            CloseMainWindow()
            Common.gPathFromFTS_1459PP_EM = kept(0)
            Common.gPathToFTS_1459PP_KVIT = kept(1)
            Common.gPathProtokol = kept(2)
        End Try
    End Sub


    ' 14.8 347-П: Список сформированных квитанций о принятии (непринятии) ЭС: a receipt is listed with the archive that holds
    ' it and that archive's status, by which «Статус архивного файла» narrows the list; the chosen receipts are unloaded to
    ' files, with a protocol.
    <Fact>
    Public Sub StatReceiptList_UnloadsTheChosenReceipts()
        ReadBCCASSET()
        Dim name = "KVIT_" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".xml"
        Dim body = Text.Encoding.GetEncoding(1251).GetBytes("<?xml version=""1.0"" encoding=""windows-1251""?><Квитанция/>")
        ' A statistical form message received from the FTS and its receipt, as the reception (14.7, FrmSTAT_ES) stores them.
        Dim received = Insert(db.ConnectionString(), "STAT_ARJ_FTS_DETAILS_INSERT", "@STAT_ARJ_FTS_DETAILS_ID", "@NFILE_ESSF", "ESSF_" & name,
                              "@N_ESSF", "1", "@D_ESSF", Date.Today, "@REZ_ESSF", "1", "@UID", BCCAS.Current.User.UID)
        Rows(db.ConnectionString(), "STAT_ARJ_FTS_DETAILS_UPDATE", "@STAT_ARJ_FTS_DETAILS_ID", received, "@KVIT_FILEPATH", Path.Combine(Path.GetTempPath(), name),
             "@KVIT_FILENAME", name, "@KVIT", body)
        ' An archive of that receipt, accepted by the FTS (its notice taken, 14.8).
        Dim arj = "KESSF_1000_0000_20240105_" & name.Substring(5, 3) & ".arj"
        Dim archive = Insert(db.ConnectionString(), "STAT_ARJ_BANK_INSERT", "@STAT_ARJ_BANK_ID", "@ARJFILENAME", arj, "@NUM_F", 1, "@DATE_F", #1/5/2024#, "@STATUS_CHECK", 1)
        Insert(db.ConnectionString(), "STAT_ARJ_BANK_DETAILS_INSERT", "@RC", "@STAT_ARJ_BANK_ID", archive, "@FILENAME", name)
        Dim outDir = Path.Combine(Path.GetTempPath(), "kvit_" & Guid.NewGuid().ToString("N"))
        Dim protocols = Path.Combine(Path.GetTempPath(), "prot_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(protocols)
        Dim main = MainWindow()
        Dim keptProtocols = Common.gPathProtokol
        Common.gPathProtokol = protocols
        Dim shown = Function(f As FrmSTAT_KVIT_UNLOAD) f.gridES.Rows.Cast(Of DataGridViewRow).Where(Function(r) CStr(r.Cells("KVIT_FILENAME").FormattedValue) = name).
                        Select(Function(r) String.Join("|", {"ARJFILENAME", "DATE_F", "STATUS_CHECK", "KVIT"}.Select(Function(c) CStr(r.Cells(c).FormattedValue)))).ToArray()
        Dim refused As String() = Nothing, accepted As String() = Nothing
        Try
            Using answers = New ModalAnswers().Answer(Of FrmSTAT_KVIT_UNLOAD)(
                Sub(f)
                    f.cmbSTATUS_CHECK.SelectedIndex = 3
                    f.btnFiltr.PerformClick()
                    refused = shown(f)
                    f.cmbSTATUS_CHECK.SelectedIndex = 2
                    f.btnFiltr.PerformClick()
                    accepted = shown(f)
                    f.tbPathToKVIT.Text = outDir
                    f.gridES.ChooseAllRows(True)
                    f.btnRun.PerformClick()
                End Sub)
                answers.Yes = True
                Run(main, "MnuSTAT_KVIT_UNLOAD_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Выгрузка квитанций успешно выполнена."))
            End Using
            Assert.Empty(refused)
            Assert.Equal({arj & "|05.01.2024|Принят|*"}, accepted)
            Assert.Equal(body, File.ReadAllBytes(Path.Combine(outDir, name)))
            Dim protocol = Directory.GetFiles(protocols).Single()
            Assert.Contains(name, File.ReadAllText(protocol, Text.Encoding.Default))
        Finally
            CloseMainWindow()
            Common.gPathProtokol = keptProtocols
        End Try
    End Sub

    ' 14.8 An auditor applying a filter that lists a receipt gets the list, but not «Выгрузить» (closed to him at load).
    <Fact>
    Public Sub StatReceiptList_AuditorMayNotUnload()
        Dim name = "KVIT_" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".xml"
        Dim received = Insert(db.ConnectionString(), "STAT_ARJ_FTS_DETAILS_INSERT", "@STAT_ARJ_FTS_DETAILS_ID", "@NFILE_ESSF", "ESSF_" & name,
                              "@N_ESSF", "1", "@D_ESSF", Date.Today, "@REZ_ESSF", "1", "@UID", BCCAS.Current.User.UID)
        Rows(db.ConnectionString(), "STAT_ARJ_FTS_DETAILS_UPDATE", "@STAT_ARJ_FTS_DETAILS_ID", received, "@KVIT_FILEPATH", Path.Combine(Path.GetTempPath(), name),
             "@KVIT_FILENAME", name, "@KVIT", Text.Encoding.ASCII.GetBytes("<KVIT/>"))
        Dim shown As String = Nothing
        Dim main = MainWindow()
        Try
            AsAuditor(Sub()
                          Using answers = New ModalAnswers().Answer(Of FrmSTAT_KVIT_UNLOAD)(
                              Sub(f)
                                  f.btnFiltr.PerformClick()
                                  shown = f.gridES.Rows.Cast(Of DataGridViewRow).Any(Function(r) CStr(r.Cells("KVIT_FILENAME").FormattedValue) = name) & "|" & f.btnRun.Enabled
                              End Sub)
                              Run(main, "MnuSTAT_KVIT_UNLOAD_Click")
                          End Using
                      End Sub)
        Finally
            CloseMainWindow()
        End Try
        Assert.Equal("True|False", shown)
    End Sub

End Class

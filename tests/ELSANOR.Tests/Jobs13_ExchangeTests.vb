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


    ' 14.5 Список сформированных квитанций о принятии (непринятии) ЭС: the chosen receipts are unloaded to files,
    ' with a protocol.
    <Fact>
    Public Sub FtsReceiptList_UnloadsTheChosenReceipts()
        ReadBCCASSET()
        Dim name = "KVIT_" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".xml"
        Dim body = Text.Encoding.GetEncoding(1251).GetBytes("<?xml version=""1.0"" encoding=""windows-1251""?><Квитанция/>")
        ' A DT message received from the FTS and its receipt, as the reception (14.1, FrmGTD_ES) stores them.
        Dim received = Insert(db.ConnectionString(), "GTD_ARJ_FTS_DETAILS_INSERT", "@GTD_ARJ_FTS_DETAILS_ID", "@NFILE_ESDT", "ESDT_" & name,
                              "@N_ESDT", "1", "@D_ESDT", Date.Today, "@REZ_ESDT", "1", "@UID", BCCAS.Current.User.UID)
        Rows(db.ConnectionString(), "GTD_ARJ_FTS_DETAILS_UPDATE", "@GTD_ARJ_FTS_DETAILS_ID", received, "@KVIT_FILEPATH", Path.Combine(Path.GetTempPath(), name),
             "@KVIT_FILENAME", name, "@KVIT", body)
        Dim outDir = Path.Combine(Path.GetTempPath(), "kvit_" & Guid.NewGuid().ToString("N"))
        Dim protocols = Path.Combine(Path.GetTempPath(), "prot_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(protocols)
        Dim main = MainWindow()
        Dim keptProtocols = Common.gPathProtokol
        Common.gPathProtokol = protocols
        Try
            Using answers = New ModalAnswers().Answer(Of FrmGTD_KVIT_UNLOAD)(
                Sub(f)
                    f.btnFiltr.PerformClick()
                    f.tbPathToKVIT.Text = outDir
                    f.gridES.ChooseAllRows(True)
                    f.btnRun.PerformClick()
                End Sub)
                answers.Yes = True
                Run(main, "MnuGTD_KVIT_UNLOAD_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Выгрузка квитанций успешно выполнена."))
            End Using
            Assert.Equal(body, File.ReadAllBytes(Path.Combine(outDir, name)))
            Dim protocol = Directory.GetFiles(protocols).Single()
            Assert.Contains(name, File.ReadAllText(protocol, Text.Encoding.Default))
        Finally
            CloseMainWindow()
            Common.gPathProtokol = keptProtocols
        End Try
    End Sub


    ' 14.8 347-П: Список сформированных квитанций о принятии (непринятии) ЭС: the chosen receipts are unloaded to files,
    ' with a protocol.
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
        Dim outDir = Path.Combine(Path.GetTempPath(), "kvit_" & Guid.NewGuid().ToString("N"))
        Dim protocols = Path.Combine(Path.GetTempPath(), "prot_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(protocols)
        Dim main = MainWindow()
        Dim keptProtocols = Common.gPathProtokol
        Common.gPathProtokol = protocols
        Try
            Using answers = New ModalAnswers().Answer(Of FrmSTAT_KVIT_UNLOAD)(
                Sub(f)
                    f.btnFiltr.PerformClick()
                    f.tbPathToKVIT.Text = outDir
                    f.gridES.ChooseAllRows(True)
                    f.btnRun.PerformClick()
                End Sub)
                answers.Yes = True
                Run(main, "MnuSTAT_KVIT_UNLOAD_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Выгрузка квитанций успешно выполнена."))
            End Using
            Assert.Equal(body, File.ReadAllBytes(Path.Combine(outDir, name)))
            Dim protocol = Directory.GetFiles(protocols).Single()
            Assert.Contains(name, File.ReadAllText(protocol, Text.Encoding.Default))
        Finally
            CloseMainWindow()
            Common.gPathProtokol = keptProtocols
        End Try
    End Sub

End Class

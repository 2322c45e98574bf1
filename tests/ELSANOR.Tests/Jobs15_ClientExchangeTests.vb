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
    ' counted for loading.
    <Fact>
    Public Sub ReceiveFromClient_ReadsTheClientsFile()
        Dim inn = "77" & New Random().Next(10000000, 99999999)
        Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@TYPE", "U", "@NAMER", "ООО «Участник ВЭД»", "@NAMER_FOR_LIST", "ООО «Участник ВЭД»", "@INN", inn)
        Dim main = MainWindow()
        Dim xml = Path.Combine(Path.GetTempPath(), "client_" & Guid.NewGuid().ToString("N") & ".oub")
        Dim sent As New DataSet("SELNEZO") With {.Namespace = gBankRegNumber & inn}
        Dim uk = sent.Tables.Add("U_PS")
        uk.Columns.Add("N_PS")
        uk.Rows.Add("1")
        uk.Rows.Add("2")
        Dim pd = sent.Tables.Add("U_SPR_CONFIRM_ALL")
        pd.Columns.Add("N_GTD")
        pd.Rows.Add("10702010/010124/0000001")
        sent.WriteXml(xml)
        sent.WriteXmlSchema(xml & ".s")
        Dim counts As String = Nothing, client As String = Nothing, canLoad As Boolean
        Try
            Using answers = New ModalAnswers().Answer(Of FrmSELNEZO_IMPORT)(
                Sub(f)
                    f.tbNameXmlFile.Text = xml
                    Run(f, "CheckXmlFile")
                    counts = f.TxtCount_PS.Text & "/" & f.TxtCount_SPR_CONFIRM.Text
                    client = f.cmbNameR.Text
                    canLoad = f.btnLoad.Enabled
                End Sub)
                Run(main, "mnuImportFromClient_Click")
                Assert.Empty(answers.Texts)
            End Using
        Finally
            CloseMainWindow()
            File.Delete(xml)
            File.Delete(xml & ".s")
        End Try
        Assert.Equal("2/1", counts)
        Assert.Equal("ООО «Участник ВЭД»", client)
        Assert.True(canLoad)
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

' Group 12 of notes/jobs.md: the letters and notices (12.10-12.22), behind the licence option UVED_RUB_VAL. The option
' stays closed (Jobs12_ToDoTests: each item warns); these tests begin behind it, in the window the menu handler opens
' after its check (FrmMainNew.ReportsNoticesExportMenus.vb), with two clients and their records typed as their editors send them.
Imports System.IO
Imports DocumentFormat.OpenXml.Packaging

<Collection("Database")>
Public Class Jobs12_LettersTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>Two clients as their card saves them, each with a payment of 04.12.2026 (code '00000', on no UK) as the payment
    ''' card saves it; the second also with those the notices' default filters leave out: in the other currency (RUB / USD), of
    ''' another code, on a UK.</summary>
    Private Sub ClientsWithPayments(name As String, valp As String)
        For Each client In {name, name & " 2"}
            Dim id = SavedClient(db.ConnectionString(), client)
            Dim payment = Sub(npp As Integer, v As String, kodop As String, uk As Object) Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", id, "@NPP", npp, "@DIRECTION", 1,
                   "@KODOP", kodop, "@VALP", v, "@SUMP", 1500D, "@D_REFER", #12/4/2026#, "@N_REFER", "REF-" & client.Length, "@N_PLAT", "77", "@PRIZ_138", "2", "@PS_ID", uk)
            payment(1, valp, "00000", DBNull.Value)
            If client <> name Then payment(2, If(valp = "643", "840", "643"), "00000", DBNull.Value) : payment(3, valp, "10100", DBNull.Value) : payment(4, valp, "00000", UkOf(id, client, 80 + client.Length, #10/31/2026#))
        Next
    End Sub

    ''' <summary>Two clients as their card saves them, each with a contract ending at dEnd (with its counterparty) and a UK on
    ''' it, as the contract and UK cards save them; answers the UK (PS_ID) of each.</summary>
    Private Function ClientsWithUks(name As String, dEnd As Date) As List(Of Integer)
        Dim uks As New List(Of Integer)
        For Each client In {name, name & " 2"}
            uks.Add(UkOf(SavedClient(db.ConnectionString(), client), client, client.Length, dEnd))
        Next
        Return uks
    End Function

    ''' <summary>The client's contract ending at dEnd (with its counterparty) and a UK on it, numbered by number, as the contract
    ''' and UK cards save them: the UK's PS_ID.</summary>
    Private Function UkOf(id As Integer, client As String, number As Integer, dEnd As Date) As Integer
        Dim partner = Insert(db.ConnectionString(), "IN_PART_INSERT", "@PARTNER_ID", "@RESIDENT_ID", id, "@NAMEP", "Partner GmbH", "@KODS", "276", "@TYPE", "1")
        Dim contract = Rows(db.ConnectionString(), "DOGOVOR_INSERT", "@RESIDENT_ID", id, "@VID_KONTR", "1", "@PARTNER_ID", partner, "@N_KONTR", "К-" & number,
                            "@D_KONTR", #3/2/2026#, "@KVALK", "840", "@SUMK", 1000D, "@D_END", dEnd, "@UID", BCCAS.Current.User.UID,
                            "@DOG_ID_ORIGINAL", 0, "@DOG_ID", 0, "@DOG_NPP", 0, "@RC", 0).Rows(0)
        Return Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", id, "@NAMEB_OFORM", "АО «Банк»", "@D_PS", #3/10/2026#, "@N_PS", "2603" & number.ToString("0000") & "/1481/0000/1/1",
               "@NAMER", client, "@DOG_ID", contract("DOG_ID"), "@DOG_NPP", contract("DOG_NPP"))
    End Function

    ''' <summary>Opens the letter window T as its menu handler does past the licence check, chooses the client, to file only
    ''' (not logged), «Выбрать» (after setUp; dialogs its dialogs' answers), chooses every row and «Сформировать» into a new
    ''' letters folder (Word), answering its questions «Да». Answers the messages shown, the text of each letter written, its
    ''' paragraphs (and table cells) joined by «|», and each row listed: its «Дата последнего уведомления» and colour.</summary>
    Private Function MakeLetters(Of T As {Form, New})(client As String, Optional setUp As Action(Of T) = Nothing, Optional dialogs As Action(Of ModalAnswers) = Nothing) As (Texts As List(Of String), Letters As String(), Listed As List(Of (Made As Object, Colour As Color)))
        Dim folder = Path.Combine(Path.GetTempPath(), "letters_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(folder, "temp"))
        Dim keptTemp = gPathTemp
        gPathTemp = Path.Combine(folder, "temp")
        Dim listed As New List(Of (Made As Object, Colour As Color))
        Using answers = New ModalAnswers With {.Yes = True}
            If dialogs IsNot Nothing Then dialogs(answers)
            answers.Answer(Of T)(
                Sub(f)
                    Dim find = Function(name As String) f.Controls.Find(name, True).Single()
                    Jobs12_ToDoTests.PickResident(DirectCast(find("cmbResidents"), ComboBox), client)
                    DirectCast(find("chkboxToPrint"), CheckBox).Checked = False
                    DirectCast(find("chkboxToFile"), CheckBox).Checked = True
                    DirectCast(find("chkboxToLog"), CheckBox).Checked = False
                    If setUp IsNot Nothing Then setUp(f)
                    DirectCast(find("btnSelect"), Button).PerformClick()
                    Dim grid = DirectCast(find("GridDoc"), BCCAS.Data.GridView)
                    listed.AddRange(Enumerable.Range(0, grid.Rows.Count).Select(Function(i) (grid("DATE_MAKE", i).Value, grid.GetRowColor(i))))
                    grid.ChooseAllRows(True)
                    find("TxtFilePath").Text = folder
                    find("TxtTemplatePath").Text = BCCAS.Configuration.StartupPath
                    find("txtTELEFON").Text = "+7 495 000-00-00"
                    DirectCast(find("btnMake"), Button).PerformClick()
                End Sub)
            Try
                Dim frm As New T
                frm.ShowDialog()
            Finally
                gPathTemp = keptTemp
            End Try
            Dim letters = Directory.GetFiles(folder, "*.DOC").OrderBy(Function(x) x).Select(
                Function(file)
                    Using doc = WordprocessingDocument.Open(file, False)
                        Return String.Join("|", doc.MainDocumentPart.Document.Body.Descendants(Of DocumentFormat.OpenXml.Wordprocessing.Paragraph)().Select(Function(p) p.InnerText))
                    End Using
                End Function).ToArray()
            Directory.Delete(folder, True)
            Return (answers.Texts, letters, listed)
        End Using
    End Function

    ''' <summary>The one letter MakeLetters made for the chosen client (its name in the letter), with no error shown.</summary>
    Private Function Letter(Of T As {Form, New})(client As String, Optional setUp As Action(Of T) = Nothing) As String
        Dim made = MakeLetters(client, setUp)
        Assert.DoesNotContain(made.Texts, Function(x) x.Contains("Ошибка"))
        Assert.Contains("|Полное наименование клиента: " & client & "|", Assert.Single(made.Letters))
        Return made.Letters(0)
    End Function

    ' 12.10, 12.11 Уведомления о поступлении валюты РФ, single and summary: the windows list the clients (the client types
    ' B and P of their type flags are in the database) and make the chosen client's notice of its payment in roubles without
    ' a UK of code '00000' (the default filters; one letter, one row, not those in USD, on a UK, of another code): the 15th of the
    ' next month (the summary's D_CHECK) 15.01.2027 and its date + 15 working days (ADD_WORK_DAYS) 25.12.2026. None of 6 000 000
    ' roubles or more; none with «Юридическое лицо» unticked in «Настройка» (FrmUVED_TunerRekvResident's setting). Of any code,
    ' the summary lists the client once: one notice of its two payments in roubles without a UK. Made into the temp folder
    ' itself, the single notice is kept.
    <Fact>
    Public Sub RoublesNotices_MakeTheChosenClientsNotice()
        ClientsWithPayments("ООО «Рубль»", "643")
        Assert.Contains("|Дата платежа: 04.12.2026|Номер референса: REF-13|", Letter(Of FrmUVED_RUB)("ООО «Рубль» 2"))
        Assert.Single(MakeLetters(Of FrmUVED_RUB)("ООО «Рубль» 2", Sub(f) gPathTemp = Path.GetDirectoryName(gPathTemp)).Letters)
        Assert.Single(Text.RegularExpressions.Regex.Matches(Letter(Of FrmUVED_ALL_RUB)("ООО «Рубль» 2"), "\|04\.12\.2026\|\|15\.01\.2027\|25\.12\.2026\|77\|"))
        Assert.Contains(MakeLetters(Of FrmUVED_ALL_RUB)("ООО «Рубль» 2", Sub(f) f.chkbBezKODOP.Checked = False).Texts, Function(x) x.Contains("Успешно сформировано уведомлений: 1 "))
        ' Made into the temp folder itself (the letters folder chosen is the temp folder), the summary notice stays there.
        Assert.Single(MakeLetters(Of FrmUVED_ALL_RUB)("ООО «Рубль» 2", Sub(f) AddHandler f.TxtFilePath.TextChanged, Sub() gPathTemp = f.TxtFilePath.Text).Letters)
        Assert.Empty(MakeLetters(Of FrmUVED_RUB)("ООО «Рубль» 2", Sub(f) f.chkMore6M.Checked = True).Letters)
        SetPrivateIni(gAppName, "FRMUVED_RUB_UVED_TYPE_U", "0", gBCCASSETFileName)
        Try
            Assert.DoesNotContain(MakeLetters(Of FrmUVED_RUB)("ООО «Рубль» 2").Letters, Function(x) x.Contains("«Рубль»"))
        Finally
            SetPrivateIni(gAppName, "FRMUVED_RUB_UVED_TYPE_U", "1", gBCCASSETFileName)
        End Try
    End Sub

    ' 12.12, 12.13 Уведомления о поступлении иностранной валюты, single and summary: the payment's date + 15 working days
    ' (VIOLATIONS_CALC_DATE_CHECK_117_1_3, D_CHECK) 25.12.2026; the single notice fills its last tag, the phone, and both the
    ' currency's letter code USD (the summary's «Сумма платежа с буквенным кодом валюты» too). Of the USD payment alone (not in
    ' roubles, on a UK, of another code); logged, it is no longer listed under «не формировались», and «уже формировались»
    ' lists it with the notice's date, in the legend's green. None with «Юридическое лицо» unticked in the tuner the gear
    ' «Настройка реквизитов Клиента Банка» opens.
    <Fact>
    Public Sub CurrencyNotices_GiveTheControlDateAndPhone()
        ClientsWithPayments("ООО «Валюта»", "840")
        Try
            Assert.Empty(MakeLetters(Of FrmUVED_VAL)("ООО «Валюта»", Sub(f) f.btnTunerRekvResident.PerformClick(),
                Sub(a) a.Answer(Of FrmUVED_TunerRekvResident)(Sub(t)
                                                                  t.ChkListTYPE.SetItemChecked(t.ChkListTYPE.Items.IndexOf("Юридическое лицо"), False)
                                                                  t.btnSave.PerformClick()
                                                              End Sub)).Letters)
        Finally
            SetPrivateIni(gAppName, "FRMUVED_VAL_UVED_TYPE_U", "1", gBCCASSETFileName)
        End Try
        Dim notice = Letter(Of FrmUVED_VAL)("ООО «Валюта» 2", Sub(f) f.chkboxToLog.Checked = True)
        Assert.Contains("|Дата платежа + 15 рабочих дней: 25.12.2026|", notice)
        Assert.Contains("|Буквенный код валюты: USD|", notice)
        Assert.EndsWith("|Контактный телефон: +7 495 000-00-00", notice)
        Assert.Empty(MakeLetters(Of FrmUVED_VAL)("ООО «Валюта» 2").Letters)
        Dim logged = Assert.Single(MakeLetters(Of FrmUVED_VAL)("ООО «Валюта» 2", Sub(f) f.CmbStatusUved.SelectedIndex = 2).Listed)
        Assert.Equal((Today, Color.Green), (CDate(logged.Made).Date, logged.Colour))
        Assert.Single(Text.RegularExpressions.Regex.Matches(Letter(Of FrmUVED_ALL_VAL)("ООО «Валюта» 2"), "\|840\|USD\|[^|]+\|[^|]+ USD\|04\.12\.2026\|25\.12\.2026\|\|77\|"))
    End Sub

    ' 12.14, 12.16 Письма с сальдо по УК, с информацией об истекших УК: the Word table's line of tags (found by the row's
    ' text) is filled with the client's UK, 12.14's with its credits, debits, PD plus and minus and saldo as of today
    ' (600 - 250 + 100 - 50), and «Сальдо: Нулевое» leaves it out; 12.15 Письма с информацией об истекшем УК fills its
    ' tags with it, and 12.15, 12.16 give 12.14's saldo (12.15's letter logged, no longer listed under «не формировались»);
    ' 12.21, 12.22 Уведомления о скором наступлении / о наступивших ожидаемых сроках give it in their table. The summary
    ' letters list the client once, one letter naming both its UK, which 12.16's journal (12.23) lists once with its count.
    <Fact>
    Public Sub UkLetters_FillTheirTableWithTheClientsUk()
        Dim uk = ClientsWithUks("ООО «Баланс»", #10/31/2026#)(1), client = CInt(Rows(db.ConnectionString(), "UK_SELECT", "@PS_ID", uk).Rows(0)("RESIDENT_ID"))
        ' The UK's payments as their card (FrmOplataD) saves them and PD as theirs (FrmPDD).
        For Each p In {Tuple.Create("1", 600D), Tuple.Create("2", 250D)}
            Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client, "@PS_ID", uk, "@NPP", 1, "@DIRECTION", p.Item1, "@KODOP", "10100", "@VALP", "840", "@SUMP", p.Item2,
                   "@VALK", "840", "@SUMK", p.Item2, "@D_PLAT", #12/4/2026#, "@N_PLAT", "ПП-" & p.Item1, "@D_REFER", #12/4/2026#, "@N_REFER", "SALDO-" & p.Item1, "@PRIZ_138", "2", "@UID", BCCAS.Current.User.UID)
        Next
        For Each p In {Tuple.Create("4", 100D), Tuple.Create("1", 50D)}
            Rows(db.ConnectionString(), "SPR_CONFIRM_INSERT", "@RESIDENT_ID", client, "@PS_ID", uk, "@N_GTD", "SALDO-" & p.Item1, "@KODD", "01_3", "@DIRECTION", "2", "@D_PRED", #12/5/2026#,
                 "@D_DOC", #12/4/2026#, "@SUMP", p.Item2, "@VALP", "840", "@VALK", "840", "@SUMK", p.Item2, "@PRIZ_138", "2", "@PRIZ_POST", p.Item1, "@UID", BCCAS.Current.User.UID, "@PD_ID", 0, "@RC", 0)
        Next
        Dim saldo = Letter(Of FrmUVED_SALDO)("ООО «Баланс» 2")
        Assert.Contains("|26030014/1481/0000/1/1|К-14|02.03.2026|840|", saldo)
        Assert.Contains("|31.10.2026|600,00|250,00|100,00|50,00|400,00|", saldo)
        Assert.Empty(MakeLetters(Of FrmUVED_SALDO)("ООО «Баланс» 2", Sub(f) f.rbtnNull.Checked = True).Letters)
        Assert.Contains("|Номер УК: 26030014/1481/0000/1/1|Дата УК: 10.03.2026|Номер контракта: К-14|", Letter(Of FrmUVED_ENDPS)("ООО «Баланс» 2"))
        ' The client's second expired UK, of a zero saldo: 12.15 «Сальдо: Положительное» leaves it out, 12.16 names both in one
        ' letter, logged under each UK, and «Положительное» (of any status, the client now logged) the first alone.
        UkOf(client, "ООО «Баланс» 2", 99, #10/31/2026#)
        Assert.Equal(2, MakeLetters(Of FrmUVED_ENDPS)("ООО «Баланс» 2").Letters.Length) ' file names never saved: one file a UK
        Dim positiveLogged = Sub(f As FrmUVED_ENDPS)
                                 f.rbtnPlus.Checked = True
                                 f.chkboxToLog.Checked = True
                             End Sub
        Assert.Contains("|Сальдо: 400|", Letter(Of FrmUVED_ENDPS)("ООО «Баланс» 2", positiveLogged))
        Assert.Empty(MakeLetters(Of FrmUVED_ENDPS)("ООО «Баланс» 2", Sub(f) f.rbtnPlus.Checked = True).Letters)
        Dim summary = Letter(Of FrmUVED_ALL_ENDPS)("ООО «Баланс» 2", Sub(f) f.chkboxToLog.Checked = True)
        Assert.Contains("|Количество УК, включённых в письмо: 2|", summary)
        Assert.Contains("|26030014/1481/0000/1/1|10.03.2026|К-14|02.03.2026|840|", summary)
        Assert.Contains("|31.10.2026|400,00|Partner GmbH|276|26030099/1481/0000/1/1|10.03.2026|К-99|", summary)
        ' 12.23: its journal lists each letter once with its number of UK (the first client's, of one UK, too); «Удалить» removes
        ' the current letter whole.
        Letter(Of FrmUVED_ALL_ENDPS)("ООО «Баланс»", Sub(f) f.chkboxToLog.Checked = True)
        Dim journal As New List(Of String)
        Using answers = New ModalAnswers With {.Yes = True}
            answers.Answer(Of FrmUVED_ALL_ENDPS_LOG)(
                Sub(f)
                    Dim ours = Function() f.GridDoc.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Cells("NAMER").FormattedValue.ToString().StartsWith("ООО «Баланс»")).ToList()
                    Dim listed = Function() String.Join(", ", ours().Select(Function(r) r.Cells("NAMER").FormattedValue.ToString().Trim() & ": " & r.Cells("COUNT_PS").FormattedValue.ToString()))
                    journal.Add(listed())
                    f.GridDoc.CurrentCell = ours().First().Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                    f.BtnDel.PerformClick()
                    journal.Add(listed())
                End Sub)
            Try
                Run(MainWindow(), "MnuLetter_All_EndPS_Log_Click")
            Finally
                CloseMainWindow()
            End Try
        End Using
        Assert.Equal({"ООО «Баланс» 2: 2, ООО «Баланс»: 1", "ООО «Баланс»: 1"}, journal)
        Dim positiveAny = Sub(f As FrmUVED_ALL_ENDPS)
                              f.rbtnPlus.Checked = True
                              f.CmbStatusUved.SelectedIndex = 0
                          End Sub
        Assert.DoesNotContain("К-99", Letter(Of FrmUVED_ALL_ENDPS)("ООО «Баланс» 2", positiveAny))
        ' A third UK, ending after «по» (today): 12.15 letters it not, 12.16 neither names nor counts it.
        UkOf(client, "ООО «Баланс» 2", 98, Today.AddDays(10))
        Assert.DoesNotContain("К-98", Letter(Of FrmUVED_ENDPS)("ООО «Баланс» 2"))
        Dim anyStatus = Letter(Of FrmUVED_ALL_ENDPS)("ООО «Баланс» 2", Sub(f) f.CmbStatusUved.SelectedIndex = 0)
        Assert.Contains("|Количество УК, включённых в письмо: 2|", anyStatus)
        Assert.DoesNotContain("К-98", anyStatus)
        ' Chosen as PDF and logged into a letters folder that is not there, the notice fails: not counted and not logged, so
        ' the run below (DOC again) still lists and makes it.
        Dim nowhere = Sub(f As FrmUVED_ALL_173_19_1)
                          f.rbtnPDF.Checked = True
                          f.chkboxToLog.Checked = True
                          AddHandler f.TxtFilePath.TextChanged, Sub() If Directory.Exists(f.TxtFilePath.Text) Then f.TxtFilePath.Text = Path.Combine(f.TxtFilePath.Text, "нет")
                      End Sub
        Try
            Assert.Contains(MakeLetters("ООО «Баланс» 2", nowhere).Texts, Function(x) x.Contains("не выполнено."))
        Finally
            SetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_ALL_173_19_1", "doc", gBCCASSETFileName)
        End Try
        Assert.Contains("|Предполагаемая сумма нарушения|26030014/1481/0000/1/1|", Letter(Of FrmUVED_ALL_173_19_1)("ООО «Баланс» 2"))
        Assert.Contains("|Сумма нарушения|26030014/1481/0000/1/1|", Letter(Of FrmUVED_ALL_173_19_1_SROK)("ООО «Баланс» 2"))
    End Sub

    ' 12.22: the templates folder typed letter by letter into its box is taken when the box is left; the prefix naming its
    ' parent folder on the way gets no template copied into it.
    <Fact>
    Public Sub SrokNotices_TemplateFolderTypedIsTakenWhenTheBoxIsLeft()
        Dim parent = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "tpl_" & Guid.NewGuid().ToString("N"))).FullName
        Dim folder = Directory.CreateDirectory(Path.Combine(parent, "tpl")).FullName
        Dim keptTemp = gPathTemp
        gPathTemp = parent
        Try
            Using answers As New ModalAnswers()
                answers.Answer(Of FrmUVED_ALL_173_19_1_SROK)(
                    Sub(f)
                        f.TxtTemplatePath.Focus()
                        For i = parent.Length To folder.Length
                            f.TxtTemplatePath.Text = folder.Substring(0, i)
                        Next
                        f.TxtFilePath.Focus()
                        Assert.True(f.btnTunerTemplate.Enabled)
                        f.TxtTemplatePath.Text = BCCAS.Configuration.StartupPath
                    End Sub)
                Using frm As New FrmUVED_ALL_173_19_1_SROK
                    frm.ShowDialog()
                End Using
            End Using
            Assert.False(File.Exists(Path.Combine(parent, "TEMPLATE_UVED_ALL_173_19_1_SROK_181I.DOC")))
            Assert.True(File.Exists(Path.Combine(folder, "TEMPLATE_UVED_ALL_173_19_1_SROK_181I.DOC")))
        Finally
            gPathTemp = keptTemp
            Directory.Delete(parent, True)
        End Try
    End Sub

    ' 12.19, 12.20 Уведомления о ДТ / о статистических формах, поступивших из ФТС России: with the clients' DT and forms
    ' received as the FTS loaders (FrmGTD_ES, FrmSTAT_ES) store them, the windows list the clients (by their DT / forms) and
    ' make the chosen client's notice of its DT / form, with the day it was loaded («Дата загрузки»). The second client's DT
    ' / form 115 made a PD, put in a certificate presented on 15.12.2026: «Только ДТ (СФ), которые перенесены в ВБК» lists
    ' it alone, «… по которым не предоставлены СПД» the other alone; a load period of 2025 lists none.
    <Fact>
    Public Sub FtsNotices_MakeTheChosenClientsNotice()
        Dim uk = ClientsWithUks("ООО «Таможня»", #10/31/2026#)(1)
        For Each received In {("ООО «Таможня»", 13), ("ООО «Таможня» 2", 15), ("ООО «Таможня» 2", 115)}
            Dim client = received.Item1, n = received.Item2
            Dim nPc = "2603" & client.Length.ToString("0000") & "/1481/0000/1/1", nD = "10702010/101226/" & n.ToString("0000000")
            Dim dt = Insert(db.ConnectionString(), "GTD_ARJ_FTS_DETAILS_INSERT", "@GTD_ARJ_FTS_DETAILS_ID", "@GTD_ID", "DT" & n, "@N_ESDT", "1", "@D_ESDT", #12/10/2026#,
                            "@NFILE_ESDT", "ESDT_" & n, "@REZ_ESDT", "1", "@UID", BCCAS.Current.User.UID, "@N_PC", nPc, "@ND", nD, "@G221", "USD", "@G222", "1000", "@RC", 0)
            Rows(db.ConnectionString(), "GTD_INSERT", "@GTD_ID", "DT" & n, "@GTD_ARJ_FTS_DETAILS_ID", dt, "@ND", nD, "@N_PC", nPc, "@G011", "ИМ", "@G0121", "40",
                 "@G221", "USD", "@G222", 1000D, "@GD1", #12/10/2026#, "@UID", BCCAS.Current.User.UID, "@RESIDENT_ID", 0, "@PS_ID", 0, "@RC", 0)
            Dim form = Insert(db.ConnectionString(), "STAT_ARJ_FTS_DETAILS_INSERT", "@STAT_ARJ_FTS_DETAILS_ID", "@STAT_ID", "SF" & n, "@N_ESSF", "1", "@D_ESSF", #12/10/2026#,
                              "@NFILE_ESSF", "ESSF_" & n, "@REZ_ESSF", "1", "@UID", BCCAS.Current.User.UID, "@REGNUM", "SF/" & n, "@N_PC", nPc, "@RC", 0)
            Rows(db.ConnectionString(), "STAT_INSERT", "@STAT_ID", "SF" & n, "@STAT_ARJ_FTS_DETAILS_ID", form, "@UID", BCCAS.Current.User.UID, "@REGNUM", "SF/" & n,
                 "@N_PC", nPc, "@G07_KOD", "840", "@G07_STOIM", 500D, "@DATE_O", "10.12.2026", "@RESIDENT_ID", 0, "@PS_ID", 0, "@RC", 0)
            If n <> 115 Then Continue For
            ' Its PD as the loaders make them (SPR_CONFIRM_INSERT_FROM_GTD, _FROM_STAT), put in a certificate by the PD card.
            Dim id = CInt(Rows(db.ConnectionString(), "UK_SELECT", "@PS_ID", uk).Rows(0)("RESIDENT_ID"))
            For Each pd In {Insert(db.ConnectionString(), "SPR_CONFIRM_INSERT_FROM_GTD", "@PD_ID", "@RESIDENT_ID", id, "@PS_ID", uk, "@GTD_ID", "DT" & n, "@ND", nD, "@N_PC", nPc,
                                   "@G011", "ИМ", "@G221", "USD", "@G222", 1000D, "@UID", BCCAS.Current.User.UID, "@PD_VBK_ID", 0, "@PD_NEW_ID", 0),
                            Insert(db.ConnectionString(), "SPR_CONFIRM_INSERT_FROM_STAT", "@PD_ID", "@RESIDENT_ID", id, "@PS_ID", uk, "@STAT_ID", "SF" & n, "@REGNUM", "SF/" & n, "@N_PC", nPc,
                                   "@G04", "ИМ", "@G07_KOD", "840", "@G07_STOIM", 500D, "@UID", BCCAS.Current.User.UID, "@PD_VBK_ID", 0, "@PD_NEW_ID", 0)}
                Rows(db.ConnectionString(), "SPR_CONFIRM_UPDATE", "@PD_ID", pd, "@SPR_ID", 1, "@D_PRED_BANK", #12/15/2026#, "@UID", BCCAS.Current.User.UID, "@RC", 0)
            Next
        Next
        ' Chosen as PDF and logged into a letters folder that is not there, the notice fails: not counted and not logged, so
        ' the run below (DOC again) still lists and makes it.
        Dim nowhere = Sub(f As FrmUVED_ALL_DT)
                          f.rbtnPDF.Checked = True
                          f.chkboxToLog.Checked = True
                          AddHandler f.TxtFilePath.TextChanged, Sub() If Directory.Exists(f.TxtFilePath.Text) Then f.TxtFilePath.Text = Path.Combine(f.TxtFilePath.Text, "нет")
                      End Sub
        Try
            Assert.Contains(MakeLetters("ООО «Таможня» 2", nowhere).Texts, Function(x) x.Contains("не выполнено."))
        Finally
            SetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_ALL_DT", "doc", gBCCASSETFileName)
        End Try
        Dim dts = Letter(Of FrmUVED_ALL_DT)("ООО «Таможня» 2"), forms = Letter(Of FrmUVED_ALL_STAT)("ООО «Таможня» 2")
        Assert.Contains("|10702010/101226/0000015|26030015/1481/0000/1/1|USD|1000|", dts)
        Assert.Contains("|SF/15|26030015/1481/0000/1/1|840|500|", forms)
        ' DT / form 115: loaded today (its time too), its certificate presented on 15.12.2026.
        Dim loaded = Text.RegularExpressions.Regex.Escape(Date.Today.ToString("dd.MM.yyyy")) & " \d+:\d\d:\d\d\|\|15\.12\.2026\|"
        Assert.Matches("\|10702010/101226/0000115\|26030015/1481/0000/1/1\|USD\|1000\|\|10\.12\.2026 0:00:00\|-\|" & loaded, dts)
        Assert.Matches("\|SF/115\|26030015/1481/0000/1/1\|840\|500\|10\.12\.2026\|\|\|" & loaded, forms)
        Dim ticked = {Letter(Of FrmUVED_ALL_DT)("ООО «Таможня» 2", Sub(f) f.chkDTinVBK.Checked = True), Letter(Of FrmUVED_ALL_DT)("ООО «Таможня» 2", Sub(f) f.chkDTnoSPD.Checked = True),
                      Letter(Of FrmUVED_ALL_STAT)("ООО «Таможня» 2", Sub(f) f.chkSTATinVBK.Checked = True), Letter(Of FrmUVED_ALL_STAT)("ООО «Таможня» 2", Sub(f) f.chkSTATnoSPD.Checked = True)}
        Assert.Equal({"115", "15", "115", "15"}, ticked.Select(Function(x) String.Join(" ", Text.RegularExpressions.Regex.Matches(x, "\|(?:10702010/101226/0+|SF/)(\d+)\|").Cast(Of Text.RegularExpressions.Match).Select(Function(m) m.Groups(1).Value))))
        Dim in2025 = Sub(f As Form)
                         f.Controls.Find("txtD_LOAD_BEG", True).Single().Text = "01.01.2025"
                         f.Controls.Find("txtD_LOAD_END", True).Single().Text = "31.12.2025"
                     End Sub
        Assert.Empty(MakeLetters(Of FrmUVED_ALL_DT)("ООО «Таможня» 2", in2025).Letters)
        Assert.Empty(MakeLetters(Of FrmUVED_ALL_STAT)("ООО «Таможня» 2", in2025).Letters)
    End Sub

    ' 12.17 Уведомления о выявленных нарушениях: the chosen client's violations of the period chosen fill the table, one row
    ' with their count, which its journal row keeps (logged, it is listed under «уже формировались» with the notice's date, in
    ' the legend's green, not under «не формировались»); 12.18 Уведомления об отсутствии нарушений lists the clients (its flag
    ' «residents included» @PR_REZ filters none) without a violation of the month chosen and makes the chosen one's notice; a
    ' client with one is not listed.
    <Fact>
    Public Sub ViolationNotices_MakeTheChosenClientsNotice()
        Dim second = 0
        For Each client In {"ООО «Нарушение»", "ООО «Нарушение» 2"}
            second = SavedClient(db.ConnectionString(), client)
            ' The violation as its card (Frm4498U_ADD) saves it.
            Rows(db.ConnectionString(), "VIOLATIONS_INSERT", "@UID", BCCAS.Current.User.UID, "@YEAR", "2026", "@MONTH", "12", "@DECADE", 1,
                 "@RESIDENT_ID", second, "@DATE_VIOLATION", #12/4/2026#, "@KOD_VAL", "840", "@SUM_VIOLATION", 250D,
                 "@VIOLATION_TYPE", 1, "@VIOLATION_ID", 0, "@VIOLATION_NPP", 0, "@N_KONTR", "К-" & client.Length, "@D_KONTR", #3/2/2026#, "@RC", 0)
        Next
        ' The second client's other violation of that period: listed with the first on one row, «Количество нарушений» 2.
        Rows(db.ConnectionString(), "VIOLATIONS_INSERT", "@UID", BCCAS.Current.User.UID, "@YEAR", "2026", "@MONTH", "12", "@DECADE", 1, "@RESIDENT_ID", second,
             "@DATE_VIOLATION", #12/7/2026#, "@KOD_VAL", "840", "@SUM_VIOLATION", 100D, "@VIOLATION_TYPE", 1, "@VIOLATION_ID", 0, "@VIOLATION_NPP", 0, "@RC", 0)
        Dim period = Sub(f As FrmUVED_VIOLATIONS)
                         f.cmbYear.Text = "2026"
                         f.cmbMonth.SelectedIndex = 11
                         f.cmbDecade.SelectedIndex = 0
                     End Sub
        Assert.Contains("|04.12.2026|840|250,00|", Letter(Of FrmUVED_VIOLATIONS)("ООО «Нарушение» 2", Sub(f)
                                                                                                       period(f)
                                                                                                       f.chkboxToLog.Checked = True
                                                                                                   End Sub))
        Assert.Equal({"2"}, Rows(db.ConnectionString(), "UVED_VIOLATIONS_LOG_SELECT", "@RESIDENT_ID", second).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("COUNT_VIOLATIONS"))))
        Assert.Empty(MakeLetters("ООО «Нарушение» 2", period).Letters)
        Dim logged = Assert.Single(MakeLetters(Of FrmUVED_VIOLATIONS)("ООО «Нарушение» 2", Sub(f)
                                                                                            period(f)
                                                                                            f.CmbStatusUved.SelectedIndex = 2
                                                                                        End Sub).Listed)
        Assert.Equal((Today, Color.Green), (CDate(logged.Made).Date, logged.Colour))
        SavedClient(db.ConnectionString(), "ООО «Без нарушений»")
        Dim month = Sub(f As FrmUVED_NO_VIOLATIONS)
                        f.cmbYear.Text = "2026"
                        f.cmbMonth.SelectedIndex = 11
                    End Sub
        Assert.Contains("|Месяц отчетного периода: Декабрь|Год отчетного периода: 2026|", Letter("ООО «Без нарушений»", month))
        Assert.Empty(MakeLetters("ООО «Нарушение»", month).Letters)
    End Sub

End Class

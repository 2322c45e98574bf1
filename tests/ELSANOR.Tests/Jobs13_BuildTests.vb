' Group 13 of notes/jobs.md: the jobs that build files for the Bank of Russia and FTS from lists a database procedure
' selects (6406-У, 4927-У, 4498-У, 788-П) from the records entered as their cards send them; the test checks what the
' program's code does with them: the files it writes, their names and contents, its journal rows. Archives are packed
' by the ARJ32.EXE stand-in (stubs/Arj) and read back with Debian's arj.
Imports System.IO
Imports System.Reflection

<Collection("Database")>
Public Class Jobs13_BuildTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    Private Shared Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "cb13b_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>An archive journal's row of the archive made current: its DATE_O as the row and as the journal's field show it.</summary>
    Private Shared Function Shown(f As Form, grid As DataGrid, dateO As TextBox, arj As String) As String
        Dim rows = DsRows(f)
        Dim i = rows.FindIndex(Function(r) CStr(r("ARJ_FILENAME")) = arj)
        grid.CurrentRowIndex = i
        Return Format(rows(i)("DATE_O"), "dd.MM.yyyy") & " " & dateO.Text
    End Function

    ''' <summary>A client with one contract (УК) registered with this bank (on 01.02.2024 unless told); its number is new.</summary>
    Private Function ClientWithUk(ByRef nPs As String, ByRef psID As Integer, Optional registered As Date = #2/1/2024#) As Integer
        Dim name = "ООО «ВБК " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Dim client = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@NAMER_FOR_LIST", name, "@INN", "7701000013", "@TYPE", "U")
        nPs = (New Random().Next(10000000, 99999999)).ToString() & "/1000/0000/1/1"
        psID = Insert(db.ConnectionString(), "PS_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@N_PS", nPs, "@NAMER", name,
                      "@D_PS", registered, "@PRIZ_138", "2", "@IS_CONTRACT", 1)
        Insert(db.ConnectionString(), "IN_PART_INSERT", "@PARTNER_ID", "@RESIDENT_ID", client, "@NAMEP", "Partner GmbH", "@KODS", "276", "@NAMES", "ГЕРМАНИЯ")
        Insert(db.ConnectionString(), "PS_PEREVOD_INSERT", "@PEREVOD_ID", "@RESIDENT_ID", client, "@PS_ID", psID, "@REGNB", "1000/0000",
               "@D_OFORM_PEREVOD", registered)
        Return client
    End Function

    ' 13.17 6406-У → ВБК (контракты), строка 13: the UK with payments in the period chosen (8-14 October 2025) is
    ' listed (VBK_LIST_TO_CB_S8A) and gets its VBK, both payments in section II, written under the 6406-У name, found valid in the protocol, logged as sent and packed with its comment file into the
    ' day's archive in the chosen folder; its PD (kept in III.I) stands in section III; its violation note (IV.I) is written escaped. (The credit agreements' item takes the same path.)
    <Fact>
    Public Sub VbkLine13_WritesTheSelectedUksVbkAndLogsIt()
        Dim nPs As String = Nothing, psID As Integer
        Dim client = ClientWithUk(nPs, psID)
        Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client, "@PS_ID", psID, "@NPP", 1, "@D_REFER", New Date(2025, 10, 9),
               "@DIRECTION", "1", "@KODOP", "10100", "@VALP", "840", "@SUMP", 2500D, "@VALK", "840", "@SUMK", 2500D, "@KODS", "276", "@PRIZ_138", "2")
        Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client, "@PS_ID", psID, "@NPP", 2, "@D_REFER", New Date(2025, 10, 10),
               "@DIRECTION", "1", "@KODOP", "10100", "@VALP", "840", "@SUMP", 1300D, "@VALK", "840", "@SUMK", 1300D, "@KODS", "276", "@PRIZ_138", "2")
        Insert(db.ConnectionString(), "SPR_CONFIRM_INSERT", "@PD_ID", "@RESIDENT_ID", client, "@PS_ID", psID, "@NPP", 1, "@KODD", "02_3", "@D_PRED", New Date(2025, 10, 10),
               "@D_DOC", New Date(2025, 10, 10), "@N_GTD", "10130010/101025/0000013", "@SUMP", 2500D, "@VALP", "840", "@VALK", "840", "@SUMK", 2500D, "@PRIZ_138", "2", "@PRIZ_POST", "1", "@KODS", "276")
        Rows(db.ConnectionString(), "VIOLATIONS_VBK_IV_I_INSERT", "@RESIDENT_ID", client, "@PS_ID", psID, "@DATE_VIOLATION", New Date(2025, 10, 9),
             "@KOD_VAL", "840", "@SUM_VIOLATION", 100D, "@PRIM", "Term & sum")
        Dim folder = NewFolder(), protocols = NewFolder()
        Dim period As Object() = Nothing
        Dim main = MainWindow()
        Dim kept = Common.gPathProtokol
        Common.gPathProtokol = protocols
        Try
            Using answers = New ModalAnswers().Answer(Of FrmSendCB_s10a)(
                Sub(f)
                    f.cmbYear.SelectedItem = "2025"
                    f.cmbMonth.SelectedIndex = 9
                    f.cmbPeriod.SelectedIndex = 1
                    period = {CInt(f.cmbYear.Text), f.cmbMonth.SelectedIndex + 1, f.cmbPeriod.SelectedIndex + 1}
                    f.tbFilePath.Text = folder
                    f.btnReport.PerformClick()
                End Sub)
                Run(main, "mnuVBKContract_s10a_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Всего обработано ВБК : 1") AndAlso t.Contains("включено ВБК : 1"))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathProtokol = kept
        End Try
        Dim name = "VBK" & nPs.Substring(0, 8) & "_1000_0000_1_1_1000_0000.xml"
        Dim copied = ArjExtracted(Path.Combine(folder, "VBK10000000_" & Format(Common.gBaseDate, "yyMMdd") & ".arj"))
        Dim xml = File.ReadAllText(Path.Combine(copied, name))
        Assert.Contains("file=""" & name & """", xml)
        Assert.Contains("<Pasport>" & nPs & "</Pasport>", xml)
        Assert.Contains("<D101>Partner GmbH</D101>", xml)
        Assert.Matches("<Table6 [^>]*nRec=""2"">\s*<Rec RecID=""1""[\s\S]*<D202>09/10/2025</D202>[\s\S]*<D202>10/10/2025</D202>[\s\S]*</Table6>", xml)
        Assert.Matches("<Table7 [^>]*nRec=""1"">\s*<Rec [^>]*>\s*<D301>1</D301>\s*<D302>10130010/101025/0000013</D302>", xml)
        Assert.Contains("<D499>Term &amp; sum</D499>", xml)
        Assert.True(File.Exists(Path.Combine(copied, "re_VBK10000000_" & Format(Common.gBaseDate, "yyMMdd") & ".txt")))
        Dim protocol = File.ReadAllText(Path.Combine(protocols, "VBK" & Format(Common.gBaseDate, "yyyyMMdd") & ".txt"), Text.Encoding.Default)
        Assert.Contains(nPs & "   " & name & "  Соответствует", protocol)
        Dim logged = Rows(db.ConnectionString(), "SEND_LOG_VBK_4212U_SELECT").Rows.Cast(Of DataRow).Single(Function(r) CInt(r("PS_ID")) = psID)
        Assert.Equal({2, 0, period(0), period(1), period(2)}, {CInt(logged("REPORT_TYPE")), CInt(logged("VBK_TYPE")), CInt(logged("YEAR")), CInt(logged("MONTH")), CInt(logged("DEKADE"))})
    End Sub

    ' 13.18 6406-У → ВБК (контракты), строка 141: the UK closed on its card in the interval chosen is listed; its VBK is
    ' written, found valid in the protocol, logged with the archive's next number of the day and packed into that
    ' archive. (The credit agreements' item takes the same path.)
    <Fact>
    Public Sub VbkLine141_WritesTheClosedUksVbkAndLogsIt()
        Dim nPs As String = Nothing, psID As Integer
        Dim client = ClientWithUk(nPs, psID)
        Dim closed = New Date(2019, 1, 1).AddDays(New Random().Next(0, 1500))
        Rows(db.ConnectionString(), "UK_CLOSE", "@PS_ID", psID, "@RESIDENT_ID", client, "@D_CLOSE", closed, "@O_CLOSE", "6.1.1", "@UID", BCCAS.Current.User.UID)
        Dim number = 1 + Rows(db.ConnectionString(), "SEND_LOG_VBK_4212U_SELECT").Rows.Cast(Of DataRow).
            Where(Function(r) Not IsDBNull(r("D_SEND")) AndAlso CDate(r("D_SEND")).Date = Date.Today AndAlso r.Table.Columns.Contains("ARJ_NPP") AndAlso Not IsDBNull(r("ARJ_NPP"))).
            Select(Function(r) CInt(r("ARJ_NPP"))).DefaultIfEmpty(0).Max()
        Dim protocols = NewFolder()
        Dim listed As New List(Of String)
        Dim written As String = Nothing, archive As String = Nothing
        Dim main = MainWindow()
        Dim kept = {Common.gPathProtokol, Common.gPathCentralBank}
        Common.gPathProtokol = protocols
        Common.gPathCentralBank = NewFolder()
        Try
            Using answers = New ModalAnswers().Answer(Of FrmSendCB_s102)(
                Sub(f)
                    f.tbD_CLOSE_BEG.Text = closed.ToString("dd.MM.yyyy")
                    f.tbD_CLOSE_END.Text = closed.ToString("dd.MM.yyyy")
                    f.btnUsl.PerformClick()
                    listed.AddRange(f.gridPS.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("N_PS").FormattedValue)))
                    f.btnGo.PerformClick()
                    written = CStr(f.GetType().GetField("gPathVBK", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                End Sub)
                Run(main, "mnuVBKContract_s102_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Всего обработано Ведомостей банковского контроля : 1") AndAlso
                                    t.Contains("В архив включено Ведомостей банковского контроля : 1"))
                archive = answers.Texts.Select(Function(t) Text.RegularExpressions.Regex.Match(t, "Сформирован архив (\S+)").Groups(1).Value).First(Function(a) a <> "")
            End Using
        Finally
            CloseMainWindow()
            Common.gPathProtokol = kept(0)
            Common.gPathCentralBank = kept(1)
        End Try
        Assert.Equal({nPs}, listed.ToArray())
        Dim name = "VBK" & nPs.Substring(0, 8) & "_1000_0000_1_1_1000_0000.xml"
        Assert.Contains("<Pasport>" & nPs & "</Pasport>", File.ReadAllText(Path.Combine(written, name)))
        Assert.EndsWith("ZVBK10000000_" & Format(Common.gBaseDate, "yyMMdd") & "_" & number.ToString("00") & ".arj", archive)
        Assert.Contains(name, ArjListing(archive))
        Dim protocol = File.ReadAllText(Path.Combine(protocols, "ZVBK" & Format(Common.gBaseDate, "yyyyMMdd") & "_" & number.ToString("00") & ".TXT"), Text.Encoding.Default)
        Assert.Contains(nPs & "   " & name & "  Соответствует", protocol)
        Dim logged = Rows(db.ConnectionString(), "SEND_LOG_VBK_4212U_SELECT").Rows.Cast(Of DataRow).Single(Function(r) CInt(r("PS_ID")) = psID)
        Assert.Equal({1, 0, closed.Year, closed.Month, number}, {CInt(logged("REPORT_TYPE")), CInt(logged("VBK_TYPE")), CInt(logged("YEAR")), CInt(logged("MONTH")), CInt(logged("ARJ_NPP"))})
    End Sub

    ' 13.19 4927-У (скрыт) → ВБК (контракты), пункт 14: for the last decade (21-31) of March 2021 the UK with a payment on 28.03.2021
    ' is listed (VBK_LIST_TO_CB_S8A) and gets its VBK (the payment in section II) under the 4927-У name, found valid in the protocol, logged as sent (report type 0) and packed into the
    ' day's archive in the chosen folder. (The credit agreements' item takes the same path.)
    <Fact>
    Public Sub VbkPoint14_WritesTheSelectedUksVbkAndLogsIt()
        Dim nPs As String = Nothing, psID As Integer
        Dim client = ClientWithUk(nPs, psID, #2/1/2021#)
        Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client, "@PS_ID", psID, "@NPP", 1, "@D_REFER", New Date(2021, 3, 28),
               "@DIRECTION", "1", "@KODOP", "10100", "@VALP", "840", "@SUMP", 2500D, "@VALK", "840", "@SUMK", 2500D, "@KODS", "276", "@PRIZ_138", "2")
        Dim folder = NewFolder(), protocols = NewFolder()
        Dim main = MainWindow()
        Dim kept = Common.gPathProtokol
        Common.gPathProtokol = protocols
        Try
            Using answers = New ModalAnswers().Answer(Of FrmSendCB_s8A)(
                Sub(f)
                    f.cmbYear.SelectedItem = "2021"
                    f.cmbMonth.SelectedIndex = 2
                    f.cmbDekade.SelectedIndex = 2
                    f.tbFilePath.Text = folder
                    f.btnReport.PerformClick()
                End Sub)
                Run(main, "mnuVBKContract_s8A_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Всего обработано Ведомостей банковского контроля : 1") AndAlso
                                    t.Contains("- без ошибок : 1") AndAlso t.Contains("включено Ведомостей банковского контроля : 1"))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathProtokol = kept
        End Try
        Dim name = "VBK" & nPs.Substring(0, 8) & "_1000_0000_1_1_1000_0000.xml"
        Dim protocol = File.ReadAllText(Path.Combine(protocols, "VBK" & Format(Common.gBaseDate, "yyyyMMdd") & ".txt"), Text.Encoding.Default)
        Assert.Contains("3 декада март 2021 г.", protocol)
        Assert.Contains(nPs & "   " & name & "  Соответствует", protocol)
        Dim xml = File.ReadAllText(Path.Combine(ArjExtracted(Path.Combine(folder, "VBK10000000_" & Format(Common.gBaseDate, "yyMMdd") & ".arj")), name))
        Assert.Matches("<Table6 [^>]*nRec=""1"">\s*<Rec RecID=""1""[\s\S]*<D202>28/03/2021</D202>", xml)
        Dim logged = Rows(db.ConnectionString(), "SEND_LOG_VBK_4212U_SELECT").Rows.Cast(Of DataRow).Single(Function(r) CInt(r("PS_ID")) = psID)
        Assert.Equal({0, 0, 2021, 3, 3}, {CInt(logged("REPORT_TYPE")), CInt(logged("VBK_TYPE")), CInt(logged("YEAR")), CInt(logged("MONTH")), CInt(logged("DEKADE"))})
    End Sub

    ' 13.19 4927-У (скрыт) → Формирование транспортного файла, строка 124: the folder's VBK archives of this bank are listed
    ' (another bank's not); the heading file names the chosen archive and the report date; both are packed into
    ' TRANSFER.ARJ in the target folder.
    <Fact>
    Public Sub TransportFile_ListsTheBanksArchivesAndWritesTheHeading()
        ReadBCCASSET()
        Dim archives = NewFolder(), target = NewFolder()
        Dim own = "ZVBK10000000_261210_01.ARJ"
        File.WriteAllText(Path.Combine(archives, own), "arj")
        File.WriteAllText(Path.Combine(archives, "ZVBK20000000_261210_01.ARJ"), "arj")
        ' A file of a short name beside them is no archive of the bank.
        File.WriteAllText(Path.Combine(archives, "ZV"), "")
        Dim listed As New List(Of String)
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers().Answer(Of FrmSendCB_ARJ)(
                Sub(f)
                    ' A folder that does not exist, picked first, is refused; the right one picked next serves.
                    f.tbFilePathWithArc.Text = archives & "_нет"
                    Run(f, "FillGridArch")
                    f.tbFilePathWithArc.Text = archives
                    Run(f, "FillGridArch")
                    listed.AddRange(f.gridArch.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("FileName").FormattedValue)))
                    f.tbFilePath.Text = target
                    f.tbReportDate.Text = "10.12.2026"
                    f.gridArch.ChooseAllRows(True)
                    f.btnCreateArch.PerformClick()
                End Sub)
                Run(main, "mnuVBKTransportArch_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Транспортный файл TRANSFER.ARJ успешно сформирован"))
            End Using
        Finally
            CloseMainWindow()
        End Try
        Assert.Equal({own}, listed)
        Dim packed = ArjListing(Directory.GetFiles(target).Single(Function(f) Path.GetFileName(f).ToUpper() = "TRANSFER.ARJ"))
        Assert.Contains(own, packed)
        Assert.DoesNotContain("ZVBK20000000", packed)
        Dim heading = XDocument.Load(Path.Combine(archives, "заголовок.xml"))
        Dim data = heading.Root.Element("Сведения").Element("Данные")
        Assert.Equal("VBKClose", CStr(heading.Root.Element("Сведения").Attribute("Код")))
        Assert.Equal("1000", CStr(heading.Root.Element("Сведения").Element("Отправитель").Attribute("РегНомер")))
        Assert.Equal("2026-12-10", CStr(data.Attribute("ОтчетнаяДата")))
        Assert.Equal({own}, data.Elements("Файл").Select(Function(x) CStr(x.Attribute("Имя"))))
    End Sub

    ' The same job when a listed archive is taken from the folder before the press: ARJ32 cannot pack it, its error is shown
    ' and no transport file is reported made.
    <Fact>
    Public Sub TransportFile_ReportsNoSuccessWhenAnArchiveCannotBePacked()
        ReadBCCASSET()
        Dim archives = NewFolder(), target = NewFolder()
        Dim own = "ZVBK10000000_261210_01.ARJ"
        File.WriteAllText(Path.Combine(archives, own), "arj")
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers().Answer(Of FrmSendCB_ARJ)(
                Sub(f)
                    f.tbFilePathWithArc.Text = archives
                    Run(f, "FillGridArch")
                    f.tbFilePath.Text = target
                    f.tbReportDate.Text = "10.12.2026"
                    f.gridArch.ChooseAllRows(True)
                    File.Delete(Path.Combine(archives, own))
                    f.btnCreateArch.PerformClick()
                End Sub)
                Run(main, "mnuVBKTransportArch_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Ошибка при добавлении файла в архив"))
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("успешно сформирован"))
            End Using
        Finally
            CloseMainWindow()
        End Try
    End Sub

    ''' <summary>A payment of a new client with one declaration (ДТ) linked to it: (client, payment, ДТ).</summary>
    Private Function PaymentWithDt(nd As String) As Integer()
        Dim name = "ООО «788 " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Dim client = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@NAMER_FOR_LIST", name, "@INN", "7701000788")
        ' A payment credited to the client (direction 1) today, and its ДТ as the payment's ДТ card (FrmOplata_DT) sends it.
        Dim payment = Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client, "@NPP", 1, "@D_REFER", Common.gBaseDate.Date,
                             "@DIRECTION", "1", "@KODOP", "10100", "@SUMP", 1500D, "@VALP", "840")
        Dim dt = Insert(db.ConnectionString(), "OPLATA_DT_INSERT", "@DT_ID", "@RESIDENT_ID", client, "@OPL_ID", payment, "@ND", nd, "@G0121", DBNull.Value,
                        "@G221", "840", "@G222", 1500D, "@G28221", "", "@G28212", "", "@STATUS_DT", 0)
        Return {client, payment, dt}
    End Function

    ' 13.29 788-П → Формирование запросов информации о ДТ: the client's credited payment of the day with its ДТ is listed
    ' (P788_INFO_SELECT) and chosen; its ДТ is marked as queried and goes into the query the database registers, written under its name
    ' (UKDT_, as the archive builder looks for it), declared windows-1251; the performer's details are kept.
    <Fact>
    Public Sub DtQuery_MarksTheChosenDtAndWritesTheQuery()
        Dim nd = "10702010/" & Format(Common.gBaseDate, "ddMMyy") & "/" & New Random().Next(1000000, 9999999)
        Dim ids = PaymentWithDt(nd)
        Dim bank = "Банк " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim folder = NewFolder()
        Dim listed As New List(Of String)
        Dim main = MainWindow()
        Dim kept = Common.gPathToZAPROS788P
        Common.gPathToZAPROS788P = folder
        Try
            Using answers = New ModalAnswers().Answer(Of Frm788P_ZAPROS)(
                Sub(f)
                    Dim residents = CType(f.GetType().GetField("DS_Residents", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), DataSet).Tables(0).Rows.Cast(Of DataRow).ToList()
                    f.cmbResidents.SelectedIndex = residents.FindIndex(Function(r) CInt(r("RESIDENT_ID")) = ids(0)) + 1
                    f.btnSelect.PerformClick()
                    Dim list = CType(f.GetType().GetField("DSXml", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), DataSet).Tables(0)
                    listed.AddRange(list.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ND"))))
                    f.tbNAMEB.Text = bank
                    f.tbFIO_F.Text = "Иванов" : f.tbFIO_I.Text = "Иван" : f.tbDOL.Text = "Специалист" : f.tbTEL.Text = "100-00-00"
                    f.btnSelectAll.PerformClick()
                    f.btnMakeXML.PerformClick()
                End Sub)
                Run(main, "mnu788P_Zapros_Make_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Запрос по выбранным из списка ДТ сформирован и записан в каталог:"))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathToZAPROS788P = kept
        End Try
        Assert.Equal({nd}, listed)
        Dim fileName = Path.GetFileName(Directory.GetFiles(folder).Single())
        Assert.Matches("^UKDT_.{26}$", fileName)
        Assert.Contains(Rows(db.ConnectionString(), "P788_QUERY_SELECT").Rows.Cast(Of DataRow), Function(r) CStr(r("QUERY_FILENAME")) = fileName AndAlso CStr(r("BANK_NAME")) = bank)
        Dim query = XDocument.Load(Path.Combine(folder, fileName))
        Assert.Equal("windows-1251", query.Declaration.Encoding)
        Assert.Contains(query.Root.Descendants(), Function(e) CStr(e.Attribute("ND")) = nd)
        Dim marked = Rows(db.ConnectionString(), "OPLATA_DT_SELECT", "@RESIDENT_ID", ids(0), "@OPL_ID", ids(1)).Rows.Cast(Of DataRow).Single()
        Assert.Equal(1, CInt(marked("STATUS_DT")))
        Assert.Equal(bank, INIFILES.GetPrivateIni(Common.gAppName, "1_788P_ZAPROS_NAMEB", Common.gBCCASSETFileName))
    End Sub

    ' 13.30 788-П → Формирование архивных файлов с запросами информации о ДТ: the signed query of the folder, named as the
    ' database names it (13.29), is listed, packed into the day's archive in the archive folder and registered with it;
    ' the protocol opens in notepad.
    <Fact>
    Public Sub DtQueryArchive_PacksTheSignedQueries()
        ReadBCCASSET()
        Dim signed = NewFolder(), archives = NewFolder(), protocols = NewFolder()
        Dim query = "UKDT_" & Common.gBankRegNumber.Replace("/", "_") & "_" & Format(Date.Today, "yyyyMMdd") & "_" & New Random().Next(100, 999) & ".xml"
        File.WriteAllText(Path.Combine(signed, query), "<P788_QUERY/>", Text.Encoding.GetEncoding(1251))
        Dim before = Rows(db.ConnectionString(), "P788_QUERY_ARJ_SELECT").Rows.Count
        Dim notepads = Running("notepad.exe")
        Dim main = MainWindow()
        Dim kept = {Common.gPathToZAPROS788P_KA_Secret, Common.gPathToZAPROS788P_ARJ, Common.gPathProtokol, gPathTemp}
        Dim shownRow As String = Nothing
        Common.gPathToZAPROS788P_KA_Secret = signed
        Common.gPathToZAPROS788P_ARJ = archives
        Common.gPathProtokol = protocols
        gPathTemp = NewFolder()
        Try
            Using answers = New ModalAnswers().Answer(Of Frm788P_ZAPROS_ARJ)(
                Sub(f)
                    f.btnSelectAll.PerformClick()
                    f.btnMakeFile.PerformClick()
                End Sub)
                Run(main, "mnu788P_Zapros_Arj_Click")
                Assert.True(answers.Texts.Any(Function(t) t.Contains("успешно сформирован")), String.Join(" | ", answers.Texts))
            End Using
            ' 13.31 Журнал регистрации архивных файлов shows the archive in its fields (P788_QUERY_ARJ_SELECT answers its columns).
            Dim arj = Path.GetFileName(Directory.GetFiles(archives).Single())
            Using answers = New ModalAnswers().Answer(Of Frm788P_ZAPROS_JOURNAL)(Sub(f) shownRow = Shown(f, f.GridDoc, f.tbDATE_O, arj))
                Run(main, "mnu788P_Zapros_Journal_Click")
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("Ошибка"))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathToZAPROS788P_KA_Secret = kept(0)
            Common.gPathToZAPROS788P_ARJ = kept(1)
            Common.gPathProtokol = kept(2)
            gPathTemp = kept(3)
        End Try
        Dim archive = Directory.GetFiles(archives).Single()
        Assert.Contains(query, ArjListing(archive))
        Dim journal = Rows(db.ConnectionString(), "P788_QUERY_ARJ_SELECT").Rows
        Assert.Equal(before + 1, journal.Count)
        Assert.Equal(Path.GetFileName(archive), CStr(journal(journal.Count - 1)("ARJ_FILENAME")))
        Assert.EndsWith(".txt", Started("notepad.exe", notepads).Single())
        Assert.Matches("^(\d\d\.\d\d\.\d{4}) \1$", shownRow)
    End Sub

    ' 13.34 788-П → ФТС → Формирование архивных файлов с электронными сообщениями: the signed message of the folder, named
    ' as the database names it (13.33), is listed, packed into the day's archive in the archive folder and registered
    ' with it; the protocol opens in notepad. 13.35: after FTS's receipt on the message is loaded (13.36, which sends it as
    ' its text), the journal's «Детализация» shows the stored receipt and writes it back, with the message's status by
    ' name and the archive's counts by status; «Удалить … из базы данных» there and in the journal (a notice stored on the
    ' archive) clears the stored receipt and notice, the message and archive stay.
    <Fact>
    Public Sub CreditingArchive_PacksTheSignedMessages()
        ReadBCCASSET()
        Dim signed = NewFolder(), archives = NewFolder(), protocols = NewFolder()
        Dim message = "NALKO_" & Common.gBankRegNumber.Replace("/", "_") & "_" & Format(Date.Today, "yyyyMMdd") & "_" & New Random().Next(100, 999) & ".xml"
        File.WriteAllText(Path.Combine(signed, message), "<P788_ES/>", Text.Encoding.GetEncoding(1251))
        File.WriteAllText(Path.Combine(signed, message & "." & [GLOBAL].gExpUKEP), "signature")
        Dim before = Rows(db.ConnectionString(), "P788_ES_ARJ_SELECT").Rows.Count
        Dim notepads = Running("notepad.exe")
        Dim main = MainWindow()
        Dim kept = {Common.gPathToES788P_KA_Secret, Common.gPathToES788P_ARJ, Common.gPathProtokol, gPathTemp, Common.gPathToES788P_KVIT}
        Dim shownRow As String = Nothing, stored As String = Nothing, writtenBack As Byte() = Nothing, storedNotice As Byte() = Nothing
        Dim counts As String = Nothing, status As String = Nothing, noticeShown As String = Nothing, left As Object() = Nothing, cleared As Object() = Nothing, stamped As String = Nothing
        Dim notice = Path.Combine(NewFolder(), "UVARH" & message)
        File.WriteAllText(notice, "<UV/>")
        Common.gPathToES788P_KA_Secret = signed
        Common.gPathToES788P_ARJ = archives
        Common.gPathProtokol = protocols
        gPathTemp = NewFolder()
        Common.gPathToES788P_KVIT = NewFolder()
        ' FTS's receipt on the message, named after it (F…) in the format Frm788P_ES_KVIT parses.
        Dim receipt = Path.Combine(Common.gPathToES788P_KVIT, "F" & message.Substring(1))
        File.WriteAllText(receipt, "<?xml version=""1.0"" encoding=""windows-1251""?><KVIT><REZ_ES>принято</REZ_ES>" &
                          "<DATE_ES>" & Format(Date.Today, "dd/MM/yyyy") & "</DATE_ES><TIME_ES>09:00:00</TIME_ES><DATE_KVIT>" & Format(Date.Today, "dd/MM/yyyy") &
                          "</DATE_KVIT><TIME_KVIT>15:30:00</TIME_KVIT><SIZE_ES>10</SIZE_ES><OPER>Служба ФТС</OPER><TEL_OPER>1</TEL_OPER></KVIT>", Text.Encoding.GetEncoding(1251))
        Dim receiptBytes = File.ReadAllBytes(receipt)
        Try
            Using answers = New ModalAnswers().Answer(Of Frm788P_ES_ARJ)(
                Sub(f)
                    f.btnSelectAll.PerformClick()
                    f.btnMakeFile.PerformClick()
                End Sub)
                Run(main, "mnu788P_ES_Arj_Click")
                Assert.True(answers.Texts.Any(Function(t) t.Contains("успешно сформирован")), String.Join(" | ", answers.Texts))
            End Using
            ' 13.35 Журнал регистрации архивных файлов shows the archive in its fields (P788_ES_ARJ_SELECT answers its columns).
            Dim arj = Path.GetFileName(Directory.GetFiles(archives).Single())
            Using answers = New ModalAnswers().Answer(Of Frm788P_ES_JOURNAL)(Sub(f) shownRow = Shown(f, f.GridDoc, f.tbDATE_O, arj))
                Run(main, "mnu788P_ES_Journal_Click")
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("Ошибка"))
            End Using
            Using answers = New ModalAnswers().Answer(Of Frm788P_ES_KVIT)(Sub(f) f.btnSaveKvitok.PerformClick())
                Run(main, "mnu788P_ES_Kvit_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Приём квитанций о принятии (непринятии) ЭС осуществлён успешно."))
            End Using
            Using answers = New ModalAnswers().
                Answer(Of Frm788P_ES_JOURNAL)(
                    Sub(f)
                        Shown(f, f.GridDoc, f.tbDATE_O, arj)
                        f.tbReplyFile.Text = notice
                        f.btnSave.PerformClick()
                        Dim row = DsRows(f).Single(Function(r) CStr(r("ARJ_FILENAME")) = arj)
                        counts = String.Join("/", {"COUNT_ES", "COUNT_ES_SEND", "COUNT_ES_ACSEPT", "COUNT_ES_ERROR"}.Select(Function(c) row(c).ToString()))
                        stamped = String.Format("{0:dd.MM.yyyy}|{1}", row("DKOR"), row("UID_NAME"))
                        f.btnSave.PerformClick()
                        storedNotice = CType(DsRows(f).Single(Function(r) CStr(r("ARJ_FILENAME")) = arj)("REPLY"), Byte())
                        f.btnEdit.PerformClick()
                        noticeShown = f.LblImageInDB.Text
                        f.btnDelReplyInDB.PerformClick()
                        cleared = New Object() {f.LblImageInDB.Text, DsRows(f).Single(Function(r) CStr(r("ARJ_FILENAME")) = arj)("REPLY")}
                    End Sub).
                Answer(Of Frm788P_ES_JOURNAL_DETAILS)(
                    Sub(f)
                        stored = f.LblImageInDB.Text
                        Dim temp = CStr(f.GetType().GetField("strFULLNAME_FILE_FROM_DB_TEMP", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                        If temp <> "" Then writtenBack = File.ReadAllBytes(temp)
                        status = DsRows(f).Single()("STATUS_CHECK_DESCR").ToString()
                        f.btnDelReplyInDB.PerformClick()
                        left = New Object() {DsRows(f).Count, f.LblImageInDB.Text}
                    End Sub)
                answers.Yes = True
                Run(main, "mnu788P_ES_Journal_Click")
                Assert.False(answers.Texts.Any(Function(t) t.Contains("Ошибка")), String.Join(" | ", answers.Texts))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathToES788P_KA_Secret = kept(0)
            Common.gPathToES788P_ARJ = kept(1)
            Common.gPathProtokol = kept(2)
            gPathTemp = kept(3)
            Common.gPathToES788P_KVIT = kept(4)
        End Try
        Assert.Equal("В базе данных есть файл с Квитанцией: " & Path.GetFileName(receipt), stored)
        ' The window writes back the stored receipt as it was received.
        Assert.Equal(receiptBytes, writtenBack)
        ' Saved twice, the second time from the temp copy of the stored notice, the notice stays as the file was.
        Assert.Equal(File.ReadAllBytes(notice), storedNotice)
        Assert.Equal("1/0/1/0", counts)
        ' The correction is stamped: «Дата корректировки» today, by the user.
        Assert.Equal(Format(Date.Today, "dd.MM.yyyy") & "|Пользователь", stamped)
        Assert.Equal("Получена квитанция о принятии", status)
        Assert.Equal(New Object() {1, ""}, left)
        Assert.Equal("В базе данных есть файл с уведомлением: " & Path.GetFileName(notice), noticeShown)
        Assert.Equal(New Object() {"", DBNull.Value}, cleared)
        Dim archive = Directory.GetFiles(archives).Single()
        Assert.Contains(message, ArjListing(archive))
        Dim journal = Rows(db.ConnectionString(), "P788_ES_ARJ_SELECT").Rows
        Assert.Equal(before + 1, journal.Count)
        Assert.Equal(Path.GetFileName(archive), CStr(journal(journal.Count - 1)("ARJ_FILENAME")))
        Assert.EndsWith(".txt", Started("notepad.exe", notepads).Single())
        Assert.Matches("^(\d\d\.\d\d\.\d{4}) \1$", shownRow)
    End Sub

    ' 13.33 788-П → ФТС → Формирование электронных сообщений с информацией о зачислении: the client's credited payment of
    ' the day with a ДТ is listed (P788_OPLATA_INFO_SELECT) and chosen; its ДТ take the «ЭС сформировано» status and go into the message the database
    ' registers, written under its name (NALKO_, as the archive builder looks for it), declared windows-1251.
    <Fact>
    Public Sub CreditingMessage_MarksThePaymentAndWritesTheMessage()
        Dim nd = "10702010/" & Format(Common.gBaseDate, "ddMMyy") & "/" & New Random().Next(1000000, 9999999)
        Dim ids = PaymentWithDt(nd)
        Dim bank = "Банк " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim folder = NewFolder()
        Dim listed As New List(Of Integer)
        Dim main = MainWindow()
        Dim kept = Common.gPathToES788P
        Common.gPathToES788P = folder
        Try
            Using answers = New ModalAnswers().Answer(Of Frm788P_ES)(
                Sub(f)
                    Dim residents = CType(f.GetType().GetField("DS_Residents", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), DataSet).Tables(0).Rows.Cast(Of DataRow).ToList()
                    f.cmbResidents.SelectedIndex = residents.FindIndex(Function(r) CInt(r("RESIDENT_ID")) = ids(0)) + 1
                    f.btnSelect.PerformClick()
                    Dim list = CType(f.GetType().GetField("DSXml", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), DataSet).Tables(0)
                    listed.AddRange(list.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("OPL_ID"))))
                    f.tbNAMEB.Text = bank
                    f.tbFIO_F.Text = "Иванов" : f.tbFIO_I.Text = "Иван" : f.tbDOL.Text = "Специалист" : f.tbTEL.Text = "100-00-00"
                    f.btnSelectAll.PerformClick()
                    f.btnMakeXML.PerformClick()
                End Sub)
                Run(main, "mnu788P_ES_Make_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("ЭС по выбранным из списка зачислениям сформирован и записан в каталог:"))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathToES788P = kept
        End Try
        Assert.Equal({ids(1)}, listed)
        Dim fileName = Path.GetFileName(Directory.GetFiles(folder).Single())
        Assert.Matches("^NALKO_.{26}$", fileName)
        Assert.Contains(Rows(db.ConnectionString(), "P788_ES_SELECT").Rows.Cast(Of DataRow), Function(r) CStr(r("ES_FILENAME")) = fileName AndAlso CStr(r("BANK_NAME")) = bank)
        Dim message = XDocument.Load(Path.Combine(folder, fileName))
        Assert.Equal("windows-1251", message.Declaration.Encoding)
        Assert.Contains(message.Root.Descendants(), Function(e) CStr(e.Attribute("ND")) = nd)
        Dim marked = Rows(db.ConnectionString(), "OPLATA_DT_SELECT", "@RESIDENT_ID", ids(0), "@OPL_ID", ids(1)).Rows.Cast(Of DataRow).Single()
        Assert.Equal(7, CInt(marked("STATUS_DT")))
    End Sub

    ' 13.23 4498-У → Формирование ЭВБК и архивных файлов: for the decade's violation of 173-ФЗ art. 19 on a contract, the
    ' electronic VBK of the UK is written under its name and listed for the archive, which is named for the period as the
    ' first of the day; the VBK is packed into that archive in the archive folder, which is registered.
    ' 13.23 «Очистка журнала» then takes the period's archive and its lines out of the journal: the next archive is number 1 again.
    ' The violation, never marked, is included in the ES, also once another violation of the decade, entered by hand, has
    ' been corrected (13.22 «Изменить» → «Записать»).
    <Fact>
    Public Sub ElectronicVbk_WritesTheViolatingUksVbk()
        Dim nPs As String = Nothing, psID As Integer
        Dim client = ClientWithUk(nPs, psID)
        ' The norm and the violation as their cards save them: the UK number and the norm's act and point are joined.
        Dim norm = Insert(db.ConnectionString(), "TYPES_VIOLATIONS_INSERT", "@VIOLATION_TYPE", "@N_ACCEPT_AKT", "173-ФЗ",
                          "@D_ACCEPT_AKT", New Date(2003, 12, 10), "@N_PUNKT", "статья 19, часть 1, пункт 1", "@NAME_REGULATORY_ACT", "Федеральный закон 173-ФЗ")
        Dim violation = Insert(db.ConnectionString(), "VIOLATIONS_INSERT", "@VIOLATION_ID", "@YEAR", "2025", "@MONTH", "06", "@DECADE", 1,
                               "@RESIDENT_ID", client, "@PS_ID", psID, "@DATE_VIOLATION", New Date(2025, 6, 5),
                               "@KOD_VAL", "840", "@SUM_VIOLATION", 1000D, "@VIOLATION_TYPE", norm,
                               "@PR_USER_ADD", "Рекомендовано системой", "@PS_IV_I_ID", 1, "@VIOLATION_NPP", 1)
        ' The one entered by hand, as the violation card saves it (Frm4498U_ADD.AddViolation.vb:73): the client's, of a 181-И norm, no UK.
        Dim handNorm = Insert(db.ConnectionString(), "TYPES_VIOLATIONS_INSERT", "@VIOLATION_TYPE", "@N_ACCEPT_AKT", "181-И",
                              "@D_ACCEPT_AKT", New Date(2017, 8, 16), "@N_PUNKT", "5.7", "@NAME_REGULATORY_ACT", "Инструкция 181-И")
        Dim byHand = Insert(db.ConnectionString(), "VIOLATIONS_INSERT", "@VIOLATION_ID", "@UID", 1, "@YEAR", "2025", "@MONTH", "06", "@DECADE", 1,
                            "@RESIDENT_ID", client, "@DATE_VIOLATION", New Date(2025, 6, 6), "@KOD_VAL", "840", "@SUM_VIOLATION", 500D,
                            "@VIOLATION_TYPE", handNorm, "@VIOLATION_NPP", 0)
        Dim vbk = NewFolder(), archives = NewFolder()
        Dim listed As New List(Of String)
        Dim archive As String = Nothing, made As Integer() = Nothing, renumbered As String = Nothing
        Dim before = Rows(db.ConnectionString(), "U4498_ARHVBK_SELECT").Rows.Count
        Dim lines = Rows(db.ConnectionString(), "U4498_ARHVBK_DETAILS_SELECT").Rows.Count
        Dim main = MainWindow()
        Dim kept = {Common.gPathToVBK4498U, Common.gPathToARJ4498U_VBK}
        Common.gPathToVBK4498U = vbk
        Common.gPathToARJ4498U_VBK = archives
        Try
            ' Выявление нарушений: the decade chosen, the hand-entered violation's card opened («Изменить») and saved («Записать»).
            Using answers = New ModalAnswers().
                Answer(Of Frm4498U)(
                    Sub(f)
                        Dim control = Function(named As String) f.GetType().GetProperty(named, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                        CType(control("cmbYear"), ComboBox).SelectedItem = "2025"
                        CType(control("cmbMonth"), ComboBox).SelectedIndex = 5
                        CType(control("cmbDecade"), ComboBox).SelectedIndex = 0
                        CType(control("GridVIOL"), BCCAS.Data.GridView).SetCurrentRow(New BCCAS.Data.PrimaryKey From {{"RESIDENT_ID", client}, {"VIOLATION_ID", byHand}, {"VIOLATION_NPP", 0}})
                        Run(f, "btnEdit_Click")
                    End Sub).
                Answer(Of Frm4498U_ADD)(Sub(f) f.BtnAdd.PerformClick())
                answers.Yes = True
                Run(main, "mnu4498_Make_ES_EVBK_ESPD_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Изменения внесены в базу данных."))
            End Using
            Using answers = New ModalAnswers().Answer(Of Frm4498U_EVBK)(
                Sub(f)
                    f.cmbYear.SelectedItem = "2025"
                    f.cmbMonth.SelectedIndex = 5
                    f.cmbDecade.SelectedIndex = 0
                    ' Leaving the period's box names the archive for the period and numbers it.
                    Run(f, "SetArchiveFileName")
                    archive = f.tbFileName.Text
                    f.btnMakeVBK.PerformClick()
                    listed.AddRange(f.gridVBK.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("UNK").FormattedValue)))
                    f.gridVBK.ChooseAllRows(True)
                    f.btnMakeFile.PerformClick()
                    made = {Rows(db.ConnectionString(), "U4498_ARHVBK_SELECT").Rows.Count, Rows(db.ConnectionString(), "U4498_ARHVBK_DETAILS_SELECT").Rows.Count}
                    f.btnClearLog.PerformClick()
                    renumbered = f.tbNUM_F.Text
                End Sub)
                answers.Yes = True
                Run(main, "mnu4498U_MakeVBK_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Информация удалена из журнала."))
                Assert.Contains(answers.Texts, Function(t) t.Contains("- обработано c ошибками    :   0"))
                Assert.Contains(answers.Texts, Function(t) t.Contains(archive & vbCrLf & "успешно сформирован."))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathToVBK4498U = kept(0)
            Common.gPathToARJ4498U_VBK = kept(1)
            Rows(db.ConnectionString(), "VIOLATIONS_DELETE", "@VIOLATION_ID", violation)
            Rows(db.ConnectionString(), "VIOLATIONS_DELETE", "@VIOLATION_ID", byHand)
        End Try
        Dim name = "VBK" & nPs.Substring(0, 8) & "_1000_0000_1_1_1000_0000.xml"
        Dim xml = File.ReadAllText(Path.Combine(vbk, name))
        Assert.Contains("<Pasport>" & nPs & "</Pasport>", xml)
        Assert.Contains(nPs, listed)
        Assert.Equal("ARHVBK250601_1000_0000_" & Format(Common.gBaseDate, "yyyyMMdd") & "_001.arj", archive)
        Assert.Contains(name, ArjListing(Path.Combine(archives, archive)))
        Assert.Equal({before + 1, lines + 1}, made)
        Assert.Equal({before, lines}, {Rows(db.ConnectionString(), "U4498_ARHVBK_SELECT").Rows.Count, Rows(db.ConnectionString(), "U4498_ARHVBK_DETAILS_SELECT").Rows.Count})
        Assert.Equal("1", renumbered)
    End Sub

    ' 13.24 4498-У → Формирование ЭСПД и архивных файлов: the decade's violation with its certificate (СПД) is listed; its
    ' electronic copy is made from the certificate's print, kept and matched to the violation; the ЭСПД is written under
    ' its name into the day's folder and packed into the day's first archive in the archive folder. «Очистка журнала» then
    ' takes the period's archive and its lines out of the journal: the next archive is number 1 again.
    <Fact>
    Public Sub Espd_MakesTheCopyAndWritesTheEspd()
        Dim nPs As String = Nothing, psID As Integer
        Dim client = ClientWithUk(nPs, psID)
        ' The PD as the 181-И PD card saves it and the violation referring to it as the violation card does: its UK number,
        ' certificate and dates are the database's join.
        Dim pd = Insert(db.ConnectionString(), "SPR_CONFIRM_INSERT", "@PD_ID", "@RESIDENT_ID", client, "@PS_ID", psID, "@SPR_ID", 1, "@NPP", 1,
                        "@KODD", "01_3", "@D_PRED", New Date(2025, 7, 3), "@D_DOC", New Date(2025, 6, 30), "@N_GTD", "10130010/300625/0000001",
                        "@VALP", "840", "@SUMP", 7000D, "@VALK", "840", "@SUMK", 7000D, "@DOG_ID", DBNull.Value, "@DOG_NPP", DBNull.Value, "@PRIZ_138", "2")
        Dim violation = Insert(db.ConnectionString(), "VIOLATIONS_INSERT", "@VIOLATION_ID", "@YEAR", "2025", "@MONTH", "07", "@DECADE", 1,
                               "@RESIDENT_ID", client, "@PS_ID", psID, "@SPR_TYPE", "SPR_CONFIRM", "@PD_ID", pd, "@VIOLATION_NPP", 1)
        Dim espd = NewFolder(), archives = NewFolder()
        Dim listed As New List(Of Integer)
        Dim ticked As Boolean, made As Integer() = Nothing, renumbered As String = Nothing
        Dim before = {Rows(db.ConnectionString(), "U4498_ARHSPD_SELECT").Rows.Count, Rows(db.ConnectionString(), "U4498_ARHSPD_DETAILS_SELECT").Rows.Count}
        Dim main = MainWindow()
        Dim kept = Common.gPathTemp
        Common.gPathTemp = NewFolder()
        Try
            Using answers = New ModalAnswers().Answer(Of Frm4498U_ESPD)(
                Sub(f)
                    f.cmbYear.SelectedItem = "2025"
                    f.cmbMonth.SelectedIndex = 6
                    f.cmbDecade.SelectedIndex = 0
                    Run(f, "FillgridSPD")
                    listed.AddRange(f.gridSPD.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("VIOLATION_ID").Value)))
                    f.gridSPD.ChooseAllRows(True)
                    f.btnCreateECopy.PerformClick()
                    ticked = CBool(f.gridSPD.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("VIOLATION_ID").Value) = violation).Cells("FILES_ID_INFO").FormattedValue)
                    f.tbDATE_O.Text = f.tbDATE_F.Text
                    f.tbArchFolder.Text = archives
                    f.tbESPDFolder.Text = espd
                    f.gridSPD.ChooseAllRows(True)
                    f.btnCreateArchive.PerformClick()
                    made = {Rows(db.ConnectionString(), "U4498_ARHSPD_SELECT").Rows.Count, Rows(db.ConnectionString(), "U4498_ARHSPD_DETAILS_SELECT").Rows.Count}
                    f.btnClearLog.PerformClick()
                    renumbered = f.tbNUM_F.Text
                End Sub)
                answers.Yes = True
                Run(main, "mnu4498U_MakeESPD_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Формирование электронных копий и сопоставление с ними документов выполнено."))
                Assert.Contains(answers.Texts, Function(t) t.Contains("ARHSPD250701_1000_0000_" & Format(Common.gBaseDate, "yyyyMMdd") & "_001.arj") AndAlso t.Contains("успешно сформирован"))
                Assert.Contains(answers.Texts, Function(t) t.Contains("Информация удалена из журнала."))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathTemp = kept
        End Try
        ' An auditor gets the decade's violation listed, but neither copies nor an archive made of it.
        Dim buttons As String = Nothing
        main = MainWindow()
        Try
            AsAuditor(Sub()
                          Using answers = New ModalAnswers().Answer(Of Frm4498U_ESPD)(
                              Sub(f)
                                  f.cmbYear.SelectedItem = "2025"
                                  f.cmbMonth.SelectedIndex = 6
                                  f.cmbDecade.SelectedIndex = 0
                                  Run(f, "FillgridSPD")
                                  buttons = (f.gridSPD.RowCount > 0) & "|" & f.btnCreateECopy.Enabled & "|" & f.btnCreateArchive.Enabled
                              End Sub)
                              Run(main, "mnu4498U_MakeESPD_Click")
                          End Using
                      End Sub)
        Finally
            CloseMainWindow()
        End Try
        Assert.Equal("True|False|False", buttons)
        Assert.Equal({violation}, listed)
        Assert.True(ticked)
        Assert.Equal({before(0) + 1, before(1) + 1}, made)
        Assert.Equal(before, {Rows(db.ConnectionString(), "U4498_ARHSPD_SELECT").Rows.Count, Rows(db.ConnectionString(), "U4498_ARHSPD_DETAILS_SELECT").Rows.Count})
        Assert.Equal("1", renumbered)
        Dim matched = Rows(db.ConnectionString(), "VIOLATIONS_SELECT", "@RESIDENT_ID", client).Rows.Cast(Of DataRow).Single()
        Dim copy = Rows(db.ConnectionString(), "GRAFIC_FILES_SELECT_BY_ID", "@RESIDENT_ID", client, "@FILES_ID", CInt(matched("GF_FILES_ID"))).Rows(0)
        Rows(db.ConnectionString(), "VIOLATIONS_DELETE", "@VIOLATION_ID", violation)
        Assert.Equal("SPR_CONFIRM", CStr(copy("TYPE_DOC")))
        Dim name = "SPD" & nPs.Replace("/", "_") & "_1000_0000_20250703.PDF"
        Dim written = Path.Combine(espd, Format(Date.Now, "dd.MM.yyyy"), name)
        Assert.Equal(CType(copy("PIC"), Byte()).Take(CInt(New FileInfo(written).Length)).ToArray(), File.ReadAllBytes(written))
        Assert.StartsWith("%PDF", Text.Encoding.ASCII.GetString(File.ReadAllBytes(written), 0, 4))
        Assert.Contains(name, ArjListing(Path.Combine(archives, "ARHSPD250701_1000_0000_" & Format(Common.gBaseDate, "yyyyMMdd") & "_001.arj")))
    End Sub

    ' 13.25 4498-У → Формирование ЭС и архивных файлов: the decade's violation not yet sent goes into a new archive that the
    ' database registers with its message: the message is written under its name into the day's folder, declared utf-8,
    ' packed into the registered archive in the archive folder, and the protocol lists the violation with its counts.
    ' 13.26 Журнал регистрации архивных файлов ЭС then lists that archive; «Прием ИЭС» stores the CB's IES on it (the status
    ' named), and the archive is deleted; before, its «Детализация» lists the archive's message with its violation («Всего
    ' ЭС» 1), number, date and time made, status named; «Удалить информацию ИЭС» clears the stored IES (its file, date,
    ' status, operator), and the status filter «Отправлен» lists the archive so named. An IES «принят» received then, the
    ' filter «Принят» lists the archive, but not with «Только … ИЭС об отказе в принятии ЭС»: none of its ES was refused.
    ' A violation of the decade taken out of the ES (13.21 «Исключить из ЭС») stays out of the message and the archive.
    <Fact>
    Public Sub ViolationsMessage_WritesTheMessageAndPacksItIntoTheArchive()
        ReadBCCASSET()
        Dim messages = NewFolder(), archives = NewFolder(), protocols = NewFolder()
        Dim nPs As String = Nothing, psID As Integer
        Dim client = ClientWithUk(nPs, psID)
        ' The violation of the last decade of August 2025 as the violation card saves it (Frm4498U_ADD.AddViolation.vb:73).
        Dim norm = Insert(db.ConnectionString(), "TYPES_VIOLATIONS_INSERT", "@VIOLATION_TYPE", "@N_ACCEPT_AKT", "181-И",
                          "@D_ACCEPT_AKT", New Date(2017, 8, 16), "@N_PUNKT", "5.7", "@NAME_REGULATORY_ACT", "Инструкция 181-И")
        Dim violation = Insert(db.ConnectionString(), "VIOLATIONS_INSERT", "@VIOLATION_ID", "@UID", 1, "@YEAR", "2025", "@MONTH", "08", "@DECADE", 3,
                               "@RESIDENT_ID", client, "@DATE_VIOLATION", New Date(2025, 8, 25), "@KOD_VAL", "840", "@SUM_VIOLATION", 1500D,
                               "@VIOLATION_TYPE", norm, "@PS_ID", psID, "@VIOLATION_NPP", 0)
        Dim excluded = Insert(db.ConnectionString(), "VIOLATIONS_INSERT", "@VIOLATION_ID", "@UID", 1, "@YEAR", "2025", "@MONTH", "08", "@DECADE", 3,
                              "@RESIDENT_ID", client, "@DATE_VIOLATION", New Date(2025, 8, 26), "@KOD_VAL", "840", "@SUM_VIOLATION", 2500D,
                              "@VIOLATION_TYPE", norm, "@PS_ID", psID, "@VIOLATION_NPP", 0)
        ' «Исключить из ЭС» on its row, as Frm4498U.SaveSelectionOneRow sends it.
        Rows(db.ConnectionString(), "VIOLATIONS_UNSET_PR_TO_REPORT", "@BANK_ID", 1, "@YEAR", "2025", "@MONTH", "08", "@RESIDENT_ID", client.ToString(),
             "@VIOLATION_ID", excluded.ToString(), "@VIOLATION_NPP", "0", "@RC", 0)
        Dim bank = "Банк " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim main = MainWindow()
        Dim kept = Common.gPathProtokol
        Common.gPathProtokol = protocols
        Try
            Using answers = New ModalAnswers().Answer(Of Frm4498U_ES)(
                Sub(f)
                    f.cmbYear.SelectedItem = "2025"
                    f.cmbMonth.SelectedIndex = 7
                    f.cmbDecade.SelectedIndex = 2
                    f.tbDATE_O.Text = f.tbDATE_F.Text
                    f.tbArchFolder.Text = archives
                    f.tbESFolder.Text = messages
                    f.tbNAMEB.Text = bank
                    f.tbFIO_F.Text = "Иванов" : f.tbFIO_I.Text = "Иван" : f.tbFIO_O.Text = "" : f.tbDOL.Text = "Специалист"
                    f.tbTEL.Text = "100-00-00" : f.tbEMAIL.Text = ""
                    f.btnCreateArchive.PerformClick()
                End Sub)
                Run(main, "Mnu4498U_MakeES_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("сформирован архивный файл"))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathProtokol = kept
        End Try
        Dim archive = Rows(db.ConnectionString(), "U4498_ARHOS_SELECT").Rows.Cast(Of DataRow).Single(Function(r) CStr(r("BANK_NAME")) = bank)
        Dim osName = CStr(archive("OS_FILENAME"))
        Dim message = XDocument.Load(Path.Combine(messages, Format(Date.Now, "dd.MM.yyyy"), osName))
        Assert.Equal("utf-8", message.Declaration.Encoding)
        Assert.Contains(message.Root.Descendants(), Function(e) CStr(e.Attribute("VIOLATION_ID")) = violation.ToString())
        Assert.DoesNotContain(message.Root.Descendants(), Function(e) CStr(e.Attribute("VIOLATION_ID")) = excluded.ToString())
        Assert.StartsWith("ARHOS250803_", CStr(archive("ARJ_FILENAME")))
        Assert.Contains(osName, ArjListing(Path.Combine(archives, CStr(archive("ARJ_FILENAME")))))
        Dim protocol = File.ReadAllText(Directory.GetFiles(protocols, "4498U_*.txt").Single())
        Assert.Contains(nPs, protocol)
        Assert.Contains("Иванов Иван", protocol)
        Dim ofClient = Rows(db.ConnectionString(), "VIOLATIONS_SELECT", "@RESIDENT_ID", client).Rows.Cast(Of DataRow).ToList()
        Assert.Equal(CInt(archive("ARJ_ID")), CInt(ofClient.Single(Function(r) CInt(r("VIOLATION_ID")) = violation)("ARJ_ID")))
        Assert.True(IsDBNull(ofClient.Single(Function(r) CInt(r("VIOLATION_ID")) = excluded)("ARJ_ID")))
        Dim id = CInt(archive("ARJ_ID")), arj = CStr(archive("ARJ_FILENAME"))
        Dim regnb = BCCAS.Current.Bank.REGNB.Trim
        Dim ies = NewFolder()
        File.WriteAllText(Path.Combine(ies, "UV_1.xml"),
            "<UV><IDNOR>" & regnb.Substring(0, 4) & "_" & regnb.Substring(5, 4) & "</IDNOR><ARH>" & arj & "</ARH>" &
            "<REZ_ARH>Архивный файл не принят</REZ_ARH><DATE_UV>10.01.2024</DATE_UV><TIME_UV>12:00:00</TIME_UV><OPER>Петров</OPER><TEL_OPER>1</TEL_OPER></UV>")
        Dim listed As New List(Of String), stored As DataRow = Nothing, messagesShown As New List(Of String), countOs As Object = Nothing
        Dim cleared As String = Nothing, sent As String = Nothing, accepted As New List(Of Boolean)
        Dim iesAccepted = NewFolder()
        File.WriteAllText(Path.Combine(iesAccepted, "UV_2.xml"),
            "<UV><IDNOR>" & regnb.Substring(0, 4) & "_" & regnb.Substring(5, 4) & "</IDNOR><ARH>" & arj & "</ARH>" &
            "<REZ_ARH>Архивный файл принят</REZ_ARH><DATE_UV>11.01.2024</DATE_UV><TIME_UV>12:00:00</TIME_UV><OPER>Петров</OPER><TEL_OPER>1</TEL_OPER></UV>")
        main = MainWindow()
        Try
            Using answers = New ModalAnswers().
                Answer(Of Frm4498U_ES_KVIT)(
                    Sub(f)
                        f.tbPathToKVIT.Text = ies
                        f.btnSelect.PerformClick()
                        f.btnSaveKvitok.PerformClick()
                    End Sub).
                Answer(Of Frm4498U_ARHOS_JOURNAL)(
                    Sub(f)
                        Dim grid = CType(f.GridDoc, DataGridView)
                        listed.AddRange(grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("ARJ_FILENAME").Value)))
                        f.btnKVITOK.PerformClick()
                        stored = Rows(db.ConnectionString(), "U4498_ARHOS_SELECT").Rows.Cast(Of DataRow).Single(Function(r) CInt(r("ARJ_ID")) = id)
                        grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("ARJ_ID").Value) = id).Cells("ARJ_FILENAME")
                        countOs = grid.CurrentRow.Cells("COUNT_OS").Value & "|" & grid.CurrentRow.Cells("KVIT_REZ_ARH_DESCR").Value
                        f.btnEdit.PerformClick()
                    End Sub).
                Answer(Of Frm4498U_ARHOS_JOURNAL_DETAILS)(
                    Sub(f) messagesShown.AddRange(f.GridDoc.Rows.Cast(Of DataGridViewRow).Select(
                        Function(r) String.Format("{0} {1} {2} {3:dd.MM.yyyy} {4:dd.MM.yyyy HH:mm:ss} {5}", r.Cells("OS_FILENAME").Value, r.Cells("VIOLATIONS_COUNT").Value,
                                                  r.Cells("NUM_OS").Value, r.Cells("DATE_OS").Value, r.Cells("OS_D_MAKE").Value, r.Cells("KVIT_REZ_ES_DESCR").Value))))
                answers.Yes = True
                Run(main, "mnuARH_ES_Journal_Click")
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("Ошибка"))
                Assert.Contains(answers.Texts, Function(t) t.Contains("Сохранено ИЭС: 1."))
            End Using
            Using answers = New ModalAnswers().Answer(Of Frm4498U_ES_KVIT)(
                Sub(f)
                    f.tbPathToKVIT.Text = iesAccepted
                    f.btnSelect.PerformClick()
                    f.btnSaveKvitok.PerformClick()
                End Sub).Answer(Of Frm4498U_ARHOS_JOURNAL)(
                Sub(f)
                    Dim grid = CType(f.GridDoc, DataGridView)
                    grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("ARJ_ID").Value) = id).Cells("ARJ_FILENAME")
                    f.btnDelReplyInDB.PerformClick()
                    Dim row = Rows(db.ConnectionString(), "U4498_ARHOS_SELECT").Rows.Cast(Of DataRow).Single(Function(r) CInt(r("ARJ_ID")) = id)
                    cleared = f.LblImageInDB.Text & "|" & String.Join("|", {"KVIT", "KVIT_FILENAME", "KVIT_DATE", "KVIT_REZ_ARH", "KVIT_OPER"}.Select(Function(c) row(c).ToString()))
                    f.cmbPR_KVITOK_USL.SelectedIndex = 1
                    f.btnSelect.PerformClick()
                    sent = grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) CInt(r.Cells("ARJ_ID").Value) = id).Select(Function(r) CStr(r.Cells("KVIT_REZ_ARH_DESCR").Value)).FirstOrDefault()
                    f.btnKVITOK.PerformClick()
                    f.cmbPR_KVITOK_USL.SelectedIndex = 2
                    For Each refusedOnly In {False, True, False}
                        f.chkSTATUS_MINUS_CHECK.Checked = refusedOnly
                        f.btnSelect.PerformClick()
                        accepted.Add(grid.Rows.Cast(Of DataGridViewRow).Any(Function(r) CInt(r.Cells("ARJ_ID").Value) = id))
                    Next
                    grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("ARJ_ID").Value) = id).Cells("ARJ_FILENAME")
                    f.btnDel.PerformClick()
                End Sub)
                answers.Yes = True
                Run(main, "mnuARH_ES_Journal_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Изменения внесены в базу данных."))
            End Using
        Finally
            CloseMainWindow()
        End Try
        Assert.Contains(arj, listed)
        Assert.Equal({String.Format("{0} 1 {1} {2:dd.MM.yyyy} {3:dd.MM.yyyy HH:mm:ss} Отправлено, ожидает ИЭС о принятии ( об отказе в принятии )", osName, archive("NUM_ARJ"), archive("DATE_F"), archive("ARJ_D_CREATE"))}, messagesShown)
        Assert.Equal("|||||", cleared)
        Assert.Equal("Отправлен", sent)
        Assert.Equal({True, False, True}, accepted) ' «Принят» lists it; with «Только … об отказе» it is left out
        Assert.Equal("1|Не принят", countOs)
        Assert.Equal({"2", "Петров", "UV_1.xml"}, {stored("KVIT_REZ_ARH").ToString(), stored("KVIT_OPER").ToString(), stored("KVIT_FILENAME").ToString()})
        Assert.DoesNotContain(Rows(db.ConnectionString(), "U4498_ARHOS_SELECT").Rows.Cast(Of DataRow), Function(r) CInt(r("ARJ_ID")) = id)
    End Sub

    ' 11.2 Форма 0409665 → «Подробности расчёта»: the lines of the report the database lists are offered; for a line of
    ' section 1 chosen, one window with the section 1 details of the chosen month opens (none for section 2).
    <Fact>
    Public Sub F665Details_ShowsTheChosenSectionForTheMonth()
        ' Lines of 0409665 as F665_3_GRAFS_SELECT lists them for all contracts (type 0), of sections 1 and 2.
        Dim line1 = "Строка 1010", line2 = "Строка 2010"
        Dim offered As New List(Of String), titles As New List(Of String)
        Dim shown As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim viewerOf = Function() CType(GetType(FrmReportViewer).GetField("Viewer", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), CrystalDecisions.Windows.Forms.CrystalReportViewer)
        Dim text As String = Nothing
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers().
                Answer(Of Frm665DetailsCalc)(
                    Sub(f)
                        f.cmbYear.SelectedItem = "2025"
                        f.cmbMonth.SelectedIndex = 4
                        offered.AddRange(f.ChkListGrafs.Items.Cast(Of Object).Select(Function(x) x.ToString()))
                        f.ChkListGrafs.SetItemChecked(offered.IndexOf(line1), True)
                        f.btnRun.PerformClick()
                        titles.AddRange(Application.OpenForms.OfType(Of FrmReportViewer)().Select(Function(v) v.Text).Where(Function(t) t.StartsWith("Подробности расчёта")))
                        shown = CType(viewerOf().ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                        text = viewerOf().Controls(0).Text
                    End Sub).
                Answer(Of Frm665_2018)(Sub(f) f.btnDetails.PerformClick())
                answers.Yes = True
                Run(main, "mnuF665_Click")
            End Using
        Finally
            For Each f In Application.OpenForms.OfType(Of FrmReportViewer)().ToList()
                f.Dispose()
            Next
            CloseMainWindow()
        End Try
        Assert.Contains(line1, offered)
        Assert.Contains(line2, offered)
        Assert.Equal({"Подробности расчёта раздела 1 отчёта по форме 0409665"}, titles)
        Assert.IsType(Of F665_3_DETAILS_1)(shown)
        Assert.Contains("MONTH = 05", text)
        Assert.Contains("YEAR = 2025", text)
    End Sub

End Class

' Group 12 of notes/jobs.md, the jobs Jobs12_ToDoTests.vb leaves: the informer, the 173-ФЗ warning and the
' prolongation control, through the main window's own menu handlers and the forms they open.

<Collection("Database")>
Public Class Jobs12_MoreTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    Private Shared Function ReportRows() As IEnumerable(Of DataRow)
        Dim data = CType(GetType(CrystalDecisions.CrystalReports.Engine.ReportDocument).GetProperty("Tables", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Jobs12_ToDoTests.ShownReport().ReportSource), IList(Of DataTable))
        Return data.Single().Rows.Cast(Of DataRow)()
    End Function

    ''' <summary>The documents (payment references, PD numbers) of the tag a shown report's subreports were handed, by graph:
    ''' "4 A B | 5 | 6 C".</summary>
    Private Shared Function GraphDocuments(tag As String) As String
        Dim tables = GetType(CrystalDecisions.CrystalReports.Engine.ReportDocument).GetProperty("Tables", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return String.Join(" | ", CType(Jobs12_ToDoTests.ShownReport().ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).Subreports.Select(
            Function(s) String.Join(" ", {s.Name.Split(" "c)(4)}.Concat(CType(tables.GetValue(s), IList(Of DataTable)).SelectMany(Function(t) t.Rows.Cast(Of DataRow)()).
                Select(Function(r) r(If(r.Table.Columns.Contains("N_REFER"), "N_REFER", "N_GTD")).ToString()).Where(Function(n) n.EndsWith(tag)).Select(Function(n) n.Split("-"c)(0)).OrderBy(Function(n) n)))))
    End Function

    ''' <summary>
    ''' A client, its counterparty, its import contract with automatic prolongation and a UK on it, each as its card saves it
    ''' (FrmRESIDENT, FrmIn_PartnerD, FrmDOGOVOR_Contract, FrmUK_Contract); the UK's contract columns are the database's.
    ''' </summary>
    Private Function NewClientWithUk(name As String, nPS As String) As Integer()
        Dim client = SavedClient(db.ConnectionString(), name)
        Dim partner = Insert(db.ConnectionString(), "IN_PART_INSERT", "@PARTNER_ID", "@RESIDENT_ID", client, "@NAMEP", "Partner GmbH", "@KODS", "276", "@TYPE", "1")
        Return {client, NewUk(client, partner, name, nPS, New Date(2026, 12, 31), "*"), partner}
    End Function

    ''' <summary>A contract of the client's (of the kind the UK number's 20th digit names, ending on dEnd, with the sign
    ''' «содержатся условия о возможности продления (пролонгации)» prolong: "*" or NULL, as FrmDOGOVOR_Contract sends it)
    ''' and a UK on it; the UK's id.</summary>
    Private Function NewUk(client As Integer, partner As Integer, name As String, nPS As String, dEnd As Date, prolong As Object) As Integer
        Dim contract = Rows(db.ConnectionString(), "DOGOVOR_INSERT", "@RESIDENT_ID", client, "@VID_KONTR", nPS.Substring(19, 1), "@PARTNER_ID", partner, "@N_KONTR", "К-" & nPS.Substring(0, 8),
                            "@D_KONTR", New Date(2026, 1, 15), "@PRIZ_PROLONG", prolong, "@KVALK", "840", "@SUMK", 1000D, "@D_END", dEnd,
                            "@UID", BCCAS.Current.User.UID, "@DOG_ID_ORIGINAL", 0, "@DOG_ID", 0, "@DOG_NPP", 0, "@RC", 0).Rows(0)
        Return Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@NAMEB_OFORM", "АО «Банк»", "@D_PS", New Date(2026, 2, 1), "@N_PS", nPS,
                      "@NAMER", name, "@DOG_ID", contract("DOG_ID"), "@DOG_NPP", contract("DOG_NPP"))
    End Function

    ' 12.1 Информер валютного контроля: a message of the analysis is listed under its kind; «Не отображать
    ' информационное сообщение» hides it (its status is saved and the list shows only shown messages). A kind whose text
    ' quotes a name ('...') lists its message too.
    <Fact>
    Public Sub Informer_ListsAMessageAndHidesIt()
        Dim description = "Истекла дата " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim id = 9000 + New Random().Next(999)
        ' A message of the informer's analysis about a client saved as its card saves it. Seeded: the messages are found by the
        ' database's own analysis (VK_INFORMER_UPDATE; verification.md section 4), which no window enters and the stand-in
        ' does not make; the names of its kinds and client are the database's and are not stored.
        Dim client = SavedClient(db.ConnectionString(), "ООО «Информер»")
        Rows(db.ConnectionString(), "VK_INFORMER_INSERT", "@INF_ID", id, "@RESIDENT_ID", client, "@MSG_TYPE", 2,
             "@DESCRIPTION", description, "@DOC_TYPE", "PS", "@STATUS", False)
        Dim quoted = "Истекла дата по УК 'Б' " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Rows(db.ConnectionString(), "VK_INFORMER_INSERT", "@INF_ID", id + 1, "@RESIDENT_ID", client, "@MSG_TYPE", 2,
             "@DESCRIPTION", quoted, "@DOC_TYPE", "PS", "@STATUS", False)
        Dim listed = -1, left = -1, listedQuoted = -1
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers().Answer(Of FrmVK_INFORMER)(
                Sub(f)
                    f.gridVK_INFORM_MAIN.CurrentCell = f.gridVK_INFORM_MAIN.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("MAIN_DESCRIPTION").Value) = quoted).Cells("MAIN_DESCRIPTION")
                    listedQuoted = f.gridVK_INFORM.Rows.Count
                    Dim row = f.gridVK_INFORM_MAIN.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("MAIN_DESCRIPTION").Value) = description)
                    f.gridVK_INFORM_MAIN.CurrentCell = row.Cells("MAIN_DESCRIPTION")
                    listed = f.gridVK_INFORM.Rows.Count
                    f.gridVK_INFORM.CurrentCell = f.gridVK_INFORM.Rows(0).Cells("NAMER")
                    Run(f, "MnuSetStatus_Click")
                    left = f.gridVK_INFORM.Rows.Cast(Of DataGridViewRow).Count(Function(r) CStr(r.Cells("DESCRIPTION").Value) = description)
                End Sub)
                Run(main, "mnuInfOpen_Click")
                Assert.True(answers.Texts.Count = 0, String.Join(" | ", answers.Texts))
            End Using
        Finally
            CloseMainWindow()
        End Try
        Assert.Equal(1, listed)
        Assert.Equal(0, left)
        Assert.Equal(1, listedQuoted)
        Dim saved = Rows(db.ConnectionString(), "VK_INFORMER_SELECT").Rows.Cast(Of DataRow).Single(Function(r) CInt(r("INF_ID")) = id)
        Assert.True(CBool(saved("STATUS")))
    End Sub

    ' 12.1 Информер валютного контроля → «Выполнить анализ документов ВК»: confirmed twice, the analysis runs; asked
    ' again, the question tells when the last analysis ran, and the window shows its time.
    <Fact>
    Public Sub Informer_RunsTheAnalysisAndTellsWhenItLastRan()
        ' A message of the analysis (seeded as in Informer_ListsAMessageAndHidesIt), so the list is not empty after it and
        ' the program does not offer to change the user's filter.
        Rows(db.ConnectionString(), "VK_INFORMER_INSERT", "@INF_ID", 8000 + New Random().Next(999), "@RESIDENT_ID", SavedClient(db.ConnectionString(), "ООО «Анализ»"),
             "@MSG_TYPE", 2, "@DESCRIPTION", "Истекла дата", "@DOC_TYPE", "PS", "@STATUS", False)
        Dim shown As String = Nothing
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers With {.Yes = True}
                answers.Answer(Of FrmVK_INFORMER)(
                    Sub(f)
                        For Each attempt In {1, 2}
                            f.btnRefresh.PerformClick()
                            Dim until = Date.Now.AddSeconds(20)
                            ' (Until the run has ended on the callback's side too: the form refuses to close while isUpdate.)
                            While (Not f.btnRefresh.Enabled OrElse CBool(GetType(FrmVK_INFORMER).GetField("isUpdate", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))) AndAlso Date.Now < until
                                Application.DoEvents()
                            End While
                        Next
                        shown = f.lbD_DETECTION.Text
                    End Sub)
                Run(main, "mnuInfOpen_Click")
                Dim asked = answers.Texts.Where(Function(t) t.Contains("запустить процедуру анализа")).ToList()
                Assert.Equal(2, asked.Count)
                Assert.Contains("не производился", asked(0))
                Assert.Contains("Последний анализ документов валютного контроля был выполнен " & Date.Today.ToString("dd.MM.yyyy"), asked(1))
                Assert.Equal(2, answers.Texts.Where(Function(t) t.Contains("Анализ документов валютного контроля выполнен.")).Count())
                Assert.StartsWith("Дата и время выполнения анализа: " & Date.Today.ToString("dd.MM.yyyy"), shown)
            End Using
        Finally
            CloseMainWindow()
        End Try
    End Sub

    ' 12.2 Предупреждение нарушений → 173-ФЗ ст. 19 ч. 1: «Найти» lists the chosen client's UK and «Печать» hands the
    ' warning report of item 1 with those rows to the viewer. With all four norms ticked, items 2 (a contract's UK) and
    ' 3 (a credit agreement's UK: principal and interest) list their UK too, with no blank lines; their reports likewise;
    ' «Excel» writes each norm's UK into its own workbook. A group of the client chosen instead («< все >» clients) lists
    ' the same UK, not those of a client outside it. Each row's «Ожидаемый срок» is its contract's end (the next column the
    ' working day after it), and «Подробности» on a row of each norm shows, by graph, that UK's payments and PD dated up
    ' to it: expected receipts the goods shipped, expected repayments the sums paid out, credited or returned the sums
    ' received, received the goods received; a payment after the date is left out. Item 1 lists contracts' UK only. Each row
    ' shows «Предполагаемая дата выявления нарушения», 34 working days after the month of its expected date, and the days to
    ' it; «Осталось дней до наступления ожидаемого срока не более» 0 keeps the UK whose date has come, 30 also those due
    ' within 30 days, with «Не показывать нарушения, по которым предполагаемая дата выявления нарушения уже наступила» not
    ' those whose date of finding has come; «Количество дней до предполагаемой даты выявления нарушения от ... до» the UK
    ' whose days to it are in that range.
    <Fact>
    Public Sub Warning173_ShowsTheClientsUkInTheReport()
        Dim tag = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim name = "ООО «Ожидание " & tag & "»"
        Dim ids = NewClientWithUk(name, "12020001/1481/0000/2/1")
        ' A credit agreement of the client and its UK, as the credit agreement card and the credit UK card (FrmUK_Credit) add them.
        Dim credit = Rows(db.ConnectionString(), "DOGOVOR_INSERT", "@RESIDENT_ID", ids(0), "@VID_KONTR", "6", "@N_KONTR", "З-12020002", "@D_KONTR", New Date(2026, 1, 20),
                          "@KVALK", "840", "@SUMK", 5000D, "@D_END", New Date(2027, 6, 30), "@UID", BCCAS.Current.User.UID, "@DOG_ID_ORIGINAL", 0, "@DOG_ID", 0, "@DOG_NPP", 0, "@RC", 0).Rows(0)
        Dim creditUk = Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", ids(0), "@NAMEB_OFORM", "АО «Банк»", "@D_PS", New Date(2026, 2, 2), "@N_PS", "12020002/1481/0000/6/1",
                              "@NAMER", name, "@DOG_ID", credit("DOG_ID"), "@DOG_NPP", credit("DOG_NPP"))
        ' The UK's payments as their card (FrmOplataD) saves them and PD as theirs (FrmPDD), each named by its kind and the tag.
        For Each p In {Tuple.Create(ids(1), "1", "IN", #3/4/2026#), Tuple.Create(ids(1), "2", "OUT", #3/5/2026#), Tuple.Create(ids(1), "1", "LATE", #2/1/2027#),
                       Tuple.Create(creditUk, "2", "LOAN", #3/6/2026#), Tuple.Create(creditUk, "1", "BACK", #5/6/2026#)}
            Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", ids(0), "@PS_ID", p.Item1, "@NPP", 1, "@DIRECTION", p.Item2, "@KODOP", "10100", "@VALP", "840", "@SUMP", 100D,
                   "@VALK", "840", "@SUMK", 100D, "@D_PLAT", p.Item4, "@N_PLAT", "ПП-" & tag, "@D_REFER", p.Item4, "@N_REFER", p.Item3 & "-" & tag, "@PRIZ_138", "2", "@UID", BCCAS.Current.User.UID)
        Next
        For Each sign In {"2", "3"}
            Rows(db.ConnectionString(), "SPR_CONFIRM_INSERT", "@RESIDENT_ID", ids(0), "@PS_ID", ids(1), "@N_GTD", "PD" & sign & "-" & tag, "@KODD", "01_3", "@DIRECTION", "2", "@D_PRED", #4/2/2026#,
                 "@D_DOC", #4/1/2026#, "@SUMP", 300D, "@VALP", "840", "@VALK", "840", "@SUMK", 300D, "@PRIZ_138", "2", "@PRIZ_POST", sign, "@UID", BCCAS.Current.User.UID, "@PD_ID", 0, "@RC", 0)
        Next
        NewClientWithUk(name.Replace("Ожидание", "Вне группы"), "12020003/1481/0000/2/1")
        ' Another client's contracts ending half a year ago, yesterday, in 20 days and in two years, each with its UK, as the
        ' contract card and the UK card add them.
        Dim terms = name.Replace("Ожидание", "Сроки"), termsClient = SavedClient(db.ConnectionString(), terms)
        For Each t In {Tuple.Create("12020004/1481/0000/2/1", Date.Today.AddMonths(-6)), Tuple.Create("12020005/1481/0000/2/1", Date.Today.AddDays(-1)),
                       Tuple.Create("12020006/1481/0000/2/1", Date.Today.AddDays(20)), Tuple.Create("12020007/1481/0000/2/1", Date.Today.AddYears(2))}
            Dim c = Rows(db.ConnectionString(), "DOGOVOR_INSERT", "@RESIDENT_ID", termsClient, "@VID_KONTR", "2", "@N_KONTR", "К-" & t.Item1.Substring(0, 8), "@D_KONTR", Date.Today.AddYears(-1),
                         "@KVALK", "840", "@SUMK", 1000D, "@D_END", t.Item2, "@UID", BCCAS.Current.User.UID, "@DOG_ID_ORIGINAL", 0, "@DOG_ID", 0, "@DOG_NPP", 0, "@RC", 0).Rows(0)
            Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", termsClient, "@NAMEB_OFORM", "АО «Банк»", "@D_PS", Date.Today.AddYears(-1), "@N_PS", t.Item1,
                   "@NAMER", terms, "@DOG_ID", c("DOG_ID"), "@DOG_NPP", c("DOG_NPP"))
        Next
        ' The group of the client as the group editor (FrmEDIT_GROUP) saves it.
        Dim group = "Предупреждение " & name
        Dim groupId = Insert(db.ConnectionString(), "RESIDENTS_GROUP_INSERT", "@GROUP_ID", "@UID", BCCAS.Current.User.UID, "@GROUP_NAME", group,
                             "@GROUP_DESCRIPTION", DBNull.Value, "@GROUP_PUBLIC", 1, "@GROUP_CONTROL", 0, "@GROUP_RESIDENTS", 0)
        Rows(db.ConnectionString(), "RESIDENTS_GROUPS_INSERT", "@GROUP_ID", groupId, "@RESIDENT_ID", ids(0))
        Dim first As Object = Nothing, last As Object = Nothing
        Dim firstRows As List(Of String) = Nothing, lastRows As List(Of String) = Nothing, listed As List(Of String) = Nothing, byGroup As List(Of String) = Nothing
        Dim details As New List(Of String), finding As List(Of String) = Nothing, byDays As New List(Of String)
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), BCCAS.Application.ApplicationInfo.Code)
        IO.Directory.CreateDirectory(folder)
        Dim books = Function() IO.Directory.GetFiles(folder, "WARN_173_19_1_*.xlsx", IO.SearchOption.AllDirectories)
        Dim before = books()
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers().Answer(Of FrmWARN_173_19_1)(
                Sub(f)
                    Jobs12_ToDoTests.PickResident(f.cmbResidents, name)
                    f.chk173_1_1.Checked = True
                    f.chk173_1_2.Checked = False
                    f.chk173_1_3_OSN.Checked = False
                    f.chk173_1_3_PROC.Checked = False
                    f.btnFilter.PerformClick()
                    f.btnPrint.PerformClick()
                    first = Jobs12_ToDoTests.ShownReport().ReportSource
                    firstRows = ReportRows().Select(Function(r) CStr(r("N_PS"))).ToList()
                    f.chk173_1_2.Checked = True
                    f.chk173_1_3_OSN.Checked = True
                    f.chk173_1_3_PROC.Checked = True
                    f.btnFilter.PerformClick()
                    listed = f.grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) If(r.Cells("N_PS").Value, "").ToString().Trim()).OrderBy(Function(x) x).ToList()
                    finding = f.grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) CStr(r.Cells("N_PS").Value).StartsWith("12020001")).
                        Select(Function(r) r.Cells("D_END_SAN_PERIOD").FormattedValue.ToString() & " " & r.Cells("DAYS_BEFORE").FormattedValue.ToString()).Distinct().ToList()
                    For Each row In f.grid.Rows.Cast(Of DataGridViewRow)().ToList()
                        f.grid.CurrentCell = row.Cells("NAMER")
                        f.btnDetails.PerformClick()
                        details.Add(row.Cells("PUNKT").FormattedValue.ToString().Replace("173-ФЗ статья 19 часть 1 ", "") & " " & row.Cells("N_PS").FormattedValue.ToString().Substring(0, 8) & " " &
                                    row.Cells("D_OZHID").FormattedValue.ToString() & " " & row.Cells("D_OZHID_WORK").FormattedValue.ToString() & ": " & GraphDocuments(tag))
                    Next
                    f.btnExcel.PerformClick()
                    f.btnPrint.PerformClick()
                    last = Jobs12_ToDoTests.ShownReport().ReportSource
                    lastRows = ReportRows().Select(Function(r) CStr(r("N_PS"))).ToList()
                    f.cmbGroups.SelectedIndex = f.cmbGroups.FindStringExact(group)
                    f.btnFilter.PerformClick()
                    byGroup = f.grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) If(r.Cells("N_PS").Value, "").ToString().Trim()).OrderBy(Function(x) x).ToList()
                    ' The other client's UK under each setting of the day filters, as the user sets them.
                    f.cmbGroups.SelectedIndex = 0
                    Jobs12_ToDoTests.PickResident(f.cmbResidents, terms)
                    Dim shown = Sub(setting As String)
                                    f.btnFilter.PerformClick()
                                    byDays.Add(setting & ": " & String.Join(" ", f.grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("N_PS").Value).Substring(0, 8)).Distinct().OrderBy(Function(x) x)))
                                End Sub
                    f.rbDAYS_BEFORE_D_OZHID.Checked = True
                    shown("0")
                    f.mskDAYS_BEFORE_D_OZHID.Text = "30"
                    shown("30")
                    f.mskDAYS_BEFORE_D_OZHID.Text = "0"
                    f.chkPR_END_SAN_PERIOD.Checked = True
                    shown("0, not come")
                    f.rbDays.Checked = True
                    f.mskDays_S.Text = "1"
                    f.mskDays_PO.Text = "200"
                    shown("1-200")
                End Sub)
                Run(main, "mnuWarn_173_19_1_Click")
            End Using
            Assert.IsType(Of WARN_173_19_1_1)(first)
            Assert.Contains("12020001/1481/0000/2/1", firstRows)
            Assert.Equal({"12020001/1481/0000/2/1", "12020001/1481/0000/2/1", "12020002/1481/0000/6/1", "12020002/1481/0000/6/1"}, listed)
            Assert.Equal({"17.02.2027 " & (#2/17/2027# - Date.Today).Days}, finding)
            Assert.Equal({"0: 12020004 12020005", "30: 12020004 12020005 12020006", "0, not come: 12020005", "1-200: 12020005 12020006"}, byDays)
            Assert.IsType(Of WARN_173_19_1_3_PROC)(last)
            Assert.Equal({"12020002/1481/0000/6/1"}, lastRows)
            Assert.Equal(listed, byGroup)
            Assert.Equal({"пункт 1 12020001 31.12.2026 01.01.2027: 4 PD2 | 5 IN | 6",
                          "пункт 2 12020001 31.12.2026 01.01.2027: 4 OUT | 5 PD3 | 6 IN | 7",
                          "пункт 3 (основной долг) 12020002 30.06.2027 01.07.2027: 4 LOAN | 5 BACK | 6",
                          "пункт 3 (процентные платежи) 12020002 30.06.2027 01.07.2027: 4 | 5 BACK | 6"}, details.OrderBy(Function(d) d).ToArray())
        Finally
            Jobs12_ToDoTests.CloseViewers()
            CloseMainWindow()
        End Try
        ' The workbook of each norm (its template's name) and the UK numbers written in it.
        Dim written = books().Except(before).ToList()
        Dim numbers = written.ToDictionary(Function(f) IO.Path.GetFileName(f).Substring(0, IO.Path.GetFileName(f).IndexOf("_" & BCCAS.Current.Bank.REGNB.Replace("/", "_"))),
            Function(f)
                Using book As New ClosedXML.Excel.XLWorkbook(f)
                    Return String.Join(" ", book.Worksheet(1).CellsUsed().Select(Function(c) c.GetString()).Where(Function(c) c.Contains("/1481/")).OrderBy(Function(c) c))
                End Using
            End Function)
        written.ForEach(AddressOf IO.File.Delete)
        Assert.Equal("12020001/1481/0000/2/1", numbers("WARN_173_19_1_1"))
        Assert.Equal("12020001/1481/0000/2/1", numbers("WARN_173_19_1_2"))
        Assert.Equal("12020002/1481/0000/6/1", numbers("WARN_173_19_1_3_OSN"))
        Assert.Equal("12020002/1481/0000/6/1", numbers("WARN_173_19_1_3_PROC"))
    End Sub

    ' 12.9 Контроль продления даты завершения у УК с автопролонгацией: the list by «Тип контракта» and «Дата завершения
    ' исполнения обязательств» shows the UK of contracts with prolongation of that kind ending in the range, and so does
    ' the report; the chosen UK are saved as the report's selection and the prolongation report is shown; the list
    ' filtered again shows the UK chosen.
    <Fact>
    Public Sub Prolongation_SavesTheChosenUkAndShowsTheReport()
        Dim name = "ООО «Пролонгация " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Dim ids = NewClientWithUk(name, "12090001/1481/0000/2/1")
        ' Ending after and before the range, without prolongation, of another kind.
        Dim later = NewUk(ids(0), ids(2), name, "12090003/1481/0000/2/1", New Date(2027, 7, 4), "*")
        NewUk(ids(0), ids(2), name, "12090004/1481/0000/2/1", New Date(2026, 9, 7), "*")
        NewUk(ids(0), ids(2), name, "12090005/1481/0000/2/1", New Date(2026, 11, 20), DBNull.Value)
        NewUk(ids(0), ids(2), name, "12090006/1481/0000/1/1", New Date(2026, 11, 20), "*")
        ' Another client's UK that fits, outside the client's group (as the group editor saves it).
        NewClientWithUk(name & " 2", "12090007/1481/0000/2/1")
        Dim group = "Пролонгация " & name
        Rows(db.ConnectionString(), "RESIDENTS_GROUPS_INSERT", "@GROUP_ID", Insert(db.ConnectionString(), "RESIDENTS_GROUP_INSERT", "@GROUP_ID", "@UID", BCCAS.Current.User.UID, "@GROUP_NAME", group,
             "@GROUP_DESCRIPTION", DBNull.Value, "@GROUP_PUBLIC", 1, "@GROUP_CONTROL", 0, "@GROUP_RESIDENTS", 0), "@RESIDENT_ID", ids(0))
        Dim chosen As Integer() = Nothing, listed As Integer() = Nothing, byGroup As Integer() = Nothing, daysLeft = 0
        Dim main = MainWindow()
        Try
            Dim answers = New ModalAnswers()
            Using answers
                answers.Answer(Of FrmOTCHET_PROLONG)(
                Sub(f)
                    Jobs12_ToDoTests.PickResident(f.cmbResidents, name)
                    Jobs12_ToDoTests.PickResident(f.cmbKodContract, "2-")
                    f.tbD_END_C.Text = "17.10.2026"
                    f.tbD_END_PO.Text = "15.01.2027"
                    f.BtnFilter.PerformClick()
                    listed = f.gridPS.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("PS_ID").Value)).ToArray()
                    daysLeft = CInt(f.gridPS.Rows(0).Cells("KOL_DAY").Value)
                    f.gridPS.ChooseRow(f.gridPS.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PS_ID").Value) = ids(1)).Index, True)
                    f.RadioBtnView.Checked = True
                    f.btnPrint.PerformClick()
                    f.BtnFilter.PerformClick()
                    chosen = f.gridPS.ChosenRowsIndex.Select(Function(i) CInt(f.gridPS.Rows(i).Cells("PS_ID").Value)).ToArray()
                    f.cmbGroups.SelectedIndex = f.cmbGroups.FindStringExact(group)
                    f.BtnFilter.PerformClick()
                    byGroup = f.gridPS.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("PS_ID").Value)).ToArray()
                    ' Printed for all clients with every fitting UK ticked (the range now up to the later UK's end), then for the
                    ' group with the later UK unticked.
                    f.cmbGroups.SelectedIndex = 0
                    f.tbD_END_PO.Text = "31.07.2027"
                    f.BtnFilter.PerformClick()
                    For Each r As DataGridViewRow In f.gridPS.Rows
                        f.gridPS.ChooseRow(r.Index, True)
                    Next
                    f.btnPrint.PerformClick()
                    f.cmbGroups.SelectedIndex = f.cmbGroups.FindStringExact(group)
                    f.BtnFilter.PerformClick()
                    f.gridPS.ChooseRow(f.gridPS.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PS_ID").Value) = later).Index, False)
                    f.btnPrint.PerformClick()
                End Sub)
                Run(main, "mnuListUKToProlong_Click")
                Assert.True(answers.Texts.Count = 0, String.Join(" | ", answers.Texts))
            End Using
            Assert.IsType(Of UK_PROLONG)(Jobs12_ToDoTests.ShownReport().ReportSource)
            ' The last report (the group's) keeps the UK ticked (PR_SELECT 1), not the one unticked.
            Assert.Equal({ids(1)}, ReportRows().Where(Function(r) CInt(r("PR_SELECT")) = 1).Select(Function(r) CInt(r("PS_ID"))).ToArray())
        Finally
            Jobs12_ToDoTests.CloseViewers()
            CloseMainWindow()
        End Try
        Dim saved = Rows(db.ConnectionString(), "TUNER_REPORTS_SELECT", "@UID", BCCAS.Current.User.UID, "@REPORT_NAME", "FRMOTCHET_PROLONG")
        Assert.Contains(saved.Rows.Cast(Of DataRow)(), Function(r) CInt(r("PS_ID")) = ids(1) AndAlso CInt(r("RESIDENT_ID")) = ids(0))
        Assert.Equal({ids(1)}, listed)
        ' «Кол-во дней до ДЗИО» counts to the UK's end date, its contract's.
        Assert.Equal(CInt((New Date(2026, 12, 31) - Today).TotalDays), daysLeft)
        Assert.Equal({ids(1)}, chosen)
        Assert.Equal({ids(1)}, byGroup)
    End Sub

    ' 12.9 «Экспорт информации в Excel»: the chosen UK are written to the report's workbook (with its client's telex).
    <Fact>
    Public Sub Prolongation_ExportsTheChosenUkToExcel()
        Dim name = "ООО «Пролонгация " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Dim ids = NewClientWithUk(name, "12090002/1481/0000/2/1")
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), BCCAS.Application.ApplicationInfo.Code)
        IO.Directory.CreateDirectory(folder)
        Dim books = Function() IO.Directory.GetFiles(folder, "UK_PROLONG_OTCHET_*.xlsx", IO.SearchOption.AllDirectories)
        Dim before = books()
        Dim context = Threading.SynchronizationContext.Current
        Dim main = MainWindow()
        Try
            ' The background export reports its end to the window thread, as under the program's message loop.
            Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
            Using answers = New ModalAnswers()
                answers.Answer(Of FrmOTCHET_PROLONG)(
                Sub(f)
                    Jobs12_ToDoTests.PickResident(f.cmbResidents, name)
                    f.BtnFilter.PerformClick()
                    f.gridPS.ChooseRow(f.gridPS.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PS_ID").Value) = ids(1)).Index, True)
                    f.rbExcel.Checked = True
                    f.btnPrint.PerformClick()
                End Sub)
                ' The export runs under the progress window, which its end closes.
                answers.Leave(Of FrmProcess)()
                Run(main, "mnuListUKToProlong_Click")
                Assert.True(answers.Texts.Any(Function(t) t.Contains("Экспорт информации выполнен.")), String.Join(" | ", answers.Texts))
            End Using
        Finally
            CloseMainWindow()
            Threading.SynchronizationContext.SetSynchronizationContext(context)
        End Try
        Dim written = books().Except(before).ToList()
        Dim cells = written.SelectMany(
            Function(f)
                Using book As New ClosedXML.Excel.XLWorkbook(f)
                    Return book.Worksheet(1).CellsUsed().Select(Function(c) c.GetString()).ToList()
                End Using
            End Function).ToList()
        written.ForEach(AddressOf IO.File.Delete)
        Assert.Contains(name, cells)
        Assert.Contains("12090002/1481/0000/2/1", cells)
    End Sub
End Class

' Group 11, reports: the selection form the menu opens, its print handler and the FrmReportViewer.Print_
' routine it calls, against the database stand-in; checked on what reaches the shared report viewer.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection

<Collection("Database")>
Public Class Jobs11_ReportsTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ' A row saved as the program's edit forms save it; the key comes back in the OUTPUT parameter.
    Private Function Insert(procedure As String, key As String, ParamArray values As Object()) As Integer
        Using con As New SqlConnection(db.ConnectionString())
            con.Open()
            Dim cmd As New SqlCommand(procedure, con) With {.CommandType = CommandType.StoredProcedure}
            cmd.Parameters.AddWithValue("@BANK_ID", 1)
            For i As Integer = 0 To values.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(values(i)), values(i + 1))
            Next
            cmd.Parameters.Add(key, SqlDbType.Int).Direction = ParameterDirection.Output
            cmd.ExecuteNonQuery()
            Return If(TypeOf cmd.Parameters(key).Value Is DBNull, 0, CInt(cmd.Parameters(key).Value))
        End Using
    End Function

    ' A row saved as a card saves it, the procedure's answer row read back as the card reads it.
    Private Function Saved(procedure As String, ParamArray values As Object()) As DataRow
        Using con As New SqlConnection(db.ConnectionString())
            con.Open()
            Dim cmd As New SqlCommand(procedure, con) With {.CommandType = CommandType.StoredProcedure}
            cmd.Parameters.AddWithValue("@BANK_ID", 1)
            For i As Integer = 0 To values.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(values(i)), values(i + 1))
            Next
            Dim t As New DataTable
            Using r = cmd.ExecuteReader()
                t.Load(r)
            End Using
            Return t.Rows(0)
        End Using
    End Function

    ' A client as its card (FrmRESIDENT) saves it: type, residence, name, INN; the name the lists show is the database's.
    Private Function SavedClient(name As String, Optional inn As String = "") As Integer
        Return Insert("RESIDENTS_INSERT", "@RESIDENT_ID", "@TELEX", "", "@TYPE", "U", "@PR_REZ", "R", "@NAMER", name, "@NAMER_S", "",
                      "@INN", inn, "@KSTR", "643", "@UID", BCCAS.Current.User.UID)
    End Function

    ' The client's counterparty as its card (FrmIn_PartnerD) saves it.
    Private Function Partner(client As Integer, name As String) As Integer
        Return Insert("IN_PART_INSERT", "@PARTNER_ID", "@RESIDENT_ID", client, "@NAMEP", name, "@KODS", "276", "@TYPE", "1")
    End Function

    ' What the report viewer (the form's shared viewer) shows after the form's handler ran.
    Private Shared Function Shown() As String
        Dim viewer = DirectCast(GetType(FrmReportViewer).GetField("Viewer", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Control)
        Return If(viewer.Controls.Count = 0, "", viewer.Controls(0).Text)
    End Function

    ' Opens the selection form as the menu does (shown, so its Load fills the lists), lets the test set
    ' its fields, then runs its print handler; any message box is closed, the asserts tell.
    Private Shared Function Run(form As Form, prepare As System.Action, handler As String) As String
        FFrmMain = New FrmMainNew()
        FFrmMain.FFrmDebug = New FrmDebug()
        Try
            Using closer As New Timer With {.Interval = 1000}
                AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f IsNot form AndAlso Not TypeOf f Is FrmReportViewer AndAlso f IsNot FFrmMain).ToList().ForEach(Sub(f)
                                                                                                                                                                                   Console.WriteLine("DIALOG: " & f.Text & " " & CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(f)))
                                                                                                                                                                                   f.Close()
                                                                                                                                                                               End Sub)
                closer.Start()
                form.Show()
                prepare()
                ' A form that inherits its selection form runs the handler of the base class.
                Dim type = form.GetType()
                Do While type.GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance) Is Nothing
                    type = type.BaseType
                Loop
                type.GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {form, EventArgs.Empty})
                Return Shown()
            End Using
        Finally
            For Each f In Application.OpenForms.Cast(Of Form).ToList()
                If TypeOf f Is FrmReportViewer Then f.Dispose()
            Next
            form.Dispose()
            FFrmMain.Dispose()
            FFrmMain = Nothing
        End Try
    End Function

    Private Shared Function Field(Of T)(form As Form, name As String) As T
        Return DirectCast(form.GetType().GetField("_" & name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.IgnoreCase).GetValue(form), T)
    End Function

    ' 11.16 List of clients: the checked clients are saved as the selection and listed in the report, the others not.
    <Fact>
    Public Sub ListOfClients_ShowsTheClientsInTheReport()
        SavedClient("ООО «Отчётный»", "7701000016")
        SavedClient("ООО «Неотмеченный»", "7701001116")
        Dim form As New FrmOTCHET_RESIDENTS()
        Dim text = Run(form, Sub()
                      Dim list = Field(Of CheckedListBox)(form, "chkListResidents")
                      For i = 0 To list.Items.Count - 1
                          list.SetItemChecked(i, CStr(list.Items(i)) <> "ООО «Неотмеченный»")
                      Next
                  End Sub, "btnPrint_Click")
        Assert.Contains("RESIDENTS_SELECT_OTCHET", text)
        Assert.Contains("7701000016", text)
        Assert.DoesNotContain("7701001116", text)
    End Sub

    ' 11.29 Declarations registered by customs: the DT of the bank reach the report.
    <Fact>
    Public Sub DeclarationsByCustoms_ShowsTheDeclarations()
        ' The DT as the loader of FTS messages (FrmGTD_ES) saves it: its UK number, client and UK found by the database.
        Saved("GTD_INSERT", "@GTD_ID", "1", "@ND", "10702010/010120/0000001", "@N_PC", "", "@UID", BCCAS.Current.User.UID, "@RESIDENT_ID", 0, "@PS_ID", 0, "@RC", 0)
        Dim form As New FrmGTD_OTCHET()
        Dim text = Run(form, Sub()
                  End Sub, "btnPrint_Click")
        Assert.Contains("10702010/010120/0000001", text)
    End Sub

    ' 11.28 Work statistics of the currency-control department: the user's payments entered are counted by the day of
    ' entry (one entered now counts once more today) and by the payment's own date (January 2024), as is a currency
    ' operation typed in its card by its own date (D_SPR, January 2024).
    <Fact>
    Public Sub WorkStatistics_CountsThePaymentsTheUserEntered()
        Dim report = Function(since As String, till As String, byDocument As Boolean, table As String)
                         Dim form As New FrmSTAT_OVK()
                         Dim text = Run(form, Sub()
                                                  Field(Of TextBox)(form, "tbBEG").Text = since
                                                  Field(Of TextBox)(form, "tbEND").Text = till
                                                  Field(Of RadioButton)(form, If(byDocument, "rbtnD_DOC", "rbtnD_ENTER")).Checked = True
                                              End Sub, "btnPrint_Click")
                         ' The user's row of the table's records: UID | LOGIN | UID_NAME | TABLE_NAME | KOL.
                         Return text.Split(ControlChars.Lf).Select(Function(l) l.Split("|"c).Select(Function(c) c.Trim()).ToArray()).
                             Where(Function(c) c.Length = 5 AndAlso c(0) = CStr(BCCAS.Current.User.UID) AndAlso c(3) = table).Select(Function(c) CInt(c(4))).DefaultIfEmpty(0).Single()
                     End Function
        Dim today = Format(Date.Today, "dd.MM.yyyy")
        Dim before = report(today, today, False, "OPLATA")
        Insert("OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", SavedClient("ООО «Статистика»"), "@NPP", 1, "@DIRECTION", 1, "@KODOP", "10100", "@VALP", "840",
               "@SUMP", 10D, "@D_PLAT", #1/15/2024#, "@D_REFER", #1/15/2024#, "@N_REFER", "OVK-2811", "@UID", BCCAS.Current.User.UID, "@PRIZ_138", "2")
        Assert.Equal(before + 1, report(today, today, False, "OPLATA"))
        Assert.True(report("01.01.2024", "31.01.2024", True, "OPLATA") >= 1)
        Using jobs As New DocumentJobs(db)
            jobs.AddOperation("2811", "10", dSpr:="15.01.2024")
        End Using
        Assert.True(report("01.01.2024", "31.01.2024", True, "SPR_VAL_OPR") >= 1)
        Assert.Equal(#1/1/2024#, FrmSTAT_OVK.DBEG)
        Assert.Equal(0, FrmSTAT_OVK.BY_DATE_ENTER)
    End Sub

    ' 11.17 List of counterparties: the foreign partners of the checked clients reach the report.
    <Fact>
    Public Sub ListOfCounterparties_ShowsThePartnersInTheReport()
        Dim client = SavedClient("ООО «Импортёр»")
        Partner(client, "Foreign Supplier GmbH")
        Dim form As New FrmOTCHET_IN_PARTNER()
        Dim text = Run(form, Sub()
                                 Dim list = Field(Of CheckedListBox)(form, "chkListResidents")
                                 For i = 0 To list.Items.Count - 1
                                     list.SetItemChecked(i, True)
                                 Next
                             End Sub, "btnPrint_Click")
        Assert.Contains("IN_PART_SELECT_ALL", text)
        Assert.Contains("Foreign Supplier GmbH", text)
    End Sub

    ' 11.38 Additional: list of UK to Excel, its three lists for the client's UK typed in with a payment: on register at the
    ' date and to be taken off (its contract ended 31.12.2025: days since), working in March 2024 (one payment). The Office
    ' stand-in writes each workbook to a new file in the temp folder.
    <Fact>
    Public Sub ListOfUKToExcel_WritesTheWorkbook()
        Dim client As Integer, nPS As String
        Using jobs As New DocumentJobs(db)
            client = jobs.ResidentID
            Dim ps = jobs.RegisterUK()
            nPS = CStr(jobs.Rows("UK_SELECT", "@PS_ID", ps).Rows(0)("N_PS")).Trim()
            jobs.AddPayment("100", nPS:=nPS)
        End Using
        Dim days = CStr(CInt((Common.gBaseDate.Date - #12/31/2025#).TotalDays))
        Dim listed As New List(Of String)
        ' Each list drives Excel under en-US and puts the thread's own culture back afterwards.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture.Name, cultures As New List(Of String)
        For Each list In {"rbPS_Open", "rbPS_Work", "rbPS_To_Close"}
            Dim before = Directory.GetFiles(Path.GetTempPath(), "Книга*.xlsx").ToList()
            Dim form As New FrmOTCHET_PS_EXCEL()
            Run(form, Sub()
                          Field(Of RadioButton)(form, list).Checked = True
                          ChooseClient(form, client)
                          If list = "rbPS_Work" Then Field(Of TextBox)(form, "txtD_CALC").Text = "01.03.2024" : Field(Of TextBox)(form, "txtD_CALC_END").Text = "31.03.2024"
                      End Sub, "btnOpenInExcel_Click")
            cultures.Add(list & " " & Threading.Thread.CurrentThread.CurrentCulture.Name)
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(culture)
            ' Other tests may show workbooks meanwhile: the one of this list names the UK.
            For Each f In Directory.GetFiles(Path.GetTempPath(), "Книга*.xlsx").Except(before)
                Using book As New ClosedXML.Excel.XLWorkbook(f)
                    Dim row = book.Worksheet(1).RowsUsed().FirstOrDefault(Function(r) r.Cell(2).GetString() = nPS)
                    If row IsNot Nothing Then listed.Add(String.Join("|", row.Cells(1, 7).Select(Function(c) c.GetString())).TrimEnd("|"c)) : File.Delete(f)
                End Using
            Next
        Next
        ' Number, UK, client and the last column: days since the end, operations of the period, days since the end.
        Dim head = "1|" & nPS & "|ООО «Документы»|"
        Assert.Equal({"rbPS_Open " & culture, "rbPS_Work " & culture, "rbPS_To_Close " & culture}, cultures)
        Assert.Equal({head & days, head & "1", head & days}, listed.Select(Function(l) String.Join("|", l.Split("|"c).Take(3)) & "|" & l.Split("|"c).Last()).ToArray())
    End Sub

    ' 11.23 List of confirming documents (Crystal): the PD of the bank reach the report.
    <Fact>
    Public Sub ListOfConfirmingDocuments_ShowsThePD()
        Dim client = SavedClient("ООО «Поставщик»")
        ' The PD as its card (FrmSPR_CONFIRMD) saves it, under the client's UK (saved as the UK card saves it).
        Dim uk = Insert("UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@NAMEB_OFORM", "АО «Банк»", "@D_PS", #2/1/2024#, "@N_PS", "24020777/1000/0000/1/1")
        Saved("SPR_CONFIRM_INSERT", "@RESIDENT_ID", client, "@PS_ID", uk, "@SPR_ID", 1, "@NPP", 1, "@KODD", "01_3", "@DIRECTION", 1, "@D_PRED", #2/5/2024#,
              "@D_DOC", #2/2/2024#, "@N_GTD", "10702030/020224/0000777", "@SUMP", 100D, "@VALP", "840", "@SUMK", 100D, "@UID", BCCAS.Current.User.UID, "@RC", 0)
        Dim form As New FrmOTCHET_CONFIRM_DOC()
        Dim text = Run(form, Sub()
                             End Sub, "btnPrint_Click")
        Assert.Contains("SPR_CONFIRM_SELECT_PD_OTCHET", text)
        Assert.Contains("10702030/020224/0000777", text)
        Assert.Contains("ООО «Поставщик»", text) ' the client and UK joined (NAMER, N_PS)
        Assert.Contains("24020777/1000/0000/1/1", text)
        ' Two clients, each with a contract and its UK, a PD under the UK and one on the contract under no UK: the client and
        ' its «Номер УК» chosen, the report lists that UK's PD only.
        Dim pds As New List(Of String)
        For Each made In New Integer()() {ClientWithUK("ООО «Поставщик УК 1»", "К-1123-1", "24020721/1481/0000/1/1"), ClientWithUK("ООО «Поставщик УК 2»", "К-1123-2", "24020722/1481/0000/1/1")}
            For Each ps In {CObj(made(3)), DBNull.Value}
                pds.Add("10702030/020224/001123" & pds.Count)
                Saved("SPR_CONFIRM_INSERT", "@RESIDENT_ID", made(0), "@PS_ID", ps, "@DOG_ID", made(1), "@DOG_NPP", made(2), "@SPR_ID", 1, "@NPP", 1, "@KODD", "01_3", "@DIRECTION", 1,
                      "@D_PRED", #2/5/2024#, "@D_DOC", #2/2/2024#, "@N_GTD", pds.Last(), "@SUMP", 100D, "@VALP", "840", "@SUMK", 100D, "@UID", BCCAS.Current.User.UID, "@RC", 0)
            Next
            Dim chosen As New FrmOTCHET_CONFIRM_DOC()
            text = Run(chosen, Sub() ChooseUK(chosen, made(0), made(3)), "btnPrint_Click")
            Assert.Equal({pds(pds.Count - 2)}, pds.Where(Function(n) text.Contains(n)))
        Next
    End Sub

    ' 11.18 List of registered contracts: the report is given the selection and the totals.
    <Fact>
    Public Sub ListOfUK_ShowsTheReport()
        SavedClient("ООО «УК»")
        Dim form As New FrmOTCHET_PS()
        Dim text = Run(form, Sub()
                             End Sub, "btnPrint_Click")
        Assert.Contains("OTCHET_PS", text)
    End Sub

    ' 11.31 Violations of currency legislation: the client's violation of the month chosen is listed with its UK and norm,
    ' that of another month is not.
    <Fact>
    Public Sub Violations_ListsTheClientsViolationsOfTheMonth()
        Dim client = SavedClient("ООО «Нарушитель»")
        Dim uk = Insert("UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@NAMEB_OFORM", "АО «Банк»", "@D_PS", #2/2/2026#, "@N_PS", "26020311/1481/0000/1/1", "@NAMER", "ООО «Нарушитель»")
        ' The norm as its card (Frm4498U_TYPES_VIOLATIONS) saves it, the violations as the UK card (ViolationAdd) saves them.
        Dim norm = Saved("TYPES_VIOLATIONS_INSERT", "@N_ACCEPT_AKT", "181-И", "@D_ACCEPT_AKT", #8/16/2017#, "@N_PUNKT", "пункт 31.1", "@VIOLATION_TYPE", 0, "@RC", 0)("VIOLATION_TYPE")
        For Each m In {"04", "03"}
            Saved("VIOLATIONS_INSERT", "@UID", BCCAS.Current.User.UID, "@YEAR", "2026", "@MONTH", m, "@DECADE", 1, "@RESIDENT_ID", client, "@VIOLATION_ID_ORIGINAL", 0,
                  "@VIOLATION_TYPE", norm, "@DATE_VIOLATION", New Date(2026, CInt(m), 6), "@DATE_DEF_VIOLATION", Date.Today, "@KOD_VAL", "840", "@SUM_VIOLATION", CDec(m & "11"),
                  "@SPR_TYPE", "PS", "@PS_ID", uk, "@VIOLATION_ID", 0, "@VIOLATION_NPP", 0, "@RC", 0)
        Next
        Dim form As New FrmOTCHET_VIOLATIONS()
        Dim text = Run(form, Sub()
                                 Field(Of ComboBox)(form, "cmbYear").SelectedItem = "2026"
                                 Field(Of ComboBox)(form, "cmbMonth").SelectedIndex = 4
                                 Dim residents = Field(Of ComboBox)(form, "cmbResidents")
                                 residents.SelectedIndex = residents.FindStringExact("ООО «Нарушитель»")
                             End Sub, "btnPrint_Click")
        Assert.Contains("06.04.2026", text)
        Assert.Contains("26020311/1481/0000/1/1", text)
        Assert.Contains("пункт 31.1", text)
        Assert.DoesNotContain("06.03.2026", text)
        ' Two clients, each with a contract and its UK, a violation of the UK and one of the client under no UK: the client and
        ' its «Номер УК» chosen, the report lists that UK's violation only.
        For Each made In New Integer()() {ClientWithUK("ООО «Нарушитель УК 1»", "К-1131-1", "26020331/1481/0000/1/1"), ClientWithUK("ООО «Нарушитель УК 2»", "К-1131-2", "26020332/1481/0000/1/1")}
            Dim ids = {CObj(made(3)), DBNull.Value}.Select(Function(ps) Saved("VIOLATIONS_INSERT", "@UID", BCCAS.Current.User.UID, "@YEAR", "2026", "@MONTH", "04", "@DECADE", 1, "@RESIDENT_ID", made(0),
                "@VIOLATION_ID_ORIGINAL", 0, "@VIOLATION_TYPE", norm, "@DATE_VIOLATION", #4/7/2026#, "@DATE_DEF_VIOLATION", Date.Today, "@KOD_VAL", "840", "@SUM_VIOLATION", 100D,
                "@SPR_TYPE", If(ps Is DBNull.Value, ps, "PS"), "@PS_ID", ps, "@VIOLATION_ID", 0, "@VIOLATION_NPP", 0, "@RC", 0)("VIOLATION_ID")).Select(Function(id) CInt(id)).ToList()
            Dim chosen As New FrmOTCHET_VIOLATIONS()
            Run(chosen, Sub()
                            Field(Of ComboBox)(chosen, "cmbYear").SelectedItem = "2026"
                            Field(Of ComboBox)(chosen, "cmbMonth").SelectedIndex = 4
                            ChooseUK(chosen, made(0), made(3))
                        End Sub, "btnPrint_Click")
            Assert.Equal({ids(0)}, Reported("OTCHET_VIOLATIONS").Select(Function(r) CInt(r("VIOLATION_ID"))))
        Next
        ' «Включение в ЭС»: of a UK's two violations, the one taken out of the ES (13.21 «Исключить из ЭС», as Frm4498U sends it)
        ' is listed under «Запись не включена в ЭС», the other, never marked, under «Запись включена в ЭС».
        Dim marked = ClientWithUK("ООО «Нарушитель ЭС»", "К-1131-3", "26020333/1481/0000/1/1")
        Dim pair = {100D, 200D}.Select(Function(sum) CInt(Saved("VIOLATIONS_INSERT", "@UID", BCCAS.Current.User.UID, "@YEAR", "2026", "@MONTH", "04", "@DECADE", 1, "@RESIDENT_ID", marked(0),
            "@VIOLATION_ID_ORIGINAL", 0, "@VIOLATION_TYPE", norm, "@DATE_VIOLATION", #4/8/2026#, "@DATE_DEF_VIOLATION", Date.Today, "@KOD_VAL", "840", "@SUM_VIOLATION", sum,
            "@SPR_TYPE", "PS", "@PS_ID", marked(3), "@VIOLATION_ID", 0, "@VIOLATION_NPP", 0, "@RC", 0)("VIOLATION_ID"))).ToList()
        Saved("VIOLATIONS_UNSET_PR_TO_REPORT", "@YEAR", "2026", "@MONTH", "04", "@RESIDENT_ID", marked(0).ToString(), "@VIOLATION_ID", pair(1).ToString(), "@VIOLATION_NPP", "0", "@RC", 0)
        Dim byMark As New List(Of Integer())
        For Each choice In {1, 2}
            Dim chosen As New FrmOTCHET_VIOLATIONS()
            Run(chosen, Sub()
                            Field(Of ComboBox)(chosen, "cmbYear").SelectedItem = "2026"
                            Field(Of ComboBox)(chosen, "cmbMonth").SelectedIndex = 4
                            ChooseUK(chosen, marked(0), marked(3))
                            Field(Of ComboBox)(chosen, "cmbPR_TO_REP").SelectedIndex = choice
                        End Sub, "btnPrint_Click")
            byMark.Add(Reported("OTCHET_VIOLATIONS").Select(Function(r) CInt(r("VIOLATION_ID"))).ToArray())
        Next
        Assert.Equal({New Integer() {pair(0)}, New Integer() {pair(1)}}, byMark)
    End Sub

    ' A client the selection forms list on Load (the contract kinds they list are the seeded ones).
    Private Sub SeedClient(name As String)
        SavedClient(name)
    End Sub

    ' 11.32 Settlement saldo by registered contracts.
    <Fact>
    Public Sub SaldoByUK_ShowsTheReport()
        SeedClient("ООО «Сальдо»")
        Dim form As New FrmPS_SALDO()
        Dim text = Run(form, Sub()
                                 Dim list = Field(Of CheckedListBox)(form, "chkListResidents")
                                 For i = 0 To list.Items.Count - 1
                                     list.SetItemChecked(i, True)
                                 Next
                             End Sub, "btnPrint_Click")
        Assert.Contains("PS_LIST_SALDO", text)
    End Sub

    ' 11.32 Settlement saldo by registered contracts to Excel: the UK of the client ticked are laid out in the workbook,
    ' those of a client not ticked are not.
    <Fact>
    Public Sub SaldoByUK_ListsTheTickedClientsUKInExcel()
        Dim tag = Guid.NewGuid().ToString("N").Substring(0, 4)
        Dim ticked = SavedClient("ООО «Сальдо " & tag & "»"), other = SavedClient("ООО «Без сальдо " & tag & "»")
        Insert("UK_INSERT", "@PS_ID", "@RESIDENT_ID", ticked, "@N_PS", "2503" & tag.GetHashCode().ToString("0000").Substring(0, 4) & "/1000/0000/1/1", "@D_PS", #3/1/2025#, "@NAMER", "ООО «Сальдо " & tag & "»")
        Insert("UK_INSERT", "@PS_ID", "@RESIDENT_ID", other, "@N_PS", "2503" & tag.GetHashCode().ToString("0000").Substring(0, 4) & "/1000/0000/1/2", "@D_PS", #3/1/2025#, "@NAMER", "ООО «Без сальдо " & tag & "»")
        Dim before = Directory.GetFiles(Path.GetTempPath(), "Книга*.xlsx").ToList()
        Dim form As New FrmPS_SALDO()
        Run(form, Sub()
                      Dim list = Field(Of CheckedListBox)(form, "chkListResidents")
                      list.SetItemChecked(list.Items.Cast(Of Object).ToList().FindIndex(Function(x) x.ToString().Contains("ООО «Сальдо " & tag & "»")), True)
                      Field(Of RadioButton)(form, "rbtnPrintExcel").Checked = True
                  End Sub, "btnPrint_Click")
        Dim cells = Directory.GetFiles(Path.GetTempPath(), "Книга*.xlsx").Except(before).SelectMany(
            Function(f)
                Using book As New ClosedXML.Excel.XLWorkbook(f)
                    Return book.Worksheet(1).CellsUsed().Select(Function(c) c.GetString()).ToList()
                End Using
            End Function).ToList()
        Assert.Contains(cells, Function(c) c.EndsWith("/1000/0000/1/1") AndAlso c.StartsWith("2503"))
        Assert.DoesNotContain(cells, Function(c) c.StartsWith("2503") AndAlso c.EndsWith("/1000/0000/1/2"))
    End Sub

    ' 11.32 in the window with «все валюты» (no currency chosen): the ticked client's UK on a contract in USD is in the report.
    <Fact>
    Public Sub SaldoByUK_AllCurrenciesShowsAUKInUSD()
        Dim tag = Guid.NewGuid().ToString("N").Substring(0, 4)
        Dim client = SavedClient("ООО «Сальдо USD " & tag & "»")
        Dim contract = Saved("DOGOVOR_INSERT", "@RESIDENT_ID", client, "@VID_KONTR", "1", "@PARTNER_ID", Partner(client, "Buyer Ltd"), "@N_KONTR", "S-" & tag,
                             "@D_KONTR", #1/10/2025#, "@KVALK", "840", "@SUMK", 1000D, "@D_END", #12/31/2026#, "@UID", BCCAS.Current.User.UID,
                             "@DOG_ID_ORIGINAL", 0, "@DOG_ID", 0, "@DOG_NPP", 0, "@RC", 0)
        Dim nPS = "2503" & tag.GetHashCode().ToString("0000").Substring(0, 4) & "/1000/0000/1/3"
        Insert("UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@N_PS", nPS, "@D_PS", #3/1/2025#, "@NAMER", "ООО «Сальдо USD " & tag & "»",
               "@DOG_ID", contract("DOG_ID"), "@DOG_NPP", contract("DOG_NPP"))
        Dim form As New FrmPS_SALDO()
        Dim text = Run(form, Sub()
                                 Dim list = Field(Of CheckedListBox)(form, "chkListResidents")
                                 list.SetItemChecked(list.Items.Cast(Of Object).ToList().FindIndex(Function(x) x.ToString().Contains("ООО «Сальдо USD " & tag & "»")), True)
                             End Sub, "btnPrint_Click")
        Assert.Contains(nPS, text)
    End Sub

    ' 11.34 Principal debt by registered credit agreements: the client's credit UK typed in with the loan credited and a
    ' repayment debited is listed with the debt at the date.
    <Fact>
    Public Sub DebtByUK_ShowsTheReport()
        Dim client As Integer, nPS As String
        Using jobs As New DocumentJobs(db)
            client = jobs.ResidentID
            Dim ps = jobs.RegisterUK(credit:=True)
            nPS = CStr(jobs.Rows("UK_SELECT", "@PS_ID", ps).Rows(0)("N_PS")).Trim()
            jobs.AddPayment("600", "1", nPS:=nPS)
            jobs.AddPayment("250", "2", nPS:=nPS)
        End Using
        Dim form As New FrmPS_ZADOL()
        Run(form, Sub() ChooseClient(form, client), "btnPrint_Click")
        Dim row = Reported("PS_LIST_ZADOL").Single()
        Assert.Equal(nPS, CStr(row("N_PS")).Trim())
        Assert.Equal({600D, 250D, 350D}, {"SUM_OPL_G3", "SUM_OPL_G4", "SUM_ZADOL"}.Select(Function(c) CDec(row(c))).ToArray())
    End Sub

    ' 11.22 List of SPD.
    <Fact>
    Public Sub ListOfSPD_ShowsTheReport()
        SeedClient("ООО «Справка»")
        Dim form As New FrmOTCHET_SPR_CONFIRM()
        Dim text = Run(form, Sub()
                             End Sub, "btnPrint_Click")
        Assert.Contains("SPR_CONFIRM", text)
    End Sub

    ' 11.25 Declarations entered more than once: by default («только ДТ, введённые для разных УК») the DT entered for two
    ' UK, not one entered twice for one UK; that unticked, both; never a DT entered once.
    <Fact>
    Public Sub DoubleDT_ShowsTheReport()
        Dim client = SavedClient("ООО «Декларант»")
        Dim uks = {"26021251/1481/0000/1/1", "26021252/1481/0000/1/1"}.Select(Function(n) Insert("UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@NAMEB_OFORM", "АО «Банк»",
                                                                                              "@D_PS", #2/2/2026#, "@N_PS", n, "@NAMER", "ООО «Декларант»")).ToArray()
        ' The PD as their card (FrmSPR_CONFIRMD) saves them: DT …0251 on both UK, …0252 twice on the first, …0253 once.
        For Each pd In {Tuple.Create(0, "0251"), Tuple.Create(1, "0251"), Tuple.Create(0, "0252"), Tuple.Create(0, "0252"), Tuple.Create(1, "0253")}
            Saved("SPR_CONFIRM_INSERT", "@RESIDENT_ID", client, "@PS_ID", uks(pd.Item1), "@SPR_ID", 1, "@NPP", 1, "@KODD", "01_3", "@DIRECTION", 1, "@D_PRED", #2/5/2026#,
                  "@D_DOC", #2/2/2026#, "@N_GTD", "10702010/020226/000" & pd.Item2, "@SUMP", 100D, "@VALP", "840", "@SUMK", 100D, "@UID", BCCAS.Current.User.UID, "@RC", 0)
        Next
        Dim form As New FrmSPR_CONFIRM_DOUBLE_GTD()
        Dim text = Run(form, Sub()
                             End Sub, "btnPrint_Click")
        Assert.Contains("SPR_CONFIRM_SELECT_DOUBLE_GTD", text)
        Assert.Contains("10702010/020226/0000251", text)
        Assert.DoesNotContain("10702010/020226/0000252", text)
        form = New FrmSPR_CONFIRM_DOUBLE_GTD()
        text = Run(form, Sub() form.ChkOnlyDifPS.Checked = False, "btnPrint_Click")
        Assert.Contains("10702010/020226/0000251", text)
        Assert.Contains("10702010/020226/0000252", text)
        Assert.DoesNotContain("10702010/020226/0000253", text)
    End Sub

    ' 11.27 UK whose PD sum exceeds the contract sum, to Excel and to the viewer: the UK whose PD up to the date sum 1200 on a
    ' contract of 1000 is listed with that sum, the UK whose PD stay within it up to the date (700 + 500 after it) is not.
    <Fact>
    Public Sub PDSumAboveContract_WritesTheUKAboveItsContractSum()
        Dim client = SavedClient("ООО «Превышение»")
        Dim contract = Saved("DOGOVOR_INSERT", "@RESIDENT_ID", client, "@VID_KONTR", "1", "@PARTNER_ID", Partner(client, "Seller AG"), "@N_KONTR", "SUMK-2711",
                             "@D_KONTR", #1/12/2026#, "@KVALK", "840", "@SUMK", 1000D, "@D_END", #12/31/2027#, "@UID", BCCAS.Current.User.UID,
                             "@DOG_ID_ORIGINAL", 0, "@DOG_ID", 0, "@DOG_NPP", 0, "@RC", 0)
        For Each n In {"26020271/1481/0000/1/1", "26020272/1481/0000/1/1"}
            Dim uk = Insert("UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@NAMEB_OFORM", "АО «Банк»", "@D_PS", #2/2/2026#, "@N_PS", n, "@NAMER", "ООО «Превышение»",
                            "@DOG_ID", contract("DOG_ID"), "@DOG_NPP", contract("DOG_NPP"))
            ' The PD as their card (FrmSPR_CONFIRMD) saves them: 700 + 500 on the first UK, 700 and 500 of 10.04.2026 on the second.
            For Each pd In If(n.StartsWith("26020271"), {Tuple.Create(700D, #2/9/2026#), Tuple.Create(500D, #2/9/2026#)}, {Tuple.Create(700D, #2/9/2026#), Tuple.Create(500D, #4/10/2026#)})
                Saved("SPR_CONFIRM_INSERT", "@RESIDENT_ID", client, "@PS_ID", uk, "@SPR_ID", 1, "@NPP", 1, "@KODD", "01_3", "@DIRECTION", 1, "@D_PRED", pd.Item2.AddDays(1),
                      "@D_DOC", pd.Item2, "@SUMP", pd.Item1, "@VALP", "840", "@SUMK", pd.Item1, "@UID", BCCAS.Current.User.UID, "@RC", 0)
            Next
        Next
        Dim root = Path.GetTempPath()
        Dim before = Directory.GetFiles(root, "Превышение суммы.*", SearchOption.AllDirectories).ToList()
        Dim form As New FrmPS_CHECK_SUMK()
        Run(form, Sub()
                      Dim residents = Field(Of ComboBox)(form, "cmbResidents")
                      residents.SelectedIndex = residents.FindStringExact("ООО «Превышение»")
                      Field(Of TextBox)(form, "txtDSOST").Text = "31.03.2026"
                  End Sub, "btnExcel_Click")
        Dim written = Directory.GetFiles(root, "Превышение суммы.*", SearchOption.AllDirectories).Except(before).Single()
        Using book As New ClosedXML.Excel.XLWorkbook(written)
            Dim rows = book.Worksheet(1).RowsUsed().Select(Function(r) r.CellsUsed().Select(Function(c) c.GetString()).ToList()).ToList()
            Assert.Single(rows.Where(Function(r) r.Contains("26020271/1481/0000/1/1") AndAlso r.Contains("1200") AndAlso r.Contains("200")))
            Assert.DoesNotContain(rows, Function(r) r.Contains("26020272/1481/0000/1/1"))
        End Using
        form = New FrmPS_CHECK_SUMK()
        Dim text = Run(form, Sub()
                                 Dim residents = Field(Of ComboBox)(form, "cmbResidents")
                                 residents.SelectedIndex = residents.FindStringExact("ООО «Превышение»")
                                 Field(Of TextBox)(form, "txtDSOST").Text = "31.03.2026"
                             End Sub, "btnPrint_Click")
        Assert.Contains("26020271/1481/0000/1/1", text)
        Assert.DoesNotContain("26020272/1481/0000/1/1", text)
    End Sub

    ' 11.26 Registered credit agreements whose initial-debt date (section 6.2) is later than the UK's date: the client's
    ' credit UK of such a date is listed; its credit UK of an earlier date and its contract UK of a later one are not.
    <Fact>
    Public Sub InitialDebtDate_ListsTheCreditUKWithALaterDate()
        Dim client = SavedClient("ООО «Кредит»")
        ' The UK as their cards (FrmUK_Credit, FrmUK_Contract) save them.
        For Each uk In {Tuple.Create("26020261/1481/0000/5/1", #3/1/2026#), Tuple.Create("26020262/1481/0000/5/1", #1/1/2026#), Tuple.Create("26020263/1481/0000/1/1", #3/1/2026#)}
            Insert("UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@NAMEB_OFORM", "АО «Банк»", "@D_PS", #2/2/2026#, "@N_PS", uk.Item1, "@NAMER", "ООО «Кредит»",
                   "@F2_R62_G1", "840", "@F2_R62_G2", 5000D, "@F2_R62_G3_DATE", uk.Item2)
        Next
        Dim menu As New ToolStripMenuItem("Список учтённых договоров") With {.Name = "mnuUK_CHECK_F2_R62_G3_DATE"}
        Dim form As New FrmOTCHET_RESIDENTS_SELECT(menu)
        Dim text = Run(form, Sub()
                                 Dim residents = Field(Of ComboBox)(form, "cmbResidents")
                                 residents.SelectedIndex = residents.FindStringExact("ООО «Кредит»")
                             End Sub, "btnPrint_Click")
        Assert.Contains("26020261/1481/0000/5/1", text)
        Assert.Contains("01.03.2026", text)
        Assert.DoesNotContain("26020262/1481/0000/5/1", text)
        Assert.DoesNotContain("26020263/1481/0000/1/1", text)
    End Sub

    ' 11.13 Details of 0409402: the drill-down for the chosen bank and month reaches the viewer.
    <Fact>
    Public Sub Details402_ShowsTheReport()
        Dim form As New Frm402DetailsCalc()
        Dim text = Run(form, Sub()
                             End Sub, "btnRun_Click")
        Assert.Contains("F402_DETAILS_CALC", text)
    End Sub

    ' 11.36 Main information on a chosen UK: the chosen client's contract reaches the UK report.
    <Fact>
    Public Sub UKReport_ShowsTheChosenUK()
        Dim client = SavedClient("ООО «Экспортёр УК»")
        ' The contract as its card (FrmDOGOVOR_Contract) saves it, then the UK registered on it as the UK card
        ' (FrmUK_Contract) saves it: the contract's number reaches the UK through the database.
        Dim contract = Saved("DOGOVOR_INSERT", "@RESIDENT_ID", client, "@VID_KONTR", "1", "@PARTNER_ID", Partner(client, "Buyer Ltd"), "@N_KONTR", "EXP-77",
                             "@D_KONTR", #1/10/2024#, "@KVALK", "840", "@SUMK", 1000D, "@D_END", #12/31/2025#, "@UID", BCCAS.Current.User.UID,
                             "@DOG_ID_ORIGINAL", 0, "@DOG_ID", 0, "@DOG_NPP", 0, "@RC", 0)
        Insert("UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@NAMEB_OFORM", "АО «Банк»", "@D_PS", #2/1/2024#, "@N_PS", "24010077/1481/0000/1/1",
               "@NAMER", "ООО «Экспортёр УК»", "@DOG_ID", contract("DOG_ID"), "@DOG_NPP", contract("DOG_NPP"))
        Dim form As New FrmPS_REPORT()
        Dim text = Run(form, Sub()
                                 Dim residents = Field(Of ComboBox)(form, "cmbResidents")
                                 residents.SelectedIndex = residents.FindStringExact("ООО «Экспортёр УК»")
                             End Sub, "BtnRun_Click")
        Assert.Contains("24010077/1481/0000/1/1", text)
        Assert.Contains("EXP-77", text)
    End Sub

    ' 11.30 Electronic messages with DT received from FTS: the bank's DT fill the list, each with the day it was loaded, which
    ' goes to Excel with the DT's UK number; «Перейти к просмотру ПД» opens the PD the DT made. A load period or DT dates of
    ' 2025 list none of it.
    <Fact>
    Public Sub DTFromFTS_ListsTheDeclarations()
        ' The UK the DT names (N_PC), on the client's contract, as their cards save them: the DT is the client's.
        Dim made = ClientWithUK("ООО «ФТС»", "IMP-55", "24050555/1000/0000/1/1")
        Dim client = made(0), uk = made(3)
        Saved("GTD_INSERT", "@GTD_ID", "2", "@ND", "10702010/050524/0000555", "@N_PC", "24050555/1000/0000/1/1", "@UID", BCCAS.Current.User.UID, "@RESIDENT_ID", 0, "@PS_ID", 0, "@RC", 0)
        ' The PD as the FTS loader (FrmGTD_ES, SPR_CONFIRM_INSERT_FROM_GTD) makes it from the DT for its UK.
        Insert("SPR_CONFIRM_INSERT_FROM_GTD", "@PD_ID", "@RESIDENT_ID", client, "@PS_ID", uk, "@GTD_ID", "2", "@ND", "10702010/050524/0000555", "@N_PC", "24050555/1000/0000/1/1",
               "@G011", "ИМ", "@G0121", "40", "@G221", "USD", "@G222", 1000D, "@UID", BCCAS.Current.User.UID, "@PD_VBK_ID", 0, "@PD_NEW_ID", 0)
        Dim canShow As Boolean, shown As String = Nothing, loaded As String = Nothing, in2025 As New List(Of String)
        Dim main = Jobs.MainWindow()
        Try
            Using answers = New ModalAnswers().Answer(Of FrmPDD)(
                Sub(d) shown = String.Join(" ", d.tbN_GTD.Text, d.tbD_DOC.Text, d.cmbVALP.Text, d.tbSUMP.Text)).Answer(Of FrmDT_LOAD_REPORT)(
                Sub(f)
                    f.btnPrint.PerformClick()
                    f.gridDT.CurrentCell = f.gridDT.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("ND").FormattedValue) = "10702010/050524/0000555").Cells("ND")
                    loaded = CStr(f.gridDT.CurrentRow.Cells("D_LOAD").FormattedValue)
                    canShow = f.btnShowPD.Enabled
                    f.btnShowPD.PerformClick()
                    For Each period In {New String() {"01.01.2025", "31.12.2025", "", ""}, New String() {"", "", "01.01.2025", "31.12.2025"}}
                        f.tbD_LOAD_BEG.Text = period(0) : f.tbD_LOAD_END.Text = period(1) : f.tbD_DT_BEG.Text = period(2) : f.tbD_DT_END.Text = period(3)
                        f.btnPrint.PerformClick()
                        in2025.AddRange(f.gridDT.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("ND").FormattedValue)))
                    Next
                End Sub)
                Jobs.Run(main, "mnuDT_REPORTfromFTSMnu_Click")
            End Using
        Finally
            CloseMainWindow()
        End Try
        Assert.Equal(Date.Today.ToString("dd.MM.yyyy"), loaded)
        Assert.True(canShow)
        Assert.Equal("10702010/050524/0000555 05.05.2024 840 1000", shown)
        Assert.DoesNotContain("10702010/050524/0000555", in2025)
        Dim before = Directory.GetFiles(Path.GetTempPath(), "Книга*.xlsx").ToList()
        Dim form As New FrmDT_LOAD_REPORT()
        Run(form, Sub()
                  End Sub, "btnPrint_Click")
        Dim rows = DirectCast(ListBindingHelper.GetList(Field(Of DataGridView)(form, "gridDT").DataSource), IList)
        Assert.Contains("10702010/050524/0000555", rows.Cast(Of DataRowView).Select(Function(r) r("ND").ToString()))
        Dim excel As New FrmDT_LOAD_REPORT()
        Run(excel, Sub()
                   End Sub, "btnExcel_Click")
        Dim cells = Directory.GetFiles(Path.GetTempPath(), "Книга*.xlsx").Except(before).SelectMany(
            Function(f)
                Using book As New ClosedXML.Excel.XLWorkbook(f)
                    Return book.Worksheet(1).CellsUsed().Select(Function(c) c.GetString()).ToList()
                End Using
            End Function).ToList()
        Assert.Contains("10702010/050524/0000555", cells)
        Assert.Contains("24050555/1000/0000/1/1", cells)
        Assert.Contains("ООО «ФТС»", cells) ' the client joined (NAMER)
    End Sub

    ' 11.19 List of payments: the client's payments reach the report; no sort is offered (11.20's list keeps it).
    ' «Платежи без УК» lists those under no UK, «Платежи по УК» those under one.
    <Fact>
    Public Sub ListOfPayments_ShowsThePayments()
        Dim client = SavedClient("ООО «Плательщик»")
        Dim uk = Insert("UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@NAMEB_OFORM", "АО «Банк»", "@D_PS", #2/1/2024#, "@N_PS", "24020119/1000/0000/1/1")
        ' The payments as their card (FrmOplataD) saves them, the second under the UK.
        Insert("OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client, "@NPP", 1, "@DIRECTION", 1, "@KODOP", "11100", "@VALP", "840", "@SUMP", 50D,
               "@D_PLAT", #3/4/2024#, "@N_PLAT", "ПП-9911", "@D_REFER", #3/4/2024#, "@N_REFER", "REF-9911", "@PRIZ_138", "2")
        Insert("OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client, "@PS_ID", uk, "@NPP", 2, "@DIRECTION", 1, "@KODOP", "11100", "@VALP", "840", "@SUMP", 60D,
               "@D_PLAT", #3/5/2024#, "@N_PLAT", "ПП-9912", "@D_REFER", #3/5/2024#, "@N_REFER", "REF-9912", "@PRIZ_138", "2")
        Dim form As New FrmOTCHET_OPLATA()
        Dim text = Run(form, Sub() Assert.False(form.BtnSort.Visible), "btnPrint_Click") ' its report takes no sort
        Assert.Contains("REF-9911", text)
        Assert.Contains("REF-9912", text)
        Dim withoutUk As New FrmOTCHET_OPLATA()
        text = Run(withoutUk, Sub() withoutUk.RadioBtnNoPS.Checked = True, "btnPrint_Click")
        Assert.Contains("REF-9911", text)
        Assert.DoesNotContain("REF-9912", text)
        Dim withUk As New FrmOTCHET_OPLATA()
        text = Run(withUk, Sub() withUk.RadiobtnPS.Checked = True, "btnPrint_Click")
        Assert.DoesNotContain("REF-9911", text)
        Assert.Contains("REF-9912", text)
    End Sub

    ' 11.20 List of payments (additional form): the report is given the payments with the user's sort.
    <Fact>
    Public Sub ListOfPaymentsAdditional_ShowsTheReport()
        SavedClient("ООО «Плательщик 2»")
        Dim form As New FrmOTСHET_OPLATA_2()
        Dim text = Run(form, Sub() Assert.True(form.BtnSort.Visible), "btnPrint_Click")
        Assert.Contains("OTCHET_OPLATA_2", text)
        ' Two clients, each with a contract and its UK, a payment (as its card FrmOplataD saves it) under the UK and one on the
        ' contract under no UK: the client and its «Номер УК» chosen, the report lists that UK's payment only.
        For Each made In New Integer()() {ClientWithUK("ООО «Плательщик УК 1»", "К-1120-1", "26020121/1481/0000/1/1"), ClientWithUK("ООО «Плательщик УК 2»", "К-1120-2", "26020122/1481/0000/1/1")}
            For Each ps In {CObj(made(3)), DBNull.Value}
                Insert("OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", made(0), "@PS_ID", ps, "@DOG_ID", made(1), "@DOG_NPP", made(2), "@NPP", 1, "@DIRECTION", 1, "@KODOP", "11100",
                       "@VALP", "840", "@SUMP", 70D, "@D_PLAT", #3/6/2024#, "@D_REFER", #3/6/2024#, "@N_REFER", "REF-" & made(3) & If(ps Is DBNull.Value, "-0", "-1"), "@PRIZ_138", "2")
            Next
            Dim chosen As New FrmOTСHET_OPLATA_2()
            Run(chosen, Sub() ChooseUK(chosen, made(0), made(3)), "btnPrint_Click")
            Assert.Equal(CStr(made(3)), FrmOTCHET_OPLATA.PS_IDForRep)
            Assert.Equal({"REF-" & made(3) & "-1"}, Reported("OTCHET_OPLATA_2").Select(Function(r) CStr(r("N_REFER"))))
        Next
    End Sub

    ' A client with a contract (as its card FrmDOGOVOR_Contract saves it) and the UK registered on it (as the UK card
    ' FrmUK_Contract saves it): the client's RESIDENT_ID, the contract's DOG_ID and DOG_NPP, the UK's PS_ID.
    Private Function ClientWithUK(name As String, nKontr As String, nPS As String) As Integer()
        Dim client = SavedClient(name)
        Dim contract = Saved("DOGOVOR_INSERT", "@RESIDENT_ID", client, "@VID_KONTR", "1", "@PARTNER_ID", Partner(client, "Buyer Ltd"), "@N_KONTR", nKontr,
                             "@D_KONTR", #1/10/2024#, "@KVALK", "840", "@SUMK", 1000D, "@D_END", #12/31/2025#, "@UID", BCCAS.Current.User.UID,
                             "@DOG_ID_ORIGINAL", 0, "@DOG_ID", 0, "@DOG_NPP", 0, "@RC", 0)
        Return {client, CInt(contract("DOG_ID")), CInt(contract("DOG_NPP")), Insert("UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@NAMEB_OFORM", "АО «Банк»", "@D_PS", #2/1/2024#,
                "@N_PS", nPS, "@NAMER", name, "@DOG_ID", contract("DOG_ID"), "@DOG_NPP", contract("DOG_NPP"))}
    End Function

    ' The client chosen in a report form's lists, then its UK (PS_ID) in «Номер УК»: the form selects the UK's contract
    ' and lists that contract's UK, the UK chosen again.
    Private Shared Sub ChooseUK(form As Form, client As Integer, ps As Integer)
        ChooseClient(form, client)
        Dim rows = DirectCast(form.GetType().GetField("DS_PS", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), DataSet).Tables(0).Rows.Cast(Of DataRow).ToList()
        Dim list = Field(Of ComboBox)(form, "cmbPS")
        Dim nPS = CStr(rows.Single(Function(r) CInt(r("PS_ID")) = ps)("N_PS")).Trim()
        list.SelectedIndex = list.FindStringExact(nPS)
        Assert.Equal(nPS, list.Text)
        Assert.NotEqual(0, Field(Of ComboBox)(form, "cmbDOGOVOR").SelectedIndex)
    End Sub

    ' 11.33 and 11.35 Settlement saldo by contracts, principal debt by credit agreements: a contract and a credit agreement
    ' typed in for the client, with payments and a PD as their cards send them; the saldo lists the contract (credited 700,
    ' debited 50, goods shipped on deferred payment 1000: -350), the debt, asked positive, the agreement (400 - 150).
    <Fact>
    Public Sub SaldoAndDebtByContracts_ListTheContractsTypedIn()
        Dim client As Integer, tag = Guid.NewGuid().ToString("N").Substring(0, 6)
        Using jobs As New DocumentJobs(db)
            client = jobs.ResidentID
            Dim contract = jobs.AddContract("С-" & tag), credit = jobs.AddContract("З-" & tag, credit:=True)
            For Each p In {Tuple.Create(contract, "1", 700D), Tuple.Create(contract, "2", 50D), Tuple.Create(credit, "1", 400D), Tuple.Create(credit, "2", 150D)}
                Insert("OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client, "@D_REFER", #3/4/2024#, "@DIRECTION", p.Item2, "@DOG_ID", p.Item1, "@DOG_NPP", 1,
                       "@KODOP", "10100", "@VALP", "840", "@SUMP", p.Item3, "@VALK", "840", "@SUMK", p.Item3, "@PRIZ_138", "1", "@UID", BCCAS.Current.User.UID)
            Next
            Saved("SPR_CONFIRM_INSERT", "@RESIDENT_ID", client, "@PS_ID", DBNull.Value, "@KODD", "01", "@DIRECTION", "2", "@D_PRED", #4/2/2024#, "@D_DOC", #4/1/2024#,
                  "@SUMP", 1000D, "@VALP", "840", "@VALK", "840", "@SUMK", 1000D, "@DOG_ID", contract, "@DOG_NPP", 1, "@PRIZ_138", "1", "@PRIZ_POST", "2",
                  "@UID", BCCAS.Current.User.UID, "@PD_ID", 0, "@RC", 0)
        End Using
        Dim saldo As New FrmDOGOVOR_SALDO()
        Run(saldo, Sub()
                       ChooseClient(saldo, client)
                       Field(Of CheckBox)(saldo, "chkAllDogovor").Checked = True
                   End Sub, "btnPrint_Click")
        Dim row = Reported("DOGOVOR_LIST_SALDO").Single()
        Assert.Equal("С-" & tag, CStr(row("N_KONTR")))
        Assert.Equal({700D, 50D, 1000D, 0D, 0D, 0D, -350D}, {"SUM_OPL_G3", "SUM_OPL_G4", "SUM_PD_G5", "SUM_PD_G6", "SUM_PD_G7", "SUM_PD_G8", "SUM_SALDO"}.Select(Function(c) CDec(row(c))).ToArray())
        Dim debt As New FrmDOGOVOR_ZADOL()
        Run(debt, Sub()
                      ChooseClient(debt, client)
                      Field(Of CheckBox)(debt, "chkAllDogovor").Checked = True
                      Field(Of RadioButton)(debt, "RadiobtnPol").Checked = True
                  End Sub, "btnPrint_Click")
        row = Reported("DOGOVOR_LIST_ZADOL").Single()
        Assert.Equal("З-" & tag, CStr(row("N_KONTR")))
        Assert.Equal({400D, 150D, 250D}, {"SUM_OPL_G3", "SUM_OPL_G4", "SUM_ZADOL"}.Select(Function(c) CDec(row(c))).ToArray())
    End Sub

    ' The client chosen in a report form's client list (its rows DS_Residents, after «< все >»).
    Private Shared Sub ChooseClient(form As Form, client As Integer)
        Dim rows = DirectCast(form.GetType().GetField("DS_Residents", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), DataSet).Tables(0).Rows.Cast(Of DataRow).ToList()
        Dim i = rows.FindIndex(Function(r) CInt(r("RESIDENT_ID")) = client)
        Assert.True(i >= 0)
        Field(Of ComboBox)(form, "cmbResidents").SelectedIndex = i + 1
    End Sub

    ' The rows of the table the report shown last was given (its data source).
    Private Shared Function Reported(table As String) As DataRow()
        Dim data = CType(GetType(CrystalDecisions.CrystalReports.Engine.ReportDocument).GetProperty("Tables", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Jobs12_ToDoTests.ShownReport().ReportSource), IList(Of DataTable))
        Return data.Single(Function(t) t.TableName = table).Rows.Cast(Of DataRow).ToArray()
    End Function

    ' 11.21 List of advance payments: the client's import payment of an advance code with an advance date not covered by PD
    ' is listed; one covered by a PD and one without an advance date are not.
    <Fact>
    Public Sub AdvancePayments_ListsTheUncoveredAdvances()
        Dim client = SavedClient("ООО «Аванс»")
        ' The payments as their card (FrmOplataD) saves them.
        Dim payment = Function(refer As String, avans As Object) Insert("OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client, "@NPP", 1, "@DIRECTION", 2, "@KODOP", "11100",
                          "@VALP", "840", "@SUMP", 300D, "@VALK", "840", "@SUMK", 300D, "@KODS", "276", "@D_PLAT", #3/2/2026#, "@D_REFER", #3/2/2026#, "@N_REFER", refer,
                          "@D_AVANS", avans, "@UID", BCCAS.Current.User.UID, "@PRIZ_138", "2")
        payment("AV-2103-1", #6/30/2026#)
        payment("AV-2103-2", DBNull.Value)
        Dim covered = payment("AV-2103-3", #6/30/2026#)
        ' The third is covered by a PD (its card, FrmSPR_CONFIRMD) as the distribution (FrmRaspOplataSPR_CONFIRM) sends it.
        Dim pd = Saved("SPR_CONFIRM_INSERT", "@RESIDENT_ID", client, "@SPR_ID", 1, "@NPP", 1, "@KODD", "01_3", "@DIRECTION", 2, "@D_DOC", #3/20/2026#,
                       "@SUMP", 300D, "@VALP", "840", "@SUMK", 300D, "@UID", BCCAS.Current.User.UID, "@RC", 0)("PD_ID")
        Saved("OPLATA_SPR_CONFIRM_RASPRED", "@RESIDENT_ID", client, "@OPL_ID", covered, "@PD_ID", pd, "@SUMK", 300D, "@UID", BCCAS.Current.User.UID, "@RC", 0)
        Dim form As New FrmOTCHET_OPLATA_ADVANCE()
        Dim text = Run(form, Sub()
                                 Dim residents = Field(Of ComboBox)(form, "cmbResidents")
                                 residents.SelectedIndex = residents.FindStringExact("ООО «Аванс»")
                                 Dim codes = Field(Of CheckedListBox)(form, "ChkLstBoxKODOP")
                                 For i = 0 To codes.Items.Count - 1
                                     codes.SetItemChecked(i, True)
                                 Next
                             End Sub, "btnPrint_Click")
        Assert.Contains("AV-2103-1", text)
        Assert.Contains("30.06.2026", text)
        Assert.DoesNotContain("AV-2103-2", text)
        Assert.DoesNotContain("AV-2103-3", text)
    End Sub

End Class

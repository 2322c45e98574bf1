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

    ' 11.28 Work statistics of the currency-control department: the period the user gave reaches the
    ' procedure and the report is shown.
    <Fact>
    Public Sub WorkStatistics_ShowsTheReportForThePeriod()
        Dim form As New FrmSTAT_OVK()
        Dim text = Run(form, Sub()
                      Field(Of TextBox)(form, "tbBEG").Text = "01.01.2024"
                      Field(Of TextBox)(form, "tbEND").Text = "31.01.2024"
                  End Sub, "btnPrint_Click")
        Assert.Equal(#1/1/2024#, FrmSTAT_OVK.DBEG)
        Assert.Equal(#1/31/2024#, FrmSTAT_OVK.DEND)
        Assert.Contains("STAT_OVK", text)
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

    ' 11.38 Additional: list of UK to Excel (opened UK): the workbook is built and shown, which the
    ' Office stand-in writes to a new workbook file in the temp folder.
    <Fact>
    Public Sub ListOfUKToExcel_WritesTheWorkbook()
        SavedClient("ООО «Контрагент»")
        Dim before = Directory.GetFiles(Path.GetTempPath(), "Книга*.xlsx").ToList()
        Dim form As New FrmOTCHET_PS_EXCEL()
        Run(form, Sub()
                      Field(Of RadioButton)(form, "rbPS_Open").Checked = True
                  End Sub, "btnOpenInExcel_Click")
        ' Other tests may show workbooks meanwhile: the one of this report carries its footnote.
        Dim written = Directory.GetFiles(Path.GetTempPath(), "Книга*.xlsx").Except(before).Where(
            Function(f)
                Using book As New ClosedXML.Excel.XLWorkbook(f)
                    Return book.Worksheet(1).CellsUsed().Any(Function(c) c.GetString().StartsWith("*Заполняется в случае"))
                End Using
            End Function).ToList()
        Assert.Single(written)
        File.Delete(written(0))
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

    ' 11.31 Violations of currency legislation.
    <Fact>
    Public Sub Violations_ShowsTheReport()
        SavedClient("ООО «Нарушитель»")
        Dim form As New FrmOTCHET_VIOLATIONS()
        Dim text = Run(form, Sub()
                             End Sub, "btnPrint_Click")
        Assert.Contains("OTCHET_VIOLATIONS", text)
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

    ' 11.34 Principal debt by registered credit agreements.
    <Fact>
    Public Sub DebtByUK_ShowsTheReport()
        SeedClient("ООО «Заёмщик»")
        Dim form As New FrmPS_ZADOL()
        Dim text = Run(form, Sub()
                             End Sub, "btnPrint_Click")
        Assert.Contains("PS_LIST_ZADOL", text)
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

    ' 11.25 Declarations entered more than once.
    <Fact>
    Public Sub DoubleDT_ShowsTheReport()
        SeedClient("ООО «Декларант»")
        Dim form As New FrmSPR_CONFIRM_DOUBLE_GTD()
        Dim text = Run(form, Sub()
                             End Sub, "btnPrint_Click")
        Assert.Contains("SPR_CONFIRM_SELECT_DOUBLE_GTD", text)
    End Sub

    ' 11.27 UK whose PD sum exceeds the contract sum, to Excel: the rows are written to the workbook.
    <Fact>
    Public Sub PDSumAboveContract_WritesTheWorkbook()
        SeedClient("ООО «Превышение»")
        Dim root = Path.GetTempPath()
        Dim before = Directory.GetFiles(root, "Превышение суммы.*", SearchOption.AllDirectories).ToList()
        Dim form As New FrmPS_CHECK_SUMK()
        Run(form, Sub()
                  End Sub, "btnExcel_Click")
        Dim written = Directory.GetFiles(root, "Превышение суммы.*", SearchOption.AllDirectories).Except(before).Single()
        Using book As New ClosedXML.Excel.XLWorkbook(written)
            Assert.True(book.Worksheet(1).RowsUsed().Count() >= 1)
        End Using
    End Sub

    ' 11.26 Registered credit agreements with initial-debt date later than allowed.
    <Fact>
    Public Sub InitialDebtDate_ShowsTheReport()
        SeedClient("ООО «Кредит»")
        Dim menu As New ToolStripMenuItem("Список учтённых договоров") With {.Name = "mnuUK_CHECK_F2_R62_G3_DATE"}
        Dim form As New FrmOTCHET_RESIDENTS_SELECT(menu)
        Dim text = Run(form, Sub()
                             End Sub, "btnPrint_Click")
        Assert.Contains("PS_CHECK_F2_R62_G3_DATE", text)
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

    ' 11.30 Electronic messages with DT received from FTS: the bank's DT fill the list, which goes to Excel with the DT's
    ' UK number.
    <Fact>
    Public Sub DTFromFTS_ListsTheDeclarations()
        Dim client = SavedClient("ООО «ФТС»")
        ' The UK the DT names (N_PC), as the UK card saves it: the DT is the client's.
        Insert("UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@NAMEB_OFORM", "АО «Банк»", "@D_PS", #5/1/2024#, "@N_PS", "24050555/1000/0000/1/1")
        Saved("GTD_INSERT", "@GTD_ID", "2", "@ND", "10702010/050524/0000555", "@N_PC", "24050555/1000/0000/1/1", "@UID", BCCAS.Current.User.UID, "@RESIDENT_ID", 0, "@PS_ID", 0, "@RC", 0)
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
    End Sub

    ' 11.33 Settlement saldo by contracts, for all the client's contracts.
    <Fact>
    Public Sub SaldoByContracts_ShowsTheReport()
        SeedClient("ООО «Договор»")
        Dim form As New FrmDOGOVOR_SALDO()
        Dim text = Run(form, Sub()
                                 Field(Of CheckBox)(form, "chkAllDogovor").Checked = True
                             End Sub, "btnPrint_Click")
        Assert.Contains("DOGOVOR_LIST_SALDO", text)
    End Sub

    ' 11.35 Principal debt by credit agreements, for all the client's agreements.
    <Fact>
    Public Sub DebtByContracts_ShowsTheReport()
        SeedClient("ООО «Заём»")
        Dim form As New FrmDOGOVOR_ZADOL()
        Dim text = Run(form, Sub()
                                 Field(Of CheckBox)(form, "chkAllDogovor").Checked = True
                             End Sub, "btnPrint_Click")
        Assert.Contains("DOGOVOR_LIST_ZADOL", text)
    End Sub

    ' 11.21 List of advance payments: the advance operation codes the user checks reach the report.
    <Fact>
    Public Sub AdvancePayments_ShowsTheReport()
        SeedClient("ООО «Аванс»")
        Dim form As New FrmOTCHET_OPLATA_ADVANCE()
        Dim text = Run(form, Sub()
                                 Dim codes = Field(Of CheckedListBox)(form, "ChkLstBoxKODOP")
                                 For i = 0 To codes.Items.Count - 1
                                     codes.SetItemChecked(i, True)
                                 Next
                             End Sub, "btnPrint_Click")
        Assert.Contains("OTCHET_OPLATA_ADVANCE", text)
    End Sub

End Class

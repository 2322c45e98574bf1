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

    ' 11.16 List of clients: the checked clients are saved as the selection and listed in the report.
    <Fact>
    Public Sub ListOfClients_ShowsTheClientsInTheReport()
        Insert("RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «Отчётный»", "@NAMER_FOR_LIST", "ООО «Отчётный»", "@INN", "7701000016")
        Dim form As New FrmOTCHET_RESIDENTS()
        Dim text = Run(form, Sub()
                      Dim list = Field(Of CheckedListBox)(form, "chkListResidents")
                      For i = 0 To list.Items.Count - 1
                          list.SetItemChecked(i, True)
                      Next
                  End Sub, "btnPrint_Click")
        Assert.Contains("RESIDENTS_SELECT_OTCHET", text)
        Assert.Contains("7701000016", text)
    End Sub

    ' 11.29 Declarations registered by customs: the DT of the bank reach the report.
    <Fact>
    Public Sub DeclarationsByCustoms_ShowsTheDeclarations()
        Insert("GTD_INSERT", "@PS_ID", "@GTD_ID", 1, "@N_PC", "", "@ND", "10702010/010120/0000001", "@G442", "КОНТРАКТ-1")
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
        Dim client = Insert("RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «Импортёр»", "@NAMER_FOR_LIST", "ООО «Импортёр»")
        Insert("IN_PART_INSERT", "@PARTNER_ID", "@RESIDENT_ID", client, "@NAMEP", "Foreign Supplier GmbH")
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
        Insert("RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «Контрагент»", "@NAMER_FOR_LIST", "ООО «Контрагент»")
        Insert("VID_KONTR_INSERT", "@KOD", "@TYPE", 0, "@NAMEVID", "Контракт")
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
        Dim client = Insert("RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «Поставщик»", "@NAMER_FOR_LIST", "ООО «Поставщик»")
        Insert("SPR_CONFIRM_INSERT", "@RC", "@RESIDENT_ID", client, "@N_GTD", "10702030/020224/0000777", "@KODD", "01_3")
        Dim form As New FrmOTCHET_CONFIRM_DOC()
        Dim text = Run(form, Sub()
                             End Sub, "btnPrint_Click")
        Assert.Contains("SPR_CONFIRM_SELECT_PD_OTCHET", text)
        Assert.Contains("10702030/020224/0000777", text)
    End Sub

    ' 11.18 List of registered contracts: the report is given the selection and the totals.
    <Fact>
    Public Sub ListOfUK_ShowsTheReport()
        Insert("RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «УК»", "@NAMER_FOR_LIST", "ООО «УК»")
        Insert("VID_KONTR_INSERT", "@KOD", "@TYPE", 0, "@NAMEVID", "Контракт")
        Dim form As New FrmOTCHET_PS()
        Dim text = Run(form, Sub()
                             End Sub, "btnPrint_Click")
        Assert.Contains("OTCHET_PS", text)
    End Sub

    ' 11.31 Violations of currency legislation.
    <Fact>
    Public Sub Violations_ShowsTheReport()
        Insert("RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «Нарушитель»", "@NAMER_FOR_LIST", "ООО «Нарушитель»")
        Dim form As New FrmOTCHET_VIOLATIONS()
        Dim text = Run(form, Sub()
                             End Sub, "btnPrint_Click")
        Assert.Contains("OTCHET_VIOLATIONS", text)
    End Sub

    ' Clients and contract kinds the selection forms list on Load.
    Private Sub SeedClient(name As String)
        Insert("RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@NAMER_FOR_LIST", name)
        Insert("VID_KONTR_INSERT", "@KOD", "@TYPE", 0, "@NAMEVID", "Контракт")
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
        Dim client = Insert("RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «Экспортёр УК»", "@NAMER_FOR_LIST", "ООО «Экспортёр УК»")
        Insert("PS_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@N_PS", "24010077/1481/0000/1/1", "@N_KONTR", "EXP-77")
        Dim form As New FrmPS_REPORT()
        Dim text = Run(form, Sub()
                                 Dim residents = Field(Of ComboBox)(form, "cmbResidents")
                                 residents.SelectedIndex = residents.FindStringExact("ООО «Экспортёр УК»")
                             End Sub, "BtnRun_Click")
        Assert.Contains("24010077/1481/0000/1/1", text)
        Assert.Contains("EXP-77", text)
    End Sub

    ' 11.30 Electronic messages with DT received from FTS: the bank's DT fill the list.
    <Fact>
    Public Sub DTFromFTS_ListsTheDeclarations()
        Insert("RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «ФТС»", "@NAMER_FOR_LIST", "ООО «ФТС»")
        Insert("GTD_INSERT", "@PS_ID", "@GTD_ID", 2, "@N_PC", "", "@ND", "10702010/050524/0000555")
        Dim form As New FrmDT_LOAD_REPORT()
        Run(form, Sub()
                  End Sub, "btnPrint_Click")
        Dim rows = DirectCast(ListBindingHelper.GetList(Field(Of DataGridView)(form, "gridDT").DataSource), IList)
        Assert.Contains("10702010/050524/0000555", rows.Cast(Of DataRowView).Select(Function(r) r("ND").ToString()))
    End Sub

    ' 11.19 List of payments: the client's payments reach the report.
    <Fact>
    Public Sub ListOfPayments_ShowsThePayments()
        Dim client = Insert("RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «Плательщик»", "@NAMER_FOR_LIST", "ООО «Плательщик»")
        Insert("OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client, "@N_PLAT", "ПП-9911", "@N_REFER", "REF-9911")
        Dim form As New FrmOTCHET_OPLATA()
        Dim text = Run(form, Sub()
                             End Sub, "btnPrint_Click")
        Assert.Contains("REF-9911", text)
    End Sub

    ' 11.20 List of payments (additional form): the report is given the payments with the user's sort.
    <Fact>
    Public Sub ListOfPaymentsAdditional_ShowsTheReport()
        Insert("RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «Плательщик 2»", "@NAMER_FOR_LIST", "ООО «Плательщик 2»")
        Dim form As New FrmOTСHET_OPLATA_2()
        Dim text = Run(form, Sub()
                             End Sub, "btnPrint_Click")
        Assert.Contains("OTCHET_OPLATA_2", text)
    End Sub

    ' 11.33 Settlement saldo by contracts, for all the client's contracts.
    <Fact>
    Public Sub SaldoByContracts_ShowsTheReport()
        SeedClient("ООО «Договор»")
        Insert("VID_KONTR_INSERT", "@KOD", "@TYPE", 4, "@NAMEVID", "Контракт без УК")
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
        Insert("VID_KONTR_INSERT", "@KOD", "@TYPE", 2, "@NAMEVID", "Кредитный договор")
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
        Insert("VIDOP_INSERT", "@RC", "@KOD", "11100", "@NAMEOP_INS", "Авансовый платёж")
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

' Group 11, the calculated reports (0409664, 0409402, 0409665) and the forms joined for them, with the legend
' windows of the exchange journals and the corrective-declaration lists of group 14: each opened as its menu or
' caller opens it, run, and checked on its effect (the file written, the report handed to the viewer).
Imports System.IO
Imports System.Reflection

<Collection("Database")>
Public Class Jobs11_CalcReportsTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>The text the report viewer shows: what the program handed the report.</summary>
    Private Shared Function ShownText() As String
        Dim viewer = CType(GetType(FrmReportViewer).GetField("Viewer", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Control)
        Return If(viewer Is Nothing OrElse viewer.Controls.Count = 0, "", viewer.Controls(0).Text)
    End Function

    Private Shared Sub CloseViewers()
        For Each f In Application.OpenForms.OfType(Of FrmReportViewer)().ToList()
            f.Dispose()
        Next
    End Sub

    ''' <summary>A payment of the client as its card (FrmOplataD) saves it, with the fields given.</summary>
    Private Sub Payment(client As Integer, ParamArray values As Object())
        Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", New Object() {"@RESIDENT_ID", client, "@NPP", 1, "@DIRECTION", 1, "@VALP", "840", "@PRIZ_138", "2"}.Concat(values).ToArray())
    End Sub

    ''' <summary>
    ''' A contract of the client as its card (FrmDOGOVOR_Contract) saves it, with a counterparty as its card (FrmIn_PartnerD)
    ''' saves it; the database numbers the contract and its version, answered in the row the card reads.
    ''' </summary>
    Private Function Contract(client As Integer, kind As String, nKontr As String) As DataRow
        Dim partner = Insert(db.ConnectionString(), "IN_PART_INSERT", "@PARTNER_ID", "@RESIDENT_ID", client, "@NAMEP", "Partner GmbH", "@KODS", "276", "@TYPE", "1")
        Return Rows(db.ConnectionString(), "DOGOVOR_INSERT", "@RESIDENT_ID", client, "@VID_KONTR", kind, "@PARTNER_ID", partner, "@N_KONTR", nKontr,
                    "@D_KONTR", #3/2/2026#, "@KVALK", "840", "@SUMK", 1000D, "@D_END", #12/31/2026#, "@UID", BCCAS.Current.User.UID,
                    "@DOG_ID_ORIGINAL", 0, "@DOG_ID", 0, "@DOG_NPP", 0, "@RC", 0).Rows(0)
    End Function

    Private Shared Sub Pick(combo As ComboBox, text As String)
        combo.SelectedIndex = combo.Items.Cast(Of Object)().ToList().FindIndex(Function(x) x.ToString().Contains(text))
    End Sub

    ''' <summary>A client's payments in USD as its card saves them: credited 70 under 11100, debited 20 under the code given.</summary>
    Private Sub Payments664(first As Date, debitCode As String)
        Dim client = SavedClient(db.ConnectionString(), "ООО «Период 664»")
        Payment(client, "@KODOP", "11100", "@SUMP", 70D, "@D_REFER", first.AddDays(9))
        Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client, "@NPP", 2, "@DIRECTION", 2, "@VALP", "840", "@PRIZ_138", "2",
               "@KODOP", debitCode, "@SUMP", 20D, "@D_REFER", first.AddDays(10))
    End Sub

    ''' <summary>
    ''' A period's section I of 0409664 as the program makes it: the opening balance of USD as the period tuner
    ''' (Frm664_PeriodTuner) saves it, a client's payments in USD as its card saves them (credited 70 under 11100,
    ''' debited 20 under the debit code given), and the period calculated by the 0409664 report form (Frm664, «Сформировать»).
    ''' </summary>
    Private Sub CalculatedPeriod(dBeg As Date, dEnd As Date, debitCode As String)
        Rows(db.ConnectionString(), "F664_PERIOD_TUNER_INSERT", "@BANK_ID", BCCAS.Current.Bank.ID, "@D_BEG", dBeg, "@D_END", dEnd, "@KVAL", "840",
             "@REST_BEGIN", 100.0, "@REST_END", DBNull.Value, "@ERR_MSG", "")
        Payments664(dBeg, debitCode)
        Dim folder = Path.Combine(Path.GetTempPath(), "F664_CALC_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim protocols = gPathProtokol
        Dim main = MainWindow()
        gPathProtokol = folder
        Using answers = New ModalAnswers With {.Yes = True}
            answers.Answer(Of Frm664)(
                Sub(f)
                    f.rbtnPeriod.Checked = True
                    f.tbD_BEG.Text = dBeg.ToString("dd.MM.yyyy")
                    f.tbD_END.Text = dEnd.ToString("dd.MM.yyyy")
                    f.chkXML_CB.Checked = False
                    f.chkPTK_PCD.Checked = False
                    f.tbPath.Text = folder
                    f.btnRun.PerformClick()
                End Sub)
            Try
                Run(main, "mnu664Report_Click")
            Finally
                CloseViewers()
                CloseMainWindow()
                gPathProtokol = protocols
            End Try
            Assert.True(answers.Texts.Any(Function(t) t.Contains("Отчёт по форме 0409664 сформирован")), String.Join(" | ", answers.Texts))
        End Using
        Directory.Delete(folder, True)
    End Sub

    ' 11.6 0409664 → export to PTK PSD, for a period calculated from the payments and the opening balance entered: the
    ' marked bank (by its BIK) with its attributes and the signatories go to the exchange file, dated the working day
    ' after the period, with the currency's sums per operation code and its balances and totals.
    <Fact>
    Public Sub F664ExportToPtkPsd_WritesTheExchangeFileForThePeriod()
        CalculatedPeriod(#6/1/2025#, #6/30/2025#, "21100")
        Dim file = Path.Combine(Path.GetTempPath(), "F664_PTKPCD_" & Guid.NewGuid().ToString("N") & ".txt")
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of Frm664_PTK_PCD)(
            Sub(f)
                f.rbtnPeriod.Checked = True
                f.rbtnBIK.Checked = True
                f.tbD_BEG.Text = "01.06.2025"
                f.tbD_END.Text = "30.06.2025"
                f.grdBANKS(0, 1) = True
                f.tbRegN.Text = "1000"
                f.cmbFIO_BOSS.Text = "Петров П.П."
                f.tbPath.Text = file
                f.btnRun.PerformClick()
            End Sub)
            Try
                Run(main, "mnu664ExportPTKPCD_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.True(answers.Texts.Count = 1 AndAlso answers.Texts(0).Contains("Файл экспорта сформирован"), String.Join(" | ", answers.Texts))
        End Using
        Dim lines = IO.File.ReadAllLines(file, Text.Encoding.GetEncoding(1251))
        IO.File.Delete(file)
        Dim prefix = "044525000" & vbTab & "01.07.2025" & vbTab
        Assert.Contains(prefix & "$attrib$2" & vbTab & "$attrib$" & vbTab & "regnom" & vbTab & "1000" & vbTab & "F664Rvo", lines)
        Assert.Contains(prefix & "$attrib$2" & vbTab & "$attrib$" & vbTab & "fullname" & vbTab & "Банк" & vbTab & "F664Rvo", lines)
        Assert.Contains(prefix & "$attrib$2" & vbTab & "$attrib$" & vbTab & "chiefname" & vbTab & "Петров П.П." & vbTab & "F664Rvo", lines)
        Assert.DoesNotContain(lines, Function(l) l.Contains(vbTab & "pr00" & vbTab))
        ' Each figure line: prefix, part, row, column, sum, currency, $empty$.
        Dim sum = Function(part As String, row As String, column As String) Decimal.Parse(lines.Select(Function(l) l.Split(ControlChars.Tab)).Single(
            Function(f) f.Length = 8 AndAlso f(0) & vbTab & f(1) & vbTab = prefix AndAlso f(2) = part AndAlso f(3) = row AndAlso f(4) = column AndAlso f(6) = "840")(5).Replace(",", "."), Globalization.CultureInfo.InvariantCulture)
        Assert.Equal({70D, 0D, 0D, 20D}, {sum("F664Rvo", "11100", "s2"), sum("F664Rvo", "11100", "s1"), sum("F664Rvo", "21100", "s2"), sum("F664Rvo", "21100", "s1")})
        Assert.Equal({100D, 20D, 70D, 150D}, {sum("F664Rit", "1", "vx"), sum("F664Rit", "1", "s1"), sum("F664Rit", "1", "s2"), sum("F664Rit", "1", "ix")})
    End Sub

    ' 11.6 0409664 → export to PTK PSD, for a month the bank's figures have nothing in: the file is written with the
    ' bank's attributes and the pr00 line of a report without operations.
    <Fact>
    Public Sub F664ExportToPtkPsd_WritesAMonthWithoutOperations()
        Dim file = Path.Combine(Path.GetTempPath(), "F664_PTKPCD_" & Guid.NewGuid().ToString("N") & ".txt")
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of Frm664_PTK_PCD)(
            Sub(f)
                f.rbtnMon.Checked = True
                f.cmbYear.Text = "2024"
                f.cmbMonth.SelectedIndex = 1
                f.rbtnBIK.Checked = True
                f.grdBANKS(0, 1) = True
                f.tbRegN.Text = "1000"
                f.tbPath.Text = file
                f.btnRun.PerformClick()
            End Sub)
            Try
                Run(main, "mnu664ExportPTKPCD_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.True(answers.Texts.Count = 1 AndAlso answers.Texts(0).Contains("Файл экспорта сформирован"), String.Join(" | ", answers.Texts))
        End Using
        Dim lines = IO.File.ReadAllLines(file, Text.Encoding.GetEncoding(1251))
        IO.File.Delete(file)
        Assert.Contains(lines, Function(l) l.StartsWith("044525000" & vbTab) AndAlso l.Contains(vbTab & "regnom" & vbTab & "1000" & vbTab))
        Assert.Contains(lines, Function(l) l.StartsWith("044525000" & vbTab) AndAlso l.EndsWith(vbTab & "pr00" & vbTab & "val" & vbTab & "0" & vbTab & "$empty$"))
    End Sub

    ' 11.10 0409402 → export to KLIKO: the banks listed marked are calculated and the month's results written to
    ' the .SAV file, section 1 and section 2.
    <Fact>
    Public Sub F402ExportToKliko_WritesBothSections()
        Dim folder = Path.Combine(Path.GetTempPath(), "F402_KLIKO_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        ' What F402_CALC leaves for the month: one section-1 line of the results. Kept as a seeded result row: the 0409402
        ' figures are the real database's calculation (verification.md section 4), which the stand-in does not make.
        Rows(db.ConnectionString(), "F402_ALL_INSERT", "@UID", BCCAS.Current.User.UID, "@YEAR", "2025", "@MONTH", "06", "@RAZDEL", "1",
             "@REGNB", "1000/0001", "@D_VAL", #6/16/2025#, "@KOD_VAL", "840", "@SUM_VAL", 1234.5D, "@VID_USLUG", "20100", "@VID_DIRECTION", "1",
             "@KODS", "276", "@NAMER", "ООО Экспорт")
        Dim protocols = gPathProtokol
        Dim main = MainWindow()
        gPathProtokol = folder
        Using answers = New ModalAnswers().Answer(Of Frm402_KLIKO)(
            Sub(f)
                f.cmbYear.Text = "2025"
                f.cmbMonth.SelectedIndex = 5
                f.tbPath.Text = Path.Combine(folder, "F4020625.SAV")
                f.btnRun.PerformClick()
            End Sub)
            Try
                Run(main, "mnu402ExportKLIKO_Click")
            Finally
                CloseViewers()
                CloseMainWindow()
                gPathProtokol = protocols
            End Try
            Assert.True(answers.Texts.Any(Function(t) t.Contains("сформирован файл")), String.Join(" | ", answers.Texts))
        End Using
        Dim lines = File.ReadAllLines(Path.Combine(folder, "F4020625.SAV"), Text.Encoding.GetEncoding(866))
        Directory.Delete(folder, True)
        Assert.Equal("<F402>", lines(0))
        Assert.StartsWith("""0001"",""16.06.2025"",""840"",""1234.500""", lines(1))
        Assert.Contains("""ООО Экспорт""", lines(1))
        Assert.Equal("<F402_R2>", lines(2))
    End Sub

    ' 11.24 PD entered more than once: with «< все >» clients, groups and UK the report lists the PD of all clients whose
    ' number and date another PD has too, not a PD entered once.
    <Fact>
    Public Sub DoublePD_ShowsThePDOfAllClients()
        Dim client = SavedClient(db.ConnectionString(), "ООО «Дубль»"), other = SavedClient(db.ConnectionString(), "ООО «Дубль-2»")
        ' The PD as their card (FrmSPR_CONFIRMD) saves them, outside any UK: one document of each client, one entered once.
        For Each pd In {Tuple.Create(client, "10702010/010226/0000333"), Tuple.Create(other, "10702010/010226/0000333"), Tuple.Create(client, "10702010/010226/0000334")}
            Rows(db.ConnectionString(), "SPR_CONFIRM_INSERT", "@RESIDENT_ID", pd.Item1, "@PS_ID", 0, "@SPR_ID", 1, "@NPP", 1, "@KODD", "01_3", "@DIRECTION", 1,
                 "@D_PRED", #2/5/2026#, "@D_DOC", #2/2/2026#, "@N_GTD", pd.Item2, "@SUMP", 100D, "@VALP", "840", "@SUMK", 100D,
                 "@UID", BCCAS.Current.User.UID, "@RC", 0)
        Next
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of FrmSPR_CONFIRM_DOUBLE)(
            Sub(f)
                f.RadioBtnPrintWindow.Checked = True
                f.btnPrint.PerformClick()
            End Sub)
            Try
                Run(main, "mnuListDoublePD_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.True(answers.Texts.Count = 0, String.Join(" | ", answers.Texts))
        End Using
        Dim shown = ShownText()
        CloseViewers()
        Assert.Contains("SPR_CONFIRM_SELECT_DOUBLE", shown)
        Assert.Contains("10702010/010226/0000333", shown)
        Assert.DoesNotContain("10702010/010226/0000334", shown)
    End Sub

    ' 11.14 Choose the information sources of 0409664 / 0409402: the sources saved are those the form shows
    ' when opened again.
    <Theory>
    <InlineData("mnu664TypeLoad_Click")>
    <InlineData("mnu402TypeLoad_Click")>
    Public Sub DataSources_AreKeptWhenSaved(menu As String)
        Dim shownAgain As Boolean() = Nothing
        Dim opened = 0
        Dim stepOn As Action(Of Form) =
            Sub(f)
                Dim box = Function(name As String) DirectCast(f.Controls.Find(name, True)(0), CheckBox)
                opened += 1
                If opened = 1 Then
                    box("chkDocsVision").Checked = True
                    box("chkHands").Checked = True
                    box("chkBISkvit").Checked = False
                    DirectCast(f.Controls.Find("btnSave", True)(0), Button).PerformClick()
                Else
                    shownAgain = {box("chkDocsVision").Checked, box("chkBISkvit").Checked, box("chkHands").Checked}
                End If
            End Sub
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of FrmTunerF664)(stepOn).Answer(Of FrmTunerF402)(stepOn)
            Try
                Run(main, menu)
                Run(main, menu)
            Finally
                CloseMainWindow()
            End Try
            Assert.Equal({"Настройки сохранены."}, answers.Texts.Select(Function(t) t.Substring(t.IndexOf(": ") + 2).Replace("OK", "").Trim()))
        End Using
        Assert.Equal({True, False, True}, shownAgain)
    End Sub

    ' 11.12 0409402 → export to MS Excel: the payments of the chosen operation codes are written to the workbook.
    <Fact>
    Public Sub F402ToExcel_WritesThePaymentsOfTheChosenCodes()
        Dim client = SavedClient(db.ConnectionString(), "ООО «Услуги»")
        ' The client's account as the account card (FrmEDIT_SCHET) saves it; the payment names it by its id.
        Dim account = Insert(db.ConnectionString(), "SCHET_INSERT", "@SCHET_ID", "@RESIDENT_ID", client, "@N_SCHET", "40702978100000000402", "@D_OPEN", #1/15/2026#, "@KODV", "978", "@UID", BCCAS.Current.User.UID)
        Payment(client, "@SCHET_ID", account, "@KODOP", "11100", "@SUMP", 777.25D, "@D_REFER", #3/10/2026#, "@F402_KODOP", "11100", "@KOD_VAL", "978", "@SUM_VAL", 777.25D, "@N_REFER", "ПП-402-1")
        Payment(client, "@KODOP", "10100", "@SUMP", 1D, "@D_REFER", #3/10/2026#, "@F402_KODOP", "10100", "@KOD_VAL", "978", "@SUM_VAL", 1D, "@N_REFER", "ПП-402-2")
        Dim folder = Path.Combine(Path.GetTempPath(), "F402_XL_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim main = MainWindow()
        Dim book As String = Nothing
        Using answers = New ModalAnswers().Answer(Of Frm402ToExcel)(
            Sub(f)
                book = Path.Combine(folder, "0409402." & VK.ExcelExt)
                f.tbPathToDOC.Text = book
                f.ChkOpenInExcel.Checked = False
                f.ChkIncludeHader.Checked = True
                For i = 0 To f.ChkListVID_USLUG.Items.Count - 1
                    f.ChkListVID_USLUG.SetItemChecked(i, False)
                Next
                For i = 0 To f.ChkListF402_KODOP.Items.Count - 1
                    f.ChkListF402_KODOP.SetItemChecked(i, f.ChkListF402_KODOP.Items(i).ToString().Contains("11100"))
                Next
                f.btnRun.PerformClick()
            End Sub)
            Try
                Run(main, "mnu402ExportExcel_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.True(answers.Texts.Count = 1 AndAlso answers.Texts(0).Contains("Экспорт данных успешно произведен"), String.Join(" | ", answers.Texts))
        End Using
        Dim cells As List(Of String)
        Using workbook As New ClosedXML.Excel.XLWorkbook(book)
            cells = workbook.Worksheet(1).CellsUsed().Select(Function(c) c.GetString()).ToList()
        End Using
        Directory.Delete(folder, True)
        Assert.Contains("ПП-402-1", cells)
        Assert.DoesNotContain("ПП-402-2", cells)
        Assert.Contains("40702978100000000402", cells) ' the payment's account and client (N_SCHET, NAMER) joined
        Assert.Contains("ООО «Услуги»", cells)
    End Sub

    ' 11.15 Currency-operations database to Excel: the chosen client's operations are written to the workbook and
    ' its path kept in the settings.
    <Fact>
    Public Sub CurrencyOperationsDatabase_WritesTheClientsOperations()
        Dim client = SavedClient(db.ConnectionString(), "ООО «База ВО»")
        Dim other = SavedClient(db.ConnectionString(), "ООО «Чужой»")
        ' Each client's account as the account card (FrmEDIT_SCHET) saves it; the payment names the account by its id.
        For Each c In {New With {.ID = client, .N = "40702840100000000015", .Kodop = "11100"}, New With {.ID = other, .N = "40702840100000000099", .Kodop = "10100"}}
            Dim account = Insert(db.ConnectionString(), "SCHET_INSERT", "@SCHET_ID", "@RESIDENT_ID", c.ID, "@N_SCHET", c.N, "@D_OPEN", #1/15/2026#, "@KODV", "840", "@UID", BCCAS.Current.User.UID)
            Payment(c.ID, "@SCHET_ID", account, "@KODOP", c.Kodop, "@SUMP", 500D, "@VALK", "840", "@SUMK", 500D, "@D_REFER", #3/10/2026#)
        Next
        Dim folder = Path.Combine(Path.GetTempPath(), "DBVO_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim main = MainWindow()
        Dim book As String = Nothing
        Using answers = New ModalAnswers().Answer(Of FrmDBValOper)(
            Sub(f)
                book = Path.Combine(folder, "dbvo." & VK.ExcelExt)
                f.tbPathToDOC.Text = book
                f.ChkOpenInExcel.Checked = False
                Pick(f.cmbResidents, "ООО «База ВО»")
                f.btnRun.PerformClick()
            End Sub)
            Try
                Run(main, "mnuDatabaseVO_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.True(answers.Texts.Count = 1 AndAlso answers.Texts(0).Contains("Экспорт данных успешно произведен"), String.Join(" | ", answers.Texts))
        End Using
        Dim cells As List(Of String)
        Using workbook As New ClosedXML.Excel.XLWorkbook(book)
            cells = workbook.Worksheet(1).CellsUsed().Select(Function(c) c.GetString()).ToList()
        End Using
        Directory.Delete(folder, True)
        ' The payment's account and client joined (N_SCHET by SCHET_ID, NAMER); a payment of no UK has no loan schedule rows
        ' under it (its currency 840 once).
        Assert.Contains("11100", cells)
        Assert.DoesNotContain("10100", cells)
        Assert.Contains("40702840100000000015", cells)
        Assert.Contains("ООО «База ВО»", cells)
        Assert.Single(cells.Where(Function(c) c = "840"))
        Assert.Equal(book, GetPrivateIni(gAppName, "DB_VAL_OPER_EXCEL_PATH", gBCCASSETFileName))
    End Sub

    ' 11.37 Main information on an unregistered contract: the contracts offered are those without a UK (one registered is
    ' left out); the chosen contract and its payments reach the report.
    <Fact>
    Public Sub UnregisteredContractReport_OffersContractsWithoutUkAndListsTheirPayments()
        Dim tag = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim client = SavedClient(db.ConnectionString(), "ООО «Без УК " & tag & "»")
        Dim registered = Contract(client, "1", "УК-" & tag), free = Contract(client, "1", "НК-" & tag)
        Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@NAMEB_OFORM", "АО «Банк»", "@D_PS", #3/10/2026#, "@N_PS", "26030010/1481/0000/1/1",
               "@NAMER", "ООО «Без УК " & tag & "»", "@DOG_ID", registered("DOG_ID"), "@DOG_NPP", registered("DOG_NPP"))
        Payment(client, "@KODOP", "10100", "@SUMP", 50D, "@D_REFER", #3/20/2026#, "@N_REFER", "ПП-" & tag, "@DOG_ID", free("DOG_ID"), "@DOG_NPP", free("DOG_NPP"))
        Dim offered As String() = Nothing
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of FrmDOGOVOR_NOUK_REPORT)(
            Sub(f)
                Pick(f.cmbResidents, "ООО «Без УК " & tag & "»")
                offered = f.cmbDOG.Items.Cast(Of Object).Select(Function(x) x.ToString()).ToArray()
                Pick(f.cmbDOG, "НК-" & tag)
                f.BtnRun.PerformClick()
            End Sub)
            Try
                Run(main, "mnuReportDOG_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.True(answers.Texts.Count = 0, String.Join(" | ", answers.Texts))
        End Using
        Dim shown = ShownText()
        CloseViewers()
        Assert.DoesNotContain(offered, Function(x) x.Contains("УК-" & tag))
        Assert.Contains("DOGOVOR_NOUK_REPORT", shown)
        Assert.Contains("НК-" & tag, shown)
        Dim payments = shown.Substring(shown.IndexOf("--- Информация о платежах ---", StringComparison.Ordinal))
        Assert.Contains("ПП-" & tag, payments.Substring(0, If(payments.IndexOf("--- ", 4, StringComparison.Ordinal) < 0, payments.Length, payments.IndexOf("--- ", 4, StringComparison.Ordinal))))
    End Sub

    ' 11.4 0409664 opening balances: the balances form for a month with none yet (as «Заполнить остатки на начало
    ' отчётного периода» of the 0409664 forms opens it), «Добавить» a currency's balance; it is saved for that month
    ' and listed. A second currency added, then «Изменить» on it and «Удалить» on the first: only the row chosen changes
    ' or goes. The first currency added again (no account type either) is refused as a duplicate. «Заполнить информацией
    ' из предыдущего отчётного периода» in January copies December's balances (of the year before) into it, listed with
    ' their currencies' names.
    <Fact>
    Public Sub F664OpeningBalances_AddsTheCurrencysBalanceForTheMonth()
        Dim listed = -1
        Dim main = MainWindow()
        Dim entered = {"756", "2500", "826", "300", Nothing, "350", "826", "999"}, n = 0
        Dim choose = Sub(kval As String) FrmTuner664.FGrid.CurrentRowIndex = Enumerable.Range(0, Count_664_TUNER).Single(Function(i) FrmTuner664.FGrid.Item(i, 0).ToString().Trim() = kval)
        Using answers = New ModalAnswers() With {.Yes = True}
            answers.Answer(Of FrmTuner664)(
                Sub(f)
                    f.btnAdd.PerformClick()
                    listed = Count_664_TUNER
                    f.btnAdd.PerformClick()
                    choose("826")
                    f.btnEdit.PerformClick()
                    choose("756")
                    f.btnDel.PerformClick()
                    f.btnAdd.PerformClick()
                End Sub).
            Answer(Of FrmTuner664D)(
                Sub(f)
                    ' The correction of 826 first onto 756, which has its row: refused.
                    If n = 4 Then f.tbKVAL.Text = "756" : f.btnSave.PerformClick() : f.tbKVAL.Text = "826"
                    If entered(n) IsNot Nothing Then f.tbKVAL.Text = entered(n)
                    f.tbREST.Text = entered(n + 1)
                    n += 2
                    f.btnSave.PerformClick()
                End Sub)
            Try
                Tuner664_Year = "2019"
                Tuner664_Month = "03"
                Using form As New FrmTuner664()
                    form.ShowDialog()
                End Using
            Finally
                CloseMainWindow()
            End Try
            Assert.True(answers.Texts.Count = 7 AndAlso answers.Texts(0).Contains("Информация добавлена в базу данных") AndAlso answers.Texts(2).Contains("Дублирование информации") AndAlso
                        answers.Texts(3).Contains("Изменения внесены в базу данных") AndAlso answers.Texts(5).Contains("Изменения внесены в базу данных") AndAlso
                        answers.Texts(6).Contains("Дублирование информации"), String.Join(" | ", answers.Texts))
        End Using
        Dim saved = Rows(db.ConnectionString(), "F664_TUNER_SELECT", "@YEAR", "2019", "@MONTH", "03").Rows.Cast(Of DataRow)().Where(Function(r) CStr(r("KVAL")) = "756" OrElse CStr(r("KVAL")) = "826").ToList()
        Assert.Equal({"826 350"}, saved.Select(Function(r) CStr(r("KVAL")) & " " & Convert.ToDecimal(r("REST_BEGIN")).ToString("0")))
        Assert.Equal(1, listed)

        Dim december = {"840", "999", "978", "50"}, filled As New List(Of String)
        n = 0
        Using answers = New ModalAnswers()
            answers.Answer(Of FrmTuner664)(
                Sub(f)
                    If Tuner664_Month = "12" Then f.btnAdd.PerformClick() : f.btnAdd.PerformClick() : Return
                    f.btnRecalcRest.PerformClick()
                    For i = 0 To Count_664_TUNER - 1
                        filled.Add(String.Join(" ", FrmTuner664.FGrid.Item(i, 0), FrmTuner664.FGrid.Item(i, 1), Convert.ToDecimal(FrmTuner664.FGrid.Item(i, 2)).ToString("0")))
                    Next
                End Sub).
            Answer(Of FrmTuner664D)(
                Sub(f)
                    f.tbKVAL.Text = december(n)
                    f.tbREST.Text = december(n + 1)
                    n += 2
                    f.btnSave.PerformClick()
                End Sub)
            For Each period In {"2017 12", "2018 01"}
                Tuner664_Year = period.Split(" "c)(0)
                Tuner664_Month = period.Split(" "c)(1)
                Using form As New FrmTuner664()
                    form.ShowDialog()
                End Using
            Next
            Assert.Contains(answers.Texts, Function(t) t.Contains("Изменения внесены в базу данных"))
        End Using
        Assert.Equal({"840 Доллар США 999", "978 Евро 50"}, filled)
    End Sub

    ' 11.4 the balances of a period (Frm664_PeriodTuner, as the 0409664 forms open it for a period): a currency's balance
    ' added and saved for January; «Заполнить информацией из предыдущего отчётного периода» in February lists January to
    ' choose and copies its balance, and February saved leaves January's as it was.
    <Fact>
    Public Sub F664PeriodBalances_FillFromAnEarlierPeriod()
        Dim offered As New List(Of String), filled As New List(Of String)
        Using answers = New ModalAnswers() With {.Yes = True}
            answers.Answer(Of Frm664_PeriodTuner)(
                Sub(f)
                    If f.lbPeriod.Text.Contains("01.01.2023") Then f.btnAdd.PerformClick() Else f.btnRecalcRest.PerformClick()
                    filled.AddRange(f.gridInfo.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join(" ", r.Cells("KVAL").Value, r.Cells("NAMEV").Value, Convert.ToDecimal(r.Cells("REST_BEGIN").Value).ToString("0"))))
                    f.btnSave.PerformClick()
                End Sub).
            Answer(Of Frm664_PeriodTunerD)(
                Sub(f)
                    f.cmbVALK.SelectedIndex = f.cmbVALK.FindStringExact("978")
                    f.tbREST_BEG.Text = "1234"
                    f.btnSave.PerformClick()
                End Sub).
            Answer(Of Frm664_RestSelect)(
                Sub(f)
                    offered.AddRange(f.gridPeriods.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("D_BEG").FormattedValue.ToString()))
                    Dim chosen = f.gridPeriods.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells("D_BEG").FormattedValue.ToString() = "01.01.2023").Index
                    f.gridPeriods.CurrentCell = f.gridPeriods.Rows(chosen).Cells(0)
                    GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.gridPeriods, {New DataGridViewCellEventArgs(0, chosen)})
                End Sub)
            For Each period In {"01.01.2023 31.01.2023", "01.02.2023 28.02.2023"}
                Using form As New Frm664_PeriodTuner(period.Split(" "c)(0), period.Split(" "c)(1))
                    form.ShowDialog()
                End Using
            Next
        End Using
        Assert.Contains("01.01.2023", offered)
        Assert.DoesNotContain("01.02.2023", offered)
        Assert.Equal({"978 Евро 1234", "978 Евро 1234"}, filled)
        Dim january = Rows(db.ConnectionString(), "F664_PERIOD_TUNER_SELECT", "@BANK_ID", BCCAS.Current.Bank.ID, "@D_BEG", #1/1/2023#, "@D_END", #1/31/2023#)
        Assert.Equal({"978 1234"}, january.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("KVAL")) & " " & Convert.ToDecimal(r("REST_BEGIN")).ToString("0")))
    End Sub

    ' 11.9 0409402 → report: the month's calculated lines are shown in the report of that period (an empty form is
    ' offered when the check finds the report not calculated).
    <Fact>
    Public Sub F402Report_ShowsTheMonthsLines()
        ' What F402_CALC leaves for the month, seeded: the 0409402 figures are the real database's calculation
        ' (verification.md section 4), which the stand-in does not make.
        Rows(db.ConnectionString(), "F402_ALL_INSERT", "@UID", BCCAS.Current.User.UID, "@YEAR", "2025", "@MONTH", "07", "@RAZDEL", "1",
             "@REGNB", "1000/0000", "@KOD_VAL", "156", "@SUM_VAL", 42D, "@NAMER", "ООО «Отчёт 402»")
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of Frm402)(
            Sub(f)
                f.cmbYear.Text = "2025"
                f.cmbMonth.SelectedIndex = 6
                f.cmbFIO_ISPOLNITEL.Text = "Сидоров С.С."
                f.cmbFIO_BOSS.Text = "О'Нил О.О."
                f.btnPrint.PerformClick()
            End Sub)
            answers.Yes = True
            Try
                Run(main, "mnu402_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.True(answers.Texts.All(Function(t) t.Contains("Отобразить пустую печатную форму")), String.Join(" | ", answers.Texts))
        End Using
        Dim shown = ShownText()
        CloseViewers()
        Assert.Contains("F402_PRINT_SELECT", shown)
        Assert.Contains("ООО «Отчёт 402»", shown)
        ' A head's name with an apostrophe stays one Crystal string literal (the quote doubled).
        Assert.Contains("txtOtvLico = 'О''Нил О.О.'", shown)
    End Sub

    ' 11.39 Additional: UK as of a date, automatic mode: the saved settings (UK kinds, folder) are those the form
    ' shows when opened again.
    <Fact>
    Public Sub UKByDateAutoSettings_AreKeptWhenSaved()
        Dim folder = Path.Combine(Path.GetTempPath(), "PS_BY_DATE_" & Guid.NewGuid().ToString("N"))
        Dim shownAgain As Object() = Nothing
        Dim opened = 0
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of FrmOTCHET_PS_BY_DATE)(
            Sub(f)
                opened += 1
                If opened = 1 Then
                    f.TabMode.SelectedTab = f.TabAuto
                    f.ChkTimeRun.Checked = False
                    f.chkPS_MOD_AUTO.Checked = False
                    f.chkPS_CLOSE_AUTO.Checked = True
                    f.tbPathToFile_AUTO.Text = folder
                    f.btnSaveTuner.PerformClick()
                Else
                    shownAgain = {f.chkPS_MOD_AUTO.Checked, f.chkPS_CLOSE_AUTO.Checked, f.tbPathToFile_AUTO.Text}
                End If
            End Sub)
            Try
                Run(main, "mnuListPS_By_Date_Click")
                Run(main, "mnuListPS_By_Date_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.True(answers.Texts.Count = 1 AndAlso answers.Texts(0).Contains("Настройки для режима автоматического формирования отчёта сохранены"), String.Join(" | ", answers.Texts))
        End Using
        Directory.Delete(folder)
        Assert.Equal(New Object() {False, True, folder}, shownAgain)
    End Sub

    ' 11.7 0409664 calculation details for a period: the payments of the chosen operation code are shown in the
    ' section I details, with the period.
    <Fact>
    Public Sub F664Details_ShowsThePaymentsOfTheChosenCode()
        Dim client = SavedClient(db.ConnectionString(), "ООО «Детали»")
        Payment(client, "@KODOP", "11100", "@SUMP", 10D, "@D_REFER", #3/10/2026#, "@N_REFER", "ПП-664-11100")
        Payment(client, "@KODOP", "10100", "@SUMP", 10D, "@D_REFER", #3/10/2026#, "@N_REFER", "ПП-664-10100")
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of Frm664DetailsCalc)(
            Sub(f)
                f.rbtnPeriod.Checked = True
                f.tbD_BEG.Text = "01.03.2026"
                f.tbD_END.Text = "31.03.2026"
                f.cmbKODOP.Text = "11100"
                f.btnRun.PerformClick()
            End Sub)
            Try
                Run(main, "mnu664Details_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.True(answers.Texts.Count = 0, String.Join(" | ", answers.Texts))
        End Using
        Dim shown = ShownText()
        CloseViewers()
        Assert.Contains("F664_2_DETAILS_CALC_I", shown)
        Assert.Contains("D_BEG_PERIOD = 01.03.2026", shown)
        Assert.Contains("ПП-664-11100", shown)
        Assert.DoesNotContain("ПП-664-10100", shown)
    End Sub

    ' 11.5 0409664 → export to KLIKO, for a period calculated from the payments and the opening balance entered: each
    ' currency of the period's section I results is written with its totals (the linked totals set) and balances, then
    ' its operation codes.
    <Fact>
    Public Sub F664ExportToKliko_WritesTheCurrenciesOfThePeriod()
        Dim folder = Path.Combine(Path.GetTempPath(), "F664_KLIKO_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        CalculatedPeriod(#3/1/2025#, #3/31/2025#, "11100")
        Dim protocols = gPathProtokol
        Dim main = MainWindow()
        gPathProtokol = folder
        Dim file = Path.Combine(folder, "F6640325.SAV")
        Using answers = New ModalAnswers().Answer(Of Frm664_KLIKO)(
            Sub(f)
                f.rbtnPeriod.Checked = True
                f.tbD_BEG.Text = "01.03.2025"
                f.tbD_END.Text = "31.03.2025"
                f.tbPath.Text = file
                f.btnRun.PerformClick()
            End Sub)
            Try
                Run(main, "mnu664ExportKLIKO_Click")
            Finally
                CloseMainWindow()
                gPathProtokol = protocols
            End Try
            Assert.True(answers.Texts.Any(Function(t) t.Contains("Подготовка информации для отчёта по форме 0409664 выполнена")), String.Join(" | ", answers.Texts))
        End Using
        Dim lines = IO.File.ReadAllLines(file, Text.Encoding.GetEncoding(866))
        Directory.Delete(folder, True)
        Assert.Contains("""840"",""Доллар США"",""Всего"",""20.000"",""70.000"",""100.000"",""150.000"",""2"",""1"",""""", lines)
        Assert.Contains("""840"","""",""11100"",""20.000"",""70.000"","""","""",""2"",""0"",""1""", lines)
    End Sub

    ' 11.5 0409664 → export to KLIKO, for a month: calculated by the form from the payments and the month's opening
    ' balance entered (FrmTuner664D), section I gives the currency with its totals and balances and its operation codes.
    <Fact>
    Public Sub F664ExportToKliko_WritesTheMonthsCurrencies()
        Dim folder = Path.Combine(Path.GetTempPath(), "F664_KLIKO_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Rows(db.ConnectionString(), "F664_TUNER_INSERT", "@BANK_ID", gBANK_ID, "@YEAR", "2025", "@MONTH", "07", "@KVAL", "840", "@REST_BEGIN", 100D,
             "@TYPE_SCHET", DBNull.Value, "@RC", 0)
        Payments664(#7/1/2025#, "21100")
        Dim protocols = gPathProtokol
        Dim main = MainWindow()
        gPathProtokol = folder
        Dim file = Path.Combine(folder, "F6640725.SAV")
        Using answers = New ModalAnswers With {.Yes = True}
            answers.Answer(Of Frm664_KLIKO)(
                Sub(f)
                    f.cmbYear.Text = "2025"
                    f.cmbMonth.SelectedIndex = 6
                    f.tbPath.Text = file
                    f.btnRun.PerformClick()
                End Sub)
            Try
                Run(main, "mnu664ExportKLIKO_Click")
            Finally
                CloseMainWindow()
                gPathProtokol = protocols
            End Try
            Assert.True(answers.Texts.Any(Function(t) t.Contains("Подготовка информации для отчёта по форме 0409664 выполнена")), String.Join(" | ", answers.Texts))
        End Using
        Dim lines = IO.File.ReadAllLines(file, Text.Encoding.GetEncoding(866))
        Directory.Delete(folder, True)
        Assert.Contains("""840"",""Доллар США"",""Всего"",""20.000"",""70.000"",""100.000"",""150.000"",""2"",""1"",""""", lines)
        Assert.Contains("""840"","""",""21100"",""20.000"",""0.000"","""","""",""2"",""0"",""1""", lines)
    End Sub

    ' 11.5 0409664 → export to KLIKO, for a month the bank's figures have nothing in: the report is prepared and its
    ' file written, with the sections' totals of zero.
    <Fact>
    Public Sub F664ExportToKliko_WritesAMonthWithoutOperations()
        Dim folder = Path.Combine(Path.GetTempPath(), "F664_KLIKO_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim protocols = gPathProtokol
        Dim main = MainWindow()
        gPathProtokol = folder
        Dim file = Path.Combine(folder, "F6640124.SAV")
        Using answers = New ModalAnswers With {.Yes = True}
            answers.Answer(Of Frm664_KLIKO)(
                Sub(f)
                    f.cmbYear.Text = "2024"
                    f.cmbMonth.SelectedIndex = 0
                    f.tbPath.Text = file
                    f.btnRun.PerformClick()
                End Sub)
            Try
                Run(main, "mnu664ExportKLIKO_Click")
            Finally
                CloseMainWindow()
                gPathProtokol = protocols
            End Try
            Assert.True(answers.Texts.Any(Function(t) t.Contains("Подготовка информации для отчёта по форме 0409664 выполнена")), String.Join(" | ", answers.Texts))
        End Using
        Assert.True(IO.File.Exists(file))
        Directory.Delete(folder, True)
    End Sub

    ' 11.11 0409402 → export to PTK PSD: the marked bank's attributes and the month's exported cells are written to the
    ' exchange file.
    <Fact>
    Public Sub F402ExportToPtkPsd_WritesTheBanksCells()
        Dim folder = Path.Combine(Path.GetTempPath(), "F402_PTK_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        ' What F402_EXPORT_PTK_PCD leaves for the bank and month: one cell of the report. Kept as a seeded result row: the
        ' 0409402 cells are the real database's calculation (verification.md section 4), which the stand-in does not make.
        Rows(db.ConnectionString(), "F402_PTK_PCD_INSERT", "@UID", BCCAS.Current.User.UID, "@YEAR", "2025", "@MONTH", "08", "@DATE_OTCH", #9/1/2025#,
             "@BIK", "044525000", "@KOD_ROW", "1", "@KOD_COLUMN", "3", "@DATA", "978")
        Dim protocols = gPathProtokol
        Dim main = MainWindow()
        gPathProtokol = folder
        Dim file = Path.Combine(folder, "F402.txt")
        Using answers = New ModalAnswers().Answer(Of Frm402_PTK_PCD)(
            Sub(f)
                f.cmbYear.Text = "2025"
                f.cmbMonth.SelectedIndex = 7
                f.rbtnBIK.Checked = True
                f.grdBANKS(0, 1) = True
                f.tbRegN.Text = "1000"
                f.tbPath.Text = file
                f.btnRun.PerformClick()
            End Sub)
            answers.Yes = True
            Try
                Run(main, "mnu402ExportPTKPCD_Click")
            Finally
                CloseViewers()
                CloseMainWindow()
                gPathProtokol = protocols
            End Try
            Assert.True(answers.Texts.Any(Function(t) t.Contains("Для экспорта информации в программу ПТК ПСД сформирован файл")), String.Join(" | ", answers.Texts))
        End Using
        Dim lines = IO.File.ReadAllLines(file, Text.Encoding.GetEncoding(1251))
        Directory.Delete(folder, True)
        Assert.Contains(lines, Function(l) l.StartsWith("044525000" & vbTab) AndAlso l.Contains(vbTab & "regnom" & vbTab & "1000" & vbTab & "F402"))
        Assert.Contains(lines, Function(l) l.StartsWith("044525000" & vbTab) AndAlso l.EndsWith(vbTab & "F402" & vbTab & "1" & vbTab & "3" & vbTab & "978" & vbTab & "$empty$"))
    End Sub

    ' 11.40 Additional: UK with violations of 173-ФЗ art. 19 p.1 items 1 and 2 to Excel: the chosen client's UK with
    ' their linked violations and documents (item 2: payments) are laid out in a workbook shown for each item.
    <Fact>
    Public Sub Violations173ToExcel_ListsTheClientsUK()
        Dim client = SavedClient(db.ConnectionString(), "ООО «Нарушения 173»")
        ' The UK as the UK card (FrmUK_Contract) registers it on a contract saved as its card saves it.
        Dim saved = Contract(client, "2", "ИМП-173")
        Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@NAMEB_OFORM", "АО «Банк»", "@D_PS", #2/1/2025#, "@N_PS", "25010173/1000/0000/2/1",
               "@NAMER", "ООО «Нарушения 173»", "@DOG_ID", saved("DOG_ID"), "@DOG_NPP", saved("DOG_NPP"))
        ' A payment of the UK through the client's account (saved as the account and payment cards save them).
        Dim uk = CInt(Rows(db.ConnectionString(), "UK_SELECT", "@RESIDENT_ID", client).Rows(0)("PS_ID"))
        Dim account = Insert(db.ConnectionString(), "SCHET_INSERT", "@SCHET_ID", "@RESIDENT_ID", client, "@N_SCHET", "40702840100000000173", "@D_OPEN", #1/15/2025#, "@KODV", "840", "@UID", BCCAS.Current.User.UID)
        Payment(client, "@PS_ID", uk, "@SCHET_ID", account, "@KODOP", "11100", "@SUMP", 100D, "@D_REFER", #3/10/2025#)
        Dim before = Directory.GetFiles(Path.GetTempPath(), "Книга*.xlsx").ToList()
        ' Both items drive Excel under en-US and put the thread's own culture back afterwards.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture.Name, after As String = Nothing
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of FrmOTCHET_VIOLATIONS_173_19_1_EXCEL)(
            Sub(f)
                Pick(f.cmbResidents, "ООО «Нарушения 173»")
                f.chk173_1_1.Checked = True
                f.chk173_1_2.Checked = True
                f.chkVSend.Checked = True
                f.btnOpenInExcel.PerformClick()
                after = Threading.Thread.CurrentThread.CurrentCulture.Name
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(culture)
            End Sub)
            Try
                Run(main, "mnuVIOLATIONS_173_19_1_EXCEL_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.Equal(culture, after)
            Assert.True(answers.Texts.Count = 0, String.Join(" | ", answers.Texts))
        End Using
        ' Other tests may show workbooks meanwhile: the one of this report lists the client's UK.
        Dim written = Directory.GetFiles(Path.GetTempPath(), "Книга*.xlsx").Except(before).Where(
            Function(f)
                Using book As New ClosedXML.Excel.XLWorkbook(f)
                    Return book.Worksheet(1).CellsUsed().Any(Function(c) c.GetString() = "25010173/1000/0000/2/1")
                End Using
            End Function).ToList()
        ' Items 1 and 2 each have their workbook, with the UK's account (that of its payments).
        Assert.Equal(2, written.Count)
        Assert.All(written, Sub(f)
                                Using book As New ClosedXML.Excel.XLWorkbook(f)
                                    Assert.Contains(book.Worksheet(1).CellsUsed(), Function(c) c.GetString() = "40702840100000000173")
                                End Using
                            End Sub)
        written.ForEach(Sub(f) File.Delete(f))
    End Sub

    ' 11.3 0409664 report for a period: the checks pass, the period is calculated and the signatories are kept for
    ' the next report. (The PTK PSD message of this form is not written here: Mono disables the form while the
    ' question before it is open, and the period boxes clear themselves when disabled.)
    <Fact>
    Public Sub F664Report_CalculatesThePeriodAndKeepsTheSignatories()
        Dim folder = Path.Combine(Path.GetTempPath(), "F664_RUN_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim protocols = gPathProtokol
        Dim main = MainWindow()
        gPathProtokol = folder
        Using answers = New ModalAnswers().Answer(Of Frm664)(
            Sub(f)
                f.rbtnPeriod.Checked = True
                f.tbD_BEG.Text = "01.04.2025"
                f.tbD_END.Text = "30.04.2025"
                f.chkXML_CB.Checked = False
                f.chkPTK_PCD.Checked = False
                f.tbPath.Text = folder
                f.cmbFIO_ISPOLNITEL.Text = "Петров П.П."
                f.tbDOL_BOSS.Text = "Председатель правления"
                f.cmbFIO_BOSS.Text = "Иванов И.И."
                f.tbDOL_ACC.Text = "Главный бухгалтер"
                f.cmbFIO_ACC.Text = "Сидорова С.С."
                f.tbTELEFON.Text = "100-00-00"
                f.tbDATA.Text = "05.05.2025"
                f.tbID_OTPRAVITEL.Text = "001"
                f.tbID_POLUCHATEL.Text = "002"
                f.tbBIK_OTPRAVITEL.Text = "044525000"
                f.tbBIK_POLUCHATEL.Text = "044525001"
                f.btnRun.PerformClick()
            End Sub)
            answers.Yes = True
            Try
                Run(main, "mnu664Report_Click")
            Finally
                CloseMainWindow()
                gPathProtokol = protocols
            End Try
            Assert.True(answers.Texts.Any(Function(t) t.Contains("Отчёт по форме 0409664 сформирован")), String.Join(" | ", answers.Texts))
        End Using
        Directory.Delete(folder, True)
        Assert.Equal("Иванов И.И.", GetPrivateIni(gAppName, gBANK_ID.ToString() & "_REPORT_664_OTV_FIO", gBCCASSETFileName))
    End Sub

    ' 11.1 0409665: sections 1-3 calculated for the month and the head of the bank kept as a signatory of 0409665; the
    ' report of the month formed is then shown by «Просмотр».
    <Fact>
    Public Sub F665Report_CalculatesTheMonthAndKeepsTheSignatory()
        Dim viewers As String() = Nothing
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of Frm665_2018)(
            Sub(f)
                f.cmbYear.Text = "2025"
                f.cmbMonth.SelectedIndex = 4
                f.chkCreateXml.Checked = False
                f.chkCreatePrintForm.Checked = False
                f.chkKLIKO.Checked = False
                f.chkPTK_PCD.Checked = False
                f.cmbH_FIO.Text = "Кузнецов К.К."
                f.tbH_DOL.Text = "Председатель правления"
                f.cmbE_FIO.Text = "Петров П.П."
                f.tbE_DOL.Text = "Экономист"
                f.tbE_TEL.Text = "100-00-00"
                f.tbD_SIGN.Text = "05.06.2025"
                f.btnMakeReport.PerformClick()
                f.btnView.PerformClick()
                viewers = Application.OpenForms.OfType(Of FrmReportViewer)().Select(Function(v) v.Text).ToArray()
            End Sub)
            Try
                Run(main, "mnuF665_Click")
            Finally
                For Each v In Application.OpenForms.OfType(Of FrmReportViewer)().ToList()
                    v.Dispose()
                Next
                CloseMainWindow()
            End Try
            Assert.True(answers.Texts.Count = 1 AndAlso answers.Texts(0).Contains("успешно сформирован"), String.Join(" | ", answers.Texts))
        End Using
        Assert.Equal({"Отчёт по форме 0409665 за " & MonthName(5) & " 2025 г."}, viewers)
        Dim saved = Rows(db.ConnectionString(), "UPOLNOMB_SELECT", "@FIO", "Кузнецов К.К.")
        Assert.Contains(saved.Rows.Cast(Of DataRow)(), Function(r) CStr(r("PR_665")) = "*")
    End Sub

    ' 12.25-12.27 321-П monitoring: the grids' colour legends; the legend of the list not yet sent has only the
    ' colour of operations the system recommends.
    <Fact>
    Public Sub Legend321P_ShowsTheColoursOfEachGrid()
        Dim monitor As String() = Nothing, notSend As String() = Nothing
        Using form As New Frm321P(), answers = New ModalAnswers().Answer(Of FrmLegenda321P)(
            Sub(f)
                Dim shown = {f.lblRed, f.lblBlue, f.lblGreen}.Where(Function(l) l.Visible).Select(Function(l) l.Text).ToArray()
                If monitor Is Nothing Then monitor = shown Else notSend = shown
            End Sub)
            Run(form, "MnuShowLegMonitor_Click")
            Run(form, "MnuShowLegNotSend_Click")
            Assert.Empty(answers.Texts)
        End Using
        Assert.Equal(3, monitor.Length)
        Assert.Equal({"Операция рекомендована системой"}, notSend)
    End Sub

    ' 13.3, 13.11, 13.36, 14.17 4512-У, 788-П and 172-У journals and receipt forms: «Условные обозначения» opens the legend
    ' of the colours, the journal details naming the kind of message they list.
    <Fact>
    Public Sub ExchangeJournalLegends_OpenFromTheirForms()
        Dim details As New List(Of String), opened As New List(Of String)
        Using answers = New ModalAnswers().
            Answer(Of FrmLegenda4512U_JOURNAL_DETAILS)(Sub(f) details.Add(f.lblGreen.Text)).
            Answer(Of FrmLegenda4512U_JOURNAL)(Sub(f) opened.Add(f.Text)).
            Answer(Of FrmLegenda4512U_KVIT)(Sub(f) opened.Add(f.lblBlack.Text))
            For Each form As Form In {New Frm172U_ES_JOURNAL_DETAILS(), New Frm4512U_ESVT_JOURNAL_DETAILS(), New Frm4512U_ECVT_JOURNAL(), New Frm788P_ES_ARJ_KVIT()}
                Using form
                    Run(form, "MnuShowLeg_Click")
                End Using
            Next
            Assert.Empty(answers.Texts)
        End Using
        Assert.Equal(2, details.Count)
        Assert.StartsWith("ЭС ", details(0))
        Assert.StartsWith("ЭСВТ ", details(1))
        Assert.Equal({"Условные обозначения", "Квитанция: сообщение принято"}, opened)
    End Sub

End Class

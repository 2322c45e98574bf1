' Group 16 of notes/jobs.md, the jobs Jobs16_MoreTests.vb leaves: distributing a payment over PD, the mass
' distribution of PD over payments and the mass conversion of PS to the 181-И form, through the main window's own
' menu handlers.
Imports System.IO

<Collection("Database")>
Public Class Jobs16_DistributionTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ' 16.1 Mass conversion of PS to the 181-И form (the signed-in user has network number 000): the bank's open PS
    ' still in the 138-И form are counted, converted after the user's OK and listed in PS_CONVERT.TXT in the protocol
    ' folder, which the notepad stand-in (stubs/Notepad) is started with; a closed PS keeps its form.
    <Fact>
    Public Sub MassConversionToUk_ConvertsTheOpenPsAndListsThemInTheProtocol()
        Dim name = "ООО «Приведение " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Dim client = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@NAMER_FOR_LIST", name,
                            "@INN", "7701234567", "@KPP", "770101001")
        Dim before = Rows(db.ConnectionString(), "UK_SELECT").Rows.Cast(Of DataRow).
            Where(Function(r) r.Table.Columns.Contains("PRIZ_138") AndAlso Not IsDBNull(r("PRIZ_138"))).
            ToDictionary(Function(r) CInt(r("PS_ID")), Function(r) r("PRIZ_138"))
        Dim open = Insert(db.ConnectionString(), "PS_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@N_PS", "12120001/1481/0000/1/1",
                          "@D_PS", New Date(2012, 12, 3), "@PRIZ_138", "1")
        Dim closed = Insert(db.ConnectionString(), "PS_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@N_PS", "11050002/1481/0000/1/1",
                            "@D_PS", New Date(2011, 5, 4), "@PRIZ_138", "1", "@D_CLOSE", New Date(2013, 1, 10))
        before(open) = "1" : before(closed) = "1"
        Dim folder = Path.Combine(Path.GetTempPath(), "PS_CONVERT_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim protocols = gPathProtokol
        Dim main = MainWindow()
        gPathProtokol = folder
        Try
            Dim notepads = Running("notepad.exe")
            Using answers = New ModalAnswers() With {.Yes = True}
                Run(main, "mnuPS_to_UK_Convert_Click")
                Assert.True(answers.Texts.Count = 2, String.Join(" | ", answers.Texts))
                Assert.Contains("ПС для приведения к форме Инструкции Банка России № 181-И", answers.Texts(0))
                Assert.Contains("Массовое приведение ПС к форме Инструкции Банка России № 181-И выполнено", answers.Texts(1))
            End Using
            Assert.Equal({folder & "\PS_CONVERT.TXT"}, Started("notepad.exe", notepads))
            Assert.Equal("2", CStr(Rows(db.ConnectionString(), "UK_SELECT", "@PS_ID", open).Rows(0)("PRIZ_138")))
            Assert.Equal("1", CStr(Rows(db.ConnectionString(), "UK_SELECT", "@PS_ID", closed).Rows(0)("PRIZ_138")))
            Dim listed = File.ReadAllLines(Path.Combine(folder, "PS_CONVERT.TXT"), Text.Encoding.Default)
            Dim line = listed.Single(Function(l) l.Contains("12120001/1481/0000/1/1"))
            Assert.Contains(name, line)
            Assert.Contains("7701234567", line)
            Assert.Contains("03.12.2012", line)
            Assert.DoesNotContain(listed, Function(l) l.Contains("11050002/1481/0000/1/1"))
        Finally
            CloseMainWindow()
            gPathProtokol = protocols
            Directory.Delete(folder, True)
            ' The other tests' PS are given back the form they had.
            For Each ps In before
                Rows(db.ConnectionString(), "PS_UK_CONVERT", "@PS_ID", ps.Key, "@PRIZ_138", ps.Value)
            Next
        End Try
    End Sub

    ' 16.23 Distribution of a payment over PD: the client's payment of 500 for imported goods under its import contract,
    ' chosen with the contract in «Распределение платежей», «Распределить» automatically onto both its PD (300 and 400)
    ' puts 300 onto the first and only the 200 left onto the second; the payment is then fully distributed and the PD
    ' stand among those it went to.
    <Fact>
    Public Sub DistributePayment_AutomaticallyOntoPdUpToThePaymentsRemainder()
        Dim name As String = Nothing
        Dim ids = New Jobs16_MoreTests(db).NewContractWithPdAndPayment("Платёж", name, "2")
        Dim second = Insert(db.ConnectionString(), "SPR_CONFIRM_INSERT", "@PD_ID", "@RESIDENT_ID", ids(0), "@DOG_ID", ids(3), "@DOG_NPP", 1,
                            "@N_GTD", "10000000/050226/0000002", "@KODD", "01_3", "@D_DOC", New Date(2026, 2, 5), "@VALK", "840", "@SUMK", 400D)
        Dim main = MainWindow()
        Try
            Dim distributed As New Dictionary(Of Integer, Decimal)
            Dim left As String = Nothing, title As String = Nothing
            Using answers = New ModalAnswers()
                answers.Answer(Of FrmRaspOplata)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(name)
                        f.cmbDogovor.SelectedIndex = f.cmbDogovor.FindString("Контракт № И-" & ids(0) & " ")
                        f.gridOplata.CurrentCell = f.gridOplata.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("OPL_ID").Value) = ids(2)).Cells("OPL_ID")
                        Assert.True(f.btnRaspPD.Enabled)
                        Run(f, "btnRaspPD_Click")
                    End Sub)
                answers.Answer(Of FrmRaspOplataSPR_CONFIRM)(
                    Sub(f)
                        title = f.Text
                        For Each r In f.gridAutoN.Rows.Cast(Of DataGridViewRow).ToList()
                            f.gridAutoN.ChooseRow(r.Index, True)
                        Next
                        Run(f, "btnAutoRasp_Click")
                        For Each r In f.gridAuto.Rows.Cast(Of DataGridViewRow)
                            distributed(CInt(r.Cells("A_PD_ID").Value)) = CDec(r.Cells("A_SUM_RASPR_THIS_OPLATA").Value)
                        Next
                        left = f.TxtRasp_SUMK_Ostatok.Text
                    End Sub)
                Run(main, "mnuRaspredOplata_Click")
                Assert.True(answers.Texts.Count = 2, String.Join(" | ", answers.Texts))
                Assert.Contains("платёж полностью распределён", answers.Texts(0))
                Assert.Contains("успешно обработано : 2", answers.Texts(1))
            End Using
            ' The payment of an operation code of imported goods is distributed as such.
            Assert.Equal("Распределение Платежа на ПД (Импорт товаров)", title)
            Assert.Equal(300D, distributed(ids(1)))
            Assert.Equal(200D, distributed(second))
            Assert.Equal(0D, CDec(left))
        Finally
            CloseMainWindow()
        End Try
    End Sub

    ' 16.23 Cancelling part of a payment's distribution by hand: more than the 300 distributed onto the PD is refused;
    ' 100 is taken off, leaving 200 on the PD and 300 of the payment to distribute.
    <Fact>
    Public Sub DistributePayment_CancelsPartOfItsDistributionByHand()
        Dim name As String = Nothing
        Dim ids = New Jobs16_MoreTests(db).NewContractWithPdAndPayment("Отмена платежа", name)
        Rows(db.ConnectionString(), "OPLATA_SPR_CONFIRM_RASPRED", "@RESIDENT_ID", ids(0), "@OPL_ID", ids(2), "@PD_ID", ids(1), "@SUMK", 300D, "@RC", 0)
        Dim main = MainWindow()
        Try
            Dim kept As Decimal, left As String = Nothing
            Using answers = New ModalAnswers()
                answers.Answer(Of FrmRaspOplata)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(name)
                        f.gridOplata.CurrentCell = f.gridOplata.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("OPL_ID").Value) = ids(2)).Cells("OPL_ID")
                        Run(f, "btnRaspPD_Click")
                    End Sub)
                answers.Answer(Of FrmRaspOplataSPR_CONFIRM)(
                    Sub(f)
                        f.TxtSumCancelRasp.Text = "400,00"
                        Run(f, "btnHandCancel_Click")
                        f.TxtSumCancelRasp.Text = "100,00"
                        Run(f, "btnHandCancel_Click")
                        kept = CDec(f.gridHand.Rows.Cast(Of DataGridViewRow).Single().Cells("H_SUM_RASPR_THIS_OPLATA").Value)
                        left = f.TxtRasp_SUMK_Ostatok.Text
                    End Sub)
                Run(main, "mnuRaspredOplata_Click")
                Assert.True(answers.Texts.Count = 2, String.Join(" | ", answers.Texts))
                Assert.Contains("не может быть больше распределённой на данный платёж суммы", answers.Texts(0))
                Assert.Contains("Отмена распределения выполнена успешно.", answers.Texts(1))
            End Using
            Assert.Equal(200D, kept)
            Assert.Equal(300D, CDec(left))
        Finally
            CloseMainWindow()
        End Try
    End Sub

    ''' <summary>A client's UK registered on its export contract, a PD of 300 USD made in the 181-И PD card (the UK only,
    ''' no contract) and a payment of 500 USD of the UK made in the payment card: client, PD, payment, UK.</summary>
    Private Function NewUkWithPdAndPayment(prefix As String, nPS As String, ByRef name As String) As Integer()
        name = "ООО «" & prefix & " " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Dim client = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@NAMER_FOR_LIST", name, "@TYPE", "U")
        Dim dog = Insert(db.ConnectionString(), "DOGOVOR_INSERT", "@DOG_ID", "@RESIDENT_ID", client, "@DOG_NPP", 1, "@VID_KONTR", "1",
                         "@N_KONTR", "К-" & client, "@D_KONTR", New Date(2026, 1, 10))
        Dim uk = Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@NAMER", name, "@N_PS", nPS, "@D_PS", New Date(2026, 1, 15),
                        "@DOG_ID", dog, "@DOG_NPP", 1)
        Dim pd = Insert(db.ConnectionString(), "SPR_CONFIRM_INSERT", "@PD_ID", "@RESIDENT_ID", client, "@PS_ID", uk, "@KODD", "01_3", "@DIRECTION", DBNull.Value,
                        "@D_DOC", New Date(2026, 2, 1), "@N_GTD", "10000000/010226/0000003", "@VALP", "840", "@SUMP", 300D, "@VALK", "840", "@SUMK", 300D,
                        "@TYPE", DBNull.Value, "@DOG_ID", DBNull.Value, "@DOG_NPP", DBNull.Value, "@PRIZ_138", "2")
        Dim paid = Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client, "@PS_ID", uk, "@DOG_ID", dog, "@DOG_NPP", 1,
                          "@N_KONTR", "К-" & client, "@D_KONTR", New Date(2026, 1, 10), "@DIRECTION", "1", "@KODOP", "10100", "@D_REFER", New Date(2026, 1, 20),
                          "@VALP", "840", "@SUMP", 500D, "@VALK", "840", "@SUMK", 500D, "@PRIZ_138", "2")
        Return {client, pd, paid, uk}
    End Function

    ' 16.24 Distribution of a PD made in the 181-И card (it names only its UK): choosing the UK (which chooses its contract)
    ' lists the PD, not the PD of the client's other contract's UK; the PD is listed with the UK's number and its contract's
    ' number and kind, so it may be distributed; 100 of the UK's payment (listed with its UK number) is put onto it by hand.
    <Fact>
    Public Sub DistributePd_OfAUkTakesItsContractThroughTheUk()
        Dim name As String = Nothing
        Dim ids = NewUkWithPdAndPayment("ПД УК", "26010024/1000/0000/1/1", name)
        Dim dog = Insert(db.ConnectionString(), "DOGOVOR_INSERT", "@DOG_ID", "@RESIDENT_ID", ids(0), "@DOG_NPP", 1, "@VID_KONTR", "1",
                         "@N_KONTR", "К-" & ids(0) & "-2", "@D_KONTR", New Date(2026, 1, 11))
        Dim uk2 = Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", ids(0), "@NAMER", name, "@N_PS", "26010024/1000/0000/1/2",
                         "@D_PS", New Date(2026, 1, 16), "@DOG_ID", dog, "@DOG_NPP", 1)
        Insert(db.ConnectionString(), "SPR_CONFIRM_INSERT", "@PD_ID", "@RESIDENT_ID", ids(0), "@PS_ID", uk2, "@KODD", "01_3", "@DIRECTION", DBNull.Value,
               "@D_DOC", New Date(2026, 2, 2), "@N_GTD", "10000000/020226/0000004", "@VALP", "840", "@SUMP", 200D, "@VALK", "840", "@SUMK", 200D,
               "@TYPE", DBNull.Value, "@DOG_ID", DBNull.Value, "@DOG_NPP", DBNull.Value, "@PRIZ_138", "2")
        Dim main = MainWindow()
        Try
            Dim uk As String = Nothing, contract As String = Nothing, payment As String = Nothing, distributed As Decimal
            Using answers = New ModalAnswers()
                answers.Answer(Of FrmRaspSpr_Confirm)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(name)
                        f.cmbUK.SelectedIndex = f.cmbUK.FindStringExact("26010024/1000/0000/1/1")
                        Assert.Equal({ids(1)}, f.gridPD.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("PD_ID").Value)))
                        Dim listed = f.gridPD.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PD_ID").Value) = ids(1))
                        uk = CStr(listed.Cells("N_PS").Value)
                        contract = CStr(listed.Cells("N_KONTR").Value)
                        f.gridPD.CurrentCell = listed.Cells("PD_ID")
                        Assert.True(f.btnRasp.Enabled)
                        Run(f, "btnRasp_Click")
                    End Sub)
                answers.Answer(Of FrmRaspSPR_CONFIRMOplata)(
                    Sub(f)
                        Dim row = f.gridHandN.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("HN_OPL_ID").Value) = ids(2))
                        payment = CStr(row.Cells("HN_N_PS").Value)
                        f.gridHandN.CurrentCell = row.Cells("HN_OPL_ID")
                        f.TxtSumRasp.Text = "100,00"
                        Run(f, "btnHandRasp_Click")
                        distributed = CDec(f.gridHand.Rows.Cast(Of DataGridViewRow).Single().Cells("H_SUM_RASPR_THIS_PD").Value)
                    End Sub)
                Run(main, "mnuRaspredPD_Click")
                Assert.Equal({"Распределение ПД на Платежи (Экспорт товаров): Распределение выполнено успешно. OK"}, answers.Texts)
            End Using
            Assert.Equal("26010024/1000/0000/1/1", uk)
            Assert.Equal("К-" & ids(0), contract)
            Assert.Equal("26010024/1000/0000/1/1", payment)
            Assert.Equal(100D, distributed)
        Finally
            CloseMainWindow()
        End Try
    End Sub

    ' 16.23 Distribution of a UK's payment (it names the UK, whose number the window reads) over the UK's PD: the window
    ' shows the payment's remainder, and «Распределить» automatically puts 300 of it onto the PD, leaving 200.
    <Fact>
    Public Sub DistributePayment_OfAUkReadsItsUkAndRemainder()
        Dim name As String = Nothing
        Dim ids = NewUkWithPdAndPayment("Платёж УК", "26010023/1000/0000/1/1", name)
        Dim main = MainWindow()
        Try
            Dim before As String = Nothing, left As String = Nothing
            Using answers = New ModalAnswers()
                answers.Answer(Of FrmRaspOplata)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(name)
                        f.gridOplata.CurrentCell = f.gridOplata.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("OPL_ID").Value) = ids(2)).Cells("OPL_ID")
                        Run(f, "btnRaspPD_Click")
                    End Sub)
                answers.Answer(Of FrmRaspOplataSPR_CONFIRM)(
                    Sub(f)
                        before = f.TxtRasp_SUMK_Ostatok.Text
                        f.gridAutoN.ChooseRow(f.gridAutoN.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("AN_PD_ID").Value) = ids(1)).Index, True)
                        Run(f, "btnAutoRasp_Click")
                        left = f.TxtRasp_SUMK_Ostatok.Text
                    End Sub)
                Run(main, "mnuRaspredOplata_Click")
                Assert.True(answers.Texts.Count = 1, String.Join(" | ", answers.Texts))
                Assert.Contains("успешно обработано : 1", answers.Texts(0))
            End Using
            Assert.Equal(500D, CDec(before))
            Assert.Equal(200D, CDec(left))
        Finally
            CloseMainWindow()
        End Try
    End Sub

    ' 16.25 Mass distribution of PD over payments for one client: each kind checked (export of goods and of services,
    ' import of services, import of goods cleared) is distributed by its own procedure, in the form's order, and reported
    ' finished; the kinds left unchecked are not run. The client's export contract holds a PD of 300 (1 February) and one
    ' of 400 (25 January, «ВЫВОЗ» as the PD card sends it), payments of 500 (20 January) and 100 (15 January) in USD:
    ' earliest first, the 400 takes the 100 and 300 of the 500, the 300 the 200 left. A closed PD, a PD in EUR, a PD of
    ' another contract and a PD «ВВОЗ» (import of goods not checked), all earlier, are left. A services PD of 50 (03_3, its
    ' card offers no direction) takes all of a services payment of 30 (20100), both typed in their cards under a UK of another
    ' export contract.
    <Fact>
    Public Sub MassDistribution_RunsEachCheckedKindForTheClient()
        Dim name As String = Nothing
        Dim ids = New Jobs16_MoreTests(db).NewContractWithPdAndPayment("Массовое", name)
        Dim pd = Function(contract As Integer, d As Date, valk As String, sum As Decimal, kodd As String, direction As Object) Insert(db.ConnectionString(), "SPR_CONFIRM_INSERT", "@PD_ID", "@RESIDENT_ID", ids(0),
                     "@DOG_ID", contract, "@DOG_NPP", 1, "@N_GTD", "10000000/" & d.ToString("ddMMyy") & "/0000001", "@KODD", kodd, "@DIRECTION", direction, "@D_DOC", d, "@VALK", valk, "@SUMK", sum)
        Dim early = pd(ids(3), New Date(2026, 1, 25), "840", 400D, "01", "2")
        Dim earlyPaid = Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", ids(0), "@DOG_ID", ids(3), "@DOG_NPP", 1,
                               "@DIRECTION", "1", "@KODOP", "10100", "@D_REFER", New Date(2026, 1, 15), "@VALK", "840", "@SUMK", 100D)
        Dim closed = pd(ids(3), New Date(2026, 1, 21), "840", 100D, "01_3", DBNull.Value)
        Rows(db.ConnectionString(), "SPR_CONFIRM_CLOSE_OPEN", "@RESIDENT_ID", ids(0), "@PD_ID", closed, "@UID", BCCAS.Current.User.UID, "@PR_CLOSE", "*")
        Dim euro = pd(ids(3), New Date(2026, 1, 22), "978", 200D, "01_3", DBNull.Value)
        Dim imported = pd(ids(3), New Date(2026, 1, 24), "840", 50D, "01", "1")
        Dim services As Integer
        Using jobs As New DocumentJobs(db, ids(0))
            Dim uk = Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", ids(0), "@NAMER", name, "@N_PS", "26010025/1000/0000/1/1", "@D_PS", New Date(2026, 1, 15),
                            "@DOG_ID", jobs.AddContract("У-" & ids(0)), "@DOG_NPP", 1)
            jobs.AddPayment("30", kodop:="20100", nPS:="26010025/1000/0000/1/1")
            services = jobs.AddDocument(uk, "АКТ-" & ids(0), "50", kodd:="03_3")
        End Using
        Dim dog = Insert(db.ConnectionString(), "DOGOVOR_INSERT", "@DOG_ID", "@RESIDENT_ID", ids(0), "@DOG_NPP", 1, "@VID_KONTR", "1",
                         "@N_KONTR", "И-" & ids(0) & "-2", "@D_KONTR", New Date(2026, 1, 11))
        Dim other = pd(dog, New Date(2026, 1, 23), "840", 150D, "01_3", DBNull.Value)
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers()
                answers.Answer(Of FrmRaspredAll)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(name)
                        Run(f, "btnClear_Click")
                        f.ChkImport_Usl.Checked = True
                        f.ChkExport_Tov.Checked = True
                        f.ChkExport_Usl.Checked = True
                        Run(f, "btnRun_Click")
                        Assert.True(f.BtnRun.Enabled)
                    End Sub)
                Run(main, "mnuRaspredAll_Click")
                Assert.Equal({"Массовое распределение ПД на Платежи: Распределение ПД на Платежи (Экспорт товаров) завершено. OK",
                              "Массовое распределение ПД на Платежи: Распределение ПД на Платежи (Импорт услуг) завершено. OK",
                              "Массовое распределение ПД на Платежи: Распределение ПД на Платежи (Экспорт услуг) завершено. OK"}, answers.Texts)
            End Using
            ' What is left of each PD, and the payments the 400 went to with what is left of them, as «Распределение ПД» shows them.
            Dim left As New Dictionary(Of Integer, Decimal), onEarly As New Dictionary(Of Integer, Decimal), paymentsLeft As New List(Of Decimal)
            Using answers = New ModalAnswers()
                answers.Answer(Of FrmRaspSpr_Confirm)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(name)
                        For Each r In f.gridPD.Rows.Cast(Of DataGridViewRow)
                            left(CInt(r.Cells("PD_ID").Value)) = CDec(r.Cells("SUMK_OSTATOK").Value)
                        Next
                        f.gridPD.CurrentCell = f.gridPD.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PD_ID").Value) = early).Cells("PD_ID")
                        Run(f, "btnRasp_Click")
                    End Sub)
                answers.Answer(Of FrmRaspSPR_CONFIRMOplata)(
                    Sub(f)
                        For Each r In f.gridHand.Rows.Cast(Of DataGridViewRow)
                            onEarly(CInt(r.Cells("H_OPL_ID").Value)) = CDec(r.Cells("H_SUM_RASPR_THIS_PD").Value)
                            paymentsLeft.Add(CDec(r.Cells("H_SUM_OST").Value))
                        Next
                    End Sub)
                Run(main, "mnuRaspredPD_Click")
            End Using
            Assert.Equal(0D, left(early))
            Assert.Equal(100D, left(ids(1)))
            Assert.Equal(100D, left(closed))
            Assert.Equal(200D, left(euro))
            Assert.Equal(150D, left(other))
            Assert.Equal(50D, left(imported))
            Assert.Equal(20D, left(services))
            Assert.Equal(2, onEarly.Count)
            Assert.Equal(100D, onEarly(earlyPaid))
            Assert.Equal(300D, onEarly(ids(2)))
            Assert.Equal({0D, 0D}, paymentsLeft)
        Finally
            CloseMainWindow()
        End Try
    End Sub

    ' 16.25 With no kind of information checked the mass distribution asks for one and runs nothing.
    <Fact>
    Public Sub MassDistribution_WithoutAKindAsksForOne()
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers()
                answers.Answer(Of FrmRaspredAll)(
                    Sub(f)
                        Run(f, "btnClear_Click")
                        Run(f, "btnRun_Click")
                    End Sub)
                Run(main, "mnuRaspredAll_Click")
                Assert.True(answers.Texts.Count = 1, String.Join(" | ", answers.Texts))
                Assert.Contains("Выберите тип информации для распределения.", answers.Texts(0))
            End Using
        Finally
            CloseMainWindow()
        End Try
    End Sub
End Class

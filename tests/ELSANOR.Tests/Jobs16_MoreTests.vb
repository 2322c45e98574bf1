' Group 16 of notes/jobs.md, the jobs Jobs16_ServiceTests.vb leaves: the Service menu's mass operations,
' transfers, loading, stream printing and distribution, through the main window's own menu handlers.

<Collection("Database")>
Public Class Jobs16_MoreTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    Private Function NewClient(prefix As String) As Tuple(Of Integer, String)
        Dim name = "ООО «" & prefix & " " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Return Tuple.Create(Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@NAMER_FOR_LIST", name, "@TYPE", "U"), name)
    End Function

    Private Function NewUk(client As Integer, nPS As String) As Integer
        Return Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@N_PS", nPS, "@D_PS", New Date(2026, 2, 1))
    End Function

    Private Function UkRow(id As Integer) As DataRow
        Return Rows(db.ConnectionString(), "UK_SELECT", "@PS_ID", id).Rows(0)
    End Function

    ' 16.7 Mass recommendation for ESVT/ESKR (4512-У): the chosen UK gets the recommendation date, the other none.
    <Fact>
    Public Sub MassRecommendation4512U_DatesTheChosenUk()
        Dim client = NewClient("Рекомендация")
        Dim chosen = NewUk(client.Item1, "16070001/1481/0000/2/1")
        Dim kept = NewUk(client.Item1, "16070002/1481/0000/2/1")
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmMassRecommendtoTransfer4512U)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(client.Item2)
                        f.GridUK.ChooseRow(f.GridUK.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PS_ID").Value) = chosen).Index, True)
                        f.tbPRIM_REC_SEND.Text = "по запросу"
                        Run(f, "btnRecommend_Click")
                    End Sub)
                Run(main, "mnuMassRecommendtoTransfer4512U_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Успешно рекомендованы к передаче 1 из 1 УК"))
            End Using
            Assert.Equal(gBaseDate.Date, CDate(UkRow(chosen)("D_REC_SEND_FTS")).Date)
            Assert.Equal("по запросу", UkRow(chosen)("PRIM_REC_SEND_FTS"))
            Assert.False(UkRow(kept).Table.Columns.Contains("D_REC_SEND_FTS") AndAlso Not IsDBNull(UkRow(kept)("D_REC_SEND_FTS")))
        Finally
            CloseMainWindow()
        End Try
    End Sub
    ''' <summary>A client's export contract (or import one, kind 2) with a PD of 300 USD and an export advance of 500 USD
    ''' (an import one's paid for imported goods) under it: client, PD, payment, contract.</summary>
    Friend Function NewContractWithPdAndPayment(prefix As String, ByRef name As String, Optional kind As String = "1") As Integer()
        Dim client = NewClient(prefix)
        Dim dog = Insert(db.ConnectionString(), "DOGOVOR_INSERT", "@DOG_ID", "@RESIDENT_ID", client.Item1, "@DOG_NPP", 1, "@VID_KONTR", kind,
                         "@N_KONTR", "И-" & client.Item1, "@D_KONTR", New Date(2026, 1, 10))
        Dim pd = Insert(db.ConnectionString(), "SPR_CONFIRM_INSERT", "@PD_ID", "@RESIDENT_ID", client.Item1, "@DOG_ID", dog, "@DOG_NPP", 1,
                        "@N_GTD", "10000000/010226/0000001", "@KODD", "01_3", "@D_DOC", New Date(2026, 2, 1), "@VALK", "840", "@SUMK", 300D)
        Dim paid = Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client.Item1, "@DOG_ID", dog,
                          "@DOG_NPP", 1, "@DIRECTION", If(kind = "2", "2", "1"), "@KODOP", If(kind = "2", "11100", "10100"), "@D_REFER", New Date(2026, 1, 20), "@VALK", "840", "@SUMK", 500D)
        name = client.Item2
        Return {client.Item1, pd, paid, dog}
    End Function

    ' 16.24 Distribution of a PD over payments: «Распределить» by hand puts 100 of the client's payment onto the PD of its
    ' import contract (listed with the contract chosen); the payment then stands among those distributed onto it, with that
    ' sum and its remainder.
    <Fact>
    Public Sub DistributePd_PutsPartOfAPaymentOnThePd()
        Dim main = MainWindow()
        Try
            Dim name As String = Nothing
            Dim ids = NewContractWithPdAndPayment("Распределение", name, "2")
            Dim distributed As Dictionary(Of String, Object) = Nothing
            Using answers = New ModalAnswers()
                answers.Answer(Of FrmRaspSpr_Confirm)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(name)
                        f.cmbDogovor.SelectedIndex = f.cmbDogovor.FindString("Контракт № И-" & ids(0) & " ")
                        f.gridPD.CurrentCell = f.gridPD.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PD_ID").Value) = ids(1)).Cells("PD_ID")
                        Run(f, "btnRasp_Click")
                    End Sub)
                answers.Answer(Of FrmRaspSPR_CONFIRMOplata)(
                    Sub(f)
                        f.gridHandN.CurrentCell = f.gridHandN.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("HN_OPL_ID").Value) = ids(2)).Cells("HN_OPL_ID")
                        f.TxtSumRasp.Text = "100,00"
                        Run(f, "btnHandRasp_Click")
                        distributed = f.gridHand.Rows.Cast(Of DataGridViewRow).Single().Cells.Cast(Of DataGridViewCell).ToDictionary(Function(c) c.OwningColumn.Name, Function(c) c.Value)
                    End Sub)
                Run(main, "mnuRaspredPD_Click")
                Assert.Equal({"Распределение ПД на Платежи (Импорт товаров): Распределение выполнено успешно. OK"}, answers.Texts)
            End Using
            Assert.Equal(ids(2), CInt(distributed("H_OPL_ID")))
            Assert.Equal(100D, CDec(distributed("H_SUM_RASPR_THIS_PD")))
            Assert.Equal(400D, CDec(distributed("H_SUM_OST")))
            Assert.Equal(Today, CDate(distributed("H_D_RASPR_THIS_PD")).Date)
        Finally
            CloseMainWindow()
        End Try
    End Sub
    ' 16.26 Mass cancellation of the distribution: one client's contracts К-1 (import of works, services) and К-2, each
    ' with its UK and a payment and a PD kept under the UK (as their cards save them), each payment distributed onto its
    ' UK's PD. Cancelled for a day before the links were made, both stay; for К-1's UK (which chooses К-1), only К-1's
    ' link goes (its payment is on К-1 through its UK); another client's distribution stays.
    <Fact>
    Public Sub MassCancelDistribution_DropsTheClientsDistributionOnly()
        Dim client = NewClient("Отмена")
        Dim otherName As String = Nothing
        Dim others = NewContractWithPdAndPayment("Отмена", otherName)
        Dim uks = Jobs16_AcceptUkTests.TwoContractsWithUk(db.ConnectionString(), client.Item1, client.Item2, "4")
        Dim onUk = Function(uk As Integer) As Integer()
                       Dim pd = Insert(db.ConnectionString(), "SPR_CONFIRM_INSERT", "@PD_ID", "@RESIDENT_ID", client.Item1, "@PS_ID", uk, "@DOG_ID", DBNull.Value,
                                       "@KODD", "01_3", "@D_DOC", New Date(2026, 2, 1), "@VALK", "840", "@SUMK", 300D, "@PRIZ_138", "2")
                       Dim paid = Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client.Item1, "@PS_ID", uk, "@DOG_ID", DBNull.Value,
                                         "@DIRECTION", "1", "@KODOP", "10100", "@D_REFER", New Date(2026, 1, 20), "@VALK", "840", "@SUMK", 500D, "@PRIZ_138", "2")
                       Return {client.Item1, pd, paid}
                   End Function
        Dim k1 = onUk(uks(0)), k2 = onUk(uks(1))
        For Each d In {k1, k2, others}
            Rows(db.ConnectionString(), "OPLATA_SPR_CONFIRM_RASPRED", "@RESIDENT_ID", d(0), "@OPL_ID", d(2), "@PD_ID", d(1), "@SUMK", 100D, "@RC", 0)
        Next
        Dim linked = Function(d As Integer()) Rows(db.ConnectionString(), "OPLATA_SELECT_RASPRED", "@RESIDENT_ID", d(0), "@PD_ID", d(1)).Rows.Count
        Dim outOfRange As Integer() = Nothing, contract As String = Nothing
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers()
                answers.Answer(Of FrmCancelRaspredAll)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(client.Item2)
                        f.tbBEG.Text = Today.AddDays(-1).ToString("dd.MM.yyyy")
                        f.tbEND.Text = f.tbBEG.Text
                        Run(f, "btnRun_Click")
                        outOfRange = {linked(k1), linked(k2)}
                        f.tbBEG.Text = "" : f.tbEND.Text = ""
                        f.cmbPS.SelectedIndex = f.cmbPS.FindStringExact("26030001/1481/0000/4/" & client.Item1)
                        contract = f.cmbDogovor.Text
                        Run(f, "btnRun_Click")
                    End Sub)
                Run(main, "mnuCancelRaspredAll_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("за указанный диапазон дат распределений не выявлено"))
                Assert.Contains(answers.Texts, Function(t) t.Contains("Массовая отмена распределения ПД на Платежи завершена"))
            End Using
            Assert.Equal({1, 1}, outOfRange)
            Assert.StartsWith("Контракт № К-" & client.Item1 & "-1 ", contract)
            Assert.Equal(0, linked(k1))
            Assert.Equal(1, linked(k2))
            Assert.Equal(others(2), CInt(Rows(db.ConnectionString(), "OPLATA_SELECT_RASPRED", "@RESIDENT_ID", others(0), "@PD_ID", others(1)).Rows.Cast(Of DataRow).Single()("OPL_ID")))
        Finally
            CloseMainWindow()
        End Try
    End Sub
    ' 16.20 Stream printing of certificates to files: the client's certificates, listed by the kind chosen (SPD with
    ' their UK, SVO, one under a UK and one under none, listed as SVO) and narrowed by the dates and statuses chosen, are exported as PDFs named after the client's
    ' INN, the date presented, an SPD's UK number and their numbers into the chosen folder; with «< все >» clients,
    ' printing asks for a client.
    <Fact>
    Public Sub StreamPrintCertificates_ExportsTheChosenCertificatesToFiles()
        Dim name = "ООО «Справки " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Dim client = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@NAMER_FOR_LIST", name, "@NAMER_S", name,
                            "@INN", "7701000020", "@TYPE", "U")
        Dim uk = NewUk(client, "26030020/1000/0000/1/1")
        For Each spr In {7, 8}
            Insert(db.ConnectionString(), "SPR_VAL_OPR_INSERT", "@VO_ID", "@RESIDENT_ID", client, "@SPR_ID", spr, "@PS_ID", If(spr = 8, CObj(uk), DBNull.Value), "@PRIZ_138", "2", "@N_UVED", "1",
                   "@D_SPR", New Date(2026, 3, 5), "@D_PRED", New Date(2026, 3, 6), "@NPP", 1, "@DIRECTION", "1", "@KODOP", "10100", "@VALP", "840", "@SUMP", 10D,
                   "@D_ACCEPT", If(spr = 7, CObj(New Date(2026, 3, 7)), DBNull.Value), "@KOR", If(spr = 8, CObj("*"), DBNull.Value))
        Next
        ' An SPD of the UK: its PD as the 181-И PD card saves it.
        Insert(db.ConnectionString(), "SPR_CONFIRM_INSERT", "@PD_ID", "@RESIDENT_ID", client, "@PS_ID", uk, "@SPR_ID", 9, "@NPP", 1, "@KODD", "01_3",
               "@D_PRED", New Date(2026, 3, 10), "@D_DOC", New Date(2026, 3, 2), "@N_GTD", "10130010/020326/0000020", "@VALP", "840", "@SUMP", 20D,
               "@VALK", "840", "@SUMK", 20D, "@PRIZ_138", "2")
        Dim kinds As New List(Of String), atOpening = -1
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "svo_" & Guid.NewGuid().ToString("N"))
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmStreamPrintSPR_138I)(
                    Sub(f)
                        atOpening = f.gridSPR.Rows.Count ' no client chosen yet: no certificates
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(name)
                        f.chkSPR_First.Checked = True
                        Dim listed = Sub()
                                         f.BtnFilter.PerformClick()
                                         kinds.Add(String.Join(", ", f.gridSPR.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("SPR_TYPE").FormattedValue & " " & r.Cells("SPR_ID").FormattedValue)))
                                     End Sub
                        ' «Справки о подтверждающих документах», «Справки о валютных операциях», then both, which are printed.
                        For Each kind In {1, 2, 0}
                            f.cmbSPR_TYPE.SelectedIndex = kind
                            listed()
                        Next
                        ' Both kinds narrowed: «Дата справки с 07.03.2026», «Дата принятия Банком с 07.03.2026», the primary ones, the corrections.
                        f.tbD_SPR_BEG.Text = "07.03.2026" : listed()
                        f.tbD_SPR_BEG.Text = "" : f.tbD_ACCEPT_BEG.Text = "07.03.2026" : listed()
                        f.tbD_ACCEPT_BEG.Text = "" : f.chkSPR_Kor.Checked = False : listed()
                        f.chkSPR_Kor.Checked = True : f.chkSPR_First.Checked = False : listed()
                        f.chkSPR_First.Checked = True : f.BtnFilter.PerformClick()
                        f.gridSPR.ChooseAllRows(True)
                        f.ChkPrintToFile.Checked = True
                        f.tbPathToFile.Text = folder
                        f.chkCreateDirectory.Checked = False
                        f.RadiobtnPDF.Checked = True
                        f.btnPrint.PerformClick()
                        ' The listed certificates chosen again with «< все >» clients: printing asks for a client.
                        f.gridSPR.ChooseAllRows(True)
                        f.cmbResidents.SelectedIndex = 0
                        f.btnPrint.PerformClick()
                    End Sub)
                Run(main, "mnuStreamingPrintSPD_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Потоковая печать документов выполнена"))
                Assert.Contains("Выберите Клиента Банка", answers.Texts.Last())
            End Using
            Assert.Equal(0, atOpening)
            Assert.Equal({"СПД 9", "СВО 7, СВО 8", "СПД 9, СВО 7, СВО 8", "СПД 9", "СВО 7", "СПД 9, СВО 7", "СВО 8"}, kinds.ToArray())
            Assert.Equal({"SPD_7701000020_20260310_26030020_1000_0000_1_1_9.pdf", "SVO_7701000020_20260306_7.pdf", "SVO_7701000020_20260306_8.pdf"},
                         IO.Directory.GetFiles(folder).Select(Function(f) IO.Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.Ordinal).ToArray())
        Finally
            CloseMainWindow()
            If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        End Try
    End Sub
End Class

' Group 16 of notes/jobs.md: the electronic VBK loaded without the transaction mode («Загрузить» with Ctrl held,
' FrmXmlDoc_PsLoad.LoadOne(False)): the readers send XML_VBK_INSERT and each section's insert themselves.

<Collection("Database")>
Public Class Jobs16_VbkLoadTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ' 16.11/16.12 A contract's VBK (181-И) loaded section by section is listed as loaded now under its act, and
    ' «Просмотр ВБК и принятие» opens it with its resident, contract, registration record, third party, payment
    ' period, documents of subsections III.I and III.II and section V. The same VBK under another number, loaded with
    ' «Загрузить» (pre-loaded in one step), and the first show each their two payments (section II) and documents of
    ' section III with the columns the review reads, each shown when «Раздел II» / «Раздел III» is chosen, and in both
    ' «Сохранить» and «Принять контракт на обслуживание» go through (the acceptance opened on the review's opening and
    ' again on «Принять») without asking about a changed kind of contract; saved twice so, each is read again with its
    ' counterparty and registration record once.
    <Fact>
    Public Sub LoadVbkWithoutTransaction_IsListedAndReviewed()
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "vbkctrl_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim nPS = "2602" & New Random().Next(1000, 9999) & "/2222/0000/1/1"
        Dim file = IO.Path.Combine(folder, "VBK" & nPS.Replace("/", "_") & "_2222_0000.xml")
        Dim xml = <TRANSPORT verspo="АСВК">
                      <THEADER date="05/12/2026" time="10:15:00" regn="2222/0000"><RepType>vbk_ei7</RepType><Bank>ПАО «Банк»</Bank>
                          <Pasport><%= nPS %></Pasport><Date>02/02/2026</Date></THEADER>
                      <TBODY><R1>
                          <Resident>ООО «Экспорт»</Resident><RegNum>1027700000001</RegNum><RegDate>15/05/2010</RegDate><Inn>7701234567/770101001</Inn>
                          <Subject/><Rajon/><Gorod/><NPunkt/><Ulica/><Dom/><Korpus/><Ofis/><Pasport0/><Prk95/><PeriodPl>3</PeriodPl><KBPr1/><KBDate1/>
                          <Table1><Rec RecID="1"><D101>Siemens AG</D101><D102>ГЕРМАНИЯ</D102><D103>276</D103></Rec></Table1>
                          <Table2><Rec RecID="1"><D104>K-16</D104><D105>20/01/2026</D105><D106></D106><D107>978</D107><D108>1500.50</D108><D109>31/12/2026</D109></Rec></Table2>
                          <Table3><Rec RecID="1"><D110>1</D110><D111>2222/0000</D111><D112/><D113>01/12/2026</D113><D114>6.1.1</D114></Rec></Table3>
                          <Table4/><Razdel8/><Razdel9><Rec RecID="1"><D120>ООО «Плательщик»</D120><D121>7709876543</D121><D122>643</D122></Rec></Razdel9></R1><R2><Table6>
                              <Rec RecID="1" regn0="2222/0000" date="10/02/2026" fixpl="0"><D201>1</D201><D202>10/02/2026</D202><D203>1</D203><F203>1/643</F203><D204>10100</D204><F204/>
                              <D205>978</D205><D206>700.00</D206><D207>978</D207><D208>700.00</D208><D209/><D210>276</D210><D211/><D212>276</D212><F212>Commerzbank AG</F212>
                              <F213>COBADEFF</F213><F214>DE89370400440532013000</F214><D213>1</D213><D214>978</D214><D298/></Rec>
                              <Rec RecID="2" regn0="2222/0000" date="20/02/2026"><D201>2</D201><D202>20/02/2026</D202><D203>1</D203><F203/><D204>10100</D204><F204/>
                              <D205>978</D205><D206>800.50</D206><D207>978</D207><D208>800.50</D208><D209/><D210>276</D210><D211/><D212/><F212/><F213/><F214/><D213/><D214/><D298/></Rec></Table6></R2>
                          <R3><Table7><Rec RecID="1" regn0="2222/0000" date="10/03/2026"><D301>1</D301><D302>ДТ-1</D302><D303>01/03/2026</D303><D304>01_3</D304><D305>978</D305>
                              <D306>100.00</D306><D307/><D308/><D309/><D310/><D311/><D312/><D398/></Rec>
                              <Rec RecID="2" regn0="2222/0000" date="10/03/2026"><D301>2</D301><D302>ДТ-3</D302><D303>05/03/2026</D303><D304>01_3</D304><F304>1/643</F304><D305>978</D305>
                              <D306>150.00</D306><D307/><D308/><D309/><D310/><D311/><D312/><D398/><PR_265FZ>01</PR_265FZ><SUM1_265FZ>150.00</SUM1_265FZ><SUM1_N_265FZ>0</SUM1_N_265FZ></Rec></Table7>
                              <Table71><Rec RecID="1" regn0="2222/0000" date="10/03/2026"><D341>2</D341><D342>ДТ-2</D342><D343>02/03/2026</D343><D344>01_3</D344><D345>978</D345>
                              <D346>200.00</D346><D347/><D348/><D349/><D350/><D351/><D352/><D397/><PR_265FZ>02</PR_265FZ><SUM2_265FZ>200.00</SUM2_265FZ><SUM2_N_265FZ>0</SUM2_N_265FZ></Rec></Table71></R3><R4><Table8/><Table9/></R4>
                          <R5><Table10><Rec RecID="1" regn0="2222/0000" date="01/12/2026"><D501>01/12/2026</D501><D502>978</D502><D503>300.00</D503><D504/><D505/><D506/><D507/><D508/><D509>1200.50</D509></Rec></Table10></R5></TBODY>
                  </TRANSPORT>
        IO.File.WriteAllText(file, "<?xml version=""1.0"" encoding=""windows-1251""?>" & vbCrLf & xml.ToString(), Text.Encoding.GetEncoding(1251))
        Dim nPS2 = "2602" & New Random().Next(1000, 9999) & "/2222/0000/1/1"
        Dim file2 = IO.Path.Combine(folder, "VBK" & nPS2.Replace("/", "_") & "_2222_0000.xml")
        IO.File.WriteAllText(file2, "<?xml version=""1.0"" encoding=""windows-1251""?>" & vbCrLf & xml.ToString().Replace(nPS, nPS2), Text.Encoding.GetEncoding(1251))
        ' An earlier VBK pre-loaded, so the list does not open the loading dialog itself.
        Insert(db.ConnectionString(), "XML_VBK_LOAD_VBK_CONTRACT_181_R4_R3_R2_R1_EI", "@XML_VBK_ID", "@XML_VBK", xml.ToString().Replace(nPS, "26020003/2222/0000/1/1"),
               "@FILENAME", "VBK26020003_2222_0000_1_1.xml", "@FILESIZE", 1)
        Dim listed As DataGridViewRow = Nothing, loaded As Object = Nothing
        Dim seen As New List(Of String), sections As New List(Of String), saved As New List(Of String), shown As New List(Of String)
        Dim loadings = 0, reviews = 0, acceptances = 0, ids As New List(Of Integer)
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmXmlDoc_PsLoad)(
                    Sub(f)
                        loadings += 1
                        f.fileDialog.FileName = If(loadings = 1, file, file2)
                        Run(f, "FillVBK")
                        ' «Загрузить» with Ctrl held: bLoad_Click calls LoadOne with the transaction mode off; the second file
                        ' with «Загрузить» alone.
                        If loadings = 1 Then Run(f, "LoadOne", False) Else Run(f, "bLoad_Click")
                    End Sub)
                answers.Answer(Of FrmXmlDoc_ListView)(
                    Sub(f)
                        Run(f, "bAdd_Click")
                        Run(f, "bAdd_Click")
                        listed = f.gridVBK.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("PASPORT").Value) = nPS)
                        loaded = listed.Cells("DATE_LOAD").Value
                        seen.AddRange({"ACT", "O_CLOSE", "REG_NUM"}.Select(Function(c) listed.Cells(c).Value.ToString()))
                        For Each n In {nPS, nPS2}
                            f.gridVBK.SetCurrentRow(f.gridVBK.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("PASPORT").Value) = n).Index)
                            ids.Add(CInt(f.gridVBK.CurrentRow.Cells("XML_VBK_ID").Value))
                            Run(f, "bAccept_Click")
                        Next
                    End Sub)
                ' The review starts the acceptance itself; the acceptance is counted and left unanswered, the review read and ended.
                answers.Answer(Of FrmXmlDoc_Move)(Sub(m) acceptances += 1)
                answers.Answer(Of FrmXmlDoc_UKContract)(
                    Sub(f)
                        reviews += 1
                        Dim first = Function(g As DataGridView, c As String) If(g.RowCount = 0, "", Convert.ToString(g.Item(c, 0).Value))
                        If reviews = 1 Then
                            seen.AddRange({f.tbRegNum.Text, f.tbInn.Text, f.tbKpp.Text, f.tbD104.Text, first(f.gvPS_PEREVOD, "D114"), f.tbPeriodPl.Text,
                                          first(f.gvThirdParty, "XML_VBK_PS_THIRD_PARTY_NAME"), first(f.gvPD_III_I, "D302"),
                                          first(f.gvPD_III_II, "D342"), first(f.gvSALDO, "D503")})
                        End If
                        ' Each payment and document of section III with the columns the review reads.
                        For Each list In {Tuple.Create(f.gvOPLATA, "D206 F203 F212 F213 F214 D213 D214"), Tuple.Create(f.gvPD_III_I, "D302 F304 SPR_CONFIRM1_PR_265FZ SPR_CONFIRM1_SUM1_265FZ SPR_CONFIRM1_SUM1_N_265FZ"),
                                          Tuple.Create(f.gvPD_III_II, "D342 SPR_CONFIRM2_PR_265FZ SPR_CONFIRM2_SUM2_265FZ SPR_CONFIRM2_SUM2_N_265FZ")}
                            For Each r In list.Item1.Rows.Cast(Of DataGridViewRow)
                                sections.Add(String.Join(" ", list.Item2.Split(" "c).Select(Function(c) Convert.ToString(r.Cells(c).Value))))
                            Next
                        Next
                        ' The counterparties' editor numbers a new one after the greatest of their ids.
                        Assert.All(f.gvIN_PART.Rows.Cast(Of DataGridViewRow), Sub(r) Integer.Parse(r.Cells("XML_VBK_IN_PART_ID").Value.ToString()))
                        ' The acceptance the review opened with is answered first, as the user ends it before going on.
                        Dim until = Now.AddSeconds(20)
                        Do While Application.OpenForms.OfType(Of FrmXmlDoc_Move)().Any(Function(m) m.Visible) AndAlso Now < until
                            Application.DoEvents()
                            Threading.Thread.Sleep(10)
                        Loop
                        Run(f, "bSave_Click")
                        Run(f, "bAccept_Click")
                        ' «Раздел II» and «Раздел III» chosen in «Укажите раздел для просмотра» show the payments' and the PD's tabs.
                        For Each section In {"ВБК. Раздел II.", "ВБК. Раздел III."}
                            f.cbR12345.SelectedIndex = f.cbR12345.FindString(section)
                            shown.Add(f.tabs.SelectedTab.Text)
                        Next
                        f.DialogResult = DialogResult.Cancel
                    End Sub)
                Run(main, "mnuAcceptUKLoad_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Предварительная загрузка ВБК успешно выполнена."))
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("Ошибка"))
                Assert.True(2 = answers.Texts.Where(Function(t) t.Contains("Информация успешно сохранена.")).Count(), String.Join(" | ", answers.Texts))
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("Код вида контракта был изменен"))
                Assert.Equal(4, acceptances)
            End Using
            ' Each VBK read again as the list opens its review.
            For Each id In ids
                Using again As New FrmXmlDoc_UKContract(id)
                    saved.Add(again.gvIN_PART.RowCount & " " & again.gvPS_PEREVOD.RowCount)
                End Using
            Next
        Finally
            CloseMainWindow()
            IO.Directory.Delete(folder, True)
        End Try
        Assert.Equal(Now.Date, CDate(loaded).Date)
        Assert.Equal({"181-И", "6.1.1", "1027700000001", "1027700000001", "7701234567", "770101001", "K-16", "6.1.1", "3", "ООО «Плательщик»", "ДТ-1", "ДТ-2", "300.00"}, seen.ToArray())
        Dim reviewed = {"700.00 1/643 Commerzbank AG COBADEFF DE89370400440532013000 1 978", "800.50      ",
                        "ДТ-1    ", "ДТ-3 1/643 01 150.00 0", "ДТ-2 02 200.00 0"}
        Assert.Equal(reviewed.Concat(reviewed).ToArray(), sections.ToArray())
        Assert.Equal({"1 1", "1 1"}, saved.ToArray())
        Dim pages = {"Сведения о платежах", "III.I. Сведения о подтверждающих документах"}
        Assert.Equal(pages.Concat(pages).ToArray(), shown.ToArray())
    End Sub

    ' 16.11/16.12 A credit agreement's VBK (vbk_kr6) loaded section by section, and one pre-loaded: «Просмотр ВБК и
    ' принятие» opens each with its resident, agreement with its repayment term code, tranche, registration record and
    ' documents (XML_VBK_CREDIT_SELECT answered from its stored rows: the pre-load keeps the lists of the sections its
    ' name lists), the payments of the one loaded section by section with their non-resident bank, SWIFT and account,
    ' and «Раздел II» chosen shows the payments' tab; «Принять договор на обслуживание» (the acceptance opened on the
    ' review's opening ended first) goes on to the acceptance, whose «Принять» makes each a UK of the resident with its
    ' registration record and this bank's.
    <Fact>
    Public Sub LoadCreditVbkWithoutTransaction_IsReviewed()
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "vbkcred_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim nPS = "2602" & New Random().Next(1000, 9999) & "/2222/0000/5/1"
        Dim file = IO.Path.Combine(folder, "VBK" & nPS.Replace("/", "_") & "_2222_0000.xml")
        Dim xml = <TRANSPORT verspo="АСВК">
                      <THEADER date="05/12/2026" time="10:15:00" regn="2222/0000"><RepType>vbk_kr6</RepType><Bank>ПАО «Банк»</Bank>
                          <Pasport><%= nPS %></Pasport><Date>02/02/2026</Date></THEADER>
                      <TBODY><R1>
                          <Resident>ООО «Заёмщик»</Resident><RegNum>1027700000002</RegNum><RegDate>15/05/2010</RegDate><Inn>7701234568/770101001</Inn>
                          <Subject/><Rajon/><Gorod/><NPunkt/><Ulica/><Dom/><Korpus/><Ofis/><Pasport0/><KBPr1/><KBDate1/><GR11/><GR12/><Invest/><Sum/>
                          <Table1><Rec RecID="1"><D101>Kredit GmbH</D101><D102>ГЕРМАНИЯ</D102><D103>276</D103></Rec></Table1>
                          <Table2><Rec RecID="1"><D104>KR-16</D104><D105>20/01/2026</D105><D106></D106><D107>978</D107><D108>90000.00</D108><D109>31/12/2028</D109><D110>5000.00</D110><D111/><D112>5</D112></Rec></Table2>
                          <Table3><Rec RecID="1"><D113>1</D113><D114>978</D114><D115>45000.00</D115><D116>5</D116><D117>01/03/2026</D117></Rec></Table3>
                          <Table4><Rec RecID="1"><D119>2222/0000</D119><D120/><D121>01/12/2026</D121><D122>6.1.1</D122></Rec></Table4>
                          <Table5/><Table6/><Table7/><Table8/><Table9/><Razdel8/></R1>
                          <R2><Table10><Rec RecID="1" regn0="2222/0000" date="10/03/2026"><D201>1</D201><D202>10/03/2026</D202><D203>1</D203><F203/><D204>21100</D204>
                              <D205>978</D205><D206>45000.00</D206><D207>978</D207><D208>45000.00</D208><D209>276</D209><D210/><D211>276</D211><F211>Commerzbank AG</F211>
                              <F212>COBADEFF</F212><F213>DE89370400440532013000</F213><D213/><D214/><D298/></Rec>
                              <Rec RecID="2" regn0="2222/0000" date="20/03/2026"><D201>2</D201><D202>20/03/2026</D202><D203>2</D203><F203/><D204>21200</D204>
                              <D205>978</D205><D206>500.00</D206><D207>978</D207><D208>500.00</D208><D209>276</D209><D210/><D211/><F211/><F212/><F213/><D213/><D214/><D298/></Rec></Table10></R2>
                          <R3><Table11><Rec RecID="1" regn0="2222/0000" date="10/03/2026"><D301>1</D301><D302>ПД-1</D302><D303>10/03/2026</D303><D304>03_3</D304><F304/>
                              <D305>978</D305><D306>45000.00</D306><D307>978</D307><D308>45000.00</D308><D309/><D398/></Rec>
                              <Rec RecID="2" regn0="2222/0000" date="20/03/2026"><D301>2</D301><D302>ПД-2</D302><D303>20/03/2026</D303><D304>03_3</D304><F304/>
                              <D305>978</D305><D306>500.00</D306><D307>978</D307><D308>500.00</D308><D309/><D398/></Rec></Table11></R3><R4><Table12/></R4></TBODY>
                  </TRANSPORT>
        IO.File.WriteAllText(file, "<?xml version=""1.0"" encoding=""windows-1251""?>" & vbCrLf & xml.ToString(), Text.Encoding.GetEncoding(1251))
        ' An earlier VBK pre-loaded, so the list does not open the loading dialog itself.
        Insert(db.ConnectionString(), "XML_VBK_LOAD_VBK_CREDIT_181_R4_R3_R1_KR", "@XML_VBK_ID", "@XML_VBK", xml.ToString().Replace(nPS, "26020004/2222/0000/5/1"),
               "@FILENAME", "VBK26020004_2222_0000_5_1.xml", "@FILESIZE", 1)
        Dim seen As New List(Of String), accepting = False
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmXmlDoc_PsLoad)(
                    Sub(f)
                        f.fileDialog.FileName = file
                        Run(f, "FillVBK")
                        Run(f, "LoadOne", False)
                    End Sub)
                answers.Answer(Of FrmXmlDoc_ListView)(
                    Sub(f)
                        Run(f, "bAdd_Click")
                        ' The VBK loaded section by section, then the one pre-loaded.
                        For Each n In {nPS, "26020004/2222/0000/5/1"}
                            f.gridVBK.SetCurrentRow(f.gridVBK.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("PASPORT").Value) = n).Index)
                            Run(f, "bAccept_Click")
                        Next
                    End Sub)
                ' The acceptance the review opened with is left unanswered; the one «Принять договор на обслуживание» opens
                ' is accepted.
                answers.Answer(Of FrmXmlDoc_Move)(
                    Sub(m)
                        If Not accepting Then Return
                        accepting = False
                        Run(m, "bLoad_Click")
                    End Sub)
                answers.Answer(Of FrmXmlDoc_UKCredit)(
                    Sub(f)
                        seen.AddRange({f.tbResident.Text, f.tbInn.Text, f.tbD104.Text, f.tbD108.Text, f.tbD110.Text, f.cbD112.Text})
                        For Each list In {Tuple.Create(f.gvTRANSH, "D114 D115"), Tuple.Create(f.gvPS_PEREVOD, "D119 D121 D122"), Tuple.Create(f.gvSPR_CONFIRM, "D302 D308"),
                                          Tuple.Create(f.gvOPLATA, "D206 D211 F211 F212 F213")}
                            For Each r In list.Item1.Rows.Cast(Of DataGridViewRow)
                                seen.Add(String.Join(" ", list.Item2.Split(" "c).Select(Function(c) Convert.ToString(r.Cells(c).Value))))
                            Next
                        Next
                        f.cbR12345.SelectedIndex = f.cbR12345.FindString("ВБК. Раздел II.")
                        seen.Add(f.tabs.SelectedTab.Text)
                        ' The tranches' editor numbers a new one after the greatest of their ids.
                        Assert.All(f.gvTRANSH.Rows.Cast(Of DataGridViewRow), Sub(r) Integer.Parse(r.Cells("XML_VBK_TRANSH_ID").Value.ToString()))
                        Dim until = Now.AddSeconds(20)
                        Do While Application.OpenForms.OfType(Of FrmXmlDoc_Move)().Any(Function(m) m.Visible) AndAlso Now < until
                            Application.DoEvents()
                            Threading.Thread.Sleep(10)
                        Loop
                        accepting = True
                        Run(f, "bAccept_Click")
                    End Sub)
                Run(main, "mnuAcceptUKLoad_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Предварительная загрузка ВБК успешно выполнена."))
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("Ошибка") OrElse t.Contains("Exception") OrElse t.Contains("Не указан"))
                Assert.True(2 = answers.Texts.Where(Function(t) t.Contains("Кредитный договор успешно принят на обслуживание.")).Count(), String.Join(" | ", answers.Texts))
            End Using
            Dim client = Rows(db.ConnectionString(), "RESIDENTS_SELECT").Rows.Cast(Of DataRow).Single(Function(r) CStr(r("NAMER")) = "ООО «Заёмщик»")
            For Each uk In Rows(db.ConnectionString(), "UK_SELECT", "@RESIDENT_ID", client("RESIDENT_ID")).Rows.Cast(Of DataRow)
                Dim records = Rows(db.ConnectionString(), "PS_PEREVOD_SELECT", "@RESIDENT_ID", client("RESIDENT_ID"), "@PS_ID", uk("PS_ID")).Rows.Cast(Of DataRow).ToList()
                seen.Add(CStr(uk("N_PS")) & " " & String.Join(" ", records.Select(Function(r) Convert.ToString(r("REGNB")) & " " & Convert.ToString(r("O_CLOSE")))))
            Next
        Finally
            CloseMainWindow()
            IO.Directory.Delete(folder, True)
        End Try
        Dim regn = BCCAS.Current.Bank.REGNB
        Assert.Equal({"ООО «Заёмщик»", "7701234568", "KR-16", "90000.00", "5000.00", "5", "978 45000.00", "2222/0000 01/12/2026 6.1.1", "ПД-1 45000.00", "ПД-2 500.00",
                      "45000.00 276 Commerzbank AG COBADEFF DE89370400440532013000", "500.00    ", "Сведения о платежах",
                      "ООО «Заёмщик»", "7701234568", "KR-16", "90000.00", "5000.00", "5", "978 45000.00", "2222/0000 01/12/2026 6.1.1", "ПД-1 45000.00", "ПД-2 500.00",
                      "Сведения о платежах", nPS & " 2222/0000 6.1.1 " & regn & " ", "26020004/2222/0000/5/1 2222/0000 6.1.1 " & regn & " "}, seen.ToArray())
    End Sub
End Class

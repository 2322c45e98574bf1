' Group 16 of notes/jobs.md: the Service menu's re-registration, e-copy storage and acceptance of UK for servicing
' (VBK requests and VBK loaded from the Bank of Russia), through the main window's own menu handlers.

<Collection("Database")>
Public Class Jobs16_AcceptUkTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    Private Function NewClient(prefix As String) As Tuple(Of Integer, String)
        Dim name = "ООО «" & prefix & " " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Return Tuple.Create(Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@NAMER_FOR_LIST", name, "@TYPE", "U"), name)
    End Function

    ''' <summary>The client's contracts К-(client)-1 (export, or of the kind given) and К-(client)-2 (export), a UK
    ''' registered on each (its number of its contract's kind): the two UK.</summary>
    Friend Shared Function TwoContractsWithUk(connection As String, client As Integer, name As String, Optional kind As String = "1") As Integer()
        Return {1, 2}.Select(Function(n) Insert(connection, "UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@NAMER", name, "@N_PS", "2603000" & n & "/1481/0000/" & If(n = 1, kind, "1") & "/" & client,
                                                "@D_PS", New Date(2026, 3, 2), "@PRIZ_138", "2", "@DOG_NPP", 1, "@DOG_ID",
                                                Insert(connection, "DOGOVOR_INSERT", "@DOG_ID", "@RESIDENT_ID", client, "@DOG_NPP", 1, "@VID_KONTR", If(n = 1, kind, "1"),
                                                       "@N_KONTR", "К-" & client & "-" & n, "@D_KONTR", New Date(2026, 1, 10)))).ToArray()
    End Function

    ''' <summary>A payment under the first UK and a PD under the second, as their cards save them, and an e-copy of each as
    ''' the e-copy card types it (TYPE_DOC OPLATA with OPL_ID only, SPR_CONFIRM with PD_ID only), kept as stored(i) says:
    ''' the two copies.</summary>
    Friend Shared Function DocumentCopies(connection As String, client As Integer, uk As Integer(), stored As Func(Of Integer, Object())) As Integer()
        Dim payment = Insert(connection, "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client, "@PS_ID", uk(0), "@NPP", 1, "@DIRECTION", 1, "@KODOP", "11100", "@VALP", "840",
                             "@SUMP", 50D, "@D_PLAT", New Date(2026, 3, 4), "@N_PLAT", "ПП-" & client, "@D_REFER", New Date(2026, 3, 4), "@N_REFER", "REF-" & client, "@PRIZ_138", "2")
        Dim pd = Insert(connection, "SPR_CONFIRM_INSERT", "@PD_ID", "@RESIDENT_ID", client, "@PS_ID", uk(1), "@SPR_ID", 1, "@NPP", 1, "@KODD", "01_3", "@D_PRED", New Date(2026, 3, 5),
                        "@D_DOC", New Date(2026, 3, 3), "@N_GTD", "10130010/030326/" & client, "@VALP", "840", "@SUMP", 70D, "@DOG_ID", DBNull.Value, "@DOG_NPP", DBNull.Value, "@PRIZ_138", "2")
        Return {Tuple.Create("OPLATA", "@OPL_ID", payment), Tuple.Create("SPR_CONFIRM", "@PD_ID", pd)}.Select(
            Function(d, i) Insert(connection, "GRAFIC_FILES_INSERT", "@FILES_ID", New Object() {"@RESIDENT_ID", client, "@TYPE_DOC", d.Item1, d.Item2, d.Item3}.Concat(stored(i)).ToArray())).ToArray()
    End Function

    ' 16.2 Mass change of UK information, prolongation (7.9): the chosen UK of the client gets the new end date and a
    ' change record keeping the former one; the other UK is left as it was; the protocol lists the one changed.
    <Fact>
    Public Sub MassChange_ProlongsTheChosenUkAndRecordsTheChange()
        Dim client = NewClient("Пролонгация")
        Dim uk = Function(n As String) Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", client.Item1, "@NAMER", client.Item2, "@N_PS", n,
                                              "@D_PS", New Date(2026, 2, 1), "@D_END", New Date(2026, 12, 31), "@PRIZ_138", "2")
        Dim chosen = uk("26020021/1481/0000/2/1")
        Dim kept = uk("26020022/1481/0000/2/1")
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "pereof_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim protocols = gPathProtokol
        Dim main = MainWindow()
        Try
            gPathProtokol = folder
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmPereofAllPS)(
                    Sub(f)
                        f.rbPEREOF_OSN_p8_8.Checked = True
                        f.tbD_PS_MOD.Text = Format(gBaseDate, "dd.MM.yyyy")
                        f.tbD_END_NEW.Text = "31.12.2027"
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(client.Item2)
                        f.gridPS.ChooseRow(f.gridPS.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PS_ID").Value) = chosen).Index, True)
                        f.rbNotChange.Checked = True
                        ' «Да» to both questions before the change; «Просмотреть протокол?» comes after the button is
                        ' turned off, and is answered «Нет».
                        AddHandler f.btnPereof.EnabledChanged, Sub() answers.Yes = False
                        Run(f, "btnPereof_Click")
                    End Sub)
                Run(main, "mnuMassPereof_Click")
                Assert.True(answers.Texts.Any(Function(t) t.Contains("Внесены изменения в 1 из 1 УК.")), String.Join(" | ", answers.Texts))
            End Using
            Dim info = Function(id As Integer)
                           Dim sets As New DataSet
                           Using con As New SqlClient.SqlConnection(db.ConnectionString())
                               Dim cmd As New SqlClient.SqlCommand("UK_INFO_SELECT_BY_ID", con) With {.CommandType = CommandType.StoredProcedure}
                               cmd.Parameters.AddWithValue("@BANK_ID", 1) : cmd.Parameters.AddWithValue("@RESIDENT_ID", client.Item1) : cmd.Parameters.AddWithValue("@PS_ID", id)
                               Call New SqlClient.SqlDataAdapter(cmd).Fill(sets)
                           End Using
                           Return sets
                       End Function
            Dim changed = info(chosen)
            Assert.Equal(New Date(2027, 12, 31), CDate(changed.Tables(0).Rows(0)("D_END")))
            Dim change = changed.Tables(3).Rows.Cast(Of DataRow).Single()
            Assert.Equal("2", change("PRIZ_PEREOF").ToString())
            Assert.Equal(gBaseDate.Date, CDate(change("D_PS_MOD")).Date)
            Assert.Equal(New Date(2026, 12, 31), CDate(change("D_END_PREV")))
            Assert.Equal(New Date(2026, 12, 31), CDate(info(kept).Tables(0).Rows(0)("D_END")))
            Assert.Empty(info(kept).Tables(3).Rows)
            Dim protocol = IO.File.ReadAllText(IO.Directory.GetFiles(folder, "Протокол массового внесения изменений от *.txt").Single(), Text.Encoding.Default)
            Assert.Contains("26020021/1481/0000/2/1", protocol)
            Assert.DoesNotContain("26020022/1481/0000/2/1", protocol)
        Finally
            CloseMainWindow()
            gPathProtokol = protocols
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    ' 16.3 Mass deregistration with «XML-файлы ВБК»: the final VBK of the UK closed (its counterparty and registration
    ' record as the UK's editors keep them) is written to the XML folder, its registration record ended on the given
    ' date and basis. (Without a counterparty the program's builder refuses the VBK: «Ошибка при формировании
    ' электронного сообщения».)
    <Fact>
    Public Sub MassDeregistration_WritesTheFinalVbkXml()
        Dim client = NewClient("ВБК")
        Dim chosen = Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", client.Item1, "@NAMER", client.Item2, "@N_PS", "16030003/1481/0000/2/1",
                            "@D_PS", New Date(2026, 2, 1), "@PRIZ_138", "2")
        Insert(db.ConnectionString(), "IN_PART_INSERT", "@PARTNER_ID", "@RESIDENT_ID", client.Item1, "@NAMEP", "Siemens AG", "@KODS", "276")
        Insert(db.ConnectionString(), "PS_PEREVOD_INSERT", "@PEREVOD_ID", "@RESIDENT_ID", client.Item1, "@PS_ID", chosen, "@NPP", 1, "@REGNB", "1481/0000",
               "@D_OFORM_PEREVOD", New Date(2026, 2, 1))
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "closexml_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim protocols = gPathProtokol
        Dim main = MainWindow()
        Try
            gPathProtokol = folder
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmCloseAllPS)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(client.Item2)
                        Run(f, "btnSelect_Click")
                        f.gridPS.ChooseRow(f.gridPS.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PS_ID").Value) = chosen).Index, True)
                        f.cmbO_CLOSE.Text = "6.1.1"
                        f.tbD_CLOSE.Text = Format(gBaseDate, "dd.MM.yyyy")
                        f.chkXML_VBK.Checked = True
                        f.tbPathToXML.Text = folder
                        AddHandler f.btnPrint.EnabledChanged, Sub() answers.Yes = False
                        Run(f, "btnPrint_Click")
                    End Sub)
                Run(main, "mnuMassClose_Click")
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("Ошибка при формировании электронного сообщения."))
            End Using
            Dim vbk = IO.File.ReadAllText(IO.Directory.GetFiles(folder, "VBK16030003_1481_0000_2_1_*.xml").Single())
            Assert.Contains("<Pasport>16030003/1481/0000/2/1</Pasport>", vbk)
            Assert.Contains("<D101>Siemens AG</D101>", vbk)
            Assert.Contains("<D111>1481/0000</D111>", vbk)
            Assert.Contains("<D113>" & Format(gBaseDate, "dd/MM/yyyy").Replace(".", "/") & "</D113>", vbk)
            Assert.Contains("<D114>6.1.1</D114>", vbk)
        Finally
            CloseMainWindow()
            gPathProtokol = protocols
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    ' 16.8 Mass change of the e-copy storage method: the chosen copy kept as a path is moved into the database (its
    ' file's bytes under its name), the other stays a path, and the protocol reports the one done. The copies typed under
    ' the UK of each of the client's two contracts, and for a payment under the first UK and a PD under the second: each
    ' contract (UK «< все >») lists its UK's copy and its document's only.
    <Fact>
    Public Sub ChangeStorageMethod_MovesTheChosenCopyIntoTheDatabase()
        Dim client = NewClient("Копии")
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "ecd_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim files = {"устав.txt", "договор.txt", "платёж.txt", "дт.txt"}.Select(Function(n) IO.Path.Combine(folder, n)).ToArray()
        For Each f In files
            IO.File.WriteAllText(f, IO.Path.GetFileNameWithoutExtension(f))
        Next
        Dim uk = TwoContractsWithUk(db.ConnectionString(), client.Item1, client.Item2)
        Dim copies = files.Take(2).Select(Function(f, i) Insert(db.ConnectionString(), "GRAFIC_FILES_INSERT", "@FILES_ID", "@RESIDENT_ID", client.Item1, "@TYPE_DOC", "PS", "@PS_ID", uk(i),
                                                        "@TYPE_SAVE", 1, "@PATH", f, "@NAME_FILE", DBNull.Value, "@EXTENSION", "TXT", "@NAME_DOC", "Устав")).ToArray()
        Dim documents = DocumentCopies(db.ConnectionString(), client.Item1, uk, Function(i) {"@TYPE_SAVE", 1, "@PATH", files(2 + i), "@NAME_FILE", DBNull.Value, "@EXTENSION", "TXT", "@NAME_DOC", "Платёж"})
        Dim protocols = gPathProtokol
        Dim main = MainWindow()
        Try
            gPathProtokol = folder
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmChangeTypeSaveGraficFiles)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(client.Item2)
                        Run(f, "BtnFilter_Click")
                        Assert.Equal(4, DirectCast(f.GridPrintDoc.DataSource, DataSet).Tables(0).Rows.Count)
                        f.cmbDOGOVOR.SelectedIndex = f.cmbDOGOVOR.FindString("Контракт № К-" & client.Item1 & "-2 ")
                        Run(f, "BtnFilter_Click")
                        Assert.Equal({copies(1), documents(1)}, DirectCast(f.GridPrintDoc.DataSource, DataSet).Tables(0).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("FILES_ID"))))
                        f.cmbDOGOVOR.SelectedIndex = f.cmbDOGOVOR.FindString("Контракт № К-" & client.Item1 & "-1 ")
                        Run(f, "BtnFilter_Click")
                        Dim grid = DirectCast(f.GridPrintDoc.DataSource, DataSet).Tables(0)
                        Assert.Equal({copies(0), documents(0)}, grid.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("FILES_ID"))))
                        f.GridPrintDoc.Item(0, 3) = True
                        ' A protocol folder that cannot be made (under a file) stops the run before any copy is changed.
                        gPathProtokol = IO.Path.Combine(files(0), "протоколы")
                        Run(f, "btnPrint_Click")
                        Assert.Equal("1", Rows(db.ConnectionString(), "GRAFIC_FILES_SELECT_BY_ID", "@RESIDENT_ID", client.Item1, "@FILES_ID", copies(0)).Rows(0)("TYPE_SAVE").ToString())
                        gPathProtokol = folder
                        Run(f, "btnPrint_Click")
                    End Sub)
                Run(main, "mnuChangeTypeSaveGraficFiles_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Выбрано 1 электронных копий документов"))
            End Using
            Dim copy = Function(id As Integer) Rows(db.ConnectionString(), "GRAFIC_FILES_SELECT_BY_ID", "@RESIDENT_ID", client.Item1, "@FILES_ID", id).Rows(0)
            Assert.Equal("2", copy(copies(0))("TYPE_SAVE").ToString())
            Assert.Equal("устав.txt", copy(copies(0))("NAME_FILE"))
            Assert.Equal(IO.File.ReadAllBytes(files(0)), DirectCast(copy(copies(0))("PIC"), Byte()))
            Assert.Equal("1", copy(copies(1))("TYPE_SAVE").ToString())
            Dim protocol = IO.File.ReadAllText(IO.Directory.GetFiles(folder, "Протокол_изменения_способа_хранения_ЭКД_*.txt").Single(), Text.Encoding.Default)
            Assert.Contains("выполнено", protocol)
            Assert.Contains("       1 - успешно изменён способ хранения", protocol)
        Finally
            CloseMainWindow()
            gPathProtokol = protocols
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    ' 16.9 Request of a VBK from the Bank of Russia: the fields filled from the client's VBK XML, with the bank's
    ' operator, make a request file in the request folder naming the UK, its counterparty and its deregistration;
    ' «Архивные файлы» lists that request and packs it, chosen, into an archive in the archive folder.
    <Fact>
    Public Sub VbkRequest_FilledFromTheClientsVbkIsWrittenToTheRequestFolder()
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "vbkreq_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim vbk = IO.Path.Combine(folder, "VBK26020001_2222_0000_1_1.xml")
        IO.File.WriteAllText(vbk,
            <TRANSPORT>
                <THEADER><Pasport>26020001/2222/0000/1/1</Pasport><Date>02/02/2026</Date></THEADER>
                <TBODY><R1>
                    <RegNum>1027700000001</RegNum><RegDate>15/05/2010</RegDate><Inn>7701234567/770101001</Inn>
                    <Table1><Rec><D101>Siemens AG</D101><D102>ГЕРМАНИЯ</D102><D103>276</D103></Rec></Table1>
                    <Table2><Rec><D104>K-16</D104><D105>20/01/2026</D105><D107>978</D107><D108>1500.50</D108><D109>31/12/2026</D109></Rec></Table2>
                    <Table3><Rec><D111>2222/0000</D111><D113>01/12/2026</D113><D114>6.1.1</D114></Rec></Table3>
                    <Razdel8/>
                </R1></TBODY>
            </TRANSPORT>.ToString())
        Dim requests = {gPathToVBKRequest, gPathToVBKRequest_KA, gPathToVBKRequest_ARJ}
        Dim main = MainWindow()
        Try
            ' A remembered request folder that is gone leaves the archive list empty.
            gPathToVBKRequest_KA = IO.Path.Combine(folder, "gone")
            Using a As New FrmVBKRequestArch
                Assert.Equal(0, a.gridZAPROS.RowCount)
            End Using
            gPathToVBKRequest = folder : gPathToVBKRequest_KA = folder : gPathToVBKRequest_ARJ = folder
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmVBKRequest)(
                    Sub(f)
                        Run(f, "FillFieldsFromXml", vbk)
                        f.cmbFIOUpolnomB.Text = "Иванова А. А."
                        f.tbTelefon.Text = "495 000-00-00"
                        f.tbEMail.Text = "vk@bank.example"
                        ' A two-character OGRN is incomplete: no request is made.
                        Dim ogrn = f.tbOGRN1.Text
                        f.tbOGRN1.Text = "10"
                        Run(f, "btnMakeRequest_Click")
                        Assert.Contains(answers.Texts, Function(t) t.Contains("ОГРН Резидента указан не полностью"))
                        f.tbOGRN1.Text = ogrn
                        Run(f, "btnMakeRequest_Click")
                        Run(f, "btnMakeArch_Click")
                    End Sub)
                answers.Answer(Of FrmVBKRequestArch)(
                    Sub(a)
                        Assert.Equal({"26020001/2222/0000/1/1"}, DirectCast(GetType(FrmVBKRequestArch).GetField("DT_Files", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(a), DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("N_PS")).ToArray())
                        a.gridZAPROS.ChooseAllRows(True)
                        Run(a, "btnArch_Click")
                    End Sub)
                Run(main, "mnuAcceptUKRequest_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Данные запроса заполнены."))
                Assert.Contains(answers.Texts, Function(t) t.Contains("сформирован файл запроса"))
            End Using
            Dim request = XDocument.Load(IO.Directory.GetFiles(folder, "UKVBK26020001_2222_0000_1_1_*.xml").Single()).Root
            Dim archive = IO.Directory.GetFiles(folder).Single(Function(f) IO.Path.GetExtension(f).ToUpper() = ".ARJ")
            Assert.Contains("UKVBK26020001_2222_0000_1_1_", ArjListing(archive))
            Assert.Equal("26020001/2222/0000/1/1", request.Element("Pasport").Value)
            Assert.Equal("7701234567/770101001", request.Element("Inn0").Value)
            Assert.Equal("Siemens AG", request.Element("Table1").Element("Rec").Element("Firm_Name").Value)
            Assert.Equal("K-16", request.Element("Contract_Num").Value)
            Assert.Equal("2222/0000", request.Element("Regn_Close").Value)
            Assert.Equal("6.1.1", request.Element("Close_Reason").Value)
            Assert.Equal("vk@bank.example", request.Element("Email_Oper").Value)
        Finally
            CloseMainWindow()
            gPathToVBKRequest = requests(0) : gPathToVBKRequest_KA = requests(1) : gPathToVBKRequest_ARJ = requests(2)
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    ' 16.10 Archive files of VBK requests (hidden item): the request folder's files are analysed (UK number, the
    ' deregistration it names, whether it is encrypted and signed). A request as 16.9 writes it is refused for the
    ' archive as unsigned and not encrypted, signed only as not encrypted (the check's protocol names it); signed and
    ' then encrypted, its signature and schema can no longer be read, and it is packed into the archive.
    <Fact>
    Public Sub RequestArchives_OnlyTheSignedAndEncryptedRequestReachesTheArchive()
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "dfmvk_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim request = Function(n As Integer, encode As Func(Of Byte(), Byte()))
                          Dim name = "UKVBK2602000" & n & "_2222_0000_1_1_" & BCCAS.Current.Bank.REGNB.Replace("/", "_") & "_" & Format(Today, "yyMMdd") & ".xml"
                          Dim plain = Text.Encoding.GetEncoding(1251).GetBytes(
                              <Vbk_Request><Pasport>2602000<%= n %>/2222/0000/1/1</Pasport><Date>02/02/2026</Date><Regn_Close>2222/0000</Regn_Close>
                                  <Close_Date>01/12/2026</Close_Date><Close_Reason>6.1.1</Close_Reason></Vbk_Request>.ToString())
                          IO.File.WriteAllBytes(IO.Path.Combine(folder, name), encode(plain))
                          Return name
                      End Function
        ' The authentication code follows the closing tag; encryption then turns the whole file into ciphertext.
        Dim sign = Function(b As Byte()) b.Concat(Text.Encoding.ASCII.GetBytes(vbCrLf & Convert.ToBase64String(Security.Cryptography.SHA256.Create().ComputeHash(b)))).ToArray()
        Dim encrypt = Function(b As Byte())
                          Using aes = Security.Cryptography.Aes.Create()
                              Return aes.CreateEncryptor().TransformFinalBlock(b, 0, b.Length)
                          End Using
                      End Function
        Dim unsigned = request(1, Function(b) b), signed = request(2, sign), sealed = request(3, Function(b) encrypt(sign(b)))
        Dim protocols = gPathProtokol
        Dim main = MainWindow()
        Try
            gPathProtokol = folder
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmXmlDoc_1216_ARJ)(
                    Sub(f)
                        f.tbFolderZAPROS.Text = folder
                        f.tbFolderARJ.Text = folder
                        Run(f, "FillGrid_ZAPROS", False)
                        Assert.Equal(3, f.gridZAPROS.RowCount)
                        ' None of them was sent yet.
                        Assert.All(f.gridZAPROS.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Equal("Запрос не направлялся в Банк России", r.Cells("ZAPROS_STATUS").Value))
                        Dim row = f.gridZAPROS.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("ZAPROS_NAME").Value) = unsigned)
                        Assert.Equal("26020001/2222/0000/1/1", row.Cells("N_PS").Value)
                        Assert.Equal("2222/0000", row.Cells("REGNB_CLOSE").Value)
                        Assert.Equal("6.1.1", row.Cells("O_CLOSE").Value)
                        f.cmbFIO.Text = "Иванова А. А." : f.tbDOLGNOST.Text = "Начальник отдела" : f.tbTELEFON.Text = "495 000-00-00"
                        Dim build = Function(name As String)
                                        For Each r As DataGridViewRow In f.gridZAPROS.Rows
                                            f.gridZAPROS.ChooseRow(r.Index, CStr(r.Cells("ZAPROS_NAME").Value) = name)
                                        Next
                                        Dim seen = answers.Texts.Count
                                        Run(f, "btnMakeARJ_Click")
                                        Return String.Join(" | ", answers.Texts.Skip(seen))
                                    End Function
                        Dim said = build(unsigned)
                        Assert.True(said.Contains("- не содержат КА;") AndAlso said.Contains("- не зашифрованы.") AndAlso Not said.Contains("форматов"), said)
                        said = build(signed)
                        Assert.True(said.Contains("которые не зашифрованы.") AndAlso Not said.Contains("КА"), said)
                        said = build(sealed)
                        Assert.True(Not said.Contains("невозможно включить") AndAlso Not said.Contains("уже были отправлены") AndAlso said.Contains("успешно сформирован"), said)
                        Run(f, "FillGrid_ZAPROS", False)
                        Assert.Equal({"Запрос не направлялся в Банк России", "Запрос не направлялся в Банк России", "Запрос направлен в Банк России"},
                                     {unsigned, signed, sealed}.Select(Function(n) f.gridZAPROS.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("ZAPROS_NAME").Value) = n).Cells("ZAPROS_STATUS").Value).ToArray())
                    End Sub)
                Run(main, "mnuAcceptUKArch_Click")
            End Using
            Dim protocol = IO.File.ReadAllText(IO.Directory.GetFiles(folder, "Протокол проверки запросов ВБК*.txt").OrderBy(Function(p) p).Last())
            Assert.Contains(signed, protocol)
            Assert.Contains("Всего документов с ошибками : 1", protocol)
        Finally
            CloseMainWindow()
            gPathProtokol = protocols
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    ' 16.10 A request whose name holds no real make date (month 13): the analysis lists it with no date, an unknown
    ' status and the date flagged, and the window is usable again; «Архивные файлы» of 16.9 opens without it.
    <Fact>
    Public Sub RequestArchives_ARequestNamedWithNoRealDateIsFlagged()
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "dfmvkd_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim name = "UKVBK26020009_2222_0000_1_1_" & BCCAS.Current.Bank.REGNB.Replace("/", "_") & "_261301.xml"
        IO.File.WriteAllBytes(IO.Path.Combine(folder, name), New Byte(99) {})
        Dim requests = gPathToVBKRequest_KA
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmXmlDoc_1216_ARJ)(
                    Sub(f)
                        f.tbFolderZAPROS.Text = folder
                        Run(f, "FillGrid_ZAPROS", False)
                        Dim row = f.gridZAPROS.Rows.Cast(Of DataGridViewRow).Single()
                        Assert.Equal(name, row.Cells("ZAPROS_NAME").Value)
                        Assert.Equal(DBNull.Value, row.Cells("DATE_MAKE_ZAPROS").Value)
                        Assert.Equal("Неизвестно", row.Cells("ZAPROS_STATUS").Value)
                        Assert.Contains("дату формирования", CStr(row.Cells("ALL_ERRORS").Value))
                        Assert.True(f.gridZAPROS.Enabled AndAlso f.btnClose.Enabled AndAlso f.Cursor Is Cursors.Default)
                    End Sub)
                Run(main, "mnuAcceptUKArch_Click")
            End Using
            gPathToVBKRequest_KA = folder
            Using a As New FrmVBKRequestArch
                Assert.Equal(0, a.gridZAPROS.RowCount)
            End Using
        Finally
            CloseMainWindow()
            gPathToVBKRequest_KA = requests
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    ' 16.10 «Журнал регистрации архивных файлов» of the VBK requests: an archive built is shown as sent; the Bank of
    ' Russia's ES of its non-acceptance (ERRDIVBK) or a conclusion on its request (DIVBK), loaded in the journal's
    ' «Загрузить», shows it as not accepted or processed; «Приём ЭС / заключений» moves both replies away.
    <Fact>
    Public Sub RequestArchiveJournal_ShowsEachArchiveSentUntilItsReceiptIsLoaded()
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "dfmvkj_" & Guid.NewGuid().ToString("N"))
        Dim kvitDir = IO.Directory.CreateDirectory(IO.Path.Combine(folder, "kvit")).FullName
        Dim regn = BCCAS.Current.Bank.REGNB
        ' Two requests signed and encrypted (16.9 writes them, the client's tools seal them), each into an archive of its own.
        Dim requests = {7, 8}.Select(Function(n)
                                         Dim name = "UKVBK2603000" & n & "_2222_0000_1_1_" & regn.Replace("/", "_") & "_" & Format(Today, "yyMMdd") & ".xml"
                                         Dim body = New Byte(899) {}
                                         Call New Random(n).NextBytes(body)
                                         IO.File.WriteAllBytes(IO.Path.Combine(folder, name), body)
                                         Return name
                                     End Function).ToArray()
        Dim archives As New List(Of IO.FileInfo)
        Dim statuses As New Dictionary(Of String, String)
        Dim stamp = Function(day As String, time As String, d As Date) "<" & day & ">" & d.ToString("dd'/'MM'/'yyyy") & "</" & day & "><" & time & ">" & d.ToString("HH:mm:ss") & "</" & time & ">"
        Dim protocols = gPathProtokol
        ' A row the journal cannot colour throws while it is drawn: kept here, not shown in a box drawn again and again.
        Dim drawing As New List(Of Exception)
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(s, e) drawing.Add(e.Exception)
        AddHandler Application.ThreadException, onError
        Dim main = MainWindow()
        Try
            gPathProtokol = folder
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmXmlDoc_1216_JOURNAL)(
                    Sub(j)
                        For Each r As DataGridViewRow In j.gridARJ.Rows
                            statuses(CStr(r.Cells("ARJ_FILENAME").Value)) = Convert.ToString(r.Cells("ARJ_STATUS").Value)
                        Next
                        ' The receipts of both archives come in: the first is not accepted, the second's request has its conclusion.
                        Dim sent = archives(0), request = New IO.FileInfo(IO.Path.Combine(folder, requests(1)))
                        IO.File.WriteAllText(IO.Path.Combine(kvitDir, "ERRDIVBK_" & regn.Replace("/", "_") & "_" & Format(Today, "yyMMdd") & "_001.xml"),
                            "<?xml version=""1.0"" encoding=""windows-1251""?><KVIT><REGN>" & regn & "</REGN><ARH>" & sent.Name & "</ARH><SIZE_ARH>" & sent.Length &
                            "</SIZE_ARH>" & stamp("DATE_ARH", "TIME_ARH", sent.LastWriteTime) &
                            stamp("DATE_KVIT", "TIME_KVIT", Now) & "<OPER>ДФМиВК</OPER><CONTACT_INFO>495 000-00-01</CONTACT_INFO>" &
                            "<ERRORS><ERR_REC><KOD_ERR>001</KOD_ERR><NAM_ERR>Архивный файл не читается</NAM_ERR></ERR_REC></ERRORS></KVIT>", Text.Encoding.GetEncoding(1251))
                        IO.File.WriteAllText(IO.Path.Combine(kvitDir, "DIVBK26030008_2222_0000_1_1_" & Format(Today, "yyMMdd") & "_01.xml"),
                            "<?xml version=""1.0"" encoding=""windows-1251""?><KVIT><REGN>" & regn & "</REGN><ES>" & request.Name & "</ES><SIZE_ES>" & request.Length &
                            "</SIZE_ES>" & stamp("DATE_ES", "TIME_ES", request.LastWriteTime) & "<REZ_ES>0</REZ_ES>" &
                            stamp("DATE_KVIT", "TIME_KVIT", Now) & "<OPER>ДФМиВК</OPER><CONTACT_INFO>495 000-00-01</CONTACT_INFO></KVIT>", Text.Encoding.GetEncoding(1251))
                        answers.Yes = False
                        Run(j, "btnLoad_Click")
                        For Each r As DataGridViewRow In j.gridARJ.Rows
                            statuses(CStr(r.Cells("ARJ_FILENAME").Value) & " after") = Convert.ToString(r.Cells("ARJ_STATUS").Value)
                        Next
                    End Sub)
                answers.Answer(Of FrmXmlDoc_1216_KVITOK)(
                    Sub(k)
                        k.tbFolderKVIT.Text = kvitDir
                        Run(k, "FillKVIT", False, True)
                        Assert.Equal(2, k.gridKVIT.RowCount)
                        k.gridKVIT.ChooseAllRows(True)
                        Run(k, "btnLoadReply_Click")
                        ' Accepted, both replies are moved into the new folder (the ES's shorter name too).
                        Assert.Equal({0, 2}, {IO.Directory.GetFiles(kvitDir, "*.xml").Length, IO.Directory.GetFiles(kvitDir, "*.xml", IO.SearchOption.AllDirectories).Length})
                    End Sub)
                answers.Answer(Of FrmXmlDoc_1216_ARJ)(
                    Sub(f)
                        f.tbFolderZAPROS.Text = folder
                        f.tbFolderARJ.Text = folder
                        f.cmbFIO.Text = "Иванова А. А." : f.tbDOLGNOST.Text = "Начальник отдела" : f.tbTELEFON.Text = "495 000-00-00"
                        For Each name In requests
                            Run(f, "FillGrid_ZAPROS", False)
                            For Each r As DataGridViewRow In f.gridZAPROS.Rows
                                f.gridZAPROS.ChooseRow(r.Index, CStr(r.Cells("ZAPROS_NAME").Value) = name)
                            Next
                            Dim before = IO.Directory.GetFiles(folder, "*.arj")
                            Run(f, "btnMakeARJ_Click")
                            archives.Add(New IO.FileInfo(IO.Directory.GetFiles(folder, "*.arj").Except(before).Single()))
                        Next
                        Run(f, "btnJournal_Click")
                    End Sub)
                Run(main, "mnuAcceptUKArch_Click")
            End Using
        Finally
            CloseMainWindow()
            RemoveHandler Application.ThreadException, onError
            gPathProtokol = protocols
            IO.Directory.Delete(folder, True)
        End Try
        Assert.Empty(drawing)
        Assert.Equal({"Отправлен", "Отправлен"}, archives.Select(Function(a) statuses(a.Name)).ToArray())
        Assert.Equal({"Не принят", "Обработан"}, archives.Select(Function(a) statuses(a.Name & " after")).ToArray())
    End Sub

    ' 16.10 «Приём ЭС / заключений» opens on the folder of the last acceptance run, as the run stored it, and scans it
    ' without a warning.
    <Fact>
    Public Sub ReceiptsWindow_OpensOnTheFolderOfTheLastAcceptance()
        Dim kvitDir = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "dfmvkk_" & Guid.NewGuid().ToString("N"))).FullName
        Dim shown = ""
        Try
            BCCAS.Inifile.Write("PATHWORKDIR", "PathZaprosFromDFMVK", kvitDir)
            Using answers = New ModalAnswers().Answer(Of FrmXmlDoc_1216_KVITOK)(Sub(k) shown = k.tbFolderKVIT.Text)
                Using frm As New FrmXmlDoc_1216_KVITOK
                    frm.ShowDialog()
                End Using
                Assert.Empty(answers.Texts)
            End Using
        Finally
            IO.Directory.Delete(kvitDir, True)
        End Try
        Assert.Equal(kvitDir, shown)
    End Sub

    ''' <summary>An electronic VBK of a contract (181-И) as the Bank of Russia sends it: the UK, its resident, its
    ''' counterparty and contract, registered at bank 2222/0000 and deregistered there on 01.12.2026 (6.1.1).</summary>
    Private Shared Function VbkFile(folder As String, nPS As String, Optional resident As String = "ООО «Экспорт»") As String
        Dim file = IO.Path.Combine(folder, "VBK" & nPS.Replace("/", "_") & "_2222_0000.xml")
        IO.File.WriteAllText(file, "<?xml version=""1.0"" encoding=""windows-1251""?>" & vbCrLf &
            <TRANSPORT verspo="АСВК">
                <THEADER date="05/12/2026" time="10:15:00" regn="2222/0000"><RepType>vbk_ei7</RepType><Bank>ПАО «Банк»</Bank>
                    <Pasport><%= nPS %></Pasport><Date>02/02/2026</Date></THEADER>
                <TBODY><R1>
                    <Resident><%= resident %></Resident><RegNum>1027700000001</RegNum><RegDate>15/05/2010</RegDate><Inn>7701234567/770101001</Inn>
                    <Table1><Rec><D101>Siemens AG</D101><D102>ГЕРМАНИЯ</D102><D103>276</D103></Rec></Table1>
                    <Table2><Rec><D104>K-16</D104><D105>20/01/2026</D105><D106></D106><D107>978</D107><D108>1500.50</D108><D109>31/12/2026</D109></Rec></Table2>
                    <Table3><Rec><D110>1</D110><D111>2222/0000</D111><D112></D112><D113>01/12/2026</D113><D114>6.1.1</D114></Rec></Table3>
                    <Razdel8/></R1><R2/><R3/><R4/><R5/></TBODY>
            </TRANSPORT>.ToString(), Text.Encoding.GetEncoding(1251))
        Return file
    End Function

    ' 16.11 Loading of a VBK received from the Bank of Russia: the file chosen in «Добавить» is read (its UK, resident,
    ' contract and deregistration shown), pre-loaded and listed among the VBK not yet accepted; «Удалить» removes it.
    <Fact>
    Public Sub LoadVbk_ChosenFileIsPreloadedListedAndDeleted()
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "vbkin_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim nPS = "2602" & New Random().Next(1000, 9999) & "/2222/0000/1/1"
        ' An earlier VBK pre-loaded the way the loader stores one, so the list does not open the loading dialog itself.
        Dim earlier = VbkFile(folder, "26020002/2222/0000/1/1")
        Insert(db.ConnectionString(), "XML_VBK_LOAD_VBK_CONTRACT_181_R4_R3_R2_R1_EI", "@XML_VBK_ID", "@XML_VBK", IO.File.ReadAllText(earlier, Text.Encoding.GetEncoding(1251)),
               "@FILENAME", IO.Path.GetFileName(earlier), "@FILESIZE", 1)
        Dim file = VbkFile(folder, nPS)
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmXmlDoc_ListView)(
                    Sub(f)
                        Run(f, "bAdd_Click")
                        Dim listed = f.gridVBK.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("PASPORT").Value) = nPS)
                        Assert.Equal("181-И", listed.Cells("ACT").Value)
                        Assert.Equal("6.1.1", listed.Cells("O_CLOSE").Value)
                        Assert.True(IsDBNull(listed.Cells("DATE_MOVE").Value))
                        f.gridVBK.SetCurrentRow(listed.Index)
                        Run(f, "bDelete_Click")
                        Assert.DoesNotContain(f.gridVBK.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells("PASPORT").Value) = nPS)
                    End Sub)
                answers.Answer(Of FrmXmlDoc_PsLoad)(
                    Sub(f)
                        f.fileDialog.FileName = file
                        Run(f, "FillVBK")
                        Assert.True(Screen.GetWorkingArea(f).Contains(f.Bounds), f.Bounds.ToString() & " off " & Screen.GetWorkingArea(f).ToString())
                        Assert.True(nPS = f.txtPasport.Text, String.Join(" | ", answers.Texts))
                        Assert.Equal("Siemens AG", f.txtInPart.Text)
                        Assert.Equal("01.12.2026", f.txtD_CLOSE.Text)
                        Run(f, "bLoad_Click")
                    End Sub)
                Run(main, "mnuAcceptUKLoad_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Предварительная загрузка ВБК успешно выполнена."))
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("уже предварительно загружен"))
            End Using
            Assert.Empty(Rows(db.ConnectionString(), "XML_VBK_SELECT").Rows.Cast(Of DataRow).Where(Function(r) CStr(r("PASPORT")) = nPS))
        Finally
            CloseMainWindow()
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    ' 16.12 Review of a pre-loaded VBK and acceptance for servicing: «Просмотр ВБК и принятие» opens the VBK, checks it
    ' and goes on to the acceptance, where the bank's client with the resident's name is matched; «Принять» makes the
    ' contract a UK of that client under the VBK's number, with this bank's registration record, and the VBK is
    ' marked accepted.
    <Fact>
    Public Sub AcceptVbk_MakesTheContractAUkOfTheMatchedClient()
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "vbkacc_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim client = NewClient("Экспорт")
        Dim nPS = "2602" & New Random().Next(1000, 9999) & "/2222/0000/1/1"
        Dim file = VbkFile(folder, nPS, client.Item2)
        Dim vbk = Insert(db.ConnectionString(), "XML_VBK_LOAD_VBK_CONTRACT_181_R4_R3_R2_R1_EI", "@XML_VBK_ID", "@XML_VBK", IO.File.ReadAllText(file, Text.Encoding.GetEncoding(1251)),
                         "@FILENAME", IO.Path.GetFileName(file), "@FILESIZE", New IO.FileInfo(file).Length)
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmXmlDoc_ListView)(
                    Sub(f)
                        f.gridVBK.SetCurrentRow(f.gridVBK.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("XML_VBK_ID").Value) = vbk).Index)
                        Run(f, "bAccept_Click")
                        Assert.False(IsDBNull(f.gridVBK.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("XML_VBK_ID").Value) = vbk).Cells("DATE_MOVE").Value), String.Join(" | ", answers.Texts))
                    End Sub)
                ' The review form starts the acceptance itself; the acceptance form, shown over it, is driven on the turn
                ' of whichever of the two comes first. On success the acceptance must end its dialog so that the review
                ' window closes and the list is read again: a review window still open two seconds later is counted, and
                ' ended for the test to go on.
                Dim accepted = False, leftOpen = False, watch As Timer = Nothing
                Dim accept = Sub()
                                 If accepted Then Return
                                 accepted = True
                                 Dim m = Application.OpenForms.OfType(Of FrmXmlDoc_Move)().Single()
                                 Assert.Equal(nPS, m.txtPasport.Text)
                                 Assert.True(m.rb12_6.Checked)
                                 Run(m, "bLoad_Click")
                                 watch = New Timer With {.Interval = 2000, .Enabled = True}
                                 AddHandler watch.Tick, Sub()
                                                            watch.Dispose()
                                                            For Each v In Application.OpenForms.OfType(Of FrmXmlDoc_UKContract)().ToList()
                                                                leftOpen = True
                                                                v.DialogResult = DialogResult.Cancel
                                                            Next
                                                        End Sub
                             End Sub
                answers.Answer(Of FrmXmlDoc_UKContract)(Sub(f) accept())
                answers.Answer(Of FrmXmlDoc_Move)(Sub(m) accept())
                Run(main, "mnuAcceptUKLoad_Click")
                watch?.Dispose()
                Assert.True(answers.Texts.Any(Function(t) t.Contains("Контракт успешно принят на обслуживание.")), String.Join(" | ", answers.Texts))
                Assert.False(leftOpen, "the review window stayed open after the acceptance")
            End Using
            Dim uk = Rows(db.ConnectionString(), "UK_SELECT", "@RESIDENT_ID", client.Item1).Rows.Cast(Of DataRow).Single()
            Assert.Equal(nPS, uk("N_PS"))
            Assert.Equal(New Date(2026, 12, 31), CDate(uk("D_END")))
            Assert.Equal(CInt(uk("PS_ID")), MDI.CurrentID.PS_ID)
            Dim records = Rows(db.ConnectionString(), "PS_PEREVOD_SELECT", "@RESIDENT_ID", client.Item1, "@PS_ID", uk("PS_ID")).Rows.Cast(Of DataRow).ToList()
            Assert.Equal({"2222/0000", BCCAS.Current.Bank.REGNB}, records.Select(Function(r) CStr(r("REGNB"))).ToArray())
            Assert.Equal("6.1.1", records(0)("O_CLOSE"))
        Finally
            CloseMainWindow()
            IO.Directory.Delete(folder, True)
        End Try
    End Sub
End Class

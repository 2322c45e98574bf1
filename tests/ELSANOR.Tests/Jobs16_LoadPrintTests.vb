' Drives the main window's menu handlers by name through Run and checks what they leave behind:
' stream-printed copies and exports in a folder, clients and PD loaded from АСВКБ XML and Word
' files, and the switch between banks. Each test seeds its own rows through stored procedures and
' gives every client a GUID-suffixed name, so the forms' combo lookups can only find that test's
' client. A ModalAnswers scope holds, through Answer, the actions to run on a form once the
' handler opens it, and collects in Texts the messages shown along the way; the actions must be
' registered before Run, because the form opens and closes inside the handler. Shared state is
' changed and put back in Finally: the global gPathProtokol, the current bank in BCCAS.Current,
' the INI start-client key and the main window itself.
Imports W = DocumentFormat.OpenXml.Wordprocessing

' Group 16 of notes/jobs.md, the jobs the other Jobs16 files leave: loading from АСВКБ files and stream printing,
' through the main window's own menu handlers; and 1.1, the change of branch.

<Collection("Database")>
Public Class Jobs16_LoadPrintTests
    ''' <summary>
    ''' Collection fixture shared by every class in the "Database" collection; only its
    ''' ConnectionString is used here.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture

    ''' <summary>
    ''' xUnit passes in the collection's single fixture instance.
    ''' </summary>
    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>
    ''' Returns the new client's RESIDENT_ID (the value Insert gives back) paired with its generated
    ''' name. Item2 is what the tests look up with FindStringExact in the forms' client combos.
    ''' </summary>
    Private Function NewClient(prefix As String, inn As String) As Tuple(Of Integer, String)
        ' The first six hex digits of a fresh GUID make the name unique. For example, prefix
        ' "Копии" yields «ООО «Копии » followed by six hex digits and a closing ».
        Dim name = "ООО «" & prefix & " " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Return Tuple.Create(Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@NAMER_FOR_LIST", name,
                                   "@INN", inn, "@TYPE", "U"), name)
    End Function

    ' 16.21 Stream printing of electronic copies to a folder: the copy kept in the database is written there under its
    ' own file name. The copies typed under the UK of each of the client's two contracts, and for a payment under the first
    ' UK and a PD under the second: the first contract (UK «< все >») prints its UK's copy and its payment's only.
    <Fact>
    Public Sub StreamPrintECopies_WritesTheChosenCopyToTheFolder()
        ' Each test passes its own INN (…21, …22, …19, …18), so no two tests' clients share one.
        Dim client = NewClient("Копии", "7701000021")
        Dim content = Text.Encoding.UTF8.GetBytes("скан устава " & client.Item2)
        Dim uk = Jobs16_AcceptUkTests.TwoContractsWithUk(db.ConnectionString(), client.Item1, client.Item2)
        ' One stored copy per UK: ustav.txt under the first UK and ustav2.txt under the second,
        ' both with the same bytes.
        For Each n In {0, 1}
            Insert(db.ConnectionString(), "GRAFIC_FILES_INSERT", "@FILES_ID", "@RESIDENT_ID", client.Item1, "@TYPE_DOC", "PS", "@PS_ID", uk(n),
                   "@TYPE_SAVE", 2, "@NAME_FILE", {"ustav.txt", "ustav2.txt"}(n), "@PIC", content, "@EXTENSION", "TXT", "@NAME_DOC", "Устав")
        Next
        ' The lambda supplies per-index parameters: index 0 (the payment under the first UK) is
        ' saved as opl.txt, and index 1 (the PD under the second UK) as pd.txt.
        Jobs16_AcceptUkTests.DocumentCopies(db.ConnectionString(), client.Item1, uk, Function(i) {"@TYPE_SAVE", 2, "@NAME_FILE", {"opl.txt", "pd.txt"}(i), "@PIC", content,
                                                                                                  "@EXTENSION", "TXT", "@NAME_DOC", "Платёж"})
        ' A fresh folder under the temp path keeps this run's files apart from any left over.
        ' Finally deletes it with everything inside.
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "ecopies_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim main = MainWindow()
        ' The protocol path is saved and pointed at the test folder so the batch's protocol lands
        ' where the test can read and delete it. Restoring it in Finally keeps later tests on the
        ' previous value.
        Dim protocols = gPathProtokol
        gPathProtokol = folder
        Try
            ' Registers the form's script before Run, because the handler shows the form modally
            ' and returns only after the script has clicked Print.
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmStreamPrintGRAFIC_FILES)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(client.Item2)
                        ' The trailing space matters because FindString is a prefix match. For
                        ' client 5, "Контракт № К-5-1 " matches contract К-5-1 but not К-5-12.
                        f.cmbDOGOVOR.SelectedIndex = f.cmbDOGOVOR.FindString("Контракт № К-" & client.Item1 & "-1 ")
                        ' Filter fills the list for the chosen client and contract first. Select
                        ' All can only tick rows that are already listed, and Print works on the
                        ' ticked rows.
                        f.BtnFilter.PerformClick()
                        f.btnSelectAll.PerformClick()
                        f.tbPathToFile.Text = folder
                        f.btnPrint.PerformClick()
                    End Sub)
                Run(main, "mnuStreamingPrintGraficFiles_Click")
                ' Two images are expected: ustav.txt and opl.txt, the first contract's UK copy and
                ' payment copy. The second contract's two copies are filtered out.
                Assert.Contains(answers.Texts, Function(t) t.Contains("Выбрано 2 графических образов"))
                Assert.Contains(answers.Texts, Function(t) t.Contains("Печать документов выполнена"))
            End Using
            ' Each copy is written under its stored file name with its stored bytes unchanged.
            ' Nothing from the second contract is written.
            Assert.Equal(content, IO.File.ReadAllBytes(IO.Path.Combine(folder, "ustav.txt")))
            Assert.False(IO.File.Exists(IO.Path.Combine(folder, "ustav2.txt")))
            Assert.Equal(content, IO.File.ReadAllBytes(IO.Path.Combine(folder, "opl.txt")))
            Assert.False(IO.File.Exists(IO.Path.Combine(folder, "pd.txt")))
        Finally
            gPathProtokol = protocols
            CloseMainWindow()
            ' Recursive delete, so the written copies and the protocol file go with the folder.
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    ' 16.21 A copy whose file of that name in the folder is held open (in the viewer, say) goes to the protocol, and the
    ' batch goes on to the next copy.
    <Fact>
    Public Sub StreamPrintECopies_ALockedFileGoesToTheProtocolAndTheNextCopyPrints()
        Dim client = NewClient("Занятый файл", "7701000022")
        Dim content = Text.Encoding.UTF8.GetBytes("скан " & client.Item2)
        Dim uk = Jobs16_AcceptUkTests.TwoContractsWithUk(db.ConnectionString(), client.Item1, client.Item2)
        ' Both copies go under uk(0), so both belong to the chosen first contract and both are
        ' ticked for printing.
        For Each name In {"ustav.txt", "ustav2.txt"}
            Insert(db.ConnectionString(), "GRAFIC_FILES_INSERT", "@FILES_ID", "@RESIDENT_ID", client.Item1, "@TYPE_DOC", "PS", "@PS_ID", uk(0),
                   "@TYPE_SAVE", 2, "@NAME_FILE", name, "@PIC", content, "@EXTENSION", "TXT", "@NAME_DOC", "Устав")
        Next
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "ecopies_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim main = MainWindow()
        Dim protocols = gPathProtokol
        gPathProtokol = folder
        Try
            Using answers = New ModalAnswers() With {.Yes = True},
                  held = IO.File.Open(IO.Path.Combine(folder, "ustav.txt"), IO.FileMode.Create, IO.FileAccess.Write, IO.FileShare.None)
                ' Same form script as the first test: client, first contract, filter, select all,
                ' folder, print.
                answers.Answer(Of FrmStreamPrintGRAFIC_FILES)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(client.Item2)
                        f.cmbDOGOVOR.SelectedIndex = f.cmbDOGOVOR.FindString("Контракт № К-" & client.Item1 & "-1 ")
                        f.BtnFilter.PerformClick()
                        f.btnSelectAll.PerformClick()
                        f.tbPathToFile.Text = folder
                        f.btnPrint.PerformClick()
                    End Sub)
                Run(main, "mnuStreamingPrintGraficFiles_Click")
                ' The batch still reports completion even though one copy failed.
                Assert.Contains(answers.Texts, Function(t) t.Contains("Печать документов выполнена"))
            End Using
            ' ustav2.txt is written even though ustav.txt failed before it in the same batch.
            Assert.Equal(content, IO.File.ReadAllBytes(IO.Path.Combine(folder, "ustav2.txt")))
            ' Single asserts that exactly one protocol file carries the
            ' *_StreamPrintGRAFIC_FILES.txt suffix in the folder, and its text must record the
            ' write failure.
            Assert.Contains("Ошибка при записи файла на диск", IO.File.ReadAllText(IO.Directory.GetFiles(folder, "*_StreamPrintGRAFIC_FILES.txt").Single(), Text.Encoding.Default))
        Finally
            gPathProtokol = protocols
            CloseMainWindow()
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    ' 16.19 Stream printing of section I of the chosen UK to a folder, as a Word file: the file is named after the UK's
    ' number and holds the UK read for the form.
    <Fact>
    Public Sub StreamPrintUkSectionI_ExportsTheChosenUkToAWordFile()
        Dim client = NewClient("Поток ВБК", "7701000019")
        ' The UK number's slashes become underscores in the exported file name. So
        ' 26030001/1000/0000/1/1 becomes PS_26030001_1000_0000_1_1.doc.
        Dim nPS = "26030001/1000/0000/1/1"
        Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", client.Item1, "@N_PS", nPS, "@D_PS", New Date(2026, 3, 2),
               "@PRIZ_138", "2", "@IS_CONTRACT", 1, "@N_KONTR", "К-19", "@D_KONTR", New Date(2026, 2, 20))
        ' The test does not create this folder itself, which is why Finally checks that it exists
        ' before deleting it.
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "vbk_" & Guid.NewGuid().ToString("N"))
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmStreamPrintPSandVBK)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(client.Item2)
                        f.BtnFilter.PerformClick()
                        f.btnSelectAll.PerformClick()
                        ' Only section I (ChkPrintPS) goes to a file, in DOC format. The VBK, the
                        ' XML output and the printer are all switched off.
                        f.ChkPrintPS.Checked = True
                        f.ChkPrintVBK.Checked = False
                        f.chkVBKxml.Checked = False
                        f.ChkPrintToPrinter.Checked = False
                        f.ChkPrintToFile.Checked = True
                        f.tbPathToFile.Text = folder
                        f.chkCreateDirectory.Checked = False
                        f.RadiobtnDOC.Checked = True
                        f.btnPrint.PerformClick()
                    End Sub)
                Run(main, "mnuStreamingPrintVBK_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Выбрано 1 УК ( ПС )"))
                Assert.Contains(answers.Texts, Function(t) t.Contains("Печать документов успешно выполнена"))
            End Using
            Dim file = IO.Path.Combine(folder, "PS_26030001_1000_0000_1_1.doc")
            ' The failure message lists the files actually present, so a mismatch in naming shows
            ' up directly.
            Assert.True(IO.File.Exists(file), String.Join(", ", IO.Directory.GetFiles(folder)))
            ' The .doc file opens as a WordprocessingDocument, so the export is an Open XML
            ' package despite its extension; its body text must contain the UK number.
            Using doc = DocumentFormat.OpenXml.Packaging.WordprocessingDocument.Open(file, False)
                Assert.Contains(nPS, doc.MainDocumentPart.Document.Body.InnerText)
            End Using
        Finally
            CloseMainWindow()
            If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        End Try
    End Sub

    ' 1.1 Switch bank / branch: the user picks the other branch (2629/0000); the status bar shows it and its saved
    ' start client becomes current. Switching back leaves the session in the first bank for the other tests.
    <Fact>
    Public Sub SwitchBranch_ShowsTheBranchAndItsStartClient()
        Dim name = "ООО «Клиент филиала " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Dim branchClient As Integer
        ' The client is created under bank 2 (@BANK_ID), and its new id is read back from the
        ' output parameter.
        Using con As New SqlClient.SqlConnection(db.ConnectionString())
            con.Open()
            Dim cmd As New SqlClient.SqlCommand("RESIDENTS_INSERT", con) With {.CommandType = CommandType.StoredProcedure}
            cmd.Parameters.AddWithValue("@BANK_ID", 2)
            cmd.Parameters.AddWithValue("@NAMER", name)
            cmd.Parameters.AddWithValue("@NAMER_FOR_LIST", name)
            cmd.Parameters.Add("@RESIDENT_ID", SqlDbType.Int).Direction = ParameterDirection.Output
            cmd.ExecuteNonQuery()
            branchClient = CInt(cmd.Parameters("@RESIDENT_ID").Value)
        End Using
        ' "2_StartKlient" stores bank 2's start client, which becomes current after the switch;
        ' Finally resets it to 0.
        BCCAS.Current.Inifile.Write("2_StartKlient", branchClient)
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers() With {.Yes = True}
                Run(main, "mnuBanks_Click")
            End Using
            Assert.Equal(2, BCCAS.Current.Bank.ID)
            Assert.Equal("Филиал Банка", main.lbBankName.Text)
            Assert.Equal("2629 / 0000", main.lbRegNum.Text)
            ' The start client stored in the INI file has become the current client.
            Assert.Equal(branchClient, MDI.CurrentID.RESIDENT_ID)

            Using answers = New ModalAnswers() With {.Yes = True}
                Run(main, "mnuBanks_Click")
            End Using
            Assert.Equal(1, BCCAS.Current.Bank.ID)
            Assert.Equal("1000 / 0000", main.lbRegNum.Text)
        Finally
            ' If an assert fails while bank 2 is current, ChangeFilial puts the session back in
            ' bank 1, so other tests in the collection start from there.
            If BCCAS.Current.Bank.ID <> 1 Then
                Using answers = New ModalAnswers() With {.Yes = True}
                    BCCAS.Bank.ChangeFilial()
                End Using
            End If
            BCCAS.Current.Inifile.Write("2_StartKlient", 0)
            CloseMainWindow()
        End Try
    End Sub

    ' 16.22 Stream printing of VBK and SPD: shown in the Service menu of bank 2629/0000 only; the chosen section I of the
    ' client's UK is exported to the folder as a PDF named by the default pattern (kind, client's id, UK number, date, time).
    <Fact>
    Public Sub StreamPrintVbkSpd_ExportsTheChosenSectionIByTheNamePattern()
        Dim name = "ООО «ВБК и СПД " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Dim client = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@NAMER_FOR_LIST", name, "@TELEX", "T22", "@TYPE", "U")
        Dim nPS = "26030022/1000/0000/1/1"
        Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@N_PS", nPS, "@D_PS", New Date(2026, 3, 2),
               "@PRIZ_138", "2", "@IS_CONTRACT", 1)
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "vbkspd_" & Guid.NewGuid().ToString("N"))
        Dim main = MainWindow()
        Try
            ' The menu item's Enabled state is worked out when the Service menu opens, so the menu
            ' is opened again after each bank change. The item is off in bank 1 and on in bank 2.
            Run(main, "mnuService_DropDownOpened")
            Assert.False(main.mnuStreamingPrintVBK_SPD.Enabled)
            Using answers = New ModalAnswers() With {.Yes = True}
                Assert.True(BCCAS.Bank.ChangeFilial())
            End Using
            Run(main, "mnuService_DropDownOpened")
            Assert.True(main.mnuStreamingPrintVBK_SPD.Enabled)
            Using answers = New ModalAnswers() With {.Yes = True}
                Assert.True(BCCAS.Bank.ChangeFilial())
            End Using
            ' Printing itself runs back in bank 1, with the handler invoked directly by Run.
            Assert.Equal(1, BCCAS.Current.Bank.ID)
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmStreamPrintVBK_SPD)(
                    Sub(f)
                        ' All twelve date-range boxes are cleared, so no date filter can drop the
                        ' UK from the list.
                        For Each box In {f.tbD_CLOSE_BEG, f.tbD_CLOSE_END, f.tbD_OFORM_PEREVOD_BEG, f.tbD_OFORM_PEREVOD_END, f.tbD_PS_MOD_BEG, f.tbD_PS_MOD_END,
                                         f.tbD_ACCEPT_SPD_BEG, f.tbD_ACCEPT_SPD_END, f.tbD_ACCEPT_SVO_BEG, f.tbD_ACCEPT_SVO_END, f.tbLAST_EVENT_BEG, f.tbLAST_EVENT_END}
                            box.Text = ""
                        Next
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(name)
                        f.BtnFilter.PerformClick()
                        f.gridDOC.ChooseRow(f.gridDOC.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("REC_TYPE").Value) = "Раздел I ВБК").Index, True)
                        f.ChkPrintUK.Checked = True
                        f.ChkPrintVBK.Checked = True
                        f.ChkPrintToPrinter.Checked = False
                        f.ChkPrintToFile.Checked = True
                        f.tbPathToFile.Text = folder
                        f.chkCreateDirectory.Checked = False
                        f.btnPrint.PerformClick()
                    End Sub)
                Run(main, "mnuStreamingPrintVBK_SPD_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Выбрано 1 документ"))
                Assert.Contains(answers.Texts, Function(t) t.Contains("Потоковая печать документов выполнена"))
            End Using
            Dim written = IO.Directory.GetFiles(folder).Select(Function(f) IO.Path.GetFileName(f)).ToList()
            ' Only the fixed part of the name is checked: kind IVBK_UC, telex T22 and the UK
            ' number with underscores. The trailing date and time vary between runs, so they are
            ' not matched.
            Assert.True(written.Count = 1 AndAlso written(0).StartsWith("IVBK_UC_T22_26030022_1000_0000_1_1_") AndAlso written(0).EndsWith(".pdf"), String.Join(", ", written))
        Finally
            If BCCAS.Current.Bank.ID <> 1 Then
                Using answers = New ModalAnswers() With {.Yes = True}
                    BCCAS.Bank.ChangeFilial()
                End Using
            End If
            CloseMainWindow()
            If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        End Try
    End Sub

    ' 16.17 Loading from an АСВКБ XML file: of two client records the one with its name is loaded and marked added (0);
    ' the one without the required name tag is refused, marked faulty (2) and named in the protocol; the loading
    ' settings are read without an error; one with a fractional number in a whole-number field is refused too.
    <Fact>
    Public Sub XmlLoad_LoadsTheCompleteClientAndRefusesTheOneWithoutName()
        ' The test folder holds both the XML file and the protocol the loader writes.
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "xmlload_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim xml = IO.Path.Combine(folder, "clients.xml")
        Dim name = "ООО «Из XML " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        ' Three records: a complete one, one without <RESIDENTS__NAMER>, and one whose VID_ID is
        ' 1.5. The separator comes from the current culture, so the value parses as a fraction and
        ' is refused as fractional rather than as unreadable text.
        IO.File.WriteAllText(xml,
            "<?xml version=""1.0"" encoding=""utf-8""?>" &
            "<RECORDS ver_app=""ASVKB"" ver=""2.0"">" &
            "<RESIDENTS><RESIDENTS__NAMER>" & name & "</RESIDENTS__NAMER><RESIDENTS__INN>7701000017</RESIDENTS__INN></RESIDENTS>" &
            "<RESIDENTS><RESIDENTS__INN>7701000117</RESIDENTS__INN></RESIDENTS>" &
            "<RESIDENTS><RESIDENTS__NAMER>ООО Дробь</RESIDENTS__NAMER><RESIDENTS__INN>7701000217</RESIDENTS__INN><RESIDENTS__VID_ID>1" &
            Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator & "5</RESIDENTS__VID_ID></RESIDENTS>" &
            "</RECORDS>")
        Dim main = MainWindow()
        Try
            ' No Yes flag is set here, unlike the printing tests.
            Using answers = New ModalAnswers()
                answers.Answer(Of FrmXMLLoad)(
                    Sub(f)
                        f.tbNameXmlFile.Text = xml
                        f.tbPathProtocol.Text = folder
                        f.ChkRESIDENTS.Checked = True
                        f.btnLoad.PerformClick()
                    End Sub)
                Run(main, "mnuXMLLoad_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Загрузка информации из XML-файла формата АСВКБ завершена"))
                ' The loading settings are read from the database's own rows.
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("TUNER_DATA"))
            End Using
            ' Only the first INN reaches the database. The other two records leave no row behind.
            Assert.Equal(name, CStr(Assert.Single(Rows(db.ConnectionString(), "RESIDENTS_SELECT", "@INN", "7701000017").Rows)("NAMER")))
            Assert.Empty(Rows(db.ConnectionString(), "RESIDENTS_SELECT", "@INN", "7701000117").Rows)
            Assert.Empty(Rows(db.ConnectionString(), "RESIDENTS_SELECT", "@INN", "7701000217").Rows)
            Dim marked As New Xml.XmlDocument()
            marked.Load(xml)
            ' The loader writes a SYSTEM__PR_ADD_ITEM mark back into each record of the source
            ' file, in record order: 0 for the one added, 2 for each one refused.
            Assert.Equal({"0", "2", "2"}, marked.SelectNodes("RECORDS/RESIDENTS/SYSTEM__PR_ADD_ITEM").Cast(Of Xml.XmlNode).Select(Function(n) n.InnerText).ToArray())
            Dim protocol = IO.File.ReadAllText(IO.Directory.GetFiles(folder, "*_Load_xml_ASVKB.txt").Single(), Text.Encoding.Default)
            ' "п/п № 2" is the second record, the one that has no name tag.
            Assert.Contains("отсутствует обязательный для заполнения тег <RESIDENTS__NAMER> (документ п/п № 2", protocol)
        Finally
            CloseMainWindow()
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    ''' <summary>An SPD of the АСВКБ Word template (version 4.0): its document variables and the table of PD under bookmark
    ''' bmTabSPR_CONFIRM (four header rows, a row left blank, then one row per PD in the template's 17 columns).</summary>
    Private Shared Sub WriteSpdWordFile(file As String, variables As String(,), pd As String())
        ' Every row of the table has exactly 17 cells, so pd must hold at least 17 values; cell c
        ' reads pd(c - 1).
        Using doc = DocumentFormat.OpenXml.Packaging.WordprocessingDocument.Create(file, DocumentFormat.OpenXml.WordprocessingDocumentType.Document)
            Dim main = doc.AddMainDocumentPart()
            Dim table As New W.Table()
            For r = 1 To 6
                Dim row As New W.TableRow()
                For c = 1 To 17
                    ' Rows 1 to 4 are headers reading "Графа 1" to "Графа 17", row 5 is blank, and
                    ' row 6 carries the PD.
                    Dim text = If(r < 5, "Графа " & c, If(r = 5, "", pd(c - 1)))
                    row.AppendChild(New W.TableCell(New W.Paragraph(New W.Run(New W.Text(text)))))
                Next
                table.AppendChild(row)
            Next
            ' BookmarkStart sits in the paragraph before the table and BookmarkEnd in the one
            ' after, both with Id 1, so the table lies inside bmTabSPR_CONFIRM.
            main.Document = New W.Document(New W.Body(
                New W.Paragraph(New W.BookmarkStart With {.Id = "1", .Name = "bmTabSPR_CONFIRM"}, New W.Run(New W.Text("Справка о подтверждающих документах"))),
                table,
                New W.Paragraph(New W.BookmarkEnd With {.Id = "1"})))
            Dim vars As New W.DocumentVariables()
            ' Each row i of variables is a name and value pair, stored as a document variable in
            ' the document's settings part.
            For i = 0 To variables.GetLength(0) - 1
                vars.AppendChild(New W.DocumentVariable With {.Name = variables(i, 0), .Val = variables(i, 1)})
            Next
            main.AddNewPart(Of DocumentFormat.OpenXml.Packaging.DocumentSettingsPart)().Settings = New W.Settings(vars)
        End Using
    End Sub

    ' 16.18 Loading from АСВКБ Word files (shown for bank 3328/0000 only): the SPD file of the folder is read, ticked and
    ' loaded; its PD arrives under the client and UK the file names (the row left blank above it is no PD).
    <Fact>
    Public Sub WordLoad_LoadsTheSpdOfTheFolder()
        Dim client = NewClient("СПД из Word", "7701000018")
        Dim nPS = "26030018/1000/0000/1/1"
        Dim uk = Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", client.Item1, "@N_PS", nPS, "@D_PS", New Date(2026, 3, 2), "@PRIZ_138", "2", "@IS_CONTRACT", 1)
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "wordload_" & Guid.NewGuid().ToString("N"))
        Dim files = IO.Path.Combine(folder, "files")
        IO.Directory.CreateDirectory(files)
        ' The variables give the document kind, the template version, the client's INN and the UK
        ' number. The INN and UK number are what place the loaded PD under this client's UK.
        WriteSpdWordFile(IO.Path.Combine(files, "spd.docx"),
                         {{"SYSTEM__PS", "SPR_CONFIRM"}, {"SYSTEM__VERSION", "4.0"}, {"RESIDENTS__INN", "7701000018"}, {"PS__N_PS", nPS}},
                         {"1", "10702010/150326/0000118", "15.03.2026", "01_3", "840", "1000,00", "", "", "840", "1000,00", "", "", "1", "", "", "", ""})
        Dim main = MainWindow()
        Try
            ' Bank 1 is current, so the Load menu hides Word loading when it opens. The load below
            ' calls the handler directly all the same.
            Run(main, "mnuLoad_DropDownOpening")
            Assert.False(main.mnuWordLoad.Available)
            Using answers = New ModalAnswers()
                answers.Answer(Of FrmLoadWord)(
                    Sub(f)
                        f.tbPathProtocol.Text = folder
                        f.tbPathToWordFiles.Text = files
                        ' Refresh reads the folder's files, the kind is ticked and shown, and then
                        ' the first listed row is marked through the grid's bound DataTable before
                        ' Load.
                        f.btnRefrech.PerformClick()
                        f.ChkSPR_CONFIRM.Checked = True
                        f.btnShowSPR_CONFIRM.PerformClick()
                        Dim listed = DirectCast(f.GridDoc.DataSource, DataTable)
                        listed.Rows(0)("SELECT_FLAG") = True
                        f.btnLoad.PerformClick()
                    End Sub)
                Run(main, "mnuWordLoad_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Загрузка информации из Word-файла формата АСВКБ завершена"))
            End Using
            Dim loaded = Rows(db.ConnectionString(), "SPR_CONFIRM_SELECT", "@RESIDENT_ID", client.Item1)
            ' Exactly one PD is loaded: the blank fifth row yields none. Its sum "1000,00" arrives
            ' as 1000.
            Dim pd = Assert.Single(loaded.Rows)
            Assert.Equal("10702010/150326/0000118", CStr(pd("N_GTD")))
            Assert.Equal(uk, CInt(pd("PS_ID")))
            Assert.Equal(1000D, CDec(pd("SUMK")))
        Finally
            CloseMainWindow()
            IO.Directory.Delete(folder, True)
        End Try
    End Sub
End Class

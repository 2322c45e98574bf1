' Group 16 of notes/jobs.md, the Service jobs Jobs16_ServiceTests.vb and Jobs16_MoreTests.vb leave, through the main
' window's own menu handlers and the forms they open.

<Collection("Database")>
Public Class Jobs16_ServiceMoreTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    Private Function NewClient(prefix As String) As Tuple(Of Integer, String)
        Dim name = "ООО «" & prefix & " " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Return Tuple.Create(Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@NAMER_FOR_LIST", name, "@TYPE", "U"), name)
    End Function

    ' 16.3 Mass deregistration: the UK numbered «с … по …» the chosen one's are listed; the chosen UK of the client is
    ' closed on the given date and basis, the other stays registered, and a protocol of the run is written to the
    ' protocol folder. The list applied then with no filter set leaves the closed UK out and keeps the other.
    <Fact>
    Public Sub MassDeregistration_ClosesTheChosenUkAndWritesAProtocol()
        Dim client = NewClient("Снятие")
        Dim contract = Insert(db.ConnectionString(), "DOGOVOR_INSERT", "@DOG_ID", "@RESIDENT_ID", client.Item1, "@DOG_NPP", 1, "@VID_KONTR", "1", "@N_KONTR", "К-1603", "@D_KONTR", New Date(2026, 1, 10))
        Dim chosen = Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", client.Item1, "@NAMER", client.Item2, "@N_PS", "16030001/1481/0000/2/1", "@D_PS", New Date(2026, 2, 1), "@PRIZ_138", "2",
                            "@DOG_ID", contract, "@DOG_NPP", 1)
        Dim kept = Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", client.Item1, "@NAMER", client.Item2, "@N_PS", "16030002/1481/0000/2/1", "@D_PS", New Date(2026, 2, 1), "@PRIZ_138", "2")
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "close_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim protocols = gPathProtokol
        Dim listed As String = Nothing, numbered As List(Of Integer) = Nothing, registered As List(Of Integer) = Nothing
        Dim main = MainWindow()
        Try
            gPathProtokol = folder
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmCloseAllPS)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(client.Item2)
                        f.tbN_PS_C.Text = "16030001"
                        f.tbN_PS_PO.Text = "16030001"
                        Run(f, "btnSelect_Click")
                        numbered = f.gridPS.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("PS_ID").Value)).ToList()
                        Dim row = f.gridPS.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PS_ID").Value) = chosen)
                        listed = String.Format("{0} {1} {2:dd.MM.yyyy}", row.Cells("N_PS").Value, row.Cells("N_KONTR").Value, row.Cells("D_KONTR").Value)
                        f.gridPS.ChooseRow(row.Index, True)
                        f.cmbO_CLOSE.Text = "6.1.1"
                        f.tbD_CLOSE.Text = Format(gBaseDate, "dd.MM.yyyy")
                        f.chkXML_VBK.Checked = False
                        ' «Да» to go on; the closing question «Просмотреть протокол?» comes after the button is
                        ' turned off, and is answered «Нет».
                        AddHandler f.btnPrint.EnabledChanged, Sub() answers.Yes = False
                        Run(f, "btnPrint_Click")
                        f.cmbResidents.SelectedIndex = 0
                        f.tbN_PS_C.Text = ""
                        f.tbN_PS_PO.Text = ""
                        Run(f, "btnSelect_Click")
                        registered = f.gridPS.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("PS_ID").Value)).ToList()
                    End Sub)
                Run(main, "mnuMassClose_Click")
                Assert.True(answers.Texts.Any(Function(t) t.Contains("Снято с учета 1 из 1 УК.")), String.Join(" | ", answers.Texts))
            End Using
            Assert.Equal({chosen}, numbered) ' the UK of the numbers «с 16030001 по 16030001» only
            Assert.Equal("16030001/1481/0000/2/1 К-1603 10.01.2026", listed) ' the UK listed with its contract's number and date
            Dim uk = Function(id As Integer) Rows(db.ConnectionString(), "UK_SELECT", "@PS_ID", id).Rows(0)
            Assert.Equal(gBaseDate.Date, CDate(uk(chosen)("D_CLOSE")).Date)
            Assert.Equal("6.1.1", uk(chosen)("O_CLOSE"))
            Assert.True(IsDBNull(uk(kept)("D_CLOSE")))
            Assert.DoesNotContain(chosen, registered) ' the closed UK no longer in the list of those on register
            Assert.Contains(kept, registered)
            Dim protocol = IO.File.ReadAllText(IO.Directory.GetFiles(folder, "Протокол массового снятия с учета от *.txt").Single(), Text.Encoding.Default)
            Assert.Contains("16030001/1481/0000/2/1", protocol)
            Assert.DoesNotContain("16030002/1481/0000/2/1", protocol)
        Finally
            CloseMainWindow()
            gPathProtokol = protocols
            IO.Directory.Delete(folder, True)
        End Try
    End Sub
    ' 16.14 Transfer of all information from one client to another: the first client's UK and payment pass to the
    ' second, whose name the protocol of the transfer names.
    <Fact>
    Public Sub TransferBetweenClients_MovesTheRecordsToTheOtherClient()
        Dim from = NewClient("Отдаёт"), [to] = NewClient("Принимает")
        Dim uk = Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", from.Item1, "@N_PS", "16140001/1481/0000/2/1", "@D_PS", New Date(2026, 2, 1))
        Dim paid = Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", from.Item1, "@PS_ID", uk, "@N_REFER", "1614")
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "move_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim protocols = gPathProtokol
        Dim context = Threading.SynchronizationContext.Current
        Dim main = MainWindow()
        Try
            gPathProtokol = folder
            ' The background transfer reports its end to the window thread, as under the program's message loop.
            Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmTransferInformationCl_to_Cl)(
                    Sub(f)
                        f.cmbResidentsFrom.SelectedValue = from.Item1
                        f.cmbResidentsTo.SelectedValue = [to].Item1
                        Run(f, "btnTransfer_Click")
                    End Sub)
                ' The transfer runs in the background under the progress window, which its end closes.
                answers.Answer(Of FrmProcess)(
                    Sub(p)
                        Dim until = Now.AddSeconds(5)
                        Do While Not p.IsDisposed AndAlso p.Visible AndAlso Now < until
                            Application.DoEvents()
                            Threading.Thread.Sleep(10)
                        Loop
                        If Not p.IsDisposed Then p.DialogResult = DialogResult.OK
                    End Sub)
                Run(main, "mnuTransferBetweenClients_Click")
                Assert.True(answers.Texts.Any(Function(t) t.Contains("Перенос информации от Клиента к Клиенту выполнен.")), String.Join(" | ", answers.Texts))
            End Using
            Assert.Equal([to].Item1, CInt(Rows(db.ConnectionString(), "UK_SELECT", "@PS_ID", uk).Rows(0)("RESIDENT_ID")))
            Assert.Equal([to].Item1, CInt(Rows(db.ConnectionString(), "OPLATA_SELECT").Rows.Cast(Of DataRow).Single(Function(r) CInt(r("OPL_ID")) = paid)("RESIDENT_ID")))
            Dim protocol = IO.File.ReadAllText(IO.Directory.GetFiles(folder, "Протокол переноса информации от *.txt").Single(), Text.Encoding.GetEncoding(1251))
            Assert.Contains("Клиент Банка, к  которому переносится информация : " & [to].Item2, protocol)
        Finally
            CloseMainWindow()
            Threading.SynchronizationContext.SetSynchronizationContext(context)
            gPathProtokol = protocols
            IO.Directory.Delete(folder, True)
        End Try
    End Sub
    ' 16.15 Loading clients from a text file: the file's line becomes a client of the bank, and the protocol, written
    ' beside the file, counts it loaded; «Протокол» opens it in notepad (the system folder's: here the stand-in).
    <Fact>
    Public Sub LoadClientsFromTextFile_AddsTheClientAndWritesAProtocol()
        Dim name = "ООО Из файла " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "csv_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim fields = Enumerable.Repeat("", 25).ToArray()
        fields(0) = "CSV-1615" : fields(1) = name : fields(3) = "7701001615" : fields(21) = "U" : fields(22) = "1" : fields(23) = "643"
        Dim main = MainWindow()
        Dim notepads = Running("notepad.exe")
        Try
            ' In the encoding the loading settings name (16.16).
            IO.File.WriteAllText(IO.Path.Combine(folder, "RESIDENT.D"), String.Join("#", fields) & vbCrLf, Text.Encoding.GetEncoding(If(gCSVFormatFile = "Windows", 1251, 866)))
            Using answers = New ModalAnswers().Answer(Of FrmImportCSV)(
                Sub(f)
                    ' The file as the file dialog gives it here.
                    f.TBoxFileName.Text = IO.Path.Combine(folder, "RESIDENT.D")
                    f.OFD.FileName = f.TBoxFileName.Text
                    Run(f, "BtnRun_Click")
                    Run(f, "BtnProtokol_Click")
                End Sub)
                Run(main, "mnuCSVLoadResident_Click")
                Assert.Empty(answers.Texts)
            End Using
            Assert.Equal({folder.Replace("/"c, "\"c) & "\ProtokolCSV.txt"}, Started("notepad.exe", notepads))
            Dim protocol = IO.File.ReadAllText(IO.Path.Combine(folder, "ProtokolCSV.txt"), Text.Encoding.Default)
            Assert.Contains("Всего записей 1 Успешно обработано 1 Отвергнуто 0", protocol)
            Dim all = Rows(db.ConnectionString(), "RESIDENTS_SELECT").Rows.Cast(Of DataRow)
            Dim loaded = all.Single(Function(r) r("NAMER").ToString() = name)
            Assert.Equal("7701001615", loaded("INN"))
        Finally
            CloseMainWindow()
            IO.Directory.Delete(folder, True)
        End Try
    End Sub
End Class

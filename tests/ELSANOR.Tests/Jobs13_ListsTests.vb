' Group 13 of notes/jobs.md: the credit agreements' items whose lists the database stand-in answers from its rows
' (4512-У ЭСКР and ЭККР, the credit VBK of 6406-У line 13), and the journals that open empty.
Imports System.IO
Imports System.Reflection

<Collection("Database")>
Public Class Jobs13_ListsTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    Private Shared Function Field(Of T)(target As Object, name As String) As T
        Dim f = target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
        If f IsNot Nothing Then Return CType(f.GetValue(target), T)
        Return CType(target.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target), T)
    End Function

    Private Shared Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "cb13l_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>A client with one credit agreement (УК of kind 5) registered with this bank; its number is new.</summary>
    Private Function ClientWithCreditUk(ByRef nPs As String, ByRef psID As Integer) As Integer
        Dim name = "ООО «Кредит " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Dim client = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@NAMER_FOR_LIST", name, "@INN", "7701000013", "@TYPE", "U")
        Insert(db.ConnectionString(), "IN_PART_INSERT", "@PARTNER_ID", "@RESIDENT_ID", client, "@NAMEP", "Lender GmbH", "@KODS", "276", "@NAMES", "ГЕРМАНИЯ")
        nPs = RegisteredUk(db.ConnectionString(), client, "5", psID)
        Return client
    End Function

    ''' <summary>A UK of the client of the kind given (the digit after the bank's number) registered with this bank; its number is new.</summary>
    Friend Shared Function RegisteredUk(connection As String, client As Integer, kind As String, ByRef psID As Integer) As String
        Dim nPs = (New Random().Next(10000000, 99999999)).ToString() & "/1000/0000/" & kind & "/1"
        psID = Insert(connection, "PS_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@N_PS", nPs, "@D_PS", New Date(2024, 2, 1), "@PRIZ_138", "2")
        Insert(connection, "PS_PEREVOD_INSERT", "@PEREVOD_ID", "@RESIDENT_ID", client, "@PS_ID", psID, "@REGNB", "1000/0000",
               "@D_OFORM_PEREVOD", New Date(2024, 2, 1))
        Return nPs
    End Function

    ' 13.17 6406-У → ВБК (кредитные договоры), строка 13: the credit agreement with a payment in the period chosen (8-14
    ' November 2025) is listed (VBK_LIST_TO_CB_S8A); its payment and PD, entered as their editors send them, are written into its VBK's tables of operations and of documents (CRP_VBK_OPLATA_138 answers the UK's
    ' payments, CRP_VBK_CONFIRM_138_FOR_XML its PD).
    <Fact>
    Public Sub CreditVbkLine13_WritesTheUksPayment()
        Dim nPs As String = Nothing, psID As Integer
        Dim client = ClientWithCreditUk(nPs, psID)
        Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client, "@PS_ID", psID, "@NPP", 1, "@D_REFER", New Date(2025, 11, 12),
               "@DIRECTION", "1", "@KODOP", "21100", "@VALP", "978", "@SUMP", 1500D, "@VALK", "978", "@SUMK", 1500D, "@KODS", "276", "@PRIZ_138", "2")
        Rows(db.ConnectionString(), "SPR_CONFIRM_INSERT", "@RESIDENT_ID", client, "@PS_ID", psID, "@SPR_ID", 1, "@NPP", 1, "@KODD", "01_3", "@DIRECTION", 1,
             "@D_PRED", #3/12/2024#, "@D_DOC", #3/11/2024#, "@N_GTD", "10702010/110324/0000333", "@SUMP", 1500D, "@VALP", "978", "@SUMK", 1500D,
             "@UID", BCCAS.Current.User.UID, "@RC", 0)
        Dim folder = NewFolder(), protocols = NewFolder()
        Dim main = MainWindow()
        Dim kept = Common.gPathProtokol
        Common.gPathProtokol = protocols
        Try
            Using answers = New ModalAnswers().Answer(Of FrmSendCB_s10a)(
                Sub(f)
                    f.cmbYear.SelectedItem = "2025"
                    f.cmbMonth.SelectedIndex = 10
                    f.cmbPeriod.SelectedIndex = 1
                    f.tbFilePath.Text = folder
                    f.btnReport.PerformClick()
                End Sub)
                Run(main, "mnuVBKCredit_s10a_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Всего обработано ВБК : 1") AndAlso t.Contains("включено ВБК : 1"))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathProtokol = kept
        End Try
        Dim name = "VBK" & nPs.Substring(0, 8) & "_1000_0000_5_1_1000_0000.xml"
        Dim xml = File.ReadAllText(Path.Combine(ArjExtracted(Path.Combine(folder, "KR_10000000_" & Format(Common.gBaseDate, "yyMMdd") & ".arj")), name))
        Assert.Matches("<Table10 [^>]*nRec=""1""", xml)
        Assert.Contains("<D202>12/11/2025</D202>", xml)
        Assert.Matches("<Table11 [^>]*nRec=""1""", xml)
        Assert.Contains("<D302>10702010/110324/0000333</D302>", xml)
    End Sub

    ' 13.5 4512-У → ЭСКР → Формирование электронных сообщений по УК: the client's credit agreement is offered in the UK
    ' box (PS_SELECT @TYPE 2) and listed (U4512_LIST_ESKR), its contract's UK is not; chosen, its ЭСКР is written to the
    ' folder with a protocol.
    <Fact>
    Public Sub Eskr_BuildsTheMessageOfTheChosenUk()
        Dim nPs As String = Nothing, psID As Integer, contractID As Integer
        Dim client = ClientWithCreditUk(nPs, psID)
        RegisteredUk(db.ConnectionString(), client, "1", contractID)
        Dim folder = NewFolder(), protocols = NewFolder()
        Dim listed As New List(Of String), offered As New List(Of String)
        Dim main = MainWindow()
        Dim keptProtocols = Common.gPathProtokol
        Common.gPathProtokol = protocols
        Try
            Using answers = New ModalAnswers().Answer(Of Frm4512U_ESKR)(
                Sub(f)
                    Dim residents = Field(Of DataSet)(f, "DS_Residents").Tables(0).Rows.Cast(Of DataRow).ToList()
                    f.cmbResidents.SelectedIndex = residents.FindIndex(Function(r) CInt(r("RESIDENT_ID")) = client) + 1
                    offered.AddRange(f.cmbPS.Items.Cast(Of Object).Select(Function(i) CStr(i)))
                    f.TbFilePath.Text = folder
                    f.btnSelect.PerformClick()
                    listed.AddRange(Field(Of DataSet)(f, "DSXml").Tables(0).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("N_PS"))))
                    f.btnSelectAll.PerformClick()
                    f.btnMakeXML.PerformClick()
                End Sub)
                Run(main, "mnuESKR_Make_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Сформированы электронные сообщения ( ЭСКР )"))
            End Using
            Assert.Equal({"< все >", nPs}, offered)
            Assert.Equal({nPs}, listed)
            Dim xml = File.ReadAllText(Path.Combine(folder, VK.MakeXMlFileName_138(nPs)), Text.Encoding.GetEncoding(1251))
            Assert.Contains("<Pasport>" & nPs & "</Pasport>", xml)
            Assert.Contains(nPs, File.ReadAllText(Directory.GetFiles(protocols).Single(), Text.Encoding.Default))
        Finally
            CloseMainWindow()
            Common.gPathProtokol = keptProtocols
        End Try
    End Sub

    ' 13.13 4512-У → ЭККР → Формирование электронных сообщений c копиями документов по УК: the e-copy of the credit
    ' agreement is listed (U4512_LIST_ECKR), that of the client's contract's UK is not; chosen, it is written under its
    ' 4512-У name, kept with the copy. 13.14
    ' Формирование архивных файлов, run twice, packs it into the day's archives _001 and _002, and 13.15 Журнал регистрации
    ' архивных файлов shows _001 in its fields (U4512_ECKR_SELECT answers every column the journal reads).
    <Fact>
    Public Sub Eckr_WritesTheChosenElectronicCopy()
        Dim nPs As String = Nothing, psID As Integer, contractID As Integer, filesID As Integer
        Dim client = ClientWithCreditUk(nPs, psID)
        RegisteredUk(db.ConnectionString(), client, "1", contractID)
        Dim pdf = Text.Encoding.ASCII.GetBytes("%PDF-1.4 copy of the loan agreement")
        ' An e-copy stored in the database (TYPE_SAVE 2) of each UK's agreement, as the e-copy card (FrmGRAFIC_FILESD_NEW) saves it; the credit agreement's last.
        For Each uk In {contractID, psID}
            filesID = Insert(db.ConnectionString(), "GRAFIC_FILES_INSERT", "@FILES_ID", "@RESIDENT_ID", client, "@TYPE_DOC", "PS", "@PS_ID", uk,
                             "@TYPE_SAVE", 2, "@PATH", DBNull.Value, "@NAME_FILE", "loan.pdf", "@PIC", pdf, "@EXTENSION", "PDF", "@NAME_DOC", "Кредитный договор",
                             "@DOCUMENT_NUMBER", "L-1", "@DOCUMENT_DATE", New Date(2024, 1, 15), "@DOCUMENT_PART_NUMBER", 1, "@UID", BCCAS.Current.User.UID)
        Next
        ' The agreement's second part: a second ЭККР of the credit agreement.
        Insert(db.ConnectionString(), "GRAFIC_FILES_INSERT", "@FILES_ID", "@RESIDENT_ID", client, "@TYPE_DOC", "PS", "@PS_ID", psID,
               "@TYPE_SAVE", 2, "@PATH", DBNull.Value, "@NAME_FILE", "loan2.pdf", "@PIC", pdf, "@EXTENSION", "PDF", "@NAME_DOC", "Кредитный договор",
               "@DOCUMENT_NUMBER", "L-1", "@DOCUMENT_DATE", New Date(2024, 1, 15), "@DOCUMENT_PART_NUMBER", 2, "@UID", BCCAS.Current.User.UID)
        Dim bare = ClientWithCreditUk("", 0), folder = NewFolder(), protocols = NewFolder(), listed As New List(Of String)
        Dim main = MainWindow()
        Dim keptProtocols = Common.gPathProtokol
        Common.gPathProtokol = protocols
        Try
            Using answers = New ModalAnswers().Answer(Of Frm4512U_ECKR)(
                Sub(f)
                    Dim residents = Field(Of DataSet)(f, "DS_Residents").Tables(0).Rows.Cast(Of DataRow).ToList()
                    f.TbFilePath.Text = folder
                    f.tbD_BEG.Text = "01.01.2024"
                    ' A client with no e-copy chosen first: its empty list, then the client's, fill the same DataSet.
                    For Each c In {bare, client}
                        f.cmbResidents.SelectedIndex = residents.FindIndex(Function(r) CInt(r("RESIDENT_ID")) = c) + 1
                        f.btnSelect.PerformClick()
                    Next
                    listed.AddRange(Field(Of DataSet)(f, "DSXml").Tables(0).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("N_PS"))))
                    f.btnSelectAll.PerformClick()
                    f.btnMakeEC.PerformClick()
                End Sub)
                Run(main, "mnuECKR_Make_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("данных не найдено"))
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("Ошибка"))
                Assert.Contains(answers.Texts, Function(t) t.Contains("Сформированы электронные сообщения ( ЭККР )"))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathProtokol = keptProtocols
        End Try
        Assert.Equal({nPs, nPs}, listed)
        Dim name = VK.MakeECFileName(nPs, "0000", "20240115", "000001", "PDF")
        Assert.Equal(pdf, File.ReadAllBytes(Path.Combine(folder, name)))
        Dim copy = Rows(db.ConnectionString(), "GRAFIC_FILES_SELECT_BY_ID", "@RESIDENT_ID", client, "@FILES_ID", filesID).Rows(0)
        Assert.Equal(name, CStr(copy("EC4512U")))
        ' Both copies signed: the archive holds the two.
        For Each signed In Directory.GetFiles(folder)
            File.WriteAllText(signed & "." & [GLOBAL].gExpUKEP, "signature")
        Next
        Dim archives = NewFolder(), texts As New List(Of String), shown As String = Nothing
        ' 13.15 «Детализация»: the first copy is saved accepted with the FTS receipt picked; the second, shown next, saved
        ' refused keeps no receipt (not the first's).
        Dim receipt = Path.Combine(NewFolder(), "EK26120001_receipt.xml"), fileID As Integer, copies As Integer() = Nothing, arjs As String() = Nothing
        Dim notice = Path.Combine(NewFolder(), "UVPSKR_notice_001.xml")
        File.WriteAllText(receipt, "<KVIT/>")
        File.WriteAllText(notice, "<UV/>")
        main = MainWindow()
        Dim kept = {Common.gPathToECK4512U_KA_Secret, Common.gPathToECK4512U_ARJ, gPathTemp}
        Common.gPathToECK4512U_KA_Secret = folder
        Common.gPathToECK4512U_ARJ = archives
        gPathTemp = NewFolder()
        Try
            Using answers = New ModalAnswers().Answer(Of Frm4512U_ECKR_ARJ)(
                Sub(f)
                    f.cmbFIO.Text = "Иванов И.И."
                    f.tbDOLGNOST.Text = "Начальник отдела"
                    f.tbTELEFON.Text = "100-00-00"
                    For n = 1 To 2
                        f.btnSelectAll.PerformClick()
                        f.btnMakeFile.PerformClick()
                    Next
                End Sub)
                answers.Yes = True
                Run(main, "mnuECKR_Arj_Click")
                texts.AddRange(answers.Texts)
            End Using
            arjs = Directory.GetFiles(archives).Select(Function(a) Path.GetFileName(a)).OrderBy(Function(a) a).ToArray()
            Dim arj = arjs(0)
            Using answers = New ModalAnswers().
                Answer(Of Frm4512U_ECKR_JOURNAL)(
                    Sub(f)
                        Dim rows = Field(Of DataSet)(f, "DS").Tables(0).Rows.Cast(Of DataRow).ToList()
                        Dim i = rows.FindIndex(Function(r) CStr(r("ARJFILENAME")) = arj), j = rows.FindIndex(Function(r) CStr(r("ARJFILENAME")) = arjs(1))
                        ' _001 saved accepted with the CB's notice; _002, made current after it, saved refused keeps none (not _001's).
                        f.GridDoc.CurrentRowIndex = i
                        f.tbReplyFile.Text = notice
                        f.cmbPR_KVITOK.SelectedIndex = 1
                        f.btnSave.PerformClick()
                        f.GridDoc.CurrentRowIndex = j
                        f.cmbPR_KVITOK.SelectedIndex = 2
                        f.tbPRIM.Text = "Не принят"
                        f.btnSave.PerformClick()
                        rows = Field(Of DataSet)(f, "DS").Tables(0).Rows.Cast(Of DataRow).ToList()
                        f.GridDoc.CurrentRowIndex = i
                        shown = Format(rows(i)("DATE_O"), "dd.MM.yyyy") & " " & f.tbDATE_O.Text
                        fileID = CInt(rows(i)("FILE_ID"))
                        f.btnEdit.PerformClick()
                    End Sub).
                Answer(Of Frm4512U_ECKR_JOURNAL_DETAILS)(
                    Sub(f)
                        copies = Field(Of DataSet)(f, "DS").Tables(0).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("NPP_ID"))).ToArray()
                        f.tbReplyFile.Text = receipt
                        f.cmbStatus_Check.SelectedIndex = 2
                        f.btnSave.PerformClick()
                        f.GridDoc.CurrentRowIndex = 1
                        f.cmbStatus_Check.SelectedIndex = 1
                        f.btnSave.PerformClick()
                    End Sub)
                Run(main, "mnuEСKR_Journal_Click")
                texts.AddRange(answers.Texts)
            End Using
        Finally
            CloseMainWindow()
            Common.gPathToECK4512U_KA_Secret = kept(0)
            Common.gPathToECK4512U_ARJ = kept(1)
            gPathTemp = kept(2)
        End Try
        Assert.DoesNotContain(texts, Function(t) t.Contains("Ошибка"))
        Assert.Matches("^(\d\d\.\d\d\.\d{4}) \1$", shown)
        Dim journal = Rows(db.ConnectionString(), "U4512_ECKR_SELECT").Rows.Cast(Of DataRow).ToList()
        Assert.Equal({Path.GetFileName(notice) & "|True", "|False"},
                     arjs.Select(Function(a) journal.Single(Function(r) CStr(r("ARJFILENAME")) = a)).Select(Function(r) r("REPLY_FILENAME").ToString() & "|" & (Not IsDBNull(r("REPLY"))).ToString()))
        Dim saved = Rows(db.ConnectionString(), "U4512_ECKR_DETAILS_SELECT_BY_FILE_ID", "@FILE_ID", fileID).Rows.Cast(Of DataRow).ToList()
        Assert.Equal({Path.GetFileName(receipt) & "|0|True", "|1|False"},
                     copies.Select(Function(n) saved.Single(Function(r) CInt(r("NPP_ID")) = n)).Select(Function(r) r("REPLY_FILENAME").ToString() & "|" & r("STATUS_CHECK").ToString() & "|" & (Not IsDBNull(r("REPLY"))).ToString()))
        ' The notice and the receipt are stored as they are on disk, with no byte added.
        Assert.Equal(File.ReadAllBytes(notice), CType(journal.Single(Function(r) CStr(r("ARJFILENAME")) = arjs(0))("REPLY"), Byte()))
        Assert.Equal(File.ReadAllBytes(receipt), CType(saved.Single(Function(r) CInt(r("NPP_ID")) = copies(0))("REPLY"), Byte()))
        ' Each correction is stamped: «Дата корректировки» today, «Пользователь, выполнявший корректировку» the user.
        Assert.All(saved.Where(Function(r) copies.Contains(CInt(r("NPP_ID")))), Sub(r) Assert.Equal(Format(Date.Today, "dd.MM.yyyy") & "|Пользователь", String.Format("{0:dd.MM.yyyy}|{1}", r("DKOR"), r("UID_NAME"))))
        ' An auditor moving to _001 (from _002) may open its stored notice, but not delete it.
        Dim buttons As New List(Of String)
        main = MainWindow()
        Try
            AsAuditor(Sub()
                          Using answers = New ModalAnswers().
                              Answer(Of Frm4512U_ECKR_JOURNAL)(
                                  Sub(f)
                                      Dim rows = Field(Of DataSet)(f, "DS").Tables(0).Rows.Cast(Of DataRow).ToList()
                                      For Each a In {arjs(1), arjs(0)}
                                          f.GridDoc.CurrentRowIndex = rows.FindIndex(Function(r) CStr(r("ARJFILENAME")) = a)
                                      Next
                                      buttons.Add(f.btnShowReplyInDB.Enabled & "|" & f.btnDelReplyInDB.Enabled)
                                  End Sub)
                              Run(main, "mnuEСKR_Journal_Click")
                          End Using
                      End Sub)
        Finally
            CloseMainWindow()
        End Try
        Assert.Equal({"True|False"}, buttons)
    End Sub

    ' 13.6 4512-У → ЭСКР → Формирование архивных файлов, then 13.7 Журнал регистрации архивных файлов: the signed
    ' message is packed into the day's archive and registered; the journal lists that archive and shows it in its fields
    ' (U4512_ESKR_SELECT answers every column the journal reads).
    <Fact>
    Public Sub EskrArchive_IsShownInTheJournal()
        Dim nPs As String = Nothing, psID As Integer, otherPs As String = Nothing
        ClientWithCreditUk(nPs, psID)
        ClientWithCreditUk(otherPs, 0)
        Dim messages = NewFolder(), archives = NewFolder(), protocols = NewFolder()
        ReadBCCASSET()
        For Each uk In {nPs, otherPs}
            File.WriteAllText(Path.Combine(messages, VK.MakeXMlFileName_138(uk)), "<TRANSPORT/>")
        Next
        Dim main = MainWindow()
        Dim kept = {Common.gPathToESK4512U_KA_Secret, Common.gPathToESK4512U_ARJ, Common.gPathProtokol}
        Common.gPathToESK4512U_KA_Secret = messages
        Common.gPathToESK4512U_ARJ = archives
        Common.gPathProtokol = protocols
        Dim shown As String = Nothing, texts As List(Of String) = Nothing, arjs As String() = Nothing, arjIDs As Integer() = Nothing
        ' 13.7 «Детализация»: the first UK's message is saved accepted with the FNS receipt picked; the other's, shown next, saved
        ' refused keeps no receipt (not the first's).
        Dim receipt = Path.Combine(NewFolder(), "EK26120002_receipt.xml"), fileID As Integer
        File.WriteAllText(receipt, "<KVIT/>")
        Try
            Using answers = New ModalAnswers().Answer(Of Frm4512U_ESKR_ARJ)(
                Sub(f)
                    f.cmbFIO.Text = "Иванов И.И."
                    f.tbDOLGNOST.Text = "Начальник отдела"
                    f.tbTELEFON.Text = "100-00-00"
                    f.btnSelectAll.PerformClick()
                    f.btnMakeFile.PerformClick()
                    ' A second archive of the day (_002), made in the same window.
                    f.btnSelectAll.PerformClick()
                    f.btnMakeFile.PerformClick()
                End Sub)
                answers.Yes = True
                Run(main, "mnuESKR_Arj_Click")
                texts = answers.Texts.ToList()
            End Using
            arjs = Directory.GetFiles(archives).Select(Function(a) Path.GetFileName(a)).OrderBy(Function(a) a).ToArray()
            Dim arj = arjs(0)
            Dim notice = Path.Combine(NewFolder(), "UV" & Path.GetFileNameWithoutExtension(arj) & ".xml")
            File.WriteAllText(notice, "<UV/>")
            Using answers = New ModalAnswers().
                Answer(Of Frm4512U_ESKR_JOURNAL)(
                    Sub(f)
                        Dim rows = Field(Of DataSet)(f, "DS").Tables(0).Rows.Cast(Of DataRow).ToList()
                        Dim i = rows.FindIndex(Function(r) CStr(r("ARJFILENAME")) = arj)
                        f.GridDoc.CurrentRowIndex = i
                        shown = Format(rows(i)("DATE_O"), "dd.MM.yyyy") & " " & f.tbDATE_O.Text
                        fileID = CInt(rows(i)("FILE_ID"))
                        f.btnEdit.PerformClick()
                        ' «Сохранить»: _001 with its notice (the refill keeps it current, its notice loaded); then _002,
                        ' its status and note changed, keeps none (not _001's).
                        f.tbReplyFile.Text = notice
                        f.cmbPR_KVITOK.SelectedIndex = 1
                        f.btnSave.PerformClick()
                        rows = Field(Of DataSet)(f, "DS").Tables(0).Rows.Cast(Of DataRow).ToList()
                        arjIDs = arjs.Select(Function(a) CInt(rows.Single(Function(r) CStr(r("ARJFILENAME")) = a)("FILE_ID"))).ToArray()
                        f.GridDoc.CurrentRowIndex = rows.FindIndex(Function(r) CStr(r("ARJFILENAME")) = arjs(1))
                        f.cmbPR_KVITOK.SelectedIndex = 2
                        f.tbPRIM.Text = "Повторно"
                        f.btnSave.PerformClick()
                    End Sub).
                Answer(Of Frm4512U_ESKR_JOURNAL_DETAILS)(
                    Sub(f)
                        Dim at = {nPs, otherPs}.Select(Function(uk) Field(Of DataSet)(f, "DS").Tables(0).Rows.Cast(Of DataRow).ToList().FindIndex(Function(r) CStr(r("N_PC")) = uk)).ToArray()
                        f.GridDoc.CurrentRowIndex = at(0)
                        f.tbReplyFile.Text = receipt
                        f.cmbStatus_Check.SelectedIndex = 2
                        f.btnSave.PerformClick()
                        f.GridDoc.CurrentRowIndex = at(1)
                        f.cmbStatus_Check.SelectedIndex = 1
                        f.btnSave.PerformClick()
                    End Sub)
                Run(main, "mnuESKR_Journal_Click")
                texts.AddRange(answers.Texts)
            End Using
        Finally
            CloseMainWindow()
            Common.gPathToESK4512U_KA_Secret = kept(0)
            Common.gPathToESK4512U_ARJ = kept(1)
            Common.gPathProtokol = kept(2)
        End Try
        Assert.DoesNotContain(texts, Function(t) t.Contains("Ошибка"))
        Assert.Matches("^(\d\d\.\d\d\.\d{4}) \1$", shown)
        Dim saved = Rows(db.ConnectionString(), "U4512_ESKR_DETAILS_SELECT_BY_FILE_ID", "@FILE_ID", fileID).Rows.Cast(Of DataRow).ToList()
        Assert.Equal({Path.GetFileName(receipt) & "|0|True", "|1|False"},
                     {nPs, otherPs}.Select(Function(n) saved.Single(Function(r) CStr(r("N_PC")) = n)).Select(Function(r) r("REPLY_FILENAME").ToString() & "|" & r("STATUS_CHECK").ToString() & "|" & (Not IsDBNull(r("REPLY"))).ToString()))
        Dim journal = Rows(db.ConnectionString(), "U4512_ESKR_SELECT").Rows.Cast(Of DataRow).ToList()
        Assert.Equal({"UV" & Path.GetFileNameWithoutExtension(arjs(0)) & ".xml|1|True", "|2|False"},
                     arjIDs.Select(Function(id) journal.Single(Function(r) CInt(r("FILE_ID")) = id)).Select(Function(r) r("REPLY_FILENAME").ToString() & "|" & r("PR_KVITOK").ToString() & "|" & (Not IsDBNull(r("REPLY"))).ToString()))
        ' The notice and the receipt are stored as they are on disk, with no byte added.
        Assert.Equal(Text.Encoding.ASCII.GetBytes("<UV/>"), CType(journal.Single(Function(r) CInt(r("FILE_ID")) = arjIDs(0))("REPLY"), Byte()))
        Assert.Equal(File.ReadAllBytes(receipt), CType(saved.Single(Function(r) CStr(r("N_PC")) = nPs)("REPLY"), Byte()))
        ' An auditor moving to _001 (from _002) may open its stored notice, but not delete it; so too in its «Детализация»
        ' the first UK's receipt (moving from the other's).
        Dim buttons As New List(Of String)
        main = MainWindow()
        Try
            AsAuditor(Sub()
                          Using answers = New ModalAnswers().
                              Answer(Of Frm4512U_ESKR_JOURNAL)(
                                  Sub(f)
                                      Dim rows = Field(Of DataSet)(f, "DS").Tables(0).Rows.Cast(Of DataRow).ToList()
                                      For Each id In {arjIDs(1), arjIDs(0)}
                                          f.GridDoc.CurrentRowIndex = rows.FindIndex(Function(r) CInt(r("FILE_ID")) = id)
                                      Next
                                      buttons.Add(f.btnShowReplyInDB.Enabled & "|" & f.btnDelReplyInDB.Enabled)
                                      f.btnEdit.PerformClick()
                                  End Sub).
                              Answer(Of Frm4512U_ESKR_JOURNAL_DETAILS)(
                                  Sub(f)
                                      Dim rows = Field(Of DataSet)(f, "DS").Tables(0).Rows.Cast(Of DataRow).ToList()
                                      For Each uk In {otherPs, nPs}
                                          f.GridDoc.CurrentRowIndex = rows.FindIndex(Function(r) CStr(r("N_PC")) = uk)
                                      Next
                                      buttons.Add(f.btnShowReplyInDB.Enabled & "|" & f.btnDelReplyInDB.Enabled)
                                  End Sub)
                              Run(main, "mnuESKR_Journal_Click")
                          End Using
                      End Sub)
        Finally
            CloseMainWindow()
        End Try
        Assert.Equal({"True|False", "True|False"}, buttons)
    End Sub

End Class

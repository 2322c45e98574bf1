' Group 13 of notes/jobs.md: exchange with the Bank of Russia (4512-У, 6406-У, 4498-У, 788-П), through the main
' window's menu handlers and the forms they open. The four 4512-У kinds (ЭСВТ, ЭСКР, ЭКВТ, ЭККР) and the two 788-П
' exchanges repeat one path each (build messages, build archive, journal, receive replies): one kind is tested
' per path.
Imports System.IO
Imports System.Reflection

<Collection("Database")>
Public Class Jobs13_CbExchangeTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>A private field of a form (its data sets), or a private control.</summary>
    Private Shared Function Field(Of T)(target As Object, name As String) As T
        Dim f = target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
        If f IsNot Nothing Then Return CType(f.GetValue(target), T)
        Return CType(target.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target), T)
    End Function

    Private Shared Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "cb13_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>A client with one registered contract (УК) whose number is new.</summary>
    Private Function ClientWithUk(ByRef nPs As String, ByRef psID As Integer) As Integer
        Dim name = "ООО «ЦБ " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Dim client = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@NAMER_FOR_LIST", name, "@INN", "7701000013", "@TYPE", "U")
        nPs = (New Random().Next(10000000, 99999999)).ToString() & "/1000/0000/1/1"
        psID = Insert(db.ConnectionString(), "PS_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@N_PS", nPs, "@NAMER", name,
                      "@D_PS", New Date(2024, 2, 1), "@PRIZ_138", "2", "@IS_CONTRACT", 1)
        ' Its non-resident partner, and the contract's registration with this bank (its first transfer row).
        Insert(db.ConnectionString(), "IN_PART_INSERT", "@PARTNER_ID", "@RESIDENT_ID", client, "@NAMEP", "Partner GmbH", "@KODS", "276", "@NAMES", "ГЕРМАНИЯ")
        Insert(db.ConnectionString(), "PS_PEREVOD_INSERT", "@PEREVOD_ID", "@RESIDENT_ID", client, "@PS_ID", psID, "@REGNB", "1000/0000",
               "@D_OFORM_PEREVOD", New Date(2024, 2, 1))
        Return client
    End Function

    ' 13.1 4512-У → ЭСВТ → Формирование электронных сообщений по УК: the client's UK is listed, chosen, and its ЭСВТ
    ' is written to the folder with a protocol; its credit agreement (ЭСКР's) is neither listed nor offered in the UK box.
    ' (13.5 ЭСКР, 13.9 ЭКВТ, 13.13 ЭККР take the same path.)
    <Fact>
    Public Sub Esvt_BuildsTheMessageOfTheChosenUk()
        Dim nPs As String = Nothing, psID As Integer, creditID As Integer
        Dim client = ClientWithUk(nPs, psID)
        Jobs13_ListsTests.RegisteredUk(db.ConnectionString(), client, "5", creditID)
        Dim folder = NewFolder(), protocols = NewFolder()
        Dim listed As New List(Of String), offered As New List(Of String)
        Dim main = MainWindow()
        Dim keptProtocols = Common.gPathProtokol
        Common.gPathProtokol = protocols
        Try
            Using answers = New ModalAnswers().Answer(Of Frm4512U_ESVT)(
                Sub(f)
                    Dim residents = Field(Of DataSet)(f, "DS_Residents").Tables(0).Rows.Cast(Of DataRow).ToList()
                    f.cmbResidents.SelectedIndex = residents.FindIndex(Function(r) CInt(r("RESIDENT_ID")) = client) + 1
                    offered.AddRange(f.cmbPS.Items.Cast(Of Object).Select(Function(x) x.ToString()))
                    f.TbFilePath.Text = folder
                    f.btnSelect.PerformClick()
                    Dim list = Field(Of DataSet)(f, "DSXml").Tables(0)
                    listed.AddRange(list.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("N_PS"))))
                    f.btnSelectAll.PerformClick()
                    f.btnMakeXML.PerformClick()
                End Sub)
                Run(main, "mnuESVT_Make_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Сформированы электронные сообщения ( ЭСВТ )"))
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("УК с одинаковыми номерами"))
            End Using
            Assert.Equal({"< все >", nPs}, offered)
            Assert.Equal({nPs}, listed)
            Dim xml = File.ReadAllText(Path.Combine(folder, VK.MakeXMlFileName_138(nPs)), Text.Encoding.GetEncoding(1251))
            Assert.Contains("<Pasport>" & nPs & "</Pasport>", xml)
            Assert.Contains(nPs, File.ReadAllText(Directory.GetFiles(protocols, "ESVT*.txt").Single(), Text.Encoding.Default))
        Finally
            CloseMainWindow()
            Common.gPathProtokol = keptProtocols
        End Try
    End Sub

    ' 13.3 4512-У → ЭСВТ → Журнал регистрации архивных файлов: the registered archive is listed; marked «Принят» with
    ' the CB's notice file, which is stored with it, and shown with its status by name and its message counted; «Принят»
    ' with «Только … квитанция(и) о непринятии» leaves it out (its message is not refused). (13.7, 13.11, 13.15 and the
    ' 788-П journals 13.31, 13.35 take the same path.)
    <Fact>
    Public Sub EsvtJournal_StoresTheArchivesStatusAndNotice()
        ReadBCCASSET()
        Dim arj = "AE_" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".ARJ"
        Dim id = Insert(db.ConnectionString(), "U4512_ESVT_INSERT", "@FILE_ID", "@NUM_F", 1, "@DATE_F", Common.gBaseDate.Date,
                        "@DATE_O", Common.gBaseDate.Date, "@ARJFILENAME", arj, "@ARJFILEPATH", Path.GetTempPath(), "@PR_KVITOK", "0")
        Insert(db.ConnectionString(), "U4512_ESVT_DETAILS_INSERT", "@NPP_ID", "@BANK_ID", 1, "@FILE_ID", id, "@N_PC", (New Random().Next(10000000, 99999999)).ToString() & "/1000/0000/1/1",
               "@D_ES", Common.gBaseDate.Date, "@SIZE_ES", 100, "@ND", "1")
        Dim notice = Path.Combine(NewFolder(), "UV_" & arj & ".xml")
        File.WriteAllText(notice, "<?xml version=""1.0""?><Уведомление/>")
        Dim listed As New List(Of String), shown As String = Nothing, refused As Boolean = True
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of Frm4512U_ESVT_JOURNAL)(
            Sub(f)
                Dim rows = Field(Of DataSet)(f, "DS").Tables(0).Rows.Cast(Of DataRow).ToList()
                listed.AddRange(rows.Select(Function(r) CStr(r("ARJFILENAME"))))
                f.GridDoc.CurrentRowIndex = rows.FindIndex(Function(r) CInt(r("FILE_ID")) = id)
                f.cmbPR_KVITOK.SelectedIndex = 1
                f.tbReplyFile.Text = notice
                f.btnSave.PerformClick()
                Dim row = Field(Of DataSet)(f, "DS").Tables(0).Rows.Cast(Of DataRow).Single(Function(r) CInt(r("FILE_ID")) = id)
                shown = String.Join("|", {"PR_KVITOK_NAME", "COUNT_PS", "COUNT_ES_SEND", "COUNT_ES_ERROR", "STATUS_CHECK_DESCR"}.Select(Function(c) row(c).ToString()))
                f.cmbPR_KVITOK_USL.SelectedIndex = 2
                f.chkSTATUS_MINUS_CHECK.Checked = True
                f.btnSelect.PerformClick()
                refused = Field(Of DataSet)(f, "DS").Tables(0).Rows.Cast(Of DataRow).Any(Function(r) CInt(r("FILE_ID")) = id)
            End Sub)
            Try
                Run(main, "mnuESVT_Journal_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.Contains(answers.Texts, Function(t) t.Contains("Изменения внесены в базу данных."))
        End Using
        Assert.Contains(arj, listed)
        Assert.Equal("Принят|1|1|0|Нет", shown)
        Assert.False(refused)
        Dim saved = Rows(db.ConnectionString(), "U4512_ESVT_SELECT").Rows.Cast(Of DataRow).Single(Function(r) CInt(r("FILE_ID")) = id)
        Assert.Equal("1", CStr(saved("PR_KVITOK")))
        Assert.Equal(Path.GetFileName(notice), CStr(saved("REPLY_FILENAME")))
        Assert.Equal(File.ReadAllBytes(notice), CType(saved("REPLY"), Byte()).Take(CInt(New FileInfo(notice).Length)).ToArray())
    End Sub

    ' 13.4 4512-У → ЭСВТ → Приём уведомлений о принятии (непринятии) архивных файлов: the CB's notice in the notices
    ' folder is read, its archive marked accepted with the notice stored, and the notice moved into the dated
    ' folder. (13.8, 13.12, 13.16 and the 788-П receptions 13.32, 13.36 take the same path.)
    <Fact>
    Public Sub EsvtNotice_MarksTheArchiveAccepted()
        ReadBCCASSET()
        Dim arj = "AE_" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".ARJ"
        Dim id = Insert(db.ConnectionString(), "U4512_ESVT_INSERT", "@FILE_ID", "@NUM_F", 1, "@DATE_F", New Date(2026, 12, 10),
                        "@DATE_O", New Date(2026, 12, 10), "@ARJFILENAME", arj, "@ARJFILEPATH", Path.GetTempPath(), "@PR_KVITOK", "0")
        Dim folder = NewFolder()
        Dim notice = Path.Combine(folder, "UVPSEI_" & arj & ".xml")
        File.WriteAllText(notice, "<?xml version=""1.0"" encoding=""windows-1251""?><UV><ARH>" & arj & "</ARH><REZ_ARH>принят</REZ_ARH>" &
                          "<DATE_ARH>10/12/2026</DATE_ARH><DATE_UV>11/12/2026</DATE_UV><TIME_UV>10:15:30</TIME_UV><SIZE_ARH>1024</SIZE_ARH>" &
                          "<OPER>ЦБ</OPER><TEL_OPER>1</TEL_OPER></UV>", Text.Encoding.GetEncoding(1251))
        Dim main = MainWindow()
        Dim kept = Common.gPathToESC4512U_UVED
        Common.gPathToESC4512U_UVED = folder
        Dim moved As String = Nothing
        Try
            Using answers = New ModalAnswers().Answer(Of Frm4512U_ESVT_ARJ_KVIT)(
                Sub(f)
                    moved = Path.Combine(folder, f.tbNewDirectory.Text, Path.GetFileName(notice))
                    f.btnSaveKvitok.PerformClick()
                End Sub)
                Run(main, "mnuESVT_UV_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Приём уведомлений осуществлён успешно."))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathToESC4512U_UVED = kept
        End Try
        Dim saved = Rows(db.ConnectionString(), "U4512_ESVT_SELECT").Rows.Cast(Of DataRow).Single(Function(r) CInt(r("FILE_ID")) = id)
        Assert.Equal("1", CStr(saved("PR_KVITOK")))
        Assert.Equal(New Date(2026, 12, 11, 10, 15, 30), CDate(saved("D_REPLY")))
        Assert.Equal(Path.GetFileName(notice), CStr(saved("REPLY_FILENAME")))
        Assert.False(File.Exists(notice))
        Assert.True(File.Exists(moved))
    End Sub

    ' 13.27 4498-У → Настройка → Настройка перечня нарушений: a norm added through its editor is listed.
    <Fact>
    Public Sub ViolationNorms_AddedNormIsListed()
        Dim act = "Инструкция " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim listed As New List(Of String)
        Dim main = MainWindow()
        Using answers = New ModalAnswers().
            Answer(Of Frm4498U_TYPES_VIOLATIONS)(
                Sub(f)
                    f.tbNAME_REGULATORY_ACT.Text = act
                    f.tbD_ACCEPT_AKT.Text = "16.08.2017"
                    f.tbN_ACCEPT_AKT.Text = "181-И"
                    f.tbPARAGRAPH_NUMBER.Text = "5.7"
                    Run(f, "FillN_PUNKT")
                    f.BtnAdd.PerformClick()
                End Sub).
            Answer(Of Frm4498U_List_TYPES_VIOLATIONS)(
                Sub(f)
                    f.BtnAdd.PerformClick()
                    ' The list as TYPES_VIOLATIONS_SELECT gives it: act, its date, its point.
                    listed.AddRange(f.GridList.Rows.Cast(Of DataGridViewRow).Select(
                        Function(r) String.Join("|", r.Cells("NAME_REGULATORY_ACT").Value, Format(r.Cells("D_ACCEPT_AKT").Value, "dd.MM.yyyy"), r.Cells("N_PUNKT").Value)))
                End Sub)
            Try
                Run(main, "mnu4498U_Types_Violations_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.Contains(answers.Texts, Function(t) t.Contains("Норма нормативного правового акта добавлена в базу данных."))
        End Using
        Assert.Contains(act & "|16.08.2017|5.7", listed)
    End Sub

    ' 13.28 4498-У → Настройка → Настройка выявления нарушений: the automatic mode's checks go to the settings file and
    ' the date options to the database.
    <Fact>
    Public Sub ViolationDetectionSettings_AreSaved()
        Dim check As Boolean, moveDate As Boolean
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of Frm4498U_Tuner)(
            Sub(f)
                f.chk138_2_3.Checked = Not f.chk138_2_3.Checked
                f.chkDATE_CHECK_MOVE_TO_NEAR_WORK_DAY.Checked = Not f.chkDATE_CHECK_MOVE_TO_NEAR_WORK_DAY.Checked
                check = f.chk138_2_3.Checked
                moveDate = f.chkDATE_CHECK_MOVE_TO_NEAR_WORK_DAY.Checked
                f.btnSave.PerformClick()
            End Sub)
            Try
                Run(main, "mnu4498U_Tuner_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.Contains(answers.Texts, Function(t) t.Contains("для режима автоматического выявления нарушений, выполнено."))
        End Using
        Assert.Equal(If(check, "1", "0"), INIFILES.GetPrivateIni(Common.gAppName, "I_138_2_3", Common.gBCCASSETFileName))
        Assert.Equal(If(moveDate, "1", "0"), CStr(Rows(db.ConnectionString(), "TUNER_DATA_SELECT_BY_NAME", "@P_NAME", "DATE_CHECK_MOVE_TO_NEAR_WORK_DAY").Rows(0)("P_VALUE")))
        Assert.Equal("0", CStr(Rows(db.ConnectionString(), "TUNER_DATA_SELECT_BY_NAME", "@P_NAME", "DATE_VIOLATION_MOVE_TO_NEAR_WORK_DAY").Rows(0)("P_VALUE")))
        ' The check as it was, for the other tests.
        INIFILES.SetPrivateIni(Common.gAppName, "I_138_2_3", If(check, "0", "1"), Common.gBCCASSETFileName)
        [GLOBAL].bln138_2_3_AUTO = Not check
    End Sub

    ' 13.9 4512-У → ЭКВТ → Формирование электронных сообщений c копиями документов по УК: the chosen e-copy of the UK's
    ' document is written under its 4512-У name and the name kept with the copy; 13.10 Формирование архивных файлов
    ' packs it into the day's archive, and 13.11 Журнал регистрации архивных файлов shows that archive in its fields
    ' (U4512_ECVT_SELECT answers every column the journal reads). (13.13-13.15 ЭККР: Jobs13_ListsTests.)
    <Fact>
    Public Sub Ecvt_WritesTheChosenElectronicCopy()
        Dim nPs As String = Nothing, psID As Integer, creditID As Integer
        Dim client = ClientWithUk(nPs, psID)
        Jobs13_ListsTests.RegisteredUk(db.ConnectionString(), client, "5", creditID)
        Dim pdf = Text.Encoding.ASCII.GetBytes("%PDF-1.4 copy of the contract")
        ' An e-copy stored in the database (TYPE_SAVE 2) of the UK's contract, as the e-copy card (FrmGRAFIC_FILESD_NEW) saves it:
        ' the list works out its DOCUMENT_EXT from the EXTENSION chosen. One of the client's credit agreement too: ЭККР's, not listed.
        Dim filesID = {psID, creditID}.Select(Function(uk) Insert(db.ConnectionString(), "GRAFIC_FILES_INSERT", "@FILES_ID", "@RESIDENT_ID", client, "@TYPE_DOC", "PS", "@PS_ID", uk,
                             "@TYPE_SAVE", 2, "@PATH", DBNull.Value, "@NAME_FILE", "contract.pdf", "@PIC", pdf, "@EXTENSION", "PDF", "@NAME_DOC", "Контракт",
                             "@DOCUMENT_NUMBER", "K-1", "@DOCUMENT_DATE", New Date(2024, 1, 15), "@DOCUMENT_PART_NUMBER", 1, "@UID", BCCAS.Current.User.UID)).ToArray()(0)
        ' A payment under the UK and one of no UK, each with its e-copy as the e-copy card types it (TYPE_DOC OPLATA, OPL_ID
        ' only): the first is formed under its UK's number, the second (no UK number to name its file by) is not listed.
        Dim paymentPdf = Text.Encoding.ASCII.GetBytes("%PDF-1.4 copy of the payment")
        Dim payments = {psID, 0}.Select(Function(uk, i) Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID",
            New Object() {"@RESIDENT_ID", client, "@NPP", i + 1, "@DIRECTION", 1, "@KODOP", "11100", "@VALP", "840", "@SUMP", 50D, "@D_PLAT", New Date(2024, 2, 10),
                          "@N_PLAT", "ПП-" & (i + 1), "@D_REFER", New Date(2024, 2, 10), "@N_REFER", "REF-" & (i + 1), "@PRIZ_138", "2"}.
            Concat(If(uk = 0, New Object() {}, {"@PS_ID", uk})).ToArray())).ToArray()
        For i = 0 To 1
            Insert(db.ConnectionString(), "GRAFIC_FILES_INSERT", "@FILES_ID", "@RESIDENT_ID", client, "@TYPE_DOC", "OPLATA", "@OPL_ID", payments(i),
                   "@TYPE_SAVE", 2, "@PATH", DBNull.Value, "@NAME_FILE", "payment.pdf", "@PIC", paymentPdf, "@EXTENSION", "PDF", "@NAME_DOC", "Платёж",
                   "@DOCUMENT_NUMBER", "P-" & (i + 1), "@DOCUMENT_DATE", New Date(2024, 2, 10 + i), "@DOCUMENT_PART_NUMBER", 1, "@UID", BCCAS.Current.User.UID)
        Next
        Dim bare = ClientWithUk("", 0), folder = NewFolder(), protocols = NewFolder(), listed As New List(Of String)
        Dim main = MainWindow()
        Dim keptProtocols = Common.gPathProtokol
        Common.gPathProtokol = protocols
        Try
            Using answers = New ModalAnswers().Answer(Of Frm4512U_ECVT)(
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
                Run(main, "mnuECVT_Make_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("данных не найдено"))
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("Ошибка"))
                Assert.Contains(answers.Texts, Function(t) t.Contains("Сформированы электронные сообщения ( ЭКВТ )"))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathProtokol = keptProtocols
        End Try
        Assert.Equal({nPs, nPs}, listed)
        Dim name = VK.MakeECFileName(nPs, "0000", "20240115", "000001", "PDF")
        Assert.Equal(pdf, File.ReadAllBytes(Path.Combine(folder, name)))
        Dim paymentName = VK.MakeECFileName(nPs, "0001", "20240210", "000001", "PDF")
        Assert.Equal(paymentPdf, File.ReadAllBytes(Path.Combine(folder, paymentName)))
        Assert.Equal({name, paymentName}.OrderBy(Function(x) x), Directory.GetFiles(folder).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x))
        Dim copy = Rows(db.ConnectionString(), "GRAFIC_FILES_SELECT_BY_ID", "@RESIDENT_ID", client, "@FILES_ID", filesID).Rows(0)
        Assert.Equal(name, CStr(copy("EC4512U")))
        Assert.Contains(name, File.ReadAllText(Directory.GetFiles(protocols, "ECVT*.txt").Single(), Text.Encoding.Default))
        ' Both copies signed: the archive holds the two.
        For Each signed In {name, paymentName}
            File.WriteAllText(Path.Combine(folder, signed & "." & [GLOBAL].gExpUKEP), "signature")
        Next
        Dim archives = NewFolder(), texts As New List(Of String), shown As String = Nothing
        ' 13.11 «Детализация»: the first copy is saved accepted with the FTS receipt picked; the second, shown next, saved
        ' refused keeps no receipt (not the first's).
        Dim receipt = Path.Combine(NewFolder(), "EC26120001_receipt.xml"), fileID As Integer, copies As Integer() = Nothing
        File.WriteAllText(receipt, "<KVIT/>")
        main = MainWindow()
        Dim kept = {Common.gPathToECC4512U_KA_Secret, Common.gPathToECC4512U_ARJ, gPathTemp, Common.gPathProtokol}
        Common.gPathProtokol = protocols
        Common.gPathToECC4512U_KA_Secret = folder
        Common.gPathToECC4512U_ARJ = archives
        gPathTemp = NewFolder()
        Try
            Using answers = New ModalAnswers().Answer(Of Frm4512U_ECVT_ARJ)(
                Sub(f)
                    f.cmbFIO.Text = "Иванов И.И."
                    f.tbDOLGNOST.Text = "Начальник отдела"
                    f.tbTELEFON.Text = "100-00-00"
                    f.btnSelectAll.PerformClick()
                    f.btnMakeFile.PerformClick()
                End Sub)
                answers.Yes = True
                Run(main, "mnuECVT_Arj_Click")
                texts.AddRange(answers.Texts)
            End Using
            Dim arj = Path.GetFileName(Directory.GetFiles(archives).Single())
            Using answers = New ModalAnswers().
                Answer(Of Frm4512U_ECVT_JOURNAL)(
                    Sub(f)
                        Dim rows = Field(Of DataSet)(f, "DS").Tables(0).Rows.Cast(Of DataRow).ToList()
                        Dim i = rows.FindIndex(Function(r) CStr(r("ARJFILENAME")) = arj)
                        f.GridDoc.CurrentRowIndex = i
                        shown = Format(rows(i)("DATE_O"), "dd.MM.yyyy") & " " & f.tbDATE_O.Text
                        fileID = CInt(rows(i)("FILE_ID"))
                        f.btnEdit.PerformClick()
                    End Sub).
                Answer(Of Frm4512U_ECVT_JOURNAL_DETAILS)(
                    Sub(f)
                        copies = Field(Of DataSet)(f, "DS").Tables(0).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("NPP_ID"))).ToArray()
                        f.tbReplyFile.Text = receipt
                        f.cmbStatus_Check.SelectedIndex = 2
                        f.btnSave.PerformClick()
                        f.GridDoc.CurrentRowIndex = 1
                        f.cmbStatus_Check.SelectedIndex = 1
                        f.btnSave.PerformClick()
                    End Sub)
                Run(main, "mnuEСVT_Journal_Click")
                texts.AddRange(answers.Texts)
            End Using
        Finally
            CloseMainWindow()
            Common.gPathToECC4512U_KA_Secret = kept(0)
            Common.gPathToECC4512U_ARJ = kept(1)
            gPathTemp = kept(2)
            Common.gPathProtokol = kept(3)
        End Try
        Assert.DoesNotContain(texts, Function(t) t.Contains("Ошибка"))
        Assert.Matches("^(\d\d\.\d\d\.\d{4}) \1$", shown)
        Dim saved = Rows(db.ConnectionString(), "U4512_ECVT_DETAILS_SELECT_BY_FILE_ID", "@FILE_ID", fileID).Rows.Cast(Of DataRow).ToList()
        Assert.Equal({Path.GetFileName(receipt) & "|0|True", "|1|False"},
                     copies.Select(Function(n) saved.Single(Function(r) CInt(r("NPP_ID")) = n)).Select(Function(r) r("REPLY_FILENAME").ToString() & "|" & r("STATUS_CHECK").ToString() & "|" & (Not IsDBNull(r("REPLY"))).ToString()))
        Assert.Equal(File.ReadAllBytes(receipt), CType(saved.Single(Function(r) CInt(r("NPP_ID")) = copies(0))("REPLY"), Byte()))
    End Sub

    ' 13.2 4512-У → ЭСВТ → Формирование архивных файлов: the signed messages are listed and packed into the day's
    ' archive in the archive folder, and the archive is registered in the journal with its message (U4512_ESVT_INSERT
    ' answers the new header's FILE_ID; the detail names the UK of the message).
    <Fact>
    Public Sub EsvtArchive_PacksTheMessages()
        Dim nPs As String = Nothing, psID As Integer, otherPs As String = Nothing, otherID As Integer
        ClientWithUk(nPs, psID)
        ClientWithUk(otherPs, otherID)
        Dim messages = NewFolder(), archives = NewFolder(), protocols = NewFolder()
        ReadBCCASSET()
        Dim message = Path.Combine(messages, VK.MakeXMlFileName_138(nPs)), other = Path.Combine(messages, VK.MakeXMlFileName_138(otherPs))
        File.WriteAllText(message, "<TRANSPORT/>")
        File.WriteAllText(other, "<TRANSPORT/>")
        Dim before = Rows(db.ConnectionString(), "U4512_ESVT_SELECT").Rows.Count
        Dim listed As New List(Of String)
        Dim main = MainWindow()
        Dim kept = {Common.gPathToESC4512U_KA_Secret, Common.gPathToESC4512U_ARJ, Common.gPathProtokol}
        Common.gPathToESC4512U_KA_Secret = messages
        Common.gPathToESC4512U_ARJ = archives
        Common.gPathProtokol = protocols
        Try
            Using answers = New ModalAnswers().Answer(Of Frm4512U_ESVT_ARJ)(
                Sub(f)
                    listed.AddRange(Field(Of DataSet)(f, "DSXml").Tables(0).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("FileName"))))
                    f.cmbFIO.Text = "Иванов И.И."
                    f.tbDOLGNOST.Text = "Начальник отдела"
                    f.tbTELEFON.Text = "100-00-00"
                    f.btnSelectAll.PerformClick()
                    f.btnMakeFile.PerformClick()
                End Sub)
                answers.Yes = True
                Run(main, "mnuESVT_Arj_Click")
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("Ошибка"))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathToESC4512U_KA_Secret = kept(0)
            Common.gPathToESC4512U_ARJ = kept(1)
            Common.gPathProtokol = kept(2)
        End Try
        Assert.Equal({Path.GetFileName(message), Path.GetFileName(other)}.OrderBy(Function(x) x), listed.OrderBy(Function(x) x))
        Assert.Contains(Path.GetFileName(message), ArjListing(Directory.GetFiles(archives).Single()))
        Dim journal = Rows(db.ConnectionString(), "U4512_ESVT_SELECT").Rows
        Assert.Equal(before + 1, journal.Count)
        Dim header = journal(journal.Count - 1)
        Assert.Equal(Path.GetFileName(Directory.GetFiles(archives).Single()), CStr(header("ARJFILENAME")))
        Dim details = Rows(db.ConnectionString(), "U4512_ESVT_DETAILS_SELECT_BY_FILE_ID", "@FILE_ID", header("FILE_ID")).Rows.Cast(Of DataRow).ToList()
        Assert.Equal({psID, otherID}.OrderBy(Function(x) x), details.Select(Function(r) CInt(r("PS_ID"))).OrderBy(Function(x) x))
        ' 13.3 Журнал регистрации архивных файлов → «Детализация»: the archive's message is shown in the fields; the journal
        ' of FTS receipts lists it, for the archive's number, with its archive. The other UK's message, shown next and saved
        ' refused, keeps no receipt (not the one just stored with the first).
        Dim detailed As New List(Of String), received As New List(Of String)
        Dim at = details.FindIndex(Function(r) CStr(r("N_PC")) = nPs) + 1
        Dim receipt = Path.Combine(NewFolder(), "ES26120001_receipt.xml")
        File.WriteAllText(receipt, "<KVIT/>")
        main = MainWindow()
        Try
            Using answers = New ModalAnswers().
                Answer(Of Frm4512U_ESVT_JOURNAL)(
                    Sub(f)
                        Dim rows = Field(Of DataSet)(f, "DS").Tables(0).Rows.Cast(Of DataRow).ToList()
                        f.GridDoc.CurrentRowIndex = rows.FindIndex(Function(r) CInt(r("FILE_ID")) = CInt(header("FILE_ID")))
                        f.btnEdit.PerformClick()
                    End Sub).
                Answer(Of Frm4512U_ESVT_JOURNAL_DETAILS)(
                    Sub(f)
                        ' «Статус ЭСВТ» names the message's status, also once «Сохранить» stores the receipt of acceptance chosen.
                        Dim shown = Sub() detailed.AddRange(Field(Of DataSet)(f, "DS").Tables(0).Rows.Cast(Of DataRow).Where(Function(r) CStr(r("N_PC")) = nPs).Select(Function(r) CStr(r("N_PC")) & "|" & f.LbCount.Text & "|" & r("STATUS_CHECK_DESCR").ToString()))
                        f.GridDoc.CurrentRowIndex = at - 1
                        shown()
                        f.tbReplyFile.Text = receipt
                        f.cmbStatus_Check.SelectedIndex = 2
                        f.btnSave.PerformClick()
                        shown()
                        f.GridDoc.CurrentRowIndex = details.FindIndex(Function(r) CStr(r("N_PC")) = otherPs)
                        f.cmbStatus_Check.SelectedIndex = 1
                        f.btnSave.PerformClick()
                    End Sub).
                Answer(Of Frm4512U_ESVT_JOURNAL_KVIT_RECEIVE)(
                    Sub(f)
                        f.tbNUM_F_BEG.Text = CStr(header("NUM_F"))
                        f.tbNUM_F_END.Text = CStr(header("NUM_F"))
                        f.btnSelect.PerformClick()
                        received.AddRange(Field(Of DataSet)(f, "DS").Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r("N_PC").ToString() & "|" & r("ARJFILENAME").ToString() & "|" & r("NUM_F").ToString()))
                    End Sub)
                Run(main, "mnuESVT_Journal_Click")
                Run(main, "mnuESVT_Journal_Kvit_Click")
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("Ошибка"))
            End Using
        Finally
            CloseMainWindow()
        End Try
        Assert.Equal({nPs & "|" & at & " / 2|Отправлено (ожидает квитанции о принятии/непринятии)", nPs & "|" & at & " / 2|Получена квитанция о принятии"}, detailed)
        Assert.Contains(nPs & "|" & CStr(header("ARJFILENAME")) & "|" & CStr(header("NUM_F")), received)
        Assert.All(received, Function(r) r.EndsWith("|" & CStr(header("NUM_F"))))
        Dim saved = Rows(db.ConnectionString(), "U4512_ESVT_DETAILS_SELECT_BY_FILE_ID", "@FILE_ID", header("FILE_ID")).Rows.Cast(Of DataRow).ToList()
        Assert.Equal({Path.GetFileName(receipt) & "|0|True", "|1|False"},
                     {nPs, otherPs}.Select(Function(n) saved.Single(Function(r) CStr(r("N_PC")) = n)).Select(Function(r) r("REPLY_FILENAME").ToString() & "|" & r("STATUS_CHECK").ToString() & "|" & (Not IsDBNull(r("REPLY"))).ToString()))
    End Sub

    ' 13.21 4498-У → Выявление нарушений: detection for the chosen period is run and its violations listed, those of
    ' another period not; «Экспорт в Excel» writes the list to a workbook.
    <Fact>
    Public Sub Violations_DetectionListsThePeriodsViolations()
        Dim nPs As String = Nothing, psID As Integer
        Dim client = ClientWithUk(nPs, psID)
        Dim listed As New List(Of Integer)
        Dim ids As New List(Of Integer)
        Dim exported As New List(Of String)
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of Frm4498U)(
            Sub(f)
                Dim year = Field(Of ComboBox)(f, "cmbYear").Text
                Dim month = (Field(Of ComboBox)(f, "cmbMonth").SelectedIndex + 1).ToString("00")
                Dim decade = Field(Of ComboBox)(f, "cmbDecade").SelectedIndex + 1
                For Each period In {month, If(month = "01", "02", "01")}
                    ids.Add(Insert(db.ConnectionString(), "VIOLATIONS_INSERT", "@VIOLATION_ID", "@YEAR", year, "@MONTH", period, "@DECADE", decade,
                                   "@RESIDENT_ID", client, "@PS_ID", psID, "@DATE_VIOLATION", New Date(2024, 3, 1), "@KOD_VAL", "840",
                                   "@SUM_VIOLATION", 1000D, "@N_ACCEPT_AKT", "181-И", "@N_PUNKT", "5.7", "@NAMER", "ООО", "@VIOLATION_NPP", 1))
                Next
                f.BtnRunFilter.PerformClick()
                Dim grid = Field(Of DataGridView)(f, "GridVIOL")
                listed.AddRange(grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("VIOLATION_ID").Value)))
                Dim before = Directory.GetFiles(Path.GetTempPath(), "АСВКБ_нарушения_*.xlsx")
                Try
                    Run(f, "btnExportToExcel_Click")
                Catch ex As ComponentModel.Win32Exception
                    ' No program on this machine opens the workbook written.
                End Try
                exported.AddRange(Directory.GetFiles(Path.GetTempPath(), "АСВКБ_нарушения_*.xlsx").Except(before))
            End Sub)
            answers.Yes = True
            Try
                Run(main, "mnu4498_Make_ES_EVBK_ESPD_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("Ошибка при выполнении"))
        End Using
        Assert.Contains(ids(0), listed)
        Assert.DoesNotContain(ids(1), listed)
        Using book As New ClosedXML.Excel.XLWorkbook(exported.Single())
            Assert.Equal(listed.Count + 1, book.Worksheet(1).RowsUsed().Count())
        End Using
        File.Delete(exported.Single())
    End Sub

    ' 13.22 Выявление нарушений → «Добавить» → «Добавить нарушение»: two violations entered by hand for the client, with the
    ' norm picked from the list of norms, are saved for the chosen period and listed; «Изменить» on the first, its sum
    ' changed in the card and «Записать»: the list the card refreshes shows it, under its own keys, with the new sum, and
    ' every other violation as it was.
    ' 13.21 The list shows both «Включено в ЭС»; the row menu offers «Исключить из ЭС» on the second, which takes it out
    ' (the menu then offers «Включить в ЭС», which brings it back); the edited first stays included, and the filter
    ' «Запись включена в ЭС» lists it, «Запись не включена в ЭС» the second while it is out. «Закрыть для редактирования»
    ' then closes the second: «Запись открыта для коррекции» lists the first, «Запись закрыта для коррекции» the second.
    <Fact>
    Public Sub Violations_AddedByHandIsSavedAndListed()
        Dim nPs As String = Nothing, psID As Integer
        Dim client = ClientWithUk(nPs, psID)
        Dim norm = Insert(db.ConnectionString(), "TYPES_VIOLATIONS_INSERT", "@VIOLATION_TYPE", "@N_ACCEPT_AKT", "181-И",
                          "@D_ACCEPT_AKT", New Date(2017, 8, 16), "@N_PUNKT", "5.7", "@NAME_REGULATORY_ACT", "Инструкция 181-И")
        Dim listed As New List(Of Integer), sums As New Queue(Of String)({"4000", "3000"})
        Dim before As New Dictionary(Of Integer, Decimal), after As New Dictionary(Of Integer, Decimal), edited As Integer
        Dim offered As New List(Of String), marks As New List(Of String), filtered As New List(Of String), other As Integer
        Dim main = MainWindow()
        FrmMDI_RESIDENTS.RefreshResidents(BCCAS.Data.RowSelect.Down, client)
        MDI.SelectDocument(MDI.MDIForm.Residents)
        Using answers = New ModalAnswers().
            Answer(Of Frm4498U)(
                Sub(f)
                    Run(f, "BtnAdd_Click")
                    Run(f, "BtnAdd_Click")
                    Dim grid = Field(Of BCCAS.Data.GridView)(f, "GridVIOL")
                    listed.AddRange(grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("VIOLATION_ID").Value)))
                    For Each r In grid.Rows.Cast(Of DataGridViewRow)()
                        before(CInt(r.Cells("VIOLATION_ID").Value)) = CDec(r.Cells("SUM_VIOLATION").Value)
                    Next
                    Dim first = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CDec(r.Cells("SUM_VIOLATION").Value) = 4000D AndAlso CInt(r.Cells("RESIDENT_ID").Value) = client)
                    edited = CInt(first.Cells("VIOLATION_ID").Value)
                    Dim editedKey As New BCCAS.Data.PrimaryKey From {{"RESIDENT_ID", client}, {"VIOLATION_ID", first.Cells("VIOLATION_ID").Value}, {"VIOLATION_NPP", first.Cells("VIOLATION_NPP").Value}}
                    other = CInt(grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CDec(r.Cells("SUM_VIOLATION").Value) = 3000D AndAlso CInt(r.Cells("RESIDENT_ID").Value) = client).Cells("VIOLATION_ID").Value)
                    ' The two rows' «Включено в ЭС» as the list shows it: «+» marked, «-» empty.
                    Dim shown = Sub() marks.Add(String.Join(" ", {edited, other}.Select(Function(id) If(IsDBNull(grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("VIOLATION_ID").Value) = id).Cells("PR_IN").Value), "-", "+"))))
                    ' The row menu opened over the second violation, its «Включить/исключить» (or «Открыть/закрыть») clicked.
                    Dim toggle = Sub(menu As String)
                                     Dim row = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("VIOLATION_ID").Value) = other)
                                     grid.SetCurrentRow(New BCCAS.Data.PrimaryKey From {{"RESIDENT_ID", client}, {"VIOLATION_ID", other}, {"VIOLATION_NPP", row.Cells("VIOLATION_NPP").Value}})
                                     grid.CurrentCell = grid.CurrentRow.Cells("SUM_VIOLATION")
                                     Dim cell = grid.GetCellDisplayRectangle(grid.CurrentCell.ColumnIndex, grid.CurrentCell.RowIndex, False)
                                     f.DocumentsContextMenu.Show(grid, New Point(cell.X + cell.Width \ 2, cell.Y + cell.Height \ 2))
                                     Dim item = Field(Of ToolStripMenuItem)(f, menu)
                                     offered.Add(item.Text)
                                     Run(f, "DocumentsContextMenu_ItemClicked", f.DocumentsContextMenu, New ToolStripItemClickedEventArgs(item))
                                     shown()
                                 End Sub
                    shown()
                    toggle("menuIncludeInES")
                    grid.SetCurrentRow(editedKey)
                    Run(f, "btnEdit_Click")
                    For Each r In grid.Rows.Cast(Of DataGridViewRow)()
                        after(CInt(r.Cells("VIOLATION_ID").Value)) = CDec(r.Cells("SUM_VIOLATION").Value)
                    Next
                    shown()
                    ' A filter's first choice, then its second (the state: open, closed): which of the two each lists.
                    Dim filter = Sub(combo As String)
                                     For Each choice In {1, 2, 0}
                                         Field(Of ComboBox)(f, combo).SelectedIndex = choice
                                         f.BtnRunFilter.PerformClick()
                                         If choice > 0 Then filtered.Add(String.Join(" ", {edited, other}.Where(Function(id) grid.Rows.Cast(Of DataGridViewRow).Any(Function(r) CInt(r.Cells("VIOLATION_ID").Value) = id))))
                                     Next
                                 End Sub
                    filter("cmbPR_TO_REP")
                    toggle("menuIncludeInES")
                    toggle("menuLock")
                    filter("cmbLockUnlock")
                End Sub).
            Answer(Of FrmQuestion)(Sub(f) f.btnAdd.PerformClick()).
            Answer(Of Frm4498U_List_TYPES_VIOLATIONS)(
                Sub(f)
                    f.GridList.CurrentCell = f.GridList.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("VIOLATION_TYPE").Value) = norm).Cells("VIOLATION_TYPE")
                    f.BtnSelect.PerformClick()
                End Sub).
            Answer(Of Frm4498U_ADD)(
                Sub(f)
                    If f.BtnAdd.Text = "Записать" Then
                        f.tbSUM_VIOLATION.Text = "4500"
                        f.BtnAdd.PerformClick()
                        Return
                    End If
                    Dim residents = Field(Of DataSet)(f, "DS_Residents").Tables(0).Rows.Cast(Of DataRow).ToList()
                    f.cmbResident.SelectedIndex = residents.FindIndex(Function(r) CInt(r("RESIDENT_ID")) = client)
                    f.tbDATE_VIOLATION.Text = "01.03.2024"
                    f.cmbKOD_VAL.Text = "840"
                    f.tbSUM_VIOLATION.Text = sums.Dequeue()
                    f.btnMove.PerformClick()
                    f.BtnAdd.PerformClick()
                End Sub)
            answers.Yes = True
            Try
                Run(main, "mnu4498_Make_ES_EVBK_ESPD_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.Contains(answers.Texts, Function(t) t.Contains("Нарушение добавлено в базу данных."))
        End Using
        Assert.Equal({"Исключить из ЭС", "Включить в ЭС", "Закрыть для редактирования"}, offered)
        Assert.Equal({"+ +", "+ -", "+ -", "+ +", "+ +"}, marks)
        Assert.Equal({edited.ToString(), other.ToString(), edited.ToString(), other.ToString()}, filtered)
        Dim saved = Rows(db.ConnectionString(), "VIOLATIONS_SELECT", "@RESIDENT_ID", client).Rows.Cast(Of DataRow).OrderBy(Function(r) CDec(r("SUM_VIOLATION"))).ToList()
        Assert.All(saved, Sub(r) Assert.Equal({CStr(norm), "840", "01.03.2024"}, {CStr(r("VIOLATION_TYPE")), CStr(r("KOD_VAL")), CDate(r("DATE_VIOLATION")).ToString("dd.MM.yyyy")}))
        Assert.All(saved, Sub(r) Assert.Contains(CInt(r("VIOLATION_ID")), listed))
        Assert.Equal(before.Select(Function(kv) New KeyValuePair(Of Integer, Decimal)(kv.Key, If(kv.Key = edited, 4500D, kv.Value))).OrderBy(Function(kv) kv.Key), after.OrderBy(Function(kv) kv.Key))
        Assert.Equal({3000D, 4500D}, saved.Select(Function(r) CDec(r("SUM_VIOLATION"))))
    End Sub

    ' 13.4 (receipts) 4512-У → ЭСВТ → Приём квитанций о принятии (непринятии) ЭСВТ: two messages of one UK in one archive
    ' (made at 09:00 and 10:00); the CB's receipt that the second was not accepted, then one that the first was, each
    ' marks its own message with the receipt stored; one for a time no message was made at is not found in the journal.
    ' (13.8, 13.12, 13.16, 13.32, 13.36 likewise.) The FNS receipt on the first (N…, «ЭСВТ получено») is kept apart: the
    ' journal of FNS receipts shows it and its status, and deletes it there (showing the date and user of that change, its
    ' operator gone), while the Bank of Russia's stays on the message. The archive journal's «Только … Отправлено ожидает
    ' квитанции» then leaves the archive out.
    <Fact>
    Public Sub EsvtReceipt_MarksTheMessageNotAccepted()
        ReadBCCASSET()
        Dim nPs = (New Random().Next(10000000, 99999999)).ToString() & "/1000/0000/1/1"
        Dim archive = Insert(db.ConnectionString(), "U4512_ESVT_INSERT", "@FILE_ID", "@NUM_F", 1, "@DATE_F", New Date(2026, 12, 10), "@DATE_O", New Date(2026, 12, 10),
                             "@ARJFILENAME", "AE_" & nPs.Substring(0, 8) & ".ARJ", "@ARJFILEPATH", Path.GetTempPath(), "@PR_KVITOK", "0")
        For Each h In {9, 10}
            Insert(db.ConnectionString(), "U4512_ESVT_DETAILS_INSERT", "@NPP_ID", "@BANK_ID", 1, "@FILE_ID", archive, "@N_PC", nPs,
                   "@D_ES", New Date(2026, 12, 10, h, 0, 0), "@SIZE_ES", 2048, "@ND", h.ToString())
        Next
        Dim folder = NewFolder()
        Dim receipt = Path.Combine(folder, "E" & VK.MakeXMlFileName_138(nPs).Substring(1)), fns = Path.Combine(folder, "N" & VK.MakeXMlFileName_138(nPs).Substring(1))
        Dim write = Sub(target As String, rez As String, made As String, received As String, oper As String)
                        File.WriteAllText(target, "<?xml version=""1.0"" encoding=""windows-1251""?><KVIT><REZ_ES>" & rez & "</REZ_ES>" &
                                             "<DATE_ES>10/12/2026</DATE_ES><TIME_ES>" & made & "</TIME_ES><DATE_KVIT>" & received.Replace(" ", "</DATE_KVIT><TIME_KVIT>") & "</TIME_KVIT>" &
                                             "<SIZE_ES>2048</SIZE_ES><OPER>" & oper & "</OPER><TEL_OPER>1</TEL_OPER></KVIT>", Text.Encoding.GetEncoding(1251))
                    End Sub
        write(receipt, "ЭСВТ не принято", "10:00:00", "11/12/2026 15:30:00", "ЦБ")
        Dim refused = File.ReadAllBytes(receipt)
        write(fns, "ЭСВТ получено", "09:00:00", "12/12/2026 10:00:00", "ФНС")
        Dim line = Function(r As DataRow, status As String) String.Format("{0}|{1:dd.MM.yyyy HH:mm}|{2}", r("REPLY_FILENAME"), r("D_REPLY"), r(status))
        Dim fnsShown As String = Nothing, fnsLeft As String = Nothing, fnsListed As IEnumerable(Of String) = Nothing, waiting As Boolean = True
        Dim main = MainWindow()
        Dim kept = Common.gPathToESC4512U_KVIT
        Common.gPathToESC4512U_KVIT = folder
        Try
            Using answers = New ModalAnswers().Answer(Of Frm4512U_ESVT_KVIT)(Sub(f) f.btnSaveKvitok.PerformClick())
                Run(main, "mnuESVT_Kvit_Click")
                write(receipt, "ЭСВТ принято", "09:00:00", "11/12/2026 16:00:00", "ЦБ")
                Run(main, "mnuESVT_Kvit_Click")
                write(receipt, "ЭСВТ принято", "11:00:00", "11/12/2026 17:00:00", "ЦБ")
                Run(main, "mnuESVT_Kvit_Click")
                Assert.Equal(2, answers.Texts.Where(Function(t) t.Contains("Приём квитанций осуществлён успешно.")).Count())
                Assert.Contains(answers.Texts, Function(t) t.Contains("ЭСВТ, ожидающее квитанции о принятии/непринятии - не найдено в Журнале регистрации"))
            End Using
            fnsListed = Rows(db.ConnectionString(), "U4512_ESVT_DETAILS_SELECT_WITH_KVIT_FNS").Rows.Cast(Of DataRow).Where(Function(r) r("N_PC").ToString() = nPs).
                OrderBy(Function(r) CDate(r("D_ES"))).Select(Function(r) line(r, "STATUS_CHECK_DESCR")).ToList()
            Using answers = New ModalAnswers().Answer(Of Frm4512U_ESVT_JOURNAL_KVIT_RECEIVE)(
                Sub(f)
                    Dim first = Function(r As DataRow) r("N_PC").ToString() = nPs AndAlso CDate(r("D_ES")).Hour = 9
                    f.GridDoc.CurrentRowIndex = Field(Of DataSet)(f, "DS").Tables(0).Rows.Cast(Of DataRow).ToList().FindIndex(first)
                    fnsShown = f.LblImageInDB.Text
                    f.btnDelReplyInDB.PerformClick()
                    Dim left = Field(Of DataSet)(f, "DS").Tables(0).Rows.Cast(Of DataRow).Single(first)
                    fnsLeft = String.Format("{0}|{1:dd.MM.yyyy}|{2}|{3}", left("REPLY_FILENAME"), left("DKOR_FNS"), left("UID_FNS_NAME"), left("OPER"))
                End Sub)
                answers.Yes = True
                Run(main, "mnuESVT_Journal_Kvit_Click")
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("Ошибка"))
            End Using
            Using answers = New ModalAnswers().Answer(Of Frm4512U_ESVT_JOURNAL)(
                Sub(f)
                    f.chkSTATUS_NULL.Checked = True
                    f.btnSelect.PerformClick()
                    waiting = Field(Of DataSet)(f, "DS").Tables(0).Rows.Cast(Of DataRow).Any(Function(r) CInt(r("FILE_ID")) = archive)
                End Sub)
                Run(main, "mnuESVT_Journal_Click")
            End Using
        Finally
            CloseMainWindow()
            Common.gPathToESC4512U_KVIT = kept
        End Try
        Dim messages = Rows(db.ConnectionString(), "U4512_ESVT_DETAILS_SELECT_BY_FILE_ID", "@FILE_ID", archive).Rows.Cast(Of DataRow).Where(Function(r) CStr(r("N_PC")) = nPs)
        Dim name = Path.GetFileName(receipt)
        Assert.Equal({name & "|11.12.2026 16:00|0", name & "|11.12.2026 15:30|1"}, messages.OrderBy(Function(r) CDate(r("D_ES"))).Select(Function(r) line(r, "STATUS_CHECK")))
        Assert.Equal(refused, CType(messages.OrderBy(Function(r) CDate(r("D_ES"))).Last()("REPLY"), Byte()))
        Assert.Equal({Path.GetFileName(fns) & "|12.12.2026 10:00|Квитанция получена из ФНС России", "||"}, fnsListed)
        Assert.Equal("В базе данных есть файл с квитанцией из ФНС: " & Path.GetFileName(fns), fnsShown)
        Assert.Equal("|" & Format(Date.Today, "dd.MM.yyyy") & "|Пользователь|", fnsLeft)
        Assert.False(waiting)
    End Sub

    ' 13.4 An auditor moving in the journal of FNS receipts to a message whose receipt is kept (from one without) may
    ' open the receipt, but not delete it.
    <Fact>
    Public Sub EsvtReceipt_AuditorMayNotDeleteTheFnsReceipt()
        Dim nPs = (New Random().Next(10000000, 99999999)).ToString() & "/1000/0000/1/1"
        Dim archive = Insert(db.ConnectionString(), "U4512_ESVT_INSERT", "@FILE_ID", "@NUM_F", 1, "@DATE_F", New Date(2026, 12, 10), "@DATE_O", New Date(2026, 12, 10),
                             "@ARJFILENAME", "AE_" & nPs.Substring(0, 8) & ".ARJ", "@ARJFILEPATH", Path.GetTempPath(), "@PR_KVITOK", "0")
        For Each h In {9, 10}
            Insert(db.ConnectionString(), "U4512_ESVT_DETAILS_INSERT", "@NPP_ID", "@BANK_ID", 1, "@FILE_ID", archive, "@N_PC", nPs,
                   "@D_ES", New Date(2026, 12, 10, h, 0, 0), "@SIZE_ES", 2048, "@ND", h.ToString())
        Next
        ' The FNS receipt on the first message, as the reception (Frm4512U_ESVT_KVIT) stores it.
        Insert(db.ConnectionString(), "U4512_ESVT_DETAILS_UPDATE_KVIT_FNS", "@RC", "@N_PC", nPs, "@SIZE_ES", 2048, "@D_ES", New Date(2026, 12, 10, 9, 0, 0),
               "@D_REPLY", New Date(2026, 12, 12, 10, 0, 0), "@STATUS_CHECK", 0, "@REPLY_FILENAME", "N_receipt.xml", "@REPLY", Text.Encoding.ASCII.GetBytes("<KVIT/>"),
               "@OPER", "ФНС", "@TEL_OPER", "1", "@UID", BCCAS.Current.User.UID)
        Dim buttons As New List(Of String)
        Dim main = MainWindow()
        Try
            AsAuditor(Sub()
                          Using answers = New ModalAnswers().Answer(Of Frm4512U_ESVT_JOURNAL_KVIT_RECEIVE)(
                              Sub(f)
                                  Dim rows = DsRows(f)
                                  For Each h In {10, 9}
                                      f.GridDoc.CurrentRowIndex = rows.FindIndex(Function(r) r("N_PC").ToString() = nPs AndAlso CDate(r("D_ES")).Hour = h)
                                  Next
                                  buttons.Add(f.btnShowReplyInDB.Enabled & "|" & f.btnDelReplyInDB.Enabled)
                              End Sub)
                              Run(main, "mnuESVT_Journal_Kvit_Click")
                          End Using
                      End Sub)
        Finally
            CloseMainWindow()
        End Try
        Assert.Equal({"True|False"}, buttons)
    End Sub

End Class

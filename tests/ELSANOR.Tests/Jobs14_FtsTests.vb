' Group 14 of notes/jobs.md: exchange with FTS / FNS, through the main window's own menu handlers and the forms they
' open (14.5 is in Jobs13_ExchangeTests.vb).
Imports System.IO
Imports System.Reflection

<Collection("Database")>
Public Class Jobs14_FtsTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>A fresh folder under the temp folder.</summary>
    Private Shared Function NewFolder(prefix As String) As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), prefix & Guid.NewGuid().ToString("N"))).FullName
    End Function

    ''' <summary>An ES of 1459-П about one DT, named and laid out as FTS sends it (ESDT_BNK).</summary>
    Friend Shared Function GtdEs(folder As String, nEs As Long, regn As String, nPc As String, inn As String) As String
        Dim today = Date.Today
        Dim nd = "10702070/" & today.AddDays(-3).ToString("ddMMyy") & "/" & (nEs Mod 10000000).ToString("0000000")
        Dim name = "DT" & nd.Replace("/", "_") & "_B_" & regn & "_0000_" & today.ToString("yy") & nEs.ToString("0000000000") & ".xml"
        Dim d = Function(x As Date) x.ToString("dd'/'MM'/'yyyy")
        Dim xml = "<?xml version=""1.0"" encoding=""windows-1251""?>" & vbCrLf &
            "<?xml-stylesheet type=""text/xsl"" href=""esdt_bnk.xsl""?>" & vbCrLf &
            "<ESDT_BNK><N_ESDT>" & nEs & "</N_ESDT><D_ESDT>" & d(today) & "</D_ESDT><TIME_ESDT>10:00:00</TIME_ESDT>" &
            "<RCP_ESDT_REGN_B>" & regn & "</RCP_ESDT_REGN_B><RCP_ESDT_FIL_B>0000</RCP_ESDT_FIL_B><NFILE_ESDT>" & name & "</NFILE_ESDT>" &
            "<ND>" & nd & "</ND><N_PC>" & nPc & "</N_PC><G011>ИМ</G011><G0121>40</G0121><G07/><G090/><G091>" & inn & "</G091><G097/><G092/>" &
            "<G221>USD</G221><G222>1000.00</G222><G28221>010</G28221><G28212/><GD0>10</GD0><GD1>" & d(today.AddDays(-3)) & "</GD1><DEL_ND/>" &
            "<DMODIFY>" & d(today.AddDays(-2)) & "</DMODIFY><TMODIFY>09:00:00</TMODIFY><OPER>Таможенник</OPER><TEL_OPER>100</TEL_OPER>" &
            "<G40></G40><G44><G44_REC><G441>01011</G441><G442>K-1</G442><G443>" & d(today.AddDays(-30)) & "</G443></G44_REC></G44></ESDT_BNK>"
        File.WriteAllText(Path.Combine(folder, name), xml, Text.Encoding.Default)
        Return name
    End Function

    ''' <summary>An ES of 347-П about one statistical form, named and laid out as FTS sends it (ESSF_BNK); the form is
    ''' numbered after the ES, or after the ES form (a correction of that ES's form); it annuls the form numbered after
    ''' the ES cancel if given, on the day before.</summary>
    Private Shared Function StatEs(folder As String, nEs As Long, regn As String, nPc As String, Optional form As Long = 0, Optional cancel As Long = 0) As String
        Dim today = Date.Today
        Dim number = Function(n As Long) "10702070/" & today.AddDays(-3).ToString("ddMMyy") & "/" & (n Mod 10000000).ToString("0000000")
        Dim regnum = number(If(form = 0, nEs, form))
        Dim name = "SF" & regnum.Replace("/", "_") & "_B_" & regn & "_0000_" & today.ToString("yy") & nEs.ToString("0000000000") & ".xml"
        Dim d = Function(x As Date) x.ToString("dd'/'MM'/'yyyy")
        Dim xml = "<?xml version=""1.0"" encoding=""windows-1251""?>" & vbCrLf &
            "<?xml-stylesheet type=""text/xsl"" href=""essf_bnk.xsl""?>" & vbCrLf &
            "<ESSF_BNK><N_ESSF>" & nEs & "</N_ESSF><D_ESSF>" & d(today) & "</D_ESSF><TIME_ESSF>10:00:00</TIME_ESSF>" &
            "<RCP_ESSF_REGN_B>" & regn & "</RCP_ESSF_REGN_B><RCP_ESSF_FIL_B>0000</RCP_ESSF_FIL_B><NFILE_ESSF>" & name & "</NFILE_ESSF>" &
            "<REGNUM>" & regnum & "</REGNUM>" & If(cancel = 0, "<REGNUM_CANCEL/>", "<REGNUM_CANCEL>" & number(cancel) & "</REGNUM_CANCEL>") & "<N_PC>" & nPc & "</N_PC><G04>ЭК</G04><G03_OGRN/><G03_INN>7701234567</G03_INN>" &
            "<G03_KPP>770101001</G03_KPP><G03_NAM>ООО «Экспортёр»</G03_NAM><G07_KOD>USD</G07_KOD><G07_STOIM>500.00</G07_STOIM>" &
            "<G06_KOD>276</G06_KOD><G08_KOD>643</G08_KOD><DATE_O>" & today.AddMonths(-1).ToString("MM'/'yyyy") & "</DATE_O>" & If(cancel = 0, "<DATE_CANCEL/>", "<DATE_CANCEL>" & d(today.AddDays(-1)) & "</DATE_CANCEL>") & "<DEL_SF/>" &
            "<UPD_SF>" & d(today.AddDays(-1)) & " 09:00:00</UPD_SF><OPER>Таможенник</OPER><TEL_OPER>100</TEL_OPER>" &
            "<G10><G10_REC><G10_NAMD>Контракт</G10_NAMD><G10_NUMD>K-1</G10_NUMD><G10_DATD>" & d(today.AddDays(-30)) & "</G10_DATD></G10_REC></G10></ESSF_BNK>"
        File.WriteAllText(Path.Combine(folder, name), xml, Text.Encoding.Default)
        Return name
    End Function

    ' 14.1 Приём ЭС из ФТС России о декларациях на товары: the form lists the ES of its folder, takes the chosen ones
    ' (the DT and the errors found go to the database), writes a receipt for each into the receipts folder chosen,
    ' and keeps a protocol. An ES addressed to another bank gets its error in the receipt; the next ES is
    ' checked afresh.
    <Fact>
    Public Sub GtdEs_TakesTheMessagesAndWritesTheirReceipts()
        ReadBCCASSET()
        Dim esDir = NewFolder("esdt_"), kvitDir = NewFolder("kvit_"), chosenDir = NewFolder("kvit_"), protocols = NewFolder("prot_")
        Dim nEs = (Date.Now.Ticks Mod 1000000000L) * 10
        ' The DT's UK: one registered in its card on a contract of the client (the DT names its number and INN).
        Dim resident, uk As Integer, nPc, inn As String
        Using jobs As New DocumentJobs(db)
            uk = jobs.RegisterUK()
            resident = jobs.ResidentID
            Dim card = jobs.Rows("PS_SELECT_BY_ID", "@PS_ID", uk).Rows(0)
            nPc = CStr(card("N_PS")) : inn = card("PS_INN").ToString()
        End Using
        Dim foreign = GtdEs(esDir, nEs, "2000", nPc, inn)
        Dim ours = GtdEs(esDir, nEs + 1, "1000", nPc, inn)
        Dim oursBytes = File.ReadAllBytes(Path.Combine(esDir, ours))
        Dim listed As New List(Of String)
        Dim main = MainWindow()
        Dim kept = {Common.gPathFromFTS_1459PP_EM, Common.gPathToFTS_1459PP_KVIT, Common.gPathProtokol}
        Common.gPathFromFTS_1459PP_EM = esDir
        Common.gPathToFTS_1459PP_KVIT = kvitDir
        Common.gPathProtokol = protocols
        Try
            Using answers = New ModalAnswers().Answer(Of FrmGTD_ES)(
                Sub(f)
                    Assert.Equal(esDir, f.tbPathToEM.Text)
                    Assert.Equal(kvitDir, f.tbPathToKVIT.Text)
                    For Each r As DataGridViewRow In f.GridDoc.Rows
                        listed.Add(CStr(r.Cells("FileName").Value))
                    Next
                    ' No error receipt for an archive can be asked for: the program knows no reason to give in it.
                    f.tbARJName.Text = Path.Combine(esDir, "ESDT_1000_0000_000001.ARJ")
                    Assert.False(f.btnMakeErrKvitARJ.Enabled)
                    ' The receipts folder is chosen anew (the folder dialog opens at the saved one).
                    Common.gPathToFTS_1459PP_KVIT = chosenDir
                    f.BtnFolderBrowserKVIT.PerformClick()
                    Assert.Equal(chosenDir, f.tbPathToKVIT.Text)
                    f.GridDoc.ChooseAllRows(True)
                    f.cmbFIO.Text = "Петрова"
                    f.btnSaveES.PerformClick()
                End Sub)
                answers.Yes = True
                Run(main, "MnuGTD_ES_Click")
            End Using
        Finally
            CloseMainWindow()
            Common.gPathFromFTS_1459PP_EM = kept(0)
            Common.gPathToFTS_1459PP_KVIT = kept(1)
            Common.gPathProtokol = kept(2)
        End Try
        Assert.Equal({foreign, ours}, listed.ToArray())

        Dim details = Rows(db.ConnectionString(), "GTD_ARJ_FTS_DETAILS_SELECT").Rows.Cast(Of DataRow)
        Dim ourRow = details.Single(Function(r) r("NFILE_ESDT").ToString() = ours)
        Dim foreignRow = details.Single(Function(r) r("NFILE_ESDT").ToString() = foreign)
        Assert.Equal(nPc, CStr(ourRow("N_PC")))
        ' The ES is stored as its file, byte for byte.
        Assert.Equal(oursBytes, CType(ourRow("ES_FILE"), Byte()))
        ' Our ES is recorded as accepted, the other's as not.
        Assert.Equal({"0", "1"}, {CStr(ourRow("REZ_ESDT")), CStr(foreignRow("REZ_ESDT"))})
        ' The DT of the right bank's ES is stored; the other's errors are kept instead.
        Assert.Equal(New String() {}, Rows(db.ConnectionString(), "GTD_ES_ERROR_SELECT", "@GTD_ARJ_FTS_DETAILS_ID", ourRow("GTD_ARJ_FTS_DETAILS_ID")).Rows.Cast(Of DataRow).Select(Function(r) r("KOD").ToString()).ToArray())
        Dim dt = Rows(db.ConnectionString(), "GTD_SELECT").Rows.Cast(Of DataRow).Single(Function(r) r("GTD_ARJ_FTS_DETAILS_ID").ToString() = CStr(ourRow("GTD_ARJ_FTS_DETAILS_ID")))
        ' It goes to the UK of its number and that UK's client.
        Assert.Equal({resident, uk}, {CInt(dt("RESIDENT_ID")), CInt(dt("PS_ID"))})
        Assert.Equal({"17"}, Rows(db.ConnectionString(), "GTD_ES_ERROR_SELECT", "@GTD_ARJ_FTS_DETAILS_ID", foreignRow("GTD_ARJ_FTS_DETAILS_ID")).Rows.Cast(Of DataRow).Select(Function(r) r("KOD").ToString()).ToArray())

        ' Each ES has its receipt in the receipts folder, stored with it; the error is named in the other's receipt.
        For Each row In {ourRow, foreignRow}
            Dim kvit = Path.Combine(chosenDir, CStr(Rows(db.ConnectionString(), "GTD_ARJ_FTS_DETAILS_SELECT", "@NFILE_ESDT", row("NFILE_ESDT")).Rows(0)("KVIT_FILENAME")))
            Dim body = Text.Encoding.GetEncoding(1251).GetString(File.ReadAllBytes(kvit))
            Assert.Contains("<NFILE_ESDT>" & CStr(row("NFILE_ESDT")) & "</NFILE_ESDT>", body)
            Assert.Contains("<OPER>Петрова</OPER>", body)
            Assert.Equal(row Is foreignRow, body.Contains("<KOD_ERR_ESDT>017</KOD_ERR_ESDT>"))
            Assert.Equal(row Is ourRow, Not body.Contains("<ERRORS_ESDT"))
            Assert.Contains(If(row Is ourRow, "<REZ_ESDT>0</REZ_ESDT>", "<REZ_ESDT>1</REZ_ESDT>"), body)
        Next
        Dim protocol = File.ReadAllText(Directory.GetFiles(protocols).Single(), Text.Encoding.Default)
        Assert.Contains(esDir, protocol)
        Assert.Contains("Всего обработано ЭС    - 2", protocol)

        ' The PD the DT made, in its UK's PD list (ИМ: kind 01_4) and opened from it as the UK card's «Изменить» opens it:
        ' the DT's number, date, currency and value, and the contract's currency.
        Dim nd = "10702070/" & Date.Today.AddDays(-3).ToString("ddMMyy") & "/" & ((nEs + 1) Mod 10000000).ToString("0000000")
        Dim pd = Rows(db.ConnectionString(), "UK_PD_SELECT", "@RESIDENT_ID", resident, "@PS_ID", uk).Rows.Cast(Of DataRow).Single()
        Assert.Equal("01_4", CStr(pd("KODD")))
        Dim shown As String = Nothing
        Using answers = New ModalAnswers().Answer(Of FrmPDD)(Sub(d) shown = String.Join(" ", d.tbN_GTD.Text, d.tbD_DOC.Text, d.cmbVALP.Text, d.tbSUMP.Text, d.cmbVALK.Text))
            Using card As New FrmPDD(Action.Edit, resident, CInt(pd("PD_ID")), uk)
                card.ShowDialog()
            End Using
        End Using
        Assert.Equal(String.Join(" ", nd, Date.Today.AddDays(-3).ToString("dd.MM.yyyy"), "840", "1000,00", "840"), shown)
    End Sub

    ' 14.7 Приём ЭС из ФТС России о статистических формах: as 14.1 for the statistical forms.
    <Fact>
    Public Sub StatEs_TakesTheMessagesAndWritesTheirReceipts()
        ReadBCCASSET()
        Dim esDir = NewFolder("essf_"), kvitDir = NewFolder("kvit_"), protocols = NewFolder("prot_")
        Dim nEs = (Date.Now.Ticks Mod 1000000000L) * 10
        ' The form's UK: one registered in its card on a contract of 1000 USD.
        Dim resident, uk As Integer, nPc As String
        Using jobs As New DocumentJobs(db)
            uk = jobs.RegisterUK()
            resident = jobs.ResidentID
            nPc = CStr(jobs.Rows("PS_SELECT_BY_ID", "@PS_ID", uk).Rows(0)("N_PS"))
        End Using
        Dim foreign = StatEs(esDir, nEs, "2000", nPc)
        Dim ours = StatEs(esDir, nEs + 1, "1000", nPc)
        Dim oursBytes = File.ReadAllBytes(Path.Combine(esDir, ours))
        ' A later ES of the FTS about the same form (its registration number) changes the PD the first one added.
        Dim corrected = StatEs(esDir, nEs + 2, "1000", nPc, nEs + 1)
        ' A form of a new number annulling that one changes the same PD.
        Dim annulling = StatEs(esDir, nEs + 3, "1000", nPc, 0, nEs + 1)
        Dim listed As New List(Of String)
        Dim main = MainWindow()
        Dim kept = {Common.gPathFromFTS_347PP_EM, Common.gPathToFTS_347PP_KVIT, Common.gPathProtokol}
        Common.gPathFromFTS_347PP_EM = esDir
        Common.gPathToFTS_347PP_KVIT = kvitDir
        Common.gPathProtokol = protocols
        Try
            Using answers = New ModalAnswers().Answer(Of FrmSTAT_ES)(
                Sub(f)
                    Assert.Equal(esDir, f.tbPathToEM.Text)
                    Assert.Equal(kvitDir, f.tbPathToKVIT.Text)
                    For Each r As DataGridViewRow In f.GridDoc.Rows
                        listed.Add(CStr(r.Cells("FileName").Value))
                    Next
                    f.tbARJName.Text = Path.Combine(esDir, "ESDT_1000_0000_000001.ARJ")
                    Assert.False(f.btnMakeErrKvitARJ.Enabled)
                    f.GridDoc.ChooseAllRows(True)
                    f.cmbFIO.Text = "Петрова"
                    f.btnSaveES.PerformClick()
                End Sub)
                Run(main, "MnuSTAT_ES_Click")
            End Using
        Finally
            CloseMainWindow()
            Common.gPathFromFTS_347PP_EM = kept(0)
            Common.gPathToFTS_347PP_KVIT = kept(1)
            Common.gPathProtokol = kept(2)
        End Try
        Assert.Equal({foreign, ours, corrected, annulling}, listed.ToArray())

        Dim details = Rows(db.ConnectionString(), "STAT_ARJ_FTS_DETAILS_SELECT").Rows.Cast(Of DataRow)
        Dim ourRow = details.Single(Function(r) r("NFILE_ESSF").ToString() = ours)
        Dim foreignRow = details.Single(Function(r) r("NFILE_ESSF").ToString() = foreign)
        Assert.Equal({"0", "1"}, {CStr(ourRow("REZ_ESSF")), CStr(foreignRow("REZ_ESSF"))})
        Assert.Equal(oursBytes, CType(ourRow("ES_FILE"), Byte()))
        Assert.Equal(New String() {}, Rows(db.ConnectionString(), "STAT_ES_ERROR_SELECT", "@STAT_ARJ_FTS_DETAILS_ID", ourRow("STAT_ARJ_FTS_DETAILS_ID")).Rows.Cast(Of DataRow).Select(Function(r) r("KOD").ToString()).ToArray())
        Assert.Equal({"16"}, Rows(db.ConnectionString(), "STAT_ES_ERROR_SELECT", "@STAT_ARJ_FTS_DETAILS_ID", foreignRow("STAT_ARJ_FTS_DETAILS_ID")).Rows.Cast(Of DataRow).Select(Function(r) r("KOD").ToString()).ToArray())
        ' The statistical form of the right bank's ES is stored for the UK of its number and that UK's client, with its G10
        ' list, and makes the UK's PD, which its correction and the form annulling it change (one PD, of the last).
        Dim form = Rows(db.ConnectionString(), "STAT_SELECT").Rows.Cast(Of DataRow).Single(Function(r) r("STAT_ARJ_FTS_DETAILS_ID").ToString() = CStr(ourRow("STAT_ARJ_FTS_DETAILS_ID")))
        Assert.Equal({nPc, CStr(resident), CStr(uk)}, {CStr(form("N_PC")), CStr(form("RESIDENT_ID")), CStr(form("PS_ID"))})
        Assert.Equal({"K-1"}, Rows(db.ConnectionString(), "STAT_G10_SELECT", "@STAT_ID", form("STAT_ID")).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("G10_NUMD"))).ToArray())
        Dim correctedId = details.Single(Function(r) r("NFILE_ESSF").ToString() = annulling)("STAT_ARJ_FTS_DETAILS_ID")
        Dim correction = Rows(db.ConnectionString(), "STAT_SELECT").Rows.Cast(Of DataRow).Single(Function(r) r("STAT_ARJ_FTS_DETAILS_ID").ToString() = CStr(correctedId))
        Assert.Equal({CStr(correction("STAT_ID"))}, Rows(db.ConnectionString(), "UK_PD_SELECT", "@PS_ID", uk).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("STAT_ID"))).ToArray())
        ' The annulling form keeps the day it annuls on (its DATE_CANCEL, dd/MM/yyyy in the ES).
        Assert.Equal(Of Object)(Date.Today.AddDays(-1), correction("DATE_CANCEL"))

        For Each row In {ourRow, foreignRow}
            Dim kvit = Path.Combine(kvitDir, CStr(Rows(db.ConnectionString(), "STAT_ARJ_FTS_DETAILS_SELECT", "@NFILE_ESSF", row("NFILE_ESSF")).Rows(0)("KVIT_FILENAME")))
            Dim body = Text.Encoding.GetEncoding(1251).GetString(File.ReadAllBytes(kvit))
            Assert.Contains("<NFILE_ESSF>" & CStr(row("NFILE_ESSF")) & "</NFILE_ESSF>", body)
            Assert.Contains("<OPER>Петрова</OPER>", body)
            Assert.Equal(row Is foreignRow, body.Contains("<KOD_ERR_ESSF>016</KOD_ERR_ESSF>"))
            Assert.Equal(row Is ourRow, Not body.Contains("<ERRORS_ESSF"))
            Assert.Contains(If(row Is ourRow, "<REZ_ESSF>0</REZ_ESSF>", "<REZ_ESSF>1</REZ_ESSF>"), body)
        Next
        Dim protocol = File.ReadAllText(Directory.GetFiles(protocols).Single(), Text.Encoding.Default)
        Assert.Contains(esDir, protocol)
        Assert.Contains("Всего обработано ЭС    - 4", protocol)
        ' The protocol names the PD the form added and the PD its correction changed, in that order.
        Assert.True(protocol.IndexOf("<<добавлен ПД>>") >= 0 AndAlso protocol.IndexOf("<<добавлен ПД>>") < protocol.IndexOf("<<изменен ПД>>"), protocol)
        ' The PD opened as the UK card's «Изменить» opens it: in the contract's currency, of the form's value (not the contract's).
        Dim shown As String = Nothing
        Using answers = New ModalAnswers().Answer(Of FrmPDD)(Sub(d) shown = String.Join(" ", d.cmbVALP.Text, d.tbSUMP.Text, d.cmbVALK.Text, d.tbSUMK.Text))
            Using card As New FrmPDD(Action.Edit, resident, CInt(Rows(db.ConnectionString(), "UK_PD_SELECT", "@PS_ID", uk).Rows(0)("PD_ID")), uk)
                card.ShowDialog()
            End Using
        End Using
        Assert.Equal("840 500,00 840 500,00", shown)
    End Sub

    ' 14.7: a form whose registration number has letters in its date part is refused under that number's own code
    ' (24, as 25-27 are the cancelled number's), not the code of a missing closing tag (2).
    <Fact>
    Public Sub StatEs_RefusesABadRegistrationNumberUnderItsOwnCode()
        ReadBCCASSET()
        Dim esDir = NewFolder("essf_"), kvitDir = NewFolder("kvit_"), protocols = NewFolder("prot_")
        Dim nPc As String
        Using jobs As New DocumentJobs(db)
            nPc = CStr(jobs.Rows("PS_SELECT_BY_ID", "@PS_ID", jobs.RegisterUK()).Rows(0)("N_PS"))
        End Using
        Dim made = StatEs(esDir, (Date.Now.Ticks Mod 1000000000L) * 10 + 5, "1000", nPc), day = Date.Today.AddDays(-3).ToString("ddMMyy")
        Dim es = made.Replace("10702070_" & day & "_", "10702070_12AB56_")
        File.WriteAllText(Path.Combine(esDir, es), File.ReadAllText(Path.Combine(esDir, made), Text.Encoding.Default).Replace(made, es).Replace("10702070/" & day & "/", "10702070/12AB56/"), Text.Encoding.Default)
        File.Delete(Path.Combine(esDir, made))
        Dim main = MainWindow()
        Dim kept = {Common.gPathFromFTS_347PP_EM, Common.gPathToFTS_347PP_KVIT, Common.gPathProtokol}
        Common.gPathFromFTS_347PP_EM = esDir
        Common.gPathToFTS_347PP_KVIT = kvitDir
        Common.gPathProtokol = protocols
        Try
            Using answers = New ModalAnswers().Answer(Of FrmSTAT_ES)(
                Sub(f)
                    f.GridDoc.ChooseAllRows(True)
                    f.cmbFIO.Text = "Петрова"
                    f.btnSaveES.PerformClick()
                End Sub)
                Run(main, "MnuSTAT_ES_Click")
            End Using
        Finally
            CloseMainWindow()
            Common.gPathFromFTS_347PP_EM = kept(0)
            Common.gPathToFTS_347PP_KVIT = kept(1)
            Common.gPathProtokol = kept(2)
        End Try
        Dim row = Rows(db.ConnectionString(), "STAT_ARJ_FTS_DETAILS_SELECT").Rows.Cast(Of DataRow).Single(Function(r) r("NFILE_ESSF").ToString() = es)
        Assert.Equal({"24"}, Rows(db.ConnectionString(), "STAT_ES_ERROR_SELECT", "@STAT_ARJ_FTS_DETAILS_ID", row("STAT_ARJ_FTS_DETAILS_ID")).Rows.Cast(Of DataRow).Select(Function(r) r("KOD").ToString()).ToArray())
    End Sub

    ''' <summary>
    ''' The list of corrective declarations (or statistical forms) the menu opens, for the client and UK chosen, shown
    ''' in the window; what the report viewer shows.
    ''' </summary>
    Private correctiveTitle As String

    Private Function CorrectiveList(menu As String, client As String, nPs As String) As String
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers().Answer(Of FrmOTCHET_KOR_DT)(
                Sub(f)
                    correctiveTitle = f.Text
                    f.cmbResidents.SelectedIndex = f.cmbResidents.Items.IndexOf(client)
                    f.cmbPS.SelectedIndex = f.cmbPS.Items.IndexOf(nPs)
                    f.RadioBtnPrintWindow.Checked = True
                    f.btnPrint.PerformClick()
                End Sub)
                Run(main, menu)
            End Using
            Dim viewer = DirectCast(GetType(FrmReportViewer).GetField("Viewer", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Control)
            Return If(viewer.Controls.Count = 0, "", viewer.Controls(0).Text)
        Finally
            For Each f In Application.OpenForms.Cast(Of Form).ToList()
                If TypeOf f Is FrmReportViewer Then f.Dispose()
            Next
            CloseMainWindow()
        End Try
    End Function

    ''' <summary>A client with one UK and one corrected PD of the given document number; the UK's number.</summary>
    Private Function ClientWithCorrectedPd(client As String, nGtd As String) As String
        Dim id = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", client, "@NAMER_FOR_LIST", client)
        Dim nPs = "2403" & (id Mod 9000 + 1000) & "/1000/0000/2/1"
        Dim ps = Insert(db.ConnectionString(), "PS_INSERT", "@PS_ID", "@RESIDENT_ID", id, "@N_PS", nPs)
        Insert(db.ConnectionString(), "SPR_CONFIRM_INSERT", "@RC", "@RESIDENT_ID", id, "@PS_ID", ps, "@N_GTD", nGtd, "@KODD", "01_3")
        Return nPs
    End Function

    ' 14.6 Список корректирующих деклараций на товары: the corrected DT of the client and UK chosen reach the report.
    <Fact>
    Public Sub CorrectiveDeclarations_ListsThoseOfTheChosenUK()
        ReadBCCASSET()
        Dim tag = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim nPs = ClientWithCorrectedPd("ООО «КДТ " & tag & "»", "10702030/010224/" & tag & "1")
        ClientWithCorrectedPd("ООО «Другой " & tag & "»", "10702030/010224/" & tag & "2")
        Dim shown = CorrectiveList("mnuKDT_REPORTfromFTSMnu_Click", "ООО «КДТ " & tag & "»", nPs)
        Assert.Contains("SPR_CONFIRM_SELECT_KOR_GTD", shown)
        Assert.NotEqual("Список корректирующих статистических форм", correctiveTitle)
        Assert.Contains("10702030/010224/" & tag & "1", shown)
        Assert.DoesNotContain("10702030/010224/" & tag & "2", shown)
    End Sub

    ' 14.10 Список корректирующих статистических форм: the same for the statistical forms.
    <Fact>
    Public Sub CorrectiveStatisticalForms_ListsThoseOfTheChosenUK()
        ReadBCCASSET()
        Dim tag = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim nPs = ClientWithCorrectedPd("ООО «КСФ " & tag & "»", "10702030/010224/" & tag & "3")
        Dim shown = CorrectiveList("mnuKSF_REPORTfromFTSMnu_Click", "ООО «КСФ " & tag & "»", nPs)
        Assert.Contains("SPR_CONFIRM_SELECT_KOR_STAT", shown)
        Assert.Equal("Список корректирующих статистических форм", correctiveTitle)
        Assert.Contains("10702030/010224/" & tag & "3", shown)
    End Sub

    ' 14.4 Приём уведомлений о принятии (непринятии) архивных файлов: the FTS notices of the folder are listed with
    ' their status; a notice taken marks its archive in the journal and is moved into the dated subfolder.
    <Fact>
    Public Sub GtdArchiveNotices_MarkTheArchiveAccepted()
        ReadBCCASSET()
        Dim uvDir = NewFolder("uved_")
        Dim arj = "KESDT_1000_0000_" & Date.Today.ToString("yyyyMMdd") & "_" & (Date.Now.Ticks Mod 900 + 100)
        Dim id = Insert(db.ConnectionString(), "GTD_ARJ_BANK_INSERT", "@GTD_ARJ_BANK_ID", "@ARJFILENAME", arj & ".arj", "@NUM_F", 1, "@DATE_F", Date.Today)
        Dim other = Insert(db.ConnectionString(), "GTD_ARJ_BANK_INSERT", "@GTD_ARJ_BANK_ID", "@ARJFILENAME", arj & "1.arj", "@NUM_F", 2, "@DATE_F", Date.Today)
        Dim notice = "UV" & arj & ".xml"
        File.WriteAllText(Path.Combine(uvDir, notice), "Архивный файл " & arj & ".arj" & vbCrLf & "Результат: принят" & vbCrLf, Text.Encoding.GetEncoding(1251))
        Dim status As String = Nothing
        Dim main = MainWindow()
        Dim kept = Common.gPathFromFTS_1459PP_UVED
        Common.gPathFromFTS_1459PP_UVED = uvDir
        Try
            Using answers = New ModalAnswers().Answer(Of FrmGTD_ARJ_KVITOK)(
                Sub(f)
                    Dim row = f.GridDoc.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("FileName").Value) = notice)
                    status = CStr(row.Cells("STATUS_CHECK").Value)
                    f.GridDoc.ChooseAllRows(True)
                    f.btnSaveKvitok.PerformClick()
                End Sub)
                Run(main, "MnuFrmGTD_ARJ_KVITOK_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Приём уведомлений осуществлён успешно."))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathFromFTS_1459PP_UVED = kept
        End Try
        Assert.Equal("принят", status)
        Dim saved = Rows(db.ConnectionString(), "GTD_ARJ_BANK_SELECT").Rows.Cast(Of DataRow).Single(Function(r) r("GTD_ARJ_BANK_ID").ToString() = CStr(id))
        Assert.Equal("1", CStr(saved("STATUS_CHECK")))
        Assert.Equal(notice, CStr(saved("KVIT_FILENAME")))
        Assert.Equal(File.ReadAllBytes(Path.Combine(uvDir, Date.Today.ToString("dd.MM.yyyy"), notice)), CType(saved("KVIT"), Byte()))
        ' The bank's other archive keeps no notice.
        Assert.Equal("", Rows(db.ConnectionString(), "GTD_ARJ_BANK_SELECT").Rows.Cast(Of DataRow).Single(Function(r) r("GTD_ARJ_BANK_ID").ToString() = CStr(other))("KVIT_FILENAME").ToString())
        Assert.False(File.Exists(Path.Combine(uvDir, notice)))
        Assert.True(File.Exists(Path.Combine(uvDir, Date.Today.ToString("dd.MM.yyyy"), notice)))
    End Sub

    ' 14.3 Журнал регистрации архивных файлов (1459-П): the bank's archives are listed; the status of one is set,
    ' another is deleted.
    <Fact>
    Public Sub GtdArchiveJournal_SetsStatusAndDeletes()
        ReadBCCASSET()
        Dim tag = (Date.Now.Ticks Mod 900 + 100).ToString()
        Dim kept = Insert(db.ConnectionString(), "GTD_ARJ_BANK_INSERT", "@GTD_ARJ_BANK_ID", "@ARJFILENAME", "KESDT_1000_0000_20240105_" & tag & ".arj", "@NUM_F", 1, "@DATE_F", #1/5/2024#)
        Dim deleted = Insert(db.ConnectionString(), "GTD_ARJ_BANK_INSERT", "@GTD_ARJ_BANK_ID", "@ARJFILENAME", "KESDT_1000_0000_20240106_" & tag & ".arj", "@NUM_F", 2, "@DATE_F", #1/6/2024#)
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers().Answer(Of FrmGTD_ARJ_JOURNAL)(
                Sub(f)
                    Dim rowOf = Function(id As Integer) f.GridDoc.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("FILE_ID").Value) = id)
                    f.GridDoc.CurrentCell = rowOf(kept).Cells("ARJFILENAME")
                    f.cmbSTATUS.SelectedIndex = 1
                    f.tbDATE_O.Text = "10.01.2024"
                    f.tbPRIM.Text = "Принят ФТС"
                    f.btnSave.PerformClick()
                    f.GridDoc.CurrentCell = rowOf(deleted).Cells("ARJFILENAME")
                    f.btnDel.PerformClick()
                End Sub)
                answers.Yes = True
                Run(main, "MnuGTD_ARJ_JOURNAL_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Изменения внесены в базу данных."))
            End Using
            ' «Повторная отправка»: the archive kept, chosen in its list of the bank's archives, is offered to have its
            ' receipts restored into the receipts folder; «Да» writes there the receipt of a DT's ES that Приём ЭС kept (the
            ' file as it is) and «Формирование архивных файлов» listed in this archive, byte for byte, not another kept
            ' receipt, and the grid lists it.
            Dim receipts = NewFolder("kvit_"), listed As New List(Of String)
            Dim kvit = "FT10702070_050124_" & tag & "0001_B_1000_0000_24" & (Date.Now.Ticks Mod 9000000000L + 1000000000L).ToString() & ".xml"
            For Each name In {kvit, kvit.Replace(tag & "0001", tag & "0002")}
                Dim es = Insert(db.ConnectionString(), "GTD_ARJ_FTS_DETAILS_INSERT", "@GTD_ARJ_FTS_DETAILS_ID", "@NFILE_ESDT", "D" & name.Substring(1), "@REZ_ESDT", "0")
                Insert(db.ConnectionString(), "GTD_ARJ_FTS_DETAILS_UPDATE", "@RC", "@GTD_ARJ_FTS_DETAILS_ID", es, "@KVIT_FILEPATH", Path.Combine(Path.GetTempPath(), name), "@KVIT_FILENAME", name, "@KVIT", Text.Encoding.ASCII.GetBytes("<KVIT_ESDT_BNK/>"))
            Next
            Insert(db.ConnectionString(), "GTD_ARJ_BANK_DETAILS_INSERT", "@RC", "@GTD_ARJ_BANK_ID", kept, "@FILENAME", kvit)
            ' The receipts folder already holds a longer file of that name: it is replaced whole.
            File.WriteAllBytes(Path.Combine(receipts, kvit), Enumerable.Repeat(CByte(AscW("x"c)), 100).ToArray())
            Using answers = New ModalAnswers().Answer(Of FrmGTD_ARJ_JOURNAL)(
                Sub(f)
                    f.GridDoc.CurrentCell = f.GridDoc.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("FILE_ID").Value) = kept).Cells("ARJFILENAME")
                    f.btnSecondSend.PerformClick()
                End Sub).Answer(Of FrmGTD_ARJ_SECOND_SEND)(
                Sub(f)
                    f.TbFilePathToKVIT.Text = receipts
                    f.cmbFileName.SelectedIndex = f.cmbFileName.FindStringExact("KESDT_1000_0000_20240105_" & tag & ".arj")
                    listed.AddRange(f.GridDoc.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("FileName").Value)))
                End Sub)
                answers.Yes = True
                Run(main, "MnuGTD_ARJ_JOURNAL_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Вы действительно хотите выгрузить из базы данных квитанции в каталог: " & receipts))
            End Using
            Assert.Equal({kvit}, Directory.GetFiles(receipts).Select(Function(x) Path.GetFileName(x)).ToArray())
            Assert.Equal(Text.Encoding.ASCII.GetBytes("<KVIT_ESDT_BNK/>"), File.ReadAllBytes(Path.Combine(receipts, kvit)))
            Assert.Equal({kvit}, listed.ToArray())
        Finally
            CloseMainWindow()
        End Try
        Dim journal = Rows(db.ConnectionString(), "GTD_ARJ_BANK_SELECT").Rows.Cast(Of DataRow).ToList()
        Dim saved = journal.Single(Function(r) r("FILE_ID").ToString() = CStr(kept))
        Assert.Equal("1", CStr(saved("STATUS_CHECK")))
        Assert.Equal("Принят ФТС", CStr(saved("PRIM")))
        Assert.Equal(#1/10/2024#, CDate(saved("DATE_O")))
        Assert.DoesNotContain(journal, Function(r) r("FILE_ID").ToString() = CStr(deleted))
    End Sub

    ' 14.8 347-П archives: a notice of acceptance from FTS is taken, and the archive journal then shows the archive
    ' accepted.
    <Fact>
    Public Sub StatArchiveNotices_ShowTheArchiveAcceptedInTheJournal()
        ReadBCCASSET()
        Dim uvDir = NewFolder("uved_")
        Dim arj = "KESSF_1000_0000_" & Date.Today.ToString("yyyyMMdd") & "_" & (Date.Now.Ticks Mod 900 + 100)
        Dim id = Insert(db.ConnectionString(), "STAT_ARJ_BANK_INSERT", "@STAT_ARJ_BANK_ID", "@ARJFILENAME", arj & ".arj", "@NUM_F", 1, "@DATE_F", Date.Today, "@STATUS_CHECK", 0)
        Dim notice = "UV" & arj & ".xml"
        File.WriteAllText(Path.Combine(uvDir, notice), "Архивный файл " & arj & ".arj" & vbCrLf & "Результат: принят" & vbCrLf, Text.Encoding.GetEncoding(1251))
        Dim noticeBytes = File.ReadAllBytes(Path.Combine(uvDir, notice))
        Dim shown As String = Nothing, receipts = NewFolder("kvit_"), listed As New List(Of String), statusFocus As New List(Of Boolean)
        ' The receipt refusing an FTS archive that Приём ЭС kept, listed in this archive by «Формирование архивных файлов»;
        ' another kept receipt, in no list of it.
        Dim kvit = "ERESSF_1000_0000_" & (Date.Now.Ticks Mod 900000000000L + 100000000000L).ToString() & ".xml"
        For Each name In {kvit, kvit.Replace("ERESSF_1000_", "ERESSF_1001_")}
            Dim fts = Insert(db.ConnectionString(), "STAT_ARJ_FTS_INSERT", "@STAT_ARJ_FTS_ID", "@ARJ_BNK", name.Substring(2, 27) & ".arj", "@REZ_ARJ_BNK", "1")
            Insert(db.ConnectionString(), "STAT_ARJ_FTS_UPDATE", "@RC", "@STAT_ARJ_FTS_ID", fts, "@KVIT_FILEPATH", Path.Combine(Path.GetTempPath(), name), "@KVIT_FILENAME", name, "@KVIT", Text.Encoding.ASCII.GetBytes("<KVIT_ESSF_ARJ/>"))
        Next
        Insert(db.ConnectionString(), "STAT_ARJ_BANK_DETAILS_INSERT", "@RC", "@STAT_ARJ_BANK_ID", id, "@FILENAME", kvit)
        Dim main = MainWindow()
        Dim kept = Common.gPathFromFTS_347PP_UVED
        Common.gPathFromFTS_347PP_UVED = uvDir
        Try
            Using answers = New ModalAnswers().Answer(Of FrmSTAT_ARJ_KVITOK)(
                Sub(f)
                    f.GridDoc.ChooseAllRows(True)
                    f.btnSaveKvitok.PerformClick()
                End Sub).Answer(Of FrmSTAT_ARJ_JOURNAL)(
                Sub(f)
                    shown = CStr(f.GridDoc.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("FILE_ID").Value) = id).Cells("PR_KVITOK").FormattedValue)
                    ' Enter in the status list moves on to the next field, as in the others.
                    f.cmbSTATUS.Focus()
                    statusFocus.Add(f.cmbSTATUS.Focused)
                    GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.cmbSTATUS, {New KeyEventArgs(Keys.Enter)})
                    statusFocus.Add(f.cmbSTATUS.Focused)
                    ' «Повторная отправка»: the archive, chosen in its list of the bank's archives, is offered to have its receipts
                    ' restored into the receipts folder.
                    f.GridDoc.CurrentCell = f.GridDoc.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("FILE_ID").Value) = id).Cells("ARJFILENAME")
                    f.btnSecondSend.PerformClick()
                End Sub).Answer(Of FrmSTAT_ARJ_SECOND_SEND)(
                Sub(f)
                    f.TbFilePathToKVIT.Text = receipts
                    f.cmbFileName.SelectedIndex = f.cmbFileName.FindStringExact(arj & ".arj")
                    listed.AddRange(f.GridDoc.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("FileName").Value)))
                End Sub)
                Run(main, "MnuFrmSTAT_ARJ_KVITOK_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Приём уведомлений осуществлён успешно."))
                answers.Yes = True
                Run(main, "MnuSTAT_ARJ_JOURNAL_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Вы действительно хотите выгрузить из базы данных квитанции в каталог: " & receipts))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathFromFTS_347PP_UVED = kept
        End Try
        Assert.Equal("1", shown)
        Assert.Equal({True, False}, statusFocus.ToArray())
        Assert.Equal(notice, CStr(Rows(db.ConnectionString(), "STAT_ARJ_BANK_SELECT").Rows.Cast(Of DataRow).Single(Function(r) r("FILE_ID").ToString() = CStr(id))("KVIT_FILENAME")))
        Assert.Equal(noticeBytes, CType(Rows(db.ConnectionString(), "STAT_ARJ_BANK_SELECT").Rows.Cast(Of DataRow).Single(Function(r) r("FILE_ID").ToString() = CStr(id))("KVIT"), Byte()))
        ' «Да» restores the archive's receipt into the receipts folder, byte for byte, and the grid lists it.
        Assert.Equal({kvit}, Directory.GetFiles(receipts).Select(Function(x) Path.GetFileName(x)).ToArray())
        Assert.Equal(Text.Encoding.ASCII.GetBytes("<KVIT_ESSF_ARJ/>"), File.ReadAllBytes(Path.Combine(receipts, kvit)))
        Assert.Equal({kvit}, listed.ToArray())
    End Sub

    ' 14.8: a notice another program holds open is reported as unreadable and the run goes on to its summary.
    <Fact>
    Public Sub StatArchiveNotices_ReportANoticeHeldOpenElsewhere()
        ReadBCCASSET()
        Dim uvDir = NewFolder("uved_")
        Dim arj = "KESSF_1000_0000_" & Date.Today.ToString("yyyyMMdd") & "_" & (Date.Now.Ticks Mod 900 + 100)
        Insert(db.ConnectionString(), "STAT_ARJ_BANK_INSERT", "@STAT_ARJ_BANK_ID", "@ARJFILENAME", arj & ".arj", "@NUM_F", 1, "@DATE_F", Date.Today, "@STATUS_CHECK", 0)
        Dim notice = Path.Combine(uvDir, "UV" & arj & ".xml")
        File.WriteAllText(notice, "Архивный файл " & arj & ".arj" & vbCrLf & "Результат: принят" & vbCrLf, Text.Encoding.GetEncoding(1251))
        Dim main = MainWindow()
        Dim kept = Common.gPathFromFTS_347PP_UVED
        Common.gPathFromFTS_347PP_UVED = uvDir
        Try
            Using answers = New ModalAnswers().Answer(Of FrmSTAT_ARJ_KVITOK)(
                Sub(f)
                    f.GridDoc.ChooseAllRows(True)
                    Using held As New FileStream(notice, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                        f.btnSaveKvitok.PerformClick()
                    End Using
                End Sub)
                Run(main, "MnuFrmSTAT_ARJ_KVITOK_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Ошибка при чтении файла с уведомлением из ФТС"))
                Assert.Contains(answers.Texts, Function(t) t.Contains("успешно обработано 0 из 1"))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathFromFTS_347PP_UVED = kept
        End Try
    End Sub

    ' 14.7 Формирование архивных файлов (347-П): the form opens with the archive's number of the day, the next after the
    ' bank's archives of that day.
    <Fact>
    Public Sub StatArchives_OpenWithTheNextNumberOfTheDay()
        ReadBCCASSET()
        Dim day = Common.gBaseDate.Date
        Dim numbers = Rows(db.ConnectionString(), "STAT_ARJ_BANK_SELECT").Rows.Cast(Of DataRow).
            Where(Function(r) Not IsDBNull(r("DATE_F")) AndAlso CDate(r("DATE_F")).Date = day AndAlso Not IsDBNull(r("NUM_F"))).Select(Function(r) CInt(r("NUM_F")))
        Dim shown As String = Nothing
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers().Answer(Of FrmSTAT_ARJ)(Sub(f) shown = f.tbNUM_F.Text)
                Run(main, "MnuSTAT_ARJ_Click")
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("Номера файла"))
            End Using
        Finally
            CloseMainWindow()
        End Try
        Assert.Equal((numbers.DefaultIfEmpty(0).Max() + 1).ToString(), shown)
    End Sub

    ' 14.14 211-П: Приём справок / квитанций из ФНС России: a certificate of the FNS about an account abroad is read
    ' into the query made for it, and the file is moved into the dated subfolder.
    <Fact>
    Public Sub FnsCertificates_AreTakenIntoTheirQueries()
        ReadBCCASSET()
        Dim replies = NewFolder("fns_")
        Dim made = FnsQuery(NewFolder("zap211_"), "DE" & Guid.NewGuid().ToString("N").Substring(0, 6) & "0532013000")
        Dim esId = CInt(made("ES_ID"))
        Dim asked = CDate(made("ES_D_CREATE"))
        Dim name = "ZAS1" & Common.gBankBIK.Substring(2, 7) & "_9965" & asked.ToString("yyyyMMdd") & "_" & esId.ToString("000000") & ".txt"
        Dim reply = String.Join(vbCrLf, "ИдФайл:F1", "ТелОтпр:100", "ДолжнОтпр:Инспектор", "ФамОтпр:Петрова", "НомЗапр:" & made("ES_YEAR").ToString() & "_" & esId,
                                "ДатаЗапр:" & asked.ToString("dd.MM.yyyy"), "ИННКО:" & BCCAS.Current.Bank.INN, "КППКО:" & BCCAS.Current.Bank.KPP, "РегНомКО:1000", "НомФ:0",
                                "НомСпр:15", "ДатаСпр:" & asked.ToString("dd.MM.yyyy"), "КодНалич:1", "===") & vbCrLf
        File.WriteAllText(Path.Combine(replies, name), reply, Text.Encoding.GetEncoding(866))
        Dim main = MainWindow()
        Dim kept = Common.gPathFromFNS211PR
        Common.gPathFromFNS211PR = replies
        Try
            Using answers = New ModalAnswers().Answer(Of Frm211PR_KVITOK)(
                Sub(f)
                    f.gridDoc.ChooseAllRows(True)
                    f.btnSaveKvitok.PerformClick()
                End Sub)
                Run(main, "mnu211Pr_KVITOK_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Приём квитанций осуществлён успешно."))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathFromFNS211PR = kept
        End Try
        Dim query = Rows(db.ConnectionString(), "PR211_SELECT").Rows.Cast(Of DataRow).Single(Function(r) r("ES_ID").ToString() = CStr(esId))
        Assert.Equal("1", CStr(query("FNS_REPLY_TYPE")))
        Assert.Equal("15", CStr(query("FNS_N_SPR")))
        Assert.Equal("1", CStr(query("UVED_KOD")))
        Assert.Equal("Петрова", CStr(query("FNS_FIO")))
        Assert.True(File.Exists(Path.Combine(replies, Date.Today.ToString("dd.MM.yyyy"), name)))
    End Sub

    ' 14.9 Список принятых из ФТС России ЭС со статистическими формами: the forms received by 14.7 (their time of
    ' correction UPD_SF as the message gives it) are listed for the client of their UK, with the day they were loaded and
    ' «Перейти к просмотру ПД» open for the PD they made, and unloaded to Excel; a load period or form dates of 2025 list none of them.
    <Fact>
    Public Sub StatFormsList_ListsAndUnloadsToExcel()
        ReadBCCASSET()
        Dim esDir = NewFolder("essf_"), kvitDir = NewFolder("kvit_"), protocols = NewFolder("prot_")
        Dim nEs = (Date.Now.Ticks Mod 1000000000L) * 10 + 5
        ' The form's UK: one registered in its card on a contract of the client.
        Dim nPc As String
        Using jobs As New DocumentJobs(db)
            Dim uk = jobs.RegisterUK()
            jobs.Rows("RESIDENTS_UPDATE", "@RESIDENT_ID", jobs.ResidentID, "@NAMER", "ООО «СФ»", "@NAMER_FOR_LIST", "ООО «СФ»")
            nPc = CStr(jobs.Rows("UK_SELECT", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single(Function(r) CInt(r("PS_ID")) = uk)("N_PS"))
        End Using
        StatEs(esDir, nEs, "1000", nPc)
        Dim regnum = "10702070/" & Date.Today.AddDays(-3).ToString("ddMMyy") & "/" & (nEs Mod 10000000).ToString("0000000")
        Dim listed As New List(Of String)
        Dim loaded As String = Nothing, canShow As Boolean, shown As String = Nothing, in2025 As New List(Of String)
        Dim before = Directory.GetFiles(Path.GetTempPath(), "Книга*.xlsx").ToList()
        Dim main = MainWindow()
        Dim kept = {Common.gPathFromFTS_347PP_EM, Common.gPathToFTS_347PP_KVIT, Common.gPathProtokol}
        Common.gPathFromFTS_347PP_EM = esDir
        Common.gPathToFTS_347PP_KVIT = kvitDir
        Common.gPathProtokol = protocols
        Try
            Using answers = New ModalAnswers().Answer(Of FrmSTAT_ES)(
                Sub(f)
                    f.GridDoc.ChooseAllRows(True)
                    f.cmbFIO.Text = "Петрова"
                    f.btnSaveES.PerformClick()
                End Sub)
                Run(main, "MnuSTAT_ES_Click")
            End Using
            ' «Перейти к просмотру ПД» opens the PD the form made: its number, date, kind, currency and value.
            Using answers = New ModalAnswers().Answer(Of FrmPDD)(
                Sub(d) shown = String.Join(" ", d.tbN_GTD.Text, d.tbD_DOC.Text, d.cmbKODD.Text, d.cmbVALP.Text, d.tbSUMP.Text)).Answer(Of FrmSF_LOAD_REPORT)(
                Sub(f)
                    f.cmbResidents.SelectedIndex = f.cmbResidents.FindString("ООО «СФ»")
                    f.btnPrint.PerformClick()
                    For Each r As DataGridViewRow In f.gridSF.Rows
                        listed.Add(CStr(r.Cells("REGNUM").FormattedValue) & " " & CStr(r.Cells("NAMER").FormattedValue))
                    Next
                    Dim ours = f.gridSF.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("REGNUM").FormattedValue) = regnum)
                    f.gridSF.CurrentCell = ours.Cells("REGNUM")
                    loaded = CStr(ours.Cells("D_LOAD").FormattedValue)
                    canShow = f.btnShowPD.Enabled
                    f.btnShowPD.PerformClick()
                    f.btnExcel.PerformClick()
                    For Each period In {New String() {"01.01.2025", "31.12.2025", "", ""}, New String() {"", "", "01.01.2025", "31.12.2025"}}
                        f.tbD_LOAD_BEG.Text = period(0) : f.tbD_LOAD_END.Text = period(1) : f.tbD_SF_BEG.Text = period(2) : f.tbD_SF_END.Text = period(3)
                        f.btnPrint.PerformClick()
                        in2025.AddRange(f.gridSF.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("REGNUM").FormattedValue)))
                    Next
                End Sub)
                Run(main, "mnuSF_REPORTfromFTSMnu_Click")
            End Using
        Finally
            CloseMainWindow()
            Common.gPathFromFTS_347PP_EM = kept(0)
            Common.gPathToFTS_347PP_KVIT = kept(1)
            Common.gPathProtokol = kept(2)
        End Try
        ' The client chosen is that of the form's UK (its name in the list).
        Assert.Contains(regnum & " ООО «СФ»", listed)
        Assert.Equal(Date.Today.ToString("dd.MM.yyyy"), loaded)
        Assert.True(canShow)
        Assert.Equal(String.Join(" ", regnum, Date.Today.AddDays(-3).ToString("dd.MM.yyyy"), "22_3", "840", "500,00"), shown)
        Assert.DoesNotContain(regnum, in2025)
        Dim written = Directory.GetFiles(Path.GetTempPath(), "Книга*.xlsx").Except(before).Where(
            Function(f)
                Using book As New ClosedXML.Excel.XLWorkbook(f)
                    Return book.Worksheet(1).CellsUsed().Any(Function(c) c.GetString() = regnum)
                End Using
            End Function).ToList()
        Assert.Single(written)
        File.Delete(written(0))
    End Sub

    ' 14.15 172-У: Формирование электронных сообщений: the messages of the UK chosen are written into the folder under
    ' their names, checked against their schema, with a protocol.
    <Fact>
    Public Sub GasPaymentMessages_AreWrittenAndChecked()
        ReadBCCASSET()
        Dim esDir = NewFolder("es172_"), protocols = NewFolder("prot_")
        Dim tag = (Date.Now.Ticks Mod 9000 + 1000).ToString()
        Dim nPs = "2406" & tag & "/1000/0000/1/1"
        Dim client = "ООО «Газ " & tag & "»"
        Dim resident = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", client, "@NAMER_FOR_LIST", client)
        Dim ps = Insert(db.ConnectionString(), "PS_INSERT", "@PS_ID", "@RESIDENT_ID", resident, "@N_PS", nPs, "@D_PS", New Date(2024, 6, 3))
        Dim es = Text.Encoding.GetEncoding(1251).GetBytes("<?xml version=""1.0"" encoding=""windows-1251""?><TRANSPORT><THEADER><RepType>ufts_vbk</RepType></THEADER><N_PS>" & nPs & "</N_PS></TRANSPORT>")
        ' The request as the UK card makes it (its UK number, date and client are the database's join).
        Rows(db.ConnectionString(), "U172_INFO_INSERT", "@RESIDENT_ID", resident, "@PS_ID", ps, "@NPP", 1,
             "@INFO_DATE", Common.gBaseDate, "@INFO_RESULT", 1, "@ES_XML", es)
        Dim bare = "2406" & tag & "/1000/0000/1/2"
        Insert(db.ConnectionString(), "PS_INSERT", "@PS_ID", "@RESIDENT_ID", resident, "@N_PS", bare, "@D_PS", New Date(2024, 6, 3))
        Dim main = MainWindow()
        Dim kept = {Common.gPathToES172U, Common.gPathProtokol}
        Common.gPathToES172U = esDir
        Common.gPathProtokol = protocols
        Try
            Using answers = New ModalAnswers().Answer(Of Frm172U_ES)(
                Sub(f)
                    f.cmbResidents.SelectedIndex = f.cmbResidents.Items.IndexOf(client)
                    ' A UK with no request chosen first: its empty list, then the UK's, fill the same DataSet.
                    For Each uk In {bare, nPs}
                        f.cmbPS.SelectedIndex = f.cmbPS.Items.IndexOf(uk)
                        f.btnSelect.PerformClick()
                    Next
                    f.btnSelectAll.PerformClick()
                    f.btnMakeXML.PerformClick()
                End Sub)
                Run(main, "mnu172U_ES_Make_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("данных не найдено"))
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("Ошибка"))
                Assert.Contains(answers.Texts, Function(t) t.Contains("Сформированы электронные сообщения"))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathToES172U = kept(0)
            Common.gPathProtokol = kept(1)
        End Try
        Dim name = "VBK2406" & tag & "_1000_0000_1_1_1000_0000.xml"
        Assert.Equal(es, File.ReadAllBytes(Path.Combine(esDir, name)))
        Dim protocol = File.ReadAllText(Directory.GetFiles(protocols).Single(), Text.Encoding.Default)
        Assert.Contains(name, protocol)
        Assert.Contains("Соответствует", protocol)
    End Sub

    ' 14.18 172-У: Приём уведомлений о принятии (непринятии) архивных файлов: a notice of acceptance marks its archive in
    ' the journal, with the notice kept, and is moved into the dated subfolder.
    <Fact>
    Public Sub GasArchiveNotices_MarkTheArchiveAccepted()
        ReadBCCASSET()
        Dim uvDir = NewFolder("uv172_")
        Dim arj = "UFTS_" & (Date.Now.Ticks Mod 900 + 100) & "_3.arj"
        Dim id = Insert(db.ConnectionString(), "U172_ES_INSERT", "@FILE_ID", "@ARJFILENAME", arj, "@NUM_F", 3, "@DATE_F", #3/1/2024#, "@DATE_O", #3/1/2024#, "@PR_KVITOK", "0")
        Dim other = Insert(db.ConnectionString(), "U172_ES_INSERT", "@FILE_ID", "@ARJFILENAME", "1" & arj, "@NUM_F", 4, "@DATE_F", #3/1/2024#, "@DATE_O", #3/1/2024#, "@PR_KVITOK", "0")
        Dim notice = "UVRUBVBK_" & Path.GetFileNameWithoutExtension(arj) & ".xml"
        File.WriteAllText(Path.Combine(uvDir, notice), "<?xml version=""1.0"" encoding=""utf-8""?><UV><ARH>" & arj & "</ARH><REZ_ARH>принят</REZ_ARH>" &
                          "<DATE_ARH>01/03/2024</DATE_ARH><DATE_UV>04/03/2024</DATE_UV><TIME_UV>10:00:00</TIME_UV><SIZE_ARH>1024</SIZE_ARH>" &
                          "<OPER>Иванова</OPER><TEL_OPER>100</TEL_OPER></UV>", New Text.UTF8Encoding(False))
        Dim noticeBytes = File.ReadAllBytes(Path.Combine(uvDir, notice))
        Dim main = MainWindow()
        Dim kept = Common.gPathToES172U_UVED
        Common.gPathToES172U_UVED = uvDir
        Try
            Using answers = New ModalAnswers().Answer(Of Frm172U_ES_ARJ_KVIT)(Sub(f) f.btnSaveKvitok.PerformClick())
                Run(main, "mnu172U_ES_UV_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Приём уведомлений осуществлён успешно."))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathToES172U_UVED = kept
        End Try
        Dim saved = Rows(db.ConnectionString(), "U172_ES_SELECT").Rows.Cast(Of DataRow).Single(Function(r) r("FILE_ID").ToString() = CStr(id))
        Assert.Equal("1", saved("PR_KVITOK").ToString())
        Assert.Equal(#3/4/2024#, CDate(saved("D_REPLY")).Date)
        Assert.Equal(notice, saved("REPLY_FILENAME").ToString())
        Assert.Equal(noticeBytes, CType(saved("REPLY"), Byte()))
        ' The other archive keeps its status.
        Assert.Equal("0", Rows(db.ConnectionString(), "U172_ES_SELECT").Rows.Cast(Of DataRow).Single(Function(r) r("FILE_ID").ToString() = CStr(other))("PR_KVITOK").ToString())
        Assert.True(File.Exists(Path.Combine(uvDir, Date.Today.ToString("dd.MM.yyyy"), notice)))
        ' 14.17: an auditor moving in the journal to the archive (from the other) may open its kept notice, but not delete it.
        Dim buttons As String = Nothing
        main = MainWindow()
        Try
            AsAuditor(Sub()
                          Using answers = New ModalAnswers().Answer(Of Frm172U_ES_JOURNAL)(
                              Sub(f)
                                  Dim rows = DsRows(f)
                                  For Each n In {other, id}
                                      f.GridDoc.CurrentRowIndex = rows.FindIndex(Function(r) CInt(r("FILE_ID")) = n)
                                  Next
                                  buttons = f.btnShowReplyInDB.Enabled & "|" & f.btnDelReplyInDB.Enabled
                              End Sub)
                              Run(main, "mnu172U_ES_Journal_Click")
                          End Using
                      End Sub)
        Finally
            CloseMainWindow()
        End Try
        Assert.Equal("True|False", buttons)
    End Sub

    ' 14.2 Формирование архивных файлов (1459-П): the receipts of the folder are listed and chosen, packed by the
    ' archiver (ARJ32.EXE, stubs/Arj) into a real ARJ archive in the archive folder, and the archive is registered.
    <Fact>
    Public Sub GtdArchives_PackTheReceiptsIntoAnArjArchive()
        ReadBCCASSET()
        Dim kvitDir = NewFolder("kvitka_"), arjDir = NewFolder("arj_")
        Dim receipt = "ET10702070_010324_0012345_B_1000_0000_24" & (Date.Now.Ticks Mod 9000000000L + 1000000000L).ToString() & ".xml"
        File.WriteAllText(Path.Combine(kvitDir, receipt), "<KVIT_ESDT_BNK/>" & vbCrLf & "КА")
        Dim before = Rows(db.ConnectionString(), "GTD_ARJ_BANK_SELECT").Rows.Count
        Dim listed As New List(Of String)
        Dim main = MainWindow()
        Dim kept = {Common.gPathToFTS_1459PP_KVIT_Secret, Common.gPathToFTS_1459PP_ARJ_KVIT}
        Common.gPathToFTS_1459PP_KVIT_Secret = kvitDir
        Common.gPathToFTS_1459PP_ARJ_KVIT = arjDir
        Try
            Using answers = New ModalAnswers().Answer(Of FrmGTD_ARJ)(
                Sub(f)
                    For Each r As DataGridViewRow In f.GridDoc.Rows
                        listed.Add(CStr(r.Cells("FileName").Value))
                    Next
                    f.GridDoc.ChooseAllRows(True)
                    f.cmbFIO.Text = "Иванова"
                    f.tbTELEFON.Text = "100"
                    f.btnMakeFile.PerformClick()
                End Sub)
                Run(main, "MnuGTD_ARJ_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("успешно сформирован"))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathToFTS_1459PP_KVIT_Secret = kept(0)
            Common.gPathToFTS_1459PP_ARJ_KVIT = kept(1)
        End Try
        Assert.Contains(receipt, listed)
        Dim archive = Directory.GetFiles(arjDir).Single()
        Assert.StartsWith("KESDT_", Path.GetFileName(archive))
        Assert.Contains(receipt, ArjListing(archive))
        Assert.Equal(before + 1, Rows(db.ConnectionString(), "GTD_ARJ_BANK_SELECT").Rows.Count)
    End Sub

    ' 14.12 211-П: Формирование архивных файлов: the signed queries of the folder are listed and chosen, packed into an
    ' archive in the archive folder (its name is the one the database gives the registered archive) and the query is
    ' marked with that archive. 14.13 Журнал регистрации архивных файлов then lists that archive, and it is deleted.
    <Fact>
    Public Sub FnsArchives_PackTheChosenQueries()
        ReadBCCASSET()
        Dim kaDir = NewFolder("ka211_"), arjDir = NewFolder("arj211_")
        Dim esId = Insert(db.ConnectionString(), "PR211_INSERT", "@ES_ID", "@ES_YEAR", "2024", "@ES_D_CREATE", #2/1/2024#)
        Dim query = "ZAV1" & Common.gBankBIK.Substring(2, 7) & "_996520240201_" & esId.ToString("000000")
        Rows(db.ConnectionString(), "PR211_UPDATE", "@ES_ID", esId, "@ES_FILENAME", query)
        File.WriteAllText(Path.Combine(kaDir, query & ".txt"), "ИдФайл:F1")
        Dim before = Rows(db.ConnectionString(), "PR211_ARJ_SELECT").Rows.Count
        Dim listed As New List(Of String)
        Dim main = MainWindow()
        Dim kept = {Common.gPathToFNS211PR_ARJ, Common.gPathToFNS211PR_KA_Secret}
        Common.gPathToFNS211PR_ARJ = arjDir
        Common.gPathToFNS211PR_KA_Secret = kaDir
        Try
            Using answers = New ModalAnswers().Answer(Of Frm211PR_ARJ)(
                Sub(f)
                    For Each r As DataGridViewRow In f.gridDoc.Rows
                        listed.Add(CStr(r.Cells("FileName").Value))
                    Next
                    f.gridDoc.ChooseAllRows(True)
                    f.btnMakeFile.PerformClick()
                End Sub)
                Run(main, "mnu211Pr_ARJ_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("успешно сформирован"))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathToFNS211PR_ARJ = kept(0)
            Common.gPathToFNS211PR_KA_Secret = kept(1)
        End Try
        Assert.Equal({query & ".txt"}, listed.ToArray())
        Assert.Contains(query & ".txt", ArjListing(Directory.GetFiles(arjDir).Single()))
        Dim journal = Rows(db.ConnectionString(), "PR211_ARJ_SELECT").Rows
        Assert.Equal(before + 1, journal.Count)
        ' Z, the BIK's part, the day and its number of the day (Frm211PR_ARJ.vb:384, Frm211PR_ARJ_DETAILS.vb:22).
        Dim named = CStr(journal(journal.Count - 1)("ARJ_FILENAME"))
        Assert.Matches("^Z" & Common.gBankBIK.Substring(4, 5) & Format(Date.Today, "yyMMdd") & "\d\d$", named)
        Assert.Equal(named & ".arj", Path.GetFileName(Directory.GetFiles(arjDir).Single()))
        Dim arjID = Rows(db.ConnectionString(), "PR211_SELECT").Rows.Cast(Of DataRow).Single(Function(r) r("ES_ID").ToString() = CStr(esId))("ARJ_ID").ToString()
        Assert.NotEqual("", arjID)
        Dim inJournal As New List(Of String)
        main = MainWindow()
        Try
            Using answers = New ModalAnswers().Answer(Of Frm211PR_ARJ_JOURNAL)(
                Sub(f)
                    For Each r As DataGridViewRow In f.gridDoc.Rows
                        inJournal.Add(CStr(r.Cells("ARJ_FILENAME").FormattedValue))
                    Next
                    f.gridDoc.CurrentCell = f.gridDoc.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("ARJ_ID").Value.ToString() = arjID).Cells("ARJ_FILENAME")
                    f.btnDel.PerformClick()
                End Sub)
                answers.Yes = True
                Run(main, "mnu211Pr_ARJ_JOURNAL_Click")
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("Ошибка"))
            End Using
        Finally
            CloseMainWindow()
        End Try
        Assert.Contains(named, inJournal)
        Assert.DoesNotContain(Rows(db.ConnectionString(), "PR211_ARJ_SELECT").Rows.Cast(Of DataRow), Function(r) r("ARJ_ID").ToString() = arjID)
        ' The question said so: the query packed is free again.
        Assert.Equal("", Rows(db.ConnectionString(), "PR211_SELECT").Rows.Cast(Of DataRow).Single(Function(r) r("ES_ID").ToString() = CStr(esId))("ARJ_ID").ToString())
    End Sub

    ' 14.16 172-У: Формирование архивных файлов: the signed messages of two UK with a 172-У request (made in its card) are
    ' listed with their signatures, packed into the day's archive in the archive folder, and the archive is registered.
    ' 14.17 Журнал регистрации архивных файлов then lists that archive with its messages counted: its status is set, and its
    ' messages' in its «Детализация» (each with its UK's number), each correction stamped with its day and user; then it is
    ' deleted.
    <Fact>
    Public Sub GasArchives_PackTheRequestedUksMessages()
        ReadBCCASSET()
        Dim kaDir = NewFolder("ka172_"), arjDir = NewFolder("arj172_"), protocols = NewFolder("prot_")
        Dim tag = (Date.Now.Ticks Mod 9000 + 1000).ToString()
        Dim client = "ООО «Газ-А " & tag & "»"
        Dim resident = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", client, "@NAMER_FOR_LIST", client)
        ' Two UK, each with the request as the UK card makes it (FrmUK_Contract.U172Requests.vb:20) and its signed message, named as
        ' the program names it (14.15).
        For Each uk In {"1", "2"}
            Dim ps = Insert(db.ConnectionString(), "PS_INSERT", "@PS_ID", "@RESIDENT_ID", resident, "@N_PS", "2406" & tag & "/1000/0000/1/" & uk)
            Insert(db.ConnectionString(), "U172_INFO_INSERT", "@NPP", "@RESIDENT_ID", resident, "@PS_ID", ps, "@INFO_DATE", Common.gBaseDate, "@INFO_RESULT", 1)
            File.WriteAllText(Path.Combine(kaDir, "VBK2406" & tag & "_1000_0000_1_" & uk & "_1000_0000.xml"), "<TRANSPORT/>")
            File.WriteAllText(Path.Combine(kaDir, "VBK2406" & tag & "_1000_0000_1_" & uk & "_1000_0000.xml." & [GLOBAL].gExpUKEP), "signature")
        Next
        Dim message = "VBK2406" & tag & "_1000_0000_1_1_1000_0000.xml"
        Dim before = Rows(db.ConnectionString(), "U172_ES_SELECT").Rows.Count
        Dim main = MainWindow()
        Dim kept = {Common.gPathToES172U_ARJ, Common.gPathToES172U_KA_Secret, Common.gPathProtokol}
        Common.gPathToES172U_ARJ = arjDir
        Common.gPathToES172U_KA_Secret = kaDir
        Common.gPathProtokol = protocols
        Try
            Using answers = New ModalAnswers().Answer(Of Frm172U_ES_ARJ)(
                Sub(f)
                    f.cmbFIO.Text = "Иванова"
                    f.tbDOLGNOST.Text = "Экономист"
                    f.tbTELEFON.Text = "100"
                    f.btnMakeFile.PerformClick()
                End Sub)
                Run(main, "mnu172U_ES_Arj_Click")
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("УКЭП") OrElse t.Contains("Не найден") OrElse t.Contains("не сформирован"))
            End Using
        Finally
            CloseMainWindow()
            Common.gPathToES172U_ARJ = kept(0)
            Common.gPathToES172U_KA_Secret = kept(1)
            Common.gPathProtokol = kept(2)
        End Try
        Dim archive = Directory.GetFiles(arjDir).Single()
        Assert.Contains(message, ArjListing(archive))
        Dim journal = Rows(db.ConnectionString(), "U172_ES_SELECT").Rows
        Assert.Equal(before + 1, journal.Count)
        Assert.Equal(Path.GetFileName(archive), CStr(journal(journal.Count - 1)("ARJFILENAME")))
        Dim fileID = CInt(journal(journal.Count - 1)("FILE_ID"))
        Dim sent = Format(journal(journal.Count - 1)("DATE_F"), "dd.MM.yyyy")
        Dim saved As DataRow = Nothing, stamped As String = Nothing, counted As New List(Of String), numbers As String = Nothing
        main = MainWindow()
        Try
            Using answers = New ModalAnswers().Answer(Of Frm172U_ES_JOURNAL)(
                Sub(f)
                    Dim ts = DirectCast(GetType(Frm172U_ES_JOURNAL).GetField("ts", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), DataGridTableStyle)
                    Dim column = Function(n As String) ts.GridColumnStyles.Cast(Of DataGridColumnStyle).ToList().FindIndex(Function(c) c.MappingName = n)
                    Dim rowOf = Function() Enumerable.Range(0, 1000).First(Function(i) CInt(f.GridDoc(i, column("FILE_ID"))) = fileID)
                    ' «Всего ЭС в файле», those sent, accepted, refused, and whether one was refused.
                    Dim counts = Function() String.Join("|", {"COUNT_PS", "COUNT_ES_SEND", "COUNT_ES_ACSEPT", "COUNT_ES_ERROR", "STATUS_CHECK_DESCR"}.Select(Function(n) f.GridDoc(rowOf(), column(n)).ToString()))
                    counted.Add(counts())
                    f.GridDoc.CurrentRowIndex = rowOf()
                    f.cmbPR_KVITOK.SelectedIndex = 1
                    f.tbDATE_O.Text = sent
                    f.tbPRIM.Text = "Принят ФТС"
                    f.btnSave.PerformClick()
                    saved = Rows(db.ConnectionString(), "U172_ES_SELECT").Rows.Cast(Of DataRow).Single(Function(r) CInt(r("FILE_ID")) = fileID)
                    f.GridDoc.CurrentRowIndex = rowOf()
                    f.btnEdit.PerformClick()
                    counted.Add(counts())
                    f.GridDoc.CurrentRowIndex = rowOf()
                    f.btnDel.PerformClick()
                End Sub).
                Answer(Of Frm172U_ES_JOURNAL_DETAILS)(
                    Sub(d)
                        ' «Детализация»: every message set accepted.
                        d.btnSaveStatusOK.PerformClick()
                        Dim m = DirectCast(d.GridDoc.DataSource, DataView)(0)
                        stamped = String.Format("{0:dd.MM.yyyy}|{1}", m("DKOR"), m("UID_NAME"))
                        numbers = String.Join("|", DirectCast(d.GridDoc.DataSource, DataView).Cast(Of DataRowView).Select(Function(r) r("N_PC").ToString()).OrderBy(Function(x) x))
                    End Sub)
                answers.Yes = True
                Run(main, "mnu172U_ES_Journal_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Изменения внесены в базу данных."))
            End Using
        Finally
            CloseMainWindow()
        End Try
        Assert.Equal({"1", "Принят ФТС", sent}, {saved("PR_KVITOK").ToString(), saved("PRIM").ToString(), Format(saved("DATE_O"), "dd.MM.yyyy")})
        ' Both corrections are stamped: «Дата корректировки» today, by the user.
        Dim today = Format(Date.Today, "dd.MM.yyyy") & "|Пользователь"
        Assert.Equal({today, today}, {String.Format("{0:dd.MM.yyyy}|{1}", saved("DKOR"), saved("UID_NAME")), stamped})
        ' The archive holds both UK's messages: sent, then accepted in «Детализация»; each names its UK.
        Assert.Equal({"2|2|0|0|Нет", "2|0|2|0|Нет"}, counted)
        Assert.Equal("2406" & tag & "/1000/0000/1/1|2406" & tag & "/1000/0000/1/2", numbers)
        Assert.DoesNotContain(Rows(db.ConnectionString(), "U172_ES_SELECT").Rows.Cast(Of DataRow), Function(r) CInt(r("FILE_ID")) = fileID)
    End Sub

    ''' <summary>
    ''' A query to the FNS about the client's account abroad, built in 211-П «Формирование электронных сообщений» into the
    ''' folder given: the client and its account as their cards save them, the account chosen and the query made. Its
    ''' PR211 row.
    ''' </summary>
    Private Function FnsQuery(zapDir As String, account As String, Optional texts As List(Of String) = Nothing) As DataRow
        Dim client = "ООО «Счёт " & account.Substring(2, 6) & "»"
        Dim resident = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", client, "@NAMER_FOR_LIST", client,
                              "@INN", "7701234567", "@OGRN", "1027700000000")
        ' The account as its card saves it: the list joins the client's name, INN and OGRN.
        Dim schet = Insert(db.ConnectionString(), "ZARUBEZH_SCHET_INSERT", "@SCHET_ID", "@RESIDENT_ID", resident, "@N_SCHET", account, "@KODS", "276", "@NAMEB", "Deutsche Bank AG", "@SWIFT", "DEUTDEFFXXX",
                           "@D_OPEN", #1/15/2024#, "@IS_ES", 2)
        Dim main = MainWindow()
        Dim kept = Common.gPathToFNS211PR
        Common.gPathToFNS211PR = zapDir
        Try
            Using answers = New ModalAnswers().Answer(Of Frm211PR)(
                Sub(f)
                    f.cmbResidents.SelectedIndex = f.cmbResidents.Items.IndexOf(client)
                    f.btnSelect.PerformClick()
                    f.gridDoc.ChooseAllRows(True)
                    f.cmbFIO.Text = "Иванова"
                    f.tbDolzh.Text = "Экономист"
                    f.tbTelefon.Text = "100"
                    f.btnMakeZapros.PerformClick()
                End Sub)
                Run(main, "mnu211Pr_ES_Click")
                If texts IsNot Nothing Then texts.AddRange(answers.Texts)
            End Using
        Finally
            CloseMainWindow()
            Common.gPathToFNS211PR = kept
        End Try
        Return Rows(db.ConnectionString(), "PR211_SELECT").Rows.Cast(Of DataRow).Single(Function(r) r("SCHET_ID").ToString() = CStr(schet))
    End Function

    ' 14.11 211-П: Формирование электронных сообщений: a query to the FNS about the client's account abroad is written
    ' into the folder and registered.
    <Fact>
    Public Sub FnsQueries_AreWrittenAndRegistered()
        ReadBCCASSET()
        Dim zapDir = NewFolder("zap211_")
        Dim account = "DE" & Guid.NewGuid().ToString("N").Substring(0, 6) & "0440532013000"
        Dim texts As New List(Of String)
        Dim query = FnsQuery(zapDir, account, texts)
        Assert.Contains(texts, Function(t) t.Contains("Сформированы электронные сообщения"))
        Dim written = File.ReadAllText(Path.Combine(zapDir, query("ES_FILENAME").ToString() & ".txt"), Text.Encoding.GetEncoding(866))
        Assert.Contains("ТипИнф:ЗАПРОСБАНКА" & vbCrLf, written)
        Assert.Contains("НомЗапр:" & query("ES_YEAR").ToString() & "_" & query("ES_ID").ToString() & vbCrLf, written)
        Assert.Contains("ИНННП:7701234567" & vbCrLf, written)
        Assert.Contains("НомСч:" & account & vbCrLf, written)
        Assert.Contains("КОДИБ:DEUTDEFF" & vbCrLf, written)
    End Sub

End Class

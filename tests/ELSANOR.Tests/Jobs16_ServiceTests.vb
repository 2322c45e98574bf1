' Group 16 of notes/jobs.md: the Service menu (mass operations, loading, transfer, distribution, stream printing),
' through the main window's own menu handlers and the forms they open.

<Collection("Database")>
Public Class Jobs16_ServiceTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ' 16.13 Both «Загрузка информации из другого филиала» items only tell that the function is unavailable (6663-У).
    <Fact>
    Public Sub LoadFromAnotherBranch_OnlyTellsUnavailable()
        Dim main = MainWindow()
        Try
            Dim answers As New ModalAnswers()
            Using answers
                Run(main, "mnuFilialAcceptUK_Click")
                Run(main, "mnuFilialAcceptDogovor_Click")
            End Using
            Assert.Equal(2, answers.Texts.Count)
            Assert.All(answers.Texts, Sub(t) Assert.Contains("6663-У", t))
            Assert.Empty(Application.OpenForms.OfType(Of FrmMovePS))
            Assert.Empty(Application.OpenForms.OfType(Of FrmMoveDogovor))
        Finally
            CloseMainWindow()
        End Try
    End Sub

    ' 16.16 Text-file loading settings: the encoding and the protocol switch are saved to the settings file.
    <Fact>
    Public Sub TextFileLoadingSettings_SavedToSettingsFile()
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers().Answer(Of FrmTuning)(
                Sub(f)
                    f.cmbFileFormat.SelectedIndex = f.cmbFileFormat.FindStringExact("MS-DOS")
                    f.chkMakeProtokolOnLoad.Checked = True
                    f.BtnSaveAndExit.PerformClick()
                End Sub)
                Run(main, "mnuCSVLoadTuner_Click")
            End Using
            Assert.Equal("MS-DOS", GetPrivateIni(gAppName, "CSV_FormatFile", gBCCASSETFileName))
            Assert.Equal("1", GetPrivateIni(gAppName, "MakeFileProtokolOnLoad", gBCCASSETFileName))
            Assert.Equal("MS-DOS", gCSVFormatFile)
            Assert.True(gMakeProtokolOnLoad)
        Finally
            CloseMainWindow()
        End Try
    End Sub
    ' 16.27 Distribution control: «Печать» in window mode opens a viewer per checked kind (all four by default) and
    ' hands each its own report, in the direction its radio button chose, with the «all» distribution filter; the UK
    ' chosen under a client's contract is the one its reports take. The export of goods' report lists the client's PD of
    ' the contract (made in the 181-И card under its UK) each with its sums, once per link with the payment's number, date
    ' and the link's sum (one without a link once); the filter «полностью» / «частично» / «не распределённые» takes the PD
    ' with nothing left / something left / nothing distributed; on payments the payment is listed once per PD it went to.
    <Fact>
    Public Sub DistributionControl_ReportsHandedToTheirViewers()
        Dim name = "ООО «Контроль " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Dim client = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@NAMER_FOR_LIST", name, "@TYPE", "U")
        Dim dog = Insert(db.ConnectionString(), "DOGOVOR_INSERT", "@DOG_ID", "@RESIDENT_ID", client, "@DOG_NPP", 1, "@VID_KONTR", "1",
                         "@N_KONTR", "К-" & client, "@D_KONTR", New Date(2026, 1, 10))
        Dim uk = Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@NAMER", name, "@N_PS", "26051627/1000/0000/1/1",
                        "@D_PS", New Date(2026, 1, 15), "@DOG_ID", dog, "@DOG_NPP", 1)
        ' PD of 300, 400 and 100 of goods under the UK and a payment of 500 for exported goods; 300 of it went onto the
        ' first PD, 200 onto the second, as the distribution window links them.
        Dim pd = {300D, 400D, 100D}.Select(Function(sum, i) Insert(db.ConnectionString(), "SPR_CONFIRM_INSERT", "@PD_ID", "@RESIDENT_ID", client, "@PS_ID", uk,
            "@KODD", "01_3", "@DIRECTION", DBNull.Value, "@D_DOC", New Date(2026, 2, 1 + i), "@N_GTD", "ДТ-" & (i + 1), "@VALP", "840", "@SUMP", sum,
            "@VALK", "840", "@SUMK", sum, "@TYPE", DBNull.Value, "@DOG_ID", DBNull.Value, "@DOG_NPP", DBNull.Value, "@PRIZ_138", "2")).ToArray()
        Dim paid = Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client, "@PS_ID", uk, "@DOG_ID", dog, "@DOG_NPP", 1,
                          "@DIRECTION", "1", "@KODOP", "10100", "@NPP", "17", "@D_REFER", New Date(2026, 1, 20), "@VALK", "840", "@SUMK", 500D, "@PRIZ_138", "2")
        Rows(db.ConnectionString(), "OPLATA_SPR_CONFIRM_RASPRED", "@RESIDENT_ID", client, "@OPL_ID", paid, "@PD_ID", pd(0), "@SUMK", 300D, "@RC", 0)
        Rows(db.ConnectionString(), "OPLATA_SPR_CONFIRM_RASPRED", "@RESIDENT_ID", client, "@OPL_ID", paid, "@PD_ID", pd(1), "@SUMK", 200D, "@RC", 0)
        ' A report's rows as its data source holds them, each as the given columns' text.
        Dim listed = Function(report As Object, columns As String())
                         Dim data = CType(GetType(CrystalDecisions.CrystalReports.Engine.ReportDocument).GetProperty("Tables", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(report), IList(Of DataTable))
                         Return data.Single().Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", columns.Select(
                             Function(c) If(TypeOf r(c) Is Date, CDate(r(c)).ToString("dd.MM.yyyy"), If(IsNumeric(r(c)), CDec(r(c)).ToString("0.##"), r(c).ToString()))))).ToArray()
                     End Function
        Dim onPd = {"N_GTD", "SUMK_RASP", "SUMK_OSTATOK", "NPP", "D_REFER", "SUM_RASPR_THIS_OPLATA"}
        Dim filtered As New Dictionary(Of String, String())
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers().Answer(Of FrmOTCHET_RASPRED)(
                Sub(f)
                    f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(name)
                    f.cmbDogovor.SelectedIndex = 1
                    f.cmbPS.SelectedIndex = f.cmbPS.FindStringExact("26051627/1000/0000/1/1")
                    f.btnPrint.PerformClick()
                    ' The export of goods alone, again under each filter (its viewer read and closed), then on payments.
                    f.ChkImport.Checked = False : f.ChkImportUsl.Checked = False : f.ChkExportUsl.Checked = False
                    For Each choice In {f.RadioBtnRaspred_Full, f.RadioBtnRaspred_Part, f.RadioBtnRaspred_NotRasp, f.RadioBtnExportTov_VidOplata_PD}
                        choice.Checked = True
                        If choice Is f.RadioBtnExportTov_VidOplata_PD Then f.RadioBtnRaspred_All.Checked = True
                        f.btnPrint.PerformClick()
                        Dim viewer = Application.OpenForms.OfType(Of FrmReportViewer)().Last()
                        filtered(choice.Name) = listed(viewer.CrystalReportViewer3.ReportSource,
                                                       If(choice Is f.RadioBtnExportTov_VidOplata_PD, {"NPP", "SUMK_RASP_PD", "SUMK_OSTATOK", "N_GTD", "D_DOC", "SUM_RASPR_THIS_PD"}, onPd))
                        viewer.Dispose()
                    Next
                End Sub)
                Run(main, "mnuRaspredOtchet_Click")
            End Using
            Assert.Equal(uk, FrmOTCHET_RASPRED.PS_ID)
            Dim shown = Application.OpenForms.OfType(Of FrmReportViewer)().ToDictionary(
                Function(v) v.Text.Substring(v.Text.IndexOf(": ") + 2), Function(v) v.CrystalReportViewer3.ReportSource)
            Assert.Equal(4, shown.Count)
            Assert.IsType(Of Raspred_IMPORT_TOV__OPLATA_PD)(shown("импорт товаров (Платежи на ПД)"))
            Assert.IsType(Of Raspred_IMPORT_USL__OPLATA_PD)(shown("импорт услуг (Платежи на ПД)"))
            Assert.IsType(Of Raspred_EXPORT_TOV__PD_OPLATA)(shown("экспорт товаров (ПД на Платежи)"))
            Assert.IsType(Of Raspred_EXPORT_USL__PD_OPLATA)(shown("экспорт услуг (ПД на Платежи)"))
            Assert.Equal(4, FrmOTCHET_RASPRED.RASPRED)
            Assert.Equal({"ДТ-1 300 0 17 20.01.2026 300", "ДТ-2 200 200 17 20.01.2026 200", "ДТ-3 0 100   "}, listed(shown("экспорт товаров (ПД на Платежи)"), onPd))
            Assert.Empty(listed(shown("импорт товаров (Платежи на ПД)"), {"NPP"}))
            Assert.Equal({"ДТ-1 300 0 17 20.01.2026 300"}, filtered("RadioBtnRaspred_Full"))
            Assert.Equal({"ДТ-2 200 200 17 20.01.2026 200"}, filtered("RadioBtnRaspred_Part"))
            Assert.Equal({"ДТ-3 0 100   "}, filtered("RadioBtnRaspred_NotRasp"))
            Assert.Equal({"17 500 0 ДТ-1 01.02.2026 300", "17 500 0 ДТ-2 02.02.2026 200"}, filtered("RadioBtnExportTov_VidOplata_PD"))
        Finally
            For Each v In Application.OpenForms.OfType(Of FrmReportViewer)().ToList()
                v.Dispose()
            Next
            CloseMainWindow()
        End Try
    End Sub
    ' 16.4 Mass lock of documents: «закрыть» with «Платежи» and «Подтверждающие документы» ticked for one client and a date
    ' range closes that client's payments and PD of the range only; «Реквизиты» closes the client; «Информация ВБК» the UK
    ' within its ranges of registration and deregistration.
    <Fact>
    Public Sub MassLockDocuments_ClosesTheClientsPayments()
        Dim name = "ООО «Закрытие " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Dim client = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@NAMER_FOR_LIST", name, "@TYPE", "U")
        Dim other = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name & "2", "@NAMER_FOR_LIST", name & "2", "@TYPE", "U")
        Dim paid = Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client, "@N_REFER", "1", "@D_REFER", #12/5/2026#)
        Dim kept = Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", other, "@N_REFER", "2", "@D_REFER", #12/5/2026#)
        Dim later = Insert(db.ConnectionString(), "SPR_CONFIRM_INSERT", "@PD_ID", "@RESIDENT_ID", client, "@SPR_ID", 1, "@NPP", 1, "@D_DOC", #1/5/2027#)
        Dim uks = {#3/1/1999#, #9/1/1999#}.Select(Function(d) Insert(db.ConnectionString(), "PS_INSERT", "@PS_ID", "@RESIDENT_ID", other, "@D_PS", #1/15/1999#, "@D_CLOSE", d)).ToList()
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmDocClose_Open)(
                    Sub(f)
                        f.cmbPr_Close.SelectedIndex = 1
                        f.cmbResidentsDoc.SelectedIndex = f.cmbResidentsDoc.FindStringExact(name)
                        For Each c In {f.cbDogovor, f.cbPS, f.cbSpr_Confirm, f.cbSpr_Val_Opr, f.cbViolations}
                            c.Checked = False
                        Next
                        f.cbOplata.Checked = True
                        f.cbSpr_Confirm.Checked = True
                        f.tbD_BEG.Text = "01.12.2026"
                        f.tbD_END.Text = "31.12.2026"
                        Run(f, "btnRunDoc_Click")
                        f.cmbResidentsRekvizit.SelectedIndex = f.cmbResidentsRekvizit.FindStringExact(name)
                        f.cbResidents.Checked = True
                        Run(f, "btnRunRekvizit_Click")
                        f.chkVBK_PS.Checked = True
                        f.tbD_PSBeg.Text = "01.01.1999"
                        f.tbD_PSEnd.Text = "31.12.1999"
                        f.tbD_CLOSEEnd.Text = "30.06.1999"
                        Run(f, "btnRunVBK_Click")
                    End Sub)
                Run(main, "mnuMassCloseOpenEdit_Click")
            End Using
            Dim closed = Function(card As String, key As String, id As Integer) Rows(db.ConnectionString(), card, key, id).Rows(0)("PR_CLOSE").ToString()
            Assert.Equal("*", closed("OPLATA_SEL_BY_ID", "@OPL_ID", paid))
            Assert.Equal("", closed("OPLATA_SEL_BY_ID", "@OPL_ID", kept))
            Assert.Equal("", closed("SPR_CONFIRM_SELECT_BY_ID", "@PD_ID", later)) ' a PD of another month
            Assert.Equal({"*", ""}, {closed("RESIDENTS_SELECT_BY_ID", "@RESIDENT_ID", client), closed("RESIDENTS_SELECT_BY_ID", "@RESIDENT_ID", other)})
            Assert.Equal({"*", ""}, uks.Select(Function(uk) closed("UK_INFO_SELECT_BY_ID", "@PS_ID", uk))) ' deregistered within the range, after it
        Finally
            CloseMainWindow()
        End Try
    End Sub
    ' 16.5 Mass set of the «periodic fixed payment» flag: the group's UK on register are listed; the payments of the
    ' chosen UK get it, others keep none.
    <Fact>
    Public Sub MassSetPrizFix_SetsTheFlagOnTheChosenUksPayments()
        Dim name = "ООО «Фикс " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Dim client = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@NAMER_FOR_LIST", name, "@TYPE", "U")
        Dim contract = Insert(db.ConnectionString(), "DOGOVOR_INSERT", "@DOG_ID", "@RESIDENT_ID", client, "@DOG_NPP", 1, "@VID_KONTR", "1", "@N_KONTR", "К-1605", "@D_KONTR", New Date(2026, 1, 10))
        Dim uk = Insert(db.ConnectionString(), "PS_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@N_PS", "16050001/1481/0000/2/1", "@NAMER", name, "@PRIZ_138", "2", "@DOG_ID", contract, "@DOG_NPP", 1)
        Dim otherUk = Insert(db.ConnectionString(), "PS_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@N_PS", "16050002/1481/0000/2/1", "@NAMER", name, "@PRIZ_138", "2")
        Dim paid = Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client, "@PS_ID", uk)
        Dim kept = Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client, "@PS_ID", otherUk)
        Insert(db.ConnectionString(), "PS_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@N_PS", "16050003/1481/0000/2/1", "@NAMER", name, "@PRIZ_138", "2", "@D_CLOSE", New Date(2026, 3, 1))
        Dim stranger = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "Вне " & name, "@NAMER_FOR_LIST", "Вне " & name, "@TYPE", "U")
        Insert(db.ConnectionString(), "PS_INSERT", "@PS_ID", "@RESIDENT_ID", stranger, "@N_PS", "16050004/1481/0000/2/1", "@NAMER", "Вне " & name, "@PRIZ_138", "2")
        ' The group of the client as the group editor (FrmEDIT_GROUP) saves it.
        Dim group = Insert(db.ConnectionString(), "RESIDENTS_GROUP_INSERT", "@GROUP_ID", "@UID", BCCAS.Current.User.UID, "@GROUP_NAME", "Группа " & name,
                           "@GROUP_DESCRIPTION", DBNull.Value, "@GROUP_PUBLIC", 1, "@GROUP_CONTROL", 0, "@GROUP_RESIDENTS", 0)
        Rows(db.ConnectionString(), "RESIDENTS_GROUPS_INSERT", "@GROUP_ID", group, "@RESIDENT_ID", client)
        Dim listed As String = Nothing, grouped As List(Of Integer) = Nothing
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmSetPRIZ_FIXAllPS)(
                    Sub(f)
                        f.cmbGroups.SelectedIndex = f.cmbGroups.FindStringExact("Группа " & name)
                        f.chkWithoutClosePS.Checked = True
                        grouped = f.gridPS.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("PS_ID").Value)).OrderBy(Function(x) x).ToList()
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(name)
                        Dim row = f.gridPS.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PS_ID").Value) = uk)
                        listed = String.Format("{0} {1} {2:dd.MM.yyyy}", row.Cells("N_PS").Value, row.Cells("N_KONTR").Value, row.Cells("D_KONTR").Value)
                        f.gridPS.ChooseRow(row.Index, True)
                        Run(f, "btnSetPRIZ_FIX_Click")
                    End Sub)
                Run(main, "mnuMassSetPrizFix_Click")
            End Using
            Assert.Equal({uk, otherUk}, grouped) ' the group's client's UK, less the one taken off the register
            Assert.Equal("16050001/1481/0000/2/1 К-1605 10.01.2026", listed) ' the UK listed with its contract's number and date
            Dim flag = Function(id As Integer) Rows(db.ConnectionString(), "OPLATA_SELECT").Rows.Cast(Of DataRow).Single(Function(r) CInt(r("OPL_ID")) = id)("PRIZ_FIX").ToString()
            Assert.Equal("*", flag(paid))
            Assert.Equal("", flag(kept))
        Finally
            CloseMainWindow()
        End Try
    End Sub
    ' 16.6 Mass fill of PD information: the PD of the dates «с … по …» are listed with their UK's number (in the
    ' correction's list too); the date the statistical form was presented goes onto the chosen PD only, and a fill
    ' with the date box left blank is refused, so that date stays.
    <Fact>
    Public Sub MassFillPdInfo_SetsTheDateOnTheChosenPd()
        Dim name = "ООО «ПД " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Dim client = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@NAMER_FOR_LIST", name, "@TYPE", "U")
        Dim uk = Insert(db.ConnectionString(), "PS_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@N_PS", "16060001/1481/0000/2/1", "@NAMER", name, "@PRIZ_138", "2")
        Dim chosen = Insert(db.ConnectionString(), "SPR_CONFIRM_INSERT", "@PD_ID", "@RESIDENT_ID", client, "@PS_ID", uk, "@N_GTD", "10000000/010124/0000001", "@D_DOC", New Date(2026, 1, 10))
        Dim kept = Insert(db.ConnectionString(), "SPR_CONFIRM_INSERT", "@PD_ID", "@RESIDENT_ID", client, "@N_GTD", "10000000/010124/0000002", "@D_DOC", New Date(2026, 2, 10))
        Dim listed As String = Nothing, corrected As String = Nothing, dated As List(Of Integer) = Nothing
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmSet_Rekv_PD)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(name)
                        f.tbD_DOC_C.Text = "01.01.2026"
                        f.tbD_DOC_PO.Text = "31.01.2026"
                        f.cmbREKV.SelectedIndex = 3 ' «Дата документа-основания корректировки ПД»
                        corrected = Convert.ToString(f.gridPD.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PD_ID").Value) = chosen).Cells("N_PS").Value)
                        f.cmbREKV.SelectedIndex = 0
                        Run(f, "btnFiltr_Click")
                        dated = f.gridPD.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("PD_ID").Value)).ToList()
                        Dim row = f.gridPD.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PD_ID").Value) = chosen)
                        listed = String.Format("{0}", row.Cells("N_PS").Value)
                        f.gridPD.ChooseRow(row.Index, True)
                        Run(f, "btnRun_Click")
                        f.gridPD.ChooseRow(f.gridPD.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PD_ID").Value) = chosen).Index, True)
                        f.tbValue.Text = ""
                        Run(f, "btnRun_Click")
                    End Sub)
                Run(main, "mnuMassSetPDInfo_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Не указан(а)"))
            End Using
            Assert.Equal({chosen}, dated) ' the PD of January only
            Assert.Equal("16060001/1481/0000/2/1", listed) ' the PD listed with its UK's number
            Assert.Equal(listed, corrected)
            Dim stat = Function(id As Integer) Rows(db.ConnectionString(), "SPR_CONFIRM_SELECT").Rows.Cast(Of DataRow).Single(Function(r) CInt(r("PD_ID")) = id)("D_PRED_STAT")
            Assert.Equal(gBaseDate.Date, CDate(stat(chosen)).Date)
            Assert.True(IsDBNull(stat(kept)))
        Finally
            CloseMainWindow()
        End Try
    End Sub
End Class

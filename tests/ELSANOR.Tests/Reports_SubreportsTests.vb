' Checks that reports the program fills subreport by subreport really contain subreports under the
' names the program looks up. Two tests work through the windows from end to end: they add records
' to the shared test database, fill forms through ModalAnswers handlers and menu click handlers,
' then use Part to cut out one subreport's section of the viewer's text and look for the record
' there. For the VBK, they do the same with an exported Word file. The third test makes no
' database call of its own: it creates every class listed in Layouts and compares its Subreports
' names with the expected ones. Viewer windows and the main window are disposed or closed
' afterwards, so later tests in the collection start without them.
Imports System.IO
Imports System.Reflection
Imports CrystalDecisions.CrystalReports.Engine
Imports W = DocumentFormat.OpenXml.Wordprocessing

' Reports whose subreports the program fills by name (For Each … In Report.Subreports, Select Case .Name): the
' subreports stand in the report class's layout, so the rows handed to them are shown in the viewer and written
' to the exported file.
<Collection("Database")>
Public Class Reports_SubreportsTests
    ''' <summary>
    ''' The fixture shared by the "Database" collection; its connection string and the DocumentJobs
    ''' built on it reach the database the windows read.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture

    ''' <summary>
    ''' The fixture is handed in by the test framework for the collection, so all tests in it share
    ''' one database.
    ''' </summary>
    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>The part of a report's text from its subreport's name up to the next mark (or the end).</summary>
    Private Shared Function Part(text As String, name As String, nextMark As String) As String
        ' Ordinal search compares the Cyrillic names character by character, with no culture
        ' rules.
        Dim start = text.IndexOf(name, StringComparison.Ordinal)
        ' Fails with the whole text in the message, so a missing or renamed subreport shows what
        ' was there instead.
        Assert.True(start >= 0, "no subreport «" & name & "» in: " & text)
        ' The search for the end mark starts after the name. This matters because a name such as
        ' "--- 1010 ---" contains the mark "--- " itself, and searching from start would find it
        ' at once and return an empty part.
        Dim [end] = text.IndexOf(nextMark, start + name.Length, StringComparison.Ordinal)
        ' With no later mark, the part runs to the end. Example: in "a --- 1010 --- x --- 2010 ---
        ' y", the name "--- 1010 ---" with the mark "--- " gives "--- 1010 --- x ", which leaves
        ' the 2010 part out.
        Return text.Substring(start, If([end] < 0, text.Length, [end]) - start)
    End Function

    ' 6.10 and 16.19: the VBK of a client's registered contract (181-И), viewed from the UK list and stream-printed to a
    ' Word file: its registration record, entered as the UK card saves it, stands in the subreport «4.» of section I,
    ' in the viewer and in the file.
    <Fact>
    Public Sub VBK_ShowsAndExportsTheRowsOfItsSubreports()
        ' The viewer text frames this name with "--- " on both sides, and the test searches for it
        ' that way.
        Const Registration = "4. Сведения о постановке на учет, переводе и снятии с учета контракта"
        ' The Word file has no such frames, so there the next heading ends the part for subreport
        ' 4.
        Const Changes = "5. Сведения о внесении изменений в раздел I ""Учетная информация"""
        ' A fresh six-character suffix makes the client name unique, so the exact-match search in
        ' the stream-print window finds only this client.
        Dim name = "ООО «Подотчёты " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        ' The value Insert returns is passed on as @RESIDENT_ID to the contract and transfer
        ' inserts.
        Dim client = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@TYPE", "U")
        ' The exported file name is built from this number with each "/" turned into "_".
        Dim nPS = "26040020/1000/0000/1/1"
        Dim ps = Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@N_PS", nPS, "@D_PS", New Date(2026, 4, 2),
                        "@PRIZ_138", "2", "@N_KONTR", "К-20", "@D_KONTR", New Date(2026, 3, 20))
        ' The transfer record's date is what the asserts look for later, in day.month.year form,
        ' inside subreport 4's part.
        Insert(db.ConnectionString(), "PS_PEREVOD_INSERT", "@PEREVOD_ID", "@RESIDENT_ID", client, "@PS_ID", ps, "@NPP", 1, "@REGNB", "1000/0000", "@D_OFORM_PEREVOD", New Date(2026, 4, 3))
        Dim folder = Path.Combine(Path.GetTempPath(), "subreports_" & Guid.NewGuid().ToString("N"))
        ' The main window is closed in Finally whatever happens, so a failure doesn't leave it
        ' open for the next test.
        Dim main = MainWindow()
        Try
            ' The UK list of the client made current, opened as the menu opens it; «Просмотр ВБК».
            FrmMDI_RESIDENTS.RefreshResidents(BCCAS.Data.RowSelect.Down, client)
            MDI.SelectDocument(MDI.MDIForm.Residents)
            MDI.EditDocument(MDI.MDIForm.UK)
            main.OpenMDIForm(MDI.MDIForm.UK)
            Dim list = DirectCast(main.GetMDIForm(MDI.MDIForm.UK), FrmMDI_UK)
            ' Form.OnLoad is protected, so reflection calls it to run the list's Load handling on
            ' the form returned above.
            GetType(Form).GetMethod("OnLoad", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
            MDI.EditDocument(MDI.MDIForm.UK)
            Dim shown As String
            ' Any message box text raised while the VBK is viewed is collected in answers.Texts
            ' and becomes the failure message.
            Using answers As New ModalAnswers()
                list.ViewVBK()
                ' The viewer is a non-public static field of FrmReportViewer, read through
                ' reflection; its first child control's text is what the asserts search.
                Dim viewer = DirectCast(GetType(FrmReportViewer).GetField("Viewer", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Control)
                shown = viewer.Controls(0).Text
                Assert.True(answers.Texts.Count = 0, String.Join(" | ", answers.Texts))
            End Using
            ' ToList takes a snapshot first, because disposing forms changes Application.OpenForms
            ' while it is being walked.
            For Each f In Application.OpenForms.OfType(Of FrmReportViewer)().ToList()
                f.Dispose()
            Next
            Assert.Contains(nPS, shown)
            ' The date must fall inside subreport 4's own part, between its framed name and the
            ' next "--- " mark, not anywhere in the report.
            Assert.Contains("03.04.2026", Part(shown, "--- " & Registration & " ---", "--- "))

            ' Service → stream printing of UK and VBK: the client's VBK to a Word file.
            Using answers = New ModalAnswers() With {.Yes = True}
                ' Runs when the stream-print window opens modally. It filters to this client,
                ' selects all its documents, prints the VBK only, to a DOC file in the test
                ' folder, then presses Print.
                answers.Answer(Of FrmStreamPrintPSandVBK)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(name)
                        f.BtnFilter.PerformClick()
                        f.btnSelectAll.PerformClick()
                        f.ChkPrintPS.Checked = False
                        f.ChkPrintVBK.Checked = True
                        f.chkVBKxml.Checked = False
                        f.ChkPrintToPrinter.Checked = False
                        f.ChkPrintToFile.Checked = True
                        f.tbPathToFile.Text = folder
                        f.chkCreateDirectory.Checked = False
                        f.RadiobtnDOC.Checked = True
                        f.btnPrint.PerformClick()
                    End Sub)
                ' Invokes the menu item's click handler by its name; that handler opens the window
                ' the answer above fills.
                Run(main, "mnuStreamingPrintVBK_Click")
                ' The success message is one of the collected box texts.
                Assert.Contains(answers.Texts, Function(t) t.Contains("Печать документов успешно выполнена"))
            End Using
            ' Example: "26040020/1000/0000/1/1" gives "VBK_26040020_1000_0000_1_1.doc".
            Dim file = Path.Combine(folder, "VBK_26040020_1000_0000_1_1.doc")
            ' On failure, the message lists the files that were written instead.
            Assert.True(IO.File.Exists(file), String.Join(", ", Directory.GetFiles(folder)))
            Using doc = DocumentFormat.OpenXml.Packaging.WordprocessingDocument.Open(file, False)
                ' Descendants also reaches paragraphs nested in tables; joining them with line
                ' feeds keeps the headings in order for Part.
                Dim written = String.Join(vbLf, doc.MainDocumentPart.Document.Body.Descendants(Of W.Paragraph)().Select(Function(p) p.InnerText))
                Assert.Contains("03.04.2026", Part(written, Registration, Changes))
            End Using
        Finally
            CloseMainWindow()
            ' The folder is deleted only if it exists, since the test never creates it itself and
            ' a failed print may leave none.
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        End Try
    End Sub

    ' 6.2 then 11.2: a contract registered (UK) through the UK card, then Форма 0409665 → «Подробности расчёта» for the
    ' month of its registration, that UK chosen and line 1010 ticked: the section 1 details list the UK in the subreport
    ' «1010» (not in section 2's «2010»); the graph's figure is the database's calculation, not kept (empty).
    <Fact>
    Public Sub F665Details_ListTheUkOfTheGraphInItsSubreport()
        Dim shown As String = Nothing, nPS As String
        ' Called before the jobs are set up and before the menu is run.
        ReadBCCASSET()
        Using jobs As New DocumentJobs(db)
            ' RegisterUK's result is the PS_ID that is matched below to find the contract's number
            ' and registration date.
            Dim ps = jobs.RegisterUK()
            ' The number is trimmed before it is used as the combo item to find and as the text to
            ' look for in the report.
            nPS = CStr(jobs.Rows("UK_SELECT", "@RESIDENT_ID", jobs.ResidentID).Rows.Cast(Of DataRow).Single(Function(r) CInt(r("PS_ID")) = ps)("N_PS")).Trim()
            ' The registration date picks the year and month for the calculation, so the new
            ' contract falls in the period shown.
            Dim registered = CDate(jobs.Rows("PS_SELECT_BY_ID", "@RESIDENT_ID", jobs.ResidentID, "@PS_ID", ps).Rows(0)("D_PS"))
            Try
                Using answers = New ModalAnswers().
                    Answer(Of Frm665DetailsCalc)(
                        Sub(f)
                            f.cmbYear.SelectedItem = registered.Year.ToString()
                            ' The month combo is taken as listing January first, so a month number
                            ' maps to an index one lower: month 4 gives index 3.
                            f.cmbMonth.SelectedIndex = registered.Month - 1
                            f.cmbPS.SelectedIndex = f.cmbPS.FindStringExact(nPS)
                            ' The checked-list item is found by its text rather than by a fixed
                            ' position.
                            f.ChkListGrafs.SetItemChecked(f.ChkListGrafs.Items.IndexOf("Строка 1010"), True)
                            ' The viewer is read inside this handler, right after Run, while the
                            ' details window is still open.
                            f.btnRun.PerformClick()
                            Dim viewer = DirectCast(GetType(FrmReportViewer).GetField("Viewer", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), CrystalDecisions.Windows.Forms.CrystalReportViewer)
                            shown = viewer.Controls(0).Text
                        End Sub).
                    Answer(Of Frm665_2018)(Sub(f) f.btnDetails.PerformClick())
                    answers.Yes = True
                    ' Invokes the main form's menu handler by name; both answers above run inside
                    ' this call.
                    Run(FFrmMain, "mnuF665_Click")
                End Using
            Finally
                ' Done in Finally, so no viewer is left open even when the run fails.
                For Each f In Application.OpenForms.OfType(Of FrmReportViewer)().ToList()
                    f.Dispose()
                Next
            End Try
        End Using
        ' The part ends at the next "--- " mark, so a contract listed only under 2010 or another
        ' line would not be counted here.
        Dim graph = Part(shown, "--- 1010 ---", "--- ")
        Assert.Contains(nPS, graph)
        ' The client name also has to stand in the same 1010 part as the contract number.
        Assert.Contains("ООО «Документы»", graph)
    End Sub

    ' Every report class the program fills by subreport name, with the names its FrmReportViewer.Print_ routine
    ' looks up (the layouts' subreports).
    Private Shared ReadOnly Layouts As (Classes As Type(), Names As String())() = {
        ({GetType(MOTCH664_010119), GetType(MOTCH664_010124)}, ' Print_MOTCH664
         {"Раздел I (продолжение)",
          "Раздел II",
          "Раздел III",
          "Раздел III (продолжение)",
          "Раздел IV",
          "Раздел V",
          "Раздел VI"}),
        ({GetType(MOTCH402), GetType(MOTCH402_011008), GetType(MOTCH402_010110), GetType(MOTCH402_010111), GetType(MOTCH402_010112), GetType(MOTCH402_010712), GetType(MOTCH402_010113), GetType(MOTCH402_010115), GetType(MOTCH402_010716), GetType(MOTCH402_010117), GetType(MOTCH402_010124), GetType(F402_DETAILS)}, ' Print_F402_DETAILS, Print_MOTCH402
         {"Раздел 2"}),
        ({GetType(VBK_CONTRACT_181I_172U_6663U), GetType(VBK_CONTRACT_181I_6663U)}, ' Print_VBK_CONTRAKT_181I_172U_6663U, Print_VBK_CONTRAKT_181I_6663U
         {"2. Реквизиты нерезидента (нерезидентов)",
          "4. Сведения о постановке на учет, переводе и снятии с учета контракта",
          "5. Сведения о внесении изменений в раздел I ""Учетная информация""",
          "8.",
          "9.",
          "Раздел II.",
          "Раздел III.I",
          "Раздел III.II",
          "Раздел IV.I.",
          "Раздел IV.II.",
          "Раздел V."}),
        ({GetType(VBK_CONTRACT_181I_172U), GetType(VBK_CONTRACT_181I), GetType(VBK_CONTRACT_181I_6062U), GetType(VBK_CONTRACT_181I_172U_6062U)}, ' Print_VBK_CONTRAKT_181I, Print_VBK_CONTRAKT_181I_172U, Print_VBK_CONTRAKT_181I_172U_6062U, Print_VBK_CONTRAKT_181I_6062U
         {"2. Реквизиты нерезидента (нерезидентов)",
          "4. Сведения о постановке на учет, переводе и снятии с учета контракта",
          "5. Сведения о внесении изменений в раздел I ""Учетная информация""",
          "8. Сведения о резиденте, которому уступаются требования (на которого переводится долг) по контракту",
          "Раздел II.",
          "Раздел III.I",
          "Раздел III.II",
          "Раздел IV.I.",
          "Раздел IV.II.",
          "Раздел V."}),
        ({GetType(VBK_CONTRACT_138I_3438U), GetType(VBK_CONTRACT_138I_3016U)}, ' Print_VBK_CONTRAKT_138I_3016U, Print_VBK_CONTRAKT_138I_3438U
         {"2. Реквизиты нерезидента (нерезидентов)",
          "4. Сведения об оформлении, o переводе и закрытии паспорта сделки",
          "5. Сведения о переоформлении паспорта сделки",
          "7.1. Сведения о разрешении",
          "Раздел II.",
          "Раздел III.I",
          "Раздел III.II",
          "Раздел IV.I.",
          "Раздел IV.II.",
          "Раздел V."}),
        ({GetType(VBK_CONTRACT_138I)}, ' Print_VBK_CONTRAKT_138I
         {"2. Реквизиты нерезидента (нерезидентов)",
          "4. Сведения об оформлении, o переводе и закрытии паспорта сделки",
          "5. Сведения о переоформлении паспорта сделки",
          "7.1. Сведения о разрешении",
          "Раздел II.",
          "Раздел III.",
          "Раздел IV.I.",
          "Раздел IV.II.",
          "Раздел V."}),
        ({GetType(VBK_CONTRACT_117I)}, ' Print_VBK_CONTRAKT
         {"Раздел I.",
          "Раздел II.",
          "Раздел II. Всего",
          "Раздел III.",
          "Раздел III. Всего 01-05",
          "Раздел III. Всего 10-14",
          "Раздел IV.",
          "Раздел IV. Всего",
          "Раздел V.",
          "Раздел VI.",
          "Раздел VI. Всего",
          "Раздел VII."}),
        ({GetType(VBK_V_II_DETAILS)}, ' Print_VBK_V_II_DETAILS
         {"Информация из расчётной таблицы",
          "Информация о заполнении графы 5 ""Ожидаемая сумма погашения процентных платежей""",
          "Информация о заполнении графы 6 ""Зачислено в счёт ожидаемой суммы погашения процентных платежей""",
          "Информация о заполнении графы 7 ""Сумма обязательств, исполненных иным способом"""}),
        ({GetType(VBK_V_I_DETAILS)}, ' Print_VBK_V_I_DETAILS
         {"Информация из расчётной таблицы",
          "Информация о заполнении графы 5 ""Ожидаемая сумма погашения основного долга""",
          "Информация о заполнении графы 6 ""Зачислено в счёт ожидаемой суммы погашения основного долга""",
          "Информация о заполнении графы 7 ""Сумма обязательств, исполненных иным способом"""}),
        ({GetType(VBK_IV_II_DETAILS)}, ' Print_VBK_IV_II_DETAILS
         {"Информация из расчётной таблицы",
          "Информация о заполнении графы 5 ""Ожидаемая сумма погашения авансового платежа""",
          "Информация о заполнении графы 6 ""Получено в счёт погашения авансового платежа""",
          "Информация о заполнении графы 7 ""Возврат излишне полученных сумм""",
          "Информация о заполнении графы 8 ""Сумма обязательств по контракту, исполненных иным способом"""}),
        ({GetType(VBK_IV_I_DETAILS)}, ' Print_VBK_IV_I_DETAILS
         {"Информация из расчётной таблицы",
          "Информация о заполнении графы 5 ""Ожидаемая сумма поступлений""",
          "Информация о заполнении графы 6 ""Зачислено в счёт ожидаемой суммы поступлений""",
          "Информация о заполнении графы 7 ""Сумма обязательств по контракту, исполненных иным способом"""}),
        ({GetType(WARN_173_19_1_3_OSN_DELAILS)}, ' Print_WARN_V_I_DETAILS
         {"Информация о заполнении графы 4 ""Ожидаемая сумма погашения основного долга""",
          "Информация о заполнении графы 5 ""Зачислено в счёт ожидаемой суммы погашения основного долга""",
          "Информация о заполнении графы 6 ""Сумма обязательств, исполненных иным способом"""}),
        ({GetType(VBK_KREDIT_181I_6062U), GetType(VBK_KREDIT_181I_4855U)}, ' Print_VBK_KREDIT_181I_4855U, Print_VBK_KREDIT_181I_6062U
         {"2. Реквизиты нерезидента (нерезидентов)",
          "3.2. Сведения о сумме и сроках привлечения (предоставления) траншей по кредитному договору",
          "4. Сведения о постановке на учет, переводе и снятии с учета кредитного договора",
          "5. Сведения о внесении изменений в раздел I ""Учетная информация""",
          "8.2.",
          "8.5.",
          "9.",
          "Раздел II.",
          "Раздел III.",
          "Раздел IV.",
          "Подраздел V.I.",
          "Подраздел V.II."}),
        ({GetType(WARN_173_19_1_3_PROC_DELAILS)}, ' Print_WARN_V_II_DETAILS
         {"Информация о заполнении графы 4 ""Ожидаемая сумма погашения процентных платежей""",
          "Информация о заполнении графы 5 ""Зачислено в счёт ожидаемой суммы погашения процентных платежей""",
          "Информация о заполнении графы 6 ""Сумма обязательств, исполненных иным способом"""}),
        ({GetType(WARN_173_19_1_2_DELAILS)}, ' Print_WARN_IV_II_DETAILS
         {"Информация о заполнении графы 4 ""Ожидаемая сумма погашения авансового платежа""",
          "Информация о заполнении графы 5 ""Получено в счёт погашения авансового платежа""",
          "Информация о заполнении графы 6 ""Возврат излишне полученных сумм""",
          "Информация о заполнении графы 7 ""Сумма обязательств по контракту, исполненных иным способом"""}),
        ({GetType(WARN_173_19_1_1_DELAILS)}, ' Print_WARN_IV_I_DETAILS
         {"Информация о заполнении графы 4 ""Ожидаемая сумма поступлений""",
          "Информация о заполнении графы 5 ""Зачислено в счёт ожидаемой суммы поступлений""",
          "Информация о заполнении графы 6 ""Сумма обязательств по контракту, исполненных иным способом"""}),
        ({GetType(SPR_VAL_OPR_138I), GetType(SPR_CONFIRM_181I), GetType(SPR_CONFIRM_138I), GetType(SPR_VAL_OPR_181I), GetType(SPR_VAL_OPR_138I_3865U)}, ' Print_SPR_CONFIRM_138I, Print_SPR_CONFIRM_181I, Print_SPR_VAL_OPR_138I, Print_SPR_VAL_OPR_138I_3865U, Print_SPR_VAL_OPR_181I
         {"Подписи",
          "Примечание"}),
        ({GetType(SPR_VAL_OPR), GetType(SPR_CONFIRM)}, ' Print_SPR_CONFIRM, Print_SPR_VAL_OPR
         {"Подписи"}),
        ({GetType(PS_REPORT_CREDIT)}, ' Print_UK_REPORT_CREDIT
         {"Все нерезиденты",
          "SUM_IZM_VALK_PLUS",
          "SUM_IZM_VALK_MINUS",
          "SUM_PLUS",
          "SUM_MINUS",
          "SUM_IZM_MINUS",
          "SUM_IZM_PLUS",
          "V_I",
          "V_II",
          "PS_ZADOL"}),
        ({GetType(PS_REPORT)}, ' Print_UK_REPORT_CONTRACT
         {"Все нерезиденты",
          "Зачисления",
          "Информация о зачислениях",
          "Списания",
          "Информация о списаниях",
          "ПД, увеличивающие обязательства резидента и уменьшающие обязательства нерезидента",
          "Информация о ПД, увеличивающим обязательства резидента и уменьшающим обязательства нерезидента",
          "ПД, увеличивающие обязательства нерезидента и уменьшающие обязательства резидента",
          "Информация о ПД, увеличивающим обязательства нерезидента и уменьшающим обязательства резидента",
          "Сальдо расчетов",
          "IV_I",
          "IV_II"}),
        ({GetType(PS_OTCHET)}, ' Print_UK_OTCHET
         {"Итоги"}),
        ({GetType(PS_Contract_138I_3438U), GetType(PS_Contract_138I)}, ' Print_PS_CONTRACT_138I, Print_PS_CONTRACT_138I_3438U
         {"2. Реквизиты нерезидента (нерезидентов)",
          "4. Сведения об оформлении, переводе и закрытии паспорта сделки",
          "5. Сведения о переоформлении паспорта сделки"}),
        ({GetType(PS_Credit_138I_3438U), GetType(PS_Credit_138I)}, ' Print_PS_CREDIT_138I, Print_PS_CREDIT_138I_3438U
         {"2. Реквизиты нерезидента (нерезидентов)",
          "4. Сведения об оформлении, переводе и закрытии паспорта сделки",
          "5. Сведения о переоформлении паспорта сделки",
          "3.2. Сведения о сумме и сроках привлечения (предоставления) траншей по кредитному договору",
          "9.2.",
          "9.5."}),
        ({GetType(PS_Credit)}, ' Print_UK_CREDIT
         {"Раздел 4.",
          "Раздел 6.3.",
          "Раздел 6.4.",
          "Раздел 6.8."}),
        ({GetType(OPLATA_OTCHET)}, ' Print_OPLATA_OTCHET
         {"Итоги по списку платежей"}),
        ({GetType(MOTCH664_PERIOD), GetType(MOTCH664_PERIOD_010124)}, ' Print_MOTCH664_282022
         {"Раздел I (продолжение)"}),
        ({GetType(MOTCH_181I)}, ' Print_MOTCH665_181I
         {"Раздел 1 (продолжение)",
          "Раздел 2",
          "Раздел 2 (продолжение)",
          "Подраздел 3.1.",
          "Подраздел 3.2."}),
        ({GetType(F665_3_DETAILS_4)}, ' Print_F665_3_DETAILS_4
         {"4010",
          "4020",
          "4030",
          "4040",
          "4050",
          "4060",
          "4061",
          "4070"}),
        ({GetType(F665_3_DETAILS_3)}, ' Print_F665_3_DETAILS_3
         {"3100",
          "3200"}),
        ({GetType(F665_3_DETAILS_2)}, ' Print_F665_3_DETAILS_2
         {"2010",
          "2020",
          "2021",
          "2030",
          "2040",
          "2050",
          "2060",
          "2071",
          "2072",
          "2073",
          "2080",
          "2090",
          "2100",
          "2110",
          "2111",
          "2112"}),
        ({GetType(VBK_KREDIT_181I)}, ' Print_VBK_KREDIT_181I
         {"2. Реквизиты нерезидента (нерезидентов)",
          "3.2. Сведения о сумме и сроках привлечения (предоставления) траншей по кредитному договору",
          "4. Сведения о постановке на учет, переводе и снятии с учета кредитного договора",
          "5. Сведения о внесении изменений в раздел I ""Учетная информация""",
          "8.2.",
          "8.5.",
          "9.",
          "Раздел II.",
          "Раздел III.",
          "Раздел IV."}),
        ({GetType(F665_3_DETAILS_1)}, ' Print_F665_3_DETAILS_1
         {"1010",
          "1020",
          "1021",
          "1030",
          "1040",
          "1050",
          "1060",
          "1071",
          "1072",
          "1073",
          "1081",
          "1082",
          "1083",
          "1090",
          "1100",
          "1110",
          "1120",
          "1130",
          "1131",
          "1132"}),
        ({GetType(DOGOVOR_REPORT)}, ' Print_DOGOVOR_CONTRACT_REPORT
         {"Информация о паспортах сделок",
          "Информация о платежах",
          "Информация о подтверждающих документах",
          "Сальдо расчётов"}),
        ({GetType(DOGOVOR_NOUK_REPORT)}, ' Print_DOGOVOR_NOUK_CONTRACT
         {"Информация о платежах",
          "Информация о подтверждающих документах",
          "Сальдо расчётов",
          "Информация для принятия решения о постановке контракта на учёт"}),
        ({GetType(DOGOVOR_KR_REPORT)}, ' Print_DOGOVOR_CREDIT_REPORT
         {"Информация о платежах",
          "Информация о паспортах сделок",
          "Информация о подтверждающих документах",
          "Задолженность"}),
        ({GetType(DOGOVOR_KR_NOUK_REPORT)}, ' Print_DOGOVOR_NOUK_CREDIT
         {"Информация о платежах",
          "Информация о подтверждающих документах",
          "Задолженность"}),
        ({GetType(CONFIRM_DOC_OTCHET)}, ' Print_SPR_CONFIRM_PD_OTCHET
         {"Итоги по списку подтверждающих документов"}),
        ({GetType(VBK_KREDIT_138I_3438U), GetType(VBK_KREDIT_138I)}, ' Print_VBK_KREDIT_138I, Print_VBK_KREDIT_138I_3438U
         {"2. Реквизиты нерезидента (нерезидентов)",
          "3.2. Сведения о сумме и сроках привлечения (предоставления) траншей по кредитному договору",
          "4. Сведения об оформлении, о переводе и закрытии паспорта сделки",
          "5. Сведения о переоформлении паспорта сделки",
          "8.2.",
          "8.5.",
          "Раздел II.",
          "Раздел III.",
          "Раздел IV."}),
        ({GetType(VBK_KREDIT)}, ' Print_VBK_KREDIT
         {"Раздел 3.",
          "Раздел 4.",
          "Раздел 6.",
          "Раздел II.",
          "Раздел III.",
          "Раздел III. Всего",
          "Раздел IV."}),
        ({GetType(VBK_KREDIT_181I_6663U)}, ' Print_VBK_KREDIT_181I_6663U
         {"2. Реквизиты нерезидента (нерезидентов)",
          "3.2. Сведения о сумме и сроках привлечения (предоставления) траншей по кредитному договору",
          "4. Сведения о постановке на учет, переводе и снятии с учета кредитного договора",
          "5. Сведения о внесении изменений в раздел I ""Учетная информация""",
          "8.2.",
          "8.5.",
          "9.",
          "10.",
          "Раздел II.",
          "Раздел III.",
          "Раздел IV.",
          "Подраздел V.I.",
          "Подраздел V.II."}),
        ({GetType(OPLATA_OTCHET_2)}, ' Print_OPLATA_OTCHET_2
         {"Итоги по списку платежей (дополнительная форма)"})
    }

    ''' <summary>
    ''' For every class in Layouts, lists each expected subreport name that the report doesn't
    ''' offer, as "class: name", so one run shows every gap at once.
    ''' </summary>
    <Fact>
    Public Sub EveryReportFilledByName_OffersTheSubreportsItsCallersName()
        Dim missing As New List(Of String)
        For Each row In Layouts
            For Each type In row.Classes
                ' Each report is created through its parameterless constructor and disposed when
                ' checked, so only one report document is open at a time.
                Using report = DirectCast(Activator.CreateInstance(type), ReportDocument)
                    ' The names are compared exactly, so a difference in case, spacing or
                    ' punctuation counts as missing.
                    Dim offered = report.Subreports.Select(Function(s) s.Name).ToList()
                    missing.AddRange(row.Names.Where(Function(n) Not offered.Contains(n)).Select(Function(n) type.Name & ": " & n))
                End Using
            Next
        Next
        ' The message lists every missing class and name pair, one per line.
        Assert.True(missing.Count = 0, String.Join(vbLf, missing))
    End Sub

End Class

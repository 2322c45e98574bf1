' Group 12 of notes/jobs.md: the to-do list (Список дел), through the main window's own menu handlers and the forms
' they open.
Imports System.Data.SqlClient

<Collection("Database")>
Public Class Jobs12_ToDoTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ' 12.10-12.22 Every letter/notification generator is behind the licence option UVED_RUB_VAL: with the licence
    ' options empty each item stops at the program's own warning and opens no generator.
    <Fact>
    Public Sub LettersAndNotifications_WarnWithoutTheLicenceOption()
        Dim items = {"MnuUvedArrValRUB_Click_1", "MnuUVED_ALLRUB_MAKE_Click", "MnuUved_VAL_Click", "MnuUVED_ALLVAL_MAKE_Click",
                     "MnuLetter_Saldo_Click", "MnuLetter_EndPS_Click", "MnuLetter_All_EndPS_Click", "MnuUved_VIOLATIONS_Click",
                     "MnuUved_NO_VIOLATIONS_Click", "MnuUved_DT_Click", "MnuUved_STAT_Click", "MnuUved_173_19_1_Click",
                     "MnuUved_173_19_1_SROK_Click"}
        Dim main = MainWindow()
        Using answers As New ModalAnswers()
            Try
                For Each item In items
                    Run(main, item)
                Next
            Finally
                CloseMainWindow()
            End Try
            Assert.Equal(items.Length, answers.Texts.Count)
            Assert.All(answers.Texts, Sub(t) Assert.Contains("Опция «Уведомления о зачислении рублей и валюты» недоступна", t))
        End Using
    End Sub

    ' 12.25 321-П monitoring (and 12.26-12.30 inside its window) is behind the licence option V321_Verh.
    <Fact>
    Public Sub Monitoring321P_WarnsWithoutTheLicenceOption()
        Dim main = MainWindow()
        Using answers As New ModalAnswers()
            Try
                Run(main, "mnu321P_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.Equal(1, answers.Texts.Count)
            Assert.Contains("Опция «Проверка по 321-П» недоступна", answers.Texts(0))
        End Using
    End Sub

    ' 12.26-12.29 behind the licence (closed, above): the window mnu321P's handler opens past its check. Two clients marked
    ' for 321-П with their counterparties (as their cards save them); the two operations are typed in the record card
    ' («Добавить»): client and counterparty chosen, № п/п first left empty (the card says so). Returns the messages shown;
    ' the window is closed with «Закрыть».
    Private Function Window321P(tag As String, folder As String, work As Action(Of Frm321P), Optional reopened As Action(Of Frm321P_ADD) = Nothing) As List(Of String)
        Dim blank = DBNull.Value
        For Each pair In {"ООО «Альфа " & tag & "»|Alpha Trading GmbH " & tag, "АО «Бета " & tag & "»|Beta Handels AG " & tag}
            Dim client = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@TELEX", "", "@TYPE", "U", "@PR_REZ", "R", "@NAMER", pair.Split("|"c)(0),
                                "@NAMER_S", "", "@INN", "", "@KSTR", "643", "@CHECK321P", "*", "@UID", BCCAS.Current.User.UID)
            Insert(db.ConnectionString(), "IN_PART_INSERT", "@PARTNER_ID", "@RESIDENT_ID", client, "@NAMEP", pair.Split("|"c)(1), "@KODS", "276", "@INN", blank, "@TYPE", "1",
                   "@REGION", blank, "@PUNKT", "Berlin", "@STREET", "Hauptstraße", "@HOUSE", "1", "@KORPUS", blank, "@OFFICE", blank, "@OGRNIP", blank, "@KIO", blank,
                   "@OKATO", blank, "@DGR", blank, "@OKPO", blank, "@OKATO_LOC", blank, "@CHECK321P", "1")
        Next
        Dim protocols = gPathProtokol
        Dim main = MainWindow()
        Using answers As New ModalAnswers() With {.Yes = True}
            answers.Answer(Of Frm321P)(
                Sub(f)
                    ' Closed here whatever the work meets: a failure closing it from outside would end the test run.
                    Try
                        f.BtnAdd.PerformClick()
                        f.TxtFilePath.Text = folder
                        work(f)
                    Finally
                        f.btnClose.PerformClick()
                    End Try
                    Assert.False(f.Visible)
                End Sub).
            Answer(Of Frm321P_ADD)(
                Sub(c)
                    If Not c.PRAdd Then reopened(c) : Return
                    For Each op In {"Альфа|Alpha Trading GmbH|840|15000", "Бета|Beta Handels AG|978|40000"}
                        Dim v = op.Split("|"c)
                        c.cmbResident.SelectedIndex = c.cmbResident.Items.Cast(Of Object)().ToList().FindIndex(Function(x) x.ToString().Contains(v(0) & " " & tag))
                        c.cmbListInPartner.SelectedIndex = c.cmbListInPartner.FindStringExact(v(1) & " " & tag)
                        c.tbDATA.Text = Date.Today.ToString("dd.MM.yyyy")
                        c.tbDATE_DEF_OPER.Text = Date.Today.ToString("dd.MM.yyyy")
                        c.cmbKVALW.SelectedIndex = c.cmbKVALW.FindStringExact(v(2))
                        c.tbSUM.Text = v(3)
                        c.tbSUM_RUB.Text = (CInt(v(3)) * 90).ToString()
                        c.cmbVO.SelectedIndex = 0
                        c.tbPRIM.Text = "Оплата по контракту " & tag
                        c.tbDESCR.Text = "Сомнительная операция"
                        If c.tbNUMB_P.Text = "" Then c.BtnAdd.PerformClick() : c.tbNUMB_P.Text = "1"
                        c.BtnAdd.PerformClick()
                    Next
                End Sub)
            Try
                ShowMain(main)
                gPathProtokol = folder
                Using frm As New Frm321P
                    frm.ShowDialog()
                End Using
            Finally
                gPathProtokol = protocols
                CloseMainWindow()
            End Try
            Return answers.Texts
        End Using
    End Function

    ''' <summary>The row of the not-sent list whose client's name holds the text, made current as a click on it makes it.</summary>
    Private Shared Sub PickNotSendRow(name As String)
        Frm321P.FGridNotSend.CurrentRowIndex = Array.FindIndex(NotSendClients(), Function(x) x.Contains(name))
    End Sub

    ''' <summary>The clients' names of the not-sent list, row by row.</summary>
    Private Shared Function NotSendClients() As String()
        Dim namer = TSGrids.GetColNumberByName(Frm321P.FTS_NOTSEND, Frm321P.FTS_NOTSENDColumnsCount, "NAMER")
        Return Enumerable.Range(0, Frm321P.CountNotSend).Select(Function(i) Frm321P.FGridNotSend.Item(i, namer).ToString()).ToArray()
    End Function

    ' 12.26 «Добавить»: the two operations are saved with «Информация добавлена…» (the card shows the counterparty's country
    ' and type), listed once «Применить условия отбора» reads the list again; «Изменить» reopens the first with its client,
    ' counterparty and sum.
    <Fact>
    Public Sub Operations321P_TypedInTheCardAreSavedAndReopened()
        Dim tag = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "321P_" & tag)
        IO.Directory.CreateDirectory(folder)
        Dim listed As String() = Nothing, shown As String() = Nothing, headers As String() = Nothing
        Dim texts = Window321P(tag, folder,
            Sub(f)
                f.btnRefreshFilter.PerformClick()
                listed = NotSendClients().Where(Function(x) x.Contains(tag)).ToArray()
                headers = {"NAMER", "SUM"}.Select(Function(c) f.GridNotSend.TableStyles("KFM").GridColumnStyles(c)).Select(Function(c) String.Join(" ", c.HeaderText.Split({" "c, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries))).ToArray()
                PickNotSendRow("Альфа " & tag)
                f.btnEdit.PerformClick()
            End Sub,
            Sub(c) shown = {c.Text, c.cmbResident.Text, c.cmbListInPartner.Text, c.tbNameSTR_IN_PART.Text, c.tbTYPE_InPart.Text, Decimal.Parse(c.tbSUM.Text).ToString("0"), c.cmbKVALW.Text})
        Assert.Equal(1, texts.Where(Function(t) t.Contains("Отсутствует № п/п сведений")).Count())
        Assert.Equal(2, texts.Where(Function(t) t.Contains("Информация добавлена в базу данных")).Count())
        Assert.True(Not texts.Any(Function(t) t.Contains("Ошибка")), String.Join(" | ", texts))
        Assert.Equal({"ООО «Альфа " & tag & "»", "АО «Бета " & tag & "»"}, listed)
        Assert.Equal({"Наименование Клиента Банка", "Сумма операции"}, headers)
        Assert.Equal({"Коррекция операции", "ООО «Альфа " & tag & "»", "Alpha Trading GmbH " & tag, "ГЕРМАНИЯ", "Юридическое лицо", "15000", "840"}, shown)
        IO.Directory.Delete(folder, True)
    End Sub

    ' 12.27 «Удалить» takes the chosen operation out of the list (asked first); «Выбрать все» ticks the rest for the file.
    ' 12.28 «Сформировать DBF-файл ОЭС» (performer and phone typed) writes the ticked operation into the DBF file named
    ' in the window, with its client and counterparty, and moves it to the sent list, listed there with its file. The
    ' protocol the window writes on opening (321PWARN.TXT) lists no client without a name.
    <Fact>
    Public Sub Operations321P_DeletedAndTheRestTicked()
        Dim tag = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "321P_" & tag)
        IO.Directory.CreateDirectory(folder)
        Dim left As String() = Nothing, ticked As Boolean() = Nothing, notSent As String() = Nothing, sent As String() = Nothing, file As String = Nothing
        Dim protocol As String() = Nothing
        Dim texts = Window321P(tag, folder,
            Sub(f)
                protocol = IO.File.ReadAllLines(IO.Path.Combine(folder, "321PWARN.TXT"))
                f.btnRefreshFilter.PerformClick()
                PickNotSendRow("Бета " & tag)
                f.btnDel.PerformClick()
                left = NotSendClients().Where(Function(x) x.Contains(tag)).ToArray()
                f.btnSelectAll.PerformClick()
                Dim tick = TSGrids.GetColNumberByName(Frm321P.FTS_NOTSEND, Frm321P.FTS_NOTSENDColumnsCount, "PR_TO_REP")
                ticked = Enumerable.Range(0, Frm321P.CountNotSend).Select(Function(i) CBool(Frm321P.FGridNotSend.Item(i, tick))).ToArray()
                f.cmbFIO.Text = "Иванов И.И."
                f.tbKOD_TELEFON.Text = "495"
                f.txtTELEFON.Text = "1234567"
                file = IO.Path.Combine(folder, f.TxtFileName.Text)
                f.btnMakeFileZapros.PerformClick()
                notSent = NotSendClients().Where(Function(x) x.Contains(tag)).ToArray()
                Dim column = Function(c As String) TSGrids.GetColNumberByName(Frm321P.FTS_SEND, Frm321P.FTS_SENDColumnsCount, c)
                sent = Enumerable.Range(0, Frm321P.CountSend).Select(Function(i) String.Join("|", {"NAMER", "SUM", "CURREN", "DBFFILENAME"}.Select(Function(c) Frm321P.FGridSend.Item(i, column(c)).ToString().Trim()))).Where(Function(x) x.Contains(tag)).
                    Concat({"NAMER", "DBFFILENAME"}.Select(Function(c) String.Join(" ", f.GridSend.TableStyles("KFM_SEND").GridColumnStyles(c).HeaderText.Split({" "c, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)))).ToArray()
            End Sub)
        Assert.Contains(texts, Function(t) t.Contains("Вы действительно хотите удалить операцию"))
        Assert.True(Not texts.Any(Function(t) t.Contains("Ошибка")), String.Join(" | ", texts))
        ' Each numbered row of the protocol names its client (the column after the number's ten characters).
        Assert.Contains("Список Клиентов Банка, у которых отсутствует отметка о включении в ОЭС.", protocol)
        Assert.All(protocol.Where(Function(l) Text.RegularExpressions.Regex.IsMatch(l, "^ *\d+ ")), Sub(l) Assert.NotEqual("", Mid(l, 11, 43).Trim()))
        Assert.Equal({"ООО «Альфа " & tag & "»"}, left)
        Assert.NotEmpty(ticked)
        Assert.All(ticked, Sub(x) Assert.True(x))
        Assert.Contains(texts, Function(t) t.Contains("DBF-файл ОЭС успешно сформирован") AndAlso t.Contains("Обработано записей: " & ticked.Length))
        ' The file's records (dBASE III, code page 866), each field by the name its header gives it.
        Dim dbf = IO.File.ReadAllBytes(file)
        Dim fields = Enumerable.Range(0, (BitConverter.ToUInt16(dbf, 8) - 33) \ 32).Select(Function(k) Tuple.Create(Text.Encoding.ASCII.GetString(dbf, 32 + 32 * k, 11).TrimEnd(ChrW(0)), CInt(dbf(48 + 32 * k)))).ToList()
        Dim record = Function(n As Integer)
                         Dim at = BitConverter.ToUInt16(dbf, 8) + n * BitConverter.ToUInt16(dbf, 10) + 1
                         Dim values As New Dictionary(Of String, String)
                         For Each f In fields
                             values(f.Item1) = Text.Encoding.GetEncoding(866).GetString(dbf, at, f.Item2).Trim()
                             at += f.Item2
                         Next
                         Return values
                     End Function
        Dim alpha = Enumerable.Range(0, BitConverter.ToInt32(dbf, 4)).Select(record).Where(Function(r) r("NAMEU3") = "Alpha Trading GmbH " & tag).ToList()
        Assert.Equal(1, alpha.Count)
        Assert.Contains("Альфа " & tag, alpha(0)("NAMEU0"))
        Assert.Equal({Date.Today.ToString("yyyyMMdd"), "15000.00", "840", "0", "Berlin"}, {"DATA", "SUM", "CURREN", "B_RECIP", "AMR_G3"}.Select(Function(c) alpha(0)(c)))
        Assert.Empty(notSent)
        Assert.Equal({"ООО «Альфа " & tag & "»|15000|840|" & IO.Path.GetFileName(file), "Наименование Клиента Банка", "Имя файла"}, sent)
        IO.Directory.Delete(folder, True)
    End Sub

    ' 12.29 «Показать» of the not-sent list and of the detected operations (seeded as the database's checks leave them:
    ' the detection is the database's) writes each list with the columns its window shows.
    <Fact>
    Public Sub Operations321P_ShowWritesEachListWithItsColumns()
        Dim tag = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "321P_" & tag)
        IO.Directory.CreateDirectory(folder)
        Dim monitored As String = Nothing
        Dim texts = Window321P(tag, folder,
            Sub(f)
                Dim client = Rows(db.ConnectionString(), "RESIDENTS_SELECT").Rows.Cast(Of DataRow)().First(Function(r) CStr(r("NAMER")) = "ООО «Альфа " & tag & "»")("RESIDENT_ID")
                Insert(db.ConnectionString(), "ZAPROS_KFM_MONITOR_INSERT", "@MONITOR_ID", "@RESIDENT_ID", client, "@DATA", Date.Today, "@DIRECTION", "1", "@KODOP", "11100",
                       "@CURREN", "840", "@SUM", 70000D, "@SUME", 6300000D, "@VO", "6001", "@P_NOTES", "Обнаружено " & tag)
                f.btnRefreshFilter.PerformClick()
                f.TxtFileName.Text = "REP" & tag.Substring(0, 5) & ".011"
                f.btnToExcel.PerformClick()
                f.TabOperations.SelectedTab = f.TabMonitor
                f.btnRefreshFilter.PerformClick()
                monitored = f.LbNamerMonitor.Text & " | " & String.Join(" | ", {"NAMER"}.Select(Function(c) f.GridMonitor.TableStyles("MONITOR").GridColumnStyles(c)).Select(Function(c) String.Join(" ", c.HeaderText.Split({" "c, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries))))
                f.btnToExcelMonitor.PerformClick()
            End Sub)
        Assert.True(Not texts.Any(Function(t) t.Contains("Ошибка")), String.Join(" | ", texts))
        Dim sheet = Function(name As String)
                        Using book As New ClosedXML.Excel.XLWorkbook(IO.Path.Combine(folder, name))
                            Return book.Worksheet(1).RowsUsed().Select(Function(r) r.Cells(1, r.LastCellUsed().Address.ColumnNumber).Select(Function(c) c.GetString()).ToList()).ToList()
                        End Using
                    End Function
        Dim notSend = sheet("REP" & tag.Substring(0, 5) & "." & VK.ExcelExt)
        Assert.Equal({"NAMER", "NUMB_P", "OPLATA_NPP", "DIRECTION", "DATA", "DATE_S", "CURREN", "SUM", "SUME", "VO", "DOP_V", "NUM_PAY_D", "DATE_PAY_D", "PRIM", "DESCR"}, notSend(0).Take(15))
        Assert.Contains(notSend, Function(r) r(0) = "АО «Бета " & tag & "»" AndAlso r(7) = "40000" AndAlso r(13) = "Оплата по контракту " & tag)
        Dim monitor = sheet("MONITOR." & VK.ExcelExt)
        Assert.Equal({"NAMER", "ACC_B0", "DATA", "DATE_S", "DIRECTION", "KODOP", "CURREN", "SUM", "SUME"}, monitor(0).Take(9))
        Assert.Contains(monitor, Function(r) r(0) = "ООО «Альфа " & tag & "»" AndAlso r(5) = "11100" AndAlso r(7) = "70000")
        Assert.Equal("ООО «Альфа " & tag & "» | Наименование Клиента Банка", monitored)
        IO.Directory.Delete(folder, True)
    End Sub

    ' 12.5 Контроль по 12-МР → Список Клиентов под особым контролем: the ticked clients are saved as the report's
    ' selection and the report is handed to the viewer.
    <Fact>
    Public Sub Residents12MR_SavesTheSelectionAndShowsTheReport()
        Dim resident = SavedClient(db.ConnectionString(), "ООО «Мониторинг»")
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of FrmRESIDENTS_12MR)(
            Sub(f)
                Dim i = f.chkListResidents.Items.Cast(Of Object)().ToList().FindIndex(Function(x) x.ToString().Contains("ООО «Мониторинг»"))
                f.chkListResidents.SetItemChecked(i, True)
                f.rbtnPrintWindow.Checked = True
                f.btnPrint.PerformClick()
            End Sub)
            Try
                Run(main, "mnuCheckResidents12MR_Click")
            Finally
                For Each f In Application.OpenForms.OfType(Of FrmReportViewer)().ToList()
                    f.Dispose()
                Next
                CloseMainWindow()
            End Try
            Assert.True(answers.Texts.Count = 0, String.Join(" | ", answers.Texts))
        End Using
        Dim saved = Rows(db.ConnectionString(), "TUNER_REPORTS_SELECT", "@UID", BCCAS.Current.User.UID, "@REPORT_NAME", "RESIDENTS_12MR_FULL")
        Assert.Contains(saved.Rows.Cast(Of DataRow)(), Function(r) CInt(r("RESIDENT_ID")) = resident)
        Dim viewer = GetType(FrmReportViewer).GetField("Viewer", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        Assert.IsType(Of OTCHET_RESIDENTS_12MR)(CType(viewer, CrystalDecisions.Windows.Forms.CrystalReportViewer).ReportSource)
    End Sub

    ' 12.23 Журнал формирования уведомлений: the journal lists the generated notices (with the actions done, the user who
    ' made it and the payment's number, date and reference) and the user among its users; «Действия» «ПЕЧАТЬ НА ПРИНТЕР»
    ' lists the notice printed, «ЗАПИСЬ В ФАЙЛ» the one written to a file; «Удалить все» clears those listed.
    <Fact>
    Public Sub NoticeJournal_ListsAndDeletesAll()
        ' A notice of a client's payment (client and payment as their cards save them), logged as the notice generator
        ' (FrmUVED_RUB, behind a licence option here) logs it; the client's and user's names are the database's.
        Dim client = SavedClient(db.ConnectionString(), "ООО «Журнал»")
        Dim payment = Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client, "@NPP", 1, "@DIRECTION", 1, "@KODOP", "10100",
                             "@VALP", "643", "@SUMP", 100D, "@D_REFER", Date.Today, "@N_REFER", "ПП-1", "@PRIZ_138", "2")
        Rows(db.ConnectionString(), "UVED_RUB_LOG_INSERT", "@RESIDENT_ID", client, "@OPL_ID", payment, "@UID", BCCAS.Current.User.UID,
             "@PRINT_FLAG", 1, "@FILE_FLAG", DBNull.Value, "@FILE_NAME", "uved.doc", "@RC", 0)
        Dim filed = Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client, "@NPP", 2, "@DIRECTION", 1, "@KODOP", "10100",
                           "@VALP", "643", "@SUMP", 200D, "@D_REFER", Date.Today, "@N_REFER", "ПП-3", "@PRIZ_138", "2")
        Rows(db.ConnectionString(), "UVED_RUB_LOG_INSERT", "@RESIDENT_ID", client, "@OPL_ID", filed, "@UID", BCCAS.Current.User.UID,
             "@PRINT_FLAG", DBNull.Value, "@FILE_FLAG", 1, "@FILE_NAME", "uved_file.doc", "@RC", 0)
        Dim listed = -1
        Dim users As String() = Nothing, shown As String() = Nothing, byAction As New List(Of Integer())
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of FrmUVED_RUB_LOG)(
            Sub(f)
                listed = f.GridDoc.RowCount
                Dim row = f.GridDoc.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("OPL_ID").Value) = payment)
                shown = {"TYPE_DOING", "UID_NAME", "NPP", "D_REFER", "N_REFER"}.Select(Function(c) row.Cells(c).FormattedValue.ToString().Trim()).ToArray()
                users = f.cmbUSER.Items.Cast(Of Object).Select(Function(x) x.ToString()).ToArray()
                For Each action In {0, 1, 2}
                    f.cmbTypeDoing.SelectedIndex = action
                    f.BtnFilter.PerformClick()
                    byAction.Add(f.GridDoc.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("OPL_ID").Value)).ToArray())
                Next
                f.BtnDelAll.PerformClick()
            End Sub)
            answers.Yes = True
            Try
                Run(main, "MnuUvedArrValRUBLOG_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.Contains(answers.Texts, Function(t) t.Contains("Вы действительно хотите удалить все строки"))
        End Using
        Assert.Equal(2, listed)
        Assert.Equal({"Печать на принтер", "Пользователь", "1", Date.Today.ToString("dd.MM.yyyy"), "ПП-1"}, shown)
        Assert.Equal(2, byAction(0).Length)
        Assert.Equal({payment}, byAction(1))
        Assert.Equal({filed}, byAction(2))
        Assert.Equal({"< все >", "Пользователь"}, users)
        ' «Удалить все» with «ЗАПИСЬ В ФАЙЛ» chosen removes the notice written to a file, not the printed one.
        Assert.Equal({payment}, Rows(db.ConnectionString(), "UVED_RUB_LOG_SELECT").Rows.Cast(Of DataRow).Select(Function(r) CInt(r("OPL_ID"))).Where(Function(o) o = payment OrElse o = filed))
    End Sub

    ' 12.23 Журнал формирования уведомлений о поступлении валюты РФ: «Удалить» deletes the current row, a notice logged as
    ' its generator logs it (the time it was made is the database's).
    <Fact>
    Public Sub NoticeJournal_DeletesTheCurrentRow()
        Dim client = SavedClient(db.ConnectionString(), "ООО «Журнал строка»")
        Dim payment = Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client, "@NPP", 1, "@DIRECTION", 1, "@KODOP", "10100",
                             "@VALP", "643", "@SUMP", 100D, "@D_REFER", Date.Today, "@N_REFER", "ПП-2", "@PRIZ_138", "2")
        Rows(db.ConnectionString(), "UVED_RUB_LOG_INSERT", "@RESIDENT_ID", client, "@OPL_ID", payment, "@UID", BCCAS.Current.User.UID,
             "@PRINT_FLAG", 1, "@FILE_FLAG", DBNull.Value, "@FILE_NAME", "uved.doc", "@RC", 0)
        Dim main = MainWindow()
        Using answers = New ModalAnswers With {.Yes = True}
            answers.Answer(Of FrmUVED_RUB_LOG)(
                Sub(f)
                    f.GridDoc.CurrentCell = f.GridDoc.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("OPL_ID").Value) = payment).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                    f.BtnDel.PerformClick()
                End Sub)
            Try
                Run(main, "MnuUvedArrValRUBLOG_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.Contains(answers.Texts, Function(t) t.Contains("Изменения внесены в базу данных."))
        End Using
        Assert.Empty(Rows(db.ConnectionString(), "UVED_RUB_LOG_SELECT").Rows.Cast(Of DataRow).Where(Function(r) CInt(r("OPL_ID")) = payment))
    End Sub

    ' 12.23 Журнал формирования сводных уведомлений о поступлениях валюты РФ: a notice, logged as its generator logs it
    ' (FrmUVED_ALL_RUB: a row per payment, one time made), is listed once with its number of payments; «Пользователь» and
    ' the dates narrow the list; «Удалить» removes the current notice, «Удалить все» with «< все >» the rest.
    <Fact>
    Public Sub SummaryNoticeJournal_ListsANoticeOnceAndDeletes()
        Dim client = SavedClient(db.ConnectionString(), "ООО «Сводный журнал»")
        Dim payments = {1, 2}.Select(Function(n) Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client, "@NPP", n, "@DIRECTION", 1,
                                                        "@KODOP", "10100", "@VALP", "643", "@SUMP", 100D, "@D_REFER", Date.Today, "@N_REFER", "ПП-С" & n, "@PRIZ_138", "2")).ToArray()
        ' The second notice, of one payment, made by another user.
        For Each notice In {New With {.Made = Date.Now.AddSeconds(-10), .Uid = BCCAS.Current.User.UID, .Paid = payments},
                            New With {.Made = Date.Now.AddSeconds(-5), .Uid = BCCAS.Current.User.UID + 100, .Paid = {payments(0)}}}
            For Each payment In notice.Paid
                Rows(db.ConnectionString(), "UVED_ALL_RUB_LOG_INSERT", "@RESIDENT_ID", client, "@OPL_ID", payment, "@DATE_MAKE", notice.Made, "@UID", notice.Uid,
                     "@PRINT_FLAG", 1, "@FILE_FLAG", DBNull.Value, "@FILE_NAME", "svod.doc", "@RC", 0)
            Next
        Next
        Dim listed As New List(Of Integer())
        Dim main = MainWindow()
        Using answers = New ModalAnswers With {.Yes = True}
            answers.Answer(Of FrmUVED_ALL_RUB_LOG)(
                Sub(f)
                    Dim ours = Function() f.GridDoc.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Cells("NAMER").FormattedValue.ToString().Trim() = "ООО «Сводный журнал»").ToList()
                    Dim filter = Sub(user As String, since As Date?, till As Date?)
                                     f.cmbUSER.SelectedIndex = f.cmbUSER.Items.Cast(Of Object).ToList().FindIndex(Function(x) x.ToString() = user)
                                     f.tbDATE_MAKE_C.Text = If(since.HasValue, since.Value.ToString("dd.MM.yyyy"), "")
                                     f.tbDATE_MAKE_PO.Text = If(till.HasValue, till.Value.ToString("dd.MM.yyyy"), "")
                                     f.BtnFilter.PerformClick()
                                     listed.Add(ours().Select(Function(r) CInt(r.Cells("OPL_COUNT").Value)).ToArray())
                                 End Sub
                    filter("< все >", Nothing, Nothing)
                    filter("Пользователь", Nothing, Nothing)
                    filter("< все >", Date.Today.AddDays(1), Nothing)
                    filter("< все >", Nothing, Date.Today.AddDays(-1))
                    filter("< все >", Date.Today, Date.Today)
                    f.GridDoc.CurrentCell = ours().First().Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                    f.BtnDel.PerformClick()
                    listed.Add(ours().Select(Function(r) CInt(r.Cells("OPL_COUNT").Value)).ToArray())
                    filter("< все >", Nothing, Nothing)
                    f.BtnDelAll.PerformClick()
                End Sub)
            Try
                Run(main, "MnuUVED_ALLRUB_LOG_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.Equal(2, answers.Texts.Where(Function(t) t.Contains("Изменения внесены в базу данных.")).Count())
        End Using
        ' Listed: all, «Пользователь», from tomorrow, till yesterday, today, after «Удалить», all again.
        Assert.Equal({"2 1", "2", "", "", "2 1", "1", "1"}, listed.Select(Function(x) String.Join(" ", x)))
        Assert.Empty(Rows(db.ConnectionString(), "UVED_ALL_RUB_LOG_SELECT").Rows.Cast(Of DataRow).Where(Function(r) CInt(r("RESIDENT_ID")) = client))
    End Sub

    ' 12.24 Настройка имени файла уведомления: the saved free text goes to the settings file.
    <Fact>
    Public Sub NoticeFileNameTuner_SavesToTheSettingsFile()
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of FrmTunerUVED_RUB)(
            Sub(f)
                f.tbINN.Text = "БЕЗ ИНН"
                f.tbFreeText1.Text = " Уведомление "
                f.btnSave.PerformClick()
            End Sub)
            Try
                Run(main, "MnuTunerUved_RUB_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.True(answers.Texts.Any(Function(t) t.Contains("сохранена")), String.Join(" | ", answers.Texts))
        End Using
        Assert.Equal("Уведомление", GetPrivateIni(gAppName, "UVED_RUB_FREETEXT1", gBCCASSETFileName))
    End Sub

    ''' <summary>The viewer the report routines hand their report to.</summary>
    Friend Shared Function ShownReport() As CrystalDecisions.Windows.Forms.CrystalReportViewer
        Return CType(GetType(FrmReportViewer).GetField("Viewer", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), CrystalDecisions.Windows.Forms.CrystalReportViewer)
    End Function

    Friend Shared Sub CloseViewers()
        For Each f In Application.OpenForms.OfType(Of FrmReportViewer)().ToList()
            f.Dispose()
        Next
    End Sub

    Friend Shared Sub PickResident(combo As ComboBox, name As String)
        combo.SelectedIndex = combo.Items.Cast(Of Object)().ToList().FindIndex(Function(x) x.ToString().Contains(name))
    End Sub

    ' 12.6 Контроль по 12-МР → Список ДТ с завышенной стоимостью: the chosen client goes to the report shown.
    <Fact>
    Public Sub DT12MR_ShowsTheReportForTheChosenClient()
        Dim resident = SavedClient(db.ConnectionString(), "ООО «Импорт»")
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of FrmDT_12MR)(
            Sub(f)
                PickResident(f.cmbResidents, "ООО «Импорт»")
                f.RadioBtnView.Checked = True
                f.btnPrint.PerformClick()
            End Sub)
            Try
                Run(main, "mnuCheckDT12M_Click")
            Finally
                CloseViewers()
                CloseMainWindow()
            End Try
            Assert.True(answers.Texts.Count = 0, String.Join(" | ", answers.Texts))
        End Using
        Assert.Equal(CStr(resident), FrmDT_12MR.RESIDENT_IDForRep)
        Assert.IsType(Of OTCHET_DT_12MR)(ShownReport().ReportSource)
    End Sub

    ' 12.8 Список контрактов, рекомендуемых к постановке на учёт: the client's contracts without a UK are shown in the
    ' report; not one whose UK is registered, nor one signed before the «с» date given.
    <Fact>
    Public Sub ContractsForRegistration_ShowsTheClientsContracts()
        Dim resident = SavedClient(db.ConnectionString(), "ООО «Контракт»")
        ' The contracts as their card (FrmDOGOVOR_Contract) saves them, with their counterparty as its card (FrmIn_PartnerD) saves it.
        Dim partner = Insert(db.ConnectionString(), "IN_PART_INSERT", "@PARTNER_ID", "@RESIDENT_ID", resident, "@NAMEP", "Partner GmbH", "@KODS", "276", "@TYPE", "1")
        Dim contract = Function(number As String, signed As Date) Rows(db.ConnectionString(), "DOGOVOR_INSERT", "@RESIDENT_ID", resident, "@VID_KONTR", "1", "@PARTNER_ID", partner, "@N_KONTR", number,
             "@D_KONTR", signed, "@KVALK", "840", "@SUMK", 1000D, "@D_END", #12/31/2026#, "@UID", BCCAS.Current.User.UID,
             "@DOG_ID_ORIGINAL", 0, "@DOG_ID", 0, "@DOG_NPP", 0, "@RC", 0).Rows(0)
        contract("К-2026/77", #3/2/2026#)
        contract("К-2025/79", #3/2/2025#)
        Dim registered = contract("К-2026/78", #3/3/2026#)
        ' The UK registered on К-2026/78, as the UK card (FrmUK_Contract) saves it.
        Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", resident, "@NAMEB_OFORM", "АО «Банк»", "@D_PS", #3/10/2026#, "@N_PS", "26030078/1481/0000/1/1",
               "@NAMER", "ООО «Контракт»", "@DOG_ID", registered("DOG_ID"), "@DOG_NPP", registered("DOG_NPP"))
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of FrmListDogovorForOpenPS)(
            Sub(f)
                PickResident(f.cmbResidents, "ООО «Контракт»")
                f.txtDKONTR_C.Text = "01.01.2026"
                f.RadioBtnPrintWindow.Checked = True
                f.btnPrint.PerformClick()
            End Sub)
            Try
                Run(main, "mnuListUKToOpen_Click")
            Finally
                CloseViewers()
                CloseMainWindow()
            End Try
            Assert.True(answers.Texts.Count = 0, String.Join(" | ", answers.Texts))
        End Using
        Assert.IsType(Of LIST_DOGOVOR_FOR_OPEN_UK)(ShownReport().ReportSource)
        Dim data = CType(GetType(CrystalDecisions.CrystalReports.Engine.ReportDocument).GetProperty("Tables", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(ShownReport().ReportSource), IList(Of DataTable))
        Assert.Equal({"К-2026/77"}, data.Single().Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("N_KONTR"))))
    End Sub

    ' 12.4 Предупреждение нарушений → п. 8.8 Инструкции 181-И: the chosen client and the days before the control term
    ' go to the warning report.
    <Fact>
    Public Sub Warning181_8_8_ShowsTheReportWithTheChosenTerm()
        SavedClient(db.ConnectionString(), "ООО «Срок»")
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of FrmWARN_181_8_8)(
            Sub(f)
                PickResident(f.cmbResidents, "ООО «Срок»")
                f.tbDAYS_BEFORE_SROK.Text = "10"
                f.btnPrint.PerformClick()
            End Sub)
            Try
                Run(main, "mnuWarn_181_8_8_Click")
            Finally
                CloseViewers()
                CloseMainWindow()
            End Try
            Assert.True(answers.Texts.Count = 0, String.Join(" | ", answers.Texts))
        End Using
        Dim report = Assert.IsType(Of WARN_181_8_8)(ShownReport().ReportSource)
        Dim term = CType(report.DataDefinition.ParameterFields("Descr_DAYS_BEFORE_SROK").CurrentValues(0), CrystalDecisions.Shared.ParameterDiscreteValue)
        Assert.Equal("Осталось дней до наступления контрольного срока не более ""10""", term.Value)
    End Sub

    ' 12.7 Список контрактов, рекомендуемых к снятию с учёта: the selection form opened by this item shows that report.
    <Fact>
    Public Sub ContractsToDeregister_ShowsTheirReport()
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of FrmOTCHET_RESIDENTS_SELECT)(
            Sub(f)
                f.RadioBtnView.Checked = True
                f.btnPrint.PerformClick()
            End Sub)
            Try
                Run(main, "mnuListUKToClose_Click", main.mnuListUKToClose, EventArgs.Empty)
            Finally
                CloseViewers()
                CloseMainWindow()
            End Try
            Assert.True(answers.Texts.Count = 0, String.Join(" | ", answers.Texts))
        End Using
        Assert.IsType(Of PS_TO_CLOSE)(ShownReport().ReportSource)
    End Sub

    ' 12.3 Предупреждение нарушений → Письма Банка России № 168-Т и № 014-12-1/4609: the chosen letter and the document
    ' dates go to the warning report.
    <Fact>
    Public Sub Warning168T_ShowsTheReportForTheChosenLetter()
        SavedClient(db.ConnectionString(), "ООО «Письмо»")
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of FrmWARN_168T)(
            Sub(f)
                PickResident(f.cmbResidents, "ООО «Письмо»")
                f.rbtn4609.Checked = True
                f.tbD_DOC_C.Text = "01.12.2026"
                f.tbD_DOC_PO.Text = "31.12.2026"
                f.btnPrint.PerformClick()
            End Sub)
            Try
                Run(main, "mnuWarn_168T_Click")
            Finally
                CloseViewers()
                CloseMainWindow()
            End Try
            Assert.True(answers.Texts.Count = 0, String.Join(" | ", answers.Texts))
        End Using
        Dim report = Assert.IsType(Of WARN_168T)(ShownReport().ReportSource)
        Assert.Equal(2, CType(report.DataDefinition.ParameterFields("FLAG_N").CurrentValues(0), CrystalDecisions.Shared.ParameterDiscreteValue).Value)
        Assert.Equal("'Дата документа с 01.12.2026 по 31.12.2026'", report.DataDefinition.FormulaFields("Descr_Flags").Text)
    End Sub

End Class

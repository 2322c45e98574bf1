' Under Mono a modal window (MsgBox, Message.*, ShowDialog) sets Enabled = False on the other open
' forms and True again when it closes; the forms' _EnabledChanged handlers must leave their fields as the user left
' them (VK.EnabledChangedByForm). Each job runs from its menu item; the user types, gets the program's message, and
' goes on.
Imports System.Reflection
Imports System.Text.RegularExpressions

<Collection("Database")>
Public Class Mono_EnabledTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    Private Shared Function ShownText() As String
        Dim viewer = CType(GetType(FrmReportViewer).GetField("Viewer", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Control)
        Return If(viewer Is Nothing OrElse viewer.Controls.Count = 0, "", viewer.Controls(0).Text)
    End Function

    ''' <summary>
    ''' Runs a report filter form from its menu item: the user picks the contract type, types a reversed range of
    ''' end dates and presses «Выполнить» («Неверный диапазон дат.»), corrects the start date and presses it again.
    ''' Returns what the report viewer shows, and the type and dates as they stood after the message.
    ''' </summary>
    Private Function RunContractsReport(Of T As Form)(menu As String, typeName As String, ByRef afterMessage As String) As String
        Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «" & typeName & "»")
        Dim main = MainWindow()
        Dim kept = ""
        Using answers = New ModalAnswers().Answer(Of T)(
            Sub(f)
                Dim find = Function(name As String) f.Controls.Find(name, True)(0)
                Dim kind = DirectCast(find("cmbKodContract"), ComboBox)
                kind.SelectedIndex = kind.Items.Cast(Of Object)().ToList().FindIndex(Function(x) x.ToString().EndsWith(typeName))
                find("tbDEND_C").Text = "31.12.2026"
                find("tbDEND_PO").Text = "01.12.2026"
                DirectCast(find("btnPrint"), Button).PerformClick()
                kept = kind.Text & "|" & find("tbDEND_C").Text & "|" & find("tbDEND_PO").Text
                find("tbDEND_C").Text = "01.11.2026"
                DirectCast(find("btnPrint"), Button).PerformClick()
            End Sub)
            Try
                Run(main, menu)
            Finally
                CloseMainWindow()
            End Try
            Assert.True(answers.Texts.Count = 1 AndAlso answers.Texts(0).Contains("Неверный диапазон дат."), String.Join(" | ", answers.Texts))
        End Using
        afterMessage = kept
        Dim shown = ShownText()
        Jobs12_ToDoTests.CloseViewers()
        Return shown
    End Function

    ' 11.33 «Сальдо расчётов по контрактам»: the contract type and the dates survive the message, and the report
    ' is given them.
    <Fact>
    Public Sub SaldoByContracts_KeepsTheTypeAndDatesAfterTheMessage()
        Dim kept As String = Nothing
        Dim shown = RunContractsReport(Of FrmDOGOVOR_SALDO)("mnuSaldoDogovor_Click", "Контракт (экспорт)", kept)
        Assert.Equal("Контракт (экспорт)|31.12.2026|01.12.2026", Regex.Replace(kept, "^\d+-", ""))
        Assert.Contains("DOGOVOR_LIST_SALDO", shown)
        Assert.Matches("c +01\.11\.2026 +по +01\.12\.2026", shown)
    End Sub

    ' 11.35 «Задолженность по основному долгу»: likewise.
    <Fact>
    Public Sub DebtByContracts_KeepsTheTypeAndDatesAfterTheMessage()
        Dim kept As String = Nothing
        Dim shown = RunContractsReport(Of FrmDOGOVOR_ZADOL)("mnuZadolDogovor_Click", "Кредитный договор (привлечение)", kept)
        Assert.Equal("Кредитный договор (привлечение)|31.12.2026|01.12.2026", Regex.Replace(kept, "^\d+-", ""))
        Assert.Contains("DOGOVOR_LIST_ZADOL", shown)
        Assert.Matches("c +01\.11\.2026 +по +01\.12\.2026", shown)
    End Sub

    ' 11.7 0409664 calculation details for a period: the start date survives «Начальная дата интервала превышает
    ' конечную.», so correcting the end date is enough.
    <Fact>
    Public Sub F664Details_KeepsThePeriodAfterTheMessage()
        Dim main = MainWindow()
        Dim kept = ""
        Using answers = New ModalAnswers().Answer(Of Frm664DetailsCalc)(
            Sub(f)
                f.rbtnPeriod.Checked = True
                f.tbD_BEG.Text = "01.03.2026"
                f.tbD_END.Text = "28.02.2026"
                f.btnRun.PerformClick()
                kept = f.tbD_BEG.Text & "|" & f.tbD_END.Text
                f.tbD_END.Text = "31.03.2026"
                f.btnRun.PerformClick()
            End Sub)
            Try
                Run(main, "mnu664Details_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.True(answers.Texts.Count = 1 AndAlso answers.Texts(0).Contains("Начальная дата интервала превышает конечную."), String.Join(" | ", answers.Texts))
        End Using
        Dim shown = ShownText()
        Jobs12_ToDoTests.CloseViewers()
        Assert.Equal("01.03.2026|28.02.2026", kept)
        Assert.Contains("D_BEG_PERIOD = 01.03.2026", shown)
    End Sub

    ' 16.6 Mass fill of PD information: the date the user typed, not today's, survives the question «Вы
    ' действительно хотите заполнить реквизит ...?» and goes onto the chosen PD.
    <Fact>
    Public Sub MassFillPdInfo_SetsTheTypedDate()
        Dim name = "ООО «ПД Mono " & Guid.NewGuid().ToString("N").Substring(0, 6) & "»"
        Dim client = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@TYPE", "U")
        Dim pd = Insert(db.ConnectionString(), "SPR_CONFIRM_INSERT", "@PD_ID", "@RESIDENT_ID", client, "@N_GTD", "10000000/051226/0000001")
        Dim typed = gBaseDate.Date.AddDays(-5)
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers() With {.Yes = True}
                answers.Answer(Of FrmSet_Rekv_PD)(
                    Sub(f)
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindStringExact(name)
                        f.btnFiltr.PerformClick()
                        f.gridPD.ChooseRow(f.gridPD.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PD_ID").Value) = pd).Index, True)
                        f.tbValue.Text = typed.ToString("dd.MM.yyyy")
                        f.btnRun.PerformClick()
                    End Sub)
                Run(main, "mnuMassSetPDInfo_Click")
                Assert.True(answers.Texts.Any(Function(t) t.Contains("Вы действительно хотите заполнить реквизит")), String.Join(" | ", answers.Texts))
            End Using
            Dim stat = Rows(db.ConnectionString(), "SPR_CONFIRM_SELECT").Rows.Cast(Of DataRow).Single(Function(r) CInt(r("PD_ID")) = pd)("D_PRED_STAT")
            Assert.Equal(typed, CDate(stat).Date)
        Finally
            CloseMainWindow()
        End Try
    End Sub

    ' The shared check, on the violations list of a UK card (FrmListViolations_PS, made as FrmUK_Credit's
    ' CheckViolations makes it): the program's own enabling of a flagged point's group still ticks its box; the
    ' boxes the user unticked stay unticked through «Не указаны нормы нормативных правовых актов.», so only the
    ' point the user then ticks is written back.
    <Fact>
    Public Sub ViolationsList_KeepsTheUsersChoiceThroughTheMessage()
        Dim saved = {FrmUK_Credit.FLAG_181_5_7_1, FrmUK_Credit.FLAG_181_5_10}
        FrmUK_Credit.FLAG_181_5_7_1 = True
        FrmUK_Credit.FLAG_181_5_10 = True
        Dim ticked = ""
        Dim kept = ""
        Try
            Using answers = New ModalAnswers().Answer(Of FrmListViolations_PS)(
                Sub(f)
                    ticked = f.chk181_5_7_1.Checked & "|" & f.chk181_5_10.Checked & "|" & f.chk181_5_7_2.Checked
                    f.chk181_5_7_1.Checked = False
                    f.chk181_5_10.Checked = False
                    f.btnInclude.PerformClick()
                    kept = f.chk181_5_7_1.Checked & "|" & f.chk181_5_10.Checked
                    f.chk181_5_10.Checked = True
                    f.btnInclude.PerformClick()
                End Sub)
                Using list As New FrmListViolations_PS With {.NameFormFrom = "FrmUK_Credit"}
                    list.ShowDialog()
                End Using
                Assert.True(answers.Texts.Count = 1 AndAlso answers.Texts(0).Contains("Не указаны нормы нормативных правовых актов."), String.Join(" | ", answers.Texts))
            End Using
            Assert.Equal("True|True|False", ticked)
            Assert.Equal("False|False", kept)
            Assert.False(FrmUK_Credit.FLAG_181_5_7_1)
            Assert.True(FrmUK_Credit.FLAG_181_5_10)
        Finally
            FrmUK_Credit.FLAG_181_5_7_1 = saved(0)
            FrmUK_Credit.FLAG_181_5_10 = saved(1)
        End Try
    End Sub

    ' 12.24 File name of the saldo letters: the client's short name given as text survives «Не указан текст для
    ' элемента - "Произвольный текст 1"» (the choice's radio button no longer disables and clears its text box) and
    ' is saved.
    <Fact>
    Public Sub LetterFileNameTuner_KeepsTheNameTextAfterTheMessage()
        Dim main = MainWindow()
        Dim kept = ""
        Using answers = New ModalAnswers().Answer(Of FrmTunerUVED_SALDO)(
            Sub(f)
                For Each item In {"Краткое наименование Клиента Банка", "Произвольный текст 1"}
                    f.ChkListBox1.SelectedIndex = f.ChkListBox1.Items.IndexOf(item)
                    f.ChkListBox1.SetItemChecked(f.ChkListBox1.SelectedIndex, True)
                Next
                f.rbtnNameRText.Checked = True
                f.tbNameRText.Text = "КЛИЕНТ"
                f.tbINN.Text = "БЕЗ ИНН"
                f.tbFreeText1.Text = ""
                f.btnSave.PerformClick()
                kept = f.tbNameRText.Enabled & "|" & f.tbNameRText.Text
                f.tbFreeText1.Text = "САЛЬДО_"
                f.btnSave.PerformClick()
            End Sub)
            Try
                Run(main, "MnuTunerLetter_Saldo_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.True(answers.Texts.Count = 2 AndAlso answers.Texts(0).Contains("Произвольный текст 1") AndAlso answers.Texts(1).Contains("сохранена"), String.Join(" | ", answers.Texts))
        End Using
        Assert.Equal("True|КЛИЕНТ", kept)
        Assert.Equal("КЛИЕНТ", GetPrivateIni(gAppName, "UVED_SALDO_NAMER_TEXT", gBCCASSETFileName))
    End Sub

End Class

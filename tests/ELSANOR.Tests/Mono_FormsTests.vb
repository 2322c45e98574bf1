' Jobs that broke on Mono's Windows Forms (shared/notes/verification.md §2.2-2.4, 2.6), driven through the
' program's own windows: shortcut keys of the main window, a list refreshed from its modal card, tab pages,
' empty journals.
Imports System.Reflection
Imports BCCAS.Data

<Collection("Database")>
Public Class Mono_FormsTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>A key pressed in the main window (KeyPreview hands it to the window's KeyDown).</summary>
    Private Shared Sub Press(main As FrmMainNew, key As Keys)
        Try
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, {New KeyEventArgs(key)})
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    ''' <summary>A control of a form by its name (its WithEvents property).</summary>
    Private Shared Function Field(Of T)(form As Object, name As String) As T
        Return CType(form.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(form), T)
    End Function

    ' 4.6 F5 «Обновить информацию»: a client written meanwhile appears in the clients list.
    <Fact>
    Public Sub F5_RefreshesTheRegisters()
        Dim main = MainWindow()
        Try
            ShowMain(main)
            Run(main, "mnuResidents_Click")
            Dim register = DirectCast(main.GetMDIForm(MDI.MDIForm.Residents), FrmMDI_RESIDENTS)
            Dim later = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «После F5»")
            Press(main, Keys.F5)
            Assert.Contains(register.GridResidents.Rows.Cast(Of DataGridViewRow), Function(r) CInt(r.Cells("RESIDENT_ID").Value) = later)
        Finally
            CloseMainWindow()
        End Try
    End Sub

    ' Insert (add) and «=» (edit) open the officer's card, Delete asks before deleting; on a UK with «Подписи в ВБК:
    ' Подтверждать», Ctrl+O (view) and Ctrl+P (print) of its VBK first ask for the signatory (the print job itself
    ' depends on the machine's printers).
    <Fact>
    Public Sub ShortcutKeys_RunTheToolbarActions()
        Dim officer = Insert(db.ConnectionString(), "UPOLNOMB_INSERT", "@UPOLNOMB_ID", "@FIO", "Клавиши Тест", "@DOL", "Кассир")
        Dim client = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «Клавиши»", "@TYPE", "U")
        Dim uk = Insert(db.ConnectionString(), "UK_INSERT", "@PS_ID", "@RESIDENT_ID", client, "@N_PS", "24020009/1481/0000/1/1", "@D_PS", New Date(2024, 2, 1),
                        "@PRIZ_138", "2", "@KVALK", "840")
        Dim cards As New List(Of String), signatories = 0
        Dim main = MainWindow()
        Try
            ShowMain(main)
            Run(main, "mnuUpolnomB_Click")
            Dim officers = DirectCast(main.GetMDIForm(MDI.MDIForm.UpolnomB), FrmMDI_UPOLNOM_B)
            officers.GridUpolnomB.SetCurrentRow(New PrimaryKey From {{"UPOLNOMB_ID", officer}})
            MDI.SelectDocument(MDI.MDIForm.UpolnomB)
            Using answers = New ModalAnswers().Answer(Of FrmEDIT_UPOLNOM_B)(Sub(f) cards.Add(f.Text))
                Press(main, Keys.Insert)
                Press(main, Keys.Oemplus)
                Press(main, Keys.Delete)
                Assert.Equal(2, cards.Count)
                Assert.Contains(answers.Texts, Function(t) t.Contains("удалить информацию уполномоченного лица"))
            End Using

            Run(main, "mnuResidents_Click")
            FrmMDI_RESIDENTS.RefreshResidents(RowSelect.Down, client)
            MDI.SelectDocument(MDI.MDIForm.Residents)
            Run(main, "mnuUK_Click")
            Dim register = DirectCast(main.GetMDIForm(MDI.MDIForm.UK), FrmMDI_UK)
            register.Table.SetCurrentRow(New PrimaryKey From {{"PS_ID", uk}})
            MDI.SelectDocument(MDI.MDIForm.UK)
            Using answers = New ModalAnswers().Answer(Of FrmPodpisVBK)(Sub(f) signatories += 1)
                Run(main, "MnuPrintSignVBKConfirm_Click")
                Press(main, Keys.Control Or Keys.O)
                Record.Exception(Sub() Press(main, Keys.Control Or Keys.P))
            End Using
            Assert.Equal(3, signatories)
            Assert.Contains(Application.OpenForms.OfType(Of FrmReportViewer), Function(f) f.Text.StartsWith("Просмотр Ведомости Банковского Контроля"))
        Finally
            Run(main, "MnuPrintSignVBKNo_Click")
            For Each f In Application.OpenForms.OfType(Of FrmReportViewer).ToList()
                f.Dispose()
            Next
            CloseMainWindow()
        End Try
    End Sub

    ' 2.7 Дата принятия уполномоченным банком в СПД and 2.8 Печать логотипа Банка: the dialog opens on its page, shown with
    ' its boxes (the placeholder first page is removed after the page is chosen).
    <Fact>
    Public Sub TabPageDialogs_OpenOnAShownPage()
        Dim spdShown, logoShown As Boolean
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers().
                Answer(Of FrmPrintSPR)(Sub(f) spdShown = f.TabList.SelectedTab Is f.TabSPD AndAlso f.chkSPD_D_ACCEPT.Visible).
                Answer(Of FrmPrintImage)(Sub(f) logoShown = f.TabList.SelectedTab Is f.TabVBK AndAlso f.chkLOGO_VBK.Visible)
                Run(main, "MnuPrintSPD_D_ACCEPT_Click")
                Run(main, "MnuPrintLOGO_Click")
            End Using
        Finally
            CloseMainWindow()
        End Try
        Assert.True(spdShown)
        Assert.True(logoShown)
    End Sub

    ' 13.3 4512-У ЭСВТ and 14.17 172-У journals of archive files: a selection that finds no archive («не принят») says so in
    ' an empty list, with no error; 172-У details of an archive with no messages open empty, with no error.
    <Fact>
    Public Sub EmptyJournals_OpenWithoutError()
        ReadBCCASSET()
        ' An archive header as the 172-У archive builder (Frm172U_ES_ARJ) records it, but without its messages: the builder
        ' never makes an archive with none, and the empty details list is what is checked here.
        Dim archive = Insert(db.ConnectionString(), "U172_ES_INSERT", "@FILE_ID", "@ARJFILENAME", "UFTS_" & Guid.NewGuid().ToString("N").Substring(0, 6) & ".arj",
                             "@NUM_F", 9, "@DATE_F", #3/9/2024#, "@DATE_O", #3/9/2024#, "@PR_KVITOK", "0")
        Dim listed As New List(Of Integer), texts As List(Of String)
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers().
                Answer(Of Frm4512U_ESVT_JOURNAL)(
                    Sub(f)
                        f.cmbPR_KVITOK_USL.SelectedIndex = 3
                        f.btnSelect.PerformClick()
                        listed.Add(DirectCast(f.GridDoc.DataSource, DataSet).Tables(0).Rows.Count)
                    End Sub).
                Answer(Of Frm172U_ES_JOURNAL)(
                    Sub(f)
                        f.cmbPR_KVITOK_USL.SelectedIndex = 3
                        f.btnSelect.PerformClick()
                        listed.Add(DirectCast(f.GridDoc.DataSource, DataSet).Tables(0).Rows.Count)
                        f.cmbPR_KVITOK_USL.SelectedIndex = 0
                        f.btnSelect.PerformClick()
                        Dim rows = DirectCast(f.GridDoc.DataSource, DataSet).Tables(0).Rows.Cast(Of DataRow).ToList()
                        f.GridDoc.CurrentRowIndex = rows.FindIndex(Function(r) CInt(r("FILE_ID")) = archive)
                        Run(f, "MnuEdit_Click")
                    End Sub).
                Answer(Of Frm172U_ES_JOURNAL_DETAILS)(Sub(f) listed.Add(DirectCast(f.GridDoc.DataSource, DataView).Count))
                Run(main, "mnuESVT_Journal_Click")
                Run(main, "mnu172U_ES_Journal_Click")
                texts = answers.Texts
            End Using
        Finally
            CloseMainWindow()
        End Try
        Assert.DoesNotContain(texts, Function(t) t.Contains("Ошибка"))
        Assert.Equal({0, 0, 0}, listed.ToArray())
    End Sub

    ' 13.21 «Перенести в другой отчётный период», answered «Да», then «Нет» to going to that period: the violation leaves
    ' the list behind the dialog at once (the dialog refreshes it).
    <Fact>
    Public Sub MovedViolation_LeavesTheList()
        Dim client = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «Перенос»", "@TYPE", "U")
        Dim moved As Integer, before As New List(Of Integer), after As New List(Of Integer)
        Dim answers As ModalAnswers = Nothing
        Dim main = MainWindow()
        ' Started before the answers' own timer, so it ticks first: once the move is confirmed, later questions get «Нет».
        Using confirmed As New Timer With {.Interval = 10}
            AddHandler confirmed.Tick, Sub() If answers IsNot Nothing AndAlso answers.Texts.Any(Function(t) t.Contains("перенести нарушение")) Then answers.Yes = False
            confirmed.Start()
            answers = New ModalAnswers().
                Answer(Of Frm4498U)(
                    Sub(f)
                        Dim year = Field(Of ComboBox)(f, "cmbYear").Text, month = (Field(Of ComboBox)(f, "cmbMonth").SelectedIndex + 1).ToString("00")
                        moved = Insert(db.ConnectionString(), "VIOLATIONS_INSERT", "@VIOLATION_ID", "@YEAR", year, "@MONTH", month, "@DECADE", Field(Of ComboBox)(f, "cmbDecade").SelectedIndex + 1,
                                       "@RESIDENT_ID", client, "@DATE_VIOLATION", New Date(2024, 3, 1), "@KOD_VAL", "840", "@SUM_VIOLATION", 700D,
                                       "@N_ACCEPT_AKT", "181-И", "@N_PUNKT", "5.7", "@NAMER", "ООО «Перенос»", "@VIOLATION_NPP", 1)
                        f.BtnRunFilter.PerformClick()
                        Dim grid = Field(Of GridView)(f, "GridVIOL")
                        before.AddRange(grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("VIOLATION_ID").Value)))
                        grid.SetCurrentRow(New PrimaryKey From {{"RESIDENT_ID", client}, {"VIOLATION_ID", moved}, {"VIOLATION_NPP", 1}})
                        Run(f, "DocumentsContextMenu_ItemClicked", f.DocumentsContextMenu, New ToolStripItemClickedEventArgs(Field(Of ToolStripItem)(f, "menuMoveToNextMonth")))
                        after.AddRange(grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("VIOLATION_ID").Value)))
                    End Sub).
                Answer(Of FrmMoveViolations)(
                    Sub(f)
                        f.cmbMonth.SelectedIndex = (f.cmbMonth.SelectedIndex + 1) Mod 12
                        f.BtnRun.PerformClick()
                    End Sub)
            answers.Yes = True
            Try
                Run(main, "mnu4498_Make_ES_EVBK_ESPD_Click")
            Finally
                CloseMainWindow()
                answers.Dispose()
            End Try
            Assert.Contains(answers.Texts, Function(t) t.Contains("Вы хотите перейти в этот отчётный период?"))
        End Using
        Assert.Contains(moved, before)
        Assert.DoesNotContain(moved, after)
    End Sub

    ' 11.20 «Сортировать» in the additional list of payments, by date descending and «Применить»: the sort dialog ends, so
    ' the list's window takes input again and «Выполнить» runs the list in that order (a payment of 05.03 before one of 04.03).
    <Fact>
    Public Sub PaymentsListSort_ReturnsToTheListWithItsOrder()
        Dim client = SavedClient(db.ConnectionString(), "ООО «Сортировка»")
        For Each day In {4, 5}
            Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", client, "@NPP", day, "@DIRECTION", 1, "@KODOP", "11100", "@VALP", "840", "@SUMP", 50D,
                   "@D_PLAT", New Date(2024, 3, day), "@N_PLAT", "ПП-" & day, "@D_REFER", New Date(2024, 3, day), "@N_REFER", "SORT-" & day, "@PRIZ_138", "2")
        Next
        Dim enabled As Boolean, order As String = Nothing, shown As String = Nothing
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers().
                Answer(Of FrmOPLATA_Sort)(
                    Sub(f)
                        f.cmbFieldFoSort1.SelectedIndex = 4
                        f.AscOrDesc12.Checked = True
                        f.btnPrint.PerformClick()
                    End Sub).
                Answer(Of FrmOTСHET_OPLATA_2)(
                    Sub(f)
                        f.BtnSort.PerformClick()
                        enabled = f.Enabled
                        ' Left disabled, the window could not even be closed: enabled again, so that the test fails, not waits.
                        f.Enabled = True
                        f.btnPrint.PerformClick()
                        order = FrmOTСHET_OPLATA_2.S21
                    End Sub)
                Run(main, "mnuListOplataDop_Click")
                shown = DirectCast(GetType(FrmReportViewer).GetField("Viewer", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Control).Controls(0).Text
            End Using
        Finally
            FrmOTСHET_OPLATA_2.SelectionFormula = ""
            For Each f In Application.OpenForms.OfType(Of FrmReportViewer)().ToList()
                f.Dispose()
            Next
            CloseMainWindow()
        End Try
        Assert.True(enabled)
        Assert.Equal(" ORDER BY OPLATA.D_REFER DESC", order)
        Dim at = {"SORT-5", "SORT-4"}.Select(Function(n) shown.IndexOf(n, StringComparison.Ordinal)).ToArray()
        Assert.True(at(0) >= 0 AndAlso at(0) < at(1), shown)
    End Sub

    ' 6.2 a UK added from the UK list through its card: the toolbar's «Печать» is on for it, as «Просмотр» is (the
    ' toolbar is set while the card, still open, has the main window disabled under Mono).
    <Fact>
    Public Sub AddedUk_CanBePrintedFromTheToolbar()
        ReadBCCASSET()
        Using jobs As New DocumentJobs(db)
            ShowMain(FFrmMain)
            jobs.RegisterUK()
            Assert.Equal({True, True}, {FFrmMain.btnView.Enabled, FFrmMain.btnPrint.Enabled})
        End Using
    End Sub

End Class

' Groups 1-4 of notes/jobs.md, the jobs the other files leave out: the system calendar, the child windows, the
' client card and its deletion, authorisation from the actions toolbar and a register's filter menu.
Imports BCCAS.Data

<Collection("Database")>
Public Class Jobs01_04MoreTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    Private Function Client(name As String) As Integer
        Return Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", name, "@TYPE", "U")
    End Function

    ''' <summary>The main window shown with the clients' register open on that client.</summary>
    Private Shared Function ClientsOn(main As FrmMainNew, id As Integer) As FrmMDI_RESIDENTS
        ShowMain(main)
        Run(main, "mnuResidents_Click")
        FrmMDI_RESIDENTS.RefreshResidents(RowSelect.Down, id)
        MDI.SelectDocument(MDI.MDIForm.Residents)
        Assert.Equal(id, MDI.CurrentID.RESIDENT_ID)
        Return DirectCast(main.GetMDIForm(MDI.MDIForm.Residents), FrmMDI_RESIDENTS)
    End Function

    Private Shared Sub Toolbar(main As FrmMainNew, button As ToolStripItem)
        Run(main, "toolActions_ItemClicked", main.toolActions, New ToolStripItemClickedEventArgs(button))
    End Sub

    ' 1.3 Файл → Поиск документов: a search without criteria is refused; a group of one client («Группа Клиентов» alone)
    ' finds that client only; a client found by its INN alone is opened in the clients' register.
    <Fact>
    Public Sub GlobalSearch_FindsAClientByInnAndOpensIt()
        Dim inn = "78" & New Random().Next(10000000, 99999999)
        Dim found = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@TYPE", "U", "@NAMER", "ООО «Найденный»", "@INN", inn)
        Client("ООО «Другой»")
        ' The group and its member as the group editor (FrmEDIT_GROUP) saves them.
        Dim group = Insert(db.ConnectionString(), "RESIDENTS_GROUP_INSERT", "@GROUP_ID", "@UID", BCCAS.Current.User.UID, "@GROUP_NAME", "Найденные " & inn,
                           "@GROUP_DESCRIPTION", DBNull.Value, "@GROUP_PUBLIC", 1, "@GROUP_CONTROL", 0, "@GROUP_RESIDENTS", 0)
        Rows(db.ConnectionString(), "RESIDENTS_GROUPS_INSERT", "@GROUP_ID", group, "@RESIDENT_ID", found)
        Dim byGroup As Integer() = Nothing
        Dim main = MainWindow()
        Try
            ShowMain(main)
            Using answers As New ModalAnswers()
                Run(main, "mnuFind_Click")
                Dim search = FFrmSearch
                search.tabGlobalSearch.SelectedTab = search.tabResident
                ' With no criterion the search is refused, also with no group chosen (as when the bank has no groups).
                search.cmbGroups.SelectedIndex = -1
                search.btnFindResident.PerformClick()
                Assert.Contains(answers.Texts, Function(t) t.Contains("Задайте критерии отбора для поиска информации."))
                search.cmbGroups.SelectedValue = group
                search.btnFindResident.PerformClick()
                byGroup = search.GridResidents.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("RESIDENT_ID").Value)).ToArray()
                search.cmbGroups.SelectedValue = -1
                search.tbINN.Text = inn
                search.btnFindResident.PerformClick()
                Assert.Equal({found}, search.GridResidents.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("RESIDENT_ID").Value)).ToArray())
                search.Close()
            End Using
            Assert.Equal({found}, byGroup)
            Assert.True(main.IsMdiFormOpen(MDI.MDIForm.Residents))
            Assert.Equal(found, MDI.CurrentID.RESIDENT_ID)
        Finally
            CloseMainWindow()
        End Try
    End Sub

    ' 1.4 Файл → Календарь системы: a Monday made a day off is saved and shown as one when the calendar opens again.
    <Fact>
    Public Sub SystemCalendar_SavesADayOff()
        Dim monday = New Date(2027, 6, 14)
        Dim shownOff As Boolean
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers().Answer(Of FrmSystemCalendar)(
                Sub(f)
                    f.MonthCalendar1.SetDate(monday)
                    f.rbNoWorkDay.Checked = True
                    f.tbPrim.Text = "Перенос выходного дня"
                    f.btnSave.PerformClick()
                End Sub)
                Run(main, "mnuSystemCalendar_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Изменения внесены в Календарь системы."))
            End Using
            Using answers = New ModalAnswers().Answer(Of FrmSystemCalendar)(
                Sub(f)
                    f.MonthCalendar1.SetDate(monday)
                    shownOff = f.rbNoWorkDay.Checked AndAlso f.tbPrim.Text = "Перенос выходного дня"
                End Sub)
                Run(main, "mnuSystemCalendar_Click")
            End Using
        Finally
            CloseMainWindow()
        End Try
        Assert.True(shownOff)
        Dim saved = Rows(db.ConnectionString(), "CALENDAR_SELECT").Rows.Cast(Of DataRow).Single(Function(r) CDate(r("DATE_HW")) = monday)
        Assert.Equal("H", saved("STATUS"))
    End Sub

    ' 1.7 Файл → Окно: tiled side by side the register windows share the width; «Закрыть все окна» closes them.
    <Fact>
    Public Sub Windows_TileAndCloseAll()
        Dim main = MainWindow()
        Try
            ShowMain(main)
            Run(main, "mnuUpolnomB_Click")
            Run(main, "mnuGroups_Click")
            Run(main, "mnuWndVertical_Click")
            Dim children = main.MdiChildren
            Assert.Equal(2, children.Length)
            Assert.Equal(children(0).Top, children(1).Top)
            Assert.NotEqual(children(0).Left, children(1).Left)
            Run(main, "mnuWndCloseAll_Click")
            Application.DoEvents()
            Assert.Empty(main.MdiChildren)
        Finally
            CloseMainWindow()
        End Try
    End Sub

    ' 2.8 Файл → Настройка → Печать документов → Печать логотипа Банка: the logo chosen for passports is kept in
    ' the settings file and used from now on.
    <Fact>
    Public Sub PrintLogo_IsKeptInTheSettings()
        Dim logo = IO.Path.Combine(IO.Path.GetTempPath(), "logo_" & Guid.NewGuid().ToString("N") & ".png")
        Using image As New Bitmap(4, 4)
            image.Save(logo)
        End Using
        Dim beforePath = gPath_LOGO_PS, beforeFlag = gPR_LOGO_PS
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers().Answer(Of FrmPrintImage)(
                Sub(f)
                    f.chkLOGO_PS.Checked = True
                    f.tbPathLOGO_PS.Text = logo
                    f.btnSave.PerformClick()
                End Sub)
                Run(main, "MnuPrintLOGO_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("охранение настроек выполнено."))
            End Using
            Assert.Equal(logo, gPath_LOGO_PS)
            Assert.Equal(logo, GetPrivateIni(gAppName, "Path_LOGO_PS", gBCCASSETFileName))
            Assert.Equal("*", GetPrivateIni(gAppName, "PR_LOGO_PS", gBCCASSETFileName))
        Finally
            gPath_LOGO_PS = beforePath : gPR_LOGO_PS = beforeFlag
            SetPrivateIni(gAppName, "Path_LOGO_PS", beforePath, gBCCASSETFileName)
            SetPrivateIni(gAppName, "PR_LOGO_PS", beforeFlag, gBCCASSETFileName)
            CloseMainWindow()
            IO.File.Delete(logo)
        End Try
    End Sub

    ' 3.3 Клиенты Банка → Клиенты Банка → «Добавить»: the client card writes a new legal entity; the groups register
    ' counts it in «Все Клиенты Банка» at once.
    <Fact>
    Public Sub ClientCard_AddsAClient()
        Dim texts As List(Of String) = Nothing
        Dim inn = "77" & New Random().Next(10000000, 99999999)
        Dim counts As New List(Of Integer)
        Dim main = MainWindow()
        Try
            ShowMain(main)
            Run(main, "mnuGroups_Click")
            Dim groups = DirectCast(main.GetMDIForm(MDI.MDIForm.Groups), MDI.IMDI)
            Dim all = Sub() counts.Add(CInt(groups.Table.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("GROUP_ID").Value) = -1).Cells("RESIDENTS_COUNT").Value))
            all()
            Run(main, "mnuResidents_Click")
            Using answers = New ModalAnswers With {.Yes = True}
                answers.Answer(Of FrmRESIDENT)(
                    Sub(f)
                        f.cmbTYPE.SelectedValue = "U"
                        Run(f, "cmbTYPE_SelectionChangeCommitted")
                        f.cmbPR_REZ.SelectedValue = "R"
                        Run(f, "cmbPR_REZ_SelectionChangeCommitted")
                        f.tbNAMER.Text = "ООО «Новый клиент»"
                        f.tbINN.Text = inn
                        f.buttonSave.PerformClick()
                    End Sub)
                DirectCast(main.GetMDIForm(MDI.MDIForm.Residents), MDI.IMDI).Add()
                texts = answers.Texts
            End Using
            all()
        Finally
            CloseMainWindow()
        End Try
        Assert.Equal(counts(0) + 1, counts(1))
        Dim found = Rows(db.ConnectionString(), "RESIDENTS_SELECT").Rows.Cast(Of DataRow).Where(Function(r) r("INN").ToString() = inn).ToList()
        Assert.True(found.Count = 1, String.Join(" | ", texts))
        Dim saved = found(0)
        Assert.Equal("ООО «Новый клиент»", saved("NAMER"))
        Assert.Equal("U", saved("TYPE"))
        Assert.Equal("R", saved("PR_REZ"))
    End Sub

    ' 3.5 Карточка Клиента: «Перенести данные в принятые на учет УК» copies the client's requisites (the INN changed in
    ' the card and saved) into its UK on register; a UK taken off the register (FrmUK_Close) keeps its own.
    <Fact>
    Public Sub ClientCard_CopiesRequisitesIntoOpenUK()
        Dim inn = "79" & New Random().Next(10000000, 99999999)
        Using jobs As New DocumentJobs(db)
            Dim onRegister = jobs.RegisterUK()
            Dim closed = jobs.RegisterUK()
            Dim uks = jobs.Open(Of FrmMDI_UK)(MDI.MDIForm.UK)
            uks.Table.CurrentCell = uks.Table.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("PS_ID").Value) = closed).Cells("PS_ID")
            jobs.Driving(Of FrmUK_Close)(Sub() uks.Deregistration(),
                Sub(f)
                    f.cmbO_CLOSE.SelectedIndex = f.cmbO_CLOSE.FindStringExact("6.1.2")
                    f.tbD_CLOSE.Text = Common.gBaseDate.ToString("dd.MM.yyyy")
                    Jobs06_UkMoreTests.OnCard(f, Sub() Run(f, "btnUK_Close_Click", f, EventArgs.Empty))
                End Sub)
            Assert.False(IsDBNull(Rows(db.ConnectionString(), "PS_SELECT_BY_ID", "@PS_ID", closed).Rows(0)("D_CLOSE")), String.Join(" | ", jobs.Messages))
            Dim register = jobs.Open(Of FrmMDI_RESIDENTS)(MDI.MDIForm.Residents)
            Dim texts As List(Of String)
            Using answers = New ModalAnswers With {.Yes = True}
                answers.Answer(Of FrmRESIDENT)(Sub(f)
                                                   f.cmbPR_REZ.SelectedValue = "R"
                                                   Run(f, "cmbPR_REZ_SelectionChangeCommitted")
                                                   f.tbINN.Text = inn
                                                   f.buttonSave.PerformClick()
                                                   f.buttonToOpenUK.PerformClick()
                                               End Sub)
                register.Edit()
                texts = answers.Texts
            End Using
            Assert.Contains(texts, Function(t) t.Contains("Обновлено Учтенных контрактов (договоров): 1."))
            Assert.Equal(inn, Rows(db.ConnectionString(), "PS_SELECT_BY_ID", "@PS_ID", onRegister).Rows(0)("INN"))
            Assert.Equal("7700000001", Rows(db.ConnectionString(), "PS_SELECT_BY_ID", "@PS_ID", closed).Rows(0)("INN"))
        End Using
    End Sub

    ' 3.4 «Удалить» (toolbar) and «Удалить досье» (context menu) remove a client after the user's «Да».
    <Fact>
    Public Sub DeleteClient_AndDossier()
        Dim first = Client("ООО «Удалить»")
        Dim second = Client("ООО «Удалить досье»")
        Dim main = MainWindow()
        Try
            Dim register = ClientsOn(main, first)
            Using answers As New ModalAnswers With {.Yes = True}
                Toolbar(main, main.btnDelete)
            End Using
            register.GridResidents.SetCurrentRow(New PrimaryKey From {{"RESIDENT_ID", second}})
            Using answers As New ModalAnswers With {.Yes = True}
                Run(register, "DocumentsContextMenu_ItemClicked", register.DocumentsContextMenu, New ToolStripItemClickedEventArgs(register.menuDeleteAll))
            End Using
            Assert.DoesNotContain(register.GridResidents.Rows.Cast(Of DataGridViewRow), Function(r) {first, second}.Contains(CInt(r.Cells("RESIDENT_ID").Value)))
        Finally
            CloseMainWindow()
        End Try
        Dim left = Rows(db.ConnectionString(), "RESIDENTS_SELECT").Rows.Cast(Of DataRow).Select(Function(r) CInt(r("RESIDENT_ID"))).ToList()
        Assert.DoesNotContain(first, left)
        Assert.DoesNotContain(second, left)
    End Sub

    ' 3.4 «Удалить» of a client that still has a contract (entered in its card) is refused with the program's message; the
    ' client stays.
    <Fact>
    Public Sub DeleteClient_WithAContractIsRefused()
        Using jobs As New DocumentJobs(db)
            jobs.AddContract("К-Удал")
            Dim register = jobs.Open(Of FrmMDI_RESIDENTS)(MDI.MDIForm.Residents)
            register.GridResidents.SetCurrentRow(New PrimaryKey From {{"RESIDENT_ID", jobs.ResidentID}})
            jobs.Answering(Sub() register.Delete(), DialogResult.Yes, DialogResult.OK)
            Assert.Contains(jobs.Messages, Function(t) t.Contains("Cуществуют записи о контрактах (договорах), оформленных на данного Клиента"))
            Assert.Contains(jobs.ResidentID, Rows(db.ConnectionString(), "RESIDENTS_SELECT").Rows.Cast(Of DataRow).Select(Function(r) CInt(r("RESIDENT_ID"))))
        End Using
    End Sub

    ' 3.4 «Удалить» of a client with an account takes the account with it; the next client typed in the card gets a new
    ' id, and no account is listed for it.
    <Fact>
    Public Sub DeleteClient_TheNextClientGetsANewIdAndNoAccount()
        Using jobs As New DocumentJobs(db)
            Dim register = jobs.Open(Of FrmMDI_RESIDENTS)(MDI.MDIForm.Residents)
            register.GridResidents.SetCurrentRow(New PrimaryKey From {{"RESIDENT_ID", jobs.ResidentID}})
            jobs.Answering(Sub() register.Delete(), DialogResult.Yes, DialogResult.OK)
            Using answers = New ModalAnswers With {.Yes = True}
                answers.Answer(Of FrmRESIDENT)(
                    Sub(f)
                        f.cmbTYPE.SelectedValue = "U"
                        Run(f, "cmbTYPE_SelectionChangeCommitted")
                        f.cmbPR_REZ.SelectedValue = "R"
                        Run(f, "cmbPR_REZ_SelectionChangeCommitted")
                        f.tbNAMER.Text = "ООО «Зета»"
                        f.tbINN.Text = "77" & New Random().Next(10000000, 99999999)
                        f.buttonSave.PerformClick()
                    End Sub)
                register.Add()
            End Using
            Assert.True(MDI.CurrentID.RESIDENT_ID > jobs.ResidentID, String.Join(" | ", jobs.Messages))
            Assert.Equal(0, jobs.Open(Of FrmMDI_SCHET)(MDI.MDIForm.Scheta).Table.Rows.Count)
            Assert.Empty(jobs.Rows("SCHET_SELECT", "@RESIDENT_ID", jobs.ResidentID).Rows)
        End Using
    End Sub

    ' 4.3 «Авторизовать» on the actions toolbar authorises the current payment.
    <Fact>
    Public Sub Authorise_FromTheToolbar()
        Dim main = MainWindow()
        Dim opl As Integer
        Try
            Dim id = Client("ООО «Авторизация»")
            ClientsOn(main, id)
            opl = Insert(db.ConnectionString(), "OPLATA_INSERT", "@OPL_ID", "@RESIDENT_ID", id, "@NPP", 1, "@D_REFER", New Date(2024, 3, 1),
                         "@DIRECTION", "1", "@KODOP", "10100", "@VALP", "840", "@SUMP", 100D, "@VALK", "840", "@SUMK", 100D)
            Run(main, "mnuOplata_Click")
            Dim register = DirectCast(main.GetMDIForm(MDI.MDIForm.Oplata), FrmMDI_OPLATA)
            register.Table.SetCurrentRow(New PrimaryKey From {{"OPL_ID", opl}})
            MDI.SelectDocument(MDI.MDIForm.Oplata)
            Using answers As New ModalAnswers()
                Toolbar(main, main.btnAuthorization)
            End Using
        Finally
            CloseMainWindow()
        End Try
        Dim row = Rows(db.ConnectionString(), "OPLATA_SEL_BY_ID", "@OPL_ID", opl).Rows(0)
        Assert.False(IsDBNull(row("D_AUTHORISE")))
    End Sub

    ' 4.8 Контракт: «Изменить пользовательскую настройку» of the payments list: a column moved to the hidden ones is
    ' hidden in the user layout the list then shows; «По умолчанию» in the same dialog brings the default back.
    <Fact>
    Public Sub GridLayout_HidesAColumnInTheUserLayout()
        ReadBCCASSET()
        Using jobs As New DocumentJobs(db)
            jobs.AddContract("К-48")
            Dim register = jobs.Open(Of FrmMDI_DOGOVOR)(MDI.MDIForm.Dogovor)
            Dim hidden As String = Nothing, widthAfter As Integer = -1, restored As Integer = -1
            Using answers = New ModalAnswers().
                Answer(Of FrmDOGOVOR_Contract)(Sub(f) Run(f, "MnuTunGrid_ModOplata_Click")).
                Answer(Of FrmTSGridsTuning)(
                    Sub(f)
                        f.LstBVisible.SelectedIndex = 0
                        hidden = CStr(f.CBVisible.Items(0))
                        f.btnLeft.PerformClick()
                        f.btnSave.PerformClick()
                        widthAfter = gGridFrmDOGOVOR_OPLATA.Single(Function(g) g.MappingName = hidden).Width_User
                        f.btnDefault.PerformClick()
                        restored = gGridFrmDOGOVOR_OPLATA.Single(Function(g) g.MappingName = hidden).Width_User
                    End Sub)
                register.Edit()
            End Using
            Assert.NotNull(hidden)
            Assert.Equal(0, widthAfter)
            Assert.True(restored > 0)
        End Using
    End Sub

    ' 4.8 The same dialog for the 0409665 fixation journal: «Применить» keeps a hidden column hidden in the user layout,
    ' «По умолчанию» brings the default back.
    <Fact>
    Public Sub GridLayout_ForThe665FixationJournal()
        ReadBCCASSET()
        Dim hidden As String = Nothing, widthAfter As Integer = -1, restored As Integer = -1
        Using answers = New ModalAnswers().
            Answer(Of FrmTSGridsTuning)(
                Sub(f)
                    f.LstBVisible.SelectedIndex = 0
                    hidden = CStr(f.CBVisible.Items(0))
                    f.btnLeft.PerformClick()
                    f.btnSave.PerformClick()
                    widthAfter = gGridF665_FIX.Single(Function(g) g.MappingName = hidden).Width_User
                    f.btnDefault.PerformClick()
                    restored = gGridF665_FIX.Single(Function(g) g.MappingName = hidden).Width_User
                End Sub)
            Dim frm As New FrmTSGridsTuning()
            frm.Tag = "Frm665CalcAmountPrevMonth"
            frm.ShowDialog()
            Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("Ошибка"))
        End Using
        Assert.NotNull(hidden)
        Assert.Equal(0, widthAfter)
        Assert.True(restored > 0)
    End Sub

    ' 4.5 Context menu of a list: «Копировать «…»» offered over a cell puts that cell's value on the clipboard.
    <Fact>
    Public Sub CopyValue_PutsTheCellOnTheClipboard()
        Dim fio = "Петров Пётр " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim id = Insert(db.ConnectionString(), "UPOLNOMB_INSERT", "@UPOLNOMB_ID", "@FIO", fio, "@DOL", "Кассир")
        Dim main = MainWindow()
        Try
            ShowMain(main)
            Run(main, "mnuUpolnomB_Click")
            Dim register = DirectCast(main.GetMDIForm(MDI.MDIForm.UpolnomB), FrmMDI_UPOLNOM_B)
            Dim grid = register.GridUpolnomB
            grid.SetCurrentRow(New PrimaryKey From {{"UPOLNOMB_ID", id}})
            grid.CurrentCell = grid.CurrentRow.Cells("FIO")
            Dim cell = grid.GetCellDisplayRectangle(grid.CurrentCell.ColumnIndex, grid.CurrentCell.RowIndex, False)
            register.DocumentsContextMenu.Show(grid, New Point(cell.X + cell.Width \ 2, cell.Y + cell.Height \ 2))
            Assert.True(register.menuCopyValue.Visible)
            Assert.Equal("Копировать «" & fio & "»", register.menuCopyValue.Text)
            Run(register, "DocumentsContextMenu_ItemClicked", register.DocumentsContextMenu, New ToolStripItemClickedEventArgs(register.menuCopyValue))
            Assert.Equal(fio, Clipboard.GetText())
        Finally
            CloseMainWindow()
        End Try
    End Sub

    ' 4.7 «Фильтр» on the actions toolbar drops down the register's own filter menu; a filter chosen there
    ' reloads the register under its name.
    <Fact>
    Public Sub Filter_TheRegistersMenuRetitlesIt()
        Dim main = MainWindow()
        Try
            ShowMain(main)
            Run(main, "mnuUpolnomB_Click")
            Dim register = DirectCast(main.GetMDIForm(MDI.MDIForm.UpolnomB), FrmMDI_UPOLNOM_B)
            Assert.Same(register.FilterMenu, main.btnFilter.DropDown)
            Run(register, "DocumentsContextMenuFilter_ItemClicked", register.FilterMenu, New ToolStripItemClickedEventArgs(register.menuFilterBlock))
            Assert.Equal("Уполномоченные лица Банка - заблокированные", register.Text)
        Finally
            FrmMDI_UPOLNOM_B.Filter = FrmMDI_UPOLNOM_B.FilterUpolnomB.All
            CloseMainWindow()
        End Try
    End Sub

End Class

' Group 10 of notes/jobs.md: electronic copies of documents (Документы → Электронные копии документов) and the
' journal of incoming and outgoing documents, through the main window's own menu handlers.
Imports System.IO
Imports BCCAS.Data

''' <summary>
''' The "Database" collection shares one DatabaseFixture across its test classes, and xUnit runs the
''' tests of one collection one after another, so these window tests never overlap on the shared
''' database or main window.
''' </summary>
<Collection("Database")>
Public Class Jobs10_ECopiesTests
    Private ReadOnly db As DatabaseFixture

    ''' <summary>
    ''' xUnit passes in the collection's fixture; only its connection string is used, both to seed
    ''' clients and to read back what the windows stored.
    ''' </summary>
    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>The main window shown with the clients' register on a new client, then the e-copies window opened.</summary>
    Private Function CopiesOf(main As FrmMainNew, client As Integer) As FrmMDI_GRAFIC_FILES
        ShowMain(main)
        Run(main, "mnuResidents_Click")
        ' The e-copies window takes its client from the register's current row, so the register is
        ' opened and refreshed onto the client first; the assert below stops the test if the
        ' selection landed elsewhere.
        FrmMDI_RESIDENTS.RefreshResidents(RowSelect.Down, client)
        MDI.SelectDocument(MDI.MDIForm.Residents)
        Assert.Equal(client, MDI.CurrentID.RESIDENT_ID)
        ' The menu must run after the selection above, and the window it opened is then fetched
        ' from the main window by its MDI kind rather than created here.
        Run(main, "mnuGraficFiles_Click")
        Return DirectCast(main.GetMDIForm(MDI.MDIForm.GraficFiles), FrmMDI_GRAFIC_FILES)
    End Function

    Private Function Client(name As String) As Integer
        ' A client of TYPE "U" with the same name in NAMER and NAMER_FOR_LIST; the id Insert
        ' returns through @RESIDENT_ID is the key every later lookup uses.
        Return Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@TYPE", "U", "@NAMER", name, "@NAMER_FOR_LIST", name)
    End Function

    ''' <summary>A file added from the card of the register («Добавить»), stored in the database; its new FILES_ID.</summary>
    Private Shared Function Attached(register As FrmMDI_GRAFIC_FILES, fileName As String, content As Byte()) As Integer
        ' The ids listed before the add are kept so the new copy is found as the difference;
        ' Single at the end fails if the add produced no row or more than one.
        Dim before = Listed(register)
        ' Each call writes into its own GUID-named folder, so callers may pass the same file name
        ' twice without collisions.
        Dim file = Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "copy_" & Guid.NewGuid().ToString("N"))).FullName, fileName)
        IO.File.WriteAllBytes(file, content)
        ' When register.Add shows the card, this handler fills it to store the file itself in the
        ' database and presses save.
        Using answers = New ModalAnswers().Answer(Of FrmGRAFIC_FILESD_NEW)(
            Sub(f)
                f.rbSaveFile.Checked = True
                f.tbPATH.Text = file
                f.cmbEXTENSION.Text = "TXT"
                f.cmbNAME_DOC.Text = "Устав"
                f.buttonSave.PerformClick()
            End Sub)
            register.Add()
        End Using
        ' The folder is removed right after the add, so anything read later must come from the
        ' database, not from disk.
        Directory.Delete(Path.GetDirectoryName(file), True)
        Return Listed(register).Except(before).Single()
    End Function

    Private Shared Function Listed(register As FrmMDI_GRAFIC_FILES) As List(Of Integer)
        ' Ids are read from the FILES_ID cell of every grid row, in grid order.
        Return register.Table.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("FILES_ID").Value)).ToList()
    End Function

    ' 10.1 Документы → Электронные копии документов lists the copies of the client current in the clients' register.
    <Fact>
    Public Sub Browse_ListsTheCopiesOfTheCurrentClient()
        Dim mine = Client("ООО «Копии»")
        Dim other = Client("ООО «Чужие копии»")
        Dim main = MainWindow()
        Try
            ' The other client's copy is attached first; the exact match below then shows the list
            ' is filtered to the current client, not merely containing its copy.
            Attached(CopiesOf(main, other), "чужой.txt", {4})
            Dim register = CopiesOf(main, mine)
            Dim copy = Attached(register, "устав.txt", {1, 2, 3})
            Assert.Equal({copy}, Listed(register).ToArray())
        Finally
            ' Closing in Finally keeps a failed assert from leaving the main window open for the
            ' next test of the collection.
            CloseMainWindow()
        End Try
    End Sub

    ' 10.2 «Добавить»: a file chosen in the card is stored in the database with the client's card.
    <Fact>
    Public Sub Attach_StoresTheFileInTheDatabase()
        Dim mine = Client("ООО «Скан»")
        Dim file = Path.Combine(Path.GetTempPath(), "скан_" & Guid.NewGuid().ToString("N") & ".txt")
        ' WriteAllText writes UTF-8 without a byte-order mark, which is why the stored bytes are
        ' compared with UTF8.GetBytes of the same text.
        IO.File.WriteAllText(file, "договор поставки")
        Dim main = MainWindow()
        Try
            Dim register = CopiesOf(main, mine)
            Using answers = New ModalAnswers().Answer(Of FrmGRAFIC_FILESD_NEW)(
                Sub(f)
                    f.rbSaveFile.Checked = True
                    f.tbPATH.Text = file
                    f.cmbEXTENSION.Text = "TXT"
                    f.cmbNAME_DOC.Text = "Договор"
                    f.buttonSave.PerformClick()
                End Sub)
                register.Add()
                ' answers.Texts collects the text of the message boxes shown, so the confirmation
                ' is checked while the answers are still in place.
                Assert.Contains(answers.Texts, Function(t) t.Contains("Файл документа добавлен в базу данных."))
            End Using
            Assert.Single(Listed(register))
        Finally
            CloseMainWindow()
            IO.File.Delete(file)
        End Try
        ' The per-client selection must hold exactly one copy; its FILES_ID then fetches the full
        ' record, including the file bytes in PIC.
        Dim saved = Rows(db.ConnectionString(), "GRAFIC_FILES_SELECT_181I", "@RESIDENT_ID", mine).Rows.Cast(Of DataRow).Single()
        Dim stored = Rows(db.ConnectionString(), "GRAFIC_FILES_SELECT_BY_ID", "@RESIDENT_ID", mine, "@FILES_ID", saved("FILES_ID")).Rows(0)
        Assert.Equal("RESIDENTS", stored("TYPE_DOC"))
        Assert.Equal(Path.GetFileName(file), stored("NAME_FILE"))
        Assert.Equal(Text.Encoding.UTF8.GetBytes("договор поставки"), DirectCast(stored("PIC"), Byte()))
    End Sub

    ' 10.2 «Изменить»: a copy stored in the database, added from the card, is opened again and its kind of document
    ' changed; the stored file stays.
    <Fact>
    Public Sub Edit_KeepsTheStoredFile()
        Dim mine = Client("ООО «Правка копии»")
        Dim file = Path.Combine(Path.GetTempPath(), "копия_" & Guid.NewGuid().ToString("N") & ".txt")
        IO.File.WriteAllText(file, "акт сверки")
        ' Counts the card's openings: the first, from Add, fills a new copy; the second, from
        ' Edit, only changes the kind of document.
        Dim opened = 0
        Dim main = MainWindow()
        Try
            Dim register = CopiesOf(main, mine)
            Using answers = New ModalAnswers().Answer(Of FrmGRAFIC_FILESD_NEW)(
                Sub(f)
                    opened += 1
                    If opened = 1 Then
                        f.rbSaveFile.Checked = True
                        f.tbPATH.Text = file
                        f.cmbEXTENSION.Text = "TXT"
                        f.cmbNAME_DOC.Text = "Договор"
                    Else
                        f.cmbNAME_DOC.Text = "Акт"
                    End If
                    f.buttonSave.PerformClick()
                End Sub)
                register.Add()
                ' The source file is deleted before Edit, so the unchanged bytes asserted at the
                ' end can only come from the database.
                IO.File.Delete(file)
                register.Edit()
                Assert.Contains(answers.Texts, Function(t) t.Contains("Изменения внесены в базу данных."))
            End Using
        Finally
            CloseMainWindow()
        End Try
        Dim saved = Rows(db.ConnectionString(), "GRAFIC_FILES_SELECT_181I", "@RESIDENT_ID", mine).Rows.Cast(Of DataRow).Single()
        Dim stored = Rows(db.ConnectionString(), "GRAFIC_FILES_SELECT_BY_ID", "@RESIDENT_ID", mine, "@FILES_ID", saved("FILES_ID")).Rows(0)
        Assert.Equal("Акт", stored("NAME_DOC"))
        Assert.Equal(Text.Encoding.UTF8.GetBytes("акт сверки"), DirectCast(stored("PIC"), Byte()))
    End Sub

    ' 10.3 «Просмотр»: a copy added to the database is written to the temporary folder and handed to the viewer.
    <Fact>
    Public Sub View_WritesTheStoredFileForTheViewer()
        Dim mine = Client("ООО «Просмотр»")
        ' The GUID makes the file name unique, so the search below finds exactly the file View
        ' wrote.
        Dim name = "выписка_" & Guid.NewGuid().ToString("N") & ".txt"
        Dim main = MainWindow()
        Try
            Dim register = CopiesOf(main, mine)
            Attached(register, name, Text.Encoding.UTF8.GetBytes("выписка"))
            Using answers As New ModalAnswers()
                register.View()
            End Using
        Finally
            CloseMainWindow()
        End Try
        ' Searches every subfolder of the temporary folder named by ApplicationInfo.Code; Single
        ' fails if the file was not written or was written twice.
        Dim written = Directory.GetFiles(Path.Combine(Path.GetTempPath(), BCCAS.Application.ApplicationInfo.Code), name, SearchOption.AllDirectories).Single()
        Assert.Equal("выписка", IO.File.ReadAllText(written))
    End Sub

    ' 10.4 «Удалить» after the user's «Да» removes the copy from the database and the list.
    <Fact>
    Public Sub Delete_RemovesTheCopy()
        Dim mine = Client("ООО «Удаление копии»")
        Dim copy As Integer
        Dim main = MainWindow()
        Try
            Dim register = CopiesOf(main, mine)
            copy = Attached(register, "лишний.txt", {9})
            Assert.Equal({copy}, Listed(register).ToArray())
            ' Yes = True answers the delete confirmation with «Да».
            Using answers As New ModalAnswers With {.Yes = True}
                register.Delete()
            End Using
            Assert.Empty(Listed(register))
        Finally
            CloseMainWindow()
        End Try
        ' The database is checked by id as well, since an empty grid alone does not show the row
        ' was removed.
        Assert.Empty(Rows(db.ConnectionString(), "GRAFIC_FILES_SELECT_BY_ID", "@RESIDENT_ID", mine, "@FILES_ID", copy).Rows)
    End Sub

    ' 10.5 Документы → Журнал регистрации входящих и исходящих документов: «Добавить» registers an incoming letter,
    ' its kind chosen from the list of document kinds; opened again by «Изменить», the card shows it incoming.
    <Fact>
    Public Sub InOutJournal_AddsAnEntry()
        ' Six characters of a GUID make the number, and so the client name, unique, letting later
        ' lookups pick these rows out from those of earlier runs.
        Dim number = "ВХ-" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim client = "ООО «Корреспондент " & number & "»"
        SavedClient(db.ConnectionString(), client)
        Dim listed As List(Of String) = Nothing, listedClient As String = Nothing
        ' direction starts at -1, so if the card is never opened a second time the assert on 0
        ' fails.
        Dim opened = 0, direction = -1
        Dim main = MainWindow()
        Try
            Using answers = New ModalAnswers().
                Answer(Of FrmLOG_IN_OUT)(
                    Sub(f)
                        ' In the journal window, Add shows the card (first opening, filled below),
                        ' the grid is then read, and Edit shows the card again (second opening).
                        f.btnAdd.PerformClick()
                        listed = f.gridLOG.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("NUMBER_LOG").Value)).ToList()
                        listedClient = f.gridLOG.Rows.Cast(Of DataGridViewRow).Where(Function(r) CStr(r.Cells("NUMBER_LOG").Value) = number).Select(Function(r) r.Cells("NAMER").Value.ToString()).FirstOrDefault()
                        f.btnEdit.PerformClick()
                    End Sub).
                Answer(Of FrmLOG_IN_OUTD)(
                    Sub(f)
                        opened += 1
                        ' On the second opening the card is only read and no button is pressed, so
                        ' nothing is changed.
                        If opened = 2 Then direction = f.cmbDIRECTION_LOG.SelectedIndex : Return
                        f.cmbDIRECTION_LOG.SelectedIndex = 0
                        ' FindString matches by prefix; the unique number in the name keeps it
                        ' from landing on another client.
                        f.cmbResidents.SelectedIndex = f.cmbResidents.FindString(client)
                        f.tbNUMBER_LOG.Text = number
                        ' FindStringExact selects exactly the kind «Письмо» from the list of
                        ' document kinds.
                        f.cmbNAME_DOC.SelectedIndex = f.cmbNAME_DOC.FindStringExact("Письмо")
                        f.tbPRIM.Text = "запрос документов"
                        f.BtnAdd.PerformClick()
                    End Sub)
                ' Opening the journal from the menu is what triggers both handlers above.
                Run(main, "mnuLogInOut_Click")
                Assert.Contains(answers.Texts, Function(t) t.Contains("Запись добавлена."))
                Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("пуст"))
            End Using
        Finally
            CloseMainWindow()
        End Try
        Assert.Contains(number, listed)
        Assert.Equal(client, listedClient) ' the client's name joined (NAMER)
        Assert.Equal(0, direction)
        Dim saved = Rows(db.ConnectionString(), "LOG_IN_OUT_SELECT").Rows.Cast(Of DataRow).Single(Function(r) r("NUMBER_LOG").ToString() = number)
        ' Index 0 in the card's direction list is stored as «Входящий», which the assert on
        ' direction also confirms in the reopened card.
        Assert.Equal("Входящий", saved("DIRECTION_LOG").ToString())
        Assert.Equal("Письмо", saved("NAME_DOC"))
        Assert.Equal("запрос документов", saved("PRIM"))
    End Sub

End Class

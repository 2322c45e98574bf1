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
            Dim later = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «После F5»", "@NAMER_FOR_LIST", "ООО «После F5»")
            Press(main, Keys.F5)
            Assert.Contains(register.GridResidents.Rows.Cast(Of DataGridViewRow), Function(r) CInt(r.Cells("RESIDENT_ID").Value) = later)
        Finally
            CloseMainWindow()
        End Try
    End Sub

    ' Insert (add) and «=» (edit) open the officer's card, Delete asks before deleting; Ctrl+O shows the contract's
    ' report. (Ctrl+P takes the same path to the printer, whose outcome depends on the machine's printers.)
    <Fact>
    Public Sub ShortcutKeys_RunTheToolbarActions()
        Dim officer = Insert(db.ConnectionString(), "UPOLNOMB_INSERT", "@UPOLNOMB_ID", "@FIO", "Клавиши Тест", "@DOL", "Кассир")
        Dim client = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «Клавиши»", "@NAMER_FOR_LIST", "ООО «Клавиши»", "@TYPE", "U")
        Dim contract = Insert(db.ConnectionString(), "DOGOVOR_INSERT", "@DOG_ID", "@RESIDENT_ID", client, "@DOG_NPP", 1, "@LAST_DOG_NPP", 1, "@IS_CONTRACT", 1,
                              "@VID_KONTR", "1", "@N_KONTR", "К-F", "@D_KONTR", New Date(2024, 1, 10), "@KVALK", "840", "@SUMK", 1000D)
        Dim cards As New List(Of String)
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
            Run(main, "mnuDogovor_Click")
            Dim contracts = DirectCast(main.GetMDIForm(MDI.MDIForm.Dogovor), FrmMDI_DOGOVOR)
            contracts.Table.SetCurrentRow(New PrimaryKey From {{"DOG_ID", contract}})
            MDI.SelectDocument(MDI.MDIForm.Dogovor)
            Using answers As New ModalAnswers()
                Press(main, Keys.Control Or Keys.O)
                Assert.Contains(Application.OpenForms.OfType(Of FrmReportViewer), Function(f) f.Text = "Основная информация по Контракту")
            End Using
        Finally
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

End Class

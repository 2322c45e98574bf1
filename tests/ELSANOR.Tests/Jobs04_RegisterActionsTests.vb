' Group 4 of notes/jobs.md: the actions every register window shares (documents toolbar, actions toolbar,
' context menu), driven on the bank's authorised persons register through the main window's own handlers.
Imports BCCAS.Data

<Collection("Database")>
Public Class Jobs04_RegisterActionsTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    Private Function Officer(name As String) As Integer
        Return Insert(db.ConnectionString(), "UPOLNOMB_INSERT", "@UPOLNOMB_ID", "@FIO", name, "@DOL", "Кассир")
    End Function

    ''' <summary>The main window shown, with the officers' register open and active on that officer.</summary>
    Private Shared Function OfficersOn(main As FrmMainNew, id As Integer) As FrmMDI_UPOLNOM_B
        ShowMain(main)
        Run(main, "mnuUpolnomB_Click")
        Dim register = DirectCast(main.GetMDIForm(MDI.MDIForm.UpolnomB), FrmMDI_UPOLNOM_B)
        register.Activate()
        register.GridUpolnomB.SetCurrentRow(New PrimaryKey From {{"UPOLNOMB_ID", id}})
        MDI.SelectDocument(MDI.MDIForm.UpolnomB)
        Return register
    End Function

    Private Shared Sub Toolbar(main As FrmMainNew, button As ToolStripItem)
        Run(main, "toolActions_ItemClicked", main.toolActions, New ToolStripItemClickedEventArgs(button))
    End Sub

    Private Function Stored(id As Integer) As DataRow
        Return Rows(db.ConnectionString(), "UPOLNOMB_SELECT_181").Rows.Cast(Of DataRow).Single(Function(r) CInt(r("UPOLNOMB_ID")) = id)
    End Function

    ' 4.1 The documents toolbar opens a register window, and only one per register.
    <Fact>
    Public Sub OpenRegister_OneWindowPerRegister()
        Dim main = MainWindow()
        Try
            ShowMain(main)
            Run(main, "toolDocuments_ItemClicked", main.toolDocuments, New ToolStripItemClickedEventArgs(main.btnSchet))
            Run(main, "toolDocuments_ItemClicked", main.toolDocuments, New ToolStripItemClickedEventArgs(main.btnSchet))
            Assert.Single(main.MdiChildren.OfType(Of FrmMDI_SCHET))
            Assert.Same(main.GetMDIForm(MDI.MDIForm.Scheta), main.ActiveMdiChild)
        Finally
            CloseMainWindow()
        End Try
    End Sub

    ' 4.2 «Закрыть/открыть для редактирования» on the current row: closes, then opens again.
    <Fact>
    Public Sub LockUnlock_TogglesTheRecord()
        Dim id = Officer("Лок Тест")
        Dim main = MainWindow()
        Try
            Dim register = OfficersOn(main, id)
            Toolbar(main, main.btnCloseOpen)
            Assert.Equal("*", Stored(id)("PR_CLOSE").ToString())
            register.GridUpolnomB.SetCurrentRow(New PrimaryKey From {{"UPOLNOMB_ID", id}})
            Toolbar(main, main.btnCloseOpen)
            Assert.True(IsDBNull(Stored(id)("PR_CLOSE")))
        Finally
            CloseMainWindow()
        End Try
    End Sub

    ' 4.4 «Журнал событий» opens the event log of the current record: a change made through the window is in it,
    ' with the user who made it; «Обновить» reads it again and leaves the log open.
    <Fact>
    Public Sub EventLog_OpensForTheCurrentRecord()
        Dim id = Officer("Журнал Тест")
        Dim main = MainWindow()
        Dim shown As FrmLOG = Nothing
        Dim events As New List(Of String)
        Dim afterRefresh As DialogResult = DialogResult.Abort
        Try
            Dim register = OfficersOn(main, id)
            Assert.Equal(id, MDI.CurrentID.UPOLNOMB_ID)
            Toolbar(main, main.btnCloseOpen)
            register.GridUpolnomB.SetCurrentRow(New PrimaryKey From {{"UPOLNOMB_ID", id}})
            MDI.SelectDocument(MDI.MDIForm.UpolnomB)
            Using answers = New ModalAnswers().Answer(Of FrmLOG)(
                Sub(f)
                    shown = f
                    For Each r In f.gridLOG.Rows.Cast(Of DataGridViewRow)
                        Dim v = DirectCast(r.DataBoundItem, DataRowView).Row
                        If Not IsDBNull(v("LOGIN")) Then events.Add(CStr(v("EVENT_NAME")))
                    Next
                    f.btnRefresh.PerformClick()
                    afterRefresh = f.DialogResult
                End Sub)
                Run(register, "DocumentsContextMenu_ItemClicked", register.DocumentsContextMenu, New ToolStripItemClickedEventArgs(register.menuLog))
            End Using
        Finally
            CloseMainWindow()
        End Try
        Assert.NotNull(shown)
        Assert.Single(events)
        Assert.Equal(DialogResult.None, afterRefresh)
    End Sub

    ' 4.6 «Обновить информацию» reloads the registers: a client written meanwhile appears in the clients list.
    <Fact>
    Public Sub Refresh_ShowsRowsWrittenMeanwhile()
        Dim main = MainWindow()
        Try
            ShowMain(main)
            Run(main, "mnuResidents_Click")
            Dim register = DirectCast(main.GetMDIForm(MDI.MDIForm.Residents), FrmMDI_RESIDENTS)
            Dim later = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «Позже»", "@NAMER_FOR_LIST", "ООО «Позже»")
            Assert.DoesNotContain(register.GridResidents.Rows.Cast(Of DataGridViewRow), Function(r) CInt(r.Cells("RESIDENT_ID").Value) = later)
            Toolbar(main, main.btnRefresh)
            Assert.Contains(register.GridResidents.Rows.Cast(Of DataGridViewRow), Function(r) CInt(r.Cells("RESIDENT_ID").Value) = later)
        Finally
            CloseMainWindow()
        End Try
    End Sub

End Class

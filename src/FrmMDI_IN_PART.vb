' Shows the foreign counterparties of the current resident client in a grid and implements
' MDI.IMDI, so the main MDI form can run add, edit, delete and open/close commands on the selected
' row. The shared RefreshInPart loads the list through dbo.IN_PART_SELECT and feeds both this
' form's grid and the counterparty combo box on FrmMDI_IN_PART_BANKS, keeping their selections in
' step. Single-row and bulk delete and lock operations share private Shared functions that call
' stored procedures and turn return codes into user messages. The bulk versions walk the chosen
' rows with an abort/retry/ignore prompt and a progress bar. After any change the form reports
' back through MDI.EditDocument or MDI.DeleteDocument.
Imports BCCAS
Imports System.ComponentModel

Public Class FrmMDI_IN_PART
    Implements MDI.IMDI

    ''' <summary>
    ''' Lets RefreshInPart find this form through IsMdiFormOpen and GetMDIForm with
    ''' MDI.MDIForm.InPart.
    ''' </summary>
    Public ReadOnly Property MDIType As MDI.MDIForm Implements MDI.IMDI.MDIType
        Get
            Return MDI.MDIForm.InPart
        End Get
    End Property

    ''' <summary>
    ''' Returns the same grid that Edit and Delete use directly as GridInPart, so Table and
    ''' GridInPart are interchangeable inside this form.
    ''' </summary>
    Public ReadOnly Property Table As Data.GridView Implements MDI.IMDI.Table
        Get
            Return GridInPart
        End Get
    End Property

    ''' <summary>
    ''' The form supplies no filter menu, so callers receive Nothing.
    ''' </summary>
    Public ReadOnly Property FilterMenu As ContextMenuStrip Implements MDI.IMDI.FilterMenu
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Refreshes whichever of the two counterparty views is open and returns at once if neither is.
    ''' The type argument picks how the new current row is chosen, and partnerID names a row to
    ''' select. When noRefresh is set together with a partnerID, only the selection moves and no
    ''' query runs.
    ''' </summary>
    Public Shared Sub RefreshInPart(type As Data.RowSelect, Optional partnerID As Integer? = Nothing, Optional noRefresh As Boolean = False)
        If VK.FFrmMain.IsMdiFormOpen(MDI.MDIForm.InPart) = False And VK.FFrmMain.IsMdiFormOpen(MDI.MDIForm.InPartBanks) = False Then Exit Sub

        Dim exTable As Data.GridView = Nothing
        Dim cmb As ComboBox = Nothing
        ' Captured before any rebinding, so the combo can fall back to this partner if no
        ' partnerID was passed.
        Dim currentPartnerID As Integer = MDI.CurrentID.PARTNER_ID
        Dim currentIndex As Integer

        If VK.FFrmMain.IsMdiFormOpen(MDI.MDIForm.InPartBanks) Then
            cmb = DirectCast(VK.FFrmMain.GetMDIForm(MDI.MDIForm.InPartBanks), FrmMDI_IN_PART_BANKS).cmbInPart
            currentIndex = cmb.SelectedIndex
        End If
        ' If both forms are open, the grid's row index overwrites the combo index read above, so
        ' the grid's position is the one restored.
        If VK.FFrmMain.IsMdiFormOpen(MDI.MDIForm.InPart) Then
            exTable = DirectCast(VK.FFrmMain.GetMDIForm(MDI.MDIForm.InPart), MDI.IMDI).Table
            currentIndex = exTable.CurrentRowIndex
        End If

        If noRefresh And partnerID.HasValue Then
            ' Nothing changes when no partner is current yet (PARTNER_ID = 0) or when the
            ' requested partner is already current. exTable and cmb are used only under the same
            ' open checks that assigned them.
            If Not (MDI.CurrentID.PARTNER_ID = 0 OrElse MDI.CurrentID.PARTNER_ID = partnerID.Value) Then
                If VK.FFrmMain.IsMdiFormOpen(MDI.MDIForm.InPart) Then
                    exTable.SetCurrentRow(New Data.PrimaryKey From {{"PARTNER_ID", partnerID}})
                End If
                If VK.FFrmMain.IsMdiFormOpen(MDI.MDIForm.InPartBanks) Then cmb.SelectedValue = partnerID
            End If
        Else
            ' The list is always scoped to the current bank and the current resident client.
            Dim sqlInPart = Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT", CommandType.StoredProcedure)
            sqlInPart.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
            sqlInPart.Parameters.AddWithValue("@RESIDENT_ID", MDI.CurrentID.RESIDENT_ID)
            Dim qInPart = Security.Sql.ExecuteQuery(sqlInPart)
            ' On a failed query both views keep their old data, and the debug log line at the end
            ' is skipped.
            If qInPart.Status <> Security.ExecuteCommandStatus.OK Then
                Message.Error("Ошибка чтения информации Иностранных Контрагентов.", qInPart.Error, "Иностранные Контрагенты")
                Exit Sub
            End If
            Dim rowsCount = qInPart.DT.Rows.Count

            If VK.FFrmMain.IsMdiFormOpen(MDI.MDIForm.InPart) Then
                ' KeepEditProperties is passed so the grid keeps its edit settings across the
                ' rebind, and a primary key is supplied only when a partner was requested.
                exTable.UpdateDataSource(qInPart.DT, type,
                    If(partnerID.HasValue, New Data.PrimaryKey From {{"PARTNER_ID", partnerID}}, Nothing),
                    Data.UpdateSettings.KeepEditProperties)
                ' Whatever row the grid settled on becomes the target for the combo. Switching
                ' type to ByPK makes the combo follow the grid. For example, if a SameIndex
                ' refresh leaves the grid on PARTNER_ID 7, the combo then selects value 7.
                If rowsCount > 0 Then
                    partnerID = CInt(exTable.CurrentRow.Cells("PARTNER_ID").Value)
                    type = Data.RowSelect.ByPK
                End If
            End If

            If VK.FFrmMain.IsMdiFormOpen(MDI.MDIForm.InPartBanks) Then
                cmb.Visible = False
                ' When the grid is also open, the combo is bound to a copy of the DataTable so the
                ' two controls never share one table instance.
                cmb.DataSource = If(VK.FFrmMain.IsMdiFormOpen(MDI.MDIForm.InPart), qInPart.DT.Copy, qInPart.DT)
                ' Cleared first so the SelectedIndex = -1 test below shows whether assigning
                ' SelectedValue actually matched a row.
                cmb.SelectedIndex = -1
                If rowsCount > 0 Then
                    ' Uses the requested partner, or else the one captured at entry. A value
                    ' missing from the new list leaves the index at -1.
                    If type.HasFlag(Data.RowSelect.ByPK) Or type.HasFlag(Data.RowSelect.NewRow) Then cmb.SelectedValue = If(partnerID, currentPartnerID)
                    If cmb.SelectedIndex = -1 Then
                        ' Falls back to the previous position clamped to the last row, or to the
                        ' first row. For example, currentIndex 5 with 3 rows gives index 2. With
                        ' zero rows the combo stays unselected.
                        If type.HasFlag(Data.RowSelect.SameIndex) Then
                            cmb.SelectedIndex = Math.Min(currentIndex, rowsCount - 1)
                        Else
                            cmb.SelectedIndex = 0
                        End If
                    End If
                End If
                cmb.Visible = True
            End If

            VK.FFrmMain.FFrmDebug.AddText("MDI: КА (RESIDENT_ID=" & sqlInPart.Parameters("@RESIDENT_ID").Value & ")")
        End If
    End Sub

#Region "Operations"

    Public Sub Authorise() Implements MDI.IMDI.Authorise
    End Sub

    ''' <summary>
    ''' Toggles the current row: an empty PR_CLOSE means the record is open, so it gets closed, and
    ''' otherwise it gets reopened. An empty grid does nothing.
    ''' </summary>
    Public Overloads Sub Lock() Implements MDI.IMDI.Lock
        If Table.RowCount = 0 Then Exit Sub
        Dim lockRecord = IsDBNull(Table.CurrentRow.Cells("PR_CLOSE").Value)
        Dim errorMSG As String = Nothing
        Dim result = [Lock](Table.CurrentRow.Cells("RESIDENT_ID").Value, Table.CurrentRow.Cells("PARTNER_ID").Value, Table.CurrentRow.Cells("NAMEP").Value, lockRecord, False, errorMSG)
        If result = OperationStatus.OK Then
            MDI.EditDocument(MDI.MDIForm.InPart)
        Else
            Message.ByType(result, errorMSG, Text)
        End If
    End Sub

    ''' <summary>
    ''' Applies one open/close state to every chosen row. Retry repeats the same row because k is
    ''' not advanced, and Ignore moves on. A failure flagged canIgnore, such as a partner not found,
    ''' is skipped without a prompt. Abort leaves the loop, but the cursor, progress bar and MDI
    ''' notification are still reset or sent.
    ''' </summary>
    Public Overloads Sub [Lock](checkedTable As Data.GridView, lockRecord As Boolean)
        Dim chosenRows = checkedTable.ChosenRows
        Dim k As Integer = 0
        Cursor = Cursors.WaitCursor
        Progress.Value = 0
        ' Maximum is count - 1, so the bar reaches the end on the last PerformStep.
        Progress.Maximum = chosenRows.Count - 1
        Progress.Visible = True
        Do While k < chosenRows.Count
            Dim errorMsg As String = Nothing
            Dim canIgnore As Boolean
            Dim status = [Lock](chosenRows(k).Cells("RESIDENT_ID").Value, chosenRows(k).Cells("PARTNER_ID").Value, chosenRows(k).Cells("NAMEP").Value, lockRecord, canIgnore, errorMsg)
            If status <> OperationStatus.OK AndAlso canIgnore = False Then
                checkedTable.SetCurrentRow(chosenRows(k).Index)
                Dim result = Message.AbortRetryIgnore(errorMsg, Text, status)
                If result = DialogResult.Abort Then Exit Do
                If result = DialogResult.Retry Then Continue Do
            End If
            k += 1
            Progress.PerformStep()
        Loop
        Cursor = Cursors.Default
        Progress.Visible = False
        MDI.EditDocument(MDI.MDIForm.InPart)
    End Sub

    ''' <summary>
    ''' Shared by the single-row and bulk paths. Returns OK only when the procedure returns 0. Every
    ''' other outcome returns Bug, with errorMsg wrapped in a sentence naming the action and the
    ''' partner. A missing CanOpenClose right returns early with its own message and makes no
    ''' database call.
    ''' </summary>
    Private Overloads Shared Function [Lock](residentID As Integer, partnerID As Integer, partnerName As String, lockRecord As Boolean, ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        Dim errorResult As OperationStatus = OperationStatus.Bug
        canIgnore = False
        errorMsg = Nothing
        If Not Current.User.CanOpenClose Then
            errorMsg = "У пользователя отсутствуют права на открытие / закрытие документов для редактирования."
            Return OperationStatus.Bug
        End If

        Dim sqlClose = Current.Sql.NewSqlCommand("dbo.IN_PART_CLOSE_OPEN", CommandType.StoredProcedure)
        sqlClose.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        sqlClose.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        sqlClose.Parameters.AddWithValue("@PARTNER_ID", partnerID)
        sqlClose.Parameters.AddWithValue("@UID", Current.User.UID)
        ' "*" marks the record as closed for editing, and DBNull reopens it.
        sqlClose.Parameters.AddWithValue("@PR_CLOSE", If(lockRecord, "*", DBNull.Value))

        Dim queryResult = Security.Sql.ExecuteCommand(sqlClose)
        Select Case queryResult.Status
            Case Security.ExecuteCommandStatus.OK
                Select Case queryResult.ReturnValue
                    Case 0 ' выполнено без ошибок
                        Return OperationStatus.OK
                    Case 10 ' внутренняя ошибка
                        errorMsg = "Внутренняя ошибка"
                    Case 15 ' контрагент не найден
                        errorMsg = "Контрагент не найден"
                        ' Only this code lets the bulk loop skip the row without asking the user.
                        canIgnore = True
                    Case 100 ' ошибка журнала
                        errorMsg = "Ошибка при регистрации события"
                    Case Else ' неизвестная ошибка
                        errorMsg = "Необработанный код возврата: " & queryResult.ReturnValue
                End Select

            Case Security.ExecuteCommandStatus.NoConnect
                errorMsg = Message.Text.NoConnect & " " & queryResult.Error.Message

            Case Security.ExecuteCommandStatus.ExecuteError
                errorMsg = Message.Text.ExecuteError & " " & queryResult.Error.Message
        End Select
        ' Wraps whatever detail was set above. For a failed close of partner «A» it reads as an
        ' error closing «A» followed by the detail text and a final period.
        errorMsg = $"Ошибка при {If(lockRecord, "закрытии", "открытии")} информации для редактирования Иностранного контрагента «{partnerName}». {errorMsg}."
        Return errorResult
    End Function

    ''' <summary>
    ''' Needs Edit access and an existing resident client. The dialog opens in Insert mode with
    ''' partner id -1 under the current RESIDENT_ID.
    ''' </summary>
    Public Sub Add() Implements MDI.IMDI.Add
        If MDI.IsAccess(MDI.MDIForm.InPart, Security.User.Access.Edit) Then
            If MDI.CurrentID.RESIDENT_ID = 0 Then
                Message.Warning("Создайте Клиента Банка, чтобы добавить сведения о Контрагентах.", "Добавление Контрагента")
            Else
                Using dialogAddInPart = New FrmIn_PartnerD(Action.Insert, MDI.CurrentID.RESIDENT_ID, -1)
                    dialogAddInPart.ShowDialog()
                End Using
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the edit dialog for the current row's resident and partner ids. A double-click on a
    ''' grid row also comes here.
    ''' </summary>
    Public Sub Edit() Implements MDI.IMDI.Edit
        If GridInPart.RowCount = 0 Then Exit Sub
        Using dialogEditInPart = New FrmIn_PartnerD(Action.Edit, Table.CurrentRow.Cells("RESIDENT_ID").Value, Table.CurrentRow.Cells("PARTNER_ID").Value)
            dialogEditInPart.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Asks for confirmation first, then deletes the current row through the shared Delete.
    ''' MDI.DeleteDocument runs only on success, and any other status is passed to Message.ByType.
    ''' </summary>
    Public Overloads Sub Delete() Implements MDI.IMDI.Delete
        If GridInPart.RowCount = 0 Then Exit Sub
        If Message.Question("Вы действительно хотите удалить сведения о Контрагенте?", "Удаление Контрагента", True) <> DialogResult.Yes Then Exit Sub
        Dim errorMsg As String = Nothing
        Dim result = [Delete](Table.CurrentRow.Cells("RESIDENT_ID").Value, Table.CurrentRow.Cells("PARTNER_ID").Value, Table.CurrentRow.Cells("NAMEP").Value, False, errorMsg)
        If result = OperationStatus.OK Then
            MDI.DeleteDocument(MDI.MDIForm.InPart)
        Else
            Message.ByType(result, errorMsg, Text)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same loop as the bulk Lock. The shared Delete never sets canIgnore, so every
    ''' failed row brings up the abort/retry/ignore prompt, which receives the status the function
    ''' returned.
    ''' </summary>
    Public Overloads Sub [Delete](checkedTable As Data.GridView)
        If Message.Question("Вы действительно хотите удалить сведения выбранных Контрагентов?", "Массовое удаление Контрагентов", True) <> DialogResult.Yes Then Exit Sub
        Dim chosenRows = checkedTable.ChosenRows
        Dim k As Integer = 0
        Cursor = Cursors.WaitCursor
        Progress.Value = 0
        Progress.Maximum = chosenRows.Count - 1
        Progress.Visible = True
        Do While k < chosenRows.Count
            Dim errorMsg As String = Nothing
            Dim canIgnore As Boolean
            Dim status = [Delete](chosenRows(k).Cells("RESIDENT_ID").Value, chosenRows(k).Cells("PARTNER_ID").Value, chosenRows(k).Cells("NAMEP").Value, canIgnore, errorMsg)
            If status <> OperationStatus.OK AndAlso canIgnore = False Then
                checkedTable.SetCurrentRow(chosenRows(k).Index)
                Dim result = Message.AbortRetryIgnore(errorMsg, Text, status)
                If result = DialogResult.Abort Then Exit Do
                If result = DialogResult.Retry Then Continue Do
            End If
            k += 1
            Progress.PerformStep()
        Loop
        Cursor = Cursors.Default
        Progress.Visible = False
        MDI.DeleteDocument(MDI.MDIForm.InPart)
    End Sub

    ''' <summary>
    ''' Checks Delete access, then calls dbo.IN_PART_DELETE and maps its return code. Codes 120, 30,
    ''' 40 and 50 (closed record or dependent payments, contracts or UK records) return
    ''' IgnorableError. Every other failure returns Bug, and only 0 returns OK.
    ''' </summary>
    Private Overloads Shared Function [Delete](residentID As Integer, partnerID As Integer, partnerName As String, ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        Dim errorResult As OperationStatus = OperationStatus.Bug
        canIgnore = False
        errorMsg = Nothing
        If Not MDI.IsAccess(MDI.MDIForm.InPart, Security.User.Access.Delete) Then
            errorMsg = "У пользователя отсутствуют права на удаление Иностранных контрагентов."
            Return OperationStatus.Bug
        End If

        Dim sqlDelete = Current.Sql.NewSqlCommand("dbo.IN_PART_DELETE", CommandType.StoredProcedure)
        sqlDelete.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        sqlDelete.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        sqlDelete.Parameters.AddWithValue("@PARTNER_ID", partnerID)
        sqlDelete.Parameters.AddWithValue("@UID", Current.User.UID)

        Dim queryResult = Security.Sql.ExecuteCommand(sqlDelete)
        Select Case queryResult.Status
            Case Security.ExecuteCommandStatus.OK
                Select Case queryResult.ReturnValue
                    Case 0  ' выполнено без ошибок
                        Return OperationStatus.OK
                    Case 10 ' внутренняя ошибка
                        errorMsg = "Внутренняя ошибка"
                    Case 110 ' отсутствует порождающий объект
                        errorMsg = "Контрагент не найден"
                    Case 120 ' документ в архиве
                        errorMsg = "Контрагент закрыт для редактирования"
                        errorResult = OperationStatus.IgnorableError
                    Case 30 ' есть зависимые платежи
                        errorMsg = "Существуют платежи, ссылающиеся на данного контрагента"
                        errorResult = OperationStatus.IgnorableError
                    Case 40 ' есть зависимые контракты
                        errorMsg = "Существуют контракты (договоры), ссылающиеся на данного контрагента"
                        errorResult = OperationStatus.IgnorableError
                    Case 50 ' есть зависимые КСУ
                        errorMsg = "Существуют УК (ПС), ссылающиеся на данного контрагента (пункт 8.5 раздела I ВБК «Информация о привлечении резидентом кредита (займа)»)"
                        errorResult = OperationStatus.IgnorableError
                    Case 100 ' ошибка журнала
                        errorMsg = "Ошибка при регистрации события"
                    Case Else ' неизвестная ошибка
                        errorMsg = "Необработанный код возврата: " & queryResult.ReturnValue
                End Select

            Case Security.ExecuteCommandStatus.NoConnect
                errorMsg = Message.Text.NoConnect & " " & queryResult.Error.Message

            Case Security.ExecuteCommandStatus.ExecuteError
                errorMsg = Message.Text.ExecuteError & " " & queryResult.Error.Message
        End Select
        ' Every failure message is prefixed with the partner's name, as the Lock function does.
        errorMsg = $"Невозможно удалить Иностранного контрагента «{partnerName}». {errorMsg}."
        Return errorResult
    End Function

    Public Sub View() Implements MDI.IMDI.View
    End Sub

    Public Sub Print() Implements MDI.IMDI.Print
    End Sub

#End Region

#Region "System Events"

    ''' <summary>
    ''' When the banks form is open, its combo's table is copied and reused instead of being queried
    ''' again, and the grid selects the current PARTNER_ID. Otherwise the partner to select depends
    ''' on the active MDI form: a contract uses DOG_PARTNER_ID, a payment uses OPL_PARTNER_ID, and
    ''' anything else uses PS_PARTNER_ID. A zero id loads the list with RowSelect.All.
    ''' </summary>
    Private Sub FrmMDI_IN_PART_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If VK.FFrmMain.IsMdiFormOpen(MDI.MDIForm.InPartBanks) Then
            Dim dt = DirectCast(DirectCast(VK.FFrmMain.GetMDIForm(MDI.MDIForm.InPartBanks), FrmMDI_IN_PART_BANKS).cmbInPart.DataSource, DataTable).Copy
            GridInPart.UpdateDataSource(dt, Data.RowSelect.ByPK, New Data.PrimaryKey From {{"PARTNER_ID", MDI.CurrentID.PARTNER_ID}}, Data.UpdateSettings.KeepEditProperties)
        Else
            Dim idFilter = MDI.CurrentID.PS_PARTNER_ID
            Select Case VK.FFrmMain.GetActiveMDIFormType(True)
                Case MDI.MDIForm.Dogovor : idFilter = MDI.CurrentID.DOG_PARTNER_ID
                Case MDI.MDIForm.Oplata : idFilter = MDI.CurrentID.OPL_PARTNER_ID
            End Select
            If idFilter <> 0 Then
                RefreshInPart(Data.RowSelect.ByPK, idFilter)
            Else
                RefreshInPart(Data.RowSelect.All)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies enabled state, text and images from the main form's toolbar buttons, so the context
    ''' menu always offers exactly what the toolbar does.
    ''' </summary>
    Private Sub DocumentsContextMenu_Opening(sender As Object, e As CancelEventArgs) Handles DocumentsContextMenu.Opening
        menuAdd.Enabled = VK.FFrmMain.btnAdd.Enabled
        menuEdit.Enabled = VK.FFrmMain.btnEdit.Enabled
        menuEdit.Text = VK.FFrmMain.btnEdit.Text
        menuDelete.Enabled = VK.FFrmMain.btnDelete.Enabled

        menuAdd.Image = VK.FFrmMain.btnAdd.Image
        menuEdit.Image = VK.FFrmMain.btnEdit.Image
        menuDelete.Image = VK.FFrmMain.btnDelete.Image
        menuLock.Image = VK.FFrmMain.btnCloseOpen.Image
        menuLock.Enabled = VK.FFrmMain.btnCloseOpen.Enabled
        menuLock.Text = VK.FFrmMain.btnCloseOpen.Text

        ' The bulk submenu is enabled only when rows are chosen, and each entry in it is gated by
        ' the same right its shared function checks.
        If Table.ChosenRowCount > 0 Then
            menuMass.Text = "Операции с выбранными объектами (" & Table.ChosenRowCount & ")"
            menuMass.Enabled = True
            menuMassDelete.Enabled = MDI.IsAccess(MDI.MDIForm.InPart, Security.User.Access.Delete)
            menuMassLock.Enabled = Current.User.CanOpenClose
            menuMassUnlock.Enabled = Current.User.CanOpenClose
        Else
            menuMass.Text = "Операции с выбранными объектами"
            menuMass.Enabled = False
        End If

        ' Hit-tests the point where the menu opened. Copy is offered only over a real cell of a
        ' non-empty grid whose current text cell has visible text.
        Dim point = Table.PointToClient(DocumentsContextMenu.Location)
        Dim info = Table.HitTest(point.X, point.Y)

        If info.ColumnIndex >= 0 AndAlso info.RowIndex >= 0 AndAlso
            Table.RowCount > 0 AndAlso TypeOf Table.CurrentCell Is DataGridViewTextBoxCell AndAlso
            Not String.IsNullOrWhiteSpace(Table.CurrentCell.FormattedValue) Then
            Dim val = Table.CurrentCell.FormattedValue.ToString
            ' The caption is cut to 50 characters, while Tag keeps the full value that is copied.
            ' For example, an 80-character value shows its first 50 characters followed by " ...
            ' ".
            If val.Length <= 50 Then
                menuCopyValue.Text = $"Копировать «{val}»"
            Else
                menuCopyValue.Text = $"Копировать «{val.Substring(0, 50)} ... »"
            End If
            menuCopyValue.Tag = val
            menuCopyValue.Visible = True
        Else
            menuCopyValue.Visible = False
        End If
        menuSearch.Enabled = Table.RowCount > 0
        menuLog.Enabled = Table.RowCount > 0
    End Sub

    ''' <summary>
    ''' Handles both the top-level menu and the menuMass drop-down. The menu is closed unless the
    ''' clicked item opens a submenu, so clicking menuMass leaves its entries visible.
    ''' </summary>
    Private Sub DocumentsContextMenu_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles DocumentsContextMenu.ItemClicked, menuMass.DropDownItemClicked
        If Not TypeOf e.ClickedItem Is ToolStripMenuItem OrElse Not DirectCast(e.ClickedItem, ToolStripMenuItem).HasDropDownItems Then
            DocumentsContextMenu.Hide()
        End If
        Select Case e.ClickedItem.Name
            Case menuAdd.Name : Add()
            Case menuEdit.Name : Edit()
            Case menuDelete.Name : [Delete]()
            Case menuLock.Name : [Lock]()
            Case menuMassDelete.Name : [Delete](Table)
            Case menuMassLock.Name : [Lock](Table, True)
            Case menuMassUnlock.Name : [Lock](Table, False)
            Case menuCopyValue.Name : Clipboard.SetText(menuCopyValue.Tag.ToString)
            Case menuSearch.Name : Table.OpenFindForm()
            Case menuLog.Name : MDI.OpenLog(MDI.MDIForm.InPart)
        End Select
    End Sub

    ''' <summary>
    ''' Row changes are reported to the MDI as a selection of this form only while the grid reports
    ''' IsActive.
    ''' </summary>
    Private Sub GridInPart_CurrentRowChanged(sender As Object, e As Data.GridView.ChangesArgs) Handles GridInPart.CurrentRowChanged
        If GridInPart.IsActive Then MDI.SelectDocument(MDI.MDIForm.InPart)
    End Sub

    Private Sub GridInPart_CurrentRowDoubleClick(sender As Object, e As EventArgs) Handles GridInPart.CurrentRowDoubleClick
        Edit()
    End Sub

#End Region

End Class

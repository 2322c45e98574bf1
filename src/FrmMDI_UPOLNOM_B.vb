' Shows the bank's authorised persons for the current bank in an MDI grid and lets the user add,
' edit, delete, lock or unlock them, either one at a time or for all chosen rows. The shared
' Filter field decides which block status RefreshUpolnomB asks the stored procedure for and which
' title GetFormName returns, so the choice outlives any one form instance. Each per-row operation
' has a private shared worker that checks rights, runs one stored procedure and turns its return
' code into a status and a message. The public single and mass entry points call that worker, then
' report the result or loop with Abort/Retry/Ignore. Context-menu handlers copy state from the
' main window's buttons and route clicks to these entry points.
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Security

Public Class FrmMDI_UPOLNOM_B
    Implements IMDI

    Public Enum FilterUpolnomB
        All = 0
        Block = 1
        NotBlock = 2
    End Enum
    ''' <summary>
    ''' Shared, so every instance, the shared refresh and the title share one value; in this code
    ''' only the filter context menu changes it.
    ''' </summary>
    Public Shared Filter As FilterUpolnomB = FilterUpolnomB.All

#Region "'Refresh'"
    ''' <summary>
    ''' Does nothing unless the form is open. With noRefresh and an ID it only moves the grid
    ''' cursor. Otherwise it reloads every row from the database and positions by type, using the ID
    ''' as a key when one is given.
    ''' </summary>
    Public Shared Sub RefreshUpolnomB(ByVal type As RowSelect, Optional ByVal upolnombID As Integer? = Nothing, Optional ByVal noRefresh As Boolean = False)
        If FFrmMain.IsMdiFormOpen(MDIForm.UpolnomB) Then
            Dim grid = DirectCast(FFrmMain.GetMDIForm(MDIForm.UpolnomB), IMDI).Table
            ' Example: noRefresh=True with ID 7 while the current ID is 3 moves the cursor to 7
            ' without a query; a current ID of 7 or 0 leaves the grid untouched.
            If noRefresh And upolnombID IsNot Nothing Then
                If Not (MDI.CurrentID.UPOLNOMB_ID = upolnombID OrElse MDI.CurrentID.UPOLNOMB_ID = 0) Then grid.SetCurrentRow(New PrimaryKey From {{"UPOLNOMB_ID", upolnombID}})
            Else
                Dim sqlCmd = Current.Sql.NewSqlCommand("dbo.UPOLNOMB_SELECT_181", CommandType.StoredProcedure)
                sqlCmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)

                ' All sends DBNull, Block sends 1 and NotBlock sends 0, so the procedure receives
                ' the block status to filter on.
                Select Case Filter
                    Case FilterUpolnomB.All
                        sqlCmd.Parameters.AddWithValue("@BLOCK_STATUS", DBNull.Value)
                    Case FilterUpolnomB.Block
                        sqlCmd.Parameters.AddWithValue("@BLOCK_STATUS", 1)
                    Case FilterUpolnomB.NotBlock
                        sqlCmd.Parameters.AddWithValue("@BLOCK_STATUS", 0)
                End Select

                Dim result = Security.Sql.ExecuteQuery(sqlCmd)
                ' On any non-success status the user sees an error, and the grid and title keep
                ' their previous content.
                If result.Status <> ExecuteCommandStatus.Success Then Message.Error("Ошибка чтения информации уполномоченных лиц Банка.", result.Error, "Уполномоченные лица Банка") : Exit Sub

                ' When an ID is given it becomes a primary-key lookup, so the reloaded grid can
                ' reposition on that record.
                grid.UpdateDataSource(result.DT, type, If(upolnombID Is Nothing, Nothing, New PrimaryKey From {{"UPOLNOMB_ID", upolnombID}}), UpdateSettings.ControlCurrentCell)
                ' The title is rebuilt from Filter after each reload, so it names the subset now
                ' listed.
                FFrmMain.GetMDIForm(MDIForm.UpolnomB).Text = GetFormName()

                FFrmMain.FFrmDebug.AddText("MDI: УЛБ (BANK_ID=" & sqlCmd.Parameters("@BANK_ID").Value & ")")
            End If
        End If
    End Sub
#End Region

#Region "'Загрузка формы'"
    ''' <summary>
    ''' Sets up the legend and row colouring before the first load, then pre-selects the authorised
    ''' person linked to the record in the active form.
    ''' </summary>
    Private Sub FrmMDI_UPOLNOMB_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim legend As New Dictionary(Of Color, String)
        legend.Add(Color.Black, "Не заблокированные уполномоченные лица Банка")
        legend.Add(Color.Gray, "Заблокированные уполномоченные лица Банка")
        GridUpolnomB.Legend = legend
        ' A row is gray when its BLOCK cell holds any non-null value and black when it is DBNull,
        ' matching the two legend entries.
        GridUpolnomB.GetRowColor = Function(index As Integer) If(IsDBNull(GridUpolnomB("BLOCK", index).Value), Color.Black, Color.Gray)

        ' Defaults to the ID kept for PS; when the active MDI form is SPD or SVO, that form's ID
        ' is used instead.
        Dim upolnombID As Integer = CurrentID.PS_UPOLNOMB_ID

        Select Case FFrmMain.GetActiveMDIFormType(True)
            Case MDIForm.SPD
                upolnombID = CurrentID.SPD_UPOLNOMB_ID
            Case MDIForm.SVO
                upolnombID = CurrentID.SVO_UPOLNOMB_ID
        End Select

        ' A value of 0 means there is no linked record, so the first load selects by index instead
        ' of by key.
        If upolnombID <> 0 Then
            RefreshUpolnomB(RowSelect.ControlCurrentCell, upolnombID)
        Else
            RefreshUpolnomB(RowSelect.ByIndex)
        End If
    End Sub
#End Region

    Public ReadOnly Property MDIType As MDIForm Implements MDI.IMDI.MDIType
        Get
            Return MDIForm.UpolnomB
        End Get
    End Property
    Public ReadOnly Property Table As GridView Implements IMDI.Table
        Get
            Return GridUpolnomB
        End Get
    End Property
    Public ReadOnly Property FilterMenu As ContextMenuStrip Implements IMDI.FilterMenu
        Get
            Return DocumentsContextMenuFilter
        End Get
    End Property
    Public Sub Authorise() Implements IMDI.Authorise

    End Sub

#Region "'Lock'"

    ''' <summary>
    ''' Toggles the current row: an empty PR_CLOSE cell means the record is open and will be closed,
    ''' and a filled one means it will be reopened.
    ''' </summary>
    Public Sub [Lock]() Implements IMDI.Lock
        If Table.RowCount = 0 Then Exit Sub
        Dim lockRecord As Boolean = IsDBNull(Table.CurrentRow.Cells("PR_CLOSE").Value)
        Dim answ As OperationStatus, errorMsg As String = Nothing

        ' canIgnore is passed as a literal here, so the worker's ignorable flag is dropped and
        ' every failure is reported to the user.
        answ = [Lock](Table.CurrentRow.Cells("UPOLNOMB_ID").Value, Table.CurrentRow.Cells("FIO").Value, lockRecord, False, errorMsg)

        ' Only success goes on to EditDocument; any failure is shown with the status that the
        ' worker chose.
        If answ = OperationStatus.Success Then
            EditDocument(MDIForm.UpolnomB) : Exit Sub
        End If

        Message.ByType(answ, errorMsg, Text)
    End Sub

    ''' <summary>
    ''' Locks or unlocks each chosen row in turn while showing progress. A failing row becomes the
    ''' current row, and the user picks Retry (the same row again, because the index is not
    ''' advanced), Abort (stop; rows already processed stay changed) or Ignore (go to the next row).
    ''' Failures flagged canIgnore are skipped without asking.
    ''' </summary>
    Public Sub [Lock](ByVal checkedTable As GridView, ByVal lockRecord As Boolean)
        Dim rowList As List(Of DataGridViewRow) = checkedTable.ChosenRows
        Dim i As Integer = 0, status As OperationStatus, errorMsg As String = Nothing, canIgnore As Boolean

        Cursor = Cursors.WaitCursor : Progress.Value = 0 : Progress.Maximum = rowList.Count - 1 : Progress.Visible = True
        While i < rowList.Count
            errorMsg = Nothing
            status = [Lock](rowList(i).Cells("UPOLNOMB_ID").Value, rowList(i).Cells("FIO").Value, lockRecord, canIgnore, errorMsg)
            If status <> OperationStatus.Success AndAlso Not canIgnore Then
                checkedTable.SetCurrentRow(rowList(i).Index)
                Select Case Message.AbortRetryIgnore(errorMsg, Text, status)
                    Case DialogResult.Retry
                        Continue While
                    Case DialogResult.Abort
                        Exit While
                End Select
            End If
            i += 1 : Progress.PerformStep()
        End While
        Cursor = Cursors.Default : Progress.Visible = False
        ' Runs once after the loop, even after Abort, because earlier rows may already have
        ' changed.
        EditDocument(MDIForm.UpolnomB)
    End Sub
    ''' <summary>
    ''' Closes (lockRecord True) or reopens one record through UPOLNOMB_CLOSE_OPEN. Only return
    ''' value 0 gives Success; every other outcome gives ErrorMessage. Only return code 15 (record
    ''' not found) sets canIgnore.
    ''' </summary>
    Private Shared Function [Lock](ByVal upolnombID As Integer, ByVal upolnombName As String, ByVal lockRecord As Boolean, ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        Dim errorStatus As OperationStatus = OperationStatus.ErrorMessage
        canIgnore = False : errorMsg = Nothing

        ' Проверим права на выполнение операций
        If Current.User.CanOpenClose = False Then
            errorMsg = "У пользователя отсутствуют права на открытие / закрытие документов для редактирования." : Return OperationStatus.ErrorMessage
        End If

        Dim sqlCmd = Current.Sql.NewSqlCommand("dbo.UPOLNOMB_CLOSE_OPEN", CommandType.StoredProcedure)
        sqlCmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        sqlCmd.Parameters.AddWithValue("@UPOLNOMB_ID", upolnombID)
        sqlCmd.Parameters.AddWithValue("@UID", Current.User.UID)
        ' Closing stores the marker "*" in PR_CLOSE and reopening sends DBNull, which is why
        ' Lock() tests PR_CLOSE for DBNull to choose the direction.
        sqlCmd.Parameters.AddWithValue("@PR_CLOSE", If(lockRecord, "*", CObj(DBNull.Value)))
        Dim result As ExecuteInfo = Security.Sql.ExecuteCommand(sqlCmd)

        Select Case result.Status
            Case ExecuteCommandStatus.Success
                Select Case result.ReturnValue
                    Case 0 : Return OperationStatus.Success
                    Case 10 : errorMsg = "Внутренняя ошибка"
                    Case 15 : errorMsg = "Уполномоченное лицо не найдено" : canIgnore = True
                    Case 100 : errorMsg = "Ошибка при регистрации события"
                    ' Example: a return value of 42 yields "Необработанный код возврата: 42"
                    ' inside the final sentence.
                    Case Else : errorMsg = "Необработанный код возврата: " & result.ReturnValue
                End Select
            Case ExecuteCommandStatus.NoConnect : errorMsg = Message.Text.NoConnect & " " & result.Error.Message
            Case ExecuteCommandStatus.ExecuteError : errorMsg = Message.Text.ExecuteError & " " & result.Error.Message
        End Select

        ' Every failure after the procedure call ends here, so the caller gets the operation, the
        ' person's name and the reason in one sentence; the rights check returns earlier with its
        ' bare message.
        errorMsg = String.Format("Ошибка при {0} информации для редактирования Уполномоченного лица «{1}». {2}.", If(lockRecord, "закрытии", "открытии"), upolnombName, errorMsg)
        Return errorStatus
    End Function

#End Region

#Region "'Add'"
    ''' <summary>
    ''' Opens the edit form in insert mode with ID -1, and only when the user has insert access;
    ''' CanShow decides whether the dialog actually appears.
    ''' </summary>
    Public Sub Add() Implements IMDI.Add
        If IsAccess(MDIForm.UpolnomB, Security.User.Access.Insert) = True Then
            Using frm = New FrmEDIT_UPOLNOM_B(Action.Insert, -1)
                If frm.CanShow Then frm.ShowDialog()
            End Using
        End If
    End Sub
#End Region

#Region "'Delete'"
    ''' <summary>
    ''' Deletes the current row after a Yes confirmation; success goes to DeleteDocument, and a
    ''' failure is shown with the worker's status.
    ''' </summary>
    Public Sub Delete() Implements IMDI.Delete
        If GridUpolnomB.RowCount = 0 Then Exit Sub
        Dim answ As OperationStatus, errorMsg As String = Nothing
        If Message.Question("Вы действительно хотите удалить информацию уполномоченного лица Банка?", "Удаление уполномоченного лица Банка", True) <> DialogResult.Yes Then Exit Sub

        answ = Delete(Table.CurrentRow.Cells("UPOLNOMB_ID").Value, Table.CurrentRow.Cells("FIO").Value, False, errorMsg)

        If answ = OperationStatus.Success Then
            DeleteDocument(MDIForm.UpolnomB) : Exit Sub
        End If

        Message.ByType(answ, errorMsg, Text)
    End Sub

    ''' <summary>
    ''' Uses the same loop and Abort/Retry/Ignore rules as the mass lock, after one confirmation for
    ''' the whole batch, and calls DeleteDocument once at the end.
    ''' </summary>
    Public Sub Delete(ByVal checkedTable As GridView)
        If Message.Question("Вы действительно хотите удалить информацию выбранных уполномоченных лиц Банка?", "Массовое удаление уполномоченных лиц Банка", True) <> Windows.Forms.DialogResult.Yes Then Exit Sub

        Dim rowList As List(Of DataGridViewRow) = checkedTable.ChosenRows
        Dim i As Integer = 0, status As OperationStatus, errorMsg As String = Nothing, canIgnore As Boolean

        Cursor = Cursors.WaitCursor : Progress.Value = 0 : Progress.Maximum = rowList.Count - 1 : Progress.Visible = True
        While i < rowList.Count
            errorMsg = Nothing
            ' The delete worker never sets canIgnore to True, so every failure here asks the user.
            status = Delete(rowList(i).Cells("UPOLNOMB_ID").Value, rowList(i).Cells("FIO").Value, canIgnore, errorMsg)
            If status <> OperationStatus.Success AndAlso Not canIgnore Then
                checkedTable.SetCurrentRow(rowList(i).Index)
                Select Case Message.AbortRetryIgnore(errorMsg, Text, status)
                    Case DialogResult.Retry
                        Continue While
                    Case DialogResult.Abort
                        Exit While
                End Select
            End If
            i += 1 : Progress.PerformStep()
        End While
        Cursor = Cursors.Default : Progress.Visible = False
        DeleteDocument(MDIForm.UpolnomB)
    End Sub
    ''' <summary>
    ''' Deletes one record through UPOLNOMB_DELETE after checking delete access; return value 0 is
    ''' success. Codes 30 and 300–330 (the record is closed, or other documents still refer to it)
    ''' come back as WarningMessage, and all other failures as ErrorMessage, each wrapped into a
    ''' sentence naming the person.
    ''' </summary>
    Private Shared Function Delete(ByVal upolnombID As Integer, ByVal upolnombName As String, ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        Dim errorStatus As OperationStatus = OperationStatus.ErrorMessage
        canIgnore = False : errorMsg = Nothing

        ' Проверим права на выполнение операций
        If IsAccess(MDIForm.UpolnomB, Security.User.Access.Delete) = False Then
            errorMsg = "У пользователя отсутствуют права на удаление Уполномоченных лиц Банка." : Return OperationStatus.ErrorMessage
        End If

        Dim sqlCmd = Current.Sql.NewSqlCommand("dbo.UPOLNOMB_DELETE", CommandType.StoredProcedure)
        sqlCmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        sqlCmd.Parameters.AddWithValue("@UPOLNOMB_ID", upolnombID)
        sqlCmd.Parameters.AddWithValue("@UID", Current.User.UID)
        Dim result As ExecuteInfo = Security.Sql.ExecuteCommand(sqlCmd)

        Select Case result.Status
            Case ExecuteCommandStatus.Success
                Select Case result.ReturnValue
                    Case 0 : Return OperationStatus.Success
                    Case 10 : errorMsg = "Внутренняя ошибка"
                    Case 20 : errorMsg = "Уполномоченное лицо не найдено"
                    Case 30 : errorMsg = "Уполномоченное лицо закрыто для редактирования" : errorStatus = OperationStatus.WarningMessage
                    Case 100 : errorMsg = "Ошибка при регистрации события"
                    Case 250 : errorMsg = "Ошибка при удалении информации из журнала регистрации входящих и исходящих документов валютного контроля"
                    Case 300 : errorMsg = "Существуют УК (ПС), ссылающиеся на данное уполномоченное лицо" : errorStatus = OperationStatus.WarningMessage
                    Case 310 : errorMsg = "Существуют Справки о валютных операциях, ссылающиеся на данное уполномоченное лицо" : errorStatus = OperationStatus.WarningMessage
                    Case 320 : errorMsg = "Существуют Справки о поступлении валюты РФ, ссылающиеся на данное уполномоченное лицо" : errorStatus = OperationStatus.WarningMessage
                    Case 330 : errorMsg = "Существуют Справки о подтверждающих документах, ссылающиеся на данное уполномоченное лицо" : errorStatus = OperationStatus.WarningMessage
                    Case Else : errorMsg = "Необработанный код возврата: " & result.ReturnValue
                End Select
            Case ExecuteCommandStatus.NoConnect : errorMsg = Message.Text.NoConnect & " " & result.Error.Message
            Case ExecuteCommandStatus.ExecuteError : errorMsg = Message.Text.ExecuteError & " " & result.Error.Message
        End Select

        errorMsg = String.Format("Невозможно удалить уполномоченное лицо «{0}». {1}.", upolnombName, errorMsg)
        Return errorStatus
    End Function
#End Region

#Region "'Edit'"
    Public Sub Edit() Implements IMDI.Edit
        If GridUpolnomB.RowCount = 0 Then Exit Sub
        ' Passes the current row's ID to the edit form; an empty grid exits before this.
        Using frm = New FrmEDIT_UPOLNOM_B(Action.Edit, Table.CurrentRow.Cells("UPOLNOMB_ID").Value)
            If frm.CanShow Then frm.ShowDialog()
        End Using
    End Sub
#End Region

#Region "'View'"
    Public Sub View() Implements IMDI.View
    End Sub
#End Region

#Region "'Print'"

    Public Sub Print() Implements IMDI.Print

    End Sub

#End Region

    Private Sub GridUpolnomB_CurrentRowChanged(ByVal sender As Object, ByVal e As GridView.ChangesArgs) Handles GridUpolnomB.CurrentRowChanged
        ' Reports a new current row only while IsActive is true.
        If GridUpolnomB.IsActive Then SelectDocument(MDIForm.UpolnomB)
    End Sub

    Private Sub GridUpolnomB_CurrentRowDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridUpolnomB.CurrentRowDoubleClick
        [Edit]()
    End Sub

    Private Sub DocumentsContextMenuFilter_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DocumentsContextMenuFilter.Opening
        ' Each time the menu opens, only the item matching the shared Filter is ticked.
        menuFilterAll.Checked = (Filter = FilterUpolnomB.All)
        menuFilterBlock.Checked = (Filter = FilterUpolnomB.Block)
        menuFilterNotBlock.Checked = (Filter = FilterUpolnomB.NotBlock)
    End Sub

    Private Sub DocumentsContextMenuFilter_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles DocumentsContextMenuFilter.ItemClicked
        Select Case e.ClickedItem.Name
            Case menuFilterAll.Name : Filter = FilterUpolnomB.All
            Case menuFilterBlock.Name : Filter = FilterUpolnomB.Block
            Case menuFilterNotBlock.Name : Filter = FilterUpolnomB.NotBlock
        End Select

        ' A new filter reloads the rows with RowSelect.Fixed and then reports the selection again.
        RefreshUpolnomB(RowSelect.Fixed)
        SelectDocument(MDIForm.UpolnomB)
    End Sub

    Public Shared Function GetFormName() As String
        Select Case Filter
            Case FilterUpolnomB.All
                Return "Уполномоченные лица Банка"
            Case FilterUpolnomB.Block
                Return "Уполномоченные лица Банка - заблокированные"
            Case FilterUpolnomB.NotBlock
                Return "Уполномоченные лица Банка - не заблокированные"
            Case Else
                ' Reached for any value outside the three members, because Filter is a plain enum
                ' field that can hold other numbers.
                Throw New InvalidOperationException("Неизвестный фильтр по уполномоченным лицам Банка: " + Filter)
        End Select
    End Function

#Region "'Контекстное меню документов'"

    ' Открытие контекстного меню
    Private Sub DocumentsContextMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DocumentsContextMenu.Opening
        ' Синхронизация
        menuAdd.Enabled = FFrmMain.btnAdd.Enabled
        ' The menu items copy the enabled state, captions and images of the main window's buttons,
        ' so the menu and toolbar offer the same actions.
        menuEdit.Enabled = FFrmMain.btnEdit.Enabled
        menuEdit.Text = FFrmMain.btnEdit.Text
        menuDelete.Enabled = FFrmMain.btnDelete.Enabled

        menuAdd.Image = FFrmMain.btnAdd.Image
        menuEdit.Image = FFrmMain.btnEdit.Image
        menuDelete.Image = FFrmMain.btnDelete.Image
        menuLock.Image = FFrmMain.btnCloseOpen.Image

        ' Открыть / Закрыть для редактирования
        menuLock.Enabled = FFrmMain.btnCloseOpen.Enabled
        menuLock.Text = FFrmMain.btnCloseOpen.Text

        ' Массовые операции
        If Table.ChosenRowCount > 0 Then
            ' With chosen rows the submenu shows their count, for example 3 rows gives "(3)", and
            ' each mass action is enabled by the same right that its single-row worker checks.
            menuMass.Text = "Операции с выбранными объектами (" & Table.ChosenRowCount & ")"
            menuMass.Enabled = True
            menuMassDelete.Enabled = IsAccess(MDIForm.UpolnomB, Security.User.Access.Delete)
            menuMassLock.Enabled = Current.User.CanOpenClose
            menuMassUnlock.Enabled = Current.User.CanOpenClose
        Else
            menuMass.Text = "Операции с выбранными объектами"
            ' With no chosen rows the whole mass submenu is disabled, so its actions cannot start
            ' with an empty list.
            menuMass.Enabled = False
        End If

        ' Добавление пункта меню для копирования ячейки в буфер
        Dim menuPoint As Point = Table.PointToClient(DocumentsContextMenu.Location)
        ' The menu's screen position is converted to grid coordinates so the hit test finds the
        ' cell under the click; outside any cell the row or column index is negative.
        Dim hti As DataGridView.HitTestInfo = Table.HitTest(menuPoint.X, menuPoint.Y)

        ' The copy item appears only for a click on a real cell, a text cell with a
        ' non-blank value. Image columns such as PR_CLOSE and BLOCK never offer it.
        Dim hitCell As DataGridViewCell = If(hti.ColumnIndex >= 0 AndAlso hti.RowIndex >= 0, Table.Rows(hti.RowIndex).Cells(hti.ColumnIndex), Nothing)
        If hitCell IsNot Nothing AndAlso Table.RowCount > 0 AndAlso TypeOf (hitCell) Is DataGridViewTextBoxCell AndAlso Not String.IsNullOrWhiteSpace(hitCell.FormattedValue) Then
            Dim cellFormattedValue As String = hitCell.FormattedValue.ToString()

            ' Only the caption is shortened: a 60-character value shows its first 50 characters
            ' followed by " ... ", while Tag keeps all 60 for copying.
            If cellFormattedValue.Length <= 50 Then
                menuCopyValue.Text = String.Format("Копировать «{0}»", cellFormattedValue)
            Else
                menuCopyValue.Text = String.Format("Копировать «{0} ... »", cellFormattedValue.Substring(0, 50))
            End If
            menuCopyValue.Tag = cellFormattedValue
            menuCopyValue.Visible = True
        Else
            menuCopyValue.Visible = False
        End If

        ' Поиск / Журнал
        menuSearch.Enabled = Table.RowCount > 0
        menuLog.Enabled = Table.RowCount > 0
    End Sub
    ' Выбор пункта контекстного меню
    Private Sub DocumentsContextMenu_ItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles DocumentsContextMenu.ItemClicked, menuMass.DropDownItemClicked
        ' The menu is hidden for any item that does not open a submenu, so clicking menuMass keeps
        ' the menu open. This handler also receives menuMass's drop-down clicks, which is why the
        ' mass cases are handled here.
        If TypeOf (e.ClickedItem) IsNot ToolStripMenuItem OrElse DirectCast(e.ClickedItem, ToolStripMenuItem).HasDropDownItems = False Then DocumentsContextMenu.Hide()

        Select Case e.ClickedItem.Name
            Case menuAdd.Name : Add()
            Case menuEdit.Name : Edit()
            Case menuDelete.Name : Delete()
            Case menuLock.Name : [Lock]()
            Case menuMassDelete.Name : Delete(Table)
            Case menuMassLock.Name : [Lock](Table, True)
            Case menuMassUnlock.Name : [Lock](Table, False)
            ' Copies the full value stored in Tag, not the caption, which may be shortened.
            Case menuCopyValue.Name : Clipboard.SetText(menuCopyValue.Tag.ToString())
            Case menuSearch.Name : Table.OpenFindForm()
            Case menuLog.Name : OpenLog(MDIForm.UpolnomB)
        End Select
    End Sub

#End Region
End Class

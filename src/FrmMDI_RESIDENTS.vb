' Lists bank residents in a grid and keeps that grid in step with the main form's resident combo
' box, both filled by the shared RefreshResidents from one stored-procedure query. The
' lock/unlock, delete and cascade-delete commands each have a private core that calls a stored
' procedure and returns an OperationStatus, with a ByRef error message and canIgnore flag. Public
' wrappers act on the current row, on an explicit resident ID, or on the grid's chosen rows. The
' chosen-rows variants offer abort, retry or ignore on each failure. Successful changes are
' reported through MDI.EditDocument or MDI.DeleteDocument.
Imports BCCAS.Data
Imports BCCAS.Security
Imports System.Windows.Forms
Imports System.ComponentModel
Imports BCCAS
Imports Message = BCCAS.Message

''' <summary>
''' Implements MDI.IMDI, which exposes the residents grid as Table and the command entry points
''' (Add, Edit, Delete, Lock and the rest) through that interface.
''' </summary>
Public Class FrmMDI_RESIDENTS
  Implements MDI.IMDI
  Public ReadOnly Property MDIType As MDI.MDIForm Implements MDI.IMDI.MDIType
    Get
      Return MDI.MDIForm.Residents
    End Get
  End Property


  Public ReadOnly Property Table As GridView Implements MDI.IMDI.Table
    Get
      Return GridResidents
    End Get
  End Property

  ''' <summary>
  ''' Returns Nothing, so this form offers no filter context menu through the interface.
  ''' </summary>
  Public ReadOnly Property FilterMenu As System.Windows.Forms.ContextMenuStrip Implements MDI.IMDI.FilterMenu
    Get
      Return Nothing
    End Get
  End Property


  ''' <summary>
  ''' Reloads residents for the current bank into the main form's combo and, if the residents form
  ''' is open, into its grid, then restores a selection. Down or Up selects residentID, or else the
  ''' previously selected resident. Return falls back to the previous row position. When the form is
  ''' open, the grid's resulting current row decides what the combo selects.
  ''' </summary>
  Public Shared Shadows Sub RefreshResidents(type As RowSelect, Optional residentID As Integer? = Nothing)
    With FFrmMain
      Dim cmbGroups = .cmbGroups, cmbResidents = .cmbResidents
      ' -1 marks "nothing selected", so the later lookup by value finds no row.
      Dim currentResId As Integer = If(cmbResidents.SelectedValue IsNot Nothing, cmbResidents.SelectedValue, -1)
      Dim currentIdx As Integer = cmbResidents.SelectedIndex
      ' When the grid is open, its row position is kept instead of the combo's, so a Return
      ' refresh puts the combo back where the grid was.
      If .IsMdiFormOpen(MDI.MDIForm.Residents) Then currentIdx = DirectCast(.GetMDIForm(MDI.MDIForm.Residents), FrmMDI_RESIDENTS).GridResidents.CurrentRowIndex

      Dim cmd = Current.Sql.NewSqlCommand("dbo.RESIDENTS_SELECT", CommandType.StoredProcedure)
      cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
      cmd.Parameters.AddWithValue("@NSET", Current.User.NSet)
      ' A group value of -1 means no group filter, so @GROUP_ID is left out of the call.
      If cmbGroups.SelectedValue <> -1 Then cmd.Parameters.AddWithValue("@GROUP_ID", cmbGroups.SelectedValue)
      Dim info = Sql.ExecuteQuery(cmd)
      ' On a failed query the error is shown and nothing has been rebound yet, so the combo keeps
      ' its old list and selection.
      If info.Status <> ExecuteCommandStatus.Success Then Message.Error("Ошибка чтения информации о Клиентах Банка.", info.Error, "Клиенты Банка") : Exit Sub

      ' The combo stays hidden while it is rebound and reselected. Every later exit path,
      ' including the empty-result return, makes it visible again.
      cmbResidents.Visible = False
      cmbResidents.ValueMember = "RESIDENT_ID"
      cmbResidents.DisplayMember = "NAMER_FOR_LIST"
      cmbResidents.DataSource = info.DT
      ' Clears whatever row the DataSource assignment selected, so the selection logic below
      ' starts from no selection.
      cmbResidents.SelectedIndex = -1

      Dim resCount = info.DT.Rows.Count
      If .IsMdiFormOpen(MDI.MDIForm.Residents) Then
        Dim residentsTable = DirectCast(.GetMDIForm(MDI.MDIForm.Residents), MDI.IMDI).Table
        ' The grid gets its own copy of the result table, not the combo's table. The new
        ' residentID, if given, is passed as the key of the row to select.
        residentsTable.UpdateDataSource(info.DT.Copy, type, If(residentID Is Nothing, Nothing, New PrimaryKey From {{"RESIDENT_ID", residentID}}), UpdateSettings.Default)
        If resCount > 0 Then
          ' The grid's current row after the update overrides residentID, and forcing Down makes
          ' the combo select that same resident below.
          residentID = residentsTable.CurrentRow.Cells("RESIDENT_ID").Value
          type = RowSelect.Down
        End If
      End If

      ' With no rows, nothing can be selected: the combo is shown empty and the debug line is
      ' skipped.
      If resCount = 0 Then cmbResidents.Visible = True : Return

      ' If the wanted ID is not in the new list, SelectedIndex stays -1 and the fallback on the
      ' next line applies.
      If type.HasFlag(RowSelect.Down) Or type.HasFlag(RowSelect.Up) Then cmbResidents.SelectedValue = If(residentID IsNot Nothing, residentID, currentResId)
      ' The Else belongs to the inner If. With Return, the old index is clamped to the new row
      ' count: old index 7 with 5 rows gives index 4. Without Return, the first resident is
      ' selected.
      If cmbResidents.SelectedIndex = -1 Then If type.HasFlag(RowSelect.Return) Then cmbResidents.SelectedIndex = Math.Min(currentIdx, resCount - 1) Else cmbResidents.SelectedIndex = 0
      cmbResidents.Visible = True

      .FFrmDebug.AddText("MDI: КЛИЕНТЫ (BANK_ID=" & cmd.Parameters("@BANK_ID").Value & ")")
    End With
  End Sub

#Region "Обычные функции"

  ''' <summary>
  ''' Fills the grid from a copy of the combo's table and selects the combo's current resident. This
  ''' assumes RefreshResidents has already bound a DataTable to the combo.
  ''' </summary>
  Private Sub FrmMDI_RESIDENTS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    With FFrmMain
      Dim resT = CType(.cmbResidents.DataSource, DataTable).Copy
      GridResidents.UpdateDataSource(resT, RowSelect.Down, New PrimaryKey From {{"RESIDENT_ID", .cmbResidents.SelectedValue}}, UpdateSettings.Default)
    End With
  End Sub

  ''' <summary>
  ''' Pushes the grid's current resident into the main combo and then selects this document in the
  ''' MDI. Changes are ignored while the grid reports itself inactive.
  ''' </summary>
  Private Sub GridResidents_CurrentRowChanged(sender As Object, e As System.EventArgs) Handles GridResidents.CurrentRowChanged
    If Not GridResidents.IsActive Then Exit Sub
    With FFrmMain
      If DirectCast(.GetMDIForm(MDI.MDIForm.Residents), FrmMDI_RESIDENTS).GridResidents.RowCount > 0 Then .cmbResidents.SelectedValue = DirectCast(.GetMDIForm(MDI.MDIForm.Residents), FrmMDI_RESIDENTS).GridResidents.CurrentRow.Cells("RESIDENT_ID").Value
    End With
    MDI.SelectDocument(MDI.MDIForm.Residents)
  End Sub

  ''' <summary>
  ''' Builds the context menu just before it opens. Single-row items copy enabled state, text and
  ''' image from the main form's toolbar buttons. Bulk items depend on chosen rows and access
  ''' rights.
  ''' </summary>
  Private Sub DocumentsContextMenu_Opening(ByVal sender As Object, ByVal e As CancelEventArgs) Handles DocumentsContextMenu.Opening
    With FFrmMain
      Me.menuAdd.Enabled = .btnAdd.Enabled
      Me.menuEdit.Enabled = .btnEdit.Enabled : Me.menuEdit.Text = .btnEdit.Text
      Me.menuDelete.Enabled = .btnDelete.Enabled
      ' The exact comparison means the delete-all item shows only when Shift alone is held as the
      ' menu opens; Shift+Ctrl hides it.
      Me.menuDeleteAll.Enabled = .btnDelete.Enabled : menuDeleteAll.Visible = ModifierKeys = Keys.Shift

      Me.menuAdd.Image = .btnAdd.Image
      Me.menuEdit.Image = .btnEdit.Image
      Me.menuDelete.Image = .btnDelete.Image
      Me.menuDeleteAll.Image = .btnDelete.Image
      Me.menuLock.Image = .btnCloseOpen.Image : Me.menuLock.Enabled = .btnCloseOpen.Enabled : Me.menuLock.Text = .btnCloseOpen.Text
      If Table.ChosenRowCount > 0 Then
        ' The bulk submenu title shows how many rows are chosen, e.g. "(3)", and is disabled when
        ' none are.
        Me.menuMass.Text = "Операции с выбранными объектами (" & Table.ChosenRowCount & ")" : Me.menuMass.Enabled = True
        Me.menuMassDelete.Enabled = MDI.IsAccess(MDI.MDIForm.Residents, User.Access.Delete) : Me.menuMassDeleteAll.Enabled = MDI.IsAccess(MDI.MDIForm.Residents, User.Access.Delete)
        Me.menuMassDeleteAll.Visible = ModifierKeys = Keys.Shift
        Me.menuMassLock.Enabled = Current.User.CanOpenClose
        Me.menuMassUnlock.Enabled = Current.User.CanOpenClose
      Else
        Me.menuMass.Text = "Операции с выбранными объектами" : Me.menuMass.Enabled = False
      End If

      ' копирование
      Dim mPoint = Table.PointToClient(DocumentsContextMenu.Location)
      ' The menu's screen position is converted to grid coordinates to hit-test it. The copy item
      ' needs a hit on a real cell, but the value offered is the current cell's formatted text,
      ' and only for text box cells with non-blank values.
      Dim hit = Table.HitTest(mPoint.X, mPoint.Y)
      If hit.ColumnIndex >= 0 AndAlso hit.RowIndex >= 0 AndAlso Table.RowCount > 0 AndAlso TypeOf Table.CurrentCell Is DataGridViewTextBoxCell AndAlso Not String.IsNullOrWhiteSpace(Table.CurrentCell.FormattedValue) Then
        Dim curVal = Table.CurrentCell.FormattedValue.ToString
        ' Long values are cut for the caption only: an 80-character value shows its first 50
        ' characters plus " ... ", while Tag keeps the full text for the copy command.
        If curVal.Length <= 50 Then Me.menuCopyValue.Text = String.Format("Копировать «{0}»", curVal) Else Me.menuCopyValue.Text = String.Format("Копировать «{0} ... »", curVal.Substring(0, 50))
        Me.menuCopyValue.Tag = curVal : Me.menuCopyValue.Visible = True
      Else
        Me.menuCopyValue.Visible = False
      End If

      ' Search and log are disabled on an empty grid.
      menuSearch.Enabled = Table.RowCount > 0
      menuLog.Enabled = Table.RowCount > 0
    End With
  End Sub

#Region "LOCK"
  ''' <summary>
  ''' Locks or unlocks one resident given by ID. It reports any failure in a message box and returns
  ''' True only on success, after telling the MDI the document was edited.
  ''' </summary>
  Function [Lock](residentID As Integer, residentName As String, lockRecord As Boolean) As Boolean
    Dim canIgnore = False, errorMsg As String = Nothing
    Dim status = [Lock](residentID, residentName, lockRecord, canIgnore, errorMsg)
    If status = OperationStatus.Success Then MDI.EditDocument(MDI.MDIForm.Residents) : Return True
    Message.ByType(status, errorMsg, Text)
    Return False
  End Function

  ''' <summary>
  ''' Core of every lock/unlock path. The result is Error unless the procedure returns 0. errorMsg
  ''' always ends up wrapped with the action and resident name. canIgnore is set only for return
  ''' code 15, so bulk runs skip that row without asking.
  ''' </summary>
  Private Shared Function [Lock](residentID As Integer, residentName As String, lockRecord As Boolean, ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
    Lock = OperationStatus.Error : canIgnore = False : errorMsg = Nothing
    ' The permission check happens before any database call, and the message is returned
    ' unwrapped.
    If Not Current.User.CanOpenClose Then errorMsg = "У пользователя отсутствуют права на открытие / закрытие документов для редактирования." : Return OperationStatus.Error

    Dim cmd = Current.Sql.NewSqlCommand("dbo.RESIDENTS_CLOSE_OPEN", CommandType.StoredProcedure)
    cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
    cmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)
    cmd.Parameters.AddWithValue("@UID", Current.User.UID)
    ' "*" asks the procedure to close the record for editing. DBNull asks it to open the record.
    cmd.Parameters.AddWithValue("@PR_CLOSE", If(lockRecord, "*", DBNull.Value))
    Dim info = Sql.ExecuteCommand(cmd)
    Select Case info.Status
      Case ExecuteCommandStatus.Success
        Select Case info.ReturnValue
          Case 0 : Return OperationStatus.Success
          Case 10 : errorMsg = "Внутренняя ошибка"
          Case 15 : errorMsg = "Клиент Банка не найден" : canIgnore = True
          Case 100 : errorMsg = "Ошибка при регистрации события"
          Case Else : errorMsg = "Необработанный код возврата: " & info.ReturnValue
        End Select
      Case ExecuteCommandStatus.ConnectError : errorMsg = Message.Text.NoConnect & " " & info.Error.Message
      Case ExecuteCommandStatus.ExecuteError : errorMsg = Message.Text.ExecuteError & " " & info.Error.Message
    End Select
    ' E.g. closing "Alpha" with return code 10 yields "Ошибка при закрытии информации для
    ' редактирования Клиента Банка «Alpha». Внутренняя ошибка."
    errorMsg = String.Format("Ошибка при {0} информации для редактирования Клиента Банка «{1}». {2}.", If(lockRecord, "закрытии", "открытии"), residentName, errorMsg)
  End Function
  ''' <summary>
  ''' Toggles the current row: a null PR_CLOSE means the record is open, so it is closed; any other
  ''' value reopens it.
  ''' </summary>
  Sub [Lock]() Implements MDI.IMDI.Lock
    If GridResidents.RowCount = 0 Then Exit Sub

    Dim lockRecord = IsDBNull(Table.CurrentRow.Cells("PR_CLOSE").Value), canIgnore = False, errorMsg As String = Nothing
    Dim status = [Lock](CType(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer), CType(Table.CurrentRow.Cells("NAMER_FOR_LIST").Value, String), lockRecord, canIgnore, errorMsg)
    If status = OperationStatus.Success Then MDI.EditDocument(MDI.MDIForm.Residents) : Exit Sub
    Message.ByType(status, errorMsg, Text)
  End Sub
  ''' <summary>
  ''' Applies one lock state to every chosen row in order. A failure that cannot be ignored moves
  ''' the grid to that row and asks the user. Abort stops the run; Retry repeats the same row;
  ''' Ignore moves on. The MDI is told once, after the loop.
  ''' </summary>
  Sub [Lock](checkedTable As GridView, lockRecord As Boolean)
    Dim cur As Integer = 0, chosen = checkedTable.ChosenRows
    Cursor = Cursors.WaitCursor : Progress.Value = 0 : Progress.Maximum = chosen.Count - 1 : Progress.Visible = True
    While cur < chosen.Count
      Dim ignore = False, errorMsg As String = Nothing, status = [Lock](DirectCast(chosen(cur).Cells("RESIDENT_ID").Value, Integer), DirectCast(chosen(cur).Cells("NAMER_FOR_LIST").Value, String), lockRecord, ignore, errorMsg)
      If status <> OperationStatus.Success Then
        If Not ignore Then
          checkedTable.SetCurrentRow(chosen(cur).Index)
          Select Case Message.AbortRetryIgnore(errorMsg, Text, status)
            Case DialogResult.Abort : Exit While
            ' Continue While skips the increment, so the same row is sent to the procedure again.
            Case DialogResult.Retry : Continue While
          End Select
        End If
      End If
      ' Progress.Maximum is count - 1, so e.g. 3 rows move the bar through 0 to 2 as steps are
      ' taken.
      cur += 1 : Progress.PerformStep()
    End While
    Cursor = Cursors.Default : Progress.Visible = False : MDI.EditDocument(MDI.MDIForm.Residents)
  End Sub
#End Region

  Sub Authorise() Implements MDI.IMDI.Authorise

  End Sub

#Region "INSERT"
  ''' <summary>
  ''' Opens the resident dialog in insert mode with ID 0, only for users with insert access.
  ''' </summary>
  Sub Add() Implements MDI.IMDI.Add
    If MDI.IsAccess(MDI.MDIForm.Residents, User.Access.Insert) Then
      Using frmHost = New FrmRESIDENT(Action.Insert, 0)
        frmHost.ShowDialog()
      End Using
    End If
  End Sub
#End Region

#Region "DELETE"
  ''' <summary>
  ''' Deletes the current row's resident after a Yes answer. On success the MDI is told of the
  ''' deletion; otherwise the core's status picks the message style.
  ''' </summary>
  Sub Delete() Implements MDI.IMDI.Delete
    If Table.RowCount = 0 Then Exit Sub
    If Not Message.Question("Вы действительно хотите удалить сведения о Клиенте Банка?", "Удаление Клиента Банка", True) = DialogResult.Yes Then Return

    Dim canIgnore = False, errorMsg As String = Nothing
    Dim status = [Delete](CType(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer), CType(Table.CurrentRow.Cells("NAMER_FOR_LIST").Value, String), canIgnore, errorMsg)
    If status = OperationStatus.Success Then MDI.DeleteDocument(MDI.MDIForm.Residents) : Exit Sub
    Message.ByType(status, errorMsg, Text)
  End Sub
  ''' <summary>
  ''' Bulk plain delete of the chosen rows with a single confirmation. Because the core never sets
  ''' canIgnore, every failure stops and prompts abort, retry or ignore.
  ''' </summary>
  Sub [Delete](checkedTable As GridView)
    If Not Message.Question("Вы действительно хотите удалить сведения выбранных Клиентов Банка?", "Массовое удаление Клиентов Банка", True) = DialogResult.Yes Then Return

    Dim cur As Integer = 0, chosen = checkedTable.ChosenRows
    Cursor = Cursors.WaitCursor : Progress.Value = 0 : Progress.Maximum = chosen.Count - 1 : Progress.Visible = True
    While cur < chosen.Count
      Dim ignore = False, errorMsg As String = Nothing, status = [Delete](DirectCast(chosen(cur).Cells("RESIDENT_ID").Value, Integer), DirectCast(chosen(cur).Cells("NAMER_FOR_LIST").Value, String), ignore, errorMsg)
      If status <> OperationStatus.Success Then
        If Not ignore Then
          checkedTable.SetCurrentRow(chosen(cur).Index)
          Select Case Message.AbortRetryIgnore(errorMsg, Text, status)
            Case DialogResult.Abort : Exit While
            Case DialogResult.Retry : Continue While
          End Select
        End If
      End If
      cur += 1 : Progress.PerformStep()
    End While
    Cursor = Cursors.Default : Progress.Visible = False : MDI.DeleteDocument(MDI.MDIForm.Residents)
  End Sub
  ''' <summary>
  ''' Deletes one resident given by ID without asking for confirmation. It returns True on success
  ''' and shows the error otherwise.
  ''' </summary>
  Public Function [Delete](residentID As Integer, residentName As String) As Boolean
    Dim canIgnore = False, errorMsg As String = Nothing
    Dim status = [Delete](residentID, residentName, canIgnore, errorMsg)
    If status = OperationStatus.Success Then MDI.DeleteDocument(MDI.MDIForm.Residents) : Return True
    Message.ByType(status, errorMsg, Text)
    Return False
  End Function
  ''' <summary>
  ''' Core of the plain delete paths. It calls RESIDENTS_DELETE and maps the return codes to
  ''' messages. Code 2 and the 400–470 codes give Info rather than Error, so they are presented as
  ''' notices. All other non-zero codes and connection or execution failures stay Error.
  ''' </summary>
  Private Shared Function [Delete](residentID As Integer, residentName As String, ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
    [Delete] = OperationStatus.Error : canIgnore = False : errorMsg = Nothing
    If Not MDI.IsAccess(MDI.MDIForm.Residents, User.Access.Delete) Then errorMsg = "У пользователя отсутствуют права на удаление Клиентов Банка." : Return OperationStatus.Error

    Dim cmd = Current.Sql.NewSqlCommand("dbo.RESIDENTS_DELETE", CommandType.StoredProcedure)
    cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
    cmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)
    cmd.Parameters.AddWithValue("@UID", Current.User.UID)
    Dim info As ExecuteInfo = Sql.ExecuteCommand(cmd)
    Select Case info.Status
      Case ExecuteCommandStatus.Success
        Select Case info.ReturnValue
          Case 0 : Return OperationStatus.Success
          Case 1 : errorMsg = "Клиент Банка не найден"
          ' A resident closed for editing is reported as Info, not Error.
          Case 2 : errorMsg = "Клиент Банка закрыт для редактирования" : [Delete] = OperationStatus.Info
          Case 10 : errorMsg = "Ошибка при удалении уполномоченных лиц"
          Case 20 : errorMsg = "Ошибка при удалении иностранных контрагентов"
          Case 21 : errorMsg = "Ошибка при удалении банков иностранных контрагентов"
          Case 30 : errorMsg = "Ошибка при удалении счетов"
          Case 40 : errorMsg = "Внутренняя ошибка"
          Case 45 : errorMsg = "Ошибка при удалении информации о вхождении в группы"
          Case 50 : errorMsg = "Ошибка при удалении электронных копий документов"
          Case 60 : errorMsg = "Ошибка при удалении информации о нарушениях"
          Case 61 : errorMsg = "Ошибка при удалении информации об отправленных нарушениях"
          Case 70 : errorMsg = "Ошибка при удалении информации из журнала регистрации входящих и исходящих документов валютного контроля"
          Case 80 : errorMsg = "Ошибка при удалении информации из настроечной таблицы для выполнения заданий по расписанию"
          Case 90 : errorMsg = "Ошибка при удалении счетов за рубежом"
          Case 100 : errorMsg = "Ошибка при регистрации события"
          ' Codes 400–470 mean dependent records still point at this resident, so the plain delete
          ' refuses to remove it.
          Case 400 : errorMsg = "Cуществуют УК (ПС), оформленные на данного Клиента" : [Delete] = OperationStatus.Info
          Case 410 : errorMsg = "Cуществуют Справки о подтверждающих документах, оформленные на данного Клиента" : [Delete] = OperationStatus.Info
          Case 420 : errorMsg = "Cуществуют Справки о валютных операциях, оформленные на данного Клиента" : [Delete] = OperationStatus.Info
          Case 430 : errorMsg = "Cуществуют Справки о поступлении валюты РФ, оформленные на данного Клиента" : [Delete] = OperationStatus.Info
          Case 440 : errorMsg = "Cуществуют записи о резервировании, оформленные на данного Клиента" : [Delete] = OperationStatus.Info
          Case 450 : errorMsg = "Cуществуют записи о платежах, оформленные на данного Клиента" : [Delete] = OperationStatus.Info
          Case 470 : errorMsg = "Cуществуют записи о контрактах (договорах), оформленных на данного Клиента" : [Delete] = OperationStatus.Info
          Case Else : errorMsg = "Необработанный код возврата: " & info.ReturnValue
        End Select
      Case ExecuteCommandStatus.ConnectError : errorMsg = Message.Text.NoConnect & " " & info.Error.Message
      Case ExecuteCommandStatus.ExecuteError : errorMsg = Message.Text.ExecuteError & " " & info.Error.Message
    End Select
    ' Every failure message is prefixed with the resident's name, e.g. "Невозможно удалить Клиента
    ' Банка «Alpha». Клиент Банка не найден."
    errorMsg = String.Format("Невозможно удалить Клиента Банка «{0}». {1}.", residentName, errorMsg)
  End Function

#End Region

#Region "Edit"
  ''' <summary>
  ''' Requires rows and edit access. Or evaluates both tests, and either failing ends the call. The
  ''' dialog is opened for the current row's resident.
  ''' </summary>
  Sub Edit() Implements MDI.IMDI.Edit
    If GridResidents.RowCount = 0 Or Not MDI.IsAccess(MDI.MDIForm.Residents, User.Access.Edit) Then Exit Sub
    Using frmHost = New FrmRESIDENT(Action.Edit, Table.CurrentRow.Cells("RESIDENT_ID").Value)
      frmHost.ShowDialog()
    End Using
  End Sub
#End Region

#Region "View/Print"
  Sub View() Implements MDI.IMDI.View

  End Sub

  Sub Print() Implements MDI.IMDI.Print

  End Sub
#End Region


#End Region

  ''' <summary>
  ''' Double-clicking a row runs the same path as the Edit command, including its access check.
  ''' </summary>
  Private Sub GridResidents_CurrentRowDoubleClick(sender As Object, e As EventArgs) Handles GridResidents.CurrentRowDoubleClick
    Edit()
  End Sub

  ''' <summary>
  ''' Shared handler for the main and bulk menus. The menu is hidden unless the clicked item opens a
  ''' submenu, so opening the bulk submenu keeps it visible. Commands are matched by item Name.
  ''' </summary>
  Private Sub DocumentsContextMenu_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles DocumentsContextMenuMass.ItemClicked, DocumentsContextMenu.ItemClicked
    If Not TypeOf e.ClickedItem Is ToolStripMenuItem OrElse Not DirectCast(e.ClickedItem, ToolStripMenuItem).HasDropDownItems Then DocumentsContextMenu.Hide()
    Select Case e.ClickedItem.Name
      Case Me.menuAdd.Name : Add()
      Case Me.menuEdit.Name : Edit()
      Case Me.menuDelete.Name : Delete()
      Case Me.menuDeleteAll.Name : DeleteCascade()
      Case Me.menuLock.Name : [Lock]()
      Case Me.menuMassDelete.Name : [Delete](Table)
      Case Me.menuMassDeleteAll.Name : DeleteCascade(Table)
      Case Me.menuMassLock.Name : [Lock](Table, True)
      Case Me.menuMassUnlock.Name : [Lock](Table, False)
      ' Copies the full value stored in Tag when the menu opened, not the possibly truncated
      ' caption.
      Case Me.menuCopyValue.Name : Clipboard.SetText(Me.menuCopyValue.Tag.ToString)
      Case Me.menuSearch.Name : Table.OpenFindForm()
      Case Me.menuLog.Name : MDI.OpenLog(MDI.MDIForm.Residents)
    End Select
  End Sub
#Region "Удаление Досье"
  Private Function DeleteCascade(residentID As Integer, residentName As String, ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
    DeleteCascade = OperationStatus.Error : canIgnore = False : errorMsg = Nothing
    If Not MDI.IsAccess(MDI.MDIForm.Residents, User.Access.Delete) Then errorMsg = "У пользователя отсутствуют права на удаление Клиентов Банка." : Return OperationStatus.Error

    Dim cmd = Current.Sql.NewSqlCommand("dbo.RESIDENTS_DELETE_ALL", CommandType.StoredProcedure)
    cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
    cmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)
    cmd.Parameters.AddWithValue("@UID", Current.User.UID)
    cmd.Parameters.Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output

    Dim info As ExecuteInfo = Sql.ExecuteCommand(cmd)
    Select Case info.Status
      Case ExecuteCommandStatus.Success
        Select Case info.ReturnValue
          Case 0 : Return OperationStatus.Success
          Case 2 : errorMsg = cmd.Parameters("@ERR_MSG").Value.ToString : [DeleteCascade] = OperationStatus.Info
          ' Uses the server's message when there is one. E.g. return 5 with an empty @ERR_MSG
          ' gives "Необработанный код возврата: 5".
          Case Else : errorMsg = If(cmd.Parameters("@ERR_MSG").Value.ToString.Length > 0, cmd.Parameters("@ERR_MSG").Value.ToString, "Необработанный код возврата: " & info.ReturnValue)
        End Select
      Case ExecuteCommandStatus.ConnectError : errorMsg = Message.Text.NoConnect & " " & info.Error.Message
      Case ExecuteCommandStatus.ExecuteError : errorMsg = Message.Text.ExecuteError & " " & info.Error.Message
    End Select
    errorMsg = String.Format("Невозможно удалить Клиента Банка «{0}». {1}.", residentName, errorMsg)
  End Function

  ''' <summary>
  ''' Removes the current row's resident together with all information that refers to it. The
  ''' warning-style question must be answered Yes, and an empty grid returns before asking.
  ''' </summary>
  Sub [DeleteCascade]()
    If Table.RowCount = 0 OrElse Not Message.Question("При удалении досье произойдёт удаление сведений о Клиенте Банка и всей ссылающейся на него информации.", "Вы действительно хотите удалить досье Клиента Банка?", "Удаление досье Клиента Банка", True) = DialogResult.Yes Then Return

    Dim canIgnore = False, errorMsg As String = Nothing
    Dim status = DeleteCascade(CType(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer), CType(Table.CurrentRow.Cells("NAMER_FOR_LIST").Value, String), canIgnore, errorMsg)
    If status = OperationStatus.Success Then MDI.DeleteDocument(MDI.MDIForm.Residents) : Exit Sub

    Message.ByType(status, errorMsg, Text)
  End Sub

  ''' <summary>
  ''' Bulk dossier removal with the same abort/retry/ignore loop. canIgnore is shared across
  ''' iterations, but the core resets it to False on each call.
  ''' </summary>
  Sub [DeleteCascade](checkedTable As GridView)
    If Not Message.Question("При удалении досье произойдёт удаление сведений о Клиенте Банка и всей ссылающейся на него информации.", "Вы действительно хотите удалить досье выбранных Клиентов Банка?", "Массовое удаление досье Клиентов Банка", True) = DialogResult.Yes Then Return

    Dim cur As Integer = 0, canIgnore = False, chosen = checkedTable.ChosenRows
    Cursor = Cursors.WaitCursor : Progress.Value = 0 : Progress.Maximum = chosen.Count - 1 : Progress.Visible = True
    While cur < chosen.Count
      Dim errorMsg As String = Nothing, status = DeleteCascade(DirectCast(chosen(cur).Cells("RESIDENT_ID").Value, Integer), DirectCast(chosen(cur).Cells("NAMER_FOR_LIST").Value, String), canIgnore, errorMsg)
      If status <> OperationStatus.Success Then
        If Not canIgnore Then
          checkedTable.SetCurrentRow(chosen(cur).Index)
          Select Case Message.AbortRetryIgnore(errorMsg, Text, status)
            Case DialogResult.Abort : Exit While
            Case DialogResult.Retry : Continue While
          End Select
        End If
      End If

      cur += 1 : Progress.PerformStep()
    End While
    Cursor = Cursors.Default : Progress.Visible = False
    ' Runs once after the loop, whether it finished or was aborted.
    MDI.DeleteDocument(MDI.MDIForm.Residents)
  End Sub

  ''' <summary>
  ''' Removes one resident's dossier given by ID without confirmation. It returns True on success
  ''' and shows the error otherwise.
  ''' </summary>
  Public Function [DeleteCascade](residentID As Integer, residentName As String) As Boolean
    Dim canIgnore = False, errorMsg As String = Nothing, status = DeleteCascade(residentID, residentName, canIgnore, errorMsg)
    If status = OperationStatus.Success Then MDI.DeleteDocument(MDI.MDIForm.Residents) : Return True

    Message.ByType(status, errorMsg, Text)
    Return False
  End Function
#End Region
End Class

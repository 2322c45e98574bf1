' Shows the third parties of the current bank client in a grid and carries out the add, edit,
' delete and open/close-for-editing commands that reach it through IMDI. The shared
' RefreshThirdParty reloads the grid from dbo.THIRD_PARTY_SELECT for Current.Bank.ID and
' CurrentID.RESIDENT_ID, or only moves the selection, and does nothing while the form is closed.
' Single and mass delete and lock both go through shared worker functions that call a stored
' procedure and turn its return code into an OperationStatus and a message. The instance methods
' then either show that message through ByType or notify MDI with DeleteDocument or EditDocument.
' The mass versions walk the checked rows with a progress bar and let the user abort, retry or
' skip each failed row. The context menu mirrors the main toolbar's button states and routes its
' clicks to the same methods.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Message
Imports BCCAS.Security
Imports MDI
Imports VK.FFrmMain

Public Class FrmMDI_THIRD_PARTY : Implements IMDI
    Public ReadOnly Property MDIType As MDIForm Implements IMDI.MDIType
        Get
            Return MDIForm.ThirdParty
        End Get
    End Property

    Public ReadOnly Property Table As GridView Implements IMDI.Table
        Get
            ' Exposed through IMDI so shared code such as RefreshThirdParty can reach this grid
            ' after casting the form to IMDI, without referring to this class.
            Return GridThirdParty
        End Get
    End Property

    Public ReadOnly Property FilterMenu As ContextMenuStrip Implements IMDI.FilterMenu
        Get
            ' Callers of IMDI.FilterMenu get Nothing from this form, so it supplies no filter
            ' menu.
            Return Nothing
        End Get
    End Property

#Region "Документы"
    ''' <summary>
    ''' Обновить перечень Третьих лиц.
    ''' </summary>
    ''' <param name="type">Тип операции, выполняемой с документом.</param>
    ''' <param name="thirdPartyID">Идентификатор третьего лица.</param>
    ''' <param name="noRefresh">Признак "Только выделить строку, без обновления DataTable" (True) или 
    ''' "Обновить DataTable" (False). По-умолчанию установка значения в DataTable происходит только при первом открытии MDI-формы.</param>
    Public Shared Sub RefreshThirdParty(type As RowSelect,
                                        Optional thirdPartyID As Integer? = Nothing,
                                        Optional noRefresh As Boolean = False)
        ' Nothing is loaded or selected while the third-party form is closed, so callers may
        ' invoke this without checking first.
        If FFrmMain.IsMdiFormOpen(MDIForm.ThirdParty) Then
            Dim grid As GridView = CType(FFrmMain.GetMDIForm(MDIForm.ThirdParty), IMDI).Table

            ' The select-only path needs both the flag and an ID; with noRefresh set but no ID the
            ' code falls through to a full reload.
            If noRefresh And thirdPartyID IsNot Nothing Then
                ' The row is moved only when the current third-party ID differs from the requested
                ' one and is non-zero; for example, a current ID of 0, or a current ID of 7 with 7
                ' requested, leaves the selection as it is.
                If Not (CurrentID.THIRD_PARTY_ID = thirdPartyID Or CurrentID.THIRD_PARTY_ID = 0) Then grid.SetCurrentRow(New PrimaryKey From {{"THIRD_PARTY_ID", thirdPartyID}})
            Else
                ' The list is filtered by bank and by the current client, so its contents follow
                ' CurrentID.RESIDENT_ID at the moment of the call.
                Dim command As SqlCommand = Current.Sql.NewSqlCommand("dbo.THIRD_PARTY_SELECT", CommandType.StoredProcedure)
                command.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
                command.Parameters.AddWithValue("@RESIDENT_ID", CurrentID.RESIDENT_ID)

                Dim info As ExecuteQueryInfo = Sql.ExecuteQuery(command)
                ' On a non-zero status the error is shown and the grid keeps its previous data.
                If info.Status <> 0 Then BCCAS.Message.Error("Ошибка чтения информации Третьих лиц.", info.Error, "Третьи лица") : Exit Sub
                ' When an ID is given, its key is passed so UpdateDataSource can position on that
                ' row as type requires; otherwise no key is passed.
                grid.UpdateDataSource(info.DT, type, If(thirdPartyID.HasValue, New PrimaryKey From {{"THIRD_PARTY_ID", thirdPartyID}}, Nothing), UpdateSettings.Default)

                ' Logs the client ID that was actually sent to the procedure.
                FFrmMain.FFrmDebug.AddText("MDI: ТРЕТЬИ ЛИЦА (RESIDENT_ID=" & command.Parameters("@RESIDENT_ID").Value & ")")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Добавление записи "Третьего лица".
    ''' </summary>
    Public Sub Add() Implements IMDI.Add
        ' Without insert rights the method does nothing and shows no message.
        If IsAccess(MDIForm.ThirdParty, User.Access.Insert) Then
            'Если ранее не добавлялись клиентские третьи лица (нет открытого Клиента Банка), то выход.
            If CurrentID.RESIDENT_ID = 0 Then
                Warning("Создайте Клиента Банка, чтобы добавить сведения о Третьих лицах.", "")
                Return
            End If

            ' Action.Insert with a third-party ID of 0 opens the edit form for a new record of the
            ' current client.
            Using form As New FrmEDIT_THIRD_PARTY(Action.Insert, CurrentID.RESIDENT_ID, 0)
                If form.CanShow Then form.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Редактирование значений записи "Третьего лица".
    ''' </summary>
    Public Sub Edit() Implements IMDI.Edit
        ' An empty grid returns at once because CurrentRow would be Nothing; the edit form gets
        ' the client and third-party IDs of the selected row, not those in CurrentID.
        If GridThirdParty.RowCount = 0 Then Return
        Using form As New FrmEDIT_THIRD_PARTY(Action.Edit, GridThirdParty.CurrentRow.Cells("RESIDENT_ID").Value, GridThirdParty.CurrentRow.Cells("THIRD_PARTY_ID").Value)
            If form.CanShow Then form.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Удаление отображенного в нижней части MDI-формы значения записи "Третьего лица"
    ''' </summary>
    Public Sub [Delete]() Implements IMDI.Delete
        If Table.RowCount = 0 Then Exit Sub
        If Question("Вы действительно хотите удалить информацию о третьем лице?", "Удаление третьего лица", True) <> DialogResult.Yes Then Exit Sub

        Dim status As OperationStatus
        Dim errorMsg As String = Nothing

        ' canIgnore is passed as Nothing because a single delete has no next row to skip to; only
        ' the status and errorMsg are used.
        status = [Delete](DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer),
                          DirectCast(Table.CurrentRow.Cells("THIRD_PARTY_ID").Value, Integer),
                          DirectCast(Table.CurrentRow.Cells("NAMET").Value, String), Nothing, errorMsg)
        ' On success MDI.DeleteDocument is notified; on failure ByType shows errorMsg according to
        ' status, for example Cancelled for a record that payments still reference.
        If status = OperationStatus.Complete Then
            MDI.DeleteDocument(MDIForm.ThirdParty)
        Else
            ByType(status, errorMsg, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Массовое удаление выделеных галочками строк, показанного в <paramref name="checkedTable"/> Перечня с удаляемыми записями "Третьих лиц". 
    ''' </summary>
    ''' <param name="checkedTable">Таблица с выделенными галочками строками записей, которые необходимо массово удалить.</param>
    Public Sub [Delete](checkedTable As GridView)
        ' A single confirmation covers every checked row.
        If Question("Вы действительно хотите удалить информацию о всех выбранных третьих лицах?", "Массовое удаление третьих лиц", True) <> DialogResult.Yes Then Exit Sub

        Dim canIgnore As Boolean
        Dim status As OperationStatus
        Dim errorMsg As String

        'Удаление
        Dim rows As List(Of DataGridViewRow) = checkedTable.ChosenRows

        Dim i As Integer = 0
        Me.Cursor = Cursors.WaitCursor
        Progress.Value = 0
        Progress.Maximum = rows.Count - 1
        Progress.Visible = True

        ' i advances only after a row is finished or skipped, so Retry runs the same row again.
        Do While i < rows.Count
            errorMsg = Nothing
            status = [Delete](DirectCast(rows(i).Cells("RESIDENT_ID").Value, Integer),
                              DirectCast(rows(i).Cells("THIRD_PARTY_ID").Value, Integer),
                              DirectCast(rows(i).Cells("NAMET").Value, String), canIgnore, errorMsg)

            ' The shared Delete resets canIgnore to False and leaves it there, so every failed row
            ' reaches this prompt; the failing row is made current so the user sees which record
            ' the message refers to.
            If status <> OperationStatus.Complete AndAlso Not canIgnore Then
                checkedTable.SetCurrentRow(rows(i).Index)
                ' Abort leaves the remaining rows untouched, Retry repeats the delete for row i,
                ' and any other answer falls through to the next row.
                Select Case AbortRetryIgnore(errorMsg, [Text], status)
                    Case DialogResult.Abort : Exit Do
                    Case DialogResult.Retry : Continue Do
                End Select
            End If

            i += 1
            Progress.PerformStep()
        Loop

        ' Also reached after Abort, so the cursor and progress bar are restored and MDI is
        ' notified even when only some rows were deleted.
        Me.Cursor = Cursors.Default
        Progress.Visible = False
        MDI.DeleteDocument(MDIForm.ThirdParty)
    End Sub

    ''' <summary>
    ''' Удаление записи (Значения записи) "Третьего лица".
    ''' </summary>
    ''' <param name="residentID">Идентификатор Клинта Банка.</param>
    ''' <param name="thirdPartyID">Идентификатор третьего лица.</param>
    ''' <param name="thirdPartyName">Наименование третьего лица (для вывода сообщения).</param>
    ''' <param name="canIgnore">Возвращаемое значение: В случае неудачного выполнения 
    ''' <see langword="True" /> - нужно пропустить запись и перейти к выполнению операции для следующей записи,
    ''' <see langword="Null" /> - передумать и ни к какой записи не переходить,
    ''' <see langword="False" /> - переход к выполнению с записью невозможен, прерывание операции.
    ''' </param>
    ''' <param name="errorMsg">Возвращаемое значение: Текст ошибки.</param>
    ''' <returns>Возвращаемое значение: Если Success = Complete то будет <see langword="True" />. Если <see langword="False" />, то неудачно.</returns>
    Private Shared Function [Delete](residentID As Integer, thirdPartyID As Integer, thirdPartyName As String,
                                     ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        ' Stays Fail unless a return code marks the refusal as Cancelled; it is returned only on
        ' the failure paths below.
        Dim fail As OperationStatus = OperationStatus.Fail

        ' Outputs are reset first so that a failure in one pass of the mass loop cannot carry an
        ' old message into the next pass.
        canIgnore = False
        errorMsg = Nothing

        ' Rights are checked for each record; this message is returned without the name prefix
        ' that is added at the end.
        If Not IsAccess(MDIForm.ThirdParty, User.Access.Delete) Then
            errorMsg = "У пользователя отсутствуют права на удаление третьих лиц клиентов банка."
            Return OperationStatus.Fail
        End If

        Dim command As SqlCommand = Current.Sql.NewSqlCommand("dbo.THIRD_PARTY_DELETE", CommandType.StoredProcedure)
        command.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        command.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        command.Parameters.AddWithValue("@THIRD_PARTY_ID", thirdPartyID)
        command.Parameters.AddWithValue("@UID", Current.User.UID)

        Dim info As ExecuteInfo = Sql.ExecuteCommand(command)
        Select Case info.Status
            Case ExecuteCommandStatus.Success
                ' Only return value 0 counts as success; every other code sets a message and falls
                ' through to the common wrapper below.
                Select Case info.ReturnValue
                    Case 0 : Return OperationStatus.Complete
                    Case 1 : errorMsg = "Сведения о данном Третьем лице в системе не обнаружены"
                    ' A record closed for editing is reported as Cancelled rather than Fail, as
                    ' are the reference conflicts 300 to 320.
                    Case 2 : errorMsg = "Информация закрыта для редактирования" : fail = OperationStatus.Cancelled

                    Case 10 : errorMsg = "Внутренняя ошибка"
                    Case 100 : errorMsg = "Ошибка при регистрации события"


                    ' Codes 300, 310 and 320 mean other documents still point to this third party,
                    ' so the deletion is refused with status Cancelled.
                    Case 300 : errorMsg = "Существуют УК, ссылающиеся на данное третье лицо" : fail = OperationStatus.Cancelled
                    Case 310 : errorMsg = "Существуют платежи, ссылающиеся на данное третье лицо" : fail = OperationStatus.Cancelled
                    Case 320 : errorMsg = "Существуют ПД, ссылающиеся на данное третье лицо" : fail = OperationStatus.Cancelled

                    ' An unknown code keeps status Fail and puts the number into the message; for
                    ' example, 5 gives "Необработанный код возврата: 5".
                    Case Else : errorMsg = "Необработанный код возврата: " & info.ReturnValue
                End Select

            Case ExecuteCommandStatus.NoConnection : errorMsg = BCCAS.Message.Text.NoConnect & " " & info.Error.Message
            Case ExecuteCommandStatus.Fail : errorMsg = BCCAS.Message.Text.ExecuteError & " " & info.Error.Message
        End Select

        ' Every failure that gets this far receives the same wrapper; for example, code 310 for
        ' «X» yields "Невозможно удалить третье лицо «X». Существуют платежи, ссылающиеся на
        ' данное третье лицо." with status Cancelled.
        errorMsg = String.Format("Невозможно удалить третье лицо «{0}». {1}.", thirdPartyName, errorMsg)
        Return fail
    End Function

    ''' <summary>
    ''' Авторизация записи "Третьего лица".
    ''' </summary>
    Public Sub Authorise() Implements IMDI.Authorise
    End Sub

    ''' <summary>
    ''' Открытие/закрытие записи "Третьего лица" для редактирования.
    ''' </summary>
    Public Sub Lock() Implements IMDI.Lock
        ' An empty grid returns at once because CurrentRow would be Nothing.
        If Table.RowCount = 0 Then Exit Sub

        ' Toggles the current state: a DBNull PR_CLOSE means the record is open, so blnLock is
        ' True and closes it, while any stored value opens it again.
        Dim blnLock As Boolean = IsDBNull(Table.CurrentRow.Cells("PR_CLOSE").Value)

                Dim status As OperationStatus
                Dim errorMsg As String = Nothing

        ' Unlike Delete, the single toggle asks for no confirmation.
        status = [Lock](CType(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer),
                        CType(Table.CurrentRow.Cells("THIRD_PARTY_ID").Value, Integer),
                        CType(Table.CurrentRow.Cells("NAMET").Value, String),
                        blnLock, Nothing, errorMsg)

                ' Success notifies MDI.EditDocument; failure goes to ByType, as in Delete.
                If status = OperationStatus.Complete Then
                    MDI.EditDocument(MDIForm.ThirdParty)
                Else
                    ByType(status, errorMsg, Me.Text)
                End If
    End Sub

    ''' <summary>
    ''' Массовое закрытие/открытие выделеных галочками строк, показанного в <paramref name="checkedTable"/> Перечня, записей "Третьих лиц" для редактирования.
    ''' </summary>
    ''' <param name="checkedTable">Таблица с выделенными галочками строками записей, которые необходимо открыть/закрыть.</param>
    ''' <param name="lockRecord">Признак "Открыть/закрыть" выбранные записи.</param>
    Public Sub [Lock](checkedTable As GridView, lockRecord As Boolean)
        Dim canIgnore As Boolean
        Dim status As OperationStatus
        Dim errorMsg As String

        ' The mass version asks for no confirmation and applies the same lockRecord to every
        ' checked row, whatever that row's current PR_CLOSE is.
        Dim rows As List(Of DataGridViewRow) = checkedTable.ChosenRows

        Dim i As Integer = 0
        Me.Cursor = Cursors.WaitCursor
        Progress.Value = 0
        Progress.Maximum = rows.Count - 1
        Progress.Visible = True

        Do While i < rows.Count
            errorMsg = Nothing
            status = [Lock](DirectCast(rows(i).Cells("RESIDENT_ID").Value, Integer),
                            DirectCast(rows(i).Cells("THIRD_PARTY_ID").Value, Integer),
                            DirectCast(rows(i).Cells("NAMET").Value, String),
                            lockRecord, canIgnore, errorMsg)

            ' Same prompt logic as mass Delete: canIgnore is False on every return, so each
            ' failure asks the user to abort, retry or ignore.
            If status <> OperationStatus.Complete AndAlso Not canIgnore Then
                checkedTable.SetCurrentRow(rows(i).Index)
                Select Case AbortRetryIgnore(errorMsg, Text, status)
                    Case DialogResult.Abort : Exit Do
                    Case DialogResult.Retry : Continue Do
                End Select
            End If

            i += 1
            Progress.PerformStep()
        Loop

        Me.Cursor = Cursors.Default
        Progress.Visible = False
        ' Also called after Abort, so partial results still reach MDI.
        MDI.EditDocument(MDIForm.ThirdParty)
    End Sub

    ''' <summary>
    ''' Открытие/закрытие записи (Значения записи) "Третьего лица" для редактирования.
    ''' </summary>
    ''' <param name="residentID">Идентификатор Клинта Банка.</param>
    ''' <param name="thirdPartyID">Идентификатор третьего лица.</param>
    ''' <param name="thirdPartyName">Наименование Третьего лица (для вывода сообщения).</param>
    ''' <param name="lockRecord">Открыть или закрыть для редактирования запись.</param>
    ''' <param name="canIgnore">Возвращаемое значение: В случае неудачного выполнения 
    ''' <see langword="True" /> - нужно пропустить запись и перейти к выполнению операции для следующей записи,
    ''' <see langword="Null" /> - передумать и ни к какой записи не переходить,
    ''' <see langword="False" /> - переход к выполнению с записью невозможен, прерывание операции.
    ''' </param>
    ''' <param name="errorMsg">Возвращаемое значение: Текст ошибки.</param>
    ''' <returns>Возвращаемое значение: Если Success = Complete то будет <see langword="True" />. Если <see langword="False" />, то неудачно.</returns>
    Private Shared Function [Lock](residentID As Integer,
                                   thirdPartyID As Integer, thirdPartyName As String, lockRecord As Boolean,
                                   ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        ' No return code here maps to Cancelled, so every failure of this function returns Fail.
        Dim fail As OperationStatus = OperationStatus.Fail

        canIgnore = False
        errorMsg = Nothing

        'Проверка прав пользователя
        If Not Current.User.CanOpenClose Then
            ' Rights come from Current.User.CanOpenClose rather than IsAccess, and this message is
            ' returned without the name prefix added at the end.
            errorMsg = "У пользователя отсутствуют права на открытие / закрытие документов для редактирования."
            Return OperationStatus.Fail
        End If

        'Команда вызова хранимой процедуры
        Dim command As SqlCommand = Current.Sql.NewSqlCommand("dbo.THIRD_PARTY_LOCK", CommandType.StoredProcedure)
        command.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        command.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        command.Parameters.AddWithValue("@THIRD_PARTY_ID", thirdPartyID)
        command.Parameters.AddWithValue("@UID", Current.User.UID)
        ' A star in @PR_CLOSE closes the record and DBNull opens it, the same convention that
        ' Lock() reads from the grid's PR_CLOSE column.
        command.Parameters.AddWithValue("@PR_CLOSE", If(lockRecord, "*", DBNull.Value))
        ' Выполнение команды.
        Dim info As ExecuteInfo = Sql.ExecuteCommand(command)
        Select Case info.Status
            Case ExecuteCommandStatus.Success
                Select Case info.ReturnValue
                    Case 0 : Return OperationStatus.Complete
                    Case 1 : errorMsg = "Сведения о данном Третьем лице в системе не обнаружены"

                    Case 10 : errorMsg = "Внутренняя ошибка"
                    Case 100 : errorMsg = "Ошибка при регистрации события"

                    Case Else : errorMsg = "Необработанный код возврата: " & info.ReturnValue
                End Select

            Case ExecuteCommandStatus.NoConnection : errorMsg = BCCAS.Message.Text.NoConnect & " " & info.Error.Message
            Case ExecuteCommandStatus.Fail : errorMsg = BCCAS.Message.Text.ExecuteError & " " & info.Error.Message
        End Select

        ' The verb follows lockRecord; for example, closing «X» after code 1 gives "Ошибка при
        ' закрытии информации для редактирования третьего лица «X». Сведения о данном Третьем лице
        ' в системе не обнаружены."
        errorMsg = String.Format("Ошибка при {0} информации для редактирования третьего лица «{1}». {2}.", If(lockRecord, "закрытии", "открытии"), thirdPartyName, errorMsg)
        Return fail
    End Function

    ''' <summary>
    ''' Просмотра записи "Третьего лица".
    ''' </summary>
    Public Sub View() Implements IMDI.View
    End Sub

    ''' <summary>
    ''' Печать выбранной строки записи, отображенной в основном окне MDI-формы.
    ''' </summary>
    Public Sub Print() Implements IMDI.Print
    End Sub
#End Region

    Private Sub FrmMDI_THIRD_PARTY_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Позиционирование на Третьем лице
        Dim thirdPartyID As Integer = 0
        ' When the form opens over a payment, PD or SPD window, the third party referenced there
        ' is preselected; any other window leaves the ID at 0.
        Select Case FFrmMain.GetActiveMDIFormType(True)
            Case MDIForm.Oplata : thirdPartyID = CurrentID.OPL_THIRD_PARTY_ID
            Case MDIForm.PD : thirdPartyID = CurrentID.PD_THIRD_PARTY_ID
            Case MDIForm.SPD : thirdPartyID = CurrentID.SPD_PD_THIRD_PARTY_ID
        End Select

        ' RowSelect.Necessary positions on the given ID; without an ID the whole list loads with
        ' RowSelect.All.
        If thirdPartyID <> 0 Then
            RefreshThirdParty(RowSelect.Necessary, thirdPartyID)
        Else
            RefreshThirdParty(RowSelect.All)
        End If
    End Sub

#Region "Обработка кликов контекстного меню"
    Private Sub DocumentsContextMenu_Opening(sender As Object, e As CancelEventArgs) Handles DocumentsContextMenu.Opening
        ' Menu items copy the enabled state, text and images of the main window's buttons, so the
        ' menu offers the same actions the buttons currently allow.
        menuAdd.Enabled = FFrmMain.btnAdd.Enabled
        menuEdit.Enabled = FFrmMain.btnEdit.Enabled
        menuEdit.Text = FFrmMain.btnEdit.Text
        menuDelete.Enabled = FFrmMain.btnDelete.Enabled
        menuAdd.Image = FFrmMain.btnAdd.Image
        menuEdit.Image = FFrmMain.btnEdit.Image
        menuDelete.Image = FFrmMain.btnDelete.Image
        menuLock.Image = FFrmMain.btnCloseOpen.Image

        menuLock.Enabled = FFrmMain.btnCloseOpen.Enabled
        menuLock.Text = FFrmMain.btnCloseOpen.Text

        ' The mass submenu is enabled only when rows are checked, and its caption shows their
        ' number, for example "Операции с выбранными объектами (3)".
        If Table.ChosenRowCount > 0 Then
            menuMass.Text = "Операции с выбранными объектами (" & Table.ChosenRowCount & ")"
            menuMass.Enabled = True
        Else
            menuMass.Text = "Операции с выбранными объектами"
            menuMass.Enabled = False
        End If

        ' The menu's screen position is converted to grid coordinates to test whether it opened
        ' over a data cell; the value offered for copying is still that of the current cell.
        Dim Point As Point = Table.PointToClient(DocumentsContextMenu.Location)
        Dim hti As DataGridView.HitTestInfo = Table.HitTest(Point.X, Point.Y)

        If hti.ColumnIndex >= 0 AndAlso hti.RowIndex >= 0 AndAlso
            Table.RowCount > 0 AndAlso TypeOf Table.CurrentCell Is DataGridViewTextBoxCell AndAlso
            Not String.IsNullOrWhiteSpace(Table.CurrentCell.FormattedValue) Then
            Dim cellValue As String = Table.CurrentCell.FormattedValue.ToString

            ' Only the caption is shortened: an 80-character value shows its first 50 characters
            ' followed by " ... ", while Tag keeps the full text for copying.
            If cellValue.Length <= 50 Then
                menuCopyValue.Text = String.Format("Копировать «{0}»", cellValue)
            Else
                menuCopyValue.Text = String.Format("Копировать «{0} ... »", cellValue.Substring(0, 50))
            End If

            menuCopyValue.Tag = cellValue
            menuCopyValue.Visible = True
        Else
            menuCopyValue.Visible = False
        End If

        ' Search and the log are enabled only when the grid has rows.
        menuSearch.Enabled = (Table.RowCount > 0)
        menuLog.Enabled = Table.RowCount > 0
    End Sub

    Private Sub DocumentsContextMenu_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles DocumentsContextMenu.ItemClicked, menuMass.DropDownItemClicked
        ' The menu is closed unless the clicked item opens a submenu, so clicking the
        ' mass-operations parent keeps the menu open for its dropdown.
        If TypeOf e.ClickedItem IsNot ToolStripMenuItem OrElse Not DirectCast(e.ClickedItem, ToolStripMenuItem).HasDropDownItems Then DocumentsContextMenu.Hide()

        ' Items are matched by Name, and this handler also receives menuMass dropdown clicks, so
        ' the mass items are dispatched here as well.
        Select Case e.ClickedItem.Name
            Case menuAdd.Name : Add()
            Case menuEdit.Name : Edit()
            Case menuDelete.Name : [Delete]()
            Case menuLock.Name : [Lock]()

            Case menuMassDelete.Name : [Delete](Table)
            ' Mass lock and unlock share one method; the flag selects closing (True) or opening
            ' (False).
            Case menuMassLock.Name : [Lock](Table, True)
            Case menuMassUnlock.Name : [Lock](Table, False)

            ' Tag was filled during Opening, which shows this item only when a non-blank value was
            ' found.
            Case menuCopyValue.Name : Clipboard.SetText(menuCopyValue.Tag.ToString)
            Case menuSearch.Name : Table.OpenFindForm()
            Case menuLog.Name : OpenLog(MDIForm.ThirdParty)
        End Select
    End Sub
#End Region

    Private Sub GridThirdParty_CurrentRowChanged(sender As Object, gridEventArgs As GridView.ChangesArgs) Handles GridThirdParty.CurrentRowChanged
        ' Row changes are passed to SelectDocument only while the grid reports IsActive.
        If GridThirdParty.IsActive Then SelectDocument(MDIForm.ThirdParty)
    End Sub

    Private Sub GridThirdParty_CurrentRowDoubleClick(sender As Object, e As EventArgs) Handles GridThirdParty.CurrentRowDoubleClick
        ' A double-click runs the same Edit as the context menu item.
        Edit()
    End Sub
End Class

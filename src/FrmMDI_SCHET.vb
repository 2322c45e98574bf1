' Shows the bank client's accounts in a grid inside an MDI child form and exposes add, edit,
' delete, open/close and log actions through the IMDI interface, so the main window's toolbar and
' this form's context menu drive the same methods. The shared RefreshSchet reads the current
' client's accounts with dbo.SCHET_SELECT for the current bank and MDI.CurrentID.RESIDENT_ID, then
' pushes the table into whichever accounts form is open. On load, the form takes the account ID
' linked to the previously active payment, VO or SVO form so that account becomes the current row.
' Locking and deletion each work in three layers: a single-row action on the current row, a batch
' loop over chosen rows with Abort/Retry/Ignore, and a shared function that calls a stored
' procedure and maps its return code to an OperationStatus and a message. After every single or
' batch change, the MDI framework is notified through EditDocument or DeleteDocument.
Option Explicit On
Option Infer Off
Imports BCCAS
Imports BCCAS.Security
Imports BCCAS.Data
Imports Message = BCCAS.Message

Public Class FrmMDI_SCHET : Implements MDI.IMDI
    ''' <summary>
    ''' Tells the MDI framework that this form is the accounts form.
    ''' </summary>
    Public ReadOnly Property MDIType() As MDI.MDIForm Implements MDI.IMDI.MDIType
        Get
            Return MDI.MDIForm.Scheta
        End Get
    End Property

    Public ReadOnly Property Table() As GridView Implements MDI.IMDI.Table
        Get
            Return Me.GridSchet
        End Get
    End Property

    ''' <summary>
    ''' This form has no filter menu, so it returns Nothing.
    ''' </summary>
    Public ReadOnly Property FilterMenu() As ContextMenuStrip Implements MDI.IMDI.FilterMenu
        Get
            Return Nothing
        End Get
    End Property


    ''' <summary>
    ''' Обновление всех данных по счетам определенного клиента банка
    ''' </summary>
    ''' <param name="type">Тип отбора данных RowsType</param>
    ''' <param name="schetID">ID Счета (если задан, то обновляются данные по указанному Счету, иначе обновляются данные по всем Счетам Клиента Банка)</param>
    Public Shared Sub RefreshSchet(ByVal type As RowSelect, Optional ByVal schetID As Integer? = Nothing, Optional ByVal noRefresh As Boolean = False)
        ' Callers can call this whatever form is active; if no accounts form is open, nothing
        ' happens.
        If FFrmMain.IsMdiFormOpen(MDI.MDIForm.Scheta) Then
            With CType(FFrmMain.GetMDIForm(MDI.MDIForm.Scheta), MDI.IMDI).Table

                ' With noRefresh and a known ID, no query runs and only the grid position changes.
                ' For example, current SCHET_ID 7 and schetID 12 moves to 12, while current 0 or
                ' 12 leaves the grid alone. noRefresh without an ID falls through to a full
                ' reload.
                If noRefresh And schetID IsNot Nothing Then
                    If Not (MDI.CurrentID.SCHET_ID = schetID OrElse MDI.CurrentID.SCHET_ID = 0) Then
                        .SetCurrentRow(New PrimaryKey From {{"SCHET_ID", schetID}})
                    End If
                    Exit Sub
                End If

                ' Rows are filtered to the current bank and to the client selected in
                ' MDI.CurrentID, so the grid only lists that client's accounts.
                Dim Query As System.Data.SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SCHET_SELECT", CommandType.StoredProcedure)
                Query.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
                Query.Parameters.AddWithValue("@RESIDENT_ID", MDI.CurrentID.RESIDENT_ID)
                Dim result As ExecuteQueryInfo = Sql.ExecuteQuery(Query)
                ' Any status other than Completed shows an error and leaves the grid's existing
                ' rows untouched.
                If Not result.Status = ExecuteCommandStatus.Completed Then
                    Message.Error("Ошибка чтения информации Счетов Клиента Банка.", result.Error, "Счета Клиента Банка")
                    Exit Sub
                End If

                ' A Nothing schetID passes no key, so only the RowSelect type decides positioning;
                ' otherwise the row with that SCHET_ID is targeted.
                .UpdateDataSource(result.DT, type, If(schetID Is Nothing, Nothing, New PrimaryKey From {{"SCHET_ID", schetID}}), UpdateSettings.Default)

                FFrmMain.FFrmDebug.AddText("MDI: СЧЕТА (RESIDENT_ID=" & Query.Parameters("@RESIDENT_ID").Value & ")")
            End With
        End If
    End Sub

    Private Sub FrmMDI_SCHET_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim schetID As Integer = 0

        ' Passing True asks for the form type that was active before this one. Only the payment,
        ' VO and SVO forms supply an account ID; any other form leaves 0.
        Select Case FFrmMain.GetActiveMDIFormType(True)
            Case MDI.MDIForm.Oplata
                schetID = MDI.CurrentID.OPL_SCHET_ID
            Case MDI.MDIForm.VO
                schetID = MDI.CurrentID.VO_SCHET_ID
            Case MDI.MDIForm.SVO
                schetID = MDI.CurrentID.SVO_SCHET_ID
        End Select

        ' The Integer is used as a Boolean, so only a nonzero ID counts. An OPL_SCHET_ID of 5
        ' gives RefreshSchet(Current, 5), and 0 reloads with RowSelect.All.
        If schetID Then
            RefreshSchet(RowSelect.Current, schetID)
        Else
            RefreshSchet(RowSelect.All)
        End If
    End Sub

#Region "== ADO =="
    Public Sub Authorise() Implements MDI.IMDI.Authorise
    End Sub
    Public Sub Lock() Implements MDI.IMDI.Lock
        ' RowCount used as a Boolean: the action runs only when the grid has at least one row.
        If GridSchet.RowCount Then

            ' The action toggles the row's state. A NULL PR_CLOSE means the account is open, so
            ' lockRecord is True and the call closes it; a filled PR_CLOSE opens it.
            Dim lockRecord As Boolean = IsDBNull(Table.CurrentRow.Cells("PR_CLOSE").Value)
            Dim lockStatus As OperationStatus
            Dim lockError As String = Nothing
            ' A literal False is passed for the ByRef ignore flag, so any "not found" hint the
            ' worker returns is discarded in single-row mode.
            lockStatus = Lock(CInt((Table.CurrentRow.Cells("RESIDENT_ID").Value)), CInt(Table.CurrentRow.Cells("SCHET_ID").Value), CStr(Table.CurrentRow.Cells("N_SCHET").Value), lockRecord, False, lockError)
            If lockStatus = OperationStatus.Completed Then
                MDI.EditDocument(MDI.MDIForm.Scheta)
            Else
                Message.ByType(lockStatus, lockError, Me.Text)
            End If

        End If
    End Sub
    ''' <summary>
    ''' Unlike the single-row Lock, this does not toggle. lockRecord True closes every chosen row
    ''' and False opens every one, whatever state each row is in now.
    ''' </summary>
    Public Sub Lock(ByVal checkedTable As GridView, ByVal lockRecord As Boolean)
        Dim currentRow As Integer
        Dim canIgnore As Boolean
        Dim rows As List(Of DataGridViewRow) = checkedTable.ChosenRows

        Me.Cursor = Cursors.WaitCursor
        Progress.Value = 0
        ' The bar steps once for each row the loop moves past; a Retry does not step.
        Progress.Maximum = rows.Count - 1
        Progress.Visible = True

        currentRow = 0
        ' The index only advances once a row has been resolved, so Continue While on Retry sends
        ' the same row to the server again.
        While currentRow < rows.Count
            Dim lockError As String = Nothing
            Dim lockStatus As OperationStatus = Lock(DirectCast(rows(currentRow).Cells("RESIDENT_ID").Value, Integer),
                                                    DirectCast(rows(currentRow).Cells("SCHET_ID").Value, Integer),
                                                    DirectCast(rows(currentRow).Cells("N_SCHET").Value, String),
                                                    lockRecord, canIgnore, lockError)
            ' Failures flagged canIgnore, which only the "account not found" code 15 sets, are
            ' skipped without asking. Every other failure stops and asks the user.
            If Not lockStatus = OperationStatus.Completed AndAlso Not canIgnore Then
                ' Moves the grid to the failing row, so the user can see which account the message
                ' is about.
                checkedTable.SetCurrentRow(rows.Item(currentRow).Index)
                Select Case Message.AbortRetryIgnore(lockError, Me.Text, lockStatus)
                    Case System.Windows.Forms.DialogResult.Abort
                        Exit While
                    Case System.Windows.Forms.DialogResult.Retry
                        Continue While
                    ' Ignore falls out of the Select and continues with the next row.
                    Case Else
                        ' игнорируем наличие объекта
                End Select
            End If
            currentRow += 1
            Progress.PerformStep()
        End While

        Me.Cursor = Cursors.Default
        Progress.Visible = False
        ' Called once after the loop, including after Abort, so rows already changed before the
        ' stop are still reported.
        MDI.EditDocument(MDI.MDIForm.Scheta)
    End Sub

    ''' <summary>
    ''' Checks CanOpenClose before touching the database; without it, this returns ServerError and a
    ''' message. PR_CLOSE "*" closes the account and DBNull opens it. Return code 0 gives Completed,
    ''' and code 15 also sets canIgnore.
    ''' </summary>
    Private Shared Function Lock(ByVal residentID As Integer, ByVal schetID As Integer, ByVal schetNumber As String, ByVal lockRecord As Boolean, ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        ' Every failure path returns this value; only return code 0 returns Completed.
        Dim defaultStatus As OperationStatus = OperationStatus.ServerError
        canIgnore = False
        errorMsg = Nothing

        If Not Current.User.CanOpenClose Then
            ' У пользователя нет полномочий на открытие / закрытие 
            errorMsg = "У пользователя отсутствуют права на открытие / закрытие документов для редактирования."
            Return defaultStatus
        End If

        Dim Query As System.Data.SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SCHET_CLOSE_OPEN", CommandType.StoredProcedure)
        Query.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        Query.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        Query.Parameters.AddWithValue("@SCHET_ID", schetID)
        Query.Parameters.AddWithValue("@UID", Current.User.UID)
        ' CObj gives both branches of If the type Object, so the string and DBNull can share one
        ' expression.
        Query.Parameters.AddWithValue("@PR_CLOSE", If(lockRecord, "*", CObj(DBNull.Value)))
        Dim result As ExecuteInfo = Sql.ExecuteCommand(Query)
        Select Case result.Status
            Case ExecuteCommandStatus.Completed
                Select Case result.ReturnValue
                    Case 0 ' Операция выполнена успешно
                        Return OperationStatus.Completed
                    Case 10 ' Внутренняя ошибка
                        errorMsg = "Внутренняя ошибка"
                    Case 15 ' Документ не найден
                        errorMsg = "Счет не найден"
                        canIgnore = True
                    Case 100 ' Ошибка при регистрации события
                        errorMsg = "Ошибка при регистрации события"
                    Case Else
                        errorMsg = "Необработанный код возврата: " & result.ReturnValue
                End Select
            ' Connection and query failures append the exception text. Any other status leaves
            ' errorMsg Nothing, so the final sentence ends without a detail.
            Case ExecuteCommandStatus.ConnectError : errorMsg = Message.Text.NoConnect & " " & result.Error.Message
            Case ExecuteCommandStatus.QueryError : errorMsg = Message.Text.ExecuteError & " " & result.Error.Message
        End Select
        ' Reached only on failure, because success returns earlier. The detail is wrapped with the
        ' action ("closing" or "opening") and the account number.
        errorMsg = String.Format("Ошибка при {0} информации для редактирования Счета «{1}». {2}.", If(lockRecord, "закрытии", "открытии"), schetNumber, errorMsg)
        Return defaultStatus
    End Function

    Public Sub Add() Implements MDI.IMDI.Add
        ' Needs write access. A RESIDENT_ID of 0 means no client is selected, so a warning is
        ' shown instead of the form.
        If MDI.IsAccess(MDI.MDIForm.Scheta, User.Access.Write) Then
            If MDI.CurrentID.RESIDENT_ID = 0 Then
                Message.Warning("Создайте Клиента Банка, чтобы добавить сведения о Счетах в уполномоченном банке.", "")
            Else
                ' Insert mode gets account ID 0 because the account does not exist yet.
                Using EDIT As New FrmEDIT_SCHET(Action.Insert, MDI.CurrentID.RESIDENT_ID, 0)
                    ' The edit form can refuse to open through CanShow, for example when it fails
                    ' to prepare.
                    If EDIT.CanShow Then EDIT.ShowDialog()
                End Using
            End If
        End If
    End Sub
    Public Sub Edit() Implements MDI.IMDI.Edit
        If GridSchet.RowCount Then
            ' Opens the editor on the current row's client and account IDs.
            Using EDIT As New FrmEDIT_SCHET(Action.Edit, CInt(GridSchet.CurrentRow.Cells("RESIDENT_ID").Value), CInt(GridSchet.CurrentRow.Cells("SCHET_ID").Value))
                If EDIT.CanShow Then EDIT.ShowDialog()
            End Using
        End If
    End Sub
    Public Sub Delete() Implements MDI.IMDI.Delete
        ' An empty grid has no current row to read, so the method returns at once.
        If Me.Table.RowCount = 0 Then Exit Sub

        If Message.Question("Вы действительно хотите удалить информацию о счёте?", "Удаление счёта", True) = DialogResult.Yes Then
            Dim status As OperationStatus
            Dim error_ As String = Nothing
            ' The ByRef ignore argument is a literal False here, so its returned value is dropped.
            status = Delete(DirectCast(Me.Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer), DirectCast(Me.Table.CurrentRow.Cells("SCHET_ID").Value, Integer), DirectCast(Me.Table.CurrentRow.Cells("N_SCHET").Value, String), False, error_)
            If status = OperationStatus.Completed Then
                ' On success, the framework is told a Scheta document was deleted.
                MDI.DeleteDocument(MDI.MDIForm.Scheta)
            Else
                Message.ByType(status, error_, Me.Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Asks for confirmation once for the whole batch, then follows the same Abort/Retry/Ignore
    ''' loop as the batch Lock. The shared Delete never sets canIgnore to True, so every failed row
    ''' prompts the user.
    ''' </summary>
    Public Sub Delete(ByVal checkedTable As GridView)
        Dim currentRow As Integer
        Dim canIgnore As Boolean

        If Message.Question("Вы действительно хотите удалить выбранные счета Клиента Банка?", "Массовое удаление счетов", True) <> DialogResult.Yes Then
            Exit Sub
        End If

        Dim rows As List(Of DataGridViewRow) = checkedTable.ChosenRows

        Me.Cursor = Cursors.WaitCursor
        Progress.Value = 0
        Progress.Maximum = rows.Count - 1
        Progress.Visible = True

        currentRow = 0
        While currentRow < rows.Count
            Dim deleteError As String = Nothing
            Dim deleteStatus As OperationStatus = Delete(DirectCast(rows(currentRow).Cells("RESIDENT_ID").Value, Integer),
                                                         DirectCast(rows(currentRow).Cells("SCHET_ID").Value, Integer),
                                                         DirectCast(rows(currentRow).Cells("N_SCHET").Value, String),
                                                         canIgnore, deleteError)
            If Not deleteStatus = OperationStatus.Completed AndAlso Not canIgnore Then
                checkedTable.SetCurrentRow(rows.Item(currentRow).Index)
                Select Case Message.AbortRetryIgnore(deleteError, Me.Text, deleteStatus)
                    Case System.Windows.Forms.DialogResult.Abort
                        Exit While
                    Case System.Windows.Forms.DialogResult.Retry
                        Continue While
                    Case Else
                        ' игнорируем наличие объекта
                End Select
            End If
            currentRow += 1
            Progress.PerformStep()
        End While

        Me.Cursor = Cursors.Default
        Progress.Visible = False
        ' Called once after the loop even if no row was deleted or the user aborted.
        MDI.DeleteDocument(MDI.MDIForm.Scheta)
    End Sub

    ''' <summary>
    ''' Checks Delete access before calling dbo.SCHET_DELETE. Code 0 gives Completed. Codes 30
    ''' (closed) and 140 to 170 (referenced by other documents or records) give ByPass. Every other
    ''' outcome gives ServerError.
    ''' </summary>
    Private Shared Function Delete(ByVal residentID As Integer, ByVal schetID As Integer, ByVal schetNumber As String, ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        Dim defaultStatus As OperationStatus = OperationStatus.ServerError
        canIgnore = False
        errorMsg = Nothing

        If Not MDI.IsAccess(MDI.MDIForm.Scheta, User.Access.Delete) Then
            ' У пользователя нет полномочий на удаление информации Счетов Клиентов Банка
            errorMsg = "У пользователя отсутствуют права на удаление Счетов Клиентов Банка."
            Return defaultStatus
        End If

        Dim Query As System.Data.SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SCHET_DELETE", System.Data.CommandType.StoredProcedure)
        Query.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        Query.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        Query.Parameters.AddWithValue("@SCHET_ID", schetID)
        Query.Parameters.AddWithValue("@UID", Current.User.UID)

        Dim DeleteResult As ExecuteInfo = Sql.ExecuteCommand(Query)
        Select Case DeleteResult.Status
            Case ExecuteCommandStatus.Completed
                Select Case DeleteResult.ReturnValue
                    Case 0 ' Операция выполнена успешно
                        Return OperationStatus.Completed
                    Case 10 ' Внутренняя ошибка
                        errorMsg = "Внутренняя ошибка"
                    Case 20 ' Документ не найден
                        errorMsg = "Счет не найден"
                    Case 30 ' Документ закрыт для редактирования
                        errorMsg = "Счет закрыт для редактирования"
                        ' ByPass marks an expected refusal rather than a server error; the status
                        ' reaches Message.ByType or AbortRetryIgnore together with the text.
                        defaultStatus = OperationStatus.ByPass
                    Case 100 ' Ошибка при регистрации события
                        errorMsg = "Ошибка при регистрации события"
                    Case 140 ' Есть связанные Справки о валютных сделках
                        errorMsg = "Существуют Справки о валютных операциях, ссылающиеся на данный счёт"
                        defaultStatus = OperationStatus.ByPass
                    Case 150 ' Есть связанные Справки о поступлении средств
                        errorMsg = "Существуют Справки о поступлении валюты РФ, ссылающиеся на данный счёт"
                        defaultStatus = OperationStatus.ByPass
                    Case 160 ' Есть связанные Платежи
                        errorMsg = "Существуют платежи, ссылающиеся на данный счёт"
                        defaultStatus = OperationStatus.ByPass
                    Case 170 ' Есть связанные записи в Резервировании
                        errorMsg = "Существуют записи о резервировании, ссылающиеся на данный счёт"
                        defaultStatus = OperationStatus.ByPass
                    Case Else
                        errorMsg = "Необработанный код возврата: " & DeleteResult.ReturnValue
                End Select
            Case ExecuteCommandStatus.ConnectError : errorMsg = Message.Text.NoConnect & " " & DeleteResult.Error.Message
            Case ExecuteCommandStatus.QueryError : errorMsg = Message.Text.ExecuteError & " " & DeleteResult.Error.Message
        End Select
        ' Only failures get here. The detail is prefixed with the account number in guillemets.
        errorMsg = String.Format("Невозможно удалить счет «{0}». {1}.", schetNumber, errorMsg)
        Return defaultStatus
    End Function

    Public Sub View() Implements MDI.IMDI.View
    End Sub
    Public Sub Print() Implements MDI.IMDI.Print
    End Sub

#End Region
#Region "<< Контекстное меню >>"
    Private Sub DocumentsContextMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DocumentsContextMenu.Opening
        ' Copies the main toolbar buttons' enabled state, text and images, so the menu offers
        ' exactly what the toolbar allows at that moment.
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

        ' Batch operations are enabled only when rows are chosen, and the label shows how many.
        If Table.ChosenRowCount > 0 Then
            menuMass.Text = "Операции с выбранными объектами (" & CStr(Table.ChosenRowCount) & ")"
            menuMass.Enabled = True
        Else
            menuMass.Text = "Операции с выбранными объектами"
            menuMass.Enabled = False
        End If

        With Me.Table
            ' The menu's screen location is converted to grid coordinates. The copy item then
            ' appears only if the menu opened over a cell and the current cell is a non-blank text
            ' cell.
            Dim selPoint As Point = .PointToClient(DocumentsContextMenu.Location)
            Dim ht As DataGridView.HitTestInfo = .HitTest(selPoint.X, selPoint.Y)
            If ht.ColumnIndex >= 0 AndAlso ht.RowIndex >= 0 AndAlso .RowCount > 0 AndAlso TypeOf (.CurrentCell) Is DataGridViewTextBoxCell AndAlso Not String.IsNullOrWhiteSpace(CStr(.CurrentCell.FormattedValue)) Then
                Dim CellValue As String = .CurrentCell.FormattedValue.ToString

                ' The label is cut to 50 characters while Tag keeps the full value. A 60-character
                ' value shows its first 50 characters followed by " ... ", yet all 60 are copied.
                If CellValue.Length <= 50 Then
                    menuCopyValue.Text = String.Format("Копировать «{0}»", CellValue)
                Else
                    menuCopyValue.Text = String.Format("Копировать «{0} ... »", CellValue.Substring(0, 50))
                End If
                menuCopyValue.Tag = CellValue
                menuCopyValue.Visible = True
            Else
                menuCopyValue.Visible = False
            End If
        End With

        menuSearch.Enabled = Table.RowCount > 0
        menuLog.Enabled = Table.RowCount > 0
    End Sub
    Private Sub DocumentsContextMenu_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles DocumentsContextMenu.ItemClicked, menuMass.DropDownItemClicked
        ' The menu is hidden unless the clicked item has a submenu, so clicking the batch item
        ' leaves its drop-down open.
        If Not TypeOf (e.ClickedItem) Is ToolStripMenuItem OrElse Not CType(e.ClickedItem, ToolStripMenuItem).HasDropDownItems Then
            Me.DocumentsContextMenu.Hide()
        End If

        ' Dispatches by item Name. Batch items reach this handler through
        ' menuMass.DropDownItemClicked.
        Select Case e.ClickedItem.Name
            Case menuAdd.Name
                Add()

            Case menuEdit.Name
                Edit()

            Case menuDelete.Name
                Delete()

            Case menuLock.Name
                Lock()

            Case menuMassDelete.Name
                Delete(Table)

            Case menuMassLock.Name
                Lock(Table, True)

            Case menuMassUnlock.Name
                Lock(Table, False)

            Case menuCopyValue.Name
                ' Copies from Tag, which holds the untruncated value set when the menu opened.
                Clipboard.SetText(menuCopyValue.Tag.ToString())

            Case menuSearch.Name
                Table.OpenFindForm()

            Case menuLog.Name
                MDI.OpenLog(MDI.MDIForm.Scheta)
        End Select
    End Sub
#End Region

    Private Sub GridSchet_CurrentRowChanged(ByVal sender As Object, ByVal e As GridView.ChangesArgs) Handles GridSchet.CurrentRowChanged
        ' Tells the framework about the new selection only while the grid reports IsActive.
        If GridSchet.IsActive Then
            MDI.SelectDocument(MDI.MDIForm.Scheta)
        End If
    End Sub

    ''' <summary>
    ''' A double-click opens the same editor as the Edit action.
    ''' </summary>
    Private Sub GridSchet_CurrentRowDoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles GridSchet.CurrentRowDoubleClick
        Edit()
    End Sub
End Class

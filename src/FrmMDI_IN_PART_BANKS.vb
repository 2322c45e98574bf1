' Shows, in an MDI child form, the banks of one partner chosen in a combo box, and carries out the
' row operations on them. The shared RefreshInPartBanks finds the open instance through FFrmMain
' and either moves the grid cursor or reloads the grid from dbo.IN_PART_BANKS_SELECT, using the
' bank, resident and partner IDs held in CurrentID. Lock/unlock and delete work on the current row
' or on the chosen rows; each path goes through a shared function that runs a stored procedure and
' turns its return code into an OperationStatus and a message. Bulk loops let the user abort,
' retry or ignore each failed row. The context menu copies its enabled state, text and images from
' the main form's toolbar buttons.
Imports MDI
Imports BCCAS
Imports BCCAS.Security.User
Imports BCCAS.Security

Public Class FrmMDI_IN_PART_BANKS
    Implements MDI.IMDI


#Region "Реализация интерфейса IMDI"

    ''' <summary>
    ''' Other code uses this value with FFrmMain.IsMdiFormOpen and GetMDIForm to find this form.
    ''' </summary>
    Public ReadOnly Property MDIType() As MDIForm Implements MDI.IMDI.MDIType
        Get
            Return MDIForm.InPartBanks
        End Get
    End Property

    ''' <summary>
    ''' RefreshInPartBanks reaches this grid through the IMDI cast, not through the concrete form
    ''' type.
    ''' </summary>
    Public ReadOnly Property Table() As Data.GridView Implements MDI.IMDI.Table
        Get
            Return GridInPartBanks
        End Get
    End Property

    Public ReadOnly Property FilterMenu() As System.Windows.Forms.ContextMenuStrip Implements MDI.IMDI.FilterMenu
        Get
            ' The form has no filter menu, so callers always get Nothing here.
            Return Nothing
        End Get
    End Property

    ''' <summary>Обновление грида в соответствии с выбранным видом</summary>
    Public Shared Sub RefreshInPartBanks(ByVal type As Data.RowSelect, Optional ByVal inPartBankID As Integer? = Nothing, Optional ByVal noRefresh As Boolean = False)
        ' Shared, so any form can call it without holding a reference; if the form is not open the
        ' call quietly does nothing.
        If Not FFrmMain.IsMdiFormOpen(MDIForm.InPartBanks) Then Return

        'Ссылка на таблицу
        Dim banksTable As Data.GridView = DirectCast(FFrmMain.GetMDIForm(MDIForm.InPartBanks), IMDI).Table
        ' A second cast to the concrete form type is needed because IMDI exposes only the grid,
        ' not the partner combo box.
        Dim cmbInPart As ComboBox = DirectCast(FFrmMain.GetMDIForm(MDIForm.InPartBanks), FrmMDI_IN_PART_BANKS).cmbInPart

        'Обновление данных для новых иностранных контрагентов
        If cmbInPart.SelectedValue <> CurrentID.PARTNER_ID And CurrentID.PARTNER_ID <> Nothing Then
            cmbInPart.SelectedValue = CurrentID.PARTNER_ID
            noRefresh = False
        End If

        ' Cheap path, taken only when noRefresh is True and an ID was given. For example, with
        ' inPartBankID 7 and CurrentID.PARTNER_BANK_ID 3, the row with key 7 becomes current. If
        ' the current ID already equals the requested one, or is Nothing, nothing happens.
        If noRefresh And inPartBankID.HasValue Then
            If CurrentID.PARTNER_BANK_ID = inPartBankID Or CurrentID.PARTNER_BANK_ID = Nothing Then
            Else
                ' Rows are matched on the IN_PART_BANK_ID key column.
                banksTable.SetCurrentRow(New Data.PrimaryKey From {{"IN_PART_BANK_ID", inPartBankID}})
            End If
        Else
            'Читаем информацию из СКБД
            Dim cmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.IN_PART_BANKS_SELECT", CommandType.StoredProcedure)
            ' The filter comes from global state, so CurrentID must already point at the right
            ' resident and partner before this is called.
            cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
            cmd.Parameters.AddWithValue("@RESIDENT_ID", CurrentID.RESIDENT_ID)
            cmd.Parameters.AddWithValue("@PARTNER_ID", CurrentID.PARTNER_ID)

            ' On failure an error box is shown and the sub exits before the grid is touched, so
            ' the old rows stay visible.
            Dim executeInfo As Security.ExecuteQueryInfo = Sql.ExecuteQuery(cmd)
            If executeInfo.Status <> ExecuteCommandStatus.Success Then _
                Message.Error("Ошибка чтения информации Банков Иностранного Контрагента.", executeInfo.Error, "Банки Иностранного Контрагента") : Exit Sub

            'Обновляем таблицу
            banksTable.UpdateDataSource(executeInfo.DT, type, If(inPartBankID.HasValue, New Data.PrimaryKey From {{"IN_PART_BANK_ID", inPartBankID}}, Nothing), Data.UpdateSettings.Default)

            ' The debug log records the parameter values actually sent to the procedure.
            FFrmMain.FFrmDebug.AddText("MDI: БКА (RESIDENT_ID=" & cmd.Parameters("@RESIDENT_ID").Value & ", PARTNER_ID=" & cmd.Parameters("@PARTNER_ID").Value & ")")
        End If
    End Sub

#End Region

#Region "Обработчики событий формы"

    'Загрузка формы InPartBanks
    Private Sub FrmMDI_IN_PART_BANKS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When the partner list form is open, the combo is bound to a copy of that grid's data
        ' table, so it lists the same partners without sharing the table object.
        If FFrmMain.IsMdiFormOpen(MDIForm.InPart) Then
            'Настраиваем комбобокс Иностранных Контрагентов
            Dim dt As DataTable = DirectCast(FFrmMain.GetMDIForm(MDIForm.InPart), FrmMDI_IN_PART).Table.GetDataSourceTable.Copy
            cmbInPart.DataSource = dt
            ' Clears the selection that binding makes, before the current partner is chosen.
            cmbInPart.SelectedIndex = -1
            cmbInPart.SelectedValue = CurrentID.PARTNER_ID
        Else
            ' Without the partner form, the partner ID is taken from the active form's context:
            ' PS_PARTNER_ID by default, DOG_PARTNER_ID for Dogovor, OPL_PARTNER_ID for Oplata.
            Dim partnerID As Integer = CurrentID.PS_PARTNER_ID
            Select Case FFrmMain.GetActiveMDIFormType(True)
                Case MDIForm.Dogovor
                    partnerID = CurrentID.DOG_PARTNER_ID
                Case MDIForm.Oplata
                    partnerID = CurrentID.OPL_PARTNER_ID
            End Select

            ' A set ID is passed to RefreshInPart with RowSelect.Current; otherwise the default
            ' row selection is used.
            If partnerID <> Nothing Then
                FrmMDI_IN_PART.RefreshInPart(Data.RowSelect.Current, partnerID, False)
            Else
                FrmMDI_IN_PART.RefreshInPart(Data.RowSelect.Default, Nothing, False)
            End If
        End If


        ' When opened from Oplata with a bank already linked to the payment, that bank becomes the
        ' current row; both calls reload from the database, since noRefresh defaults to False.
        If FFrmMain.GetActiveMDIFormType(True) = MDIForm.Oplata AndAlso CurrentID.OPL_IN_PART_BANK_ID <> Nothing Then
            RefreshInPartBanks(Data.RowSelect.Current, CurrentID.OPL_IN_PART_BANK_ID)
        Else
            RefreshInPartBanks(Data.RowSelect.Default)
        End If
    End Sub

#End Region

#Region "Операции с документом"

    ''' <summary>
    ''' Left empty; this form does nothing on Authorise.
    ''' </summary>
    Public Sub Authorise() Implements MDI.IMDI.Authorise

    End Sub

    ''' <summary>Закрытие для редактирования</summary>
    Public Sub Lock() Implements MDI.IMDI.Lock
        ' An empty grid has no current row, so there is nothing to lock.
        If GridInPartBanks.RowCount = 0 Then Exit Sub

        ' The action toggles on PR_CLOSE. A DBNull value means the record is open, so lockRecord
        ' is True and the record is closed. Any value means it is closed, so it is reopened.
        Dim lockRecord As Boolean = IsDBNull(Table.CurrentRow.Cells("PR_CLOSE").Value)
        Dim status As OperationStatus
        Dim errorMsg As String = Nothing
        ' CInt tolerates convertible cell values. The canIgnore literal is passed ByRef, so VB
        ' writes to a temporary, and the single-row path ignores it.
        status = Lock(CInt(Table.CurrentRow.Cells("RESIDENT_ID").Value), CInt(Table.CurrentRow.Cells("PARTNER_ID").Value), CInt(Table.CurrentRow.Cells("IN_PART_BANK_ID").Value), CStr(Table.CurrentRow.Cells("NAMEB").Value), lockRecord, False, errorMsg)

        If status = OperationStatus.Success Then
            ' On success EditDocument is notified for this form type; otherwise Message.ByType
            ' shows the error styled by its status.
            EditDocument(MDIForm.InPartBanks)
        Else
            Message.ByType(status, errorMsg, Me.Text)
        End If
    End Sub

    ''' <summary>Массовое открытие или закрытие для редактирования Иностранного контрагента</summary>
    Public Sub Lock(ByVal checkedTable As Data.GridView, ByVal lockRecord As Boolean)
        ' Works only on the rows chosen in the grid, not on the current row; i starts at 0.
        Dim rows As List(Of DataGridViewRow) = checkedTable.ChosenRows
        Dim i As Integer = Nothing

        Me.Cursor = Cursors.WaitCursor
        Progress.Value = Nothing
        ' The progress bar advances by one PerformStep per row that is finished or skipped.
        Progress.Maximum = rows.Count - 1
        Progress.Visible = True

        ' A manual While index, rather than For, lets Retry repeat the same row with Continue
        ' While. Ignore, or any other answer, falls through and moves on.
        While i < rows.Count
            Dim errorMsg As String = Nothing
            'Закрываем / открываем для редактирования
            Dim canIgnore As Boolean
            ' DirectCast needs the cells to hold an Integer and a String exactly, unlike the
            ' CInt/CStr conversions in the single-row Lock.
            Dim status As OperationStatus = Lock(DirectCast(rows(i).Cells("RESIDENT_ID").Value, Integer), DirectCast(rows(i).Cells("PARTNER_ID").Value, Integer), DirectCast(rows(i).Cells("IN_PART_BANK_ID").Value, Integer), DirectCast(rows(i).Cells("NAMEB").Value, String), lockRecord, canIgnore, errorMsg)
            ' Failures flagged canIgnore, such as "bank not found", are skipped without a prompt.
            If status <> OperationStatus.Success AndAlso Not canIgnore Then
                'Выделяем строку с проблемой и выводим сообщение об ошибке
                checkedTable.SetCurrentRow(rows(i).Index)
                ' Abort ends the loop, but the cursor, the progress bar and the EditDocument
                ' notification below still run.
                Select Case Message.AbortRetryIgnore(errorMsg, Me.Text, status)
                    Case Windows.Forms.DialogResult.Abort
                        Exit While

                    Case Windows.Forms.DialogResult.Retry
                        'Повторяем ту же строчку
                        Continue While
                End Select
            End If

            i += 1
            Progress.PerformStep()
        End While

        ' Restores the UI and notifies once for the whole batch, however many rows succeeded.
        Me.Cursor = Cursors.Default
        Progress.Visible = False
        EditDocument(MDIForm.InPartBanks)
    End Sub

    ''' <summary>Открытие или закрытие для редактирования Банка Иностранного контрагента</summary>
    ''' <param name="lockRecord">Действие: True - закрыть для редактирования, False - открыть для редактирования</param>
    ''' <param name="canIgnore">Признак возможности пропуска элемента при массовой обработке</param>
    ''' <returns>Результат выполнения операции</returns>
    Private Shared Function Lock(ByVal residentID As Integer, ByVal partnerID As Integer, ByVal partnerBankID As Integer, ByVal bankName As String, ByVal lockRecord As Boolean, ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        ' The status returned for every failure after the permission check; in this function it is
        ' never changed from Error.
        Dim CANNOT_ERROR_STATUS As OperationStatus = OperationStatus.Error
        ' Outputs are reset first, so callers never see values from a previous row.
        canIgnore = False
        errorMsg = Nothing

        'Проверяем наличие права на открытие / закрытие для операций
        If Not Current.User.CanOpenClose Then
            ' This early return skips the bank-name wrapping applied at the end, so the message
            ' stays as written here.
            errorMsg = "У пользователя отсутствуют права на открытие / закрытие документов для редактирования."
            Return OperationStatus.Error
        End If

        'Выполняем закрытие / открытие в базе данных
        Dim cmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.IN_PART_BANKS_CLOSE_OPEN", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        cmd.Parameters.AddWithValue("@PARTNER_ID", partnerID)
        cmd.Parameters.AddWithValue("@IN_PART_BANK_ID", partnerBankID)
        cmd.Parameters.AddWithValue("@UID", Current.User.UID)
        ' A "*" marks the record closed and DBNull clears the mark, matching the PR_CLOSE test in
        ' the single-row Lock.
        cmd.Parameters.AddWithValue("@PR_CLOSE", If(lockRecord, "*", System.DBNull.Value))

        Dim info As ExecuteInfo = Sql.ExecuteCommand(cmd)
        Select Case info.Status
            Case ExecuteCommandStatus.Success
                ' The procedure's return code chooses the message. Only 0 is success, and only 15
                ' sets canIgnore, so a bulk run skips that row silently. An unknown code is shown
                ' with its number.
                Select Case info.ReturnValue
                    '0 - ошибок нет
                    Case 0
                        Return OperationStatus.Success

                    '10 - внутренняя ошибка
                    Case 10
                        errorMsg = "Внутренняя ошибка"

                    '15 - банк не найден
                    Case 15
                        errorMsg = "Банк не найден"
                        canIgnore = True

                    '100 - ошибка при регистрации события
                    Case 100
                        errorMsg = "Ошибка при регистрации события"

                    Case Else
                        errorMsg = "Необработанный код возврата: " & info.ReturnValue
                End Select
            ' NonExecute and CommandError add the driver's error text to the standard prefix from
            ' Message.Text.
            Case ExecuteCommandStatus.NonExecute
                errorMsg = Message.Text.NoConnect & " " & info.Error.Message
            Case ExecuteCommandStatus.CommandError
                errorMsg = Message.Text.ExecuteError & " " & info.Error.Message
        End Select
        ' Every failure after the permission check ends here. The reason is wrapped with the
        ' action word and the bank name, so a bulk run shows which row failed.
        errorMsg = String.Format("Ошибка при {0} информации для редактирования Банка «{1}». {2}.", If(lockRecord, "закрытии", "открытии"), bankName, errorMsg)
        Return CANNOT_ERROR_STATUS
    End Function

    'Добавление банка Иностранного Контрагента
    Public Sub Add() Implements MDI.IMDI.Add
        ' Without insert access nothing happens and no message is shown.
        If IsAccess(MDIForm.InPartBanks, Access.Insert) Then
            ' A new record is opened with bank ID 0 under the current resident and partner;
            ' CanShow is checked before the dialog, and Using disposes the form afterwards.
            Using editForm As New FrmEDIT_IN_PART_BANKS(Action.Insert, CurrentID.RESIDENT_ID, CurrentID.PARTNER_ID, 0)
                If editForm.CanShow Then
                    editForm.ShowDialog()
                End If
            End Using
        End If
    End Sub

    'Удаление Банка Иностранного Контрагента
    Public Sub Delete() Implements MDI.IMDI.Delete
        ' Nothing to delete on an empty grid.
        If GridInPartBanks.RowCount = 0 Then Exit Sub

        'Подтверждаем намерение пользователя
        If Message.Question("Вы действительно хотите удалить сведения о Банке Иностранного Контрагента?", "Удаление Банка Иностранного Контрагента", True) <> Windows.Forms.DialogResult.Yes Then Exit Sub

        'Выполняем обращение к базе данных
        Dim status As OperationStatus
        Dim errorMsg As String = Nothing
        ' The same call shape as the single-row Lock; the canIgnore output is thrown away.
        status = Delete(CInt(Table.CurrentRow.Cells("RESIDENT_ID").Value), CInt(Table.CurrentRow.Cells("PARTNER_ID").Value), CInt(Table.CurrentRow.Cells("IN_PART_BANK_ID").Value), CStr(Table.CurrentRow.Cells("NAMEB").Value), False, errorMsg)

        ' Only a success notifies DeleteDocument; failures are shown with their status.
        If status = OperationStatus.Success Then
            'Обновляем план
            DeleteDocument(MDIForm.InPartBanks)
        Else
            Message.ByType(status, errorMsg, Me.Text)
        End If
    End Sub

    ''' <summary>Массовое удаление ИП</summary>
    Public Sub Delete(ByVal checkedTable As Data.GridView)
        ' The bulk delete asks for confirmation once for the whole set, not for each row.
        If Message.Question("Вы действительно хотите удалить сведения выбранных Банков Иностранного Контрагента?", "Массовое удаление Банков Иностранного Контрагента", True) <> Windows.Forms.DialogResult.Yes Then Exit Sub

        Dim rows As List(Of DataGridViewRow) = checkedTable.ChosenRows
        Dim i As Integer = Nothing

        Me.Cursor = Cursors.WaitCursor
        Progress.Value = Nothing
        Progress.Maximum = rows.Count - 1
        Progress.Visible = True

        ' The same abort/retry/ignore loop as the bulk Lock.
        While i < rows.Count
            Dim errorMsg As String = Nothing
            Dim canIgnore As Boolean
            ' Delete never sets canIgnore, so every failed row here brings up the
            ' Abort/Retry/Ignore prompt.
            Dim status As OperationStatus = Delete(DirectCast(rows(i).Cells("RESIDENT_ID").Value, Integer), DirectCast(rows(i).Cells("PARTNER_ID").Value, Integer), DirectCast(rows(i).Cells("IN_PART_BANK_ID").Value, Integer), DirectCast(rows(i).Cells("NAMEB").Value, String), canIgnore, errorMsg)
            If status <> OperationStatus.Success AndAlso Not canIgnore Then
                'Выделяем строку с проблемой и выводим сообщение об ошибке
                checkedTable.SetCurrentRow(rows(i).Index)
                Select Case Message.AbortRetryIgnore(errorMsg, Me.Text, status)
                    Case Windows.Forms.DialogResult.Abort
                        Exit While

                    Case Windows.Forms.DialogResult.Retry
                        'Повторяем ту же строчку
                        Continue While
                End Select
            End If

            i += 1
            Progress.PerformStep()
        End While

        Me.Cursor = Cursors.Default
        Progress.Visible = False
        ' Called once after the loop, even when it was aborted part way.
        DeleteDocument(MDIForm.InPartBanks)
    End Sub

    ''' <summary>Удаление ИП</summary>
    ''' <param name="canIgnore">Признак возможности пропуска элемента при массовой обработке</param>
    ''' <returns>Результат выполнения операции</returns>
    Private Shared Function Delete(ByVal residentID As Integer, ByVal partnerID As Integer, ByVal partnerBankID As Integer, ByVal bankName As String, ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        ' Starts as Error, but codes 20 (payments refer to the bank) and 40 (bank closed for
        ' editing) lower it to Warning, and that status is passed on to the message dialogs.
        Dim CANNOT_ERROR_STATUS As OperationStatus = OperationStatus.Error
        canIgnore = False
        errorMsg = Nothing

        'Проверяем права пользователя на удаление Иностранного контрагента
        If Not IsAccess(MDIForm.InPartBanks, Access.Delete) Then
            errorMsg = "У пользователя отсутствуют права на удаление Банков Иностранных контрагентов."
            Return OperationStatus.Error
        End If

        ' The stored procedure decides whether the delete is allowed and reports why not through
        ' its return value.
        Dim cmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.IN_PART_BANKS_DELETE", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        cmd.Parameters.AddWithValue("@PARTNER_ID", partnerID)
        cmd.Parameters.AddWithValue("@IN_PART_BANK_ID", partnerBankID)
        cmd.Parameters.AddWithValue("@UID", Current.User.UID)

        Dim info As ExecuteInfo = Sql.ExecuteCommand(cmd)
        Select Case info.Status
            Case ExecuteCommandStatus.Success
                Select Case info.ReturnValue
                    '0 - ошибок нет
                    Case 0
                        Return OperationStatus.Success

                    '10 - внутренняя ошибка
                    Case 10
                        errorMsg = "Внутренняя ошибка"

                    '20 - существуют платежи ссылающиеся на указанный Иностранный контрагент
                    Case 20
                        errorMsg = "Существуют платежи, ссылающиеся на данный банк"
                        CANNOT_ERROR_STATUS = OperationStatus.Warning

                    '30 - Банк Иностранного Контрагента не найден
                    Case 30
                        errorMsg = "Банк не найден"

                    '40 - Банк Иностранного контрагента принят закрыт для редактирования
                    Case 40
                        errorMsg = "Банк закрыт для редактирования"
                        CANNOT_ERROR_STATUS = OperationStatus.Warning

                    '100 - ошибка при регистрации события
                    Case 100
                        errorMsg = "Ошибка при регистрации события"

                    Case Else
                        ' Unknown codes keep the Error status and show the number, for example
                        ' "code: 55".
                        errorMsg = "Необработанный код возврата: " & info.ReturnValue
                End Select
            Case ExecuteCommandStatus.NonExecute
                errorMsg = Message.Text.NoConnect & " " & info.Error.Message
            Case ExecuteCommandStatus.CommandError
                errorMsg = Message.Text.ExecuteError & " " & info.Error.Message
        End Select
        ' Wraps the reason with the bank name, as the Lock function does.
        errorMsg = String.Format("Невозможно удалить Банк Иностранного контрагента «{0}». {1}.", bankName, errorMsg)
        Return CANNOT_ERROR_STATUS
    End Function

    'Редактирование Банка Иностранного Контрагента
    Public Sub Edit() Implements MDI.IMDI.Edit
        ' A RowCount compared with Nothing means "non-zero", so an empty grid opens no editor.
        If GridInPartBanks.RowCount <> Nothing Then
            ' The editor gets the key of the current row: resident, partner and bank IDs.
            Using editForm As New FrmEDIT_IN_PART_BANKS(Action.Edit, CInt(Table.CurrentRow.Cells("RESIDENT_ID").Value), CInt(Table.CurrentRow.Cells("PARTNER_ID").Value), CInt(Table.CurrentRow.Cells("IN_PART_BANK_ID").Value))
                If editForm.CanShow Then
                    editForm.ShowDialog()
                End If
            End Using
        End If
    End Sub

    'Просмотр Банка Иностранного Контрагента
    Public Sub View() Implements MDI.IMDI.View

    End Sub

    'Печать Банка Иностранного Контрагента
    Public Sub Print() Implements MDI.IMDI.Print

    End Sub

#End Region

#Region "Обработчики событий на гриде (строка таблицы)"

    Private Sub GridInPartBanks_CurrentRowChanged(ByVal sender As Object, ByVal e As Data.GridView.ChangesArgs) Handles GridInPartBanks.CurrentRowChanged
        ' The main form is notified only while this grid is active.
        If GridInPartBanks.IsActive Then SelectDocument(MDIForm.InPartBanks)
    End Sub

    Private Sub GridInPartBanks_CurrentRowDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridInPartBanks.CurrentRowDoubleClick
        ' A double-click behaves like the Edit command.
        Edit()
    End Sub

#End Region

#Region "Обработчики событий на панели фильтра"

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user changes the combo, not when
    ''' RefreshInPartBanks sets SelectedValue, so the two do not call each other in a loop.
    ''' </summary>
    Private Sub cmbInPart_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInPart.SelectionChangeCommitted
        If FFrmMain.IsMdiFormOpen(MDIForm.InPart) Then
            Dim currentTable As Data.GridView = DirectCast(FFrmMain.GetMDIForm(MDIForm.InPart), IMDI).Table
            ' If the partner list form is open, its cursor follows the chosen partner.
            currentTable.SetCurrentRow(New Data.PrimaryKey From {{"PARTNER_ID", cmbInPart.SelectedValue}})
        End If

        ' The reload reads CurrentID.PARTNER_ID rather than the combo, and RefreshInPartBanks
        ' moves the combo back to that ID if they differ.
        RefreshInPartBanks(Data.RowSelect.Default)
    End Sub

#End Region

#Region "Обработчики событий контекстного меню"

    ''' <summary>Перед открытием контекстного меню таблицы</summary>
    Private Sub DocumentsContextMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DocumentsContextMenu.Opening
        'Блокируем / разблокируем пункты в контекстном меню
        menuAdd.Enabled = FFrmMain.btnAdd.Enabled
        ' The menu copies the main toolbar, so the permissions and labels decided there apply here
        ' as well.
        menuEdit.Enabled = FFrmMain.btnEdit.Enabled
        menuEdit.Text = FFrmMain.btnEdit.Text
        menuDelete.Enabled = FFrmMain.btnDelete.Enabled

        'Присваиваем картинки
        menuAdd.Image = FFrmMain.btnAdd.Image
        menuEdit.Image = FFrmMain.btnEdit.Image
        menuDelete.Image = FFrmMain.btnDelete.Image

        'Настраиваем пункт закрытия для редактирования
        menuLock.Image = FFrmMain.btnCloseOpen.Image
        menuLock.Enabled = FFrmMain.btnCloseOpen.Enabled
        menuLock.Text = FFrmMain.btnCloseOpen.Text

        'Массовые операции только в наборе
        If Table.ChosenRowCount > 0 Then
            ' The submenu title shows the count, for example "(3)" when three rows are chosen.
            menuMass.Text = "Операции с выбранными объектами (" & Table.ChosenRowCount & ")"
            menuMass.Enabled = True
            menuMassDelete.Enabled = IsAccess(MDIForm.InPartBanks, Access.Delete) 'Удаление разрешено только с правами "Удаление строк"
            ' Bulk lock and unlock both need the same open/close right that the shared Lock
            ' function checks.
            menuMassLock.Enabled = Current.User.CanOpenClose
            menuMassUnlock.Enabled = Current.User.CanOpenClose
        Else
            menuMass.Text = "Операции с выбранными объектами"
            menuMass.Enabled = False
        End If

        'Настраиваем функцию копирования выделенной ячейки в буфер обмена
        Dim clientPoint As Point = Table.PointToClient(DocumentsContextMenu.Location) 'Позиция мыши в координатах таблицы
        ' A header gives an index of -1, which the check below turns away.
        Dim hti As DataGridView.HitTestInfo = Table.HitTest(clientPoint.X, clientPoint.Y)   'Информация о расположении мыши

        ' The copy item appears only when the click was on a data cell of a non-empty grid and the
        ' current cell is a text cell with a non-blank value. The copied value comes from
        ' CurrentCell, not from the cell under the mouse.
        If hti.ColumnIndex >= 0 AndAlso hti.RowIndex >= 0 AndAlso Table.RowCount > 0 AndAlso TypeOf Table.CurrentCell Is DataGridViewTextBoxCell AndAlso Not String.IsNullOrWhiteSpace(Table.CurrentCell.FormattedValue) Then
            Dim full As String = Table.CurrentCell.FormattedValue.ToString
            ' Long values are cut short in the label only: an 80-character value shows its first
            ' 50 characters followed by " ... ".
            If full.Length <= 50 Then
                menuCopyValue.Text = String.Format("Копировать «{0}»", full)
            Else
                menuCopyValue.Text = String.Format("Копировать «{0} ... »", full.Substring(0, 50))
            End If
            ' The full text is kept in Tag, so the copy never uses the shortened label.
            menuCopyValue.Tag = full
            menuCopyValue.Visible = True
        Else
            menuCopyValue.Visible = False
        End If

        'Поиск и журнал событий
        menuSearch.Enabled = Table.RowCount > 0
        ' Search and the event log are disabled when there are no rows.
        menuLog.Enabled = Table.RowCount > 0
    End Sub

    ''' <summary>Обработка выбора пункта контекстного меню</summary>
    Private Sub DocumentsContextMenu_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles DocumentsContextMenu.ItemClicked, menuMass.DropDownItemClicked
        'Закрываем открытое контекстное меню (если это не подменю)
        If TypeOf e.ClickedItem IsNot ToolStripMenuItem OrElse CType(e.ClickedItem, ToolStripMenuItem).HasDropDownItems = False Then
            ' Items that open a submenu, such as menuMass, keep the menu open; all other items
            ' close it.
            DocumentsContextMenu.Hide()
        End If

        'Выполняем задачу в соответствии с выбранным пунктом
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
                ' Puts the full, untruncated value saved in Tag on the clipboard.
                System.Windows.Forms.Clipboard.SetText(menuCopyValue.Tag.ToString)

            Case menuSearch.Name
                Table.OpenFindForm()

            Case menuLog.Name
                OpenLog(MDIForm.InPartBanks)
        End Select
    End Sub

#End Region

End Class

' Implements the document operations of the client payments list: sort, add, edit, duplicate,
' authorise, close or open for editing, and delete, plus the setup of the grid's context menus.
' Authorise, lock and delete each come in three layers. A focused-row method reads the current
' grid row. A public overload shows one result and refreshes the list. A batch overload walks the
' user's chosen rows. All three layers funnel into one private shared worker that calls a stored
' procedure and turns its return code into an OperationStatus plus a formatted message. Batch
' loops let the user abort, retry or ignore each failure. They refresh the list only once, after
' the loop ends.
Imports System.ComponentModel
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Security
Imports VK.FFrmMain
Imports ELSANOR.MDI
Imports ELSANOR.MDI.MDIForm

Partial Public Class FrmMDI_OPLATA
    Inherits Form
    Implements MDI.IMDI, ISortableMDI, IEditMDI, ILockMDI, IDeleteMDI, IAuthoriselMDI

#Region "Операции над документами"

    ''' <summary> Упорядочить все платежи Клиента Банка в календарной последовательности </summary>
    Public Sub Sort() Implements ISortableMDI.Sort
        ' Sorting renumbers every payment of the client, so it needs update rights. Without them
        ' it stops before asking for confirmation or touching the database.
        If Not MDI.IsAccess(MDIForm.Oplata, User.Access.UpdateAccess) Then
            BCCAS.Message.Error("У пользователя отсутствуют права изменение сведений Платежей Клиентов Банка.", Text)
            Exit Sub
        End If
        ' The second message line appears only when a filter is set (Filter <> 0). It warns that
        ' rows hidden by the filter are renumbered too. Any answer other than No, not only Yes,
        ' goes ahead.
        If BCCAS.Message.Question("Вы уверены, что хотите упорядочить все платежи Клиента Банка в календарной последовательности?", If(Filter = 0, "", "Данная операция будет применена ко всем платежам Клиента Банка, независимо от установленного фильтра."), Text, True) <> DialogResult.No Then
            Me.Cursor = Cursors.WaitCursor
            ' The procedure works on the whole client, identified by the current bank and
            ' MDI.CurrentID.RESIDENT_ID, not on the visible rows of this grid.
            Dim cmd = Current.Sql.NewSqlCommand("dbo.OPLATA_SORT_NPP", CommandType.StoredProcedure)
            cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
            cmd.Parameters.AddWithValue("@RESIDENT_ID", MDI.CurrentID.RESIDENT_ID)
            Dim result As ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
            Select Case result.Status
                Case ExecuteCommandStatus.Success
                    ' Return code 0 means success; the list is refreshed before the confirmation
                    ' is shown. Code 10 is an internal error. Any other code is reported with its
                    ' number in the detail text.
                    Select Case result.ReturnValue
                        Case 0
                            MDI.EditDocument(MDIForm.Oplata)
                            BCCAS.Message.Information("Все платежи Клиента Банка упорядочены в календарной последовательности.", Text)
                        Case 10
                            BCCAS.Message.Error("Ошибка при упорядочивании всех платежей Клиента Банка в календарной последовательности. Внутренняя ошибка.", Text)
                        Case Else
                            BCCAS.Message.Error("Ошибка при упорядочивании всех платежей Клиента Банка в календарной последовательности.", "Необработанный код возврата: " & result.ReturnValue & ".", Text)
                    End Select
                Case ExecuteCommandStatus.NoConnect
                    BCCAS.Message.Error("Ошибка при упорядочивании всех платежей Клиента Банка в календарной последовательности. " & BCCAS.Message.Text.NoConnect, result.Error, Text)
                Case ExecuteCommandStatus.ExecuteError
                    BCCAS.Message.Error("Ошибка при упорядочивании всех платежей Клиента Банка в календарной последовательности. " & BCCAS.Message.Text.ExecuteError, result.Error, Text)
            End Select
            ' The wait cursor is set only inside the confirmed branch, and it is reset on every
            ' outcome of the Select, since none of its branches leaves early.
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary> Добавить новый Платеж </summary>
    Public Sub Add() Implements MDI.IMDI.Add
        ' Without insert rights the call returns silently, with no message.
        If MDI.IsAccess(MDIForm.Oplata, User.Access.InsertAccess) Then
            ' RESIDENT_ID of 0 means no client is selected, so there is nothing to attach a
            ' payment to.
            If MDI.CurrentID.RESIDENT_ID = 0 Then
                BCCAS.Message.Warning("Создайте Клиента Банка, чтобы добавить платежи.", "Добавление платежа")
                Exit Sub
            End If
            ' The client comes from the main form's client combo box rather than from a grid row.
            ' The payment ID of 0 marks a brand-new document. The dialog is disposed on close by
            ' the Using block.
            Using frm As New FrmOplataD(Action.Insert, CInt(FFrmMain.cmbResidents.SelectedValue), 0, 0, 0)
                frm.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary> Авторизация фокусируемого документа </summary>
    Public Sub Authorise() Implements MDI.IMDI.Authorise
        If Table.RowCount <> 0 Then
            ' Works as a toggle: an empty D_AUTHORISE cell means the payment is not yet
            ' authorised, so the call authorises it; a filled cell cancels the authorisation.
            Dim authoriseRecord As Boolean = IsDBNull(Table.CurrentRow.Cells("D_AUTHORISE").Value)
            Me.Authorise(CInt(Table.CurrentRow.Cells("RESIDENT_ID").Value), CInt(Table.CurrentRow.Cells("OPL_ID").Value), CInt(Table.CurrentRow.Cells("NPP").Value), CDate(Table.CurrentRow.Cells("D_REFER").Value), authoriseRecord)
        End If
    End Sub

    ''' <summary> Авторизация документа </summary>
    ''' <param name="residentID">ID Клиента Банка</param>
    ''' <param name="oplID">ID Платежа</param>
    ''' <param name="oplNumber">Номер Платежа</param>
    ''' <param name="oplDate">Дата Платежа</param>
    ''' <param name="authoriseRecord">Авторизовать / отменить авторизацию документа</param>
    ''' <returns>true - документ авторизован / разавторизован, false - ошибка при авторизации / отмене авторизации документа </returns>
    Public Function Authorise(ByVal residentID As Integer, ByVal oplID As Integer, ByVal oplNumber As Integer, ByVal oplDate As Date, ByVal authoriseRecord As Boolean) As Boolean Implements IAuthoriselMDI.Authorise
        Dim errorMsg As String = Nothing
        Dim canIgnore As Boolean = False
        ' canIgnore is filled but not used here. For a single document every non-success status is
        ' reported, including the codes that batch mode skips.
        Dim status As OperationStatus = Authorise(residentID, oplID, oplNumber, oplDate, authoriseRecord, canIgnore, errorMsg)
        If status = OperationStatus.Success Then
            ' Only a successful call refreshes the list. On failure the grid is left unchanged.
            MDI.EditDocument(MDIForm.Oplata)
            Return True
        Else
            ' ByType picks the message style from the status. errorMsg already holds the full text
            ' built by the worker.
            BCCAS.Message.ByType(status, errorMsg, Text)
            Return False
        End If
    End Function

    ''' <summary> Авторизация отмеченных документов </summary>
    ''' <param name="checkedTable">Таблица с отмеченными пользователем строками</param>
    ''' <param name="authoriseRecord">Авторизовать / отменить авторизацию документов</param>
    Public Sub Authorise(ByVal checkedTable As GridView, ByVal authoriseRecord As Boolean) Implements IAuthoriselMDI.Authorise
        Dim canIgnore As Boolean
        ' Only the rows the user chose are processed, not the focused row. The list is taken once,
        ' before the loop, so it stays fixed during processing.
        Dim rows As List(Of DataGridViewRow) = checkedTable.ChosenRows
        Dim i As Integer = 0
        Me.Cursor = Cursors.WaitCursor
        Progress.Value = 0
        ' The bar counts steps from 0 up to rows.Count - 1. Example: with 5 chosen rows the
        ' maximum is 4.
        Progress.Maximum = rows.Count - 1
        Progress.Visible = True
        Do While i < rows.Count
            Dim errorMsg As String = Nothing
            Dim status As OperationStatus = Authorise(CInt(rows(i).Cells("RESIDENT_ID").Value), CInt(rows(i).Cells("OPL_ID").Value), CInt(rows(i).Cells("NPP").Value), CDate(rows(i).Cells("D_REFER").Value), authoriseRecord, canIgnore, errorMsg)
            ' Failures flagged canIgnore pass silently to the next row without a prompt. For
            ' authorisation these are return codes 5 and 20.
            If status <> OperationStatus.Success AndAlso Not canIgnore Then
                checkedTable.SetCurrentRow(rows(i).Index)
                ' The failing row is made current so the user can see which payment the prompt
                ' refers to.
                Select Case BCCAS.Message.AbortRetryIgnore(errorMsg, Text, status)
                    Case DialogResult.Abort
                        ' Abort leaves the loop, but the cursor, progress bar and refresh after
                        ' the loop still run. Rows already processed stay changed.
                        Exit Do
                    Case DialogResult.Retry
                        ' Retry skips the increment below, so the same row i is sent to the
                        ' procedure again. Ignore falls through to the next row.
                        Continue Do
                End Select
            End If
            i += 1
            Progress.PerformStep()
        Loop
        Me.Cursor = Cursors.Default
        Progress.Visible = False
        ' A single refresh after the batch keeps the list from reloading once per row.
        MDI.EditDocument(MDIForm.Oplata)
    End Sub

    ''' <summary>
    ''' Shared worker behind every authorisation path. It returns a status and passes out canIgnore
    ''' and a ready-to-show message through ByRef. It shows no dialogs itself, so batch callers
    ''' decide how to react.
    ''' </summary>
    Private Shared Function Authorise(ByVal residentID As Integer, ByVal oplID As Integer, ByVal oplNumber As Integer, ByVal oplDate As Date, ByVal authoriseRecord As Boolean, ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        ' The status starts as Failure, and only return code 0 replaces it, by returning Success
        ' at once. Every other outcome falls through to the message formatting with Failure.
        Dim status As OperationStatus = OperationStatus.Failure
        canIgnore = False
        errorMsg = Nothing
        ' The rights check runs per call, so a batch made by a user without rights fails on each
        ' row. This early return leaves the message without the payment number and date prefix.
        If Not MDI.IsAccess(MDIForm.Oplata, User.Access.UpdateAccess) Then
            errorMsg = "У пользователя отсутствуют права на изменение сведений Платежей Клиентов Банка."
            Return OperationStatus.Failure
        End If
        Dim cmd = Current.Sql.NewSqlCommand("dbo.OPLATA_AUTHORISE_UNAUTHORISE", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        cmd.Parameters.AddWithValue("@OPL_ID", oplID)
        cmd.Parameters.AddWithValue("@UID", Current.User.UID)
        ' The procedure takes an integer flag: 1 to authorise, 0 to cancel authorisation.
        cmd.Parameters.AddWithValue("@AUTHORISE", If(authoriseRecord, 1, 0))
        Dim result As ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        Select Case result.Status
            Case ExecuteCommandStatus.Success
                ' Codes 5 and 20 are marked ignorable. All other codes keep canIgnore False and
                ' produce a prompt in batch mode.
                Select Case result.ReturnValue
                    Case 0
                        Return OperationStatus.Success
                    Case 5
                        errorMsg = "Платеж не был загружен из внешней системы"
                        canIgnore = True
                    Case 10
                        errorMsg = "Внутренняя ошибка"
                    Case 15
                        errorMsg = "Платеж не найден"
                    Case 20
                        errorMsg = "Платеж был удален"
                        canIgnore = True
                    Case 100
                        errorMsg = "Ошибка при регистрации события"
                    Case Else
                        ' An unknown code is reported with its number so that new codes returned
                        ' by the procedure still show up.
                        errorMsg = "Необработанный код возврата: " & result.ReturnValue
                End Select
            Case ExecuteCommandStatus.NoConnect
                errorMsg = BCCAS.Message.Text.NoConnect & " " & result.Error.Message
            Case ExecuteCommandStatus.ExecuteError
                errorMsg = BCCAS.Message.Text.ExecuteError & " " & result.Error.Message
        End Select
        ' Wraps the reason in a sentence naming the action, number and date. Example: cancelling
        ' authorisation of payment 7 with return code 15 gives "Ошибка при отмене авторизации
        ' платежа № 7 от <date>. Платеж не найден.", where the date is formatted as dd.MM.yyyy.
        errorMsg = String.Format("Ошибка при {0} платежа № {1} от {2:dd.MM.yyyy}. {3}.", If(authoriseRecord, "авторизации", "отмене авторизации"), oplNumber, oplDate, errorMsg)
        Return status
    End Function

    ''' <summary> Удалить фокусируемый документ </summary>
    Public Sub Delete() Implements MDI.IMDI.Delete
        ' Only an explicit Yes deletes. An empty grid skips the question entirely.
        If Table.RowCount <> 0 AndAlso BCCAS.Message.Question("Вы действительно хотите удалить платёж?", "Удаление платежа", True) = DialogResult.Yes Then
            Me.Delete(CInt(Table.CurrentRow.Cells("RESIDENT_ID").Value), CInt(Table.CurrentRow.Cells("OPL_ID").Value), CInt(Table.CurrentRow.Cells("NPP").Value), CDate(Table.CurrentRow.Cells("D_REFER").Value))
        End If
    End Sub

    ''' <summary> Удаление документа </summary>
    ''' <param name="residentID">ID Клиента Банка</param>
    ''' <param name="oplID">ID Платежа</param>
    ''' <param name="oplNumber">Номер Платежа</param>
    ''' <param name="oplDate">Дата Платежа</param>
    ''' <returns>true - удаление выполнено, false - ошибка при удалении документа </returns>
    Public Function Delete(ByVal residentID As Integer, ByVal oplID As Integer, ByVal oplNumber As Integer, ByVal oplDate As Date) As Boolean Implements IDeleteMDI.Delete
        Dim errorMsg As String = Nothing
        Dim canIgnore As Boolean = False
        ' As with authorisation, canIgnore is ignored for a single deletion.
        Dim status As OperationStatus = Delete(residentID, oplID, oplNumber, oplDate, canIgnore, errorMsg)
        If status = OperationStatus.Success Then
            ' A successful deletion notifies the MDI through DeleteDocument rather than
            ' EditDocument, which the other operations use.
            MDI.DeleteDocument(MDIForm.Oplata)
            Return True
        Else
            BCCAS.Message.ByType(status, errorMsg, Text)
            Return False
        End If
    End Function

    ''' <summary> Массовое удаление отмеченных документов </summary>
    ''' <param name="checkedTable">Таблица с отмеченными пользователем строками</param>
    Public Sub Delete(ByVal checkedTable As GridView)
        Dim canIgnore As Boolean
        ' Mass deletion asks for confirmation once for the whole set, before any progress setup.
        ' The per-row prompts below appear only for failures.
        If BCCAS.Message.Question("Вы действительно хотите удалить выбранные платежи?", "Массовое удаление платежей", True) = DialogResult.Yes Then
            Dim rows As List(Of DataGridViewRow) = checkedTable.ChosenRows
            Dim i As Integer = 0
            Me.Cursor = Cursors.WaitCursor
            Progress.Value = 0
            Progress.Maximum = rows.Count - 1
            Progress.Visible = True
            Do While i < rows.Count
                Dim errorMsg As String = Nothing
                Dim status As OperationStatus = Delete(CInt(rows(i).Cells("RESIDENT_ID").Value), CInt(rows(i).Cells("OPL_ID").Value), CInt(rows(i).Cells("NPP").Value), CDate(rows(i).Cells("D_REFER").Value), canIgnore, errorMsg)
                ' The delete worker never sets canIgnore, so every failed row prompts the user.
                If status <> OperationStatus.Success AndAlso Not canIgnore Then
                    checkedTable.SetCurrentRow(rows(i).Index)
                    ' The status is passed along, so rows that failed with Warning are prompted in
                    ' warning style.
                    Select Case BCCAS.Message.AbortRetryIgnore(errorMsg, Text, status)
                        Case DialogResult.Abort
                            Exit Do
                        Case DialogResult.Retry
                            Continue Do
                    End Select
                End If
                i += 1
                Progress.PerformStep()
            Loop
            Me.Cursor = Cursors.Default
            Progress.Visible = False
            MDI.DeleteDocument(MDIForm.Oplata)
        End If
    End Sub

    ''' <summary>
    ''' Delete counterpart of the authorisation worker: same contract, same status defaults and the
    ''' same message wrapping. It differs in its rights check and in some return codes becoming
    ''' warnings.
    ''' </summary>
    Private Shared Function Delete(ByVal residentID As Integer, ByVal oplID As Integer, ByVal oplNumber As Integer, ByVal oplDate As Date, ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        Dim status As OperationStatus = OperationStatus.Failure
        canIgnore = False
        errorMsg = Nothing
        ' Deletion is checked against delete rights, unlike authorisation, which is checked
        ' against update rights.
        If Not MDI.IsAccess(MDIForm.Oplata, User.Access.DeleteAccess) Then
            errorMsg = "У пользователя отсутствуют права на удаление Платежей Клиентов Банка."
            Return OperationStatus.Failure
        End If
        Dim cmd = Current.Sql.NewSqlCommand("dbo.OPLATA_DELETE", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        cmd.Parameters.AddWithValue("@OPL_ID", oplID)
        cmd.Parameters.AddWithValue("@UID", Current.User.UID)
        Dim result As ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        Select Case result.Status
            Case ExecuteCommandStatus.Success
                ' Codes 20, 300 and 310 downgrade the status to Warning. A closed payment, or one
                ' already distributed to supporting documents or a refund, is shown as a warning
                ' rather than an error. The remaining codes stay Failure.
                Select Case result.ReturnValue
                    Case 0
                        Return OperationStatus.Success
                    Case 10
                        errorMsg = "Внутренняя ошибка"
                    Case 15
                        errorMsg = "Платеж не найден"
                    Case 20
                        errorMsg = "Платеж закрыт для редактирования"
                        status = OperationStatus.Warning
                    Case 30
                        errorMsg = "Ошибка при удалении ссылок в таблице нарушений"
                    Case 50
                        errorMsg = "Ошибка при удалении электронных копий документа"
                    Case 100
                        errorMsg = "Ошибка при регистрации события"
                    Case 250
                        errorMsg = "Ошибка при удалении ссылок в Журнале регистрации входящих и исходящих документов валютного контроля"
                    Case 300
                        errorMsg = "Платеж распределен на Подтверждающие документы"
                        status = OperationStatus.Warning
                    Case 310
                        errorMsg = "Платеж распределен на Возврат"
                        status = OperationStatus.Warning
                    Case Else
                        errorMsg = "Необработанный код возврата: " & result.ReturnValue
                End Select
            Case ExecuteCommandStatus.NoConnect
                errorMsg = BCCAS.Message.Text.NoConnect & " " & result.Error.Message
            Case ExecuteCommandStatus.ExecuteError
                errorMsg = BCCAS.Message.Text.ExecuteError & " " & result.Error.Message
        End Select
        ' The same wrapping as authorisation with a fixed prefix. Example: payment 12 with code
        ' 300 gives "Невозможно удалить платеж № 12 от <date>. Платеж распределен на
        ' Подтверждающие документы."
        errorMsg = String.Format("Невозможно удалить платеж № {0} от {1:dd.MM.yyyy}. {2}.", oplNumber, oplDate, errorMsg)
        Return status
    End Function

    ''' <summary> Редактировать фокусируемый документ </summary>
    Public Sub Edit() Implements MDI.IMDI.Edit, IEditMDI.Edit
        If Table.RowCount <> 0 Then
            ' Opens the payment dialog in Edit mode on the focused row's client and payment ID.
            Using frm As New FrmOplataD(Action.Edit, CInt(Table.CurrentRow.Cells("RESIDENT_ID").Value), CInt(Table.CurrentRow.Cells("OPL_ID").Value), 0, 0)
                frm.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary> Дублирование редактируемого документа </summary>
    Public Sub Dublicate() Implements MDI.IEditMDI.Dublicate
        If Table.RowCount <> 0 Then
            ' Duplicate uses Insert mode like Add, but passes the focused payment's ID instead of
            ' 0 and takes the client from the row rather than from the combo box.
            Using frm As New FrmOplataD(Action.Insert, CInt(Table.CurrentRow.Cells("RESIDENT_ID").Value), CInt(Table.CurrentRow.Cells("OPL_ID").Value), 0, 0)
                frm.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary> Закрыть / открыть документ для редактирования </summary>
    Public Sub Lock() Implements MDI.IMDI.Lock
        If Table.RowCount <> 0 Then
            ' Works as a toggle: an empty PR_CLOSE cell means the payment is open, so the call
            ' closes it; a filled cell reopens it.
            Dim lockRecord As Boolean = IsDBNull(Table.CurrentRow.Cells("PR_CLOSE").Value)
            Me.Lock(CInt(Table.CurrentRow.Cells("RESIDENT_ID").Value), CInt(Table.CurrentRow.Cells("OPL_ID").Value), CInt(Table.CurrentRow.Cells("NPP").Value), CDate(Table.CurrentRow.Cells("D_REFER").Value), lockRecord)
        End If
    End Sub

    ''' <summary> Закрытие / открытие документа для редактирования </summary>
    ''' <param name="residentID">ID Клиента Банка</param>
    ''' <param name="oplID">ID Платежа</param>
    ''' <param name="oplNumber">Номер Платежа</param>
    ''' <param name="oplDate">Дата Платежа</param>
    ''' <param name="lockRecord">Закрыть / открыть документ для редактирования</param>
    ''' <returns>true - закрытие/открытие документа выполнено, false - ошибка при закрытии/открытии документа </returns>
    Public Function Lock(ByVal residentID As Integer, ByVal oplID As Integer, ByVal oplNumber As Integer, ByVal oplDate As Date, ByVal lockRecord As Boolean) As Boolean Implements ILockMDI.Lock
        Dim errorMsg As String = Nothing
        Dim canIgnore As Boolean = False
        ' The single-document path reports every failure, including code 15, which batch mode
        ' skips.
        Dim status As OperationStatus = Lock(residentID, oplID, oplNumber, oplDate, lockRecord, canIgnore, errorMsg)
        If status = OperationStatus.Success Then
            MDI.EditDocument(MDIForm.Oplata)
            Return True
        Else
            BCCAS.Message.ByType(status, errorMsg, Text)
            Return False
        End If
    End Function

    ''' <summary> Закрыть / открыть для редактирования отмеченные документы </summary>
    ''' <param name="checkedTable">Таблица с отмеченными пользователем строками</param>
    ''' <param name="lockRecord">Закрыть / открыть документ для редактирования</param>
    Public Sub Lock(ByVal checkedTable As GridView, ByVal lockRecord As Boolean) Implements ILockMDI.Lock
        Dim canIgnore As Boolean
        Dim rows As List(Of DataGridViewRow) = checkedTable.ChosenRows
        Dim i As Integer = 0
        Me.Cursor = Cursors.WaitCursor
        Progress.Value = 0
        Progress.Maximum = rows.Count - 1
        Progress.Visible = True
        Do While i < rows.Count
            Dim errorMsg As String = Nothing
            Dim status As OperationStatus = Lock(CInt(rows(i).Cells("RESIDENT_ID").Value), CInt(rows(i).Cells("OPL_ID").Value), CInt(rows(i).Cells("NPP").Value), CDate(rows(i).Cells("D_REFER").Value), lockRecord, canIgnore, errorMsg)
            ' For locking, only return code 15 (payment not found) is skipped silently in batch
            ' mode.
            If status <> OperationStatus.Success AndAlso Not canIgnore Then
                checkedTable.SetCurrentRow(rows(i).Index)
                Select Case BCCAS.Message.AbortRetryIgnore(errorMsg, Text, status)
                    Case DialogResult.Abort
                        Exit Do
                    Case DialogResult.Retry
                        Continue Do
                End Select
            End If
            i += 1
            Progress.PerformStep()
        Loop
        Me.Cursor = Cursors.Default
        Progress.Visible = False
        MDI.EditDocument(MDIForm.Oplata)
    End Sub

    ''' <summary>
    ''' Lock counterpart of the other workers. It has the same status and message contract.
    ''' </summary>
    Private Shared Function Lock(ByVal residentID As Integer, ByVal oplID As Integer, ByVal oplNumber As Integer, ByVal oplDate As Date, ByVal lockRecord As Boolean, ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        Dim status As OperationStatus = OperationStatus.Failure
        canIgnore = False
        errorMsg = Nothing
        ' Closing and opening documents is gated by a user-wide flag, not by the per-form access
        ' check used for authorise and delete.
        If Not Current.User.CanOpenClose Then
            errorMsg = "У пользователя отсутствуют права на открытие / закрытие документов для редактирования."
            Return OperationStatus.Failure
        End If
        Dim cmd = Current.Sql.NewSqlCommand("dbo.OPLATA_CLOSE_OPEN", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        cmd.Parameters.AddWithValue("@OPL_ID", oplID)
        cmd.Parameters.AddWithValue("@UID", Current.User.UID)
        ' The closed mark is written as "*" and cleared with DB null, which matches the toggle
        ' test on PR_CLOSE in Lock(). CObj gives both branches of If the common type Object.
        cmd.Parameters.AddWithValue("@PR_CLOSE", If(lockRecord, "*", CObj(DBNull.Value)))
        Dim result As ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        Select Case result.Status
            Case ExecuteCommandStatus.Success
                Select Case result.ReturnValue
                    Case 0
                        Return OperationStatus.Success
                    Case 10
                        errorMsg = "Внутренняя ошибка"
                    Case 15
                        errorMsg = "Платеж не найден"
                        canIgnore = True
                    Case 100
                        errorMsg = "Ошибка при регистрации события"
                    Case Else
                        errorMsg = "Необработанный код возврата: " & result.ReturnValue
                End Select
            Case ExecuteCommandStatus.NoConnect
                errorMsg = BCCAS.Message.Text.NoConnect & " " & result.Error.Message
            Case ExecuteCommandStatus.ExecuteError
                errorMsg = BCCAS.Message.Text.ExecuteError & " " & result.Error.Message
        End Select
        ' The message names either closing or opening, followed by the payment number, the
        ' dd.MM.yyyy date and the reason.
        errorMsg = String.Format("Ошибка при {0} информации для редактирования платежа № {1} от {2:dd.MM.yyyy}. {3}.", If(lockRecord, "закрытии", "открытии"), oplNumber, oplDate, errorMsg)
        Return status
    End Function

    ''' <summary> Просмотреть документ </summary>
    Public Sub View() Implements MDI.IMDI.View

    End Sub

    ''' <summary> Печать документа </summary>
    Public Sub Print() Implements MDI.IMDI.Print

    End Sub

    ''' <summary>
    ''' Rebuilt each time the menu opens, so the items always match the current state of the main
    ''' toolbar, the selection and the rights.
    ''' </summary>
    Private Sub DocumentsContextMenu_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles DocumentsContextMenu.Opening
        ' Each menu item copies its toolbar button's enabled state, text and image. Toolbar rules
        ' therefore apply to the menu without being repeated here.
        menuAdd.Enabled = FFrmMain.btnAdd.Enabled
        menuEdit.Enabled = FFrmMain.btnEdit.Enabled
        menuEdit.Text = FFrmMain.btnEdit.Text
        menuDelete.Enabled = FFrmMain.btnDelete.Enabled
        menuDublicate.Enabled = FFrmMain.btnCopy.Enabled

        menuAdd.Image = FFrmMain.btnAdd.Image
        menuEdit.Image = FFrmMain.btnEdit.Image
        menuDelete.Image = FFrmMain.btnDelete.Image
        menuDublicate.Image = FFrmMain.btnCopy.Image

        menuLock.Enabled = FFrmMain.btnCloseOpen.Enabled
        menuLock.Text = FFrmMain.btnCloseOpen.Text
        ' Authorisation is hidden rather than disabled when its button is disabled.
        menuAuthorisation.Visible = FFrmMain.btnAuthorization.Enabled
        menuAuthorisation.Text = FFrmMain.btnAuthorization.Text
        menuLock.Image = FFrmMain.btnCloseOpen.Image
        menuAuthorisation.Image = FFrmMain.btnAuthorization.Image

        ' The mass-operation submenu is enabled only when rows are chosen, and its caption shows
        ' their count. Each item then repeats the rights check made by its worker. Lock and Unlock
        ' both depend on CanOpenClose.
        If Table.ChosenRowCount > 0 Then
            menuMass.Text = "Операции с выбранными объектами (" & Table.ChosenRowCount & ")"
            menuMass.Enabled = True
            menuMassDelete.Enabled = MDI.IsAccess(MDIForm.Oplata, User.Access.DeleteAccess)
            menuMassLock.Enabled = Current.User.CanOpenClose
            menuMassUnlock.Enabled = Current.User.CanOpenClose
            menuMassAuthorisation.Enabled = MDI.IsAccess(MDIForm.Oplata, User.Access.UpdateAccess)
            menuMassUnauthorisation.Enabled = (MDI.IsAccess(MDIForm.Oplata, User.Access.UpdateAccess))
        Else
            menuMass.Text = "Операции с выбранными объектами"
            menuMass.Enabled = False
        End If

        ' Копирование значения в таблице
        Dim p = Table.PointToClient(DocumentsContextMenu.Location), ht = Table.HitTest(p.X, p.Y)
        ' The mouse position is hit-tested only to make sure the click was on a data cell. The
        ' copied text itself comes from the current cell, and only a text-box cell with a
        ' non-blank formatted value qualifies.
        If (ht.ColumnIndex >= 0 AndAlso ht.RowIndex >= 0 AndAlso Table.RowCount > 0 AndAlso TypeOf Table.CurrentCell Is DataGridViewTextBoxCell AndAlso Not String.IsNullOrWhiteSpace(CStr(Table.CurrentCell.FormattedValue))) Then
            Dim t As String = Table.CurrentCell.FormattedValue.ToString
            ' Long values are cut to 50 characters in the caption. Example: an 80-character value
            ' shows its first 50 characters followed by " ... ".
            If t.Length <= 50 Then
                menuCopyValue.Text = String.Format("Копировать «{0}»", t)
            Else
                menuCopyValue.Text = String.Format("Копировать «{0} ... »", t.Substring(0, 50))
            End If
            ' Tag keeps the full, untruncated text, so the copy action is not limited by the
            ' caption cut.
            menuCopyValue.Tag = t
            menuCopyValue.Visible = True
        Else
            menuCopyValue.Visible = False
        End If

        menuSearch.Enabled = Table.RowCount > 0
        ' Sorting needs at least two rows and update rights. And evaluates both sides, so the
        ' rights check runs even for an empty grid.
        menuSort.Enabled = Table.RowCount > 1 And MDI.IsAccess(MDIForm.Oplata, User.Access.UpdateAccess)
        menuFilter.Enabled = True
        menuTotalSum.Enabled = True
        ' The totals item appears checked while the totals panel (Panel2) is expanded.
        menuTotalSum.Checked = Not SplitContainerOplata.Panel2Collapsed
        menuLog.Enabled = Table.RowCount > 0

        menuSearch.Image = FFrmMain.btnFind.Image
        menuFilter.Image = FFrmMain.btnFilter.Image


    End Sub

    ''' <summary>
    ''' Sets the check marks of the filter menu from the bit flags in Filter. Several items can be
    ''' checked at once because the flags combine.
    ''' </summary>
    Private Sub DocumentsContextMenuFilter_Opening(sender As Object, e As CancelEventArgs) Handles DocumentsContextMenuFilter.Opening
        ' All and Advanced are checked only when Filter equals that exact value. The other items
        ' test for single flags.
        menuFilterAll.Checked = (Filter = FilterOplata.All)
        menuFilterNoIdentification.Checked = Filter.HasFlag(FilterOplata.NoIdentification)
        menuFilterOtherDocument.Checked = Filter.HasFlag(FilterOplata.OtherDocument)
        ' A group header is checked when any of its flags is set, tested by masking with their
        ' union and comparing to 0.
        menuFilterContractOptions.Checked = ((Filter And (FilterOplata.Contract Or FilterOplata.CurrentContract Or FilterOplata.CurrentContractNpp)) <> 0)
        menuFilterContract.Checked = Filter.HasFlag(FilterOplata.Contract)
        menuFilterCurrentContract.Checked = Filter.HasFlag(FilterOplata.CurrentContract)
        menuFilterCurrentContractNpp.Checked = Filter.HasFlag(FilterOplata.CurrentContractNpp)
        menuFilterUKOptions.Checked = ((Filter And (FilterOplata.UK Or FilterOplata.CurrentUK)) <> 0)
        menuFilterUK.Checked = Filter.HasFlag(FilterOplata.UK)
        menuFilterCurrentUK.Checked = Filter.HasFlag(FilterOplata.CurrentUK)
        menuFilterContractTypeOptions.Checked = ((Filter And FilterOplata.ContractType1234569) <> 0)
        menuFilterContractType_12349.Checked = Filter.HasFlag(FilterOplata.ContractType12349)
        menuFilterContractType_56.Checked = Filter.HasFlag(FilterOplata.ContractType56)
        ' HasFlag on a combined value is True only when all its bits are set. A single contract
        ' type is therefore checked only when its own flag is set and the combined 1-2-3-4-9 group
        ' flag is not fully set, so the group shows as one mark.
        menuFilterContractType_1.Checked = Filter.HasFlag(FilterOplata.ContractType1) And Not Filter.HasFlag(FilterOplata.ContractType12349)
        menuFilterContractType_2.Checked = Filter.HasFlag(FilterOplata.ContractType2) And Not Filter.HasFlag(FilterOplata.ContractType12349)
        menuFilterContractType_3.Checked = Filter.HasFlag(FilterOplata.ContractType3) And Not Filter.HasFlag(FilterOplata.ContractType12349)
        menuFilterContractType_4.Checked = Filter.HasFlag(FilterOplata.ContractType4) And Not Filter.HasFlag(FilterOplata.ContractType12349)
        ' Types 5 and 6 follow the same rule against the combined 5-6 flag.
        menuFilterContractType_5.Checked = Filter.HasFlag(FilterOplata.ContractType5) And Not Filter.HasFlag(FilterOplata.ContractType56)
        menuFilterContractType_6.Checked = Filter.HasFlag(FilterOplata.ContractType6) And Not Filter.HasFlag(FilterOplata.ContractType56)
        menuFilterContractType_9.Checked = Filter.HasFlag(FilterOplata.ContractType9) And Not Filter.HasFlag(FilterOplata.ContractType12349)
        menuFilterDirectionIN.Checked = Filter.HasFlag(FilterOplata.DirectionIN)
        menuFilterDirectionOUT.Checked = Filter.HasFlag(FilterOplata.DirectionOUT)
        menuFilterNoAuthorise.Checked = Filter.HasFlag(FilterOplata.NoAuthorise)
        menuFilterAdvanced.Checked = (Filter = FilterOplata.Advanced)

        ' Filtering by unidentified payments is disabled while any contract-type bit is set, and
        ' the contract-type group is disabled while NoIdentification or OtherDocument is set. Each
        ' choice excludes the other.
        menuFilterNoIdentification.Enabled = ((Filter And FilterOplata.ContractType1234569) = 0)
        ' Filters on the current contract, contract line or UK are enabled only when the matching
        ' ID in MDI.CurrentID is nonzero.
        menuFilterCurrentContract.Enabled = (MDI.CurrentID.DOG_ID <> 0)
        menuFilterCurrentContractNpp.Enabled = (MDI.CurrentID.DOG_NPP <> 0)
        menuFilterCurrentUK.Enabled = (MDI.CurrentID.PS_ID <> 0)
        menuFilterContractTypeOptions.Enabled = Not Filter.HasFlag(FilterOplata.NoIdentification) And Not Filter.HasFlag(FilterOplata.OtherDocument)
    End Sub

#End Region

End Class

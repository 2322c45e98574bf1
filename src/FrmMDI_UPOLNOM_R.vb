' Hosts the MDI grid of authorised persons for the bank client that is currently open, and lets
' the user list, add, edit and delete them and close or reopen them for editing, one row at a time
' or in bulk over the rows chosen in the grid. The shared RefreshUpolnomR reloads the grid from a
' stored procedure using the shared Filter value, so any caller can refresh the open form; the
' load handler and the filter menu both go through it. Single-row and bulk commands share the
' private Shared Lock and Delete functions, which make one stored procedure call each and turn its
' return code into an OperationStatus and a formatted message. After a change the form reports to
' MDI through EditDocument or DeleteDocument, and it reports selection changes through
' SelectDocument.
Imports System.ComponentModel
Imports BCCAS

Public Class FrmMDI_UPOLNOM_R
    Implements MDI.IMDI

#Region "Interface implementation"
    ''' <summary>
    ''' Identifies this form to the MDI host as the UpolnomR form type, which is the key passed to
    ''' IsMdiFormOpen, GetMDIForm and the MDI notifications below.
    ''' </summary>
    Public ReadOnly Property MDIType As MDI.MDIForm Implements MDI.IMDI.MDIType
        Get
            Return MDI.MDIForm.UpolnomR
        End Get
    End Property

    ''' <summary>
    ''' Exposes the grid through the interface, so shared code such as RefreshUpolnomR reaches it by
    ''' casting the form to MDI.IMDI rather than to this class.
    ''' </summary>
    Public ReadOnly Property Table As Data.GridView Implements MDI.IMDI.Table
        Get
            Return GridUpolnomR
        End Get
    End Property

    Public ReadOnly Property FilterMenu As ContextMenuStrip Implements MDI.IMDI.FilterMenu
        Get
            Return DocumentsContextMenuFilter
        End Get
    End Property
#End Region

#Region "Data"
    ''' <summary>
    ''' Shared, so it can be called without a form reference; it does nothing when the UpolnomR form
    ''' is not open. With noRefresh and an ID it only moves the selection, otherwise it reloads all
    ''' rows and then selects according to type and the optional ID.
    ''' </summary>
    Public Shared Sub RefreshUpolnomR(ByVal type As Data.RowSelect, Optional upolnomrID As Integer? = Nothing, Optional noRefresh As Boolean = False)
        If VK.FFrmMain.IsMdiFormOpen(MDI.MDIForm.UpolnomR) Then
            Dim grid As Data.GridView = DirectCast(VK.FFrmMain.GetMDIForm(MDI.MDIForm.UpolnomR), MDI.IMDI).Table
            ' And does not short-circuit here, but both sides are cheap tests, so evaluating both
            ' is harmless.
            If noRefresh And upolnomrID IsNot Nothing Then
                ' Comparing an Integer with a nullable ID gives a nullable Boolean; since the ID
                ' is not Nothing on this branch, the result is a plain True or False.
                Dim isCurrent As Boolean? = MDI.CurrentID.UPOLNOMR_ID = upolnomrID
                ' When the stored current ID equals Nothing, isCurrent is forced to True, so the
                ' grid is not repositioned in that case.
                isCurrent = If(MDI.CurrentID.UPOLNOMR_ID = Nothing, True, isCurrent)
                If Not isCurrent Then
                    ' The primary key is matched on the UPOLNOMR_ID column only, which is enough
                    ' because the grid holds one client's rows.
                    grid.SetCurrentRow(New Data.PrimaryKey From {{"UPOLNOMR_ID", upolnomrID}})
                End If
            Else
                ' Создать и настроить команду sql
                ' ----------------------------------------------------------------------------------------------------
                Dim sqlCmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.UPOLNOMR_SELECT_181", CommandType.StoredProcedure)
                ' Входные параметры
                sqlCmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
                ' Rows are limited to the client currently open in the MDI context, so the grid
                ' always shows one client's authorised persons.
                sqlCmd.Parameters.AddWithValue("@RESIDENT_ID", MDI.CurrentID.RESIDENT_ID)
                ' The shared Filter maps to the block-status argument. All sends DBNull so the
                ' procedure returns every row, Block sends 1 and NotBlock sends 0.
                Select Case Filter
                    Case FilterUpolnomR.All
                        sqlCmd.Parameters.AddWithValue("@BLOCK_STATUS", DBNull.Value)
                    Case FilterUpolnomR.Block
                        sqlCmd.Parameters.AddWithValue("@BLOCK_STATUS", 1)
                    Case FilterUpolnomR.NotBlock
                        sqlCmd.Parameters.AddWithValue("@BLOCK_STATUS", 0)
                End Select
                ' Выполнить команду sql
                ' ----------------------------------------------------------------------------------------------------
                Dim r As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(sqlCmd)
                ' On any non-success status the error is shown and the method exits before
                ' UpdateDataSource, so the grid keeps its previous rows and title.
                If r.Status <> Security.ExecuteCommandStatus.Success Then
                    Message.Error("Ошибка чтения информации уполномоченных лиц Клиента Банка.", r.Error, "Уполномоченные лица Клиента Банка")
                    Exit Sub
                End If
                ' Обновить данные в таблице
                ' ----------------------------------------------------------------------------------------------------
                grid.UpdateDataSource(r.DT, type,
                                      If(upolnomrID Is Nothing, Nothing, New Data.PrimaryKey From {{"UPOLNOMR_ID", upolnomrID}}),
                                      Data.UpdateSettings.Filter)

                ' Установить наименование MDI-формы
                VK.FFrmMain.GetMDIForm(MDI.MDIForm.UpolnomR).Text = GetFormName()

                ' Информация о фильтре
                VK.FFrmMain.FFrmDebug.AddText("MDI: УЛК (RESIDENT_ID=" & sqlCmd.Parameters("@RESIDENT_ID").Value & ")")
            End If
        End If
    End Sub

#End Region

#Region "Form"

    ''' <summary>
    ''' Filter modes chosen from the filter context menu; the same value drives the query argument,
    ''' the menu check marks and the form title.
    ''' </summary>
    Public Enum FilterUpolnomR
        All
        Block
        NotBlock
    End Enum

    ''' <summary>
    ''' Shared, so the chosen filter outlives a single form instance and is read by the shared
    ''' RefreshUpolnomR and GetFormName.
    ''' </summary>
    Public Shared Filter As FilterUpolnomR = FilterUpolnomR.All

    Private Sub FrmMDI_UPOLNOM_R_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Легенда
        Dim l As New Dictionary(Of Color, String)
        ' The legend colours must match those returned by GetRowColor below: black for unblocked
        ' rows, gray for blocked rows.
        l.Add(Color.Black, "Не заблокированные уполномоченные лица Клиента Банка")
        l.Add(Color.Gray, "Заблокированные уполномоченные лица Клиента Банка")
        GridUpolnomR.Legend = l

        ' Цветовая индикация дат
        GridUpolnomR.GetRowColor = Function(index As Integer) As Color
                                       ' A row counts as blocked whenever its BLOCK cell holds any
                                       ' non-null value; the value itself is not inspected.
                                       If Not IsDBNull(GridUpolnomR("BLOCK", index).Value) Then Return Color.Gray
                                       Return Color.Black
                                   End Function

        ' Перейти к уполномоченному лицу
        Dim id As Integer = MDI.CurrentID.PS_UPOLNOMR_1_ID
        ' The initial selection depends on which MDI form was active when this one opened: the SVO
        ' and SPD forms supply their own person IDs, and any other form keeps the PS ID taken
        ' above.
        Select Case VK.FFrmMain.GetActiveMDIFormType(True)
            Case MDI.MDIForm.SVO
                id = MDI.CurrentID.SVO_UPOLNOMR_1_ID
            Case MDI.MDIForm.SPD
                id = MDI.CurrentID.SPD_UPOLNOMR_1_ID
        End Select
        ' The Integer is converted to Boolean, so any non-zero ID selects that row and zero means
        ' no linked person, so the grid loads with RowSelect.Ignore.
        If id Then
            RefreshUpolnomR(Data.RowSelect.ID, id)
        Else
            RefreshUpolnomR(Data.RowSelect.Ignore)
        End If
    End Sub

#End Region

#Region "Console"

    Public Sub Authorise() Implements MDI.IMDI.Authorise

    End Sub

    Public Sub Lock() Implements MDI.IMDI.Lock
        ' RowCount is converted to Boolean, so the command does nothing on an empty grid, where
        ' CurrentRow would have nothing to read.
        If GridUpolnomR.RowCount Then
            ' Toggles the closed state: an empty PR_CLOSE means the record is open, so it gets
            ' closed, and a filled one gets reopened.
            Dim lockRecord As Boolean = IsDBNull(Table.CurrentRow.Cells("PR_CLOSE").Value)
            Dim errorMsg As String = Nothing
            ' The ignore flag is passed as a literal, so whatever the function writes to it is
            ' discarded; a single-row command has no Ignore All choice.
            Dim result As OperationStatus = Lock(Table.CurrentRow.Cells("RESIDENT_ID").Value,
                                                 Table.CurrentRow.Cells("UPOLNOMR_ID").Value,
                                                 Table.CurrentRow.Cells("FIO").Value,
                                                 lockRecord,
                                                 False, errorMsg)
            If result = OperationStatus.Success Then
                MDI.EditDocument(MDI.MDIForm.UpolnomR)
            Else
                Message.ByType(result, errorMsg, Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same close or reopen to every chosen row in turn, showing progress and letting
    ''' the user abort, retry or skip a failed row.
    ''' </summary>
    Public Sub Lock(checkedTable As Data.GridView, lockRecord As Boolean)
        Dim l As List(Of DataGridViewRow) = checkedTable.ChosenRows
        Dim i As Integer = 0
        ' Passed ByRef to the Lock function, which resets it to False on each call and sets it to
        ' True only for return code 15, so it describes only the current row.
        Dim ignoreAll As Boolean
        Cursor = Cursors.WaitCursor
        Progress.Value = Nothing
        ' The progress range counts steps from zero, so with 4 chosen rows Maximum is 3.
        Progress.Maximum = l.Count - 1
        Progress.Visible = True
        While (i < l.Count)
            Dim errorMsg As String = Nothing
            Dim result As OperationStatus = Lock(DirectCast(l(i).Cells("RESIDENT_ID").Value, Integer),
                                                 DirectCast(l(i).Cells("UPOLNOMR_ID").Value, Integer),
                                                 DirectCast(l(i).Cells("FIO").Value, String),
                                                 lockRecord,
                                                 ignoreAll, errorMsg)
            ' A failure the function marked as ignorable (person not found) is skipped without a
            ' prompt; any other failure moves the grid to that row and asks the user.
            If result <> OperationStatus.Success AndAlso Not ignoreAll Then
                checkedTable.SetCurrentRow(l(i).Index)
                Select Case Message.AbortRetryIgnore(errorMsg, Text, result)
                    Case DialogResult.Abort : Exit While
                    ' Retry repeats the loop without advancing i or the progress bar, so the same
                    ' row is sent again.
                    Case DialogResult.Retry : Continue While
                End Select
            End If
            ' Reached on success, on an ignorable failure and on Ignore, so the loop moves on to
            ' the next chosen row.
            i += 1
            Progress.PerformStep()
        End While
        Cursor = Cursors.Default
        Progress.Visible = False
        ' EditDocument is called even after Abort or when some rows failed, so rows already
        ' changed are still reported.
        MDI.EditDocument(MDI.MDIForm.UpolnomR)
    End Sub

    ''' <summary>
    ''' Makes one call to UPOLNOMR_CLOSE_OPEN for one person. It returns Success only when the
    ''' procedure returns 0; every other path returns ServerError with errorMsg filled in.
    ''' </summary>
    Private Shared Function Lock(residentID As Integer, upolnomrID As Integer, upolnomrName As String,
                                 lockRecord As Boolean,
                                 ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        Dim result As OperationStatus = OperationStatus.ServerError
        ' Both ByRef outputs are reset first, because callers reuse the same variables across loop
        ' iterations.
        canIgnore = False
        errorMsg = Nothing

        ' Проверка прав доступа
        ' ----------------------------------------------------------------------------------------------------
        If Not Current.User.CanOpenClose Then
            errorMsg = "У пользователя отсутствуют права на открытие / закрытие документов для редактирования."
            ' This early return skips the String.Format below, so the caller gets the bare access
            ' message without the person's name.
            Return OperationStatus.ServerError
        End If

        ' Создать и настроить команду sql
        ' ----------------------------------------------------------------------------------------------------
        Dim sqlCmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.UPOLNOMR_CLOSE_OPEN", CommandType.StoredProcedure)
        ' Входные параметры
        sqlCmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        sqlCmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        sqlCmd.Parameters.AddWithValue("@UPOLNOMR_ID", upolnomrID)
        sqlCmd.Parameters.AddWithValue("@UID", Current.User.UID)
        ' Closing writes an asterisk into PR_CLOSE and reopening clears it with DBNull, which is
        ' the same column the single-row Lock reads to decide the direction.
        sqlCmd.Parameters.AddWithValue("@PR_CLOSE", If(lockRecord, "*", CObj(DBNull.Value)))

        ' Выполнить команду sql
        ' ----------------------------------------------------------------------------------------------------
        Dim i As Security.ExecuteInfo = Security.Sql.ExecuteCommand(sqlCmd)

        ' Обработка результатов
        ' ----------------------------------------------------------------------------------------------------
        Select Case i.Status
            Case Security.ExecuteCommandStatus.Success
                Select Case i.ReturnValue
                    Case 0 : Return OperationStatus.Success
                    Case 10 : errorMsg = "Внутренняя ошибка"
                    ' Only this code is marked ignorable, so in a bulk run rows that no longer
                    ' exist are skipped silently.
                    Case 15 : errorMsg = "Уполномоченное лицо не найдено" : canIgnore = True
                    Case 100 : errorMsg = "Ошибка при регистрации события"
                    Case Else : errorMsg = "Необработанный код возврата: " & CStr(i.ReturnValue)
                End Select
            ' Connection and execution failures append the underlying exception text to a shared
            ' message prefix. Any other status leaves errorMsg as Nothing, so only the generic
            ' wrapper text remains.
            Case Security.ExecuteCommandStatus.ConnectError : errorMsg = Message.Text.NoConnect & " " & i.Error.Message
            Case Security.ExecuteCommandStatus.ExecuteError : errorMsg = Message.Text.ExecuteError & " " & i.Error.Message
        End Select
        ' Wraps every failure in one sentence. For example, closing a person whose FIO is shown in
        ' the grid with return code 15 yields the closing verb, that FIO in guillemets and then
        ' the not-found text.
        errorMsg = String.Format("Ошибка при {0} информации для редактирования Уполномоченного лица «{1}». {2}.",
                                 If(lockRecord, "закрытии", "открытии"), upolnomrName, errorMsg)
        Return result
    End Function

    ''' <summary>
    ''' Opens the edit form in insert mode for the current client; the person ID of 0 stands for a
    ''' new record.
    ''' </summary>
    Public Sub Add() Implements MDI.IMDI.Add
        ' Проверить права на добавление
        If Not MDI.IsAccess(MDI.MDIForm.UpolnomR, Security.User.Access.Ins) Then Exit Sub

        ' Проверить наличие открытого Клиента Банка
        If MDI.CurrentID.RESIDENT_ID = 0 Then
            Message.Warning("Создайте Клиента Банка, чтобы добавить сведения об Уполномоченных лицах.", "Добавление уполномоченного лица Клиента Банка")
            Exit Sub
        End If

        ' Окно добавления УЛ
        Using f As New FrmEDIT_UPOLNOM_R(Action.Insert, MDI.CurrentID.RESIDENT_ID, 0)
            ' CanShow lets the edit form decline to open, and Using disposes the dialog after it
            ' closes.
            If f.CanShow Then f.ShowDialog()
        End Using
    End Sub

    Public Sub Delete() Implements MDI.IMDI.Delete
        ' OrElse keeps the confirmation question from appearing when the grid is empty.
        If (GridUpolnomR.RowCount = 0) OrElse
           (Message.Question("Вы действительно хотите удалить информацию уполномоченного лица Клиента Банка?",
                             "Удаление уполномоченного лица Клиента Банка", True) <> DialogResult.Yes) Then
            Exit Sub
        End If

        Dim errorMsg As String = Nothing
        ' The ignore flag is passed as a literal, so a single delete never offers to skip.
        Dim r As OperationStatus = Delete(Table.CurrentRow.Cells("RESIDENT_ID").Value,
                                          Table.CurrentRow.Cells("UPOLNOMR_ID").Value,
                                          Table.CurrentRow.Cells("FIO").Value,
                                          False, errorMsg)

        If r = OperationStatus.Success Then
            MDI.DeleteDocument(MDI.MDIForm.UpolnomR)
        Else
            Message.ByType(r, errorMsg, Text)
        End If
    End Sub

    ''' <summary>
    ''' Bulk delete over the chosen rows, asking for confirmation once and then handling each row as
    ''' the bulk Lock does.
    ''' </summary>
    Public Sub Delete(checkedTable As Data.GridView)
        If Message.Question("Вы действительно хотите удалить информацию выбранных уполномоченных лиц Клиента Банка?",
                            "Массовое удаление уполномоченных лиц Клиента Банка", True) <> DialogResult.Yes Then Exit Sub

        Dim l As List(Of DataGridViewRow) = checkedTable.ChosenRows
        Dim i As Integer = 0
        ' The Delete function never sets canIgnore to True, so this stays False and every failed
        ' row prompts the user.
        Dim ignoreAll As Boolean
        Cursor = Cursors.WaitCursor
        Progress.Value = Nothing
        Progress.Maximum = l.Count - 1
        Progress.Visible = True
        While (i < l.Count)
            Dim errorMsg As String = Nothing
            Dim r As OperationStatus = Delete(DirectCast(l(i).Cells("RESIDENT_ID").Value, Integer),
                                              DirectCast(l(i).Cells("UPOLNOMR_ID").Value, Integer),
                                              DirectCast(l(i).Cells("FIO").Value, String),
                                              ignoreAll, errorMsg)
            If r <> OperationStatus.Success AndAlso Not ignoreAll Then
                checkedTable.SetCurrentRow(l(i).Index)
                Select Case Message.AbortRetryIgnore(errorMsg, Text, r)
                    Case DialogResult.Abort : Exit While
                    Case DialogResult.Retry : Continue While
                End Select
            End If
            i += 1
            Progress.PerformStep()
        End While
        Cursor = Cursors.Default
        Progress.Visible = False
        MDI.DeleteDocument(MDI.MDIForm.UpolnomR)
    End Sub

    ''' <summary>
    ''' Makes one call to UPOLNOMR_DELETE. It returns Success only for code 0, Warning for a closed
    ''' record or existing references (codes 30 and 300 to 330), and ServerError otherwise.
    ''' </summary>
    Private Shared Function Delete(residentID As Integer, upolnomrID As Integer, upolnomrName As String,
                                   ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        Dim result As OperationStatus = OperationStatus.ServerError
        canIgnore = False
        errorMsg = Nothing


        ' Rights are checked here as well as by the callers' menu state, so a bulk run stops each
        ' row with this message when the user lacks delete access.
        If Not MDI.IsAccess(MDI.MDIForm.UpolnomR, Security.User.Access.Del) Then
            ' Проверка прав доступа
            errorMsg = "У пользователя отсутствуют права на удаление Уполномоченных лиц Клиентов Банка."
            Return OperationStatus.ServerError
        End If

        ' Создать и настроить команду sql
        Dim sqlCmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.UPOLNOMR_DELETE", CommandType.StoredProcedure)
        ' Входные параметры
        sqlCmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        sqlCmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        sqlCmd.Parameters.AddWithValue("@UPOLNOMR_ID", upolnomrID)
        sqlCmd.Parameters.AddWithValue("@UID", Current.User.UID)

        ' Выполнить команду sql
        Dim i As Security.ExecuteInfo = Security.Sql.ExecuteCommand(sqlCmd)

        ' Обработка результатов
        Select Case i.Status
            Case Security.ExecuteCommandStatus.Success
                Select Case i.ReturnValue
                    Case 0 : Return OperationStatus.Success
                    Case 10 : errorMsg = "Внутренняя ошибка"
                    Case 20 : errorMsg = "Уполномоченное лицо не найдено"
                    ' A record closed for editing is reported as a Warning rather than an error,
                    ' the same level used for the reference conflicts below.
                    Case 30 : errorMsg = "Уполномоченное лицо закрыто для редактирования" : result = OperationStatus.Warning
                    Case 100 : errorMsg = "Ошибка при регистрации события"
                    ' Codes 300 to 330 mean other documents still point to this person, so the row
                    ' cannot be removed until those references are gone.
                    Case 300 : errorMsg = "Существуют УК (ПС), ссылающиеся на данное уполномоченное лицо" : result = OperationStatus.Warning
                    Case 310 : errorMsg = "Существуют Справки о валютных операциях, ссылающиеся на данное уполномоченное лицо" : result = OperationStatus.Warning
                    Case 320 : errorMsg = "Существуют Справки о поступлении валюты РФ, ссылающиеся на данное уполномоченное лицо" : result = OperationStatus.Warning
                    Case 330 : errorMsg = "Существуют Справки о подтверждающих документах, ссылающиеся на данное уполномоченное лицо" : result = OperationStatus.Warning
                    Case Else : errorMsg = "Необработанный код возврата: " & CStr(i.ReturnValue)
                End Select
            Case Security.ExecuteCommandStatus.ConnectError : errorMsg = Message.Text.NoConnect & " " & i.Error.Message
            Case Security.ExecuteCommandStatus.ExecuteError : errorMsg = Message.Text.ExecuteError & " " & i.Error.Message
        End Select
        ' Every failure, except the early access check, is wrapped with the person's name. Code
        ' 20, for example, gives the cannot-delete sentence followed by the not-found text.
        errorMsg = String.Format("Невозможно удалить уполномоченное лицо «{0}». {1}.", upolnomrName, errorMsg)
        Return result
    End Function

    Public Sub Edit() Implements MDI.IMDI.Edit
        ' Or evaluates both operands, so the access check runs even when the grid is empty.
        If (GridUpolnomR.RowCount = 0) Or (Not MDI.IsAccess(MDI.MDIForm.UpolnomR, Security.User.Access.Upd)) Then Exit Sub

        ' Открыть окно предварительного просмотра
        Using f As New FrmEDIT_UPOLNOM_R(Action.Edit, GridUpolnomR.CurrentRow.Cells("RESIDENT_ID").Value, GridUpolnomR.CurrentRow.Cells("UPOLNOMR_ID").Value)
            If f.CanShow Then f.ShowDialog()
        End Using
    End Sub

    Public Sub View() Implements MDI.IMDI.View

    End Sub

    Public Sub Print() Implements MDI.IMDI.Print

    End Sub

    Private Sub GridUpolnomR_CurrentRowChanged(sender As Object, e As Data.GridView.ChangesArgs) Handles GridUpolnomR.CurrentRowChanged
        ' Selection is reported to MDI only while the grid is active.
        If GridUpolnomR.IsActive Then MDI.SelectDocument(MDI.MDIForm.UpolnomR)
    End Sub

    Private Sub GridUpolnomR_CurrentRowDoubleClick(sender As Object, e As EventArgs) Handles GridUpolnomR.CurrentRowDoubleClick
        Edit()
    End Sub

#End Region

#Region "Filters"
    ''' <summary>
    ''' Check marks are set from the shared Filter each time the menu opens, so they stay right even
    ''' if Filter was changed elsewhere.
    ''' </summary>
    Private Sub DocumentsContextMenuFilter_Opening(sender As Object, e As CancelEventArgs) Handles DocumentsContextMenuFilter.Opening
        ' Пометить активный переключатель
        menuFilterAll.Checked = (Filter = FilterUpolnomR.All)
        menuFilterBlock.Checked = (Filter = FilterUpolnomR.Block)
        menuFilterNotBlock.Checked = (Filter = FilterUpolnomR.NotBlock)
    End Sub

    Private Sub DocumentsContextMenuFilter_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles DocumentsContextMenuFilter.ItemClicked
        ' Изменить фильтры
        Select Case e.ClickedItem.Name
            ' Items are matched by Name, so clicks on other items leave Filter unchanged but still
            ' refresh the grid.
            Case menuFilterAll.Name : Filter = FilterUpolnomR.All
            Case menuFilterBlock.Name : Filter = FilterUpolnomR.Block
            Case menuFilterNotBlock.Name : Filter = FilterUpolnomR.NotBlock
        End Select

        ' Обновить таблицу в соответствии с выбранными фильтрами
        RefreshUpolnomR(Data.RowSelect.Old)

        ' Сделать форму активной
        MDI.SelectDocument(MDI.MDIForm.UpolnomR)
    End Sub

    ''' <summary>
    ''' Builds the form title from the shared Filter; RefreshUpolnomR sets it after each reload, so
    ''' the title shows the active filter.
    ''' </summary>
    Public Shared Function GetFormName() As String
        Select Case Filter
            Case FilterUpolnomR.All : Return "Уполномоченные лица Клиента Банка"
            Case FilterUpolnomR.Block : Return "Уполномоченные лица Клиента Банка - заблокированные"
            Case FilterUpolnomR.NotBlock : Return "Уполномоченные лица Клиента Банка - не заблокированные"
            Case Else : Throw New InvalidOperationException("Неизвестный фильтр по уполномоченным лицам Клиента Банка: " + Filter)
        End Select
    End Function
#End Region

#Region "Context menu"

    ''' <summary>
    ''' Mirrors the enabled state, text and images of the main window's toolbar buttons, so the
    ''' context menu allows exactly what the toolbar allows at that moment.
    ''' </summary>
    Private Sub DocumentsContextMenu_Opening(sender As Object, e As CancelEventArgs) Handles DocumentsContextMenu.Opening
        ' Копировать главное меню в контекстное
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

        ' Проверить наличие блоков для массовой выборки
        If (Table.ChosenRowCount > 0) Then
            menuMass.Text = "Операции с выбранными объектами (" & Table.ChosenRowCount & ")"
            menuMass.Enabled = True
            menuMassDelete.Enabled = MDI.IsAccess(MDI.MDIForm.UpolnomR, Security.User.Access.Del)
            menuMassLock.Enabled = Current.User.CanOpenClose
            menuMassUnlock.Enabled = Current.User.CanOpenClose
        Else
            menuMass.Text = "Операции с выбранными объектами"
            menuMass.Enabled = False
        End If

        ' Проверить наличие текстовой ячейки, значение которой можно скопировать
        Dim clientP As Point = Table.PointToClient(DocumentsContextMenu.Location)
        Dim hitInfo As DataGridView.HitTestInfo = Table.HitTest(clientP.X, clientP.Y)
        If (hitInfo.ColumnIndex >= 0) AndAlso (hitInfo.RowIndex >= 0) AndAlso (Table.RowCount > 0) AndAlso
            TypeOf (Table.CurrentCell) Is DataGridViewTextBoxCell AndAlso Not String.IsNullOrWhiteSpace(Table.CurrentCell.FormattedValue) Then
            Dim currValue As String = Table.CurrentCell.FormattedValue.ToString
            ' Long values are shortened only in the caption. A 70-character value shows its first
            ' 50 characters and an ellipsis, while Tag keeps the full text for the clipboard.
            If currValue.Length <= 50 Then
                menuCopyValue.Text = String.Format("Копировать «{0}»", currValue)
            Else
                menuCopyValue.Text = String.Format("Копировать «{0} ... »", currValue.Substring(0, 50))
            End If
            menuCopyValue.Tag = currValue
            menuCopyValue.Visible = True
        Else
            menuCopyValue.Visible = False
        End If

        ' Проверить наличие записей в таблице
        menuSearch.Enabled = (Table.RowCount > 0)
        menuLog.Enabled = (Table.RowCount > 0)
    End Sub

    ''' <summary>
    ''' Handles clicks on the context menu and on the bulk-operations submenu, so bulk items reach
    ''' the same Select Case.
    ''' </summary>
    Private Sub DocumentsContextMenu_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles DocumentsContextMenu.ItemClicked _
        , menuMass.DropDownItemClicked
        ' The menu is hidden unless the clicked item has a dropdown, so clicking the
        ' bulk-operations parent keeps its submenu open.
        If (Not TypeOf (e.ClickedItem) Is ToolStripMenuItem) OrElse Not DirectCast(e.ClickedItem, ToolStripMenuItem).HasDropDownItems Then
            ' Скрыть меню кроме пунктов с выпадающими подменю
            DocumentsContextMenu.Hide()
        End If

        ' Обработка нажатий
        Select Case e.ClickedItem.Name
            ' Копировать пункты окна 
            Case menuAdd.Name : Add()
            Case menuEdit.Name : Edit()
            Case menuDelete.Name : Delete()
            Case menuLock.Name : Lock()
            ' Массовые операции
            Case menuMassDelete.Name : Delete(Table)
            Case menuMassLock.Name : Lock(Table, True)
            Case menuMassUnlock.Name : Lock(Table, False)
            ' Copies the full value saved in Tag by the Opening handler, not the possibly
            ' shortened caption.
            Case menuCopyValue.Name : Clipboard.SetText(menuCopyValue.Tag.ToString)
            Case menuSearch.Name : Table.OpenFindForm()
            Case menuLog.Name : MDI.OpenLog(MDI.MDIForm.UpolnomR)
        End Select
    End Sub


#End Region

End Class

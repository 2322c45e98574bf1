' Lets the user edit, lock or unlock for editing, view and print two kinds of records, and runs
' both grids' context menus: the СВО grid (GridSVO, also read as Table) and the grid of currency
' operations (GridVO). Locking goes through two private shared workers, Lock and LockVO. Each one
' checks the user's right, calls a stored procedure and turns its return code into a status and a
' message. Public single-row and bulk wrappers read grid cells, call these workers, report errors
' and then call MDI.EditDocument to refresh menu state. The Opening handlers copy state from
' FFrmMain's toolbar buttons before each menu shows, and the ItemClicked handlers route each item
' to the matching method by its Name.
Imports BCCAS

Partial Public Class FrmMDI_SVO
    Inherits System.Windows.Forms.Form
    Implements MDI.IMDI

#Region "Изменить"

    ''' <summary>
    ''' Изменение СВО-I.
    ''' </summary>
    Public Sub Edit() Implements MDI.IMDI.Edit
        'Проверяем, что в таблицах есть записи
        If GridSVO.RowCount = 0 Or GridVO.RowCount = 0 Then Return

        ' The form type comes from the selected СВО row, but the ID passed in is the selected
        ' operation's VO_ID, and the third constructor argument is always 0.
        Dim sprVOID As Integer = GridVO.CurrentRow.Cells("VO_ID").Value
        Dim frm As Form = Nothing

        ' PRIZ_138 is the same code that the Add menu items pass ("0", "1", "2"). Any other value
        ' throws before a form is created, so frm is never Nothing when it reaches the Using
        ' block.
        Select Case GridSVO.CurrentRow.Cells("PRIZ_138").Value.ToString
            Case "0"
                'Справка по валютным операциям
                frm = New FrmSPR_VAL_OPRD(Action.Edit, CurrentID.RESIDENT_ID, 0, sprVOID)

            Case "1"
                'Справка по валютным операциям по 138-И
                frm = New FrmSPR_VAL_OPRD_138I(Action.Edit, CurrentID.RESIDENT_ID, 0, sprVOID)

            Case "2"
                'Справка по валютным операциям по 181-И
                frm = New FrmSPR_VAL_OPRD_181I(Action.Edit, CurrentID.RESIDENT_ID, 0, sprVOID)

            Case Else
                Throw New InvalidOperationException("Неизвестная форма СВО: " & GridSVO.CurrentRow.Cells("PRIZ_138").Value & ".")
        End Select

        ' Using disposes the modal dialog once it closes, because WinForms does not dispose a form
        ' shown with ShowDialog when it closes.
        Using frm
            frm.ShowDialog()
        End Using
    End Sub

#End Region 'Изменить

#Region "Закрыть/открыть для редактирования"

    ''' <summary>
    ''' Shared worker behind both Lock overloads. It returns COMPLETE only when the procedure runs
    ''' and returns 0; every other path builds a message and returns EXECUTE_ERROR. sprDate is used
    ''' only in the message text.
    ''' </summary>
    Private Shared Function Lock(residentID As Integer, sprID As Integer, sprDate As Date, lockRecord As Boolean, ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        ' Every failure, including missing rights and lost connection, reports this one status, so
        ' callers can tell failures apart only by errorMsg and canIgnore.
        Const err As OperationStatus = OperationStatus.EXECUTE_ERROR

        ' Both ByRef outputs are reset first, so a bulk loop that reuses its variables never sees
        ' a value left from the previous row.
        canIgnore = False
        errorMsg = Nothing

        'Проверяем наличие прав
        If Current.User.CanOpenClose = False Then
            ' This path returns before the String.Format below, so the rights message has no
            ' document number or date.
            errorMsg = "У пользователя отсутствуют права на открытие / закрытие документов для редактирования."
            Return err
        End If

        'Выполняем запрос
        Dim command As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_CLOSE_OPEN_SVO", CommandType.StoredProcedure)
        ' Uses the same parameter set as LockVO, except that @SPR_ID identifies the certificate
        ' instead of @VO_ID.
        With command
            .Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
            .Parameters.AddWithValue("@RESIDENT_ID", residentID)
            .Parameters.AddWithValue("@SPR_ID", sprID)
            .Parameters.AddWithValue("@UID", Current.User.UID)
            ' "*" asks the procedure to lock and DBNull asks it to open. The grid's PR_CLOSE
            ' column follows the same rule, which Lock() reads to choose the direction.
            .Parameters.AddWithValue("@PR_CLOSE", If(lockRecord, "*", CObj(DBNull.Value)))

            'Запускаем запрос
            Dim queryInfo As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(command)

            'Устанавливаем текст ошибки
            Select Case queryInfo.Status
                ' Only a completed call reaches the return-code mapping; NO_CONNECT and
                ' EXECUTE_ERROR use the exception text that ExecuteCommand captured.
                Case BCCAS.Security.ExecuteCommandStatus.COMPLETE
                    Select Case queryInfo.ReturnValue
                        Case 0
                            Return BCCAS.OperationStatus.COMPLETE
                        ' Codes 10, 15, 20 and 100 only set the reason text; the actual return
                        ' happens after the message is wrapped below.
                        Case 10
                            errorMsg = "Внутренняя ошибка"
                        Case 15
                            errorMsg = "Справка не найдена"
                        Case 20
                            errorMsg = "Справка была удалена"
                            ' Only "deleted" (20) is ignorable here, so the bulk loop skips
                            ' deleted certificates without asking. "Not found" (15) still prompts.
                            canIgnore = True
                        Case 100
                            errorMsg = "Ошибка при регистрации события"
                        Case Else
                            ' An unknown code shows up as its number, for example "Необработанный
                            ' код возврата: 7".
                            errorMsg = "Необработанный код возврата: " & queryInfo.ReturnValue
                    End Select

                Case BCCAS.Security.ExecuteCommandStatus.NO_CONNECT
                    errorMsg = BCCAS.Message.Text.NoConnect & " " & queryInfo.Error.Message

                Case BCCAS.Security.ExecuteCommandStatus.EXECUTE_ERROR
                    errorMsg = BCCAS.Message.Text.ExecuteError & " " & queryInfo.Error.Message

            End Select

            ' Wraps the reason in a message naming the action and the document. For example, a
            ' failed lock of certificate 42 with code 15 reads "Ошибка при закрытии информации ...
            ' № 42 от <date as dd.MM.yyyy>. Справка не найдена.". If the status matched no case,
            ' errorMsg is still Nothing and {3} is left blank.
            errorMsg = String.Format("Ошибка при {0} информации для редактирования Справки о валютных операциях № {1} от {2:dd.MM.yyyy}. {3}.",
                                     If(lockRecord, "закрытии", "открытии"),
                                     sprID,
                                     sprDate,
                                     errorMsg)

            ' Reached for every result other than return value 0.
            Return err
        End With
    End Function

#Region "СВО"

    ''' <summary>
    ''' Закрытие/открытие СВО-I для редактирования.
    ''' </summary>
    Public Sub Lock() Implements MDI.IMDI.Lock
        'Проверяем, что в таблице есть записи
        If Table.RowCount = 0 Then Return

        'Определяем, закрываем или открываем запись
        Dim lockRecord As Boolean = IsDBNull(Table.CurrentRow.Cells("PR_CLOSE").Value)
        ' The direction toggles: a row whose PR_CLOSE is DBNull gets locked, and any other row
        ' gets opened.
        Dim status As OperationStatus
        Dim errorMsg As String = Nothing

        '1. Закрываем / открываем СПВО
        status = Lock(CType(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer),
                      CType(Table.CurrentRow.Cells("SPR_ID").Value, Integer),
                      CType(Table.CurrentRow.Cells("D_PRED").Value, Date),
                      lockRecord,
                      False,
                      errorMsg)

        ' canIgnore is passed as the literal False, so the value the worker sets is dropped and
        ' even a "deleted" result is shown as an error. On failure the menu refresh below is
        ' skipped.
        If status <> OperationStatus.COMPLETE Then
            BCCAS.Message.ByType(status, errorMsg, Me.Text)
            Return
        End If

        '2. Обновляем состояние меню
        MDI.EditDocument(MDI.MDIForm.SVO)
    End Sub

    ''' <summary>
    ''' Массовое закрытие/открытие СВО-I для редактирования.
    ''' </summary>
    Public Sub Lock(checkedTable As BCCAS.Data.GridView, lockRecord As Boolean)
        ' Bulk version: applies one direction (lockRecord) to every chosen row of checkedTable and
        ' lets the user decide what happens on each failure.
        Dim allCheckedRows As List(Of DataGridViewRow)
        Dim errorMsg As String
        Dim index As Integer
        Dim canIgnore As Boolean
        Dim status As OperationStatus

        ' The chosen rows are read once, before the loop starts, so index always refers to this
        ' list.
        allCheckedRows = checkedTable.ChosenRows
        index = 0

        Me.Cursor = Cursors.WaitCursor
        Progress.Value = 0
        ' Maximum is one less than the row count, so five chosen rows give a maximum of 4. The bar
        ' advances only when the loop moves to the next row.
        Progress.Maximum = allCheckedRows.Count - 1
        Progress.Visible = True

        ' index moves forward only on success, on an ignorable failure, or when the user picks
        ' Ignore. Retry repeats the same row and Abort leaves the loop.
        While index < allCheckedRows.Count
            'Выполняем запрос
            errorMsg = Nothing
            ' The raw cell values go to Integer and Date parameters and are converted on the call.
            ' RESIDENT_ID is taken from each row itself.
            status = Lock(allCheckedRows(index).Cells("RESIDENT_ID").Value,
                          allCheckedRows(index).Cells("SPR_ID").Value,
                          allCheckedRows(index).Cells("D_PRED").Value,
                          lockRecord,
                          canIgnore,
                          errorMsg)

            'Проверяем статус выполнения запроса.
            If status <> OperationStatus.COMPLETE AndAlso canIgnore = False Then
                ' The failing row becomes the current row so the user can see which document the
                ' dialog refers to.
                checkedTable.SetCurrentRow(allCheckedRows(index).Index)
                ' Ignore is not handled in the Select, so it falls through to the increment and
                ' the row is skipped.
                Select Case BCCAS.Message.AbortRetryIgnore(errorMsg, Me.Text, status)
                    Case DialogResult.Abort
                        Exit While
                    Case DialogResult.Retry
                        ' Continue While skips the increment, so the same row is sent again;
                        ' errorMsg is cleared at the top of the loop.
                        Continue While
                End Select
            End If

            'Переходим к следующей записи
            index += 1
            Progress.PerformStep()
        End While

        ' The cursor and the progress bar are restored on every exit, Abort included.
        Me.Cursor = Cursors.Default
        Progress.Visible = False

        ' Menu state is refreshed even after Abort, because some rows may already have changed.
        MDI.EditDocument(MDI.MDIForm.SVO)
    End Sub

#End Region 'СВО

#Region "Валютная операция"

    Private Shared Function LockVO(residentID As Integer, voID As Integer, voNumber As String, voDate As Date, lockRecord As Boolean, ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        Const err As OperationStatus = OperationStatus.EXECUTE_ERROR

        canIgnore = False
        errorMsg = Nothing

        'Проверяем наличие прав
        If Current.User.CanOpenClose = False Then
            errorMsg = "У пользователя отсутствуют права на открытие / закрытие документов для редактирования."
            Return err
        End If

        'Выполняем запрос
        Dim command As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_CLOSE_OPEN", CommandType.StoredProcedure)
        With command
            .Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
            .Parameters.AddWithValue("@RESIDENT_ID", residentID)
            .Parameters.AddWithValue("@VO_ID", voID)
            .Parameters.AddWithValue("@UID", Current.User.UID)
            .Parameters.AddWithValue("@PR_CLOSE", If(lockRecord, "*", CObj(DBNull.Value)))

            'Запускаем запрос
            Dim queryInfo As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(command)

            'Устанавливаем текст ошибки
            Select Case queryInfo.Status
                Case BCCAS.Security.ExecuteCommandStatus.COMPLETE
                    Select Case queryInfo.ReturnValue
                        Case 0
                            Return BCCAS.OperationStatus.COMPLETE
                        Case 10
                            errorMsg = "Внутренняя ошибка"
                        Case 15
                            errorMsg = "Документ не найден"
                            ' In bulk runs this lets operations that are already gone be skipped
                            ' without a prompt.
                            canIgnore = True
                        Case 100
                            errorMsg = "Ошибка при регистрации события"
                        Case Else
                            errorMsg = "Необработанный код возврата: " & queryInfo.ReturnValue
                    End Select

                Case BCCAS.Security.ExecuteCommandStatus.NO_CONNECT
                    errorMsg = BCCAS.Message.Text.NoConnect & " " & queryInfo.Error.Message

                Case BCCAS.Security.ExecuteCommandStatus.EXECUTE_ERROR
                    errorMsg = BCCAS.Message.Text.ExecuteError & " " & queryInfo.Error.Message

            End Select

            ' The document part is added only when voNumber has text. For example, "A-7" gives
            ' "Валютной операции по документу «A-7» от ...", and an empty number gives "Валютной
            ' операции от ...".
            errorMsg = String.Format("Ошибка при {0} информации для редактирования Валютной операции{1} от {2:dd.MM.yyyy}. {3}.",
                                     If(lockRecord, "закрытии", "открытии"),
                                     If(String.IsNullOrEmpty(voNumber), "", " по документу «" & voNumber & "»"),
                                     voDate,
                                     errorMsg)

            ' Reached for every result other than return value 0.
            Return err
        End With
    End Function

    ''' <summary>
    ''' Закрытие/открытие Валютной операции для редактирования.
    ''' </summary>
    Public Sub LockVO()
        'Проверяем, что в таблицах есть записи
        If GridSVO.RowCount = 0 Or GridVO.RowCount = 0 Then Return

        'Определяем, закрываем или открываем запись
        Dim lockRecord As Boolean = IsDBNull(GridVO.CurrentRow.Cells("VO_PR_CLOSE").Value)

        ' RESIDENT_ID comes from the selected СВО row, while the operation's ID, number and date
        ' come from the selected GridVO row. The Boolean result is not used.
        LockVO(CType(GridSVO.CurrentRow.Cells("RESIDENT_ID").Value, Integer),
               CType(GridVO.CurrentRow.Cells("VO_ID").Value, Integer),
               GridVO.CurrentRow.Cells("N_UVED").Value.ToString,
               CType(GridVO.CurrentRow.Cells("D_SPR").Value, Date),
               lockRecord)
    End Sub

    ''' <summary>
    ''' Закрытие/открытие Валютной операции для редактирования.
    ''' </summary>
    ''' <returns>True - если блокировка документа успешно снята, иначе - False.</returns>
    Public Function LockVO(residentID As Integer, voID As Integer, voNumber As String, voDate As Date, lockRecord As Boolean) As Boolean
        ' Single-operation wrapper. It returns True whenever the worker succeeds, whether it
        ' locked or opened, and refreshes menus only on success.
        Dim status As OperationStatus
        Dim errorMsg As String = Nothing

        '1. Закрываем / открываем Валютную операцию
        status = LockVO(residentID, voID, voNumber, voDate, lockRecord, False, errorMsg)

        ' canIgnore was passed as a literal, so any non-COMPLETE status, including "not found",
        ' shows an error and returns False.
        If status = OperationStatus.COMPLETE Then
            MDI.EditDocument(MDI.MDIForm.SVO)
            Return True
        Else
            BCCAS.Message.ByType(status, errorMsg, Me.Text)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Массовое закрытие/открытие Валютной операции для редактирования.
    ''' </summary>
    Public Sub LockVO(checkedTable As BCCAS.Data.GridView, lockRecord As Boolean)
        ' Bulk version for operations. It follows the same Abort/Retry/Ignore and progress rules
        ' as the bulk Lock for certificates.
        Dim allCheckedRows As List(Of DataGridViewRow)
        Dim errorMsg As String
        Dim index As Integer
        Dim canIgnore As Boolean
        Dim status As OperationStatus

        allCheckedRows = checkedTable.ChosenRows
        index = 0

        Me.Cursor = Cursors.WaitCursor
        Progress.Value = 0
        Progress.Maximum = allCheckedRows.Count - 1
        Progress.Visible = True

        While index < allCheckedRows.Count
            'Выполняем запрос
            errorMsg = Nothing
            ' Every row uses CurrentID.RESIDENT_ID instead of a per-row resident, unlike the bulk
            ' Lock above, which reads RESIDENT_ID from each row.
            status = LockVO(CurrentID.RESIDENT_ID,
                            allCheckedRows(index).Cells("VO_ID").Value,
                            allCheckedRows(index).Cells("N_UVED").Value.ToString,
                            allCheckedRows(index).Cells("D_SPR").Value,
                            lockRecord,
                            canIgnore,
                            errorMsg)

            'Проверяем статус выполнения запроса.
            If status <> OperationStatus.COMPLETE AndAlso canIgnore = False Then
                ' The failing operation becomes the current row before the Abort/Retry/Ignore
                ' dialog opens.
                checkedTable.SetCurrentRow(allCheckedRows(index).Index)
                Select Case BCCAS.Message.AbortRetryIgnore(errorMsg, Me.Text, status)
                    Case DialogResult.Abort
                        Exit While
                    Case DialogResult.Retry
                        Continue While
                End Select
            End If

            'Переходим к следующей записи
            index += 1
            Progress.PerformStep()
        End While

        Me.Cursor = Cursors.Default
        Progress.Visible = False

        ' Menu state is refreshed after the loop however it ended.
        MDI.EditDocument(MDI.MDIForm.SVO)
    End Sub

#End Region 'Валютная операция

#End Region '"Закрыть/открыть для редактирования"

#Region "Просмотр"

    ''' <summary>
    ''' Просмотр справки.
    ''' </summary>
    Public Sub View() Implements MDI.IMDI.View
        'Проверяем, что в таблице есть записи
        If Table.RowCount = 0 Then Return

        'Просмотр печатной формы вынесен в отдельный метод, т.к. он вызывается и из меню "Печать".
        Dim ID_RESIDENT As Integer = CType(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
        ' The Integer from the cell is stored in a String variable and converted back when passed
        ' to Print_SPR_VAL_OPR.
        Dim SPR_ID As String = CType(Table.CurrentRow.Cells("SPR_ID").Value, Integer)

        ' The viewer form is shown without waiting, then the shared Print_SPR_VAL_OPR is called.
        ' View passes 0 as the first argument, while Print passes 1 with otherwise identical
        ' arguments.
        Dim frm As New FrmReportViewer
        frm.Text = "Справка о валютных операциях"
        frm.Show()
        FrmReportViewer.Print_SPR_VAL_OPR(0, ID_RESIDENT, SPR_ID, "", "", 1)
    End Sub

#End Region 'Просмотр

#Region "Печать"

    ''' <summary>
    ''' Печать справки.
    ''' </summary>
    Public Sub Print() Implements MDI.IMDI.Print
        'Проверяем, что в таблице есть записи
        If Table.RowCount = 0 Then Return

        'Просмотр печатной формы вынесен в отдельный метод, т.к. он вызывается и из меню "Просмотр".
        Dim ID_RESIDENT As Integer = CType(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
        Dim SPR_ID As String = CType(Table.CurrentRow.Cells("SPR_ID").Value, Integer)

        ' Same call as in View, but with 1 as the first argument and no viewer form created here.
        FrmReportViewer.Print_SPR_VAL_OPR(1, ID_RESIDENT, SPR_ID, "", "", 1)
    End Sub

#End Region 'Печать

    Public Sub ToOplata()
        'Проверяем, что в таблицах есть записи
        If GridSVO.RowCount = 0 Or GridVO.RowCount = 0 Then Return

        ' The resident comes from the selected СВО row and the operation from the selected GridVO
        ' row, as in LockVO().
        Dim ID_RESIDENT As Integer = CInt(GridSVO.CurrentRow.Cells("RESIDENT_ID").Value)
        ' ID_VO is a String holding the converted Integer, and it goes to FrmOplataD's constructor
        ' as the last argument.
        Dim ID_VO As String = CType(GridVO.CurrentRow.Cells("VO_ID").Value, Integer)

        'Окно ввода и редактирования расчета
        Using frm As New FrmOplataD(Action.Insert, ID_RESIDENT, 0, 0, ID_VO)

            'Окно вывода расчета
            frm.ShowDialog()
        End Using
    End Sub

#Region "Обработка контекстных меню Справок о валюоперациях резидентов"

#Region "Открытие"

    ''' <summary>
    ''' Управление видимостью пунктов контекстного меню Справок о валюоперациях резидентов.
    ''' </summary>
    Private Sub SVOContextMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SVOContextMenu.Opening
        ' Rebuilds the СВО menu each time it opens, so it follows the toolbar and the current
        ' selection.
        Dim location As Point
        Dim hitTestInfo As DataGridView.HitTestInfo
        Dim cellInfo As String

        'Обновляем состояние пунктов Справки о валютных операциях
        SVOMenuAdd.Enabled = FFrmMain.btnAdd.Enabled
        SVOMenuEdit.Enabled = FFrmMain.btnEdit.Enabled
        SVOMenuEdit.Text = FFrmMain.btnEdit.Text
        SVOMenuDelete.Enabled = FFrmMain.btnDelete.Enabled
        SVOMenuAdd.Image = FFrmMain.btnAdd.Image
        SVOMenuEdit.Image = FFrmMain.btnEdit.Image
        SVOMenuDelete.Image = FFrmMain.btnDelete.Image

        'Управление видимостью пункта "Операции по закрытию/открытию для редактирования документа"
        SVOMenuLock.Enabled = FFrmMain.btnCloseOpen.Enabled
        SVOMenuLock.Text = FFrmMain.btnCloseOpen.Text
        'Управление видимостью пункта "Операции по авторизации документа"
        SVOMenuAuthorisation.Visible = FFrmMain.btnAuthorization.Enabled
        SVOMenuAuthorisation.Text = FFrmMain.btnAuthorization.Text

        SVOMenuLock.Image = FFrmMain.btnCloseOpen.Image
        SVOMenuAuthorisation.Image = FFrmMain.btnAuthorization.Image

        ' The bulk submenu is enabled only when rows are chosen, and its caption shows the count,
        ' for example "(3)" for three rows. Each bulk item is then enabled by its own right.
        If Table.ChosenRowCount > 0 Then
            'Управление видимостью и статусом подменю "Операции с выбранными объектами"
            SVOMenuMass.Text = "Операции с выбранными объектами (" & Table.ChosenRowCount & ")"
            SVOMenuMass.Enabled = True

            'Управление состоянием пунктов меню "Операции с выбранными объектами"
            SVOMenuMassDelete.Enabled = IsAccess(MDIForm.SVO, BCCAS.Security.User.Access.D)
            SVOMenuMassLock.Enabled = Current.User.CanOpenClose
            SVOMenuMassUnlock.Enabled = Current.User.CanOpenClose
            SVOMenuMassAuthorisation.Enabled = IsAccess(MDIForm.SVO, BCCAS.Security.User.Access.A)
            SVOMenuMassUnauthorisation.Enabled = IsAccess(MDIForm.SVO, BCCAS.Security.User.Access.A)

        Else
            SVOMenuMass.Text = "Операции с выбранными объектами"
            SVOMenuMass.Enabled = False
        End If

        'Открыть документ
        SVOMenuView.Enabled = FFrmMain.btnView.Enabled
        'Печатать документ
        SVOMenuPrint.Enabled = FFrmMain.btnPrint.Enabled

        SVOMenuView.Image = FFrmMain.btnView.Image
        SVOMenuPrint.Image = FFrmMain.btnPrint.Image

        'Если щелчок правой кнопки мыши был на ячейке, то отображаем текст ячейки таблицы в контекстном меню
        location = Table.PointToClient(SVOContextMenu.Location)
        hitTestInfo = Table.HitTest(location.X, location.Y)
        If hitTestInfo.ColumnIndex >= 0 _
                AndAlso hitTestInfo.RowIndex >= 0 _
                AndAlso Table.RowCount > 0 _
                AndAlso TypeOf Table.CurrentCell Is DataGridViewTextBoxCell _
                AndAlso String.IsNullOrWhiteSpace(Table.CurrentCell.FormattedValue) = False Then

            cellInfo = Table.CurrentCell.FormattedValue.ToString
            ' Long values are cut to 50 characters for the caption: a 120-character value shows
            ' its first 50 characters followed by " ... ". Tag keeps the full text for the copy
            ' handler.
            If cellInfo.Length <= 50 Then
                SVOMenuCopyValue.Text = String.Format("Копировать «{0}»", cellInfo)
            Else
                SVOMenuCopyValue.Text = String.Format("Копировать «{0} ... »", cellInfo.Substring(0, 50))
            End If
            SVOMenuCopyValue.Tag = cellInfo
            SVOMenuCopyValue.Visible = True
        Else
            SVOMenuCopyValue.Visible = False
        End If

        ' Filter stays enabled even when the grid is empty, whereas Search needs at least one row.
        SVOMenuFilter.Enabled = True
        SVOMenuSearch.Enabled = (Table.RowCount > 0)
        SVOMenuSearch.Image = FFrmMain.btnFind.Image
        SVOMenuFilter.Image = FFrmMain.btnFilter.Image
    End Sub

    ''' <summary>
    ''' Управление видимостью пунктов контекстного меню Валютных операций резидентов
    ''' и доступностью самого меню.
    ''' </summary>
    Private Sub VOContextMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles VOContextMenu.Opening
        Dim location As Point
        Dim hitTestInfo As DataGridView.HitTestInfo
        Dim cellInfo As String

        ' Cancelling stops the menu from appearing on an empty grid; every CurrentRow read below
        ' runs only when the grid has rows.
        If GridVO.RowCount = 0 Then
            e.Cancel = True
            Return
        End If

        'Обновляем состояние пунктов Валютной операции
        VOMenuAdd.Enabled = FFrmMain.btnAdd.Enabled
        VOMenuEdit.Enabled = FFrmMain.btnEdit.Enabled
        ' The toolbar text decides between the view and edit captions by its "Просмотреть" prefix.
        VOMenuEdit.Text = If(FFrmMain.btnEdit.Text.StartsWith("Просмотреть"),
                                "Просмотреть валютную операцию",
                                "Изменить валютную операцию")
        ' Delete needs the delete right and an open operation (VO_PR_CLOSE is DBNull). The
        ' non-short-circuit And evaluates both sides.
        VOMenuDelete.Enabled = IsAccess(MDIForm.SVO, BCCAS.Security.User.Access.D) And IsDBNull(GridVO.CurrentRow.Cells("VO_PR_CLOSE").Value)

        VOMenuAdd.Image = FFrmMain.btnAdd.Image
        VOMenuEdit.Image = FFrmMain.btnEdit.Image
        VOMenuDelete.Image = FFrmMain.btnDelete.Image

        VOMenuLock.Enabled = FFrmMain.btnCloseOpen.Enabled
        ' The caption toggles on VO_PR_CLOSE the same way LockVO() chooses its direction.
        VOMenuLock.Text = If(IsDBNull(GridVO.CurrentRow.Cells("VO_PR_CLOSE").Value) = False, "Открыть документ для редактирования", "Закрыть документ для редактирования")
        ' Authorisation is shown only when the toolbar allows it and the operation has a VO_D_LOAD
        ' value. The caption depends on whether VO_D_AUTHORISE is set.
        VOMenuAuthorisation.Visible = FFrmMain.btnAuthorization.Enabled And IsDBNull(GridVO.CurrentRow.Cells("VO_D_LOAD").Value) = False
        VOMenuAuthorisation.Text = If(IsDBNull(GridVO.CurrentRow.Cells("VO_D_AUTHORISE").Value), "Авторизовать документ", "Отменить авторизацию документа")
        ' The image is chosen from the caption's first word, so the icon always matches the text
        ' set above.
        VOMenuLock.Image = If(VOMenuLock.Text.StartsWith("Открыть"),
                              My.Resources.img_actionUNLOCK_24x24,
                              My.Resources.img_actionLOCK_24x24)
        VOMenuAuthorisation.Image = If(VOMenuAuthorisation.Text.StartsWith("Отменить"),
                                       My.Resources.img_actionUNVERIFY_24x24,
                                       My.Resources.img_actionVERIFY_24x24)

        If GridVO.ChosenRowCount > 0 Then
            'Управление видимостью и статусом подменю "Операции с выбранными объектами"
            VOMenuMass.Text = "Операции с выбранными объектами (" & GridVO.ChosenRowCount & ")"
            VOMenuMass.Enabled = True

            'Управление состоянием пунктов меню "Операции с выбранными объектами"
            VOMenuMassDelete.Enabled = IsAccess(MDIForm.SVO, BCCAS.Security.User.Access.D)
            VOMenuMassLock.Enabled = Current.User.CanOpenClose
            VOMenuMassUnlock.Enabled = Current.User.CanOpenClose
            VOMenuMassAuthorisation.Enabled = IsAccess(MDIForm.SVO, BCCAS.Security.User.Access.A)
            VOMenuMassUnauthorisation.Enabled = IsAccess(MDIForm.SVO, BCCAS.Security.User.Access.A)
        Else
            VOMenuMass.Text = "Операции с выбранными объектами"
            VOMenuMass.Enabled = False
        End If

        'Если щелчок правой кнопки мыши был на ячейке, то отображаем текст ячейки таблицы в контекстном меню
        If GridVO.LastCellMouseClick IsNot Nothing _
                AndAlso TypeOf GridVO.LastCellMouseClick Is DataGridViewTextBoxCell _
                AndAlso String.IsNullOrWhiteSpace(GridVO.LastCellMouseClick.FormattedValue) = False Then

            cellInfo = GridVO.LastCellMouseClick.FormattedValue.ToString
            If cellInfo.Length <= 50 Then
                VOMenuCopyValue.Text = String.Format("Копировать «{0}»", cellInfo)
            Else
                VOMenuCopyValue.Text = String.Format("Копировать «{0} ... »", cellInfo.Substring(0, 50))
            End If
            VOMenuCopyValue.Tag = cellInfo
            VOMenuCopyValue.Visible = True
        Else
            VOMenuCopyValue.Visible = False
        End If

        ' This check is always true here, since the empty-grid case was cancelled above.
        VOMenuSearch.Enabled = (GridVO.RowCount > 0)
        VOMenuLog.Enabled = (GridVO.RowCount > 0)
        VOMenuSearch.Image = FFrmMain.btnFind.Image
    End Sub

    ''' <summary>
    ''' Обработка выбора пунктов контекстного меню Справок о валюоперациях резидентов.
    ''' </summary>
    Private Sub SVOContextMenu_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles SVOContextMenuAdd.ItemClicked,
                                                                                                                                         SVOContextMenu.ItemClicked,
                                                                                                                                         SVOMenuMass.DropDownItemClicked
        ' The menu is hidden unless the clicked item opens a submenu, so clicking the bulk submenu
        ' header leaves its dropdown open.
        If Not TypeOf e.ClickedItem Is ToolStripMenuItem OrElse DirectCast(e.ClickedItem, ToolStripMenuItem).HasDropDownItems = False Then
            SVOContextMenu.Hide()
        End If

        ' Items are matched by Name. The codes passed to Add ("2", "1", "0") are the same PRIZ_138
        ' values that Edit uses to pick the form.
        Select Case e.ClickedItem.Name
            Case SVOMenuAdd181.Name
                Add("2")
            Case SVOMenuAdd138.Name
                Add("1")
            Case SVOMenuAdd117.Name
                Add("0")
            Case SVOMenuAddVO.Name
                AddVO()
            Case SVOMenuEdit.Name
                Edit()
            Case SVOMenuDelete.Name
                Delete()

            Case SVOMenuLock.Name
                Lock()
            Case SVOMenuAuthorisation.Name
                Authorise()

            ' Bulk items act on Table's chosen rows and run in the fixed direction given by the
            ' menu item, not a toggle.
            Case SVOMenuMassDelete.Name
                Delete(Table)
            Case SVOMenuMassLock.Name
                Lock(Table, True)
            Case SVOMenuMassUnlock.Name
                Lock(Table, False)
            Case SVOMenuMassAuthorisation.Name
                Authorise(Table, True)
            Case SVOMenuMassUnauthorisation.Name
                Authorise(Table, False)

            Case SVOMenuView.Name
                View()
            Case SVOMenuPrint.Name
                Print()
            Case SVOMenuCopyValue.Name
                ' Tag was filled in by the Opening handler with the untruncated cell text.
                Clipboard.SetText(SVOMenuCopyValue.Tag.ToString)
            Case SVOMenuSearch.Name
                Table.OpenFindForm()
        End Select
    End Sub

    ''' <summary>
    ''' Обработка выбора пунктов контекстного меню Валютных операций резидентов.
    ''' </summary>
    Private Sub VOContextMenu_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles VOContextMenu.ItemClicked,
                                                                                                                                         VOMenuMass.DropDownItemClicked
        ' Same hide rule as the СВО menu, so the bulk submenu of operations stays open when its
        ' header is clicked.
        If Not TypeOf e.ClickedItem Is ToolStripMenuItem OrElse DirectCast(e.ClickedItem, ToolStripMenuItem).HasDropDownItems = False Then
            VOContextMenu.Hide()
        End If

        Select Case e.ClickedItem.Name
            Case VOMenuAdd.Name
                AddVO()
            Case VOMenuEdit.Name
                ' Both context menus call the same Edit method, which needs rows in both grids.
                Edit()
            Case VOMenuDelete.Name
                DeleteVO()

            Case VOMenuLock.Name
                LockVO()
            Case VOMenuAuthorisation.Name
                AuthoriseVO()

            Case VOMenuMassDelete.Name
                ' Bulk operation items act on GridVO's chosen rows.
                DeleteVO(GridVO)
            Case VOMenuMassLock.Name
                LockVO(GridVO, True)
            Case VOMenuMassUnlock.Name
                LockVO(GridVO, False)
            Case VOMenuMassAuthorisation.Name
                AuthoriseVO(GridVO, True)
            Case VOMenuMassUnauthorisation.Name
                AuthoriseVO(GridVO, False)

            Case VOMenuCopyValue.Name
                Clipboard.SetText(VOMenuCopyValue.Tag.ToString)
            Case VOMenuSearch.Name
                GridVO.OpenFindForm()

            Case VOMenuToOplata.Name
                ToOplata()

            Case VOMenuLog.Name
                ' Opens the log for the SVO MDI form kind; it does not filter by the selected row.
                MDI.OpenLog(MDIForm.SVO)
        End Select
    End Sub

#End Region 'Открытие

#Region "Фильтр"

    ''' <summary>
    ''' Управление видимостью пунктов контекстного меню фильтров таблицы Справок о валюоперациях резидентов.
    ''' </summary>
    Private Sub SVOContextMenuFilter_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SVOContextMenuFilter.Opening
        ' "All" is checked only when the filter equals FilterSVO.All exactly; the other items test
        ' single flags with HasFlag.
        menuFilterAll.Checked = Filter = FilterSVO.All
        menuFilterCurrentUK.Checked = Filter.HasFlag(FilterSVO.CurrentUK)
        ' The law-options parent is checked when any one of the three law flags (I_181, I_138,
        ' I_117) is set.
        menuFilterLawOptions.Checked = (Filter And (FilterSVO.I_181 Or FilterSVO.I_138 Or FilterSVO.I_117)) <> 0
        menuFilter181.Checked = Filter.HasFlag(FilterSVO.I_181)
        menuFilter138.Checked = Filter.HasFlag(FilterSVO.I_138)
        menuFilter117.Checked = Filter.HasFlag(FilterSVO.I_117)
        menuFilterKOR.Checked = Filter.HasFlag(FilterSVO.KOR)
        menuFilterNoAuthorise.Checked = Filter.HasFlag(FilterSVO.NoAuthorise)
    End Sub

#End Region 'Фильтр

#End Region 'Обработка контекстных меню Справок о валюоперациях резидентов

End Class

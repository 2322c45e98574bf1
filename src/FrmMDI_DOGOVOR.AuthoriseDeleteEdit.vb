' Authorises, unauthorises, deletes and opens for editing the contracts and supplementary
' agreements shown in the form's grids, by running stored procedures through the BCCAS SQL helper.
' Supplementary-agreement operations are layered: an entry point reads cell values from the grids,
' a public wrapper shows any error or notifies the MDI on success, and a private shared worker
' checks the user's rights, runs the procedure and turns its return code into an OperationStatus
' plus a formatted Russian message. Bulk variants walk the chosen rows of a grid with a progress
' bar and let the user abort, retry or ignore each failure. Bulk variants notify the MDI once,
' after the loop. Workers report through ByRef canIgnore and errorMsg, and each worker resets both
' before doing anything else.
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Security

Partial Public Class FrmMDI_DOGOVOR
    Inherits System.Windows.Forms.Form

#Region "Авторизация и снятие авторизации"

    ''' <summary>
    ''' Authorises or unauthorises every chosen agreement row of checkedTable; contract-level values
    ''' (resident, contract ID, kind, number, date) come from Table's current row and only
    ''' agreement-level values from each chosen row, so every chosen row is paired with the contract
    ''' selected in Table.
    ''' </summary>
    Public Sub AuthoriseNPP(ByVal checkedTable As BCCAS.Data.GridView, ByVal authoriseRecord As Boolean)
        ' Shared across iterations, but the worker resets it to False on each call, so a True from
        ' an earlier row cannot carry over.
        Dim canIgnore As Boolean
        Dim rowIndexes As List(Of DataGridViewRow) = checkedTable.ChosenRows
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Progress.Value = 0
        Progress.Maximum = rowIndexes.Count - 1
        Progress.Visible = True
        Dim i As Integer = 0
        ' i advances only after a success, an ignorable failure or an Ignore answer; Abort leaves
        ' the loop with the remaining rows untouched.
        Do Until i = rowIndexes.Count
            Dim errorMsg As String = Nothing
            ' DBNull in D_DOPSOGL becomes Nothing for the nullable date parameter, and DBNull in
            ' N_DOPSOGL becomes an empty string through ToString, which makes the worker word its
            ' message about the contract instead of an agreement.
            Dim status As OperationStatus = AuthoriseNPP(Table.CurrentRow.Cells("RESIDENT_ID").Value, Table.CurrentRow.Cells("DOG_ID").Value, rowIndexes(i).Cells("DOG_NPP").Value, Table.CurrentRow.Cells("VID_KONTR").Value, Table.CurrentRow.Cells("N_KONTR").Value, Table.CurrentRow.Cells("D_KONTR").Value, _
                                                          rowIndexes(i).Cells("N_DOPSOGL").Value.ToString(), If(Not IsDBNull(rowIndexes(i).Cells("D_DOPSOGL").Value), rowIndexes(i).Cells("D_DOPSOGL").Value, Nothing), authoriseRecord, canIgnore, errorMsg)
            ' Failures the worker marks ignorable (return codes 5 and 20) are skipped without a
            ' prompt and counted as done; any other failure first selects the failing row in
            ' checkedTable and then asks the user.
            If status <> OperationStatus.Success AndAlso Not canIgnore Then
                checkedTable.SetCurrentRow(rowIndexes(i).Index)
                ' An Ignore answer matches no Case and falls through to the increment, moving past
                ' the failed row.
                Select Case BCCAS.Message.AbortRetryIgnore(errorMsg, Text, status)
                    Case DialogResult.Abort
                        Exit Do
                    Case DialogResult.Retry
                        ' Skips the increment and progress step, so the same row is sent to the
                        ' procedure again.
                        Continue Do
                End Select
            End If
            i = i + 1
            Progress.PerformStep()
        Loop
        ' Restored however the loop ended, including after Abort.
        Cursor = System.Windows.Forms.Cursors.Default
        Progress.Visible = False
        ' Sent even after Abort or when every row failed.
        MDI.EditDocument(MDI.MDIForm.Dogovor)
    End Sub

    ''' <summary>
    ''' Authorises or unauthorises a whole contract through DOGOVOR_AUTHORISE_UNAUTHORISE_DOG; only
    ''' return code 0 gives Success, and every other outcome gives Failure with a wrapped message.
    ''' </summary>
    Private Shared Function Authorise(ByVal residentID As Integer, ByVal dogovorID As Integer, ByVal dogovorVID As String, ByVal dogovorNumber As String, ByVal dogovorDate As Date, ByVal authoriseRecord As Boolean, ByRef canIgnore As Boolean, ByRef errorMsg As String) As BCCAS.OperationStatus
        ' Contract kinds "5" and "6" are named "договор", every other kind "контракт"; the message
        ' below appends "а" to both.
        Dim dogovorName As String = If(Not {"5", "6"}.Contains(dogovorVID), "контракт", "договор")
        Dim noneStatusValue As BCCAS.OperationStatus = OperationStatus.Failure

        ' Reset first so the caller never sees values left from an earlier call, even when the
        ' rights check fails.
        canIgnore = False
        errorMsg = Nothing
        ' Needs Edit rights on the contract form; without them the procedure is never run and the
        ' message is returned without the wrapping applied at the end.
        If Not MDI.IsAccess(MDI.MDIForm.Dogovor, BCCAS.Security.User.Access.Edit) Then
            errorMsg = "У пользователя отсутствуют права на изменение Контрактов (Договоров) Клиентов Банка."
            Return OperationStatus.Failure
        End If

        Dim sql As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.DOGOVOR_AUTHORISE_UNAUTHORISE_DOG", System.Data.CommandType.StoredProcedure)

        sql.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        sql.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        sql.Parameters.AddWithValue("@DOG_ID", dogovorID)
        sql.Parameters.AddWithValue("@UID", Current.User.UID)
        ' 1 asks the procedure to authorise, 0 to remove authorisation.
        sql.Parameters.AddWithValue("@AUTHORISE", If(authoriseRecord, 1, 0))

        ' Connection and execution problems come back in result.Status and result.Error; the
        ' return code is only read when Status is Success.
        Dim result As ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(sql)
        Select Case result.Status
            Case ExecuteCommandStatus.Success
                ' Codes 5 and 20 set canIgnore so bulk loops pass those rows silently; every code
                ' other than 0 falls through to the wrapping below.
                Select Case result.ReturnValue
                    Case 0 'Успешное выолнение процедуры
                        Return OperationStatus.Success
                    Case 5 'Документ не был загружен из внешней системы
                        errorMsg = "Документ не был загружен из внешней системы"
                        canIgnore = True
                    Case 10 'Внутренняя ошибка
                        errorMsg = "Внутренняя ошибка"
                    Case 15 'Документ не найден
                        errorMsg = "Документ не найден"
                    Case 20 'Документ был удален
                        errorMsg = "Документ был удален"
                        canIgnore = True
                    Case 100 'При регистрации события
                        errorMsg = "Ошибка при регистрации события"
                    Case Else 'Необработанный код возврата
                        errorMsg = "Необработанный код возврата: " & result.ReturnValue
                End Select
            ' Connection and execution failures append the exception text to the library's
            ' standard prefix; any other status leaves the detail empty.
            Case ExecuteCommandStatus.NoConnection
                errorMsg = BCCAS.Message.Text.NoConnect & " " & result.Error.Message
            Case ExecuteCommandStatus.ExecuteError
                errorMsg = BCCAS.Message.Text.ExecuteError & " " & result.Error.Message
        End Select
        ' For example, kind "5", number "17", unauthorising, code 15 gives "Ошибка при отмене
        ' авторизации договора № 17 от <dd.MM.yyyy>. Документ не найден."
        errorMsg = String.Format("Ошибка при {0} {1}а № {2} от {3:dd.MM.yyyy}. {4}.", If(authoriseRecord, "авторизации", "отмене авторизации"), dogovorName, dogovorNumber, dogovorDate, errorMsg)
        Return OperationStatus.Failure
    End Function

    ''' <summary>
    ''' Toggles authorisation of the agreement selected in GridNPP: a DBNull NPP_D_AUTHORISE means
    ''' it is authorised now, anything else means its authorisation is removed.
    ''' </summary>
    Public Sub AuthoriseNPP()
        ' Either grid being empty means there is no current row to read values from.
        If (GridDogovor.RowCount = 0) Or (GridNPP.RowCount = 0) Then Exit Sub
        Dim authoriseRecord As Boolean = IsDBNull(GridNPP.CurrentRow.Cells("NPP_D_AUTHORISE").Value)
        AuthoriseNPP(GridDogovor.CurrentRow.Cells("RESIDENT_ID").Value, GridDogovor.CurrentRow.Cells("DOG_ID").Value, GridNPP.CurrentRow.Cells("DOG_NPP").Value, GridDogovor.CurrentRow.Cells("VID_KONTR").Value, GridDogovor.CurrentRow.Cells("N_KONTR").Value, GridDogovor.CurrentRow.Cells("D_KONTR").Value, _
                                GridNPP.CurrentRow.Cells("N_DOPSOGL").Value.ToString(), If(Not IsDBNull(GridNPP.CurrentRow.Cells("D_DOPSOGL").Value), GridNPP.CurrentRow.Cells("D_DOPSOGL").Value, Nothing), authoriseRecord)
    End Sub

    ''' <summary>
    ''' Single-row wrapper: Nothing goes in for canIgnore, so ignorable codes 5 and 20 are still
    ''' shown to the user; success notifies the MDI of an edit, and the Boolean tells the caller
    ''' which path ran.
    ''' </summary>
    Public Function AuthoriseNPP(ByVal residentID As Integer, ByVal dogovorID As Integer, ByVal dogovorNPP As Integer, ByVal dogovorVID As String, ByVal dogovorNumber As String, ByVal dogovorDate As Date, ByVal dogovorNppNumber As String, ByVal dogovorNppDate As Date?, ByVal authoriseRecord As Boolean) As Boolean
        Dim errorMsg As String = Nothing
        Dim status As BCCAS.OperationStatus = AuthoriseNPP(residentID, dogovorID, dogovorNPP, dogovorVID, dogovorNumber, dogovorDate, dogovorNppNumber, dogovorNppDate, authoriseRecord, Nothing, errorMsg)
        If status = OperationStatus.Success Then
            MDI.EditDocument(MDI.MDIForm.Dogovor)
            Return True
        Else
            BCCAS.Message.ByType(status, errorMsg, Me.Text)
            Return False
        End If
    End Function

    Private Shared Function AuthoriseNPP(ByVal residentID As Integer, ByVal dogovorID As Integer, ByVal dogovorNPP As Integer, ByVal dogovorVID As String, ByVal dogovorNumber As String, ByVal dogovorDate As Date, ByVal dogovorNppNumber As String, ByVal dogovorNppDate As Date?, ByVal authoriseRecord As Boolean, ByRef canIgnore As Boolean, ByRef errorMsg As String) As BCCAS.OperationStatus
        Dim dogovorName As String = If(Not {"5", "6"}.Contains(dogovorVID), "контракт", "договор")
        ' A non-empty agreement number makes the message name the supplementary agreement with its
        ' own number and date; an empty one keeps the contract's name, number and date.
        Dim isNPP As Boolean = Not String.IsNullOrEmpty(dogovorNppNumber)
        Dim noneStatusValue As BCCAS.OperationStatus = OperationStatus.Failure

        canIgnore = False
        errorMsg = Nothing
        If Not MDI.IsAccess(MDI.MDIForm.Dogovor, BCCAS.Security.User.Access.Edit) Then
            errorMsg = "У пользователя отсутствуют права на изменение Контрактов (Договоров) Клиентов Банка."
            Return OperationStatus.Failure
        End If

        Dim sql As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.DOGOVOR_AUTHORISE_UNAUTHORISE", System.Data.CommandType.StoredProcedure)
        sql.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        sql.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        sql.Parameters.AddWithValue("@DOG_ID", dogovorID)
        sql.Parameters.AddWithValue("@DOG_NPP", dogovorNPP)
        sql.Parameters.AddWithValue("@UID", Current.User.UID)
        sql.Parameters.AddWithValue("@AUTHORISE", If(authoriseRecord, 1, 0))

        Dim result As ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(sql)
        Select Case result.Status
            Case ExecuteCommandStatus.Success
                Select Case result.ReturnValue
                    Case 0 'Успешное выолнение процедуры
                        Return OperationStatus.Success
                    Case 5 'Документ не был загружен из внешней системы
                        errorMsg = "Документ не был загружен из внешней системы"
                        canIgnore = True
                    Case 10 'Внутренняя ошибка
                        errorMsg = "Внутренняя ошибка"
                    Case 15 'Документ не найден
                        errorMsg = "Документ не найден"
                    Case 20 'Документ был удален
                        errorMsg = "Документ был удален"
                        canIgnore = True
                    Case 100 'При регистрации события
                        errorMsg = "Ошибка при регистрации события"
                    Case Else 'Необработанный код возврата
                        errorMsg = "Необработанный код возврата: " & result.ReturnValue
                End Select
            Case ExecuteCommandStatus.NoConnection
                errorMsg = BCCAS.Message.Text.NoConnect & " " & result.Error.Message
            Case ExecuteCommandStatus.ExecuteError
                errorMsg = BCCAS.Message.Text.ExecuteError & " " & result.Error.Message
        End Select
        ' For example, authorising with isNPP true and N_DOPSOGL "2" gives "Ошибка при авторизации
        ' доп. соглашения № 2 от <dd.MM.yyyy>. <detail>."; a Nothing agreement date is formatted
        ' as an empty string.
        errorMsg = String.Format("Ошибка при {0} {1} № {2} от {3:dd.MM.yyyy}. {4}.", If(authoriseRecord, "авторизации", "отмене авторизации"), If(isNPP, "доп. соглашения", dogovorName & "а"), If(isNPP, dogovorNppNumber, dogovorNumber), If(isNPP, dogovorNppDate, dogovorDate), errorMsg)
        Return OperationStatus.Failure
    End Function

#End Region

#Region "Удаление"

    ''' <summary>
    ''' Deletes each chosen contract together with its agreements after a single confirmation;
    ''' unlike the agreement loops, every value here comes from the chosen row itself, not from
    ''' Table's current row.
    ''' </summary>
    Public Sub Delete(ByVal checkedTable As BCCAS.Data.GridView)
        Dim canIgnore As Boolean
        ' Any answer but Yes cancels before the cursor or progress bar change.
        If BCCAS.Message.Question("Вы действительно хотите удалить выбранные Контракты (Договоры) вместе с доп. соглашениями?", "Массовое удаление Контрактов (Договоров)", True) <> System.Windows.Forms.DialogResult.Yes Then Exit Sub
        Dim rowIndexes As List(Of DataGridViewRow) = checkedTable.ChosenRows
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Progress.Value = 0
        Progress.Maximum = rowIndexes.Count - 1
        Progress.Visible = True
        Dim i As Integer = 0
        Do Until i = rowIndexes.Count
            Dim errorMsg As String = Nothing
            ' Delete never sets canIgnore to True, so every failed row prompts Abort, Retry or
            ' Ignore.
            Dim status As OperationStatus = Delete(rowIndexes(i).Cells("RESIDENT_ID").Value, rowIndexes(i).Cells("DOG_ID").Value, rowIndexes(i).Cells("VID_KONTR").Value, rowIndexes(i).Cells("N_KONTR").Value, rowIndexes(i).Cells("D_KONTR").Value, canIgnore, errorMsg)
            If status <> OperationStatus.Success AndAlso Not canIgnore Then
                checkedTable.SetCurrentRow(rowIndexes(i).Index)
                Select Case BCCAS.Message.AbortRetryIgnore(errorMsg, Text, status)
                    Case DialogResult.Abort
                        Exit Do
                    Case DialogResult.Retry
                        Continue Do
                End Select
            End If
            i = i + 1
            Progress.PerformStep()
        Loop
        Cursor = System.Windows.Forms.Cursors.Default
        Progress.Visible = False
        ' Sent once per batch whatever the outcome, including after Abort.
        MDI.DeleteDocument(MDI.MDIForm.Dogovor)
    End Sub

    ''' <summary>
    ''' Deletes the agreement selected in GridNPP after confirmation; KVALK is passed through as the
    ''' currency code quoted in the worker's messages for codes 51 to 64.
    ''' </summary>
    Public Sub DeleteNPP()
        If (GridDogovor.RowCount = 0) Or (GridNPP.RowCount = 0) Then Exit Sub
        If BCCAS.Message.Question("Вы действительно хотите удалить запись о контракте (договоре)?", "Удаление записи о контракте (договоре)", True) <> System.Windows.Forms.DialogResult.Yes Then Exit Sub
        DeleteNPP(GridDogovor.CurrentRow.Cells("RESIDENT_ID").Value, GridDogovor.CurrentRow.Cells("DOG_ID").Value, GridNPP.CurrentRow.Cells("DOG_NPP").Value, GridDogovor.CurrentRow.Cells("VID_KONTR").Value, GridNPP.CurrentRow.Cells("KVALK").Value, GridDogovor.CurrentRow.Cells("N_KONTR").Value, GridDogovor.CurrentRow.Cells("D_KONTR").Value, _
                GridNPP.CurrentRow.Cells("N_DOPSOGL").Value.ToString(), If(Not IsDBNull(GridNPP.CurrentRow.Cells("D_DOPSOGL").Value), GridNPP.CurrentRow.Cells("D_DOPSOGL").Value, Nothing))
    End Sub

    ''' <summary>
    ''' Same loop as the bulk authorisation: contract keys, kind, number and date come from Table's
    ''' current row, while DOG_NPP, KVALK and the agreement number and date come from each chosen
    ''' row.
    ''' </summary>
    Public Sub DeleteNPP(ByVal checkedTable As BCCAS.Data.GridView)
        Dim canIgnore As Boolean
        If BCCAS.Message.Question("Вы действительно хотите удалить выбранные записи о Контракте (Договоре)?", "Массовое удаление записей о Контракте (Договоре)", True) <> System.Windows.Forms.DialogResult.Yes Then Exit Sub
        Dim rowIndexes As List(Of DataGridViewRow) = checkedTable.ChosenRows
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Progress.Value = 0
        Progress.Maximum = rowIndexes.Count - 1
        Progress.Visible = True
        Dim i As Integer = 0
        Do Until i = rowIndexes.Count
            Dim errorMsg As String = Nothing
            ' DeleteNPP never sets canIgnore to True, so each failure prompts the user.
            Dim status As OperationStatus = DeleteNPP(Table.CurrentRow.Cells("RESIDENT_ID").Value, Table.CurrentRow.Cells("DOG_ID").Value, rowIndexes(i).Cells("DOG_NPP").Value, Table.CurrentRow.Cells("VID_KONTR").Value, rowIndexes(i).Cells("KVALK").Value, Table.CurrentRow.Cells("N_KONTR").Value, Table.CurrentRow.Cells("D_KONTR").Value, rowIndexes(i).Cells("N_DOPSOGL").Value.ToString(), If(Not IsDBNull(rowIndexes(i).Cells("D_DOPSOGL").Value), rowIndexes(i).Cells("D_DOPSOGL").Value, Nothing), canIgnore, errorMsg)
            If status <> OperationStatus.Success AndAlso Not canIgnore Then
                checkedTable.SetCurrentRow(rowIndexes(i).Index)
                Select Case BCCAS.Message.AbortRetryIgnore(errorMsg, Text, status)
                    Case DialogResult.Abort
                        Exit Do
                    Case DialogResult.Retry
                        Continue Do
                End Select
            End If
            i = i + 1
            Progress.PerformStep()
        Loop
        Cursor = System.Windows.Forms.Cursors.Default
        Progress.Visible = False
        MDI.DeleteDocument(MDI.MDIForm.Dogovor)
    End Sub

    ''' <summary>
    ''' Single-row wrapper: the canIgnore result is discarded, failures go to ByType with whichever
    ''' of Failure or Error the worker returned, and success sends the MDI delete notification.
    ''' </summary>
    Public Function DeleteNPP(ByVal residentID As Integer, ByVal dogovorID As Integer, ByVal dogovorNPP As Integer, ByVal dogovorVID As String, ByVal dogovorVAL As String, ByVal dogovorNumber As String, ByVal dogovorDate As Date, ByVal dogovorNppNumber As String, ByVal dogovorNppDate As Date?) As Boolean
        Dim errorMsg As String = Nothing
        Dim status As BCCAS.OperationStatus = DeleteNPP(residentID, dogovorID, dogovorNPP, dogovorVID, dogovorVAL, dogovorNumber, dogovorDate, dogovorNppNumber, dogovorNppDate, Nothing, errorMsg)
        If status = OperationStatus.Success Then
            MDI.DeleteDocument(MDI.MDIForm.Dogovor)
            Return True
        Else
            BCCAS.Message.ByType(status, errorMsg, Me.Text)
            Return False
        End If
    End Function

    Private Shared Function Delete(ByVal residentID As Integer, ByVal dogovorID As Integer, ByVal dogovorVID As String, ByVal dogovorNumber As String, ByVal dogovorDate As Date, ByRef canIgnore As Boolean, ByRef errorMsg As String) As BCCAS.OperationStatus
        Dim dogovorName As String = If(Not {"5", "6"}.Contains(dogovorVID), "контракт", "договор")
        ' Failure result: stays Failure for internal, missing-document and unlisted codes, and is
        ' switched to Error for codes 65, 20, 30 and 35, where the document is closed for editing
        ' or still referenced by other documents.
        Dim noneStatusValue As BCCAS.OperationStatus = OperationStatus.Failure

        canIgnore = False
        errorMsg = Nothing
        If Not MDI.IsAccess(MDI.MDIForm.Dogovor, BCCAS.Security.User.Access.Delete) Then
            errorMsg = "У пользователя отсутствуют права на удаление Контрактов (Договоров) Клиентов Банка."
            Return OperationStatus.Failure
        End If

        Dim sql As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.DOGOVOR_DELETE_WITH_DOPSOGL", System.Data.CommandType.StoredProcedure)
        sql.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        sql.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        sql.Parameters.AddWithValue("@DOG_ID", dogovorID)
        sql.Parameters.AddWithValue("@UID", Current.User.UID)

        Dim result As ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(sql)
        Select Case result.Status
            Case ExecuteCommandStatus.Success
                ' Codes differ from the authorisation procedures: here 50, not 15, means the
                ' document was not found, and no code makes the failure ignorable.
                Select Case result.ReturnValue
                    Case 0 'Успешное выолнение процедуры
                        Return OperationStatus.Success
                    Case 10 'Внутренняя ошибка
                        errorMsg = "Внутренняя ошибка"
                    Case 50 'Документ не найден
                        errorMsg = "Документ не найден"
                    Case 65 'Документ закрыт для редактирования
                        errorMsg = "Документ закрыт для редактирования"
                        noneStatusValue = OperationStatus.Error
                    Case 20 'Существуют УК (ПС), ссылающиеся на данный договор
                        errorMsg = "Существуют УК (ПС), ссылающиеся на данный " & dogovorName
                        noneStatusValue = OperationStatus.Error
                    Case 30 'Существуют Платежи, ссылающиеся на данный договор
                        errorMsg = "Существуют Платежи, ссылающиеся на данный " & dogovorName
                        noneStatusValue = OperationStatus.Error
                    Case 35 'Существуют Подтверждающие документы, ссылающиеся на данный договор
                        errorMsg = "Существуют Подтверждающие документы, ссылающиеся на данный " & dogovorName
                        noneStatusValue = OperationStatus.Error
                    Case 40 'Ошибка при удалении электронных копий документа
                        errorMsg = "Ошибка при удалении электронных копий документа"
                    Case 45 'Ошибка при удалении ссылок на прочих Иностранных контрагентов
                        errorMsg = "Ошибка при удалении ссылок на прочих Иностранных контрагентов"
                    Case 100 'При регистрации события
                        errorMsg = "Ошибка при регистрации события"
                    Case 250 'При удалении ссылок в ЖРДЦ
                        errorMsg = "Ошибка при удалении ссылок в Журнале регистрации входящих и исходящих документов валютного контроля"
                    Case Else 'Необработанный код возврата
                        errorMsg = "Необработанный код возврата: " & result.ReturnValue
                End Select
            Case ExecuteCommandStatus.NoConnection
                errorMsg = BCCAS.Message.Text.NoConnect & " " & result.Error.Message
            Case ExecuteCommandStatus.ExecuteError
                errorMsg = BCCAS.Message.Text.ExecuteError & " " & result.Error.Message
        End Select
        ' Wrapped as "Невозможно удалить <name> № <number> от <dd.MM.yyyy>. <detail>."; unlike the
        ' authorisation messages the name keeps its nominative form without "а".
        errorMsg = String.Format("Невозможно удалить {0} № {1} от {2:dd.MM.yyyy}. {3}.", dogovorName, dogovorNumber, dogovorDate, errorMsg)
        ' Only Failure or Error can reach here, since code 0 returned Success earlier.
        Return noneStatusValue
    End Function

    ''' <summary>
    ''' Single-contract delete for the MDI: reads Table's current row, confirms, and shows any
    ''' failure itself instead of returning it.
    ''' </summary>
    Public Sub Delete() Implements MDI.IMDI.Delete
        If (Table.RowCount = 0) Then Exit Sub
        If BCCAS.Message.Question("Вы действительно хотите удалить Контракт (Договор) вместе с доп. соглашениями?", "Удаление Контракта (Договора)", True) <> System.Windows.Forms.DialogResult.Yes Then Exit Sub
        Dim errorMsg As String = Nothing
        ' Nothing goes in for canIgnore, since a single delete has nothing to skip and Delete
        ' never sets it to True.
        Dim status As BCCAS.OperationStatus = Delete(Table.CurrentRow.Cells("RESIDENT_ID").Value, Table.CurrentRow.Cells("DOG_ID").Value, Table.CurrentRow.Cells("VID_KONTR").Value, Table.CurrentRow.Cells("N_KONTR").Value, Table.CurrentRow.Cells("D_KONTR").Value, Nothing, errorMsg)
        If status = OperationStatus.Success Then
            MDI.DeleteDocument(MDI.MDIForm.Dogovor)
        Else
            BCCAS.Message.ByType(status, errorMsg, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Deletes one agreement through DOGOVOR_DELETE; it keeps Delete's return codes and adds 51 to
    ''' 64, each saying another kind of record still uses the contract's currency code dogovorVAL,
    ''' and each returned as Error.
    ''' </summary>
    Private Shared Function DeleteNPP(ByVal residentID As Integer, ByVal dogovorID As Integer, ByVal dogovorNPP As Integer, ByVal dogovorVID As String, ByVal dogovorVAL As String, ByVal dogovorNumber As String, ByVal dogovorDate As Date, ByVal dogovorNppNumber As String, ByVal dogovorNppDate As Date?, ByRef canIgnore As Boolean, ByRef errorMsg As String) As BCCAS.OperationStatus
        Dim dogovorName As String = If(Not {"5", "6"}.Contains(dogovorVID), "контракт", "договор")
        Dim isNPP As Boolean = Not String.IsNullOrEmpty(dogovorNppNumber)
        Dim noneStatusValue As BCCAS.OperationStatus = OperationStatus.Failure

        canIgnore = False
        errorMsg = Nothing
        If Not MDI.IsAccess(MDI.MDIForm.Dogovor, BCCAS.Security.User.Access.Delete) Then
            errorMsg = "У пользователя отсутствуют права на удаление Контрактов (Договоров) Клиентов Банка."
            Return OperationStatus.Failure
        End If

        Dim sql As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.DOGOVOR_DELETE", System.Data.CommandType.StoredProcedure)
        sql.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        sql.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        sql.Parameters.AddWithValue("@DOG_ID", dogovorID)
        sql.Parameters.AddWithValue("@DOG_NPP", dogovorNPP)
        sql.Parameters.AddWithValue("@UID", Current.User.UID)

        Dim result As ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(sql)
        Select Case result.Status
            Case ExecuteCommandStatus.Success
                Select Case result.ReturnValue
                    Case 0 'Успешное выолнение процедуры
                        Return OperationStatus.Success
                    Case 10 'Внутренняя ошибка
                        errorMsg = "Внутренняя ошибка"
                    Case 50 'Документ не найден
                        errorMsg = "Документ не найден"
                    Case 65 'Документ закрыт для редактирования
                        errorMsg = "Документ закрыт для редактирования"
                        noneStatusValue = OperationStatus.Error
                    Case 20 'Существуют УК (ПС), ссылающиеся на данный договор
                        errorMsg = "Существуют УК (ПС), ссылающиеся на данный " & dogovorName
                        noneStatusValue = OperationStatus.Error
                    Case 30 'Существуют Платежи, ссылающиеся на данный договор
                        errorMsg = "Существуют Платежи, ссылающиеся на данный " & dogovorName
                        noneStatusValue = OperationStatus.Error
                    Case 35 'Существуют Подтверждающие документы, ссылающиеся на данный договор
                        errorMsg = "Существуют Подтверждающие документы, ссылающиеся на данный " & dogovorName
                        noneStatusValue = OperationStatus.Error
                    Case 40 'Ошибка при удалении электронных копий документа
                        errorMsg = "Ошибка при удалении электронных копий документа"
                    Case 45 'Ошибка при удалении ссылок на прочих Иностранных контрагентов
                        errorMsg = "Ошибка при удалении ссылок на прочих Иностранных контрагентов"
                    Case 51 'Существуют Разрешения с кодом валюты договора
                        ' For kind "6" and dogovorVAL "X" this gives "Существуют Разрешения с
                        ' кодом валюты договора «X»".
                        errorMsg = "Существуют Разрешения с кодом валюты " & dogovorName & "а «" & dogovorVAL & "»"
                        noneStatusValue = OperationStatus.Error
                    Case 52 'Существуют Изменения задолженности с кодом валюты договора
                        errorMsg = "Существуют Изменения задолженности с кодом валюты " & dogovorName & "а «" & dogovorVAL & "»"
                        noneStatusValue = OperationStatus.Error
                    Case 53 'Существуют Графики платежей с кодом валюты договора
                        errorMsg = "Существуют Графики платежей с кодом валюты " & dogovorName & "а «" & dogovorVAL & "»"
                        noneStatusValue = OperationStatus.Error
                    Case 54 'Существуют Графики возвратов с кодом валюты договора
                        errorMsg = "Существуют Графики возвратов с кодом валюты " & dogovorName & "а «" & dogovorVAL & "»"
                        noneStatusValue = OperationStatus.Error
                    Case 55 'Существуют Займы с кодом валюты договора
                        errorMsg = "Существуют Займы с кодом валюты " & dogovorName & "а «" & dogovorVAL & "»"
                        noneStatusValue = OperationStatus.Error
                    Case 56 'Существуют Транши с кодом валюты договора
                        errorMsg = "Существуют Транши с кодом валюты " & dogovorName & "а «" & dogovorVAL & "»"
                        noneStatusValue = OperationStatus.Error
                    Case 57 'Существуют Обеспечения исполнения обязательств с кодом валюты договора
                        errorMsg = "Существуют Обеспечения исполнения обязательств с кодом валюты " & dogovorName & "а «" & dogovorVAL & "»"
                        noneStatusValue = OperationStatus.Error
                    Case 58 'Существуют Кредиты с кодом валюты договора
                        errorMsg = "Существуют Кредиты с кодом валюты " & dogovorName & "а «" & dogovorVAL & "»"
                        noneStatusValue = OperationStatus.Error
                    Case 59 'Существуют Исполнения обязательств с кодом валюты договора
                        errorMsg = "Существуют Исполнения обязательств с кодом валюты " & dogovorName & "а «" & dogovorVAL & "»"
                        noneStatusValue = OperationStatus.Error
                    Case 60 'Существуют Платежи с кодом валюты договора
                        errorMsg = "Существуют Платежи с кодом валюты " & dogovorName & "а «" & dogovorVAL & "»"
                        noneStatusValue = OperationStatus.Error
                    Case 61 'Существуют Валютные операции с кодом валюты договора
                        errorMsg = "Существуют Валютные операции с кодом валюты " & dogovorName & "а «" & dogovorVAL & "»"
                        noneStatusValue = OperationStatus.Error
                    Case 62 'Существуют Подтверждающие документы с кодом валюты договора
                        errorMsg = "Существуют Подтверждающие документы с кодом валюты " & dogovorName & "а «" & dogovorVAL & "»"
                        noneStatusValue = OperationStatus.Error
                    Case 63 'Существуют Поступления валюты РФ с кодом валюты договора
                        errorMsg = "Существуют Поступления валюты РФ с кодом валюты " & dogovorName & "а «" & dogovorVAL & "»"
                        noneStatusValue = OperationStatus.Error
                    Case 64 'Начальная задолженность в УК указана с кодом валюты договора
                        errorMsg = "Начальная задолженность в УК указана с кодом валюты " & dogovorName & "а «" & dogovorVAL & "»"
                        noneStatusValue = OperationStatus.Error
                    Case 100 'При регистрации события
                        errorMsg = "Ошибка при регистрации события"
                    Case 250 'При удалении ссылок в ЖРДЦ
                        errorMsg = "Ошибка при удалении ссылок в Журнале регистрации входящих и исходящих документов валютного контроля"
                    Case Else 'Необработанный код возврата
                        errorMsg = "Необработанный код возврата: " & result.ReturnValue
                End Select
            Case ExecuteCommandStatus.NoConnection
                errorMsg = BCCAS.Message.Text.NoConnect & " " & result.Error.Message
            Case ExecuteCommandStatus.ExecuteError
                errorMsg = BCCAS.Message.Text.ExecuteError & " " & result.Error.Message
        End Select
        ' Agreement rows are named "доп. соглашение" with the agreement's number and date;
        ' otherwise the contract's name, number and date are used.
        errorMsg = String.Format("Невозможно удалить {0} № {1} от {2:dd.MM.yyyy}. {3}.", If(isNPP, "доп. соглашение", dogovorName), If(isNPP, dogovorNppNumber, dogovorNumber), If(isNPP, dogovorNppDate, dogovorDate), errorMsg)
        Return noneStatusValue
    End Function

#End Region

#Region "Редактирование"

    ''' <summary>
    ''' Opens the contract selected in Table at agreement LAST_DOG_NPP in a modal form:
    ''' FrmDOGOVOR_Contract when IS_CONTRACT is 1, FrmDOGOVOR_Credit for any other value; no MDI
    ''' notification follows the dialog.
    ''' </summary>
    Public Sub Edit() Implements MDI.IMDI.Edit
        If Table.RowCount = 0 Then Exit Sub
        Dim isContract As Boolean = Table.CurrentRow.Cells("IS_CONTRACT").Value = 1
        Dim residentID As Integer = Table.CurrentRow.Cells("RESIDENT_ID").Value
        Dim dogovorID As Integer = Table.CurrentRow.Cells("DOG_ID").Value
        Dim dogovorNPP As Integer = Table.CurrentRow.Cells("LAST_DOG_NPP").Value

        Dim form As Form = Nothing
        If isContract Then
            form = New FrmDOGOVOR_Contract(Action.Edit, residentID, dogovorID, dogovorNPP, False, "", False)
        Else
            form = New FrmDOGOVOR_Credit(Action.Edit, residentID, dogovorID, dogovorNPP, "", False)
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so Using releases it once
        ' the dialog returns.
        Using form
            form.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Opens the agreement selected in GridNPP with the same form choice as Edit; the contract keys
    ''' and IS_CONTRACT still come from Table's current row, and only DOG_NPP comes from GridNPP.
    ''' </summary>
    Public Sub EditNPP()
        If (GridDogovor.RowCount = 0) Or (GridNPP.RowCount = 0) Then Exit Sub
        Dim isContract As Boolean = Table.CurrentRow.Cells("IS_CONTRACT").Value = 1
        Dim residentID As Integer = Table.CurrentRow.Cells("RESIDENT_ID").Value
        Dim dogovorID As Integer = Table.CurrentRow.Cells("DOG_ID").Value
        Dim dogovorNPP As Integer = GridNPP.CurrentRow.Cells("DOG_NPP").Value

        Dim form As Form = Nothing
        If isContract Then
            form = New FrmDOGOVOR_Contract(Action.Edit, residentID, dogovorID, dogovorNPP, False, "", False)
        Else
            form = New FrmDOGOVOR_Credit(Action.Edit, residentID, dogovorID, dogovorNPP, "", False)
        End If
        Using form
            form.ShowDialog()
        End Using
    End Sub

#End Region

End Class

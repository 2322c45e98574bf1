' Runs delete, edit, open/close-for-editing, view, print, XML export and authorise actions for
' registered contracts shown in the form's grid. Public handlers read RESIDENT_ID, PS_ID, N_PS and
' the type columns (PRIZ_138, IS_CONTRACT) from the current row or from the chosen rows. They then
' call shared functions that run stored procedures through Security.Sql and turn return codes into
' an OperationStatus and a message. After a successful change the handlers call
' EditDocument(MDIForm.UK). On failure they show the message with Message.ByType, or with an
' Abort/Retry/Ignore prompt for batches.
Imports System.Runtime.InteropServices
Imports ELSANOR.MDI
Imports BCCAS

Partial Public Class FrmMDI_UK
    Inherits Form
    Implements MDI.IMDI

#Region "DELETE_UK"
    ''' <summary>
    ''' Returns Success only when the procedure runs and returns 0; every other outcome returns
    ''' NoClearError, or NoEditingError for codes 2 and 410–450. canIgnore is always False here.
    ''' psNumber must have at least 20 characters, because the character at index 19 chooses the
    ''' wording: '5' or '6' gives "договор", anything else "контракт".
    ''' </summary>
    Private Shared Function Delete(ByVal residentID As Integer, ByVal psID As Integer, ByVal psNumber As String, ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        ' Default result for every unlisted return code and for connection or execution failures.
        Dim opStat As OperationStatus = OperationStatus.NoClearError
        canIgnore = False
        errorMsg = Nothing

        ' Проверка прав пользователя
        If Not MDI.IsAccess(MDI.MDIForm.UK, Security.User.Access.Delete) Then
            ' Returned before any database call, so this message is not wrapped with the document
            ' number below.
            errorMsg = "У пользователя отсутствуют права на удаление Учтенных контрактов и договоров Клиентов Банка."
            Return OperationStatus.NoClearError
        End If

        ' The bank comes from Current.Bank and the acting user's UID is passed along with the
        ' contract keys.
        Dim Sql As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.UK_DELETE", CommandType.StoredProcedure)
        Sql.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        Sql.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        Sql.Parameters.AddWithValue("@PS_ID", psID)
        Sql.Parameters.AddWithValue("@UID", Current.User.UID)

        Dim execSqlCommand As Security.ExecuteInfo = Security.Sql.ExecuteCommand(Sql)

        Select Case execSqlCommand.Status
            Case Security.ExecuteCommandStatus.Success '0
                ' Return value 0 means success. 1, 2 and 10 are general failures; 20–250 name the
                ' related data that could not be removed; 410–450 mean other documents or payments
                ' still refer to this contract.
                Select Case execSqlCommand.ReturnValue
                    Case 0 'Успех
                        Return OperationStatus.Success

                    Case 1 'Документ не найден
                        errorMsg = "Документ не найден"
                    Case 2
                        errorMsg = "Документ закрыт для редактирования"
                        ' Like the 410–450 codes, this marks the failure as NoEditingError instead
                        ' of the default.
                        opStat = OperationStatus.NoEditingError
                    Case 10 'Внутренняя ошибка
                        errorMsg = "Внутренняя ошибка"

                    Case 20
                        errorMsg = "Ошибка при удалении предыдущих условий о контракте"
                    Case 21 : errorMsg = "Ошибка при удалении ссылок в таблицах выявленных и переданных нарушений"
                    Case 22 : errorMsg = "Ошибка при удалении информации о нарушениях статьи 19 173-ФЗ раздела IV.I ВБК"
                    Case 23 : errorMsg = "Ошибка при удалении информации о нарушениях статьи 19 173-ФЗ раздела IV.II ВБК"
                    Case 24 : errorMsg = "Ошибка ошибка при удалении информации о постановке на учет, переводе и снятии с учета"
                    Case 25 : errorMsg = "Ошибка при удалении информации о внесении изменений в раздел I «Учетная информация»"
                    Case 50 : errorMsg = "Ошибка при удалении электронных копий документа"

                    Case 100 : errorMsg = "Ошибка при регистрации события"
                    Case 110 : errorMsg = "Ошибка при удалении разрешений"

                    Case 120 : errorMsg = "Ошибка при удалении графиков платежей"
                    Case 130 : errorMsg = "Ошибка при удалении графиков возвратов"
                    Case 140 : errorMsg = "Ошибка при удалении займов"
                    Case 150 : errorMsg = "Ошибка при удалении траншей"
                    Case 160 : errorMsg = "Ошибка при удалении обеспечений"

                    Case 170 : errorMsg = "Ошибка при удалении информации из таблицы KU_F665"
                    Case 180 : errorMsg = "Ошибка при удалении информации из таблицы PS_IZMEN_ZADOL"
                    Case 190 : errorMsg = "Ошибка при удалении информации из таблицы KREDIT"
                    Case 200 : errorMsg = "Ошибка при удалении информации из таблицы ISPOLNEN"
                    Case 210 : errorMsg = "Ошибка при удалении платежей другого банка"
                    Case 220 : errorMsg = "Ошибка при удалении подтверждающих документов другого банка"

                    Case 230 : errorMsg = "Ошибка при удалении сведений о контроле 173-ФЗ из подпункта IV.I"
                    Case 240 : errorMsg = "Ошибка при удалении сведений о контроле 173-ФЗ из подпункта IV.II"

                    Case 250 : errorMsg = "Ошибка при удалении ссылок в Журнале регистрации входящих и исходящих документов валютного контроля"

                    Case 410 : errorMsg = "Существуют Справки о подтверждающих документах, ссылающиеся на данный УК" : opStat = OperationStatus.NoEditingError
                    Case 420 : errorMsg = "Существуют Справки о валютных операциях, ссылающиеся на данный УК" : opStat = OperationStatus.NoEditingError
                    Case 430 : errorMsg = "Существуют Справки о поступлении валюты РФ, ссылающиеся на данный УК" : opStat = OperationStatus.NoEditingError
                    Case 450 : errorMsg = "Существуют платежи по данному УК" : opStat = OperationStatus.NoEditingError

                    Case Else
                        ' Any code not listed keeps NoClearError and shows the raw number; for
                        ' example, 300 yields "Необработанный код возврата: 300".
                        errorMsg = "Необработанный код возврата: " & CStr(execSqlCommand.ReturnValue)
                End Select
            Case Security.ExecuteCommandStatus.NoServerConnection '1
                errorMsg = Message.Text.NoConnect & " " & execSqlCommand.[Error].Message
            Case Security.ExecuteCommandStatus.ErrorWhileExecute '2
                errorMsg = Message.Text.ExecuteError & " " & execSqlCommand.[Error].Message
        End Select

        ' Добавляем детали в сообщение об ошибке
        errorMsg = String.Format("Невозможно удалить Учтенный {0} {1}. {2}.",
            If(New Char() {"5"c, "6"c}.Contains(psNumber(19)), "договор", "контракт"), psNumber, errorMsg)
        ' Only failures reach here. For example, a number with '5' at index 19 and return code 1
        ' gives "Невозможно удалить Учтенный договор <number>. Документ не найден."
        Return opStat
    End Function
#End Region

#Region "EDIT_UK"
    ''' <summary>
    ''' Silently does nothing on an empty grid or without the edit right. PRIZ_138 "2" maps to 181,
    ''' "1" maps to 138 and any other value maps to 117. IS_CONTRACT = 1 adds CONTRACT, otherwise
    ''' CREDIT. For example, "1" with IS_CONTRACT 0 gives "138_CREDIT" and opens FrmPS_Credit_138I.
    ''' Every prefix/suffix pair has a case, so frm is always assigned.
    ''' </summary>
    Public Sub Edit() Implements MDI.IMDI.Edit
        If (Me.Table.RowCount = 0) Or Not MDI.IsAccess(MDI.MDIForm.UK, Security.User.Access.Edit) Then
            Exit Sub
        End If

        Dim PrizNUM As String = Me.Table.CurrentRow.Cells("PRIZ_138").Value.ToString
        ' DirectCast needs the cell to hold a boxed Integer; DBNull or another numeric type throws
        ' InvalidCastException.
        Dim isContract As Boolean = DirectCast(Me.Table.CurrentRow.Cells("IS_CONTRACT").Value, Integer) = 1
        Dim residentID As Integer = DirectCast(Me.Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
        Dim psID As Integer = DirectCast(Me.Table.CurrentRow.Cells("PS_ID").Value, Integer)
        Dim frm As Form = Nothing

        Dim key As String = If(PrizNUM = "2", "181", If(PrizNUM = "1", "138", "117")) & "_" & If(isContract, "CONTRACT", "CREDIT")
        Select Case key
            Case "181_CONTRACT" : frm = New FrmUK_Contract(Action.Edit, residentID, psID)
            Case "181_CREDIT" : frm = New FrmUK_Credit(Action.Edit, residentID, psID)
            Case "138_CONTRACT" : frm = New FrmPS_Contract_138I(Action.Edit, residentID, psID, False)
            Case "138_CREDIT" : frm = New FrmPS_Credit_138I(Action.Edit, residentID, psID)
            Case "117_CONTRACT" : frm = New FrmPS_Contract(Action.Edit, residentID, psID)
            Case "117_CREDIT" : frm = New FrmPS_Credit(Action.Edit, residentID, psID)
        End Select

        ' The dialog is modal and is disposed as soon as ShowDialog returns.
        Using frm
            frm.ShowDialog()
        End Using
    End Sub

    ''' <param name="residentID">Идентификатор резидента</param>
    ''' <param name="psID">Идентификатор учтенного контракта</param>
    ''' <param name="psNumber">Номер учтенного контракта</param>
    Public Sub Edit(ByVal residentID As Integer, ByVal psID As Integer, ByVal psNumber As String)
        ' Unlike the parameterless Edit, this overload reads PRIZ_138 and IS_CONTRACT from the
        ' database by residentID and psID, so it does not depend on the grid's current row.
        ' psNumber is used only in messages.
        If Not MDI.IsAccess(MDI.MDIForm.UK, Security.User.Access.Edit) Then
            Exit Sub
        End If

        Const PROCEDURE As String = "dbo.PS_SELECT_BY_ID"

        Dim Sql As SqlClient.SqlCommand = Current.Sql.NewSqlCommand(PROCEDURE, CommandType.StoredProcedure)
        Sql.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        Sql.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        Sql.Parameters.AddWithValue("@PS_ID", psID)
        Dim rsl As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(Sql)

        Select Case rsl.Status
            Case Security.ExecuteCommandStatus.Success
                ' An empty result means no such contract for this bank, so only a warning is shown
                ' and no form is opened.
                If (rsl.DT.Rows.Count = 0) Then
                    Message.Warning(String.Format("Ошибка при получении информации УК {0}. Документ не существует или был удален.", psNumber), "Просмотр УК")
                    Exit Sub
                End If

                Dim PrizNUM As String = rsl.DT.Rows(0).Item("PRIZ_138").ToString
                Dim isContract As Boolean = DirectCast(rsl.DT.Rows(0).Item("IS_CONTRACT"), Integer) = 1
                Dim frm As Form = Nothing

                ' Same key mapping as the parameterless Edit, here applied to the first row
                ' returned by the query.
                Dim key As String = If(PrizNUM = "2", "181", If(PrizNUM = "1", "138", "117")) & "_" & If(isContract, "CONTRACT", "CREDIT")
                Select Case key
                    Case "181_CONTRACT" : frm = New FrmUK_Contract(Action.Edit, residentID, psID)
                    Case "181_CREDIT" : frm = New FrmUK_Credit(Action.Edit, residentID, psID)
                    Case "138_CONTRACT" : frm = New FrmPS_Contract_138I(Action.Edit, residentID, psID, False)
                    Case "138_CREDIT" : frm = New FrmPS_Credit_138I(Action.Edit, residentID, psID)
                    Case "117_CONTRACT" : frm = New FrmPS_Contract(Action.Edit, residentID, psID)
                    Case "117_CREDIT" : frm = New FrmPS_Credit(Action.Edit, residentID, psID)
                End Select

                Using frm
                    frm.ShowDialog()
                End Using

            ' Connection and execution failures are shown as errors that include the underlying
            ' exception message; no form is opened.
            Case Security.ExecuteCommandStatus.NoServerConnection
                Message.Error(String.Format("Ошибка при получении информации УК {0}.", psNumber),
                    Message.Text.NoConnect & " " & rsl.Error.Message, "Просмотр УК")
            Case Security.ExecuteCommandStatus.ErrorWhileExecute
                Message.Error(String.Format("Ошибка при получении информации УК {0}.", psNumber),
                    Message.Text.ExecuteError & " " & rsl.Error.Message, "Просмотр УК")
        End Select
    End Sub
#End Region

#Region "LOCK_UK"
    ''' <summary>
    ''' Toggles the current row. A null PR_CLOSE means the contract is open, so isLocked is True
    ''' exactly when the row should now be closed. A closed row is reopened.
    ''' </summary>
    Public Sub Lock() Implements MDI.IMDI.Lock
        If (Me.Table.RowCount = 0) Then
            Exit Sub
        End If
        Dim isLocked As Boolean = IsDBNull(Me.Table.CurrentRow.Cells("PR_CLOSE").Value)

        Dim errMsg As String = Nothing

        ' The literal False is passed for the ByRef canIgnore, so its result is discarded; every
        ' failure is reported.
        Dim opStat As OperationStatus = Lock(DirectCast(Me.Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer), DirectCast(Me.Table.CurrentRow.Cells("PS_ID").Value, Integer), DirectCast(Me.Table.CurrentRow.Cells("N_PS").Value, String), isLocked, False, errMsg)
        If (opStat = OperationStatus.Success) Then
            ' The grid is refreshed only on success; a failure only shows the message.
            EditDocument(MDIForm.UK)
        Else
            Message.ByType(opStat, errMsg, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Applies the same lock or unlock to every chosen row, in order. On a failure not flagged
    ''' canIgnore, the row is selected and the user chooses: Abort stops the remaining rows, Retry
    ''' repeats the same row, and Ignore moves on. The cursor, progress bar and EditDocument refresh
    ''' run after the loop, including after Abort.
    ''' </summary>
    Public Sub Lock(ByVal checkedTable As BCCAS.Data.GridView, ByVal lockRecord As Boolean)
        Dim corDocuments As List(Of DataGridViewRow) = checkedTable.ChosenRows
        Dim counter As Integer = 0

        Dim canIgnore As Boolean
        Dim errMsg As String = Nothing

        Cursor = Cursors.WaitCursor
        ' Maximum is Count − 1, and PerformStep runs once per processed row.
        Progress.Value = 0 : Progress.Maximum = corDocuments.Count - 1 : Progress.Visible = True

        While counter < corDocuments.Count
            ' Cleared on each pass so a message from an earlier row cannot carry over.
            errMsg = Nothing
            Dim execOper As OperationStatus = Lock(DirectCast(corDocuments.Item(counter).Cells("RESIDENT_ID").Value, Integer), DirectCast(corDocuments.Item(counter).Cells("PS_ID").Value, Integer), DirectCast(corDocuments.Item(counter).Cells("N_PS").Value, String), lockRecord, canIgnore, errMsg)
            ' The shared Lock sets canIgnore only for return code 15 (contract not found), so such
            ' rows are skipped without a prompt.
            If (Not execOper = OperationStatus.Success AndAlso Not canIgnore) Then
                checkedTable.SetCurrentRow(corDocuments.Item(counter).Index)
                Select Case Message.AbortRetryIgnore(errMsg, Me.Text, execOper)
                    Case DialogResult.Abort : Exit While
                    ' Continue While skips the counter increment, so the same row is sent again.
                    Case DialogResult.Retry : Continue While
                End Select
            End If
            counter += 1 : Progress.PerformStep()
        End While

        Cursor = Cursors.Default
        Progress.Visible = False
        EditDocument(MDIForm.UK)
    End Sub

    ''' <summary>
    ''' Requires Current.User.CanOpenClose; without it the unwrapped message is returned before any
    ''' database call. Return code 0 gives Success. Code 15 sets canIgnore. Codes 10, 100 and any
    ''' other code, as well as connection or execution errors, give NoClearError.
    ''' </summary>
    Private Shared Function Lock(ByVal residentID As Integer, ByVal psID As Integer, ByVal psNumber As String, ByVal lockRecord As Boolean, ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        Dim opStat As OperationStatus = OperationStatus.NoClearError

        canIgnore = False
        errorMsg = Nothing

        ' Проверка прав пользователя
        If Not Current.User.CanOpenClose Then
            errorMsg = "У пользователя отсутствуют права на открытие / закрытие документов для редактирования."
            Return OperationStatus.NoClearError
        End If

        Dim Sql As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.UK_CLOSE_OPEN", CommandType.StoredProcedure)
        Sql.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        Sql.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        Sql.Parameters.AddWithValue("@PS_ID", psID)
        Sql.Parameters.AddWithValue("@UID", Current.User.UID)
        ' "*" is sent to close and DBNull to reopen. CObj gives both branches of If the type
        ' Object, since a String and DBNull share no narrower type.
        Sql.Parameters.AddWithValue("@PR_CLOSE", If(lockRecord, CObj("*"), DBNull.Value))

        Dim execSqlCommand As Security.ExecuteInfo = Security.Sql.ExecuteCommand(Sql)

        Select Case execSqlCommand.Status
            Case Security.ExecuteCommandStatus.Success '0
                Select Case execSqlCommand.ReturnValue
                    Case 0 'Успех
                        Return OperationStatus.Success

                    Case 10 : errorMsg = "Внутренняя ошибка"
                    Case 15 : errorMsg = "УК не найден" : canIgnore = True
                    Case 100 : errorMsg = "Ошибка при регистрации события"
                    Case Else : errorMsg = "Необработанный код возврата: " & CStr(execSqlCommand.ReturnValue)
                End Select
            Case Security.ExecuteCommandStatus.NoServerConnection '1
                errorMsg = Message.Text.NoConnect & " " & execSqlCommand.[Error].Message
            Case Security.ExecuteCommandStatus.ErrorWhileExecute '2
                errorMsg = Message.Text.ExecuteError & " " & execSqlCommand.[Error].Message
        End Select

        ' Добавляем детали в сообщение об ошибке
        errorMsg = String.Format("Ошибка при {0} информации для редактирования УК {1}. {2}.", If(lockRecord, "закрытии", "открытии"), psNumber, errorMsg)
        Return opStat
    End Function

    ''' <summary>
    ''' For callers that already have the keys. It shows the failure itself, refreshes on success,
    ''' and returns True only on success.
    ''' </summary>
    Public Function Lock(ByVal residentID As Integer, ByVal psID As Integer, ByVal psNumber As String, ByVal lockRecord As Boolean) As Boolean
        Dim errMsg As String = Nothing
        ' The ByRef canIgnore receives a literal, so the not-found flag is dropped here.
        Dim opStat As OperationStatus = Lock(residentID, psID, psNumber, lockRecord, False, errMsg)

        If (opStat = OperationStatus.Success) Then
            EditDocument(MDIForm.UK)
            Return True
        Else
            Message.ByType(opStat, errMsg, Me.Text)
            Return False
        End If
    End Function
#End Region

#Region "View"

    ''' <summary>
    ''' The interface's View action shows the full VBK, not only section I.
    ''' </summary>
    Public Sub View() Implements MDI.IMDI.View
        ViewVBK()
    End Sub

    Public Sub ViewVBK_R1()
        If (Table.RowCount = 0) Then Exit Sub

        Dim isContract As Boolean = DirectCast(Table.CurrentRow.Cells("IS_CONTRACT").Value, Integer) = 1
        Dim is181 As Boolean = Table.CurrentRow.Cells("PRIZ_138").Value.ToString = "2"
        Dim resId As Integer = DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
        Dim psId As Integer = DirectCast(Table.CurrentRow.Cells("PS_ID").Value, Integer)
        Dim psNumber As String = DirectCast(Table.CurrentRow.Cells("N_PS").Value, String)


        Dim viewer As New FrmReportViewer()
        Dim key = If(is181, "UK_", "PS_") & If(isContract, "CONTRACT", "CREDIT")
        Select Case key
            Case "UK_CONTRACT"
                viewer.Text = "Просмотр Раздела I «Учетная информация» Ведомости Банковского Контроля (контракты)"
                viewer.Show()
                ' The seventh argument is True here, where ViewVBK passes False for the same call.
                FrmReportViewer.Print_VBK_CONTRAKT(0, resId, psId, "", "", 1, True, 0)
            Case "UK_CREDIT"
                viewer.Text = "Просмотр Раздела I «Учетная информация» Ведомости Банковского Контроля (кредитные договоры)"
                viewer.Show()
                FrmReportViewer.Print_VBK_KREDIT(0, resId, psId, "", "", 1, True)
            Case "PS_CONTRACT"
                viewer.Text = "Просмотр Паспорта сделки (контракты)"
                viewer.Show()
                FrmReportViewer.Print_UK_CONTRACT(0, resId, psId, psNumber, "", "", 1)
            Case "PS_CREDIT"
                viewer.Text = "Просмотр Паспорта сделки (кредитные договоры)"
                viewer.Show()
                FrmReportViewer.Print_UK_CREDIT(0, resId, psId, psNumber, "", "", 1)
        End Select
    End Sub

    ''' <summary>
    ''' Same four-way choice as ViewVBK_R1, but passes 1 as the first argument and never shows a
    ''' viewer window.
    ''' </summary>
    Public Sub PrintVBK_R1()
        If (Table.RowCount = 0) Then Exit Sub

        Dim isContract As Boolean = DirectCast(Table.CurrentRow.Cells("IS_CONTRACT").Value, Integer) = 1
        Dim is181 As Boolean = Table.CurrentRow.Cells("PRIZ_138").Value.ToString = "2"
        Dim resId As Integer = DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
        Dim psId As Integer = DirectCast(Table.CurrentRow.Cells("PS_ID").Value, Integer)
        Dim psNumber As String = DirectCast(Table.CurrentRow.Cells("N_PS").Value, String)

        Dim viewer As New FrmReportViewer
        Dim key = If(is181, "UK_", "PS_") & If(isContract, "CONTRACT", "CREDIT")
        Select Case key
            Case "UK_CONTRACT"
                FrmReportViewer.Print_VBK_CONTRAKT(1, resId, psId, "", "", 1, True, 0)
            Case "UK_CREDIT"
                FrmReportViewer.Print_VBK_KREDIT(1, resId, psId, "", "", 1, True)
            Case "PS_CONTRACT"
                FrmReportViewer.Print_UK_CONTRACT(1, resId, psId, psNumber, "", "", 1)
            Case "PS_CREDIT"
                FrmReportViewer.Print_UK_CREDIT(1, resId, psId, psNumber, "", "", 1)
        End Select
    End Sub

    ''' <summary>
    ''' Chooses only by IS_CONTRACT, so 117, 138 and 181 contracts all use the same two VBK reports.
    ''' ConfirmPodpisVBK runs before the report is produced.
    ''' </summary>
    Public Sub ViewVBK()
        If (Table.RowCount = 0) Then
            Exit Sub
        End If

        Dim isContract As Boolean = DirectCast(Table.CurrentRow.Cells("IS_CONTRACT").Value, Integer) = 1
        Dim resId As Integer = DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
        Dim psId As Integer = DirectCast(Table.CurrentRow.Cells("PS_ID").Value, Integer)

        ConfirmPodpisVBK()

        Dim viewer As New FrmReportViewer
        If isContract Then
            viewer.Text = "Просмотр Ведомости Банковского Контроля (контракты)"
            viewer.Show()
            FrmReportViewer.Print_VBK_CONTRAKT(0, resId, psId, "", "", 1, False, 0)
        Else
            viewer.Text = "Просмотр Ведомости Банковского Контроля (кредитные договоры)"
            viewer.Show()
            FrmReportViewer.Print_VBK_KREDIT(0, resId, psId, "", "", 1, False)
        End If
    End Sub

    ''' <summary>
    ''' Print counterpart of ViewVBK: the same ConfirmPodpisVBK step, then the same calls with 1 as
    ''' the first argument and no window shown.
    ''' </summary>
    Public Sub PrintVBK()
        If (Table.RowCount = 0) Then
            Exit Sub
        End If

        Dim isContract As Boolean = DirectCast(Table.CurrentRow.Cells("IS_CONTRACT").Value, Integer) = 1
        Dim resId As Integer = DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
        Dim psId As Integer = DirectCast(Table.CurrentRow.Cells("PS_ID").Value, Integer)

        ConfirmPodpisVBK()

        Dim viewer As New FrmReportViewer

        If isContract Then
            FrmReportViewer.Print_VBK_CONTRAKT(1, resId, psId, "", "", 1, False, 0)
        Else
            FrmReportViewer.Print_VBK_KREDIT(1, resId, psId, "", "", 1, False)
        End If
    End Sub

    ''' <summary>
    ''' The report keys come from CurrentID, not from the row's cells. The row supplies only the
    ''' contract/credit choice and whether the title says "УК" (PRIZ_138 = "2") or "ПС".
    ''' </summary>
    Public Sub ViewReportMain()
        If (Table.RowCount = 0) Then
            Exit Sub
        End If

        Dim isContract As Boolean = DirectCast(Table.CurrentRow.Cells("IS_CONTRACT").Value, Integer) = 1
        Dim is181 As Boolean = Table.CurrentRow.Cells("PRIZ_138").Value.ToString = "2"

        Dim viewer As New FrmReportViewer
        viewer.Text = "Основная информация по " & If(is181, "УК", "ПС")
        viewer.Show()
        If isContract Then
            FrmReportViewer.Print_UK_REPORT_CONTRACT(CurrentID.RESIDENT_ID, CurrentID.PS_ID)
        Else
            FrmReportViewer.Print_UK_REPORT_CREDIT(CurrentID.RESIDENT_ID, CurrentID.PS_ID)
        End If
    End Sub

    ''' <summary>
    ''' With onlyR1 True the export is limited to 181 contracts, and the onlyR1 flags are set
    ''' instead of the VBK ones.
    ''' </summary>
    Public Sub MakeXML(ByVal onlyR1 As Boolean)
        If (Table.RowCount = 0) Then
            Exit Sub
        End If

        Dim isContract As Boolean = DirectCast(Table.CurrentRow.Cells("IS_CONTRACT").Value, Integer) = 1
        Dim is181 As Boolean = Table.CurrentRow.Cells("PRIZ_138").Value.ToString = "2"

        ' Any PRIZ_138 other than "2" is refused here, before any VK flag is changed.
        If (onlyR1 And Not is181) Then
            Message.Warning("Данная операция выполняется только для УК по форме Инструкции Банка России № 181-И.", "Формирование XML-файла ЭСВТ / ЭСКР")
            Exit Sub
        End If

        ' Both contract flags are cleared first; the VBK one is then set again below.
        VK.blnFlagMakeXMLFilePS_Contrakt = False
        VK.blnFlagMakeXMLFileVBK_Contrakt = False

        ' Exactly one of these four flags ends up True. For example, onlyR1 False with a credit
        ' row sets only blnFlagMakeXMLFileVBK_Kredit.
        VK.blnFlagMakeXMLFileES_Contrakt = onlyR1 And isContract
        VK.blnFlagMakeXMLFileES_Kredit = onlyR1 And Not isContract
        VK.blnFlagMakeXMLFileVBK_Contrakt = Not onlyR1 And isContract
        VK.blnFlagMakeXMLFileVBK_Kredit = Not onlyR1 And Not isContract

        ' The VK flags are set before the dialog is created and shown modally; it is disposed when
        ' closed.
        Using frm As New FrmMakeXMLFile
            frm.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' The interface's Print action prints the full VBK, matching View.
    ''' </summary>
    Public Sub Print() Implements MDI.IMDI.Print
        PrintVBK()
    End Sub

#End Region

#Region "Authorise"
    ''' <summary>
    ''' Toggles authorisation of the current row: a null D_AUTHORISE requests authorisation, and a
    ''' filled one requests its removal. Success refreshes the grid; a failure shows the message.
    ''' </summary>
    Public Sub Authorise() Implements MDI.IMDI.Authorise
        If (Me.Table.RowCount = 0) Then
            Exit Sub
        End If

        Dim AuthoriseRecord As Boolean = IsDBNull(Me.Table.CurrentRow.Cells("D_AUTHORISE").Value)

        Dim errMsg As String = Nothing

        ' The literal False is passed for the ByRef canIgnore, so any ignore flag is discarded and
        ' every failure is shown.
        Dim opStat As OperationStatus = Authorise(DirectCast(Me.Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer), DirectCast(Me.Table.CurrentRow.Cells("PS_ID").Value, Integer), DirectCast(Me.Table.CurrentRow.Cells("N_PS").Value, String), AuthoriseRecord, False, errMsg)
        If (opStat = OperationStatus.Success) Then
            EditDocument(MDIForm.UK)
        Else
            Message.ByType(opStat, errMsg, Me.Text)
        End If

    End Sub

    ''' <summary>
    ''' For callers with known keys. It shows any failure itself, refreshes on success, and returns
    ''' True only on success.
    ''' </summary>
    Public Function Authorise(ByVal residentID As Integer, ByVal psID As Integer, ByVal psNumber As String, ByVal authoriseRecord As Boolean) As Boolean
        Dim errMsg As String = Nothing
        Dim opStat As OperationStatus = Authorise(residentID, psID, psNumber, authoriseRecord, False, errMsg)

        If (opStat = OperationStatus.Success) Then
            EditDocument(MDIForm.UK)
            Return True
        Else
            Message.ByType(opStat, errMsg, Me.Text)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Same loop as the batch Lock. Rows whose failure sets canIgnore are skipped silently. Retry
    ''' repeats the same row. Abort ends the loop, but the cursor, progress bar and grid are still
    ''' restored and refreshed afterwards.
    ''' </summary>
    Public Sub Authorise(ByVal checkedTable As BCCAS.Data.GridView, ByVal authoriseRecord As Boolean)
        Dim corDocuments As List(Of DataGridViewRow) = checkedTable.ChosenRows
        Dim counter As Integer = 0

        Dim canIgnore As Boolean
        Dim errMsg As String = Nothing

        Cursor = Cursors.WaitCursor
        Progress.Value = 0 : Progress.Maximum = corDocuments.Count - 1 : Progress.Visible = True

        While counter < corDocuments.Count
            errMsg = Nothing
            Dim execOper As OperationStatus = Authorise(DirectCast(corDocuments.Item(counter).Cells("RESIDENT_ID").Value, Integer), DirectCast(corDocuments.Item(counter).Cells("PS_ID").Value, Integer), DirectCast(corDocuments.Item(counter).Cells("N_PS").Value, String), authoriseRecord, canIgnore, errMsg)
            ' The canIgnore value comes from the shared six-argument Authorise for this row.
            If (Not execOper = OperationStatus.Success AndAlso Not canIgnore) Then
                checkedTable.SetCurrentRow(corDocuments.Item(counter).Index)
                Select Case Message.AbortRetryIgnore(errMsg, Me.Text, execOper)
                    Case DialogResult.Abort : Exit While
                    Case DialogResult.Retry : Continue While
                End Select
            End If
            counter += 1 : Progress.PerformStep()
        End While

        Cursor = Cursors.Default
        Progress.Visible = False
        EditDocument(MDIForm.UK)
    End Sub
#End Region

End Class

Partial Public Class FrmMDI_SVO
    Inherits System.Windows.Forms.Form
    Implements MDI.IMDI

#Region " Обновление данных "
    ''' <summary>Обновляет данные в Списке валютных операций (ВО), входящих в текущую Справку о валютных операциях (СВО).</summary>
    ''' <param name="type">Способ поиска дескриптора строки в Списке валютных операций (ВО).</param>
    ''' <param name="voID">Код ВО: 
    ''' <para>- задается текущий ВО, при <paramref name="type"/> равном <c>RowSelect.Current</c> или <c>RowSelect.ByKey</c>.</para>
    ''' <para>- не задается при <paramref name="type"/> равном другим значениям.</para></param>
    Private Sub RefreshVO(ByVal type As BCCAS.Data.RowSelect, Optional ByVal voID As Integer? = Nothing)
        'Главное окно приложения.
        Dim tblSVO As BCCAS.Data.GridView = CType(VK.FFrmMain.GetMDIForm(MDI.MDIForm.SVO), FrmMDI_SVO).GridSVO
        ' Both grids are taken from the SVO form registered with the main window, not from Me.
        Dim tblVO As BCCAS.Data.GridView = CType(VK.FFrmMain.GetMDIForm(MDI.MDIForm.SVO), FrmMDI_SVO).GridVO

        'Команда.
        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_SELECT_SVO_ROWS", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", MDI.CurrentID.RESIDENT_ID)
        ' -1 is sent when the certificate list is empty, because there is no current row to read
        ' SPR_ID from then.
        cmd.Parameters.AddWithValue("@SPR_ID", If(tblSVO.RowCount > 0, DirectCast(tblSVO.CurrentRow.Cells("SPR_ID").Value, Integer), -1))

        'Запрос: формирование набора записей
        Dim info = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If info.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then BCCAS.Message.Error("Ошибка чтения информации строк СВО.", info.Error, "СВО") : Exit Sub

        'Источник данных.
        tblVO.UpdateDataSource(info.DT, type, If(voID.HasValue, New BCCAS.Data.PrimaryKey() From {{"VO_ID", voID}}, Nothing), BCCAS.Data.UpdateSettings.AllowSetCurrentRow)
    End Sub
#End Region

#Region " Загрузка формы "
    Private Sub FrmSVO_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Легенда:
        'Статус загрузки СВО:
        '    "Авторизованные СВО" - черный цвет;
        '    "СВО загруженные и неавторизованные" - синий цвет.
        Dim legendSVO As New Dictionary(Of Color, String)
        ' The legend colours must match the colours returned by GetRowColor below.
        legendSVO.Add(Color.Black, "Авторизованные СВО")
        legendSVO.Add(Color.Blue, "СВО содержит загруженные и неавторизованные документы (операции)")
        GridSVO.Legend = legendSVO
        GridSVO.GetRowColor = Function(index As Integer)
                                  ' A certificate is blue only when it has a load date and no
                                  ' authorisation date. And evaluates both cells, so both columns
                                  ' must stay in the grid.
                                  If Not IsDBNull(GridSVO.Item("D_LOAD", index).Value) And IsDBNull(GridSVO.Item("D_AUTHORISE", index).Value) Then
                                      Return Color.Blue
                                  Else
                                      Return Color.Black
                                  End If
                              End Function

        'Легенда:
        'Статус загрузки ВО:
        '    "Авторизованная ВО" - черный цвет;
        '    "ВО загруженная и неавторизованная" - синий цвет.
        Dim LegendVO As New Dictionary(Of Color, String)
        LegendVO.Add(Color.Black, "Авторизованные документы (операции)")
        LegendVO.Add(Color.Blue, "Документы (операции) загруженные и неавторизованные")
        GridVO.Legend = LegendVO
        GridVO.GetRowColor = Function(index As Integer)
                                 ' The same rule applies to operations, using the VO_-prefixed
                                 ' date columns.
                                 If Not IsDBNull(GridVO.Item("VO_D_LOAD", index).Value) And IsDBNull(GridVO.Item("VO_D_AUTHORISE", index).Value) Then
                                     Return Color.Blue
                                 Else
                                     Return Color.Black
                                 End If
                             End Function

        ' A value other than the default names a certificate and an operation to reopen with both
        ' selected by key. Otherwise the list keeps its current row.
        If MDI.CurrentID.VO_SPR_ID <> Nothing Then 'Текущий ВО задан.
            'Обновляем Список СВО.
            RefreshSVO(BCCAS.Data.RowSelect.ByKey, MDI.CurrentID.VO_SPR_ID, MDI.CurrentID.VO_ID)
        Else 'Текущей Валютной операции нет.
            'Обновляем Список СВО.
            RefreshSVO(BCCAS.Data.RowSelect.Current, Nothing, Nothing)
        End If
    End Sub
#End Region

#Region " Смена текущей строки "
    ''' <summary>Изменение текущей строки.
    ''' <para>Действия:</para>
    ''' <list type="bullet">
    ''' <item>Выбор Справки о валютных операциях (СВО), в котором находятся Валютные операции (ВО).</item>
    ''' </list></summary>
    Private Sub gridSVO_CurrentRowChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSVO.CurrentRowChanged
        ' Reacts only while the certificate grid is active, so row changes at other times do not
        ' reload the operations list.
        If GridSVO.IsActive Then
            'Обновляем Список ВО.
            RefreshVO(BCCAS.Data.RowSelect.Current)

            'Выбираем СВО.
            MDI.SelectDocument(MDI.MDIForm.SVO)
        End If
    End Sub

    ''' <summary>Изменение текущей строки.
    ''' <para>Действия:</para>
    ''' <list type="bullet">
    ''' <item>Выбор Валютной операции (ВО).</item>
    ''' </list></summary>
    Private Sub GridVO_CurrentRowChanged(ByVal sender As Object, ByVal e As BCCAS.Data.GridView.ChangesArgs) Handles GridVO.CurrentRowChanged
        ' Only the active grid reports the selection to the MDI.
        If GridVO.IsActive Then
            'Выбираем ВО.
            MDI.SelectDocument(MDI.MDIForm.SVO)
        End If
    End Sub
#End Region

#Region " Двойное нажатие кнопки мыши "
    ''' <summary>Двойное нажатие на строку с номером Справки о валютных операциях (СВО).
    ''' <para>Действия:</para>
    ''' <list type="bullet">
    ''' <item>Открытие СВО на просмотр или редактирование.</item>
    ''' </list></summary>
    Private Sub GridSVO_CurrentRowDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSVO.CurrentRowDoubleClick
        Edit()
    End Sub

    ''' <summary>Двойное нажатие на строку валютной операции (ВО).
    ''' <para>Действия:</para>
    ''' <list type="bullet">
    ''' <item>Открытие ВО на просмотр или редактирование.</item>
    ''' </list></summary>
    Private Sub GridVO_CurrentRowDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridVO.CurrentRowDoubleClick
        Edit()
    End Sub
#End Region

#Region " Добавление СВО "
    ''' <summary>Добавление новой СВО.
    ''' <para>Действия:</para>
    ''' <list type="bullet">
    ''' <item>Запуск формы добавления новой СВО.</item>
    ''' </list></summary>
    Public Overloads Sub Add() Implements MDI.IMDI.Add
        ' The parameterless interface method always opens the form for PRIZ_138 "2".
        Add("2")
    End Sub

    ''' <summary>Добавление новой СВО.
    ''' <para>Действия:</para>
    ''' <list type="bullet">
    ''' <item>Запуск формы добавления новой СВО.</item>
    ''' </list></summary>
    Public Overloads Sub Add(ByVal PRIZ_138 As String)
        ' Without insert rights, the method exits before any form is built.
        If Not MDI.IsAccess(MDI.MDIForm.SVO, BCCAS.Security.User.Access.Inserting) Then Exit Sub

        ' Comparing with Nothing tests for the default value, meaning no client is selected.
        If MDI.CurrentID.RESIDENT_ID = Nothing Then
            BCCAS.Message.Warning("Создайте Клиента Банка, чтобы добавить справки о валютных операциях.", "Добавление СВО")
            Exit Sub
        End If

        Dim frm As Form = Nothing

        ' PRIZ_138 chooses the certificate form. Any value other than "0", "1" or "2" throws
        ' before a form is created.
        Select Case PRIZ_138
            Case "2" : frm = New FrmSPR_VAL_OPRD_181I(Action.Insert, MDI.CurrentID.RESIDENT_ID, 0, 0)
            Case "1" : frm = New FrmSPR_VAL_OPRD_138I(Action.Insert, MDI.CurrentID.RESIDENT_ID, 0, 0)
            Case "0" : frm = New FrmSPR_VAL_OPRD(Action.Insert, MDI.CurrentID.RESIDENT_ID, 0, 0)
            Case Else : Throw New InvalidOperationException("Неизвестная форма СВО: " & PRIZ_138 & ".")
        End Select

        ' Using disposes the dialog form once it is closed.
        Using frm : frm.ShowDialog() : End Using
    End Sub
#End Region

#Region " Добавление ВО "
    ''' <summary>Добавление новой ВО.
    ''' <para>Действия:</para>
    ''' <list type="bullet">
    ''' <item>Запуск формы добавления новой ВО.</item>
    ''' </list></summary>
    Public Sub AddVO()
        ' Nothing is added when there is no certificate to hold the operation or the user lacks
        ' insert rights.
        If GridSVO.RowCount = 0 Or Not MDI.IsAccess(MDI.MDIForm.SVO, BCCAS.Security.User.Access.Inserting) Then Exit Sub
        '___________________________________________________________________________________________________

        'Выбранный РЕЗИДЕНТ (клиент Банка).
        Dim residentID As Integer = MDI.CurrentID.RESIDENT_ID
        Dim sprID As Integer = DirectCast(GridSVO.CurrentRow.Cells("SPR_ID").Value, Integer)

        Dim frm As Form = Nothing
        ' The operation form follows the PRIZ_138 of the current certificate, and sprID ties the
        ' new operation to it.
        Select Case GridSVO.CurrentRow.Cells("PRIZ_138").Value.ToString
            Case "0" : frm = New FrmSPR_VAL_OPRD(Action.Insert, residentID, sprID, 0)
            Case "1" : frm = New FrmSPR_VAL_OPRD_138I(Action.Insert, residentID, sprID, 0)
            Case "2" : frm = New FrmSPR_VAL_OPRD_181I(Action.Insert, residentID, sprID, 0)
        End Select

        Using frm : frm.ShowDialog() : End Using
    End Sub
#End Region

#Region " Авторизация/отмена авторизации СВО "
    ''' <summary>Авторизация текущей Справки о валютных операциях (СВО).
    ''' <para>Авторизация возможна при следующих условиях:</para>
    ''' <list type="bullet">
    ''' <item>Справка НЕ удалена администратором.</item>
    ''' </list>
    ''' <para>Описание прихода:</para>
    ''' <list type="bullet">
    ''' <item><c>D_AUTHORISE = CurrentDate</c> (устанавливаем текущую дату).</item>
    ''' </list></summary>
    Public Overloads Sub Authorise() Implements MDI.IMDI.Authorise
        ' Nothing is done on an empty list.
        If Table.RowCount = 0 Then Exit Sub

        ' True when the certificate has no authorisation date. The same command therefore
        ' authorises an unauthorised certificate and unauthorises an authorised one.
        Dim D_AUTHORISE As Boolean = IsDBNull(Table.CurrentRow.Cells("D_AUTHORISE").Value) 'Дата авторизации. 
        Dim e As BCCAS.OperationStatus
        Dim errorMsg As String = Nothing

        e = Authorise(DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer),
                      DirectCast(Table.CurrentRow.Cells("SPR_ID").Value, Integer),
                      DirectCast(Table.CurrentRow.Cells("D_PRED").Value, DateTime),
                      D_AUTHORISE,
                      False,
                      errorMsg
                      )

        ' Comparing with Nothing tests for the zero value of the enum. Any other status is shown
        ' to the user by type.
        If e = Nothing Then
            MDI.EditDocument(MDI.MDIForm.SVO)
        Else
            BCCAS.Message.ByType(e, errorMsg, Text)
        End If
    End Sub

    ''' <summary>
    ''' Авторизация/отмена авторизации выборочных Справок о валютных операциях (СВО).
    ''' </summary>
    ''' <param name="checkedTable">Таблица.</param>
    ''' <param name="authoriseRecord">Событие:
    ''' <para><c>True</c> - авторизация.</para>
    ''' <para><c>False</c> - отмена авторизации.</para></param>
    Public Overloads Sub Authorise(ByVal checkedTable As BCCAS.Data.GridView, ByVal authoriseRecord As Boolean)
        Dim rows = checkedTable.ChosenRows
        Dim i As Integer = 0

        Dim canIgnore As Boolean 'Можно ли игнорировать ошибку запуска хранимой процедуры.
        Dim errorMsg As String 'Сообщение об ошибке.
        Dim errorType As BCCAS.OperationStatus 'Тип ошибки при выполнении хранимой процедуры.

        'Задаем курсор - песочные часики.
        Me.Cursor = Cursors.WaitCursor
        '-------------------------------------------------

        Progress.Value = 0
        ' The maximum is one less than the row count. For example, 5 chosen rows give a range of 0
        ' to 4.
        Progress.Maximum = rows.Count - 1
        Progress.Visible = True

        While i < rows.Count
            errorMsg = Nothing
            errorType = Authorise(DirectCast(rows(i).Cells("RESIDENT_ID").Value, Integer),
                                  DirectCast(rows(i).Cells("SPR_ID").Value, Integer),
                                  DirectCast(rows(i).Cells("D_PRED").Value, DateTime),
                                  authoriseRecord,
                                  canIgnore,
                                  errorMsg
                                  )
            ' Codes the procedure marks as ignorable (not loaded from the external system, already
            ' deleted) are passed over without a prompt. Only the other failures stop the loop and
            ' ask the user.
            If errorType <> Nothing AndAlso Not canIgnore Then
                ' The failing row is made current so the prompt can be matched to a visible row.
                checkedTable.SetCurrentRow(rows(i).Index)

                Select Case BCCAS.Message.AbortRetryIgnore(errorMsg, Me.Text, errorType)
                    Case Windows.Forms.DialogResult.Abort : Exit While
                    ' Retry skips the increment below, so the same certificate goes to the
                    ' procedure again and the progress bar does not advance for it. The prompt
                    ' repeats until the call succeeds, returns an ignorable code, or the user
                    ' picks Abort or Ignore.
                    Case Windows.Forms.DialogResult.Retry : Continue While
                    Case Windows.Forms.DialogResult.Ignore : 'Пропустим сообщение о блокировке строки.
                End Select
            End If

            i += 1
            ' Steps the bar for every finished row, whether it succeeded, was ignorable or the
            ' user chose Ignore.
            Progress.PerformStep()
        End While

        'Задаем курсор по умолчанию.
        Me.Cursor = Cursors.Default
        Progress.Visible = False

        ' Runs after Abort as well, so the list shows the result of whatever rows were processed
        ' before the stop.
        MDI.EditDocument(MDI.MDIForm.SVO)
    End Sub

    ''' <summary>
    ''' Запускает хранимую процедуру авторизации/отмены авторизации Справки о валютных операциях (СВО).  
    ''' </summary>
    ''' <param name="residentID">Код клиента.</param>
    ''' <param name="sprID">Код СВО.</param>
    ''' <param name="sprDate">Дата формирования СВО (присвоения кода).</param>
    ''' <param name="authoriseRecord">Событие:
    ''' <para><c>True</c> - авторизация.</para>
    ''' <para><c>False</c> - отмена авторизации.</para></param>
    ''' <param name="canIgnore">Пропуск ошибки.</param>
    ''' <param name="errorMsg">Текст ошибки при выполнении действия.</param>
    Private Overloads Shared Function Authorise(ByVal residentID As Integer,
                                      ByVal sprID As Integer,
                                      ByVal sprDate As Date,
                                      ByVal authoriseRecord As Boolean,
                                      ByRef canIgnore As Boolean,
                                      ByRef errorMsg As String
                                      ) As BCCAS.OperationStatus
        ' Stays Error1 on every failing path. Only return code 0 leaves early, with OK.
        Dim errorType As BCCAS.OperationStatus = BCCAS.OperationStatus.Error1

        'Инициализация переменных.
        canIgnore = Nothing
        ' The out values are reset at the start of each call. Without this, a flag or message from
        ' the previous row in a batch would carry over.
        errorMsg = Nothing

        'Проверяем права доступа.
        If Not MDI.IsAccess(MDI.MDIForm.SVO, BCCAS.Security.User.Access.Updating) Then
            errorMsg = "У пользователя отсутствуют права на изменение Справок о валютных операциях Клиентов Банка."
            ' Returns before the formatting below, so this text reaches the user without the
            ' certificate number and date.
            Return BCCAS.OperationStatus.Error1
        End If

        'Команда.
        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_AUTHORISE_UNAUTHORISE_SVO", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        cmd.Parameters.AddWithValue("@SPR_ID", sprID)
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        ' One procedure handles both directions: 1 authorises and 0 unauthorises.
        cmd.Parameters.AddWithValue("@AUTHORISE", If(authoriseRecord, 1, 0))

        'Запрос: добавление информации.
        Dim info = BCCAS.Security.Sql.ExecuteCommand(cmd)

        Select Case info.Status
            Case BCCAS.Security.ExecuteCommandStatus.Success
                Select Case info.ReturnValue
                    Case 0 : Return BCCAS.OperationStatus.OK

                    ' Codes 5 and 20 are the only authorisation results a batch skips silently.
                    Case 5 : errorMsg = "Справка не была загружена из внешней системы" : canIgnore = True
                    Case 10 : errorMsg = "Внутренняя ошибка"
                    Case 15 : errorMsg = "Справка не найдена"
                    Case 20 : errorMsg = "Справка была удалена" : canIgnore = True

                    Case 100 : errorMsg = "Ошибка при регистрации события"

                    Case Else : errorMsg = "Необработанный код возврата: " & info.ReturnValue
                End Select
            ' Connection and execution failures keep Error1 and never set canIgnore, so a batch
            ' always stops on them.
            Case BCCAS.Security.ExecuteCommandStatus.NoConnect : errorMsg = BCCAS.Message.Text.NoConnect & " " & info.Error.Message
            Case BCCAS.Security.ExecuteCommandStatus.ExecuteError : errorMsg = BCCAS.Message.Text.ExecuteError & " " & info.Error.Message
        End Select

        ' Reached by every failing path after the call, including an unlisted status that leaves
        ' errorMsg as Nothing. For example, certificate 42 with return code 15 gives "Ошибка при
        ' авторизации Справки о валютных операциях № 42 от dd.MM.yyyy. Справка не найдена."
        errorMsg = String.Format("Ошибка при {0} Справки о валютных операциях № {1} от {2:dd.MM.yyyy}. {3}.",
                                 If(authoriseRecord, "авторизации", "отмене авторизации"),
                                 sprID,
                                 sprDate,
                                 errorMsg)

        Return errorType
    End Function
#End Region

#Region " Авторизация/отмена авторизации ВО "
    ''' <summary>Авторизация текущего документа - Валютной операции (ВО).
    ''' <para>Авторизация возможна при следующих условиях:</para>
    ''' <list type="bullet">
    ''' <item>Документ НЕ удален администратором.</item>
    ''' </list>
    ''' <para>Описание прихода:</para>
    ''' <list type="bullet">
    ''' <item><c>VO_D_AUTHORISE = CurrentDate</c> (устанавливаем текущую дату).</item>
    ''' </list></summary>
    Public Sub AuthoriseVO()
        If GridSVO.RowCount = 0 Or GridVO.RowCount = 0 Then Exit Sub

        ' The same toggle as for certificates, decided by whether VO_D_AUTHORISE is empty.
        Dim authoriseRecord As Boolean = IsDBNull(GridVO.CurrentRow.Cells("VO_D_AUTHORISE").Value) 'Дата авторизации.
        AuthoriseVO(DirectCast(GridSVO.CurrentRow.Cells("RESIDENT_ID").Value, Integer),
                    DirectCast(GridVO.CurrentRow.Cells("VO_ID").Value, Integer),
                    GridVO.CurrentRow.Cells("N_UVED").Value.ToString(),
                    DirectCast(GridVO.CurrentRow.Cells("D_SPR").Value, DateTime),
                    authoriseRecord)
    End Sub

    ''' <summary>Авторизация/отмена авторизации Валютной операции (ВО).</summary>
    ''' <param name="residentID">Код Клиента Банка (резидента).</param>
    ''' <param name="voID">Код Валютной операции.</param>
    ''' <param name="voNumber">Номер документа ВО.</param>
    ''' <param name="voDate">Дата документа ВО.</param>
    ''' <param name="authoriseRecord">Событие:
    ''' <para><c>True</c> - авторизация.</para>
    ''' <para><c>False</c> - отмена авторизации.</para></param>
    Public Function AuthoriseVO(ByVal residentID As Integer,
                                ByVal voID As Integer,
                                ByVal voNumber As String,
                                ByVal voDate As Date,
                                ByVal authoriseRecord As Boolean) As Boolean
        Dim errorMsg As String = Nothing
        Dim e As BCCAS.OperationStatus = AuthoriseVO(residentID, voID, voNumber, voDate, authoriseRecord, False, errorMsg)
        ' True only when the status is the enum's zero value. The list is refreshed only then.
        If e = Nothing Then
            MDI.EditDocument(MDI.MDIForm.SVO)

            Return True
        Else
            BCCAS.Message.ByType(e, errorMsg, Text)

            Return False
        End If
    End Function

    ''' <summary>
    ''' Авторизация/отмена авторизации выборочных Валютных операций (ВО).
    ''' </summary>
    ''' <param name="checkedTable">Таблица.</param>
    ''' <param name="authoriseRecord">Событие:
    ''' <para><c>True</c> - авторизация.</para>
    ''' <para><c>False</c> - отмена авторизации.</para></param>
    Public Sub AuthoriseVO(ByVal checkedTable As BCCAS.Data.GridView, ByVal authoriseRecord As Boolean)
        Dim rows = checkedTable.ChosenRows
        Dim i As Integer = 0

        Dim canIgnore As Boolean 'Можно ли игнорировать ошибку запуска хранимой процедуры.
        Dim errorMsg As String 'Сообщение об ошибке.
        Dim errorType As BCCAS.OperationStatus 'Тип ошибки при выполнении хранимой процедуры.

        'Задаем курсор - песочные часики.
        Me.Cursor = Cursors.WaitCursor
        '-------------------------------------------------

        Progress.Value = 0
        Progress.Maximum = rows.Count - 1
        Progress.Visible = True

        While i < rows.Count
            errorMsg = Nothing
            ' The resident comes from the current client, not the row, so the chosen operations
            ' must belong to that client.
            errorType = AuthoriseVO(MDI.CurrentID.RESIDENT_ID,
                                    DirectCast(rows(i).Cells("VO_ID").Value, Integer),
                                    rows(i).Cells("N_UVED").Value.ToString(),
                                    DirectCast(rows(i).Cells("D_SPR").Value, DateTime),
                                    authoriseRecord,
                                    canIgnore,
                                    errorMsg
                                  )
            If errorType <> Nothing AndAlso Not canIgnore Then
                checkedTable.SetCurrentRow(rows(i).Index)

                Select Case BCCAS.Message.AbortRetryIgnore(errorMsg, Text, errorType)
                    Case Windows.Forms.DialogResult.Abort : Exit While
                    ' Retry leaves i unchanged, so the same operation is sent again with the same
                    ' arguments.
                    Case Windows.Forms.DialogResult.Retry : Continue While
                    Case Windows.Forms.DialogResult.Ignore : 'Пропустим сообщение о блокировке строки.
                End Select
            End If

            i += 1
            Progress.PerformStep()
        End While

        'Задаем курсор по умолчанию.
        Me.Cursor = Cursors.Default
        Progress.Visible = False

        'Обновляем данные.
        MDI.EditDocument(MDI.MDIForm.SVO)
    End Sub

    ''' <summary>
    ''' Запускает хранимую процедуру авторизации/отмены авторизации Валютной операции (ВО).  
    ''' </summary>
    ''' <param name="residentID">Код клиента.</param>
    ''' <param name="voID">Код ВО.</param>
    ''' <param name="voNumber">Номер документа ВО.</param>
    ''' <param name="voDate">Дата документа ВО.</param>
    ''' <param name="authoriseRecord">Событие:
    ''' <para><c>True</c> - авторизация.</para>
    ''' <para><c>False</c> - отмена авторизации.</para></param>
    ''' <param name="canIgnore">Пропуск ошибки.</param>
    ''' <param name="errorMsg">Текст ошибки при выполнении действия.</param>
    Private Shared Function AuthoriseVO(ByVal residentID As Integer,
                                        ByVal voID As Integer,
                                        ByVal voNumber As String,
                                        ByVal voDate As Date,
                                        ByVal authoriseRecord As Boolean,
                                        ByRef canIgnore As Boolean,
                                        ByRef errorMsg As String
                                        ) As BCCAS.OperationStatus
        Dim errorType As BCCAS.OperationStatus = BCCAS.OperationStatus.Error1

        'Инициализация переменных.
        canIgnore = Nothing
        ' The reset matters in batches, where the same variables are reused for every row.
        errorMsg = Nothing

        'Проверяем права доступа.
        If Not MDI.IsAccess(MDI.MDIForm.SVO, BCCAS.Security.User.Access.Updating) Then
            errorMsg = "У пользователя отсутствуют права на изменение сведений Валютных операций Клиентов Банка."
            Return BCCAS.OperationStatus.Error1
        End If

        'Команда.
        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_AUTHORISE_UNAUTHORISE", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        cmd.Parameters.AddWithValue("@VO_ID", voID)
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        cmd.Parameters.AddWithValue("@AUTHORISE", If(authoriseRecord, 1, 0))

        'Запрос: добавление информации.
        Dim info = BCCAS.Security.Sql.ExecuteCommand(cmd)

        Select Case info.Status
            Case BCCAS.Security.ExecuteCommandStatus.Success
                Select Case info.ReturnValue
                    Case 0 : Return BCCAS.OperationStatus.OK

                    ' As with certificates, only 5 and 20 let a batch continue without asking.
                    Case 5 : errorMsg = "Документ не был загружен из внешней системы" : canIgnore = True
                    Case 10 : errorMsg = "Внутренняя ошибка"
                    Case 15 : errorMsg = "Документ не найден"
                    Case 20 : errorMsg = "Документ был удален" : canIgnore = True

                    Case 100 : errorMsg = "Ошибка при регистрации события"

                    Case Else : errorMsg = "Необработанный код возврата: " & info.ReturnValue
                End Select
            Case BCCAS.Security.ExecuteCommandStatus.NoConnect : errorMsg = BCCAS.Message.Text.NoConnect & " " & info.Error.Message
            Case BCCAS.Security.ExecuteCommandStatus.ExecuteError : errorMsg = BCCAS.Message.Text.ExecuteError & " " & info.Error.Message
        End Select

        ' For example, number "17" yields "... Валютной операции по документу «17» от dd.MM.yyyy.
        ' ..."; an empty or null number drops the "по документу" part.
        errorMsg = String.Format("Ошибка при {0} Валютной операции{1} от {2:dd.MM.yyyy}. {3}.",
                                 If(authoriseRecord, "авторизации", "отмене авторизации"),
                                 If(String.IsNullOrEmpty(voNumber), "", " по документу «" & voNumber & "»"),
                                 voDate,
                                 errorMsg)

        Return errorType
    End Function
#End Region

#Region " Удаление СВО "
    ''' <summary>Удаление текущей Справки о валютных операциях (СВО).
    ''' <para>Удаление возможно при следующих условиях:</para>
    ''' <list type="bullet">
    ''' <item>Список ВО в Справке не содержит удаленных ВО (<c>VO.D_DEL IS NOT NULL</c>).</item>
    ''' </list>
    ''' <para>Описание удаления:</para>
    ''' <list type="bullet">
    ''' <item>Удаление Справки и переход на следующую строку.</item>
    ''' </list></summary>
    Public Overloads Sub Delete() Implements MDI.IMDI.Delete
        If Table.RowCount = 0 Then Exit Sub
        ' Asks first. Any answer other than Yes leaves the certificate untouched.
        If BCCAS.Message.Question("Вы действительно хотите удалить справку о валютных операциях?", "Удаление СВО", True) <> Windows.Forms.DialogResult.Yes Then Exit Sub

        Dim errorType As BCCAS.OperationStatus
        Dim errorMsg As String = Nothing

        errorType = Delete(DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer),
                           DirectCast(Table.CurrentRow.Cells("SPR_ID").Value, Integer),
                           DirectCast(Table.CurrentRow.Cells("D_PRED").Value, DateTime),
                           False,
                           errorMsg
                           )

        If errorType = Nothing Then
            MDI.DeleteDocument(MDI.MDIForm.SVO)
        Else
            BCCAS.Message.ByType(errorType, errorMsg, Text)
        End If
    End Sub

    ''' <summary>
    ''' Удаление выбранных Справок о валютных операциях (СВО).
    ''' </summary>
    ''' <param name="checkedTable">Таблица.</param>
    Public Overloads Sub Delete(ByVal checkedTable As BCCAS.Data.GridView)
        ' One confirmation covers every chosen certificate. No further question is asked per row
        ' unless one fails.
        If BCCAS.Message.Question("Вы действительно хотите удалить выбранные СВО?", "Массовое удаление СВО", True) <> Windows.Forms.DialogResult.Yes Then Exit Sub

        Dim rows = checkedTable.ChosenRows
        Dim i As Integer = 0

        Dim canIgnore As Boolean 'Можно ли игнорировать ошибку запуска хранимой процедуры.
        Dim errorMsg As String 'Сообщение об ошибке.
        Dim errorType As BCCAS.OperationStatus 'Тип ошибки при выполнении хранимой процедуры.

        'Задаем курсор - песочные часики.
        Me.Cursor = Cursors.WaitCursor
        '-------------------------------------------------

        Progress.Value = 0
        Progress.Maximum = rows.Count - 1
        Progress.Visible = True

        While i < rows.Count
            errorMsg = Nothing
            errorType = Delete(DirectCast(rows(i).Cells("RESIDENT_ID").Value, Integer),
                               DirectCast(rows(i).Cells("SPR_ID").Value, Integer),
                               DirectCast(rows(i).Cells("D_PRED").Value, DateTime),
                               canIgnore,
                               errorMsg
                               )
            If errorType <> Nothing AndAlso Not canIgnore Then
                checkedTable.SetCurrentRow(rows(i).Index)

                Select Case BCCAS.Message.AbortRetryIgnore(errorMsg, Me.Text, errorType)
                    Case Windows.Forms.DialogResult.Abort : Exit While
                    Case Windows.Forms.DialogResult.Retry : Continue While
                    Case Windows.Forms.DialogResult.Ignore : 'Пропустим сообщение о блокировке строки.
                End Select
            End If

            i += 1
            Progress.PerformStep()
        End While

        'Задаем курсор по умолчанию.
        Me.Cursor = Cursors.Default
        Progress.Visible = False

        ' Refreshes after the loop in every case, Abort included, so deletions done before the
        ' stop are reflected.
        MDI.DeleteDocument(MDI.MDIForm.SVO)
    End Sub

    ''' <summary>
    ''' Запускает хранимую процедуру удаления Справки о валютных операциях (СВО).  
    ''' </summary>
    ''' <param name="residentID">Код клиента.</param>
    ''' <param name="sprID">Код СВО.</param>
    ''' <param name="sprDate">Дата формирования СВО (присвоения кода).</param>
    ''' <param name="canIgnore">Пропуск ошибки.</param>
    ''' <param name="errorMsg">Текст ошибки при выполнении действия.</param>
    Private Overloads Shared Function Delete(ByVal residentID As Integer,
                                   ByVal sprID As Integer,
                                   ByVal sprDate As Date,
                                   ByRef canIgnore As Boolean,
                                   ByRef errorMsg As String
                                   ) As BCCAS.OperationStatus
        Dim errorType As BCCAS.OperationStatus = BCCAS.OperationStatus.Error1

        'Инициализация переменных.
        canIgnore = Nothing
        errorMsg = Nothing

        'Проверяем права доступа.
        If Not MDI.IsAccess(MDI.MDIForm.SVO, BCCAS.Security.User.Access.Deletting) Then
            ' Deleting requires the Deletting right, while authorising requires Updating.
            errorMsg = "У пользователя отсутствуют права на удаление Справок о валютных операциях Клиентов Банка."
            Return BCCAS.OperationStatus.Error1
        End If

        'Команда.
        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_DELETE", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        cmd.Parameters.AddWithValue("@SPR_ID", sprID)
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)

        'Запрос: добавление информации.
        Dim info = BCCAS.Security.Sql.ExecuteCommand(cmd)

        Select Case info.Status
            Case BCCAS.Security.ExecuteCommandStatus.Success
                Select Case info.ReturnValue
                    Case 0 : Return BCCAS.OperationStatus.OK

                    Case 10 : errorMsg = "Внутренняя ошибка"
                    Case 15 : errorMsg = "Справка не найдена"
                    ' Code 65 is reported as a warning rather than an error. It is still not
                    ' ignorable, so a batch stops on it.
                    Case 65 : errorMsg = "Некоторые строки справки закрыты для редактирования" : errorType = BCCAS.OperationStatus.Warning

                    Case 30 : errorMsg = "Ошибка при удалении ссылок в таблице нарушений"
                    Case 50 : errorMsg = "Ошибка при удалении электронных копий документа"
                    Case 100 : errorMsg = "Ошибка при регистрации события"
                    Case 250 : errorMsg = "Ошибка при удалении ссылок в Журнале регистрации входящих и исходящих документов валютного контроля"

                    Case Else : errorMsg = "Необработанный код возврата: " & info.ReturnValue
                End Select
            Case BCCAS.Security.ExecuteCommandStatus.NoConnect : errorMsg = BCCAS.Message.Text.NoConnect & " " & info.Error.Message
            Case BCCAS.Security.ExecuteCommandStatus.ExecuteError : errorMsg = BCCAS.Message.Text.ExecuteError & " " & info.Error.Message
        End Select

        ' For example, certificate 42 with code 15 gives "Невозможно удалить Справку о валютных
        ' операциях № 42 от dd.MM.yyyy. Справка не найдена."
        errorMsg = String.Format("Невозможно удалить Справку о валютных операциях № {0} от {1:dd.MM.yyyy}. {2}.",
                                 sprID,
                                 sprDate,
                                 errorMsg)

        Return errorType
    End Function
#End Region

#Region " Удаление ВО "
    ''' <summary>Удаление текущего документа - Валютной операции (ВО).
    ''' <para>Действия:</para>
    ''' <list type="bullet">
    ''' <item>Удаление документа.</item>
    ''' </list></summary>
    Public Sub DeleteVO()
        If GridSVO.RowCount = 0 Or GridVO.RowCount = 0 Then Exit Sub
        If BCCAS.Message.Question("Вы действительно хотите удалить валютную операцию?", "Удаление валютной операции", True) <> Windows.Forms.DialogResult.Yes Then Exit Sub

        DeleteVO(DirectCast(GridSVO.CurrentRow.Cells("RESIDENT_ID").Value, Integer),
                 DirectCast(GridVO.CurrentRow.Cells("VO_ID").Value, Integer),
                 GridVO.CurrentRow.Cells("N_UVED").Value.ToString(),
                 DirectCast(GridVO.CurrentRow.Cells("D_SPR").Value, DateTime))
    End Sub

    ''' <summary>Удаление текущей Валютной операции (ВО).</summary>
    ''' <param name="residentID">Код Клиента Банка (резидента).</param>
    ''' <param name="voID">Код Валютной операции.</param>
    ''' <param name="voNumber">Номер документа ВО.</param>
    ''' <param name="voDate">Дата документа ВО.</param>
    Public Function DeleteVO(ByVal residentID As Integer,
                             ByVal voID As Integer,
                             ByVal voNumber As String,
                             ByVal voDate As Date) As Boolean
        Dim errorMsg As String = Nothing
        Dim e As BCCAS.OperationStatus = DeleteVO(residentID, voID, voNumber, voDate, False, errorMsg)
        ' Success is judged by the enum's zero value. Only then is the document removed from the
        ' MDI view.
        If e = Nothing Then
            MDI.DeleteDocument(MDI.MDIForm.SVO)

            Return True
        Else
            BCCAS.Message.ByType(e, errorMsg, Text)

            Return False
        End If
    End Function

    ''' <summary>
    ''' Удаление выбранных Валютных операций (ВО) текущего Клиента Банка (резидента).
    ''' </summary>
    ''' <param name="checkedTable">Таблица.</param>
    Public Sub DeleteVO(ByVal checkedTable As BCCAS.Data.GridView)
        ' A single confirmation covers the whole batch of operations.
        If BCCAS.Message.Question("Вы действительно хотите удалить выбранные валютные операции?", "Массовое удаление ВО", True) <> Windows.Forms.DialogResult.Yes Then Exit Sub

        Dim rows = checkedTable.ChosenRows
        Dim i As Integer = 0

        Dim canIgnore As Boolean 'Можно ли игнорировать ошибку запуска хранимой процедуры.
        Dim errorMsg As String 'Сообщение об ошибке.
        Dim errorType As BCCAS.OperationStatus 'Тип ошибки при выполнении хранимой процедуры.

        'Задаем курсор - песочные часики.
        Me.Cursor = Cursors.WaitCursor
        '-------------------------------------------------

        Progress.Value = 0
        Progress.Maximum = rows.Count - 1
        Progress.Visible = True

        While i < rows.Count
            errorMsg = Nothing
            ' As in batch authorisation, every chosen operation is deleted under the current
            ' client's resident code.
            errorType = DeleteVO(MDI.CurrentID.RESIDENT_ID,
                                 DirectCast(rows(i).Cells("VO_ID").Value, Integer),
                                 rows(i).Cells("N_UVED").Value.ToString(),
                                 DirectCast(rows(i).Cells("D_SPR").Value, DateTime),
                                 canIgnore,
                                 errorMsg
                                 )
            If errorType <> Nothing AndAlso Not canIgnore Then
                checkedTable.SetCurrentRow(rows(i).Index)

                Select Case BCCAS.Message.AbortRetryIgnore(errorMsg, Text, errorType)
                    Case Windows.Forms.DialogResult.Abort : Exit While
                    ' Retry repeats the deletion of the same row, because the increment below is
                    ' skipped.
                    Case Windows.Forms.DialogResult.Retry : Continue While
                    Case Windows.Forms.DialogResult.Ignore : 'Пропустим сообщение о блокировке строки.
                End Select
            End If

            i += 1
            Progress.PerformStep()
        End While

        'Задаем курсор по умолчанию.
        Me.Cursor = Cursors.Default
        Progress.Visible = False

        ' Runs whether the loop finished or was aborted.
        MDI.DeleteDocument(MDI.MDIForm.SVO)
    End Sub

    ''' <summary>
    ''' Запускает хранимую процедуру удаления Валютной операции (ВО).  
    ''' </summary>
    ''' <param name="residentID">Код клиента.</param>
    ''' <param name="voID">Код ВО.</param>
    ''' <param name="voNumber">Номер документа ВО.</param>
    ''' <param name="voDate">Дата документа ВО.</param>
    ''' <param name="canIgnore">Пропуск ошибки.</param>
    ''' <param name="errorMsg">Текст ошибки при выполнении действия.</param>
    Private Shared Function DeleteVO(ByVal residentID As Integer,
                                     ByVal voID As Integer,
                                     ByVal voNumber As String,
                                     ByVal voDate As Date,
                                     ByRef canIgnore As Boolean,
                                     ByRef errorMsg As String) As BCCAS.OperationStatus
        Dim errorType As BCCAS.OperationStatus = BCCAS.OperationStatus.Error1

        'Инициализация переменных.
        canIgnore = Nothing
        errorMsg = Nothing

        'Проверяем права доступа.
        If Not MDI.IsAccess(MDI.MDIForm.SVO, BCCAS.Security.User.Access.Deletting) Then
            ' This message returns before formatting, so it carries no document number or date.
            errorMsg = "У пользователя отсутствуют права на удаление Валютных операций Клиентов Банка."
            Return BCCAS.OperationStatus.Error1
        End If

        'Команда.
        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_DELETE_BY_ID", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        cmd.Parameters.AddWithValue("@VO_ID", voID)
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)

        'Запрос: добавление информации.
        Dim info = BCCAS.Security.Sql.ExecuteCommand(cmd)

        Select Case info.Status
            Case BCCAS.Security.ExecuteCommandStatus.Success
                Select Case info.ReturnValue
                    Case 0 : Return BCCAS.OperationStatus.OK

                    Case 10 : errorMsg = "Внутренняя ошибка"
                    Case 15 : errorMsg = "Документ не найден"
                    ' Here 20 means the document is closed for editing and is a warning. In
                    ' authorisation the same code means deleted and is skipped.
                    Case 20 : errorMsg = "Документ закрыт для редактирования" : errorType = BCCAS.OperationStatus.Warning

                    Case 30 : errorMsg = "Ошибка при удалении ссылок в таблице нарушений"
                    Case 50 : errorMsg = "Ошибка при удалении электронных копий документа"
                    Case 100 : errorMsg = "Ошибка при регистрации события"
                    Case 250 : errorMsg = "Ошибка при удалении ссылок в Журнале регистрации входящих и исходящих документов валютного контроля"

                    Case Else : errorMsg = "Необработанный код возврата: " & info.ReturnValue
                End Select
            Case BCCAS.Security.ExecuteCommandStatus.NoConnect : errorMsg = BCCAS.Message.Text.NoConnect & " " & info.Error.Message
            Case BCCAS.Security.ExecuteCommandStatus.ExecuteError : errorMsg = BCCAS.Message.Text.ExecuteError & " " & info.Error.Message
        End Select

        ' The same rule applies: the document part appears only when the number is not empty.
        errorMsg = String.Format("Невозможно удалить Валютную операцию{0} от {1:dd.MM.yyyy}. {2}.",
                                 If(String.IsNullOrEmpty(voNumber), "", " по документу «" & voNumber & "»"),
                                 voDate,
                                 errorMsg)

        Return errorType
    End Function
#End Region

End Class

''' <summary>
''' Edits the record of one authorized person of the current bank, either adding a new one or
''' changing an existing one by ID. The constructor checks that the mode and ID agree. In edit mode
''' it loads the row through Fill, then sets the caption and whether Save is enabled from access
''' rights and the closed flag. Save validates the required fields, sends every field to an insert
''' or update stored procedure, and maps the procedure's return code to a message. CanShow reports
''' whether construction got through to the end, and Enter moves focus between input fields.
''' </summary>
Public Class FrmEDIT_UPOLNOM_B
    ''' <summary>
    ''' Set to True only as the last step of the constructor, so it stays False when Fill fails in
    ''' edit mode; callers should check it before showing the form.
    ''' </summary>
    Public ReadOnly CanShow As Boolean = False  ' Проверка успешности создания экземпляра формы
    Dim _userOperation As Action                ' Операция, запрошенная пользователем
    ''' <summary>
    ''' Holds -1 while adding; after a successful insert it receives the ID returned by the
    ''' procedure.
    ''' </summary>
    Dim _upolnombID As Integer                  ' Код уполномоченного лица Банка
    ' Получение ID уполномоченного лица, только что добавленного в БД приложения
    ReadOnly Property NewUpolnomBID() As Integer
        Get
            ' Meaningful only after Save has succeeded in insert mode; before that, an insert-mode
            ' form returns -1.
            NewUpolnomBID = _upolnombID
        End Get
    End Property

#Region "Загрузка / закрытие формы"

    ' Конструктор
    Public Sub New(ByVal userAction As Action, Optional ByVal upolnombID As Integer = -1)
        MyBase.New()
        InitializeComponent()
        ' Если создается форма на добавление записи, уполномоченное лицо должно быть -1.
        ' Если открывается форма на редактирование записи, уполномоченное лицо должно содержать ID.
        If (userAction = Action.Insert And upolnombID <> -1) Or (userAction = Action.Edit And upolnombID = -1) Then
            Throw New ArgumentException("Недопустимое значение параметра конструктора.",
                    "upolnombID")
        End If
        _userOperation = userAction
        _upolnombID = upolnombID

        ' Очистка элементов управления от предыдущей информации или их инициализация
        VK.ResetControls(Me)

        ' Если создается форма на добавление, заполнять её значениями из полей не нужно
        ' Если страница открывается для редактирования, поля нужно заполнить
        Dim prClose As Boolean = False
        ' AndAlso keeps Fill from running in insert mode; when Fill fails, the constructor returns
        ' early, leaving CanShow False and skipping caption, button and handler setup.
        If userAction = Action.Edit AndAlso Not Fill(prClose) Then
            ' Если пришла пустая ДТ или было сообщение об ошибке, форму нельзя открыть
            Exit Sub
        End If
        ' Установка текста окна
        Me.Text = If(_userOperation = Action.Insert, "Добавление Уполномоченного лица Банка",
                                              (If(Not prClose AndAlso MDI.IsAccess(MDI.MDIForm.UpolnomB, BCCAS.Security.User.Access.Edit),
                                                  "Редактирование Уполномоченного лица Банка",
                                                       "Просмотр Уполномоченного лица Банка")) & If(prClose,
                                                                                                    " (информация закрыта для редактирования)",
                                                                                                    ""))
        ' The button caption follows the mode, while the enabled state below is decided separately
        ' by access rights.
        btnSave.Text = If(_userOperation = Action.Insert, "Добавить", "Сохранить")
        ' Insert needs Add access. Edit needs Edit access and a record that is not closed, e.g. a
        ' user with Edit access opening a row whose PR_CLOSE is not null gets a disabled button
        ' and the view-only caption with the closed suffix.
        Me.btnSave.Enabled = If((_userOperation = Action.Insert AndAlso MDI.IsAccess(MDI.MDIForm.UpolnomB, BCCAS.Security.User.Access.Add)) Or
                                (_userOperation = Action.Edit AndAlso
                                 MDI.IsAccess(MDI.MDIForm.UpolnomB, BCCAS.Security.User.Access.Edit) AndAlso Not prClose), True, False)
        ' Runs after the caption is set, on the fully built control tree.
        Common.SetLabelsBold(Me)
        ' Назначение обработчиков событий KeyDown
        AddHandlerKeyDown(Me)
        ' Форма создана, следовательно, её можно отображать
        CanShow = True
    End Sub

    ''' <summary>
    ''' Focuses the name field on load.
    ''' </summary>
    Private Sub FrmUPOLNOMB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tbFIO.Select()
        ' Starting the selection at the text length puts the caret after any text Fill loaded,
        ' instead of selecting it.
        tbFIO.Select(tbFIO.Text.Length, 1)
    End Sub

    ' Назначаем обработчик события KeyDown для всех TabStop-контролов, за исключением кнопок
    Private Sub AddHandlerKeyDown(ByVal parent As Control)
        ' Перебираем все контролы внутри контрола parent
        For Each ctl As Control In parent.Controls
            ' Buttons are skipped so Enter keeps its normal click behaviour; only controls that
            ' can take focus by Tab get the handler.
            If ctl.TabStop And Not TypeOf ctl Is Button Then
                AddHandler ctl.KeyDown, AddressOf Control_KeyDown
            End If
            ' Recurses into containers such as group boxes so nested inputs get the handler too.
            If ctl.Controls.Count > 0 Then
                AddHandlerKeyDown(ctl)
            End If
        Next
    End Sub

    ' Переход к следующему контролу по Enter
    Sub Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Repeats the button exclusion in case the handler is attached to a button some other way.
        If TypeOf sender Is Button Then
            Exit Sub
        End If
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled stops Enter from reaching the control, for example as a
            ' newline in a multiline box.
            e.Handled = True
            ' tbPRIM is treated as the last field, so Enter there wraps back to tbFIO instead of
            ' moving on in tab order.
            If sender.Equals(tbPRIM) Then
                tbFIO.Focus()
            Else
                ' Moves forward in tab order, only to tab-stop controls, entering nested
                ' containers and wrapping at the end.
                Me.SelectNextControl(sender, True, True, True, True)
            End If
        End If
    End Sub

#End Region

#Region "Подготовка окна к отображению данных"

    ''' <summary>
    ''' Returns False after showing a message if the query fails or finds no row; the caller then
    ''' abandons construction. prClose is only assigned when a row is found.
    ''' </summary>
    Private Function Fill(ByRef prClose As Boolean) As Boolean
        Dim selectCmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.UPOLNOMB_SEL_BY_ID", CommandType.StoredProcedure)
        ' The current bank ID is passed as well, so the lookup is scoped to that bank.
        selectCmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        selectCmd.Parameters.AddWithValue("@UPOLNOMB_ID", _upolnombID)

        Dim q As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(selectCmd)
        If q.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка чтения информации об Уполномоченном лице Банка.", q.Error, Me.Text)
            Return False
        End If
        ' An empty result is treated as a record deleted by someone else since the list was
        ' loaded.
        If q.DT.Rows.Count = 0 Then
            BCCAS.Message.Warning("Сведения об Уполномоченном лице Банка не обнаружены. Вероятно, Уполномоченное лицо было удалено.",
                           "Обновите информацию.", Me.Text)
            Return False
        End If

        ' Only the first row is used; the lookup is by ID, so one row is expected.
        Dim dr As DataRow = q.DT.Rows(0)    ' Заполняем элементы управления из найденной в БД записи
        tbFIO.Text = dr("FIO").ToString
        tbDOL.Text = dr("DOL").ToString
        tbN_PECH.Text = dr("N_PECH").ToString
        tbTEL.Text = dr("TEL").ToString
        tbPRIM.Text = dr("PRIM").ToString
        ' Each flag column is stored as null for off and any non-null value for on; Save writes
        ' "*" for on, so a checked box survives a load and save cycle.
        cbBLOCK.Checked = Not IsDBNull(dr("BLOCK"))
        cb665.Checked = Not IsDBNull(dr("PR_665"))
        cb664.Checked = Not IsDBNull(dr("PR_664"))
        cb402.Checked = Not IsDBNull(dr("PR_402"))
        cb4512.Checked = Not IsDBNull(dr("PR_4512"))
        cb308.Checked = Not IsDBNull(dr("PR_308"))
        cbBDVO.Checked = Not IsDBNull(dr("PR_BDVO"))
        cb1459.Checked = Not IsDBNull(dr("PR_1459"))
        cbPS.Checked = Not IsDBNull(dr("PR_PS"))
        cbSPR.Checked = Not IsDBNull(dr("PR_SPR"))
        cbDFMVK_1216.Checked = Not IsDBNull(dr("PR_DFMVK_1216"))
        cb211.Checked = Not IsDBNull(dr("PR_211"))
        cb321.Checked = Not IsDBNull(dr("PR_321"))
        ' The closed flag is not shown in a checkbox; it only goes back to the constructor to lock
        ' editing.
        prClose = Not IsDBNull(dr("PR_CLOSE"))

        Fill = True
    End Function

#End Region

#Region "Сохранение введённой информации в базе данных"

    ' Проверка полноты ввода обязательных полей и т.д.
    Private Function Check() As Boolean
        ' Ф.И.О. не может быть пустым
        If String.IsNullOrWhiteSpace(tbFIO.Text) Then
            BCCAS.Message.Warning("Отсутствует Ф.И.О. уполномоченного лица Банка.", Me.Text)
            VK.SelectTextInControl(tbFIO)
            ' Должность не может быть пустой
        ElseIf String.IsNullOrWhiteSpace(tbDOL.Text) Then
            BCCAS.Message.Warning("Отсутствует должность уполномоченного лица Банка.", Me.Text)
            VK.SelectTextInControl(tbDOL)

            ' Сохранение доступно
        Else
            ' The failing branches have no Return, so the function yields the Boolean default
            ' False.
            Return True
        End If
    End Function

    ' Сохранение изменений в базе данных
    Private Sub Save()

        ' ПРОВЕРКА ПОЛНОТЫ ВВОДА (Если есть незаполненные поля, обработка кода прерывается)
        If Not Check() Then Exit Sub

        ' Подготавливаем команду добавления или обновления записи в базе данных
        Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand(If(_userOperation =
                                                                       Action.Insert, "UPOLNOMB_INSERT",
                                                                    "UPOLNOMB_UPDATE_181"), CommandType.StoredProcedure)
        ' The same parameter set serves both procedures; only the procedure name and the direction
        ' of @UPOLNOMB_ID differ by mode.
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        ' Name and position are trimmed, while the optional texts go through the shared converter
        ' instead.
        cmd.Parameters.AddWithValue("@FIO", tbFIO.Text.Trim)
        cmd.Parameters.AddWithValue("@DOL", tbDOL.Text.Trim)
        cmd.Parameters.AddWithValue("@N_PECH", BCCAS.Convert.SQL.StringFromString(tbN_PECH.Text))
        cmd.Parameters.AddWithValue("@TEL", BCCAS.Convert.SQL.StringFromString(tbTEL.Text))
        cmd.Parameters.AddWithValue("@PRIM", BCCAS.Convert.SQL.StringFromString(tbPRIM.Text))
        cmd.Parameters.AddWithValue("@BLOCK", If(cbBLOCK.Checked = False, DBNull.Value, "*"))
        cmd.Parameters.AddWithValue("@PR_665", If(cb665.Checked = False, DBNull.Value, "*"))
        cmd.Parameters.AddWithValue("@PR_664", If(cb664.Checked = False, DBNull.Value, "*"))
        cmd.Parameters.AddWithValue("@PR_402", If(cb402.Checked = False, DBNull.Value, "*"))
        cmd.Parameters.AddWithValue("@PR_308", If(cb308.Checked = False, DBNull.Value, "*"))
        cmd.Parameters.AddWithValue("@PR_BDVO", If(cbBDVO.Checked = False, DBNull.Value, "*"))
        cmd.Parameters.AddWithValue("@PR_PS", If(cbPS.Checked = False, DBNull.Value, "*"))
        cmd.Parameters.AddWithValue("@PR_SPR", If(cbSPR.Checked = False, DBNull.Value, "*"))
        cmd.Parameters.AddWithValue("@PR_321", If(cb321.Checked = False, DBNull.Value, "*"))
        cmd.Parameters.AddWithValue("@PR_211", If(cb211.Checked = False, DBNull.Value, "*"))
        cmd.Parameters.AddWithValue("@PR_1459", If(cb1459.Checked = False, DBNull.Value, "*"))
        cmd.Parameters.AddWithValue("@PR_DFMVK_1216", If(cbDFMVK_1216.Checked = False, DBNull.Value, "*"))
        cmd.Parameters.AddWithValue("@PR_4512", If(cb4512.Checked = False, DBNull.Value, "*"))
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        ' In insert mode the ID comes back as an output parameter; in edit mode it is passed in to
        ' select the row to update.
        If _userOperation = Action.Insert Then _
            cmd.Parameters.Add("@UPOLNOMB_ID", SqlDbType.Int).Direction = ParameterDirection.Output _
            Else cmd.Parameters.AddWithValue("@UPOLNOMB_ID", _upolnombID)

        Dim q As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        ' Если при выполнении команды произошла ошибка, q.Error содержит информацию о ней
        If q.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            ' A connection failure gets its own message; every other failed status is reported as
            ' a server-side error.
            If q.Status = BCCAS.Security.ExecuteCommandStatus.SqlConnectionFailed Then
                BCCAS.Message.Error("Не удалось соединиться с базой данных Валютного контроля.", q.Error, Me.Text)
            Else
                BCCAS.Message.Error("Ошибка выполнения запроса на сервере.", q.Error, Me.Text)
            End If
            Exit Sub
        End If
        ' The return value is the procedure's result code, and only 0 means the row was written.
        Select Case q.ReturnValue
            Case 0
                ' In insert mode this reads the new output ID; in edit mode it reads back the ID
                ' passed in.
                _upolnombID = CInt(cmd.Parameters("@UPOLNOMB_ID").Value)
                If _userOperation = Action.Insert Then
                    ' The MDI parent is told about the new ID before the form closes.
                    MDI.AddDocument(MDI.MDIForm.UpolnomB, _upolnombID)
                    BCCAS.Message.Information("Уполномоченное лицо добавлено в базу данных.", Me.Text)
                    ' The insert form closes on success, while the edit form stays open.
                    Me.Close()
                Else
                    MDI.EditDocument(MDI.MDIForm.UpolnomB)
                    BCCAS.Message.Information("Изменения внесены в базу данных.", Me.Text)

                End If

            Case 10
                BCCAS.Message.Error(String.Format("Ошибка при {0} уполномоченного лица Банка.", If(_userOperation = Action.Insert, "добавлении", "обновлении информации")), Me.Text)
            Case 20
                BCCAS.Message.Error("Ошибка при вычислении идентификатора уполномоченного лица Банка.", Me.Text)
            Case 30
                ' Code 30 means another person with the same name and position already exists, so
                ' it is shown as a warning rather than an error.
                BCCAS.Message.Warning("Уполномоченное лицо Банка с такими Ф.И.О. и Должностью уже существует.", Me.Text)
            Case 40
                BCCAS.Message.Error("Сведения о данном уполномоченном лице Банка не обнаружены. Вероятно, уполномоченное лицо было удалено.", "Обновите информацию.", Me.Text)
            Case 50
                ' Code 50 means the record was closed for editing after the form was opened.
                BCCAS.Message.Warning("Информация уполномоченного лица Банка закрыта для редактирования.", Me.Text)
            Case 100
                BCCAS.Message.Error("Ошибка при регистрации события.", Me.Text)
            Case Else
                ' Any code not listed above is shown with its number.
                BCCAS.Message.Error("Ошибка при выполнении операции. Необработанный код возврата: " & q.ReturnValue & ".", Me.Text)
        End Select
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' All saving goes through Save, which validates first.
        Save()
    End Sub

#End Region

End Class

' A Windows Forms dialog that adds a new authorised person for a bank client, or edits an existing
' one, through stored procedures. The constructor checks the requested operation and loads the
' existing record when editing. It then sets the title, the save button and the Enter-key
' handling, and only at the end marks the form as showable through CanShow, so a caller should
' test CanShow before showing it. Save runs Check, sends the field values to the insert or update
' procedure, turns its return code into a message and, on insert, keeps the new identifier for
' NewUpolnomRID.
Imports BCCAS

Public Class FrmEDIT_UPOLNOM_R

#Region "Objects"

    ''' <summary>
    ''' Becomes True only at the very end of the constructor, after the operation was accepted and,
    ''' for Edit, the record was loaded; in every other case the caller sees False.
    ''' </summary>
    Public ReadOnly CanShow As Boolean = False

#Region "Input parameters"

    Private _userOperation As Action
    ''' <summary>
    ''' The client this person belongs to and the person's identifier; the identifier is 0 in Insert
    ''' mode until a successful save stores the value returned by the procedure.
    ''' </summary>
    Private _residentID, _upolnomrID As Integer
    ''' <summary>
    ''' Добавлено уполномоченное лицо. Свойство доступно для чтения если форма была открыта в режиме добавления (INSERT).
    ''' </summary>
    Public ReadOnly Property NewUpolnomRID() As Integer
        Get
            ' After a successful insert this holds the procedure's output value; in Edit mode it
            ' simply returns the identifier passed to the constructor.
            Return _upolnomrID
        End Get
    End Property

#End Region

#End Region

#Region "Constructor"

    Public Sub New(ByVal userAction As Action, ByVal residentID As Integer, Optional ByVal upolnomrID As Integer = 0)
        'Вызов требуется для инициализатора форм Windows Forms.
        InitializeComponent()
        ' Insert must come without an identifier, Edit must come with a non-zero one, and Delete
        ' is never accepted; for example, Edit with upolnomrID 0 throws before any field is
        ' assigned.
        If (userAction = Action.Insert And upolnomrID <> 0) Or _
            (userAction = Action.Edit And upolnomrID = 0) Or _
            userAction = Action.Delete _
        Then Throw New ArgumentException("Недопустимое значение параметра конструктора.", "userAction")
        'Присвоение входных параметров
        _userOperation = userAction
        _residentID = residentID
        _upolnomrID = upolnomrID
        'Сброс элементов фокуса ввода
        VK.ResetControls(Me)
        'Заполнение данными формы
        Dim prClose As Boolean = False
        ' Insert skips loading; Edit loads the record, and if Fill returns False after showing its
        ' message, the setup below is skipped and CanShow stays False.
        If userAction <> Action.Edit OrElse Me.Fill(prClose) Then
            ' Insert gets the add title; Edit gets the edit title only when the record is not
            ' closed and the user has edit access, otherwise the view title, with the closed
            ' suffix when prClose is set.
            Me.Text = If(_userOperation = Action.Insert,
                         "Добавление Уполномоченного лица Клиента Банка",
                          If(prClose = False AndAlso MDI.IsAccess(MDI.MDIForm.UpolnomR, Security.User.Access.Edit),
                            "Редактирование Уполномоченного лица Клиента Банка",
                            "Просмотр Уполномоченного лица Клиента Банка" & If(prClose, " (информация закрыта для редактирования)", "")))
            btnSave.Text = If(_userOperation = Action.Insert, "Добавить", "Сохранить")
            ' Saving is enabled for Insert with add access, or for Edit with edit access on a
            ' record that is not closed, so a closed record opens read-only.
            btnSave.Enabled = ((_userOperation = Action.Insert AndAlso MDI.IsAccess(MDI.MDIForm.UpolnomR, Security.User.Access.Add)) Or _
                               (_userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.UpolnomR, Security.User.Access.Edit) AndAlso Not prClose))

            Common.SetLabelsBold(Me) 'выделение ярлыков полужирным шрифтом
            Me.AddHandlerKeyDown(Me)
            Me.CanShow = True
        End If
    End Sub

#End Region

#Region "Form events"

    Private Sub FrmUPOLNOM_R_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Фокусирование на элементе
        Me.tbFIO.Select()
        ' Places the caret after any loaded text instead of leaving the whole text selected.
        Me.tbFIO.Select(Me.tbFIO.Text.Length, 1)
    End Sub

    Private Sub AddHandlerKeyDown(ByVal parent As Control)
        For Each c As Control In parent.Controls
            ' Buttons are left out so Enter still presses them; child controls are walked
            ' recursively so fields inside panels or group boxes get the handler as well.
            If c.TabStop And Not TypeOf (c) Is Button Then
                AddHandler c.KeyDown, AddressOf Control_KeyDown
            End If
            If c.Controls.Count > 0 Then Me.AddHandlerKeyDown(c)
        Next
    End Sub

    Public Sub Control_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Enter works like Tab here; marking it handled stops the default Enter processing.
        If Not TypeOf (sender) Is Button AndAlso e.KeyCode = Keys.Enter Then
            e.Handled = True
            'Отработка специфики ввода
            If sender.Equals(Me.tbPRIM) Then
                Me.tbFIO.Focus()
            Else
                ' Moves forward in tab order to tab-stop controls, including nested ones, and
                ' wraps at the end.
                Me.SelectNextControl(sender, True, True, True, True)
            End If
        End If
    End Sub

#End Region

#Region "Functions and procedures"

    ''' <summary>
    ''' Reads the person by bank, client and identifier and fills the fields; returns False after
    ''' showing a message on a query error or an empty result, and sets prClose when the row's
    ''' PR_CLOSE column is not null.
    ''' </summary>
    Private Function Fill(ByRef prClose As Boolean) As Boolean

        Dim cmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.UPOLNOMR_SEL_BY_ID", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", _residentID)
        cmd.Parameters.AddWithValue("@UPOLNOMR_ID", _upolnomrID)

        Dim info As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd)

        ' A true Status marks a failed query.
        If info.Status Then
            Message.Error("Ошибка чтения информации об Уполномоченном лице Клиента Банка.", info.Error, Me.Text)
            Return False
        ElseIf info.DT.Rows.Count = 0 Then
            Message.Warning("Сведения об Уполномоченном лице Клиента Банка не обнаружены. Вероятно, Уполномоченное лицо было удалено.", "Обновите информацию.", Me.Text)
            Return False
        Else
            'Заполнение данными
            Dim row As DataRow = info.DT.Rows(0)
            tbFIO.Text = row("FIO").ToString
            tbDOL.Text = row("DOL").ToString
            tbPRIM.Text = row("PRIM").ToString
            ' The block flag counts as set for any non-null value; Save writes "*" when checked
            ' and DBNull otherwise.
            cbBLOCK.Checked = Not IsDBNull(row("BLOCK"))
            prClose = Not IsDBNull(row("PR_CLOSE")) 'формирование флага запрета изменения

            Return True
        End If
    End Function

    Private Function Check() As Boolean

        ' Whitespace-only text counts as empty. A name is required, but a missing position only
        ' asks for confirmation, and answering No returns focus to the position field.
        If String.IsNullOrWhiteSpace(tbFIO.Text) Then
            Message.Warning("Отсутствует Ф.И.О. уполномоченного лица Клиента Банка.", Me.Text)
            VK.SelectTextInControl(tbFIO)
            Return False
        ElseIf String.IsNullOrWhiteSpace(tbDOL.Text) AndAlso _
               System.Windows.Forms.DialogResult.No = Message.Question("Отсутствует должность уполномоченного лица Клиента Банка.", "Продолжить?", Me.Text, False) Then
            VK.SelectTextInControl(tbDOL)
            Return False
        End If

        Return True
    End Function

    Private Sub Save()

        If Not Me.Check() Then Exit Sub

        ' Insert and update share one parameter set; only the identifier differs, being an output
        ' parameter for Insert and an input for Edit.
        Dim cmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand((If(_userOperation = Action.Insert, "UPOLNOMR_INSERT", "UPOLNOMR_UPDATE")), CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", Me._residentID)
        ' Name and position are trimmed before sending, while the note is passed as typed.
        cmd.Parameters.AddWithValue("@FIO", tbFIO.Text.Trim)
        cmd.Parameters.AddWithValue("@DOL", Convert.SQL.StringFromString(tbDOL.Text.Trim))
        cmd.Parameters.AddWithValue("@PRIM", Convert.SQL.StringFromString(tbPRIM.Text))
        cmd.Parameters.AddWithValue("@BLOCK", If(cbBLOCK.Checked, "*", DBNull.Value))
        cmd.Parameters.AddWithValue("@UID", Current.User.UID) '-текущий пользователь
        If _userOperation = Action.Insert Then
            cmd.Parameters.Add("@UPOLNOMR_ID", SqlDbType.Int).Direction = ParameterDirection.Output
        Else
            cmd.Parameters.AddWithValue("@UPOLNOMR_ID", _upolnomrID)
        End If

        Dim info As Security.ExecuteInfo = Security.Sql.ExecuteCommand(cmd)
        If info.Status Then
            If info.Status = Security.ExecuteCommandStatus.ERR_NO_CONNECTION Then
                Message.Error("Не удалось соединиться с базой данных Валютного контроля.", info.Error, Me.Text)
                Exit Sub
            End If
            Message.Error("Ошибка выполнения запроса на сервере.", info.Error, Me.Text)
            Exit Sub
        End If

        ' Each non-zero code from the procedure shows its own message and leaves the form open
        ' with the entered values; for example, 30 means a person with the same name and position
        ' already exists.
        Select Case info.ReturnValue
            Case 10 : Message.Error(String.Format("Ошибка при {0} уполномоченного лица Клиента Банка.", If(_userOperation = Action.Insert, "добавлении", "обновлении информации")), Me.Text) : Exit Sub
            Case 20 : Message.Error("Ошибка при вычислении идентификатора уполномоченного лица Клиента Банка.", Me.Text) : Exit Sub
            Case 30 : Message.Warning("Уполномоченное лицо Клиента Банка с такими Ф.И.О. и Должностью уже существует.", Me.Text) : Exit Sub
            Case 40 : Message.Error("Сведения о данном уполномоченном лице Клиента Банка не обнаружены. Вероятно, уполномоченное лицо было удалено.", "Обновите информацию.", Me.Text) : Exit Sub
            Case 50 : Message.Warning("Информация уполномоченного лица Клиента Банка закрыта для редактирования.", Me.Text) : Exit Sub
            Case 100 : Message.Error("Ошибка при регистрации события.", Me.Text) : Exit Sub
            Case 0
                ' Read in both modes; on update this is the input value, so the identifier stays
                ' the same.
                _upolnomrID = CInt(cmd.Parameters("@UPOLNOMR_ID").Value)
                If _userOperation = Action.Insert Then
                    ' After an insert the new record is registered and the dialog closes; after an
                    ' update the form stays open for further edits.
                    MDI.AddDocument(MDI.MDIForm.UpolnomR, Nothing, Nothing, _residentID,
                                                          _upolnomrID, Nothing, Nothing, Nothing,
                                                          Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                    Message.Information("Уполномоченное лицо добавлено в базу данных.", Me.Text)
                    Me.Close()
                Else
                    MDI.EditDocument(MDI.MDIForm.UpolnomR)
                    Message.Information("Изменения внесены в базу данных.", Me.Text)
                End If
            Case Else
                ' Any other return code is only reported, and nothing else changes.
                Message.Error("Необработанный код возврата: " & info.ReturnValue & ".", Me.Text)
        End Select
    End Sub

#End Region

#Region "Button events"

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Me.Save()
    End Sub

#End Region

End Class

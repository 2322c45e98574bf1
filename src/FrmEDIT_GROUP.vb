' A Windows Forms dialog for creating a customer group or editing an existing one: its name,
' description, sharing flags and the list of residents in it. The constructor checks its
' arguments, loads every resident into the grid and, when editing, loads the group and its members
' and locks controls according to ownership and the group's flags. SetFilter keeps
' ListResidentsInGroup in step with the rows chosen in the grid and filters the grid by it. Save
' writes the group row first, then rebuilds membership one resident at a time, while
' ChangeGroupOwner lets a user take over a group whose creator field is NULL.
Imports System.Data.SqlClient
Imports BCCAS

Public Class FrmEDIT_GROUP

    ''' <summary>
    ''' Assigned True only as the constructor's last step, so any early Exit Sub (standard group,
    ''' failed load, missing group) leaves it False.
    ''' </summary>
    Public ReadOnly CanShow As Boolean = False
    ''' <summary>
    ''' Resident IDs treated as group members: seeded by FillResidentsInGroup, then re-synced from
    ''' the grid's chosen rows in SetFilter and used to build the grid's filter expression.
    ''' </summary>
    Private ListResidentsInGroup As New List(Of Integer)

    ' Операция
    Private _userOperation As Action
    ' ID группы
    Private _groupID As Integer

    ''' <summary>
    ''' Holds -1 for a new group, 0 when the stored creator is NULL (which shows btnBecomeOwner),
    ''' otherwise the creator's UID; Save compares it with the current UID.
    ''' </summary>
    Private _uidCreator As Integer 'Переменная для хранения кода создателя настраиваемой группы

    ''' <summary>
    ''' An Insert must come with groupID 0 and an Edit with a nonzero groupID; a non-Insert
    ''' operation on group -1 shows a warning and stops.
    ''' </summary>
    Public Sub New(ByVal userAction As Action, Optional ByVal groupID As Integer = 0)
        InitializeComponent()

        ' And binds tighter than Or, so this reads (Insert with an ID) or (Edit without an ID) or
        ' any Delete. For example, Insert with groupID 5 throws, while Edit with groupID -1 passes
        ' and is stopped by the next check.
        If userAction = Action.Insert And groupID <> 0 Or _
           userAction = Action.Edit And groupID = 0 Or _
           userAction = Action.Delete Then
            Throw New ArgumentException("Недопустимое значение параметра конструктора.", "userAction")
        End If

        If groupID = -1 Then
            Message.Warning("Невозможно изменить стандартную группу «Все Клиенты Банка».", _
                            "Изменение группы Клиентов Банка")
            Exit Sub
        End If

        _userOperation = userAction
        _groupID = groupID

        ' The residents grid must be filled before Fill runs, because FillResidentsInGroup looks
        ' up each member's row in it by RESIDENT_ID.
        ResetControls(Me)

        ' Заполнение DataGridView
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.RESIDENTS_SELECT", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@NSET", Current.User.NSet)
        Dim ei As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd)
        If ei.Status = 0 Then
            gridResidents.UpdateDataSource(ei.DT)
        Else
            Message.Error("Ошибка чтения информации о Клиентах Банка.", ei.Error, "Клиенты Банка")
            Exit Sub
        End If

        ' Stays -1 for Insert, so the owner test in btnSave.Enabled fails and btnBecomeOwner stays
        ' hidden. Fill overwrites it when editing.
        Dim uidCreator As Integer = -1
        If userAction = Action.Edit AndAlso Not Fill(uidCreator) Then Exit Sub

        ' Checking a radio button raises CheckedChanged, which runs SetFilter. A new group has an
        ' empty member list, so "not in group" shows every resident, while an edit shows only the
        ' loaded members.
        If userAction = Action.Insert Then
            rbResidentsNotInGroup.Checked = True
        Else
            rbResidentsInGroup.Checked = True
        End If

        ' Установка текста заголовка и сохраняющей кнопки
        Me.Text = If(_userOperation = Action.Insert, "Добавление группы Клиентов Банка", _
                    If(MDI.IsAccess(MDI.MDIForm.Groups, Security.User.Access.Edit), _
                    "Редактирование группы Клиентов Банка", "Просмотр группы Клиентов Банка"))

        btnSave.Text = If(_userOperation = Action.Insert, "Добавить", "Сохранить")
        ' Insert needs Add access. Edit needs Edit access plus one of these: ownership, the
        ' residents flag or the control flag. Both flags come from Fill, so they hold the stored
        ' values here.
        btnSave.Enabled = ((_userOperation = Action.Insert AndAlso MDI.IsAccess(MDI.MDIForm.Groups, Security.User.Access.Add)) Or _
                           (_userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.Groups, Security.User.Access.Edit) AndAlso _
                           (uidCreator = Current.User.UID Or cbCanChangeResidents.Checked Or cbCanControl.Checked)))

        SetLabelsBold(Me)

        ' Only a NULL creator (mapped to 0 in Fill) offers the take-ownership button. A new group
        ' (-1) or a known creator hides it.
        btnBecomeOwner.Visible = (uidCreator = 0)
        _uidCreator = uidCreator
        CanShow = True
    End Sub

    ''' <summary>
    ''' Selects the field, then places the caret after its last character, so the loaded name is not
    ''' highlighted.
    ''' </summary>
    Private Sub FrmGROUP_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' В settings нельзя включить автовыделение, поэтому пришлось сделать этот костыль
        tbGROUP_NAME.Select()
        tbGROUP_NAME.Select(tbGROUP_NAME.Text.Length, 1)
    End Sub

#Region "Объявление функций и процедур"
    ''' <summary>
    ''' Loads the group's fields into the controls and returns the creator through uidCreator,
    ''' mapping NULL to 0. For a non-owner it locks the sharing flags and, depending on the group's
    ''' two flags, the member choice and the name fields. It returns False when the read fails, no
    ''' row comes back or members cannot be loaded; every failure has already shown its message.
    ''' </summary>
    Private Function Fill(ByRef uidCreator As Integer) As Boolean
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.RESIDENTS_GROUP_SELECT", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@GROUP_ID", _groupID)
        cmd.Parameters.AddWithValue("@UID", Current.User.UID)

        Dim ei As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd)
        If ei.Status <> Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка чтения информации о группе Клиентов Банка.", ei.Error, Me.Text)
            Return False
        ElseIf ei.DT.Rows.Count = 0 Then
            Message.Warning("Сведения о группе Клиентов Банка не обнаружены. " & _
                            "Вероятно, группа была удалена.", _
                            "Обновите информацию.", Me.Text)
            Return False
        Else
            Dim row As DataRow = ei.DT.Rows(0)
            tbGROUP_NAME.Text = row("GROUP_NAME").ToString()
            tbGROUP_DESCRIPTION.Text = row("GROUP_DESCRIPTION").ToString()
            ' GROUP_PUBLIC is set before the other two flags, so if its CheckedChanged handler
            ' clears them, the stored values are applied afterwards. The non-owner block below
            ' runs after the handler, so its disabling is what remains.
            cbGroupPublic.Checked = CType(row("GROUP_PUBLIC"), Boolean)
            cbCanControl.Checked = CType(row("GROUP_CONTROL"), Boolean)
            cbCanChangeResidents.Checked = CType(row("GROUP_RESIDENTS"), Boolean)
            uidCreator = If(IsDBNull(row("UID_CREATOR")), 0, CInt(row("UID_CREATOR")))
            If uidCreator <> Current.User.UID Then
                cbGroupPublic.Enabled = False
                cbCanControl.Enabled = False
                cbCanChangeResidents.Enabled = False
                txtChangeAccess.Visible = True
                If Not cbCanChangeResidents.Checked Then
                    rbResidentsAll.Enabled = False
                    rbResidentsNotInGroup.Enabled = False
                    gridResidents.AllowUserToChooseRows = False
                End If
                If Not cbCanControl.Checked Then
                    ' Save skips SaveGroup when this box is disabled, so a non-owner without the
                    ' control flag never sends the group update.
                    tbGROUP_NAME.Enabled = False
                    tbGROUP_DESCRIPTION.Enabled = False
                End If
            End If
            If Not FillResidentsInGroup() Then Return False
            Return True
        End If
    End Function

    ''' <summary>
    ''' For each stored member, finds its grid row by RESIDENT_ID starting at row 0, marks it chosen
    ''' and records the ID. A member that RESIDENTS_SELECT did not return (index -1) is left out of
    ''' both.
    ''' </summary>
    Private Function FillResidentsInGroup() As Boolean
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.RESIDENTS_GROUPS_SELECT", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@GROUP_ID", _groupID)
        Dim ei As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd)
        If ei.Status = Security.ExecuteCommandStatus.Success Then
            For Each row As DataRow In ei.DT.Rows
                Dim rowIndex As Integer = gridResidents.GetFirstRowIndex(New BCCAS.Data.PrimaryKey From {{"RESIDENT_ID", CInt(row("RESIDENT_ID"))}}, 0)
                If rowIndex > -1 Then
                    gridResidents.ChooseRow(rowIndex, True)
                    ListResidentsInGroup.Add(CInt(row("RESIDENT_ID")))
                End If
            Next
        Else
            Message.Error("Произошла ошибка при получении списка Клиентов Банка, входящих в группу.", ei.Error, Me.Text)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' A name made only of spaces fails because it is trimmed first.
    ''' </summary>
    Private Function Check() As Boolean
        If tbGROUP_NAME.Text.Trim().Length = 0 Then
            Message.Warning("Введите наименование группы Клиентов Банка.", Me.Text)
            tbGROUP_NAME.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Validates, reads the controls, then inserts or updates the group and writes its members.
    ''' Each failing step has already shown its message and ends the method. Only a successful
    ''' Insert closes the form; Edit keeps it open.
    ''' </summary>
    Private Sub Save()
        If Not Check() Then Exit Sub

        Dim groupName As String = tbGROUP_NAME.Text.Trim()
        Dim groupDescription As String = tbGROUP_DESCRIPTION.Text.Trim()
        ' The checkbox states go to the procedures as 1 or 0.
        Dim groupPublic As Integer = If(cbGroupPublic.Checked, 1, 0)
        Dim groupCanControl As Integer = If(cbCanControl.Checked, 1, 0)
        Dim groupCanChangeResidents As Integer = If(cbCanChangeResidents.Checked, 1, 0)
        ' Switching to "in group" raises CheckedChanged, so SetFilter records the current choices
        ' into ListResidentsInGroup and the grid shows only members before ChosenRows is read.
        If rbResidentsNotInGroup.Checked Then
            rbResidentsInGroup.Checked = True
        End If

        If _userOperation = Action.Insert Then
            ' InsertGroup stores the new ID in _groupID, which AddResidentInGroup needs. If one
            ' resident fails to add, the loop stops with the earlier residents already in the
            ' group and the form left open.
            If InsertGroup(groupName, groupDescription, groupPublic, groupCanControl, groupCanChangeResidents) Then
                For Each row As DataGridViewRow In gridResidents.ChosenRows
                    If Not AddResidentInGroup(CInt(row.Cells("RESIDENT_ID").Value)) Then
                        Exit Sub
                    End If
                Next
                MDI.AddDocument(MDI.MDIForm.Groups, , _groupID)
                Message.Information("Информация о группе Клиентов Банка добавлена в базу данных.", Me.Text)
                Me.Close()
            End If
        Else
            ' OrElse skips SaveGroup when the name box is disabled, meaning a non-owner without
            ' the control flag, and goes straight to membership.
            If Not tbGROUP_NAME.Enabled OrElse SaveGroup(groupName, groupDescription, groupPublic, groupCanControl, groupCanChangeResidents) Then
                ' Membership is rewritten only by the owner or when the residents flag is 1.
                ' Because the flag is the Integer 0 or 1 here, this Or works bitwise but gives a
                ' nonzero result in exactly those cases.
                If _uidCreator = Current.User.UID Or groupCanChangeResidents Then
                    ' Membership is replaced, not merged: every stored member is removed, then
                    ' each chosen row is added back in turn. A failure midway stops at that
                    ' resident.
                    If Not ClearResidentsInGroup() Then Exit Sub
                    For Each row As DataGridViewRow In gridResidents.ChosenRows
                        If Not AddResidentInGroup(CInt(row.Cells("RESIDENT_ID").Value)) Then
                            Exit Sub
                        End If
                    Next
                End If
                MDI.EditDocument(MDI.MDIForm.Groups)
                Message.Information("Изменения внесены в базу данных.", Me.Text)
            End If
        End If
    End Sub

    Private Function InsertGroup(ByVal groupName As String, ByVal groupDescription As String, _
                                 ByVal groupPublic As Integer, ByVal groupCanControl As Integer, _
                                 ByVal groupCanChangeResidents As Integer) As Boolean

        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.RESIDENTS_GROUP_INSERT", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@UID", Current.User.UID)
        cmd.Parameters.AddWithValue("@GROUP_NAME", groupName)
        cmd.Parameters.AddWithValue("@GROUP_DESCRIPTION", BCCAS.Convert.SQL.StringFromString(groupDescription))
        cmd.Parameters.AddWithValue("@GROUP_PUBLIC", groupPublic)
        cmd.Parameters.AddWithValue("@GROUP_CONTROL", groupCanControl)
        cmd.Parameters.AddWithValue("@GROUP_RESIDENTS", groupCanChangeResidents)
        ' Declared as an output so the ID the procedure creates can be read back after execution.
        cmd.Parameters.Add("@GROUP_ID", SqlDbType.Int).Direction = ParameterDirection.Output

        Dim ei As Security.ExecuteInfo = Security.Sql.ExecuteCommand(cmd)
        If ei.Status = Security.ExecuteCommandStatus.Success Then
            ' The return code is read only when execution succeeded; the ConnectionFailed and
            ' other statuses are handled below.
            Select Case ei.ReturnValue
                Case 0 ' Успешное выполнение
                    _groupID = CInt(cmd.Parameters("@GROUP_ID").Value)
                    Return True

                Case 30 ' Попытка добавления группы с уже существующим наименованием
                    Message.Warning("Группа Клиентов Банка с таким наименованием уже существует.", Me.Text)

                Case 10, 20 'Ошибка выполнения sql-команды
                    Message.Error("Произошла ошибка при добавлении информации о группе Клиентов Банка в базу данных.", Me.Text)

                Case Else ' Неизвестный код возврата
                    Message.Error("Ошибка при добавлении информации о группе Клиентов Банка в базу данных. " & _
                                  "Необработанный код возврата: " & ei.ReturnValue & ".", Me.Text)
            End Select
        ElseIf ei.Status = Security.ExecuteCommandStatus.ConnectionFailed Then
            Message.Error("Не удалось соединиться с базой данных Валютного контроля.", ei.Error, Me.Text)
        Else
            Message.Error("Ошибка выполнения запроса на сервере.", ei.Error, Me.Text)
        End If

        Return False
    End Function

    ''' <summary>
    ''' Sends the edited fields to RESIDENTS_GROUP_UPDATE for _groupID and the current UID. Only
    ''' return code 0 gives True. Codes 30, 20 and 10 and unknown codes each show their own message.
    ''' </summary>
    Private Function SaveGroup(ByVal groupName As String, ByVal groupDescription As String, _
                               ByVal groupPublic As Integer, ByVal groupCanControl As Integer, _
                               ByVal groupCanChangeResidents As Integer) As Boolean

        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.RESIDENTS_GROUP_UPDATE", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@GROUP_ID", _groupID)
        cmd.Parameters.AddWithValue("@UID", Current.User.UID)
        cmd.Parameters.AddWithValue("@GROUP_NAME", groupName)
        cmd.Parameters.AddWithValue("@GROUP_DESCRIPTION", groupDescription)
        cmd.Parameters.AddWithValue("@GROUP_PUBLIC", groupPublic)
        cmd.Parameters.AddWithValue("@GROUP_CONTROL", groupCanControl)
        cmd.Parameters.AddWithValue("@GROUP_RESIDENTS", groupCanChangeResidents)

        Dim ei As Security.ExecuteInfo = Security.Sql.ExecuteCommand(cmd)
        If ei.Status = Security.ExecuteCommandStatus.Success Then
            Select Case ei.ReturnValue
                Case 0 ' Успешное выполнение
                    Return True

                Case 30 ' Попытка сохранения группы с уже существующим наименованием
                    Message.Warning("Группа Клиентов Банка с таким наименованием уже существует.", Me.Text)

                Case 20 ' Возвращает 20, если в процедуру с владельца было передано NULL
                    Message.Warning("Пользователю запрещена коррекция информации о данной группе Клиентов Банка.", Me.Text)

                Case 10 'Ошибка выполнения sql-команды
                    Message.Error("Произошла ошибка при обновлении информации о группе Клиентов Банка.", Me.Text)

                Case Else ' Неизвестный код возврата
                    Message.Error("Ошибка при обновлении информации о группе Клиентов Банка. " & _
                                  "Необработанный код возврата: " & ei.ReturnValue & ".", Me.Text)
            End Select
        ElseIf ei.Status = Security.ExecuteCommandStatus.ConnectionFailed Then
            Message.Error("Не удалось соединиться с базой данных Валютного контроля.", ei.Error, Me.Text)
        Else
            Message.Error("Ошибка выполнения запроса на сервере.", ei.Error, Me.Text)
        End If

        Return False
    End Function

    ''' <summary>
    ''' Removes every stored member of _groupID, passing the UID and NSet along. Save calls it just
    ''' before re-adding the chosen residents, so a False here leaves membership untouched.
    ''' </summary>
    Private Function ClearResidentsInGroup() As Boolean
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.RESIDENTS_GROUPS_CLEAR", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@GROUP_ID", _groupID)
        cmd.Parameters.AddWithValue("@UID", Current.User.UID)
        cmd.Parameters.AddWithValue("@NSET", Current.User.NSet)

        Dim ei As Security.ExecuteInfo = Security.Sql.ExecuteCommand(cmd)
        If ei.Status = Security.ExecuteCommandStatus.Success Then
            Select Case ei.ReturnValue
                Case 0 ' Успешное выполнение
                    Return True

                Case 20 ' Возвращает 20, если в процедуру с владельца было передано NULL
                    Message.Warning("Пользователю запрещена коррекция информации о данной группе Клиентов Банка.", Me.Text)

                Case 10 'Ошибка выполнения sql-команды
                    Message.Error("Произошла ошибка при удалении информации о входящих в группу Клиентах Банка.", Me.Text)

                Case Else ' Неизвестный код возврата
                    Message.Error("Ошибка при удалении информации о входящих в группу Клиентах Банка. " & _
                                  "Необработанный код возврата: " & ei.ReturnValue & ".", Me.Text)
            End Select
        ElseIf ei.Status = Security.ExecuteCommandStatus.ConnectionFailed Then
            Message.Error("Ошибка при удалении информации о входящих в группу Клиентах Банка. " & _
                          "Не удалось соединиться с базой данных Валютного контроля.", ei.Error, Me.Text)
        Else
            Message.Error("Ошибка при удалении информации о входящих в группу Клиентах Банка. " & _
                          "Ошибка выполнения запроса на сервере.", ei.Error, Me.Text)
        End If

        Return False
    End Function

    ''' <summary>
    ''' Adds one resident to _groupID. Any nonzero return code counts as failure, with one generic
    ''' message.
    ''' </summary>
    Private Function AddResidentInGroup(ByVal residentID As Integer) As Boolean
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.RESIDENTS_GROUPS_INSERT", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@GROUP_ID", _groupID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)

        Dim ei As Security.ExecuteInfo = Security.Sql.ExecuteCommand(cmd)
        If ei.Status = Security.ExecuteCommandStatus.ConnectionFailed Then
            Message.Error("Ошибка при включении пользователя в группу Клиентов Банка. " & _
                          "Не удалось соединиться с базой данных Валютного контроля.", ei.Error, Me.Text)
        ElseIf ei.Status <> Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при включении пользователя в группу Клиентов Банка. " & _
                          "Ошибка выполнения запроса на сервере.", ei.Error, Me.Text)
        Else
            If ei.ReturnValue = 0 Then
                Return True
            Else
                Message.Error("Произошла ошибка при включении пользователя в группу Клиентов Банка.", Me.Text)
            End If
        End If

        Return False
    End Function

    Private Function ChangeGroupOwner() As Boolean
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.RESIDENTS_GROUP_UPDATE", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@GROUP_ID", _groupID)
        cmd.Parameters.AddWithValue("@UID", Current.User.UID)
        cmd.Parameters.AddWithValue("@GROUP_NAME", "")
        cmd.Parameters.AddWithValue("@UID_CREATOR", Current.User.UID)

        Dim ei As Security.ExecuteInfo = Security.Sql.ExecuteCommand(cmd)
        If ei.Status = Security.ExecuteCommandStatus.ConnectionFailed Then
            Message.Error("Ошибка при изменении сведений о владельце группы Клиентов Банка. " & _
                          "Не удалось соединиться с базой данных Валютного контроля.", ei.Error, Me.Text)
        ElseIf ei.Status <> Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при изменении сведений о владельце группы Клиентов Банка. " & _
                          "Ошибка выполнения запроса на сервере.", ei.Error, Me.Text)
        Else
            Select Case ei.ReturnValue
                Case 0 ' Успешное выполнение
                    btnBecomeOwner.Visible = False
                    tbGROUP_NAME.Enabled = True
                    tbGROUP_DESCRIPTION.Enabled = True
                    cbGroupPublic.Enabled = True
                    cbCanControl.Enabled = True
                    cbCanChangeResidents.Enabled = True
                    txtChangeAccess.Visible = False
                    rbResidentsAll.Enabled = True
                    rbResidentsNotInGroup.Enabled = True
                    gridResidents.AllowUserToChooseRows = True
                    ' Save compares against this field, so after a takeover the membership rewrite
                    ' branch applies to this user.
                    _uidCreator = Current.User.UID
                    btnSave.Enabled = True
                    Return True

                Case 10 ' Ошибка выполнения sql-команды
                    Message.Error("Произошла ошибка при изменении сведений о владельце группы Клиентов Банка.", Me.Text)

                Case 20 ' Возвращает 20, если в процедуру с не владельца было передано не NULL в имя обновляемой группы
                    Message.Warning("Пользователю запрещена коррекция информации данной группы Клиентов Банка.", Me.Text)

                Case Else ' Неизвестный код возврата
                    Message.Error("Ошибка при изменении сведений о владельце группы Клиентов Банка. " & _
                                  "Необработанный код возврата: " & ei.ReturnValue & ".", Me.Text)
            End Select
        End If

        Return False
    End Function
#End Region

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Save()
    End Sub

    ''' <summary>
    ''' Asks for confirmation first. ChangeGroupOwner's Boolean is not used, since it shows its own
    ''' messages on failure.
    ''' </summary>
    Private Sub btnBecomeOwner_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBecomeOwner.Click
        If Message.Question("Пользователь, создавший данную группу, был удалён. " & _
                            "После того, как Вы станете владельцем группы, передать это право " & _
                            "другому Пользователю будет невозможно.", _
                            "Вы уверены, что хотите получить права владельца группы?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            ChangeGroupOwner()
        End If
    End Sub

    ''' <summary>
    ''' When row choosing is allowed, first copies the grid's chosen and unchosen state into
    ''' ListResidentsInGroup, adding IDs that are missing and removing unchosen ones. It then
    ''' filters the grid by the checked radio button.
    ''' </summary>
    Private Sub SetFilter()
        ' When choosing is disabled (a non-owner without the residents flag), the list keeps the
        ' members loaded by FillResidentsInGroup.
        If gridResidents.AllowUserToChooseRows Then
            For Each row As DataGridViewRow In gridResidents.Rows
                If gridResidents.IsChosenRow(row.Index) Then
                    If Not ListResidentsInGroup.Contains(CInt(row.Cells("RESIDENT_ID").Value)) Then
                        ListResidentsInGroup.Add(CInt(row.Cells("RESIDENT_ID").Value))
                    End If
                Else
                    If ListResidentsInGroup.Contains(CInt(row.Cells("RESIDENT_ID").Value)) Then
                        ListResidentsInGroup.Remove(CInt(row.Cells("RESIDENT_ID").Value))
                    End If
                End If
            Next
        End If

        If rbResidentsAll.Checked Then gridResidents.SetFilter("")
        If rbResidentsInGroup.Checked Then
            If ListResidentsInGroup.Count > 0 Then
                ' For example, members {3, 7} give "RESIDENT_ID IN (3,7)".
                gridResidents.SetFilter("RESIDENT_ID IN (" + String.Join(",", ListResidentsInGroup) + ")")
            Else
                ' Used in place of an empty IN list, "RESIDENT_ID IN ()", which would not be a
                ' valid expression.
                gridResidents.SetFilter("RESIDENT_ID = 0")
            End If
        End If
        If rbResidentsNotInGroup.Checked Then
            If ListResidentsInGroup.Count > 0 Then
                gridResidents.SetFilter("RESIDENT_ID NOT IN (" + String.Join(",", ListResidentsInGroup) + ")")
            Else
                ' With no members, "not in group" means every resident, so the filter is cleared.
                gridResidents.SetFilter("")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each of these three handlers runs on both checking and unchecking, so one switch calls
    ''' SetFilter twice; the second call finds the list already in step.
    ''' </summary>
    Private Sub rbAllResidents_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbResidentsAll.CheckedChanged
        SetFilter()
    End Sub

    Private Sub rbResidentsInGroup_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbResidentsInGroup.CheckedChanged
        SetFilter()
    End Sub

    Private Sub rbResidentsNotInGroup_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbResidentsNotInGroup.CheckedChanged
        SetFilter()
    End Sub

    ''' <summary>
    ''' Unsharing a group disables and clears both permission flags, so a private group is never
    ''' saved with them set. Sharing it only enables them again.
    ''' </summary>
    Private Sub chkGroupPublic_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbGroupPublic.CheckedChanged
        cbCanChangeResidents.Enabled = cbGroupPublic.Checked
        cbCanControl.Enabled = cbGroupPublic.Checked
        If Not cbGroupPublic.Checked Then
            cbCanChangeResidents.Checked = False
            cbCanControl.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order instead of being handled as a key press
    ''' in the name box.
    ''' </summary>
    Private Sub tbGROUP_NAME_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tbGROUP_NAME.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

End Class

' Edit form for a bank client's third party (name, country code, INN, note), opened either to
' insert a new record or to edit an existing one. The constructor checks its arguments and fills
' two country combos from one reference query; in edit mode it loads the record through Fill, then
' sets the caption and the Save button from the user's rights and the record's closed flag. Save
' runs Check, then the insert or update stored procedure, and maps its return code to a message.
' The two country combos stay in step through handlers that act only for the focused combo.
Imports BCCAS
Imports BCCAS.Security, System.Text.RegularExpressions
Public Class FrmEDIT_THIRD_PARTY
    ''' <summary>
    ''' Set to True only as the constructor's last step, so it stays False when the country list or
    ''' the record fails to load.
    ''' </summary>
    Public ReadOnly CanShow As Boolean = False
    Dim _userOperation As Action
    Dim _residentID As Integer
    Dim _thirdPartyID As Integer
    Public ReadOnly Property NewThirdPartyID() As Integer
        Get
            Return _thirdPartyID
        End Get
    End Property
    Public Sub New(ByVal userAction As Action, ByVal residentID As Integer, Optional ByVal thirdPartyID As Integer = 0)

        ' Этот вызов является обязательным для конструктора форм Windows.
        InitializeComponent()

        ' Добавьте все инициализирующие действия после вызова InitializeComponent().
        If Not (userAction = Action.Insert And residentID > 0 And thirdPartyID = 0 _
            Or userAction = Action.Edit And residentID > 0 And thirdPartyID > 0) Then
            Throw New ArgumentException( _
                String.Format("Недопустимое значение параметров конструктора " _
                              & "THIRD_PARTY (ACTION: {0}, RESIDENT_ID: {1}, THIRD_PARTY_ID = {2}).", _
                              userAction, residentID, thirdPartyID) _
                )
        End If
        _userOperation = userAction
        _residentID = residentID
        _thirdPartyID = thirdPartyID


        Dim selectOKSMTInfo As ExecuteQueryInfo = Sql.ExecuteQuery(Current.Sql.NewSqlCommand("dbo.OKSMT_SELECT", CommandType.StoredProcedure))
        If selectOKSMTInfo.Status = 0 Then
            ' The table and its copy get separate binding sources, so one combo sorts by code and
            ' the other by name, each with its own current position.
            Dim bs As New BindingSource(selectOKSMTInfo.DT, "") With {.Sort = "KOD ASC"}
            cmbKODS.DataSource = bs
            Dim bs_name As New BindingSource(selectOKSMTInfo.DT.Copy, "") With {.Sort = "NAMES ASC"}
            cmbKODS_Name.DataSource = bs_name
        Else
            Message.Error("Ошибка чтения справочника стран мира.", selectOKSMTInfo.Error, Text)
            Return
        End If

        ' Runs before Fill so that the loaded values are not cleared afterwards.
        ResetControls(Me)

        Dim prClose As Boolean = False
        If userAction = Action.Edit AndAlso Not Fill(prClose) Then
            Return
        End If

        ' The caption says adding for Insert. For Edit it says editing only when the record is
        ' open and the user has Edit rights; otherwise it says viewing, with a closed note when
        ' PR_CLOSE is set.
        Me.Text = If(_userOperation = Action.Insert, "Добавление Третьего лица", _
            If(Not prClose AndAlso MDI.IsAccess(MDI.MDIForm.ThirdParty, Security.User.Access.Edit), "Редактирование Третьего лица", _
            "Просмотр Третьего лица" & If(prClose, " (информация закрыта для редактирования)", "")))
        btnSave.Text = If(_userOperation = Action.Insert, "Добавить", "Сохранить")
        ' Saving is allowed when the user has Add rights for an insert, or Edit rights for an edit
        ' of an open record.
        btnSave.Enabled = _userOperation = Action.Insert AndAlso MDI.IsAccess(MDI.MDIForm.ThirdParty, User.Access.Add) _
                          Or _userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.ThirdParty, User.Access.Edit) AndAlso Not prClose

        SetLabelsBold(Me)
        AddHandlerKeyDown(Me)
        CanShow = True
    End Sub

    Private Sub FrmEDIT_THIRD_PARTY_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Me.Load
        tbNAME.Select()
        ' Puts the caret after any name loaded by Fill.
        tbNAME.Select(tbNAME.Text.Length, 1)

    End Sub

    Private Sub AddHandlerKeyDown(ByVal parent As Control)
        For Each c As Control In parent.Controls
            ' Buttons are skipped so Enter still presses them; child containers are walked
            ' recursively.
            If c.TabStop And Not TypeOf c Is Button Then
                AddHandler c.KeyDown, AddressOf Control_KeyDown
            End If
            If c.Controls.Count > 0 Then AddHandlerKeyDown(c)
        Next
    End Sub

    Public Sub Control_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Enter moves focus forward through the tab order, and Handled stops the control's default
        ' Enter handling. From the note field, focus wraps back to the name field.
        If Not TypeOf sender Is Button AndAlso e.KeyCode = Keys.Return Then
            e.Handled = True
            If sender.Equals(tbPRIM) Then
                tbNAME.Focus()
            Else
                Me.SelectNextControl(sender, True, True, True, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the record by bank, resident and third-party ID. It returns False on a query error or
    ''' when no row comes back, and reports that to the user. prClose comes back True when PR_CLOSE
    ''' is not null.
    ''' </summary>
    Private Function Fill(ByRef prClose As Boolean) As Boolean
        Dim cmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.THIRD_PARTY_SELECT_BY_ID", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", _residentID)
        cmd.Parameters.AddWithValue("@THIRD_PARTY_ID", _thirdPartyID)

        Dim selectThirdPartyInfo As ExecuteQueryInfo = Sql.ExecuteQuery(cmd)

        If selectThirdPartyInfo.Status <> 0 Then
            Message.Error("Ошибка чтения реквизитов Третьего лица.", selectThirdPartyInfo.Error, Text)
            Return False
        ElseIf selectThirdPartyInfo.DT.Rows.Count = 0 Then
            Message.Warning("Сведения о Третьем лице не обнаружены. Вероятно, сведения были удалены.", "Обновите информацию.", Text)
            Return False
        End If
        With selectThirdPartyInfo.DT.Rows(0)
            tbNAME.Text = .Item("NAME").ToString
            ' Both combos are matched on the KOD column. If the stored code is not in the list,
            ' FirstOrDefault gives Nothing and the combo is left without a selection.
            cmbKODS.SelectedItem = (From r As DataRowView In cmbKODS.Items _
                                      Where r("KOD") = .Item("KODS").ToString()).FirstOrDefault()
            cmbKODS_Name.SelectedItem = (From r As DataRowView In cmbKODS_Name.Items _
                                      Where r("KOD") = .Item("KODS").ToString()).FirstOrDefault()
            tbINN.Text = .Item("INN").ToString

            tbPRIM.Text = .Item("PRIM").ToString

            prClose = Not IsDBNull(.Item("PR_CLOSE"))
        End With

        Return True
    End Function

    ''' <summary>
    ''' Checks run in order and stop at the first failure, which focuses and selects the faulty
    ''' control. The name must not be blank, and a country row must be selected.
    ''' </summary>
    Private Function Check() As Boolean
        Dim ctrl As Control
        If String.IsNullOrWhiteSpace(tbNAME.Text) Then
            Message.Warning("Отсутствует наименование третьего лица.", Me.Text)
            ctrl = tbNAME
            SelectTextInControl(ctrl)
            tbNAME = ctrl
            Return False
        ElseIf cmbKODS.SelectedIndex = -1 Then
            Message.Warning("Укажите код страны третьего лица.", Me.Text)
            ctrl = cmbKODS
            SelectTextInControl(ctrl)
            cmbKODS = ctrl
            Return False
        End If

        Dim strINN As String = tbINN.Text.Trim
        ' An empty INN passes. Otherwise the trimmed text must be exactly 10 or 12 digits, so
        ' "12345" fails and "1234567890" passes.
        If strINN.Length > 0 _
            AndAlso Not Regex.IsMatch(strINN, "^[0-9]{10}$") _
            And Not Regex.IsMatch(strINN, "^[0-9]{12}$") Then
            Message.Warning("Некорректное значение ИНН третьего лица (должен быть 10 или 12 цифр).", "")
            ctrl = tbINN
            SelectTextInControl(ctrl)
            tbINN = ctrl
            Return False
        End If

        Return True
    End Function

    Private Sub Save()
        If Not Check() Then
            Return
        End If

        ' The insert and update procedures share every parameter except @THIRD_PARTY_ID, which is
        ' an output for insert and an input for update.
        Dim cmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand( _
                                            If(_userOperation = Action.Insert, "dbo.THIRD_PARTY_INSERT", "dbo.THIRD_PARTY_UPDATE"), _
                                            CommandType.StoredProcedure)


        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", _residentID)
        cmd.Parameters.AddWithValue("@NAME", tbNAME.Text.Trim)
        ' The combo's text, meaning the code shown, is sent rather than a bound value.
        cmd.Parameters.AddWithValue("@KODS", cmbKODS.Text)
        cmd.Parameters.AddWithValue("@INN", Convert.SQL.StringFromString(tbINN.Text))
        cmd.Parameters.AddWithValue("@PRIM", Convert.SQL.StringFromString(tbPRIM.Text))
        cmd.Parameters.AddWithValue("@UID", Current.User.UID)

        If _userOperation = Action.Insert Then
            cmd.Parameters.Add("@THIRD_PARTY_ID", SqlDbType.Int).Direction = ParameterDirection.Output
        Else
            cmd.Parameters.AddWithValue("@THIRD_PARTY_ID", _thirdPartyID)
        End If

        Dim addEditPayerInfo As ExecuteInfo = Sql.ExecuteCommand(cmd)
        ' A failed call (no connection or a server error) ends here, before any return code is
        ' read.
        If addEditPayerInfo.Status <> 0 Then
            If addEditPayerInfo.Status = Security.ExecuteCommandStatus.NoConnection Then
                Message.Error("Не удалось соединиться с базой данных Валютного контроля.", addEditPayerInfo.Error, Text)
            Else
                Message.Error("Ошибка выполнения запроса на сервере.", addEditPayerInfo.Error, Text)
            End If
            Return
        End If

        Select Case addEditPayerInfo.ReturnValue
            Case 0
                ' For an insert this reads the new ID from the output parameter; for an update it
                ' reads back the ID that was passed in.
                _thirdPartyID = cmd.Parameters("@THIRD_PARTY_ID").Value
                ' A new record is opened in its own MDI document and this form closes. An edit
                ' keeps the form open and refreshes the matching MDI document.
                If _userOperation = Action.Insert Then
                    ' В случае успешного добавления, открываем форму
                    MDI.AddDocument(MDI.MDIForm.ThirdParty, Nothing, Nothing, _residentID, Nothing, Nothing, Nothing, Nothing, _thirdPartyID, _
                                    Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                    Message.Information("Сведения о Третьем лице добавлены в базу данных.", Text)
                    Me.Close()
                Else
                    MDI.EditDocument(MDI.MDIForm.ThirdParty)
                    Message.Information("Изменения внесены в базу данных.", Text)
                End If
                Return
            ' Non-zero codes come from the procedure: 1 means the record is missing, 2 means it is
            ' closed, 30 means a duplicate of name, country and INN for this client, and 80 and 90
            ' mean a bad INN and an unknown country code. The form stays open so the user can
            ' correct the input.
            Case 1
                Message.Warning("Сведения о данном Третьем лице в системе не обнаружены. Вероятно, сведения были удалены.", "Обновите информацию.", Text)

            Case 2 ' Третье лицо закрыто
                Message.Warning("Информация Третьего лица закрыта для редактирования.", Text)

            Case 10
                Message.Warning(String.Format("Ошибка при {0} Третьего лица.", If(_userOperation = Action.Insert, "добавлении", "обновлении информации")), Text)

            Case 30
                Message.Warning("У данного Клиента Банка уже указаны сведения о Третьем лице с введёнными реквизитами (наименование, код страны, ИНН).", Text)

            Case 80 ' Некорректный формат ИНН.
                Message.Warning("Некорректный формат ИНН.", Text)

            Case 90 ' Код страны отсутствует в справочнике.
                Message.Warning("Код страны отсутствует в справочнике.", Text)
                SelectTextInControl(cmbKODS)

            Case 100
                Message.Warning("Ошибка при регистрации события.", Text)
            Case Else
                Message.Warning("Ошибка при выполнении операции. Необработанный код возврата: " & addEditPayerInfo.ReturnValue & ".", Text)

        End Select
    End Sub

    Private Sub cmbKODS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbKODS.TextChanged
        ' The focus test keeps the two country combos from updating each other in a loop. Only the
        ' combo the user is working in pushes its value to the other one.
        If cmbKODS.Focused Then
            cmbKODS_Name.SelectedItem = (From r As DataRowView In cmbKODS_Name.Items _
                          Where r("KOD") = cmbKODS.Text).FirstOrDefault()
        End If
    End Sub

    Private Sub cmbKODS_Validating(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbKODS.Validating
        ' Any non-empty text that is not exactly an item in the list is reported, and focus is
        ' sent back to the code combo.
        If cmbKODS.Text.Trim <> "" And cmbKODS.FindStringExact(cmbKODS.Text) = -1 Then
            Message.Error(String.Format("Код страны «{0}» отсутствует в справочнике.", cmbKODS.Text), Text)
            cmbKODS.Focus()
        End If
    End Sub

    Private Sub cmbKODS_Name_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS_Name.SelectedValueChanged
        If cmbKODS_Name.Focused Then
            ' The name combo's selected value is used to find the row with the same KOD in the
            ' code combo.
            cmbKODS.SelectedItem = (From r As DataRowView In cmbKODS.Items _
                          Where r("KOD") = cmbKODS_Name.SelectedValue).First()
        End If
    End Sub

    Private Sub tbINN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbINN.TextChanged
        FiltrInputNumber(sender)
    End Sub

#Region "Кнопки"
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Save()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Turning off auto-validation lets the form close without first running the code combo's
        ' Validating check.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        Me.Close()
    End Sub

#End Region

End Class

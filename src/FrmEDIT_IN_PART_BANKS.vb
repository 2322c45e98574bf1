' Dialog for adding or editing a foreign partner's bank record, tied to the resident and partner
' IDs given to the constructor. The constructor checks the mode and ID combination, loads the
' country list into two combos (code and name), and in edit mode fills the fields from the stored
' record. Fill also reports whether the record is closed. The window title and the Save button
' state come from the mode, the user's access rights and that closed flag. Save runs Check first,
' then calls the insert or update procedure and turns its return code into a message. The lookup
' buttons open FrmSWIFT to fill the name, code and country from a reference list.
Imports BCCAS
Imports BCCAS.Security
Imports BCCAS.Security.User
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Public Class FrmEDIT_IN_PART_BANKS
    ''' <summary>
    ''' Set to True only as the constructor's last step, so it stays False whenever the constructor
    ''' returns early after a failed read of the country list or the record.
    ''' </summary>
    Public ReadOnly CanShow As Boolean = False

    Private _userOperation As Action
    Private _residentID As Integer, _partnerID As Integer, _inPartBankID As Integer
    ''' <summary>
    ''' After a successful insert this holds the ID returned through the output parameter. In edit
    ''' mode it holds the ID passed to the constructor.
    ''' </summary>
    Public ReadOnly Property NewInPartBankID As Integer
        Get
            Return _inPartBankID
        End Get
    End Property

    Public Sub New(ByVal userAction As Action, ByVal residentID As Integer, ByVal partnerID As Integer, Optional ByVal inPartBankID As Integer = 0)
        ' Этот вызов является конструктором Windows Forms.
        InitializeComponent()

        ' And binds tighter than Or here, so the accepted cases are Insert with both parent IDs
        ' positive and inPartBankID = 0, or Edit with all three positive. For example, Insert with
        ' inPartBankID = 5 throws.
        If Not (userAction = Action.Insert And residentID > 0 And partnerID > 0 And inPartBankID = 0 Or userAction = Action.Edit And residentID > 0 And partnerID > 0 And inPartBankID > 0) Then
            Throw New ArgumentException(String.Format("Недопустимое значение параметров конструктора IN_PART_BANKS (ACTION: {0}, RESIDENT_ID: {1}, PARTNER_ID: {2}, IN_PART_BANK_ID = {3}).", userAction, residentID, partnerID, inPartBankID))
        Else
            _userOperation = userAction
            _residentID = residentID
            _partnerID = partnerID
            _inPartBankID = inPartBankID
        End If

        'Заполняем значениями списки стран мира
        Dim qi = Security.Sql.ExecuteQuery(Current.Sql.NewSqlCommand("dbo.OKSMT_SELECT", CommandType.StoredProcedure))
        ' On a failed read the form is left without data and CanShow stays False.
        If qi.Status = ExecuteCommandStatus.Success Then
            With cmbKODS
                .DataSource = New BindingSource(qi.DT, "") With {.Sort = "KOD ASC"}
            End With
            With cmbKODS_Name
                .DataSource = New BindingSource(qi.DT.Copy(), "") With {.Sort = "NAMES ASC"} 'Копируем, чтобы можно было вносить изменения в параметры фильтра DataView (см. ниже) без оказания влияния на связанный список cmbKODS.DataSource
            End With
        Else
            Message.Error("Ошибка чтения справочника стран мира.", qi.Error, Me.Text)
            Exit Sub
        End If

        ' Runs before Fill, so values loaded for editing are not cleared afterwards.
        ResetControls(Me) 'Сброс значений всех органичений на введенные данные

        ' Fill sets this through ByRef. In insert mode it stays False, so the title and button
        ' logic below treat the record as open.
        Dim prClose As Boolean = False
        If userAction = Action.Edit Then
            If Not Fill(prClose) Then
                Exit Sub
            End If
        End If

        ' Insert mode always gets the "add" title. In edit mode, the "edit" title needs both an
        ' open record and edit access. Otherwise it is view mode, with a suffix only when the
        ' record is closed.
        Me.Text = If(_userOperation = Action.Insert, "Добавление Банка Иностранного Контрагента", If(Not prClose AndAlso MDI.IsAccess(MDI.MDIForm.InPartBanks, Access.Edit), "Редактирование Банка Иностранного Контрагента", "Просмотр Банка Иностранного Контрагента" & If(prClose, " (информация закрыта для редактирования)", "")))
        btnSave.Text = If(_userOperation = Action.Insert, "Добавить", "Сохранить")

        ' Insert needs insert access. Edit needs edit access and an open record. For example, an
        ' edit-mode user with edit access on a closed record gets a disabled button.
        btnSave.Enabled = If(_userOperation = Action.Insert AndAlso MDI.IsAccess(MDI.MDIForm.InPartBanks, Access.Insert) Or _userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.InPartBanks, Access.Edit) AndAlso Not prClose, True, False)

        SetLabelsBold(Me)

        AddHandlerKeyDown(Me)

        CanShow = True 'Если до этого места доходим (без ErrorException), то разрешаем показ формы
    End Sub
    Private Sub FrmEDIT_IN_PART_BANKS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tbNAMEB.Select()
        ' Selecting from the end of the text puts the caret after the existing name instead of
        ' highlighting it.
        tbNAMEB.Select(tbNAMEB.Text.Length, 1)
    End Sub

    ''' <summary>
    ''' Walks the control tree recursively, so fields inside containers also get the Enter handler.
    ''' Buttons are skipped so Enter still presses them.
    ''' </summary>
    Private Sub AddHandlerKeyDown(ByVal parent As Control)
        For Each c As Control In parent.Controls
            If c.TabStop And Not TypeOf c Is Button Then AddHandler DirectCast(c, Control).KeyDown, AddressOf Control_KeyDown
            If c.Controls.Count > 0 Then AddHandlerKeyDown(c)
        Next
    End Sub
    Public Sub Control_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If TypeOf sender IsNot Button AndAlso e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' tbSWIFT is handled separately: Enter there returns focus to the name field instead
            ' of following the tab order.
            If sender.Equals(tbSWIFT) Then
                tbNAMEB.Focus()
            Else
                Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns False on a query error or when no row comes back. The constructor then exits,
    ''' leaving CanShow False.
    ''' </summary>
    Private Function Fill(ByRef prClose As Boolean) As Boolean
        Dim Raw As DataRow
        Dim q As SqlCommand = Current.Sql.NewSqlCommand("dbo.IN_PART_BANKS_SELECT_BY_ID", CommandType.StoredProcedure)
        q.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        q.Parameters.AddWithValue("@RESIDENT_ID", _residentID)
        q.Parameters.AddWithValue("@PARTNER_ID", _partnerID)
        q.Parameters.AddWithValue("@IN_PART_BANK_ID", _inPartBankID)

        Dim w = Security.Sql.ExecuteQuery(q)

        If w.Status <> ExecuteCommandStatus.Success Then
            Message.Error("Ошибка чтения реквизитов Банка Иностранного Контрагента.", w.Error, Me.Text)
            Return False
        ElseIf w.DT.Rows.Count = 0 Then
            Message.Warning("Сведения о Банке Иностранного Контрагента не обнаружены. Вероятно, сведения были удалены.", "Обновите информацию.", Me.Text)
            Return False
        Else
            Raw = w.DT.Rows(0)
            tbNAMEB.Text = Raw.Item("NAMEB").ToString
            ' Both combos are matched on the KOD column against the stored KODS. If no country
            ' matches, FirstOrDefault gives Nothing and the selection is cleared.
            cmbKODS.SelectedItem = cmbKODS.Items.Cast(Of DataRowView).FirstOrDefault(Function(r) r("KOD") = Raw("KODS").ToString)
            cmbKODS_Name.SelectedItem = cmbKODS_Name.Items.Cast(Of DataRowView).FirstOrDefault(Function(r) r("KOD") = Raw("KODS").ToString)
            tbBIK.Text = Raw.Item("BIK").ToString
            tbSWIFT.Text = Raw.Item("SWIFT").ToString
            ' HP and PR_CLOSE count as set whenever they are non-null. This mirrors Save, which
            ' writes either DBNull or the "НР" string for HP.
            cbHP.Checked = Not IsDBNull(Raw.Item("HP"))
            prClose = Not IsDBNull(Raw.Item("PR_CLOSE"))
            Return True
        End If
    End Function

    Private Function Check() As Boolean
        If String.IsNullOrWhiteSpace(tbNAMEB.Text) Then
            Message.Warning("Отсутствует наименование банка.", Me.Text)
            SelectTextInControl(tbNAMEB)
            Return False
        End If

        If cmbKODS.SelectedIndex = -1 Then 'Пустая строка или значение, которого нет в списке кодов
            Message.Warning("Укажите код страны банка.", Me.Text)
            SelectTextInControl(cmbKODS)
            Return False
        End If

        Dim Bik As String
        Dim Swift As String

        ' The country code 643 selects the branch where BIK is required and the НР flag is
        ' forbidden. Every other code takes the else branch, where BIK must be empty.
        If cmbKODS.Text = "643" Then
            Bik = tbBIK.Text.Trim
            If Bik = "" Then
                Message.Warning("Укажите БИК для уполномоченного банка.", "")
                SelectTextInControl(tbBIK)
                Return False
            ElseIf Not Regex.IsMatch(Bik, "^[0-9]{9}$") Then
                Message.Warning("Некорректное значение БИК банка (должен быть 9 цифр).", "")
                SelectTextInControl(tbBIK)
                Return False
            End If

            Swift = tbSWIFT.Text.Trim
            If Swift <> "" Then
                ' Six letters, then two letters or digits, then an optional three more. "ABCDEF12"
                ' and "ABCDEF12XYZ" pass, while ten characters or lowercase letters fail.
                If Not Regex.IsMatch(Swift, "^[A-Z]{6}[0-9A-Z]{2}([0-9A-Z]{3})?$") Then
                    Message.Warning("Некорректное значение кода СВИФТ (должен быть 8 или 11 символов).", "")
                    SelectTextInControl(tbSWIFT)
                    Return False
                End If
            End If

            'Завершение проверки для резидент-уполномоченных банков
            If cbHP.Checked Then
                Message.Warning("Код НР указывается только для банков-нерезидентов.", "")
                cbHP.Select()
                Return False
            End If

        Else
            If tbBIK.Text.Trim <> "" Then
                Message.Warning("Код БИК указывается только для уполномоченных банков (банки-резиденты).", "")
                SelectTextInControl(tbBIK)
                Return False
            End If

            Swift = tbSWIFT.Text.Trim
            If Swift <> "" Then
                If Not Regex.IsMatch(Swift, "^[A-Z]{6}[0-9A-Z]{2}([0-9A-Z]{3})?$") Then
                    Message.Warning("Некорректное значение кода СВИФТ (должен быть 8 или 11 символов).", "")
                    SelectTextInControl(tbSWIFT)
                    Return False
                End If
            End If

            'Завершение проверки для банков-нерезидентов
            If Swift = "" And Not cbHP.Checked Then
                Message.Warning("Для банка-нерезидента необходимо указать код по справочнику СВИФТ (для банков - участников системы СВИФТ) или код НР (для других банков).", "")
                SelectTextInControl(tbSWIFT)
                Return False
            ElseIf Swift <> "" And cbHP.Checked Then
                Message.Warning("Код НР указывается только для банков-нерезидентов, которые не являются участниками системы СВИФТ.", "")
                cbHP.Select()
                Return False
            End If
        End If

        Return True

    End Function
    Private Sub Save()
        If Not Check() Then
            Exit Sub
        End If

        ' Insert and update share one parameter set. The only difference is how @IN_PART_BANK_ID
        ' is passed below.
        Dim q As SqlCommand = Current.Sql.NewSqlCommand(If(_userOperation = Action.Insert, "IN_PART_BANKS_INSERT", "IN_PART_BANKS_UPDATE"), CommandType.StoredProcedure)
        q.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        q.Parameters.AddWithValue("@RESIDENT_ID", _residentID)
        q.Parameters.AddWithValue("@PARTNER_ID", _partnerID)
        q.Parameters.AddWithValue("@NAMEB", tbNAMEB.Text.Trim)
        q.Parameters.AddWithValue("@KODS", cmbKODS.Text)
        q.Parameters.AddWithValue("@BIK", Convert.SQL.StringFromString(tbBIK.Text))
        q.Parameters.AddWithValue("@SWIFT", Convert.SQL.StringFromString(tbSWIFT.Text))
        q.Parameters.AddWithValue("@HP", If(cbHP.Checked = False, DBNull.Value, "НР"))
        q.Parameters.AddWithValue("@UID", Current.User.UID)

        If _userOperation = Action.Insert Then
            q.Parameters.Add("@IN_PART_BANK_ID", SqlDbType.Int).Direction = ParameterDirection.Output
        Else
            q.Parameters.AddWithValue("@IN_PART_BANK_ID", _inPartBankID)
        End If

        Dim w = Security.Sql.ExecuteCommand(q)
        If w.Status <> ExecuteCommandStatus.Success Then
            If w.Status = ExecuteCommandStatus.ConnectionFailure Then
                Message.Error("Не удалось соединиться с базой данных Валютного контроля.", w.Error, Me.Text)
            Else
                Message.Error("Ошибка выполнения запроса на сервере.", w.[Error], Me.Text)
            End If
        Else
            ' A nonzero return code leaves the form open with the user's input intact, so the user
            ' can correct it and save again.
            Select Case w.ReturnValue
                Case 0 'Код успешного выполнения
                    _inPartBankID = CType(q.Parameters("@IN_PART_BANK_ID").Value, Integer)

                    If _userOperation = Action.Insert Then 'Добавление выполненно успешно. Выводим сообщение
                        ' Only a successful insert registers the new record with the MDI and
                        ' closes the dialog. A successful update refreshes the MDI list and keeps
                        ' the dialog open.
                        MDI.AddDocument(MDI.MDIForm.InPartBanks, , , _residentID, , , _partnerID, _inPartBankID)
                        Message.Information("Сведения о Банке добавлены в базу данных.", Me.Text)
                        Me.Close()
                    Else 'Обновление информации выполнено успешно. Выводим сообщение
                        MDI.EditDocument(MDI.MDIForm.InPartBanks)
                        Message.Information("Изменения внесены в базу данных.", Me.Text)
                    End If

                Case 10 'Ошибка при добавлении/обновлении записи
                    Message.Error(String.Format("Ошибка при {0} Банка Иностранного Контрагента.", If(_userOperation = Action.Insert, "добавлении", "обновлении информации")), Me.Text)

                Case 15 'Запись для изменения в БД не найдена
                    Message.Error("Сведения о данном Банке Иностранного Контрагента в системе не обнаружены. Вероятно, сведения были удалены.", "Обновите информацию.", Me.Text)

                Case 20 'Ошибка при вычислении идентификатора добавляемой записи
                    Message.Error("Ошибка при вычислении идентификатора Банка Иностранного Контрагента.", Me.Text)

                Case 50
                    Message.Warning("У данного Иностранного Контрагента уже указаны сведения о Банке с введёнными реквизитами.", Me.Text)

                Case 60
                    Message.Warning("Информация Банка Иностранного Контрагента закрыта для редактирования.", Me.Text)

                Case 90
                    Message.Error("Код страны отсутствует в справочнике.", Me.Text)
                    SelectTextInControl(cmbKODS)

                Case 100
                    Message.Error("Ошибка при регистрации события.", Me.Text)

                Case Else
                    Message.Error("Ошибка при выполнении операции. Необработанный код возврата: " & w.ReturnValue & ".", Me.Text)
            End Select
        End If

    End Sub


    '---
    Private Sub cmbKODS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS.TextChanged
        ' The Focused check limits syncing to the user's own typing. When the other combo or a
        ' lookup sets this one in code, this handler does not push the change back, which keeps
        ' the two handlers from triggering each other.
        If cmbKODS.Focused Then
            ' If the typed code matches no row, the name combo's selection is cleared.
            cmbKODS_Name.SelectedItem = cmbKODS_Name.Items.Cast(Of DataRowView).FirstOrDefault(Function(r) r("KOD") = cmbKODS.Text)
        End If
    End Sub
    Private Sub cmbKODS_Validating(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS.Validating
        ' Only non-empty text that is missing from the list is reported. An empty code is left for
        ' Check to catch at save time. The handler moves focus back to the combo but does not
        ' cancel the event.
        If cmbKODS.Text.Trim <> "" And cmbKODS.FindStringExact(cmbKODS.Text) = -1 Then
            Message.Error(String.Format("Код страны «{0}» отсутствует в справочнике.", cmbKODS.Text), Me.Text)
            cmbKODS.Focus()
        End If
    End Sub
    Private Sub cmbKODS_Name_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS_Name.SelectedValueChanged
        ' The reverse of the code-to-name sync, with the same focus guard.
        If cmbKODS_Name.Focused Then
            cmbKODS.SelectedItem = cmbKODS.Items.Cast(Of DataRowView).First(Function(r) r("KOD") = cmbKODS_Name.SelectedValue)
        End If
    End Sub
    '---

    'Обработка нажатий цельных кнопок на форме
    '---
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Save()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Validation is turned off first, so closing with an unknown country code does not trigger
        ' the Validating message.
        Me.AutoValidate = AutoValidate.Disable
        Me.Close()
    End Sub
    Private Sub btnFindBIK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFindBIK.Click
        ' Opens the BIK reference pre-filtered by the current BIK. SelectedRaw stays Nothing if
        ' the user picks nothing, which leaves the fields unchanged.
        Using f As New FrmSWIFT(FrmSWIFT.ReferenceType.BIK, Me.tbBIK.Text) 'Инициализация новой формы отображения справочника кодов БИК в режиме выбора
            f.ShowDialog()

            If f.SelectedRaw IsNot Nothing Then 'Запись новых значений в соответствующие текстовые поля
                tbNAMEB.Text = f.SelectedRaw.Cells("BIK_NAMEB").Value
                tbBIK.Text = f.SelectedRaw.Cells("BIK_KOD").Value
                ' Both combos are set explicitly because the button holds focus, so the
                ' focus-guarded sync handlers will not copy one combo's value to the other.
                cmbKODS.Text = "643"
                cmbKODS_Name.SelectedValue = "643"
            End If
        End Using

    End Sub
    Private Sub tbnFindSWIFT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbnFindSWIFT.Click
        ' Same flow as the BIK lookup, but the country comes from the SWIFT record instead of the
        ' fixed 643.
        Using f As New FrmSWIFT(FrmSWIFT.ReferenceType.SWIFT, Me.tbSWIFT.Text) 'Инициализация новой формы отображения справочника кодов SWIFT в режиме выбора
            f.ShowDialog()

            If f.SelectedRaw IsNot Nothing Then 'Запись новых значений в соответствующие текстовые поля
                tbNAMEB.Text = f.SelectedRaw.Cells("SWIFT_NAMEB").Value
                tbSWIFT.Text = f.SelectedRaw.Cells("SWIFT_KOD").Value
                cmbKODS.Text = f.SelectedRaw.Cells("SWIFT_KODS").Value
                cmbKODS_Name.SelectedValue = f.SelectedRaw.Cells("SWIFT_KODS").Value
            End If
        End Using

    End Sub
    '---
End Class

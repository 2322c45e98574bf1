''' <summary>
''' Dialog that adds a third-party entry to, or edits one in, a grid the caller passes in; the grid
''' itself is the store, since Save writes to it with AddRow or EditRow rather than to the database.
''' The constructor loads the country list into two combos, one sorted by code and one by name, and
''' loads the directory of third parties for the resident into cmbThirdParty. It then sets up the
''' Insert or Edit mode and, for Edit, copies the grid's current row into the fields. Choosing a
''' third party copies its name, INN and country from the directory row. The two country combos
''' mirror each other only when the user changes the focused one. Save runs Check, builds a
''' column-to-value dictionary, writes it to the grid and closes the form.
''' </summary>
Public Class FrmUK_ThirdParty
    Private ReadOnly _grid As BCCAS.Data.GridView    'Таблица, в которую заносится структура обрабатываемого раздела документа
    Private ReadOnly _userOperation As Action    'Пользовательская операция
    Private ReadOnly _residentID As Integer

    Sub New(action As Action, ByRef gridThirdParty As BCCAS.Data.GridView, residentID As Integer)
        InitializeComponent()      'Инициализация формы

        'Чтение кодов стран мира
        Dim q = BCCAS.Security.Sql.ExecuteQuery(BCCAS.Current.Sql.NewSqlCommand("dbo.OKSMT_SELECT", CommandType.StoredProcedure))
        If q.Status = BCCAS.Security.ExecuteCommandStatus.OK Then
            Dim bs1 As BindingSource = New BindingSource(q.DT, "") With {.Sort = "KOD ASC"}
            cmbKODS.DataSource = bs1
            ' Copy gives the name-sorted list its own table, so its sort and current position stay
            ' independent of the code-sorted list.
            Dim bs2 As BindingSource = New BindingSource(q.DT.Copy, "") With {.Sort = "NAMES ASC"}
            cmbKODS_Name.DataSource = bs2
        Else
            BCCAS.Message.Error("Ошибка чтения справочника стран мира.", q.Error, Me.Text)
            Exit Sub
        End If

        'определение некоторых событий клавиатурного ввода (изменение) для полей грида, отвечающих за ввод
        Dim Parent As Control = Me
        I138_XML.SetLeaveEventOnTextBoxControls(Parent)

        _grid = gridThirdParty
        _userOperation = action
        ' Must be assigned before FillThirdParty runs, because that query is filtered by it.
        _residentID = residentID

        'Заполнение информации о третьих лицах
        FillThirdParty()

        ResetControls(Me)

        Select Case action
            Case Action.Insert
                Me.Text = "Добавление сведений о Третьем лице"
                btnSave.Text = "Добавить"
                ' The details group stays disabled in Insert mode until a third party is chosen;
                ' cmbThirdParty_SelectedValueChanged enables it.
                gbVBK.Enabled = False
                btnFill.Visible = False
            Case Action.Edit
                Me.Text = "Коррекция сведений о Третьем лице"
                btnSave.Text = "Сохранить"
                ' In Edit mode the entry keeps its third party, and btnAdd is disabled
                ' (btnAdd_Click also ignores non-Insert modes).
                cmbThirdParty.Enabled = False
                btnFill.Visible = True
                btnAdd.Enabled = False

                Dim r = _grid.CurrentRow

                ' Setting SelectedValue raises SelectedValueChanged, which calls
                ' RefreshThirdPartyData and overwrites the fields with directory values; the lines
                ' below then restore the values saved in the grid, so this order must stay.
                cmbThirdParty.SelectedValue = r.Cells("THIRD_PARTY_ID").Value
                tbNAME.Text = r.Cells("NAME_9").Value.ToString
                tbINN.Text = r.Cells("INN").Value.ToString
                tbPRIM.Text = r.Cells("PRIM_9").Value.ToString
                ' Looks up the country row whose KOD equals the saved code; if none matches,
                ' FirstOrDefault yields Nothing and no item is selected.
                cmbKODS.SelectedItem = cmbKODS.Items.Cast(Of DataRowView).FirstOrDefault(Function(r2) r2("KOD") = r.Cells("KODS_9").Value)
                cmbKODS_Name.SelectedItem = cmbKODS_Name.Items.Cast(Of DataRowView).FirstOrDefault(Function(r2) r2("KOD") = r.Cells("KODS_9").Value)
        End Select

        Common.SetLabelsBold(Me)

        'Устанавливаем обработчик событий
        AddHandlerKeyDown(Me)
    End Sub

    'Делаем добавление обработчика события keydown
    'Добавление обработчика события для всех контролов на форме
    Private Sub AddHandlerKeyDown(parent As Control)
        ' Recurses into containers such as group boxes, so controls nested at any depth get the
        ' handler.
        For Each c As Control In parent.Controls
            'вешаем обработчик события только для вкладок, на которые можно будет переключится. Исключаем кнопки
            If c.TabStop And Not (TypeOf c Is Button) Then
                AddHandler c.KeyDown, AddressOf Control_KeyDown
            End If

            If c.Controls.Count > 0 Then
                'вызываем сами себя для обхода всех дочерних контролов
                AddHandlerKeyDown(c)
            End If
        Next
    End Sub

    'Обработка события keydown для переключения по tab и ввода в ячейке через Enter
    Public Sub Control_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        'в ячейках гидра специально не включаем обычный tab, так как работаем только на форме
        If Not (TypeOf sender Is Button) Then
            If e.KeyCode = Keys.Enter Then
                ' Marks Enter as handled so its default processing is skipped; Enter instead moves
                ' focus forward in tab order, wrapping at the end.
                e.Handled = True
                If sender.Equals(Me.tbPRIM) Then
                    ' After the last input field, focus jumps back to the name rather than moving
                    ' on to the buttons.
                    Me.tbNAME.Focus()
                Else
                    Me.SelectNextControl(sender, True, True, True, True)
                End If
            End If
        End If
    End Sub

    'Открытие формы
    Private Sub FrmUK_ThirdParty_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tbNAME.Select()
        ' Puts the caret after the last character instead of leaving the whole name selected.
        tbNAME.Select(tbNAME.Text.Length, 1)
    End Sub

    'Проверка правильности и полноты заполнения информации о третьем лице
    Private Function Check() As Boolean
        Dim ctrl As Control = Nothing

        ' Each failed rule records the control at fault in ctrl and throws; the Catch shows the
        ' message, selects that control and returns False, so rules are checked in order and only
        ' the first failure is reported.
        Try
            If cmbThirdParty.SelectedItem Is Nothing Then
                ctrl = cmbThirdParty
                Throw New Exception("Не выбрано третье лицо.")
            End If

            If _userOperation = Action.Insert Then
                'Проверка наличия третьего лица в списке
                Dim thirdPartyID As Integer = CInt(cmbThirdParty.SelectedValue)
                ' Only on Insert: the same directory third party may not appear twice in the grid.
                If _grid.Rows.Cast(Of DataGridViewRow).Any(Function(r) r.Cells("THIRD_PARTY_ID").Value = thirdPartyID) Then
                    ctrl = cmbThirdParty
                    Throw New Exception("Информация о третьем лице уже существует в ВБК.")
                End If
            End If

            'Проверка наличия наименования
            If tbNAME.Text.Trim.Length = 0 Then
                ctrl = tbNAME
                Throw New Exception("Отсутствует наименование третьего лица.")
            End If

            'Проверка значения ИНН 
            If tbINN.Text.Trim.Length > 0 _
                AndAlso (tbINN.Text.Trim.Length <> 10 And tbINN.Text.Trim.Length <> 12) Then
                ' INN is optional; when present, its trimmed length must be 10 or 12 (for example,
                ' 11 characters is rejected).
                ctrl = tbINN
                Throw New Exception("Некорректное значение ИНН третьего лица (должен быть 10 или 12 цифр).")
            End If

            'Проверка наличия кода страны
            If cmbKODS.Text.Trim.Length = 0 Then
                ctrl = cmbKODS
                Throw New Exception("Укажите код страны третьего лица.")
            End If

            'Код страны должен присутствовать в справочнике (сообщение уже выдано при проверке поля)
            If cmbKODS.FindStringExact(cmbKODS.Text.Trim) = -1 Then
                ctrl = cmbKODS
                ' An empty message makes the Catch skip the warning, because cmbKODS_Validating
                ' has already reported the unknown code.
                Throw New Exception(String.Empty)
            End If

            'Проверка сведений для ВБК по уникальности всех реквизитов (наименование + ИНН+ кода страны)
            If _grid.Rows.Cast(Of DataGridViewRow).Any(Function(r) (_userOperation = Action.Insert Or (_userOperation = Action.Edit And r.Cells("ID").Value <> _grid.CurrentRow.Cells("ID").Value)) _
                AndAlso r.Cells("NAME_9").Value = tbNAME.Text.Trim _
                AndAlso Convert.ToString(r.Cells("INN").Value) = tbINN.Text.Trim _
                AndAlso r.Cells("KODS_9").Value = cmbKODS.Text.Trim) Then
                ' Reached when another row has the same trimmed name, INN and country code;
                ' Convert.ToString turns a DBNull INN into an empty string, so a null INN matches
                ' an empty field. In Edit mode the row with the current row's ID is skipped, so
                ' saving unchanged values does not collide with itself.
                ctrl = tbNAME
                Throw New Exception("Информация о третьем лице с данными реквизитами (наименование, ИНН, код страны) уже существует в ВБК.")
            End If
        Catch ex As Exception
            If Not String.IsNullOrEmpty(ex.Message) Then BCCAS.Message.Warning(ex.Message, Me.Text)
            SelectTextInControl(ctrl)
            Return False
        End Try

        Return True
    End Function

    'Сохранение информации о третьем лице
    Private Sub Save()
        If Not Check() Then
            Exit Sub
        End If

        ' Blank INN and note are stored as DBNull rather than empty strings.
        Dim dic As New Dictionary(Of String, Object) From {
            {"NAME_9", tbNAME.Text.Trim},
            {"INN", If(String.IsNullOrWhiteSpace(tbINN.Text), DBNull.Value, tbINN.Text.Trim)},
            {"KODS_9", cmbKODS.Text.Trim},
            {"PRIM_9", If(String.IsNullOrWhiteSpace(tbPRIM.Text), DBNull.Value, tbPRIM.Text.Trim)},
            {"THIRD_PARTY_ID", cmbThirdParty.SelectedValue}
        }

        With dic
            If _userOperation = Action.Insert Then
                'Запись информации в таблицу
                Dim nextID As Integer = 1
                If _grid.RowCount > 0 Then
                    ' The new ID is the grid's highest ID plus one; for example, IDs 1, 2 and 5
                    ' give 6, and an empty grid gives 1.
                    nextID = _grid.Rows.Cast(Of DataGridViewRow).Max(Function(r) r.Cells("ID").Value) + 1
                End If

                .Add("ID", nextID)
                ' New rows start without a PS_THIRD_PARTY_ID.
                .Add("PS_THIRD_PARTY_ID", DBNull.Value)

                _grid.AddRow(dic)
            Else
                ' The dictionary for an edit carries neither ID nor PS_THIRD_PARTY_ID.
                _grid.EditRow(_grid.CurrentRow.Index, dic)
            End If

            ' The form closes only after Check has passed and the grid has been written.
            Me.Close()
        End With
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Save()
    End Sub

    'Чтение информации о третьем лице для определенного резидента из таблицы THIRD_PARTY
    Private Sub FillThirdParty()
        Dim q As BCCAS.Security.ExecuteQueryInfo
        Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.THIRD_PARTY_SELECT", CommandType.StoredProcedure)
        With cmd.Parameters
            ' The directory is limited to the current bank and the resident given to the
            ' constructor.
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _residentID)
        End With

        q = BCCAS.Security.Sql.ExecuteQuery(cmd)

        If q.Status = BCCAS.Security.ExecuteCommandStatus.OK Then
            ' Rebinding replaces the whole list; btnAdd_Click calls this again after a new entry
            ' is created.
            cmbThirdParty.DataSource = q.DT
        Else
            BCCAS.Message.Error("Ошибка чтения информации из таблицы THIRD_PARTY.", q.Error, Me.Text)
        End If
    End Sub

    'Обновление информации о третьем лице на основании выбранного из стравочника
    Private Sub RefreshThirdPartyData()
        ' A missing selection gives Nothing, which becomes -1 here, so the fields are left
        ' untouched.
        If If(cmbThirdParty.SelectedValue, -1) = -1 Then Exit Sub
        tbNAME.Text = cmbThirdParty.Text

        Dim ms = CType(cmbThirdParty.SelectedItem, DataRowView)
        ' The directory's KODS value is matched against KOD in the country list; if nothing
        ' matches, both country combos get no selection.
        Dim kods = ms("KODS").ToString()
        cmbKODS.SelectedItem = cmbKODS.Items.Cast(Of DataRowView).FirstOrDefault(Function(r) r("KOD") = kods)
        cmbKODS_Name.SelectedItem = cmbKODS_Name.Items.Cast(Of DataRowView).FirstOrDefault(Function(r) r("KOD") = kods)
        tbINN.Text = CType(cmbThirdParty.SelectedItem, DataRowView)("INN").ToString
    End Sub

    'При изменении выбора третьего лица
    Private Sub cmbThirdParty_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbThirdParty.SelectedValueChanged
        gbVBK.Enabled = True

        RefreshThirdPartyData()
    End Sub

    'Добавление третьего лица в справочник
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        If _userOperation <> Action.Insert Then Exit Sub

        Using frm As New FrmEDIT_THIRD_PARTY(Action.Insert, _residentID, 0)
            frm.ShowDialog()

            ' A positive NewThirdPartyID means an entry was created; the list is reloaded and the
            ' new entry selected, which refills the fields through SelectedValueChanged.
            If frm.NewThirdPartyID > 0 Then
                FillThirdParty()
                cmbThirdParty.SelectedValue = frm.NewThirdPartyID
            End If
        End Using
    End Sub

    Private Sub btnFill_Click(sender As Object, e As EventArgs) Handles btnFill.Click
        ' Asks before overwriting the entered values with directory data.
        If BCCAS.Message.Question("Заполнить информацию третьего лица в сведениях для ВБК из справочника системы?", "", True) = DialogResult.Yes Then
            RefreshThirdPartyData()
        End If
    End Sub

    Private Sub cmbKODS_TextChanged(sender As Object, e As EventArgs) Handles cmbKODS.TextChanged
        ' Syncs only while the user types in this combo, so programmatic changes made from the
        ' name combo do not echo back.
        If Not cmbKODS.Focused Then Exit Sub
        cmbKODS_Name.SelectedItem = cmbKODS_Name.Items.Cast(Of DataRowView).FirstOrDefault(Function(r) r("KOD") = cmbKODS.Text)
    End Sub

    'При потери фокуса с cmbKODS, если введенного значения нет в справочнике выдаем сообщение об ошибке
    Private Sub cmbKODS_Validating(sender As Object, e As EventArgs) Handles cmbKODS.Validating
        ' An empty code passes here; Check enforces that a code is required.
        If cmbKODS.Text.Trim <> "" And cmbKODS.FindStringExact(cmbKODS.Text) = -1 Then
            BCCAS.Message.Error($"Код страны «{cmbKODS.Text}» отсутствует в справочнике.", Me.Text)
            cmbKODS.Focus()
        End If
    End Sub

    Private Sub cmbKODS_Name_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbKODS_Name.SelectedValueChanged
        ' Mirrors only a user choice in the name combo, for the same reason as the Focused guard
        ' in cmbKODS_TextChanged.
        If Not cmbKODS_Name.Focused Then Exit Sub
        cmbKODS.SelectedItem = cmbKODS.Items.Cast(Of DataRowView).First(Function(r) r("KOD") = cmbKODS_Name.SelectedValue)
    End Sub

    Private Sub tbINN_TextChanged(sender As Object, e As EventArgs) Handles tbINN.TextChanged
        Common.FiltrInputNumber(sender)
    End Sub

    'Кнопка <Отмена>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Turning off auto-validation keeps cmbKODS_Validating from showing its error and
        ' refocusing the combo while the form is being cancelled.
        Me.AutoValidate = AutoValidate.Disable
        Close()
    End Sub
End Class

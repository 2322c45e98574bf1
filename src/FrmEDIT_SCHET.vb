' Lets a user add an account for a bank client, or open an existing one to edit or view, and
' writes it back through stored procedures. The constructor loads the currency and account-type
' directories into combo boxes. In edit mode it fills the fields from the stored row, then sets
' the title and the Save button from access rights and the closed flag. Enter moves focus between
' fields, and the currency code and currency name combos keep each other in step. Save checks
' input, runs the insert or update procedure and maps its return code to a message; after an
' insert the new ID is readable through NewSchetID.
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Convert
Imports BCCAS.Current
Imports BCCAS.Message
Imports BCCAS.Security
Imports ELSANOR.Common
Imports ELSANOR.MDI

Public Class FrmEDIT_SCHET

    ''' <summary>
    ''' The constructor returns early on a directory or load failure and leaves this False, so it
    ''' tells the caller whether the form is ready to show.
    ''' </summary>
    Public ReadOnly CanShow As Boolean = False
    Private _userOperation As Action 'Проводимая операция: Добавление / Редактирование
    Private _residentID As Integer 'ID Клиента Банка, счёт которого добавляется / редактируется
    ''' <summary>
    ''' Holds 0 in insert mode until a successful save, then the ID written back by the insert
    ''' procedure.
    ''' </summary>
    Private _schetID As Integer

    Public ReadOnly Property NewSchetID As Integer
        Get
            Return _schetID
        End Get
    End Property

    'Конструктор
    Public Sub New(ByVal userAction As Action,
                   ByVal residentID As Integer,
                   Optional ByVal schetID As Integer = Nothing)

        'Initialize_Form
        InitializeComponent()

        'Проверка корректности входных значений
        If (userAction = Action.Insert And schetID <> Nothing) Or (userAction = Action.Edit And schetID = Nothing) Then
            ' The optional schetID defaults to Nothing, which is 0 for Integer, so insert mode
            ' needs 0 and edit mode needs a non-zero ID; for example Action.Edit with schetID 0
            ' throws here.
            Throw New ArgumentException("Недопустимое значение параметра конструктора.", "schetID")
        End If

        'Declaration
        _userOperation = userAction
        _residentID = residentID
        _schetID = schetID

        'First_Loading
        Dim result As ExecuteQueryInfo

        '   Справочник "Валюты"
        result = BCCAS.Security.Sql.ExecuteQuery(BCCAS.Current.Sql.NewSqlCommand("dbo.VALW_SELECT", CommandType.StoredProcedure))
        If result.Status = ExecuteCommandStatus.SUCCESS Then
            ' Each combo gets its own BindingSource, the name combo over a copy of the table,
            ' because two sources on one DataTable share its default view and the second Sort
            ' would reorder the code list too.
            Dim _source1 = New BindingSource(result.DT, "")
            _source1.Sort = "KOD ASC"
            cmbKODV.DataSource = _source1

            Dim _source2 = New BindingSource(result.DT.Copy, "")
            _source2.Sort = "NAMEV ASC"
            cmbKODV_Name.DataSource = _source2
        Else
            Message.Error("Ошибка чтения справочника валют.", result.Error, Me.Text)
            Exit Sub
        End If

        '   Справочник "Типы счетов"
        result = BCCAS.Security.Sql.ExecuteQuery(BCCAS.Current.Sql.NewSqlCommand("dbo.TYPES_SCHETS_SELECT", CommandType.StoredProcedure))
        If result.Status = ExecuteCommandStatus.SUCCESS Then
            Dim newRow = result.DT.NewRow
            ' A blank placeholder row with ID -1 at index 0 lets the type stay unset; Save sends
            ' NULL whenever index 0 is selected.
            newRow("TYPE_SCHET_ID") = -1
            newRow("NAME_TYPE") = ""
            result.DT.Rows.InsertAt(newRow, 0)
            cmbTYPES_SCHETS.DataSource = result.DT
        Else
            Message.Error("Ошибка чтения справочника видов счетов.", result.Error, Me.Text)
            Exit Sub
        End If

        '   Сброс контролов в Default
        ResetControls(Me)

        '   Заполнение информации открытыми данными
        Dim prClosed As Boolean = False
        ' Only edit mode reads the stored account, so prClosed stays False for inserts; if Fill
        ' fails the constructor stops and CanShow remains False.
        If userAction = Action.Edit Then
            'Режим редактирования
            If Not Fill(prClosed) Then
                Exit Sub
            End If
        End If

        'Секция для кода страны регистрации клиентов 0354
        If (gBankRegNumber.Substring(0, 4) = "0354") Then
            ' The country-code box and its caption are shown and enabled only when gBankRegNumber
            ' starts with 0354; Save still sends tbKSTR in either case.
            txtKSTR.Visible = True
            tbKSTR.Visible = True
            tbKSTR.Enabled = True
        Else
            txtKSTR.Visible = False
            tbKSTR.Visible = False
            tbKSTR.Enabled = False
        End If

        'Add_Controls_Initialization
        Me.Text = If(_userOperation = Action.Insert, "Добавление Счёта", _
                                                     If(Not prClosed AndAlso IsAccess(MDIForm.Scheta, BCCAS.Security.User.Access.Update), "Редактирование Счёта", "Просмотр Счёта") _
                                                     & If(prClosed, " (информация закрыта для редактирования)", ""))

        ' The title set above says add in insert mode; in edit mode it says edit only for an open
        ' account with Update access, otherwise view, plus the closed note. Save is enabled for
        ' inserts with Insert access, or for edits with Update access on an open account.
        btnSave.Text = If(_userOperation = Action.Insert, "Добавить", "Сохранить")
        btnSave.Enabled = If((_userOperation = Action.Insert AndAlso IsAccess(MDIForm.Scheta, BCCAS.Security.User.Access.Insert)) Or (_userOperation = Action.Edit AndAlso IsAccess(MDIForm.Scheta, BCCAS.Security.User.Access.Update) AndAlso Not prClosed), True, False)

        'Foreach_Control
        Dim _FORM As Control = Me
        SetLabelsBold(_FORM)
        ' Runs after all controls are configured and walks nested containers recursively.
        AddHandlerKeyDown(Me)

        'Completion
        CanShow = True

    End Sub

#Region "Обработка клавиш"
    Private Sub FrmSCHET_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' курсор в поле НОМЕР СЧЕТА
        tbN_SCHET.Select()
        ' Puts the caret after the loaded account number, so typing continues at its end.
        tbN_SCHET.Select(tbN_SCHET.Text.Length, 1)
    End Sub
    ''' <summary>
    ''' По наступлению события KeyDown активного контрола устанавливается обработчик клавиатуры
    ''' </summary>    
    Private Sub AddHandlerKeyDown(ByVal parent As Control)
        ' устанавливается обработчик клавиатуры
        Dim _ctrl As Control
        For Each _ctrl In parent.Controls
            ' Buttons and non-tab-stop controls get no handler, so Enter on a button keeps its
            ' normal click behaviour.
            If _ctrl.TabStop = True And Not (TypeOf (_ctrl) Is Button) Then
                AddHandler _ctrl.KeyDown, AddressOf Control_KeyDown
            End If
            If _ctrl.Controls.Count > 0 Then
                AddHandlerKeyDown(_ctrl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Обработка клавиш. Добавлено специально для переходов по клавише ввода и курсорных клавиш.
    ''' При нажатии на клавишу Enter осуществляется переход к следующему элементу формы,
    ''' при переходах по курсорным клавишам ниже / выше в элемент-контейнер последний подставляется по умолчанию.
    ''' </summary>
    Sub Control_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If Not (TypeOf (sender) Is Button) Then
            If e.KeyCode = Keys.Enter Then
                ' Marking the key handled keeps the control from also processing Enter itself.
                e.Handled = True
                ' Enter on the note field wraps focus back to the account number; elsewhere
                ' SelectNextControl follows tab order, entering nested containers and wrapping at
                ' the end.
                If sender.Equals(tbPRIM) Then
                    tbN_SCHET.Focus()
                Else
                    Me.SelectNextControl(sender, True, True, True, True)
                End If
            End If
        End If
    End Sub

#End Region


#Region "Заполнение и сохранение на сервер"

    ''' <summary>
    ''' Loads one account by bank, client and account ID into the controls and reports through
    ''' prClose whether it is closed. Returns False after a message when the query fails or finds no
    ''' row, which makes the constructor stop.
    ''' </summary>
    Private Function Fill(ByRef prClose As Boolean) As Boolean
        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.SCHET_SELECT_BY_ID", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", _residentID)
        cmd.Parameters.AddWithValue("@SCHET_ID", _schetID)

        Dim result As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)

        If result.Status <> ExecuteCommandStatus.SUCCESS Then
            Message.Error("Ошибка чтения информации о счёте Клиента Банка.", result.Error, Me.Text)
            Return False
        End If

        If result.DT.Rows.Count = 0 Then
            Warning("Сведения о данном счёте в системе не обнаружены. Вероятно, счёт был удалён.", "Обновите информацию.", Me.Text)
            Return False
        End If

        With result.DT.Rows(0)
            tbN_SCHET.Text = .Item("N_SCHET").ToString
            ' Dates are shown as dd.MM.yyyy, the same pattern Check and Save parse back; a NULL
            ' date leaves the field empty.
            dateD_OPEN.Text = If(Not IsDBNull(.Item("D_OPEN")), Format(.Item("D_OPEN"), "dd.MM.yyyy"), "")
            ' Both currency combos are positioned by matching KOD to the stored KODV; with no
            ' match SelectedItem becomes Nothing.
            cmbKODV.SelectedItem = (From r As DataRowView In cmbKODV.Items
                                    Where r("KOD") = .Item("KODV")).FirstOrDefault
            cmbKODV_Name.SelectedItem = (From r As DataRowView In cmbKODV_Name.Items
                                         Where r("KOD") = .Item("KODV")).FirstOrDefault
            ' IDs are compared as text, so a NULL TYPE_SCHET_ID becomes an empty string, matches
            ' no row, including the -1 placeholder, and leaves nothing selected.
            cmbTYPES_SCHETS.SelectedItem = (From r As DataRowView In cmbTYPES_SCHETS.Items
                                            Where r("TYPE_SCHET_ID").ToString = .Item("TYPE_SCHET_ID").ToString).FirstOrDefault
            tbPRIM.Text = .Item("PRIM").ToString
            tbKSTR.Text = .Item("KSTR").ToString

            ' Any non-NULL PR_CLOSE, whatever its value, marks the account closed.
            prClose = If(Not IsDBNull(.Item("PR_CLOSE")), True, False)
        End With

        Return True
    End Function

    ''' <summary>
    ''' Checks fields in form order and stops at the first problem, warning and selecting that
    ''' field; Return Nothing in a Boolean function yields False.
    ''' </summary>
    Private Function Check() As Boolean
        If String.IsNullOrWhiteSpace(tbN_SCHET.Text) Then
            Warning("Отсутствует номер счёта.", Me.Text)
            SelectTextInControl(tbN_SCHET)
            Return Nothing
        End If

        ' The length counts untrimmed text, so a 20-character number with a trailing space gives
        ' 21 and is rejected.
        If tbN_SCHET.Text.Length <> 20 Then
            Warning("В номере счёта должно быть 20 символов.", Me.Text)
            SelectTextInControl(tbN_SCHET)
            Return Nothing
        End If

        ' An empty date passes; a filled one must not be later than BCCAS.Current.Date.
        If dateD_OPEN.Text.Length > 0 AndAlso BCCAS.Convert.Date.FromString(dateD_OPEN.Text, "dd.MM.yyyy") > BCCAS.Current.Date Then
            Warning("Дата открытия счёта превышает текущую дату.", Me.Text)
            SelectTextInControl(dateD_OPEN)
            Return Nothing
        End If

        ' Only the currency code is required here; the account type may stay on the blank
        ' placeholder.
        If cmbKODV.SelectedIndex = -1 Then
            Warning("Укажите код валюты счёта.", Me.Text)
            SelectTextInControl(cmbKODV)
            Return Nothing
        End If

        Return True

    End Function
    Private Sub Save()
        If Not Check() Then Exit Sub

        Dim cmd As SqlCommand
        ' Insert and update take the same parameters; only the role of @SCHET_ID differs below.
        cmd = BCCAS.Current.Sql.NewSqlCommand(If(_userOperation = Action.Insert, "SCHET_INSERT", "SCHET_UPDATE"), CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", _residentID)
        cmd.Parameters.AddWithValue("@N_SCHET", tbN_SCHET.Text.Trim)
        cmd.Parameters.AddWithValue("@D_OPEN", BCCAS.Convert.SQL.DateTimeFromString(dateD_OPEN.Text, "dd.MM.yyyy"))
        cmd.Parameters.AddWithValue("@KODV", cmbKODV.Text)
        cmd.Parameters.AddWithValue("@TYPE_BY_MASK", 0)
        ' Index 0 is the blank placeholder, so only a real type choice sends its ID, otherwise
        ' NULL.
        cmd.Parameters.AddWithValue("@TYPE_SCHET_ID", If(cmbTYPES_SCHETS.SelectedIndex > 0, cmbTYPES_SCHETS.SelectedValue, DBNull.Value))
        cmd.Parameters.AddWithValue("@PRIM", BCCAS.Convert.SQL.StringFromString(tbPRIM.Text))
        cmd.Parameters.AddWithValue("@KSTR", BCCAS.Convert.SQL.StringFromString(tbKSTR.Text))
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)

        If _userOperation = Action.Insert Then
            ' For inserts the server fills @SCHET_ID as output; for updates it identifies the row
            ' to change.
            cmd.Parameters.Add("@SCHET_ID", SqlDbType.Int).Direction = ParameterDirection.Output
        Else
            cmd.Parameters.AddWithValue("@SCHET_ID", _schetID)
        End If

        Dim result As ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)


        ' A failed call status is separate from the procedure's own return code handled below;
        ' either failure leaves the form open.
        If result.Status <> ExecuteCommandStatus.SUCCESS Then

            If result.Status = ExecuteCommandStatus.SQLException Then
                Message.Error("Не удалось соединиться с базой данных Валютного контроля.", result.Error, Me.Text)
            Else
                Message.Error("Ошибка выполнения запроса на сервере.", result.Error, Me.Text)
            End If

            Exit Sub
        End If

        ' @RETURN_VALUE
        '    0 - SUCCESS
        '   10 - омбибка при добавлении строки в таблицу
        '   20 - ошибка при вычислении идентификатора счёта
        '   30 - счет уже учтен в БД
        '   40 - Код валюты счета отсутствует в справочнике
        '   50 - Вид счета отсутствует в справочнике
        '   60 - Информация счета закрыта для редактирования
        '   70 - Код страны регистрации Клиента Банка отсутствует в справочнике
        '   100 - Ошибка при регистрации события
        Select Case result.ReturnValue
            Case 0
                ' Reading @SCHET_ID works in both modes: after an insert it is the new ID, after
                ' an update the ID that was sent.
                _schetID = CInt(cmd.Parameters("@SCHET_ID").Value)
                If _userOperation = Action.Insert Then
                    ' A successful insert passes the client and new account ID to AddDocument and
                    ' closes the form; an update calls EditDocument and leaves the form open.
                    AddDocument(MDIForm.Scheta,
                                Nothing, Nothing, _residentID, Nothing,
                                _schetID)

                    Information("Счёт добавлен в базу данных.", Me.Text)
                    Me.Close()
                Else
                    EditDocument(MDIForm.Scheta)

                    Information("Изменения внесены в базу данных.", Me.Text)
                End If
                Exit Sub
            Case 10
                Message.Error(String.Format("Ошибка при {0} счёта.", If(_userOperation = Action.Insert, _
                                                                              "добавлении", _
                                                                              "обновлении информации")), _
                      Me.Text)
            Case 15
                Message.Error("Сведения о данном счёте в системе не обнаружены. Вероятно, счёт был удалён.",
                      "Обновите информацию.",
                      Me.Text)
            Case 20
                Message.Error("Ошибка при вычислении идентификатора счёта.", Me.Text)
            Case 30
                Warning("У данного Клиента Банка уже существует счёт с введёнными реквизитами.", Me.Text)
            Case 40
                ' Codes 40 and 50 also put the cursor on the combo holding the rejected directory
                ' value.
                Message.Error("Код валюты счёта отсутствует в справочнике.", Me.Text)
                SelectTextInControl(cmbKODV)
            Case 50
                Message.Error("Вид счета отсутствует в справочнике.", Me.Text)
                SelectTextInControl(cmbTYPES_SCHETS)
            Case 60
                Warning("Информация счёта закрыта для редактирования.", Me.Text)
            Case 70
                Warning("Код страны регистрации Клиента Банка отсутствует в справочнике.", Me.Text)
            Case 100
                Message.Error("Ошибка при регистрации события.", Me.Text)
            Case Else
                ' Unknown return codes are shown with the raw number so they can still be
                ' identified.
                Message.Error("Ошибка при выполнении операции. Необработанный код возврата: " & result.ReturnValue & ".", Me.Text)
        End Select

        Exit Sub

    End Sub
#End Region

    Private Sub dateD_OPEN_Leave(sender As Object, e As EventArgs) Handles dateD_OPEN.Leave
        FormatInputDate(sender, True)
    End Sub
    Private Sub dateD_OPEN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateD_OPEN.TextChanged
        FiltrInputDate(sender)
    End Sub
    Private Sub dateSelectD_OPEN_Click(sender As Object, e As EventArgs) Handles dateSelectD_OPEN.Click
        ' The picker starts from the current text; its result replaces the field only when
        ' non-blank, so closing it without a choice keeps the old date.
        Using _selD_OPEN As New FrmMonth(dateD_OPEN.Text.Trim, False)
            _selD_OPEN.ShowDialog()
            dateD_OPEN.Text = IIf(_selD_OPEN.sDate.Trim.Length > 0, _selD_OPEN.sDate.Trim, dateD_OPEN.Text)
        End Using
    End Sub

    ' Проверка вводимой информации
    Private Sub cmbKODV_TextChanged(sender As Object, e As System.EventArgs) Handles cmbKODV.TextChanged
        ' The Focused checks here and in cmbKODV_Name_SelectedValueChanged pass on only user
        ' edits, so a selection set in code by Fill or by the other handler does not bounce
        ' between the two combos.
        If cmbKODV.Focused Then
            cmbKODV_Name.SelectedItem = (From r As DataRowView In cmbKODV_Name.Items
                                         Where r("KOD") = cmbKODV.Text).FirstOrDefault
        End If
    End Sub
    Private Sub cmbKODV_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKODV.Validated
        ' Non-empty text that is not exactly an item in the list is reported and focus returned;
        ' empty text passes here and is caught by Check instead.
        If cmbKODV.Text.Trim <> "" And cmbKODV.FindStringExact(cmbKODV.Text) = -1 Then
            Message.Error(String.Format("Код валюты счёта «{0}» отсутствует в справочнике.", cmbKODV.Text), Me.Text)
            cmbKODV.Focus()
        End If
    End Sub
    Private Sub cmbKODV_Name_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbKODV_Name.SelectedValueChanged
        If cmbKODV_Name.Focused Then
            cmbKODV.SelectedItem = (From r As DataRowView In cmbKODV.Items
                                    Where r("KOD") = cmbKODV_Name.SelectedValue).First
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Save()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Turning off auto-validation before closing keeps the currency code check in
        ' cmbKODV_Validated from showing an error while the form cancels.
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.Close()
    End Sub

End Class

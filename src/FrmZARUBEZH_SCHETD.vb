' Windows Forms dialog that adds or edits a client's account in a non-resident bank. The
' constructor loads the country and currency lookup lists into paired code and name combo boxes.
' For Edit it also loads the stored account through Fill, then sets the title and the save button
' from access rights and the closed flag. Focus-guarded handlers keep each code combo and its name
' combo in step. Save runs Check and then an insert or update stored procedure, reading back the
' account ID and an error message. Callers should test CanShow before showing the form and may
' read NewSchetID after it closes.
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Security
Imports System.Text.RegularExpressions

Public Class FrmZARUBEZH_SCHETD
  ''' <summary>
  ''' Set to True only at the end of the constructor. If a lookup list or, for Action.Edit, the
  ''' account fails to load, the constructor exits early and this stays False.
  ''' </summary>
  Public ReadOnly CanShow As Boolean = False
  ''' <summary>
  ''' Chooses between the add and edit paths in the constructor, Check and Save.
  ''' </summary>
  Private _userOperation As Action
  Private _residentID As Integer
  Private _schetID As Integer
  ''' <summary>
  ''' The account row as loaded by Fill; Check compares the current inputs with it to detect changed
  ''' details. It stays Nothing for Add.
  ''' </summary>
  Private _dbSchetRow As DataRow = Nothing

#Region "Конструктор/Деструктор"

  ''' <summary>
  ''' Holds a new ID only after Save succeeds; until then it returns whatever ID was passed to the
  ''' constructor.
  ''' </summary>
  Public ReadOnly Property NewSchetID() As Integer
    Get
      Return _schetID
    End Get
  End Property

  ''' <summary>
  ''' zarubezhSchetID is used only on the edit path, by Fill and by the update call. If any load
  ''' fails, the constructor returns before CanShow is set.
  ''' </summary>
  Public Sub New(ByVal userAction As Action, ByVal residentID As Integer, Optional ByVal zarubezhSchetID As Integer = 0)

    ' Этот вызов является обязательным для конструктора.
    InitializeComponent()

    ' Добавьте все инициализирующие действия после вызова InitializeComponent().
    _userOperation = userAction
    _residentID = residentID
    _schetID = zarubezhSchetID

    Dim qrSelectOKSMT As ExecuteQueryInfo = Sql.ExecuteQuery(Current.Sql.NewSqlCommand("dbo.OKSMT_SELECT", CommandType.StoredProcedure))
    If qrSelectOKSMT.Status = ExecuteCommandStatus.OK Then
      ' Each combo gets its own table, the name list a copy, with its own sort. Selecting in one
      ' therefore does not move the other, and the TextChanged and SelectedValueChanged handlers
      ' below sync them explicitly.
      cmbKODS.DataSource = New BindingSource(qrSelectOKSMT.DT, "") With {.Sort = "KOD ASC"}
      cmbKODS_Name.DataSource = New BindingSource(qrSelectOKSMT.DT.Copy(), "") With {.Sort = "NAMES ASC"}
    Else
      Message.Error("Ошибка чтения справочника стран мира.", qrSelectOKSMT.Error, Me.Text)
      Exit Sub
    End If

    Dim qrSelectValw As ExecuteQueryInfo = Sql.ExecuteQuery(Current.Sql.NewSqlCommand("dbo.VALW_SELECT", CommandType.StoredProcedure))
    If qrSelectValw.Status = ExecuteCommandStatus.OK Then
      ' A blank row is inserted before the copy is made, so both currency combos offer an empty
      ' choice. This matches Save, which sends DBNull for an empty KODV; the country list gets no
      ' blank row because Check requires a country.
      Dim row As DataRow = qrSelectValw.DT.NewRow
      row.Item("KOD") = "" : row.Item("NAMEV") = ""
      qrSelectValw.DT.Rows.InsertAt(row, 0)
      cmbKODV.DataSource = New BindingSource(qrSelectValw.DT, "") With {.Sort = "KOD ASC"}
      cmbKODV_Name.DataSource = New BindingSource(qrSelectValw.DT.Copy, "") With {.Sort = "NAMEV ASC"}
    Else
      Message.Error("Ошибка чтения справочника валют.", qrSelectValw.Error, Me.Text)
      Exit Sub
    End If

    ' Runs before Fill, so for Edit whatever it sets on the controls is then overwritten by the
    ' loaded account.
    ResetControls(Me)

    ' Set by Fill from PR_CLOSE; it stays False for Add.
    Dim prClose As Boolean = False

    ' If the load fails, the title, the KeyDown handlers and CanShow are never set.
    If userAction = Action.Edit Then
      If Not Fill(prClose) Then Exit Sub
      btn211PR.Visible = True
      gbFNSResults.Visible = True
    Else
      gbFNSResults.Visible = False
    End If

    ' Example: Edit with PR_CLOSE set gives the view title with the closed suffix; Edit without
    ' edit access but not closed gives the view title without a suffix.
    Me.Text = If(_userOperation = Action.Add, "Добавление Счёта в банке-нерезиденте",
                                              If(prClose = False AndAlso MDI.IsAccess(MDI.MDIForm.Scheta, User.Access.Edit),
                                                 "Редактирование Счёта в банке-нерезиденте",
                                                 "Просмотр Счёта в банке-нерезиденте" & If(prClose, " (информация закрыта для редактирования)", "")))
    btnSave.Text = If(_userOperation = Action.Add, "Добавить", "Сохранить")
    ' Requires Add access even in edit mode, and a record that is not closed.
    btnSave.Enabled = MDI.IsAccess(MDI.MDIForm.Scheta, User.Access.Add) And prClose = False

    '-- Выделение надписей для полей полужирным --
    Dim frm As Control = Me
    Common.SetLabelsBold(frm)
    '-------- Добавление обработчиков на KeyDown --------
    AddHandlerKeyDown(Me)
    CanShow = True
  End Sub

  ''' <summary>
  ''' Walks the control tree recursively and attaches Control_KeyDown to every tab-stop control that
  ''' is not a button, at any depth.
  ''' </summary>
  Private Sub AddHandlerKeyDown(ByVal parent As Control)
    For Each ctl As Control In parent.Controls
      If ctl.TabStop And Not TypeOf ctl Is Button Then AddHandler ctl.KeyDown, AddressOf Control_KeyDown
      If ctl.Controls.Count > 0 Then AddHandlerKeyDown(ctl)
    Next
  End Sub


#End Region

#Region "Вспомогательные процедуры и функции"

  ''' <summary>
  ''' Makes Enter move to the next tab stop, wrapping around and entering nested containers. Handled
  ''' keeps the key from reaching the control itself.
  ''' </summary>
  Public Sub Control_KeyDown(sender As Object, e As KeyEventArgs)
    If TypeOf sender Is Button Then Exit Sub
    If e.KeyCode <> Keys.Enter Then Exit Sub
    e.Handled = True
    ' Enter in the notice date field jumps back to the bank name instead of moving to the next tab
    ' stop.
    If sender.Equals(dateD_UVED_FNS) Then
      tbNAMEB.Focus() : Exit Sub
    End If
    Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
  End Sub

  Private Sub FrmZARUBEZH_SCHETD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    ' Focuses the bank name with the caret after its text, so loaded text is not fully selected.
    Me.tbNAMEB.Select()
    Me.tbNAMEB.Select(tbNAMEB.Text.Length, 1)
  End Sub

  ''' <summary>
  ''' Reads the account by bank, resident and account ID, fills the controls, keeps the row in
  ''' _dbSchetRow and returns the closed flag through prClose. It returns False after showing a
  ''' message on a query error or when no row exists. It is also reused by btn211PR_Click to refresh
  ''' after that dialog.
  ''' </summary>
  Private Function Fill(ByRef prClose As Boolean) As Boolean
    Dim schet As DataRow

    Dim qrSelectZarubezhSchet As SqlCommand = Current.Sql.NewSqlCommand("dbo.ZARUBEZH_SCHET_SELECT_BY_ID", CommandType.StoredProcedure)
    With qrSelectZarubezhSchet.Parameters
      .AddWithValue("@BANK_ID", Current.Bank.ID)
      .AddWithValue("@RESIDENT_ID", _residentID)
      .AddWithValue("@SCHET_ID", _schetID)
    End With
    Dim QR As ExecuteQueryInfo = Sql.ExecuteQuery(qrSelectZarubezhSchet)
    If QR.Status <> ExecuteCommandStatus.OK Then
      Message.Error("Ошибка чтения информации зарубежного счета.", QR.Error, Me.Text)
      Return False
    End If
    If QR.DT.Rows.Count = 0 Then
      Message.Warning("Сведения о данном зарубежном счёте в системе не обнаружены. Вероятно, счёт был удалён.", "Обновите информацию.", Me.Text)
      Return False
    End If

    schet = QR.DT.Rows(0)

    tbNAMEB.Text = schet.Item("NAMEB").ToString
    ' Items are matched by KOD text, in the name combo too; when no item matches, FirstOrDefault
    ' yields Nothing and the combo is left without a selection.
    cmbKODS.SelectedItem = cmbKODS.Items.Cast(Of DataRowView)().FirstOrDefault(Function(ByVal r As DataRowView) r.Item("KOD") = schet.Item("KODS").ToString)
    cmbKODS_Name.SelectedItem = cmbKODS_Name.Items.Cast(Of DataRowView)().FirstOrDefault(Function(ByVal r As DataRowView) r.Item("KOD") = schet.Item("KODS").ToString)
    tbN_SCHET.Text = schet.Item("N_SCHET").ToString
    cmbKODV.SelectedItem = cmbKODV.Items.Cast(Of DataRowView)().FirstOrDefault(Function(ByVal r As DataRowView) r.Item("KOD") = schet.Item("KODV").ToString)
    cmbKODV_Name.SelectedItem = cmbKODV_Name.Items.Cast(Of DataRowView)().FirstOrDefault(Function(ByVal r As DataRowView) r.Item("KOD") = schet.Item("KODV").ToString)
    dateD_OPEN.Text = If(Not IsDBNull(schet.Item("D_OPEN")), Format(schet.Item("D_OPEN"), "dd.MM.yyyy"), "")
    tbSWIFT.Text = schet.Item("SWIFT").ToString
    ' The checkbox reflects only whether HP is non-null, while Save writes the literal "HP" when
    ' it is checked.
    cbHP.Checked = Not IsDBNull(schet.Item("HP"))
    tbHP_INFO.Text = schet.Item("HP_INFO").ToString
    dateD_UVED_FNS.Text = If(Not IsDBNull(schet.Item("D_UVED_FNS")), Format(schet.Item("D_UVED_FNS"), "dd.MM.yyyy"), "")
    txtFNS.Text = schet.Item("FNS_STATUS").ToString
    ' The button is enabled only while CHECK_STATUS is null.
    btn211PR.Enabled = IsDBNull(schet.Item("CHECK_STATUS"))

    _dbSchetRow = schet
    prClose = Not IsDBNull(schet.Item("PR_CLOSE"))

    Return True
  End Function

  ''' <summary>
  ''' Validates in a fixed order and stops at the first failure, showing a warning and putting focus
  ''' on the offending control; in Edit it may also ask for confirmation. It returns True only when
  ''' every rule passes.
  ''' </summary>
  Private Function Check() As Boolean
    Dim namebStr As String = tbNAMEB.Text.Trim
    If String.IsNullOrEmpty(namebStr) Then
      Message.Warning("Отсутствует наименование банка-нерезидента.", Me.Text)
      SelectTextInControl(tbNAMEB)
      Return False
    End If
    ' A single Cyrillic letter anywhere in the trimmed name rejects it, for example a Latin name
    ' with one Cyrillic "а".
    If Regex.IsMatch(namebStr, "[\p{IsCyrillic}]", RegexOptions.IgnoreCase) Then
      Message.Warning("В наименовании банка-нерезидента присутствуют недопустимые символы (кириллица).", Me.Text)
      SelectTextInControl(tbNAMEB)
      Return False
    End If


    Dim kodsStr As String = cmbKODS.Text.Trim
    If kodsStr = "" Then
      Message.Warning("Укажите код страны банка-нерезидента.", Me.Text)
      SelectTextInControl(cmbKODS)
      Return False
    End If

    ' Exact comparison on the trimmed text.
    If kodsStr = "643" Then
      Message.Warning("Код страны 643 не может быть указан для банка-нерезидента.", Me.Text)
      SelectTextInControl(cmbKODS)
      Return False
    End If

    Dim swiftStr As String = tbSWIFT.Text.Trim
    ' Must be six uppercase letters, then two uppercase letters or digits, then optionally three
    ' more. For example "ABCDEF12" and "ABCDEF12XYZ" pass, while the lowercase "abcdef12" or a
    ' 10-character value fail, since the pattern is case-sensitive.
    If swiftStr <> "" AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(swiftStr, "^[A-Z]{6}[0-9A-Z]{2}([0-9A-Z]{3})?$") Then
      Message.Warning("Некорректное значение кода СВИФТ (должен быть 8 или 11 символов).", "")
      SelectTextInControl(tbSWIFT)
      Return False
    End If

    ' Empty when the box is unchecked, so the edit comparison below sees cleared info as a change.
    Dim hpInfoStr As String = If(cbHP.Checked, tbHP_INFO.Text.Trim, "")
    ' Together with the next check, exactly one of SWIFT code or checkbox must be given: both
    ' empty and both set are rejected.
    If swiftStr = "" And cbHP.Checked = False Then
      Message.Warning("Для банка-нерезидента необходимо указать код по справочнику СВИФТ (для банков - участников системы СВИФТ) или код НР (для других банков).", "")

      SelectTextInControl(tbSWIFT)
      Return False
    End If
    If swiftStr <> "" And cbHP.Checked Then
      Message.Warning("Код НР указывается только для банков-нерезидентов, которые не являются участниками системы СВИФТ.", "")
      cbHP.Select()
      Return False
    End If

    Dim nschetStr As String = tbN_SCHET.Text.Trim
    If String.IsNullOrEmpty(nschetStr) Then
      Message.Warning("Отсутствует номер счёта.", Me.Text)
      SelectTextInControl(tbN_SCHET)
      Return False
    End If
    ' Only future dates are rejected; an empty field is allowed.
    If dateD_OPEN.Text.Length > 0 AndAlso BCCAS.Convert.Date.FromString(dateD_OPEN.Text, "dd.MM.yyyy") > Current.Date Then
      Message.Warning("Дата открытия счёта превышает текущую дату.", Me.Text)
      SelectTextInControl(dateD_OPEN)
      Return False
    End If
    If dateD_UVED_FNS.Text.Length > 0 AndAlso BCCAS.Convert.Date.FromString(dateD_UVED_FNS.Text, "dd.MM.yyyy") > Current.Date Then
      Message.Warning("Дата уведомления ФНС России Клиентом Банка превышает текущую дату.", Me.Text)
      SelectTextInControl(dateD_UVED_FNS)
      Return False
    End If

    ' Compares the trimmed name, country, account number, SWIFT and info with the loaded row;
    ' currency and dates are not part of it. ToString turns DBNull into "", so a null stored value
    ' equals an empty input.
    If _userOperation = Action.Edit AndAlso _dbSchetRow IsNot Nothing Then
      Dim bChangedZagOrN_SCHET As Boolean = (namebStr <> _dbSchetRow("NAMEB").ToString Or kodsStr <> _dbSchetRow("KODS").ToString Or nschetStr <> _dbSchetRow("N_SCHET").ToString Or swiftStr <> _dbSchetRow("SWIFT").ToString Or hpInfoStr <> _dbSchetRow("HP_INFO").ToString)

      ' If stored results exist (CHECK_STATUS set), changing those details asks for confirmation,
      ' and No cancels the save. Otherwise it asks only when a message date (ES_D_CREATE) exists
      ' without a reply type.
      If Not IsDBNull(_dbSchetRow("CHECK_STATUS")) Then
        If bChangedZagOrN_SCHET AndAlso Message.Question("Вы собираетесь изменить реквизиты счёта, по которому были получены сведения из ФНС России." & vbNewLine & "Информация из ФНС России будет удалена.", "Продолжить?", Me.Text, True) = DialogResult.No Then Return False
      ElseIf Not IsDBNull(_dbSchetRow("ES_D_CREATE")) And IsDBNull(_dbSchetRow("FNS_REPLY_TYPE")) And bChangedZagOrN_SCHET Then
        ' Formats ES_D_CREATE as dd.MM.yyyy in the question.
        If Message.Question($"Вы собираетесь изменить реквизиты счёта, по которому {DirectCast(_dbSchetRow("ES_D_CREATE"), Date).ToString("dd.MM.yyyy")} было сформировано ЭС в ФНС России." & vbNewLine & "Информация из ФНС России при приёме квитанции не будет отражена для изменённого счёта.", "Продолжить?", Me.Text, True) = DialogResult.No Then Return False
      End If
    End If

    Return True
  End Function

#End Region

#Region "Обработчики событий элементов формы"

#Region "Выпадающие списки"

  ''' <summary>
  ''' Syncs only while the code combo has focus, so changes made in code, by Fill or by the name
  ''' handler, do not bounce back. A code with no match clears the name selection.
  ''' </summary>
  Private Sub cmbKODS_TextChanged(sender As Object, e As EventArgs) Handles cmbKODS.TextChanged
    If cmbKODS.Focused Then
      cmbKODS_Name.SelectedItem = cmbKODS_Name.Items.Cast(Of DataRowView).FirstOrDefault(Function(ByVal r As DataRowView) r("KOD") = cmbKODS.Text)
    End If
  End Sub

  ''' <summary>
  ''' A non-empty code missing from the list shows an error; with plain EventArgs nothing is
  ''' cancelled, so focus is pulled back with Focus().
  ''' </summary>
  Private Sub cmbKODS_Validating(sender As Object, e As EventArgs) Handles cmbKODS.Validating
    If cmbKODS.Text.Trim <> "" And cmbKODS.FindStringExact(cmbKODS.Text) = -1 Then
      Message.Error($"Код страны «{cmbKODS.Text}» отсутствует в справочнике.", Me.Text)
      cmbKODS.Focus()
    End If
  End Sub

  ''' <summary>
  ''' Picks the code item whose KOD equals the name combo's SelectedValue, again only while the name
  ''' combo has focus.
  ''' </summary>
  Private Sub cmbKODS_Name_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbKODS_Name.SelectedValueChanged
    If cmbKODS_Name.Focused Then
      cmbKODS.SelectedItem = cmbKODS.Items.Cast(Of DataRowView).First(Function(ByVal r As DataRowView) r("KOD") = cmbKODS_Name.SelectedValue)
    End If
  End Sub

  Private Sub cmbKODV_TextChanged(sender As Object, e As EventArgs) Handles cmbKODV.TextChanged
    If cmbKODV.Focused Then
      cmbKODV_Name.SelectedItem = cmbKODV_Name.Items.Cast(Of DataRowView).FirstOrDefault(Function(ByVal r As DataRowView) r("KOD") = cmbKODV.Text)
    End If
  End Sub

  ''' <summary>
  ''' Runs on Validated rather than Validating; an empty currency passes because it is optional.
  ''' </summary>
  Private Sub cmbKODV_Validated(sender As Object, e As EventArgs) Handles cmbKODV.Validated
    If cmbKODV.Text.Trim <> "" And cmbKODV.FindStringExact(cmbKODV.Text) = -1 Then
      Message.Error($"Код валюты счёта «{cmbKODV.Text}» отсутствует в справочнике.", Me.Text)
      cmbKODV.Focus()
    End If
  End Sub

  Private Sub cmbKODV_Name_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbKODV_Name.SelectedValueChanged
    If cmbKODV_Name.Focused Then
      cmbKODV.SelectedItem = cmbKODV.Items.Cast(Of DataRowView).First(Function(ByVal r As DataRowView) r("KOD") = cmbKODV_Name.SelectedValue)
    End If
  End Sub

#End Region

#Region "Поля ввода даты"

  ''' <summary>
  ''' Check and Save later parse this text as dd.MM.yyyy.
  ''' </summary>
  Private Sub dateD_OPEN_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateD_OPEN.Leave
    Common.FormatInputDate(DirectCast(sender, TextBox), True)
  End Sub

  Private Sub dateD_OPEN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateD_OPEN.TextChanged
    Common.FiltrInputDate(DirectCast(sender, TextBox))
  End Sub

  Private Sub dateSelectD_OPEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateSelectD_OPEN.Click
    ' The picker starts from the current text; an empty result keeps the existing value, so
    ' closing the picker does not clear the field.
    Using FRM As New FrmMonth(dateD_OPEN.Text.Trim, False)
      FRM.ShowDialog()
      dateD_OPEN.Text = If(FRM.sDate.Trim.Length > 0, FRM.sDate.Trim, dateD_OPEN.Text)
    End Using
  End Sub

  Private Sub dateD_UVED_FNS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateD_UVED_FNS.Leave
    Common.FormatInputDate(DirectCast(sender, TextBox), True)
  End Sub

  Private Sub dateD_UVED_FNS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateD_UVED_FNS.TextChanged
    Common.FiltrInputDate(DirectCast(sender, TextBox))
  End Sub

  Private Sub dateSelectD_UVED_FNS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateSelectD_UVED_FNS.Click
    Using FRM As New FrmMonth(dateD_UVED_FNS.Text.Trim, False)
      FRM.ShowDialog()
      dateD_UVED_FNS.Text = If(FRM.sDate.Trim.Length > 0, FRM.sDate.Trim, dateD_UVED_FNS.Text)
    End Using
  End Sub

#End Region

#Region "Кнопки внизу формы и другие"

  ''' <summary>
  ''' Does nothing unless Check passes. It then sends trimmed values with empty optional fields as
  ''' DBNull, and closes the form only when the procedure returns 0.
  ''' </summary>
  Private Sub Save()
    If Not Check() Then Exit Sub

    Dim qrInsertOrUpdateZarubezhSchet As SqlCommand = Current.Sql.NewSqlCommand("dbo." & If(_userOperation = Action.Add, "ZARUBEZH_SCHET_INSERT", "ZARUBEZH_SCHET_UPDATE"), CommandType.StoredProcedure)
    With qrInsertOrUpdateZarubezhSchet.Parameters
      .AddWithValue("@BANK_ID", Current.Bank.ID)
      .AddWithValue("@RESIDENT_ID", _residentID)

      .AddWithValue("@NAMEB", tbNAMEB.Text.Trim)
      .AddWithValue("@KODS", cmbKODS.Text.Trim)
      .AddWithValue("@SWIFT", If(tbSWIFT.Text.Trim.Length > 0, tbSWIFT.Text.Trim, DBNull.Value))
      ' HP is sent as "HP" or null; HP_INFO is sent only when the box is checked and the text is
      ' non-empty, so info typed and then unchecked is dropped.
      .AddWithValue("@HP", If(Not cbHP.Checked, DBNull.Value, "HP"))
      .AddWithValue("@HP_INFO", If(cbHP.Checked And tbHP_INFO.Text.Trim.Length > 0, tbHP_INFO.Text.Trim, DBNull.Value))

      .AddWithValue("@N_SCHET", tbN_SCHET.Text.Trim)
      .AddWithValue("@KODV", If(cmbKODV.Text.Trim.Length > 0, cmbKODV.Text.Trim, DBNull.Value))
      .AddWithValue("@D_OPEN", If(dateD_OPEN.Text.Trim.Length > 0, BCCAS.Convert.SQL.DateTimeFromString(dateD_OPEN.Text, "dd.MM.yyyy"), DBNull.Value))

      .AddWithValue("@D_UVED_FNS", If(dateD_UVED_FNS.Text.Trim.Length > 0, BCCAS.Convert.SQL.DateTimeFromString(dateD_UVED_FNS.Text, "dd.MM.yyyy"), DBNull.Value))

      .AddWithValue("@UID", Current.User.UID)

      ' Up to 1000 characters, shown to the user when the return value is non-zero.
      .Add(New SqlParameter("@ERROR_MSG", SqlDbType.VarChar, 1000)).Direction = ParameterDirection.Output
      If _userOperation = Action.Add Then
        .Add("@SCHET_ID", SqlDbType.Int).Direction = ParameterDirection.Output
      Else
        .AddWithValue("@SCHET_ID", _schetID)
      End If
    End With

    Dim EI As ExecuteInfo = Sql.ExecuteCommand(qrInsertOrUpdateZarubezhSchet)
    ' Connection failures and other execution errors get different messages, and the form stays
    ' open.
    If EI.Status <> ExecuteCommandStatus.OK Then
      If EI.Status = ExecuteCommandStatus.CONNECTION_ERROR Then
        Message.Error("Не удалось соединиться с базой данных Валютного контроля.", EI.Error, Me.Text)
      Else
        Message.Error("Ошибка выполнения запроса на сервере.", EI.Error, Me.Text)
      End If
      Exit Sub
    End If

    ' A non-zero return value shows the procedure's @ERROR_MSG and leaves the form open for
    ' correction.
    If EI.ReturnValue = 0 Then
      _schetID = DirectCast(qrInsertOrUpdateZarubezhSchet.Parameters("@SCHET_ID").Value, Integer)
      Message.Information($"Счет успешно {If(_userOperation = Action.Add, "добавлен", "изменён")}.", Me.Text)
      Me.Close()
    Else
      Message.Warning($"Произошла ошибка при {If(_userOperation = Action.Add, "добавлении", "изменении")} информации о счёте Клиента в банке-нерезиденте.", CStr(qrInsertOrUpdateZarubezhSchet.Parameters("@ERROR_MSG").Value), Me.Text)
    End If
  End Sub

  Private Sub btnFindSWIFT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindSWIFT.Click
    ' Opens the lookup seeded with the current SWIFT text. On a selection it overwrites name, code
    ' and country and unchecks the box, keeping the SWIFT-or-checkbox rule in Check satisfied.
    Using FRM As New FrmSWIFT(FrmSWIFT.ReferenceType.SWIFT, tbSWIFT.Text)
      FRM.ShowDialog()
      If FRM.SelectedRaw Is Nothing Then Exit Sub
      tbNAMEB.Text = CStr(FRM.SelectedRaw.Cells("SWIFT_NAMEB").Value)
      tbSWIFT.Text = CStr(FRM.SelectedRaw.Cells("SWIFT_KOD").Value)
      cmbKODS.Text = CStr(FRM.SelectedRaw.Cells("SWIFT_KODS").Value)
      cbHP.Checked = False
    End Using
  End Sub

  Private Sub btn211PR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn211PR.Click
    Using FRM As New Frm211PR
      FRM.ShowDialog()
    End Using
    ' Reloads the account so the status fields, the button state and _dbSchetRow reflect any
    ' change made in that dialog; the closed flag returned by Fill is discarded here.
    Fill(Nothing)
  End Sub

  Private Sub btnHP_INFO_Help_Click(sender As Object, e As EventArgs) Handles btnHP_INFO_Help.Click
    Message.Information("При наличии сведений указывается номер налогоплательщика (его аналог), присвоенный налоговым органом (иным уполномоченным органом) в иностранном государстве (территории), налоговым резидентом которого является банк или иная организация финансового рынка.",
                        "Правило заполнения реквизита формы")
  End Sub

  ''' <summary>
  ''' The info label, text box and help button are visible only while the box is checked.
  ''' </summary>
  Private Sub cbHP_CheckedChanged(sender As Object, e As EventArgs) Handles cbHP.CheckedChanged
    txtHP_INFO.Visible = cbHP.Checked
    tbHP_INFO.Visible = cbHP.Checked
    btnHP_INFO_Help.Visible = cbHP.Checked
  End Sub

  Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
    Save()
  End Sub

  Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
    ' Turning off auto-validation keeps the combo Validating and Validated handlers from pulling
    ' focus back, so the form can close even with an unknown code typed in.
    Me.AutoValidate = AutoValidate.Disable
    Me.Close()
  End Sub


#End Region

#End Region
End Class

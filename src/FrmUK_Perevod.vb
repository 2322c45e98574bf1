''' <summary>
''' Dialog that adds or corrects one row of the contract's bank-servicing history in the grid passed
''' to the constructor. Nothing is written to the grid unless Check passes.
''' </summary>
Public Class FrmUK_Perevod

    ' сетка перевода ИУК
    Private ReadOnly _gridPerevod As BCCAS.Data.GridView

    ' признак действия пользователя по коррекции сведений
    Private ReadOnly _userOperation As Action

    ' список с перечисленными основаниями снятия с учета
    Private listO_CLOSE As New List(Of String)
    Private listO_CLOSE_DESC As New List(Of String)

    ' обработка пустого значения в дате принятия на обслуживание
    ' новая строка, свойство RowCount = 0
    ' обновляемая строка
    Private ReadOnly Property IsFirstRow() As Boolean
        Get
            ' An insert into an empty grid counts as the first row, and so does editing row 0.
            Return (_userOperation = Action.Insert AndAlso _gridPerevod.RowCount = 0) OrElse
                    (_userOperation = Action.Edit AndAlso _gridPerevod.CurrentRow.Index = 0)
        End Get
    End Property

    ' обработка пустого значения в дате принятия на обслуживание
    ' новая строка, свойство RowCount = 0
    ' обновляемая строка
    ' строка нет, выбрана последняя строка
    Private ReadOnly Property IsLastRow() As Boolean
        Get
            Return (_userOperation = Action.Insert And _gridPerevod.RowCount = 0) Or
                    (_userOperation = Action.Edit And _gridPerevod.CurrentRow.Index = _gridPerevod.RowCount - 1)
        End Get
    End Property

    ''' <summary>
    ''' Reloads the list of deregistration reasons for the given close date. Text already in the
    ''' combo box is kept across the reload.
    ''' </summary>
    Private Sub FillO_CLOSE(ByVal sDate As String)
        Dim Val As String = Me.cmbO_CLOSE.Text
        Me.listO_CLOSE.Clear()
        Me.listO_CLOSE_DESC.Clear()
        Me.cmbO_CLOSE.Items.Clear()
        Me.cmbO_CLOSE.Text = ""

        ' Close dates on or after 01.03.2018 get the O_CLOSE_181I reasons. Earlier dates get the
        ' O_CLOSE_117I_and_138I reasons.
        If Common.FormatDateForEqual(sDate) >= Common.FormatDateForEqual("01.03.2018") Then
            Me.listO_CLOSE.AddRange(constant.O_CLOSE_181I)
            Me.listO_CLOSE_DESC.AddRange(constant.O_CLOSE_181I_DESC)
            Me.cmbO_CLOSE.Items.AddRange(Me.listO_CLOSE.ToArray)
        Else
            Me.listO_CLOSE.AddRange(constant.O_CLOSE_117I_and_138I)
            Me.listO_CLOSE_DESC.AddRange(constant.O_CLOSE_117I_and_138I_DESC)
            Me.cmbO_CLOSE.Items.AddRange(Me.listO_CLOSE.ToArray)
        End If
        ' Clearing Items and Text above would lose what the user typed, so it is put back here.
        Me.cmbO_CLOSE.Text = Val
    End Sub

    ' Конструктор
    Public Sub New(ByVal userAction As Action, ByRef gridPerevod As BCCAS.Data.GridView)

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        Me.InitializeComponent()

        ' Добавьте все инициализирующие действия после вызова InitializeComponent().
        Call I138_XML.SetLeaveEventOnTextBoxControls(Me)


        ' сохраняем ссылку на сетку исполнительного производства
        Me._gridPerevod = gridPerevod

        ' сохраняем значение признака действия пользователя
        Me._userOperation = userAction

        Select Case userAction
            Case Action.Insert
                ' форма добавления сведений о постановке на учёт, переводе и снятии с учёта
                Me.Text = "Добавление сведений о постановке на учёт, переводе и снятии с учёта"
                Me.btnSave.Text = "Добавить"
                Me.tbREGNB1.Text = ""
                Me.tbD_CLOSE.Text = ""
                Me.tbD_OFORM_PEREVOD.Text = ""
                Me.cmbO_CLOSE.Text = ""
            Case Action.Edit
                ' форма коррекции сведений о постановке на учёт, переводе и снятии с учёта
                Me.Text = "Коррекция сведений о постановке на учёт, переводе и снятии с учёта"
                Me.btnSave.Text = "Сохранить"

                Dim index As Integer = gridPerevod.CurrentRow.Index
                ' Assumes a non-empty number is formatted as "NNNN/NNNN". For example, "1234/0001"
                ' splits into "1234" and "0001" at offsets 0 and 5.
                Me.tbREGNB1.Text = If(gridPerevod("REGNB", index).FormattedValue.ToString.Length > 0,
                    gridPerevod("REGNB", index).FormattedValue.ToString.Substring(0, 4), "")
                Me.tbREGNB2.Text = If(gridPerevod("REGNB", index).FormattedValue.ToString.Length > 0,
                    gridPerevod("REGNB", index).FormattedValue.ToString.Substring(5, 4), "")
                Me.tbD_CLOSE.Text = gridPerevod("D_CLOSE", index).FormattedValue
                Me.tbD_OFORM_PEREVOD.Text = gridPerevod("D_OFORM_PEREVOD", index).FormattedValue
                Me.cmbO_CLOSE.Text = gridPerevod("O_CLOSE", index).FormattedValue
        End Select
        ' This must run after the fields are filled, so that an edit picks its reason list from
        ' the row's close date. An empty close date falls back to the newest list.
        FillO_CLOSE(If(tbD_CLOSE.Text.Length = 0, "01.03.2018", tbD_CLOSE.Text))

        Call Common.SetLabelsBold(Me)
        Call AddHandlerKeyDown(Me)

    End Sub

    ' Добавляет обработчик нажатия клавиши клавиатуры
    ' для всех контролов на форме
    Private Sub AddHandlerKeyDown(ByVal parent As Windows.Forms.Control)
        For Each cControl As Windows.Forms.Control In parent.Controls
            'Add a KeyDown event handler
            If cControl.TabStop And Not TypeOf cControl Is Button Then
                AddHandler cControl.KeyDown, AddressOf Me.Control_KeyDown
            End If

            'Add a KeyDown event handler for all this 
            'forms child controls
            If cControl.Controls.Count > 0 Then
                ' Recurses so that controls inside containers get the handler too.
                Call AddHandlerKeyDown(cControl)
            End If
        Next
    End Sub

    ' Обработка события нажатия на клавишу Enter с клавиатуры
    Public Sub Control_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If TypeOf sender Is Button = False Then
            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                ' Enter on the last field wraps back to the first field instead of moving on to
                ' the buttons.
                If sender.Equals(cmbO_CLOSE) Then
                    Me.tbREGNB1.Focus()
                Else
                    Me.SelectNextControl(CType(sender, Control), True, True, True, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates the fields in screen order. On the first failure it warns, selects the offending
    ''' control and returns False.
    ''' </summary>
    Private Function Check() As Boolean
        ' Tracks the control that gets focus if a check fails.
        Dim current As Control = Nothing
        Try
            current = Me.tbREGNB1
            Dim REGNB As String = Me.tbREGNB1.Text.Trim & "/" & Me.tbREGNB2.Text.Trim
            If REGNB = "/" Then Throw New Exception("Отсутствует регистрационный номер банка УК.")
            ' Accepts either four digits, a slash and four digits, or "0000/GU" followed by two
            ' digits.
            If System.Text.RegularExpressions.Regex.IsMatch(REGNB, "^(([0-9]{4}/[0-9]{4})|(0000/GU[0-9]{2}))$") = False Then
                Throw New Exception("Некорректное значение регистрационного номера банка УК.")
            End If

            current = Me.tbD_OFORM_PEREVOD
            Dim D_OFORM_PEREVOD As String = Me.tbD_OFORM_PEREVOD.Text.Trim

            ' если это пустая строка сведений о перводе контракта / кредитного договора
            If IsFirstRow Then
                ' значение в дате принятия на обслуживание контракта / кредитного договора
                ' при его переводе заполняется для первой строки
                If D_OFORM_PEREVOD.Length > 0 Then
                    Throw New Exception("Дата принятия на обслуживание контракта / " _
                        & "кредитного договора при его переводе в первой строке не заполняется.")
                End If
            Else
                ' обработка стандартная, если не это пустая строка сведений о переводе
                If D_OFORM_PEREVOD.Length = 0 Then
                    Throw New Exception("Отсутствует дата принятия на обслуживание контракта / кредитного договора при его переводе.")
                End If
                If Common.FormatDateForEqual(D_OFORM_PEREVOD) > _
                        Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    Throw New Exception("Дата принятия на обслуживание контракта / кредитного договора при" & _
                        " его переводе превышает текущую дату.")
                End If
            End If

            current = Me.tbD_CLOSE
            Dim D_CLOSE As String = Me.tbD_CLOSE.Text.Trim

            ' дата снятия с учёта контракта / кредитного договора превышает текущую дату при условии значения в ней
            If D_CLOSE.Length > 0 Then
                If Common.FormatDateForEqual(D_CLOSE) > _
                        Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    Throw New Exception("Дата снятия с учёта контракта / кредитного договора превышает текущую дату.")
                End If
                ' дата снятия с учёта контракта / кредитного договора не равна текущей дате
                ' при условии значения в ней
                If REGNB = BCCAS.Current.Bank.REGNB Then
                    If Common.FormatDateForEqual(D_CLOSE) <> _
                            Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                        ' задаём вопрос о продолжении обработки
                        If BCCAS.Message.Question("Дата снятия с учёта контракта / кредитного договора не равна текущей дате.", _
                                "Продолжить " & If(_userOperation = Action.Insert, "добавление", "коррекцию") & " сведений?", Me.Text, True) = Windows.Forms.DialogResult.No Then
                            ' The empty message makes the Catch skip the warning, so answering No
                            ' just aborts quietly and focuses the field.
                            Throw New Exception("")
                        End If
                    End If
                End If
            End If

            ' дата снятия с учёта контракта / кредитного договора раньше даты принятия на обслуживание
            ' контракта / кредитного договора при его переводе
            If Not IsFirstRow AndAlso Me.tbD_OFORM_PEREVOD.Text.Length > 0 AndAlso Me.tbD_CLOSE.Text.Length > 0 Then
                If Common.FormatDateForEqual(D_OFORM_PEREVOD) > Common.FormatDateForEqual(D_CLOSE) Then
                    Throw New Exception("Дата снятия с учёта контракта / кредитного договора " _
                                        & "раньше даты принятия на обслуживание контракта / " _
                                        & "кредитного договора при его переводе.")
                End If
            End If

            current = Me.cmbO_CLOSE
            Dim O_CLOSE As String = Me.cmbO_CLOSE.Text.Trim
            ' необходимо, чтобы значение в основании снятия с учёта содержалось
            ' в перечисленных пунктах при условии заполнения даты снятия с учёта
            If O_CLOSE.Length > 0 AndAlso Me.listO_CLOSE.All(Function(o) O_CLOSE.IndexOf(o) = -1) Then
                ' задаём вопрос о продолжении обработки
                If BCCAS.Message.Question("В тексте основания снятия с учёта должна быть ссылка на один из перечисленных пунктов: " _
                        & String.Join(", ", Me.listO_CLOSE.Cast(Of String)()) & ".", "Продолжить проверку данных?", Me.Text, False) = DialogResult.No Then
                    Throw New Exception("")
                End If
            End If

            ' The close date and its reason must be both filled or both empty.
            If O_CLOSE.Length = 0 AndAlso D_CLOSE.Length > 0 Then
                Throw New Exception("Укажите основание снятия с учёта контракта / кредитного договора.")
            End If
            If D_CLOSE.Length = 0 AndAlso O_CLOSE.Length > 0 Then
                ' Focus goes to the date field, because the date is what is missing here.
                current = Me.tbD_CLOSE
                Throw New Exception("Укажите дату снятия с учёта контракта / кредитного договора.")
            End If

            Return True
        Catch ex As Exception
            If Not (String.IsNullOrEmpty(ex.Message)) Then
                Call BCCAS.Message.Warning(ex.Message, Me.Text)
            End If
            VK.SelectTextInControl(current)
            Return False
        End Try
    End Function

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Check() Then
            Dim SRperevod As New Dictionary(Of String, Object)

            ' регистрационный номер
            SRperevod.Add("REGNB", Me.tbREGNB1.Text.Trim & "/" & Me.tbREGNB2.Text.Trim)
            ' дата принятия на обслуживание при переводе
            SRperevod.Add("D_OFORM_PEREVOD", If(Me.tbD_OFORM_PEREVOD.Text.Trim.Length = 0,
                              DBNull.Value, BCCAS.Convert.Date.FromString(Me.tbD_OFORM_PEREVOD.Text.Trim, "dd.MM.yyyy")))
            ' дата снятия с учёта
            SRperevod.Add("D_CLOSE", If(Me.tbD_CLOSE.Text.Trim.Length = 0,
                              DBNull.Value, BCCAS.Convert.Date.FromString(Me.tbD_CLOSE.Text.Trim, "dd.MM.yyyy")))
            ' основание снятия с учёта
            SRperevod.Add("O_CLOSE", If(Me.cmbO_CLOSE.Text.Trim.Length = 0,
                              DBNull.Value, Me.cmbO_CLOSE.Text.Trim))
            If _userOperation = Action.Insert Then
                ' номер перевода
                Dim pid As Integer = 1
                If _gridPerevod.RowCount > 0 Then
                    ' The new PEREVOD_ID is the largest existing ID plus 1, so IDs 1, 2 and 5 give
                    ' 6. Gaps are never reused.
                    pid = CInt(_gridPerevod.Rows.Cast(Of DataGridViewRow)().Max(Function(r) r.Cells("PEREVOD_ID").Value) + 1)
                End If
                SRperevod.Add("PEREVOD_ID", pid)
                ' New rows start with empty UNI_ID and MIGRATE_SURROGAT.
                SRperevod.Add("UNI_ID", DBNull.Value)
                SRperevod.Add("MIGRATE_SURROGAT", DBNull.Value)
                _gridPerevod.AddRow(SRperevod)
            Else
                ' An edit overwrites only the four fields in SRperevod. The row keeps its
                ' PEREVOD_ID.
                _gridPerevod.EditRow(_gridPerevod.CurrentRow.Index, SRperevod)
            End If
            Me.Close()
        End If
    End Sub

    Private Sub tbD_CLOSE_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE.Leave
        Call Common.FormatInputDate(Me.tbD_CLOSE, True)
        ' Changing the close date can switch which reason list applies.
        FillO_CLOSE(If(tbD_CLOSE.Text.Length = 0, "01.03.2018", tbD_CLOSE.Text))
    End Sub
    Private Sub tbD_CLOSE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE.TextChanged
        Call Common.FiltrInputDate(Me.tbD_CLOSE)
    End Sub

    Private Sub tbD_OFORM_PEREVOD_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OFORM_PEREVOD.Leave
        Call Common.FormatInputDate(Me.tbD_OFORM_PEREVOD, True)
    End Sub
    Private Sub tbD_OFORM_PEREVOD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OFORM_PEREVOD.TextChanged
        Call Common.FiltrInputDate(Me.tbD_OFORM_PEREVOD)
    End Sub

    Private Sub cmbO_CLOSE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbO_CLOSE.TextChanged
        If Me.cmbO_CLOSE.Items.IndexOf(Me.cmbO_CLOSE.Text) > -1 Then
            ' listO_CLOSE and listO_CLOSE_DESC are parallel lists, so an item's index in one gives
            ' its description in the other.
            Me.ttPerevod.SetToolTip(Me.cmbO_CLOSE, Me.listO_CLOSE_DESC(Me.listO_CLOSE.IndexOf(Me.cmbO_CLOSE.Text)))
        Else
            Me.ttPerevod.SetToolTip(Me.cmbO_CLOSE, "")
        End If
    End Sub
End Class

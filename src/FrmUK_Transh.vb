''' <summary>
''' A dialog that adds or edits one tranche row (currency, sum, repayment term code, expected date)
''' in a grid passed in by the caller. The constructor loads the currency and term reference lists
''' into the combo boxes. In Insert mode it preselects the contract currency; in Edit mode it copies
''' the values from the grid's current row. Saving runs Check first, then writes a dictionary of
''' values back through the grid's AddRow or EditRow and closes the form. The code combo and the
''' name combo stay in sync through handlers that act only on the focused control, so they do not
''' trigger each other endlessly.
''' </summary>
Public Class FrmUK_Transh

    ''' <summary>
    ''' The caller's grid. It is the source of values in Edit mode and the place where the saved row
    ''' is written.
    ''' </summary>
    Private ReadOnly _gridTransh As BCCAS.Data.GridView
    ''' <summary>
    ''' Holds the mode chosen at construction. btnSave_Click uses it to choose between AddRow and
    ''' EditRow.
    ''' </summary>
    Private ReadOnly _userOperation As Action
    ''' <summary>
    ''' Loads the currency list into both currency combos. If the list is empty, it shows an error
    ''' and binds nothing, so the later lookups in the constructor find no row.
    ''' </summary>
    Private Sub ReadValw()

        Dim qi As BCCAS.Security.ExecuteQueryInfo =
            BCCAS.Security.Sql.ExecuteQuery(BCCAS.Current.Sql.NewSqlCommand("dbo.VALW_SELECT", CommandType.StoredProcedure))

        If qi.Status = BCCAS.Security.ExecuteCommandStatus.OK Then
            If qi.DT.Rows.Count = 0 Then
                BCCAS.Message.Error("Заполните справочник кодов валют.", "")
                Exit Sub
            End If
            cmbVALK.DataSource = qi.DT

            ' cmbNameVALK binds to a copy, so sorting it by NAMEV does not reorder the list shown
            ' in cmbVALK.
            Dim Sorted_Table As DataTable = qi.DT.Copy()

            Dim viewVALK As New BindingSource(Sorted_Table, "")
            viewVALK.Sort = "NAMEV ASC"
            cmbNameVALK.DataSource = viewVALK
        Else
            BCCAS.Message.Error("Ошибка чтения справочника кодов валют.", qi.Error, Me.Text)
        End If

    End Sub

    Private Sub ReadPogashen()

        Dim command As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.POGASHEN_SELECT", CommandType.StoredProcedure)
        command.Parameters.AddWithValue("@TYPE_PRIZ", 2)

        Dim qi As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(command)

        If qi.Status = BCCAS.Security.ExecuteCommandStatus.OK Then

            If qi.DT.Rows.Count = 0 Then
                BCCAS.Message.Error("Заполните справочник кодов сроков погашения.", "")
                Exit Sub
            End If

            ' Display and value members are set before DataSource, so the binding uses NAMEPOG and
            ' KOD from the start. SelectedValue is then the KOD saved in btnSave_Click.
            cmbKODP.DisplayMember = "NAMEPOG"
            cmbKODP.ValueMember = "KOD"

            cmbKODP.DataSource = qi.DT

        Else
            BCCAS.Message.Error("Ошибка чтения информации из справочника кодов сроков погашения.", qi.Error, Me.Text)
        End If

    End Sub

    Sub New(action As Action, ByRef gridTransh As BCCAS.Data.GridView, ByVal valk As String)


        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

        SetLeaveEventOnTextBoxControls(Me)

        _userOperation = action
        _gridTransh = gridTransh
        _valk = valk

        ' The lists must be bound before the Select Case below, because it looks up items in them.
        ReadValw()
        ReadPogashen()

        ResetControls(Me)

        Select Case action
            Case Action.Insert
                Me.Text = "Добавление сведений о сумме и сроке привлечения (предоставления) транша"
                btnSave.Text = "Добавить"
                ' Both combos are matched on KOD against the contract currency. If no row matches,
                ' the selection becomes Nothing.
                cmbVALK.SelectedItem = DirectCast(cmbVALK.Items, IEnumerable).Cast(Of DataRowView).FirstOrDefault(Function(r) r("KOD") = valk)
                cmbNameVALK.SelectedItem = DirectCast(cmbNameVALK.Items, IEnumerable).Cast(Of DataRowView).FirstOrDefault(Function(r) r("KOD") = valk)
            Case Action.Edit
                Me.Text = "Коррекция сведений о сумме и сроке привлечения (предоставления) транша"
                btnSave.Text = "Сохранить"
                ' Edit mode reads every field from the grid's current row, so the caller must have
                ' a row selected.
                Dim idxRow As Integer = gridTransh.CurrentRow.Index
                Me.cmbVALK.SelectedItem = DirectCast(cmbVALK.Items, IEnumerable).Cast(Of DataRowView).FirstOrDefault(Function(r) r("KOD") = _gridTransh.Item("TRANSH_VALK", idxRow).FormattedValue)
                Me.cmbNameVALK.SelectedItem = DirectCast(cmbNameVALK.Items, IEnumerable).Cast(Of DataRowView).FirstOrDefault(Function(r) r("KOD") = _gridTransh.Item("TRANSH_VALK", idxRow).FormattedValue)
                Me.tbSUM_TR.Text = gridTransh.Item("SUM_TR", idxRow).FormattedValue
                Me.cmbKODP.SelectedItem = DirectCast(cmbKODP.Items, IEnumerable).OfType(Of DataRowView).FirstOrDefault(Function(r) r("KOD") = _gridTransh.Item("KODP", idxRow).FormattedValue)
                Me.tbD_OZHID.Text = gridTransh.Item("TRANSH_D_OZHID", idxRow).FormattedValue
        End Select

        SetLabelsBold(Me)

        AddHandlerKeyDown(Me) 'пока для всех

    End Sub

    ''' <summary>
    ''' Walks nested containers recursively and attaches Enter handling to each tab-stop control
    ''' except buttons, so Enter on a button still clicks it.
    ''' </summary>
    Private Sub AddHandlerKeyDown(ByVal parent As Control)

        For Each ctrl As Control In parent.Controls
            If ctrl.TabStop And Not TypeOf ctrl Is Button Then
                AddHandler ctrl.KeyDown, AddressOf Control_KeyDown
            End If

            If ctrl.Controls.Count > 0 Then
                AddHandlerKeyDown(ctrl)
            End If
        Next

    End Sub
    Public Sub Control_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)

        If Not TypeOf sender Is Button AndAlso e.KeyCode = Keys.Enter Then

            ' Marking the key handled stops the control's default Enter behaviour.
            e.Handled = True

            ' The expected date is the last input, so Enter there wraps focus back to the currency
            ' code instead of moving on to the buttons.
            If sender.Equals(Me.tbD_OZHID) Then
                Me.cmbVALK.Focus()
            Else
                Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns False after showing a warning and selecting the offending control. cntrlFocused
    ''' records which control to select when an exception is caught.
    ''' </summary>
    Private Function Check() As Boolean

        Dim cntrlFocused As Control = Nothing

        Try

            ' An empty sum is stored as "0" and is not reported as an error.
            If tbSUM_TR.Text.Trim.Length = 0 Then
                tbSUM_TR.Text = "0"
            Else
                cntrlFocused = tbSUM_TR
                ' A parse failure in CDbl and a negative value both end up as the same message.
                Try
                    If CDbl(tbSUM_TR.Text) < 0 Then
                        Throw New Exception("Некорректное значение суммы.")
                    End If
                Catch ex As Exception
                    Throw New Exception("Некорректное значение суммы.")
                End Try
            End If

            'код срока привлечения
            If cmbKODP.Text.Trim.Length = 0 Then
                cntrlFocused = cmbKODP
                Throw New Exception("Укажите код срока привлечения (предоставления) транша.")
            End If

            'код валюты 
            cntrlFocused = cmbVALK
            ' Checks run in order: empty code, then a code that is not in the list, then a code
            ' different from the contract currency, which needs the user's confirmation.
            If cmbVALK.Text.Trim.Length = 0 Then
                Throw New Exception("Укажите код валюты кредитного договора.")
            ElseIf cmbVALK.FindStringExact(cmbVALK.Text) = -1 Then
                Throw New Exception("Код валюты " & cmbVALK.Text & " отсутствует в справочнике.")
            ElseIf Not cmbVALK.Text.Trim = _valk AndAlso
                    BCCAS.Message.Question("Код валюты кредитного договора в информации транша не соответствует коду валюты цены кредитного договора.",
                                            "Продолжить?", Me.Text, True) =
                                                DialogResult.No Then
                ' An empty message means the user declined. The catch then shows no warning but
                ' still returns False and focuses the combo.
                Throw New Exception("")
            End If

        Catch ex As Exception
            If Not String.IsNullOrEmpty(ex.Message) Then
                BCCAS.Message.Warning(ex.Message, Me.Text)
            End If
            SelectTextInControl(cntrlFocused)
            Return False
        End Try

        Return True

    End Function
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click

        If Not Check() Then Exit Sub

        ' The keys must match the grid's column names, because the dictionary is handed to AddRow
        ' or EditRow.
        Dim row As New Dictionary(Of String, Object) From {
            {"TRANSH_VALK", cmbVALK.Text},
            {"NAME_VALK", cmbNameVALK.Text},
            {"SUM_TR", If(tbSUM_TR.Text.Trim.Length = 0, DBNull.Value, CDbl(tbSUM_TR.Text.Trim))},
            {"KODP", cmbKODP.SelectedValue},
            {"TRANSH_D_OZHID", If(tbD_OZHID.Text.Trim.Length = 0, DBNull.Value,
                                  BCCAS.Convert.Date.FromString(tbD_OZHID.Text.Trim, "dd.MM.yyyy"))}
                            }

        If _userOperation = Action.Insert Then
            Dim nID As Integer = 1

            If _gridTransh.RowCount > 0 Then
                ' The new ID is the grid's largest TRANSH_ID plus one. For example, IDs 1 and 3
                ' give 4, and an empty grid gives 1.
                nID = (Aggregate r As DataGridViewRow In _gridTransh.Rows Into Max(CInt(r.Cells("TRANSH_ID").Value))) + 1
            End If

            row.Add("TRANSH_ID", nID)
            ' New rows start with no TRANSH_UNI_ID or TRANSH_MIGRATE_SURROGAT value.
            row.Add("TRANSH_UNI_ID", DBNull.Value)
            row.Add("TRANSH_MIGRATE_SURROGAT", DBNull.Value)

            _gridTransh.AddRow(row)
        Else
            _gridTransh.EditRow(_gridTransh.CurrentRow.Index, row)
        End If

        Me.Close()

    End Sub

    Private Sub cmbVALK_TextChanged(sender As System.Object, e As System.EventArgs) Handles cmbVALK.TextChanged

        ' Syncing only while cmbVALK has focus keeps the programmatic change of cmbNameVALK from
        ' echoing back.
        If cmbVALK.Focused Then
            cmbNameVALK.SelectedItem = DirectCast(cmbNameVALK.Items, IEnumerable).Cast(Of DataRowView).FirstOrDefault(Function(r) r("KOD") = cmbVALK.Text)
        End If

    End Sub
    ''' <summary>
    ''' Runs after focus leaves the combo. A non-empty code that matches no list entry is reported,
    ''' and focus is sent back to the combo.
    ''' </summary>
    Private Sub cmbVALK_Validated(sender As Object, e As EventArgs) Handles cmbVALK.Validated

        If cmbVALK.Text.Trim.Length > 0 And cmbVALK.FindStringExact(cmbVALK.Text) = -1 Then
            BCCAS.Message.Error("Код валюты " & cmbVALK.Text & " отсутствует в справочнике.", "")
            cmbVALK.Focus()
        End If

    End Sub
    Private Sub cmbNameVALK_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles cmbNameVALK.SelectedValueChanged

        If cmbNameVALK.Focused Then
            ' Selects the cmbVALK row whose KOD equals the chosen name's SelectedValue. The focus
            ' check keeps it from acting on changes made by cmbVALK_TextChanged.
            cmbVALK.SelectedItem = DirectCast(cmbVALK.Items, IEnumerable).Cast(Of DataRowView).First(Function(r) r("KOD") = cmbNameVALK.SelectedValue)
        End If

    End Sub

    Private Sub tbSUM_TR_LostFocus(sender As System.Object, e As System.EventArgs) Handles tbSUM_TR.LostFocus

        FormatInputSum(tbSUM_TR, 16)

    End Sub
    Private Sub tbSUM_TR_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbSUM_TR.TextChanged

        ' Filters the sum on every keystroke; tbSUM_TR_LostFocus formats it when focus leaves.
        FiltrInputSum(tbSUM_TR)

    End Sub

    Private Sub tbD_OZHID_LostFocus(sender As System.Object, e As System.EventArgs) Handles tbD_OZHID.LostFocus

        FormatInputDate(tbD_OZHID, True)

    End Sub
    Private Sub tbD_OZHID_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbD_OZHID.TextChanged

        ' The date is filtered while typing and formatted on LostFocus. btnSave_Click later parses
        ' it as dd.MM.yyyy.
        FiltrInputDate(tbD_OZHID)

    End Sub
    ''' <summary>
    ''' The contract currency code from the constructor. It is the default in Insert mode and the
    ''' reference for Check's mismatch question.
    ''' </summary>
    Private _valk As String

End Class

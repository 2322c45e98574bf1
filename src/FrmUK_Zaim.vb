''' <summary>
''' A dialog that adds or edits one row of the caller's loan grid. The constructor loads the
''' resident's counterparties into cmbPartners through a stored procedure. It then either clears the
''' fields (Insert) or copies them from the grid's current row (Edit). Save runs Check, builds a
''' dictionary keyed by grid column names, and either appends it with a new ZAIM_ID or overwrites
''' the current row before closing. The change handlers keep the dependent display fields in step:
''' partner code and name, currency name, and the formatting of the amount fields.
''' </summary>
Public Class FrmUK_Zaim

    ''' <summary>
    ''' The caller's grid; the form writes rows into it directly, so Save needs no return value.
    ''' </summary>
    Private ReadOnly _gridZaim As BCCAS.Data.GridView
    Private ReadOnly _userOperation As Action
    Private _resident_id As Integer
    ''' <summary>
    ''' The contract's currency code; Check compares the entered currency against it.
    ''' </summary>
    Private _valk As String


    ''' <summary>
    ''' Loads counterparties for the current bank and _resident_id. On success the result table
    ''' becomes the combo's data source. On failure an error is shown and the combo gets no items,
    ''' so the Edit lookup below finds nothing.
    ''' </summary>
    Private Sub ReadPartners()
        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT", CommandType.StoredProcedure)
        Dim parameters = cmd.Parameters
        parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        parameters.AddWithValue("@RESIDENT_ID", _resident_id)
        Dim sqlResult = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If sqlResult.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
            cmbPartners.DataSource = sqlResult.DT
        Else
            BCCAS.Message.Error("Ошибка чтения информации контрагентов Клиента Банка.", sqlResult.Error, Me.Text)
        End If
    End Sub

    Public Sub New(ByVal action As Action _
                 , ByVal resident_id As Integer _
                 , ByRef gridZaim As BCCAS.Data.GridView _
                 , ByVal valk As String)
        ' Этот вызов является обязательным.
        InitializeComponent()
        SetLeaveEventOnTextBoxControls(Me)
        _userOperation = action
        ' Must be set before ReadPartners, which passes it as @RESIDENT_ID.
        _resident_id = resident_id
        _gridZaim = gridZaim
        _valk = valk
        ' Must run before the Edit branch, which searches cmbPartners.Items for the stored
        ' partner.
        ReadPartners()
        Select Case action
            Case Action.Insert
                Me.Text = "Добавление сведений о привлечении кредита (займа)"
                btnSave.Text = "Добавить"
                ' Binding a DataSource selects the first item, so the selection is cleared to make
                ' the user choose a partner.
                cmbPartners.SelectedIndex = -1
                cmbPartners.Text = ""
                tbVALK.Text = valk
            Case Action.Edit
                Me.Text = "Коррекция сведений о привлечении кредита (займа)"
                btnSave.Text = "Сохранить"
                ' Edit requires the grid to have a current row.
                Dim iRow As Integer = gridZaim.CurrentRow.Index
                Dim partner_id = CInt(gridZaim.Item("ZAIM_PARTNER_ID", iRow).FormattedValue)
                ' Matches the grid's ZAIM_PARTNER_ID against PARTNER_ID. If no row matches,
                ' FirstOrDefault yields Nothing and no partner is selected.
                cmbPartners.SelectedItem = (From r In cmbPartners.Items.Cast(Of DataRowView) Where r.Item("PARTNER_ID") = partner_id).FirstOrDefault
                ' Assigning tbVALK.Text fires tbVALK_TextChanged, which fills in the currency
                ' name.
                tbVALK.Text = gridZaim.Item("ZAIM_VALK", iRow).FormattedValue
                tbSUMP.Text = gridZaim.Item("ZAIM_SUMP", iRow).FormattedValue
                tbSUM_PROC.Text = gridZaim.Item("ZAIM_SUM_PROC", iRow).FormattedValue
        End Select
        Common.SetLabelsBold(Me)
        AddHandlerKeyDown(Me)
    End Sub

    ''' <summary>
    ''' Walks the control tree recursively and attaches Control_KeyDown to every tab-stop control
    ''' that is not a button, so Enter moves focus anywhere in the form.
    ''' </summary>
    Private Sub AddHandlerKeyDown(ByVal parent As Control)
        For Each ctrl As Control In parent.Controls
            If ctrl.TabStop And Not TypeOf ctrl Is Button Then
                AddHandler ctrl.KeyDown, AddressOf Me.Control_KeyDown
            End If
            If ctrl.Controls.Count > 0 Then
                AddHandlerKeyDown(ctrl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Enter advances to the next tab-stop control, wrapping around. From tbSUM_PROC, the last
    ''' input, it jumps back to cmbPartners. Setting e.Handled suppresses the control's own Enter
    ''' handling.
    ''' </summary>
    Public Sub Control_KeyDown(sender As Object,
                               e As KeyEventArgs)
        If Not TypeOf sender Is Button _
            AndAlso e.KeyCode = Keys.Enter Then
            e.Handled = True
            If sender.Equals(tbSUM_PROC) Then
                cmbPartners.Focus()
            Else
                Me.SelectNextControl(ctl:=sender,
                     forward:=True,
                     tabStopOnly:=True,
                     nested:=True,
                     wrap:=True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates fields in screen order and stops at the first failure. Each failure throws; the
    ''' catch shows the message and selects the text of the control last stored in ctrl. The
    ''' function returns True only when every check passes.
    ''' </summary>
    Private Function Check() As Boolean
        Dim ctrl As Control = Nothing
        Try
            If cmbPartners.Text.Length = 0 Then
                ctrl = cmbPartners
                Throw New Exception("Укажите нерезидента.")
            End If
            ctrl = tbVALK
            If tbVALK.Text.Trim.Length = 0 Then
                Throw New Exception("Отсутствует код валюты цены.")
            End If
            ' On a currency mismatch, answering Yes replaces the entry with the contract currency
            ' and continues. Answering No throws an empty message, which skips the warning and
            ' only refocuses tbVALK.
            If Not tbVALK.Text.Trim = _valk Then
                If BCCAS.Message.Question("Код валюты цены кредита (займа) не соответствует коду валюты цены кредитного договора.",
                              "Изменить код валюты цены кредита (займа)?", Me.Text, True) = DialogResult.Yes Then
                    tbVALK.Text = _valk
                Else
                    Throw New Exception("")
                End If
            End If
            ctrl = tbSUMP
            ' Exactly one of amount or share must be filled. Both empty fails here; both filled
            ' fails further down.
            If tbSUMP.Text.Trim.Length = 0 AndAlso tbSUM_PROC.Text.Trim.Length = 0 Then
                Throw New Exception("Укажите предоставляемую сумму или долю в общей сумме кредита (займа).")
            End If
            If tbSUMP.Text.Trim.Length > 0 Then
                ' The inner Try turns a CDbl conversion failure, such as "abc", into the same
                ' message. Values like "0" or "-5" are rejected as well.
                Try
                    If CDbl(tbSUMP.Text) <= 0 Then
                        Throw New Exception("Некорректное значение предоставляемой суммы.")
                    End If
                Catch ex As Exception
                    Throw New Exception("Некорректное значение предоставляемой суммы.")
                End Try
            End If
            ctrl = tbSUM_PROC
            If tbSUMP.Text.Trim.Length > 0 AndAlso tbSUM_PROC.Text.Trim.Length > 0 Then
                Throw New Exception("Предоставляемая сумма заполняется в случае отсутствия информации о доле в общей сумме займа.")
            End If
            If tbSUM_PROC.Text.Trim.Length > 0 Then
                Try
                    If CDbl(tbSUM_PROC.Text) <= 0 Then
                        Throw New Exception("Некорректное значение доли в общей сумме кредита (займа).")
                    End If
                Catch ex As Exception
                    Throw New Exception("Некорректное значение доли в общей сумме кредита (займа).")
                End Try
            End If
        Catch ex As Exception
            If Not String.IsNullOrEmpty(ex.Message) Then
                BCCAS.Message.Warning(ex.Message, Me.Text)
            End If
            VK.SelectTextInControl(ctrl)
            Return False
        End Try
        Check = True
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Check() Then
            ' Keys are grid column names. Empty text fields are stored as DBNull rather than empty
            ' strings.
            Dim newRow As New Dictionary(Of String, Object)() From {
                {"ZAIM_PARTNER_ID", cmbPartners.SelectedValue},
                {"ZAIM_NAMEP", cmbPartners.Text},
                {"ZAIM_KODS", If(tbKODStr.Text.Trim.Length = 0,
                                DBNull.Value, tbKODStr.Text.Trim)},
                {"ZAIM_VALK", If(tbVALK.Text.Trim.Length = 0,
                                DBNull.Value, tbVALK.Text.Trim)},
                {"ZAIM_SUMP",
                 If(tbSUMP.Text.Trim.Length = 0, DBNull.Value, CDbl(tbSUMP.Text.Trim))},
                {"ZAIM_SUM_PROC",
                 If(tbSUM_PROC.Text.Trim.Length = 0, DBNull.Value, CDbl(tbSUM_PROC.Text.Trim))}
                }
            With newRow
                Select Case _userOperation
                    Case Action.Insert
                        ' наибольший порядковый номер строки в таблице
                        Dim iRowNumber = 1
                        If _gridZaim.RowCount > 0 Then
                            ' The new ZAIM_ID is the largest existing ZAIM_ID plus one. For
                            ' example, IDs 1, 2 and 5 give 6; an empty grid keeps 1.
                            iRowNumber = (From r As DataGridViewRow In _gridZaim.Rows _
                                          Select r.Cells("ZAIM_ID").Value).Max + 1
                        End If
                        newRow.Add("ZAIM_ID", iRowNumber)
                        ' New rows carry DBNull for these two columns.
                        newRow.Add("ZAIM_UNI_ID", DBNull.Value)
                        newRow.Add("ZAIM_MIGRATE_SURROGAT", DBNull.Value)
                        _gridZaim.AddRow(newRow)
                    Case Else
                        ' Covers Edit. It overwrites the grid's current row, relying on it still
                        ' being the row loaded in the constructor.
                        _gridZaim.EditRow(_gridZaim.CurrentRow.Index, newRow)
                End Select
            End With
            Me.Close()
        End If
    End Sub

    Private Sub cmbPartners_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPartners.SelectedIndexChanged
        If Not cmbPartners.SelectedItem Is Nothing Then
            ' Copies KODS and NAMES from the selected DataRowView. tbKODStr is later saved as
            ' ZAIM_KODS.
            tbKODStr.Text = CStr(CType(cmbPartners.SelectedItem, DataRowView).Item("KODS"))
            tbNameSTR.Text = CStr(CType(cmbPartners.SelectedItem, DataRowView).Item("NAMES"))
        Else
            tbKODStr.Text = ""
            tbNameSTR.Text = ""
        End If
    End Sub

    Private Sub tbVALK_TextChanged(sender As Object, e As EventArgs) Handles tbVALK.TextChanged
        Dim valutaName As String = ""
        Dim codeValuta As String = ""
        tbNameVALK.Text = ""
        ' The currency name is shown only when the lookup succeeds; otherwise the name field stays
        ' empty.
        If ReadValutaName(tbVALK.Text, valutaName, codeValuta) = BCCAS.Security.ExecuteCommandStatus.Success Then
            tbNameVALK.Text = valutaName
        End If
    End Sub

    Private Sub tbSUMP_LostFocus(sender As Object, e As System.EventArgs) Handles tbSUMP.LostFocus
        ' Reformats the amount when focus leaves; the TextChanged handler below filters input on
        ' each edit.
        Common.FormatInputSum(tbSUMP, 16)
    End Sub

    Private Sub tbSUMP_TextChanged(sender As Object, e As System.EventArgs) Handles tbSUMP.TextChanged
        Common.FiltrInputSum(tbSUMP)
    End Sub

    Private Sub tbSUM_PROC_LostFocus(sender As Object, e As System.EventArgs) Handles tbSUM_PROC.LostFocus
        ' The share field uses its own formatting and filtering routines, separate from those for
        ' the amount.
        Common.FormatInputKURS(tbSUM_PROC)
    End Sub

    Private Sub tbSUM_PROC_TextChanged(sender As Object, e As System.EventArgs) Handles tbSUM_PROC.TextChanged
        Common.FiltrInputSumKURS(tbSUM_PROC)
    End Sub
End Class

' A dialog that adds or edits one payment row in a repayment schedule held in a grid passed in by
' the caller. The constructor loads the currency list into two linked combo boxes. For an insert
' it preselects the given currency; for an edit it copies the grid's current row into the inputs.
' Saving runs Check, builds a map from column name to value with DBNull for blank fields, then
' either appends it with a new GRAF_ID or overwrites the current grid row, and closes the form.
' Event handlers keep the code and name combos in step and filter and format the date and sum
' text.
Imports System.Data.SqlClient
Imports BCCAS

Public Class FrmUK_GrafVozvr
    ''' <summary>
    ''' This is the caller's grid. The edit branch of the constructor and the save both use its
    ''' CurrentRow, so an edit writes back to whichever row is current when Save is pressed.
    ''' </summary>
    Private ReadOnly _gridGrafVozvr As Data.GridView
    Private ReadOnly _userOperation As Action
    Private _valk As String

    ''' <summary>
    ''' Binds both currency combos to the result of dbo.VALW_SELECT. If the query fails or returns
    ''' no rows, it shows an error and leaves the combos unbound, and the constructor carries on.
    ''' </summary>
    Private Sub ReadValw()
        Dim result = Security.Sql.ExecuteQuery(Current.Sql.NewSqlCommand("dbo.VALW_SELECT", CommandType.StoredProcedure))
        If result.Status = Security.ExecuteCommandStatus.Success Then

            If result.DT.Rows.Count = 0 Then
                Message.[Error]("Заполните справочник кодов валют.", "")
                Return
            End If

            cmbVALK.DataSource = result.DT

            ' The name combo gets a copy of the table. Binding the same table twice on one form
            ' would share a currency manager and move both selections together, so here the two
            ' are kept in step by the event handlers instead.
            cmbNameVALK.DataSource = result.DT.Copy

        Else
            Message.[Error]("Ошибка чтения справочника кодов валют.", result.[Error], Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' The action chooses insert or edit mode, and fromOplata only changes the window icon. The
    ''' grid parameter is only stored.
    ''' </summary>
    Public Sub New(action As Action, ByRef gridGrafVozvr As Data.GridView, valk As String, Optional fromOplata As Boolean = False)

        ' Этот вызов является обязательным для конструктора.
        InitializeComponent()

        SetLeaveEventOnTextBoxControls(CType(Me, Control))

        ' Добавьте все инициализирующие действия после вызова InitializeComponent().
        Me._gridGrafVozvr = gridGrafVozvr
        Me._userOperation = action
        Me._valk = valk

        ' Must run before the Select below, because preselecting a currency needs the combos to
        ' already hold their items.
        Call ReadValw()

        ResetControls(Me)

        Select Case action
            Case Action.Insert
                Me.Text = "Добавление сведений о платеже"
                Me.btnSave.Text = "Добавить"
                ' Finds the row whose KOD equals valk. If no row matches, FirstOrDefault yields
                ' Nothing and the combo is left with no selection.
                Me.cmbVALK.SelectedItem = Me.cmbVALK.Items.Cast(Of DataRowView)().FirstOrDefault(Function(r) r("KOD") = valk)
                Me.cmbNameVALK.SelectedItem = Me.cmbNameVALK.Items.Cast(Of DataRowView)().FirstOrDefault(Function(r) r("KOD") = valk)

            Case Action.Edit
                Me.Text = "Коррекция сведений о платеже"
                Me.btnSave.Text = "Сохранить"
                ' Edit mode needs a current grid row. The inputs receive FormattedValue, so they
                ' hold the grid's display text rather than the raw values.
                Dim selectedRow = gridGrafVozvr.CurrentRow.Index
                Me.tbD_VOZV.Text = gridGrafVozvr("D_VOZV", selectedRow).FormattedValue
                Me.tbSUM_VOZV.Text = gridGrafVozvr("SUM_VOZV", selectedRow).FormattedValue
                Me.tbD_PROC.Text = gridGrafVozvr("D_PROC", selectedRow).FormattedValue
                Me.tbSUM_PROC.Text = gridGrafVozvr("SUM_PROC", selectedRow).FormattedValue
                ' The currency is matched by comparing KOD with the formatted text of the
                ' GRAF_VALK cell.
                Me.cmbVALK.SelectedItem = Me.cmbVALK.Items.Cast(Of DataRowView)().FirstOrDefault(Function(r) r("KOD") = Me._gridGrafVozvr("GRAF_VALK", selectedRow).FormattedValue)
                Me.cmbNameVALK.SelectedItem = Me.cmbNameVALK.Items.Cast(Of DataRowView)().FirstOrDefault(Function(r) r("KOD") = Me._gridGrafVozvr("GRAF_VALK", selectedRow).FormattedValue)
                Me.tbOS_USL.Text = gridGrafVozvr("OS_USL", selectedRow).FormattedValue

        End Select

        SetLabelsBold(CType(Me, Control))

        AddHandlerKeyDown(Me)

        If fromOplata Then
            Me.Icon = My.Resources.ico_Oplata
        End If
    End Sub

    ''' <summary>
    ''' Walks nested containers recursively and attaches Control_KeyDown to every tab-stop control
    ''' that is not a button.
    ''' </summary>
    Private Sub AddHandlerKeyDown(parent As Control)
        For Each c As Control In parent.Controls
            If c.TabStop And TypeOf (c) IsNot Button Then AddHandler c.KeyDown, AddressOf Control_KeyDown
            If c.Controls.Count > 0 Then AddHandlerKeyDown(c)
        Next
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next tab-stop control, wrapping at the end. From tbOS_USL it jumps
    ''' back to cmbVALK instead. Setting Handled stops the key from being processed further.
    ''' </summary>
    Public Sub Control_KeyDown(sender As Object, e As KeyEventArgs)
        If (TypeOf (sender) Is Button) Then
            Exit Sub
        End If

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If sender.Equals(tbOS_USL) Then
                cmbVALK.Focus()
            Else

                Me.SelectNextControl(sender, True, True, True, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Each rule sets ctrl and throws, and the single outer Catch shows the message and selects
    ''' ctrl, so only the first failed rule is reported. At least one of the four payment fields
    ''' must be filled. A date without a sum fails, and a sum must be a positive number and needs
    ''' its date. For example, an empty D_VOZV with SUM_VOZV "100" passes the number check but then
    ''' fails on the missing date, and focus goes to tbD_VOZV.
    ''' </summary>
    Private Function Check() As Boolean
        Dim ctrl As Control = Nothing
        Try
            If cmbVALK.Text.Trim.Length = 0 Then
                ctrl = cmbVALK
                Throw New Exception("Отсутствует код валюты цены кредитного договора.")
            End If

            If cmbNameVALK.Text.Trim.Length = 0 Then
                ctrl = cmbVALK
                Throw New Exception("Код валюты цены кредитного договора отсутствует в справочнике.")
            End If

            If tbD_VOZV.Text.Trim.Length = 0 And tbSUM_VOZV.Text.Trim.Length = 0 And tbD_PROC.Text.Trim.Length = 0 And tbSUM_PROC.Text.Trim.Length = 0 Then
                ctrl = tbD_VOZV
                Throw New Exception("Заполните информацию по погашению основного долга или в счёт процентных платежей.")
            End If

            If tbD_VOZV.Text.Trim.Length > 0 AndAlso tbSUM_VOZV.Text.Trim.Length = 0 Then
                ctrl = tbSUM_VOZV
                Throw New Exception("Отсутствует сумма платежа (в погашение основного долга).")
            End If
            If tbSUM_VOZV.Text.Trim.Length > 0 Then
                ctrl = tbSUM_VOZV
                ' Text that CDbl cannot parse, such as "abc", and a value of zero or below both
                ' end in the same message, because the inner Catch also catches the throw inside
                ' the Try.
                Try
                    If CDbl(tbSUM_VOZV.Text) <= 0 Then
                        Throw New Exception("Некорректное значение суммы платежа (в погашение основного долга).")
                    End If
                Catch ex As Exception
                    Throw New Exception("Некорректное значение суммы платежа (в погашение основного долга).")
                End Try
                If tbD_VOZV.Text.Trim.Length = 0 Then
                    ctrl = tbD_VOZV
                    Throw New Exception("Отсутствует дата (в погашение основного долга).")
                End If
            End If

            If tbD_PROC.Text.Trim.Length > 0 AndAlso tbSUM_PROC.Text.Trim.Length = 0 Then
                ctrl = tbSUM_PROC
                Throw New Exception("Отсутствует сумма (в счёт процентных платежей).")
            End If
            If tbSUM_PROC.Text.Trim.Length > 0 Then
                ctrl = tbSUM_PROC
                Try
                    If CDbl(tbSUM_PROC.Text) <= 0 Then
                        Throw New Exception("Некорректное значение суммы (в счёт процентных платежей).")
                    End If
                Catch ex As Exception
                    Throw New Exception("Некорректное значение суммы (в счёт процентных платежей).")
                End Try
                If tbD_PROC.Text.Trim.Length = 0 Then
                    ctrl = tbD_PROC
                    Throw New Exception("Отсутствует дата (в счёт процентных платежей).")
                End If
            End If
        Catch ex As Exception
            If Not String.IsNullOrEmpty(ex.Message) Then
                Message.Warning(ex.Message, Me.Text)
            End If
            SelectTextInControl(ctrl)
            Return False
        End Try

        Return True
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Not Check() Then Exit Sub

        ' Keys are grid column names. Dates are parsed as dd.MM.yyyy, so the date boxes must hold
        ' that form, which their LostFocus formatting produces.
        Dim row As New Dictionary(Of String, Object) From {
            {"D_VOZV", If(tbD_VOZV.Text.Trim.Length = 0, DBNull.Value, Convert.Date.FromString(tbD_VOZV.Text.Trim, "dd.MM.yyyy"))},
            {"SUM_VOZV", If(tbSUM_VOZV.Text.Trim.Length = 0, DBNull.Value, CDbl(tbSUM_VOZV.Text.Trim))},
            {"D_PROC", If(tbD_PROC.Text.Trim.Length = 0, DBNull.Value, Convert.Date.FromString(tbD_PROC.Text.Trim, "dd.MM.yyyy"))},
            {"SUM_PROC", If(tbSUM_PROC.Text.Trim.Length = 0, DBNull.Value, CDbl(tbSUM_PROC.Text.Trim))}
        }

        row.Add("GRAF_VALK", If(cmbVALK.Text.Trim.Length = 0, DBNull.Value, cmbVALK.Text.Trim))
        row.Add("OS_USL", If(tbOS_USL.Text.Trim.Length = 0, DBNull.Value, tbOS_USL.Text.Trim))

        Select Case _userOperation
            Case Action.Insert
                Dim maxId As Integer = 1
                If _gridGrafVozvr.RowCount > 0 Then
                    ' The new id is the largest existing GRAF_ID plus one. For example, ids 1, 2
                    ' and 5 give 6, and an empty grid gives 1.
                    maxId = _gridGrafVozvr.Rows.Cast(Of DataGridViewRow).Max(Function(r) r.Cells("GRAF_ID").Value) + 1
                End If
                row.Add("GRAF_ID", maxId)
                ' New rows start with no values in these two columns.
                row.Add("GRAF_UNI_ID", DBNull.Value)
                row.Add("GRAF_MIGRATE_SURROGAT", DBNull.Value)

                _gridGrafVozvr.AddRow(row)
            Case Else
                ' Any action other than Insert overwrites the row that is current at save time.
                _gridGrafVozvr.EditRow(_gridGrafVozvr.CurrentRow.Index, row)
        End Select

        Close()
    End Sub

    Private Sub cmbVALK_TextChanged(sender As Object, e As EventArgs) Handles cmbVALK.TextChanged
        ' The Focused check means only typing by the user syncs the name combo. Selections set in
        ' code by the other handler do not echo back.
        If cmbVALK.Focused Then
            Me.cmbNameVALK.SelectedItem = Me.cmbNameVALK.Items.Cast(Of DataRowView)().FirstOrDefault(Function(r) r("KOD") = cmbVALK.Text)
        End If
    End Sub

    ''' <summary>
    ''' Rejects a typed code that has no exact match in the list, shows an error and returns focus
    ''' to the code combo.
    ''' </summary>
    Private Sub cmbVALK_Validated(sender As Object, e As EventArgs) Handles cmbVALK.Validated
        'Проверка правильности выбора кода валюты (без выбора из списка)
        If cmbVALK.Text.Trim.Length > 0 And cmbVALK.FindStringExact(cmbVALK.Text) = -1 Then
            Message.[Error]("Код валюты " & cmbVALK.Text & " отсутствует в справочнике.", "")
            cmbVALK.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Handles SelectedIndexChanged. It looks up the code row with the same KOD, and a match exists
    ''' because both lists come from the same query result.
    ''' </summary>
    Private Sub cmbNameVALK_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbNameVALK.SelectedIndexChanged
        If cmbNameVALK.Focused Then
            Me.cmbVALK.SelectedItem = Me.cmbVALK.Items.Cast(Of DataRowView).First(Function(r) r("KOD") = Me.cmbNameVALK.SelectedItem("KOD"))
        End If
    End Sub

    ''' <summary>
    ''' Date boxes are filtered on every text change and reformatted when focus leaves.
    ''' </summary>
    Private Sub tbD_VOZV_LostFocus(sender As Object, e As EventArgs) Handles tbD_VOZV.LostFocus
        FormatInputDateDateTime(Me.tbD_VOZV)
    End Sub

    Private Sub tbD_VOZV_TextChanged(sender As Object, e As EventArgs) Handles tbD_VOZV.TextChanged
        FiltrInputDate(Me.tbD_VOZV)
    End Sub

    ''' <summary>
    ''' Sum boxes are filtered on every text change and reformatted with an argument of 16 when
    ''' focus leaves.
    ''' </summary>
    Private Sub tbSUM_VOZV_LostFocus(sender As Object, e As EventArgs) Handles tbSUM_VOZV.LostFocus
        FormatInputSum(Me.tbSUM_VOZV, 16)
    End Sub

    Private Sub tbSUM_VOZV_TextChanged(sender As Object, e As EventArgs) Handles tbSUM_VOZV.TextChanged
        FiltrInputSum(Me.tbSUM_VOZV)
    End Sub

    Private Sub tbD_PROC_LostFocus(sender As Object, e As EventArgs) Handles tbD_PROC.LostFocus
        FormatInputDateDateTime(Me.tbD_PROC)
    End Sub

    Private Sub tbD_PROC_TextChanged(sender As Object, e As EventArgs) Handles tbD_PROC.TextChanged
        FiltrInputDate(Me.tbD_PROC)
    End Sub

    Private Sub tbSUM_PROC_LostFocus(sender As Object, e As EventArgs) Handles tbSUM_PROC.LostFocus
        FormatInputSum(Me.tbSUM_PROC, 16)
    End Sub

    Private Sub tbSUM_PROC_TextChanged(sender As Object, e As EventArgs) Handles tbSUM_PROC.TextChanged
        FiltrInputSum(Me.tbSUM_PROC)
    End Sub

End Class

' Lets the user add or edit one grid row made of a currency code, its name and an opening balance.
' The constructor loads the currency reference table into two combo boxes. For Edit, it then fills
' the controls from the grid's current row and locks the currency. The two combos stay in step
' through their change handlers. On save, Check validates the input, the values are keyed by grid
' column name, and they are written back through the grid's AddRow or EditRow before the form
' closes.
Imports BCCAS.Data

Public Class Frm664_PeriodTunerD
    Private ReadOnly _grid As GridView
    Private ReadOnly _userOperation As Action

    Public Sub New(ByVal action As Action, ByRef gridInfo As GridView)
        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()
        ' Добавьте все инициализирующие действия после вызова InitializeComponent().
        SetLeaveEventOnTextBoxControls(Me)
        _grid = gridInfo
        _userOperation = action
        ' The reference table must be bound before the Edit branch, because that branch finds
        ' combo items by their "KOD" column. If the table is empty or the query fails, the combos
        ' stay unbound.
        ReadValw()
        ResetControls(Me)
        ' Установить заголовок и текст на кнопке
        Select Case action
            Case Action.Insert
                Text = "Добавление сведений"
                btnSave.Text = "Добавить"
            Case Action.Edit
                Text = "Коррекция сведений"
                btnSave.Text = "Сохранить"
                ' Edit mode depends on the grid having a current row. The same index is used again
                ' when saving.
                Dim rowIndex As Integer = _grid.CurrentRow.Index
                ' Вывести данные выделенной строки таблицы в элементы управления на форме
                tbREST_BEG.Text = _grid.Rows(rowIndex).Cells("REST_BEGIN").FormattedValue
                ' The "KOD" column is compared with the formatted KVAL cell text. When nothing
                ' matches, FirstOrDefault returns Nothing and the combo shows no selection.
                cmbVALK.SelectedItem = cmbVALK.Items.Cast(Of DataRowView).FirstOrDefault(Function(r) r("KOD") = _grid.Rows(rowIndex).Cells("KVAL").FormattedValue)
                cmbNameVALK.SelectedItem = cmbNameVALK.Items.Cast(Of DataRowView).FirstOrDefault(Function(r) r("KOD") = _grid.Rows(rowIndex).Cells("KVAL").FormattedValue)
                cmbVALK.Enabled = False
                cmbNameVALK.Enabled = False
        End Select
        SetLabelsBold(Me)
    End Sub

    Private Sub ReadValw()
        Dim sqlCmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.VALW_SELECT", CommandType.StoredProcedure)
        Dim qi As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(sqlCmd)
        If qi.Status = BCCAS.Security.ExecuteCommandStatus.SUCCESS Then
            If qi.DT.Rows.Count = 0 Then
                BCCAS.Message.Error("Заполните справочник кодов валют.", "")
                Exit Sub
            Else
                cmbVALK.DataSource = qi.DT
                ' The second combo gets its own copy of the table. Both controls would otherwise
                ' share one binding position, so selecting in one would move the other outside the
                ' handlers' control.
                cmbNameVALK.DataSource = qi.DT.Copy()
            End If
        Else
            BCCAS.Message.Error("Ошибка чтения справочника кодов валют.", qi.Error, Me.Text)
        End If
    End Sub

    Private Function Check() As Boolean
        ' Code "643" is refused before the other checks, as the message explains.
        If cmbVALK.Text = "643" Then
            BCCAS.Message.Information("Для расчёта 1 раздела не требуется вносить информацию для кода валюты 643.", Me.Text)
            cmbVALK.Focus()
            Return False
        ElseIf tbREST_BEG.Text.Length = 0 Then
            BCCAS.Message.Information("Заполните остатки на начало отчётного периода.", Me.Text)
            tbREST_BEG.Focus()
            Return False
        ElseIf _userOperation = Action.Insert AndAlso _grid.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) r.Cells("KVAL").Value.ToString() = cmbVALK.Text) IsNot Nothing Then
            BCCAS.Message.Information("Для кода валюты " & cmbVALK.Text & " информация уже заполнена.", Me.Text)
            cmbVALK.Focus()
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Check() Then
            ' Blank fields are stored as DBNull. Text made only of spaces passes the length check
            ' in Check but becomes DBNull here after Trim. CDbl parses the balance using the
            ' current culture.
            Dim values = New Dictionary(Of String, Object) From {{"KVAL", If(cmbVALK.Text.Trim().Length <> 0, cmbVALK.Text.Trim(), DBNull.Value)}, {"NAMEV", If(cmbNameVALK.Text.Trim().Length <> 0, cmbNameVALK.Text.Trim(), DBNull.Value)}, {"REST_BEGIN", If(tbREST_BEG.Text.Trim().Length = 0, DBNull.Value, CObj(CDbl(tbREST_BEG.Text.Trim())))}}
            If _userOperation = Action.Insert Then
                _grid.AddRow(values)
            Else
                _grid.EditRow(_grid.CurrentRow.Index, values)
            End If
            Me.Close()
        End If
    End Sub

    Private Sub cmbVALK_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVALK.TextChanged
        ' Reacting only while this combo has focus keeps the name combo's handler from echoing the
        ' change back.
        If cmbVALK.Focused Then
            cmbNameVALK.SelectedItem = cmbNameVALK.Items.Cast(Of DataRowView).FirstOrDefault(Function(r) r("KOD") = cmbVALK.Text)
        End If
    End Sub

    Private Sub cmbVALK_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVALK.Validated
        ' This catches typed codes that are not in the list, then returns focus so the user can
        ' correct them.
        If cmbVALK.Text.Trim.Length > 0 And cmbVALK.FindStringExact(cmbVALK.Text) = -1 Then
            BCCAS.Message.Error("Код валюты " & cmbVALK.Text & " отсутствует в справочнике.", "")
            cmbVALK.Focus()
        End If
    End Sub

    Private Sub cmbNameVALK_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNameVALK.SelectedValueChanged
        If cmbNameVALK.Focused Then
            ' The code combo is aligned by "KOD" so both controls show the same currency.
            cmbVALK.SelectedItem = cmbVALK.Items.Cast(Of DataRowView).First(Function(r) r("KOD") = cmbNameVALK.SelectedItem("KOD"))
        End If
    End Sub

    Private Sub tbREST_BEG_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbREST_BEG.LostFocus
        FormatInputSumN3(tbREST_BEG)
    End Sub

    Private Sub tbREST_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbREST_BEG.TextChanged
        FiltrInputSumMinus(tbREST_BEG)
    End Sub

    Private Sub cmbVALK_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVALK.KeyDown
        ' Enter moves between the two input fields, and Handled stops the key's default
        ' processing.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbREST_BEG.Focus()
        End If
    End Sub

    Private Sub tbREST_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbREST_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbVALK.Focus()
        End If
    End Sub

End Class

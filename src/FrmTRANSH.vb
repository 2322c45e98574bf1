''' <summary>
''' Lets a user view, add, change and delete the tranche rows of one resident and one deal passport
''' through the stored procedures TRANSH_SELECT, TRANSH_INSERT, TRANSH_UPDATE and TRANSH_DELETE. The
''' constructor stores the two ids and two flags. Load fills the repayment-code and currency lists,
''' then calls Load_Grid, which fills a read-only grid and copies the first row into the edit
''' fields. Moving to another grid row copies that row into the sum, code, currency and date fields.
''' Add and Edit must first pass Check; then they send those fields, report the returned RC code and
''' reload the grid, while Delete confirms, sends the hidden TRANSH_ID of the current row, clears
''' the fields and reloads.
''' </summary>
Public Class FrmTRANSH

    ''' <summary>
    ''' One table style object is reused by every Load_Grid call: its column styles are cleared and
    ''' rebuilt each time, and it is passed to GetColNumberByName to find columns by name.
    ''' </summary>
    Private ts As New DataGridTableStyle
    ''' <summary>
    ''' Number of column styles Load_Grid added to ts. It is reset to zero before each rebuild and
    ''' passed with ts to GetColNumberByName, so it has to match the styles actually added.
    ''' </summary>
    Private tsColumnsCount As Integer = 0

    ''' <summary>
    ''' When True, Load hides Add, Edit and Delete and adds a note to the caption; no other code
    ''' reads it.
    ''' </summary>
    Private _PrReadOnly As Boolean
    ''' <summary>
    ''' Selects which repayment-code list Load requests: True passes 2 to POGASHENRead, False passes
    ''' 1.
    ''' </summary>
    Private _PR_138I As Boolean
    ''' <summary>
    ''' These two ids go into every stored procedure call, so every row shown, added, changed or
    ''' deleted belongs to this resident and passport pair.
    ''' </summary>
    Private _resident_id As Integer = 0
    Private _ps_id As Integer = 0

    ''' <summary>
    ''' Only stores the arguments. No data is read until the Load event, and the ids and flags stay
    ''' fixed for the life of the form.
    ''' </summary>
    Public Sub New(ByVal resident_id As Integer, ByVal ps_id As Integer, Optional ByVal prReadOnly As Boolean = False, Optional ByVal is138 As Boolean = False)
        'Вызов необходим для инициализатора форм Windows.
        InitializeComponent()
        _resident_id = resident_id
        _ps_id = ps_id
        _PrReadOnly = prReadOnly
        _PR_138I = is138
    End Sub

    Private Sub FrmTRANSH_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Audit users get the editing buttons disabled here. Load_Grid repeats this because it
        ' re-enables Edit and Delete whenever rows exist.
        If BCCAS.Current.User.IsAUDIT Then

            btnAdd.Enabled = False
            btnDel.Enabled = False
            btnEdit.Enabled = False

        End If 'If BCCAS.Current.User.IsAUDIT

        'Чтение списка кодов погашения
        cmbKODP.Items.Clear()
        ' IIf turns the flag into 2 or 1. On a zero return no code is preselected, so the user has
        ' to choose one.
        If VK.POGASHENRead(cmbKODP, CInt(IIf(_PR_138I, 2, 1))) = 0 Then   'Если в справочнике присутствуют записи
            cmbKODP.SelectedIndex = -1
        End If

        ' One call fills both currency combos, and their SelectedIndexChanged handlers later keep
        ' them at the same index, so the code and the name at each index must belong together.
        cmbVALK.Items.Clear()
        cmbNameVALK.Items.Clear()
        ' On success the first currency is preselected, and its SelectedIndexChanged handler moves
        ' the name list to the same index.
        If VK.PSVALWRead(_resident_id, _ps_id, cmbVALK, cmbNameVALK) = 0 Then
            cmbVALK.SelectedIndex = 0
        End If

        Load_Grid()

        ' Read-only mode hides the buttons outright, on top of any audit disabling above, and
        ' marks the caption.
        If _PrReadOnly Then
            btnAdd.Visible = False
            btnEdit.Visible = False
            btnDel.Visible = False
            Text = Text + " (документ закрыт для редактирования)"
        End If

    End Sub

    ''' <summary>
    ''' Reloads the grid from TRANSH_SELECT for the current bank, resident and passport. It then
    ''' rebuilds the column styles, sets the button states and, when a current row exists, shows the
    ''' first row in the edit fields. Add, Edit and Delete all call it after a change.
    ''' </summary>
    Private Sub Load_Grid()
        Dim ds As New DataSet

        Try
            ' The ids are integers turned to text with ToString. The result table is named TRANSH
            ' so that the style's MappingName below matches it.
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE TRANSH_SELECT  @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & _
             ", @RESIDENT_ID = " & _resident_id.ToString & _
             ", @PS_ID       = " & _ps_id.ToString, gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds, "TRANSH")
            ' Styles are removed before the new DataSet is bound, so the grid never pairs the new
            ' data with the old style; the rebuilt ts is added back at the end.
            gridTRANSH.TableStyles.Clear()
            gridTRANSH.DataSource = ds
            gridTRANSH.DataMember = "TRANSH"
            ' Because ts is shared, its old column styles and count are wiped before new ones are
            ' added; otherwise columns would repeat and the indexes from GetColNumberByName would
            ' shift.
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = False
            ts.MappingName = "TRANSH"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19
            tsColumnsCount = 0

            ' Edit and Delete need a current row, so they are enabled only when the query returned
            ' at least one row.
            If ds.Tables(0).Rows.Count <= 0 Then
                btnEdit.Enabled = False
                btnDel.Enabled = False
            Else
                btnEdit.Enabled = True
                btnDel.Enabled = True
            End If

            ' Applied after the row check, so a reload never gives audit users the buttons back.
            If BCCAS.Current.User.IsAUDIT Then
                btnAdd.Enabled = False
                btnDel.Enabled = False
                btnEdit.Enabled = False
            End If 'If BCCAS.Current.User.IsAUDIT

            Dim i As Integer
            ' Only the five column names below get a style. Any other column the procedure returns
            ' has no style in ts and is therefore not displayed.
            For i = 0 To ds.Tables(0).Columns.Count - 1
                Dim col As New DataGridTextBoxColumn
                col.ReadOnly = True
                col.NullText = ""
                col.Alignment = HorizontalAlignment.Left
                Select Case Trim(ds.Tables(0).Columns(i).ColumnName)
                    ' Width 0 hides TRANSH_ID but keeps it as a styled column, and that column is
                    ' how Edit and Delete read the id of the current row.
                    Case "TRANSH_ID"
                        col.HeaderText = "TRANSH_ID"
                        col.MappingName = "TRANSH_ID"
                        col.Width = 0
                        ts.GridColumnStyles.Add(col)
                        tsColumnsCount += 1
                    Case "SUM_TR"
                        col.HeaderText = "Сумма транша   "
                        col.MappingName = "SUM_TR"
                        col.Width = 180
                        col.Alignment = HorizontalAlignment.Right
                        ' N2 shows two decimals with group separators; for example, 1234.5 appears
                        ' as 1,234.50 under a culture that uses comma grouping.
                        col.Format = "N2"

                        ts.GridColumnStyles.Add(col)
                        tsColumnsCount += 1
                    Case "KODP"
                        col.HeaderText = "Код срока привлечения (предоставления) транша"
                        col.MappingName = "KODP"
                        col.Width = 150
                        col.Alignment = HorizontalAlignment.Center

                        ts.GridColumnStyles.Add(col)
                        tsColumnsCount += 1
                    Case "VALK"
                        col.HeaderText = "Валюта кредитного договора "
                        col.MappingName = "VALK"
                        col.Width = 100
                        col.Alignment = HorizontalAlignment.Center

                        ts.GridColumnStyles.Add(col)
                        tsColumnsCount += 1
                    Case "D_OZHID"
                        col.HeaderText = "Ожидаемая дата поступления транша"
                        col.MappingName = "D_OZHID"
                        col.Width = 150
                        col.Alignment = HorizontalAlignment.Center
                        ' Shown as a two-digit day, a two-digit month and a four-digit year
                        ' separated by dots, the same pattern used when filling tbD_OZHID.
                        col.Format = "dd.MM.yyyy"

                        ts.GridColumnStyles.Add(col)
                        tsColumnsCount += 1

                End Select
            Next

            gridTRANSH.TableStyles.Clear()
            gridTRANSH.TableStyles.Add(ts)
            ' Runs only when the grid reports a current row. The copy below mirrors
            ' gridTRANSH_CurrentCellChanged, so after a reload the fields match the first row.
            If gridTRANSH.CurrentRowIndex >= 0 Then
                gridTRANSH.Select(0)

                ' A null sum is shown as an empty box rather than as text taken from the cell.
                If IsDBNull(gridTRANSH(gridTRANSH.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "SUM_TR"))) Then
                    tbSUM_TR.Text = ""
                Else
                    tbSUM_TR.Text = gridTRANSH(gridTRANSH.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "SUM_TR")).ToString.Trim
                End If

                If tbSUM_TR.Text.Trim = "0" Then
                    tbSUM_TR.Text = "0"
                End If

                ' KODP uses FindString, a prefix match: a stored "5" selects the first item whose
                ' text begins with "5". VALK uses FindStringExact, so the whole item text must
                ' equal the stored code, and a miss gives -1 and clears the selection.
                cmbKODP.SelectedIndex = cmbKODP.FindString(gridTRANSH(gridTRANSH.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "KODP")).ToString.Trim)
                cmbVALK.SelectedIndex = cmbVALK.FindStringExact(gridTRANSH(gridTRANSH.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "VALK")).ToString.Trim)

                If IsDBNull(gridTRANSH(gridTRANSH.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_OZHID"))) Then
                    tbD_OZHID.Text = ""
                Else
                    tbD_OZHID.Text = Format(gridTRANSH(gridTRANSH.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_OZHID")), "dd.MM.yyyy")
                End If

            End If


        Catch ex As Exception
            ' Any failure, such as a connection error or an unexpected result shape, is reported
            ' with the full exception text.
            MsgError("Ошибка чтения информации из таблицы TRANSH. " & vbCrLf & ex.ToString, Me.Text)
        Finally
            ' Runs on success and on failure, so the shared connection is closed after each read.
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Runs Check, then inserts one tranche from the edit fields and reports the result.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim ds As New DataSet

        If Check() Then

            Try
                ' The code and currency go in as parameters, while the sum and date are first
                ' converted by FormatSumForSQL and FormatDateForSQL. TRANSH_ID and RC are passed
                ' as 0, and the procedure's first result row is expected to carry RC.
                Dim da As New SqlClient.SqlDataAdapter("EXECUTE TRANSH_INSERT @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString & _
                                                           ", @RESIDENT_ID   = " & _resident_id.ToString & _
                                                           ", @PS_ID         = " & _ps_id.ToString & _
                                                           ", @KODP          = @KODP" & _
                                                           ", @VALK          = @VALK" & _
                                                           ",  @SUM_TR        = " & FormatSumForSQL(tbSUM_TR.Text.Trim) & _
                                                           ", @D_OZHID       = " & FormatDateForSQL(tbD_OZHID.Text.Trim) & _
                                                           ", @UID" & vbTab & vbTab & "     = " & BCCAS.Current.User.UID.ToString & _
                                                           ", @TRANSH_ID     = 0, @RC            = 0", gConString)
                ' Only the first character of the trimmed combo text is sent. For example, "5 xyz"
                ' sends "5", so only the leading character of the chosen item reaches the server.
                da.SelectCommand.Parameters.AddWithValue("@KODP", Mid(cmbKODP.Text.Trim, 1, 1))
                ' Empty currency text would be sent as DBNull, though Check already rejects empty
                ' text before this point.
                da.SelectCommand.Parameters.AddWithValue("@VALK", IIf(cmbVALK.Text.Trim.Length = 0, DBNull.Value, cmbVALK.Text.Trim))
                da.SelectCommand.CommandTimeout = gCommandTimeout
                da.Fill(ds)

                ' Fill must return at least one row with an RC column; otherwise this line throws
                ' and the Catch below reports it.
                Dim lngRC As Integer = Convert.ToInt32(ds.Tables(0).Rows(0)("RC"))

                ' Zero means success, and each listed non-zero code shows its own error. Any other
                ' code shows nothing, and the grid is reloaded in every case.
                Select Case lngRC
                    Case 0
                        MsgBox("Транш добавлен.", MsgBoxStyle.Information, Me.Text)
                    Case 10
                        MsgError("Ошибка при добавлении транша.", Me.Text)
                    Case 20
                        MsgError("Ошибка при вычислении идентификатора транша.", Me.Text)
                    Case 40
                        MsgError("Кода погашения нет в справочнике.", Me.Text)
                    Case 50
                        MsgError("Код валюты отсутствует в справочнике.", Me.Text)
                    Case 100
                        MsgError("Ошибка при регистрации события.", Me.Text)
                    Case 200
                        MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Me.Text)
                End Select

                Load_Grid()
                tbSUM_TR.Focus()
            Catch ex As Exception
                MsgError("Ошибка при добавлении транша." & vbCrLf & ex.ToString, Me.Text)
            Finally
                gConString.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Follows the same flow as btnAdd_Click but updates the row whose hidden TRANSH_ID sits under
    ''' the grid's current row. This handler has no message for code 50.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim ds As New DataSet

        If Check() Then

            Try
                ' The id comes from the current grid row, while the other values come from the
                ' edit fields as the user left them.
                Dim da As New SqlClient.SqlDataAdapter("EXECUTE TRANSH_UPDATE @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString & _
                                                           ", @RESIDENT_ID   = " & _resident_id.ToString & _
                                                           ", @PS_ID         = " & _ps_id.ToString & _
                                                           ", @TRANSH_ID " & vbTab & "= " & gridTRANSH(gridTRANSH.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "TRANSH_ID")).ToString.Trim & _
                                                           ", @KODP          = @KODP" & _
                                                           ", @VALK          = @VALK" & _
                                                           ",  @SUM_TR        = " & FormatSumForSQL(tbSUM_TR.Text.Trim) & _
                                                           ", @D_OZHID       = " & FormatDateForSQL(tbD_OZHID.Text.Trim) & _
                                                           ", @UID" & vbTab & vbTab & "     = " & BCCAS.Current.User.UID.ToString & _
                                                           ", @RC            = 0", gConString)
                da.SelectCommand.Parameters.AddWithValue("@KODP", Mid(cmbKODP.Text.Trim, 1, 1))
                da.SelectCommand.Parameters.AddWithValue("@VALK", IIf(cmbVALK.Text.Trim.Length = 0, DBNull.Value, cmbVALK.Text.Trim))
                da.SelectCommand.CommandTimeout = gCommandTimeout
                da.Fill(ds)
                Dim lngRC As Integer = Convert.ToInt32(ds.Tables(0).Rows(0)("RC"))
                Select Case lngRC
                    Case 0
                        MsgBox("Транш изменен.", MsgBoxStyle.Information, Me.Text)
                    Case 10
                        MsgError("Ошибка при изменении транша.", Me.Text)
                    Case 20
                        MsgError("Ошибка при вычислении идентификатора транша.", Me.Text)
                    Case 40
                        MsgError("Кода погашения нет в справочнике.", Me.Text)
                    Case 100
                        MsgError("Ошибка при регистрации события.", Me.Text)
                    Case 200
                        MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Me.Text)
                End Select

                Load_Grid()
                tbSUM_TR.Focus()
            Catch ex As Exception
                MsgError("Ошибка при изменении транша." & vbCrLf & ex.ToString, Me.Text)
            Finally
                gConString.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Deletes the tranche under the current grid row after confirmation, then clears the fields
    ''' and reloads the grid.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim ds As New DataSet

        ' A zero or negative id counts as no selection, and the handler stops before any server
        ' call.
        If Convert.ToInt32(gridTRANSH(gridTRANSH.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "TRANSH_ID"))) <= 0 Then
            MsgBox("Транш не выбран.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        ' DefaultButton2 makes Cancel the default button, so a stray Enter does not delete the
        ' row.
        If MsgBox("Вы действительно хотите удалить транш ?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, Me.Text) = vbOK Then
            Try
                Dim da As New SqlClient.SqlDataAdapter("EXECUTE TRANSH_DELETE  @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString & _
                                                           ", @RESIDENT_ID   = " & _resident_id.ToString & _
                                                           ", @PS_ID         = " & _ps_id.ToString & _
                                                           ", @TRANSH_ID " & vbTab & "= " & gridTRANSH(gridTRANSH.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "TRANSH_ID")).ToString.Trim & _
                                                           ", @UID" & vbTab & vbTab & "     = " & BCCAS.Current.User.UID.ToString & _
                                                           ", @RC            = 0", gConString)
                da.SelectCommand.CommandTimeout = gCommandTimeout
                da.Fill(ds)
                Dim lngRC As Integer = Convert.ToInt32(ds.Tables(0).Rows(0)("RC"))
                Select Case lngRC
                    Case 0
                        MsgBox("Транш удален.", MsgBoxStyle.Information, Me.Text)
                    Case 10
                        MsgError("Ошибка при удалении транша.", Me.Text)
                    Case 100
                        MsgError("Ошибка при регистрации события.", Me.Text)
                    Case 200
                        MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Me.Text)
                End Select

                ' The fields are cleared before the reload. If rows remain, Load_Grid refills them
                ' from the first row; otherwise they stay empty.
                tbSUM_TR.Text = ""
                cmbKODP.SelectedIndex = -1
                cmbVALK.SelectedIndex = -1
                tbD_OZHID.Text = ""
                Load_Grid()
                tbSUM_TR.Focus()
            Catch ex As Exception
                MsgError("Ошибка при удалении транша." & vbCrLf & ex.ToString, Me.Text)
            Finally
                gConString.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when every check passes. Each failing check beeps, shows a message,
    ''' focuses the control at fault and leaves the result False.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        'сумма транша
        If tbSUM_TR.Text.Trim.Length = 0 Then tbSUM_TR.Text = "0" : GoTo 20
        ' An empty sum is set to "0" and jumps to label 20, skipping the negative test. A
        ' non-empty sum that CDbl cannot parse, such as "12a", lands in the Catch and returns
        ' False with no message.
        Try
            If CDbl(tbSUM_TR.Text) < 0 Then
                Beep()
                MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Text)
                tbSUM_TR.Focus() : Exit Function
            End If
        Catch ex As Exception
            Exit Function
        End Try
20:
        'проверка кода погашения
        If cmbKODP.Text.Trim.Length = 0 Then
            ' Only non-empty text is required here; whether the code is in the reference is left
            ' to the server, which returns RC 40 when it is not.
            Beep()
            MsgBox("Отсутствует код срока привлечения (предоставления) транша.", MsgBoxStyle.Exclamation, Text)
            cmbKODP.Focus() : Exit Function
        End If

        'проверка кода валюты
        If cmbVALK.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует код валюты кредитного договора.", MsgBoxStyle.Exclamation, Text)
            cmbVALK.Focus() : Exit Function
        End If

        ' A currency typed into cmbVALK that matches no item leaves cmbNameVALK with no selection.
        ' An empty name text is how this check catches a currency that is not in the list.
        If cmbNameVALK.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Код валюты отсутствует в справочнике.", MsgBoxStyle.Exclamation, Text)
            cmbVALK.Focus() : Exit Function
        End If
        Check = True

    End Function

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub tbSUM_TR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_TR.GotFocus
        ' Puts the caret in the box without selecting its existing text.
        tbSUM_TR.SelectionLength = 0
    End Sub

    Private Sub tbSUM_TR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUM_TR.KeyDown
        ' Enter moves focus around a loop: sum, repayment code, date, currency, and back to sum.
        If e.KeyCode = Keys.Enter Then
            cmbKODP.Focus()
        End If
    End Sub

    Private Sub tbSUM_TR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbSUM_TR.KeyPress
        ' Marking the Enter character as handled keeps it from being processed further after
        ' KeyDown has already moved focus.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbKODP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODP.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbD_OZHID.Focus()
        End If
    End Sub

    Private Sub cmbKODP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKODP.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub FrmTRANSH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Copies the current row into the edit fields whenever the grid's current cell moves. A row
    ''' that is null in SUM_TR or D_OZHID gives an empty box.
    ''' </summary>
    Private Sub gridTRANSH_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridTRANSH.CurrentCellChanged
        If gridTRANSH.CurrentRowIndex >= 0 Then
            If IsDBNull(gridTRANSH(gridTRANSH.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "SUM_TR"))) Then
                tbSUM_TR.Text = ""
            Else
                tbSUM_TR.Text = gridTRANSH(gridTRANSH.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "SUM_TR")).ToString.Trim
            End If

            If tbSUM_TR.Text.Trim = "0" Then
                tbSUM_TR.Text = "0"
            End If

            cmbKODP.SelectedIndex = cmbKODP.FindString(gridTRANSH(gridTRANSH.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "KODP")).ToString.Trim)
            cmbVALK.SelectedIndex = cmbVALK.FindStringExact(gridTRANSH(gridTRANSH.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "VALK")).ToString.Trim)

            If IsDBNull(gridTRANSH(gridTRANSH.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_OZHID"))) Then
                tbD_OZHID.Text = ""
            Else
                tbD_OZHID.Text = Format(gridTRANSH(gridTRANSH.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_OZHID")), "dd.MM.yyyy")
            End If

        End If
    End Sub

    Private Sub tbSUM_TR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_TR.TextChanged
        ' Every edit passes through FiltrInputSum, and the final layout is applied when focus
        ' leaves, by FormatInputSum with 16 as its second argument.
        FiltrInputSum(tbSUM_TR)
    End Sub

    Private Sub tbSUM_TR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_TR.LostFocus
        FormatInputSum(tbSUM_TR, 16)
    End Sub

    Private Sub cmbVALK_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK.SelectedIndexChanged
        ' Keeps the name list at the same index as the code list. cmbNameVALK_SelectedIndexChanged
        ' does the reverse, so either combo can drive the pair.
        cmbNameVALK.SelectedIndex = cmbVALK.SelectedIndex
    End Sub

    Private Sub cmbVALK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVALK.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbSUM_TR.Focus()
        End If
    End Sub

    Private Sub cmbVALK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALK.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbVALK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK.Validated
        ' Len returns a length, and any non-zero length counts as True. Typed text must match an
        ' item exactly; if it does not, an error is shown, focus returns and the name list is
        ' cleared so that Check also rejects it.
        If Len(cmbVALK.Text.Trim) Then
            cmbVALK.SelectedIndex = cmbVALK.FindStringExact(cmbVALK.Text.Trim)
            If cmbVALK.SelectedIndex < 0 Then
                MsgError("Код валюты отсутствует в списке.", "Сообщение")
                cmbVALK.Focus()
                cmbNameVALK.SelectedIndex = -1
            End If
        Else
            ' Empty text clears the name as well, so Check reports the missing currency.
            cmbNameVALK.SelectedIndex = -1
        End If
    End Sub

    Private Sub cmbNameVALK_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNameVALK.SelectedIndexChanged
        cmbVALK.SelectedIndex = cmbNameVALK.SelectedIndex
    End Sub


    Private Sub cmbNameVALK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNameVALK.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbSUM_TR.Focus()
        End If

    End Sub

    Private Sub cmbNameVALK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNameVALK.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub gridTRANSH_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles gridTRANSH.Paint
        If gridTRANSH.CurrentRowIndex >= 0 Then
            ' Reselecting on every paint keeps the current row highlighted, matching the row shown
            ' in the edit fields.
            gridTRANSH.Select(gridTRANSH.CurrentRowIndex)
        End If
    End Sub

    Private Sub tbD_OZHID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_OZHID.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Unlike the other fields, Enter is marked handled in KeyDown here before focus moves
            ' on to the currency list.
            e.Handled = True
            cmbVALK.Focus()
        End If
    End Sub

    Private Sub tbD_OZHID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OZHID.LostFocus
        ' When the date box loses focus, FormatInputDate is applied with True as its second
        ' argument; while typing, each change passes through FiltrInputDate below.
        FormatInputDate(tbD_OZHID, True)
    End Sub

    Private Sub tbD_OZHID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OZHID.TextChanged
        FiltrInputDate(tbD_OZHID)
    End Sub

    Private Sub cmbKODP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKODP.SelectedIndexChanged

    End Sub
End Class 'FrmTRANSH

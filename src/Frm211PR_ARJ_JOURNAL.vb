' Lets the user browse archive file records for the current bank, filtered by an optional archive
' number range and an optional creation date range, and lets them open or delete one. Search
' requests go through CheckUslOtbora, which validates the ranges, and then FillGrid, which runs
' PR211_ARJ_SELECT and reloads gridDoc. The edit and delete buttons stay disabled unless the last
' reload returned rows. Deleting calls PR211_ARJ_DELETE through ARJ_DELETE and then reloads the
' grid. The filter text boxes are the only state the handlers share.
Imports BCCAS
Imports BCCAS.Data
Imports System.Data.SqlClient
Imports BCCAS.Security

Public Class Frm211PR_ARJ_JOURNAL

    Private Sub Frm211PR_ARJ_JOURNAL_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' выбор всех файлов
        btnEdit.Enabled = False
        btnDel.Enabled = False
        ' At load all filter boxes are empty, so every bound goes to the procedure as NULL, and an
        ' empty result shows no message.
        FillGrid(False)

        ' установка фокуса 
        tbNUM_F_BEG.Focus()

        SetLabelsBold(Me)

    End Sub

    'Очистка условий отбора
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbNUM_F_BEG.Text = ""
        tbNUM_F_END.Text = ""
        tbD_CREATE_BEG.Text = ""
        tbD_CREATE_END.Text = ""
        ' Once all four boxes are cleared, no range pair is complete, so validation passes and the
        ' grid reloads without filters.
        btnSelect_Click(sender, e)

    End Sub

    'Выборка по условиям
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' The buttons and counter are reset before validation, so a failed check leaves the
        ' buttons off until a later successful FillGrid turns them back on.
        btnEdit.Enabled = False
        btnDel.Enabled = False
        LbCount.Text = ""
        If CheckUslOtbora() Then
            ' True here, unlike at load or after a delete, so an empty result tells the user
            ' nothing matched.
            FillGrid(True)
        End If
    End Sub

    ''' <summary>
    ''' Returns False by default; each failed check shows a message, moves focus to the offending
    ''' box and exits early.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean

        CheckUslOtbora = False

        'проверка на правильное заполнение диапазона
        If tbNUM_F_BEG.Text.Trim.Length <> 0 And tbNUM_F_END.Text.Trim.Length <> 0 Then
            Try
                If CInt(tbNUM_F_BEG.Text.Trim) > CInt(tbNUM_F_END.Text.Trim) Then
                    Message.Information("Неверный диапазон Порядкового номера архивного файла с ЭС за день.", Me.Text)
                    tbNUM_F_BEG.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Message.Warning("Некорректное значение порядкового номера архивного файла.", Me.Text)
                tbNUM_F_BEG.Focus()
                Exit Function
            End Try
        End If

        ' Dates are compared through the values FormatDateForEqual returns, and again only when
        ' both ends are filled.
        If tbD_CREATE_BEG.Text.Trim.Length <> 0 And tbD_CREATE_END.Text.Trim.Length <> 0 Then
            If FormatDateForEqual(tbD_CREATE_BEG.Text) > FormatDateForEqual(tbD_CREATE_END.Text) Then
                Message.Information("Неверный диапазон дат.", Me.Text)
                tbD_CREATE_BEG.Focus()
                Exit Function
            End If
        End If

        'все проверки пройдены, есть условия отбора
        CheckUslOtbora = True

    End Function

    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)

        Dim DT As New DataTable
        Try
            LbCount.Text = ""

            ' The literal text NULL is spliced into the EXECUTE statement, so any bound left blank
            ' reaches the procedure as SQL NULL.
            Dim NUM_F_BEG As String = "NULL"
            Dim NUM_F_END As String = "NULL"
            Dim D_CREATE_BEG As String = "NULL"
            Dim D_CREATE_END As String = "NULL"

            ' CInt followed by ToString normalizes the input, for example " 007" becomes "7"; text
            ' CInt cannot convert raises an exception, which the Catch below reports.
            If tbNUM_F_BEG.Text.Trim.Length > 0 Then NUM_F_BEG = CInt(tbNUM_F_BEG.Text.Trim).ToString
            If tbNUM_F_END.Text.Trim.Length > 0 Then NUM_F_END = CInt(tbNUM_F_END.Text.Trim).ToString
            If tbD_CREATE_BEG.Text.Trim.Length > 0 Then D_CREATE_BEG = FormatDateForSQL(tbD_CREATE_BEG.Text.Trim)
            If tbD_CREATE_END.Text.Trim.Length > 0 Then D_CREATE_END = FormatDateForSQL(tbD_CREATE_END.Text.Trim)

            ' The procedure call is built as one statement string, with the bank taken from
            ' gBANK_ID and the dates from FormatDateForSQL.
            Dim DA As New SqlClient.SqlDataAdapter("EXECUTE PR211_ARJ_SELECT " & _
                                                            " @BANK_ID              = " & gBANK_ID.ToString & ", " & _
                                                            " @NUM_F_BEG            = " & NUM_F_BEG & ", " & _
                                                            " @NUM_F_END            = " & NUM_F_END & ", " & _
                                                            " @D_CREATE_BEG         = " & D_CREATE_BEG & ", " & _
                                                            " @D_CREATE_END         = " & D_CREATE_END, gConString)
            DA.SelectCommand.CommandTimeout = gCommandTimeout

            DA.Fill(DT)

            gridDoc.UpdateDataSource(DT)

            ' The buttons are enabled only when rows exist, so edit and delete always have a row
            ' to act on after a reload.
            If gridDoc.RowCount > 0 Then
                btnEdit.Enabled = True
                btnDel.Enabled = True
            Else
                btnEdit.Enabled = False
                btnDel.Enabled = False
                If pFlagShowMsg Then
                    Message.Information("По заданным условиям отбора данных не найдено.", Me.Text)
                End If
            End If

            'Не позволяем удалять запросы аудиту
            If Current.User.IsAUDIT Then
                btnDel.Enabled = False
            End If

        Catch ex As Exception
            Message.Error("Ошибка при отборе архивных файлов.", "")
        Finally
            gConString.Close()
        End Try
    End Sub

    Private Sub gridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridDoc.CurrentCellChanged
        ' Shows the 1-based position of the current row, for example "3 / 10" for the third of ten
        ' rows, or "0" when no row is current.
        If gridDoc.CurrentRow Is Nothing Then
            LbCount.Text = "0"
        Else
            LbCount.Text = (gridDoc.CurrentRow.Index + 1).ToString & " / " & gridDoc.RowCount.ToString
        End If
    End Sub

    Private Sub tbD_CREATE_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_CREATE_BEG.KeyDown
        ' Enter is consumed and moves focus to the next control in tab order, wrapping around at
        ' the end; the number boxes below do the same.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_CREATE_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CREATE_BEG.LostFocus
        ' The date box is reformatted by FormatInputDate when focus leaves it, while TextChanged
        ' passes each edit through FiltrInputDate.
        FormatInputDate(tbD_CREATE_BEG, True)
    End Sub

    Private Sub tbD_CREATE_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_CREATE_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_CREATE_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CREATE_END.LostFocus
        FormatInputDate(tbD_CREATE_END, True)
    End Sub

    Private Sub tbD_CREATE_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CREATE_BEG.TextChanged
        FiltrInputDate(tbD_CREATE_BEG)
    End Sub

    Private Sub tbD_CREATE_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CREATE_END.TextChanged
        FiltrInputDate(tbD_CREATE_END)
    End Sub

    Private Sub tbNUM_F_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbNUM_F_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbSendStatusUSL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            ' Enter sends focus back to the first filter box.
            tbNUM_F_BEG.Focus()
        End If
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If gridDoc.CurrentRow Is Nothing Then
            Exit Sub
        End If

        ' The details dialog receives the grid row object itself, not the record's ID.
        Dim FormDetails As Frm211PR_ARJ_DETAILS = New Frm211PR_ARJ_DETAILS(gridDoc.CurrentRow)
        FormDetails.ShowDialog()

    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim pDialog As DialogResult
        ' The prompt warns that deleting an archive also removes the records linking requests to
        ' it.
        pDialog = Message.Question("При удалении информации об архиве, будет удалена информация о включении запросов в данный архив.", "Вы уверены?", True)
        If pDialog = Windows.Forms.DialogResult.Yes Then
            ' The archive ID comes from the current row's formatted ARJ_ID cell; the grid is
            ' reloaded whatever ARJ_DELETE returns.
            ARJ_DELETE(CInt(gridDoc.CurrentRow.Cells("ARJ_ID").FormattedValue))
            ' выбор всех файлов
            FillGrid(False)
        End If
    End Sub

    ''' <summary>
    ''' Checks the outcome at two levels: first whether the command ran at all (Info.Status), then
    ''' the procedure's own return value, where 0 means success.
    ''' </summary>
    Private Function ARJ_DELETE(ByVal ARJ_ID As Integer) As Boolean
        Dim SqlCmd As SqlCommand
        SqlCmd = Current.Sql.NewSqlCommand("dbo.PR211_ARJ_DELETE", CommandType.StoredProcedure)
        SqlCmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        SqlCmd.Parameters.AddWithValue("@ARJ_ID", ARJ_ID)
        ' The procedure fills this output parameter (up to 1000 characters) with its error text,
        ' which is shown when the return value is not 0.
        SqlCmd.Parameters.Add("@ERROR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output

        'Вызываем метод выполнения хранимой процедуры на сервере
        Dim Info As ExecuteInfo = Sql.ExecuteCommand(SqlCmd)

        'Проверяем результат выполнения хранимой процедуры
        Select Case Info.Status
            ' Если ошибки нет, то...
            Case ExecuteCommandStatus.Done

                Select Case Info.ReturnValue
                    'Успешное удаление
                    Case 0

                        Return True

                        ' Ошибка при удалении
                    Case Else

                        Message.Warning("Ошибка при удалении информации об архиве.", CStr(SqlCmd.Parameters("@ERROR_MSG").Value), Me.Text)
                        Return False

                End Select

                ' При выполнении хранимой процедуры на сервере произошла какая-то ошибка, которая 
                ' не была сгенерирована и обработана самой хранимой процедурой
            Case Else
                ' Any status other than Done means the call failed outside the procedure's own
                ' error handling, so the executor's error text is shown instead.
                Message.Error("Произошла ошибка при выполнении хранимой процедуры удаления информации об архиве.", Info.[Error], Me.Text)
                Return False
        End Select
    End Function

    Private Sub btnKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKVITOK.Click
        ' Opens the receipt form as a modal dialog without passing it any data from this form.
        Dim Frm As New Frm211PR_KVITOK
        Frm.ShowDialog()
    End Sub
End Class

''' <summary>
''' Shows a log of generated letters for the current bank, filtered by resident, a creation-date
''' range, user and action type, and deletes either the current row or every row matching the
''' filter. On load the combos are filled, the starting filter is remembered by LastVariantFiltr and
''' the grid is loaded by FillGrid. FillGrid reads through a parameterised stored-procedure call,
''' while both delete handlers build EXECUTE text, one from the current grid row's cells and the
''' other from the string fields DefParam fills. Each delete first calls
''' CompareWithLastVariantFiltr, so the filter on screen must equal the one last applied before
''' anything is removed. The upper date bound is always sent as the day after the entered "to" date.
''' </summary>
Public Class FrmUVED_ENDPS_LOG
    ''' <summary>
    ''' Number of rows last loaded into the grid. FillGrid sets it to 0 before querying, so after a
    ''' failed read the counter handler shows "0".
    ''' </summary>
    Private Items_Count As Integer = 0

    ''' <summary>
    ''' SQL literal text for the delete-all command, written by DefParam; after DefParam runs, each
    ''' field holds either a formatted value or the bare word NULL.
    ''' </summary>
    Private sRESIDENT_ID As String = ""
    Private sDATE_MAKE_C As String = ""
    Private sDATE_MAKE_PO As String = ""
    Private sUSER As String = ""
    Private sTypeDoing As String = ""

    ''' <summary>
    ''' Snapshot of the filter as last applied, written by LastVariantFiltr and checked by
    ''' CompareWithLastVariantFiltr. The resident is kept as its trimmed RESIDENT_ID, or "" for the
    ''' "all" entry; the others are kept as trimmed control text.
    ''' </summary>
    Private memRESIDENT_ID As String = ""
    Private memDATE_MAKE_C As String = ""
    Private memDATE_MAKE_PO As String = ""
    Private memUSER As String = ""
    Private memTypeDoing As String = ""
    ''' <summary>
    ''' Resident rows loaded by Read_Residents. Dataset row i matches combo index i + 1 because
    ''' index 0 is the "all" entry added before loading.
    ''' </summary>
    Private DS_Residents As New System.Data.DataSet

    ''' <summary>
    ''' The residents list must load: on a non-zero return the combo is emptied and the rest of
    ''' setup, including the first grid load, is skipped.
    ''' </summary>
    Private Sub FrmUVED_ENDPS_LOG_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbResidents.Items.Clear()
        ' Putting "all" at index 0 shifts every resident by one, which is why every lookup into
        ' DS_Residents subtracts 1.
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        If Read_Residents(Me.cmbResidents, DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
            Exit Sub
        Else
            cmbResidents.SelectedIndex = 0
        End If

        cmbUSER.Items.Clear()
        cmbUSER.Items.Add("< все >")

        ' A failure here only empties the user combo; setup goes on and the user filter is then
        ' never applied.
        If USERSReadForUVED_ENDPS_LOG(Me.cmbUSER) = 0 Then
            cmbUSER.SelectedIndex = 0
        Else
            cmbUSER.Items.Clear()
        End If

        Me.cmbTypeDoing.Items.Clear()
        ' The empty entry at index 0 means no action filter. Indices 1 and 2 become type codes 1
        ' and 2 in FillGrid and DefParam, and BtnDel_Click maps the grid text "ЗАПИСЬ В ФАЙЛ" back
        ' to 2.
        Me.cmbTypeDoing.Items.Add("")
        Me.cmbTypeDoing.Items.Add("ПЕЧАТЬ НА ПРИНТЕР")
        Me.cmbTypeDoing.Items.Add("ЗАПИСЬ В ФАЙЛ")
        Me.cmbTypeDoing.SelectedIndex = 0

        ' The filter is remembered before the first load, so deleting works straight away without
        ' pressing the filter button.
        LastVariantFiltr()
        FillGrid(False)
        SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' Clears the counters and disables both delete buttons first, so they stay off if the query
    ''' fails or throws. pFlagShowMsg only decides whether an empty result is reported to the user.
    ''' </summary>
    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)
        LbCount.Text = ""
        LbNAMER.Text = ""
        Items_Count = 0
        Me.BtnDel.Enabled = False
        Me.BtnDelAll.Enabled = False

        Cursor.Current = Cursors.WaitCursor

        Dim RESIDENT_ID As Integer = 0
        Dim TYPE As Short = 0

        If cmbResidents.SelectedIndex > 0 Then
            ' Combo index minus one gives the dataset row; for example, SelectedIndex 3 reads row
            ' 2.
            RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")
        End If

        Select Case cmbTypeDoing.SelectedIndex
            Case 1
                TYPE = 1
            Case 2
                TYPE = 2
            Case Else
                TYPE = 0
        End Select


        Try
            Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.UVED_ENDPS_LOG_SELECT ", CommandType.StoredProcedure)

            With cmd.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                ' A resident id of 0 (the "all" entry) is sent as DBNull, meaning no resident
                ' filter.
                .AddWithValue("@RESIDENT_ID", IIf(RESIDENT_ID > 0, RESIDENT_ID, Convert.DBNull.Value))
                .AddWithValue("@DATE_MAKE_BEG", If(tbDATE_MAKE_C.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDATE_MAKE_C.Text.Trim, "dd.MM.yyyy"), Convert.DBNull.Value))
                ' The end bound is the day after the entered date; for example, a "to" of day N is
                ' sent as day N + 1. DefParam and BtnDel_Click add one day in the same way.
                .AddWithValue("@DATE_MAKE_END", If(tbDATE_MAKE_PO.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1), "dd.MM.yyyy"), Convert.DBNull.Value))
                .AddWithValue("@TYPE", IIf(TYPE > 0, TYPE, Convert.DBNull.Value))
                ' The user filter applies only when a real user (index above 0) is selected and
                ' its text is not blank; otherwise DBNull is sent.
                .AddWithValue("@UID_NAME", IIf(cmbUSER.SelectedIndex > 0 And cmbUSER.Text.Trim.Length > 0, cmbUSER.Text.Trim, Convert.DBNull.Value))
            End With

            Dim result As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)

            ' On a non-zero status the error is shown and the method exits. The buttons stay
            ' disabled and the labels empty, and Finally still restores the cursor.
            If result.Status <> 0 Then
                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", result.Error, Text)
                Exit Sub
            End If

            GridDoc.UpdateDataSource(result.DT)
            Items_Count = GridDoc.RowCount()
            ' Counter format is "current / total"; for example, current row index 0 of 5 rows
            ' shows "1 / 5".
            LbCount.Text = IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & Items_Count.ToString
            LbNAMER.Text = ""
            If Items_Count > 0 Then
                LbNAMER.Text = IIf(Items_Count = 0, "", IIf(Items_Count = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString))
            End If

            If Items_Count > 0 Then
                Me.BtnDel.Enabled = True
                Me.BtnDelAll.Enabled = True
            Else
                Me.BtnDel.Enabled = False
                Me.BtnDelAll.Enabled = False
                If pFlagShowMsg Then
                    MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                End If
            End If

            '***Если пользователь работает в режиме "АУДИТ"
            If BCCAS.Current.User.IsAUDIT Then
                ' This check comes last, so in audit mode it overrides the enabling above whatever
                ' the row count.
                Me.BtnDel.Enabled = False
                Me.BtnDelAll.Enabled = False
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UVED_ENDPS_LOG." + Chr(13) + Chr(10) + ex.ToString, Me.Text)
        Finally
            ' Finally runs on success, on error and on the early Exit Sub, so the cursor is always
            ' reset here.
            gConString.Close()
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Turns the current filter into SQL literal text for the concatenated delete-all command,
    ''' following the same rules as FillGrid's parameters: "all" or blank becomes NULL, and the end
    ''' date is moved one day later.
    ''' </summary>
    Public Sub DefParam()
        'Выбор резидента
        If cmbResidents.SelectedIndex > 0 Then
            sRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
        Else
            sRESIDENT_ID = "NULL"
        End If

        '***Выбор даты формирования письма
        If Me.tbDATE_MAKE_C.Text.Trim.Length > 0 Then
            sDATE_MAKE_C = FormatDateForSQL(tbDATE_MAKE_C.Text.Trim)
        Else
            sDATE_MAKE_C = "NULL"
        End If

        If Me.tbDATE_MAKE_PO.Text.Trim.Length > 0 Then
            sDATE_MAKE_PO = FormatDateForSQL(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1))
        Else
            sDATE_MAKE_PO = "NULL"
        End If

        'Выбор пользователя
        If Me.cmbUSER.SelectedIndex > 0 And Me.cmbUSER.Text.Trim.Length > 0 Then
            ' Single quotes are doubled so that a name containing an apostrophe stays one quoted
            ' literal.
            sUSER = "'" + cmbUSER.Text.Trim.Replace("'", "''") + "'"
        Else
            sUSER = "NULL"
        End If

        '***Выбор выполняемых действий
        Select Case cmbTypeDoing.SelectedIndex
            Case 1
                sTypeDoing = "1"
            Case 2
                sTypeDoing = "2"
            Case Else
                sTypeDoing = "NULL"
        End Select
    End Sub

    ''' <summary>
    ''' Deletes only the grid's current row, identified by the bank, the row's resident, PS_ID and
    ''' UVED_ID, a one-day date range, the type and the user name.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        Dim DS As New DataSet
        Dim MsgText As String = "Удаление информации из Журнала формирования писем с информацией об истекших УК"
        Dim intRC As Integer

        Dim S_TYPE As String = ""

        ' Refuses to delete when any filter control differs from the snapshot of the last load, so
        ' the grid shown is the one the filter produced.
        If CompareWithLastVariantFiltr() = False Then Exit Sub

        If MsgBox("Вы действительно хотите удалить текущую строку из Журнала формирования писем с информацией об истекших УК ?", _
            MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, MsgText) <> MsgBoxResult.Ok Then Exit Sub
        Try

            'Выбор действий, выполняемых при формировании письма
            If CType(GridDoc.CurrentRow.Cells("TYPE_DOING").FormattedValue.ToString.ToUpper, String) = "ЗАПИСЬ В ФАЙЛ" Then
                S_TYPE = "2"
            Else
                S_TYPE = "1"
            End If

            Dim sDATE_MAKE_C As String = ""
            Dim sDATE_MAKE_PO As String = ""

            ' The range covers exactly the row's own day: the start is its DATE_MAKE and the end
            ' is the following day.
            sDATE_MAKE_C = FormatDateForSQL(CType(GridDoc.CurrentRow.Cells("DATE_MAKE").FormattedValue.ToString, String))
            sDATE_MAKE_PO = FormatDateForSQL(DDdotMMdotYYYY_Plus_N_Day(CType(GridDoc.CurrentRow.Cells("DATE_MAKE").FormattedValue.ToString, String), 1))

            Dim Cmd As New SqlClient.SqlDataAdapter("EXECUTE UVED_ENDPS_LOG_DELETE  @BANK_ID         =  " + gBANK_ID.ToString + _
                                                    ", @RESIDENT_ID     =  " + GridDoc.CurrentRow.Cells("RESIDENT_ID").FormattedValue.ToString + _
                                                    ",  @PS_ID           =  " + GridDoc.CurrentRow.Cells("PS_ID").FormattedValue.ToString + _
                                                    ",  @UVED_ID         =  " + GridDoc.CurrentRow.Cells("UVED_ID").FormattedValue.ToString + _
                                                    ",  @DATE_MAKE_BEG   =  " + sDATE_MAKE_C + _
                                                    ", @DATE_MAKE_END   =  " + sDATE_MAKE_PO + _
                                                    ", @TYPE            =  " + S_TYPE + _
                                                    ", @UID_NAME        =  '" + GridDoc.CurrentRow.Cells("UID_NAME").FormattedValue.ToString.Replace("'", "''") + "'" + _
                                                    ", @RC              = 0", gConString)

            DS.Clear()
            Cmd.SelectCommand.CommandTimeout = gCommandTimeout
            Cmd.Fill(DS)
            ' RC is read from the first row of the first result table; if no table or row comes
            ' back, the exception goes to Catch.
            intRC = Convert.ToInt32(DS.Tables(0).Rows(0)("RC"))

            If intRC <> 0 Then
                ' Only RC 10 produces a message; any other non-zero code leaves the grid as it
                ' was, with no message.
                Select Case intRC
                    Case 10
                        MsgError("Ошибка при удалении информации.", MsgText)
                    Case Else
                End Select
            Else
                ' The grid is reloaded before the success message; the filter has not changed, so
                ' the snapshot stays valid for further deletes.
                FillGrid(False)
                MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, MsgText)
            End If

        Catch ex As Exception
            MsgError("Ошибка при удалении информации из Журнала формирования писем с информацией об истекших УК." + Chr(13) + Chr(10) + ex.ToString, MsgText)
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row matching the current filter, after the same snapshot check and an
    ''' OK/Cancel prompt that defaults to Cancel.
    ''' </summary>
    Private Sub BtnDelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelAll.Click
        Dim DS As New DataSet
        Dim MsgText As String = "Удаление информации из Журнала формирования писем с информацией об истекших УК."
        Dim intRC As Integer

        If CompareWithLastVariantFiltr() = False Then Exit Sub

        If MsgBox("Вы действительно хотите удалить все строки ?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, MsgText) <> MsgBoxResult.Ok Then Exit Sub

        Try
            ' DefParam runs after the snapshot check, so the literals built here match the filter
            ' that was just verified against the loaded grid.
            DefParam()

            Dim Cmd As New SqlClient.SqlDataAdapter("EXECUTE UVED_ENDPS_LOG_DELETE  @BANK_ID         =  " + gBANK_ID.ToString + _
                                                    ", @RESIDENT_ID     =  " + sRESIDENT_ID + _
                                                    ", @UVED_ID         =  NULL" + _
                                                    ", @DATE_MAKE_BEG   =  " + sDATE_MAKE_C + _
                                                    ", @DATE_MAKE_END   =  " + sDATE_MAKE_PO + _
                                                    ", @TYPE            =  " + sTypeDoing + _
                                                    ", @UID_NAME        =  " + sUSER + _
                                                    ", @RC              = 0", gConString)

            DS.Clear()
            Cmd.SelectCommand.CommandTimeout = gCommandTimeout
            Cmd.Fill(DS)
            intRC = Convert.ToInt32(DS.Tables(0).Rows(0)("RC"))

            ' RC is handled as in BtnDel_Click: 0 reloads and confirms, 10 reports an error, and
            ' other codes give no message.
            If intRC <> 0 Then
                Select Case intRC
                    Case 10
                        MsgError("Ошибка при удалении информации.", MsgText)
                    Case Else
                End Select
            Else
                FillGrid(False)
                MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, MsgText)
            End If
        Catch ex As Exception
            MsgError("Ошибка при удалении информации из Журнала формирования писем с информацией об истекших УК." + Chr(13) + Chr(10) + ex.ToString, MsgText)
        Finally
            gConString.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Records the filter that was just applied. Callers run it after FillGrid, both in the filter
    ''' and clear handlers, and also at load.
    ''' </summary>
    Private Sub LastVariantFiltr()
        If Me.cmbResidents.SelectedIndex > 0 Then
            memRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
        Else
            memRESIDENT_ID = ""
        End If

        memDATE_MAKE_C = tbDATE_MAKE_C.Text.Trim
        memDATE_MAKE_PO = tbDATE_MAKE_PO.Text.Trim
        ' The user is kept as plain text, so the "< все >" entry is stored as that text and
        ' compared the same way.
        memUSER = cmbUSER.Text.Trim
        memTypeDoing = Me.cmbTypeDoing.Text.Trim
    End Sub

    ''' <summary>
    ''' Checks resident, from-date, to-date, user and action in that order. At the first mismatch it
    ''' beeps, warns, focuses that control and returns False; it returns True only when all five
    ''' match.
    ''' </summary>
    Private Function CompareWithLastVariantFiltr() As Boolean
        CompareWithLastVariantFiltr = True
        ' With a resident selected, its id must equal the snapshot; with "all" selected, the
        ' snapshot must be "".
        If Me.cmbResidents.SelectedIndex > 0 Then
            If memRESIDENT_ID <> DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim Then
                Beep()
                MsgBox("Условия отбора информации были изменены." + Chr(13) + Chr(10) + _
                       "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                cmbResidents.Focus()
                CompareWithLastVariantFiltr = False
                Exit Function
            End If
        Else
            If memRESIDENT_ID <> "" Then
                Beep()
                MsgBox("Условия отбора информации были изменены." + Chr(13) + Chr(10) + _
                       "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                cmbResidents.Focus()
                CompareWithLastVariantFiltr = False
                Exit Function
            End If
        End If

        '***Дата формирования письма
        If memDATE_MAKE_C <> Me.tbDATE_MAKE_C.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." + Chr(13) + Chr(10) + _
                   "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            tbDATE_MAKE_C.Focus()
            CompareWithLastVariantFiltr = False
            Exit Function
        End If

        If memDATE_MAKE_PO <> Me.tbDATE_MAKE_PO.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." + Chr(13) + Chr(10) + _
                   "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            tbDATE_MAKE_PO.Focus()
            CompareWithLastVariantFiltr = False
            Exit Function
        End If

        '***Пользователи
        If memUSER <> cmbUSER.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." + Chr(13) + Chr(10) + _
                   "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            cmbUSER.Focus()
            CompareWithLastVariantFiltr = False
            Exit Function
        End If

        '***Выполняемые действия
        If memTypeDoing <> Me.cmbTypeDoing.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." + Chr(13) + Chr(10) + _
                   "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            cmbTypeDoing.Focus()
            CompareWithLastVariantFiltr = False
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Check runs first. The snapshot is taken after FillGrid whether or not rows were found.
    ''' </summary>
    Private Sub BtnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFilter.Click
        If Check() Then
            FillGrid(True)
            LastVariantFiltr()
        End If
    End Sub

    ''' <summary>
    ''' Checks the range only when both dates are filled in. A from-date later than the to-date is
    ''' rejected; equal dates pass.
    ''' </summary>
    Private Function Check() As Boolean
        '***Проверка на неверный диапазон дат
        If (tbDATE_MAKE_C.Text.Trim.Length > 0 And tbDATE_MAKE_PO.Text.Trim.Length > 0) Then
            ' Both values come from FormatDateForEqual, which makes the two dates comparable with
            ' ">".
            If FormatDateForEqual(tbDATE_MAKE_C.Text) > FormatDateForEqual(tbDATE_MAKE_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkOnly, Me.Text)
                Me.tbDATE_MAKE_C.Focus()
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Enter moves focus in a loop: residents, from-date, to-date, user, action, and back to
    ''' residents.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.tbDATE_MAKE_C.Focus()
        End If
    End Sub

    Private Sub cmbTypeDoing_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTypeDoing.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(Me.cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmUVED_ENDPS_LOG_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character as handled at form level.
        If CType(e.KeyChar, String) = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbDATE_make_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_MAKE_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_MAKE_PO.Focus()
        End If
    End Sub

    Private Sub tbDATE_make_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_C.LostFocus
        ' Formats the text when focus leaves the box, while TextChanged filters each edit as it is
        ' typed.
        FormatInputDate(Me.tbDATE_MAKE_C, True)
    End Sub

    Private Sub tbDATE_make_C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_C.TextChanged
        FiltrInputDate(Me.tbDATE_MAKE_C)
    End Sub

    Private Sub tbDATE_make_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_MAKE_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbUSER.Focus()
        End If
    End Sub

    Private Sub tbDATE_make_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_PO.LostFocus
        FormatInputDate(Me.tbDATE_MAKE_PO, True)
    End Sub

    Private Sub tbDATE_make_PO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_PO.TextChanged
        FiltrInputDate(Me.tbDATE_MAKE_PO)
    End Sub

    Private Sub cmbUSER_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbUSER.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbTypeDoing.Focus()
        End If
    End Sub

    Private Sub cmbUSER_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUSER.LostFocus
        If Me.cmbUSER.Text.Trim.Length > 0 Then
            ' Selects the entry whose text matches exactly; for unknown text FindStringExact
            ' returns -1, which clears the selection.
            Me.cmbUSER.SelectedIndex = Me.cmbUSER.FindStringExact(cmbUSER.Text.Trim)
        End If
    End Sub

    ''' <summary>
    ''' Warns and returns focus when non-blank text matches no list entry; a blank entry is
    ''' accepted.
    ''' </summary>
    Private Sub cmbUSER_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUSER.Validated
        If cmbUSER.Text.Trim.Length > 0 Then
            If Me.cmbUSER.FindStringExact(cmbUSER.Text.Trim) < 0 Then
                Beep()
                MsgBox("Данный пользователь отсутствует в списке.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                cmbUSER.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each combo is reset only if it has items, because load failures leave the residents or user
    ''' combo empty.
    ''' </summary>
    Private Sub BtnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClearAll.Click
        If cmbResidents.Items.Count > 0 Then
            Me.cmbResidents.SelectedIndex = 0
        End If

        tbDATE_MAKE_C.Text = ""
        tbDATE_MAKE_PO.Text = ""

        If cmbUSER.Items.Count > 0 Then
            Me.cmbUSER.SelectedIndex = 0
        End If

        If cmbTypeDoing.Items.Count > 0 Then
            cmbTypeDoing.SelectedIndex = 0
        End If
        ' The grid is loaded first and then the cleared filter is remembered, so deletion is
        ' allowed right away when the load succeeds.
        FillGrid(True)
        LastVariantFiltr()
    End Sub

    Private Sub btnMonth_DATE_MAKE_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE_C.Click
        ' FrmMonth opens on the current text; an empty returned date leaves the box unchanged, so
        ' cancelling keeps the old value.
        Dim frmM As New ELSANOR.FrmMonth(tbDATE_MAKE_C.Text.Trim, False)

        frmM.ShowDialog()

        tbDATE_MAKE_C.Text = IIf(frmM.sDate.Trim.Length > 0, frmM.sDate.Trim, tbDATE_MAKE_C.Text)
    End Sub

    Private Sub btnMonth_DATE_MAKE_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE_PO.Click
        Dim frmM As New ELSANOR.FrmMonth(tbDATE_MAKE_PO.Text.Trim, False)

        frmM.ShowDialog()

        tbDATE_MAKE_PO.Text = IIf(frmM.sDate.Trim.Length > 0, frmM.sDate.Trim, tbDATE_MAKE_PO.Text)
    End Sub

    ''' <summary>
    ''' Keeps the "current / total" counter and the NAMER label in step with the selected row; it
    ''' does nothing when no row is current.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        If Not GridDoc.CurrentRow Is Nothing Then
            LbCount.Text = IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & Items_Count.ToString
            LbNAMER.Text = IIf(Items_Count = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString)
        End If
    End Sub
End Class

''' <summary>
''' Displays a log read through the stored procedure dbo.UVED_SALDO_LOG_SELECT and deletes its rows
''' through UVED_SALDO_LOG_DELETE. Rows can be filtered by resident, a date range, a user name and
''' an action type. FillGrid turns the filter controls into typed command parameters. The two delete
''' handlers instead build an EXECUTE text, the single-row one from the grid's current row and the
''' delete-all one from literals prepared by DefParam. LastVariantFiltr records the filter at load
''' and after the filter and clear buttons reload the grid. Both delete handlers run only while
''' CompareWithLastVariantFiltr finds the controls equal to that record, and a successful delete
''' reloads the grid.
''' </summary>
Public Class FrmUVED_SALDO_LOG
    ''' <summary>
    ''' Row count of the grid after the last FillGrid. It drives the "current / total" label and is
    ''' reset to 0 at the start of every reload.
    ''' </summary>
    Dim Items_Count As Integer = 0
    ''' <summary>
    ''' These s-fields hold SQL literal text, either a formatted value or the bare word NULL.
    ''' DefParam writes them and the delete-all statement pastes them in.
    ''' </summary>
    Dim sRESIDENT_ID As String = ""
    Dim sDATE_MAKE_C As String = ""
    Dim sDATE_MAKE_PO As String = ""
    Dim sUSER As String = ""
    Dim sTypeDoing As String = ""
    ''' <summary>
    ''' These mem-fields are the filter record taken by LastVariantFiltr. Resident is kept as its
    ''' ID, which is empty for "all". The other filters are kept as trimmed control text.
    ''' </summary>
    Dim memRESIDENT_ID As String = ""
    Dim memDATE_MAKE_C As String = ""
    Dim memDATE_MAKE_PO As String = ""
    Dim memUSER As String = ""
    Dim memTypeDoing As String = ""
    ''' <summary>
    ''' Resident rows loaded by Read_Residents. Row i corresponds to combo item i+1 because item 0
    ''' is the placeholder added just before loading.
    ''' </summary>
    Dim DS_Residents As New Data.DataSet

    Private Sub FrmUVED_SALDO_LOG_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        cmbResidents.Items.Clear()
        ' Index 0 means no resident filter, which is why every lookup into DS_Residents subtracts
        ' one from the combo index.
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        ' A nonzero result from Read_Residents ends the whole load here. The user and type combos
        ' stay empty, no filter record is taken and the grid is never filled.
        If Read_Residents(cmbResidents, DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
            Exit Sub
        Else
            cmbResidents.SelectedIndex = 0
        End If
        '---------------------------------------------------------------
        cmbUSER.Items.Clear()
        cmbUSER.Items.Add("< все >")
        ' On failure the user combo is emptied entirely, placeholder included. Later code checks
        ' Items.Count before resetting its index for this reason.
        If USERSReadForUVED_SALDO_LOG(cmbUSER) = 0 Then
            cmbUSER.SelectedIndex = 0
        Else
            cmbUSER.Items.Clear()
        End If
        '-------------
        cmbTypeDoing.Items.Clear()
        ' The empty item at index 0 means any type. Indexes 1 and 2 become type codes 1 and 2 in
        ' FillGrid and DefParam, and the text of item 2 must match what BtnDel compares against
        ' the TYPE_DOING cell.
        cmbTypeDoing.Items.Add("")
        cmbTypeDoing.Items.Add("ПЕЧАТЬ НА ПРИНТЕР")
        cmbTypeDoing.Items.Add("ЗАПИСЬ В ФАЙЛ")
        cmbTypeDoing.SelectedIndex = 0
        '-------------
        Call LastVariantFiltr()
        ' False keeps an empty initial result from raising the "nothing found" message.
        Call FillGrid(False)
        '-------------
        SetLabelsBold(Me)
        '-----------------------------------------------------------------------------------------------------------------------------------------------------

    End Sub


    ''' <summary>
    ''' Reloads the grid from the select procedure using the current filter controls, then updates
    ''' the counter, the NAMER label and the delete buttons. pFlagShowMsg decides whether an empty
    ''' result is reported to the user.
    ''' </summary>
    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        LbCount.Text = ""
        LbNAMER.Text = ""
        Items_Count = 0
        ' The buttons are disabled before querying, so every failure path, including the early
        ' return on a failed query, leaves deletion unavailable.
        BtnDel.Enabled = False
        BtnDelAll.Enabled = False
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        Dim lRESIDENT_ID As Integer = 0
        Dim lTypeDoing As Int16 = 0
        '-------------
        If cmbResidents.SelectedIndex > 0 Then
            ' Combo index 3 reads row 2 of the resident table. Index 0 leaves lRESIDENT_ID at 0,
            ' which is sent as NULL below.
            lRESIDENT_ID = CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID"))
        End If
        '-------------
        Select Case cmbTypeDoing.SelectedIndex
            Case 1
                lTypeDoing = 1
            Case 2
                lTypeDoing = 2
            Case Else
                lTypeDoing = 0
        End Select
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        Try
            Dim Cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.UVED_SALDO_LOG_SELECT ", CommandType.StoredProcedure)
            With Cmd.Parameters
                '-------------------------------------------------
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                .AddWithValue("@RESIDENT_ID", IIf(lRESIDENT_ID > 0, lRESIDENT_ID, System.Convert.DBNull.Value))
                '-------------------------------------------------
                .AddWithValue("@DATE_MAKE_BEG", If(tbDATE_make_C.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDATE_make_C.Text.Trim, "dd.MM.yyyy"), System.Convert.DBNull.Value))
                ' The end date is moved one day forward before it is sent, so a typed 15th goes
                ' out as the 16th. DefParam applies the same shift, keeping the view and
                ' delete-all on identical bounds.
                .AddWithValue("@DATE_MAKE_END", If(tbDATE_make_PO.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(DDdotMMdotYYYY_Plus_N_Day(tbDATE_make_PO.Text.Trim, 1), "dd.MM.yyyy"), System.Convert.DBNull.Value))
                '-------------------------------------------------
                .AddWithValue("@TYPE", IIf(lTypeDoing > 0, lTypeDoing, System.Convert.DBNull.Value))
                ' The placeholder text at index 0 is not empty, so the index test is what stops
                ' "all" from being sent as a user name.
                .AddWithValue("@UID_NAME", IIf(cmbUSER.SelectedIndex > 0 And cmbUSER.Text.Trim.Length > 0, cmbUSER.Text.Trim, System.Convert.DBNull.Value))
                '-------------------------------------------------
            End With
            Dim Exec As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Cmd)
            ' On a failed query the message carries Exec.Error and the method returns. The Finally
            ' block still restores the cursor.
            If Exec.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", Exec.Error, Text)
                Return
            End If
            GridDoc.UpdateDataSource(Exec.DT)
            '-------------
            Items_Count = GridDoc.RowCount
            ' Shows the 1-based position and the total: a current row index of 2 in 10 rows reads
            ' "3 / 10".
            LbCount.Text = (IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString()) & " / " & Items_Count.ToString())
            LbNAMER.Text = ""
            If Items_Count > 0 Then
                ' Only reached when rows exist, so the nested Items_Count tests always pick the
                ' NAMER cell of the current row.
                LbNAMER.Text = IIf(Items_Count = 0, "", IIf(Items_Count = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString()))
            End If
            If Items_Count > 0 Then
                BtnDel.Enabled = True
                BtnDelAll.Enabled = True
            Else
                BtnDel.Enabled = False
                BtnDelAll.Enabled = False
                '-------------
                If pFlagShowMsg Then
                    MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Text)
                End If
                '-------------
            End If
            '-------------
            If BCCAS.Current.User.IsAUDIT Then
                BtnDel.Enabled = False
                BtnDelAll.Enabled = False
            End If
            '-------------
            Exit Sub
        Catch exp As Exception
            Common.MsgError("Ошибка чтения информации из таблицы UVED_ENDPS_LOG." & vbCrLf & exp.ToString, Me.Text)
        Finally
            ' Runs on success, on exceptions and after the early return alike, closing the shared
            ' connection each time.
            Common.gConString.Close()
            '-------------
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
    End Sub


    ''' <summary>
    ''' Converts the current filter controls into SQL literal text for the delete-all statement.
    ''' Each s-field receives either a value formatted for SQL or the bare word NULL, matching the
    ''' NULL-or-value choices FillGrid makes for its parameters.
    ''' </summary>
    Public Sub DefParam()
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        If cmbResidents.SelectedIndex > 0 Then
            ' The same index-minus-one mapping as FillGrid, so both operations resolve the same
            ' resident row.
            sRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim()
        Else
            sRESIDENT_ID = "NULL"
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        If tbDATE_make_C.Text.Trim().Length > 0 Then
            ' The result is inserted without surrounding quotes in the delete-all text, so
            ' FormatDateForSQL has to return a complete literal.
            sDATE_MAKE_C = FormatDateForSQL(tbDATE_make_C.Text.Trim())
        Else
            sDATE_MAKE_C = "NULL"
        End If
        If tbDATE_make_PO.Text.Trim().Length > 0 Then
            ' The same one-day shift as FillGrid's end bound, so delete-all covers the range the
            ' grid showed.
            sDATE_MAKE_PO = FormatDateForSQL(DDdotMMdotYYYY_Plus_N_Day(tbDATE_make_PO.Text.Trim(), 1))
        Else
            sDATE_MAKE_PO = "NULL"
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        If cmbUSER.SelectedIndex > 0 And cmbUSER.Text.Trim().Length > 0 Then
            ' Inner single quotes are doubled and the whole is wrapped in quotes: ab'c becomes
            ' 'ab''c'.
            sUSER = "'" & cmbUSER.Text.Trim().Replace("'", "''") & "'"
        Else
            sUSER = "NULL"
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        Select Case cmbTypeDoing.SelectedIndex
            Case 1
                sTypeDoing = "1"
            Case 2
                sTypeDoing = "2"
            Case Else
                sTypeDoing = "NULL"
        End Select
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
    End Sub


    ''' <summary>
    ''' Deletes the grid's current row. It calls the delete procedure with that row's resident,
    ''' UVED_ID, user and type, limited to a one-day window starting at the row's DATE_MAKE. Runs
    ''' only when the filter still matches the record and the user confirms.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        Dim ds As New DataSet
        Dim RC As Integer
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        Const caption As String = "Удаление информации из Журнала формирования писем с сальдо по УК"
        Dim TypeDoing As String = ""
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        If CompareWithLastVariantFiltr() Then
            ' DefaultButton2 puts the default on Cancel, so pressing Enter at the prompt does not
            ' delete.
            If MsgBox("Вы действительно хотите удалить текущую строку из Журнала формирования писем с сальдо по УК ?", CType((MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.OkCancel Or MsgBoxStyle.Question), MsgBoxStyle), caption) = MsgBoxResult.Ok Then
                Try
                    ' Any cell text other than the write-to-file label, compared in upper case, is
                    ' treated as type 1.
                    If GridDoc.CurrentRow.Cells("TYPE_DOING").FormattedValue.ToString.ToUpper = "ЗАПИСЬ В ФАЙЛ" Then
                        TypeDoing = "2"
                    Else
                        TypeDoing = "1"
                    End If
                    '-----------------------------------------------------------------------------------------------------------------------------------------------------
                    Dim l_DATE_MAKE As String = ""
                    Dim l_DATE_MAKE_NEW As String = ""
                    ' The window starts at the row's date and ends on the next day, matching the
                    ' end-bound shift used elsewhere, so only that row's day is covered.
                    l_DATE_MAKE = Common.FormatDateForSQL(GridDoc.CurrentRow.Cells("DATE_MAKE").FormattedValue.ToString())
                    l_DATE_MAKE_NEW = Common.FormatDateForSQL(Common.DDdotMMdotYYYY_Plus_N_Day(GridDoc.CurrentRow.Cells("DATE_MAKE").FormattedValue.ToString(), 1))
                    '-----------------------------------------------------------------------------------------------------------------------------------------------------
                    Dim da As New SqlClient.SqlDataAdapter("EXECUTE UVED_SALDO_LOG_DELETE" & _
                                                                 "  @BANK_ID         =  " & gBANK_ID.ToString() & _
                                                                 ", @RESIDENT_ID     =  " & GridDoc.CurrentRow.Cells("RESIDENT_ID").FormattedValue.ToString() & _
                                                                 ",  @UVED_ID         =  " & GridDoc.CurrentRow.Cells("UVED_ID").FormattedValue.ToString() & _
                                                                 ",  @DATE_MAKE_BEG   =  " & l_DATE_MAKE & _
                                                                 ", @DATE_MAKE_END   =  " & l_DATE_MAKE_NEW & _
                                                                 ", @TYPE            =  " & TypeDoing & _
                                                                 ", @UID_NAME        =  '" & GridDoc.CurrentRow.Cells("UID_NAME").FormattedValue.ToString().Replace("'", "''") & "'" & _
                                                                 ", @RC              = 0" _
                                                             , Common.gConString)
                    '------
                    ds.Clear()
                    ' Applies the shared command timeout. Fill opens the connection itself if it
                    ' is closed, and the Finally block closes it afterwards.
                    da.SelectCommand.CommandTimeout = gCommandTimeout
                    da.Fill(ds)
                    '-----------------------------------------------------------------------------------------------------------------------------------------------------
                    RC = System.Convert.ToInt32(ds.Tables(0).Rows(0)("RC"))
                    ' RC 0 reloads the grid silently and then confirms, and RC 10 reports a
                    ' failure. Any other code produces no message and leaves the grid as it was.
                    If RC = 0 Then
                        'все нормально
                        '-----------------------------------------------------------------------------------------------------------------------------------------------------
                        Call FillGrid(False)
                        '-----------------------------------------------------------------------------------------------------------------------------------------------------
                        MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, caption)
                    ElseIf RC = 10 Then
                        'Ошибка удаления данных из таблицы
                        Common.MsgError("Ошибка при удалении информации.", caption)
                    End If
                    ' Leaving here still runs the Finally block, so the connection is closed on
                    ' the success path too.
                    Exit Sub
                    '-----------------------------------------------------------------------------------------------------------------------------------------------------
                Catch exp As Exception
                    Common.MsgError("Ошибка при удалении информации из Журнала формирования писем с сальдо по УК." & vbCrLf & exp.ToString, caption)
                Finally
                    Common.gConString.Close()
                End Try
                '-----------------------------------------------------------------------------------------------------------------------------------------------------
            End If
        End If
    End Sub


    ''' <summary>
    ''' Deletes every log row matching the current filter. It calls the delete procedure with
    ''' UVED_ID NULL and the literals from DefParam. Uses the same filter-record check and
    ''' confirmation as the single-row delete.
    ''' </summary>
    Private Sub BtnDelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelAll.Click
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        Dim ds As New DataSet
        Dim RC As Integer
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        Const caption As String = "Удаление информации из Журнала формирования писем с сальдо по УК."
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        If CompareWithLastVariantFiltr() Then
            If MsgBox("Вы действительно хотите удалить все строки ?", CType((MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.OkCancel Or MsgBoxStyle.Question), MsgBoxStyle), caption) = MsgBoxResult.Ok Then
                Try
                    ' Must run before the statement is built, because the statement reads the
                    ' s-fields that DefParam writes.
                    Call DefParam()
                    '-----------------------------------------------------------------------------------------------------------------------------------------------------
                    Dim da As New SqlClient.SqlDataAdapter("EXECUTE UVED_SALDO_LOG_DELETE" & _
                                                              "  @BANK_ID         =  " & gBANK_ID.ToString() & _
                                                             ", @RESIDENT_ID     =  " & sRESIDENT_ID & _
                                                             ", @UVED_ID         =  NULL" & _
                                                             ", @DATE_MAKE_BEG   =  " & sDATE_MAKE_C & _
                                                             ", @DATE_MAKE_END   =  " & sDATE_MAKE_PO & _
                                                             ", @TYPE            =  " & sTypeDoing & _
                                                             ", @UID_NAME        =  " & sUSER & _
                                                             ", @RC              = 0" _
                                                           , Common.gConString)
                    '------
                    ds.Clear()
                    da.SelectCommand.CommandTimeout = gCommandTimeout
                    da.Fill(ds)
                    '-----------------------------------------------------------------------------------------------------------------------------------------------------
                    RC = System.Convert.ToInt32(ds.Tables(0).Rows(0)("RC"))
                    If RC = 0 Then
                        'все нормально
                        '-----------------------------------------------------------------------------------------------------------------------------------------------------
                        Call FillGrid(False)
                        '-----------------------------------------------------------------------------------------------------------------------------------------------------
                        MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, caption)
                    ElseIf RC = 10 Then
                        'Ошибка удаления данных из таблицы
                        Common.MsgError("Ошибка при удалении информации.", caption)
                    End If
                    '-----------------------------------------------------------------------------------------------------------------------------------------------------
                Catch exp As Exception
                    Common.MsgError("Ошибка при удалении информации из Журнала формирования писем с сальдо по УК." & vbCrLf & exp.ToString, caption)
                Finally
                    Common.gConString.Close()
                End Try
                '-----------------------------------------------------------------------------------------------------------------------------------------------------
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records the filter currently in the controls as the reference that
    ''' CompareWithLastVariantFiltr checks before any delete.
    ''' </summary>
    Private Sub LastVariantFiltr()
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        If cmbResidents.SelectedIndex > 0 Then
            ' Resident is stored by ID rather than combo text, and an "all" selection is stored as
            ' an empty string, which the comparison relies on.
            memRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim()
        Else
            memRESIDENT_ID = ""
        End If
        ' Dates are stored as trimmed text, so they are compared as typed, not as parsed dates.
        memDATE_MAKE_C = tbDATE_make_C.Text.Trim()
        memDATE_MAKE_PO = tbDATE_make_PO.Text.Trim()
        memUSER = cmbUSER.Text.Trim()
        ' Type is stored as combo text, and the blank item trims to an empty string.
        memTypeDoing = cmbTypeDoing.Text.Trim()
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
    End Sub


    ''' <summary>
    ''' Returns True only when every filter control still equals the recorded filter. At the first
    ''' difference it beeps, says the filter was changed, focuses that control and returns False.
    ''' Checks run in this order: resident, start date, end date, user, type.
    ''' </summary>
    Private Function CompareWithLastVariantFiltr() As Boolean
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        CompareWithLastVariantFiltr = True
        '-------------
        If cmbResidents.SelectedIndex > 0 Then
            ' Compares IDs, not positions, so a resident is a change only if the row under the
            ' current index has a different ID.
            If memRESIDENT_ID <> DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim() Then
                Beep()
                MsgBox("Условия отбора информации были изменены." & vbCrLf & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Text)
                cmbResidents.Focus()
                Return (False)
            End If
        ElseIf memRESIDENT_ID <> "" Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & vbCrLf & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Text)
            cmbResidents.Focus()
            Return (False)
        End If
        '-------------
        If memDATE_MAKE_C <> tbDATE_make_C.Text.Trim() Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & vbCrLf & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Text)
            tbDATE_make_C.Focus()
            Return (False)
        End If
        '-------------
        If memDATE_MAKE_PO <> tbDATE_make_PO.Text.Trim() Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & vbCrLf & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Text)
            tbDATE_make_PO.Focus()
            Return (False)
        End If
        '-------------
        If memUSER <> cmbUSER.Text.Trim() Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & vbCrLf & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Text)
            cmbUSER.Focus()
            Return (False)
        End If
        '-------------
        If memTypeDoing <> cmbTypeDoing.Text.Trim() Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & vbCrLf & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Text)
            cmbTypeDoing.Focus()
            Return (False)
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
    End Function

    ''' <summary>
    ''' Validates the date range, reloads with the empty-result message enabled, then records the
    ''' filter. An invalid range leaves both the grid and the record untouched.
    ''' </summary>
    Private Sub BtnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFilter.Click
        '---------------------------------------------------------------
        If Check() Then
            Call FillGrid(True)
            Call LastVariantFiltr()
        End If
        '---------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Returns False only when both dates are filled and the start is later than the end. One
    ''' filled date, or none, always passes.
    ''' </summary>
    Private Function Check() As Boolean
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        '-------------------------------------------------------
        '    - проверка введенного диапазона дат
        If tbDATE_make_C.Text.Trim.Length > 0 And tbDATE_make_PO.Text.Trim.Length > 0 Then
            ' Compares the values FormatDateForEqual returns instead of the raw text, where
            ' dd.MM.yyyy strings would order by day before year.
            If FormatDateForEqual(tbDATE_make_C.Text) > FormatDateForEqual(tbDATE_make_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Text)
                tbDATE_make_C.Focus()
                Return False
            End If
        End If
        '---------------------------------------------------------------
        Return True
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
    End Function

    ''' <summary>
    ''' Enter moves focus round a cycle: resident, start date, end date, user, type, and back to
    ''' resident.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_make_C.Focus()
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
    End Sub

    Private Sub cmbTypeDoing_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTypeDoing.KeyDown
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' A resident picked through FindInCmb changes the combo like any other selection, so the
    ''' filter button is needed again before deleting.
    ''' </summary>
    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        Me.Close()
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Carriage-return characters seen at form level are marked handled.
    ''' </summary>
    Private Sub FrmUVED_SALDO_LOG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
    End Sub


    Private Sub tbDATE_make_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_make_C.KeyDown
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_make_PO.Focus()
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' FormatInputDate runs when focus leaves the box, before Check or FillGrid next read its text.
    ''' </summary>
    Private Sub tbDATE_make_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_make_C.LostFocus
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        Call FormatInputDate(tbDATE_make_C, True)
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Every edit of the start date passes through FiltrInputDate.
    ''' </summary>
    Private Sub tbDATE_make_C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_make_C.TextChanged
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        Call FiltrInputDate(tbDATE_make_C)
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
    End Sub

    Private Sub tbDATE_make_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_make_PO.KeyDown
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbUSER.Focus()
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Same leave-time formatting for the end date as for the start date.
    ''' </summary>
    Private Sub tbDATE_make_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_make_PO.LostFocus
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        Call FormatInputDate(tbDATE_make_PO, True)
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Every edit of the end date passes through FiltrInputDate.
    ''' </summary>
    Private Sub tbDATE_make_PO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_make_PO.TextChanged
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        Call FiltrInputDate(tbDATE_make_PO)
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
    End Sub


    Private Sub cmbUSER_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbUSER.KeyDown
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbTypeDoing.Focus()
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Moves the selection to the item whose text matches exactly. A name not in the list gives
    ''' index -1 and so no selected item.
    ''' </summary>
    Private Sub cmbUSER_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUSER.LostFocus
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        If cmbUSER.Text.Trim().Length > 0 Then
            cmbUSER.SelectedIndex = cmbUSER.FindStringExact(cmbUSER.Text.Trim())
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' A non-empty name missing from the list raises a warning and sends focus back to the combo.
    ''' The typed text is kept.
    ''' </summary>
    Private Sub cmbUSER_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUSER.Validated
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        If cmbUSER.Text.Trim().Length > 0 Then
            If cmbUSER.FindStringExact(cmbUSER.Text.Trim()) < 0 Then
                Beep()
                MsgBox("Данный пользователь отсутствует в списке.", MsgBoxStyle.Exclamation, Text)
                cmbUSER.Focus()
            End If
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
    End Sub


    ''' <summary>
    ''' Resets each filter to its neutral item or empty text, reloads with the empty-result message,
    ''' then records the cleared filter. The Items.Count guards cover combos that a failed load left
    ''' empty.
    ''' </summary>
    Private Sub BtnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClearAll.Click
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        If cmbResidents.Items.Count > 0 Then cmbResidents.SelectedIndex = 0
        tbDATE_make_C.Text = ""
        tbDATE_make_PO.Text = ""
        If cmbUSER.Items.Count > 0 Then cmbUSER.SelectedIndex = 0
        '-----------------
        If cmbTypeDoing.Items.Count > 0 Then cmbTypeDoing.SelectedIndex = 0
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        Call FillGrid(True)
        '-----------------
        Call LastVariantFiltr()
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
    End Sub


    ''' <summary>
    ''' Opens FrmMonth seeded with the current start text. An empty sDate on return keeps the
    ''' previous text.
    ''' </summary>
    Private Sub btnMonth_DATE_MAKE_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE_C.Click
        Dim frmMMMMYYYY As FrmMonth
        frmMMMMYYYY = New FrmMonth(tbDATE_make_C.Text.Trim, False)
        frmMMMMYYYY.ShowDialog()
        tbDATE_make_C.Text = IIf((frmMMMMYYYY.sDate.Trim.Length > 0), frmMMMMYYYY.sDate.Trim, tbDATE_make_C.Text)
    End Sub

    ''' <summary>
    ''' Same month picker for the end date. An empty sDate on return keeps what was there.
    ''' </summary>
    Private Sub btnMonth_DATE_MAKE_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE_PO.Click
        Dim frmMMMMYYYY As FrmMonth
        frmMMMMYYYY = New FrmMonth(tbDATE_make_PO.Text.Trim, False)
        frmMMMMYYYY.ShowDialog()
        tbDATE_make_PO.Text = IIf((frmMMMMYYYY.sDate.Trim.Length > 0), frmMMMMYYYY.sDate.Trim, tbDATE_make_PO.Text)
    End Sub


    ''' <summary>
    ''' Keeps the counter and NAMER label in step with the grid's current row. With no current row,
    ''' both labels keep their last text.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(sender As Object, e As EventArgs) Handles GridDoc.CurrentCellChanged
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        If (GridDoc.CurrentRow IsNot Nothing) Then
            ' Moving to the first of 7 rows shows "1 / 7".
            LbCount.Text = (IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString()) & " / " & Items_Count.ToString())
            LbNAMER.Text = IIf(Items_Count = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString())
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
    End Sub


End Class

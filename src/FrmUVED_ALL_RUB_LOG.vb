''' <summary>
''' A Windows form that lists records from the UVED_ALL_RUB_LOG journal for the current bank and
''' lets the user delete one record or every record that matches the filter. The filter is built
''' from a resident, an inclusive range of creation dates, a user and an action type (print or
''' file). FillGrid reads the rows through a stored procedure. LastVariantFiltr saves a copy of the
''' filter each time the grid is loaded. CompareWithLastVariantFiltr checks that copy before either
''' delete runs, so a delete only acts on the criteria that produced the rows on screen. The
''' remaining handlers move focus when Enter is pressed, format the date boxes and keep the row
''' counter labels in step with the grid.
''' </summary>
Public Class FrmUVED_ALL_RUB_LOG
    ''' <summary>
    ''' Number of rows loaded into GridDoc, set by FillGrid; GridDoc_CurrentCellChanged reads it for
    ''' the "current / total" label.
    ''' </summary>
    Dim Items_Count As Integer = 0
    ''' <summary>
    ''' The s* fields hold ready-made SQL literal text written by DefParam: either the string NULL
    ''' or a value formatted for SQL.
    ''' </summary>
    Dim sRESIDENT_ID As String = ""
    Dim sDATE_MAKE_C As String = ""
    Dim sDATE_MAKE_PO As String = ""
    Dim sUSER As String = ""
    Dim sTypeDoing As String = ""
    ''' <summary>
    ''' The mem* fields store the filter as it was at the last grid load, written by
    ''' LastVariantFiltr and compared by CompareWithLastVariantFiltr.
    ''' </summary>
    Dim memRESIDENT_ID As String = ""
    Dim memDATE_MAKE_C As String = ""
    Dim memDATE_MAKE_PO As String = ""
    Dim memUSER As String = ""
    Dim memTypeDoing As String = ""
    ''' <summary>
    ''' Resident rows behind cmbResidents; row i of Tables(0) matches combo item i+1, because item 0
    ''' is the "all" entry.
    ''' </summary>
    Dim DS_Residents As New DataSet

    ''' <summary>
    ''' The order matters here: lists are filled first, then the filter copy is saved, then the grid
    ''' is loaded, so the saved copy matches the initial unfiltered query.
    ''' </summary>
    Private Sub FrmUVED_ALL_RUB_LOG_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbResidents.Items.Clear()
        ' Index 0 of each filter combo is the "all / no filter" entry; every later lookup
        ' subtracts 1 from SelectedIndex to reach the data row.
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        ' A nonzero result means the residents could not be read. The combo is emptied and loading
        ' stops, so the grid is never filled and no filter copy is saved.
        If Read_Residents(cmbResidents, DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
            Exit Sub
        Else
            cmbResidents.SelectedIndex = 0
        End If

        cmbUSER.Items.Clear()
        cmbUSER.Items.Add("< все >")
        ' Index 0 is selected only when the user list loads; otherwise the combo is left empty,
        ' which BtnClearAll handles by checking Items.Count.
        If USERSReadForUVED_ALL_RUB_LOG(cmbUSER) = 0 Then
            cmbUSER.SelectedIndex = 0
        Else
            cmbUSER.Items.Clear()
        End If

        cmbTypeDoing.Items.Clear()
        ' The blank first item means any type; items 1 and 2 are mapped to type codes 1 and 2 in
        ' FillGrid and BtnDelAll_Click.
        cmbTypeDoing.Items.Add("")
        cmbTypeDoing.Items.Add("ПЕЧАТЬ НА ПРИНТЕР")
        cmbTypeDoing.Items.Add("ЗАПИСЬ В ФАЙЛ")
        cmbTypeDoing.SelectedIndex = 0

        LastVariantFiltr()
        FillGrid(False)
        SetLabelsBold(Me)

    End Sub
    ''' <summary>
    ''' Reloads the grid from the current filter controls and refreshes the counter labels and
    ''' delete buttons; pFlagShowMsg only decides whether an empty result shows a message.
    ''' </summary>
    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)
        LbCount.Text = ""
        LbNAMER.Text = ""
        Items_Count = 0
        Cursor.Current = Cursors.WaitCursor

        Dim v_RESIDENT_ID As Integer = 0
        Dim v_TYPE As Int16 = 0
        ' Example: SelectedIndex 3 reads Rows(2). At index 0 the value stays 0 and is sent as
        ' DBNull, meaning all residents.
        If cmbResidents.SelectedIndex > 0 Then v_RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")

        Select Case cmbTypeDoing.SelectedIndex
            Case 1
                v_TYPE = 1
            Case 2
                v_TYPE = 2
            Case Else
                v_TYPE = 0
        End Select

        Try
            Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.UVED_ALL_RUB_LOG_SELECT ", CommandType.StoredProcedure)
            With cmd.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                ' Any filter that is empty or at index 0 is sent as DBNull, which the procedure is
                ' given as "no restriction".
                .AddWithValue("@RESIDENT_ID", IIf(v_RESIDENT_ID > 0, v_RESIDENT_ID, DBNull.Value))
                .AddWithValue("@DATE_MAKE_BEG", If(tbDATE_MAKE_C.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDATE_MAKE_C.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
                ' The end date the user enters is inclusive, so one day is added before it is
                ' sent: entering day D as the end sends D+1 as the upper bound, and rows made at
                ' any time on D are still included.
                .AddWithValue("@DATE_MAKE_END", If(tbDATE_MAKE_PO.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1), "dd.MM.yyyy"), DBNull.Value))
                .AddWithValue("@TYPE", IIf(v_TYPE > 0, v_TYPE, DBNull.Value))
                .AddWithValue("@UID_NAME", IIf(cmbUSER.SelectedIndex > 0 And cmbUSER.Text.Trim.Length > 0, cmbUSER.Text.Trim, DBNull.Value))

                ' A true Status is treated as failure here. The method exits inside the Try, so
                ' the Finally block still closes the connection and restores the cursor.
                Dim res = BCCAS.Security.Sql.ExecuteQuery(cmd)
                If res.Status Then
                    BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", res.Error, Me.Text)
                    Exit Sub
                End If

                GridDoc.UpdateDataSource(res.DT)
            End With

            Items_Count = GridDoc.RowCount
            ' Shows the 1-based current row over the total. Example: CurrentRowIndex 4 with 12
            ' rows gives "5 / 12"; an empty grid gives "0 / 0".
            LbCount.Text = IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & Items_Count.ToString
            LbNAMER.Text = ""
            If Items_Count > 0 Then LbNAMER.Text = IIf(Items_Count = 0, "", IIf(Items_Count = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString))

            ' Both delete buttons are only enabled when there is at least one row to delete.
            If Items_Count > 0 Then
                BtnDel.Enabled = True
                BtnDelAll.Enabled = True
            Else
                BtnDel.Enabled = False
                BtnDelAll.Enabled = False
                If pFlagShowMsg Then
                    MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
                End If
            End If

            ' Audit users can view the journal but never delete: this check runs last, so it
            ' overrides the enabling above.
            If BCCAS.Current.User.IsAUDIT Then
                BtnDel.Enabled = False
                BtnDelAll.Enabled = False
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UVED_ALL_RUB_LOG." & vbCrLf & ex.ToString, Me.Text)
        Finally
            gConString.Close()
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Builds SQL literal text for each filter, using the same rules as FillGrid: NULL for no
    ''' filter, the end date moved forward one day, and the user name quoted with any single quotes
    ''' doubled.
    ''' </summary>
    Sub DefParam()
        If cmbResidents.SelectedIndex > 0 Then
            sRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim
        Else
            sRESIDENT_ID = "NULL"
        End If
        If tbDATE_MAKE_C.Text.Trim.Length > 0 Then
            sDATE_MAKE_C = FormatDateForSQL(tbDATE_MAKE_C.Text.Trim)
        Else
            sDATE_MAKE_C = "NULL"
        End If
        If tbDATE_MAKE_PO.Text.Trim.Length > 0 Then
            sDATE_MAKE_PO = FormatDateForSQL(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1))
        Else
            sDATE_MAKE_PO = "NULL"
        End If
        ' Example: the name O'Neil becomes 'O''Neil', so the quote inside the name does not end
        ' the literal.
        If cmbUSER.SelectedIndex > 0 And cmbUSER.Text.Trim.Length > 0 Then
            sUSER = "'" & cmbUSER.Text.Trim.Replace("'", "''") & "'"
        Else
            sUSER = "NULL"
        End If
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
    ''' Deletes the record in the current grid row by its UVED_ID after two guards: the filter must
    ''' not have changed since the last load, and the user must confirm.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        Dim DS As New DataSet()

        ' Without this guard, a filter edited but not yet applied would leave the grid showing
        ' rows from older criteria.
        If CompareWithLastVariantFiltr() = False Then Exit Sub
        If BCCAS.Message.Question("Вы действительно хотите удалить текущую строку из Журнала формирования уведомлений о поступлениях валюты РФ?", Me.Text, True) <> DialogResult.Yes Then Exit Sub


        Try

            Dim Comm = New SqlClient.SqlDataAdapter("EXECUTE [dbo].[UVED_ALL_RUB_LOG_DELETE]  @BANK_ID      = @BANK_ID" & _
                               ",  @UVED_ID      = @UVED_ID" & _
                               ",  @RC              = 0", gConString)
            Comm.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            Comm.SelectCommand.Parameters.AddWithValue("@UVED_ID", GridDoc.CurrentRow.Cells("UVED_ID").Value)
            DS.Clear()
            Comm.SelectCommand.CommandTimeout = gCommandTimeout
            ' The procedure returns its status in column RC of the first result row.
            Comm.Fill(DS)

            'проверяем статус
            Select Case System.Convert.ToInt32(DS.Tables(0).Rows(0).Item("RC"))
                Case 0
                    FillGrid(False)
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                Case 10
                    MsgError("Ошибка при удалении информации.", Me.Text)
                Case Else
            End Select

        Catch ex As Exception
            MsgError("Ошибка при удалении информации из Журнала формирования уведомлений о поступлениях валюты РФ." & vbCrLf & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Deletes every journal record that matches the current filter. It sends the same parameters,
    ''' in the same form, as FillGrid, so the deleted set is the set the grid showed after the last
    ''' load.
    ''' </summary>
    Private Sub BtnDelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelAll.Click
        Dim DS As New DataSet()

        ' This check is essential here: it makes sure the criteria sent below are the ones that
        ' produced the visible rows.
        If CompareWithLastVariantFiltr() = False Then Exit Sub
        If BCCAS.Message.Question("Вы действительно хотите удалить все строки?", Me.Text, True) <> DialogResult.Yes Then Exit Sub

        Try
            Dim v_RESIDENT_ID As Object = DBNull.Value
            If cmbResidents.SelectedIndex > 0 Then v_RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")
            ' Type stays DBNull for the blank item; otherwise it is sent as a Short to match the
            ' Int16 used in FillGrid.
            Dim v_TYPE As Object = DBNull.Value
            Select Case cmbTypeDoing.SelectedIndex
                Case 1
                    v_TYPE = CShort(1)
                Case 2
                    v_TYPE = CShort(2)
            End Select
            Dim Comm = New SqlClient.SqlDataAdapter("EXECUTE [dbo].[UVED_ALL_RUB_LOG_DELETE]  @BANK_ID         =  @BANK_ID" & _
                                                    ",  @RESIDENT_ID     =  @RESIDENT_ID" & _
                                                    ", @DATE_MAKE_BEG   =  @DATE_MAKE_BEG" & _
                                                    ", @DATE_MAKE_END   =  @DATE_MAKE_END" & _
                                                    ", @TYPE            =  @TYPE" & _
                                                    ", @UID_NAME        =  @UID_NAME" & _
                                                    ", @RC              = 0", gConString)
            With Comm.SelectCommand.Parameters
                .AddWithValue("@BANK_ID", gBANK_ID)
                .AddWithValue("@RESIDENT_ID", v_RESIDENT_ID)
                .AddWithValue("@DATE_MAKE_BEG", If(tbDATE_MAKE_C.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDATE_MAKE_C.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
                ' The end date is moved forward one day, as in FillGrid, so an inclusive end date
                ' covers exactly the same rows.
                .AddWithValue("@DATE_MAKE_END", If(tbDATE_MAKE_PO.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1), "dd.MM.yyyy"), DBNull.Value))
                .AddWithValue("@TYPE", v_TYPE)
                .AddWithValue("@UID_NAME", IIf(cmbUSER.SelectedIndex > 0 And cmbUSER.Text.Trim.Length > 0, cmbUSER.Text.Trim, DBNull.Value))
            End With
            DS.Clear()
            Comm.SelectCommand.CommandTimeout = gCommandTimeout
            Comm.Fill(DS)

            ' RC is handled the same way as in the single-row delete: 0 reloads the grid, 10
            ' reports an error, other codes do nothing.
            Select Case System.Convert.ToInt32(DS.Tables(0).Rows(0).Item("RC"))
                Case 0
                    FillGrid(False)
                    BCCAS.Message.Information("Изменения внесены в базу данных.", Me.Text)
                    Exit Sub
                Case 10
                    MsgError("Ошибка при удалении информации.", Me.Text)
                Case Else
            End Select

        Catch ex As Exception
            MsgError("Ошибка при удалении информации из Журнала формирования уведомлений о поступлениях валюты РФ." & vbCrLf & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Saves the filter that was used for the last grid load. The resident is stored by ID, "" for
    ''' all; the other filters are stored as trimmed text.
    ''' </summary>
    Private Sub LastVariantFiltr()
        If cmbResidents.SelectedIndex > 0 Then
            memRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim
        Else
            memRESIDENT_ID = ""
        End If
        memDATE_MAKE_C = tbDATE_MAKE_C.Text.Trim
        memDATE_MAKE_PO = tbDATE_MAKE_PO.Text.Trim
        memUSER = cmbUSER.Text.Trim
        memTypeDoing = cmbTypeDoing.Text.Trim
    End Sub

    ''' <summary>
    ''' Returns False, with a warning and focus moved to the first changed control, when any filter
    ''' control differs from the saved copy; returns True when all match.
    ''' </summary>
    Private Function CompareWithLastVariantFiltr() As Boolean
        CompareWithLastVariantFiltr = True
        ' The resident is compared by ID rather than by display text; the "all" entry must match a
        ' stored "".
        If cmbResidents.SelectedIndex > 0 Then
            If memRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim Then
            Else
                Beep()
                MsgBox("Условия отбора информации были изменены." & vbCrLf & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
                cmbResidents.Focus()
                CompareWithLastVariantFiltr = False
                Exit Function
            End If
        Else
            If memRESIDENT_ID = "" Then
            Else
                Beep()
                MsgBox("Условия отбора информации были изменены." & vbCrLf & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
                cmbResidents.Focus()
                CompareWithLastVariantFiltr = False
                Exit Function
            End If
        End If
        ' After the resident, the checks run in order (start date, end date, user, type) and only
        ' the first difference is reported.
        If memDATE_MAKE_C <> tbDATE_MAKE_C.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & vbCrLf & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_MAKE_C.Focus()
            CompareWithLastVariantFiltr = False
        ElseIf memDATE_MAKE_PO <> tbDATE_MAKE_PO.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & vbCrLf & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_MAKE_PO.Focus()
            CompareWithLastVariantFiltr = False
        ElseIf memUSER <> cmbUSER.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & vbCrLf & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            cmbUSER.Focus()
            CompareWithLastVariantFiltr = False
        ElseIf memTypeDoing <> cmbTypeDoing.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & vbCrLf & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            cmbTypeDoing.Focus()
            CompareWithLastVariantFiltr = False
        End If
    End Function

    ''' <summary>
    ''' The filter copy is saved only after a successful range check, so an invalid range leaves the
    ''' previous copy in place and deletes stay blocked until the filter is accepted.
    ''' </summary>
    Private Sub BtnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFilter.Click
        If Check() Then
            FillGrid(True)
            LastVariantFiltr()
        End If
    End Sub

    ''' <summary>
    ''' Rejects a range whose start date is after its end date, comparing the two FormatDateForEqual
    ''' results. When either date is empty the range is open-ended and always accepted.
    ''' </summary>
    Private Function Check() As Boolean
        If tbDATE_MAKE_C.Text.Trim.Length > 0 And tbDATE_MAKE_PO.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbDATE_MAKE_C.Text) > FormatDateForEqual(tbDATE_MAKE_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_MAKE_C.Focus()
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' The Enter-key handlers move focus in a loop: resident, start date, end date, user, type,
    ''' then back to resident.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_MAKE_C.Focus()
        End If
    End Sub

    Private Sub cmbTypeDoing_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTypeDoing.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Marks the Enter character (Chr(13)) as handled at form level, so pressing Enter only moves
    ''' focus through the KeyDown handlers.
    ''' </summary>
    Private Sub FrmUVED_RUB_LOG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If CStr(e.KeyChar) = Chr(13) Then e.Handled = True
    End Sub

    Private Sub tbDATE_make_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_MAKE_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_MAKE_PO.Focus()
        End If
    End Sub
    Private Sub tbDATE_make_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_C.LostFocus
        ' Formats the typed date when the box loses focus; FiltrInputDate on TextChanged filters
        ' the text while it is typed.
        FormatInputDate(tbDATE_MAKE_C, True)
    End Sub
    Private Sub tbDATE_make_C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_C.TextChanged
        FiltrInputDate(tbDATE_MAKE_C)
    End Sub

    Private Sub tbDATE_make_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_MAKE_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbUSER.Focus()
        End If
    End Sub
    Private Sub tbDATE_make_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_PO.LostFocus
        FormatInputDate(tbDATE_MAKE_PO, True)
    End Sub
    Private Sub tbDATE_make_PO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_PO.TextChanged
        FiltrInputDate(tbDATE_MAKE_PO)
    End Sub

    Private Sub cmbUSER_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbUSER.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbTypeDoing.Focus()
        End If
    End Sub
    Private Sub cmbUSER_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUSER.LostFocus
        ' Selects the list item whose text matches the typed text exactly. If nothing matches,
        ' FindStringExact returns -1 and the selection is cleared.
        If cmbUSER.Text.Trim.Length > 0 Then cmbUSER.SelectedIndex = cmbUSER.FindStringExact(cmbUSER.Text.Trim)
    End Sub
    ''' <summary>
    ''' A name that is not in the list causes a warning and focus goes back to the box. An empty box
    ''' is accepted as "all users".
    ''' </summary>
    Private Sub cmbUSER_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUSER.Validated
        If cmbUSER.Text.Trim.Length > 0 Then
            If cmbUSER.FindStringExact(cmbUSER.Text.Trim) < 0 Then
                Beep()
                MsgBox("Данный пользователь отсутствует в списке.", MsgBoxStyle.Exclamation, Me.Text)
                cmbUSER.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets every filter to its "all" state, reloads the grid and saves the reset filter. The
    ''' Items.Count checks cover combos that were emptied when their list failed to load.
    ''' </summary>
    Private Sub BtnClearAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClearAll.Click
        If cmbResidents.Items.Count > 0 Then cmbResidents.SelectedIndex = 0
        tbDATE_MAKE_C.Text = ""
        tbDATE_MAKE_PO.Text = ""
        If cmbUSER.Items.Count > 0 Then cmbUSER.SelectedIndex = 0
        cmbTypeDoing.SelectedIndex = 0
        FillGrid(True)
        LastVariantFiltr()
    End Sub

    Private Sub btnMonth_DATE_MAKE_C_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE_C.Click
        ' Opens a month picker that starts on the current text. If the picker returns an empty
        ' sDate, the existing text is kept.
        Dim DateForm As New FrmMonth(tbDATE_MAKE_C.Text.Trim, False)
        DateForm.ShowDialog()
        tbDATE_MAKE_C.Text = IIf(DateForm.sDate.Trim.Length > 0, DateForm.sDate.Trim, tbDATE_MAKE_C.Text)
    End Sub
    Private Sub btnMonth_DATE_MAKE_PO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE_PO.Click
        Dim DateForm As New FrmMonth(tbDATE_MAKE_PO.Text.Trim, False)
        DateForm.ShowDialog()
        tbDATE_MAKE_PO.Text = IIf(DateForm.sDate.Trim.Length > 0, DateForm.sDate.Trim, tbDATE_MAKE_PO.Text)
    End Sub

    ''' <summary>
    ''' Keeps the counter and the NAMER label in step with the selected row; it does nothing while
    ''' the grid has no current row.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        If GridDoc.CurrentRow IsNot Nothing Then
            LbCount.Text = IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & Items_Count.ToString
            LbNAMER.Text = IIf(Items_Count = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString)
        End If
    End Sub
End Class

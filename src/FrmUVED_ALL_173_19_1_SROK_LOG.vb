' Shows and deletes entries of a log of generated notifications about expected terms that have
' come due, filtered by resident, creation date range, user and action type (printing or writing
' to a file). Load fills the filter combos and the grid, and FillGrid runs the select procedure
' from the current filter values. After each successful filter or clear, LastVariantFiltr saves a
' copy of those values. Both delete buttons first call CompareWithLastVariantFiltr, which refuses
' to go on if the on-screen filter no longer matches that copy, so deletes act on the rows the
' grid shows. Each delete ends by reading a return code and reloading the grid.
Imports BCCAS
Imports BCCAS.Message
Imports ELSANOR.Common

Public Class FrmUVED_ALL_173_19_1_SROK_LOG
    ''' <summary>
    ''' Row count of the grid after the last FillGrid; the counter label and the current-cell
    ''' handler use it to print "position / total".
    ''' </summary>
    Dim Items_Count As Integer = 0

    ''' <summary>
    ''' Filter values as SQL literal text, set by DefParam; an unset filter becomes the bare word
    ''' NULL and a user name is quoted with inner quotes doubled.
    ''' </summary>
    Dim sRESIDENT_ID As String = ""
    Dim sDATE_MAKE_C As String = ""
    Dim sDATE_MAKE_PO As String = ""
    Dim sUSER As String = ""
    Dim sTypeDoing As String = ""
    ''' <summary>
    ''' Filter as it stood at the last fill, saved by LastVariantFiltr and checked by
    ''' CompareWithLastVariantFiltr; an empty memRESIDENT_ID means the "all residents" entry.
    ''' </summary>
    Dim memRESIDENT_ID As String = ""
    Dim memDATE_MAKE_C As String = ""
    Dim memDATE_MAKE_PO As String = ""
    Dim memUSER As String = ""
    Dim memTypeDoing As String = ""

    ''' <summary>
    ''' Residents list whose rows line up with cmbResidents items shifted by one, because item 0 is
    ''' the "&lt; все &gt;" entry; combo index 3 is row 2 of Tables(0).
    ''' </summary>
    Dim DS_Residents As New DataSet

    Private Sub FrmUVED_ALL_173_19_1_SROK_LOG_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The "< все >" entry is added before the residents are read so it stays at index 0, which
        ' every SelectedIndex - 1 lookup in this form relies on.
        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()

        ' A nonzero result from the resident read clears the combo and leaves Load at once, so the
        ' user and type combos stay unfilled and the grid is not loaded.
        If VK.Read_Residents(cmbResidents, DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
            Exit Sub
        Else
            cmbResidents.SelectedIndex = 0
        End If

        cmbUSER.Items.Clear()
        cmbUSER.Items.Add("< все >")
        ' Same pattern as residents: index 0 is "< все >", meaning no user filter; when the read
        ' fails, the combo is cleared.
        If VK.USERSReadForUVED_ALL_173_19_1_SROK_LOG(cmbUSER) = 0 Then
            cmbUSER.SelectedIndex = 0
        Else
            cmbUSER.Items.Clear()
        End If

        ' Item order fixes the type codes used by FillGrid and the delete: index 0 (blank) means
        ' any type, 1 printing, 2 writing to a file.
        cmbTypeDoing.Items.Clear()
        cmbTypeDoing.Items.Add("")
        cmbTypeDoing.Items.Add("ПЕЧАТЬ НА ПРИНТЕР")
        cmbTypeDoing.Items.Add("ЗАПИСЬ В ФАЙЛ")
        cmbTypeDoing.SelectedIndex = 0

        ' The copy is taken before the first fill, so it holds the default "all" filter that the
        ' grid is then loaded with.
        LastVariantFiltr()

        ' False keeps the "nothing found" message from showing at startup.
        FillGrid(False)

        SetLabelsBold(Me)

    End Sub

    ''' <summary>
    ''' pFlagShowMsg is True only for user-started fills (Filter and Clear), so an empty result
    ''' after load or after a delete shows no message.
    ''' </summary>
    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)

        LbCount.Text = ""
        LbNAMER.Text = ""
        Items_Count = 0

        Cursor.Current = Cursors.WaitCursor

        Dim lRESIDENT_ID As Integer = 0
        Dim lTYPE As Int16 = 0

        ' Index 0 is "all", so lRESIDENT_ID stays 0 and is sent as DBNull below.
        If cmbResidents.SelectedIndex > 0 Then
            lRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")
        End If

        Select Case cmbTypeDoing.SelectedIndex
            Case 1
                lTYPE = 1
            Case 2
                lTYPE = 2
            Case Else
                lTYPE = 0
        End Select

        Try

            Dim sqlCmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.UVED_ALL_173_19_1_SROK_LOG_SELECT", CommandType.StoredProcedure)

            With sqlCmd.Parameters

                .AddWithValue("@BANK_ID", Current.Bank.ID)
                ' Each filter that is not set is sent as DBNull, so the procedure receives no
                ' value for that condition.
                .AddWithValue("@RESIDENT_ID", IIf(lRESIDENT_ID > 0, lRESIDENT_ID, System.Convert.DBNull.Value))
                .AddWithValue("@DATE_MAKE_BEG", If(tbDATE_MAKE_C.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDATE_MAKE_C.Text.Trim, "dd.MM.yyyy"), System.Convert.DBNull.Value))
                ' One day is added to the upper date before sending, so rows made at any time on
                ' the typed end day still fall inside the range.
                .AddWithValue("@DATE_MAKE_END", If(tbDATE_MAKE_PO.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1), "dd.MM.yyyy"), System.Convert.DBNull.Value))
                .AddWithValue("@TYPE", IIf(lTYPE > 0, lTYPE, System.Convert.DBNull.Value))
                ' A user name is sent only when a real user (index above 0) is chosen and the text
                ' is not blank.
                .AddWithValue("@UID_NAME", IIf(cmbUSER.SelectedIndex > 0 And cmbUSER.Text.Trim.Length > 0, cmbUSER.Text.Trim, System.Convert.DBNull.Value))

            End With

            Dim result = BCCAS.Security.Sql.ExecuteQuery(sqlCmd)

            ' The error branch is taken when result.Status is True; the grid keeps its old data
            ' and the labels stay cleared.
            If result.Status Then
                [Error]("Произошла ошибка при считывании информации из базы данных.", result.Error, Text)
                Return
            End If

            GridDoc.UpdateDataSource(result.DT)

            Items_Count = GridDoc.RowCount
            ' With 5 rows and the first row current, the label reads "1 / 5"; with no rows it
            ' reads "0 / 0".
            LbCount.Text = IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & Items_Count.ToString
            LbNAMER.Text = ""
            If Items_Count > 0 Then
                LbNAMER.Text = IIf(Items_Count = 0, "", IIf(Items_Count = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString))
            End If

            ' The delete buttons are enabled only when rows exist, and audit users below have them
            ' turned off whatever the count.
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

            If Current.User.IsAUDIT Then
                BtnDel.Enabled = False
                BtnDelAll.Enabled = False
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UVED_ALL_173_19_1_LOG." + vbNewLine + ex.ToString, Me.Text)
        Finally
            ' The shared connection and the wait cursor are reset here on success, on the early
            ' return and on an exception.
            gConString.Close()
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Builds the same filter as FillGrid as SQL literal text instead of parameters; the end date
    ''' gets the same one-day shift, and quotes in the user name are doubled.
    ''' </summary>
    Public Sub DefParam()

        If cmbResidents.SelectedIndex > 0 Then
            sRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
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

        If cmbUSER.SelectedIndex > 0 And cmbUSER.Text.Trim.Length > 0 Then
            sUSER = "'" + cmbUSER.Text.Trim.Replace("'", "''") + "'"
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
    ''' Deletes the single current grid row by its UVED_ID, after the filter check and a yes/no
    ''' confirmation.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click

        Dim DS As New DataSet

        ' Stops when the filter controls differ from those used for the last fill; the function
        ' has already warned the user and moved focus.
        If CompareWithLastVariantFiltr() = False Then
            Exit Sub
        End If

        If Question("Вы действительно хотите удалить текущую строку из Журнала формирования уведомлений о наступивших ожидаемых сроках ?", Me.Text, True) <> DialogResult.Yes Then
            Exit Sub
        End If

        Try

            Dim adp As SqlClient.SqlDataAdapter

            If GridDoc.CurrentRow.Cells("TYPE_DOING").FormattedValue.ToString.ToUpper = "ЗАПИСЬ В ФАЙЛ" Then
            End If

            ' The procedure gets the bank and the row's UVED_ID; @RC is passed as the literal 0,
            ' and the outcome is read from an RC column in the first returned row.
            adp = New SqlClient.SqlDataAdapter("EXECUTE [dbo].[UVED_ALL_173_19_1_SROK_LOG_DELETE] " + _
                                               " @BANK_ID      = @BANK_ID, " + _
                                               " @UVED_ID      = @UVED_ID, " + _
                                               " @RC              = 0", _
                                               gConString)
            With adp.SelectCommand.Parameters
                .AddWithValue("@BANK_ID", gBANK_ID)
                .AddWithValue("@UVED_ID", GridDoc.CurrentRow.Cells("UVED_ID").Value)
            End With
            DS.Clear()
            adp.SelectCommand.CommandTimeout = gCommandTimeout
            adp.Fill(DS)

            ' RC 0 reloads the grid without the empty-result message and then reports success; RC
            ' 10 reports an error; any other code shows nothing.
            Select Case System.Convert.ToInt32(DS.Tables(0).Rows(0).Item("RC"))
                Case 0
                    FillGrid(False)
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                Case 10
                    MsgError("Ошибка при удалении информации.", Me.Text)
                    Exit Sub
            End Select


        Catch ex As Exception
            MsgError("Ошибка при удалении информации из Журнала формирования уведомлений о наступивших ожидаемых сроках." + vbNewLine + ex.ToString, Me.Text)
            Exit Sub
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Deletes every row matching the current filter by sending the delete procedure the same
    ''' parameter set FillGrid uses for the select.
    ''' </summary>
    Private Sub BtnDelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelAll.Click

        Dim DS As New DataSet

        ' This check makes sure the filter sent below is the one that produced the rows on screen.
        If CompareWithLastVariantFiltr() = False Then
            Exit Sub
        End If

        If Question("Вы действительно хотите удалить все строки ?", Me.Text, True) <> DialogResult.Yes Then
            Exit Sub
        End If

        Try

            Dim adp As SqlClient.SqlDataAdapter

            DefParam()

            adp = New SqlClient.SqlDataAdapter("EXECUTE [dbo].[UVED_ALL_173_19_1_SROK_LOG_DELETE] " + _
                                               " @BANK_ID         =  @BANK_ID, " + _
                                               " @RESIDENT_ID     =  @RESIDENT_ID," + _
                                               " @DATE_MAKE_BEG   =  @DATE_MAKE_BEG," + _
                                               " @DATE_MAKE_END   =  @DATE_MAKE_END," + _
                                               " @TYPE            =  @TYPE," + _
                                               " @UID_NAME        =  @UID_NAME," + _
                                               " @RC              = 0", _
                                               gConString)

            ' Same type mapping as FillGrid: 0 for the blank entry, sent as DBNull.
            Dim lTYPE As Int16 = 0
            Select Case cmbTypeDoing.SelectedIndex
                Case 1
                    lTYPE = 1
                Case 2
                    lTYPE = 2
                Case Else
                    lTYPE = 0
            End Select

            With adp.SelectCommand.Parameters
                .AddWithValue("@BANK_ID", gBANK_ID)
                ' Index 0 ("all residents") sends DBNull; any other index reads RESIDENT_ID from
                ' DS_Residents row SelectedIndex - 1.
                .AddWithValue("@RESIDENT_ID", If(cmbResidents.SelectedIndex > 0, DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"), System.Convert.DBNull.Value))
                .AddWithValue("@DATE_MAKE_BEG", If(tbDATE_MAKE_C.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDATE_MAKE_C.Text.Trim, "dd.MM.yyyy"), System.Convert.DBNull.Value))
                .AddWithValue("@DATE_MAKE_END", If(tbDATE_MAKE_PO.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1), "dd.MM.yyyy"), System.Convert.DBNull.Value))
                .AddWithValue("@TYPE", IIf(lTYPE > 0, lTYPE, System.Convert.DBNull.Value))
                .AddWithValue("@UID_NAME", IIf(cmbUSER.SelectedIndex > 0 And cmbUSER.Text.Trim.Length > 0, cmbUSER.Text.Trim, System.Convert.DBNull.Value))
            End With
            DS.Clear()
            adp.SelectCommand.CommandTimeout = gCommandTimeout
            adp.Fill(DS)

            ' Return codes are handled as for the single delete: 0 reloads and confirms, 10
            ' reports an error.
            Select Case System.Convert.ToInt32(DS.Tables(0).Rows(0).Item("RC"))
                Case 0
                    FillGrid(False)
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                Case 10
                    MsgError("Ошибка при удалении информации.", Me.Text)
                    Exit Sub
            End Select

        Catch ex As Exception
            MsgError("Ошибка при удалении информации из Журнала формирования уведомлений о наступивших ожидаемых сроках." + vbNewLine + ex.ToString, Me.Text)
            Exit Sub
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Saves the filter controls as trimmed text; the resident is saved as its ID string so a
    ''' different resident with the same name still counts as a change.
    ''' </summary>
    Private Sub LastVariantFiltr()
        If cmbResidents.SelectedIndex > 0 Then
            memRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
        Else
            memRESIDENT_ID = ""
        End If

        memDATE_MAKE_C = tbDATE_MAKE_C.Text.Trim
        memDATE_MAKE_PO = tbDATE_MAKE_PO.Text.Trim

        memUSER = cmbUSER.Text.Trim

        memTypeDoing = cmbTypeDoing.Text.Trim
    End Sub

    ''' <summary>
    ''' Returns False at the first control that differs from the saved filter, warns, and moves
    ''' focus there; resident is checked first, then dates, user and type, and only one mismatch is
    ''' reported.
    ''' </summary>
    Private Function CompareWithLastVariantFiltr() As Boolean
        CompareWithLastVariantFiltr = True

        If cmbResidents.SelectedIndex > 0 Then
            If memRESIDENT_ID <> DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim Then
                Beep()
                MsgBox("Условия отбора информации были изменены." + vbNewLine + _
                       "Необходимо принять или очистить новые условия отбора информации.", _
                       MsgBoxStyle.Exclamation, Me.Text)
                cmbResidents.Focus()
                CompareWithLastVariantFiltr = False
                Exit Function
            End If
        Else
            If memRESIDENT_ID <> "" Then
                Beep()
                MsgBox("Условия отбора информации были изменены." + vbNewLine + _
                       "Необходимо принять или очистить новые условия отбора информации.", _
                       MsgBoxStyle.Exclamation, Me.Text)
                cmbResidents.Focus()
                CompareWithLastVariantFiltr = False
                Exit Function
            End If
        End If

        If memDATE_MAKE_C <> tbDATE_MAKE_C.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." + vbNewLine + _
                   "Необходимо принять или очистить новые условия отбора информации.", _
                   MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_MAKE_C.Focus()
            CompareWithLastVariantFiltr = False
        ElseIf memDATE_MAKE_PO <> tbDATE_MAKE_PO.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." + vbNewLine + _
                   "Необходимо принять или очистить новые условия отбора информации.", _
                   MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_MAKE_PO.Focus()
            CompareWithLastVariantFiltr = False
        ElseIf memUSER <> cmbUSER.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." + vbNewLine + _
                "Необходимо принять или очистить новые условия отбора информации.", _
                MsgBoxStyle.Exclamation, Me.Text)
            cmbUSER.Focus()
            CompareWithLastVariantFiltr = False
        ElseIf memTypeDoing <> cmbTypeDoing.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." + vbNewLine + _
                "Необходимо принять или очистить новые условия отбора информации.", _
                MsgBoxStyle.Exclamation, Me.Text)
            cmbTypeDoing.Focus()
            CompareWithLastVariantFiltr = False
        End If
    End Function

    ''' <summary>
    ''' The saved copy is updated only after the fill, so it matches the filter the grid was loaded
    ''' with.
    ''' </summary>
    Private Sub BtnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFilter.Click

        If Check() Then
            FillGrid(True)
            LastVariantFiltr()
        End If
    End Sub

    ''' <summary>
    ''' The range is checked only when both dates are filled; a start after the end fails and moves
    ''' focus to the start date, while a one-sided range always passes.
    ''' </summary>
    Private Function Check() As Boolean

        Check = True

        If tbDATE_MAKE_C.Text.Trim.Length > 0 And _
           tbDATE_MAKE_PO.Text.Trim.Length > 0 Then

            If FormatDateForEqual(tbDATE_MAKE_C.Text) > FormatDateForEqual(tbDATE_MAKE_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_MAKE_C.Focus()
                Check = False
                Exit Function
            End If

        End If

    End Function

    ''' <summary>
    ''' Enter moves focus around the filter controls in a loop: residents, start date, end date,
    ''' user, type, then back to residents.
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
        ' Opens a search over the residents combo and leaves the found item selected there.
        ELSANOR.REFRESH.FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Carriage-return key presses reaching this handler are marked handled, so Enter does nothing
    ''' beyond the focus moves set in the KeyDown handlers.
    ''' </summary>
    Private Sub FrmUVED_VAL_LOG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbDATE_make_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_MAKE_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_MAKE_PO.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Both date boxes pass each edit through FiltrInputDate and format the text with
    ''' FormatInputDate when focus leaves.
    ''' </summary>
    Private Sub tbDATE_make_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_C.LostFocus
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

    ''' <summary>
    ''' Typed text is matched to an exact list entry; when nothing matches, FindStringExact gives -1
    ''' and the selection is cleared.
    ''' </summary>
    Private Sub cmbUSER_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUSER.LostFocus
        If cmbUSER.Text.Trim.Length > 0 Then
            cmbUSER.SelectedIndex = cmbUSER.FindStringExact(cmbUSER.Text.Trim)
        End If
    End Sub

    ''' <summary>
    ''' Text that matches no list entry triggers a warning and sends focus back to the user combo.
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
    ''' Resets every filter to "all" or blank, reloads with the empty-result message enabled and
    ''' saves the new filter; the item-count checks cover combos that Load left empty.
    ''' </summary>
    Private Sub BtnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClearAll.Click

        If cmbResidents.Items.Count > 0 Then
            cmbResidents.SelectedIndex = 0
        End If

        tbDATE_MAKE_C.Text = ""
        tbDATE_MAKE_PO.Text = ""
        If cmbUSER.Items.Count > 0 Then
            cmbUSER.SelectedIndex = 0
        End If
        cmbTypeDoing.SelectedIndex = 0

        FillGrid(True)
        LastVariantFiltr()
    End Sub

    ''' <summary>
    ''' A blank date returned from the calendar dialog keeps the date already typed.
    ''' </summary>
    Private Sub btnMonth_DATE_MAKE_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE_C.Click
        Dim frmCalendar As FrmMonth = New FrmMonth(tbDATE_MAKE_C.Text.Trim, False)
        frmCalendar.ShowDialog()

        tbDATE_MAKE_C.Text = IIf(frmCalendar.sDate.Trim.Length > 0, frmCalendar.sDate.Trim, tbDATE_MAKE_C.Text)
    End Sub

    Private Sub btnMonth_DATE_MAKE_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE_PO.Click
        Dim frmCalendar As FrmMonth = New FrmMonth(tbDATE_MAKE_PO.Text.Trim, False)
        frmCalendar.ShowDialog()

        tbDATE_MAKE_PO.Text = IIf(frmCalendar.sDate.Trim.Length > 0, frmCalendar.sDate.Trim, tbDATE_MAKE_PO.Text)
    End Sub

    ''' <summary>
    ''' Keeps the counter and the NAMER label in step with the selected row; the Nothing check skips
    ''' updates when no row is current.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        If Not GridDoc.CurrentRow Is Nothing Then
            LbCount.Text = IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & Items_Count.ToString
            LbNAMER.Text = IIf(Items_Count = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString)
        End If
    End Sub

End Class

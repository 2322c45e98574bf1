' Displays a log of records, read through the stored procedure dbo.UVED_ALL_ENDPS_LOG_SELECT and
' filtered by resident, a date range, user and action type, and deletes either the current row or
' every row matching the filter. Load fills the three combo boxes, records the empty filter with
' LastVariantFiltr and fills the grid. FillGrid passes its filter as typed parameters, while both
' delete buttons build an EXECUTE string from SQL literal text. LastVariantFiltr keeps a snapshot
' of the filter that produced the grid, and CompareWithLastVariantFiltr refuses a delete while the
' controls differ from that snapshot. This keeps the rows being deleted tied to the rows on
' screen.
Imports System.Data.SqlClient
Imports BCCAS

Public Class FrmUVED_ALL_ENDPS_LOG
    ''' <summary>
    ''' Row count of the grid after the last FillGrid. It drives the "n / total" counter label and
    ''' whether the delete buttons are enabled.
    ''' </summary>
    Dim Items_Count As Integer = 0

    ''' <summary>
    ''' SQL literal fragments filled by DefParam and used only by BtnDelAll. Each holds a value
    ''' ready to paste into the EXECUTE text, a quoted string, or the bare word NULL.
    ''' </summary>
    Dim sRESIDENT_ID As String = ""
    Dim sDATE_MAKE_C As String = ""
    Dim sDATE_MAKE_PO As String = ""
    Dim sUSER As String = ""
    Dim sTypeDoing As String = ""

    ''' <summary>
    ''' Snapshot of the filter controls as trimmed text, taken when a filter is applied. An empty
    ''' memRESIDENT_ID means the placeholder (no resident) was selected.
    ''' </summary>
    Dim memRESIDENT_ID As String = ""
    Dim memDATE_MAKE_C As String = ""
    Dim memDATE_MAKE_PO As String = ""
    Dim memUSER As String = ""
    Dim memTypeDoing As String = ""

    ''' <summary>
    ''' Resident rows in the same order as the cmbResidents items after the placeholder at index 0,
    ''' so combo index i maps to table row i - 1.
    ''' </summary>
    Dim DS_Residents As New DataSet

#Region " INIT "
    Private Sub FrmUVED_ALL_ENDPS_LOG_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        cmbResidents.Items.Clear()

        ' The placeholder at index 0 stands for "no resident filter". If Read_Residents returns
        ' nonzero, the combo is emptied and Load returns before filling the other combos and
        ' before the first FillGrid, so the form opens with an empty grid.
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        If Read_Residents(cmbResidents, DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
            Return
        Else
            cmbResidents.SelectedIndex = 0
        End If

        cmbUSER.Items.Clear()

        cmbUSER.Items.Add("< все >")
        ' A failed user read only empties this combo, and loading continues.
        If USERSReadForUVED_ALL_ENDPS_LOG(Me.cmbUSER) = 0 Then
            cmbUSER.SelectedIndex = 0
        Else
            cmbUSER.Items.Clear()
        End If

        ' Index 0 (blank) means any action, index 1 the printer text and index 2 the file text.
        ' FillGrid and DefParam map index 1 and 2 to @TYPE 1 and 2, and BtnDel matches the file
        ' text against the grid cell.
        cmbTypeDoing.Items.Clear()
        cmbTypeDoing.Items.Add("")
        cmbTypeDoing.Items.Add("ПЕЧАТЬ НА ПРИНТЕР")
        cmbTypeDoing.Items.Add("ЗАПИСЬ В ФАЙЛ")
        cmbTypeDoing.SelectedIndex = 0

        ' The snapshot is taken before the first fill, so the initial filter is the empty one and
        ' deletes are allowed right after opening.
        LastVariantFiltr()

        ' False suppresses the "nothing found" message on opening.
        FillGrid(False)

        SetLabelsBold(Me)
    End Sub
#End Region

#Region " FillGrid() "
    ''' <summary>
    ''' Reads the log for the current filter controls into GridDoc, then resets the counter labels
    ''' and button states. With pFlagShowMsg set, it tells the user when no rows match. The labels
    ''' are cleared first, so they stay blank if the read fails.
    ''' </summary>
    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)
        LbCount.Text = ""
        LbNAMER.Text = ""
        Me.Items_Count = 0

        Cursor.Current = Cursors.WaitCursor
        Dim p_RESIDENT_ID As Integer = 0
        Dim p_TYPE As Int16 = 0

        If cmbResidents.SelectedIndex > 0 Then
            ' Maps the combo index to the DS_Residents row, using the placeholder offset.
            p_RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")
        End If

        Select Case cmbTypeDoing.SelectedIndex
            Case 1
                p_TYPE = 1
            Case 2
                p_TYPE = 2
            Case Else
                p_TYPE = 0
        End Select

        Try
            Dim CMD As SqlCommand = Current.Sql.NewSqlCommand("dbo.UVED_ALL_ENDPS_LOG_SELECT ", CommandType.StoredProcedure)

            With CMD.Parameters
                .AddWithValue("@BANK_ID", Current.Bank.ID)
                ' A resident of 0 (placeholder selected) and an unchosen type are sent as DBNull
                ' rather than 0. Blank date boxes are sent the same way.
                .AddWithValue("@RESIDENT_ID", IIf(p_RESIDENT_ID > 0, p_RESIDENT_ID, Convert.DBNull.Value))
                .AddWithValue("@DATE_MAKE_BEG", If(tbDATE_MAKE_C.Text.Trim.Length > 0, CObj(Convert.Date.FromString(tbDATE_MAKE_C.Text.Trim, "dd.MM.yyyy")), Convert.DBNull.Value))
                ' The To date goes through DDdotMMdotYYYY_Plus_N_Day with 1 before parsing.
                ' DefParam and BtnDel apply the same shift, so the delete bounds match the bounds
                ' used here.
                .AddWithValue("@DATE_MAKE_END", If(tbDATE_MAKE_PO.Text.Trim.Length > 0, CObj(Convert.Date.FromString(Common.DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1), "dd.MM.yyyy")), Convert.DBNull.Value))
                .AddWithValue("@TYPE", IIf(p_TYPE > 0, p_TYPE, Convert.DBNull.Value))
                ' A user is sent only when a real list entry is selected (index > 0). The
                ' placeholder, or typed text that matched no item (index -1 after
                ' cmbUSER_LostFocus), sends DBNull.
                .AddWithValue("@UID_NAME", IIf(Me.cmbUSER.SelectedIndex > 0 And Me.cmbUSER.Text.Trim.Length > 0, Me.cmbUSER.Text.Trim, Convert.DBNull.Value))
            End With

            Dim result = Security.Sql.ExecuteQuery(CMD)

            ' On failure the grid keeps its previous data and the labels stay cleared. The Finally
            ' block still runs.
            If result.Status <> Security.ExecuteCommandStatus.Success Then
                Message.Error("Произошла ошибка при считывании информации из базы данных.", result.Error, Me.Text)
                Exit Sub
            End If

            GridDoc.UpdateDataSource(result.DT)

            Me.Items_Count = GridDoc.RowCount

            ' For example, with 5 rows and the first row current this gives "1 / 5", and with no
            ' rows it gives "0 / 0".
            LbCount.Text = IIf(Me.Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & Me.Items_Count.ToString
            LbNAMER.Text = ""
            If Me.Items_Count > 0 Then
                ' IIf evaluates every argument, so the enclosing If is what keeps CurrentRow from
                ' being read on an empty grid. The nested IIf conditions are never true inside it.
                LbNAMER.Text = IIf(Me.Items_Count = 0, "", IIf(Me.Items_Count = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString))
            End If

            ' Delete buttons are usable only when there is something to delete.
            If Me.Items_Count > 0 Then
                BtnDel.Enabled = True
                BtnDelAll.Enabled = True
            Else
                BtnDel.Enabled = False
                BtnDelAll.Enabled = False

                If pFlagShowMsg Then
                    MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Me.Text)
                End If
            End If
            ' For audit users this overrides the enabling above, so both delete buttons stay
            ' disabled whatever the row count.
            If BCCAS.Current.User.IsAUDIT = True Then
                BtnDel.Enabled = False
                BtnDelAll.Enabled = False
            End If
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UVED_ALL_ENDPS_LOG." & vbCrLf & ex.ToString, Me.Text)
        Finally
            ' Runs on every exit path, including the early Exit Sub after a failed read, so the
            ' wait cursor is always reset.
            gConString.Close()
            Cursor.Current = Cursors.Default
        End Try
    End Sub
#End Region

#Region "DefParam()"
    ''' <summary>
    ''' Turns the filter controls into SQL literal text for BtnDelAll. A user name is quoted with
    ''' apostrophes doubled, so ab'c becomes 'ab''c'. Blank or placeholder choices become the
    ''' unquoted word NULL. The To date gets the same one-day shift as in FillGrid.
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

        If Me.cmbUSER.SelectedIndex > 0 And Me.cmbUSER.Text.Trim.Length > 0 Then
            sUSER = "'" & Me.cmbUSER.Text.Trim.Replace("'", "''") & "'"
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
#End Region

#Region " Buttons FORM "

    ''' <summary>
    ''' Deletes the grid's current row. The row is identified by its RESIDENT_ID, UVED_ID and
    ''' UID_NAME, its action type, and a date window from its DATE_MAKE to the shifted next bound.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDel.Click
        Dim DS As New DataSet
        Dim RC As Integer
        Dim BoxTitle As String = "Удаление информации из Журнала формирования писем с информацией об истекших УК"
        Dim sTYPE_DOING As String = ""

        ' Refuses to act while the filter controls differ from the filter that produced the grid.
        If CompareWithLastVariantFiltr() = False Then Exit Sub

        ' DefaultButton2 makes Cancel the default, so pressing Enter does not delete.
        If MsgBox("Вы действительно хотите удалить текущую строку из Журнала формирования писем с информацией об истекших УК ?", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton2, BoxTitle) = MsgBoxResult.Cancel Then Exit Sub

        Try
            ' Any text other than the file action, including blank, is sent as type 1.
            If GridDoc.CurrentRow.Cells("TYPE_DOING").FormattedValue.ToString.ToUpper = "ЗАПИСЬ В ФАЙЛ" Then
                sTYPE_DOING = "2"
            Else
                sTYPE_DOING = "1"
            End If

            ' Both bounds come from the row's displayed DATE_MAKE. The upper bound uses the same
            ' shift as FillGrid.
            Dim sDATE_MAKE_C As String = FormatDateForSQL(GridDoc.CurrentRow.Cells("DATE_MAKE").FormattedValue.ToString)
            Dim sDATE_MAKE_PO As String = FormatDateForSQL(DDdotMMdotYYYY_Plus_N_Day(GridDoc.CurrentRow.Cells("DATE_MAKE").FormattedValue.ToString, 1))
            Dim Disp As New SqlDataAdapter("EXECUTE UVED_ALL_ENDPS_LOG_DELETE  @BANK_ID         =  " & gBANK_ID.ToString & _
                                                                              ", @RESIDENT_ID     =  " & GridDoc.CurrentRow.Cells("RESIDENT_ID").FormattedValue.ToString & _
                                                                              ",  @UVED_ID         =  " & GridDoc.CurrentRow.Cells("UVED_ID").FormattedValue.ToString & _
                                                                              ",  @DATE_MAKE_BEG   =  " & sDATE_MAKE_C & _
                                                                              ", @DATE_MAKE_END   =  " & sDATE_MAKE_PO & _
                                                                              ", @TYPE            =  " & sTYPE_DOING & _
                                                                              ", @UID_NAME        =  '" & GridDoc.CurrentRow.Cells("UID_NAME").FormattedValue.ToString.Replace("'", "''") & "'" & _
                                                                              ", @RC              = 0" _
                                                                              , gConString)
            DS.Clear()
            Disp.SelectCommand.CommandTimeout = gCommandTimeout
            Disp.Fill(DS)
            ' The result code is read from the first row of the first returned table. Any nonzero
            ' value stops without refreshing the grid, and only 10 shows an error message. Other
            ' nonzero codes exit silently.
            RC = Convert.ToInt32(DS.Tables(0).Rows(0).Item("RC"))
            If RC <> 0 Then
                If RC = 10 Then
                    MsgError("Ошибка при удалении информации.", BoxTitle)
                End If

                Exit Sub
            End If

            ' Refreshes with the current controls, which equal the snapshot because of the guard
            ' above.
            FillGrid(False)

            MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, BoxTitle)
        Catch ex As Exception
            MsgError("Ошибка при удалении информации из Журнала формирования писем с информацией об истекших УК." & vbCrLf & ex.ToString, BoxTitle)
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every log row matching the applied filter, rather than one row.
    ''' </summary>
    Private Sub BtnDelAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDelAll.Click
        Dim DS As New DataSet
        Dim RC As Integer
        Dim BoxTitle As String = "Удаление информации из Журнала формирования писем с информацией об истекших УК."

        If CompareWithLastVariantFiltr() = False Then Exit Sub

        If MsgBox("Вы действительно хотите удалить все строки ?", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton2, BoxTitle) = MsgBoxResult.Cancel Then Exit Sub

        Try
            ' DefParam reads the controls, and the guard above ensures they still equal the filter
            ' shown in the grid.
            DefParam()

            ' @UVED_ID is passed as NULL, so the procedure receives only the filter values and no
            ' row identity.
            Dim Disp As New SqlDataAdapter("EXECUTE UVED_ALL_ENDPS_LOG_DELETE  @BANK_ID         =  " & gBANK_ID.ToString & _
                                                                              ", @RESIDENT_ID     =  " & sRESIDENT_ID & _
                                                                              ", @UVED_ID         =  NULL" & _
                                                                              ", @DATE_MAKE_BEG   =  " & sDATE_MAKE_C & _
                                                                              ", @DATE_MAKE_END   =  " & sDATE_MAKE_PO & _
                                                                              ", @TYPE            =  " & sTypeDoing & _
                                                                              ", @UID_NAME        =  " & sUSER & _
                                                                              ", @RC              = 0" _
                                                                              , gConString)
            DS.Clear()
            Disp.SelectCommand.CommandTimeout = gCommandTimeout
            Disp.Fill(DS)
            RC = Convert.ToInt32(DS.Tables(0).Rows(0).Item("RC"))
            If RC <> 0 Then
                If RC = 10 Then
                    MsgError("Ошибка при удалении информации.", BoxTitle)
                End If

                Exit Sub
            End If

            FillGrid(False)

            MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, BoxTitle)
        Catch ex As Exception
            MsgError("Ошибка при удалении информации из Журнала формирования писем с информацией об истекших УК." & vbCrLf & ex.ToString, BoxTitle)
        Finally
            gConString.Close()
        End Try
    End Sub

    'очистка условия отбора        
    Private Sub BtnClearAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnClearAll.Click
        ' Load can leave a combo empty after a failed read. Setting SelectedIndex 0 on an empty
        ' list would throw, so the count is checked first.
        If cmbResidents.Items.Count > 0 Then
            cmbResidents.SelectedIndex = 0              'клиент Банка
        End If

        tbDATE_MAKE_C.Text = ""                         'интервал дат 
        tbDATE_MAKE_PO.Text = ""
        If cmbUSER.Items.Count > 0 Then
            cmbUSER.SelectedIndex = 0                   'пользователь 
        End If
        cmbTypeDoing.SelectedIndex = 0

        ' The grid is filled before the snapshot is taken, so the snapshot describes the cleared
        ' filter now shown.
        FillGrid(True)
        LastVariantFiltr()
    End Sub

    ''' <summary>
    ''' Opens FrmMonth with the current text. An empty sDate on return leaves the box unchanged.
    ''' </summary>
    Private Sub btnMonth_DATE_MAKE_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE_C.Click
        Dim S1 As String
        Dim F_View As FrmMonth

        S1 = Me.tbDATE_MAKE_C.Text.Trim

        F_View = New FrmMonth(S1, False)
        F_View.ShowDialog()

        Me.tbDATE_MAKE_C.Text = IIf(F_View.sDate.Trim.Length > 0, F_View.sDate.Trim, Me.tbDATE_MAKE_C.Text)
    End Sub

    Private Sub btnMonth_DATE_MAKE_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE_PO.Click
        Dim S1 As String
        Dim F_View As FrmMonth

        S1 = Me.tbDATE_MAKE_PO.Text.Trim

        F_View = New FrmMonth(S1, False)
        F_View.ShowDialog()

        Me.tbDATE_MAKE_PO.Text = IIf(F_View.sDate.Trim.Length > 0, F_View.sDate.Trim, Me.tbDATE_MAKE_PO.Text)
    End Sub

#End Region

#Region "  need's LastVariantFiltr(), CompareWithLastVariantFiltr() "

#Region " LastVariantFiltr() "
    ''' <summary>
    ''' Records the filter controls as trimmed text. CompareWithLastVariantFiltr checks against this
    ''' snapshot.
    ''' </summary>
    Private Sub LastVariantFiltr()
        If cmbResidents.SelectedIndex > 0 Then
            memRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
        Else
            memRESIDENT_ID = ""
        End If
        memDATE_MAKE_C = tbDATE_MAKE_C.Text.Trim
        memDATE_MAKE_PO = tbDATE_MAKE_PO.Text.Trim

        ' Stores the combo Text rather than the index, so typed text that matches no item is also
        ' compared.
        memUSER = Me.cmbUSER.Text.Trim
        memTypeDoing = Me.cmbTypeDoing.Text.Trim
    End Sub
#End Region

#Region " CompareWithLastVariantFiltr() "
    ''' <summary>
    ''' Starts from True and checks the resident, From date, To date, user and type in that order.
    ''' The first mismatch beeps, warns, focuses that control and returns False.
    ''' </summary>
    Private Function CompareWithLastVariantFiltr() As Boolean
        CompareWithLastVariantFiltr = True

        If cmbResidents.SelectedIndex > 0 Then
            If memRESIDENT_ID <> DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim Then
                Beep()
                MsgBox("Условия отбора информации были изменены." & vbCr & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
                cmbResidents.Focus()
                Return False
            End If
        Else
            If memRESIDENT_ID <> "" Then
                Beep()
                MsgBox("Условия отбора информации были изменены." & vbCr & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
                cmbResidents.Focus()
                Return False
            End If
        End If

        If memDATE_MAKE_C <> tbDATE_MAKE_C.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & vbCr & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_MAKE_C.Focus()
            Return False
        ElseIf memDATE_MAKE_PO <> tbDATE_MAKE_PO.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & vbCr & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_MAKE_PO.Focus()
            Return False
        ElseIf memUSER <> Me.cmbUSER.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & vbCr & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            cmbUSER.Focus()
            Return False
        ElseIf memTypeDoing <> Me.cmbTypeDoing.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & vbCr & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            cmbTypeDoing.Focus()
            Return False
        End If
    End Function
#End Region

#End Region

#Region " Condition FILTER "

    ''' <summary>
    ''' An invalid date range leaves both the grid and the snapshot untouched. Otherwise the fill
    ''' comes first and the snapshot follows.
    ''' </summary>
    Private Sub BtnFilter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFilter.Click
        If Check() Then
            FillGrid(True)
            LastVariantFiltr()
        End If
    End Sub

    Private Function Check() As Boolean
        ' The range is checked only when both dates are filled, using a > comparison on the
        ' FormatDateForEqual forms. A one-sided range always passes.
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

#Region "cmbResidents_KeyDown"
    ''' <summary>
    ''' Enter moves focus around a loop: resident, From date, To date, user, type, and back to
    ''' resident.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_MAKE_C.Focus()
        End If
    End Sub
#End Region

#Region "cmbTypeDoing_KeyDown"
    Private Sub cmbTypeDoing_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTypeDoing.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub
#End Region

#Region " btnFindResident_Click() "
    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ELSANOR.REFRESH.FindInCmb(Me.cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub
#End Region

#End Region

#Region " KeyPress на форме "

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Marks carriage-return keypresses that reach the form as handled. Enter is used only for
    ''' moving focus in the KeyDown handlers.
    ''' </summary>
    Private Sub FrmUVED_ENDPS_LOG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

#End Region

#Region " tbDATE_MAKE_C "
    Private Sub tbDATE_make_C_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tbDATE_MAKE_C.KeyDown
        ' Key code 13 is Keys.Enter.
        If e.KeyCode = 13 Then
            e.Handled = True
            tbDATE_MAKE_PO.Focus()
        End If
    End Sub

    ''' <summary>
    ''' FormatInputDate runs when the box is left, and FiltrInputDate runs on every text change.
    ''' </summary>
    Private Sub tbDATE_make_C_LostFocus(ByVal Sender As Object, ByVal e As EventArgs) Handles tbDATE_MAKE_C.LostFocus
        FormatInputDate(Me.tbDATE_MAKE_C, True)
    End Sub

    Private Sub tbDATE_make_C_TextChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles tbDATE_MAKE_C.TextChanged
        FiltrInputDate(Me.tbDATE_MAKE_C)
    End Sub
#End Region

#Region " tbDATE_MAKE_PO "
    Private Sub tbDATE_make_PO_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tbDATE_MAKE_PO.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            cmbUSER.Focus()
        End If
    End Sub

    Private Sub tbDATE_make_PO_LostFocus(ByVal Sender As Object, ByVal e As EventArgs) Handles tbDATE_MAKE_PO.LostFocus
        FormatInputDate(Me.tbDATE_MAKE_PO, True)
    End Sub

    Private Sub tbDATE_make_PO_TextChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles tbDATE_MAKE_PO.TextChanged
        FiltrInputDate(Me.tbDATE_MAKE_PO)
    End Sub
#End Region

#Region " cmbUSER "
    Private Sub cmbUSER_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbUSER.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbTypeDoing.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Snaps typed text to the exact matching item. With no match the index becomes -1, which
    ''' FillGrid and DefParam treat as no user filter.
    ''' </summary>
    Private Sub cmbUSER_LostFocus(ByVal Sender As Object, ByVal e As EventArgs) Handles cmbUSER.LostFocus
        If Me.cmbUSER.Text.Trim.Length > 0 Then
            Me.cmbUSER.SelectedIndex = Me.cmbUSER.FindStringExact(Me.cmbUSER.Text.Trim)
        End If
    End Sub

    ''' <summary>
    ''' Typed text with no exact match in the list is reported, and focus returns to the combo.
    ''' </summary>
    Private Sub cmbUSER_Validated(ByVal Sender As Object, ByVal e As EventArgs) Handles cmbUSER.Validated
        If Me.cmbUSER.Text.Trim.Length > 0 Then
            If Me.cmbUSER.FindStringExact(Me.cmbUSER.Text.Trim) < 0 Then
                Beep()
                MsgBox("Данный пользователь отсутствует в списке.", MsgBoxStyle.Exclamation, Me.Text)
                Me.cmbUSER.Focus()
            End If
        End If
    End Sub
#End Region

#Region " Grid "
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GridDoc.CurrentCellChanged
        ' The event can fire while there is no current row, for example while the data source is
        ' being replaced.
        If GridDoc.CurrentRow Is Nothing Then Exit Sub

        ' Keeps the counter and NAMER label in step with the current row, using the same format as
        ' FillGrid.
        LbCount.Text = IIf(Me.Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & Me.Items_Count.ToString
        LbNAMER.Text = IIf(Me.Items_Count = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString)
    End Sub
#End Region

End Class

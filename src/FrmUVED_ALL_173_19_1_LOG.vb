' Shows log rows that the stored procedure dbo.UVED_ALL_173_19_1_LOG_SELECT returns for the
' current bank, filtered by resident, a make-date range, user and action type. It deletes either
' the current row or every row that matches the filter through dbo.UVED_ALL_173_19_1_LOG_DELETE.
' Load fills the combo boxes, takes a snapshot of the filter with LastVariantFiltr and then calls
' FillGrid; BtnFilter and BtnClearAll also refill the grid and take a new snapshot. Both delete
' handlers call CompareWithLastVariantFiltr first, so nothing is deleted while the visible filter
' differs from the one used to fill the grid. In every combo box, index 0 means "no filter" and is
' sent as NULL.
Partial Public Class FrmUVED_ALL_173_19_1_LOG

    ''' <summary>
    ''' Grid row count from the most recent successful FillGrid; GridDoc_CurrentCellChanged reuses
    ''' it to build the "current / total" label.
    ''' </summary>
    Private Items_Count As Integer = 0
    ''' <summary>
    ''' SQL literal text that DefParam builds for the bulk delete: quoted or formatted values, or
    ''' the bare word NULL when a filter is not set.
    ''' </summary>
    Private sRESIDENT_ID As String = ""
    Private sDATE_MAKE_C As String = ""
    Private sDATE_MAKE_PO As String = ""
    Private sUSER As String = ""
    Private sTypeDoing As String = ""

    ''' <summary>
    ''' Snapshot of the filter as last applied. The resident is stored as its ID text, or "" for the
    ''' "&lt; все &gt;" entry, and the other filters as trimmed control text.
    ''' </summary>
    Private memRESIDENT_ID As String = ""
    Private memDATE_MAKE_C As String = ""
    Private memDATE_MAKE_PO As String = ""
    Private memUSER As String = ""
    Private memTypeDoing As String = ""

    Private ts As New DataGridTableStyle
    Private tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Rows of this table are in the same order as cmbResidents items, offset by one for the "&lt;
    ''' все &gt;" entry at index 0. SelectedIndex 3 therefore reads Rows(2).
    ''' </summary>
    Private DS_Residents As New DataSet()

    'Конструктор
    Public Sub New()
        InitializeComponent()
    End Sub

    'Загрузка формы
    Private Sub FrmUVED_ALL_173_19_1_LOG_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        'Загрузка клиентов Банка
        DS_Residents.Clear()
        ' On a nonzero result the resident list is emptied and loading stops, so the user and type
        ' lists, the snapshot and the grid are all left unfilled.
        If Read_Residents(cmbResidents, DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
            Exit Sub
        End If
        cmbResidents.SelectedIndex = 0
        'Загрузка пользователей
        cmbUSER.Items.Clear()
        cmbUSER.Items.Add("< все >")
        ' If loading fails the list is emptied and SelectedIndex stays -1. FillGrid and DefParam
        ' both treat that as "no user filter" because they test SelectedIndex > 0.
        If USERSReadForUVED_ALL_173_19_1_LOG(cmbUSER) = 0 Then
            cmbUSER.SelectedIndex = 0
        Else
            cmbUSER.Items.Clear()
        End If

        cmbTypeDoing.Items.Clear()

        ' Item order is significant: index 0 (blank) means no type filter, and indexes 1 and 2 are
        ' sent as type values 1 and 2 by both FillGrid and DefParam.
        cmbTypeDoing.Items.Add("")
        cmbTypeDoing.Items.Add("ПЕЧАТЬ НА ПРИНТЕР")
        cmbTypeDoing.Items.Add("ЗАПИСЬ В ФАЙЛ")
        cmbTypeDoing.SelectedIndex = 0

        ' The snapshot is taken before the first fill, so later delete checks compare against the
        ' filter the initial grid used.
        LastVariantFiltr()

        FillGrid(False)
        Call SetLabelsBold(Me)

    End Sub

    ''' <summary>
    ''' pFlagShowMsg controls only whether an empty result shows the "nothing found" message; Load
    ''' passes False, the filter buttons pass True. The method resets the labels, sends typed
    ''' parameters, binds the result table to GridDoc and then sets the counter, the name label and
    ''' the delete buttons.
    ''' </summary>
    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)
        LbCount.Text = ""
        LbNAMER.Text = ""
        Items_Count = 0
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim RESIDENT_ID As Integer = 0
        Dim TYPE As Int16 = 0
        ' Offset by one because of the "< все >" placeholder; index 0 leaves RESIDENT_ID at 0,
        ' which is later sent as NULL.
        If cmbResidents.SelectedIndex > 0 Then RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")

        ' A SelectedIndex of -1 matches no Case, so TYPE stays 0 and @TYPE is sent as NULL.
        Select Case cmbTypeDoing.SelectedIndex
            Case 0
                TYPE = 0
            Case 1
                TYPE = 1
            Case 2
                TYPE = 2
        End Select
        Try
            Dim sqlCmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.UVED_ALL_173_19_1_LOG_SELECT", CommandType.StoredProcedure)
            With sqlCmd.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)

                .AddWithValue("@RESIDENT_ID", IIf(RESIDENT_ID > 0, RESIDENT_ID, DBNull.Value))
                .AddWithValue("@DATE_MAKE_BEG", If(tbDATE_MAKE_C.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDATE_MAKE_C.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
                ' The end text is passed through DDdotMMdotYYYY_Plus_N_Day with 1 before
                ' conversion, so the upper bound sent is shifted by one day. DefParam applies the
                ' same shift for the bulk delete.
                .AddWithValue("@DATE_MAKE_END", If(tbDATE_MAKE_PO.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1), "dd.MM.yyyy"), DBNull.Value))
                .AddWithValue("@TYPE", IIf(TYPE > 0, TYPE, DBNull.Value))
                ' A user filter is applied only when a real list item (index above 0) is selected
                ' and the trimmed text is not empty; that trimmed text is sent as the name.
                .AddWithValue("@UID_NAME", IIf(cmbUSER.SelectedIndex > 0 And cmbUSER.Text.Trim.Length > 0, cmbUSER.Text.Trim, DBNull.Value))
            End With

            Dim rezult = BCCAS.Security.Sql.ExecuteQuery(sqlCmd)
            ' On a failed status the error is shown and the method exits. The grid keeps its
            ' previous data while the labels stay blank and the delete buttons are not updated;
            ' Finally still restores the cursor.
            If rezult.Status <> BCCAS.Security.ExecuteCommandStatus.Complete Then
                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", rezult.Error, Me.Text)
                Exit Sub
            End If

            GridDoc.UpdateDataSource(rezult.DT)

            Items_Count = GridDoc.RowCount

            ' For example, 5 rows with the second row current gives "2 / 5"; an empty result gives
            ' "0 / 0".
            LbCount.Text = IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & Items_Count.ToString

            LbNAMER.Text = ""
            If Items_Count > 0 Then
                LbNAMER.Text = IIf(Items_Count = 0, "", IIf(Items_Count = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString))
            End If

            If Items_Count > 0 Then
                BtnDel.Enabled = True
                BtnDelAll.Enabled = True
            Else
                BtnDel.Enabled = False
                BtnDelAll.Enabled = False
                If pFlagShowMsg = True Then
                    MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
                End If
            End If
            ' Audit users never get the delete buttons, whatever the row count.
            If BCCAS.Current.User.IsAUDIT Then
                BtnDel.Enabled = False
                BtnDelAll.Enabled = False
            End If
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UVED_ALL_173_19_1_LOG." & ControlChars.NewLine & ex.ToString, Me.Text)
        Finally
            ' Closes the shared connection that the delete handlers' data adapters also use.
            gConString.Close()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Turns the current filter into SQL literal strings in the s* fields, following the same
    ''' choices FillGrid makes for its parameters. An unset filter becomes unquoted NULL, and the
    ''' user name is wrapped in single quotes with inner quotes doubled, so ab'c becomes 'ab''c'.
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
            ' Shifted by one day, as in FillGrid, so the bulk delete uses the same range the grid
            ' displays.
            sDATE_MAKE_PO = FormatDateForSQL(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1))
        Else
            sDATE_MAKE_PO = "NULL"
        End If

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
    ''' Deletes the current grid row by the UVED_ID read from its cell, after the filter check and a
    ''' confirmation. RC from the first row of the first returned table decides the outcome: 0
    ''' refreshes the grid and reports success, 10 reports an error, and any other value gives no
    ''' message.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        Dim DS As New DataSet()
        ' Refusing here keeps the delete tied to rows that were loaded under the filter still
        ' visible in the controls.
        If CompareWithLastVariantFiltr() = False Then Exit Sub

        If BCCAS.Message.Question("Вы действительно хотите удалить текущую строку из Журнала формирования уведомлений о скором наступлении ожидаемых сроков ?", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If

        Try
            Dim sSQL As String = "EXECUTE [dbo].[UVED_ALL_173_19_1_LOG_DELETE] " & _
                                 " @BANK_ID      = " & gBANK_ID.ToString & ", " & _
                                 " @UVED_ID      = " & GridDoc.CurrentRow.Cells("UVED_ID").FormattedValue.ToString & ", " & _
                                 " @RC              = 0"
            Dim daDC As New SqlClient.SqlDataAdapter(sSQL, gConString)
            DS.Clear()
            daDC.SelectCommand.CommandTimeout = gCommandTimeout
            daDC.Fill(DS)
            Dim RC As Integer = Convert.ToInt32(DS.Tables(0).Rows(0)("RC"))
            If RC = 0 Then
                FillGrid(False)
                MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
            ElseIf RC = 10 Then
                MsgError("Ошибка при удалении информации.", Me.Text)
            End If
        Catch ex As Exception
            MsgError("Ошибка при удалении информации из Журнала формирования уведомлений о скором наступлении ожидаемых сроков." & ControlChars.NewLine & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row matching the filter, passing the same values the grid was filled with.
    ''' Without the snapshot check, edited but unapplied filter fields could remove rows that were
    ''' never displayed.
    ''' </summary>
    Private Sub BtnDelAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDelAll.Click
        Dim DS As New DataSet()
        If CompareWithLastVariantFiltr() = False Then Exit Sub
        If BCCAS.Message.Question("Вы действительно хотите удалить все строки?", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        Try

            ' Must run here because the s* fields are filled only by DefParam, never when the
            ' filter changes.
            DefParam()
            Dim sSQL As String = "EXECUTE [dbo].[UVED_ALL_173_19_1_LOG_DELETE] " & _
                                 " @BANK_ID         =  " & gBANK_ID.ToString & ", " & _
                                 " @RESIDENT_ID     =  " & sRESIDENT_ID & "," & _
                                 " @DATE_MAKE_BEG   =  " & sDATE_MAKE_C & "," & _
                                 " @DATE_MAKE_END   =  " & sDATE_MAKE_PO & "," & _
                                 " @TYPE            =  " & sTypeDoing & "," & _
                                 " @UID_NAME        =  " & sUSER & "," & _
                                 " @RC              = 0"
            Dim daDC As New SqlClient.SqlDataAdapter(sSQL, gConString)
            DS.Clear()
            daDC.SelectCommand.CommandTimeout = gCommandTimeout
            daDC.Fill(DS)
            ' Same RC handling as the single-row delete: 0 refreshes, 10 reports an error, any
            ' other value is silent.
            Dim RC As Integer = Convert.ToInt32(DS.Tables(0).Rows(0)("RC"))
            If RC = 0 Then
                FillGrid(False)
                MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
            ElseIf RC = 10 Then
                MsgError("Ошибка при удалении информации.", Me.Text)
            End If
        Catch ex As Exception
            MsgError("Ошибка при удалении информации из Журнала формирования уведомлений о скором наступлении ожидаемых сроков." & ControlChars.NewLine & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Records the applied filter; it is called after every grid fill so that
    ''' CompareWithLastVariantFiltr has a reference.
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
    ''' Returns True only when every control still matches the snapshot. A resident mismatch returns
    ''' at once; the remaining fields form an ElseIf chain, so only the first differing field is
    ''' reported and given focus.
    ''' </summary>
    Private Function CompareWithLastVariantFiltr() As Boolean
        Dim Result As Boolean = True

        If cmbResidents.SelectedIndex > 0 Then
            If memRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim Then
                'OK
            Else
                Beep()
                MsgBox("Условия отбора информации были изменены." & ControlChars.CrLf & _
                       "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
                cmbResidents.Focus()
                Result = False
                Return Result
            End If
        ElseIf memRESIDENT_ID <> "" Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & ControlChars.CrLf & _
                   "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            cmbResidents.Focus()
            Result = False
            Return Result
        End If

        If memDATE_MAKE_C <> tbDATE_MAKE_C.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & ControlChars.CrLf & _
                   "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_MAKE_C.Focus()
            Result = False
        ElseIf memDATE_MAKE_PO <> tbDATE_MAKE_PO.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & ControlChars.CrLf & _
                   "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_MAKE_PO.Focus()
            Result = False
        ElseIf memUSER <> cmbUSER.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & ControlChars.CrLf & _
                   "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            cmbUSER.Focus()
            Result = False
        ElseIf memTypeDoing <> cmbTypeDoing.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & ControlChars.CrLf & _
                   "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            cmbTypeDoing.Focus()
            Result = False
        End If

        Return Result

    End Function
    'Условия отбора информации
    Private Sub BtnFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFilter.Click
        ' The grid is refilled before the snapshot is taken, and the snapshot is taken even when
        ' the query fails.
        If Check() Then
            FillGrid(True)
            LastVariantFiltr()
        End If

    End Sub
    'Проверка даты
    Private Function Check() As Boolean
        ' The range is checked only when both ends are filled; the two texts are compared through
        ' FormatDateForEqual, and a start later than the end is refused.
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
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        ' The Enter key moves focus through a cycle: residents, start date, end date, user, type,
        ' then back to residents. e.Handled stops the key from being processed further.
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

    'Закрыть
    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmUVED_VAL_LOG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows a carriage-return key press at the form level.
        If e.KeyChar = ControlChars.Cr Then e.Handled = True
    End Sub
    Private Sub tbDATE_make_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_MAKE_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_MAKE_PO.Focus()
        End If
    End Sub
    Private Sub tbDATE_make_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_C.LostFocus
        ' LostFocus reformats the typed text and TextChanged filters keystrokes, both through
        ' shared date helpers.
        Call FormatInputDate(tbDATE_MAKE_C, True)
    End Sub
    Private Sub tbDATE_make_C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_C.TextChanged
        Call FiltrInputDate(tbDATE_MAKE_C)
    End Sub
    Private Sub tbDATE_make_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_MAKE_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbUSER.Focus()
        End If
    End Sub
    Private Sub tbDATE_make_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_PO.LostFocus
        Call FormatInputDate(tbDATE_MAKE_PO, True)
    End Sub
    Private Sub tbDATE_make_PO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_PO.TextChanged
        Call FiltrInputDate(tbDATE_MAKE_PO)
    End Sub
    Private Sub cmbUSER_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbUSER.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbTypeDoing.Focus()
        End If
    End Sub
    Private Sub cmbUSER_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUSER.LostFocus
        ' Snaps the selection to the item whose text matches exactly. When nothing matches,
        ' FindStringExact returns -1 and the selection is cleared, which FillGrid treats as no
        ' user filter.
        If cmbUSER.Text.Trim.Length > 0 Then cmbUSER.SelectedIndex = cmbUSER.FindStringExact(cmbUSER.Text.Trim)
    End Sub
    Private Sub cmbUSER_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUSER.Validated
        If cmbUSER.Text.Trim.Length > 0 Then
            ' Warns and returns focus when the typed name is not in the list, but the text itself
            ' is kept.
            If cmbUSER.FindStringExact(cmbUSER.Text.Trim) < 0 Then
                Beep()
                MsgBox("Данный пользователь отсутствует в списке.", MsgBoxStyle.Exclamation, Me.Text)
                cmbUSER.Focus()
            End If
        End If
    End Sub
    Private Sub BtnClearAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClearAll.Click
        ' Resets every filter to its "no filter" entry, then refills with the message enabled and
        ' takes a new snapshot, mirroring BtnFilter.
        If cmbResidents.Items.Count > 0 Then cmbResidents.SelectedIndex = 0
        tbDATE_MAKE_C.Text = ""
        tbDATE_MAKE_PO.Text = ""
        If cmbUSER.Items.Count > 0 Then
            cmbUSER.SelectedIndex = 0
        End If
        cmbTypeDoing.SelectedIndex = 0

        FillGrid(True)
        LastVariantFiltr()
    End Sub
    Private Sub btnMonth_DATE_MAKE_C_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE_C.Click
        Dim oDate As String = tbDATE_MAKE_C.Text.Trim
        Dim frmMonth As FrmMonth = New FrmMonth(oDate, False)
        frmMonth.ShowDialog()
        ' An empty result from the month dialog keeps the existing text.
        tbDATE_MAKE_C.Text = IIf(frmMonth.sDate.Trim.Length > 0, frmMonth.sDate.Trim, tbDATE_MAKE_C.Text)

    End Sub
    Private Sub btnMonth_DATE_MAKE_PO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE_PO.Click
        Dim oDate As String = tbDATE_MAKE_PO.Text.Trim
        Dim frmMonth As FrmMonth = New FrmMonth(oDate, False)
        frmMonth.ShowDialog()
        tbDATE_MAKE_PO.Text = IIf(frmMonth.sDate.Trim.Length > 0, frmMonth.sDate.Trim, tbDATE_MAKE_PO.Text)
    End Sub

    Private Sub GridDoc_CurrentCellChanged(sender As Object, e As EventArgs) Handles GridDoc.CurrentCellChanged
        ' No current row, for example after the grid is cleared, leaves the labels untouched.
        If GridDoc.CurrentRow Is Nothing Then Exit Sub
        LbCount.Text = IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & Items_Count.ToString
        LbNAMER.Text = IIf(Items_Count = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString)
    End Sub
End Class

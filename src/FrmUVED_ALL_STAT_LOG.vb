' Lets the user filter, browse and delete rows of a database log by resident, creation date range,
' user and action type. Load fills the resident, user and type combo boxes, records the filter
' with LastVariantFiltr and fills the grid through FillGrid, which calls the
' UVED_ALL_STAT_LOG_SELECT procedure. Each successful FillGrid records the filter again in the mem
' fields. Both delete buttons first call CompareWithLastVariantFiltr, so a delete runs only under
' the filter the grid currently shows. Single-row delete sends the current row's UVED_ID, while
' delete-all builds its filter through DefParam; both call the same delete procedure and then
' refill the grid.
Imports System.Data.SqlClient
Public Class FrmUVED_ALL_STAT_LOG
    ''' <summary>
    ''' Row count from the last successful FillGrid, zero before the first read;
    ''' GridDoc_CurrentCellChanged uses it for the counter and name labels.
    ''' </summary>
    Dim Items_Count As Integer = 0
    '/******************************************************************************/
    Dim sRESIDENT_ID As String = ""
    ''' <summary>
    ''' These s fields are set only by DefParam, as SQL text pieces in which the literal "NULL"
    ''' marks an unset filter; BtnDelAll_Click tests for that literal to choose between NULL and a
    ''' parameter placeholder.
    ''' </summary>
    Dim sDATE_MAKE_C As String = ""
    Dim sDATE_MAKE_PO As String = ""
    Dim sUSER As String = ""
    Dim sTypeDoing As String = ""
    '
    Dim memRESIDENT_ID As String = ""
    ''' <summary>
    ''' Trimmed filter values as they stood at the last successful read; memRESIDENT_ID is empty
    ''' when all residents were selected.
    ''' </summary>
    Dim memDATE_MAKE_C As String = ""
    Dim memDATE_MAKE_PO As String = ""
    Dim memUSER As String = ""
    Dim memTypeDoing As String = ""
    '
    Dim DS_Residents As New DataSet
    '/******************************************************************************/
    Private Sub FrmUVED_ALL_STAT_LOG_Load(ByVal sender As System.Object, _
                                          ByVal e As System.EventArgs) Handles MyBase.Load
        '
        cmbResidents.Items.Clear()
        ' Index 0 is the "all" entry, so combo index N maps to row N-1 of DS_Residents table 0;
        ' FillGrid, DefParam, LastVariantFiltr and CompareWithLastVariantFiltr all depend on this
        ' offset.
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        ' A non-zero result from Read_Residents counts as failure: the combo is emptied and the
        ' rest of setup, including the first grid fill, is skipped.
        If Read_Residents(cmbResidents, DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
        Else
            cmbResidents.SelectedIndex = 0
            '
            cmbUSER.Items.Clear()
            cmbUSER.Items.Add("< все >")
            ' If users cannot be read the combo stays empty, and BtnClearAll_Click's Items.Count
            ' check then skips resetting it.
            If USERSReadForUVED_ALL_STAT_LOG(cmbUSER) = 0 Then
                cmbUSER.SelectedIndex = 0
            Else
                cmbUSER.Items.Clear()
            End If
            cmbTypeDoing.Items.Clear()
            ' Item order matters: index 1 and 2 become type codes 1 and 2 in FillGrid and
            ' DefParam, and the blank index 0 means no type filter.
            cmbTypeDoing.Items.Add("")
            cmbTypeDoing.Items.Add("ПЕЧАТЬ НА ПРИНТЕР")
            cmbTypeDoing.Items.Add("ЗАПИСЬ В ФАЙЛ")
            cmbTypeDoing.SelectedIndex = 0
            ' Recording the filter before the first read gives the delete checks a baseline even
            ' if FillGrid fails.
            LastVariantFiltr()
            ' False keeps the "nothing found" message from appearing on startup.
            FillGrid(False)
            SetLabelsBold(Me)
        End If
        '
    End Sub
    '
    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)
        ' Zero stands for all residents and is sent to the procedure as DBNull.
        Dim nRESIDENT_ID As Integer = 0
        Dim nTypeDoing As Int16 = 0
        '
        LbCount.Text = ""
        LbNAMER.Text = ""
        '
        Items_Count = 0
        Cursor.Current = Cursors.WaitCursor
        '
        If cmbResidents.SelectedIndex > 0 Then
            ' Subtracting one skips the "all" entry at index 0 to reach the matching DS_Residents
            ' row.
            nRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")
        End If
        '
        Select Case cmbTypeDoing.SelectedIndex
            Case 1
                nTypeDoing = 1
            Case 2
                nTypeDoing = 2
            Case Else
                nTypeDoing = 0
        End Select
        '
        Dim myResult As BCCAS.Security.ExecuteQueryInfo

        Try
            '
            Dim Query As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.UVED_ALL_STAT_LOG_SELECT", CommandType.StoredProcedure)
            '
            With Query.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                .AddWithValue("@RESIDENT_ID", IIf(nRESIDENT_ID > 0, nRESIDENT_ID, Convert.DBNull.Value))
                .AddWithValue("@DATE_MAKE_BEG", If(tbDATE_MAKE_C.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDATE_MAKE_C.Text.Trim, "dd.MM.yyyy"), Convert.DBNull.Value))
                ' The entered "to" date is moved forward one day before it is sent; DefParam and
                ' BtnDelAll_Click apply the same shift, so the select and delete-all ranges match.
                .AddWithValue("@DATE_MAKE_END", If(tbDATE_MAKE_PO.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1), "dd.MM.yyyy"), Convert.DBNull.Value))
                .AddWithValue("@TYPE", IIf(nTypeDoing > 0, nTypeDoing, Convert.DBNull.Value))
                ' The user filter is sent only when a real list entry is selected; text that
                ' matches no entry leaves SelectedIndex at -1 after cmbUSER_LostFocus, so no user
                ' filter is applied.
                .AddWithValue("@UID_NAME", IIf(cmbUSER.SelectedIndex > 0 And cmbUSER.Text.Trim.Length > 0, cmbUSER.Text.Trim(), Convert.DBNull.Value))
            End With
            '
            myResult = BCCAS.Security.Sql.ExecuteQuery(Query)
            '
            If myResult.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", myResult.Error, Me.Text)
                Exit Sub
            Else
                GridDoc.UpdateDataSource(myResult.DT)
                ' The filter is recorded only after the grid holds the matching rows.
                LastVariantFiltr()
            End If
            '
            Items_Count = GridDoc.RowCount
            ' Shows "current / total", e.g. current row index 2 of 10 rows gives "3 / 10"; an
            ' empty grid gives "0 / 0".
            LbCount.Text = IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString()) & " / " & Items_Count.ToString
            LbNAMER.Text = ""
            If Items_Count > 0 Then
                LbNAMER.Text = IIf(Items_Count = 0, "", (IIf(Items_Count = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString())))
            End If
            '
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
            '
            '
            If BCCAS.Current.User.IsAUDIT Then
                BtnDel.Enabled = False
                BtnDelAll.Enabled = False
            End If
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UVED_ALL_STAT_LOG." & vbNewLine & ex.ToString, Me.Text)
            Exit Sub
        Finally
            ' Finally also runs on the Exit Sub paths above, so the wait cursor is always
            ' restored.
            gConString.Close()
            Cursor.Current = Cursors.Default
        End Try
        '
    End Sub
    '/*************************************************************************************/
    '
    Sub DefParam()
        ' Turns the filter controls into the s fields for BtnDelAll_Click. Resident and dates are
        ' used there only to choose NULL or a placeholder because their values are bound as
        ' parameters, while sTypeDoing is inserted into the command text as is.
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
            ' Same one-day shift of the "to" date that FillGrid applies.
            sDATE_MAKE_PO = FormatDateForSQL(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1))
        Else
            sDATE_MAKE_PO = "NULL"
        End If
        If cmbUSER.SelectedIndex > 0 And cmbUSER.Text.Trim.Length > 0 Then
            sUSER = "'" + cmbUSER.Text.Trim + "'"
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
    '
    Private Sub BtnDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        ' Receives the delete procedure's result set; column RC of its first row holds the return
        ' code.
        Dim DS As New DataSet
        '
        If Not CompareWithLastVariantFiltr() Then Exit Sub
        '
        If BCCAS.Message.Question("Вы действительно хотите удалить текущую строку из Журнала формирования уведомлений о статистических формах, поступивших из ФТС России ?", Me.Text, True) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        '
        Try
            ' The bank id comes from gBANK_ID here, while FillGrid takes it from
            ' BCCAS.Current.Bank.ID.
            Dim SAred As New SqlDataAdapter("EXECUTE [dbo].[UVED_ALL_STAT_LOG_DELETE]  " + _
                                     "@BANK_ID      = " + gBANK_ID.ToString + ",  " + _
                                     "@UVED_ID      = @pUVED_ID,  " + _
                                     "@RC              = 0", gConString)
            ' The UVED_ID of the grid's current row identifies the one row to delete.
            SAred.SelectCommand.Parameters.AddWithValue("@pUVED_ID", GridDoc.CurrentRow.Cells("UVED_ID").Value)
            DS.Clear()
            SAred.SelectCommand.CommandTimeout = gCommandTimeout
            SAred.Fill(DS)
            ' RC 0 refills the grid and then confirms; RC 10 shows an error; any other code gives
            ' no message and no refill.
            Select Case Convert.ToInt32(DS.Tables(0).Rows(0).Item("RC"))
                Case 0
                    FillGrid(False)
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                Case 10
                    MsgError("Ошибка при удалении информации.", Me.Text)
            End Select
            '
        Catch ex As Exception
            MsgError("Ошибка при удалении информации из Журнала формирования уведомлений о статистических формах, поступивших из ФТС России." & vbNewLine & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
        '
    End Sub
    '
    Private Sub BtnDelAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDelAll.Click
        Dim DS As New DataSet
        '
        If Not CompareWithLastVariantFiltr() Then Exit Sub
        '
        If BCCAS.Message.Question("Вы действительно хотите удалить все строки ?", Me.Text, True) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        '
        Try
            ' Must run before the command text is built, because that text is chosen from the s
            ' fields.
            DefParam()
            Dim SAred As New SqlDataAdapter("EXECUTE [dbo].[UVED_ALL_STAT_LOG_DELETE]  " + _
                                            "@BANK_ID         =  " + gBANK_ID.ToString + ",  " + _
                                            "@RESIDENT_ID     =  " + If(sRESIDENT_ID = "NULL", "NULL", "@pRESIDENT_ID") + ", " + _
                                            "@DATE_MAKE_BEG   =  " + If(sDATE_MAKE_C = "NULL", "NULL", "@pDATE_MAKE_BEG") + ", " + _
                                            "@DATE_MAKE_END   =  " + If(sDATE_MAKE_PO = "NULL", "NULL", "@pDATE_MAKE_END") + ", " + _
                                            "@TYPE            =  " + sTypeDoing + ", " + _
                                            "@UID_NAME        =  " + If(sUSER = "NULL", "NULL", "@pUID_NAME") + ", " + _
                                            "@RC              = 0", gConString)
            ' All four parameters are added every time; when the text uses a NULL literal for a
            ' filter, its parameter is not referenced.
            SAred.SelectCommand.Parameters.AddWithValue("@pUID_NAME", cmbUSER.Text.Trim)
            ' The resident id is bound as the trimmed string DefParam produced.
            SAred.SelectCommand.Parameters.AddWithValue("@pRESIDENT_ID", sRESIDENT_ID)
            SAred.SelectCommand.Parameters.AddWithValue("@pDATE_MAKE_BEG", If(sDATE_MAKE_C = "NULL", Convert.DBNull.Value, BCCAS.Convert.Date.FromString(tbDATE_MAKE_C.Text.Trim, "dd.MM.yyyy")))
            SAred.SelectCommand.Parameters.AddWithValue("@pDATE_MAKE_END", If(sDATE_MAKE_PO = "NULL", Convert.DBNull.Value, BCCAS.Convert.Date.FromString(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1), "dd.MM.yyyy")))
            DS.Clear()
            SAred.SelectCommand.CommandTimeout = gCommandTimeout
            SAred.Fill(DS)
            Select Case Convert.ToInt32(DS.Tables(0).Rows(0).Item("RC"))
                Case 0
                    FillGrid(False)
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                Case 10
                    MsgError("Ошибка при удалении информации.", Me.Text)
            End Select
            '
        Catch ex As Exception
            MsgError("Ошибка при удалении информации из Журнала формирования уведомлений о статистических формах, поступивших из ФТС России." & vbNewLine & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
        '
    End Sub

    ''' <summary>
    ''' Records the trimmed text of each filter control. The type is stored by its displayed text,
    ''' not its index, and the resident by its id, empty for "all".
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
    '
    Private Function CompareWithLastVariantFiltr() As Boolean
        ' Checks resident, "from" date, "to" date, user and type in that order; the first
        ' difference warns the user, focuses that control and returns False, and no difference
        ' returns True.
        CompareWithLastVariantFiltr = True
        If cmbResidents.SelectedIndex > 0 Then
            ' The empty Then branch means the resident matches, so checking goes on.
            If memRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim Then
            Else
                Beep()
                MsgBox("Условия отбора информации были изменены." + vbNewLine + _
                       "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
                cmbResidents.Focus()
                Return False
            End If
        Else
            ' Choosing "all" when a specific resident was recorded also counts as a change.
            If memRESIDENT_ID <> "" Then
                Beep()
                MsgBox("Условия отбора информации были изменены." + vbNewLine + _
                       "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
                cmbResidents.Focus()
                Return False
            End If
        End If
        '
        If memDATE_MAKE_C <> tbDATE_MAKE_C.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." + vbNewLine + _
                   "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_MAKE_C.Focus()
            Return False
        End If
        If memDATE_MAKE_PO <> tbDATE_MAKE_PO.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." + vbNewLine + _
                   "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_MAKE_PO.Focus()
            Return False
        End If
        If memUSER <> cmbUSER.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." + vbNewLine + _
                   "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            cmbUSER.Focus()
            Return False
        End If
        If memTypeDoing <> cmbTypeDoing.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." + vbNewLine + _
                   "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            cmbTypeDoing.Focus()
            Return False
        End If
        '
    End Function
    '
    Private Sub BtnFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFilter.Click
        If Check() Then
            FillGrid(True)
        End If
    End Sub
    '
    Private Function Check() As Boolean
        ' The range is checked only when both dates are filled; a "from" later than "to" is
        ' rejected and equal dates pass.
        If tbDATE_MAKE_C.Text.Trim.Length > 0 And tbDATE_MAKE_PO.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbDATE_MAKE_C.Text) > FormatDateForEqual(tbDATE_MAKE_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_MAKE_C.Focus()
                Return False
            End If
        End If
        '
        '
        Return True
    End Function
    '
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        ' Enter moves focus through a cycle: resident, from date, to date, user, type, and back to
        ' resident.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_MAKE_C.Focus()
        End If
    End Sub
    '
    Private Sub cmbTypeDoing_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTypeDoing.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ELSANOR.REFRESH.FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)

    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmUVED_VAL_LOG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' An Enter KeyPress reaching the form is marked handled.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub


    Private Sub tbDATE_make_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_MAKE_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_MAKE_PO.Focus()
        End If
    End Sub
    '
    Private Sub tbDATE_make_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_C.LostFocus
        ' FormatInputDate is applied to the "from" box each time it loses focus.
        FormatInputDate(tbDATE_MAKE_C, True)
    End Sub
    '
    '
    Private Sub tbDATE_make_C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_C.TextChanged
        ' Each text change in the "from" box passes through FiltrInputDate.
        FiltrInputDate(tbDATE_MAKE_C)
    End Sub
    '
    Private Sub tbDATE_make_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_MAKE_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbUSER.Focus()
        End If
    End Sub

    Private Sub tbDATE_make_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_PO.LostFocus
        ' Same handling on loss of focus as the "from" box.
        FormatInputDate(tbDATE_MAKE_PO, True)
    End Sub
    '
    Private Sub tbDATE_make_PO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_PO.TextChanged
        FiltrInputDate(tbDATE_MAKE_PO)
    End Sub
    '
    Private Sub cmbUSER_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbUSER.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbTypeDoing.Focus()
        End If
    End Sub
    '
    Private Sub cmbUSER_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUSER.LostFocus
        If cmbUSER.Text.Trim.Length > 0 Then
            ' Sets the selection to the exact match of the typed text, or to -1 when nothing
            ' matches, which FillGrid treats as no user filter.
            cmbUSER.SelectedIndex = cmbUSER.FindStringExact(cmbUSER.Text.Trim)
        End If
    End Sub

    Private Sub cmbUSER_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUSER.Validated
        If cmbUSER.Text.Trim.Length > 0 Then
            ' Text that matches no list entry triggers a warning and focus goes back to the combo.
            If cmbUSER.FindStringExact(cmbUSER.Text.Trim) < 0 Then
                Beep()
                MsgBox("Данный пользователь отсутствует в списке.", MsgBoxStyle.Exclamation, Me.Text)
                cmbUSER.Focus()
            End If
        End If
    End Sub
    Private Sub BtnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClearAll.Click
        ' Guarded because a failed load can leave the combos empty; the FillGrid call below then
        ' records the cleared filter.
        If cmbResidents.Items.Count > 0 Then
            cmbResidents.SelectedIndex = 0
        End If
        tbDATE_MAKE_C.Text = ""
        tbDATE_MAKE_PO.Text = ""
        '
        If cmbUSER.Items.Count > 0 Then
            cmbUSER.SelectedIndex = 0
        End If
        cmbTypeDoing.SelectedIndex = 0
        '
        FillGrid(True)
    End Sub
    Private Sub btnMonth_DATE_MAKE_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE_C.Click
        Dim Frm As FrmMonth
        '
        Frm = New FrmMonth(tbDATE_MAKE_C.Text.Trim, False)
        Frm.ShowDialog()
        ' Keeps the current date when the month picker returns empty text.
        tbDATE_MAKE_C.Text = IIf(Frm.sDate.Trim.Length > 0, Frm.sDate.Trim(), tbDATE_MAKE_C.Text)
    End Sub
    '
    Private Sub btnMonth_DATE_MAKE_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE_PO.Click
        Dim Frm As FrmMonth
        '
        Frm = New FrmMonth(tbDATE_MAKE_PO.Text.Trim, False)
        Frm.ShowDialog()
        ' Same as the "from" picker: an empty result keeps the current date.
        tbDATE_MAKE_PO.Text = IIf(Frm.sDate.Trim.Length > 0, Frm.sDate.Trim(), tbDATE_MAKE_PO.Text)
    End Sub

    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        ' CurrentRow is Nothing when the grid has no rows, so the labels stay as FillGrid left
        ' them.
        If GridDoc.CurrentRow Is Nothing Then Exit Sub
        '
        LbCount.Text = IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString()) & " / " & Items_Count.ToString
        ' Shows the NAMER cell of the current row, or blank when the grid is empty.
        LbNAMER.Text = IIf(Items_Count = 0, "", (GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString()))
    End Sub
End Class

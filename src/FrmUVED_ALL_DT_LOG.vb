' Lists entries of a notification-generation log in a grid, filtered by resident, a creation-date
' range, user and action type, and lets the user delete the current row or every row that matches
' the filter. On load the form fills the filter combo boxes, takes a snapshot of the filter and
' queries the grid. The filter button checks the date range, queries again and takes a new
' snapshot. Both delete buttons first compare the controls with that snapshot, so a delete runs
' only under the filter the grid was loaded with. Reads use a parameterized stored-procedure
' command, deletes build an EXECUTE string for the delete procedure, and a successful delete
' reloads the grid.
Imports ClosedXML.Excel
Imports System.Windows.Forms.DataGridView
Public Class FrmUVED_ALL_DT_LOG

    ''' <summary>
    ''' Row count from the last successful load; the position labels and the current-cell handler
    ''' read it, and FillGrid resets it to 0 before each query.
    ''' </summary>
    Dim Items_Count As Integer = 0
    ''' <summary>
    ''' SQL literal fragments built by DefParam and pasted straight into the delete-all command
    ''' text; each holds "NULL" when its filter is unset.
    ''' </summary>
    Dim sRESIDENT_ID As String = "", sDATE_MAKE_C As String = "", sDATE_MAKE_PO As String = "", sUSER As String = "", sTypeDoing As String = ""
    ''' <summary>
    ''' Snapshot of the filter as last applied, written by LastVariantFiltr and checked by
    ''' CompareWithLastVariantFiltr; the resident is stored as its ID ("" for all), the other fields
    ''' as trimmed control text.
    ''' </summary>
    Dim memRESIDENT_ID As String = "", memDATE_MAKE_C As String = "", memDATE_MAKE_PO As String = "", memUSER As String = "", memTypeDoing As String = ""
    ''' <summary>
    ''' Row i of table 0 matches combo item i+1, because item 0 is the "all" placeholder; every
    ''' resident lookup therefore uses SelectedIndex - 1.
    ''' </summary>
    Dim DS_Residents As New DataSet

    Private Sub FrmUVED_ALL_DT_LOG_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        cmbResidents.Items.Clear()
        ' The placeholder must be added before Read_Residents fills the list, or the index offset
        ' used in every resident lookup would be wrong.
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        ' A non-zero result empties the combo and leaves Load early, so the user and type combos,
        ' the snapshot and the first grid load are all skipped.
        If VK.Read_Residents(cmbResidents, DS_Residents, True, -1) <> 0 Then cmbResidents.Items.Clear() : Exit Sub

        cmbResidents.SelectedIndex = 0

        cmbUSER.Items.Clear()
        cmbUSER.Items.Add("< все >")
        ' If the user list cannot be read, the combo is left empty with SelectedIndex -1, and
        ' FillGrid then sends no user filter.
        If USERSReadForUVED_ALL_DT_LOG(cmbUSER) = 0 Then
            cmbUSER.SelectedIndex = 0
        Else
            cmbUSER.Items.Clear()
        End If

        cmbTypeDoing.Items.Clear()
        ' The blank item at index 0 means no action-type filter; indices 1 and 2 become type codes
        ' 1 and 2 in FillGrid and DefParam.
        cmbTypeDoing.Items.Add("")
        cmbTypeDoing.Items.Add("ПЕЧАТЬ НА ПРИНТЕР")
        cmbTypeDoing.Items.Add("ЗАПИСЬ В ФАЙЛ")
        cmbTypeDoing.SelectedIndex = 0

        ' The snapshot is taken before the first load, so delete buttons work at once under the
        ' default filter.
        LastVariantFiltr()
        FillGrid(False)
        Call SetLabelsBold(Me)

    End Sub

    ''' <summary>
    ''' Reloads the grid from the current control values; pFlagShowMsg decides whether an empty
    ''' result is reported to the user, and Load passes False so opening the form stays silent.
    ''' </summary>
    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)
        LbCount.Text = ""
        LbNAMER.Text = ""
        Items_Count = 0

        Cursor.Current = Cursors.WaitCursor
        Dim iRESIDENT_ID As Integer = 0
        Dim iTypeDoing As Short = 0
        If cmbResidents.SelectedIndex > 0 Then
            ' Example: with the fourth combo item selected (index 3) the ID comes from row 2 of
            ' the residents table.
            iRESIDENT_ID = CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"))
        End If
        Select Case cmbTypeDoing.SelectedIndex
            Case 1
                iTypeDoing = 1
            Case 2
                iTypeDoing = 2
            Case Else
                iTypeDoing = 0
        End Select
        Try
            Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.UVED_ALL_DT_LOG_SELECT", CommandType.StoredProcedure)
            With cmd.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                .AddWithValue("@RESIDENT_ID", IIf(iRESIDENT_ID > 0, iRESIDENT_ID, DBNull.Value))
                .AddWithValue("@DATE_MAKE_BEG", If(tbDATE_MAKE_C.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDATE_MAKE_C.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
                ' The end text is shifted by one day with DDdotMMdotYYYY_Plus_N_Day before
                ' conversion; DefParam applies the same shift, so the read and the delete-all use
                ' the same range.
                .AddWithValue("@DATE_MAKE_END", If(tbDATE_MAKE_PO.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1), "dd.MM.yyyy"), DBNull.Value))
                .AddWithValue("@TYPE", IIf(iTypeDoing > 0, iTypeDoing, DBNull.Value))
                ' A user is sent only when a real list item is selected; text typed in that
                ' matches no item leaves SelectedIndex at -1 and sends DBNull.
                .AddWithValue("@UID_NAME", IIf(cmbUSER.SelectedIndex > 0 And cmbUSER.Text.Trim.Length > 0, cmbUSER.Text.Trim, DBNull.Value))
            End With
            With BCCAS.Security.Sql.ExecuteQuery(cmd)
                If .Status = BCCAS.Security.ExecuteCommandStatus.SUCCESS Then
                    GridDoc.UpdateDataSource(.DT)
                    Items_Count = GridDoc.RowCount
                    ' Shows "current / total", for example "1 / 12" with the first of twelve rows
                    ' current, and "0 / 0" when nothing was found.
                    LbCount.Text = IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & Items_Count.ToString
                    LbNAMER.Text = ""
                    If Items_Count > 0 Then LbNAMER.Text = IIf(Items_Count = 0, "", IIf(Items_Count = 0, "", CStr(GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString)))

                    ' Delete buttons follow the row count, so an empty grid cannot trigger a
                    ' delete.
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
                    ' Checked after the row-count branch so audit users always end with both
                    ' delete buttons disabled.
                    If BCCAS.Current.User.IsAUDIT Then
                        BtnDel.Enabled = False
                        BtnDelAll.Enabled = False
                    End If
                Else
                    ' On failure the grid keeps its earlier data, while the labels and Items_Count
                    ' were already cleared at the top.
                    BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", .Error, Me.Text)
                End If
            End With
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UVED_ALL_DT_LOG." _
                   & Chr(13) + Chr(10) + ex.ToString, Me.Text)
        Finally
            ' The shared connection is closed here on every path, including after an exception.
            gConString.Close()
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Turns the filter controls into SQL literals for the delete-all command, using the same
    ''' mapping as FillGrid so the delete covers the rows the grid shows. An unset filter becomes
    ''' the text NULL.
    ''' </summary>
    Sub DefParam()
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
            ' Single quotes inside the name are doubled, so a name with one apostrophe goes into
            ' the command as a quoted literal with two.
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
    ''' Deletes the single log entry whose UVED_ID is in the grid's current row, after a
    ''' confirmation.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        Dim MyDA As SqlClient.SqlDataAdapter
        Dim MyDS As New DataSet

        ' Refuses to delete when any filter control differs from the snapshot, since the current
        ' row then may not belong to the filter on screen.
        If CompareWithLastVariantFiltr() Then

            If BCCAS.Message.Question("Вы действительно хотите удалить текущую строку из Журнала формирования уведомлений о ДТ, поступивших из ФТС России ?", Me.Text, True) = System.Windows.Forms.DialogResult.Yes Then
                Try
                    MyDA = New SqlClient.SqlDataAdapter("EXECUTE [dbo].[UVED_ALL_DT_LOG_DELETE] " _
                                                      & " @BANK_ID      = " & gBANK_ID.ToString _
                                                      & ",  @UVED_ID      = " & GridDoc.CurrentRow.Cells("UVED_ID").FormattedValue.ToString _
                                                      & ",  @RC              = 0" _
                                                      , gConString)
                    MyDS.Clear()
                    MyDA.SelectCommand.CommandTimeout = gCommandTimeout
                    MyDA.Fill(MyDS)

                    ' The procedure returns a result set whose first row carries RC; 0 means
                    ' success, 10 shows an error, and any other non-zero code shows nothing and
                    ' leaves the grid as it was.
                    Dim xRC As Integer = System.Convert.ToInt32(MyDS.Tables(0).Rows(0).Item("RC"))

                    If xRC <> 0 Then
                        If xRC = 10 Then
                            MsgError("Ошибка при удалении информации.", Me.Text)
                        End If
                    Else
                        ' The grid is reloaded before the message, so the removed row is already
                        ' gone when the user sees it.
                        FillGrid(False)
                        MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                    End If

                Catch ex As Exception
                    MsgError("Ошибка при удалении информации из Журнала формирования уведомлений о ДТ, поступивших из ФТС России." _
                           & Chr(13) + Chr(10) + ex.ToString, Me.Text)
                Finally
                    gConString.Close()
                End Try
            End If

        End If

    End Sub

    ''' <summary>
    ''' Deletes every log entry that matches the current filter, after the same snapshot check and a
    ''' confirmation.
    ''' </summary>
    Private Sub BtnDelAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDelAll.Click
        Dim MyDA As SqlClient.SqlDataAdapter
        Dim MyDS As New DataSet

        If CompareWithLastVariantFiltr() Then

            If BCCAS.Message.Question("Вы действительно хотите удалить все строки ?", Me.Text, True) = System.Windows.Forms.DialogResult.Yes Then
                Try
                    ' Must run before the command text is built, because the text embeds the s*
                    ' fields it fills.
                    Call DefParam()

                    MyDA = New SqlClient.SqlDataAdapter("EXECUTE [dbo].[UVED_ALL_DT_LOG_DELETE] " _
                                                      & " @BANK_ID         =  " & gBANK_ID.ToString _
                                                      & ",  @RESIDENT_ID     =  " & sRESIDENT_ID _
                                                      & ", @DATE_MAKE_BEG   =  " & sDATE_MAKE_C _
                                                      & ", @DATE_MAKE_END   =  " & sDATE_MAKE_PO _
                                                      & ", @TYPE            =  " & sTypeDoing _
                                                      & ", @UID_NAME        =  " & sUSER _
                                                      & ", @RC              = 0" _
                                                      , gConString)
                    MyDS.Clear()
                    MyDA.SelectCommand.CommandTimeout = gCommandTimeout
                    MyDA.Fill(MyDS)

                    Dim xRC As Integer = System.Convert.ToInt32(MyDS.Tables(0).Rows(0).Item("RC"))

                    If xRC <> 0 Then
                        If xRC = 10 Then
                            MsgError("Ошибка при удалении информации.", Me.Text)
                        End If
                    Else
                        FillGrid(False)
                        MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                    End If

                Catch ex As Exception
                    MsgError("Ошибка при удалении информации из Журнала формирования уведомлений о ДТ, поступивших из ФТС России." _
                           & Chr(13) + Chr(10) + ex.ToString, Me.Text)
                Finally
                    gConString.Close()
                End Try
            End If

        End If

    End Sub

    ''' <summary>
    ''' Records the filter as it stands now; call it after each reload so later deletes are checked
    ''' against the filter that produced the grid.
    ''' </summary>
    Private Sub LastVariantFiltr()
        If cmbResidents.SelectedIndex > 0 Then
            memRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
        Else
            memRESIDENT_ID = ""
        End If

        memDATE_MAKE_C = tbDATE_MAKE_C.Text.Trim
        memDATE_MAKE_PO = tbDATE_MAKE_PO.Text.Trim
        ' The raw combo text is stored, so typing a different user name counts as a change even if
        ' no item is selected.
        memUSER = cmbUSER.Text.Trim

        memTypeDoing = cmbTypeDoing.Text.Trim

    End Sub

    ''' <summary>
    ''' Returns False and warns at the first difference between the controls and the snapshot,
    ''' moving focus to the changed control. The resident is checked first and exits at once; the
    ''' date, user and type checks form one ElseIf chain, so only the first change among them is
    ''' reported.
    ''' </summary>
    Private Function CompareWithLastVariantFiltr() As Boolean
        Dim xx As Boolean = True

        If cmbResidents.SelectedIndex > 0 Then
            If memRESIDENT_ID <> DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim Then
                Beep()
                MsgBox("Условия отбора информации были изменены." + Chr(13) + Chr(10) _
                     + "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
                cmbResidents.Focus()
                CompareWithLastVariantFiltr = False
                Exit Function
            End If
        Else
            If memRESIDENT_ID <> "" Then
                Beep()
                MsgBox("Условия отбора информации были изменены." + Chr(13) + Chr(10) _
                     + "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
                cmbResidents.Focus()
                CompareWithLastVariantFiltr = False
                Exit Function
            End If
        End If

        If memDATE_MAKE_C <> tbDATE_MAKE_C.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." + Chr(13) + Chr(10) _
                 + "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_MAKE_C.Focus()
            xx = False
        ElseIf memDATE_MAKE_PO <> tbDATE_MAKE_PO.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." + Chr(13) + Chr(10) _
                 + "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_MAKE_PO.Focus()
            xx = False
        ElseIf memUSER <> cmbUSER.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." + Chr(13) + Chr(10) _
                 + "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            cmbUSER.Focus()
            xx = False
        ElseIf memTypeDoing <> cmbTypeDoing.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." + Chr(13) + Chr(10) _
                 + "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            cmbTypeDoing.Focus()
            xx = False
        End If

        CompareWithLastVariantFiltr = xx
    End Function

    ''' <summary>
    ''' The snapshot is updated after FillGrid even when the query failed, because FillGrid handles
    ''' its own errors and returns normally.
    ''' </summary>
    Private Sub BtnFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFilter.Click
        If Check() Then
            FillGrid(True)
            LastVariantFiltr()
        End If
    End Sub

    ''' <summary>
    ''' Rejects a start date later than the end date, compared through FormatDateForEqual; if either
    ''' date is blank the range is accepted.
    ''' </summary>
    Private Function Check() As Boolean

        If tbDATE_MAKE_C.Text.Trim.Length > 0 And tbDATE_MAKE_PO.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbDATE_MAKE_C.Text) > FormatDateForEqual(tbDATE_MAKE_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_MAKE_C.Focus()
                Check = False
                Exit Function
            End If
        End If

        Check = True

    End Function

    ''' <summary>
    ''' Enter moves focus in a cycle: resident, start date, end date, user, type, and back to
    ''' resident.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            tbDATE_MAKE_C.Focus()
        End If
    End Sub

    Private Sub cmbTypeDoing_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTypeDoing.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter presses that reach the form handler are marked handled; moving focus is left to the
    ''' KeyDown handlers.
    ''' </summary>
    Private Sub FrmUVED_VAL_LOG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub tbDATE_make_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_MAKE_C.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            tbDATE_MAKE_PO.Focus()
        End If
    End Sub

    ''' <summary>
    ''' On leaving the field the typed text is reformatted as a date; TextChanged below filters
    ''' input while typing.
    ''' </summary>
    Private Sub tbDATE_make_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_C.LostFocus
        Call FormatInputDate(tbDATE_MAKE_C, True)
    End Sub

    Private Sub tbDATE_make_C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_C.TextChanged
        Call FiltrInputDate(tbDATE_MAKE_C)
    End Sub

    Private Sub tbDATE_make_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_MAKE_PO.KeyDown
        If e.KeyCode = 13 Then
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
        If e.KeyCode = 13 Then
            e.Handled = True
            cmbTypeDoing.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Selects the item that exactly matches the typed text; with no match SelectedIndex becomes
    ''' -1, so FillGrid and DefParam drop the user filter.
    ''' </summary>
    Private Sub cmbUSER_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUSER.LostFocus
        If cmbUSER.Text.Trim.Length > 0 Then
            cmbUSER.SelectedIndex = cmbUSER.FindStringExact(cmbUSER.Text.Trim)
        End If
    End Sub

    ''' <summary>
    ''' Warns and sends focus back when the typed user is not in the list.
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
    ''' Resets every filter to "all", reloads with the empty-result message on, then takes a new
    ''' snapshot so deletes are allowed under the cleared filter.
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

    Private Sub btnMonth_DATE_MAKE_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE_C.Click
        Dim fm As FrmMonth = New FrmMonth(tbDATE_MAKE_C.Text.Trim, False)
        fm.ShowDialog()
        ' An empty date from the picker leaves the field unchanged, so closing the picker without
        ' a choice keeps the old value.
        tbDATE_MAKE_C.Text = IIf(fm.sDate.Trim.Length > 0, fm.sDate.Trim, tbDATE_MAKE_C.Text)
    End Sub

    Private Sub btnMonth_DATE_MAKE_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE_PO.Click
        Dim fm As FrmMonth = New FrmMonth(tbDATE_MAKE_PO.Text.Trim, False)
        fm.ShowDialog()
        ' Same rule for the end date: only a non-empty picked date replaces the field text.
        tbDATE_MAKE_PO.Text = IIf(fm.sDate.Trim.Length > 0, fm.sDate.Trim, tbDATE_MAKE_PO.Text)
    End Sub

    ''' <summary>
    ''' Keeps the position and NAMER labels in step with the current row; the null guard covers the
    ''' moments when the grid has no current row, such as during a reload.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        If GridDoc.CurrentRow IsNot Nothing Then
            LbCount.Text = IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & Items_Count.ToString
            LbNAMER.Text = IIf(Items_Count = 0, "", CStr(GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString))
        End If
    End Sub

End Class

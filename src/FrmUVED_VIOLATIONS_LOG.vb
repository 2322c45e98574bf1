' Implements a form that lists entries from a log of generated violation notices, filters them by
' resident, date range, user and action type, and deletes them. Load fills the filter lists, takes
' a snapshot of the filter and calls FillGrid, which runs a stored procedure and refreshes the
' grid, counters and delete buttons. Both delete buttons first call CompareWithLastVariantFiltr,
' so a delete runs only when the filter on screen still matches the one that produced the grid.
' Single-row delete takes its arguments from the current grid row, while delete-all turns the
' filter into SQL text through DefParam. A successful delete (RC = 0) reloads the grid.
Imports System.Data.SqlClient


Public Class FrmUVED_VIOLATIONS_LOG

    ''' <summary>
    ''' Number of rows from the last successful FillGrid. GridDoc_CurrentCellChanged reads it to
    ''' build the "current / total" counter.
    ''' </summary>
    Private Items_Count As Integer = 0
    ''' <summary>
    ''' The s* fields hold SQL literal text built by DefParam, with "NULL" for an empty filter. They
    ''' are spliced directly into the delete-all command, and they are current only right after
    ''' DefParam runs.
    ''' </summary>
    Private sRESIDENT_ID As String = ""
    Private sDATE_MAKE_C  As String = ""
    Private sDATE_MAKE_PO As String = ""
    Private sUSER As String = ""
    Private sTypeDoing As String = ""
    ' RESIDENT_ID, DATE_MAKE_C, User, TypeDoing
    Private memRESIDENT_ID As String = ""
    Private memDATE_MAKE_C As String = ""
    Private memDATE_MAKE_PO As String = ""
    Private memUSER As String = ""
    Private memTypeDoing As String = ""

    ''' <summary>
    ''' Row i of table 0 matches cmbResidents item i + 1, because item 0 is the "all" placeholder.
    ''' That is why every lookup subtracts one from SelectedIndex.
    ''' </summary>
    Private DS_Residents As New System.Data.DataSet


#Region " Form Load"

    ''' <summary>
    ''' Setup order matters: the resident list must load before the snapshot and the first query,
    ''' because both read DS_Residents through the combo index.
    ''' </summary>
    Private Sub FrmUVED_VIOLATIONS_LOG_Load(ByVal sender As Object, _
                                            ByVal e As System.EventArgs) Handles MyBase.Load
        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        ' A nonzero result clears the resident list and skips the rest of setup, so the user list,
        ' the type list and the grid are never loaded.
        If Read_Residents(cmbResidents, DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
        Else
            cmbResidents.SelectedIndex = 0

            cmbUSER.Items.Clear()
            cmbUSER.Items.Add("< все >")

            If USERSReadForUVED_VIOLATIONS_LOG(cmbUSER) = 0 Then
                cmbUSER.SelectedIndex = 0
            Else
                cmbUSER.Items.Clear()
            End If

            cmbTypeDoing.Items.Clear()
            ' Index 0 is the blank "no type" choice. Indices 1 and 2 map to type codes 1 and 2 in
            ' FillGrid and DefParam.
            cmbTypeDoing.Items.Add("")
            cmbTypeDoing.Items.Add("ПЕЧАТЬ НА ПРИНТЕР")
            cmbTypeDoing.Items.Add("ЗАПИСЬ В ФАЙЛ")
            cmbTypeDoing.SelectedIndex = 0


            ' Takes a snapshot before the first load, so the delete guard has a baseline even if
            ' the query fails.
            LastVariantFiltr()

            FillGrid(False)
            SetLabelsBold(Me)
        End If

    End Sub

#End Region


#Region " Fill Table"

    ''' <summary>
    ''' Loads the log for the current filter and updates the counters and button states.
    ''' pFlagShowMsg controls only the "nothing found" notice for an empty result, so the silent
    ''' call on form load shows no dialog.
    ''' </summary>
    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)
        Me.LbCount.Text = ""
        Me.LbNAMER.Text = ""
        Items_Count = 0
        Cursor.Current = Cursors.WaitCursor
        Dim v_RESIDENT_ID As Integer = 0
        Dim v_TYPE_DOING As Int16 = 0

        ' With the placeholder at index 0, the resident stays 0 and @RESIDENT_ID is sent as
        ' DBNull, meaning no resident filter.
        If cmbResidents.SelectedIndex > 0 Then
            v_RESIDENT_ID = CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID"))
        End If

        Select Case cmbTypeDoing.SelectedIndex
            Case 1
                v_TYPE_DOING = 1
            Case 2
                v_TYPE_DOING = 2
            Case Else
                v_TYPE_DOING = 0
        End Select

        Try
            Dim Command As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.UVED_VIOLATIONS_LOG_SELECT ", CommandType.StoredProcedure)
            With Command.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                .AddWithValue("@RESIDENT_ID", IIf(v_RESIDENT_ID > 0, v_RESIDENT_ID, Convert.DBNull.Value))
                .AddWithValue("@DATE_MAKE_BEG", _
                                If(tbDATE_MAKE_C.Text.Trim.Length > 0, _
                                    BCCAS.Convert.Date.FromString(tbDATE_MAKE_C.Text.Trim, "dd.MM.yyyy"), _
                                    Convert.DBNull.Value))
                ' The end date is sent as the day after the typed one. DefParam applies the same
                ' shift, so delete-all uses exactly the bounds the grid was loaded with.
                .AddWithValue("@DATE_MAKE_END", _
                                If(tbDATE_MAKE_PO.Text.Trim.Length > 0, _
                                    BCCAS.Convert.Date.FromString(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1), "dd.MM.yyyy"), _
                                    Convert.DBNull.Value))
                .AddWithValue("@TYPE", IIf(v_TYPE_DOING > 0, v_TYPE_DOING, Convert.DBNull.Value))
                ' A user name is sent only when a real list item is selected. The "< все >"
                ' placeholder at index 0 and a blank text both become DBNull.
                .AddWithValue("@UID_NAME", IIf(((cmbUSER.SelectedIndex > 0) And (cmbUSER.Text.Trim.Length > 0)), cmbUSER.Text.Trim, Convert.DBNull.Value))
            End With

            ' Any status other than None counts as failure. In that case the grid, the snapshot
            ' and the buttons keep their earlier state.
            Dim qi As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Command)
            If qi.Status <> BCCAS.Security.ExecuteCommandStatus.None Then
                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", qi.Error, Me.Text)
            Else
                GridDoc.UpdateDataSource(qi.DT)
                ' The snapshot is refreshed only after a successful load. After a failed reload,
                ' deletes are still checked against the filter that produced the rows on screen.
                LastVariantFiltr()
                Items_Count = GridDoc.RowCount
                ' Shows the current position over the total: the first of 12 rows gives "1 / 12",
                ' and an empty result gives "0 / 0".
                Me.LbCount.Text = IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & Items_Count.ToString
                Me.LbNAMER.Text = ""
                If Items_Count > 0 Then
                    LbNAMER.Text = IIf(Items_Count = 0, "", IIf(Items_Count = 0, "", GridDoc.CurrentRow.Cells.Item("NAMER").FormattedValue.ToString))
                End If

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
                ' Audit users never get delete access: this check runs last and overrides the
                ' enabling above.
                If BCCAS.Current.User.IsAUDIT Then
                    BtnDel.Enabled = False
                    BtnDelAll.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UVED_NO_VIOLATIONS_LOG." & vbCrLf & ex.ToString, Me.Text)
        Finally
            gConString.Close()
            Cursor.Current = Cursors.Default
        End Try
    End Sub

#End Region


#Region " Define Global Param"

    ''' <summary>
    ''' Builds the same filter as FillGrid, but as SQL literal text for the delete-all command.
    ''' Numbers are written bare, dates go through FormatDateForSQL, the user name is quoted, and
    ''' each empty filter becomes the word NULL.
    ''' </summary>
    Public Sub DefParam()
        'RESIDENT_ID, DATE_MAKE_C, User, TypeDoing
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
            ' Applies the same one-day shift as FillGrid, so the deleted range matches the
            ' displayed one.
            sDATE_MAKE_PO = FormatDateForSQL(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1))
        Else
            sDATE_MAKE_PO = "NULL"
        End If
        If ((cmbUSER.SelectedIndex > 0) And (cmbUSER.Text.Trim.Length > 0)) Then
            ' Embedded quotes are doubled inside the literal: the name ab'c becomes 'ab''c'.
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

#End Region

#Region " Delete Line"

    ''' <summary>
    ''' Deletes only the current grid row. The procedure identifies it by resident, year, month,
    ''' notice ID, user, action type and a one-day window around the row's DATE_MAKE.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDel.Click
        Dim ds As New DataSet
        Dim rc As Integer
        Dim sCaption As String = "Удаление информации из Журнала формирования уведомлений о нарушениях"
        Dim v_TypeDoing As String = ""
        ' The delete is blocked when the filter was edited after the last load, because the grid
        ' would no longer reflect the filter.
        If CompareWithLastVariantFiltr() Then
            If MsgBox("Вы действительно хотите удалить текущую строку из Журнала формирования уведомлений о нарушениях ?", MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, sCaption) = MsgBoxResult.Ok Then
                Try
                    ' Maps the row's display text back to a type code. Any text other than the
                    ' file-write label is treated as code 1.
                    If GridDoc.CurrentRow.Cells.Item("TYPE_DOING").FormattedValue.ToString.ToUpper = "ЗАПИСЬ В ФАЙЛ" Then
                        v_TypeDoing = "2"
                    Else
                        v_TypeDoing = "1"
                    End If
                    Dim v_DATE_MAKE_BEG As String = ""
                    Dim v_DATE_MAKE_END As String = ""
                    ' The window runs from the row's own day to the following day, matching the
                    ' one-day shift used for the filter.
                    v_DATE_MAKE_BEG = FormatDateForSQL(GridDoc.CurrentRow.Cells.Item("DATE_MAKE").FormattedValue.ToString)
                    v_DATE_MAKE_END = FormatDateForSQL(DDdotMMdotYYYY_Plus_N_Day(GridDoc.CurrentRow.Cells.Item("DATE_MAKE").FormattedValue.ToString, 1))

                    ' Arguments are spliced in as literals. @RC = 0 is only an input value, and
                    ' the result code comes back as the RC column of the first returned row.
                    Dim da As New SqlDataAdapter("EXECUTE UVED_VIOLATIONS_LOG_DELETE " & _
                                                    " @BANK_ID          =  " & gBANK_ID.ToString & "," & _
                                                    " @RESIDENT_ID      =  " & GridDoc.CurrentRow.Cells.Item("RESIDENT_ID").FormattedValue.ToString & ", " & _
                                                    " @YEAR             =  '" & GridDoc.CurrentRow.Cells.Item("YEAR").FormattedValue.ToString.Replace("'", "''") & "'," & _
                                                    " @MONTH            =  '" & GridDoc.CurrentRow.Cells.Item("MONTH").FormattedValue.ToString.Replace("'", "''") & "'," & _
                                                    " @UVED_ID          =  " & GridDoc.CurrentRow.Cells.Item("UVED_ID").FormattedValue.ToString & ", " & _
                                                    " @DATE_MAKE_BEG    =  " & v_DATE_MAKE_BEG & "," & _
                                                    " @DATE_MAKE_END    =  " & v_DATE_MAKE_END & "," & _
                                                    " @TYPE             =  " & v_TypeDoing & "," & _
                                                    " @UID_NAME         =  '" & GridDoc.CurrentRow.Cells.Item("UID_NAME").FormattedValue.ToString.Replace("'", "''") & "'," & _
                                                    " @RC               = 0", gConString)
                    ds.Clear()
                    da.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
                    da.Fill(ds)
                    ' RC 0 reloads the grid and confirms, and RC 10 shows an error. Any other
                    ' value shows nothing and leaves the grid as it was.
                    rc = Convert.ToInt32(ds.Tables(0).Rows(0).Item("RC"))
                    If rc = 0 Then
                        FillGrid(False)
                        MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, sCaption)
                    ElseIf rc = 10 Then
                        MsgError("Ошибка при удалении информации.", sCaption)
                    End If
                Catch ex As Exception
                    MsgError("Ошибка при удалении информации из Журнала формирования уведомлений о нарушениях." + vbCrLf + ex.ToString, sCaption)
                    ' The Finally block still runs after this Return, so gConString is closed on
                    ' the error path as well.
                    Return
                Finally
                    gConString.Close()
                End Try
            End If
        End If
    End Sub

#End Region

#Region " Delete All Data"

    Private Sub BtnDelAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDelAll.Click
        Dim ds As New DataSet
        Dim rc As Integer
        Dim sCaption As String = "Удаление информации из Журнала формирования уведомлений о нарушениях."
        If CompareWithLastVariantFiltr() Then
            If MsgBox("Вы действительно хотите удалить все строки ?", MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, sCaption) = MsgBoxResult.Ok Then
                Try
                    ' Must run immediately before the command is built, because it is the only
                    ' place the s* fields are refreshed from the controls.
                    DefParam()
                    Dim da As New SqlDataAdapter("EXECUTE UVED_VIOLATIONS_LOG_DELETE " & _
                                                    " @BANK_ID         =  " & gBANK_ID.ToString & "," & _
                                                    " @RESIDENT_ID     =  " & sRESIDENT_ID & "," & _
                                                    " @UVED_ID         =  NULL," & _
                                                    " @DATE_MAKE_BEG   =  " & sDATE_MAKE_C & "," & _
                                                    " @DATE_MAKE_END   =  " & sDATE_MAKE_PO & "," & _
                                                    " @TYPE            =  " & sTypeDoing & "," & _
                                                    " @UID_NAME        =  " & sUSER & "," & _
                                                    " @RC              = 0", gConString)
                    ds.Clear()
                    da.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
                    da.Fill(ds)
                    ' Uses the same RC handling as the single-row delete: 0 reloads and confirms,
                    ' 10 reports an error, and other values are ignored.
                    rc = Convert.ToInt32(ds.Tables(0).Rows(0).Item("RC"))
                    If rc = 0 Then
                        FillGrid(False)
                        MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, sCaption)
                    ElseIf rc = 10 Then
                        MsgError("Ошибка при удалении информации.", sCaption)
                    End If
                Catch ex As Exception
                    MsgError("Ошибка при удалении информации из Журнала формирования уведомлений о нарушениях." + vbCrLf + ex.ToString, sCaption)
                    Return
                Finally
                    gConString.Close()
                End Try
            End If
        End If
    End Sub

#End Region

#Region " Work with last variant filtr"

    ''' <summary>
    ''' Stores the trimmed control text as it is now. Dates are kept as typed, not normalized, so
    ''' the comparison later is a plain text match.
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
    ''' Returns True only when every filter control still matches the snapshot. It checks resident,
    ''' start date, end date, user and type in that order, and stops at the first mismatch with a
    ''' warning and focus on that control.
    ''' </summary>
    Private Function CompareWithLastVariantFiltr() As Boolean
        CompareWithLastVariantFiltr = True
        If cmbResidents.SelectedIndex > 0 Then
            If memRESIDENT_ID <> DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim Then
                Beep()
                MsgBox("Условия отбора информации были изменены." + Chr(13) + Chr(10) + _
                       "Необходимо принять или очистить новые условия отбора информации.", _
                        MsgBoxStyle.Exclamation, Me.Text)
                cmbResidents.Focus()
                CompareWithLastVariantFiltr = False
                Exit Function
            End If
        Else
            ' Covers the case where "all" is now selected but the grid was loaded for one
            ' resident.
            If memRESIDENT_ID <> "" Then
                Beep()
                MsgBox("Условия отбора информации были изменены." + Chr(13) + Chr(10) + _
                       "Необходимо принять или очистить новые условия отбора информации.", _
                        MsgBoxStyle.Exclamation, Me.Text)
                cmbResidents.Focus()
                CompareWithLastVariantFiltr = False
                Exit Function
            End If
        End If

        If memDATE_MAKE_C <> tbDATE_MAKE_C.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." + Chr(13) + Chr(10) + _
                   "Необходимо принять или очистить новые условия отбора информации.", _
                    MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_MAKE_C.Focus()
            CompareWithLastVariantFiltr = False
        ElseIf memDATE_MAKE_PO <> tbDATE_MAKE_PO.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." + Chr(13) + Chr(10) + _
                   "Необходимо принять или очистить новые условия отбора информации.", _
                    MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_MAKE_PO.Focus()
            CompareWithLastVariantFiltr = False
        ElseIf memUSER <> cmbUSER.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." + Chr(13) + Chr(10) + _
                   "Необходимо принять или очистить новые условия отбора информации.", _
                    MsgBoxStyle.Exclamation, Me.Text)
            cmbUSER.Focus()
            CompareWithLastVariantFiltr = False
        ElseIf memTypeDoing <> cmbTypeDoing.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." + Chr(13) + Chr(10) + _
                   "Необходимо принять или очистить новые условия отбора информации.", _
                    MsgBoxStyle.Exclamation, Me.Text)
            cmbTypeDoing.Focus()
            CompareWithLastVariantFiltr = False
        End If


    End Function

#End Region


    ''' <summary>
    ''' Validates the date range and then reloads. Passing True makes an empty result show a notice.
    ''' </summary>
    Private Sub BtnFilter_Click(ByVal sender As Object, _
                                ByVal e As System.EventArgs) Handles BtnFilter.Click
        If Check() Then
            FillGrid(True)
        End If
    End Sub


#Region " Check Param "

    Private Function Check() As Boolean
        ' The range is checked only when both dates are filled. An open-ended range on either side
        ' passes, and only a start after the end is rejected.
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

#End Region


#Region " Key Down Work "

    ''' <summary>
    ''' The Enter handlers form a cycle: residents, start date, end date, user, type, and back to
    ''' residents.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, _
                                       ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_MAKE_C.Focus()
        End If
    End Sub

    Private Sub cmbTypeDoing_KeyDown(ByVal sender As Object, _
                           ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTypeDoing.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmUVED_VIOLATIONS_LOG_KeyPress(ByVal sender As Object, _
                                                ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks Enter as handled at the form level, after the per-control KeyDown handlers have
        ' moved the focus.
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
    ''' Formatting happens on LostFocus and character filtering on TextChanged, both handled by
    ''' shared date helpers.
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
    ''' Selects the list item that exactly matches the typed text. When nothing matches,
    ''' FindStringExact returns -1 and the selection is cleared.
    ''' </summary>
    Private Sub cmbUSER_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUSER.LostFocus
        If cmbUSER.Text.Trim.Length > 0 Then
            cmbUSER.SelectedIndex = cmbUSER.FindStringExact(cmbUSER.Text.Trim)
        End If
    End Sub

    ''' <summary>
    ''' Warns and returns focus when the typed user name does not exactly match any list item.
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

#End Region

#Region " BtnClearAll "

    ''' <summary>
    ''' Resets every filter to its default, meaning "all" or blank, and reloads. The reload also
    ''' refreshes the snapshot, so deletes are allowed again afterwards.
    ''' </summary>
    Private Sub BtnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClearAll.Click
        If cmbResidents.Items.Count > 0 Then cmbResidents.SelectedIndex = 0
        tbDATE_MAKE_C.Text = ""
        tbDATE_MAKE_PO.Text = ""
        If cmbUSER.Items.Count > 0 Then cmbUSER.SelectedIndex = 0
        If cmbTypeDoing.Items.Count > 0 Then cmbTypeDoing.SelectedIndex = 0
        FillGrid(True)
    End Sub

#End Region

#Region " Click Month "

    ''' <summary>
    ''' Opens the month picker on the current text. An empty result from the dialog, for example
    ''' after cancelling, keeps the existing date.
    ''' </summary>
    Private Sub btnMonth_DATE_MAKE_C_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMonth_DATE_MAKE_C.Click
        Dim sDte As String = tbDATE_MAKE_C.Text.Trim
        Dim _FrmMonth As New FrmMonth(sDte, False)
        _FrmMonth.ShowDialog()
        tbDATE_MAKE_C.Text = IIf(_FrmMonth.sDate.Trim.Length > 0, _FrmMonth.sDate.Trim, tbDATE_MAKE_C.Text)
    End Sub

    Private Sub btnMonth_DATE_MAKE_PO_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMonth_DATE_MAKE_PO.Click
        Dim sDte As String = tbDATE_MAKE_PO.Text.Trim
        Dim _FrmMonth As New FrmMonth(sDte, False)
        _FrmMonth.ShowDialog()
        tbDATE_MAKE_PO.Text = IIf(_FrmMonth.sDate.Trim.Length > 0, _FrmMonth.sDate.Trim, tbDATE_MAKE_PO.Text)
    End Sub

#End Region

    ''' <summary>
    ''' Keeps the counter and the NAMER label in step with grid navigation. The update is skipped
    ''' when there is no current row, as with an empty grid.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(sender As Object, e As EventArgs) Handles GridDoc.CurrentCellChanged
        If GridDoc.CurrentRow Is Nothing Then
            Return
        Else
            Me.LbCount.Text = IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & Items_Count.ToString
            Me.LbNAMER.Text = IIf(Items_Count = 0, "", GridDoc.CurrentRow.Cells.Item("NAMER").FormattedValue.ToString)
        End If
    End Sub

End Class

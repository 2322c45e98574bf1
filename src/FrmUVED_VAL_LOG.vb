' Lets the user filter a log of foreign-currency receipt notifications, view the results in a grid
' and delete either the current row or every row that matches the filter. On load, the form fills
' the filter combos and runs an unfiltered query. The Filter button validates the date range and
' reloads the grid through the UVED_VAL_LOG_SELECT procedure. After each successful reload, the
' filter values are copied into the mem* fields. Both delete buttons compare the current filter
' controls with that snapshot first, so a delete only ever targets the filter whose results are on
' screen.
Imports System.Data.SqlClient
Imports System.Windows.Forms

Public Class FrmUVED_VAL_LOG
    ''' <summary>
    ''' Number of grid rows from the last successful reload; the row counter label and the NAMER
    ''' label read it.
    ''' </summary>
    Dim Items_Count As Integer = 0

    ''' <summary>
    ''' SQL literal texts built by DefParam, each holding a value or the word NULL, which
    ''' BtnDelAll_Click splices into its delete statement.
    ''' </summary>
    Dim sRESIDENT_ID As String = ""
    Dim sDATE_MAKE_C As String = ""
    Dim sDATE_MAKE_PO As String = ""
    Dim sUSER As String = ""
    Dim sTypeDoing As String = ""

    ''' <summary>
    ''' Snapshot of the filter controls, taken by LastVariantFiltr and checked by
    ''' CompareWithLastVariantFiltr before a delete.
    ''' </summary>
    Dim memRESIDENT_ID As String = ""
    Dim memDATE_MAKE_C As String = ""
    Dim memDATE_MAKE_PO As String = ""
    Dim memUSER As String = ""
    Dim memTypeDoing As String = ""

    ''' <summary>
    ''' Resident rows loaded alongside cmbResidents; row N of table 0 matches combo item N+1 because
    ''' item 0 is the "all" entry.
    ''' </summary>
    Private DS_Residents As New DataSet

    ''' <summary>
    ''' Fills the three filter combos, records the initial snapshot and runs the first query without
    ''' an empty-result message.
    ''' </summary>
    Private Sub FrmUVED_VAL_LOG_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        cmbResidents.Items.Clear()
        ' The "all" entry is added before Read_Residents fills the list, which is why every lookup
        ' into DS_Residents subtracts one from SelectedIndex.
        cmbResidents.Items.Add("< все >")

        DS_Residents.Clear()

        ' A nonzero result from Read_Residents empties the resident combo and leaves the handler,
        ' so the user combo, the type combo, the snapshot and the first grid load are all skipped.
        If Read_Residents(cmbResidents, DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
            Exit Sub
        Else
            cmbResidents.SelectedIndex = 0
        End If
        '--------------------------------
        cmbUSER.Items.Clear()
        cmbUSER.Items.Add("< все >")
        ' If loading the users fails, the user combo ends up empty and SelectedIndex stays -1;
        ' every later check uses "> 0", so it counts as no user filter.
        If USERSReadForUVED_VAL_LOG(cmbUSER) = 0 Then
            cmbUSER.SelectedIndex = 0
        Else
            cmbUSER.Items.Clear()
        End If

        cmbTypeDoing.Items.Clear()
        ' Item 0 is a blank entry meaning any action type; items 1 and 2 map to type codes 1 and 2
        ' in FillGrid and DefParam.
        cmbTypeDoing.Items.Add("")
        cmbTypeDoing.Items.Add("ПЕЧАТЬ НА ПРИНТЕР")
        cmbTypeDoing.Items.Add("ЗАПИСЬ В ФАЙЛ")
        cmbTypeDoing.SelectedIndex = 0
        '----------------

        LastVariantFiltr()
        FillGrid(False)

        SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' Runs the select procedure with the current filter, binds the result to GridDoc, refreshes
    ''' the snapshot and labels, and enables or disables the delete buttons; pFlagShowMsg controls
    ''' only the "nothing found" message.
    ''' </summary>
    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)
        LbCount.Text = ""
        LbNAMER.Text = ""
        Items_Count = 0

        Cursor.Current = Cursors.WaitCursor

        Dim RESIDENT_ID As Integer = 0
        ' Worked example: if the combo has item 3 selected, RESIDENT_ID is read from DS_Residents
        ' row 2; index 0 ("all") leaves it at 0, and 0 is sent as NULL below.
        If cmbResidents.SelectedIndex > 0 Then
            RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")
        End If

        Dim nType As Short = 0

        ' Maps the type combo position to the procedure's type code: index 1 gives 1, index 2
        ' gives 2, and the blank entry or no selection gives 0, which is sent as NULL.
        Select Case cmbTypeDoing.SelectedIndex
            Case 1
                nType = 1
            Case 2
                nType = 2
            Case Else
                nType = 0
        End Select

        Try
            Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.UVED_VAL_LOG_SELECT ", CommandType.StoredProcedure)

            With cmd.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)

                .AddWithValue("@RESIDENT_ID", IIf(RESIDENT_ID > 0, RESIDENT_ID, Convert.DBNull.Value))

                ' Empty date boxes become NULL, so each side of the range is optional; the "to"
                ' date passes through DDdotMMdotYYYY_Plus_N_Day with 1 before conversion, the same
                ' step that DefParam and the single-row delete apply.
                .AddWithValue("@DATE_MAKE_BEG", If(tbDATE_MAKE_C.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDATE_MAKE_C.Text.Trim, "dd.MM.yyyy"), Convert.DBNull.Value))
                .AddWithValue("@DATE_MAKE_END", If(tbDATE_MAKE_PO.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1), "dd.MM.yyyy"), Convert.DBNull.Value))
                .AddWithValue("@TYPE", IIf(nType > 0, nType, Convert.DBNull.Value))

                ' The user filter applies only when a real user is selected (index above 0, the
                ' "all" entry) and the text is not blank.
                .AddWithValue("@UID_NAME", IIf(cmbUSER.SelectedIndex > 0 And cmbUSER.Text.Trim.Length > 0, cmbUSER.Text.Trim(), Convert.DBNull.Value))
            End With

            Dim res = BCCAS.Security.Sql.ExecuteQuery(cmd)

            ' When Status is true, the error is shown and the method returns before the grid, the
            ' snapshot and the buttons are touched, so the earlier results and snapshot stay in
            ' place.
            If res.Status Then
                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", res.Error, Me.Text)
                Exit Sub
            Else
                GridDoc.UpdateDataSource(res.DT)
                ' The snapshot is taken only here, after new data is bound, so the mem* fields
                ' always describe the filter behind the rows on screen.
                LastVariantFiltr()
                Items_Count = GridDoc.RowCount
                ' Worked example: 5 rows with the first row current gives "1 / 5"; no rows gives
                ' "0 / 0".
                LbCount.Text = IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & Items_Count.ToString
                '-------------------
                LbNAMER.Text = ""
                If Items_Count > 0 Then
                    LbNAMER.Text = IIf(Items_Count = 0, "", IIf(Items_Count = 0, "", CStr(GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString)))
                End If
                '------------------------------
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

                ' Audit users can never delete; this overrides the row-count rule above.
                If BCCAS.Current.User.IsAUDIT Then
                    BtnDel.Enabled = False
                    BtnDelAll.Enabled = False
                End If

            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UVED_ALL_RUB_LOG." & vbCrLf & ex.ToString, Me.Text)
            Exit Sub
        Finally
            ' gConString is closed in every path, including the early return after a failed query.
            gConString.Close()
            Cursor.Current = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Builds SQL literal strings for the whole-filter delete from the same controls FillGrid
    ''' reads; empty or "all" choices become the text NULL, the user name is wrapped in single
    ''' quotes, and the "to" date gets the same Plus_N_Day step as the select.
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
        'sUSER
        If cmbUSER.SelectedIndex > 0 And cmbUSER.Text.Trim.Length > 0 Then
            sUSER = "'" & cmbUSER.Text.Trim() & "'"
        Else
            sUSER = "NULL"
        End If
        'sTypeDoing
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
    ''' Deletes the grid's current row by passing that row's resident, OPL, UVED, user and date
    ''' values plus its action type to UVED_VAL_LOG_DELETE.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDel.Click
        Dim dtEXEC As New DataSet
        Dim intERROR As Integer
        Dim sCaption As String = "Удаление информации из Журнала формирования уведомлений о поступлении иностранной валюты"
        ' This local sTypeDoing hides the field of the same name, so the value DefParam last built
        ' has no effect on this handler.
        Dim sTypeDoing As String = ""

        ' Refuses to delete if the filter controls have changed since the grid was loaded, because
        ' the row on screen would no longer match them.
        If CompareWithLastVariantFiltr() = False Then Exit Sub

        If MsgBox("Вы действительно хотите удалить текущую строку из Журнала формирования уведомлений о поступлении иностранной валюты ?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, sCaption) = MsgBoxResult.Ok Then
            Try

                ' The action type is recovered from the row's display text: "ЗАПИСЬ В ФАЙЛ" gives
                ' 2, and any other text gives 1.
                If GridDoc.CurrentRow.Cells("TYPE_DOING").FormattedValue.ToString.ToUpper = "ЗАПИСЬ В ФАЙЛ" Then
                    sTypeDoing = "2"
                Else
                    sTypeDoing = "1"
                End If

                Dim sDATE_MAKE_C__CURR As String = ""
                Dim sDATE_MAKE_PO__CURR As String = ""
                ' The row's DATE_MAKE is used as both bounds, with the end bound built by the same
                ' Plus_N_Day step as the select, so the range is built around that single date.
                sDATE_MAKE_C__CURR = FormatDateForSQL(GridDoc.CurrentRow.Cells("DATE_MAKE").FormattedValue.ToString)
                sDATE_MAKE_PO__CURR = FormatDateForSQL(DDdotMMdotYYYY_Plus_N_Day(GridDoc.CurrentRow.Cells("DATE_MAKE").FormattedValue.ToString, 1))

                Dim sms As New SqlDataAdapter("EXECUTE UVED_VAL_LOG_DELETE " & _
                                               " @BANK_ID         =  " & gBANK_ID.ToString & _
                                        ", @RESIDENT_ID     =  " & GridDoc.CurrentRow.Cells("RESIDENT_ID").FormattedValue.ToString & _
                                        ",  @OPL_ID          =  " & GridDoc.CurrentRow.Cells("OPL_ID").FormattedValue.ToString & _
                                        ",  @UVED_ID         =  " & GridDoc.CurrentRow.Cells("UVED_ID").FormattedValue.ToString & _
                                        ",  @DATE_MAKE_BEG   =  " & sDATE_MAKE_C__CURR & _
                                        ", @DATE_MAKE_END   =  " & sDATE_MAKE_PO__CURR & _
                                        ", @TYPE            =  " & sTypeDoing & _
                                        ", @UID_NAME        =  @UID_NAME" & _
                                        ", @RC              = 0", gConString)
                ' Only the user name is bound as a parameter; the other values are written into
                ' the statement text.
                sms.SelectCommand.Parameters.AddWithValue("@UID_NAME", GridDoc.CurrentRow.Cells("UID_NAME").FormattedValue.ToString)

                dtEXEC.Clear()
                sms.SelectCommand.CommandTimeout = gCommandTimeout
                sms.Fill(dtEXEC)

                ' The procedure's first result row carries RC: 0 reloads the grid and confirms the
                ' change, 10 shows an error, and any other value closes the dialog flow with no
                ' message; a missing result table raises an exception, which the Catch reports.
                intERROR = System.Convert.ToInt32((dtEXEC.Tables(0).Rows(0)("RC")))
                If intERROR = 0 Then
                    FillGrid(False)
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, sCaption)
                Else
                    If intERROR = 10 Then
                        MsgError("Ошибка при удалении информации.", sCaption)
                    End If
                End If
            Catch ex As Exception
                MsgError("Ошибка при удалении информации из Журнала формирования уведомлений о поступлении иностранной валюты." & vbCrLf & ex.ToString, sCaption)
                Exit Sub
            Finally
                gConString.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Deletes every log row matching the current filter; OPL_ID and UVED_ID are NULL, so only the
    ''' filter columns narrow the delete.
    ''' </summary>
    Private Sub BtnDelAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDelAll.Click
        Dim dtEXEC As New DataSet
        Dim intERROR As Integer
        Dim sCaption As String = "Удаление информации из Журнала формирования уведомлений о поступлении иностранной валюты"

        ' The same snapshot check as the single-row delete: the filter that gets deleted must be
        ' the one that produced the visible grid.
        If CompareWithLastVariantFiltr() = False Then Exit Sub

        If MsgBox("Вы действительно хотите удалить все строки ?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, sCaption) = MsgBoxResult.Ok Then
            Try
                ' DefParam must run first, because the statement below is assembled from the field
                ' values it sets.
                DefParam()
                Dim sms As New SqlDataAdapter("EXECUTE UVED_VAL_LOG_DELETE " & _
                                                   " @BANK_ID         =  " & gBANK_ID.ToString & _
                                            ", @RESIDENT_ID     =  " & sRESIDENT_ID & _
                                            ", @OPL_ID          =  NULL" & _
                                            ", @UVED_ID         =  NULL" & _
                                            ", @DATE_MAKE_BEG   =  " & sDATE_MAKE_C & _
                                            ", @DATE_MAKE_END   =  " & sDATE_MAKE_PO & _
                                            ", @TYPE            =  " & sTypeDoing & _
                                            ", @UID_NAME        =  @UID_NAME" & _
                                            ", @RC              = 0", gConString)
                ' The user is bound as a parameter under the same rule FillGrid uses, so sUSER
                ' from DefParam is not part of this statement.
                sms.SelectCommand.Parameters.AddWithValue("@UID_NAME", IIf(cmbUSER.SelectedIndex > 0 And cmbUSER.Text.Trim.Length > 0, cmbUSER.Text.Trim(), DBNull.Value))

                dtEXEC.Clear()
                sms.SelectCommand.CommandTimeout = gCommandTimeout
                sms.Fill(dtEXEC)

                intERROR = System.Convert.ToInt32((dtEXEC.Tables(0).Rows(0)("RC")))
                If intERROR = 0 Then
                    FillGrid(False)
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, sCaption)
                Else
                    If intERROR = 10 Then
                        MsgError("Ошибка при удалении информации.", sCaption)
                    End If
                End If
            Catch ex As Exception
                MsgError("Ошибка при удалении информации из Журнала формирования уведомлений о поступлении иностранной валюты." & vbCrLf & ex.ToString, sCaption)
                Exit Sub
            Finally
                gConString.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Records the current filter controls. The resident is stored as its ID text, or empty for
    ''' "all"; the user and type are stored as the combos' display text.
    ''' </summary>
    Private Sub LastVariantFiltr()

        If cmbResidents.SelectedIndex > 0 Then
            memRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim

        Else
            memRESIDENT_ID = ""

        End If
        memDATE_MAKE_C = tbDATE_MAKE_C.Text.Trim
        memDATE_MAKE_PO = tbDATE_MAKE_PO.Text.Trim
        memUSER = cmbUSER.Text.Trim()
        memTypeDoing = cmbTypeDoing.Text.Trim()
    End Sub

    ''' <summary>
    ''' Compares the controls with the snapshot in order (resident, from date, to date, user, type).
    ''' The first mismatch beeps, warns, moves focus to that control and returns False; True means
    ''' nothing changed.
    ''' </summary>
    Private Function CompareWithLastVariantFiltr() As Boolean
        CompareWithLastVariantFiltr = True

        If cmbResidents.SelectedIndex > 0 Then
            If memRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim Then
            Else
                Beep()
                MsgBox("Условия отбора информации были изменены." + vbNewLine + "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                cmbResidents.Focus()
                CompareWithLastVariantFiltr = False
                Exit Function
            End If
        Else
            ' With "all" selected, the snapshot must also hold an empty resident ID; any stored ID
            ' means the selection changed since the last load.
            If memRESIDENT_ID = "" Then
            Else
                Beep()
                MsgBox("Условия отбора информации были изменены." + vbNewLine + "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                cmbResidents.Focus()
                CompareWithLastVariantFiltr = False
                Exit Function
            End If
        End If

        If memDATE_MAKE_C = tbDATE_MAKE_C.Text.Trim Then
        Else
            Beep()
            MsgBox("Условия отбора информации были изменены." + vbNewLine + "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            tbDATE_MAKE_C.Focus()
            CompareWithLastVariantFiltr = False
            Exit Function
        End If
        If memDATE_MAKE_PO = tbDATE_MAKE_PO.Text.Trim Then
        Else
            Beep()
            MsgBox("Условия отбора информации были изменены." + vbNewLine + "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            tbDATE_MAKE_PO.Focus()
            CompareWithLastVariantFiltr = False
            Exit Function
        End If
        If memUSER = cmbUSER.Text.Trim() Then
        Else
            Beep()
            MsgBox("Условия отбора информации были изменены." + vbNewLine + "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            cmbUSER.Focus()
            CompareWithLastVariantFiltr = False
            Exit Function
        End If
        If memTypeDoing = cmbTypeDoing.Text.Trim() Then
        Else
            Beep()
            MsgBox("Условия отбора информации были изменены." + vbNewLine + "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            cmbTypeDoing.Focus()
            CompareWithLastVariantFiltr = False
        End If

    End Function

    ''' <summary>
    ''' Reloads only after the date range passes Check; the true flag makes an empty result show a
    ''' message.
    ''' </summary>
    Private Sub BtnFilter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFilter.Click
        If Check() Then
            FillGrid(True)
        End If

    End Sub
    ''' <summary>
    ''' Fails only when both dates are filled in and the FormatDateForEqual value of the "from" date
    ''' is greater than that of the "to" date; if either is blank, the range is accepted.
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
    ''' Enter moves focus in a loop: resident, from date, to date, user, type, then back to
    ''' resident.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_MAKE_C.Focus()
        End If
    End Sub

    Private Sub cmbTypeDoing_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbTypeDoing.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' An Enter keypress that reaches the form is marked handled, so it goes no further.
    ''' </summary>
    Private Sub FrmUVED_VAL_LOG_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = vbCr Then         'Enter
            e.Handled = True
        End If
    End Sub

    Private Sub tbDATE_make_C_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tbDATE_MAKE_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_MAKE_PO.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each date box filters its text as it changes and is reformatted when it loses focus.
    ''' </summary>
    Private Sub tbDATE_make_C_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbDATE_MAKE_C.LostFocus
        FormatInputDate(tbDATE_MAKE_C, True)
    End Sub

    Private Sub tbDATE_make_C_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbDATE_MAKE_C.TextChanged
        FiltrInputDate(tbDATE_MAKE_C)
    End Sub

    Private Sub tbDATE_make_PO_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tbDATE_MAKE_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbUSER.Focus()
        End If
    End Sub

    Private Sub tbDATE_make_PO_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbDATE_MAKE_PO.LostFocus
        FormatInputDate(tbDATE_MAKE_PO, True)
    End Sub

    Private Sub tbDATE_make_PO_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbDATE_MAKE_PO.TextChanged
        FiltrInputDate(tbDATE_MAKE_PO)
    End Sub

    Private Sub cmbUSER_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbUSER.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbTypeDoing.Focus()
        End If
    End Sub

    ''' <summary>
    ''' On leaving, typed text is matched exactly against the list and that item is selected; no
    ''' match sets SelectedIndex to -1.
    ''' </summary>
    Private Sub cmbUSER_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cmbUSER.LostFocus
        If cmbUSER.Text.Trim.Length > 0 Then
            cmbUSER.SelectedIndex = cmbUSER.FindStringExact(cmbUSER.Text.Trim)
        End If
    End Sub

    ''' <summary>
    ''' Text that is not in the user list produces a warning and sends focus back, but the text
    ''' itself is left as typed.
    ''' </summary>
    Private Sub cmbUSER_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles cmbUSER.Validated
        If cmbUSER.Text.Trim.Length > 0 Then
            If cmbUSER.FindStringExact(cmbUSER.Text.Trim) < 0 Then
                Beep()
                MsgBox("Данный пользователь отсутствует в списке.", MsgBoxStyle.Exclamation, Me.Text)
                cmbUSER.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets every filter to its "all" or blank choice and reloads at once; each combo is reset
    ''' only if it has items, since a failed load can leave it empty.
    ''' </summary>
    Private Sub BtnClearAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnClearAll.Click
        If cmbResidents.Items.Count > 0 Then
            cmbResidents.SelectedIndex = 0
        End If

        tbDATE_MAKE_C.Text = ""
        tbDATE_MAKE_PO.Text = ""
        If cmbUSER.Items.Count > 0 Then
            cmbUSER.SelectedIndex = 0
        End If
        If cmbTypeDoing.Items.Count > 0 Then
            cmbTypeDoing.SelectedIndex = 0
        End If

        ' FillGrid takes the snapshot when the reload succeeds, so deleting right after clearing
        ' is allowed.
        FillGrid(True)
    End Sub

    ''' <summary>
    ''' Opens the date picker with the current text; if the picker returns an empty date, the box
    ''' keeps its text.
    ''' </summary>
    Private Sub btnMonth_DATE_MAKE_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE_C.Click
        Dim month As New FrmMonth(tbDATE_MAKE_C.Text.Trim, False)
        month.ShowDialog()
        '------------------
        tbDATE_MAKE_C.Text = IIf(month.sDate.Trim.Length > 0, month.sDate.Trim, tbDATE_MAKE_C.Text)
    End Sub

    Private Sub btnMonth_DATE_MAKE_PO_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMonth_DATE_MAKE_PO.Click
        Dim month As New FrmMonth(tbDATE_MAKE_PO.Text.Trim, False)
        month.ShowDialog()
        '------------------
        tbDATE_MAKE_PO.Text = IIf(month.sDate.Trim.Length > 0, month.sDate.Trim, tbDATE_MAKE_PO.Text)
    End Sub

    ''' <summary>
    ''' Keeps the row counter and the NAMER label in step with the grid's current row; nothing
    ''' changes while no row is current.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GridDoc.CurrentCellChanged
        If GridDoc.CurrentRow Is Nothing Then
        Else
            LbCount.Text = IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & Items_Count.ToString()
            LbNAMER.Text = IIf(Items_Count = 0, "", CStr(GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString))
        End If
    End Sub


End Class

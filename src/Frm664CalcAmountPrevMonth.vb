' Shows the journal of recorded reporting-state snapshots for form 0409664, filtered by a date
' range, a user and a deleted-users flag. It lets the user tick periods and, for each ticked
' period, rebuilds the report data through the six Frm664 fill routines before a server-side
' comparison is run. It then reports how many earlier periods contain differences. Grid columns
' are found by name through the Shared style FTS_FIX and its column count, which FillGrid builds
' once per form load. Load must bind FGrid before the first FillGrid. Comparison results and the
' protocol are keyed by bank and the current user's UID, so ClearTableCompare runs first, then the
' per-period fills and CompareF664, then CountPrevMonth.
Imports BCCAS

Public Class Frm664CalcAmountPrevMonth
    ''' <summary>
    ''' Holds the user list loaded for cmbUsers. Combo item 0 is the "&lt; все &gt;" entry added
    ''' before loading, so combo index i maps to row i-1 of table 0.
    ''' </summary>
    Private DS_USERS As New DataSet
    ''' <summary>
    ''' Shared reference to the form's Grid, assigned on load. The delete routines and
    ''' DefButtonForUser read rows through it.
    ''' </summary>
    Public Shared FGrid As DataGrid

    ''' <summary>
    ''' Row count of the last successful FillGrid. It is the loop bound for every scan of the grid
    ''' and decides whether compare and delete can be enabled.
    ''' </summary>
    Public Shared GridCount As Integer = 0      ' Количество
    ''' <summary>
    ''' Table style that maps column names to grid positions for GetColNumberByName, paired with
    ''' FTS_FIXColumnsCount. Because both are Shared, their values outlive a closed form instance.
    ''' </summary>
    Public Shared FTS_FIX As New DataGridTableStyle
    Public Shared FTS_FIXColumnsCount As Integer = 0
    Private SaveStatusBarPanelText As String = ""       'Текст в левой панели статусной панели
    Public Shared Priz_Color As Boolean = True

    Private blnFlagDefComparePeriod As Boolean = False

#Region " Проектировщик форм Windows Form "

    Public Sub New()
        MyBase.New()

        'Этот вызов является обязательным при использовании конструктора форм Windows Forms.
        InitializeComponent()
    End Sub

#End Region


#Region "Функции обработки грида."

    ''' <summary>
    ''' Binds the grid, resets the style, restricts auditors, loads the user list and performs the
    ''' first query.
    ''' </summary>
    Private Sub Frm664CalcAmountPrevMonth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FGrid = Grid
        ' FTS_FIX is Shared, so a style left by an earlier instance would otherwise be reused.
        ' Clearing it makes FillGrid build a new one after its first query.
        FTS_FIX = Nothing 'Задать Грид настройки и выполнять уже после запроса из базы
        blnFlagDefComparePeriod = False
        ' Disabling here is not undone later for auditors, because DefButtonForUser also refuses
        ' to enable deletion when IsAUDIT is set.
        If Current.User.IsAUDIT Then
            btnDel.Enabled = False
            btnDelAll.Enabled = False
        End If
        blnFlagDefComparePeriod = True
        cmbUsers.Items.Clear()
        cmbUsers.Items.Add("< все >")
        ' Passing False loads users the same way chkDelUsers_CheckedChanged does when the box is
        ' unchecked, which matches the box's initial state.
        Dim sRC As Short = USERSReadForF664CalcAmountPrevMonth(cmbUsers, DS_USERS, False)
        ' Index 0 means "all users", so the first query is sent with @UID = NULL.
        cmbUsers.SelectedIndex = 0
        FillGrid()

        tbDateFix_C.Focus()
    End Sub

    'Установить параметры для датафильтра
    Private Sub DefParamFilter(ByRef DateFix_C As String, ByRef DateFix_PO As String, ByRef sUID As String)


        ' An empty box becomes the bare word NULL. Otherwise FormatDateForSQL's result is spliced
        ' directly into the EXECUTE text, so it has to form a complete SQL literal on its own.
        If (tbDateFix_C.Text.Trim.Length > 0) Then
            DateFix_C = FormatDateForSQL(tbDateFix_C.Text.Trim)
        Else
            DateFix_C = "NULL"
        End If

        If (tbDateFix_PO.Text.Trim.Length > 0) Then
            DateFix_PO = FormatDateForSQL(tbDateFix_PO.Text.Trim)
        Else
            DateFix_PO = "NULL"
        End If


        If cmbUsers.SelectedIndex > 0 Then
            ' The index is shifted by one for the "< все >" entry. For example, combo index 3
            ' reads DS_USERS row 2. The UID is inserted unquoted in the procedure call.
            sUID = Me.DS_USERS.Tables(0).Rows(cmbUsers.SelectedIndex - 1).Item("UID").ToString.Trim
        Else
            sUID = "NULL"
        End If

    End Sub

    ''' <summary>
    ''' Re-queries the journal with the current filter, rebinds the grid, ensures the table style
    ''' exists and recomputes the button states.
    ''' </summary>
    Private Sub FillGrid()
        Dim dsMain As DataSet = New DataSet
        Dim DSF As String = ""
        Dim DCF As String = ""
        Dim UID_USERS As String = ""

        Cursor.Current = Cursors.WaitCursor
        Try
            'Параметры выполнени
            'Установить параметры для датафильтра
            DefParamFilter(DCF, DSF, UID_USERS)

            ' DefParamFilter fills its arguments in order (start date, end date, user), so DCF
            ' receives the start date and DSF the end date despite their declaration order. A
            ' checked deleted-users box sends '*' instead of NULL.
            Dim daMain As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R1_FIX_SELECT_INF " & _
                                                        " @BANK_ID                = " & gBANK_ID.ToString & "," & _
                                                        " @DATE_FIX_BEG           = " & DCF & "," & _
                                                        " @DATE_FIX_END           = " & DSF & "," & _
                                                        " @UID                    = " & UID_USERS & "," & _
                                                        " @DEL_USERS              = " & IIf(chkDelUsers.Checked, "'*'", "NULL"), gConString)
            daMain.SelectCommand.CommandTimeout = gCommandTimeout
            daMain.Fill(dsMain, "F664_FIX")
            ' Clearing the styles and unbinding before rebinding makes the grid drop the previous
            ' DataSet and pick up the new table.
            Grid.TableStyles.Clear()
            Grid.DataSource = Nothing
            Grid.DataMember = Nothing
            Grid.DataSource = dsMain
            Grid.DataMember = "F664_FIX"

            ' The procedure result lands in the single table named F664_FIX, so table 0 is that
            ' table.
            GridCount = dsMain.Tables(0).Rows.Count()

            ' The style is built only when missing, which happens on the first fill after Load.
            ' Later refreshes reuse the same style and its column mapping.
            If FTS_FIX Is Nothing Then
                SetTSForGrids("Frm664CalcAmountPrevMonth ", "F664_FIX", FTS_FIX, FTS_FIXColumnsCount, _
                               gGridF664_FIX, gGridF664_FIX_Flag_User)
            End If
            ' Задание необходимых стилей для столбцов
            Grid.TableStyles.Clear()
            ' Re-added because the style list was cleared just above. Without it, the grid would
            ' fall back to default columns and the name lookups would not match.
            Grid.TableStyles.Add(FTS_FIX)


            If (GridCount > 0) Then
                ' Row 0 is selected only when rows exist; selecting in an empty grid would
                ' reference a missing row.
                Grid.Select(0)
            End If

            'Определение доступности кнопок
            DefButtons()

        Catch ex As Exception
            MsgError("Ошибка при выполнении хранимой процедуры F664_4_R1_FIX_SELECT_INF." & Chr(13) & Chr(10) & ex.ToString, Text)
        Finally
            ' The shared connection is closed whether or not the query failed, so later commands
            ' that call Open explicitly find it closed.
            gConString.Close()
            Cursor.Current = Cursors.Default
        End Try

    End Sub

#End Region

#Region "Обработка кнопок и меню"

    ''' <summary>
    ''' Deletes the journal entry identified by the current row's UID, YEAR and MONTH after
    ''' confirmation, then reloads the grid.
    ''' </summary>
    Private Sub DeleteItemFixMonth()

        Dim ds As DataSet = New DataSet
        Dim RC As Integer

        ' CurrentRowIndex is -1 when the grid has no rows, so nothing happens on an empty journal.
        If (FGrid.CurrentRowIndex >= 0) Then
            FGrid.Select(FGrid.CurrentRowIndex)

            If MsgBox("Вы действительно хотите удалить текущую запись?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Удаление записи") = MsgBoxResult.Ok Then
                Try
                    ' Key values are read by column name through FTS_FIX, so they follow the
                    ' style's column positions, not the DataSet's. UID goes in unquoted, while
                    ' YEAR and MONTH are quoted as strings.
                    Dim daMain As New SqlClient.SqlDataAdapter("EXECUTE F664_4_FIX_DELETE  @BANK_ID	    = " + gBANK_ID.ToString + "," + _
                            "  @UID          = " + FGrid(FGrid.CurrentRowIndex, GetColNumberByName(FTS_FIX, FTS_FIXColumnsCount, "UID")).ToString.Trim + "," + _
                            "  @YEAR         = '" + FGrid(FGrid.CurrentRowIndex, GetColNumberByName(FTS_FIX, FTS_FIXColumnsCount, "YEAR")).ToString.Trim + "'," + _
                            "  @MONTH        = '" + FGrid(FGrid.CurrentRowIndex, GetColNumberByName(FTS_FIX, FTS_FIXColumnsCount, "MONTH")).ToString.Trim + "'," + _
                            "  @RC           = 0", gConString)
                    daMain.SelectCommand.CommandTimeout = gCommandTimeout
                    daMain.Fill(ds)

                    ' The procedure answers with a one-row result holding RC. Only 10 is treated
                    ' as failure; any other value is taken as success and leads to a refresh.
                    RC = CType(ds.Tables(0).Rows(0).Item("RC"), Integer)
                    If RC = 10 Then
                        MsgError("Ошибка при удалении записи.", "Удаление записи")
                        Exit Sub
                    End If

                    ' The grid is reloaded before the message, so the removed row and the
                    ' recomputed button states are visible when the message appears.
                    FillGrid()
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, "Удаление записи")

                Catch ex As Exception
                    MsgError("Ошибка при удалении записи." & Chr(13) & ex.ToString, "Удаление записи")
                    Exit Sub
                Finally
                    gConString.Close()
                End Try
            End If


        End If

    End Sub

    ''' <summary>
    ''' Deletes every journal entry for the current user within the date filter after confirmation.
    ''' The current-row check only requires the grid to be non-empty.
    ''' </summary>
    Private Sub DeleteAllItemFixMonth()

        Dim ds As DataSet = New DataSet()
        Dim RC As Integer

        Dim DCF As String = ""
        Dim DSF As String = ""
        Dim UID_USERS As String


        If (FGrid.CurrentRowIndex >= 0) Then
            FGrid.Select(FGrid.CurrentRowIndex)

            If MsgBox("Вы действительно хотите удалить все записи?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Удаление всех записей") = MsgBoxResult.Ok Then
                Try

                    'Установить параметры для датафильтра
                    DefParamFilter(DCF, DSF, UID_USERS)

                    ' @UID is always the logged-in user's UID, not the user chosen in cmbUsers,
                    ' and the dates come from the same filter boxes FillGrid uses.
                    Dim daMain As New SqlClient.SqlDataAdapter("EXECUTE F664_4_FIX_DELETE_ALL  @BANK_ID	    = " + gBANK_ID.ToString + "," + _
                            "  @UID          = " + Current.User.UID.ToString + "," + _
                            "  @DATE_FIX_BEG = " + DCF + "," + _
                            "  @DATE_FIX_END = " + DSF + "," + _
                            "  @RC           = 0", gConString)
                    daMain.SelectCommand.CommandTimeout = gCommandTimeout
                    daMain.Fill(ds)

                    ' Same RC convention as single deletion: 10 is failure, anything else is
                    ' success.
                    RC = CType(ds.Tables(0).Rows(0).Item("RC"), Integer)
                    If RC = 10 Then
                        MsgError("Ошибка при удалении записей.", "Удаление всех записей")
                        Exit Sub
                    End If

                    FillGrid()
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, "Удаление всех записей")

                Catch ex As Exception
                    MsgError("Ошибка при удалении записей." & Chr(13) & ex.ToString, "Удаление всех записей")
                    Exit Sub
                Finally
                    gConString.Close()
                End Try
            End If
        End If

    End Sub

    ' Определение доступности кнопок
    Private Sub DefButtons()
        'Определение доступности кнопоки
        If GridCount > 0 Then
            ' With rows present, the decision depends on the current row's owner. An empty grid
            ' disables compare and both delete buttons, while the protocol button keeps its state.
            DefButtonForUser()
        Else
            BtnCompare.Enabled = False
            btnDel.Enabled = False
            btnDelAll.Enabled = False
        End If

    End Sub

#End Region

#Region " Grid-View Events "

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        ' The tick column is taken by fixed position 2, while CheckExist and CompareReports locate
        ' it by the name MARK. The style therefore has to keep MARK as the third column for both
        ' to agree.
        Dim iColumn As Integer = 2
        Dim bMark_CheckBox As Boolean

        Dim pt As Point = Grid.PointToClient(Control.MousePosition)
        Dim hti As DataGrid.HitTestInfo = Grid.HitTest(pt)
        Dim Row As Integer = Grid.CurrentRowIndex  'хранит номер выбраной строк
        ' hti.Row is -1 for clicks on headers or empty space, so only clicks on a data cell in the
        ' tick column toggle anything.
        If hti.Row >= 0 And hti.Column = iColumn Then
            bMark_CheckBox = Not (CBool(Grid(hti.Row, iColumn)))
            ' Unticking is always accepted without further checks.
            If bMark_CheckBox = False Then
                Grid(hti.Row, iColumn) = bMark_CheckBox
                Exit Sub
            End If
            ' Ticking is refused when another ticked row has the same MONTH and YEAR. For example,
            ' if row 0 with MONTH 3 is ticked and row 4 has the same MONTH and YEAR, ticking row 4
            ' shows the message. The clicked row is still unticked at this point, so it never
            ' matches itself.
            If Not CheckExist(Grid(hti.Row, GetColNumberByName(FTS_FIX, FTS_FIXColumnsCount, "MONTH")), Grid(hti.Row, GetColNumberByName(FTS_FIX, FTS_FIXColumnsCount, "YEAR"))) Then
                Grid(hti.Row, iColumn) = bMark_CheckBox
            Else
                MsgBox("Данный отчетный период уже выбран для сравнения.", MsgBoxStyle.Information, Text)
            End If

        End If
    End Sub

    'Проверка существования строки в гриде
    Private Function CheckExist(ByVal iMonth As Integer, _
                                ByVal iYear As Integer) As Boolean

        ' Scans rows 0 to GridCount-1 and stops at the first ticked row whose MONTH and YEAR both
        ' equal the arguments. It returns False when no such row exists or the grid is empty.
        Dim ii As Integer
        CheckExist = False

        For ii = 0 To GridCount - 1
            If Grid(ii, GetColNumberByName(FTS_FIX, FTS_FIXColumnsCount, "MARK")) = True And _
               CInt(Grid(ii, GetColNumberByName(FTS_FIX, FTS_FIXColumnsCount, "MONTH"))) = iMonth And _
               CInt(Grid(ii, GetColNumberByName(FTS_FIX, FTS_FIXColumnsCount, "YEAR"))) = iYear Then
                CheckExist = True
                Exit Function
            End If

        Next ii

    End Function

    ''' <summary>
    ''' Both grids' Paint events re-select the current row of Grid, so the highlight survives
    ''' redraws.
    ''' </summary>
    Private Sub GridVIOLATIONS_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Grid.Paint, GridFIX.Paint
        If (Grid.CurrentRowIndex >= 0) Then
            Grid.Select(Grid.CurrentRowIndex)
        End If
    End Sub

    Private Function CheckFilter() As Boolean
        CheckFilter = False

        ' The range is validated only when both ends are filled; a one-sided range is sent as is
        ' with NULL for the other end.
        If (tbDateFix_C.Text.Trim.Length > 0) And (tbDateFix_PO.Text.Trim.Length > 0) Then
            ' Relies on FormatDateForEqual producing values whose ordinary comparison follows date
            ' order.
            If (FormatDateForEqual(tbDateFix_C.Text) > FormatDateForEqual(tbDateFix_PO.Text)) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDateFix_C.Focus()
                Exit Function
            End If
        End If
        CheckFilter = True

    End Function

    ''' <summary>
    ''' Only resets the filter controls; the grid keeps its rows until Refresh is pressed.
    ''' Unchecking chkDelUsers also reloads the combo through its CheckedChanged handler.
    ''' </summary>
    Private Sub btnClearFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearFilter.Click
        tbDateFix_C.Text = ""
        tbDateFix_PO.Text = ""
        chkDelUsers.Checked = False
        cmbUsers.SelectedIndex = 0

    End Sub

    Private Sub btnRefreshFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshFilter.Click
        If (CheckFilter()) Then
            FillGrid()
        End If

    End Sub

    ''' <summary>
    ''' Delete availability depends on the owner of the current row, so it is recalculated on every
    ''' cell move.
    ''' </summary>
    Private Sub GridF_FIX_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.CurrentCellChanged, GridFIX.CurrentCellChanged
        If (Grid.CurrentRowIndex >= 0) Then
            Grid.Select(Grid.CurrentRowIndex)
            DefButtonForUser()
        End If

    End Sub

    Private Sub DefButtonForUser()

        If GridCount > 0 Then
            BtnCompare.Enabled = True
        Else
            BtnCompare.Enabled = False
        End If

        ' Deletion is allowed only for a non-auditor whose UID text equals the trimmed UID of the
        ' current row. The caller must ensure CurrentRowIndex points at an existing row.
        ' Delete-all is gated by this row's owner even though it deletes by the current user's
        ' UID.
        If Not Current.User.IsAUDIT AndAlso Current.User.UID.ToString = FGrid(FGrid.CurrentRowIndex, GetColNumberByName(FTS_FIX, FTS_FIXColumnsCount, "UID")).ToString.Trim Then
            btnDel.Enabled = True
            btnDelAll.Enabled = True
        Else
            btnDel.Enabled = False
            btnDelAll.Enabled = False
        End If
    End Sub


    'Проверка наличия выбранных строк грида перед сравнением
    Private Function CheckBeforeCompare() As Boolean
        Dim Counter As Integer = 0
        Dim ii As Integer
        CheckBeforeCompare = False
        ' Counts ticked rows. At least one is required, otherwise the user is told to tick periods
        ' and focus returns to the grid.
        For ii = 0 To GridCount - 1
            If Grid(ii, GetColNumberByName(FTS_FIX, FTS_FIXColumnsCount, "MARK")) = True Then
                Counter = Counter + 1
            End If
        Next ii

        If Counter = 0 Then
            Beep()
            MsgBox("Выберите в журнале фиксации состояния отчёности периоды для выявления изменений.", MsgBoxStyle.Exclamation, Me.Text)
            Grid.Focus()
            Exit Function
        End If
        CheckBeforeCompare = True
    End Function


    Private Sub BtnCompare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCompare.Click
        Dim AmountMonthPrevious As Integer
        Dim AmountMonths As String = ""
        ' The label is cleared and repainted immediately, so an old count does not stay visible
        ' during the lengthy comparison.
        lbAmountMonth.Text = ""
        lbAmountMonth.Refresh()

        If CheckBeforeCompare() Then

            'Если проверка прошла успешно сделать сравнение 

            'Выполнение сравнения
            AmountMonthPrevious = CompareReports()

            'Вывод информации

            lbAmountMonth.Text = ""
            ' The result codes mean the following. -20 means no periods with differences. -10
            ' means clearing old results failed. -1 means counting failed. -5 means a fill or
            ' comparison step failed. In all three failure cases the called routine has already
            ' shown its own error, so nothing more is shown. Positive values are the period count.
            Select Case AmountMonthPrevious
                Case -20
                    Dim sMess As String = "Различий не найдено." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                    MsgBox(sMess, MsgBoxStyle.Information, Me.Text)

                Case -10

                Case -1, -5
                    'Do nothing

                Case Else

                    ' AmountMonths stays empty unless the result is positive, so a non-positive
                    ' value would produce a message with a blank count.
                    If AmountMonthPrevious > 0 Then
                        AmountMonths = AmountMonthPrevious.ToString()
                    End If
                    lbAmountMonth.Text = AmountMonths
                    Dim sMess As String = "Рекомендованное количество отчётных периодов для повторного формирования отчётности определено и равно " + AmountMonths + "." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                          "Для просмотра подробностей сравнения нажмите кнопку ПРОТОКОЛ."
                    MsgBox(sMess, MsgBoxStyle.Information, Me.Text)

            End Select

        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Выполнить процессы сравнения
    ''' </summary>
    ''' <returns>Количество предыдущих отчётных периодов, начиная с ближайшего, в которых были выявлены изменения</returns>
    ''' <remarks></remarks>
    Private Function CompareReports() As Integer
        ' Returns the CountPrevMonth value on success, or one of the negative codes handled in
        ' BtnCompare_Click.
        Dim FillResult As Boolean = True
        Dim my_UID_FIX As String = ""
        Dim my_FIO As String
        Dim my_DATE_FIX As String = ""
        Dim myYear As String = ""
        Dim myMonth As String = ""


        ' Возвращаемое значение
        CompareReports = 0

        'Удаляем результаты предыдщуего сравнения
        FillResult = ClearTableCompare()
        If Not FillResult Then
            CompareReports = -10
            Exit Function
        Else

            'Сравнение по зафиксированному отчетному периоду
            Dim ii As Integer
            For ii = 0 To GridCount - 1
                'Если запись с таким отчётным периодом выбрана для сравнения, то сравнить
                If Grid(ii, GetColNumberByName(FTS_FIX, FTS_FIXColumnsCount, "MARK")) = True Then
                    'Если в гриде есть хотя бы одна отмеченная запись, то делаем действия ниже
                    CompareReports = -5
                    my_UID_FIX = Grid(ii, GetColNumberByName(FTS_FIX, FTS_FIXColumnsCount, "UID")).ToString.Trim
                    my_FIO = Grid(ii, GetColNumberByName(FTS_FIX, FTS_FIXColumnsCount, "FIO")).ToString.Trim
                    ' The fixation date is first formatted as dd.MM.yyyy and then converted for
                    ' SQL, so the comparison receives the same literal form as the filter dates.
                    my_DATE_FIX = FormatDateForSQL(Format(Grid(ii, GetColNumberByName(FTS_FIX, FTS_FIXColumnsCount, "DATE_FIX")), "dd.MM.yyyy"))
                    myYear = Grid(ii, GetColNumberByName(FTS_FIX, FTS_FIXColumnsCount, "YEAR")).ToString.Trim
                    myMonth = Grid(ii, GetColNumberByName(FTS_FIX, FTS_FIXColumnsCount, "MONTH")).ToString.Trim

                    ' Lets the form repaint between steps so the status-bar text appears. Queued
                    ' UI events such as clicks can also run at these points.
                    Application.DoEvents()
                    If FillResult Then
                        ' The six Frm664 fill routines run in order for the ticked period, each
                        ' only if the previous one succeeded. A failure is detected at the next
                        ' step, which exits with -5.
                        FillResult = Frm664.FillF664_4_R1(CType(gBANK_ID.ToString(), String), myYear, myMonth, "", "", Nothing)
                    Else
                        Exit Function
                    End If

                    Application.DoEvents()
                    If FillResult Then
                        FillResult = Frm664.FillF664_4_R2(CType(gBANK_ID.ToString(), String), myYear, myMonth, "", "", Nothing)
                    Else
                        Exit Function
                    End If

                    Application.DoEvents()
                    If FillResult Then
                        FillResult = Frm664.FillF664_4_R3(CType(gBANK_ID.ToString(), String), myYear, myMonth, "", "", Nothing)
                    Else
                        Exit Function
                    End If

                    Application.DoEvents()
                    If FillResult Then
                        FillResult = Frm664.FillF664_4_R4(CType(gBANK_ID.ToString(), String), myYear, myMonth, "", "", Nothing)
                    Else
                        Exit Function
                    End If

                    Application.DoEvents()
                    If FillResult Then
                        FillResult = Frm664.FillF664_4_R5(CType(gBANK_ID.ToString(), String), myYear, myMonth, "", "", Nothing)
                    Else
                        Exit Function
                    End If

                    Application.DoEvents()
                    If FillResult Then
                        FillResult = Frm664.FillF664_4_R6(CType(gBANK_ID.ToString(), String), myYear, myMonth, "", "", Nothing)
                    Else
                        Exit Function
                    End If

                    Application.DoEvents()
                    If FillResult Then
                        ' The period is compared only after all six fills succeeded. A failure
                        ' here is caught at the next ticked row or right after the loop.
                        FillResult = CompareF664(my_UID_FIX, my_DATE_FIX, myYear, myMonth)
                    Else
                        Exit Function
                    End If

                End If
            Next ii

            If Not FillResult Then
                Exit Function
            End If

            CompareReports = CountPrevMonth()

        End If

    End Function

    ''' <summary>
    ''' Выполняет подсчёт количества ПЕРЕД формирующихся отчётных периодов за которые произошли изменения
    ''' </summary>
    ''' <returns>-1 - подсчет не произведен; >0 - подсчет сделан;
    ''' -20 если нет ошибок, но расхождения отсутствуют</returns>
    ''' <remarks></remarks>
    Public Function CountPrevMonth() As Integer
        Dim MyDataSet As New DataSet

        ' Возвращаемое значение
        CountPrevMonth = -1

        Try
            Dim Command As SqlClient.SqlDataAdapter

            Command = New SqlClient.SqlDataAdapter("EXECUTE F664_4_DEF_PREV_MONTHES " + _
                                            " @BANK_ID      = " + gBANK_ID.ToString + _
                                            ", @UID          = " + Current.User.UID.ToString() _
                                            , gConString)

            Command.SelectCommand.CommandTimeout = gCommandTimeout
            Command.Fill(MyDataSet)

            ' Each returned row counts as one earlier period with differences. For example, three
            ' rows return 3, and zero rows return -20.
            If MyDataSet.Tables(0).Rows.Count() <= 0 Then
                CountPrevMonth = -20

            Else
                CountPrevMonth = MyDataSet.Tables(0).Rows.Count()
            End If


        Catch ex As Exception
            MsgError("Ошибка при выполнении процедуры F664_4_DEF_PREV_MONTHES." + Chr(13) + ex.Message.ToString(), "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function


    ''' <summary>
    ''' Очистка таблицы сравнения отчетов перед новым сравнением
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ClearTableCompare() As Boolean

        Dim cmdDelete As New SqlClient.SqlCommand()
        Dim RC As Integer

        ClearTableCompare = True

        Try
            ' Unlike a data adapter, SqlCommand does not open the connection itself, so it is
            ' opened explicitly below and closed in Finally.
            cmdDelete.Connection = gConString
            cmdDelete.CommandText = " EXECUTE F664_4_COMPARE_RESULTS_DELETE " + _
                      "  @BANK_ID      = " + gBANK_ID.ToString + _
                      ", @UID          = " + Current.User.UID.ToString + _
                      ",  @RC           = 0"

            cmdDelete.CommandTimeout = gCommandTimeout 'Значение таймаута соединения в секундах

            cmdDelete.Connection.Open()
            ' ExecuteScalar's result is converted to Integer. A null result would become 0 and
            ' count as success. Only RC 10 is treated as failure; other non-zero codes pass.
            RC = -999
            RC = cmdDelete.ExecuteScalar()

            If (RC <> 0) Then
                If RC = 10 Then
                    MsgError("Ошибка при удалении информации из таблицы F664_3_COMPARE_RESULTS.", Text)
                    ClearTableCompare = False
                    Exit Function
                End If
            End If

        Catch ex As Exception
            StatusBarPanel1.Text = ""
            MsgError("Ошибка при удалении информации из таблицы F664_3_COMPARE_RESULTS." + Chr(13) + Chr(10) + ex.ToString(), Text)
            ClearTableCompare = False
        Finally
            cmdDelete.Connection.Close()
        End Try

        ' Cleared on every path, because the Catch branch has already cleared it and the success
        ' path never sets it.
        StatusBarPanel1.Text = ""

    End Function

    ''' <summary>
    ''' Сравнение данных за определенный месяц с аналогичными данными за предыдущий месяц
    ''' </summary>
    ''' <param name="UID_FIX">Номер пользователя, выполнившего фиксацию сведений</param>
    ''' <param name="DATE_FIX">Дата фиксации сведений</param>
    ''' <param name="myYear">Год</param>
    ''' <param name="myMonth">Месяц</param>
    ''' <returns>True - если успешно или False - если ошибка</returns>
    ''' <remarks></remarks>
    Private Function CompareF664(ByVal UID_FIX As String, ByVal DATE_FIX As String, ByVal myYear As String, ByVal myMonth As String) As Boolean
        Dim cmdCompare As New SqlClient.SqlCommand()
        Dim RC As Integer

        CompareF664 = True

        ' The period appears in the status bar before the long server call. FormatMonthForText
        ' turns the month string into text for this message.
        StatusBarPanel1.Text = "... Ждите. Выполняется сравнение формы 0409664 за " + FormatMonthForText(myMonth) + " " + myYear + " года ..."

        Try
            cmdCompare.Connection = gConString
            ' Results are stored under the current user's UID, while UID_FIX and DATE_FIX identify
            ' the recorded snapshot being compared against.
            cmdCompare.CommandText = " EXECUTE F664_4_COMPARE_RESULTS_FILL " + _
                                          "  @BANK_ID      = " + gBANK_ID.ToString + _
                                          ", @UID          = " + Current.User.UID.ToString + _
                                          ",  @UID_FIX      = " + UID_FIX + _
                                          ", @DATE_FIX     = " + DATE_FIX + _
                                          ",  @YEAR         = '" + myYear.Trim + "'" + _
                                          ", @MONTH        = '" + myMonth.Trim + "'" + _
                                          ", @RC      = 0"

            cmdCompare.CommandTimeout = gCommandTimeout 'Значение таймаута соединения в секундах

            cmdCompare.Connection.Open()
            RC = -999
            RC = cmdCompare.ExecuteScalar()

            ' Codes 10 and 20 are failures and return False. Any other non-zero code is accepted
            ' as success.
            If (RC <> 0) Then
                If RC = 10 Then
                    MsgError("Ошибка при удалении информации из таблицы F664_3_COMPARE_RESULTS.", Text)
                    CompareF664 = False
                    Exit Function
                ElseIf RC = 20 Then
                    MsgError("Ошибка при записи информации в таблицу F664_3_COMPARE_RESULTS.", Text)
                    CompareF664 = False
                    Exit Function
                End If
            End If

        Catch ex As Exception
            StatusBarPanel1.Text = ""
            MsgError("Ошибка при выполнении сравнения формы 0409664 за " + FormatMonthForText(myMonth) + " " + myYear + " года." & Chr(13) & Chr(10) + ex.ToString(), Text)
            CompareF664 = False
        Finally
            cmdCompare.Connection.Close()
        End Try

        StatusBarPanel1.Text = ""

    End Function

    ' Удаление записей таблиц
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        DeleteItemFixMonth()
    End Sub

    ' Удаление всего содержимого таблиц
    Private Sub btnDelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelAll.Click
        DeleteAllItemFixMonth()
    End Sub

    Private Sub btnProtocol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProtocol.Click
        ' Shows the report only when stored comparison results exist for this bank and user. If
        ' the existence check throws, its error is shown first and then the "no information"
        ' message.
        If CheckExistProtocol() Then
            PrintProtocol()
        Else
            Dim sMess As String = "Информация в протоколе отсутствует."
            MsgBox(sMess, MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

    Private Sub PrintProtocol()
        Dim frmCreate As New FrmReportViewer()
        frmCreate.Text = "Протокол сравнения выбранных отчётных периодов с зафиксированными в Журнале регистрации состояний отчётности по форме 0409664"
        ' The viewer is shown before its print routine is called.
        Call frmCreate.Show()
        Call frmCreate.Print_PROTOCOL_COMPARE_F664()

    End Sub

    Private Function CheckExistProtocol() As Boolean
        Dim cmdSelect As New SqlClient.SqlCommand()

        CheckExistProtocol = True

        Try
            cmdSelect.Connection = gConString
            cmdSelect.CommandText = " EXECUTE F664_4_COMPARE_RESULTS_EXIST " + _
                      "  @BANK_ID = " + gBANK_ID.ToString + _
                      ", @UID     = " + Current.User.UID.ToString + _
                      ",  @RC      = 0"

            cmdSelect.CommandTimeout = gCommandTimeout 'Значение таймаута соединения в секундах

            cmdSelect.Connection.Open()
            ' A scalar of 0 or less means no stored results. CInt requires the procedure to return
            ' a convertible value.
            If CInt(cmdSelect.ExecuteScalar()) <= 0 Then
                CheckExistProtocol = False
            End If

        Catch ex As Exception
            StatusBarPanel1.Text = ""
            MsgError("Ошибка при выполнении процедуры F664_4_COMPARE_RESULTS_EXIST." & Chr(13) & Chr(10) & ex.ToString(), Text)
            CheckExistProtocol = False
        Finally
            cmdSelect.Connection.Close()
        End Try

        StatusBarPanel1.Text = ""


    End Function

    ' Очистка журнала Регистрации состояний
    Private Sub MnuDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuDel.Click
        ' The menu commands reuse the button handlers through PerformClick, so the logic exists in
        ' one place.
        btnDel.PerformClick()
    End Sub

    Private Sub MnuDelAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuDelAll.Click
        btnDelAll.PerformClick()
    End Sub

    Private Sub MnuProtocol_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuProtocol.Click
        btnProtocol.PerformClick()
    End Sub


    Private Sub MnuCompare_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuCompare.Click
        BtnCompare.PerformClick()

    End Sub

    Private Sub CntMnuGrid_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CntMnuGrid.Popup
        ' The context menu mirrors the buttons' enabled states, so it offers only the actions the
        ' buttons currently allow.
        MnuCompare.Enabled = BtnCompare.Enabled
        MnuProtocol.Enabled = btnProtocol.Enabled
        MnuDel.Enabled = btnDel.Enabled
        MnuDelAll.Enabled = btnDelAll.Enabled
    End Sub

    Private Sub MnuTunGrid_User_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuTunGrid_User.Click
        ' Switching to user settings rebuilds FTS_FIX from the saved user layout.
        If MnuTunGrid_User.Checked = False Then
            MnuTunGrid_User.Checked = True
            MnuTunGrid_Default.Checked = False
            gGridF664_FIX_Flag_User = True


            SetTSForGrids("Frm664CalcAmountPrevMonth ", "F664_FIX", FTS_FIX, FTS_FIXColumnsCount, _
                           gGridF664_FIX, gGridF664_FIX_Flag_User)
        End If
    End Sub

    Private Sub MnuTunGrid_Mod_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuTunGrid_Mod.Click
        ' The current column widths are saved first, so the tuning dialog works from what is on
        ' screen.
        If (gGridF664_FIX_Flag_User = True) Then
            ' Сохранение настроек
            SaveUsersWidthColForGrid(FTS_FIX, FTS_FIXColumnsCount, gGridF664_FIX)
        End If

        Dim frmCreate As New FrmTSGridsTuning()
        frmCreate.Tag = "Frm664CalcAmountPrevMonth"
        frmCreate.ShowDialog()

        ' The dialog may change the global flag, so both check marks are resynchronised from it
        ' afterwards.
        MnuTunGrid_User.Checked = gGridF664_FIX_Flag_User
        MnuTunGrid_Default.Checked = Not gGridF664_FIX_Flag_User

    End Sub

    Private Sub MnuTunGrid_Default_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuTunGrid_Default.Click
        ' User widths are saved before switching, so they are not lost when the default layout
        ' replaces them.
        If (gGridF664_FIX_Flag_User = True) Then
            ' Сохранение настроек
            SaveUsersWidthColForGrid(FTS_FIX, FTS_FIXColumnsCount, gGridF664_FIX)
        End If

        MnuTunGrid_Default.Checked = True
        MnuTunGrid_User.Checked = False
        gGridF664_FIX_Flag_User = False


        ' Rebuilds FTS_FIX with the default layout, which refreshes the column positions used by
        ' name lookups.
        SetTSForGrids("Frm664CalcAmountPrevMonth ", "F664_FIX", FTS_FIX, FTS_FIXColumnsCount, _
                       gGridF664_FIX, gGridF664_FIX_Flag_User)


    End Sub


    Private Sub MnuTunGrid_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuTunGrid.Popup
        ' The check marks are re-read from the global flag each time the menu opens, because other
        ' forms or dialogs may change it.
        If (gGridF664_FIX_Flag_User = True) Then
            MnuTunGrid_User.Checked = True
            MnuTunGrid_Default.Checked = False
        Else
            MnuTunGrid_User.Checked = False
            MnuTunGrid_Default.Checked = True
        End If

    End Sub
#End Region

#Region "Обработка кнопок на форме"

    Private Sub tbDateFix_C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDateFix_C.TextChanged
        ' Input is filtered on every change, and the text is normalised to a full date when focus
        ' leaves the box.
        FiltrInputDate(tbDateFix_C)
    End Sub
    Private Sub tbDateFix_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDateFix_C.KeyDown
        ' Enter moves to the next control instead of being treated as a key press in the box.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbDateFix_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDateFix_C.LostFocus
        FormatInputDate(tbDateFix_C, True)
    End Sub

    Private Sub tbDateFix_PO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDateFix_PO.TextChanged
        FiltrInputDate(tbDateFix_PO)
    End Sub
    Private Sub tbDateFix_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDateFix_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbDateFix_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDateFix_PO.LostFocus
        FormatInputDate(tbDateFix_PO, True)
    End Sub


    Private Sub cmbUser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbUsers.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter in the user list jumps back to the start date box.
            tbDateFix_C.Focus()
        End If
    End Sub


    Private Sub Frm664CalcAmountPrevMonth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        'Убрать сигнал, который раздается при нажатии на клавишу Enter
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If

    End Sub


    Private Sub Frm664CalcAmountPrevMonth_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Saves the grid layout settings when the form closes.
        SaveTuningForOneGridBeforeExit("Frm664CalcAmountPrevMonth", FTS_FIX, FTS_FIXColumnsCount, gGridF664_FIX_Flag_User)

    End Sub
    Private Sub btnMonth_DateFix_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DateFix_C.Click
        Dim sDate As String = tbDateFix_C.Text.Trim()
        Dim frm As New FrmMonth(sDate, False)

        frm.ShowDialog()
        ' FrmMonth returns an empty sDate when nothing was chosen, and then the box keeps its
        ' text. Setting Text also runs the TextChanged filter.
        tbDateFix_C.Text = IIf(frm.sDate.Trim().Length > 0, frm.sDate.Trim(), tbDateFix_C.Text)

    End Sub

    Private Sub btnMonth_DateFix_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DateFix_PO.Click
        Dim sDate As String = tbDateFix_PO.Text.Trim()
        Dim frm As New FrmMonth(sDate, False)

        frm.ShowDialog()
        ' Same rule for the end date: an empty choice leaves the box unchanged.
        tbDateFix_PO.Text = IIf(frm.sDate.Trim().Length > 0, frm.sDate.Trim(), tbDateFix_PO.Text)

    End Sub

    Private Sub chkDelUsers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDelUsers.CheckedChanged
        ' Reloads users with or without deleted accounts and resets to "< все >", so a stale index
        ' cannot map to the wrong DS_USERS row. The grid itself is not refreshed here.
        cmbUsers.Items.Clear()
        cmbUsers.Items.Add("< все >")
        Dim sRC As Short = USERSReadForF664CalcAmountPrevMonth(cmbUsers, DS_USERS, chkDelUsers.Checked)
        cmbUsers.SelectedIndex = 0

    End Sub

#End Region

End Class

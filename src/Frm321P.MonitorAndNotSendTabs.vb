' Loads, filters and acts on the monitor grid of operations proposed by the system, and holds the
' layout menu handlers for the pending and sent tabs. FillGridMonitor calls
' ZAPROS_KFM_MONITOR_SELECT with bounds from DefParamFilter, applies intFiltrMonitor as a
' RowFilter, installs the table style before binding, and enables the action buttons by row count.
' Users mark PR_TO_PERENOS per row or with select-all. The transfer, delete and delete-all
' handlers each call a procedure, read its RC and reload through FillGridMonitor. The layout flags
' decide whether SetTSForGrids builds the user or the default layout, and closing the form saves
' all three grids' layouts.
Partial Public Class Frm321P
    Inherits System.Windows.Forms.Form

#Region "Процедуры раздела [МОНИТОР]"
    Private Sub FillGridMonitor()
        Dim ds As New DataSet
        Dim dv As New DataView
        Dim ResidentId As String = ""
        Dim DataBeg As String = ""
        Dim DataEnd As String = ""

        ' The Finally block restores the default cursor, so an error during the load does not
        ' leave the wait cursor on.
        Cursor.Current = Cursors.WaitCursor

        Try
            DefParamFilter(ResidentId, DataBeg, DataEnd)
            memResident_id = ResidentId
            memDATA_BEG = DataBeg
            memDATA_END = DataEnd

            Dim sSQL As String
            sSQL = "EXECUTE ZAPROS_KFM_MONITOR_SELECT " & _
                    " @BANK_ID                = " & gBANK_ID.ToString & _
                    ",  @NSET                   = @NSET" & _
                    ",  @RESIDENT_ID            =  " & ResidentId & _
                    ",  @DATA_BEG               =  " & DataBeg & _
                    ",  @DATA_END               =  " & DataEnd
            Dim da = New SqlClient.SqlDataAdapter(sSQL, gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            ' If(gUserNSet, "") replaces Nothing with an empty string, because a parameter whose
            ' value is Nothing is not sent to the server at all.
            da.SelectCommand.Parameters.AddWithValue("@NSET", If(gUserNSet, ""))

            ds.Clear()
            ' The table is named "MONITOR" because that is the mapping name SetTSForGrids receives
            ' for this grid. The DataGrid applies a table style only when its mapping name matches
            ' the bound table's name.
            da.Fill(ds, "MONITOR")

            'очищаем стиль таблицы и данные в гриде
            FGridMonitor.TableStyles.Clear()
            FGridMonitor.DataSource = Nothing
            FGridMonitor.DataMember = Nothing

            ' The filter is set on the table's DefaultView, so the grid, CountMonitor and every
            ' loop bounded by CountMonitor see only the rows that pass it.
            dv = ds.Tables(0).DefaultView
            ' Codes other than 0 and 1 match no case, which leaves the fresh view unfiltered, the
            ' same as code 0.
            Select Case intFiltrMonitor
                Case 0
                    dv.RowFilter = ""
                Case 1
                    dv.RowFilter = "TERROR IS NOT NULL OR SUME >= 600000"
            End Select
            ' Mono's DataGrid rebuilds a style added after the DataSource from the data's columns: the style comes first.
            'устанавливаем стиль таблицы
            If FTS_MONITOR Is Nothing Then
                ' The style is built once, on the first load. Later loads reuse FTS_MONITOR unless
                ' a layout menu item rebuilds it through SetTSForGrids.
                SetTSForGrids("Frm321P_MONITOR", "MONITOR", FTS_MONITOR, FTS_MONITORColumnsCount, gGridFrm321P_MONITOR, gGridFrm321P_MONITOR_Flag_User)
            End If

            ' Cleared again before Add, because the collection refuses a second style with the
            ' same mapping name.
            FGridMonitor.TableStyles.Clear()
            FGridMonitor.TableStyles.Add(FTS_MONITOR)

            FGridMonitor.DataSource = dv

            ' Counts the filtered view. For example, 120 rows returned with 15 passing filter 1
            ' give CountMonitor = 15.
            CountMonitor = dv.Count

            ' All six action buttons follow the row count together, so none of them can act on an
            ' empty grid.
            If (CountMonitor > 0) Then
                btnSelectAllMonitor.Enabled = True
                btnUnSelectAllMonitor.Enabled = True
                btnDelMonitor.Enabled = True
                btnDelAllMonitor.Enabled = True
                btnToExcelMonitor.Enabled = True
                btnPerenosMonitor.Enabled = True
            Else
                btnSelectAllMonitor.Enabled = False
                btnUnSelectAllMonitor.Enabled = False
                btnDelMonitor.Enabled = False
                btnDelAllMonitor.Enabled = False
                btnToExcelMonitor.Enabled = False
                btnPerenosMonitor.Enabled = False
            End If

            ' The label reads current row over total, for example "3 / 15" when the third row is
            ' current, or "0 / 0" when no row passed the filter.
            LbCountMonitor.Text = IIf(CountMonitor = 0, "0", (GridMonitor.CurrentCell.RowNumber + 1).ToString).ToString & " / " & CountMonitor.ToString

            LbNamerMonitor.Text = ""
            ' NAMER of the current row is shown only when there are rows. Otherwise the label
            ' stays empty.
            If (CountMonitor > 0) Then LbNamerMonitor.Text = IIf(CountMonitor = 0, "", FGridMonitor(FGridMonitor.CurrentRowIndex, GetColNumberByName(FTS_MONITOR, FTS_MONITORColumnsCount, "NAMER")).ToString.Trim)

            If (CountMonitor > 0) Then GridMonitor.Select(0)
        Catch ex As Exception
            MsgError("Ошибка при выполнении хранимой процедуры ZAPROS_KFM_MONITOR_SELECT." & vbNewLine & ex.ToString, Text)
        Finally
            ' The shared connection is closed whether or not the load succeeded.
            gConString.Close()
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub GridMonitor_Click(sender As Object, e As EventArgs) Handles GridMonitor.Click
        Dim iRowNum As Integer
        Dim hti As DataGrid.HitTestInfo
        Dim p As Point

        ' Click carries no coordinates, so the mouse position is converted to grid client
        ' coordinates and hit-tested.
        p = GridMonitor.PointToClient(MousePosition)
        hti = GridMonitor.HitTest(p)

        iRowNum = hti.Row

        ' hti.Row is -1 over headers and empty space. Only clicks on a data row in the
        ' PR_TO_PERENOS column therefore reach the checks below.
        If (iRowNum >= 0 And hti.Column = GetColNumberByName(FTS_MONITOR, FTS_MONITORColumnsCount, "PR_TO_PERENOS")) Then
            ' A row can be marked only when CHECK321P is set and, if the row has a PARTNER_ID,
            ' CHECK321P_IN_PART is set too. For example, with CHECK321P set and PARTNER_ID null,
            ' the mark toggles without the partner flag being checked.
            If (IsDBNull(FGridMonitor(iRowNum, GetColNumberByName(FTS_MONITOR, FTS_MONITORColumnsCount, "CHECK321P")))) Then
                MsgBox("Для переноса операции в список операций для выгрузки в файл необходимо" & vbNewLine & _
                       "в режиме коррекции Клиента Банка проставить признак - " & vbNewLine & _
                       "Включать информацию по данному Клиенту Банка в ОЭС по 321-П.", MsgBoxStyle.Information, Me.Text)
            ElseIf (IsDBNull(FGridMonitor(iRowNum, GetColNumberByName(FTS_MONITOR, FTS_MONITORColumnsCount, "CHECK321P_IN_PART"))) And (Not IsDBNull(FGridMonitor(iRowNum, GetColNumberByName(FTS_MONITOR, FTS_MONITORColumnsCount, "PARTNER_ID"))))) Then
                MsgBox("Для переноса операции в список операций для выгрузки в файл необходимо" & vbNewLine & _
                       "в режиме коррекции Иностранного Контрагента проставить признак - " & vbNewLine & _
                       "Включать информацию по данному Иностранному Контрагенту в ОЭС по 321-П.", MsgBoxStyle.Information, Me.Text)
            Else
                ' The mark is flipped by reading the cell as Boolean and writing the opposite
                ' back, so each accepted click toggles it.
                GridMonitor(iRowNum, GetColNumberByName(FTS_MONITOR, FTS_MONITORColumnsCount, "PR_TO_PERENOS")) = Not CType(GridMonitor(iRowNum, GetColNumberByName(FTS_MONITOR, FTS_MONITORColumnsCount, "PR_TO_PERENOS")), Boolean)
            End If
        End If
    End Sub

    Private Sub GridMonitor_CurrentCellChanged(sender As Object, e As EventArgs) Handles GridMonitor.CurrentCellChanged
        ' Same counter text as FillGridMonitor. CurrentRowIndex is zero-based, hence the +1.
        LbCountMonitor.Text = IIf(CountMonitor = 0, "0", (GridMonitor.CurrentRowIndex + 1).ToString) & " / " & CountMonitor.ToString
        LbNamerMonitor.Text = If(CountMonitor = 0, "", FGridMonitor(FGridMonitor.CurrentRowIndex, GetColNumberByName(FTS_MONITOR, FTS_MONITORColumnsCount, "NAMER")).ToString.Trim)
    End Sub

    Private Sub GridMonitor_Paint(sender As Object, e As PaintEventArgs) Handles GridMonitor.Paint
        ' Re-selecting on each paint keeps the whole current row highlighted after redraws.
        If GridMonitor.CurrentRowIndex >= 0 Then GridMonitor.Select(GridMonitor.CurrentRowIndex)
    End Sub

    Private Sub btnSelectAllMonitor_Click(sender As Object, e As EventArgs) Handles btnSelectAllMonitor.Click
        Dim i, CurrRow, cnt As Integer

        ' The current row is remembered and restored after the loop, so the user keeps their
        ' place.
        CurrRow = GridMonitor.CurrentRowIndex
        cnt = 0
        ' Applies the same rules as a click: CHECK321P must be set, and CHECK321P_IN_PART as well
        ' when PARTNER_ID is present. Rows that fail them keep their existing mark rather than
        ' being cleared.
        For i = 0 To CountMonitor - 1
            If Not (IsDBNull(FGridMonitor(i, GetColNumberByName(FTS_MONITOR, FTS_MONITORColumnsCount, "CHECK321P")))) Then
                If Not (IsDBNull(FGridMonitor(i, GetColNumberByName(FTS_MONITOR, FTS_MONITORColumnsCount, "PARTNER_ID")))) Then
                    If Not (IsDBNull(FGridMonitor(i, GetColNumberByName(FTS_MONITOR, FTS_MONITORColumnsCount, "CHECK321P_IN_PART")))) Then
                        GridMonitor(i, GetColNumberByName(FTS_MONITOR, FTS_MONITORColumnsCount, "PR_TO_PERENOS")) = True
                        cnt = cnt + 1
                    End If
                Else
                    GridMonitor(i, GetColNumberByName(FTS_MONITOR, FTS_MONITORColumnsCount, "PR_TO_PERENOS")) = True
                    cnt = cnt + 1
                End If
            End If
        Next i
        GridMonitor.CurrentRowIndex = CurrRow

        ' The message appears only when no row qualified. A partly successful run stays silent.
        If cnt = 0 Then
            MsgBox("Для переноса операции в список операций для выгрузки в файл необходимо" & vbNewLine & _
                   "в режиме коррекции Клиента Банка и/или Иностранного Контрагента проставить признак - " & vbNewLine & _
                   "Включать информацию по данному Клиенту Банка (Иностранному Контрагенту) в ОЭС по 321-П.", MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

    Private Sub btnUnSelectAllMonitor_Click(sender As Object, e As EventArgs) Handles btnUnSelectAllMonitor.Click
        Dim i, CurrRow As Integer

        CurrRow = GridMonitor.CurrentRowIndex
        ' Clears the mark on every visible row without any check.
        For i = 0 To CountMonitor - 1
            GridMonitor(i, GetColNumberByName(FTS_MONITOR, FTS_MONITORColumnsCount, "PR_TO_PERENOS")) = False
        Next i
        GridMonitor.CurrentRowIndex = CurrRow
    End Sub

    Private Sub btnDelMonitor_Click(sender As Object, e As EventArgs) Handles btnDelMonitor.Click
        DeleteMonitorOper()
    End Sub

    'удаление обнаруженной операции
    Private Sub DeleteMonitorOper()
        Dim ds As New DataSet
        Dim rc As Integer
        Dim ButtonSave As String = "Удаление обнаруженной операции"

        ' Without a current row nothing happens and no question is asked.
        If GridMonitor.CurrentRowIndex >= 0 Then
            GridMonitor.Select(GridMonitor.CurrentRowIndex)
            ' DefaultButton2 makes Cancel the default, so pressing Enter does not delete.
            If (MsgBox("Вы действительно хотите удалить обнаруженную операцию ?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, ButtonSave) = MsgBoxResult.Ok) Then
                Try
                    Dim sSQL As String
                    sSQL = "EXECUTE ZAPROS_KFM_MONITOR_DELETE " & _
                            " @BANK_ID	       = " & gBANK_ID.ToString & _
                            ",  @MONITOR_ID      = @MONITOR_ID" & _
                            ",  @RC              = 0"
                    Dim da = New SqlClient.SqlDataAdapter(sSQL, gConString)
                    da.SelectCommand.CommandTimeout = gCommandTimeout
                    da.SelectCommand.Parameters.AddWithValue("@MONITOR_ID", GridMonitor(GridMonitor.CurrentRowIndex, GetColNumberByName(FTS_MONITOR, FTS_MONITORColumnsCount, "MONITOR_ID")).ToString)

                    da.Fill(ds)
                    ' The procedure returns a one-row result with RC. RC 0 reports success and
                    ' reloads the grid, RC 10 shows an error, and any other value gives no message
                    ' and no reload.
                    rc = ds.Tables(0).Rows(0)("RC")

                    Select Case rc
                        Case 0
                            MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, ButtonSave)
                            FillGridMonitor()

                        Case 10
                            MsgError("Ошибка при удалении обнаруженной операции.", ButtonSave)
                    End Select
                Catch ex As Exception
                    MsgError("Ошибка при удалении обнаруженной операции." & vbNewLine & ex.ToString, ButtonSave)
                Finally
                    gConString.Close()
                End Try
            End If
        End If
    End Sub

    Private Sub btnDelAllMonitor_Click(sender As Object, e As EventArgs) Handles btnDelAllMonitor.Click
        DeleteMonitorOperAll()
    End Sub

    'удаление всех обнаруженных операций
    Private Sub DeleteMonitorOperAll()
        Dim ds As New DataSet
        Dim rc As Integer
        Dim ResidentId As String = ""
        Dim DataBeg As String = ""
        Dim DataEnd As String = ""
        Dim ButtonSave As String = "Удаление всех обнаруженных операций"
        Dim strFilter As String = ""

        ' A current row is required, so an empty grid cannot start a delete-all, although the
        ' deletion itself is not limited to that row.
        If GridMonitor.CurrentRowIndex >= 0 Then
            GridMonitor.Select(GridMonitor.CurrentRowIndex)
            If (MsgBox("Вы действительно хотите удалить все обнаруженные операции ?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, ButtonSave) = MsgBoxResult.Ok) Then

                ' Uses the same resident and date bounds as the load, so the delete covers the
                ' range the grid was loaded from.
                DefParamFilter(ResidentId, DataBeg, DataEnd)

                ' Filter code 1 is sent as the literal 'IS NOT NULL' and any other code as NULL.
                ' The Excel export uses the same mapping.
                If intFiltrMonitor = 1 Then
                    strFilter = "'IS NOT NULL'"
                Else
                    strFilter = "NULL"
                End If

                Try
                    Dim sSQL As String
                    sSQL = "EXECUTE ZAPROS_KFM_MONITOR_DELETE_ALL " & _
                            "@BANK_ID	       = " & gBANK_ID.ToString & _
                            ",  @RESIDENT_ID     =  " & ResidentId & _
                            ",  @DATA_BEG        =  " & DataBeg & _
                            ",  @DATA_END        =  " & DataEnd & _
                            ",  @FILTER          =  " & strFilter & _
                            ",  @RC              = 0"
                    Dim da = New SqlClient.SqlDataAdapter(sSQL, gConString)
                    da.SelectCommand.CommandTimeout = gCommandTimeout

                    da.Fill(ds)
                    ' Same RC handling as DeleteMonitorOper: 0 reloads with a message, 10 shows an
                    ' error, and other values are silent.
                    rc = ds.Tables(0).Rows(0)("RC")

                    Select Case rc
                        Case 0
                            MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, ButtonSave)
                            FillGridMonitor()

                        Case 10
                            MsgError("Ошибка при удалении всех обнаруженных операций.", ButtonSave)
                    End Select
                Catch ex As Exception
                    MsgError("Ошибка при удалении всех обнаруженных операций." & vbNewLine & ex.ToString, ButtonSave)
                Finally
                    gConString.Close()
                End Try
            End If
        End If
    End Sub

    Private Sub btnToExcelMonitor_Click(sender As Object, e As EventArgs) Handles btnToExcelMonitor.Click

        ' The Excel check comes first, so no query runs when Excel is unavailable.
        If Not ExcelAvailable Then
            Beep()
            MsgBox("На Вашем компьютере не установлен Microsoft Excel.", _
                   MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, _
                   "Сообщение об ошибке")
            Exit Sub
        End If

        Dim dsOper As New DataSet
        Dim ResidentId As String = ""
        Dim DataBeg As String = ""
        Dim DataEnd As String = ""
        Dim FileName As String = ""
        Dim strFilter As String = ""

        Try
            DefParamFilter(ResidentId, DataBeg, DataEnd)

            If intFiltrMonitor = 1 Then
                strFilter = "'IS NOT NULL'"
            Else
                strFilter = "NULL"
            End If

            Dim strSQL As String
            strSQL = "EXECUTE ZAPROS_KFM_MONITOR_EXPORT_EXCEL " & _
                        " @BANK_ID                = " & gBANK_ID.ToString & _
                        ",  @NSET                   = @NSET" & _
                        ",  @RESIDENT_ID            =  " & ResidentId & _
                        ",  @DATA_BEG               =  " & DataBeg & _
                        ",  @DATA_END               =  " & DataEnd & _
                        ",  @TERROR                 =  " & strFilter

            Dim da As New SqlClient.SqlDataAdapter(strSQL, gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.SelectCommand.Parameters.AddWithValue("@NSET", If(gUserNSet, ""))

            da.Fill(dsOper)

            If dsOper.Tables(0).Rows.Count > 0 Then
                ' The file path is the folder box text, a backslash, and "MONITOR." followed by
                ' VK.ExcelExt.
                FileName = TxtFilePath.Text.ToString.Trim & "\" & "MONITOR" & "." & VK.ExcelExt

                ExportToExcel(dsOper, True, FileName, True)
                ' Forces a collection and waits for pending finalizers after the export, before
                ' the handler returns.
                GC.Collect()
                GC.WaitForPendingFinalizers()
            Else
                MsgBox("Данные для экспорта в Excel отсутствуют.", MsgBoxStyle.Information, Me.Text)
            End If

        Catch ex As Exception
            MsgBox("Ошибка чтения информации." & vbNewLine & ex.ToString, _
                   MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, _
                   "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub

    Private Sub btnPerenosMonitor_Click(sender As Object, e As EventArgs) Handles btnPerenosMonitor.Click
        Dim ds As New DataSet
        Dim rc, i As Integer
        Dim MONITOR_ID As String
        Dim PrToPerenos As Integer = 0

        For i = 0 To CountMonitor - 1
            ' The first pass only counts marked rows, so nothing is sent when none are marked.
            If GridMonitor(i, GetColNumberByName(FTS_MONITOR, FTS_MONITORColumnsCount, "PR_TO_PERENOS")) = True Then PrToPerenos = PrToPerenos + 1
        Next i

        If PrToPerenos = 0 Then
            MsgBox("Не выбраны операции из списка операций, рекомендованных Системой." & vbNewLine & _
                   "Осуществите выбор операции, которые необходимо перенести в список операций" & vbNewLine & _
                   "для выгрузки в файл, с помощью мыши или кнопки <Выбрать все>.", MsgBoxStyle.Information, Me.Text)
        Else
            Try
                ' The second pass sends one procedure call per marked row and selects each row as
                ' it is sent.
                For i = 0 To CountMonitor - 1
                    If GridMonitor(i, GetColNumberByName(FTS_MONITOR, FTS_MONITORColumnsCount, "PR_TO_PERENOS")) = True Then
                        GridMonitor.Select(i)
                        MONITOR_ID = GridMonitor(i, GetColNumberByName(FTS_MONITOR, FTS_MONITORColumnsCount, "MONITOR_ID"))

                        Dim sSQL As String
                        sSQL = "EXECUTE ZAPROS_KFM_MONITOR_PERENOS " & _
                                " @BANK_ID	      = " & gBANK_ID.ToString & _
                                ",  @MONITOR_ID     = @MONITOR_ID" & _
                                ",  @RC             = 0"
                        Dim da = New SqlClient.SqlDataAdapter(sSQL, gConString)
                        da.SelectCommand.CommandTimeout = gCommandTimeout
                        ' If(MONITOR_ID, "") sends an empty string instead of Nothing, which would
                        ' leave the parameter unsent.
                        da.SelectCommand.Parameters.AddWithValue("@MONITOR_ID", If(MONITOR_ID, ""))

                        ' The DataSet is reused, so it is cleared before each Fill to make Rows(0)
                        ' the result of this call.
                        ds.Clear()
                        da.Fill(ds)
                        rc = ds.Tables(0).Rows(0)("RC")

                        Select Case rc
                            Case 10
                                MsgError("Ошибка при переносе операции.", Me.Text)
                                ' Exit Sub still runs the Finally block, which closes the
                                ' connection, but it skips the reload. Rows already transferred
                                ' stay on screen until the next FillGridMonitor.
                                Exit Sub
                        End Select
                    End If
                Next i

                ' After all marked rows are sent, the grid is reloaded once and the success
                ' message is shown.
                FillGridMonitor()
                MsgBox("Перенос операций в список операций для выгрузки в файл произведен успешно.", MsgBoxStyle.Information, Me.Text)

            Catch ex As Exception
                MsgError("Ошибка при переносе операции." & vbNewLine & ex.ToString, Me.Text)
            Finally
                gConString.Close()
            End Try
        End If
    End Sub

    Private Sub MnuDel_Click(sender As Object, e As EventArgs) Handles MnuDel.Click
        ' The context menu items reuse the button routines. CntMnuMonitor_Popup copies the
        ' buttons' enabled state onto them.
        DeleteMonitorOper()
    End Sub

    Private Sub MnuDelAll_Click(sender As Object, e As EventArgs) Handles MnuDelAll.Click
        DeleteMonitorOperAll()
    End Sub

    Private Sub CntMnuMonitor_Popup(sender As Object, e As EventArgs) Handles CntMnuMonitor.Popup
        MnuDel.Enabled = btnDelMonitor.Enabled
        MnuDelAll.Enabled = btnDelAllMonitor.Enabled
        ' The item names the action a click will perform: "Включить" (enable) while colouring is
        ' off, "Отключить" (disable) while it is on.
        If Priz_Color_Мonitor = False Then
            MnuColorOffMonitor.Text = "Включить"
        Else
            MnuColorOffMonitor.Text = "Отключить"
        End If
    End Sub

    Private Sub MnuTunGrid_User_Click(sender As Object, e As EventArgs) Handles MnuTunGrid_User.Click
        ' Acts only when the user layout is not already chosen. It then sets the flag and rebuilds
        ' FTS_MONITOR from the user layout.
        If MnuTunGrid_User.Checked = False Then
            MnuTunGrid_User.Checked = True
            MnuTunGrid_Default.Checked = False
            gGridFrm321P_MONITOR_Flag_User = True
            SetTSForGrids("Frm321P_MONITOR", "MONITOR", FTS_MONITOR, FTS_MONITORColumnsCount, gGridFrm321P_MONITOR, gGridFrm321P_MONITOR_Flag_User)
        End If
    End Sub

    Private Sub MnuTunGrid_Default_Click(sender As Object, e As EventArgs) Handles MnuTunGrid_Default.Click
        ' User widths are saved before switching, so the layout on screen is kept for when the
        ' user layout is chosen again.
        If gGridFrm321P_MONITOR_Flag_User = True Then SaveUsersWidthColForGrid(FTS_MONITOR, FTS_MONITORColumnsCount, gGridFrm321P_MONITOR)

        MnuTunGrid_Default.Checked = True
        MnuTunGrid_User.Checked = False
        gGridFrm321P_MONITOR_Flag_User = False
        SetTSForGrids("Frm321P_MONITOR", "MONITOR", FTS_MONITOR, FTS_MONITORColumnsCount, gGridFrm321P_MONITOR, gGridFrm321P_MONITOR_Flag_User)
    End Sub

    Private Sub MnuTunGrid_Mod_Click(sender As Object, e As EventArgs) Handles MnuTunGrid_Mod.Click
        ' Same order as MnuTunGridSend_Mod_Click: save user widths, open the modal tuning dialog
        ' for "Frm321P_MONITOR", then re-read the flag into the checks.
        If gGridFrm321P_MONITOR_Flag_User = True Then SaveUsersWidthColForGrid(FTS_MONITOR, FTS_MONITORColumnsCount, gGridFrm321P_MONITOR)

        Dim FrmTSGrids As New FrmTSGridsTuning
        FrmTSGrids.Tag = "Frm321P_MONITOR"
        FrmTSGrids.ShowDialog()

        MnuTunGrid_User.Checked = gGridFrm321P_MONITOR_Flag_User
        MnuTunGrid_Default.Checked = Not gGridFrm321P_MONITOR_Flag_User
    End Sub

    Private Sub Frm321P_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Saves each grid's layout with its current user/default flag when the form closes.
        SaveTuningForOneGridBeforeExit("Frm321P_MONITOR", FTS_MONITOR, FTS_MONITORColumnsCount, gGridFrm321P_MONITOR_Flag_User)
        SaveTuningForOneGridBeforeExit("Frm321P_NOTSEND", FTS_NOTSEND, FTS_NOTSENDColumnsCount, gGridFrm321P_NOTSEND_Flag_User)
        SaveTuningForOneGridBeforeExit("Frm321P_SEND", FTS_SEND, FTS_SENDColumnsCount, gGridFrm321P_SEND_Flag_User)
    End Sub

#End Region

#Region "Процедуры вкладки <Операции, не включаемые в файл>"
    ''' <summary>
    ''' Despite the names, these three handlers serve the pending tab's context menu and forward to
    ''' its buttons or to Delete321P.
    ''' </summary>
    Private Sub btnAddNotSend_Click(sender As Object, e As EventArgs) Handles MnuAddNotSend.Click
        BtnAdd.PerformClick()
    End Sub

    Private Sub btnEditNotSend_Click(sender As Object, e As EventArgs) Handles MnuEditNotSend.Click
        btnEdit.PerformClick()
    End Sub

    Private Sub btnDelNotSend_Click(sender As Object, e As EventArgs) Handles MnuDelNotSend.Click
        ' Deletes the operation whose ZAPROS_KFM_ALL_ID is in the current row. CntMnuNotSend_Popup
        ' disables this item when btnDel is disabled.
        Delete321P(FGridNotSend(FGridNotSend.CurrentRowIndex, GetColNumberByName(FTS_NOTSEND, FTS_NOTSENDColumnsCount, "ZAPROS_KFM_ALL_ID")))
    End Sub

    Private Sub MnuTunGridNotSend_User_Click(sender As Object, e As EventArgs) Handles MnuTunGridNotSend_User.Click
        If MnuTunGridNotSend_User.Checked = False Then
            MnuTunGridNotSend_User.Checked = True
            MnuTunGridNotSend_Default.Checked = False
            gGridFrm321P_NOTSEND_Flag_User = True
            ' The pending grid's style is built for mapping name "KFM" and the sent grid's for
            ' "KFM_SEND", while the monitor grid uses "MONITOR".
            SetTSForGrids("Frm321P_NOTSEND", "KFM", FTS_NOTSEND, FTS_NOTSENDColumnsCount, gGridFrm321P_NOTSEND, gGridFrm321P_NOTSEND_Flag_User)
        End If
    End Sub

    Private Sub CntMnuNotSend_Popup(sender As Object, e As EventArgs) Handles CntMnuNotSend.Popup
        MnuAddNotSend.Enabled = BtnAdd.Enabled
        MnuEditNotSend.Enabled = btnEdit.Enabled
        MnuDelNotSend.Enabled = btnDel.Enabled

        If Priz_Color_NotSend = False Then
            MnuColorOffNotSend.Text = "Включить"
        Else
            MnuColorOffNotSend.Text = "Отключить"
        End If
    End Sub

    Private Sub MnuTunGridNotSend_Default_Click(sender As Object, e As EventArgs) Handles MnuTunGridNotSend_Default.Click
        If gGridFrm321P_NOTSEND_Flag_User = True Then SaveUsersWidthColForGrid(FTS_NOTSEND, FTS_NOTSENDColumnsCount, gGridFrm321P_NOTSEND)

        MnuTunGridNotSend_Default.Checked = True
        MnuTunGridNotSend_User.Checked = False
        gGridFrm321P_NOTSEND_Flag_User = False
        SetTSForGrids("Frm321P_NOTSEND", "KFM", FTS_NOTSEND, FTS_NOTSENDColumnsCount, gGridFrm321P_NOTSEND, gGridFrm321P_NOTSEND_Flag_User)
    End Sub

    Private Sub MnuTunGridNotSend_Mod_Click(sender As Object, e As EventArgs) Handles MnuTunGridNotSend_Mod.Click
        If gGridFrm321P_NOTSEND_Flag_User = True Then SaveUsersWidthColForGrid(FTS_NOTSEND, FTS_NOTSENDColumnsCount, gGridFrm321P_NOTSEND)

        Dim FrmTSGrids As New FrmTSGridsTuning
        FrmTSGrids.Tag = "Frm321P_NOTSEND"
        FrmTSGrids.ShowDialog()

        MnuTunGridNotSend_User.Checked = gGridFrm321P_NOTSEND_Flag_User
        MnuTunGridNotSend_Default.Checked = Not gGridFrm321P_NOTSEND_Flag_User
    End Sub

#End Region

#Region "Процедуры вкладки <К передаче в Банк России>"
    Private Sub MnuTunGridSend_User_Click(sender As Object, e As EventArgs) Handles MnuTunGridSend_User.Click
        ' Mirrors MnuTunGrid_User_Click for the sent grid.
        If MnuTunGridSend_User.Checked = False Then
            MnuTunGridSend_User.Checked = True
            MnuTunGridSend_Default.Checked = False
            gGridFrm321P_SEND_Flag_User = True
            SetTSForGrids("Frm321P_SEND", "KFM_SEND", FTS_SEND, FTS_SENDColumnsCount, gGridFrm321P_SEND, gGridFrm321P_SEND_Flag_User)
        End If
    End Sub

    Private Sub MnuTunGridSend_Default_Click(sender As Object, e As EventArgs) Handles MnuTunGridSend_Default.Click
        ' Mirrors MnuTunGrid_Default_Click for the sent grid: user widths are saved before the
        ' default layout replaces them.
        If gGridFrm321P_SEND_Flag_User = True Then SaveUsersWidthColForGrid(FTS_SEND, FTS_SENDColumnsCount, gGridFrm321P_SEND)

        MnuTunGridSend_Default.Checked = True
        MnuTunGridSend_User.Checked = False
        gGridFrm321P_SEND_Flag_User = False
        SetTSForGrids("Frm321P_SEND", "KFM_SEND", FTS_SEND, FTS_SENDColumnsCount, gGridFrm321P_SEND, gGridFrm321P_SEND_Flag_User)
    End Sub

#End Region

End Class

' Shows and adds the permission records linked to one passport record, identified by the current
' bank's ID, _resident_id and _ps_id, and shows that record's latest re-registration details.
' Read_Last_Pereof_PS and Load_Razresh each run one stored procedure and copy the result into form
' controls. btnAdd_Click validates the edit boxes, inserts a row through RAZRESH_INSERT and then
' calls Load_Razresh to refresh the grid. Load_Razresh builds tsgridRAZRESH and
' tsgridRAZRESHColumnsCount, and the cell-change handler needs both to find columns by name. All
' three database methods share gConString and close it in Finally, so each one leaves it closed
' for the next.
Imports System.Data.SqlClient

Partial Public Class FrmPS_Contract
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Only the first returned row is used and any extra rows are ignored. When no row comes back,
    ''' all four boxes are emptied, so values from an earlier passport record do not stay on screen.
    ''' </summary>
    Private Sub Read_Last_Pereof_PS()
        '******************************************************************************
        'Загружает из таблицы PS_MOD последнее Переоформление ПС на основании _ps_id
        '******************************************************************************

        Dim dts As New DataSet

        ' Any failure, such as a connection error or a missing column in the result, is caught and
        ' shown with the form title. Boxes already filled before the failure keep their new text.
        Try

            ' The bank, resident and passport IDs are written into the EXECUTE text as literal
            ' values, not as parameters.
            Dim sqlSelect As String = "EXECUTE PS_MOD_SELECT_LAST @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString() _
                                                               & ", @RESIDENT_ID = " & _resident_id.ToString() _
                                                               & ", @PS_ID       = " & _ps_id.ToString()

            ' SqlDataAdapter.Fill opens a closed connection on its own, so the Finally block only
            ' has to close it.
            Dim da As New SqlDataAdapter(sqlSelect, gConString)

            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(dts)

            ' A zero row count is the only "not found" case. Any positive count goes to the branch
            ' that reads Rows(0).
            If dts.Tables(0).Rows.Count <= 0 Then

                'Последнее Переоформление ПС не найдено

                tbN_PS_MOD.Text = ""
                tbD_PS_MOD.Text = ""
                tbD_SIGN_PEREOF.Text = ""
                tbD_PRED_PEREOF.Text = ""

            Else

                'Последнее Переоформление ПС найдено

                '*****************
                'N_PS_MOD
                '*****************
                If IsDBNull(dts.Tables(0).Rows(0).Item("N_PS_MOD")) = True Then
                    tbN_PS_MOD.Text = ""
                Else
                    tbN_PS_MOD.Text = dts.Tables(0).Rows(0).Item("N_PS_MOD").ToString().Trim()
                End If

                '*****************
                'D_PS_MOD
                '*****************
                If IsDBNull(dts.Tables(0).Rows(0).Item("D_PS_MOD")) = True Then
                    tbD_PS_MOD.Text = ""
                Else
                    ' The pattern gives a zero-padded day and month with a four-digit year. For
                    ' example, day 5 of month 3 becomes "05.03." followed by the year.
                    tbD_PS_MOD.Text = Format(dts.Tables(0).Rows(0).Item("D_PS_MOD"), "dd.MM.yyyy")
                End If

                '*****************
                'D_SIGN_PEREOF
                '*****************
                If IsDBNull(dts.Tables(0).Rows(0).Item("D_SIGN_PEREOF")) = True Then
                    tbD_SIGN_PEREOF.Text = ""
                Else
                    tbD_SIGN_PEREOF.Text = Format(dts.Tables(0).Rows(0).Item("D_SIGN_PEREOF"), "dd.MM.yyyy")
                End If

                '*****************
                'D_PRED_PEREOF
                '*****************
                If IsDBNull(dts.Tables(0).Rows(0).Item("D_PRED_PEREOF")) = True Then
                    tbD_PRED_PEREOF.Text = ""
                Else
                    tbD_PRED_PEREOF.Text = Format(dts.Tables(0).Rows(0).Item("D_PRED_PEREOF"), "dd.MM.yyyy")
                End If

            End If

        Catch exc As Exception
            Common.MsgError("Ошибка чтения информации из таблицы PS_MOD." & ControlChars.NewLine & exc.ToString(), Me.Text)
        Finally
            ' Runs on success and on error alike, so a failed read does not leave the shared
            ' connection open.
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Refills the grid from RAZRESH_SELECT and rebuilds its column styles. It sets the Edit and
    ''' Delete buttons and copies the first row into the edit boxes. btnAdd_Click calls it again
    ''' after a successful insert.
    ''' </summary>
    Private Sub Load_Razresh()
        '************************************************************************************************
        ' Загрузка перечня разрешений
        '************************************************************************************************

        Dim i As Integer
        Dim tx As String
        ' A new DataSet on every call means each reload binds a fresh table, not rows added to the
        ' previous one.
        Dim dtsG As New DataSet() 'Для заполнения грида

        Try

            Dim sqlSelect As String = "EXECUTE RAZRESH_SELECT  @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString() _
                                                           & ", @RESIDENT_ID = " & _resident_id.ToString() _
                                                           & ", @PS_ID       = " & _ps_id.ToString()

            Dim da As New SqlDataAdapter(sqlSelect, gConString)

            da.SelectCommand.CommandTimeout = gCommandTimeout
            ' The table name "PS_INFORM" must match both DataMember and the table style's
            ' MappingName, or the style is not applied to the bound table.
            da.Fill(dtsG, "PS_INFORM")

            '*****************************************************************************************************
            ' Грид - РАЗРЕШЕНИЯ
            '*****************************************************************************************************

            gridRAZRESH.TableStyles.Clear()
            ' Table styles are cleared before rebinding so the style from the previous load is not
            ' applied while the new data is attached.
            gridRAZRESH.DataSource = dtsG
            gridRAZRESH.DataMember = "PS_INFORM"

            ' The counter is reset together with GridColumnStyles.Clear, so it always equals the
            ' number of styles added below. It is passed with the style to
            ' TSGrids.GetColNumberByName, whose result is used as the grid column index.
            tsgridRAZRESHColumnsCount = 0
            tsgridRAZRESH.GridColumnStyles.Clear()
            tsgridRAZRESH.AllowSorting = True
            tsgridRAZRESH.ReadOnly = True
            ' With headers turned off on the style, the HeaderText values set below are not
            ' displayed.
            tsgridRAZRESH.ColumnHeadersVisible = False
            tsgridRAZRESH.MappingName = "PS_INFORM"
            tsgridRAZRESH.RowHeadersVisible = True
            tsgridRAZRESH.AlternatingBackColor = Color.LightGray
            tsgridRAZRESH.BackColor = Color.WhiteSmoke
            tsgridRAZRESH.PreferredRowHeight = 19

            ' Edit and Delete are enabled only when at least one row was returned.
            If dtsG.Tables(0).Rows.Count <= 0 Then
                btnEdit.Enabled = False
                btnDel.Enabled = False
            Else
                btnEdit.Enabled = True
                btnDel.Enabled = True
            End If


            ' This check must come after the row-count check. Otherwise the buttons could be
            ' turned back on for an IsAUDIT user whenever rows exist.
            If BCCAS.Current.User.IsAUDIT = True Then

                'Пользователь является сотрудником контроля

                'Недоступно редактирование сведений, введенных другими пользователями в рамках своего Банка
                btnEdit.Enabled = False
                btnDel.Enabled = False

            End If

            ' Only the six column names below get a style. Once a table style is in use, the
            ' DataGrid shows only styled columns, so any other column from the procedure stays
            ' hidden.
            For i = 0 To dtsG.Tables(0).Columns.Count - 1

                Dim tscRAZRESH As New DataGridTextBoxColumn()

                tscRAZRESH.ReadOnly = True
                tscRAZRESH.NullText = ""
                tscRAZRESH.Alignment = HorizontalAlignment.Left
                ' The column name is trimmed before matching, so trailing spaces in a returned
                ' name still reach the right Case.
                tx = Trim(dtsG.Tables(0).Columns(i).ColumnName)

                Select Case tx
                    Case "RAZR_ID"
                        tscRAZRESH.HeaderText = "RAZR_ID"
                        tscRAZRESH.MappingName = "RAZR_ID"
                        ' Width 0 hides RAZR_ID but keeps it in the style, so it still counts
                        ' toward tsgridRAZRESHColumnsCount and can be found by name.
                        tscRAZRESH.Width = 0
                        tsgridRAZRESH.GridColumnStyles.Add(tscRAZRESH)
                        tsgridRAZRESHColumnsCount += 1

                    Case "N_RAZR"
                        tscRAZRESH.HeaderText = "Номер"
                        tscRAZRESH.MappingName = "N_RAZR"
                        tscRAZRESH.Width = 250
                        tsgridRAZRESH.GridColumnStyles.Add(tscRAZRESH)
                        tsgridRAZRESHColumnsCount += 1

                    Case "D_RAZR"
                        tscRAZRESH.HeaderText = "Дата"
                        tscRAZRESH.MappingName = "D_RAZR"
                        tscRAZRESH.Width = 150
                        tscRAZRESH.Alignment = HorizontalAlignment.Center
                        ' The Format string affects only how the grid shows the date. The
                        ' underlying value is unchanged.
                        tscRAZRESH.Format = "dd.MM.yyyy"
                        tsgridRAZRESH.GridColumnStyles.Add(tscRAZRESH)
                        tsgridRAZRESHColumnsCount += 1

                    Case "SUM_RAZR"
                        tscRAZRESH.HeaderText = "Сумма "
                        tscRAZRESH.MappingName = "SUM_RAZR"
                        tscRAZRESH.Width = 200
                        tscRAZRESH.Alignment = HorizontalAlignment.Right
                        tsgridRAZRESH.GridColumnStyles.Add(tscRAZRESH)
                        tsgridRAZRESHColumnsCount += 1

                    Case "D_END"
                        tscRAZRESH.HeaderText = "Срок окончания действия разрешения"
                        tscRAZRESH.MappingName = "D_END"
                        tscRAZRESH.Width = 150
                        tscRAZRESH.Alignment = HorizontalAlignment.Center
                        tscRAZRESH.Format = "dd.MM.yyyy"
                        tsgridRAZRESH.GridColumnStyles.Add(tscRAZRESH)
                        tsgridRAZRESHColumnsCount += 1

                    Case "VALK"
                        tscRAZRESH.HeaderText = "Код валюты цены"
                        tscRAZRESH.MappingName = "VALK"
                        tscRAZRESH.Width = 100
                        tscRAZRESH.Alignment = HorizontalAlignment.Center
                        tsgridRAZRESH.GridColumnStyles.Add(tscRAZRESH)
                        tsgridRAZRESHColumnsCount += 1

                End Select

            Next

            ' The finished style is attached only after all column styles are in place.
            gridRAZRESH.TableStyles.Clear()
            gridRAZRESH.TableStyles.Add(tsgridRAZRESH)


            ' An empty list (CurrentRowIndex -1 on .NET, 0 under Mono) leaves the edit boxes as they were.
            If gridRAZRESH.CurrentRowIndex >= 0 AndAlso dtsG.Tables("PS_INFORM").Rows.Count > 0 Then
                ' Values are read at CurrentRowIndex, using column indexes looked up by name. They
                ' do not depend on the position of columns in the result.
                gridRAZRESH.Select(0)
                tbN_RAZR.Text = gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "N_RAZR"))
                ' CDate on a null date cell throws. That exception is caught below and reported as
                ' a read error.
                tbD_RAZR.Text = Format(CDate(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "D_RAZR"))), "dd.MM.yyyy")
                tbSUM_RAZR.Text = gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "SUM_RAZR"))
                tbDEND.Text = Format(CDate(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "D_END"))), "dd.MM.yyyy")
                ' FindStringExact returns -1 when the code is not in the list, which clears the
                ' combo selection.
                cmbVALK4.SelectedIndex = cmbVALK4.FindStringExact(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "VALK")))
            End If

        Catch exc As Exception
            Common.MsgError("Ошибка чтения информации из таблицы RAZRESH." & ControlChars.NewLine & exc.ToString(), Me.Text)
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The checks run in order, and the first failure beeps, shows a message, moves focus to the
    ''' field and exits before any database call. Only when every check passes is the row inserted
    ''' and the grid reloaded.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        '******************************************************************************
        ' Добавление разрешения
        '******************************************************************************

        Dim rc As Integer
        Dim dts As New DataSet

        If Len(Trim(cmbVALK4.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует код валюты цены контракта.", MsgBoxStyle.Exclamation, Me.Text)
            cmbVALK4.Focus()
            Exit Sub
        End If

        ' A code typed into cmbVALK4 is still rejected when cmbNameVALK4 is blank.
        If Len(Trim(cmbNameVALK4.Text)) = 0 Then
            Beep()
            MsgBox("Код валюты цены отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
            cmbVALK4.Focus()
            Exit Sub
        End If

        If Len(Trim(tbN_RAZR.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует номер разрешения.", MsgBoxStyle.Exclamation, Me.Text)
            ' The permissions tab is selected before Focus so the target box is visible. The two
            ' currency checks above do not switch tabs.
            TabPS_Contract.SelectedTab = TabRazreshenia
            tbN_RAZR.Focus()
            Exit Sub
        End If

        If Len(Trim(tbD_RAZR.Text)) = 0 Then
            Beep()
            MsgBox("Некорректная дата.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Contract.SelectedTab = TabRazreshenia
            tbD_RAZR.Focus()
            Exit Sub
        End If

        ' Both sides are passed through Common.FormatDateForEqual before the comparison. A date
        ' equal to gBaseDate is accepted and only a later date is rejected.
        If Common.FormatDateForEqual(tbD_RAZR.Text.Trim()) > Common.FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата разрешения должна быть не больше текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Contract.SelectedTab = TabRazreshenia
            tbD_RAZR.Focus()
            Exit Sub
        End If

        If Len(Trim(tbSUM_RAZR.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует сумма разрешения.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Contract.SelectedTab = TabRazreshenia
            tbSUM_RAZR.Focus()
            Exit Sub
        End If

        ' Text that CDbl cannot convert throws, and the Catch shows the same message as a
        ' non-positive sum. Both "0" and "abc" give the same message.
        Try
            If CDbl(tbSUM_RAZR.Text) <= 0 Then
                Beep()
                MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Contract.SelectedTab = TabRazreshenia
                tbSUM_RAZR.Focus()
                Exit Sub
            End If
        Catch exc As Exception
            Beep()
            MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Contract.SelectedTab = TabRazreshenia
            tbSUM_RAZR.Focus()
            Exit Sub
        End Try

        '************************
        'D_END
        '************************
        If Len(Trim(tbDEND.Text)) = 0 Then
            Beep()
            MsgBox("Некорректная дата.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Contract.SelectedTab = TabRazreshenia
            tbDEND.Focus()
            Exit Sub
        End If


        Try

            '***********************************************************************
            ' Добавление разрешения
            '***********************************************************************

            Dim sqlInserCode As String = "EXECUTE RAZRESH_INSERT @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString() _
                                                               & ", @RESIDENT_ID   = " & _resident_id.ToString() _
                                                               & ", @PS_ID         = " & _ps_id.ToString() _
                                                               & ", @N_RAZR        = @N_RAZR" _
                                                               & ", @D_RAZR        = @D_RAZR" _
                                                               & ", @SUM_RAZR      = @SUM_RAZR" _
                                                               & ", @KODS          = NULL" _
                                                               & ", @VALK          = @VALK, " _
                                                               & " @D_END	        = @D_END," _
                                                               & " @UID		     = " & BCCAS.Current.User.UID.ToString() & "," _
                                                               & " @RAZR_ID       = 0," _
                                                               & " @RC            = 0"

            Dim cmdInsert As New SqlCommand(sqlInserCode, gConString)
            cmdInsert.Parameters.AddWithValue("@N_RAZR", tbN_RAZR.Text.Trim())
            cmdInsert.Parameters.AddWithValue("@D_RAZR", CDate(tbD_RAZR.Text.Trim()))
            ' The sum is validated with CDbl but sent as a Decimal from CDec.
            cmdInsert.Parameters.AddWithValue("@SUM_RAZR", CDec(tbSUM_RAZR.Text.Trim()))
            If Len(Trim(cmbVALK4.Text)) = 0 Then
                cmdInsert.Parameters.AddWithValue("@VALK", DBNull.Value)
            Else
                cmdInsert.Parameters.AddWithValue("@VALK", Trim(cmbVALK4.Text))
            End If
            cmdInsert.Parameters.AddWithValue("@D_END", CDate(tbDEND.Text.Trim()))

            ' The procedure must return a result set with an RC column. Without one, Tables(0) or
            ' Rows(0) throws and the outer Catch reports it.
            Dim da As New SqlDataAdapter(cmdInsert)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(dts)
            rc = dts.Tables(0).Rows(0).Item("RC")
            ' Only RC 0 goes on to the reload. Each known non-zero code shows its own message and
            ' exits. Any other value is shown with its number, so RC 30 gives the message followed
            ' by ": 30". In every case Finally still closes the connection.
            Select Case (rc)

                Case 0
                    ' Запись на диске
                    MsgBox("Разрешение добавлено.", MsgBoxStyle.Information, Me.Text)
                    ' Все нормально, можно выводить в поля вновь введенные или измененные значения
                Case 10
                    Common.MsgError("Ошибка при добавлении разрешения.", Me.Text)
                    Exit Sub
                Case 20
                    Common.MsgError("Ошибка при вычислении идентификатора разрешения.", Me.Text)
                    Exit Sub
                Case 50
                    Common.MsgError("Код валюты " & Trim(cmbVALK4.Text) & " не найден в справочнике.", Me.Text)
                    Exit Sub
                Case 100
                    Common.MsgError("Ошибка при регистрации события.", Me.Text)
                    Exit Sub
                Case 200
                    Common.MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Me.Text)
                    Exit Sub
                Case Else
                    Common.MsgError("Необработанный код возврата : " & rc.ToString(), Me.Text)
                    Exit Sub
            End Select

            ' The reload replaces the edit boxes with the first grid row, so the values just typed
            ' are overwritten. Load_Razresh also closes the connection itself.
            Load_Razresh()
            tbN_RAZR.Focus()

        Catch exc As Exception
            Common.MsgError("Ошибка при добавлении разрешения." & ControlChars.NewLine & exc.ToString(), Me.Text)
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Copies the selected row into the edit boxes. It depends on tsgridRAZRESH and
    ''' tsgridRAZRESHColumnsCount having been built by Load_Razresh, and it has no Try block of its
    ''' own.
    ''' </summary>
    Private Sub gridRAZRESH_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridRAZRESH.CurrentCellChanged
        ' CurrentRowIndex is -1 when there is no current row, so nothing is copied then.
        If gridRAZRESH.CurrentRowIndex >= 0 Then
            tbN_RAZR.Text = gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "N_RAZR"))
            tbD_RAZR.Text = Format(CDate(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "D_RAZR"))), "dd.MM.yyyy")
            tbSUM_RAZR.Text = gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "SUM_RAZR"))
            tbDEND.Text = Format(CDate(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "D_END"))), "dd.MM.yyyy")
            cmbVALK4.SelectedIndex = cmbVALK4.FindStringExact(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "VALK")))
        End If
    End Sub

End Class

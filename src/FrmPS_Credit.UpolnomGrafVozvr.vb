' Shows and edits the deal passport's repayment schedule, along with the names and positions of
' the resident's and the bank's authorised persons. Each method builds an EXECUTE command string
' from the current bank, `_resident_id`, `_ps_id` and form fields. It fills a DataSet through a
' SqlDataAdapter and closes `gConString` in a Finally block. `Load_GRAF_VOZVR` binds the schedule
' grid, sets up its column styles and the `tsgridGRAF_VOZVRColumnsCount` counter, and copies the
' first row into the edit fields. The add and edit handlers depend on that state: edit reads the
' hidden `GRAF_ID` of the current grid row, and both call `Load_GRAF_VOZVR` afterwards to refresh
' the grid and fields.
Imports BCCAS
Imports BCCAS.Data
Imports System.Data.SqlClient

Partial Public Class FrmPS_Credit
    Inherits System.Windows.Forms.Form


#Region "Объявление переменных уровня класса"


#End Region

#Region "Чтение и загрузка информации по доверенным лицам"

    '----------------------------------------------------------
    'Процедура                                          Read_UpolnomR
    '----------------------------------------------------------
    'Назначение     : Чтение информации о доверенных лицах от резидента
    '----------------------------------------------------------
    Private Sub Read_UpolnomR()
        ' One DataSet serves both authorised persons, so it must be cleared before the second
        ' fill; see the `dsData.Clear()` call in the second block.
        Dim dsData As New DataSet

        'Доверенное лицо №1
        If CurUpolnomR1ID > 0 Then
            ' Runs only for a positive `CurUpolnomR1ID`. With 0 or a negative id, the FIO and
            ' position controls keep whatever text they already had.
            Try

                ' The procedure is called with the bank id, the resident id and the first person's
                ' id, all concatenated as literal values.
                Dim strSQL As String = "EXECUTE UPOLNOMR_SEL_BY_ID " & _
                            " @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & _
                            ", @RESIDENT_ID = " & _resident_id.ToString & _
                            ", @UPOLNOMR_ID = " & CurUpolnomR1ID.ToString

                Dim daUPOLNOMR1 As New SqlDataAdapter(strSQL, gConString)
                daUPOLNOMR1.SelectCommand.CommandTimeout = gCommandTimeout
                ' If the procedure returns no row, `Rows(0)` throws, and the Catch below shows the
                ' error. The controls are then left unchanged.
                daUPOLNOMR1.Fill(dsData)

                'ФИО. Должность

                If IsDBNull(dsData.Tables(0).Rows(0).Item("FIO")) Then
                    ' A DBNull FIO clears the combo text instead of leaving an older value in it.
                    cmbFIOUpolnomR1.Text = ""
                Else
                    ' `Trim` converts the field Object to a String and strips surrounding spaces
                    ' before display.
                    cmbFIOUpolnomR1.Text = Trim(dsData.Tables(0).Rows(0).Item("FIO"))
                End If


                If IsDBNull(dsData.Tables(0).Rows(0).Item("DOL")) Then
                    tbDOLUpolnomR1.Text = ""
                Else
                    tbDOLUpolnomR1.Text = Trim(dsData.Tables(0).Rows(0).Item("DOL"))
                End If

            Catch SQLexc As Exception
                ' Any exception is reported in a message box titled with the form caption. It is
                ' not rethrown, so the second person is still read afterwards.
                MsgError("Ошибка чтения информации из таблицы UPOLNOMR. " & vbCrLf & _
                                      SQLexc.ToString, Me.Text)
            Finally
                ' Runs whether the read succeeded or failed, so each block ends with `gConString`
                ' closed.
                gConString.Close()
            End Try
        End If

        'Доверенное лицо №2
        If CurUpolnomR2ID > 0 Then
            ' This block is independent of the first, so person 2 is still loaded when
            ' `CurUpolnomR1ID` is 0 or its read failed.
            Try

                Dim strSQL As String = "EXECUTE UPOLNOMR_SEL_BY_ID " & _
                            " @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & _
                            ", @RESIDENT_ID = " & _resident_id.ToString & _
                            ", @UPOLNOMR_ID = " & CurUpolnomR2ID.ToString

                Dim daUPOLNOMR2 As New SqlDataAdapter(strSQL, gConString)

                ' Fill without a table name appends to the existing `Tables(0)`. Without this
                ' Clear, person 1's row would remain at `Rows(0)`, and person 2's controls would
                ' show person 1's FIO and position.
                dsData.Clear()
                daUPOLNOMR2.SelectCommand.CommandTimeout = gCommandTimeout
                daUPOLNOMR2.Fill(dsData)

                'ФИО. Должность

                If IsDBNull(dsData.Tables(0).Rows(0).Item("FIO")) Then
                    cmbFIOUpolnomR2.Text = ""
                Else
                    cmbFIOUpolnomR2.Text = Trim(dsData.Tables(0).Rows(0).Item("FIO"))
                End If


                If IsDBNull(dsData.Tables(0).Rows(0).Item("DOL")) Then
                    tbDOLUpolnomR2.Text = ""
                Else
                    tbDOLUpolnomR2.Text = Trim(dsData.Tables(0).Rows(0).Item("DOL"))
                End If

            Catch SQLexc As Exception
                MsgError("Ошибка чтения информации из таблицы UPOLNOMR. " & vbCrLf & _
                                      SQLexc.ToString, Me.Text)
            Finally
                gConString.Close()
            End Try
        End If

    End Sub

    '-------------------------------------------------------
    'Процедура                                           Read_UpolnomB
    '-------------------------------------------------------
    'Назначение     : Чтение информации о доверенных лицах от банка
    '-------------------------------------------------------
    Private Sub Read_UpolnomB()
        ' Only one bank-side person is read, so this DataSet is filled once and never cleared.
        Dim dsData As New DataSet

        'Загрузка доверенного лица от банка
        If CurUpolnomBID > 0 Then
            Try

                ' The bank-side procedure takes only the bank id and the person id; no resident id
                ' is passed.
                Dim strSQL As String = "EXECUTE UPOLNOMB_SEL_BY_ID " & _
                                " @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & _
                                ", @UPOLNOMB_ID = " & CurUpolnomBID.ToString

                Dim daUPOLNOMB As New SqlDataAdapter(strSQL, gConString)
                daUPOLNOMB.SelectCommand.CommandTimeout = gCommandTimeout
                daUPOLNOMB.Fill(dsData)

                'ФИО. Должность

                If IsDBNull(dsData.Tables(0).Rows(0).Item("FIO")) Then
                    ' Same null handling as the resident side: DBNull clears the field, and any
                    ' other value is trimmed and shown.
                    cmbFIOUpolnomB.Text = ""
                Else
                    cmbFIOUpolnomB.Text = Trim(dsData.Tables(0).Rows(0).Item("FIO"))
                End If


                If IsDBNull(dsData.Tables(0).Rows(0).Item("DOL")) Then
                    tbDOLUpolnomB.Text = ""
                Else
                    tbDOLUpolnomB.Text = Trim(dsData.Tables(0).Rows(0).Item("DOL"))
                End If

            Catch SQLexc As Exception
                ' The error is shown with the form caption and swallowed, so the caller continues
                ' normally.
                MsgError("Ошибка чтения информации из таблицы UPOLNOMB." & vbCrLf & _
                                        SQLexc.ToString, Me.Text)
            Finally
                gConString.Close()
            End Try
        End If


    End Sub


    '-------------------------------------------------------
    'Процедура		                           Load_GRAF_VOZVR
    '-------------------------------------------------------
    'Назначение     : Загрузка Графика возврата БК в гриды
    '-------------------------------------------------------

    Private Sub Load_GRAF_VOZVR()

        ' A fresh DataSet is created on each call and becomes the grid's DataSource, replacing the
        ' previous binding.
        Dim dsGRAF_VOZVR As New DataSet
        Dim i As Integer
        Dim newColumn As DataGridTextBoxColumn

        Try

            Dim strSQL As String = "EXECUTE GRAF_VOZV_SELECT " & _
                                    "@BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & _
                                    ", @RESIDENT_ID = " & _resident_id.ToString & _
                                    ", @PS_ID       = " & _ps_id.ToString

            Dim daGRAF_VOZVR As New SqlDataAdapter(strSQL, gConString)
            daGRAF_VOZVR.SelectCommand.CommandTimeout = gCommandTimeout
            ' The result table is named "GRAF_VOZVR" so that `DataMember` and the table style's
            ' `MappingName` both refer to it.
            daGRAF_VOZVR.Fill(dsGRAF_VOZVR, "GRAF_VOZVR")

            ' Styles are removed before rebinding so the old style isn't applied while the
            ' DataSource changes. The style is re-added after the columns are rebuilt.
            gridGRAF_VOZVR.TableStyles.Clear()
            gridGRAF_VOZVR.DataSource = dsGRAF_VOZVR
            gridGRAF_VOZVR.DataMember = "GRAF_VOZVR"


            ' Counts the column styles added below. `GetColNumberByName` receives this count
            ' together with the style to locate a column by name.
            tsgridGRAF_VOZVRColumnsCount = 0
            tsgridGRAF_VOZVR.GridColumnStyles.Clear()
            tsgridGRAF_VOZVR.AllowSorting = True
            tsgridGRAF_VOZVR.ReadOnly = True
            tsgridGRAF_VOZVR.ColumnHeadersVisible = False
            tsgridGRAF_VOZVR.MappingName = "GRAF_VOZVR"
            tsgridGRAF_VOZVR.RowHeadersVisible = True
            tsgridGRAF_VOZVR.AlternatingBackColor = Color.LightGray
            tsgridGRAF_VOZVR.BackColor = Color.WhiteSmoke
            tsgridGRAF_VOZVR.PreferredRowHeight = 19


            ' Edit and Delete are enabled only when the schedule has at least one row, because
            ' both act on the current grid row.
            If dsGRAF_VOZVR.Tables(0).Rows.Count > 0 Then
                btnEdit64.Enabled = True
                btnDel64.Enabled = True


            Else
                btnEdit64.Enabled = False
                btnDel64.Enabled = False
            End If

            ' Audit users always end up with Edit and Delete disabled, whatever the row count.
            If BCCAS.Current.User.IsAUDIT = True Then
                btnEdit64.Enabled = False
                btnDel64.Enabled = False
            End If

            'формирование столбцов таблицы

            For i = 0 To dsGRAF_VOZVR.Tables(0).Columns.Count - 1
                ' Each column gets its own read-only style, with DBNull shown as an empty string
                ' and left alignment unless a case overrides it.
                newColumn = New DataGridTextBoxColumn
                newColumn.ReadOnly = True
                newColumn.NullText = ""
                newColumn.Alignment = HorizontalAlignment.Left

                ' Only the five names listed get a column style; with a table style applied, any
                ' other column returned by the procedure is not shown. Names are trimmed before
                ' matching.
                Select Case Trim(dsGRAF_VOZVR.Tables(0).Columns(i).ColumnName)
                    Case "GRAF_ID"
                        newColumn.HeaderText = "GRAF_ID"
                        newColumn.MappingName = "GRAF_ID"
                        ' Width 0 hides the key column while keeping it in the styles, so the edit
                        ' handler can still read `GRAF_ID` from the current row.
                        newColumn.Width = 0
                        tsgridGRAF_VOZVR.GridColumnStyles.Add(newColumn)
                        tsgridGRAF_VOZVRColumnsCount += 1

                    Case "D_VOZV"
                        newColumn.HeaderText = "Дата погашения основного долга"
                        newColumn.MappingName = "D_VOZV"
                        newColumn.Width = 150
                        newColumn.Alignment = HorizontalAlignment.Center
                        ' Dates are shown as day.month.four-digit year, the same pattern used when
                        ' copying them into the text boxes.
                        newColumn.Format = "dd.MM.yyyy"
                        tsgridGRAF_VOZVR.GridColumnStyles.Add(newColumn)
                        tsgridGRAF_VOZVRColumnsCount += 1

                    Case "SUM_VOZV"
                        newColumn.HeaderText = "Сумма погашения основного долга"
                        newColumn.MappingName = "SUM_VOZV"
                        newColumn.Width = 150
                        newColumn.Alignment = HorizontalAlignment.Right
                        tsgridGRAF_VOZVR.GridColumnStyles.Add(newColumn)
                        tsgridGRAF_VOZVRColumnsCount += 1
                    Case "D_PROC"
                        newColumn.HeaderText = "Дата процентного платежа"
                        newColumn.MappingName = "D_PROC"
                        newColumn.Width = 150
                        newColumn.Alignment = HorizontalAlignment.Center
                        newColumn.Format = "dd.MM.yyyy"
                        tsgridGRAF_VOZVR.GridColumnStyles.Add(newColumn)
                        tsgridGRAF_VOZVRColumnsCount += 1
                    Case "SUM_PROC"
                        newColumn.HeaderText = "Сумма процентного платежа"
                        newColumn.MappingName = "SUM_PROC"
                        newColumn.Width = 150
                        newColumn.Alignment = HorizontalAlignment.Right
                        tsgridGRAF_VOZVR.GridColumnStyles.Add(newColumn)
                        tsgridGRAF_VOZVRColumnsCount += 1

                    Case "VALK"
                        ' Holds the currency code, which is later matched against the `cmbVALK64`
                        ' items.
                        newColumn.HeaderText = "Код валюты цены"
                        newColumn.MappingName = "VALK"
                        newColumn.Width = 100
                        newColumn.Alignment = HorizontalAlignment.Center
                        tsgridGRAF_VOZVR.GridColumnStyles.Add(newColumn)
                        tsgridGRAF_VOZVRColumnsCount += 1

                End Select

            Next

            gridGRAF_VOZVR.TableStyles.Clear()
            ' The style's `MappingName` equals the `DataMember`, so the grid uses these column
            ' styles for the bound table.
            gridGRAF_VOZVR.TableStyles.Add(tsgridGRAF_VOZVR)

            ' `CurrentRowIndex` is -1 for an empty result, in which case the edit fields keep
            ' their previous contents.
            If gridGRAF_VOZVR.CurrentRowIndex >= 0 Then
                ' Selects and highlights the first row. The fields below are read from
                ' `CurrentRowIndex`, which points at the current row after the rebind.
                gridGRAF_VOZVR.Select(0)

                ' Each field is read by column name through `GetColNumberByName`, so the order of
                ' columns returned by the procedure does not matter.
                If IsDBNull(gridGRAF_VOZVR(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "D_VOZV"))) Then
                    tbD_VOZV.Text = ""
                Else
                    ' The value goes through `CDate` and is reformatted, so the text box gets the
                    ' same dd.MM.yyyy text the grid shows.
                    tbD_VOZV.Text = Format(CDate(gridGRAF_VOZVR(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "D_VOZV"))), "dd.MM.yyyy")
                End If

                If IsDBNull(gridGRAF_VOZVR(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "SUM_VOZV"))) Then
                    tbSUM_VOZV.Text = ""
                Else
                    ' The sum is assigned through implicit conversion to String, without any
                    ' explicit number format.
                    tbSUM_VOZV.Text = (gridGRAF_VOZVR(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "SUM_VOZV")))
                End If

                If IsDBNull(gridGRAF_VOZVR(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "D_PROC"))) Then
                    tbD_PROC.Text = ""
                Else
                    tbD_PROC.Text = Format(CDate(gridGRAF_VOZVR(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "D_PROC"))), "dd.MM.yyyy")
                End If

                If IsDBNull(gridGRAF_VOZVR(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "SUM_PROC"))) Then
                    tbSUM_PROC.Text = ""
                Else
                    tbSUM_PROC.Text = (gridGRAF_VOZVR(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "SUM_PROC")))
                End If

                If IsDBNull(gridGRAF_VOZVR(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "VALK"))) Then
                    ' A DBNull currency clears the combo selection.
                    cmbVALK64.SelectedIndex = -1
                Else
                    ' `FindStringExact` returns -1 when no item matches the trimmed code, which
                    ' also leaves the combo with no selection.
                    cmbVALK64.SelectedIndex = cmbVALK64.FindStringExact(Trim(gridGRAF_VOZVR(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "VALK"))))
                End If

            End If

        Catch SQLexc As Exception
            MsgError("Ошибка чтения информации из таблицы GRAF_VOZVR. " & vbCrLf & _
                                     SQLexc.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Sub
#End Region

#Region "Обработка возврата"

    '-----------------------------------------------------
    'Процедура        		                     btnAdd64_Click
    '-----------------------------------------------------
    'Назначение     : Добавление строки в График возврата
    '-----------------------------------------------------

    Private Sub btnAdd64_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd64.Click
        ' Receives the single result row that carries the procedure's return code.
        Dim dsDATA As New DataSet
        Dim RC As Integer

        ' Nothing is sent to the database unless `Check_GRAF_VOZVR` returns True.
        If (Check_GRAF_VOZVR() = True) Then

            Try

                ' Dates and sums are passed through `FormatDateForSQL` and `FormatSumForSQL`. An
                ' empty currency becomes the literal NULL; otherwise the command refers to the
                ' `@VALK` parameter bound below. `@GRAF_ID` and `@RC` are sent as 0.
                Dim strSQL As String = "EXECUTE GRAF_VOZV_INSERT " & _
                                        "@BANK_ID       = " & BCCAS.Current.Bank.ID.ToString & _
                                        ", @RESIDENT_ID   = " & _resident_id.ToString & _
                                        ", @PS_ID         = " & _ps_id.ToString & _
                                        ", @D_VOZV        = " & FormatDateForSQL(tbD_VOZV.Text) & _
                                        ", @SUM_VOZV      = " & FormatSumForSQL(tbSUM_VOZV.Text.Trim) & _
                                        ", @D_PROC        = " & FormatDateForSQL(tbD_PROC.Text) & _
                                        ", @SUM_PROC      = " & FormatSumForSQL(tbSUM_PROC.Text.Trim) & _
                                        ", @UID		   = " & BCCAS.Current.User.UID.ToString & _
                                        ", @VALK          = " & IIf(Len(Trim(cmbVALK64.Text)) = 0, "NULL", "@VALK") & ", " & _
                                        " @GRAF_ID       = 0," & _
                                          " @RC            = 0"
                Dim adpAddRecGRAF_VOZVR As New SqlDataAdapter(strSQL, gConString)
                ' The parameter is added even when the text contains NULL instead of `@VALK`. The
                ' currency code is the only value passed as a bound parameter.
                adpAddRecGRAF_VOZVR.SelectCommand.Parameters.AddWithValue("@VALK", Trim(cmbVALK64.Text))

                adpAddRecGRAF_VOZVR.SelectCommand.CommandTimeout = gCommandTimeout
                adpAddRecGRAF_VOZVR.Fill(dsDATA)

                ' The outcome is read from the `RC` column of the first row in the first result
                ' table. A missing row or column ends in the Catch.
                RC = dsDATA.Tables(0).Rows(0).Item("RC")

                ' 0 means success and the listed codes each show their own message. Any other code
                ' shows nothing.
                Select Case RC
                    Case 0
                        MsgBox("        Возврат добавлен.", MsgBoxStyle.Information, Me.Text)

                    Case 10 'Ошибка при добавлении возврата
                        MsgError("Ошибка при добавлении возврата.", Me.Text)
                    Case 20 'Ошибка при вычислении идентификатора
                        MsgError("Ошибка при вычислении идентификатора.", Me.Text)
                    Case 50 'Код валюты отсутствует в справочнике
                        MsgError("Код валюты отсутствует в справочнике.", Me.Text)
                    Case 100 'Ошибка при регистрации события 
                        MsgError("Ошибка при регистрации события.", Me.Text)
                    Case 200 'Ошибка при записи даты коррекции в Паспорт сделки.
                        MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Me.Text)
                End Select

                ' The schedule is reloaded whatever `RC` was, so the grid and fields always
                ' reflect the database and the first row is selected again.
                Load_GRAF_VOZVR()

                tbD_VOZV.Focus()

            Catch SQLexc As Exception
                MsgError("Ошибка при добавлении возврата." & vbCrLf & _
                              SQLexc.ToString, Me.Text)

            Finally
                gConString.Close()
            End Try

        End If
    End Sub

    '----------------------------------------------------------
    'Процедура		                               btnEdit64_Click
    '----------------------------------------------------------
    'Назначение      : Редактирование строки в Графике возврата
    '----------------------------------------------------------

    Private Sub btnEdit64_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit64.Click
        Dim dsDATA As New DataSet
        Dim RC As Integer


        ' Same gate as add: the update runs only when `Check_GRAF_VOZVR` returns True.
        If Check_GRAF_VOZVR() Then

            Try
                ' `GRAF_ID` is taken from the hidden column of the current grid row. Edit is only
                ' enabled when `Load_GRAF_VOZVR` found rows, so that row normally exists.
                Dim strSQLDel As String = "EXECUTE GRAF_VOZV_UPDATE " & _
                                  "@BANK_ID       = " & BCCAS.Current.Bank.ID.ToString & _
                                  ", @RESIDENT_ID   = " & _resident_id.ToString & _
                                  ", @PS_ID         = " & _ps_id.ToString & _
                                  ", @GRAF_ID       = " & Trim(gridGRAF_VOZVR(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "GRAF_ID"))) & _
                                  ", @D_VOZV        = " & FormatDateForSQL(tbD_VOZV.Text) & _
                                  ", @SUM_VOZV      = " & FormatSumForSQL(tbSUM_VOZV.Text.Trim) & _
                                  ", @D_PROC        = " & FormatDateForSQL(tbD_PROC.Text) & _
                                  ", @SUM_PROC      = " & FormatSumForSQL(tbSUM_PROC.Text.Trim) & _
                                  ", @VALK          = " & IIf(Len(Trim(cmbVALK64.Text)) = 0, "NULL", "@VALK") & ", " & _
                                  " @UID		    = " & BCCAS.Current.User.UID.ToString & "," & _
                                  " @RC            = 0"
                Dim adpDelRecGRAF_VOZVR As New SqlDataAdapter(strSQLDel, gConString)
                ' As in add, `@VALK` is always bound, but it is used only when the currency text
                ' is non-empty.
                adpDelRecGRAF_VOZVR.SelectCommand.Parameters.AddWithValue("@VALK", Trim(cmbVALK64.Text))

                adpDelRecGRAF_VOZVR.SelectCommand.CommandTimeout = gCommandTimeout
                adpDelRecGRAF_VOZVR.Fill(dsDATA)

                ' The return code again comes from the `RC` column of the first result row.
                RC = dsDATA.Tables(0).Rows(0).Item("RC")

                ' Update handles only codes 0, 10, 100 and 200; a different code shows no message.
                Select Case RC
                    Case 0
                        MsgBox("Возврат изменён.", MsgBoxStyle.Information, Me.Text)

                    Case 10 'Ошибка при редактировании возврата
                        MsgError("Ошибка при редактировании возврата.", Me.Text)
                    Case 100 'Ошибка при регистрации события 
                        MsgError("Ошибка при регистрации события.", Me.Text)
                    Case 200 'Ошибка при записи даты коррекции в Паспорт сделки.
                        MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Me.Text)
                End Select

                ' Reloading moves the selection back to the first row, so the edit fields no
                ' longer show the edited row unless it comes first.
                Load_GRAF_VOZVR()
                tbD_VOZV.Focus()

            Catch SQLexc As Exception
                ' Any exception, including a missing result row, is reported here. The connection
                ' is closed in Finally.
                MsgError("Ошибка при изменении возврата." & vbCrLf & _
                              SQLexc.ToString, Me.Text)
            Finally
                gConString.Close()
            End Try

        End If

    End Sub
#End Region

End Class

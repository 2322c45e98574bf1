' Adds, edits and lists payment schedule rows and deletes rows from a second schedule on a credit
' form, and validates that second schedule's input fields. Each button handler builds an EXECUTE
' text for a stored procedure and runs it with SqlDataAdapter.Fill on gConString. It then reads
' the RC column of the first returned row and maps known codes to messages. On success or an
' unlisted code it reloads the grid. Every procedure call shares the same keys: the current bank
' ID, _resident_id, _ps_id and the current user UID. Grid cells are located by column name through
' TSGrids.GetColNumberByName, so the column-count fields must match the table style the loader
' last built.
Imports BCCAS.PASPORT

Partial Public Class FrmPS_Credit
    Inherits System.Windows.Forms.Form

#Region " tsgridGRAF_PLAT "

#End Region

#Region " tsgridGRAF_VOZVR "

#End Region

#Region " Btn64  Удаление возврата "

    ''' <summary>
    ''' Deletes the selected row of gridGRAF_VOZVR through GRAF_VOZV_DELETE after the user confirms.
    ''' Codes 10, 100 and 200 show an error and leave the fields and grid unchanged. Code 0, or any
    ''' unlisted code, clears the input fields and reloads the grid.
    ''' </summary>
    Private Sub btnDel64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel64.Click

        Dim ds As New DataSet
        Dim myDataAdapter As SqlClient.SqlDataAdapter
        Dim tmpCmd As String

        ' The GRAF_ID cell is found by name, not by position, so the hidden column's place in the
        ' style does not matter; a value of zero or less is treated as no selection.
        If gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, _
            tsgridGRAF_VOZVRColumnsCount, "GRAF_ID")) <= 0 Then

            MsgBox("Возврат не выбран.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub

        End If

        ' DefaultButton2 makes Cancel the default, so pressing Enter on the prompt does not
        ' delete.
        If MsgBox("Вы действительно хотите удалить возврат ?", _
        MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Ok Then

            Try

                ' The ID, user and key values are placed into the text directly, and @RC = 0 is
                ' passed as a literal; the procedure's result code is read back from the returned
                ' row, not from an output parameter.
                tmpCmd = "EXECUTE GRAF_VOZV_DELETE " & _
                    " @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & ", " & _
                    "@RESIDENT_ID = " & _resident_id.ToString & ", " & _
                    "@PS_ID       = " & _ps_id.ToString & ", " & _
                    "@GRAF_ID     = " & gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, _
                    TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "GRAF_ID")) & "," & _
                    " @UID		   = " & BCCAS.Current.User.UID.ToString & "," & _
                    " @RC          = 0"

                myDataAdapter = New SqlClient.SqlDataAdapter(tmpCmd, gConString)
                ds.Clear()
                myDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
                myDataAdapter.Fill(ds)

                ' This assumes the procedure returns at least one table with a row holding RC; if
                ' it does not, the indexing throws and the Catch below reports it.
                Select Case CInt(ds.Tables(0).Rows(0).Item("RC"))

                    Case 10
                        MsgError("Ошибка при удалении возврата.", Me.Text)
                        Exit Sub
                    Case 100
                        MsgError("Ошибка при регистрации события.", Me.Text)
                        Exit Sub
                    Case 200
                        MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Me.Text)
                        Exit Sub
                    Case 0
                        MsgBox("        Возврат удален.", MsgBoxStyle.Information, Me.Text)
                End Select

                ' The fields are emptied so they no longer show values from the deleted row;
                ' SelectedIndex -1 leaves the currency combo with no selection.
                tbD_VOZV.Text = ""
                tbSUM_VOZV.Text = ""
                tbD_PROC.Text = ""
                tbSUM_PROC.Text = ""
                cmbVALK64.SelectedIndex = -1

                Call Load_GRAF_VOZVR()

                tbD_VOZV.Focus()

            Catch ex As Exception
                MsgError("Ошибка при удалении информации о возврате." & ControlChars.NewLine & ex.ToString, Me.Text)
            Finally
                ' Finally also runs on the Exit Sub paths inside Try, so the connection is closed
                ' after every outcome.
                gConString.Close()
            End Try

        End If

    End Sub

#End Region

#Region " Btn64  Проверка заполнения полей "

    ''' <summary>
    ''' Returns True only if every check passes. Each failed check beeps, shows a message, moves
    ''' focus to the offending control and exits, keeping the False set at the start. The checks run
    ''' in this order: currency code, currency name, all four fields blank, principal date without
    ''' sum, then the principal pair and the interest pair.
    ''' </summary>
    Private Function Check_GRAF_VOZVR() As Boolean

        Check_GRAF_VOZVR = False

        If Len(Trim(cmbVALK64.Text)) = 0 Then

            Beep()
            MsgBox("Отсутствует код валюты цены контракта.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            cmbVALK64.Focus()

            Exit Function

        ElseIf Len(Trim(cmbNameVALK64.Text)) = 0 Then

            Beep()
            MsgBox("Код валюты документа отсутствует в справочнике.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            cmbVALK64.Focus()

            Exit Function

        ElseIf Len(Trim(tbD_VOZV.Text)) = 0 And _
        Len(Trim(tbSUM_VOZV.Text)) = 0 And _
        Len(Trim(tbD_PROC.Text)) = 0 And _
        Len(Trim(tbSUM_PROC.Text)) = 0 Then

            Beep()
            MsgBox("Заполните поля ввода.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            tbD_VOZV.Focus()

            Exit Function

        ElseIf Len(Trim(tbD_VOZV.Text)) <> 0 AndAlso _
        Len(Trim(tbSUM_VOZV.Text)) = 0 Then

            Beep()
            MsgBox("Отсутствует сумма платежа (в погашение основного долга).", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            TabPS_Credit.SelectedTab = TabGRAF_VOZVRAT
            tbSUM_VOZV.Focus()

            Exit Function

        End If

        ' The principal sum must parse and be positive. For example, "0" fails the <= 0 test, and
        ' "abc" makes CDbl throw into the Catch, which shows the same message. CDbl follows the
        ' current culture, so the decimal separator depends on the system settings.
        If Len(Trim(tbSUM_VOZV.Text)) <> 0 Then
            Try
                If CDbl(tbSUM_VOZV.Text) <= 0 Then

                    Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                    TabPS_Credit.SelectedTab = TabGRAF_VOZVRAT
                    tbSUM_VOZV.Focus()

                    Exit Function

                End If
            Catch ex As Exception
                ' Text that CDbl cannot convert ends the check as failed, with a message shown.
                Beep()
                MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                TabPS_Credit.SelectedTab = TabGRAF_VOZVRAT
                tbSUM_VOZV.Focus()
                Exit Function
            End Try
            ' Together with the earlier date-without-sum branch, this makes the principal date and
            ' sum required as a pair: either both are filled or neither is.
            If Len(Trim(tbD_VOZV.Text)) = 0 Then

                Beep()
                MsgBox("Некорректная дата (в погашение основного долга).", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                TabPS_Credit.SelectedTab = TabGRAF_VOZVRAT
                tbD_VOZV.Focus()

                Exit Function

            End If
        End If
        ' The interest fields follow the same pairing: a date needs a sum here, and a sum needs a
        ' date further down.
        If Len(Trim(tbD_PROC.Text)) <> 0 AndAlso Len(Trim(tbSUM_PROC.Text)) = 0 Then

            Beep()
            MsgBox("Отсутствует сумма (в счёт процентных платежей).", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            TabPS_Credit.SelectedTab = TabGRAF_VOZVRAT
            tbSUM_PROC.Focus()

            Exit Function

        End If
        ' The interest sum has the same parse and positive-value rule as the principal sum, with
        ' the same message for both failure kinds.
        If Len(Trim(tbSUM_PROC.Text)) <> 0 Then
            Try
                If CDbl(tbSUM_PROC.Text) <= 0 Then

                    Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                    TabPS_Credit.SelectedTab = TabGRAF_VOZVRAT
                    tbSUM_PROC.Focus()

                    Exit Function

                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                TabPS_Credit.SelectedTab = TabGRAF_VOZVRAT
                tbSUM_PROC.Focus()
                Exit Function
            End Try
            If Len(Trim(tbD_PROC.Text)) = 0 Then

                Beep()
                MsgBox("Некорректная дата (в счёт процентных платежей).", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                TabPS_Credit.SelectedTab = TabGRAF_VOZVRAT
                tbD_PROC.Focus()

                Exit Function

            End If
        End If

        ' Reached only when no Exit Function path ran.
        Check_GRAF_VOZVR = True

    End Function

#End Region

#Region " Btn63  Чтение гравика "

    ''' <summary>
    ''' Runs GRAF_PLAT_SELECT and binds the result as table "GRAF_PLAT" to gridGRAF_PLAT. It then
    ''' rebuilds tsgridGRAF_PLAT, where only GRAF_ID, D_PLAT, SUMK and VALK get column styles, so
    ''' any other returned column is not shown. Finally it copies the first row into the input
    ''' fields.
    ''' </summary>
    Private Sub Load_GRAF_PLAT()

        Dim ds As New DataSet
        Dim myDataAdapter As SqlClient.SqlDataAdapter
        Dim tmpCmd As String
        Dim i As Integer

        Try

            tmpCmd = "EXECUTE GRAF_PLAT_SELECT  @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & ", " & _
                "@RESIDENT_ID = " & _resident_id.ToString & ", " & _
                "@PS_ID       = " & _ps_id.ToString

            myDataAdapter = New SqlClient.SqlDataAdapter(tmpCmd, gConString)
            myDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            myDataAdapter.Fill(ds, "GRAF_PLAT")

            ' Old styles are cleared before the data source changes; the rebuilt style is added
            ' back only after its columns are set up.
            gridGRAF_PLAT.TableStyles.Clear()
            gridGRAF_PLAT.DataSource = ds
            gridGRAF_PLAT.DataMember = "GRAF_PLAT"

            ' The count restarts at zero and counts only the styles actually added, so
            ' GetColNumberByName searches just these columns.
            tsgridGRAF_PLATColumnsCount = 0
            tsgridGRAF_PLAT.GridColumnStyles.Clear()
            tsgridGRAF_PLAT.AllowSorting = True
            tsgridGRAF_PLAT.ReadOnly = True
            tsgridGRAF_PLAT.ColumnHeadersVisible = False
            tsgridGRAF_PLAT.MappingName = "GRAF_PLAT"
            tsgridGRAF_PLAT.RowHeadersVisible = True
            tsgridGRAF_PLAT.AlternatingBackColor = Color.LightGray
            tsgridGRAF_PLAT.BackColor = Color.WhiteSmoke
            tsgridGRAF_PLAT.PreferredRowHeight = 19

            ' Edit and delete are enabled only when rows exist.
            If ds.Tables(0).Rows.Count <= 0 Then
                btnEdit63.Enabled = False
                btnDel63.Enabled = False
            Else
                btnEdit63.Enabled = True
                btnDel63.Enabled = True
            End If

            ' For audit users this overrides the row check, so edit and delete stay disabled even
            ' when there are rows.
            If BCCAS.Current.User.IsAUDIT Then
                btnEdit63.Enabled = False
                btnDel63.Enabled = False
            End If

            ' Styles are added in the order the procedure returns its columns, so column positions
            ' follow that order and are looked up by name rather than fixed.
            For i = 0 To ds.Tables(0).Columns.Count - 1

                Dim ts As New DataGridTextBoxColumn

                ts.ReadOnly = True
                ts.NullText = ""
                ts.Alignment = HorizontalAlignment.Left

                Select Case Trim(ds.Tables(0).Columns(i).ColumnName)

                    Case "GRAF_ID"
                        ts.HeaderText = "GRAF_ID"
                        ts.MappingName = "GRAF_ID"
                        ' Width 0 hides GRAF_ID but keeps it in the style, so the update handler
                        ' can still read it by name.
                        ts.Width = 0
                        tsgridGRAF_PLAT.GridColumnStyles.Add(ts)
                        tsgridGRAF_PLATColumnsCount += 1

                    Case "D_PLAT"
                        ts.HeaderText = "Дата платежа"
                        ts.MappingName = "D_PLAT"
                        ts.Width = 150
                        ts.Alignment = HorizontalAlignment.Center
                        ts.Format = "dd.MM.yyyy"
                        tsgridGRAF_PLAT.GridColumnStyles.Add(ts)
                        tsgridGRAF_PLATColumnsCount += 1

                    Case "SUMK"
                        ts.HeaderText = "Сумма платежа"
                        ts.MappingName = "SUMK"
                        ts.Width = 150
                        ts.Alignment = HorizontalAlignment.Right
                        tsgridGRAF_PLAT.GridColumnStyles.Add(ts)
                        tsgridGRAF_PLATColumnsCount += 1

                    Case "VALK"
                        ts.HeaderText = "Код валюты цены"
                        ts.MappingName = "VALK"
                        ts.Width = 100
                        ts.Alignment = HorizontalAlignment.Center
                        tsgridGRAF_PLAT.GridColumnStyles.Add(ts)
                        tsgridGRAF_PLATColumnsCount += 1

                End Select

            Next

            gridGRAF_PLAT.TableStyles.Clear()
            gridGRAF_PLAT.TableStyles.Add(tsgridGRAF_PLAT)

            ' The first row's date, sum and currency are copied into the inputs, so an edit starts
            ' from the shown values. CDate throws on a null date, and the Catch reports it.
            If gridGRAF_PLAT.CurrentRowIndex >= 0 Then

                gridGRAF_PLAT.Select(0)

                tbD_PLAT.Text = Format(CDate(gridGRAF_PLAT.Item(gridGRAF_PLAT.CurrentRowIndex, _
                    TSGrids.GetColNumberByName(tsgridGRAF_PLAT, tsgridGRAF_PLATColumnsCount, "D_PLAT"))), "dd.MM.yyyy")

                tbSUMP.Text = gridGRAF_PLAT.Item(gridGRAF_PLAT.CurrentRowIndex, _
                    TSGrids.GetColNumberByName(tsgridGRAF_PLAT, tsgridGRAF_PLATColumnsCount, "SUMK"))

                ' FindStringExact returns -1 when the code is not in the combo list, which leaves
                ' the combo with no selection.
                CmbVALK63.SelectedIndex = CmbVALK63.FindStringExact(gridGRAF_PLAT.Item(gridGRAF_PLAT.CurrentRowIndex, _
                    TSGrids.GetColNumberByName(tsgridGRAF_PLAT, tsgridGRAF_PLATColumnsCount, "VALK")))

            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы GRAF_PLAT." & ControlChars.NewLine & ex.ToString, Me.Text)
        Finally
            ' The connection is closed on both the success and the error path.
            gConString.Close()
        End Try

    End Sub

#End Region

#Region " Btn63  Добавление платежа "

    Private Sub btnAdd63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd63.Click

        Dim ds As New DataSet
        Dim myDataAdapter As SqlClient.SqlDataAdapter
        Dim tmpCmd As String
        Dim l_RC As Integer

        If Check_GRAF_PLAT() = True Then

            Try

                tmpCmd = "EXECUTE GRAF_PLAT_INSERT" & _
                " @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString & ", " & _
                "@RESIDENT_ID   = " & _resident_id.ToString & ", " & _
                "@PS_ID         = " & _ps_id.ToString & ", " & _
                "@D_PLAT        = " & FormatDateForSQL(tbD_PLAT.Text) & ", " & _
                "@SUMK          = " & FormatSumForSQL(tbSUMP.Text.Trim) & ", " & _
                "@VALK          = " & IIf(Len(Trim(CmbVALK63.Text)) = 0, "NULL", "@pVALK") & ", " & _
                " @UID		    = " & BCCAS.Current.User.UID.ToString & "," & _
                " @GRAF_ID       = 0," & _
                " @RC            = 0"

                myDataAdapter = New SqlClient.SqlDataAdapter(tmpCmd, gConString)
                myDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
                myDataAdapter.SelectCommand.Parameters.AddWithValue("@pVALK", Trim(CmbVALK63.Text))
                myDataAdapter.Fill(ds)

                ' RC is converted implicitly to Integer; a DBNull value throws, and the Catch
                ' reports it.
                l_RC = ds.Tables(0).Rows(0).Item("RC")

                Select Case l_RC

                    Case 0
                        MsgBox("        Платеж добавлен.", MsgBoxStyle.Information, Me.Text)
                    Case 10
                        MsgError("Ошибка при добавлении платежа.", Me.Text)
                        Exit Sub
                    Case 20
                        MsgError("Ошибка при вычислении идентификатора платежа.", Me.Text)
                        Exit Sub
                    Case 50
                        MsgError("Код валюты отсутствует в справочнике.", Me.Text)
                        Exit Sub
                    Case 100
                        MsgError("Ошибка при регистрации события.", Me.Text)
                        Exit Sub
                    Case 200
                        MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Me.Text)
                        Exit Sub
                End Select

                ' Reloading refreshes the grid, the column count and the input fields from the new
                ' first row.
                Call Load_GRAF_PLAT()

                tbD_PLAT.Focus()

            Catch ex As Exception
                MsgError("Ошибка при добавлении платежа." & ControlChars.NewLine & ex.ToString, Me.Text)
            Finally
                gConString.Close()
            End Try

        End If

    End Sub

#End Region

#Region " Btn63  Изменение платежа "

    ''' <summary>
    ''' Updates the selected schedule row through GRAF_PLAT_UPDATE, with the same validation and
    ''' currency parameter as the insert. Here a currency code missing from the reference list
    ''' returns 40, where the insert returns 50.
    ''' </summary>
    Private Sub btnEdit63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit63.Click

        Dim ds As New DataSet
        Dim myDataAdapter As SqlClient.SqlDataAdapter
        Dim tmpCmd As String

        Dim l_RC As Integer

        If Check_GRAF_PLAT() = True Then

            Try

                tmpCmd = "EXECUTE GRAF_PLAT_UPDATE @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString & ", " & _
                "@RESIDENT_ID   = " & _resident_id.ToString & ", " & _
                "@PS_ID         = " & _ps_id.ToString & ", " & _
                "@GRAF_ID       = " & Trim(CStr(gridGRAF_PLAT.Item(gridGRAF_PLAT.CurrentRowIndex, _
                 TSGrids.GetColNumberByName(tsgridGRAF_PLAT, tsgridGRAF_PLATColumnsCount, "GRAF_ID")))) & ", " & _
                 "@D_PLAT        = " & FormatDateForSQL(tbD_PLAT.Text) & ", " & _
                 "@SUMK          = " & FormatSumForSQL(tbSUMP.Text.Trim) & ", " & _
                 "@VALK          = " & IIf(Len(Trim(CmbVALK63.Text)) = 0, "NULL", "@pVALK") & ", " & _
                 " @UID		   = " & BCCAS.Current.User.UID.ToString & "," & _
                 " @RC            = 0"

                myDataAdapter = New SqlClient.SqlDataAdapter(tmpCmd, gConString)
                myDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
                myDataAdapter.SelectCommand.Parameters.AddWithValue("@pVALK", Trim(CmbVALK63.Text))
                myDataAdapter.Fill(ds)

                l_RC = ds.Tables(0).Rows(0).Item("RC")

                Select Case l_RC

                    Case 0
                        MsgBox("        Платеж изменен.", MsgBoxStyle.Information, Me.Text)
                    Case 10
                        MsgError("Ошибка при редактировании платежа.", Me.Text)
                        Exit Sub
                    Case 40
                        MsgError("Кода валюты нет в справочнике.", Me.Text)
                        Exit Sub
                    Case 100
                        MsgError("Ошибка при регистрации события.", Me.Text)
                        Exit Sub
                    Case 200
                        MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Me.Text)
                        Exit Sub
                End Select

                ' As with the insert, the grid is reloaded only after code 0 or an unlisted code;
                ' the error codes exit before this line.
                Call Load_GRAF_PLAT()

                tbD_PLAT.Focus()

            Catch ex As Exception
                MsgError("Ошибка при изменении платежа." & ControlChars.NewLine & ex.ToString, Me.Text)
            Finally
                ' The connection is closed on every path, including the early exits for error
                ' codes.
                gConString.Close()
            End Try

        End If


    End Sub
#End Region

End Class

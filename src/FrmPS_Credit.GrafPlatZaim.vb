' Maintains the payment schedule and the loan list of a credit deal passport form: it deletes a
' scheduled payment, validates payment input, loads loans into a styled grid, and inserts or
' updates a loan. Each database action builds an EXECUTE statement for a stored procedure from the
' current bank ID, _resident_id, _ps_id and the user's UID. It fills a DataSet through an
' SqlDataAdapter on the shared gConString, branches on the RC column of the first returned row,
' and closes gConString in Finally. After a successful change the handlers reload the affected
' grid (Load_GRAF_PLAT or Load_ZAIM). Load_ZAIM rebuilds the column styles and
' tsgridZAIMColumnsCount, which later GetColNumberByName lookups on the loan grid rely on.
Imports System.Data.SqlClient
Imports ELSANOR.Common
Imports System.Web

Partial Public Class FrmPS_Credit
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Deletes the payment in the current schedule grid row after the user confirms, then clears
    ''' the payment inputs and reloads the schedule.
    ''' </summary>
    Private Sub btnDel63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel63.Click
        Dim ds As New DataSet

        ' Проверка возможности удаления строки из Invoce
        If gridGRAF_PLAT.Item(gridGRAF_PLAT.CurrentRowIndex, GetColNumberByName(tsgridGRAF_PLAT, tsgridGRAF_PLATColumnsCount, "GRAF_ID")) <= 0 Then
            MsgBox("Платеж не выбран.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        ' DefaultButton2 makes Cancel the default button, so pressing Enter does not delete; only
        ' OK continues past this check.
        If MsgBox("Вы действительно хотите удалить платеж ?", MsgBoxStyle.OkCancel + _
         MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Ok Then
        Else
            Exit Sub
        End If

        Try
            'RcMessage
            '0  -  Строка в таблице удалена
            '10 -  Ошибка при удалении строки в таблице.
            '100 -  Ошибка при регистрации события.
            '200 - Ошибка при записи даты коррекции в Паспорт сделки

            Dim sSQLString As String = "EXECUTE GRAF_PLAT_DELETE " & _
                                        " @BANK_ID     = " & _
                                                BCCAS.Current.Bank.ID.ToString & _
                                             ", @RESIDENT_ID = " & _resident_id.ToString & _
                                             ", @PS_ID       = " & _ps_id.ToString & _
                                             ", @GRAF_ID     = " & gridGRAF_PLAT.Item(gridGRAF_PLAT.CurrentRowIndex, GetColNumberByName(tsgridGRAF_PLAT, tsgridGRAF_PLATColumnsCount, "GRAF_ID")) & "," & _
                                             " @UID" & vbTab & vbTab & "   = " & BCCAS.Current.User.UID.ToString & "," & _
                                             " @RC          = 0"

            ' The procedure returns a result set whose first row carries RC, which Fill loads into
            ' ds.Tables(0); GRAF_ID is read again from the current grid row when the command text
            ' is built.
            Dim da As New SqlDataAdapter(sSQLString, gConString)
            ds.Clear()
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds)

            ' RC 10, 100 and 200 show an error and leave before the inputs are cleared, so the
            ' user's values stay on screen; RC 0 and any unlisted code fall through to the
            ' clear-and-reload steps, with a message only for 0.
            Select Case CInt(ds.Tables(0).Rows(0).Item("RC"))

                Case 10
                    MsgError("Ошибка при удалении платежа.", Me.Text)
                    Exit Sub
                Case 100
                    MsgError("Ошибка при регистрации события.", Me.Text)
                    Exit Sub
                Case 200
                    MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Me.Text)
                    Exit Sub
                Case 0
                    MsgBox("        Платёж удален.", MsgBoxStyle.Information, Me.Text)
            End Select

            tbD_PLAT.Text = ""
            tbSUMP.Text = ""
            ' SelectedIndex -1 leaves the currency combo with no item selected.
            CmbVALK63.SelectedIndex = -1

            ' The reload removes the deleted payment from the grid; focus then returns to the date
            ' box, ready for the next entry.
            Load_GRAF_PLAT()
            tbD_PLAT.Focus()

        Catch ex As Exception
            MsgError("Ошибка при удалении информации о платеже." & vbCrLf & ex.ToString, Me.Text)
        Finally
            ' Finally runs on every path, including the Exit Sub branches inside Try, so the
            ' connection is closed after each attempt.
            gConString.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Validates the payment inputs in a fixed order and stops at the first failure, showing one
    ''' message and focusing the offending control; it returns True only when every check passes.
    ''' </summary>
    Private Function Check_GRAF_PLAT() As Boolean

        Dim bFlag As Boolean = True

        If Len(Trim(CmbVALK63.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует код валюты цены контракта.", MsgBoxStyle.Exclamation, Me.Text)
            CmbVALK63.Focus()
            bFlag = False
        ElseIf Len(Trim(cmbNameVALK63.Text)) = 0 Then
            Beep()
            MsgBox("Код валюты документа отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
            CmbVALK63.Focus()
            bFlag = False
        ElseIf Len(Trim(tbD_PLAT.Text)) = 0 Then
            Beep()
            MsgBox("Некорректная дата.", MsgBoxStyle.Exclamation, Me.Text)
            ' The payment tab is selected first so that the control receiving focus is visible.
            TabPS_Credit.SelectedTab = TabGrafPayment
            tbD_PLAT.Focus()
            bFlag = False
        ElseIf Len(Trim(tbSUMP.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует сумма платежа.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Credit.SelectedTab = TabGrafPayment
            tbSUMP.Focus()
            bFlag = False
        Else
            Try
                ' CDbl parses with the current culture: "0" or "-5" is rejected with a message,
                ' while text that cannot be parsed, such as "abc", throws.
                If CDbl(tbSUMP.Text) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabGrafPayment
                    tbSUMP.Focus()
                    bFlag = False
                End If
            Catch ex As Exception
                ' A parse failure returns False without a message and without moving focus.
                bFlag = False
            End Try

        End If

        Return bFlag
    End Function
    ''' <summary>
    ''' Loads the loans of the current passport into gridZAIM, rebuilds its column styles, sets the
    ''' edit and delete buttons, and copies the first loan into the edit controls.
    ''' </summary>
    Private Sub Load_ZAIM()

        Dim ds As New DataSet


        Try
            Dim sSQLString As String = "EXECUTE ZAIM_SELECT" & _
                                       " @BANK_ID     = " & _
                                               BCCAS.Current.Bank.ID.ToString & _
                                            ", @RESIDENT_ID = " & _resident_id.ToString & _
                                            ", @PS_ID       = " & _ps_id.ToString

            Dim da As New SqlDataAdapter(sSQLString, gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            ' The table is named "ZAIM" so that DataMember and the table style's MappingName refer
            ' to the same table.
            da.Fill(ds, "ZAIM")

            gridZAIM.TableStyles.Clear()

            gridZAIM.DataSource = ds
            gridZAIM.DataMember = "ZAIM"

            ' The column count is reset together with the styles because later lookups by column
            ' name are bounded by this count.
            tsgridZAIMColumnsCount = 0

            tsgridZAIM.GridColumnStyles.Clear()

            tsgridZAIM.AllowSorting = True
            tsgridZAIM.ReadOnly = True
            ' Row headers are shown but column headers are hidden, so the HeaderText values below
            ' do not appear on the grid.
            tsgridZAIM.ColumnHeadersVisible = False
            tsgridZAIM.MappingName = "ZAIM"
            tsgridZAIM.RowHeadersVisible = True
            tsgridZAIM.AlternatingBackColor = Color.LightGray
            tsgridZAIM.BackColor = Color.WhiteSmoke

            tsgridZAIM.PreferredRowHeight = 19

            ' Edit and delete are enabled only when at least one loan exists.
            If ds.Tables(0).Rows.Count <= 0 Then
                btnEdit68.Enabled = False
                btnDel68.Enabled = False
            Else
                btnEdit68.Enabled = True
                btnDel68.Enabled = True
            End If

            ' This check runs after the row-count check, so an audit user gets both buttons
            ' disabled whatever the row count.
            If BCCAS.Current.User.IsAUDIT = True Then
                btnEdit68.Enabled = False
                btnDel68.Enabled = False
            End If

            ' Only the six named columns get a style, in the order the result set returns them;
            ' other columns are not displayed. Each added style increments the count used by
            ' GetColNumberByName.
            For I As Integer = 0 To ds.Tables(0).Columns.Count - 1

                Dim tbColStyle As New DataGridTextBoxColumn
                tbColStyle.ReadOnly = True
                tbColStyle.NullText = ""

                tbColStyle.Alignment = HorizontalAlignment.Left

                Select Case Trim(ds.Tables(0).Columns.Item(I).ColumnName)

                    Case "NAMEP"
                        tbColStyle.HeaderText = "Наименование иностранного контрагента"
                        tbColStyle.MappingName = "NAMEP"
                        tbColStyle.Width = 200
                        tsgridZAIM.GridColumnStyles.Add(tbColStyle)
                        tsgridZAIMColumnsCount += 1

                    Case "ZAIM_ID"
                        tbColStyle.HeaderText = "ZAIM_ID"
                        tbColStyle.MappingName = "ZAIM_ID"
                        ' Width 0 hides the ID column while keeping it in the table style, so its
                        ' value can still be read by name from the current row.
                        tbColStyle.Width = 0
                        tsgridZAIM.GridColumnStyles.Add(tbColStyle)
                        tsgridZAIMColumnsCount += 1

                    Case "PARTNER_ID"
                        tbColStyle.HeaderText = "PARTNER_ID"
                        tbColStyle.MappingName = "PARTNER_ID"
                        tbColStyle.Width = 0
                        tsgridZAIM.GridColumnStyles.Add(tbColStyle)
                        tsgridZAIMColumnsCount += 1

                    Case "SUMP"
                        tbColStyle.HeaderText = "Сумма займа"
                        tbColStyle.MappingName = "SUMP"
                        tbColStyle.Width = 150
                        tbColStyle.Alignment = HorizontalAlignment.Right
                        tsgridZAIM.GridColumnStyles.Add(tbColStyle)
                        tsgridZAIMColumnsCount += 1

                    Case "SUM_PROC"
                        tbColStyle.HeaderText = "Доля в общей сумме кредита (займа)"
                        tbColStyle.MappingName = "SUM_PROC"
                        tbColStyle.Width = 150
                        tbColStyle.Alignment = HorizontalAlignment.Right
                        tsgridZAIM.GridColumnStyles.Add(tbColStyle)
                        tsgridZAIMColumnsCount += 1

                    Case "VALK"
                        tbColStyle.HeaderText = "Код валюты цены"
                        tbColStyle.MappingName = "VALK"
                        tbColStyle.Width = 100
                        tbColStyle.Alignment = HorizontalAlignment.Center
                        tsgridZAIM.GridColumnStyles.Add(tbColStyle)
                        tsgridZAIMColumnsCount += 1

                End Select

            Next

            ' The style list is cleared again right before the rebuilt style is attached, so the
            ' grid never holds two styles with the mapping name "ZAIM".
            gridZAIM.TableStyles.Clear()
            gridZAIM.TableStyles.Add(tsgridZAIM)

            ' CurrentRowIndex is non-negative only when the grid has rows; the first row is then
            ' selected and its values fill the edit controls.
            If gridZAIM.CurrentRowIndex >= 0 Then

                gridZAIM.Select(0)

                ' PARTNER_ID is matched exactly in the ID combo, and the name combo takes the same
                ' index, which relies on both combos listing the same partners in the same order.
                ' A missing ID gives -1, which clears both.
                cmbInPartner_ID.SelectedIndex = cmbInPartner_ID.FindStringExact(Trim(gridZAIM.Item(gridZAIM.CurrentRowIndex, GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "PARTNER_ID"))))
                cmbInPartner.SelectedIndex = cmbInPartner_ID.SelectedIndex

                ' Database nulls are shown as empty text rather than being assigned to the text
                ' box.
                If IsDBNull(gridZAIM.Item(gridZAIM.CurrentRowIndex, GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "SUMP"))) = True Then
                    tbSUMPZaim.Text = ""
                Else
                    tbSUMPZaim.Text = gridZAIM.Item(gridZAIM.CurrentRowIndex, GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "SUMP"))
                End If

                If IsDBNull(gridZAIM.Item(gridZAIM.CurrentRowIndex, GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "SUM_PROC"))) = True Then
                    tbSUM_PROCZaim.Text = ""
                Else
                    tbSUM_PROCZaim.Text = gridZAIM.Item(gridZAIM.CurrentRowIndex, GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "SUM_PROC"))
                End If


                ' FindString is a prefix match, unlike the exact match used for the partner, so
                ' the first currency item that begins with the VALK value is selected.
                cmbVALK68.SelectedIndex = cmbVALK68.FindString(Trim(gridZAIM.Item(gridZAIM.CurrentRowIndex, GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "VALK"))))

            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы ZAIM." & vbCrLf & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds a loan for the selected partner after Check_ZAIM accepts the inputs, then reloads the
    ''' loan grid.
    ''' </summary>
    Private Sub btnAdd68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd68.Click

        Dim ds As New DataSet

        ' Проверка возможности  ввода строки

        If Check_ZAIM() = False Then
            Exit Sub
        End If


        Try
            'RcMessage
            '0  -  Строка в таблице добавлена
            '10 -  Ошибка при добавлении строки в таблицу.
            '50 - Код вылюты отсутствует в классификаторе
            '100 -  Ошибка при регистрации события.
            '200 - Ошибка при записи даты коррекции в Паспорт сделки

            Dim sSQLString As String = "EXECUTE ZAIM_INSERT" & _
                                        " @BANK_ID       = " & _
                                                BCCAS.Current.Bank.ID.ToString & _
                                             ", @RESIDENT_ID   = " & _resident_id.ToString & _
                                             ", @PS_ID         = " & _ps_id.ToString & _
                                             ", @PARTNER_ID    = " & Trim(DS_InPartner.Tables(0).Rows(cmbInPartner_ID.SelectedIndex).Item("PARTNER_ID")) & _
                                             ", @VALK          = " & IIf(Len(Trim(cmbVALK68.Text)) = 0, "NULL", "@VALK_VALUE") & ", " & _
                                             " @SUMP          = " & IIf(Len(tbSUMPZaim.Text.Trim) = 0, "NULL", "@SUMP_VALUE") & "," & _
                                             " @SUM_PROC      = " & IIf(Len(tbSUM_PROCZaim.Text.Trim) = 0, "NULL", "@SUM_PROC_VALUE") & "," & _
                                             " @UID" & vbTab & vbTab & "     = " & BCCAS.Current.User.UID.ToString & "," & _
                                             " @RC            = 0," & _
                                             " @ZAIM_ID       = 0"

            ' Empty currency, amount or share fields are sent as the literal NULL; otherwise the
            ' text refers to a placeholder bound below. PARTNER_ID comes from the DS_InPartner row
            ' at cmbInPartner_ID.SelectedIndex. @VALK_VALUE is added in every case, while the
            ' amount placeholders are added only when the command text refers to them; amounts
            ' pass through FormatSumForSQL first.
            Dim da As New SqlDataAdapter(sSQLString, gConString)
            da.SelectCommand.Parameters.AddWithValue("@VALK_VALUE", Trim(cmbVALK68.Text))
            If Len(tbSUMPZaim.Text.Trim) <> 0 Then
                da.SelectCommand.Parameters.AddWithValue("@SUMP_VALUE", FormatSumForSQL(tbSUMPZaim.Text.Trim))
            End If
            If Len(tbSUM_PROCZaim.Text.Trim) <> 0 Then
                da.SelectCommand.Parameters.AddWithValue("@SUM_PROC_VALUE", FormatSumForSQL(tbSUM_PROCZaim.Text.Trim))
            End If
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds)

            ' Besides the codes listed above, RC 20 reports an ID calculation error. Only RC 0
            ' shows a success message, but any unlisted code also reaches the reload below.
            Select Case CInt(ds.Tables(0).Rows(0).Item("RC"))

                Case 0
                    MsgBox("        Кредит (займ) добавлен.", MsgBoxStyle.Information, Me.Text)

                Case 10
                    MsgError("Ошибка при добавлении кредита (займа).", Me.Text)
                    Exit Sub

                Case 20
                    MsgError("Ошибка при вычислении идентификатора.", Me.Text)
                    Exit Sub

                Case 50
                    MsgError("Код валюты отсутствует в классификаторе.", Me.Text)
                    Exit Sub

                Case 100
                    MsgError("Ошибка при регистрации события.", Me.Text)
                    Exit Sub

                Case 200
                    MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Me.Text)
                    Exit Sub


            End Select

            ' The reload reselects row 0, so the edit controls then show the first loan, which
            ' need not be the one just added.
            Load_ZAIM()
            cmbInPartner.Focus()

        Catch ex As Exception
            MsgError("Ошибка при добавлении кредита (займа)." & vbCrLf & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Updates the loan whose ZAIM_ID is in the current grid row with the values in the edit
    ''' controls; selecting a different grid row does not refresh those controls, so the values
    ''' saved are whatever the user last entered.
    ''' </summary>
    Private Sub btnEdit68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit68.Click

        Dim ds As New DataSet

        ' Проверка переменных при редактировании строки в Invoce
        If Check_ZAIM() = False Then
            Exit Sub
        End If


        Try
            'RcMessage
            '0  -  Строка в таблице обновлена
            '10 -  Ошибка при обновлении строки в таблице.
            '100 -  Ошибка при регистрации события.
            '200 - Ошибка при записи даты коррекции в Паспорт сделки
            Dim sSQLString As String = "EXECUTE ZAIM_UPDATE" & _
                                       " @BANK_ID       = " & _
                                               BCCAS.Current.Bank.ID.ToString & _
                                            ", @RESIDENT_ID   = " & _resident_id.ToString & _
                                            ", @PS_ID         = " & _ps_id.ToString & _
                                            ", @ZAIM_ID       = " & Trim(gridZAIM.Item(gridZAIM.CurrentRowIndex, GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "ZAIM_ID"))) & _
                                            ", @PARTNER_ID    = " & Trim(DS_InPartner.Tables(0).Rows(cmbInPartner_ID.SelectedIndex).Item("PARTNER_ID")) & _
                                            ", @VALK          = " & IIf(Len(Trim(cmbVALK68.Text)) = 0, "NULL", "@VALK_VALUE") & ", " & _
                                            " @SUMP          = " & IIf(Len(tbSUMPZaim.Text.Trim) = 0, "NULL", "@SUMP_VALUE") & "," & _
                                            " @SUM_PROC      = " & IIf(Len(tbSUM_PROCZaim.Text.Trim) = 0, "NULL", "@SUM_PROC_VALUE") & "," & _
                                             " @UID" & vbTab & vbTab & "     = " & BCCAS.Current.User.UID.ToString & "," & _
                                            " @RC            = 0"

            ' Parameters are bound the same way as in the insert handler: only placeholders that
            ' appear in the command text carry meaning, and empty fields become NULL.
            Dim da As New SqlDataAdapter(sSQLString, gConString)
            da.SelectCommand.Parameters.AddWithValue("@VALK_VALUE", Trim(cmbVALK68.Text))
            If Len(tbSUMPZaim.Text.Trim) <> 0 Then
                da.SelectCommand.Parameters.AddWithValue("@SUMP_VALUE", FormatSumForSQL(tbSUMPZaim.Text.Trim))
            End If
            If Len(tbSUM_PROCZaim.Text.Trim) <> 0 Then
                da.SelectCommand.Parameters.AddWithValue("@SUM_PROC_VALUE", FormatSumForSQL(tbSUM_PROCZaim.Text.Trim))
            End If
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds)

            ' This handler has no branches for RC 20 or 50, so those codes, like any other
            ' unlisted code, reach the reload without a message.
            Select Case CInt(ds.Tables(0).Rows(0).Item("RC"))

                Case 0
                    MsgBox("Кредит (займ) изменен.", MsgBoxStyle.Information, Me.Text)

                Case 10
                    MsgError("Ошибка при редактировании кредита (займа).", Me.Text)
                    Exit Sub

                Case 100
                    MsgError("Ошибка при регистрации события.", Me.Text)
                    Exit Sub

                Case 200
                    MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Me.Text)
                    Exit Sub

            End Select

            ' The reload refreshes the grid from the database and resets the edit controls to the
            ' first loan.
            Load_ZAIM()
            cmbInPartner.Focus()

        Catch ex As Exception
            MsgError("Ошибка при изменении кредита (займа)." & vbCrLf & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Sub


End Class

' Edits and deletes repayment-schedule entries, and adds and lists credit (loan) rows, for the
' current deal passport. Each of these goes through a stored procedure run by a SqlDataAdapter on
' the shared gConString connection. The edit and add handlers run a validator first (VOZVR_CHECK
' before VOZVR_EDIT, ZAIM_CHECK before ZAIM_ADD) and only then the write method. Each write reads
' a status code from column RC of the first returned row and, on success, reloads the matching
' grid through Read_GRAF_VOZVR or Read_ZAIM. Bank, resident, passport and user identifiers are
' spliced into the command text, while typed values go in as parameters built by three shared
' helpers that turn blank text into DBNull. Each database call is followed by gConString.Close()
' in a Finally block.
Imports System.Data.SqlClient
Imports BCCAS
Partial Public Class FrmPS_Credit_138I
    Inherits System.Windows.Forms.Form

#Region "Обновить информацию о платеже платежам"
    '****************************************************************************************************************************************
    '****************************************************************************************************************************************
    '**   ПРОЦЕДУРА ОБНОВЛЕНИЯ ИНФОРМАЦИИ О ПЛАТЕЖАХ ПО родительскому договору И ЕГО ДОП. СОГЛАШЕНИИ
    '****************************************************************************************************************************************
    '****************************************************************************************************************************************
    Private Sub VOZVR_EDIT()
        Dim DS_GRAF As New DataSet
        Dim RC As Integer                       ' Возврат процедуры
        Dim DA_GRAF As SqlDataAdapter

        Try
            ' The row being edited is identified by the GRAF_ID cell of the grid's current row.
            ' That cell is found by name through GetColNumberByName, so the lookup follows the
            ' column styles built for tsgridGRAF_VOZVR rather than a fixed position. @RC = 0 is
            ' only an input here; the outcome is read back from the result set after Fill.
            DA_GRAF = New SqlDataAdapter("EXECUTE GRAF_VOZV_UPDATE @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString &
                                         ", @RESIDENT_ID   = " & _resident_id.ToString &
                                         ", @PS_ID         = " & _ps_id.ToString &
                                         ", @GRAF_ID       = " & Trim(gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "GRAF_ID"))) &
                                         ", @D_VOZV        = @D_VOZV" &
                                         ", @SUM_VOZV      = @SUM_VOZV" &
                                         ", @D_PROC        = @D_PROC" &
                                         ", @SUM_PROC      = @SUM_PROC" &
                                         ", @VALK          = @VALK, " &
                                         " @OS_USL        = @OS_USL, " &
                                         " @UID" & vbTab & vbTab & "   = " & BCCAS.Current.User.UID.ToString & "," &
                                         " @RC            = 0", gConString)

            ' The six edited fields travel as typed parameters. Blank inputs become DBNull through
            ' the helpers, so an edit that fills only the interest pair sends @D_VOZV and
            ' @SUM_VOZV as NULL.
            With DA_GRAF.SelectCommand.Parameters
                ' VOZVR_CHECK never parses the dates, so text that CDate cannot read throws here,
                ' before Fill. It ends in the Catch below with nothing sent to the procedure.
                .Add("@D_VOZV", SqlDbType.DateTime).Value = SqlDateValue(tbD_VOZV.Text)
                .Add("@SUM_VOZV", SqlDbType.Decimal).Value = SqlSumValue(tbSUM_VOZV.Text)
                .Add("@D_PROC", SqlDbType.DateTime).Value = SqlDateValue(tbD_PROC.Text)
                .Add("@SUM_PROC", SqlDbType.Decimal).Value = SqlSumValue(tbSUM_PROC.Text)
                .Add("@VALK", SqlDbType.NVarChar).Value = SqlTextValue(cmbVALK_VOZV.Text)
                .Add("@OS_USL", SqlDbType.NVarChar).Value = SqlTextValue(tbOS_USL.Text)
            End With

            DA_GRAF.SelectCommand.CommandTimeout = gCommandTimeout
            ' Fill opens the connection when needed and runs the procedure. The procedure must
            ' return its status as a result set containing a column named RC.
            DA_GRAF.Fill(DS_GRAF)

            ' If no table or no row comes back, this indexing throws and the Catch reports it.
            ' Codes 10, 100 and 200 show an error and return without refreshing, and 0 shows
            ' success. Any other code shows no message but still falls through to the refresh.
            RC = DS_GRAF.Tables(0).Rows(0)("RC")
            Select Case RC
                Case 0
                    MsgBox("Платеж изменён.", MsgBoxStyle.Information, Text)
                Case 100
                    MsgError("Ошибка при регистрации события.", Text)
                    Exit Sub
                Case 200
                    MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Text)
                    Exit Sub
                Case 10
                    MsgError("Ошибка при редактировании платежа.", Text)
                    Exit Sub
            End Select

            ' Reloading the schedule grid shows the entry as it was stored, and focus then returns
            ' to the first input for the next change.
            Read_GRAF_VOZVR()
            tbD_VOZV.Focus()

        Catch ex As Exception
            MsgError("Ошибка при изменении платежа." + vbCrLf + ex.ToString, Text)
        Finally
            ' Runs on every exit path, including the Exit Sub branches inside the Select, so the
            ' shared connection is always closed afterwards.
            gConString.Close()
        End Try
    End Sub

    Private Sub btnEditVozv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditVozv.Click
        ' The edit runs only when VOZVR_CHECK accepts the inputs. A rejection has already shown
        ' its own message and moved focus to the offending field.
        If VOZVR_CHECK() = True Then VOZVR_EDIT()
    End Sub

    ''' <summary>
    ''' Converts text box text for a DateTime parameter. Nothing or whitespace gives DBNull;
    ''' anything else is trimmed and passed to CDate under the current culture, which throws when
    ''' the text cannot be parsed.
    ''' </summary>
    Private Shared Function SqlDateValue(ByVal value As String) As Object
        If value Is Nothing OrElse value.Trim.Length = 0 Then Return DBNull.Value
        Return CDate(value.Trim)
    End Function

    ''' <summary>
    ''' Same rule for Decimal parameters: whitespace-only text gives DBNull, and other text is
    ''' trimmed and passed to CDec. The decimal separator CDec accepts follows the current culture,
    ''' and unreadable text such as "abc" throws.
    ''' </summary>
    Private Shared Function SqlSumValue(ByVal value As String) As Object
        If value Is Nothing OrElse value.Trim.Length = 0 Then Return DBNull.Value
        Return CDec(value.Trim)
    End Function

    ''' <summary>
    ''' Text parameters receive the trimmed string, so surrounding spaces never reach the procedure.
    ''' Blank text becomes DBNull rather than an empty string.
    ''' </summary>
    Private Shared Function SqlTextValue(ByVal value As String) As Object
        If value Is Nothing OrElse value.Trim.Length = 0 Then Return DBNull.Value
        Return value.Trim
    End Function
#End Region

#Region "Удалить информацию о платеже платежам для данного Договора"
    '****************************************************************************************************************************************
    '****************************************************************************************************************************************
    '**   ПРОЦЕДУРА УДАЛЕНИЯ ИНФОРМАЦИИ О ПЛАТЕЖАХ ПО ДОГОВОРУ
    '****************************************************************************************************************************************
    '****************************************************************************************************************************************
    Private Sub VOZVR_DELETE()
        Dim DS_GRAF As New DataSet
        Dim RC As Integer                       ' Возврат (Return) процедуры
        Dim DA_GRAF As SqlDataAdapter

        ' A GRAF_ID of zero or less in the current row counts as no payment being selected. In
        ' that case the method stops before the confirmation prompt and sends nothing to the
        ' database.
        If gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "GRAF_ID")) <= 0 Then
            MsgBox("Платёж не выбран.", MsgBoxStyle.Information, Text)
            Exit Sub
        End If

        ' DefaultButton2 makes Cancel the default answer, so pressing Enter on the prompt does not
        ' delete; only an explicit OK continues.
        If MsgBox("Вы действительно хотите удалить платёж ?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, Text) = MsgBoxResult.Ok Then
            Try
                ' Deletion sends only the identifiers and the user UID. The procedure reports its
                ' outcome in column RC of the first returned row.
                DA_GRAF = New SqlDataAdapter("EXECUTE GRAF_VOZV_DELETE  @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString &
                                             ", @RESIDENT_ID = " & _resident_id.ToString &
                                             ", @PS_ID       = " & _ps_id.ToString &
                                             ", @GRAF_ID     = " & gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "GRAF_ID")) & "," &
                                             " @UID" & vbTab & vbTab & "   = " & BCCAS.Current.User.UID.ToString & "," &
                                             " @RC          = 0", gConString)

                ' Clearing before Fill guarantees that RC is read only from rows returned by this
                ' call.
                DS_GRAF.Clear()
                DA_GRAF.SelectCommand.CommandTimeout = gCommandTimeout
                DA_GRAF.Fill(DS_GRAF)
                RC = DS_GRAF.Tables(0).Rows(0)("RC")
                ' Any code other than 0, 10, 100 or 200 shows no message but still clears the
                ' inputs and reloads the grid.
                Select Case RC
                    Case 0
                        MsgBox("Платёж удален.", MsgBoxStyle.Information, Text)
                    Case 10
                        MsgError("Ошибка при удалении платежа.", Text)
                        Exit Sub
                    Case 100
                        MsgError("Ошибка при регистрации события.", Text)
                        Exit Sub
                    Case 200
                        MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Text)
                        Exit Sub
                End Select

                ' After a delete, the edit fields no longer describe an existing row, so all of
                ' them are emptied.
                tbD_VOZV.Text = ""
                tbSUM_VOZV.Text = ""
                tbD_PROC.Text = ""
                tbSUM_PROC.Text = ""
                ' Both the selection and any typed text are reset. Until a currency is chosen
                ' again, VOZVR_CHECK will therefore reject the next edit at its currency check.
                cmbVALK_VOZV.SelectedIndex = -1
                cmbVALK_VOZV.Text = ""
                tbOS_USL.Text = ""

                ' The reload drops the deleted entry from the schedule grid.
                Read_GRAF_VOZVR()
                tbD_VOZV.Focus()

            Catch ex As Exception
                MsgError("Ошибка при удалении информации о платеже." + vbCrLf + ex.ToString, Text)
            Finally
                ' Reached only after the user confirmed, because the whole Try sits inside the
                ' confirmation If.
                gConString.Close()
            End Try

        End If
    End Sub

    Private Sub btnDelVozv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelVozv.Click
        ' No validator runs before deletion; VOZVR_DELETE makes its own selection check and asks
        ' for confirmation.
        VOZVR_DELETE()
    End Sub

#End Region

#Region "Проверка информации о возврате"
    '****************************************************************************************************************************************
    '****************************************************************************************************************************************
    '**
    '**   ПРОЦЕДУРА ПРОВЕРКИ ИНФОРМАЦИИ О ПЛАТЕЖАХ ПО ДОГОВОРУ ()
    '**
    '****************************************************************************************************************************************
    '****************************************************************************************************************************************
    Private Function VOZVR_CHECK() As Boolean
        ' Starts as False so that every Exit Function below returns a rejection; only the final
        ' assignment reports success. Each failed check beeps, explains the problem, switches to
        ' the tab that holds the field and focuses it.
        VOZVR_CHECK = False

        ' Проверяем наличие данных для договора 
        If _dog_id = 0 Or _dog_npp = 0 Then
            ' Reached when either _dog_id or _dog_npp is still 0, meaning no contract or
            ' supplementary agreement has been chosen. The user is sent to the contract tab and
            ' its find button.
            Beep()
            MsgBox("Укажите реквизиты Контракта (дополнительного соглашения).", MsgBoxStyle.Exclamation, Text)

            TabPS_Credit.SelectedTab = TabContractRekvizit
            btnFindDogovor.Focus()
            Exit Function
        End If

        ' The currency code must be filled before any date or amount on the repayment tab is
        ' examined.
        If cmbVALK_VOZV.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует код валюты цены кредитного договора.", MsgBoxStyle.Exclamation, Text)
            TabPS_Credit.SelectedTab = TabGRAF_VOZVRAT
            cmbVALK_VOZV.Focus()
            Exit Function
        End If

        ' An empty name combo is taken to mean that the entered code has no match in the currency
        ' directory. Focus still goes to the code combo, because that is the field to correct.
        If cmbNameVALK_VOZV.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Код валюты цены кредитного договора отсутствует в справочнике.", MsgBoxStyle.Exclamation, Text)
            TabPS_Credit.SelectedTab = TabGRAF_VOZVRAT
            cmbVALK_VOZV.Focus()
            Exit Function
        End If

        ' All four inputs blank is rejected, so at least one date/sum pair must be started. And
        ' evaluates every operand, which is harmless for these length tests.
        If tbD_VOZV.Text.Trim.Length = 0 And tbSUM_VOZV.Text.Trim.Length = 0 And tbD_PROC.Text.Trim.Length = 0 And tbSUM_PROC.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Заполните поля ввода.", MsgBoxStyle.Exclamation, Text)
            TabPS_Credit.SelectedTab = TabGRAF_VOZVRAT

            tbD_VOZV.Focus()
            Exit Function
        End If

        ' The principal pair must be complete in both directions: this branch catches a date
        ' without a sum, and the block below catches a sum without a date. For example, a filled
        ' date with a blank sum fails here, while sum "100" with a blank date passes the value
        ' test and fails at the date check.
        If tbD_VOZV.Text.Trim.Length > 0 AndAlso tbSUM_VOZV.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует сумма платежа (в погашение основного долга).", MsgBoxStyle.Exclamation, Text)
            TabPS_Credit.SelectedTab = TabGRAF_VOZVRAT
            tbSUM_VOZV.Focus()
            Exit Function
        End If

        ' CDbl both parses and bounds the sum. "0" or "-5" fail the greater-than-zero rule, and
        ' text that cannot be converted throws into the Catch, which shows the same message.
        If tbSUM_VOZV.Text.Trim.Length > 0 Then
            Try
                If CDbl(tbSUM_VOZV.Text) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение суммы платежа (в погашение основного долга).", MsgBoxStyle.Exclamation, Text)
                    TabPS_Credit.SelectedTab = TabGRAF_VOZVRAT
                    tbSUM_VOZV.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение суммы платежа (в погашение основного долга).", MsgBoxStyle.Exclamation, Text)
                TabPS_Credit.SelectedTab = TabGRAF_VOZVRAT
                tbSUM_VOZV.Focus()
                Exit Function
            End Try

            ' Checked only after the sum has passed the value test, so a bad sum is reported
            ' before a missing date.
            If tbD_VOZV.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует дата (в погашение основного долга).", MsgBoxStyle.Exclamation, Text)
                TabPS_Credit.SelectedTab = TabGRAF_VOZVRAT
                tbD_VOZV.Focus()
                Exit Function
            End If
        End If

        ' The interest pair follows the same rules as the principal pair. An entry may therefore
        ' carry only principal, only interest, or both.
        If tbD_PROC.Text.Trim.Length > 0 AndAlso tbSUM_PROC.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует сумма (в счёт процентных платежей).", MsgBoxStyle.Exclamation, Text)
            TabPS_Credit.SelectedTab = TabGRAF_VOZVRAT
            tbSUM_PROC.Focus()
            Exit Function
        End If

        If tbSUM_PROC.Text.Trim.Length > 0 Then
            Try
                ' Same parse-and-bound rule as the principal sum; a zero, negative or unreadable
                ' interest amount is rejected with a single message.
                If CDbl(tbSUM_PROC.Text) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение суммы (в счёт процентных платежей).", MsgBoxStyle.Exclamation, Text)
                    TabPS_Credit.SelectedTab = TabGRAF_VOZVRAT
                    tbSUM_PROC.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение суммы (в счёт процентных платежей).", MsgBoxStyle.Exclamation, Text)
                TabPS_Credit.SelectedTab = TabGRAF_VOZVRAT
                tbSUM_PROC.Focus()
                Exit Function
            End Try

            If tbD_PROC.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует дата (в счёт процентных платежей).", MsgBoxStyle.Exclamation, Text)
                TabPS_Credit.SelectedTab = TabGRAF_VOZVRAT
                tbD_PROC.Focus()
                Exit Function
            End If
        End If

        ' Reached only when none of the checks above exited.
        VOZVR_CHECK = True
    End Function

#End Region

#Region "Чтение информации из таблицы ZAIM по ИД ПС и ИД резидента"
    '-------------------------------------------------------------------------------
    '
    '   Читаем информацию из таблицы ZAIM 
    '   по ИД ПС и ИД резидента 
    '
    '-------------------------------------------------------------------------------
    Private Sub Read_ZAIM()
        Dim DS_ZAIMREP As New DataSet
        Dim DA_ZAIMREP As SqlDataAdapter
        Dim i As Integer

        Try
            ' Loads the credit (loan) rows for the current bank, resident and passport into a
            ' table named ZAIM. That name must match the DataMember and the table style's
            ' MappingName set below.
            DA_ZAIMREP = New SqlDataAdapter("EXECUTE ZAIM_SELECT @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString &
                                            ", @RESIDENT_ID = " & _resident_id.ToString &
                                            ", @PS_ID       = " & _ps_id.ToString, gConString)

            DA_ZAIMREP.SelectCommand.CommandTimeout = gCommandTimeout
            DA_ZAIMREP.Fill(DS_ZAIMREP, "ZAIM")

            ' Old styles are removed before rebinding, and the grid then displays the ZAIM member
            ' of the new data set.
            gridZAIM.TableStyles.Clear()
            gridZAIM.DataSource = DS_ZAIMREP
            gridZAIM.DataMember = "ZAIM"

            ' The column style list and its counter are rebuilt from scratch on every load.
            ' tsgridZAIMColumnsCount must equal the number of styles added, because
            ' GetColNumberByName receives both to locate a column by name.
            tsgridZAIMColumnsCount = 0
            tsgridZAIM.GridColumnStyles.Clear()
            tsgridZAIM.AllowSorting = True
            '--   "Только чтение" в гриде
            tsgridZAIM.ReadOnly = True
            tsgridZAIM.ColumnHeadersVisible = False
            tsgridZAIM.MappingName = "ZAIM"
            tsgridZAIM.RowHeadersVisible = True
            tsgridZAIM.AlternatingBackColor = Color.LightGray
            tsgridZAIM.BackColor = Color.WhiteSmoke
            tsgridZAIM.PreferredRowHeight = 19

            '--   Проверяем наличие записей там     
            If DS_ZAIMREP.Tables(0).Rows.Count <= 0 Then
                btnEditZaim.Enabled = False 'Ред. кредита (займа)
                btnDelZaim.Enabled = False  'Удал. кредита (займа)
            Else
                btnEditZaim.Enabled = True
                btnDelZaim.Enabled = True
            End If
            'Проверяем на УПРАВЛЕНИЕ АУДИТА
            If BCCAS.Current.User.IsAUDIT = True Then
                btnEditZaim.Enabled = False
                btnDelZaim.Enabled = False
            End If
            '----
            For i = 0 To DS_ZAIMREP.Tables(0).Columns.Count - 1
                'Создаем стиль колонки
                Dim ColumnStyle As New DataGridTextBoxColumn
                ' A fresh style is created for every result column, but only the six names handled
                ' below are added. Any other column gets no style and is not displayed. Styles are
                ' added in result-set order, so column positions follow the procedure's column
                ' order.
                ColumnStyle.ReadOnly = True
                ColumnStyle.NullText = ""
                ColumnStyle.Alignment = HorizontalAlignment.Left
                ' Column names are trimmed before matching, so a name with trailing spaces still
                ' receives its style.
                Select Case Trim(DS_ZAIMREP.Tables(0).Columns(i).ColumnName)
                    Case "NAMEP" ' Наименование нерезидента
                        With ColumnStyle
                            .HeaderText = "Наименование нерезидента"
                            .MappingName = "NAMEP"
                            .Width = 200
                        End With
                        tsgridZAIM.GridColumnStyles.Add(ColumnStyle)
                        tsgridZAIMColumnsCount += 1
                    Case "ZAIM_ID" ' Идентификатор записи
                        ' Width 0 hides the identifier but keeps it as a styled column, so
                        ' GetColNumberByName can still find it.
                        With ColumnStyle
                            .HeaderText = "ZAIM_ID"
                            .MappingName = "ZAIM_ID"
                            .Width = 0
                        End With
                        tsgridZAIM.GridColumnStyles.Add(ColumnStyle)
                        tsgridZAIMColumnsCount += 1
                    Case "PARTNER_ID" ' Идентификатор нерезидента
                        ' Hidden like ZAIM_ID; its value is read after loading to select the
                        ' matching partner in the combos.
                        With ColumnStyle
                            .HeaderText = "PARTNER_ID"
                            .MappingName = "PARTNER_ID"
                            .Width = 0
                        End With
                        tsgridZAIM.GridColumnStyles.Add(ColumnStyle)
                        tsgridZAIMColumnsCount += 1
                    Case "SUMP" ' Предоставляемая сумма
                        With ColumnStyle
                            .HeaderText = "Предоставляемая сумма "
                            .MappingName = "SUMP"
                            .Width = 150
                            .Alignment = HorizontalAlignment.Right
                        End With
                        tsgridZAIM.GridColumnStyles.Add(ColumnStyle)
                        tsgridZAIMColumnsCount += 1
                    Case "SUM_PROC" ' Доля в общей сумме кредита
                        With ColumnStyle
                            .HeaderText = "Доля в общей сумме кредита (займа), %"
                            .MappingName = "SUM_PROC"
                            .Width = 150
                            .Alignment = HorizontalAlignment.Right
                        End With
                        tsgridZAIM.GridColumnStyles.Add(ColumnStyle)
                        tsgridZAIMColumnsCount += 1
                    Case "VALK" ' Код валюты цены
                        With ColumnStyle
                            .HeaderText = "Код валюты цены"
                            .MappingName = "VALK"
                            .Width = 100
                            .Alignment = HorizontalAlignment.Center
                        End With
                        tsgridZAIM.GridColumnStyles.Add(ColumnStyle)
                        tsgridZAIMColumnsCount += 1
                End Select
            Next i

            ' Clearing again before adding leaves the grid with exactly one table style, the one
            ' just rebuilt.
            gridZAIM.TableStyles.Clear()
            gridZAIM.TableStyles.Add(tsgridZAIM)

            ' When CurrentRowIndex is negative, the input fields are left as they are.
            If gridZAIM.CurrentRowIndex >= 0 Then
                ' Selects the first row, whose values are then copied into the input fields.
                gridZAIM.Select(0)

                ' cmbInPartner_ID and cmbInPartner are kept at the same index, so the name combo
                ' shows the partner whose identifier matched. If the identifier is not found,
                ' FindStringExact returns -1 and both combos lose their selection.
                cmbInPartner_ID.SelectedIndex = cmbInPartner_ID.FindStringExact(Trim(gridZAIM.Item(gridZAIM.CurrentRowIndex, GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "PARTNER_ID"))))
                cmbInPartner.SelectedIndex = cmbInPartner_ID.SelectedIndex

                ' NULL amounts are shown as empty text instead of being assigned directly to the
                ' text box.
                If IsDBNull(gridZAIM.Item(gridZAIM.CurrentRowIndex, GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "SUMP"))) Then
                    tbSUMPZaim.Text = ""
                Else
                    tbSUMPZaim.Text = gridZAIM.Item(gridZAIM.CurrentRowIndex, GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "SUMP"))
                End If

                If IsDBNull(gridZAIM.Item(gridZAIM.CurrentRowIndex, GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "SUM_PROC"))) Then
                    tbSUM_PROCZaim.Text = ""
                Else
                    tbSUM_PROCZaim.Text = gridZAIM.Item(gridZAIM.CurrentRowIndex, GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "SUM_PROC"))
                End If

                ' The currency code is converted with ToString and trimmed before being shown.
                tbVALKZaim.Text = gridZAIM.Item(gridZAIM.CurrentRowIndex, GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "VALK")).ToString.Trim

            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы ZAIM." + vbCrLf + ex.ToString, Text)
        Finally
            gConString.Close()
        End Try
    End Sub
#End Region

#Region "Добавление информации в таблицу ZAIM"
    '******************************************************************************************************
    '******************************************************************************************************
    '**
    '**         Процедура добавления информации в таблицу ZAIM 
    '**
    '******************************************************************************************************
    '******************************************************************************************************
    Private Sub ZAIM_ADD()
        Dim DS_ZAIM As New DataSet
        Dim RC As Integer                       ' Возврат процедуры
        Dim DA_ZAIM As SqlDataAdapter

        Try
            ' The partner identifier comes from row SelectedIndex of DS_InPartner's first table,
            ' so that table and cmbInPartner_ID must list partners in the same order. A
            ' SelectedIndex of -1 makes this lookup throw, which ends in the Catch with nothing
            ' inserted.
            DA_ZAIM = New SqlDataAdapter("EXECUTE ZAIM_INSERT @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString &
                                         ", @RESIDENT_ID   = " & _resident_id.ToString &
                                         ", @PS_ID         = " & _ps_id.ToString &
                                         ", @PARTNER_ID    = " & Trim(DS_InPartner.Tables(0).Rows(cmbInPartner_ID.SelectedIndex)("PARTNER_ID")) &
                                         ", @VALK          = @VALK, " &
                                         " @SUMP          = @SUMP," &
                                         " @SUM_PROC      = @SUM_PROC," &
                                         " @UID" & vbTab & vbTab & "     = " & BCCAS.Current.User.UID.ToString & "," &
                                         " @RC            = 0," &
                                         " @ZAIM_ID       = 0", gConString)

            ' Currency and the two amounts are typed parameters, and blank amounts go as NULL. @RC
            ' and @ZAIM_ID are passed as 0; the outcome is read from the result set instead.
            With DA_ZAIM.SelectCommand.Parameters
                .Add("@VALK", SqlDbType.NVarChar).Value = SqlTextValue(tbVALKZaim.Text)
                .Add("@SUMP", SqlDbType.Decimal).Value = SqlSumValue(tbSUMPZaim.Text)
                .Add("@SUM_PROC", SqlDbType.Decimal).Value = SqlSumValue(tbSUM_PROCZaim.Text)
            End With

            DA_ZAIM.SelectCommand.CommandTimeout = gCommandTimeout
            DA_ZAIM.Fill(DS_ZAIM)

            RC = DS_ZAIM.Tables(0).Rows(0)("RC")
            ' 0 shows success and leads to the reload. Codes 10, 20, 50, 100 and 200 each show
            ' their own error and return without reloading. Any other code shows nothing and still
            ' reloads.
            Select Case RC
                Case 0
                    MsgBox("        Кредит (займ) добавлен.", MsgBoxStyle.Information, Text)
                Case 10
                    MsgError("Ошибка при добавлении кредита (займа).", Text)
                    Exit Sub
                Case 20
                    MsgError("Ошибка при вычислении идентификатора.", Text)
                    Exit Sub
                Case 50
                    MsgError("Код валюты отсутствует в классификаторе.", Text)
                    Exit Sub
                Case 100
                    MsgError("Ошибка при регистрации события.", Text)
                    Exit Sub
                Case 200
                    MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Text)
                    Exit Sub

            End Select

            ' Read_ZAIM selects the first row and refills the input fields from it, so after an
            ' add the fields show that row rather than what was typed.
            Read_ZAIM()
            cmbInPartner.Focus()

        Catch ex As Exception
            MsgError("Ошибка при добавлении кредита (займа)." + vbCrLf + ex.ToString, Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    Private Sub btnAddZaim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddZaim.Click
        ' ZAIM_ADD runs only when ZAIM_CHECK returns True.
        If ZAIM_CHECK() = True Then ZAIM_ADD()
    End Sub
#End Region

End Class

' Loads payment rows for the current bank and the resident chosen in cmbResident into the GridDoc
' data grid, from one of two stored procedures, and fills the entry controls from the first row.
' Each method follows the same steps. It builds a SqlDataAdapter on gConString with @BANK_ID and
' @RESIDENT_ID and fills a DataSet table. It then binds GridDoc to that table and builds a
' read-only DataGridTableStyle whose MappingName equals the table name. Finally it reads the first
' row by column-style index. Both set the shared GridCount, starting from 0, call
' ClearViolationsRekvizite when no rows come back, and close gConString in Finally.
Imports System.Data.SqlClient
Partial Public Class Frm321P_ADD
    Inherits System.Windows.Forms.Form

    '2024/11/18 ==============================================================
    Private Sub FillGridForOplata()

        ' Заливка грида информацией из таблицы банка OPLATA

        GridCount = 0

        ' Any exception from the query, the binding or the control updates below goes to the
        ' Catch. If the query itself fails, GridCount is still 0 from the line above.
        Try

            '-------------------------------------------------------------------------------
            Dim com_cmd As New SqlDataAdapter(" EXECUTE OPLATA_SELECT " _
                                            & " @BANK_ID     = @BANK_ID" _
                                            & ",  @RESIDENT_ID = @RESIDENT_ID", gConString)
            ' The statement text passes both parameters to the procedure by name, and the
            ' adapter's SqlParameters supply their values, so the ids never become part of the SQL
            ' text.
            com_cmd.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            ' The resident id is read from the DS_Residents row at the same position as the combo
            ' selection, so the combo items must follow the row order of table 0. With no
            ' selection the index is -1, and the row lookup throws into the Catch.
            com_cmd.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", DS_Residents.Tables(0).Rows(cmbResident.SelectedIndex).Item("RESIDENT_ID"))

            ' Fill appends to an existing table, so without this clear the rows of the previous
            ' resident or bank would stay in the grid and in GridCount.
            DS_GRID_OPLATA.Clear()
            ' CommandTimeout is in seconds, so gCommandTimeout is taken as a number of seconds.
            com_cmd.SelectCommand.CommandTimeout = gCommandTimeout
            ' Fill opens the connection itself when it is closed. It writes the result into the
            ' table named "308P_OPLATA", which DataMember and the table style below refer to by
            ' that exact name.
            com_cmd.Fill(DS_GRID_OPLATA, "308P_OPLATA")


            '=======================================================================
            GridDoc.TableStyles.Clear()

            ' Binding through a DataSet plus DataMember picks the table by name, so DataMember
            ' must match the table name used in Fill.
            GridDoc.DataSource = DS_GRID_OPLATA
            GridDoc.DataMember = "308P_OPLATA"

            ' Tables(0) is taken as the filled table. GridCount is form-level state, and it
            ' decides below whether the first row is copied into the controls.
            GridCount = DS_GRID_OPLATA.Tables(0).Rows.Count

            '=======================================================================

            Dim ts_Grid As New DataGridTableStyle
            Dim tColStyle As DataGridTextBoxColumn
            Dim i As Integer
            Dim NameColumn As String

            ts_Grid.AllowSorting = True
            ' Rows can be sorted by a header click but not edited here, and every column style
            ' below is read-only as well.
            ts_Grid.ReadOnly = True
            ts_Grid.ColumnHeadersVisible = True
            ' A DataGrid applies a table style only to the table whose name equals its
            ' MappingName, here the same "308P_OPLATA" used by Fill and DataMember.
            ts_Grid.MappingName = "308P_OPLATA"
            ts_Grid.RowHeadersVisible = True
            ts_Grid.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts_Grid.PreferredRowHeight = 19
            ts_Grid.AlternatingBackColor = Color.LightGray
            ts_Grid.BackColor = Color.WhiteSmoke

            ' Columns are walked in the order the procedure returns them, so that order also fixes
            ' the index each added column style gets.
            For i = 0 To DS_GRID_OPLATA.Tables(0).Columns.Count - 1

                tColStyle = New DataGridTextBoxColumn
                tColStyle.ReadOnly = True
                ' With NullText empty, a database null shows as a blank cell instead of the grid's
                ' default null marker.
                tColStyle.NullText = ""
                tColStyle.Alignment = HorizontalAlignment.Left

                ' Names are trimmed before matching. A column whose name has no Case below gets no
                ' style, so it is left out of this layout.
                NameColumn = Trim(DS_GRID_OPLATA.Tables(0).Columns(i).ColumnName)
                Select Case NameColumn

                    Case "OPL_ID"
                        tColStyle.HeaderText = "OPL_ID"
                        tColStyle.MappingName = "OPL_ID"
                        ' Zero width hides OPL_ID from view, but its column style is still added
                        ' and still takes up a grid index.
                        tColStyle.Width = 0

                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    Case "NPP"
                        tColStyle.HeaderText = "№" & vbCrLf & "п/п"
                        tColStyle.MappingName = "NPP"
                        tColStyle.Width = 50

                        '----------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)


                    Case "DIRECTION"
                        tColStyle.HeaderText = "Направление" & vbCrLf & "платежа"
                        tColStyle.MappingName = "DIRECTION"
                        tColStyle.Width = 60

                        '-----------------------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                        '-----------------------------------------------------------------------------------------------
                    Case "KODOP"
                        tColStyle.HeaderText = "Код вида" & vbCrLf & "валютной операции"
                        tColStyle.MappingName = "KODOP"
                        tColStyle.Width = 90
                        tColStyle.Alignment = HorizontalAlignment.Center
                        '-----------------------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                        '----------------------------------------------------------------------------------
                    Case "VALP"
                        tColStyle.HeaderText = "Код валюты" & vbCrLf & "платежа"
                        tColStyle.MappingName = "VALP"
                        tColStyle.Width = 80
                        tColStyle.Alignment = HorizontalAlignment.Center

                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    Case "SUMP"
                        tColStyle.HeaderText = "Сумма" & vbCrLf & "платежа"
                        tColStyle.MappingName = "SUMP"
                        tColStyle.Width = 80
                        ' Format "N" shows the amount with group separators and the current
                        ' culture's default number of decimals, right-aligned so the digits line
                        ' up.
                        tColStyle.Format = "N"
                        tColStyle.Alignment = HorizontalAlignment.Right


                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    Case "VALK"
                        tColStyle.HeaderText = "Код валюты" & vbCrLf & "цены контракта"
                        tColStyle.MappingName = "VALK"
                        tColStyle.Width = 80
                        tColStyle.Alignment = HorizontalAlignment.Center

                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    Case "SUMK"
                        tColStyle.HeaderText = "Сумма в валюте" & vbCrLf & "цены контракта"
                        tColStyle.MappingName = "SUMK"
                        tColStyle.Width = 100
                        tColStyle.Format = "N"
                        tColStyle.Alignment = HorizontalAlignment.Right


                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    Case "N_PS"
                        tColStyle.HeaderText = "Номер ПС"
                        tColStyle.MappingName = "N_PS"
                        tColStyle.Width = 150

                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    Case "D_REFER"
                        tColStyle.HeaderText = "Дата" & vbCrLf & "платежа"
                        tColStyle.MappingName = "D_REFER"
                        tColStyle.Width = 80
                        tColStyle.Alignment = HorizontalAlignment.Center
                        ' Dates show as two-digit day, two-digit month and four-digit year,
                        ' separated by dots, with any time part dropped.
                        tColStyle.Format = "dd.MM.yyyy"


                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    Case "D_PLAT"
                        tColStyle.HeaderText = "Дата" & vbCrLf & "платежного" & vbCrLf & "поручения"
                        tColStyle.MappingName = "D_PLAT"
                        tColStyle.Width = 90
                        tColStyle.Alignment = HorizontalAlignment.Center
                        tColStyle.Format = "dd.MM.yyyy"

                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    Case "PRIZ_OUT"
                        tColStyle.HeaderText = "Признак" & vbCrLf & "проведения расчетов" & vbCrLf & "через иностранные банки"
                        tColStyle.MappingName = "PRIZ_OUT"
                        tColStyle.Width = 50


                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    ' PARTNER_ID, IN_PART_BANK_ID and PS_ID get no header text and zero width, so
                    ' they are hidden yet still readable by index, as the first two are below.
                    Case "PARTNER_ID"
                        tColStyle.MappingName = "PARTNER_ID"
                        tColStyle.Width = 0

                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    Case "IN_PART_BANK_ID"
                        tColStyle.MappingName = "IN_PART_BANK_ID"
                        tColStyle.Width = 0

                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    Case "D_SPR_PRED"
                        tColStyle.HeaderText = "Дата" & vbCrLf & "представления" & vbCrLf & "справки"
                        tColStyle.MappingName = "D_SPR_PRED"
                        tColStyle.Width = 90
                        tColStyle.Alignment = HorizontalAlignment.Center
                        tColStyle.Format = "dd.MM.yyyy"


                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    Case "PS_ID"
                        tColStyle.MappingName = "PS_ID"
                        tColStyle.Width = 0

                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                End Select

            Next

            ' Clearing again right before adding leaves only the new style in the collection. The
            ' DataGrid refuses a second style with the same MappingName.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts_Grid)

            '==========================================================================================
            If GridCount > 0 Then
                ' The first row is highlighted, and the cells read below come from the current
                ' row, so the entry controls start out filled from it.
                GridDoc.Select(0)

                ' Grid indexes count the column styles added above, not the result columns. Only
                ' names with a Case get a style, in the order the procedure returns them, and
                ' hidden zero-width styles still count. If the columns come in the Case order, 2
                ' is DIRECTION, 3 KODOP, 4 VALP, 5 SUMP, 9 D_REFER, 12 PARTNER_ID and 13
                ' IN_PART_BANK_ID. A null D_REFER leaves the date field empty.
                If IsDBNull(GridDoc(GridDoc.CurrentRowIndex, 9)) Then
                    tbDATA.Text = ""
                Else
                    ' CType turns the cell into a Date, and Format renders it in the same
                    ' dd.MM.yyyy pattern the grid column uses.
                    tbDATA.Text = Format(CType(GridDoc(GridDoc.CurrentRowIndex, 9), Date), "dd.MM.yyyy")
                End If
                ' tbDATE_DEF_OPER is always emptied here, whatever the selected row holds.
                tbDATE_DEF_OPER.Text = ""

                ' FindString looks for an item whose text begins with the cell text and returns -1
                ' when none does. Setting SelectedIndex to -1 leaves cmbDIRECTION with no
                ' selection.
                cmbDIRECTION.SelectedIndex = cmbDIRECTION.FindString(GridDoc(GridDoc.CurrentRowIndex, 2).ToString())

                ' FindStringExact needs the whole item text to match, ignoring case. A currency
                ' code missing from cmbKVALW gives -1 and leaves the combo empty.
                cmbKVALW.SelectedIndex = cmbKVALW.FindStringExact(GridDoc(GridDoc.CurrentRowIndex, 4).ToString())

                tbSUM.Text = GridDoc(GridDoc.CurrentRowIndex, 5)
                ' tbSUM_RUB gets the same text as tbSUM only when the selected currency text is
                ' "643". Any other code, or no match at all, leaves it blank.
                If cmbKVALW.Text.Trim() = "643" Then
                    tbSUM_RUB.Text = tbSUM.Text
                Else
                    tbSUM_RUB.Text = ""
                End If

                ' Each comparison trims the cell first, so padded values from the database still
                ' match. Any of these six codes ticks chkPR_CON, and any other value, including an
                ' empty cell, clears it.
                If GridDoc(GridDoc.CurrentRowIndex, 3).ToString().Trim() = "01010" Or
                    GridDoc(GridDoc.CurrentRowIndex, 3).ToString().Trim() = "01020" Or
                    GridDoc(GridDoc.CurrentRowIndex, 3).ToString().Trim() = "01030" Or
                    GridDoc(GridDoc.CurrentRowIndex, 3).ToString().Trim() = "01040" Or
                    GridDoc(GridDoc.CurrentRowIndex, 3).ToString().Trim() = "02010" Or
                    GridDoc(GridDoc.CurrentRowIndex, 3).ToString().Trim() = "02020" Then

                    chkPR_CON.Checked = True
                Else
                    chkPR_CON.Checked = False
                End If

                ' изменения по входящим контрактам
                If Not IsDBNull(GridDoc(GridDoc.CurrentRowIndex, 12)) Then
                    ' ChangeIn_Part runs only when the hidden PARTNER_ID cell holds a value. With
                    ' a null, whatever it fills keeps its earlier state.
                    ChangeIn_Part(GridDoc(GridDoc.CurrentRowIndex, 12))
                End If

                ' изменения по входящим банкам
                If Not IsDBNull(GridDoc(GridDoc.CurrentRowIndex, 13)) Then
                    ' The same null guard applies to the hidden IN_PART_BANK_ID cell before
                    ' ChangeIn_Part_Bank is called.
                    ChangeIn_Part_Bank(GridDoc(GridDoc.CurrentRowIndex, 13))
                End If

            Else
                ' With no rows there is nothing to read, so ClearViolationsRekvizite is called in
                ' place of the row reads above.
                ClearViolationsRekvizite()

            End If


            '=============================================================================================

        Catch ex As Exception
            ' The full exception text, stack trace included, is shown, with the form's Text passed
            ' as the second argument.
            MsgError("Ошибка чтения информации из таблицы OPLATA." & vbCrLf & ex.ToString, Text)
        Finally
            ' Fill closes only a connection it opened itself. Closing here leaves gConString
            ' closed after every load, whether it succeeded or not.
            gConString.Close()
        End Try

    End Sub

    '2025/02/10 ==============================================================
    Private Sub FillGridForSPR_VAL_OPR()

        ' Заливка грида информацией из таблицы банка SPR_VAL_OPR

        Dim DH_Oplata_Grid As New Data.DataSet
        ' A new local DataSet is made on each call, so no Clear is needed before Fill. The grid
        ' keeps using it through DataSource after the method returns.
        GridCount = 0

        Try

            '-------------------------------------------------------------------------------
            Dim com_cmd As New SqlDataAdapter(" EXECUTE SPR_VAL_OPR_SELECT_308P " _
                                            & " @BANK_ID     = @BANK_ID" _
                                            & ",  @RESIDENT_ID = @RESIDENT_ID", gConString)
            com_cmd.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            ' The same rule as in the payment load applies: the combo position indexes the rows of
            ' DS_Residents table 0.
            com_cmd.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", DS_Residents.Tables(0).Rows(cmbResident.SelectedIndex).Item("RESIDENT_ID"))

            com_cmd.SelectCommand.CommandTimeout = gCommandTimeout
            ' The result goes into table "308P_SPR_VAL_OPR", and DataMember and the style
            ' MappingName below repeat that exact name.
            com_cmd.Fill(DH_Oplata_Grid, "308P_SPR_VAL_OPR")


            '=======================================================================
            GridDoc.TableStyles.Clear()

            GridDoc.DataSource = DH_Oplata_Grid
            GridDoc.DataMember = "308P_SPR_VAL_OPR"

            ' GridCount now holds this procedure's row count and replaces any count left by
            ' FillGridForOplata, since both methods share the grid and the counter.
            GridCount = DH_Oplata_Grid.Tables(0).Rows.Count

            '=======================================================================
            Dim ts_Grid As New DataGridTableStyle
            Dim tColStyle As DataGridTextBoxColumn
            Dim i As Integer
            Dim NameColumn As String

            ts_Grid.AllowSorting = True
            ts_Grid.ReadOnly = True
            ts_Grid.ColumnHeadersVisible = True
            ' This style applies only to the "308P_SPR_VAL_OPR" table, so it never reaches a table
            ' bound under the payment name.
            ts_Grid.MappingName = "308P_SPR_VAL_OPR"
            ts_Grid.RowHeadersVisible = True
            ts_Grid.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts_Grid.PreferredRowHeight = 19
            ts_Grid.AlternatingBackColor = Color.LightGray
            ts_Grid.BackColor = Color.WhiteSmoke

            ' As in the payment grid, only names with a Case get a style, and so a grid index, in
            ' the order the procedure returns the columns.
            For i = 0 To DH_Oplata_Grid.Tables(0).Columns.Count - 1

                tColStyle = New DataGridTextBoxColumn
                tColStyle.ReadOnly = True
                tColStyle.NullText = ""
                tColStyle.Alignment = HorizontalAlignment.Left

                NameColumn = Trim(DH_Oplata_Grid.Tables(0).Columns(i).ColumnName)
                Select Case NameColumn

                    Case "SPR_ID"
                        tColStyle.HeaderText = "№ " & vbCrLf & "справки"
                        tColStyle.MappingName = "SPR_ID"
                        tColStyle.Width = 50

                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    Case "NPP"
                        tColStyle.HeaderText = "№ " & vbCrLf & "строки" & vbCrLf & "в справке"
                        tColStyle.MappingName = "NPP"
                        tColStyle.Width = 50

                        '----------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    Case "D_PRED"
                        tColStyle.HeaderText = "Дата " & vbCrLf & "справки"
                        tColStyle.MappingName = "D_PRED"
                        tColStyle.Width = 80
                        tColStyle.Alignment = HorizontalAlignment.Center
                        tColStyle.Format = "dd.MM.yyyy"

                        '-----------------------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                        '-----------------------------------------------------------------------------------------------
                    Case "N_UVED"
                        tColStyle.HeaderText = "Номер уведомления" & vbCrLf & "(расчётного документа)"
                        tColStyle.MappingName = "N_UVED"
                        tColStyle.Width = 150

                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    Case "D_SPR"
                        tColStyle.HeaderText = "Дата"
                        tColStyle.MappingName = "D_SPR"
                        tColStyle.Width = 80
                        tColStyle.Alignment = HorizontalAlignment.Center
                        tColStyle.Format = "dd.MM.yyyy"

                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    Case "DIRECTION"
                        tColStyle.HeaderText = "Направление" & vbCrLf & "платежа"
                        tColStyle.MappingName = "DIRECTION"
                        tColStyle.Width = 80
                        tColStyle.Alignment = HorizontalAlignment.Center

                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    Case "KODOP"
                        tColStyle.HeaderText = "Код вида" & vbCrLf & "валютной" & vbCrLf & "операции"
                        tColStyle.MappingName = "KODOP"
                        tColStyle.Width = 100
                        tColStyle.Alignment = HorizontalAlignment.Center

                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    Case "VALP"
                        tColStyle.HeaderText = "Код валюты" & vbCrLf & "платежа"
                        tColStyle.MappingName = "VALP"
                        tColStyle.Width = 80
                        tColStyle.Alignment = HorizontalAlignment.Center

                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    Case "SUMP"
                        tColStyle.HeaderText = "Сумма" & vbCrLf & "платежа"
                        tColStyle.MappingName = "SUMP"
                        tColStyle.Width = 80
                        tColStyle.Format = "N"
                        tColStyle.Alignment = HorizontalAlignment.Right


                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    Case "VALK"
                        tColStyle.HeaderText = "Код валюты" & vbCrLf & "цены контракта"
                        tColStyle.MappingName = "VALK"
                        tColStyle.Width = 80
                        tColStyle.Alignment = HorizontalAlignment.Center

                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    Case "SUMK"
                        tColStyle.HeaderText = "Сумма в валюте" & vbCrLf & "цены контракта"
                        tColStyle.MappingName = "SUMK"
                        tColStyle.Width = 100
                        tColStyle.Format = "N"
                        tColStyle.Alignment = HorizontalAlignment.Right


                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    Case "N_PS"
                        tColStyle.HeaderText = "Номер ПС"
                        tColStyle.MappingName = "N_PS"
                        tColStyle.Width = 150

                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    Case "D_PRED_BANK"
                        tColStyle.HeaderText = "Дата представления " & vbCrLf & "справки в Банк"
                        tColStyle.MappingName = "D_PRED_BANK"
                        tColStyle.Width = 90
                        tColStyle.Alignment = HorizontalAlignment.Center
                        tColStyle.Format = "dd.MM.yyyy"

                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                    Case "PS_ID"
                        tColStyle.MappingName = "PS_ID"
                        ' Zero width hides PS_ID, but its style still counts toward the grid
                        ' indexes.
                        tColStyle.Width = 0

                        '----------------------------------------------------------------------------------
                        ts_Grid.GridColumnStyles.Add(tColStyle)

                End Select

            Next

            ' As above, the collection is cleared right before adding, because a second style with
            ' this MappingName would be refused.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts_Grid)

            '==========================================================================================
            If GridCount > 0 Then
                GridDoc.Select(0)

                ' Here the date box is not filled from the row at all, so both date boxes start
                ' empty.
                tbDATA.Text = ""
                tbDATE_DEF_OPER.Text = ""

                ' Indexes again count the added styles. In Case order SPR_ID is 0, NPP 1, D_PRED
                ' 2, N_UVED 3 and D_SPR 4, so DIRECTION is 5, KODOP 6, VALP 7 and SUMP 8. A styled
                ' column missing earlier in the result shifts every later index down by one.
                cmbDIRECTION.SelectedIndex = cmbDIRECTION.FindString(GridDoc(GridDoc.CurrentRowIndex, 5).ToString())
                ' VALP is matched in full against the cmbKVALW items, and a code not in the list
                ' leaves the combo with no selection.
                cmbKVALW.SelectedIndex = cmbKVALW.FindStringExact(GridDoc(GridDoc.CurrentRowIndex, 7).ToString())
                tbSUM.Text = GridDoc(GridDoc.CurrentRowIndex, 8)

                ' The same "643" rule as in the payment grid decides whether tbSUM_RUB copies
                ' tbSUM or is left blank.
                If cmbKVALW.Text.Trim() = "643" Then
                    tbSUM_RUB.Text = tbSUM.Text
                Else
                    tbSUM_RUB.Text = ""
                End If

            Else
                ' An empty result skips every row read and calls ClearViolationsRekvizite instead.
                ClearViolationsRekvizite()
            End If
            '=============================================================================================

        Catch ex As Exception
            ' Any failure in the query, the binding or the control updates is shown with its full
            ' exception text.
            MsgError("Ошибка чтения информации из таблицы SPR_VAL_OPR." & vbCrLf & ex.ToString, Text)
        Finally
            ' The Finally close leaves gConString closed after the load, the same as in the
            ' payment grid.
            gConString.Close()
        End Try

    End Sub
End Class

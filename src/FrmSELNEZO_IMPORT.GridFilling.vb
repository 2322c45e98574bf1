' Shows one of four tables from the DSXml dataset in the single DataGrid GridDoc: each button
' calls a fill method that rebinds the grid and rebuilds the one shared table style ts, picking
' which columns appear by their names. All four fill methods share state in the same way. They
' reset GridDocCount and tsColumnsCount, set the LbCount "current / total" label, enable
' BtnPreviewDoc only when rows exist, and call gConString.Close on every exit. The grid handlers
' then keep this state live: the paint handler re-highlights the current row, the cell-change
' handler refreshes the counter, and the click handler flips checkbox values in grid column 0.
Partial Public Class FrmSELNEZO_IMPORT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds GridDoc to the U_PS table and builds its column styles. This is the only fill method
    ''' that lets the user sort by header click. On any exception the user sees MsgError, and the
    ''' preview button and radio buttons keep the state they had before the call.
    ''' </summary>
    Private Sub FillGrid_PS()

        ' Disabled first so that it stays off if the fill throws; only a fill that finishes with
        ' at least one row turns it back on.
        Me.BtnPreviewDoc.Enabled = False

        Try

            Me.GridDoc.CaptionVisible = True
            Me.GridDoc.CaptionText = "Учтённые контракты (договоры)"

            Me.LbCount.Text = ""
            ' Zeroed before rebinding so that a failed fill doesn't leave the previous table's
            ' count beside the new caption.
            Me.GridDocCount = 0

            ' The grid is unbound and its styles dropped before the new table is attached, so the
            ' old ts, still mapped to the previous table, is never applied to the new source.
            Me.GridDoc.DataSource = Nothing
            Me.GridDoc.TableStyles.Clear()
            Me.GridDoc.DataSource = Me.DSXml.Tables("U_PS")
            ' tsColumnsCount counts the column styles added below; it is reset here because ts is
            ' the same object on every fill.
            Me.tsColumnsCount = 0
            ' ts keeps the previous table's column styles unless they are cleared, and stale
            ' mapping names would then sit beside the new ones.
            Me.ts.GridColumnStyles.Clear()
            ' Sorting reorders the rows on screen, so CurrentRowIndex and the counter then follow
            ' view order, not the order of rows in U_PS.
            Me.ts.AllowSorting = True
            Me.ts.ReadOnly = True
            Me.ts.ColumnHeadersVisible = True
            ' The DataGrid applies a table style only when MappingName equals the bound table's
            ' name; with a mismatch the grid falls back to showing every column with default
            ' formatting.
            Me.ts.MappingName = "U_PS"
            Me.ts.RowHeadersVisible = True
            Me.ts.HeaderFont = New Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            Me.ts.AlternatingBackColor = Color.LightGray
            Me.ts.BackColor = Color.WhiteSmoke
            Me.ts.PreferredRowHeight = 19

            ' Walks the table's own columns, so the grid's column order follows the order of
            ' columns in U_PS, not the order of the Case branches.
            For colNum = 0 To Me.DSXml.Tables("U_PS").Columns.Count - 1

                ' A text style and a bool style are made on every pass, but at most one is added;
                ' a column whose name matches no Case gets neither and so is not shown at all.
                Dim tc As DataGridTextBoxColumn
                tc = New DataGridTextBoxColumn
                Dim tcb As DataGridBoolColumn
                tcb = New DataGridBoolColumn()
                tc.ReadOnly = True
                tc.NullText = ""
                tc.Alignment = HorizontalAlignment.Left
                ' The checkbox is read-only here as well; its value is changed only by
                ' GridDoc_Click, which writes straight to the cell.
                tcb.ReadOnly = True
                tcb.NullText = ""
                tcb.Alignment = HorizontalAlignment.Center
                ' With AllowNull False the checkbox shows just two states (checked and unchecked)
                ' instead of cycling through a third null state.
                tcb.AllowNull = False

                ' Names are trimmed before matching, so a column named "N_PS " with a trailing
                ' space still gets its style; matching is case-sensitive.
                Select Case Me.DSXml.Tables("U_PS").Columns(colNum).ColumnName.Trim
                    ' The selection checkbox column. GridDoc_Click toggles grid column 0, so this
                    ' checkbox is toggled by clicks only when SELECT_FLAG is the table's first
                    ' styled column.
                    Case "SELECT_FLAG"
                        tcb.HeaderText = ""
                        tcb.MappingName = "SELECT_FLAG"
                        tcb.Width = 16
                        Me.ts.GridColumnStyles.Add(tcb)
                        Me.tsColumnsCount += 1

                    Case "PS_ID"
                        tc.HeaderText = ""
                        tc.MappingName = "PS_ID"
                        ' Width 0 keeps PS_ID mapped and readable through the grid without showing
                        ' it to the user.
                        tc.Width = 0
                        Me.ts.GridColumnStyles.Add(tc)
                        Me.tsColumnsCount += 1

                    Case "N_PS"
                        ' vbCrLf splits the header over lines; the header row's height depends on
                        ' the grid, so a header with more lines than the grid allows may be
                        ' clipped.
                        tc.HeaderText = "Номер" & vbCrLf & "УК"
                        tc.MappingName = "N_PS"
                        tc.Width = 140
                        tc.Alignment = HorizontalAlignment.Right
                        Me.ts.GridColumnStyles.Add(tc)
                        Me.tsColumnsCount += 1

                    Case "D_PS"
                        tc.HeaderText = "Дата" & vbCrLf & "постановки" & vbCrLf & "на учёт УК"
                        tc.MappingName = "D_PS"
                        tc.Width = 70
                        tc.Alignment = HorizontalAlignment.Center
                        ' Shows dates as day.month.four-digit-year, each part zero-padded,
                        ' whatever the current culture.
                        tc.Format = "dd.MM.yyyy"
                        Me.ts.GridColumnStyles.Add(tc)
                        Me.tsColumnsCount += 1

                    Case "N_KONTR"
                        tc.HeaderText = "Номер" & vbCrLf & "контракта"
                        tc.MappingName = "N_KONTR"
                        tc.Width = 90
                        Me.ts.GridColumnStyles.Add(tc)
                        Me.tsColumnsCount += 1

                    Case "D_KONTR"
                        tc.HeaderText = "Дата" & vbCrLf & "подписания" & vbCrLf & "контракта"
                        tc.MappingName = "D_KONTR"
                        tc.Width = 70
                        tc.Alignment = HorizontalAlignment.Center
                        tc.Format = "dd.MM.yyyy"
                        Me.ts.GridColumnStyles.Add(tc)
                        Me.tsColumnsCount += 1

                    Case "KVALK"
                        tc.HeaderText = "Код" & vbCrLf & "валюты" & vbCrLf & "контракта"
                        tc.MappingName = "KVALK"
                        tc.Width = 80
                        tc.Alignment = HorizontalAlignment.Center
                        Me.ts.GridColumnStyles.Add(tc)
                        Me.tsColumnsCount += 1

                    Case "SUMK"
                        tc.HeaderText = "Сумма" & vbCrLf & "контракта"
                        tc.MappingName = "SUMK"
                        ' N2 shows two decimals with the current culture's group separator, so
                        ' 1234.5 displays as 1,234.50 under a culture that uses comma grouping and
                        ' a point decimal.
                        tc.Format = "N2"
                        tc.Width = 80
                        tc.Alignment = HorizontalAlignment.Right
                        Me.ts.GridColumnStyles.Add(tc)
                        Me.tsColumnsCount += 1


                    Case "D_END"
                        tc.HeaderText = "Дата завершения" & vbCrLf & "исполнения обязательств" & vbCrLf & "по контракту"
                        tc.MappingName = "D_END"
                        tc.Width = 70
                        tc.Alignment = HorizontalAlignment.Center
                        tc.Format = "dd.MM.yyyy"
                        Me.ts.GridColumnStyles.Add(tc)
                        Me.tsColumnsCount += 1


                    Case "D_CLOSE"
                        tc.HeaderText = "Дата" & vbCrLf & "снятия с" & vbCrLf & "учёта УК"
                        tc.MappingName = "D_CLOSE"
                        tc.Width = 70
                        tc.Alignment = HorizontalAlignment.Center
                        tc.Format = "dd.MM.yyyy"
                        Me.ts.GridColumnStyles.Add(tc)
                        Me.tsColumnsCount += 1

                End Select


            Next

            ' Styles are cleared again because setting DataSource can leave a style on the grid;
            ' ts is added only after all its columns exist.
            Me.GridDoc.TableStyles.Clear()
            Me.GridDoc.TableStyles.Add(Me.ts)
            ' The total comes from the table itself, so it counts every row in U_PS, whatever
            ' order the grid shows them in.
            Me.GridDocCount = Me.DSXml.Tables("U_PS").Rows.Count
            ' Builds "current / total". After a fresh bind CurrentRowIndex is usually 0, so 10
            ' rows give "1 / 10"; an empty table gives "0 / 0" without reading CurrentRowIndex.
            Me.LbCount.Text = IIf(Me.GridDocCount = 0, "0", (Me.GridDoc.CurrentRowIndex + 1).ToString) & " / " & Me.GridDocCount.ToString

            If GridDocCount > 0 Then
                Me.BtnPreviewDoc.Enabled = True
            End If

            ' The selection-mode radio buttons become available only after a fill completes
            ' without an exception.
            Me.RadioBtn_AllCheckedSelected.Enabled = True
            Me.RadioBtn_AllSelected.Enabled = True


        Catch ex As Exception


            ' Any failure, including a missing U_PS table (Tables returns Nothing and the next
            ' member access throws), ends up here; the message shows the exception text under the
            ' form's title.
            Call MsgError("Ошибка при просмотре УК." & vbCrLf & ex.Message.ToString, Me.Text)

        Finally

            ' Runs after success and after failure alike, so every fill method ends with this
            ' call.
            gConString.Close()

        End Try

    End Sub


    ''' <summary>
    ''' Binds the U_SPR_CONFIRM_ALL table with the same steps as FillGrid_PS, but with sorting
    ''' turned off and a different set of columns. Its error message also differs, so the user can
    ''' tell which view failed.
    ''' </summary>
    Private Sub FillGrid_SPR_CONFIRM()

        Me.BtnPreviewDoc.Enabled = False

        Try

            Me.GridDoc.CaptionVisible = True
            Me.GridDoc.CaptionText = "Справки о подтверждающих документах"

            Me.LbCount.Text = ""
            Me.GridDocCount = 0

            Me.GridDoc.DataSource = Nothing
            Me.GridDoc.TableStyles.Clear()
            Me.GridDoc.DataSource = Me.DSXml.Tables("U_SPR_CONFIRM_ALL")
            Me.tsColumnsCount = 0
            Me.ts.GridColumnStyles.Clear()
            ' With sorting off the rows stay in table order, so the counter's row number is also
            ' the row's index in the table.
            Me.ts.AllowSorting = False
            Me.ts.ReadOnly = True
            Me.ts.ColumnHeadersVisible = True
            ' Must equal the table name bound just above, or none of the styles built below take
            ' effect.
            Me.ts.MappingName = "U_SPR_CONFIRM_ALL"
            Me.ts.RowHeadersVisible = True
            Me.ts.HeaderFont = New Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            Me.ts.AlternatingBackColor = Color.LightGray
            Me.ts.BackColor = Color.WhiteSmoke
            Me.ts.PreferredRowHeight = 19

            For colNum = 0 To Me.DSXml.Tables("U_SPR_CONFIRM_ALL").Columns.Count - 1

                Dim tc As DataGridTextBoxColumn
                tc = New DataGridTextBoxColumn
                Dim tcb As DataGridBoolColumn
                tcb = New DataGridBoolColumn()
                tc.ReadOnly = True
                tc.NullText = ""
                tc.Alignment = HorizontalAlignment.Left
                tcb.ReadOnly = True
                tcb.NullText = ""
                tcb.Alignment = HorizontalAlignment.Center
                tcb.AllowNull = False

                ' Columns not named below, for example any other fields in this table, are left
                ' out of the grid.
                Select Case Me.DSXml.Tables("U_SPR_CONFIRM_ALL").Columns(colNum).ColumnName.Trim
                    Case "SELECT_FLAG"
                        tcb.HeaderText = ""
                        tcb.MappingName = "SELECT_FLAG"
                        tcb.Width = 16
                        Me.ts.GridColumnStyles.Add(tcb)
                        Me.tsColumnsCount += 1

                    ' Hidden at width 0 as in the U_PS view, so each row keeps the identifier
                    ' without showing it.
                    Case "PS_ID"
                        tc.HeaderText = ""
                        tc.MappingName = "PS_ID"
                        tc.Width = 0
                        Me.ts.GridColumnStyles.Add(tc)
                        Me.tsColumnsCount += 1

                    Case "SPR_ID"
                        tc.HeaderText = "Номер" & vbCrLf & "справки"
                        tc.MappingName = "SPR_ID"
                        tc.Width = 60
                        tc.Alignment = HorizontalAlignment.Center
                        Me.ts.GridColumnStyles.Add(tc)
                        Me.tsColumnsCount += 1

                    Case "D_PRED"
                        tc.HeaderText = "Дата " & vbCrLf & "справки"
                        tc.MappingName = "D_PRED"
                        tc.Width = 80
                        tc.Alignment = HorizontalAlignment.Center
                        tc.Format = "dd.MM.yyyy"
                        Me.ts.GridColumnStyles.Add(tc)
                        Me.tsColumnsCount += 1

                    ' This column's name joins two names with a double underscore; it is matched
                    ' as a literal string, like any other.
                    Case "PS__N_PS"
                        tc.HeaderText = "Номер" & vbCrLf & "УК"
                        tc.MappingName = "PS__N_PS"
                        tc.Width = 140
                        tc.Alignment = HorizontalAlignment.Center
                        Me.ts.GridColumnStyles.Add(tc)
                        Me.tsColumnsCount += 1

                    Case "NPP_COUNT"
                        tc.HeaderText = "Количество" & vbCrLf & "строк"
                        tc.MappingName = "NPP_COUNT"
                        tc.Width = 80
                        tc.Alignment = HorizontalAlignment.Center
                        Me.ts.GridColumnStyles.Add(tc)
                        Me.tsColumnsCount += 1


                End Select


            Next

            Me.GridDoc.TableStyles.Clear()
            Me.GridDoc.TableStyles.Add(Me.ts)
            ' Empty tables give a total of 0, and the preview button then stays disabled.
            Me.GridDocCount = Me.DSXml.Tables("U_SPR_CONFIRM_ALL").Rows.Count
            Me.LbCount.Text = IIf(Me.GridDocCount = 0, "0", (Me.GridDoc.CurrentRowIndex + 1).ToString) & " / " & Me.GridDocCount.ToString

            If GridDocCount > 0 Then
                Me.BtnPreviewDoc.Enabled = True
            End If

            Me.RadioBtn_AllCheckedSelected.Enabled = True
            Me.RadioBtn_AllSelected.Enabled = True

        Catch ex As Exception

            Call MsgError("Ошибка при просмотре Справок о ПД." & vbCrLf & ex.Message.ToString, Me.Text)

        Finally

            gConString.Close()

        End Try

    End Sub


    ''' <summary>
    ''' Binds the U_SPR_VAL_OPR_ALL table. It keeps only the checkbox, number, date and row-count
    ''' columns; unlike the other two document views, it has no PS_ID or PS__N_PS branch, so such
    ''' columns would not appear.
    ''' </summary>
    Private Sub FillGrid_SPR_VAL_OPR()

        Me.BtnPreviewDoc.Enabled = False

        Try


            Me.GridDoc.CaptionVisible = True
            Me.GridDoc.CaptionText = "Справки о валютных операциях"

            Me.LbCount.Text = ""
            Me.GridDocCount = 0

            Me.GridDoc.DataSource = Nothing
            Me.GridDoc.TableStyles.Clear()
            ' Unbinding and clearing before this line matter here too, since ts still holds the
            ' last view's mapping.
            Me.GridDoc.DataSource = Me.DSXml.Tables("U_SPR_VAL_OPR_ALL")
            Me.tsColumnsCount = 0
            Me.ts.GridColumnStyles.Clear()
            Me.ts.AllowSorting = False
            Me.ts.ReadOnly = True
            Me.ts.ColumnHeadersVisible = True
            Me.ts.MappingName = "U_SPR_VAL_OPR_ALL"
            Me.ts.RowHeadersVisible = True
            Me.ts.HeaderFont = New Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            Me.ts.AlternatingBackColor = Color.LightGray
            Me.ts.BackColor = Color.WhiteSmoke
            Me.ts.PreferredRowHeight = 19

            For colNum = 0 To Me.DSXml.Tables("U_SPR_VAL_OPR_ALL").Columns.Count - 1

                Dim tc As DataGridTextBoxColumn
                tc = New DataGridTextBoxColumn
                Dim tcb As DataGridBoolColumn
                tcb = New DataGridBoolColumn()
                tc.ReadOnly = True
                tc.NullText = ""
                tc.Alignment = HorizontalAlignment.Left
                tcb.ReadOnly = True
                tcb.NullText = ""
                tcb.Alignment = HorizontalAlignment.Center
                tcb.AllowNull = False

                Select Case Me.DSXml.Tables("U_SPR_VAL_OPR_ALL").Columns(colNum).ColumnName.Trim
                    Case "SELECT_FLAG"
                        tcb.HeaderText = ""
                        tcb.MappingName = "SELECT_FLAG"
                        ' Same 16-pixel checkbox width in every view, so the selection column
                        ' looks the same whichever table is shown.
                        tcb.Width = 16
                        Me.ts.GridColumnStyles.Add(tcb)
                        Me.tsColumnsCount += 1

                    Case "SPR_ID"
                        tc.HeaderText = "Номер" & vbCrLf & "справки"
                        tc.MappingName = "SPR_ID"
                        tc.Width = 60
                        tc.Alignment = HorizontalAlignment.Center
                        Me.ts.GridColumnStyles.Add(tc)
                        Me.tsColumnsCount += 1

                    Case "D_PRED"
                        tc.HeaderText = "Дата " & vbCrLf & "справки"
                        tc.MappingName = "D_PRED"
                        tc.Width = 80
                        tc.Alignment = HorizontalAlignment.Center
                        tc.Format = "dd.MM.yyyy"
                        Me.ts.GridColumnStyles.Add(tc)
                        Me.tsColumnsCount += 1

                    Case "NPP_COUNT"
                        tc.HeaderText = "Количество" & vbCrLf & "строк"
                        tc.MappingName = "NPP_COUNT"
                        tc.Width = 80
                        tc.Alignment = HorizontalAlignment.Center
                        Me.ts.GridColumnStyles.Add(tc)
                        Me.tsColumnsCount += 1


                End Select


            Next

            Me.GridDoc.TableStyles.Clear()
            Me.GridDoc.TableStyles.Add(Me.ts)
            ' GridDocCount is also read by GridDoc_CurrentCellChanged, so it must be set before
            ' the user moves through the rows.
            Me.GridDocCount = Me.DSXml.Tables("U_SPR_VAL_OPR_ALL").Rows.Count
            Me.LbCount.Text = IIf(Me.GridDocCount = 0, "0", (Me.GridDoc.CurrentRowIndex + 1).ToString) & " / " & Me.GridDocCount.ToString

            If GridDocCount > 0 Then
                Me.BtnPreviewDoc.Enabled = True
            End If

            Me.RadioBtn_AllCheckedSelected.Enabled = True
            Me.RadioBtn_AllSelected.Enabled = True

        Catch ex As Exception

            ' The error text names this view so the user can tell which button failed.
            Call MsgError("Ошибка при просмотре Справок о ВО." & vbCrLf & ex.Message.ToString, Me.Text)

        Finally

            gConString.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Binds the U_SPR_RUB_ALL table, following the same reset, style and count steps as the other
    ''' fill methods. Its column set adds the SCHET__N_SCHET column to the number, date and
    ''' row-count columns.
    ''' </summary>
    Private Sub FillGrid_SPR_RUB()

        Me.BtnPreviewDoc.Enabled = False
        Try


            Me.GridDoc.CaptionVisible = True
            Me.GridDoc.CaptionText = "Справки о поступлении валюты РФ"

            Me.LbCount.Text = ""
            Me.GridDocCount = 0

            Me.GridDoc.DataSource = Nothing
            Me.GridDoc.TableStyles.Clear()
            ' Binding happens after styles are cleared and before ts is rebuilt, the same order as
            ' in the other fill methods.
            Me.GridDoc.DataSource = Me.DSXml.Tables("U_SPR_RUB_ALL")
            Me.tsColumnsCount = 0
            Me.ts.GridColumnStyles.Clear()
            Me.ts.AllowSorting = False
            Me.ts.ReadOnly = True
            Me.ts.ColumnHeadersVisible = True
            Me.ts.MappingName = "U_SPR_RUB_ALL"
            Me.ts.RowHeadersVisible = True
            Me.ts.HeaderFont = New Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            Me.ts.AlternatingBackColor = Color.LightGray
            Me.ts.BackColor = Color.WhiteSmoke
            Me.ts.PreferredRowHeight = 19

            For colNum = 0 To Me.DSXml.Tables("U_SPR_RUB_ALL").Columns.Count - 1

                Dim tc As DataGridTextBoxColumn
                tc = New DataGridTextBoxColumn
                Dim tcb As DataGridBoolColumn
                tcb = New DataGridBoolColumn()
                tc.ReadOnly = True
                tc.NullText = ""
                tc.Alignment = HorizontalAlignment.Left
                tcb.ReadOnly = True
                tcb.NullText = ""
                tcb.Alignment = HorizontalAlignment.Center
                tcb.AllowNull = False

                Select Case Me.DSXml.Tables("U_SPR_RUB_ALL").Columns(colNum).ColumnName.Trim
                    Case "SELECT_FLAG"
                        tcb.HeaderText = ""
                        tcb.MappingName = "SELECT_FLAG"
                        tcb.Width = 16
                        Me.ts.GridColumnStyles.Add(tcb)
                        Me.tsColumnsCount += 1

                    Case "SPR_ID"
                        tc.HeaderText = "Номер" & vbCrLf & "справки"
                        tc.MappingName = "SPR_ID"
                        tc.Width = 60
                        tc.Alignment = HorizontalAlignment.Center
                        Me.ts.GridColumnStyles.Add(tc)
                        Me.tsColumnsCount += 1

                    Case "D_PRED"
                        tc.HeaderText = "Дата " & vbCrLf & "справки"
                        tc.MappingName = "D_PRED"
                        tc.Width = 80
                        tc.Alignment = HorizontalAlignment.Center
                        tc.Format = "dd.MM.yyyy"
                        Me.ts.GridColumnStyles.Add(tc)
                        Me.tsColumnsCount += 1

                    ' Left-aligned by the default set at the top of the loop, since this branch
                    ' sets no alignment of its own.
                    Case "SCHET__N_SCHET"
                        tc.HeaderText = "Номер " & vbCrLf & "счёта"
                        tc.MappingName = "SCHET__N_SCHET"
                        tc.Width = 100
                        Me.ts.GridColumnStyles.Add(tc)
                        Me.tsColumnsCount += 1

                    Case "NPP_COUNT"
                        tc.HeaderText = "Количество" & vbCrLf & "строк"
                        tc.MappingName = "NPP_COUNT"
                        tc.Width = 80
                        tc.Alignment = HorizontalAlignment.Center
                        Me.ts.GridColumnStyles.Add(tc)
                        Me.tsColumnsCount += 1


                End Select


            Next

            Me.GridDoc.TableStyles.Clear()
            Me.GridDoc.TableStyles.Add(Me.ts)
            ' The count is taken after the table style is attached; only the table itself is read,
            ' so the new style does not change it.
            Me.GridDocCount = Me.DSXml.Tables("U_SPR_RUB_ALL").Rows.Count
            Me.LbCount.Text = IIf(Me.GridDocCount = 0, "0", (Me.GridDoc.CurrentRowIndex + 1).ToString) & " / " & Me.GridDocCount.ToString

            If GridDocCount > 0 Then
                Me.BtnPreviewDoc.Enabled = True
            End If

            Me.RadioBtn_AllCheckedSelected.Enabled = True
            Me.RadioBtn_AllSelected.Enabled = True

        Catch ex As Exception

            Call MsgError("Ошибка при просмотре Справок о ПВРФ." & vbCrLf & ex.Message.ToString, Me.Text)

        Finally

            ' Called on every exit from this method, as in the other three fill methods.
            gConString.Close()

        End Try

    End Sub


    ''' <summary>
    ''' Each view button only calls its fill method; all the rebinding and error handling happen
    ''' there.
    ''' </summary>
    Private Sub btnShowPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowPS.Click
        Call FillGrid_PS()
    End Sub

    ''' <summary>
    ''' On each repaint the current row is selected again, so it stays highlighted after the grid
    ''' redraws, for example after a click or a checkbox toggle.
    ''' </summary>
    Private Sub GridDoc_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridDoc.Paint
        ' CurrentRowIndex is -1 when the grid has no current row, and Select must not be called
        ' with that value.
        If Me.GridDoc.CurrentRowIndex >= 0 Then
            Me.GridDoc.Select(Me.GridDoc.CurrentRowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the label in step with navigation: moving to the fourth of 12 rows shows "4 / 12". It
    ''' reads the GridDocCount that the last fill method set.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        Me.LbCount.Text = IIf(Me.GridDocCount = 0, "0", (Me.GridDoc.CurrentRowIndex + 1).ToString) & " / " & Me.GridDocCount.ToString
    End Sub

    Private Sub btnShowSPR_CONFIRM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSPR_CONFIRM.Click
        Call FillGrid_SPR_CONFIRM()
    End Sub

    Private Sub btnShowSPR_VAL_OPR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSPR_VAL_OPR.Click
        Call FillGrid_SPR_VAL_OPR()
    End Sub

    Private Sub btnShowSPR_RUB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSPR_RUB.Click
        Call FillGrid_SPR_RUB()
    End Sub

    ''' <summary>
    ''' Toggles the checkbox in grid column 0 on a click, because the read-only column styles stop
    ''' the user from editing the checkbox directly.
    ''' </summary>
    Private Sub GridDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.Click
        ' Click gives no position, so the cursor's screen position is converted to grid
        ' coordinates before hit-testing.
        Dim pos As System.Drawing.Point = Me.GridDoc.PointToClient(Control.MousePosition)
        Dim hti As DataGrid.HitTestInfo = Me.GridDoc.HitTest(pos)
        ' Row is -1 for clicks on headers or empty space, so only clicks on a data cell in column
        ' 0 act.
        If hti.Row >= 0 And hti.Column = 0 Then
            ' Writing through GridDoc.Item changes the bound row's value. A click on a checked box
            ' sets it to False, and a second click sets it back to True.
            Me.GridDoc.Item(hti.Row, 0) = Not CBool(Me.GridDoc.Item(hti.Row, 0))
        End If


    End Sub

End Class

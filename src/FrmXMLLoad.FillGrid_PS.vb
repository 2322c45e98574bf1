' Shows the "PS" table of the loaded XML data set in the GridDoc grid, with a hand-built table
' style that gives each known column its own header, width, alignment and format. FillGrid_PS
' resets the grid, binds the table, and rebuilds the shared style object ts from scratch. It then
' updates a "current / total" row counter. Errors go to a message box, and the shared connection
' Common.gConString is closed on every exit.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmXMLLoad
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Can be called again for the same form, because every piece of grid and style state it
    ''' touches is cleared before it is refilled.
    ''' </summary>
    Private Sub FillGrid_PS()
        Try
            GridDoc.CaptionVisible = True
            GridDoc.CaptionText = "УК"
            ' The label and GridDocCount are blanked first, so an exception before the count is
            ' taken leaves no stale count from an earlier table.
            LbCount.Text = ""
            GridDocCount = 0
            ' Unbinding before the table styles are cleared and the new source is set stops the
            ' grid from applying the old styles to the old source while it changes.
            GridDoc.DataSource = Nothing
            GridDoc.TableStyles.Clear()
            GridDoc.AllowNavigation = False
            ' The data source is the same table that the loop below walks, so each column style
            ' maps onto a column the grid can see.
            GridDoc.DataSource = DSXml.Tables("PS")
            tsColumnsCount = 0 'счетчик колонок
            ' ts is a field that is reused, not a fresh object, so its column styles must be
            ' emptied here or each call would append a second set of columns.
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = False
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ' The mapping name must equal the bound table's name "PS", or the grid ignores this
            ' style and falls back to its default layout.
            ts.MappingName = "PS"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = System.Drawing.Color.LightGray
            ts.BackColor = System.Drawing.Color.WhiteSmoke
            ts.PreferredRowHeight = 19
            Dim i As Integer

            Dim DGTextBoxColumn As DataGridTextBoxColumn
            Dim DGBoolColumn As DataGridBoolColumn
            ' Only columns whose trimmed name matches a Case below get a style and appear in the
            ' grid; any other column in the table stays hidden. tsColumnsCount ends as the number
            ' of styled columns.
            For i = 0 To DSXml.Tables("PS").Columns.Count - 1
                DGTextBoxColumn = New DataGridTextBoxColumn
                DGBoolColumn = New DataGridBoolColumn
                DGTextBoxColumn.ReadOnly = True
                DGTextBoxColumn.NullText = ""
                DGTextBoxColumn.Alignment = HorizontalAlignment.Left

                DGBoolColumn.ReadOnly = True
                DGBoolColumn.NullText = ""
                DGBoolColumn.Alignment = HorizontalAlignment.Center
                DGBoolColumn.AllowNull = False

                ' Trim lets a column named with surrounding spaces, such as " PS__N_PS ", still
                ' match its Case.
                Select Case DSXml.Tables("PS").Columns(i).ColumnName.Trim
                    Case "RESIDENT_GID"
                        DGTextBoxColumn.HeaderText = "Уникальный идентификатор" & ControlChars.CrLf & _
                                "Клиента Банка" & ControlChars.CrLf & _
                                "во внешней информационной системе"
                        DGTextBoxColumn.MappingName = "RESIDENT_GID"
                        DGTextBoxColumn.Width = 130
                        DGTextBoxColumn.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(DGTextBoxColumn)
                        tsColumnsCount += 1

                    Case "PS__N_PS"
                        DGTextBoxColumn.HeaderText = "Номер" & ControlChars.CrLf & _
                            "УК"
                        DGTextBoxColumn.MappingName = "PS__N_PS"
                        DGTextBoxColumn.Width = 140
                        DGTextBoxColumn.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(DGTextBoxColumn)
                        tsColumnsCount += 1

                    Case "PS__D_PS"
                        DGTextBoxColumn.HeaderText = "Дата" & ControlChars.CrLf & _
                            "постановки " & ControlChars.CrLf & _
                            "на учёт УК"
                        DGTextBoxColumn.MappingName = "PS__D_PS"
                        DGTextBoxColumn.Width = 70
                        DGTextBoxColumn.Alignment = HorizontalAlignment.Center
                        ' Dates in this column are shown as two-digit day, two-digit month and
                        ' four-digit year, separated by dots.
                        DGTextBoxColumn.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(DGTextBoxColumn)
                        tsColumnsCount += 1

                    Case "PS__N_KONTR"
                        DGTextBoxColumn.HeaderText = "Номер" & ControlChars.CrLf & _
                                "контракта"
                        DGTextBoxColumn.MappingName = "PS__N_KONTR"
                        DGTextBoxColumn.Width = 90
                        ts.GridColumnStyles.Add(DGTextBoxColumn)
                        tsColumnsCount += 1

                    Case "PS__D_KONTR"
                        DGTextBoxColumn.HeaderText = "Дата" & ControlChars.CrLf & _
                                "подписания" & ControlChars.CrLf & _
                                "контракта"
                        DGTextBoxColumn.MappingName = "PS__D_KONTR"
                        DGTextBoxColumn.Width = 70
                        DGTextBoxColumn.Alignment = HorizontalAlignment.Center
                        DGTextBoxColumn.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(DGTextBoxColumn)
                        tsColumnsCount += 1

                    Case "PS__KVALK"
                        DGTextBoxColumn.HeaderText = "Код" & ControlChars.CrLf & _
                                "валюты" & ControlChars.CrLf & _
                                "контракта"
                        DGTextBoxColumn.MappingName = "PS__KVALK"
                        DGTextBoxColumn.Width = 80
                        DGTextBoxColumn.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(DGTextBoxColumn)
                        tsColumnsCount += 1

                    Case "PS__SUMK"
                        DGTextBoxColumn.HeaderText = "Сумма" & ControlChars.CrLf & _
                                "контракта"
                        DGTextBoxColumn.MappingName = "PS__SUMK"
                        ' "N2" gives group separators and two decimals under the current culture,
                        ' so 1234.5 shows as 1,234.50 with an invariant-style culture.
                        DGTextBoxColumn.Format = "N2"
                        DGTextBoxColumn.Width = 80
                        DGTextBoxColumn.Alignment = HorizontalAlignment.Right
                        ts.GridColumnStyles.Add(DGTextBoxColumn)
                        tsColumnsCount += 1

                    Case "PS__D_END"
                        DGTextBoxColumn.HeaderText = "Дата завершения" & ControlChars.CrLf & _
                                "исполнения обязательств" & ControlChars.CrLf & _
                                "по контракту"
                        DGTextBoxColumn.MappingName = "PS__D_END"
                        DGTextBoxColumn.Width = 70
                        DGTextBoxColumn.Alignment = HorizontalAlignment.Center
                        DGTextBoxColumn.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(DGTextBoxColumn)
                        tsColumnsCount += 1

                    Case "PS__D_CLOSE"
                        DGTextBoxColumn.HeaderText = "Дата" & ControlChars.CrLf & _
                                "снятия" & ControlChars.CrLf & _
                                "с учёта УК"
                        DGTextBoxColumn.MappingName = "PS__D_CLOSE"
                        DGTextBoxColumn.Width = 70
                        DGTextBoxColumn.Alignment = HorizontalAlignment.Center
                        DGTextBoxColumn.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(DGTextBoxColumn)
                        tsColumnsCount += 1

                End Select
            Next i

            ' Clearing again right before the add leaves ts as the grid's only table style,
            ' whatever was added since the first clear.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)

            ' Row count of the source table, not the number of visible columns.
            GridDocCount = DSXml.Tables("PS").Rows.Count
            ' Builds "current / total" with a 1-based current row. For example, with 5 rows and
            ' the cursor on the first row (index 0) it shows "1 / 5". With no rows it shows "0 /
            ' 0" instead of showing CurrentRowIndex + 1.
            LbCount.Text = CStr(IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString)
        Catch ex As Exception
            ' Any failure while binding or styling is reported with the exception text under the
            ' form's title, and the method returns normally.
            Common.MsgError("Ошибка при просмотре УК." & ControlChars.CrLf & ex.Message.ToString, Me.Text)
        Finally
            ' Runs after success and after an error alike, so the shared connection is closed each
            ' time the grid is filled.
            Common.gConString.Close()
        End Try
    End Sub
End Class

' Fills the GridDoc data grid with one row per loaded document of a given type and applies a fixed
' column layout. Entries of arLoad_DOCs whose LoadDoc matches the requested type are copied into a
' new DataTable named FILE_INFO. For each row the code works out whether the document passed its
' control check and whether its last-check date agrees with the file's last write time. Together
' these two results decide whether the row starts out selected. A form-level table style, ts, is
' rebuilt on every call so that only the selection checkbox and the visible text columns appear.
' The form-level fields GridDocCount and tsColumnsCount are refreshed, and so are the LbCount
' label and the enabled state of btnPrint.
Partial Public Class FrmLoadWord
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Header becomes the grid caption. sTable selects which document type is shown and is stored
    ''' in GridDoc.Tag so later code can tell what the grid holds. Any exception is shown to the
    ''' user instead of being rethrown.
    ''' </summary>
    Private Sub FillGrid_SPR(ByVal Header As String, ByVal sTable As String)

        Dim i_Col, Index As Integer
        Dim ds As New DataSet
        Dim myDataColumn As DataColumn
        Dim DtRow As DataRow
        ' The table name FILE_INFO must match ts.MappingName set further down, or the DataGrid
        ' ignores the custom column style.
        Dim GrpTable As New DataTable("FILE_INFO")

        Try
            ' Nine columns are added in a fixed order. SELECT_FLAG and PR_CHECK_DATE are Boolean;
            ' the rest are strings, so dates are stored here as already formatted text.
            myDataColumn = New DataColumn()
            myDataColumn.DataType = System.Type.GetType("System.Boolean")
            myDataColumn.ColumnName = "SELECT_FLAG"
            myDataColumn.AutoIncrement = False
            myDataColumn.Caption = "SELECT_FLAG"
            myDataColumn.ReadOnly = False
            myDataColumn.Unique = False
            GrpTable.Columns.Add(myDataColumn)

            myDataColumn = New DataColumn()
            myDataColumn.DataType = System.Type.GetType("System.String")
            myDataColumn.ColumnName = "D_PRED"
            myDataColumn.AutoIncrement = False
            myDataColumn.Caption = "D_PRED"
            myDataColumn.ReadOnly = True
            myDataColumn.Unique = False
            GrpTable.Columns.Add(myDataColumn)

            myDataColumn = New DataColumn()
            myDataColumn.DataType = System.Type.GetType("System.String")
            myDataColumn.ColumnName = "FileName"
            myDataColumn.AutoIncrement = False
            myDataColumn.Caption = "FileName"
            myDataColumn.ReadOnly = False
            myDataColumn.Unique = False
            GrpTable.Columns.Add(myDataColumn)

            myDataColumn = New DataColumn()
            myDataColumn.DataType = System.Type.GetType("System.String")
            myDataColumn.ColumnName = "ERROR"
            myDataColumn.AutoIncrement = False
            myDataColumn.Caption = "ERROR"
            myDataColumn.ReadOnly = False
            myDataColumn.Unique = False
            GrpTable.Columns.Add(myDataColumn)

            myDataColumn = New DataColumn()
            myDataColumn.DataType = System.Type.GetType("System.String")
            myDataColumn.ColumnName = "VERSION"
            myDataColumn.AutoIncrement = False
            myDataColumn.Caption = "VERSION"
            myDataColumn.ReadOnly = False
            myDataColumn.Unique = False
            GrpTable.Columns.Add(myDataColumn)


            myDataColumn = New DataColumn()
            myDataColumn.DataType = System.Type.GetType("System.String")
            myDataColumn.ColumnName = "LAST_CHEK"
            myDataColumn.AutoIncrement = False
            myDataColumn.Caption = "LAST_CHEK"
            myDataColumn.ReadOnly = False
            myDataColumn.Unique = False
            GrpTable.Columns.Add(myDataColumn)

            myDataColumn = New DataColumn()
            myDataColumn.DataType = System.Type.GetType("System.String")
            myDataColumn.ColumnName = "LAST_WRITE"
            myDataColumn.AutoIncrement = False
            myDataColumn.Caption = "LAST_WRITE"
            myDataColumn.ReadOnly = False
            myDataColumn.Unique = False
            GrpTable.Columns.Add(myDataColumn)


            myDataColumn = New DataColumn()
            myDataColumn.DataType = System.Type.GetType("System.String")
            myDataColumn.ColumnName = "INDEX"
            myDataColumn.AutoIncrement = False
            myDataColumn.Caption = ""
            myDataColumn.ReadOnly = False
            myDataColumn.Unique = False
            GrpTable.Columns.Add(myDataColumn)

            myDataColumn = New DataColumn()
            myDataColumn.DataType = System.Type.GetType("System.Boolean")
            myDataColumn.ColumnName = "PR_CHECK_DATE"
            myDataColumn.AutoIncrement = False
            myDataColumn.Caption = ""
            myDataColumn.ReadOnly = False
            myDataColumn.Unique = False
            GrpTable.Columns.Add(myDataColumn)

            ds.Tables.Add(GrpTable)
            GridDoc.CaptionVisible = True
            GridDoc.CaptionText = Header

            ' Counters and the label are reset before the rows are built, so an exception part way
            ' through leaves them cleared rather than showing the previous result.
            LbCount.Text = ""
            GridDocCount = 0

            ' The old binding and styles are dropped before the new table is attached, so the grid
            ' does not keep displaying the previous document type while this one is built.
            GridDoc.DataSource = Nothing
            GridDoc.TableStyles.Clear()

            GridDoc.AllowNavigation = False
            ' Entries of any other type are skipped. If none match, the table stays empty and the
            ' grid shows no rows.
            For Index = 0 To arLoad_DOCs.Length - 1
                If arLoad_DOCs(Index).LoadDoc = sTable Then
                    DtRow = GrpTable.NewRow
                    ' D_PRED is looked up by field name rather than by position. If several fields
                    ' carry that name the last one wins; if none does, the cell stays DBNull and
                    ' shows as empty.
                    For i_Col = 0 To arLoad_DOCs(Index).Fields.Length - 1
                        Dim cName As String = arLoad_DOCs(Index).Fields(i_Col).NameColumn
                        If cName = "D_PRED" Then
                            DtRow("D_PRED") = arLoad_DOCs(Index).Fields(i_Col).Value
                        End If
                    Next
                    DtRow("FileName") = arLoad_DOCs(Index).FileName
                    DtRow("VERSION") = arLoad_DOCs(Index).Version
                    ' The row counts as date-consistent by default. It only becomes inconsistent
                    ' when both a last-check value and a last write time exist and
                    ' CheckEqualsDateCheckAndDateLastWrite reports a mismatch.
                    Dim pr_check_date As Boolean = True
                    ' VB's And evaluates both sides. When either side is blank, the comparison is
                    ' skipped and PR_CHECK_DATE is set to True.
                    If (arLoad_DOCs(Index).DateLastCheck & arLoad_DOCs(Index).TimeLastCheck).ToString.Trim.Length > 0 And arLoad_DOCs(Index).LastWriteTime.Trim.Length > 0 Then
                        ' CDate parses LastWriteTime using the current culture. Text it cannot
                        ' parse throws and ends the whole fill in the Catch block.
                        If Not CheckEqualsDateCheckAndDateLastWrite(arLoad_DOCs(Index).DateLastCheck, arLoad_DOCs(Index).TimeLastCheck, CDate(arLoad_DOCs(Index).LastWriteTime.Trim)) Then
                            pr_check_date = False
                            DtRow("PR_CHECK_DATE") = False
                        Else
                            DtRow("PR_CHECK_DATE") = True
                        End If
                    Else
                        DtRow("PR_CHECK_DATE") = True
                    End If
                    ' Date and time are joined with a space, so a document that has never been
                    ' checked shows just that single space.
                    DtRow("LAST_CHEK") = arLoad_DOCs(Index).DateLastCheck & " " & arLoad_DOCs(Index).TimeLastCheck
                    ' LAST_WRITE is reformatted only when present. For example, a parsed value of
                    ' 5 March 2021 14:07:09 is shown as 05.03.2021 14:07:09.
                    If arLoad_DOCs(Index).LastWriteTime.Trim.Length > 0 Then DtRow("LAST_WRITE") = Format(CDate(arLoad_DOCs(Index).LastWriteTime), "dd.MM.yyyy HH:mm:ss")
                    ' A row is preselected only when it passed the control check and its dates are
                    ' consistent; failing either leaves SELECT_FLAG False.
                    If Not arLoad_DOCs(Index).prNotError Then
                        DtRow("ERROR") = "Контроль не пройден"
                        DtRow("SELECT_FLAG") = False
                    Else
                        DtRow("ERROR") = "Контроль пройден"
                        If pr_check_date Then
                            DtRow("SELECT_FLAG") = True
                        Else : DtRow("SELECT_FLAG") = False
                        End If
                    End If

                    ' INDEX keeps the entry's own Index value in the row, so a selected grid row
                    ' can be traced back to its source document.
                    DtRow("INDEX") = arLoad_DOCs(Index).Index
                    GrpTable.Rows.Add(DtRow)
                End If
            Next Index

            GridDoc.TableStyles.Clear()
            GridDoc.DataSource = ds.Tables(0)

            ' ts is shared across calls, so its column styles are cleared here; otherwise each
            ' refill would append a duplicate set.
            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = False
            ts.ReadOnly = True

            ts.ColumnHeadersVisible = True
            ts.MappingName = "FILE_INFO"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19
            ' GridDocCount feeds the label below and the print button check at the end.
            GridDocCount = ds.Tables(0).Rows.Count
            ' The label reads as "current row / total". With three rows and the cursor on row 0 it
            ' reads 1 / 3, and an empty table gives 0 / 0.
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
            ' Each pass creates both a text style and a boolean style but adds only the one
            ' matching the column name. The counter therefore ends at nine, one per column in the
            ' table.
            For i_Col = 0 To ds.Tables(0).Columns.Count - 1
                Dim MyColText As New DataGridTextBoxColumn
                'Булевая колонка
                Dim MyColBool As New DataGridBoolColumn

                MyColText.ReadOnly = True
                MyColText.NullText = ""
                MyColText.Alignment = HorizontalAlignment.Left

                ' Only the boolean style is made editable, so ticking SELECT_FLAG is the one
                ' change the user can make in the grid.
                MyColBool.ReadOnly = False
                MyColBool.NullText = ""
                MyColBool.Alignment = HorizontalAlignment.Center
                MyColBool.AllowNull = False

                Select Case ds.Tables(0).Columns(i_Col).ColumnName.Trim
                    Case "SELECT_FLAG"
                        ' ДЛЯ ФЛАГА
                        MyColBool.HeaderText = ""
                        MyColBool.MappingName = "SELECT_FLAG"
                        MyColBool.Width = 30
                        ts.GridColumnStyles.Add(MyColBool)
                        tsColumnsCount += 1

                    Case "D_PRED"
                        MyColText.HeaderText = "Дата" & vbCrLf & "заполнения" & vbCrLf & "справки"
                        MyColText.MappingName = "D_PRED"
                        MyColText.Width = 120
                        MyColText.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyColText)
                        tsColumnsCount += 1

                    Case "FileName"
                        MyColText.HeaderText = "Имя" & vbCrLf & "файла"
                        MyColText.MappingName = "FileName"
                        MyColText.Width = 180
                        MyColText.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyColText)
                        tsColumnsCount += 1

                    Case "ERROR"
                        MyColText.HeaderText = "Контроль" & vbCrLf & "информации" & vbCrLf & "у Клиента Банка"
                        MyColText.MappingName = "ERROR"
                        MyColText.Width = 120
                        MyColText.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(MyColText)
                        tsColumnsCount += 1

                    Case "VERSION"
                        MyColText.HeaderText = "Версия" & vbCrLf & "Word-файла"
                        MyColText.MappingName = "VERSION"
                        MyColText.Width = 120
                        MyColText.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(MyColText)
                        tsColumnsCount += 1


                    Case "LAST_CHEK"
                        MyColText.HeaderText = "Дата и время" & vbCrLf & "последней" & vbCrLf & "проверки"
                        MyColText.MappingName = "LAST_CHEK"
                        MyColText.Width = 120
                        MyColText.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(MyColText)
                        tsColumnsCount += 1

                    Case "LAST_WRITE"
                        MyColText.HeaderText = "Дата и время" & vbCrLf & "последнего" & vbCrLf & "изменения файла"
                        MyColText.MappingName = "LAST_WRITE"
                        MyColText.Width = 120
                        MyColText.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(MyColText)
                        tsColumnsCount += 1

                    ' A width of zero hides INDEX and PR_CHECK_DATE while keeping them bound, so
                    ' their values can still be read from the grid's data.
                    Case "INDEX"
                        MyColText.HeaderText = ""
                        MyColText.MappingName = "INDEX"
                        MyColText.Width = 0
                        MyColText.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(MyColText)
                        tsColumnsCount += 1

                    ' PR_CHECK_DATE holds a Boolean but is styled as a text column; it is never
                    ' seen because its width is zero.
                    Case "PR_CHECK_DATE"
                        MyColText.HeaderText = ""
                        MyColText.MappingName = "PR_CHECK_DATE"
                        MyColText.Width = 0
                        MyColText.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(MyColText)
                        tsColumnsCount += 1


                End Select
            Next

            ' The custom style is attached only after the DataSource is set, so it replaces the
            ' default style the grid creates on binding.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Tag = sTable


            ' Printing is allowed only when at least one row of the requested type was loaded.
            If GridDocCount > 0 Then
                btnPrint.Enabled = True
            Else
                btnPrint.Enabled = False
            End If

        Catch ex As Exception
            Common.MsgError("Ошибка при просмотре Справок." & vbCrLf & ex.Message.ToString, Me.Text)
        Finally
            ' Runs on every exit path, including after an error, closing the shared connection
            ' held by Common.
            Common.gConString.Close()
        End Try

    End Sub

End Class

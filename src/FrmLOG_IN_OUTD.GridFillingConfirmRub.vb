' Loads one of two lists of rows for the bank in gBANK_ID and the resident chosen in cmbResidents,
' then shows them in the shared grid GridDoc. Each list comes from a stored procedure, read
' through a SqlDataAdapter into a fresh DataSet. FillGridForSPR_CONFIRM and FillGridForSPR_RUB
' follow the same path: reset the counters and column styles, fill, bind GridDoc, build a
' DataGridTableStyle whose MappingName matches the filled table, swap it in, then either select
' the first row or call ClearRekv. Both methods write to the same GridDoc and GridCount, so
' whichever ran last decides what the grid shows and what GridCount holds.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports ClosedXML.Excel
Partial Public Class FrmLOG_IN_OUTD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds GridDoc to the rows from SPR_CONFIRM_SELECT_PD and styles up to 14 named columns.
    ''' PS_ID and PD_ID are styled with zero width, so they stay in the style's column set but take
    ''' no visible room. Ends by selecting the first row and calling
    ''' ChangeFieldsFromCurrentRowGridSPR_CONFIRM, or by calling ClearRekv when no rows came back.
    ''' </summary>
    Private Sub FillGridForSPR_CONFIRM()
        ' A new DataSet on every call, so rows from an earlier load are never mixed into this one.
        Dim DT As New DataSet         'Объект обновляемого набора
        Dim i As Integer

        ' tsSPR_CONFIRM is a form-level object reused on every call, so its old column styles are
        ' dropped first; without this a reload would add column styles for names already in the
        ' collection.
        tsSPR_CONFIRM.GridColumnStyles.Clear()
        tsColumnsCountSPR_CONFIRM = 0
        ' Zeroed before the query so that, if anything in the Try throws, GridCount reads 0
        ' instead of the previous load's row count.
        GridCount = 0

        Try

            ' The SQL text calls the procedure with named arguments, each bound to an ADO.NET
            ' parameter of the same name; @SPR_ID is written into the text as a fixed 0, so only
            ' bank and resident change between calls.
            Dim DA As SqlDataAdapter = New SqlDataAdapter(" EXECUTE SPR_CONFIRM_SELECT_PD  @BANK_ID     = @BANK_ID, " & _
                                                          " @SPR_ID      = 0 , " & _
                                                          " @RESIDENT_ID = @RESIDENT_ID", _
                                                           gConString)
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            ' The combo's entries are offset by one from the rows of DS_Residents.Tables(0): entry
            ' 1 maps to row 0, entry 5 to row 4. With the first entry selected the index becomes
            ' -1, the row lookup throws, and the Catch below reports it.
            DA.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID"))

            ' gCommandTimeout caps how long the procedure may run, in seconds; when it is exceeded
            ' the resulting SqlException goes to the Catch.
            DA.SelectCommand.CommandTimeout = gCommandTimeout

            ' Fill opens the connection itself if it is closed and names the first result table
            ' LOG_SPR_CONFIRM, the name that DataMember and the style's MappingName depend on
            ' below.
            DA.Fill(DT, "LOG_SPR_CONFIRM")
            ' Styles left from the other list are removed before the new DataSource is bound, so
            ' the grid does not try to apply them to this table.
            GridDoc.TableStyles.Clear()

            GridDoc.DataSource = DT                 'Определяем связываемый набор данных 
            GridDoc.DataMember = "LOG_SPR_CONFIRM"             'При необходимости указываем таблицу
            ' Kept in GridCount for the branch after the loop that decides between selecting row 0
            ' and calling ClearRekv.
            GridCount = DT.Tables(0).Rows.Count

            tsSPR_CONFIRM.AllowSorting = True
            ' ReadOnly on the table style, and again on every column style below, keeps the grid
            ' view-only.
            tsSPR_CONFIRM.ReadOnly = True
            tsSPR_CONFIRM.ColumnHeadersVisible = True
            ' A DataGrid applies a table style only when its MappingName equals the bound table's
            ' name, so this must stay equal to the DataMember string above.
            tsSPR_CONFIRM.MappingName = "LOG_SPR_CONFIRM"
            tsSPR_CONFIRM.RowHeadersVisible = True
            tsSPR_CONFIRM.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
            tsSPR_CONFIRM.PreferredRowHeight = 19
            tsSPR_CONFIRM.AlternatingBackColor = Color.LightGray
            tsSPR_CONFIRM.BackColor = Color.WhiteSmoke

            ' Only columns named in the Select Case get a style. Any other column the procedure
            ' returns gets none and, since the style then has column styles, is not shown in the
            ' grid.
            For i = 0 To DT.Tables(0).Columns.Count - 1

                Dim CurrTextColumn As New DataGridTextBoxColumn ' COLUMN СТИЛЬ

                CurrTextColumn.ReadOnly = True
                ' An empty NullText shows database NULLs as blank cells.
                CurrTextColumn.NullText = ""
                CurrTextColumn.Alignment = HorizontalAlignment.Left

                ' Trim lets a column name with surrounding spaces still match its case.
                Select Case Trim(DT.Tables(0).Columns(i).ColumnName)
                    Case "SPR_ID"
                        ' ControlChars.NewLine splits the header over lines; this one shows on two
                        ' lines, the NPP header on three.
                        CurrTextColumn.HeaderText = "№ " & ControlChars.NewLine & "справки"
                        CurrTextColumn.MappingName = "SPR_ID"
                        CurrTextColumn.Width = 50
                        tsSPR_CONFIRM.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_CONFIRM += 1
                    Case "NPP"
                        CurrTextColumn.HeaderText = "№ " & ControlChars.NewLine & "строки" & ControlChars.NewLine & "в справке"
                        CurrTextColumn.MappingName = "NPP"
                        CurrTextColumn.Width = 50
                        tsSPR_CONFIRM.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_CONFIRM += 1
                    Case "D_PRED"
                        CurrTextColumn.HeaderText = "Дата " & ControlChars.NewLine & "справки"
                        CurrTextColumn.MappingName = "D_PRED"
                        CurrTextColumn.Width = 80
                        CurrTextColumn.Alignment = HorizontalAlignment.Center
                        ' Dates use a fixed day.month.year pattern whatever the culture, so day 5
                        ' of month 3 shows as 05.03 followed by the four-digit year.
                        CurrTextColumn.Format = "dd.MM.yyyy"
                        tsSPR_CONFIRM.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_CONFIRM += 1
                    Case "KODD"
                        CurrTextColumn.HeaderText = "Код вида" & ControlChars.NewLine & "документа"
                        CurrTextColumn.MappingName = "KODD"
                        CurrTextColumn.Alignment = HorizontalAlignment.Center
                        CurrTextColumn.Width = 80
                        tsSPR_CONFIRM.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_CONFIRM += 1
                    Case "D_DOC"
                        CurrTextColumn.HeaderText = "Дата"
                        CurrTextColumn.MappingName = "D_DOC"
                        CurrTextColumn.Width = 80
                        CurrTextColumn.Alignment = HorizontalAlignment.Center
                        CurrTextColumn.Format = "dd.MM.yyyy"
                        tsSPR_CONFIRM.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_CONFIRM += 1
                    Case "VALP"
                        CurrTextColumn.HeaderText = "Валюта" & ControlChars.NewLine & "документа"
                        CurrTextColumn.MappingName = "VALP"
                        CurrTextColumn.Width = 80
                        CurrTextColumn.Alignment = HorizontalAlignment.Center
                        tsSPR_CONFIRM.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_CONFIRM += 1
                    Case "SUMP"
                        CurrTextColumn.HeaderText = "Сумма" & ControlChars.NewLine & "документа"
                        CurrTextColumn.MappingName = "SUMP"
                        CurrTextColumn.Width = 80
                        ' Format "N" shows the amount with group separators and two decimals from
                        ' the current culture, so 1234.5 reads as 1,234.50 under an English
                        ' culture.
                        CurrTextColumn.Format = "N"
                        CurrTextColumn.Alignment = HorizontalAlignment.Right
                        tsSPR_CONFIRM.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_CONFIRM += 1
                    Case "VALK"
                        CurrTextColumn.HeaderText = "Код валюты" & ControlChars.NewLine & "контракта"
                        CurrTextColumn.MappingName = "VALK"
                        CurrTextColumn.Width = 80
                        CurrTextColumn.Alignment = HorizontalAlignment.Center
                        tsSPR_CONFIRM.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_CONFIRM += 1
                    Case "SUMK"
                        CurrTextColumn.HeaderText = "Сумма в валюте" & ControlChars.NewLine & "контракта"
                        CurrTextColumn.MappingName = "SUMK"
                        CurrTextColumn.Width = 100
                        CurrTextColumn.Format = "N"
                        CurrTextColumn.Alignment = HorizontalAlignment.Right
                        tsSPR_CONFIRM.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_CONFIRM += 1
                    Case "N_PS"
                        CurrTextColumn.HeaderText = "Номер УК (ПС)"
                        CurrTextColumn.MappingName = "N_PS"
                        CurrTextColumn.Width = 150
                        tsSPR_CONFIRM.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_CONFIRM += 1
                    Case "D_PRED_BANK"
                        CurrTextColumn.HeaderText = "Дата представления " & ControlChars.NewLine & "справки в Банк"
                        CurrTextColumn.MappingName = "D_PRED_BANK"
                        CurrTextColumn.Width = 90
                        CurrTextColumn.Alignment = HorizontalAlignment.Center
                        CurrTextColumn.Format = "dd.MM.yyyy"
                        tsSPR_CONFIRM.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_CONFIRM += 1
                    Case "PS_ID"
                        CurrTextColumn.MappingName = "PS_ID"
                        CurrTextColumn.Width = 0
                        tsSPR_CONFIRM.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_CONFIRM += 1
                    Case "PD_ID"
                        CurrTextColumn.MappingName = "PD_ID"
                        CurrTextColumn.Width = 0
                        tsSPR_CONFIRM.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_CONFIRM += 1
                    Case "N_GTD"
                        CurrTextColumn.HeaderText = "Номер" & ControlChars.NewLine & "документа"
                        CurrTextColumn.MappingName = "N_GTD"
                        CurrTextColumn.Width = 160
                        CurrTextColumn.Alignment = HorizontalAlignment.Left
                        tsSPR_CONFIRM.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_CONFIRM += 1
                End Select

            Next i

            ' Cleared again just before Add so the collection holds only tsSPR_CONFIRM when it is
            ' added.
            GridDoc.TableStyles.Clear()

            GridDoc.TableStyles.Add(tsSPR_CONFIRM)
            ' With rows present, row 0 is highlighted and control passes to
            ' ChangeFieldsFromCurrentRowGridSPR_CONFIRM; with zero rows, ClearRekv is called
            ' instead.
            If GridCount > 0 Then
                GridDoc.Select(0)

                Call ChangeFieldsFromCurrentRowGridSPR_CONFIRM()

            Else

                Call ClearRekv()
            End If

        Catch ex As Exception
            ' Any failure in the Try ends here, whether from the connection, the row lookup, the
            ' query or the binding. The full exception text is shown with the form's caption, and
            ' the grid keeps whatever state it had reached.
            MsgError("Ошибка чтения информации из таблицы SPR_CONFIRM." & ControlChars.NewLine & ex.ToString, Text)
        Finally
            'Закрытие соединения с БД
            gConString.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Same path as FillGridForSPR_CONFIRM, but it runs SPR_RUB_SELECT_308P, binds the table
    ''' LOG_SPR_RUB, styles up to 10 named columns through tsSPR_RUB, and hands the first row to
    ''' ChangeFieldsFromCurrentRowGridSPR_RUB.
    ''' </summary>
    Private Sub FillGridForSPR_RUB()
        Dim DT As New DataSet         'Объект обновляемого набора
        Dim i As Integer


        ' Reset before the query, as in the other loader, so a failed load leaves the counters at
        ' 0 and no stale column styles.
        tsSPR_RUB.GridColumnStyles.Clear()
        tsColumnsCountSPR_RUB = 0
        GridCount = 0

        Try

            ' Unlike the first loader, this procedure takes only @BANK_ID and @RESIDENT_ID, with
            ' no fixed @SPR_ID argument.
            Dim DA As SqlDataAdapter = New SqlDataAdapter(" EXECUTE SPR_RUB_SELECT_308P  @BANK_ID     = @BANK_ID, " & _
                                                          " @RESIDENT_ID = @RESIDENT_ID",
                                                          gConString)
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            ' Same one-off index mapping into DS_Residents as in FillGridForSPR_CONFIRM: combo
            ' entry n reads table row n - 1.
            DA.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID"))

            DA.SelectCommand.CommandTimeout = gCommandTimeout

            ' LOG_SPR_RUB must match both DataMember and tsSPR_RUB.MappingName below, or the grid
            ' shows the table without this style.
            DA.Fill(DT, "LOG_SPR_RUB")

            GridDoc.TableStyles.Clear()
            GridDoc.DataSource = DT                 'Определяем связываемый набор данных 
            GridDoc.DataMember = "LOG_SPR_RUB"             'При необходимости указываем таблицу
            GridCount = DT.Tables(0).Rows.Count

            tsSPR_RUB.AllowSorting = True
            tsSPR_RUB.ReadOnly = True
            tsSPR_RUB.ColumnHeadersVisible = True
            ' Tied to the table name passed to Fill; changing one without the other leaves the
            ' style unused.
            tsSPR_RUB.MappingName = "LOG_SPR_RUB"
            tsSPR_RUB.RowHeadersVisible = True
            tsSPR_RUB.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
            tsSPR_RUB.PreferredRowHeight = 19
            tsSPR_RUB.AlternatingBackColor = Color.LightGray
            tsSPR_RUB.BackColor = Color.WhiteSmoke

            For i = 0 To DT.Tables(0).Columns.Count - 1

                Dim CurrTextColumn As New DataGridTextBoxColumn ' COLUMN СТИЛЬ

                CurrTextColumn.ReadOnly = True
                CurrTextColumn.NullText = ""
                CurrTextColumn.Alignment = HorizontalAlignment.Left

                ' This list differs from SPR_CONFIRM. It has D_ZACH, KODOP, SUM_RUB and SUM_VALK
                ' in place of D_PRED, KODD, SUMP and SUMK, and it has no D_DOC, VALP, PD_ID or
                ' N_GTD column.
                Select Case Trim(DT.Tables(0).Columns(i).ColumnName)
                    Case "SPR_ID"
                        CurrTextColumn.HeaderText = "№ " & ControlChars.NewLine & "справки"
                        CurrTextColumn.MappingName = "SPR_ID"
                        CurrTextColumn.Width = 50
                        tsSPR_RUB.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_RUB += 1
                    Case "NPP"
                        CurrTextColumn.HeaderText = "№ " & ControlChars.NewLine & "строки" & ControlChars.NewLine & "в справке"
                        CurrTextColumn.MappingName = "NPP"
                        CurrTextColumn.Width = 50
                        tsSPR_RUB.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_RUB += 1
                    ' Same fixed dd.MM.yyyy pattern as the other date columns, so the shown text
                    ' does not follow the user's culture.
                    Case "D_ZACH"
                        CurrTextColumn.HeaderText = "Дата" & ControlChars.NewLine & "зачисления"
                        CurrTextColumn.MappingName = "D_ZACH"
                        CurrTextColumn.Width = 80
                        CurrTextColumn.Alignment = HorizontalAlignment.Center
                        CurrTextColumn.Format = "dd.MM.yyyy"
                        tsSPR_RUB.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_RUB += 1

                    Case "KODOP"
                        CurrTextColumn.HeaderText = "Код вида" & ControlChars.NewLine & "операции"
                        CurrTextColumn.MappingName = "KODOP"
                        CurrTextColumn.Width = 100
                        CurrTextColumn.Alignment = HorizontalAlignment.Center
                        tsSPR_RUB.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_RUB += 1

                    Case "SUM_RUB"
                        CurrTextColumn.HeaderText = "Сумма платежа" & ControlChars.NewLine & "в рублях"
                        CurrTextColumn.MappingName = "SUM_RUB"
                        CurrTextColumn.Width = 80
                        ' Both sums use "N", so they get group separators and two decimal places
                        ' from the current culture.
                        CurrTextColumn.Format = "N"
                        CurrTextColumn.Alignment = HorizontalAlignment.Right
                        tsSPR_RUB.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_RUB += 1

                    Case "VALK"
                        CurrTextColumn.HeaderText = "Код валюты" & ControlChars.NewLine & "контракта"
                        CurrTextColumn.MappingName = "VALK"
                        CurrTextColumn.Width = 80
                        CurrTextColumn.Alignment = HorizontalAlignment.Center
                        tsSPR_RUB.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_RUB += 1

                    Case "SUM_VALK"
                        CurrTextColumn.HeaderText = "Сумма в валюте" & ControlChars.NewLine & "контракта"
                        CurrTextColumn.MappingName = "SUM_VALK"
                        CurrTextColumn.Width = 100
                        CurrTextColumn.Format = "N"
                        CurrTextColumn.Alignment = HorizontalAlignment.Right
                        tsSPR_RUB.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_RUB += 1


                    Case "N_PS"
                        CurrTextColumn.HeaderText = "Номер УК (ПС)"
                        CurrTextColumn.MappingName = "N_PS"
                        CurrTextColumn.Width = 150
                        tsSPR_RUB.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_RUB += 1

                    Case "D_PRED_BANK"
                        CurrTextColumn.HeaderText = "Дата представления " & ControlChars.NewLine & "справки в Банк"
                        CurrTextColumn.MappingName = "D_PRED_BANK"
                        CurrTextColumn.Width = 90
                        CurrTextColumn.Alignment = HorizontalAlignment.Center
                        CurrTextColumn.Format = "dd.MM.yyyy"
                        tsSPR_RUB.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_RUB += 1

                    ' PS_ID is the only zero-width column here; it stays in the style's column set
                    ' without taking room.
                    Case "PS_ID"
                        CurrTextColumn.MappingName = "PS_ID"
                        CurrTextColumn.Width = 0
                        tsSPR_RUB.GridColumnStyles.Add(CurrTextColumn)
                        tsColumnsCountSPR_RUB += 1
                End Select

            Next i


            ' Cleared again just before Add so only tsSPR_RUB is in the collection.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(tsSPR_RUB)
            ' As in the other loader, a non-empty result highlights row 0 and passes control to
            ' ChangeFieldsFromCurrentRowGridSPR_RUB; an empty one calls ClearRekv.
            If GridCount > 0 Then
                GridDoc.Select(0)

                Call ChangeFieldsFromCurrentRowGridSPR_RUB()

            Else

                Call ClearRekv()
            End If

        Catch ex As Exception
            ' The message names SPR_RUB, which tells the user which of the two loaders failed; the
            ' full exception text follows it.
            MsgError("Ошибка чтения информации из таблицы SPR_RUB." & ControlChars.NewLine & ex.ToString, Text)
        Finally
            'Закрытие соединения с БД
            gConString.Close()
        End Try

    End Sub
End Class

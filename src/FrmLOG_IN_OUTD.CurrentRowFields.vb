' Loads the payment records for the selected resident into the shared document grid GridDoc, and
' copies a document number and date from the grid's current row into tbNUMBER_DOC and tbDATE_DOC.
' FillGridForOplata runs a stored procedure with the bank and resident ids and binds the result as
' table "LOG_OPLATA". It then builds the column styles in tsOplata, counting them in
' tsColumnsCountOplata. Finally it hands off to the Oplata field copier for the first row, or to
' ClearRekv when there are no rows. Each ChangeFieldsFromCurrentRowGrid* method finds its columns
' by name through GetColNumberByName, using one table style and that style's column count. So a
' copier should run only while its own style is the one bound to GridDoc and its counter is
' current.
Option Explicit On

Partial Public Class FrmLOG_IN_OUTD
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds the payment grid from scratch on each call, then syncs the number and date text
    ''' boxes with the first row, or clears them when the result is empty.
    ''' </summary>
    Private Sub FillGridForOplata()
        Dim ind As Integer
        Dim DS As DataSet = New DataSet, DA As SqlClient.SqlDataAdapter
        ' Styles and both counters are reset before the query, so a failure further down leaves
        ' GridCount at 0 rather than the previous result's size.
        tsOplata.GridColumnStyles.Clear()
        tsColumnsCountOplata = 0
        GridCount = 0
        Try
            ' The procedure's arguments are bound as SQL parameters, so the bank and resident
            ' values never become part of the command text.
            DA = New SqlClient.SqlDataAdapter(" EXECUTE OPLATA_SELECT  @BANK_ID     = @BANK_ID,  @RESIDENT_ID = @RESIDENT_ID ", gConString)
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", CStr(gBANK_ID))
            ' The combo's item positions are one ahead of DS_Residents rows, so SelectedIndex 3
            ' reads row 2. With SelectedIndex 0 the lookup at row -1 throws, and the error ends in
            ' the Catch message instead of a query.
            DA.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString)

            DA.SelectCommand.CommandTimeout = gCommandTimeout
            ' DS is freshly created, so the filled "LOG_OPLATA" table is Tables(0); the row count
            ' and the column loop below rely on that.
            DA.Fill(DS, "LOG_OPLATA")
            ' Затолкаем DataSet в Grid
            GridDoc.TableStyles.Clear()
            ' The style set up below applies only because its MappingName matches this DataMember,
            ' "LOG_OPLATA".
            GridDoc.DataSource = DS
            GridDoc.DataMember = "LOG_OPLATA"
            ' Kept in a field as well as used locally: the branch after the loop uses it to decide
            ' between copying a row and clearing the fields.
            GridCount = DS.Tables(0).Rows.Count
            ' Таблица стилей GRID
            tsOplata.AllowSorting = True
            tsOplata.ReadOnly = True
            tsOplata.ColumnHeadersVisible = True
            tsOplata.MappingName = "LOG_OPLATA"
            tsOplata.RowHeadersVisible = True
            tsOplata.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            tsOplata.PreferredRowHeight = 19
            tsOplata.AlternatingBackColor = Color.LightGray
            tsOplata.BackColor = Color.WhiteSmoke

            ' Styles are added in the order the procedure returns its columns, not in Case order,
            ' so column positions in tsOplata follow the result set. Result columns with no
            ' matching Case get no style and are not counted in tsColumnsCountOplata.
            For ind = 0 To DS.Tables(0).Columns.Count - 1
                Dim TextCol As New DataGridTextBoxColumn
                TextCol.ReadOnly = True
                TextCol.NullText = ""
                TextCol.Alignment = HorizontalAlignment.Left
                Select Case Trim(DS.Tables(0).Columns(ind).ColumnName)
                    Case "OPL_ID"
                        TextCol.HeaderText = "OPL_ID"
                        TextCol.MappingName = "OPL_ID"
                        ' Width 0 keeps the id in the style, out of sight, so it can still be
                        ' located by name and read from the grid.
                        TextCol.Width = 0
                        tsOplata.GridColumnStyles.Add(TextCol)
                        tsColumnsCountOplata += 1
                    Case "NPP"
                        TextCol.HeaderText = "№" & vbCrLf & "п/п"
                        TextCol.MappingName = "NPP"
                        TextCol.Width = 50
                        tsOplata.GridColumnStyles.Add(TextCol)
                        tsColumnsCountOplata += 1
                    Case "DIRECTION"
                        TextCol.HeaderText = "Направление" & vbCrLf & "платежа"
                        TextCol.MappingName = "DIRECTION"
                        TextCol.Width = 60
                        tsOplata.GridColumnStyles.Add(TextCol)
                        tsColumnsCountOplata += 1
                    Case "KODOP"
                        TextCol.HeaderText = "Код вида" & vbCrLf & "операции"
                        TextCol.MappingName = "KODOP"
                        TextCol.Width = 90
                        TextCol.Alignment = HorizontalAlignment.Center
                        tsOplata.GridColumnStyles.Add(TextCol)
                        tsColumnsCountOplata += 1
                    Case "VALP"
                        TextCol.HeaderText = "Код валюты" & vbCrLf & "платежа"
                        TextCol.MappingName = "VALP"
                        TextCol.Width = 80
                        TextCol.Alignment = HorizontalAlignment.Center
                        tsOplata.GridColumnStyles.Add(TextCol)
                        tsColumnsCountOplata += 1
                    Case "SUMP"
                        TextCol.HeaderText = "Сумма" & vbCrLf & "платежа"
                        TextCol.MappingName = "SUMP"
                        TextCol.Width = 80
                        ' "N" formats the amount as a number with group separators and the current
                        ' culture's default decimal places, e.g. 1234.5 becomes 1,234.50 under
                        ' invariant settings.
                        TextCol.Format = "N"
                        TextCol.Alignment = HorizontalAlignment.Right
                        tsOplata.GridColumnStyles.Add(TextCol)
                        tsColumnsCountOplata += 1
                    Case "VALK"
                        TextCol.HeaderText = "Код валюты" & vbCrLf & "контракта"
                        TextCol.MappingName = "VALK"
                        TextCol.Width = 80
                        TextCol.Alignment = HorizontalAlignment.Center
                        tsOplata.GridColumnStyles.Add(TextCol)
                        tsColumnsCountOplata += 1
                    Case "SUMK"
                        TextCol.HeaderText = "Сумма в валюте" & vbCrLf & "контракта"
                        TextCol.MappingName = "SUMK"
                        TextCol.Width = 100
                        TextCol.Format = "N"
                        TextCol.Alignment = HorizontalAlignment.Right
                        tsOplata.GridColumnStyles.Add(TextCol)
                        tsColumnsCountOplata += 1
                    Case "N_PS"
                        TextCol.HeaderText = "Номер УК (ПС)"
                        TextCol.MappingName = "N_PS"
                        TextCol.Width = 150
                        tsOplata.GridColumnStyles.Add(TextCol)
                        tsColumnsCountOplata += 1
                    Case "D_REFER"
                        TextCol.HeaderText = "Дата" & vbCrLf & "платежа"
                        TextCol.MappingName = "D_REFER"
                        TextCol.Width = 80
                        TextCol.Alignment = HorizontalAlignment.Center
                        ' Dates show day and month padded to two digits and a four-digit year,
                        ' with dots between them; the time part is dropped.
                        TextCol.Format = "dd.MM.yyyy"
                        tsOplata.GridColumnStyles.Add(TextCol)
                        tsColumnsCountOplata += 1
                    Case "N_REFER"
                        TextCol.HeaderText = "Номер референса"
                        TextCol.MappingName = "N_REFER"
                        TextCol.Width = 150
                        tsOplata.GridColumnStyles.Add(TextCol)
                        tsColumnsCountOplata += 1
                    Case "D_PLAT"
                        TextCol.HeaderText = "Дата" & vbCrLf & "платежного" & vbCrLf & "поручения"
                        TextCol.MappingName = "D_PLAT"
                        TextCol.Width = 90
                        TextCol.Alignment = HorizontalAlignment.Center
                        TextCol.Format = "dd.MM.yyyy"
                        tsOplata.GridColumnStyles.Add(TextCol)
                        tsColumnsCountOplata += 1
                    Case "N_PLAT"
                        TextCol.HeaderText = "Номер" & vbCrLf & "платежного" & vbCrLf & "поручения"
                        TextCol.MappingName = "N_PLAT"
                        TextCol.Width = 150
                        tsOplata.GridColumnStyles.Add(TextCol)
                        tsColumnsCountOplata += 1
                    Case "D_SPR_PRED"
                        TextCol.HeaderText = "Дата" & vbCrLf & "представления" & vbCrLf & "справки"
                        TextCol.MappingName = "D_SPR_PRED"
                        TextCol.Width = 90
                        TextCol.Alignment = HorizontalAlignment.Center
                        TextCol.Format = "dd.MM.yyyy"
                        tsOplata.GridColumnStyles.Add(TextCol)
                        tsColumnsCountOplata += 1
                    Case "PRIZ_OUT"
                        ' The vbCrLf breaks split the long header over three lines, which is how a
                        ' 50-pixel column can carry it.
                        TextCol.HeaderText = "Признак" & vbCrLf & "проведения расчетов" & vbCrLf & "через иностранные банки"
                        TextCol.MappingName = "PRIZ_OUT"
                        TextCol.Width = 50
                        tsOplata.GridColumnStyles.Add(TextCol)
                        tsColumnsCountOplata += 1

                    Case "PS_ID"
                        ' No HeaderText is set here, unlike the other hidden columns, but the
                        ' width of 0 keeps it out of view anyway.
                        TextCol.MappingName = "PS_ID"
                        TextCol.Width = 0
                        tsOplata.GridColumnStyles.Add(TextCol)
                        tsColumnsCountOplata += 1
                    Case "OPLATA_N_KONTR"
                        TextCol.HeaderText = "Номер" & vbCrLf & "Договора" & vbCrLf & "(Контракта)"
                        TextCol.MappingName = "OPLATA_N_KONTR"
                        TextCol.Width = 150
                        tsOplata.GridColumnStyles.Add(TextCol)
                        tsColumnsCountOplata += 1
                    Case "OPLATA_D_KONTR"
                        TextCol.HeaderText = "Дата" & vbCrLf & "Договора" & vbCrLf & "(Контракта)"
                        TextCol.MappingName = "OPLATA_D_KONTR"
                        TextCol.Width = 90
                        TextCol.Alignment = HorizontalAlignment.Center
                        TextCol.Format = "dd.MM.yyyy"
                        tsOplata.GridColumnStyles.Add(TextCol)
                        tsColumnsCountOplata += 1
                    ' The four DOG_* columns are hidden in the same way as OPL_ID: zero width and
                    ' an empty header, yet each is still styled and counted so it can be looked up
                    ' by name.
                    Case "DOG_ID"
                        TextCol.HeaderText = ""
                        TextCol.MappingName = "DOG_ID"
                        TextCol.Width = 0
                        TextCol.Alignment = HorizontalAlignment.Center
                        tsOplata.GridColumnStyles.Add(TextCol)
                        tsColumnsCountOplata += 1
                    Case "DOG_NPP"
                        TextCol.HeaderText = ""
                        TextCol.MappingName = "DOG_NPP"
                        TextCol.Width = 0
                        TextCol.Alignment = HorizontalAlignment.Center
                        tsOplata.GridColumnStyles.Add(TextCol)
                        tsColumnsCountOplata += 1
                    Case "DOG_ID_PS"
                        TextCol.HeaderText = ""
                        TextCol.MappingName = "DOG_ID_PS"
                        TextCol.Width = 0
                        TextCol.Alignment = HorizontalAlignment.Center
                        tsOplata.GridColumnStyles.Add(TextCol)
                        tsColumnsCountOplata += 1
                    Case "DOG_NPP_PS"
                        TextCol.HeaderText = ""
                        TextCol.MappingName = "DOG_NPP_PS"
                        TextCol.Width = 0
                        TextCol.Alignment = HorizontalAlignment.Center
                        tsOplata.GridColumnStyles.Add(TextCol)
                        tsColumnsCountOplata += 1
                End Select

            Next ind

            ' Cleared again right before Add so that tsOplata is the only style mapped to
            ' "LOG_OPLATA" when it is added.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(tsOplata)

            If GridCount > 0 Then
                ' Highlights the first row, then copies its fields. The copier reads at
                ' CurrentRowIndex, which points to the first row of the newly bound table.
                GridDoc.Select(0)
                ChangeFieldsFromCurrentRowGridOplata()
            Else
                ' With an empty result there is no row to read, so the detail fields are blanked
                ' instead of calling the copier.
                ClearRekv()
            End If
        Catch ex As Exception
            ' The full exception text, stack included, is shown to the user together with the
            ' form's caption.
            MsgError("Ошибка чтения информации из таблицы OPLATA." & vbCrLf & ex.ToString, Me.Text)
        Finally
            ' Runs on both success and failure, closing the shared connection object whichever way
            ' the query ended.
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' For a contract row, the number prefers N_DOPSOGL and falls back to N_KONTR, then to an empty
    ''' string. The date prefers D_DOPSOGL and falls back to D_KONTR in the same way. Example:
    ''' N_DOPSOGL is DBNull and N_KONTR is "K-15", so tbNUMBER_DOC shows "K-15". Every test and read
    ''' calls GetColNumberByName again with tsDOGOVOR and tsColumnsCountDOGOVOR.
    ''' </summary>
    Private Sub ChangeFieldsFromCurrentRowGridDOGOVOR()

        If Not IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsDOGOVOR, tsColumnsCountDOGOVOR, "N_DOPSOGL"))) Then tbNUMBER_DOC.Text = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsDOGOVOR, tsColumnsCountDOGOVOR, "N_DOPSOGL")) Else If Not IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsDOGOVOR, tsColumnsCountDOGOVOR, "N_KONTR"))) Then tbNUMBER_DOC.Text = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsDOGOVOR, tsColumnsCountDOGOVOR, "N_KONTR")) Else tbNUMBER_DOC.Text = ""
        If Not IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsDOGOVOR, tsColumnsCountDOGOVOR, "D_DOPSOGL"))) Then tbDATE_DOC.Text = Format(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsDOGOVOR, tsColumnsCountDOGOVOR, "D_DOPSOGL")), "dd.MM.yyyy") Else If Not IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsDOGOVOR, tsColumnsCountDOGOVOR, "D_KONTR"))) Then tbDATE_DOC.Text = Format(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsDOGOVOR, tsColumnsCountDOGOVOR, "D_KONTR")), "dd.MM.yyyy") Else tbDATE_DOC.Text = ""

    End Sub

    ''' <summary>
    ''' For a payment row, the reference number and reference date become the document number and
    ''' date. Either box is emptied when its column holds DBNull. Column positions come from
    ''' tsOplata and the count that FillGridForOplata builds.
    ''' </summary>
    Private Sub ChangeFieldsFromCurrentRowGridOplata()

        If Not IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsOplata, tsColumnsCountOplata, "N_REFER"))) Then tbNUMBER_DOC.Text = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsOplata, tsColumnsCountOplata, "N_REFER")) Else tbNUMBER_DOC.Text = ""
        If Not IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsOplata, tsColumnsCountOplata, "D_REFER"))) Then tbDATE_DOC.Text = Format(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsOplata, tsColumnsCountOplata, "D_REFER")), "dd.MM.yyyy") Else tbDATE_DOC.Text = ""

    End Sub

    ''' <summary>
    ''' Takes N_GTD and D_DOC through tsPD and tsColumnsCountPD; a DBNull in either column leaves
    ''' its box empty.
    ''' </summary>
    Private Sub ChangeFieldsFromCurrentRowGridPD()

        If Not IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsPD, tsColumnsCountPD, "N_GTD"))) Then tbNUMBER_DOC.Text = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsPD, tsColumnsCountPD, "N_GTD")) Else tbNUMBER_DOC.Text = ""
        If Not IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsPD, tsColumnsCountPD, "D_DOC"))) Then tbDATE_DOC.Text = Format(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsPD, tsColumnsCountPD, "D_DOC")), "dd.MM.yyyy") Else tbDATE_DOC.Text = ""

    End Sub

    ''' <summary>
    ''' Uses N_UVED for the number and D_SPR for the date, found through tsSPR_VAL_OPR and its own
    ''' column count.
    ''' </summary>
    Private Sub ChangeFieldsFromCurrentRowGridSPR_VAL_OPR()

        If Not IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsSPR_VAL_OPR, tsColumnsCountSPR_VAL_OPR, "N_UVED"))) Then tbNUMBER_DOC.Text = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsSPR_VAL_OPR, tsColumnsCountSPR_VAL_OPR, "N_UVED")) Else tbNUMBER_DOC.Text = ""
        If Not IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsSPR_VAL_OPR, tsColumnsCountSPR_VAL_OPR, "D_SPR"))) Then tbDATE_DOC.Text = Format(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsSPR_VAL_OPR, tsColumnsCountSPR_VAL_OPR, "D_SPR")), "dd.MM.yyyy") Else tbDATE_DOC.Text = ""

    End Sub

    ''' <summary>
    ''' Reads the same column names as the PD copier, N_GTD and D_DOC. It resolves them against
    ''' tsSPR_CONFIRM, so positions may differ from those in tsPD.
    ''' </summary>
    Private Sub ChangeFieldsFromCurrentRowGridSPR_CONFIRM()

        If Not IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsSPR_CONFIRM, tsColumnsCountSPR_CONFIRM, "N_GTD"))) Then tbNUMBER_DOC.Text = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsSPR_CONFIRM, tsColumnsCountSPR_CONFIRM, "N_GTD")) Else tbNUMBER_DOC.Text = ""
        If Not IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsSPR_CONFIRM, tsColumnsCountSPR_CONFIRM, "D_DOC"))) Then tbDATE_DOC.Text = Format(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsSPR_CONFIRM, tsColumnsCountSPR_CONFIRM, "D_DOC")), "dd.MM.yyyy") Else tbDATE_DOC.Text = ""

    End Sub

    ''' <summary>
    ''' Reads nothing from the grid: both boxes are simply blanked for this grid.
    ''' </summary>
    Private Sub ChangeFieldsFromCurrentRowGridSPR_RUB()

        tbNUMBER_DOC.Text = "" : tbDATE_DOC.Text = ""

    End Sub

    ''' <summary>
    ''' Shows the contract number and contract date of the current row, each replaced by an empty
    ''' string when DBNull.
    ''' </summary>
    Private Sub ChangeFieldsFromCurrentRowGridPS()

        If Not IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsPS, tsColumnsCountPS, "N_KONTR"))) Then tbNUMBER_DOC.Text = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsPS, tsColumnsCountPS, "N_KONTR")) Else tbNUMBER_DOC.Text = ""
        If Not IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsPS, tsColumnsCountPS, "D_KONTR"))) Then tbDATE_DOC.Text = Format(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(tsPS, tsColumnsCountPS, "D_KONTR")), "dd.MM.yyyy") Else tbDATE_DOC.Text = ""

    End Sub

End Class

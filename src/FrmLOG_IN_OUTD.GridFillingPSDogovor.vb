' Loads either the PS list or the DOGOVOR list for the current bank and the resident chosen in
' cmbResidents into the one shared grid GridDoc, and keeps the grid's current row in step with the
' detail fields. Each fill method runs a stored procedure through a SqlDataAdapter, binds the
' resulting DataSet, rebuilds its table style so that only recognised columns show, sets
' GridCount, and then either loads the first row or calls ClearRekv. The ChangeInCurrentForm
' methods move the grid onto a record by key. They rely on GridCount and on the column-style
' counters that the latest fill left behind. Row moves raise CurrentCellChanged, whose handler
' picks the field-loading routine from the document type shown in cmbDocument.
Imports System.Data.SqlClient

Partial Public Class FrmLOG_IN_OUTD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds GridDoc as a read-only list of PS rows for the selected resident. The order of
    ''' steps matters: the table is filled first, the grid is bound to it, and only then is tsPS
    ''' rebuilt from the columns actually returned. A column the procedure does not return therefore
    ''' gets no style, rather than a style mapped to nothing.
    ''' </summary>
    Private Sub FillGridForPS()
        Dim I As Integer
        Dim DS As New DataSet
        ' Styles and counters are reset before the query. If the query fails before the rows are
        ' counted, GridCount stays zero and the ChangeInCurrentForm loops then scan no rows.
        tsPS.GridColumnStyles.Clear()
        tsColumnsCountPS = 0
        GridCount = 0

        Try
            Dim da As SqlDataAdapter
            ' @TYPE is fixed at 0 in the command text, while bank and resident go in as
            ' parameters, so their values never become part of the SQL string.
            da = New SqlDataAdapter("EXECUTE PS_SELECT  " & _
                                    "@BANK_ID     = @BANK_ID,  " & _
                                    "@RESIDENT_ID = @RESIDENT_ID,  " & _
                                    "@TYPE        = 0", gConString)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            ' Combo items are offset by one from the rows of DS_Residents, so combo item N maps to
            ' table row N - 1. For example, SelectedIndex 3 reads row 2. With SelectedIndex 0 the
            ' row lookup throws, and the Catch below reports it.
            da.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString())
            da.SelectCommand.CommandTimeout = gCommandTimeout
            ' Fill opens gConString if it is closed and returns it to the state it found it in.
            ' The table is named LOG_PS so that DataMember and tsPS.MappingName below can refer to
            ' it.
            da.Fill(DS, "LOG_PS")

            ' Dropping the old table styles before rebinding keeps the grid from laying out the
            ' new table with a style left over from another document type.
            GridDoc.TableStyles.Clear()

            GridDoc.DataSource = DS
            GridDoc.DataMember = "LOG_PS"
            ' GridCount is the row bound used by every ChangeInCurrentForm method, so it must
            ' describe the rows now bound to the grid.
            GridCount = DS.Tables(0).Rows.Count
            'Установить стили для отображения перечня PS
            'Очистить стили для гридов
            tsPS.GridColumnStyles.Clear()

            tsPS.AllowSorting = True
            tsPS.ReadOnly = True
            tsPS.ColumnHeadersVisible = True
            ' The DataGrid applies a table style only when its MappingName equals the bound
            ' table's name, here LOG_PS.
            tsPS.MappingName = "LOG_PS"
            tsPS.RowHeadersVisible = True
            tsPS.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            tsPS.PreferredRowHeight = 19
            tsPS.AlternatingBackColor = Color.LightGray
            tsPS.BackColor = Color.WhiteSmoke

            ' Only columns named in the Select Case get a style. Once a table style has column
            ' styles, the grid shows just those, so any other column the procedure returns stays
            ' hidden. Styles are added in result-set order.
            For I = 0 To DS.Tables(0).Columns.Count - 1
                Dim txtColPS As DataGridTextBoxColumn
                txtColPS = New DataGridTextBoxColumn
                txtColPS.ReadOnly = True
                txtColPS.NullText = ""
                txtColPS.Alignment = HorizontalAlignment.Left

                ' Trim makes a column name returned with surrounding spaces still match its case
                ' label.
                Select Case Trim(DS.Tables(0).Columns(I).ColumnName)
                    Case "PS_ID"
                        txtColPS.HeaderText = "PS_ID"
                        txtColPS.MappingName = "PS_ID"
                        ' Width 0 hides PS_ID from view but keeps its style in tsPS, which
                        ' ChangeInCurrentFormPS needs in order to find the column by name.
                        txtColPS.Width = 0
                        tsPS.GridColumnStyles.Add(txtColPS)
                        ' The counter is bumped on every add, so it matches the number of styles
                        ' in tsPS. It is passed with tsPS to GetColNumberByName, whose result
                        ' serves as the column index into GridDoc.Item.
                        tsColumnsCountPS += 1

                    Case "N_PS"
                        txtColPS.HeaderText = "Номер" & vbNewLine & "УК (ПС)"
                        txtColPS.MappingName = "N_PS"
                        txtColPS.Width = 130
                        tsPS.GridColumnStyles.Add(txtColPS)
                        tsColumnsCountPS += 1

                    Case "N_KONTR"
                        txtColPS.HeaderText = "Номер" & vbNewLine &
                                                "контракта" & vbNewLine &
                                                "(кредитного договора)"
                        txtColPS.MappingName = "N_KONTR"
                        txtColPS.Width = 80
                        tsPS.GridColumnStyles.Add(txtColPS)
                        tsColumnsCountPS += 1

                    Case "D_KONTR"
                        txtColPS.HeaderText = "Дата" & vbNewLine &
                                    "подписания" & vbNewLine &
                                    "контракта (кредитного договора)"
                        txtColPS.MappingName = "D_KONTR"
                        txtColPS.Width = 80
                        txtColPS.Alignment = HorizontalAlignment.Center
                        ' Date columns show a two-digit day and month and a four-digit year
                        ' separated by dots, and they are centred.
                        txtColPS.Format = "dd.MM.yyyy"
                        tsPS.GridColumnStyles.Add(txtColPS)
                        tsColumnsCountPS += 1

                    Case "KVALK"
                        txtColPS.HeaderText = "Код" & vbNewLine &
                                    "валюты" & vbNewLine &
                                    "контракта (кредитного договора)"
                        txtColPS.MappingName = "KVALK"
                        txtColPS.Width = 80
                        txtColPS.Alignment = HorizontalAlignment.Center
                        tsPS.GridColumnStyles.Add(txtColPS)
                        tsColumnsCountPS += 1

                    Case "SUMK"
                        txtColPS.HeaderText = "Сумма" & vbNewLine &
                                    "контракта" & vbNewLine &
                                    "(кредитного договора)"
                        txtColPS.MappingName = "SUMK"
                        txtColPS.Width = 80
                        ' Format N shows the amount with group separators and the culture's
                        ' default decimal places. Right alignment lines up the digits.
                        txtColPS.Format = "N"
                        txtColPS.Alignment = HorizontalAlignment.Right
                        tsPS.GridColumnStyles.Add(txtColPS)
                        tsColumnsCountPS += 1

                    Case "D_END"
                        txtColPS.HeaderText = "Дата завершения" & vbNewLine &
                                    "исполнения обязательств" & vbNewLine &
                                    "по контракту (кредитному договору)"
                        txtColPS.MappingName = "D_END"
                        txtColPS.Width = 80
                        txtColPS.Alignment = HorizontalAlignment.Center
                        txtColPS.Format = "dd.MM.yyyy"
                        tsPS.GridColumnStyles.Add(txtColPS)
                        tsColumnsCountPS += 1

                    Case "D_CLOSE"
                        txtColPS.HeaderText = "Дата" & vbNewLine &
                                    "снятия с учёта (закрытия)" & vbNewLine &
                                    "УК (ПС)"
                        txtColPS.MappingName = "D_CLOSE"
                        txtColPS.Width = 80
                        txtColPS.Alignment = HorizontalAlignment.Center
                        txtColPS.Format = "dd.MM.yyyy"
                        tsPS.GridColumnStyles.Add(txtColPS)
                        tsColumnsCountPS += 1

                    Case "D_UPOLNOMR1"
                        txtColPS.HeaderText = "Дата" & vbNewLine &
                                    "подписи" & vbNewLine &
                                    "уполномоченным лицом резидента, наделенным правом первой подписи"
                        txtColPS.MappingName = "D_UPOLNOMR1"
                        txtColPS.Width = 80
                        txtColPS.Alignment = HorizontalAlignment.Center
                        txtColPS.Format = "dd.MM.yyyy"
                        tsPS.GridColumnStyles.Add(txtColPS)
                        tsColumnsCountPS += 1

                    Case "D_PS"
                        txtColPS.HeaderText = "Дата" & vbNewLine &
                                    "постановки на учёт" & vbNewLine &
                                    "(подписания) УК (ПС)"
                        txtColPS.MappingName = "D_PS"
                        txtColPS.Width = 80
                        txtColPS.Alignment = HorizontalAlignment.Center
                        txtColPS.Format = "dd.MM.yyyy"
                        tsPS.GridColumnStyles.Add(txtColPS)
                        tsColumnsCountPS += 1

                End Select
            Next

            ' Cleared again right before the add, because the styles collection refuses a second
            ' style with the same mapping name, and tsPS is the same object reused on every fill.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(tsPS)

            ' With rows present, row 0 is selected and its values are loaded into the detail
            ' fields. With an empty result, ClearRekv is called instead, so no row-based loading
            ' runs on an empty grid.
            If GridCount > 0 Then
                GridDoc.Select(0)
                ChangeFieldsFromCurrentRowGridPS()
            Else
                ClearRekv()
            End If

        Catch ex As Exception
            ' Any failure in the query, the binding or the styling ends here. ex.ToString() puts
            ' the exception type and stack trace into the message.
            MsgError("Ошибка чтения информации из таблицы PS." & vbNewLine & ex.ToString(), Me.Text)
        Finally
            ' Runs on both success and failure, so the connection is closed even when Fill was
            ' interrupted partway.
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as FillGridForPS, but for DOGOVOR rows, using table LOG_DOGOVOR, tsDOGOVOR and
    ''' tsColumnsCountDOGOVOR. After it runs, GridCount and the grid contents belong to the DOGOVOR
    ''' list, and only the DOGOVOR lookups match them.
    ''' </summary>
    Private Sub FillGridForDOGOVOR()
        Dim I As Integer
        Dim DS As New DataSet
        tsDOGOVOR.GridColumnStyles.Clear()
        tsColumnsCountDOGOVOR = 0
        GridCount = 0

        Try
            Dim da As SqlDataAdapter
            ' @DOG_ID is fixed at 0 in the command text. Bank and resident are passed as
            ' parameters, as in the PS fill.
            da = New SqlDataAdapter("EXECUTE DOGOVOR_SELECT_BY_ID  " & _
                                    "@BANK_ID     = @BANK_ID,  " & _
                                    "@RESIDENT_ID = @RESIDENT_ID,  " & _
                                    "@DOG_ID        = 0", gConString)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            ' Same one-item offset between cmbResidents items and DS_Residents rows as in
            ' FillGridForPS.
            da.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString())
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS, "LOG_DOGOVOR")

            GridDoc.TableStyles.Clear()

            GridDoc.DataSource = DS
            GridDoc.DataMember = "LOG_DOGOVOR"
            GridCount = DS.Tables(0).Rows.Count
            'Установить стили для отображения перечня DOGOVOR
            'Очистить стили для гридов
            tsDOGOVOR.GridColumnStyles.Clear()

            tsDOGOVOR.AllowSorting = True
            tsDOGOVOR.ReadOnly = True
            tsDOGOVOR.ColumnHeadersVisible = True
            ' Must equal the table name given to Fill and DataMember, or the grid ignores
            ' tsDOGOVOR.
            tsDOGOVOR.MappingName = "LOG_DOGOVOR"
            tsDOGOVOR.RowHeadersVisible = True
            tsDOGOVOR.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            tsDOGOVOR.PreferredRowHeight = 19
            tsDOGOVOR.AlternatingBackColor = Color.LightGray
            tsDOGOVOR.BackColor = Color.WhiteSmoke

            ' As in the PS list, unlisted result columns get no style and stay hidden. Styles
            ' follow the procedure's column order.
            For I = 0 To DS.Tables(0).Columns.Count - 1
                Dim txtColDOGOVOR As DataGridTextBoxColumn
                txtColDOGOVOR = New DataGridTextBoxColumn
                txtColDOGOVOR.ReadOnly = True
                txtColDOGOVOR.NullText = ""
                txtColDOGOVOR.Alignment = HorizontalAlignment.Left

                Select Case Trim(DS.Tables(0).Columns(I).ColumnName)
                    ' DOG_ID, DOG_NPP and PS_ID get zero-width styles, so they stay invisible but
                    ' can still be found by name. ChangeInCurrentFormDOGOVOR matches on DOG_ID
                    ' together with DOG_NPP.
                    Case "DOG_ID"
                        txtColDOGOVOR.HeaderText = "DOG_ID"
                        txtColDOGOVOR.MappingName = "DOG_ID"
                        txtColDOGOVOR.Width = 0
                        tsDOGOVOR.GridColumnStyles.Add(txtColDOGOVOR)
                        tsColumnsCountDOGOVOR += 1

                    Case "DOG_NPP"
                        txtColDOGOVOR.HeaderText = "DOG_NPP"
                        txtColDOGOVOR.MappingName = "DOG_NPP"
                        txtColDOGOVOR.Width = 0
                        tsDOGOVOR.GridColumnStyles.Add(txtColDOGOVOR)
                        tsColumnsCountDOGOVOR += 1

                    Case "PS_ID"
                        txtColDOGOVOR.HeaderText = "PS_ID"
                        txtColDOGOVOR.MappingName = "PS_ID"
                        txtColDOGOVOR.Width = 0
                        tsDOGOVOR.GridColumnStyles.Add(txtColDOGOVOR)
                        tsColumnsCountDOGOVOR += 1

                    Case "N_KONTR"
                        txtColDOGOVOR.HeaderText = "Номер" & vbNewLine &
                                                "контракта" & vbNewLine &
                                                "(кредитного договора)"
                        txtColDOGOVOR.MappingName = "N_KONTR"
                        txtColDOGOVOR.Width = 80
                        tsDOGOVOR.GridColumnStyles.Add(txtColDOGOVOR)
                        tsColumnsCountDOGOVOR += 1

                    Case "D_KONTR"
                        txtColDOGOVOR.HeaderText = "Дата" & vbNewLine &
                                    "подписания" & vbNewLine &
                                    "контракта (кредитного договора)"
                        txtColDOGOVOR.MappingName = "D_KONTR"
                        txtColDOGOVOR.Width = 80
                        txtColDOGOVOR.Alignment = HorizontalAlignment.Center
                        txtColDOGOVOR.Format = "dd.MM.yyyy"
                        tsDOGOVOR.GridColumnStyles.Add(txtColDOGOVOR)
                        tsColumnsCountDOGOVOR += 1

                    Case "N_DOPSOGL"
                        txtColDOGOVOR.HeaderText = "№" & vbNewLine &
                                    "дополнительного" & vbNewLine &
                                    "соглашения"
                        txtColDOGOVOR.MappingName = "N_DOPSOGL"
                        txtColDOGOVOR.Width = 80
                        tsDOGOVOR.GridColumnStyles.Add(txtColDOGOVOR)
                        tsColumnsCountDOGOVOR += 1

                    Case "D_DOPSOGL"
                        txtColDOGOVOR.HeaderText = "Дата" & vbNewLine &
                                    "дополнительного" & vbNewLine &
                                    "соглашения"
                        txtColDOGOVOR.MappingName = "D_DOPSOGL"
                        txtColDOGOVOR.Width = 80
                        txtColDOGOVOR.Alignment = HorizontalAlignment.Center
                        txtColDOGOVOR.Format = "dd.MM.yyyy"
                        tsDOGOVOR.GridColumnStyles.Add(txtColDOGOVOR)
                        tsColumnsCountDOGOVOR += 1

                    Case "KVALK"
                        txtColDOGOVOR.HeaderText = "Код" & vbNewLine &
                                    "валюты" & vbNewLine &
                                    "контракта (кредитного договора)"
                        txtColDOGOVOR.MappingName = "KVALK"
                        txtColDOGOVOR.Width = 80
                        txtColDOGOVOR.Alignment = HorizontalAlignment.Center
                        tsDOGOVOR.GridColumnStyles.Add(txtColDOGOVOR)
                        tsColumnsCountDOGOVOR += 1

                    Case "SUMK"
                        txtColDOGOVOR.HeaderText = "Сумма" & vbNewLine &
                                    "контракта" & vbNewLine &
                                    "(кредитного договора)"
                        txtColDOGOVOR.MappingName = "SUMK"
                        txtColDOGOVOR.Width = 80
                        ' Same amount formatting as the PS list: group separators, right-aligned.
                        txtColDOGOVOR.Format = "N"
                        txtColDOGOVOR.Alignment = HorizontalAlignment.Right
                        tsDOGOVOR.GridColumnStyles.Add(txtColDOGOVOR)
                        tsColumnsCountDOGOVOR += 1

                    Case "D_END"
                        txtColDOGOVOR.HeaderText = "Дата завершения" & vbNewLine &
                                    "исполнения обязательств" & vbNewLine &
                                    "по контракту (кредитному договору)"
                        txtColDOGOVOR.MappingName = "D_END"
                        txtColDOGOVOR.Width = 80
                        txtColDOGOVOR.Alignment = HorizontalAlignment.Center
                        txtColDOGOVOR.Format = "dd.MM.yyyy"
                        tsDOGOVOR.GridColumnStyles.Add(txtColDOGOVOR)
                        tsColumnsCountDOGOVOR += 1

                    Case "N_PS"
                        txtColDOGOVOR.HeaderText = "Номер" & vbNewLine &
                                                "последнего" & vbNewLine &
                                                "УК (ПС)"
                        txtColDOGOVOR.MappingName = "N_PS"
                        ' N_PS is given the widest visible column, 130, the same width it has in
                        ' the PS list.
                        txtColDOGOVOR.Width = 130
                        tsDOGOVOR.GridColumnStyles.Add(txtColDOGOVOR)
                        tsColumnsCountDOGOVOR += 1
                End Select
            Next

            ' Cleared again because tsDOGOVOR is reused on every fill, and a duplicate mapping
            ' name would be refused.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(tsDOGOVOR)

            ' Selects row 0 and loads the DOGOVOR fields, or calls ClearRekv when the resident has
            ' no rows.
            If GridCount > 0 Then
                GridDoc.Select(0)
                ChangeFieldsFromCurrentRowGridDOGOVOR()
            Else
                ClearRekv()
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы DOGOVOR." & vbNewLine & ex.ToString(), Me.Text)
        Finally
            ' Closes the shared connection whether the fill succeeded or not.
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Makes current the DOGOVOR row with the given DOG_ID and DOG_NPP. It walks all GridCount
    ''' rows, clears each selection, and records a match without stopping, so with duplicate keys
    ''' the last matching row wins. Example: with rows (5,1), (5,2), (7,1), a call with (5,2) makes
    ''' row 1 current, and a call with (9,1) falls back to row 0.
    ''' </summary>
    Private Sub ChangeInCurrentFormDOGOVOR(ByVal DOG_ID As Integer, ByVal DOG_NPP As Integer)
        Dim I As Integer
        Dim FldFound As Boolean = False
        Dim RecFound As Integer
        For I = 0 To GridCount - 1
            GridDoc.UnSelect(I)
            ' VB's And evaluates both sides, so both cells are read and converted with CInt on
            ' every row. Column positions are looked up by name through tsDOGOVOR, so this works
            ' only while the DOGOVOR list is the one bound.
            If CInt(GridDoc.Item(I, GetColNumberByName(tsDOGOVOR, tsColumnsCountDOGOVOR, "DOG_ID"))) = DOG_ID And CInt(GridDoc.Item(I, GetColNumberByName(tsDOGOVOR, tsColumnsCountDOGOVOR, "DOG_NPP"))) = DOG_NPP Then
                FldFound = True
                RecFound = I
            End If
        Next

        ' Setting CurrentRowIndex moves the grid, which raises CurrentCellChanged when the row
        ' changes. The handler below then reloads the detail fields.
        If FldFound Then
            'Запись найдена - сделать ее текущей
            GridDoc.CurrentRowIndex = RecFound
            GridDoc.Select(RecFound)
        Else
            ' With no match, the first row is used if any exist. An empty grid is left with
            ' nothing selected.
            If GridCount > 0 Then
                GridDoc.CurrentRowIndex = 0
                GridDoc.Select(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same search keyed on PS_ID alone, resolved through tsPS and tsColumnsCountPS. The last match
    ''' wins, and otherwise row 0 is used when rows exist.
    ''' </summary>
    Private Sub ChangeInCurrentFormPS(ByVal PS_ID As Integer)
        Dim I As Integer
        Dim FldFound As Boolean = False
        Dim RecFound As Integer
        For I = 0 To GridCount - 1
            GridDoc.UnSelect(I)
            If CInt(GridDoc.Item(I, GetColNumberByName(tsPS, tsColumnsCountPS, "PS_ID"))) = PS_ID Then
                FldFound = True
                RecFound = I
            End If
        Next

        If FldFound Then
            'Запись найдена - сделать ее текущей
            GridDoc.CurrentRowIndex = RecFound
            GridDoc.Select(RecFound)
        Else
            If GridCount > 0 Then
                GridDoc.CurrentRowIndex = 0
                GridDoc.Select(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same search keyed on OPL_ID through tsOplata. GridCount comes from whichever fill ran last,
    ''' so the search matches only rows of a grid loaded with the Oplata style.
    ''' </summary>
    Private Sub ChangeInCurrentFormOPLATA(ByVal OPL_ID As Integer)
        Dim I As Integer
        Dim FldFound As Boolean = False
        Dim RecFound As Integer
        For I = 0 To GridCount - 1
            GridDoc.UnSelect(I)
            If CInt(GridDoc.Item(I, GetColNumberByName(tsOplata, tsColumnsCountOplata, "OPL_ID"))) = OPL_ID Then
                FldFound = True
                RecFound = I
            End If
        Next

        If FldFound Then
            'Запись найдена - сделать ее текущей
            GridDoc.CurrentRowIndex = RecFound
            GridDoc.Select(RecFound)
        Else
            If GridCount > 0 Then
                GridDoc.CurrentRowIndex = 0
                GridDoc.Select(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same search keyed on VO_ID through tsSPR_VAL_OPR and its column counter. The last matching
    ''' row wins, with row 0 as the fallback.
    ''' </summary>
    Private Sub ChangeInCurrentFormSPR_VAL_OPR(ByVal VO_ID As Integer)
        Dim I As Integer
        Dim FldFound As Boolean = False
        Dim RecFound As Integer
        For I = 0 To GridCount - 1
            GridDoc.UnSelect(I)
            If CInt(GridDoc.Item(I, GetColNumberByName(tsSPR_VAL_OPR, tsColumnsCountSPR_VAL_OPR, "VO_ID"))) = VO_ID Then
                FldFound = True
                RecFound = I
            End If
        Next

        If FldFound Then
            'Запись найдена - сделать ее текущей
            GridDoc.CurrentRowIndex = RecFound
            GridDoc.Select(RecFound)
        Else
            If GridCount > 0 Then
                GridDoc.CurrentRowIndex = 0
                GridDoc.Select(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keyed on PD_ID like ChangeInCurrentFormPD. The style passed, tsSPR_CONFIRM, decides which
    ''' column layout is searched.
    ''' </summary>
    Private Sub ChangeInCurrentFormSPR_CONFIRM(ByVal PD_ID As Integer)
        Dim I As Integer
        Dim FldFound As Boolean = False
        Dim RecFound As Integer
        For I = 0 To GridCount - 1
            GridDoc.UnSelect(I)
            If CInt(GridDoc.Item(I, GetColNumberByName(tsSPR_CONFIRM, tsColumnsCountSPR_CONFIRM, "PD_ID"))) = PD_ID Then
                FldFound = True
                RecFound = I
            End If
        Next

        If FldFound Then
            'Запись найдена - сделать ее текущей
            GridDoc.CurrentRowIndex = RecFound
            GridDoc.Select(RecFound)
        Else
            If GridCount > 0 Then
                GridDoc.CurrentRowIndex = 0
                GridDoc.Select(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keyed on PD_ID through tsPD. With no match and a non-empty grid, row 0 becomes current.
    ''' </summary>
    Private Sub ChangeInCurrentFormPD(ByVal PD_ID As Integer)
        Dim I As Integer
        Dim FldFound As Boolean = False
        Dim RecFound As Integer
        For I = 0 To GridCount - 1
            GridDoc.UnSelect(I)
            If CInt(GridDoc.Item(I, GetColNumberByName(tsPD, tsColumnsCountPD, "PD_ID"))) = PD_ID Then
                FldFound = True
                RecFound = I
            End If
        Next

        If FldFound Then
            'Запись найдена - сделать ее текущей
            GridDoc.CurrentRowIndex = RecFound
            GridDoc.Select(RecFound)
        Else
            If GridCount > 0 Then
                GridDoc.CurrentRowIndex = 0
                GridDoc.Select(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Composite key SPR_ID plus NPP, compared like DOG_ID plus DOG_NPP above. Both cells are read
    ''' on every row, and the last row matching both wins.
    ''' </summary>
    Private Sub ChangeInCurrentFormSPR_RUB(ByVal SPR_ID As Integer, ByVal NPP As Integer)
        Dim I As Integer
        Dim FldFound As Boolean = False
        Dim RecFound As Integer
        For I = 0 To GridCount - 1
            GridDoc.UnSelect(I)
            ' Both column indexes come from tsSPR_RUB, so this must follow a fill that bound that
            ' style.
            If CInt(GridDoc.Item(I, GetColNumberByName(tsSPR_RUB, tsColumnsCountSPR_RUB, "SPR_ID"))) = SPR_ID And CInt(GridDoc.Item(I, GetColNumberByName(tsSPR_RUB, tsColumnsCountSPR_RUB, "NPP"))) = NPP Then
                FldFound = True
                RecFound = I
            End If
        Next

        If FldFound Then
            'Запись найдена - сделать ее текущей
            GridDoc.CurrentRowIndex = RecFound
            GridDoc.Select(RecFound)
        Else
            If GridCount > 0 Then
                GridDoc.CurrentRowIndex = 0
                GridDoc.Select(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the whole current row highlighted and the detail fields in step whenever the current
    ''' cell moves, whether the user moves it or one of the methods above sets CurrentRowIndex.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        ' CurrentRowIndex is -1 when the grid has no current row, for example after an empty list
        ' is bound, so there is nothing to select or load.
        If GridDoc.CurrentRowIndex < 0 Then Return

        ' Selecting the full row makes clicking any cell highlight the whole record, not just that
        ' cell.
        GridDoc.Select(GridDoc.CurrentRowIndex)

        ' The document type comes from the cmbDocument text, trimmed and upper-cased, so the case
        ' labels are written in upper case. Text that matches no label leaves the fields
        ' unchanged.
        Select Case cmbDocument.Text.Trim.ToUpper
            Case "ДОГОВОР"
                ChangeFieldsFromCurrentRowGridDOGOVOR()
            Case "УК (ПС)"
                ChangeFieldsFromCurrentRowGridPS()
            Case "ПЛАТЕЖ"
                ChangeFieldsFromCurrentRowGridOplata()
            Case "ПОДТВЕРЖДАЮЩИЙ ДОКУМЕНТ"
                ChangeFieldsFromCurrentRowGridPD()
            Case "СПРАВКА О ВАЛЮТНЫХ ОПЕРАЦИЯХ"
                ChangeFieldsFromCurrentRowGridSPR_VAL_OPR()
            Case "СПРАВКА О ПОДТВЕРЖДАЮЩИХ ДОКУМЕНТАХ"
                ChangeFieldsFromCurrentRowGridSPR_CONFIRM()
            Case "СПРАВКА О ПОСТУПЛЕНИИ ВАЛЮТЫ РФ"
                ChangeFieldsFromCurrentRowGridSPR_RUB()
        End Select
    End Sub

End Class

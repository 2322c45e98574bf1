' Loads one of three result sets into the shared GridDoc, each from a stored procedure filtered by
' the global bank id and the resident picked in cmbResident. Each Fill method binds a fresh
' DataSet, builds a read-only table style whose MappingName matches the DataMember, stores the row
' count in GridCount, and copies values from the current row into the edit fields (tbDATA,
' cmbKVALW, tbSUM, tbSUM_RUB and others). The ChangeInCurrentForm methods run after a Fill method.
' They scan the first GridCount rows by column position to reselect a row by its key, so they
' depend on the column order that the matching Fill method produced.
Imports System.Data.SqlClient
Imports BCCAS.Data.CommonClasses
Imports BCCAS.Data.ModuleTRN
Imports BCCAS.BaseForm

Partial Public Class Frm321P_ADD
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "Methods"

    ''' <summary>
    ''' Shows the SPR_CONFIRM rows for the selected resident. After binding, it sets the editor to
    ''' the first row's currency (VALP) and amount (SUMP), and clears the date and direction fields.
    ''' </summary>
    Private Sub FillGridForSPR_CONFIRM()

        Dim ds As New DataSet
        Dim da As SqlDataAdapter
        Dim CMDstr As String
        Dim ts As DataGridTableStyle
        Dim clm As DataGridTextBoxColumn
        Dim i As Integer

        GridCount = 0

        Try

            ' The named arguments are bound as SQL parameters below, not concatenated, so the
            ' resident id reaches the procedure as a string value.
            CMDstr = " EXECUTE SPR_CONFIRM_SELECT_308P " _
                        & " @BANK_ID     = @BANK_ID" _
                         & ",  @RESIDENT_ID = @RESIDENT_ID"


            da = New SqlDataAdapter(CMDstr, gConString)
            da.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", CStr(gBANK_ID))
            ' cmbResident.SelectedIndex is used directly as a row index into DS_Residents, so the
            ' combo items must line up with that table's rows. An index of -1 throws here and ends
            ' in the Catch message.
            da.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", DS_Residents.Tables(0).Rows(cmbResident.SelectedIndex).Item("RESIDENT_ID").ToString)
            ' The table name given to Fill must equal the DataMember and the style MappingName
            ' below, or the DataGrid will not apply the custom style.
            da.Fill(ds, "308P_SPR_CONFIRM")

            ' Old styles are dropped before rebinding so that no style from a previous data member
            ' stays attached while the new DataSet is bound.
            GridDoc.TableStyles.Clear()

            GridDoc.DataSource = ds
            GridDoc.DataMember = "308P_SPR_CONFIRM"
            ' GridCount is the loop bound for the ChangeInCurrentForm methods and the test for
            ' whether the editor fields get prefilled.
            GridCount = ds.Tables(0).Rows.Count

            ts = New DataGridTableStyle
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ts.MappingName = "308P_SPR_CONFIRM"
            ts.RowHeadersVisible = True

            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.PreferredRowHeight = 19
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke

            ' Only result columns named in the Case arms get a style, so any other column from the
            ' procedure stays hidden. The order in which styles are added sets the column indexes
            ' used by GridDoc.Item later.
            For i = 0 To ds.Tables(0).Columns.Count - 1

                clm = New DataGridTextBoxColumn
                clm.ReadOnly = True
                clm.NullText = ""
                clm.Alignment = HorizontalAlignment.Left

                Select Case Trim(ds.Tables(0).Columns(i).ColumnName)

                    Case "SPR_ID"
                        ' CR+LF splits the header text over two or three lines so the narrow
                        ' columns stay readable.
                        clm.HeaderText = "№ " & Chr(13) & Chr(10) _
                                            & "справки"
                        clm.MappingName = "SPR_ID"
                        clm.Width = 50
                        ts.GridColumnStyles.Add(clm)

                    Case "NPP"
                        clm.HeaderText = "№ " & Chr(13) & Chr(10) _
                                            & "строки" & Chr(13) & Chr(10) _
                                            & "в справке"
                        clm.MappingName = "NPP"
                        clm.Width = 50
                        ts.GridColumnStyles.Add(clm)

                    Case "D_PRED"
                        clm.HeaderText = "Дата " & Chr(13) & Chr(10) _
                                            & "справки"
                        clm.MappingName = "D_PRED"
                        clm.Width = 80
                        clm.Alignment = HorizontalAlignment.Center
                        ' Dates show as day.month.year. A NULL date shows as empty text because
                        ' NullText is "".
                        clm.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(clm)

                    Case "KODD"
                        clm.HeaderText = "Код вида" & Chr(13) & Chr(10) _
                                            & "документа"
                        clm.MappingName = "KODD"
                        clm.Width = 100
                        ts.GridColumnStyles.Add(clm)

                    Case "D_DOC"
                        clm.HeaderText = "Дата"
                        clm.MappingName = "D_DOC"
                        clm.Width = 80
                        clm.Alignment = HorizontalAlignment.Center
                        clm.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(clm)

                    Case "VALP"
                        clm.HeaderText = "Валюта" & Chr(13) & Chr(10) _
                                            & "документа"
                        clm.MappingName = "VALP"
                        clm.Width = 80
                        clm.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(clm)

                    Case "SUMP"
                        clm.HeaderText = "Сумма" & Chr(13) & Chr(10) _
                                            & "документа"
                        clm.MappingName = "SUMP"
                        clm.Width = 80
                        ' The "N" format shows the amount with group separators and the culture's
                        ' default number of decimals.
                        clm.Format = "N"
                        clm.Alignment = HorizontalAlignment.Right
                        ts.GridColumnStyles.Add(clm)

                    Case "VALK"
                        clm.HeaderText = "Код валюты" & Chr(13) & Chr(10) _
                                            & "цены контракта"
                        clm.MappingName = "VALK"
                        clm.Width = 80
                        clm.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(clm)

                    Case "SUMK"
                        clm.HeaderText = "Сумма в валюте" & Chr(13) & Chr(10) _
                                            & "цены контракта"
                        clm.MappingName = "SUMK"
                        clm.Width = 100
                        clm.Format = "N"
                        clm.Alignment = HorizontalAlignment.Right
                        ts.GridColumnStyles.Add(clm)

                    Case "N_PS"
                        clm.HeaderText = "Номер ПС"
                        clm.MappingName = "N_PS"
                        clm.Width = 150
                        ts.GridColumnStyles.Add(clm)

                    Case "D_PRED_BANK"
                        clm.HeaderText = "Дата представления " & Chr(13) & Chr(10) _
                                            & "справки в Банк"
                        clm.MappingName = "D_PRED_BANK"
                        clm.Width = 90
                        clm.Alignment = HorizontalAlignment.Center
                        clm.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(clm)

                    ' Width 0 keeps PS_ID out of sight but still in the style collection. It
                    ' therefore keeps its index, 11 when the result returns the columns in Case
                    ' order, and ChangeInCurrentFormSPR_CONFIRM reads it there.
                    Case "PS_ID"
                        clm.MappingName = "PS_ID"
                        clm.Width = 0
                        ts.GridColumnStyles.Add(clm)

                End Select

            Next

            ' The style is attached only after all column styles are built. Its MappingName
            ' matches the DataMember, so the grid uses it instead of the default layout.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)

            ' With rows present, the first row is highlighted and the editor is seeded from the
            ' current row. With no rows, ClearViolationsRekvizite resets the editor instead.
            If GridCount > 0 Then
                GridDoc.Select(0)
                tbDATA.Text = ""
                tbDATE_DEF_OPER.Text = ""
                cmbDIRECTION.SelectedIndex = -1
                ' DataGrid.Item counts columns by their position among the added styles. With the
                ' Case order SPR_ID, NPP, D_PRED, KODD, D_DOC, index 5 is VALP and index 6 is
                ' SUMP. FindStringExact gives -1 when no combo item matches, which leaves the
                ' currency unselected.
                cmbKVALW.SelectedIndex = cmbKVALW.FindStringExact(GridDoc.Item(GridDoc.CurrentRowIndex, 5).ToString)
                tbSUM.Text = CStr(GridDoc.Item(GridDoc.CurrentRowIndex, 6))

                ' The ruble amount field is filled only when the currency combo reads 643.
                ' Otherwise it is blanked so that the user enters it.
                If cmbKVALW.Text.Trim = "643" Then
                    tbSUM_RUB.Text = tbSUM.Text
                Else
                    tbSUM_RUB.Text = ""
                End If
            Else
                ClearViolationsRekvizite()
            End If

        Catch exc As Exception
            ' Any failure in query, binding or prefill ends here. The full exception text is shown
            ' in the message and the remaining field updates are skipped.
            MsgError("Ошибка чтения информации из таблицы SPR_CONFIRM." & Chr(13) & Chr(10) & exc.ToString, Me.Text)
            Exit Sub
        Finally
            ' Runs on both success and failure, so the shared global connection is closed after
            ' every load attempt, including the Exit Sub path.
            gConString.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Same flow as FillGridForSPR_CONFIRM but for SPR_RUB rows. It prefills a date, a direction
    ''' and a fixed currency taken from the first row, instead of leaving them empty.
    ''' </summary>
    Private Sub FillGridForSPR_RUB()


        Dim ds As New DataSet
        Dim da As SqlDataAdapter
        Dim CMDstr As String
        Dim ts As DataGridTableStyle
        Dim clm As DataGridTextBoxColumn
        Dim i As Integer

        GridCount = 0

        Try

            CMDstr = " EXECUTE SPR_RUB_SELECT_308P " _
                        & " @BANK_ID     = @BANK_ID" _
                         & ",  @RESIDENT_ID = @RESIDENT_ID"


            da = New SqlDataAdapter(CMDstr, gConString)
            da.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", CStr(gBANK_ID))
            da.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", DS_Residents.Tables(0).Rows(cmbResident.SelectedIndex).Item("RESIDENT_ID").ToString)
            da.Fill(ds, "308P_SPR_RUB")

            GridDoc.TableStyles.Clear()

            GridDoc.DataSource = ds
            GridDoc.DataMember = "308P_SPR_RUB"
            GridCount = ds.Tables(0).Rows.Count

            ts = New DataGridTableStyle
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ts.MappingName = "308P_SPR_RUB"
            ts.RowHeadersVisible = True

            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.PreferredRowHeight = 19
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke

            For i = 0 To ds.Tables(0).Columns.Count - 1

                clm = New DataGridTextBoxColumn
                clm.ReadOnly = True
                clm.NullText = ""
                clm.Alignment = HorizontalAlignment.Left

                Select Case Trim(ds.Tables(0).Columns(i).ColumnName)

                    Case "SPR_ID"
                        clm.HeaderText = "№ " & Chr(13) & Chr(10) _
                                            & "справки"
                        clm.MappingName = "SPR_ID"
                        clm.Width = 50
                        ts.GridColumnStyles.Add(clm)

                    Case "NPP"
                        clm.HeaderText = "№ " & Chr(13) & Chr(10) _
                                            & "строки" & Chr(13) & Chr(10) _
                                            & "в справке"
                        clm.MappingName = "NPP"
                        clm.Width = 50
                        ts.GridColumnStyles.Add(clm)

                    Case "D_ZACH"
                        clm.HeaderText = "Дата" & Chr(13) & Chr(10) _
                                            & "зачисления"
                        clm.MappingName = "D_ZACH"
                        clm.Width = 80
                        clm.Alignment = HorizontalAlignment.Center
                        clm.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(clm)

                    Case "KODOP"
                        clm.HeaderText = "Код вида" & Chr(13) & Chr(10) _
                                            & "валютной" & Chr(13) & Chr(10) _
                                            & "операции"
                        clm.MappingName = "KODOP"
                        clm.Width = 100
                        clm.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(clm)

                    Case "SUM_RUB"
                        clm.HeaderText = "Сумма платежа" & Chr(13) & Chr(10) _
                                            & "в рублях"
                        clm.MappingName = "SUM_RUB"
                        clm.Width = 80
                        clm.Format = "N"
                        clm.Alignment = HorizontalAlignment.Right
                        ts.GridColumnStyles.Add(clm)

                    Case "VALK"
                        clm.HeaderText = "Код валюты" & Chr(13) & Chr(10) _
                                            & "цены контракта"
                        clm.MappingName = "VALK"
                        clm.Width = 80
                        clm.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(clm)

                    Case "SUM_VALK"
                        clm.HeaderText = "Сумма в валюте" & Chr(13) & Chr(10) _
                                            & "цены контракта"
                        clm.MappingName = "SUM_VALK"
                        clm.Width = 100
                        clm.Format = "N"
                        clm.Alignment = HorizontalAlignment.Right
                        ts.GridColumnStyles.Add(clm)

                    Case "N_PS"
                        clm.HeaderText = "Номер ПС"
                        clm.MappingName = "N_PS"
                        clm.Width = 150
                        ts.GridColumnStyles.Add(clm)

                    Case "D_PRED_BANK"
                        clm.HeaderText = "Дата представления " & Chr(13) & Chr(10) _
                                            & "справки в Банк"
                        clm.MappingName = "D_PRED_BANK"
                        clm.Width = 90
                        clm.Alignment = HorizontalAlignment.Center
                        clm.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(clm)

                    Case "PS_ID"
                        clm.MappingName = "PS_ID"
                        clm.Width = 0
                        ts.GridColumnStyles.Add(clm)

                End Select
            Next

            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)

            If GridCount > 0 Then
                GridDoc.Select(0)
                ' Index 2 is D_ZACH (SPR_ID 0, NPP 1, D_ZACH 2). A NULL date makes CDate throw,
                ' which goes to the Catch and leaves the direction, currency and sum fields unset.
                tbDATA.Text = Format(CDate(GridDoc.Item(GridDoc.CurrentRowIndex, 2)), "dd.MM.yyyy")
                tbDATE_DEF_OPER.Text = ""
                ' FindString takes the first item whose text starts with "1". If no item does, the
                ' result is -1 and no direction is selected.
                cmbDIRECTION.SelectedIndex = cmbDIRECTION.FindString("1")
                ' The currency is forced to 643 for these rows, so the check below copies tbSUM
                ' into tbSUM_RUB whenever the combo still reads 643 after the assignment.
                cmbKVALW.Text = "643"
                ' Index 4 is SUM_RUB in the style order SPR_ID, NPP, D_ZACH, KODOP, SUM_RUB.
                tbSUM.Text = CStr(GridDoc.Item(GridDoc.CurrentRowIndex, 4))

                If cmbKVALW.Text.Trim = "643" Then
                    tbSUM_RUB.Text = tbSUM.Text
                Else
                    tbSUM_RUB.Text = ""
                End If
            Else
                ClearViolationsRekvizite()
            End If

        Catch exc As Exception
            MsgError("Ошибка чтения информации из таблицы SPR_RUB." & Chr(13) & Chr(10) & exc.ToString, Me.Text)
            Exit Sub
        Finally
            gConString.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Shows the resident's PS records. It then seeds the editor from the first row's contract
    ''' currency and amount.
    ''' </summary>
    Private Sub FillGridForPS()

        Dim ds As New DataSet
        Dim da As SqlDataAdapter
        Dim CMDstr As String
        Dim ts As DataGridTableStyle
        Dim clm As DataGridTextBoxColumn
        Dim i As Integer

        GridCount = 0

        Try

            ' @TYPE gets the literal 0 concatenated into the command text. Only @BANK_ID and
            ' @RESIDENT_ID are bound as parameters.
            CMDstr = "EXECUTE PS_SELECT " _
                        & " @BANK_ID     = @BANK_ID" _
                         & ",  @RESIDENT_ID = @RESIDENT_ID" _
                         & ",  @TYPE        = " & 0


            da = New SqlDataAdapter(CMDstr, gConString)
            da.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", CStr(gBANK_ID))
            da.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", DS_Residents.Tables(0).Rows(cmbResident.SelectedIndex).Item("RESIDENT_ID").ToString)
            da.Fill(ds, "308P_PS")

            GridDoc.TableStyles.Clear()

            GridDoc.DataSource = ds
            GridDoc.DataMember = "308P_PS"
            GridCount = ds.Tables(0).Rows.Count

            ts = New DataGridTableStyle
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ts.MappingName = "308P_PS"
            ts.RowHeadersVisible = True

            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.PreferredRowHeight = 19
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke

            For i = 0 To ds.Tables(0).Columns.Count - 1

                clm = New DataGridTextBoxColumn
                clm.ReadOnly = True
                clm.NullText = ""
                clm.Alignment = HorizontalAlignment.Left

                Select Case Trim(ds.Tables(0).Columns(i).ColumnName)

                    ' Here PS_ID is added first, so it is column 0. ChangeInCurrentFormOPLATAandPS
                    ' matches its id against column 0 for this grid.
                    Case "PS_ID"
                        clm.HeaderText = "PS_ID"
                        clm.MappingName = "PS_ID"
                        clm.Width = 0
                        ts.GridColumnStyles.Add(clm)

                    Case "N_PS"
                        clm.HeaderText = "Номер" & Chr(13) & Chr(10) _
                                            & "Паспорта сделки"
                        clm.MappingName = "N_PS"
                        clm.Width = 130
                        ts.GridColumnStyles.Add(clm)

                    Case "N_KONTR"
                        clm.HeaderText = "Номер" & Chr(13) & Chr(10) _
                                            & "контракта" & Chr(13) & Chr(10) _
                                            & "(кредитного договора)"
                        clm.MappingName = "N_KONTR"
                        clm.Width = 80
                        ts.GridColumnStyles.Add(clm)

                    Case "D_KONTR"
                        clm.HeaderText = "Дата" & Chr(13) & Chr(10) _
                                            & "подписания" & Chr(13) & Chr(10) _
                                            & "контракта (кредитного договора)"
                        clm.MappingName = "D_KONTR"
                        clm.Width = 80
                        clm.Alignment = HorizontalAlignment.Center
                        clm.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(clm)

                    Case "KVALK"
                        clm.HeaderText = "Код" & Chr(13) & Chr(10) _
                                            & "валюты" & Chr(13) & Chr(10) _
                                            & "контракта (кредитного договора)"
                        clm.MappingName = "KVALK"
                        clm.Width = 80
                        clm.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(clm)

                    Case "SUMK"
                        clm.HeaderText = "Сумма" & Chr(13) & Chr(10) _
                                            & "контракта" & Chr(13) & Chr(10) _
                                            & "(кредитного договора)"
                        clm.MappingName = "SUMK"
                        clm.Width = 80
                        clm.Format = "N"
                        clm.Alignment = HorizontalAlignment.Right
                        ts.GridColumnStyles.Add(clm)

                    Case "D_END"
                        clm.HeaderText = "Дата завершения" & Chr(13) & Chr(10) _
                                            & "исполнения обязательств" & Chr(13) & Chr(10) _
                                            & "по контракту (кредитному договору)"
                        clm.MappingName = "D_END"
                        clm.Width = 80
                        clm.Alignment = HorizontalAlignment.Center
                        clm.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(clm)

                    Case "D_CLOSE"
                        clm.HeaderText = "Дата" & Chr(13) & Chr(10) _
                                            & "закрытия" & Chr(13) & Chr(10) _
                                            & "ПC"
                        clm.MappingName = "D_CLOSE"
                        clm.Width = 80
                        clm.Alignment = HorizontalAlignment.Center
                        clm.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(clm)

                    Case "D_UPOLNOMR1"
                        clm.HeaderText = "Дата" & Chr(13) & Chr(10) _
                                            & "подписи" & Chr(13) & Chr(10) _
                                            & "уполномоченным лицом резидента, наделенным правом первой подписи"
                        clm.MappingName = "D_UPOLNOMR1"
                        clm.Width = 80
                        clm.Alignment = HorizontalAlignment.Center
                        clm.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(clm)

                End Select

            Next

            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)

            If GridCount > 0 Then
                GridDoc.Select(0)
                tbDATA.Text = ""
                tbDATE_DEF_OPER.Text = ""
                cmbDIRECTION.SelectedIndex = -1
                ' With PS_ID, N_PS, N_KONTR, D_KONTR, KVALK, SUMK in style order, index 4 is KVALK
                ' and index 5 is SUMK.
                cmbKVALW.SelectedIndex = cmbKVALW.FindStringExact(GridDoc.Item(GridDoc.CurrentRowIndex, 4).ToString)
                tbSUM.Text = CStr(GridDoc.Item(GridDoc.CurrentRowIndex, 5))

                If cmbKVALW.Text.Trim = "643" Then
                    tbSUM_RUB.Text = tbSUM.Text
                Else
                    tbSUM_RUB.Text = ""
                End If
            Else
                ClearViolationsRekvizite()
            End If

        Catch exc As Exception
            MsgError("Ошибка чтения информации из таблицы OPLATA." & Chr(13) & Chr(10) & exc.ToString, Me.Text)
            Exit Sub
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Makes the row whose column 0 equals intID current and highlighted, after clearing the
    ''' highlight from every row. If no row matches, it falls back to the first row.
    ''' </summary>
    Private Sub ChangeInCurrentFormOPLATAandPS(ByVal intID As Integer)

        Dim idx As Integer
        Dim m As Boolean = False
        Dim ind As Integer

        ' Every row is scanned without an early exit, so when several rows share the id, ind ends
        ' on the last match. For example, ids 3, 7, 7 with intID 7 select row 2.
        For idx = 0 To GridCount - 1
            GridDoc.UnSelect(idx)
            If CInt(GridDoc.Item(idx, 0)) = intID Then
                m = True
                ind = idx
            End If
        Next

        ' ind is read only when m is True, so its default value 0 is never used as a match.
        If m = True Then
            GridDoc.CurrentRowIndex = ind
            GridDoc.Select(ind)
        Else
            ' With an empty grid (GridCount 0), nothing is selected and CurrentRowIndex is left
            ' alone.
            If GridCount > 0 Then
                GridDoc.CurrentRowIndex = 0
                GridDoc.Select(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same reselection as ChangeInCurrentFormOPLATAandPS, but the key is the pair in columns 0 and
    ''' 1, the first two styles of both SPR grids.
    ''' </summary>
    Private Sub ChangeInCurrentFormSPR(ByVal intID As Integer, ByVal intNPP As Integer)

        Dim idx As Integer
        Dim m As Boolean = False
        Dim ind As Integer

        For idx = 0 To GridCount - 1
            GridDoc.UnSelect(idx)
            ' VB's And is not short-circuiting, so both CInt conversions run on every row. A NULL
            ' or non-numeric cell throws out of this method, since there is no Catch here.
            If CInt(GridDoc.Item(idx, 0)) = intID And CInt(GridDoc.Item(idx, 1)) = intNPP Then
                m = True
                ind = idx
            End If
        Next

        If m = True Then
            GridDoc.CurrentRowIndex = ind
            GridDoc.Select(ind)
        Else
            If GridCount > 0 Then
                GridDoc.CurrentRowIndex = 0
                GridDoc.Select(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reselects an SPR_CONFIRM row by its three-part key: the two leading columns plus PS_ID at
    ''' column 11. This is needed because one line of a record can appear once per PS.
    ''' </summary>
    Private Sub ChangeInCurrentFormSPR_CONFIRM(ByVal intID As Integer, ByVal intNPP As Integer, ByVal intPS_ID As Integer)

        Dim idx As Integer
        Dim m As Boolean = False
        Dim ind As Integer

        For idx = 0 To GridCount - 1
            GridDoc.UnSelect(idx)
            ' All three must match. With intID 15, intNPP 2 and intPS_ID 7, a row holding 15, 2, 8
            ' is skipped, and only a row holding 15, 2, 7 becomes current.
            If CInt(GridDoc.Item(idx, 0)) = intID And CInt(GridDoc.Item(idx, 1)) = intNPP And CInt(GridDoc.Item(idx, 11)) = intPS_ID Then
                m = True
                ind = idx
            End If
        Next

        If m = True Then
            GridDoc.CurrentRowIndex = ind
            GridDoc.Select(ind)
        Else
            If GridCount > 0 Then
                GridDoc.CurrentRowIndex = 0
                GridDoc.Select(0)
            End If
        End If
    End Sub
#End Region

End Class

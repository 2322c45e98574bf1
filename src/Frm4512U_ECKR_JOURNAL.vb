''' <summary>
''' Lists archived ECKR files from the database and lets the user edit the selected file's status,
''' send date, reply date, note and attached reply file. The filters are a file number range, a
''' creation date range, a receipt status and two check flags. FillGrid runs U4512_ECKR_SELECT into
''' the shared DataSet DS and rebuilds the column styles in ts, counting them in tsColumnsCount;
''' every row value is then read through GetColNumberByName with those two fields, so the grid must
''' be filled before any lookup. Each current-cell change runs FillFieldsCurFile, which copies the
''' row into the edit fields and writes any stored reply bytes to a temporary file. Saving runs
''' Check and Check_UVED, then Save4512U calls U4512_ECKR_UPDATE and refills the grid on the same
''' FILE_ID.
''' </summary>
Public Class Frm4512U_ECKR_JOURNAL

    ''' <summary>
    ''' One table style object is reused across refills: FillGrid clears its column styles and adds
    ''' them again each time, and every row lookup resolves column names through it.
    ''' </summary>
    Dim ts As New DataGridTableStyle
    ''' <summary>
    ''' Counts the column styles added to ts in the last FillGrid. Only result columns named in
    ''' FillGrid's Select Case are added, so any other column is neither displayed nor findable by
    ''' name.
    ''' </summary>
    Dim tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Row count of the last selection. Zero disables the edit buttons, makes LbCount read "0 / 0",
    ''' and stops btnKVITOK_Click and btnUV_Click from reading a FILE_ID.
    ''' </summary>
    Dim GridDocCount As Integer = 0
    ''' <summary>
    ''' Passed to every column style on each FillGrid and flipped by MnuColorOff. The context menu
    ''' caption is chosen from it.
    ''' </summary>
    Dim Priz_Color As Boolean = True
    ''' <summary>
    ''' Set by a mouse-up on a column header and consumed once by the next GridDoc_Paint, which then
    ''' restores the selected row after the grid re-sorts.
    ''' </summary>
    Dim FlagForPaint As Boolean = False
    ''' <summary>
    ''' Column index of the clicked header; GridDoc_Paint puts the current cell back in this column.
    ''' </summary>
    Dim CurrentColumn As Integer
    ''' <summary>
    ''' FILE_ID of the current row, set by FillFieldsCurFile and 0 when the grid is empty.
    ''' GridDoc_Paint uses it to relocate the row after sorting, and MnuColorOff_Click uses it to
    ''' keep the row when refilling.
    ''' </summary>
    Dim CurrentFILE_ID As Integer
    ''' <summary>
    ''' Holds table "4512U" bound to the grid. It is also read directly for the REPLY column, which
    ''' has no grid column style. Save4512U and DeleteReplyFromDB declare local DataSets of the same
    ''' name that hide this field.
    ''' </summary>
    Dim DS As New DataSet
    ''' <summary>
    ''' Temporary path of the stored reply file written for the current row; btnShowReplyInDB opens
    ''' it. It stays empty when the row has no stored reply.
    ''' </summary>
    Dim strFULLNAME_FILE_FROM_DB_TEMP As String = ""
    ''' <summary>
    ''' File whose bytes Save4512U uploads. FillFieldsCurFile sets it to the temporary copy of the
    ''' stored reply, and Check_UVED overwrites it with a file the user picked. Saving without
    ''' picking a new file therefore sends the stored reply again.
    ''' </summary>
    Dim strFULLNAME_FILE_FOR_DB As String = ""

    ''' <summary>
    ''' Fills both status combos and disables the row buttons until data exists. It then loads all
    ''' files without the "nothing found" message, because pFlagShowMsg is False.
    ''' </summary>
    Private Sub Frm4512_JOURNAL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '  Вид отбора
        cmbPR_KVITOK_USL.Items.Clear()
        ' Index 0 of the filter combo is an empty entry meaning "no status filter"; FillGrid then
        ' leaves @PR_KVITOK as DBNull.
        cmbPR_KVITOK_USL.Items.Add("")
        cmbPR_KVITOK_USL.Items.Add("Отправлен")
        cmbPR_KVITOK_USL.Items.Add("Принят")
        cmbPR_KVITOK_USL.Items.Add("Не принят")
        cmbPR_KVITOK_USL.SelectedIndex = 0
        cmbPR_KVITOK.Items.Clear()
        ' The edit combo has no empty entry, so its indexes 0, 1 and 2 match the stored PR_KVITOK
        ' codes "0", "1" and "2" directly, both when reading a row and when saving.
        cmbPR_KVITOK.Items.Add("Отправлен")
        cmbPR_KVITOK.Items.Add("Принят")
        cmbPR_KVITOK.Items.Add("Не принят")
        btnShowReply.Enabled = False
        btnDelReplyInDB.Enabled = False
        btnShowReplyInDB.Enabled = False

        btnEdit.Enabled = False
        btnDel.Enabled = False
        btnSave.Enabled = False
        FillGrid(0, False)
        ' Audit users keep read access, but the save button and the stored-reply delete button
        ' start disabled.
        If BCCAS.Current.User.IsAUDIT = True Then
            btnDelReplyInDB.Enabled = False
            btnSave.Enabled = False
        End If
        tbNUM_F_BEG.Focus()
        SetLabelsBold(Me)
    End Sub
    ''' <summary>
    ''' Rejects a reversed range only when both ends are filled; a single bound, or none, passes.
    ''' For example, a number range of 5 to 3 beeps, shows the message, focuses the start box and
    ''' returns False.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean
        Dim ok As Boolean = False
        If tbNUM_F_BEG.Text.Trim.Length <> 0 And tbNUM_F_END.Text.Trim.Length <> 0 Then
            If CInt(tbNUM_F_BEG.Text.Trim) > CInt(tbNUM_F_END.Text.Trim) Then
                Beep()
                MsgBox("Неверный диапазон Порядкового номера архивного файла за день.", MsgBoxStyle.Exclamation, Me.Text)
                tbNUM_F_BEG.Focus()
                Return False
            End If
        End If
        If tbDATE_F_BEG.Text.Trim.Length <> 0 And tbDATE_F_END.Text.Trim.Length <> 0 Then
            ' Both dates are compared after FormatDateForEqual, the same helper Check uses for the
            ' send date.
            If FormatDateForEqual(tbDATE_F_BEG.Text) > FormatDateForEqual(tbDATE_F_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_F_BEG.Focus()
                Return False
            End If
        End If
        ok = True
        Return ok
    End Function
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' pID is the FILE_ID to select after loading (0 means no particular row); pFlagShowMsg decides
    ''' whether an empty result is reported to the user.
    ''' </summary>
    Private Sub FillGrid(ByVal pID As Integer, ByVal pFlagShowMsg As Boolean)
        Dim i As Integer
        ' All filter parameters start as DBNull, so the stored procedure receives NULL for every
        ' filter the user left blank.
        Dim pNUM_F_BEG As Object = DBNull.Value
        Dim pNUM_F_END As Object = DBNull.Value
        Dim pDATE_F_BEG As Object = DBNull.Value
        Dim pDATE_F_END As Object = DBNull.Value
        Dim pPR_KVITOK As Object = DBNull.Value
        Dim pSTATUS_MINUS_CHECK As Object = DBNull.Value
        Dim pSTATUS_NULL As Object = DBNull.Value
        Dim StyleDoc4512U_JOURNAL As ClsStyle4512U_JOURNAL

        Try

            ' The edit fields and counter are cleared before the query, so a failed query does not
            ' leave the previous row's values on screen.
            ClearFieldsCurFile()
            GridDoc.CaptionVisible = False
            GridDoc.CaptionText = ""
            LbCount.Text = ""

            GridDocCount = 0
            GridDoc.DataSource = Nothing
            GridDoc.TableStyles.Clear()

            If tbNUM_F_BEG.Text.Trim.Length > 0 Then
                ' Number bounds are passed as trimmed text; the conversion is left to the
                ' procedure's parameter types.
                pNUM_F_BEG = tbNUM_F_BEG.Text.Trim
            End If
            If tbNUM_F_END.Text.Trim.Length > 0 Then
                pNUM_F_END = tbNUM_F_END.Text.Trim
            End If
            If tbDATE_F_BEG.Text.Trim.Length > 0 Then
                pDATE_F_BEG = Convert_DDdotMMdotYYYY_To_Date(tbDATE_F_BEG.Text.Trim)
            End If
            If tbDATE_F_END.Text.Trim.Length > 0 Then
                pDATE_F_END = Convert_DDdotMMdotYYYY_To_Date(tbDATE_F_END.Text.Trim)
            End If
            ' The filter index is shifted by one against the code because of the empty entry. For
            ' example, selecting "Принят" (index 2) sends "1", and "Не принят" (index 3) sends
            ' "2".
            If cmbPR_KVITOK_USL.SelectedIndex = 1 Then
                pPR_KVITOK = "0"
            End If
            If cmbPR_KVITOK_USL.SelectedIndex = 2 Then
                pPR_KVITOK = "1"
            End If
            If cmbPR_KVITOK_USL.SelectedIndex = 3 Then
                pPR_KVITOK = "2"
            End If
            ' Each checkbox sends 1 when checked and NULL otherwise, never 0.
            If chkSTATUS_MINUS_CHECK.Checked = True Then
                pSTATUS_MINUS_CHECK = 1
            End If
            If chkSTATUS_NULL.Checked = True Then
                pSTATUS_NULL = 1
            End If

            ' Named-argument EXECUTE text; the values are bound by the SqlParameter objects added
            ' below, not concatenated into the text.
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE U4512_ECKR_SELECT  @BANK_ID              = @BANK_ID" & _
                                                                 ",  @NUM_F_BEG            = @NUM_F_BEG" & _
                                                                 ",  @NUM_F_END            = @NUM_F_END" & _
                                                                 ",  @DATE_F_BEG           = @DATE_F_BEG" & _
                                                                 ",  @DATE_F_END           = @DATE_F_END" & _
                                                                 ",  @PR_KVITOK            = @PR_KVITOK" & _
                                                                 ",  @STATUS_MINUS_CHECK   = @STATUS_MINUS_CHECK" & _
                                                                 ",  @STATUS_NULL          = @STATUS_NULL", gConString)
            da.SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", gBANK_ID))
            da.SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@NUM_F_BEG", pNUM_F_BEG))
            da.SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@NUM_F_END", pNUM_F_END))
            da.SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@DATE_F_BEG", pDATE_F_BEG))
            da.SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@DATE_F_END", pDATE_F_END))
            da.SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@PR_KVITOK", pPR_KVITOK))
            da.SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@STATUS_MINUS_CHECK", pSTATUS_MINUS_CHECK))
            da.SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@STATUS_NULL", pSTATUS_NULL))
            ' Clear removes rows but keeps the table and its columns, so Fill refills "4512U"
            ' without duplicating earlier results.
            DS.Clear()
            da.SelectCommand.CommandTimeout = gCommandTimeout
            ' The table name "4512U" must be the same as DataMember and ts.MappingName, or the
            ' grid shows the table without this style.
            da.Fill(DS, "4512U")

            GridDoc.Enabled = True
            GridDoc.DataSource = DS
            GridDoc.DataMember = "4512U"

            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True

            ts.MappingName = "4512U"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            ' The counter reads "current / total". For example, the first of 12 rows shows "1 /
            ' 12", and an empty result shows "0 / 0".
            GridDocCount = DS.Tables(0).Rows.Count
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & _
                " / " & GridDocCount.ToString
            ' Each result column gets a fresh style object, but only columns matched below are
            ' added to ts. An unmatched column still creates a style that is then discarded.
            Dim JJ As Integer = DS.Tables(0).Columns.Count - 1
            For i = 0 To JJ
                StyleDoc4512U_JOURNAL = New ClsStyle4512U_JOURNAL
                ' The color flag is handed to each style, so toggling it only takes effect after
                ' the next FillGrid.
                StyleDoc4512U_JOURNAL.Style4512U_JOURNAL("PR_KVITOK", GridDoc, Priz_Color)
                StyleDoc4512U_JOURNAL.ReadOnly = True
                StyleDoc4512U_JOURNAL.NullText = ""
                StyleDoc4512U_JOURNAL.Alignment = HorizontalAlignment.Left

                Select Case DS.Tables(0).Columns(i).ColumnName.Trim
                    ' A width of 0 hides BANK_ID, FILE_ID, ARJFILEPATH and PR_KVITOK while keeping
                    ' them in ts, so GetColNumberByName can still find FILE_ID and PR_KVITOK for
                    ' the row lookups.
                    Case "BANK_ID"
                        StyleDoc4512U_JOURNAL.HeaderText = ""
                        StyleDoc4512U_JOURNAL.MappingName = "BANK_ID"
                        StyleDoc4512U_JOURNAL.Width = 0
                        ts.GridColumnStyles.Add(StyleDoc4512U_JOURNAL)
                        tsColumnsCount += 1
                    Case "FILE_ID"
                        StyleDoc4512U_JOURNAL.HeaderText = ""
                        StyleDoc4512U_JOURNAL.MappingName = "FILE_ID"
                        StyleDoc4512U_JOURNAL.Width = 0
                        ts.GridColumnStyles.Add(StyleDoc4512U_JOURNAL)
                        tsColumnsCount += 1
                    Case "NUM_F"
                        ' Chr(13) & Chr(10) breaks the header text over several lines inside the
                        ' column header.
                        StyleDoc4512U_JOURNAL.HeaderText = "Номер" & Chr(13) & Chr(10) & "файла" & Chr(13) & Chr(10) & "за день"
                        StyleDoc4512U_JOURNAL.MappingName = "NUM_F"
                        StyleDoc4512U_JOURNAL.Width = 80
                        StyleDoc4512U_JOURNAL.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(StyleDoc4512U_JOURNAL)
                        tsColumnsCount += 1
                    Case "DATE_F"
                        StyleDoc4512U_JOURNAL.HeaderText = "Дата" & Chr(13) & Chr(10) & "формирования" & Chr(13) & Chr(10) & "файла"
                        StyleDoc4512U_JOURNAL.MappingName = "DATE_F"
                        StyleDoc4512U_JOURNAL.Width = 110
                        StyleDoc4512U_JOURNAL.Alignment = HorizontalAlignment.Center
                        ' The "dd.MM.yyyy" display format matches the text format of the date
                        ' input boxes, and Check formats DATE_F the same way before comparing.
                        StyleDoc4512U_JOURNAL.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(StyleDoc4512U_JOURNAL)
                        tsColumnsCount += 1
                    Case "DATE_O"
                        StyleDoc4512U_JOURNAL.HeaderText = "Дата" & Chr(13) & Chr(10) & "отправки" & Chr(13) & Chr(10) & "файла в ФТС"
                        StyleDoc4512U_JOURNAL.MappingName = "DATE_O"
                        StyleDoc4512U_JOURNAL.Width = 110
                        StyleDoc4512U_JOURNAL.Alignment = HorizontalAlignment.Center
                        StyleDoc4512U_JOURNAL.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(StyleDoc4512U_JOURNAL)
                        tsColumnsCount += 1
                    Case "ARJFILENAME"
                        StyleDoc4512U_JOURNAL.HeaderText = "Имя" & Chr(13) & Chr(10) & "архивного" & Chr(13) & Chr(10) & "файла"
                        StyleDoc4512U_JOURNAL.MappingName = "ARJFILENAME"
                        StyleDoc4512U_JOURNAL.Width = 200
                        ts.GridColumnStyles.Add(StyleDoc4512U_JOURNAL)
                        tsColumnsCount += 1
                    Case "COUNT_EC"
                        StyleDoc4512U_JOURNAL.HeaderText = "Всего ЭККР" & Chr(13) & Chr(10) & "в" & Chr(13) & Chr(10) & "файле"
                        StyleDoc4512U_JOURNAL.MappingName = "COUNT_EC"
                        StyleDoc4512U_JOURNAL.Width = 80
                        StyleDoc4512U_JOURNAL.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(StyleDoc4512U_JOURNAL)
                        tsColumnsCount += 1
                    Case "COUNT_EC_SEND"
                        StyleDoc4512U_JOURNAL.HeaderText = "Всего ЭККР в файле" & Chr(13) & Chr(10) & "со статусом" & Chr(13) & Chr(10) & "Отправлено"
                        StyleDoc4512U_JOURNAL.MappingName = "COUNT_EC_SEND"
                        StyleDoc4512U_JOURNAL.Width = 130
                        StyleDoc4512U_JOURNAL.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(StyleDoc4512U_JOURNAL)
                        tsColumnsCount += 1
                    Case "COUNT_EC_ACSEPT"
                        StyleDoc4512U_JOURNAL.HeaderText = "Всего ЭККР в файле" & Chr(13) & Chr(10) & "со статусом" & Chr(13) & Chr(10) & "Получена квитанция" & Chr(13) & Chr(10) & "о принятии"
                        StyleDoc4512U_JOURNAL.MappingName = "COUNT_EC_ACSEPT"
                        StyleDoc4512U_JOURNAL.Width = 130
                        StyleDoc4512U_JOURNAL.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(StyleDoc4512U_JOURNAL)
                        tsColumnsCount += 1
                    Case "COUNT_EC_ERROR"
                        StyleDoc4512U_JOURNAL.HeaderText = "Всего ЭККР в файле" & Chr(13) & Chr(10) & "со статусом" & Chr(13) & Chr(10) & "Получена квитанция" & Chr(13) & Chr(10) & "о непринятии"
                        StyleDoc4512U_JOURNAL.MappingName = "COUNT_EC_ERROR"
                        StyleDoc4512U_JOURNAL.Width = 130
                        StyleDoc4512U_JOURNAL.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(StyleDoc4512U_JOURNAL)
                        tsColumnsCount += 1
                    Case "PR_KVITOK_NAME"
                        StyleDoc4512U_JOURNAL.HeaderText = "Статус" & Chr(13) & Chr(10) & "архивного" & Chr(13) & Chr(10) & "файла"
                        StyleDoc4512U_JOURNAL.MappingName = "PR_KVITOK_NAME"
                        StyleDoc4512U_JOURNAL.Width = 80
                        StyleDoc4512U_JOURNAL.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(StyleDoc4512U_JOURNAL)
                        tsColumnsCount += 1
                    Case "ARJFILEPATH"
                        StyleDoc4512U_JOURNAL.HeaderText = "Путь к" & Chr(13) & Chr(10) & "архивному" & Chr(13) & Chr(10) & "файлу"
                        StyleDoc4512U_JOURNAL.MappingName = "ARJFILEPATH"
                        StyleDoc4512U_JOURNAL.Width = 0
                        ts.GridColumnStyles.Add(StyleDoc4512U_JOURNAL)
                        tsColumnsCount += 1
                    Case "FIO"
                        StyleDoc4512U_JOURNAL.HeaderText = "ФИО" & Chr(13) & Chr(10) & "ответственного" & Chr(13) & Chr(10) & "лица"
                        StyleDoc4512U_JOURNAL.MappingName = "FIO"
                        StyleDoc4512U_JOURNAL.Width = 110
                        ts.GridColumnStyles.Add(StyleDoc4512U_JOURNAL)
                        tsColumnsCount += 1
                    Case "DOLGNOST"
                        StyleDoc4512U_JOURNAL.HeaderText = "Должность" & Chr(13) & Chr(10) & "ответственного" & Chr(13) & Chr(10) & "лица"
                        StyleDoc4512U_JOURNAL.MappingName = "DOLGNOST"
                        StyleDoc4512U_JOURNAL.Width = 110
                        ts.GridColumnStyles.Add(StyleDoc4512U_JOURNAL)
                        tsColumnsCount += 1
                    Case "STATUS_CHECK_DESCR"
                        StyleDoc4512U_JOURNAL.HeaderText = "Наличие" & Chr(13) & Chr(10) & "квитанции(й)" & Chr(13) & Chr(10) & "о непринятии ЭККР"
                        StyleDoc4512U_JOURNAL.MappingName = "STATUS_CHECK_DESCR"
                        StyleDoc4512U_JOURNAL.Width = 180
                        ts.GridColumnStyles.Add(StyleDoc4512U_JOURNAL)
                        tsColumnsCount += 1
                    ' The status code column stays hidden; FillFieldsCurFile reads it to set
                    ' cmbPR_KVITOK.
                    Case "PR_KVITOK"
                        StyleDoc4512U_JOURNAL.HeaderText = ""
                        StyleDoc4512U_JOURNAL.MappingName = "PR_KVITOK"
                        StyleDoc4512U_JOURNAL.Width = 0
                        StyleDoc4512U_JOURNAL.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(StyleDoc4512U_JOURNAL)
                        tsColumnsCount += 1
                    Case "PRIM"
                        StyleDoc4512U_JOURNAL.HeaderText = "Примечание"
                        StyleDoc4512U_JOURNAL.MappingName = "PRIM"
                        StyleDoc4512U_JOURNAL.Width = 100
                        ts.GridColumnStyles.Add(StyleDoc4512U_JOURNAL)
                        tsColumnsCount += 1
                    Case "DKOR"
                        StyleDoc4512U_JOURNAL.HeaderText = "Дата" & Chr(13) & Chr(10) & "корректировки"
                        StyleDoc4512U_JOURNAL.MappingName = "DKOR"
                        StyleDoc4512U_JOURNAL.Width = 110
                        StyleDoc4512U_JOURNAL.Alignment = HorizontalAlignment.Center
                        StyleDoc4512U_JOURNAL.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(StyleDoc4512U_JOURNAL)
                        tsColumnsCount += 1
                    Case "UID_NAME"
                        StyleDoc4512U_JOURNAL.HeaderText = "Пользователь," & Chr(13) & Chr(10) & "выполнявший" & Chr(13) & Chr(10) & "корректировку"
                        StyleDoc4512U_JOURNAL.MappingName = "UID_NAME"
                        StyleDoc4512U_JOURNAL.Width = 110
                        StyleDoc4512U_JOURNAL.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(StyleDoc4512U_JOURNAL)
                        tsColumnsCount += 1
                    Case "REPLY_FILENAME"
                        StyleDoc4512U_JOURNAL.HeaderText = "Имя" & Chr(13) & Chr(10) & "файла" & Chr(13) & Chr(10) & "уведомления"
                        StyleDoc4512U_JOURNAL.MappingName = "REPLY_FILENAME"
                        StyleDoc4512U_JOURNAL.Width = 220
                        StyleDoc4512U_JOURNAL.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(StyleDoc4512U_JOURNAL)
                        tsColumnsCount += 1
                    Case "D_REPLY"
                        StyleDoc4512U_JOURNAL.HeaderText = "Дата" & Chr(13) & Chr(10) & "формирования" & Chr(13) & Chr(10) & "уведомления"
                        StyleDoc4512U_JOURNAL.MappingName = "D_REPLY"
                        StyleDoc4512U_JOURNAL.Width = 110
                        StyleDoc4512U_JOURNAL.Alignment = HorizontalAlignment.Center
                        StyleDoc4512U_JOURNAL.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(StyleDoc4512U_JOURNAL)
                        tsColumnsCount += 1
                End Select
            Next

            ' The old style is removed before ts is attached again, so the grid holds exactly one
            ' table style mapped to "4512U".
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()

            ' Selects the row whose FILE_ID equals pID; moving the current cell also triggers
            ' GridDoc_CurrentCellChanged.
            PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "FILE_ID", pID)

            ' Called after positioning, so the edit fields describe the row actually selected, not
            ' row 0.
            FillFieldsCurFile()

            If GridDocCount > 0 Then
                btnEdit.Enabled = True
                btnDel.Enabled = True
                btnSave.Enabled = True
            Else
                btnEdit.Enabled = False
                btnDel.Enabled = False
                btnSave.Enabled = False
                If pFlagShowMsg Then
                    MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
                End If
            End If
            ' The audit rule is reapplied last because the row-count branch above may have just
            ' enabled delete and save.
            If BCCAS.Current.User.IsAUDIT = True Then
                btnDelReplyInDB.Enabled = False
                btnDel.Enabled = False
                btnSave.Enabled = False
            End If

        Catch ex As Exception
            ' The full exception text, including the stack trace, is shown, and the grid stays
            ' empty.
            MsgError("Ошибка при отборе архивных файлов." & Chr(13) & Chr(10) & _
                     ex.ToString, Me.Text)
            Exit Sub
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The STATUS_MINUS_CHECK filter is only offered with the "Принят" status (index 2). Any other
    ''' choice unchecks and disables it, so FillGrid sends NULL for it.
    ''' </summary>
    Private Sub cmbPR_KVITOK_USL_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPR_KVITOK_USL.SelectedIndexChanged
        If cmbPR_KVITOK_USL.SelectedIndex = 2 Then
            chkSTATUS_MINUS_CHECK.Enabled = True
        Else
            chkSTATUS_MINUS_CHECK.Checked = False
            chkSTATUS_MINUS_CHECK.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The grid is emptied before validation, so invalid filters leave an empty grid instead of
    ''' stale results. A valid query reports an empty result to the user.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        btnEdit.Enabled = False
        btnDel.Enabled = False

        GridDoc.DataSource = Nothing
        GridDoc.TableStyles.Clear()
        GridDocCount = 0
        LbCount.Text = ""

        If CheckUslOtbora() Then
            FillGrid(0, True)
        End If
    End Sub
    ''' <summary>
    ''' Resets every filter to its blank state and reruns the selection, which shows all files.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbNUM_F_BEG.Text = ""
        tbNUM_F_END.Text = ""
        tbDATE_F_BEG.Text = ""
        tbDATE_F_END.Text = ""
        cmbPR_KVITOK_USL.SelectedIndex = 0
        chkSTATUS_MINUS_CHECK.Checked = False
        chkSTATUS_NULL.Checked = False

        btnSelect_Click(sender, e)
    End Sub
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        EditZAPROS()
    End Sub
    ''' <summary>
    ''' Asks for confirmation, deletes through the shared Frm4512U_ECKR_ARJ.DeleteNUM_F using the
    ''' row's FILE_ID as text, then reloads without positioning on any row.
    ''' </summary>
    Private Sub DelZAPROS()
        If GridDoc.CurrentRowIndex >= 0 Then
            If BCCAS.Message.Question("Вы действительно хотите удалить текущий архивный файл из Журнала регистрации?", Text, True) = Windows.Forms.DialogResult.Yes Then
                Frm4512U_ECKR_ARJ.DeleteNUM_F(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")).ToString)
                FillGrid(0, False)
            End If
        End If
    End Sub
    Private Sub btnDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDel.Click
        DelZAPROS()
    End Sub

    Private Sub GridDoc_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.DoubleClick
        EditZAPROS()
    End Sub
    Private Sub MnuDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDel.Click
        DelZAPROS()
    End Sub
    Private Sub MnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuEdit.Click
        EditZAPROS()
    End Sub
    ''' <summary>
    ''' The FILE_ID is passed to the details dialog through its shared fields. saveFlag_Update_OK is
    ''' reset before the dialog opens so that a True left from an earlier edit cannot trigger a
    ''' refresh. After an update, the grid refills on the FILE_ID held in saveFILE_ID.
    ''' </summary>
    Private Sub EditZAPROS()
        If GridDoc.CurrentRowIndex >= 0 Then
            Frm4512U_ECKR_JOURNAL_DETAILS.saveFILE_ID = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")).ToString
            Frm4512U_ECKR_JOURNAL_DETAILS.saveFlag_Update_OK = False
            Dim Frm4512_ARJ_JOURNAL_DETAILS As New Frm4512U_ECKR_JOURNAL_DETAILS
            Frm4512_ARJ_JOURNAL_DETAILS.ShowDialog()
            If Frm4512U_ECKR_JOURNAL_DETAILS.saveFlag_Update_OK = True Then
                FillGrid(CInt(Frm4512U_ECKR_JOURNAL_DETAILS.saveFILE_ID), True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Edit and delete are enabled only when a row is current, and delete never for audit users.
    ''' The color item's caption offers the opposite of the current Priz_Color state.
    ''' </summary>
    Private Sub CntMnu4512U_JOURNAL_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CntMnu4512U_JOURNAL.Popup
        MnuEdit.Enabled = False
        MnuDel.Enabled = False
        If GridDoc.CurrentRowIndex >= 0 Then
            MnuEdit.Enabled = True
            MnuDel.Enabled = True
        End If
        If BCCAS.Current.User.IsAUDIT = True Then
            MnuDel.Enabled = False
        End If

        MnuColor.Enabled = True
        If Priz_Color = False Then
            MnuColorOff.Text = "Включить"
        Else
            MnuColorOff.Text = "Отключить"
        End If
    End Sub

    ''' <summary>
    ''' Flips the color flag and rebuilds the grid so the new flag reaches every column style,
    ''' keeping the current file selected.
    ''' </summary>
    Private Sub MnuColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        Priz_Color = Not Priz_Color
        FillGrid(CurrentFILE_ID, False)
    End Sub
    Private Sub MnuShowLeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuShowLeg.Click
        Dim FrmLeg As New FrmLegenda4512U_JOURNAL
        FrmLeg.ShowDialog()
    End Sub
    ''' <summary>
    ''' Runs only after Check passes. The edit combo's index is turned into the stored code "0", "1"
    ''' or "2" before Save4512U is called.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim pPR_KVITOK As String = "NULL"
        If Check() Then
            Select Case cmbPR_KVITOK.SelectedIndex
                Case 0
                    pPR_KVITOK = "0"
                Case 1
                    pPR_KVITOK = "1"
                Case 2
                    pPR_KVITOK = "2"
            End Select
            Save4512U(pPR_KVITOK)
        End If
    End Sub

    ''' <summary>
    ''' Requires a send date that is not earlier than the row's creation date. For example, DATE_F
    ''' 10.03.2024 with a send date of 09.03.2024 is rejected and focus returns to tbDATE_O. A
    ''' current row is assumed; the save button is only enabled when the grid has rows.
    ''' </summary>
    Private Function Check() As Boolean
        Dim ok As Boolean = False
        If tbDATE_O.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата отправления файла.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_O.Focus()
        Else
            If FormatDateForEqual(Format(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "DATE_F")), "dd.MM.yyyy")) > _
                        FormatDateForEqual(tbDATE_O.Text.Trim) Then
                Beep()
                MsgBox("Дата отправления файла не должна быть ранее даты формирования.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_O.Focus()
            Else
                ok = True
            End If
        End If
        Return ok
    End Function

    ''' <summary>
    ''' Validates the reply file, reads it fully into memory, then calls U4512_ECKR_UPDATE with an
    ''' output return code. Success refills the grid on the same FILE_ID; codes 10 and 15 only show
    ''' a message.
    ''' </summary>
    Private Sub Save4512U(ByVal pPR_KVITOK As String)
        Dim da As SqlClient.SqlDataAdapter
        Dim DS As New DataSet
        Dim RC As Integer

        ' Starts as a one-element placeholder and is resized to the file's exact length only when
        ' a file is to be uploaded.
        Dim FILE_FOR_DB(0) As Byte
        Dim CmBat As SqlClient.SqlCommand
        Dim FS As IO.FileStream

        If Check_UVED() = False Then
            Exit Sub
        End If

        ' Check_UVED has already run, so this path is either the user's checked file or the
        ' temporary copy of the stored reply.
        If strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
            FS = New IO.FileStream(strFULLNAME_FILE_FOR_DB.Trim, IO.FileMode.OpenOrCreate, IO.FileAccess.Read)
            ' ReDim takes the upper bound, so Length - 1 gives exactly Length bytes. For example,
            ' a 2048-byte file gives indexes 0 to 2047, and a 0-byte file gives an empty array.
            ReDim FILE_FOR_DB(CInt(FS.Length) - 1)
            Try
                FS.Read(FILE_FOR_DB, 0, CInt(FS.Length))
            Catch ioEx As IO.IOException
                ' A read error aborts the save before the database is touched.
                FILE_FOR_DB = Nothing
                MsgError("Ошибка при чтении файла с уведомлением:" & Chr(13) & Chr(10) & strFULLNAME_FILE_FOR_DB.Trim & _
                Chr(13) & Chr(10) & ioEx.Message & Chr(13) & Chr(10) & ioEx.Source.ToString, "Чтение файла с уведомлением.")
                Exit Sub
            Finally
                FS.Close()
            End Try
        End If

        Try

            ' SqlCommand needs an open connection, unlike the data adapters used elsewhere; the
            ' Finally block closes it on every path.
            gConString.Open()
            ' UPDATE в таблице BCCAS.U4512_ECKR 
            CmBat = New SqlClient.SqlCommand
            CmBat.CommandType = CommandType.StoredProcedure
            CmBat.CommandText = "U4512_ECKR_UPDATE"
            CmBat.Connection = gConString
            ' Return-code output parameter; its value is read after ExecuteNonQuery and chooses
            ' the outcome below.
            CmBat.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
            CmBat.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
            CmBat.Parameters.Add(New SqlClient.SqlParameter("@UID", BCCAS.Current.User.UID))
            CmBat.Parameters.Add(New SqlClient.SqlParameter("@FILE_ID", CInt(GridDoc.Item(GridDoc.CurrentRowIndex, _
                        GetColNumberByName(ts, tsColumnsCount, "FILE_ID")))))

            CmBat.Parameters.Add(New SqlClient.SqlParameter("@PR_KVITOK", pPR_KVITOK))
            ' A blank note is sent as DBNull rather than an empty string.
            CmBat.Parameters.Add(New SqlClient.SqlParameter("@PRIM", IIf(tbPRIM.Text.Trim.Length = 0, DBNull.Value, tbPRIM.Text.Trim)))
            ' The send date, reply date and reply file parameters are left out of the call
            ' entirely when their values are empty.
            If tbDATE_O.Text.Trim.Length > 0 Then
                CmBat.Parameters.Add(New SqlClient.SqlParameter("@DATE_O", Convert_DDdotMMdotYYYY_To_Date(tbDATE_O.Text.Trim)))
            End If
            If tbD_REPLY.Text.Trim.Length > 0 Then
                CmBat.Parameters.Add(New SqlClient.SqlParameter("@D_REPLY", Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY.Text.Trim)))
            End If
            If strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
                ' Only the file name is stored, without its folder, alongside the raw bytes of the
                ' file.
                CmBat.Parameters.Add(New SqlClient.SqlParameter("@REPLY_FILENAME", System.IO.Path.GetFileName(strFULLNAME_FILE_FOR_DB.Trim())))
                CmBat.Parameters.Add(New SqlClient.SqlParameter("@REPLY", FILE_FOR_DB))
            End If
            CmBat.ExecuteNonQuery()
            RC = CInt(CmBat.Parameters("@RC").Value)
            ' 10 means the update failed, 15 means the file no longer exists in the database, and
            ' 0 means success. Any other value shows nothing.
            Select Case RC
                Case 10
                    MsgError("Ошибка при обновлении информации об архивном файле.", Text)
                    Exit Sub
                Case 15
                    MsgError("Архивный файл не найден в базе данных. Обновите список архивных файлов.", Text)
                    Exit Sub
                Case 0
                    ' The FILE_ID is read before FillGrid replaces the grid contents, and the
                    ' refill comes before the message so the row already shows the saved values.
                    FillGrid(CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))), False)
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
            End Select
        Catch ex As Exception
            MsgError("Ошибка при коррекции информации в таблице U4512_ECKR." & _
                   Chr(13) & Chr(10) & ex.Message.ToString, "Сообщение об ошибке")
            Exit Sub
        Finally
            gConString.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Resets the row identity and both reply paths first, so a row without a stored reply keeps
    ''' nothing from the previous row. A reply file picked but not saved is dropped whenever the
    ''' current cell changes.
    ''' </summary>
    Private Sub FillFieldsCurFile()
        CurrentFILE_ID = 0
        strFULLNAME_FILE_FROM_DB_TEMP = ""
        tbReplyFile.Text = ""
        strFULLNAME_FILE_FOR_DB = ""
        If GridDoc.CurrentRowIndex >= 0 And GridDocCount > 0 Then
            CurrentFILE_ID = CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")))
            ' When PR_KVITOK is DBNull, or holds a code other than 0 to 2, the status combo keeps
            ' its current selection.
            If Not IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PR_KVITOK"))) Then
                Select Case GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PR_KVITOK")).ToString
                    Case "0"
                        cmbPR_KVITOK.SelectedIndex = 0
                    Case "1"
                        cmbPR_KVITOK.SelectedIndex = 1
                    Case "2"
                        cmbPR_KVITOK.SelectedIndex = 2
                End Select
            End If

            ' A null note becomes an empty box.
            If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PRIM"))) Then
                tbPRIM.Text = ""
            Else
                tbPRIM.Text = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PRIM")).ToString
            End If

            tbDATE_O.Text = Format(GridDoc.Item(GridDoc.CurrentRowIndex, _
                        GetColNumberByName(ts, tsColumnsCount, "DATE_O")), "dd.MM.yyyy")

            If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))) Then
                tbD_REPLY.Text = ""
            Else
                tbD_REPLY.Text = Format(CDate(GridDoc.Item(GridDoc.CurrentRowIndex, _
                            GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))), "dd.MM.yyyy")
            End If

            ' REPLY is taken from DS, not from the grid, because it has no column style.
            ' CurRowInDS finds the DS row by FILE_ID, so the lookup still works after the grid has
            ' been re-sorted.
            If IsDBNull(DS.Tables(0).Rows(CurRowInDS(CInt(GridDoc.Item(GridDoc.CurrentRowIndex, _
                       GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))))).Item("REPLY")) Then
                LblImageInDB.Text = ""
            Else
                LblImageInDB.Text = "В базе данных есть файл с уведомлением: "
                If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME"))) Then
                    ' A placeholder name is shown when bytes are stored without a file name.
                    LblImageInDB.Text += "<без имени>.txt"
                Else
                    LblImageInDB.Text += GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString
                End If
            End If

            ' The stored bytes are written to a temporary file named after REPLY_FILENAME, so they
            ' can be opened from disk and re-sent by a save.
            If Not IsDBNull(DS.Tables(0).Rows(CurRowInDS(CInt(GridDoc.Item(GridDoc.CurrentRowIndex, _
                       GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))))).Item("REPLY")) Then
                Dim Santa_O As Long
                Dim ImgPict() As Byte
                Dim PathStr As String = ""

                ImgPict = DS.Tables(0).Rows(CurRowInDS(CInt(GridDoc.Item(GridDoc.CurrentRowIndex, _
                       GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))))).Item("REPLY")
                ' UBound returns the last index, so Santa_O + 1 bytes are written. For example,
                ' 500 stored bytes give UBound 499 and a 500-byte write.
                Santa_O = UBound(ImgPict)

                PathStr = BCCAS.SpecialDirectory.CreateTempFile(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString)

                ' An empty temp path skips writing, and both path fields stay
                ' empty.
                If PathStr.Length <> 0 Then
                    Dim FS As New IO.FileStream(PathStr, IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
                    Try
                        FS.Write(ImgPict, 0, CInt(Santa_O) + 1)
                    Catch ioEx As IO.IOException
                        MsgError("Ошибка при записи файла на диск. " & Chr(13) & Chr(10) & _
                            ioEx.Message & Chr(13) & Chr(10) & _
                            ioEx.Source.ToString, "Сообщение об ошибке")
                        ' On a write error both path fields stay empty, because they are only
                        ' assigned after a successful write.
                        Exit Sub
                    Finally
                        FS.Close()
                    End Try
                    strFULLNAME_FILE_FROM_DB_TEMP = PathStr
                    strFULLNAME_FILE_FOR_DB = PathStr
                End If
            End If
        Else
            ClearFieldsCurFile()
        End If

    End Sub
    ''' <summary>
    ''' Setting LblImageInDB to empty also fires LblImageInDB_TextChanged, which disables the show
    ''' and delete buttons for the stored reply.
    ''' </summary>
    Private Sub ClearFieldsCurFile()
        tbPRIM.Text = ""
        cmbPR_KVITOK.SelectedIndex = -1
        tbDATE_O.Text = ""
        tbD_REPLY.Text = ""
        tbReplyFile.Text = ""
        LblImageInDB.Text = ""
    End Sub


    ''' <summary>
    ''' After the modal dialog closes, the grid is refilled on the current file's FILE_ID. When the
    ''' grid is empty there is no row to read, so no refill happens.
    ''' </summary>
    Private Sub btnKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKVITOK.Click
        Dim FrmKVIT As New Frm4512U_ECKR_KVIT
        FrmKVIT.ShowDialog()
        If GridDocCount > 0 Then
            FillGrid(CInt(GridDoc.Item(GridDoc.CurrentRowIndex, _
               GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))), False)
        End If
    End Sub

    ''' <summary>
    ''' A header click sorts the grid and moves the selection. The first paint after it relocates
    ''' the remembered file and the clicked column, then clears the flag so this happens only once
    ''' per click.
    ''' </summary>
    Private Sub GridDoc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridDoc.Paint
        If FlagForPaint Then
            If CurrentFILE_ID > 0 Then
                PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "FILE_ID", CurrentFILE_ID)
            End If
            GridDoc.CurrentCell = New DataGridCell(GridDoc.CurrentRowIndex, CurrentColumn)
            FlagForPaint = False
        End If
    End Sub
    ''' <summary>
    ''' The counter and edit fields follow every current-cell change, including those caused by
    ''' PositionInGrid during a refill.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & _
                " / " & GridDocCount.ToString
        FillFieldsCurFile()
    End Sub
    ''' <summary>
    ''' Enter on the status filter moves to the STATUS_MINUS_CHECK box when it is enabled and skips
    ''' to the STATUS_NULL box otherwise.
    ''' </summary>
    Private Sub cmbReply_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPR_KVITOK_USL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If chkSTATUS_MINUS_CHECK.Enabled = True Then
                chkSTATUS_MINUS_CHECK.Focus()
            Else
                chkSTATUS_NULL.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter acts like Tab here. Setting Handled stops the key's default processing.
    ''' </summary>
    Private Sub txtD_DOC_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtD_DOC_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtD_PRED_BANK_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtD_PRED_BANK_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub ChkSTATUS_MINUS_CHECK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSTATUS_MINUS_CHECK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Every date box pairs FiltrInputDate on each text change with FormatInputDate when focus
    ''' leaves.
    ''' </summary>
    Private Sub tbDATE_F_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_BEG.LostFocus
        FormatInputDate(Me.tbDATE_F_BEG, True)
    End Sub

    Private Sub tbDATE_F_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_BEG.TextChanged
        FiltrInputDate(Me.tbDATE_F_BEG)
    End Sub

    Private Sub tbDATE_F_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_END.LostFocus
        FormatInputDate(Me.tbDATE_F_END, True)
    End Sub

    Private Sub tbDATE_F_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_END.TextChanged
        FiltrInputDate(Me.tbDATE_F_END)
    End Sub

    ''' <summary>
    ''' Number bounds are filtered on each change through FiltrInputNumber before CheckUslOtbora
    ''' converts them with CInt.
    ''' </summary>
    Private Sub tbNUM_F_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNUM_F_BEG.TextChanged
        FiltrInputNumber(Me.tbNUM_F_BEG)
    End Sub

    Private Sub tbNUM_F_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNUM_F_END.TextChanged
        FiltrInputNumber(Me.tbNUM_F_END)
    End Sub

    Private Sub tbDATE_O_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_O.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_O_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.TextChanged
        FiltrInputDate(Me.tbDATE_O)
    End Sub

    Private Sub tbDATE_O_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.LostFocus
        FormatInputDate(Me.tbDATE_O, True)
    End Sub

    ''' <summary>
    ''' Enter on the last filter control sends focus back to the first number box.
    ''' </summary>
    Private Sub chkSTATUS_NULL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSTATUS_NULL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbNUM_F_BEG.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The month picker starts from the box's current text. An empty sDate on return keeps the text
    ''' already typed.
    ''' </summary>
    Private Sub btnMonth_DATE_F_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_F_BEG.Click
        Dim FrmM As FrmMonth
        FrmM = New FrmMonth(Me.tbDATE_F_BEG.Text.Trim, False)
        FrmM.ShowDialog()
        Me.tbDATE_F_BEG.Text = IIf(FrmM.sDate.Trim.Length > 0, FrmM.sDate.Trim, Me.tbDATE_F_BEG.Text)
    End Sub

    Private Sub btnMonth_DATE_F_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_F_END.Click
        Dim FrmM As FrmMonth
        FrmM = New FrmMonth(Me.tbDATE_F_END.Text.Trim, False)
        FrmM.ShowDialog()
        Me.tbDATE_F_END.Text = IIf(FrmM.sDate.Trim.Length > 0, FrmM.sDate.Trim, Me.tbDATE_F_END.Text)
    End Sub

    Private Sub btnMonth_DATE_O_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_O.Click
        Dim FrmM As FrmMonth
        FrmM = New FrmMonth(Me.tbDATE_O.Text.Trim, False)
        FrmM.ShowDialog()
        Me.tbDATE_O.Text = IIf(FrmM.sDate.Trim.Length > 0, FrmM.sDate.Trim, Me.tbDATE_O.Text)
    End Sub

    ''' <summary>
    ''' Only a click on a column header arms the repositioning done in GridDoc_Paint; clicks on
    ''' cells do not.
    ''' </summary>
    Private Sub GridDoc_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridDoc.MouseUp
        Dim pointXY As System.Windows.Forms.DataGrid.HitTestInfo = GridDoc.HitTest(e.X, e.Y)
        If pointXY.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnHeader Then
            FlagForPaint = True
            CurrentColumn = pointXY.Column
        End If
    End Sub

    Private Sub MnuKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuKVITOK.Click
        btnKVITOK.PerformClick()
    End Sub

    ''' <summary>
    ''' Builds a file filter from the selected archive's name: for "F01.ARJ" it matches UVF01.TXT,
    ''' UVF01.RTF and UVF01.XML. ARJFILENAME must contain a dot, or Substring gets a length of -1
    ''' and throws. With no current row, a generic filter is used.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim FilterStr As String = ""
        Dim NameUV As String = ""
        Dim NameARJ As String = ""

        If GridDoc.CurrentRowIndex >= 0 Then
            NameARJ = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "ARJFILENAME")).ToString
            NameUV = "UV" & NameARJ.Substring(0, NameARJ.IndexOf("."))
            FilterStr = "Text Format (" & NameUV & ".TXT;" & NameUV & ".RTF;" & NameUV & ".XML;)|" & NameUV & ".TXT;" & NameUV & ".RTF;" & NameUV & ".XML|All files (*.*)|*.*"
        Else
            FilterStr = "Text Format (*.TXT;*.RTF;*.XML)|*.TXT;*.RTF;*.XML|All files (*.*)|*.*"
        End If
        OpenFileDialog1.Title = "Выбор файла с уведомлением о принятии/непринятии "
        OpenFileDialog1.Filter = FilterStr
        ' The configured folder is used as the starting folder only when it is set and the folder
        ' exists.
        If gPathToECK4512U_UVED.ToString.Trim.Length > 0 Then
            If System.IO.Directory.Exists(gPathToECK4512U_UVED.ToString) Then
                OpenFileDialog1.InitialDirectory = gPathToECK4512U_UVED.ToString()
            End If
        End If

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If OpenFileDialog1.FileName.Trim.Length > 0 Then
                tbReplyFile.Text = OpenFileDialog1.FileName.Trim
                ' The chosen file is parsed as XML to prefill the status and reply date, whatever
                ' its extension.
                AutoFillStatusEM(tbReplyFile.Text)
            End If
        End If
        OpenFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Reads the status and date tags from the reply file. Each tag triggers a separate
    ''' GetValueFromXML call, which reloads the file and may show its own error message.
    ''' </summary>
    Private Sub AutoFillStatusEM(ByVal FullPathToUved As String)
        Dim StrValue As String = ""

        ' Читаем статус архивного файла
        StrValue = GetValueFromXML(FullPathToUved, "REZ_ARH")
        If StrValue.Trim.Length >= 0 Then
            ' "не принят" is tested first because it contains "принят". With the order reversed, a
            ' text such as "не принят" would match the second test and select index 1.
            If StrValue.Trim.IndexOf("не принят") >= 0 Then
                cmbPR_KVITOK.SelectedIndex = 2
            ElseIf StrValue.Trim.IndexOf("принят") >= 0 Then
                cmbPR_KVITOK.SelectedIndex = 1
            End If
        End If

        ' Читаем Дата принятия/непринятия уведомления 
        StrValue = GetValueFromXML(FullPathToUved, "DATE_UV")
        If StrValue.Trim.Length > 0 Then
            ' The date is only copied when CheckDatDDMMYYYY accepts it, so an invalid date leaves
            ' tbD_REPLY unchanged.
            If CheckDatDDMMYYYY(StrValue) Then
                tbD_REPLY.Text = SetDotForDate(StrValue)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Returns the trimmed text of the UV/&lt;Tag&gt; element, or an empty string after showing a
    ''' message on any failure. Loading the file into a DataSet serves as a parse check; the value
    ''' itself comes from an XmlDocument.
    ''' </summary>
    Private Function GetValueFromXML(ByVal XmlFile As String, ByVal Tag As String) As String
        Dim XMLD_Table As DataSet = New DataSet()
        Dim xml As System.Xml.XmlDocument = New System.Xml.XmlDocument
        Dim xmlTmp As System.Xml.XmlNode
        Dim ValueStr As String = ""
        Dim XmlSettings As New System.Xml.XmlReaderSettings

        ' DTDs are ignored and no XmlResolver is set on either the reader settings or the
        ' document, so external resources referenced by the file are not resolved.
        XmlSettings.DtdProcessing = System.Xml.DtdProcessing.Ignore
        XmlSettings.XmlResolver = Nothing
        xml.XmlResolver = Nothing

        Try
            ' A reader is forward-only and is used up by ReadXmlSchema, so a second reader is
            ' created for ReadXml.
            Using XmlRd As System.Xml.XmlReader = System.Xml.XmlReader.Create(XmlFile, XmlSettings)
                XMLD_Table.ReadXmlSchema(XmlRd)
            End Using
            Using XmlRd As System.Xml.XmlReader = System.Xml.XmlReader.Create(XmlFile, XmlSettings)
                XMLD_Table.ReadXml(XmlRd)
            End Using
            xml.Load(XmlFile)
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать XML-файл " & XmlFile & Chr(13) & Chr(10) & ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            XMLD_Table.Clear()
            Return ValueStr
        End Try
        Try
            ' The path is relative to the document node, so the root element must be UV and the
            ' tag must be its direct child.
            xmlTmp = xml.SelectSingleNode("UV/" & Tag)
            If xmlTmp Is Nothing Then
                MsgBox("Ошибка! Не найден тэг <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Else
                Select Case Tag
                    Case "REZ_ARH"
                        If xmlTmp.InnerText.Trim.Length > 0 Then
                            ValueStr = xmlTmp.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    ' The date text is handed to ChangeSepDateToDot before being returned, and
                    ' AutoFillStatusEM checks the result with CheckDatDDMMYYYY.
                    Case "DATE_UV"
                        If xmlTmp.InnerText.Trim.Length > 0 Then
                            Dim StrDate As String = xmlTmp.InnerText.Trim
                            ValueStr = ChangeSepDateToDot(StrDate)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    ' Tags other than the two required ones may be empty and return an empty
                    ' string without a message.
                    Case Else
                        ValueStr = xmlTmp.InnerText.Trim
                End Select
            End If
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать выбранный XML-файл." & Chr(13) & Chr(10) & ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        End Try

        Return ValueStr
    End Function

    ''' <summary>
    ''' Linear search of DS for the row with this FILE_ID. When no row matches, the loop ends and
    ''' the function returns 0, the default Integer value, which is the first row.
    ''' </summary>
    Private Function CurRowInDS(ByVal FILE_ID As Integer) As Integer
        Dim I As Integer

        For I = 0 To DS.Tables(0).Rows.Count - 1
            ' The comparison is late-bound on the Object cell value against the Integer argument.
            If DS.Tables(0).Rows(I)("FILE_ID") = FILE_ID Then
                Return I
            End If
        Next
    End Function

    ''' <summary>
    ''' The button is enabled only while tbReplyFile holds the path of an existing file; see
    ''' tbReplyFile_TextChanged.
    ''' </summary>
    Private Sub btnShowReply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReply.Click
        ' Показ файла с уведомлением для проверки 
        VK.ShowByViewerFromReestr(tbReplyFile.Text.Trim, Me.Handle, False)
    End Sub

    ''' <summary>
    ''' Opens the temporary copy written by FillFieldsCurFile, and only when one was written.
    ''' </summary>
    Private Sub btnShowReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReplyInDB.Click
        ' Показ файла с уведомлением из БД 
        If strFULLNAME_FILE_FROM_DB_TEMP.Trim.Length > 0 Then
            VK.ShowByViewerFromReestr(strFULLNAME_FILE_FROM_DB_TEMP.Trim, Me.Handle, False)
        End If
    End Sub

    Private Sub btnDelReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelReplyInDB.Click
        'Удаление из БД файла Уведомления о принятии/непринятии архивного файла
        If BCCAS.Message.Question("Вы действительно хотите удалить из базы данных файл с уведомлением о принятии/непринятии архивного файла ?", _
            Text, True) = Windows.Forms.DialogResult.Yes Then
            DeleteReplyFromDB()
        End If
    End Sub
    ''' <summary>
    ''' The procedure is run through a data adapter because it returns its result code as a result
    ''' set. The first row's RC column decides the outcome: 0 refills and confirms, 10 and 15 show
    ''' an error.
    ''' </summary>
    Private Sub DeleteReplyFromDB()
        Dim DS As New DataSet
        Dim RES As Integer

        Try
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE U4512_ECKR_DELETE_REPLY " & _
                                                   "@BANK_ID          = @BANK_ID" & _
                                                   ", @FILE_ID        = @FILE_ID" & _
                                                   ", @UID            = @UID" & _
                                                   ", @RC             = 0", gConString)
            da.SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
            ' The FILE_ID comes from the current grid row, read before FillGrid replaces the data.
            da.SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@FILE_ID", GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))))
            da.SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@UID", BCCAS.Current.User.UID))
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS)
            ' A missing result row or RC column throws and is reported by the Catch block.
            RES = CInt(DS.Tables(0).Rows(0)("RC"))
            Select Case RES
                Case 0
                    FillGrid(CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))), False)
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                    ' Cleared after the refill, so a later save does not upload a path left from
                    ' before the deletion.
                    strFULLNAME_FILE_FOR_DB = ""
                Case 10
                    MsgError("Ошибка при удалении из базы данных файла c уведомлением о принятии/непринятии архивного файла.", _
                    "Удаление из базы данных файла с уведомлением о принятии/непринятии архивного файла")
                    Exit Sub
                Case 15
                    MsgError("Архивный файл не найден. Обновите список архивных файлов.", _
                        "Удаление из базы данных файла с уведомлением о принятии/непринятии архивного файла")
                    Exit Sub
            End Select
        Catch ex As Exception
            MsgError("Ошибка при удалении из базы данных файла с уведомлением о принятии/непринятии архивного файла." & Chr(13) & Chr(10) & _
                        ex.Message.ToString, "Сообщение об ошибке")
            Exit Sub
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A reply file typed or picked in tbReplyFile must exist, or the save is stopped and focus
    ''' moves to the browse button. An empty box passes and leaves strFULLNAME_FILE_FOR_DB as
    ''' FillFieldsCurFile set it.
    ''' </summary>
    Private Function Check_UVED() As Boolean
        Dim Ok As Boolean
        If Me.tbReplyFile.Text.Trim.Length > 0 Then
            If System.IO.File.Exists(Me.tbReplyFile.Text.Trim) = False Then
                Beep()
                MsgBox("Указанный файл с уведомлением о принятии/непринятии архивного файла не найден.", MsgBoxStyle.Exclamation, Me.Text)
                BtnFolderBrowser.Focus()
                Return False
            End If
            strFULLNAME_FILE_FOR_DB = Me.tbReplyFile.Text.Trim
        End If

        Ok = True
        Return Ok
    End Function

    ''' <summary>
    ''' The viewer button follows the text: it is enabled only when the box names an existing file.
    ''' </summary>
    Private Sub tbReplyFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbReplyFile.TextChanged
        btnShowReply.Enabled = False
        If tbReplyFile.Text.Trim.Length > 0 Then
            If System.IO.File.Exists(tbReplyFile.Text.Trim) = True Then
                btnShowReply.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The stored-reply buttons follow the label text: non-empty means a reply is stored. Delete is
    ''' never enabled for audit users.
    ''' </summary>
    Private Sub LblImageInDB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblImageInDB.TextChanged
        If LblImageInDB.Text.Trim.Length > 0 Then
            btnShowReplyInDB.Enabled = True
            btnDelReplyInDB.Enabled = Not BCCAS.Current.User.IsAUDIT
        Else
            btnShowReplyInDB.Enabled = False
            btnDelReplyInDB.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter on the reply date jumps straight to the status combo.
    ''' </summary>
    Private Sub tbD_REPLY_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbPR_KVITOK.Focus()
        End If
    End Sub

    Private Sub tbD_REPLY_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY.LostFocus
        FormatInputDate(Me.tbD_REPLY, True)
    End Sub

    Private Sub tbD_REPLY_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY.TextChanged
        FiltrInputDate(Me.tbD_REPLY)
    End Sub

    ''' <summary>
    ''' Opens the receipts form modally, then refills on the current file's FILE_ID when the grid
    ''' has rows, so the selected file stays selected.
    ''' </summary>
    Private Sub btnUV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUV.Click
        Dim FrmUV As New Frm4512U_ECKR_ARJ_KVIT
        FrmUV.ShowDialog()
        If GridDocCount > 0 Then
            FillGrid(CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))), False)
        End If
    End Sub
End Class

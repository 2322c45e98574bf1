' Keeps a journal of archive files. The rows come from the U4512_ESKR_SELECT procedure and go into
' one shared DataSet, which a DataGrid shows through a table style rebuilt on every load. The user
' edits the send date, status, note and attached notice file of the current row. FillGrid is the
' hub: searches, saves, notice removals and the child dialogs end by calling it with a FILE_ID to
' return to. Each change of the current cell runs FillFieldsCurFile, which copies the row into the
' edit controls and writes any stored notice to a temp file. The path fields set there and in
' Check_UVED decide which bytes Save4512U uploads through U4512_ESKR_UPDATE.
Imports System.Data.SqlClient
Imports System.Xml

Public Class Frm4512U_ESKR_JOURNAL

    ''' <summary>
    ''' One table style object serves every load. FillGrid clears its column styles and refills them
    ''' each time, so cell lookups through GetColNumberByName see only the columns of the latest
    ''' result.
    ''' </summary>
    Dim ts As New DataGridTableStyle
    ''' <summary>
    ''' Number of column styles added to ts in the last FillGrid. It is passed with ts to
    ''' GetColNumberByName and Common.PositionInGrid, so it must be reset together with
    ''' ts.GridColumnStyles.
    ''' </summary>
    Dim tsColumnsCount As Integer = 0

    ''' <summary>
    ''' Row count of the last fill, or 0 while the grid is cleared. Several handlers test it before
    ''' reading GridDoc.CurrentRowIndex, so an empty grid never gets a cell read.
    ''' </summary>
    Dim GridDocCount As Integer = 0
    ''' <summary>
    ''' Colouring switch passed to every column style when FillGrid builds it. MnuColorOff flips it
    ''' and rebuilds the grid.
    ''' </summary>
    Dim Priz_Color As Boolean = True
    ''' <summary>
    ''' Set by a mouse-up on a column header and consumed by the next Paint. Together with
    ''' CurrentColumn it restores the current row and column after the grid re-sorts.
    ''' </summary>
    Dim FlagForPaint As Boolean = False
    Dim CurrentColumn As Integer
    ''' <summary>
    ''' FILE_ID of the row last loaded by FillFieldsCurFile, or 0 when no row is current. Paint and
    ''' the colour toggle use it to find the same archive file again after the row order changes.
    ''' </summary>
    Dim CurrentFILE_ID As Integer
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Shared result set of U4512_ESKR_SELECT, bound to the grid under the table name "4512U".
    ''' CurRowInDS and FillFieldsCurFile read from it directly the REPLY column, which has no column
    ''' style.
    ''' </summary>
    Dim DS As New DataSet
    ''' <summary>
    ''' Temp copy of the notice stored for the current row, written by FillFieldsCurFile.
    ''' btnShowReplyInDB opens this copy.
    ''' </summary>
    Dim strFULLNAME_FILE_FROM_DB_TEMP As String = ""
    Dim strFULLNAME_FILE_FOR_DB As String = ""

    ''' <summary>
    ''' The filter combo gets a blank first entry that means no status filter, while the edit combo
    ''' has only the three statuses. The grid loads with all filters empty, so every row for the
    ''' bank is shown and no "nothing found" message appears.
    ''' </summary>
    Private Sub Frm4512_JOURNAL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbPR_KVITOK_USL.Items.Clear()
        cmbPR_KVITOK_USL.Items.Add("")
        cmbPR_KVITOK_USL.Items.Add("Отправлен")
        cmbPR_KVITOK_USL.Items.Add("Принят")
        cmbPR_KVITOK_USL.Items.Add("Не принят")
        cmbPR_KVITOK_USL.SelectedIndex = 0

        cmbPR_KVITOK.Items.Clear()
        cmbPR_KVITOK.Items.Add("Отправлен")
        cmbPR_KVITOK.Items.Add("Принят")
        cmbPR_KVITOK.Items.Add("Не принят")

        btnShowReply.Enabled = False
        btnDelReplyInDB.Enabled = False
        btnShowReplyInDB.Enabled = False

        btnEdit.Enabled = False
        btnDel.Enabled = False
        btnSave.Enabled = False


        Call FillGrid(0, False)
        ' Buttons are disabled again for audit users after FillGrid has enabled them for a
        ' non-empty result.
        If BCCAS.Current.User.IsAUDIT Then
            btnDelReplyInDB.Enabled = False
            btnSave.Enabled = False
        End If
        tbNUM_F_BEG.Focus()

        Common.SetLabelsBold(Me)

    End Sub

    ''' <summary>
    ''' Validates the filter ranges before a search and returns False after a message and refocus. A
    ''' range is checked only when both of its ends are filled. For example, a start number of 5 and
    ''' an end number of 3 fail, while equal ends pass because the test is strictly greater.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean
        CheckUslOtbora = False
        If tbNUM_F_BEG.Text.Trim.Length <> 0 And tbNUM_F_END.Text.Trim.Length <> 0 Then
            ' Both ends are converted to Integer here, so the test compares numbers: "10" is
            ' greater than "9".
            If CType(tbNUM_F_BEG.Text.Trim, Integer) > CType(tbNUM_F_END.Text.Trim, Integer) Then
                Beep()
                MsgBox("Неверный диапазон Порядкового номера архивного файла за день.", MsgBoxStyle.Exclamation, Me.Text)
                tbNUM_F_BEG.Focus()
                Exit Function
            End If
        End If
        If tbDATE_F_BEG.Text.Trim.Length <> 0 And tbDATE_F_END.Text.Trim.Length <> 0 Then
            ' Both dates go through Common.FormatDateForEqual before the comparison, so the
            ' comparison works on those converted values rather than on the raw dd.MM.yyyy text.
            If Common.FormatDateForEqual(tbDATE_F_BEG.Text) > Common.FormatDateForEqual(tbDATE_F_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_F_BEG.Focus()
                Exit Function
            End If
        End If
        CheckUslOtbora = True
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads the journal from the filter controls and then makes the row with FILE_ID pID
    ''' current. pFlagShowMsg decides whether an empty result is reported to the user. The grid is
    ''' unbound and emptied first, so if the query throws, the user sees an empty grid and an error
    ''' message, and no stale rows remain.
    ''' </summary>
    Private Sub FillGrid(ByVal pID As Integer, ByVal pFlagShowMsg As Boolean)
        Try
            ' The edit fields are cleared up front. A reload that ends with no rows therefore
            ' leaves nothing from the previous current row in them.
            Call ClearFieldsCurFile()
            GridDoc.CaptionVisible = False
            GridDoc.CaptionText = ""
            LbCount.Text = ""
            GridDocCount = 0
            GridDoc.DataSource = Nothing
            GridDoc.TableStyles.Clear()

            Dim DA As SqlDataAdapter
            Dim J As Integer
            ' Each filter starts as DBNull and gets a value only when its control is filled. An
            ' empty control is therefore sent as NULL, and the procedure receives that filter with
            ' no value.
            Dim STR_NUM_F_BEG As Object = DBNull.Value
            Dim STR_NUM_F_END As Object = DBNull.Value
            Dim STR_DATE_F_BEG As Object = DBNull.Value
            Dim STR_DATE_F_END As Object = DBNull.Value
            Dim STR_PR_KVITOK As Object = DBNull.Value
            Dim STR_STATUS_MINUS_CHECK As Object = DBNull.Value
            Dim STR_STATUS_NULL As Object = DBNull.Value

            If tbNUM_F_BEG.Text.Trim.Length > 0 Then
                STR_NUM_F_BEG = CInt(tbNUM_F_BEG.Text.Trim)
            End If
            If tbNUM_F_END.Text.Trim.Length > 0 Then
                STR_NUM_F_END = CInt(tbNUM_F_END.Text.Trim)
            End If
            If tbDATE_F_BEG.Text.Trim.Length > 0 Then
                STR_DATE_F_BEG = Common.Convert_DDdotMMdotYYYY_To_Date(tbDATE_F_BEG.Text.Trim)
            End If
            If tbDATE_F_END.Text.Trim.Length > 0 Then
                STR_DATE_F_END = Common.Convert_DDdotMMdotYYYY_To_Date(tbDATE_F_END.Text.Trim)
            End If
            ' The filter combo's index is shifted down by one into the stored status code. Index 1
            ' sends "0", 2 sends "1", 3 sends "2", and the blank index 0 keeps DBNull.
            If cmbPR_KVITOK_USL.SelectedIndex = 1 Then
                STR_PR_KVITOK = "0"
            End If
            If cmbPR_KVITOK_USL.SelectedIndex = 2 Then
                STR_PR_KVITOK = "1"
            End If
            If cmbPR_KVITOK_USL.SelectedIndex = 3 Then
                STR_PR_KVITOK = "2"
            End If
            ' Each checkbox adds its flag as 1 only when checked. chkSTATUS_MINUS_CHECK can only
            ' be checked while the status filter is on index 2, so that flag is sent only together
            ' with @PR_KVITOK "1".
            If chkSTATUS_MINUS_CHECK.Checked Then
                STR_STATUS_MINUS_CHECK = 1
            End If
            If chkSTATUS_NULL.Checked Then
                STR_STATUS_NULL = 1
            End If
            DA = New SqlDataAdapter("U4512_ESKR_SELECT", Common.gConString)
            DA.SelectCommand.CommandType = CommandType.StoredProcedure
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", Common.gBANK_ID)
            DA.SelectCommand.Parameters.AddWithValue("@NUM_F_BEG", STR_NUM_F_BEG)
            DA.SelectCommand.Parameters.AddWithValue("@NUM_F_END", STR_NUM_F_END)
            DA.SelectCommand.Parameters.AddWithValue("@DATE_F_BEG", STR_DATE_F_BEG)
            DA.SelectCommand.Parameters.AddWithValue("@DATE_F_END", STR_DATE_F_END)
            DA.SelectCommand.Parameters.AddWithValue("@PR_KVITOK", STR_PR_KVITOK)
            DA.SelectCommand.Parameters.AddWithValue("@STATUS_MINUS_CHECK", STR_STATUS_MINUS_CHECK)
            DA.SelectCommand.Parameters.AddWithValue("@STATUS_NULL", STR_STATUS_NULL)

            ' DS is a field reused across loads, so it is cleared before Fill; otherwise the new
            ' rows would be added to the old ones.
            DS.Clear()
            DA.SelectCommand.CommandTimeout = Common.gCommandTimeout
            ' SqlDataAdapter.Fill opens the connection if it is closed and closes it again
            ' afterwards. The Finally block below closes it once more when Fill throws.
            DA.Fill(DS, "4512U")
            GridDoc.Enabled = True
            GridDoc.DataSource = DS
            GridDoc.DataMember = "4512U"

            ' The style's MappingName must match the DataMember "4512U", or the grid ignores the
            ' style and shows default columns.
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

            GridDocCount = DS.Tables(0).Rows.Count
            ' The counter reads "current / total" with a 1-based current row. Row index 2 of 10
            ' rows shows "3 / 10", and an empty result shows "0 / 0".
            LbCount.Text = IIf(GridDocCount = 0, "0", CType(GridDoc.CurrentRowIndex + 1, String).ToString) & " / " & GridDocCount.ToString

            ' A style is added only for the column names listed below. Any other column the
            ' procedure returns, such as REPLY, gets no grid column and can only be read from DS.
            For J = 0 To DS.Tables(0).Columns.Count - 1
                Dim CS As New ClsStyle4512U_JOURNAL
                ' Each style is created with the PR_KVITOK column name, the grid and the current
                ' colour switch. A change to Priz_Color therefore takes effect only when the grid
                ' is rebuilt.
                CS.Style4512U_JOURNAL("PR_KVITOK", GridDoc, Priz_Color)
                CS.ReadOnly = True
                CS.NullText = ""
                CS.Alignment = HorizontalAlignment.Left
                Select Case DS.Tables(0).Columns(J).ColumnName.Trim
                    ' BANK_ID, FILE_ID, ARJFILEPATH and PR_KVITOK get width 0 instead of being
                    ' left out. This keeps them as grid columns, so GetColNumberByName can find
                    ' them and the code can read their cells from GridDoc.
                    Case "BANK_ID"
                        CS.HeaderText = ""
                        CS.MappingName = "BANK_ID"
                        CS.Width = 0
                        ts.GridColumnStyles.Add(CS)
                        tsColumnsCount += 1
                    Case "FILE_ID"
                        CS.HeaderText = ""
                        CS.MappingName = "FILE_ID"
                        CS.Width = 0
                        ts.GridColumnStyles.Add(CS)
                        tsColumnsCount += 1
                    Case "NUM_F"
                        CS.HeaderText = "Номер" & vbCrLf & "файла" & vbCrLf & "за день"
                        CS.MappingName = "NUM_F"
                        CS.Width = 80
                        CS.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(CS)
                        tsColumnsCount += 1
                    Case "DATE_F"
                        CS.HeaderText = "Дата" & vbCrLf & "формирования" & vbCrLf & "файла"
                        CS.MappingName = "DATE_F"
                        CS.Width = 110
                        CS.Alignment = HorizontalAlignment.Center
                        CS.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(CS)
                        tsColumnsCount += 1
                    Case "DATE_O"
                        CS.HeaderText = "Дата" & vbCrLf & "отправки" & vbCrLf & "файла в ФТС"
                        CS.MappingName = "DATE_O"
                        CS.Width = 110
                        CS.Alignment = HorizontalAlignment.Center
                        CS.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(CS)
                        tsColumnsCount += 1
                    Case "ARJFILENAME"
                        CS.HeaderText = "Имя" & vbCrLf & "архивного" & vbCrLf & "файла"
                        CS.MappingName = "ARJFILENAME"
                        CS.Width = 200
                        ts.GridColumnStyles.Add(CS)
                        tsColumnsCount += 1
                    Case "COUNT_PS"
                        CS.HeaderText = "Всего ЭСКР" & vbCrLf & "в" & vbCrLf & "файле"
                        CS.MappingName = "COUNT_PS"
                        CS.Width = 80
                        CS.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(CS)
                        tsColumnsCount += 1
                    Case "COUNT_ES_SEND"
                        CS.HeaderText = "Всего ЭСКР в файле" & vbCrLf & "со статусом" & vbCrLf & "Отправлено"
                        CS.MappingName = "COUNT_ES_SEND"
                        CS.Width = 130
                        CS.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(CS)
                        tsColumnsCount += 1
                    Case "COUNT_ES_ACSEPT"
                        CS.HeaderText = "Всего ЭСКР в файле" & vbCrLf & "со статусом" & vbCrLf & "Получена квитанция" & vbCrLf & "о принятии"
                        CS.MappingName = "COUNT_ES_ACSEPT"
                        CS.Width = 130
                        CS.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(CS)
                        tsColumnsCount += 1
                    Case "COUNT_ES_ERROR"
                        CS.HeaderText = "Всего ЭСКР в файле" & vbCrLf & "со статусом" & vbCrLf & "Получена квитанция" & vbCrLf & "о непринятии"
                        CS.MappingName = "COUNT_ES_ERROR"
                        CS.Width = 130
                        CS.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(CS)
                        tsColumnsCount += 1
                    Case "PR_KVITOK_NAME"
                        CS.HeaderText = "Статус" & vbCrLf & "архивного" & vbCrLf & "файла"
                        CS.MappingName = "PR_KVITOK_NAME"
                        CS.Width = 80
                        CS.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(CS)
                        tsColumnsCount += 1

                    Case "ARJFILEPATH"
                        CS.HeaderText = "Путь к" & vbCrLf & "архивному" & vbCrLf & "файлу"
                        CS.MappingName = "ARJFILEPATH"
                        CS.Width = 0
                        ts.GridColumnStyles.Add(CS)
                        tsColumnsCount += 1

                    Case "FIO"
                        CS.HeaderText = "ФИО" & vbCrLf & "ответственного" & vbCrLf & "лица"
                        CS.MappingName = "FIO"
                        CS.Width = 110
                        ts.GridColumnStyles.Add(CS)
                        tsColumnsCount += 1
                    Case "DOLGNOST"
                        CS.HeaderText = "Должность" & vbCrLf & "ответственного" & vbCrLf & "лица"
                        CS.MappingName = "DOLGNOST"
                        CS.Width = 110
                        ts.GridColumnStyles.Add(CS)
                        tsColumnsCount += 1
                    Case "STATUS_CHECK_DESCR"
                        CS.HeaderText = "Наличие" & vbCrLf & "квитанции(й)" & vbCrLf & "о непринятии ЭСКР"
                        CS.MappingName = "STATUS_CHECK_DESCR"
                        CS.Width = 180
                        ts.GridColumnStyles.Add(CS)
                        tsColumnsCount += 1

                    ' PR_KVITOK must stay a grid column: FillFieldsCurFile reads it to set the
                    ' status combo, and it is the column name given to every style.
                    Case "PR_KVITOK"
                        CS.HeaderText = ""
                        CS.MappingName = "PR_KVITOK"
                        CS.Width = 0
                        CS.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(CS)
                        tsColumnsCount += 1

                    Case "PRIM"
                        CS.HeaderText = "Примечание"
                        CS.MappingName = "PRIM"
                        CS.Width = 100
                        ts.GridColumnStyles.Add(CS)
                        tsColumnsCount += 1

                    Case "DKOR"
                        CS.HeaderText = "Дата" & vbCrLf & "корректировки"
                        CS.MappingName = "DKOR"
                        CS.Width = 110
                        CS.Alignment = HorizontalAlignment.Center
                        CS.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(CS)
                        tsColumnsCount += 1
                    Case "UID_NAME"
                        CS.HeaderText = "Пользователь," & vbCrLf & "выполнявший" & vbCrLf & "корректировку"
                        CS.MappingName = "UID_NAME"
                        CS.Width = 110
                        CS.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(CS)
                        tsColumnsCount += 1

                    Case "REPLY_FILENAME"
                        CS.HeaderText = "Имя" & vbCrLf & "файла" & vbCrLf & "уведомления"
                        CS.MappingName = "REPLY_FILENAME"
                        CS.Width = 220
                        CS.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(CS)
                        tsColumnsCount += 1

                    Case "D_REPLY"
                        CS.HeaderText = "Дата" & vbCrLf & "формирования" & vbCrLf & "уведомления"
                        CS.MappingName = "D_REPLY"
                        CS.Width = 110
                        CS.Alignment = HorizontalAlignment.Center
                        CS.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(CS)
                        tsColumnsCount += 1
                End Select
            Next
            ' The styles are cleared again before ts is added. ts is the same object on every
            ' load, and adding it while a copy is still registered would fail.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()

            ' Moves the current row to the one whose FILE_ID equals pID. FillFieldsCurFile runs
            ' afterwards so the edit fields match the row that is finally current.
            Common.PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "FILE_ID", pID)
            FillFieldsCurFile()

            ' Edit, delete and save are offered only when the result has rows; these actions read
            ' the current row's FILE_ID.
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
            If BCCAS.Current.User.IsAUDIT Then
                btnDelReplyInDB.Enabled = False
                btnDel.Enabled = False
                btnSave.Enabled = False
            End If

        Catch ex As Exception
            MsgError("Ошибка при отборе архивных файлов." & vbCrLf & ex.ToString, Me.Text)
        Finally
            ' The connection is closed even after an error.
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The "without check" option applies only to status filter index 2. Leaving that index also
    ''' unchecks it, so a hidden flag is never sent with another status.
    ''' </summary>
    Private Sub cmbPR_KVITOK_USL_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPR_KVITOK_USL.SelectedIndexChanged
        If cmbPR_KVITOK_USL.SelectedIndex = 2 Then
            chkSTATUS_MINUS_CHECK.Enabled = True
        Else
            chkSTATUS_MINUS_CHECK.Checked = False
            chkSTATUS_MINUS_CHECK.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The grid is emptied before validation. An invalid range therefore leaves a blank grid
    ''' instead of rows that do not match the current filters.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        btnEdit.Enabled = False
        btnDel.Enabled = False
        GridDoc.DataSource = Nothing
        GridDoc.TableStyles.Clear()
        GridDocCount = 0
        LbCount.Text = ""
        If Not CheckUslOtbora() Then Exit Sub
        Call FillGrid(0, True)
    End Sub

    ''' <summary>
    ''' All filters are reset and the select path is reused, so the result is the full list, with
    ''' the "nothing found" message when it is empty.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbNUM_F_BEG.Text = ""
        tbNUM_F_END.Text = ""
        tbDATE_F_BEG.Text = ""
        tbDATE_F_END.Text = ""
        cmbPR_KVITOK_USL.SelectedIndex = 0
        chkSTATUS_MINUS_CHECK.Checked = False
        chkSTATUS_NULL.Checked = False
        Call btnSelect_Click(sender, e)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Call EditZAPROS()
    End Sub

    ''' <summary>
    ''' Deletes the current archive file from the journal after a Yes answer. The FILE_ID is passed
    ''' as text to Frm4512U_ESKR_ARJ.DeleteNUM_F.
    ''' </summary>
    Private Sub DelZAPROS()
        If GridDoc.CurrentRowIndex < 0 Then Exit Sub
        Dim DR As DialogResult = BCCAS.Message.Question("Вы действительно хотите удалить текущий архивный файл из Журнала регистрации?", Me.Text, True)
        If DR <> DialogResult.Yes Then Exit Sub
        Frm4512U_ESKR_ARJ.DeleteNUM_F(GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")).ToString)
        ' The deleted row no longer exists, so the reload passes 0 instead of a FILE_ID to return
        ' to.
        FillGrid(0, False)
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Call DelZAPROS()
    End Sub

    Private Sub GridDoc_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.DoubleClick
        Call EditZAPROS()
    End Sub

    Private Sub MnuDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDel.Click
        Call DelZAPROS()
    End Sub

    Private Sub MnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuEdit.Click
        Call EditZAPROS()
    End Sub

    ''' <summary>
    ''' Opens the details form for the current row. The two values are exchanged through Shared
    ''' fields of Frm4512U_ESKR_JOURNAL_DETAILS rather than through the instance.
    ''' </summary>
    Private Sub EditZAPROS()
        If GridDoc.CurrentRowIndex < 0 Then Exit Sub

        Frm4512U_ESKR_JOURNAL_DETAILS.saveFILE_ID = GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")).ToString
        ' The update flag is reset before the dialog opens. A True left by an earlier edit would
        ' otherwise cause a reload even when nothing changed.
        Frm4512U_ESKR_JOURNAL_DETAILS.saveFlag_Update_OK = False

        Dim F As New Frm4512U_ESKR_JOURNAL_DETAILS
        F.ShowDialog()

        ' The grid is reloaded only when the details form reports a successful update. It then
        ' positions on saveFILE_ID, which is read after the dialog closes.
        If Frm4512U_ESKR_JOURNAL_DETAILS.saveFlag_Update_OK Then
            Call FillGrid(CType(Frm4512U_ESKR_JOURNAL_DETAILS.saveFILE_ID, Integer), True)
        End If
    End Sub


    ''' <summary>
    ''' Edit and delete menu items depend on a current row, and delete is also blocked for audit
    ''' users. The colour item's caption shows the action that clicking will perform, based on
    ''' Priz_Color.
    ''' </summary>
    Private Sub CntMnu4512U_JOURNAL_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CntMnu4512U_JOURNAL.Popup
        MnuEdit.Enabled = False
        MnuDel.Enabled = False
        If GridDoc.CurrentRowIndex >= 0 Then
            MnuEdit.Enabled = True
            MnuDel.Enabled = True
        End If
        If BCCAS.Current.User.IsAUDIT Then
            MnuDel.Enabled = False
        End If
        MnuColor.Enabled = True
        If Not Priz_Color Then
            MnuColorOff.Text = "Включить"
        Else
            MnuColorOff.Text = "Отключить"
        End If
    End Sub

    Private Sub MnuColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        ' The column styles take the switch at creation in FillGrid, so the grid is rebuilt on the
        ' current archive file; Popup shows the matching item text.
        Priz_Color = Not Priz_Color
        FillGrid(CurrentFILE_ID, False)
    End Sub

    Private Sub MnuShowLeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuShowLeg.Click
        Dim F As New FrmLegenda4512U_JOURNAL
        F.ShowDialog()
    End Sub

    ''' <summary>
    ''' Saves the edit fields of the current row. The status combo's index maps directly to the
    ''' code: 0 gives "0", 1 gives "1", 2 gives "2".
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' With no status selected (index -1), the initial text "NULL" is passed to Save4512U as it
        ' is.
        Dim STR_PR_KVITOK As String = "NULL"
        If Not Check() Then Exit Sub

        Select Case cmbPR_KVITOK.SelectedIndex
            Case 0
                STR_PR_KVITOK = "0"
            Case 1
                STR_PR_KVITOK = "1"
            Case 2
                STR_PR_KVITOK = "2"
        End Select

        Save4512U(STR_PR_KVITOK)
    End Sub
    ''' <summary>
    ''' Checks that a send date is given and is not earlier than the current row's formation date.
    ''' The same day passes because only a strictly greater formation date is rejected.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False
        If tbDATE_O.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата отправления файла.", MsgBoxStyle.Exclamation, Text)
            tbDATE_O.Focus()
            Exit Function
        End If


        ' DATE_F is read from the grid, formatted as dd.MM.yyyy and passed through
        ' Common.FormatDateForEqual, so it is compared in the same form as the typed send date.
        If Common.FormatDateForEqual(Format(GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "DATE_F")), "dd.MM.yyyy")) > Common.FormatDateForEqual(tbDATE_O.Text.Trim) Then
            Beep()
            MsgBox("Дата отправления файла не должна быть ранее даты формирования.", MsgBoxStyle.Exclamation, Text)
            tbDATE_O.Focus()
            Exit Function
        End If
        Check = True
    End Function

    Private Sub Save4512U(ByVal pPR_KVITOK As String)
        Dim oCom As SqlCommand
        Dim DS As New DataSet
        Dim RC As Integer

        Dim FileStr() As Byte = {0}
        ' Check_UVED may replace strFULLNAME_FILE_FOR_DB with the file named in tbReplyFile, so it
        ' must run before the path is read below.
        If Not Check_UVED() Then
            Exit Sub
        End If

        ' The file stream is opened only when a notice path is set. With no path, FileStr keeps
        ' its one-element default and is not sent, because @REPLY is added only under the same
        ' condition.
        If Me.strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
            Dim sFileZAPOSmo As New System.IO.FileStream(Me.strFULLNAME_FILE_FOR_DB.Trim, System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Read)
            ' ReDim takes an upper bound, so Length - 1 gives exactly Length elements.
            ReDim FileStr(sFileZAPOSmo.Length - 1)
            Try
                sFileZAPOSmo.Read(FileStr, 0, CInt(sFileZAPOSmo.Length))
            Catch ex As IO.IOException
                FileStr = Nothing
                MsgError("Ошибка при чтении файла с уведомлением:" & vbCrLf & _
                                    Me.strFULLNAME_FILE_FOR_DB.Trim & vbCrLf & ex.Message & vbCrLf & ex.Source.ToString, _
                                    "Чтение файла с уведомлением.")
                Exit Sub
            Finally
                sFileZAPOSmo.Close()
            End Try
        End If

        ' gConString is opened by hand here because ExecuteNonQuery, unlike an adapter's Fill,
        ' does not open the connection itself.
        Try
            gConString.Open()

            oCom = New SqlCommand
            oCom.CommandType = CommandType.StoredProcedure
            oCom.CommandText = "U4512_ESKR_UPDATE"
            oCom.Connection = gConString
            ' @RC is declared as an Int output parameter. Its value is read back after execution
            ' and decides which message is shown.
            oCom.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
            oCom.Parameters.Add(New SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
            oCom.Parameters.Add(New SqlParameter("@UID", BCCAS.Current.User.UID))
            oCom.Parameters.Add(New SqlParameter("@FILE_ID", CType(Me.GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), Integer)))
            oCom.Parameters.Add(New SqlParameter("@PR_KVITOK", pPR_KVITOK))
            ' A blank note is sent as DBNull rather than as an empty string.
            oCom.Parameters.Add(New SqlParameter("@PRIM", IIf(tbPRIM.Text.Trim.Length = 0, DBNull.Value, tbPRIM.Text.Trim)))

            ' The send date, reply date and notice are added only when present. When empty, these
            ' parameters are left out of the call entirely instead of being sent as NULL.
            If tbDATE_O.Text.Trim.Length > 0 Then
                oCom.Parameters.Add(New SqlParameter("@DATE_O", Common.Convert_DDdotMMdotYYYY_To_Date(tbDATE_O.Text.Trim)))
            End If

            If tbD_REPLY.Text.Trim.Length > 0 Then
                oCom.Parameters.Add(New SqlParameter("@D_REPLY", Common.Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY.Text.Trim)))
            End If

            ' Only the file name, without its folder, is stored with the notice bytes. A temp copy
            ' of a stored notice is therefore saved again under the name of that temp file.
            If Me.strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
                oCom.Parameters.Add(New SqlParameter("@REPLY_FILENAME", System.IO.Path.GetFileName(Me.strFULLNAME_FILE_FOR_DB.Trim)))
                oCom.Parameters.Add(New SqlParameter("@REPLY", FileStr))
            End If
            oCom.ExecuteNonQuery()
            RC = CType(oCom.Parameters.Item("@RC").Value, Integer)

            ' 10 means the update failed and 15 means the archive file no longer exists. On 0 the
            ' grid is reloaded on the same FILE_ID before the success message. Any other value
            ' shows no message.
            Select Case RC
                Case 10
                    MsgError("Ошибка при обновлении информации об архивном файле.", Me.Text)
                    Exit Sub
                Case 15
                    MsgError("Архивный файл не найден в базе данных. Обновите список архивных файлов.", Me.Text)
                    Exit Sub
                Case 0
                    FillGrid(CType(GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), _
                                   Integer), False)
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
            End Select

        Catch ex As Exception
            MsgError("Ошибка при коррекции информации в таблице U4512_ESKR." & vbCrLf & _
                            ex.Message.ToString, "Сообщение об ошибке")
        Finally
            Common.gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the current row into the edit controls and tracks its FILE_ID. It also writes a
    ''' stored notice to a temp file. Runs after each FillGrid and on every current-cell change.
    ''' </summary>
    Private Sub FillFieldsCurFile()
        ' These are reset on every row change, so a file picked in tbReplyFile but not saved, or
        ' the previous row's stored notice, is not saved against the row that becomes current.
        CurrentFILE_ID = 0
        tbReplyFile.Text = ""
        strFULLNAME_FILE_FOR_DB = ""
        strFULLNAME_FILE_FROM_DB_TEMP = ""

        ' Both conditions are needed. After DataSource is set to Nothing, the row index can still
        ' be 0 while GridDocCount is 0, and no cell may be read then.
        If GridDoc.CurrentRowIndex >= 0 And GridDocCount > 0 Then
            CurrentFILE_ID = CType(Me.GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), Integer)

            ' The stored code "0", "1" or "2" selects the combo item of the same index. A null or
            ' any other value leaves the combo as it was, because only ClearFieldsCurFile resets
            ' it.
            If Not IsDBNull(Me.GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PR_KVITOK"))) Then
                Select Case Me.GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PR_KVITOK")).ToString
                    Case "0"
                        cmbPR_KVITOK.SelectedIndex = 0
                    Case "1"
                        cmbPR_KVITOK.SelectedIndex = 1
                    Case "2"
                        cmbPR_KVITOK.SelectedIndex = 2
                End Select
            End If

            If IsDBNull(Me.GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PRIM"))) Then
                tbPRIM.Text = ""
            Else
                tbPRIM.Text = Me.GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PRIM")).ToString
            End If

            ' DATE_O is written without a null check; Format turns the cell value into dd.MM.yyyy
            ' text.
            tbDATE_O.Text = Format(Me.GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "DATE_O")), "dd.MM.yyyy")

            If IsDBNull(Me.GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))) Then
                tbD_REPLY.Text = ""
            Else
                tbD_REPLY.Text = Format(CType(Me.GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_REPLY")), Date), "dd.MM.yyyy")
            End If

            ' REPLY has no grid column, so its row in DS is found by matching FILE_ID through
            ' CurRowInDS. This matters because sorting the grid changes row positions but not the
            ' DataSet order.
            If IsDBNull(DS.Tables(0).Rows(CurRowInDS(CType(Me.GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), Integer)))("REPLY")) Then
                LblImageInDB.Text = ""
            Else
                LblImageInDB.Text = "В базе данных есть файл с уведомлением: "
                ' A stored notice without a file name is labelled "<без имени>.txt". Changing the
                ' label text also switches the show and delete buttons through
                ' LblImageInDB_TextChanged.
                If IsDBNull(Me.GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME"))) Then
                    LblImageInDB.Text &= "<без имени>.txt"
                Else
                    LblImageInDB.Text &= Me.GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString
                End If
            End If

            ' The stored notice is written to a temp file named after REPLY_FILENAME. Setting both
            ' path fields to it lets btnShowReplyInDB open it and makes a later save send the same
            ' bytes again, unless another file is picked.
            If Not IsDBNull(DS.Tables(0).Rows(CurRowInDS(CType(Me.GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), Integer)))("REPLY")) Then
                Dim strFileTemp As String = ""
                Dim ReadFileStream() As Byte
                ReadFileStream = DS.Tables(0).Rows(CurRowInDS(CType(Me.GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), Integer)))("REPLY")
                Dim lengthFStream As Long
                ' The whole stored notice is written back: a 100-byte file stored by Save4512U
                ' comes back as 100 bytes.
                lengthFStream = ReadFileStream.Length

                strFileTemp = BCCAS.SpecialDirectory.CreateTempFile(Me.GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString)
                ' An empty path from CreateTempFile skips the write, and both path fields stay
                ' empty as reset above.
                If strFileTemp.Length <> 0 Then
                    Dim WriteFileStream As New System.IO.FileStream(strFileTemp, IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
                    Try
                        WriteFileStream.Write(ReadFileStream, 0, CInt(lengthFStream))
                    Catch ex As IO.IOException
                        MsgError("Ошибка при записи файла на диск. " & vbCrLf & _
                                        ex.Message & vbCrLf & ex.Source.ToString, "Сообщение об ошибке")
                        ' On a write error, neither path is set to the new temp file.
                        Exit Sub
                    Finally
                        WriteFileStream.Close()
                    End Try
                    strFULLNAME_FILE_FROM_DB_TEMP = strFileTemp
                    strFULLNAME_FILE_FOR_DB = strFileTemp
                End If
            End If
        Else
            ' With no current row, every edit control is emptied, not only the path fields.
            Call ClearFieldsCurFile()
        End If
    End Sub

    ''' <summary>
    ''' Empties the edit controls and sets the status combo to no selection. Emptying the label also
    ''' disables both stored-notice buttons.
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
    ''' The receipts dialog can change the statuses shown here, so the grid is reloaded on the
    ''' current FILE_ID afterwards. When the grid is empty no row can be read, so it is not
    ''' reloaded.
    ''' </summary>
    Private Sub btnKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKVITOK.Click
        Dim F As New Frm4512U_ESKR_KVIT
        F.ShowDialog()
        If GridDocCount > 0 Then
            FillGrid(CType(Me.GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), Integer), False)
        End If
    End Sub

    ''' <summary>
    ''' Runs once after a header click has re-sorted the grid, as signalled by FlagForPaint. It
    ''' finds the row of CurrentFILE_ID at its new position and restores the clicked column as the
    ''' current cell. The flag is cleared so later paints do nothing.
    ''' </summary>
    Private Sub GridDoc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridDoc.Paint
        If FlagForPaint Then
            If CurrentFILE_ID > 0 Then
                Common.PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "FILE_ID", CurrentFILE_ID)
            End If
            GridDoc.CurrentCell = New DataGridCell(GridDoc.CurrentRowIndex, CurrentColumn)
            FlagForPaint = False
        End If
    End Sub

    ''' <summary>
    ''' Each move to another cell refreshes the counter and reloads the edit fields. A notice file
    ''' picked but not saved is therefore dropped when the user moves to another row.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        LbCount.Text = IIf(GridDocCount = 0, "0", CType(GridDoc.CurrentRowIndex + 1, String).ToString) & " / " & GridDocCount.ToString
        FillFieldsCurFile()
    End Sub

    ''' <summary>
    ''' Enter moves from the status filter to the first checkbox that can take focus. It skips
    ''' chkSTATUS_MINUS_CHECK while that box is disabled.
    ''' </summary>
    Private Sub cmbReply_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPR_KVITOK_USL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If chkSTATUS_MINUS_CHECK.Enabled Then
                chkSTATUS_MINUS_CHECK.Focus()
            Else
                chkSTATUS_NULL.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter acts like Tab: SelectNextControl moves forward through tab stops, including nested
    ''' controls, and wraps around. e.Handled stops the key from being processed further.
    ''' </summary>
    Private Sub txtD_DOC_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtD_DOC_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtD_PRED_BANK_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtD_PRED_BANK_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub ChkSTATUS_MINUS_CHECK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSTATUS_MINUS_CHECK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Each date box is filtered by FiltrInputDate as the text changes and finished by
    ''' FormatInputDate when it loses focus. The tbDATE_F_END and tbDATE_O handlers below follow the
    ''' same pairing.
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
    ''' Number range boxes are filtered by FiltrInputNumber on every change.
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
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_O_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.TextChanged
        FiltrInputDate(Me.tbDATE_O)
    End Sub

    Private Sub tbDATE_O_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.LostFocus
        FormatInputDate(Me.tbDATE_O, True)
    End Sub

    ''' <summary>
    ''' Enter on the last filter control sends focus back to the first one.
    ''' </summary>
    Private Sub chkSTATUS_NULL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSTATUS_NULL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbNUM_F_BEG.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The picker opens on the box's current text. An empty sDate keeps the existing text, so the
    ''' box is never cleared through this button. The two buttons below work the same way.
    ''' </summary>
    Private Sub btnMonth_DATE_F_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_F_BEG.Click
        Dim F As FrmMonth = New FrmMonth(CType(Me.tbDATE_F_BEG.Text.Trim, String), False)
        F.ShowDialog()
        Me.tbDATE_F_BEG.Text = IIf(F.sDate.Trim.Length > 0, F.sDate.Trim, Me.tbDATE_F_BEG.Text)
    End Sub
    Private Sub btnMonth_DATE_F_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_F_END.Click
        Dim F As FrmMonth = New FrmMonth(CType(Me.tbDATE_F_END.Text.Trim, String), False)
        F.ShowDialog()
        Me.tbDATE_F_END.Text = IIf(F.sDate.Trim.Length > 0, F.sDate.Trim, Me.tbDATE_F_END.Text)
    End Sub

    Private Sub btnMonth_DATE_O_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_O.Click
        Dim F As FrmMonth = New FrmMonth(CType(Me.tbDATE_O.Text.Trim, String), False)
        F.ShowDialog()
        Me.tbDATE_O.Text = IIf(F.sDate.Trim.Length > 0, F.sDate.Trim, Me.tbDATE_O.Text)
    End Sub

    ''' <summary>
    ''' Only a mouse-up on a column header arms the Paint handler. A header click sorts the grid
    ''' because ts.AllowSorting is set, which moves the current row.
    ''' </summary>
    Private Sub GridDoc_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridDoc.MouseUp
        Dim hti As DataGrid.HitTestInfo
        hti = GridDoc.HitTest(e.X, e.Y)
        If hti.Type = DataGrid.HitTestType.ColumnHeader Then
            FlagForPaint = True
            CurrentColumn = hti.Column
        End If
    End Sub

    ''' <summary>
    ''' The menu item reuses the button's handler through PerformClick, including the reload
    ''' afterwards.
    ''' </summary>
    Private Sub MnuKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuKVITOK.Click
        btnKVITOK.PerformClick()
    End Sub

    ''' <summary>
    ''' Lets the user pick a notice file, then fills the status and reply date from it. When a row
    ''' is current, the first filter offers only files named from its ARJFILENAME. For example,
    ''' "NAME.EXT" becomes "UVNAME", which is offered as UVNAME.TXT, .RTF and .XML.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim strfiltr As String = ""
        Dim ARJFILENAME As String = ""
        Dim UVIN As String = ""
        If GridDoc.CurrentRowIndex > -1 Then
            ARJFILENAME = GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "ARJFILENAME")).ToString
            ' Only the text before the first "." of ARJFILENAME is kept, and "UV" is put in front
            ' of it.
            UVIN = "UV" & ARJFILENAME.Substring(0, ARJFILENAME.IndexOf("."))
            strfiltr = "Text Format (" & UVIN & ".TXT;" & UVIN & ".RTF;" & UVIN & ".XML;)|" & UVIN & ".TXT;" & UVIN & ".RTF;" & UVIN & ".XML|All files (*.*)|*.*"
        Else
            strfiltr = "Text Format (*.TXT;*.RTF;*.XML)|*.TXT;*.RTF;*.XML|All files (*.*)|*.*"
        End If

        OpenFileDialog1.Title = "Выбор файла с уведомлением о принятии/непринятии "
        OpenFileDialog1.Filter = strfiltr
        ' gPathToESK4512U_UVED is used as the start folder only when it is set and the folder
        ' exists.
        If gPathToESK4512U_UVED.ToString.Trim.Length > 0 Then
            If System.IO.Directory.Exists(gPathToESK4512U_UVED.ToString) Then
                OpenFileDialog1.InitialDirectory = gPathToESK4512U_UVED.ToString
            End If
        End If

        ' Setting tbReplyFile runs its TextChanged handler, which enables the show button. Nothing
        ' is stored until Save, where Check_UVED picks this path up.
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            If OpenFileDialog1.FileName.Trim.Length > 0 Then
                tbReplyFile.Text = OpenFileDialog1.FileName.Trim
                AutoFillStatusEM(tbReplyFile.Text)
            End If
        End If
        OpenFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Sets the status combo from the REZ_ARH tag and the reply date from the DATE_UV tag of the
    ''' chosen file. Each tag is read by a separate GetValueFromXML call, so an unreadable file
    ''' reports its error twice.
    ''' </summary>
    Private Sub AutoFillStatusEM(ByVal FullPathToUved As String)
        Dim strTemp As String = ""
        strTemp = GetValueFromXML(FullPathToUved, "REZ_ARH")
        If strTemp.Trim.Length >= 0 Then
            ' "не принят" is tested first because it contains "принят". Reversing the order would
            ' put a rejection on index 1. Text with neither word leaves the combo unchanged.
            If strTemp.Trim.IndexOf("не принят") >= 0 Then
                cmbPR_KVITOK.SelectedIndex = 2
            Else
                If strTemp.Trim.IndexOf("принят") >= 0 Then
                    cmbPR_KVITOK.SelectedIndex = 1
                End If
            End If
        End If

        ' The date returned by GetValueFromXML already has its separators replaced by
        ' ChangeSepDateToDot. It is written to tbD_REPLY only if CheckDatDDMMYYYY accepts it.
        strTemp = GetValueFromXML(FullPathToUved, "DATE_UV")
        If strTemp.Trim.Length > 0 Then
            If CheckDatDDMMYYYY(strTemp) Then
                tbD_REPLY.Text = SetDotForDate(strTemp)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the trimmed text of the element Tag directly under the root UV, or "" after a
    ''' message when the file cannot be parsed, the tag is missing, or a required tag is empty.
    ''' REZ_ARH and DATE_UV are required, and DATE_UV is returned after ChangeSepDateToDot.
    ''' </summary>
    Private Function GetValueFromXML(ByVal XmlFile As String, ByVal Tag As String) As String
        Dim ds As New DataSet
        Dim xmlDoc As New XmlDocument
        Dim DocNode As XmlNode
        Dim xmlSettings As New XmlReaderSettings
        ' DTD processing is prohibited and no resolver is set, on both the reader settings and the
        ' XmlDocument. Documents that declare a DTD therefore fail to load, and no external
        ' resource is fetched.
        xmlSettings.DtdProcessing = DtdProcessing.Prohibit
        xmlSettings.XmlResolver = Nothing
        xmlDoc.XmlResolver = Nothing
        GetValueFromXML = ""
        Try
            ' Each load opens a new XmlReader, because a reader can be read through only once. Any
            ' parse failure in the three passes ends the function with "".
            Using xr As XmlReader = XmlReader.Create(XmlFile, xmlSettings)
                ds.ReadXmlSchema(xr)
            End Using
            Using xr As XmlReader = XmlReader.Create(XmlFile, xmlSettings)
                ds.ReadXml(xr)
            End Using
            Using xr As XmlReader = XmlReader.Create(XmlFile, xmlSettings)
                xmlDoc.Load(xr)
            End Using
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать XML-файл " & XmlFile & vbCrLf & ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            ds.Clear()
            Exit Function
        End Try

        Try
            ' The path is relative to the document node. It matches only a Tag element that is a
            ' direct child of a root element named UV, and the first such element is used.
            DocNode = xmlDoc.SelectSingleNode("UV/" & Tag)
            If DocNode Is Nothing Then
                MsgBox("Ошибка! Не найден тэг <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Function
            End If

            Select Case Tag
                Case "REZ_ARH"
                    If DocNode.InnerText.Trim.Length > 0 Then
                        GetValueFromXML = DocNode.InnerText.Trim
                    Else
                        MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    End If
                Case "DATE_UV"
                    If DocNode.InnerText.Trim.Length > 0 Then
                        Dim strTemp As String = DocNode.InnerText.Trim
                        GetValueFromXML = ChangeSepDateToDot(strTemp)
                    Else
                        MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    End If
                Case Else
                    GetValueFromXML = DocNode.InnerText.Trim
            End Select
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать выбранный XML-файл." & vbCrLf & ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        End Try
    End Function

    ''' <summary>
    ''' Returns the index in DS.Tables(0) of the first row whose FILE_ID equals the argument, by a
    ''' linear scan. If no row matches, the unassigned result is Integer's default 0.
    ''' </summary>
    Private Function CurRowInDS(ByVal FILE_ID As Integer) As Integer
        Dim I As Integer
        For I = 0 To DS.Tables(0).Rows.Count - 1
            ' The comparison is late-bound between the Object cell and the Integer argument.
            If DS.Tables(0).Rows(I).Item("FILE_ID") = FILE_ID Then
                CurRowInDS = I
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Opens whatever path tbReplyFile holds; the button is enabled only while that file exists.
    ''' </summary>
    Private Sub btnShowReply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReply.Click
        ShowByViewerFromReestr(tbReplyFile.Text.Trim, Me.Handle, False)
    End Sub

    ''' <summary>
    ''' Opens the temp copy that FillFieldsCurFile wrote for the current row, if any.
    ''' </summary>
    Private Sub btnShowReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReplyInDB.Click
        If strFULLNAME_FILE_FROM_DB_TEMP.Trim.Length > 0 Then
            ShowByViewerFromReestr(strFULLNAME_FILE_FROM_DB_TEMP.Trim, Me.Handle, False)
        End If
    End Sub

    Private Sub btnDelReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelReplyInDB.Click
        Dim DR As DialogResult = BCCAS.Message.Question("Вы действительно хотите удалить из базы данных файл с уведомлением о принятии/непринятии архивного файла ?", Me.Text, True)
        If DR <> DialogResult.Yes Then Exit Sub
        Call DeleteReplyFromDB()
    End Sub

    ''' <summary>
    ''' Removes the stored notice of the current row through U4512_ESKR_DELETE_REPLY. The local DS
    ''' holds only the procedure's result and does not touch the grid's DataSet.
    ''' </summary>
    Private Sub DeleteReplyFromDB()
        Dim DS As New DataSet
        Dim RC As Integer
        Try
            ' The procedure is run through an adapter's Fill, and the status is read from the RC
            ' column of the first row of the first result set. @RC is passed here only as an input
            ' value of 0.
            Dim odaRePl2Aris As New SqlDataAdapter("U4512_ESKR_DELETE_REPLY", Common.gConString)
            odaRePl2Aris.SelectCommand.CommandType = CommandType.StoredProcedure
            odaRePl2Aris.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            odaRePl2Aris.SelectCommand.Parameters.AddWithValue("@FILE_ID", GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")))
            odaRePl2Aris.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            odaRePl2Aris.SelectCommand.Parameters.AddWithValue("@RC", 0)
            odaRePl2Aris.SelectCommand.CommandTimeout = Common.gCommandTimeout
            odaRePl2Aris.Fill(DS)
            ' 0 means success, 10 means the delete failed, and 15 means the archive file is gone.
            ' Any other value shows no message.
            RC = DS.Tables(0).Rows(0)("RC")
            Select Case RC
                Case 0
                    FillGrid(CType(GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), Integer), False)
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                    ' The reload above already rewrites the path fields from the row, which now
                    ' has no notice. The upload path is then cleared again, so no notice path is
                    ' left after the removal.
                    strFULLNAME_FILE_FOR_DB = ""
                Case 10
                    MsgError("Ошибка при удалении из базы данных файла c уведомлением о принятии/непринятии архивного файла.", "Удаление из базы данных файла с уведомлением о принятии/непринятии архивного файла")
                Case 15
                    MsgError("Архивный файл не найден. Обновите список архивных файлов.", "Удаление из базы данных файла с уведомлением о принятии/непринятии архивного файла")
            End Select
        Catch ex As Exception
            MsgError("Ошибка при удалении из базы данных файла с уведомлением о принятии/непринятии архивного файла." & vbCrLf & _
                            ex.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' When tbReplyFile names a file, the file must exist, and it then becomes the upload source in
    ''' place of any temp copy. An empty box returns True and keeps the path FillFieldsCurFile set.
    ''' </summary>
    Private Function Check_UVED() As Boolean
        If tbReplyFile.Text.Trim.Length > 0 Then
            If Not IO.File.Exists(tbReplyFile.Text.Trim) Then
                Beep()
                MsgBox("Указанный файл с уведомлением о принятии/непринятии архивного файла не найден.", _
                       MsgBoxStyle.Exclamation, Me.Text)
                BtnFolderBrowser.Focus()
                Return False
            End If
            strFULLNAME_FILE_FOR_DB = tbReplyFile.Text.Trim
        End If
        Return True
    End Function

    ''' <summary>
    ''' The show button follows whether the typed or picked path exists at the moment the text
    ''' changes.
    ''' </summary>
    Private Sub tbReplyFile_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbReplyFile.TextChanged
        btnShowReply.Enabled = False
        If tbReplyFile.Text.Trim.Length > 0 Then
            If IO.File.Exists(tbReplyFile.Text.Trim) Then
                btnShowReply.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The label's text drives the stored-notice buttons. Delete stays off for audit users even
    ''' when a notice exists.
    ''' </summary>
    Private Sub LblImageInDB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblImageInDB.TextChanged
        If LblImageInDB.Text.Trim.Length > 0 Then
            btnShowReplyInDB.Enabled = True
            btnDelReplyInDB.Enabled = Not BCCAS.Current.User.IsAUDIT
        Else
            btnShowReplyInDB.Enabled = False
            btnDelReplyInDB.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter in the reply date moves focus to the status combo.
    ''' </summary>
    Private Sub tbD_REPLY_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbPR_KVITOK.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The reply date box uses the same filter and format pairing as the other date boxes.
    ''' </summary>
    Private Sub tbD_REPLY_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY.LostFocus
        FormatInputDate(Me.tbD_REPLY, True)
    End Sub

    Private Sub tbD_REPLY_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY.TextChanged
        FiltrInputDate(Me.tbD_REPLY)
    End Sub

    ''' <summary>
    ''' Another dialog that can change archive file data. The grid is reloaded on the current
    ''' FILE_ID only when it had rows.
    ''' </summary>
    Private Sub btnUV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUV.Click
        Dim F As New Frm4512U_ESKR_ARJ_KVIT
        F.ShowDialog()
        If GridDocCount > 0 Then
            FillGrid(CType(Me.GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), Integer), False)
        End If
    End Sub
End Class

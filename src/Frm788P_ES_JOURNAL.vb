' Shows a journal of archive files and lets the user edit each file's send status, its dates and
' the attached notice. CheckUslOtbora validates the filter fields. FillGrid turns them into
' parameters of P788_ES_ARJ_SELECT, loads the result into the form-level DataSet DS and rebuilds
' the table style ts so that hidden key columns can still be reached by name. Each change of the
' grid's current cell runs FillFieldsCurFile, which copies the row into the edit fields and writes
' any stored notice to a temp file whose path it keeps in strFULLNAME_FILE_FOR_DB. Saving,
' deleting, the details dialog, the receipt dialogs and notice removal all reload through
' FillGrid, passing a FILE_ID so the same file is selected again.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Xml
Imports BCCAS.Message

Public Class Frm788P_ES_JOURNAL

    ''' <summary>
    ''' Reused on every reload: FillGrid clears its column styles, rebuilds them for the new result
    ''' and attaches it to GridDoc again.
    ''' </summary>
    Dim ts As New DataGridTableStyle()     'TableStyle для GridDoc
    ''' <summary>
    ''' Passed with ts to every GetColNumberByName call in this form, so it must match the number of
    ''' styles added to ts.
    ''' </summary>
    Dim tsColumnsCount As Integer = 0      'Количество столбцов в GridDoc
    ''' <summary>
    ''' Zero disables edit, delete and save, and skips the reloads after the receipt dialogs, which
    ''' would otherwise read a current row that does not exist.
    ''' </summary>
    Dim GridDocCount As Integer = 0        'Количество строк в таблице GridDoc

    ''' <summary>
    ''' Passed to every column style in FillGrid; the context menu flips it and rebuilds the grid.
    ''' </summary>
    Dim Priz_Color As Boolean = True
    ''' <summary>
    ''' Set only by a mouse-up on a column header, so GridDoc_Paint restores the selection once
    ''' after a sort and clears it; other repaints leave the position alone.
    ''' </summary>
    Dim FlagForPaint As Boolean = False
    ''' <summary>
    ''' Column index of the clicked header; GridDoc_Paint makes that column part of the restored
    ''' current cell.
    ''' </summary>
    Dim CurrentColumn As Integer
    ''' <summary>
    ''' FILE_ID of the row shown in the edit fields, or 0 when there is none; FillFieldsCurFile
    ''' resets it on each call, and the colour toggle and header-click repaint use it to return to
    ''' that file.
    ''' </summary>
    Dim CurrentFILE_ID As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Разработка формы "

    ''' <summary>
    ''' Fills both status lists. The filter list starts with a blank entry meaning "no status
    ''' filter", so its indexes 1 to 3 stand for codes 0 to 2; the edit list has no blank entry, so
    ''' its index equals the code. Row-dependent buttons start disabled. The first FillGrid call
    ''' passes 0 and False, so no row is targeted and no "nothing found" message appears for an
    ''' empty journal.
    ''' </summary>
    Private Sub Frm788_JOURNAL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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

        FillGrid(0, False)

        If BCCAS.Current.User.IsAUDIT = True Then
            btnDelReplyInDB.Enabled = False
            btnSave.Enabled = False
        End If

        tbNUM_F_BEG.Focus()

        SetLabelsBold(CType(Me, Control))

    End Sub

    ''' <summary>
    ''' Returns True only when both ranges are in order; an empty bound on either side skips that
    ''' range, and equal bounds pass. On failure it beeps, explains, focuses the start field and
    ''' returns the False the flag started with.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean
        Dim flag As Boolean = False

        If tbNUM_F_BEG.Text.Trim.Length <> 0 And tbNUM_F_END.Text.Trim.Length <> 0 Then
            ' Bounds are compared as numbers after CInt, so a start of 5 and an end of 3 fail,
            ' while 9 to 10 passes.
            If CInt(tbNUM_F_BEG.Text.Trim) > CInt(tbNUM_F_END.Text.Trim) Then
                Beep()
                MsgBox("Неверный диапазон Порядкового номера архивного файла за день.", MsgBoxStyle.Exclamation, Me.Text)
                tbNUM_F_BEG.Focus()
                Exit Function
            End If
        End If

        If tbDATE_F_BEG.Text.Trim.Length <> 0 And tbDATE_F_END.Text.Trim.Length <> 0 Then
            If FormatDateForEqual(tbDATE_F_BEG.Text) > FormatDateForEqual(tbDATE_F_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_F_BEG.Focus()
                Exit Function
            End If
        End If

        flag = True
        Return flag
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Holds the result of P788_ES_ARJ_SELECT. FillFieldsCurFile and CurRowInDS read it directly
    ''' for the REPLY column, which has no grid style and so cannot be read through GridDoc.
    ''' </summary>
    Dim DS As New DataSet 'Результат выполнения SP
    ''' <summary>
    ''' Reloads the journal with the current filter values and rebuilds the grid. pID is a FILE_ID
    ''' to select after loading (0 for none), and pFlagShowMsg asks for a message when nothing
    ''' matches. The edit fields are cleared first and refilled from the new current row at the end,
    ''' and the edit, delete and save buttons follow the row count. Any error is reported in one
    ''' message box.
    ''' </summary>
    Private Sub FillGrid(ByVal pID As Integer, ByVal pFlagShowMsg As Boolean)

        Try
            ClearFieldsCurFile()

            GridDoc.CaptionVisible = False
            GridDoc.CaptionText = ""
            LbCount.Text = ""
            GridDocCount = 0
            GridDoc.DataSource = Nothing
            GridDoc.TableStyles.Clear()

            Dim IND As Integer
            ' Each filter starts as DBNull, which is sent as SQL NULL for an unset condition; only
            ' non-empty fields replace it.
            Dim strNUM_F_BEG As Object = DBNull.Value
            Dim strNUM_F_END As Object = DBNull.Value
            Dim strDATE_F_BEG As Object = DBNull.Value
            Dim strDATE_F_END As Object = DBNull.Value
            Dim strPR_KVITOK As Object = DBNull.Value
            Dim strSTATUS_MINUS_CHECK As Object = DBNull.Value
            Dim strSTATUS_NULL As Object = DBNull.Value

            If tbNUM_F_BEG.Text.Trim.Length > 0 Then strNUM_F_BEG = tbNUM_F_BEG.Text.Trim
            If tbNUM_F_END.Text.Trim.Length > 0 Then strNUM_F_END = tbNUM_F_END.Text.Trim
            If tbDATE_F_BEG.Text.Trim.Length > 0 Then strDATE_F_BEG = Convert_DDdotMMdotYYYY_To_Date(tbDATE_F_BEG.Text.Trim)
            If tbDATE_F_END.Text.Trim.Length > 0 Then strDATE_F_END = Convert_DDdotMMdotYYYY_To_Date(tbDATE_F_END.Text.Trim)
            ' The filter list's blank first entry shifts the codes: index 1 sends "0", 2 sends "1"
            ' and 3 sends "2", while index 0 leaves NULL. Choosing Принят therefore sends "1".
            If cmbPR_KVITOK_USL.SelectedIndex = 1 Then strPR_KVITOK = "0"
            If cmbPR_KVITOK_USL.SelectedIndex = 2 Then strPR_KVITOK = "1"
            If cmbPR_KVITOK_USL.SelectedIndex = 3 Then strPR_KVITOK = "2"
            ' Checkbox filters are sent as 1 when ticked and NULL otherwise; STATUS_MINUS_CHECK
            ' can only be ticked while Принят is the chosen status.
            If chkSTATUS_MINUS_CHECK.Checked = True Then strSTATUS_MINUS_CHECK = 1
            If chkSTATUS_NULL.Checked = True Then strSTATUS_NULL = 1

            ' Values are bound as named parameters below, not concatenated, so filter text never
            ' becomes part of the SQL string.
            Dim sqlStr As String = "EXECUTE P788_ES_ARJ_SELECT  @BANK_ID              = @BANK_ID" & _
                                    ",  @NUM_F_BEG            = @NUM_F_BEG" & _
                                    ",  @NUM_F_END            = @NUM_F_END" & _
                                    ",  @DATE_F_BEG           = @DATE_F_BEG" & _
                                    ",  @DATE_F_END           = @DATE_F_END" & _
                                    ",  @PR_KVITOK            = @PR_KVITOK" & _
                                    ",  @STATUS_MINUS_CHECK   = @STATUS_MINUS_CHECK" & _
                                    ",  @STATUS_NULL          = @STATUS_NULL"

            ' The adapter uses the shared connection gConString; Fill opens it when it is closed,
            ' and the Finally below closes it.
            Dim da As New SqlDataAdapter(sqlStr, gConString)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            da.SelectCommand.Parameters.AddWithValue("@NUM_F_BEG", strNUM_F_BEG)
            da.SelectCommand.Parameters.AddWithValue("@NUM_F_END", strNUM_F_END)
            da.SelectCommand.Parameters.AddWithValue("@DATE_F_BEG", strDATE_F_BEG)
            da.SelectCommand.Parameters.AddWithValue("@DATE_F_END", strDATE_F_END)
            da.SelectCommand.Parameters.AddWithValue("@PR_KVITOK", strPR_KVITOK)
            da.SelectCommand.Parameters.AddWithValue("@STATUS_MINUS_CHECK", strSTATUS_MINUS_CHECK)
            da.SelectCommand.Parameters.AddWithValue("@STATUS_NULL", strSTATUS_NULL)

            ' Without this, Fill would add the new rows to those already in the 788P table.
            DS.Clear()

            da.SelectCommand.CommandTimeout = gCommandTimeout
            ' The table name 788P links the data, GridDoc.DataMember and ts.MappingName; all three
            ' must stay equal or the style is not applied.
            da.Fill(DS, "788P")

            GridDoc.Enabled = True 'появится после выполнения запроса
            GridDoc.DataSource = DS
            GridDoc.DataMember = "788P"

            ' Restarts with the styles, so after the loop it equals the number of styles added,
            ' because every Case adds one style and one count.
            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ts.MappingName = "788P"  'Имя таблицы в DataSet!!!
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            GridDocCount = DS.Tables(0).Rows.Count

            ' Shows the current position over the total, for example "1 / 12" after loading 12
            ' rows, or "0 / 0" when the result is empty.
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

            ' One style per returned column that appears in the Select Case; other columns, such
            ' as REPLY, get no style and are not shown. Hidden keys get width 0 instead of being
            ' left out, because the grid lookups by name go through the styles in ts.
            For IND = 0 To DS.Tables(0).Columns.Count - 1
                Dim ts_C As New ClsStyle4512U_JOURNAL
                'Оформление таблицы
                ts_C.Style4512U_JOURNAL("PR_KVITOK", GridDoc, Priz_Color)
                ts_C.ReadOnly = True
                ts_C.NullText = ""
                ts_C.Alignment = HorizontalAlignment.Left

                Select Case DS.Tables(0).Columns(IND).ColumnName.Trim

                    ' Width 0 keeps BANK_ID present but invisible; FILE_ID, ARJ_PATH and PR_KVITOK
                    ' below are hidden the same way.
                    Case "BANK_ID"
                        ts_C.HeaderText = ""
                        ts_C.MappingName = "BANK_ID"
                        ts_C.Width = 0
                        ts.GridColumnStyles.Add(ts_C)
                        tsColumnsCount += 1

                    Case "FILE_ID"
                        ts_C.HeaderText = ""
                        ts_C.MappingName = "FILE_ID"
                        ts_C.Width = 0
                        ts.GridColumnStyles.Add(ts_C)
                        tsColumnsCount += 1

                    Case "NUM_F"
                        ts_C.HeaderText = "Номер" & vbCrLf & "файла" & vbCrLf & "за день"
                        ts_C.MappingName = "NUM_F"
                        ts_C.Width = 80
                        ts_C.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ts_C)
                        tsColumnsCount += 1

                    Case "DATE_F"
                        ts_C.HeaderText = "Дата" & vbCrLf & "формирования" & vbCrLf & "файла"
                        ts_C.MappingName = "DATE_F"
                        ts_C.Width = 110
                        ts_C.Alignment = HorizontalAlignment.Center
                        ts_C.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(ts_C)
                        tsColumnsCount += 1

                    Case "DATE_O"
                        ts_C.HeaderText = "Дата" & vbCrLf & "отправки" & vbCrLf & "файла в ФТС"
                        ts_C.MappingName = "DATE_O"
                        ts_C.Width = 110
                        ts_C.Alignment = HorizontalAlignment.Center
                        ts_C.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(ts_C)
                        tsColumnsCount += 1

                    Case "ARJ_FILENAME"
                        ts_C.HeaderText = "Имя" & vbCrLf & "архивного" & vbCrLf & "файла"
                        ts_C.MappingName = "ARJ_FILENAME"
                        ts_C.Width = 210
                        ts.GridColumnStyles.Add(ts_C)
                        tsColumnsCount += 1

                    Case "COUNT_ES"
                        ts_C.HeaderText = "Всего ЭС" & vbCrLf & "в" & vbCrLf & "файле"
                        ts_C.MappingName = "COUNT_ES"
                        ts_C.Width = 100
                        ts_C.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ts_C)
                        tsColumnsCount += 1

                    Case "COUNT_ES_SEND"
                        ts_C.HeaderText = "Всего ЭС " & vbCrLf & "в файле со статусом" & vbCrLf & "Отправлено"
                        ts_C.MappingName = "COUNT_ES_SEND"
                        ts_C.Width = 130
                        ts_C.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ts_C)
                        tsColumnsCount += 1

                    Case "COUNT_ES_ACSEPT"
                        ts_C.HeaderText = "Всего ЭС " & vbCrLf & "в файле со статусом" & vbCrLf & "Получена квитанция" & vbCrLf & "о принятии"
                        ts_C.MappingName = "COUNT_ES_ACSEPT"
                        ts_C.Width = 130
                        ts_C.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ts_C)
                        tsColumnsCount += 1

                    Case "COUNT_ES_ERROR"
                        ts_C.HeaderText = "Всего ЭС " & vbCrLf & "в файле со статусом" & vbCrLf & "Получена квитанция" & vbCrLf & "о непринятии"
                        ts_C.MappingName = "COUNT_ES_ERROR"
                        ts_C.Width = 130
                        ts_C.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ts_C)
                        tsColumnsCount += 1

                    Case "PR_KVITOK_NAME"
                        ts_C.HeaderText = "Статус" & vbCrLf & "архивного" & vbCrLf & "файла"
                        ts_C.MappingName = "PR_KVITOK_NAME"
                        ts_C.Width = 150
                        ts_C.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ts_C)
                        tsColumnsCount += 1

                    Case "ARJ_PATH"
                        ts_C.HeaderText = "Путь к" & vbCrLf & "архивному" & vbCrLf & "файлу"
                        ts_C.MappingName = "ARJ_PATH"
                        ts_C.Width = 0
                        ts.GridColumnStyles.Add(ts_C)
                        tsColumnsCount += 1

                    Case "STATUS_CHECK_DESCR"
                        ts_C.HeaderText = "Наличие" & vbCrLf & "квитанции(й)" & vbCrLf & "о непринятии ЭС"
                        ts_C.MappingName = "STATUS_CHECK_DESCR"
                        ts_C.Width = 180
                        ts.GridColumnStyles.Add(ts_C)
                        tsColumnsCount += 1

                    Case "PR_KVITOK"
                        ts_C.HeaderText = ""
                        ts_C.MappingName = "PR_KVITOK"
                        ts_C.Width = 0
                        ts_C.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ts_C)
                        tsColumnsCount += 1

                    Case "DKOR"
                        ts_C.HeaderText = "Дата" & vbCrLf & "корректировки"
                        ts_C.MappingName = "DKOR"
                        ts_C.Width = 110
                        ts_C.Alignment = HorizontalAlignment.Center
                        ts_C.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(ts_C)
                        tsColumnsCount += 1

                    Case "UID_NAME"
                        ts_C.HeaderText = "Пользователь," & vbCrLf & "выполнявший" & vbCrLf & "корректировку"
                        ts_C.MappingName = "UID_NAME"
                        ts_C.Width = 110
                        ts_C.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ts_C)
                        tsColumnsCount += 1

                    Case "REPLY_FILENAME"
                        ts_C.HeaderText = "Имя" & vbCrLf & "файла" & vbCrLf & "уведомления"
                        ts_C.MappingName = "REPLY_FILENAME"
                        ts_C.Width = 220
                        ts_C.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ts_C)
                        tsColumnsCount += 1

                    Case "D_REPLY"
                        ts_C.HeaderText = "Дата" & vbCrLf & "формирования" & vbCrLf & "уведомления"
                        ts_C.MappingName = "D_REPLY"
                        ts_C.Width = 110
                        ts_C.Alignment = HorizontalAlignment.Center
                        ts_C.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(ts_C)
                        tsColumnsCount += 1

                End Select

            Next

            ' Cleared again before Add so the grid holds this one style only.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()

            'Установка позиции в гриде на ранее выделенную запись (если pID>0)
            PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "FILE_ID", pID)

            ' Runs after positioning, so the edit fields show the row that PositionInGrid left
            ' current.
            FillFieldsCurFile()

            ' Edit, delete and save need a current row, so they follow the row count; the "nothing
            ' found" message appears only when the caller asked for it.
            If GridDocCount > 0 Then
                btnEdit.Enabled = True
                btnDel.Enabled = True
                btnSave.Enabled = True
            Else
                btnEdit.Enabled = False
                btnDel.Enabled = False
                btnSave.Enabled = False

                If pFlagShowMsg = True Then MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
            End If

            ' Applied after the row-count block so audit users lose delete and save even when rows
            ' exist.
            If BCCAS.Current.User.IsAUDIT = True Then
                btnDelReplyInDB.Enabled = False
                btnDel.Enabled = False
                btnSave.Enabled = False
            End If

        Catch ex As Exception
            MsgError("Ошибка при отборе архивных файлов." & vbCrLf & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' STATUS_MINUS_CHECK is usable only with the Принят filter (index 2). For any other choice it
    ''' is unticked as well as disabled, so FillGrid sends NULL for it.
    ''' </summary>
    Private Sub cmbPR_KVITOK_USL_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPR_KVITOK_USL.SelectedIndexChanged
        If cmbPR_KVITOK_USL.SelectedIndex = 2 Then 'Если выбран элемент "Принят"
            chkSTATUS_MINUS_CHECK.Enabled = True
        Else
            chkSTATUS_MINUS_CHECK.Checked = False
            chkSTATUS_MINUS_CHECK.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Clears the grid and disables the row buttons before validating, so a rejected filter leaves
    ''' an empty grid rather than rows that no longer match the fields. Passing True makes FillGrid
    ''' report an empty result.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        btnEdit.Enabled = False
        btnDel.Enabled = False
        btnSave.Enabled = False
        GridDoc.DataSource = Nothing
        GridDoc.TableStyles.Clear()
        GridDocCount = 0
        LbCount.Text = ""

        If CheckUslOtbora() = False Then Exit Sub

        Call FillGrid(0, True)
    End Sub

    ''' <summary>
    ''' Resets every filter to its empty state and reruns the selection through btnSelect_Click.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbNUM_F_BEG.Text = ""
        tbNUM_F_END.Text = ""
        tbDATE_F_BEG.Text = ""
        tbDATE_F_END.Text = ""
        ' When the index actually changes, this also fires cmbPR_KVITOK_USL_SelectedIndexChanged,
        ' which disables STATUS_MINUS_CHECK.
        cmbPR_KVITOK_USL.SelectedIndex = 0
        chkSTATUS_MINUS_CHECK.Checked = False
        chkSTATUS_NULL.Checked = False

        Call btnSelect_Click(sender, e)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        EditES()
    End Sub

    ''' <summary>
    ''' Deletes the current file after confirmation. The FILE_ID is read from the hidden grid column
    ''' and passed as text to Frm788P_ES_ARJ.DeleteNUM_F. The grid is then reloaded with pID 0,
    ''' because the deleted row cannot be selected again.
    ''' </summary>
    Private Sub DelArj()
        If GridDoc.CurrentRowIndex < 0 Then Exit Sub

        If Question("Вы действительно хотите удалить текущий архивный файл из Журнала регистрации?", Me.Text, True) <> DialogResult.Yes Then Exit Sub

        Frm788P_ES_ARJ.DeleteNUM_F(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")).ToString)
        FillGrid(0, False)
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        DelArj()
    End Sub

    Private Sub GridDoc_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridDoc.DoubleClick
        ' Double-click, the edit button and the context menu's edit item all go through EditES.
        EditES()
    End Sub


    Private Sub MnuDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDel.Click
        DelArj()
    End Sub

    Private Sub MnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuEdit.Click
        EditES()
    End Sub

    ''' <summary>
    ''' Opens the details dialog for the current row. The FILE_ID and a cleared success flag are set
    ''' on Frm788P_ES_JOURNAL_DETAILS through its type name before a new instance is shown;
    ''' resetting the flag first stops a True left by an earlier dialog from causing a reload. After
    ''' the modal dialog closes, the grid is reloaded and returned to saveFILE_ID only if the flag
    ''' came back True.
    ''' </summary>
    Private Sub EditES()
        If GridDoc.CurrentRowIndex < 0 Then Exit Sub
        Frm788P_ES_JOURNAL_DETAILS.saveFILE_ID = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")).ToString
        Frm788P_ES_JOURNAL_DETAILS.saveFlag_Update_OK = False
        Dim frm As New Frm788P_ES_JOURNAL_DETAILS
        frm.ShowDialog()

        If Frm788P_ES_JOURNAL_DETAILS.saveFlag_Update_OK = False Then Exit Sub

        FillGrid(CInt(Frm788P_ES_JOURNAL_DETAILS.saveFILE_ID), True)
    End Sub

    ''' <summary>
    ''' Edit and delete are offered only when the grid has a current row, and delete never for audit
    ''' users.
    ''' </summary>
    Private Sub CntMnu788P_JOURNAL_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CntMnu788P_JOURNAL.Popup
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

        ' The item text offers the opposite of the current state: Включить when colouring is off,
        ' Отключить when it is on.
        If Priz_Color = False Then
            MnuColorOff.Text = "Включить"
        Else
            MnuColorOff.Text = "Отключить"
        End If
    End Sub

    ''' <summary>
    ''' The grid is rebuilt and redrawn so the changed colour flag takes effect.
    ''' </summary>
    Private Sub MnuColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        Priz_Color = Not Priz_Color
        ' CurrentFILE_ID is passed so the same file stays selected after the rebuild.
        FillGrid(CurrentFILE_ID, False)
        GridDoc.Refresh()
    End Sub

    Private Sub MnuShowLeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuShowLeg.Click
        Dim frm As New FrmLegenda4512U_JOURNAL
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Validates the send date, then maps the edit list index straight to the status code (index 0
    ''' sends "0", index 2 sends "2"), because this list has no blank entry.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim strParamPR_KVITOK As String = "NULL"

        If Check() = False Then Exit Sub

        If cmbPR_KVITOK.SelectedIndex = 0 Then strParamPR_KVITOK = "0"
        If cmbPR_KVITOK.SelectedIndex = 1 Then strParamPR_KVITOK = "1"
        If cmbPR_KVITOK.SelectedIndex = 2 Then strParamPR_KVITOK = "2"

        Save788P(strParamPR_KVITOK)
    End Sub

    ''' <summary>
    ''' Returns True only when a send date is entered and it is not earlier than DATE_F, the current
    ''' row's formation date. Both dates go through FormatDateForEqual, with DATE_F first formatted
    ''' as dd.MM.yyyy. A send date on the formation day passes; one a day earlier is rejected and
    ''' focus moves to tbDATE_O.
    ''' </summary>
    Private Function Check() As Boolean
        Dim flag As Boolean = False

        If tbDATE_O.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата отправления файла.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_O.Focus()
            Exit Function
        End If

        If FormatDateForEqual(Format(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "DATE_F")), "dd.MM.yyyy")) > FormatDateForEqual(tbDATE_O.Text.Trim) Then
            Beep()
            MsgBox("Дата отправления файла не должна быть ранее даты формирования.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_O.Focus()
            Exit Function
        End If

        flag = True
        Return flag
    End Function

    Private Sub Save788P(ByVal pPR_KVITOK As String)
        Dim i_RC As Integer

        Dim tempDS As New DataSet
        ' These initial contents are never sent: buf is added as a parameter only when a notice
        ' path is set, and by then it holds the file's bytes.
        Dim buf() As Byte = {0}

        If Check_UVED() = False Then Exit Sub

        If strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then 'файл с уведомлением задан
            ' The whole notice is read into buf, sized from the stream length. A read error clears
            ' buf, reports it and abandons the save before any database call.
            Dim r As FileStream = New FileStream(strFULLNAME_FILE_FOR_DB.Trim, FileMode.OpenOrCreate, FileAccess.Read)
            buf = New Byte(CInt(r.Length) - 1) {}
            Try
                r.Read(buf, 0, CInt(r.Length))
            Catch ex As IO.IOException
                buf = Nothing
                MsgError("Ошибка при чтении файла с уведомлением:" & vbCrLf & strFULLNAME_FILE_FOR_DB.Trim & vbCrLf & ex.Message & vbCrLf & ex.Source.ToString, "Чтение файла с уведомлением.")
                Exit Sub
            Finally
                r.Close()
            End Try
        End If

        ' Opened explicitly because ExecuteNonQuery, unlike an adapter's Fill, does not open the
        ' connection itself.
        Try
            gConString.Open()

            Dim cmdSP As New SqlCommand

            cmdSP.CommandType = CommandType.StoredProcedure
            cmdSP.CommandText = "P788_ES_ARJ_UPDATE"
            cmdSP.Connection = gConString
            ' @RC is an output parameter; its value, read after execution, chooses the message
            ' below.
            cmdSP.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
            cmdSP.Parameters.Add(New SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
            cmdSP.Parameters.Add(New SqlParameter("@UID", BCCAS.Current.User.UID))
            ' FILE_ID comes from the hidden grid column of the current row; the save button is
            ' enabled only while rows exist.
            cmdSP.Parameters.Add(New SqlParameter("@FILE_ID", CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")))))
            cmdSP.Parameters.Add(New SqlParameter("@PR_KVITOK", pPR_KVITOK))

            ' Empty dates and an absent notice are left out of the call entirely rather than sent
            ' as NULL.
            If tbDATE_O.Text.Trim.Length > 0 Then
                cmdSP.Parameters.Add(New SqlParameter("@DATE_O", Convert_DDdotMMdotYYYY_To_Date(tbDATE_O.Text.Trim)))
            End If
            If tbD_REPLY.Text.Trim.Length > 0 Then
                cmdSP.Parameters.Add(New SqlParameter("@D_REPLY", Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY.Text.Trim)))
            End If
            If strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
                cmdSP.Parameters.Add(New SqlParameter("@REPLY_FILENAME", System.IO.Path.GetFileName(strFULLNAME_FILE_FOR_DB.Trim)))
                cmdSP.Parameters.Add(New SqlParameter("@REPLY", buf))
            End If

            cmdSP.ExecuteNonQuery()
            ' Output values are available only after the command has run, so @RC is read here.
            i_RC = CInt(cmdSP.Parameters("@RC").Value)

            ' Code 10 reports an update error and 15 reports a file missing from the database.
            ' Code 0 reloads the grid on the saved FILE_ID and then confirms. Any other code
            ' produces no message.
            Select Case i_RC
                Case 10
                    MsgError("Ошибка при обновлении информации об архивном файле.", Me.Text)

                Case 15
                    MsgError("Архивный файл не найден в базе данных. Обновите список архивных файлов.", Me.Text)

                Case 0
                    FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), False)
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
            End Select

        Catch ex As Exception
            MsgError("Ошибка при коррекции информации в таблице P788_ES_ARJ." & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
            Exit Sub
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Copies the current grid row into the edit area and prepares its stored notice for viewing
    ''' and resending. CurrentFILE_ID, the chosen-file box and the notice path are reset first, so a
    ''' row without a stored notice leaves nothing to resend. With no current row or an empty grid,
    ''' the fields are cleared through ClearFieldsCurFile.
    ''' </summary>
    Private Sub FillFieldsCurFile()
        CurrentFILE_ID = 0
        tbReplyFile.Text = ""
        strFULLNAME_FILE_FOR_DB = ""

        If GridDoc.CurrentRowIndex >= 0 And GridDocCount > 0 Then
            ' Taken first so the colour toggle and the header-click repaint can return to this
            ' row.
            CurrentFILE_ID = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))

            ' A NULL status leaves the edit list as it was; codes 0, 1 and 2 select Отправлен,
            ' Принят and Не принят at the same indexes.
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

            tbDATE_O.Text = Format(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "DATE_O")), "dd.MM.yyyy")
            ' When D_REPLY is NULL the box is emptied; otherwise the date is shown as dd.MM.yyyy.
            If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))) Then
                tbD_REPLY.Text = ""
            Else
                tbD_REPLY.Text = Format(CDate(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))), "dd.MM.yyyy")
            End If

            ' REPLY has no grid column, so its row is found in DS by FILE_ID through CurRowInDS.
            ' The grid row index cannot be used: sorting the grid changes the order of the view
            ' but not the order of rows in the DataTable.
            If IsDBNull(DS.Tables(0).Rows(CurRowInDS(CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))))).Item("REPLY")) Then
                LblImageInDB.Text = ""
            Else
                ' A non-empty label enables the view and delete buttons through
                ' LblImageInDB_TextChanged; a notice stored without a name is shown as <без
                ' имени>.txt.
                LblImageInDB.Text = "В базе данных есть файл с уведомлением: "
                If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME"))) Then
                    LblImageInDB.Text &= "<без имени>.txt"
                Else
                    LblImageInDB.Text &= GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString
                End If

            End If

            ' Сохранение уведомления в файле
            If Not IsDBNull(DS.Tables(0).Rows(CurRowInDS(CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))))).Item("REPLY")) Then
                Dim tempString As String = ""
                ' The stored bytes are written unchanged to a temp file named after REPLY_FILENAME
                ' through CreateTempFile. If that returns an empty path, nothing is written and
                ' strFULLNAME_FILE_FOR_DB stays empty.
                Dim tempBINARY() As Byte = CType(DS.Tables(0).Rows(CurRowInDS(CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))))).Item("REPLY"), Byte())
                Dim Index As Long = tempBINARY.Length
                tempString = BCCAS.SpecialDirectory.CreateTempFile(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString)
                If tempString.Length <> 0 Then
                    Dim w As FileStream = New FileStream(tempString, FileMode.OpenOrCreate, FileAccess.Write)
                    Try
                        w.Write(tempBINARY, 0, CInt(Index))
                    Catch ex As IO.IOException
                        MsgError("Ошибка при записи файла на диск. " & vbCrLf & ex.Message & vbCrLf & ex.Source.ToString, "Сообщение об ошибке")
                        Exit Sub
                    Finally
                        w.Close()
                    End Try

                    ' The same temp path serves two purposes: btnShowReplyInDB views it, and
                    ' through strFULLNAME_FILE_FOR_DB the next save resends it when no other file
                    ' is chosen.
                    strFULLNAME_FILE_FROM_DB_TEMP = tempString
                    strFULLNAME_FILE_FOR_DB = tempString
                End If

            End If

        Else
            ClearFieldsCurFile()
        End If

    End Sub

    ''' <summary>
    ''' Leaves the edit list with no selection (-1) and empties the label, which disables the
    ''' stored-notice buttons.
    ''' </summary>
    Private Sub ClearFieldsCurFile()
        cmbPR_KVITOK.SelectedIndex = -1
        tbDATE_O.Text = ""
        tbD_REPLY.Text = ""
        tbReplyFile.Text = ""
        LblImageInDB.Text = ""
    End Sub

    ''' <summary>
    ''' Opens the receipt dialog, then reloads on the current FILE_ID. The reload is skipped on an
    ''' empty grid, where there is no current row to read.
    ''' </summary>
    Private Sub btnKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKVITOK.Click
        Dim frm As New Frm788P_ES_KVIT
        frm.ShowDialog()

        If GridDocCount > 0 Then
            Call FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), False)
        End If
    End Sub

    ''' <summary>
    ''' Restores the selection after a header click has sorted the grid. FlagForPaint is set only in
    ''' GridDoc_MouseUp, so ordinary repaints return at once. The row is found again by
    ''' CurrentFILE_ID, the clicked column becomes current, and the flag is cleared so this runs
    ''' once per click.
    ''' </summary>
    Private Sub GridDoc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridDoc.Paint
        If Not FlagForPaint Then Exit Sub 'если перемещение по строкам грида при нажатии мышки, то выход
        If CurrentFILE_ID > 0 Then
            'Установка позиции в гриде на ранее выделенную запись (если CurrentFILE_ID>0)
            PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "FILE_ID", CurrentFILE_ID)
        End If
        GridDoc.CurrentCell = New DataGridCell(GridDoc.CurrentRowIndex, CurrentColumn)
        FlagForPaint = False
    End Sub

    ''' <summary>
    ''' Keeps the position counter and the edit fields in step with every change of current cell,
    ''' including the one made by GridDoc_Paint.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
        FillFieldsCurFile()
    End Sub

    ''' <summary>
    ''' Enter moves to STATUS_MINUS_CHECK only while it is enabled (Принят chosen), otherwise to
    ''' STATUS_NULL; e.Handled stops the key from reaching the combo.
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
    ''' Enter acts as Tab: SelectNextControl moves forward through tab stops, including nested
    ''' controls, and wraps at the end. The same pattern is used for the other filter fields and
    ''' tbDATE_O.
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
    ''' Date boxes pair FiltrInputDate on each text change with FormatInputDate on leaving the box;
    ''' tbDATE_F_END, tbDATE_O and tbD_REPLY use the same pair.
    ''' </summary>
    Private Sub tbDATE_F_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_BEG.LostFocus
        FormatInputDate(tbDATE_F_BEG, True)
    End Sub

    Private Sub tbDATE_F_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_BEG.TextChanged
        FiltrInputDate(tbDATE_F_BEG)
    End Sub
    Private Sub tbDATE_F_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_END.LostFocus
        FormatInputDate(tbDATE_F_END, True)
    End Sub

    Private Sub tbDATE_F_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_END.TextChanged
        FiltrInputDate(tbDATE_F_END)
    End Sub

    ''' <summary>
    ''' Number bounds are passed through FiltrInputNumber on each change, as the date boxes are
    ''' through FiltrInputDate.
    ''' </summary>
    Private Sub tbNUM_F_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNUM_F_BEG.TextChanged
        FiltrInputNumber(tbNUM_F_BEG)
    End Sub

    Private Sub tbNUM_F_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNUM_F_END.TextChanged
        FiltrInputNumber(tbNUM_F_END)
    End Sub

    Private Sub tbDATE_O_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_O.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_O_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.TextChanged
        FiltrInputDate(tbDATE_O)
    End Sub

    Private Sub tbDATE_O_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.LostFocus
        FormatInputDate(tbDATE_O, True)
    End Sub

    ''' <summary>
    ''' STATUS_NULL is the last filter field, so Enter returns focus to the first one, tbNUM_F_BEG.
    ''' </summary>
    Private Sub chkSTATUS_NULL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSTATUS_NULL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbNUM_F_BEG.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Calendar dialog seeded with the box's current text; if sDate comes back empty, the old text
    ''' is kept.
    ''' </summary>
    Private Sub btnMonth_DATE_F_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_F_BEG.Click
        Dim MonthForm As FrmMonth
        MonthForm = New FrmMonth(tbDATE_F_BEG.Text.Trim, False)
        MonthForm.ShowDialog()
        tbDATE_F_BEG.Text = IIf(MonthForm.sDate.Trim.Length > 0, MonthForm.sDate.Trim, tbDATE_F_BEG.Text)
    End Sub

    Private Sub btnMonth_DATE_F_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_F_END.Click
        Dim MonthForm As FrmMonth
        MonthForm = New FrmMonth(tbDATE_F_END.Text.Trim, False)
        MonthForm.ShowDialog()
        tbDATE_F_END.Text = IIf(MonthForm.sDate.Trim.Length > 0, MonthForm.sDate.Trim, tbDATE_F_END.Text)
    End Sub

    Private Sub btnMonth_DATE_O_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_O.Click
        Dim MonthForm As FrmMonth
        MonthForm = New FrmMonth(tbDATE_O.Text.Trim, False)
        MonthForm.ShowDialog()
        tbDATE_O.Text = IIf(MonthForm.sDate.Trim.Length > 0, MonthForm.sDate.Trim, tbDATE_O.Text)
    End Sub

    ''' <summary>
    ''' Only a mouse-up on a column header arms the selection restore in GridDoc_Paint; clicks on
    ''' cells change the current row directly and need no restoring.
    ''' </summary>
    Private Sub GridDoc_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridDoc.MouseUp
        Dim HitTestInfo As DataGrid.HitTestInfo
        HitTestInfo = GridDoc.HitTest(e.X, e.Y)
        If HitTestInfo.Type = DataGrid.HitTestType.ColumnHeader Then
            FlagForPaint = True
            CurrentColumn = HitTestInfo.Column
        End If
    End Sub

#End Region

    ''' <summary>
    ''' The menu item reuses the button's handler through PerformClick.
    ''' </summary>
    Private Sub MnuKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuKVITOK.Click
        btnKVITOK.PerformClick()
    End Sub

    ''' <summary>
    ''' Builds the file filter from the current archive name: the text before its first dot,
    ''' prefixed with UV. For example, ARJ_FILENAME A1234.ARJ gives UVA1234 and a filter for
    ''' UVA1234.TXT, .RTF and .XML, plus an all-files entry. Without a current row, a general
    ''' *.TXT;*.RTF;*.XML filter is used instead.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim DEFEXT As String = ""
        Dim strShortFileName As String = ""
        Dim strShortFileNameUV As String = ""

        If GridDoc.CurrentRowIndex >= 0 Then
            strShortFileName = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "ARJ_FILENAME")).ToString
            strShortFileNameUV = "UV" & strShortFileName.Substring(0, strShortFileName.IndexOf("."))
            DEFEXT = "Text Format (" & strShortFileNameUV & ".TXT;" & strShortFileNameUV & ".RTF;" & strShortFileNameUV & ".XML;)|" & strShortFileNameUV & ".TXT;" & strShortFileNameUV & ".RTF;" & strShortFileNameUV & ".XML|All files (*.*)|*.*"
        Else
            DEFEXT = "Text Format (*.TXT;*.RTF;*.XML)|*.TXT;*.RTF;*.XML|All files (*.*)|*.*"
        End If

        With OpenFileDialog1
            .Title = "Выбор файла с уведомлением о принятии/непринятии "
            .Filter = DEFEXT
            ' gPathToES788P_UVED becomes the start folder only when it is set and the folder
            ' exists; otherwise the dialog keeps its own default.
            If gPathToES788P_UVED.ToString.Trim.Length > 0 AndAlso System.IO.Directory.Exists(gPathToES788P_UVED.ToString) Then
                .InitialDirectory = gPathToES788P_UVED.ToString
            End If
        End With

        If Me.OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            If OpenFileDialog1.FileName.Trim.Length > 0 Then
                tbReplyFile.Text = OpenFileDialog1.FileName.Trim
                ' The chosen path goes into tbReplyFile, which enables viewing through
                ' tbReplyFile_TextChanged; the status and notice date are then pre-filled from the
                ' file's XML.
                AutoFillStatusEM(tbReplyFile.Text)
            End If
        End If

        OpenFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Pre-fills the edit fields from a notice file: the REZ_ARH text selects the status, and
    ''' DATE_UV fills the notice date. A field whose value cannot be read is left unchanged.
    ''' </summary>
    Private Sub AutoFillStatusEM(ByVal FullPathToUved As String)
        Dim tempString As String = ""

        tempString = GetValueFromXML(FullPathToUved, "REZ_ARH")
        If tempString.Trim.Length >= 0 Then
            ' Не принят is tested first because its text also contains принят; in the other order
            ' a rejection would be marked as accepted. In the edit list, index 2 is Не принят and
            ' index 1 is Принят.
            If tempString.Trim.IndexOf("не принят") >= 0 Then
                cmbPR_KVITOK.SelectedIndex = 2
            Else
                If tempString.Trim.IndexOf("принят") >= 0 Then cmbPR_KVITOK.SelectedIndex = 1
            End If
        End If

        ' The notice date replaces tbD_REPLY only when CheckDatDDMMYYYY accepts it.
        tempString = GetValueFromXML(FullPathToUved, "DATE_UV")
        If tempString.Trim.Length > 0 Then
            If CheckDatDDMMYYYY(tempString) = True Then
                tbD_REPLY.Text = SetDotForDate(tempString)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the trimmed text of element UV/Tag, or an empty string on any failure. The file is
    ''' read into a DataSet with ReadXmlSchema and ReadXml and then into an XmlDocument; an
    ''' exception in any of these steps shows a message and returns empty. A missing element, or an
    ''' empty REZ_ARH or DATE_UV, also shows a message. Each failure raises its own box, so one bad
    ''' file can show two during AutoFillStatusEM.
    ''' </summary>
    Private Function GetValueFromXML(ByVal XmlFile As String, ByVal Tag As String) As String
        Dim tempDS As New DataSet
        Dim tempDoc As XmlDocument = New XmlDocument
        Dim nodeELEM As XmlNode

        ' With no resolver, XmlDocument.Load does not fetch external DTDs or entities referenced
        ' by the file.
        tempDoc.XmlResolver = Nothing

        ' Set to empty first, so every early exit below returns an empty string.
        GetValueFromXML = ""

        Try
            tempDS.ReadXmlSchema(XmlFile)
            tempDS.ReadXml(XmlFile)
            tempDoc.Load(XmlFile)

        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать XML-файл " & XmlFile & vbCrLf & ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            tempDS.Clear()
            Exit Function
        End Try

        Try
            ' The path is relative to the document node, so it matches only when the root element
            ' is UV.
            nodeELEM = tempDoc.SelectSingleNode("UV" & "/" & Tag)

            If nodeELEM Is Nothing Then
                MsgBox("Ошибка! Не найден тэг <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                ' Exit Try leaves the block with the return value still empty.
                Exit Try
            End If

            Select Case Tag

                Case "REZ_ARH"
                    If nodeELEM.InnerText.Trim.Length > 0 Then
                        GetValueFromXML = nodeELEM.InnerText.Trim
                    Else
                        MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Exit Try
                    End If

                Case "DATE_UV"
                    If nodeELEM.InnerText.Trim.Length > 0 Then
                        ' DATE_UV values pass through ChangeSepDateToDot before being returned;
                        ' other tags are returned as trimmed text.
                        GetValueFromXML = ChangeSepDateToDot(nodeELEM.InnerText.Trim)
                    Else
                        MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Exit Try
                    End If

                Case Else
                    GetValueFromXML = nodeELEM.InnerText.Trim
            End Select

        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать выбранный XML-файл." & vbCrLf & ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        End Try
    End Function

    ''' <summary>
    ''' Searches DS row by row for this FILE_ID and returns the index of the first match. When no
    ''' row matches, the function returns its default 0, which is the first row.
    ''' </summary>
    Private Function CurRowInDS(ByVal FILE_ID As Integer) As Integer
        For i As Integer = 0 To DS.Tables(0).Rows.Count - 1
            If DS.Tables(0).Rows(i).Item("FILE_ID") = FILE_ID Then
                CurRowInDS = i
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Path of the temp copy of the current row's stored notice, set by FillFieldsCurFile. Unlike
    ''' strFULLNAME_FILE_FOR_DB, it is not reset for a row without a notice; there, the empty label
    ''' keeps btnShowReplyInDB disabled instead.
    ''' </summary>
    Dim strFULLNAME_FILE_FROM_DB_TEMP As String = ""
    Private Sub btnShowReply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReply.Click
        ' Opens the chosen file through ShowByViewerFromReestr; the button is enabled only while
        ' that file exists.
        ShowByViewerFromReestr(tbReplyFile.Text.Trim, Me.Handle, False)
    End Sub

    Private Sub btnShowReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReplyInDB.Click
        If strFULLNAME_FILE_FROM_DB_TEMP.Trim.Length > 0 Then
            ShowByViewerFromReestr(strFULLNAME_FILE_FROM_DB_TEMP.Trim, Me.Handle, False)
        End If
    End Sub


    Private Sub btnDelReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelReplyInDB.Click
        If Question("Вы действительно хотите удалить из базы данных файл с уведомлением о принятии/непринятии архивного файла ?", Me.Text, True) <> DialogResult.Yes Then Exit Sub

        DeleteReplyFromDB()
    End Sub

    Private Sub DeleteReplyFromDB()
        Dim sqlStr As String
        Dim da As System.Data.SqlClient.SqlDataAdapter
        Dim oldDS As New DataSet

        Try
            sqlStr = "EXECUTE P788_ES_ARJ_DELETE_REPLY " & _
                        "@BANK_ID	      = @BANK_ID" & _
                        ", @FILE_ID          = @FILE_ID" & _
                        ", @UID              = @UID" & _
                        ", @RC               = 0"

            da = New SqlDataAdapter(sqlStr, gConString)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            da.SelectCommand.Parameters.AddWithValue("@FILE_ID", GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")))
            da.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(oldDS)

            ' Taken from row 0 of the first result table; if the procedure returns no row, the
            ' exception is reported by the handler below.
            Dim retCode As Integer = oldDS.Tables(0).Rows(0).Item("RC")

            Select Case retCode
                Case 0
                    FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), False)
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                    ' Cleared after the reload so a later save cannot send the removed notice
                    ' again from its temp copy.
                    strFULLNAME_FILE_FOR_DB = ""

                Case 10
                    MsgError("Ошибка при удалении из базы данных файла c уведомлением о принятии/непринятии архивного файла.", "Удаление из базы данных файла с уведомлением о принятии/непринятии архивного файла")
                    Exit Sub

                Case 15
                    MsgError("Архивный файл не найден. Обновите список архивных файлов.", "Удаление из базы данных файла с уведомлением о принятии/непринятии архивного файла")
                    Exit Sub
            End Select

        Catch ex As Exception
            MsgError("Ошибка при удалении из базы данных файла с уведомлением о принятии/непринятии архивного файла." & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
            Exit Sub

        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Full path of the notice to send with the next save: either the temp copy of the stored
    ''' notice set by FillFieldsCurFile, or a chosen file placed here by Check_UVED. Empty means no
    ''' notice is sent.
    ''' </summary>
    Dim strFULLNAME_FILE_FOR_DB As String = ""
    ''' <summary>
    ''' Returns False only when a file is named in tbReplyFile but does not exist; focus then moves
    ''' to the browse button. An existing file replaces any temp copy in strFULLNAME_FILE_FOR_DB,
    ''' while an empty box keeps it, so a save without a chosen file resends the stored notice.
    ''' </summary>
    Private Function Check_UVED() As Boolean
        If tbReplyFile.Text.Trim.Length > 0 Then
            If Not System.IO.File.Exists(tbReplyFile.Text.Trim) Then
                Beep()
                MsgBox("Указанный файл с уведомлением о принятии/непринятии архивного файла не найден.", MsgBoxStyle.Exclamation, Text)
                BtnFolderBrowser.Focus()
                Return False
            End If
            strFULLNAME_FILE_FOR_DB = tbReplyFile.Text.Trim
        End If

        Return True
    End Function


    ''' <summary>
    ''' The view button follows the box: it is enabled only for a non-empty path to an existing
    ''' file, checked on every edit.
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
    ''' The label text decides both buttons: they are enabled exactly when FillFieldsCurFile has
    ''' found a stored notice for the current row; audit users never get delete.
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

#Region " tbD_REPLY "

    ''' <summary>
    ''' Enter moves from the notice date straight to the status list.
    ''' </summary>
    Private Sub tbD_REPLY_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbPR_KVITOK.Focus()
        End If
    End Sub

    Private Sub tbD_REPLY_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY.LostFocus
        FormatInputDate(tbD_REPLY, True)
    End Sub

    Private Sub tbD_REPLY_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY.TextChanged
        FiltrInputDate(tbD_REPLY)
    End Sub

#End Region

    ''' <summary>
    ''' Opens Frm788P_ES_ARJ_KVIT and then, like btnKVITOK_Click, reloads on the current FILE_ID
    ''' when the grid has rows.
    ''' </summary>
    Private Sub btnUV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUV.Click
        Dim frm As New Frm788P_ES_ARJ_KVIT
        frm.ShowDialog()

        If GridDocCount > 0 Then
            Call FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), False)
        End If
    End Sub

 End Class

' Shows a journal of archive files with their 788P requests, and lets the user correct the status,
' dispatch date and notification file of the selected file. Filter fields feed FillGrid, which
' runs P788_QUERY_ARJ_SELECT into the form-level DataSet DS and rebuilds the shared table style
' ts. Columns are then found by name through ts and tsColumnsCount, so every row lookup depends on
' FillGrid having run first. Moving to another row calls FillFieldsCurFile, which fills the edit
' fields and writes any stored notification to a temp file. Saving goes through Check, Check_UVED
' and Save788P to P788_QUERY_ARJ_UPDATE. Save and most of the dialogs reload the grid positioned
' on the same FILE_ID.
#Region "Imports"
Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml

#End Region ' Imports

Public Class Frm788P_ZAPROS_JOURNAL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A single table style is reused by every FillGrid call: it is cleared, refilled and re-added
    ''' each time. TSGrids.GetColNumberByName searches it, so column lookups by name give valid
    ''' results only after a load has built it.
    ''' </summary>
    Dim ts As New System.Windows.Forms.DataGridTableStyle
    ''' <summary>
    ''' Number of column styles added to ts in the last load. It is passed with ts to every column
    ''' lookup and to PositionInGrid. Only result columns named in FillGrid's Select Case get a
    ''' style, so it can be smaller than the column count of the result.
    ''' </summary>
    Dim tsColumnsCount As Integer = 0

#Region "Объявление переменных"
    ''' <summary>
    ''' Row count of the last result, zero when the grid is empty. It gates the edit buttons, the
    ''' field fill and the reloads after the dialogs close.
    ''' </summary>
    Dim GridDocCount As Integer = 0
    ''' <summary>
    ''' Colouring flag passed to each column style. The context menu toggles it, and every later
    ''' FillGrid builds its styles with the current value.
    ''' </summary>
    Dim Priz_Color As Boolean = True
    ''' <summary>
    ''' Set only by a MouseUp on a column header and consumed once by the next Paint, which then
    ''' restores the selected row after the grid re-sorts.
    ''' </summary>
    Dim FlagForPaint As Boolean = False ' - при открытии работника повторное перерисовывание запрещено
    ''' <summary>
    ''' Header column from the last header click. Paint makes it the current cell after the row is
    ''' restored.
    ''' </summary>
    Dim CurrentColumn As Integer ' - текущий столбец
    ''' <summary>
    ''' FILE_ID of the row shown in the edit fields, or 0 when there is none. Paint uses it to find
    ''' the same record again after sorting.
    ''' </summary>
    Dim CurrentFILE_ID As Integer
    ''' <summary>
    ''' Result of P788_QUERY_ARJ_SELECT, held in table "788P". FillGrid fills it, the grid is bound
    ''' to it, and FillFieldsCurFile and CurRowInDS read it directly for the REPLY column, which has
    ''' no grid style.
    ''' </summary>
    Dim DS As New DataSet
    ''' <summary>
    ''' Path of the temp copy of the current row's stored notification. btnShowReplyInDB opens it,
    ''' and FillFieldsCurFile sets it only after the copy has been written successfully.
    ''' </summary>
    Dim strFULLNAME_FILE_FROM_DB_TEMP As String = ""
    Dim strFULLNAME_FILE_FOR_DB As String = ""
#End Region ' Объявление переменных

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The Windows Forms designer creates the controls in InitializeComponent before any handler
    ''' runs.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Prepares both status combos and disables the row-dependent buttons until a row exists. It
    ''' then loads the journal with every filter empty, and the auditor rule is applied again here.
    ''' </summary>
    Private Sub Frm788_JOURNAL_Load _
       (ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles MyBase.Load

        ' The blank first item means no status filter. FillGrid maps indices 1, 2 and 3 to the
        ' codes "0", "1" and "2", so index 0 leaves the parameter as DBNull.
        cmbPR_KVITOK_USL.Items.Clear()
        cmbPR_KVITOK_USL.Items.Add("")
        cmbPR_KVITOK_USL.Items.Add("Отправлен")
        cmbPR_KVITOK_USL.Items.Add("Принят")
        cmbPR_KVITOK_USL.Items.Add("Не принят")
        cmbPR_KVITOK_USL.SelectedIndex = 0

        ' The edit combo has no blank item, so its indices 0 to 2 match the codes "0" to "2" one
        ' to one, both when saving and when FillFieldsCurFile loads a row.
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

        ' pID 0 asks for no particular row. pFlagShowMsg False keeps an empty journal from showing
        ' a message when the form opens.
        FillGrid(0, False)

        ' Auditors may not save or delete a stored reply. FillGrid re-enables btnSave when rows
        ' exist and then repeats this block, so the rule holds after every load.
        If BCCAS.Current.User.IsAUDIT Then
            Me.btnDelReplyInDB.Enabled = False
            Me.btnSave.Enabled = False
        End If

        tbNUM_F_BEG.Focus()

        '----------------------------------------------------------------
        'назначение Bold всех Label внутри формы
        Dim NewControl As Control = Me
        ' Every Label in the form's control tree is made bold.
        Common.SetLabelsBold(NewControl) ' установка признака Bold для всех label внутри формы

    End Sub
    ' Проверка корректности условий отбора
    '---------------------------------------------------------------------
    Private Function CheckUslOtbora() As Boolean

        ' The function stays False until both range checks pass. A range is checked only when both
        ' of its bounds are filled, so a single bound always passes.
        CheckUslOtbora = False

        If tbNUM_F_BEG.Text.Trim.Length <> 0 And tbNUM_F_END.Text.Trim.Length <> 0 Then
            ' The bounds are compared as integers: a start of "5" and an end of "3" is rejected
            ' and focus returns to the start field, while equal bounds are accepted.
            If CInt(tbNUM_F_BEG.Text.Trim) > CInt(tbNUM_F_END.Text.Trim) Then
                Beep()
                MsgBox("Неверный диапазон Порядкового номера архивного файла за день.", MsgBoxStyle.Exclamation, Me.Text)
                tbNUM_F_BEG.Focus()
                Exit Function
            End If
        End If

        If tbDATE_F_BEG.Text.Trim.Length <> 0 And tbDATE_F_END.Text.Trim.Length <> 0 Then
            ' Dates are compared through Common.FormatDateForEqual on both sides. A start after
            ' the end is rejected in the same way as the number range.
            If Common.FormatDateForEqual(tbDATE_F_BEG.Text) > Common.FormatDateForEqual(tbDATE_F_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_F_BEG.Focus()
                Exit Function
            End If
        End If

        CheckUslOtbora = True

    End Function ' Проверка корректности условий отбора

    Private Sub btnClose_Click _
      (ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles btnClose.Click
        Me.Close()
    End Sub

    ' Заполнение грида
    '=======================================================

    Private Sub FillGrid _
      (ByVal pID As Integer, ByVal pFlagShowMsg As Boolean)

        ' Rebuilds the whole journal from the filter fields. It clears the old state, calls the
        ' procedure, restyles the grid, moves to the row with FILE_ID = pID and refreshes the edit
        ' fields and buttons. pFlagShowMsg True reports an empty result, which only the
        ' user-started calls request.
        Try

            Dim i As Integer

            ' Clearing first keeps the previous row's values off the form if the query fails or
            ' returns nothing.
            ClearFieldsCurFile()

            GridDoc.CaptionVisible = False
            GridDoc.CaptionText = ""

            LbCount.Text = ""
            GridDocCount = 0

            ' The grid is unbound before DS is cleared and refilled, and it is bound again only
            ' after Fill succeeds.
            GridDoc.DataSource = Nothing
            GridDoc.TableStyles.Clear()

            ' Every filter starts as DBNull, so an empty box sends NULL to the procedure rather
            ' than an empty string.
            Dim sNUM_F_BEG As Object = DBNull.Value
            Dim sNUM_F_END As Object = DBNull.Value
            Dim sDATE_F_BEG As Object = DBNull.Value
            Dim sDATE_F_END As Object = DBNull.Value
            Dim sPR_KVITOK As Object = DBNull.Value
            Dim sCOUNT_ES_ERROR As Object = DBNull.Value
            Dim sSTATUS_NULL As Object = DBNull.Value

            ' The number bounds go to the procedure as trimmed text, not as integers.
            If tbNUM_F_BEG.Text.Trim.Length > 0 Then
                sNUM_F_BEG = tbNUM_F_BEG.Text.Trim
            End If

            If tbNUM_F_END.Text.Trim.Length > 0 Then
                sNUM_F_END = tbNUM_F_END.Text.Trim
            End If

            If tbDATE_F_BEG.Text.Trim.Length > 0 Then
                ' Dates typed as dd.MM.yyyy are converted to Date values before they are bound.
                sDATE_F_BEG = Common.Convert_DDdotMMdotYYYY_To_Date(tbDATE_F_BEG.Text.Trim)
            End If

            If tbDATE_F_END.Text.Trim.Length > 0 Then
                sDATE_F_END = Common.Convert_DDdotMMdotYYYY_To_Date(tbDATE_F_END.Text.Trim)
            End If

            ' For example, choosing "Принят" (index 2) sends "1", and "Не принят" (index 3) sends
            ' "2".
            If cmbPR_KVITOK_USL.SelectedIndex = 1 Then
                sPR_KVITOK = "0"
            End If

            If cmbPR_KVITOK_USL.SelectedIndex = 2 Then
                sPR_KVITOK = "1"
            End If

            If cmbPR_KVITOK_USL.SelectedIndex = 3 Then
                sPR_KVITOK = "2"
            End If

            ' 1 is sent only when the box is ticked, and the box can only be ticked while the
            ' status filter is "Принят".
            If Me.chkSTATUS_MINUS_CHECK.Checked Then
                sCOUNT_ES_ERROR = 1
            End If

            '-- новый вариант отбора статус = Отправлено и по нему нет ни одной квитанции
            If Me.chkSTATUS_NULL.Checked Then
                ' Sent as 1 only when ticked; unticked it stays NULL.
                sSTATUS_NULL = 1
            End If

            ' Создание запроса
            '-----------------

            Dim sSQL As String

            ' Named EXECUTE text: each procedure argument is bound to a SqlParameter of the same
            ' name, so the user's values travel as parameters and never become part of the SQL
            ' text.
            sSQL = "EXECUTE P788_QUERY_ARJ_SELECT" & " " & _
                    " @BANK_ID              = @BANK_ID," & _
                    "  @NUM_F_BEG            = @NUM_F_BEG," & _
                    "  @NUM_F_END            = @NUM_F_END," & _
                    "  @DATE_F_BEG           = @DATE_F_BEG," & _
                    "  @DATE_F_END           = @DATE_F_END," & _
                    "  @PR_KVITOK            = @PR_KVITOK," & _
                    "  @STATUS_MINUS_CHECK   = @STATUS_MINUS_CHECK," & _
                    "  @STATUS_NULL          = @STATUS_NULL"

            ' The adapter opens the connection for Fill if it is closed and closes it again. The
            ' Finally block below closes it as well.
            Dim da As New System.Data.SqlClient.SqlDataAdapter(sSQL, Common.gConString)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", Common.gBANK_ID)
            da.SelectCommand.Parameters.AddWithValue("@NUM_F_BEG", sNUM_F_BEG)
            da.SelectCommand.Parameters.AddWithValue("@NUM_F_END", sNUM_F_END)
            da.SelectCommand.Parameters.AddWithValue("@DATE_F_BEG", sDATE_F_BEG)
            da.SelectCommand.Parameters.AddWithValue("@DATE_F_END", sDATE_F_END)
            da.SelectCommand.Parameters.AddWithValue("@PR_KVITOK", sPR_KVITOK)
            da.SelectCommand.Parameters.AddWithValue("@STATUS_MINUS_CHECK", sCOUNT_ES_ERROR)
            da.SelectCommand.Parameters.AddWithValue("@STATUS_NULL", sSTATUS_NULL)
            ' Clearing DS removes the previous rows, so Fill replaces table "788P" instead of
            ' appending to it.
            DS.Clear()

            da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            ' The table name "788P" must match both DataMember and ts.MappingName, or the grid
            ' ignores the style.
            da.Fill(DS, "788P")

            GridDoc.Enabled = True

            GridDoc.DataSource = DS
            GridDoc.DataMember = "788P"

            ' The count restarts because every column style is rebuilt below.
            tsColumnsCount = 0

            ts.GridColumnStyles.Clear()

            ts.AllowSorting = True
            ' The grid only displays; changes go through the edit fields below it or through the
            ' details dialog.
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ts.MappingName = "788P"
            ts.RowHeadersVisible = True

            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold _
       , GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = System.Drawing.Color.LightGray
            ts.BackColor = System.Drawing.Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            ' Tables(0) is the "788P" table just filled.
            GridDocCount = DS.Tables(0).Rows.Count
            ' Shows position and total, for example "3 / 12" on the third of twelve rows, and "0 /
            ' 0" when there are none.
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & _
                                                       GridDocCount.ToString

            ' Установка стиля таблицы
            '------------------------

            Dim col_TextBox As ClsStyle4512U_JOURNAL

            ' Стиль всей таблицы
            For i = 0 To DS.Tables(0).Columns.Count - 1

                ' A fresh style object is made for every result column, and each one gets the
                ' PR_KVITOK column and the current colour flag. A column not named in the Select
                ' Case gets no style and is not shown.
                col_TextBox = New ClsStyle4512U_JOURNAL
                col_TextBox.Style4512U_JOURNAL("PR_KVITOK", GridDoc, Priz_Color)
                col_TextBox.ReadOnly = True
                col_TextBox.NullText = ""
                col_TextBox.Alignment = HorizontalAlignment.Left

                ' BANK_ID, FILE_ID, ARJ_PATH and PR_KVITOK have width 0. They stay hidden but
                ' remain in ts, so their values can still be read by column name.
                Select Case DS.Tables(0).Columns(i).ColumnName.Trim
                    Case "BANK_ID"
                        col_TextBox.HeaderText = ""
                        col_TextBox.MappingName = "BANK_ID"
                        col_TextBox.Width = 0
                        ts.GridColumnStyles.Add(col_TextBox)
                        tsColumnsCount += 1
                    ' FILE_ID is the key for every lookup here: positioning, deletion, editing,
                    ' saving and CurRowInDS.
                    Case "FILE_ID"
                        col_TextBox.HeaderText = ""
                        col_TextBox.MappingName = "FILE_ID"
                        col_TextBox.Width = 0
                        ts.GridColumnStyles.Add(col_TextBox)
                        tsColumnsCount += 1
                    Case "NUM_F"
                        col_TextBox.HeaderText = "Номер" & vbCrLf & "файла" & vbCrLf & "за день"
                        col_TextBox.MappingName = "NUM_F"
                        col_TextBox.Width = 80
                        col_TextBox.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(col_TextBox)
                        tsColumnsCount += 1
                    Case "DATE_F"
                        col_TextBox.HeaderText = "Дата" & vbCrLf & "формирования" & vbCrLf & "файла"
                        col_TextBox.MappingName = "DATE_F"
                        col_TextBox.Width = 110
                        col_TextBox.Alignment = HorizontalAlignment.Center
                        ' This format changes only how DATE_F is shown. Check reads the same cell
                        ' and formats it again as dd.MM.yyyy before comparing.
                        col_TextBox.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(col_TextBox)
                        tsColumnsCount += 1
                    Case "DATE_O"
                        col_TextBox.HeaderText = "Дата" & vbCrLf & "отправки" & vbCrLf & "файла в ЦБ"
                        col_TextBox.MappingName = "DATE_O"
                        col_TextBox.Width = 110
                        col_TextBox.Alignment = HorizontalAlignment.Center
                        col_TextBox.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(col_TextBox)
                        tsColumnsCount += 1
                    Case "ARJ_FILENAME"
                        col_TextBox.HeaderText = "Имя" & vbCrLf & "архивного" & vbCrLf & "файла"
                        col_TextBox.MappingName = "ARJ_FILENAME"
                        col_TextBox.Width = 210
                        ts.GridColumnStyles.Add(col_TextBox)
                        tsColumnsCount += 1
                    Case "COUNT_ES"
                        col_TextBox.HeaderText = "Всего запросов" & vbCrLf & "в" & vbCrLf & "файле"
                        col_TextBox.MappingName = "COUNT_ES"
                        col_TextBox.Width = 100
                        col_TextBox.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(col_TextBox)
                        tsColumnsCount += 1
                    Case "COUNT_ES_SEND"
                        col_TextBox.HeaderText = "Всего запросов " & vbCrLf & "в файле со статусом" & vbCrLf & "Отправлено"
                        col_TextBox.MappingName = "COUNT_ES_SEND"
                        col_TextBox.Width = 130
                        col_TextBox.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(col_TextBox)
                        tsColumnsCount += 1
                    Case "COUNT_ES_ACSEPT"
                        col_TextBox.HeaderText = "Всего запросов " & vbCrLf & "в файле со статусом" & vbCrLf & "Получено" & vbCrLf & "ЭС с ДТ"
                        col_TextBox.MappingName = "COUNT_ES_ACSEPT"
                        col_TextBox.Width = 130
                        col_TextBox.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(col_TextBox)
                        tsColumnsCount += 1
                    Case "COUNT_ES_ERROR"
                        col_TextBox.HeaderText = "Всего запросов " & vbCrLf & "в файле со статусом" & vbCrLf & "Получено" & vbCrLf & "Уведомление"
                        col_TextBox.MappingName = "COUNT_ES_ERROR"
                        col_TextBox.Width = 130
                        col_TextBox.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(col_TextBox)
                        tsColumnsCount += 1
                    Case "PR_KVITOK_NAME"
                        col_TextBox.HeaderText = "Статус" & vbCrLf & "архивного" & vbCrLf & "файла"
                        col_TextBox.MappingName = "PR_KVITOK_NAME"
                        col_TextBox.Width = 150
                        col_TextBox.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(col_TextBox)
                        tsColumnsCount += 1
                    Case "ARJ_PATH"
                        col_TextBox.HeaderText = "Путь к" & vbCrLf & "архивному" & vbCrLf & "файлу"
                        col_TextBox.MappingName = "ARJ_PATH"
                        col_TextBox.Width = 0
                        ts.GridColumnStyles.Add(col_TextBox)
                        tsColumnsCount += 1
                    Case "STATUS_CHECK_DESCR"
                        col_TextBox.HeaderText = "Наличие" & vbCrLf & "Уведомлений" & vbCrLf & "о невозможности" & vbCrLf & "направления ДТ"
                        col_TextBox.MappingName = "STATUS_CHECK_DESCR"
                        col_TextBox.Width = 180
                        ts.GridColumnStyles.Add(col_TextBox)
                        tsColumnsCount += 1
                    ' PR_KVITOK is hidden but read by FillFieldsCurFile to select the matching
                    ' status in cmbPR_KVITOK.
                    Case "PR_KVITOK"
                        col_TextBox.HeaderText = ""
                        col_TextBox.MappingName = "PR_KVITOK"
                        col_TextBox.Width = 0
                        col_TextBox.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(col_TextBox)
                        tsColumnsCount += 1
                    Case "DKOR"
                        col_TextBox.HeaderText = "Дата" & vbCrLf & "корректировки"
                        col_TextBox.MappingName = "DKOR"
                        col_TextBox.Width = 110
                        col_TextBox.Alignment = HorizontalAlignment.Center
                        col_TextBox.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(col_TextBox)
                        tsColumnsCount += 1
                    Case "UID_NAME"
                        col_TextBox.HeaderText = "Пользователь," & vbCrLf & "выполнявший" & vbCrLf & "корректировку"
                        col_TextBox.MappingName = "UID_NAME"
                        col_TextBox.Width = 110
                        col_TextBox.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(col_TextBox)
                        tsColumnsCount += 1
                    ' REPLY_FILENAME is shown and also supplies the label text and the temp file
                    ' name in FillFieldsCurFile.
                    Case "REPLY_FILENAME"
                        col_TextBox.HeaderText = "Имя" & vbCrLf & "файла" & vbCrLf & "уведомления"
                        col_TextBox.MappingName = "REPLY_FILENAME"
                        col_TextBox.Width = 220
                        col_TextBox.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(col_TextBox)
                        tsColumnsCount += 1
                    ' D_REPLY is read back into tbD_REPLY whenever the row changes.
                    Case "D_REPLY"
                        col_TextBox.HeaderText = "Дата" & vbCrLf & "формирования" & vbCrLf & "уведомления"
                        col_TextBox.MappingName = "D_REPLY"
                        col_TextBox.Width = 110
                        col_TextBox.Alignment = HorizontalAlignment.Center
                        col_TextBox.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(col_TextBox)
                        tsColumnsCount += 1
                End Select
            Next
            ' The REPLY column has no style, so the grid cannot reach it. FillFieldsCurFile takes
            ' it from DS instead.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()

            ' FILE_ID - вычисление текущей позиции в гриде
            '---------------------------------------------
            Common.PositionInGrid(Me.Name, 0, GridDoc, _
                                  GridDocCount, ts, tsColumnsCount, "FILE_ID", pID)

            ' This runs after PositionInGrid, so the fields show the row that was just selected
            ' for pID.
            FillFieldsCurFile()

            ' Edit, delete and save are offered only when rows exist.
            If GridDocCount > 0 Then
                btnEdit.Enabled = True
                btnDel.Enabled = True
                btnSave.Enabled = True
            Else
                btnEdit.Enabled = False
                btnDel.Enabled = False
                btnSave.Enabled = False
                ' The message appears only for user-started loads: Select, Clear and a reload
                ' after an edit.
                If pFlagShowMsg Then
                    MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
                End If
            End If

            '-- AUDITOR
            If BCCAS.Current.User.IsAUDIT Then
                ' Applied after the enabling above, so auditors never keep delete or save.
                btnDelReplyInDB.Enabled = False
                btnDel.Enabled = False
                btnSave.Enabled = False
            End If

        Catch ex As Exception
            ' The full exception text, including the stack, goes into the message.
            Common.MsgError("Ошибка при отборе архивных файлов." _
                            & Chr(13) & Chr(10) & ex.ToString, Me.Text)
        Finally
            ' The shared connection is closed whether the load succeeds or fails.
            Common.gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The "minus check" filter only applies together with "Принят". Choosing anything else unticks
    ''' and disables it, so FillGrid never sends it with another status.
    ''' </summary>
    Private Sub cmbPR_KVITOK_USL_SelectedIndexChanged _
     (ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles cmbPR_KVITOK_USL.SelectedIndexChanged

        If cmbPR_KVITOK_USL.SelectedIndex = 2 Then
            chkSTATUS_MINUS_CHECK.Enabled = True
        Else
            chkSTATUS_MINUS_CHECK.Checked = False
            chkSTATUS_MINUS_CHECK.Enabled = False
        End If

    End Sub 'cmbPR_KVITOK_USL_SelectedIndexChanged

    Private Sub btnSelect_Click _
      (ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles btnSelect.Click

        ' The grid is emptied before the criteria are validated, so invalid criteria leave an
        ' empty journal rather than stale rows.
        btnEdit.Enabled = False
        btnDel.Enabled = False

        GridDoc.DataSource = Nothing
        GridDoc.TableStyles.Clear()
        GridDocCount = 0
        LbCount.Text = ""

        ' Проверка корректности условий отбора
        If CheckUslOtbora() Then
            ' True, so an empty result is reported to the user.
            FillGrid(0, True)
        End If

    End Sub

    Private Sub btnClear_Click _
      (ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles btnClear.Click

        ' Setting the status combo to index 0 raises SelectedIndexChanged, which also disables the
        ' minus-check box.
        tbNUM_F_BEG.Text = ""
        tbNUM_F_END.Text = ""
        tbDATE_F_BEG.Text = ""
        tbDATE_F_END.Text = ""
        cmbPR_KVITOK_USL.SelectedIndex = 0
        chkSTATUS_MINUS_CHECK.Checked = False
        chkSTATUS_NULL.Checked = False

        ' Reruns the selection with every filter empty, so the full journal reloads.
        btnSelect_Click(sender, e)

    End Sub

    Private Sub btnEdit_Click _
      (ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles btnEdit.Click

        ' The button, the grid double-click and the context menu item all route to EditZAPROS.
        EditZAPROS()

    End Sub

    ' Удаление архивного файла
    '----------------------------------------------------------------------
    Private Sub DelZAPROS()

        Dim MsgResult As DialogResult

        ' CurrentRowIndex is -1 when the grid has no row, and nothing is deleted then.
        If GridDoc.CurrentRowIndex >= 0 Then
            MsgResult = BCCAS.Message.Question("Вы действительно хотите удалить текущий архивный файл из Журнала регистрации?", Me.Text, True)
            If MsgResult <> DialogResult.Yes Then
                Exit Sub
            Else

                ' The deletion is done by Frm788P_ZAPROS_ARJ.DeleteNUM_F, given the row's FILE_ID
                ' as text. The reload uses pID 0 because that record no longer exists.
                Frm788P_ZAPROS_ARJ.DeleteNUM_F(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, _
                                                              tsColumnsCount, _
                                                              "FILE_ID")).ToString)
                FillGrid(0, False)

            End If
        End If

    End Sub

    Private Sub btnDel_Click _
      (ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles btnDel.Click

        ' The button and the context menu item share the same confirmation and deletion path.
        DelZAPROS()

    End Sub

    Private Sub GridDoc_DoubleClick _
      (ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles GridDoc.DoubleClick

        EditZAPROS()

    End Sub

    Private Sub MnuDel_Click _
      (ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles MnuDel.Click

        DelZAPROS()

    End Sub 'MnuDel_Click

    Private Sub MnuEdit_Click _
      (ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles MnuEdit.Click

        EditZAPROS()

    End Sub 'MnuEdit_Click

    Private Sub EditZAPROS()

        ' The details form receives the record through its shared members. The flag is reset
        ' before showing so that a True left from an earlier edit cannot cause a reload.
        If GridDoc.CurrentRowIndex >= 0 Then

            Frm788P_ZAPROS_JOURNAL_DETAILS.saveFILE_ID = GridDoc.Item(GridDoc.CurrentRowIndex, _
                                                                              TSGrids.GetColNumberByName(ts, _
                                                                                                        tsColumnsCount, _
                                                                                                        "FILE_ID")).ToString
            Frm788P_ZAPROS_JOURNAL_DETAILS.saveFlag_Update_OK = False

            Dim Frm As New Frm788P_ZAPROS_JOURNAL_DETAILS
            ' Modal, so the lines below run only after the details form closes.
            Frm.ShowDialog()

            ' Обновление таблицы
            If Frm788P_ZAPROS_JOURNAL_DETAILS.saveFlag_Update_OK Then
                ' Reloads only when the details form reports a successful update, and selects the
                ' edited FILE_ID read back from the shared member.
                FillGrid(CInt(Frm788P_ZAPROS_JOURNAL_DETAILS.saveFILE_ID), True)
            End If

        End If

    End Sub

    Private Sub CntMnu788P_JOURNAL_Popup _
      (ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles CntMnu788P_JOURNAL.Popup

        ' Edit and delete are enabled only when a current row exists, and the auditor check below
        ' can still disable delete.
        MnuEdit.Enabled = False
        MnuDel.Enabled = False
        If GridDoc.CurrentRowIndex >= 0 Then
            MnuEdit.Enabled = True
            MnuDel.Enabled = True
        End If

        '-- AUDITOR
        If BCCAS.Current.User.IsAUDIT Then
            MnuDel.Enabled = False
        End If

        MnuColor.Enabled = True

        ' The menu text names the opposite of the current state: "Отключить" while colouring is
        ' on.
        If Priz_Color = False Then
            MnuColorOff.Text = "Включить"
        Else
            MnuColorOff.Text = "Отключить"
        End If

    End Sub

    Private Sub MnuColorOff_Click _
      (ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles MnuColorOff.Click

        ' FillGrid adds only ClsStyle4512U_JOURNAL styles, so the type test below matches every
        ' style built there.
        Priz_Color = Not Priz_Color
        ' The column styles keep the flag they were built with, so each gets the new one.
        For Each cs As DataGridColumnStyle In ts.GridColumnStyles
            If TypeOf cs Is ClsStyle4512U_JOURNAL Then CType(cs, ClsStyle4512U_JOURNAL).Style4512U_JOURNAL("PR_KVITOK", GridDoc, Priz_Color)
        Next
        ' Redraws the grid with the updated styles without reloading data.
        GridDoc.Refresh()

    End Sub


    Private Sub MnuShowLeg_Click _
      (ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles MnuShowLeg.Click

        Dim Frm As New FrmLegenda4512U_JOURNAL
        Frm.ShowDialog()

    End Sub

    Private Sub btnSave_Click _
      (ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles btnSave.Click

        ' When no status is selected (SelectedIndex -1), none of the cases match and the text
        ' "NULL" is passed on unchanged.
        Dim strPR_KVITOK As String = "NULL"

        ' The dates are validated here. Save788P then validates the notification file before
        ' anything is sent.
        If Check() Then

            Select Case cmbPR_KVITOK.SelectedIndex
                Case 0
                    strPR_KVITOK = "0"
                Case 1
                    strPR_KVITOK = "1"
                Case 2
                    strPR_KVITOK = "2"
            End Select

            Save788P(strPR_KVITOK)
        End If

    End Sub

    ''' <summary>
    ''' Validates the edit fields against the current row before saving: a dispatch date must be
    ''' present and not earlier than the row's DATE_F.
    ''' </summary>
    Private Function Check() As Boolean

        Check = False

        If tbDATE_O.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата отправления файла.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_O.Focus()
            Exit Function
        End If

        ' The row's DATE_F is formatted as dd.MM.yyyy and compared with the typed date through
        ' FormatDateForEqual. Only a strictly earlier dispatch date is rejected, so sending on the
        ' day the file was formed passes.
        If Common.FormatDateForEqual(Format(GridDoc.Item(Me.GridDoc.CurrentRowIndex, _
                                               TSGrids.GetColNumberByName(ts, tsColumnsCount, _
                                                                         "DATE_F")), "dd.MM.yyyy")) > _
                                                           Common.FormatDateForEqual(tbDATE_O.Text.Trim) Then
            Beep()
            MsgBox("Дата отправления файла не должна быть ранее даты формирования.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_O.Focus()
            Exit Function
        End If

        Check = True

    End Function ' Check

    Private Sub Save788P _
      (ByVal pPR_KVITOK As String)

        Dim DS As New DataSet
        Dim RC As Integer
        ' A one-byte placeholder. It is replaced with the file contents when a file is read, and
        ' it is sent only when an upload path is set.
        Dim aryImageFile(0) As Byte

        ' Check_UVED stops the save if the typed file path is missing, and it copies a valid path
        ' into strFULLNAME_FILE_FOR_DB.
        If Me.Check_UVED = False Then Exit Sub

        Dim sp As SqlCommand

        ' Чтение файла уведомления с диска
        '-----------------------------
        If strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
            ' The whole file is read into memory, with the array sized from the stream length.
            Dim myStreamReader As New FileStream(strFULLNAME_FILE_FOR_DB.Trim, FileMode.OpenOrCreate, FileAccess.Read)
            ReDim aryImageFile(CInt(myStreamReader.Length) - 1)
            Try
                myStreamReader.Read(aryImageFile, 0, CInt(myStreamReader.Length))
            Catch ex As IOException
                ' A read error aborts the save before the database is touched.
                aryImageFile = Nothing
                Common.MsgError("Ошибка при чтении файла с уведомлением:" _
                                & Chr(13) & Chr(10) _
                                & strFULLNAME_FILE_FOR_DB.Trim & Chr(13) & Chr(10) _
                                & ex.Message & Chr(13) & Chr(10) _
                                & ex.Source.ToString _
                                , "Чтение файла с уведомлением.")
                Exit Sub
            Finally
                ' The stream is closed whether the read succeeded or failed.
                myStreamReader.Close()
            End Try
        End If

        Try

            ' SqlCommand.ExecuteNonQuery needs an open connection, unlike the adapter used in
            ' FillGrid.
            Common.gConString.Open()

            sp = New SqlCommand
            sp.CommandType = CommandType.StoredProcedure
            sp.CommandText = "P788_QUERY_ARJ_UPDATE"
            sp.Connection = Common.gConString

            ' @RC is declared as an Int output parameter so the procedure's result code can be
            ' read after the call.
            sp.Parameters.Add( _
                            New SqlParameter("@RC", SqlDbType.Int, 4, _
                            ParameterDirection.Output, False, _
                            10, 0, "", _
                            DataRowVersion.Current, Nothing))

            sp.Parameters.Add( _
            New SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
            sp.Parameters.Add( _
            New SqlParameter("@UID", BCCAS.Current.User.UID))
            ' FILE_ID comes from the grid's current row, the same row that Check validated.
            sp.Parameters.Add( _
            New SqlParameter("@FILE_ID", CInt(GridDoc.Item(Me.GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID")))))
            sp.Parameters.Add( _
            New SqlParameter("@PR_KVITOK", pPR_KVITOK))

            ' An empty date field leaves its parameter out of the call entirely rather than
            ' sending NULL.
            If tbDATE_O.Text.Trim.Length > 0 Then
                sp.Parameters.Add( _
                New SqlParameter("@DATE_O", Common.Convert_DDdotMMdotYYYY_To_Date(tbDATE_O.Text.Trim)))
            End If
            If tbD_REPLY.Text.Trim.Length > 0 Then
                sp.Parameters.Add( _
                New SqlParameter("@D_REPLY", Common.Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY.Text.Trim)))
            End If

            '-- REPLY_FILENAME 
            If strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
                ' Only the file name is stored, without its folder, together with the raw bytes as
                ' @REPLY.
                sp.Parameters.Add(New SqlParameter("@REPLY_FILENAME", System.IO.Path.GetFileName(strFULLNAME_FILE_FOR_DB.Trim)))
                sp.Parameters.Add(New SqlParameter("@REPLY", aryImageFile))
            End If

            sp.ExecuteNonQuery()

            RC = CType(sp.Parameters.Item("@RC").Value, Integer)

            ' The messages give the codes: 10 is an update failure, 15 means the archive file was
            ' not found, and 0 is success. Any other value shows nothing.
            Select Case RC
                Case 10
                    Common.MsgError("Ошибка при обновлении информации об архивном файле.", Me.Text)
                Case 15
                    Common.MsgError("Архивный файл не найден в базе данных." & " " & _
                               "Обновите список архивных файлов.", Me.Text)
                Case 0

                    ' Reloads positioned on the same FILE_ID before confirming, so the grid
                    ' already shows the saved values when the message appears.
                    FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, _
                                                                           "FILE_ID")), False)

                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
            End Select

        Catch ex As Exception
            Common.MsgError("Ошибка при коррекции информации в таблице P788_QUERY_ARJ." & _
                            Chr(13) & Chr(10) & ex.Message.ToString, "Сообщение об ошибке")
        Finally
            ' Closes the connection opened above on every path.
            Common.gConString.Close()
        End Try
    End Sub

    ' Заполнение полей текущей строки
    '----------------------------------------------------------------------
    Private Sub FillFieldsCurFile()

        ' Runs after each load and on each current cell change. It resets the row state first so
        ' that nothing from the previous row can be saved against this one.
        CurrentFILE_ID = 0
        tbReplyFile.Text = ""
        ' Clearing this stops a file picked for one row from being uploaded for another.
        strFULLNAME_FILE_FOR_DB = ""

        ' Both conditions are needed, because CurrentRowIndex can be 0 even when the grid is
        ' empty.
        If GridDoc.CurrentRowIndex >= 0 And GridDocCount > 0 Then

            CurrentFILE_ID = CInt(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID")))

            ' Maps the stored code back to a combo index: "0" to Отправлен, "1" to Принят, "2" to
            ' Не принят. A NULL or any other value leaves the combo as it is; FillGrid has already
            ' cleared it to -1 before this first runs.
            If Not IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "PR_KVITOK"))) Then
                Select Case GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "PR_KVITOK")).ToString
                    Case "0"
                        cmbPR_KVITOK.SelectedIndex = 0
                    Case "1"
                        cmbPR_KVITOK.SelectedIndex = 1
                    Case "2"
                        cmbPR_KVITOK.SelectedIndex = 2
                End Select
            End If

            tbDATE_O.Text = Format(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "DATE_O")), "dd.MM.yyyy")

            If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))) Then
                tbD_REPLY.Text = ""
            Else
                tbD_REPLY.Text = Format(CDate(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))), "dd.MM.yyyy")
            End If

            ' REPLY is not a grid column, so it is read from DS. The grid row is matched to its DS
            ' row by FILE_ID, because after sorting the grid's row order no longer matches the
            ' table's row order.
            If IsDBNull(DS.Tables(0).Rows(CurRowInDS(CInt(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))))).Item("REPLY")) Then
                LblImageInDB.Text = ""
            Else
                LblImageInDB.Text = "В базе данных есть файл с уведомлением: "
                If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME"))) Then
                    ' A stored reply without a name is shown under a placeholder name.
                    LblImageInDB.Text &= "<без имени>.txt"
                Else
                    LblImageInDB.Text &= GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString
                End If
            End If

            ' The stored bytes are written to a temp file so they can be opened and uploaded again
            ' like a file on disk.
            If Not IsDBNull(DS.Tables(0).Rows(CurRowInDS(CInt(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))))).Item("REPLY")) Then

                Dim lenFile As Long
                Dim aryImageFile() As Byte
                Dim strTempFile As String = ""

                aryImageFile = CType(DS.Tables(0).Rows(CurRowInDS(CInt(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))))).Item("REPLY"), Byte())
                lenFile = aryImageFile.Length

                ' The temp file is named after the stored REPLY_FILENAME. An empty path from
                ' CreateTempFile skips the write.
                strTempFile = BCCAS.SpecialDirectory.CreateTempFile(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString)

                If strTempFile.Length <> 0 Then
                    Dim myStreamWriter As New FileStream(strTempFile, FileMode.OpenOrCreate, FileAccess.Write)
                    Try
                        myStreamWriter.Write(aryImageFile, 0, CInt(lenFile))
                    Catch ex As IOException
                        Common.MsgError("Ошибка при записи файла на диск. " & Chr(13) & Chr(10) _
                                        & ex.Message & Chr(13) & Chr(10) _
                                        & ex.Source.ToString, "Сообщение об ошибке")
                        ' After a write failure strFULLNAME_FILE_FOR_DB stays empty, so a later
                        ' save does not resend the stored reply.
                        Exit Sub
                    Finally
                        myStreamWriter.Close()
                    End Try

                    ' The first path is kept for viewing, and the second makes the stored reply
                    ' the default upload for the next save.
                    strFULLNAME_FILE_FROM_DB_TEMP = strTempFile
                    strFULLNAME_FILE_FOR_DB = strTempFile
                End If
            End If

        Else
            ' No current row, so the edit fields are blanked.
            ClearFieldsCurFile()
        End If

    End Sub ' FillFieldsCurFile

    ' Очистка полей текущей строки
    '----------------------------------------------------------------------
    Private Sub ClearFieldsCurFile()

        ' -1 leaves the status combo with no selection, and btnSave_Click then passes "NULL".
        cmbPR_KVITOK.SelectedIndex = -1
        tbDATE_O.Text = ""
        tbD_REPLY.Text = ""
        tbReplyFile.Text = ""
        LblImageInDB.Text = ""

    End Sub ' ClearFieldsCurFile

#Region "FiltrInput KeyDown LostFocus TextChanged"
    Private Sub txtD_DOC_BEG_KeyDown _
      (ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
     Handles tbDATE_F_BEG.KeyDown

        ' Enter acts like Tab: the key is marked as handled and focus moves to the next control in
        ' tab order.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If

    End Sub
    ' Перехват клавиатурного ввода
    '---------------------------------------------------------------------
    Private Sub txtD_DOC_END_KeyDown _
      (ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
     Handles tbDATE_F_END.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If

    End Sub
    Private Sub txtD_PRED_BANK_BEG_KeyDown _
      (ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
     Handles tbNUM_F_BEG.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If

    End Sub
    Private Sub txtD_PRED_BANK_END_KeyDown _
      (ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
     Handles tbNUM_F_END.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If

    End Sub
    Private Sub ChkSTATUS_MINUS_CHECK_KeyDown _
      (ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
     Handles chkSTATUS_MINUS_CHECK.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If

    End Sub
    ' Ограничение на вводимые символы - ЦИФРЫ
    '----------------------------------------------------------------------
    Private Sub tbDATE_F_BEG_LostFocus _
      (ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles tbDATE_F_BEG.LostFocus

        ' When a date box loses focus its text is formatted through Common.FormatInputDate, and on
        ' every text change FiltrInputDate filters what was typed.
        Common.FormatInputDate(tbDATE_F_BEG, True)

    End Sub
    Private Sub tbDATE_F_BEG_TextChanged _
      (ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles tbDATE_F_BEG.TextChanged

        Common.FiltrInputDate(tbDATE_F_BEG)

    End Sub
    Private Sub tbDATE_F_END_LostFocus _
      (ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles tbDATE_F_END.LostFocus

        Common.FormatInputDate(tbDATE_F_END, True)

    End Sub

    Private Sub tbDATE_F_END_TextChanged _
      (ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles tbDATE_F_END.TextChanged

        Common.FiltrInputDate(tbDATE_F_END)

    End Sub
    Private Sub tbNUM_F_BEG_TextChanged _
      (ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles tbNUM_F_BEG.TextChanged

        ' The number-range boxes are filtered through Common.FiltrInputNumber on every change.
        Common.FiltrInputNumber(tbNUM_F_BEG)

    End Sub
    Private Sub tbNUM_F_END_TextChanged _
      (ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles tbNUM_F_END.TextChanged

        Common.FiltrInputNumber(tbNUM_F_END)

    End Sub
    Private Sub tbDATE_O_KeyDown _
      (ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
     Handles tbDATE_O.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If

    End Sub
    ' Ограничение на вводимые символы - ЦИФРЫ и "."
    '----------------------------------------------------------------------
    Private Sub tbDATE_O_TextChanged _
      (ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles tbDATE_O.TextChanged

        Common.FiltrInputDate(tbDATE_O)

    End Sub

    Private Sub tbDATE_O_LostFocus _
      (ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles tbDATE_O.LostFocus

        Common.FormatInputDate(tbDATE_O, True)

    End Sub
#End Region ' FiltrInput KeyDown LostFocus TextChanged

    Private Sub chkSTATUS_NULL_KeyDown _
      (ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
     Handles chkSTATUS_NULL.KeyDown

        ' This is the last filter control, so Enter wraps focus back to the first filter field.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbNUM_F_BEG.Focus()
        End If
    End Sub


    Private Sub btnMonth_DATE_F_BEG_Click _
      (ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles btnMonth_DATE_F_BEG.Click

        Dim Month As FrmMonth
        ' The picker opens on the current text. An empty sDate after the dialog closes keeps the
        ' old text.
        Month = New FrmMonth(tbDATE_F_BEG.Text.Trim, False)
        Month.ShowDialog()
        tbDATE_F_BEG.Text = IIf(Month.sDate.Trim.Length > 0, _
                                Month.sDate.Trim, _
                                tbDATE_F_BEG.Text)
    End Sub

    Private Sub btnMonth_DATE_F_END_Click _
      (ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles btnMonth_DATE_F_END.Click

        Dim Month As FrmMonth
        ' Same picker rule for the end date of the range.
        Month = New FrmMonth(tbDATE_F_END.Text.Trim, False)
        Month.ShowDialog()
        tbDATE_F_END.Text = IIf(Month.sDate.Trim.Length > 0, _
                                Month.sDate.Trim, _
                                tbDATE_F_END.Text)
    End Sub

    Private Sub btnMonth_DATE_O_Click _
      (ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles btnMonth_DATE_O.Click

        Dim Month As FrmMonth
        ' Same picker rule for the dispatch date.
        Month = New FrmMonth(tbDATE_O.Text.Trim, False)
        Month.ShowDialog()
        tbDATE_O.Text = IIf(Month.sDate.Trim.Length > 0, _
                            Month.sDate.Trim, _
                            tbDATE_O.Text)
    End Sub

    Private Sub GridDoc_Paint _
       (ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) _
      Handles GridDoc.Paint

        ' AllowSorting makes a header click re-sort the rows. On the first paint after that click,
        ' the previous FILE_ID is found again and the clicked column becomes current.
        If FlagForPaint Then

            ' With CurrentFILE_ID 0 no row was shown, so no repositioning is attempted.
            If CurrentFILE_ID > 0 Then
                Common.PositionInGrid(Me.Name, _
                                      0, GridDoc, _
                                      GridDocCount, ts, tsColumnsCount, "FILE_ID", CurrentFILE_ID)
            End If

            GridDoc.CurrentCell = New DataGridCell(GridDoc.CurrentRowIndex, CurrentColumn)

            ' Cleared so later paints do not keep moving the selection while the user navigates.
            FlagForPaint = False
        End If

    End Sub 'GridDoc_Paint

    Private Sub GridDoc_CurrentCellChanged _
   (ByVal sender As Object, ByVal e As System.EventArgs) _
  Handles GridDoc.CurrentCellChanged

        ' Keeps the "row / total" counter in step with navigation, using the same formula as
        ' FillGrid.
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & _
                                                   GridDocCount.ToString

        ' Заполнение полей текущей строки
        FillFieldsCurFile()

    End Sub

    Private Sub GridDoc_MouseUp _
      (ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
      Handles GridDoc.MouseUp

        Dim ghti As DataGrid.HitTestInfo
        ' Only a hit on a column header arms the repositioning in Paint; clicks on cells do not.
        ghti = GridDoc.HitTest(e.X, e.Y)

        If ghti.Type = DataGrid.HitTestType.ColumnHeader Then
            FlagForPaint = True
            CurrentColumn = ghti.Column
        End If
    End Sub 'GridDoc_MouseUp

    Private Sub cmbReply_KeyDown _
      (ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
      Handles cmbPR_KVITOK_USL.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Skips the minus-check box when it is disabled, because focus cannot go to a disabled
            ' control.
            If chkSTATUS_MINUS_CHECK.Enabled Then
                chkSTATUS_MINUS_CHECK.Focus()
            Else
                chkSTATUS_NULL.Focus()
            End If
        End If

    End Sub

    Private Sub btnKVITOK_Click _
     (ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles btnKVITOK.Click

        ' After the modal form closes, the grid reloads on the same FILE_ID, but only if it had
        ' rows.
        Dim Frm As New Frm788P_ZAPROS_KVIT
        Frm.ShowDialog()

        If GridDocCount > 0 Then
            FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), False)
        End If

    End Sub

    Private Sub MnuKVITOK_Click _
      (ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles MnuKVITOK.Click

        ' The menu item reuses the button's handler.
        btnKVITOK.PerformClick()

    End Sub


    '-------------------------------------------------------------------
    '-- Чтение сведений из файла уведомления для заполнения полей формы
    '-------------------------------------------------------------------

    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click

        Dim sFilter As String = ""
        Dim sARJ_FILENAME As String = ""
        Dim sUVED_FILENAME As String = ""

        ' With a current row, the filter expects notification files named "UV" plus the archive
        ' name up to its first dot. For example, an ARJ_FILENAME of "ABC1.ARJ" offers UVABC1.TXT,
        ' UVABC1.RTF and UVABC1.XML. Without a row, any .TXT, .RTF or .XML file is offered.
        If GridDoc.CurrentRowIndex >= 0 Then
            sARJ_FILENAME = GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "ARJ_FILENAME")).ToString
            sUVED_FILENAME = "UV" & sARJ_FILENAME.Substring(0, sARJ_FILENAME.IndexOf("."))
            sFilter = "Text Format (" & sUVED_FILENAME & ".TXT;" & sUVED_FILENAME & ".RTF;" & sUVED_FILENAME & ".XML;)|" & sUVED_FILENAME & ".TXT;" & sUVED_FILENAME & ".RTF;" & sUVED_FILENAME & ".XML|All files (*.*)|*.*"
        Else
            sFilter = "Text Format (*.TXT;*.RTF;*.XML)|*.TXT;*.RTF;*.XML|All files (*.*)|*.*"
        End If

        OpenFileDialog1.Title = "Выбор файла с уведомлением о принятии/непринятии "
        OpenFileDialog1.Filter = sFilter

        ' The configured folder is used as the start folder only when it is set and exists.
        If Common.gPathToZAPROS788P_UVED.ToString.Trim.Length > 0 AndAlso _
              Directory.Exists(Common.gPathToZAPROS788P_UVED.ToString) Then
            OpenFileDialog1.InitialDirectory = Common.gPathToZAPROS788P_UVED.ToString
        End If

        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            If OpenFileDialog1.FileName.Trim.Length > 0 Then
                tbReplyFile.Text = OpenFileDialog1.FileName.Trim
                ' Setting tbReplyFile also enables btnShowReply. The status and notification date
                ' are then filled from the chosen file, which is parsed as XML.
                AutoFillStatusEM(tbReplyFile.Text)
            End If
        End If

        OpenFileDialog1.Dispose()

    End Sub


    ''' <summary>
    ''' Fills the status combo and tbD_REPLY from the REZ_ARH and DATE_UV tags of the chosen
    ''' notification. An empty or unreadable value leaves the field unchanged.
    ''' </summary>
    Private Sub AutoFillStatusEM(ByVal FullPathToUved As String)

        '-- определяем признак принятия/непринятия Архивного файла
        '---------------------------------------------------------
        Dim strPRIZNAK As String = ""
        Dim strData As String = ""

        strPRIZNAK = GetValueFromXML(FullPathToUved, "REZ_ARH")

        ' "не принят" is tested first because it contains "принят". For example, "Не принят"
        ' selects index 2, while "Принят" reaches only the second test and selects index 1.
        If strPRIZNAK.Trim.Length >= 0 Then
            '-- форма рассчитывает, что в файле уведомления тэг может принимать два значения: Принят и Не принят  
            If strPRIZNAK.Trim.IndexOf("не принят", StringComparison.CurrentCultureIgnoreCase) >= 0 Then
                '-- Не принят
                cmbPR_KVITOK.SelectedIndex = 2
            ElseIf strPRIZNAK.Trim.IndexOf("принят", StringComparison.CurrentCultureIgnoreCase) >= 0 Then
                '-- Принят
                cmbPR_KVITOK.SelectedIndex = 1
            End If
        End If

        '-- заполняем поле дата формирования уведомления D_REPLY
        '--------------------------------------------------------
        strData = GetValueFromXML(FullPathToUved, "DATE_UV")

        ' The date is applied only when it passes the dd.MM.yyyy check, and dots are then set by
        ' SetDotForDate.
        If strData.Trim.Length > 0 AndAlso Common.CheckDatDDMMYYYY(strData) Then
            tbD_REPLY.Text = Common.SetDotForDate(strData)
        End If

    End Sub ' AutoFillStatusEM


    '-------------------------------------------------------------------------
    ' Чтение значения тэга из XML-файла
    ' для автоматического заполнения формы из файла уведомления
    '-------------------------------------------------------------------------
    Private Function GetValueFromXML(ByVal XmlFile As String, _
                                     ByVal Tag As String) As String

        ' Reads one child of the root element UV from an XML file. On any failure it returns an
        ' empty string after showing a message.
        Dim ds As New DataSet
        Dim XmlDoc As New XmlDocument
        Dim node As XmlNode

        GetValueFromXML = ""

        Dim settings As New XmlReaderSettings
        ' DTDs are ignored and no resolver is set, so no external resources are fetched while the
        ' file is read.
        settings.DtdProcessing = DtdProcessing.Ignore
        settings.XmlResolver = Nothing

        ' Each load opens its own reader, because a reader can be consumed only once. The value is
        ' taken from XmlDoc.
        Try
            'Load the XmlFile into XmlDoc (in-memory database)
            Using reader As XmlReader = XmlReader.Create(XmlFile, settings)
                ds.ReadXmlSchema(reader)
            End Using
            Using reader As XmlReader = XmlReader.Create(XmlFile, settings)
                ds.ReadXml(reader)
            End Using
            Using reader As XmlReader = XmlReader.Create(XmlFile, settings)
                XmlDoc.Load(reader)
            End Using
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать XML-файл" & " " & XmlFile & Chr(13) & Chr(10) & _
                    ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            ds.Clear()
            Exit Function
        End Try

        'select the appropriate XmlNode into an XmlNode object
        '-----------------------------------------------------
        Try

            ' The path is relative to the document, so the tag must be a direct child of a root
            ' element named UV.
            node = XmlDoc.SelectSingleNode("UV" & "/" & Tag)
            If node Is Nothing Then
                MsgBox("Ошибка! Не найден тэг <" & Tag & ">" & " " & "в файле" & " " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Function
            End If

            Select Case Tag

                ' REZ_ARH and DATE_UV are required: an empty value is reported and returns "",
                ' which the caller treats as nothing to fill.
                Case "REZ_ARH"
                    '-- обязательный тэг
                    If node.InnerText.Trim.Length > 0 Then
                        GetValueFromXML = node.InnerText.Trim
                    Else
                        MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & ">" & " " & "в файле" & " " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    End If
                Case "DATE_UV"
                    '-- обязательный тэг
                    If node.InnerText.Trim.Length > 0 Then
                        ' The date's separators are changed to dots before it is returned to
                        ' AutoFillStatusEM.
                        GetValueFromXML = Common.ChangeSepDateToDot(node.InnerText.Trim)
                    Else
                        MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & ">" & " " & "в файле" & " " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    End If

                Case Else
                    ' Any other tag is returned trimmed, without a required-value check.
                    GetValueFromXML = node.InnerText.Trim
            End Select

        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать выбранный XML-файл." & Chr(13) & Chr(10) & ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        End Try

    End Function ' GetValueFromXML

    '-- проводит поиск текущей строки в таблице по значению FILE_ID
    Private Function CurRowInDS(ByVal FILE_ID As Integer) As Integer

        ' Linear scan of the "788P" table for the DS row index with this FILE_ID, comparing the
        ' stored value with the integer by late-bound =.
        For i As Integer = 0 To DS.Tables(0).Rows.Count - 1
            If DS.Tables(0).Rows(i).Item("FILE_ID") = FILE_ID Then
                Return i
            End If
        Next

    End Function

    Private Sub btnShowReply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReply.Click
        VK.ShowByViewerFromReestr(tbReplyFile.Text.Trim, Me.Handle, False)
    End Sub

    Private Sub btnShowReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReplyInDB.Click
        ' Runs only when FillFieldsCurFile wrote a temp copy of the stored notification.
        If strFULLNAME_FILE_FROM_DB_TEMP.Trim.Length > 0 Then
            VK.ShowByViewerFromReestr(strFULLNAME_FILE_FROM_DB_TEMP.Trim, Me.Handle, False)
        End If
    End Sub

    Private Sub btnDelReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelReplyInDB.Click
        ' Deletion needs a Yes answer to the confirmation.
        If BCCAS.Message.Question("Вы действительно хотите удалить из базы данных файл с уведомлением о принятии/непринятии архивного файла ?", Me.Text, True) = DialogResult.Yes Then
            DeleteReplyFromDB()
        End If
    End Sub

    ''' <summary>
    ''' Removes the stored notification of the current row through P788_QUERY_ARJ_DELETE_REPLY. The
    ''' procedure returns its result code as an RC column in a result set rather than as an output
    ''' parameter.
    ''' </summary>
    Private Sub DeleteReplyFromDB()

        Dim ds As New DataSet
        Dim RC As Integer

        Try

            ' @RC is sent as the literal 0. The code is read from the first row of the returned
            ' table.
            Dim da As New System.Data.SqlClient.SqlDataAdapter("EXECUTE P788_QUERY_ARJ_DELETE_REPLY" & " " & _
                                                                "@BANK_ID          = @BANK_ID," & _
                                                                " @FILE_ID          = @FILE_ID," & _
                                                                " @UID              = @UID," & _
                                                                " @RC               = 0" _
                                                                , Common.gConString)

            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            da.SelectCommand.Parameters.AddWithValue("@FILE_ID", CInt(GridDoc.Item(Me.GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, _
                                                                                                        "FILE_ID"))))
            da.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)

            da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            da.Fill(ds)

            ' The codes match Save788P: 0 is success, 10 is an error, and 15 means the archive
            ' file was not found.
            RC = ds.Tables(0).Rows(0).Item("RC")

            Select Case RC

                Case 0

                    ' The reload makes FillFieldsCurFile see REPLY as NULL, which clears the label
                    ' and disables the view and delete buttons.
                    FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, _
                                                       "FILE_ID")), False)

                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                    ' Also cleared here so the next save cannot upload the deleted reply from its
                    ' old temp copy.
                    strFULLNAME_FILE_FOR_DB = ""

                Case 10
                    Common.MsgError("Ошибка при удалении из базы данных файла c уведомлением о принятии/непринятии архивного файла.", _
                                     "Удаление из базы данных файла с уведомлением о принятии/непринятии архивного файла")
                Case 15
                    Common.MsgError("Архивный файл не найден. Обновите список архивных файлов.", _
                                    "Удаление из базы данных файла с уведомлением о принятии/непринятии архивного файла")
            End Select

        Catch ex As Exception
            Common.MsgError("Ошибка при удалении из базы данных файла с уведомлением о принятии/непринятии архивного файла." + _
                             Chr(13) + Chr(10) + ex.Message.ToString _
                            , "Сообщение об ошибке")
        Finally
            ' The connection is closed on every path.
            Common.gConString.Close()
        End Try

    End Sub

    Private Function Check_UVED() As Boolean

        ' An empty path is allowed and leaves any existing upload path in place. A typed path must
        ' point to an existing file, or the save stops.
        If tbReplyFile.Text.Trim.Length > 0 Then
            If Not IO.File.Exists(tbReplyFile.Text.Trim) Then
                Beep()

                MsgBox("Указанный файл с уведомлением о принятии/непринятии архивного файла не найден." _
                      , MsgBoxStyle.Exclamation, Me.Text)
                BtnFolderBrowser.Focus()
                Return False
            End If
            ' Only a path that has been checked replaces the upload path.
            strFULLNAME_FILE_FOR_DB = tbReplyFile.Text.Trim
        End If

        Return True

    End Function ' Check_UVED

    Private Sub tbReplyFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbReplyFile.TextChanged
        ' Showing is enabled only when the box holds the path of an existing file.
        btnShowReply.Enabled = False
        If tbReplyFile.Text.Trim.Length > 0 AndAlso System.IO.File.Exists(tbReplyFile.Text.Trim) Then
            btnShowReply.Enabled = True
        End If
    End Sub

    Private Sub LblImageInDB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblImageInDB.TextChanged
        ' The label holds text only when the row has a stored reply, so it drives both buttons.
        ' Auditors can view the stored reply but not delete it.
        If LblImageInDB.Text.Trim.Length > 0 Then
            btnShowReplyInDB.Enabled = True
            btnDelReplyInDB.Enabled = Not BCCAS.Current.User.IsAUDIT
        Else
            btnShowReplyInDB.Enabled = False
            btnDelReplyInDB.Enabled = False
        End If
    End Sub

    Private Sub tbD_REPLY_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter goes straight to the status combo instead of following the tab order.
            cmbPR_KVITOK.Focus()
        End If
    End Sub

    Private Sub tbD_REPLY_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY.LostFocus
        ' Formatted on leave and filtered on change, like the other date fields.
        Common.FormatInputDate(tbD_REPLY, True)
    End Sub

    Private Sub tbD_REPLY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY.TextChanged
        Common.FiltrInputDate(tbD_REPLY)
    End Sub

    Private Sub btnUV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUV.Click

        Dim Frm As New Frm788P_ZAPROS_ARJ_KVIT
        ' After the modal form closes, the grid reloads on the same FILE_ID, but only if it had
        ' rows.
        Frm.ShowDialog()

        If GridDocCount > 0 Then
            FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), False)
        End If

    End Sub

End Class

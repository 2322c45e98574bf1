' Shows the requests contained in one archive file and lets the user record, for each request, the
' status of the central bank's reply, the reply date and the reply file, all stored through stored
' procedures. The opener sets the shared saveFILE_ID before showing the form. Load reads the
' archive header, then FillGrid loads the request rows into DS, filters them by intFiltr and
' builds the grid styles. Each move of the current cell runs FillFieldsCurEM, which copies that
' row into the edit fields and writes any stored reply to a temp file for viewing and resaving.
' After success, SaveEM, SetStatusForAllEM and DeleteReplyFromDB set saveFlag_Update_OK and call
' FillGrid with the current NPP_ID, so the selection survives the reload.
Imports System.IO
Imports System.Data.SqlClient
Imports BCCAS


'*********************************************************************
Partial Public Class Frm788P_ZAPROS_JOURNAL_DETAILS
    Inherits System.Windows.Forms.Form

#Region " Объявление переменных уровня модуля"
    Public Shared saveFILE_ID As String
    ''' <summary>
    ''' One table style reused across reloads. FillGrid clears and refills its column styles, and
    ''' the Paint handler, GetColNumberByName calls and the color toggle all read this same
    ''' instance.
    ''' </summary>
    Private ts As New DataGridTableStyle
    ''' <summary>
    ''' Count of column styles added to ts. It is passed with ts to GetColNumberByName and
    ''' PositionInGrid, so FillGrid resets it whenever it rebuilds the styles.
    ''' </summary>
    Private tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Number of rows visible through the filtered view after the last FillGrid. Zero makes
    ''' FillFieldsCurEM clear the fields instead of reading a row, and it is the total shown in
    ''' LbCount.
    ''' </summary>
    Private GridDocCount As Integer = 0
    ''' <summary>
    ''' Set to True after any successful save, status change or reply deletion, and never reset in
    ''' this class. Because it is shared, the opener can read it after the form closes to decide
    ''' whether to refresh its own list.
    ''' </summary>
    Public Shared saveFlag_Update_OK As Boolean
    Private Priz_Color As Boolean = True    'Цветовая поддержка грида: включена
    ''' <summary>
    ''' Filter mode: 0 shows all rows, 1 shows STATUS_CHECK = 0, 2 shows STATUS_CHECK = 1 and 3
    ''' shows a null STATUS_CHECK. The SetFiltrEM_* methods set it, and FillGrid turns it into a
    ''' RowFilter.
    ''' </summary>
    Private intFiltr As Integer = 0     'Фильтр
    ''' <summary>
    ''' Path of the temp copy of the REPLY stored for the current row, written by FillFieldsCurEM
    ''' and opened by btnShowReplyInDB. It is empty when the row has no stored reply.
    ''' </summary>
    Private strFULLNAME_FILE_FROM_DB_TEMP As String = ""
    ''' <summary>
    ''' Path of the file SaveEM uploads as REPLY. FillFieldsCurEM presets it to the temp copy of the
    ''' stored reply, so saving without choosing a file sends the same bytes again. Check replaces
    ''' it with tbReplyFile when that box is filled.
    ''' </summary>
    Private strFULLNAME_FILE_FOR_DB As String = ""
    ''' <summary>
    ''' Holds the result set under the table name 788P. The REPLY bytes are read from its rows
    ''' rather than from the grid, because that column gets no grid style.
    ''' </summary>
    Private DS As New DataSet
    ''' <summary>
    ''' Set by a click on a column header. The next Paint restores the selection after the sort and
    ''' clears the flag, so the restore runs once per sort.
    ''' </summary>
    Private FlagForPaint As Boolean = False
    ''' <summary>
    ''' Column of the clicked header, reused as the column of the restored current cell.
    ''' </summary>
    Private CurrentColumn As Integer
    ''' <summary>
    ''' NPP_ID of the current row, or 0 when there is none. Zero makes the Paint handler skip
    ''' repositioning.
    ''' </summary>
    Private CurrentNPP_ID As Integer
#End Region
#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Only builds the controls. Data loading waits for Load, which needs saveFILE_ID to be set
    ''' already.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Этот вызов является обязательным для конструктора форм Windows Forms
        InitializeComponent()

    End Sub
#End Region

#Region " Загрузка формы "
    '****************************************************************************
    ' Процедура обработки события Load формы
    ' ***************************************************************************
    Private Sub Frm788P_JOURNALD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Opens on the current-request tab. Disposing TabNotVisible removes that page from the tab
        ' control.
        TabFilter.SelectedTab = Me.TabCurEM
        Me.TabNotVisible.Dispose()

        ' The item order encodes the status codes. Index 0 means a null STATUS_CHECK, index 1
        ' means 1 and index 2 means 0, as decoded in FillFieldsCurEM and encoded in btnSave_Click.
        ' Reordering the items would break both.
        cmbStatus_Check.Items.Clear()
        cmbStatus_Check.Items.Add("Отправлено (ожидается ЭС / Уведомление)")
        cmbStatus_Check.Items.Add("Получено Уведомление")
        cmbStatus_Check.Items.Add("Получено ЭС")
        cmbStatus_Check.SelectedIndex = -1

        ' The reply buttons start disabled. LblImageInDB_TextChanged and TxtReplyFile_TextChanged
        ' enable them once a stored reply or an existing chosen file supports them.
        btnShowReply.Enabled = False
        btnDelReplyInDB.Enabled = False
        btnShowReplyInDB.Enabled = False

        ' When the archive row is missing, FillFieldsARJFile closes and disposes the form. The
        ' check below then stops Load before FillGrid touches disposed controls.
        FillFieldsARJFile()
        If Me.IsDisposed Then Exit Sub
        ' Passes 0 as the NPP_ID to return to, because there is no earlier selection yet.
        FillGrid(0)

        ' Audit users get read-only access, so every writing control is disabled after loading.
        ' FillGrid repeats the same block, because it re-enables the save buttons whenever rows
        ' exist.
        If Current.User.IsAUDIT = True Then
            btnDelReplyInDB.Enabled = False
            btnSave.Enabled = False

            btnSaveStatusOK.Enabled = False
            btnSaveStatusERROR.Enabled = False
            btnSaveStatusNULL.Enabled = False
        End If

        cmbStatus_Check.Focus()
    End Sub
#End Region

#Region " FillFieldsARJFile - Заполнение полей архивного файла "
    '****************************************************************************
    ' Процедура заполнения полей архивного файла
    '****************************************************************************
    Private Sub FillFieldsARJFile()
        ' Reads the archive header by bank and file id and copies number, date, file name and path
        ' into text boxes. Null columns become empty text, and names and paths are trimmed.
        Dim dsARJ As New DataSet

        Try
            With dsARJ
                .Clear()
                Dim da As New System.Data.SqlClient.SqlDataAdapter("EXECUTE P788_QUERY_ARJ_SELECT_BY_FILE_ID  @BANK_ID   = @BANK_ID,  @FILE      = @FILE", gConString)
                da.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
                da.SelectCommand.Parameters.AddWithValue("@FILE", saveFILE_ID)
                da.SelectCommand.CommandTimeout = gCommandTimeout
                da.Fill(dsARJ)

                ' No row means the archive is gone from the database. The form closes and disposes
                ' itself, and Load then sees IsDisposed and stops.
                If (dsARJ.Tables(0).Rows.Count <= 0) Then
                    Common.MsgError("Архивный файл не найден. Обновите список архивных файлов.", Me.Text)
                    Me.Close()
                    Me.Dispose(True)
                    Exit Sub
                End If

                If IsDBNull(.Tables(0).Rows(0).Item("NUM_F")) = True Then
                    tbNUM_F.Text = ""
                Else
                    tbNUM_F.Text = .Tables(0).Rows(0).Item("NUM_F").ToString
                End If

                If IsDBNull(.Tables(0).Rows(0).Item("DATE_F")) = True Then
                    tbDATE_F.Text = ""
                Else
                    tbDATE_F.Text = Format(.Tables(0).Rows(0).Item("DATE_F"), "dd.MM.yyyy")
                End If

                If IsDBNull(.Tables(0).Rows(0).Item("ARJ_FILENAME")) = True Then
                    tbFileName.Text = ""
                Else
                    tbFileName.Text = Trim(.Tables(0).Rows(0).Item("ARJ_FILENAME"))
                End If

                If IsDBNull(.Tables(0).Rows(0).Item("ARJ_PATH")) = True Then
                    tbFilePath.Text = ""
                Else
                    tbFilePath.Text = Trim(.Tables(0).Rows(0).Item("ARJ_PATH"))
                End If
            End With

        Catch exc As Exception
            Common.MsgError("Ошибка чтения информации из таблицы P788_QUERY_ARJ." & ControlChars.NewLine & exc.Message.ToString, Me.Text)
            Exit Sub
        Finally
            ' SqlDataAdapter.Fill opens a closed connection itself and closes it again. This
            ' explicit Close also leaves the shared connection closed after an error.
            gConString.Close()
        End Try
    End Sub
#End Region

#Region " FillGrid - Отбор и вывод в грид запросов, включённых в архивный файл "
    '****************************************************************************
    ' Заполнение грида запросами, включенными в архивный файл
    '****************************************************************************
    Private Sub FillGrid(ByVal pID As Integer)
        ' pID is the NPP_ID to select after the reload. The method empties the fields and grid,
        ' refetches the archive's requests into DS, filters the view by intFiltr, builds a style
        ' for each known column, then restores the selection and sets the button states.
        Dim dv As New DataView
        Try
            ClearFieldsCurEM()
            Me.LbCount.Text = ""
            Me.GridDocCount = 0
            Me.GridDoc.DataSource = Nothing
            Me.GridDoc.TableStyles.Clear()

            Dim da As New System.Data.SqlClient.SqlDataAdapter("EXECUTE P788_QUERY_ARJ_DETAILS_SELECT_BY_FILE_ID  @BANK_ID = @BANK_ID,  @FILE_ID = @FILE_ID", gConString)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
            da.SelectCommand.Parameters.AddWithValue("@FILE_ID", saveFILE_ID)

            ' Clearing DS first keeps a reload from appending rows to the old ones.
            DS.Clear()
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS, "788P")
            ' Works on the DefaultView of the refilled table. Setting RowFilter on every load
            ' keeps the view in step with intFiltr.
            dv = DS.Tables(0).DefaultView

            Select Case intFiltr
                Case 0
                    dv.RowFilter = ""
                Case 1
                    dv.RowFilter = "STATUS_CHECK = 0"
                Case 2
                    dv.RowFilter = "STATUS_CHECK = 1"
                Case 3
                    dv.RowFilter = "STATUS_CHECK Is Null"
            End Select

            Me.GridDoc.Enabled = True
            Me.GridDoc.DataSource = dv
            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ' The style applies only when its MappingName matches the bound table's name, here
            ' 788P.
            ts.MappingName = dv.Table.DataSet.Tables(0).TableName
            ts.RowHeadersVisible = True
            ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = System.Drawing.Color.LightGray
            ts.BackColor = System.Drawing.Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            Dim i As Integer
            Dim _ColStyle As ClsStyle4512U_JOURNALD
            ' Result columns without a case below get no style and are not shown, REPLY among
            ' them. The added styles appear in result-set order, which is why columns are looked
            ' up by name rather than by position.
            For i = 0 To DS.Tables(0).Columns.Count - 1
                _ColStyle = New ClsStyle4512U_JOURNALD
                ' Each style is given the STATUS_CHECK column name, the grid and Priz_Color
                ' through Style4512U_JOURNALD. MnuColorOff_Click calls the same method again with
                ' a new flag.
                _ColStyle.Style4512U_JOURNALD("STATUS_CHECK", Me.GridDoc, Priz_Color)
                _ColStyle.ReadOnly = True
                _ColStyle.NullText = ""
                _ColStyle.Alignment = HorizontalAlignment.Left

                Select Case DS.Tables(0).Columns(i).ColumnName.Trim
                    ' Zero-width styles hide BANK_ID, NPP_ID and STATUS_CHECK but keep them in the
                    ' style list. That way their values can still be read through GridDoc(row,
                    ' column) and GetColNumberByName, as FillFieldsCurEM and the save methods do.
                    Case "BANK_ID"
                        _ColStyle.HeaderText = ""
                        _ColStyle.MappingName = "BANK_ID"
                        _ColStyle.Width = 0
                        ts.GridColumnStyles.Add(_ColStyle)
                        tsColumnsCount += 1

                    Case "NPP_ID"
                        _ColStyle.HeaderText = ""
                        _ColStyle.MappingName = "NPP_ID"
                        _ColStyle.Width = 0
                        ts.GridColumnStyles.Add(_ColStyle)
                        tsColumnsCount += 1

                    Case "ND"
                        _ColStyle.HeaderText = "Имя" & ControlChars.NewLine & _
                                               "файла" & ControlChars.NewLine & _
                                               "запроса"
                        _ColStyle.MappingName = "ND"
                        _ColStyle.Width = 240
                        _ColStyle.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(_ColStyle)
                        tsColumnsCount += 1

                    Case "STATUS_CHECK"
                        _ColStyle.HeaderText = ""
                        _ColStyle.MappingName = "STATUS_CHECK"
                        _ColStyle.Width = 0
                        _ColStyle.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(_ColStyle)
                        tsColumnsCount += 1

                    Case "STATUS_CHECK_DESCR"
                        _ColStyle.HeaderText = "Статус" & ControlChars.NewLine & _
                                               "запроса"
                        _ColStyle.MappingName = "STATUS_CHECK_DESCR"
                        _ColStyle.Width = 300
                        ts.GridColumnStyles.Add(_ColStyle)
                        tsColumnsCount += 1

                    Case "DKOR"
                        _ColStyle.HeaderText = "Дата" & ControlChars.NewLine & _
                                               "корректировки"
                        _ColStyle.MappingName = "DKOR"
                        _ColStyle.Width = 100
                        _ColStyle.Alignment = HorizontalAlignment.Center
                        _ColStyle.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(_ColStyle)
                        tsColumnsCount += 1

                    Case "UID_NAME"
                        _ColStyle.HeaderText = "Пользователь," & ControlChars.NewLine & _
                                               "выполнявший" & ControlChars.NewLine & _
                                               "корректировку"
                        _ColStyle.MappingName = "UID_NAME"
                        _ColStyle.Width = 120
                        _ColStyle.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(_ColStyle)
                        tsColumnsCount += 1

                    Case "REPLY_FILENAME"
                        _ColStyle.HeaderText = "Имя" & ControlChars.NewLine & _
                                               "файла ЭС /" & ControlChars.NewLine & _
                                               "Уведомления"
                        _ColStyle.MappingName = "REPLY_FILENAME"
                        _ColStyle.Width = 240
                        _ColStyle.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(_ColStyle)
                        tsColumnsCount += 1

                    Case "D_REPLY"
                        _ColStyle.HeaderText = "Дата" & ControlChars.NewLine & _
                                               "формирования ЭС /" & ControlChars.NewLine & _
                                               "Уведомления"
                        _ColStyle.MappingName = "D_REPLY"
                        _ColStyle.Width = 110
                        _ColStyle.Alignment = HorizontalAlignment.Center
                        _ColStyle.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(_ColStyle)
                        tsColumnsCount += 1

                    Case "D_ES"
                        _ColStyle.HeaderText = "Дата" & ControlChars.NewLine & _
                                               "и время" & ControlChars.NewLine & _
                                               "формирования запроса"
                        _ColStyle.MappingName = "D_ES"
                        _ColStyle.Width = 110
                        _ColStyle.Alignment = HorizontalAlignment.Center
                        _ColStyle.Format = "dd.MM.yyyy HH:mm:ss"
                        ts.GridColumnStyles.Add(_ColStyle)
                        tsColumnsCount += 1

                    Case "SIZE_ES"
                        _ColStyle.HeaderText = "Размер" & ControlChars.NewLine & _
                                               "в байтах" & ControlChars.NewLine & _
                                               "запроса"
                        _ColStyle.MappingName = "SIZE_ES"
                        _ColStyle.Width = 150
                        _ColStyle.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(_ColStyle)
                        tsColumnsCount += 1
                End Select
            Next

            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()

            ' dv.Count is the filtered count. With 10 fetched rows of which 4 match filter 1, the
            ' label reads "1 / 4" on the first row, because CurrentRowIndex is 0 right after
            ' binding.
            GridDocCount = dv.Count
            LbCount.Text = IIf(GridDocCount = 0, "0", CStr(GridDoc.CurrentRowIndex + 1)) & " / " & _
                           GridDocCount.ToString

            ' Passes pID with the NPP_ID column name to PositionInGrid, then FillFieldsCurEM loads
            ' the fields. The order matters, because the fields follow CurrentRowIndex.
            PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "NPP_ID", pID)
            FillFieldsCurEM()

            ' The save and set-for-all buttons are enabled only when rows exist. The audit check
            ' below then overrides them.
            If GridDocCount > 0 Then
                btnSave.Enabled = True

                btnSaveStatusOK.Enabled = True
                btnSaveStatusERROR.Enabled = True
                btnSaveStatusNULL.Enabled = True
            Else
                btnSave.Enabled = False

                btnSaveStatusOK.Enabled = False
                btnSaveStatusERROR.Enabled = False
                btnSaveStatusNULL.Enabled = False
            End If

            If Current.User.IsAUDIT = True Then
                btnDelReplyInDB.Enabled = False
                btnSave.Enabled = False

                btnSaveStatusOK.Enabled = False
                btnSaveStatusERROR.Enabled = False
                btnSaveStatusNULL.Enabled = False
            End If

        Catch exc As Exception
            Common.MsgError("Ошибка при отборе запросов, отправленных в ЦБ России." & _
                            ControlChars.NewLine & exc.ToString, Me.Text)
            Exit Sub
        Finally
            gConString.Close()
        End Try
    End Sub
#End Region

#Region " FillFieldsCurEM - Вывод в соответствующие Поля данных по текущему запросу  "
    '****************************************************************************
    ' Восстановление позиции в гриде после сортировки по столбцу
    '****************************************************************************
    Private Sub GridDoc_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles GridDoc.Paint
        ' The sort happens inside the grid after the header click. MouseUp therefore only marks
        ' it, and on the next repaint this handler returns to the record held in CurrentNPP_ID and
        ' to the clicked column.
        If FlagForPaint = True Then
            If CurrentNPP_ID > 0 Then
                PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "NPP_ID", CurrentNPP_ID)
            End If

            ' Keeps the row PositionInGrid chose and moves the current cell to the clicked column.
            ' Setting CurrentCell raises CurrentCellChanged, which refreshes the counter and the
            ' fields.
            GridDoc.CurrentCell = New DataGridCell(GridDoc.CurrentRowIndex, CurrentColumn)

            ' Cleared last, so later repaints leave the selection alone.
            FlagForPaint = False
        End If
    End Sub

    '****************************************************************************
    ' Вывод в соответствующие Поля данных по текущему запросу
    '****************************************************************************
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        ' Shows position over total, for example "3 / 12" on the third of twelve visible rows, or
        ' "0 / 0" when empty.
        LbCount.Text = IIf(GridDocCount = 0, "0", CStr(GridDoc.CurrentRowIndex + 1)) & " / " & GridDocCount.ToString
        FillFieldsCurEM()
    End Sub

    '****************************************************************************
    ' Вывод в соответствующие Поля данных по текущему запросу
    '****************************************************************************
    Private Sub FillFieldsCurEM()
        Dim strSTATUS_CHECK As String
        Dim _lngFileLength As Long
        Dim _bDataBuffer() As Byte
        Dim _strTempFile As String

        ' CurrentNPP_ID and both file paths are reset first, so a row without a stored reply never
        ' keeps the previous row's values.
        CurrentNPP_ID = 0
        strFULLNAME_FILE_FROM_DB_TEMP = ""
        strFULLNAME_FILE_FOR_DB = ""

        ' Needs both a current row and visible rows. Otherwise the fields are cleared.
        If GridDoc.CurrentRowIndex >= 0 And GridDocCount > 0 Then
            CurrentNPP_ID = CInt(GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))

            ' A null status selects index 0, status 0 selects index 2 and status 1 selects index
            ' 1. Any other value leaves the combo as it was.
            If IsDBNull(GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK"))) = True Then
                cmbStatus_Check.SelectedIndex = 0
            Else
                strSTATUS_CHECK = GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString
                Select Case strSTATUS_CHECK
                    Case "0"
                        cmbStatus_Check.SelectedIndex = 2
                    Case "1"
                        cmbStatus_Check.SelectedIndex = 1
                End Select
            End If

            If IsDBNull(GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))) = True Then
                tbD_REPLY.Text = ""
            Else
                tbD_REPLY.Text = Format(CDate(GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))), "dd.MM.yyyy")
            End If

            ' REPLY is read from DS because it has no grid column. CurRowInDS maps the current
            ' NPP_ID to its index in the table, because once a filter or sort applies the grid row
            ' index no longer matches the table row.
            If IsDBNull(DS.Tables(0).Rows(CurRowInDS(GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))("REPLY")) = True Then
                LblImageInDB.Text = ""
            Else
                LblImageInDB.Text = "В базе данных есть файл с ЭС / Уведомлением из ЦБ: "
                If IsDBNull(GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME"))) = True Then
                    LblImageInDB.Text += "<без имени>" + ".txt"
                Else
                    LblImageInDB.Text += GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString
                End If
            End If

            ' Each row change writes the stored reply to a temp file named after REPLY_FILENAME.
            ' Viewing and resaving it then need no further database call.
            If IsDBNull(DS.Tables(0).Rows(CurRowInDS(GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))("REPLY")) = False Then
                _strTempFile = ""
                _bDataBuffer = DS.Tables(0).Rows(CurRowInDS(GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))("REPLY")
                ' The whole stored buffer is written back.
                _lngFileLength = _bDataBuffer.Length

                _strTempFile = BCCAS.SpecialDirectory.CreateTempFile(GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString)
                ' An empty path from CreateTempFile skips writing, and the stored paths stay
                ' empty.
                If _strTempFile.Length Then
                    ' If the write fails, an error is shown and both paths stay empty, because
                    ' they are assigned only after a successful write.
                    Dim _outFile As New System.IO.FileStream(_strTempFile, System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Write)
                    Try
                        _outFile.Write(_bDataBuffer, 0, _lngFileLength)
                    Catch x As System.IO.IOException
                        Common.MsgError("Ошибка при записи файла на диск. " & ControlChars.NewLine & x.Message & ControlChars.NewLine & x.Source.ToString, "Сообщение об ошибке")
                        Exit Sub

                    Finally
                        _outFile.Close()
                    End Try
                    strFULLNAME_FILE_FROM_DB_TEMP = _strTempFile
                    strFULLNAME_FILE_FOR_DB = _strTempFile
                End If
            End If
        Else
            ClearFieldsCurEM()
        End If
    End Sub

    ''' <summary>
    ''' Searches DS row by row for NPP_ID and returns the first matching index. If nothing matches,
    ''' it returns 0, the function's default value, which is the first row.
    ''' </summary>
    Private Function CurRowInDS(ByVal NPP_ID As Integer) As Integer
        Dim _intCurRow As Integer
        For _intCurRow = 0 To DS.Tables(0).Rows.Count - 1
            If DS.Tables(0).Rows(_intCurRow)("NPP_ID") = NPP_ID Then
                CurRowInDS = _intCurRow
                Exit For
            End If
        Next
    End Function

    '****************************************************************************
    ' Очистка полей текущего запроса
    '****************************************************************************
    Private Sub ClearFieldsCurEM()
        ' Resets the edit fields. Emptying the label also disables the stored-reply buttons
        ' through LblImageInDB_TextChanged.
        cmbStatus_Check.SelectedIndex = -1
        tbD_REPLY.Text = ""
        tbReplyFile.Text = ""
        LblImageInDB.Text = ""
    End Sub

#End Region

#Region " Check - Проверка вводимых данных в полях пользовательского ввода "
    '**************************************************************
    ' Проверка вводимых данных
    '**************************************************************
    Private Function Check() As Boolean
        ' Fails, with a beep, a message and focus on the browse button, only when a typed path
        ' names a missing file. An empty box passes and leaves strFULLNAME_FILE_FOR_DB as
        ' FillFieldsCurEM set it.
        Check = False

        If tbReplyFile.Text.Trim.Length > 0 Then
            If File.Exists(tbReplyFile.Text.Trim) = False Then
                Beep()
                MsgBox("Указанный файл с ЭС / Уведомлением из ЦБ не найден.", MsgBoxStyle.Exclamation, Me.Text)
                BtnFolderBrowser.Focus()
                Exit Function
            Else
                ' A chosen file takes the place of the stored reply's temp copy for the upload.
                strFULLNAME_FILE_FOR_DB = tbReplyFile.Text.Trim
            End If
        End If

        Check = True
    End Function
#End Region

#Region " Обработка нажатий кнопок Сохранить / Установить статус всем запросам "
    '****************************************************************************
    ' Сохранение введеной информации
    '****************************************************************************
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Maps the combo back to status codes: index 1 gives 1 and index 2 gives 0. Index 0 or no
        ' selection keeps the text NULL, which SaveEM sends as a database null.
        Dim _STATUS_CHECK As String = "NULL"

        Select Case cmbStatus_Check.SelectedIndex
            Case 1
                _STATUS_CHECK = "1"
            Case 2
                _STATUS_CHECK = "0"
        End Select

        SaveEM(_STATUS_CHECK)
    End Sub

    '****************************************************************************
    ' Устанавливаем всем запросам статус "Получено Уведомление"
    '****************************************************************************
    Private Sub btnbtnSaveStatusERROR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusERROR.Click
        ' Once confirmed, status 1 is written to every request of the archive in one call.
        If BCCAS.Message.Question("Вы действительно хотите установить всем запросам статус ""Получено Уведомление ?""", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("1")
        End If
    End Sub
#End Region

#Region " BtnFolderBrowser_Click - Выбор файла с ЭС / Уведомлением "

    ''' <summary>
    ''' Builds a file filter from the current request's ND so the dialog lists likely reply files
    ''' first. For ND "AB12.XML" the dot is at 4, giving "EB12" (E plus the characters after the
    ''' first up to the dot) and "*AB1" (a wildcard plus all but the last character before the dot),
    ''' each with TXT, RTF and XML.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim _strFilter As String = ""
        Dim _strFileName As String = ""
        Dim strFirstLitera As String = ""
        Dim strNumAndDate As String = ""

        If GridDoc.CurrentRowIndex >= 0 Then
            _strFileName = GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "ND")).ToString
            strNumAndDate = "E" + _strFileName.Substring(1, _strFileName.IndexOf(".") - 1)
            strFirstLitera = "*" + _strFileName.Substring(0, _strFileName.IndexOf(".") - 1)
            _strFilter = _
                "Text Format (" + strNumAndDate + ".TXT;" + strNumAndDate + ".RTF;" + strNumAndDate + ".XML;" + strFirstLitera + ".TXT;" + strFirstLitera + ".RTF;" + strFirstLitera + ".XML)|" + _
                             strNumAndDate + ".TXT;" + strNumAndDate + ".RTF;" + strNumAndDate + ".XML;" + strFirstLitera + ".TXT;" + strFirstLitera + ".RTF;" + strFirstLitera + ".XML|" + _
                "All files (*.*)|*.*"
        Else
            ' Without a current row, the filter falls back to any TXT, RTF or XML file.
            _strFilter = _
                "Text Format (*.TXT;*.RTF;*.XML)|*.TXT;*.RTF;*.XML|" + _
                "All files (*.*)|*.*"
        End If

        OpenFileDialog1.Title = "Выбор файла с ЭС / Уведомлением из ЦБ России "
        OpenFileDialog1.Filter = _strFilter

        ' The configured folder is used only if it is set and exists. Otherwise the dialog picks
        ' its own starting folder.
        If gPathToZAPROS788P_DT.ToString.Trim.Length > 0 Then
            If Directory.Exists(gPathToZAPROS788P_DT.ToString) = True Then
                OpenFileDialog1.InitialDirectory = gPathToZAPROS788P_DT.ToString
            End If
        End If

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            If OpenFileDialog1.FileName.Trim.Length > 0 Then
                tbReplyFile.Text = OpenFileDialog1.FileName.Trim
                ' Choosing a file also guesses the status from the first letter of its name.
                AutoFillStatusEM()
            End If
        End If
        OpenFileDialog1.Dispose()
    End Sub

    ' Автоматическое определение статуса запроса
    Private Sub AutoFillStatusEM()
        ' Looks only at the first letter of the file name, not the folder. C selects "Получено
        ' ЭС", E selects "Получено Уведомление" and anything else clears the selection. Text of
        ' one character or less is ignored.
        If tbReplyFile.Text.Trim.Length > 1 Then
            Select Case IO.Path.GetFileName(tbReplyFile.Text.Trim).Substring(0, 1)
                Case "C"
                    cmbStatus_Check.SelectedIndex = cmbStatus_Check.FindStringExact("Получено ЭС")
                Case "E"
                    cmbStatus_Check.SelectedIndex = cmbStatus_Check.FindStringExact("Получено Уведомление")
                Case Else
                    cmbStatus_Check.SelectedIndex = -1
            End Select
        End If
    End Sub

    ''' <summary>
    ''' View is enabled only while the box names an existing file, so btnShowReply_Click does not
    ''' check again.
    ''' </summary>
    Private Sub TxtReplyFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbReplyFile.TextChanged
        btnShowReply.Enabled = False
        If tbReplyFile.Text.Trim.Length > 0 Then
            If File.Exists(tbReplyFile.Text.Trim) = True Then
                btnShowReply.Enabled = True
            End If
        End If
    End Sub

#End Region

#Region " btnShowReplyInDB_Click - Просмотр файла ЭС / Уведомления, хранящегося в БД "
    '************************************************************************************
    ' НАЗНАЧЕНИЕ: Просмотр файла ЭС / Уведомления, хранящегося в БД
    '************************************************************************************
    Private Sub btnShowReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReplyInDB.Click
        ' Empty when the current row has no stored reply or its temp copy could not be written.
        If strFULLNAME_FILE_FROM_DB_TEMP.Trim.Length > 0 Then
            ShowByViewerFromReestr(strFULLNAME_FILE_FROM_DB_TEMP.Trim, Me.Handle, False)
        End If
    End Sub
#End Region

#Region " SetStatusForAllEM -Процедура установки статуса запроса для всех "
    '****************************************************************************
    ' Установка статуса для всех запросов в Гриде
    '****************************************************************************

    Private Sub btnSaveStatusOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusOK.Click
        ' Status 0 corresponds to combo index 2 and to filter mode 1.
        If BCCAS.Message.Question("Вы действительно хотите установить всем запросам статус ""Получено ЭС"" ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("0")
        End If
    End Sub

    Private Sub btnSaveStatusNULL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusNULL.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем запросам статус ""Отправлено (ожидается  ЭС / Уведомление)"" ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("NULL")
        End If
    End Sub
#End Region

#Region " btnDelReplyInDB_Click - Удаление файла ЭС / Уведомления из базы данных"
    '*******************************************************************************************
    '  НАЗНАЧЕНИЕ:  Удаление из базы данных файла ЭС / Уведомления из ЦБ России
    '*******************************************************************************************
    Private Sub btnDelReplyInDB_Click(sender As Object, e As System.EventArgs) Handles btnDelReplyInDB.Click
        If BCCAS.Message.Question("Вы действительно хотите удалить из базы данных файл с ЭС / Уведомлением из ЦБ России?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            DeleteReplyFromDB()
        End If
    End Sub

    ''' <summary>
    ''' Asks the procedure to drop the stored reply of the current row. The adapter reads the row
    ''' the procedure returns, and its RC column gives the outcome: 0 success, 10 failure, 15
    ''' archive not found. Any other value shows nothing.
    ''' </summary>
    Private Sub DeleteReplyFromDB()
        Dim dsDel As New DataSet
        Try
            Dim da As New System.Data.SqlClient.SqlDataAdapter("EXECUTE P788_QUERY_ARJ_DETAILS_DELETE_REPLY @BANK_ID	      = @BANK_ID" &
                                                                              ", @FILE_ID          = @FILE_ID" &
                                                                              ", @NPP_ID           = @NPP_ID," &
                                                                              " @UID              = @UID," &
                                                                              " @RC               = " & "0", gConString)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
            da.SelectCommand.Parameters.AddWithValue("@FILE_ID", saveFILE_ID)
            ' The NPP_ID comes from the current grid row. The delete button is enabled only while
            ' the label shows a stored reply, which FillFieldsCurEM sets only for a current row.
            da.SelectCommand.Parameters.AddWithValue("@NPP_ID", Me.GridDoc(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
            da.SelectCommand.Parameters.AddWithValue("@UID", Current.User.UID)

            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(dsDel)

            Dim _RC As Integer = CInt(dsDel.Tables(0).Rows(0)("RC"))
            Select Case _RC
                Case 0
                    saveFlag_Update_OK = True
                    ' Reloads and reselects the same request, whose label is now empty, so the
                    ' view and delete buttons turn off. The path is also emptied, so a following
                    ' save does not resend the removed file.
                    FillGrid(CInt(GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))
                    strFULLNAME_FILE_FOR_DB = ""
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, "Удаление из базы данных файла с ЭС / Уведомлением из ЦБ России")
                Case 10
                    Common.MsgError("Ошибка при удалении из базы данных файла с ЭС / Уведомлением из ЦБ России.", "Удаление из базы данных файла с ЭС / Уведомлением из ЦБ России")
                    Exit Sub
                Case 15
                    Common.MsgError("Архивный файл не найден. Обновите список архивных файлов.", "Удаление из базы данных файла с ЭС / Уведомлением из ЦБ России")
                    Exit Sub
            End Select
        Catch exc As Exception
            Common.MsgError("Ошибка при удалении из базы данных файла с ЭС / Уведомлением из ЦБ России." & ControlChars.NewLine & exc.Message.ToString, "Сообщение об ошибке")
            Exit Sub
        Finally
            gConString.Close()
        End Try
    End Sub
#End Region

#Region " SaveEM - Сохранение введеной информации  "
    '****************************************************************************
    ' Сохранение введеной информации
    '****************************************************************************
    Private Sub SaveEM(ByVal pSTATUS_CHECK As String)
        ' Validates, reads the reply file into memory and calls the update procedure with the
        ' status, the reply date if one is entered, and the file name and bytes if a file is set.
        ' Omitted parameters are left to the procedure. Result 0 reloads and reselects the row,
        ' while 10 and 15 show errors.
        Dim _ds As New DataSet
        Dim intRC As Integer
        ' One-byte placeholder. It is sent only when a file path is set, and by then it has been
        ' resized to the file.
        Dim bDataBuffer(0) As Byte

        If Check() = False Then
            Exit Sub
        End If

        If strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
            Dim _inFile As New FileStream(strFULLNAME_FILE_FOR_DB.Trim, System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Read)
            ' VB array bounds are inclusive, so the upper bound is one less than the stream
            ' length and the stored REPLY holds the file exactly.
            ReDim bDataBuffer(_inFile.Length - 1)

            Try
                _inFile.Read(bDataBuffer, 0, _inFile.Length)
            Catch x As System.IO.IOException
                bDataBuffer = Nothing
                Common.MsgError("Ошибка при чтении файла с ЭС / Уведомлением из ЦБ России:" & ControlChars.NewLine & strFULLNAME_FILE_FOR_DB.Trim & ControlChars.NewLine & x.Message & ControlChars.NewLine & x.Source.ToString, "Чтение файла с ЭС / Уведомлением из ЦБ России.")
                Exit Sub
            Finally
                _inFile.Close()
            End Try
        End If

        Try
            ' Unlike the adapter calls, a SqlCommand needs the connection opened explicitly.
            ' Finally closes it again on every path.
            gConString.Open()
            Dim com As New SqlCommand
            com.CommandType = CommandType.StoredProcedure
            com.CommandText = "P788_QUERY_ARJ_DETAILS_UPDATE"
            com.Connection = gConString

            ' Output parameter that carries the result code read after execution.
            com.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
            com.Parameters.Add(New SqlParameter("@BANK_ID", Current.Bank.ID))
            com.Parameters.Add(New SqlParameter("@UID", Current.User.UID))
            com.Parameters.Add(New SqlParameter("@FILE_ID", CInt(saveFILE_ID)))
            com.Parameters.Add(New SqlParameter("@NPP_ID", CInt(GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))))
            ' The text NULL becomes a database null. Any other value must convert to an integer.
            If pSTATUS_CHECK.Trim = "NULL" Then
                com.Parameters.Add(New SqlParameter("@STATUS_CHECK", DBNull.Value))
            Else
                com.Parameters.Add(New SqlParameter("@STATUS_CHECK", CInt(pSTATUS_CHECK)))
            End If

            ' An empty date box leaves @D_REPLY out entirely rather than sending a null.
            If tbD_REPLY.Text.Trim.Length > 0 Then
                com.Parameters.Add(New SqlParameter("@D_REPLY", Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY.Text.Trim)))
            End If

            If strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
                ' Only the name part of the path is stored, so dir\E123.TXT is saved as E123.TXT.
                com.Parameters.Add(New SqlParameter("@REPLY_FILENAME", IO.Path.GetFileName(strFULLNAME_FILE_FOR_DB.Trim)))
                com.Parameters.Add(New SqlParameter("@REPLY", bDataBuffer))
            End If

            com.ExecuteNonQuery()
            intRC = com.Parameters("@RC").Value

            Select Case intRC
                Case 10 ' Ошибка при обновлении информации.
                    Common.MsgError("Ошибка при обновлении запроса.", Me.Text)
                    Exit Sub
                Case 15
                    MsgError("Запрос не найден. Обновите список.", Me.Text)
                    Exit Sub
                Case 0 ' OK
                    saveFlag_Update_OK = True
                    ' The argument is read before FillGrid rebuilds the grid, so the saved request
                    ' stays selected.
                    FillGrid(CInt(GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
            End Select

        Catch exc As Exception
            Common.MsgError("Ошибка при коррекции информации в таблице P788_QUERY_ARJ_DETAILS." & ControlChars.NewLine & exc.ToString, Me.Text)
            Exit Sub
        Finally
            gConString.Close()
        End Try
    End Sub
#End Region

#Region " SetStatusForAllEM -Процедура установки статуса запроса для всех "
    '****************************************************************************
    ' Процедура установка статуса запроса
    ' для всех запросов в Гриде
    '****************************************************************************
    Private Sub SetStatusForAllEM(ByVal pSTATUS_CHECK As String)
        ' Sets one status on every request of the archive in a single procedure call, regardless
        ' of the current filter. The returned row's RC column gives 0 for success, 10 for failure
        ' and 15 for a missing archive.
        Dim dsStatus As New DataSet

        Try
            Dim da As New System.Data.SqlClient.SqlDataAdapter("EXECUTE P788_QUERY_ARJ_DETAILS_UPDATE_STATUS @BANK_ID	      = @BANK_ID" &
                                                                              ", @FILE_ID          = @FILE_ID" &
                                                                              ", @STATUS_CHECK     = @STATUS_CHECK" &
                                                                              ", @UID              = @UID" &
                                                                              ", @RC               = " & "0", gConString)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
            da.SelectCommand.Parameters.AddWithValue("@FILE_ID", saveFILE_ID)
            ' IIf evaluates both branches and returns Object, so the parameter receives either
            ' DBNull or the status text unchanged.
            da.SelectCommand.Parameters.AddWithValue("@STATUS_CHECK", IIf(pSTATUS_CHECK.Trim = "NULL", DBNull.Value, pSTATUS_CHECK))
            da.SelectCommand.Parameters.AddWithValue("@UID", Current.User.UID)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(dsStatus)

            Dim _RC As Integer = CInt(dsStatus.Tables(0).Rows(0)("RC"))
            Select Case _RC
                Case 0
                    saveFlag_Update_OK = True
                    ' Reads the selected request's NPP_ID to reselect it after the reload. The
                    ' buttons that lead here are enabled only when rows exist.
                    FillGrid(CInt(GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                Case 10
                    Common.MsgError("Ошибка при установке статуса всем запросам.", Me.Text)
                    Exit Sub
                Case 15
                    Common.MsgError("Архивный файл не найден в базе данных.", Me.Text)
                    Exit Sub
            End Select
        Catch exc As Exception
            Common.MsgError("Ошибка при коррекции информации в таблице P788_QUERY_ARJ_DETAILS." & _
                            ControlChars.NewLine & exc.Message.ToString, "Сообщение об ошибке")
            Exit Sub
        Finally
            gConString.Close()
        End Try
    End Sub
#End Region

#Region " Контекстное меню"
    '***********************************************************
    ' Наращивание меню
    '***********************************************************
    Private Sub CntMnu788P_JOURNALD_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CntMnu788P_JOURNALD.Popup
        ' Status items start disabled and are enabled only with a current row, then disabled again
        ' for audit users. The color item's caption shows the action opposite to the current
        ' Priz_Color.
        MnuSaveStatusOK.Enabled = False
        MnuSaveStatusERROR.Enabled = False
        MnuSaveStatusNULL.Enabled = False

        If GridDoc.CurrentRowIndex >= 0 Then
            MnuSaveStatusOK.Enabled = True
            MnuSaveStatusERROR.Enabled = True
            MnuSaveStatusNULL.Enabled = True
        End If

        If Current.User.IsAUDIT = True Then
            MnuSaveStatusOK.Enabled = False
            MnuSaveStatusERROR.Enabled = False
            MnuSaveStatusNULL.Enabled = False
        End If

        MnuColor.Enabled = True
        If Priz_Color = False Then
            MnuColorOff.Text = "Включить"
        Else
            MnuColorOff.Text = "Отключить"
        End If

    End Sub

    '****************************************************************
    ' Условные обозначения
    '****************************************************************
    Private Sub MnuShowLeg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuShowLeg.Click
        ' Shown modally, so this form waits until the legend closes.
        Dim fmLEG As New FrmLegenda4512U_JOURNAL_DETAILS("")
        fmLEG.ShowDialog()
    End Sub

    '****************************************************************
    ' Отключение/включение цветовой поддержки
    '****************************************************************
    Private Sub MnuColorOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        Priz_Color = Not Priz_Color
        ' The column styles keep the flag they were built with, so each gets the new one.
        For Each cs As DataGridColumnStyle In ts.GridColumnStyles
            If TypeOf cs Is ClsStyle4512U_JOURNALD Then CType(cs, ClsStyle4512U_JOURNALD).Style4512U_JOURNALD("STATUS_CHECK", Me.GridDoc, Priz_Color)
        Next
        GridDoc.Refresh()
    End Sub

    '****************************************************************************
    ' Устанавливаем всем запросам статус "Получено ЭС"
    '****************************************************************************
    Private Sub MnuSaveStatusOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveStatusOK.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем запросам статус ""Получено ЭС"" ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("0")
        End If
    End Sub

    '****************************************************************************
    ' Устанавливаем всем запросам статус "Получено Уведомление"
    '****************************************************************************
    Private Sub MnuSaveStatusERROR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveStatusERROR.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем запросам статус ""Получено Уведомление"" ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("1")
        End If
    End Sub

    '****************************************************************************
    ' Устанавливаем всем запросам статус "Отправлено"
    '****************************************************************************
    Private Sub MnuSaveStatusNULL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveStatusNULL.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем запросам статус ""Отправлено (ожидается  ЭС / Уведомление)"" ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("NULL")
        End If
    End Sub

    '****************************************************************************
    ' Фильтр включить Все запросы 
    '****************************************************************************
    Private Sub MnuFiltrAllEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrAllEM.Click
        SetFiltrEM_All()
    End Sub

    ''' <summary>
    ''' Each filter setter stores the mode, sets the grid caption and reloads. It passes the current
    ''' NPP_ID, or 0 without a row, as the record to return to.
    ''' </summary>
    Private Sub SetFiltrEM_All()
        intFiltr = 0
        ' A hidden caption marks the unfiltered view.
        GridDoc.CaptionVisible = False
        GridDoc.CaptionText = ""
        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
        Else
            FillGrid(0)
        End If
    End Sub

    '****************************************************************************
    ' Фильтр включить только запросы, имеющие статус "Получено ЭС"
    '****************************************************************************
    Private Sub SetFiltrEM_StatusOK()
        ' Mode 1 keeps only rows with STATUS_CHECK = 0.
        intFiltr = 1
        GridDoc.CaptionVisible = True
        GridDoc.CaptionText = " фильтр -> Получено ЭС"
        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
        Else
            FillGrid(0)
        End If
    End Sub

    Private Sub MnuFiltrGTD_StatusOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrEM_StatusOK.Click
        SetFiltrEM_StatusOK()
    End Sub
    '****************************************************************************
    ' Фильтр включить только запросы, имеющие статус "Получено Уведомление"
    '****************************************************************************
    Private Sub SetFiltrEM_StatusERROR()
        ' Mode 2 keeps only rows with STATUS_CHECK = 1.
        intFiltr = 2
        GridDoc.CaptionVisible = True
        GridDoc.CaptionText = " фильтр -> Получено Уведомление"
        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
        Else
            FillGrid(0)
        End If
    End Sub

    Private Sub MnuFiltrEM_StatusERROR_Click(sender As Object, e As System.EventArgs) Handles MnuFiltrEM_StatusERROR.Click
        SetFiltrEM_StatusERROR()
    End Sub
    '****************************************************************************
    ' Фильтр включить только запросы, имеющие статус "Отправлено"
    '****************************************************************************
    Private Sub SetFiltrEM_StatusNULL()
        ' Mode 3 keeps only rows whose STATUS_CHECK is null.
        intFiltr = 3
        GridDoc.CaptionVisible = True
        GridDoc.CaptionText = " фильтр -> Отправлено (ожидается  ЭС / Уведомление)"
        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
        Else
            FillGrid(0)
        End If
    End Sub

    Private Sub MnuFiltrGTD_StatusNULL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrEM_StatusNULL.Click
        SetFiltrEM_StatusNULL()
    End Sub

#End Region

#Region " Проверка доступности кнопок"
    ''' <summary>
    ''' The label text doubles as the "reply stored" flag. View and delete are enabled exactly when
    ''' it is non-empty (delete never for audit users), so any code that writes to this label also
    ''' toggles those buttons.
    ''' </summary>
    Private Sub LblImageInDB_TextChanged(sender As Object, e As EventArgs) Handles LblImageInDB.TextChanged
        If LblImageInDB.Text.Trim.Length > 0 Then
            btnShowReplyInDB.Enabled = True
            btnDelReplyInDB.Enabled = Not Current.User.IsAUDIT
        Else
            btnShowReplyInDB.Enabled = False
            btnDelReplyInDB.Enabled = False
        End If
    End Sub
#End Region

#Region " Приём ЭС / Уведомлений "
    Private Sub btnKVITOK_Click(sender As Object, e As EventArgs) Handles btnKVITOK.Click
        ' The receipt form runs modally. Afterwards the grid reloads so that changes made
        ' meanwhile show here, with the current request kept selected.
        Dim fmKVIT As New Frm788P_ZAPROS_KVIT
        fmKVIT.ShowDialog()

        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
        Else
            FillGrid(0)
        End If
    End Sub

    Private Sub MnuKVITOK_Click(sender As Object, e As EventArgs) Handles MnuKVITOK.Click
        ' The menu item reuses the button's handler, including its reload.
        btnKVITOK.PerformClick()
    End Sub
#End Region

#Region " tbD_REPLY_KeyDown "
    '************************************************************************************************
    ' Ввод даты
    '************************************************************************************************
    Private Sub tbD_REPLY_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY.KeyDown
        ' Enter moves focus to the status combo instead of being handled by the text box.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbStatus_Check.Focus()
        End If
    End Sub

    Private Sub tbD_REPLY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY.TextChanged
        ' Every edit passes through FiltrInputDate, and leaving the box through FormatInputDate.
        ' SaveEM converts the resulting text with Convert_DDdotMMdotYYYY_To_Date.
        FiltrInputDate(tbD_REPLY)
    End Sub

    Private Sub tbD_REPLY_LostFocus(sender As Object, e As System.EventArgs) Handles tbD_REPLY.LostFocus
        FormatInputDate(tbD_REPLY, True)
    End Sub

#End Region

#Region " btnShowReply_Click - Просмотр выбранного файла ЭС / Уведомления "
    '************************************************************************************
    ' НАЗНАЧЕНИЕ: Просмотр выбранного файла ЭС / Уведомления
    '************************************************************************************
    Private Sub btnShowReply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReply.Click
        ShowByViewerFromReestr(tbReplyFile.Text.Trim, Me.Handle, False)
    End Sub
#End Region

#Region " cmbStatus_Check_KeyDown "
    '************************************************************************************************
    ' Переход к следующему элементу по Enter
    '************************************************************************************************
    Private Sub cmbStatus_Check_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbStatus_Check.KeyDown
        ' Enter works like Tab: it moves to the next tab stop, including nested controls, and
        ' wraps around at the end.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
#End Region

#Region " Обработка нажатия кнопки Закрыть"
    '************************************************************************************************
    ' Закрытие формы
    '************************************************************************************************
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
#End Region

#Region " GridDoc_MouseUp - Управление перерисовкой строки"
    '************************************************************************************************
    ' Управление перерисовкой строки
    '************************************************************************************************
    Private Sub GridDoc_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles GridDoc.MouseUp
        ' Only clicks on a column header, which sort the grid, arm the Paint handler. The clicked
        ' column is kept so the restored cell lands there.
        Dim _hti As DataGrid.HitTestInfo
        _hti = Me.GridDoc.HitTest(e.X, e.Y)
        If _hti.Type = DataGrid.HitTestType.ColumnHeader Then
            FlagForPaint = True
            CurrentColumn = _hti.Column
        End If
    End Sub
#End Region

End Class
'*********************************************************************

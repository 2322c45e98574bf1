' Shows the detail rows of one ESVT archive file chosen through saveFILE_ID, lets the user set
' each row's check status, note, reply date and receipt file, and writes changes back through
' stored procedures. On load, FillFieldsARJFile fills the header boxes. FillGrid then loads all
' rows into DS, applies the intFiltr row filter, rebuilds the column styles in ts and reselects a
' row by NPP_ID. FillFieldsCurEM copies the current row into the edit fields and writes any stored
' receipt bytes to a temp file. Every write (SaveEM, SetStatusForAllEM, DeleteReplyFromDB) ends by
' calling FillGrid with the current NPP_ID, so the same record stays selected. Every database call
' uses the shared gConString and closes it in Finally.
Imports System.Data.SqlClient
Public Class Frm4512U_ESVT_JOURNAL_DETAILS

    ''' <summary>
    ''' Id of the archive file whose rows are shown. Being Shared, it is set before the form loads,
    ''' and every query passes it through CInt, so it must hold an integer string.
    ''' </summary>
    Public Shared saveFILE_ID As String
    ''' <summary>
    ''' Set to True only after a stored procedure returns RC 0. Being Shared, it can still be read
    ''' after this form instance is closed.
    ''' </summary>
    Public Shared saveFlag_Update_OK As Boolean                                         ' признак того, что были внесены изменения при наличии прав добавления/коррекции/удаления

    ''' <summary>
    ''' One table style reused across reloads. FillGrid clears its column styles and adds one per
    ''' known result column, so column positions follow the order in which the query returns
    ''' columns.
    ''' </summary>
    Private ts As New DataGridTableStyle
    ''' <summary>
    ''' Number of column styles currently in ts. It is passed with ts to GetColNumberByName on every
    ''' cell read, so FillGrid resets it together with ts.
    ''' </summary>
    Private tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Rows visible after the row filter (mView.Count), not the number of rows in DS.
    ''' </summary>
    Private GridDocCount As Integer = 0                                                 ' кол-во строк в гриде
    Private Priz_Color As Boolean = True                                                ' признак отображения цвета в гриде - по умолчанию - отображаем
    ''' <summary>
    ''' Chooses the RowFilter in FillGrid: 1 keeps STATUS_CHECK = 0, 2 keeps STATUS_CHECK = 1, 3
    ''' keeps nulls. The SetFiltrEM_ methods set it before they reload.
    ''' </summary>
    Private intFiltr As Integer = 0                                                         ' код фильтра  - 0 - все строки
    ''' <summary>
    ''' Path opened by btnShowReplyInDB. FillFieldsCurEM writes it when the current row has stored
    ''' receipt bytes.
    ''' </summary>
    Private strFULLNAME_FILE_FROM_DB_TEMP As String = ""                                ' полное наименование файла с квитанцией из ФТС, прочитанного из БД в папку TEMP ( будет удалёна после закрытия программы ) 
    ''' <summary>
    ''' Path whose bytes SaveEM sends as REPLY. It holds either the temp copy of the stored receipt
    ''' or, after Check, the file named in tbReplyFile.
    ''' </summary>
    Private strFULLNAME_FILE_FOR_DB As String = ""                                      ' полное наименование файла с квитанцией из ФТС, который нужно сохранить в БД
    ''' <summary>
    ''' Holds the last query result. REPLY bytes are read from here because REPLY gets no grid
    ''' column.
    ''' </summary>
    Private DS As New DataSet
    ''' <summary>
    ''' Set by a header click in GridDoc_MouseUp and used once by the next GridDoc_Paint, which
    ''' restores the row and column after the grid re-sorts.
    ''' </summary>
    Private FlagForPaint As Boolean = False
    ''' <summary>
    ''' Column index clicked in the header, restored as the current column after sorting.
    ''' </summary>
    Private CurrentColumn As Integer
    ''' <summary>
    ''' NPP_ID of the row shown in the edit fields, or 0 when no row is current. GridDoc_Paint uses
    ''' it to find the same record after sorting.
    ''' </summary>
    Private CurrentNPP_ID As Integer

    Private Sub Frm4512_JOURNALD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TabFilter.SelectedTab = TabCurEM
        ' Disposing this tab page removes it from the tab control, so it is never shown.
        TabNotVisible.Dispose()

        ' The item order defines the indexes used elsewhere: 0 is sent, 1 is the non-acceptance
        ' receipt, 2 is the acceptance receipt. FillFieldsCurEM, btnSave_Click and
        ' AutoFillStatusEM all rely on these positions and texts.
        cmbStatus_Check.Items.Clear()                                                   ' ввод статусов при проверке
        cmbStatus_Check.Items.Add("Отправлено (ожидает квитанции о принятии/непринятии)")
        cmbStatus_Check.Items.Add("Получена квитанция о непринятии")
        cmbStatus_Check.Items.Add("Получена квитанция о принятии")
        cmbStatus_Check.SelectedIndex = -1

        btnShowReply.Enabled = False                                                        ' пока что нет имени файла квитанции
        ' The stored-receipt buttons start disabled. LblImageInDB_TextChanged switches them on
        ' once a row with a stored receipt is shown.
        btnDelReplyInDB.Enabled = False
        btnShowReplyInDB.Enabled = False

        ' Order matters here. FillFieldsARJFile closes and disposes the form when the file is
        ' gone, so IsDisposed is checked before FillGrid touches the grid.
        FillFieldsARJFile()                                                             ' заполнение полей архивного файла ТД
        If Me.IsDisposed Then Exit Sub

        FillGrid(0)                                                                         ' заполнение гридера

        ' Audit users lose the write buttons again after FillGrid, which enables them whenever
        ' rows exist.
        If BCCAS.Current.User.IsAUDIT Then

            btnDelReplyInDB.Enabled = False
            btnSave.Enabled = False
            btnSaveStatusOK.Enabled = False
            btnSaveStatusERROR.Enabled = False
            btnSaveStatusNULL.Enabled = False
        End If
        cmbStatus_Check.Focus()
    End Sub

    ''' <summary>
    ''' Reads the archive file header by bank id and file id and shows its number, date, name and
    ''' path. Only the first returned row is used.
    ''' </summary>
    Private Sub FillFieldsARJFile()
        Dim dsARJFile As New DataSet

        Try
            dsARJFile.Clear()
            Dim adpARJFile = New SqlDataAdapter("EXECUTE U4512_ESVT_SELECT_BY_FILE_ID  @BANK_ID   = @BANK_ID,  @FILE      = @FILE", gConString)
            adpARJFile.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            adpARJFile.SelectCommand.Parameters.AddWithValue("@FILE", CInt(saveFILE_ID))
            adpARJFile.SelectCommand.CommandTimeout = gCommandTimeout
            adpARJFile.Fill(dsARJFile)
            ' An empty result means the file is gone. The form is closed and disposed right here,
            ' which is why Load checks IsDisposed afterwards.
            If dsARJFile.Tables(0).Rows.Count <= 0 Then
                MsgError("Архивный файл не найден. Обновите список архивных файлов.", Me.Text)
                Me.Close()
                Me.Dispose(True)
                Exit Sub
            End If

            ' Each header box maps DBNull to an empty string. The date is shown as day.month.year,
            ' and the name and path are trimmed.
            If IsDBNull(dsARJFile.Tables(0).Rows(0).Item("NUM_F")) Then
                tbNUM_F.Text = ""
            Else
                tbNUM_F.Text = dsARJFile.Tables(0).Rows(0).Item("NUM_F").ToString
            End If

            If IsDBNull(dsARJFile.Tables(0).Rows(0).Item("DATE_F")) Then
                tbDATE_F.Text = ""
            Else
                tbDATE_F.Text = Format(dsARJFile.Tables(0).Rows(0).Item("DATE_F"), "dd.MM.yyyy")
            End If

            If IsDBNull(dsARJFile.Tables(0).Rows(0).Item("ARJFILENAME")) Then
                tbFileName.Text = ""
            Else
                tbFileName.Text = Trim(dsARJFile.Tables(0).Rows(0).Item("ARJFILENAME"))
            End If

            If IsDBNull(dsARJFile.Tables(0).Rows(0).Item("ARJFILEPATH")) Then
                tbFilePath.Text = ""
            Else
                tbFilePath.Text = Trim(dsARJFile.Tables(0).Rows(0).Item("ARJFILEPATH"))
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы U4512_ESVT." & vbCrLf & ex.Message.ToString, Me.Text)
        Finally
            ' The adapter opens and closes the connection itself. Closing again in Finally also
            ' covers the error path, so the shared gConString is left closed.
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reloads all detail rows of the file, rebuilds the grid style and reselects the row whose
    ''' NPP_ID equals pID. Load passes 0, and every later reload passes the current row's NPP_ID. It
    ''' also resets the counter labels, the edit fields and the button states, so each write and
    ''' filter change relies on it.
    ''' </summary>
    Private Sub FillGrid(ByVal pID As Integer)
        '------------------------------ заполнение грида данными об ЭСВТ 
        Dim adpGridDoc As SqlDataAdapter                                            ' адаптер для выбора данных по ЭСВТ
        Dim mView As New DataView
        Dim i As Integer

        Try
            ' очищаем гридер с ЭСВТ
            ClearFieldsCurEM()

            ' Labels and counters are reset before the query, so a failing query leaves an empty
            ' grid rather than stale values.
            LbCount.Text = ""
            LbNAMER.Text = ""
            GridDocCount = 0
            ' Unbinding the grid and clearing its styles first drops the old view before DS is
            ' refilled.
            GridDoc.DataSource = Nothing
            GridDoc.TableStyles.Clear()

            adpGridDoc = New SqlDataAdapter("EXECUTE U4512_ESVT_DETAILS_SELECT_BY_FILE_ID  @BANK_ID = @BANK_ID,  @FILE_ID = @FILE_ID", gConString)
            adpGridDoc.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            adpGridDoc.SelectCommand.Parameters.AddWithValue("@FILE_ID", CInt(saveFILE_ID))
            ' DS is cleared before Fill, so rows from the previous load do not stay next to the
            ' new ones.
            DS.Clear()
            adpGridDoc.SelectCommand.CommandTimeout = gCommandTimeout
            adpGridDoc.Fill(DS, "4512U")   '------------------------------------------- выбор информации в грид
            ' The table's default view is what gets bound. The filter set on it is what the user
            ' sees and what mView.Count counts.
            mView = DS.Tables(0).DefaultView                                                    ' создаём новое представление по умолчанию

            ' Example: intFiltr 2 keeps only rows with STATUS_CHECK = 1, which the combo shows as
            ' the non-acceptance receipt.
            Select Case intFiltr
                Case 0
                    mView.RowFilter = ""                                                       ' все строки
                Case 1
                    mView.RowFilter = "STATUS_CHECK = 0"                                       ' получена квитанция о принятии ЭСВТ
                Case 2
                    mView.RowFilter = "STATUS_CHECK = 1"                                       ' получена квитанция о непринятии ЭСВТ
                Case 3
                    mView.RowFilter = "STATUS_CHECK Is Null"                                    ' ЭСВТ отправлено (ожидает квитанции)
            End Select

            '----------------------------------------
            ' Используется, когда создан DataSet
            ' Ссылаем на него наш DataGrid
            GridDoc.Enabled = True
            GridDoc.DataSource = mView                          ' привязываем грид
            '----------------------------------------
            'Рисуем табличку
            tsColumnsCount = 0
            ' Clearing before re-adding keeps ts from gathering duplicate column styles on each
            ' reload.
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ' MappingName must equal the name of the filled table for the grid to apply this style
            ' to the bound view.
            ts.MappingName = mView.Table.DataSet.Tables(0).TableName
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = System.Drawing.Color.LightGray
            ts.BackColor = System.Drawing.Color.WhiteSmoke

            ts.PreferredRowHeight = 19

            '------------------------------------------------ определяем м-лы грида - заполним чуть позже
            For i = 0 To DS.Tables(0).Columns.Count - 1
                Dim ClsStyle As ClsStyle4512U_JOURNALD = New ClsStyle4512U_JOURNALD
                ' Each style receives the status column name, the grid and the color flag as it
                ' stands at build time.
                ClsStyle.Style4512U_JOURNALD("STATUS_CHECK", GridDoc, Priz_Color)
                ClsStyle.ReadOnly = True
                ClsStyle.NullText = ""
                ClsStyle.Alignment = HorizontalAlignment.Left
                Select Case DS.Tables(0).Columns(i).ColumnName.Trim
                    Case "BANK_ID"                        '-------------------  код банка
                        ClsStyle.HeaderText = ""
                        ClsStyle.MappingName = "BANK_ID"
                        ClsStyle.Width = 0
                        ts.GridColumnStyles.Add(ClsStyle)
                        tsColumnsCount += 1
                    Case "NPP_ID"                      '------------------- номер ЭСВТ по-порядку
                        ClsStyle.HeaderText = ""
                        ClsStyle.MappingName = "NPP_ID"
                        ClsStyle.Width = 0
                        ts.GridColumnStyles.Add(ClsStyle)
                        tsColumnsCount += 1
                    Case "RESIDENT_ID"
                        ClsStyle.HeaderText = ""
                        ClsStyle.MappingName = "RESIDENT_ID"
                        ClsStyle.Width = 0
                        ts.GridColumnStyles.Add(ClsStyle)
                        tsColumnsCount += 1
                    Case "PS_ID"
                        ClsStyle.HeaderText = ""
                        ClsStyle.MappingName = "PS_ID"
                        ClsStyle.Width = 0
                        ts.GridColumnStyles.Add(ClsStyle)
                        tsColumnsCount += 1
                    Case "N_PC"                            'номер уникального кода
                        ClsStyle.HeaderText = "Номер" & vbCrLf & "УК"
                        ClsStyle.MappingName = "N_PC"
                        ClsStyle.Width = 140
                        ClsStyle.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ClsStyle)
                        tsColumnsCount += 1
                    Case "NAMER"              'наименование банка-клиента
                        ClsStyle.HeaderText = "Наименование" & vbCrLf & "Клиента Банка"
                        ClsStyle.MappingName = "NAMER"
                        ClsStyle.Width = 320
                        ClsStyle.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ClsStyle)
                        tsColumnsCount += 1
                    Case "ND"                        '-------------------- номер документа (ЭСВТ) в пачке
                        ClsStyle.HeaderText = "Имя" & vbCrLf & "файла" & vbCrLf & "ЭСВТ"
                        ClsStyle.MappingName = "ND"
                        ClsStyle.Width = 240
                        ClsStyle.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ClsStyle)
                        tsColumnsCount += 1
                    ' STATUS_CHECK is kept as a zero-width column because FillFieldsCurEM reads
                    ' its raw value to set the combo. The readable text comes from
                    ' STATUS_CHECK_DESCR.
                    Case "STATUS_CHECK"               '------------------- код статуса проверки при приёме ЭСВТ
                        ClsStyle.HeaderText = ""
                        ClsStyle.MappingName = "STATUS_CHECK"
                        ClsStyle.Width = 0
                        ClsStyle.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ClsStyle)
                        tsColumnsCount += 1
                    Case "STATUS_CHECK_DESCR"               '------------------- статус проверки при приёме ЭСВТ
                        ClsStyle.HeaderText = "Статус" & vbCrLf & "ЭСВТ"
                        ClsStyle.MappingName = "STATUS_CHECK_DESCR"
                        ClsStyle.Width = 300
                        ts.GridColumnStyles.Add(ClsStyle)
                        tsColumnsCount += 1
                    Case "PRIM"                        '-------------- примечание
                        ClsStyle.HeaderText = "Примечание"
                        ClsStyle.MappingName = "PRIM"
                        ClsStyle.Width = 100
                        ts.GridColumnStyles.Add(ClsStyle)
                        tsColumnsCount += 1
                    Case "DKOR"                               '------------------- дата корректировки
                        ClsStyle.HeaderText = "Дата" & vbCrLf & "корректировки"
                        ClsStyle.MappingName = "DKOR"
                        ClsStyle.Width = 100
                        ClsStyle.Alignment = HorizontalAlignment.Center
                        ClsStyle.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(ClsStyle)
                        tsColumnsCount += 1
                    Case "UID_NAME"                             '----------------- пользователь, изменивший запись
                        ClsStyle.HeaderText = "Пользователь," & vbCrLf & "выполнявший" & vbCrLf & "корректировку"
                        ClsStyle.MappingName = "UID_NAME"
                        ClsStyle.Width = 120
                        ClsStyle.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ClsStyle)
                        tsColumnsCount += 1
                    Case "REPLY_FILENAME"                                  '-------------------  имя файла квитанции из ФТС
                        ClsStyle.HeaderText = "Имя" & vbCrLf & "файла" & vbCrLf & "квитанции"
                        ClsStyle.MappingName = "REPLY_FILENAME"
                        ClsStyle.Width = 240
                        ClsStyle.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ClsStyle)
                        tsColumnsCount += 1
                    Case "D_REPLY"                  '-------------------- дата формирования квитанции
                        ClsStyle.HeaderText = "Дата" & vbCrLf & "формирования" & vbCrLf & "квитанции"
                        ClsStyle.MappingName = "D_REPLY"
                        ClsStyle.Width = 110
                        ClsStyle.Alignment = HorizontalAlignment.Center
                        ClsStyle.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(ClsStyle)
                        tsColumnsCount += 1
                    Case "D_ES"                        '-------------------- дата и время формирования файла
                        ClsStyle.HeaderText = "Дата" & vbCrLf & "и время" & vbCrLf & "формирования ЭСВТ"
                        ClsStyle.MappingName = "D_ES"
                        ClsStyle.Width = 110
                        ClsStyle.Alignment = HorizontalAlignment.Center
                        ClsStyle.Format = "dd.MM.yyyy HH:mm:ss"
                        ts.GridColumnStyles.Add(ClsStyle)
                        tsColumnsCount += 1
                    Case "SIZE_ES"                        '------------------- размер в байтах файла
                        ClsStyle.HeaderText = "Размер" & vbCrLf & "в байтах" & vbCrLf & "ЭСВТ"
                        ClsStyle.MappingName = "SIZE_ES"
                        ClsStyle.Width = 150
                        ClsStyle.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ClsStyle)
                        tsColumnsCount += 1
                    Case "OPER"                        '-------------- код оператора
                        ClsStyle.HeaderText = "Идентификатор" & vbCrLf & "оператора"
                        ClsStyle.MappingName = "OPER"
                        ClsStyle.Width = 150
                        ClsStyle.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ClsStyle)
                        tsColumnsCount += 1
                    Case "TEL_OPER"                        '-------------- телефон
                        ClsStyle.HeaderText = "Телефон" & vbCrLf & "оператора"
                        ClsStyle.MappingName = "TEL_OPER"
                        ClsStyle.Width = 150
                        ClsStyle.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ClsStyle)
                        tsColumnsCount += 1
                End Select
            Next i

            ' The table style is attached only after all column styles are in place.
            GridDoc.TableStyles.Clear()
            ' добавляем м-лы в таблицу
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()

            ' The count comes from the filtered view, so the counter and the button states reflect
            ' the visible rows only.
            GridDocCount = mView.Count

            ' Counter example: the third of 12 visible rows gives "3 / 12", and an empty view
            ' gives "0 / 0".
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
            LbNAMER.Text = ""
            If GridDocCount > 0 Then
                ' IIf evaluates both branches, so the outer GridDocCount check is what keeps the
                ' cell read from running on an empty grid.
                LbNAMER.Text = IIf(GridDocCount = 0, "", GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString.Trim)
            End If

            '--------------------- установка позиции в гриде
            PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "NPP_ID", pID)

            ' Called after positioning, so the edit fields show the reselected row rather than the
            ' first one.
            FillFieldsCurEM()                                                           ' заполняем поля формы для тек. строки - 1 строка

            ' Save, search and bulk-status buttons need at least one visible row.
            If GridDocCount > 0 Then
                btnSave.Enabled = True
                btnFindUp.Enabled = True
                btnFindDown.Enabled = True
                btnSaveStatusOK.Enabled = True
                btnSaveStatusERROR.Enabled = True
                btnSaveStatusNULL.Enabled = True
            Else
                btnSave.Enabled = False
                btnFindUp.Enabled = False
                btnFindDown.Enabled = False
                btnSaveStatusOK.Enabled = False
                btnSaveStatusERROR.Enabled = False
                btnSaveStatusNULL.Enabled = False
            End If

            ' The audit check comes after the count-based block so that it overrides it.
            If BCCAS.Current.User.IsAUDIT Then

                btnDelReplyInDB.Enabled = False
                btnSave.Enabled = False
                btnSaveStatusOK.Enabled = False
                btnSaveStatusERROR.Enabled = False
                btnSaveStatusNULL.Enabled = False
            End If
            '------------------------------

        Catch ex As Exception
            MsgError("Ошибка при отборе ЭСВТ, включённых в запрос в ФТС России." & vbCrLf & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs once after a header click. Sorting changes the row order, so the record is found again
    ''' by CurrentNPP_ID and the clicked column becomes current. FlagForPaint is then cleared, so
    ''' later paints do nothing.
    ''' </summary>
    Private Sub GridDoc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridDoc.Paint
        If FlagForPaint Then
            If CurrentNPP_ID > 0 Then
                PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "NPP_ID", CurrentNPP_ID)
            End If
            GridDoc.CurrentCell = New DataGridCell(GridDoc.CurrentRowIndex, CurrentColumn)
            FlagForPaint = False
        End If
    End Sub

    ''' <summary>
    ''' Each move to another cell refreshes the counter, the client name label and the edit fields.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        ' Выбор номера ЭСВТ в гридер
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
        ' If evaluates only the chosen branch, so with no rows the cell read is skipped, unlike
        ' the IIf used in FillGrid.
        LbNAMER.Text = If(GridDocCount = 0, "", GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString.Trim) ' ЭСВТ
        FillFieldsCurEM()
    End Sub

    ''' <summary>
    ''' Copies the current grid row into the edit fields. If the row has stored receipt bytes, it
    ''' writes them to a temp file whose path becomes both the view path and the upload path.
    ''' </summary>
    Private Sub FillFieldsCurEM()
        ' ------------------------вывод в поля формы значений из строки таблицы, по номеру строки с ЭСВТ 
        Dim MyFileSize As Long

        ' Reset to 0 so that, with no current row, GridDoc_Paint skips repositioning.
        CurrentNPP_ID = 0
        ' The upload path is cleared for each row shown, so a row with no stored receipt sends
        ' none instead of the receipt of the row shown before it.
        strFULLNAME_FILE_FOR_DB = ""
        ' Both checks are needed: CurrentRowIndex is -1 with no current row, and GridDocCount is 0
        ' when the filter hides every row.
        If GridDoc.CurrentRowIndex >= 0 And GridDocCount > 0 Then

            CurrentNPP_ID = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))

            ' Status to combo index: null gives 0 (sent), "1" gives 1 (non-acceptance) and "0"
            ' gives 2 (acceptance). Any other value leaves the combo unchanged.
            If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK"))) Then
                cmbStatus_Check.SelectedIndex = 0
            Else
                Select Case GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString
                    Case "0"
                        cmbStatus_Check.SelectedIndex = 2
                    Case "1"
                        cmbStatus_Check.SelectedIndex = 1
                End Select
            End If

            tbPrim.Text = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PRIM")).ToString

            ' The reply date is shown as day.month.year, or left blank when null.
            If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))) Then
                tbD_REPLY.Text = ""
            Else
                tbD_REPLY.Text = Format(CDate(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))), "dd.MM.yyyy")
            End If

            If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PRIM"))) Then
                tbPrim.Text = ""
            Else
                tbPrim.Text = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PRIM")).ToString
            End If

            ' работа с файлом квитанции ЭСВТ из БД

            If IsDBNull(DS.Tables(0).Rows(CurRowInDS(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))("REPLY")) Then
                ' REPLY is read from DS through CurRowInDS by NPP_ID, because the filtered or
                ' sorted grid view need not share row indexes with the DataSet. The label text set
                ' here drives the stored-receipt buttons.
                LblImageInDB.Text = ""
            Else
                LblImageInDB.Text = "В базе данных есть файл с квитанцией из ФТС: "
                If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME"))) Then
                    LblImageInDB.Text &= "<без имени>.txt"
                Else
                    LblImageInDB.Text &= GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString
                End If
            End If

            ' запись файла квитанции из ФТС из столбца REPLY во временный файл на диске 
            If Not IsDBNull(DS.Tables(0).Rows(CurRowInDS(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))("REPLY")) Then
                Dim MyArray() As Byte

                Dim strxx As String = ""
                ' The whole byte array is taken at once, and MyFileSize holds its length for the
                ' single write below.
                MyArray = DS.Tables(0).Rows(CurRowInDS(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))("REPLY")
                MyFileSize = MyArray.Length

                ' Получение временного файла

                strxx = BCCAS.SpecialDirectory.CreateTempFile(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString)
                ' CreateTempFile receives the stored receipt name. An empty returned path skips
                ' writing, so neither path field is set for this row.
                If strxx.Length <> 0 Then
                    Dim objStream As New System.IO.FileStream(strxx, System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Write)
                    Try
                        objStream.Write(MyArray, 0, MyFileSize)
                    Catch exp As IO.IOException
                        MsgError("Ошибка при записи файла на диск. " & vbCrLf & exp.Message & vbCrLf & exp.Source.ToString, "Сообщение об ошибке")
                        ' On a write error the method returns before the paths are set, so this
                        ' row then has no view or upload path.
                        Exit Sub
                    Finally
                        objStream.Close()
                    End Try
                    strFULLNAME_FILE_FROM_DB_TEMP = strxx                                ' полное наименование временного файла, в который записан файл квитанции из ФТС из БД
                    strFULLNAME_FILE_FOR_DB = strxx                              ' полное наименование файла с квитанцией из ФТС, который сохранён в БД
                End If
            End If
        Else
            ' With no current row the edit fields are cleared. That also empties LblImageInDB.
            ClearFieldsCurEM()                                                          ' очищаем поля ЭСВТ 
        End If
    End Sub

    ''' <summary>
    ''' Linear search of DS for the row with the given NPP_ID. When nothing matches, ret keeps its
    ''' default 0, so the first row's index is returned. NPP_ID is expected to be unique within the
    ''' file.
    ''' </summary>
    Private Function CurRowInDS(ByVal NPP_ID As Integer) As Integer
        ' Получение номера строки в DS DataSet по адресу (номеру тек. строки гридера) в гриде )
        Dim i As Integer
        Dim ret As Integer
        For i = 0 To DS.Tables(0).Rows.Count - 1
            If DS.Tables(0).Rows(i).Item("NPP_ID") = NPP_ID Then
                ret = i
                Exit For
            End If
        Next i
        Return ret
    End Function

    ''' <summary>
    ''' A combo index of -1 shows no status, which btnSave_Click would send as NULL (sent). The
    ''' upload path is left alone here because FillFieldsCurEM resets it.
    ''' </summary>
    Private Sub ClearFieldsCurEM()
        cmbStatus_Check.SelectedIndex = -1
        tbPrim.Text = ""
        tbD_REPLY.Text = ""
        tbReplyFile.Text = ""
        LblImageInDB.Text = ""
    End Sub

    ''' <summary>
    ''' Returns True when tbReplyFile is empty or names an existing file. In the second case that
    ''' file replaces the upload path, so a user-chosen file wins over the temp copy of the stored
    ''' receipt. A missing file exits with the function's default False, so SaveEM writes nothing.
    ''' </summary>
    Private Function Check() As Boolean
        ' Проверка корректности ввода информации в поля

        ' проверка наличия файла
        If tbReplyFile.Text.Trim.Length > 0 Then
            If Not System.IO.File.Exists(tbReplyFile.Text.Trim) Then
                Beep()
                MsgBox("Указанный файл с квитанцией из ФТС не найден.", MsgBoxStyle.Exclamation, Me.Text)
                BtnFolderBrowser.Focus()
                Exit Function
            Else
                strFULLNAME_FILE_FOR_DB = tbReplyFile.Text.Trim()
            End If
        End If

        Check = True
    End Function

    ''' <summary>
    ''' Combo index to status code: 1 becomes "1", 2 becomes "0", and 0 or -1 becomes "NULL", which
    ''' SaveEM sends as DBNull.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Select Case cmbStatus_Check.SelectedIndex
            Case 1
                SaveEM("1")                 'получение квитанции о непринятии
            Case 2
                SaveEM("0")                 ' получение квитанции о принятии
            Case Else
                SaveEM("NULL")                                          '   статус  = отправлено 
        End Select
    End Sub

    ''' <summary>
    ''' Bulk action for the whole file, run only after the user confirms. It matches the
    ''' context-menu item of the same meaning.
    ''' </summary>
    Private Sub btnbtnSaveStatusERROR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusERROR.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭСВТ статус НЕ ПРИНЯТО ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("1")                  'всем ЭСВТ - не принято
        End If
    End Sub

    ''' <summary>
    ''' Builds an open-file filter from the current row's ND so the dialog lists receipts for that
    ''' record. It then puts the chosen path in tbReplyFile and guesses the status from the file's
    ''' first letter.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        ' ПРОВОДНИК. выбор файла с  квитанцией для последующей его привязки к ЭСВТ и записи в БД

        Dim strFilter As String = ""
        Dim strND As String = ""
        Dim strTXT As String = ""
        Dim strRTF As String = ""

        ' получение имени  ЭСВТ без расширения - для фильтра
        If GridDoc.CurrentRowIndex >= 0 Then
            strND = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "ND")).ToString
            ' Example: ND "A123.xml" gives IndexOf(".") = 4 and Substring(1, 3) = "123", so the
            ' pattern is "*123" and F123.TXT or E123.XML match whatever their first letter is. ND
            ' must contain a dot after its first character, or the length argument turns negative.
            strTXT = "*" & strND.Substring(1, strND.IndexOf(".") - 1)
            strRTF = "*" & strND.Substring(1, strND.IndexOf(".") - 1)
            strFilter = "Text Format (" & strTXT & ".TXT;" & strTXT & ".RTF;" & strTXT & ".XML" & ";" & strRTF & ".TXT;" & strRTF & ".RTF;" & strRTF & ".XML" & ")|" & strTXT & ".TXT;" & strTXT & ".RTF;" & strTXT & ".XML" & ";" & strRTF & ".TXT;" & strRTF & ".RTF;" & strRTF & ".XML" & "|All files (*.*)|*.*"
        Else
            ' With no current row, every TXT, RTF and XML file is offered.
            strFilter = "Text Format (*.TXT;*.RTF;*.XML)|*.TXT;*.RTF;*.XML|All files (*.*)|*.*"
        End If

        With OpenFileDialog1
            .Title = "Выбор файла с квитанцией из ФТС России "
            .Filter = strFilter                             ' фильтр имён файлов , отображаемых в ПРОВОДНИКЕ
            ' задание папки для просмотра файлов - только, если указанная папка есть 
            If gPathToESC4512U_KVIT.ToString.Trim.Length > 0 AndAlso System.IO.Directory.Exists(gPathToESC4512U_KVIT.ToString) Then
                .InitialDirectory = gPathToESC4512U_KVIT.ToString
            End If
            ' Cancel or an empty name leaves tbReplyFile and the status unchanged.
            If .ShowDialog = Windows.Forms.DialogResult.OK AndAlso .FileName.Trim.Length > 0 Then
                tbReplyFile.Text = .FileName.Trim()
                AutoFillStatusEM()                        ' автозаполнение поля - статус ЭСВТ
            End If
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Picks the status from the first letter of the file name, not the path: "F" selects the
    ''' acceptance item, "E" the non-acceptance item, and anything else clears the selection.
    ''' Example: C:\in\F123.xml selects acceptance. FindStringExact matches item text, so these
    ''' strings must match the items added in Load.
    ''' </summary>
    Private Sub AutoFillStatusEM()
        ' автозаполнение статуса ЭСВТ - по наименованию файла квитанции 
        If tbReplyFile.Text.Trim.Length > 1 Then
            Select Case System.IO.Path.GetFileName(tbReplyFile.Text.Trim()).Substring(0, 1)
                Case "F"         ' квитанция о приёме
                    cmbStatus_Check.SelectedIndex = cmbStatus_Check.FindStringExact("Получена квитанция о принятии")
                Case "E"         ' квитанция о непринятии
                    cmbStatus_Check.SelectedIndex = cmbStatus_Check.FindStringExact("Получена квитанция о непринятии")
                Case Else
                    cmbStatus_Check.SelectedIndex = -1
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The view button follows whether the typed path exists, and is rechecked on each change of
    ''' the text.
    ''' </summary>
    Private Sub TxtReplyFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbReplyFile.TextChanged
        btnShowReply.Enabled = False
        If tbReplyFile.Text.Trim.Length > 0 Then
            If System.IO.File.Exists(tbReplyFile.Text.Trim()) Then
                btnShowReply.Enabled = True                 ' разрешение на просмотр файла
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the temp copy written by FillFieldsCurEM, and does nothing if no copy was written.
    ''' </summary>
    Private Sub btnShowReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReplyInDB.Click
        ' просмотр информации из поля для тек. документа

        If strFULLNAME_FILE_FROM_DB_TEMP.Trim.Length > 0 Then
            ShowByViewerFromReestr(strFULLNAME_FILE_FROM_DB_TEMP.Trim, Me.Handle, False)
        End If
    End Sub

    ''' <summary>
    ''' Confirmed bulk set to "0", the value that the filter and the combo treat as an acceptance
    ''' receipt.
    ''' </summary>
    Private Sub btnSaveStatusOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusOK.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭСВТ статус ПРИНЯТО ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("0")                      ' всем ЭСВТ - принято
        End If
    End Sub

    ''' <summary>
    ''' "NULL" is passed as text and turned into DBNull inside SetStatusForAllEM.
    ''' </summary>
    Private Sub btnSaveStatusNULL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusNULL.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭСВТ статус ОТПРАВЛЕНО ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("NULL")                   ' всем ЭСВТ - отправлено
        End If
    End Sub

    ''' <summary>
    ''' A search needs a current row and non-empty text. MakeFind(True) searches downward.
    ''' </summary>
    Private Sub btnFindDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDown.Click
        If GridDoc.CurrentRowIndex >= 0 Then
            If tbFindText.Text.Trim.Length = 0 Then
                MsgBox("Контекст поиска не указан.", MsgBoxStyle.Information, "Поиск УК в списке")
                tbFindText.Focus()
                Exit Sub
            Else
                MakeFind(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same checks as the downward search, but searching upward.
    ''' </summary>
    Private Sub btnFindUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindUp.Click
        If GridDoc.CurrentRowIndex >= 0 Then
            If tbFindText.Text.Trim.Length = 0 Then
                MsgBox("Контекст поиска не указан.", MsgBoxStyle.Information, "Поиск УК в списке")
                tbFindText.Focus()
                Exit Sub
            Else
                MakeFind(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The current cell is first moved to the N_PC column, because FindInColNew searches the column
    ''' of the current cell. A False result shows the not-found message, and the selection is left
    ''' where the search put it.
    ''' </summary>
    Private Sub MakeFind(ByVal dirDown As Boolean)
        ' осуществление поиска по УК
        Dim idxColumn As Integer = 0
        Dim ret As Boolean

        idxColumn = GetColNumberByName(ts, tsColumnsCount, "N_PC")

        ' в строку с тек номером колонки
        If GridDoc.CurrentCell.ColumnNumber <> idxColumn Then
            GridDoc.CurrentCell = New DataGridCell(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "N_PC"))
        End If

        ret = FindInColNew(GridDoc.CurrentCell.ColumnNumber, GridDoc, GridDocCount, tbFindText.Text, dirDown, False)
        If Not ret Then
            MsgBox("Информация не найдена." & vbCrLf & "Проверьте контекст поиска.", MsgBoxStyle.Information, "Поиск УК в списке")
        End If
    End Sub

    ''' <summary>
    ''' The stored receipt is removed only after confirmation.
    ''' </summary>
    Private Sub btnDelReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelReplyInDB.Click
        ' удаление файла квитанции из ФТС от БД
        If BCCAS.Message.Question("Вы действительно хотите удалить из базы данных файл с квитанцией из ФТС России?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            DeleteReplyFromDB()
        End If
    End Sub

    ''' <summary>
    ''' Calls the delete procedure for the current row's NPP_ID and reads the result code from
    ''' column RC of the first returned row. 0 means success, 10 an update error and 15 a missing
    ''' file. Any other code shows nothing.
    ''' </summary>
    Private Sub DeleteReplyFromDB()
        Dim adp4512 As SqlDataAdapter
        Dim ds4512 As New DataSet

        Try
            ' "@RC = 0" is a literal in the call text. The code is read from the returned result
            ' set, not from an output parameter.
            adp4512 = New SqlDataAdapter("EXECUTE U4512_ESVT_DETAILS_DELETE_REPLY @BANK_ID	      = @BANK_ID, " &
                                                                            "@FILE_ID          = @FILE_ID, " &
                                                                            "@NPP_ID           = @NPP_ID," &
                                                                            " @UID              = @UID," &
                                                                            " @RC               = 0",
                                                    gConString)
            adp4512.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            adp4512.SelectCommand.Parameters.AddWithValue("@FILE_ID", CInt(saveFILE_ID))
            adp4512.SelectCommand.Parameters.AddWithValue("@NPP_ID", CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))
            adp4512.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            adp4512.SelectCommand.CommandTimeout = gCommandTimeout
            ' Fill runs the procedure and collects its result. Rows(0) requires that the procedure
            ' returns at least one row.
            adp4512.Fill(ds4512)
            Select Case ds4512.Tables(0).Rows(0).Item("RC")
                Case 0                                                  ' операция успешна
                    saveFlag_Update_OK = True
                    ' The reload keeps the same record selected, and once the receipt is gone it
                    ' clears LblImageInDB, which turns the stored-receipt buttons off.
                    FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
                    ' Cleared so that a following save does not upload the receipt that was just
                    ' removed.
                    strFULLNAME_FILE_FOR_DB = ""
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, "Удаление из базы данных файла с квитанцией из ФТС России")
                Case 10                                           ' ошибка при обновлении записи в U4512_ESVT_DETAILS
                    MsgError("Ошибка при удалении из базы данных файла с квитанцией из ФТС России.", "Удаление из базы данных файла с квитанцией из ФТС России")
                Case 15                                           ' архивный файл не найден в б.д.
                    MsgError("Архивный файл не найден. Обновите список архивных файлов.", "Удаление из базы данных файла с квитанцией из ФТС России")
            End Select

        Catch ex As Exception
            MsgError("Ошибка при удалении из базы данных файла с квитанцией из ФТС России." & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub

    Private Sub SaveEM(ByVal pSTATUS_CHECK As String)
        ' сохранение в б.д. результата ручной проверки - ЭСВТ проверено

        Dim ds4512 As New DataSet
        Dim RC As Integer
        ' Starts as a one-element array and is resized only when a receipt file is read. REPLY is
        ' sent only in that case.
        Dim MyData() As Byte = New Byte(0) {}

        If Check() Then
            ' получение массива байтов из файла с квитанцией из ФТС
            If strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
                Dim stream As New System.IO.FileStream(strFULLNAME_FILE_FOR_DB.Trim, System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Read)
                ' The array size equals the file length: a 2048-byte file gives an upper bound of
                ' 2047. CInt on a length of 2 GiB or more throws an overflow.
                ReDim MyData(CInt(stream.Length) - 1)
                Try
                    stream.Read(MyData, 0, CInt(stream.Length))    ' имя массива, с какого элемента (отсчет идет с 0) и кол-во элементов
                Catch ex As IO.IOException
                    ' On a read error nothing is sent and the method returns, and Finally still
                    ' closes the stream.
                    MyData = Nothing
                    MsgError("Ошибка при чтении файла с квитанцией из ФТС:" & vbCrLf & strFULLNAME_FILE_FOR_DB.Trim() & vbCrLf & ex.Message & vbCrLf & ex.Source.ToString, "Чтение файла с квитанцией из ФТС.")
                    Exit Sub
                Finally
                    stream.Close()
                End Try
            End If

            Try
                ' The connection is opened explicitly because a SqlCommand, unlike the adapters
                ' used elsewhere, does not open it by itself.
                gConString.Open()

                Dim cmdU4512 As SqlCommand = New SqlCommand

                cmdU4512.CommandType = CommandType.StoredProcedure
                cmdU4512.CommandText = "U4512_ESVT_DETAILS_UPDATE"
                cmdU4512.Connection = gConString

                ' @RC is an Int output parameter whose value is read after ExecuteNonQuery.
                cmdU4512.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))

                cmdU4512.Parameters.Add(New SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
                cmdU4512.Parameters.Add(New SqlParameter("@UID", BCCAS.Current.User.UID))
                cmdU4512.Parameters.Add(New SqlParameter("@FILE_ID", CInt(saveFILE_ID)))

                cmdU4512.Parameters.Add(New SqlParameter("@NPP_ID", CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))))

                ' "NULL" becomes DBNull. Any other text must convert with CInt.
                If pSTATUS_CHECK.Trim = "NULL" Then
                    cmdU4512.Parameters.Add(New SqlParameter("@STATUS_CHECK", System.DBNull.Value))
                Else
                    cmdU4512.Parameters.Add(New SqlParameter("@STATUS_CHECK", CInt(pSTATUS_CHECK)))
                End If

                ' A blank note is sent as DBNull.
                cmdU4512.Parameters.Add(New SqlParameter("@PRIM", IIf(tbPrim.Text.Trim.Length = 0, System.DBNull.Value, tbPrim.Text.Trim)))
                ' An empty reply-date box leaves @D_REPLY out of the call entirely, rather than
                ' sending a null.
                If tbD_REPLY.Text.Trim.Length > 0 Then cmdU4512.Parameters.Add(New SqlParameter("@D_REPLY", Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY.Text.Trim)))

                ' параметры файла квитанции 
                If strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
                    ' Only the file name, without its folder, is stored as REPLY_FILENAME,
                    ' together with the file's bytes.
                    cmdU4512.Parameters.Add(New SqlParameter("@REPLY_FILENAME", System.IO.Path.GetFileName(strFULLNAME_FILE_FOR_DB.Trim)))
                    cmdU4512.Parameters.Add(New SqlParameter("@REPLY", MyData))
                End If

                cmdU4512.ExecuteNonQuery()
                RC = CInt(cmdU4512.Parameters("@RC").Value)

                ' RC 10 and 15 show an error and leave the form as it is. RC 0 sets the change
                ' flag and reloads on the same NPP_ID. Other values show nothing.
                Select Case RC
                    Case 10
                        MsgError("Ошибка при обновлении ЭСВТ.", Me.Text)
                        Exit Sub
                    Case 15                        ' нет информации в таблице U4512_ESVT_DETAILS
                        MsgError("ЭСВТ не найдено. Обновите список.", Me.Text)
                        Exit Sub
                    Case 0                         ' операция успешна
                        saveFlag_Update_OK = True
                        FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
                        MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                End Select
            Catch ex As Exception
                MsgError("Ошибка при коррекции информации в таблице U4512_ESVT_DETAILS." & vbCrLf & ex.ToString, Text)
            Finally
                gConString.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Sets one status for every detail row of the file in a single procedure call, since no NPP_ID
    ''' is passed. It then reloads on the current NPP_ID. The result code is read from the returned
    ''' rows as in DeleteReplyFromDB.
    ''' </summary>
    Private Sub SetStatusForAllEM(ByVal pSTATUS_CHECK As String)
        ' сохранение в б.д. результата ручной проверки - ЭСВТ проверено

        Dim ds4512 As New DataSet

        Try
            Dim adp4512 = New SqlDataAdapter("EXECUTE U4512_ESVT_DETAILS_UPDATE_STATUS @BANK_ID	      = @BANK_ID," &
                                                                     " @FILE_ID          = @FILE_ID," &
                                                                     " @STATUS_CHECK     = @STATUS_CHECK," &
                                                                     " @UID              = @UID," &
                                                                     " @RC               = 0",
                                     gConString)
            adp4512.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            adp4512.SelectCommand.Parameters.AddWithValue("@FILE_ID", CInt(saveFILE_ID))
            ' "NULL" is sent as DBNull, and the other codes as integers.
            If pSTATUS_CHECK.Trim = "NULL" Then
                adp4512.SelectCommand.Parameters.AddWithValue("@STATUS_CHECK", System.DBNull.Value)
            Else
                adp4512.SelectCommand.Parameters.AddWithValue("@STATUS_CHECK", CInt(pSTATUS_CHECK))
            End If
            adp4512.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            adp4512.SelectCommand.CommandTimeout = gCommandTimeout
            adp4512.Fill(ds4512)
            Select Case ds4512.Tables(0).Rows(0).Item("RC")
                Case 0                                                  ' операция успешна
                    saveFlag_Update_OK = True
                    FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                Case 10                                           ' ошибка при обновлении записи в U4512_ESVT_DETAILS
                    MsgError("Ошибка при установке статуса всем ЭСВТ.", Me.Text)
                Case 15                                           ' архивный файл не найден в б.д.
                    MsgError("Архивный файл не найден в базе данных.", Me.Text)
            End Select


        Catch ex As Exception
            MsgError("Ошибка при коррекции информации в таблице U4512_ESVT_DETAILS." & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Status items are enabled only when a row is current, then turned off again for audit users.
    ''' The color item's text offers the opposite of the current Priz_Color.
    ''' </summary>
    Private Sub CntMnu4512U_JOURNALD_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CntMnu4512U_JOURNALD.Popup
        'POPUP меню. Задание состояния активности пунктов меню.
        MnuSaveStatusOK.Enabled = False
        MnuSaveStatusERROR.Enabled = False
        MnuSaveStatusNULL.Enabled = False
        If GridDoc.CurrentRowIndex >= 0 Then
            MnuSaveStatusOK.Enabled = True
            MnuSaveStatusERROR.Enabled = True
            MnuSaveStatusNULL.Enabled = True
        End If

        If BCCAS.Current.User.IsAUDIT Then

            MnuSaveStatusOK.Enabled = False
            MnuSaveStatusERROR.Enabled = False
            MnuSaveStatusNULL.Enabled = False
        End If

        MnuColor.Enabled = True
        If Priz_Color Then
            MnuColorOff.Text = "Отключить"
        Else
            MnuColorOff.Text = "Включить"
        End If
    End Sub

    Private Sub MnuShowLeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuShowLeg.Click
        ' Shows the legend dialog modally with the text passed to its constructor.
        Dim frm As FrmLegenda4512U_JOURNAL_DETAILS = New FrmLegenda4512U_JOURNAL_DETAILS("ЭСВТ")
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Flips the color flag and repaints the grid without reloading rows.
    ''' </summary>
    Private Sub MnuColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        Priz_Color = Not Priz_Color
        GridDoc.Refresh()
    End Sub

    ''' <summary>
    ''' The three menu items repeat the bulk-status buttons with the same confirmation and the same
    ''' codes.
    ''' </summary>
    Private Sub MnuSaveStatusOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveStatusOK.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭСВТ статус ПРИНЯТО ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("0")                  ' всем ЭСВТ - принято
        End If
    End Sub

    Private Sub MnuSaveStatusERROR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveStatusERROR.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭСВТ статус НЕ ПРИНЯТО ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("1")                   ' всем ЭСВТ - не принято
        End If
    End Sub
    Private Sub MnuSaveStatusNULL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveStatusNULL.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭСВТ статус ОТПРАВЛЕНО ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("NULL")                ' всем ЭСВТ - отправлено
        End If
    End Sub

    Private Sub MnuFiltrAllEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrAllEM.Click
        SetFiltrEM_All()
    End Sub

    ''' <summary>
    ''' Each SetFiltrEM_ method sets intFiltr and the caption, then reloads on the current NPP_ID,
    ''' so the same record stays selected if it passes the filter. With no current row it reloads
    ''' with 0.
    ''' </summary>
    Private Sub SetFiltrEM_All()
        intFiltr = 0
        GridDoc.CaptionVisible = False
        GridDoc.CaptionText = ""

        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
        Else
            FillGrid(0)
        End If
    End Sub

    ''' <summary>
    ''' Filter 1 keeps STATUS_CHECK = 0 (acceptance receipts) and shows the caption.
    ''' </summary>
    Private Sub SetFiltrEM_StatusOK()

        intFiltr = 1
        GridDoc.CaptionVisible = True
        GridDoc.CaptionText = " фильтр -> Получена квитанция о принятии ЭСВТ"
        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
        Else
            FillGrid(0)
        End If
    End Sub

    Private Sub MnuFiltrGTD_StatusOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrEM_StatusOK.Click
        SetFiltrEM_StatusOK()
    End Sub

    ''' <summary>
    ''' Filter 2 keeps STATUS_CHECK = 1 (non-acceptance receipts).
    ''' </summary>
    Private Sub SetFiltrEM_StatusERROR()

        intFiltr = 2
        GridDoc.CaptionVisible = True
        GridDoc.CaptionText = " фильтр -> Получена квитанция о непринятии ЭСВТ"
        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
        Else
            FillGrid(0)
        End If
    End Sub
    Private Sub MnuFiltrEM_StatusERROR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrEM_StatusERROR.Click
        SetFiltrEM_StatusERROR()
    End Sub

    ''' <summary>
    ''' Filter 3 keeps rows whose STATUS_CHECK is null, meaning sent and still waiting.
    ''' </summary>
    Private Sub SetFiltrEM_StatusNULL()

        intFiltr = 3
        GridDoc.CaptionVisible = True
        GridDoc.CaptionText = " фильтр -> ЭСВТ отправлено (ожидает квитанции о принятии/непринятии)"
        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
        Else
            FillGrid(0)
        End If
    End Sub

    Private Sub MnuFiltrGTD_StatusNULL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrEM_StatusNULL.Click
        SetFiltrEM_StatusNULL()
    End Sub

    Private Sub LblImageInDB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblImageInDB.TextChanged
        ' задание доступности кнопок - при наличии файла квитанции
        If LblImageInDB.Text.Trim.Length > 0 Then
            ' The label text doubles as the flag for the stored-receipt buttons. Any text enables
            ' view and delete (delete only for users other than audit users), and empty text disables them, so ClearFieldsCurEM and
            ' FillFieldsCurEM drive these buttons through it.
            btnShowReplyInDB.Enabled = True
            btnDelReplyInDB.Enabled = Not BCCAS.Current.User.IsAUDIT
        Else
            btnShowReplyInDB.Enabled = False
            btnDelReplyInDB.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the receipt dialog modally and disposes it when it closes. It then reloads on the
    ''' current record, so the grid shows what the database holds afterwards.
    ''' </summary>
    Private Sub btnKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKVITOK.Click
        Dim frm4512U_Kvit As New Frm4512U_ESVT_KVIT
        frm4512U_Kvit.ShowDialog()
        frm4512U_Kvit.Dispose()
        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
        Else
            FillGrid(0)
        End If
    End Sub

    Private Sub MnuKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuKVITOK.Click
        ' The menu item reuses the button's handler.
        btnKVITOK.PerformClick()
    End Sub

    Private Sub tbD_REPLY_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY.KeyDown
        ' нажатие enter - переход в след. строку
        If e.KeyCode = 13 Then
            e.Handled = True
            cmbStatus_Check.Focus()
        End If
    End Sub

    Private Sub tbD_REPLY_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY.LostFocus
        ' The date box is reformatted on leaving and filtered on each edit. SaveEM later parses
        ' its text as day.month.year.
        FormatInputDate(tbD_REPLY, True)
    End Sub

    Private Sub tbD_REPLY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY.TextChanged
        FiltrInputDate(tbD_REPLY)
    End Sub

    Private Sub btnShowReply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReply.Click
        ' Views the file named in tbReplyFile, not the stored copy.
        ShowByViewerFromReestr(tbReplyFile.Text.Trim(), Me.Handle, False)
    End Sub

    Private Sub cmbStatus_Check_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbStatus_Check.KeyDown
        ' нажатие enter - переход в след. строку
        If e.KeyCode = 13 Then
            e.Handled = True
            ' Enter moves forward through tab stops, including nested controls, and wraps at the
            ' end.
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbPrim_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPrim.KeyDown
        ' нажатие enter - переход в след. строку
        If e.KeyCode = 13 Then
            e.Handled = True
            tbD_REPLY.Focus()
        End If
    End Sub

    Private Sub tbFindText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbFindText.KeyDown
        ' нажатие enter - переход в след. строку
        If e.KeyCode = 13 Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only header clicks arm the repaint step. CurrentColumn records the clicked column for
    ''' GridDoc_Paint.
    ''' </summary>
    Private Sub GridDoc_MouseUp(sender As Object, e As MouseEventArgs) Handles GridDoc.MouseUp
        ' перерисовываем и ставимся в текущую строку гридера без консультации
        Dim hti As DataGrid.HitTestInfo
        hti = GridDoc.HitTest(e.X, e.Y)

        If hti.Type = DataGrid.HitTestType.ColumnHeader Then

            FlagForPaint = True

            CurrentColumn = hti.Column

        End If
    End Sub

End Class

' Shows the detail records of one archive file, chosen by the shared saveFILE_ID, in a DataGrid.
' The user can set each record's receipt status, note, receipt date and stored receipt file, or
' set one status for all records of the file at once. Load reads the file header, then FillGrid
' reloads the rows through a stored procedure, applies the status filter, rebuilds the column
' styles and returns to a record by NPP_ID. Every change of current cell runs FillFieldsCurEM,
' which fills the edit fields and writes any stored receipt to a temporary file. Saves and deletes
' call stored procedures that answer with a return code, set saveFlag_Update_OK on success and
' call FillGrid again on the same NPP_ID, while users marked IsAUDIT have the editing controls
' turned off again after each reload.
Option Strict Off
Option Explicit On 

Imports BCCAS
Public Class Frm4512U_ESKR_JOURNAL_DETAILS
    Inherits Form

    ''' <summary>
    ''' Read by FillFieldsARJFile, FillGrid and every update, so the caller must set it before the
    ''' form loads. It is passed as a string everywhere except SaveEM, which converts it with CInt.
    ''' </summary>
    Public Shared saveFILE_ID As String 'Идентификатор архивного файла
    ''' <summary>
    ''' Set to True after each successful save, status change or receipt deletion and never reset by
    ''' this form, so it stays True once any change has gone through.
    ''' </summary>
    Public Shared saveFlag_Update_OK As Boolean 'Признак коррекции данных об ЭСКР 
    ''' <summary>
    ''' One table style object is kept for the life of the form; FillGrid clears and refills its
    ''' column styles on every reload instead of creating a new one.
    ''' </summary>
    Dim ts As New DataGridTableStyle
    ''' <summary>
    ''' Number of column styles added in the last FillGrid. GetColNumberByName gets it together with
    ''' ts to find a column by name, so it must match ts after each rebuild.
    ''' </summary>
    Dim tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Row count of the filtered view, not of the whole data set; zero turns off the record buttons
    ''' and clears the row fields.
    ''' </summary>
    Dim GridDocCount As Integer = 0
    ''' <summary>
    ''' Given to every column style in FillGrid, so flipping it takes effect only after the grid is
    ''' rebuilt.
    ''' </summary>
    Dim Priz_Color As Boolean = True 'Признак вывода информации о состоянии документа с поддержкой цвета 
    ''' <summary>
    ''' 0 shows all records, 1 rows with STATUS_CHECK = 0, 2 rows with STATUS_CHECK = 1, 3 rows with
    ''' STATUS_CHECK null; set by the SetFiltrEM_ procedures and read by FillGrid.
    ''' </summary>
    Dim intFiltr As Integer = 0 'Переменная для хранения условия фильтра
    ''' <summary>
    ''' Temporary copy of the current record's stored receipt, written by FillFieldsCurEM and opened
    ''' by btnShowReplyInDB_Click; empty when the record has none or the write failed.
    ''' </summary>
    Dim strFULLNAME_FILE_FROM_DB_TEMP As String = "" 'Полное наименование файла, извлеченного из базы данных
    Dim strFULLNAME_FILE_FOR_DB As String = "" 'Полное наименование файла, хранящегося на диске 

    ''' <summary>
    ''' Holds the detail rows loaded by FillGrid. FillFieldsCurEM reads the REPLY blob from here
    ''' because REPLY gets no column style in FillGrid, so the grid cannot return it.
    ''' </summary>
    Dim DS As New DataSet
    ''' <summary>
    ''' Set by GridDoc_MouseUp after a release on a column header and cleared by the next
    ''' GridDoc_Paint, so the repositioning there runs once per header click.
    ''' </summary>
    Dim FlagForPaint As Boolean = False 'Переменная для хранения признака того, что за пределами грида был произведен клик мышью 
    ''' <summary>
    ''' Column index taken from the header hit test, restored as the current column in
    ''' GridDoc_Paint.
    ''' </summary>
    Dim CurrentColumn As Integer 'Переменная для хранения атрибута столбца, на шапку которого нажали и отпустили на нем мышь 
    ''' <summary>
    ''' NPP_ID of the current record, or 0 when there is none; set in FillFieldsCurEM and used to
    ''' find the record again after sorting or a colour switch.
    ''' </summary>
    Dim CurrentNPP_ID As Integer 'Поле NPP_ID текущей строки грида 

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' TabNotVisible is disposed here, which removes that page, so it never appears in TabFilter.
    ''' </summary>
    Private Sub Frm4512_JOURNALD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        TabFilter.SelectedTab = TabCurEM
        TabNotVisible.Dispose()
        ' The item order fixes the index mapping used elsewhere: 0 means sent and awaiting a
        ' receipt (STATUS_CHECK null), 1 a non-acceptance receipt (code 1), and 2 an acceptance
        ' receipt (code 0). FillFieldsCurEM, btnSave_Click and AutoFillStatusEM all rely on it.
        With cmbStatus_Check
            .Items.Clear()
            .Items.Add("Отправлено (ожидает квитанции о принятии/непринятии)")
            .Items.Add("Получена квитанция о непринятии")
            .Items.Add("Получена квитанция о принятии")
            .SelectedIndex = -1
        End With
        ' These start disabled. The label and text box change handlers turn them on once a record
        ' has a stored receipt or an existing file has been chosen.
        btnShowReply.Enabled = False
        btnDelReplyInDB.Enabled = False
        btnShowReplyInDB.Enabled = False

        'Заполнение реквизитов архивного файла
        FillFieldsARJFile()
        ' FillFieldsARJFile closes and disposes the form when the archive file is not found, so
        ' Load must stop here before FillGrid works on disposed controls.
        If Me.IsDisposed Then Exit Sub

        'Заполнение сетки
        FillGrid(0)

        ' FillGrid ends with the same lock, but if it fails early its Catch skips that block; this
        ' repeat still leaves the editing buttons off.
        If BCCAS.Current.User.IsAUDIT = True Then 'Режим "Только просмотр"
            btnDelReplyInDB.Enabled = False
            btnSave.Enabled = False
            btnSaveStatusOK.Enabled = False
            btnSaveStatusERROR.Enabled = False
            btnSaveStatusNULL.Enabled = False
        End If

        cmbStatus_Check.Focus()

    End Sub

    'Заполнение реквизитов архивного файла
    Private Sub FillFieldsARJFile()
        ' A local DataSet shadows the form's DS, so loading the header leaves the grid's rows
        ' untouched. The header comes from the first result row only.
        Dim DS As New DataSet
        Try
            DS.Clear()
            Dim DA As New SqlClient.SqlDataAdapter("EXECUTE U4512_ESKR_SELECT_BY_FILE_ID " & _
                                                   " @BANK_ID   = @BANK_ID" & _
                                                   ",  @FILE      = @FILE" _
                                                   , gConString)
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            DA.SelectCommand.Parameters.AddWithValue("@FILE", saveFILE_ID)
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)

            ' With no row the archive file no longer exists; the form reports it, closes and
            ' disposes itself, and Load checks IsDisposed as soon as this returns.
            If DS.Tables(0).Rows.Count <= 0 Then
                Common.MsgError("Архивный файл не найден. Обновите список архивных файлов.", Text)
                Me.Close()
                Me.Dispose(True)
                Exit Sub
            End If

            ' Each header field becomes an empty text box on a database NULL. DATE_F is shown as
            ' dd.MM.yyyy, and the file name and path are trimmed.
            If IsDBNull(DS.Tables(0).Rows(0).Item("NUM_F")) = True Then tbNUM_F.Text = "" Else tbNUM_F.Text = DS.Tables(0).Rows(0).Item("NUM_F").ToString
            If IsDBNull(DS.Tables(0).Rows(0).Item("DATE_F")) = True Then tbDATE_F.Text = "" Else tbDATE_F.Text = Format(DS.Tables(0).Rows(0).Item("DATE_F"), "dd.MM.yyyy")
            If IsDBNull(DS.Tables(0).Rows(0).Item("ARJFILENAME")) = True Then tbFileName.Text = "" Else _
                tbFileName.Text = Trim(DS.Tables(0).Rows(0).Item("ARJFILENAME"))
            If IsDBNull(DS.Tables(0).Rows(0).Item("ARJFILEPATH")) = True Then tbFilePath.Text = "" Else _
                tbFilePath.Text = Trim(DS.Tables(0).Rows(0).Item("ARJFILEPATH"))

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы U4512_ESKR." & vbNewLine & _
                ex.Message.ToString, Me.Text)
        Finally
            ' SqlDataAdapter.Fill opens and closes a closed connection itself; this Close leaves
            ' the shared connection closed on every path, errors included.
            gConString.Close()
        End Try
    End Sub

    'Заполнение сетки списком сообщений
    Private Sub FillGrid(ByVal pID As Integer)
        ' pID is the NPP_ID to return to after the reload; callers pass the current record's
        ' NPP_ID so the user stays on it, or 0 when there is none. The row fields and counters are
        ' cleared first, so a failed load shows nothing from the previous record.
        Dim DV As New DataView
        Try
            'Очистка полей, относящихся к текущей строке, отобранной в сетке
            ClearFieldsCurEM()

            'Очистка полей в шапке с информацией о количестве записей в сетке
            LbCount.Text = ""
            LbNAMER.Text = ""

            GridDocCount = 0

            GridDoc.DataSource = Nothing
            GridDoc.TableStyles.Clear()

            Dim DA As New SqlClient.SqlDataAdapter("EXECUTE U4512_ESKR_DETAILS_SELECT_BY_FILE_ID " & _
                                                   " @BANK_ID = @BANK_ID" & _
                                                   ",  @FILE_ID = @FILE_ID" _
                                                   , gConString)
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            DA.SelectCommand.Parameters.AddWithValue("@FILE_ID", saveFILE_ID)

            ' Clear keeps the table and its name, so after the first load Tables(0) is still the
            ' "4512U" table that Fill refills and that ts maps to.
            DS.Clear()
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS, "4512U")
            ' GridDoc binds to this view, so the filter below decides which rows it shows and what
            ' row indexes it reports. Those indexes stop matching DS row positions, which is why
            ' CurRowInDS exists.
            DV = DS.Tables(0).DefaultView

            'Фильтрация
            Select Case intFiltr
                Case 0 'Все ЭСКР 
                    DV.RowFilter = ""
                Case 1 'Получена квитанция о принятии ЭСКР 
                    ' An acceptance receipt is stored as 0 and a non-acceptance as 1, the reverse
                    ' of the combo box indexes 2 and 1.
                    DV.RowFilter = "STATUS_CHECK = 0"
                Case 2 'Получена квитанция о непринятии ЭСКР 
                    DV.RowFilter = "STATUS_CHECK = 1"
                Case 3 'ЭСКР отправлено (ожидает квитанции о принятии/непринятии) 
                    ' "Is Null" is the DataView expression that selects rows whose STATUS_CHECK is
                    ' DBNull.
                    DV.RowFilter = "STATUS_CHECK Is Null"
            End Select

            GridDoc.Enabled = True ' При очистке полей отключилась сетка, т к нет доступных строк. Необходимо снова включить 
            GridDoc.DataSource = DV

            Dim i As Integer
            Dim tsColumn As ClsStyle4512U_JOURNALD

            ' The count restarts along with the styles, because GetColNumberByName pairs it with
            ' ts.
            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ' Mapping the style to the data set's first table name makes the grid apply it to this
            ' view; with another name the grid would fall back to its default columns.
            ts.MappingName = DV.Table.DataSet.Tables(0).TableName
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            ' A style is built for every column of the result but added only when the name matches
            ' a case below. Any other column, such as the REPLY blob, is neither shown nor
            ' readable through the grid.
            For i = 0 To DS.Tables(0).Columns.Count - 1
                tsColumn = New ClsStyle4512U_JOURNALD
                ' Every column style, whatever column it maps, is set up with the STATUS_CHECK
                ' column name, the grid and the current Priz_Color.
                tsColumn.Style4512U_JOURNALD("STATUS_CHECK", GridDoc, Priz_Color)

                tsColumn.ReadOnly = True
                tsColumn.NullText = ""
                tsColumn.Alignment = HorizontalAlignment.Left

                Select Case DS.Tables(0).Columns(i).ColumnName.Trim
                    ' Width 0 keeps a column in the style, so GetColNumberByName can find it and
                    ' GridDoc.Item can read it, without showing it. NPP_ID and STATUS_CHECK are
                    ' read this way.
                    Case "BANK_ID"
                        tsColumn.HeaderText = ""
                        tsColumn.MappingName = "BANK_ID"
                        tsColumn.Width = 0
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "NPP_ID"
                        tsColumn.HeaderText = ""
                        tsColumn.MappingName = "NPP_ID"
                        tsColumn.Width = 0
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "RESIDENT_ID"
                        tsColumn.HeaderText = ""
                        tsColumn.MappingName = "RESIDENT_ID"
                        tsColumn.Width = 0
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "PS_ID"
                        tsColumn.HeaderText = ""
                        tsColumn.MappingName = "PS_ID"
                        tsColumn.Width = 0
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "N_PC"
                        tsColumn.HeaderText = "Номер" & vbNewLine & "УК"
                        tsColumn.MappingName = "N_PC"
                        tsColumn.Width = 140
                        tsColumn.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "NAMER"
                        tsColumn.HeaderText = "Наименование" & vbNewLine & "Клиента Банка"
                        tsColumn.MappingName = "NAMER"
                        tsColumn.Width = 320
                        tsColumn.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "ND"
                        tsColumn.HeaderText = "Имя" & vbNewLine & "файла" & vbNewLine & "ЭСКР"
                        tsColumn.MappingName = "ND"
                        tsColumn.Width = 240
                        tsColumn.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    ' Hidden but kept, since FillFieldsCurEM reads this code to set the combo box;
                    ' the text the user sees is in STATUS_CHECK_DESCR.
                    Case "STATUS_CHECK"
                        tsColumn.HeaderText = ""
                        tsColumn.MappingName = "STATUS_CHECK"
                        tsColumn.Width = 0
                        tsColumn.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "STATUS_CHECK_DESCR"
                        tsColumn.HeaderText = "Статус" & vbNewLine & "ЭСКР"
                        tsColumn.MappingName = "STATUS_CHECK_DESCR"
                        tsColumn.Width = 300
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "PRIM"
                        tsColumn.HeaderText = "Примечание"
                        tsColumn.MappingName = "PRIM"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    ' DKOR and D_REPLY show the date only, while D_ES below also keeps the time of
                    ' day.
                    Case "DKOR"
                        tsColumn.HeaderText = "Дата" & vbNewLine & "корректировки"
                        tsColumn.MappingName = "DKOR"
                        tsColumn.Width = 100
                        tsColumn.Alignment = HorizontalAlignment.Center
                        tsColumn.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "UID_NAME"
                        tsColumn.HeaderText = "Пользователь," & vbNewLine & "выполнявший" & vbNewLine & "корректировку"
                        tsColumn.MappingName = "UID_NAME"
                        tsColumn.Width = 120
                        tsColumn.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "REPLY_FILENAME"
                        tsColumn.HeaderText = "Имя" & vbNewLine & "файла" & vbNewLine & "квитанции"
                        tsColumn.MappingName = "REPLY_FILENAME"
                        tsColumn.Width = 240
                        tsColumn.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "D_REPLY"
                        tsColumn.HeaderText = "Дата" & vbNewLine & "формирования" & vbNewLine & "квитанции"
                        tsColumn.MappingName = "D_REPLY"
                        tsColumn.Width = 110
                        tsColumn.Alignment = HorizontalAlignment.Center
                        tsColumn.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "D_ES"
                        tsColumn.HeaderText = "Дата" & vbNewLine & "и время" & vbNewLine & "формирования ЭСКР"
                        tsColumn.MappingName = "D_ES"
                        tsColumn.Width = 110
                        tsColumn.Alignment = HorizontalAlignment.Center
                        tsColumn.Format = "dd.MM.yyyy HH:mm:ss"
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "SIZE_ES"
                        tsColumn.HeaderText = "Размер" & vbNewLine & "в байтах" & vbNewLine & "ЭСКР"
                        tsColumn.MappingName = "SIZE_ES"
                        tsColumn.Width = 150
                        tsColumn.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "OPER"
                        tsColumn.HeaderText = "Идентификатор" & vbNewLine & "оператора"
                        tsColumn.MappingName = "OPER"
                        tsColumn.Width = 150
                        tsColumn.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "TEL_OPER"
                        tsColumn.HeaderText = "Телефон" & vbNewLine & "оператора"
                        tsColumn.MappingName = "TEL_OPER"
                        tsColumn.Width = 150
                        tsColumn.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                End Select
            Next

            ' Clearing again before Add leaves exactly one style in the grid, the rebuilt ts.
            GridDoc.TableStyles.Clear()

            GridDoc.TableStyles.Add(ts)

            GridDoc.Refresh()

            ' The counter shows position and total: with the third of ten rows current it reads "3
            ' / 10", and an empty view reads "0 / 0".
            GridDocCount = DV.Count
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
            LbNAMER.Text = ""
            ' IIf evaluates both branches, so the GridDoc.Item call inside it would run even on an
            ' empty view; the outer If prevents that.
            If GridDocCount > 0 Then LbNAMER.Text = IIf(GridDocCount = 0, "", GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString.Trim())

            ' PositionInGrid gets the NPP_ID column name and pID to return to the kept record.
            ' FillFieldsCurEM is called afterwards so the edit fields follow whichever row ends up
            ' current.
            PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "NPP_ID", pID)
            FillFieldsCurEM()
            ' Record-level buttons depend only on whether the filtered view has rows.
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

            ' This lock comes after the count-based enabling, so a non-empty view cannot turn
            ' editing back on for users marked IsAUDIT.
            If BCCAS.Current.User.IsAUDIT = True Then 'Режим "Только просмотр"
                btnDelReplyInDB.Enabled = False
                btnSave.Enabled = False
                btnSaveStatusOK.Enabled = False
                btnSaveStatusERROR.Enabled = False
                btnSaveStatusNULL.Enabled = False
            End If

        Catch ex As Exception
            MsgError("Ошибка при отборе ЭСКР, включённых в запрос в ФТС России." & vbNewLine & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    'Процедура завершения прорисовки
    'Строится для того, чтобы можно было снять выделение подсветки строки грида, выполненное при нажатии на ней мыши 
    Private Sub GridDoc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridDoc.Paint
        ' Runs once after a header click. Sorting has moved the rows, so the current record is
        ' found again by its NPP_ID and the clicked column becomes current; resetting the flag
        ' stops this on later paints.
        If FlagForPaint = True Then
            ' CurrentNPP_ID is 0 when no record was current, and then only the column is restored.
            If CurrentNPP_ID > 0 Then
                PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "NPP_ID", CurrentNPP_ID)
            End If

            GridDoc.CurrentCell = New DataGridCell(GridDoc.CurrentRowIndex, CurrentColumn)

            FlagForPaint = False
        End If
    End Sub

    'Процедура перехода на новую строку сетки
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged

        ' Fires on every row or column move and after each reload. The name uses If/Else rather
        ' than IIf, so GridDoc.Item is not evaluated on an empty view.
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
        If GridDocCount = 0 Then LbNAMER.Text = "" Else LbNAMER.Text = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString.Trim()

        ' Reloading the fields here also re-extracts the stored receipt to a temporary file each
        ' time a record with one becomes current.
        FillFieldsCurEM()
    End Sub

    'Заполнение полей, относящихся к текущей строке отобранной сетки
    Private Sub FillFieldsCurEM()
        ' State is reset before the row is read, so an empty view or a missing row index leaves
        ' CurrentNPP_ID at 0 and both file paths empty.
        CurrentNPP_ID = 0
        strFULLNAME_FILE_FROM_DB_TEMP = ""
        ' The upload path is cleared for each row shown, so a row with no stored receipt sends
        ' none instead of the receipt of the row shown before it.
        strFULLNAME_FILE_FOR_DB = ""

        ' CurrentRowIndex is -1 when the grid has no current row; both checks must pass before any
        ' GridDoc.Item call.
        If GridDoc.CurrentRowIndex >= 0 And GridDocCount > 0 Then
            CurrentNPP_ID = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))

            ' A null status selects index 0, code 0 selects index 2 and code 1 selects index 1;
            ' any other code leaves the combo box as it was.
            If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK"))) = True Then
                cmbStatus_Check.SelectedIndex = 0
            Else
                Select Case GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString
                    Case "0" 'Получена квитанция о принятии 
                        cmbStatus_Check.SelectedIndex = 2
                    Case "1" 'Получена квитанция о непринятии 
                        cmbStatus_Check.SelectedIndex = 1
                End Select
            End If

            tbPrim.Text = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PRIM")).ToString

            ' D_REPLY is cast to Date and shown as dd.MM.yyyy, the text format that SaveEM later
            ' parses with Convert_DDdotMMdotYYYY_To_Date.
            If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))) = True Then tbD_REPLY.Text = "" Else _
                tbD_REPLY.Text = Format(CType(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_REPLY")), Date), "dd.MM.yyyy")

            If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PRIM"))) = True Then tbPrim.Text = "" Else _
                tbPrim.Text = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PRIM")).ToString


            ' The blob is looked up in DS by the record's NPP_ID through CurRowInDS, because the
            ' grid's row index counts rows of the filtered and sorted view, not rows of the table.
            If IsDBNull(DS.Tables(0).Rows(CurRowInDS(CType(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")), Integer)))("REPLY")) = True Then
                LblImageInDB.Text = ""
            Else
                ' Setting this label fires LblImageInDB_TextChanged, which turns on the show and
                ' delete buttons; an empty text turns them off. A stored receipt without a file
                ' name is labelled with a placeholder name.
                LblImageInDB.Text = "В базе данных есть файл с квитанцией из ФНС: "
                If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME"))) = True Then
                    LblImageInDB.Text &= "<без имени>.txt"
                Else
                    LblImageInDB.Text &= GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString
                End If
            End If

            ' The same lookup is repeated to copy the blob out. Its bytes go to a temporary file
            ' named after REPLY_FILENAME, which becomes both the file to view and the file SaveEM
            ' sends back.
            If IsDBNull(DS.Tables(0).Rows(CurRowInDS(CType(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")), Integer)))("REPLY")) = False Then
                Dim b() As Byte
                Dim arrLastNumber As Long
                Dim curStrFileExstract As String = ""
                b = CType(DS.Tables(0).Rows(CurRowInDS(CType(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")), Integer)))("REPLY"), Byte())
                arrLastNumber = b.Length

                ' CreateTempFile gets the stored REPLY_FILENAME text; a null name reaches it as an
                ' empty string, since DBNull.ToString returns one.
                curStrFileExstract = BCCAS.SpecialDirectory.CreateTempFile((GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString))

                ' An empty path skips the write and leaves the upload path empty.
                If curStrFileExstract.Length <> 0 Then
                    Dim fs As New System.IO.FileStream(curStrFileExstract, IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
                    Try
                        ' The whole blob is written: a 100-byte receipt saved by SaveEM comes
                        ' back as the same 100 bytes.
                        fs.Write(b, 0, CType(arrLastNumber, Integer))
                    Catch ex As System.IO.IOException
                        Common.MsgError("Ошибка при записи файла на диск. " & vbNewLine & ex.Message & vbNewLine _
                                        & ex.Source.ToString, "Сообщение об ошибке")
                        ' The Finally still closes the stream before returning, and the upload
                        ' path stays empty.
                        Exit Sub
                    Finally
                        fs.Close()
                    End Try
                    ' Both paths are set only after a successful write. FROM_DB_TEMP feeds
                    ' btnShowReplyInDB_Click, and FOR_DB makes SaveEM send the same bytes back
                    ' unless Check replaces it with a chosen file.
                    strFULLNAME_FILE_FROM_DB_TEMP = curStrFileExstract
                    strFULLNAME_FILE_FOR_DB = curStrFileExstract
                End If

            End If

        Else
            ' With no current row the edit fields are cleared, which also empties the label and so
            ' turns off the stored-receipt buttons.
            ClearFieldsCurEM()
        End If
    End Sub

    ''' <summary>
    ''' Scans DS for the first row whose NPP_ID equals the argument and returns its position. If
    ''' nothing matches, the loop ends without a Return and the function yields 0, the first row.
    ''' </summary>
    Private Function CurRowInDS(ByVal NPP_ID As Integer) As Integer
        'Определение текущей строки в наборе на основании NPP_ID текущей строки грида 
        Dim i As Integer
        For i = 0 To DS.Tables(0).Rows.Count - 1
            ' With Option Strict Off the stored value and the Integer are compared by late
            ' binding.
            If DS.Tables(0).Rows(i).Item("NPP_ID") = NPP_ID Then
                Return i
            End If
        Next
    End Function

    'Очистка полей в шапке формы, относящихся к текущей строке сетки
    Private Sub ClearFieldsCurEM()

        ' Index -1 shows no status. Clearing tbReplyFile fires its TextChanged handler, which
        ' turns off btnShowReply, and clearing the label turns off the stored-receipt buttons.
        cmbStatus_Check.SelectedIndex = -1
        tbPrim.Text = ""
        tbD_REPLY.Text = ""
        tbReplyFile.Text = ""
        LblImageInDB.Text = ""

    End Sub

    'Проверка правильности заполнения полей 
    Private Function Check() As Boolean
        ' Only a typed path that does not exist fails the check. An empty tbReplyFile passes and
        ' leaves strFULLNAME_FILE_FOR_DB as FillFieldsCurEM set it.
        Dim flgRes As Boolean = False

        If tbReplyFile.Text.Trim.Length > 0 Then
            If System.IO.File.Exists(tbReplyFile.Text.Trim) = False Then
                Beep()
                MsgBox("Указанный файл с квитанцией из ФНС не найден.", MsgBoxStyle.Exclamation, Text)
                BtnFolderBrowser.Focus()
                ' Exit Function returns the function's default value, False, so SaveEM stops
                ' without any database call.
                Exit Function
            Else
                ' A chosen file replaces the temporary extract, so SaveEM uploads the new receipt
                ' instead of the stored one.
                strFULLNAME_FILE_FOR_DB = tbReplyFile.Text.Trim
            End If
        End If

        flgRes = True
        Return flgRes
    End Function

    'Сохранение изменений, внесённых в текущее ЭСКР (статус + примечание)
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Index 1 sends "1" and index 2 sends "0"; index 0 and no selection (-1) keep "NULL",
        ' which SaveEM turns into DBNull. SaveEM writes the status, note, date and receipt of the
        ' current record in one call.
        Dim NewSTATUS_CHECK As String = "NULL" 'В базе по умолчанию для неотправленных значений ставится NULL
        Select Case cmbStatus_Check.SelectedIndex
            Case 1
                NewSTATUS_CHECK = "1" 'Статус Не принят
            Case 2
                NewSTATUS_CHECK = "0" 'Статус Принят 
        End Select

        SaveEM(NewSTATUS_CHECK)
    End Sub

    Private Sub btnbtnSaveStatusERROR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusERROR.Click
        ' Asks for confirmation first; any answer other than Yes leaves the data untouched. Code
        ' "1" is the non-acceptance status.
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭСКР статус НЕ ПРИНЯТО ?", Text, True) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        SetStatusForAllEM("1")
    End Sub

    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim st As String = ""
        Dim NameESK As String = ""
        Dim FltNameESK As String = ""
        Dim FltNameESKNew As String = ""

        ' The filter is built from the current record's ND name by dropping its first character
        ' and everything from the first dot on. For ND "ABC123.XML", IndexOf(".") is 6 and
        ' Substring(1, 5) gives "BC123", so the patterns become *BC123.TXT, *BC123.RTF and
        ' *BC123.XML.
        If GridDoc.CurrentRowIndex >= 0 Then
            NameESK = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "ND")).ToString
            FltNameESK = "*" & NameESK.Substring(1, NameESK.IndexOf(".") - 1)
            FltNameESKNew = "*" & NameESK.Substring(1, NameESK.IndexOf(".") - 1)
            st = "Text Format (" & FltNameESK & ".TXT;" & FltNameESK & ".RTF;" & FltNameESK & ".XML;" & FltNameESKNew & ".TXT;" & FltNameESKNew & ".RTF;" & FltNameESKNew & ".XML)|" & FltNameESK & ".TXT;" & FltNameESK & ".RTF;" & FltNameESK & ".XML" & FltNameESKNew & ".TXT;" & FltNameESKNew & ".RTF;" & FltNameESKNew & ".XML|All files (*.*)|*.*"
        Else
            ' With no current row the dialog offers any .TXT, .RTF or .XML file.
            st = "Text Format (*.TXT;*.RTF;*.XML)|*.TXT;*.RTF;*.XML|All files (*.*)|*.*"
        End If

        OpenFileDialog1.Title = "Выбор файла с квитанцией из ФНС России "
        OpenFileDialog1.Filter = st
        ' The configured receipt folder becomes the starting folder only when it exists.
        If gPathToESK4512U_KVIT.ToString.Trim.Length > 0 Then
            If System.IO.Directory.Exists(gPathToESK4512U_KVIT.ToString) = True Then OpenFileDialog1.InitialDirectory = gPathToESK4512U_KVIT.ToString
        End If

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If OpenFileDialog1.FileName.Trim.Length > 0 Then
                tbReplyFile.Text = OpenFileDialog1.FileName.Trim
                ' Choosing a file sets tbReplyFile, whose TextChanged handler turns on viewing it,
                ' and then the status is guessed from the file name.
                AutoFillStatusEM()
            End If
        End If
        ' The dialog is disposed after each use, and its title and filter are set again on the
        ' next click.
        OpenFileDialog1.Dispose()
    End Sub

    Private Sub AutoFillStatusEM()
        ' Decides by the first letter of the file name without its folder: "F" selects the
        ' acceptance item, "E" the non-acceptance item, and anything else clears the selection.
        ' FindStringExact needs the item texts to stay exactly as added in Load. The length test
        ' applies to the whole path, not to the bare file name.
        If tbReplyFile.Text.Trim.Length > 1 Then
            Select Case System.IO.Path.GetFileName(tbReplyFile.Text.Trim).Substring(0, 1)
                Case "F" 'Получена квитанция о принятии ЭСКР 
                    cmbStatus_Check.SelectedIndex = cmbStatus_Check.FindStringExact("Получена квитанция о принятии")
                Case "E" 'Получена квитанция о непринятии ЭСКР 
                    cmbStatus_Check.SelectedIndex = cmbStatus_Check.FindStringExact("Получена квитанция о непринятии")
                Case Else
                    cmbStatus_Check.SelectedIndex = -1
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The view button is on only while the path names an existing file, and this is checked again
    ''' on every text change.
    ''' </summary>
    Private Sub TxtReplyFile_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbReplyFile.TextChanged
        btnShowReply.Enabled = False
        If tbReplyFile.Text.Trim.Length > 0 Then
            If System.IO.File.Exists(tbReplyFile.Text.Trim) = True Then
                btnShowReply.Enabled = True
            End If
        End If
    End Sub

    Private Sub btnShowReplyInDB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowReplyInDB.Click
        ' Opens the temporary copy written by FillFieldsCurEM; nothing happens when the current
        ' record has no stored receipt or the write failed.
        If strFULLNAME_FILE_FROM_DB_TEMP.Trim.Length > 0 Then
            ShowByViewerFromReestr(strFULLNAME_FILE_FROM_DB_TEMP.Trim, Me.Handle, False)
        End If
    End Sub

    Private Sub btnSaveStatusOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusOK.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭСКР статус ПРИНЯТО ?", Text, True) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        ' "0" is the acceptance code, applied to every record of the archive file.
        SetStatusForAllEM("0")
    End Sub

    Private Sub btnSaveStatusNULL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusNULL.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭСКР статус ОТПРАВЛЕНО ?", Text, True) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        ' "NULL" puts all records back to sent and awaiting a receipt; SetStatusForAllEM passes it
        ' as DBNull.
        SetStatusForAllEM("NULL")
    End Sub

    Private Sub btnFindDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDown.Click
        ' Both search buttons do nothing without a current row and ask for search text first; they
        ' differ only in the direction flag passed to MakeFind.
        If GridDoc.CurrentRowIndex >= 0 Then
            If tbFindText.Text.Trim.Length = 0 Then
                MsgBox("Контекст поиска не указан.", MsgBoxStyle.Information, "Поиск УК в списке")
                tbFindText.Focus()
            Else
                MakeFind(True)
            End If
        End If
    End Sub

    Private Sub btnFindUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindUp.Click
        If GridDoc.CurrentRowIndex >= 0 Then
            If tbFindText.Text.Trim.Length = 0 Then
                MsgBox("Контекст поиска не указан.", MsgBoxStyle.Information, "Поиск УК в списке")
                tbFindText.Focus()
            Else
                MakeFind(False)
            End If
        End If
    End Sub

    Private Sub MakeFind(ByVal dirDown As Boolean)
        Dim saveColNumber As Integer = 0
        ' The search always runs in the N_PC column: the current cell is moved there first, and
        ' that column number is what FindInColNew gets.
        saveColNumber = GetColNumberByName(ts, tsColumnsCount, "N_PC")

        If GridDoc.CurrentCell.ColumnNumber <> saveColNumber Then
            GridDoc.CurrentCell = New DataGridCell(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "N_PC"))
        End If

        Dim saveColumnNumber As Integer = GridDoc.CurrentCell.ColumnNumber

        Dim UslPoisk As Boolean = False

        ' A False result only shows a not-found message.
        UslPoisk = FindInColNew(saveColumnNumber, GridDoc, GridDocCount, tbFindText.Text, dirDown, False)

        If UslPoisk = False Then
            MsgBox("Информация не найдена." & vbNewLine & "Проверьте контекст поиска.", MsgBoxStyle.Information, "Поиск УК в списке")
            Exit Sub
        End If
    End Sub

    Private Sub btnDelReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelReplyInDB.Click
        If BCCAS.Message.Question("Вы действительно хотите удалить из базы данных файл с квитанцией из ФНС России?", Text, True) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        DeleteReplyFromDB()
    End Sub

    'Процедура удаляет из базы данных файл с квитанцией из ФНС для выбранного ЭСКР
    Private Sub DeleteReplyFromDB()
        Dim DS As New DataSet
        Try
            Dim DARep As New SqlClient.SqlDataAdapter("EXECUTE U4512_ESKR_DETAILS_DELETE_REPLY" & _
                                                      " @BANK_ID          = @BANK_ID" & _
                                                      ", @FILE_ID          = @FILE_ID" & ", @NPP_ID           = @NPP_ID" & _
                                                      "," & " @UID              = @UID" & "," & _
                                                      " @RC               = 0", gConString)
            DARep.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            DARep.SelectCommand.Parameters.AddWithValue("@FILE_ID", saveFILE_ID)
            ' The record is the current grid row, found through its hidden NPP_ID column.
            DARep.SelectCommand.Parameters.AddWithValue("@NPP_ID", GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
            DARep.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            DARep.SelectCommand.CommandTimeout = gCommandTimeout
            DARep.Fill(DS)
            ' The procedure answers with a one-row result whose RC column holds the outcome: 0
            ' success, 10 a delete error, 15 archive file not found; other values show no message.
            Select Case CType(DS.Tables(0).Rows(0).Item("RC"), Integer)
                Case 0
                    saveFlag_Update_OK = True
                    FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
                    ' The row no longer has a receipt, so FillFieldsCurEM has already cleared
                    ' the path on the reload, and the next save does not upload that file again.
                    strFULLNAME_FILE_FOR_DB = ""
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, "Удаление из базы данных файла с квитанцией из ФНС России")
                Case 10
                    Common.MsgError("Ошибка при удалении из базы данных файла с квитанцией из ФНС России.", "Удаление из базы данных файла с квитанцией из ФНС России")
                    Exit Sub
                Case 15
                    Common.MsgError("Архивный файл не найден. Обновите список архивных файлов.", "Удаление из базы данных файла с квитанцией из ФНС России")
                    Exit Sub
            End Select
        Catch ex As Exception
            Common.MsgError("Ошибка при удалении из базы данных файла с квитанцией из ФНС России." & vbNewLine & ex.Message.ToString, "Сообщение об ошибке")
            Exit Sub
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Check runs first and may replace strFULLNAME_FILE_FOR_DB with the chosen file, so the file
    ''' read below is the one to upload. A read failure shows the error and returns before any
    ''' database call.
    ''' </summary>
    Private Sub SaveEM(ByVal pSTATUS_CHECK As String)
        If Check() = False Then Exit Sub

        Dim DS As New DataSet
        Dim ReturnValue As Integer

        Dim myArray(0) As Byte
        Dim myStream As System.IO.Stream = Nothing
        Dim curStrFileForResend As String = ""
        ' Without a file path no bytes are read, and @REPLY and @REPLY_FILENAME are left out of
        ' the call below.
        If strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
            curStrFileForResend = strFULLNAME_FILE_FOR_DB.Trim
            Try
                myStream = New IO.FileStream(curStrFileForResend, IO.FileMode.Open, IO.FileAccess.Read)
                ' ReDim to Length - 1 gives Length elements, so a 100-byte file sends 100 bytes to
                ' @REPLY. A file of 2 GB or more overflows the Integer cast.
                ReDim myArray(CType(myStream.Length, Integer) - 1)
                myStream.Read(myArray, 0, CType(myStream.Length, Integer))
            Catch ex As Exception
                myArray = Nothing
                Common.MsgError("Ошибка при чтении файла с квитанцией из ФНС:" & vbNewLine & curStrFileForResend & vbNewLine _
                    & ex.Message & vbNewLine & ex.Source.ToString, "Чтение файла с квитанцией из ФНС.")
                Exit Sub
            Finally
                If myStream IsNot Nothing Then myStream.Close()
            End Try
        End If

        Try
            ' Unlike the adapters, SqlCommand does not open the connection itself, so it is opened
            ' here; the Finally closes it on every path.
            gConString.Open()
            Dim TSCommand As New SqlClient.SqlCommand()

            TSCommand.CommandType = CommandType.StoredProcedure
            TSCommand.CommandText = "U4512_ESKR_DETAILS_UPDATE"
            TSCommand.Connection = gConString
            ' @RC is an output parameter read back after execution, and its value picks the
            ' message below.
            TSCommand.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
            TSCommand.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
            TSCommand.Parameters.Add(New SqlClient.SqlParameter("@UID", BCCAS.Current.User.UID))
            ' FILE_ID is converted to Integer here, so a saveFILE_ID that is not a number makes
            ' CInt throw into the Catch.
            TSCommand.Parameters.Add(New SqlClient.SqlParameter("@FILE_ID", CInt(saveFILE_ID)))
            ' The NPP_ID of the current grid row identifies the record being saved.
            TSCommand.Parameters.Add(New SqlClient.SqlParameter("@NPP_ID", CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))))
            If pSTATUS_CHECK.Trim = "NULL" Then
                TSCommand.Parameters.Add(New SqlClient.SqlParameter("@STATUS_CHECK", DBNull.Value))
            Else
                TSCommand.Parameters.Add(New SqlClient.SqlParameter("@STATUS_CHECK", CInt(pSTATUS_CHECK)))
            End If
            ' An empty note is stored as NULL rather than as an empty string.
            TSCommand.Parameters.Add(New SqlClient.SqlParameter("@PRIM", IIf(tbPrim.Text.Trim.Length = 0, DBNull.Value, tbPrim.Text.Trim)))

            ' With an empty date box no @D_REPLY is sent at all.
            If tbD_REPLY.Text.Trim.Length > 0 Then TSCommand.Parameters.Add(New SqlClient.SqlParameter("@D_REPLY", Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY.Text.Trim)))
            ' Only the bare file name is stored; a path ending in \in\F123.xml stores "F123.xml".
            If strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then TSCommand.Parameters.Add(New SqlClient.SqlParameter("@REPLY_FILENAME", _
                                                   System.IO.Path.GetFileName(strFULLNAME_FILE_FOR_DB.Trim)))
            If strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then TSCommand.Parameters.Add(New SqlClient.SqlParameter("@REPLY", myArray))

            TSCommand.ExecuteNonQuery()

            ReturnValue = CType(TSCommand.Parameters.Item("@RC").Value, Integer)

            ' 0 means saved: the flag is set and FillGrid reloads on the same NPP_ID. Codes 10 and
            ' 15 show errors without reloading, and other codes show nothing.
            Select Case ReturnValue
                Case 10
                    Common.MsgError("Ошибка при обновлении ЭСКР.", Me.Text)
                    Exit Sub
                Case 15
                    Common.MsgError("ЭСКР не найдено. Обновите список.", Me.Text)
                    Exit Sub
                Case 0
                    saveFlag_Update_OK = True
                    ' The reload runs FillFieldsCurEM again, so the combo box and fields then show
                    ' what was stored rather than what was typed.
                    FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
            End Select

        Catch ex As Exception
            Common.MsgError("Ошибка при коррекции информации в таблице U4512_ESKR_DETAILS." & vbNewLine & ex.ToString, Me.Text)
            Exit Sub
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the status of every record in the archive file with one procedure call, since only
    ''' bank, file, status and user are passed. pSTATUS_CHECK is "0", "1" or "NULL", the last sent
    ''' as DBNull. The outcome comes back in the RC column of the first result row: 0 reloads on the
    ''' current record, 10 and 15 show errors.
    ''' </summary>
    Private Sub SetStatusForAllEM(ByVal pSTATUS_CHECK As String)
        Dim DS As New DataSet
        Try
            Dim DA As New SqlClient.SqlDataAdapter("EXECUTE U4512_ESKR_DETAILS_UPDATE_STATUS " & _
                                                   "@BANK_ID          = @BANK_ID" & _
                                                   ", @FILE_ID          = @FILE_ID" & _
                                                   ", @STATUS_CHECK     = @STATUS_CHECK" & _
                                                   ", @UID              = @UID" & _
                                                   ", @RC               = 0" _
                                                   , gConString)
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            DA.SelectCommand.Parameters.AddWithValue("@FILE_ID", saveFILE_ID)
            If pSTATUS_CHECK.Trim = "NULL" Then
                DA.SelectCommand.Parameters.AddWithValue("@STATUS_CHECK", DBNull.Value)
            Else
                DA.SelectCommand.Parameters.AddWithValue("@STATUS_CHECK", CInt(pSTATUS_CHECK))
            End If
            DA.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)
            Select Case CType(DS.Tables(0).Rows(0).Item("RC"), Integer)
                Case 0
                    saveFlag_Update_OK = True
                    ' Every caller is enabled only with a current row (the buttons need a
                    ' non-empty view, the menu items a current row index), so this NPP_ID read has
                    ' a row to come from.
                    FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Text)
                Case 10
                    Common.MsgError("Ошибка при установке статуса всем ЭСКР.", Text)
                    Exit Sub
                Case 15
                    Common.MsgError("Архивный файл не найден в базе данных.", Text)
                    Exit Sub
            End Select
        Catch ex As Exception
            Common.MsgError("Ошибка при коррекции информации в таблице U4512_ESKR_DETAILS." & vbNewLine & ex.Message.ToString, "Сообщение об ошибке")
            Exit Sub
        Finally
            gConString.Close()
        End Try
    End Sub

    Private Sub CntMnu4512U_JOURNALD_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CntMnu4512U_JOURNALD.Popup
        ' The three bulk-status items are enabled only with a current row and always disabled for
        ' users marked IsAUDIT. The colour item text says whether the next click turns colour on
        ' or off.
        MnuSaveStatusOK.Enabled = False
        MnuSaveStatusERROR.Enabled = False
        MnuSaveStatusNULL.Enabled = False

        If GridDoc.CurrentRowIndex >= 0 Then
            MnuSaveStatusOK.Enabled = True
            MnuSaveStatusERROR.Enabled = True
            MnuSaveStatusNULL.Enabled = True
        End If

        If BCCAS.Current.User.IsAUDIT = True Then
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

    Private Sub MnuShowLeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuShowLeg.Click
        Dim objLegendaForm As New FrmLegenda4512U_JOURNAL_DETAILS("ЭСКР")
        objLegendaForm.ShowDialog()
    End Sub

    Private Sub MnuColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        ' The column styles take the switch at creation in FillGrid, so the grid is rebuilt on the
        ' current message.
        Priz_Color = Not (Priz_Color)
        FillGrid(CurrentNPP_ID)
    End Sub

    Private Sub MnuSaveStatusOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveStatusOK.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭСКР статус ПРИНЯТО ?", Text, True) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        SetStatusForAllEM("0")
    End Sub

    Private Sub MnuSaveStatusERROR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveStatusERROR.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭСКР статус НЕ ПРИНЯТО ?", Text, True) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        SetStatusForAllEM("1")
    End Sub

    Private Sub MnuSaveStatusNULL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveStatusNULL.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭСКР статус ОТПРАВЛЕНО ?", Text, True) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        SetStatusForAllEM("NULL")
    End Sub

    Private Sub MnuFiltrAllEM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuFiltrAllEM.Click
        SetFiltrEM_All()
    End Sub

    Private Sub SetFiltrEM_All()
        ' Each filter setter stores its code for FillGrid and shows or hides a caption naming the
        ' filter. It then reloads, keeping the current record's NPP_ID when there is a current
        ' row, else passing 0.
        intFiltr = 0
        GridDoc.CaptionVisible = False
        GridDoc.CaptionText = ""

        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
        Else
            FillGrid(0)
        End If
    End Sub

    Private Sub SetFiltrEM_StatusOK()
        ' Code 1 maps to STATUS_CHECK = 0 in FillGrid, the acceptance code.
        intFiltr = 1
        GridDoc.CaptionVisible = True
        GridDoc.CaptionText = " фильтр -> Получена квитанция о принятии ЭСКР"

        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
        Else
            FillGrid(0)
        End If
    End Sub

    Private Sub MnuFiltrGTD_StatusOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuFiltrEM_StatusOK.Click
        SetFiltrEM_StatusOK()
    End Sub

    Private Sub SetFiltrEM_StatusERROR()
        ' Code 2 maps to STATUS_CHECK = 1 in FillGrid, the non-acceptance code.
        intFiltr = 2
        GridDoc.CaptionVisible = True
        GridDoc.CaptionText = " фильтр -> Получена квитанция о непринятии ЭСКР"

        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
        Else
            FillGrid(0)
        End If
    End Sub

    Private Sub MnuFiltrEM_StatusERROR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuFiltrEM_StatusERROR.Click
        SetFiltrEM_StatusERROR()
    End Sub

    Private Sub SetFiltrEM_StatusNULL()
        ' Code 3 maps to rows whose STATUS_CHECK is null.
        intFiltr = 3
        GridDoc.CaptionVisible = True
        GridDoc.CaptionText = " фильтр -> ЭСКР отправлено (ожидает квитанции о принятии/непринятии)"

        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
        Else
            FillGrid(0)
        End If
    End Sub

    Private Sub MnuFiltrGTD_StatusNULL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuFiltrEM_StatusNULL.Click
        SetFiltrEM_StatusNULL()
    End Sub

    Private Sub LblImageInDB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblImageInDB.TextChanged
        ' The label text is set only in FillFieldsCurEM and ClearFieldsCurEM, so this handler ties
        ' both stored-receipt buttons to whether the current record has a stored receipt. Deletion
        ' stays off for users marked IsAUDIT.
        If LblImageInDB.Text.Trim.Length > 0 Then
            btnShowReplyInDB.Enabled = True
            btnDelReplyInDB.Enabled = Not BCCAS.Current.User.IsAUDIT
        Else
            btnShowReplyInDB.Enabled = False
            btnDelReplyInDB.Enabled = False
        End If
    End Sub

    Private Sub btnKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKVITOK.Click
        Dim objForm As New Frm4512U_ESKR_KVIT
        objForm.ShowDialog()

        'При возврате на форму может измениться статус некоторых ЭСКР. Обновление сетки. 
        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
        Else
            FillGrid(0)
        End If
    End Sub

    Private Sub MnuKVITOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuKVITOK.Click
        ' Runs the button's own handler, including the grid reload after the dialog closes.
        btnKVITOK.PerformClick()
    End Sub

    ''' <summary>
    ''' Enter moves through a chain: tbPrim goes to tbD_REPLY, tbD_REPLY to the status combo box,
    ''' and the combo box and search box go to the next control in tab order. Handled stops the
    ''' default key handling.
    ''' </summary>
    Private Sub tbD_REPLY_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.cmbStatus_Check.Focus()
        End If
    End Sub

    Private Sub tbD_REPLY_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY.LostFocus
        ' The date box is filtered on each text change and formatted when focus leaves, both by
        ' shared helpers; SaveEM later parses its text as dd.MM.yyyy.
        FormatInputDate(tbD_REPLY, True)
    End Sub

    Private Sub tbD_REPLY_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY.TextChanged
        FiltrInputDate(tbD_REPLY)
    End Sub

    Private Sub btnShowReply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowReply.Click
        ' Opens the chosen file, not the stored one; the button is enabled only while that file
        ' exists.
        ShowByViewerFromReestr(tbReplyFile.Text.Trim, Me.Handle, False)
    End Sub

    Private Sub cmbStatus_Check_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbStatus_Check.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbPrim_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPrim.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_REPLY.Focus()
        End If
    End Sub

    Private Sub tbFindText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbFindText.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub GridDoc_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridDoc.MouseUp

        ' Only a release on a column header is recorded. With sorting allowed, the click reorders
        ' the rows, and GridDoc_Paint then restores the record and column from these values.
        Dim hti As DataGrid.HitTestInfo = GridDoc.HitTest(e.X, e.Y)
        If hti.Type = DataGrid.HitTestType.ColumnHeader Then
            FlagForPaint = True
            CurrentColumn = hti.Column
        End If

    End Sub


End Class

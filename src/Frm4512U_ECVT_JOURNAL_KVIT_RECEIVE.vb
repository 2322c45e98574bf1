' Shows ECVT detail rows together with the state of their FNS receipt, filtered by a range of file
' numbers and two date ranges, and lets the user view or delete a stored receipt file. FillGrid
' runs the selection procedure into the shared DataSet DS, rebuilds the grid's table style and its
' column count, then calls FillFieldsCurEM. FillFieldsCurEM reads the current row's FILE_ID/NPP_ID
' key, finds the REPLY blob for that key in DS and writes it to a temp file that the view button
' opens. The text of LblImageInDB drives the view and delete buttons through its TextChanged
' handler. Deleting first runs DeleteReplyFromDB and, only if that succeeds, SetStatusForES, which
' reloads the grid.
Imports System.IO
Imports System.Data.SqlClient
Imports BCCAS

''' <summary>
''' Form for the journal of receipts received for ECVT rows; every grid load and every action on a
''' row goes through the shared DS, ts and the current-row key fields below.
''' </summary>
Public Class Frm4512U_ECVT_JOURNAL_KVIT_RECEIVE
    '========================================================================================================================================
    '  ИДЕНТИФИКАТОР ВЫБРАННОГО ПОЛЬЗОВАТЕЛЕМ ЭКВТ В ТАБЛИЦЕ  4512U_DETAILS 
    '========================================================================================================================================
    Public Shared saveFILE_ID As String
    Public Shared saveFlag_Update_OK As Boolean

    ''' <summary>
    ''' One table style object is reused for every load; FillGrid clears and refills its column
    ''' styles, so tsColumnsCount must be kept equal to the number of styles added, because
    ''' TSGrids.GetColNumberByName is given both.
    ''' </summary>
    Private ts As New DataGridTableStyle
    Private tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Row count of the grid's view after the last load; zero marks an empty grid, and the handlers
    ''' check it before reading any cell.
    ''' </summary>
    Private GridDocCount As Integer = 0

    ''' <summary>
    ''' Temp file path holding the current row's receipt bytes; FillFieldsCurEM sets it only after a
    ''' successful write, and btnShowReplyInDB opens it.
    ''' </summary>
    Private strFULLNAME_FILE_FROM_DB_TEMP As String = ""
    ''' <summary>
    ''' Set to the same temp path as the field above and cleared to empty when DeleteReplyFromDB
    ''' gets return code 0.
    ''' </summary>
    Private strFULLNAME_FILE_FOR_DB As String = ""
    ''' <summary>
    ''' Result flag of DeleteReplyFromDB; the delete button resets it to False before the call and
    ''' runs the status update only when it comes back True.
    ''' </summary>
    Private DeleteReplyOK As Boolean = False

    ''' <summary>
    ''' Holds the selection result in table 0, including the REPLY blob column, which gets no column
    ''' style and so is never shown in the grid but is read directly by FillFieldsCurEM.
    ''' </summary>
    Private DS As System.Data.DataSet = New DataSet
    ''' <summary>
    ''' Set by a click on a column header (a sort), so that the next Paint puts the grid back on the
    ''' remembered row and in column CurrentColumn, then cleared.
    ''' </summary>
    Private FlagForPaint As Boolean = False
    Private CurrentColumn As Integer

    '========================================================================================================================================
    ' ИДЕНТИФИКАТОРЫ РАБОЧЕГО НАБОРА ДАННЫХ
    '========================================================================================================================================
    Private CurrentFILE_ID As Integer
    Private CurrentNPP_ID As Integer


    ''' <summary>
    ''' Initializes a new instance of the <see cref='Frm4512U_ECVT_JOURNAL_KVIT_RECEIVE'/> class.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


    ''' <summary>
    ''' Runs once when the form opens: selects the visible tab, loads the grid with no filter
    ''' message and puts focus on the first date box.
    ''' </summary>
    Private Sub Frm4512_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The designer leaves the empty TabNotVisible selected at index 0. TabCurEM is selected
        ' explicitly first, then disposing TabNotVisible removes it from TabFilter.
        TabFilter.SelectedTab = TabCurEM
        TabNotVisible.Dispose()

        ' Both buttons start disabled; FillGrid reaches FillFieldsCurEM, whose label text enables
        ' them again through LblImageInDB_TextChanged if the first row has a receipt.
        btnDelReplyInDB.Enabled = False
        btnShowReplyInDB.Enabled = False
        FillGrid(0, 0, False)

        ' Audit users never get the delete button, whatever FillGrid and the label handler set.
        If Current.User.IsAUDIT Then
            btnDelReplyInDB.Enabled = False
        End If

        tbDATE_F_BEG.Focus()

    End Sub

    '=======================================================================================================================================
    '                                   Заполнение грида на форме
    '=======================================================================================================================================
    Private Sub FillGrid(ByVal pFILE_ID As Integer, ByVal pID As Integer, ByVal pFlagShowMsg As Boolean)

        Dim dv As System.Data.DataView = New System.Data.DataView
        Dim intIndex As Integer
        Dim objColumnStyle As DataGridTextBoxColumn

        ' Loads the grid from the selection procedure using the six filter boxes, styles its
        ' columns, shows the row counter and the current row's NAMER, and passes the key pair
        ' pFILE_ID/pID to Common.PositionInGrid2. pFlagShowMsg only controls whether an empty
        ' result is announced.
        Try

            ' Emptying the label fires LblImageInDB_TextChanged, which disables the view and
            ' delete buttons until a row with a receipt is found.
            ClearFieldsCurEM()

            LbCount.Text = ""
            LbNAMER.Text = ""

            ' The grid is detached and its styles removed before the query, so if the query
            ' throws, the Catch leaves an empty grid rather than stale rows.
            GridDocCount = 0
            GridDoc.DataSource = Nothing
            GridDoc.TableStyles.Clear()

            ' The bank id is put into the command text from Common.gBANK_ID, while the six filter
            ' values are bound as parameters below; a filter box left empty is sent as NULL.
            Dim da As New System.Data.SqlClient.SqlDataAdapter _
                    ("EXECUTE U4512_ECVT_DETAILS_SELECT_WITH_KVIT_FNS  @BANK_ID      = " & Common.gBANK_ID.ToString & _
                                                            ",  @NUM_F_BEG    = @NUM_F_BEG" & _
                                                            ",  @NUM_F_END    = @NUM_F_END" & _
                                                            ",  @DATE_F_BEG   = @DATE_F_BEG" & _
                                                            ",  @DATE_F_END   = @DATE_F_END" & _
                                                            ",  @DATE_O_BEG   = @DATE_O_BEG" & _
                                                            ",  @DATE_O_END   = @DATE_O_END" _
                        , Common.gConString)
            ' Number boxes are converted with CInt; text that CInt cannot convert throws here and
            ' ends in the Catch of this method.
            da.SelectCommand.Parameters.AddWithValue("@NUM_F_BEG", NumberParamValue(tbNUM_F_BEG))
            da.SelectCommand.Parameters.AddWithValue("@NUM_F_END", NumberParamValue(tbNUM_F_END))
            ' Date boxes must hold exactly dd.MM.yyyy; any other text makes ParseExact throw a
            ' FormatException, which lands in the Catch of this method.
            da.SelectCommand.Parameters.AddWithValue("@DATE_F_BEG", DateParamValue(tbDATE_F_BEG))
            da.SelectCommand.Parameters.AddWithValue("@DATE_F_END", DateParamValue(tbDATE_F_END))
            da.SelectCommand.Parameters.AddWithValue("@DATE_O_BEG", DateParamValue(tbDATE_O_BEG))
            da.SelectCommand.Parameters.AddWithValue("@DATE_O_END", DateParamValue(tbDATE_O_END))

            ' Clearing empties the rows of every table in DS, so the Fill below reuses the
            ' existing 4512U_DETAILS table and table 0 holds only the new result.
            DS.Clear()
            da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            da.Fill(DS, "4512U_DETAILS")
            ' The grid is bound to the table's DefaultView, so a sort chosen by a header click
            ' reorders the view while the row order in DS.Tables(0) stays as loaded.
            dv = DS.Tables(0).DefaultView
            GridDoc.Enabled = True
            GridDoc.DataSource = dv

            '=======================================================================================================================================
            ' Настроим ВИД таблицы-сетки
            '=======================================================================================================================================
            tsColumnsCount = 0
            ' The style is rebuilt from nothing on each load, so a column that disappears from the
            ' result set also loses its style.
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ' The DataGrid applies a table style only when MappingName equals the bound table's
            ' name, here 4512U_DETAILS.
            ts.MappingName = dv.Table.DataSet.Tables(0).TableName
            ts.RowHeadersVisible = True
            ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            ' Styles are added in the order the result set returns its columns, and only for the
            ' names listed below; a column with any other name, such as REPLY, gets no style and
            ' is not displayed.
            For intIndex = 0 To DS.Tables(0).Columns.Count - 1
                objColumnStyle = New DataGridTextBoxColumn
                objColumnStyle.ReadOnly = True
                objColumnStyle.NullText = ""
                objColumnStyle.Alignment = HorizontalAlignment.Left
                Select Case DS.Tables(0).Columns(intIndex).ColumnName.Trim
                    '=======================================================================================================================================
                    Case "BANK_ID"
                        objColumnStyle.HeaderText = ""
                        objColumnStyle.MappingName = "BANK_ID"
                        objColumnStyle.Width = 0
                        ts.GridColumnStyles.Add(objColumnStyle)
                        tsColumnsCount += 1
                        '=======================================================================================================================================
                    Case "FILE_ID"
                        objColumnStyle.HeaderText = ""
                        objColumnStyle.MappingName = "FILE_ID"
                        objColumnStyle.Width = 0
                        ts.GridColumnStyles.Add(objColumnStyle)
                        tsColumnsCount += 1
                        '=======================================================================================================================================
                    Case "NPP_ID"
                        objColumnStyle.HeaderText = ""
                        objColumnStyle.MappingName = "NPP_ID"
                        objColumnStyle.Width = 0
                        ts.GridColumnStyles.Add(objColumnStyle)
                        tsColumnsCount += 1
                        '=======================================================================================================================================
                    Case "RESIDENT_ID"
                        objColumnStyle.HeaderText = ""
                        objColumnStyle.MappingName = "RESIDENT_ID"
                        objColumnStyle.Width = 0
                        ts.GridColumnStyles.Add(objColumnStyle)
                        tsColumnsCount += 1
                        '=======================================================================================================================================
                    Case "PS_ID"
                        objColumnStyle.HeaderText = ""
                        objColumnStyle.MappingName = "PS_ID"
                        objColumnStyle.Width = 0
                        ts.GridColumnStyles.Add(objColumnStyle)
                        tsColumnsCount += 1
                        '=======================================================================================================================================
                    Case "NUM_F"
                        ' vbCr & vbLf splits the header text over several lines in the column
                        ' header.
                        objColumnStyle.HeaderText = "Номер" & vbCr & vbLf & "архивного файла" & vbCr & vbLf & "за день"
                        objColumnStyle.MappingName = "NUM_F"
                        objColumnStyle.Width = 80
                        objColumnStyle.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(objColumnStyle)
                        tsColumnsCount += 1
                        '=======================================================================================================================================
                    Case "DATE_F"
                        objColumnStyle.HeaderText = "Дата" & vbCr & vbLf & "формирования" & vbCr & vbLf & "архивного файла"
                        objColumnStyle.MappingName = "DATE_F"
                        objColumnStyle.Width = 110
                        objColumnStyle.Alignment = HorizontalAlignment.Center
                        ' The Format string is applied when a DateTime cell is shown; only the
                        ' date part is displayed in this column.
                        objColumnStyle.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(objColumnStyle)
                        tsColumnsCount += 1
                        '=======================================================================================================================================
                    Case "DATE_O"
                        objColumnStyle.HeaderText = "Дата" & vbCr & vbLf & "отправки" & vbCr & vbLf & "архивного файла в ФТС"
                        objColumnStyle.MappingName = "DATE_O"
                        objColumnStyle.Width = 110
                        objColumnStyle.Alignment = HorizontalAlignment.Center
                        objColumnStyle.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(objColumnStyle)
                        tsColumnsCount += 1
                        '=======================================================================================================================================
                    Case "ARJFILENAME"
                        objColumnStyle.HeaderText = "Имя" & vbCr & vbLf & "архивного" & vbCr & vbLf & "файла"
                        objColumnStyle.MappingName = "ARJFILENAME"
                        objColumnStyle.Width = 200
                        ts.GridColumnStyles.Add(objColumnStyle)
                        tsColumnsCount += 1
                        '=======================================================================================================================================
                    Case "N_PC"
                        objColumnStyle.HeaderText = "Номер" & vbCr & vbLf & "УК"
                        objColumnStyle.MappingName = "N_PC"
                        objColumnStyle.Width = 140
                        objColumnStyle.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(objColumnStyle)
                        tsColumnsCount += 1
                        '=======================================================================================================================================
                    Case "NAMER"
                        objColumnStyle.HeaderText = "Наименование" & vbCr & vbLf & "Клиента Банка"
                        objColumnStyle.MappingName = "NAMER"
                        objColumnStyle.Width = 320
                        objColumnStyle.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(objColumnStyle)
                        tsColumnsCount += 1
                        '=======================================================================================================================================
                    Case "ND"
                        objColumnStyle.HeaderText = "Имя" & vbCr & vbLf & "файла" & vbCr & vbLf & "ЭКВТ"
                        objColumnStyle.MappingName = "ND"
                        objColumnStyle.Width = 370
                        objColumnStyle.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(objColumnStyle)
                        tsColumnsCount += 1
                        '=======================================================================================================================================
                    Case "STATUS_CHECK"
                        objColumnStyle.HeaderText = ""
                        objColumnStyle.MappingName = "STATUS_CHECK"
                        objColumnStyle.Width = 0
                        objColumnStyle.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(objColumnStyle)
                        tsColumnsCount += 1
                        '=======================================================================================================================================
                    Case "STATUS_CHECK_DESCR"
                        objColumnStyle.HeaderText = "Статус" & vbCr & vbLf & "ЭКВТ"
                        objColumnStyle.MappingName = "STATUS_CHECK_DESCR"
                        objColumnStyle.Width = 300
                        ts.GridColumnStyles.Add(objColumnStyle)
                        tsColumnsCount += 1
                        '=======================================================================================================================================
                    Case "DKOR_FNS"
                        objColumnStyle.HeaderText = "Дата" & vbCr & vbLf & "корректировки"
                        objColumnStyle.MappingName = "DKOR_FNS"
                        objColumnStyle.Width = 100
                        objColumnStyle.Alignment = HorizontalAlignment.Center
                        objColumnStyle.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(objColumnStyle)
                        tsColumnsCount += 1
                        '=======================================================================================================================================
                    Case "UID_FNS_NAME"
                        objColumnStyle.HeaderText = "Пользователь," & vbCr & vbLf & "выполнявший" & vbCr & vbLf & "корректировку"
                        objColumnStyle.MappingName = "UID_FNS_NAME"
                        objColumnStyle.Width = 120
                        objColumnStyle.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(objColumnStyle)
                        tsColumnsCount += 1
                        '=======================================================================================================================================
                    Case "REPLY_FILENAME"
                        objColumnStyle.HeaderText = "Имя" & vbCr & vbLf & "файла" & vbCr & vbLf & "квитанции"
                        objColumnStyle.MappingName = "REPLY_FILENAME"
                        objColumnStyle.Width = 370
                        objColumnStyle.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(objColumnStyle)
                        tsColumnsCount += 1
                        '=======================================================================================================================================
                    Case "D_REPLY"
                        objColumnStyle.HeaderText = "Дата" & vbCr & vbLf & "формирования" & vbCr & vbLf & "квитанции"
                        objColumnStyle.MappingName = "D_REPLY"
                        objColumnStyle.Width = 110
                        objColumnStyle.Alignment = HorizontalAlignment.Center
                        objColumnStyle.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(objColumnStyle)
                        tsColumnsCount += 1
                        '=======================================================================================================================================
                    Case "D_EC"
                        objColumnStyle.HeaderText = "Дата" & vbCr & vbLf & "и время" & vbCr & vbLf & "формирования ЭКВТ"
                        objColumnStyle.MappingName = "D_EC"
                        objColumnStyle.Width = 110
                        objColumnStyle.Alignment = HorizontalAlignment.Center
                        ' This is the only column shown with a time part.
                        objColumnStyle.Format = "dd.MM.yyyy HH:mm:ss"
                        ts.GridColumnStyles.Add(objColumnStyle)
                        tsColumnsCount += 1
                        '=======================================================================================================================================
                    Case "SIZE_EC"
                        objColumnStyle.HeaderText = "Размер" & vbCr & vbLf & "в байтах" & vbCr & vbLf & "ЭКВТ"
                        objColumnStyle.MappingName = "SIZE_EC"
                        objColumnStyle.Width = 150
                        objColumnStyle.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(objColumnStyle)
                        tsColumnsCount += 1
                        '=======================================================================================================================================
                    Case "OPER"
                        objColumnStyle.HeaderText = "Идентификатор" & vbCr & vbLf & "оператора"
                        objColumnStyle.MappingName = "OPER"
                        objColumnStyle.Width = 150
                        objColumnStyle.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(objColumnStyle)
                        tsColumnsCount += 1
                        '=======================================================================================================================================
                    Case "TEL_OPER"
                        objColumnStyle.HeaderText = "Телефон" & vbCr & vbLf & "оператора"
                        objColumnStyle.MappingName = "TEL_OPER"
                        objColumnStyle.Width = 150
                        objColumnStyle.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(objColumnStyle)
                        tsColumnsCount += 1
                        '=======================================================================================================================================
                End Select
            Next
            ' The style is attached only after all column styles are built, and after another
            ' Clear so only one style is ever in the collection.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()

            ' The count comes from the view, which is what the grid shows and what row indexes
            ' refer to.
            GridDocCount = dv.Count
            ' Builds "current / total": with the first of 12 rows current, CurrentRowIndex 0 gives
            ' "1 / 12"; with no rows it gives "0 / 0".
            LbCount.Text = CStr(IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString)) & " / " & GridDocCount.ToString
            LbNAMER.Text = ""
            If GridDocCount > 0 Then
                ' IIf evaluates both of its branches, so it is the enclosing If, not the IIf, that
                ' keeps this cell read away from an empty grid.
                LbNAMER.Text = CStr(IIf(GridDocCount = 0, "", GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString.Trim))
            End If

            ' Receives the key pair the caller asked for; every shown caller passes 0 and 0.
            Common.PositionInGrid2(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "FILE_ID", pFILE_ID, "NPP_ID", pID)
            '==========================================================================================================================================
            FillFieldsCurEM()

            ' The search buttons are enabled only when there are rows to search.
            If GridDocCount > 0 Then
                btnFindUp.Enabled = True
                btnFindDown.Enabled = True
            Else
                btnFindUp.Enabled = False
                btnFindDown.Enabled = False
                ' Only btnSelect passes True here, so loads after Load, after a delete and after
                ' the receipt dialog stay silent on an empty result.
                If pFlagShowMsg Then MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
            End If

            ' Applied again after the load because FillFieldsCurEM can turn the delete button back
            ' on through the label handler.
            If Current.User.IsAUDIT Then
                btnDelReplyInDB.Enabled = False
            End If

        Catch ex As Exception
            ' Any failure in the query, parameter conversion or styling ends up here, leaving the
            ' grid in whatever state the earlier steps reached.
            MsgError("Ошибка при отборе ЭКВТ." & vbCrLf & ex.ToString, Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Turns a number filter box into a parameter value: empty or blank text gives DBNull, other
    ''' text is trimmed and converted with CInt.
    ''' </summary>
    Private Function NumberParamValue(ByVal tb As TextBox) As Object
        If tb.Text.Trim.Length = 0 Then Return DBNull.Value
        Return CInt(tb.Text.Trim)
    End Function

    ''' <summary>
    ''' Turns a date filter box into a parameter value: empty gives DBNull, other text is parsed
    ''' with the fixed pattern dd.MM.yyyy in the invariant culture.
    ''' </summary>
    Private Function DateParamValue(ByVal tb As TextBox) As Object
        If tb.Text.Trim.Length = 0 Then Return DBNull.Value
        Return DateTime.ParseExact(tb.Text.Trim, "dd.MM.yyyy", System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Completes a header click: a sort can move the selected row, so on the first paint after it
    ''' the grid is put back on the remembered key and column, then the flag is cleared so later
    ''' paints do nothing.
    ''' </summary>
    Private Sub GridDoc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridDoc.Paint
        If FlagForPaint = True Then
            ' A zero key means FillFieldsCurEM found no current row, so there is nothing to return
            ' to.
            If CurrentFILE_ID > 0 And CurrentNPP_ID > 0 Then
                Common.PositionInGrid2(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "FILE_ID", CurrentFILE_ID, "NPP_ID", CurrentNPP_ID)
            End If
            ' CurrentColumn holds the header column clicked in GridDoc_MouseUp.
            GridDoc.CurrentCell = New DataGridCell(GridDoc.CurrentRowIndex, CurrentColumn)
            FlagForPaint = False
        End If

    End Sub


    ''' <summary>
    ''' Keeps the counter, the NAMER label and the receipt state in step with the row the user moves
    ''' to.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged

        LbCount.Text = CStr(IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString)) & " / " & GridDocCount.ToString
        LbNAMER.Text = ""
        ' CurrentRowIndex is -1 when the grid has no current row, so both checks are needed before
        ' reading a cell.
        If GridDocCount > 0 AndAlso GridDoc.CurrentRowIndex >= 0 Then
            LbNAMER.Text = CStr(IIf(GridDocCount = 0, "", GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString.Trim))
        End If
        FillFieldsCurEM()

    End Sub


    ''' <summary>
    ''' Refreshes the current-row key and the receipt label from the grid, and when the row has a
    ''' receipt, writes its bytes to a temp file and remembers the path for the view button.
    ''' </summary>
    Private Sub FillFieldsCurEM()
        Dim ByteContain As Long
        Dim BytesArray() As Byte
        Dim FullPathToTempFile As String

        '=======================================================================================================================================
        '   Заполняем общие для всех субъектов поля
        '=======================================================================================================================================
        CurrentFILE_ID = 0
        ' Both keys are reset first so that, when no row is current, they stay 0 and GridDoc_Paint
        ' skips repositioning.
        CurrentNPP_ID = 0
        '=======================================================================================================================================
        '   Заполняем поля только для одного объекта
        '=======================================================================================================================================
        If GridDoc.CurrentRowIndex >= 0 And GridDocCount > 0 Then
            '=======================================================================================================================================
            '   Заполняем поля только текущей строки на форме
            '=======================================================================================================================================
            CurrentFILE_ID = GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))
            ' Grid cells come back as Object and are converted implicitly to Integer for the key
            ' fields.
            CurrentNPP_ID = GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))

            ' The DS row is looked up by the FILE_ID/NPP_ID key rather than by grid row index,
            ' because a sort reorders the view but not DS.Tables(0). A null REPLY leaves the label
            ' empty, which disables both buttons.
            If IsDBNull(DS.Tables(0).Rows(CurRowInDS(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))("REPLY")) Then
                LblImageInDB.Text = ""
            Else
                LblImageInDB.Text = "В базе данных есть файл с квитанцией из ФНС: "
                ' A receipt stored without a file name is labelled with a placeholder name
                ' instead.
                If IsDBNull(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME"))) Then
                    LblImageInDB.Text &= "<без имени>.txt"
                Else
                    LblImageInDB.Text &= GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString()
                End If
            End If
            '=======================================================================================================================================
            '   Сохраняем изображение файла с текстом квитанции в таблице 4512U_DETAILS из сформированного набора данных во временный файл
            '=======================================================================================================================================
            If Not (IsDBNull(DS.Tables(0).Rows(CurRowInDS(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))("REPLY"))) Then
                FullPathToTempFile = ""
                '=======================================================================================================================================
                '   Определим размер массива бинарных данных изображения во временном объекте
                '=======================================================================================================================================
                BytesArray = CType(DS.Tables(0).Rows(CurRowInDS(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))("REPLY"), Byte())
                ' UBound gives the last index, so one is added to get the length: a 2048-byte blob
                ' has UBound 2047 and ByteContain 2048.
                ByteContain = UBound(BytesArray) + 1
                ' The temp file is named after REPLY_FILENAME; an empty path returned by
                ' SpecialDirectory.CreateTempFile skips the write and leaves both path fields
                ' unchanged.
                FullPathToTempFile = SpecialDirectory.CreateTempFile(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString)
                If FullPathToTempFile.Length <> 0 Then
                    ' The stream is opened for writing only; all ByteContain bytes are written
                    ' from offset 0.
                    Dim FS As New FileStream(FullPathToTempFile, FileMode.OpenOrCreate, FileAccess.Write)
                    Try
                        FS.Write(BytesArray, 0, CInt(ByteContain))
                    Catch ex As IOException
                        MsgError("Ошибка при записи файла на диск. " & vbCrLf & _
                                 ex.Message & vbCrLf & ex.Source.ToString, _
                                 "Сообщение об ошибке")
                        ' Leaving inside the Try still runs the Finally, so the stream is closed;
                        ' the path fields then keep their previous values.
                        Exit Sub
                    Finally
                        FS.Close()
                    End Try
                    ' Both path fields are updated only after the bytes have been written and the
                    ' stream closed.
                    strFULLNAME_FILE_FROM_DB_TEMP = FullPathToTempFile
                    strFULLNAME_FILE_FOR_DB = FullPathToTempFile
                End If
            End If
        Else
            '================================================================
            '   Очистка атрибутов формы
            '================================================================
            ClearFieldsCurEM()
        End If
    End Sub

    '=======================================================================================================================================
    ' Вычисление номера строки в DS.Tables(0) по номеру строки в GridDoc
    '=======================================================================================================================================
    Private Function CurRowInDS(ByVal FILE_ID As Integer, ByVal NPP_ID As Integer) As Integer
        ' Linear scan of DS.Tables(0) for the first row whose FILE_ID and NPP_ID both equal the
        ' arguments; its index is returned.
        Dim RowIndex As Integer
        For RowIndex = 0 To DS.Tables(0).Rows.Count - 1
            If (DS.Tables(0).Rows(RowIndex)("FILE_ID") = FILE_ID) And (DS.Tables(0).Rows(RowIndex)("NPP_ID") = NPP_ID) Then
                Return RowIndex
            End If
        Next
    End Function

    ''' <summary>
    ''' Clearing the label also disables the view and delete buttons through
    ''' LblImageInDB_TextChanged.
    ''' </summary>
    Private Sub ClearFieldsCurEM()
        LblImageInDB.Text = ""
    End Sub


    ''' <summary>
    ''' Checks the three filter ranges in order and stops at the first reversed one, with a beep, a
    ''' message and focus on its start box. A range with only one bound filled is not checked.
    ''' Returns True only when all three pass.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean

        CheckUslOtbora = False

        If ((tbNUM_F_BEG.Text.Trim.Length <> 0) And (tbNUM_F_END.Text.Trim.Length <> 0)) Then
            ' Compared as integers, so a start of 9 and an end of 10 passes even though "9" sorts
            ' after "10" as text.
            If CInt(tbNUM_F_BEG.Text.Trim) > CInt(tbNUM_F_END.Text.Trim) Then
                Beep()
                MsgBox("Неверный диапазон Порядкового номера архивного файла за день.", MsgBoxStyle.Exclamation, Me.Text)
                tbNUM_F_BEG.Focus()
                Exit Function
            End If
        End If
        If ((tbDATE_F_BEG.Text.Trim.Length <> 0) And (tbDATE_F_END.Text.Trim.Length <> 0)) Then
            ' The values compared are those returned by Common.FormatDateForEqual for each box,
            ' not the raw box text.
            If Common.FormatDateForEqual(tbDATE_F_BEG.Text) > Common.FormatDateForEqual(tbDATE_F_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_F_BEG.Focus()
                Exit Function
            End If
        End If
        If ((tbDATE_O_BEG.Text.Trim.Length <> 0) And (tbDATE_O_END.Text.Trim.Length <> 0)) Then
            If Common.FormatDateForEqual(tbDATE_O_BEG.Text) > Common.FormatDateForEqual(tbDATE_O_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_O_BEG.Focus()
                Exit Function
            End If
        End If
        Return True

    End Function

    '=======================================================================================================================================
    '   Просмотр файла из базы данных
    '=======================================================================================================================================
    Private Sub btnShowReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReplyInDB.Click
        ' Opens the temp copy written by FillFieldsCurEM with the viewer returned by
        ' ShowByViewerFromReestr; nothing happens while no path has been saved.
        If strFULLNAME_FILE_FROM_DB_TEMP.Trim().Length > 0 Then
            ShowByViewerFromReestr(strFULLNAME_FILE_FROM_DB_TEMP.Trim(), Me.Handle, False)
        End If
    End Sub
    '=======================================================================================================================================
    '                                   ПОИСК ВНИЗ
    '=======================================================================================================================================
    Private Sub btnFindDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDown.Click
        ' With no current row there is no starting point for the search.
        If GridDoc.CurrentRowIndex < 0 Then Exit Sub
        If tbFindText.Text.Trim.Length = 0 Then
            MsgBox("Контекст поиска не указан.", MsgBoxStyle.Information, "Поиск УК в списке")
            tbFindText.Focus()
            Exit Sub
        End If
        ' True searches toward the end of the list, False (in btnFindUp_Click) toward the start.
        MakeFind(True)
    End Sub
    '=======================================================================================================================================
    '                                   ПОИСК ВВЕРХ
    '=======================================================================================================================================
    Private Sub btnFindUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindUp.Click
        If GridDoc.CurrentRowIndex < 0 Then Exit Sub
        If tbFindText.Text.Trim.Length = 0 Then
            MsgBox("Контекст поиска не указан.", MsgBoxStyle.Information, "Поиск УК в списке")
            tbFindText.Focus()
            Exit Sub
        End If
        MakeFind(False)
    End Sub
    '=======================================================================================================================================
    '                                   ПОИСК В ОТКРЫТОМ всплывающем списке
    '=======================================================================================================================================
    Private Sub MakeFind(ByVal dirDown As Boolean)
        ' Searches only the N_PC column: the current cell is first moved to that column on the
        ' same row, then Common.FindInColNew searches from there in the given direction for the
        ' text in tbFindText.
        Dim colNum As Integer = 0
        colNum = TSGrids.GetColNumberByName(ts, tsColumnsCount, "N_PC")
        If GridDoc.CurrentCell.ColumnNumber <> colNum Then GridDoc.CurrentCell = New DataGridCell(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "N_PC"))
        ' A False result from Common.FindInColNew is reported to the user as "not found".
        If Not Common.FindInColNew(GridDoc.CurrentCell.ColumnNumber, GridDoc, GridDocCount, tbFindText.Text, dirDown, False) Then
            MsgBox("Информация не найдена." & vbCrLf & "Проверьте контекст поиска.", MsgBoxStyle.Information, "Поиск УК в списке")
        End If
    End Sub

    ''' <summary>
    ''' Deletes the current row's receipt after a Yes answer, then updates the row's status; the
    ''' status update runs only when the delete reported return code 0.
    ''' </summary>
    Private Sub btnDelReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelReplyInDB.Click
        If BCCAS.Message.Question("Вы действительно хотите удалить из базы данных файл с квитанцией из ФНС России?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            DeleteReplyOK = False
            DeleteReplyFromDB()
            If DeleteReplyOK Then SetStatusForES()
        End If
    End Sub

    '=======================================================================================================================================
    '   Установка предварительного статуса ЭКВТ по результатам контроля
    '=======================================================================================================================================
    Private Sub SetStatusForES()
        ' A local DataSet shadows the DS field, so reading the procedure's result does not touch
        ' the data bound to the grid.
        Dim DS = New DataSet
        Try
            ' The key comes from the grid's current row, so that row must still be the one the
            ' user confirmed; STATUS_CHECK is sent as NULL, and the procedure returns its outcome
            ' in an RC column.
            Dim da As New SqlDataAdapter( _
                    "EXECUTE U4512_ECVT_DETAILS_UPDATE_STATUS_FNS @BANK_ID" & vbTab & "      = " & Current.Bank.ID & _
                                                            ", @FILE_ID          = " & GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID")) & "," & _
                                                             " @NPP_ID           = " & GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NPP_ID")) & "," & _
                                                             " @STATUS_CHECK     = NULL," & _
                                                             " @UID              = " & Current.User.UID & "," & _
                                                             " @RC               = 0" _
                    , gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS)
            ' Only codes 0, 10 and 15 get a response; any other RC ends the method silently.
            Select Case CInt(DS.Tables(0).Rows(0).Item("RC"))
                Case 0
                    ' The grid is reloaded before the message so the updated row is already shown;
                    ' this resets the position, because 0 and 0 are passed as the key.
                    FillGrid(0, 0, False)
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                Case 10
                    MsgError("Ошибка при установке статуса ЭКВТ.", Me.Text)
                    Exit Sub
                Case 15
                    MsgError("Архивный файл не найден в базе данных.", Me.Text)
                    Exit Sub
            End Select
        Catch e As Exception
            MsgError("Ошибка при коррекции информации в таблице 4512U_DETAILS." & vbCrLf & _
                     e.Message.ToString(), _
                     "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub

    '=======================================================================================================================================
    '   Удаление из базы данных файла с квитанцией из ФНС России 
    '=======================================================================================================================================
    Private Sub DeleteReplyFromDB()
        ' Local DataSet again, kept apart from the grid's DS.
        Dim DS = New DataSet
        Try
            ' Same key taken from the current grid row as in SetStatusForES; the procedure reports
            ' its outcome in an RC column.
            Dim da As New SqlDataAdapter( _
                    "EXECUTE U4512_ECVT_DETAILS_DELETE_REPLY_FNS @BANK_ID" & vbTab & "      = " & Current.Bank.ID & _
                                                            ", @FILE_ID          = " & GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID")) & "," & _
                                                             " @NPP_ID           = " & GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NPP_ID")) & "," & _
                                                             " @UID              = " & Current.User.UID & "," & _
                                                             " @RC               = 0" _
                    , gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS)
            ' Only RC 0 sets DeleteReplyOK; on 10, 15, any other code or an exception the flag
            ' stays False and no status update follows.
            Select Case CInt(DS.Tables(0).Rows(0).Item("RC"))
                Case 0
                    ' The path that pointed at the deleted receipt is cleared.
                    strFULLNAME_FILE_FOR_DB = ""
                    DeleteReplyOK = True
                Case 10
                    MsgError("Ошибка при удалении из базы данных файла с квитанцией из ФНС России.", "Удаление из базы данных файла с квитанцией из ФНС России")
                    Exit Sub
                Case 15
                    MsgError("Архивный файл не найден. Обновите список архивных файлов.", "Удаление из базы данных файла с квитанцией из ФНС России")
                    Exit Sub
            End Select
        Catch e As Exception
            MsgError("Ошибка при удалении из базы данных файла с квитанцией из ФНС России." & vbCrLf & _
                     e.Message.ToString(), _
                     "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub
    '=======================================================================================================================================
    '  ПРОВЕРКА НАЛИЧИЯ КВИТАНЦИИ В БД В ЗАВИСИМОСТИ ОТ ЭТОГО DISABLE КНОПКУ "УДАЛИТЬ КВИТАНЦИЮ ИЗ БАЗЫ ДАННЫХ
    '=======================================================================================================================================
    Private Sub LblImageInDB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblImageInDB.TextChanged
        ' The label text is the only signal of whether the current row has a receipt, and both
        ' buttons follow it (delete only for users other than audit users).
        If LblImageInDB.Text.Trim.Length > 0 Then
            ' Show is enabled for every user when the label names a receipt.
            btnShowReplyInDB.Enabled = True
            btnDelReplyInDB.Enabled = Not Current.User.IsAUDIT
        Else
            btnShowReplyInDB.Enabled = False
            btnDelReplyInDB.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the receipt dialog modally and reloads the grid after it closes, so rows changed in
    ''' the dialog are shown.
    ''' </summary>
    Private Sub btnKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKVITOK.Click
        Dim frm4512 As New Frm4512U_ECVT_KVIT
        frm4512.ShowDialog()
        FillGrid(0, 0, False)
    End Sub

    ''' <summary>
    ''' Empties the grid and disables the row buttons first, so a filter that fails CheckUslOtbora
    ''' leaves an empty grid rather than rows from an older filter.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        btnShowReplyInDB.Enabled = False
        btnDelReplyInDB.Enabled = False
        GridDoc.DataSource = Nothing
        GridDoc.TableStyles.Clear()
        GridDocCount = 0
        LbCount.Text = ""
        LbNAMER.Text = ""
        LblImageInDB.Text = ""
        ' Only this load passes True, so the user is told when the filter matches nothing.
        If CheckUslOtbora() Then FillGrid(0, 0, True)
    End Sub

    ''' <summary>
    ''' Clears all six filter boxes and then reuses the select handler; with every box empty, every
    ''' filter parameter is sent as NULL.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbNUM_F_BEG.Text = ""
        tbNUM_F_END.Text = ""
        tbDATE_F_BEG.Text = ""
        tbDATE_F_END.Text = ""
        tbDATE_O_BEG.Text = ""
        tbDATE_O_END.Text = ""
        btnSelect_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order instead of being handled by the text box.
    ''' </summary>
    Private Sub tbFindText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbFindText.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Records clicks on a column header, which sort the grid, so that the following Paint can
    ''' restore the row and column.
    ''' </summary>
    Private Sub GridDoc_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridDoc.MouseUp
        Dim ht As DataGrid.HitTestInfo = GridDoc.HitTest(e.X, e.Y)
        If ht.Type = DataGrid.HitTestType.ColumnHeader Then
            FlagForPaint = True
            CurrentColumn = ht.Column
        End If
    End Sub


    ''' <summary>
    ''' Enter moves on to the next control in tab order, as in the other filter boxes.
    ''' </summary>
    Private Sub tbDATE_F_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbDATE_F_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_BEG.LostFocus
        ' When focus leaves the box, its text is passed to Common.FormatInputDate, the same as for
        ' the other date boxes.
        Common.FormatInputDate(tbDATE_F_BEG, True)
    End Sub
    Private Sub tbDATE_F_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_BEG.TextChanged
        ' Each change of the text is passed to Common.FiltrInputDate; the other date boxes do the
        ' same.
        Common.FiltrInputDate(tbDATE_F_BEG)
    End Sub

    Private Sub tbDATE_F_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbDATE_F_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_END.LostFocus
        Common.FormatInputDate(tbDATE_F_END, True)
    End Sub
    Private Sub tbDATE_F_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_END.TextChanged
        Common.FiltrInputDate(tbDATE_F_END)
    End Sub

    Private Sub tbNUM_F_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbNUM_F_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNUM_F_BEG.TextChanged
        ' Each change of the text is passed to Common.FiltrInputNumber; tbNUM_F_END does the same.
        Common.FiltrInputNumber(tbNUM_F_BEG)
    End Sub

    Private Sub tbNUM_F_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbNUM_F_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNUM_F_END.TextChanged
        Common.FiltrInputNumber(tbNUM_F_END)
    End Sub

    Private Sub tbDATE_O_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_O_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbDATE_O_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O_BEG.LostFocus
        Common.FormatInputDate(tbDATE_O_BEG, True)
    End Sub
    Private Sub tbDATE_O_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O_BEG.TextChanged
        Common.FiltrInputDate(tbDATE_O_BEG)
    End Sub

    Private Sub tbDATE_O_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_O_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' The last filter box sends Enter back to the first number box instead of moving on in
            ' tab order.
            tbNUM_F_BEG.Focus()
        End If
    End Sub
    Private Sub tbDATE_O_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O_END.LostFocus
        Common.FormatInputDate(tbDATE_O_END, True)
    End Sub
    Private Sub tbDATE_O_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O_END.TextChanged
        Common.FiltrInputDate(tbDATE_O_END)
    End Sub

End Class

' Lists rows returned by the stored procedure U4512_ESVT_DETAILS_SELECT_WITH_KVIT_FNS, filtered by
' number and date ranges typed into the filter boxes, and shows them read-only in a DataGrid. It
' also lets the user view or delete the reply file stored with the selected row. FillGrid loads
' the form-level DataSet and rebuilds the single table style, then positions the grid and calls
' FillFieldsCurEM. FillFieldsCurEM records the selected row's FILE_ID and NPP_ID and writes that
' row's REPLY bytes to a temporary file. The label it fills drives the view and delete buttons
' through LblImageInDB_TextChanged. Deleting runs DeleteReplyFromDB and then, only on success,
' SetStatusForES, which refills the grid.
Imports System.Data.SqlClient
Imports System.IO
Imports BCCAS


Public Class Frm4512U_ESVT_JOURNAL_KVIT_RECEIVE


    ' Отключение от других форм или рестарт форм из главного куста
    Public Shared saveFILE_ID As String
    Public Shared saveFlag_Update_OK      As Boolean    ' = True если есть изменения

    ''' <summary>
    ''' A single style object reused by every refill: FillGrid clears and re-adds its column styles.
    ''' Its MappingName is set to the DataSet table name, which the grid needs in order to apply the
    ''' style to the bound view.
    ''' </summary>
    Private ts As New DataGridTableStyle   ' Стиль таблицы на Form  

    ''' <summary>
    ''' Number of column styles added by the last FillGrid. It is passed with ts to every column
    ''' lookup, and it counts only result columns that match a Select Case branch.
    ''' </summary>
    Private tsColumnsCount As Integer = 0   ' Кол-во колонок в TS

    ''' <summary>
    ''' Row count of the bound view after the last fill, or 0 when the grid is empty. FillGrid and
    ''' btnSelect_Click zero it before detaching the data source, so the guards in
    ''' CurrentCellChanged and FillFieldsCurEM read no cells while the grid has no data.
    ''' </summary>
    Private GridDocCount As Integer = 0   ' Кол-во записей в Grid
    ''' <summary>
    ''' Set by FillFieldsCurEM only after the REPLY bytes are written successfully.
    ''' btnShowReplyInDB_Click opens this path.
    ''' </summary>
    Private strFULLNAME_FILE_FROM_DB_TEMP As String = ""  'полное имя временного файла, в котором лежит
                                                          'квитанция из БД
    Private strFULLNAME_FILE_FOR_DB As String = ""  'полное имя временного файла, в который загружается файл с отчетом
    ''' <summary>
    ''' Reset to False before each delete and set True only when the delete procedure returns RC 0.
    ''' btnDelReplyInDB_Click uses it to decide whether the status update runs.
    ''' </summary>
    Private DeleteReplyOK As Boolean = False

    ''' <summary>
    ''' One DataSet kept for the life of the form. FillGrid clears it and refills table
    ''' "4512U_DETAILS", which is Tables(0) here. CurRowInDS and FillFieldsCurEM read REPLY from
    ''' that same table.
    ''' </summary>
    Private DS As New DataSet

    ''' <summary>
    ''' Raised by a column-header click in GridDoc_MouseUp and consumed by the next GridDoc_Paint,
    ''' so the selection is restored once after a sort.
    ''' </summary>
    Private FlagForPaint As Boolean = False
    ''' <summary>
    ''' Column index of the header that was clicked, given back to the current cell after the sort
    ''' repaint.
    ''' </summary>
    Private CurrentColumn As Integer

    ''' <summary>
    ''' Key of the selected row, read from the hidden FILE_ID and NPP_ID columns. Both are 0 when no
    ''' row is selected, and GridDoc_Paint only re-positions when both are positive.
    ''' </summary>
    Private CurrentFILE_ID As Integer
    Private CurrentNPP_ID As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Подготовка Form "

    ''' <summary>
    ''' Shows the current tab, removes TabNotVisible (disposing a control removes it from its
    ''' parent), starts with both reply buttons disabled, and loads the grid from the filter boxes
    ''' as they stand at startup, with the empty-result message suppressed.
    ''' </summary>
    Private Sub Frm4512_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TabFilter.SelectedTab = TabCurEM
        TabNotVisible.Dispose()

        btnDelReplyInDB.Enabled = False
        btnShowReplyInDB.Enabled = False

        FillGrid(0, 0, False)

        ' Checked after FillGrid, because the fill may put text in LblImageInDB and that
        ' re-evaluates the delete button.
        If Current.User.IsAUDIT = True Then
            btnDelReplyInDB.Enabled = False
        End If

        tbDATE_F_BEG.Focus()

    End Sub

    'Заполнение Grid по условиям отбора
    Private Sub FillGrid(ByVal pFILE_ID As Integer, ByVal pID As Integer, ByVal pFlagShowMsg As Boolean)

        ' FillGrid reads the filter boxes and executes the select procedure into DS. It binds the
        ' table's DefaultView, rebuilds ts column by column, then positions on the pFILE_ID/pID
        ' key and refreshes the labels and the selected-row state. pFlagShowMsg only controls the
        ' "nothing found" message. Every call in this form passes 0 and 0 as the key.
        Dim dv As New DataView

        Try
            ' Clears the label first, so the view and delete buttons are disabled while the data
            ' reloads.
            ClearFieldsCurEM()

            LbCount.Text = ""
            LbNAMER.Text = ""
            GridDocCount = 0

            GridDoc.DataSource = Nothing
            GridDoc.TableStyles.Clear()

            Dim i As Integer

            ' The two numbers are sent as typed SqlParameters, with DBNull meaning "no bound". The
            ' four dates are pasted into the command text, with the literal NULL standing in for
            ' an empty box. For example, an empty tbDATE_F_BEG yields "@DATE_F_BEG   = NULL". A
            ' filled box yields whatever text FormatDateForSQL returns.
            Dim l_NUM_F_BEG As Object = DBNull.Value
            Dim l_NUM_F_END As Object = DBNull.Value
            Dim l_DATE_F_BEG As String = "NULL"
            Dim l_DATE_F_END As String = "NULL"
            Dim l_DATE_O_BEG As String = "NULL"
            Dim l_DATE_O_END As String = "NULL"

            If tbNUM_F_BEG.Text.Trim.Length > 0 Then
                ' Text that CInt cannot convert raises an exception here, which the Catch below
                ' reports, leaving the grid empty.
                l_NUM_F_BEG = CInt(tbNUM_F_BEG.Text.Trim)
            End If
            If tbNUM_F_END.Text.Trim.Length > 0 Then
                l_NUM_F_END = CInt(tbNUM_F_END.Text.Trim)
            End If

            If tbDATE_F_BEG.Text.Trim.Length > 0 Then
                l_DATE_F_BEG = FormatDateForSQL(tbDATE_F_BEG.Text.Trim)
            End If
            If tbDATE_F_END.Text.Trim.Length > 0 Then
                l_DATE_F_END = FormatDateForSQL(tbDATE_F_END.Text.Trim)
            End If

            If tbDATE_O_BEG.Text.Trim.Length > 0 Then
                l_DATE_O_BEG = FormatDateForSQL(tbDATE_O_BEG.Text.Trim)
            End If
            If tbDATE_O_END.Text.Trim.Length > 0 Then
                l_DATE_O_END = FormatDateForSQL(tbDATE_O_END.Text.Trim)
            End If

            ' The bank id comes from gBANK_ID, while the update and delete procedures below take
            ' Current.Bank.ID.
            Dim odr As New SqlDataAdapter("EXECUTE U4512_ESVT_DETAILS_SELECT_WITH_KVIT_FNS " & _
                                               " @BANK_ID      = " & gBANK_ID.ToString & _
                                               ",  @NUM_F_BEG    = @NUM_F_BEG" & _
                                               ",  @NUM_F_END    = @NUM_F_END" & _
                                               ",  @DATE_F_BEG   = " & l_DATE_F_BEG & _
                                               ",  @DATE_F_END   = " & l_DATE_F_END & _
                                               ",  @DATE_O_BEG   = " & l_DATE_O_BEG & _
                                               ",  @DATE_O_END   = " & l_DATE_O_END _
                                            , gConString)

            ' An Int parameter whose value is DBNull reaches the procedure as SQL NULL.
            odr.SelectCommand.Parameters.Add("@NUM_F_BEG", SqlDbType.Int).Value = l_NUM_F_BEG
            odr.SelectCommand.Parameters.Add("@NUM_F_END", SqlDbType.Int).Value = l_NUM_F_END

            ' Clear removes rows but keeps the table and its columns, so Fill refills the same
            ' "4512U_DETAILS" table that the style maps to.
            DS.Clear()

            odr.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            odr.Fill(DS, "4512U_DETAILS")
            dv = DS.Tables(0).DefaultView

            GridDoc.Enabled = True
            GridDoc.DataSource = dv

            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ts.MappingName = dv.Table.DataSet.Tables(0).TableName
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, _
                                     System.Drawing.GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            ' Only result columns named in a Case get a column style. Any other column, including
            ' REPLY, is not shown and cannot be reached through GridDoc.Item.
            For i = 0 To DS.Tables(0).Columns.Count - 1

                Dim dc As New DataGridTextBoxColumn
                dc.ReadOnly = True
                dc.NullText = ""
                dc.Alignment = HorizontalAlignment.Left
                Select Case DS.Tables(0).Columns(i).ColumnName.Trim
                    ' Width 0 hides a column while keeping it in ts. FILE_ID and NPP_ID must stay
                    ' styled, because FillFieldsCurEM, SetStatusForES and DeleteReplyFromDB read
                    ' the row key through these hidden columns.
                    Case "BANK_ID"
                        dc.HeaderText = ""
                        dc.MappingName = "BANK_ID"
                        dc.Width = 0
                        ts.GridColumnStyles.Add(dc)
                        tsColumnsCount += 1
                    Case "FILE_ID"
                        dc.HeaderText = ""
                        dc.MappingName = "FILE_ID"
                        dc.Width = 0
                        ts.GridColumnStyles.Add(dc)
                        tsColumnsCount += 1
                    Case "NPP_ID"
                        dc.HeaderText = ""
                        dc.MappingName = "NPP_ID"
                        dc.Width = 0
                        ts.GridColumnStyles.Add(dc)
                        tsColumnsCount += 1
                    Case "RESIDENT_ID"
                        dc.HeaderText = ""
                        dc.MappingName = "RESIDENT_ID"
                        dc.Width = 0
                        ts.GridColumnStyles.Add(dc)
                        tsColumnsCount += 1
                    Case "PS_ID"
                        dc.HeaderText = ""
                        dc.MappingName = "PS_ID"
                        dc.Width = 0
                        ts.GridColumnStyles.Add(dc)
                        tsColumnsCount += 1
                    Case "NUM_F"
                        dc.HeaderText = "Номер" & vbNewLine & "архивного файла" & vbNewLine & "за день"
                        dc.MappingName = "NUM_F"
                        dc.Width = 80
                        dc.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(dc)
                        tsColumnsCount += 1
                    Case "DATE_F"
                        dc.HeaderText = "Дата" & vbNewLine & "формирования" & vbNewLine & "архивного файла"
                        dc.MappingName = "DATE_F"
                        dc.Width = 110
                        dc.Alignment = HorizontalAlignment.Center
                        dc.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(dc)
                        tsColumnsCount += 1
                    Case "DATE_O"
                        dc.HeaderText = "Дата" & vbNewLine & "отправки" & vbNewLine & "архивного файла в ФТС"
                        dc.MappingName = "DATE_O"
                        dc.Width = 110
                        dc.Alignment = HorizontalAlignment.Center
                        dc.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(dc)
                        tsColumnsCount += 1
                    Case "ARJFILENAME"
                        dc.HeaderText = "Имя" & vbNewLine & "архивного" & vbNewLine & "файла"
                        dc.MappingName = "ARJFILENAME"
                        dc.Width = 200
                        ts.GridColumnStyles.Add(dc)
                        tsColumnsCount += 1
                    Case "N_PC"
                        dc.HeaderText = "Номер" & vbNewLine & "УК"
                        dc.MappingName = "N_PC"
                        dc.Width = 140
                        dc.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(dc)
                        tsColumnsCount += 1
                    Case "NAMER"
                        dc.HeaderText = "Наименование" & vbNewLine & "Клиента Банка"
                        dc.MappingName = "NAMER"
                        dc.Width = 320
                        dc.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(dc)
                        tsColumnsCount += 1
                    Case "ND"
                        dc.HeaderText = "Имя" & vbNewLine & "файла" & vbNewLine & "ЭСВТ"
                        dc.MappingName = "ND"
                        dc.Width = 240
                        dc.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(dc)
                        tsColumnsCount += 1

                        'статус ЭСВТ
                    Case "STATUS_CHECK"
                        dc.HeaderText = ""
                        dc.MappingName = "STATUS_CHECK"
                        dc.Width = 0
                        dc.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(dc)
                        tsColumnsCount += 1
                    Case "STATUS_CHECK_DESCR"
                        dc.HeaderText = "Статус" & vbNewLine & "ЭСВТ"
                        dc.MappingName = "STATUS_CHECK_DESCR"
                        dc.Width = 300
                        ts.GridColumnStyles.Add(dc)
                        tsColumnsCount += 1
                    Case "DKOR_FNS"
                        dc.HeaderText = "Дата" & vbNewLine & "корректировки"
                        dc.MappingName = "DKOR_FNS"
                        dc.Width = 100
                        dc.Alignment = HorizontalAlignment.Center
                        dc.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(dc)
                        tsColumnsCount += 1
                    Case "UID_FNS_NAME"
                        dc.HeaderText = "Пользователь," & vbNewLine & "выполнявший" & vbNewLine & "корректировку"
                        dc.MappingName = "UID_FNS_NAME"
                        dc.Width = 120
                        dc.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(dc)
                        tsColumnsCount += 1
                    Case "REPLY_FILENAME"
                        dc.HeaderText = "Имя" & vbNewLine & "файла" & vbNewLine & "квитанции"
                        dc.MappingName = "REPLY_FILENAME"
                        dc.Width = 240
                        dc.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(dc)
                        tsColumnsCount += 1
                    Case "D_REPLY"
                        dc.HeaderText = "Дата" & vbNewLine & "формирования" & vbNewLine & "квитанции"
                        dc.MappingName = "D_REPLY"
                        dc.Width = 110
                        dc.Alignment = HorizontalAlignment.Center
                        dc.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(dc)
                        tsColumnsCount += 1
                    Case "D_ES"
                        dc.HeaderText = "Дата" & vbNewLine & "и время" & vbNewLine & "формирования ЭСВТ"
                        dc.MappingName = "D_ES"
                        dc.Width = 110
                        dc.Alignment = HorizontalAlignment.Center
                        dc.Format = "dd.MM.yyyy HH:mm:ss"
                        ts.GridColumnStyles.Add(dc)
                        tsColumnsCount += 1
                    Case "SIZE_ES"
                        dc.HeaderText = "Размер" & vbNewLine & "в байтах" & vbNewLine & "ЭСВТ"
                        dc.MappingName = "SIZE_ES"
                        dc.Width = 150
                        dc.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(dc)
                        tsColumnsCount += 1
                    Case "OPER"
                        dc.HeaderText = "Идентификатор" & vbNewLine & "оператора"
                        dc.MappingName = "OPER"
                        dc.Width = 150
                        dc.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(dc)
                        tsColumnsCount += 1
                    Case "TEL_OPER"
                        dc.HeaderText = "Телефон" & vbNewLine & "оператора"
                        dc.MappingName = "TEL_OPER"
                        dc.Width = 150
                        dc.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(dc)
                        tsColumnsCount += 1

                End Select

            Next
            ' The style is attached only after all column styles exist. Clearing first stops a
            ' second copy of the same style from being added on a refill.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()

            GridDocCount = dv.Count

            ' Label text is "current position / total". For example, row index 0 of 12 rows gives
            ' "1 / 12", and an empty grid gives "0 / 0".
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
            LbNAMER.Text = ""
            If GridDocCount > 0 Then
                ' IIf evaluates both branches, so reading the cell here would run even for an
                ' empty grid. The enclosing If is what prevents that.
                LbNAMER.Text = IIf(GridDocCount = 0, "", GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, _
                    tsColumnsCount, "NAMER")).ToString.Trim)
            End If

            ' Positioning comes before FillFieldsCurEM, so the key and reply file are taken from
            ' the row finally selected.
            PositionInGrid2(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "FILE_ID", pFILE_ID, "NPP_ID", pID)

            FillFieldsCurEM()

            ' Search in the list is offered only when there are rows to search.
            If GridDocCount > 0 Then
                btnFindUp.Enabled = True
                btnFindDown.Enabled = True
            Else
                btnFindUp.Enabled = False
                btnFindDown.Enabled = False

                'Прошли отбор данных и информация не найдена
                If pFlagShowMsg = True Then
                    MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Text)
                End If
            End If
            ' After FillFieldsCurEM; setting the label text keeps the delete button closed to audit
            ' users through LblImageInDB_TextChanged too.
            If Current.User.IsAUDIT = True Then
                btnDelReplyInDB.Enabled = False

            End If

        Catch ex As Exception
            MsgError("Ошибка при отборе ЭСВТ." & vbNewLine & ex.ToString, Text)

        Finally
            ' The adapter was given gConString. Closing it in Finally leaves it closed whether the
            ' fill succeeded or failed.
            gConString.Close()

        End Try

    End Sub

    ''' <summary>
    ''' A header click sorts the view and moves rows. On the first repaint after such a click, this
    ''' handler re-finds the previously selected FILE_ID/NPP_ID and restores the clicked column. It
    ''' then drops the flag so later repaints leave the selection alone.
    ''' </summary>
    Private Sub GridDoc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridDoc.Paint
        If FlagForPaint = True Then
            If CurrentFILE_ID > 0 And CurrentNPP_ID > 0 Then

                PositionInGrid2(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "FILE_ID", CurrentFILE_ID, "NPP_ID", CurrentNPP_ID)

            End If
            GridDoc.CurrentCell = New DataGridCell(GridDoc.CurrentRowIndex, CurrentColumn)
            FlagForPaint = False
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change of the current cell, even within one row. Each run refreshes the labels
    ''' and has FillFieldsCurEM write the reply file again. The If operator short-circuits, so no
    ''' cell is read when the grid is empty.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
        LbNAMER.Text = If(GridDocCount = 0, "", GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, _
            tsColumnsCount, "NAMER")).ToString.Trim)
        FillFieldsCurEM()
    End Sub

#End Region

#Region " Работа c отобранными данными "

    ''' <summary>
    ''' FillFieldsCurEM resets the current key and reads it from the selected grid row. It then
    ''' fetches REPLY from the matching DataSet row, because REPLY has no column style. Setting the
    ''' label text switches the reply buttons. A non-null REPLY is written to a temporary file named
    ''' after REPLY_FILENAME. The two path fields change only after that write succeeds.
    ''' </summary>
    Private Sub FillFieldsCurEM()

        'Определение реквизитов выбранной записи
        CurrentFILE_ID = 0
        CurrentNPP_ID = 0

        If GridDoc.CurrentRowIndex >= 0 And GridDocCount > 0 Then

            CurrentFILE_ID = CType(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), Integer)
            CurrentNPP_ID = CType(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")), Integer)
            ' The grid row index cannot be used on DS directly, because a sorted view orders rows
            ' differently from the table. CurRowInDS finds the table row by FILE_ID and NPP_ID
            ' instead.
            If IsDBNull(DS.Tables(0).Rows(CurRowInDS(CType(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), Integer), CType(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")), Integer))).Item("REPLY")) = True Then
                LblImageInDB.Text = ""
            Else
                LblImageInDB.Text = "В базе данных есть файл с квитанцией из ФНС: "
                If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME"))) = True Then
                    ' When the reply has no stored name, the label shows a placeholder name.
                    LblImageInDB.Text += "<без имени>.txt"
                Else
                    LblImageInDB.Text += GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString
                End If


            End If
            If IsDBNull(DS.Tables(0).Rows(CurRowInDS(CType(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), Integer), CType(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")), Integer))).Item("REPLY")) = False Then
                Dim iLen As Long
                Dim bFileBody() As Byte

                Dim strFullName As String = ""

                bFileBody = DS.Tables(0).Rows(CurRowInDS(CType(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), Integer), CType(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")), Integer))).Item("REPLY")
                ' Byte count from the upper bound: a 512-byte array has UBound 511, so iLen is
                ' 512.
                iLen = UBound(bFileBody) + 1

                strFullName = SpecialDirectory.CreateTempFile(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString)
                ' When CreateTempFile returns an empty path, the method leaves early, and the
                ' previous path fields are kept.
                If strFullName.Length = 0 Then
                    Exit Sub
                End If

                Dim oFile As New FileStream(strFullName, FileMode.OpenOrCreate, FileAccess.Write)
                Try
                    oFile.Write(bFileBody, 0, iLen)
                Catch ex As IOException
                    MsgError("Ошибка при записи файла на диск. " & vbNewLine & ex.Message & vbNewLine & ex.Source.ToString, "Сообщение об ошибке")
                    Exit Sub
                Finally
                    ' The stream is closed in Finally, including after the IOException branch has
                    ' returned.
                    oFile.Close()
                End Try

                strFULLNAME_FILE_FROM_DB_TEMP = strFullName
                strFULLNAME_FILE_FOR_DB = strFullName

            End If

        Else
            ClearFieldsCurEM()
        End If

    End Sub

    ''' <summary>
    ''' Scans Tables(0) in order and returns the index of the first row whose FILE_ID and NPP_ID
    ''' both equal the arguments. When no row matches, it returns 0, which is also the first row's
    ''' index.
    ''' </summary>
    Private Function CurRowInDS(ByVal FILE_ID As Integer, ByVal NPP_ID As Integer) As Integer

        Dim nRow As Integer
        Dim i As Integer

        nRow = 0
        For i = 0 To DS.Tables(0).Rows.Count - 1
            If DS.Tables(0).Rows(i)("FILE_ID") = FILE_ID And DS.Tables(0).Rows(i)("NPP_ID") = NPP_ID Then
                nRow = i
                Exit For
            End If
        Next
        Return nRow

    End Function

    ''' <summary>
    ''' Emptying the label also disables both reply buttons through LblImageInDB_TextChanged.
    ''' </summary>
    Private Sub ClearFieldsCurEM()

        LblImageInDB.Text = ""
    End Sub

#End Region

#Region " Проверка введённой информации "

    ''' <summary>
    ''' Each range is checked only when both of its ends are filled. The first inverted range beeps,
    ''' shows a message, focuses the begin box and returns False. For example, numbers 5 and 3 are
    ''' rejected, while 3 and 5, or 5 with an empty end, pass. Dates are compared through the values
    ''' FormatDateForEqual returns.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean

        Dim RetVal As Boolean = False

        '--------------------------------------------------------------
        '  Проверка интервалов номеров и дат

        If tbNUM_F_BEG.Text.Trim.Length <> 0 And tbNUM_F_END.Text.Trim.Length <> 0 Then
            If CInt(tbNUM_F_BEG.Text.Trim) > CInt(tbNUM_F_END.Text.Trim) Then
                Beep()
                MsgBox("Неверный диапазон Порядкового номера архивного файла за день.", MsgBoxStyle.Exclamation, Text)
                tbNUM_F_BEG.Focus()
                Return RetVal
            End If
        End If

        If tbDATE_F_BEG.Text.Trim.Length <> 0 And tbDATE_F_END.Text.Trim.Length <> 0 Then
            If FormatDateForEqual(tbDATE_F_BEG.Text) > FormatDateForEqual(tbDATE_F_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Text)
                tbDATE_F_BEG.Focus()
                Return RetVal
            End If
        End If

        If tbDATE_O_BEG.Text.Trim.Length <> 0 And tbDATE_O_END.Text.Trim.Length <> 0 Then
            If FormatDateForEqual(tbDATE_O_BEG.Text) > FormatDateForEqual(tbDATE_O_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Text)
                tbDATE_O_BEG.Focus()
                Return RetVal
            End If
        End If


        Return True

    End Function

#End Region

#Region " Работа с файлом из ФНС в БД "

    ''' <summary>
    ''' Opens the last reply file written by FillFieldsCurEM with ShowByViewerFromReestr. An empty
    ''' path does nothing.
    ''' </summary>
    Private Sub btnShowReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReplyInDB.Click
        If strFULLNAME_FILE_FROM_DB_TEMP.Trim.Length > 0 Then
            ShowByViewerFromReestr(strFULLNAME_FILE_FROM_DB_TEMP.Trim, Me.Handle, False)
        End If

    End Sub

#End Region

#Region " Поиск в списке "

    ''' <summary>
    ''' Searching needs a selected row and non-empty text. MakeFind(True) searches in the down
    ''' direction.
    ''' </summary>
    Private Sub btnFindDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDown.Click
        If GridDoc.CurrentRowIndex < 0 Then
            Exit Sub
        End If

        '  Проверка на корректность выражения для поиска
        If tbFindText.Text.Trim.Length = 0 Then
            MsgBox("Контекст поиска не указан.", MsgBoxStyle.Information, "Поиск УК в списке")
            tbFindText.Focus()
            Exit Sub
        End If

        MakeFind(True)

    End Sub

    ''' <summary>
    ''' Same checks as the down search, but passes False, so FindInColNew searches in the other
    ''' direction.
    ''' </summary>
    Private Sub btnFindUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindUp.Click
        If GridDoc.CurrentRowIndex < 0 Then
            Exit Sub
        End If

        '  Проверка на корректность выражения для поиска
        If tbFindText.Text.Trim.Length = 0 Then
            MsgBox("Контекст поиска не указан.", MsgBoxStyle.Information, "Поиск УК в списке")
            tbFindText.Focus()
            Exit Sub
        End If

        MakeFind(False)

    End Sub


    ''' <summary>
    ''' MakeFind always searches the N_PC column. If the current cell is elsewhere, it first moves
    ''' the cell to N_PC in the same row, which raises CurrentCellChanged. The column number is then
    ''' read back from CurrentCell and passed with the text and direction to FindInColNew. A False
    ''' result shows the "not found" message.
    ''' </summary>
    Private Sub MakeFind(ByVal dirDown As Boolean)

        Dim nColNumber As Integer = 0

        '  Проверка корректности текущей ячейки в гриде

        nColNumber = GetColNumberByName(ts, tsColumnsCount, "N_PC")

        If GridDoc.CurrentCell.ColumnNumber <> nColNumber Then
            GridDoc.CurrentCell = New DataGridCell(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "N_PC"))
        End If

        Dim nColFind As Integer = GridDoc.CurrentCell.ColumnNumber
        Dim FindRet As Boolean = False
        FindRet = FindInColNew(nColFind, GridDoc, GridDocCount, tbFindText.Text, dirDown, False)

        If FindRet = False Then
            MsgBox("Информация не найдена." & vbNewLine & "Проверьте контекст поиска.", MsgBoxStyle.Information, "Поиск УК в списке")
        End If

    End Sub

#End Region

#Region " Удаление квитанции из ФНС из базы данных "

    ''' <summary>
    ''' After a Yes to the confirmation, the reply is deleted and the status is updated only when
    ''' DeleteReplyOK came back True. DeleteReplyFromDB does not refill the grid, so SetStatusForES
    ''' still reads the same selected row's key.
    ''' </summary>
    Private Sub btnDelReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelReplyInDB.Click

        Dim DR As DialogResult

        'Вопрос
        DR = BCCAS.Message.Question("Вы действительно хотите удалить из базы данных файл с квитанцией из ФНС России?", Text, True)
        If DR = Windows.Forms.DialogResult.Yes Then
            'Удаление из базы данных файла квитанции из ФНС
            DeleteReplyOK = False
            DeleteReplyFromDB()
            If DeleteReplyOK Then SetStatusForES()
        End If

    End Sub

    'изменение статуса ЭСВТ - этап 11 "Квитанция получена из ФНС России"
    Private Sub SetStatusForES()

        ' This local DataSet hides the form-level DS, so the procedure's result does not replace
        ' the rows shown in the grid.
        Dim DS As New DataSet

        Try

            ' The key is taken from the current grid row's hidden columns, so this must run before
            ' anything repositions the grid. STATUS_CHECK is sent as NULL.
            Dim odr As New SqlDataAdapter("EXECUTE U4512_ESVT_DETAILS_UPDATE_STATUS_FNS @BANK_ID	      = " & (CType(Current.Bank.ID, String)) & ", " & _
                                                "@FILE_ID          = " & _
                                                GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")) & "," & _
                                                " @NPP_ID           = " & _
                                                GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")) & "," & _
                                                " @STATUS_CHECK     = NULL," & _
                                                " @UID              = " & Current.User.UID & "," & _
                                                " @RC               = 0" _
                , gConString)

            odr.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            odr.Fill(DS)

            ' The procedure's RC is read from the first row of its first result table. An empty
            ' result makes Rows(0) throw, which is reported by the Catch below.
            Dim Ret As Integer = CInt(DS.Tables(0).Rows(0).Item("RC"))

            ' RC 0 refills the grid, which updates the label and buttons, and confirms the change.
            ' RC 10 and 15 show their own errors. Any other value shows nothing.
            Select Case Ret
                Case 0
                    '                 Update successfull
                    FillGrid(0, 0, False)
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Text)

                Case 10
                    MsgError("Ошибка при установке статуса ЭСВТ.", Text)

                Case 15
                    MsgError("Архивный файл не найден в базе данных.", Text)

            End Select

        Catch ex As Exception
            MsgError("Ошибка при коррекции информации в таблице 4512U_DETAILS." & vbNewLine & ex.Message.ToString, "Сообщение об ошибке")
            Exit Sub

        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Calls the delete procedure for the current row's FILE_ID and NPP_ID with the user's UID, and
    ''' reads RC from the first result row. Only RC 0 clears the stored path and sets DeleteReplyOK.
    ''' Errors and exceptions leave the flag False, so no status update follows.
    ''' </summary>
    Private Sub DeleteReplyFromDB()

        Dim DS As New DataSet

        Try

            Dim odr As New SqlDataAdapter("EXECUTE U4512_ESVT_DETAILS_DELETE_REPLY_FNS @BANK_ID	      = " & (CType(Current.Bank.ID, String)) & ", " & _
                                                "@FILE_ID          = " & _
                                                GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")) & "," & _
                                                " @NPP_ID           = " & _
                                                GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")) & "," & _
                                                " @UID              = " & Current.User.UID & "," & _
                                                " @RC               = 0" _
                , gConString)

            odr.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            odr.Fill(DS)

            Dim Ret As Integer = CInt(DS.Tables(0).Rows(0).Item("RC"))

            Select Case Ret
                Case 0
                    '                 Update successfull
                    strFULLNAME_FILE_FOR_DB = ""
                    DeleteReplyOK = True

                Case 10
                    MsgError("Ошибка при удалении из базы данных файла с квитанцией из ФНС России.", "Удаление из базы данных файла с квитанцией из ФНС России")

                Case 15
                    MsgError("Архивный файл не найден. Обновите список архивных файлов.", "Удаление из базы данных файла с квитанцией из ФНС России")

            End Select


        Catch ex As Exception
            MsgError("Ошибка при удалении из базы данных файла с квитанцией из ФНС России." & vbNewLine & ex.Message.ToString, "Сообщение об ошибке")
            Exit Sub
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The label text decides whether view and delete are available. Any code that clears the
    ''' label therefore disables both buttons, and any code that fills it enables both, delete only
    ''' for a user who is not an auditor.
    ''' </summary>
    Private Sub LblImageInDB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblImageInDB.TextChanged
        If LblImageInDB.Text.Trim.Length > 0 Then
            btnShowReplyInDB.Enabled = True
            btnDelReplyInDB.Enabled = Not Current.User.IsAUDIT
        Else
            btnShowReplyInDB.Enabled = False
            btnDelReplyInDB.Enabled = False
        End If
    End Sub

#End Region

#Region " Работаем с квитанциями ФНС "
    ''' <summary>
    ''' Opens Frm4512U_ESVT_KVIT modally and refills the list after it closes, so the grid shows the
    ''' database as it stands then.
    ''' </summary>
    Private Sub btnKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKVITOK.Click
        Dim FormKVITOK As New Frm4512U_ESVT_KVIT
        FormKVITOK.ShowDialog()

        FillGrid(0, 0, False)

    End Sub

#End Region

#Region " Обработка событий "
    ''' <summary>
    ''' Clears the grid and labels before validating. If CheckUslOtbora rejects the ranges, the grid
    ''' stays empty and the buttons stay disabled. Otherwise, the fill shows a message when nothing
    ''' is found.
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

        If CheckUslOtbora() = True Then
            FillGrid(0, 0, True)
        End If
    End Sub

    ''' <summary>
    ''' With every box empty, CheckUslOtbora passes, so the reselect sends NULL for all six filter
    ''' values.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbNUM_F_BEG.Text = ""
        tbNUM_F_END.Text = ""

        tbDATE_F_BEG.Text = ""
        tbDATE_F_END.Text = ""

        tbDATE_O_BEG.Text = ""
        tbDATE_O_END.Text = ""

        Call btnSelect_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Enter is consumed and focus moves to the next control in tab order, wrapping around at the
    ''' end.
    ''' </summary>
    Private Sub tbFindText_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbFindText.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only a click on a column header arms the repaint handler. Clicks on cells leave the
    ''' selection logic to CurrentCellChanged.
    ''' </summary>
    Private Sub GridDoc_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridDoc.MouseUp

        Dim hti As DataGrid.HitTestInfo

        hti = GridDoc.HitTest(e.X, e.Y)
        If hti.Type = DataGrid.HitTestType.ColumnHeader Then
            FlagForPaint = True
            CurrentColumn = hti.Column
        End If

    End Sub

    Private Sub tbDATE_F_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' On leaving the box, its text is passed to FormatInputDate, and the same happens for the
    ''' other three date boxes.
    ''' </summary>
    Private Sub tbDATE_F_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_BEG.LostFocus
        FormatInputDate(tbDATE_F_BEG, True)
    End Sub

    ''' <summary>
    ''' Each edit of a date box passes through FiltrInputDate. The number boxes use FiltrInputNumber
    ''' instead.
    ''' </summary>
    Private Sub tbDATE_F_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_F_BEG.TextChanged
        FiltrInputDate(tbDATE_F_BEG)
    End Sub

    Private Sub tbDATE_F_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_F_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_END.LostFocus
        FormatInputDate(tbDATE_F_END, True)
    End Sub

    Private Sub tbDATE_F_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_F_END.TextChanged
        FiltrInputDate(tbDATE_F_END)
    End Sub

    Private Sub tbNUM_F_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbNUM_F_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNUM_F_BEG.TextChanged
        FiltrInputNumber(tbNUM_F_BEG)
    End Sub

    Private Sub tbNUM_F_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbNUM_F_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNUM_F_END.TextChanged
        FiltrInputNumber(tbNUM_F_END)
    End Sub

    Private Sub tbDATE_O_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_O_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_O_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O_BEG.LostFocus
        FormatInputDate(tbDATE_O_BEG, True)
    End Sub

    Private Sub tbDATE_O_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_O_BEG.TextChanged
        FiltrInputDate(tbDATE_O_BEG)
    End Sub

    ''' <summary>
    ''' Unlike the other filter boxes, Enter here jumps back to tbNUM_F_BEG rather than following
    ''' tab order.
    ''' </summary>
    Private Sub tbDATE_O_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_O_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbNUM_F_BEG.Focus()
        End If
    End Sub

    Private Sub tbDATE_O_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O_END.LostFocus
        FormatInputDate(tbDATE_O_END, True)
    End Sub

    Private Sub tbDATE_O_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_O_END.TextChanged
        FiltrInputDate(tbDATE_O_END)
    End Sub

#End Region


End Class

' Displays the ES records of one archive file, chosen through the shared saveFILE_ID, in a
' read-only DataGrid. It lets the user edit each record's receipt status, note, receipt date and
' stored receipt file, or set one status on every record of the file. Load reads the archive file
' header first. If the file exists, FillGrid loads the detail rows into DS, applies the intFiltr
' status filter, rebuilds the ts column styles and re-selects a record by NPP_ID. Every move of
' the current cell runs FillFieldsCurEM, which fills the edit controls and copies any stored
' receipt into a temporary file that SaveEM sends back unless the user picks another file. All
' database calls share gConString, each successful write reloads the grid at the same NPP_ID, and
' audit users get the save, status and delete controls disabled.
Imports System.IO
Imports System.Data.SqlClient


Public Class Frm172U_ES_JOURNAL_DETAILS

    ''' <summary>
    ''' Set by the opener before the form is shown. Load, FillGrid and every write pass it as the
    ''' file key, and SaveEM converts it with CInt, so it has to hold an integer string.
    ''' </summary>
    Public Shared saveFILE_ID As String
    ''' <summary>
    ''' Set to True after any successful write (single save, bulk status or receipt delete) and
    ''' never reset here, so code outside the form can read it to learn that data changed.
    ''' </summary>
    Public Shared saveFlag_Update_OK As Boolean
    ''' <summary>
    ''' Reused by every FillGrid call, which clears and refills its column styles.
    ''' GetColNumberByName and PositionInGrid are always given it together with tsColumnsCount to
    ''' locate columns.
    ''' </summary>
    Dim ts As New System.Windows.Forms.DataGridTableStyle
    ''' <summary>
    ''' Counts the column styles added to ts by the last FillGrid. Only columns named in FillGrid's
    ''' Select Case are counted, so it can be lower than the column count of DS.
    ''' </summary>
    Dim tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Row count of the filtered DataView after the last load. Zero drives the empty-grid branches:
    ''' counter "0 / 0", disabled buttons and cleared fields.
    ''' </summary>
    Private GridDocCount As Integer = 0
    ''' <summary>
    ''' Passed into every column style and flipped by MnuColorOff. It also decides whether that menu
    ''' item reads "Включить" or "Отключить".
    ''' </summary>
    Private Priz_Color As Boolean = True
    ''' <summary>
    ''' Status filter: 0 shows all rows, 1 STATUS_CHECK = 0, 2 STATUS_CHECK = 1, and 3 a null
    ''' STATUS_CHECK. The SetFiltrEM_ methods set it before they reload.
    ''' </summary>
    Private intFiltr As Integer = 0
    ''' <summary>
    ''' Path of the temporary copy of the current row's stored receipt, which btnShowReplyInDB
    ''' opens. It is empty when the row has no receipt or writing the copy failed.
    ''' </summary>
    Private strFULLNAME_FILE_FROM_DB_TEMP As String = ""
    ''' <summary>
    ''' File whose bytes SaveEM sends as the receipt. It starts as the temporary copy, and Check
    ''' replaces it when tbReplyFile names an existing file. When empty, the receipt parameters are
    ''' left out of the update.
    ''' </summary>
    Private strFULLNAME_FILE_FOR_DB As String = ""
    ''' <summary>
    ''' Holds table "172U" from the last load. It also carries REPLY, which has no grid column, so
    ''' that value is read from here through CurRowInDS.
    ''' </summary>
    Private DS As New DataSet
    ''' <summary>
    ''' FlagForPaint and CurrentColumn are set by a header click in GridDoc_MouseUp. The next
    ''' GridDoc_Paint consumes them once to restore the record and column after the grid re-sorts.
    ''' </summary>
    Private FlagForPaint As Boolean = False
    Private CurrentColumn As Integer
    ''' <summary>
    ''' NPP_ID of the current row as last read by FillFieldsCurEM, or 0 when there is none. It is
    ''' used to find the record again after a sort or a colour switch.
    ''' </summary>
    Private CurrentNPP_ID As Integer

    Private Sub Frm4512_JOURNALD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The TabNotVisible page is destroyed so it never appears, and TabCurEM is shown first.
        TabFilter.SelectedTab = TabCurEM
        TabNotVisible.Dispose()

        ' The item order is the index mapping used throughout: 0 means sent and awaiting, 1 a
        ' non-acceptance receipt, 2 an acceptance receipt.
        Me.cmbStatus_Check.Items.Clear()
        Me.cmbStatus_Check.Items.Add("Отправлено (ожидает квитанции о принятии/непринятии)")
        Me.cmbStatus_Check.Items.Add("Получена квитанция о непринятии")
        Me.cmbStatus_Check.Items.Add("Получена квитанция о принятии")
        Me.cmbStatus_Check.SelectedIndex = -1
        ' Receipt buttons start disabled. TxtReplyFile_TextChanged and LblImageInDB_TextChanged
        ' enable them once a file is known.
        Me.btnShowReply.Enabled = False
        Me.btnDelReplyInDB.Enabled = False
        Me.btnShowReplyInDB.Enabled = False
        FillFieldsARJFile()
        ' FillFieldsARJFile closes and disposes the form when the archive file is missing.
        ' Returning here keeps FillGrid from touching disposed controls.
        If Me.IsDisposed Then Return
        ' No NPP_ID is known yet, so 0 is passed as the record to position on.
        FillGrid(0)

        'Если пользователь с правами только на просмотр, то         
        If BCCAS.Current.User.IsAUDIT Then
            Me.btnDelReplyInDB.Enabled = False
            Me.btnSave.Enabled = False
            Me.btnSaveStatusOK.Enabled = False
            Me.btnSaveStatusERROR.Enabled = False
            Me.btnSaveStatusNULL.Enabled = False
        End If

        Me.cmbStatus_Check.Focus()

    End Sub
    ''' <summary>
    ''' Reads the header of archive file saveFILE_ID for bank gBANK_ID and shows its number, date,
    ''' name and folder. Only the first returned row is used, and null columns show as empty text.
    ''' </summary>
    Private Sub FillFieldsARJFile()

        Dim dsFile As New DataSet

        Try
            dsFile.Clear()
            Dim SqlAdapterAccounts As New SqlClient.SqlDataAdapter("EXECUTE U172_ES_SELECT_BY_FILE_ID  " & _
                                                             "@BANK_ID   = @BANK_ID" & _
                                                             ",  @FILE      = @FILE" _
                                                             , gConString)
            SqlAdapterAccounts.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            SqlAdapterAccounts.SelectCommand.Parameters.AddWithValue("@FILE", saveFILE_ID)

            SqlAdapterAccounts.SelectCommand.CommandTimeout = gCommandTimeout
            SqlAdapterAccounts.Fill(dsFile)

            ' An empty result means the file no longer exists for this bank. The user is told, and
            ' the form closes and disposes itself, which Load detects through IsDisposed.
            If dsFile.Tables(0).Rows.Count <= 0 Then
                MsgError("Архивный файл не найден. Обновите список архивных файлов.", Me.Text)
                Me.Close()
                Me.Dispose(True)
                Return
            End If

            'Номер файла
            If IsDBNull(dsFile.Tables(0).Rows(0).Item("NUM_F")) Then
                Me.tbNUM_F.Text = ""
            Else
                Me.tbNUM_F.Text = dsFile.Tables(0).Rows(0).Item("NUM_F").ToString
            End If

            'Дата файла
            If IsDBNull(dsFile.Tables(0).Rows(0).Item("DATE_F")) Then
                Me.tbDATE_F.Text = ""
            Else
                Me.tbDATE_F.Text = Format(dsFile.Tables(0).Rows(0).Item("DATE_F"), "dd.MM.yyyy")
            End If
            'Наименование файла
            If IsDBNull(dsFile.Tables(0).Rows(0).Item("ARJFILENAME")) Then
                Me.tbFileName.Text = ""
            Else
                Me.tbFileName.Text = Trim(dsFile.Tables(0).Rows(0).Item("ARJFILENAME"))
            End If

            'Каталог нахождения файла
            If IsDBNull(dsFile.Tables(0).Rows(0).Item("ARJFILEPATH")) Then
                Me.tbFilePath.Text = ""
            Else
                Me.tbFilePath.Text = Trim(dsFile.Tables(0).Rows(0).Item("ARJFILEPATH"))
            End If

        Catch ex As Exception
            ' Any failure is only reported. The form stays open with whatever fields were filled
            ' before the error.
            MsgError("Ошибка чтения информации из таблицы U172_ES." & vbNewLine & _
                     ex.Message.ToString, Me.Text)
        Finally
            ' SqlDataAdapter.Fill opens a closed connection and closes it again on its own. The
            ' explicit Close keeps the shared gConString closed on every path, including after
            ' errors.
            gConString.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the detail rows of saveFILE_ID into DS and filters them by intFiltr. It then
    ''' rebuilds the column styles and the counter, tries to return to the record with NPP_ID pID,
    ''' and refreshes the edit fields and button states.
    ''' </summary>
    Private Sub FillGrid(ByVal pID As Integer)

        Dim SrcAdp As SqlDataAdapter

        Dim MyView As New DataView
        Dim MyStyle As ClsStyle4512U_JOURNALD       'Объявляем переменную данного класса для нужных столбцов в гриде


        Try

            ' Edit fields and labels are emptied first, so a failed query leaves no data from the
            ' previous row on screen.
            ClearFieldsCurEM()
            '-----------------------------------------------------------------------------------------------------
            Me.LbCount.Text = ""
            Me.LbNAMER.Text = ""    'Наименование Клиента Банка текущей строки
            Me.GridDocCount = 0

            Me.GridDoc.DataSource = Nothing
            Me.GridDoc.TableStyles.Clear()

            SrcAdp = New SqlDataAdapter("EXECUTE U172_ES_DETAILS_SELECT_BY_FILE_ID  " & _
                                        "@BANK_ID = @BANK_ID,  " & _
                                        "@FILE_ID = @FILE_ID" _
                                        , gConString)
            SrcAdp.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            SrcAdp.SelectCommand.Parameters.AddWithValue("@FILE_ID", saveFILE_ID)

            ' Clear drops the previous rows but keeps the "172U" table, so Fill does not append a
            ' second copy of every record.
            DS.Clear()
            SrcAdp.SelectCommand.CommandTimeout = gCommandTimeout
            SrcAdp.Fill(DS, "172U")
            MyView = DS.Tables(0).DefaultView
            '-----------------------------После вышеперечисленных действий нужно заполнить фильтр-----------------------------
            Select Case intFiltr
                Case 0
                    'Filtr
                    MyView.RowFilter = ""
                Case 1
                    'Filtr
                    MyView.RowFilter = "STATUS_CHECK = 0"
                Case 2
                    'Filtr
                    MyView.RowFilter = "STATUS_CHECK = 1"
                Case 3
                    'Filtr
                    MyView.RowFilter = "STATUS_CHECK Is Null"
            End Select

            '-----------------------------После вышеперечисленных действий нужно заполнить весь список-----------------------------
            Me.GridDoc.Enabled = True
            Me.GridDoc.DataSource = MyView
            tsColumnsCount = 0

            'Задаём ts
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ' A table style only takes effect when its MappingName equals the bound table's name,
            ' here "172U" from the Fill call above.
            ts.MappingName = MyView.Table.DataSet.Tables(0).TableName
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            ' A style object is created for every returned column, but only names listed below are
            ' added to ts. Any other column gets no style and is not shown.
            For ColNum As Integer = 0 To DS.Tables(0).Columns.Count - 1
                MyStyle = New ClsStyle4512U_JOURNALD()
                ' Each style receives Priz_Color, so a colour switch only becomes visible after
                ' this loop runs again.
                MyStyle.Style4512U_JOURNALD("STATUS_CHECK", GridDoc, Priz_Color)
                CType(MyStyle, DataGridTextBoxColumn).ReadOnly = True
                MyStyle.NullText = ""
                MyStyle.Alignment = HorizontalAlignment.Left

                Select Case DS.Tables(0).Columns(ColNum).ColumnName.Trim
                    ' Key and status-code columns get width 0. They stay in ts so GridDoc.Item can
                    ' read them by index, but the user cannot see them.
                    Case "BANK_ID"
                        MyStyle.HeaderText = ""
                        MyStyle.MappingName = "BANK_ID"
                        MyStyle.Width = 0
                        ts.GridColumnStyles.Add(MyStyle)
                        tsColumnsCount += 1
                    Case "NPP_ID"
                        MyStyle.HeaderText = ""
                        MyStyle.MappingName = "NPP_ID"
                        MyStyle.Width = 0
                        ts.GridColumnStyles.Add(MyStyle)
                        tsColumnsCount += 1
                    Case "RESIDENT_ID"
                        MyStyle.HeaderText = ""
                        MyStyle.MappingName = "RESIDENT_ID"
                        MyStyle.Width = 0
                        ts.GridColumnStyles.Add(MyStyle)
                        tsColumnsCount += 1
                    Case "PS_ID"
                        MyStyle.HeaderText = ""
                        MyStyle.MappingName = "PS_ID"
                        MyStyle.Width = 0
                        ts.GridColumnStyles.Add(MyStyle)
                        tsColumnsCount += 1
                    Case "N_PC"
                        MyStyle.HeaderText = "Номер" & vbNewLine & "УК"
                        MyStyle.MappingName = "N_PC"
                        MyStyle.Width = 140
                        MyStyle.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyStyle)
                        tsColumnsCount += 1
                    Case "NAMER"
                        'Наименование Клиента Банка  
                        MyStyle.HeaderText = "Наименование" & vbNewLine & "Клиента Банка"
                        MyStyle.MappingName = "NAMER"
                        MyStyle.Width = 320
                        MyStyle.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyStyle)
                        tsColumnsCount += 1
                    Case "ND"
                        MyStyle.HeaderText = "Имя" & vbNewLine & "файла" & vbNewLine & "ЭС"
                        MyStyle.MappingName = "ND"
                        MyStyle.Width = 250
                        MyStyle.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyStyle)
                        tsColumnsCount += 1
                    Case "STATUS_CHECK"
                        MyStyle.HeaderText = ""
                        MyStyle.MappingName = "STATUS_CHECK"
                        MyStyle.Width = 0
                        MyStyle.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(MyStyle)
                        tsColumnsCount += 1
                    Case "STATUS_CHECK_DESCR"
                        MyStyle.HeaderText = "Статус" & vbNewLine & "ЭС"
                        MyStyle.MappingName = "STATUS_CHECK_DESCR"
                        MyStyle.Width = 300
                        ts.GridColumnStyles.Add(MyStyle)
                        tsColumnsCount += 1
                    Case "PRIM"
                        MyStyle.HeaderText = "Примечание"
                        MyStyle.MappingName = "PRIM"
                        MyStyle.Width = 100
                        ts.GridColumnStyles.Add(MyStyle)
                        tsColumnsCount += 1
                    Case "DKOR"
                        'Дата корректировки
                        MyStyle.HeaderText = "Дата" & vbNewLine & "корректировки"
                        MyStyle.MappingName = "DKOR"
                        MyStyle.Width = 100
                        MyStyle.Alignment = HorizontalAlignment.Center
                        MyStyle.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(MyStyle)
                        tsColumnsCount += 1
                    Case "UID_NAME"
                        'Пользователь корректировщик
                        MyStyle.HeaderText = "Пользователь," & vbNewLine & "выполнявший" & vbNewLine & "корректировку"
                        MyStyle.MappingName = "UID_NAME"
                        MyStyle.Width = 120
                        MyStyle.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(MyStyle)
                        tsColumnsCount += 1
                    Case "REPLY_FILENAME"
                        MyStyle.HeaderText = "Имя" & vbNewLine & "файла" & vbNewLine & "квитанции"
                        MyStyle.MappingName = "REPLY_FILENAME"
                        MyStyle.Width = 250
                        MyStyle.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyStyle)
                        tsColumnsCount += 1
                    Case "D_REPLY"
                        MyStyle.HeaderText = "Дата" & vbNewLine & "формирования" & vbNewLine & "квитанции"
                        MyStyle.MappingName = "D_REPLY"
                        MyStyle.Width = 110
                        MyStyle.Alignment = HorizontalAlignment.Center
                        MyStyle.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(MyStyle)
                        tsColumnsCount += 1
                    Case "D_ES"
                        MyStyle.HeaderText = "Дата" & vbNewLine & "и время" & vbNewLine & "формирования ЭС"
                        MyStyle.MappingName = "D_ES"
                        MyStyle.Width = 110
                        MyStyle.Alignment = HorizontalAlignment.Center
                        MyStyle.Format = "dd.MM.yyyy HH:mm:ss"
                        ts.GridColumnStyles.Add(MyStyle)
                        tsColumnsCount += 1
                    Case "SIZE_ES"
                        MyStyle.HeaderText = "Размер" & vbNewLine & "в байтах" & vbNewLine & "ЭС"
                        MyStyle.MappingName = "SIZE_ES"
                        MyStyle.Width = 150
                        MyStyle.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(MyStyle)
                        tsColumnsCount += 1
                    Case "OPER"
                        MyStyle.HeaderText = "Идентификатор" & vbNewLine & "оператора"
                        MyStyle.MappingName = "OPER"
                        MyStyle.Width = 150
                        MyStyle.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyStyle)
                        tsColumnsCount += 1
                    Case "TEL_OPER"
                        MyStyle.HeaderText = "Телефон" & vbNewLine & "оператора"
                        MyStyle.MappingName = "TEL_OPER"
                        MyStyle.Width = 150
                        MyStyle.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyStyle)
                        tsColumnsCount += 1
                End Select
            Next

            ' ts is added again after the loop so the grid takes the freshly built column list.
            Me.GridDoc.TableStyles.Clear()
            Me.GridDoc.TableStyles.Add(ts)
            Me.GridDoc.Refresh()
            ' Count is taken from the DataView, so it reflects the filter. For example, 12 loaded
            ' rows with 4 accepted and intFiltr 1 give 4.
            Me.GridDocCount = MyView.Count()    'Это кол-во записей отобранных в dataview
            ' The counter is current position over total: row index 2 of 4 rows shows "3 / 4", and
            ' an empty view shows "0 / 0".
            Me.LbCount.Text = IIf(Me.GridDocCount = 0, "0", (CStr(CInt(Me.GridDoc.CurrentRowIndex) + 1)).ToString) & " / " & GridDocCount.ToString()
            'Выводим наименование Клиента Банка текущей строки грида
            Me.LbNAMER.Text = ""
            If Me.GridDocCount > 0 Then Me.LbNAMER.Text = IIf(Me.GridDocCount = 0, "", Me.GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString.Trim)
            ' PositionInGrid receives the NPP_ID column name and pID. Callers pass the NPP_ID of
            ' the row that was current before the reload, so that record can be selected again.
            Common.PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "NPP_ID", pID)

            ' Runs after positioning because it reads whichever row is current now.
            FillFieldsCurEM()

            ' Save, search and status buttons need at least one visible row.
            If Me.GridDocCount > 0 Then
                Me.btnSave.Enabled = True
                Me.btnFindUp.Enabled = True
                Me.btnFindDown.Enabled = True
                Me.btnSaveStatusOK.Enabled = True
                Me.btnSaveStatusERROR.Enabled = True
                Me.btnSaveStatusNULL.Enabled = True
            Else
                Me.btnSave.Enabled = False
                Me.btnFindUp.Enabled = False
                Me.btnFindDown.Enabled = False
                Me.btnSaveStatusOK.Enabled = False
                Me.btnSaveStatusERROR.Enabled = False
                Me.btnSaveStatusNULL.Enabled = False
            End If

            'Если пользователь с правами только на просмотр, то         
            If BCCAS.Current.User.IsAUDIT Then
                ' This audit check has to follow the row-count block, which would otherwise enable
                ' the write buttons again for audit users.
                Me.btnDelReplyInDB.Enabled = False
                Me.btnSave.Enabled = False
                Me.btnSaveStatusOK.Enabled = False
                Me.btnSaveStatusERROR.Enabled = False
                Me.btnSaveStatusNULL.Enabled = False
            End If

        Catch ex As Exception
            ' ex.ToString includes the stack trace, unlike the Message-only reports in the other
            ' methods.
            MsgError("Ошибка при отборе ЭС, включённых в запрос в ФТС России." & vbNewLine & _
                     ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub
    ''' <summary>
    ''' After a header click re-sorts the grid, the first paint moves the selection back to the
    ''' record with CurrentNPP_ID and to the clicked column. It then clears FlagForPaint so later
    ''' paints do nothing.
    ''' </summary>
    Private Sub GridDoc_Paint(sender As Object, e As PaintEventArgs) Handles GridDoc.Paint
        If FlagForPaint Then
            ' CurrentNPP_ID is 0 when no row was current. In that case only the column is
            ' restored.
            If CurrentNPP_ID > 0 Then
                Common.PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "NPP_ID", CurrentNPP_ID)
            End If
            Me.GridDoc.CurrentCell = New DataGridCell(Me.GridDoc.CurrentRowIndex, CurrentColumn)
            FlagForPaint = False
        End If
    End Sub
    ''' <summary>
    ''' Keeps the counter, client name and edit fields in step with every cell move, including moves
    ''' caused by sorting and searching.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        Me.LbCount.Text = IIf(Me.GridDocCount = 0, "0", (CStr(CInt(Me.GridDoc.CurrentRowIndex) + 1)).ToString) & " / " & GridDocCount.ToString()
        'Выводим наименование Клиента Банка текущей строки грида
        Me.LbNAMER.Text = If(Me.GridDocCount = 0, "", Me.GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString.Trim)
        FillFieldsCurEM()
    End Sub
    ''' <summary>
    ''' Copies the current row into the edit controls and records its NPP_ID. When the row has a
    ''' stored receipt, it writes the receipt to a temporary file and points both file-name fields
    ''' at it. With no current row it clears the controls.
    ''' </summary>
    Private Sub FillFieldsCurEM()
        Dim FileXML_Obyav_Name As String
        Dim ReplyRowsCount As Integer           'Размер массива для чтения/записи под FileReply из БД на диск

        ' Both file names are reset first, so a row without a stored receipt never keeps the
        ' previous row's temporary file.
        CurrentNPP_ID = 0
        strFULLNAME_FILE_FROM_DB_TEMP = ""
        strFULLNAME_FILE_FOR_DB = ""
        ' The row count is checked too: Mono's DataGrid reports row 0 on an empty view.
        If GridDoc.CurrentRowIndex >= 0 And GridDocCount > 0 Then
            CurrentNPP_ID = CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))

            'Статус ЭС
            If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK"))) = True Then
                ' Status code to combo index: null gives 0 (sent), "1" gives 1 (non-acceptance),
                ' "0" gives 2 (acceptance). Any other code leaves the previous selection in place.
                Me.cmbStatus_Check.SelectedIndex = 0
            Else
                Select Case GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString
                    Case "0"
                        Me.cmbStatus_Check.SelectedIndex = 2
                    Case "1"
                        Me.cmbStatus_Check.SelectedIndex = 1
                End Select
            End If

            'Примечание по ЭС
            Me.tbPrim.Text = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PRIM")).ToString

            'D_REPLY - Дата формирования квитанции
            If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))) = True Then
                ' The date is shown as dd.MM.yyyy, the text that SaveEM later hands to
                ' Common.Convert_DDdotMMdotYYYY_To_Date.
                tbD_REPLY.Text = ""
            Else
                tbD_REPLY.Text = Format(CDate(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))), "dd.MM.yyyy")
            End If

            If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PRIM"))) = True Then
                Me.tbPrim.Text = ""
            Else
                Me.tbPrim.Text = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PRIM")).ToString
            End If

            ' REPLY has no grid column, so the row is located in DS.Tables(0) by NPP_ID through
            ' CurRowInDS. The grid row index cannot be used because it counts rows of the sorted,
            ' filtered view, not of the table.
            If IsDBNull(DS.Tables(0).Rows(CurRowInDS(CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))).Item("REPLY")) = True Then
                Me.LblImageInDB.Text = ""
            Else
                Me.LblImageInDB.Text = "В базе данных есть файл с квитанцией из ФТС: "
                If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME"))) = True Then
                    ' A stored receipt without a file name is labelled "<без имени>.txt".
                    Me.LblImageInDB.Text &= "<без имени>.txt"
                Else
                    Me.LblImageInDB.Text &= GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString
                End If
            End If

            'Устанавливаем strFULLNAME_FILE_FROM_DB_TEMP в случае если у строки грида в базе по колонке REPLY находится файл который выведен в LblImageInDB.Text
            If IsDBNull(DS.Tables(0).Rows(CurRowInDS(CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))).Item("REPLY")) = False Then
                Dim FileReply As Byte()     'Объявляем переменную куда считаем из таблицы U172_ES во внутр. временный файл в колонке REPLY которая соотв. ЭС в грида

                ' The cell value is assigned straight to a Byte array, so REPLY has to come back
                ' as a binary column.
                FileReply = DS.Tables(0).Rows(CurRowInDS(CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))).Item("REPLY")
                ReplyRowsCount = FileReply.Length

                'Имя временного файла
                FileXML_Obyav_Name = BCCAS.SpecialDirectory.CreateTempFile(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString)
                ' CreateTempFile is given the stored receipt name. An empty result skips the write
                ' and leaves both file-name fields empty.
                If FileXML_Obyav_Name.Length <> 0 Then
                    'Создаём внешний файл на диске
                    Dim fs As FileStream = New FileStream(FileXML_Obyav_Name, FileMode.OpenOrCreate, FileAccess.Write)
                    'Пишем FileReply из таблицы U172_ES внутр. временный файл 
                    Try
                        ' On an IOException the method leaves at once, after Finally closes the
                        ' stream. Both file-name fields then stay empty, so neither show nor save
                        ' uses a partial file.
                        fs.Write(FileReply, 0, ReplyRowsCount)
                    Catch exp As IOException
                        MsgError("Ошибка при записи файла на диск. " & vbNewLine & _
                                 exp.Message & vbNewLine & _
                                 exp.Source.ToString, _
                                 "Сообщение об ошибке")
                        Exit Sub
                    Finally
                        fs.Close()
                    End Try

                    '------------------------------ Устанавливаем FileReply_FULLNAME ----------------------------

                    'Передаём имя временного файла в глобальную strFULLNAME_FILE_FROM_DB_TEMP (под каждый новый файл из бд новая txt)
                    strFULLNAME_FILE_FROM_DB_TEMP = FileXML_Obyav_Name

                    'Передаём имя временного файла в глобальную strFULLNAME_FILE_FOR_DB (будет изменяться на явно введённый файл в tbReplyFile при сохранении)
                    strFULLNAME_FILE_FOR_DB = FileXML_Obyav_Name

                End If
            End If
        Else
            ' Reached when there is no current row or the view is empty.
            ClearFieldsCurEM()
        End If

    End Sub
    ''' <summary>
    ''' Searches the unfiltered DS table row by row for NPP_ID and returns its position. If no row
    ''' matches, the loop ends without Return and the function yields 0, the Integer default.
    ''' </summary>
    Private Function CurRowInDS(ByVal NPP_ID As Integer) As Integer
        For i As Integer = 0 To DS.Tables(0).Rows.Count - 1
            If DS.Tables(0).Rows(i).Item("NPP_ID") = NPP_ID Then
                Return i
            End If
        Next
    End Function
    ''' <summary>
    ''' Emptying LblImageInDB also disables both stored-receipt buttons through
    ''' LblImageInDB_TextChanged.
    ''' </summary>
    Private Sub ClearFieldsCurEM()
        Me.cmbStatus_Check.SelectedIndex = -1
        Me.tbPrim.Text = ""
        Me.tbD_REPLY.Text = ""
        Me.tbReplyFile.Text = ""
        Me.LblImageInDB.Text = ""
    End Sub
    ''' <summary>
    ''' Validates the optional receipt path before a save. An empty box passes and keeps the current
    ''' strFULLNAME_FILE_FOR_DB; an existing file passes and replaces it. A missing file fails after
    ''' a beep and a message, and focus goes to the browse button.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        If Me.tbReplyFile.Text.Trim.Length > 0 Then
            If IO.File.Exists(Me.tbReplyFile.Text.Trim) = False Then
                Beep()
                MsgBox("Указанный файл с квитанцией из ФТС не найден.", MsgBoxStyle.Exclamation, Me.Text)
                Me.BtnFolderBrowser.Focus()
                Exit Function
            Else
                'Передаём имя файла в глобальную strFULLNAME_FILE_FOR_DB (будет изменено на явно введённый файл, который проверяется выше)
                strFULLNAME_FILE_FOR_DB = Me.tbReplyFile.Text.Trim
            End If
        End If
        Check = True

    End Function
    ''' <summary>
    ''' Turns the combo index into the code SaveEM expects: 1 gives "1" and 2 gives "0". Both 0
    ''' (sent) and -1 (nothing selected) give "NULL", which SaveEM stores as a database null.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim pSTATUS_CHECK As String = "NULL"

        Select Case Me.cmbStatus_Check.SelectedIndex
            Case 1
                pSTATUS_CHECK = "1"
            Case 2
                pSTATUS_CHECK = "0"
        End Select

        SaveEM(pSTATUS_CHECK)

    End Sub
    ''' <summary>
    ''' Bulk code "1" is the same non-acceptance code that combo index 1 produces.
    ''' </summary>
    Private Sub btnbtnSaveStatusERROR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusERROR.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭС статус НЕ ПРИНЯТО ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("1")
        End If
    End Sub
    ''' <summary>
    ''' Opens a file dialog for the receipt, filtered by the current row's ES file name and started
    ''' in gPathToES172U_KVIT when that folder exists. A chosen file goes into tbReplyFile, and its
    ''' first letter presets the status.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click

        Dim StrFilter As String = ""
        Dim StrFilterForND As String = ""
        Dim StrFilterForND_FromDB As String = ""

        If GridDoc.CurrentRowIndex >= 0 Then
            StrFilterForND = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "ND")).ToString
            ' Substring(1, IndexOf(".") - 1) drops the first character and everything from the
            ' first dot. For example, ND "X0001.xml" gives "*0001", which matches receipt names
            ' differing only in their first letter, such as F0001.TXT or E0001.TXT.
            StrFilterForND_FromDB = "*" & StrFilterForND.Substring(1, StrFilterForND.IndexOf(".") - 1)
            StrFilterForND = "*" & StrFilterForND.Substring(1, StrFilterForND.IndexOf(".") - 1)
            ' The filter string alternates description and pattern, separated by "|", and ends
            ' with an All files entry.
            StrFilter = "Text Format (" & StrFilterForND & ".TXT;" & StrFilterForND & ".RTF;" & StrFilterForND & ".XML;" & StrFilterForND_FromDB & ".TXT;" & StrFilterForND_FromDB & ".RTF;" & StrFilterForND_FromDB & ".XML)|" & StrFilterForND & ".TXT;" & StrFilterForND & ".RTF;" & StrFilterForND & ".XML" & StrFilterForND_FromDB & ".TXT;" & StrFilterForND_FromDB & ".RTF;" & StrFilterForND_FromDB & ".XML|All files (*.*)|*.*"
        Else
            ' Without a current row, the dialog offers every .TXT, .RTF and .XML file.
            StrFilter = "Text Format (*.TXT;*.RTF;*.XML)|*.TXT;*.RTF;*.XML|All files (*.*)|*.*"
        End If

        Me.OpenFileDialog1.Title = "Выбор файла с квитанцией из ФТС России "
        Me.OpenFileDialog1.Filter = StrFilter

        ' When the setting is blank or the folder is missing, InitialDirectory is left for the
        ' dialog to choose.
        If gPathToES172U_KVIT.ToString.Trim.Length > 0 Then
            If Directory.Exists(gPathToES172U_KVIT.ToString) Then
                Me.OpenFileDialog1.InitialDirectory = gPathToES172U_KVIT.ToString
            End If
        End If

        If Me.OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            If Me.OpenFileDialog1.FileName.Trim.Length > 0 Then
                Me.tbReplyFile.Text = Me.OpenFileDialog1.FileName.Trim
                AutoFillStatusEM() 'Автозаполнение статуса ЭС (если имя начинается на F - квитанция ПРИНЯТО, если имя начинается на E - квитанция НЕ ПРИНЯТО)
            End If
        End If
        Me.OpenFileDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' Only the file name is inspected, not its folder. A path ending in F0001.TXT selects the
    ''' acceptance item, one ending in E0001.TXT the non-acceptance item, and any other first letter
    ''' clears the selection. Text of one character or less changes nothing.
    ''' </summary>
    Private Sub AutoFillStatusEM()
        'Автозаполнение статуса ЭС (если имя начинается на F - квитанция ПРИНЯТО, если имя начинается на E - квитанция НЕ ПРИНЯТО)
        If Me.tbReplyFile.Text.Trim.Length > 1 Then
            Select Case Path.GetFileName(Me.tbReplyFile.Text.Trim).Substring(0, 1)
                Case "F" 'квитанция ПРИНЯТО
                    Me.cmbStatus_Check.SelectedIndex = cmbStatus_Check.FindStringExact("Получена квитанция о принятии")
                Case "E" 'квитанция НЕ ПРИНЯТО
                    Me.cmbStatus_Check.SelectedIndex = cmbStatus_Check.FindStringExact("Получена квитанция о непринятии")
                Case Else
                    Me.cmbStatus_Check.SelectedIndex = -1
            End Select
        End If
    End Sub
    ''' <summary>
    ''' btnShowReply is enabled only while tbReplyFile names a file that exists at that moment, and
    ''' every edit checks the disk again.
    ''' </summary>
    Private Sub TxtReplyFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbReplyFile.TextChanged
        Me.btnShowReply.Enabled = False
        If Me.tbReplyFile.Text.Trim.Length > 0 Then
            If IO.File.Exists(Me.tbReplyFile.Text.Trim) Then
                Me.btnShowReply.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens only the temporary copy written by FillFieldsCurEM, so nothing happens for a row with
    ''' no stored receipt or a failed write.
    ''' </summary>
    Private Sub btnShowReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReplyInDB.Click
        If strFULLNAME_FILE_FROM_DB_TEMP.Trim.Length > 0 Then ShowByViewerFromReestr(strFULLNAME_FILE_FROM_DB_TEMP.Trim, Me.Handle, False)
    End Sub
    ''' <summary>
    ''' Code "0" is the acceptance status, the same value that combo index 2 produces.
    ''' </summary>
    Private Sub btnSaveStatusOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusOK.Click

        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭС статус ПРИНЯТО ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("0")
        End If

    End Sub
    ''' <summary>
    ''' SetStatusForAllEM turns "NULL" into a database null, which puts every record of the file
    ''' back in the sent state.
    ''' </summary>
    Private Sub btnSaveStatusNULL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusNULL.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭС статус ОТПРАВЛЕНО ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("NULL")
        End If
    End Sub
    ''' <summary>
    ''' A search needs a current row and non-empty text. With empty text, focus returns to
    ''' tbFindText instead.
    ''' </summary>
    Private Sub btnFindDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDown.Click
        If GridDoc.CurrentRowIndex >= 0 Then
            If Me.tbFindText.Text.Trim.Length = 0 Then
                MsgBox("Контекст поиска не указан.", vbInformation, "Поиск УК в списке")
                Me.tbFindText.Focus()
                Exit Sub
            Else
                MakeFind(True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same checks as btnFindDown, but searching upwards.
    ''' </summary>
    Private Sub btnFindUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindUp.Click
        If GridDoc.CurrentRowIndex >= 0 Then
            If Me.tbFindText.Text.Trim.Length = 0 Then
                MsgBox("Контекст поиска не указан.", vbInformation, "Поиск УК в списке")
                Me.tbFindText.Focus()
                Exit Sub
            Else
                MakeFind(False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Moves the current cell to the N_PC column first, so Common.FindInColNew searches that column
    ''' from the current row, downwards when dirDown is True. A False result shows a not-found
    ''' message.
    ''' </summary>
    Private Sub MakeFind(ByVal dirDown As Boolean)
        Dim ColNumN_PC As Integer = 0

        ColNumN_PC = GetColNumberByName(ts, tsColumnsCount, "N_PC")
        If Me.GridDoc.CurrentCell.ColumnNumber <> ColNumN_PC Then
            Me.GridDoc.CurrentCell = New DataGridCell(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "N_PC"))
        End If

        Dim CurColumn As Integer = Me.GridDoc.CurrentCell.ColumnNumber

        If Common.FindInColNew(CurColumn, GridDoc, GridDocCount, Me.tbFindText.Text, dirDown, False) = False Then
            MsgBox("Информация не найдена." & vbNewLine & "Проверьте контекст поиска.", vbInformation, "Поиск УК в списке")
        End If

    End Sub
    Private Sub btnDelReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelReplyInDB.Click
        If BCCAS.Message.Question("Вы действительно хотите удалить из базы данных файл с квитанцией из ФТС России?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            DeleteReplyFromDB()
        End If
    End Sub
    ''' <summary>
    ''' Removes the stored receipt of the current row through U172_ES_DETAILS_DELETE_REPLY. The
    ''' outcome is the RC value in the first returned row: 0 means success, 10 failure, and 15 a
    ''' missing archive file.
    ''' </summary>
    Private Sub DeleteReplyFromDB()
        Dim dsRes As New DataSet

        Try
            dsRes.Clear()
            Dim myAdapter As New SqlClient.SqlDataAdapter("EXECUTE U172_ES_DETAILS_DELETE_REPLY @BANK_ID          = @BANK_ID" & _
                                                          ", @FILE_ID          = @FILE_ID" & _
                                                          ", @NPP_ID           = @NPP_ID," & _
                                                          " @UID              = @UID," & _
                                                          " @RC               = 0" _
                                                         , gConString)
            myAdapter.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            myAdapter.SelectCommand.Parameters.AddWithValue("@FILE_ID", saveFILE_ID)
            myAdapter.SelectCommand.Parameters.AddWithValue("@NPP_ID", GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
            myAdapter.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)

            myAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            myAdapter.Fill(dsRes)
            ' The procedure has to return a result set with an RC column. The literal @RC = 0 in
            ' the command text only supplies an input value.
            Dim resQuery As Integer = dsRes.Tables(0).Rows(0).Item("RC")

            Select Case resQuery
                Case 0
                    saveFlag_Update_OK = True
                    ' Reloading at the same NPP_ID re-reads REPLY, which is now null, so
                    ' FillFieldsCurEM empties the label and the temporary file names.
                    FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
                    ' Also cleared after the reload, so the next save sends no receipt file.
                    strFULLNAME_FILE_FOR_DB = ""
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, "Удаление из базы данных файла с квитанцией из ФТС России")
                Case 10
                    MsgError("Ошибка при удалении из базы данных файла с квитанцией из ФТС России.", "Удаление из базы данных файла с квитанцией из ФТС России")
                    Exit Sub
                Case 15
                    MsgError("Архивный файл не найден. Обновите список архивных файлов.", "Удаление из базы данных файла с квитанцией из ФТС России")
                    Exit Sub
            End Select

        Catch ex As Exception

            MsgError("Ошибка при удалении из базы данных файла с квитанцией из ФТС России." & vbNewLine & _
                     ex.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes the current row's status, note, receipt date and, when one is known, the receipt file
    ''' through U172_ES_DETAILS_UPDATE. On success it reloads the grid at the same NPP_ID.
    ''' </summary>
    Private Sub SaveEM(ByVal pSTATUS_CHECK As String)
        Dim dsRes As New DataSet
        Dim curCommand As SqlCommand
        Dim recsaff As Integer
        ' Holds the receipt bytes. It is resized and sent only when strFULLNAME_FILE_FOR_DB is
        ' set.
        Dim FileReplyForDb(0) As Byte

        ' Check may replace strFULLNAME_FILE_FOR_DB with the user's chosen file, so it has to run
        ' before that name is read below.
        If Check() = True Then

            'Если в гриде выбрана строка (с квитанцией), содержимое которой не обновляется при изменении в UI контролов, то
            If strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
                'Читаем файл на диске, подлежащий сохранению в базу данных
                Dim fs As FileStream = New FileStream(strFULLNAME_FILE_FOR_DB.Trim, FileMode.OpenOrCreate, FileAccess.Read)
                ' ReDim to Length - 1 gives exactly Length bytes. An empty file gives upper bound
                ' -1, which is an empty array.
                ReDim FileReplyForDb(fs.Length - 1)
                Try
                    fs.Read(FileReplyForDb, 0, fs.Length)
                Catch exp As IOException
                    ' A read error aborts the whole save, so nothing is written to the database.
                    FileReplyForDb = Nothing
                    MsgError("Ошибка при чтении файла с квитанцией из ФТС:" & vbNewLine & _
                             strFULLNAME_FILE_FOR_DB.Trim & vbNewLine & _
                             exp.Message.ToString & vbNewLine & _
                             exp.Source.ToString, _
                             "Чтение файла с квитанцией из ФТС.")
                    Exit Sub
                Finally
                    fs.Close()
                End Try
            End If

            Try
                ' ExecuteNonQuery needs an open connection, unlike the adapters used elsewhere, so
                ' the connection is opened here and closed in Finally.
                gConString.Open()
                curCommand = New SqlCommand
                curCommand.CommandType = CommandType.StoredProcedure
                curCommand.CommandText = "U172_ES_DETAILS_UPDATE"
                curCommand.Connection = gConString

                ' @RC is an output parameter that the procedure fills; it is read after
                ' ExecuteNonQuery.
                curCommand.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
                curCommand.Parameters.Add(New SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
                curCommand.Parameters.Add(New SqlParameter("@UID", BCCAS.Current.User.UID))
                curCommand.Parameters.Add(New SqlParameter("@FILE_ID", CInt(saveFILE_ID)))
                curCommand.Parameters.Add(New SqlParameter("@NPP_ID", CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))))

                ' "NULL" becomes DBNull, and any other value is converted with CInt; for example,
                ' "0" becomes 0.
                If pSTATUS_CHECK.Trim = "NULL" Then
                    curCommand.Parameters.Add(New SqlParameter("@STATUS_CHECK", DBNull.Value))
                Else
                    curCommand.Parameters.Add(New SqlParameter("@STATUS_CHECK", CInt(pSTATUS_CHECK)))
                End If
                ' A blank note is stored as null rather than as an empty string.
                curCommand.Parameters.Add(New SqlParameter("@PRIM", IIf(Me.tbPrim.Text.Trim.Length = 0, DBNull.Value, Me.tbPrim.Text.Trim)))

                ' With no date text, the @D_REPLY parameter is not added at all.
                If Me.tbD_REPLY.Text.Trim.Length > 0 Then
                    curCommand.Parameters.Add(New SqlParameter("@D_REPLY", Common.Convert_DDdotMMdotYYYY_To_Date(Me.tbD_REPLY.Text.Trim)))
                End If

                If strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then ' В случае если в строке грида, с которой мы работаем, был выбран новый файл - пишем его вместо старого
                    ' Only the file name part is stored: a path ending in F0001.TXT is stored as
                    ' F0001.TXT.
                    curCommand.Parameters.Add(New SqlParameter("@REPLY_FILENAME", System.IO.Path.GetFileName(strFULLNAME_FILE_FOR_DB.Trim)))
                    curCommand.Parameters.Add(New SqlParameter("@REPLY", FileReplyForDb))
                End If

                curCommand.ExecuteNonQuery()
                recsaff = curCommand.Parameters("@RC").Value
                ' Codes 10 and 15 report an error and leave the grid as it is. Only 0 reloads and
                ' confirms, and any other code shows nothing.
                Select Case recsaff
                    Case 10
                        MsgError("Ошибка при обновлении ЭС.", Me.Text)
                        Exit Sub
                    Case 15
                        MsgError("ЭС не найдено. Обновите список.", Me.Text)
                        Exit Sub
                    Case 0
                        saveFlag_Update_OK = True
                        FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
                        MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                End Select

            Catch ex As Exception
                MsgError("Ошибка при коррекции информации в таблице U172_ES_DETAILS." & vbNewLine & _
                         ex.ToString(), Me.Text)
            Finally
                gConString.Close()
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Sets one status on every ES of archive file saveFILE_ID in a single call to
    ''' U172_ES_DETAILS_UPDATE_STATUS, which takes no NPP_ID. The outcome comes from the RC column
    ''' of the first result row.
    ''' </summary>
    Private Sub SetStatusForAllEM(ByVal pSTATUS_CHECK As String)
        Dim dsRes As New DataSet

        Try
            dsRes.Clear()
            Dim myAdapter As New SqlClient.SqlDataAdapter("EXECUTE U172_ES_DETAILS_UPDATE_STATUS @BANK_ID          = @BANK_ID" & _
                                                          ", @FILE_ID          = @FILE_ID" & _
                                                          ", @STATUS_CHECK     = @STATUS_CHECK" & _
                                                          ", @UID              = @UID" & _
                                                          ", @RC               = 0" _
                                                         , gConString)
            myAdapter.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            myAdapter.SelectCommand.Parameters.AddWithValue("@FILE_ID", saveFILE_ID)
            If pSTATUS_CHECK.Trim = "NULL" Then
                myAdapter.SelectCommand.Parameters.AddWithValue("@STATUS_CHECK", DBNull.Value)
            Else
                myAdapter.SelectCommand.Parameters.AddWithValue("@STATUS_CHECK", CInt(pSTATUS_CHECK))
            End If
            myAdapter.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)

            myAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            myAdapter.Fill(dsRes)
            Dim resQuery As Integer = dsRes.Tables(0).Rows(0).Item("RC")

            Select Case resQuery
                Case 0
                    saveFlag_Update_OK = True
                    ' The grid is reloaded at the current NPP_ID, so the user stays on the same
                    ' record after all statuses change.
                    FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                Case 10
                    MsgError("Ошибка при установке статуса всем ЭС.", Me.Text)
                    Exit Sub
                Case 15
                    MsgError("Архивный файл не найден в базе данных.", Me.Text)
                    Exit Sub
            End Select

        Catch ex As Exception

            MsgError("Ошибка при коррекции информации в таблице U172_ES_DETAILS." & vbNewLine & _
                     ex.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub
    Private Sub CntMnu172U_JOURNALD_Popup(sender As Object, e As EventArgs) Handles CntMnu172U_JOURNALD.Popup
        'Устанавливаем доступность пунктов меню и текст пункта цвета в зависимости от состояния переменной Priz_Color
        MnuSaveStatusOK.Enabled = False
        MnuSaveStatusERROR.Enabled = False
        MnuSaveStatusNULL.Enabled = False
        ' The bulk status items need a current row. The audit check below runs afterwards, so it
        ' overrides this.
        If Me.GridDoc.CurrentRowIndex >= 0 Then
            MnuSaveStatusOK.Enabled = True
            MnuSaveStatusERROR.Enabled = True
            MnuSaveStatusNULL.Enabled = True
        End If

        'Если пользователь с правами только на просмотр, то         
        If BCCAS.Current.User.IsAUDIT Then
            MnuSaveStatusOK.Enabled = False
            MnuSaveStatusERROR.Enabled = False
            MnuSaveStatusNULL.Enabled = False
        End If

        MnuColor.Enabled = True
        ' The item text names the action a click will perform: "Включить" while colouring is off,
        ' "Отключить" while it is on.
        If Not Priz_Color Then
            MnuColorOff.Text = "Включить"
        Else
            MnuColorOff.Text = "Отключить"
        End If
    End Sub
    Private Sub MnuShowLeg_Click(sender As Object, e As EventArgs) Handles MnuShowLeg.Click
        Dim Fr4512_Leg As New FrmLegenda4512U_JOURNAL_DETAILS("ЭС")
        Fr4512_Leg.ShowDialog()
    End Sub
    ''' <summary>
    ''' The flag changes and the grid is reloaded, so the column styles are rebuilt with the new value.
    ''' </summary>
    Private Sub MnuColorOff_Click(sender As Object, e As EventArgs) Handles MnuColorOff.Click
        'Смена цвета
        Priz_Color = Not Priz_Color
        ' CurrentNPP_ID keeps the user on the same record after the reload.
        FillGrid(CurrentNPP_ID)

    End Sub
    Private Sub MnuSaveStatusOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveStatusOK.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭС статус ПРИНЯТО ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("0")
        End If
    End Sub
    Private Sub MnuSaveStatusERROR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveStatusERROR.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭС статус НЕ ПРИНЯТО ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("1")
        End If
    End Sub
    Private Sub MnuSaveStatusNULL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveStatusNULL.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭС статус ОТПРАВЛЕНО ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("NULL")
        End If
    End Sub
    Private Sub MnuFiltrAllEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrAllEM.Click
        SetFiltrEM_All()
    End Sub
    ''' <summary>
    ''' Each SetFiltrEM_ method sets intFiltr and the grid caption, then reloads at the current
    ''' record's NPP_ID, or at 0 when no row is current. Showing all rows also hides the caption.
    ''' </summary>
    Private Sub SetFiltrEM_All()
        Me.intFiltr = 0
        Me.GridDoc.CaptionVisible = False
        Me.GridDoc.CaptionText = ""
        If Me.GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(CInt(Me.GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))
        Else
            FillGrid(0)
        End If
    End Sub
    ''' <summary>
    ''' Filter 1 keeps rows with STATUS_CHECK 0, the acceptance code.
    ''' </summary>
    Private Sub SetFiltrEM_StatusOK()
        Me.intFiltr = 1
        Me.GridDoc.CaptionVisible = True
        Me.GridDoc.CaptionText = " фильтр -> Получена квитанция о принятии ЭС"
        If Me.GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(CInt(Me.GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))
        Else
            FillGrid(0)
        End If
    End Sub
    Private Sub MnuFiltrGTD_StatusOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrEM_StatusOK.Click
        SetFiltrEM_StatusOK()
    End Sub
    ''' <summary>
    ''' Filter 2 keeps rows with STATUS_CHECK 1, the non-acceptance code.
    ''' </summary>
    Private Sub SetFiltrEM_StatusERROR()
        Me.intFiltr = 2
        Me.GridDoc.CaptionVisible = True
        Me.GridDoc.CaptionText = " фильтр -> Получена квитанция о непринятии ЭС"
        If Me.GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(CInt(Me.GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))
        Else
            FillGrid(0)
        End If
    End Sub
    Private Sub MnuFiltrEM_StatusERROR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrEM_StatusERROR.Click
        SetFiltrEM_StatusERROR()
    End Sub
    ''' <summary>
    ''' Filter 3 keeps rows with a null STATUS_CHECK, which are sent and still awaiting a receipt.
    ''' </summary>
    Private Sub SetFiltrEM_StatusNULL()
        Me.intFiltr = 3
        Me.GridDoc.CaptionVisible = True
        Me.GridDoc.CaptionText = " фильтр -> ЭС отправлено (ожидает квитанции о принятии/непринятии)"
        If Me.GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(CInt(Me.GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))
        Else
            FillGrid(0)
        End If
    End Sub
    Private Sub MnuFiltrGTD_StatusNULL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrEM_StatusNULL.Click
        SetFiltrEM_StatusNULL()
    End Sub
    Private Sub LblImageInDB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblImageInDB.TextChanged
        ' The label is non-empty exactly when the current row has a stored receipt, so it drives
        ' both buttons; audit users never get delete.
        If Me.LblImageInDB.Text.Trim.Length > 0 Then
            Me.btnShowReplyInDB.Enabled = True
            Me.btnDelReplyInDB.Enabled = Not BCCAS.Current.User.IsAUDIT
        Else
            Me.btnShowReplyInDB.Enabled = False
            Me.btnDelReplyInDB.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Opens Frm172U_ES_KVIT modally and reloads afterwards at the current NPP_ID, so the grid
    ''' shows the database as it stands once the dialog closes.
    ''' </summary>
    Private Sub btnKVITOK_Click(sender As Object, e As EventArgs) Handles btnKVITOK.Click

        Dim frmKVIT As New Frm172U_ES_KVIT
        frmKVIT.ShowDialog()

        If Me.GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(CInt(Me.GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))
        Else
            FillGrid(0)
        End If

    End Sub
    Private Sub MnuKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuKVITOK.Click
        ' The menu item reuses the button's handler through PerformClick.
        btnKVITOK.PerformClick()
    End Sub
    ''' <summary>
    ''' Enter moves from the date to the status combo. Together with tbPrim_KeyDown and
    ''' cmbStatus_Check_KeyDown, this gives the order note, date, status, then the next tab stop.
    ''' </summary>
    Private Sub tbD_REPLY_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.cmbStatus_Check.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Common.FormatInputDate reformats the date when focus leaves the box, while the TextChanged
    ''' handler passes each edit to Common.FiltrInputDate.
    ''' </summary>
    Private Sub tbD_REPLY_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY.LostFocus
        Common.FormatInputDate(tbD_REPLY, True)
    End Sub
    Private Sub tbD_REPLY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY.TextChanged
        Common.FiltrInputDate(tbD_REPLY)
    End Sub
    ''' <summary>
    ''' Shows the file named in tbReplyFile, which is a file on disk rather than the stored copy.
    ''' </summary>
    Private Sub btnShowReply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReply.Click
        ShowByViewerFromReestr(Me.tbReplyFile.Text.Trim, Me.Handle, False)
    End Sub
    ''' <summary>
    ''' SelectNextControl moves forward in tab order, stopping only at tab stops, entering nested
    ''' containers and wrapping at the end.
    ''' </summary>
    Private Sub cmbStatus_Check_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbStatus_Check.KeyDown
        If e.KeyCode = Keys.Enter Then
            'Переход на следующий контрол вводом Enter    
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPrim_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPrim.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.tbD_REPLY.Focus()
        End If
    End Sub
    Private Sub tbFindText_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbFindText.KeyDown
        If e.KeyCode = Keys.Enter Then
            'Переход на следующий контрол вводом Enter
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)

        End If
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        'Закрываем форму
        Me.Close()
    End Sub
    ''' <summary>
    ''' Only a click on a column header, which sorts the grid, sets FlagForPaint. The clicked column
    ''' index is kept so GridDoc_Paint can put the current cell back in it.
    ''' </summary>
    Private Sub GridDoc_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridDoc.MouseUp

        Dim Grid As DataGrid = CType(sender, DataGrid)
        Dim hti As DataGrid.HitTestInfo
        hti = Grid.HitTest(e.X, e.Y)
        If hti.Type = DataGrid.HitTestType.ColumnHeader Then
            FlagForPaint = True
            CurrentColumn = hti.Column
        End If
    End Sub

End Class

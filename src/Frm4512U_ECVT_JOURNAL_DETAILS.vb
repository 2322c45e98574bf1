' Shows the records of one archive file of ЭКВТ, picked by the shared saveFILE_ID, in a grid and
' lets the user set the receipt status, note, receipt date and receipt file of the selected
' record, or set one status for the whole file. Load reads the file header, then FillGrid loads
' the records into the form-level DataSet, builds the grid style and filters the view by intFiltr.
' Each row change runs FillFieldsCurEM, which copies the row into the edit fields and writes any
' stored receipt to a temp file that a later save can send back. SaveEM, SetStatusForAllEM and
' DeleteReplyFromDB call stored procedures over the shared gConString, check a return code and on
' success call FillGrid again with the current NPP_ID so the same record stays selected. Audit
' users get the save, status and delete controls disabled.
Imports System
Imports BCCAS
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Drawing

Public Class Frm4512U_ECVT_JOURNAL_DETAILS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Id of the archive file whose records the form shows; it is Shared, so the caller sets it
    ''' before the form loads, and every query here sends it, converted to Integer in SaveEM and as
    ''' the string itself elsewhere.
    ''' </summary>
    Public Shared saveFILE_ID As String

    ''' <summary>
    ''' Set to True after each successful save, delete or bulk status change; nothing in this form
    ''' sets it back to False.
    ''' </summary>
    Public Shared saveFlag_Update_OK As Boolean  'Флаг сигнализирует об удачном изменении данных в базе
    ''' <summary>
    ''' One table style reused by every FillGrid call: its column styles are cleared and rebuilt
    ''' each time, and it is passed with tsColumnsCount to every lookup of a column by name.
    ''' </summary>
    Private ts As New DataGridTableStyle
    ''' <summary>
    ''' Number of column styles added to ts in the last FillGrid; hidden key columns count too,
    ''' since they are added with width 0.
    ''' </summary>
    Private tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Rows in the filtered DataView, not in the whole table, so the counter and the enabling of
    ''' buttons follow the current filter.
    ''' </summary>
    Private GridDocCount As Integer = 0
    ''' <summary>
    ''' Colouring flag passed to each column style; the context menu flips it and repaints the grid.
    ''' </summary>
    Private Priz_Color As Boolean = True

    ''' <summary>
    ''' Row filter code read by FillGrid: 0 shows all rows, 1 rows with STATUS_CHECK = 0 (acceptance
    ''' receipt), 2 rows with STATUS_CHECK = 1 (non-acceptance receipt), 3 rows whose STATUS_CHECK
    ''' is null (sent, waiting).
    ''' </summary>
    Private intFiltr As Integer = 0

    ''' <summary>
    ''' Read only by the button that shows the stored receipt; that button is enabled only while the
    ''' current row holds a receipt, and for such a row FillFieldsCurEM has just rewritten this path
    ''' unless the disk write failed.
    ''' </summary>
    Private strFULLNAME_FILE_FROM_DB_TEMP As String = "" ' как попал файл с распечаткой в временную папку не должен быть пустым (как бы NOT NULL)

    ''' <summary>
    ''' Path of the file SaveEM uploads as the receipt: FillFieldsCurEM points it at the temp copy
    ''' of the stored receipt, and Check replaces it with the file the user picked, so a picked file
    ''' wins and a row with a stored receipt re-sends that receipt on save.
    ''' </summary>
    Private strFULLNAME_FILE_FOR_DB As String = ""

    ''' <summary>
    ''' Form-level data behind the grid; FillGrid clears and refills it. The methods that only call
    ''' procedures declare their own local DS, which shadows this one, so their result sets never
    ''' touch the grid data.
    ''' </summary>
    Dim DS As New DataSet() ' Это наш источник данных.

    ''' <summary>
    ''' Set by a click on a column header (a sort) and consumed by the next Paint, so the selection
    ''' is restored once after each sort.
    ''' </summary>
    Private FlagForPaint As Boolean = False
    ''' <summary>
    ''' Column of the clicked header, put back as the current cell column after the sort.
    ''' </summary>
    Private CurrentColumn As Int32
    ''' <summary>
    ''' NPP_ID of the row last shown by FillFieldsCurEM, 0 when no row is current; Paint uses it to
    ''' find the same record after a sort reorders the rows.
    ''' </summary>
    Private CurrentNPP_ID As Int32
    ' Обработчик события, когда кончается раскрашивание грида надо спозиционироваться
    ' на выделенном уведомлении и сделать ячейку редактируемой
    Private Sub GridDoc_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridDoc.Paint
        ' A sort by header click reorders the view while the grid keeps the same row index, so the
        ' selected record moves; this runs after the repaint, looks the record up again by NPP_ID
        ' and puts the current cell back on the clicked column. A zero id, meaning no row was
        ' current, skips the lookup.
        If FlagForPaint Then
            ' перейдем на позицию данной ЭКВТ списка
            If CurrentNPP_ID > 0 Then
                PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "NPP_ID", CurrentNPP_ID)
            End If
            GridDoc.CurrentCell = New DataGridCell(GridDoc.CurrentRowIndex, CurrentColumn)
            FlagForPaint = False
        End If
    End Sub

    Private Sub Frm4512_JOURNALD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TabFilter.SelectedTab = TabCurEM

        ' Disposing the tab page at load removes it from the tab control for the life of the form.
        TabNotVisible.Dispose()

        ' Заполняем комбобокс по статусам
        cmbStatus_Check.Items.Clear()
        ' Item order is a contract used elsewhere: index 0 is sent (STATUS_CHECK null), 1 is
        ' non-acceptance (1), 2 is acceptance (0). FillFieldsCurEM and btnSave_Click map by these
        ' indexes, so reordering the items changes the saved status.
        cmbStatus_Check.Items.Add("Отправлено (ожидает квитанции о принятии/непринятии)")
        cmbStatus_Check.Items.Add("Получена квитанция о непринятии")
        cmbStatus_Check.Items.Add("Получена квитанция о принятии")
        cmbStatus_Check.SelectedIndex = -1

        ' The three receipt buttons start disabled; the TextChanged handlers of tbReplyFile and
        ' LblImageInDB turn them on once there is something to show.
        btnShowReply.Enabled = False
        btnDelReplyInDB.Enabled = False
        btnShowReplyInDB.Enabled = False

        ' FillFieldsARJFile closes and disposes the form when the archive file is missing, so the
        ' IsDisposed check stops Load before FillGrid touches disposed controls.
        FillFieldsARJFile()
        If Me.IsDisposed Then Exit Sub
        ' 0 is passed as the record to position on, since nothing has been selected yet.
        FillGrid(0)

        ' Текущее ЭКВТ - Редактировать можно только одно поле.
        If BCCAS.Current.User.IsAUDIT = True Then
            ' Audit users get the write buttons off after the grid is filled, whatever FillGrid
            ' set for them.
            btnDelReplyInDB.Enabled = False
            Me.btnSave.Enabled = False
            Me.btnSaveStatusOK.Enabled = False
            Me.btnSaveStatusERROR.Enabled = False
            Me.btnSaveStatusNULL.Enabled = False
        End If

        cmbStatus_Check.Focus()

    End Sub

    ' Чтение информации по архивному файлу
    Private Sub FillFieldsARJFile()
        ' Reads the header of the archive file (number, date, archive name and path) into the text
        ' boxes. The local DS shadows the form's DataSet, so the grid data is untouched. When the
        ' procedure returns no row the form closes and disposes itself and Load checks for that;
        ' on an exception only a message is shown and the form stays open with whatever fields
        ' were already set.
        Dim DS As New DataSet()
        Dim DA As SqlDataAdapter

        Try
            '--------------------------------------------------------------------
            DS.Clear()
            DA = New SqlDataAdapter("EXECUTE U4512_ECVT_SELECT_BY_FILE_ID " & _
                " @BANK_ID   = @BANK_ID, " & _
                " @FILE      = @FILE", _
                gConString)
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", Common.gBANK_ID)
            DA.SelectCommand.Parameters.AddWithValue("@FILE", saveFILE_ID)
            DA.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            DA.Fill(DS)
            ' Only the first row is read; zero rows means the file is no longer in the database.
            If DS.Tables(0).Rows.Count <= 0 Then
                Common.MsgError("Архивный файл не найден. Обновите список архивных файлов.", Me.Text)
                Me.Close()
                Me.Dispose(True)
                Exit Sub
            End If

            ' Each column is checked for DBNull first so a null gives an empty box; the date is
            ' shown in dd.MM.yyyy form.
            If IsDBNull(DS.Tables(0).Rows(0)("NUM_F")) Then
                tbNUM_F.Text = ""
            Else
                tbNUM_F.Text = DS.Tables(0).Rows(0)("NUM_F").ToString
            End If

            If IsDBNull(DS.Tables(0).Rows(0)("DATE_F")) Then
                tbDATE_F.Text = ""
            Else
                tbDATE_F.Text = Format(DS.Tables(0).Rows(0)("DATE_F"), "dd.MM.yyyy")
            End If

            If IsDBNull(DS.Tables(0).Rows(0)("ARJFILENAME")) Then
                tbFileName.Text = ""
            Else
                tbFileName.Text = Trim(CType(DS.Tables(0).Rows(0)("ARJFILENAME"), String))
            End If

            If IsDBNull(DS.Tables(0).Rows(0)("ARJFILEPATH")) Then
                tbFilePath.Text = ""
            Else
                tbFilePath.Text = Trim(CType(DS.Tables(0).Rows(0)("ARJFILEPATH"), String))
            End If
            '--------------------------------------------------------------------
        Catch ex As System.Exception
            Common.MsgError("Ошибка чтения информации из таблицы U4512_ECVT." & _
                ControlChars.NewLine & ex.Message.ToString, Me.Text)
            Exit Sub
        Finally
            ' A data adapter opens a closed connection for Fill and closes it again, so this Close
            ' matters when the shared connection was already open.
            gConString.Close()
        End Try

    End Sub

    ' Заполнение грида
    Private Sub FillGrid(ByVal pID As Integer)
        ' Rebuilds the grid from the database and reselects record pID. The order is: clear the
        ' edit fields and grid, refill the form DataSet, apply the filter for intFiltr, rebuild
        ' the table style, bind, update the counter and name label, position on pID, copy that row
        ' into the edit fields, then set the buttons from the row count and the audit flag. An
        ' exception shows the full exception text and leaves the grid in whatever state it
        ' reached.
        Dim DV As New DataView
        Dim DA As SqlDataAdapter

        Try
            'Для обнаружения изначально пустой таблицы
            ClearFieldsCurEM()
            LbCount.Text = ""
            LbNAMER.Text = ""
            GridDocCount = 0
            ' Unbinding before the DataSet is cleared and refilled keeps the grid from showing old
            ' rows if the fill fails.
            Me.GridDoc.DataSource = Nothing
            Me.GridDoc.TableStyles.Clear()

            DA = New SqlDataAdapter("EXECUTE U4512_ECVT_DETAILS_SELECT_BY_FILE_ID " & _
                " @BANK_ID = @BANK_ID, " & _
                " @FILE_ID = @FILE_ID", gConString)
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            DA.SelectCommand.Parameters.AddWithValue("@FILE_ID", saveFILE_ID)
            ' The form DataSet is reused: Clear empties its rows and the fill goes into table
            ' "4512U", which is the Tables(0) used by the filter, the style mapping and
            ' CurRowInDS.
            DS.Clear()
            DA.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            DA.Fill(DS, "4512U")


            ' The filter goes on the table's DefaultView, a view over all fetched rows:
            ' GridDocCount counts the filtered rows while CurRowInDS still searches the whole
            ' table. Example: with intFiltr = 2 only rows with STATUS_CHECK = 1 (non-acceptance)
            ' are shown.
            DV = DS.Tables(0).DefaultView
            Select Case intFiltr
                Case 0
                    DV.RowFilter = ""
                Case 1
                    DV.RowFilter = "STATUS_CHECK = 0"
                Case 2
                    DV.RowFilter = "STATUS_CHECK = 1"
                Case 3
                    DV.RowFilter = "STATUS_CHECK Is Null"
            End Select

            GridDoc.Enabled = True
            GridDoc.DataSource = DV
            ' Формируем для гридов TableStyles
            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ' Sorting stays allowed; a header click sorts the view, and GridDoc_MouseUp with
            ' GridDoc_Paint then restore the selected record.
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ' The style applies only when MappingName equals the bound table's name, here "4512U".
            ts.MappingName = DV.Table.DataSet.Tables(0).TableName
            ts.RowHeadersVisible = True
            ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            ' Only the columns named in the Select get a style; any other column the procedure
            ' returns, REPLY among them, is not shown in the grid but stays in DS for
            ' FillFieldsCurEM.
            For i As Integer = 0 To DS.Tables(0).Columns.Count - 1 ' Для всех колонок
                ' A new style object per column, each given the status column name, the grid and
                ' the colour flag.
                Dim c As New ClsStyle4512U_JOURNALD
                c.Style4512U_JOURNALD("STATUS_CHECK", GridDoc, Priz_Color)
                c.ReadOnly = True 'Нельзя изменять курсы в гриде
                c.NullText = "" 'Иначе отображает "(null)"
                c.Alignment = HorizontalAlignment.Left

                ' Внесение информации в заголовки
                Select Case DS.Tables(0).Columns(i).ColumnName.Trim
                    ' Key columns get width 0: they are invisible but still part of ts, so their
                    ' values can be read from the grid by column name.
                    Case "BANK_ID"
                        c.HeaderText = ""
                        c.MappingName = "BANK_ID"
                        c.Width = 0
                        ts.GridColumnStyles.Add(c)
                        tsColumnsCount += 1
                    Case "NPP_ID"
                        c.HeaderText = ""
                        c.MappingName = "NPP_ID"
                        c.Width = 0
                        ts.GridColumnStyles.Add(c)
                        tsColumnsCount += 1
                    Case "RESIDENT_ID"
                        c.HeaderText = ""
                        c.MappingName = "RESIDENT_ID"
                        c.Width = 0
                        ts.GridColumnStyles.Add(c)
                        tsColumnsCount += 1
                    Case "PS_ID"
                        c.HeaderText = ""
                        c.MappingName = "PS_ID"
                        c.Width = 0
                        ts.GridColumnStyles.Add(c)
                        tsColumnsCount += 1

                    Case "N_PC"
                        c.HeaderText = "Номер" & ControlChars.CrLf & "УК"
                        c.MappingName = "N_PC"
                        c.Width = 140
                        c.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(c)
                        tsColumnsCount += 1

                    Case "NAMER"
                        c.HeaderText = "Наименование" & ControlChars.CrLf & "Клиента Банка"
                        c.MappingName = "NAMER"
                        c.Width = 320 ' как на входной форме
                        c.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(c)
                        tsColumnsCount += 1

                    Case "ND"
                        c.HeaderText = "Имя" & ControlChars.CrLf & "файла" & ControlChars.CrLf & "ЭКВТ"
                        c.MappingName = "ND"
                        c.Width = 370
                        c.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(c)
                        tsColumnsCount += 1

                    ' STATUS_CHECK is hidden too; the user sees STATUS_CHECK_DESCR, while the raw
                    ' value drives the filter and the status box.
                    Case "STATUS_CHECK"
                        c.HeaderText = ""
                        c.MappingName = "STATUS_CHECK"
                        c.Width = 0
                        c.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(c)
                        tsColumnsCount += 1
                    Case "STATUS_CHECK_DESCR"
                        c.HeaderText = "Статус" & ControlChars.CrLf & "ЭКВТ"
                        c.MappingName = "STATUS_CHECK_DESCR"
                        c.Width = 300
                        ts.GridColumnStyles.Add(c)
                        tsColumnsCount += 1
                    Case "PRIM"
                        c.HeaderText = "Примечание"
                        c.MappingName = "PRIM"
                        c.Width = 100
                        ts.GridColumnStyles.Add(c)
                        tsColumnsCount += 1
                    Case "DKOR"
                        c.HeaderText = "Дата" & ControlChars.CrLf & "корректировки"
                        c.MappingName = "DKOR"
                        c.Width = 100
                        c.Alignment = HorizontalAlignment.Center
                        c.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(c)
                        tsColumnsCount += 1
                    Case "UID_NAME"
                        c.HeaderText = "Пользователь," & ControlChars.CrLf & "выполнявший" & ControlChars.CrLf & "корректировку"
                        c.MappingName = "UID_NAME"
                        c.Width = 120
                        c.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(c)
                        tsColumnsCount += 1

                    Case "REPLY_FILENAME"
                        c.HeaderText = "Имя" & ControlChars.CrLf & "файла" & ControlChars.CrLf & "квитанции"
                        c.MappingName = "REPLY_FILENAME"
                        c.Width = 370
                        c.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(c)
                        tsColumnsCount += 1

                    Case "D_REPLY"
                        c.HeaderText = "Дата" & ControlChars.CrLf & "формирования" & ControlChars.CrLf & "квитанции"
                        c.MappingName = "D_REPLY"
                        c.Width = 110
                        c.Alignment = HorizontalAlignment.Center
                        c.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(c)
                        tsColumnsCount += 1

                    Case "D_EC"
                        c.HeaderText = "Дата" & ControlChars.CrLf & "и время" & ControlChars.CrLf & "формирования ЭКВТ"
                        c.MappingName = "D_EC"
                        c.Width = 110
                        c.Alignment = HorizontalAlignment.Center
                        ' D_EC is the only column shown with the time as well as the date.
                        c.Format = "dd.MM.yyyy HH:mm:ss"
                        ts.GridColumnStyles.Add(c)
                        tsColumnsCount += 1

                    Case "SIZE_EC"
                        c.HeaderText = "Размер" & ControlChars.CrLf & "в байтах" & ControlChars.CrLf & "ЭКВТ"
                        c.MappingName = "SIZE_EC"
                        c.Width = 150
                        c.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(c)
                        tsColumnsCount += 1

                    Case "OPER"
                        c.HeaderText = "Идентификатор" & ControlChars.CrLf & "оператора"
                        c.MappingName = "OPER"
                        c.Width = 150
                        c.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(c)
                        tsColumnsCount += 1

                    Case "TEL_OPER"
                        c.HeaderText = "Телефон" & ControlChars.CrLf & "оператора"
                        c.MappingName = "TEL_OPER"
                        c.Width = 150
                        c.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(c)
                        tsColumnsCount += 1

                End Select
            Next

            ' The style goes into the grid only after all column styles are in place, then Refresh
            ' repaints with it.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            Me.GridDoc.Refresh()
            Me.GridDocCount = DV.Count
            ' Counter reads current/total over the filtered rows, e.g. row index 4 of 12 rows
            ' gives "5 / 12", and an empty view gives "0 / 0".
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
            LbNAMER.Text = ""
            If Me.GridDocCount > 0 Then
                LbNAMER.Text = IIf(GridDocCount = 0, "", CStr(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString.Trim))
            End If

            ' перейдем на позицию данной ЭКВТ списка
            PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "NPP_ID", pID)

            ' прочитаем реквизиты ЭКВТ
            FillFieldsCurEM()

            ' Navigation and save buttons follow the filtered row count, so an empty filter result
            ' leaves nothing to save or search.
            If Me.GridDocCount > 0 Then
                btnSave.Enabled = True
                Me.btnFindUp.Enabled = True
                Me.btnFindDown.Enabled = True
                Me.btnSaveStatusOK.Enabled = True
                Me.btnSaveStatusERROR.Enabled = True
                Me.btnSaveStatusNULL.Enabled = True
            Else
                btnSave.Enabled = False
                Me.btnFindUp.Enabled = False
                Me.btnFindDown.Enabled = False
                Me.btnSaveStatusOK.Enabled = False
                Me.btnSaveStatusERROR.Enabled = False
                Me.btnSaveStatusNULL.Enabled = False
            End If

            ' Текущее ЭКВТ - Редактировать можно только одно поле.
            If BCCAS.Current.User.IsAUDIT = True Then
                ' The audit check sits inside FillGrid too, so a refresh after a save or a filter
                ' change does not turn the write buttons back on for audit users.
                btnDelReplyInDB.Enabled = False
                Me.btnSave.Enabled = False
                Me.btnSaveStatusOK.Enabled = False
                Me.btnSaveStatusERROR.Enabled = False
                Me.btnSaveStatusNULL.Enabled = False
            End If

        Catch ex As System.Exception
            ' ex.ToString puts the stack trace in the message, unlike most handlers here, which
            ' show only ex.Message.
            Common.MsgError("Ошибка при отборе ЭКВТ, включённых в запрос в ФТС России." & ControlChars.NewLine & ex.ToString, Me.Text)
            Exit Sub
        Finally
            Common.gConString.Close()
        End Try
    End Sub

    'Оставил только потому, что стиль тут не совсем обычный
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        ' Runs on every move of the current cell, including moves made in code, so the counter,
        ' name label and edit fields follow the selected row. Example: moving to the third of 7
        ' rows shows "3 / 7".
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
        LbNAMER.Text = ""
        If GridDocCount > 0 Then
            LbNAMER.Text = CStr(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString.Trim)
        End If
        ' Each row change re-reads the edit fields, which also rewrites the stored receipt to a
        ' temp file when the row has one; a path already in tbReplyFile is kept, since only
        ' ClearFieldsCurEM empties it.
        FillFieldsCurEM()
    End Sub

    ''' <summary>
    ''' Copies the current grid row into the edit fields and prepares the receipt upload path.
    ''' Values come from the grid by column name, except REPLY, which has no grid column and is read
    ''' from the DataSet row found by NPP_ID. With no current row or an empty view it clears the
    ''' fields instead, leaving CurrentNPP_ID at 0 and the upload path empty.
    ''' </summary>
    Private Sub FillFieldsCurEM()
        CurrentNPP_ID = 0
        ' The upload path is cleared for each row shown, so a row with no stored receipt sends
        ' none instead of the receipt of the row shown before it.
        strFULLNAME_FILE_FOR_DB = ""
        ' Both conditions must hold before any cell is read: a current row and at least one row in
        ' the filtered view.
        If GridDoc.CurrentRowIndex >= 0 And GridDocCount > 0 Then
            CurrentNPP_ID = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))

            ' Status box mapping: null selects index 0 (sent), "0" index 2 (acceptance), "1" index
            ' 1 (non-acceptance); any other value leaves the previous selection as it was.
            If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK"))) Then
                cmbStatus_Check.SelectedIndex = 0
            Else
                Select Case GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString
                    Case "0"
                        cmbStatus_Check.SelectedIndex = 2 '"Получена квитанция о принятии"
                    Case "1"
                        cmbStatus_Check.SelectedIndex = 1 '"Получена квитанция о непринятии"
                End Select
            End If

            tbPrim.Text = _
                GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PRIM")).ToString

            ' Дата формирования квитанции
            If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))) Then
                tbD_REPLY.Text = ""
            Else
                tbD_REPLY.Text = Format(CDate(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))), "dd.MM.yyyy")
            End If

            'Примечание
            If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PRIM"))) Then
                tbPrim.Text = ""
            Else
                tbPrim.Text = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PRIM")).ToString
            End If


            ' The grid row index cannot index DS directly because the view is filtered and may be
            ' sorted, so the row is found through CurRowInDS by NPP_ID. A stored receipt without a
            ' file name is labelled "<без имени>.txt".
            If IsDBNull(DS.Tables(0).Rows(CurRowInDS(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))("REPLY")) Then
                LblImageInDB.Text = ""
            Else
                LblImageInDB.Text = "В базе данных есть файл с квитанцией из ФТС: "
                If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME"))) Then
                    LblImageInDB.Text &= "<без имени>.txt"
                Else
                    LblImageInDB.Text &= GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString
                End If
            End If

            ' Прочитаем файл квитанции из базы
            If Not IsDBNull(DS.Tables(0).Rows(CurRowInDS(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))("REPLY")) Then
                ' The stored bytes are written to a temp file created from REPLY_FILENAME, so the
                ' show button can open it and a later save can send it back.
                Dim myImage() As Byte
                Dim strFULLNAME_FILE_FROM_DB As String = ""
                Dim lngLength As Long
                myImage = CType(DS.Tables(0).Rows(CurRowInDS(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))("REPLY"), System.Byte())
                ' The whole stored REPLY is written. This pairs with the Length-sized array built
                ' in SaveEM; the two must change together or the file gains or loses a byte.
                lngLength = myImage.Length
                strFULLNAME_FILE_FROM_DB = SpecialDirectory.CreateTempFile(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString)
                ' An empty path means no temp file was made, so nothing is written and the upload
                ' path stays empty.
                If strFULLNAME_FILE_FROM_DB.Length <> 0 Then
                    ' Создаем FileStream
                    Dim myfile As New System.IO.FileStream(strFULLNAME_FILE_FROM_DB, System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Write)
                    Try
                        myfile.Write(myImage, 0, CInt(lngLength))
                    Catch ex As System.IO.IOException
                        Common.MsgError("Ошибка при записи файла на диск. " & ControlChars.NewLine & ex.Message & ControlChars.NewLine & _
                            ex.Source.ToString, "Сообщение об ошибке")
                        ' On a write error the temp path keeps whatever it held before and the
                        ' upload path stays empty.
                        Exit Sub
                    Finally
                        myfile.Close()
                    End Try
                    ' Only after a successful write do both paths point at the temp copy: one for
                    ' viewing, one for re-upload on save.
                    strFULLNAME_FILE_FROM_DB_TEMP = strFULLNAME_FILE_FROM_DB
                    strFULLNAME_FILE_FOR_DB = strFULLNAME_FILE_FROM_DB
                End If
            End If

        Else
            ClearFieldsCurEM()
        End If
    End Sub
    ' Определяем строку в DS
    Private Function CurRowInDS(ByVal NPP_ID As Integer) As Integer
        ' Returns the index in DS.Tables(0) of the row with the given NPP_ID by scanning all rows
        ' in table order. If no row matches, the loop ends without a Return and the function gives
        ' 0, the index of the first row.
        Dim i As Integer
        For i = 0 To DS.Tables(0).Rows.Count - 1
            If DS.Tables(0).Rows(i)("NPP_ID") = NPP_ID Then
                Return i
            End If
        Next
    End Function

    ''' <summary>
    ''' Empties the edit fields, the picked receipt path and the stored-receipt label; emptying the
    ''' label also disables the show and delete buttons for stored receipts through its TextChanged
    ''' handler.
    ''' </summary>
    Private Sub ClearFieldsCurEM()
        cmbStatus_Check.SelectedIndex = -1
        tbPrim.Text = ""
        tbD_REPLY.Text = ""
        tbReplyFile.Text = ""
        LblImageInDB.Text = ""
    End Sub

    ''' <summary>
    ''' Validates the picked receipt before a save. An empty path passes and leaves the upload path
    ''' as FillFieldsCurEM set it; a path to a missing file beeps, warns, focuses the browse button
    ''' and returns False; an existing file becomes the upload path and the result is True.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        If Me.tbReplyFile.Text.Trim.Length > 0 Then
            If Not System.IO.File.Exists(Me.tbReplyFile.Text.Trim) Then
                Beep()
                MsgBox("Указанный файл с квитанцией из ФТС не найден.", MsgBoxStyle.Exclamation, Me.Text)
                Me.BtnFolderBrowser.Focus()
                Exit Function
            End If
            strFULLNAME_FILE_FOR_DB = Me.tbReplyFile.Text.Trim
        End If

        Check = True
    End Function

    ''' <summary>
    ''' The status box index becomes the STATUS_CHECK text for SaveEM: 1 gives "1", 2 gives "0", and
    ''' 0 (sent) or no selection gives "NULL", which SaveEM sends as a database null.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim pAUDIT_RECORD As String = "NULL"
        Select Case cmbStatus_Check.SelectedIndex
            Case 1
                pAUDIT_RECORD = "1"
            Case 2
                pAUDIT_RECORD = "0"
        End Select

        SaveEM(pAUDIT_RECORD)
    End Sub

    Private Sub btnbtnSaveStatusERROR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusERROR.Click
        ' Bulk change for the whole file after confirmation; "1" is the non-acceptance code.
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭКВТ статус НЕ ПРИНЯТО ?", Me.Text, True) = System.Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("1")
        End If
    End Sub

    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        ' Builds the open-dialog filter from the current row's ND: the text between the first
        ' character and the first dot, prefixed by *, is paired with TXT, RTF and XML, and an All
        ' files entry follows. With no current row a generic filter is used.
        Dim strFilter As String = ""
        Dim strName1 As String = "" ' Короткое "нормальное имя" файла
        Dim strName2 As String = "" ' Как строковое значение в условии для FilterString
        Dim strName3 As String = "" ' Короткое "сомнительное имя" R000100.xml

        If GridDoc.CurrentRowIndex >= 0 Then
            strName1 = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "ND")).ToString
            ' Example: ND = "ABC123.xml" gives IndexOf(".") = 6 and Substring(1, 5) = "BC123", so
            ' the pattern starts "*BC123.TXT".
            strName2 = "*" & strName1.Substring(1, strName1.IndexOf(".") - 1)
            strName3 = "*" & strName1.Substring(1, strName1.IndexOf(".") - 1)
            strFilter = "Text Format (" & strName2 & ".TXT;" & strName2 & ".RTF;" & strName2 & ".XML" & _
                 ";" & strName3 & ".TXT;" & strName3 & ".RTF;" & strName3 & ".XML)|" & _
                 strName2 & ".TXT;" & strName2 & ".RTF;" & strName2 & ".XML" & _
                 strName3 & ".TXT;" & strName3 & ".RTF;" & strName3 & ".XML" & _
                 "|All files (*.*)|*.*"
        Else
            strFilter = "Text Format (*.TXT;*.RTF;*.XML)|*.TXT;*.RTF;*.XML|All files (*.*)|*.*"
        End If


        OpenFileDialog1.Title = "Выбор файла с квитанцией из ФТС России "

        OpenFileDialog1.Filter = strFilter
        ' The dialog starts in the configured receipts folder only when that setting is non-blank
        ' and the folder exists; otherwise the dialog's own default is used.
        If (gPathToECC4512U_KVIT.ToString.Trim.Length > 0 AndAlso System.IO.Directory.Exists(gPathToECC4512U_KVIT.ToString)) Then
            OpenFileDialog1.InitialDirectory = gPathToECC4512U_KVIT.ToString
        End If

        ' A confirmed choice fills tbReplyFile, whose TextChanged handler enables viewing, and
        ' then the status is set from the file name.
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK AndAlso _
            OpenFileDialog1.FileName.Trim.Length > 0 Then
            Me.tbReplyFile.Text = OpenFileDialog1.FileName.Trim

            AutoFillStatusEM()
        End If
        OpenFileDialog1.Dispose()

    End Sub

    ' Устанавливаем статус выделенного ЭКВТ по анализу имени файла квитанции
    Private Sub AutoFillStatusEM()
        ' Sets the status box from the first letter of the picked file name: "F" selects the
        ' acceptance item, "E" the non-acceptance item, any other letter clears the selection. The
        ' match is case-sensitive, so a name starting "f" clears it. FindStringExact matches the
        ' item text, which must equal what Load added. Example: "C:\in\F0001.xml" gives "F" and so
        ' index 2.
        If Me.tbReplyFile.Text.Trim.Length > 1 Then
            Select Case System.IO.Path.GetFileName(Me.tbReplyFile.Text.Trim).Substring(0, 1)
                Case "F" ' "Квитанция о принятии"
                    Me.cmbStatus_Check.SelectedIndex = Me.cmbStatus_Check.FindStringExact("Получена квитанция о принятии")
                Case "E" 'Квитанция о непринятии ЭКВТ в работу и содержит код и текст ошибки
                    Me.cmbStatus_Check.SelectedIndex = Me.cmbStatus_Check.FindStringExact("Получена квитанция о непринятии")
                Case Else
                    Me.cmbStatus_Check.SelectedIndex = -1
            End Select
        End If
    End Sub

    Private Sub TxtReplyFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbReplyFile.TextChanged
        ' The button is disabled first so each edit re-checks; it comes on only for a path to an
        ' existing file.
        Me.btnShowReply.Enabled = False
        If Me.tbReplyFile.Text.Trim.Length > 0 Then
            If System.IO.File.Exists(Me.tbReplyFile.Text.Trim) Then
                Me.btnShowReply.Enabled = True
            End If
        End If
    End Sub

    Private Sub btnShowReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReplyInDB.Click
        ' Passes the temp copy of the stored receipt written by FillFieldsCurEM to
        ' VK.ShowByViewerFromReestr; a blank path does nothing.
        If strFULLNAME_FILE_FROM_DB_TEMP.Trim.Length > 0 Then
            VK.ShowByViewerFromReestr(strFULLNAME_FILE_FROM_DB_TEMP.Trim, Me.Handle, False)
        End If
    End Sub

    Private Sub btnSaveStatusOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusOK.Click
        ' Confirmation first; "0" is the acceptance code, applied to every record of the file.
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭКВТ статус ПРИНЯТО ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("0")
        End If
    End Sub

    Private Sub btnSaveStatusNULL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusNULL.Click
        ' The text "NULL" becomes a database null in SetStatusForAllEM, putting every record back
        ' to sent.
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭКВТ статус ОТПРАВЛЕНО ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("NULL")
        End If
    End Sub


    Private Sub btnFindDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDown.Click
        ' Search needs a current row and a non-blank search text; True passed to MakeFind means
        ' searching down.
        If GridDoc.CurrentRowIndex >= 0 Then
            If tbFindText.Text.Trim.Length = 0 Then
                MsgBox("Контекст поиска не указан.", MsgBoxStyle.Information, "Поиск УК в списке")
                tbFindText.Focus()
                Exit Sub
            End If
            MakeFind(True)
        End If
    End Sub

    Private Sub btnFindUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindUp.Click
        If GridDoc.CurrentRowIndex >= 0 Then
            If tbFindText.Text.Trim.Length = 0 Then
                MsgBox("Контекст поиска не указан.", MsgBoxStyle.Information, "Поиск УК в списке")
                tbFindText.Focus()
                Exit Sub
            End If
            MakeFind(False)
        End If
    End Sub

    'Производит поиск номера УК в списке.
    Private Sub MakeFind(ByVal dirDown As Boolean)

        ' Searches the N_PC column for tbFindText from the current row, down or up. The current
        ' cell is moved to N_PC first because the column searched is the current cell's column, so
        ' whatever column the user was on, the search runs on N_PC. A False result from
        ' FindInColNew shows a not-found message.
        Dim intColNum As Integer = 0
        intColNum = GetColNumberByName(ts, tsColumnsCount, "N_PC")
        If GridDoc.CurrentCell.ColumnNumber <> intColNum Then
            GridDoc.CurrentCell = New DataGridCell(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "N_PC"))
        End If
        Dim curColNumber As Integer = GridDoc.CurrentCell.ColumnNumber
        Dim bResult As Boolean = FindInColNew(curColNumber, GridDoc, GridDocCount, tbFindText.Text, dirDown, False)
        If bResult = False Then
            MsgBox("Информация не найдена." & vbCrLf & "Проверьте контекст поиска.", MsgBoxStyle.Information, "Поиск УК в списке")
        End If
    End Sub

    Private Sub btnDelReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelReplyInDB.Click
        ' Asks before removing the stored receipt of the current record.
        If BCCAS.Message.Question("Вы действительно хотите удалить из базы данных файл с квитанцией из ФТС России?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            DeleteReplyFromDB()
        End If

    End Sub

    'Процедура удаляет из базы данных ссылку на файл распечатки
    Private Sub DeleteReplyFromDB()
        ' Removes the stored receipt of the current record through a procedure that returns RC in
        ' its first result row: 0 reloads the grid on the same NPP_ID and clears the upload path,
        ' 10 and 15 show their errors. The local DS shadows the form's DataSet.
        Dim DS As New DataSet

        Try
            Dim DA As New System.Data.SqlClient.SqlDataAdapter( _
                "EXECUTE U4512_ECVT_DETAILS_DELETE_REPLY @BANK_ID	      = @BANK_ID, " & _
                                                        "@FILE_ID          = @FILE_ID, " & _
                                                        "@NPP_ID           = @NPP_ID, " & _
                                                        "@UID              = @UID, " & _
                                                        "@RC               = 0", _
                gConString)
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            DA.SelectCommand.Parameters.AddWithValue("@FILE_ID", saveFILE_ID)
            ' NPP_ID of the selected row identifies the record; the user id goes with it.
            DA.SelectCommand.Parameters.AddWithValue("@NPP_ID", GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
            DA.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)

            DA.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            DA.Fill(DS)

            ' RC comes from the returned result set, not from an output parameter, since "@RC = 0"
            ' in the statement only passes a literal. A code other than 0, 10 or 15 matches no
            ' case and shows no message.
            Select Case CInt(DS.Tables(0).Rows(0).Item("RC"))
                Case 0
                    saveFlag_Update_OK = True
                    ' The argument is evaluated before FillGrid runs, so the NPP_ID of the row
                    ' selected now is captured before the grid is unbound.
                    FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
                    ' Kept empty after the reload, so a later save sends no receipt for this
                    ' record.
                    strFULLNAME_FILE_FOR_DB = ""
                    MsgBox("Изменения внесены в базу данных.", _
                        MsgBoxStyle.Information, "Удаление из базы данных файла с квитанцией из ФТС России")
                Case 10
                    Common.MsgError("Ошибка при удалении из базы данных файла с квитанцией из ФТС России.", _
                        "Удаление из базы данных файла с квитанцией из ФТС России")
                    Exit Sub
                Case 15
                    Common.MsgError("Архивный файл не найден. Обновите список архивных файлов.", _
                        "Удаление из базы данных файла с квитанцией из ФТС России")
                    Exit Sub
            End Select

        Catch ex As System.Exception
            Common.MsgError("Ошибка при удалении из базы данных файла с квитанцией из ФТС России." & ControlChars.NewLine & ex.Message.ToString, _
                "Сообщение об ошибке")
            Exit Sub
        Finally
            gConString.Close()
        End Try

    End Sub

    Private Sub SaveEM(ByVal pSTATUS_CHECK As String)
        Dim DS As New DataSet

        ' Placeholder array; it is replaced by the file contents before being sent, because @REPLY
        ' is added only when the upload path is set.
        Dim myImage() As Byte = New Byte(0) {}

        If Check() = False Then
            Exit Sub
        End If

        If Me.strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
            ' The file is opened read-only; an IOException during the read drops the bytes and
            ' stops the save before the database is touched.
            Dim myfile As New System.IO.FileStream(Me.strFULLNAME_FILE_FOR_DB.Trim, System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Read)
            ' The array bound is Length - 1 because a VB array bound is the top index, not the
            ' count, so the array holds exactly the file's bytes and that is what goes into REPLY.
            myImage = New Byte(CInt(myfile.Length) - 1) {}
            Try
                myfile.Read(myImage, 0, CInt(myfile.Length))
            Catch ex As System.IO.IOException
                myImage = Nothing
                Common.MsgError("Ошибка при чтении файла с квитанцией из ФТС:" & vbNewLine & "" & Me.strFULLNAME_FILE_FOR_DB.Trim & vbNewLine & ex.Message & vbNewLine & _
                    ex.Source.ToString, "Чтение файла с квитанцией из ФТС.")
                Exit Sub
            Finally
                myfile.Close()
            End Try
        End If

        Try
            ' Unlike the adapter-based methods, a command needs the connection opened here;
            ' Finally closes it on every path.
            gConString.Open()
            Dim cmdUpdate As New SqlCommand
            cmdUpdate.CommandType = CommandType.StoredProcedure
            cmdUpdate.CommandText = "U4512_ECVT_DETAILS_UPDATE"

            '------------------------------------------------------------------------------ 
            cmdUpdate.Connection = gConString
            ' @RC is an Int output parameter; its value is read after ExecuteNonQuery.
            cmdUpdate.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
            cmdUpdate.Parameters.Add(New SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
            cmdUpdate.Parameters.Add(New SqlParameter("@UID", BCCAS.Current.User.UID))
            ' saveFILE_ID is converted to Integer here, so a non-numeric id fails before the call
            ' and ends in the Catch.
            cmdUpdate.Parameters.Add(New SqlParameter("@FILE_ID", CType(saveFILE_ID, Integer)))
            cmdUpdate.Parameters.Add(New SqlParameter("@NPP_ID", CType(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")), Integer)))


            ' "NULL" selects a database null for STATUS_CHECK; any other text must convert to an
            ' Integer, "0" or "1" from btnSave_Click.
            If pSTATUS_CHECK.Trim = "NULL" Then
                cmdUpdate.Parameters.Add(New SqlParameter("@STATUS_CHECK", System.DBNull.Value))
            Else
                cmdUpdate.Parameters.Add(New SqlParameter("@STATUS_CHECK", CType(pSTATUS_CHECK, Integer)))
            End If

            ' A blank note is sent as a database null rather than an empty string.
            cmdUpdate.Parameters.Add(New SqlParameter("@PRIM", IIf(Me.tbPrim.Text.Trim.Length = 0, System.DBNull.Value, Me.tbPrim.Text.Trim)))

            If tbD_REPLY.Text.Trim.Length > 0 Then
                ' The date box text, in the dd.MM.yyyy form FillFieldsCurEM writes, is converted
                ' by Common before sending.
                cmdUpdate.Parameters.Add(New SqlParameter("@D_REPLY", Common.Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY.Text.Trim)))
            End If

            If Me.strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
                ' Only the name part of the path is stored, e.g. "C:\in\F0001.xml" is stored as
                ' "F0001.xml".
                cmdUpdate.Parameters.Add(New SqlParameter("@REPLY_FILENAME", CType(System.IO.Path.GetFileName(Me.strFULLNAME_FILE_FOR_DB.Trim), String)))
                cmdUpdate.Parameters.Add(New SqlParameter("@REPLY", CType(myImage, System.Object)))
            End If

            cmdUpdate.ExecuteNonQuery()

            ' Codes 10 and 15 stop with an error and leave the grid as it was; 0 sets the shared
            ' success flag and reloads.
            Select Case CInt(cmdUpdate.Parameters("@RC").Value)
                Case 10
                    Common.MsgError("Ошибка при обновлении ЭКВТ.", Me.Text)
                    Exit Sub
                Case 15
                    Common.MsgError("ЭКВТ не найдено. Обновите список.", Me.Text)
                    Exit Sub
                Case 0
                    saveFlag_Update_OK = True

                    ' The NPP_ID is read before FillGrid clears and refills the grid, so the saved
                    ' record is selected again.
                    FillGrid(CType(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")), Integer))

                    MsgBox("Изменения внесены в базу данных.", _
                        MsgBoxStyle.Information, Me.Text)
            End Select

        Catch ex As System.Exception
            Common.MsgError("Ошибка при коррекции информации в таблице U4512_ECVT_DETAILS." & ControlChars.NewLine & ex.ToString, Me.Text)
            Exit Sub
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets one STATUS_CHECK on every record of the archive file: only BANK_ID and FILE_ID identify
    ''' the target, no NPP_ID is sent. The status goes as the text "0" or "1", or as a database null
    ''' for "NULL". RC is read from the first row of the returned result; 0 reloads the grid on the
    ''' current NPP_ID, 10 and 15 show errors.
    ''' </summary>
    Private Sub SetStatusForAllEM(ByVal pSTATUS_CHECK As String)

        Dim DS As New DataSet

        Try
            Dim DA As New System.Data.SqlClient.SqlDataAdapter( _
                    "EXECUTE U4512_ECVT_DETAILS_UPDATE_STATUS " & _
                     "@BANK_ID	      = @BANK_ID, " & _
                     "@FILE_ID          = @FILE_ID, " & _
                     "@STATUS_CHECK     = @STATUS_CHECK, " & _
                     "@UID              = @UID, " & _
                     "@RC               = 0", _
                    gConString)
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            DA.SelectCommand.Parameters.AddWithValue("@FILE_ID", saveFILE_ID)
            If pSTATUS_CHECK.Trim = "NULL" Then
                DA.SelectCommand.Parameters.AddWithValue("@STATUS_CHECK", System.DBNull.Value)
            Else
                ' AddWithValue with a String sends the status as text, so the procedure receives
                ' "0" or "1" as a string value.
                DA.SelectCommand.Parameters.AddWithValue("@STATUS_CHECK", pSTATUS_CHECK)
            End If
            DA.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)

            DA.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            DA.Fill(DS)


            Select Case CInt(DS.Tables(0).Rows(0).Item("RC"))
                Case 0
                    saveFlag_Update_OK = True
                    ' Reloading with the current NPP_ID keeps the user on the same record after
                    ' the bulk change.
                    FillGrid(CType(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")), Integer))
                    MsgBox("Изменения внесены в базу данных.", _
                        MsgBoxStyle.Information, Me.Text)
                Case 10
                    Common.MsgError("Ошибка при установке статуса всем ЭКВТ.", _
                        Me.Text)
                    Exit Sub
                Case 15
                    Common.MsgError("Архивный файл не найден в базе данных.", _
                        Me.Text)
                    Exit Sub
            End Select

        Catch ex As System.Exception
            Common.MsgError("Ошибка при коррекции информации в таблице U4512_ECVT_DETAILS." & ControlChars.NewLine & ex.Message.ToString, "Сообщение об ошибке")
            Exit Sub
        Finally
            gConString.Close()
        End Try

    End Sub

    Private Sub CntMnu4512U_JOURNALD_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CntMnu4512U_JOURNALD.Popup
        ' Items are disabled first, enabled when a row is current, then disabled again for audit
        ' users, so the audit rule wins. The colour item text names the action a click will take:
        ' "Включить" when colouring is off, "Отключить" when it is on.
        MnuSaveStatusOK.Enabled = False
        MnuSaveStatusERROR.Enabled = False
        MnuSaveStatusNULL.Enabled = False


        If GridDoc.CurrentRowIndex >= 0 Then
            MnuSaveStatusOK.Enabled = True
            MnuSaveStatusERROR.Enabled = True
            MnuSaveStatusNULL.Enabled = True
        End If

        ' Текущее ЭКВТ - Редактировать можно только одно поле.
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
        ' Opens the legend form modally, passing "ЭКВТ" to its constructor.
        Dim newFrmK As FrmLegenda4512U_JOURNAL_DETAILS = New FrmLegenda4512U_JOURNAL_DETAILS("ЭКВТ")
        newFrmK.ShowDialog()
    End Sub

    Private Sub MnuColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        ' Flips the colouring flag that FillGrid passes to each column style, then repaints.
        Priz_Color = Not Priz_Color
        GridDoc.Refresh()
    End Sub

    Private Sub MnuSaveStatusOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveStatusOK.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭКВТ статус ПРИНЯТО ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("0")
        End If
    End Sub

    Private Sub MnuSaveStatusERROR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveStatusERROR.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭКВТ статус НЕ ПРИНЯТО ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("1")
        End If
    End Sub

    Private Sub MnuSaveStatusNULL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveStatusNULL.Click
        If BCCAS.Message.Question("Вы действительно хотите установить всем ЭКВТ статус ОТПРАВЛЕНО ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            SetStatusForAllEM("NULL")
        End If
    End Sub

    Private Sub MnuFiltrAllEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrAllEM.Click
        SetFiltrEM_All()
    End Sub

    Private Sub SetFiltrEM_All()
        ' Each filter setter stores its intFiltr code, sets the grid caption (hidden for the full
        ' list) and reloads on the current record's NPP_ID, or 0 when no row is current, so
        ' FillGrid can position on the same record.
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
        ' Code 1 shows only STATUS_CHECK = 0, the acceptance receipts named in the caption.
        intFiltr = 1
        GridDoc.CaptionVisible = True
        GridDoc.CaptionText = " фильтр -> Получена квитанция о принятии ЭКВТ"
        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
        Else
            FillGrid(0)
        End If
    End Sub

    Private Sub MnuFiltrGTD_StatusOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrEM_StatusOK.Click
        SetFiltrEM_StatusOK()
    End Sub

    Private Sub SetFiltrEM_StatusERROR()
        ' Code 2 shows only STATUS_CHECK = 1, the non-acceptance receipts.
        intFiltr = 2
        GridDoc.CaptionVisible = True
        GridDoc.CaptionText = " фильтр -> Получена квитанция о непринятии ЭКВТ"
        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
        Else
            FillGrid(0)
        End If
    End Sub

    Private Sub MnuFiltrEM_StatusERROR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrEM_StatusERROR.Click
        SetFiltrEM_StatusERROR()
    End Sub

    Private Sub SetFiltrEM_StatusNULL()
        ' Code 3 shows only rows whose STATUS_CHECK is null, those still waiting for a receipt.
        intFiltr = 3
        GridDoc.CaptionVisible = True
        GridDoc.CaptionText = " фильтр -> ЭКВТ отправлено (ожидает квитанции о принятии/непринятии)"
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
        ' The label text is the only switch for these two buttons; audit users never get delete.
        If (LblImageInDB.Text.Trim.Length > 0) Then
            btnShowReplyInDB.Enabled = True
            btnDelReplyInDB.Enabled = Not BCCAS.Current.User.IsAUDIT
        Else
            btnShowReplyInDB.Enabled = False
            btnDelReplyInDB.Enabled = False
        End If
    End Sub

    Private Sub btnKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKVITOK.Click
        ' Форма приема квитанций
        Dim FrmSPR As New Frm4512U_ECVT_KVIT
        ' The receipts form is modal, so the grid is reloaded on the current record's NPP_ID only
        ' after it closes.
        FrmSPR.ShowDialog()
        FrmSPR.Dispose()

        If GridDoc.CurrentRowIndex >= 0 Then
            FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
        Else
            FillGrid(0)
        End If
    End Sub

    Private Sub MnuKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuKVITOK.Click
        ' The menu item reuses the button handler through PerformClick.
        btnKVITOK.PerformClick()
    End Sub

    Private Sub tbD_REPLY_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY.KeyDown
        ' Enter moves through the edit fields in order: note, receipt date, status box, then the
        ' next control in tab order; Handled stops the key from being processed further by the
        ' box.
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.cmbStatus_Check.Focus()
        End If
    End Sub

    Private Sub tbD_REPLY_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY.LostFocus
        ' Date input handling is delegated to Common: once when focus leaves and on every text
        ' change.
        Common.FormatInputDate(Me.tbD_REPLY, True)
    End Sub

    Private Sub tbD_REPLY_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY.TextChanged
        Common.FiltrInputDate(Me.tbD_REPLY)
    End Sub

    Private Sub btnShowReply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReply.Click
        ' Opens the picked file from tbReplyFile, not the stored receipt; the button is enabled
        ' only while that file exists.
        VK.ShowByViewerFromReestr(Me.tbReplyFile.Text.Trim, Me.Handle, False)
    End Sub

    Private Sub cmbStatus_Check_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbStatus_Check.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            ' With forward, tab-stop-only, nested and wrap all True, focus goes to the next tab
            ' stop and wraps past the last one.
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub


    Private Sub tbPrim_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPrim.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.tbD_REPLY.Focus()
        End If
    End Sub

    Private Sub tbFindText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbFindText.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub GridDoc_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridDoc.MouseUp
        ' Only a click on a column header, which sorts, arms the Paint handler and remembers the
        ' column; clicks on cells leave the flag alone.
        Dim hti As DataGrid.HitTestInfo = GridDoc.HitTest(e.X, e.Y)
        If hti.Type = DataGrid.HitTestType.ColumnHeader Then
            FlagForPaint = True
            CurrentColumn = hti.Column
        End If
    End Sub
End Class

' Keeps a journal of archive files: it lists them in a grid, filtered by file number range, date
' range, receipt status and two check flags, and lets the user edit the selected file's status,
' dates, note and stored notice. FillGrid runs the stored procedure U4512_ECVT_SELECT into the
' shared DataSet DS, rebuilds the table style ts column by column, repositions to a FILE_ID and
' then loads the current row into the edit fields through FillFieldsCurFile. Every grid cell read
' goes through GetColNumberByName with ts and tsColumnsCount, so those two must match what
' FillGrid last built. Save4512U sends the edits, plus the bytes of a notice file, through
' U4512_ECVT_UPDATE, and DeleteReplyFromDB removes the stored notice. Both finish by calling
' FillGrid again, as do the delete, edit and receipt actions. Audit users keep view access, but
' every path that enables delete or save switches those buttons off again for them.
Imports BCCAS.Data

Public Class Frm4512U_ECVT_JOURNAL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The one table style reused on every refresh. FillGrid clears and refills its column styles,
    ''' and all name-to-index lookups of grid columns resolve against it.
    ''' </summary>
    Private ts As New DataGridTableStyle
    ''' <summary>
    ''' Number of column styles FillGrid added to ts. Only result columns named in FillGrid's Select
    ''' Case are counted, so any other result column cannot be found by name through the grid.
    ''' </summary>
    Private tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Row count of the last fill. Zero means the grid is empty, and several handlers test it
    ''' before they read the current row.
    ''' </summary>
    Private GridDocCount As Integer = 0
    ''' <summary>
    ''' Passed to every column style when FillGrid creates it. The context menu flips it and then
    ''' rebuilds the grid so the new value takes effect.
    ''' </summary>
    Private Priz_Color As Boolean = True
    ''' <summary>
    ''' Set when the user clicks a column header and cleared by the next Paint. The flag makes the
    ''' repositioning after a sort run once per click.
    ''' </summary>
    Private FlagForPaint As Boolean = False
    ''' <summary>
    ''' Column index of the clicked header. Paint restores the current cell to this column.
    ''' </summary>
    Private CurrentColumn As Integer
    ''' <summary>
    ''' FILE_ID of the row shown in the edit fields, or 0 when there is none. It is used to refill
    ''' after a colour toggle and to find the row again after a sort.
    ''' </summary>
    Private CurrentFILE_ID As Integer
    ''' <summary>
    ''' Holds table "4512U" for the life of the form. The REPLY column has no grid style, so its
    ''' bytes are reachable only through this DataSet. Save4512U and DeleteReplyFromDB declare their
    ''' own local DS, which hides this field inside those methods.
    ''' </summary>
    Private DS As New DataSet
    ''' <summary>
    ''' Path of the temporary file last written from a stored notice. It is set only when a stored
    ''' notice is extracted, and it is what btnShowReplyInDB opens.
    ''' </summary>
    Private strFULLNAME_FILE_FROM_DB_TEMP As String = ""

    Private strFULLNAME_FILE_FOR_DB As String = ""

#Region " Код, автоматически добавленный конструктором форм Windows "

    Public Sub New()
        MyBase.New()

        'Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

        'Добавьте все инициализирующие действия после вызова InitializeComponent().

    End Sub

#End Region

#Region " Code5020U "

    'Загрузка формы
    Private Sub Frm4512_JOURNAL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Заполняем Статус
        Me.cmbPR_KVITOK_USL.Items.Clear()
        ' The filter combo starts with a blank item meaning "no status filter". Its indices 1 to 3
        ' therefore map to codes "0" to "2" in FillGrid, one place off from the edit combo below.
        Me.cmbPR_KVITOK_USL.Items.Add("")
        Me.cmbPR_KVITOK_USL.Items.Add("Отправлен")
        Me.cmbPR_KVITOK_USL.Items.Add("Принят")
        Me.cmbPR_KVITOK_USL.Items.Add("Не принят")
        Me.cmbPR_KVITOK_USL.SelectedIndex = 0
        Me.cmbPR_KVITOK.Items.Clear()
        Me.cmbPR_KVITOK.Items.Add("Отправлен")
        Me.cmbPR_KVITOK.Items.Add("Принят")
        Me.cmbPR_KVITOK.Items.Add("Не принят")
        ' Every row-dependent button starts disabled. FillGrid and LblImageInDB_TextChanged enable
        ' them once a row with the relevant data is current.
        Me.btnShowReply.Enabled = False
        Me.btnDelReplyInDB.Enabled = False
        Me.btnShowReplyInDB.Enabled = False
        Me.btnEdit.Enabled = False
        Me.btnDel.Enabled = False
        Me.btnSave.Enabled = False
        ' The initial load passes pID 0 and no message flag, so an empty journal opens without a
        ' "nothing found" prompt.
        FillGrid(0, False)
        ' Repeats the audit restriction after the fill, so it holds no matter what FillGrid
        ' enabled.
        If BCCAS.Current.User.IsAUDIT Then
            Me.btnDelReplyInDB.Enabled = False
            Me.btnSave.Enabled = False
        End If
        tbNUM_F_BEG.Focus()
        SetLabelsBold(Me)

    End Sub

    'Проверка данных для отбора
    Private Function CheckUslOtbora() As Boolean

        ' The result defaults to False, so each Exit Function below reports failure. A range is
        ' checked only when both of its ends are filled; one-sided ranges pass. For example, 5 to
        ' 3 is rejected and 3 to 3 is accepted.
        CheckUslOtbora = False

        If tbNUM_F_BEG.Text.Trim.Length <> 0 And tbNUM_F_END.Text.Trim.Length <> 0 Then
            If CInt(tbNUM_F_BEG.Text.Trim) > CInt(tbNUM_F_END.Text.Trim) Then
                Beep()
                MsgBox("Неверный диапазон Порядкового номера архивного файла за день.", MsgBoxStyle.Exclamation, Me.Text)
                tbNUM_F_BEG.Focus()
                Exit Function
            End If

        End If

        If tbDATE_F_BEG.Text.Trim.Length <> 0 And tbDATE_F_END.Text.Trim.Length <> 0 Then
            ' Both dates go through FormatDateForEqual before the comparison, so the order follows
            ' that helper's output rather than the raw dd.MM.yyyy text. Equal dates pass.
            If FormatDateForEqual(Me.tbDATE_F_BEG.Text) > FormatDateForEqual(Me.tbDATE_F_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_F_BEG.Focus()
                Exit Function
            End If
        End If

        ' Reached only when neither range is reversed.
        CheckUslOtbora = True

    End Function

    'Закрыть
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    'Заполнение грида
    Private Sub FillGrid(ByVal pID As Integer, ByVal pFlagShowMsg As Boolean)

        ' Central refresh used after every change. pID is the FILE_ID handed to PositionInGrid,
        ' and 0 is passed where no particular row is wanted. pFlagShowMsg decides whether an empty
        ' result shows a message.
        Try

            ' The edit fields are cleared first, so if the query throws they do not keep values
            ' from the previous row.
            ClearFieldsCurFile()

            GridDoc.CaptionVisible = False
            GridDoc.CaptionText = ""

            LbCount.Text = ""
            GridDocCount = 0

            ' The grid is detached from DS and its styles are dropped before DS is refilled
            ' underneath it.
            GridDoc.DataSource = Nothing
            GridDoc.TableStyles.Clear()

            Dim col As Integer
            Dim StrSQL As String

            ' Each filter starts as DBNull, so an empty box sends NULL to the procedure instead of
            ' a value.
            Dim pNUM_F_BEG As Object = DBNull.Value
            Dim pNUM_F_END As Object = DBNull.Value
            Dim pDATE_F_BEG As Object = DBNull.Value
            Dim pDATE_F_END As Object = DBNull.Value
            Dim pPR_KVITOK As Object = DBNull.Value
            Dim pSTATUS_MINUS_CHECK As Object = DBNull.Value
            Dim pSTATUS_NULL As Object = DBNull.Value

            ' CInt needs the trimmed text to be numeric. An empty box is skipped and stays NULL.
            If Me.tbNUM_F_BEG.Text.Trim.Length > 0 Then pNUM_F_BEG = CInt(Me.tbNUM_F_BEG.Text.Trim)
            If Me.tbNUM_F_END.Text.Trim.Length > 0 Then pNUM_F_END = CInt(Me.tbNUM_F_END.Text.Trim)

            If Me.tbDATE_F_BEG.Text.Trim.Length > 0 Then pDATE_F_BEG = Convert_DDdotMMdotYYYY_To_Date(Me.tbDATE_F_BEG.Text.Trim)
            If Me.tbDATE_F_END.Text.Trim.Length > 0 Then pDATE_F_END = Convert_DDdotMMdotYYYY_To_Date(Me.tbDATE_F_END.Text.Trim)

            ' Filter index to status code: for example, "Принят" at index 2 sends "1". Index 0,
            ' the blank item, leaves the parameter NULL.
            If Me.cmbPR_KVITOK_USL.SelectedIndex = 1 Then pPR_KVITOK = "0"
            If Me.cmbPR_KVITOK_USL.SelectedIndex = 2 Then pPR_KVITOK = "1"
            If Me.cmbPR_KVITOK_USL.SelectedIndex = 3 Then pPR_KVITOK = "2"

            ' The check boxes send either 1 or NULL, never 0.
            If chkSTATUS_MINUS_CHECK.Checked Then pSTATUS_MINUS_CHECK = 1
            If chkSTATUS_NULL.Checked Then pSTATUS_NULL = 1

            ' The procedure parameters are named and every value is bound through the parameter
            ' collection below, not pasted into the SQL text.
            StrSQL = "EXECUTE U4512_ECVT_SELECT " & _
                      " @BANK_ID              = @BANK_ID" & _
                      ",  @NUM_F_BEG            = @NUM_F_BEG" & _
                      ",  @NUM_F_END            = @NUM_F_END" & _
                      ",  @DATE_F_BEG           = @DATE_F_BEG" & _
                      ",  @DATE_F_END           = @DATE_F_END" & _
                      ",  @PR_KVITOK            = @PR_KVITOK" & _
                      ",  @STATUS_MINUS_CHECK   = @STATUS_MINUS_CHECK" & _
                      ",  @STATUS_NULL          = @STATUS_NULL"

            Dim myAdapter As New System.Data.SqlClient.SqlDataAdapter(StrSQL, gConString)
            myAdapter.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            myAdapter.SelectCommand.Parameters.AddWithValue("@NUM_F_BEG", pNUM_F_BEG)
            myAdapter.SelectCommand.Parameters.AddWithValue("@NUM_F_END", pNUM_F_END)
            myAdapter.SelectCommand.Parameters.AddWithValue("@DATE_F_BEG", pDATE_F_BEG)
            myAdapter.SelectCommand.Parameters.AddWithValue("@DATE_F_END", pDATE_F_END)
            myAdapter.SelectCommand.Parameters.AddWithValue("@PR_KVITOK", pPR_KVITOK)
            myAdapter.SelectCommand.Parameters.AddWithValue("@STATUS_MINUS_CHECK", pSTATUS_MINUS_CHECK)
            myAdapter.SelectCommand.Parameters.AddWithValue("@STATUS_NULL", pSTATUS_NULL)

            ' Clears the rows of the existing tables. Fill then loads into the table named
            ' "4512U", the name that ts.MappingName and GridDoc.DataMember must repeat.
            DS.Clear()
            myAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            myAdapter.Fill(DS, "4512U")

            GridDoc.Enabled = True
            GridDoc.DataSource = DS
            GridDoc.DataMember = "4512U"

            ' The count restarts with the styles so that it matches ts after this rebuild.
            tsColumnsCount = 0

            ts.GridColumnStyles.Clear()

            ts.AllowSorting = True
            ts.ReadOnly = True

            ts.ColumnHeadersVisible = True
            ' DataGrid applies the style only when MappingName equals the bound table name.
            ts.MappingName = "4512U"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = System.Drawing.Color.LightGray
            ts.BackColor = System.Drawing.Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            ' Builds the position counter. For example, 12 rows with the first row current show "1
            ' / 12"; an empty result shows "0 / 0".
            GridDocCount = DS.Tables(0).Rows.Count
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

            ' Builds one column style per result column, in the result's column order, which fixes
            ' the indices GetColNumberByName returns. BANK_ID, FILE_ID, ARJFILEPATH and PR_KVITOK
            ' get width 0: they are hidden but stay in ts so they can still be looked up by name.
            For col = 0 To DS.Tables(0).Columns.Count - 1
                ' Each style is created with the PR_KVITOK column name, the grid and the current
                ' Priz_Color. Toggling colour therefore needs new styles, and this loop provides
                ' them.
                Dim ts1 As New ClsStyle4512U_JOURNAL
                Call ts1.Style4512U_JOURNAL("PR_KVITOK", GridDoc, Priz_Color)
                ts1.ReadOnly = True
                ts1.NullText = ""
                ts1.Alignment = HorizontalAlignment.Left
                ' Names are trimmed before matching. A result column with no Case here, such as
                ' REPLY, gets no style and is not counted.
                Select Case DS.Tables(0).Columns(col).ColumnName.Trim
                    Case "BANK_ID"
                        ts1.HeaderText = ""
                        ts1.MappingName = "BANK_ID"
                        ts1.Width = 0
                        ts.GridColumnStyles.Add(ts1)
                        tsColumnsCount += 1
                    ' Hidden key column. Positioning, editing, deleting and saving all read
                    ' FILE_ID from here.
                    Case "FILE_ID"
                        ts1.HeaderText = ""
                        ts1.MappingName = "FILE_ID"
                        ts1.Width = 0
                        ts.GridColumnStyles.Add(ts1)
                        tsColumnsCount += 1
                    Case "NUM_F"
                        ts1.HeaderText = "Номер" & vbNewLine & "файла" & vbNewLine & _
                                        "за день"
                        ts1.MappingName = "NUM_F"
                        ts1.Width = 80
                        ts1.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ts1)
                        tsColumnsCount += 1
                    Case "DATE_F"
                        ts1.HeaderText = "Дата" & vbNewLine & "формирования" & vbNewLine & _
                                         "файла"
                        ts1.MappingName = "DATE_F"
                        ts1.Width = 110
                        ts1.Alignment = HorizontalAlignment.Center
                        ' Date columns display with this format; the underlying values are
                        ' unchanged.
                        ts1.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(ts1)
                        tsColumnsCount += 1
                    Case "DATE_O"
                        ts1.HeaderText = "Дата" & vbNewLine & "отправки" & vbNewLine & _
                                         "файла в ФТС"
                        ts1.MappingName = "DATE_O"
                        ts1.Width = 110
                        ts1.Alignment = HorizontalAlignment.Center
                        ts1.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(ts1)
                        tsColumnsCount += 1
                    Case "ARJFILENAME"
                        ts1.HeaderText = "Имя" & vbNewLine & "архивного" & vbNewLine & _
                                         "файла"
                        ts1.MappingName = "ARJFILENAME"
                        ts1.Width = 200
                        ts.GridColumnStyles.Add(ts1)
                        tsColumnsCount += 1

                    Case "COUNT_EC"
                        ts1.HeaderText = "Всего ЭКВТ" & vbNewLine & "в" & vbNewLine & "файле"
                        ts1.MappingName = "COUNT_EC"
                        ts1.Width = 80
                        ts1.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ts1)
                        tsColumnsCount += 1

                    Case "COUNT_EC_SEND"
                        ts1.HeaderText = "Всего ЭКВТ в файле" & vbNewLine & "со статусом" & vbNewLine & "Отправлено"
                        ts1.MappingName = "COUNT_EC_SEND"
                        ts1.Width = 130
                        ts1.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ts1)
                        tsColumnsCount += 1

                    Case "COUNT_EC_ACSEPT"
                        ts1.HeaderText = "Всего ЭКВТ в файле" & vbNewLine & "со статусом" & vbNewLine & _
                                        "Получена квитанция" & vbNewLine & "о принятии"
                        ts1.MappingName = "COUNT_EC_ACSEPT"
                        ts1.Width = 130
                        ts1.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ts1)
                        tsColumnsCount += 1

                    Case "COUNT_EC_ERROR"
                        ts1.HeaderText = "Всего ЭКВТ в файле" & vbNewLine & "со статусом" & vbNewLine & _
                                        "Получена квитанция" & vbNewLine & "о непринятии"
                        ts1.MappingName = "COUNT_EC_ERROR"
                        ts1.Width = 130
                        ts1.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ts1)
                        tsColumnsCount += 1

                    Case "PR_KVITOK_NAME"
                        ts1.HeaderText = "Статус" & vbNewLine & "архивного" & vbNewLine & _
                                         "файла"
                        ts1.MappingName = "PR_KVITOK_NAME"
                        ts1.Width = 80
                        ts1.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ts1)
                        tsColumnsCount += 1
                    ' The path is hidden at width 0 but kept as a style.
                    Case "ARJFILEPATH"
                        ts1.HeaderText = "Путь к" & vbNewLine & "архивному" & vbNewLine & _
                                         "файлу"
                        ts1.MappingName = "ARJFILEPATH"
                        ts1.Width = 0
                        ts.GridColumnStyles.Add(ts1)
                        tsColumnsCount += 1
                    Case "FIO"
                        ts1.HeaderText = "ФИО" & vbNewLine & "ответственного" & vbNewLine & _
                                         "лица"
                        ts1.MappingName = "FIO"
                        ts1.Width = 110
                        ts.GridColumnStyles.Add(ts1)
                        tsColumnsCount += 1
                    Case "DOLGNOST"
                        ts1.HeaderText = "Должность" & vbNewLine & "ответственного" & vbNewLine & _
                                         "лица"
                        ts1.MappingName = "DOLGNOST"
                        ts1.Width = 110
                        ts.GridColumnStyles.Add(ts1)
                        tsColumnsCount += 1

                    Case "STATUS_CHECK_DESCR"
                        ts1.HeaderText = "Наличие" & vbNewLine & "квитанции(й)" & vbNewLine & _
                                         "о непринятии ЭКВТ"
                        ts1.MappingName = "STATUS_CHECK_DESCR"
                        ts1.Width = 180
                        ts.GridColumnStyles.Add(ts1)
                        tsColumnsCount += 1

                    ' Hidden raw status code. FillFieldsCurFile reads it to set the edit combo.
                    Case "PR_KVITOK"
                        ts1.HeaderText = ""
                        ts1.MappingName = "PR_KVITOK"
                        ts1.Width = 0
                        ts1.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ts1)
                        tsColumnsCount += 1
                    Case "PRIM"
                        ts1.HeaderText = "Примечание"
                        ts1.MappingName = "PRIM"
                        ts1.Width = 100
                        ts.GridColumnStyles.Add(ts1)
                        tsColumnsCount += 1
                    Case "DKOR"
                        ts1.HeaderText = "Дата" & vbNewLine & "корректировки"
                        ts1.MappingName = "DKOR"
                        ts1.Width = 110
                        ts1.Alignment = HorizontalAlignment.Center
                        ts1.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(ts1)
                        tsColumnsCount += 1
                    Case "UID_NAME"
                        ts1.HeaderText = "Пользователь," & vbNewLine & "выполнявший" & vbNewLine & _
                                         "корректировку"
                        ts1.MappingName = "UID_NAME"
                        ts1.Width = 110
                        ts1.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ts1)
                        tsColumnsCount += 1
                    Case "REPLY_FILENAME"
                        ts1.HeaderText = "Имя" & vbNewLine & "файла" & vbNewLine & _
                                         "уведомления"
                        ts1.MappingName = "REPLY_FILENAME"
                        ts1.Width = 220
                        ts1.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ts1)
                        tsColumnsCount += 1
                    Case "D_REPLY"
                        ts1.HeaderText = "Дата" & vbNewLine & "формирования" & vbNewLine & _
                                         "уведомления"
                        ts1.MappingName = "D_REPLY"
                        ts1.Width = 110
                        ts1.Alignment = HorizontalAlignment.Center
                        ts1.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(ts1)
                        tsColumnsCount += 1
                End Select
            Next

            ' The style is attached only after all its columns exist.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()

            ' PositionInGrid receives the FILE_ID column name and pID. FillFieldsCurFile, right
            ' after it, loads whichever row is then current.
            PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "FILE_ID", pID)

            FillFieldsCurFile()

            ' Edit, delete and save make sense only with a current row, so they follow the row
            ' count.
            If GridDocCount > 0 Then
                btnEdit.Enabled = True
                btnDel.Enabled = True
                btnSave.Enabled = True
            Else
                btnEdit.Enabled = False
                btnDel.Enabled = False
                btnSave.Enabled = False
                ' The "nothing found" message appears only when the caller asked for it, as the
                ' filter buttons and the edit path do.
                If pFlagShowMsg Then
                    MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
                End If
            End If

            ' The audit override is applied last, so it wins over the row-count enabling above.
            If BCCAS.Current.User.IsAUDIT Then
                btnDel.Enabled = False
                btnSave.Enabled = False
                btnDelReplyInDB.Enabled = False
            End If

            ' Leaves before the Catch. The Finally block still runs.
            Exit Sub

        Catch ex As Exception
            ' The full exception text, including the stack, goes into the message.
            MsgError("Ошибка при отборе архивных файлов." & vbNewLine & ex.ToString, Me.Text)
        Finally
            ' The shared connection is closed whether the fill succeeded or failed.
            gConString.Close()
        End Try

    End Sub

    'изменение значения в combobox
    Private Sub cmbPR_KVITOK_USL_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPR_KVITOK_USL.SelectedIndexChanged

        ' The extra check box applies only to the "Принят" filter at index 2. Any other choice
        ' unchecks and disables it, so FillGrid sends NULL for it.
        If Me.cmbPR_KVITOK_USL.SelectedIndex = 2 Then
            Me.chkSTATUS_MINUS_CHECK.Enabled = True
        Else
            Me.chkSTATUS_MINUS_CHECK.Checked = False
            Me.chkSTATUS_MINUS_CHECK.Enabled = False
        End If

    End Sub

    'Применить условия отбора
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        ' The grid is emptied before validation, so reversed ranges leave an empty grid instead of
        ' rows that do not match the filters on screen.
        btnEdit.Enabled = False
        btnDel.Enabled = False
        btnSave.Enabled = False

        GridDoc.DataSource = Nothing
        GridDoc.TableStyles.Clear()

        GridDocCount = 0
        LbCount.Text = ""

        ' A user-started search passes True, so an empty result is reported.
        If CheckUslOtbora() = True Then FillGrid(0, True)

    End Sub

    'Чистить
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        ' Setting index 0 below raises SelectedIndexChanged, which also disables
        ' chkSTATUS_MINUS_CHECK. The reselect then lists everything.
        Me.tbNUM_F_BEG.Text = ""
        Me.tbNUM_F_END.Text = ""
        Me.tbDATE_F_BEG.Text = ""
        Me.tbDATE_F_END.Text = ""

        Me.cmbPR_KVITOK_USL.SelectedIndex = 0
        Me.chkSTATUS_MINUS_CHECK.Checked = False
        Me.chkSTATUS_NULL.Checked = False
        Call btnSelect_Click(sender, e)

    End Sub

    'Редактирование
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Call EditZAPROS()
    End Sub

    'Удаление записи
    Private Sub DelZAPROS()

        ' CurrentRowIndex is -1 when the grid has no rows.
        If Me.GridDoc.CurrentRowIndex < 0 Then Exit Sub

        If BCCAS.Message.Question("Вы действительно хотите удалить текущий архивный файл из Журнала регистрации?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            ' The FILE_ID of the current row is passed as text to Frm4512U_ECVT_ARJ.DeleteNUM_F.
            ' The refill then uses pID 0, since the deleted row no longer exists.
            Frm4512U_ECVT_ARJ.DeleteNUM_F(GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")).ToString)
            FillGrid(0, False)
        End If

    End Sub

    'Удаление записи
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Call DelZAPROS()
    End Sub

    'Изменение
    Private Sub GridDoc_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.DoubleClick
        Call EditZAPROS()
    End Sub

    'Удаление записи
    Private Sub MnuDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDel.Click
        Call DelZAPROS()
    End Sub

    'Редактирование
    Private Sub MnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuEdit.Click
        Call EditZAPROS()
    End Sub

    'Редактирование
    Private Sub EditZAPROS()

        ' The details form is driven through its shared members: FILE_ID and a cleared success
        ' flag are set before the dialog opens and read back after it closes.
        If Me.GridDoc.CurrentRowIndex < 0 Then Exit Sub

        Frm4512U_ECVT_JOURNAL_DETAILS.saveFILE_ID = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")).ToString
        Frm4512U_ECVT_JOURNAL_DETAILS.saveFlag_Update_OK = False

        Dim f As New Frm4512U_ECVT_JOURNAL_DETAILS
        f.ShowDialog()

        ' Refills only when the details form reported an update, repositioning to the FILE_ID it
        ' left in saveFILE_ID.
        If Frm4512U_ECVT_JOURNAL_DETAILS.saveFlag_Update_OK Then
            FillGrid(CInt(Frm4512U_ECVT_JOURNAL_DETAILS.saveFILE_ID), True)
        End If

    End Sub

    'Правая кнопка мыши
    Private Sub CntMnu4512U_JOURNAL_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CntMnu4512U_JOURNAL.Popup
        ' Edit and delete are offered only when a row is current; audit users never get delete
        ' from this menu.
        MnuEdit.Enabled = False
        MnuDel.Enabled = False

        If Me.GridDoc.CurrentRowIndex >= 0 Then
            MnuEdit.Enabled = True
            MnuDel.Enabled = True
        End If

        If BCCAS.Current.User.IsAUDIT Then MnuDel.Enabled = False

        MnuColor.Enabled = True

        ' The item text names the action the click will take: "Включить" when colour is off and
        ' "Отключить" when it is on.
        If Not Priz_Color Then
            MnuColorOff.Text = "Включить"
        Else
            MnuColorOff.Text = "Отключить"
        End If
    End Sub

    'Цветовая поддержка вкл/откл
    Private Sub MnuColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        ' Because the flag is read when column styles are created, FillGrid must rebuild them. It
        ' repositions to CurrentFILE_ID so the current row is kept.
        Priz_Color = Not Priz_Color
        FillGrid(CurrentFILE_ID, False)
        GridDoc.Refresh()
    End Sub

    'Цветовая поддержка
    Private Sub MnuShowLeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuShowLeg.Click
        Dim MyLegenda As New FrmLegenda4512U_JOURNAL
        MyLegenda.ShowDialog()
    End Sub

    'Сохранить
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' An empty code stays empty if no status is selected, and Save4512U turns it into NULL.
        Dim pPR_KVITOK As String = ""

        ' Nothing is saved unless the send date passes Check.
        If Me.Check() Then

            ' Here the edit combo index 0..2 maps straight to codes "0".."2", because that combo
            ' has no blank item. With no selection the initial empty text is passed.
            Select Case cmbPR_KVITOK.SelectedIndex
                Case 0
                    pPR_KVITOK = "0"
                Case 1
                    pPR_KVITOK = "1"
                Case 2
                    pPR_KVITOK = "2"
            End Select
            ' Save4512U runs its own notice-file check before touching the database.
            Save4512U(pPR_KVITOK)
        End If

    End Sub

    'проверки
    Private Function Check() As Boolean

        ' The send date is required and must not be earlier than the current row's formation date.
        ' The formation date is formatted to dd.MM.yyyy so both sides go through
        ' FormatDateForEqual the same way. For example, formed 10.03.2020 and sent 09.03.2020 is
        ' rejected; the same day is allowed, because the test is a strict greater-than.
        Check = False

        If tbDATE_O.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата отправления файла.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_O.Focus()
            Exit Function

        ElseIf FormatDateForEqual(Format(GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "DATE_F")), "dd.MM.yyyy")) > FormatDateForEqual(tbDATE_O.Text.Trim) Then
            Beep()
            MsgBox("Дата отправления файла не должна быть ранее даты формирования.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_O.Focus()
            Exit Function
        End If

        ' Reached only when the send date is present and not earlier than the formation date.
        Check = True

    End Function

    'Сохранение в таблице U4512_ECVT
    Private Sub Save4512U(ByVal pPR_KVITOK As String)

        ' These locals hide the DS field. REPLY_FROM_DB starts as a one-element array and is
        ' resized to the file's length when a notice is read.
        Dim DS As New DataSet
        Dim RezCode As Integer
        Dim REPLY_FROM_DB(0) As Byte

        ' Check_UVED must run first: when a file is picked it copies that path into
        ' strFULLNAME_FILE_FOR_DB, which the read below uses.
        If Check_UVED() Then

            Dim cmd As System.Data.SqlClient.SqlCommand

            Dim MyFile As System.IO.FileStream
            ' The pending path is either a picked file or the temporary copy FillFieldsCurFile
            ' extracted. Saving without picking a new file therefore resends the notice already
            ' stored.
            If Me.strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
                MyFile = New System.IO.FileStream(strFULLNAME_FILE_FOR_DB.Trim, IO.FileMode.OpenOrCreate, IO.FileAccess.Read)
                ' An upper bound of Length - 1 gives exactly Length bytes. For example, a
                ' 2048-byte file gives indices 0 to 2047.
                ReDim REPLY_FROM_DB(CInt(MyFile.Length) - 1)
                Try
                    MyFile.Read(REPLY_FROM_DB, 0, CInt(MyFile.Length))

                Catch ex As IO.IOException
                    ' On a read error the save is abandoned before any database call, and the
                    ' stream is still closed in Finally.
                    REPLY_FROM_DB = Nothing
                    MsgError("Ошибка при чтении файла с уведомлением:" & vbNewLine & strFULLNAME_FILE_FOR_DB.Trim & vbNewLine & ex.Message & vbNewLine & ex.Source.ToString, "Чтение файла с уведомлением.")
                    Exit Sub
                Finally
                    MyFile.Close()
                End Try
            End If

            Try
                ' The shared connection is opened here for ExecuteNonQuery and closed in Finally
                ' on every path.
                gConString.Open()
                cmd = New System.Data.SqlClient.SqlCommand()

                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "U4512_ECVT_UPDATE"
                cmd.Connection = gConString

                ' Output parameter carrying the procedure's result code, read after execution.
                cmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RC", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
                cmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
                cmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UID", BCCAS.Current.User.UID))
                ' The target row is taken from the grid's current row at the moment of saving.
                cmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FILE_ID", CInt(GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")))))
                ' An empty status code becomes NULL; the note does the same when blank.
                cmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PR_KVITOK", IIf(pPR_KVITOK.Length = 0, DBNull.Value, pPR_KVITOK)))
                cmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PRIM", IIf(tbPRIM.Text.Trim.Length = 0, DBNull.Value, tbPRIM.Text.Trim)))

                ' The two dates are added only when filled. When one is absent the parameter is
                ' left out entirely rather than sent as NULL.
                If Me.tbDATE_O.Text.Trim.Length > 0 Then cmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DATE_O", Convert_DDdotMMdotYYYY_To_Date(Me.tbDATE_O.Text.Trim)))

                If Me.tbD_REPLY.Text.Trim.Length > 0 Then cmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@D_REPLY", Convert_DDdotMMdotYYYY_To_Date(Me.tbD_REPLY.Text.Trim)))

                ' Only the bare file name is stored. For example, a path ending in UV123.XML sends
                ' UV123.XML, together with the bytes read above.
                If Me.strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
                    cmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@REPLY_FILENAME", System.IO.Path.GetFileName(Me.strFULLNAME_FILE_FOR_DB.Trim)))
                    cmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@REPLY", REPLY_FROM_DB))
                End If

                cmd.ExecuteNonQuery()
                ' Per the messages below, 0 means success, 10 an update error and 15 a file no
                ' longer in the database. Any other code shows nothing.
                RezCode = CInt(cmd.Parameters.Item("@RC").Value)

                Select Case RezCode
                    Case 10 'Ошибка при обновлении информации об архивном файле.
                        MsgError("Ошибка при обновлении информации об архивном файле.", Me.Text)
                    Case 15 'Архивный файл не найден. Обновите список архивных файлов.
                        MsgError("Архивный файл не найден в базе данных. Обновите список архивных файлов.", Me.Text)
                    Case 0
                        ' On success the grid is refilled at the same FILE_ID, which also reloads
                        ' the edit fields and re-extracts the notice.
                        FillGrid(GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), False)
                        MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                End Select

            Catch ex As Exception
                MsgError("Ошибка при коррекции информации в таблице U4512_ECVT." & vbNewLine & ex.Message.ToString, "Сообщение об ошибке")
            Finally
                gConString.Close()
            End Try
        End If

    End Sub

    'Заполнение полей текущего архивного файла
    Private Sub FillFieldsCurFile()

        ' Resets the row state first, so a row without a stored notice does not carry the previous
        ' row's notice path into the next save.
        CurrentFILE_ID = 0
        tbReplyFile.Text = ""
        strFULLNAME_FILE_FOR_DB = ""

        ' Needs both a valid current index and a non-empty result.
        If Me.GridDoc.CurrentRowIndex >= 0 And GridDocCount > 0 Then

            CurrentFILE_ID = CInt(GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")))

            ' Maps the stored code back to the edit combo: "0", "1" and "2" to indices 0 to 2, and
            ' NULL to no selection. Any other code leaves the combo as it was.
            If Not IsDBNull(GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PR_KVITOK"))) Then
                Select Case GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PR_KVITOK")).ToString
                    Case "0"
                        cmbPR_KVITOK.SelectedIndex = 0
                    Case "1"
                        cmbPR_KVITOK.SelectedIndex = 1
                    Case "2"
                        cmbPR_KVITOK.SelectedIndex = 2
                End Select
            Else
                cmbPR_KVITOK.SelectedIndex = -1
            End If

            If IsDBNull(GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PRIM"))) Then
                tbPRIM.Text = ""
            Else
                tbPRIM.Text = GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PRIM")).ToString
            End If

            ' The send date is shown as dd.MM.yyyy, the format Check and Save4512U parse.
            tbDATE_O.Text = Format(GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "DATE_O")), "dd.MM.yyyy")
            If IsDBNull(GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))) Then
                tbD_REPLY.Text = ""
            Else
                tbD_REPLY.Text = Format(CDate(GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))), "dd.MM.yyyy")
            End If

            ' REPLY has no grid style, so its row is found in DS by FILE_ID through CurRowInDS.
            ' Once the grid is sorted, its row index no longer matches the DS row index.
            If IsDBNull(DS.Tables(0).Rows(CurRowInDS(CInt(GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))))).Item("REPLY")) Then
                Me.LblImageInDB.Text = ""
            Else
                ' A non-empty label raises LblImageInDB_TextChanged, which enables viewing and,
                ' for non-audit users, deleting the stored notice.
                Me.LblImageInDB.Text = "В базе данных есть файл с уведомлением: "
                If IsDBNull(GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME"))) Then
                    ' Used as the shown name when a notice is stored without a file name.
                    Me.LblImageInDB.Text &= "<без имени>.txt"
                Else
                    Me.LblImageInDB.Text &= GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString
                End If
            End If


            ' Writes the stored notice to a temporary file named after REPLY_FILENAME, so it can
            ' be viewed and resent on save.
            If Not IsDBNull(DS.Tables(0).Rows(CurRowInDS(CInt(GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))))).Item("REPLY")) Then
                Dim FullFileNameTemp As String = ""
                Dim FullDataFromDB() As Byte
                Dim UPPER As Long
                FullDataFromDB = DS.Tables(0).Rows(CurRowInDS(CInt(GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))))).Item("REPLY")
                ' The whole stored notice is written back: Save4512U stores exactly the file's
                ' bytes. Changing either side alone alters the restored file.
                UPPER = FullDataFromDB.Length
                FullFileNameTemp = BCCAS.SpecialDirectory.CreateTempFile(GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString)
                ' A non-zero length counts as True. An empty name from CreateTempFile skips the
                ' write and leaves both paths empty.
                If FullFileNameTemp.Length Then
                    Dim MyFile As New System.IO.FileStream(FullFileNameTemp, IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
                    Try
                        MyFile.Write(FullDataFromDB, 0, CInt(UPPER))
                    Catch ex As IO.IOException
                        MsgError("Ошибка при записи файла на диск. " & vbNewLine & ex.Message & vbNewLine & ex.Source.ToString, "Сообщение об ошибке")
                        ' On a write error the method leaves before the paths are set, so this row
                        ' has no notice to view or resend.
                        Exit Sub
                    Finally
                        MyFile.Close()
                    End Try
                    ' The same temporary path serves two roles: the viewer opens the first, and
                    ' the next save sends the second.
                    strFULLNAME_FILE_FROM_DB_TEMP = FullFileNameTemp
                    strFULLNAME_FILE_FOR_DB = FullFileNameTemp
                End If
            End If

        Else
            ' No current row, so every edit field is emptied.
            ClearFieldsCurFile()
        End If

    End Sub

    ''' <summary>
    ''' Empties the edit controls. Clearing LblImageInDB also disables the view and
    ''' delete-from-database buttons through its TextChanged handler. CurrentFILE_ID and the stored
    ''' paths are left unchanged here.
    ''' </summary>
    Private Sub ClearFieldsCurFile()

        tbPRIM.Text = ""
        cmbPR_KVITOK.SelectedIndex = -1
        tbDATE_O.Text = ""
        tbD_REPLY.Text = ""
        tbReplyFile.Text = ""
        LblImageInDB.Text = ""

    End Sub

    'Приём квитанций
    Private Sub btnKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKVITOK.Click

        ' Opens the receipt intake form modally. Afterwards the grid is refreshed at the current
        ' FILE_ID, but only if it had rows before.
        Dim kvitok As New Frm4512U_ECVT_KVIT

        kvitok.ShowDialog()

        'обновление грида
        If GridDocCount > 0 Then
            FillGrid(CInt(GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))), False)
        End If

    End Sub

    ''' <summary>
    ''' A header click sorts the grid, which moves rows under the current index. On the next paint
    ''' this finds the row with CurrentFILE_ID again and restores the clicked column, then clears
    ''' the flag so it runs only once.
    ''' </summary>
    Private Sub GridDoc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridDoc.Paint

        If FlagForPaint Then

            If CurrentFILE_ID > 0 Then
                PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "FILE_ID", CurrentFILE_ID)
            End If

            ' Keeps the row chosen by PositionInGrid and moves to the clicked column.
            GridDoc.CurrentCell = New DataGridCell(GridDoc.CurrentRowIndex, CurrentColumn)
            FlagForPaint = False
        End If

    End Sub

    ''' <summary>
    ''' Runs on every cell move, including moves within the same row. Each run refreshes the counter
    ''' and reloads the edit fields, which also rewrites the temporary notice file. For example, the
    ''' third of 12 rows shows "3 / 12".
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged

        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
        FillFieldsCurFile()

    End Sub

    ''' <summary>
    ''' Enter on the status filter jumps to the extra check box when it is enabled, and otherwise to
    ''' chkSTATUS_NULL.
    ''' </summary>
    Private Sub cmbReply_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPR_KVITOK_USL.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If Me.chkSTATUS_MINUS_CHECK.Enabled Then
                Me.chkSTATUS_MINUS_CHECK.Focus()
            Else
                chkSTATUS_NULL.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Enter acts like Tab: focus moves to the next control in tab order, and Handled stops the key
    ''' going further. The same pattern repeats in the KeyDown handlers below.
    ''' </summary>
    Private Sub txtD_DOC_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtD_DOC_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F_END.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If

    End Sub

    Private Sub txtD_PRED_BANK_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F_BEG.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If

    End Sub

    Private Sub txtD_PRED_BANK_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub ChkSTATUS_MINUS_CHECK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSTATUS_MINUS_CHECK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Each date box filters its text on every change and reformats it when focus leaves, so
    ''' FillGrid, Check and Save4512U see text in the expected shape.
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
    ''' The number boxes filter on every change, so the CInt calls in CheckUslOtbora and FillGrid
    ''' receive filtered text.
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
            Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If

    End Sub

    Private Sub tbDATE_O_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.TextChanged

        FiltrInputDate(tbDATE_O)

    End Sub

    Private Sub tbDATE_O_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.LostFocus

        FormatInputDate(tbDATE_O, True)

    End Sub

    ''' <summary>
    ''' Enter on the last filter control wraps back to the first one.
    ''' </summary>
    Private Sub chkSTATUS_NULL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSTATUS_NULL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.tbNUM_F_BEG.Focus()
        End If
    End Sub


    ''' <summary>
    ''' The calendar opens on the current text. An empty sDate, for example after the calendar is
    ''' closed without a choice, keeps the old text.
    ''' </summary>
    Private Sub btnMonth_DATE_F_BEG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_F_BEG.Click

        Dim pForm As FrmMonth
        Dim pDate As String = Me.tbDATE_F_BEG.Text.Trim
        pForm = New FrmMonth(pDate, False)
        pForm.ShowDialog()

        Me.tbDATE_F_BEG.Text = IIf(pForm.sDate.Trim.Length > 0, pForm.sDate.Trim, Me.tbDATE_F_BEG.Text)

    End Sub

    Private Sub btnMonth_DATE_F_END_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_F_END.Click

        Dim pForm As FrmMonth
        Dim pDate As String = Me.tbDATE_F_END.Text.Trim
        pForm = New FrmMonth(pDate, False)
        pForm.ShowDialog()

        Me.tbDATE_F_END.Text = IIf(pForm.sDate.Trim.Length > 0, pForm.sDate.Trim, Me.tbDATE_F_END.Text)

    End Sub

    Private Sub btnMonth_DATE_O_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_O.Click


        Dim pForm As FrmMonth
        Dim pDate As String = Me.tbDATE_O.Text.Trim
        pForm = New FrmMonth(pDate, False)
        pForm.ShowDialog()

        Me.tbDATE_O.Text = IIf(pForm.sDate.Trim.Length > 0, pForm.sDate.Trim, Me.tbDATE_O.Text)

    End Sub

    ''' <summary>
    ''' Only clicks on a column header arm the repositioning in Paint; clicks on cells do not.
    ''' </summary>
    Private Sub GridDoc_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridDoc.MouseUp

        Dim hti As DataGrid.HitTestInfo = Me.GridDoc.HitTest(e.X, e.Y)

        If hti.Type = DataGrid.HitTestType.ColumnHeader Then
            Me.FlagForPaint = True
            Me.CurrentColumn = hti.Column
        End If

    End Sub

    ''' <summary>
    ''' The menu item reuses the button's handler, so both follow the same refresh path.
    ''' </summary>
    Private Sub MnuKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuKVITOK.Click
        Me.btnKVITOK.PerformClick()
    End Sub

    ''' <summary>
    ''' When a row is current, the dialog filter is narrowed to notice names built from the archive
    ''' name. The part before the first dot gets "UV" in front; for example, "AB123.ARJ" offers
    ''' UVAB123.TXT, UVAB123.RTF and UVAB123.XML.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click

        Dim ff As String = ""
        Dim ftsuved As String = ""
        Dim sFILTER As String = ""

        If GridDoc.CurrentRowIndex >= 0 Then
            ftsuved = GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "ARJFILENAME")).ToString

            ff = "UV" & ftsuved.Substring(0, ftsuved.IndexOf("."))
            sFILTER = "Text Format (" & ff & ".TXT;" & ff & ".RTF;" & ff & ".XML;)|" & ff & ".TXT;" & ff & ".RTF;" & ff & ".XML|All files (*.*)|*.*"
        Else
            sFILTER = "Text Format (*.TXT;*.RTF;*.XML)|*.TXT;*.RTF;*.XML|All files (*.*)|*.*"
        End If

        OpenFileDialog1.Title = "Выбор файла с уведомлением о принятии/непринятии "
        OpenFileDialog1.Filter = sFILTER

        ' The configured folder is used only when it is set and exists; otherwise the dialog uses
        ' its own default.
        If gPathToECC4512U_UVED.ToString.Trim.Length > 0 AndAlso IO.Directory.Exists(gPathToECC4512U_UVED.ToString) Then
            OpenFileDialog1.InitialDirectory = gPathToECC4512U_UVED.ToString
        End If

        ' Putting the picked path into tbReplyFile enables the view button through its TextChanged
        ' handler. The status and notice date are then pre-filled from the file.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If OpenFileDialog1.FileName.Trim.Length > 0 Then
                Me.tbReplyFile.Text = OpenFileDialog1.FileName.Trim
                AutoFillStatusEM(Me.tbReplyFile.Text)
            End If
        End If

        ' The designer dialog component is disposed after each use.
        OpenFileDialog1.Dispose()

    End Sub

    ''' <summary>
    ''' Pre-fills the status combo and notice date from the tags of the chosen notice file. Values
    ''' the file lacks leave the fields unchanged.
    ''' </summary>
    Private Sub AutoFillStatusEM(ByVal FullPathToUved As String)

        Dim TMP As String = ""

        TMP = GetValueFromXML(FullPathToUved, "REZ_ARH")
        If TMP.Trim.Length >= 0 Then
            ' "не принят" is tested first because it contains "принят". In the other order, a
            ' rejection would be marked as accepted. No match leaves the combo unchanged.
            If TMP.Trim.IndexOf("не принят") >= 0 Then
                cmbPR_KVITOK.SelectedIndex = 2
            ElseIf TMP.Trim.IndexOf("принят") >= 0 Then
                cmbPR_KVITOK.SelectedIndex = 1
            End If
        End If

        ' The date is applied only when it passes CheckDatDDMMYYYY, so a malformed tag leaves
        ' tbD_REPLY as it was.
        TMP = GetValueFromXML(FullPathToUved, "DATE_UV")
        If TMP.Trim.Length > 0 Then
            If CheckDatDDMMYYYY(TMP) = True Then
                tbD_REPLY.Text = SetDotForDate(TMP)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns "" after showing a message on any failure. The file is read three times: as a schema
    ''' and as data into a local DataSet, which only has to succeed, then into an XmlDocument for
    ''' the lookup.
    ''' </summary>
    Private Function GetValueFromXML(ByVal XmlFile As String, ByVal Tag As String) As String

        Dim DS As New DataSet
        Dim xmlDoc As New Xml.XmlDocument
        Dim node As Xml.XmlNode
        Dim xmlSettings As New Xml.XmlReaderSettings
        ' DTDs are parsed, but with XmlResolver set to Nothing, resources the file refers to
        ' outside itself are not fetched; the XmlDocument below is set the same way.
        xmlSettings.DtdProcessing = Xml.DtdProcessing.Parse
        xmlSettings.XmlResolver = Nothing
        GetValueFromXML = ""

        Try
            Using reader As Xml.XmlReader = Xml.XmlReader.Create(XmlFile, xmlSettings)
                Call DS.ReadXmlSchema(reader)
            End Using
            Using reader As Xml.XmlReader = Xml.XmlReader.Create(XmlFile, xmlSettings)
                Call DS.ReadXml(reader)
            End Using
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(XmlFile)
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать XML-файл " & XmlFile & vbCrLf & ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            DS.Clear()
            Exit Function
        End Try

        Try
            ' The path is relative to the document, so the root element must be UV. For example,
            ' <UV><REZ_ARH>...</REZ_ARH></UV> finds REZ_ARH.
            node = xmlDoc.SelectSingleNode("UV/" & Tag)
            If node Is Nothing Then
                MsgBox("Ошибка! Не найден тэг <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Else
                ' REZ_ARH and DATE_UV must be non-empty, and an empty one gives "" with a message.
                ' Any other tag is returned trimmed, even when empty.
                Select Case Tag
                    Case "REZ_ARH" 'Результат обработки архивного файла
                        If node.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = node.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Select
                        End If

                    Case "DATE_UV" 'Дата формирования уведомления
                        If node.InnerText.Trim.Length > 0 Then
                            ' The date's separators are changed to dots before it is returned.
                            GetValueFromXML = ChangeSepDateToDot(node.InnerText.Trim)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case Else
                        GetValueFromXML = node.InnerText.Trim
                End Select
            End If

        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать выбранный XML-файл." & vbNewLine & ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        End Try

    End Function

    ''' <summary>
    ''' Scans DS linearly and returns the first row whose FILE_ID matches. With no match the
    ''' function returns 0, the Integer default, which is the first row.
    ''' </summary>
    Private Function CurRowInDS(ByVal FILE_ID As Integer) As Integer

        Dim currow As Integer
        For currow = 0 To DS.Tables(0).Rows.Count - 1
            ' The Object cell is compared with the Integer through late binding.
            If DS.Tables(0).Rows(currow).Item("FILE_ID") = FILE_ID Then
                CurRowInDS = currow
                Exit For
            End If
        Next

    End Function

    ''' <summary>
    ''' Opens the picked notice file through ShowByViewerFromReestr; the button is enabled only
    ''' while that file exists.
    ''' </summary>
    Private Sub btnShowReply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReply.Click
        ShowByViewerFromReestr(Me.tbReplyFile.Text.Trim, Me.Handle, False)
    End Sub

    Private Sub btnShowReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReplyInDB.Click
        ' Works only after a stored notice has been extracted to a temporary file.
        If Me.strFULLNAME_FILE_FROM_DB_TEMP.Trim.Length > 0 Then
            ShowByViewerFromReestr(Me.strFULLNAME_FILE_FROM_DB_TEMP.Trim, Me.Handle, False)
        End If
    End Sub

    Private Sub btnDelReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelReplyInDB.Click
        ' The delete runs only after a Yes answer.
        If BCCAS.Message.Question("Вы действительно хотите удалить из базы данных файл с уведомлением о принятии/непринятии архивного файла ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
            DeleteReplyFromDB()
        End If
    End Sub

    ''' <summary>
    ''' Runs U4512_ECVT_DELETE_REPLY through a data adapter and reads the result code from column
    ''' "RC" of the first returned row. Code 0 refills at the same FILE_ID and clears the pending
    ''' path, so the next save does not send the deleted notice back.
    ''' </summary>
    Private Sub DeleteReplyFromDB()

        Dim DS As New DataSet
        Dim RezCode As Integer

        Try
            Dim CmdString As String
            ' The tab and spaces inside the command text are only whitespace to SQL.
            CmdString = "EXECUTE U4512_ECVT_DELETE_REPLY @BANK_ID" & vbTab & "      = @BANK_ID" & _
                          ", @FILE_ID          = @FILE_ID" & _
                          ", @UID              = @UID" & _
                          ", @RC               = 0"

            Dim myAdapter As New SqlClient.SqlDataAdapter(CmdString, gConString)
            myAdapter.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            myAdapter.SelectCommand.Parameters.AddWithValue("@FILE_ID", CInt(GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))))
            myAdapter.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)

            myAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            myAdapter.Fill(DS)
            ' The procedure must return at least one row with an RC column; otherwise this throws
            ' and the Catch reports it.
            RezCode = CInt(DS.Tables(0).Rows(0)("RC"))

            Select Case RezCode
                Case 0
                    FillGrid(GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")), False)
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                    Me.strFULLNAME_FILE_FOR_DB = ""
                Case 10 ' Ошибка при удалении из базы данных файла с уведомлением о принятии/непринятии архивного файла.
                    MsgError("Ошибка при удалении из базы данных файла c уведомлением о принятии/непринятии архивного файла.", "Удаление из базы данных файла с уведомлением о принятии/непринятии архивного файла")
                Case 15 ' Архивный файл не найден. Обновите список архивных файлов.
                    MsgError("Архивный файл не найден. Обновите список архивных файлов.", "Удаление из базы данных файла с уведомлением о принятии/непринятии архивного файла")
            End Select

        Catch ex As Exception
            MsgError("Ошибка при удалении из базы данных файла с уведомлением о принятии/непринятии архивного файла." & vbNewLine & ex.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try

    End Sub

    'проверки
    Private Function Check_UVED() As Boolean

        ' An empty box passes and keeps the current pending path, which may be the extracted
        ' stored notice. A box naming an existing file replaces the pending path; a missing file
        ' fails and moves focus to the browse button.
        Check_UVED = False

        If Me.tbReplyFile.Text.Trim.Length > 0 Then
            If Not IO.File.Exists(tbReplyFile.Text.Trim) Then
                Beep()
                MsgBox("Указанный файл с уведомлением о принятии/непринятии архивного файла не найден.", MsgBoxStyle.Exclamation, Me.Text)
                BtnFolderBrowser.Focus()
                Exit Function
            Else
                Me.strFULLNAME_FILE_FOR_DB = Me.tbReplyFile.Text.Trim
            End If
        End If
        ' Reached when the box is empty or names an existing file.
        Check_UVED = True

    End Function

    ''' <summary>
    ''' The view button follows whether the typed or picked path exists at this moment.
    ''' </summary>
    Private Sub tbReplyFile_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbReplyFile.TextChanged
        btnShowReply.Enabled = False
        If Me.tbReplyFile.Text.Trim.Length > 0 AndAlso System.IO.File.Exists(Me.tbReplyFile.Text.Trim) Then
            btnShowReply.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The label is non-empty exactly when the current row has a stored notice, so it drives the
    ''' view and delete buttons. Audit users never get delete.
    ''' </summary>
    Private Sub LblImageInDB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblImageInDB.TextChanged
        If Me.LblImageInDB.Text.Trim.Length > 0 Then
            btnDelReplyInDB.Enabled = True
            btnShowReplyInDB.Enabled = True
            If BCCAS.Current.User.IsAUDIT Then btnDelReplyInDB.Enabled = False
        Else
            btnDelReplyInDB.Enabled = False
            btnShowReplyInDB.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Enter in the notice date moves focus straight to the status combo.
    ''' </summary>
    Private Sub tbD_REPLY_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.cmbPR_KVITOK.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The notice date follows the same filter-then-format pattern as the other date boxes.
    ''' </summary>
    Private Sub tbD_REPLY_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY.LostFocus

        FormatInputDate(Me.tbD_REPLY, True)

    End Sub

    Private Sub tbD_REPLY_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY.TextChanged

        FiltrInputDate(Me.tbD_REPLY)

    End Sub

    ''' <summary>
    ''' Opens the second receipt form modally, then refreshes at the current FILE_ID only if the
    ''' grid had rows, as btnKVITOK does.
    ''' </summary>
    Private Sub btnUV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUV.Click
        Dim kvitok As New Frm4512U_ECVT_ARJ_KVIT
        kvitok.ShowDialog()
        'обновление грида
        If GridDocCount > 0 Then
            FillGrid(CInt(GridDoc.Item(Me.GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))), False)
        End If
    End Sub

#End Region

End Class

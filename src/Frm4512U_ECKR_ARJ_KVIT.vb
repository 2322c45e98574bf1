''' <summary>
''' Lists notification XML files from a chosen directory, lets the user tick the ones to accept, and
''' records each accepted one in the database through a stored procedure before moving or deleting
''' the file. FillGrid scans the directory for files whose names start with UVDCKR and reads their
''' tags through GetValueFromXML into a FILE_INFO DataTable. It then filters that table by the four
''' date boxes and binds the result to GridDoc with a freshly built table style. FillGrid also sets
''' ts, tsColumnsCount and GridDocCount, which Check, CheckFillCurRow, UpdateU4512_ECKR and the
''' select buttons use to find columns and bound their row loops, so FillGrid must run before any of
''' them. Processing runs Check, then UpdateU4512_ECKR, which calls SaveUV for each ticked row,
''' handles the file according to the chosen option, and finally calls FillGrid again so the grid
''' shows what is left in the directory.
''' </summary>
Public Class Frm4512U_ECKR_ARJ_KVIT
    ''' <summary>
    ''' Table style shared by every FillGrid call; it is cleared and rebuilt each time, and column
    ''' positions are looked up in it by name throughout the form.
    ''' </summary>
    Private ts As New DataGridTableStyle
    ''' <summary>
    ''' Number of column styles added to ts during the last FillGrid; it is passed with ts to every
    ''' GetColNumberByName call, so it must match the styles actually added.
    ''' </summary>
    Private tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Number of rows visible in the filtered view after the last FillGrid; every loop over grid
    ''' rows stops at GridDocCount - 1, so rows hidden by the date filter are never read.
    ''' </summary>
    Private GridDocCount As Integer = 0
    ''' <summary>
    ''' Ticked-row count recorded by Check, used as the "of N" total in the progress label and in
    ''' the partial-success message.
    ''' </summary>
    Private intCountSelectKVITOK As Integer
    ''' <summary>
    ''' Colour flag passed to each column style in FillGrid and flipped from the context menu; the
    ''' menu caption reads it to show "enable" or "disable".
    ''' </summary>
    Private Priz_Color As Boolean = True
    ''' <summary>
    ''' Fills the path from the global setting, loads the grid if the directory exists, and sets the
    ''' default options; when the path is empty nothing is loaded and the buttons keep their
    ''' designer state.
    ''' </summary>
    Private Sub Frm4512_KVIT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Priz_Color = True

        TbPath.Text = gPathToECK4512U_UVED.Trim
        If TbPath.Text.Length > 0 Then
            ' Strips one trailing backslash so later code can always join the path and a file name
            ' with a single "\", e.g. "C:\UV\" becomes "C:\UV".
            If TbPath.Text.Substring(TbPath.Text.Length - 1, 1) = "\" Then
                TbPath.Text = TbPath.Text.Substring(0, TbPath.Text.Length - 1)
            End If

            ' With a missing directory the action buttons are switched off here, because FillGrid,
            ' which normally manages them, is skipped.
            If Not System.IO.Directory.Exists(TbPath.Text) Then
                MsgBox("Указан не существующий путь к каталогу с уведомлениями о принятии/непринятии архивных файлов.", MsgBoxStyle.Exclamation, Me.Text)
                btnSelectAll.Enabled = False
                btnUnSelectAll.Enabled = False
                btnPrint.Enabled = False
                btnSaveKvitok.Enabled = False
            Else
                FillGrid(TbPath.Text)
            End If
        End If

        chkSaveKvitok.Checked = True
        ' Setting this option raises rbMoveKVIT_CheckedChanged when the value actually changes,
        ' which enables tbNewDirectory and puts today's date in it as the default folder name.
        rbMoveKVIT.Checked = True
        tbDATE_ARJ_BEG.Focus()

        '++++++++++++++ Установка всем Lable шрифта  ++++++++++++++++
        SetLabelsBold(Me)
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    End Sub

    ''' <summary>
    ''' Validates the selection, locks the form while processing, and reports either full success or
    ''' how many of the ticked notifications went through.
    ''' </summary>
    Private Sub btnSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveKvitok.Click
        Dim CountOK As Integer = 0
        If Check() Then
            ' Locks the option groups and the action and Close buttons so nothing can change the
            ' grid or the options while rows are being processed and files moved.
            SetFormDisabled()

            ' Кнопка Обработать
            If UpdateU4512_ECKR(CountOK) Then
                MsgBox("Приём уведомлений осуществлён успешно.", MsgBoxStyle.Information, Me.Text)
            Else
                ' CountOK is filled ByRef by UpdateU4512_ECKR and intCountSelectKVITOK by Check,
                ' e.g. "processed 3 of 5" when two rows failed or processing stopped early.
                MsgBox("Приём уведомлений осуществлён, успешно обработано " & CountOK.ToString & " из " & intCountSelectKVITOK.ToString & " выбранных уведомлений.", MsgBoxStyle.Information, Me.Text)
            End If

            ' SetFormEnabled turns btnSaveKvitok back on without checking grid rows or audit
            ' rights, so it is enabled here even when the refilled grid is empty.
            SetFormEnabled()
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when at least one visible row is ticked and, for the move option, a target
    ''' folder name is given; on failure it beeps, shows why and focuses the control to fix.
    ''' </summary>
    Private Function Check() As Boolean
        Dim CountSelect As Integer = 0
        Dim CurRow As Integer = 0
        Check = False

        ' Проверка наличия выбранных записей 
        For CurRow = 0 To GridDocCount - 1
            ' Only rows inside the filtered view are counted, because the loop is bounded by
            ' GridDocCount.
            If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then
                CountSelect = CountSelect + 1
            End If
        Next CurRow

        ' The count is stored before the empty check, so the later progress messages use the
        ' number found by the last Check.
        intCountSelectKVITOK = CountSelect

        If CountSelect = 0 Then
            Beep()
            MsgBox("В списке не выбрано ни одной уведомление.", MsgBoxStyle.Exclamation, Me.Text)
            GridDoc.Focus()
            Exit Function
        End If

        ' The move option needs a subfolder name, because UpdateU4512_ECKR builds the target as
        ' the source path plus this name.
        If rbMoveKVIT.Checked AndAlso tbNewDirectory.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Me.Text)
            tbNewDirectory.Focus()
            Exit Function
        End If

        Return True 'проверки выполнены
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch: it defines the FILE_INFO columns, parses each UVDCKR file
    ''' into a row, filters by the date boxes, rebuilds the table style and recomputes the row count
    ''' and button states.
    ''' </summary>
    Private Sub FillGrid(ByVal strDirPath As String)

        Dim DsMain As New DataSet

        ' =================== составление запроса
        Dim DtMain As DataTable = New DataTable("FILE_INFO")
        Dim DcNew As DataColumn
        Dim DrNew As DataRow

        Dim strFILTER As String = ""
        Dim dvDoc As DataView = New DataView

        ' All action buttons start disabled and are enabled again at the end only when the
        ' filtered view has rows.
        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        btnSaveKvitok.Enabled = False
        btnPrint.Enabled = False

        LbCount.Text = ""
        GridDocCount = 0

        ' An empty path unbinds the grid and leaves the old table style in ts; GridDocCount is
        ' zero, so the row loops elsewhere do nothing.
        If strDirPath.Trim.Length = 0 Then
            GridDocCount = 0
            GridDoc.DataSource = Nothing
            Exit Sub
        End If

        ' описание инф. по файлом уведомления

        ' Добавляем описание таблицы

        ' Добавление поля выбора записи

        DcNew = New DataColumn
        ' SELECT_FLAG is added first, so it is column 0 of the table and of the style; the click,
        ' select-all and processing code write to column 0 directly on that basis.
        DcNew.DataType = System.Type.GetType("System.Boolean")
        DcNew.ColumnName = "SELECT_FLAG"
        DcNew.AutoIncrement = False
        DcNew.Caption = "SELECT_FLAG"
        DcNew.ReadOnly = False
        DcNew.Unique = False
        DtMain.Columns.Add(DcNew)
        '--------------------------------------
        DcNew = New DataColumn
        DcNew.DataType = System.Type.GetType("System.String")
        DcNew.ColumnName = "FileName"
        DcNew.AutoIncrement = False
        DcNew.Caption = "FileName"
        DcNew.ReadOnly = False
        DcNew.Unique = False
        DtMain.Columns.Add(DcNew)
        '--------------------------------------
        DcNew = New DataColumn
        DcNew.DataType = System.Type.GetType("System.String")
        DcNew.ColumnName = "ARH"
        DcNew.AutoIncrement = False
        DcNew.Caption = "ARH"
        DcNew.ReadOnly = False
        DcNew.Unique = False
        DtMain.Columns.Add(DcNew)
        '--------------------------------------
        DcNew = New DataColumn
        DcNew.DataType = System.Type.GetType("System.String")
        DcNew.ColumnName = "STATUS_CHECK"
        DcNew.AutoIncrement = False
        DcNew.Caption = "STATUS_CHECK"
        DcNew.ReadOnly = False
        DcNew.Unique = False
        DtMain.Columns.Add(DcNew)
        '--------------------------------------
        DcNew = New DataColumn
        ' Both dates are typed as DateTime so the RowFilter comparisons below and the dd.MM.yyyy
        ' display format work on real dates rather than text.
        DcNew.DataType = System.Type.GetType("System.DateTime")
        DcNew.ColumnName = "DATE_ARH"
        DcNew.AutoIncrement = False
        DcNew.Caption = "DATE_ARH"
        DcNew.ReadOnly = False
        DcNew.Unique = False
        DtMain.Columns.Add(DcNew)
        '--------------------------------------
        DcNew = New DataColumn
        DcNew.DataType = System.Type.GetType("System.DateTime")
        DcNew.ColumnName = "DATE_UV"
        DcNew.AutoIncrement = False
        DcNew.Caption = "DATE_UV"
        DcNew.ReadOnly = False
        DcNew.Unique = False
        DtMain.Columns.Add(DcNew)
        '--------------------------------------
        DcNew = New DataColumn
        ' Time and size are kept as strings; UpdateU4512_ECKR later cuts the time text by
        ' position, so TIME_UV must hold HH:MM:SS.
        DcNew.DataType = System.Type.GetType("System.String")
        DcNew.ColumnName = "TIME_UV"
        DcNew.AutoIncrement = False
        DcNew.Caption = "TIME_UV"
        DcNew.ReadOnly = False
        DcNew.Unique = False
        DtMain.Columns.Add(DcNew)
        '--------------------------------------
        DcNew = New DataColumn
        DcNew.DataType = System.Type.GetType("System.String")
        DcNew.ColumnName = "SIZE_ARH"
        DcNew.AutoIncrement = False
        DcNew.Caption = "SIZE_ARH"
        DcNew.ReadOnly = False
        DcNew.Unique = False
        DtMain.Columns.Add(DcNew)
        '--------------------------------------
        DcNew = New DataColumn
        DcNew.DataType = System.Type.GetType("System.String")
        DcNew.ColumnName = "OPER"
        DcNew.AutoIncrement = False
        DcNew.Caption = "OPER"
        DcNew.ReadOnly = False
        DcNew.Unique = False
        DtMain.Columns.Add(DcNew)
        '--------------------------------------
        DcNew = New DataColumn
        DcNew.DataType = System.Type.GetType("System.String")
        DcNew.ColumnName = "TEL_OPER"
        DcNew.AutoIncrement = False
        DcNew.Caption = "TEL_OPER"
        DcNew.ReadOnly = False
        DcNew.Unique = False
        DtMain.Columns.Add(DcNew)
        '--------------------------------------

        DsMain.Tables.Add(DtMain)

        ' GetFiles lists only the top level of the directory; subfolders, including ones created
        ' by the move option, are not scanned.
        Dim di As New System.IO.DirectoryInfo(strDirPath)
        Dim aryFi As System.IO.FileInfo() = di.GetFiles()
        Dim fi As System.IO.FileInfo
        Dim DsXML As DataSet
        Dim XmlIsOk As Boolean
        Dim rd As Integer = -1
        Dim str As String = ""
        Dim PPIsAvail As Boolean = False

        For Each fi In aryFi
            ' Only files whose trimmed name begins with UVDCKR are treated as notifications;
            ' shorter names are skipped by the length test before Substring runs.
            If fi.Name.ToString.Trim.Length >= 6 AndAlso fi.Name.ToString.Trim.Substring(0, 6) = "UVDCKR" Then
                XmlIsOk = False

                ' A trial ReadXml into a throwaway DataSet decides whether the file is readable at
                ' all before any tags are read.
                Try
                    DsXML = New DataSet
                    DsXML.ReadXml(fi.FullName)
                    XmlIsOk = True
                Catch ex As Exception
                    ' Once the user answers No, PPIsAvail suppresses further read-error prompts
                    ' and unreadable files are skipped silently; Cancel stops the scan, but the
                    ' rows already added are still shown.
                    If Not PPIsAvail Then
                        Select Case MessageBox.Show("Ошибка! Невозможно прочитать XML-файл уведомления" + vbCrLf + fi.Name + vbCrLf + _
                                                    "Возможно, XML-файл уведомления поврежден или содержит КА (код аутентификации)." + vbCrLf + _
                                                    "В этом случае проведите процедуру аутентификации уведомления c помощью СКЗИ." + vbCrLf + vbCrLf + _
                                                    "Продолжить формировать сообщения о неудачных попытках чтения XML-файлов?", _
                                                    Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                            ' Yes keeps prompting for each later unreadable file.
                            Case DialogResult.Yes
                            Case DialogResult.No
                                PPIsAvail = True
                            Case Else
                                Exit For
                        End Select
                    End If
                End Try

                ' Every row starts ticked, and each missing or malformed required value clears the
                ' tick, so only complete rows arrive pre-selected.
                If XmlIsOk Then
                    rd += 1
                    DrNew = DtMain.NewRow
                    DrNew("SELECT_FLAG") = True
                    DrNew("FileName") = fi.Name.ToString.Trim

                    ' GetValueFromXML re-reads the whole file for each tag and sets XmlIsOk to
                    ' False when the file cannot be loaded or the tag is absent.
                    str = GetValueFromXML(fi.FullName, "ARH", XmlIsOk)
                    If str.Trim.Length > 0 Then
                        DrNew("ARH") = str
                    Else
                        DrNew("SELECT_FLAG") = False
                    End If

                    ' REZ_ARH 
                    str = GetValueFromXML(fi.FullName, "REZ_ARH", XmlIsOk)
                    If str.Trim.Length >= 0 Then
                        ' "не принят" is tested first because it contains "принят"; the text
                        ' "Архив не принят" becomes "не принят" rather than matching the accepted
                        ' case. Text with neither phrase is kept as is and is later rejected in
                        ' UpdateU4512_ECKR.
                        If str.Trim.IndexOf("не принят") >= 0 Then
                            str = "не принят"
                        ElseIf str.Trim.IndexOf("принят") >= 0 Then
                            str = "принят"
                        End If
                    End If
                    ' An empty status leaves the row unticked; REZ_ARH is one of the tags
                    ' GetValueFromXML reports as required.
                    If str.Trim.Length > 0 Then
                        DrNew("STATUS_CHECK") = str
                    Else
                        DrNew("SELECT_FLAG") = False
                    End If

                    ' GetValueFromXML has already changed the date separators to dots; the value
                    ' is then validated as DD.MM.YYYY before conversion, and a bad format both
                    ' clears the tick and shows a message naming the file.
                    str = GetValueFromXML(fi.FullName, "DATE_ARH", XmlIsOk)
                    If str.Trim.Length > 0 Then
                        If CheckDatDDMMYYYY(str) Then
                            DrNew("DATE_ARH") = Convert_DDdotMMdotYYYY_To_Date(SetDotForDate(str))
                        Else
                            DrNew("SELECT_FLAG") = False
                            MsgBox("Ошибка! Значение в тэге <DATE_ARH> в файле " & fi.FullName & " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Else
                        DrNew("SELECT_FLAG") = False
                    End If

                    ' DATE_UV
                    str = GetValueFromXML(fi.FullName, "DATE_UV", XmlIsOk)
                    ' Same handling as DATE_ARH; a row whose date was rejected has DBNull here,
                    ' which CheckFillCurRow treats as missing.
                    If str.Trim.Length > 0 Then
                        If CheckDatDDMMYYYY(str) Then
                            DrNew("DATE_UV") = Convert_DDdotMMdotYYYY_To_Date(SetDotForDate(str))
                        Else
                            DrNew("SELECT_FLAG") = False
                            MsgBox("Ошибка! Значение в тэге <DATE_UV> в файле " & fi.FullName & " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Else
                        DrNew("SELECT_FLAG") = False
                    End If

                    ' TIME_UV
                    str = GetValueFromXML(fi.FullName, "TIME_UV", XmlIsOk)
                    ' A valid time is passed through SetColonForDate before storing, so the stored
                    ' text has the colon layout that the fixed-position cuts in UpdateU4512_ECKR
                    ' rely on.
                    If str.Trim.Length > 0 Then
                        If CheckTimeHHMMSS(str) Then
                            DrNew("TIME_UV") = SetColonForDate(str)
                        Else
                            DrNew("SELECT_FLAG") = False
                            MsgBox("Ошибка! Значение в тэге <TIME_UV> в файле " & fi.FullName & " не соответствует формату ЧЧ:ММ:СС.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Else
                        DrNew("SELECT_FLAG") = False
                    End If

                    ' SIZE_ARH must pass CheckNumberOnly; the value is kept as text and is only
                    ' displayed and checked for presence later.
                    str = GetValueFromXML(fi.FullName, "SIZE_ARH", XmlIsOk)
                    If str.Trim.Length > 0 Then
                        If CheckNumberOnly(str) Then
                            DrNew("SIZE_ARH") = str
                        Else
                            DrNew("SELECT_FLAG") = False
                            MsgBox("Ошибка! Значение в тэге <SIZE_ARH> в файле " & fi.FullName & " не целочисленное.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Else
                        DrNew("SELECT_FLAG") = False
                    End If

                    ' OPER
                    str = GetValueFromXML(fi.FullName, "OPER", XmlIsOk)
                    ' OPER and TEL_OPER are optional: an empty value neither clears the tick nor
                    ' triggers a message.
                    If str.Trim.Length > 0 Then
                        DrNew("OPER") = str
                    End If

                    ' TEL_OPER
                    str = GetValueFromXML(fi.FullName, "TEL_OPER", XmlIsOk)
                    If str.Trim.Length > 0 Then
                        DrNew("TEL_OPER") = str
                    End If

                    ' The row is added only if every GetValueFromXML call succeeded; a single
                    ' missing tag anywhere in the file drops the whole row, not just the tick.
                    If XmlIsOk Then
                        DtMain.Rows.Add(DrNew)
                    End If
                End If
            End If
        Next fi


        Dim cntColumn As Integer
        Dim ColStyleTB As ClsStyle4512U_UV
        Dim ColStyleCM As DataGridBoolColumn

        ' Styles are cleared before the new data source is bound, so the grid never pairs the new
        ' table with an old style.
        GridDoc.TableStyles.Clear()

        ' The table is bound first and then replaced with its DefaultView, so the grid ends up
        ' bound to the filtered view.
        GridDoc.DataSource = DsMain.Tables(0)
        dvDoc = DsMain.Tables(0).DefaultView

        ' The date boxes are turned into a RowFilter string with DATE_ARH and DATE_UV bounds;
        ' empty boxes add nothing, and with all four empty the filter is empty and shows every
        ' row.
        If tbDATE_ARJ_BEG.Text.Trim.Length > 0 Then
            strFILTER = " DATE_ARH >= '" + Convert_DDdotMMdotYYYY_To_Date(tbDATE_ARJ_BEG.Text.Trim).ToString + "'"
        End If
        If tbDATE_ARJ_END.Text.Trim.Length > 0 Then
            ' Each later condition is joined with "and " only when an earlier one exists; the
            ' leading space on each condition keeps the tokens apart.
            If strFILTER.Trim.Length > 0 Then strFILTER = strFILTER + "and "
            strFILTER = strFILTER + " DATE_ARH <= '" + Convert_DDdotMMdotYYYY_To_Date(tbDATE_ARJ_END.Text.Trim).ToString + "'"
        End If

        If tbDATE_UV_BEG.Text.Trim.Length > 0 Then
            If strFILTER.Trim.Length > 0 Then strFILTER = strFILTER + "and "
            strFILTER = strFILTER + " DATE_UV >= '" + Convert_DDdotMMdotYYYY_To_Date(tbDATE_UV_BEG.Text.Trim).ToString + "'"
        End If

        If tbDATE_UV_END.Text.Trim.Length > 0 Then
            If strFILTER.Trim.Length > 0 Then strFILTER = strFILTER + "and "
            strFILTER = strFILTER + " DATE_UV <= '" + Convert_DDdotMMdotYYYY_To_Date(tbDATE_UV_END.Text.Trim).ToString + "'"
        End If

        ' GridDocCount is taken from the filtered view below, so the row loops elsewhere see only
        ' the rows that pass this filter.
        dvDoc.RowFilter = strFILTER
        GridDoc.DataSource = dvDoc

        '==========================
        ' настройки колонктита таблицы
        '==========================
        ' Установка числа колонок
        tsColumnsCount = 0

        ' Очистка стиля таблицы
        ts.GridColumnStyles.Clear()

        ' установка параметров стиля таблицы
        ts.AllowSorting = False
        ' The table style is read-only as a whole; the tick column is changed through GridDoc.Item
        ' in the click handlers rather than by editing a cell.
        ts.ReadOnly = True
        ts.ColumnHeadersVisible = True
        ' MappingName must equal the DataTable name "FILE_INFO" given above, or the grid ignores
        ' this style.
        ts.MappingName = "FILE_INFO"

        ts.RowHeadersVisible = True

        ' Переменные настроек
        ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        ts.AlternatingBackColor = Color.LightGray
        ts.BackColor = Color.WhiteSmoke
        ts.PreferredRowHeight = 19

        ' GridDocCount is recomputed from the filtered view, not from the table, so it can be
        ' smaller than the number of parsed files.
        GridDocCount = dvDoc.Count

        ' Shows the current position and the total, e.g. current row index 0 with 3 rows gives "1
        ' / 3"; an empty view shows "0 / 0".
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) + " / " + GridDocCount.ToString

        ' Перебор полей набора данных
        For cntColumn = 0 To DsMain.Tables(0).Columns.Count - 1
            ColStyleTB = New ClsStyle4512U_UV
            ' Every text column style is set up with STATUS_CHECK as its reference column, the
            ' grid and the current colour flag.
            ColStyleTB.Style4512U_UV("STATUS_CHECK", GridDoc, Priz_Color)
            ColStyleCM = New DataGridBoolColumn

            ColStyleTB.ReadOnly = True
            ColStyleTB.NullText = ""
            ColStyleTB.Alignment = HorizontalAlignment.Left

            ' The bool column is the only one marked writable, and AllowNull is False so the tick
            ' shows as two states.
            ColStyleCM.ReadOnly = False
            ColStyleCM.NullText = ""
            ColStyleCM.Alignment = HorizontalAlignment.Center
            ColStyleCM.AllowNull = False

            ' Columns are styled in table order, so the style order, and therefore grid column
            ' indexes, matches the order in which the columns were defined above.
            Select Case DsMain.Tables(0).Columns(cntColumn).ColumnName.Trim
                ' The header here says "accept notification"; this column is what the Check,
                ' select-all and processing loops read and write.
                Case "SELECT_FLAG"
                    ColStyleCM.HeaderText = "Принять" + vbCrLf + "уведомление"
                    ColStyleCM.MappingName = "SELECT_FLAG"
                    ColStyleCM.Width = 80

                    ts.GridColumnStyles.Add(ColStyleCM)
                    tsColumnsCount += 1
                Case "FileName"
                    ColStyleTB.HeaderText = "Имя" + vbCrLf + "файла" + vbCrLf + "с уведомлением"
                    ColStyleTB.MappingName = "FileName"
                    ColStyleTB.Width = 240
                    ColStyleTB.Alignment = HorizontalAlignment.Left

                    ts.GridColumnStyles.Add(ColStyleTB)
                    tsColumnsCount += 1
                Case "ARH"
                    ColStyleTB.HeaderText = "Имя" + vbCrLf + "архивного" + vbCrLf + "файла"
                    ColStyleTB.MappingName = "ARH"
                    ColStyleTB.Width = 240
                    ColStyleTB.Alignment = HorizontalAlignment.Left

                    ts.GridColumnStyles.Add(ColStyleTB)
                    tsColumnsCount += 1
                Case "STATUS_CHECK"
                    ColStyleTB.HeaderText = "Статус" + vbCrLf + "архивного" + vbCrLf + "файла"
                    ColStyleTB.MappingName = "STATUS_CHECK"
                    ColStyleTB.Width = 120
                    ColStyleTB.Alignment = HorizontalAlignment.Left

                    ts.GridColumnStyles.Add(ColStyleTB)
                    tsColumnsCount += 1
                Case "DATE_ARH"
                    ColStyleTB.HeaderText = "Дата" + vbCrLf + "формирования" + vbCrLf + "архивного файла"
                    ColStyleTB.MappingName = "DATE_ARH"
                    ColStyleTB.Width = 120
                    ColStyleTB.Alignment = HorizontalAlignment.Center
                    ColStyleTB.Format = "dd.MM.yyyy"

                    ts.GridColumnStyles.Add(ColStyleTB)
                    tsColumnsCount += 1
                Case "DATE_UV"
                    ColStyleTB.HeaderText = "Дата" + vbCrLf + "формирования" + vbCrLf + "уведомления"
                    ColStyleTB.MappingName = "DATE_UV"
                    ColStyleTB.Width = 120
                    ColStyleTB.Alignment = HorizontalAlignment.Center
                    ColStyleTB.Format = "dd.MM.yyyy"

                    ts.GridColumnStyles.Add(ColStyleTB)
                    tsColumnsCount += 1
                Case "TIME_UV"
                    ColStyleTB.HeaderText = "Время" + vbCrLf + "формирования" + vbCrLf + "уведомления"
                    ColStyleTB.MappingName = "TIME_UV"
                    ColStyleTB.Width = 120
                    ColStyleTB.Alignment = HorizontalAlignment.Center

                    ts.GridColumnStyles.Add(ColStyleTB)
                    tsColumnsCount += 1
                Case "SIZE_ARH"
                    ColStyleTB.HeaderText = "Размер" + vbCrLf + "архивного файла" + vbCrLf + "в байтах"
                    ColStyleTB.MappingName = "SIZE_ARH"
                    ColStyleTB.Width = 120
                    ColStyleTB.Alignment = HorizontalAlignment.Center

                    ts.GridColumnStyles.Add(ColStyleTB)
                    tsColumnsCount += 1
                Case "OPER"
                    ColStyleTB.HeaderText = "Идентификатор" + vbCrLf + "оператора"
                    ColStyleTB.MappingName = "OPER"
                    ColStyleTB.Width = 120
                    ColStyleTB.Alignment = HorizontalAlignment.Left

                    ts.GridColumnStyles.Add(ColStyleTB)
                    tsColumnsCount += 1
                Case "TEL_OPER"
                    ColStyleTB.HeaderText = "Телефон" + vbCrLf + "оператора"
                    ColStyleTB.MappingName = "TEL_OPER"
                    ColStyleTB.Width = 120
                    ColStyleTB.Alignment = HorizontalAlignment.Left

                    ts.GridColumnStyles.Add(ColStyleTB)
                    tsColumnsCount += 1
            End Select
        Next
        ' Установка сетки форматов столбцов;

        GridDoc.TableStyles.Clear()
        ' ts is attached only after all its column styles exist, so tsColumnsCount and the lookups
        ' by name match what the grid displays.
        GridDoc.TableStyles.Add(ts)
        GridDoc.Refresh()

        ' Buttons follow the filtered view: with no visible rows, print, select and process are
        ' all unavailable.
        If dvDoc.Count > 0 Then
            btnSelectAll.Enabled = True
            btnUnSelectAll.Enabled = True
            btnSaveKvitok.Enabled = True
            btnPrint.Enabled = True
        Else
            btnSelectAll.Enabled = False
            btnUnSelectAll.Enabled = False
            btnSaveKvitok.Enabled = False
            btnPrint.Enabled = False
        End If

        ' Users flagged as auditors can view and print but never process, whatever the row count.
        If BCCAS.Current.User.IsAUDIT Then
            btnSaveKvitok.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Returns the trimmed text of the tag UV/Tag in the given file, or an empty string; CheckXML
    ''' is set to False when the file cannot be loaded or the tag is absent, which makes FillGrid
    ''' drop the row.
    ''' </summary>
    Private Function GetValueFromXML(ByVal XmlFile As String, ByVal Tag As String, ByRef CheckXML As Boolean) As String
        Dim DsXML As DataSet = New DataSet
        Dim docXML As New System.Xml.XmlDocument
        Dim docNodeXML As System.Xml.XmlNode

        GetValueFromXML = ""

        Try
            ' Schema and data are read into a DataSet only as a further readability check; the
            ' value itself comes from the XmlDocument loaded next.
            DsXML.ReadXmlSchema(XmlFile)
            DsXML.ReadXml(XmlFile)
            docXML.Load(XmlFile)
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать XML-файл " & XmlFile & vbCrLf & ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            DsXML.Clear()
            CheckXML = False
            Exit Function
        End Try

        Try
            ' The path is relative to the document, so the tag must be a direct child of a root
            ' element named UV; a tag nested deeper returns Nothing.
            docNodeXML = docXML.SelectSingleNode("UV/" + Tag)

            ' A missing tag is an error for every tag, optional ones included, which is why a file
            ' without OPER or TEL_OPER is dropped entirely.
            If docNodeXML Is Nothing Then
                MsgBox("Ошибка! Не найден тэг <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                CheckXML = False
                Exit Function
            End If

            ' For the required tags an empty value produces a message and an empty return but
            ' leaves CheckXML True, so FillGrid keeps the row and only clears its tick.
            Select Case Tag
                Case "REZ_ARH"
                    If docNodeXML.InnerText.Trim.Length > 0 Then
                        GetValueFromXML = docNodeXML.InnerText.Trim
                    Else
                        MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    End If
                Case "DATE_ARH"
                    If docNodeXML.InnerText.Trim.Length > 0 Then
                        ' Dates are returned with their separators normalised to dots, which
                        ' FillGrid then checks against DD.MM.YYYY.
                        GetValueFromXML = ChangeSepDateToDot(docNodeXML.InnerText.Trim)
                    Else
                        MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    End If
                Case "DATE_UV"
                    If docNodeXML.InnerText.Trim.Length > 0 Then
                        GetValueFromXML = ChangeSepDateToDot(docNodeXML.InnerText.Trim)
                    Else
                        MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    End If
                Case "TIME_UV"
                    If docNodeXML.InnerText.Trim.Length > 0 Then
                        GetValueFromXML = docNodeXML.InnerText.Trim
                    Else
                        MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    End If
                Case "SIZE_ARH"
                    If docNodeXML.InnerText.Trim.Length > 0 Then
                        GetValueFromXML = docNodeXML.InnerText.Trim
                    Else
                        MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    End If
                Case "ARH"
                    If docNodeXML.InnerText.Trim.Length > 0 Then
                        GetValueFromXML = docNodeXML.InnerText.Trim
                    Else
                        MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    End If
                ' Any other tag, such as OPER or TEL_OPER, returns its text with no emptiness
                ' check.
                Case Else
                    GetValueFromXML = docNodeXML.InnerText.Trim
            End Select
        Catch ex As Exception
            ' Errors while reading the node are reported and treated like an unreadable file.
            MsgBox("Ошибка! Невозможно прочитать выбранный XML-файл." & vbCrLf & ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            CheckXML = False
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Keeps the "current / total" label in step with the selected row.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) + " / " + GridDocCount.ToString
    End Sub

    ''' <summary>
    ''' Toggles the tick when the click lands on a data row in column 0, but only if the row has all
    ''' required fields; otherwise it lists the missing ones and leaves the tick unchanged.
    ''' </summary>
    Private Sub GridDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.Click
        ' The mouse position is converted to grid coordinates because Click carries no location;
        ' HitTest then gives the row and column under the pointer.
        Dim myPoint As Point = GridDoc.PointToClient(MousePosition)
        Dim ht As DataGrid.HitTestInfo = GridDoc.HitTest(myPoint)
        Dim Msg As String = "В текущем уведомлении отсутствуют обязательные для заполнения поля:" & vbCrLf

        With ht
            ' Column 0 is SELECT_FLAG because it was the first style added; a negative Row means a
            ' header or an empty area.
            If .Row >= 0 And .Column = 0 Then
                If CheckFillCurRow(ht.Row, Msg) Then
                    ' The cell value is read, negated and written back through the grid, which
                    ' updates the bound view row.
                    GridDoc.Item(ht.Row, 0) = Not CBool(GridDoc.Item(ht.Row, 0))
                Else
                    MsgBox(Msg & vbCrLf & "Осуществить приём уведомления нельзя.", MsgBoxStyle.Exclamation, "Заполнение текущей записи")
                    Exit Sub
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns False if any of ARH, DATE_ARH, DATE_UV, TIME_UV or SIZE_ARH is empty in the given
    ''' grid row, and appends one line per missing field to Msg; DBNull cells convert to an empty
    ''' string and count as missing.
    ''' </summary>
    Private Function CheckFillCurRow(ByVal CurRow As Integer, ByRef Msg As String) As Boolean
        CheckFillCurRow = True

        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "ARH")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Наименование архивного файла" & vbCrLf
        End If

        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "DATE_ARH")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Дата формирования архивного файла" & vbCrLf
        End If

        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "DATE_UV")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Дата формирования уведомления" & vbCrLf
        End If

        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "TIME_UV")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Время формирования уведомления" & vbCrLf
        End If

        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "SIZE_ARH")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Размер архивного файла в байтах" & vbCrLf
        End If

    End Function
    ''' <summary>
    ''' Processes every ticked visible row in order, stops at the first unknown status or
    ''' file-system error, and returns True only when every ticked row was saved; CountOK counts the
    ''' saved rows for the caller.
    ''' </summary>
    Private Function UpdateU4512_ECKR(ByRef CountOK As Integer) As Boolean
        Dim DsMain As New DataSet
        Dim cntRow As Integer

        Dim PR_KVITOK As String = ""

        Dim D_Arh As Date
        Dim D_Arh1 As Date
        Dim D_Uv As Date
        Dim TimeUV As String
        Dim strDirPath As String
        Dim strNewDir As String = ""
        Dim strARJ_FILENAME As String = ""

        ' The result stays False on every early exit; it is set to True only at the end when every
        ' ticked row was saved.
        UpdateU4512_ECKR = False

        Dim cntSel As Integer = 0

        ' The wait cursor and progress label are reset only after the loop finishes normally; an
        ' early Exit Function leaves them as they are and skips the grid refill.
        Cursor.Current = Cursors.WaitCursor
        For cntRow = 0 To GridDocCount - 1
            ' Rows are read by grid position within the current view; because the grid is not
            ' refilled until the end, positions stay stable while rows are unticked.
            If GridDoc.Item(cntRow, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then
                cntSel = cntSel + 1

                strARJ_FILENAME = GridDoc.Item(cntRow, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim

                ' The source file path is rebuilt from the path box and the notification file name
                ' from the grid.
                strDirPath = TbPath.Text.Trim & "\" & strARJ_FILENAME

                ' Статус приема
                Select Case GridDoc.Item(cntRow, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim
                    ' The status text is mapped to the code sent as @PR_KVITOK: "не принят"
                    ' becomes "2" and "принят" becomes "1".
                    Case "не принят"
                        PR_KVITOK = "2"
                    Case "принят"
                        PR_KVITOK = "1"
                    Case Else
                        MsgBox("Статус архивного файла """ & GridDoc.Item(cntRow, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim & """ не определен.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        ' Any other status ends the whole run here, so later ticked rows are not
                        ' processed and the grid is not refilled.
                        Exit Function
                End Select

                D_Arh = GridDoc.Item(cntRow, GetColNumberByName(ts, tsColumnsCount, "DATE_ARH"))
                ' The archive date is rebuilt from year, month and day only, so any time part is
                ' dropped before it is sent as @DATE_F.
                D_Arh1 = New Date(Year(D_Arh), Month(D_Arh), Microsoft.VisualBasic.Day(D_Arh))

                D_Uv = GridDoc.Item(cntRow, GetColNumberByName(ts, tsColumnsCount, "DATE_UV"))

                ' TIME_UV is cut by fixed positions into hours, minutes and seconds and combined
                ' with the notification date, e.g. "14:05:30" on 12.03.2021 gives 12.03.2021
                ' 14:05:30; text shorter than eight characters would make Substring throw.
                TimeUV = GridDoc.Item(cntRow, GetColNumberByName(ts, tsColumnsCount, "TIME_UV"))
                Dim TimeUV1 As New Date(Year(D_Uv), Month(D_Uv), Microsoft.VisualBasic.Day(D_Uv), _
                                        TimeUV.ToString.Trim.Substring(0, 2), TimeUV.ToString.Trim.Substring(3, 2), TimeUV.ToString.Trim.Substring(6, 2))

                ' SaveUV returns True only when the stored procedure reports code 0; a failed row
                ' keeps its tick and its file stays in place.
                If SaveUV(strDirPath, D_Arh1, _
                        GridDoc.Item(cntRow, GetColNumberByName(ts, tsColumnsCount, "ARH")).ToString.Trim, _
                        PR_KVITOK, _
                        TimeUV1) Then
                    CountOK = CountOK + 1
                    ' The tick is cleared as soon as a row is saved, so rows already done are not
                    ' counted as ticked in later checks.
                    GridDoc.Item(cntRow, 0) = False
                    GridDoc.UnSelect(cntRow)

                    ' Перенести успешно принятые уведомления в новый каталог.
                    If rbMoveKVIT.Checked Then
                        ' The target folder is a subfolder of the source directory, created on
                        ' first use; a creation failure stops the run after this row was already
                        ' saved.
                        If tbNewDirectory.Text.Trim.Length > 0 Then
                            strNewDir = TbPath.Text.Trim & "\" & tbNewDirectory.Text.Trim

                            If Not System.IO.Directory.Exists(strNewDir) Then
                                Try
                                    System.IO.Directory.CreateDirectory(strNewDir)
                                Catch ex As Exception
                                    UpdateU4512_ECKR = False
                                    Beep()
                                    MsgBox("Ошибка при создании каталога " + vbCrLf + strNewDir + vbCrLf + vbCrLf + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                    Exit Function
                                End Try
                            End If
                        End If

                        ' Удаляем сущетвующий файл
                        Try
                            ' Any file with the same name in the target folder is deleted first,
                            ' so the copy below can take its place; a failure here, including a
                            ' missing file, is ignored.
                            Kill(strNewDir & "\" & strARJ_FILENAME)
                        Catch ex As Exception
                        End Try
                        Try
                            ' Move is done as copy then delete, so a failed delete leaves the
                            ' notification in both folders; the database row is already saved by
                            ' this point.
                            FileCopy(strDirPath, strNewDir & "\" & strARJ_FILENAME)
                        Catch ex As Exception
                            UpdateU4512_ECKR = False
                            Beep()
                            MsgBox("Ошибка при копировании файла уведомления " + vbCrLf + strARJ_FILENAME + vbCrLf + "из каталога " + TbPath.Text.Trim + vbCrLf + "в каталог   " + strNewDir + vbCrLf + vbCrLf + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try

                        Try
                            Kill(strDirPath)
                        Catch ex As Exception
                            UpdateU4512_ECKR = False
                            Beep()
                            MsgBox("Ошибка при удалении файла уведомления " + vbCrLf + strARJ_FILENAME + vbCrLf + "из каталога " + TbPath.Text.Trim + vbCrLf + vbCrLf + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try
                    End If

                    If rbDeleteKVIT.Checked Then
                        Try
                            ' With the delete option the notification file is removed right after
                            ' a successful save; a failure stops the run.
                            Kill(strDirPath)
                        Catch ex As Exception
                            UpdateU4512_ECKR = False
                            Beep()
                            MsgBox("Ошибка при удалении файла уведомления " + vbCrLf + strARJ_FILENAME + vbCrLf + "из каталога " + TbPath.Text.Trim + vbCrLf + vbCrLf + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try
                    End If
                End If
                ' Progress counts every ticked row reached, saved or not, against the total found
                ' by Check.
                LbToolBar.Text = "Приём уведомлений: обработано " & cntSel.ToString & " из " & intCountSelectKVITOK.ToString & " выбранных для приёма уведомлений"
                ' DoEvents lets the label repaint during a long run; the form was locked by
                ' SetFormDisabled before this started.
                Application.DoEvents()
            End If
        Next
        LbToolBar.Text = ""
        Cursor.Current = Cursors.Default

        ' True only if every ticked row reached was saved, e.g. 4 saved of 4 ticked; with 3 of 4
        ' the caller shows the partial message.
        If CountOK = cntSel Then
            UpdateU4512_ECKR = True
        End If
        ' The grid is rebuilt from the directory, so moved or deleted files disappear and rows
        ' that failed stay listed.
        FillGrid(TbPath.Text)
    End Function

    ' Запись в таблицу U4512_ECKR
    Private Function SaveUV(ByVal sPathToKVITOK As String, _
                            ByVal dDATE_F As Date, _
                            ByVal sARJFILENAME As String, _
                            ByVal sPR_KVITOK As String, _
                            ByVal dD_REPLY As Date) As Boolean

        ' SaveUV reads the notification file into a byte array when chkSaveKvitok is ticked, calls
        ' U4512_ECKR_UPDATE_KVIT with the archive details, and returns True only when the output
        ' code @RC is 0.
        Dim DsMain As New DataSet

        Dim sqlCMD As SqlClient.SqlCommand
        Dim PriznOk As Integer
        Dim Str() As Byte

        SaveUV = False

        ' Str starts as a one-element array and is resized to the file length only when the file
        ' is to be saved with the record.
        ReDim Str(0)

        If chkSaveKvitok.Checked Then
            ' The file must still exist when it is to be stored; without the save option the path
            ' is used only for its file name.
            If Not System.IO.File.Exists(sPathToKVITOK) Then
                Beep()
                MsgBox("Указанный файл " + sPathToKVITOK & vbCrLf + " с уведомлением не найден.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Function
            End If

            Dim fsDoc As System.IO.FileStream
            Try
                fsDoc = New System.IO.FileStream(sPathToKVITOK.Trim, IO.FileMode.OpenOrCreate, IO.FileAccess.Read)
            Catch ex As System.IO.IOException
                MsgBox("Ошибка при чтении файла с уведомлением:" & vbCrLf & sPathToKVITOK.Trim & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Чтение файла с уведомлением.")
                Exit Function
            End Try
            ' The buffer is sized to the file length taken as an Integer, so the whole file is
            ' read in one Read call.
            ReDim Str(CInt(fsDoc.Length) - 1)
            Try
                fsDoc.Read(Str, 0, CInt(fsDoc.Length))
            Catch ex As System.IO.IOException
                Str = Nothing
                MsgBox("Ошибка при чтении файла с уведомлением:" & vbCrLf & sPathToKVITOK.Trim & vbCrLf & ex.Message & vbCrLf & ex.Source.ToString, MsgBoxStyle.Exclamation, "Чтение файла с уведомлением.")
                Exit Function
            Finally
                ' The stream is closed whether or not the read succeeded.
                fsDoc.Close()
            End Try
        End If

        Try
            ' The shared connection is opened for each call and closed in Finally, so every SaveUV
            ' call needs it closed on entry.
            gConString.Open()

            sqlCMD = New SqlClient.SqlCommand
            sqlCMD.CommandType = CommandType.StoredProcedure
            sqlCMD.CommandText = "U4512_ECKR_UPDATE_KVIT"
            sqlCMD.Connection = gConString

            ' @RC is the output parameter that carries the procedure's result code, read after
            ' execution.
            sqlCMD.Parameters.Add(New SqlClient.SqlParameter("@RC" _
                                                     , SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))

            ' Bank and user come from the current session, the other values from the grid row;
            ' @REPLY_FILENAME is always sent, even when the file contents are not.
            sqlCMD.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
            sqlCMD.Parameters.Add(New SqlClient.SqlParameter("@DATE_F", dDATE_F))
            sqlCMD.Parameters.Add(New SqlClient.SqlParameter("@ARJFILENAME", sARJFILENAME))
            sqlCMD.Parameters.Add(New SqlClient.SqlParameter("@PR_KVITOK", sPR_KVITOK))
            sqlCMD.Parameters.Add(New SqlClient.SqlParameter("@D_REPLY", dD_REPLY))
            sqlCMD.Parameters.Add(New SqlClient.SqlParameter("@REPLY_FILENAME", System.IO.Path.GetFileName(sPathToKVITOK.Trim)))

            ' The file bytes go in @REPLY only with the save option; otherwise the parameter is
            ' not added at all.
            If chkSaveKvitok.Checked Then
                sqlCMD.Parameters.Add(New SqlClient.SqlParameter("@REPLY", Str))
            End If

            sqlCMD.Parameters.Add(New SqlClient.SqlParameter("@UID", BCCAS.Current.User.UID))

            sqlCMD.ExecuteNonQuery()

            PriznOk = CInt(sqlCMD.Parameters("@RC").Value)
            ' Code 10 is reported as an update error and code 15 as the archive not being found in
            ' the register or not being marked sent; 0 is success, and any other code returns
            ' False with no message.
            Select Case PriznOk
                Case 10
                    MsgBox("Ошибка при обновлении информации об архивном файле." + vbCrLf + _
                           "Обработка уведомления " + sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function
                Case 15
                    MsgBox("Архивный файл, ожидающий уведомления о принятии/непринятии" + _
                                " - не найден в Журнале регистрации или не имеет статус «отправлен»." + vbCrLf + _
                                "Обработка уведомления " + sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function
                Case 0
                    SaveUV = True
            End Select
        Catch ex As Exception
            ' Any SQL or conversion error is shown with its full text and the row counts as not
            ' saved.
            MsgBox("Ошибка при коррекции информации в таблице U4512_ECKR." + vbCrLf + ex.ToString, MsgBoxStyle.Exclamation, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Locks every group that could change the selection or options during processing, plus the
    ''' Close button.
    ''' </summary>
    Private Sub SetFormDisabled()
        gbKVITOK.Enabled = False
        GbContent.Enabled = False
        chkSaveKvitok.Enabled = False
        GbUslOtbora.Enabled = False
        GbADDForce.Enabled = False
        btnSaveKvitok.Enabled = False
        btnClose.Enabled = False
    End Sub

    ''' <summary>
    ''' Restores the controls that SetFormDisabled locked.
    ''' </summary>
    Private Sub SetFormEnabled()
        gbKVITOK.Enabled = True
        GbContent.Enabled = True
        chkSaveKvitok.Enabled = True
        GbUslOtbora.Enabled = True
        GbADDForce.Enabled = True
        btnSaveKvitok.Enabled = True
        btnClose.Enabled = True
    End Sub

    ''' <summary>
    ''' Ticks every visible row that has all required fields and leaves incomplete rows as they are;
    ''' the current row position is restored afterwards.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim CurRowIndex As Integer
        Dim CurRow As Integer

        CurRowIndex = GridDoc.CurrentRowIndex
        For CurRow = 0 To GridDocCount - 1
            ' An empty message is passed because only the True or False result is used here.
            If CheckFillCurRow(CurRow, "") Then
                GridDoc.Item(CurRow, 0) = True
            End If
        Next
        GridDoc.CurrentRowIndex = CurRowIndex
        Exit Sub
    End Sub

    ''' <summary>
    ''' Clears the tick on every visible row without any field checks.
    ''' </summary>
    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        Dim CurRowIndex As Integer
        Dim CurRow As Integer

        CurRowIndex = GridDoc.CurrentRowIndex
        For CurRow = 0 To GridDocCount - 1
            GridDoc.Item(CurRow, 0) = False
        Next
        GridDoc.CurrentRowIndex = CurRowIndex
        Exit Sub
    End Sub

    ''' <summary>
    ''' Opens the folder picker at the current path when it exists, and reloads the grid when a
    ''' folder is chosen.
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim Msg As String

        Msg = TbPath.Text.Trim
        If Msg.Length > 0 Then
            ' One trailing backslash is removed before the existence test, as in the load handler.
            If Msg.Substring(Msg.Length - 1, 1) = "\" Then Msg = Msg.Substring(0, Msg.Length - 1)

            Try
                ' Dir returns a non-empty name when the path names an existing directory; any
                ' error just leaves the picker at its default folder.
                If FileSystem.Dir(Msg, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = Msg
                End If
            Catch ex As Exception
            End Try
        End If

        ' Choosing a folder replaces the path and triggers FillGrid at once, without the
        ' date-range checks of btnSelect_Click.
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                TbPath.Text = FolderBrowserDialog1.SelectedPath
                FillGrid(TbPath.Text)
            End If
        End If

        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Clears the four date boxes and reloads through the same path as the Select button, so the
    ''' grid shows every file again.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbDATE_ARJ_BEG.Text = ""
        tbDATE_ARJ_END.Text = ""

        tbDATE_UV_BEG.Text = ""
        tbDATE_UV_END.Text = ""

        btnSelect_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Checks the path and the two date ranges before reloading; returns False with a message and
    ''' focus on the faulty control at the first problem found.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean
        CheckUslOtbora = False

        If TbPath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует путь к каталогу с уведомлениями о принятии/непринятии архивных файлов.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowser.Focus()
            Exit Function
        End If

        If Not System.IO.Directory.Exists(TbPath.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с уведомлениями о принятии/непринятии архивных файлов.", MsgBoxStyle.Exclamation, Me.Text)
            TbPath.Focus()
            Exit Function
        End If

        ' A range is compared only when both ends are filled; a single bound is accepted as it is.
        If tbDATE_ARJ_BEG.Text.Trim.Length <> 0 And _
           tbDATE_ARJ_END.Text.Trim.Length <> 0 Then
            ' FormatDateForEqual converts each box so the two dates can be compared; the start
            ' must not be later than the end.
            If FormatDateForEqual(tbDATE_ARJ_BEG.Text) > FormatDateForEqual(tbDATE_ARJ_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_ARJ_BEG.Focus()
                Exit Function
            End If
        End If

        If tbDATE_UV_BEG.Text.Trim.Length <> 0 And _
           tbDATE_UV_END.Text.Trim.Length <> 0 Then
            If FormatDateForEqual(tbDATE_UV_BEG.Text) > FormatDateForEqual(tbDATE_UV_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_UV_BEG.Focus()
                Exit Function
            End If
        End If

        CheckUslOtbora = True
    End Function

    ''' <summary>
    ''' Reloads the grid only when the path and date ranges pass CheckUslOtbora.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        If Not CheckUslOtbora() Then
            Exit Sub
        End If

        FillGrid(TbPath.Text)

    End Sub

    ''' <summary>
    ''' Opens the notification file of the current row in the viewer registered for it, using the
    ''' full path built from the path box.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim strTmp As String
        ' A row with an empty file name is skipped and nothing is opened.
        If GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim.Length > 0 Then
            strTmp = TbPath.Text.Trim & "\" + GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim

            ShowByViewerFromReestr(strTmp, Me.Handle, False)
        End If
    End Sub

    ' Popup-меню грида начальной загрузки
    Private Sub CntMnu4512_KVITOK_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CntMnu4512U_KVIT.Popup
        ' The print and process menu items mirror their buttons, so the audit restriction and
        ' empty-grid state apply to the menu too.
        MnuPrint.Enabled = btnPrint.Enabled
        MnuSaveKvitok.Enabled = btnSaveKvitok.Enabled

        MnuColor.Enabled = True
        ' The caption offers the opposite of the current state: "Включить" when colouring is off,
        ' "Отключить" when it is on.
        If Not Priz_Color Then
            MnuColorOff.Text = "Включить"
        Else
            MnuColorOff.Text = "Отключить"
        End If
    End Sub

    ''' <summary>
    ''' Shows the colour legend as a modal dialog.
    ''' </summary>
    Private Sub MnuShowLeg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuShowLeg.Click
        Dim FrmLegenda4512U_KVIT As New FrmLegenda4512U_KVIT
        FrmLegenda4512U_KVIT.ShowDialog()
    End Sub

    ''' <summary>
    ''' Flips the colour flag and repaints the grid; the column styles were given Priz_Color when
    ''' FillGrid created them.
    ''' </summary>
    Private Sub MnuColorOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        Priz_Color = Not Priz_Color
        GridDoc.Refresh()
    End Sub
    ''' <summary>
    ''' The folder name box is active only for the move option; choosing move with an empty box
    ''' fills it with today's date as dd.MM.yyyy, and choosing another option clears it.
    ''' </summary>
    Private Sub rbMoveKVIT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbMoveKVIT.CheckedChanged
        tbNewDirectory.Enabled = rbMoveKVIT.Checked
        If rbMoveKVIT.Checked And tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = Format(Date.Now, "dd.MM.yyyy")
        End If
        If Not rbMoveKVIT.Checked Then tbNewDirectory.Text = ""
    End Sub

    ''' <summary>
    ''' Each edit of the folder name passes the box through FiltrFileName.
    ''' </summary>
    Private Sub tbNewDirectory_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        FiltrFileName(tbNewDirectory)
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order instead of being handled by the box.
    ''' </summary>
    Private Sub tbD_ES_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_ARJ_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Arguments: forward, tab-stop controls only, nested controls included, wrapping after
            ' the last control.
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Each edit of a date box passes it through FiltrInputDate.
    ''' </summary>
    Private Sub tbD_ES_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_END.TextChanged
        FiltrInputDate(tbDATE_ARJ_END)
    End Sub

    ''' <summary>
    ''' Enter moves on to the next control, as in the start-date box.
    ''' </summary>
    Private Sub tbD_ES_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_ARJ_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same input filtering as the archive date boxes.
    ''' </summary>
    Private Sub tbD_REPLY_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_UV_BEG.TextChanged
        FiltrInputDate(tbDATE_UV_BEG)
    End Sub

    ''' <summary>
    ''' Enter moves on to the next control.
    ''' </summary>
    Private Sub tbD_REPLY_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_UV_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Enter in the last date box returns focus to the first archive date box instead of moving on.
    ''' </summary>
    Private Sub tbD_REPLY_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_UV_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_ARJ_BEG.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same input filtering as the other date boxes.
    ''' </summary>
    Private Sub tbD_REPLY_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_UV_END.TextChanged
        FiltrInputDate(tbDATE_UV_END)
    End Sub

    ''' <summary>
    ''' Same input filtering as the other date boxes.
    ''' </summary>
    Private Sub tbD_ES_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_BEG.TextChanged
        FiltrInputDate(tbDATE_ARJ_BEG)
    End Sub

    ''' <summary>
    ''' On leaving the box its text is reformatted through FormatInputDate, which the filter and
    ''' range checks then read.
    ''' </summary>
    Private Sub tbD_ES_BEG_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_BEG.LostFocus
        FormatInputDate(tbDATE_ARJ_BEG, True)
    End Sub

    ''' <summary>
    ''' Reformats the archive end date on leaving the box.
    ''' </summary>
    Private Sub tbD_ES_END_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_END.LostFocus
        FormatInputDate(tbDATE_ARJ_END, True)
    End Sub

    ''' <summary>
    ''' Reformats the notification start date on leaving the box.
    ''' </summary>
    Private Sub tbD_REPLY_BEG_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_UV_BEG.LostFocus
        FormatInputDate(tbDATE_UV_BEG, True)
    End Sub

    ''' <summary>
    ''' Reformats the notification end date on leaving the box.
    ''' </summary>
    Private Sub tbD_REPLY_END_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_UV_END.LostFocus
        FormatInputDate(tbDATE_UV_END, True)
    End Sub
    ''' <summary>
    ''' Enter on the checkbox sends focus back to the first date box.
    ''' </summary>
    Private Sub chkSaveKvitok_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSaveKvitok.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_ARJ_BEG.Focus()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' The menu item runs the button's handler, so it behaves exactly like the print button.
    ''' </summary>
    Private Sub MnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuPrint.Click
        btnPrint.PerformClick()
    End Sub

    ''' <summary>
    ''' The menu item runs the process button's handler, including its checks and form locking.
    ''' </summary>
    Private Sub MnuSaveKvitok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuSaveKvitok.Click
        btnSaveKvitok.PerformClick()
    End Sub

End Class

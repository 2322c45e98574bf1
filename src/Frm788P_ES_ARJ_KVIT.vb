' Lists the notification XML files about acceptance or non-acceptance of archive files found in a
' chosen folder, lets the user tick some of them, records each ticked one in the database and then
' moves or deletes the processed files. Loading the form, picking a folder or pressing the
' selection buttons runs FillGrid. FillGrid parses each matching file through GetValueFromXML into
' a DataTable, filters it by the entered date ranges and rebuilds the shared column style ts.
' Saving runs Check first, then UpdateP788_ARJ, which calls SaveUV for each ticked visible row,
' handles the file and finally reloads the grid through FillGrid. The ts/tsColumnsCount pair lets
' GetColNumberByName find columns, and GridDocCount bounds every row loop.
Option Explicit On
Imports System.Xml
Imports System.IO
Imports System.Data.SqlClient
Imports BCCAS
Imports System

Public Class Frm788P_ES_ARJ_KVIT

    ''' <summary>
    ''' One table style object kept for the form's lifetime; FillGrid clears and refills its column
    ''' styles on every reload, and every GetColNumberByName call reads column positions from it.
    ''' </summary>
    Private ts As New System.Windows.Forms.DataGridTableStyle
    ''' <summary>
    ''' Number of column styles FillGrid added to ts. It is passed with ts to GetColNumberByName and
    ''' is 10 after a successful reload, one per DataTable column.
    ''' </summary>
    Private tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Number of rows left in the grid's view after the date filter. Every loop over grid rows runs
    ''' from 0 to GridDocCount - 1, so the loops see only filtered rows.
    ''' </summary>
    Private GridDocCount As Integer = 0
    ''' <summary>
    ''' Colouring flag handed to each text column style. The context-menu item flips it, and the
    ''' popup handler uses it to choose the menu caption.
    ''' </summary>
    Private Priz_Color As Boolean = True
    ''' <summary>
    ''' Count of ticked rows stored by Check. UpdateP788_ARJ and the save handler show it as the "of
    ''' N selected" total, so Check must run before them.
    ''' </summary>
    Private intCountSelectKVITOK As Integer

#Region "Код динамической настройки формы"
    ''' <summary>
    ''' Takes the folder from the global setting, loads the grid when the folder exists and sets the
    ''' default processing options.
    ''' </summary>
    Private Sub FrmES_ARJ_KVIT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Priz_Color = True
        ' 1 - Путь к каталогу
        TbPath.Text = gPathToES788P_UVED.Trim()

        ' With an empty setting nothing is loaded and the buttons keep their designer state; the
        ' user has to pick a folder first.
        If TbPath.Text.Length > 0 Then
            ' Drops one trailing backslash so that later code can append "\" and a file name
            ' without doubling the separator.
            If TbPath.Text.Substring(TbPath.Text.Length - 1, 1) = "\" Then
                TbPath.Text = TbPath.Text.Substring(0, TbPath.Text.Length - 1)
            End If
            ' For a missing folder the action buttons are disabled and FillGrid is not called, so
            ' the grid stays empty until a valid folder is chosen.
            If Not Directory.Exists(TbPath.Text) Then
                MsgBox("Указан не существующий путь к каталогу с уведомлениями о принятии/непринятии архивных файлов.", MsgBoxStyle.Exclamation, Text)
                btnSelectAll.Enabled = False
                btnUnSelectAll.Enabled = False
                btnPrint.Enabled = False
                btnSaveKvitok.Enabled = False
            Else
                FillGrid(TbPath.Text)
            End If
        End If

        ' Ticking "save notification" makes SaveUV read each file and send its bytes to the
        ' database.
        chkSaveKvitok.Checked = True
        ' When this changes the radio button's state, rbMoveKVIT_CheckedChanged runs, enables the
        ' folder-name box and fills in a default name.
        rbMoveKVIT.Checked = True

        tbDATE_ARJ_BEG.Focus()
        SetLabelsBold(Me)
    End Sub
    
    ''' <summary>
    ''' Validates the selection, locks the form, processes every ticked row and reports either full
    ''' success or how many succeeded.
    ''' </summary>
    Private Sub btnSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveKvitok.Click
        Dim CountOK As Int32 = 0

        ' Check also stores intCountSelectKVITOK, which the partial-success message below and the
        ' progress text in UpdateP788_ARJ both show.
        If Not Check() Then Exit Sub
        ' Controls stay locked while rows are processed, because UpdateP788_ARJ calls
        ' Application.DoEvents and the user could otherwise change the grid or the options
        ' mid-run.
        SetFormDisabled()

        ' UpdateP788_ARJ returns True only when every ticked row was saved. CountOK comes back by
        ' reference, so a partial run can still report e.g. "3 of 5".
        If UpdateP788_ARJ(CountOK) Then
            MsgBox("Приём уведомлений осуществлён успешно.", MsgBoxStyle.Information, Text)
        Else
            MsgBox("Приём уведомлений осуществлён, успешно обработано " & CountOK.ToString() & " из " & _
            intCountSelectKVITOK.ToString() & " выбранных уведомлений.", MsgBoxStyle.Information, Text)
        End If

        ' Re-enables the form; the save button comes back only when the reloaded grid has rows and
        ' the user is not an audit user.
        SetFormEnabled()
    End Sub

    ''' <summary>
    ''' Returns True only if at least one visible row is ticked and, when the move option is chosen,
    ''' a target folder name is filled in.
    ''' </summary>
    Private Function Check() As Boolean
        Dim i As Integer
        Dim CountSelect As Integer = 0

        Check = False
        
        ' Counts ticked rows among the GridDocCount filtered rows only; rows hidden by the date
        ' filter are never counted or processed.
        For i = 0 To GridDocCount - 1
            If GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then
                CountSelect += 1
            End If
        Next

        ' Stored even when validation fails, so the field always holds the count from the latest
        ' check.
        intCountSelectKVITOK = CountSelect

        If CountSelect = 0 Then
            Beep()
            MsgBox("В списке не выбрано ни одно уведомление.", MsgBoxStyle.Exclamation, Text)
            GridDoc.Focus()

        ElseIf rbMoveKVIT.Checked AndAlso tbNewDirectory.Text.Trim().Length = 0 Then
            Beep()
            MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Text)
            tbNewDirectory.Focus()

        Else
            Check = True
        End If
    End Function


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the folder: builds a ten-column table, turns each readable
    ''' notification file into a row, applies the date filter, builds the column styles and sets the
    ''' button states.
    ''' </summary>
    Private Sub FillGrid(ByVal strDirPath As String)
        Dim dsGrid As New DataSet()
        Dim dtGrid As New DataTable("FILE_INFO")
        Dim dcGrid As DataColumn
        Dim drwGrid As DataRow
        Dim FILTER_STRING As String = ""
        Dim dvGrid As New DataView

        ' Everything is reset first, so an empty folder, an empty path or an early exit leaves the
        ' action buttons disabled and the counter blank.
        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        btnSaveKvitok.Enabled = False
        btnPrint.Enabled = False
        LbCount.Text = ""
        GridDocCount = 0

        If strDirPath.Trim().Length > 0 Then
            ' Создаем поля в DataTable
            dcGrid = New DataColumn
            ' SELECT_FLAG is added first, so its column style ends up at index 0; GridDoc_Click,
            ' UpdateP788_ARJ and the select/unselect buttons write to column 0 for that reason.
            dcGrid.DataType = Type.GetType("System.Boolean")
            dcGrid.ColumnName = "SELECT_FLAG"
            dcGrid.AutoIncrement = False
            dcGrid.Caption = "SELECT_FLAG"
            dcGrid.ReadOnly = False
            dcGrid.Unique = False
            dtGrid.Columns.Add(dcGrid)

            dcGrid = New DataColumn
            dcGrid.DataType = Type.GetType("System.String")
            dcGrid.ColumnName = "FileName"
            dcGrid.AutoIncrement = False
            dcGrid.Caption = "FileName"
            dcGrid.ReadOnly = False
            dcGrid.Unique = False
            dtGrid.Columns.Add(dcGrid)

            dcGrid = New DataColumn
            dcGrid.DataType = Type.GetType("System.String")
            dcGrid.ColumnName = "ARH"
            dcGrid.AutoIncrement = False
            dcGrid.Caption = "ARH"
            dcGrid.ReadOnly = False
            dcGrid.Unique = False
            dtGrid.Columns.Add(dcGrid)

            dcGrid = New DataColumn
            dcGrid.DataType = Type.GetType("System.String")
            dcGrid.ColumnName = "STATUS_CHECK"
            dcGrid.AutoIncrement = False
            dcGrid.Caption = "STATUS_CHECK"
            dcGrid.ReadOnly = False
            dcGrid.Unique = False
            dtGrid.Columns.Add(dcGrid)

            dcGrid = New DataColumn
            ' Both date columns are typed as DateTime, so the row filter built later compares
            ' dates, not text.
            dcGrid.DataType = Type.GetType("System.DateTime")
            dcGrid.ColumnName = "DATE_ARH"
            dcGrid.AutoIncrement = False
            dcGrid.Caption = "DATE_ARH"
            dcGrid.ReadOnly = False
            dcGrid.Unique = False
            dtGrid.Columns.Add(dcGrid)

            dcGrid = New DataColumn
            dcGrid.DataType = Type.GetType("System.DateTime")
            dcGrid.ColumnName = "DATE_UV"
            dcGrid.AutoIncrement = False
            dcGrid.Caption = "DATE_UV"
            dcGrid.ReadOnly = False
            dcGrid.Unique = False
            dtGrid.Columns.Add(dcGrid)

            dcGrid = New DataColumn
            dcGrid.DataType = Type.GetType("System.String")
            dcGrid.ColumnName = "TIME_UV"
            dcGrid.AutoIncrement = False
            dcGrid.Caption = "TIME_UV"
            dcGrid.ReadOnly = False
            dcGrid.Unique = False
            dtGrid.Columns.Add(dcGrid)

            dcGrid = New DataColumn
            dcGrid.DataType = Type.GetType("System.String")
            ' The size is kept as text; FillGrid only checks that the value is made of digits
            ' before storing it.
            dcGrid.ColumnName = "SIZE_ARH"
            dcGrid.AutoIncrement = False
            dcGrid.Caption = "SIZE_ARH"
            dcGrid.ReadOnly = False
            dcGrid.Unique = False
            dtGrid.Columns.Add(dcGrid)

            dcGrid = New DataColumn
            dcGrid.DataType = Type.GetType("System.String")
            dcGrid.ColumnName = "OPER"
            dcGrid.AutoIncrement = False
            dcGrid.Caption = "OPER"
            dcGrid.ReadOnly = False
            dcGrid.Unique = False
            dtGrid.Columns.Add(dcGrid)

            dcGrid = New DataColumn
            dcGrid.DataType = Type.GetType("System.String")
            dcGrid.ColumnName = "TEL_OPER"
            dcGrid.AutoIncrement = False
            dcGrid.Caption = "TEL_OPER"
            dcGrid.ReadOnly = False
            dcGrid.Unique = False
            dtGrid.Columns.Add(dcGrid)

            ' The DataSet gives the table a home whose DefaultView is bound and filtered below.
            dsGrid.Tables.Add(dtGrid)

            Dim di As New IO.DirectoryInfo(strDirPath)
            Dim fiArr As IO.FileInfo()
            Dim fri As IO.FileInfo
            Dim boolCheckXML As Boolean

            Dim i As Integer = -1
            Dim strValue As String = ""

            Dim boolShowError As Boolean = False

            ' DirectoryInfo.GetFiles() with no pattern lists only the folder's own files, so
            ' notifications already moved into a subfolder are not listed again.
            fiArr = di.GetFiles()

            For Each fri In fiArr
                ' Only files whose trimmed name starts with this exact prefix are considered; the
                ' ordinal comparison is case-sensitive.
                If fri.Name.ToString().Trim().StartsWith("UVARHNALKO", StringComparison.Ordinal) Then
                    ' Проверяем: файл XML
                    boolCheckXML = False

                    ' Trial load: a file that DataSet.ReadXml cannot parse gets no row at all.
                    Try
                        Dim dsFile As New DataSet
                        dsFile.ReadXml(fri.FullName)
                        boolCheckXML = True
                    Catch ex As Exception
                        ' On the first unreadable file the user picks Yes to keep being told, No
                        ' to skip the remaining error dialogs, or Cancel to stop the scan.
                        If Not boolShowError Then
                            Select Case System.Windows.Forms.MessageBox.Show("Ошибка! Невозможно прочитать XML-файл уведомления" & Chr(13) & Chr(10) & _
                                    fri.Name & Chr(13) & Chr(10) & _
                                    "Возможно, XML-файл уведомления поврежден или содержит КА (код аутентификации)." & Chr(13) & Chr(10) & _
                                    "В этом случае проведите процедуру аутентификации уведомления c помощью СКЗИ." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                            "Продолжить формировать сообщения о неудачных попытках чтения XML-файлов?", Text, _
                            MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                                Case DialogResult.No
                                    boolShowError = True
                                Case DialogResult.Cancel
                                    ' Cancel leaves the file loop entirely. Rows gathered so far
                                    ' are still bound and shown, and later files are not examined.
                                    Exit For
                            End Select
                        End If
                    End Try

                    ' Заполняем грид
                    If boolCheckXML Then
                        i = i + 1
                        drwGrid = dtGrid.NewRow
                        ' Each row starts ticked. Any required tag that is empty or malformed
                        ' clears the tick, but the row stays in the grid so the user can see it.
                        drwGrid("SELECT_FLAG") = True
                        drwGrid("FileName") = fri.Name.ToString().Trim()

                        ' Тэг ARH
                        strValue = GetValueFromXML(fri.FullName, "ARH", boolCheckXML)
                        ' An empty ARH value leaves the cell null and the row unticked.
                        ' CheckFillCurRow later reports the missing field and refuses to tick it.
                        If strValue.Trim().Length > 0 Then
                            drwGrid("ARH") = strValue
                        Else
                            drwGrid("SELECT_FLAG") = False
                        End If

                        ' Тэг REZ_ARH
                        strValue = GetValueFromXML(fri.FullName, "REZ_ARH", boolCheckXML)
                        ' GetValueFromXML has already reduced REZ_ARH to "принят" or "не принят";
                        ' UpdateP788_ARJ maps those to the database code.
                        If strValue.Trim().Length > 0 Then
                            drwGrid("STATUS_CHECK") = strValue
                        Else
                            drwGrid("SELECT_FLAG") = False
                        End If

                        ' Тэг DATE_ARH
                        strValue = GetValueFromXML(fri.FullName, "DATE_ARH", boolCheckXML)
                        If strValue.Trim().Length > 0 Then
                            ' The date is stored only after the DD.MM.YYYY check passes. Otherwise
                            ' the user is told and the cell stays null, which also keeps the row
                            ' out of any date-range filter on that column.
                            If CheckDatDDMMYYYY(strValue) Then
                                drwGrid("DATE_ARH") = Convert_DDdotMMdotYYYY_To_Date(SetDotForDate(strValue))
                            Else
                                drwGrid("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <DATE_ARH> " & _
                                    "в файле " & fri.FullName & " не соответствует формату ДД.ММ.ГГГГ.", _
                                    MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            drwGrid("SELECT_FLAG") = False
                        End If

                        ' Тэг DATE_UV
                        strValue = GetValueFromXML(fri.FullName, "DATE_UV", boolCheckXML)
                        If strValue.Trim().Length > 0 Then
                            If CheckDatDDMMYYYY(strValue) Then
                                drwGrid("DATE_UV") = Convert_DDdotMMdotYYYY_To_Date(SetDotForDate(strValue))
                            Else
                                drwGrid("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <DATE_UV> " & _
                                    "в файле " & fri.FullName & " не соответствует формату ДД.ММ.ГГГГ.", _
                                    MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            drwGrid("SELECT_FLAG") = False
                        End If

                        ' Тэг TIME_UV
                        strValue = GetValueFromXML(fri.FullName, "TIME_UV", boolCheckXML)
                        If strValue.Trim().Length > 0 Then
                            ' Stored with colons added, so UpdateP788_ARJ can later cut hours,
                            ' minutes and seconds out at fixed positions 0, 3 and 6.
                            If CheckTimeHHMMSS(strValue) Then
                                drwGrid("TIME_UV") = SetColonForDate(strValue)
                            Else
                                drwGrid("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <TIME_UV> " & _
                                    "в файле " & fri.FullName & " не соответствует формату ЧЧ:ММ:СС.", _
                                    MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            drwGrid("SELECT_FLAG") = False
                        End If

                        ' Тэг SIZE_ARH
                        strValue = GetValueFromXML(fri.FullName, "SIZE_ARH", boolCheckXML)
                        If strValue.Trim().Length > 0 Then
                            ' A non-digit size unticks the row and leaves the cell empty, so the
                            ' row cannot be ticked later either.
                            If CheckNumberOnly(strValue) Then
                                drwGrid("SIZE_ARH") = strValue
                            Else
                                drwGrid("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <SIZE_ARH> " & _
                                        "в файле " & fri.FullName & " не целочисленное.", _
                                        MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            drwGrid("SELECT_FLAG") = False
                        End If

                        ' Тэг OPER
                        strValue = GetValueFromXML(fri.FullName, "OPER", boolCheckXML)
                        ' OPER and TEL_OPER are optional: an empty value neither unticks the row
                        ' nor shows a message. A missing element still marks the file unreadable
                        ' through GetValueFromXML.
                        If strValue.Trim().Length > 0 Then
                            drwGrid("OPER") = strValue
                        End If

                        ' Тэг TEL_OPER
                        strValue = GetValueFromXML(fri.FullName, "TEL_OPER", boolCheckXML)
                        If strValue.Trim().Length > 0 Then
                            drwGrid("TEL_OPER") = strValue
                        End If

                        ' boolCheckXML goes to False inside GetValueFromXML when the file cannot
                        ' be read or a tag element is absent. Such files are dropped, whereas
                        ' merely empty values only untick the row.
                        If boolCheckXML Then
                            dtGrid.Rows.Add(drwGrid)
                        End If
                    End If
                End If
            Next fri
            ' Old styles are removed before the new table is bound, so styles built for the
            ' previous load are not applied to it.
            GridDoc.TableStyles.Clear()
            GridDoc.DataSource = dsGrid.Tables(0)
            ' The filter is applied to the table's DefaultView, and the view is what gets bound,
            ' so GridDoc row indexes refer to filtered rows.
            dvGrid = dsGrid.Tables(0).DefaultView

            ' Устанавливаем фильтр
            If tbDATE_ARJ_BEG.Text.Trim().Length > 0 Then
                ' Each filled bound adds one condition. With both archive dates filled, the filter
                ' becomes " DATE_ARH >= '<begin>'and  DATE_ARH <= '<end>'", where each bound is
                ' the converted date's ToString().
                FILTER_STRING = " DATE_ARH >= '" & Convert_DDdotMMdotYYYY_To_Date(tbDATE_ARJ_BEG.Text.Trim()).ToString() & "'"
            End If
            If tbDATE_ARJ_END.Text.Trim().Length > 0 Then
                ' The "and " joiner is added only when a condition already exists, so any subset
                ' of the four bounds gives a valid expression.
                If FILTER_STRING.Trim.Length > 0 Then FILTER_STRING = FILTER_STRING & "and "
                FILTER_STRING = FILTER_STRING & " DATE_ARH <= '" & Convert_DDdotMMdotYYYY_To_Date(tbDATE_ARJ_END.Text.Trim()).ToString() & "'"
            End If
            If tbDATE_UV_BEG.Text.Trim().Length > 0 Then
                If FILTER_STRING.Trim.Length > 0 Then FILTER_STRING = FILTER_STRING & "and "
                FILTER_STRING = FILTER_STRING & " DATE_UV >= '" & Convert_DDdotMMdotYYYY_To_Date(tbDATE_UV_BEG.Text.Trim()).ToString() & "'"
            End If
            If tbDATE_UV_END.Text.Trim().Length > 0 Then
                If FILTER_STRING.Trim.Length > 0 Then FILTER_STRING = FILTER_STRING & "and "
                FILTER_STRING = FILTER_STRING & " DATE_UV <= '" & Convert_DDdotMMdotYYYY_To_Date(tbDATE_UV_END.Text.Trim()).ToString() & "'"
            End If
            ' With all four date boxes empty the filter stays "", and the view shows every row.
            dvGrid.RowFilter = FILTER_STRING
            GridDoc.DataSource = dvGrid
            ' Настраиваем внешний вид для таблицы
            tsColumnsCount = 0
            ' The shared style is emptied and rebuilt, so repeated reloads do not pile up
            ' duplicate column styles.
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = False
            ' The grid is read-only, so ticks are changed only in code: GridDoc_Click and the
            ' select/unselect buttons set column 0.
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ' Must equal the DataTable name "FILE_INFO", or the grid ignores this style.
            ts.MappingName = "FILE_INFO"   ' таблица
            ts.RowHeadersVisible = True
            ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = System.Drawing.Color.LightGray
            ts.BackColor = System.Drawing.Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            ' Taken from the filtered view, not the table, so row loops never run past the rows
            ' the grid shows.
            GridDocCount = dvGrid.Count
            ' Shows current row and total, e.g. "3 / 12" with the third of twelve rows current,
            ' and "0 / 0" for an empty view.
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString()) & " / " & GridDocCount.ToString()

            ' Walks the table columns in creation order, so styles are added in that same order
            ' and each column's style index matches its table position.
            For i = 0 To dsGrid.Tables(0).Columns.Count - 1
                ' A fresh text style and a fresh bool style are made each pass, and only the one
                ' matching the column is added. Each gets the status column name, the grid and the
                ' current colour flag.
                Dim tbc As New ClsStyle4512U_UV
                tbc.Style4512U_UV("STATUS_CHECK", GridDoc, Priz_Color)
                Dim BoolColStyle As DataGridBoolColumn = New DataGridBoolColumn()
                tbc.ReadOnly = True
                tbc.NullText = ""
                tbc.Alignment = HorizontalAlignment.Left
                BoolColStyle.ReadOnly = False
                BoolColStyle.NullText = ""
                BoolColStyle.Alignment = HorizontalAlignment.Center
                BoolColStyle.AllowNull = False

                ' Sets header, width, alignment and format per column; the two date columns
                ' display as dd.MM.yyyy.
                Select Case dsGrid.Tables(0).Columns(i).ColumnName.Trim()
                    Case "SELECT_FLAG"  ' Столбец Чек+бокс Принять уведомление
                        BoolColStyle.HeaderText = "Принять" & Chr(13) & Chr(10) & "уведомление"
                        BoolColStyle.MappingName = "SELECT_FLAG"
                        BoolColStyle.Width = 80
                        ts.GridColumnStyles.Add(BoolColStyle)
                        tsColumnsCount += 1
                    Case "FileName" ' Столбец имя файла
                        tbc.HeaderText = "Имя" & Chr(13) & Chr(10) & "файла" & Chr(13) & Chr(10) & "с уведомлением"
                        tbc.MappingName = "FileName"
                        tbc.Width = 240
                        tbc.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tbc)
                        tsColumnsCount += 1
                    Case "ARH"  ' Столбец имя архивного файла
                        tbc.HeaderText = "Имя" & Chr(13) & Chr(10) & "архивного" & Chr(13) & Chr(10) & "файла"
                        tbc.MappingName = "ARH"
                        tbc.Width = 240
                        tbc.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tbc)
                        tsColumnsCount += 1
                    Case "STATUS_CHECK" ' Столбец статус архивного файла
                        tbc.HeaderText = "Статус" & Chr(13) & Chr(10) & "архивного" & Chr(13) & Chr(10) & "файла"
                        tbc.MappingName = "STATUS_CHECK"
                        tbc.Width = 120
                        tbc.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tbc)
                        tsColumnsCount += 1
                    Case "DATE_ARH"  ' Столбец дата формирования архивного файла
                        tbc.HeaderText = "Дата" & Chr(13) & Chr(10) & "формирования" & Chr(13) & Chr(10) & "архивного файла"
                        tbc.MappingName = "DATE_ARH"
                        tbc.Width = 120
                        tbc.Alignment = HorizontalAlignment.Center
                        tbc.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(tbc)
                        tsColumnsCount += 1
                    Case "DATE_UV"   ' Столбец дата формирования уведомления
                        tbc.HeaderText = "Дата" & Chr(13) & Chr(10) & "формирования" & Chr(13) & Chr(10) & "уведомления"
                        tbc.MappingName = "DATE_UV"
                        tbc.Width = 120
                        tbc.Alignment = HorizontalAlignment.Center
                        tbc.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(tbc)
                        tsColumnsCount += 1
                    Case "TIME_UV"   ' Столбец время формирования уведомления
                        tbc.HeaderText = "Время" & Chr(13) & Chr(10) & "формирования" & Chr(13) & Chr(10) & "уведомления"
                        tbc.MappingName = "TIME_UV"
                        tbc.Width = 120
                        tbc.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(tbc)
                        tsColumnsCount += 1
                    Case "SIZE_ARH"  ' Столбец размер архивного файла в байтах
                        tbc.HeaderText = "Размер" & Chr(13) & Chr(10) & "архивного файла" & Chr(13) & Chr(10) & "в байтах"
                        tbc.MappingName = "SIZE_ARH"
                        tbc.Width = 120
                        tbc.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(tbc)
                        tsColumnsCount += 1
                    Case "OPER"  ' Столбец 1 номер оператора
                        tbc.HeaderText = "Идентификатор" & Chr(13) & Chr(10) & "оператора"
                        tbc.MappingName = "OPER"
                        tbc.Width = 120
                        tbc.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tbc)
                        tsColumnsCount += 1
                    Case "TEL_OPER"  ' Столбец 2 телефон оператора
                        tbc.HeaderText = "Телефон" & Chr(13) & Chr(10) & "оператора"
                        tbc.MappingName = "TEL_OPER"
                        tbc.Width = 120
                        tbc.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tbc)
                        tsColumnsCount += 1
                End Select
            Next

            ' The table styles are attached only after every column style exists.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()
        Else
            ' An empty path clears the binding and returns before the button-state block, leaving
            ' the buttons disabled by the reset above.
            GridDocCount = 0
            GridDoc.DataSource = Nothing
            Exit Sub
        End If

        ' The buttons follow the filtered view: a folder with files that all fall outside the date
        ' range still disables them.
        If dvGrid.Count > 0 Then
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

        ' Audit users can browse and view files but can never save; SetFormEnabled repeats the
        ' same rule.
        If Current.User.IsAUDIT Then
            btnSaveKvitok.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Reads one tag's text from a notification file. It returns "" on any problem and sets
    ''' CheckXML to False when the file cannot be read or the element is missing.
    ''' </summary>
    Private Function GetValueFromXML(ByVal XmlFile As String, ByVal Tag As String, ByRef CheckXML As Boolean) As String
        Dim dsFile As New DataSet
        Dim XmlDoc As New XmlDocument
        Dim xndTmp As XmlNode
        Dim strReturn As String = ""

        ' With no resolver, loading the document does not fetch external resources referenced by
        ' the file.
        XmlDoc.XmlResolver = Nothing
        ' The return value is set to "" up front, so every early exit returns an empty string.
        GetValueFromXML = strReturn

        Try
            ' The file is parsed three ways, as schema, as data and as a DOM. A failure of any one
            ' shows the parser message and marks the file unreadable.
            dsFile.ReadXmlSchema(XmlFile)
            dsFile.ReadXml(XmlFile)
            XmlDoc.Load(XmlFile)
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать XML-файл " & XmlFile & Chr(13) & Chr(10) & ex.Message.ToString(), _
                MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            dsFile.Clear()
            CheckXML = False
            Exit Function
        End Try

        Try
            ' The path is relative to the document, so the root element must be UV and the tag a
            ' direct child of it.
            xndTmp = XmlDoc.SelectSingleNode("UV/" & Tag)
            ' A missing element makes FillGrid drop the whole file, which is stricter than an
            ' empty element.
            If xndTmp Is Nothing Then
                MsgBox("Ошибка! Не найден тэг <" & Tag & "> в файле " & XmlFile & ".", _
                    MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                CheckXML = False
            Else
                Select Case Tag
                    ' Any non-empty status text containing "не принят" becomes "не принят", and
                    ' every other non-empty text becomes "принят".
                    Case "REZ_ARH"
                        If xndTmp.InnerText.Trim().Length > 0 Then
                            If xndTmp.InnerText.Trim().IndexOf("не принят") >= 0 Then
                                strReturn = "не принят"
                            Else
                                strReturn = "принят"
                            End If
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге" & _
                                " <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "DATE_ARH"
                        If xndTmp.InnerText.Trim().Length > 0 Then
                            ' Date separators are normalised to dots by ChangeSepDateToDot before
                            ' FillGrid checks the DD.MM.YYYY format.
                            strReturn = ChangeSepDateToDot(xndTmp.InnerText.Trim())
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге" & _
                                " <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "DATE_UV"
                        If xndTmp.InnerText.Trim().Length > 0 Then
                            strReturn = ChangeSepDateToDot(xndTmp.InnerText.Trim())
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге" & _
                                " <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "TIME_UV"
                        If xndTmp.InnerText.Trim().Length > 0 Then
                            strReturn = xndTmp.InnerText.Trim()
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге" & _
                                " <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "SIZE_ARH"
                        If xndTmp.InnerText.Trim().Length > 0 Then
                            strReturn = xndTmp.InnerText.Trim()
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге" & _
                                " <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "ARH"
                        If xndTmp.InnerText.Trim().Length > 0 Then
                            strReturn = xndTmp.InnerText.Trim()
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге" & _
                                " <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    ' Covers the optional tags such as OPER and TEL_OPER: the trimmed text is
                    ' returned as is, even when empty, with no message.
                    Case Else
                        strReturn = xndTmp.InnerText.Trim()
                End Select
            End If
        Catch ex As Exception
            ' Errors while searching the document count as an unreadable file too, so FillGrid
            ' drops the row.
            MsgBox("Ошибка! Невозможно прочитать выбранный XML-файл." & Chr(13) & Chr(10) & ex.Message.ToString(), _
                MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            CheckXML = False
        End Try

        Return strReturn
    End Function
    ' Обновляем номер текущей строки
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        ' Same "current / total" text as FillGrid, refreshed on every move of the current cell.
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString()) & " / " & GridDocCount.ToString()
    End Sub
    ' Обработчик события Click
    Private Sub GridDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.Click
        ' Toggles the tick of the clicked row when the click lands in column 0. Rows missing a
        ' required value cannot be toggled, and the user is told why.
        Dim MousePosition As Point
        Dim HT As DataGrid.HitTestInfo
        Dim strMsg As String = "В текущем уведомлении отсутствуют обязательные для заполнения поля:" & Chr(13) & Chr(10)

        ' Control.MousePosition is in screen coordinates; it is converted to grid coordinates
        ' before the hit test.
        MousePosition = GridDoc.PointToClient(Control.MousePosition)
        HT = GridDoc.HitTest(MousePosition)

        ' Column index 0 is the SELECT_FLAG style because FillGrid adds it first. A negative Row
        ' means the click was on a header or empty space.
        If HT.Row >= 0 And HT.Column = 0 Then
            If CheckFillCurRow(HT.Row, strMsg) Then
                ' The check comes first, so incomplete rows can be neither ticked nor unticked by
                ' clicking.
                GridDoc(HT.Row, 0) = Not CBool(GridDoc(HT.Row, 0))
            Else
                MsgBox(strMsg & Chr(13) & Chr(10) & "Осуществить приём уведомления нельзя.", _
                    MsgBoxStyle.Exclamation, "Заполнение текущей записи")
            End If
        End If
    End Sub

    ' Проверяем заполнение текущей строки таблицы
    Private Function CheckFillCurRow(ByVal CurRow As Integer, ByRef Msg As String) As Boolean
        ' Checks the six required cells of a grid row, appends one line per empty field to Msg,
        ' and returns False if any is empty.
        CheckFillCurRow = True

        ' Null cells are DBNull, whose ToString() gives "", so values never filled by FillGrid
        ' count as empty.
        If GridDoc(CurRow, GetColNumberByName(ts, tsColumnsCount, "ARH")).ToString().Trim().Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Наименование архивного файла" & Chr(13) & Chr(10)
        End If
        If GridDoc(CurRow, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString().Trim().Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Статус архивного файла" & Chr(13) & Chr(10)
        End If
        If GridDoc(CurRow, GetColNumberByName(ts, tsColumnsCount, "DATE_ARH")).ToString().Trim().Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Дата формирования архивного файла" & Chr(13) & Chr(10)
        End If
        If GridDoc(CurRow, GetColNumberByName(ts, tsColumnsCount, "DATE_UV")).ToString().Trim().Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Дата формирования уведомления" & Chr(13) & Chr(10)
        End If
        If GridDoc(CurRow, GetColNumberByName(ts, tsColumnsCount, "TIME_UV")).ToString().Trim().Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Время формирования уведомления" & Chr(13) & Chr(10)
        End If
        If GridDoc(CurRow, GetColNumberByName(ts, tsColumnsCount, "SIZE_ARH")).ToString().Trim().Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Размер архивного файла в байтах" & Chr(13) & Chr(10)
        End If
    End Function

    ''' <summary>
    ''' Walks the ticked visible rows in order. For each one it saves the notification through
    ''' SaveUV and, when that succeeds, moves or deletes the file. Any file error ends the whole run
    ''' with False.
    ''' </summary>
    Private Function UpdateP788_ARJ(ByRef CountOK As Integer) As Boolean
        Dim dtTmp As New DataSet
        Dim PathToKvitok As String
        Dim PR_KVITOK As String = ""
        Dim DATE_F, D_REPLY As Date
        Dim TIME_REPLY As String
        Dim PathToKVIT_OK As String = ""
        Dim ARJ_FILENAME As String = ""

        UpdateP788_ARJ = False
        Cursor.Current = Cursors.WaitCursor
        Dim CountSelect As Integer = 0

        ' Row indexes refer to the filtered view that FillGrid bound, matching GridDocCount.
        For i As Integer = 0 To GridDocCount - 1
            If GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then
                CountSelect += 1
                ARJ_FILENAME = GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString().Trim()
                PathToKvitok = TbPath.Text.Trim() & "\" & ARJ_FILENAME
                ' Only the exact text "принят" gives code "1"; everything else, in practice "не
                ' принят", gives "2".
                If GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString().Trim() = "принят" Then
                    PR_KVITOK = "1"
                Else
                    PR_KVITOK = "2"
                End If
                DATE_F = CDate(GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "DATE_ARH")))
                ' Rebuilding the value from year, month and day drops any time part, so @DATE_F
                ' carries a date only.
                DATE_F = New Date(Year(DATE_F), Month(DATE_F), DateAndTime.Day(DATE_F))
                D_REPLY = CDate(GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "DATE_UV")))
                TIME_REPLY = CStr(GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "TIME_UV")))

                ' Relies on the HH:MM:SS layout FillGrid stored: "14:05:30" gives hour 14 (chars
                ' 0-1), minute 5 (chars 3-4) and second 30 (chars 6-7).
                D_REPLY = New Date(Year(D_REPLY), Month(D_REPLY), DateAndTime.Day(D_REPLY), _
                            (CInt(TIME_REPLY.ToString().Trim().Substring(0, 2))), _
                            (CInt(TIME_REPLY.ToString().Trim().Substring(3, 2))), _
                            (CInt(TIME_REPLY.ToString().Trim().Substring(6, 2))))

                ' A False result leaves the file where it is and skips both file operations;
                ' CountOK then stays below CountSelect.
                If SaveUV(PathToKvitok, _
                          DATE_F, _
                          GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "ARH")).ToString().Trim(), _
                          PR_KVITOK, D_REPLY) Then

                    CountOK += 1
                    ' The row is unticked right away, so the grid shows which rows went through
                    ' before the final reload.
                    GridDoc(i, 0) = False
                    GridDoc.UnSelect(i)

                    If rbMoveKVIT.Checked Then
                        ' Формируем полный путь к новой папке
                        If tbNewDirectory.Text.Trim().Length > 0 Then
                            ' The target is a subfolder of the source folder. Check guarantees the
                            ' name is non-empty whenever the move option is chosen.
                            PathToKVIT_OK = TbPath.Text.Trim & "\" & tbNewDirectory.Text.Trim

                            ' Проверяем, существует ли этот каталог, если нет, то создаем
                            If Not Directory.Exists(PathToKVIT_OK) Then
                                Try
                                    ' A folder that cannot be created stops processing of all
                                    ' remaining rows; rows saved so far stay saved.
                                    Directory.CreateDirectory(PathToKVIT_OK)
                                Catch ex As Exception
                                    UpdateP788_ARJ = False
                                    Beep()
                                    MsgBox("Ошибка при создании каталога " & Chr(13) & Chr(10) & _
                                        PathToKVIT_OK & Chr(13) & Chr(10) & Chr(13) & Chr(10) & ex.ToString(), _
                                        MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                    Exit Function
                                End Try
                            End If
                        End If

                        ' Удаляем файл с тем же именем
                        Try
                            ' Any file of the same name in the target is deleted first so the copy
                            ' can land; a failure here, such as no file existing, is ignored.
                            Kill(PathToKVIT_OK & "\" & ARJ_FILENAME)
                        Catch ex As Exception
                        End Try

                        ' Копируем файл уведомления в новый каталог
                        Try
                            ' Copy comes before deleting the source, so a failed copy still leaves
                            ' the original notification in place.
                            FileCopy(PathToKvitok, PathToKVIT_OK & "\" & ARJ_FILENAME)
                        Catch ex As Exception
                            UpdateP788_ARJ = False
                            Beep()
                            MsgBox("Ошибка при копировании файла уведомления " & Chr(13) & Chr(10) & _
                                   ARJ_FILENAME & Chr(13) & Chr(10) & _
                                   "из каталога " & TbPath.Text.Trim() & Chr(13) & Chr(10) & _
                                   "в каталог   " & PathToKVIT_OK & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                   ex.ToString(), _
                                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try

                        ' Удаляем файл из начального каталога
                        Try
                            ' The source file is removed only after a successful copy, which
                            ' completes the move.
                            Kill(PathToKvitok)
                        Catch ex As Exception
                            UpdateP788_ARJ = False
                            Beep()
                            MsgBox("Ошибка при удалении файла уведомления " & Chr(13) & Chr(10) & _
                                   ARJ_FILENAME & Chr(13) & Chr(10) & _
                                   "из каталога " & TbPath.Text.Trim() & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                   ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try
                    End If

                    ' With the delete option the file is simply removed after saving. With neither
                    ' option the file stays and will be listed again on reload.
                    If rbDeleteKVIT.Checked Then
                        Try
                            Kill(PathToKvitok)
                        Catch ex As Exception
                            UpdateP788_ARJ = False
                            Beep()
                            MsgBox("Ошибка при удалении файла уведомления " & Chr(13) & Chr(10) & _
                                   ARJ_FILENAME & Chr(13) & Chr(10) & _
                                   "из каталога " & TbPath.Text.Trim() & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                   ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try
                    End If
                End If

                ' Progress counts ticked rows reached so far, whether or not their save succeeded,
                ' against the total from Check.
                LbToolBar.Text = "Приём уведомлений: обработано " & CountSelect.ToString() & " " & _
                    "из " & intCountSelectKVITOK.ToString() & " выбранных для приёма уведомлений"
                ' Lets the form repaint the progress text and cursor between rows of a long run.
                Application.DoEvents()
            End If
        Next i

        LbToolBar.Text = ""
        Cursor.Current = Cursors.Default

        ' Success means every ticked row reached was saved. Because of the early exits above, this
        ' line runs only when no file error occurred.
        If CountOK = CountSelect Then UpdateP788_ARJ = True
        ' The reload drops moved or deleted files from the grid and resets every tick to
        ' FillGrid's defaults.
        FillGrid(TbPath.Text)
    End Function

    ''' <summary>
    ''' Writes one notification's result to the database through a stored procedure, attaching the
    ''' file's bytes when "save notification" is ticked. It returns True only for result code 0.
    ''' </summary>
    Private Function SaveUV(ByVal sPathToKVITOK As String, _
                                   ByVal dDATE_F As Date, _
                                   ByVal sARJFILENAME As String, _
                                   ByVal sPR_KVITOK As String, _
                                   ByVal dD_REPLY As Date) As Boolean

        Dim dtTmp As New DataSet
        Dim rc As Integer
        ' Starts as a one-byte array and is resized to the file length only when the file is read.
        Dim vFileContents(0 To 0) As Byte

        SaveUV = False

        ' The file's existence is checked only when its contents are to be stored; otherwise just
        ' its name is sent.
        If chkSaveKvitok.Checked Then
            'проверяем наличие файла
            If Not File.Exists(sPathToKVITOK) Then
                Beep()
                MsgBox("Указанный файл " & sPathToKVITOK & Chr(13) & Chr(10) & " с уведомлением не найден.", MsgBoxStyle.Exclamation, Text)
                Exit Function
            End If

            Dim fsFrom As FileStream = Nothing
            Try
                ' The whole file is read in one Read call into a buffer sized to the stream
                ' length. Finally closes the stream on success and on failure.
                fsFrom = New FileStream(sPathToKVITOK.Trim(), FileMode.OpenOrCreate, FileAccess.Read)
                ' For an empty file the bounds are 0 to -1, which gives an empty array.
                ReDim vFileContents(0 To CInt(fsFrom.Length) - 1)
                fsFrom.Read(vFileContents, 0, CInt(fsFrom.Length))
            Catch ex As Exception
                vFileContents = Nothing
                MsgBox("Ошибка при чтении файла с уведомлением:" & Chr(13) & Chr(10) & _
                    sPathToKVITOK.Trim() & Chr(13) & Chr(10) & ex.Message & Chr(13) & Chr(10) & ex.Source.ToString(), _
                    MsgBoxStyle.Exclamation, "Чтение файла с уведомлением.")
                Exit Function
            Finally
                If fsFrom IsNot Nothing Then fsFrom.Close()
            End Try
        End If

        Try
            ' Uses the shared global connection, opened here and closed in Finally, so it must be
            ' closed when this runs.
            gConString.Open()

            Dim sqlCom As New SqlCommand
            sqlCom.CommandType = Data.CommandType.StoredProcedure
            sqlCom.CommandText = "P788_ES_ARJ_UPDATE_KVIT"
            sqlCom.Connection = gConString

            ' @RC is an output parameter whose value is read after execution to pick the outcome.
            sqlCom.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, _
              10, 0, "", DataRowVersion.Current, Nothing))

            sqlCom.Parameters.Add(New SqlParameter("@BANK_ID", Current.Bank.ID))
            sqlCom.Parameters.Add(New SqlParameter("@DATE_F", dDATE_F))
            sqlCom.Parameters.Add(New SqlParameter("@ARJ_FILENAME", sARJFILENAME))
            sqlCom.Parameters.Add(New SqlParameter("@PR_KVITOK", sPR_KVITOK))
            sqlCom.Parameters.Add(New SqlParameter("@D_REPLY", dD_REPLY))
            sqlCom.Parameters.Add(New SqlParameter("@REPLY_FILENAME", System.IO.Path.GetFileName(sPathToKVITOK.Trim())))
            ' @REPLY is added only when file contents were read, so with the box unticked the
            ' procedure gets no @REPLY parameter.
            If chkSaveKvitok.Checked Then
                sqlCom.Parameters.Add(New SqlParameter("@REPLY", vFileContents))
            End If
            sqlCom.Parameters.Add(New SqlParameter("@UID", Current.User.UID))

            sqlCom.ExecuteNonQuery()
            rc = CInt(sqlCom.Parameters("@RC").Value)

            ' Code 10 reports an update error and 15 reports that no sent archive awaiting this
            ' notification was found. Any code other than 0 leaves the result False, and codes
            ' other than 10 and 15 show no message.
            Select Case rc
                Case 10
                    MsgBox("Ошибка при обновлении информации об архивном файле." & Chr(13) & Chr(10) & _
                    "Обработка уведомления " & sPathToKVITOK, MsgBoxStyle.Exclamation, Text)
                    Exit Function

                Case 15
                    MsgBox("Архивный файл, ожидающий уведомления о принятии/непринятии - " & _
                    "не найден в Журнале регистрации или не имеет статус «отправлен»." & Chr(13) & Chr(10) & _
                    "Обработка уведомления " & sPathToKVITOK, MsgBoxStyle.Exclamation, Text)
                    Exit Function

                Case 0
                    SaveUV = True
            End Select

        Catch ex As Exception
            MsgBox("Ошибка при коррекции информации в таблице P788_ES_ARJ." & Chr(13) & Chr(10) & ex.ToString(), _
            MsgBoxStyle.Exclamation, Text)

        Finally
            ' Runs after the Exit Function calls above as well, so the shared connection is closed
            ' on every path once the Try is entered.
            gConString.Close()

        End Try

    End Function

    ''' <summary>
    ''' Locks the option groups and buttons during processing; the grid group is disabled too, so
    ''' ticks cannot change mid-run.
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

    Private Sub SetFormEnabled()
        gbKVITOK.Enabled = True
        GbContent.Enabled = True
        chkSaveKvitok.Enabled = True
        GbUslOtbora.Enabled = True
        GbADDForce.Enabled = True
        ' Save comes back only when the grid has rows and the user is not an audit user, the same
        ' rule FillGrid applies.
        btnSaveKvitok.Enabled = GridDocCount > 0 AndAlso Not Current.User.IsAUDIT
        btnClose.Enabled = True
    End Sub

    ''' <summary>
    ''' Ticks every visible row that passes CheckFillCurRow; incomplete rows stay as they are.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim CurRow As Integer = GridDoc.CurrentRowIndex

        For RowNum As Integer = 0 To GridDocCount - 1
            ' The message built by CheckFillCurRow is thrown away here, because the literal "" is
            ' passed by reference as a temporary.
            If CheckFillCurRow(RowNum, "") Then
                GridDoc(RowNum, 0) = True
            End If
        Next

        ' Puts the current row back where it was after the loop wrote to the cells.
        GridDoc.CurrentRowIndex = CurRow

    End Sub

    ''' <summary>
    ''' Unticks every visible row with no checks, since any row may be unticked.
    ''' </summary>
    Private Sub btnUnSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        Dim CurRow As Integer = GridDoc.CurrentRowIndex

        For RowNum As Integer = 0 To GridDocCount - 1
            GridDoc(RowNum, 0) = False
        Next
        GridDoc.CurrentRowIndex = CurRow
    End Sub

    ''' <summary>
    ''' Preselects the current folder in the browse dialog when it exists, and reloads the grid when
    ''' the user picks a folder.
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim strPath As String
        strPath = TbPath.Text.Trim()
        If strPath.Length > 0 Then
            ' Drops one trailing backslash before the existence test, as the Load handler does.
            If strPath.Substring(strPath.Length - 1, 1) = "\" Then
                strPath = strPath.Substring(0, strPath.Length - 1)
            End If
            Try
                ' Dir with the Directory attribute returns a non-empty name when the folder
                ' exists. Errors from a malformed path are ignored, and the dialog then opens
                ' without a preselection.
                If Dir(strPath, FileAttribute.Directory).Trim().Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = strPath
                End If
            Catch ex As Exception
            End Try
        End If
        ' The grid is reloaded only for OK with a non-empty path. Cancel leaves both the path and
        ' the grid unchanged.
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            'Согласились выбрать путь
            If FolderBrowserDialog1.SelectedPath.Trim().Length > 0 Then
                TbPath.Text = FolderBrowserDialog1.SelectedPath
                FillGrid(TbPath.Text)
            End If
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

#End Region

    ''' <summary>
    ''' Empties all four date bounds and then reruns the selection, which validates the folder and
    ''' reloads an unfiltered grid.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbDATE_ARJ_BEG.Text = ""
        tbDATE_ARJ_END.Text = ""
        tbDATE_UV_BEG.Text = ""
        tbDATE_UV_END.Text = ""

        btnSelect_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Checks the selection inputs before a reload: the folder must be given and must exist, and
    ''' each date range that has both ends filled must not run backwards.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean
        CheckUslOtbora = False

        ' 1 - Путь к каталогу
        If TbPath.Text.Trim().Length = 0 Then
            Beep()
            MsgBox("Отсутствует путь к каталогу с уведомлениями о принятии/непринятии архивных файлов.", MsgBoxStyle.Exclamation, Text)
            BtnFolderBrowser.Focus()
            Exit Function
        Else
            If Not Directory.Exists(TbPath.Text.Trim()) Then
                Beep()
                MsgBox("Указан не существующий путь к каталогу с уведомлениями о принятии/непринятии архивных файлов.", MsgBoxStyle.Exclamation, Text)
                TbPath.Focus()
                Exit Function
            End If
        End If

        ' Проверки введенных значений
        '  Дата формирования архивного файла
        If (tbDATE_ARJ_BEG.Text.Trim().Length <> 0) And (tbDATE_ARJ_END.Text.Trim().Length <> 0) Then
            ' The two ends are compared through FormatDateForEqual's results. A range with only
            ' one end filled is not checked here.
            If FormatDateForEqual(tbDATE_ARJ_BEG.Text) > FormatDateForEqual(tbDATE_ARJ_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Text)
                tbDATE_ARJ_BEG.Focus()
                Exit Function
            End If
        End If
        '  Дата формирования уведомления
        If (tbDATE_UV_BEG.Text.Trim().Length <> 0) And (tbDATE_UV_END.Text.Trim().Length <> 0) Then
            If FormatDateForEqual(tbDATE_UV_BEG.Text) > FormatDateForEqual(tbDATE_UV_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Text)
                tbDATE_UV_BEG.Focus()
                Exit Function
            End If
        End If

        CheckUslOtbora = True
    End Function

    ''' <summary>
    ''' FillGrid runs only after the selection inputs pass validation.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        If CheckUslOtbora() Then
            FillGrid(TbPath.Text)
        End If
    End Sub


    ''' <summary>
    ''' Opens the current row's notification file in a viewer, using the folder path plus the
    ''' FileName cell.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim ARCHIV As String 'наименование файла для просмотра
        ' Формируем полный путь к файлу уведомления
        If GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString().Trim().Length > 0 Then
            ARCHIV = TbPath.Text.Trim & "\" & GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString().Trim

            ' The full path and this form's window handle are passed to ShowByViewerFromReestr.
            ShowByViewerFromReestr(ARCHIV, Handle, False)
        End If
    End Sub

    ''' <summary>
    ''' The menu items copy the button states just before the menu opens, so they obey the same
    ''' audit and empty-grid rules.
    ''' </summary>
    Private Sub CntMnu788P_ES_ARJ_KVIT_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CntMnu788P_ES_ARJ_KVIT.Popup
        MnuPrint.Enabled = btnPrint.Enabled
        MnuSaveKvitok.Enabled = btnSaveKvitok.Enabled

        'доступно цвет всегда
        MnuColor.Enabled = True
        ' The caption reflects the current flag: "Отключить" while colouring is on, "Включить"
        ' while it is off.
        If Priz_Color Then
            MnuColorOff.Text = "Отключить"
        Else
            MnuColorOff.Text = "Включить"
        End If
    End Sub

    Private Sub MnuShowLeg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuShowLeg.Click
        ' The legend form is modal, so this form waits until it is closed.
        Dim frm As New FrmLegenda4512U_KVIT
        frm.ShowDialog()
    End Sub

    Private Sub MnuColorOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        ' The flag is flipped first so that the loop below hands the new value to each text column
        ' style.
        Priz_Color = Not Priz_Color
        ' The column styles keep the flag they were built with, so each gets the new one.
        For Each cs As DataGridColumnStyle In ts.GridColumnStyles
            If TypeOf cs Is ClsStyle4512U_UV Then CType(cs, ClsStyle4512U_UV).Style4512U_UV("STATUS_CHECK", GridDoc, Priz_Color)
        Next
        GridDoc.Refresh()
    End Sub

    ''' <summary>
    ''' The folder-name box is usable only with the move option. Switching away clears it, and
    ''' switching back with an empty box fills in today's date as day.month.four-digit year.
    ''' </summary>
    Private Sub rbMoveKVIT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbMoveKVIT.CheckedChanged
        tbNewDirectory.Enabled = rbMoveKVIT.Checked
        If rbMoveKVIT.Checked And tbNewDirectory.Text.Trim().Length = 0 Then
            tbNewDirectory.Text = Format(Date.Now, "dd.MM.yyyy")
        End If
        If Not rbMoveKVIT.Checked Then
            tbNewDirectory.Text = ""
        End If
    End Sub

    Private Sub tbNewDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        ' Filters the folder-name text through FiltrFileName as it is typed.
        FiltrFileName(tbNewDirectory)
    End Sub

    ' Фильтр на ввод в поле Дата
    Private Sub tbD_ES_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_ARJ_BEG.KeyDown
        ' Enter moves focus to the next control in tab order, like Tab; e.Handled stops further
        ' processing of the key.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_ES_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_END.TextChanged
        ' Every date box filters its typed text through FiltrInputDate and formats it through
        ' FormatInputDate when it loses focus.
        FiltrInputDate(tbDATE_ARJ_END)
    End Sub

    Private Sub tbD_ES_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_ARJ_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_REPLY_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_UV_BEG.TextChanged
        FiltrInputDate(tbDATE_UV_BEG)
    End Sub

    Private Sub tbD_REPLY_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_UV_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_REPLY_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_UV_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter in the last date bound jumps back to the first bound instead of going on in
            ' tab order.
            tbDATE_ARJ_BEG.Focus()
        End If
    End Sub

    Private Sub tbD_REPLY_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_UV_END.TextChanged
        FiltrInputDate(tbDATE_UV_END)
    End Sub

    Private Sub tbD_ES_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_BEG.TextChanged
        FiltrInputDate(tbDATE_ARJ_BEG)
    End Sub

    Private Sub tbD_ES_BEG_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_BEG.LostFocus
        ' Formats the entered text when the box loses focus, so CheckUslOtbora and the filter get
        ' the formatted value.
        FormatInputDate(tbDATE_ARJ_BEG, True)
    End Sub

    Private Sub tbD_ES_END_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_END.LostFocus
        FormatInputDate(tbDATE_ARJ_END, True)
    End Sub

    Private Sub tbD_REPLY_BEG_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_UV_BEG.LostFocus
        FormatInputDate(tbDATE_UV_BEG, True)
    End Sub

    Private Sub tbD_REPLY_END_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_UV_END.LostFocus
        FormatInputDate(tbDATE_UV_END, True)
    End Sub

    Private Sub chkSaveKvitok_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSaveKvitok.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter on the checkbox sends focus back to the first date bound.
            tbDATE_ARJ_BEG.Focus()
        End If
    End Sub

    Private Sub MnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrint.Click
        ' The menu item acts exactly like the button, including its enabled state, which the popup
        ' handler copies.
        btnPrint.PerformClick()
    End Sub

    Private Sub MnuSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveKvitok.Click
        ' Raises the save button's click, so the same Check and processing sequence runs.
        btnSaveKvitok.PerformClick()
    End Sub
End Class

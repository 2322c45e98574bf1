' Lists XML receipt files from a chosen folder in a grid and records the ticked ones in the
' database through one of two stored procedures, then moves or deletes each accepted file.
' FillGrid scans the folder, keeps files whose names fit a fixed pattern and carry gBankRegNumber,
' reads their tags through GetValueFromXML, binds a date-filtered view and rebuilds the shared
' table style ts and its column count tsColumnsCount. Every later grid lookup passes those two
' fields to GetColNumberByName, so FillGrid must run before any handler reads or writes grid
' cells. The accept button runs Check, which counts ticked rows into intCountSelectKVITOK, and
' then UpdateU4512_ECVT_DETAILS. That method walks the visible rows, calls SaveEС or SaveEС_FNS
' depending on the file name's first letter, and refills the grid at the end.
Imports System.IO
Imports BCCAS

Public Class Frm4512U_ECVT_KVIT

    ''' <summary>
    ''' Shared grid style, rebuilt by each FillGrid call. Its MappingName must equal the table name
    ''' FILE_INFO for the grid to apply it. GetColNumberByName reads column positions from it.
    ''' </summary>
    Dim ts As New DataGridTableStyle              'Стиль Датагрид
    ''' <summary>
    ''' Number of column styles added to ts during the last FillGrid. Every GetColNumberByName call
    ''' receives it, so it is reset together with ts.GridColumnStyles.
    ''' </summary>
    Dim tsColumnsCount As Integer = 0             'Количество столбцов в DataGrid
    ''' <summary>
    ''' Number of rows in the filtered view bound to GridDoc, not in the underlying table. Every
    ''' loop over grid rows runs over view indexes 0 to GridDocCount - 1.
    ''' </summary>
    Dim GridDocCount As Integer = 0               'Количество строк в DataGrid
    ''' <summary>
    ''' Set by Check just before acceptance. It is read afterwards only for the progress text and
    ''' the partial-success message.
    ''' </summary>
    Dim intCountSelectKVITOK As Integer           'Общее количество выбранных для приёма квитанций
    ''' <summary>
    ''' Passed to each text column style when FillGrid builds it, and flipped from the context menu.
    ''' </summary>
    Dim Priz_Color As Boolean = True              'Признак выключение раскраски грида
#Region " Приём квитанций о принятии (непринятии) ЭКВТ и квитанций о получении ЭКВТ "

#Region " Обработчики событий формы приёма квиитанций и управления строками грида  "

    'Обработчик события - загрузка формы
    Private Sub Frm4512_KVIT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Colouring is switched back on at every load, before the first grid build reads this
        ' flag.
        Priz_Color = True

        'Считаем каталог с квитанциями (принятии/непринятии ЭКВТ и получении ЭКВТ)
        TbPath.Text = gPathToECC4512U_KVIT.Trim
        ' With an empty configured path, nothing is scanned and the buttons keep their designer
        ' state until the user picks a folder or runs a selection.
        If TbPath.Text.Length > 0 Then
            'Удаляем последний символ "\", если таковой есть
            If TbPath.Text.Substring(TbPath.Text.Length - 1, 1) = "\" Then
                ' Exactly one trailing backslash is removed. Later code joins this text, a
                ' backslash and a file name, so the separator is not doubled.
                TbPath.Text = TbPath.Text.Substring(0, TbPath.Text.Length - 1)
            End If
            'Проверка наличия пути
            If Not System.IO.Directory.Exists(TbPath.Text) Then
                ' A missing folder turns off every action that needs grid rows. They stay off
                ' until a valid folder is scanned and FillGrid turns them back on.
                MsgBox("Указан не существующий путь к каталогу с квитанциями о принятии/непринятии ЭКВТ и получении (принятии) ЭКВТ.", MsgBoxStyle.Exclamation, Text)
                btnSelectAll.Enabled = False    'Отключаем кнопку Выбрать все
                btnUnSelectAll.Enabled = False  'Отключаем кнопку Отменить все
                btnPrint.Enabled = False
                btnSaveKvitok.Enabled = False
            Else
                FillGrid(TbPath.Text)
            End If
        End If

        'Устанавливаем Дочитать файл с квитанцией
        chkSaveKvitok.Checked = True
        ' Checking this radio button raises rbMoveKVIT_CheckedChanged. That handler enables the
        ' folder-name box and fills it with today's date when it is empty, so moving accepted
        ' files is the default.
        rbMoveKVIT.Checked = True
        tbD_ES_BEG.Focus()
        SetLabelsBold(Me)
    End Sub

    'Обработчик события Осуществить приём квитанций
    Private Sub btnSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveKvitok.Click

        ' Passed by reference to UpdateU4512_ECVT_DETAILS, which only adds one per receipt the
        ' database accepted. It must start at zero for the success comparison there to work.
        Dim CountAll As Integer = 0         'Загальная количество файлов квитанций

        If Not Check() Then Exit Sub

        ' The form is locked for the whole run. UpdateU4512_ECVT_DETAILS calls
        ' Application.DoEvents to repaint progress, and while it does so, clicks on unlocked
        ' controls would be processed mid-run.
        Call SetFormDisabled()
        ' True only when every ticked row was saved. Otherwise the message gives successes over
        ' the ticked count from Check, for example 3 of 5.
        If UpdateU4512_ECVT_DETAILS(CountAll) Then
            MsgBox("Приём квитанций осуществлён успешно.", MsgBoxStyle.Information, Text)
        Else
            MsgBox("Приём квитанций осуществлён, успешно обработано " + CountAll.ToString + " из " + intCountSelectKVITOK.ToString + " выбранных квитанций.", MsgBoxStyle.Information, Text)
        End If
        ' Runs after either message and restores the controls that SetFormDisabled locked.
        Call SetFormEnabled()

    End Sub

    'Проверка корректности формы перед приёмом квитанций
    Private Function Check() As Boolean
        ' Returns True only when at least one visible row is ticked and, in move mode, a folder
        ' name is given. Each failure beeps, explains and puts focus on the control to change.
        Dim zi As Integer
        Dim intCountSelect As Integer = 0  'Количество выбранных строк в Гриде
        Check = False
        'Проверяем наличие выбранных строк в Гриде
        For zi = 0 To GridDocCount - 1
            ' The SELECT_FLAG index comes from ts, so this lookup relies on FillGrid having built
            ' ts and tsColumnsCount together.
            If GridDoc.Item(zi, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then
                intCountSelect += 1
            End If
        Next
        ' Stored even when zero, so the count always reflects the latest check.
        intCountSelectKVITOK = intCountSelect
        If intCountSelect = 0 Then
            Beep()
            MsgBox("В списке не выбрано ни одной квитанции.", MsgBoxStyle.Exclamation, Text)
            GridDoc.Focus()
            Exit Function
        End If

        'Проверка ввода наименования нового каталога
        If rbMoveKVIT.Checked Then
            'Проверяем ввод наименования нового каталога
            If tbNewDirectory.Text.Trim.Length = 0 Then
                ' Move mode needs a name, because UpdateU4512_ECVT_DETAILS builds the target
                ' folder as the scanned folder plus this name.
                Beep()
                MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Text)
                tbNewDirectory.Focus()
                Exit Function
            End If
        End If

        Check = True

    End Function

    'Обработчик события КнопкаЗакрыть
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

#Region " Подпрограммы обработки событий грида и общих действий  "

    'Процедура считывания XML-файлов с квитанциями и заполнении грида
    Private Sub FillGrid(ByVal strDirPath As String)

        ' Rebuilds everything the other handlers read from the grid: a new FILE_INFO table of
        ' twelve columns built from the folder's receipt files, the date-range row filter, the
        ' column styles in ts, GridDocCount and the button states. Earlier ticks are not kept,
        ' because every call creates new rows that start ticked when valid.
        Dim ds As New DataSet           'Набор данных
        Dim tbl As New DataTable("FILE_INFO")   'Таблица для формирования Грида
        Dim col As DataColumn           'Объявляем коллекцию для таблицы (ёё столбцы)
        Dim row As DataRow
        Dim strFILTER As String = ""
        Dim fdv As New DataView

        ' The buttons are off during the scan and stay off for a blank path. The end of this
        ' method turns them on only when the filtered view has rows.
        btnSelectAll.Enabled = False    'Отключаем кнопку Выбрать все
        btnUnSelectAll.Enabled = False  'Отключаем кнопку Отменить все
        btnSaveKvitok.Enabled = False
        btnPrint.Enabled = False
        LbCount.Text = ""

        ' Reset first, so a blank path makes every loop over grid rows run zero times.
        GridDocCount = 0

        If strDirPath.Trim.Length > 0 Then
            'Создаём таблицу для грида
            'Добавляем Поле SELECT_FLAG
            col = New DataColumn()
            ' SELECT_FLAG is added first, so it becomes grid column 0. GridDoc_Click, the select
            ' and unselect buttons and the acceptance loop all address the tick box by that fixed
            ' index.
            col.DataType = System.Type.GetType("System.Boolean")
            col.ColumnName = "SELECT_FLAG"
            col.AutoIncrement = False
            col.Caption = "SELECT_FLAG"
            col.ReadOnly = False
            col.Unique = False
            tbl.Columns.Add(col)
            'Добавляем Поле N_PS
            col = New DataColumn()
            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "N_PS"
            col.AutoIncrement = False
            col.Caption = "N_PS"
            ' N_PS is the only column marked read-only in the table. Its value is taken from the
            ' file name when the row is built.
            col.ReadOnly = True
            col.Unique = False
            tbl.Columns.Add(col)
            'Добавляем Поле FileName
            col = New DataColumn()
            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "FileName"
            col.AutoIncrement = False
            col.Caption = "FileName"
            col.ReadOnly = False
            col.Unique = False
            tbl.Columns.Add(col)
            'Добавляем Поле ES
            col = New DataColumn()
            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "ES"
            col.AutoIncrement = False
            col.Caption = "ES"
            col.ReadOnly = False
            col.Unique = False
            tbl.Columns.Add(col)
            'Добавляем Поле STATUS_CHECK - Статус квитанции
            col = New DataColumn()
            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "STATUS_CHECK"
            col.AutoIncrement = False
            col.Caption = "STATUS_CHECK"
            col.ReadOnly = False
            col.Unique = False
            tbl.Columns.Add(col)
            'Добавляем Поле DATE_ES - Проверить ВСЕГДА заполнение обязательно
            col = New DataColumn()
            ' DATE_ES and DATE_KVIT are DateTime, so the row filter below can compare them with
            ' the range boxes. The matching times are kept as strings.
            col.DataType = System.Type.GetType("System.DateTime")
            col.ColumnName = "DATE_ES"
            col.AutoIncrement = False
            col.Caption = "DATE_ES"
            col.ReadOnly = False
            col.Unique = False
            tbl.Columns.Add(col)
            'Добавляем Поле TIME_ES - Проверить ВСЕГДА заполнение обязательно
            col = New DataColumn()
            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "TIME_ES"
            col.AutoIncrement = False
            col.Caption = "TIME_ES"
            col.ReadOnly = False
            col.Unique = False
            tbl.Columns.Add(col)
            'Добавляем Поле DATE_KVIT - Проверить ВСЕГДА заполнение обязательно
            col = New DataColumn()
            col.DataType = System.Type.GetType("System.DateTime")
            col.ColumnName = "DATE_KVIT"
            col.AutoIncrement = False
            col.Caption = "DATE_KVIT"
            col.ReadOnly = False
            col.Unique = False
            tbl.Columns.Add(col)
            'Добавляем Поле TIME_KVIT - Проверить ВСЕГДА заполнение обязательно
            col = New DataColumn()
            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "TIME_KVIT"
            col.AutoIncrement = False
            col.Caption = "TIME_KVIT"
            col.ReadOnly = False
            col.Unique = False
            tbl.Columns.Add(col)
            'Добавляем Поле SIZE_ES - Проверить ВСЕГДА заполнение обязательно
            col = New DataColumn()
            ' SIZE_ES is kept as text. SaveEС and SaveEС_FNS convert it with CInt when they pass
            ' it to the stored procedure.
            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "SIZE_ES"
            col.AutoIncrement = False
            col.Caption = "SIZE_ES"
            col.ReadOnly = False
            col.Unique = False
            tbl.Columns.Add(col)
            'Добавляем Поле OPER
            col = New DataColumn()
            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "OPER"
            col.AutoIncrement = False
            col.Caption = "OPER"
            col.ReadOnly = False
            col.Unique = False
            tbl.Columns.Add(col)
            'Добавляем Поле Телефон TEL_OPER
            col = New DataColumn()
            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "TEL_OPER"
            col.AutoIncrement = False
            col.Caption = "TEL_OPER"
            col.ReadOnly = False
            col.Unique = False
            tbl.Columns.Add(col)

            'Присоединяем таблицу к Dataset
            ds.Tables.Add(tbl)

            'Теперь загружаем XML-файлы и добавляем каждый из них в строку таблицы
            Dim oDir As New System.IO.DirectoryInfo(strDirPath)
            Dim oFiles As System.IO.FileInfo
            Dim intFilesCount As Integer = -1
            Dim StrN_PS As String = ""
            Dim strTmpValue As String = ""      'Значение тэга
            ' Перебираем файлы в нем
            Dim blCheckPriznFile As Boolean = False
            ' Visits each file directly in the folder, in the order GetFiles returns them.
            ' Subfolders are not searched.
            For Each oFiles In oDir.GetFiles

                ' A name qualifies only if, after trimming, it starts with FC, EC or NC in exactly
                ' that case, and IsFormatKVIT finds a 55-character stem. With a .xml extension,
                ' whose length 4 includes the dot, the full name is 59 characters. The nested test
                ' that follows drops names whose character at index 21 is 5 or 6. It also keeps
                ' only names whose nine characters from index 25, with underscores turned into
                ' slashes, equal gBankRegNumber.
                If (oFiles.Name.ToString.Trim.StartsWith("FC", StringComparison.Ordinal) Or oFiles.Name.ToString.Trim.StartsWith("EC", StringComparison.Ordinal) Or oFiles.Name.ToString.Trim.StartsWith("NC", StringComparison.Ordinal)) And IsFormatKVIT(oFiles.Name.ToString.Trim, oFiles.Extension, 55) Then
                    'Проверяем Признак квитанции и регистрационный номер банка в имени файла
                    If oFiles.Name.ToString.Trim.Substring(21, 1) <> "5" And oFiles.Name.ToString.Trim.Substring(21, 1) <> "6" And oFiles.Name.ToString.Trim.Substring(25, 9).Replace("_", "/") = gBankRegNumber Then
                        'проверяем ЧИТАЕМОСТЬ XML-файла с квитанцией
                        Dim ds_chck As New DataSet
                        Dim priznfile As Boolean = False
                        Try
                            ' This full read only tests whether the file parses. Its data is
                            ' discarded, and GetValueFromXML reads each tag again.
                            ds_chck.ReadXml(oFiles.FullName)
                            priznfile = True
                        Catch ex As Exception
                            ' Yes keeps reporting unreadable files. No silences this prompt for
                            ' the rest of the scan. Cancel stops scanning, but rows gathered
                            ' before it are still bound below, because only the loop is left, not
                            ' the method.
                            If Not blCheckPriznFile Then
                                Select Case MessageBox.Show("Ошибка! Невозможно прочитать XML-файл квитанции" + vbCrLf + _
                                                            oFiles.Name + vbCrLf + _
                                                            "Возможно, XML-файл квитанции поврежден или содержит КА (код аутентификации)." + vbCrLf + _
                                                            "В этом случае проведите процедуру аутентификации квитанции c помощью СКЗИ." + vbCrLf + vbCrLf + _
                                                            "Продолжить формировать сообщения о неудачных попытках чтения XML-файлов?", Me.Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                                    Case DialogResult.Yes
                                        blCheckPriznFile = False
                                    Case DialogResult.No
                                        blCheckPriznFile = True
                                    Case DialogResult.Cancel
                                        Exit For
                                End Select
                            End If

                        End Try
                        If priznfile Then

                            intFilesCount += 1
                            row = tbl.NewRow
                            ' Every row starts ticked. Any missing or malformed mandatory tag
                            ' below clears the tick, so only fully valid receipts are preselected.
                            row("SELECT_FLAG") = True 'По умолчанию все квитанции - выбранные (отмечены в CheckBox)
                            ' Joins fixed slices of the validated name with slashes: indexes 2–9,
                            ' 11–14, 16–19, 21 and 23, which skips the underscores IsFormatKVIT
                            ' checked. For a stem FCAAAAAAAA_BBBB_CCCC_D_E_… the result is
                            ' AAAAAAAA/BBBB/CCCC/D/E.
                            StrN_PS = oFiles.Name.ToString.Trim.Substring(2, 8) + "/" + oFiles.Name.ToString.Trim.Substring(11, 4) + "/" + oFiles.Name.ToString.Trim.Substring(16, 4) + "/" + oFiles.Name.ToString.Trim.Substring(21, 1) + "/" + oFiles.Name.ToString.Trim.Substring(23, 1)
                            row("N_PS") = StrN_PS
                            row("FileName") = oFiles.Name.ToString.Trim
                            'Добавляем Наименование ЭКВТ
                            strTmpValue = GetValueFromXML(oFiles.FullName, "ES", priznfile)    'Название ЭКВТ
                            ' priznfile is passed by reference. A GetValueFromXML call that cannot
                            ' read the file or find the tag sets it to False, and nothing sets it
                            ' back, so such a file is left out at the final Rows.Add check.
                            If strTmpValue.Trim.Length > 0 Then
                                row("ES") = strTmpValue
                            End If
                            'Добавляем Статус ЭКВТ в зависимости от значения в тэге <REZ_ES>
                            strTmpValue = GetValueFromXML(oFiles.FullName, "REZ_ES", priznfile)   'Признак ЭКВТ
                            ' An empty status leaves STATUS_CHECK null and clears the tick. The
                            ' acceptance loop recognises only three exact status texts anyway.
                            If strTmpValue.Trim.Length > 0 Then
                                row("STATUS_CHECK") = strTmpValue
                            Else
                                row("SELECT_FLAG") = False 'Не выбираем запись
                            End If

                            'Добавляем DATE_ES - Проверить ВСЕГДА заполнение обязательно
                            strTmpValue = GetValueFromXML(oFiles.FullName, "DATE_ES", priznfile)
                            ' GetValueFromXML has already changed the date separators to dots. A
                            ' value that CheckDatDDMMYYYY rejects is reported, left null and
                            ' unticked. An empty value is unticked without a second message,
                            ' because GetValueFromXML already reported it.
                            If strTmpValue.Trim.Length > 0 Then
                                'проверяем формат даты ДД.ММ.ГГГГ
                                If CheckDatDDMMYYYY(strTmpValue) Then
                                    row("DATE_ES") = Convert_DDdotMMdotYYYY_To_Date(SetDotForDate(strTmpValue))
                                Else
                                    row("SELECT_FLAG") = False 'Не выбираем запись
                                    MsgBox("Ошибка! Значение в тэге <DATE_ES> в файле " + oFiles.FullName + " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                End If

                            Else
                                row("SELECT_FLAG") = False 'Не выбираем запись
                            End If

                            'Добавляем TIME_ES - Проверить ВСЕГДА заполнение обязательно
                            strTmpValue = GetValueFromXML(oFiles.FullName, "TIME_ES", priznfile)
                            If strTmpValue.Trim.Length > 0 Then
                                'проверяем формат времени ЧЧ:ММ:СС
                                If CheckTimeHHMMSS(strTmpValue) Then
                                    ' Kept as text in HH:MM:SS form. UpdateU4512_ECVT_DETAILS
                                    ' later cuts out hours, minutes and seconds at indexes 0, 3
                                    ' and 6.
                                    row("TIME_ES") = SetColonForDate(strTmpValue)
                                Else
                                    row("SELECT_FLAG") = False 'Не выбираем запись
                                    MsgBox("Ошибка! Значение в тэге <TIME_ES> в файле " + oFiles.FullName + " не соответствует формату ЧЧ:ММ:СС.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                End If
                            Else
                                row("SELECT_FLAG") = False 'Не выбираем запись
                            End If

                            'Добавляем DATE_KVIT - Проверить ВСЕГДА заполнение обязательно
                            strTmpValue = GetValueFromXML(oFiles.FullName, "DATE_KVIT", priznfile)
                            If strTmpValue.Trim.Length > 0 Then
                                'проверяем формат даты ДД.ММ.ГГГГ
                                If CheckDatDDMMYYYY(strTmpValue) Then
                                    row("DATE_KVIT") = Convert_DDdotMMdotYYYY_To_Date(SetDotForDate(strTmpValue))
                                Else
                                    row("SELECT_FLAG") = False 'Не выбираем запись
                                    MsgBox("Ошибка! Значение в тэге <DATE_KVIT> в файле " + oFiles.FullName + " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                End If

                            Else
                                row("SELECT_FLAG") = False 'Не выбираем запись
                            End If


                            'Добавляем TIME_KVIT - Проверить ВСЕГДА заполнение обязательно
                            strTmpValue = GetValueFromXML(oFiles.FullName, "TIME_KVIT", priznfile)
                            If strTmpValue.Trim.Length > 0 Then
                                'проверяем формат времени ЧЧ:ММ:СС
                                If CheckTimeHHMMSS(strTmpValue) Then
                                    row("TIME_KVIT") = SetColonForDate(strTmpValue)
                                Else
                                    row("SELECT_FLAG") = False 'Не выбираем запись
                                    MsgBox("Ошибка! Значение в тэге <TIME_KVIT> в файле " + oFiles.FullName + " не соответствует формату ЧЧ:ММ:СС.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                End If
                            Else
                                row("SELECT_FLAG") = False 'Не выбираем запись
                            End If

                            'Добавляем SIZE_ES - Проверить ВСЕГДА заполнение обязательно
                            strTmpValue = GetValueFromXML(oFiles.FullName, "SIZE_ES", priznfile)
                            ' Only values that pass CheckNumberOnly are stored, so the later CInt
                            ' conversion receives digits.
                            If strTmpValue.Trim.Length > 0 Then
                                'проверяем на целочисленное значение
                                If CheckNumberOnly(strTmpValue) Then
                                    row("SIZE_ES") = strTmpValue
                                Else
                                    row("SELECT_FLAG") = False 'Не выбираем запись
                                    MsgBox("Ошибка! Значение в тэге <SIZE_ES> в файле " + oFiles.FullName + " не целочисленное.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                End If
                            Else
                                row("SELECT_FLAG") = False 'Не выбираем запись
                            End If

                            'Добавляем Идентификатор Оператора
                            strTmpValue = GetValueFromXML(oFiles.FullName, "OPER", priznfile)
                            ' OPER and TEL_OPER are optional. An empty value just leaves the
                            ' column null and keeps the tick.
                            If strTmpValue.Trim.Length > 0 Then
                                row("OPER") = strTmpValue
                            End If
                            'Добавляем Телефон Оператора
                            strTmpValue = GetValueFromXML(oFiles.FullName, "TEL_OPER", priznfile)
                            If strTmpValue.Trim.Length > 0 Then
                                row("TEL_OPER") = strTmpValue
                            End If
                            'Последовательно загружаем документы в грид
                            If priznfile Then tbl.Rows.Add(row)
                        End If
                    End If
                End If
            Next

            'Загрузка данных в таблицу FILE_INFO
            GridDoc.TableStyles.Clear()
            GridDoc.DataSource = ds.Tables(0)

            'Коррекция таблицы спомощью Dataview
            fdv = ds.Tables(0).DefaultView

            ' The filter is built only from non-empty boxes. With both DATE_ES bounds it reads
            ' DATE_ES >= '<from>'and DATE_ES <= '<to>'. Each bound passes through
            ' Convert_DDdotMMdotYYYY_To_Date and then DateTime.ToString, so its text follows the
            ' current culture. With all boxes blank the filter is empty and every row shows.
            If tbD_ES_BEG.Text.Trim.Length > 0 Then
                strFILTER = " DATE_ES >= '" + Convert_DDdotMMdotYYYY_To_Date(tbD_ES_BEG.Text.Trim).ToString + "'"
            End If

            If tbD_ES_END.Text.Trim.Length > 0 Then
                If strFILTER.Trim.Length > 0 Then
                    strFILTER += "and "
                End If
                strFILTER += " DATE_ES <= '" + Convert_DDdotMMdotYYYY_To_Date(tbD_ES_END.Text.Trim).ToString + "'"
            End If

            If tbD_REPLY_BEG.Text.Trim.Length > 0 Then
                If strFILTER.Trim.Length > 0 Then
                    strFILTER += "and "
                End If
                strFILTER += " DATE_KVIT >= '" + Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY_BEG.Text.Trim).ToString + "'"
            End If

            If tbD_REPLY_END.Text.Trim.Length > 0 Then
                If strFILTER.Trim.Length > 0 Then
                    strFILTER += "and "
                End If
                strFILTER += " DATE_KVIT <= '" + Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY_END.Text.Trim).ToString + "'"
            End If

            ' From here on, the grid shows the view. Every row index the handlers use is a
            ' position in the filtered view, not in the table.
            fdv.RowFilter = strFILTER
            GridDoc.DataSource = fdv

            'Установка Стиля
            tsColumnsCount = 0   'Обнуляем счетчик столбцов в гриде
            ' Styles are rebuilt from scratch on each call, and the counter is reset with them, so
            ' GetColNumberByName sees only this call's columns.
            ts.GridColumnStyles.Clear()
            'Sort
            ts.AllowSorting = True
            ' RO
            ts.ReadOnly = True
            'ColumnHeadersVisible
            ts.ColumnHeadersVisible = True
            'MappingName
            ts.MappingName = "FILE_INFO"
            'RowHeadersVisible
            ts.RowHeadersVisible = True
            'HeaderFont
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, 204)
            'AlternatingBackColor
            ts.AlternatingBackColor = Color.LightGray
            'BackColor
            ts.BackColor = Color.WhiteSmoke
            'PreferredRowHeight
            ts.PreferredRowHeight = 19

            'Количество строк в Grid`ы
            GridDocCount = fdv.Count

            ' Shows the current position over the count. For example, current row index 2 of 10
            ' rows gives 3 / 10, and an empty view gives 0 / 0.
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) + " / " + GridDocCount.ToString

            ' For each table column, both a tick-box style and a text style are created, but only
            ' the one matching the column name is added. All twelve names have a case, so
            ' tsColumnsCount ends at twelve and the style order follows the table order.
            For pi = 0 To ds.Tables(0).Columns.Count - 1

                Dim cs As New ClsStyle4512U_KVIT
                Call cs.Style4512U_KVIT("STATUS_CHECK", GridDoc, Priz_Color, "ЭКВТ")
                Dim csC As New DataGridBoolColumn
                cs.ReadOnly = True
                cs.NullText = ""
                cs.Alignment = HorizontalAlignment.Left
                csC.ReadOnly = False
                csC.NullText = ""
                csC.Alignment = HorizontalAlignment.Center
                ' The tick box is the only editable column, and with AllowNull off it has only the
                ' ticked and unticked states.
                csC.AllowNull = False

                Select Case ds.Tables(0).Columns(pi).ColumnName.Trim
                    Case "SELECT_FLAG"
                        csC.HeaderText = "Принять" + vbCrLf + "квитанцию"
                        csC.MappingName = "SELECT_FLAG"
                        csC.Width = 80
                        ts.GridColumnStyles.Add(csC)
                        tsColumnsCount += 1
                    Case "N_PS"
                        cs.HeaderText = "Номер" + vbCrLf + "УК"
                        cs.MappingName = "N_PS"
                        cs.Width = 140
                        cs.Alignment = HorizontalAlignment.Left '->RIGHT LEFT
                        ts.GridColumnStyles.Add(cs)
                        tsColumnsCount += 1
                    Case "FileName"
                        cs.HeaderText = "Имя" + vbCrLf + "файла" + vbCrLf + "с квитанцией"
                        cs.MappingName = "FileName"
                        cs.Width = 370
                        cs.Alignment = HorizontalAlignment.Left '->RIGHT LEFT
                        ts.GridColumnStyles.Add(cs)
                        tsColumnsCount += 1
                    Case "ES"
                        cs.HeaderText = "Имя" + vbCrLf + "файла" + vbCrLf + "ЭКВТ"
                        cs.MappingName = "ES"
                        cs.Width = 370
                        cs.Alignment = HorizontalAlignment.Left '->RIGHT LEFT
                        ts.GridColumnStyles.Add(cs)
                        tsColumnsCount += 1
                    Case "STATUS_CHECK"
                        cs.HeaderText = "Статус" + vbCrLf + "ЭКВТ"
                        cs.MappingName = "STATUS_CHECK"
                        cs.Width = 120
                        cs.Alignment = HorizontalAlignment.Left '->RIGHT LEFT
                        ts.GridColumnStyles.Add(cs)
                        tsColumnsCount += 1
                    Case "DATE_ES"
                        cs.HeaderText = "Дата" + vbCrLf + "формирования" + vbCrLf + "ЭКВТ"
                        cs.MappingName = "DATE_ES"
                        cs.Width = 120
                        cs.Alignment = HorizontalAlignment.Center
                        ' Dates display as dd.MM.yyyy in every culture, the same layout the range
                        ' boxes use.
                        cs.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(cs)
                        tsColumnsCount += 1
                    Case "TIME_ES"
                        cs.HeaderText = "Время" + vbCrLf + "формирования" + vbCrLf + "ЭКВТ"
                        cs.MappingName = "TIME_ES"
                        cs.Width = 120
                        cs.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(cs)
                        tsColumnsCount += 1
                    Case "DATE_KVIT"
                        cs.HeaderText = "Дата" + vbCrLf + "формирования" + vbCrLf + "квитанции"
                        cs.MappingName = "DATE_KVIT"
                        cs.Width = 120
                        cs.Alignment = HorizontalAlignment.Center
                        cs.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(cs)
                        tsColumnsCount += 1
                    Case "TIME_KVIT"
                        cs.HeaderText = "Время" + vbCrLf + "формирования" + vbCrLf + "квитанции"
                        cs.MappingName = "TIME_KVIT"
                        cs.Width = 120
                        cs.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(cs)
                        tsColumnsCount += 1
                    Case "SIZE_ES"
                        cs.HeaderText = "Размер файла" + vbCrLf + "ЭКВТ" + vbCrLf + "в байтах"
                        cs.MappingName = "SIZE_ES"
                        cs.Width = 120
                        cs.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(cs)
                        tsColumnsCount += 1
                    Case "OPER"
                        cs.HeaderText = "Идентификатор" + vbCrLf + "оператора"
                        cs.MappingName = "OPER"
                        cs.Width = 120
                        cs.Alignment = HorizontalAlignment.Left    '->RIGHT LEFT
                        ts.GridColumnStyles.Add(cs)
                        tsColumnsCount += 1
                    Case "TEL_OPER"
                        cs.HeaderText = "Телефон" + vbCrLf + "оператора"
                        cs.MappingName = "TEL_OPER"
                        cs.Width = 120
                        cs.Alignment = HorizontalAlignment.Left    '->RIGHT LEFT
                        ts.GridColumnStyles.Add(cs)
                        tsColumnsCount += 1
                End Select

            Next
            ' Cleared again before ts is added, so exactly one table style exists for FILE_INFO.
            GridDoc.TableStyles.Clear()
            'Row Style
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()
            'Обновляем таблицу
        Else
            GridDocCount = 0  'Определяем количество строк в таблице
            ' A blank path unbinds the grid and leaves every button off, as set at the start of
            ' this method.
            GridDoc.DataSource = Nothing
            Exit Sub
        End If

        ' The buttons follow the filtered count, so a folder whose receipts all fall outside the
        ' date range still disables selection, viewing and acceptance. After this, audit users
        ' always lose the accept button.
        If fdv.Count > 0 Then
            btnSelectAll.Enabled = True     'Включаем кнопку Выбрать все
            btnUnSelectAll.Enabled = True   'Включаем кнопку Очистить все
            btnSaveKvitok.Enabled = True    'Включаем кнопку Приять квитанции
            btnPrint.Enabled = True
        Else
            btnSelectAll.Enabled = False    'Отключаем кнопку Выбрать все
            btnUnSelectAll.Enabled = False  'Отключаем кнопку Отменить все
            btnSaveKvitok.Enabled = False
            btnPrint.Enabled = False
        End If

        'Выключаем кнопку осуществления приёма для пользователя в режиме Аудита и Чтение
        If Current.User.IsAUDIT Then btnSaveKvitok.Enabled = False

    End Sub

    'Функция считывания значения тэга из XML-файла
    Private Function GetValueFromXML(ByVal XmlFile As String, _
                                     ByVal Tag As String, _
                                     ByRef CheckXML As Boolean) As String

        ' Returns the trimmed text of the element Tag under the root KVIT, with date tags passed
        ' through ChangeSepDateToDot. It returns an empty string whenever it cannot give a value.
        ' Only a load failure, a missing tag or an exception sets CheckXML to False; an empty
        ' mandatory tag is only reported. Each call loads the file three times.
        Dim ds As New DataSet                'Набор данных
        Dim xmlDoc As New Xml.XmlDocument    'Объявляем документ

        GetValueFromXML = ""

        'Теперь загружаем XML-файл, проверяем его наличие и добавляем в найденный тэг

        Try
            ' If any of the three loads throws, the file counts as unreadable and the caller's
            ' flag is cleared.
            ds.ReadXmlSchema(XmlFile)
            ds.ReadXml(XmlFile)
            xmlDoc.Load(XmlFile)
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать XML-файл " + XmlFile + vbCrLf + ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            ds.Clear()
            CheckXML = False
            Exit Function
        End Try

        'Теперь ищем в XML-файле тэг
        Try
            Dim root As Xml.XmlNode
            'Загружаем корневой узел
            root = xmlDoc.SelectSingleNode("KVIT/" + Tag)
            ' The path KVIT/Tag is evaluated from the document node, so the tag must be a direct
            ' child of a root element named KVIT. Anywhere else it is reported as missing.
            If root Is Nothing Then
                MsgBox("Ошибка! Не найден тэг <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                CheckXML = False
                Exit Function
            Else
                ' ES, REZ_ES, DATE_ES, TIME_ES, DATE_KVIT, TIME_KVIT and SIZE_ES report an empty
                ' value. Among them, only DATE_ES and DATE_KVIT go through ChangeSepDateToDot. Any
                ' other tag, such as OPER or TEL_OPER, is returned as it is, even when empty.
                Select Case Tag
                    Case "ES" 'Обязательно
                        If root.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = root.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "REZ_ES" 'Обязательно
                        If root.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = root.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "DATE_ES" 'Обязательно
                        If root.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = ChangeSepDateToDot(root.InnerText.Trim)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "TIME_ES" 'Обязательно
                        If root.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = root.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "DATE_KVIT" 'Обязательно
                        If root.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = ChangeSepDateToDot(root.InnerText.Trim)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "TIME_KVIT" 'Обязательно
                        If root.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = root.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "SIZE_ES" 'Обязательно
                        If root.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = root.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case Else
                        GetValueFromXML = root.InnerText.Trim
                End Select
            End If
        Catch ex As Exception
            ' Any exception during the lookup, including one from ChangeSepDateToDot, marks the
            ' file as unusable.
            MsgBox("Ошибка! Невозможно прочитать выбранный XML-файл." + vbCrLf + ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            CheckXML = False
            Exit Function
        End Try
    End Function

    'Обновление записи в Датагриде
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        ' Keeps the position label current as the user moves between cells, using the same formula
        ' as the end of FillGrid.
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) + " / " + GridDocCount.ToString
    End Sub

    'Признак выбранности текущей квитанции и проверка наличия заполненных обязательных полей квитанции
    Private Sub GridDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.Click
        Dim HitTestInfo As DataGrid.HitTestInfo
        Dim ArOrientir As Drawing.Point
        ' The Click event carries no cell, so the mouse position is converted to grid coordinates
        ' and hit-tested.
        ArOrientir = GridDoc.PointToClient(Control.MousePosition)
        HitTestInfo = GridDoc.HitTest(ArOrientir)
        Dim MsgFill As String = "В текущей квитанции отсутствуют обязательные для заполнения поля:" + vbCrLf
        ' Only a click on a data row in column 0, the SELECT_FLAG tick box, toggles the tick. The
        ' row is checked first, so an incomplete receipt can never be ticked by hand.
        If HitTestInfo.Row >= 0 And HitTestInfo.Column = 0 Then
            'Проверяем наличие заполнения обязательных полей для текущий строки
            If CheckFillCurRow(HitTestInfo.Row, MsgFill) Then
                'Отмечаем выбранность квитанции
                GridDoc.Item(HitTestInfo.Row, 0) = Not CBool(GridDoc.Item(HitTestInfo.Row, 0))
            Else
                ' MsgFill already lists each missing field on its own line, as built by
                ' CheckFillCurRow.
                MsgBox(MsgFill + vbCrLf + "Осуществить приём квитанции нельзя.", MsgBoxStyle.Exclamation, "Заполнение текущей записи")
            End If
        End If
    End Sub

    'Проверка наличия заполненных обязательных полей в строке Грида
    Private Function CheckFillCurRow(ByVal CurRow As Integer, ByRef Msg As String) As Boolean
        ' Starts as True. Each empty mandatory cell turns the result to False and adds a line to
        ' Msg, so the caller gets every missing field at once. A null cell gives an empty string
        ' through ToString and counts as empty. OPER, TEL_OPER and STATUS_CHECK are not checked
        ' here.
        CheckFillCurRow = True
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "ES")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Наименование файла ЭКВТ" & vbCrLf
        End If

        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "N_PS")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Номер УК" & vbCrLf
        End If
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "DATE_ES")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Дата формирования ЭКВТ" & vbCrLf
        End If
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "TIME_ES")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Время формирования ЭКВТ" & vbCrLf
        End If
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "DATE_KVIT")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Дата формирования квитанции" & vbCrLf
        End If
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "TIME_KVIT")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Время формирования квитанции" & vbCrLf
        End If
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "SIZE_ES")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Размер файла ЭКВТ в байтах" & vbCrLf
        End If
    End Function

    'Осуществление приёма квитанций
    Private Function UpdateU4512_ECVT_DETAILS(ByRef CountOK As Integer) As Boolean
        ' Walks the visible rows in order and saves each ticked one, through SaveEС_FNS for names
        ' starting with N or through SaveEС otherwise. It then moves or deletes that file as
        ' chosen on the form. CountOK grows by one per database success, and the result is True
        ' only when the loop completes with every ticked row saved. Any GoTo ExitNext4 leaves the
        ' function at once, so later ticked rows are not handled in that run and the closing
        ' FillGrid is not reached.
        Dim ds As New DataSet
        Dim strDirPath As String                    'Полное имя файла квитанции
        Dim stUpdate As String = ""                 'Статус ЭКВТ для коррекции
        Dim DATE_DOC As Date                        'Объявляем Дату квитанции
        Dim DATE_PC As Date                         'Объявляем Дату ЭКВТ
        Dim strDATE_DOC As String                   'Сохраняем время квитанции
        Dim strDATE_PС As String                    'Сохраняем время ЭКВТ
        Dim strNewDirCopyKVIT As String = ""        'Новое имя каталога для переноса квитанций
        Dim strKVITFileName As String = ""
        Dim blKVIT_FNS As Boolean = False           'Тип квитанции (True = о получении ЭКВТ, False = о принятии/непринятии ЭКВТ)
        Dim RetValSaveECVT As Boolean = False
        UpdateU4512_ECVT_DETAILS = False

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor


        'Обнуляем счетчики
        Dim CountAll As Integer = 0              'Общая количество файлов квитанций
        ' GridDocCount is the size of the filtered view, so only rows currently shown can be
        ' accepted.
        For pi = 0 To GridDocCount - 1               'Перебираем все строки

            'Обработка квитанций, выбранных для приёма
            If GridDoc.Item(pi, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then

                'Наращиваеи счётчик обработаннсых квитанций
                CountAll += 1

                strKVITFileName = GridDoc.Item(pi, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim

                ' The full path joins the current text of TbPath, a backslash and the file name
                ' from the grid.
                strDirPath = TbPath.Text.Trim + "\" + strKVITFileName

                'Определяем тип квитанции по первой букве имени файла: N - квитанция о получении ЭКВТ, иначе - квитанция о принятии/непринятии ЭКВТ
                If strKVITFileName.Substring(0, 1) = "N" Then
                    ' Names starting with N come from the NC prefix FillGrid accepts. FC and EC
                    ' names take the other branch.
                    blKVIT_FNS = True
                Else
                    blKVIT_FNS = False
                End If

                'Формируем переменные для апдейта
                Dim ESREPLY As Boolean = False
                ' Maps the status text to the code the stored procedures receive. ЭКВТ не принято
                ' gives 1. ЭКВТ принято gives 0. ЭКВТ получено gives 0 and also sets ESREPLY. Any
                ' other text stops the run.
                Select Case GridDoc.Item(pi, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim
                    Case "ЭКВТ не принято"
                        stUpdate = "1"
                    Case "ЭКВТ принято"
                        stUpdate = "0"
                    Case "ЭКВТ получено"
                        stUpdate = "0"
                        ESREPLY = True
                    Case Else
                        MsgBox("Статус ЭКВТ """ & GridDoc.Item(pi, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim & """ не определен.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        GoTo ExitNext4
                End Select
                'Проверка тип квитанции и определение статуса ЭКВТ
                If blKVIT_FNS <> ESREPLY Then
                    ' The kind given by the file name must match the kind given by the status. For
                    ' example, an NC file with status ЭКВТ принято has blKVIT_FNS True and ESREPLY
                    ' False, so the run stops here.
                    MsgBox("Статус ЭКВТ """ & GridDoc.Item(pi, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim & """ не соответствует типу квитанции.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    GoTo ExitNext4
                End If

                'Параметры даты-времени формирования ЭКВТ
                DATE_PC = CDate(GridDoc.Item(pi, GetColNumberByName(ts, tsColumnsCount, "DATE_ES")))
                strDATE_PС = CStr(GridDoc.Item(pi, GetColNumberByName(ts, tsColumnsCount, "TIME_ES")))
                ' Joins the date cell with the time text into one DateTime. For example, TIME_ES
                ' 14:05:30 gives hour 14 from indexes 0–1, minute 5 from 3–4 and second 30 from
                ' 6–7, on the day held in DATE_ES.
                Dim DT_ES As System.DateTime = New System.DateTime(Year(DATE_PC), Month(DATE_PC), DateAndTime.Day(DATE_PC), CInt(strDATE_PС.ToString.Trim.Substring(0, 2)), CInt(strDATE_PС.ToString.Trim.Substring(3, 2)), CInt(strDATE_PС.ToString.Trim.Substring(6, 2)))

                'Параметры даты-времени формирования квитанции
                DATE_DOC = CDate(GridDoc.Item(pi, GetColNumberByName(ts, tsColumnsCount, "DATE_KVIT")))
                strDATE_DOC = CStr(GridDoc.Item(pi, GetColNumberByName(ts, tsColumnsCount, "TIME_KVIT")))
                ' The receipt's own date and time are joined the same way and later passed as
                ' @D_REPLY.
                Dim DT_REPLY As System.DateTime = New System.DateTime(Year(DATE_DOC), Month(DATE_DOC), DateAndTime.Day(DATE_DOC), CInt(strDATE_DOC.ToString.Trim.Substring(0, 2)), CInt(strDATE_DOC.ToString.Trim.Substring(3, 2)), CInt(strDATE_DOC.ToString.Trim.Substring(6, 2)))

                ' Both save functions take the same arguments in the same order. Only the stored
                ' procedure and the not-found message differ.
                If blKVIT_FNS Then
                    RetValSaveECVT = SaveEС_FNS(strDirPath, GridDoc.Item(pi, GetColNumberByName(ts, tsColumnsCount, "N_PS")).ToString.Trim, GridDoc.Item(pi, GetColNumberByName(ts, tsColumnsCount, "SIZE_ES")).ToString.Trim, DT_ES, DT_REPLY, stUpdate, GridDoc.Item(pi, GetColNumberByName(ts, tsColumnsCount, "OPER")).ToString.Trim, GridDoc.Item(pi, GetColNumberByName(ts, tsColumnsCount, "TEL_OPER")).ToString.Trim, GridDoc.Item(pi, GetColNumberByName(ts, tsColumnsCount, "ES")).ToString.Trim)
                Else
                    RetValSaveECVT = SaveEС(strDirPath, GridDoc.Item(pi, GetColNumberByName(ts, tsColumnsCount, "N_PS")).ToString.Trim, GridDoc.Item(pi, GetColNumberByName(ts, tsColumnsCount, "SIZE_ES")).ToString.Trim, DT_ES, DT_REPLY, stUpdate, GridDoc.Item(pi, GetColNumberByName(ts, tsColumnsCount, "OPER")).ToString.Trim, GridDoc.Item(pi, GetColNumberByName(ts, tsColumnsCount, "TEL_OPER")).ToString.Trim, GridDoc.Item(pi, GetColNumberByName(ts, tsColumnsCount, "ES")).ToString.Trim)
                End If

                ' Files are moved or deleted only after the database accepted the receipt. A
                ' failed save leaves both the file and the tick as they were.
                If RetValSaveECVT Then
                    'Коррекция прошла успешно

                    'Увеличиваем количество файлов квитанций, которые успешно обработаны
                    CountOK += 1

                    'Убираем отметку
                    GridDoc.Item(pi, 0) = False
                    ' Column 0 is unticked right after a success, so if a later row stops the run,
                    ' the rows already saved are no longer ticked.
                    GridDoc.UnSelect(pi)

                    'Руководствуемся параметрами того, что пользователь установил в этой форме
                    If rbMoveKVIT.Checked Then      'Перенос квитанций
                        If tbNewDirectory.Text.Trim.Length > 0 Then

                            ' The target is a subfolder of the scanned folder with the user's
                            ' name, by default today's date in dd.MM.yyyy form.
                            strNewDirCopyKVIT = TbPath.Text.Trim + "\" + tbNewDirectory.Text.Trim
                            'Определяемся нужен ли каталог для переноса квитанций, и если нужен, то проверяем, был ли он создан

                            If Not System.IO.Directory.Exists(strNewDirCopyKVIT) Then
                                'Создаем каталог
                                Try
                                    ' Created for the first moved file of a run. Later rows find
                                    ' it already there.
                                    System.IO.Directory.CreateDirectory(strNewDirCopyKVIT)
                                Catch ex As Exception
                                    'Ошибка создания каталога
                                    UpdateU4512_ECVT_DETAILS = False
                                    Beep()
                                    MsgBox("Ошибка при создании каталога " + vbCrLf + _
                                            strNewDirCopyKVIT + vbCrLf + vbCrLf + _
                                            ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                    GoTo ExitNext4
                                End Try
                            End If
                        End If


                        'Удаляем с таким именем из каталога для переноса, если  таковой имеется, и с нужным именем в месте, откуда перемещаем
                        Try
                            ' Any earlier copy with the same name in the target is removed first.
                            ' A failure here, such as when no such file exists, is ignored.
                            Kill(strNewDirCopyKVIT + "\" + strKVITFileName)
                        Catch ex As Exception
                        End Try

                        Try
                            ' Copy and then delete, rather than a single move. A failed copy
                            ' leaves the source untouched. A failed delete leaves the receipt in
                            ' both folders, with its database record already saved.
                            FileCopy(strDirPath, strNewDirCopyKVIT + "\" + strKVITFileName)
                        Catch ex As Exception
                            'Ошибка переноса файла
                            UpdateU4512_ECVT_DETAILS = False
                            Beep()
                            MsgBox("Ошибка при копировании файла квитанции " + vbCrLf + _
                                   strKVITFileName + vbCrLf + _
                                   "из каталога " + TbPath.Text.Trim + vbCrLf + _
                                   "в каталог   " + strNewDirCopyKVIT + vbCrLf + vbCrLf + _
                                   ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            GoTo ExitNext4
                        End Try

                        'Удаляем исходный файл
                        Try
                            Kill(strDirPath)
                        Catch ex As Exception
                            'Ошибка переноса файла
                            UpdateU4512_ECVT_DETAILS = False
                            Beep()
                            MsgBox("Ошибка при удалении файла квитанции " + vbCrLf + _
                                   strKVITFileName + vbCrLf + _
                                   "из каталога " + TbPath.Text.Trim + vbCrLf + vbCrLf + _
                                   ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            GoTo ExitNext4
                        End Try
                    End If

                    'Удаление
                    If rbDeleteKVIT.Checked Then    'Удаление квитанций
                        Try
                            ' Delete mode removes the source directly. With neither radio button
                            ' checked, the file stays in the folder and appears again after the
                            ' closing rescan.
                            Kill(strDirPath)
                        Catch ex As Exception
                            'Ошибка удаления файла
                            UpdateU4512_ECVT_DETAILS = False
                            Beep()
                            MsgBox("Ошибка при удалении файла квитанции " + vbCrLf + _
                                   strKVITFileName + vbCrLf + _
                                   "из каталога " + TbPath.Text.Trim + vbCrLf + vbCrLf + _
                                   ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            GoTo ExitNext4
                        End Try
                    End If

                End If

                ' The progress text counts ticked rows reached, not successes. DoEvents lets the
                ' label repaint during the loop.
                LbToolBar.Text = "Приём квитанций: обработано " + CountAll.ToString + " из " + intCountSelectKVITOK.ToString + " выбранных для приёма квитанций"
                Application.DoEvents()

            End If
        Next
        LbToolBar.Text = ""
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' CountOK started at zero in btnSaveKvitok_Click, so equality means every ticked row was
        ' saved.
        If CountOK = CountAll Then UpdateU4512_ECVT_DETAILS = True

        ' Rescans the folder, so moved or deleted files drop out of the list.
        Call FillGrid(TbPath.Text) 'Обновляем грид

ExitNext4:

    End Function

    'Сохранение прихода квитанций
    Private Function SaveEС(ByVal sPathToKVITOK As String, _
                             ByVal sN_PC As String, _
                             ByVal sSIZE_ES As String, _
                             ByVal dD_ES As DateTime, _
                             ByVal dD_REPLY As DateTime, _
                             ByVal sSTATUS_CHECK As String, _
                             ByVal sOPER As String, _
                             ByVal sTEL_OPER As String, _
                             ByVal sES As String) As Boolean

        ' Sends one receipt to U4512_ECVT_DETAILS_UPDATE_KVIT and returns True only when its @RC
        ' output is 0. When chkSaveKvitok is ticked, the whole file is first read into a byte
        ' array and passed as @REPLY; otherwise no @REPLY parameter is added. Codes 10 and 15 show
        ' a message, other non-zero codes fail silently, and every failure jumps to ExitInsert1
        ' with the result still False.
        Dim KVITDS As New DataSet
        Dim SaveSqlComm As SqlClient.SqlCommand
        Dim SaveRC As Integer

        ' Starts as a one-byte array and is resized to the file length before reading. For
        ' example, a 2048-byte file gives an upper bound of 2047.
        Dim blByteArr() As Byte = New Byte(0) {}
        SaveEС = False

        'Считываем файл с квитанцией
        If chkSaveKvitok.Checked Then
            ' A missing file is reported and the receipt is not saved. The caller then stops the
            ' whole run.
            If Not System.IO.File.Exists(sPathToKVITOK) Then
                Beep()
                MsgBox("Указанный файл " + sPathToKVITOK + vbCrLf + " с квитанцией не найден.", MsgBoxStyle.Exclamation, Me.Text)
                GoTo ExitInsert1
            End If

            Dim sS As New FileStream(sPathToKVITOK.Trim, FileMode.OpenOrCreate, FileAccess.Read)
            ReDim blByteArr(CInt(sS.Length) - 1)

            Try
                ' The stream is closed in Finally whether or not the read succeeds.
                sS.Read(blByteArr, 0, CInt(sS.Length)) 'Чтение из файла в буфер
            Catch exIO As IOException
                blByteArr = Nothing
                MsgBox("Ошибка при чтении файла с квитанцией:" + vbCrLf + sPathToKVITOK.Trim + vbCrLf + exIO.Message + vbCrLf + exIO.Source.ToString, MsgBoxStyle.Exclamation, "Чтение файла с квитанцией.")
                GoTo ExitInsert1
            Finally
                sS.Close()
            End Try
        End If

        'Реквизиты для записей

        Try
            ' gConString is opened here and closed in Finally. GoTo and Exit Function inside this
            ' Try still pass through Finally, so once it is open, every path closes it.
            gConString.Open()
            SaveSqlComm = New SqlClient.SqlCommand()
            SaveSqlComm.CommandType = CommandType.StoredProcedure
            SaveSqlComm.CommandText = "U4512_ECVT_DETAILS_UPDATE_KVIT"

            SaveSqlComm.Connection = gConString

            ' @RC is the only output parameter. The stored procedure reports its outcome there,
            ' and it is read after ExecuteNonQuery.
            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", Current.Bank.ID))
            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@N_PC", sN_PC))
            ' CInt on SIZE_ES and on the status code throws for non-numeric text. The Catch below
            ' reports that like any other database error.
            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@SIZE_EC", CInt(sSIZE_ES)))
            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@D_EC", dD_ES))
            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@D_REPLY", dD_REPLY))
            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@STATUS_CHECK", CInt(sSTATUS_CHECK)))
            ' Only the file name, without its folder, is stored as @REPLY_FILENAME.
            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@REPLY_FILENAME", System.IO.Path.GetFileName(sPathToKVITOK.Trim)))
            If chkSaveKvitok.Checked Then
                SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@REPLY", blByteArr))
            End If
            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@OPER", sOPER))
            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@TEL_OPER", sTEL_OPER))
            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@ES", sES))

            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@UID", Current.User.UID))

            'Выполнение команды UpDate
            SaveSqlComm.ExecuteNonQuery()

            'Проверяем результат выполнения команды
            SaveRC = CInt(SaveSqlComm.Parameters("@RC").Value)

            Select Case SaveRC
                Case 10
                    MsgBox("Ошибка при обновлении ЭКВТ." + vbCrLf + "Обработка квитанции " + sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                    GoTo ExitInsert1
                Case 15
                    MsgBox("ЭКВТ, ожидающее квитанции о принятии/непринятии - не найдено в Журнале регистрации или не имеет статус «отправлено»." + vbCrLf + "Обработка квитанции " + sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                    GoTo ExitInsert1
                Case 0  '0 "Запись успешно обновлена"
                    SaveEС = True
                    Exit Function
                Case Else
                    GoTo ExitInsert1
            End Select
        Catch ex As Exception
            MsgBox("Ошибка при коррекции информации в таблице U4512_ECVT_DETAILS." + vbCrLf + ex.ToString, MsgBoxStyle.Exclamation, Me.Text)
            GoTo ExitInsert1
        Finally
            gConString.Close()
        End Try

ExitInsert1:
    End Function

    'Сохранение прихода квитанций по ЭКВТ по уведомлению (широкофункциональное получение ЭКВТ)
    Private Function SaveEС_FNS(ByVal sPathToKVITOK As String, _
                             ByVal sN_PC As String, _
                             ByVal sSIZE_ES As String, _
                             ByVal dD_ES As DateTime, _
                             ByVal dD_REPLY As DateTime, _
                             ByVal sSTATUS_CHECK As String, _
                             ByVal sOPER As String, _
                             ByVal sTEL_OPER As String, _
                             ByVal sES As String) As Boolean

        ' Same flow as SaveEС, but it calls U4512_ECVT_DETAILS_UPDATE_KVIT_FNS and is used for
        ' files whose names start with N. The parameters and return codes are the same; only the
        ' message for code 15 differs.
        Dim KVITDS As New DataSet
        Dim SaveSqlComm As SqlClient.SqlCommand
        Dim SaveRC As Integer

        Dim blByteArr() As Byte = New Byte(0) {}
        SaveEС_FNS = False

        'Считываем файл с квитанцией
        If chkSaveKvitok.Checked Then
            If Not System.IO.File.Exists(sPathToKVITOK) Then
                Beep()
                MsgBox("Указанный файл " + sPathToKVITOK + vbCrLf + " с квитанцией не найден.", MsgBoxStyle.Exclamation, Me.Text)
                GoTo ExitInsert1
            End If

            ' The whole file is read into blByteArr, and the stream is closed in Finally.
            Dim sS As New FileStream(sPathToKVITOK.Trim, FileMode.OpenOrCreate, FileAccess.Read)
            ReDim blByteArr(CInt(sS.Length) - 1)

            Try
                sS.Read(blByteArr, 0, CInt(sS.Length)) 'Чтение из файла в буфер
            Catch exIO As IOException
                blByteArr = Nothing
                MsgBox("Ошибка при чтении файла с квитанцией:" + vbCrLf + sPathToKVITOK.Trim + vbCrLf + exIO.Message + vbCrLf + exIO.Source.ToString, MsgBoxStyle.Exclamation, "Чтение файла с квитанцией.")
                GoTo ExitInsert1
            Finally
                sS.Close()
            End Try
        End If

        'Реквизиты для записей

        Try
            ' Opened for this single call and closed in Finally on every path, as in SaveEС.
            gConString.Open()
            SaveSqlComm = New SqlClient.SqlCommand()
            SaveSqlComm.CommandType = CommandType.StoredProcedure
            SaveSqlComm.CommandText = "U4512_ECVT_DETAILS_UPDATE_KVIT_FNS"

            SaveSqlComm.Connection = gConString

            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", Current.Bank.ID))
            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@N_PC", sN_PC))
            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@SIZE_EC", CInt(sSIZE_ES)))
            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@D_EC", dD_ES))
            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@D_REPLY", dD_REPLY))
            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@STATUS_CHECK", CInt(sSTATUS_CHECK)))
            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@REPLY_FILENAME", System.IO.Path.GetFileName(sPathToKVITOK.Trim)))
            If chkSaveKvitok.Checked Then
                SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@REPLY", blByteArr))
            End If
            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@OPER", sOPER))
            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@TEL_OPER", sTEL_OPER))
            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@ES", sES))

            SaveSqlComm.Parameters.Add(New SqlClient.SqlParameter("@UID", Current.User.UID))

            'Выполнение команды UpDate
            SaveSqlComm.ExecuteNonQuery()

            'Проверяем результат выполнения команды
            SaveRC = CInt(SaveSqlComm.Parameters("@RC").Value)

            ' 0 means success. 10 and 15 are reported. Other codes fail without a message.
            Select Case SaveRC
                Case 10
                    MsgBox("Ошибка при обновлении ЭКВТ." + vbCrLf + "Обработка квитанции " + sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                    GoTo ExitInsert1
                Case 15
                    MsgBox("ЭКВТ, ожидающее квитанции о получении - не найдено в Журнале регистрации." + vbCrLf + "Обработка квитанции " + sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                    GoTo ExitInsert1
                Case 0  '0 "Запись успешно обновлена"
                    SaveEС_FNS = True
                    Exit Function
                Case Else
                    GoTo ExitInsert1
            End Select
        Catch ex As Exception
            MsgBox("Ошибка при коррекции информации в таблице U4512_ECVT_DETAILS." + vbCrLf + ex.ToString, MsgBoxStyle.Exclamation, Me.Text)
            GoTo ExitInsert1
        Finally
            gConString.Close()
        End Try

ExitInsert1:
    End Function

    ''' <summary>
    ''' Locks the group boxes, the save checkbox and both buttons for the acceptance run.
    ''' SetFormEnabled reverses exactly this list.
    ''' </summary>
    Private Sub SetFormDisabled()
        'Блокируем кнопки Грида  
        gbKVITOK.Enabled = False
        GbContent.Enabled = False
        chkSaveKvitok.Enabled = False
        GbUslOtbora.Enabled = False
        GbADDForce.Enabled = False
        btnSaveKvitok.Enabled = False
        btnClose.Enabled = False
    End Sub

    ''' <summary>
    ''' Unlocks the controls SetFormDisabled locked and turns the accept button on without any
    ''' further condition.
    ''' </summary>
    Private Sub SetFormEnabled()
        'Включаем кнопки Грида
        gbKVITOK.Enabled = True
        GbContent.Enabled = True
        chkSaveKvitok.Enabled = True
        GbUslOtbora.Enabled = True
        GbADDForce.Enabled = True
        btnSaveKvitok.Enabled = True
        btnClose.Enabled = True
    End Sub

    'Пометить все квитанции, готовые к обработке
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim z As Integer
        Dim Row As Integer
        ' The current row is saved and restored afterwards, so ticking does not move the position
        ' shown in LbCount.
        Row = GridDoc.CurrentRowIndex

        For z = 0 To GridDocCount - 1
            ' A fresh message for each row. Only the True or False result is used; the text is
            ' never shown here.
            Dim MsgFill As String = ""      'сообщение о обязательных полях
            'Проверяем наличие заполнения обязательных полей для текущий строки
            If CheckFillCurRow(z, MsgFill) Then
                ' Rows with an empty mandatory cell keep their current tick.
                GridDoc.Item(z, 0) = True
            End If
        Next
        GridDoc.CurrentRowIndex = Row
    End Sub

    'Очистить выделение
    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        Dim z As Integer
        Dim Row As Integer
        Row = GridDoc.CurrentRowIndex

        For z = 0 To GridDocCount - 1
            ' Unticks every visible row without checks. Rows hidden by the filter are never read
            ' by the acceptance loop.
            GridDoc.Item(z, 0) = False
        Next
        GridDoc.CurrentRowIndex = Row
    End Sub

    'Обработчик события Выбор каталога с квитанциями
    Private Sub BtnFolderBrowserEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim STR_DIR As String = TbPath.Text.Trim    'Предыдущий выбранный пользователем каталог
        Dim ChoosenPath As String

        'Проверка наличия пути в поле (выбран ли каталог с квитанциями)
        If STR_DIR.Length > 0 Then
            ' The trailing backslash is dropped before Dir tests the folder. Dir with
            ' FileAttribute.Directory returns a non-empty name when the path exists, and any
            ' exception from a bad path is ignored.
            If STR_DIR.Substring(STR_DIR.Length - 1, 1) = "\" Then STR_DIR = STR_DIR.Substring(0, STR_DIR.Length - 1)
            Try
                If Dir(STR_DIR, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = STR_DIR 'Устанавливаем предыдущее значение пути
                End If
            Catch ex As Exception
                'Если выбранный путь отсутствует, то игнорируем
            End Try
        End If
        'Определение пути к папке (каталогу) с файлами:
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ChoosenPath = FolderBrowserDialog1.SelectedPath
            If ChoosenPath.Trim.Length > 0 Then
                TbPath.Text = ChoosenPath
                ' Choosing a folder rescans directly, without the range checks in CheckUslOtbora.
                FillGrid(TbPath.Text)
            End If
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    'Очистка строк дат учётных документов
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clearing all four range boxes and then running the select handler shows every receipt in
        ' the folder, subject to the path check.
        tbD_ES_BEG.Text = "" 'Дата отбора ЭКВТ ОТ 
        tbD_ES_END.Text = "" 'Дата отбора ЭКВТ ДО
        tbD_REPLY_BEG.Text = "" 'Дата отбора квитанций О ПРИНЯТИИ/НЕПРИНЯТИИ ЭКВТ ОТ
        tbD_REPLY_END.Text = "" 'Дата отбора квитанций О ПРИНЯТИИ/НЕПРИНЯТИИ ЭКВТ ДО

        btnSelect_Click(sender, e)
    End Sub

    'Проверка корректности задания условий отбора
    Private Function CheckUslOtbora() As Boolean
        ' Returns True only for a non-empty, existing folder where each fully filled date pair has
        ' a start no greater than its end, compared through FormatDateForEqual. A pair with one
        ' blank box is not compared.
        CheckUslOtbora = False

        'Проверяем ввод пути
        If TbPath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует путь к каталогу с квитанциями о принятии/непринятии ЭКВТ и квитанций о получении ЭКВТ.", MsgBoxStyle.Exclamation, Text)
            BtnFolderBrowser.Focus()
        Else
            'Проверяем на наличие пути
            If Not System.IO.Directory.Exists(TbPath.Text.Trim) Then
                Beep()
                MsgBox("Указан не существующий путь к каталогу с квитанциями о принятии/непринятии ЭКВТ и квитанций о получении ЭКВТ.", MsgBoxStyle.Exclamation, Text)
                TbPath.Focus()
            Else
                'Проверка дат
                'Дата ЭКВТ (от <=до)
                If tbD_ES_BEG.Text.Trim.Length <> 0 And tbD_ES_END.Text.Trim.Length <> 0 Then
                    If FormatDateForEqual(tbD_ES_BEG.Text) > FormatDateForEqual(tbD_ES_END.Text) Then
                        Beep()
                        MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Text)
                        tbD_ES_BEG.Focus()
                        Exit Function
                    End If
                End If

                'Дата квитанции (от <=до)
                If tbD_REPLY_BEG.Text.Trim.Length <> 0 And tbD_REPLY_END.Text.Trim.Length <> 0 Then
                    If FormatDateForEqual(tbD_REPLY_BEG.Text) > FormatDateForEqual(tbD_REPLY_END.Text) Then
                        Beep()
                        MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Text)
                        tbD_REPLY_BEG.Focus()
                        Exit Function
                    End If
                End If
                CheckUslOtbora = True
            End If
        End If
    End Function

    'Процедура запуска отбора
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Rescans only when the selection conditions pass. Otherwise the current grid stays as it
        ' is.
        If CheckUslOtbora() Then FillGrid(TbPath.Text)
    End Sub

    'Обработчик события Просмотреть квитанцию
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim FileName As String      'Полное имя просматриваемого файла с квитанцией
        Dim wHnd As IntPtr          'Hwnd формы, которая вызывает коллбэк

        ' Does nothing when the current row has no file name. Otherwise it passes the full file
        ' path and this form's window handle to ShowByViewerFromReestr.
        If GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim.Length = 0 Then Exit Sub

        FileName = TbPath.Text.Trim + "\" + GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim
        wHnd = Me.Handle
        ShowByViewerFromReestr(FileName, wHnd, False)

    End Sub

    'Обработчик события Контекстное меню Popup
    'Задаём новые признаки меню
    Private Sub CntMnu4512_KVITOK_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CntMnu4512U_KVIT.Popup
        ' Menu items copy the button states at the moment the menu opens. The colour item's
        ' caption names what the next click does: Включить when colouring is off, Отключить when
        ' it is on.
        MnuPrint.Enabled = btnPrint.Enabled
        MnuSaveKvitok.Enabled = btnSaveKvitok.Enabled
        MnuColor.Enabled = True
        If Not Priz_Color Then
            MnuColorOff.Text = "Включить"
        Else
            MnuColorOff.Text = "Отключить"
        End If
    End Sub

    Private Sub MnuShowLeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuShowLeg.Click
        Dim frmLegenda As New FrmLegenda4512U_KVIT
        frmLegenda.ShowDialog()
    End Sub

    'Обработчик события Отключение цветовой поддержки
    Private Sub MnuColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        ' Flips the flag and repaints the grid. FillGrid passes the flag to new column styles the
        ' next time it builds them.
        Priz_Color = Not Priz_Color
        GridDoc.Refresh()
    End Sub

    'Обработчик события Выбор переноса квитанций в новый каталог
    Private Sub rbMoveKVIT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMoveKVIT.CheckedChanged
        ' The folder-name box is editable only in move mode. Entering move mode fills an empty box
        ' with today's date as dd.MM.yyyy. Leaving move mode empties the box, so returning to move
        ' mode starts again from the date.
        tbNewDirectory.Enabled = rbMoveKVIT.Checked
        If rbMoveKVIT.Checked And tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = Format(Date.Now, "dd.MM.yyyy")
        End If
        If Not rbMoveKVIT.Checked Then
            tbNewDirectory.Text = ""
        End If
    End Sub

    'Обработчик события Фильтр наименования нового каталога
    Private Sub tbNewDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        ' Every edit of the folder name goes through FiltrFileName.
        FiltrFileName(tbNewDirectory)
    End Sub

    'Обработчик события Проверка учётного документа (ВВЕДЕНА только дата) 
    Private Sub tbD_ES_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ES_BEG.KeyDown
        ' Enter is consumed and focus moves forward in tab order, wrapping at the end, instead of
        ' the key reaching the text box.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    'Обработчик события Проверка учётного документа (ВВЕДЕНА только дата) 
    Private Sub tbD_ES_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ES_END.TextChanged
        ' Each date box runs FiltrInputDate on every text change and FormatInputDate when it loses
        ' focus.
        FiltrInputDate(tbD_ES_END)
    End Sub

    'Обработчик события Проверка учётного документа (ВВЕДЕНА только дата) 
    Private Sub tbD_ES_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ES_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    'Обработчик события Проверка учётного документа (ВВЕДЕНА только дата) 
    Private Sub tbD_REPLY_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY_BEG.TextChanged
        FiltrInputDate(tbD_REPLY_BEG)
    End Sub

    'Обработчик события Проверка учётного документа (ВВЕДЕНА только дата) 
    Private Sub tbD_REPLY_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    'Обработчик события Проверка учётного документа (ВВЕДЕНА только дата) 
    Private Sub tbD_REPLY_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter in the last date box sends focus back to the first date box instead of moving
            ' on.
            tbD_ES_BEG.Focus()
        End If
    End Sub

    'Обработчик события Проверка учётного документа (ВВЕДЕНА только дата) 
    Private Sub tbD_REPLY_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY_END.TextChanged
        FiltrInputDate(tbD_REPLY_END)
    End Sub

    'Обработчик события Проверка учётного документа (ВВЕДЕНА только дата) 
    Private Sub tbD_ES_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ES_BEG.TextChanged
        FiltrInputDate(tbD_ES_BEG)
    End Sub

    'Обработчик события Если Потеря курсора и формат НЕ npuejytuv - то - дабавляем и расставляем разделители.
    Private Sub tbD_ES_BEG_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ES_BEG.LostFocus
        FormatInputDate(tbD_ES_BEG, True)
    End Sub

    'Обработчик события Если Потеря курсора и формат НЕ npuejytuv - то - дабавляем и расставляем разделители.
    Private Sub tbD_ES_END_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ES_END.LostFocus
        FormatInputDate(tbD_ES_END, True)
    End Sub

    'Обработчик события Если Потеря курсора и формат НЕ npuejytuv - то - дабавляем и расставляем разделители.
    Private Sub tbD_REPLY_BEG_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY_BEG.LostFocus
        FormatInputDate(tbD_REPLY_BEG, True)
    End Sub

    'Обработчик события Если Потеря курсора и формат НЕ npuejytuv - то - дабавляем и расставляем разделители.
    Private Sub tbD_REPLY_END_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY_END.LostFocus
        FormatInputDate(tbD_REPLY_END, True)
    End Sub

    'Обработчик события
    Private Sub chkSaveKvitok_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSaveKvitok.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter on the checkbox also returns focus to the first date box.
            tbD_ES_BEG.Focus()
        End If
    End Sub

    'Обработчик события MnuPrint
    Private Sub MnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrint.Click
        ' The menu command clicks the button, so it runs the same handler and is subject to the
        ' button's enabled state.
        btnPrint.PerformClick()
    End Sub

    'Обработчик события MnuSaveKvitok
    Private Sub MnuSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveKvitok.Click
        btnSaveKvitok.PerformClick()
    End Sub

    'Проверка формата имени файла квитанции
    Public Function IsFormatKVIT(ByVal FileName As String, ByVal Ext As String, ByVal iLen As Integer) As Boolean
        ' The stem, meaning the name without its extension, must be exactly iLen characters long.
        ' Ext is expected to include its dot, as FileInfo.Extension does, so with iLen 55 and .xml
        ' the whole name has 59 characters.
        If FileName.Length - Ext.Length <> iLen Then
            IsFormatKVIT = False
        Else
            ' Runs only after the length test, so every index up to 48 exists. Underscores must
            ' sit at indexes 10, 15, 20, 22, 24, 29, 34, 39 and 48. Nothing else in the stem is
            ' inspected, so FillGrid tests the prefix and the bank number separately.
            If FileName.Substring(10, 1) <> "_" Or FileName.Substring(15, 1) <> "_" Or FileName.Substring(20, 1) <> "_" Or FileName.Substring(22, 1) <> "_" Or FileName.Substring(24, 1) <> "_" Or FileName.Substring(29, 1) <> "_" Or FileName.Substring(34, 1) <> "_" Or FileName.Substring(39, 1) <> "_" Or FileName.Substring(48, 1) <> "_" Then
                IsFormatKVIT = False
            Else
                IsFormatKVIT = True
            End If
        End If
    End Function
#End Region

#End Region

End Class

' Lets the user pick a folder of XML notices about accepted or rejected archive files, list them
' in a grid with a tick column, and record the ticked ones in the database. FillGrid builds an
' in-memory table from every file whose name starts with a fixed prefix, pulling each tag through
' GetValueFromXML. It then shows the table through a DataView narrowed by the four date boxes. On
' save, Check validates the selection and UpdateU172_ES walks the ticked grid rows, calling SaveUV
' for each one, which sends the row's values, and optionally the file's bytes, to a stored
' procedure. Each handled file is then moved or deleted, and the grid is rebuilt. The form-level
' table style ts and the counters GridDocCount and tsColumnsCount are set by FillGrid, so they
' must be current before any method reads grid cells by column name.
Imports BCCAS
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml
Imports System.IO

''' <summary>
''' Grid rows come only from files in the chosen folder, never from the database, and the database
''' is written only through SaveUV.
''' </summary>
Public Class Frm172U_ES_ARJ_KVIT

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Reused by every FillGrid run: its column styles are cleared and rebuilt each time, and every
    ''' cell lookup by column name goes through it together with tsColumnsCount.
    ''' </summary>
    Dim ts As New DataGridTableStyle 'ГРИД со списком уведомлений
    ''' <summary>
    ''' Number of column styles added to ts by the last FillGrid run; it is passed with ts to
    ''' GetColNumberByName on every cell lookup.
    ''' </summary>
    Dim tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Row count of the filtered DataView, not of the whole table. Every loop over grid rows stops
    ''' at GridDocCount - 1, and 0 means nothing is shown.
    ''' </summary>
    Dim GridDocCount As Integer = 0
    ''' <summary>
    ''' Set by Check just before saving. It is then used as the denominator in the progress line and
    ''' in the final message, for example 3 of 5.
    ''' </summary>
    Dim intCountSelectKVITOK As Integer 'Количество выбранных для осуществления приема уведомлений
    ''' <summary>
    ''' Colour flag handed to each text column style when it is built; the context menu toggles it.
    ''' </summary>
    Dim Priz_Color As Boolean = True

    ''' <summary>
    ''' Trims the saved default folder and drops one trailing backslash, so that later joins of the
    ''' folder, a backslash and a file name give a single separator. An empty default loads nothing.
    ''' A folder that does not exist only shows a warning and disables the action buttons.
    ''' </summary>
    Private Sub Frm172_KVIT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Priz_Color = True
        TbPath.Text = Common.gPathToES172U_UVED.Trim
        If TbPath.Text.Length > 0 Then
            If TbPath.Text.Substring(TbPath.Text.Length - 1, 1) = "\" Then
                TbPath.Text = TbPath.Text.Substring(0, TbPath.Text.Length - 1)
            End If
            If Not System.IO.Directory.Exists(TbPath.Text) Then
                MsgBox("Указан не существующий путь к каталогу с уведомлениями о принятии/непринятии архивных файлов.", MsgBoxStyle.Exclamation, Me.Text)
                btnSelectAll.Enabled = False
                btnUnSelectAll.Enabled = False : btnPrint.Enabled = False : btnSaveKvitok.Enabled = False
            Else
                'Заполняем GRID уведомлений о принятии/непринятии архивных файлов
                Call FillGrid(TbPath.Text)
            End If
        End If
        ' If this changes the option, rbMoveKVIT_CheckedChanged runs and fills an empty new-folder
        ' box with today's date, so the move option starts with a usable folder name.
        chkSaveKvitok.Checked = True
        rbMoveKVIT.Checked = True
        tbDATE_ARJ_BEG.Focus()
        'Выделение надписей жирным шрифтом
        SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' Runs the save only after Check passes. i is passed by reference and counts the notices
    ''' SaveUV accepted, so the second message reads, for example, 3 of 5 when two were not saved or
    ''' processing stopped early. The form is locked for the whole run and unlocked afterwards.
    ''' </summary>
    Private Sub btnSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveKvitok.Click
        Dim i As Integer = 0
        If Check() Then
            Call SetFormDisabled()
            If UpdateU172_ES(i) = True Then
                MsgBox("Приём уведомлений осуществлён успешно.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Приём уведомлений осуществлён, успешно обработано " & i.ToString & " из " & intCountSelectKVITOK.ToString & " выбранных уведомлений.", MsgBoxStyle.Information, Me.Text)
            End If
            Call SetFormEnabled()
        End If
    End Sub

    ''' <summary>
    ''' Counts the ticked rows in the visible view and stores the count in intCountSelectKVITOK for
    ''' the progress text. Returns False and focuses the relevant control when nothing is ticked, or
    ''' when the move option is chosen but the folder name is blank; otherwise returns True.
    ''' </summary>
    Private Function Check() As Boolean
        Dim i, CountSelect As Integer
        CountSelect = 0
        Check = False
        For i = 0 To GridDocCount - 1
            ' The tick column's index is looked up by name through ts, so FillGrid must already
            ' have built the styles.
            If GridDoc.Item(i, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then
                CountSelect = CountSelect + 1
            End If
        Next
        intCountSelectKVITOK = CountSelect
        If CountSelect = 0 Then
            Beep()
            MsgBox("В списке не выбрано ни одной уведомление.", MsgBoxStyle.Exclamation, Me.Text)
            GridDoc.Focus()
        ElseIf rbMoveKVIT.Checked AndAlso tbNewDirectory.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Me.Text)
            tbNewDirectory.Focus()
        Else
            Check = True
        End If

    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds everything from scratch on each call. It defines ten columns, reads every matching
    ''' file in strDirPath, binds a filtered view and rebuilds the column styles. The action buttons
    ''' are disabled first and are enabled again only when the view has rows. A blank path clears
    ''' the grid and returns before any file is read.
    ''' </summary>
    Private Sub FillGrid(ByVal strDirPath As String)
        'Заполняем GRID уведомлений о принятии/непринятии архивных файлов

        Dim ds As New DataSet
        Dim dt As New DataTable("FILE_INFO")
        Dim dc As DataColumn
        Dim dr As DataRow

        Dim sFilter As String = ""
        Dim DataV As New DataView

        Dim DirInfo As DirectoryInfo
        Dim FileInfo As System.IO.FileInfo
        Dim Xml_OK As Boolean

        ' Counts the readable files during the scan and is later reused as the index of the
        ' column-style loop.
        Dim ColumnCount As Integer = 0
        Dim Value_XML_TAG As String = ""

        Dim Mess As DialogResult

        ' Becomes True once the user answers No in the read-error dialog; later unreadable files
        ' are then skipped without a dialog.
        Dim Exeption As Boolean = False

        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False : btnSaveKvitok.Enabled = False : btnPrint.Enabled = False
        LbCount.Text = "" : GridDocCount = 0

        If strDirPath.Trim.Length = 0 Then
            GridDocCount = 0
            GridDoc.DataSource = Nothing
            Return
        End If

        '**********************************************************
        'Создаём таблицу для полей, которые предназначены для вывода
        '**********************************************************

        '*****************
        'Поле "SELECT_FLAG" - признак того, что строка выбрана
        '*****************
        dc = New DataColumn()
        ' SELECT_FLAG is added first, so it is column 0 of the table. Because styles are added in
        ' table order, it is also column 0 of the grid, and GridDoc_Click, the select buttons and
        ' UpdateU172_ES address it by that fixed index.
        dc.DataType = System.Type.GetType("System.Boolean")
        dc.ColumnName = "SELECT_FLAG"
        dc.AutoIncrement = False
        dc.Caption = "SELECT_FLAG"
        dc.ReadOnly = False
        dc.Unique = False
        ' Добавляем колонку в таблицу
        dt.Columns.Add(dc)

        '*****************
        'Поле "FileName"
        '*****************
        dc = New DataColumn()
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "FileName"
        dc.AutoIncrement = False
        dc.Caption = "FileName"
        dc.ReadOnly = False
        dc.Unique = False
        ' Добавляем колонку в таблицу
        dt.Columns.Add(dc)

        '*****************
        'Поле "ARH"
        '*****************
        dc = New DataColumn()
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "ARH"
        dc.AutoIncrement = False
        dc.Caption = "ARH"
        dc.ReadOnly = False
        dc.Unique = False
        ' Добавляем колонку в таблицу
        dt.Columns.Add(dc)

        '*****************
        'Поле "REZ - статус"
        '*****************
        dc = New DataColumn()
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "STATUS_CHECK"
        dc.AutoIncrement = False
        dc.Caption = "STATUS_CHECK"
        dc.ReadOnly = False
        dc.Unique = False
        ' Добавляем колонку в таблицу
        dt.Columns.Add(dc)

        '*****************
        'Поле "DATE_ARH"
        '*****************
        dc = New DataColumn()
        ' DATE_ARH and DATE_UV are typed DateTime so the view's RowFilter can compare them with
        ' date literals and the grid can format them as dd.MM.yyyy.
        dc.DataType = System.Type.GetType("System.DateTime")
        dc.ColumnName = "DATE_ARH"
        dc.AutoIncrement = False
        dc.Caption = "DATE_ARH"
        dc.ReadOnly = False
        dc.Unique = False
        ' Добавляем колонку в таблицу
        dt.Columns.Add(dc)


        '*****************
        'Поле "DATE_UV"
        '*****************
        dc = New DataColumn()
        dc.DataType = System.Type.GetType("System.DateTime")
        dc.ColumnName = "DATE_UV"
        dc.AutoIncrement = False
        dc.Caption = "DATE_UV"
        dc.ReadOnly = False
        dc.Unique = False
        ' Добавляем колонку в таблицу
        dt.Columns.Add(dc)

        '*****************
        'Поле "TIME_UV"
        '*****************
        dc = New DataColumn()
        ' TIME_UV is kept as text; UpdateU172_ES later cuts hours, minutes and seconds out of it
        ' by character position.
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "TIME_UV"
        dc.AutoIncrement = False
        dc.Caption = "TIME_UV"
        dc.ReadOnly = False
        dc.Unique = False
        ' Добавляем колонку в таблицу
        dt.Columns.Add(dc)


        '*****************
        'Поле "SIZE_ARH"
        '*****************
        dc = New DataColumn()
        ' SIZE_ARH stays a string even after its digits-only check.
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "SIZE_ARH"
        dc.AutoIncrement = False
        dc.Caption = "SIZE_ARH"
        dc.ReadOnly = False
        dc.Unique = False
        ' Добавляем колонку в таблицу
        dt.Columns.Add(dc)

        '*****************
        'Поле "OPER"
        '*****************
        dc = New DataColumn()
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "OPER"
        dc.AutoIncrement = False
        dc.Caption = "OPER"
        dc.ReadOnly = False
        dc.Unique = False
        ' Добавляем колонку в таблицу
        dt.Columns.Add(dc)

        '*****************
        'Поле "TEL_OPER"
        '*****************
        dc = New DataColumn()
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "TEL_OPER"
        dc.AutoIncrement = False
        dc.Caption = "TEL_OPER"
        dc.ReadOnly = False
        dc.Unique = False
        dt.Columns.Add(dc)

        ds.Tables.Add(dt)

        DirInfo = New DirectoryInfo(strDirPath)
        ' Only file names beginning with the fixed prefix are considered, compared
        ' case-sensitively after trimming; every other file in the folder is ignored.
        For Each FileInfo In DirInfo.GetFiles()

            If FileInfo.Name.ToString.Trim.StartsWith("UVRUBVBK", StringComparison.Ordinal) Then
                'Проверка XML-файла с уведомлением на доступность для чтения
                Xml_OK = False

                ' A trial load into a throwaway DataSet decides whether the file is readable at
                ' all; an unreadable file never gets a row.
                Try
                    Dim temp As New DataSet
                    temp.ReadXml(FileInfo.FullName)
                    Xml_OK = True
                Catch ex As Exception
                    If Exeption = False Then
                        Mess = MessageBox.Show("Ошибка! Невозможно прочитать XML-файл уведомления" & vbNewLine & FileInfo.Name & vbNewLine & _
                                               "Возможно, XML-файл уведомления поврежден или содержит КА (код аутентификации)." & vbNewLine & _
                                               "В этом случае проведите процедуру аутентификации уведомления c помощью СКЗИ." & vbNewLine & vbNewLine & _
                                               "Продолжить формировать сообщения о неудачных попытках чтения XML-файлов?", Me.Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                        ' Yes keeps showing this dialog for later failures, No silences it for the
                        ' rest of the scan, and Cancel ends the scan. Rows read before Cancel are
                        ' still bound and shown.
                        If Mess = DialogResult.Yes Then
                        ElseIf Mess = DialogResult.No Then
                            Exeption = True
                        Else
                            Exit For
                        End If
                    End If
                End Try
                If Xml_OK Then
                    ColumnCount = ColumnCount + 1
                    ' Each row starts ticked. Any required tag that is empty or malformed clears
                    ' the tick, but the row is still listed so the user can see it.
                    dr = dt.NewRow()
                    dr("SELECT_FLAG") = True
                    dr("FileName") = FileInfo.Name.ToString.Trim
                    '**************
                    'Наименование архивного файла
                    'Selects a single node.  тэг <ARH>
                    '**************
                    Value_XML_TAG = GetValueFromXML(FileInfo.FullName.ToString, "ARH", Xml_OK)
                    If Value_XML_TAG.Trim.Length > 0 Then
                        dr("ARH") = Value_XML_TAG
                    Else : dr("SELECT_FLAG") = False
                    End If

                    '**************
                    'Статус архивного файла
                    'Selects a single node.  тэг <REZ_ARH>
                    '**************
                    Value_XML_TAG = GetValueFromXML(FileInfo.FullName.ToString, "REZ_ARH", Xml_OK)
                    If Value_XML_TAG.Trim.Length > 0 Then
                        dr("STATUS_CHECK") = Value_XML_TAG
                    Else
                        dr("SELECT_FLAG") = False
                    End If

                    '**************
                    'Дата формирования архивного файла
                    'Selects a single node.  тэг <DATE_ARH> 
                    '**************
                    Value_XML_TAG = GetValueFromXML(FileInfo.FullName.ToString, "DATE_ARH", Xml_OK)
                    If Value_XML_TAG.Trim.Length > 0 Then
                        ' The text must pass CheckDatDDMMYYYY before it is converted. A bad value
                        ' leaves DATE_ARH null and unticks the row, and CheckFillCurRow later
                        ' reports that field as missing.
                        If Common.CheckDatDDMMYYYY(Value_XML_TAG) Then
                            dr("DATE_ARH") = Common.Convert_DDdotMMdotYYYY_To_Date(Common.SetDotForDate(Value_XML_TAG))
                        Else
                            dr("SELECT_FLAG") = False
                            MsgBox("Ошибка! Значение в тэге <DATE_ARH> в файле " & FileInfo.FullName & " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Else
                        dr("SELECT_FLAG") = False
                    End If

                    '**************
                    'Дата формирования уведомления
                    'Selects a single node.  тэг <DATE_UV> 
                    '**************
                    Value_XML_TAG = GetValueFromXML(FileInfo.FullName.ToString, "DATE_UV", Xml_OK)
                    If Value_XML_TAG.Trim.Length > 0 Then
                        ' Same rule as for DATE_ARH: a value that fails the check leaves the cell
                        ' null, unticks the row and names the file in the message.
                        If Common.CheckDatDDMMYYYY(Value_XML_TAG) Then
                            dr("DATE_UV") = Common.Convert_DDdotMMdotYYYY_To_Date(Common.SetDotForDate(Value_XML_TAG))
                        Else
                            dr("SELECT_FLAG") = False
                            MsgBox("Ошибка! Значение в тэге <DATE_UV> в файле " & FileInfo.FullName & " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Else : dr("SELECT_FLAG") = False
                    End If

                    '**************
                    'Время формирования уведомления
                    'Selects a single node.  тэг <TIME_UV> 
                    '**************
                    Value_XML_TAG = GetValueFromXML(FileInfo.FullName.ToString, "TIME_UV", Xml_OK)
                    If Value_XML_TAG.Trim.Length > 0 Then
                        ' A valid time is stored in the form returned by Common.SetColonForDate.
                        ' UpdateU172_ES reads hours, minutes and seconds at positions 0, 3 and 6
                        ' of that text.
                        If Common.CheckTimeHHMMSS(Value_XML_TAG) Then
                            dr("TIME_UV") = Common.SetColonForDate(Value_XML_TAG)
                        Else
                            dr("SELECT_FLAG") = False
                            MsgBox("Ошибка! Значение в тэге <TIME_UV> в файле " & FileInfo.FullName & " не соответствует формату ЧЧ:ММ:СС.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Else : dr("SELECT_FLAG") = False
                    End If

                    '**************
                    'Размер архивного файла в байтах
                    'Selects a single node.  тэг <SIZE_ARH> 
                    '**************
                    Value_XML_TAG = GetValueFromXML(FileInfo.FullName.ToString, "SIZE_ARH", Xml_OK)
                    If Value_XML_TAG.Trim.Length > 0 Then
                        ' Only text accepted by CheckNumberOnly is stored; a failing value leaves
                        ' the cell empty, so the row cannot be ticked later.
                        If Common.CheckNumberOnly(Value_XML_TAG) Then
                            dr("SIZE_ARH") = Value_XML_TAG
                        Else
                            dr("SELECT_FLAG") = False
                            MsgBox("Ошибка! Значение в тэге <SIZE_ARH> в файле " & FileInfo.FullName & " не целочисленное.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Else : dr("SELECT_FLAG") = False
                    End If

                    '**************
                    'Идентификатор оператора
                    '**************
                    Value_XML_TAG = GetValueFromXML(FileInfo.FullName.ToString, "OPER", Xml_OK)
                    ' OPER and TEL_OPER are optional: an empty value neither unticks the row nor
                    ' shows a message. A missing tag still drops the row through Xml_OK.
                    If Value_XML_TAG.Trim.Length > 0 Then
                        dr("OPER") = Value_XML_TAG
                    End If

                    '**************
                    'Телефон оператора
                    '**************
                    Value_XML_TAG = GetValueFromXML(FileInfo.FullName.ToString, "TEL_OPER", Xml_OK)
                    If Value_XML_TAG.Trim.Length > 0 Then
                        dr("TEL_OPER") = Value_XML_TAG
                    End If

                    ' The row is added only if every tag read above kept Xml_OK True.
                    If Xml_OK Then
                        dt.Rows.Add(dr)
                    End If
                End If
            End If
        Next

        ' The whole table is bound first, and then the source is replaced with its filtered
        ' DefaultView. The style's mapping name FILE_INFO matches the table name in both cases.
        GridDoc.TableStyles.Clear()
        GridDoc.DataSource = ds.Tables(0)

        '****************************************************
        'Код позиционирования в курсоре GRID
        '****************************************************
        DataV = ds.Tables(0).DefaultView

        sFilter = ""

        ' Each non-empty date box adds one condition, with the converted date's ToString text
        ' quoted as a literal. With both archive-date boxes filled the text becomes DATE_ARH >=
        ' 'd1'and DATE_ARH <= 'd2', where d1 and d2 are the dates from the boxes.
        If tbDATE_ARJ_BEG.Text.Trim.Length > 0 Then
            sFilter = " DATE_ARH >= '" & Convert_DDdotMMdotYYYY_To_Date(tbDATE_ARJ_BEG.Text.Trim).ToString & "'"
        End If

        If tbDATE_ARJ_END.Text.Trim.Length > 0 Then
            If sFilter.Trim.Length > 0 Then
                sFilter = sFilter & "and "
            End If
            sFilter = sFilter & " DATE_ARH <= '" & Convert_DDdotMMdotYYYY_To_Date(tbDATE_ARJ_END.Text.Trim).ToString & "'"
        End If

        If tbDATE_UV_BEG.Text.Trim.Length > 0 Then
            If sFilter.Trim.Length > 0 Then
                sFilter = sFilter & "and "
            End If
            sFilter = sFilter & " DATE_UV >= '" & Convert_DDdotMMdotYYYY_To_Date(tbDATE_UV_BEG.Text.Trim).ToString & "'"
        End If

        If tbDATE_UV_END.Text.Trim.Length > 0 Then
            If sFilter.Trim.Length > 0 Then
                sFilter = sFilter & "and "
            End If
            sFilter = sFilter & " DATE_UV <= '" & Convert_DDdotMMdotYYYY_To_Date(tbDATE_UV_END.Text.Trim).ToString & "'"
        End If
        ' An empty filter string shows every row of the table.
        DataV.RowFilter = sFilter

        GridDoc.DataSource = DataV

        '******************************
        'Свойства GRID состоящие в:
        'Задание НАЧАЛЬНЫХ условий:
        '"Наименование столбцов таблицы (грида)", "Ширины столбцов (грида)"
        '******************************

        'Идентификация Таблицы (грида) на состояния цветовой палитры
        tsColumnsCount = 0
        ' Styles are cleared before rebuilding so that repeated calls do not duplicate columns.
        ' The table style as a whole is read-only; the code shown sets ticks through GridDoc_Click
        ' and the select buttons.
        ts.GridColumnStyles.Clear()
        ts.AllowSorting = False
        ts.ReadOnly = True      'только для чтения
        ts.ColumnHeadersVisible = True 'показывать наименования столбцов
        ts.MappingName = "FILE_INFO"
        ts.RowHeadersVisible = True 'Признак: показывать номера строк при горизонтальном просмотре
        ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        ts.AlternatingBackColor = Color.LightGray
        ts.BackColor = Color.WhiteSmoke
        ts.PreferredRowHeight = 19

        'Текущие координаты грида
        GridDocCount = DataV.Count
        LbCount.Text = CStr(IIf(GridDocCount = 0, "0", GridDoc.CurrentRowIndex + 1)) + " / " + _
        GridDocCount.ToString

        '*************************************
        'Множество условий к колонкам таблицы
        '*************************************
        For ColumnCount = 0 To ds.Tables(0).Columns.Count - 1
            Dim Style4512 As New ClsStyle4512U_UV
            ' Each text style is set up with the status column name, the grid and the current
            ' Priz_Color. MnuColorOff_Click repeats this same call on the existing styles.
            Call Style4512.Style4512U_UV("STATUS_CHECK", GridDoc, Priz_Color)

            Dim tbcSelect As New DataGridBoolColumn        ' ЧЕКИ В ГРИДЕ
            'Текстовые друг за другом
            Style4512.ReadOnly = True : Style4512.NullText = "" : Style4512.Alignment = HorizontalAlignment.Left
            tbcSelect.ReadOnly = False : tbcSelect.NullText = "" : tbcSelect.Alignment = HorizontalAlignment.Center : tbcSelect.AllowNull = False
            Select Case ds.Tables(0).Columns.Item(ColumnCount).ColumnName.Trim
                Case "SELECT_FLAG"
                    ' Headers use CR LF pairs to split captions over several lines; the width
                    ' values are fixed pixel sizes.
                    tbcSelect.HeaderText = "Принять" & System.Convert.ToChar(13) & System.Convert.ToChar(10) & "уведомление"
                    tbcSelect.MappingName = "SELECT_FLAG"
                    tbcSelect.Width = 80
                    ts.GridColumnStyles.Add(tbcSelect)
                    tsColumnsCount += 1

                    'Имя файла уведомления о приеме/непрнеме архивного файла
                Case "FileName"
                    Style4512.HeaderText = "Имя" & System.Convert.ToChar(13) & System.Convert.ToChar(10) & _
                                           "файла" & System.Convert.ToChar(13) & System.Convert.ToChar(10) & _
                                           "с уведомлением"
                    Style4512.MappingName = "FileName"
                    Style4512.Width = 240 : Style4512.Alignment = HorizontalAlignment.Left
                    ts.GridColumnStyles.Add(Style4512)
                    tsColumnsCount += 1

                Case "ARH" 'Имя архивного файла
                    Style4512.HeaderText = "Имя" & System.Convert.ToChar(13) & System.Convert.ToChar(10) & _
                                           "архивного" & System.Convert.ToChar(13) & System.Convert.ToChar(10) & _
                                           "файла"
                    Style4512.MappingName = "ARH"
                    Style4512.Width = 250 : Style4512.Alignment = HorizontalAlignment.Left
                    ts.GridColumnStyles.Add(Style4512)
                    tsColumnsCount += 1

                Case "STATUS_CHECK"
                    Style4512.HeaderText = "Статус" & System.Convert.ToChar(13) & System.Convert.ToChar(10) & _
                                           "архивного" & System.Convert.ToChar(13) & System.Convert.ToChar(10) & _
                                           "файла"
                    Style4512.MappingName = "STATUS_CHECK"
                    Style4512.Width = 120 : Style4512.Alignment = HorizontalAlignment.Left
                    ts.GridColumnStyles.Add(Style4512)
                    tsColumnsCount += 1

                Case "DATE_ARH"
                    Style4512.HeaderText = "Дата" & System.Convert.ToChar(13) & System.Convert.ToChar(10) & _
                                           "формирования" & System.Convert.ToChar(13) & System.Convert.ToChar(10) & _
                                           "архивного файла"
                    Style4512.MappingName = "DATE_ARH"
                    Style4512.Width = 120 : Style4512.Alignment = HorizontalAlignment.Center
                    ' The format string only changes how the DateTime is displayed; the stored
                    ' value, which UpdateU172_ES reads, stays a full date.
                    Style4512.Format = "dd.MM.yyyy"
                    ts.GridColumnStyles.Add(Style4512)
                    tsColumnsCount += 1

                Case "DATE_UV"
                    Style4512.HeaderText = "Дата" & System.Convert.ToChar(13) & System.Convert.ToChar(10) & _
                                           "формирования" & System.Convert.ToChar(13) & System.Convert.ToChar(10) & _
                                           "уведомления"
                    Style4512.MappingName = "DATE_UV"
                    Style4512.Width = 120 : Style4512.Alignment = HorizontalAlignment.Center
                    Style4512.Format = "dd.MM.yyyy"
                    ts.GridColumnStyles.Add(Style4512)
                    tsColumnsCount += 1

                Case "TIME_UV"
                    Style4512.HeaderText = "Время" & System.Convert.ToChar(13) & System.Convert.ToChar(10) & _
                                           "формирования" & System.Convert.ToChar(13) & System.Convert.ToChar(10) & _
                                           "уведомления"
                    Style4512.MappingName = "TIME_UV"
                    Style4512.Width = 120 : Style4512.Alignment = HorizontalAlignment.Center
                    ts.GridColumnStyles.Add(Style4512)
                    tsColumnsCount += 1

                Case "SIZE_ARH"
                    Style4512.HeaderText = "Размер" & System.Convert.ToChar(13) & System.Convert.ToChar(10) & _
                                           "архивного файла" & System.Convert.ToChar(13) & System.Convert.ToChar(10) & _
                                           "в байтах"
                    Style4512.MappingName = "SIZE_ARH"
                    Style4512.Width = 120 : Style4512.Alignment = HorizontalAlignment.Center
                    ts.GridColumnStyles.Add(Style4512)
                    tsColumnsCount += 1

                Case "OPER"
                    Style4512.HeaderText = "Идентификатор" & System.Convert.ToChar(13) & System.Convert.ToChar(10) & _
                                           "оператора"
                    Style4512.MappingName = "OPER"
                    Style4512.Width = 120 : Style4512.Alignment = HorizontalAlignment.Left
                    ts.GridColumnStyles.Add(Style4512)
                    tsColumnsCount += 1

                Case "TEL_OPER"
                    Style4512.HeaderText = "Телефон" & System.Convert.ToChar(13) & System.Convert.ToChar(10) & _
                                           "оператора"
                    Style4512.MappingName = "TEL_OPER"
                    Style4512.Width = 120 : Style4512.Alignment = HorizontalAlignment.Left
                    ts.GridColumnStyles.Add(Style4512)
                    tsColumnsCount += 1

            End Select
        Next

        ' The style is attached only after all its column styles exist, and then the grid is
        ' repainted with it.
        GridDoc.TableStyles.Clear()
        GridDoc.TableStyles.Add(ts)
        GridDoc.Refresh()
        ' Select, unselect, save and print are only useful with visible rows, so they follow the
        ' view's row count.
        If DataV.Count > 0 Then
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
        ' Audit users can view and tick rows, but the save button stays disabled whatever the row
        ' count.
        If BCCAS.Current.User.IsAUDIT Then
            btnSaveKvitok.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Returns the trimmed inner text of the element at path UV/Tag in XmlFile, or an empty string.
    ''' The file is read three ways on each call, and any read failure shows the error and sets
    ''' CheckXML False. A missing element also sets CheckXML False. An empty mandatory tag only
    ''' shows a message and returns an empty string, leaving CheckXML as it was.
    ''' </summary>
    Private Function GetValueFromXML(ByVal XmlFile As String, ByVal Tag As String, ByRef CheckXML As Boolean) As String
        Dim Xml_Dataset As New DataSet
        Dim myXmlDocument As New XmlDocument

        Dim myNode As XmlNode

        GetValueFromXML = ""
        Try
            Xml_Dataset.ReadXmlSchema(XmlFile)
            Xml_Dataset.ReadXml(XmlFile)
            myXmlDocument.Load(XmlFile)

        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать XML-файл " + XmlFile + Chr(13) + Chr(10) + ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Xml_Dataset.Clear()
            CheckXML = False
            Exit Function
        End Try

        Try

            ' The path is taken from the document node, so the root element must be named UV for
            ' any tag to be found.
            myNode = myXmlDocument.SelectSingleNode("UV" & "/" & Tag)
            If myNode Is Nothing Then
                MsgBox("Ошибка! Не найден тэг <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                CheckXML = False
            Else
                ' REZ_ARH, DATE_ARH, DATE_UV, TIME_UV, SIZE_ARH and ARH are mandatory and show a
                ' warning when empty. Any other tag, such as OPER, is returned as it is, empty or
                ' not.
                Select Case Tag
                    Case "REZ_ARH" 'Статус
                        If myNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = myNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "DATE_ARH" 'Дата
                        If myNode.InnerText.Trim.Length > 0 Then
                            Dim DateStr As String = myNode.InnerText.Trim
                            ' The date text goes through Common.ChangeSepDateToDot before it is
                            ' returned, so FillGrid's format check works on that converted form.
                            GetValueFromXML = Common.ChangeSepDateToDot(DateStr)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "DATE_UV" 'Дата уведомления
                        If myNode.InnerText.Trim.Length > 0 Then
                            Dim DateStr As String = myNode.InnerText.Trim
                            GetValueFromXML = Common.ChangeSepDateToDot(DateStr)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "TIME_UV" 'Время формирования уведомления
                        If myNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = myNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "SIZE_ARH" 'Размер архивного файла
                        If myNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = myNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "ARH"
                        If myNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = myNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case Else
                        GetValueFromXML = myNode.InnerText.Trim
                End Select
            End If
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать выбранный XML-файл." + Chr(13) + Chr(10) + ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            CheckXML = False
        End Try
    End Function

    ''' <summary>
    ''' Keeps the position label in step with the grid, using the same current-plus-one over
    ''' GridDocCount rule as FillGrid.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        'Изменение позиции в Т-ц GRID
        LbCount.Text = CStr(IIf(GridDocCount = 0, "0", GridDoc.CurrentRowIndex + 1)) + " / " + _
                       GridDocCount.ToString
    End Sub

    ''' <summary>
    ''' Toggles the tick of the clicked row only when the click lands in column 0 of a data row;
    ''' HitTest gives a negative row for headers and empty space. A row missing required values
    ''' cannot be ticked, and the message lists every missing field.
    ''' </summary>
    Private Sub GridDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridDoc.Click
        Dim CursorPosGrid As Point
        Dim myHit As DataGrid.HitTestInfo

        CursorPosGrid = GridDoc.PointToClient(Control.MousePosition)
        myHit = GridDoc.HitTest(CursorPosGrid)

        Dim Msg As String = "В текущем уведомлении отсутствуют обязательные для заполнения поля:" & vbNewLine

        If (myHit.Row >= 0 And myHit.Column = 0) Then
            If CheckFillCurRow(myHit.Row, Msg) Then
                ' Reads the current cell through CBool and writes back the opposite value, so a
                ' second click removes the tick.
                GridDoc.Item(myHit.Row, 0) = Not CBool(GridDoc.Item(myHit.Row, 0))
            Else
                MsgBox(Msg & vbNewLine & "Осуществить приём уведомления нельзя.", MsgBoxStyle.Exclamation, "Заполнение текущей записи")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks the five required cells of a grid row: ARH, DATE_ARH, DATE_UV, TIME_UV and SIZE_ARH.
    ''' A null cell converts to empty text. Each empty cell appends one line to Msg, so the caller
    ''' gets the full list in one message. STATUS_CHECK is not checked here; UpdateU172_ES deals
    ''' with it.
    ''' </summary>
    Private Function CheckFillCurRow(ByVal CurRow As Integer, ByRef Msg As String) As Boolean
        Dim CheckFillRowOK As Boolean = True

        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "ARH")).ToString.Trim.Length = 0 Then
            CheckFillRowOK = False
            Msg = Msg + "- Наименование архивного файла" & vbNewLine
        End If
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "DATE_ARH")).ToString.Trim.Length = 0 Then
            CheckFillRowOK = False
            Msg = Msg + "- Дата формирования архивного файла" & vbNewLine
        End If
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "DATE_UV")).ToString.Trim.Length = 0 Then
            CheckFillRowOK = False
            Msg = Msg + "- Дата формирования уведомления" & vbNewLine
        End If
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "TIME_UV")).ToString.Trim.Length = 0 Then
            CheckFillRowOK = False
            Msg = Msg + "- Время формирования уведомления" & vbNewLine
        End If
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "SIZE_ARH")).ToString.Trim.Length = 0 Then
            CheckFillRowOK = False
            Msg = Msg + "- Размер архивного файла в байтах" & vbNewLine
        End If

        Return CheckFillRowOK

    End Function

    ''' <summary>
    ''' Processes the ticked rows of the visible view in order. For each one it maps the status text
    ''' to a code, builds the archive date and the reply timestamp from the cells, calls SaveUV, and
    ''' on success unticks the row and moves or deletes the file. CountOK counts SaveUV successes,
    ''' and the result is True only when it equals the number of ticked rows reached. On the normal
    ''' path the grid is rebuilt at the end. An unknown status or a file-system error jumps to
    ''' Exit_SUB and returns False straight away.
    ''' </summary>
    Private Function UpdateU172_ES(ByRef CountOK As Integer) As Boolean
        Dim ds As New DataSet

        Dim uv As String
        Dim PR_KVITOK As String = ""
        Dim D_F_for_U172 As Date
        Dim D_REPLY As Date
        Dim D_REPLY_TIME As String
        Dim DirPathNew As String = ""
        Dim FileNewPath As String = ""
        Dim FileName As String = ""

        UpdateU172_ES = False

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim CountUpdate As Integer = 0
        Dim iRow As Integer

        ' Row indices stay valid through the whole loop because the grid is rebuilt only after it.
        ' Rebuilding inside the loop would shift rows under the index.
        For iRow = 0 To GridDocCount - 1
            If GridDoc.Item(iRow, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then
                CountUpdate = CountUpdate + 1
                FileName = GridDoc.Item(iRow, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim
                uv = TbPath.Text.Trim + "\" + FileName

                ' The status text must match exactly after trimming: принят gives code 1 and не
                ' принят gives code 2. Any other wording stops processing of this row and all
                ' later rows.
                Select Case GridDoc.Item(iRow, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim
                    Case "не принят"
                        PR_KVITOK = "2"
                    Case "принят"
                        PR_KVITOK = "1"
                    Case Else
                        MsgBox("Статус архивного файла """ + GridDoc.Item(iRow, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim + """ не определен.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        GoTo Exit_SUB
                End Select

                D_F_for_U172 = GridDoc.Item(iRow, GetColNumberByName(ts, tsColumnsCount, "DATE_ARH"))
                ' The date is rebuilt from year, month and day, so any time part is dropped before
                ' it is sent as @DATE_F.
                D_F_for_U172 = New Date(Year(D_F_for_U172), Month(D_F_for_U172), DateAndTime.Day(D_F_for_U172))

                D_REPLY = GridDoc.Item(iRow, GetColNumberByName(ts, tsColumnsCount, "DATE_UV"))
                D_REPLY_TIME = GridDoc.Item(iRow, GetColNumberByName(ts, tsColumnsCount, "TIME_UV"))
                ' For example, time text 14:05:30 gives hours 14, minutes 05 and seconds 30, taken
                ' from positions 0, 3 and 6. The text must therefore have at least eight
                ' characters laid out as hh:mm:ss.
                D_REPLY = New Date(Year(D_REPLY), Month(D_REPLY), DateAndTime.Day(D_REPLY), D_REPLY_TIME.ToString.Trim.Substring(0, 2), D_REPLY_TIME.ToString.Trim.Substring(3, 2), D_REPLY_TIME.ToString.Trim.Substring(6, 2))

                'Корректировка информации в таблице U172_ES
                If SaveUV(uv, D_F_for_U172, GridDoc.Item(iRow, GetColNumberByName(ts, tsColumnsCount, "ARH")).ToString.Trim, PR_KVITOK, D_REPLY) Then
                    ' CountOK is the caller's counter passed by reference, so the caller sees
                    ' successes even when a later error exits early.
                    CountOK = CountOK + 1
                    'Если уведомление успешно обработано - убиаем его признак на GRID
                    GridDoc.Item(iRow, 0) = False : GridDoc.UnSelect(iRow)
                    If rbMoveKVIT.Checked Then
                        'Проверяем наличие каталога перемещения и при необходимости создаём его
                        If tbNewDirectory.Text.Trim.Length > 0 Then
                            ' For example, folder C:\In with new-folder name Done gives
                            ' C:\In\Done. The subfolder is created the first time it is needed.
                            DirPathNew = TbPath.Text.Trim + "\" + tbNewDirectory.Text.Trim
                            If Not System.IO.Directory.Exists(DirPathNew) Then
                                Try
                                    System.IO.Directory.CreateDirectory(DirPathNew)
                                Catch ex As Exception
                                    UpdateU172_ES = False
                                    Beep()
                                    MsgBox("Ошибка при создании каталога " & vbNewLine & DirPathNew & vbNewLine & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                    GoTo Exit_SUB
                                End Try
                            End If
                        End If

                        'Скопируем файл уведомления в новый каталог
                        Try
                            ' Removes any earlier copy with the same name in the target folder
                            ' first; errors here, such as the file not existing, are ignored.
                            Kill(DirPathNew + "\" + FileName)
                        Catch ex As Exception
                        End Try
                        Try
                            ' The file is copied before the source is deleted, so the source stays
                            ' in place if the copy fails.
                            FileCopy(uv, DirPathNew + "\" + FileName)
                        Catch ex As Exception
                            UpdateU172_ES = False
                            Beep()
                            MsgBox("Ошибка при копировании файла уведомления " & vbNewLine & FileName & vbNewLine & "из каталога " & TbPath.Text.Trim & vbNewLine & "в каталог   " & DirPathNew & vbNewLine & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            GoTo Exit_SUB
                        End Try

                        'Удаляем файл уведомления
                        Try
                            Kill(uv)
                        Catch ex As Exception
                            UpdateU172_ES = False
                            Beep()
                            MsgBox("Ошибка при удалении файла уведомления " & vbNewLine & FileName & vbNewLine & "из каталога " & TbPath.Text.Trim & vbNewLine & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            GoTo Exit_SUB
                        End Try
                    End If

                    'Удаляем файл уведомления
                    If rbDeleteKVIT.Checked Then
                        Try
                            Kill(uv)
                        Catch ex As Exception
                            UpdateU172_ES = False
                            Beep()
                            MsgBox("Ошибка при удалении файла уведомления " & vbNewLine & FileName & vbNewLine & "из каталога " & TbPath.Text.Trim & vbNewLine & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            GoTo Exit_SUB
                        End Try
                    End If


                End If
                'Информационная строка обработанных уведомленийЫ
                LbToolBar.Text = "Приём уведомлений: обработано " & CountUpdate.ToString & " из " & intCountSelectKVITOK.ToString & " выбранных для приёма уведомлений"

                ' DoEvents lets the progress label repaint during the loop, which runs on the UI
                ' thread while the form is disabled.
                System.Windows.Forms.Application.DoEvents()
            End If
        Next

        'Информационная строка обработанных уведомленийЫ
        LbToolBar.Text = ""

        System.Windows.Forms.Cursor.Current = Cursors.Default

        ' Equal counts mean every ticked row reached was saved.
        If CountOK = CountUpdate Then
            UpdateU172_ES = True
        End If

        ' Rebuilding re-reads the folder, so moved or deleted files drop out of the list and rows
        ' whose save failed stay listed.
        Call FillGrid(TbPath.Text)

Exit_SUB:
    End Function

    Private Function SaveUV(ByVal sPathToKVITOK As String, _
                            ByVal dDATE_F As Date, _
                            ByVal sARJFILENAME As String, _
                            ByVal sPR_KVITOK As String, _
                            ByVal dD_REPLY As Date _
                            ) As Boolean

        Dim ds As New DataSet
        Dim RC As Integer
        ' Starts as a one-byte array and is replaced by the file contents when the file is read.
        Dim Param(0) As Byte

        SaveUV = False

        If chkSaveKvitok.Checked Then
            'Проверяем наличие выбранного файла уведомления
            If Not File.Exists(sPathToKVITOK) Then
                Beep()
                MsgBox("Указанный файл " + sPathToKVITOK + Chr(13) + Chr(10) + " с уведомлением не найден.", MsgBoxStyle.Exclamation, Me.Text)
                GoTo Exit_Sub
            End If

            Dim fsMain As System.IO.FileStream = Nothing
            Try
                ' Open and read errors are caught here. The stream is closed in every case.
                fsMain = New System.IO.FileStream(sPathToKVITOK.Trim, FileMode.OpenOrCreate, FileAccess.Read)
                ' An upper bound of Length - 1 gives an array of exactly the file's length, for
                ' example 1200 bytes for a 1200-byte file.
                Param = New Byte(fsMain.Length - 1) {}
                fsMain.Read(Param, 0, fsMain.Length)
            Catch ex As Exception
                Param = Nothing
                MsgBox("Ошибка при чтении файла с уведомлением:" + Chr(13) + Chr(10) + sPathToKVITOK.Trim + Chr(13) + Chr(10) + ex.Message + Chr(13) + Chr(10) + ex.Source.ToString, MsgBoxStyle.Exclamation, "Чтение файла с уведомлением.")
                GoTo Exit_Sub
            Finally
                If fsMain IsNot Nothing Then fsMain.Close()
            End Try
        End If


        Try

            ' The shared connection gConString is opened here and closed in Finally, so it is open
            ' only for the length of this one call.
            gConString.Open()

            Dim cmd As SqlCommand = New SqlCommand()

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "U172_ES_UPDATE_KVIT"
            cmd.Connection = gConString

            ' @RC is declared as an output parameter and read back after execution to decide the
            ' result.
            cmd.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
            cmd.Parameters.Add(New SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
            cmd.Parameters.Add(New SqlParameter("@DATE_F", dDATE_F))
            cmd.Parameters.Add(New SqlParameter("@ARJFILENAME", sARJFILENAME))
            cmd.Parameters.Add(New SqlParameter("@PR_KVITOK", sPR_KVITOK))
            cmd.Parameters.Add(New SqlParameter("@D_REPLY", dD_REPLY))
            ' Only the file name is sent as @REPLY_FILENAME, without its folder.
            cmd.Parameters.Add(New SqlParameter("@REPLY_FILENAME", System.IO.Path.GetFileName(sPathToKVITOK.Trim)))
            ' @REPLY is left out entirely when the file content is not being saved.
            If chkSaveKvitok.Checked Then
                cmd.Parameters.Add(New SqlParameter("@REPLY", Param))
            End If
            cmd.Parameters.Add(New SqlParameter("@UID", BCCAS.Current.User.UID))
            cmd.ExecuteNonQuery()
            RC = CType(cmd.Parameters.Item("@RC").Value(), Integer)

            ' Codes 10 and 15 each show their own message. Any other non-zero code returns False
            ' without a message.
            Select Case RC
                Case 0 ' Запись успешно обновлена
                    SaveUV = True
                Case 10
                    MsgBox("Ошибка при обновлении информации об архивном файле." & Chr(13) + Chr(10) + "Обработка уведомления " + sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                Case 15
                    MsgBox("Архивный файл, ожидающий уведомления о принятии/непринятии - не найден в Журнале регистрации или не имеет статус «отправлен»." & Chr(13) + Chr(10) + "Обработка уведомления " + sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
            End Select

        Catch ex As Exception

            ' Any exception raised while opening or executing shows its full text and leaves the
            ' result False.
            MsgBox("Ошибка при коррекции информации в таблице U172_ES." & Chr(13) + Chr(10) & ex.ToString, MsgBoxStyle.Exclamation, Me.Text)

        Finally
            gConString.Close()

        End Try

Exit_Sub:
    End Function

    ''' <summary>
    ''' Locks the option groups and the save and close buttons, so nothing the loop depends on can
    ''' change while it runs.
    ''' </summary>
    Private Sub SetFormDisabled()
        'Очищаем таблицу и форму делаем блокированной во время загрузки
        gbKVITOK.Enabled = False : GbContent.Enabled = False : chkSaveKvitok.Enabled = False : GbUslOtbora.Enabled = False : GbADDForce.Enabled = False
        btnSaveKvitok.Enabled = False : btnClose.Enabled = False

    End Sub

    Private Sub SetFormEnabled()
        'Форма разблокируется
        gbKVITOK.Enabled = True : GbContent.Enabled = True : chkSaveKvitok.Enabled = True : GbUslOtbora.Enabled = True : GbADDForce.Enabled = True
        ' Re-enables save by the same rule FillGrid uses: the view has rows and the user is not in
        ' audit mode.
        btnSaveKvitok.Enabled = GridDocCount > 0 AndAlso Not BCCAS.Current.User.IsAUDIT : btnClose.Enabled = True
    End Sub

    ''' <summary>
    ''' Ticks every visible row that passes CheckFillCurRow and leaves incomplete rows unchanged,
    ''' then restores the current row.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim row As Integer
        Dim i As Integer
        row = GridDoc.CurrentRowIndex
        For i = 0 To GridDocCount - 1
            ' A fresh Msg is made for each row and then discarded, so bulk selection shows no
            ' messages.
            Dim Msg As String = ""
            If CheckFillCurRow(i, Msg) Then
                GridDoc.Item(i, 0) = True
            End If
        Next
        GridDoc.CurrentRowIndex = row
    End Sub

    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        Dim row As Integer
        Dim i As Integer
        row = GridDoc.CurrentRowIndex
        ' Clears column 0, the tick column, on every visible row; rows hidden by the filter are
        ' not touched.
        For i = 0 To GridDocCount - 1
            GridDoc.Item(i, 0) = False
        Next
        GridDoc.CurrentRowIndex = row
    End Sub

    ''' <summary>
    ''' Opens the folder dialog at the current folder when it exists. After OK with a non-empty
    ''' choice it stores the path and reloads the grid; Cancel leaves everything as it was.
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim DirPath As String = TbPath.Text.Trim
        If DirPath.Length > 0 Then
            If DirPath.Substring(DirPath.Length - 1, 1) = "\" Then
                DirPath = DirPath.Substring(0, DirPath.Length - 1)
            End If
            Try
                'Проверка наличия последнего выбранного каталога
                If Dir(DirPath, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = DirPath
                End If
            Catch ex As Exception
            End Try
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                TbPath.Text = FolderBrowserDialog1.SelectedPath
                Call FillGrid(TbPath.Text)
            End If
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Clears all four date boxes and then goes through btnSelect_Click, which validates again and
    ''' reloads with no date filter.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbDATE_ARJ_BEG.Text = ""
        tbDATE_ARJ_END.Text = ""
        tbDATE_UV_BEG.Text = ""
        tbDATE_UV_END.Text = ""
        Call btnSelect_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Validates the folder and both date ranges before a reload. It focuses the offending control
    ''' and returns False on the first problem. A range is checked only when both of its ends are
    ''' filled, by comparing the values returned by Common.FormatDateForEqual.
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

        If (tbDATE_ARJ_BEG.Text.Trim.Length <> 0 And tbDATE_ARJ_END.Text.Trim.Length <> 0) Then
            If Common.FormatDateForEqual(tbDATE_ARJ_BEG.Text) > Common.FormatDateForEqual(tbDATE_ARJ_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_ARJ_BEG.Focus()
                Exit Function
            End If
        End If

        If (tbDATE_UV_BEG.Text.Trim.Length <> 0 And tbDATE_UV_END.Text.Trim.Length <> 0) Then
            If Common.FormatDateForEqual(tbDATE_UV_BEG.Text) > Common.FormatDateForEqual(tbDATE_UV_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_UV_BEG.Focus()
                Exit Function
            End If
        End If

        CheckUslOtbora = True

    End Function

    ''' <summary>
    ''' Reloads the grid only when CheckUslOtbora accepts the folder and the date ranges; otherwise
    ''' the current list stays as it is.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        If CheckUslOtbora() Then
            'Заполняем GRID уведомлений о принятии/непринятии архивных файлов
            Call FillGrid(TbPath.Text)
        End If

    End Sub

    ''' <summary>
    ''' Builds the full path of the current row's notice file and passes it, with the form handle,
    ''' to ShowByViewerFromReestr. Nothing happens when the file-name cell is empty.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim FileName As String = ""
        If GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim.Length > 0 Then
            FileName = TbPath.Text.Trim + "\" + GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim
            ShowByViewerFromReestr(FileName, Me.Handle, False)
        End If
    End Sub

    ''' <summary>
    ''' Menu items copy the enabled state of their buttons, so the menu obeys the same row-count and
    ''' audit rules. The colour item's caption shows the action the next click will take.
    ''' </summary>
    Private Sub CntMnu172_KVITOK_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CntMnu172U_KVIT.Popup
        MnuPrint.Enabled = btnPrint.Enabled
        MnuSaveKvitok.Enabled = btnSaveKvitok.Enabled
        MnuColor.Enabled = True
        If Priz_Color = False Then
            MnuColorOff.Text = "Включить"
        Else
            MnuColorOff.Text = "Отключить"
        End If
    End Sub

    Private Sub MnuShowLeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuShowLeg.Click
        ' The legend form is shown modally and blocks this form until it is closed.
        Dim FrmLeg As New FrmLegenda4512U_KVIT
        FrmLeg.ShowDialog()
    End Sub

    Private Sub MnuColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        Priz_Color = Not Priz_Color
        ' The column styles keep the flag they were built with, so each gets the new one; the
        ' list and its ticks stay as they are.
        For Each cs As DataGridColumnStyle In ts.GridColumnStyles
            If TypeOf cs Is ClsStyle4512U_UV Then CType(cs, ClsStyle4512U_UV).Style4512U_UV("STATUS_CHECK", GridDoc, Priz_Color)
        Next
        GridDoc.Refresh()
    End Sub

    ''' <summary>
    ''' The new-folder box is editable only with the move option. When the option is chosen and the
    ''' box is empty, it gets today's date in dd.MM.yyyy form as a default name; turning the option
    ''' off clears the box.
    ''' </summary>
    Private Sub rbMoveKVIT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbMoveKVIT.CheckedChanged
        tbNewDirectory.Enabled = rbMoveKVIT.Checked
        If rbMoveKVIT.Checked = True And tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = Format(Date.Now, "dd.MM.yyyy")
        End If
        If rbMoveKVIT.Checked = False Then
            tbNewDirectory.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' FiltrFileName runs on every change to the new-folder name.
    ''' </summary>
    Private Sub tbNewDirectory_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        Call FiltrFileName(tbNewDirectory)
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order, wrapping at the end, instead of being
    ''' passed to the box.
    ''' </summary>
    Private Sub tbD_ES_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_ARJ_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Each date box runs FiltrInputDate on every text change.
    ''' </summary>
    Private Sub tbD_ES_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_END.TextChanged
        Call FiltrInputDate(tbDATE_ARJ_END)
    End Sub

    Private Sub tbD_ES_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_ARJ_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_REPLY_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_UV_BEG.TextChanged
        Call FiltrInputDate(tbDATE_UV_BEG)
    End Sub

    Private Sub tbD_REPLY_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_UV_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the last date box sends focus back to the first one, closing the keyboard cycle.
    ''' </summary>
    Private Sub tbD_REPLY_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_UV_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_ARJ_BEG.Focus()
        End If
    End Sub

    Private Sub tbD_REPLY_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_UV_END.TextChanged
        Call FiltrInputDate(tbDATE_UV_END)
    End Sub

    Private Sub tbD_ES_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_BEG.TextChanged
        Call FiltrInputDate(tbDATE_ARJ_BEG)
    End Sub

    ''' <summary>
    ''' Each date box is passed to FormatInputDate with True when it loses focus.
    ''' </summary>
    Private Sub tbD_ES_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_BEG.LostFocus
        FormatInputDate(tbDATE_ARJ_BEG, True)
    End Sub

    Private Sub tbD_ES_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_END.LostFocus
        FormatInputDate(tbDATE_ARJ_END, True)
    End Sub

    Private Sub tbD_REPLY_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_UV_BEG.LostFocus
        FormatInputDate(tbDATE_UV_BEG, True)
    End Sub

    Private Sub tbD_REPLY_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_UV_END.LostFocus
        FormatInputDate(tbDATE_UV_END, True)
    End Sub

    ''' <summary>
    ''' Enter on the checkbox also returns focus to the first date box.
    ''' </summary>
    Private Sub chkSaveKvitok_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSaveKvitok.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_ARJ_BEG.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Context-menu items act through PerformClick, so they follow the same checks as the buttons.
    ''' </summary>
    Private Sub MnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrint.Click
        btnPrint.PerformClick()
    End Sub

    Private Sub MnuSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveKvitok.Click
        btnSaveKvitok.PerformClick()
    End Sub

End Class

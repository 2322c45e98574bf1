' Lists XML notification files whose names begin with "UVPSEI" from a chosen directory, checks
' their mandatory tags, and lets the user mark which ones to accept. Accepted notifications are
' written to the database through the stored procedure U4512_ESVT_UPDATE_KVIT, and the file is
' then moved into a subfolder or deleted. FillGrid rebuilds the DataTable, applies the date filter
' and rebuilds the table style. Check, UpdateU4512_ESVT and SaveUV then run in that order on the
' rows the user marked, and FillGrid runs again at the end. The table style, its column count and
' the visible row count are shared state, and FillGrid must set them before any grid lookup by
' column name.
Imports System.Data.SqlTypes 'подключение пространства имен для работы с null
Imports System.Xml
Imports System.IO
Imports BCCAS.Data
Imports System.Data.SqlClient



Public Class Frm4512U_ESVT_ARJ_KVIT
    ''' <summary>
    ''' The single table style is rebuilt from scratch by every FillGrid. Every lookup by column
    ''' name passes it to TSGrids.GetColNumberByName together with tsColumnsCount. SELECT_FLAG is
    ''' the first table column, so its style is added first, and the click handlers address the
    ''' checkbox directly as column 0.
    ''' </summary>
    Private ts As New DataGridTableStyle
    ''' <summary>
    ''' FillGrid resets this to zero and adds one for each column style it adds. With the ten
    ''' columns built there, it ends at 10.
    ''' </summary>
    Private tsColumnsCount As Integer = 0 'количество колонок в таблицы
    ''' <summary>
    ''' Holds the number of rows visible through the filtered DataView, not the number of files
    ''' read. Every loop over grid rows uses it as its upper bound, and it is zero when no directory
    ''' is set.
    ''' </summary>
    Private GridDocCount As Integer = 0 'количество строк в таблице 4512U_ESVT
    ''' <summary>
    ''' Check sets this just before saving. UpdateU4512_ESVT uses it as the "out of" figure in the
    ''' progress text, and the save handler uses it in the summary message.
    ''' </summary>
    Private intCountSelectKVITOK As Integer 'переменная для хранения количества выбранных для приёма уведомлений, чтобы выводить сообщение о приёме
    ''' <summary>
    ''' FillGrid passes this to every text column style. The context menu flips it and changes its
    ''' own item text to match.
    ''' </summary>
    Private Priz_Color As Boolean = True 'переменная для хранения состояния признака раскраски

#Region "Формирование формы"
    ''' <summary>
    ''' Takes the directory from the global setting and strips one trailing backslash, so "C:\UV\"
    ''' becomes "C:\UV" before the path is later joined with "\" and a file name. An empty setting
    ''' leaves the grid unfilled. A setting that does not exist shows a warning and disables the
    ''' action buttons.
    ''' </summary>
    Private Sub Frm4512_KVIT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'инициализация признака расцветки строк
        Priz_Color = True

        TbPath.Text = Common.gPathToESC4512U_UVED.Trim

        If TbPath.Text.Length > 0 Then
            If TbPath.Text.Substring(TbPath.Text.Length - 1, 1) = "\" Then TbPath.Text = TbPath.Text.Substring(0, TbPath.Text.Length - 1)

            If Not Directory.Exists(TbPath.Text) Then
                MsgBox("Указан не существующий путь к каталогу с уведомлениями о принятии/непринятии архивных файлов.", MsgBoxStyle.Exclamation, Me.Text)
                btnSelectAll.Enabled = False
                btnUnSelectAll.Enabled = False
                btnPrint.Enabled = False
                btnSaveKvitok.Enabled = False
            Else
                'Заполнение грида информацией из файлов
                FillGrid(TbPath.Text)
            End If
        End If

        ' If this changes the radio button's state, rbMoveKVIT_CheckedChanged runs. It enables the
        ' folder box and fills it with today's date as a default folder name, which Check relies
        ' on in move mode.
        Me.chkSaveKvitok.Checked = True
        Me.rbMoveKVIT.Checked = True

        tbDATE_ARJ_BEG.Focus()
        Common.SetLabelsBold(Me)

    End Sub
    ''' <summary>
    ''' Runs Check first. The form is then disabled for the whole run, because UpdateU4512_ESVT
    ''' calls Application.DoEvents and the user could otherwise start a second save or close the
    ''' form in the middle of it.
    ''' </summary>
    Private Sub btnSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveKvitok.Click
        Dim cntUpdateOK As Integer = 0

        If Check() Then
            'запрет действий с формой
            SetFormDisabled()

            ' The function returns True only when every selected row was saved. Otherwise
            ' cntUpdateOK gives the partial count. For example, with 5 rows marked and 3 saved,
            ' the second message reports 3 out of 5.
            If UpdateU4512_ESVT(cntUpdateOK) Then
                MsgBox("Приём уведомлений осуществлён успешно.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Приём уведомлений осуществлён, успешно обработано " & cntUpdateOK.ToString & " из " & intCountSelectKVITOK.ToString & " выбранных уведомлений.", MsgBoxStyle.Information, Me.Text)
            End If

            'разрешение действий с формой
            SetFormEnabled()
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Counts the marked rows among the GridDocCount visible rows and stores that count for later
    ''' messages. It fails when nothing is marked, or when move mode is chosen with no folder name.
    ''' The result stays False unless the final branch is reached.
    ''' </summary>
    Private Function Check() As Boolean
        Dim i As Integer
        Dim cntSel As Integer = 0

        Check = False
        For i = 0 To GridDocCount - 1 Step 1
            ' Compares the cell's Object value with True through late binding. Each row whose
            ' checkbox is set adds one to the count.
            If GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then cntSel += 1
        Next

        intCountSelectKVITOK = cntSel

        If cntSel = 0 Then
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
    ''' Rebuilds the whole list from disk on every call. All action buttons are disabled first and
    ''' are turned back on at the end only if the filtered view has rows. The steps are: define the
    ''' table, scan and parse the files, apply the date filter, build the column styles.
    ''' </summary>
    Private Sub FillGrid(ByVal strDirPath As String)
        Dim dsRZL As New DataSet
        Dim tbRZL As New DataTable("FILE_INFO")
        Dim column As DataColumn
        Dim row As DataRow
        Dim strFilter As String = ""
        Dim dtvFileInfo As New DataView

        'очистка грида
        Me.btnSelectAll.Enabled = False
        Me.btnUnSelectAll.Enabled = False

        Me.btnSaveKvitok.Enabled = False
        Me.btnPrint.Enabled = False

        Me.LbCount.Text = ""

        GridDocCount = 0

        ' When the path is blank, the method takes the Else branch. It clears the DataSource and
        ' returns with the buttons still disabled.
        If strDirPath.Trim.Length > 0 Then
            'создание таблицы
            column = New DataColumn
            column.DataType = System.Type.GetType("System.Boolean")
            column.ColumnName = "SELECT_FLAG"
            column.AutoIncrement = False
            column.Caption = "SELECT_FLAG"
            column.ReadOnly = False
            column.Unique = False
            tbRZL.Columns.Add(column)

            column = New DataColumn
            column.DataType = System.Type.GetType("System.String")
            column.ColumnName = "FileName"
            column.AutoIncrement = False
            column.Caption = "FileName"
            column.ReadOnly = False
            column.Unique = False
            tbRZL.Columns.Add(column)

            column = New DataColumn
            column.DataType = System.Type.GetType("System.String")
            column.ColumnName = "ARH"
            column.AutoIncrement = False
            column.Caption = "ARH"
            column.ReadOnly = False
            column.Unique = False
            tbRZL.Columns.Add(column)

            column = New DataColumn
            column.DataType = System.Type.GetType("System.String")
            column.ColumnName = "STATUS_CHECK"
            column.AutoIncrement = False
            column.Caption = "STATUS_CHECK"
            column.ReadOnly = False
            column.Unique = False
            tbRZL.Columns.Add(column)

            column = New DataColumn
            column.DataType = System.Type.GetType("System.DateTime")
            column.ColumnName = "DATE_ARH"
            column.AutoIncrement = False
            column.Caption = "DATE_ARH"
            column.ReadOnly = False
            column.Unique = False
            tbRZL.Columns.Add(column)

            column = New DataColumn
            column.DataType = System.Type.GetType("System.DateTime")
            column.ColumnName = "DATE_UV"
            column.AutoIncrement = False
            column.Caption = "DATE_UV"
            column.ReadOnly = False
            column.Unique = False
            tbRZL.Columns.Add(column)

            column = New DataColumn
            column.DataType = System.Type.GetType("System.String")
            column.ColumnName = "TIME_UV"
            column.AutoIncrement = False
            column.Caption = "TIME_UV"
            column.ReadOnly = False
            column.Unique = False
            tbRZL.Columns.Add(column)

            column = New DataColumn
            column.DataType = System.Type.GetType("System.String")
            column.ColumnName = "SIZE_ARH"
            column.AutoIncrement = False
            column.Caption = "SIZE_ARH"
            column.ReadOnly = False
            column.Unique = False
            tbRZL.Columns.Add(column)

            column = New DataColumn
            column.DataType = System.Type.GetType("System.String")
            column.ColumnName = "OPER"
            column.AutoIncrement = False
            column.Caption = "OPER"
            column.ReadOnly = False
            column.Unique = False
            tbRZL.Columns.Add(column)

            column = New DataColumn
            column.DataType = System.Type.GetType("System.String")
            column.ColumnName = "TEL_OPER"
            column.AutoIncrement = False
            column.Caption = "TEL_OPER"
            column.ReadOnly = False
            column.Unique = False
            tbRZL.Columns.Add(column)

            dsRZL.Tables.Add(tbRZL)

            'проходим по всем файлам в каталоге, заполняя таблицу
            Dim di As New IO.DirectoryInfo(strDirPath)
            Dim aryFi As IO.FileInfo()
            Dim fi As IO.FileInfo

            Dim _boolFileRead As Boolean
            Dim cntAll As Integer = -1
            Dim strValue As String = ""
            ' Stays False until the user answers No to an unreadable-file prompt. After that,
            ' further unreadable files are skipped without a prompt. Cancel ends the scan, but
            ' rows already added remain.
            Dim bAskAboutAllCheckXML As Boolean = False
            Dim result As System.Windows.Forms.DialogResult

            ' Only file names of at least six characters are tested for the "UVPSEI" prefix. The
            ' length check stops Substring from throwing on short names such as "a.xml".
            aryFi = di.GetFiles()

            For Each fi In aryFi
                If fi.Name.ToString.Trim.Length >= 6 AndAlso fi.Name.ToString.Trim.Substring(0, 6) = "UVPSEI" Then
                    _boolFileRead = False

                    ' A plain load checks that the file is well-formed XML. A file that fails here
                    ' gets no row at all.
                    Try
                        Dim XMLDOC As New Xml.XmlDocument

                        XMLDOC.Load(fi.FullName)

                        _boolFileRead = True
                    Catch ex As Exception
                        If bAskAboutAllCheckXML = False Then
                            result = System.Windows.Forms.MessageBox.Show("Ошибка! Невозможно прочитать XML-файл уведомления" & Chr(13) & Chr(10) & fi.Name & Chr(13) & Chr(10) & "Возможно, XML-файл уведомления поврежден или содержит КА (код аутентификации)." & Chr(13) & Chr(10) & "В этом случае проведите процедуру аутентификации уведомления c помощью СКЗИ." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Продолжить формировать сообщения о неудачных попытках чтения XML-файлов?", Me.Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                            If result = System.Windows.Forms.DialogResult.Cancel Then
                                Exit For
                            ElseIf result = System.Windows.Forms.DialogResult.No Then
                                bAskAboutAllCheckXML = True
                            End If
                        End If
                    End Try

                    If _boolFileRead = True Then
                        cntAll = cntAll + 1

                        ' Each row starts out marked. A mandatory tag that is empty or badly
                        ' formatted clears the mark, but the row is still added so the user can
                        ' see it. A mandatory tag that is missing altogether makes GetValueFromXML
                        ' clear _boolFileRead, and that drops the row.
                        row = tbRZL.NewRow()
                        row.Item("SELECT_FLAG") = True
                        row.Item("FileName") = fi.Name.ToString.Trim

                        'Имя архивного файла (тэг <ARH>)
                        strValue = GetValueFromXML(fi.FullName, "ARH", _boolFileRead)
                        If strValue.Trim.Length > 0 Then
                            row.Item("ARH") = strValue
                        Else
                            row.Item("SELECT_FLAG") = False
                        End If

                        'Статус архивного файла (тэг <REZ_ARH>)
                        strValue = GetValueFromXML(fi.FullName, "REZ_ARH", _boolFileRead)
                        If strValue.Trim.Length > 0 Then
                            row.Item("STATUS_CHECK") = strValue
                        Else
                            row.Item("SELECT_FLAG") = False
                        End If

                        'Дата формирования архивного файла (тэг <DATE_ARH>)
                        strValue = GetValueFromXML(fi.FullName, "DATE_ARH", _boolFileRead)
                        ' GetValueFromXML has already run the value through
                        ' Common.ChangeSepDateToDot. The value is converted to a Date only when
                        ' Common.CheckDatDDMMYYYY accepts it. Otherwise the cell stays DBNull and
                        ' the row is unmarked, and CheckFillCurRow later treats that blank cell as
                        ' missing.
                        If strValue.Trim.Length > 0 Then
                            'проверка на корректность логики
                            If (Common.CheckDatDDMMYYYY(strValue)) Then
                                row.Item("DATE_ARH") = Common.Convert_DDdotMMdotYYYY_To_Date(Common.SetDotForDate(strValue))
                            Else
                                row.Item("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <DATE_ARH> в файле " & fi.FullName & " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            row.Item("SELECT_FLAG") = False
                        End If

                        'Дата формирования уведомления (тэг <DATE_UV>)
                        strValue = GetValueFromXML(fi.FullName, "DATE_UV", _boolFileRead)
                        ' Uses the same rule as DATE_ARH. A rejected value leaves DBNull, and the
                        ' row cannot be marked by hand later on.
                        If strValue.Trim.Length > 0 Then
                            'проверка на корректность логики
                            If (Common.CheckDatDDMMYYYY(strValue)) Then
                                row.Item("DATE_UV") = Common.Convert_DDdotMMdotYYYY_To_Date(Common.SetDotForDate(strValue))
                            Else
                                row.Item("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <DATE_UV> в файле " & fi.FullName & " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            row.Item("SELECT_FLAG") = False
                        End If

                        'Время формирования уведомления (тэг <TIME_UV>), формат ЧЧ:ММ:СС.
                        strValue = GetValueFromXML(fi.FullName, "TIME_UV", _boolFileRead)
                        ' The value is stored as text after Common.SetColonForDate.
                        ' UpdateU4512_ESVT later reads characters 0–1, 3–4 and 6–7 as hours,
                        ' minutes and seconds, so the stored text must keep the HH:MM:SS layout.
                        If strValue.Trim.Length > 0 Then
                            'проверка на корректность логики
                            If (Common.CheckTimeHHMMSS(strValue)) Then
                                row.Item("TIME_UV") = Common.SetColonForDate(strValue)
                            Else
                                row.Item("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <TIME_UV> в файле " & fi.FullName & " не соответствует формату ЧЧ:ММ:СС.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            row.Item("SELECT_FLAG") = False
                        End If

                        'Размер архивного файла в байтах (тэг <SIZE_ARH>)
                        strValue = GetValueFromXML(fi.FullName, "SIZE_ARH", _boolFileRead)
                        ' The size stays a string. It is only checked to contain digits and is
                        ' never converted to a number.
                        If strValue.Trim.Length > 0 Then
                            'проверка на корректность логики
                            If (Common.CheckNumberOnly(strValue)) Then
                                row.Item("SIZE_ARH") = strValue
                            Else
                                row.Item("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <SIZE_ARH> в файле " & fi.FullName & " не целочисленное.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            row.Item("SELECT_FLAG") = False
                        End If

                        'идентификатор оператора (тэг <OPER>)
                        Dim OptionalTagOK As Boolean = True
                        strValue = GetValueFromXML(fi.FullName, "OPER", OptionalTagOK)
                        If strValue.Trim.Length > 0 Then row.Item("OPER") = strValue

                        'Телефон оператора (тэг <TEL_OPER>)
                        strValue = GetValueFromXML(fi.FullName, "TEL_OPER", OptionalTagOK)
                        If strValue.Trim.Length > 0 Then row.Item("TEL_OPER") = strValue

                        ' The flag may have been cleared by any of the six mandatory-tag lookups
                        ' above. If it was, the file is left out of the grid.
                        If _boolFileRead = True Then
                            tbRZL.Rows.Add(row)
                        End If
                    End If

                End If
            Next

            ' The grid is bound to the raw table first, and then rebound below to its DefaultView
            ' once the filter is set.
            GridDoc.TableStyles.Clear()
            GridDoc.DataSource = dsRZL.Tables(0)

            'применяем фильтр на таблицу с данными для отображения
            dtvFileInfo = dsRZL.Tables(0).DefaultView
            'установка условий отбора в случае их задания
            If tbDATE_ARJ_BEG.Text.Trim.Length > 0 Then strFilter = " DATE_ARH >= '" & Common.Convert_DDdotMMdotYYYY_To_Date(tbDATE_ARJ_BEG.Text.Trim).ToString & "'"
            If tbDATE_ARJ_END.Text.Trim.Length > 0 Then
                If strFilter.Trim.Length > 0 Then strFilter = strFilter & "and "
                strFilter = strFilter & " DATE_ARH <= '" & Common.Convert_DDdotMMdotYYYY_To_Date(tbDATE_ARJ_END.Text.Trim).ToString & "'"
            End If
            If tbDATE_UV_BEG.Text.Trim.Length > 0 Then
                If strFilter.Trim.Length > 0 Then strFilter = strFilter & "and "
                strFilter = strFilter & " DATE_UV >= '" & Common.Convert_DDdotMMdotYYYY_To_Date(tbDATE_UV_BEG.Text.Trim).ToString & "'"
            End If
            If tbDATE_UV_END.Text.Trim.Length > 0 Then
                If strFilter.Trim.Length > 0 Then strFilter = strFilter & "and "
                strFilter = strFilter & " DATE_UV <= '" & Common.Convert_DDdotMMdotYYYY_To_Date(tbDATE_UV_END.Text.Trim).ToString & "'"
            End If

            ' Rows outside the range are hidden, not removed. GridDocCount and all later row loops
            ' therefore see only the visible rows.
            dtvFileInfo.RowFilter = strFilter

            GridDoc.DataSource = dtvFileInfo

            'настройка таблицы
            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = False
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ts.MappingName = "FILE_INFO"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19 'размер строки в пикселях

            GridDocCount = dtvFileInfo.Count

            ' Shows "current / total". The third of 12 visible rows gives "3 / 12", and an empty
            ' view gives "0 / 0".
            Me.LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString.ToString

            Dim count As Integer = 0
            count = dsRZL.Tables(0).Columns.Count - 1
            ' Each pass creates both a text style and a bool column and uses only the one its Case
            ' branch needs. A table column with no Case branch would get no style and would not be
            ' shown.
            For i As Integer = 0 To count
                Dim sn As New ClsStyle4512U_UV

                'дополнительные настройки столбца в соответствии с настройками задания стилей колонок

                sn.Style4512U_UV("STATUS_CHECK", GridDoc, Priz_Color)

                Dim cb As New DataGridBoolColumn
                'определение стиля каждой колонки
                sn.ReadOnly = True
                sn.NullText = ""
                sn.Alignment = HorizontalAlignment.Left

                ' The checkbox column itself is set editable, but the style as a whole is
                ' read-only. Marking rows is done by GridDoc_Click and the select buttons, which
                ' write the cell value directly.
                With cb
                    .ReadOnly = False
                    .NullText = ""
                    .Alignment = HorizontalAlignment.Center
                    .AllowNull = False
                End With
                'настройка заголовка и ширины столбцов
                Select Case dsRZL.Tables(0).Columns(i).ColumnName.Trim
                    Case "SELECT_FLAG"
                        With cb
                            .HeaderText = "Принять" & Chr(13) & Chr(10) & "уведомление"
                            .MappingName = "SELECT_FLAG"
                            .Width = 80
                            ts.GridColumnStyles.Add(cb)
                            tsColumnsCount += 1
                        End With
                    Case "FileName"
                        With sn
                            .HeaderText = "Имя" & Chr(13) & Chr(10) & "файла" & Chr(13) & Chr(10) & "с уведомлением"
                            .MappingName = "FileName"
                            .Width = 240
                            .Alignment = HorizontalAlignment.Left
                            ts.GridColumnStyles.Add(sn)
                            tsColumnsCount += 1
                        End With
                    Case "ARH"
                        With sn
                            .HeaderText = "Имя" & Chr(13) & Chr(10) & "архивного" & Chr(13) & Chr(10) & "файла"
                            .MappingName = "ARH"
                            .Width = 240
                            .Alignment = HorizontalAlignment.Left
                            ts.GridColumnStyles.Add(sn)
                            tsColumnsCount += 1
                        End With
                    Case "STATUS_CHECK"
                        With sn
                            .HeaderText = "Статус" & Chr(13) & Chr(10) & "архивного" & Chr(13) & Chr(10) & "файла"
                            .MappingName = "STATUS_CHECK"
                            .Width = 120
                            .Alignment = HorizontalAlignment.Left
                            ts.GridColumnStyles.Add(sn)
                            tsColumnsCount += 1
                        End With
                    Case "DATE_ARH"
                        With sn
                            .HeaderText = "Дата" & Chr(13) & Chr(10) & "формирования" & Chr(13) & Chr(10) & "архивного файла"
                            .MappingName = "DATE_ARH"
                            .Width = 120
                            .Alignment = HorizontalAlignment.Center
                            ' Dates are shown as dd.MM.yyyy, the same form the filter boxes and
                            ' the tags use.
                            .Format = "dd.MM.yyyy"
                            ts.GridColumnStyles.Add(sn)
                            tsColumnsCount += 1
                        End With
                    Case "DATE_UV"
                        With sn
                            .HeaderText = "Дата" & Chr(13) & Chr(10) & "формирования" & Chr(13) & Chr(10) & "уведомления"
                            .MappingName = "DATE_UV"
                            .Width = 120
                            .Alignment = HorizontalAlignment.Center
                            .Format = "dd.MM.yyyy"
                            ts.GridColumnStyles.Add(sn)
                            tsColumnsCount += 1
                        End With
                    Case "TIME_UV"
                        With sn
                            .HeaderText = "Время" & Chr(13) & Chr(10) & "формирования" & Chr(13) & Chr(10) & "уведомления"
                            .MappingName = "TIME_UV"
                            .Width = 120
                            .Alignment = HorizontalAlignment.Center
                            ts.GridColumnStyles.Add(sn)
                            tsColumnsCount += 1
                        End With
                    Case "SIZE_ARH"
                        With sn
                            .HeaderText = "Размер" & Chr(13) & Chr(10) & "архивного файла" & Chr(13) & Chr(10) & "в байтах"
                            .MappingName = "SIZE_ARH"
                            .Width = 120
                            .Alignment = HorizontalAlignment.Center
                            ts.GridColumnStyles.Add(sn)
                            tsColumnsCount += 1
                        End With
                    Case "OPER"
                        With sn
                            .HeaderText = "Идентификатор" & Chr(13) & Chr(10) & "оператора"
                            .MappingName = "OPER"
                            .Width = 120
                            .Alignment = HorizontalAlignment.Left
                            ts.GridColumnStyles.Add(sn)
                            tsColumnsCount += 1
                        End With
                    Case "TEL_OPER"
                        With sn
                            .HeaderText = "Телефон" & Chr(13) & Chr(10) & "оператора"
                            .MappingName = "TEL_OPER"
                            .Width = 120
                            .Alignment = HorizontalAlignment.Left
                            ts.GridColumnStyles.Add(sn)
                            tsColumnsCount += 1
                        End With
                End Select

            Next

            ' The styles are cleared again so that only the freshly built style applies to the
            ' grid.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()
        Else
            GridDocCount = 0
            GridDoc.DataSource = Nothing

            Exit Sub
        End If

        ' The action buttons are enabled only when at least one row passes the date filter.
        If dtvFileInfo.Count > 0 Then
            Me.btnSelectAll.Enabled = True
            Me.btnUnSelectAll.Enabled = True

            Me.btnSaveKvitok.Enabled = True
            Me.btnPrint.Enabled = True
        Else
            Me.btnSelectAll.Enabled = False
            Me.btnUnSelectAll.Enabled = False

            Me.btnSaveKvitok.Enabled = False
            Me.btnPrint.Enabled = False
        End If

        ' Audit users can browse and print, but the accept button is always disabled for them.
        If BCCAS.Current.User.IsAUDIT = True Then Me.btnSaveKvitok.Enabled = False

    End Sub
    ''' <summary>
    ''' Parses the whole file again on each call. The DataSet schema read, the DataSet data read and
    ''' the XmlDocument load must all succeed. The tag is looked up only as a direct child of the
    ''' root element UV. CheckXML is only ever set to False here, never to True, so callers must
    ''' start it as True. The function returns "" whenever no value is taken.
    ''' </summary>
    Private Function GetValueFromXML(ByVal XmlFile As String, ByVal Tag As String, ByRef CheckXML As Boolean) As String
        Dim XXXDS As New DataSet
        Dim XMLDOC As New XmlDocument    'объявляется ХМК документ
        Dim XMLROOT As Xml.XmlNode 'рут
        Dim strValue As String = ""

        GetValueFromXML = ""

        Try 'проверка на корректный ХМК файл
            XXXDS.ReadXmlSchema(XmlFile)
            XXXDS.ReadXml(XmlFile)
            XMLDOC.Load(XmlFile)
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать XML-файл " & XmlFile & Chr(13) & Chr(10) & _
                   ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            XXXDS.Clear()
            CheckXML = False

            Exit Function
        End Try

        Try
            'если файл корректен, то получаем нужный тэг
            XMLROOT = XMLDOC.SelectSingleNode("UV/" & Tag)

            ' A missing tag shows a message and clears CheckXML, so in FillGrid a missing
            ' mandatory tag removes the file from the list.
            If XMLROOT Is Nothing Then
                MsgBox("Ошибка! Не найден тэг <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                CheckXML = False
            Else
                ' The six mandatory tags get an empty-value message, and an empty value returns ""
                ' without touching CheckXML. Date tags also have their separators changed to dots.
                ' Any other tag, such as OPER or TEL_OPER, is returned trimmed, even when it is
                ' empty, with no message.
                Select Case Tag
                    Case "REZ_ARH"
                        If XMLROOT.InnerText.Trim.Length > 0 Then
                            strValue = XMLROOT.InnerText.Trim
                            GetValueFromXML = strValue
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "DATE_ARH"
                        If XMLROOT.InnerText.Trim.Length > 0 Then
                            strValue = XMLROOT.InnerText.Trim
                            GetValueFromXML = Common.ChangeSepDateToDot(strValue)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "DATE_UV"
                        If XMLROOT.InnerText.Trim.Length > 0 Then
                            strValue = XMLROOT.InnerText.Trim
                            GetValueFromXML = Common.ChangeSepDateToDot(strValue)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "TIME_UV"
                        If XMLROOT.InnerText.Trim.Length > 0 Then
                            strValue = XMLROOT.InnerText.Trim
                            GetValueFromXML = strValue
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "SIZE_ARH"
                        If XMLROOT.InnerText.Trim.Length > 0 Then
                            strValue = XMLROOT.InnerText.Trim
                            GetValueFromXML = strValue
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "ARH"
                        If XMLROOT.InnerText.Trim.Length > 0 Then
                            strValue = XMLROOT.InnerText.Trim
                            GetValueFromXML = strValue
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case Else
                        strValue = XMLROOT.InnerText.Trim
                        GetValueFromXML = strValue
                End Select
            End If
        Catch ex As Exception
            ' Any failure while looking up the node is also reported as an unreadable file and
            ' clears the flag.
            MsgBox("Ошибка! Невозможно прочитать выбранный XML-файл." & Chr(13) & Chr(10) & ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            CheckXML = False
        End Try

    End Function
    ''' <summary>
    ''' Refreshes the position counter whenever the current cell moves, using the same format as
    ''' FillGrid.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        Me.LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString.ToString
    End Sub
    ''' <summary>
    ''' Converts the mouse position to grid coordinates and reacts only to clicks in the checkbox
    ''' column on a data row; a header click gives Row -1 and is ignored. The mark flips only when
    ''' CheckFillCurRow finds all mandatory values, so rows with missing data cannot be marked.
    ''' </summary>
    Private Sub GridDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.Click
        'Возможность обработать сигнал от мыши - сделать выделение строки
        Dim pt As System.Drawing.Point
        pt = GridDoc.PointToClient(Control.MousePosition)

        Dim hti As DataGrid.HitTestInfo
        hti = GridDoc.HitTest(pt)

        ' CheckFillCurRow receives this prefix ByRef and appends one line for each missing field.
        Dim Msg As String = "В текущем уведомлении отсутствуют обязательные для заполнения поля:" & Chr(13) & Chr(10)

        If hti.Row >= 0 And hti.Column = 0 Then
            If CheckFillCurRow(hti.Row, Msg) Then
                GridDoc(hti.Row, 0) = Not CBool(GridDoc(hti.Row, 0))
            Else
                MsgBox(Msg & Chr(13) & Chr(10) & "Осуществить приём уведомления нельзя.", MsgBoxStyle.Exclamation, "Заполнение текущей записи")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tests five columns of one grid row by their displayed text. DBNull and empty strings both
    ''' count as missing. Every check runs, so all missing fields are listed together. For example,
    ''' a row with a rejected DATE_UV and no SIZE_ARH appends two lines and returns False.
    ''' STATUS_CHECK is not checked here.
    ''' </summary>
    Private Function CheckFillCurRow(ByVal CurRow As Integer, ByRef Msg As String) As Boolean
        CheckFillCurRow = True

        If GridDoc.Item(CurRow, TSGrids.GetColNumberByName(ts, tsColumnsCount, "ARH")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Наименование архивного файла" & Chr(13) & Chr(10)
        End If

        If GridDoc.Item(CurRow, TSGrids.GetColNumberByName(ts, tsColumnsCount, "DATE_ARH")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Дата формирования архивного файла" & Chr(13) & Chr(10)
        End If

        If GridDoc.Item(CurRow, TSGrids.GetColNumberByName(ts, tsColumnsCount, "DATE_UV")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Дата формирования уведомления" & Chr(13) & Chr(10)
        End If

        If GridDoc.Item(CurRow, TSGrids.GetColNumberByName(ts, tsColumnsCount, "TIME_UV")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Время формирования уведомления" & Chr(13) & Chr(10)
        End If

        If GridDoc.Item(CurRow, TSGrids.GetColNumberByName(ts, tsColumnsCount, "SIZE_ARH")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Размер архивного файла в байтах" & Chr(13) & Chr(10)
        End If

    End Function


#Region "Добавление записей в таблицу U4512_ESVT"
    ''' <summary>
    ''' Walks the visible rows in order and handles only the marked ones. For each, it maps the
    ''' status to a flag and builds the two dates, then calls SaveUV. On success it unmarks the row
    ''' and moves or deletes the file. A row that SaveUV rejects is skipped and the loop continues.
    ''' An unknown status or a file-system error ends the whole run, and rows saved before that stay
    ''' saved.
    ''' </summary>
    Private Function UpdateU4512_ESVT(ByRef CountOK As Integer) As Boolean

        Dim dsRZL As New DataSet
        Dim strPathToKVITOK As String
        Dim strPR_KVITOK As String = ""
        '1 - если принято
        '2 - если не принято. 
        Dim dD_ES As Date
        Dim dD_REPLY As Date
        Dim sT_REPLY As String
        Dim dD_ES_REPLY As Date
        Dim strPathToNewDirectory As String = ""
        Dim strKVITOK_FILENAME As String = ""
        Dim bolRetUpdate As Boolean = False
        Dim intCountSelect As Integer = 0


        ' The wait cursor is set here and restored only after the loop finishes normally.
        Windows.Forms.Cursor.Current = Cursors.WaitCursor


        'перебираем все выделенные в гриде уведомления
        For i As Integer = 0 To GridDocCount - 1
            If GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then
                intCountSelect = intCountSelect + 1

                strKVITOK_FILENAME = GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim
                strPathToKVITOK = TbPath.Text.Trim & "\" & strKVITOK_FILENAME

                'определяем признак приёма архивного файла по его статусу
                Select Case GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim
                    Case "не принят"
                        strPR_KVITOK = "2"

                    Case "принят"
                        strPR_KVITOK = "1"
                    Case Else
                        MsgBox("Статус архивного файла """ & GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim & """ не определен.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Exit Function
                End Select

                ' Keeps only the date part of the archive date before it is sent as @DATE_F.
                dD_ES = CDate(GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "DATE_ARH")))
                dD_ES = New Date(Year(dD_ES), Month(dD_ES), DateAndTime.Day(dD_ES))

                dD_REPLY = CDate(GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "DATE_UV")))
                sT_REPLY = CStr(GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "TIME_UV")))

                ' Joins the notification date with the time text. For "14:05:09", characters 0–1
                ' give 14, characters 3–4 give 05 and characters 6–7 give 09, so the notification
                ' date gets the time 14:05:09.
                dD_ES_REPLY = New Date(Year(dD_REPLY), Month(dD_REPLY), DateAndTime.Day(dD_REPLY), _
                                       CInt(sT_REPLY.ToString.Trim.Substring(0, 2)), CInt(sT_REPLY.ToString.Trim.Substring(3, 2)), CInt(sT_REPLY.ToString.Trim.Substring(6, 2)))


                If SaveUV(strPathToKVITOK, dD_ES, GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "ARH")).ToString.Trim, strPR_KVITOK, dD_ES_REPLY) Then
                    CountOK += 1

                    'уведомление обработано успешно
                    GridDoc(i, 0) = False
                    GridDoc.UnSelect(i)

                    'перенос файла с уведомлением в каталог
                    If rbMoveKVIT.Checked Then
                        'создание нового каталога (при необходимости)
                        If tbNewDirectory.Text.Trim.Length > 0 Then
                            strPathToNewDirectory = TbPath.Text.Trim & "\" & tbNewDirectory.Text.Trim

                            If Not Directory.Exists(strPathToNewDirectory) Then
                                Try
                                    Directory.CreateDirectory(strPathToNewDirectory)
                                Catch ex As Exception
                                    bolRetUpdate = False
                                    Beep()
                                    MsgBox("Ошибка при создании каталога " & Chr(13) & Chr(10) & strPathToNewDirectory & Chr(13) & Chr(10) & Chr(13) & Chr(10) & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                    Exit Function
                                End Try
                            End If
                        End If

                        ' Removes any earlier copy with the same name in the target folder. Any
                        ' error here, such as no such file, is ignored.
                        Try
                            Kill(strPathToNewDirectory & "\" & strKVITOK_FILENAME)
                        Catch ex As Exception

                        End Try

                        ' Copying and then deleting the source makes up the move. If the delete
                        ' fails, the file is left in both folders and the run stops.
                        Try
                            FileCopy(strPathToKVITOK, strPathToNewDirectory & "\" & strKVITOK_FILENAME)
                        Catch ex As Exception
                            bolRetUpdate = False
                            Beep()
                            MsgBox("Ошибка при копировании файла уведомления " & Chr(13) & Chr(10) & strKVITOK_FILENAME & Chr(13) & Chr(10) & "из каталога " & TbPath.Text.Trim & Chr(13) & Chr(10) & "в каталог   " & strPathToNewDirectory & Chr(13) & Chr(10) & Chr(13) & Chr(10) & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try

                        Try
                            Kill(strPathToKVITOK)
                        Catch ex As Exception
                            bolRetUpdate = False
                            Beep()
                            MsgBox("Ошибка при удалении файла уведомления " & Chr(13) & Chr(10) & strKVITOK_FILENAME & Chr(13) & Chr(10) & "из каталога " & TbPath.Text.Trim & Chr(13) & Chr(10) & Chr(13) & Chr(10) & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try

                    End If

                    'удаление файла с уведомлением
                    If rbDeleteKVIT.Checked Then
                        Try
                            Kill(strPathToKVITOK)
                        Catch ex As Exception
                            bolRetUpdate = False
                            Beep()
                            MsgBox("Ошибка при удалении файла уведомления " & Chr(13) & Chr(10) & strKVITOK_FILENAME & Chr(13) & Chr(10) & "из каталога " & TbPath.Text.Trim & Chr(13) & Chr(10) & Chr(13) & Chr(10) & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try

                    End If

                End If

                ' Shows how many marked rows have been reached so far, counting failed ones too.
                ' DoEvents lets the label repaint during the long loop.
                LbToolBar.Text = "Приём уведомлений: обработано " & intCountSelect.ToString & " из " & intCountSelectKVITOK.ToString & " выбранных для приёма уведомлений"
                Application.DoEvents()
            End If
        Next

        LbToolBar.Text = ""

        Windows.Forms.Cursor.Current = Cursors.Default

        ' Returns True only when every marked row was saved. For example, 4 reached and 4 saved
        ' gives True, and 4 reached and 3 saved gives False.
        If CountOK = intCountSelect Then bolRetUpdate = True
        UpdateU4512_ESVT = bolRetUpdate

        'Обновляем грид
        FillGrid(TbPath.Text)

    End Function

    Private Function SaveUV(ByVal sPathToKVITOK As String, ByVal dDATE_F As Date, ByVal sARJFILENAME As String, ByVal sPR_KVITOK As String, ByVal dD_REPLY As Date) As Boolean
        Dim dsRZL As New DataSet
        Dim bolRetUpdate As Boolean = False
        Dim intRC As Integer 'код возврата обновления U4512_ESVT
        ' The buffer starts as one zero byte and is replaced by the file contents only when saving
        ' them is enabled. It is sent only in that case.
        Dim bytBuff() As Byte = New Byte() {0}

        'загружаем файл-уведомление
        If chkSaveKvitok.Checked Then
            'проверка наличия файла с уведомлением
            If Not File.Exists(sPathToKVITOK) Then
                Beep()
                MsgBox("Указанный файл " & sPathToKVITOK & Chr(13) & Chr(10) & " с уведомлением не найден.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Function
            End If

            ' The buffer is sized to the file length and filled by one Read call. The stream is
            ' closed in Finally whether or not the read fails.
            Dim ArjFileStream As New IO.FileStream(sPathToKVITOK.Trim, IO.FileMode.OpenOrCreate, IO.FileAccess.Read)
            ReDim bytBuff(CInt(ArjFileStream.Length) - 1)

            Try
                ArjFileStream.Read(bytBuff, 0, CInt(ArjFileStream.Length))
            Catch ex As IO.IOException
                bytBuff = Nothing
                MsgBox("Ошибка при чтении файла с уведомлением:" & Chr(13) & Chr(10) & sPathToKVITOK.Trim & Chr(13) & Chr(10) & ex.Message & Chr(13) & Chr(10) & ex.Source.ToString, MsgBoxStyle.Exclamation, "Чтение файла с уведомлением.")
                Exit Function
            Finally
                ArjFileStream.Close()
            End Try
        End If

        Try
            'создаем подключение к БД
            Common.gConString.Open()

            Dim cmd As New SqlClient.SqlCommand

            'подготовка к вызову хранимой процедуры
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "U4512_ESVT_UPDATE_KVIT"
            cmd.Connection = Common.gConString

            ' @RC is declared as an Int output parameter, and its value is read after execution to
            ' choose the outcome.
            cmd.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))

            cmd.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))

            cmd.Parameters.Add(New SqlClient.SqlParameter("@DATE_F", dDATE_F))
            cmd.Parameters.Add(New SqlClient.SqlParameter("@ARJFILENAME", sARJFILENAME))
            cmd.Parameters.Add(New SqlClient.SqlParameter("@PR_KVITOK", sPR_KVITOK))
            cmd.Parameters.Add(New SqlClient.SqlParameter("@D_REPLY", dD_REPLY))
            ' Only the bare file name is stored, not the directory it came from.
            cmd.Parameters.Add(New SqlClient.SqlParameter("@REPLY_FILENAME", IO.Path.GetFileName(sPathToKVITOK.Trim)))
            If chkSaveKvitok.Checked Then cmd.Parameters.Add(New SqlClient.SqlParameter("@REPLY", bytBuff))
            cmd.Parameters.Add(New SqlClient.SqlParameter("@UID", BCCAS.Current.User.UID))

            'выполняем запрос
            cmd.ExecuteNonQuery()

            'получаем код возврата
            intRC = CInt(cmd.Parameters("@RC").Value)

            ' A return code of 10 or 15 leaves the result False, and the caller then skips moving
            ' or deleting the file.
            Select Case intRC
                Case 10
                    MsgBox("Ошибка при обновлении информации об архивном файле." & Chr(13) & Chr(10) & "Обработка уведомления " & sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function
                Case 15
                    MsgBox("Архивный файл, ожидающий уведомления о принятии/непринятии - не найден в Журнале регистрации или не имеет статус «отправлен»." & Chr(13) & Chr(10) & "Обработка уведомления " & sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function
                Case 0
                    bolRetUpdate = True
            End Select
        Catch ex As Exception
            MsgBox("Ошибка при коррекции информации в таблице U4512_ESVT." & Chr(13) & Chr(10) & ex.ToString, MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        Finally
            ' The shared connection is closed in Finally, including after the early exits in the
            ' Select and Catch blocks, so the next row can open it again.
            Common.gConString.Close()
        End Try

        SaveUV = bolRetUpdate
    End Function
#End Region

    ''' <summary>
    ''' Disables the input groups and the accept and close buttons while saving. SetFormEnabled
    ''' turns on the same set of controls again.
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
        btnSaveKvitok.Enabled = True

        btnClose.Enabled = True
    End Sub

#Region "Выделение записей"
    ''' <summary>
    ''' Marks every visible row that passes CheckFillCurRow and silently leaves the incomplete ones
    ''' unmarked. The message text built for the check is thrown away.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim intCurIndex As Integer = GridDoc.CurrentRowIndex

        For i As Integer = 0 To GridDocCount - 1 Step 1
            If CheckFillCurRow(i, "") Then
                GridDoc(i, 0) = True
            End If
        Next

        'не смещаем курсор на первую строку
        GridDoc.CurrentRowIndex = intCurIndex

    End Sub
    ''' <summary>
    ''' Unmarks every visible row without any checks and keeps the current row where it was.
    ''' </summary>
    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        Dim intCurIndex As Integer = GridDoc.CurrentRowIndex

        For i As Integer = 0 To GridDocCount - 1 Step 1
            GridDoc(i, 0) = False
        Next

        'не смещаем курсор на первую строку
        GridDoc.CurrentRowIndex = intCurIndex
    End Sub
#End Region

    ''' <summary>
    ''' Opens the folder dialog on the current path when that folder exists. Dir returns a non-empty
    ''' name only for an existing directory, and errors from that probe are ignored. Choosing a
    ''' folder fills the grid at once, without the checks CheckUslOtbora makes.
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim OPF As String

        'Выбор пути к папке
        OPF = TbPath.Text.Trim()
        If OPF.Length > 0 Then
            If OPF.Substring(OPF.Length - 1, 1) = "\" Then OPF = OPF.Substring(0, OPF.Length - 1)
            Try
                If Dir(OPF, FileAttribute.Directory).Trim.Length <> 0 Then FolderBrowserDialog1.SelectedPath = OPF
            Catch ex As Exception
            End Try
        End If

        If Me.FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso Me.FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
            Me.TbPath.Text = Me.FolderBrowserDialog1.SelectedPath
            FillGrid(TbPath.Text)
        End If

        'освобождение ресурсов, использованных папкой
        Me.FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Clears all four filter boxes and then runs the same check-and-refill path as the Select
    ''' button, so the whole list is shown.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbDATE_ARJ_BEG.Text = ""
        tbDATE_ARJ_END.Text = ""
        tbDATE_UV_BEG.Text = ""
        tbDATE_UV_END.Text = ""

        btnSelect_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Requires a path that exists. A date pair is compared only when both of its boxes are filled,
    ''' using Common.FormatDateForEqual values, and a start later than the end is rejected. Each
    ''' failure focuses the field that needs correcting.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean
        CheckUslOtbora = False

        'проверка наличия пути к каталогу с уведомлениями
        If TbPath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует путь к каталогу с уведомлениями о принятии/непринятии архивных файлов.", MsgBoxStyle.Exclamation, Me.Text)
            Me.BtnFolderBrowser.Focus()
            Exit Function
        End If

        'проверка наличия выбранного каталога с уведомлениями
        If Not Directory.Exists(TbPath.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с уведомлениями о принятии/непринятии архивных файлов.", MsgBoxStyle.Exclamation, Me.Text)
            Me.TbPath.Focus()
            Exit Function
        End If

        'проверка условий отбора 
        If tbDATE_ARJ_BEG.Text.Trim.Length <> 0 And tbDATE_ARJ_END.Text.Trim.Length <> 0 Then
            If Common.FormatDateForEqual(tbDATE_ARJ_BEG.Text) > Common.FormatDateForEqual(tbDATE_ARJ_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                Me.tbDATE_ARJ_BEG.Focus()
                Exit Function
            End If
        End If

        If tbDATE_UV_BEG.Text.Trim.Length <> 0 And tbDATE_UV_END.Text.Trim.Length <> 0 Then
            If Common.FormatDateForEqual(tbDATE_UV_BEG.Text) > Common.FormatDateForEqual(tbDATE_UV_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                Me.tbDATE_UV_BEG.Focus()
                Exit Function
            End If
        End If

        CheckUslOtbora = True

    End Function

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        If CheckUslOtbora() Then FillGrid(TbPath.Text)
    End Sub

    ''' <summary>
    ''' Builds the full path of the current row's file and passes it, with the form's window handle,
    ''' to VK.ShowByViewerFromReestr.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim strPathFile As String

        If GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim.Length > 0 Then
            strPathFile = TbPath.Text.Trim & "\" & GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim
            VK.ShowByViewerFromReestr(strPathFile, Me.Handle, False)
        End If
    End Sub
    ''' <summary>
    ''' The print and accept menu items copy the enabled state of their buttons, so audit users and
    ''' empty lists are limited in the same way. The colour item's text shows the action the next
    ''' click will take.
    ''' </summary>
    Private Sub CntMnu4512_KVITOK_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CntMnu4512U_KVIT.Popup

        Me.MnuPrint.Enabled = btnPrint.Enabled

        Me.MnuSaveKvitok.Enabled = btnSaveKvitok.Enabled

        Me.MnuColor.Enabled = True
        If Not Priz_Color Then
            Me.MnuColorOff.Text = "Включить"
        Else
            Me.MnuColorOff.Text = "Отключить"
        End If
    End Sub
    Private Sub MnuShowLeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuShowLeg.Click
        'заполнение условных обозначений
        Dim Legenda_F As New FrmLegenda4512U_KVIT

        Legenda_F.ShowDialog()
    End Sub
    ''' <summary>
    ''' Flips the colouring flag and repaints the grid. The flag reaches the column styles through
    ''' FillGrid.
    ''' </summary>
    Private Sub MnuColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        Priz_Color = Not Priz_Color
        GridDoc.Refresh()
    End Sub
    ''' <summary>
    ''' Only move mode needs a folder name. Checking move mode enables the box and puts today's date
    ''' as dd.MM.yyyy in it if it is empty. Leaving move mode empties it, so Check sees no name.
    ''' </summary>
    Private Sub rbMoveKVIT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMoveKVIT.CheckedChanged
        tbNewDirectory.Enabled = Me.rbMoveKVIT.Checked

        If Me.rbMoveKVIT.Checked And tbNewDirectory.Text.Trim.Length = 0 Then tbNewDirectory.Text = Format(DateTime.Now, "dd.MM.yyyy")
        If rbMoveKVIT.Checked = False Then tbNewDirectory.Text = ""
    End Sub

    ''' <summary>
    ''' Every edit of the folder name goes through Common.FiltrFileName.
    ''' </summary>
    Private Sub tbNewDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        Common.FiltrFileName(tbNewDirectory)
    End Sub

    ''' <summary>
    ''' Enter moves focus on to the next date box instead of being handled by the text box.
    ''' </summary>
    Private Sub tbD_ES_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_ARJ_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' The date boxes pass every edit through Common.FiltrInputDate and reformat on leaving through
    ''' Common.FormatInputDate.
    ''' </summary>
    Private Sub tbD_ES_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_END.TextChanged
        Common.FiltrInputDate(tbDATE_ARJ_END)
    End Sub
    Private Sub tbD_ES_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_ARJ_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbD_REPLY_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_UV_BEG.TextChanged
        Common.FiltrInputDate(tbDATE_UV_BEG)
    End Sub
    Private Sub tbD_REPLY_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_UV_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Enter in the last date box sends focus back to the first one instead of moving on.
    ''' </summary>
    Private Sub tbD_REPLY_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_UV_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_ARJ_BEG.Focus()
        End If
    End Sub
    Private Sub tbD_REPLY_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_UV_END.TextChanged
        Common.FiltrInputDate(tbDATE_UV_END)
    End Sub
    Private Sub tbD_ES_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_BEG.TextChanged
        Common.FiltrInputDate(tbDATE_ARJ_BEG)
    End Sub
    Private Sub tbD_ES_BEG_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_BEG.LostFocus
        Common.FormatInputDate(tbDATE_ARJ_BEG, True)
    End Sub
    Private Sub tbD_ES_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_END.LostFocus
        Common.FormatInputDate(tbDATE_ARJ_END, True)
    End Sub
    Private Sub tbD_REPLY_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_UV_BEG.LostFocus
        Common.FormatInputDate(tbDATE_UV_BEG, True)
    End Sub
    Private Sub tbD_REPLY_END_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_UV_END.LostFocus
        Common.FormatInputDate(tbDATE_UV_END, True)
    End Sub
    ''' <summary>
    ''' Enter on the save checkbox also sends focus back to the first date box.
    ''' </summary>
    Private Sub chkSaveKvitok_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSaveKvitok.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_ARJ_BEG.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The menu items reuse the button handlers, so they follow the same checks and behaviour as
    ''' the buttons.
    ''' </summary>
    Private Sub MnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrint.Click
        Me.btnPrint.PerformClick()
    End Sub
    Private Sub MnuSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveKvitok.Click
        Me.btnSaveKvitok.PerformClick()
    End Sub

End Class

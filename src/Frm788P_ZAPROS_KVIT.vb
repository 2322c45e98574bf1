' Lists the XML reply files in a chosen directory in a DataGrid: notifications, whose names start
' with "E", and ES files, whose names start with "CBR". The user ticks rows, and each ticked file
' is posted to the database through a stored procedure and then moved or deleted. FillGrid builds
' the listing: it checks each name with IsFormatUV or IsFormatES, test-parses the XML, pulls
' notification fields through GetValueFromXML, applies the date boxes through a DataView and
' rebuilds the shared table style ts. Saving runs Check and then UpdateP788_QUERY_ARJ_DETAILS,
' which calls SaveEM once per ticked row and finally calls FillGrid again so the grid matches the
' directory. Grid cells are found by column name through ts and tsColumnsCount, so FillGrid must
' have run before any code reads the grid.
Imports System.IO
Imports System.IO.Directory
Imports System.Drawing.Color
Imports System.Data.SqlClient
Imports BCCAS

Partial Public Class Frm788P_ZAPROS_KVIT

    Inherits System.Windows.Forms.Form

#Region " Объявление переменных "

    ''' <summary>
    ''' Table style shared by every grid build. FillGrid clears and refills its column styles, and
    ''' every name-to-index lookup through TSGrids.GetColNumberByName reads it.
    ''' </summary>
    Private ts As New DataGridTableStyle
    ''' <summary>
    ''' Number of column styles FillGrid added to ts. It is passed with ts to
    ''' TSGrids.GetColNumberByName, so it is reset and recounted each time ts is rebuilt.
    ''' </summary>
    Private tsColumnsCount As Integer = 0 'Кол-во колонок в гриде

    ''' <summary>
    ''' Rows in the filtered DataView after the last FillGrid, not in the whole table. Every loop
    ''' over grid rows uses it as its bound, so rows hidden by the date filter are never read,
    ''' ticked or saved.
    ''' </summary>
    Private GridDocCount As Integer = 0
    ''' <summary>
    ''' Count of ticked rows, set by Check just before saving and quoted in the progress label and
    ''' in the partial-success message.
    ''' </summary>
    Private intCountSelectKVITOK As Integer

    ''' <summary>
    ''' Handed to each ClsStyle4512U_KVIT column style when it is built, and toggled from the
    ''' context menu.
    ''' </summary>
    Private Priz_Color As Boolean = True '0 - цвет выключен, 1 - цвет включен

#End Region

    ''' <summary>
    ''' Starts with color on and strips one trailing backslash from the configured path, so "C:\IN\"
    ''' becomes "C:\IN". It lists the directory only if it exists; an empty path leaves the grid
    ''' unfilled and the buttons as they are.
    ''' </summary>
    Private Sub Frm788P_KVIT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Priz_Color = True

        TbPath.Text = gPathToZAPROS788P_DT.Trim

        'Убираем при необходимости последний обратный слэш
        If TbPath.Text.Length > 0 Then
            ' Only one trailing backslash is removed. FillGrid and the save code insert their own
            ' "\" before a file name, so a leftover slash would double it.
            If TbPath.Text.Substring(TbPath.Text.Length - 1, 1) = "\" Then TbPath.Text = TbPath.Text.Substring(0, TbPath.Text.Length - 1)

            ' A missing directory disables the action buttons instead of listing anything. The
            ' user can then pick another directory with the browse button, which refills the grid.
            If Not System.IO.Directory.Exists(TbPath.Text) Then
                MsgBox("Указан не существующий путь к Каталогу для ЭС с информацией о ДТ (уведомлений о невозможности направления информации о ДТ).", MsgBoxStyle.Exclamation, Me.Text)
                btnSelectAll.Enabled = False
                btnUnSelectAll.Enabled = False
                btnPrint.Enabled = False
                btnSaveKvitok.Enabled = False
            Else
                'Заполнение грида
                Call FillGrid(TbPath.Text)
            End If
        End If

        ' Move is the default way to dispose of processed files. rbMoveKVIT_CheckedChanged
        ' proposes a directory name when the box is empty.
        rbMoveKVIT.Checked = True

        tbD_ES_BEG.Focus()

        Call SetLabelsBold(Me)

    End Sub

#Region "Обработка Квитков по НОВОМУ"

    ''' <summary>
    ''' Save entry point: Check validates the selection, the form is locked while
    ''' UpdateP788_QUERY_ARJ_DETAILS works through the rows, and intCountOK comes back by reference
    ''' with the number of files the database accepted.
    ''' </summary>
    Private Sub btnSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveKvitok.Click
        Dim intCountOK As Integer = 0
        If Check() = True Then
            SetFormDisabled()
            ' False means at least one ticked file failed or processing stopped early. The second
            ' message then reports a count such as "3 of 5", built from intCountOK and
            ' intCountSelectKVITOK.
            If UpdateP788_QUERY_ARJ_DETAILS(intCountOK) = True Then
                MsgBox("Приём ЭС с ДТ / Уведомлений о невозможности направления информации о ДТ осуществлён успешно.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            Else
                MsgBox("Приём ЭС с ДТ / Уведомлений о невозможности направления информации о ДТ осуществлён, успешно обработано " & intCountOK.ToString & " из " & intCountSelectKVITOK.ToString & " выбранных файлов.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            End If
            ' Restores the controls. SetFormEnabled sets the save button from the reloaded row
            ' count and the audit role.
            SetFormEnabled()
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when at least one visible row is ticked and, in move mode, a target
    ''' directory name is given. As a side effect it stores the ticked count in intCountSelectKVITOK
    ''' for the later messages.
    ''' </summary>
    Private Function Check() As Boolean
        Dim intCount As Integer
        Dim i As Integer = 0
        Check = False

        ' Проверка на выделения в грид
        For intCount = 0 To GridDocCount - 1
            ' The grid cell is an Object compared with True through late binding. The column index
            ' is looked up by name, so this keeps working if column order changes.
            If GridDoc(intCount, TSGrids.GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then i += 1
        Next

        intCountSelectKVITOK = i

        If i = 0 Then
            Beep()
            MsgBox("В списке не выбран ни один файл.", MsgBoxStyle.Exclamation, Me.Text)
            GridDoc.Focus()
        ElseIf rbMoveKVIT.Checked AndAlso tbNewDirectory.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Me.Text)
            tbNewDirectory.Focus()
        Else
            Check = True
        End If

    End Function

#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch. It creates a FILE_INFO table and adds one row per file whose
    ''' name passes IsFormatUV or IsFormatES and whose XML can be read. It then filters by the four
    ''' date boxes through a DataView and recreates the column styles. Buttons are disabled first
    ''' and re-enabled only if the view ends up with rows.
    ''' </summary>
    Private Sub FillGrid(ByVal strDirPath As String)

        Dim DataSet As New DataSet
        Dim DataTable As New DataTable("FILE_INFO")
        Dim DataColumn As DataColumn
        Dim DataRow As DataRow
        Dim strFILTER As String = ""
        Dim DataView As New DataView

        ' Disabled up front so that an empty path or an empty result leaves nothing clickable.
        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        btnSaveKvitok.Enabled = False
        btnPrint.Enabled = False

        LbCount.Text = ""
        GridDocCount = 0


        ' An empty path clears the grid data source and exits before the button re-enable step.
        If strDirPath.Trim.Length > 0 Then

            'Вывод списка файлов в Grid
            'Создаём структуру таблицы
            DataColumn = New System.Data.DataColumn

            ' SELECT_FLAG must stay the first column: GridDoc_Click, both select buttons and the
            ' save loop address it directly as column 0.
            DataColumn.DataType = System.Type.GetType("System.Boolean")
            DataColumn.ColumnName = "SELECT_FLAG"
            DataColumn.AutoIncrement = False
            DataColumn.Caption = "SELECT_FLAG"
            DataColumn.ReadOnly = False
            DataColumn.Unique = False
            DataTable.Columns.Add(DataColumn)

            DataColumn = New System.Data.DataColumn
            DataColumn.DataType = System.Type.GetType("System.String")
            DataColumn.ColumnName = "FileName"
            DataColumn.AutoIncrement = False
            DataColumn.Caption = "FileName"
            DataColumn.ReadOnly = False
            DataColumn.Unique = False
            DataTable.Columns.Add(DataColumn)

            DataColumn = New System.Data.DataColumn
            DataColumn.DataType = System.Type.GetType("System.String")
            DataColumn.ColumnName = "STATUS_CHECK"
            DataColumn.AutoIncrement = False
            DataColumn.Caption = "STATUS_CHECK"
            DataColumn.ReadOnly = False
            DataColumn.Unique = False
            DataTable.Columns.Add(DataColumn)

            DataColumn = New System.Data.DataColumn
            ' DATE_ES and DATE_KVIT are DateTime so the DataView row filter can compare them as
            ' dates and the column style can format them as dd.MM.yyyy.
            DataColumn.DataType = System.Type.GetType("System.DateTime")
            DataColumn.ColumnName = "DATE_ES"
            DataColumn.AutoIncrement = False
            DataColumn.Caption = "DATE_ES"
            DataColumn.ReadOnly = False
            DataColumn.Unique = False
            DataTable.Columns.Add(DataColumn)

            DataColumn = New System.Data.DataColumn
            DataColumn.DataType = System.Type.GetType("System.DateTime")
            DataColumn.ColumnName = "DATE_KVIT"
            DataColumn.AutoIncrement = False
            DataColumn.Caption = "DATE_KVIT"
            DataColumn.ReadOnly = False
            DataColumn.Unique = False
            DataTable.Columns.Add(DataColumn)

            DataColumn = New System.Data.DataColumn
            DataColumn.DataType = System.Type.GetType("System.String")
            ' TIME_KVIT and SIZE_ES stay strings. SIZE_ES is checked to be digits only but never
            ' converted to a number.
            DataColumn.ColumnName = "TIME_KVIT"
            DataColumn.AutoIncrement = False
            DataColumn.Caption = "TIME_KVIT"
            DataColumn.ReadOnly = False
            DataColumn.Unique = False
            DataTable.Columns.Add(DataColumn)

            DataColumn = New System.Data.DataColumn
            DataColumn.DataType = System.Type.GetType("System.String")
            DataColumn.ColumnName = "SIZE_ES"
            DataColumn.AutoIncrement = False
            DataColumn.Caption = "SIZE_ES"
            DataColumn.ReadOnly = False
            DataColumn.Unique = False
            DataTable.Columns.Add(DataColumn)

            DataSet.Tables.Add(DataTable)

            Dim DirInfo As System.IO.DirectoryInfo
            Dim FileInfo As System.IO.FileInfo
            Dim bCheckXML As Boolean
            Dim IntCountFiles As Integer = -1
            Dim StringValue As String = ""
            Dim blAllPOPUPOK As Boolean = False
            Dim resDSU As DialogResult
            Dim isUV As Boolean

            ' Only files directly in this directory are scanned. Subdirectories, including the one
            ' processed files are moved to, are not listed.
            DirInfo = New System.IO.DirectoryInfo(strDirPath)

            For Each FileInfo In DirInfo.GetFiles()

                ' Names starting with "E" must be 31 characters and pass IsFormatUV; names
                ' starting with "CBR" (ordinal, case-sensitive) must be 43 characters and pass
                ' IsFormatES. Other files are skipped without a message. And and Or do not
                ' short-circuit, so both format functions can run on one name; each checks the
                ' length before reading substrings.
                If (FileInfo.Name.ToString.Trim.Substring(0, 1) = "E" And IsFormatUV(FileInfo.Name.ToString.Trim, 31)) _
                Or (FileInfo.Name.ToString.Trim.StartsWith("CBR", StringComparison.Ordinal) And IsFormatES(FileInfo.Name.ToString.Trim, 43)) Then

                    bCheckXML = False


                    ' isUV decides which fields come from the XML (notifications) and which from
                    ' the file name (ES files). The save side repeats the same split through the
                    ' STATUS_CHECK text.
                    isUV = IIf(FileInfo.Name.ToString.Trim.Substring(0, 1) = "E", True, False)


                    ' Trial ReadXml into a throwaway DataSet; only files that parse reach the
                    ' grid.
                    Try
                        Dim DSET As New System.Data.DataSet
                        DSET.ReadXml(FileInfo.FullName)
                        bCheckXML = True
                    Catch ex As Exception
                        ' The prompt offers three answers. Yes keeps reporting unreadable files,
                        ' No stays silent for the rest of this scan, and Cancel stops scanning.
                        ' After Cancel the rows already collected are still shown.
                        If blAllPOPUPOK = False Then
                            resDSU = System.Windows.Forms.MessageBox.Show("Ошибка! Невозможно прочитать XML-файл ЭС с ДТ / Уведомления" & vbCrLf & _
                                                                          FileInfo.Name & vbCrLf & _
                                                                          "Возможно, XML-файл поврежден или содержит КА (код аутентификации)." & vbCrLf & _
                                                                          "В этом случае проведите процедуру аутентификации файла c помощью СКЗИ." & vbCrLf & vbCrLf & _
                                                                          "Продолжить формировать сообщения о неудачных попытках чтения XML-файлов?", Me.Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                            If resDSU = System.Windows.Forms.DialogResult.Yes Then

                            ElseIf resDSU = System.Windows.Forms.DialogResult.No Then
                                blAllPOPUPOK = True
                            Else
                                Exit For
                            End If
                        End If
                    End Try

                    ' IntCountFiles counts listed files here and is reused below as the column
                    ' loop index.
                    If bCheckXML = True Then
                        IntCountFiles = IntCountFiles + 1
                        DataRow = DataTable.NewRow()

                        ' Rows start ticked. Any missing or malformed notification field below
                        ' clears the tick and leaves that cell empty, so CheckFillCurRow later
                        ' refuses to tick the row again.
                        DataRow("SELECT_FLAG") = True
                        DataRow("FileName") = FileInfo.Name.ToString.Trim

                        If isUV Then
                            DataRow("STATUS_CHECK") = "Уведомление"
                        Else
                            DataRow("STATUS_CHECK") = "ЭС с ДТ"
                        End If
                        '=====================================================
                        '    Поиск значений в тэгах для ДОСТАВЛЕННЫХ
                        '=====================================================

                        '==================================
                        'Получение DATE_ES
                        '==================================
                        If isUV Then
                            ' GetValueFromXML re-reads the whole file for each tag. It sets
                            ' bCheckXML to False when the file cannot be read or the tag is
                            ' absent, and such a row is dropped at the end rather than shown
                            ' unticked.
                            StringValue = GetValueFromXML(FileInfo.FullName, "DATE_ES", bCheckXML)
                            ' An empty result with bCheckXML still True means the tag exists but
                            ' is blank. GetValueFromXML has already shown a message, so only the
                            ' tick is cleared here.
                            If StringValue.Trim.Length > 0 Then

                                If CheckDatDDMMYYYY(StringValue) = True Then
                                    ' The value has passed the DD.MM.YYYY check; SetDotForDate's
                                    ' output is then converted to a Date. On a bad format the cell
                                    ' stays DBNull.
                                    DataRow("DATE_ES") = Convert_DDdotMMdotYYYY_To_Date(SetDotForDate(StringValue))
                                Else
                                    DataRow("SELECT_FLAG") = False
                                    MsgBox("Ошибка! Значение в тэге <DATE_ES> в файле " & FileInfo.FullName & " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                End If

                            Else
                                DataRow("SELECT_FLAG") = False
                            End If
                        Else
                            ' ES files carry their date in the name: characters 3–6 are the year,
                            ' 7–8 the month and 9–10 the day, reassembled as DD.MM.YYYY. A name
                            ' beginning "CBR20240115" gives "15.01.2024".
                            DataRow("DATE_ES") = Convert_DDdotMMdotYYYY_To_Date(FileInfo.Name.ToString.Trim.Substring(9, 2) & "." & FileInfo.Name.ToString.Trim.Substring(7, 2) & "." & FileInfo.Name.ToString.Trim.Substring(3, 4))
                        End If

                        '==================================
                        'Получение DATE_KVIT
                        '==================================
                        If isUV Then
                            StringValue = GetValueFromXML(FileInfo.FullName, "DATE_KVIT", bCheckXML)
                            If StringValue.Trim.Length > 0 Then

                                If CheckDatDDMMYYYY(StringValue) = True Then
                                    DataRow("DATE_KVIT") = Convert_DDdotMMdotYYYY_To_Date(SetDotForDate(StringValue))
                                Else
                                    DataRow("SELECT_FLAG") = False
                                    MsgBox("Ошибка! Значение в тэге <DATE_KVIT> в файле " & FileInfo.FullName & " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                End If

                            Else
                                DataRow("SELECT_FLAG") = False
                            End If
                        Else
                            ' ES rows have no reply date, time or size. DBNull keeps these cells
                            ' empty, and CheckFillCurRow does not require them for ES rows.
                            DataRow("DATE_KVIT") = DBNull.Value
                        End If

                        '==================================
                        'Получение TIME_KVIT
                        '==================================
                        If isUV Then
                            StringValue = GetValueFromXML(FileInfo.FullName, "TIME_KVIT", bCheckXML)
                            If StringValue.Trim.Length > 0 Then

                                If CheckTimeHHMMSS(StringValue) = True Then
                                    ' Stored as text. The save code later reads hours, minutes and
                                    ' seconds at positions 0, 3 and 6, so the stored value must
                                    ' keep the HH:MM:SS layout.
                                    DataRow("TIME_KVIT") = SetColonForDate(StringValue)
                                Else
                                    DataRow("SELECT_FLAG") = False
                                    MsgBox("Ошибка! Значение в тэге <TIME_KVIT> в файле " & FileInfo.FullName & " не соответствует формату ЧЧ:ММ:СС.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                End If

                            Else
                                DataRow("SELECT_FLAG") = False
                            End If
                        Else
                            DataRow("TIME_KVIT") = DBNull.Value
                        End If

                        '==================================
                        'Получение SIZE_ES
                        '==================================
                        If isUV Then
                            StringValue = GetValueFromXML(FileInfo.FullName, "SIZE_ES", bCheckXML)
                            If StringValue.Trim.Length > 0 Then

                                ' The size must be digits only. It is kept as text for display.
                                If CheckNumberOnly(StringValue) = True Then
                                    DataRow("SIZE_ES") = StringValue
                                Else
                                    DataRow("SELECT_FLAG") = False
                                    MsgBox("Ошибка! Значение в тэге <SIZE_ES> в файле " & FileInfo.FullName & " не целочисленное.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                End If

                            Else
                                DataRow("SELECT_FLAG") = False
                            End If
                        Else
                            DataRow("SIZE_ES") = DBNull.Value
                        End If

                        ' Rows whose tags could not be found or whose file failed to load during
                        ' tag extraction are dropped here, even though the first parse succeeded.
                        If bCheckXML Then DataTable.Rows.Add(DataRow)

                    End If
                End If
            Next

            'Вывод списка файлов в Grid
            GridDoc.TableStyles.Clear()

            ' The table is bound first so its default view exists; the filtered view replaces it
            ' below.
            GridDoc.DataSource = DataSet.Tables(0)

            DataView = DataSet.Tables(0).DefaultView

            If tbD_ES_BEG.Text.Trim.Length > 0 Then
                ' Each filled date box adds one clause, joined with "and". Dates are converted
                ' from DD.MM.YYYY and quoted as the text produced by the Date's ToString. With
                ' both DATE_ES boxes filled, the filter reads " DATE_ES >= '…'and  DATE_ES <=
                ' '…'". An empty filter string shows every row.
                strFILTER = " DATE_ES >= '" & Convert_DDdotMMdotYYYY_To_Date(tbD_ES_BEG.Text.Trim).ToString & "'"
            End If
            If tbD_ES_END.Text.Trim.Length > 0 Then
                If strFILTER.Trim.Length > 0 Then strFILTER = strFILTER & "and "
                strFILTER = strFILTER & " DATE_ES <= '" & Convert_DDdotMMdotYYYY_To_Date(tbD_ES_END.Text.Trim).ToString & "'"
            End If
            If tbD_REPLY_BEG.Text.Trim.Length > 0 Then
                If strFILTER.Trim.Length > 0 Then strFILTER = strFILTER & "and "
                strFILTER = strFILTER & " DATE_KVIT >= '" & Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY_BEG.Text.Trim).ToString & "'"
            End If
            If tbD_REPLY_END.Text.Trim.Length > 0 Then
                If strFILTER.Trim.Length > 0 Then strFILTER = strFILTER & "and "
                strFILTER = strFILTER & " DATE_KVIT <= '" & Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY_END.Text.Trim).ToString & "'"
            End If

            ' The filter is applied to the view, and GridDocCount below takes its filtered count.
            DataView.RowFilter = strFILTER
            GridDoc.DataSource = DataView

            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ' The style as a whole is read-only; ticking is done by GridDoc_Click setting column 0
            ' directly.
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ' MappingName must equal the DataTable name "FILE_INFO", otherwise the grid does not
            ' apply this style to the bound view.
            ts.MappingName = "FILE_INFO"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = System.Drawing.Color.LightGray
            ts.BackColor = System.Drawing.Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            GridDocCount = DataView.Count
            ' The label shows the current row over the total: "1 / 5" when the first of five rows
            ' is current, "0 / 0" for an empty view.
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

            Dim my As ClsStyle4512U_KVIT
            ' Выстраиваем столбцы грида
            For IntCountFiles = 0 To DataSet.Tables(0).Columns.Count - 1
                my = New ClsStyle4512U_KVIT
                ' Each text column style gets the STATUS_CHECK column name, the grid and the
                ' current color flag. MnuColorOff_Click repeats this call on existing styles when
                ' the flag changes.
                my.Style4512U_KVIT("STATUS_CHECK", GridDoc, Priz_Color, "")

                Dim MyColBOOL As New DataGridBoolColumn
                my.ReadOnly = True
                my.NullText = ""
                my.Alignment = HorizontalAlignment.Left

                MyColBOOL.ReadOnly = False
                MyColBOOL.NullText = ""
                MyColBOOL.Alignment = HorizontalAlignment.Center
                ' AllowNull False keeps the check box two-state, matching rows that always set
                ' SELECT_FLAG to True or False.
                MyColBOOL.AllowNull = False

                Select Case DataSet.Tables(0).Columns(IntCountFiles).ColumnName.Trim
                    Case "SELECT_FLAG"
                        MyColBOOL.HeaderText = "Принять" & Chr(13) & Chr(10) & _
                                            "ЭС /" & Chr(13) & Chr(10) & "Уведомление"
                        MyColBOOL.MappingName = "SELECT_FLAG"
                        MyColBOOL.Width = 80
                        ts.GridColumnStyles.Add(MyColBOOL)
                        ' tsColumnsCount rises once per added style, so after the loop it equals
                        ' the number of styles in ts.
                        tsColumnsCount += 1

                    Case "FileName"
                        my.HeaderText = "Имя" & Chr(13) & Chr(10) & _
                                         "файла ЭС /" & Chr(13) & Chr(10) & "Уведомления"
                        my.MappingName = "FileName"
                        my.Width = 280
                        my.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(my)
                        tsColumnsCount += 1

                    Case "STATUS_CHECK"
                        my.HeaderText = "Тип" & Chr(13) & Chr(10) & _
                                         "файла"
                        my.MappingName = "STATUS_CHECK"
                        my.Width = 120
                        my.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(my)
                        tsColumnsCount += 1

                    Case "DATE_ES"
                        my.HeaderText = "Дата" & Chr(13) & Chr(10) & _
                                         "формирования" & Chr(13) & Chr(10) & _
                                         "ЭС"
                        my.MappingName = "DATE_ES"
                        my.Width = 120
                        my.Alignment = HorizontalAlignment.Center
                        my.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(my)
                        tsColumnsCount += 1

                    Case "DATE_KVIT"
                        my.HeaderText = "Дата" & Chr(13) & Chr(10) & _
                                         "формирования" & Chr(13) & Chr(10) & _
                                         "Уведомления"
                        my.MappingName = "DATE_KVIT"
                        my.Width = 120
                        my.Alignment = HorizontalAlignment.Center
                        my.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(my)
                        tsColumnsCount += 1

                    Case "TIME_KVIT"
                        my.HeaderText = "Время" & Chr(13) & Chr(10) & _
                                         "формирования" & Chr(13) & Chr(10) & _
                                         "Уведомления"
                        my.MappingName = "TIME_KVIT"
                        my.Width = 120
                        my.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(my)
                        tsColumnsCount += 1

                    Case "SIZE_ES"
                        my.HeaderText = "Размер файла" & Chr(13) & Chr(10) & _
                                "ЭС / Уведомления" & Chr(13) & Chr(10) & "в байтах"
                        my.MappingName = "SIZE_ES"
                        my.Width = 120
                        my.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(my)
                        tsColumnsCount += 1

                End Select
            Next

            ' The style is attached only after all columns are added, replacing any earlier one.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()
        Else
            GridDocCount = 0
            GridDoc.DataSource = Nothing
            Exit Sub
        End If

        ' Buttons follow the filtered count, so a view emptied by the date filter leaves them
        ' disabled even if the directory has files.
        If DataView.Count > 0 Then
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

        ' Audit users may browse and print but not save; SetFormEnabled applies the same rule.
        If BCCAS.Current.User.IsAUDIT Then
            btnSaveKvitok.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Reads one child of the root KVIT element. A load failure or missing tag sets CheckXML to
    ''' False and returns "". A blank required tag returns "" with a message but leaves CheckXML
    ''' unchanged. Date tags pass through ChangeSepDateToDot; other tags return the trimmed text.
    ''' </summary>
    Private Function GetValueFromXML(ByVal XmlFile As String, ByVal Tag As String, ByRef CheckXML As Boolean) As String

        Dim Ds As New System.Data.DataSet
        Dim XMLDoc As New System.Xml.XmlDocument()
        Dim LoadNode As System.Xml.XmlNode

        GetValueFromXML = ""
        Try
            ' The file is parsed twice, once into a DataSet with its schema and once into an
            ' XmlDocument. Only the XmlDocument is searched, but a failure of either read rejects
            ' the file.
            Ds.ReadXmlSchema(XmlFile)
            Ds.ReadXml(XmlFile)
            XMLDoc.Load(XmlFile)

        Catch Exp As Exception
            MsgBox("Ошибка! Невозможно прочитать XML-файл " & XmlFile & vbCrLf & Exp.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Ds.Clear()
            CheckXML = False
            Exit Function
        End Try

        Dim StrP1 As String

        Try
            ' The path is relative to the document node, so the root element must be KVIT and the
            ' tag its direct child. A tag nested deeper is reported as missing.
            LoadNode = XMLDoc.SelectSingleNode("KVIT/" & Tag)
            If LoadNode Is Nothing Then
                MsgBox("Ошибка! Не найден тэг <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                CheckXML = False
            Else
                'Выборка данных

                Select Case Tag
                    Case "REZ_ES"
                        If LoadNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = LoadNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "DATE_ES"
                        If LoadNode.InnerText.Trim.Length > 0 Then
                            StrP1 = LoadNode.InnerText.Trim
                            GetValueFromXML = ChangeSepDateToDot(StrP1)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "DATE_KVIT"
                        If LoadNode.InnerText.Trim.Length > 0 Then
                            StrP1 = LoadNode.InnerText.Trim
                            GetValueFromXML = ChangeSepDateToDot(StrP1)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "TIME_KVIT"
                        If LoadNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = LoadNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "SIZE_ES"
                        If LoadNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = LoadNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    ' Tags not listed above return their trimmed text even when empty, with no
                    ' message.
                    Case Else
                        GetValueFromXML = LoadNode.InnerText.Trim
                End Select
            End If

        Catch Exp As Exception
            ' Any XPath or node error also rejects the file through CheckXML.
            MsgBox("Ошибка! Невозможно прочитать выбранный XML-файл." & vbCrLf & Exp.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            CheckXML = False
        End Try

    End Function

    ''' <summary>
    ''' Keeps the position label in step as the user moves through the grid.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
    End Sub

    ''' <summary>
    ''' Converts the mouse position to grid coordinates and toggles the tick only for clicks on a
    ''' data row in column 0. A row that fails CheckFillCurRow can be neither ticked nor unticked,
    ''' and the message lists each missing field.
    ''' </summary>
    Private Sub GridDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.Click
        Dim MousePos As Point = GridDoc.PointToClient(System.Windows.Forms.Control.MousePosition)
        Dim HTI As DataGrid.HitTestInfo = Me.GridDoc.HitTest(MousePos)
        Dim CurMsg As String = "В текущей квитанции отсутствуют обязательные для заполнения поля:" & vbCrLf

        If HTI.Row >= 0 And HTI.Column = 0 Then
            If CheckFillCurRow(HTI.Row, CurMsg) = True Then
                GridDoc(HTI.Row, 0) = Not CBool(GridDoc(HTI.Row, 0))
            Else
                MsgBox(CurMsg & vbCrLf & "Осуществить приём ЭС с ДТ / Уведомлений о невозможности направления информации о ДТ нельзя.", MsgBoxStyle.Exclamation, "Заполнение текущей записи")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only rows whose type text is "Уведомление" are checked; ES rows always pass. A DBNull cell
    ''' converts to an empty string, so any field FillGrid left unset counts as missing. Each
    ''' missing field appends one line to Msg, which is returned by reference.
    ''' </summary>
    Private Function CheckFillCurRow(ByVal CurRow As Integer, ByRef Msg As String) As Boolean
        Dim blStat As Boolean = True

        If GridDoc(CurRow, TSGrids.GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim = "Уведомление" Then

            If GridDoc(CurRow, TSGrids.GetColNumberByName(ts, tsColumnsCount, "DATE_ES")).ToString.Trim.Length = 0 Then
                blStat = False
                Msg = Msg & "- Дата формирования запроса" & vbCrLf
            End If
            If GridDoc(CurRow, TSGrids.GetColNumberByName(ts, tsColumnsCount, "DATE_KVIT")).ToString.Trim.Length = 0 Then
                blStat = False
                Msg = Msg & "- Дата формирования Уведомления" & vbCrLf
            End If
            If GridDoc(CurRow, TSGrids.GetColNumberByName(ts, tsColumnsCount, "TIME_KVIT")).ToString.Trim.Length = 0 Then
                blStat = False
                Msg = Msg & "- Время формирования Уведомления" & vbCrLf
            End If
            If GridDoc(CurRow, TSGrids.GetColNumberByName(ts, tsColumnsCount, "SIZE_ES")).ToString.Trim.Length = 0 Then
                blStat = False
                Msg = Msg & "- Размер файла запроса в байтах" & vbCrLf
            End If

        End If

        Return blStat

    End Function

    ''' <summary>
    ''' Works through the visible rows in grid order. For each ticked row it derives the ND key and
    ''' the dates, calls SaveEM, and on success unticks the row and moves or deletes the file.
    ''' Returns True only if every ticked row succeeded. An unknown type or a file-system error ends
    ''' the function at once with False, before the grid is refilled.
    ''' </summary>
    Private Function UpdateP788_QUERY_ARJ_DETAILS(ByRef CountOK As Integer) As Boolean
        Dim ds As New DataSet
        Dim strND As String = ""
        Dim strPathToKVITOK As String
        Dim dD_ES As Date = Nothing
        Dim dt_D_REPLY As Date = Nothing
        Dim strTIME_KVIT As String = "NULL"
        Dim strFLAG_DIR As String = ""
        Dim strPathKVIT_DIR As String = ""
        Dim strKVIT_FILENAME As String = ""

        UpdateP788_QUERY_ARJ_DETAILS = False
        ' The wait cursor, the per-row label update and Application.DoEvents keep the form
        ' repainting while the loop runs on the UI thread.
        Cursor.Current = Cursors.WaitCursor
        Dim i As Integer
        Dim Priz As Boolean = False
        Dim intCount As Integer = 0

        For i = 0 To GridDocCount - 1

            ' The tick is read again here, so rows unticked after Check are skipped. intCount
            ' counts the rows attempted.
            If GridDoc(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then
                intCount = intCount + 1

                strKVIT_FILENAME = GridDoc(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim

                ' One "\" is inserted between the directory path and the file name.
                strPathToKVITOK = TbPath.Text.Trim & "\" & strKVIT_FILENAME

                Dim IsUS As Boolean = False

                Select Case GridDoc(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim
                    Case "Уведомление"
                        ' Notification: flag "1", and ND is the file name with its leading "E"
                        ' replaced by "U", so "E1234…" becomes "U1234…".
                        strFLAG_DIR = "1"
                        strND = "U" + strKVIT_FILENAME.Substring(1, strKVIT_FILENAME.Length - 1)
                    Case "ЭС с ДТ"
                        ' ES file: flag "0", and ND is the 31 characters from position 12 to the
                        ' end of the 43-character name. That is everything after the underscore
                        ' IsFormatES requires at position 11.
                        strFLAG_DIR = "0"
                        strND = strKVIT_FILENAME.Substring(12, 31)
                        ' IsUS being True selects the branch below that sends only D_ES.
                        IsUS = True

                    Case Else
                        MsgBox("Тип файла " & Chr(34) & GridDoc(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim & Chr(34) & " не определен.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        ' Leaves the loop and the function with False. Rows after this one are not
                        ' processed and the grid is not refilled.
                        Exit Function
                End Select

                dD_ES = CDate(GridDoc(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "DATE_ES")))

                Dim dt_D_ES As Date = Nothing
                Dim dt_D_REPLY_KVIT As Date = Nothing

                If IsUS = True Then
                    ' ES rows send the file-name date at midnight as D_ES, and Nothing as D_REPLY,
                    ' which SaveEM turns into NULL.
                    dt_D_ES = New Date(Year(dD_ES), Month(dD_ES), Microsoft.VisualBasic.DateAndTime.Day(dD_ES), CInt(0), CInt(0), CInt(0))
                    Priz = SaveEM(strPathToKVITOK, strND, dt_D_ES, Nothing, strFLAG_DIR)
                Else
                    dt_D_REPLY = CDate(GridDoc(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "DATE_KVIT")))
                    strTIME_KVIT = CStr(GridDoc(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "TIME_KVIT")))
                    ' Notification rows combine DATE_KVIT with TIME_KVIT split at fixed positions:
                    ' "14:05:09" gives hour 14, minute 5, second 9. D_ES goes as Nothing, hence
                    ' NULL.
                    dt_D_REPLY_KVIT = New Date(Year(dt_D_REPLY), Month(dt_D_REPLY), Microsoft.VisualBasic.DateAndTime.Day(dt_D_REPLY), CInt(strTIME_KVIT.ToString.Trim.Substring(0, 2)), CInt(strTIME_KVIT.ToString.Trim.Substring(3, 2)), CInt(strTIME_KVIT.ToString.Trim.Substring(6, 2)))
                    Priz = SaveEM(strPathToKVITOK, strND, Nothing, dt_D_REPLY_KVIT, strFLAG_DIR)
                End If



                ' Only a database success counts. A failed row stays ticked, its file stays in
                ' place, and the loop moves on to the next row.
                If Priz = True Then
                    'Вобщем пришла квитанция о том, что всё Ок.
                    'Можно вычёркивать строку в результирующей таблице
                    CountOK = CountOK + 1
                    ' Unticks and deselects the processed row; after the loop the grid is rebuilt
                    ' from the directory in any case.
                    GridDoc(i, 0) = False
                    GridDoc.UnSelect(i)

                    If rbMoveKVIT.Checked Then
                        'Переносим файл в новый каталог

                        If tbNewDirectory.Text.Trim.Length > 0 Then
                            ' The target is a subdirectory of the source directory named by
                            ' tbNewDirectory, created on first use. Check guarantees the name is
                            ' non-empty in move mode.
                            strPathKVIT_DIR = TbPath.Text.Trim & "\" & tbNewDirectory.Text.Trim


                            If Not Exists(strPathKVIT_DIR) Then
                                Try
                                    System.IO.Directory.CreateDirectory(strPathKVIT_DIR)
                                Catch ex As Exception
                                    UpdateP788_QUERY_ARJ_DETAILS = False
                                    Beep()
                                    MsgBox("Ошибка при создании каталога " & vbCrLf & strPathKVIT_DIR & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                    Exit Function
                                End Try
                            End If
                        End If


                        'Перед копированием удаляем файл с таким же именем, на случай реплики 
                        Try
                            ' Removes an earlier file with the same name in the target, such as
                            ' one left by processing the same file before. Any error, including
                            ' the file not being there, is ignored.
                            Kill(strPathKVIT_DIR & "\" & strKVIT_FILENAME)
                        Catch ex1 As Exception
                        End Try


                        Try
                            ' The move is a copy followed by a delete. If the delete fails, the
                            ' file exists in both directories and the function stops with False.
                            FileCopy(strPathToKVITOK, strPathKVIT_DIR & "\" & strKVIT_FILENAME)
                        Catch ex As Exception
                            UpdateP788_QUERY_ARJ_DETAILS = False
                            Beep()
                            MsgBox("Ошибка при копировании файла квитанции " & vbCrLf & strKVIT_FILENAME & vbCrLf & "из каталога " & TbPath.Text.Trim & vbCrLf & "в каталог   " & strPathKVIT_DIR & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try

                        Try
                            Kill(strPathToKVITOK)
                        Catch ex As Exception
                            UpdateP788_QUERY_ARJ_DETAILS = False
                            Beep()
                            MsgBox("Ошибка при удалении файла ЭС с ДТ / Уведомления о невозможности направления информации о ДТ " & vbCrLf & strKVIT_FILENAME & vbCrLf & "из каталога " & TbPath.Text.Trim & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try
                    End If

                    ' Delete mode removes the file without keeping a copy. If neither option is
                    ' checked, the file stays where it is.
                    If rbDeleteKVIT.Checked Then
                        'Удаляем файл
                        Try
                            Kill(strPathToKVITOK)
                        Catch ex As Exception
                            UpdateP788_QUERY_ARJ_DETAILS = False
                            Beep()
                            MsgBox("Ошибка при удалении файла ЭС с ДТ / Уведомления о невозможности направления информации о ДТ " & vbCrLf & strKVIT_FILENAME & vbCrLf & "из каталога " & TbPath.Text.Trim & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try
                    End If
                End If
                ' Progress shows intCount, the ticked rows reached so far, against the total from
                ' Check.
                LbToolBar.Text = "Приём ЭС с ДТ / Уведомлений о невозможности направления информации о ДТ: обработано " & intCount.ToString & " из " & intCountSelectKVITOK.ToString & " выбранных для приёма файлов."
                Application.DoEvents()
            End If
        Next

        LbToolBar.Text = ""
        Cursor.Current = Cursors.Default

        ' True only when every attempted row succeeded. For example, 4 saved of 5 ticked returns
        ' False, and the caller shows the partial count.
        If CountOK = intCount Then
            UpdateP788_QUERY_ARJ_DETAILS = True
        End If

        ' Refills from disk so moved and deleted files disappear and GridDocCount is current
        ' before SetFormEnabled reads it.
        FillGrid(TbPath.Text)

    End Function

    Private Function SaveEM(ByVal sPathToKVITOK As String, ByVal sND As String, ByVal dD_ES As Date, ByVal dD_REPLY As Date, ByVal sSTATUS_CHECK As String) As Boolean


        Dim ds As New DataSet
        Dim xmlstring As String = ""

        SaveEM = False

        ' A file removed since the grid was built fails here with a message, before any database
        ' call.
        If Not System.IO.File.Exists(sPathToKVITOK) Then
            Beep()
            MsgBox("Указанный файл не найден" & vbCrLf & sPathToKVITOK, MsgBoxStyle.Exclamation, "Поиск файла ЭС с ДТ / Уведомления о невозможности направления информации о ДТ")
        Else
            Try
                ' The whole file is read as text in code page 1251 and sent as the @REPLY string.
                ' Result codes 30 and 40 report that the procedure could not convert this text to
                ' xml or varbinary(max).
                xmlstring = System.IO.File.ReadAllText(sPathToKVITOK, System.Text.Encoding.GetEncoding(1251))

            Catch ex As Exception
                MsgBox("Ошибка при чтении файла ЭС с ДТ / Уведомления о невозможности направления информации о ДТ" & vbCrLf & sPathToKVITOK.Trim & vbCrLf & vbCrLf & ex.Message & vbCrLf & ex.Source.ToString, MsgBoxStyle.Exclamation, "Чтение файла ЭС с ДТ / Уведомления о невозможности направления информации о ДТ")
                Exit Function
            End Try

            Try

                ' The shared connection gConString is opened here and closed in Finally, so it
                ' must be closed on entry. Open on an already open SqlConnection throws, and the
                ' Catch below reports it.
                gConString.Open()

                Dim cmdComm As New SqlCommand

                With cmdComm
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "P788_QUERY_ARJ_DETAILS_UPDATE_KVIT"
                    .Connection = gConString

                    ' @RC is an output parameter carrying the procedure's result code, read after
                    ' ExecuteNonQuery.
                    .Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
                    .Parameters.Add(New SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
                    .Parameters.Add(New SqlParameter("@ND", sND))
                    ' A Date equal to Nothing holds the default value, 1 January of year 1. It is
                    ' sent as DBNull, which is how each caller marks the date it does not supply.
                    .Parameters.Add(New SqlParameter("@D_ES", IIf(dD_ES = Nothing, DBNull.Value, dD_ES)))
                    .Parameters.Add(New SqlParameter("@D_REPLY", IIf(dD_REPLY = Nothing, DBNull.Value, dD_REPLY)))
                    ' "0" for ES files and "1" for notifications, sent as an integer.
                    .Parameters.Add(New SqlParameter("@STATUS_CHECK", CInt(sSTATUS_CHECK)))
                    .Parameters.Add(New SqlParameter("@REPLY_FILENAME", System.IO.Path.GetFileName(sPathToKVITOK.Trim)))
                    .Parameters.Add(New SqlParameter("@REPLY", xmlstring))
                    .Parameters.Add(New SqlParameter("@UID", BCCAS.Current.User.UID))

                    .ExecuteNonQuery()

                    ' Each known non-zero code shows its own message and returns False. A code not
                    ' listed here also returns False, without a message.
                    Select Case CInt(.Parameters.Item("@RC").Value)
                        Case 10
                            MsgBox("Ошибка при обновлении информации запроса информации о ДТ." & vbCrLf & _
                                   vbCrLf & "Обработка ЭС с ДТ / Уведомления о невозможности направления информации о ДТ " & vbCrLf & _
                                   System.IO.Path.GetFileName(sPathToKVITOK.Trim), MsgBoxStyle.Exclamation, Me.Text)
                            Exit Function
                        Case 15
                            MsgBox("Запрос информации о ДТ, ожидающий ЭС с ДТ / Уведомления о невозможности направления информации о ДТ - не найден в Журнале регистрации или не имеет статус «отправлено»." & vbCrLf & _
                                   vbCrLf & "Обработка ЭС с ДТ / Уведомления о невозможности направления информации о ДТ " & vbCrLf & _
                                   System.IO.Path.GetFileName(sPathToKVITOK.Trim), MsgBoxStyle.Exclamation, Me.Text)
                            Exit Function
                        Case 20
                            MsgBox("Ошибка при обновлении статуса ДТ в таблице OPLATA_DT." & vbCrLf & _
                                   vbCrLf & "Обработка ЭС с ДТ / Уведомления о невозможности направления информации о ДТ " & vbCrLf & _
                                   System.IO.Path.GetFileName(sPathToKVITOK.Trim), MsgBoxStyle.Exclamation, Me.Text)
                            Exit Function
                        Case 25
                            MsgBox("ДТ, указанные в файле ЭС, не найдены в таблице OPLATA_DT." & vbCrLf & _
                                   vbCrLf & "Обработка ЭС с ДТ / Уведомления о невозможности направления информации о ДТ " & vbCrLf & _
                                   System.IO.Path.GetFileName(sPathToKVITOK.Trim), MsgBoxStyle.Exclamation, Me.Text)
                            Exit Function
                        Case 30
                            MsgBox("Ошибка при конвертации содержимого файла ЭС с ДТ / Уведомления о невозможности направления информации о ДТ из типа nvarchar(max) в тип xml." & vbCrLf & _
                                    vbCrLf & _
                                   "Файл не является XML документом." & vbCrLf & _
                                   "Возможно файл зашифрован или содержит КА." & vbCrLf & _
                                   "Обработка ЭС с ДТ / Уведомления о невозможности направления информации о ДТ " & vbCrLf & _
                                   System.IO.Path.GetFileName(sPathToKVITOK.Trim), MsgBoxStyle.Exclamation, Me.Text)
                            Exit Function
                        Case 40
                            MsgBox("Ошибка при конвертации содержимого файла ЭС с ДТ / Уведомления о невозможности направления информации о ДТ из типа nvarchar(max) в тип varbinary(max)." & vbCrLf & _
                                    vbCrLf & "Обработка ЭС с ДТ / Уведомления о невозможности направления информации о ДТ " & vbCrLf & _
                                   System.IO.Path.GetFileName(sPathToKVITOK.Trim), MsgBoxStyle.Exclamation, Me.Text)
                            Exit Function
                        Case 50
                            MsgBox("Ошибка при удалении предшествующих номеров ДТ из ДФМиВК в таблице OPLATA_DT_G40." & vbCrLf & _
                                   vbCrLf & "Обработка ЭС с ДТ / Уведомления о невозможности направления информации о ДТ " & vbCrLf & _
                                   System.IO.Path.GetFileName(sPathToKVITOK.Trim), MsgBoxStyle.Exclamation, Me.Text)
                            Exit Function
                        Case 60
                            MsgBox("Ошибка при добавлении предшествующих номеров ДТ из ДФМиВК в таблицу OPLATA_DT_G40." & vbCrLf & _
                                   vbCrLf & "Обработка ЭС с ДТ / Уведомления о невозможности направления информации о ДТ " & vbCrLf & _
                                   System.IO.Path.GetFileName(sPathToKVITOK.Trim), MsgBoxStyle.Exclamation, Me.Text)
                            Exit Function
                        Case 0
                            ' всё замечательно
                            ' Сообщение не выводим
                            SaveEM = True
                    End Select
                End With

            Catch ex As Exception
                ' Database and connection errors are reported with the full exception text;
                ' Finally still closes the connection.
                MsgBox("Ошибка при коррекции информации в таблице P788_QUERY_ARJ_DETAILS." & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, Me.Text)
                Exit Function
            Finally
                gConString.Close()
            End Try

        End If

    End Function

    ''' <summary>
    ''' Disables the group boxes and the save and close buttons while saving, so another save cannot
    ''' start and the form cannot be closed mid-loop.
    ''' </summary>
    Private Sub SetFormDisabled()
        gbKVITOK.Enabled = False
        GbContent.Enabled = False
        GbUslOtbora.Enabled = False
        GbADDForce.Enabled = False

        btnSaveKvitok.Enabled = False
        btnClose.Enabled = False
    End Sub

    Private Sub SetFormEnabled()
        gbKVITOK.Enabled = True
        GbContent.Enabled = True
        GbUslOtbora.Enabled = True
        GbADDForce.Enabled = True

        ' Save is re-enabled only when the reloaded grid has rows and the user is not an auditor.
        btnSaveKvitok.Enabled = GridDocCount > 0 AndAlso Not BCCAS.Current.User.IsAUDIT
        btnClose.Enabled = True
    End Sub

    ''' <summary>
    ''' Ticks every visible row that passes CheckFillCurRow and leaves failing rows as they were.
    ''' The empty string is only the starting message; the missing-field text built into it is
    ''' discarded. The current row is restored afterwards.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim CurRow As Integer = GridDoc.CurrentRowIndex
        Dim intCount As Integer
        For intCount = 0 To GridDocCount - 1
            If CheckFillCurRow(intCount, "") Then
                GridDoc(intCount, 0) = True
            End If
        Next

        GridDoc.CurrentRowIndex = CurRow
    End Sub

    ''' <summary>
    ''' Unticks every visible row without any check, then restores the current row.
    ''' </summary>
    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        Dim CurRow As Integer = GridDoc.CurrentRowIndex
        Dim intCount As Integer
        For intCount = 0 To GridDocCount - 1
            GridDoc(intCount, 0) = False
        Next

        GridDoc.CurrentRowIndex = CurRow
    End Sub

    ''' <summary>
    ''' Opens the dialog at the current path when Dir finds it as a directory; a bad path is ignored
    ''' and the dialog opens at its default. Choosing a folder refills the grid directly, without
    ''' running CheckUslOtbora.
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click

        Dim strTmp As String

        strTmp = TbPath.Text.Trim

        'Убираем при необходимости последний обратный слэш
        If strTmp.Length > 0 Then
            If strTmp.Substring(strTmp.Length - 1, 1) = "\" Then strTmp = strTmp.Substring(0, strTmp.Length - 1)

            'Проверяем наличие каталога на диске
            Try
                If Dir(strTmp, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = strTmp
                End If
            Catch ex As Exception
            End Try
        End If

        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                'Заполнение поля каталога
                TbPath.Text = FolderBrowserDialog1.SelectedPath
                'Заполнение грида
                Call FillGrid(TbPath.Text)
            End If
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Clears all four date boxes and refreshes through btnSelect_Click, so the directory checks in
    ''' CheckUslOtbora still run.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbD_ES_BEG.Text = ""
        tbD_ES_END.Text = ""
        tbD_REPLY_BEG.Text = ""
        tbD_REPLY_END.Text = ""

        Call btnSelect_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Checks that the path is set and exists, and that in each date pair the start is not after
    ''' the end, comparing FormatDateForEqual values. One-sided ranges pass. Focus goes to the
    ''' offending field.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean

        CheckUslOtbora = False

        'Проверка наличия пути к директории
        If TbPath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует путь к каталогу ЭС с ДТ / Уведомлений о невозможности направления информации о ДТ.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowser.Focus()
            Exit Function
        End If
        'Проверка существования пути к директории
        If Not System.IO.Directory.Exists(TbPath.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу ЭС с ДТ / Уведомлений о невозможности направления информации о ДТ.", MsgBoxStyle.Exclamation, Me.Text)
            TbPath.Focus()
            Exit Function
        End If
        'Проверка дат "ДАТА С" и "ДАТА ПО"
        If tbD_ES_BEG.Text.Trim.Length <> 0 And tbD_ES_END.Text.Trim.Length <> 0 Then
            If FormatDateForEqual(tbD_ES_BEG.Text) > FormatDateForEqual(tbD_ES_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_ES_BEG.Focus()
                Exit Function
            End If
        End If
        'Проверка дат "ДАТА С" и "ДАТА ПО"
        If tbD_REPLY_BEG.Text.Trim.Length <> 0 And tbD_REPLY_END.Text.Trim.Length <> 0 Then
            If FormatDateForEqual(tbD_REPLY_BEG.Text) > FormatDateForEqual(tbD_REPLY_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_REPLY_BEG.Focus()
                Exit Function
            End If
        End If

        CheckUslOtbora = True

    End Function

    ''' <summary>
    ''' Refills the grid only after CheckUslOtbora passes.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        If CheckUslOtbora() Then
            Call FillGrid(TbPath.Text)
        End If
    End Sub

    ''' <summary>
    ''' Opens the current row's file by full path through ShowByViewerFromReestr. A row with an
    ''' empty file name does nothing.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim StrXMLFilename As String

        If GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim.Length > 0 Then

            StrXMLFilename = TbPath.Text.Trim & "\" & GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim

            ShowByViewerFromReestr(StrXMLFilename, Me.Handle, False)
        End If
    End Sub

#Region "Печать"

    ''' <summary>
    ''' Menu items copy the button states at the moment the menu opens, so they follow the audit and
    ''' empty-grid rules with no checks of their own. The color item's text names what the next
    ''' click will do.
    ''' </summary>
    Private Sub CntMnu788P_KVITOK_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CntMnu788P_KVIT.Popup
        MnuPrint.Enabled = btnPrint.Enabled
        MnuSaveKvitok.Enabled = btnSaveKvitok.Enabled
        MnuColor.Enabled = True

        If Priz_Color = False Then
            MnuColorOff.Text = "Включить"
        Else
            MnuColorOff.Text = "Отключить"
        End If
    End Sub

    Private Sub MnuShowLeg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuShowLeg.Click
        Dim Legenda As New FrmLegenda4512U_KVIT
        Legenda.ShowDialog()
    End Sub

    ''' <summary>
    ''' Flips the flag and pushes it to the existing text styles, so the colors change without
    ''' calling FillGrid.
    ''' </summary>
    Private Sub MnuColorOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        Priz_Color = Not Priz_Color  '0 - цвет выключен, 1 - цвет включен
        ' The column styles keep the flag they were built with, so each gets the new one.
        For Each cs As DataGridColumnStyle In ts.GridColumnStyles
            If TypeOf cs Is ClsStyle4512U_KVIT Then CType(cs, ClsStyle4512U_KVIT).Style4512U_KVIT("STATUS_CHECK", GridDoc, Priz_Color, "")
        Next
        GridDoc.Refresh()
    End Sub

#End Region

    ''' <summary>
    ''' True when the name is exactly iLen characters, characters 5–13 with "_" turned into "/"
    ''' equal gBankRegNumber, and underscores sit at positions 4, 9, 14 and 23. Position 9 falls
    ''' inside the number, so "NNNN_NNNN" there is compared as "NNNN/NNNN". The length test comes
    ''' first so the fixed substrings never run past the end.
    ''' </summary>
    Public Function IsFormatUV(ByVal FileName As String, ByVal iLen As Integer) As Boolean

        IsFormatUV = False

        If FileName.Length <> iLen Then Exit Function

        'проверка регистрационного номера банка
        If FileName.Trim.Substring(5, 9).Replace("_", "/") <> gBankRegNumber Then
            Exit Function
        End If

        If FileName.Substring(4, 1) <> "_" Or _
           FileName.Substring(9, 1) <> "_" Or _
           FileName.Substring(14, 1) <> "_" Or _
           FileName.Substring(23, 1) <> "_" Then
            Exit Function
        End If

        IsFormatUV = True

    End Function

    ''' <summary>
    ''' Same pattern for 43-character names: characters 17–25 hold the bank number, compared after
    ''' "_" becomes "/". Underscores are required at positions 11, 16, 21, 26 and 35. Position 11
    ''' separates the part FillGrid reads the date from and the part saved as ND.
    ''' </summary>
    Public Function IsFormatES(ByVal FileName As String, ByVal iLen As Integer) As Boolean
        IsFormatES = False

        If FileName.Length <> iLen Then Exit Function

        'проверка регистрационного номера банка
        If FileName.Trim.Substring(17, 9).Replace("_", "/") <> gBankRegNumber Then
            Exit Function
        End If

        If FileName.Substring(11, 1) <> "_" Or _
           FileName.Substring(16, 1) <> "_" Or _
           FileName.Substring(21, 1) <> "_" Or _
           FileName.Substring(26, 1) <> "_" Or _
           FileName.Substring(35, 1) <> "_" Then
            Exit Function
        End If

        IsFormatES = True

    End Function

    ''' <summary>
    ''' Enables the directory box only in move mode and proposes today's date as dd.MM.yyyy, such as
    ''' "15.01.2024", when the box is empty. It clears the box when another mode is chosen, so
    ''' switching back proposes the date again.
    ''' </summary>
    Private Sub rbMoveKVIT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbMoveKVIT.CheckedChanged
        tbNewDirectory.Enabled = rbMoveKVIT.Checked

        If rbMoveKVIT.Checked And tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = Format(DateTime.Now, "dd.MM.yyyy")
        End If

        If Not rbMoveKVIT.Checked Then tbNewDirectory.Text = ""
    End Sub

    Private Sub tbNewDirectory_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        ' Every edit of the new directory name is passed to FiltrFileName.
        FiltrFileName(Me.tbNewDirectory)
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order instead of being typed; the middle date
    ''' boxes do the same.
    ''' </summary>
    Private Sub tbD_ES_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ES_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_ES_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ES_END.TextChanged
        ' FiltrInputDate runs on each change of a date box, and FormatInputDate when it loses
        ' focus.
        FiltrInputDate(Me.tbD_ES_END)
    End Sub

    Private Sub tbD_ES_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ES_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_REPLY_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY_BEG.TextChanged
        FiltrInputDate(Me.tbD_REPLY_BEG)
    End Sub

    Private Sub tbD_REPLY_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the last date box wraps focus back to the first one.
    ''' </summary>
    Private Sub tbD_REPLY_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_ES_BEG.Focus()
        End If
    End Sub

    Private Sub tbD_REPLY_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY_END.TextChanged
        FiltrInputDate(Me.tbD_REPLY_END)
    End Sub

    Private Sub tbD_ES_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ES_BEG.TextChanged
        FiltrInputDate(Me.tbD_ES_BEG)
    End Sub

    Private Sub tbD_ES_BEG_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbD_ES_BEG.LostFocus
        FormatInputDate(Me.tbD_ES_BEG, True)
    End Sub

    Private Sub tbD_ES_END_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbD_ES_END.LostFocus
        FormatInputDate(Me.tbD_ES_END, True)
    End Sub

    Private Sub tbD_REPLY_BEG_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbD_REPLY_BEG.LostFocus
        FormatInputDate(Me.tbD_REPLY_BEG, True)
    End Sub

    Private Sub tbD_REPLY_END_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbD_REPLY_END.LostFocus
        FormatInputDate(Me.tbD_REPLY_END, True)
    End Sub

    ''' <summary>
    ''' Enter sends focus to the first date box.
    ''' </summary>
    Private Sub chkSaveKvitok_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_ES_BEG.Focus()
        End If
    End Sub

#Region "Вызови процедуры по аналогии с таблицей"

    ''' <summary>
    ''' The menu items reuse the button handlers through PerformClick, so both paths run the same
    ''' code.
    ''' </summary>
    Private Sub MnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrint.Click
        btnPrint.PerformClick()
    End Sub

    Private Sub MnuSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveKvitok.Click
        btnSaveKvitok.PerformClick()
    End Sub

#End Region

End Class

' Lets an operator load receipt XML files for submitted ЭСКР from a directory, review them in a
' grid and record accepted receipts in the database. FillGrid scans the directory, keeps files
' whose names match the expected layout and this bank's registration number, and reads each file's
' KVIT tags through GetValueFromXML. It then binds the rows to a date-filtered DataView. The
' shared table style ts and the counters tsColumnsCount and GridDocCount are rebuilt there and
' must be current before any cell is read by name. Saving runs Check, then
' UpdateU4512_ESKR_DETAILS, which calls SaveEM for each checked row, moves or deletes the
' processed file and reloads the grid.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml
Imports BCCAS

''' <summary>
''' Keeps no row data of its own beyond the grid's bound DataView; every handler reads values back
''' out of GridDoc by column index, found by name through TSGrids.GetColNumberByName.
''' </summary>
Public Class Frm4512U_ESKR_KVIT
    ''' <summary>
    ''' One table style reused across reloads: FillGrid clears and refills its column styles each
    ''' time, and its MappingName must equal the DataTable name "FILE_INFO" for the grid to apply
    ''' it.
    ''' </summary>
    Private ts As New DataGridTableStyle()
    ''' <summary>
    ''' Number of column styles added to ts in the last FillGrid pass; it goes with every
    ''' TSGrids.GetColNumberByName lookup, so it must match ts after each reload.
    ''' </summary>
    Private tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Row count of the filtered view, not of the underlying table; every row loop on this form
    ''' runs from 0 to GridDocCount - 1, so rows hidden by the date filter are never checked,
    ''' selected or saved.
    ''' </summary>
    Private GridDocCount As Integer = 0
    ''' <summary>
    ''' Set by Check just before a save run and used only in the progress label and the summary
    ''' message.
    ''' </summary>
    Private intCountSelectKVITOK As Integer
    ''' <summary>
    ''' Colouring switch handed to each text column style in FillGrid and flipped from the context
    ''' menu.
    ''' </summary>
    Private Priz_Color As Boolean = True

#Region "Загрузка формы"

    ''' <summary>
    ''' On opening, takes the stored receipt directory, loads it when it exists and sets the default
    ''' save options.
    ''' </summary>
    Private Sub Frm4512_KVIT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Priz_Color = True
        TbPath.Text = Common.gPathToESK4512U_KVIT.Trim
        If TbPath.Text.Length > 0 Then
            ' The trailing backslash is stripped so later paths can be built as TbPath & "\" &
            ' name without a doubled separator.
            If TbPath.Text.Substring(TbPath.Text.Length - 1, 1) = "\" Then
                TbPath.Text = TbPath.Text.Substring(0, TbPath.Text.Length - 1)
            End If
            ' When the stored directory is missing, the grid is not filled and the action buttons
            ' are disabled; when the stored path is empty neither branch runs and the grid stays
            ' empty.
            If Not Directory.Exists(TbPath.Text) Then
                MsgBox("Указан не существующий путь к каталогу с квитанциями о принятии/непринятии ЭСКР.", MsgBoxStyle.Exclamation, Me.Text)
                btnSelectAll.Enabled = False
                btnUnSelectAll.Enabled = False
                btnPrint.Enabled = False
                btnSaveKvitok.Enabled = False
            Else
                FillGrid(TbPath.Text)
            End If
        End If
        chkSaveKvitok.Checked = True
        ' Assigning Checked raises CheckedChanged when the value actually changes, which enables
        ' tbNewDirectory and proposes a default folder name.
        rbMoveKVIT.Checked = True
        tbD_ES_BEG.Focus()
        SetLabelsBold(Me)
    End Sub

#End Region

#Region "Подготовка к приёму квитанций"

    ''' <summary>
    ''' Validates, locks the form, processes every checked row and reports either full success or a
    ''' partial count. For example, with three rows checked and one refused by the database, CountOK
    ''' ends at 2 and the message reads "2 из 3".
    ''' </summary>
    Private Sub btnSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveKvitok.Click      'Подготовка к приёму квитанций
        Dim CountOK As Integer = 0

        If Check() Then
            ' UpdateU4512_ESKR_DETAILS calls DoEvents, so the form is disabled first to keep
            ' clicks from starting a second run or changing options in the middle of a batch.
            SetFormDisabled()

            If UpdateU4512_ESKR_DETAILS(CountOK) Then
                MsgBox("Приём квитанций осуществлён успешно.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Приём квитанций осуществлён, успешно обработано " & CountOK.ToString & " из " & intCountSelectKVITOK.ToString & " выбранных квитанций.", MsgBoxStyle.Information, Me.Text)
            End If

            SetFormEnabled()
        End If
    End Sub

    ''' <summary>
    ''' Gate for a save run. At least one visible row must be checked. When moving is chosen, the
    ''' target folder name must be non-empty, because UpdateU4512_ESKR_DETAILS builds the move path
    ''' from it. Also stores the checked count in intCountSelectKVITOK.
    ''' </summary>
    Private Function Check() As Boolean
        Dim ik As Integer
        Dim CountSelectKvitok As Integer = 0

        Check = False

        For ik = 0 To GridDocCount - 1
            If GridDoc(ik, TSGrids.GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then
                CountSelectKvitok = CountSelectKvitok + 1
            End If
        Next
        intCountSelectKVITOK = CountSelectKvitok      'Количество выбранных квитанций

        If CountSelectKvitok = 0 Then
            Beep()
            MsgBox("В списке не выбрано ни одной квитанции.", MsgBoxStyle.Exclamation, Me.Text)
            GridDoc.Focus()
            Exit Function
        End If

        If rbMoveKVIT.Checked = True Then
            If tbNewDirectory.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Me.Text)
                tbNewDirectory.Focus()
                Exit Function
            End If
        End If

        Check = True
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

#Region "Заполнение Grid значениями из XML-файлов"

    ''' <summary>
    ''' Rebuilds the whole table from disk on every call, so it serves both for the first load and
    ''' for every refresh. Dates are typed DateTime so the view can filter on them and the grid can
    ''' format them; times and sizes stay strings.
    ''' </summary>
    Private Sub FillGrid(ByVal strDirPath As String)      'Заполнение Grid значениями из XML-файлов
        Dim ds As New DataSet
        Dim dt As New DataTable("FILE_INFO")
        Dim col As DataColumn
        Dim dr As DataRow
        Dim Criteria As String = ""          'Строка критериев
        Dim dv As New DataView   'Определяем тип объекта DataView

        ' Buttons and the counter are reset first, so they stay disabled if the path is empty or
        ' no row survives the filter.
        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        btnSaveKvitok.Enabled = False
        btnPrint.Enabled = False
        LbCount.Text = ""
        GridDocCount = 0

        If strDirPath.Trim.Length > 0 Then
            col = New DataColumn
            col.DataType = System.Type.GetType("System.Boolean")
            col.ColumnName = "SELECT_FLAG"
            col.AutoIncrement = False
            col.Caption = "SELECT_FLAG"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)

            col = New DataColumn
            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "N_PS"
            col.AutoIncrement = False
            col.Caption = "N_PS"
            col.ReadOnly = True
            col.Unique = False
            dt.Columns.Add(col)

            col = New DataColumn
            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "FileName"
            col.AutoIncrement = False
            col.Caption = "FileName"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)

            col = New DataColumn
            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "STATUS_CHECK"
            col.AutoIncrement = False
            col.Caption = "STATUS_CHECK"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)

            col = New DataColumn
            col.DataType = System.Type.GetType("System.DateTime")
            col.ColumnName = "DATE_ES"
            col.AutoIncrement = False
            col.Caption = "DATE_ES"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)

            col = New DataColumn
            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "TIME_ES"
            col.AutoIncrement = False
            col.Caption = "TIME_ES"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)

            col = New DataColumn
            col.DataType = System.Type.GetType("System.DateTime")
            col.ColumnName = "DATE_KVIT"
            col.AutoIncrement = False
            col.Caption = "DATE_KVIT"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)

            col = New DataColumn
            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "TIME_KVIT"
            col.AutoIncrement = False
            col.Caption = "TIME_KVIT"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)

            col = New DataColumn
            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "SIZE_ES"
            col.AutoIncrement = False
            col.Caption = "SIZE_ES"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)

            col = New DataColumn
            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "OPER"
            col.AutoIncrement = False
            col.Caption = "OPER"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)

            col = New DataColumn
            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "TEL_OPER"
            col.AutoIncrement = False
            col.Caption = "TEL_OPER"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)

            ds.Tables.Add(dt)

            Dim dirInfo As New System.IO.DirectoryInfo(strDirPath)
            Dim blResult As Boolean
            Dim fileToCheck As System.IO.FileInfo
            Dim ir As Integer = -1
            Dim s_FileName As String = ""
            Dim MsgYesNoCancel As MsgBoxResult = MsgBoxResult.No
            Dim CurXMLValue As String = ""
            Dim NoSayAnymore As Boolean = False

            For Each fileToCheck In dirInfo.GetFiles()
                ' IsFormatKVIT runs first through AndAlso, so the name is known to be exactly 38
                ' characters before any Substring below. The prefix must also be FS or ES.
                If IsFormatKVIT(fileToCheck.Name.ToString.Trim, 38) AndAlso (fileToCheck.Name.ToString.Trim.Substring(0, 2) = "FS" Or fileToCheck.Name.ToString.Trim.Substring(0, 2) = "ES") Then
                    ' A file is taken only when its character at position 21 is "5" or "6" and its
                    ' nine characters at positions 25 to 33, with "_" turned into "/", equal
                    ' gBankRegNumber; other files in the directory are skipped without a message.
                    If (fileToCheck.Name.ToString.Trim.Substring(21, 1) = "5" Or fileToCheck.Name.ToString.Trim.Substring(21, 1) = "6") And fileToCheck.Name.ToString.Trim.Substring(25, 9).Replace("_", "/") = gBankRegNumber Then
                        blResult = False
                        Try
                            Dim ds1 As New DataSet
                            ' A trial read of the whole file; if it throws, no row is made for
                            ' this file and the dialog below decides how to handle this and later
                            ' failures.
                            ds1.ReadXml(fileToCheck.FullName)
                            blResult = True
                        Catch exception As System.Exception
                            ' NoSayAnymore suppresses later prompts. Yes keeps prompting, No
                            ' silences the remaining prompts but keeps scanning, and any other
                            ' answer, such as Cancel, stops the scan and keeps only the rows
                            ' gathered so far.
                            If Not NoSayAnymore Then
                                MsgYesNoCancel = MessageBox.Show("Ошибка! Невозможно прочитать XML-файл квитанции" & vbNewLine & _
                                                                fileToCheck.Name & vbNewLine & _
                                                                "Возможно, XML-файл квитанции поврежден или содержит КА (код аутентификации)." & vbNewLine & _
                                                                "В этом случае проведите процедуру аутентификации квитанции c помощью СКЗИ." & vbNewLine & vbNewLine & _
                                                                "Продолжить формировать сообщения о неудачных попытках чтения XML-файлов?", _
                                                                Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                                If MsgYesNoCancel = MsgBoxResult.No Then
                                    NoSayAnymore = True
                                ElseIf MsgYesNoCancel <> MsgBoxResult.Yes Then
                                    Exit For
                                End If
                            End If
                        End Try
                        If blResult Then
                            ir = ir + 1
                            dr = dt.NewRow
                            ' Each row starts checked; any blank or malformed mandatory tag below
                            ' clears the flag, so such a row is shown but not selected for saving.
                            dr("SELECT_FLAG") = True

                            ' N_PS joins fixed slices of the name with "/": characters 2 to 9, 11
                            ' to 14, 16 to 19, 21 and 23. For example, slices 12345678, 0001,
                            ' 0002, 5 and 3 give "12345678/0001/0002/5/3".
                            s_FileName = fileToCheck.Name.ToString.Trim.Substring(2, 8) & "/" & fileToCheck.Name.ToString.Trim.Substring(11, 4) & "/" & fileToCheck.Name.ToString.Trim.Substring(16, 4) & "/" & fileToCheck.Name.ToString.Trim.Substring(21, 1) & "/" & fileToCheck.Name.ToString.Trim.Substring(23, 1)
                            dr("N_PS") = s_FileName
                            dr("FileName") = fileToCheck.Name.ToString.Trim
                            ' blResult is passed ByRef to every tag read for this file, so a
                            ' missing tag or a read error on any one tag turns it False and the
                            ' row is dropped at the end instead of being added unchecked.
                            CurXMLValue = GetValueFromXML(fileToCheck.FullName, "REZ_ES", blResult)
                            If CurXMLValue.Trim.Length > 0 Then
                                dr("STATUS_CHECK") = CurXMLValue
                            Else
                                dr("SELECT_FLAG") = False
                            End If
                            CurXMLValue = GetValueFromXML(fileToCheck.FullName, "DATE_ES", blResult)
                            If CurXMLValue.Trim.Length > 0 Then
                                ' The date is first checked against ДД.ММ.ГГГГ and then stored as
                                ' a DateTime; an invalid value leaves the cell null, unchecks the
                                ' row and shows a message naming the file.
                                If CheckDatDDMMYYYY(CurXMLValue) Then
                                    dr("DATE_ES") = Convert_DDdotMMdotYYYY_To_Date(SetDotForDate(CurXMLValue))
                                Else
                                    dr("SELECT_FLAG") = False
                                    MsgBox("Ошибка! Значение в тэге <DATE_ES> в файле " & fileToCheck.FullName & " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                End If
                            Else
                                dr("SELECT_FLAG") = False
                            End If
                            CurXMLValue = GetValueFromXML(fileToCheck.FullName, "TIME_ES", blResult)
                            If CurXMLValue.Trim.Length > 0 Then
                                If CheckTimeHHMMSS(CurXMLValue) Then
                                    ' Times are stored as text after SetColonForDate;
                                    ' UpdateU4512_ESKR_DETAILS later reads them back by position.
                                    dr("TIME_ES") = SetColonForDate(CurXMLValue)
                                Else
                                    dr("SELECT_FLAG") = False
                                    MsgBox("Ошибка! Значение в тэге <TIME_ES> в файле " & fileToCheck.FullName & " не соответствует формату ЧЧ:ММ:СС.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                End If
                            Else
                                dr("SELECT_FLAG") = False
                            End If
                            CurXMLValue = GetValueFromXML(fileToCheck.FullName, "DATE_KVIT", blResult)
                            If CurXMLValue.Trim.Length > 0 Then
                                If CheckDatDDMMYYYY(CurXMLValue) = True Then
                                    dr("DATE_KVIT") = Convert_DDdotMMdotYYYY_To_Date(SetDotForDate(CurXMLValue))
                                Else
                                    dr("SELECT_FLAG") = False
                                    MsgBox("Ошибка! Значение в тэге <DATE_KVIT> в файле " & fileToCheck.FullName & " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                End If
                            Else
                                dr("SELECT_FLAG") = False
                            End If
                            CurXMLValue = GetValueFromXML(fileToCheck.FullName, "TIME_KVIT", blResult)
                            If CurXMLValue.Trim.Length > 0 Then
                                If CheckTimeHHMMSS(CurXMLValue) Then
                                    dr("TIME_KVIT") = SetColonForDate(CurXMLValue)
                                Else
                                    dr("SELECT_FLAG") = False
                                    MsgBox("Ошибка! Значение в тэге <TIME_KVIT> в файле " & fileToCheck.FullName & " не соответствует формату ЧЧ:ММ:СС.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                End If
                            Else
                                dr("SELECT_FLAG") = False
                            End If
                            ' SIZE_ES must pass CheckNumberOnly, since SaveEM later converts it
                            ' with CInt.
                            CurXMLValue = GetValueFromXML(fileToCheck.FullName, "SIZE_ES", blResult)
                            If CurXMLValue.Trim.Length > 0 Then
                                If CheckNumberOnly(CurXMLValue) Then
                                    dr("SIZE_ES") = CurXMLValue
                                Else
                                    dr("SELECT_FLAG") = False
                                    MsgBox("Ошибка! Значение в тэге <SIZE_ES> в файле " & fileToCheck.FullName & " не целочисленное.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                End If
                            Else
                                dr("SELECT_FLAG") = False
                            End If
                            ' OPER and TEL_OPER are optional: a blank value leaves the cell null
                            ' without unchecking the row.
                            CurXMLValue = GetValueFromXML(fileToCheck.FullName, "OPER", blResult)
                            If CurXMLValue.Trim.Length > 0 Then
                                dr("OPER") = CurXMLValue
                            End If
                            CurXMLValue = GetValueFromXML(fileToCheck.FullName, "TEL_OPER", blResult)
                            If CurXMLValue.Trim.Length > 0 Then
                                dr("TEL_OPER") = CurXMLValue
                            End If
                            ' Only rows whose every tag read succeeded reach the table; rows with
                            ' blank or badly formatted values still appear, unchecked.
                            If blResult Then dt.Rows.Add(dr)
                        End If
                    End If
                End If
            Next

            GridDoc.TableStyles.Clear()
            GridDoc.DataSource = ds.Tables(0)

            ' The default view of the freshly built table carries the date filter, and the grid is
            ' rebound to it so the counter and all row loops see filtered rows only.
            dv = ds.Tables(0).DefaultView

            'Установка режима фильтрации записей для объекта DataView

            If tbD_ES_BEG.Text.Trim.Length > 0 Then Criteria = " DATE_ES >= '" & Convert_DDdotMMdotYYYY_To_Date(tbD_ES_BEG.Text.Trim).ToString & "'"
            If tbD_ES_END.Text.Trim.Length > 0 Then
                If Criteria.Trim.Length > 0 Then Criteria = Criteria & "and "
                Criteria = Criteria & " DATE_ES <= '" & Convert_DDdotMMdotYYYY_To_Date(tbD_ES_END.Text.Trim).ToString & "'"
            End If
            If tbD_REPLY_BEG.Text.Trim.Length > 0 Then
                If Criteria.Trim.Length > 0 Then Criteria = Criteria & "and "
                Criteria = Criteria & " DATE_KVIT >= '" & Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY_BEG.Text.Trim).ToString & "'"
            End If
            If tbD_REPLY_END.Text.Trim.Length > 0 Then
                If Criteria.Trim.Length > 0 Then Criteria = Criteria & "and "
                Criteria = Criteria & " DATE_KVIT <= '" & Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY_END.Text.Trim).ToString & "'"
            End If

            ' Criteria joins the filled bounds with "and", each comparing a column with the
            ' Convert_DDdotMMdotYYYY_To_Date result rendered as text. With only the ЭСКР start
            ' date filled it is a single DATE_ES >= comparison; with all four boxes empty it stays
            ' empty and the view shows every row.
            dv.RowFilter = Criteria

            GridDoc.DataSource = dv

            ' tsColumnsCount is reset together with the styles, so it counts only the columns
            ' added in this pass.
            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ' The table style is read-only; GridDoc_Click changes the check mark in column 0
            ' itself, and only after validating the row.
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ts.MappingName = "FILE_INFO"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            ' The counter shows current position over total; for example, the third of ten visible
            ' rows gives "3 / 10", and an empty view gives "0 / 0".
            GridDocCount = dv.Count
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

            ' Настроим таблицу
            Dim iCol As Integer
            ' One column style per table column, in table order, so SELECT_FLAG is style 0.
            ' Handlers address the check mark directly as column 0 and every other column by name.
            For iCol = 0 To ds.Tables(0).Columns.Count - 1
                ' A fresh text style and a fresh bool style are made on each pass; only the one
                ' matching the current column name is added to ts.
                Dim MyTextCol As New ClsStyle4512U_KVIT()
                MyTextCol.Style4512U_KVIT("STATUS_CHECK", GridDoc, Priz_Color, "ЭСКР")

                Dim MyBooleanCol As New DataGridBoolColumn()

                MyTextCol.ReadOnly = True
                MyTextCol.NullText = ""
                MyTextCol.Alignment = HorizontalAlignment.Left

                MyBooleanCol.ReadOnly = False
                MyBooleanCol.NullText = ""
                MyBooleanCol.Alignment = HorizontalAlignment.Center
                MyBooleanCol.AllowNull = False

                Select Case ds.Tables(0).Columns(iCol).ColumnName.Trim
                    Case "SELECT_FLAG"
                        MyBooleanCol.HeaderText = "Принять" & vbNewLine & "квитанцию"
                        MyBooleanCol.MappingName = "SELECT_FLAG"
                        MyBooleanCol.Width = 80
                        ts.GridColumnStyles.Add(MyBooleanCol)
                        tsColumnsCount += 1
                    Case "N_PS"
                        MyTextCol.HeaderText = "Номер" & vbNewLine & "УК"
                        MyTextCol.MappingName = "N_PS"
                        MyTextCol.Width = 140
                        MyTextCol.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyTextCol)
                        tsColumnsCount += 1
                    Case "FileName"
                        MyTextCol.HeaderText = "Имя" & vbNewLine & "файла" & vbNewLine & "с квитанцией"
                        MyTextCol.MappingName = "FileName"
                        MyTextCol.Width = 240
                        MyTextCol.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyTextCol)
                        tsColumnsCount += 1
                    Case "STATUS_CHECK"
                        MyTextCol.HeaderText = "Статус" & vbNewLine & "ЭСКР"
                        MyTextCol.MappingName = "STATUS_CHECK"
                        MyTextCol.Width = 120
                        MyTextCol.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyTextCol)
                        tsColumnsCount += 1
                    Case "DATE_ES"
                        MyTextCol.HeaderText = "Дата" & vbNewLine & "формирования" & vbNewLine & "ЭСКР"
                        MyTextCol.MappingName = "DATE_ES"
                        MyTextCol.Width = 120
                        MyTextCol.Alignment = HorizontalAlignment.Center
                        MyTextCol.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(MyTextCol)
                        tsColumnsCount += 1
                    Case "TIME_ES"
                        MyTextCol.HeaderText = "Время" & vbNewLine & "формирования" & vbNewLine & "ЭСКР"
                        MyTextCol.MappingName = "TIME_ES"
                        MyTextCol.Width = 120
                        MyTextCol.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(MyTextCol)
                        tsColumnsCount += 1
                    Case "DATE_KVIT"
                        MyTextCol.HeaderText = "Дата" & vbNewLine & "формирования" & vbNewLine & "квитанции"
                        MyTextCol.MappingName = "DATE_KVIT"
                        MyTextCol.Width = 120
                        MyTextCol.Alignment = HorizontalAlignment.Center
                        MyTextCol.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(MyTextCol)
                        tsColumnsCount += 1
                    Case "TIME_KVIT"
                        MyTextCol.HeaderText = "Время" & vbNewLine & "формирования" & vbNewLine & "квитанции"
                        MyTextCol.MappingName = "TIME_KVIT"
                        MyTextCol.Width = 120
                        MyTextCol.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(MyTextCol)
                        tsColumnsCount += 1
                    Case "SIZE_ES"
                        MyTextCol.HeaderText = "Размер файла" & vbNewLine & "ЭСКР" & vbNewLine & "в байтах"
                        MyTextCol.MappingName = "SIZE_ES"
                        MyTextCol.Width = 120
                        MyTextCol.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(MyTextCol)
                        tsColumnsCount += 1
                    Case "OPER"
                        MyTextCol.HeaderText = "Идентификатор" & vbNewLine & "оператора"
                        MyTextCol.MappingName = "OPER"
                        MyTextCol.Width = 120
                        MyTextCol.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyTextCol)
                        tsColumnsCount += 1
                    Case "TEL_OPER"
                        MyTextCol.HeaderText = "Телефон" & vbNewLine & "оператора"
                        MyTextCol.MappingName = "TEL_OPER"
                        MyTextCol.Width = 120
                        MyTextCol.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(MyTextCol)
                        tsColumnsCount += 1
                End Select
            Next iCol

            ' Styles are replaced rather than appended, so repeated reloads do not pile up copies
            ' of ts on the grid.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()
        Else
            ' With an empty path the grid is unbound and the method returns before the button
            ' logic, leaving the buttons disabled by the reset above.
            GridDocCount = 0        'Очищаем таблицу
            GridDoc.DataSource = Nothing
            Exit Sub
        End If

        ' The buttons follow the filtered row count, not the number of files read.
        If dv.Count > 0 Then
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
        ' Audit users can browse and view receipts, but this method never enables the save button
        ' for them.
        If Current.User.IsAUDIT Then
            btnSaveKvitok.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Returns the trimmed text of element KVIT/&lt;Tag&gt; in XmlFile, or "". The file is read
    ''' three times per call: schema, data and XmlDocument. A read failure or a missing element
    ''' shows a message and sets CheckXML False. For the six mandatory tags, a blank element shows a
    ''' message and returns "" with CheckXML untouched, and the caller unchecks the row. Other tags
    ''' return their text silently, even when blank. Dates come back through ChangeSepDateToDot.
    ''' CheckXML is only ever set False here.
    ''' </summary>
    Private Function GetValueFromXML(ByVal XmlFile As String, ByVal Tag As String, ByRef CheckXML As Boolean) As String
        Dim ds As New DataSet
        Dim xmlDoc As New XmlDocument
        Dim node As XmlNode

        GetValueFromXML = ""

        Try
            ds.ReadXmlSchema(XmlFile)
            ds.ReadXml(XmlFile)
            xmlDoc.Load(XmlFile)
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать XML-файл " & XmlFile & vbNewLine & ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            ds.Clear()
            CheckXML = False
            Exit Function
        End Try

        Try
            ' The XPath is relative to the document node, so it matches only when the root element
            ' is named KVIT and Tag is its direct child.
            node = xmlDoc.SelectSingleNode("KVIT/" & Tag)
            If node Is Nothing Then
                MsgBox("Ошибка! Не найден тэг <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                CheckXML = False
            Else
                Select Case Tag
                    Case "REZ_ES"
                        If node.InnerText.Trim.Length = 0 Then
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Else
                            GetValueFromXML = node.InnerText.Trim
                        End If
                    Case "DATE_ES"
                        If node.InnerText.Trim.Length = 0 Then
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Else
                            GetValueFromXML = ChangeSepDateToDot(node.InnerText.Trim)
                        End If
                    Case "TIME_ES"
                        If node.InnerText.Trim.Length = 0 Then
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Else
                            GetValueFromXML = node.InnerText.Trim
                        End If
                    Case "DATE_KVIT"
                        If node.InnerText.Trim.Length = 0 Then
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Else
                            GetValueFromXML = ChangeSepDateToDot(node.InnerText.Trim)
                        End If
                    Case "TIME_KVIT"
                        If node.InnerText.Trim.Length = 0 Then
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Else
                            GetValueFromXML = node.InnerText.Trim
                        End If
                    Case "SIZE_ES"
                        If node.InnerText.Trim.Length = 0 Then
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Else
                            GetValueFromXML = node.InnerText.Trim
                        End If
                    Case Else
                        GetValueFromXML = node.InnerText.Trim
                End Select
            End If
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать выбранный XML-файл." & vbNewLine & ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            CheckXML = False
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Keeps the position counter in step with the current row, in the same format FillGrid uses.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged           'обработка события изменения текущей ячейки
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
    End Sub

    ''' <summary>
    ''' A click on a column 0 cell toggles that row's check mark, but only when CheckFillCurRow
    ''' finds every mandatory field filled; otherwise the missing fields are listed and the mark is
    ''' left alone. Clicks elsewhere, including on headers where hti.Row is negative, do nothing.
    ''' </summary>
    Private Sub GridDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.Click
        ' Get the mouse position.
        Dim pos As Point = CType(GridDoc.PointToClient(Control.MousePosition), Point)
        Dim hti As DataGrid.HitTestInfo = GridDoc.HitTest(pos)
        ' This header line is passed ByRef into CheckFillCurRow, which appends one "- field" line
        ' for each blank field.
        Dim ErrMessage As String = "В текущей квитанции отсутствуют обязательные для заполнения поля:" & vbNewLine

        If hti.Row >= 0 And hti.Column = 0 Then
            If CheckFillCurRow(hti.Row, ErrMessage) Then
                GridDoc(hti.Row, 0) = Not CBool(GridDoc(hti.Row, 0))
            Else
                MsgBox(ErrMessage & vbNewLine & "Осуществить приём квитанции нельзя.", MsgBoxStyle.Exclamation, "Заполнение текущей записи")
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns False if any of N_PS, DATE_ES, TIME_ES, DATE_KVIT, TIME_KVIT or SIZE_ES is blank in
    ''' the given view row, appending a label line to Msg for each one. A null cell's ToString is
    ''' empty, so nulls left by FillGrid count as blank. OPER and TEL_OPER are not checked. Msg
    ''' accumulates, so a caller looping over rows must reset it for each row.
    ''' </summary>
    Private Function CheckFillCurRow(ByVal CurRow As Integer, ByRef Msg As String) As Boolean      'проверка заполнения обязательных полей по строке
        CheckFillCurRow = True
        If GridDoc(CurRow, TSGrids.GetColNumberByName(ts, tsColumnsCount, "N_PS")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Номер УК" & vbNewLine
        End If

        If GridDoc(CurRow, TSGrids.GetColNumberByName(ts, tsColumnsCount, "DATE_ES")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Дата формирования ЭСКР" & vbNewLine
        End If

        If GridDoc(CurRow, TSGrids.GetColNumberByName(ts, tsColumnsCount, "TIME_ES")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Время формирования ЭСКР" & vbNewLine
        End If

        If GridDoc(CurRow, TSGrids.GetColNumberByName(ts, tsColumnsCount, "DATE_KVIT")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Дата формирования квитанции" & vbNewLine
        End If

        If GridDoc(CurRow, TSGrids.GetColNumberByName(ts, tsColumnsCount, "TIME_KVIT")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Время формирования квитанции" & vbNewLine
        End If

        If GridDoc(CurRow, TSGrids.GetColNumberByName(ts, tsColumnsCount, "SIZE_ES")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Размер файла ЭСКР в байтах" & vbNewLine
        End If

    End Function

#Region "Обновление информации в таблице U4512_ESKR_DETAILS"

    ''' <summary>
    ''' Processes every checked row of the filtered view in order and returns True only if all were
    ''' saved; CountOK is ByRef and counts the successes. An unknown status text, or a failure to
    ''' create the target folder or to copy or delete a file, ends the method at once with False. In
    ''' that case later rows stay untouched and the grid is not reloaded. A SaveEM failure only
    ''' skips that row's file handling and moves on to the next row.
    ''' </summary>
    Private Function UpdateU4512_ESKR_DETAILS(ByRef CountOK As Integer) As Boolean        'Обновление информации в таблице U4512_ESKR_DETAILS
        Dim ds As New DataSet
        Dim PathToKVITOK As String
        Dim ik As Integer
        Dim dD_ES As DateTime
        Dim dD_REPLY As DateTime
        Dim sT_ES As String
        Dim sT_REPLY As String
        Dim sSTATUS_CHECK As String = ""
        Dim strToMove As String = ""
        Dim KVIT_current As String = ""
        Dim CountSendFiles As Integer

        UpdateU4512_ESKR_DETAILS = False
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        CountSendFiles = 0
        For ik = 0 To GridDocCount - 1
            ' Each lookup goes by column name, since column positions are fixed only by ts as
            ' FillGrid last built it.
            If GridDoc(ik, TSGrids.GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then           'если выбраны необходимые объекты, то обработаем записи принятия ЭСКР
                CountSendFiles = CountSendFiles + 1

                KVIT_current = GridDoc(ik, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim
                PathToKVITOK = TbPath.Text.Trim & "\" & KVIT_current

                sSTATUS_CHECK = GridDoc(ik, TSGrids.GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim
                ' The receipt's text status becomes the code sent to the database: "ЭСКР не
                ' принято" gives 1 and "ЭСКР принято" gives 0. Any other text stops the whole run.
                Select Case sSTATUS_CHECK
                    Case "ЭСКР не принято"
                        sSTATUS_CHECK = "1"
                    Case "ЭСКР принято"
                        sSTATUS_CHECK = "0"
                    Case Else
                        MsgBox("Статус ЭСКР """ & GridDoc(ik, TSGrids.GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim & """ не определен.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Exit Function
                End Select

                dD_ES = GridDoc(ik, TSGrids.GetColNumberByName(ts, tsColumnsCount, "DATE_ES"))
                sT_ES = GridDoc(ik, TSGrids.GetColNumberByName(ts, tsColumnsCount, "TIME_ES"))
                ' The date cell and the time text are merged into one DateTime. The time must
                ' carry two-digit hour, minute and second at positions 0, 3 and 6; for example,
                ' "14:05:30" yields the DATE_ES day at 14:05:30.
                dD_ES = New DateTime(Year(dD_ES), Month(dD_ES), DateAndTime.Day(dD_ES), CInt(sT_ES.ToString.Trim.Substring(0, 2)), CInt(sT_ES.ToString.Trim.Substring(3, 2)), CInt(sT_ES.ToString.Trim.Substring(6, 2)))

                dD_REPLY = GridDoc(ik, TSGrids.GetColNumberByName(ts, tsColumnsCount, "DATE_KVIT"))
                sT_REPLY = GridDoc(ik, TSGrids.GetColNumberByName(ts, tsColumnsCount, "TIME_KVIT"))
                dD_REPLY = New DateTime(Year(dD_REPLY), Month(dD_REPLY), DateAndTime.Day(dD_REPLY), CInt(sT_REPLY.ToString.Trim.Substring(0, 2)), CInt(sT_REPLY.ToString.Trim.Substring(3, 2)), CInt(sT_REPLY.ToString.Trim.Substring(6, 2)))

                ' The row is unchecked and its file moved or deleted only after the stored
                ' procedure reports success, so a database failure leaves the file in place for
                ' another attempt.
                If SaveEM(PathToKVITOK, GridDoc(ik, TSGrids.GetColNumberByName(ts, tsColumnsCount, "N_PS")).ToString.Trim,
                    GridDoc(ik, TSGrids.GetColNumberByName(ts, tsColumnsCount, "SIZE_ES")).ToString.Trim, dD_ES, dD_REPLY, sSTATUS_CHECK,
                    GridDoc(ik, TSGrids.GetColNumberByName(ts, tsColumnsCount, "OPER")).ToString.Trim,
                    GridDoc(ik, TSGrids.GetColNumberByName(ts, tsColumnsCount, "TEL_OPER")).ToString.Trim) Then
                    CountOK = CountOK + 1
                    ' The saved row is unchecked at once, so it no longer counts as selected even
                    ' if the run stops before the reload.
                    GridDoc(ik, 0) = False
                    GridDoc.UnSelect(ik)
                    ' Файл - успешно принятая квитанция - удаляется или перемещается
                    If rbMoveKVIT.Checked Then
                        If tbNewDirectory.Text.Trim.Length > 0 Then
                            ' The target is a subfolder of the source directory named by
                            ' tbNewDirectory; Check has already required that name to be non-empty
                            ' before the run starts.
                            strToMove = TbPath.Text.Trim & "\" & tbNewDirectory.Text.Trim
                            If IO.Directory.Exists(strToMove) = False Then
                                Try
                                    IO.Directory.CreateDirectory(strToMove)
                                Catch ex As Exception
                                    UpdateU4512_ESKR_DETAILS = False
                                    Beep()
                                    MsgBox("Ошибка при создании каталога " & vbNewLine & strToMove & vbNewLine & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                    Exit Function
                                End Try
                            End If
                        End If
                        Try
                            ' Any file of the same name already in the target is removed first,
                            ' with any error, such as the file not existing, ignored.
                            Kill(strToMove & "\" & KVIT_current)
                        Catch ex As Exception
                        End Try
                        Try
                            ' Copy, then delete: if the copy fails, the source file remains and
                            ' the run stops, though the database row for this receipt has already
                            ' been updated.
                            FileCopy(PathToKVITOK, strToMove & "\" & KVIT_current)
                        Catch ex As Exception
                            UpdateU4512_ESKR_DETAILS = False
                            Beep()
                            MsgBox("Ошибка при копировании файла квитанции " & vbNewLine & KVIT_current & vbNewLine & "из каталога " & TbPath.Text.Trim & vbNewLine & "в каталог   " & strToMove & vbNewLine & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try
                        Try
                            Kill(PathToKVITOK)
                        Catch ex As Exception
                            UpdateU4512_ESKR_DETAILS = False
                            Beep()
                            MsgBox("Ошибка при удалении файла квитанции " & vbNewLine & KVIT_current & vbNewLine & "из каталога " & TbPath.Text.Trim & vbNewLine & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try
                    End If
                    ' Delete mode removes the source file outright; the receipt content is kept
                    ' only if chkSaveKvitok sent it to the database.
                    If rbDeleteKVIT.Checked Then
                        Try
                            Kill(PathToKVITOK)
                        Catch ex As Exception
                            UpdateU4512_ESKR_DETAILS = False
                            Beep()
                            MsgBox("Ошибка при удалении файла квитанции " & vbNewLine & KVIT_current & vbNewLine & "из каталога " & TbPath.Text.Trim & vbNewLine & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try
                    End If
                End If
                ' DoEvents lets the progress label repaint during a long batch; the form was
                ' disabled beforehand, so no other input is acted on.
                LbToolBar.Text = "Приём квитанций: обработано " & CountSendFiles.ToString & " из " & intCountSelectKVITOK.ToString & " выбранных для приёма квитанций"
                System.Windows.Forms.Application.DoEvents()
            End If
        Next
        LbToolBar.Text = ""
        System.Windows.Forms.Cursor.Current = Cursors.Default

        ' True only when every checked row succeeded; for example, four checked with three saved
        ' gives False, and the caller shows "3 из 4".
        If CountOK = CountSendFiles Then UpdateU4512_ESKR_DETAILS = True

        ' Reloading rescans the directory, so moved or deleted files drop out of the grid, while
        ' files that were not saved reappear with their flags set again from their contents.
        FillGrid(TbPath.Text)
    End Function

    Private Function SaveEM(ByVal sPathToKVITOK As String, ByVal sN_PC As String,
                            ByVal sSIZE_ES As String, ByVal dD_ES As DateTime, ByVal dD_REPLY As DateTime,
                            ByVal sSTATUS_CHECK As String,
                            ByVal sOPER As String, ByVal sTEL_OPER As String) As Boolean
        Dim ds As New DataSet
        Dim RC As Integer
        Dim KVITOK As Byte()
        Dim sFile As FileStream
        Dim sStrError As IOException
        Dim comInsert As SqlCommand

        SaveEM = False
        ' A placeholder array; it is sent only when chkSaveKvitok is checked, and by then it has
        ' been replaced by the file contents.
        ReDim KVITOK(0)
        If chkSaveKvitok.Checked Then
            If Not File.Exists(sPathToKVITOK) Then
                Beep()
                MsgBox("Указанный файл " & sPathToKVITOK & vbNewLine &
                       " с квитанцией не найден.", MsgBoxStyle.Exclamation, Text)
                Exit Function
            End If

            Try
                sFile = New FileStream(sPathToKVITOK.Trim(), FileMode.OpenOrCreate, FileAccess.Read)
            Catch ex As Exception
                MsgBox("Ошибка при чтении файла с квитанцией:" & vbNewLine & sPathToKVITOK.Trim & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Чтение файла с квитанцией.")
                Exit Function
            End Try
            ' Sized to the file length; a 2048-byte file gives indexes 0 to 2047, and an empty
            ' file gives a zero-length array.
            ReDim KVITOK(CInt(sFile.Length) - 1)

            Try
                sFile.Read(KVITOK, 0, CInt(sFile.Length))
                ' returns bytes actually read

            Catch sStrError
                KVITOK = Nothing
                MsgBox("Ошибка при чтении файла с квитанцией:" & vbNewLine & sPathToKVITOK.Trim & vbNewLine & sStrError.Message & vbNewLine & sStrError.Source.ToString, MsgBoxStyle.Exclamation, "Чтение файла с квитанцией.")
                Exit Function
            Finally
                ' Close the file.
                sFile.Close()
            End Try
        End If

        Try
            ' gConString is a shared connection opened here and closed in Finally on every path,
            ' so it must be closed whenever SaveEM is entered.
            gConString.Open()
            comInsert = New SqlCommand
            comInsert.CommandType = CommandType.StoredProcedure
            comInsert.CommandText = "U4512_ESKR_DETAILS_UPDATE_KVIT"
            comInsert.Connection = gConString
            ' @RC is an output parameter that the procedure fills with its result code, read back
            ' after ExecuteNonQuery.
            comInsert.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
            comInsert.Parameters.Add(New SqlParameter("@BANK_ID", Current.Bank.ID))
            comInsert.Parameters.Add(New SqlParameter("@N_PC", sN_PC))
            ' FillGrid checked SIZE_ES to be digits only; a conversion failure here would land in
            ' the Catch below and return False.
            comInsert.Parameters.Add(New SqlParameter("@SIZE_ES", CInt(sSIZE_ES)))
            comInsert.Parameters.Add(New SqlParameter("@D_ES", dD_ES))
            comInsert.Parameters.Add(New SqlParameter("@D_REPLY", dD_REPLY))
            comInsert.Parameters.Add(New SqlParameter("@STATUS_CHECK", CInt(sSTATUS_CHECK)))
            comInsert.Parameters.Add(New SqlParameter("@REPLY_FILENAME", Path.GetFileName(sPathToKVITOK.Trim())))
            If chkSaveKvitok.Checked Then comInsert.Parameters.Add(New SqlParameter("@REPLY", KVITOK))
            comInsert.Parameters.Add(New SqlParameter("@OPER", sOPER))
            comInsert.Parameters.Add(New SqlParameter("@TEL_OPER", sTEL_OPER))
            comInsert.Parameters.Add(New SqlParameter("@UID", Current.User.UID))
            comInsert.ExecuteNonQuery()
            RC = CInt(comInsert.Parameters.Item("@RC").Value)
            ' According to the messages, 10 is an update error, and 15 means the ЭСКР awaiting a
            ' receipt was not found in the register or is not in the sent status.
            Select Case RC
                Case 10
                    MsgBox("Ошибка при обновлении ЭСКР." & vbNewLine & "Обработка квитанции " & sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function
                Case 15
                    MsgBox("ЭСКР, ожидающее квитанции о принятии/непринятии - не найдено в Журнале регистрации или не имеет статус «отправлено»." & vbNewLine & "Обработка квитанции " & sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function
                Case 0
                    SaveEM = True
            End Select
        Catch ex As Exception
            MsgBox("Ошибка при коррекции информации в таблице U4512_ESKR_DETAILS." & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, Text)
        Finally
            gConString.Close()
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Locks the option groups, the grid container and the save and close buttons for the length of
    ''' a save run; SetFormEnabled unlocks exactly the same set.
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

#Region "Выделение(отмена выделения)записей в таблице"

    ''' <summary>
    ''' Checks every visible row that passes CheckFillCurRow and leaves incomplete rows as they are;
    ''' the current row position is saved and restored around the loop.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click       'выделить все
        Dim ErrMessage As String
        Dim curposition As Integer
        Dim ik As Integer
        curposition = GridDoc.CurrentRowIndex
        For ik = 0 To GridDocCount - 1
            ' ErrMessage is reset for each row because CheckFillCurRow appends to it.
            ErrMessage = ""
            If CheckFillCurRow(ik, ErrMessage) Then
                GridDoc(ik, 0) = True
            End If
        Next
        GridDoc.CurrentRowIndex = curposition
    End Sub

    ''' <summary>
    ''' Clears the check mark on every visible row without any validation, restoring the current row
    ''' position afterwards.
    ''' </summary>
    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click      'отменить все
        Dim curposition As Integer
        Dim ik As Integer
        curposition = GridDoc.CurrentRowIndex
        For ik = 0 To GridDocCount - 1
            GridDoc(ik, 0) = False
        Next
        GridDoc.CurrentRowIndex = curposition
    End Sub

#End Region

#Region "Выбор каталога с файлами квитанций"

    ''' <summary>
    ''' Opens the folder dialog at the current path when Dir reports it as an existing directory;
    ''' any error from that probe is ignored and the dialog opens at its default. A non-empty choice
    ''' replaces the path and reloads the grid without going through CheckUslOtbora.
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim pathString As String

        pathString = TbPath.Text.Trim()
        If pathString.Length > 0 Then
            If pathString.Substring(pathString.Length - 1, 1) = "\" Then
                pathString = pathString.Substring(0, pathString.Length - 1)
            End If
            Try
                ' Dir returns an empty string for a missing folder, and the length converts to
                ' True only when it is non-zero.
                If Dir(pathString, FileAttribute.Directory).Trim.Length Then FolderBrowserDialog1.SelectedPath = pathString
            Catch exc As Exception
            End Try
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then                  'проверяем нажата ли кнопка
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                TbPath.Text = FolderBrowserDialog1.SelectedPath
                FillGrid(TbPath.Text)
            End If
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

#End Region

#Region "Отбор и сортировка на Grid-е"

    ''' <summary>
    ''' Clearing all four date bounds and then going through btnSelect_Click means the reload still
    ''' passes the path checks in CheckUslOtbora.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        tbD_ES_BEG.Text = ""
        tbD_ES_END.Text = ""
        tbD_REPLY_BEG.Text = ""
        tbD_REPLY_END.Text = ""
        btnSelect_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Returns True only if the path is filled and exists and neither date range is reversed. It
    ''' stops at the first failure, reports it and moves focus to the control concerned. A range is
    ''' compared only when both its bounds are filled, using FormatDateForEqual on each bound.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean

        CheckUslOtbora = False
        If TbPath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует путь к каталогу с квитанциями о принятии/непринятии ЭСКР.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowser.Focus()
        ElseIf Not Directory.Exists(TbPath.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с квитанциями о принятии/непринятии ЭСКР.", MsgBoxStyle.Exclamation, Me.Text)
            TbPath.Focus()
        ElseIf tbD_ES_BEG.Text.Trim.Length <> 0 And tbD_ES_END.Text.Trim.Length <> 0 AndAlso FormatDateForEqual(tbD_ES_BEG.Text) > FormatDateForEqual(tbD_ES_END.Text) Then
            Beep()
            MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_ES_BEG.Focus()
        ElseIf tbD_REPLY_BEG.Text.Trim.Length <> 0 And tbD_REPLY_END.Text.Trim.Length <> 0 AndAlso FormatDateForEqual(tbD_REPLY_BEG.Text) > FormatDateForEqual(tbD_REPLY_END.Text) Then
            Beep()
            MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_REPLY_BEG.Focus()
        Else
            CheckUslOtbora = True
        End If

    End Function

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        If CheckUslOtbora() Then FillGrid(TbPath.Text)

    End Sub

#End Region

#Region "Кнопки над списком"

    ''' <summary>
    ''' Passes the current row's full file path and the form handle to VK.ShowByViewerFromReestr;
    ''' nothing happens when the FileName cell is blank.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim.Length > 0 Then
            Dim PathToKVITOK As String = TbPath.Text.Trim & "\" & GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim
            VK.ShowByViewerFromReestr(PathToKVITOK, Me.Handle, False)
        End If
    End Sub

#End Region

#Region "COntext-menu"

    ''' <summary>
    ''' Context menu items mirror the buttons' enabled state, and the colour item's caption offers
    ''' the opposite of the current Priz_Color setting.
    ''' </summary>
    Private Sub CntMnu4512_KVITOK_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CntMnu4512U_KVIT.Popup
        MnuPrint.Enabled = btnPrint.Enabled
        MnuSaveKvitok.Enabled = btnSaveKvitok.Enabled

        MnuColor.Enabled = True
        If Priz_Color = True Then
            MnuColorOff.Text = "Отключить"
        Else
            MnuColorOff.Text = "Включить"
        End If

    End Sub

    Private Sub MnuShowLeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuShowLeg.Click
        Dim y_frmLegenda As FrmLegenda4512U_KVIT

        y_frmLegenda = New FrmLegenda4512U_KVIT()
        y_frmLegenda.ShowDialog()
    End Sub

    ''' <summary>
    ''' Flips the colouring flag and repaints the grid without reloading it.
    ''' </summary>
    Private Sub MnuColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        Priz_Color = Not Priz_Color
        GridDoc.Refresh()
    End Sub

#End Region

    ''' <summary>
    ''' Move mode enables the folder name box and, if it is blank, fills it with today's date as
    ''' dd.MM.yyyy; leaving move mode clears the name.
    ''' </summary>
    Private Sub rbMoveKVIT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMoveKVIT.CheckedChanged
        tbNewDirectory.Enabled = rbMoveKVIT.Checked
        If rbMoveKVIT.Checked And tbNewDirectory.Text.Trim.Length = 0 Then tbNewDirectory.Text = Format(Date.Now, "dd.MM.yyyy")
        If rbMoveKVIT.Checked = False Then tbNewDirectory.Text = ""
    End Sub

    ''' <summary>
    ''' Every edit of the folder name goes through FiltrFileName.
    ''' </summary>
    Private Sub tbNewDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        FiltrFileName(tbNewDirectory)
    End Sub

#Region "Переходы по нажатию на <Enter>"

    ''' <summary>
    ''' Enter moves focus to the next control in tab order instead of staying in the text box.
    ''' </summary>
    Private Sub tbD_ES_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ES_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then      'Если нажата клавиша Enter
            e.Handled = True                'Сообщаем, что событие обработано
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_ES_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ES_END.TextChanged
        FiltrInputDate(tbD_ES_END)
    End Sub

    Private Sub tbD_ES_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ES_END.KeyDown
        If e.KeyCode = Keys.Enter Then      'Если нажата клавиша Enter
            e.Handled = True                'Сообщаем, что событие обработано
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_REPLY_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY_BEG.TextChanged
        FiltrInputDate(tbD_REPLY_BEG)
    End Sub

    Private Sub tbD_REPLY_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then      'Если нажата клавиша Enter
            e.Handled = True                'Сообщаем, что событие обработано
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the last date box wraps focus back to the first date box.
    ''' </summary>
    Private Sub tbD_REPLY_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY_END.KeyDown
        If e.KeyCode = Keys.Enter Then      'Если нажата клавиша Enter
            e.Handled = True                'Сообщаем, что событие обработано
            tbD_ES_BEG.Focus()
        End If
    End Sub

    Private Sub tbD_REPLY_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY_END.TextChanged
        FiltrInputDate(tbD_REPLY_END)
    End Sub

    Private Sub tbD_ES_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ES_BEG.TextChanged
        FiltrInputDate(tbD_ES_BEG)
    End Sub

    ''' <summary>
    ''' On leaving a date box, its text goes through FormatInputDate, while the TextChanged handlers
    ''' pass each edit through FiltrInputDate.
    ''' </summary>
    Private Sub tbD_ES_END_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ES_END.LostFocus
        FormatInputDate(tbD_ES_END, True)
    End Sub

    Private Sub tbD_REPLY_END_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY_END.LostFocus
        FormatInputDate(tbD_REPLY_END, True)
    End Sub

    Private Sub tbD_REPLY_BEG_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY_BEG.LostFocus
        FormatInputDate(tbD_REPLY_BEG, True)
    End Sub

    Private Sub tbD_ES_BEG_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ES_BEG.LostFocus
        FormatInputDate(tbD_ES_BEG, True)
    End Sub

    ''' <summary>
    ''' Enter on the checkbox also returns focus to the first date box.
    ''' </summary>
    Private Sub chkSaveKvitok_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSaveKvitok.KeyDown
        If e.KeyCode = Keys.Enter Then      'Если нажата клавиша Enter
            e.Handled = True                'Сообщаем, что событие обработано
            tbD_ES_BEG.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The menu items reuse the button handlers through PerformClick; Popup has already disabled
    ''' each menu item whenever its button is disabled.
    ''' </summary>
    Private Sub MnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrint.Click
        btnPrint.PerformClick()
    End Sub

    Private Sub MnuSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveKvitok.Click
        btnSaveKvitok.PerformClick()
    End Sub

#End Region

    ''' <summary>
    ''' Checks only the length and the six underscore positions 10, 15, 20, 22, 24 and 29; the
    ''' length test comes first, so the Substring calls never run past the end of the name. The
    ''' other characters are not examined here.
    ''' </summary>
    Public Function IsFormatKVIT(ByVal FileName As String, ByVal iLen As Integer) As Boolean
        If FileName.Length <> iLen Then
            IsFormatKVIT = False
        Else
            If FileName.Substring(10, 1) <> "_" Or FileName.Substring(15, 1) <> "_" Or FileName.Substring(20, 1) <> "_" Or FileName.Substring(22, 1) <> "_" Or FileName.Substring(24, 1) <> "_" Or FileName.Substring(29, 1) <> "_" Then
                IsFormatKVIT = False
            Else
                IsFormatKVIT = True
            End If
        End If
    End Function

End Class

' Lists receipt XML files from a chosen folder and shows them in a checkable grid that can be
' filtered by date. Only files named with a leading F or E, 32 characters long and carrying this
' bank's registration number are listed, with status, message and receipt timestamps, size and
' operator data. FillGrid sets the shared fields ts, tsColumnsCount and GridDocCount, and every
' later row or column lookup depends on them, so it must run before any select, print or save.
' Saving sends each checked file's text and fields to a stored procedure, then moves or deletes
' the file, then reloads the grid.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml
Imports BCCAS

Public Class Frm788P_ES_KVIT
    ''' <summary>
    ''' Grid table style reused by every FillGrid call. Its column styles are cleared and rebuilt
    ''' each time, and it is passed with tsColumnsCount to GetColNumberByName whenever a cell is
    ''' located by column name.
    ''' </summary>
    Dim ts As New DataGridTableStyle 'объявление таблицы-стиля для грида
    ''' <summary>
    ''' Number of column styles FillGrid added to ts. It is reset to zero before each rebuild and
    ''' grows by one for each of the ten table columns.
    ''' </summary>
    Dim tsColumnsCount As Integer = 0 'кол-во столбцов, отображаемых в гриде
    ''' <summary>
    ''' Number of rows visible through the filtered view after the last FillGrid. Every loop over
    ''' grid rows uses it as its bound, and it is zero when no folder is loaded.
    ''' </summary>
    Dim GridDocCount As Integer = 0 'кол-во документов в гриде

    ''' <summary>
    ''' Set by Check to the number of checked rows at the moment Save is pressed. It is used only in
    ''' the progress label and the partial-success message.
    ''' </summary>
    Dim intCountSelectKVITOK As Integer 'исходное кол-во выделенных квитанций
    ''' <summary>
    ''' Passed to each text column style when the grid is built. MnuColorOff flips it and pushes the
    ''' new value into the existing styles.
    ''' </summary>
    Dim Priz_Color As Boolean = True 'признак наличия цветовой поддержки в ЭС - по умолчанию включено

    ''' <summary>
    ''' Prepares the form. It takes the folder from the global setting, validates it and fills the
    ''' grid, then selects move mode and puts focus in the first date box.
    ''' </summary>
    Private Sub Frm788P_KVIT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Priz_Color = True 'признак наличия цветовой поддержки в ЭС - по умолчанию включено

        TbPath.Text = gPathToES788P_KVIT.Trim

        If TbPath.Text.Length > 0 Then
            ' A trailing backslash is stripped because later code appends "\" plus a file or
            ' folder name to this path.
            If TbPath.Text.Substring(TbPath.Text.Length - 1, 1) = "\" Then TbPath.Text = TbPath.Text.Substring(0, TbPath.Text.Length - 1)
            ' With a missing folder the grid is never filled, so the action buttons are disabled
            ' rather than left acting on an empty grid.
            If Not Directory.Exists(TbPath.Text) Then
                MsgBox("Указан не существующий путь к Каталогу для квитанций о принятии (непринятии) ЭС.", MsgBoxStyle.Exclamation, Me.Text)
                btnSelectAll.Enabled = False
                btnUnSelectAll.Enabled = False
                btnPrint.Enabled = False
                btnSaveKvitok.Enabled = False
            Else
                ' At load the date boxes are still empty, so no filter applies and every
                ' qualifying file is listed.
                FillGrid(TbPath.Text)
            End If
        End If

        ' Checking this button fires rbMoveKVIT_CheckedChanged, which enables the new-folder box
        ' and fills it with today's date when it is empty.
        rbMoveKVIT.Checked = True
        tbD_ES_BEG.Focus()

        SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' CountOK starts at zero and is incremented by UpdateP788_ES_ARJ_DETAILS through ByRef. After
    ''' a partial run it holds how many selected files were actually saved.
    ''' </summary>
    Private Sub btnSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveKvitok.Click
        Dim CountOK As Integer = 0

        If Check() = True Then
            ' Controls stay disabled while the save runs because its loop calls
            ' Application.DoEvents. Without this, a click processed there could start a second
            ' save or close the form mid-run.
            SetFormDisabled()

            If UpdateP788_ES_ARJ_DETAILS(CountOK) = True Then
                'принятие квитанций выполнено успешно
                MsgBox("Приём квитанций о принятии (непринятии) ЭС осуществлён успешно.", MsgBoxStyle.Information, Me.Text)
            Else
                ' Also reached when the run stopped early on an error, so the count can be below
                ' the selected total. For example, it reports 3 of 5 if the fourth file failed.
                MsgBox("Приём квитанций о принятии (непринятии) ЭС осуществлён, успешно обработано " + CountOK.ToString + " из " + intCountSelectKVITOK.ToString + " выбранных файлов.", MsgBoxStyle.Information, Me.Text)
            End If

            SetFormEnabled()
        End If

    End Sub

    ''' <summary>
    ''' Counts the checked rows in the visible view and records that count for the progress
    ''' messages. It returns True only when at least one row is checked and, in move mode, a target
    ''' folder name is given. On failure it beeps, explains and focuses the control to fix.
    ''' </summary>
    Private Function Check() As Boolean
        Dim i As Integer
        Dim intCount As Integer = 0
        Dim ret As Boolean = False

        For i = 0 To GridDocCount - 1
            ' Reads the SELECT_FLAG cell of each visible row at the column position looked up by
            ' name.
            If GridDoc.Item(i, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then
                intCount = intCount + 1
            End If
        Next

        intCountSelectKVITOK = intCount

        If intCount = 0 Then
            Beep()
            MsgBox("В списке не выбран ни один файл.", MsgBoxStyle.Exclamation, Me.Text)

            GridDoc.Focus()
        Else
            ' Move mode needs the folder name because the move step in UpdateP788_ES_ARJ_DETAILS
            ' builds its target path only from tbNewDirectory.
            If rbMoveKVIT.Checked = True AndAlso tbNewDirectory.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Me.Text)

                tbNewDirectory.Focus()
            Else
                ret = True
            End If
        End If

        Return ret
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch for the given folder. It defines a ten-column FILE_INFO
    ''' table, adds one row per qualifying receipt file that parses as XML, and binds a DataView
    ''' filtered by the four date boxes. It then rebuilds the column styles. Buttons are disabled
    ''' first and re-enabled only when the filtered view has rows; an empty path clears the grid and
    ''' returns with them still disabled.
    ''' </summary>
    Private Sub FillGrid(ByVal strDirPath As String)
        Dim dsKVITOK_info As New DataSet()
        Dim dtFILE_INFO As New DataTable("FILE_INFO")
        Dim dcFILE_INFO As DataColumn
        Dim drFILE_INFO As DataRow

        Dim strWhere As String = ""
        Dim dvFILE_INFO As New DataView()

        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        btnSaveKvitok.Enabled = False
        btnPrint.Enabled = False

        LbCount.Text = ""
        ' Reset here so that, if the path is empty and the method returns early, every loop over
        ' grid rows does nothing.
        GridDocCount = 0

        If strDirPath.Trim.Length > 0 Then
            'формировани dtFILE_INFO - списка файлов и информации о них
            dcFILE_INFO = New DataColumn()
            dcFILE_INFO.DataType = GetType(System.Boolean)
            dcFILE_INFO.ColumnName = "SELECT_FLAG"
            dcFILE_INFO.AutoIncrement = False
            dcFILE_INFO.Caption = "SELECT_FLAG"
            dcFILE_INFO.ReadOnly = False
            dcFILE_INFO.Unique = False
            dtFILE_INFO.Columns.Add(dcFILE_INFO)

            dcFILE_INFO = New DataColumn()
            dcFILE_INFO.DataType = GetType(System.String)
            dcFILE_INFO.ColumnName = "FileName"
            dcFILE_INFO.AutoIncrement = False
            dcFILE_INFO.Caption = "FileName"
            dcFILE_INFO.ReadOnly = False
            dcFILE_INFO.Unique = False
            dtFILE_INFO.Columns.Add(dcFILE_INFO)

            dcFILE_INFO = New DataColumn()
            dcFILE_INFO.DataType = GetType(System.String)
            dcFILE_INFO.ColumnName = "STATUS_CHECK"
            dcFILE_INFO.AutoIncrement = False
            dcFILE_INFO.Caption = "STATUS_CHECK"
            dcFILE_INFO.ReadOnly = False
            dcFILE_INFO.Unique = False
            dtFILE_INFO.Columns.Add(dcFILE_INFO)

            dcFILE_INFO = New DataColumn()
            ' DATE_ES and DATE_KVIT are typed DateTime so the RowFilter below can compare them
            ' with date bounds. The time columns stay strings that the save step later slices by
            ' character position.
            dcFILE_INFO.DataType = GetType(System.DateTime)
            dcFILE_INFO.ColumnName = "DATE_ES"
            dcFILE_INFO.AutoIncrement = False
            dcFILE_INFO.Caption = "DATE_ES"
            dcFILE_INFO.ReadOnly = False
            dcFILE_INFO.Unique = False
            dtFILE_INFO.Columns.Add(dcFILE_INFO)

            dcFILE_INFO = New DataColumn()
            dcFILE_INFO.DataType = GetType(System.String)
            dcFILE_INFO.ColumnName = "TIME_ES"
            dcFILE_INFO.AutoIncrement = False
            dcFILE_INFO.Caption = "TIME_ES"
            dcFILE_INFO.ReadOnly = False
            dcFILE_INFO.Unique = False
            dtFILE_INFO.Columns.Add(dcFILE_INFO)

            dcFILE_INFO = New DataColumn()
            dcFILE_INFO.DataType = GetType(System.DateTime)
            dcFILE_INFO.ColumnName = "DATE_KVIT"
            dcFILE_INFO.AutoIncrement = False
            dcFILE_INFO.Caption = "DATE_KVIT"
            dcFILE_INFO.ReadOnly = False
            dcFILE_INFO.Unique = False
            dtFILE_INFO.Columns.Add(dcFILE_INFO)

            dcFILE_INFO = New DataColumn()
            dcFILE_INFO.DataType = GetType(System.String)
            dcFILE_INFO.ColumnName = "TIME_KVIT"
            dcFILE_INFO.AutoIncrement = False
            dcFILE_INFO.Caption = "TIME_KVIT"
            dcFILE_INFO.ReadOnly = False
            dcFILE_INFO.Unique = False
            dtFILE_INFO.Columns.Add(dcFILE_INFO)

            dcFILE_INFO = New DataColumn()
            dcFILE_INFO.DataType = GetType(System.String)
            dcFILE_INFO.ColumnName = "SIZE_ES"
            dcFILE_INFO.AutoIncrement = False
            dcFILE_INFO.Caption = "SIZE_ES"
            dcFILE_INFO.ReadOnly = False
            dcFILE_INFO.Unique = False
            dtFILE_INFO.Columns.Add(dcFILE_INFO)

            dcFILE_INFO = New DataColumn()
            dcFILE_INFO.DataType = GetType(System.String)
            dcFILE_INFO.ColumnName = "OPER"
            dcFILE_INFO.AutoIncrement = False
            dcFILE_INFO.Caption = "OPER"
            dcFILE_INFO.ReadOnly = False
            dcFILE_INFO.Unique = False
            dtFILE_INFO.Columns.Add(dcFILE_INFO)

            dcFILE_INFO = New DataColumn()
            dcFILE_INFO.DataType = GetType(System.String)
            dcFILE_INFO.ColumnName = "TEL_OPER"
            dcFILE_INFO.AutoIncrement = False
            dcFILE_INFO.Caption = "TEL_OPER"
            dcFILE_INFO.ReadOnly = False
            dcFILE_INFO.Unique = False
            dtFILE_INFO.Columns.Add(dcFILE_INFO)

            ' Only this one table is ever added, so later code refers to it as Tables(0).
            dsKVITOK_info.Tables.Add(dtFILE_INFO)

            'формирование списка файлов и информации о них в dtFILE_INFO 
            Dim DirInfo As New System.IO.DirectoryInfo(strDirPath)
            Dim FName As System.IO.FileInfo
            Dim CheckXML As Boolean
            ' k counts rows added during the scan and is reused afterwards as the loop index over
            ' table columns.
            Dim k As Integer = -1
            Dim sTmp As String = ""
            ' When True, further unreadable files are skipped silently instead of prompting for
            ' each one.
            Dim XMLFile_ED_No_Report As Boolean = False 'признак продолжения произода отчета при неудачных попытках чтения ЭД из XML-файлов
            Dim YesNo As System.Windows.Forms.DialogResult

            For Each FName In DirInfo.GetFiles
                ' A file qualifies only if its trimmed name starts with F or E and passes
                ' IsFormatUV with length 32. Any other file in the folder is ignored without a
                ' message.
                If (FName.Name.ToString.Trim.Substring(0, 1) = "F" Or FName.Name.ToString.Trim.Substring(0, 1) = "E") And IsFormatUV(FName.Name.ToString.Trim, 32) Then

                    CheckXML = False
                    Dim ds As New DataSet()
                    ' This full DataSet.ReadXml pass is only a parse check. Its result is not
                    ' used, and a file that throws here is never listed.
                    Try
                        ds.ReadXml(FName.FullName)
                        CheckXML = True
                    Catch ex As Exception
                        If XMLFile_ED_No_Report = False Then
                            YesNo = MessageBox.Show("Ошибка! Невозможно прочитать XML-файл Квитанции" + Chr(13) + Chr(10) + FName.Name + Chr(13) + Chr(10) + "Возможно, XML-файл поврежден или содержит КА (код аутентификации)." + Chr(13) + Chr(10) + "В этом случае проведите процедуру аутентификации файла c помощью СКЗИ." + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "Продолжить формировать сообщения о неудачных попытках чтения XML-файлов?", Me.Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                            ' Yes keeps prompting for later bad files and No turns the prompts off
                            ' for the rest of this scan. Cancel, or closing the box, ends the scan
                            ' at once, so files not yet reached are left out of the grid while
                            ' rows already found are still shown.
                            Select Case YesNo
                                Case Windows.Forms.DialogResult.Yes
                                Case Windows.Forms.DialogResult.No
                                    XMLFile_ED_No_Report = True
                                Case Else
                                    Exit For
                            End Select
                        End If
                    End Try

                    'заполняем информацией таблицу FILE_INFO
                    If CheckXML = True Then
                        k = k + 1
                        drFILE_INFO = dtFILE_INFO.NewRow

                        ' Every row starts checked. Any missing or malformed mandatory value below
                        ' unchecks it, but the row is still shown so the user can see it.
                        drFILE_INFO("SELECT_FLAG") = True
                        drFILE_INFO("FileName") = FName.Name.ToString.Trim

                        sTmp = ""
                        'зачитываем статус ЭС из XML-файла
                        'REZ_ES = <STATUS_CHECK> - обязательный тэг
                        sTmp = GetValueFromXML(FName.FullName, "REZ_ES", CheckXML)
                        If sTmp.Trim.Length > 0 Then
                            'если REZ_ES задан и допустимый, то заполняем информацию таблицу STATUS_CHECK 
                            drFILE_INFO("STATUS_CHECK") = sTmp
                        Else
                            ' A missing or empty status leaves the cell empty and the row
                            ' unchecked. The save step stops the whole run on a status it does not
                            ' recognise.
                            drFILE_INFO("SELECT_FLAG") = False
                        End If

                        sTmp = ""
                        'зачитываем дату формирования ЭС из XML-файла
                        'DATE_ES - обязательный тэг
                        sTmp = GetValueFromXML(FName.FullName, "DATE_ES", CheckXML)
                        If sTmp.Trim.Length > 0 Then
                            'если DATE_ES задан, то проверяем формат
                            If CheckDatDDMMYYYY(sTmp) = True Then
                                drFILE_INFO("DATE_ES") = Convert_DDdotMMdotYYYY_To_Date(SetDotForDate(sTmp))
                            Else
                                'неверный формат даты в DATE_ES
                                drFILE_INFO("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <DATE_ES> в файле " + FName.FullName + " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            drFILE_INFO("SELECT_FLAG") = False
                        End If

                        sTmp = ""
                        'зачитываем время формирования ЭС из XML-файла
                        'TIME_ES - обязательный тэг
                        sTmp = GetValueFromXML(FName.FullName, "TIME_ES", CheckXML)
                        If sTmp.Trim.Length > 0 Then
                            'если TIME_ES задан, то проверяем формат
                            If CheckTimeHHMMSS(sTmp) = True Then
                                drFILE_INFO("TIME_ES") = SetColonForDate(sTmp)
                            Else
                                'неверный формат времени в TIME_ES
                                drFILE_INFO("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <TIME_ES> в файле " + FName.FullName + " не соответствует формату ЧЧ:ММ:СС.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            drFILE_INFO("SELECT_FLAG") = False
                        End If

                        sTmp = ""
                        'зачитываем дату формирования КВИТ из XML-файла
                        'DATE_KVIT - обязательный тэг
                        sTmp = GetValueFromXML(FName.FullName, "DATE_KVIT", CheckXML)
                        If sTmp.Trim.Length > 0 Then
                            'если DATE_KVIT задан, то проверяем формат
                            If CheckDatDDMMYYYY(sTmp) = True Then
                                drFILE_INFO("DATE_KVIT") = Convert_DDdotMMdotYYYY_To_Date(SetDotForDate(sTmp))
                            Else
                                'неверный формат даты в DATE_KVIT
                                drFILE_INFO("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <DATE_KVIT> в файле " + FName.FullName + " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            drFILE_INFO("SELECT_FLAG") = False
                        End If

                        sTmp = ""
                        'зачитываем время формирования КВИТ из XML-файла
                        'TIME_KVIT - обязательный тэг
                        sTmp = GetValueFromXML(FName.FullName, "TIME_KVIT", CheckXML)
                        If sTmp.Trim.Length > 0 Then
                            'если TIME_KVIT задан, то проверяем формат
                            If CheckTimeHHMMSS(sTmp) = True Then
                                drFILE_INFO("TIME_KVIT") = SetColonForDate(sTmp)
                            Else
                                'неверный формат времени в TIME_KVIT
                                drFILE_INFO("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <TIME_KVIT> в файле " + FName.FullName + " не соответствует формату ЧЧ:ММ:СС.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            drFILE_INFO("SELECT_FLAG") = False
                        End If

                        sTmp = ""
                        'зачитываем размер ЭС из XML-файла
                        'SIZE_ES - обязательный тэг
                        sTmp = GetValueFromXML(FName.FullName, "SIZE_ES", CheckXML)
                        If sTmp.Trim.Length > 0 Then
                            'если SIZE_ES задан, то проверяем формат
                            If CheckNumberOnly(sTmp) = True Then
                                drFILE_INFO("SIZE_ES") = sTmp
                            Else
                                'неверный формат SIZE_ES
                                drFILE_INFO("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <SIZE_ES> в файле " + FName.FullName + " не целочисленное.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            drFILE_INFO("SELECT_FLAG") = False
                        End If

                        sTmp = ""
                        'зачитываем идентификатор оператора из XML-файла
                        'OPER - необязательный тэг
                        sTmp = GetValueFromXML(FName.FullName, "OPER", CheckXML)
                        If sTmp.Trim.Length > 0 Then
                            'если OPER задан, то заполняем информацию таблицу OPER 
                            drFILE_INFO("OPER") = sTmp
                        End If

                        sTmp = ""
                        'зачитываем телефон оператора из XML-файла
                        'TEL_OPER - необязательный тэг
                        sTmp = GetValueFromXML(FName.FullName, "TEL_OPER", CheckXML)
                        If sTmp.Trim.Length > 0 Then
                            'если TEL_OPER задан, то заполняем информацию таблицу TEL_OPER 
                            drFILE_INFO("TEL_OPER") = sTmp
                        End If

                        'заполнение строки завершено, добавляем строку в таблицу 
                        If CheckXML = True Then dtFILE_INFO.Rows.Add(drFILE_INFO)
                    End If
                End If
            Next

            'заполнение грида
            GridDoc.TableStyles.Clear()
            ' The table is bound first, then replaced below by its DefaultView so the date filter
            ' can act on it.
            GridDoc.DataSource = dsKVITOK_info.Tables(0)
            dvFILE_INFO = dsKVITOK_info.Tables(0).DefaultView

            'стоим фильтр для формирования таблицы грида
            If tbD_ES_BEG.Text.Trim.Length > 0 Then
                strWhere = " DATE_ES >= '" + Convert_DDdotMMdotYYYY_To_Date(tbD_ES_BEG.Text.Trim).ToString + "'"
            End If

            If tbD_ES_END.Text.Trim.Length > 0 Then
                If strWhere.Trim.Length > 0 Then strWhere = strWhere + "and "
                strWhere = strWhere + " DATE_ES <= '" + Convert_DDdotMMdotYYYY_To_Date(tbD_ES_END.Text.Trim).ToString + "'"
            End If

            If tbD_REPLY_BEG.Text.Trim.Length > 0 Then
                If strWhere.Trim.Length > 0 Then strWhere = strWhere + "and "
                strWhere = strWhere + " DATE_KVIT >= '" + Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY_BEG.Text.Trim).ToString + "'"
            End If

            If tbD_REPLY_END.Text.Trim.Length > 0 Then
                If strWhere.Trim.Length > 0 Then strWhere = strWhere + "and "
                strWhere = strWhere + " DATE_KVIT <= '" + Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY_END.Text.Trim).ToString + "'"
            End If

            ' The filter is applied before counting, so GridDocCount and the position label
            ' reflect only visible rows, and all index loops run over the filtered view.
            dvFILE_INFO.RowFilter = strWhere
            GridDoc.DataSource = dvFILE_INFO

            'настраиваем формат грида
            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True

            ts.ColumnHeadersVisible = True
            ' MappingName matches the DataTable name FILE_INFO; the grid applies a table style
            ' only to a source whose name it maps.
            ts.MappingName = "FILE_INFO"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = System.Drawing.Color.LightGray
            ts.BackColor = System.Drawing.Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            GridDocCount = dvFILE_INFO.Count
            ' Shows the 1-based current row over the total, for example "3 / 7" when the third of
            ' seven rows is current. With no rows it shows "0 / 0".
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

            ' A fresh text style and checkbox style are created for each table column, but only
            ' the one matching the column name is added. The grid therefore shows columns in table
            ' order, with SELECT_FLAG first.
            For k = 0 To dsKVITOK_info.Tables(0).Columns.Count - 1
                Dim TSCol As New ClsStyle4512U_KVIT
                Dim CheckBox As New DataGridBoolColumn

                ' Each text style receives the STATUS_CHECK column name, the grid and the current
                ' color flag. MnuColorOff makes the same call on the existing styles when the flag
                ' changes.
                TSCol.Style4512U_KVIT("STATUS_CHECK", GridDoc, Priz_Color, "")

                TSCol.ReadOnly = True
                TSCol.NullText = ""
                TSCol.Alignment = HorizontalAlignment.Left

                ' Only the checkbox column is editable. AllowNull False keeps it two-state, True
                ' or False.
                CheckBox.ReadOnly = False
                CheckBox.NullText = ""
                CheckBox.Alignment = HorizontalAlignment.Center
                CheckBox.AllowNull = False

                Select Case dsKVITOK_info.Tables(0).Columns.Item(k).ColumnName.Trim

                    Case "SELECT_FLAG"
                        CheckBox.HeaderText = "Принять" + Chr(13) + Chr(10) + "квитанцию"
                        CheckBox.MappingName = "SELECT_FLAG"
                        CheckBox.Width = 80
                        ts.GridColumnStyles.Add(CheckBox)
                        tsColumnsCount += 1

                    Case "FileName"
                        TSCol.HeaderText = "Имя" + Chr(13) + Chr(10) + "файла" + Chr(13) + Chr(10) + "с квитанцией"
                        TSCol.MappingName = "FileName"
                        TSCol.Width = 280
                        TSCol.Alignment = HorizontalAlignment.Left

                        ts.GridColumnStyles.Add(TSCol)
                        tsColumnsCount += 1

                    Case "STATUS_CHECK"
                        TSCol.HeaderText = "Статус" + Chr(13) + Chr(10) + "ЭС"
                        TSCol.MappingName = "STATUS_CHECK"
                        TSCol.Width = 120
                        TSCol.Alignment = HorizontalAlignment.Left

                        ts.GridColumnStyles.Add(TSCol)
                        tsColumnsCount += 1

                    Case "DATE_ES"
                        TSCol.HeaderText = "Дата" + Chr(13) + Chr(10) + "формирования" + Chr(13) + Chr(10) + "ЭС"
                        TSCol.MappingName = "DATE_ES"
                        TSCol.Width = 120
                        TSCol.Alignment = HorizontalAlignment.Center
                        ' Format affects display only. The cell still holds a DateTime, which the
                        ' save step reads back with CType.
                        TSCol.Format = "dd.MM.yyyy"

                        ts.GridColumnStyles.Add(TSCol)
                        tsColumnsCount += 1

                    Case "TIME_ES"
                        TSCol.HeaderText = "Время" + Chr(13) + Chr(10) + "формирования" + Chr(13) + Chr(10) + "ЭС"
                        TSCol.MappingName = "TIME_ES"
                        TSCol.Width = 120
                        TSCol.Alignment = HorizontalAlignment.Center

                        ts.GridColumnStyles.Add(TSCol)
                        tsColumnsCount += 1

                    Case "DATE_KVIT"
                        TSCol.HeaderText = "Дата" + Chr(13) + Chr(10) + "формирования" + Chr(13) + Chr(10) + "квитанции"
                        TSCol.MappingName = "DATE_KVIT"
                        TSCol.Width = 120
                        TSCol.Alignment = HorizontalAlignment.Center
                        TSCol.Format = "dd.MM.yyyy"

                        ts.GridColumnStyles.Add(TSCol)
                        tsColumnsCount += 1

                    Case "TIME_KVIT"
                        TSCol.HeaderText = "Время" + Chr(13) + Chr(10) + "формирования" + Chr(13) + Chr(10) + "квитанции"
                        TSCol.MappingName = "TIME_KVIT"
                        TSCol.Width = 120
                        TSCol.Alignment = HorizontalAlignment.Center

                        ts.GridColumnStyles.Add(TSCol)
                        tsColumnsCount += 1

                    Case "SIZE_ES"
                        TSCol.HeaderText = "Размер файла" + Chr(13) + Chr(10) + "ЭС" + Chr(13) + Chr(10) + "в байтах"
                        TSCol.MappingName = "SIZE_ES"
                        TSCol.Width = 120
                        TSCol.Alignment = HorizontalAlignment.Center

                        ts.GridColumnStyles.Add(TSCol)
                        tsColumnsCount += 1

                    Case "OPER"
                        TSCol.HeaderText = "Идентификатор" + Chr(13) + Chr(10) + "оператора"
                        TSCol.MappingName = "OPER"
                        TSCol.Width = 120
                        TSCol.Alignment = HorizontalAlignment.Left

                        ts.GridColumnStyles.Add(TSCol)
                        tsColumnsCount += 1

                    Case "TEL_OPER"
                        TSCol.HeaderText = "Телефон" + Chr(13) + Chr(10) + "оператора"
                        TSCol.MappingName = "TEL_OPER"
                        TSCol.Width = 120
                        TSCol.Alignment = HorizontalAlignment.Left

                        ts.GridColumnStyles.Add(TSCol)
                        tsColumnsCount += 1

                End Select
            Next

            ' The style is attached only after all its column styles are in place.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()

        Else
            ' Empty path: the grid is unbound and the method returns with all action buttons still
            ' disabled from the top.
            GridDocCount = 0
            GridDoc.DataSource = Nothing
            Exit Sub
        End If

        ' Buttons follow the filtered row count, not the number of files found. A filter that
        ' hides every row therefore also disables saving and printing.
        If dvFILE_INFO.Count > 0 Then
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

        ' Audit users can browse, filter and print but never save. SetFormEnabled applies the same
        ' rule.
        If Current.User.IsAUDIT = True Then
            btnSaveKvitok.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Loads the file and returns the trimmed text of element KVIT/&lt;Tag&gt;. It returns an empty
    ''' string in three cases. When the file cannot be loaded or the element is missing, it also
    ''' sets CheckXML to False. When a mandatory tag (REZ_ES, DATE_ES, TIME_ES, DATE_KVIT,
    ''' TIME_KVIT, SIZE_ES) is empty, it only shows a message. FillGrid calls it once per tag, so
    ''' each file is loaded again for every field.
    ''' </summary>
    Private Function GetValueFromXML(ByVal XmlFile As String, ByVal Tag As String, ByRef CheckXML As Boolean) As String
        'процедура считывает информацию из указанного XML-файла по указанному тэгу
        Dim ds As New DataSet()
        Dim doc As New System.Xml.XmlDocument()
        Dim NodeValue As String = ""

        Try
            ' Schema inference, DataSet load and XmlDocument load share one Try, so a failure in
            ' any of them aborts reading this tag. Only the XmlDocument is queried afterwards.
            ds.ReadXmlSchema(XmlFile)
            ds.ReadXml(XmlFile)
            doc.Load(XmlFile)
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать XML-файл " + XmlFile + Chr(13) + Chr(10) + ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            ds.Clear()
            CheckXML = False
            Return NodeValue
        End Try

        Dim NodeXML As System.Xml.XmlNode
        Try
            ' The path is relative to the document node, so the root element must be named KVIT
            ' and the tag must be its direct child.
            NodeXML = doc.SelectSingleNode("KVIT/" + Tag)
            If NodeXML Is Nothing Then
                MsgBox("Ошибка! Не найден тэг <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                CheckXML = False
            Else
                Select Case Tag
                    Case "REZ_ES"
                        If NodeXML.InnerText.Trim.Length > 0 Then
                            NodeValue = NodeXML.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "DATE_ES"
                        If NodeXML.InnerText.Trim.Length > 0 Then
                            ' Date values pass through ChangeSepDateToDot before being returned.
                            ' FillGrid then checks them with CheckDatDDMMYYYY.
                            NodeValue = ChangeSepDateToDot(NodeXML.InnerText.Trim)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "TIME_ES"
                        If NodeXML.InnerText.Trim.Length > 0 Then
                            NodeValue = NodeXML.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "DATE_KVIT"
                        If NodeXML.InnerText.Trim.Length > 0 Then
                            NodeValue = ChangeSepDateToDot(NodeXML.InnerText.Trim)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "TIME_KVIT"
                        If NodeXML.InnerText.Trim.Length > 0 Then
                            NodeValue = NodeXML.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "SIZE_ES"
                        If NodeXML.InnerText.Trim.Length > 0 Then
                            NodeValue = NodeXML.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    ' Tags not listed above, such as OPER and TEL_OPER, may be empty without a
                    ' message.
                    Case Else
                        NodeValue = NodeXML.InnerText.Trim

                End Select
            End If
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать выбранный XML-файл." + Chr(13) + Chr(10) + ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            CheckXML = False
        End Try

        Return NodeValue
    End Function


    ''' <summary>
    ''' Keeps the position label in step with the current row, using the same formula as FillGrid.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
    End Sub

    ''' <summary>
    ''' Toggles the checkbox of the clicked row by hand when the click lands in column 0 of a data
    ''' row. The toggle happens only if CheckFillCurRow finds all five mandatory fields filled.
    ''' Otherwise the message lists the missing fields and the flag is left as it is.
    ''' </summary>
    Private Sub GridDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridDoc.Click
        'проверка заполнения обязательных полей текущей записи в гриде
        'DATE_ES - Дата формирования ЭС
        'TIME_ES - Время формирования ЭС
        'DATE_KVIT - Дата формирования КВИТ
        'TIME_KVIT - Время формирования КВИТ
        'SIZE_ES -  - Размер файла ЭС в байтах

        Dim selectPoint As System.Drawing.Point = GridDoc.PointToClient(Control.MousePosition)
        ' HitTest on the mouse position, converted to grid coordinates, gives the clicked row and
        ' column. Clicks outside data rows give a negative row and are ignored.
        Dim Htinf As Windows.Forms.DataGrid.HitTestInfo
        Htinf = GridDoc.HitTest(selectPoint)
        Dim Msg As String = "В текущей квитанции отсутствуют обязательные для заполнения поля:" + Chr(13) + Chr(10)

        If Htinf.Row >= 0 And Htinf.Column = 0 Then
            If CheckFillCurRow(Htinf.Row, Msg) = True Then
                ' Column 0 is SELECT_FLAG because it is the first style added to ts.
                GridDoc.Item(Htinf.Row, 0) = Not CBool(GridDoc.Item(Htinf.Row, 0))
            Else
                MsgBox(Msg + Chr(13) + Chr(10) + "Осуществить приём квитанций о принятии (непринятии) ЭС нельзя.", MsgBoxStyle.Exclamation, "Заполнение текущей записи")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns False if any of DATE_ES, TIME_ES, DATE_KVIT, TIME_KVIT or SIZE_ES is blank in the
    ''' given grid row, appending one line per blank field to Msg. For example, a row lacking both
    ''' times adds two lines and returns False. STATUS_CHECK is not checked here.
    ''' </summary>
    Private Function CheckFillCurRow(ByVal CurRow As Integer, ByRef Msg As String) As Boolean
        Dim ret As Boolean = True

        'DATE_ES - Дата формирования ЭС
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "DATE_ES")).ToString.Trim.Length = 0 Then
            ret = False
            Msg = Msg + "- Дата формирования ЭС" + Chr(13) + Chr(10)
        End If

        'TIME_ES - Время формирования ЭС
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "TIME_ES")).ToString.Trim.Length = 0 Then
            ret = False
            Msg = Msg + "- Время формирования ЭС" + Chr(13) + Chr(10)
        End If

        'DATE_KVIT - Дата формирования КВИТ
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "DATE_KVIT")).ToString.Trim.Length = 0 Then
            ret = False
            Msg = Msg + "- Дата формирования квитанции" + Chr(13) + Chr(10)
        End If

        'TIME_KVIT - Время формирования КВИТ
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "TIME_KVIT")).ToString.Trim.Length = 0 Then
            ret = False
            Msg = Msg + "- Время формирования квитанции" + Chr(13) + Chr(10)
        End If

        'SIZE_ES -  - Размер файла ЭС в байтах
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "SIZE_ES")).ToString.Trim.Length = 0 Then
            ret = False
            Msg = Msg + "- Размер файла ЭС в байтах" + Chr(13) + Chr(10)
        End If

        Return ret
    End Function

    ''' <summary>
    ''' Walks the visible grid rows and handles each checked one in turn. It maps the status text to
    ''' a code, rebuilds the two timestamps, derives the journal key from the file name and calls
    ''' SaveEM. On success the row is unchecked and the file is moved or deleted as chosen. It
    ''' returns True only if every checked row was saved; an unknown status or a folder, copy or
    ''' delete error returns False at once, leaving later rows untouched.
    ''' </summary>
    Private Function UpdateP788_ES_ARJ_DETAILS(ByRef CountOK As Integer) As Boolean
        'коррекция информации по квитанциям в P788_ES_ARJ_DETAILS на основании раннее прочитанных из XML-файлов
        Dim ds_ESARJ_DETAILS As New DataSet()
        Dim strND As String = ""
        Dim strND_Restore As String
        Dim strSTATUS_CHECK As String = ""
        Dim DATE_ES As Date = Nothing
        Dim TIME_ES As String
        Dim DATE_KVIT As Date = Nothing
        Dim TIME_KVIT As String = "NULL"
        Dim strKVITOK_New As String = ""
        Dim strKVITOK_FileName As String = ""
        Dim s_DATE_ES As Date
        Dim s_DATE_REPLY As Date
        Dim strPathToKVITOK As String

        ' Assigning the function name sets the default result, so every Exit Function below
        ' returns False.
        UpdateP788_ES_ARJ_DETAILS = False

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim i As Integer
        Dim intCount As Integer = 0
        ' Rows are addressed by position in the filtered view, bounded by GridDocCount from the
        ' last FillGrid.
        For i = 0 To GridDocCount - 1
            If GridDoc.Item(i, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then
                intCount = intCount + 1
                strKVITOK_FileName = GridDoc.Item(i, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim
                strPathToKVITOK = TbPath.Text.Trim + "\" + strKVITOK_FileName

                'STATUS_CHECK - Статус ЭС
                Select Case GridDoc.Item(i, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim
                    Case "не принято"
                        'непринятый
                        strSTATUS_CHECK = "1"
                    Case "принято"
                        'принятый
                        strSTATUS_CHECK = "0"
                    Case Else
                        MsgBox("Статус ЭС """ + GridDoc.Item(i, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim + """ не определен.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Exit Function
                End Select

                'DATE_ES - Дата формирования ЭС
                'DATE_ES - обязательно поле в гриде
                DATE_ES = CType(GridDoc.Item(i, GetColNumberByName(ts, tsColumnsCount, "DATE_ES")), Date)
                TIME_ES = CType(GridDoc.Item(i, GetColNumberByName(ts, tsColumnsCount, "TIME_ES")), String)
                ' Combines the date cell with the time text sliced at positions 0, 3 and 6. For
                ' example, a time of "14:05:30" gives hour 14, minute 5 and second 30 on that
                ' date; the result becomes @D_ES.
                s_DATE_ES = New Date(Year(DATE_ES), Month(DATE_ES), DateAndTime.Day(DATE_ES), TIME_ES.ToString.Trim.Substring(0, 2), TIME_ES.ToString.Trim.Substring(3, 2), TIME_ES.ToString.Trim.Substring(6, 2))

                'DATE_KVIT - Дата формирования КВИТ
                DATE_KVIT = CType(GridDoc.Item(i, GetColNumberByName(ts, tsColumnsCount, "DATE_KVIT")), Date)
                TIME_KVIT = CType(GridDoc.Item(i, GetColNumberByName(ts, tsColumnsCount, "TIME_KVIT")), String)
                ' The receipt timestamp is built the same way and becomes @D_REPLY.
                s_DATE_REPLY = New Date(Year(DATE_KVIT), Month(DATE_KVIT), DateAndTime.Day(DATE_KVIT), TIME_KVIT.ToString.Trim.Substring(0, 2), TIME_KVIT.ToString.Trim.Substring(3, 2), TIME_KVIT.ToString.Trim.Substring(6, 2))

                'формируем ND на основании имени файла с квитанцией
                strND = "N" + strKVITOK_FileName.Substring(1, strKVITOK_FileName.Length - 1)

                'внесение изменений в Журнал с сохранением файла с квитанцией в таблице P788_ES_ARJ_DETAILS
                If SaveEM(strPathToKVITOK, strND, s_DATE_ES, s_DATE_REPLY, strSTATUS_CHECK) = True Then
                    CountOK = CountOK + 1
                    ' Unchecking at once means that, if the run later stops early, pressing Save
                    ' again will not resend this file while the grid still shows it.
                    GridDoc.Item(i, 0) = False
                    GridDoc.UnSelect(i)

                    If rbMoveKVIT.Checked Then
                        'перенос успешно принятых файлов с квитанцией в новый каталог
                        'создание нового каталога при необходимости
                        If tbNewDirectory.Text.Trim.Length > 0 Then
                            ' strKVITOK_New is set only here, which is why Check insists on a
                            ' folder name in move mode. The target folder is a subfolder of the
                            ' source, <source>\<folder name>, created when absent.
                            strKVITOK_New = TbPath.Text.Trim + "\" + tbNewDirectory.Text.Trim
                            If Not Directory.Exists(strKVITOK_New) Then
                                Try
                                    Directory.CreateDirectory(strKVITOK_New)
                                Catch ex As Exception
                                    UpdateP788_ES_ARJ_DETAILS = False
                                    Beep()
                                    MsgBox("Ошибка при создании каталога " + Chr(13) + Chr(10) + strKVITOK_New + Chr(13) + Chr(10) + Chr(13) + Chr(10) + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                    Exit Function
                                End Try
                            End If
                        End If

                        'удаление файла-дубля в новом каталоге для файла с квитанцией
                        Try
                            Kill(strKVITOK_New + "\" + strKVITOK_FileName)
                        Catch ex As Exception
                        End Try

                        'копирование файла с квитанцией в новый каталог
                        Try
                            FileCopy(strPathToKVITOK, strKVITOK_New + "\" + strKVITOK_FileName)
                        Catch ex As Exception
                            UpdateP788_ES_ARJ_DETAILS = False
                            Beep()
                            MsgBox("Ошибка при копировании файла квитанции " + Chr(13) + Chr(10) + strKVITOK_FileName + Chr(13) + Chr(10) + "из каталога " + TbPath.Text.Trim + Chr(13) + Chr(10) + "в каталог   " + strKVITOK_New + Chr(13) + Chr(10) + Chr(13) + Chr(10) + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try

                        'удаление файла квитанции из каталога фаок обмена
                        Try
                            Kill(strPathToKVITOK)
                        Catch ex As Exception
                            UpdateP788_ES_ARJ_DETAILS = False
                            Beep()
                            MsgBox("Ошибка при удалении квитанции" + Chr(13) + Chr(10) + strKVITOK_FileName + Chr(13) + Chr(10) + "из каталога " + TbPath.Text.Trim + Chr(13) + Chr(10) + Chr(13) + Chr(10) + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try

                    End If

                    ' Delete mode removes the processed file without keeping a copy on disk; its
                    ' text was already sent to the database by SaveEM.
                    If rbDeleteKVIT.Checked Then
                        'удаление успешно принятых файлов квитанциий из каталога фаок обмена
                        Try
                            Kill(strPathToKVITOK)
                        Catch ex As Exception
                            UpdateP788_ES_ARJ_DETAILS = False
                            Beep()
                            MsgBox("Ошибка при удалении файла квитанции " + Chr(13) + Chr(10) + strKVITOK_FileName + Chr(13) + Chr(10) + "из каталога " + TbPath.Text.Trim + Chr(13) + Chr(10) + Chr(13) + Chr(10) + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try

                    End If

                End If

                ' Progress counts every checked row reached, whether saved or not. DoEvents lets
                ' the label repaint during the loop.
                LbToolBar.Text = "Приём квитанций о принятии (непринятии) ЭС: обработано " + intCount.ToString + " из " + intCountSelectKVITOK.ToString + " выбранных для приёма файлов."
                Application.DoEvents()

            End If

        Next

        LbToolBar.Text = ""
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        ' Reached only when the loop ran to the end. Equality means no SaveEM call returned False.
        If CountOK = intCount Then
            'внесение изменений в P788_ES_ARJ_DETAILS по всем выделенным квитанциям завершено успешно
            UpdateP788_ES_ARJ_DETAILS = True
        End If

        'обновляем отображение квитанций в гриде
        FillGrid(TbPath.Text)

    End Function

    Private Function SaveEM(ByVal sPathToKVITOK As String, ByVal sND As String, ByVal dD_ES As Date, ByVal dD_REPLY As Date, ByVal sSTATUS_CHECK As String) As Boolean
        'внесение изменений в Журнал с сохранением файла с квитанцией в таблице P788_ES_ARJ_DETAILS
        Dim ds_ESARJ_DETAILS As New DataSet()
        Dim strKvitok As String = ""
        Dim oReader As StreamReader

        SaveEM = False

        ' A file removed since the grid was filled is reported and skipped.
        If Not File.Exists(sPathToKVITOK) Then
            Beep()
            MsgBox("Указанный файл не найден" + Chr(13) + Chr(10) + sPathToKVITOK, MsgBoxStyle.Exclamation, "Поиск файла с квитанцией")
            Exit Function
        Else
            Try
                ' Code page 1251 is the Windows Cyrillic encoding; the whole decoded text is sent
                ' as @REPLY.
                strKvitok = File.ReadAllText(sPathToKVITOK, System.Text.Encoding.GetEncoding(1251))
            Catch ex As System.IO.IOException
                'ошибка при чтении ЭИ, формироваие файла с квитанцией не производится
                MsgBox("Ошибка при чтении файла с квитанцией" + Chr(13) + Chr(10) + sPathToKVITOK.Trim + Chr(13) + Chr(10) + Chr(13) + Chr(10) + ex.Message + Chr(13) + Chr(10) + ex.Source.ToString, MsgBoxStyle.Exclamation, "Чтение файла с квитанцией")
                Exit Function
            End Try

        End If

        Try
            ' The shared connection gConString is opened for each call and closed in Finally. It
            ' is closed again whether the call succeeds, leaves early from the Select or fails.
            gConString.Open()
            Dim cmd As New SqlCommand()

            'определение значений параметров передачи данных, заданных вручную
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "P788_ES_ARJ_DETAILS_UPDATE_KVIT"
            cmd.Connection = gConString

            'входные параметры
            cmd.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
            cmd.Parameters.Add(New SqlParameter("@BANK_ID", Current.Bank.ID))
            cmd.Parameters.Add(New SqlParameter("@ND", sND))
            ' A Date equal to Nothing is Date.MinValue, which would be sent as SQL NULL. The save
            ' loop always passes built timestamps.
            cmd.Parameters.Add(New SqlParameter("@D_ES", IIf(dD_ES = Nothing, System.DBNull.Value, dD_ES)))
            cmd.Parameters.Add(New SqlParameter("@D_REPLY", IIf(dD_REPLY = Nothing, System.DBNull.Value, dD_REPLY)))
            ' The status string "0" or "1" from the save loop is sent as an integer.
            cmd.Parameters.Add(New SqlParameter("@STATUS_CHECK", CType(sSTATUS_CHECK, Integer)))
            ' Only the bare file name is stored, not the folder.
            cmd.Parameters.Add(New SqlParameter("@REPLY_FILENAME", System.IO.Path.GetFileName(sPathToKVITOK.Trim)))
            cmd.Parameters.Add(New SqlParameter("@REPLY", strKvitok))
            cmd.Parameters.Add(New SqlParameter("@UID", Current.User.UID))

            cmd.ExecuteNonQuery()

            ' The Select has no Case Else, so an unexpected return code leaves the result False
            ' without a message.
            Select Case CType(cmd.Parameters.Item("@RC").Value, Integer)
                Case 10
                    MsgBox("Ошибка при обновлении информации ЭС." + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "Обработка Квитанции " + Chr(13) + Chr(10) + System.IO.Path.GetFileName(sPathToKVITOK.Trim), MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function

                Case 15
                    MsgBox("ЭС - не найден в Журнале регистрации или не имеет статус «отправлено»." + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "Обработка Квитанции " + Chr(13) + Chr(10) + System.IO.Path.GetFileName(sPathToKVITOK.Trim), MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function

                Case 40
                    MsgBox("Ошибка при конвертации содержимого файла Квитанции из типа nvarchar(max) в тип varbinary(max)." + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "Обработка Квитанции " + Chr(13) + Chr(10) + System.IO.Path.GetFileName(sPathToKVITOK.Trim), MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function

                Case 0
                    SaveEM = True
            End Select

        Catch ex As Exception
            MsgBox("Ошибка при коррекции информации в таблице P788_ES_ARJ_DETAILS." + Chr(13) + Chr(10) + ex.ToString, MsgBoxStyle.Exclamation, Me.Text)
            Exit Function

        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Locks every group box, plus the save and close buttons, for the duration of a save.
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

        ' Save is re-enabled on the same terms as in FillGrid: rows are visible and the user is
        ' not an auditor.
        btnSaveKvitok.Enabled = GridDocCount > 0 AndAlso Not Current.User.IsAUDIT
        btnClose.Enabled = True
    End Sub

    ''' <summary>
    ''' Checks every visible row whose mandatory fields are all filled and leaves the others as they
    ''' are; the missing-field text is discarded. The current row index is saved before the loop and
    ''' restored after it.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim xCurrentRowIndex As Integer = GridDoc.CurrentRowIndex
        Dim iRow As Integer

        For iRow = 0 To GridDocCount - 1
            Dim Msg As String = ""
            If CheckFillCurRow(iRow, Msg) = True Then GridDoc.Item(iRow, 0) = True 'если текущая строка имеет заполнение всех обязательных полей
        Next

        GridDoc.CurrentRowIndex = xCurrentRowIndex

    End Sub

    ''' <summary>
    ''' Unchecks every visible row without any field check, keeping the current row.
    ''' </summary>
    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        Dim xCurrentRowIndex As Integer = GridDoc.CurrentRowIndex
        Dim iRow As Integer

        For iRow = 0 To GridDocCount - 1
            GridDoc.Item(iRow, 0) = False
        Next

        GridDoc.CurrentRowIndex = xCurrentRowIndex

    End Sub

    ''' <summary>
    ''' Pre-selects the current path in the folder dialog when Dir reports it as an existing
    ''' directory; any error in that check is ignored. Choosing a folder reloads the grid at once
    ''' with the current date filters, without running CheckUslOtbora.
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim s As String = TbPath.Text.Trim
        If s.Length > 0 Then
            If s.Substring(s.Length - 1, 1) = "\" Then s = s.Substring(0, s.Length - 1)
            Try
                If Dir(s, FileAttribute.Directory).Trim.Length = 0 Then
                Else
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        End If

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                TbPath.Text = FolderBrowserDialog1.SelectedPath
                FillGrid(TbPath.Text)
            End If
        End If

        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Clears all four date bounds and reloads through btnSelect_Click, so the folder is still
    ''' validated first.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbD_ES_BEG.Text = ""
        tbD_ES_END.Text = ""
        tbD_REPLY_BEG.Text = ""
        tbD_REPLY_END.Text = ""
        btnSelect_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Validates the folder and both date ranges before a reload. The first failing check beeps,
    ''' explains and focuses the control to fix. A range is checked only when both ends are filled,
    ''' by comparing what FormatDateForEqual returns for them.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean
        'Проверка корректности значений условий отбор
        CheckUslOtbora = False

        If TbPath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует путь к каталогу квитанций о принятии (непринятии) ЭС.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowser.Focus()
        ElseIf Not Directory.Exists(TbPath.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу квитанций о принятии (непринятии) ЭС.", MsgBoxStyle.Exclamation, Me.Text)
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

    ''' <summary>
    ''' Reloads the grid only after the checks pass.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        If CheckUslOtbora() = True Then FillGrid(TbPath.Text)
    End Sub

    ''' <summary>
    ''' Opens the current row's receipt file, joining the folder and the FileName cell, through
    ''' ShowByViewerFromReestr.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim strFileKvitok As String
        If GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim.Length > 0 Then
            strFileKvitok = TbPath.Text.Trim + "\" + GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim
            ShowByViewerFromReestr(strFileKvitok, Me.Handle, False)
        End If
    End Sub

    ''' <summary>
    ''' Menu items mirror the button states at the moment the menu opens. The color item offers the
    ''' opposite of the current state: Включить (turn on) when color is off, Отключить (turn off)
    ''' when it is on.
    ''' </summary>
    Private Sub CntMnu788P_KVITOK_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CntMnu788P_KVIT.Popup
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
        ' The legend form is shown modally and blocks this form until closed.
        Dim fL As New FrmLegenda4512U_KVIT
        fL.ShowDialog()
    End Sub

    Private Sub MnuColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        Priz_Color = Not Priz_Color
        ' The column styles keep the flag they were built with, so each gets the new one.
        For Each cs As DataGridColumnStyle In ts.GridColumnStyles
            If TypeOf cs Is ClsStyle4512U_KVIT Then CType(cs, ClsStyle4512U_KVIT).Style4512U_KVIT("STATUS_CHECK", GridDoc, Priz_Color, "")
        Next
        ' Refresh repaints the grid so the new color flag is visible at once.
        GridDoc.Refresh()
    End Sub

    ''' <summary>
    ''' Accepts a file name only if its length is exactly iLen and indexes 5, 10, 15 and 24 are
    ''' underscores. The nine characters from index 6, with underscores turned into slashes, must
    ''' also equal gBankRegNumber. For example, characters "abcd_efgh" at indexes 6 to 14 are
    ''' compared as "abcd/efgh". The length test comes first, so the substring calls run only on
    ''' names of length iLen.
    ''' </summary>
    Public Function IsFormatUV(ByVal FileName As String, ByVal iLen As Integer) As Boolean
        If FileName.Length <> iLen Then
            Return False
        ElseIf FileName.Trim.Substring(6, 9).Replace("_", "/") <> gBankRegNumber Then
            Return False
        ElseIf FileName.Substring(5, 1) <> "_" Or FileName.Substring(10, 1) <> "_" Or FileName.Substring(15, 1) <> "_" Or FileName.Substring(24, 1) <> "_" Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Enables the new-folder box only in move mode. Entering move mode with an empty box fills it
    ''' with today's date as dd.MM.yyyy, and leaving move mode clears it, so switching back always
    ''' yields the current date.
    ''' </summary>
    Private Sub rbMoveKVIT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMoveKVIT.CheckedChanged
        tbNewDirectory.Enabled = rbMoveKVIT.Checked
        If rbMoveKVIT.Checked = True And tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = Format(Date.Now, "dd.MM.yyyy")
        End If
        If rbMoveKVIT.Checked = False Then
            tbNewDirectory.Text = ""
        End If
    End Sub

    Private Sub tbNewDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        ' Each edit of the folder name is passed to FiltrFileName.
        FiltrFileName(tbNewDirectory)
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order, wrapping at the end, instead of being
    ''' handled by the box.
    ''' </summary>
    Private Sub tbD_ES_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ES_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_ES_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ES_END.TextChanged
        ' Each change in a date box goes through FiltrInputDate. FillGrid and CheckUslOtbora read
        ' these boxes' text.
        FiltrInputDate(tbD_ES_END)
    End Sub

    Private Sub tbD_ES_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ES_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_REPLY_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY_BEG.TextChanged
        FiltrInputDate(tbD_REPLY_BEG)
    End Sub

    Private Sub tbD_REPLY_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the last date box returns focus to the first one.
    ''' </summary>
    Private Sub tbD_REPLY_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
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
    ''' Leaving a date box applies FormatInputDate to its text.
    ''' </summary>
    Private Sub tbD_ES_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ES_BEG.LostFocus
        FormatInputDate(tbD_ES_BEG, True)
    End Sub

    Private Sub tbD_ES_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ES_END.LostFocus
        FormatInputDate(tbD_ES_END, True)
    End Sub

    Private Sub tbD_REPLY_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY_BEG.LostFocus
        FormatInputDate(tbD_REPLY_BEG, True)
    End Sub

    Private Sub tbD_REPLY_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY_END.LostFocus
        FormatInputDate(tbD_REPLY_END, True)
    End Sub

    Private Sub chkSaveKvitok_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_ES_BEG.Focus()
        End If
    End Sub

    ''' <summary>
    ''' PerformClick routes the menu item to the button handler, so the same checks and enabled
    ''' state apply.
    ''' </summary>
    Private Sub MnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrint.Click
        btnPrint.PerformClick()
    End Sub

    Private Sub MnuSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveKvitok.Click
        btnSaveKvitok.PerformClick()
    End Sub

End Class

' Lists the receipt XML files of a chosen folder in a grid and, for the rows the user ticks,
' records each receipt in the database through a stored procedure, then moves or deletes the
' processed files. FillGrid scans the folder and keeps files that match the name pattern and the
' bank registration number. It reads the tags of each file through GetValueFromXML and binds the
' rows, through a date-filtered DataView, to GridDoc with the shared table style ts. GridDocCount,
' ts and tsColumnsCount hold the grid state that every row loop and column lookup relies on, so
' FillGrid must run before selecting or saving. A save run goes through Check, SetFormDisabled and
' UpdateU172_ES_DETAILS, which calls SaveEM for each ticked row and then reloads the grid, and
' ends with SetFormEnabled.
Imports BCCAS
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic

''' <summary>
''' Apart from FillGrid's folder argument, the methods share data through the fields below,
''' TbPath.Text and the cells of GridDoc, not through parameters.
''' </summary>
Public Class Frm172U_ES_KVIT
    ''' <summary>
    ''' A single table style reused by every FillGrid call: its column styles are cleared and
    ''' rebuilt each time, and every GetColNumberByName call receives it, so column lookups by name
    ''' need FillGrid to have built it first.
    ''' </summary>
    Dim ts As New DataGridTableStyle
    ''' <summary>
    ''' Number of column styles added to ts by the last FillGrid; it is passed together with ts to
    ''' every GetColNumberByName call.
    ''' </summary>
    Dim tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Rows visible in the filtered DataView after the last FillGrid. Every row loop runs from 0 to
    ''' GridDocCount - 1, and the value is 0 when the folder path is empty.
    ''' </summary>
    Dim GridDocCount As Integer = 0
    ''' <summary>
    ''' Count of ticked rows, taken by Check just before saving. The save handler and
    ''' UpdateU172_ES_DETAILS use it only as the denominator of progress and result messages.
    ''' </summary>
    Private intCountSelectKVITOK As Integer
    ''' <summary>
    ''' Colour flag handed to every ClsStyle4512U_KVIT column style. The context menu flips it and
    ''' the form load resets it to True.
    ''' </summary>
    Dim Priz_Color As Boolean = True


    ''' <summary>
    ''' Код, выполняемый при загрузке формы
    ''' </summary>
    Private Sub Frm172_KVIT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Reset so that a freshly opened form starts with colouring on, which matches the caption
        ' the popup handler shows.
        Priz_Color = True

        ' The default folder comes from the global gPathToES172U_KVIT. A trailing backslash is cut
        ' because later code always joins names with its own "\", so "D:\IN\" becomes "D:\IN".
        TbPath.Text = gPathToES172U_KVIT.Trim
        If TbPath.Text.Length > 0 Then
            If TbPath.Text.Substring(TbPath.Text.Length - 1, 1) = "\" Then TbPath.Text = TbPath.Text.Substring(0, TbPath.Text.Length - 1)
            ' A configured but missing folder leaves the grid empty and disables the action
            ' buttons. An empty setting skips both this check and FillGrid, so the grid stays
            ' unbound.
            If System.IO.Directory.Exists(TbPath.Text) = False Then
                MsgBox("Указан не существующий путь к каталогу с квитанциями о принятии/непринятии ЭС.", MsgBoxStyle.Exclamation, Me.Text)
                btnSelectAll.Enabled = False
                btnUnSelectAll.Enabled = False
                btnPrint.Enabled = False
                btnSaveKvitok.Enabled = False
            Else
                FillGrid(TbPath.Text)
            End If
        End If

        ' Defaults are to store the receipt bytes in the database and to move processed files.
        ' Setting rbMoveKVIT raises its CheckedChanged handler when the value changes, and that
        ' handler fills in a default folder name.
        chkSaveKvitok.Checked = True
        rbMoveKVIT.Checked = True

        tbD_ES_BEG.Focus()

        SetLabelsBold(Me)

    End Sub ' Frm172_KVIT_Load

    ''' <summary>
    ''' Код, выполняемый при нажатии на кнопку "Осуществить приём квитанций"
    ''' </summary>
    Private Sub btnSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveKvitok.Click

        ' Filled ByRef by UpdateU172_ES_DETAILS with the number of rows that SaveEM accepted.
        Dim CountOK As Integer = 0

        ' Nothing is disabled or saved unless at least one row is ticked and, in move mode, a
        ' target folder name is given.
        If Check() Then
            ' The form is locked for the whole run because UpdateU172_ES_DETAILS calls
            ' Application.DoEvents for each row, which would otherwise let the user click buttons
            ' or change the grid in the middle of the loop.
            SetFormDisabled()
            
            ' The result is True only when every ticked row reached was saved. On False the
            ' message reports the partial count, for example 3 of 5 selected.
            If UpdateU172_ES_DETAILS(CountOK) Then
                MsgBox("Приём квитанций осуществлён успешно.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Приём квитанций осуществлён, успешно обработано " + CountOK.ToString + " из " + intCountSelectKVITOK.ToString + _
                       " выбранных квитанций.", MsgBoxStyle.Information, Me.Text)
            End If
           
            ' Re-enables the form using the current GridDocCount; on the normal path
            ' UpdateU172_ES_DETAILS has already reloaded the grid, so the save button follows the
            ' new row count.
            SetFormEnabled()
        End If

    End Sub ' btnSaveKvitok_Click

    ''' <summary>
    ''' Проверка перед приёмом на выполнение документа
    ''' </summary>
    ''' <returns> True - разрешено выполнение документа, False - документ не может быть выполнен </returns>
    Private Function Check() As Boolean

        ' False is the default result. Every GoTo Exit_Function leaves it False, and only passing
        ' both tests reaches Check = True.
        Check = False
        Dim i As Integer

        Dim CountSelect As Integer = 0
        ' Counts ticks only among the rows of the filtered view. Rows hidden by the date filter
        ' are not in the grid, so they are never counted or saved.
        For i = 0 To GridDocCount - 1
            If GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then
                CountSelect = CountSelect + 1
            End If
        Next i

        ' Stored for the progress and result messages of the save run that follows.
        intCountSelectKVITOK = CountSelect

        If CountSelect = 0 Then
            Beep()
            MsgBox("В списке не выбрано ни одной квитанции.", MsgBoxStyle.Exclamation, Me.Text)
            GridDoc.Focus()
            GoTo Exit_Function
        End If

        ' The folder name matters only for the move option; the delete option needs no name.
        If rbMoveKVIT.Checked = True Then
            If tbNewDirectory.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Me.Text)
                tbNewDirectory.Focus()
                GoTo Exit_Function
            End If
        End If

        Check = True

Exit_Function:

    End Function ' Check

    ''' <summary>
    ''' Код, выполняемый при нажатии на кнопку "Закрыть форму"
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub ' btnClose_Click

    ''' <summary>
    ''' Заполнение Datagrid
    ''' </summary>
    ''' <param name="strDirPath"> строка, содержащая путь к каталогу с квитанциями </param>
    Private Sub FillGrid(ByVal strDirPath As String)

        ' Builds a fresh FILE_INFO DataTable on every call, so all ticks from a previous load are
        ' discarded. The grid is then rebound to a DataView over this table with the current date
        ' filter applied.
        Dim myDataSet As New DataSet()
        Dim myDataTable As New DataTable("FILE_INFO")
        Dim newColumn As DataColumn
        Dim newRow As DataRow
        Dim strCriteria As String = ""
        Dim myView As New DataView()

        ' The buttons start disabled and are re-enabled only at the end, when the view has rows,
        ' so any early return leaves them off.
        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        btnSaveKvitok.Enabled = False
        btnPrint.Enabled = False

        LbCount.Text = ""
        GridDocCount = 0

        ' With no path the grid is unbound and GridDocCount stays 0, so the row loops in the other
        ' methods do nothing.
        If strDirPath.Trim.Length = 0 Then
            GridDocCount = 0
            GridDoc.DataSource = Nothing
            Exit Sub
        End If

        ' Column order is relied on elsewhere. SELECT_FLAG is added first so that cell index 0 in
        ' GridDoc is the tick box, which the click, select-all, unselect-all and save code address
        ' directly.
        newColumn = New DataColumn
        ' newColumn - SELECT_FLAG
        newColumn.DataType = System.Type.GetType("System.Boolean")
        newColumn.ColumnName = "SELECT_FLAG"
        newColumn.AutoIncrement = False
        newColumn.Caption = "SELECT_FLAG"
        newColumn.ReadOnly = False
        newColumn.Unique = False
        ' Add the Column to the DataColumnCollection.
        myDataTable.Columns.Add(newColumn)

        newColumn = New DataColumn
        ' newColumn - N_PS
        newColumn.DataType = System.Type.GetType("System.String")
        ' N_PS is the only read-only column. Its value is assembled from the file name, not read
        ' from the XML.
        newColumn.ColumnName = "N_PS"
        newColumn.AutoIncrement = False
        newColumn.Caption = "N_PS"
        newColumn.ReadOnly = True
        newColumn.Unique = False
        ' Add the Column to the DataColumnCollection.
        myDataTable.Columns.Add(newColumn)

        newColumn = New DataColumn
        ' newColumn - FileName
        newColumn.DataType = System.Type.GetType("System.String")
        newColumn.ColumnName = "FileName"
        newColumn.AutoIncrement = False
        newColumn.Caption = "FileName"
        newColumn.ReadOnly = False
        newColumn.Unique = False
        ' Add the Column to the DataColumnCollection.
        myDataTable.Columns.Add(newColumn)

        newColumn = New DataColumn
        ' newColumn - STATUS_CHECK
        newColumn.DataType = System.Type.GetType("System.String")
        newColumn.ColumnName = "STATUS_CHECK"
        newColumn.AutoIncrement = False
        newColumn.Caption = "STATUS_CHECK"
        newColumn.ReadOnly = False
        newColumn.Unique = False
        ' Add the Column to the DataColumnCollection.
        myDataTable.Columns.Add(newColumn)

        newColumn = New DataColumn
        ' newColumn - DATE_ES
        newColumn.DataType = System.Type.GetType("System.DateTime")
        ' DATE_ES and DATE_KVIT are DateTime columns, so the RowFilter comparisons below compare
        ' dates and the column styles can apply the dd.MM.yyyy format; the time columns stay
        ' strings.
        newColumn.ColumnName = "DATE_ES"
        newColumn.AutoIncrement = False
        newColumn.Caption = "DATE_ES"
        newColumn.ReadOnly = False
        newColumn.Unique = False
        ' Add the Column to the DataColumnCollection.
        myDataTable.Columns.Add(newColumn)

        newColumn = New DataColumn
        ' newColumn - TIME_ES
        newColumn.DataType = System.Type.GetType("System.String")
        ' Times are kept as text. UpdateU172_ES_DETAILS later cuts them at fixed positions 0, 3
        ' and 6, so they must have a two-digit field layout with separators at positions 2 and 5.
        newColumn.ColumnName = "TIME_ES"
        newColumn.AutoIncrement = False
        newColumn.Caption = "TIME_ES"
        newColumn.ReadOnly = False
        newColumn.Unique = False
        ' Add the Column to the DataColumnCollection.
        myDataTable.Columns.Add(newColumn)

        newColumn = New DataColumn
        ' newColumn - DATE_KVIT
        newColumn.DataType = System.Type.GetType("System.DateTime")
        newColumn.ColumnName = "DATE_KVIT"
        newColumn.AutoIncrement = False
        newColumn.Caption = "DATE_KVIT"
        newColumn.ReadOnly = False
        newColumn.Unique = False
        ' Add the Column to the DataColumnCollection.
        myDataTable.Columns.Add(newColumn)

        newColumn = New DataColumn
        ' newColumn - TIME_KVIT
        newColumn.DataType = System.Type.GetType("System.String")
        newColumn.ColumnName = "TIME_KVIT"
        newColumn.AutoIncrement = False
        newColumn.Caption = "TIME_KVIT"
        newColumn.ReadOnly = False
        newColumn.Unique = False
        ' Add the Column to the DataColumnCollection.
        myDataTable.Columns.Add(newColumn)

        newColumn = New DataColumn
        ' newColumn - SIZE_ES
        newColumn.DataType = System.Type.GetType("System.String")
        ' SIZE_ES is text here; SaveEM converts it with CInt only when passing it to the stored
        ' procedure.
        newColumn.ColumnName = "SIZE_ES"
        newColumn.AutoIncrement = False
        newColumn.Caption = "SIZE_ES"
        newColumn.ReadOnly = False
        newColumn.Unique = False
        ' Add the Column to the DataColumnCollection.
        myDataTable.Columns.Add(newColumn)

        newColumn = New DataColumn
        ' newColumn - OPER
        newColumn.DataType = System.Type.GetType("System.String")
        newColumn.ColumnName = "OPER"
        newColumn.AutoIncrement = False
        newColumn.Caption = "OPER"
        newColumn.ReadOnly = False
        newColumn.Unique = False
        ' Add the Column to the DataColumnCollection.
        myDataTable.Columns.Add(newColumn)

        newColumn = New DataColumn
        ' newColumn - TEL_OPER
        newColumn.DataType = System.Type.GetType("System.String")
        newColumn.ColumnName = "TEL_OPER"
        newColumn.AutoIncrement = False
        newColumn.Caption = "TEL_OPER"
        newColumn.ReadOnly = False
        newColumn.Unique = False
        ' Add the Column to the DataColumnCollection.
        myDataTable.Columns.Add(newColumn)

        newColumn = New DataColumn
        ' newColumn - FileNameES
        newColumn.DataType = System.Type.GetType("System.String")
        ' FileNameES holds the value of the ES tag and is passed on by SaveEM as @ND.
        newColumn.ColumnName = "FileNameES"
        newColumn.AutoIncrement = False
        newColumn.Caption = "FileNameES"
        newColumn.ReadOnly = False
        newColumn.Unique = False
        ' Add the Column to the DataColumnCollection.
        myDataTable.Columns.Add(newColumn)

        ' Add the new DataTable to the DataSet.
        myDataSet.Tables.Add(myDataTable)

        ' Заполнение DataTable

        Dim myDir As New System.IO.DirectoryInfo(strDirPath)
        Dim ATSFileInfo As System.IO.FileInfo
        Dim boolReadXMLOK As Boolean
        ' CountFiles starts at -1 and is incremented for each readable file. It is then reused as
        ' the column loop index below, so this count is not kept.
        Dim CountFiles As Integer = -1
        Dim CurFileName As String = ""
        Dim strtmp As String = ""
        Dim strValue As String = ""
        ' Set to True once the user answers No to the XML read error prompt; after that, further
        ' unreadable files are skipped silently.
        Dim boolXMLReadErrorUserReply As Boolean = False
        Dim dlgresult As DialogResult

        ' GetFiles throws if the folder does not exist. The load handler and btnSelect_Click check
        ' existence first; the other callers pass a folder just chosen in the dialog or just
        ' processed.
        For Each ATSFileInfo In myDir.GetFiles()

            ' And binds tighter than Or. A file qualifies when it starts with FBK or EBK and
            ' passes IsFormatKVIT with length 39, or when it starts with FNFO or ENFO and is
            ' longer than 39 characters; the second branch checks only the length.
            If ((ATSFileInfo.Name.ToString.Trim.StartsWith("FBK", StringComparison.Ordinal)) Or (ATSFileInfo.Name.ToString.Trim.StartsWith("EBK", StringComparison.Ordinal))) And _
            IsFormatKVIT(ATSFileInfo.Name.ToString.Trim, 39) = True Or _
            (((ATSFileInfo.Name.ToString.Trim.StartsWith("FNFO", StringComparison.Ordinal)) Or (ATSFileInfo.Name.ToString.Trim.StartsWith("ENFO", StringComparison.Ordinal))) And _
             (ATSFileInfo.Name.ToString.Trim.Length > 39)) Then

                ' Условие, выполняемое только для квитанций накопления
                strtmp = ATSFileInfo.Name.ToString.Trim.Replace("FBK", "")
                ' Together with the FBK removal above, these lines remove every occurrence of the
                ' four prefixes, so the positions used below count from the text after the prefix.
                ' A 39-character FBK name leaves 36 characters, with the underscores checked by
                ' IsFormatKVIT now at positions 8, 13, 18, 20, 22 and 27.
                strtmp = strtmp.Replace("EBK", "")
                strtmp = strtmp.Replace("FNFO", "")
                strtmp = strtmp.Replace("ENFO", "")

                ' A file is kept only if the character at position 19 is neither 5 nor 6 and if
                ' the nine characters from position 23, with underscores turned into slashes,
                ' equal gBankRegNumber. For a 36-character remainder that span covers positions 23
                ' to 31, including the underscore at 27.
                If strtmp.Substring(19, 1) <> "5" And _
                   strtmp.Substring(19, 1) <> "6" And _
                   strtmp.Substring(23, 9).Replace("_", "/") = gBankRegNumber Then

                ' The throwaway DataSet.ReadXml serves only as a parse test; a failure here skips
                ' the file before any tag is read.
                boolReadXMLOK = False
                Try
                    Dim sDataSet As New DataSet
                    sDataSet.ReadXml(ATSFileInfo.FullName)
                    boolReadXMLOK = True
                Catch
                    ' Yes keeps prompting for later bad files, and No sets the flag that stops the
                    ' prompts. Cancel, or closing the box, ends the folder scan, so the grid shows
                    ' only the files read before it.
                    If boolXMLReadErrorUserReply = False Then
                        dlgresult = MessageBox.Show("Ошибка! Невозможно прочитать XML-файл квитанции" + vbNewLine + ATSFileInfo.Name + vbNewLine + _
                                                    "Возможно, XML-файл квитанции поврежден или содержит КА (код аутентификации)." + vbNewLine + _
                                                    "В этом случае проведите процедуру аутентификации квитанции c помощью СКЗИ." + vbNewLine + vbNewLine + _
                                                    "Продолжить формировать сообщения о неудачных попытках чтения XML-файлов?", Me.Text, _
                                                    MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                        If dlgresult <> Windows.Forms.DialogResult.Yes Then
                            If dlgresult = Windows.Forms.DialogResult.No Then
                                boolXMLReadErrorUserReply = True
                            Else
                                Exit For
                            End If
                        End If
                    End If
                End Try ' ReadXML

                If boolReadXMLOK Then
                    CountFiles = CountFiles + 1

                    newRow = myDataTable.NewRow()
                    ' Each row starts ticked. Any missing or malformed required value below clears
                    ' the tick, so that row is not taken for saving by default.
                    newRow("SELECT_FLAG") = True

                    ' N_PS joins the five fields between the underscores with slashes. For
                    ' example, a remainder starting AAAAAAAA_BBBB_CCCC_D_E gives
                    ' AAAAAAAA/BBBB/CCCC/D/E.
                    CurFileName = strtmp.Substring(0, 8) + "/" + _
                                  strtmp.Substring(9, 4) + "/" + _
                                  strtmp.Substring(14, 4) + "/" + _
                                  strtmp.Substring(19, 1) + "/" + _
                                  strtmp.Substring(21, 1)

                    newRow("N_PS") = CurFileName

                    ' The real file name is kept so that SaveEM and the file move or delete can
                    ' rebuild the full path from TbPath.Text.
                    newRow("FileName") = ATSFileInfo.Name.ToString.Trim

                    ' Each GetValueFromXML call reloads and reparses the whole file. A missing tag
                    ' or a load error sets boolReadXMLOK to False through the ByRef argument,
                    ' which drops the row at the end; an empty value only clears the tick.
                    strValue = GetValueFromXML(ATSFileInfo.FullName, "REZ_ES", boolReadXMLOK)
                    If strValue.Trim.Length > 0 Then
                        newRow("STATUS_CHECK") = strValue
                    Else
                        newRow("SELECT_FLAG") = False
                    End If

                    ' A date that fails CheckDatDDMMYYYY is reported and left out of the row.
                    ' DATE_ES then stays null, and CheckFillCurRow later treats it as missing.
                    strValue = GetValueFromXML(ATSFileInfo.FullName, "DATE_ES", boolReadXMLOK)
                    If strValue.Trim.Length > 0 Then
                        If CheckDatDDMMYYYY(strValue) Then
                            newRow("DATE_ES") = Convert_DDdotMMdotYYYY_To_Date(SetDotForDate(strValue))
                        Else
                            newRow("SELECT_FLAG") = False
                            MsgBox("Ошибка! Значение в тэге <DATE_ES> в файле " + ATSFileInfo.FullName + " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Else
                        newRow("SELECT_FLAG") = False
                    End If

                    ' Times follow the same pattern: a valid value is stored after
                    ' SetColonForDate, and an invalid one is reported and left null.
                    strValue = GetValueFromXML(ATSFileInfo.FullName, "TIME_ES", boolReadXMLOK)
                    If strValue.Trim.Length > 0 Then
                        If CheckTimeHHMMSS(strValue) Then
                            newRow("TIME_ES") = SetColonForDate(strValue)
                        Else
                            newRow("SELECT_FLAG") = False
                            MsgBox("Ошибка! Значение в тэге <TIME_ES> в файле " + ATSFileInfo.FullName + " не соответствует формату ЧЧ:ММ:СС.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Else
                        newRow("SELECT_FLAG") = False
                    End If

                    ' DATE_KVIT and TIME_KVIT follow the same rules as DATE_ES and TIME_ES above.
                    strValue = GetValueFromXML(ATSFileInfo.FullName, "DATE_KVIT", boolReadXMLOK)
                    If strValue.Trim.Length > 0 Then
                        If CheckDatDDMMYYYY(strValue) Then
                            newRow("DATE_KVIT") = Convert_DDdotMMdotYYYY_To_Date(SetDotForDate(strValue))
                        Else
                            newRow("SELECT_FLAG") = False
                            MsgBox("Ошибка! Значение в тэге <DATE_KVIT> в файле " + ATSFileInfo.FullName + " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Else
                        newRow("SELECT_FLAG") = False

                    End If

                    strValue = GetValueFromXML(ATSFileInfo.FullName, "TIME_KVIT", boolReadXMLOK)
                    If strValue.Trim.Length > 0 Then
                        If CheckTimeHHMMSS(strValue) Then
                            newRow("TIME_KVIT") = SetColonForDate(strValue)
                        Else
                            newRow("SELECT_FLAG") = False
                            MsgBox("Ошибка! Значение в тэге <TIME_KVIT> в файле " + ATSFileInfo.FullName + " не соответствует формату ЧЧ:ММ:СС.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Else
                        newRow("SELECT_FLAG") = False
                    End If

                    ' SIZE_ES must pass CheckNumberOnly because SaveEM applies CInt to it.
                    strValue = GetValueFromXML(ATSFileInfo.FullName, "SIZE_ES", boolReadXMLOK)
                    If strValue.Trim.Length > 0 Then
                        If CheckNumberOnly(strValue) Then
                            newRow("SIZE_ES") = strValue
                        Else
                            newRow("SELECT_FLAG") = False
                            MsgBox("Ошибка! Значение в тэге <SIZE_ES> в файле " + ATSFileInfo.FullName + " не целочисленное.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Else
                        newRow("SELECT_FLAG") = False
                    End If

                    ' An empty OPER, TEL_OPER or ES value never clears the tick. Their tags must
                    ' still be present, because a missing tag sets boolReadXMLOK to False and the
                    ' row is dropped.
                    strValue = GetValueFromXML(ATSFileInfo.FullName, "OPER", boolReadXMLOK)
                    If strValue.Trim.Length > 0 Then newRow("OPER") = strValue

                    strValue = GetValueFromXML(ATSFileInfo.FullName, "TEL_OPER", boolReadXMLOK)
                    If strValue.Trim.Length > 0 Then newRow("TEL_OPER") = strValue

                    strValue = GetValueFromXML(ATSFileInfo.FullName, "ES", boolReadXMLOK)
                    If strValue.Trim.Length > 0 Then newRow("FileNameES") = strValue

                    ' Only files whose every tag lookup succeeded become rows. Files with empty or
                    ' malformed values are still listed, but unticked.
                    If boolReadXMLOK Then
                        myDataTable.Rows.Add(newRow)
                    End If

                End If ' ReadXMLOK

                End If

            End If

        Next ATSFileInfo

        ' Old styles are cleared before the first binding; ts replaces them after its column
        ' styles are rebuilt.
        GridDoc.TableStyles.Clear()
        GridDoc.DataSource = myDataSet.Tables(0)

        ' Filtering happens on the table's DefaultView. Because the grid is bound to the view,
        ' grid row indices, GridDocCount and all row loops refer to the filtered rows only.
        myView = myDataSet.Tables(0).DefaultView

        ' формирование критерия отбора
        If tbD_ES_BEG.Text.Trim.Length > 0 Then
            ' Each bound is the ToString text of the converted date, in the current culture and
            ' wrapped in quotes, and the parts are joined with "and ". With both ES dates entered
            ' the filter reads " DATE_ES >= '…'and  DATE_ES <= '…'"; with no dates the filter is
            ' empty and every row shows.
            strCriteria = " DATE_ES >= '" + Convert_DDdotMMdotYYYY_To_Date(tbD_ES_BEG.Text.Trim).ToString + "'"
        End If
        If tbD_ES_END.Text.Trim.Length > 0 Then
            If strCriteria.Trim.Length > 0 Then strCriteria = strCriteria + "and "
            strCriteria = strCriteria + " DATE_ES <= '" + Convert_DDdotMMdotYYYY_To_Date(tbD_ES_END.Text.Trim).ToString + "'"
        End If
        If tbD_REPLY_BEG.Text.Trim.Length > 0 Then
            If strCriteria.Trim.Length > 0 Then strCriteria = strCriteria + "and "
            strCriteria = strCriteria + " DATE_KVIT >= '" + Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY_BEG.Text.Trim).ToString + "'"
        End If
        If tbD_REPLY_END.Text.Trim.Length > 0 Then
            If strCriteria.Trim.Length > 0 Then strCriteria = strCriteria + "and "
            strCriteria = strCriteria + " DATE_KVIT <= '" + Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY_END.Text.Trim).ToString + "'"
        End If

        myView.RowFilter = strCriteria

        GridDoc.DataSource = myView

        ' Because ts is reused, its column styles and the count are reset before rebuilding, which
        ' keeps tsColumnsCount equal to the number of styles in ts.
        tsColumnsCount = 0
        ts.GridColumnStyles.Clear()

        ts.AllowSorting = True
        ' The table style is read-only, so ticks change only through code in GridDoc_Click, the
        ' select buttons and the save loop. This lets GridDoc_Click enforce the completeness
        ' check.
        ts.ReadOnly = True
        ts.ColumnHeadersVisible = True
        ' MappingName must equal the DataTable name FILE_INFO for the grid to apply this style to
        ' the bound view.
        ts.MappingName = "FILE_INFO"
        ts.RowHeadersVisible = True
        ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
        ts.AlternatingBackColor = Color.LightGray
        ts.BackColor = Color.WhiteSmoke
        ts.PreferredRowHeight = 19

        ' LbCount shows the current row over the total, for example 1 / 12, or 0 / 0 for an empty
        ' view; GridDoc_CurrentCellChanged keeps it current.
        GridDocCount = myView.Count
        LbCount.Text = VB.IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

        ' Walks the table's columns in order and adds one style per column, so the style order,
        ' and with it each column index, follows the column definitions above.
        For CountFiles = 0 To myDataSet.Tables(0).Columns.Count - 1 Step 1
            ' A new text style and a new bool style are created on each pass; only the one that
            ' matches the column is added to ts.
            Dim myStyle4512U_KVIT As New ClsStyle4512U_KVIT
            ' Every text style gets the same colour setup with the current Priz_Color;
            ' MnuColorOff_Click applies it again when the flag changes.
            myStyle4512U_KVIT.Style4512U_KVIT("STATUS_CHECK", GridDoc, Priz_Color, "ЭС")

            Dim boolStyle As New DataGridBoolColumn
            myStyle4512U_KVIT.ReadOnly = True
            myStyle4512U_KVIT.NullText = ""
            myStyle4512U_KVIT.Alignment = HorizontalAlignment.Left

            boolStyle.ReadOnly = False
            boolStyle.NullText = ""
            boolStyle.Alignment = HorizontalAlignment.Center
            ' AllowNull False keeps the tick box two-state, which matches SELECT_FLAG, a value
            ' FillGrid always sets to True or False.
            boolStyle.AllowNull = False

            Select Case myDataSet.Tables(0).Columns(CountFiles).ColumnName.Trim
                Case "SELECT_FLAG"
                    boolStyle.HeaderText = "Принять" + vbNewLine + "квитанцию"
                    boolStyle.MappingName = "SELECT_FLAG"
                    boolStyle.Width = 80
                    ts.GridColumnStyles.Add(boolStyle)
                    tsColumnsCount += 1
                Case "N_PS"
                    myStyle4512U_KVIT.HeaderText = "Номер" + vbNewLine + "УК"
                    myStyle4512U_KVIT.MappingName = "N_PS"
                    myStyle4512U_KVIT.Width = 140
                    myStyle4512U_KVIT.Alignment = HorizontalAlignment.Left
                    ts.GridColumnStyles.Add(myStyle4512U_KVIT)
                    tsColumnsCount += 1
                Case "FileName"
                    myStyle4512U_KVIT.HeaderText = "Имя" + vbNewLine + "файла" + vbNewLine + "с квитанцией"
                    myStyle4512U_KVIT.MappingName = "FileName"
                    myStyle4512U_KVIT.Width = 290
                    myStyle4512U_KVIT.Alignment = HorizontalAlignment.Left
                    ts.GridColumnStyles.Add(myStyle4512U_KVIT)
                    tsColumnsCount += 1
                Case "STATUS_CHECK"
                    myStyle4512U_KVIT.HeaderText = "Статус" + vbNewLine + "ЭС"
                    myStyle4512U_KVIT.MappingName = "STATUS_CHECK"
                    myStyle4512U_KVIT.Width = 120
                    myStyle4512U_KVIT.Alignment = HorizontalAlignment.Left
                    ts.GridColumnStyles.Add(myStyle4512U_KVIT)
                    tsColumnsCount += 1
                Case "DATE_ES"
                    myStyle4512U_KVIT.HeaderText = "Дата" + vbNewLine + "формирования" + vbNewLine + "ЭС"
                    myStyle4512U_KVIT.MappingName = "DATE_ES"
                    myStyle4512U_KVIT.Width = 120
                    myStyle4512U_KVIT.Alignment = HorizontalAlignment.Center
                    ' The format applies to the DateTime value; the time columns are already text.
                    myStyle4512U_KVIT.Format = "dd.MM.yyyy"
                    ts.GridColumnStyles.Add(myStyle4512U_KVIT)
                    tsColumnsCount += 1
                Case "TIME_ES"
                    myStyle4512U_KVIT.HeaderText = "Время" + vbNewLine + "формирования" + vbNewLine + "ЭС"
                    myStyle4512U_KVIT.MappingName = "TIME_ES"
                    myStyle4512U_KVIT.Width = 120
                    myStyle4512U_KVIT.Alignment = HorizontalAlignment.Center
                    ts.GridColumnStyles.Add(myStyle4512U_KVIT)
                    tsColumnsCount += 1
                Case "DATE_KVIT"
                    myStyle4512U_KVIT.HeaderText = "Дата" + vbNewLine + "формирования" + vbNewLine + "квитанции"
                    myStyle4512U_KVIT.MappingName = "DATE_KVIT"
                    myStyle4512U_KVIT.Width = 120
                    myStyle4512U_KVIT.Alignment = HorizontalAlignment.Center
                    myStyle4512U_KVIT.Format = "dd.MM.yyyy"
                    ts.GridColumnStyles.Add(myStyle4512U_KVIT)
                    tsColumnsCount += 1
                Case "TIME_KVIT"
                    myStyle4512U_KVIT.HeaderText = "Время" + vbNewLine + "формирования" + vbNewLine + "квитанции"
                    myStyle4512U_KVIT.MappingName = "TIME_KVIT"
                    myStyle4512U_KVIT.Width = 120
                    myStyle4512U_KVIT.Alignment = HorizontalAlignment.Center
                    ts.GridColumnStyles.Add(myStyle4512U_KVIT)
                    tsColumnsCount += 1
                Case "SIZE_ES"
                    myStyle4512U_KVIT.HeaderText = "Размер файла" + vbNewLine + "ЭС" + vbNewLine + "в байтах"
                    myStyle4512U_KVIT.MappingName = "SIZE_ES"
                    myStyle4512U_KVIT.Width = 120
                    myStyle4512U_KVIT.Alignment = HorizontalAlignment.Center
                    ts.GridColumnStyles.Add(myStyle4512U_KVIT)
                    tsColumnsCount += 1
                Case "OPER"
                    myStyle4512U_KVIT.HeaderText = "Идентификатор" + vbNewLine + "оператора"
                    myStyle4512U_KVIT.MappingName = "OPER"
                    myStyle4512U_KVIT.Width = 120
                    myStyle4512U_KVIT.Alignment = HorizontalAlignment.Left
                    ts.GridColumnStyles.Add(myStyle4512U_KVIT)
                    tsColumnsCount += 1
                Case "TEL_OPER"
                    myStyle4512U_KVIT.HeaderText = "Телефон" + vbNewLine + "оператора"
                    myStyle4512U_KVIT.MappingName = "TEL_OPER"
                    myStyle4512U_KVIT.Width = 120
                    myStyle4512U_KVIT.Alignment = HorizontalAlignment.Left
                    ts.GridColumnStyles.Add(myStyle4512U_KVIT)
                    tsColumnsCount += 1
                Case "FileNameES"
                    myStyle4512U_KVIT.HeaderText = "Имя" + vbNewLine + "файла" + vbNewLine + "ЭС"
                    myStyle4512U_KVIT.MappingName = "FileNameES"
                    myStyle4512U_KVIT.Width = 290
                    myStyle4512U_KVIT.Alignment = HorizontalAlignment.Left
                    ts.GridColumnStyles.Add(myStyle4512U_KVIT)
                    tsColumnsCount += 1
            End Select
        Next
        GridDoc.TableStyles.Clear()
        GridDoc.TableStyles.Add(ts)
        GridDoc.Refresh()

        ' The buttons follow the visible row count, not the number of files found, so a filter
        ' that hides every row leaves them disabled.
        If myView.Count > 0 Then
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

        'права аудита
        'Если пользователь аудитор, то отключаем кнопку на сохранение
        If [Current].User.IsAUDIT Then
            ' The audit check runs after the count check, so an audit user never gets the save
            ' button even when rows exist; SetFormEnabled applies the same rule.
            btnSaveKvitok.Enabled = False
        End If

    End Sub ' FillGrid


    ''' <summary>
    ''' Функция чтения значения из XML-файла квитанции
    ''' </summary>
    ''' <param name="XmlFile"> полное имя файла квитанции </param>
    ''' <param name="Tag"> строка, содержащая имя тэга, из которого читается значение </param>
    ''' <param name="CheckXML"> 
    ''' переменная-признак успешного чтения файла XML-квитанции
    ''' True - чтение выполнено успешно, False - при чтении произошла ошибка
    ''' </param>
    ''' <returns> Прочитанное из тэга значение </returns>
    Private Function GetValueFromXML(ByVal XmlFile As String, ByVal Tag As String, ByRef CheckXML As Boolean) As String

        ' Returns the trimmed text of KVIT/Tag, or an empty string on any problem. CheckXML is
        ' only ever set to False here, never back to True, so one failure in a series of calls on
        ' the same flag persists.
        Dim ds As New DataSet
        Dim xmldoc As New System.Xml.XmlDocument
        Dim xmlnode As System.Xml.XmlNode
        Dim strtmp As String

        GetValueFromXML = ""

        ' The file is parsed three times: ReadXmlSchema and ReadXml act as validity checks, and
        ' only the XmlDocument is used for the lookup. Any exception shows a message, sets
        ' CheckXML to False and returns an empty string.
        Try
            ds.ReadXmlSchema(XmlFile)
            ds.ReadXml(XmlFile)
            xmldoc.Load(XmlFile)
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать XML-файл " + XmlFile + vbNewLine + ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            ds.Clear()
            CheckXML = False
            Exit Function
        End Try

        Try
            ' The path is relative to the document, so the root element must be KVIT and the tag
            ' must be one of its direct children.
            xmlnode = xmldoc.SelectSingleNode("KVIT/" + Tag)
            If xmlnode Is Nothing Then
                MsgBox("Ошибка! Не найден тэг <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                CheckXML = False
            Else
                ' For the mandatory tags, an empty value is reported but CheckXML stays True, so
                ' the caller keeps the row and clears its tick. Other tags, such as OPER, return
                ' whatever text is there, empty included, without a message.
                Select Case Tag
                    Case "ES"
                        If xmlnode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = xmlnode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "REZ_ES"
                        If xmlnode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = xmlnode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    ' Date tags pass through ChangeSepDateToDot before being returned; FillGrid
                    ' then validates the result with CheckDatDDMMYYYY.
                    Case "DATE_ES"
                        If xmlnode.InnerText.Trim.Length > 0 Then
                            strtmp = xmlnode.InnerText.Trim
                            GetValueFromXML = ChangeSepDateToDot(strtmp)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "TIME_ES"
                        If xmlnode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = xmlnode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "DATE_KVIT"
                        If xmlnode.InnerText.Trim.Length > 0 Then
                            strtmp = xmlnode.InnerText.Trim
                            GetValueFromXML = ChangeSepDateToDot(strtmp)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "TIME_KVIT"
                        If xmlnode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = xmlnode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "SIZE_ES"
                        If xmlnode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = xmlnode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case Else
                        GetValueFromXML = xmlnode.InnerText.Trim
                End Select
            End If
        Catch ex As Exception
            ' A failed lookup is reported and treated like a missing tag.
            MsgBox("Ошибка! Невозможно прочитать выбранный XML-файл." + vbNewLine + ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            CheckXML = False
        End Try

    End Function ' GetValueFromXML


    ''' <summary>
    ''' Код, выполняемый при изменении выделенной строки грида
    ''' </summary>
    ''' <remarks>Дополнительные действия не требуются</remarks>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged

        ' Recomputed on every move because the current row index changes; the total is the view
        ' count from the last FillGrid.
        LbCount.Text = (VB.IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString)

    End Sub ' GridDoc_CurrentCellChanged

    ''' <summary>
    ''' Код, выполняемый при нажатии мыши на ячейке грида
    ''' </summary>
    Private Sub GridDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridDoc.Click

        Dim pt As Point
        Dim hti As DataGrid.HitTestInfo
        Dim strTmp As String

        ' The mouse position is hit-tested when the click arrives, so only a click on an existing
        ' row in column 0, the tick box, can toggle.
        pt = GridDoc.PointToClient(MousePosition)
        hti = GridDoc.HitTest(pt)
        ' Header of the error message; CheckFillCurRow appends one line per missing field.
        strTmp = "В текущей квитанции отсутствуют обязательные для заполнения поля:" + vbNewLine

        If hti.Row >= 0 And hti.Column = 0 Then
            ' Toggling in either direction requires a complete row. For example, a row with no
            ' TIME_KVIT cannot be ticked, and the message lists "- Время формирования квитанции".
            If (CheckFillCurRow(hti.Row, strTmp)) Then
                GridDoc(hti.Row, 0) = Not CBool(GridDoc(hti.Row, 0))
            Else
                MsgBox(strTmp + vbNewLine + "Осуществить приём квитанции нельзя.", MsgBoxStyle.Exclamation, "Заполнение текущей записи")
            End If
        End If

    End Sub ' GridDoc_Click

    ''' <summary>
    ''' Проверка на заполненность обязательных полей записи грида
    ''' </summary>
    ''' <param name="CurRow"> номер заполняемой строки </param>
    ''' <param name="Msg"> возможные пропуски в заполнении строки грида </param>
    ''' <returns> True  - заполнение выполнено корректно
    ''' False - обнаружены пропуски в заполнении строки грида </returns>
    ''' <remarks> Обязательными в записи (строке) грида являются поля:
    ''' <code> Номер УК
    ''' Дата формирования ЭС
    ''' Время формирования ЭС
    ''' Дата формирования квитанции
    ''' Время формирования квитанции
    ''' Размер файла в байтах </code>
    ''' </remarks>
    Private Function CheckFillCurRow(ByVal CurRow As Integer, ByRef Msg As String) As Boolean

        ' Starts True and turns False on any empty field, but checks all six so that Msg lists
        ' every gap. A null cell's ToString is empty, which is how values left out by FillGrid
        ' count as missing. STATUS_CHECK, OPER and TEL_OPER are not checked here.
        CheckFillCurRow = True

        If (GridDoc(CurRow, GetColNumberByName(ts, tsColumnsCount, "N_PS")).ToString.Trim.Length = 0) Then
            CheckFillCurRow = False
            Msg = Msg + "- Номер УК" + vbNewLine
        End If

        If (GridDoc(CurRow, GetColNumberByName(ts, tsColumnsCount, "DATE_ES")).ToString.Trim.Length = 0) Then
            CheckFillCurRow = False
            Msg = Msg + "- Дата формирования ЭС" + vbNewLine
        End If

        If (GridDoc(CurRow, GetColNumberByName(ts, tsColumnsCount, "TIME_ES")).ToString.Trim.Length = 0) Then
            CheckFillCurRow = False
            Msg = Msg + "- Время формирования ЭС" + vbNewLine
        End If

        If (GridDoc(CurRow, GetColNumberByName(ts, tsColumnsCount, "DATE_KVIT")).ToString.Trim.Length = 0) Then
            CheckFillCurRow = False
            Msg = Msg + "- Дата формирования квитанции" + vbNewLine
        End If

        If (GridDoc(CurRow, GetColNumberByName(ts, tsColumnsCount, "TIME_KVIT")).ToString.Trim.Length = 0) Then
            CheckFillCurRow = False
            Msg = Msg + "- Время формирования квитанции" + vbNewLine
        End If

        If (GridDoc(CurRow, GetColNumberByName(ts, tsColumnsCount, "SIZE_ES")).ToString.Trim.Length = 0) Then
            CheckFillCurRow = False
            Msg = Msg + "- Размер файла ЭС в байтах" + vbNewLine
        End If

    End Function ' CheckFillCurRow

    ''' <summary>
    ''' Коррекция значений полей U172_ES_DETAILS
    ''' </summary>
    ''' <param name="CountOK"> количество успешно обработанных квитанций </param>
    ''' <returns> True  - обработка завершилась успешно
    ''' False - при обработке возникла ошибка </returns>
    Private Function UpdateU172_ES_DETAILS(ByRef CountOK As Integer) As Boolean

        Dim ds As New DataSet
        Dim sPathToKVITOK As String
        Dim strSTATUS_CHECK As String = ""
        Dim dD_ES As Date
        Dim dD_REPLY As Date
        Dim sTIME_ES As String
        Dim sTIME_REPLY As String
        Dim strND As String = ""
        Dim sREPLY_FILENAME As String = ""

        ' Starts False and becomes True only at the end, when every ticked row reached was saved.
        UpdateU172_ES_DETAILS = False

        ' The wait cursor covers the loop and is set back to the default after the loop.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' k counts the ticked rows reached, whether or not SaveEM accepted them, and drives the
        ' progress text.
        Dim k As Integer = 0

        For i = 0 To GridDocCount - 1 Step 1

            ' Grid row indices stay valid through the loop because clearing a tick does not affect
            ' the date RowFilter, so no row leaves the view until FillGrid runs at the end.
            If GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then
                k = k + 1

                sREPLY_FILENAME = GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim
                ' The full path is rebuilt from the folder box and the stored file name, which
                ' relies on TbPath.Text having no trailing backslash.
                sPathToKVITOK = TbPath.Text.Trim + "\" + sREPLY_FILENAME

                ' The REZ_ES text is mapped to the stored procedure's code: "ЭС не принято" gives
                ' 1 and "ЭС принято" gives 0. Any other text, including an empty status that
                ' CheckFillCurRow lets through, stops the whole run with False and leaves the
                ' later rows unprocessed.
                Select Case GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim
                    Case "ЭС не принято"
                        strSTATUS_CHECK = "1"
                    Case "ЭС принято"
                        strSTATUS_CHECK = "0"
                    Case Else
                        MsgBox("Статус ЭС """ + GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim + _
                               """ не определен.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Exit Function
                End Select

                ' The date cell and the time text are combined into one DateTime. For example, a
                ' TIME_ES of 09:30:15 gives hours 9, minutes 30 and seconds 15 from positions 0, 3
                ' and 6. A null date cell or a short time string would throw here, which is why
                ' only complete rows can be ticked.
                dD_ES = CDate(GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "DATE_ES")))
                sTIME_ES = CStr(GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "TIME_ES")))
                dD_ES = (New Date(Year(dD_ES), Month(dD_ES), DateAndTime.Day(dD_ES), _
                        CInt(sTIME_ES.ToString.Trim.Substring(0, 2)), _
                        CInt(sTIME_ES.ToString.Trim.Substring(3, 2)), _
                        CInt(sTIME_ES.ToString.Trim.Substring(6, 2))))

                dD_REPLY = CDate(GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "DATE_KVIT")))
                sTIME_REPLY = CStr(GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "TIME_KVIT")))
                dD_REPLY = (New Date(Year(dD_REPLY), Month(dD_REPLY), DateAndTime.Day(dD_REPLY), _
                        CInt(sTIME_REPLY.ToString.Trim.Substring(0, 2)), _
                        CInt(sTIME_REPLY.ToString.Trim.Substring(3, 2)), _
                        CInt(sTIME_REPLY.ToString.Trim.Substring(6, 2))))

                ' SaveEM gets the trimmed cell texts; OPER and TEL_OPER may be empty strings.
                If SaveEM(sPathToKVITOK, GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "N_PS")).ToString.Trim, _
                          GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "SIZE_ES")).ToString.Trim, dD_ES, dD_REPLY, _
                          strSTATUS_CHECK, GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "OPER")).ToString.Trim, _
                          GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "TEL_OPER")).ToString.Trim, _
                          GridDoc(i, GetColNumberByName(ts, tsColumnsCount, "FileNameES")).ToString.Trim) Then

                    ' On success the tick is cleared at once, so a later stop in this run leaves
                    ' the saved row unticked in the grid.
                    CountOK += 1
                    GridDoc(i, 0) = False
                    GridDoc.UnSelect(i)

                    ' блок операций обработки файлов квитанций успешно принятых ЭС
                    If rbMoveKVIT.Checked Then

                        ' Check guarantees a name in move mode, so strND is set before use. The
                        ' target is a subfolder of the source folder and is created on the first
                        ' row that needs it.
                        If tbNewDirectory.Text.Trim.Length > 0 Then
                            ' создание нового каталога
                            strND = TbPath.Text.Trim + "\" + tbNewDirectory.Text.Trim
                            If System.IO.Directory.Exists(strND) = False Then
                                Try
                                    System.IO.Directory.CreateDirectory(strND)
                                Catch ex As Exception
                                    UpdateU172_ES_DETAILS = False
                                    Beep()
                                    MsgBox("Ошибка при создании каталога " + vbNewLine + strND + vbNewLine + vbNewLine + ex.ToString, _
                                           MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                    Exit Function
                                End Try
                            End If
                        End If

                        ' удаление файла приёма и подготовка к созданию нового
                        Try
                            ' Any earlier file with the same name in the target is removed first;
                            ' errors are ignored, for example when there is no such file.
                            Kill(strND + "\" + sREPLY_FILENAME)
                        Catch ex As Exception
                        End Try

                        ' перенос файла приёма в новый каталог
                        Try
                            ' A copy followed by a delete of the source makes the move. If the
                            ' copy fails, the source file stays in place and the run stops with
                            ' False.
                            FileCopy(sPathToKVITOK, strND + "\" + sREPLY_FILENAME)
                        Catch ex As Exception
                            UpdateU172_ES_DETAILS = False
                            Beep()
                            MsgBox("Ошибка при копировании файла квитанции " + vbNewLine + sREPLY_FILENAME + vbNewLine + "из каталога " + _
                                   TbPath.Text.Trim + vbNewLine + "в каталог   " + strND + vbNewLine + vbNewLine + ex.ToString, _
                                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try

                        ' удаление файла обработки из исходного каталога
                        Try
                            ' If this delete fails, the receipt is already saved in the database
                            ' and copied, but it remains in the source folder and the run stops.
                            Kill(sPathToKVITOK)
                        Catch ex As Exception
                            UpdateU172_ES_DETAILS = False
                            Beep()
                            MsgBox("Ошибка при удалении файла квитанции " + vbNewLine + sREPLY_FILENAME + vbNewLine + "из каталога " + _
                                   TbPath.Text.Trim + vbNewLine + vbNewLine + ex.ToString, _
                                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try

                    End If

                    ' блок операций удаления файлов квитанций успешно принятых ЭС
                    If rbDeleteKVIT.Checked Then

                        ' удаление файла-квитанции из исходного каталога
                        Try
                            ' Delete mode removes the source file directly; with neither option
                            ' checked, the file stays where it is.
                            Kill(sPathToKVITOK)
                        Catch ex As Exception
                            UpdateU172_ES_DETAILS = False
                            Beep()
                            MsgBox("Ошибка при удалении файла квитанции " + vbNewLine + sREPLY_FILENAME + vbNewLine + "из каталога " + _
                                   TbPath.Text.Trim + vbNewLine + vbNewLine + ex.ToString, _
                                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try
                    End If
                End If
                ' Progress is shown for every ticked row, saved or not, and DoEvents lets the
                ' label repaint during the loop.
                LbToolBar.Text = "Приём квитанций: обработано " + k.ToString + " из " + intCountSelectKVITOK.ToString + " выбранных для приёма квитанций"
                Application.DoEvents()
            End If
        Next i

        LbToolBar.Text = ""
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        ' For example, 5 ticked rows with 4 saved gives False, and the caller reports 4 of 5.
        If CountOK = k Then
            UpdateU172_ES_DETAILS = True
        End If

        ' The reload shows the folder's new contents: moved or deleted files disappear, and
        ' unsaved rows reappear with ticks recomputed from their data.
        FillGrid(TbPath.Text)

    End Function ' UpdateU172_ES_DETAILS

    ''' <summary>
    ''' Обновление информации в таблице U172_ES_DETAILS по квитанции
    ''' </summary>
    ''' <param name="sPathToKVITOK"> полный путь к файлу квитанции </param>
    ''' <param name="sN_PC"> номер УК </param>
    ''' <param name="sSIZE_ES"> размер файла ЭС в байтах </param>
    ''' <param name="dD_ES"> дата формирования ЭС </param>
    ''' <param name="dD_REPLY"> дата формирования квитанции о приёме/непринятии ЭС </param>
    ''' <param name="sSTATUS_CHECK"> статус ЭС </param>
    ''' <param name="sOPER"> ИД оператора УФПС </param>
    ''' <param name="sTEL_OPER"> телефон оператора УФПС </param>
    ''' <param name="FileNameES"> имя файла ЭС </param>
    ''' <returns> True  - внесение изменений выполнено успешно, 
    ''' False - при обновлении возникла ошибка, пояснение в окне сообщения </returns>
    Private Function SaveEM(ByVal sPathToKVITOK As String, ByVal sN_PC As String, ByVal sSIZE_ES As String, ByVal dD_ES As Date, ByVal dD_REPLY As Date, ByVal sSTATUS_CHECK As String, _
                             ByVal sOPER As String, ByVal sTEL_OPER As String, ByVal FileNameES As String) As Boolean
        ' Returns True only when the stored procedure sets @RC to 0. Every other path, including a
        ' missing file or a read error, ends with False.
        Dim ds As New DataSet
        Dim RC As Integer
        ' A one-byte placeholder array, replaced by the file contents when the receipt is to be
        ' stored.
        Dim MS As Byte() = New Byte(0) {}

        SaveEM = False

        ' The receipt file is opened and read only when its contents are to be stored.
        If chkSaveKvitok.Checked Then
            If System.IO.File.Exists(sPathToKVITOK) = False Then
                Beep()
                MsgBox("Указанный файл " + sPathToKVITOK + vbNewLine + " с квитанцией не найден.", MsgBoxStyle.Exclamation, Me.Text)
                GoTo Exit_Function
            End If
            Dim my_KVIT As New System.IO.FileStream(sPathToKVITOK.Trim, System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Read)
            ' The buffer is sized to the file length, so a 1200-byte file gives indexes 0 to 1199.
            ' It is read with one Read call, and the stream is closed in Finally whatever happens.
            ReDim MS(CInt(my_KVIT.Length) - 1)
            Try
                my_KVIT.Read(MS, 0, CInt(my_KVIT.Length))
            Catch ex As System.IO.IOException
                MS = Nothing
                MsgBox("Ошибка при чтении файла с квитанцией:" + vbNewLine + sPathToKVITOK.Trim + vbNewLine + ex.Message + vbNewLine + ex.Source.ToString, _
                        MsgBoxStyle.Exclamation, "Чтение файла с квитанцией.")
                GoTo Exit_Function
            Finally
                my_KVIT.Close()
            End Try
        End If

        Try
            ' gConString is a shared connection opened here and closed in Finally on every call,
            ' so it must be closed on entry. Any exception, including a failed conversion of a
            ' parameter value, shows the error and returns False.
            gConString.Open()
            Dim com As New SqlCommand
            com.CommandType = CommandType.StoredProcedure
            com.CommandText = "U172_ES_DETAILS_UPDATE_KVIT"
            com.Connection = gConString

            ' @RC is an output parameter that the procedure sets; its value decides the result
            ' below.
            com.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))

            com.Parameters.Add(New SqlParameter("@BANK_ID", [Current].Bank.ID)) 'ЦА\\ Филиал
            com.Parameters.Add(New SqlParameter("@N_PC", sN_PC))              'Номер УК
            com.Parameters.Add(New SqlParameter("@SIZE_ES", CInt(sSIZE_ES)))      'Размер файла ЭС
            com.Parameters.Add(New SqlParameter("@D_ES", dD_ES))              'Дата/время создания ЭС
            com.Parameters.Add(New SqlParameter("@D_REPLY", dD_REPLY))        'Дата/время формирования квитанции
            ' The status becomes the integer 0 or 1 that the caller mapped from the status text.
            com.Parameters.Add(New SqlParameter("@STATUS_CHECK", CInt(sSTATUS_CHECK)))  'Статус проверки ЭС
            ' Only the file name part goes to the database, not the folder.
            com.Parameters.Add(New SqlParameter("@REPLY_FILENAME", IO.Path.GetFileName(sPathToKVITOK.Trim)))   'Имя файла квитанции
            com.Parameters.Add(New SqlParameter("@ND", FileNameES))
            ' Without the storage option, @REPLY is not added to the command at all.
            If chkSaveKvitok.Checked Then
                com.Parameters.Add(New SqlParameter("@REPLY", MS))            'Содержимое квитанции
            End If
            com.Parameters.Add(New SqlParameter("@OPER", sOPER))
            com.Parameters.Add(New SqlParameter("@TEL_OPER", sTEL_OPER))

            com.Parameters.Add(New SqlParameter("@UID", [Current].User.UID))

            com.ExecuteNonQuery()

            RC = CInt(com.Parameters("@RC").Value)

            ' Only 0 means success. 10 and 15 show specific messages, while -2, -1, 99, 120 and
            ' any unlisted code return False without a message.
            Select Case RC
                Case -2
                Case -1
                Case 0
                    SaveEM = True
                Case 10
                    MsgBox("Ошибка при обновлении ЭС." + vbNewLine + _
                           "Обработка квитанции " + sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                Case 15
                    MsgBox("ЭС, ожидающее квитанции о принятии/непринятии - не найдено в Журнале регистрации или" + _
                           " не имеет статус «отправлено»." + vbNewLine + "Обработка квитанции " + sPathToKVITOK, _
                           MsgBoxStyle.Exclamation, Me.Text)
                Case 99
                Case 120
            End Select
        Catch ex As Exception
            MsgBox("Ошибка при коррекции информации в таблице U172_ES_DETAILS." + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, Me.Text)
        Finally
            gConString.Close()
        End Try

Exit_Function:

    End Function ' SaveEM

    ''' <summary>
    ''' Дезактивация пользовательского интерфейса формы
    ''' </summary>
    Private Sub SetFormDisabled()

        ' Disables the input groups, the storage option and the save and close buttons for the
        ' duration of a save run.
        gbKVITOK.Enabled = False
        GbContent.Enabled = False
        chkSaveKvitok.Enabled = False
        GbUslOtbora.Enabled = False
        GbADDForce.Enabled = False
        btnSaveKvitok.Enabled = False
        btnClose.Enabled = False

    End Sub ' SetFormDisabled

    ''' <summary>
    ''' Активация пользовательского интерфейса формы
    ''' </summary>
    Private Sub SetFormEnabled()

        gbKVITOK.Enabled = True
        GbContent.Enabled = True
        chkSaveKvitok.Enabled = True
        GbUslOtbora.Enabled = True
        GbADDForce.Enabled = True
        ' The save button is re-enabled only when the view has rows and the user is not an
        ' auditor, the same rule FillGrid applies.
        btnSaveKvitok.Enabled = GridDocCount > 0 AndAlso Not [Current].User.IsAUDIT
        btnClose.Enabled = True

    End Sub ' SetFormEnabled

    ''' <summary>
    ''' Код, выполняемый при нажатии на кнопку "Выбрать все" 
    ''' </summary>
    ''' <remarks>
    ''' Все отображаемые записи проверяются на наличие заполненных полей и выбираются чек-боксом
    ''' Запись считается полностью заполненной, если поля <code>
    ''' Номер УК
    ''' Дата формирования ЭС
    ''' Время формирования ЭС
    ''' Дата формирования квитанции
    ''' Время формирования квитанции
    ''' Размер файла в байтах</code>
    ''' имеют стечение больше нуля </remarks>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim i As Integer
        Dim Curcell As Integer
        Dim Msg As String

        'запоминаем текущую строку в гриде 
        'так как цикл пролистывает его, фокусируясь на строки с чекбоксами
        Curcell = GridDoc.CurrentRowIndex
        For i = 0 To GridDocCount - 1 Step 1
            ' Msg is reset for each row because CheckFillCurRow appends to it. Only complete rows
            ' are ticked; incomplete rows keep their current state.
            Msg = ""
            If CheckFillCurRow(i, Msg) Then
                GridDoc(i, 0) = True
            End If
        Next i
        GridDoc.CurrentRowIndex = Curcell

    End Sub ' btnSelectAll_Click

    ''' <summary>
    ''' Код, выполняемый при нажатии на кнопку "Отменить все" 
    ''' </summary>
    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        Dim Curcell As Integer
        Dim i As Integer

        'запоминаем текущую строку в гриде 
        'так как цикл пролистывает его, фокусируясь на строки с чекбоксами 
        Curcell = GridDoc.CurrentRowIndex
        ' Clears the tick on every visible row without any checks.
        For i = 0 To GridDocCount - 1 Step 1
            GridDoc(i, 0) = False
        Next i
        GridDoc.CurrentRowIndex = Curcell

    End Sub ' btnUnSelectAll_Click


    ''' <summary>
    ''' Код, выполняемый при нажатии на кнопку выбора пути к каталогу с квитанциями
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click

        Dim strTmp As String

        ' The current path, with any trailing backslash removed, preselects the dialog only if
        ' VB.Dir finds it as a directory. Errors from Dir, such as those for a malformed path, are
        ' ignored and the dialog opens at its default.
        strTmp = TbPath.Text.Trim
        If strTmp.Length > 0 Then
            If strTmp.Substring(strTmp.Length - 1, 1) = "\" Then strTmp = strTmp.Substring(0, strTmp.Length - 1)
            Try
                If VB.Dir(strTmp, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = strTmp
                End If
            Catch ex As Exception
            End Try
        End If
        ' Choosing a folder reloads the grid at once, without CheckUslOtbora; Cancel keeps the
        ' current path and grid.
        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                TbPath.Text = FolderBrowserDialog1.SelectedPath
                FillGrid(TbPath.Text)
            End If
        End If
        FolderBrowserDialog1.Dispose()

    End Sub ' BtnFolderBrowserEM_Click


    ''' <summary>
    ''' Код, выполняемый при нажатии на кнопку "Очистить условия отбора"
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        ' Clearing the four dates and running the select handler reloads the grid unfiltered,
        ' provided the folder still passes CheckUslOtbora.
        tbD_ES_BEG.Text = ""
        tbD_ES_END.Text = ""
        tbD_REPLY_BEG.Text = ""
        tbD_REPLY_END.Text = ""

        btnSelect_Click(sender, e)

    End Sub ' btnClear_Click

    ''' <summary>
    ''' Проверка правильности заполнения полей условий отбора
    ''' </summary>
    ''' <returns> True  - проверка завершена успешно
    ''' False - обнаружена ошибка </returns>
    Private Function CheckUslOtbora() As Boolean

        ' Each failure beeps, shows a message, focuses the field to fix and returns False. Dates
        ' are compared only when both ends of a range are filled, using FormatDateForEqual on
        ' each.
        CheckUslOtbora = False

        If TbPath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует путь к каталогу с квитанциями о принятии/непринятии ЭС.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowser.Focus()
            GoTo Exit_Function
        End If

        If System.IO.Directory.Exists(TbPath.Text.Trim) = False Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с квитанциями о принятии/непринятии ЭС.", MsgBoxStyle.Exclamation, Me.Text)
            TbPath.Focus()
            GoTo Exit_Function
        End If

        If (tbD_ES_BEG.Text.Trim.Length <> 0 And tbD_ES_END.Text.Trim.Length <> 0) Then
            ' A start later than the end is rejected. A range with one end empty is allowed and
            ' becomes a one-sided filter in FillGrid.
            If (FormatDateForEqual(tbD_ES_BEG.Text) > FormatDateForEqual(tbD_ES_END.Text)) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_ES_BEG.Focus()
                GoTo Exit_Function
            End If
        End If

        If (tbD_REPLY_BEG.Text.Trim.Length <> 0 And tbD_REPLY_END.Text.Trim.Length <> 0) Then
            If (FormatDateForEqual(tbD_REPLY_BEG.Text) > FormatDateForEqual(tbD_REPLY_END.Text)) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_REPLY_BEG.Focus()
                GoTo Exit_Function
            End If
        End If

        CheckUslOtbora = True

Exit_Function:

    End Function ' CheckUslOtbora

    ''' <summary>
    ''' Код, выполняемый при нажатии на кнопку "Применить условия отбора"
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        ' Applying the filter always rereads the folder from disk, so new or removed files show up
        ' as well.
        If CheckUslOtbora() Then
            FillGrid(TbPath.Text)
        End If

    End Sub ' btnSelect_Click

    ''' <summary>
    ''' Код, выполняемый при нажатии на кнопку "Просмотреть"
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim strFileName As String = ""

        ' Uses the current row's file name. FillGrid disables the button when the view is empty,
        ' so a current row exists whenever the button is enabled.
        If GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim.Length > 0 Then
            strFileName = TbPath.Text.Trim + "\" + GridDoc(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim
            ShowByViewerFromReestr(strFileName, Me.Handle, False)
        End If

    End Sub ' btnPrint_Click

    ''' <summary>
    ''' Код, выполняемый при нажатии правой кнопки мыши на форме
    ''' </summary>
    Private Sub CntMnu172_KVITOK_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CntMnu172U_KVIT.Popup

        ' The menu items copy the buttons' enabled state each time the menu opens, so the audit
        ' and empty-grid rules carry over.
        MnuPrint.Enabled = btnPrint.Enabled
        MnuSaveKvitok.Enabled = btnSaveKvitok.Enabled
        MnuColor.Enabled = True
        ' The caption names the action the item will take: "Включить" when colouring is off,
        ' "Отключить" when it is on.
        If Priz_Color = False Then
            MnuColorOff.Text = "Включить"
        Else
            MnuColorOff.Text = "Отключить"
        End If

    End Sub ' CntMnu172_KVITOK_Popup

    ''' <summary>
    ''' Код, выполняемый при нажатии на пункт контекстного меню "Условные обозначения"
    ''' </summary>
    Private Sub MnuShowLeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuShowLeg.Click

        Dim f4512U_KVIT As New FrmLegenda4512U_KVIT

        f4512U_KVIT.ShowDialog()

    End Sub ' MnuShowLeg_Click

    ''' <summary>
    ''' Код, выполняемый при нажтии пункта контекстного меню "Отключить\Включить"
    ''' </summary>
    Private Sub MnuColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        Priz_Color = Not Priz_Color
        ' The column styles keep the flag they were built with, so each gets the new one.
        For Each cs As DataGridColumnStyle In ts.GridColumnStyles
            If TypeOf cs Is ClsStyle4512U_KVIT Then CType(cs, ClsStyle4512U_KVIT).Style4512U_KVIT("STATUS_CHECK", GridDoc, Priz_Color, "ЭС")
        Next
        ' Repaints the grid with the updated styles.
        GridDoc.Refresh()
    End Sub ' MnuColorOff_Click


    ''' <summary>
    ''' Код выполняемый при изменении состояния радио-кнопки ПЕРЕНОСА ПРИНЯТЫХ КВИТАНЦИЙ В НОВЫЙ КАТАЛОГ
    ''' </summary>
    Private Sub rbMoveKVIT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMoveKVIT.CheckedChanged

        ' The folder name box is usable only in move mode. Choosing that mode with an empty box
        ' fills it with today's date as dd.MM.yyyy, and leaving the mode clears it, so Check's
        ' name test matters only in move mode.
        tbNewDirectory.Enabled = rbMoveKVIT.Checked

        If rbMoveKVIT.Checked And tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = CStr(Format(Date.Now, "dd.MM.yyyy"))
        End If

        If (rbMoveKVIT.Checked = False) Then tbNewDirectory.Text = ""

    End Sub ' rbMoveKVIT_CheckedChanged

    ''' <summary>
    ''' Код, выполняемый при изменении содержимого поля ввода НАИМЕНОВАНИЕ НОВОГО КАТАЛОГА
    ''' </summary>
    Private Sub tbNewDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        FiltrFileName(tbNewDirectory)
    End Sub

    ''' <summary>
    ''' Код, выполняемый при нажатии на поле ввода ДАТА ПЕРВЫЙ в области УСЛОВИЯ ОТБОРА
    ''' </summary>
    Private Sub tbD_ES_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ES_BEG.KeyDown

        ' Enter moves focus to the next control in tab order, and Handled stops the box from
        ' processing the key itself.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub ' tbD_ES_BEG_KeyDown

    ''' <summary>
    ''' Код, выполняемый при изменении содержимого поля ввода ДАТА ПЕРВЫЙ
    ''' </summary>
    Private Sub tbD_ES_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ES_END.TextChanged
        FiltrInputDate(tbD_ES_END)
    End Sub


    ''' <summary>
    ''' Код, выполняемый при нажатии на поле ввода ДАТА ПЕРВЫЙ
    ''' </summary>
    Private Sub tbD_ES_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ES_END.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub ' tbD_ES_END_KeyDown

    Private Sub tbD_REPLY_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY_BEG.TextChanged
        FiltrInputDate(tbD_REPLY_BEG)
    End Sub
    Private Sub tbD_REPLY_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY_BEG.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub ' tbD_REPLY_BEG_KeyDown
    Private Sub tbD_REPLY_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY_END.KeyDown
 
        ' Enter on the last date field wraps focus back to the first date field.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_ES_BEG.Focus()
        End If

    End Sub ' tbD_REPLY_END_KeyDown

    Private Sub tbD_REPLY_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY_END.TextChanged
        FiltrInputDate(tbD_REPLY_END)
    End Sub


    ''' <summary>
    ''' Код, выполняемый внутреннего контроля при вводе даты
    ''' </summary>
    Private Sub tbD_ES_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ES_BEG.TextChanged
        ' All four date boxes share the same pair of handlers: FiltrInputDate on every change and
        ' FormatInputDate with True on losing focus.
        FiltrInputDate(tbD_ES_BEG)
    End Sub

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

    ''' <summary>
    ''' Код, выполняемый при нажатии на контрол "Файл с квитанцией"
    ''' </summary>
    Private Sub chkSaveKvitok_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSaveKvitok.KeyDown
 
        ' Enter on the storage option also returns focus to the first date field.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_ES_BEG.Focus()
        End If

    End Sub ' chkSaveKvitok_KeyDown

    ''' <summary>
    ''' Код, выполняемый при нажатии на меню "Просмотреть"
    ''' </summary>
    Private Sub MnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrint.Click
        ' Routes through the button so that the same handler runs.
        btnPrint.PerformClick()
    End Sub

    ''' <summary>
    ''' Код, выполняемый при нажатии на меню "Осуществить приём квитанций"
    ''' </summary>
    Private Sub MnuSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveKvitok.Click
        btnSaveKvitok.PerformClick()
    End Sub

    ''' <summary>
    ''' Макет имени файла квитанции о принятии ЭС
    ''' </summary>
    ''' <param name="FileName"> имя файла квитанции </param>
    ''' <param name="iLen"> длина имени файла </param>
    ''' <returns> True  - имя файла соответствует макету 
    ''' False - имя файла не соответствия макету </returns>
    Public Function IsFormatKVIT(ByVal FileName As String, ByVal iLen As Integer) As Boolean

        ' The length test comes first and also guards the Substring calls below, which read up to
        ' position 30. For example, with iLen 39 a 38-character name returns False at once.
        If FileName.Length <> iLen Then
            IsFormatKVIT = False
            Exit Function
        End If

        ' A name of the right length passes when it has underscores at positions 11, 16, 21, 23,
        ' 25 and 30; the other characters are not checked.
        If FileName.Substring(11, 1) <> "_" Or FileName.Substring(16, 1) <> "_" Or _
           FileName.Substring(21, 1) <> "_" Or FileName.Substring(23, 1) <> "_" Or _
           FileName.Substring(25, 1) <> "_" Or FileName.Substring(30, 1) <> "_" Then
            IsFormatKVIT = False
            Exit Function
        End If

        IsFormatKVIT = True

    End Function

End Class

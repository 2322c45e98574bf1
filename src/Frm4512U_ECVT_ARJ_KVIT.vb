' Lists notification XML files whose names start with UVDCEI from a chosen folder, lets the user
' tick which ones to accept, and records each ticked one in the database through the stored
' procedure U4512_ECVT_UPDATE_KVIT. FillGrid builds an in-memory FILE_INFO table from each file's
' UV child elements, filters it by the archive and notification date ranges, and binds it to
' GridDoc through a table style whose first column is the SELECT_FLAG check box. Saving runs
' Check, then UpdateU4512_ECVT, which walks the visible grid rows, calls SaveUV for each ticked
' one, moves or deletes each accepted file and finally rebuilds the grid. The fields ts,
' tsColumnsCount and GridDocCount are written by FillGrid and read by every later grid lookup, so
' FillGrid must run before any of them.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports BCCAS.TSGrids
Imports BCCAS


Public Class Frm4512U_ECVT_ARJ_KVIT
    ''' <summary>
    ''' Column styles for GridDoc, cleared and refilled on each FillGrid and passed with
    ''' tsColumnsCount to GetColNumberByName for every lookup of a cell by column name.
    ''' </summary>
    Dim ts As New DataGridTableStyle()
    ''' <summary>
    ''' Number of column styles added to ts in the last FillGrid; reset to zero before the styles
    ''' are rebuilt.
    ''' </summary>
    Dim tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Number of rows still visible after the date filter, not the number of files read; every loop
    ''' over grid rows uses it as its upper bound.
    ''' </summary>
    Dim GridDocCount As Integer = 0
    ''' <summary>
    ''' Count of ticked rows captured by Check; UpdateU4512_ECVT and the save summary use it as the
    ''' "of N" figure.
    ''' </summary>
    Dim intCountSelectKVITOK As Integer
    ''' <summary>
    ''' Colouring switch handed to each text column style in FillGrid; toggled from the context
    ''' menu, which also uses it to label the menu item.
    ''' </summary>
    Dim Priz_Color As Boolean = True

    ''' <summary>
    ''' Takes the folder from Common.gPathToECC4512U_UVED and fills the grid only if that folder
    ''' exists; an empty setting leaves the grid unfilled without a message, while a missing folder
    ''' shows a warning and disables the list buttons.
    ''' </summary>
    Private Sub Frm4512_KVIT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Priz_Color = True

        TbPath.Text = Common.gPathToECC4512U_UVED.Trim()
        If TbPath.Text.Length > 0 Then

            ' Drops one trailing backslash so that paths later built as folder & "\" & name get a
            ' single separator, e.g. C:\in\ becomes C:\in.
            If TbPath.Text.Substring(TbPath.Text.Length - 1, 1) = "\" Then
                TbPath.Text = TbPath.Text.Substring(0, TbPath.Text.Length - 1)
            End If

            If System.IO.Directory.Exists(TbPath.Text) = False Then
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
        ' Setting this fires rbMoveKVIT_CheckedChanged when the state actually changes, which
        ' enables tbNewDirectory and fills it with today's date if it is empty.
        rbMoveKVIT.Checked = True
        tbDATE_ARJ_BEG.Focus()
        Call SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' Saving runs only when Check passes; the form is locked during UpdateU4512_ECVT so the grid
    ''' and options cannot change mid-run, and it is unlocked afterwards whatever the outcome.
    ''' </summary>
    Private Sub btnSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveKvitok.Click
        ' переносим квитки в ДЧ 
        Dim CountOK As Integer = 0

        If Check() = True Then
            ' запишем квитки авизуемые в ДЧ -> Журнал отправки авизо
            Call SetFormDisabled()
            ' A False result means not every ticked row was saved; CountOK then holds how many
            ' were, e.g. 3 saved out of intCountSelectKVITOK = 5 produces the partial message with
            ' "3 из 5".
            If UpdateU4512_ECVT(CountOK) = True Then
                MsgBox("Приём уведомлений осуществлён успешно.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Приём уведомлений осуществлён, успешно обработано " & CountOK.ToString & " из " & intCountSelectKVITOK.ToString & " выбранных уведомлений.", MsgBoxStyle.Information, Me.Text)
            End If
            Call SetFormEnabled()
        End If
    End Sub

    ''' <summary>
    ''' Counts ticked rows among the GridDocCount visible rows and stores that count in
    ''' intCountSelectKVITOK before validating, so the stored count is refreshed even when the check
    ''' fails. Fails when nothing is ticked, or when move mode is chosen with a blank target folder
    ''' name.
    ''' </summary>
    Private Function Check() As Boolean
        ' проверяем наличие строки для сохранения в ДЧ

        Dim CurRow As Integer
        Dim CountSelectRows As Integer = 0
        Dim ReturnFlag As Boolean = False

        For CurRow = 0 To GridDocCount - 1
            ' SELECT_FLAG is located by name through the table style here rather than assumed to
            ' be column 0.
            If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then
                CountSelectRows = CountSelectRows + 1
            End If
        Next

        intCountSelectKVITOK = CountSelectRows

        If CountSelectRows = 0 Then
            Beep()
            MsgBox("В списке не выбрано ни одной уведомление.", MsgBoxStyle.Exclamation, Me.Text)
            GridDoc.Focus()
        ElseIf rbMoveKVIT.Checked = True AndAlso tbNewDirectory.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Me.Text)
            tbNewDirectory.Focus()
        Else
            ReturnFlag = True
        End If

        Check = ReturnFlag

    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch: every button is disabled and the counters reset first, then
    ''' the buttons are enabled at the end only if at least one row passes the date filter. A blank
    ''' path leaves the grid unbound with GridDocCount at zero.
    ''' </summary>
    Private Sub FillGrid(ByVal strDirPath As String)
        Dim s As DataSet = New DataSet()
        Dim table As DataTable = New DataTable("FILE_INFO")
        Dim column As DataColumn
        Dim row As DataRow
        Dim strFilter As String = ""
        Dim DefV As DataView = New DataView()

        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        btnSaveKvitok.Enabled = False
        btnPrint.Enabled = False
        LbCount.Text = ""
        GridDocCount = 0

        If strDirPath.Trim.Length > 0 Then

            'SELECT_FLAG (bool)
            column = New DataColumn()
            ' SELECT_FLAG must be the first column added: the style loop below walks the table
            ' columns in order, so it becomes grid column 0, which the click, select-all and
            ' clear-all handlers address directly by index.
            column.DataType = System.Type.GetType("System.Boolean")
            column.ColumnName = "SELECT_FLAG"
            column.AutoIncrement = False
            column.Caption = "SELECT_FLAG"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)

            'FileName (string)
            column = New DataColumn()
            column.DataType = System.Type.GetType("System.String")
            column.ColumnName = "FileName"
            column.AutoIncrement = False
            column.Caption = "FileName"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)

            'ARH (string)
            column = New DataColumn()
            column.DataType = System.Type.GetType("System.String")
            column.ColumnName = "ARH"
            column.AutoIncrement = False
            column.Caption = "ARH"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)

            'STATUS_CHECK (string)
            column = New DataColumn()
            column.DataType = System.Type.GetType("System.String")
            column.ColumnName = "STATUS_CHECK"
            column.AutoIncrement = False
            column.Caption = "STATUS_CHECK"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)

            'DATE_ARH (date)
            column = New DataColumn()
            ' DATE_ARH and DATE_UV are typed as dates so that the RowFilter built below compares
            ' them as dates rather than as text.
            column.DataType = System.Type.GetType("System.DateTime")
            column.ColumnName = "DATE_ARH"
            column.AutoIncrement = False
            column.Caption = "DATE_ARH"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)

            'DATE_UV (date)
            column = New DataColumn()
            column.DataType = System.Type.GetType("System.DateTime")
            column.ColumnName = "DATE_UV"
            column.AutoIncrement = False
            column.Caption = "DATE_UV"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)

            'TIME_UV (string)
            column = New DataColumn()
            column.DataType = System.Type.GetType("System.String")
            column.ColumnName = "TIME_UV"
            column.AutoIncrement = False
            column.Caption = "TIME_UV"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)

            'SIZE_ARH (string)
            column = New DataColumn()
            column.DataType = System.Type.GetType("System.String")
            column.ColumnName = "SIZE_ARH"
            column.AutoIncrement = False
            column.Caption = "SIZE_ARH"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)

            'OPER (string)
            column = New DataColumn()
            column.DataType = System.Type.GetType("System.String")
            column.ColumnName = "OPER"
            column.AutoIncrement = False
            column.Caption = "OPER"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)

            'TEL_OPER (string)
            column = New DataColumn()
            column.DataType = System.Type.GetType("System.String")
            column.ColumnName = "TEL_OPER"
            column.AutoIncrement = False
            column.Caption = "TEL_OPER"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)

            ' Add the new table to the DataSet.
            s.Tables.Add(table)

            ' Fill the DataSet table by info from file
            Dim Directory As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(strDirPath)
            Dim File As System.IO.FileInfo
            Dim FieldOK As Boolean
            ' j counts rows as files are accepted, and the same variable is reused as the column
            ' index in the style loop further down.
            Dim j As Integer = -1
            Dim TagValue As String = ""
            ' Once the user answers No to the read-error prompt, later unreadable files are
            ' skipped without any message.
            Dim blnSkipReadXMLError As Boolean = False
            Dim response As MsgBoxResult
            Dim CheckXML As Boolean

            For Each File In Directory.GetFiles()
                ' Only files whose trimmed name starts with UVDCEI, compared case-sensitively, are
                ' treated as notifications; every other file in the folder is ignored.
                If File.Name.ToString.Trim.StartsWith("UVDCEI", StringComparison.Ordinal) Then
                    CheckXML = False
                    Dim objDS4504U As DataSet = New DataSet()
                    Try
                        ' This first full ReadXml is only a readability test; a file that fails it
                        ' never produces a row and its tags are not read.
                        objDS4504U.ReadXml(File.FullName)
                        CheckXML = True

                    Catch ex As Exception
                        If blnSkipReadXMLError = False Then
                            response = MessageBox.Show("Ошибка! Невозможно прочитать XML-файл уведомления" & vbCrLf & File.Name _
                                & vbCrLf & "Возможно, XML-файл уведомления поврежден или содержит КА (код аутентификации)." _
                                & vbCrLf & "В этом случае проведите процедуру аутентификации уведомления c помощью СКЗИ." _
                                & vbCrLf & vbCrLf & "Продолжить формировать сообщения о неудачных попытках чтения XML-файлов?", Me.Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                            ' Yes keeps showing the prompt for later bad files, No sets the skip
                            ' flag, and Cancel (or closing the box) stops scanning the folder
                            ' while keeping the rows already read.
                            If response = System.Windows.Forms.DialogResult.Yes Then
                            ElseIf response = System.Windows.Forms.DialogResult.No Then
                                blnSkipReadXMLError = True
                            Else
                                Exit For
                            End If
                        End If
                    End Try

                    If CheckXML = True Then
                        ' From here on CheckXML also serves as the "all required tags present"
                        ' flag: GetValueFromXML sets it to False when a tag is missing or the file
                        ' cannot be re-read, and the row is then not added at all.
                        j = j + 1
                        row = table.NewRow()

                        ' The row starts ticked; any required value that is empty or badly
                        ' formatted unticks it but still leaves the row in the list.
                        row("SELECT_FLAG") = True
                        row("FileName") = File.Name.ToString.Trim

                        TagValue = GetValueFromXML(File.FullName, "ARH", CheckXML)
                        If TagValue.Trim.Length > 0 Then
                            row("ARH") = TagValue
                        Else
                            row("SELECT_FLAG") = False
                        End If

                        TagValue = GetValueFromXML(File.FullName, "REZ_ARH", CheckXML)
                        If TagValue.Trim.Length >= 0 Then
                            ' "не принят" is tested first because it contains "принят"; in the
                            ' opposite order a rejection would be classified as accepted. Any
                            ' other text is kept as read and later halts the save with an
                            ' undefined-status message.
                            If TagValue.Trim.IndexOf("не принят") >= 0 Then
                                TagValue = "не принят"
                            ElseIf TagValue.Trim.IndexOf("принят") >= 0 Then
                                TagValue = "принят"
                            End If
                        End If
                        If TagValue.Trim.Length > 0 Then
                            row("STATUS_CHECK") = TagValue
                        Else
                            row("SELECT_FLAG") = False
                        End If

                        TagValue = GetValueFromXML(File.FullName, "DATE_ARH", CheckXML)
                        If TagValue.Trim.Length > 0 Then
                            ' Dates are checked as DD.MM.YYYY after GetValueFromXML has passed
                            ' them through ChangeSepDateToDot, then normalised by SetDotForDate
                            ' before conversion to a date.
                            If CheckDatDDMMYYYY(TagValue) Then
                                row("DATE_ARH") = Convert_DDdotMMdotYYYY_To_Date(SetDotForDate(TagValue))
                            Else
                                row("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <DATE_ARH> в файле " & File.FullName & " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            row("SELECT_FLAG") = False
                        End If

                        TagValue = GetValueFromXML(File.FullName, "DATE_UV", CheckXML)
                        If TagValue.Trim.Length > 0 Then
                            If CheckDatDDMMYYYY(TagValue) Then
                                row("DATE_UV") = Convert_DDdotMMdotYYYY_To_Date(SetDotForDate(TagValue))
                            Else
                                row("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <DATE_UV> в файле " & File.FullName & " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            row("SELECT_FLAG") = False
                        End If

                        TagValue = GetValueFromXML(File.FullName, "TIME_UV", CheckXML)
                        If TagValue.Trim.Length > 0 Then
                            ' The time is validated as HH:MM:SS and stored through
                            ' SetColonForDate; UpdateU4512_ECVT later cuts it at character
                            ' positions 0, 3 and 6, so it depends on this two-digit colon layout.
                            If CheckTimeHHMMSS(TagValue) Then
                                row("TIME_UV") = SetColonForDate(TagValue)
                            Else
                                row("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <TIME_UV> в файле " & File.FullName & " не соответствует формату ЧЧ:ММ:СС.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            row("SELECT_FLAG") = False
                        End If

                        TagValue = GetValueFromXML(File.FullName, "SIZE_ARH", CheckXML)
                        If TagValue.Trim.Length > 0 Then
                            ' SIZE_ARH is kept as text and only checked by CheckNumberOnly to
                            ' contain digits alone.
                            If CheckNumberOnly(TagValue) Then
                                row("SIZE_ARH") = TagValue
                            Else
                                row("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <SIZE_ARH> в файле " & File.FullName & " не целочисленное.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            row("SELECT_FLAG") = False
                        End If

                        ' OPER and TEL_OPER report into their own flag, so their absence never
                        ' drops the row, although GetValueFromXML still shows its missing-tag
                        ' message for them.
                        Dim OptionalTagOK As Boolean = True
                        TagValue = GetValueFromXML(File.FullName, "OPER", OptionalTagOK)
                        If TagValue.Trim.Length > 0 Then
                            row("OPER") = TagValue
                        End If

                        TagValue = GetValueFromXML(File.FullName, "TEL_OPER", OptionalTagOK)
                        If TagValue.Trim.Length > 0 Then
                            row("TEL_OPER") = TagValue
                        End If

                        ' Only rows whose required tags were all found reach the table.
                        If CheckXML = True Then
                            table.Rows.Add(row)
                        End If

                    End If
                End If
            Next

            ' The grid is first bound to the table itself, then rebound to its default view once
            ' the filter string is set.
            GridDoc.TableStyles.Clear()
            GridDoc.DataSource = s.Tables(0)

            DefV = s.Tables(0).DefaultView

            ' задаем фильтр
            If tbDATE_ARJ_BEG.Text.Trim.Length > 0 Then strFilter = strFilter & " DATE_ARH >= '" & Convert_DDdotMMdotYYYY_To_Date(tbDATE_ARJ_BEG.Text.Trim).ToString & "'"
            ' The filter is built from whichever date boxes are filled, joined with "and"; with
            ' both archive dates filled it reads " DATE_ARH >= '…'and  DATE_ARH <= '…'". The dates
            ' are written with Date.ToString, so the text follows the current culture's date
            ' format.
            If tbDATE_ARJ_END.Text.Trim.Length > 0 Then
                If strFilter.Trim.Length > 0 Then strFilter = strFilter & "and "
                strFilter = strFilter & " DATE_ARH <= '" & Convert_DDdotMMdotYYYY_To_Date(tbDATE_ARJ_END.Text.Trim).ToString & "'"
            End If
            If tbDATE_UV_BEG.Text.Trim.Length > 0 Then
                If strFilter.Trim.Length > 0 Then strFilter = strFilter & "and "
                strFilter = strFilter & " DATE_UV >= '" & Convert_DDdotMMdotYYYY_To_Date(tbDATE_UV_BEG.Text.Trim).ToString & "'"
            End If
            If tbDATE_UV_END.Text.Trim.Length > 0 Then
                If strFilter.Trim.Length > 0 Then strFilter = strFilter & "and "
                strFilter = strFilter & " DATE_UV <= '" & Convert_DDdotMMdotYYYY_To_Date(tbDATE_UV_END.Text.Trim).ToString & "'"
            End If

            ' An empty filter string shows every row.
            DefV.RowFilter = strFilter
            GridDoc.DataSource = DefV

            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = False
            ' The style as a whole is read-only; ticking is done in code by GridDoc_Click rather
            ' than by editing cells.
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ' MappingName must equal the table name FILE_INFO for the grid to apply this style to
            ' the bound view.
            ts.MappingName = "FILE_INFO"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            ' LbCount shows "current / total" over the filtered rows, e.g. "1 / 12", or "0 / 0"
            ' when nothing matches.
            GridDocCount = DefV.Count
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

            ' For each table column both a text style and a check-box style are created, and the
            ' Select Case adds just the one that fits that column; a column not named in any case
            ' gets no style and is not shown.
            For j = 0 To s.Tables(0).Columns.Count - 1
                Dim inputColumn As DataGridTextBoxColumn = New ClsStyle4512U_UV()
                ' Each text column is configured by ClsStyle4512U_UV with the STATUS_CHECK column
                ' name, the grid and the colouring flag.
                CType(inputColumn, ClsStyle4512U_UV).Style4512U_UV("STATUS_CHECK", GridDoc, Priz_Color)

                Dim bc As New DataGridBoolColumn
                inputColumn.ReadOnly = True
                inputColumn.NullText = ""
                inputColumn.Alignment = HorizontalAlignment.Left
                bc.ReadOnly = False
                bc.NullText = ""
                bc.Alignment = HorizontalAlignment.Center
                bc.AllowNull = False

                ' Every case increments tsColumnsCount, so after the loop it equals the number of
                ' styles in ts.
                Select Case s.Tables(0).Columns(j).ColumnName.Trim
                    Case "SELECT_FLAG"
                        bc.HeaderText = "Принять" & vbNewLine & "уведомление"
                        bc.MappingName = "SELECT_FLAG"
                        bc.Width = 80
                        ts.GridColumnStyles.Add(bc)
                        tsColumnsCount += 1

                    Case "FileName"
                        inputColumn.HeaderText = "Имя" & vbNewLine & "файла" & vbNewLine & "с уведомлением"
                        inputColumn.MappingName = "FileName"
                        inputColumn.Width = 240
                        inputColumn.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(inputColumn)
                        tsColumnsCount += 1

                    Case "ARH"
                        inputColumn.HeaderText = "Имя" & vbNewLine & "архивного" & vbNewLine & "файла"
                        inputColumn.MappingName = "ARH"
                        inputColumn.Width = 240
                        inputColumn.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(inputColumn)
                        tsColumnsCount += 1

                    Case "STATUS_CHECK"
                        inputColumn.HeaderText = "Статус" & vbNewLine & "архивного" & vbNewLine & "файла"
                        inputColumn.MappingName = "STATUS_CHECK"
                        inputColumn.Width = 120
                        inputColumn.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(inputColumn)
                        tsColumnsCount += 1

                    Case "DATE_ARH"
                        inputColumn.HeaderText = "Дата" & vbNewLine & "формирования" & vbNewLine & "архивного файла"
                        inputColumn.MappingName = "DATE_ARH"
                        inputColumn.Width = 120
                        inputColumn.Alignment = HorizontalAlignment.Center
                        inputColumn.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(inputColumn)
                        tsColumnsCount += 1

                    Case "DATE_UV"
                        inputColumn.HeaderText = "Дата" & vbNewLine & "формирования" & vbNewLine & "уведомления"
                        inputColumn.MappingName = "DATE_UV"
                        inputColumn.Width = 120
                        inputColumn.Alignment = HorizontalAlignment.Center
                        inputColumn.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(inputColumn)
                        tsColumnsCount += 1

                    Case "TIME_UV"
                        inputColumn.HeaderText = "Время" & vbNewLine & "формирования" & vbNewLine & "уведомления"
                        inputColumn.MappingName = "TIME_UV"
                        inputColumn.Width = 120
                        inputColumn.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(inputColumn)
                        tsColumnsCount += 1

                    Case "SIZE_ARH"
                        inputColumn.HeaderText = "Размер" & vbNewLine & "архивного файла" & vbNewLine & "в байтах"
                        inputColumn.MappingName = "SIZE_ARH"
                        inputColumn.Width = 120
                        inputColumn.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(inputColumn)
                        tsColumnsCount += 1

                    Case "OPER"
                        inputColumn.HeaderText = "Идентификатор" & vbNewLine & "оператора"
                        inputColumn.MappingName = "OPER"
                        inputColumn.Width = 120
                        inputColumn.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(inputColumn)
                        tsColumnsCount += 1

                    Case "TEL_OPER"
                        inputColumn.HeaderText = "Телефон" & vbNewLine & "оператора"
                        inputColumn.MappingName = "TEL_OPER"
                        inputColumn.Width = 120
                        inputColumn.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(inputColumn)
                        tsColumnsCount += 1

                End Select
            Next

            ' TableStyles is cleared again so only the freshly built ts applies.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()
        Else
            GridDocCount = 0
            GridDoc.DataSource = Nothing
            Exit Sub
        End If

        ' Buttons are enabled only if the filtered view has rows; users flagged IsAUDIT then have
        ' the save button disabled again whatever the row count.
        If DefV.Count > 0 Then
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

        If BCCAS.Current.User.IsAUDIT = True Then
            btnSaveKvitok.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Returns the trimmed text of the element UV/Tag in the file, or an empty string on any
    ''' problem. The file is parsed afresh on each call, so every row costs several full reads of
    ''' the same file. CheckXML is set to False only when the file cannot be loaded, the element is
    ''' missing or the lookup throws; it is never set to True here, so the caller's earlier value
    ''' otherwise survives.
    ''' </summary>
    Private Function GetValueFromXML(ByVal XmlFile As String, ByVal Tag As String, ByRef CheckXML As Boolean) As String
        Dim objDS4512U As DataSet = New DataSet()
        Dim xmlDocument As New System.Xml.XmlDocument
        Dim xNode As System.Xml.XmlNode
        Dim xErrMsg As String = ""

        GetValueFromXML = ""

        ' The file has to pass ReadXmlSchema, ReadXml and XmlDocument.Load to count as readable;
        ' failing any of them shows the exception text and returns an empty string.
        Try
            ' Загружаем структуру DataSet из XML-файла  
            objDS4512U.ReadXmlSchema(XmlFile)  ' только структура DataSet'а
            objDS4512U.ReadXml(XmlFile)
            ' ********************************
            xmlDocument.Load(XmlFile)
            ' ********************************
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать XML-файл " & XmlFile & vbNewLine & ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            objDS4512U.Clear()
            CheckXML = False
            Exit Function
        End Try

        Try
            ' The path is evaluated from the document node, so only an element that is a direct
            ' child of a root element named UV is found.
            xNode = xmlDocument.SelectSingleNode("UV/" & Tag)
            If xNode Is Nothing Then
                MsgBox("Ошибка! Не найден тэг <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                CheckXML = False
            Else

                ' For the required tags an empty element yields a message and an empty result but
                ' leaves CheckXML unchanged, so FillGrid keeps the row and only unticks it;
                ' DATE_ARH and DATE_UV are also passed through ChangeSepDateToDot. Other tags,
                ' such as OPER and TEL_OPER, return their text, empty or not, without a message.
                Select Case Tag
                    Case "REZ_ARH"
                        If xNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = xNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "DATE_ARH"
                        If xNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = ChangeSepDateToDot(xNode.InnerText.Trim)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "DATE_UV"
                        If xNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = ChangeSepDateToDot(xNode.InnerText.Trim)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "TIME_UV"
                        If xNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = xNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "SIZE_ARH"
                        If xNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = xNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "ARH"
                        If xNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = xNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case Else
                        GetValueFromXML = xNode.InnerText.Trim
                End Select

            End If
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать выбранный XML-файл." & vbCrLf & ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            CheckXML = False
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Keeps the "current / total" counter in step with the grid's current row.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
    End Sub

    ''' <summary>
    ''' Toggles SELECT_FLAG only when the click lands on a data row in column 0 and CheckFillCurRow
    ''' finds all required fields present; otherwise the message lists the missing fields. Clicks on
    ''' headers or other columns do nothing.
    ''' </summary>
    Private Sub GridDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.Click
        Dim pt As Point
        Dim hti As DataGrid.HitTestInfo
        Dim LocalMessage As String = "В текущем уведомлении отсутствуют обязательные для заполнения поля:" & vbNewLine
        ' отмечаем строку, где произошел клик на колонке SELECT_FLAG

        pt = GridDoc.PointToClient(MousePosition)
        ' The mouse position is converted to grid coordinates because the Click event carries no
        ' location.
        hti = GridDoc.HitTest(pt)

        If ((hti.Row >= 0) And (hti.Column = 0)) Then
            Dim AutoCurRow As Integer = hti.Row
            If CheckFillCurRow(AutoCurRow, LocalMessage) = True Then
                GridDoc.Item(hti.Row, 0) = Not CBool(GridDoc.Item(hti.Row, 0))
            Else
                MsgBox(LocalMessage & vbNewLine & "Осуществить приём уведомления нельзя.", MsgBoxStyle.Exclamation, "Заполнение текущей записи")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks the ARH, DATE_ARH, DATE_UV, TIME_UV and SIZE_ARH cells of a visible row and appends
    ''' one line to Msg for each empty one, so the caller passes in a heading and gets back a
    ''' complete list. Returns True only when none is empty; STATUS_CHECK is not examined here.
    ''' </summary>
    Private Function CheckFillCurRow(ByVal CurRow As Integer, ByRef Msg As String) As Boolean
        ' проверка на заполненность колонок у текущей строки
        Dim AutoCehck As Boolean = True

        ' смотрим колонку ARH
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "ARH")).ToString.Trim.Length = 0 Then
            ' Cells are found by name via the table style, so these checks follow the columns
            ' wherever they sit; a DBNull cell converts to an empty string and counts as empty.
            AutoCehck = False
            Msg = Msg & "- Наименование архивного файла" & vbNewLine
        End If

        ' смотрим колонку DATE_ARH
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "DATE_ARH")).ToString.Trim.Length = 0 Then
            AutoCehck = False
            Msg = Msg & "- Дата формирования архивного файла" & vbNewLine
        End If

        ' смотрим колонку DATE_UV
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "DATE_UV")).ToString.Trim.Length = 0 Then
            AutoCehck = False
            Msg = Msg & "- Дата формирования уведомления" & vbNewLine
        End If

        ' смотрим колонку TIME_UV
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "TIME_UV")).ToString.Trim.Length = 0 Then
            AutoCehck = False
            Msg = Msg & "- Время формирования уведомления" & vbNewLine
        End If

        ' смотрим колонку SIZE_ARH
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "SIZE_ARH")).ToString.Trim.Length = 0 Then
            AutoCehck = False
            Msg = Msg & "- Размер архивного файла в байтах" & vbNewLine
        End If

        CheckFillCurRow = AutoCehck

    End Function


    ''' <summary>
    ''' Processes the ticked visible rows in order, saving each through SaveUV and then moving or
    ''' deleting its file. CountOK is passed by reference, so the number saved reaches the caller
    ''' even after an early exit. Returns True only if the loop completes and every ticked row was
    ''' saved; each Exit Function below returns False without rebuilding the grid.
    ''' </summary>
    Private Function UpdateU4512_ECVT(ByRef CountOK As Integer) As Boolean

        Dim objDS4512U As DataSet = New DataSet()
        Dim MSG As String
        Dim OldPath As String
        Dim NewPath As String
        Dim PR_KVITOK As String = ""
        Dim DATE_F As Date
        Dim DATE_UV As Date
        Dim TIME_UV As String
        Dim TmpPath As String = ""
        Dim CurFileName As String = ""

        ' вызываем процедуру записи квитанции в базу
        UpdateU4512_ECVT = False

        ' The wait cursor and the progress text in LbToolBar are reset only at the normal end of
        ' the loop.
        Cursor.Current = Cursors.WaitCursor

        Dim j As Integer = 0
        For i As Integer = 0 To GridDocCount - 1
            ' Rows are read by index from the filtered grid, so only rows still visible under the
            ' date filter are processed.
            If GridDoc.Item(i, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then
                j += 1
                CurFileName = GridDoc.Item(i, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim
                OldPath = TbPath.Text.Trim & "\" & CurFileName

                ' Status text maps to the code sent as @PR_KVITOK: "принят" to 1 and "не принят"
                ' to 2. Any other status stops the whole run at this row, leaving later rows
                ' unprocessed.
                Select Case GridDoc.Item(i, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim
                    Case "не принят"
                        PR_KVITOK = "2"
                    Case "принят"
                        PR_KVITOK = "1"
                    Case Else
                        MsgBox("Статус архивного файла """ & GridDoc.Item(i, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim & """ не определен.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Exit Function
                End Select

                ' изменияем формат преобразования даты DATE_F
                Dim tmpDATEDOT As Date = CDate(GridDoc.Item(i, GetColNumberByName(ts, tsColumnsCount, "DATE_ARH")))
                ' The archive date is rebuilt from year, month and day so that any time part is
                ' dropped before it is sent as @DATE_F.
                Dim tmpDATEDOT1 As DateTime = New DateTime(Year(tmpDATEDOT), Month(tmpDATEDOT), Microsoft.VisualBasic.DateAndTime.Day(tmpDATEDOT))
                DATE_F = tmpDATEDOT1

                ' изменияем формат преобразования даты DATE_UV
                DATE_UV = CDate(GridDoc.Item(i, GetColNumberByName(ts, tsColumnsCount, "DATE_UV")))

                ' изменияем формат преобразования времени TIME_UV
                TIME_UV = GridDoc.Item(i, GetColNumberByName(ts, tsColumnsCount, "TIME_UV"))
                ' Combines the notification date with the time text: "14:05:09" gives hours 14,
                ' minutes 5 and seconds 9, taken from characters 0–1, 3–4 and 6–7 and added to the
                ' DATE_UV day.
                Dim tmpTime1 As DateTime = New DateTime(Year(DATE_UV), Month(DATE_UV), DateAndTime.Day(DATE_UV), _
                                                        CInt(TIME_UV.ToString.Trim.Substring(0, 2)), _
                                                        CInt(TIME_UV.ToString.Trim.Substring(3, 2)), _
                                                        CInt(TIME_UV.ToString.Trim.Substring(6, 2)))
                DATE_UV = CDate(tmpTime1)

                ' On success the row is unticked at once, so running the save again does not
                ' resend it.
                If SaveUV(OldPath, DATE_F, GridDoc.Item(i, GetColNumberByName(ts, tsColumnsCount, "ARH")).ToString.Trim, PR_KVITOK, DATE_UV) = True Then
                    CountOK = CountOK + 1
                    GridDoc.Item(i, 0) = False
                    GridDoc.UnSelect(i)

                    ' File handling happens only after the database save succeeds; a failed save
                    ' leaves the file where it is.
                    If rbMoveKVIT.Checked = True Then
                        ' надо перенести успешно принятую квитанцию в другой каталог
                        If Me.tbNewDirectory.Text.Trim.Length > 0 Then
                            ' The target is a subfolder of the source folder named by
                            ' tbNewDirectory, created on first use.
                            NewPath = TbPath.Text.Trim & "\" & tbNewDirectory.Text.Trim
                            If System.IO.Directory.Exists(NewPath) = False Then

                                Try
                                    ' создадим каталог, в который перенесем квитанцию
                                    System.IO.Directory.CreateDirectory(NewPath)

                                Catch ex As Exception
                                    UpdateU4512_ECVT = False
                                    Beep()
                                    MsgBox("Ошибка при создании каталога " & vbCrLf & NewPath & vbCrLf & vbCrLf & ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                    Exit Function
                                End Try

                            End If
                        End If


                        ' перенесем
                        Try
                            ' Any older file with the same name in the target folder is removed
                            ' first; errors here, including the file not existing, are ignored.
                            FileSystem.Kill(NewPath & "\" & CurFileName)
                        Catch ex As Exception
                        End Try

                        Try
                            ' The move is done as copy then delete, so if the delete fails the
                            ' notification remains in both folders and the run stops.
                            FileSystem.FileCopy(OldPath, NewPath & "\" & CurFileName)
                        Catch ex As Exception
                            UpdateU4512_ECVT = False
                            Beep()
                            MsgBox("Ошибка при копировании файла уведомления " & vbCrLf & CurFileName & vbCrLf & "из каталога " & TbPath.Text.Trim & vbCrLf & "в каталог   " & NewPath & vbCrLf & vbCrLf & ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try

                        Try
                            FileSystem.Kill(OldPath)
                        Catch ex As Exception
                            UpdateU4512_ECVT = False
                            Beep()
                            MsgBox("Ошибка при удалении файла уведомления " & vbCrLf & CurFileName & vbCrLf & "из каталога " & TbPath.Text.Trim & vbCrLf & vbCrLf & ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try

                    End If

                    ' Delete mode removes the accepted file from the source folder outright
                    ' instead of moving it.
                    If rbDeleteKVIT.Checked = True Then
                        ' надо удалить квитанцию
                        Try
                            FileSystem.Kill(OldPath)
                        Catch ex As Exception
                            UpdateU4512_ECVT = False
                            Beep()
                            MsgBox("Ошибка при удалении файла уведомления " & vbCrLf & CurFileName & vbCrLf & "из каталога " & TbPath.Text.Trim & vbCrLf & vbCrLf & ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try
                    End If

                End If
                ' Progress counts every ticked row reached, whether saved or not; DoEvents lets
                ' the label repaint during the loop.
                LbToolBar.Text = "Приём уведомлений: обработано " & j.ToString & " из " & Me.intCountSelectKVITOK.ToString & " выбранных для приёма уведомлений"
                Application.DoEvents()
            End If
        Next

        LbToolBar.Text = ""
        Cursor.Current = Cursors.Default

        ' j counts every ticked row reached, so equality means no save failed; the grid is then
        ' reloaded from the folder, which drops files that were moved or deleted.
        If CountOK = j Then
            UpdateU4512_ECVT = True
        End If

        ' обновляем список файлов
        Me.FillGrid(TbPath.Text)


    End Function


    Private Function SaveUV(ByVal sPathToKVITOK As String, _
                               ByVal dDATE_F As Date, _
                               ByVal sARJFILENAME As String, _
                               ByVal sPR_KVITOK As String, _
                               ByVal dD_REPLY As Date) As Boolean
        Dim objds As New DataSet()
        Dim lResult As Integer
        Dim aBC() As Byte = New [Byte](0) {}

        SaveUV = False

        ' The file is read only when its content is to be stored; otherwise @REPLY is left out of
        ' the call.
        If chkSaveKvitok.Checked = True Then
            ' проверка существования файла
            If IO.File.Exists(sPathToKVITOK) = False Then
                Beep()
                MsgBox("Указанный файл " & sPathToKVITOK & vbNewLine & " с уведомлением не найден.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Function
            End If
            Dim fsFile As IO.FileStream
            ' The buffer is resized to the file length, e.g. 1024 bytes gives indices 0–1023; a
            ' single Read call fills it, and the stream is closed in Finally whether or not the
            ' read fails.
            fsFile = New IO.FileStream(sPathToKVITOK.Trim(), IO.FileMode.OpenOrCreate, IO.FileAccess.Read)
            '---байтовый массив
            ReDim aBC(CInt(fsFile.Length) - 1)
            Try
                fsFile.Read(aBC, 0, fsFile.Length)
            Catch ex As IO.IOException
                aBC = Nothing
                MsgBox("Ошибка при чтении файла с уведомлением:" & vbNewLine & _
                            sPathToKVITOK.Trim() & vbNewLine & ex.Message & vbNewLine & ex.Source.ToString(), _
                            MsgBoxStyle.Exclamation, "Чтение файла с уведомлением.")
                Exit Function
            Finally
                fsFile.Close()
            End Try
        End If

        Try
            ' Opening inside the Try means a connection failure lands in the Catch, shows the
            ' exception and returns False.
            gConString.Open()
            Dim gCmd As New SqlClient.SqlCommand
            gCmd.CommandType = CommandType.StoredProcedure
            gCmd.CommandText = "U4512_ECVT_UPDATE_KVIT"
            gCmd.Connection = gConString
            ' @RC is an output parameter that carries the procedure's result code, read after
            ' execution.
            gCmd.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
            gCmd.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", Current.Bank.ID))
            gCmd.Parameters.Add(New SqlClient.SqlParameter("@DATE_F", dDATE_F))
            gCmd.Parameters.Add(New SqlClient.SqlParameter("@ARJFILENAME", sARJFILENAME))
            gCmd.Parameters.Add(New SqlClient.SqlParameter("@PR_KVITOK", sPR_KVITOK))
            gCmd.Parameters.Add(New SqlClient.SqlParameter("@D_REPLY", dD_REPLY))
            ' добавляем реальное имя файла уведомления
            gCmd.Parameters.Add(New SqlClient.SqlParameter("@REPLY_FILENAME", System.IO.Path.GetFileName(sPathToKVITOK.Trim())))
            ' The file name without its folder is always sent as @REPLY_FILENAME; the content is
            ' sent only when storing is ticked.
            If chkSaveKvitok.Checked = True Then
                ' сохраняем квитанцию в базе
                gCmd.Parameters.Add(New SqlClient.SqlParameter("@REPLY", aBC))
            End If

            gCmd.Parameters.Add(New SqlClient.SqlParameter("@UID", Current.User.UID))

            gCmd.ExecuteNonQuery()
            lResult = gCmd.Parameters("@RC").Value
            ' Code 10 is reported as an update error and 15 as the archive file not being found in
            ' the register or not having the "sent" status; both return False. Any code other than
            ' 0, 10 or 15 also returns False, without a message.
            Select Case lResult
                Case 10
                    MsgBox("Ошибка при обновлении информации об архивном файле." & vbNewLine & _
                                "Обработка уведомления " & sPathToKVITOK, _
                                MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function
                Case 15
                    MsgBox("Архивный файл, ожидающий уведомления о принятии/непринятии - не найден в Журнале регистрации или не имеет статус «отправлен»." & vbNewLine & _
                                "Обработка уведомления " & sPathToKVITOK, _
                                MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function
                Case 0
                    SaveUV = True
            End Select

        Catch ex As Exception
            MsgBox("Ошибка при коррекции информации в таблице U4512_ECVT." & vbNewLine & ex.ToString(), _
                        MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        Finally
            gConString.Close()
        End Try

    End Function


    ''' <summary>
    ''' Locks every group and the save and close buttons while UpdateU4512_ECVT runs; SetFormEnabled
    ''' reverses exactly these controls.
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
    ''' Reverses SetFormDisabled control for control.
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
    ''' Ticks only rows that pass CheckFillCurRow, so incomplete rows stay unticked; the current row
    ''' is restored afterwards.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click

        Dim CurRow As Integer
        Dim SaveCurRow As Integer
        SaveCurRow = GridDoc.CurrentRowIndex
        For CurRow = 0 To GridDocCount - 1
            Dim LocalMessage As String = ""
            If CheckFillCurRow(CurRow, LocalMessage) = True Then
                GridDoc.Item(CurRow, 0) = True
            End If
        Next
        GridDoc.CurrentRowIndex = SaveCurRow

    End Sub

    ''' <summary>
    ''' Unticks every visible row without any checks and restores the current row.
    ''' </summary>
    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click

        Dim CurRow As Integer
        Dim SaveCurRow As Integer
        SaveCurRow = GridDoc.CurrentRowIndex
        For CurRow = 0 To GridDocCount - 1
            GridDoc.Item(CurRow, 0) = False
        Next
        GridDoc.CurrentRowIndex = SaveCurRow

    End Sub


    ''' <summary>
    ''' Starts the folder dialog at the current path if Dir finds it, ignoring any error from that
    ''' lookup, and reloads the grid when a non-empty folder is picked. The date boxes are applied
    ''' in that reload, but CheckUslOtbora is not run.
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim StrTmp As String

        StrTmp = Me.TbPath.Text.Trim
        If StrTmp.Length > 0 Then
            If StrTmp.Substring(StrTmp.Length - 1, 1) = "\" Then
                StrTmp = StrTmp.Substring(0, StrTmp.Length - 1)
            End If

            Try
                If FileSystem.Dir(StrTmp, vbDirectory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = StrTmp
                End If

            Catch ex As Exception

            End Try

        End If

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                TbPath.Text = FolderBrowserDialog1.SelectedPath
                Call FillGrid(TbPath.Text)
            End If
        End If

        FolderBrowserDialog1.Dispose()

    End Sub

    ''' <summary>
    ''' Clearing all four date boxes and then running the select handler reloads the list without a
    ''' date filter, after the path checks in CheckUslOtbora.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbDATE_ARJ_BEG.Text = ""
        tbDATE_ARJ_END.Text = ""
        tbDATE_UV_BEG.Text = ""
        tbDATE_UV_END.Text = ""
        Call btnSelect_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Checks that the path is set and exists, and that each date range, when both ends are filled,
    ''' does not start after it ends; only the first failing check is reported and its box focused.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean

        CheckUslOtbora = False

        If TbPath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует путь к каталогу с уведомлениями о принятии/непринятии архивных файлов.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowser.Focus()
        ElseIf System.IO.Directory.Exists(TbPath.Text.Trim) = False Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с уведомлениями о принятии/непринятии архивных файлов.", MsgBoxStyle.Exclamation, Me.Text)
            TbPath.Focus()
        ElseIf tbDATE_ARJ_BEG.Text.Trim.Length <> 0 And tbDATE_ARJ_END.Text.Trim.Length <> 0 AndAlso FormatDateForEqual(tbDATE_ARJ_BEG.Text) > FormatDateForEqual(tbDATE_ARJ_END.Text) Then
            Beep()
            MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_ARJ_BEG.Focus()
        ElseIf tbDATE_UV_BEG.Text.Trim.Length <> 0 And tbDATE_UV_END.Text.Trim.Length <> 0 AndAlso FormatDateForEqual(tbDATE_UV_BEG.Text) > FormatDateForEqual(tbDATE_UV_END.Text) Then
            Beep()
            MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_UV_BEG.Focus()
        Else
            CheckUslOtbora = True
        End If

    End Function

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        If CheckUslOtbora() = True Then
            Call FillGrid(TbPath.Text)
        End If

    End Sub

    ''' <summary>
    ''' Opens the current row's notification file by passing the full path, built from TbPath and
    ''' the FileName cell, and the form handle to VK.ShowByViewerFromReestr; FillGrid disables this
    ''' button when the view has no rows.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' формируем полный путь к запускаемому файлу
        If GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim.Length > 0 Then
            Dim Path As String = TbPath.Text.Trim & "\" & GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim
            VK.ShowByViewerFromReestr(Path, Me.Handle, False)
        End If
    End Sub

    ''' <summary>
    ''' Menu items mirror the enabled state of their buttons, and the colour item's caption names
    ''' the action a click would take: turning colouring on when it is off, off when it is on.
    ''' </summary>
    Private Sub CntMnu4512_KVITOK_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CntMnu4512U_KVIT.Popup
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
        Dim frmLegenda As New FrmLegenda4512U_KVIT
        frmLegenda.ShowDialog()
    End Sub

    ''' <summary>
    ''' Flips the colouring flag and repaints the grid so the column styles draw again.
    ''' </summary>
    Private Sub MnuColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        Priz_Color = Not Priz_Color
        GridDoc.Refresh()
    End Sub

    ''' <summary>
    ''' Move mode enables the folder box and proposes today's date as dd.MM.yyyy when the box is
    ''' empty; any other choice clears it, so Check no longer requires a name.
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

    ''' <summary>
    ''' Each change to the target folder name is passed through FiltrFileName.
    ''' </summary>
    Private Sub tbNewDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        FiltrFileName(tbNewDirectory)
    End Sub

    ''' <summary>
    ''' Enter acts like Tab in the date boxes, moving to the next control in tab order.
    ''' </summary>
    Private Sub tbD_ES_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_ARJ_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_ES_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_END.TextChanged
        ' Each date box passes its text through FiltrInputDate on every change.
        FiltrInputDate(tbDATE_ARJ_END)
    End Sub
    Private Sub tbD_ES_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_ARJ_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_REPLY_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_UV_BEG.TextChanged
        FiltrInputDate(tbDATE_UV_BEG)
    End Sub
    Private Sub tbD_REPLY_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_UV_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the last date box wraps focus back to the first one instead of moving on.
    ''' </summary>
    Private Sub tbD_REPLY_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_UV_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.tbDATE_ARJ_BEG.Focus()
        End If
    End Sub

    Private Sub tbD_REPLY_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_UV_END.TextChanged
        FiltrInputDate(tbDATE_UV_END)
    End Sub

    Private Sub tbD_ES_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_BEG.TextChanged
        FiltrInputDate(tbDATE_ARJ_BEG)
    End Sub

    ''' <summary>
    ''' Leaving a date box reformats its text via FormatInputDate, and the filter and range checks
    ''' then read that text.
    ''' </summary>
    Private Sub tbD_ES_BEG_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_BEG.LostFocus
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

    ''' <summary>
    ''' Enter on the checkbox also returns focus to the first date box.
    ''' </summary>
    Private Sub chkSaveKvitok_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSaveKvitok.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.tbDATE_ARJ_BEG.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The context menu items only trigger the matching buttons, so the button handlers hold the
    ''' logic.
    ''' </summary>
    Private Sub MnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrint.Click
        btnPrint.PerformClick()
    End Sub

    Private Sub MnuSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveKvitok.Click
        btnSaveKvitok.PerformClick()
    End Sub

End Class

' Lists receipt XML files from a chosen folder in a grid, lets the user tick the ones to accept,
' records each ticked one through a stored procedure, and then moves, deletes or leaves its file.
' FillGrid scans the folder and keeps names that pass the prefix test, the IsFormatKVIT layout and
' the bank-number test. It reads eight tags per file through GetValueFromXML and binds a
' date-filtered DataView to GridDoc with the shared table style ts. The column order built there
' is what the code that treats column 0 as the checkbox relies on. On save, Check counts the
' ticked rows and UpdateU4512_ESVT_DETAILS walks them, calling SaveEM or SaveEM_FNS by file prefix
' and handling each file. It then calls FillGrid again so the list shows what remains in the
' folder.
Imports System.IO

''' <summary>
''' Form state lives in the fields below plus the controls; every handler reaches rows through
''' indices of the filtered view, so row positions and GridDocCount must come from the same FillGrid
''' run.
''' </summary>
Public Class Frm4512U_ESVT_KVIT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One table style object reused by every FillGrid call: its column styles are cleared and
    ''' rebuilt each time, and it is passed with tsColumnsCount to GetColNumberByName wherever a
    ''' column is looked up by name.
    ''' </summary>
    Private ts As New DataGridTableStyle
    ''' <summary>
    ''' Number of column styles added to ts by the last FillGrid that built a table; 11 once all
    ''' columns exist, 0 before the first load.
    ''' </summary>
    Private tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Row count of the filtered view bound to GridDoc; every loop over grid rows runs from 0 to
    ''' GridDocCount - 1, so it has to be refreshed whenever the view changes.
    ''' </summary>
    Private GridDocCount As Integer = 0
    ''' <summary>
    ''' Ticked-row total taken by Check just before a save; it is read only for the progress text
    ''' and the partial-success message.
    ''' </summary>
    Private intCountSelectKVITOK As Integer
    ''' <summary>
    ''' Colour flag handed to each ClsStyle4512U_KVIT built in FillGrid; the context menu flips it
    ''' and captions its item from it.
    ''' </summary>
    Private Priz_Color As Boolean = True
    '------------------------------------------------------------------------------------------
#Region "ЗАГРУЗКА ФОРМЫ"
    ''' <summary>
    ''' Shows the stored receipt folder and loads the grid only if that folder exists. It then sets
    ''' the defaults: send file contents with each record (chkSaveKvitok) and move processed files.
    ''' With an empty stored path nothing is loaded, and the buttons keep their designer state.
    ''' </summary>
    Private Sub Frm4512_KVIT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Priz_Color = True

        ' gPathToESC4512U_KVIT supplies the starting folder; only its trimmed value is shown.
        TbPath.Text = gPathToESC4512U_KVIT.Trim

        If TbPath.Text.Length > 0 Then
            ' A trailing backslash is cut so that later joins such as TbPath.Text & "\" & name
            ' produce a single separator; a folder given as dir\ becomes dir.
            If TbPath.Text.Substring(TbPath.Text.Length - 1, 1) = "\" Then
                TbPath.Text = TbPath.Text.Substring(0, TbPath.Text.Length - 1)
            End If

            ' With a missing folder every action button is disabled and the grid stays empty until
            ' a folder is picked through BtnFolderBrowser or reloaded through btnSelect.
            If Directory.Exists(TbPath.Text) = False Then
                MsgBox("Указан не существующий путь к каталогу с квитанциями о принятии/непринятии ЭСВТ и получении (принятии) ЭСВТ.", MsgBoxStyle.Exclamation, Me.Text)
                btnSelectAll.Enabled = False
                btnUnSelectAll.Enabled = False
                btnPrint.Enabled = False
                btnSaveKvitok.Enabled = False
            Else
                FillGrid(TbPath.Text)
            End If
        End If

        chkSaveKvitok.Checked = True

        ' Setting the move option here raises rbMoveKVIT_CheckedChanged when its state changes,
        ' which puts today's date into tbNewDirectory as the default subfolder name.
        rbMoveKVIT.Checked = True

        tbD_ES_BEG.Focus()

        Call SetLabelsBold(Me)
    End Sub
#End Region
    '------------------------------------------------------------------------------------------
#Region "ПРИЁМ КВИТАНЦИИ"
    ''' <summary>
    ''' Validates the selection, locks the form while rows are processed, and reports either full
    ''' success or how many of the ticked receipts were accepted. CountOK is filled by reference
    ''' even when processing stops early, so the message can read 3 of 5.
    ''' </summary>
    Private Sub btnSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveKvitok.Click
        Dim lcvCountOK As Integer = 0

        If Check() = True Then
            ' Controls stay disabled until SetFormEnabled below; by then UpdateU4512_ESVT_DETAILS
            ' may already have reloaded the grid and reset the button states.
            Call SetFormDisabled()

            If UpdateU4512_ESVT_DETAILS(lcvCountOK) = True Then
                MsgBox("Приём квитанций осуществлён успешно.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Приём квитанций осуществлён, успешно обработано " & lcvCountOK.ToString & " из " & intCountSelectKVITOK.ToString & " выбранных квитанций.", MsgBoxStyle.Information, Me.Text)
            End If
            Call SetFormEnabled()
        End If
    End Sub
    ''' <summary>
    ''' Returns True when at least one row is ticked and, in move mode, a target subfolder name is
    ''' given. As a side effect it stores the ticked count in intCountSelectKVITOK.
    ''' </summary>
    Private Function Check() As Boolean
        Dim lcvCount As Integer
        Dim lcvRealCount As Integer = 0

        Check = False

        ' Only indices of the filtered view are visited, so rows hidden by the date filter are
        ' never counted even if they are ticked.
        For lcvCount = 0 To GridDocCount - 1
            If GridDoc.Item(lcvCount, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then
                lcvRealCount = lcvRealCount + 1
            End If
        Next lcvCount
        intCountSelectKVITOK = lcvRealCount

        If lcvRealCount = 0 Then
            Beep()
            MsgBox("В списке не выбрано ни одной квитанции.", MsgBoxStyle.Exclamation, Me.Text)
            GridDoc.Focus()
        ElseIf rbMoveKVIT.Checked = True AndAlso tbNewDirectory.Text.Trim.Length = 0 Then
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
#End Region
    '------------------------------------------------------------------------------------------
#Region "ЗАПОЛНЕНИЕ СПИСКА ФАЙЛОВ С КВИТАНЦИЯМИ"
    ''' <summary>
    ''' Rebuilds the grid from strDirPath: creates an in-memory FILE_INFO table and adds one row per
    ''' matching, readable receipt. It then applies the date boxes as a RowFilter, rebinds GridDoc
    ''' to that view and recreates the column styles. Buttons are switched on only when the filtered
    ''' view has rows, and save stays off for audit users. An empty path clears the grid and returns
    ''' early.
    ''' </summary>
    Private Sub FillGrid(ByVal strDirPath As String)

        Dim ds As New DataSet
        Dim dt As DataTable = New DataTable("FILE_INFO")
        Dim col As DataColumn
        Dim dr As DataRow

        Dim strFilter As String = ""
        Dim dvSKopir As DataView = New DataView

        ' Buttons start disabled so that every exit, including the empty-path branch, leaves them
        ' off unless rows are found.
        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        btnSaveKvitok.Enabled = False
        btnPrint.Enabled = False

        LbCount.Text = ""
        GridDocCount = 0

        If strDirPath.Trim.Length > 0 Then
            ' The order in which columns are added fixes the grid column order, because the style
            ' loop below walks Columns in this order; SELECT_FLAG must stay first since several
            ' handlers address the checkbox as column 0.
            col = New DataColumn

            col.DataType = System.Type.GetType("System.Boolean")
            col.ColumnName = "SELECT_FLAG"
            col.AutoIncrement = False
            col.Caption = "SELECT_FLAG"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)
            '*****************************
            col = New DataColumn

            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "N_PS"
            col.AutoIncrement = False
            col.Caption = "N_PS"
            col.ReadOnly = True
            col.Unique = False
            dt.Columns.Add(col)
            '*****************************
            col = New DataColumn

            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "FileName"
            col.AutoIncrement = False
            col.Caption = "FileName"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)
            '*****************************
            col = New DataColumn

            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "STATUS_CHECK"
            col.AutoIncrement = False
            col.Caption = "STATUS_CHECK"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)
            '*****************************
            col = New DataColumn

            col.DataType = System.Type.GetType("System.DateTime")
            col.ColumnName = "DATE_ES"
            col.AutoIncrement = False
            col.Caption = "DATE_ES"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)
            '*****************************
            col = New DataColumn

            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "TIME_ES"
            col.AutoIncrement = False
            col.Caption = "TIME_ES"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)
            '*****************************
            col = New DataColumn

            col.DataType = System.Type.GetType("System.DateTime")
            col.ColumnName = "DATE_KVIT"
            col.AutoIncrement = False
            col.Caption = "DATE_KVIT"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)
            '*****************************
            col = New DataColumn

            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "TIME_KVIT"
            col.AutoIncrement = False
            col.Caption = "TIME_KVIT"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)
            '*****************************
            col = New DataColumn

            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "SIZE_ES"
            col.AutoIncrement = False
            col.Caption = "SIZE_ES"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)
            '*****************************
            col = New DataColumn

            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "OPER"
            col.AutoIncrement = False
            col.Caption = "OPER"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)
            '*****************************
            col = New DataColumn

            col.DataType = System.Type.GetType("System.String")
            col.ColumnName = "TEL_OPER"
            col.AutoIncrement = False
            col.Caption = "TEL_OPER"
            col.ReadOnly = False
            col.Unique = False
            dt.Columns.Add(col)
            '*****************************
            ds.Tables.Add(dt)

            Dim di As New IO.DirectoryInfo(strDirPath)
            Dim aFileInfo As IO.FileInfo
            Dim bRC As Boolean

            Dim i As Integer = -1
            Dim strRegNumForID As String = ""
            Dim strResultCheck As String = ""
            Dim blnIsShowDlg As Boolean = False
            ' Files are taken in the order GetFiles returns them; nothing sorts them, so the
            ' initial grid order depends on the file system.
            For Each aFileInfo In di.GetFiles
                ' A file is kept only when its name starts with FS, ES or NS, has the 38-character
                ' layout checked by IsFormatKVIT, has neither 5 nor 6 at position 21, and
                ' positions 25-33 with _ turned into / equal gBankRegNumber. And and AndAlso share
                ' precedence, so the prefix test and IsFormatKVIT run first, and the Substring
                ' calls run only on names IsFormatKVIT accepted. Example:
                ' ES12345678_0001_0042_1_2_1111_2222.xml gives 1111/2222 for the bank test.
                If (aFileInfo.Name.ToString.Trim.StartsWith("FS", StringComparison.Ordinal) Or _
                    aFileInfo.Name.ToString.Trim.StartsWith("ES", StringComparison.Ordinal) Or _
                    aFileInfo.Name.ToString.Trim.StartsWith("NS", StringComparison.Ordinal)) And _
                    IsFormatKVIT(aFileInfo.Name.ToString.Trim, 38) = True AndAlso _
                    (aFileInfo.Name.ToString.Trim.Substring(21, 1) <> "5" And aFileInfo.Name.ToString.Trim.Substring(21, 1) <> "6" And _
                    aFileInfo.Name.ToString.Trim.Substring(25, 9).Replace("_", "/") = gBankRegNumber) Then

                    ' The DataSet load is only a readability probe; the values themselves come
                    ' later from GetValueFromXML.
                    bRC = False
                    Try
                        Dim XmlDs As New DataSet
                        XmlDs.ReadXml(aFileInfo.FullName)
                        bRC = True
                    Catch ex As Exception
                        ' Yes keeps reporting unreadable files, No silences reports for the rest
                        ' of the scan, and Cancel leaves the loop; rows already added are still
                        ' shown because execution continues after the loop.
                        If blnIsShowDlg = False Then
                            Dim MR As DialogResult = MessageBox.Show("Ошибка! Невозможно прочитать XML-файл квитанции" & Chr(13) & Chr(10) & aFileInfo.Name & Chr(13) & Chr(10) & "Возможно, XML-файл квитанции поврежден или содержит КА (код аутентификации)." & Chr(13) & Chr(10) & "В этом случае проведите процедуру аутентификации квитанции c помощью СКЗИ." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Продолжить формировать сообщения о неудачных попытках чтения XML-файлов?", Me.Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                            If MR = DialogResult.Yes Then
                            ElseIf MR = DialogResult.No Then
                                blnIsShowDlg = True
                            Else
                                Exit For
                            End If
                        End If
                    End Try

                    ' bRC is True after the probe; any GetValueFromXML call below that cannot read
                    ' the file or find its tag lowers it, and the row is then dropped at the end.
                    If bRC = True Then
                        i = i + 1

                        dr = dt.NewRow()

                        ' Rows start ticked, and each failed check below only unticks the row, so
                        ' a row is ticked on load only when every mandatory value is present and
                        ' valid.
                        dr("SELECT_FLAG") = True

                        ' N_PS joins name positions 2-9, 11-14, 16-19, 21 and 23 with slashes; for
                        ' the sample name above it is 12345678/0001/0042/1/2.
                        strRegNumForID = aFileInfo.Name.ToString.Trim.Substring(2, 8) & "/" & _
                                         aFileInfo.Name.ToString.Trim.Substring(11, 4) & "/" & _
                                         aFileInfo.Name.ToString.Trim.Substring(16, 4) & "/" & _
                                         aFileInfo.Name.ToString.Trim.Substring(21, 1) & "/" & _
                                         aFileInfo.Name.ToString.Trim.Substring(23, 1)
                        dr("N_PS") = strRegNumForID

                        dr("FileName") = aFileInfo.Name.ToString.Trim

                        ' An empty REZ_ES leaves STATUS_CHECK null and unticks the row; the status
                        ' text is later mapped to a numeric code in UpdateU4512_ESVT_DETAILS.
                        strResultCheck = GetValueFromXML(aFileInfo.FullName, "REZ_ES", bRC)
                        If strResultCheck.Trim.Length > 0 Then
                            dr("STATUS_CHECK") = strResultCheck
                        Else
                            dr("SELECT_FLAG") = False
                        End If

                        ' Dates must pass CheckDatDDMMYYYY and are stored as DateTime after
                        ' SetDotForDate and Convert_DDdotMMdotYYYY_To_Date, so the RowFilter
                        ' compares them as dates. A malformed value shows a message and unticks
                        ' the row; an empty one unticks silently here, because GetValueFromXML has
                        ' already reported it.
                        strResultCheck = GetValueFromXML(aFileInfo.FullName, "DATE_ES", bRC)
                        If strResultCheck.Trim.Length > 0 Then
                            If CheckDatDDMMYYYY(strResultCheck) = True Then
                                dr("DATE_ES") = Convert_DDdotMMdotYYYY_To_Date(SetDotForDate(strResultCheck))
                            Else
                                dr("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <DATE_ES> в файле " & aFileInfo.FullName & " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            dr("SELECT_FLAG") = False
                        End If

                        ' Times must pass CheckTimeHHMMSS. The text stored through SetColonForDate
                        ' is later cut at offsets 0, 3 and 6 when it is combined with the date, so
                        ' it has to keep the HH:MM:SS layout.
                        strResultCheck = GetValueFromXML(aFileInfo.FullName, "TIME_ES", bRC)
                        If strResultCheck.Trim.Length > 0 Then
                            If CheckTimeHHMMSS(strResultCheck) = True Then
                                dr("TIME_ES") = SetColonForDate(strResultCheck)
                            Else
                                dr("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <TIME_ES> в файле " & aFileInfo.FullName & " не соответствует формату ЧЧ:ММ:СС.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            dr("SELECT_FLAG") = False
                        End If

                        strResultCheck = GetValueFromXML(aFileInfo.FullName, "DATE_KVIT", bRC)
                        If strResultCheck.Trim.Length > 0 Then
                            If CheckDatDDMMYYYY(strResultCheck) = True Then
                                dr("DATE_KVIT") = Convert_DDdotMMdotYYYY_To_Date(SetDotForDate(strResultCheck))
                            Else
                                dr("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <DATE_KVIT> в файле " & aFileInfo.FullName & " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            dr("SELECT_FLAG") = False
                        End If

                        strResultCheck = GetValueFromXML(aFileInfo.FullName, "TIME_KVIT", bRC)
                        If strResultCheck.Trim.Length > 0 Then
                            If CheckTimeHHMMSS(strResultCheck) = True Then
                                dr("TIME_KVIT") = SetColonForDate(strResultCheck)
                            Else
                                dr("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <TIME_KVIT> в файле " & aFileInfo.FullName & " не соответствует формату ЧЧ:ММ:СС.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            dr("SELECT_FLAG") = False
                        End If

                        ' SIZE_ES stays text in the grid but must pass CheckNumberOnly, because
                        ' the save converts it with CType to Integer for @SIZE_ES.
                        strResultCheck = GetValueFromXML(aFileInfo.FullName, "SIZE_ES", bRC)
                        If strResultCheck.Trim.Length > 0 Then
                            If CheckNumberOnly(strResultCheck) = True Then
                                dr("SIZE_ES") = strResultCheck
                            Else
                                dr("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <SIZE_ES> в файле " & aFileInfo.FullName & " не целочисленное.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            dr("SELECT_FLAG") = False
                        End If

                        ' OPER and TEL_OPER are optional values: an empty one leaves the cell
                        ' null, but a missing tag still lowers bRC and drops the row.
                        strResultCheck = GetValueFromXML(aFileInfo.FullName, "OPER", bRC)
                        If strResultCheck.Trim.Length > 0 Then
                            dr("OPER") = strResultCheck
                        End If

                        strResultCheck = GetValueFromXML(aFileInfo.FullName, "TEL_OPER", bRC)
                        If strResultCheck.Trim.Length > 0 Then
                            dr("TEL_OPER") = strResultCheck
                        End If

                        ' Only rows whose file was readable and had every tag are added; rows with
                        ' blank or malformed values are kept but unticked.
                        If bRC = True Then
                            dt.Rows.Add(dr)
                        End If
                    End If
                End If
            Next aFileInfo

            '--- Отображаем всех в Grid
            GridDoc.TableStyles.Clear()

            ' Bound to the raw table first, then rebound below to its DefaultView carrying the
            ' date filter.
            GridDoc.DataSource = ds.Tables(0)

            dvSKopir = ds.Tables(0).DefaultView

            ' Each non-empty date box adds one comparison, joined with and: DATE_ES for the first
            ' pair of boxes and DATE_KVIT for the second. With all four boxes empty the filter is
            ' an empty string and every row shows. CheckUslOtbora checks that ranges run forwards
            ' only on the btnSelect path; folder browsing reloads without that check.
            If tbD_ES_BEG.Text.Trim.Length > 0 Then
                strFilter = " DATE_ES >= '" & Convert_DDdotMMdotYYYY_To_Date(tbD_ES_BEG.Text.Trim).ToString & "'"
            End If

            If tbD_ES_END.Text.Trim.Length > 0 Then
                If strFilter.Trim.Length > 0 Then
                    strFilter = strFilter & "and "
                End If
                strFilter = strFilter & " DATE_ES <= '" & Convert_DDdotMMdotYYYY_To_Date(tbD_ES_END.Text.Trim).ToString & "'"
            End If

            If tbD_REPLY_BEG.Text.Trim.Length > 0 Then
                If strFilter.Trim.Length > 0 Then
                    strFilter = strFilter & "and "
                End If
                strFilter = strFilter & " DATE_KVIT >= '" & Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY_BEG.Text.Trim).ToString & "'"
            End If

            If tbD_REPLY_END.Text.Trim.Length > 0 Then
                If strFilter.Trim.Length > 0 Then
                    strFilter = strFilter & "and "
                End If

                strFilter = strFilter & " DATE_KVIT <= '" & Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY_END.Text.Trim).ToString & "'"
            End If

            dvSKopir.RowFilter = strFilter

            GridDoc.DataSource = dvSKopir

            tsColumnsCount = 0

            ts.GridColumnStyles.Clear()

            ts.AllowSorting = True ' Разрешаем сортировку
            ' The table style as a whole is read-only while the bool column style below sets
            ' ReadOnly False; GridDoc_Click writes the checkbox value itself.
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True ' Отображать заголовки столбцов
            ' A DataGrid applies a table style only when its MappingName equals the bound list's
            ' table name, here FILE_INFO as set on the DataTable; renaming either side quietly
            ' drops all of these column styles.
            ts.MappingName = "FILE_INFO" ' не трогать его, загадочный он.
            ts.RowHeadersVisible = True

            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))

            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke

            ts.PreferredRowHeight = 19

            ' Counted after the filter, so this is the number of visible rows, which all row loops
            ' use as their bound. The label reads current/total, e.g. 3 / 12, and 0 / 0 for an
            ' empty view.
            GridDocCount = dvSKopir.Count
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

            Dim ColStyle4512U_KVIT As ClsStyle4512U_KVIT
            Dim ChkColStyle4512U_KVIT As DataGridBoolColumn
            Dim z As Integer

            ' Both style objects are created on every pass, but each Case adds only one: the bool
            ' column for SELECT_FLAG and a ClsStyle4512U_KVIT column for each of the other ten.
            ' The Select follows Columns order, giving 11 styles with SELECT_FLAG at index 0.
            For z = 0 To ds.Tables(0).Columns.Count - 1

                ColStyle4512U_KVIT = New ClsStyle4512U_KVIT
                ' Every text column is set up with STATUS_CHECK, GridDoc, the current Priz_Color
                ' and the ЭСВТ text, whichever column it is later mapped to.
                ColStyle4512U_KVIT.Style4512U_KVIT("STATUS_CHECK", GridDoc, Priz_Color, "ЭСВТ")
                ChkColStyle4512U_KVIT = New DataGridBoolColumn

                ColStyle4512U_KVIT.ReadOnly = True
                ColStyle4512U_KVIT.NullText = ""
                ColStyle4512U_KVIT.Alignment = HorizontalAlignment.Left

                ChkColStyle4512U_KVIT.ReadOnly = False
                ChkColStyle4512U_KVIT.NullText = ""
                ChkColStyle4512U_KVIT.Alignment = HorizontalAlignment.Center
                ChkColStyle4512U_KVIT.AllowNull = False

                Select Case ds.Tables(0).Columns.Item(z).ColumnName.Trim
                    Case "SELECT_FLAG"
                        ChkColStyle4512U_KVIT.HeaderText = "Принять" & Chr(13) & Chr(10) & "квитанцию"
                        ChkColStyle4512U_KVIT.MappingName = "SELECT_FLAG"
                        ChkColStyle4512U_KVIT.Width = 80
                        ts.GridColumnStyles.Add(ChkColStyle4512U_KVIT)
                        tsColumnsCount += 1
                    Case "N_PS"
                        ColStyle4512U_KVIT.HeaderText = "Номер" & Chr(13) & Chr(10) & "УК"
                        ColStyle4512U_KVIT.MappingName = "N_PS"
                        ColStyle4512U_KVIT.Width = 140
                        ColStyle4512U_KVIT.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ColStyle4512U_KVIT)
                        tsColumnsCount += 1
                    Case "FileName"
                        ColStyle4512U_KVIT.HeaderText = "Имя" & Chr(13) & Chr(10) & "файла" & Chr(13) & Chr(10) & "с квитанцией"
                        ColStyle4512U_KVIT.MappingName = "FileName"
                        ColStyle4512U_KVIT.Width = 240
                        ColStyle4512U_KVIT.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ColStyle4512U_KVIT)
                        tsColumnsCount += 1
                    Case "STATUS_CHECK"
                        ColStyle4512U_KVIT.HeaderText = "Статус" & Chr(13) & Chr(10) & "ЭСВТ"
                        ColStyle4512U_KVIT.MappingName = "STATUS_CHECK"
                        ColStyle4512U_KVIT.Width = 120
                        ColStyle4512U_KVIT.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ColStyle4512U_KVIT)
                        tsColumnsCount += 1
                    Case "DATE_ES"
                        ColStyle4512U_KVIT.HeaderText = "Дата" & Chr(13) & Chr(10) & "формирования" & Chr(13) & Chr(10) & "ЭСВТ"
                        ColStyle4512U_KVIT.MappingName = "DATE_ES"
                        ColStyle4512U_KVIT.Width = 120
                        ColStyle4512U_KVIT.Alignment = HorizontalAlignment.Center
                        ColStyle4512U_KVIT.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(ColStyle4512U_KVIT)
                        tsColumnsCount += 1
                    Case "TIME_ES"
                        ColStyle4512U_KVIT.HeaderText = "Время" & Chr(13) & Chr(10) & "формирования" & Chr(13) & Chr(10) & "ЭСВТ"
                        ColStyle4512U_KVIT.MappingName = "TIME_ES"
                        ColStyle4512U_KVIT.Width = 120
                        ColStyle4512U_KVIT.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ColStyle4512U_KVIT)
                        tsColumnsCount += 1
                    Case "DATE_KVIT"
                        ColStyle4512U_KVIT.HeaderText = "Дата" & Chr(13) & Chr(10) & "формирования" & Chr(13) & Chr(10) & "квитанции"
                        ColStyle4512U_KVIT.MappingName = "DATE_KVIT"
                        ColStyle4512U_KVIT.Width = 120
                        ColStyle4512U_KVIT.Alignment = HorizontalAlignment.Center
                        ColStyle4512U_KVIT.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(ColStyle4512U_KVIT)
                        tsColumnsCount += 1
                    Case "TIME_KVIT"
                        ColStyle4512U_KVIT.HeaderText = "Время" & Chr(13) & Chr(10) & "формирования" & Chr(13) & Chr(10) & "квитанции"
                        ColStyle4512U_KVIT.MappingName = "TIME_KVIT"
                        ColStyle4512U_KVIT.Width = 120
                        ColStyle4512U_KVIT.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ColStyle4512U_KVIT)
                        tsColumnsCount += 1
                    Case "SIZE_ES"
                        ColStyle4512U_KVIT.HeaderText = "Размер файла" & Chr(13) & Chr(10) & "ЭСВТ" & Chr(13) & Chr(10) & "в байтах"
                        ColStyle4512U_KVIT.MappingName = "SIZE_ES"
                        ColStyle4512U_KVIT.Width = 120
                        ColStyle4512U_KVIT.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ColStyle4512U_KVIT)
                        tsColumnsCount += 1
                    Case "OPER"
                        ColStyle4512U_KVIT.HeaderText = "Идентификатор" & Chr(13) & Chr(10) & "оператора"
                        ColStyle4512U_KVIT.MappingName = "OPER"
                        ColStyle4512U_KVIT.Width = 120
                        ColStyle4512U_KVIT.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ColStyle4512U_KVIT)
                        tsColumnsCount += 1
                    Case "TEL_OPER"
                        ColStyle4512U_KVIT.HeaderText = "Телефон" & Chr(13) & Chr(10) & "оператора"
                        ColStyle4512U_KVIT.MappingName = "TEL_OPER"
                        ColStyle4512U_KVIT.Width = 120
                        ColStyle4512U_KVIT.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ColStyle4512U_KVIT)
                        tsColumnsCount += 1
                End Select
            Next z

            ' Cleared again before ts is added, so the grid ends up holding exactly one table
            ' style.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()
        Else
            GridDocCount = 0
            GridDoc.DataSource = Nothing
            Exit Sub
        End If

        If dvSKopir.Count > 0 Then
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

        ' Audit users can browse and print, but the save button is forced off for them.
        If BCCAS.Current.User.IsAUDIT = True Then
            btnSaveKvitok.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Returns the trimmed inner text of KVIT/Tag from the file, or an empty string. The file is
    ''' parsed anew on every call, both into a DataSet with its schema and into an XmlDocument, so
    ''' loading eight tags reads it eight times. CheckXML is only ever set to False, on an
    ''' unreadable file, a missing tag or any exception, so the caller must start it at True. For
    ''' the six tags with their own Case, a blank value shows a message but returns an empty string
    ''' without touching CheckXML.
    ''' </summary>
    Private Function GetValueFromXML(ByVal XmlFile As String, _
                                     ByVal Tag As String, _
                                     ByRef CheckXML As Boolean) As String

        Dim strResult As String = ""
        Dim ds As New DataSet
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim xmlNode As System.Xml.XmlNode

        '--- Читаем всю таблицу с идентификаторами
        Try
            ' Schema and data are read only as a check that the file parses; the values come from
            ' the XmlDocument below.
            ds.ReadXmlSchema(XmlFile)
            ds.ReadXml(XmlFile)

            xmlDoc.Load(XmlFile)
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать XML-файл " & XmlFile & Chr(13) & Chr(10) & ex.Message.ToString, _
                   MsgBoxStyle.Exclamation, _
                   "Сообщение об ошибке")
            ds.Clear()
            CheckXML = False
            Return strResult
        End Try

        '--- Берём нужные значения
        Try
            ' The path is relative to the document node, so the root element must be KVIT and the
            ' tag a direct child of it; a deeper or differently rooted tag counts as missing.
            xmlNode = xmlDoc.SelectSingleNode("KVIT/" & Tag)

            If xmlNode Is Nothing Then
                MsgBox("Ошибка! Не найден тэг <" & Tag & "> в файле " & XmlFile & ".", _
                       MsgBoxStyle.Exclamation, _
                       "Сообщение об ошибке")
                CheckXML = False
            Else
                Select Case Tag
                    Case "REZ_ES"

                        If xmlNode.InnerText.Trim.Length > 0 Then
                            strResult = xmlNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", _
                                   MsgBoxStyle.Exclamation, _
                                   "Сообщение об ошибке")
                        End If

                    ' Dates pass through ChangeSepDateToDot before they are returned; FillGrid
                    ' then validates the result.
                    Case "DATE_ES"

                        If xmlNode.InnerText.Trim.Length > 0 Then
                            strResult = ChangeSepDateToDot(xmlNode.InnerText.Trim)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", _
                                   MsgBoxStyle.Exclamation, _
                                   "Сообщение об ошибке")
                        End If

                    Case "TIME_ES"

                        If xmlNode.InnerText.Trim.Length > 0 Then
                            strResult = xmlNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", _
                                   MsgBoxStyle.Exclamation, _
                                   "Сообщение об ошибке")
                        End If

                    Case "DATE_KVIT"

                        If xmlNode.InnerText.Trim.Length > 0 Then
                            strResult = ChangeSepDateToDot(xmlNode.InnerText.Trim)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", _
                                   MsgBoxStyle.Exclamation, _
                                   "Сообщение об ошибке")
                        End If

                    Case "TIME_KVIT"

                        If xmlNode.InnerText.Trim.Length > 0 Then
                            strResult = xmlNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", _
                                   MsgBoxStyle.Exclamation, _
                                   "Сообщение об ошибке")
                        End If

                    Case "SIZE_ES"

                        If xmlNode.InnerText.Trim.Length > 0 Then
                            strResult = xmlNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", _
                                   MsgBoxStyle.Exclamation, _
                                   "Сообщение об ошибке")
                        End If

                    ' Tags without their own Case, which from FillGrid means OPER and TEL_OPER,
                    ' return their text, empty or not, with no message.
                    Case Else
                        strResult = xmlNode.InnerText.Trim
                End Select
            End If
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать выбранный XML-файл." & Chr(13) & Chr(10) & ex.Message.ToString, _
                   MsgBoxStyle.Exclamation, _
                   "Сообщение об ошибке")
            CheckXML = False
        End Try

        Return strResult
    End Function
    ''' <summary>
    ''' Keeps the row counter in step with grid navigation, using the same current/total form as
    ''' FillGrid.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
    End Sub
    ''' <summary>
    ''' Toggles the checkbox of a row when the click hits column 0 of a data row, but only after
    ''' CheckFillCurRow confirms the mandatory values. Otherwise it lists the missing fields and
    ''' leaves the flag as it was. Clicks on headers give Row -1 and are ignored.
    ''' </summary>
    Private Sub GridDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.Click
        Dim ThisPoint As Point
        Dim ht As DataGrid.HitTestInfo
        Dim StrMsg As String = "В текущей квитанции отсутствуют обязательные для заполнения поля:" & Chr(13) & Chr(10)

        ' The Click event carries no coordinates, so the current mouse position is converted to
        ' grid client coordinates for HitTest.
        ThisPoint = GridDoc.PointToClient(Control.MousePosition)

        ht = GridDoc.HitTest(ThisPoint)

        If ht.Row >= 0 And ht.Column = 0 Then
            If CheckFillCurRow(ht.Row, StrMsg) = True Then
                GridDoc.Item(ht.Row, 0) = Not CBool(GridDoc.Item(ht.Row, 0))
            Else
                MsgBox(StrMsg & Chr(13) & Chr(10) & "Осуществить приём квитанции нельзя.", MsgBoxStyle.Exclamation, "Заполнение текущей записи")
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Checks six cells of CurRow (N_PS, both dates, both times, SIZE_ES) and appends one line to
    ''' Msg per empty cell, returning False if any is empty; DBNull turns into an empty string
    ''' through ToString, so null cells count as empty. STATUS_CHECK, OPER and TEL_OPER are not
    ''' checked. Example: an empty DATE_ES and TIME_ES add two lines and give False.
    ''' </summary>
    Private Function CheckFillCurRow(ByVal CurRow As Integer, ByRef Msg As String) As Boolean
        Dim bRC As Boolean = True

        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "N_PS")).ToString.Trim.Length = 0 Then
            bRC = False
            Msg = Msg & "- Номер УК" & Chr(13) & Chr(10)
        End If

        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "DATE_ES")).ToString.Trim.Length = 0 Then
            bRC = False
            Msg = Msg & "- Дата формирования ЭСВТ" & Chr(13) & Chr(10)
        End If

        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "TIME_ES")).ToString.Trim.Length = 0 Then
            bRC = False
            Msg = Msg & "- Время формирования ЭСВТ" & Chr(13) & Chr(10)
        End If

        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "DATE_KVIT")).ToString.Trim.Length = 0 Then
            bRC = False
            Msg = Msg & "- Дата формирования квитанции" & Chr(13) & Chr(10)
        End If

        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "TIME_KVIT")).ToString.Trim.Length = 0 Then
            bRC = False
            Msg = Msg & "- Время формирования квитанции" & Chr(13) & Chr(10)
        End If

        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "SIZE_ES")).ToString.Trim.Length = 0 Then
            bRC = False
            Msg = Msg & "- Размер файла ЭСВТ в байтах" & Chr(13) & Chr(10)
        End If

        CheckFillCurRow = bRC
    End Function
#End Region
    '------------------------------------------------------------------------------------------
#Region "ОБРАБОТКА ДАННЫХ ИЗ КВИТАНЦИИ И ЗАПИСЬ В БД"
    ''' <summary>
    ''' Processes every ticked row of the current view in order: maps its status text to a code,
    ''' checks it against the file type, and combines the date and time cells into DateTimes. It
    ''' records the row through SaveEM or SaveEM_FNS and, on success, unticks it and moves or
    ''' deletes the file. Returns True only when every attempted row was saved, with CountOK
    ''' counting saves by reference. An unknown status, a type mismatch or a file error stops the
    ''' loop through Exit Function, which skips the final FillGrid and the toolbar and cursor
    ''' resets.
    ''' </summary>
    Private Function UpdateU4512_ESVT_DETAILS(ByRef CountOK As Integer) As Boolean
        Dim tblJ As New DataSet
        Dim sXML4512_KVIT As String
        Dim sSTATUS_CHECK As String = ""
        Dim dD_ES As Date
        Dim dD_REPLY As Date

        Dim sTIME_ES As String
        Dim sTIME_KVIT As String

        Dim lcvCount As Integer
        Dim MoveDirectory As String = ""
        Dim KVITFileName As String = ""
        Dim blnPrizContKVIT As Boolean = False

        UpdateU4512_ESVT_DETAILS = False

        Cursor.Current = Cursors.WaitCursor
        Dim lcvKVITOK As Integer = 0

        ' The bound and indices belong to the filtered view; unticking a row inside the loop does
        ' not change GridDocCount.
        For lcvCount = 0 To GridDocCount - 1
            If GridDoc.Item(lcvCount, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then
                lcvKVITOK = lcvKVITOK + 1
                KVITFileName = GridDoc.Item(lcvCount, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim
                ' The full path is rebuilt from TbPath, so TbPath must still name the folder the
                ' grid was loaded from.
                sXML4512_KVIT = Me.TbPath.Text.Trim & "\" & KVITFileName

                ' Names starting with N, the NS prefix, go to SaveEM_FNS; FS and ES names go to
                ' SaveEM.
                If KVITFileName.Substring(0, 1) = "N" Then
                    blnPrizContKVIT = True
                Else
                    blnPrizContKVIT = False
                End If

                Dim blnOK As Boolean = False

                ' Status texts map to the code sent as @STATUS_CHECK: не принято gives 1, принято
                ' gives 0, and получено gives 0 and marks the NS kind. Any other text, including
                ' an empty status, stops the whole run.
                Select Case GridDoc.Item(lcvCount, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim
                    Case "ЭСВТ не принято"
                        sSTATUS_CHECK = "1"
                    Case "ЭСВТ принято"
                        sSTATUS_CHECK = "0"
                    Case "ЭСВТ получено"
                        sSTATUS_CHECK = "0"
                        blnOK = True
                    Case Else
                        MsgBox("Статус ЭСВТ """ & GridDoc.Item(lcvCount, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim & """ не определен.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Exit Function
                End Select

                ' File type and status must agree: an NS file needs получено, and an FS or ES file
                ' needs принято or не принято. For example, an NS file with принято compares True
                ' with False and ends the run.
                If blnPrizContKVIT <> blnOK Then
                    MsgBox("Статус ЭСВТ """ & GridDoc.Item(lcvCount, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim & """ не соответствует типу квитанции.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Exit Function
                End If

                dD_ES = GridDoc.Item(lcvCount, GetColNumberByName(ts, tsColumnsCount, "DATE_ES"))
                sTIME_ES = GridDoc.Item(lcvCount, GetColNumberByName(ts, tsColumnsCount, "TIME_ES"))
                ' Year, month and day come from the DATE_ES cell, and hour, minute and second from
                ' TIME_ES at offsets 0, 3 and 6, converted implicitly to Integer. A time of
                ' 14:05:09 gives the row's date at 14:05:09.
                Dim D_ES As Date = New Date(Year(dD_ES), _
                                            Month(dD_ES), _
                                            Microsoft.VisualBasic.DateAndTime.Day(dD_ES), _
                                            sTIME_ES.ToString.Trim.Substring(0, 2), _
                                            sTIME_ES.ToString.Trim.Substring(3, 2), _
                                            sTIME_ES.ToString.Trim.Substring(6, 2))

                dD_REPLY = GridDoc.Item(lcvCount, GetColNumberByName(ts, tsColumnsCount, "DATE_KVIT"))
                sTIME_KVIT = GridDoc.Item(lcvCount, GetColNumberByName(ts, tsColumnsCount, "TIME_KVIT"))
                Dim D_REPLY As Date = New Date(Year(dD_REPLY), _
                                               Month(dD_REPLY), _
                                               Microsoft.VisualBasic.DateAndTime.Day(dD_REPLY), _
                                               sTIME_KVIT.ToString.Trim.Substring(0, 2), _
                                               sTIME_KVIT.ToString.Trim.Substring(3, 2), _
                                               sTIME_KVIT.ToString.Trim.Substring(6, 2))

                Dim bOpRC As Boolean
                If blnPrizContKVIT Then
                    bOpRC = SaveEM_FNS(sXML4512_KVIT, _
                                       GridDoc.Item(lcvCount, GetColNumberByName(ts, tsColumnsCount, "N_PS")).ToString.Trim, _
                                       GridDoc.Item(lcvCount, GetColNumberByName(ts, tsColumnsCount, "SIZE_ES")).ToString.Trim, _
                                       D_ES, _
                                       D_REPLY, _
                                       sSTATUS_CHECK, _
                                       GridDoc.Item(lcvCount, GetColNumberByName(ts, tsColumnsCount, "OPER")).ToString.Trim, _
                                       GridDoc.Item(lcvCount, GetColNumberByName(ts, tsColumnsCount, "TEL_OPER")).ToString.Trim)
                Else
                    bOpRC = SaveEM(sXML4512_KVIT, _
                                   GridDoc.Item(lcvCount, GetColNumberByName(ts, tsColumnsCount, "N_PS")).ToString.Trim, _
                                   GridDoc.Item(lcvCount, GetColNumberByName(ts, tsColumnsCount, "SIZE_ES")).ToString.Trim, _
                                   D_ES, _
                                   D_REPLY, _
                                   sSTATUS_CHECK, _
                                   GridDoc.Item(lcvCount, GetColNumberByName(ts, tsColumnsCount, "OPER")).ToString.Trim, _
                                   GridDoc.Item(lcvCount, GetColNumberByName(ts, tsColumnsCount, "TEL_OPER")).ToString.Trim)
                End If

                ' The database record is written before any file work, so if the move or delete
                ' then fails the record already exists and the file stays in the source folder.
                If bOpRC = True Then
                    CountOK = CountOK + 1
                    ' Unticks the saved row so that, if the run stops later, retrying from the
                    ' grid as it stands does not submit this row again.
                    GridDoc(lcvCount, 0) = False
                    GridDoc.UnSelect(lcvCount)

                    If Me.rbMoveKVIT.Checked = True Then
                        ' Check has already required a folder name in move mode; MoveDirectory is
                        ' assigned only inside this branch.
                        If tbNewDirectory.Text.Trim.Length > 0 Then
                            MoveDirectory = Me.TbPath.Text.Trim & "\" & tbNewDirectory.Text.Trim

                            ' The subfolder is created under TbPath the first time it is needed;
                            ' failing to create it ends the run.
                            If IO.Directory.Exists(MoveDirectory) = False Then
                                Try
                                    IO.Directory.CreateDirectory(MoveDirectory)
                                Catch ex As Exception
                                    UpdateU4512_ESVT_DETAILS = False

                                    Beep()
                                    MsgBox("Ошибка при создании каталога " & Chr(13) & Chr(10) & MoveDirectory & Chr(13) & Chr(10) & Chr(13) & Chr(10) & ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                    Exit Function
                                End Try
                            End If
                        End If

                        ' Any same-named file already in the target is removed first; errors,
                        ' including there being no such file, are ignored.
                        Try
                            Kill(MoveDirectory & "\" & KVITFileName)
                        Catch ex As Exception
                        End Try

                        ' Copy then delete rather than a single move: the source is removed only
                        ' after the copy succeeds, and a failed delete ends the run with a copy in
                        ' both folders.
                        Try
                            FileCopy(sXML4512_KVIT, MoveDirectory & "\" & KVITFileName)
                        Catch ex As Exception
                            UpdateU4512_ESVT_DETAILS = False

                            Beep()
                            MsgBox("Ошибка при копировании файла квитанции " & Chr(13) & Chr(10) & KVITFileName & Chr(13) & Chr(10) & "из каталога " & Me.TbPath.Text.Trim() & Chr(13) & Chr(10) & "в каталог   " & MoveDirectory & Chr(13) & Chr(10) & Chr(13) & Chr(10) & ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try

                        Try
                            Kill(sXML4512_KVIT)
                        Catch ex As Exception
                            UpdateU4512_ESVT_DETAILS = False

                            Beep()
                            MsgBox("Ошибка при удалении файла квитанции " & Chr(13) & Chr(10) & KVITFileName & Chr(13) & Chr(10) & "из каталога " & Me.TbPath.Text.Trim() & Chr(13) & Chr(10) & Chr(13) & Chr(10) & ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try
                    End If

                    ' Delete mode removes the file outright; with neither option chosen the file
                    ' stays where it is and is listed again by the reload.
                    If Me.rbDeleteKVIT.Checked = True Then
                        Try
                            Kill(sXML4512_KVIT)
                        Catch ex As Exception
                            UpdateU4512_ESVT_DETAILS = False

                            Beep()
                            MsgBox("Ошибка при удалении файла квитанции " & Chr(13) & Chr(10) & KVITFileName & Chr(13) & Chr(10) & "из каталога " & Me.TbPath.Text.Trim() & Chr(13) & Chr(10) & Chr(13) & Chr(10) & ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try
                    End If
                End If

                ' DoEvents lets the progress label repaint between rows while the loop runs on the
                ' UI thread.
                Me.LbToolBar.Text = "Приём квитанций: обработано " & lcvKVITOK.ToString & " из " & intCountSelectKVITOK.ToString & " выбранных для приёма квитанций"
                Application.DoEvents()
            End If
        Next lcvCount

        Me.LbToolBar.Text = ""
        Cursor.Current = Cursors.Default

        ' Example: 5 rows attempted and 4 saved gives False, and the caller reports 4 of 5.
        If CountOK = lcvKVITOK Then
            UpdateU4512_ESVT_DETAILS = True
        End If

        ' The reload makes moved or deleted files disappear, and files left behind reappear with
        ' freshly computed tick flags.
        Call FillGrid(TbPath.Text)
    End Function
    Private Function SaveEM(ByVal sPathToKVITOK As String, _
                            ByVal sN_PC As String, _
                            ByVal sSIZE_ES As String, _
                            ByVal dD_ES As Date, _
                            ByVal dD_REPLY As Date, _
                            ByVal sSTATUS_CHECK As String, _
                            ByVal sOPER As String, _
                            ByVal sTEL_OPER As String) As Boolean
        Dim tblJ As New DataSet
        Dim fs As FileStream
        Dim ByteArray As Byte()
        Dim sCom As SqlClient.SqlCommand
        Dim RC As Integer

        ' A one-element array keeps ByteArray non-null when file saving is off; it is not sent in
        ' that case.
        ReDim ByteArray(0)

        SaveEM = False

        If Me.chkSaveKvitok.Checked = True Then
            ' A file that has vanished since loading makes the save fail before any database call.
            If System.IO.File.Exists(sPathToKVITOK) = False Then
                Beep()
                MsgBox("Указанный файл " & sPathToKVITOK & Chr(13) & Chr(10) & " с квитанцией не найден.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Function
            Else
                fs = New FileStream(sPathToKVITOK.Trim, FileMode.OpenOrCreate, FileAccess.Read)
                ' ReDim takes an upper bound, so the bound is the length minus one and a 1200-byte
                ' file gives a 1200-element array. That array is what is sent as @REPLY.
                ReDim ByteArray(fs.Length - 1)
                Try
                    fs.Read(ByteArray, 0, fs.Length)
                Catch objException As IOException
                    ByteArray = Nothing
                    MsgBox("Ошибка при чтении файла с квитанцией:" & Chr(13) & Chr(10) & sPathToKVITOK.Trim & Chr(13) & Chr(10) & _
                           objException.Message & Chr(13) & Chr(10) & objException.Source.ToString(), _
                           MsgBoxStyle.Exclamation, "Чтение файла с квитанцией.")
                    Exit Function
                Finally
                    fs.Close()
                End Try
            End If
        End If

        Try
            gConString.Open()

            sCom = New SqlClient.SqlCommand
            sCom.CommandType = CommandType.StoredProcedure
            sCom.CommandText = "U4512_ESVT_DETAILS_UPDATE_KVIT"
            sCom.Connection = gConString

            ' @RC is the only output parameter and is read after ExecuteNonQuery to decide the
            ' result.
            sCom.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))

            sCom.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
            sCom.Parameters.Add(New SqlClient.SqlParameter("@N_PC", sN_PC))
            ' Both conversions rely on earlier checks: SIZE_ES passed CheckNumberOnly, and
            ' STATUS_CHECK is 0 or 1 from the status mapping. A number too large for Integer
            ' throws into the Catch below.
            sCom.Parameters.Add(New SqlClient.SqlParameter("@SIZE_ES", CType(sSIZE_ES, Integer)))
            sCom.Parameters.Add(New SqlClient.SqlParameter("@D_ES", dD_ES))
            sCom.Parameters.Add(New SqlClient.SqlParameter("@D_REPLY", dD_REPLY))
            sCom.Parameters.Add(New SqlClient.SqlParameter("@STATUS_CHECK", CType(sSTATUS_CHECK, Integer)))
            ' Only the file name, without its folder, is sent.
            sCom.Parameters.Add(New SqlClient.SqlParameter("@REPLY_FILENAME", System.IO.Path.GetFileName(sPathToKVITOK.Trim)))

            If Me.chkSaveKvitok.Checked = True Then
                sCom.Parameters.Add(New SqlClient.SqlParameter("@REPLY", ByteArray))
            End If

            sCom.Parameters.Add(New SqlClient.SqlParameter("@OPER", sOPER))
            sCom.Parameters.Add(New SqlClient.SqlParameter("@TEL_OPER", sTEL_OPER))
            sCom.Parameters.Add(New SqlClient.SqlParameter("@UID", BCCAS.Current.User.UID))

            sCom.ExecuteNonQuery()
            RC = sCom.Parameters("@RC").Value

            Select Case RC
                Case 10
                    MsgBox("Ошибка при обновлении ЭСВТ." & Chr(13) & Chr(10) & "Обработка квитанции " & sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function
                Case 15
                    MsgBox("ЭСВТ, ожидающее квитанции о принятии/непринятии - не найдено в Журнале регистрации или не имеет статус «отправлено»." & Chr(13) & Chr(10) & "Обработка квитанции " & sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function
                Case 0
                    SaveEM = True
            End Select

        Catch ex As Exception
            ' Any exception, such as a connection or conversion failure, shows its details and
            ' leaves the result False.
            MsgBox("Ошибка при коррекции информации в таблице U4512_ESVT_DETAILS." & Chr(13) & Chr(10) & ex.ToString(), MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        Finally
            ' Closing in Finally leaves gConString closed between rows, since each call opens it
            ' again.
            gConString.Close()
        End Try
    End Function
    ''' <summary>
    ''' Runs the same steps with the same parameters as SaveEM, for NS receipts, calling
    ''' U4512_ESVT_DETAILS_UPDATE_KVIT_FNS; only the procedure name and the text for result code 15
    ''' differ.
    ''' </summary>
    Private Function SaveEM_FNS(ByVal sPathToKVITOK As String, _
                                ByVal sN_PC As String, _
                                ByVal sSIZE_ES As String, _
                                ByVal dD_ES As Date, _
                                ByVal dD_REPLY As Date, _
                                ByVal sSTATUS_CHECK As String, _
                                ByVal sOPER As String, _
                                ByVal sTEL_OPER As String) As Boolean
        Dim tblJ As New DataSet
        Dim fs As FileStream
        Dim ByteArray As Byte()
        Dim sCom As SqlClient.SqlCommand
        Dim RC As Integer

        ReDim ByteArray(0)

        SaveEM_FNS = False

        If Me.chkSaveKvitok.Checked = True Then
            If System.IO.File.Exists(sPathToKVITOK) = False Then
                Beep()
                MsgBox("Указанный файл " & sPathToKVITOK & Chr(13) & Chr(10) & " с квитанцией не найден.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Function
            Else
                fs = New FileStream(sPathToKVITOK.Trim, FileMode.OpenOrCreate, FileAccess.Read)
                ' For an empty file the upper bound is -1, which gives a zero-length array.
                ReDim ByteArray(fs.Length - 1)
                Try
                    fs.Read(ByteArray, 0, fs.Length)
                Catch objException As IOException
                    ByteArray = Nothing
                    MsgBox("Ошибка при чтении файла с квитанцией:" & Chr(13) & Chr(10) & sPathToKVITOK.Trim & Chr(13) & Chr(10) & _
                           objException.Message & Chr(13) & Chr(10) & objException.Source.ToString(), _
                           MsgBoxStyle.Exclamation, "Чтение файла с квитанцией.")
                    Exit Function
                Finally
                    fs.Close()
                End Try
            End If
        End If

        Try
            gConString.Open()

            sCom = New SqlClient.SqlCommand
            sCom.CommandType = CommandType.StoredProcedure
            sCom.CommandText = "U4512_ESVT_DETAILS_UPDATE_KVIT_FNS"
            sCom.Connection = gConString

            sCom.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))

            sCom.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
            sCom.Parameters.Add(New SqlClient.SqlParameter("@N_PC", sN_PC))
            sCom.Parameters.Add(New SqlClient.SqlParameter("@SIZE_ES", CType(sSIZE_ES, Integer)))
            sCom.Parameters.Add(New SqlClient.SqlParameter("@D_ES", dD_ES))
            sCom.Parameters.Add(New SqlClient.SqlParameter("@D_REPLY", dD_REPLY))
            sCom.Parameters.Add(New SqlClient.SqlParameter("@STATUS_CHECK", CType(sSTATUS_CHECK, Integer)))
            sCom.Parameters.Add(New SqlClient.SqlParameter("@REPLY_FILENAME", System.IO.Path.GetFileName(sPathToKVITOK.Trim)))

            If Me.chkSaveKvitok.Checked = True Then
                sCom.Parameters.Add(New SqlClient.SqlParameter("@REPLY", ByteArray))
            End If

            sCom.Parameters.Add(New SqlClient.SqlParameter("@OPER", sOPER))
            sCom.Parameters.Add(New SqlClient.SqlParameter("@TEL_OPER", sTEL_OPER))
            sCom.Parameters.Add(New SqlClient.SqlParameter("@UID", BCCAS.Current.User.UID))

            sCom.ExecuteNonQuery()
            ' RC 0 means success and 10 and 15 get messages; any other value falls through and
            ' leaves the result False.
            RC = sCom.Parameters("@RC").Value

            Select Case RC
                Case 10
                    MsgBox("Ошибка при обновлении ЭСВТ." & Chr(13) & Chr(10) & "Обработка квитанции " & sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function
                Case 15
                    MsgBox("ЭСВТ, ожидающее квитанции о получении - не найдено в Журнале регистрации." & Chr(13) & Chr(10) & "Обработка квитанции " & sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function
                Case 0
                    SaveEM_FNS = True
            End Select

        Catch ex As Exception
            MsgBox("Ошибка при коррекции информации в таблице U4512_ESVT_DETAILS." & Chr(13) & Chr(10) & ex.ToString(), MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        Finally
            gConString.Close()
        End Try
    End Function
#End Region
    '------------------------------------------------------------------------------------------
#Region "ДОПОЛНИТЕЛЬНЫЙ ФУНКЦИОНАЛ"
    ''' <summary>
    ''' Locks the groups, the checkbox and the save and close buttons for the duration of a save;
    ''' SetFormEnabled reverses it.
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
        ' Save follows Print, whose state the last FillGrid set from the row count, so after a
        ' reload that empties the list both stay off.
        btnSaveKvitok.Enabled = btnPrint.Enabled
        btnClose.Enabled = True
    End Sub
    ''' <summary>
    ''' Ticks every visible row that passes CheckFillCurRow; rows that fail keep whatever flag they
    ''' had, and the missing-field text is discarded. The current row is restored afterwards, so the
    ''' counter and Print keep pointing at the same row.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim LCV As Integer

        Dim currentRow As Integer = GridDoc.CurrentRowIndex

        For LCV = 0 To GridDocCount - 1
            Dim StrMsg As String = ""
            If CheckFillCurRow(LCV, StrMsg) = True Then
                GridDoc.Item(LCV, 0) = True
            End If
        Next LCV

        GridDoc.CurrentRowIndex = currentRow
    End Sub
    ''' <summary>
    ''' Unticks all visible rows without any checks, then restores the current row.
    ''' </summary>
    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        Dim LCV As Integer

        Dim currentRow As Integer = GridDoc.CurrentRowIndex

        For LCV = 0 To GridDocCount - 1
            GridDoc.Item(LCV, 0) = False
        Next LCV

        GridDoc.CurrentRowIndex = currentRow
    End Sub
    ''' <summary>
    ''' Preselects the current folder in the dialog when it exists. On OK it stores the choice and
    ''' reloads the grid without the date-range check that btnSelect applies.
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim OldFolder As String = TbPath.Text.Trim
        Dim Temp As String

        If OldFolder.Length > 0 Then
            If OldFolder.Substring(OldFolder.Length - 1, 1) = "\" Then
                OldFolder = OldFolder.Substring(0, OldFolder.Length - 1)
            End If

            Try
                ' Dir with the Directory attribute returns a non-empty name only for an existing
                ' folder; any error, such as a malformed path, is ignored and the dialog opens at
                ' its default.
                Temp = Dir(OldFolder, FileAttribute.Directory)
                ' The length is used as a Boolean, so any non-zero length counts as True.
                If Temp.Trim.Length Then
                    FolderBrowserDialog1.SelectedPath = OldFolder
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
    ''' Clears the four date bounds and reuses btnSelect_Click, so after the path checks the grid is
    ''' reloaded unfiltered.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbD_ES_BEG.Text = ""
        tbD_ES_END.Text = ""

        tbD_REPLY_BEG.Text = ""
        tbD_REPLY_END.Text = ""

        btnSelect_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Returns True when the folder path is non-empty and exists and each date range with both ends
    ''' set runs forwards; the first failed check shows a message and focuses the control at fault.
    ''' And evaluates both emptiness tests, while AndAlso calls FormatDateForEqual only when both
    ''' bounds are set.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean
        CheckUslOtbora = False

        If TbPath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует путь к каталогу с квитанциями о принятии/непринятии ЭСВТ и квитанций о получении ЭСВТ.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowser.Focus()
        ElseIf Directory.Exists(TbPath.Text.Trim) = False Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с квитанциями о принятии/непринятии ЭСВТ и квитанций о получении ЭСВТ.", MsgBoxStyle.Exclamation, Me.Text)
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
        If CheckUslOtbora() = True Then
            Call FillGrid(TbPath.Text)
        End If
    End Sub
    ''' <summary>
    ''' Passes the current row's full path under TbPath and this form's window handle to
    ''' VK.ShowByViewerFromReestr; a row without a file name does nothing.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim TempFile As String
        Dim win As IntPtr
        If GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim.Length > 0 Then
            TempFile = TbPath.Text.Trim & "\" & GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim
            win = Me.Handle

            Call VK.ShowByViewerFromReestr(TempFile, win, False)
        End If
    End Sub
    ''' <summary>
    ''' Copies the button states into the context menu each time it opens and captions the colour
    ''' item from Priz_Color: Включить when it is off, Отключить when it is on.
    ''' </summary>
    Private Sub CntMnu4512_KVITOK_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CntMnu4512U_KVIT.Popup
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
        Dim Frm As New FrmLegenda4512U_KVIT

        Frm.ShowDialog()
    End Sub
    ''' <summary>
    ''' Flips Priz_Color and repaints the grid.
    ''' </summary>
    Private Sub MnuColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        Priz_Color = Not (Priz_Color)
        GridDoc.Refresh()
    End Sub
    ''' <summary>
    ''' Only move mode enables the subfolder box. Switching to it with an empty box fills in the
    ''' current date as dd.MM.yyyy, and leaving it clears the box.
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
    ''' Each edit passes the box itself to FiltrFileName.
    ''' </summary>
    Private Sub tbNewDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        Call FiltrFileName(tbNewDirectory)
    End Sub
    ''' <summary>
    ''' Enter moves focus to the next control in tab order instead of staying in the box.
    ''' </summary>
    Private Sub tbD_ES_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ES_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbD_ES_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ES_END.TextChanged
        Call FiltrInputDate(tbD_ES_END)
    End Sub
    Private Sub tbD_ES_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ES_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbD_REPLY_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY_BEG.TextChanged
        Call FiltrInputDate(tbD_REPLY_BEG)
    End Sub
    Private Sub tbD_REPLY_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Enter in the last date box sends focus back to the first date box, closing the input cycle.
    ''' </summary>
    Private Sub tbD_REPLY_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_ES_BEG.Focus()
        End If
    End Sub
    Private Sub tbD_REPLY_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY_END.TextChanged
        Call FiltrInputDate(tbD_REPLY_END)
    End Sub
    ''' <summary>
    ''' Each date box runs its text through FiltrInputDate on every change and through
    ''' FormatInputDate when it loses focus.
    ''' </summary>
    Private Sub tbD_ES_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ES_BEG.TextChanged
        Call FiltrInputDate(tbD_ES_BEG)
    End Sub
    Private Sub tbD_ES_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ES_BEG.LostFocus
        Call FormatInputDate(tbD_ES_BEG, True)
    End Sub
    Private Sub tbD_ES_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ES_END.LostFocus
        Call FormatInputDate(tbD_ES_END, True)
    End Sub
    Private Sub tbD_REPLY_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY_BEG.LostFocus
        Call FormatInputDate(tbD_REPLY_BEG, True)
    End Sub
    Private Sub tbD_REPLY_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY_END.LostFocus
        Call FormatInputDate(tbD_REPLY_END, True)
    End Sub
    ''' <summary>
    ''' Enter on the checkbox also returns focus to the first date box.
    ''' </summary>
    Private Sub chkSaveKvitok_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSaveKvitok.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_ES_BEG.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Menu items reuse the button handlers through PerformClick; the popup handler keeps their
    ''' enabled state matched to the buttons.
    ''' </summary>
    Private Sub MnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrint.Click
        btnPrint.PerformClick()
    End Sub
    Private Sub MnuSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveKvitok.Click
        btnSaveKvitok.PerformClick()
    End Sub
    ''' <summary>
    ''' Returns True for a name of exactly iLen characters with underscores at positions 10, 15, 20,
    ''' 22, 24 and 29. The length test comes first, so the Substring calls never run past the end.
    ''' The sample name ES12345678_0001_0042_1_2_1111_2222.xml has 38 characters and passes with
    ''' iLen 38.
    ''' </summary>
    Public Function IsFormatKVIT(ByVal FileName As String, ByVal iLen As Integer) As Boolean
        If FileName.Length <> iLen Then
            Return False
        ElseIf FileName.Substring(10, 1) <> "_" Or _
               FileName.Substring(15, 1) <> "_" Or _
               FileName.Substring(20, 1) <> "_" Or _
               FileName.Substring(22, 1) <> "_" Or _
               FileName.Substring(24, 1) <> "_" Or _
               FileName.Substring(29, 1) <> "_" Then
            Return False
        End If

        Return True
    End Function
#End Region
End Class

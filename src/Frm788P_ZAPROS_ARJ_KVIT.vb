''' <summary>
''' Lists the XML notification files in a chosen directory whose names start with UVARHUKDT, lets
''' the user tick the ones to accept, and records each ticked one through a stored procedure before
''' moving or deleting the file. FillGrid scans the directory and reads each file's tags through
''' GetValueFromXML. It loads the results into a DataTable shown through a date-filtered DataView,
''' and rebuilds the shared table style ts. Every later cell lookup depends on ts, its column count
''' tsColumnsCount and the visible row count GridDocCount. Saving runs Check, then UpdateP788_ZAPROS
''' walks the visible rows, calls SaveUV for each ticked one and ends with FillGrid, so the grid
''' shows what is left on disk. Ticking goes through CheckFillCurRow, so rows lacking required
''' values cannot be selected by click or by Select All.
''' </summary>
Public Class Frm788P_ZAPROS_ARJ_KVIT
    ''' <summary>
    ''' One table style kept for the form's whole life. FillGrid clears and refills its column
    ''' styles on every rescan and MnuColorOff_Click walks the same collection, so it must stay a
    ''' single shared object.
    ''' </summary>
    Dim ts As New DataGridTableStyle
    ''' <summary>
    ''' Number of column styles added to ts by the last FillGrid, passed with ts to
    ''' getColNumberByName on every cell lookup; with all ten table columns matched it ends at 10.
    ''' </summary>
    Dim tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Row count of the filtered DataView rather than of the underlying table, so every loop
    ''' bounded by it covers only the rows currently shown; FillGrid resets it to 0 before
    ''' rescanning.
    ''' </summary>
    Dim GridDocCount As Integer = 0
    ''' <summary>
    ''' Ticked-row count stored by Check just before saving; UpdateP788_ZAPROS uses it only in its
    ''' progress text and in the caller's summary message.
    ''' </summary>
    Dim intCountSelectKVITOK As Integer

    ''' <summary>
    ''' Colour flag handed to each column style's Style4512U_UV; the context menu toggles it and
    ''' loading resets it to True.
    ''' </summary>
    Dim Priz_Color As Boolean = True

    Private Sub FrmZAPROS_ARJ_KVIT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cntrl As Control

        Priz_Color = True

        ' The start directory comes from the global gPathToZAPROS788P_UVED. One trailing backslash
        ' is stripped so later "path + \ + name" joins don't double it, e.g. "C:\UV\" becomes
        ' "C:\UV". An empty setting skips both the existence check and the scan, leaving the grid
        ' empty.
        tbPath.Text = gPathToZAPROS788P_UVED.Trim
        If tbPath.Text.Length > 0 Then
            If tbPath.Text.Substring(tbPath.Text.Length - 1, 1) = "\" Then
                tbPath.Text = tbPath.Text.Substring(0, tbPath.Text.Length - 1)
            End If
            If Not System.IO.Directory.Exists(tbPath.Text) Then
                MsgBox("Указан не существующий путь к каталогу с уведомлениями о принятии/непринятии архивных файлов.", MsgBoxStyle.Exclamation, Me.Text)
                ' No grid is built for a missing directory, so nothing else would turn these
                ' buttons off; they are disabled here up front.
                btnSelectAll.Enabled = False
                btnUnSelectAll.Enabled = False
                btnPrint.Enabled = False
                btnSaveKvitok.Enabled = False
            Else
                FillGrid(tbPath.Text)
            End If
        End If

        ' Saving the file body with the record is on by default; SaveUV reads this box to decide
        ' both whether to read the file and whether to send @REPLY.
        chkSaveKvitok.Checked = True

        ' Move is the default disposal mode; if this changes the radio state,
        ' rbMoveKVIT_CheckedChanged proposes a folder name.
        rbMoveKVIT.Checked = True

        tbDATE_ARJ_BEG.Focus()

        cntrl = Me
        Common.SetLabelsBold(cntrl)
    End Sub

    ''' <summary>
    ''' The form stays disabled for the whole processing loop so filters, ticks and the directory
    ''' cannot change while UpdateP788_ZAPROS indexes the grid. The partial-success message sets
    ''' CountOK against intCountSelectKVITOK, both filled during this click; e.g. 3 of 5 ticked rows
    ''' saved gives "3 из 5".
    ''' </summary>
    Private Sub btnSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveKvitok.Click
        Dim CountOK As Integer = 0
        If Check() Then
            SetFormDisabled()
            If UpdateP788_ZAPROS(CountOK) Then
                MsgBox("Приём уведомлений осуществлён успешно.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Приём уведомлений осуществлён, успешно обработано " + CountOK.ToString + " из " + intCountSelectKVITOK.ToString + " выбранных уведомлений.", MsgBoxStyle.Information, Me.Text)
            End If
            SetFormEnabled()
        End If
    End Sub

    ''' <summary>
    ''' Counts ticked rows among the visible ones and keeps the count in intCountSelectKVITOK. It
    ''' fails when nothing is ticked, or when move mode is on with a blank folder name, and focuses
    ''' the control that needs correcting. Move mode needs the name because UpdateP788_ZAPROS builds
    ''' the target as the base path plus that name.
    ''' </summary>
    Private Function Check() As Boolean
        Dim i As Integer
        Dim CountSelect As Integer = 0
        Check = False
        For i = 0 To GridDocCount - 1
            If GridDoc(i, getColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then CountSelect += 1
        Next i
        intCountSelectKVITOK = CountSelect
        If CountSelect = 0 Then
            Beep()
            MsgBox("В списке не выбрано ни одно уведомление.", MsgBoxStyle.Exclamation, Me.Text)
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
        Close()
    End Sub

    Private Sub FillGrid(ByVal strDirPath As String)

        Dim ds As New DataSet()
        Dim table As New DataTable("FILE_INFO")
        Dim column As DataColumn
        Dim row As DataRow

        Dim filter As String = ""

        Dim dvGrid As New DataView

        ' The buttons start disabled and are re-enabled only at the end when the filtered view has
        ' rows; the early Exit Sub for an empty path leaves them off.
        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        btnSaveKvitok.Enabled = False
        btnPrint.Enabled = False

        LbCount.Text = ""

        ' GridDocCount is zeroed first so that, on the empty-path branch, no later loop indexes
        ' rows that no longer exist.
        GridDocCount = 0

        If strDirPath.Trim.Length > 0 Then

            ' SELECT_FLAG must be the first column. The click handler, Select All, Unselect All
            ' and the save loop write the tick through column index 0, which hits SELECT_FLAG only
            ' because its style is also added to ts first.
            column = New DataColumn
            column.DataType = Type.GetType("System.Boolean")
            column.ColumnName = "SELECT_FLAG"
            column.AutoIncrement = False
            column.Caption = "SELECT_FLAG"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)

            column = New DataColumn
            column.DataType = Type.GetType("System.String")
            column.ColumnName = "FileName"
            column.AutoIncrement = False
            column.Caption = "FileName"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)

            column = New DataColumn
            column.DataType = Type.GetType("System.String")
            column.ColumnName = "ARH"
            column.AutoIncrement = False
            column.Caption = "ARH"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)

            column = New DataColumn
            column.DataType = Type.GetType("System.String")
            column.ColumnName = "STATUS_CHECK"
            column.AutoIncrement = False
            column.Caption = "STATUS_CHECK"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)

            ' DATE_ARH and DATE_UV are typed DateTime so the RowFilter built below can compare
            ' them with >= and <=; TIME_UV and SIZE_ARH stay strings.
            column = New DataColumn
            column.DataType = Type.GetType("System.DateTime")
            column.ColumnName = "DATE_ARH"
            column.AutoIncrement = False
            column.Caption = "DATE_ARH"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)

            column = New DataColumn
            column.DataType = Type.GetType("System.DateTime")
            column.ColumnName = "DATE_UV"
            column.AutoIncrement = False
            column.Caption = "DATE_UV"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)

            column = New DataColumn
            column.DataType = Type.GetType("System.String")
            column.ColumnName = "TIME_UV"
            column.AutoIncrement = False
            column.Caption = "TIME_UV"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)

            column = New DataColumn
            column.DataType = Type.GetType("System.String")
            column.ColumnName = "SIZE_ARH"
            column.AutoIncrement = False
            column.Caption = "SIZE_ARH"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)

            column = New DataColumn
            column.DataType = Type.GetType("System.String")
            column.ColumnName = "OPER"
            column.AutoIncrement = False
            column.Caption = "OPER"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)

            column = New DataColumn
            column.DataType = Type.GetType("System.String")
            column.ColumnName = "TEL_OPER"
            column.AutoIncrement = False
            column.Caption = "TEL_OPER"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)

            ds.Tables.Add(table)

            Dim dirInfo As New System.IO.DirectoryInfo(strDirPath)

            Dim FinfoValue As Boolean
            Dim finfo As System.IO.FileInfo
            Dim r As Integer = -1
            Dim StrValue As String = ""

            ' Once a No answer sets this, read errors on later files are no longer reported,
            ' though those files are still left out of the grid.
            Dim ShGetMessageErrXML As Boolean = False

            For Each finfo In dirInfo.GetFiles
                ' Only files whose trimmed name begins with the nine characters UVARHUKDT are
                ' considered; the length test keeps Substring from throwing on shorter names.
                If finfo.Name.ToString.Trim.Length >= 9 AndAlso finfo.Name.ToString.Trim.Substring(0, 9) = "UVARHUKDT" Then
                    FinfoValue = False
                    ' A throwaway ReadXml checks that the file parses at all before any tag is
                    ' read; on failure FinfoValue stays False and no row is built.
                    Try
                        Dim dtst1 As New DataSet()
                        dtst1.ReadXml(finfo.FullName)
                        FinfoValue = True
                    Catch ex As Exception
                        If Not ShGetMessageErrXML Then
                            ' Yes keeps reporting unreadable files, No stops the reports but keeps
                            ' scanning, and Cancel or closing the box ends the scan with Exit For;
                            ' rows gathered before that are still shown.
                            Select Case MessageBox.Show("Ошибка! Невозможно прочитать XML-файл уведомления" + vbNewLine + _
                                                                    finfo.Name + _
                                                                    vbNewLine + "Возможно, XML-файл уведомления поврежден или содержит КА (код аутентификации)." + vbNewLine + _
                                                                    "В этом случае проведите процедуру аутентификации уведомления c помощью СКЗИ." + vbNewLine + vbNewLine + _
                                                                    "Продолжить формировать сообщения о неудачных попытках чтения XML-файлов?", _
                                                                    Me.Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                                Case Windows.Forms.DialogResult.Yes
                                Case Windows.Forms.DialogResult.No
                                    ShGetMessageErrXML = True
                                Case Else
                                    Exit For
                            End Select
                        End If
                    End Try
                    ' Each file starts ticked. A required value that is blank or badly formatted
                    ' unticks it but keeps the row visible, and the user cannot re-tick it because
                    ' CheckFillCurRow finds the empty cell.
                    If FinfoValue Then
                        r += 1
                        row = table.NewRow
                        row("SELECT_FLAG") = True
                        row("FileName") = finfo.Name.ToString.Trim
                        ' FinfoValue goes ByRef into every GetValueFromXML call. A missing tag or
                        ' an unreadable file sets it False, the remaining tags are still read
                        ' (possibly showing more messages), and the test before Rows.Add then
                        ' drops the whole row.
                        StrValue = GetValueFromXML(finfo.FullName, "ARH", FinfoValue)
                        If StrValue.Trim.Length > 0 Then
                            row("ARH") = StrValue
                        Else
                            row("SELECT_FLAG") = False
                        End If
                        StrValue = GetValueFromXML(finfo.FullName, "REZ_ARH", FinfoValue)
                        If StrValue.Trim.Length > 0 Then
                            row("STATUS_CHECK") = StrValue
                        Else
                            row("SELECT_FLAG") = False
                        End If
                        StrValue = GetValueFromXML(finfo.FullName, "DATE_ARH", FinfoValue)
                        If StrValue.Trim.Length > 0 Then
                            ' A date must pass CheckDatDDMMYYYY, then goes through SetDotForDate
                            ' and Convert_DDdotMMdotYYYY_To_Date before being stored as DateTime.
                            ' A failing value leaves the cell unset, which also makes
                            ' CheckFillCurRow reject the row.
                            If Common.CheckDatDDMMYYYY(StrValue) Then
                                row("DATE_ARH") = CDate(Common.Convert_DDdotMMdotYYYY_To_Date(Common.SetDotForDate(StrValue)))
                            Else
                                row("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <DATE_ARH> в файле " + finfo.FullName + " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            row("SELECT_FLAG") = False
                        End If
                        StrValue = GetValueFromXML(finfo.FullName, "DATE_UV", FinfoValue)
                        If StrValue.Trim.Length > 0 Then
                            If Common.CheckDatDDMMYYYY(StrValue) Then
                                row("DATE_UV") = CDate(Common.Convert_DDdotMMdotYYYY_To_Date(Common.SetDotForDate(StrValue)))
                            Else
                                row("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <DATE_UV> в файле " + finfo.FullName + " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            row("SELECT_FLAG") = False
                        End If
                        StrValue = GetValueFromXML(finfo.FullName, "TIME_UV", FinfoValue)
                        If StrValue.Trim.Length > 0 Then
                            ' Time is kept as text after SetColonForDate; UpdateP788_ZAPROS later
                            ' slices it at fixed offsets 0, 3 and 6, so it depends on this value
                            ' having the HH:MM:SS layout.
                            If Common.CheckTimeHHMMSS(StrValue) Then
                                row("TIME_UV") = Common.SetColonForDate(StrValue)
                            Else
                                row("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <TIME_UV> в файле " + finfo.FullName + " не соответствует формату ЧЧ:ММ:СС.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            row("SELECT_FLAG") = False
                        End If
                        StrValue = GetValueFromXML(finfo.FullName, "SIZE_ARH", FinfoValue)
                        If StrValue.Trim.Length > 0 Then
                            ' Size stays a string; the CheckNumberOnly test is its only
                            ' validation.
                            If Common.CheckNumberOnly(StrValue) Then
                                row("SIZE_ARH") = CStr(StrValue)
                            Else
                                row("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <SIZE_ARH> в файле " + finfo.FullName + " не целочисленное.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            row("SELECT_FLAG") = False
                        End If
                        ' OPER and TEL_OPER are optional: a blank value neither unticks the row
                        ' nor counts in CheckFillCurRow.
                        StrValue = GetValueFromXML(finfo.FullName, "OPER", FinfoValue)
                        If StrValue.Trim.Length > 0 Then
                            row("OPER") = StrValue
                        End If
                        StrValue = GetValueFromXML(finfo.FullName, "TEL_OPER", FinfoValue)
                        If StrValue.Trim.Length > 0 Then
                            row("TEL_OPER") = StrValue
                        End If
                        ' A row from a file with a missing tag is discarded here even though its
                        ' fields were filled.
                        If FinfoValue Then
                            table.Rows.Add(row)
                        End If
                    End If
                End If
            Next

            GridDoc.TableStyles.Clear()

            ' The table is bound first and then replaced by its DefaultView once the filter is
            ' set; from here on the view is what the grid, GridDocCount and every row index refer
            ' to.
            GridDoc.DataSource = ds.Tables(0)
            dvGrid = ds.Tables(0).DefaultView

            ' Each non-empty bound adds one clause, joined by "and". With both archive bounds set
            ' the filter reads DATE_ARH >= 'begin' and DATE_ARH <= 'end', each bound converted to
            ' a date and written with ToString. Empty boxes add nothing, so with no bounds the
            ' filter is empty and every row is visible.
            If tbDATE_ARJ_BEG.Text.Trim.Length > 0 Then
                filter = " DATE_ARH >= '" + CDate(Common.Convert_DDdotMMdotYYYY_To_Date(tbDATE_ARJ_BEG.Text.Trim)).ToString + "'"
            End If
            If tbDATE_ARJ_END.Text.Trim.Length > 0 Then
                If filter.Trim.Length > 0 Then filter += "and "
                filter += " DATE_ARH <= '" + CDate(Common.Convert_DDdotMMdotYYYY_To_Date(tbDATE_ARJ_END.Text.Trim)).ToString + "'"
            End If
            If tbDATE_UV_BEG.Text.Trim.Length > 0 Then
                If filter.Trim.Length > 0 Then filter += "and "
                filter += " DATE_UV >= '" + CDate(Common.Convert_DDdotMMdotYYYY_To_Date(tbDATE_UV_BEG.Text.Trim)).ToString + "'"
            End If
            If tbDATE_UV_END.Text.Trim.Length > 0 Then
                If filter.Trim.Length > 0 Then filter += "and "
                filter += " DATE_UV <= '" + CDate(Common.Convert_DDdotMMdotYYYY_To_Date(tbDATE_UV_END.Text.Trim)).ToString + "'"
            End If

            dvGrid.RowFilter = filter

            GridDoc.DataSource = dvGrid

            ' ts outlives each call, so its count is zeroed and its styles cleared before
            ' restyling; otherwise duplicate column styles would pile up on every rescan.
            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = False
            ' The style makes the grid read-only, so ticks change only through code in
            ' GridDoc_Click and the select buttons, never by direct cell editing.
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ' MappingName must equal the DataTable name FILE_INFO for the grid to apply this style
            ' to the bound view.
            ts.MappingName = "FILE_INFO"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            ' The counter shows the current position over the visible rows. Current row index 2 of
            ' 12 rows gives "3 / 12", and an empty view gives "0 / 0"; GridDoc_CurrentCellChanged
            ' repeats the same expression.
            GridDocCount = dvGrid.Count
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

            Dim cs As ClsStyle4512U_UV
            ' Each pass creates one text style and one bool column, but only the one matching the
            ' column name is configured and added. The select gives each of the ten names its
            ' header, width and alignment.
            For i As Integer = 0 To ds.Tables(0).Columns.Count - 1
                cs = New ClsStyle4512U_UV
                ' Style4512U_UV receives STATUS_CHECK, the grid and the current colour flag;
                ' MnuColorOff_Click calls it again on each such style when the flag changes.
                cs.Style4512U_UV("STATUS_CHECK", GridDoc, Priz_Color)
                Dim dgbtextcolmn As New DataGridBoolColumn
                cs.ReadOnly = True
                cs.NullText = ""
                cs.Alignment = HorizontalAlignment.Left

                dgbtextcolmn.ReadOnly = False
                dgbtextcolmn.NullText = ""
                dgbtextcolmn.Alignment = HorizontalAlignment.Center
                dgbtextcolmn.AllowNull = False

                With ds.Tables(0)
                    Select Case .Columns.Item(i).ColumnName.Trim
                        Case "SELECT_FLAG"
                            dgbtextcolmn.HeaderText = "Принять" + vbNewLine + "уведомление"
                            dgbtextcolmn.MappingName = "SELECT_FLAG"
                            dgbtextcolmn.Width = 80
                            ts.GridColumnStyles.Add(dgbtextcolmn)
                            tsColumnsCount += 1
                        Case "FileName"
                            cs.HeaderText = "Имя" + vbNewLine + "файла" + vbNewLine + "с уведомлением"
                            cs.MappingName = "FileName"
                            cs.Width = 240
                            cs.Alignment = HorizontalAlignment.Left
                            ts.GridColumnStyles.Add(cs)
                            tsColumnsCount += 1
                        Case "ARH"
                            cs.HeaderText = "Имя" + vbNewLine + "архивного" + vbNewLine + "файла"
                            cs.MappingName = "ARH"
                            cs.Width = 240
                            cs.Alignment = HorizontalAlignment.Left
                            ts.GridColumnStyles.Add(cs)
                            tsColumnsCount += 1
                        Case "STATUS_CHECK"
                            cs.HeaderText = "Статус" + vbNewLine + "архивного" + vbNewLine + "файла"
                            cs.MappingName = "STATUS_CHECK"
                            cs.Width = 120
                            cs.Alignment = HorizontalAlignment.Left
                            ts.GridColumnStyles.Add(cs)
                            tsColumnsCount += 1
                        Case "DATE_ARH"
                            cs.HeaderText = "Дата" + vbNewLine + "формирования" + vbNewLine + "архивного файла"
                            cs.MappingName = "DATE_ARH"
                            cs.Width = 120
                            cs.Alignment = HorizontalAlignment.Center
                            ' The dd.MM.yyyy format affects display only; the stored values remain
                            ' DateTime.
                            cs.Format = "dd.MM.yyyy"
                            ts.GridColumnStyles.Add(cs)
                            tsColumnsCount += 1
                        Case "DATE_UV"
                            cs.HeaderText = "Дата" + vbNewLine + "формирования" + vbNewLine + "уведомления"
                            cs.MappingName = "DATE_UV"
                            cs.Width = 120
                            cs.Alignment = HorizontalAlignment.Center
                            cs.Format = "dd.MM.yyyy"
                            ts.GridColumnStyles.Add(cs)
                            tsColumnsCount += 1
                        Case "TIME_UV"
                            cs.HeaderText = "Время" + vbNewLine + "формирования" + vbNewLine + "уведомления"
                            cs.MappingName = "TIME_UV"
                            cs.Width = 120
                            cs.Alignment = HorizontalAlignment.Center
                            ts.GridColumnStyles.Add(cs)
                            tsColumnsCount += 1
                        Case "SIZE_ARH"
                            cs.HeaderText = "Размер" + vbNewLine + "архивного файла" + vbNewLine + "в байтах"
                            cs.MappingName = "SIZE_ARH"
                            cs.Width = 120
                            cs.Alignment = HorizontalAlignment.Center
                            ts.GridColumnStyles.Add(cs)
                            tsColumnsCount += 1
                        Case "OPER"
                            cs.HeaderText = "Идентификатор" + vbNewLine + "оператора"
                            cs.MappingName = "OPER"
                            cs.Width = 120
                            cs.Alignment = HorizontalAlignment.Left
                            ts.GridColumnStyles.Add(cs)
                            tsColumnsCount += 1
                        Case "TEL_OPER"
                            cs.HeaderText = "Телефон" + vbNewLine + "оператора"
                            cs.MappingName = "TEL_OPER"
                            cs.Width = 120
                            cs.Alignment = HorizontalAlignment.Left
                            ts.GridColumnStyles.Add(cs)
                            tsColumnsCount += 1
                    End Select
                End With
            Next
            ' The styles are cleared once more before ts is added, so exactly one table style is
            ' attached to the grid.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()
        Else
            GridDocCount = 0
            GridDoc.DataSource = Nothing
            Exit Sub
        End If

        ' The action buttons depend on the filtered count, so a directory whose files are all
        ' filtered out leaves them disabled.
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

        ' Audit users can browse and print but never save; SetFormEnabled applies the same rule
        ' again after a save.
        If BCCAS.Current.User.IsAUDIT = True Then
            btnSaveKvitok.Enabled = False
        End If

    End Sub

    ' Получаем значение Tag-a 
    Private Function GetValueFromXML(ByVal XmlFile As String, ByVal Tag As String, ByRef CheckXML As Boolean) As String

        ' Every requested tag causes a full parse of the file. Schema inference and a DataSet load
        ' come first, so any parse failure shows the exception, sets CheckXML False and returns an
        ' empty string. An XmlDocument load then serves the lookup.
        Dim XmlSet As New DataSet()
        Dim XmlDoc As New System.Xml.XmlDocument
        Dim node As Xml.XmlNode

        Dim StrValue As String

        GetValueFromXML = ""

        Try
            XmlSet.ReadXmlSchema(XmlFile)
            XmlSet.ReadXml(XmlFile)

            XmlDoc.Load(XmlFile)
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать XML-файл " + XmlFile + vbNewLine + ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            XmlSet.Clear()
            CheckXML = False
            Exit Function
        End Try

        With XmlDoc
            Try
                ' The tag must be a direct child of the root element UV, e.g. Tag "ARH" looks up
                ' UV/ARH. A missing node shows a message and sets CheckXML False, which makes
                ' FillGrid drop the row.
                node = .SelectSingleNode("UV/" + Tag)
                If node Is Nothing Then
                    MsgBox("Ошибка! Не найден тэг <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    CheckXML = False
                Else
                    ' For the six required tags an empty value shows a message but leaves CheckXML
                    ' unchanged and returns "", so FillGrid keeps the row but unticks it. Any
                    ' other tag, such as OPER or TEL_OPER, returns its trimmed text silently,
                    ' empty or not.
                    Select Case Tag
                        Case "REZ_ARH"
                            If node.InnerText.Trim.Length > 0 Then
                                GetValueFromXML = node.InnerText.Trim
                            Else
                                MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Case "DATE_ARH"
                            If node.InnerText.Trim.Length > 0 Then
                                StrValue = node.InnerText.Trim
                                ' Date values pass through Common.ChangeSepDateToDot before
                                ' FillGrid checks them as DD.MM.YYYY.
                                GetValueFromXML = Common.ChangeSepDateToDot(StrValue)
                            Else
                                MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Case "DATE_UV"
                            If node.InnerText.Trim.Length > 0 Then
                                StrValue = node.InnerText.Trim
                                GetValueFromXML = Common.ChangeSepDateToDot(StrValue)
                            Else
                                MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Case "TIME_UV"
                            If node.InnerText.Trim.Length > 0 Then
                                GetValueFromXML = node.InnerText.Trim
                            Else
                                MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Case "SIZE_ARH"
                            If node.InnerText.Trim.Length > 0 Then
                                GetValueFromXML = node.InnerText.Trim
                            Else
                                MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Case "ARH"
                            If node.InnerText.Trim.Length > 0 Then
                                GetValueFromXML = node.InnerText.Trim
                            Else
                                MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Case Else
                            GetValueFromXML = node.InnerText.Trim
                    End Select
                End If
            Catch ex As Exception
                ' An exception during the lookup is treated like a missing tag: CheckXML is set
                ' False and "" is returned.
                MsgBox("Ошибка! Невозможно прочитать выбранный XML-файл." + vbNewLine + ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                CheckXML = False
                Exit Function
            End Try
        End With

    End Function
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
    End Sub

    Private Sub GridDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.Click

        ' The click point is hit-tested against the grid; only clicks on a data row in column 0,
        ' the tick column, act.
        Dim pt As Point = GridDoc.PointToClient(Control.MousePosition)
        Dim hti As DataGrid.HitTestInfo = GridDoc.HitTest(pt)
        Dim msg As String = "В текущем уведомлении отсутствуют обязательные для заполнения поля:" + vbNewLine

        If hti.Row >= 0 And hti.Column = 0 Then
            ' The tick flips only when CheckFillCurRow finds every required cell filled, so an
            ' incomplete row can be neither ticked nor unticked by click. Otherwise msg, which
            ' already holds its heading, gains one line per missing field and is shown.
            If CheckFillCurRow(hti.Row, msg) Then
                GridDoc(hti.Row, 0) = Not CBool(GridDoc(hti.Row, 0))
            Else
                MsgBox(msg + vbNewLine + "Осуществить приём уведомления нельзя.", MsgBoxStyle.Exclamation, "Заполнение текущей записи")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Msg is ByRef and gets one line appended per missing field; the result is True only when all
    ''' six required fields are filled.
    ''' </summary>
    Private Function CheckFillCurRow(ByVal CurRow As Integer, ByRef Msg As String) As Boolean
        ' The result starts True and each failed test lowers it while still appending a line, so
        ' all missing fields are listed, not just the first. Each test uses ToString on the cell,
        ' so an unset DataTable value, which renders as an empty string, counts as missing.
        CheckFillCurRow = True
        If GridDoc(CurRow, getColNumberByName(ts, tsColumnsCount, "ARH")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg += "- Наименование архивного файла" + vbNewLine
        End If
        If GridDoc(CurRow, getColNumberByName(ts, tsColumnsCount, "DATE_ARH")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg += "- Дата формирования архивного файла" + vbNewLine
        End If
        If GridDoc(CurRow, getColNumberByName(ts, tsColumnsCount, "DATE_UV")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg += "- Дата формирования уведомления" + vbNewLine
        End If
        If GridDoc(CurRow, getColNumberByName(ts, tsColumnsCount, "TIME_UV")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg += "- Время формирования уведомления" + vbNewLine
        End If
        If GridDoc(CurRow, getColNumberByName(ts, tsColumnsCount, "SIZE_ARH")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg += "- Размер архивного файла в байтах" + vbNewLine
        End If
        If GridDoc(CurRow, getColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg += "- Статус архивного файла" + vbNewLine
        End If
    End Function

    Private Function UpdateP788_ZAPROS(ByRef CountOK As Integer) As Boolean
        Dim ds As New DataSet()
        Dim PathToKVITOK As String
        Dim PR_KVITOK As String = ""
        Dim DATE_F As Date
        Dim D_REPLY As Date
        Dim REPLY_TIME As String
        Dim PATH_To_NewDir As String = ""
        Dim FileName As String = ""

        ' Walks the visible rows by index. For each ticked row it derives the status code, the
        ' archive date and the reply timestamp, then calls SaveUV. On success it unticks the row
        ' and disposes of the file according to the chosen radio button. CountOK is ByRef and
        ' counted up from the caller's value, and the result is True only when every ticked row
        ' saved. The final FillGrid rescans the directory, dropping moved or deleted files and
        ' refreshing GridDocCount for SetFormEnabled.
        UpdateP788_ZAPROS = False

        Cursor.Current = Cursors.WaitCursor

        Dim i As Integer
        Dim CountSelect As Integer = 0
        For i = 0 To GridDocCount - 1
            ' Reads go through getColNumberByName while writes use index 0; both refer to
            ' SELECT_FLAG only because its style comes first in ts.
            If GridDoc(i, getColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then
                CountSelect += 1
                FileName = GridDoc(i, getColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim
                PathToKVITOK = tbPath.Text.Trim + "\" + FileName
                '0 - неизвестный статус (не принят и принят) - приведет к ошибке в хранимой процедуре
                '1 - Принят
                '2 - Не принят
                If GridDoc(i, getColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim = "принят" Then
                    PR_KVITOK = "1"
                Else
                    PR_KVITOK = "2"
                End If
                DATE_F = CDate(GridDoc(i, getColNumberByName(ts, tsColumnsCount, "DATE_ARH")))
                ' Only year, month and day are kept, so any time part in the cell is dropped
                ' before it reaches @DATE_F.
                DATE_F = New Date(Year(DATE_F), Month(DATE_F), DateAndTime.Day(DATE_F))
                D_REPLY = CDate(GridDoc(i, getColNumberByName(ts, tsColumnsCount, "DATE_UV")))
                REPLY_TIME = CStr(GridDoc(i, getColNumberByName(ts, tsColumnsCount, "TIME_UV")))
                ' The reply date is joined with the time text sliced at fixed offsets. "14:05:30"
                ' gives hour 14 from characters 0–1, minute 5 from 3–4 and second 30 from 6–7. A
                ' shorter or non-numeric text makes Substring or CInt throw.
                D_REPLY = New Date(Year(D_REPLY), Month(D_REPLY), DateAndTime.Day(D_REPLY), CInt(REPLY_TIME.ToString.Trim.Substring(0, 2)), _
                                      CInt(REPLY_TIME.ToString.Trim.Substring(3, 2)), CInt(REPLY_TIME.ToString.Trim.Substring(6, 2)))
                ' A failed SaveUV leaves the row ticked and the file in place, and the loop goes
                ' on to the next row.
                If SaveUV(PathToKVITOK, DATE_F, GridDoc(i, getColNumberByName(ts, tsColumnsCount, "ARH")).ToString.Trim, PR_KVITOK, D_REPLY) Then
                    CountOK += 1
                    ' Unticking at once keeps a row that has already been saved from being picked
                    ' again while the grid still shows it.
                    GridDoc(i, 0) = False
                    GridDoc.UnSelect(i)

                    ' Move mode targets a subfolder of the source directory named by
                    ' tbNewDirectory and creates it when absent. Any failure to create, copy or
                    ' delete shows the error and leaves the function at once with False.
                    If rbMoveKVIT.Checked = True Then
                        If tbNewDirectory.Text.Trim.Length > 0 Then
                            PATH_To_NewDir = tbPath.Text.Trim + "\" + tbNewDirectory.Text.Trim

                            If Not System.IO.Directory.Exists(PATH_To_NewDir) Then
                                Try
                                    ' Создаем папку, если ее еще не существует

                                    System.IO.Directory.CreateDirectory(PATH_To_NewDir)
                                Catch ex As Exception
                                    UpdateP788_ZAPROS = False
                                    Beep()
                                    MsgBox("Ошибка при создании каталога " + vbNewLine + PATH_To_NewDir + vbNewLine + vbNewLine + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                    Exit Function
                                End Try
                            End If
                        End If

                        ' Errors from this delete are ignored, so a target without such a file, or
                        ' one that cannot be removed, does not stop the move; FileCopy below
                        ' decides the outcome.
                        Try
                            ' Удаляем файл с уведомлением из нового полученного каталога, если он уже существует

                            Kill(PATH_To_NewDir + "\" + FileName)

                        Catch ex As Exception

                        End Try

                        ' The copy is made before the delete, so the source file is removed only
                        ' once a copy exists in the target.
                        Try
                            ' Перемещаем файл с уведомлением из старого в новый полученный каталог

                            FileCopy(PathToKVITOK, PATH_To_NewDir + "\" + FileName)

                        Catch ex As Exception
                            UpdateP788_ZAPROS = False
                            Beep()
                            MsgBox("Ошибка при копировании файла уведомления " + vbNewLine + _
                                    FileName + vbNewLine + _
                                    "из каталога " + tbPath.Text.Trim + vbNewLine + "в каталог   " + PATH_To_NewDir + vbNewLine + vbNewLine + _
                                    ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try

                        Try
                            ' Удаляем файл с уведомлением из старого полученного каталога

                            Kill(PathToKVITOK)

                        Catch ex As Exception
                            UpdateP788_ZAPROS = False
                            Beep()
                            MsgBox("Ошибка при удалении файла уведомления " + vbNewLine + _
                                    FileName + vbNewLine + _
                                    "из каталога " + tbPath.Text.Trim + vbNewLine + vbNewLine + _
                                    ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try

                    End If

                    ' Delete mode removes the file without keeping a copy; with neither mode
                    ' chosen the file stays where it is.
                    If rbDeleteKVIT.Checked = True Then
                        Try
                            ' Удаляем файл с уведомлением из старого полученного каталога

                            Kill(PathToKVITOK)

                        Catch ex As Exception
                            UpdateP788_ZAPROS = False
                            Beep()
                            MsgBox("Ошибка при удалении файла уведомления " + vbNewLine + _
                                    FileName + vbNewLine + _
                                    "из каталога " + tbPath.Text.Trim + vbNewLine + vbNewLine + _
                                    ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try
                    End If
                End If

                ' The progress text counts ticked rows reached so far, saved or not, against the
                ' total from Check; DoEvents lets the label repaint inside the loop.
                LbToolBar.Text = "Приём уведомлений: обработано " + CountSelect.ToString + " из " + intCountSelectKVITOK.ToString + " выбранных для приёма уведомлений"
                Application.DoEvents()
            End If
        Next

        LbToolBar.Text = ""

        Cursor.Current = Cursors.Default

        If CountOK = CountSelect Then UpdateP788_ZAPROS = True

        FillGrid(tbPath.Text)

    End Function

    Private Function SaveUV(ByVal sPathToKVITOK As String, ByVal dDATE_F As Date, ByVal sARJFILENAME As String, _
                            ByVal sPR_KVITOK As String, ByVal dD_REPLY As Date) As Boolean

        Dim ds As New DataSet()
        Dim RC As Integer
        Dim FileCont() As Byte = New Byte(0) {}

        Dim oCommand As SqlClient.SqlCommand

        SaveUV = False

        ' The existence check runs before the stream is opened, so OpenOrCreate below does not
        ' create a missing file here.
        If chkSaveKvitok.Checked Then
            If Not System.IO.File.Exists(sPathToKVITOK) Then
                Beep()
                MsgBox("Указанный файл " + sPathToKVITOK + vbNewLine + " с уведомлением не найден.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Function
            End If
            Dim finfo As New System.IO.FileStream(sPathToKVITOK.Trim, IO.FileMode.OpenOrCreate, IO.FileAccess.Read)
            ' The buffer is sized to the file's length, e.g. a 2048-byte file gives indices
            ' 0–2047, and is filled by a single Read.
            ReDim FileCont(finfo.Length - 1)
            Try
                ' Read data from the file into the byte array.
                finfo.Read(FileCont, 0, finfo.Length)
                ' Pass the file in the byte array.
            Catch ex As IO.IOException
                FileCont = Nothing
                MsgBox("Ошибка при чтении файла с уведомлением:" + vbNewLine + _
                       sPathToKVITOK.Trim + vbNewLine + _
                       ex.Message + vbNewLine + _
                       ex.Source.ToString, MsgBoxStyle.Exclamation, "Чтение файла с уведомлением.")
                Exit Function
            Finally
                ' The stream is closed in Finally on both the success path and the IOException
                ' path.
                finfo.Close()
            End Try
        End If

        Try
            gConString.Open()

            oCommand = New SqlClient.SqlCommand

            oCommand.CommandType = CommandType.StoredProcedure

            oCommand.CommandText = "P788_QUERY_ARJ_UPDATE_KVIT"
            oCommand.Connection = gConString

            ' @RC is declared as a 4-byte output parameter so the procedure's status code can be
            ' read back after ExecuteNonQuery.
            oCommand.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, _
                                                                10, 0, "", DataRowVersion.Current, Nothing))
            ' The bank and user identifiers come from the current application context, not from
            ' the notification file.
            oCommand.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
            oCommand.Parameters.Add(New SqlClient.SqlParameter("@DATE_F", CDate(dDATE_F)))
            oCommand.Parameters.Add(New SqlClient.SqlParameter("@ARJ_FILENAME", sARJFILENAME))
            oCommand.Parameters.Add(New SqlClient.SqlParameter("@PR_KVITOK", sPR_KVITOK))
            oCommand.Parameters.Add(New SqlClient.SqlParameter("@D_REPLY", CDate(dD_REPLY)))
            ' Only the file name, without its directory, is sent as @REPLY_FILENAME.
            oCommand.Parameters.Add(New SqlClient.SqlParameter("@REPLY_FILENAME", System.IO.Path.GetFileName(sPathToKVITOK.Trim)))
            If chkSaveKvitok.Checked Then
                oCommand.Parameters.Add(New SqlClient.SqlParameter("@REPLY", FileCont))
            End If
            oCommand.Parameters.Add(New SqlClient.SqlParameter("@UID", BCCAS.Current.User.UID))

            oCommand.ExecuteNonQuery()

            RC = oCommand.Parameters("@RC").Value

            ' Codes 10 and 15 get their own messages. Any other non-zero code returns False with
            ' no message, and exceptions are shown with their full text.
            Select Case RC
                Case 10
                    MsgBox("Ошибка при обновлении информации об архивном файле." + vbNewLine + _
                    "Обработка уведомления " + sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                Case 15
                    MsgBox("Архивный файл, ожидающий уведомления о принятии/непринятии - не найден в Журнале регистрации или не имеет статус «отправлен»." + vbNewLine + _
                        "Обработка уведомления " + sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                Case 0
                    SaveUV = True
            End Select
        Catch ex As Exception
            MsgBox("Ошибка при коррекции информации в таблице P788_QUERY_ARJ." + vbNewLine + _
                    ex.ToString, MsgBoxStyle.Exclamation, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Function

    ' Отключить форму после нажатия клавиши "Сохранить"
    Private Sub SetFormDisabled()
        ' Close is locked along with the inputs, so the form cannot be shut while the save loop is
        ' running; SetFormEnabled reverses every line here.
        gbKVITOK.Enabled = False
        GbContent.Enabled = False
        chkSaveKvitok.Enabled = False
        GbUslOtbora.Enabled = False
        GbADDForce.Enabled = False
        btnSaveKvitok.Enabled = False
        btnClose.Enabled = False
    End Sub

    ' Включить форму после нажатия клавиши "Сохранить"
    Private Sub SetFormEnabled()
        gbKVITOK.Enabled = True
        GbContent.Enabled = True
        chkSaveKvitok.Enabled = True
        GbUslOtbora.Enabled = True
        GbADDForce.Enabled = True
        ' Save comes back only when the rebuilt grid has rows and the user is not an auditor, the
        ' same rule FillGrid applies.
        btnSaveKvitok.Enabled = GridDocCount > 0 AndAlso Not BCCAS.Current.User.IsAUDIT
        btnClose.Enabled = True
    End Sub

    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click

        Dim i As Integer
        ' Ticks every visible row that passes CheckFillCurRow, and incomplete rows keep their
        ' current value. The empty string fills the ByRef message parameter, so the text built
        ' into it is discarded. The current row index is saved here and restored after the loop.
        Dim m As Integer = GridDoc.CurrentRowIndex

        For i = 0 To GridDocCount - 1
            If CheckFillCurRow(i, "") Then
                GridDoc(i, 0) = True
            End If
        Next i

        GridDoc.CurrentRowIndex = m

    End Sub

    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click

        Dim i As Integer
        ' Clears every visible row without any completeness check, then restores the current row
        ' index saved here.
        Dim m As Integer = GridDoc.CurrentRowIndex

        For i = 0 To GridDocCount - 1
            GridDoc(i, 0) = False
        Next i

        GridDoc.CurrentRowIndex = m

    End Sub

    Private Sub BtnFolderBrowserEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        ' A trailing backslash is removed, and the dialog starts at the current path only when
        ' Dir$ with the Directory attribute returns a name for it. Lookup errors are swallowed, so
        ' a bad path just opens the dialog at its default. A confirmed non-empty choice replaces
        ' the path and rescans at once with the current date filters, without CheckUslOtbora.
        Dim sPath As String = TbPath.Text.Trim

        If sPath.Length > 0 Then
            If sPath.Substring(sPath.Length - 1, 1) = "\" Then
                sPath = sPath.Substring(0, sPath.Length - 1)
            End If
            Try
                If Dir$(sPath, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = sPath
                End If
            Catch IOEx As Exception
            End Try
        End If

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso _
                FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
            TbPath.Text = FolderBrowserDialog1.SelectedPath
            FillGrid(TbPath.Text)
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        ' Clearing the four filters and then going through btnSelect_Click reruns CheckUslOtbora
        ' before rescanning, so a missing or invalid directory still blocks the refresh.
        tbDATE_ARJ_BEG.Text = ""
        tbDATE_ARJ_END.Text = ""
        tbDATE_UV_BEG.Text = ""
        tbDATE_UV_END.Text = ""

        btnSelect_Click(sender, e)

    End Sub

    Private Function CheckUslOtbora() As Boolean

        ' Checks the directory path first, then each date pair. When both ends of a pair are
        ' filled, the begin must not exceed the end as compared through FormatDateForEqual. The
        ' first failure beeps, shows a message, focuses the faulty control and returns False; a
        ' pair with only one end filled passes.
        CheckUslOtbora = False

        If tbPath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует путь к каталогу с уведомлениями о принятии/непринятии архивных файлов.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowser.Focus()
            Exit Function
        ElseIf Not System.IO.Directory.Exists(tbPath.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с уведомлениями о принятии/непринятии архивных файлов.", MsgBoxStyle.Exclamation, Me.Text)
            tbPath.Focus()
            Exit Function
        ElseIf tbDATE_ARJ_BEG.Text.Trim.Length <> 0 And tbDATE_ARJ_END.Text.Trim.Length <> 0 _
                    AndAlso (FormatDateForEqual(tbDATE_ARJ_BEG.Text) > FormatDateForEqual(tbDATE_ARJ_END.Text)) Then
            Beep()
            MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_ARJ_BEG.Focus()
            Exit Function
        ElseIf tbDATE_UV_BEG.Text.Trim.Length <> 0 And tbDATE_UV_END.Text.Trim.Length <> 0 _
                    AndAlso (FormatDateForEqual(tbDATE_UV_BEG.Text) > FormatDateForEqual(tbDATE_UV_END.Text)) Then
            Beep()
            MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_UV_BEG.Focus()
            Exit Function
        Else
            CheckUslOtbora = True
        End If

    End Function
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        If CheckUslOtbora() Then FillGrid(tbPath.Text)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim FileNameVP As String
        ' The current row's file name is joined to the directory path, and the full path, the form
        ' handle and False are handed to ShowByViewerFromReestr; a blank name does nothing.
        If GridDoc(GridDoc.CurrentRowIndex, getColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim.Length > 0 Then
            FileNameVP = tbPath.Text.Trim + "\" + GridDoc(GridDoc.CurrentRowIndex, getColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim
            ShowByViewerFromReestr(FileNameVP, Me.Handle, False)
        End If
    End Sub

    Private Sub CntMnu788P_ZAPROS_ARJ_KVIT_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CntMnu788P_ZAPROS_ARJ_KVIT.Popup
        ' The menu items copy the buttons' enabled state at the moment the menu opens, and the
        ' colour item's caption follows Priz_Color.
        MnuPrint.Enabled = btnPrint.Enabled
        MnuSaveKvitok.Enabled = btnSaveKvitok.Enabled
        MnuColor.Enabled = True
        If Not Priz_Color Then MnuColorOff.Text = "Включить" Else MnuColorOff.Text = "Отключить"
    End Sub

    Private Sub MnuShowLeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuShowLeg.Click
        Dim LegForm As New FrmLegenda4512U_KVIT
        LegForm.ShowDialog()
    End Sub

    Private Sub MnuColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        Priz_Color = Not Priz_Color
        ' The column styles keep the flag they were built with, so each gets the new one.
        For Each cs As DataGridColumnStyle In ts.GridColumnStyles
            If TypeOf cs Is ClsStyle4512U_UV Then CType(cs, ClsStyle4512U_UV).Style4512U_UV("STATUS_CHECK", GridDoc, Priz_Color)
        Next
        GridDoc.Refresh()
    End Sub

    Private Sub rbMoveKVIT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbMoveKVIT.CheckedChanged
        ' Only move mode needs a folder name. The box is enabled with it, gets today's date
        ' formatted dd.MM.yyyy when empty, and is blanked when another mode is picked, so Check's
        ' blank-name test applies only in move mode.
        tbNewDirectory.Enabled = rbMoveKVIT.Checked
        If rbMoveKVIT.Checked And tbNewDirectory.Text.Trim.Length = 0 Then Me.tbNewDirectory.Text = Format(Date.Now, "dd.MM.yyyy")
        If Not rbMoveKVIT.Checked Then Me.tbNewDirectory.Text = ""
    End Sub

    Private Sub tbNewDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        ' Every edit of the folder name box is passed to FiltrFileName.
        FiltrFileName(Me.tbNewDirectory)
    End Sub

    Private Sub tbD_ES_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_ARJ_BEG.KeyDown
        ' Enter is marked handled and moves focus to the next control in tab order; the two
        ' archive-date boxes and the first reply-date box behave the same way.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_ES_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_END.TextChanged
        ' Each date box passes every edit to FiltrInputDate, and on losing focus calls
        ' FormatInputDate with True.
        FiltrInputDate(Me.tbDATE_ARJ_END)
    End Sub

    Private Sub tbD_ES_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_ARJ_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_REPLY_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_UV_BEG.TextChanged
        FiltrInputDate(Me.tbDATE_UV_BEG)
    End Sub

    Private Sub tbD_REPLY_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_UV_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_REPLY_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_UV_END.KeyDown
        ' The last date box sends Enter back to tbDATE_ARJ_BEG instead of moving on, closing the
        ' input loop.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_ARJ_BEG.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub tbD_REPLY_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_UV_END.TextChanged
        FiltrInputDate(Me.tbDATE_UV_END)
    End Sub

    Private Sub tbD_ES_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_BEG.TextChanged
        FiltrInputDate(Me.tbDATE_ARJ_BEG)
    End Sub

    Private Sub tbD_ES_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_BEG.LostFocus
        FormatInputDate(Me.tbDATE_ARJ_BEG, True)
    End Sub
    Private Sub tbD_ES_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_END.LostFocus
        FormatInputDate(Me.tbDATE_ARJ_END, True)
    End Sub

    Private Sub tbD_REPLY_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_UV_BEG.LostFocus
        FormatInputDate(Me.tbDATE_UV_BEG, True)
    End Sub
    Private Sub tbD_REPLY_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_UV_END.LostFocus
        FormatInputDate(Me.tbDATE_UV_END, True)
    End Sub

    Private Sub chkSaveKvitok_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSaveKvitok.KeyDown
        ' Enter on the save option also returns focus to the first date box.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_ARJ_BEG.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub MnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrint.Click
        ' The menu items reuse the buttons' handlers through PerformClick; the popup handler has
        ' already matched their enabled state to the buttons.
        btnPrint.PerformClick()
    End Sub

    Private Sub MnuSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveKvitok.Click
        btnSaveKvitok.PerformClick()
    End Sub
End Class

' Scans a chosen folder for XML notification files whose names start with "UVPSKR", checks the
' tags in each file and lists them in GridDoc with a tick box per row. FillGrid builds a fresh
' in-memory table and filters it through a DataView by two date ranges. It then rebuilds the table
' style ts; the column order of ts, counted by tsColumnsCount, is what GetColNumberByName and the
' column-0 tick logic depend on. When the user accepts, Check counts the ticked rows,
' UpdateU4512_ESKR walks them and calls SaveUV to record each one through a stored procedure, then
' moves or deletes the file and rescans the folder. GridDocCount holds the filtered row count and
' bounds every row loop, so FillGrid must run before any of those loops.
Imports System.Data.SqlClient
Imports System.IO

Public Class Frm4512U_ESKR_ARJ_KVIT
    ''' <summary>
    ''' One table style object is reused for every refill; FillGrid clears its column styles and
    ''' adds them again, so it always describes the current grid layout.
    ''' </summary>
    Private ts As New DataGridTableStyle
    ''' <summary>
    ''' Number of column styles added to ts by the last FillGrid; passed with ts to
    ''' GetColNumberByName to turn a column name into a grid column index.
    ''' </summary>
    Private tsColumnsCount As Integer = 0

    ''' <summary>
    ''' Row count of the filtered view after the last FillGrid, not of the whole table: if twelve
    ''' files are read and five pass the date filter, this is 5. FillGrid resets it to 0 on entry.
    ''' </summary>
    Private GridDocCount As Integer = 0

    ''' <summary>
    ''' Set by Check and reused by UpdateU4512_ESKR's progress text and by the partial-success
    ''' message in btnSaveKvitok_Click.
    ''' </summary>
    Private intCountSelectKVITOK As Integer
    ''' <summary>
    ''' Passed to ClsStyle4512U_UV.Style4512U_UV for each column FillGrid builds; flipped by
    ''' MnuColorOff_Click, and its value decides the context-menu caption (enable/disable).
    ''' </summary>
    Private Priz_Color As Boolean = True

    ''' <summary>
    ''' Starts from the stored path gPathToESK4512U_UVED. An empty path fills nothing; a path to a
    ''' missing folder shows a warning and leaves the action buttons disabled.
    ''' </summary>
    Private Sub Frm4512_KVIT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Priz_Color = True

        TbPath.Text = gPathToESK4512U_UVED.Trim

        If TbPath.Text.Length > 0 Then
            ' One trailing backslash is stripped, because every later path is built as TbPath.Text
            ' + "\" + name; a path ending in "\" would otherwise produce a doubled separator.
            If TbPath.Text.Substring(TbPath.Text.Length - 1, 1) = "\" Then
                TbPath.Text = TbPath.Text.Substring(0, TbPath.Text.Length - 1)
            End If
            If Not Directory.Exists(TbPath.Text) Then
                MsgBox("Указан не существующий путь к каталогу с уведомлениями о принятии/непринятии архивных файлов.", MsgBoxStyle.Exclamation, Me.Text)
                btnSelectAll.Enabled = False
                btnUnSelectAll.Enabled = False
                btnPrint.Enabled = False
                btnSaveKvitok.Enabled = False
            Else
                FillGrid(TbPath.Text)
            End If
        End If
        ' Setting Checked raises rbMoveKVIT_CheckedChanged only if the button was not already
        ' checked. When it is raised, the handler enables tbNewDirectory and fills in today's date
        ' as the folder name.
        chkSaveKvitok.Checked = True
        rbMoveKVIT.Checked = True

        tbDATE_ARJ_BEG.Focus()
        Call SetLabelsBold(Me)
    End Sub
    ''' <summary>
    ''' The form is locked while UpdateU4512_ESKR runs, because that loop calls Application.DoEvents
    ''' and would otherwise let further clicks through. CountOK comes back by reference, so on
    ''' partial success the message can report, for example, 4 of 5 selected notifications.
    ''' </summary>
    Private Sub btnSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveKvitok.Click
        Dim CountOK As Integer = 0

        If Check() Then
            Call SetFormDisabled()
            If UpdateU4512_ESKR(CountOK) Then
                MsgBox("Приём уведомлений осуществлён успешно.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Приём уведомлений осуществлён, успешно обработано " + CountOK.ToString + " из " + intCountSelectKVITOK.ToString + " выбранных уведомлений.", MsgBoxStyle.Information, Me.Text)

            End If
            Call SetFormEnabled()
        End If
    End Sub
#Region "Check-BeforeSENDorSAVE-KVITOK"

    ''' <summary>
    ''' Returns True only when at least one row is ticked and, in move mode, a target folder name is
    ''' present. The loop covers the first GridDocCount grid rows, which are the rows of the
    ''' filtered view, so rows hidden by the date filter are never counted.
    ''' </summary>
    Private Function Check() As Boolean
        Dim i As Integer
        Dim CountSelect As Integer = 0
        Check = False
        With GridDoc
            For i = 0 To GridDocCount - 1
                If .Item(i, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then
                    CountSelect = CountSelect + 1
                End If
            Next
        End With

        ' Kept in a field so the progress text and the final message in btnSaveKvitok_Click can
        ' show the total.
        intCountSelectKVITOK = CountSelect

        If intCountSelectKVITOK = 0 Then
            Beep()
            MsgBox("В списке не выбрано ни одной уведомление.", MsgBoxStyle.Exclamation, Me.Text)
            GridDoc.Focus()
            Exit Function
        Else

            ' Only the move option needs a target folder name; deleting or leaving the files does
            ' not.
            If rbMoveKVIT.Checked Then
                If tbNewDirectory.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Me.Text)
                    tbNewDirectory.Focus()
                    Exit Function
                End If
            End If

        End If

        Check = True

    End Function

#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Each call discards the previous data and builds a new DataSet holding one table named
    ''' "FILE_INFO"; that name must match ts.MappingName for the style to apply. An empty path
    ''' unbinds the grid and returns with the buttons left disabled.
    ''' </summary>
    Private Sub FillGrid(ByVal strDirPath As String)
        Dim dSET As New DataSet()
        Dim dT As New DataTable("FILE_INFO")


        Dim dC As DataColumn

        Dim dR As DataRow

        Dim strWhere As String = ""

        Dim dv As New DataView()

        ' The buttons are disabled first so that every exit path leaves them off unless the final
        ' check finds rows to show.
        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        btnSaveKvitok.Enabled = False
        btnPrint.Enabled = False
        LbCount.Text = ""

        GridDocCount = 0

        If strDirPath.Trim.Length > 0 Then

            ' SELECT_FLAG is added first, so it becomes column 0 of the grid; GridDoc_Click, the
            ' select/unselect handlers and UpdateU4512_ESKR write column 0 directly.
            dC = New DataColumn
            dC.DataType = System.Type.GetType("System.Boolean")
            dC.ColumnName = "SELECT_FLAG"
            dC.AutoIncrement = False
            dC.Caption = "SELECT_FLAG"
            dC.ReadOnly = False
            dC.Unique = False
            dT.Columns.Add(dC)

            dC = New DataColumn
            dC.DataType = System.Type.GetType("System.String")
            dC.ColumnName = "FileName"
            dC.AutoIncrement = False
            dC.Caption = "FileName"
            dC.ReadOnly = False
            dC.Unique = False
            dT.Columns.Add(dC)


            dC = New DataColumn
            dC.DataType = System.Type.GetType("System.String")
            dC.ColumnName = "ARH"
            dC.AutoIncrement = False
            dC.Caption = "ARH"
            dC.ReadOnly = False
            dC.Unique = False
            dT.Columns.Add(dC)

            dC = New DataColumn
            dC.DataType = System.Type.GetType("System.String")
            dC.ColumnName = "STATUS_CHECK"
            dC.AutoIncrement = False
            dC.Caption = "STATUS_CHECK"
            dC.ReadOnly = False
            dC.Unique = False
            dT.Columns.Add(dC)

            ' The two date columns are typed DateTime so that the RowFilter built below compares
            ' dates rather than text.
            dC = New DataColumn
            dC.DataType = System.Type.GetType("System.DateTime")
            dC.ColumnName = "DATE_ARH"
            dC.AutoIncrement = False
            dC.Caption = "DATE_ARH"
            dC.ReadOnly = False
            dC.Unique = False
            dT.Columns.Add(dC)

            dC = New DataColumn
            dC.DataType = System.Type.GetType("System.DateTime")
            dC.ColumnName = "DATE_UV"
            dC.AutoIncrement = False
            dC.Caption = "DATE_UV"
            dC.ReadOnly = False
            dC.Unique = False
            dT.Columns.Add(dC)


            ' TIME_UV stays a string; UpdateU4512_ESKR later slices it by position into hours,
            ' minutes and seconds.
            dC = New DataColumn
            dC.DataType = System.Type.GetType("System.String")
            dC.ColumnName = "TIME_UV"
            dC.AutoIncrement = False
            dC.Caption = "TIME_UV"
            dC.ReadOnly = False
            dC.Unique = False
            dT.Columns.Add(dC)

            ' SIZE_ARH is kept as text; FillGrid only checks that it passes CheckNumberOnly.
            dC = New DataColumn
            dC.DataType = System.Type.GetType("System.String")
            dC.ColumnName = "SIZE_ARH"
            dC.AutoIncrement = False
            dC.Caption = "SIZE_ARH"
            dC.ReadOnly = False
            dC.Unique = False
            dT.Columns.Add(dC)

            dC = New DataColumn
            dC.DataType = System.Type.GetType("System.String")
            dC.ColumnName = "OPER"
            dC.AutoIncrement = False
            dC.Caption = "OPER"
            dC.ReadOnly = False
            dC.Unique = False
            dT.Columns.Add(dC)

            dC = New DataColumn
            dC.DataType = System.Type.GetType("System.String")
            dC.ColumnName = "TEL_OPER"
            dC.AutoIncrement = False
            dC.Caption = "TEL_OPER"
            dC.ReadOnly = False
            dC.Unique = False
            dT.Columns.Add(dC)


            dSET.Tables.Add(dT)

            Dim dirINFO As New DirectoryInfo(strDirPath)
            Dim FileINFO As FileInfo
            Dim bolCheckXML As Boolean
            ' Counts the rows accepted in the file loop; the same variable is reused later as the
            ' column loop index.
            Dim i As Integer = -1
            Dim strTMP As String = ""
            ' Once the user answers No to the read-error prompt, later unreadable files are
            ' skipped without asking.
            Dim bolCancelShow As Boolean = False

            For Each FileINFO In dirINFO.GetFiles
                ' Only file names starting with "UVPSKR" after trimming are considered; the
                ' ordinal comparison is case-sensitive.
                If FileINFO.Name.ToString.Trim.StartsWith("UVPSKR", StringComparison.Ordinal) Then
                    bolCheckXML = False
                    Try
                        ' A trial load into a throwaway DataSet; any exception means the file is
                        ' not listed at all.
                        Dim dSET_TEMP As New DataSet
                        dSET_TEMP.ReadXml(FileINFO.FullName)
                        bolCheckXML = True
                    Catch ex As Exception
                        If Not bolCancelShow Then
                            ' Yes keeps scanning and asks again at the next bad file, No keeps
                            ' scanning silently, and Cancel stops the scan, keeping the rows
                            ' already added.
                            Select Case MessageBox.Show("Ошибка! Невозможно прочитать XML-файл уведомления" + vbCrLf + FileINFO.Name + vbCrLf + "Возможно, XML-файл уведомления поврежден или содержит КА (код аутентификации)." + vbCrLf + "В этом случае проведите процедуру аутентификации уведомления c помощью СКЗИ." & vbCrLf & vbCrLf & "Продолжить формировать сообщения о неудачных попытках чтения XML-файлов?", Me.Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                                Case Windows.Forms.DialogResult.Yes

                                Case Windows.Forms.DialogResult.No
                                    bolCancelShow = True
                                Case Windows.Forms.DialogResult.Cancel
                                    Exit For
                            End Select
                        End If
                    End Try
                    ' Each tag below is read by a separate GetValueFromXML call, and each call
                    ' reloads the file. A missing tag or a read failure sets bolCheckXML to False,
                    ' which drops the row at the end. A blank required value returns "" without
                    ' clearing bolCheckXML, so that row is still listed but unticked.
                    If bolCheckXML Then
                        i = i + 1
                        dR = dT.NewRow
                        ' A row starts ticked; any missing or invalid required value below unticks
                        ' it, so only complete rows are preselected.
                        dR.Item("SELECT_FLAG") = True
                        dR.Item("FileName") = FileINFO.Name.ToString.Trim
                        strTMP = GetValueFromXML(FileINFO.FullName, "ARH", bolCheckXML)
                        If strTMP.Trim.Length > 0 Then
                            dR.Item("ARH") = strTMP
                        Else
                            dR.Item("SELECT_FLAG") = False
                        End If

                        strTMP = GetValueFromXML(FileINFO.FullName, "REZ_ARH", bolCheckXML)
                        If strTMP.Trim.Length > 0 Then
                            dR.Item("STATUS_CHECK") = strTMP
                        Else
                            dR.Item("SELECT_FLAG") = False
                        End If

                        ' The date text is returned by GetValueFromXML after ChangeSepDateToDot.
                        ' Here it must pass CheckDatDDMMYYYY before conversion to a Date. On
                        ' failure the row stays listed, unticked, with an empty date cell.
                        strTMP = GetValueFromXML(FileINFO.FullName, "DATE_ARH", bolCheckXML)

                        If strTMP.Trim.Length > 0 Then
                            If CheckDatDDMMYYYY(strTMP) Then
                                dR.Item("DATE_ARH") = Convert_DDdotMMdotYYYY_To_Date(SetDotForDate(strTMP))
                            Else
                                dR.Item("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <" + "DATE_ARH" + "> в файле " + FileINFO.FullName + " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")

                            End If
                        Else
                            dR.Item("SELECT_FLAG") = False
                        End If

                        strTMP = GetValueFromXML(FileINFO.FullName, "DATE_UV", bolCheckXML)

                        If strTMP.Trim.Length > 0 Then
                            If CheckDatDDMMYYYY(strTMP) Then
                                dR.Item("DATE_UV") = Convert_DDdotMMdotYYYY_To_Date(SetDotForDate(strTMP))
                            Else
                                dR.Item("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <" + "DATE_UV" + "> в файле " + FileINFO.FullName + " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")

                            End If
                        Else
                            dR.Item("SELECT_FLAG") = False
                        End If


                        ' UpdateU4512_ESKR later reads positions 0, 3 and 6 of the stored text, so
                        ' "14:05:30" becomes hour 14, minute 5, second 30; only values passing
                        ' CheckTimeHHMMSS and SetColonForDate are stored.
                        strTMP = GetValueFromXML(FileINFO.FullName, "TIME_UV", bolCheckXML)
                        If strTMP.Trim.Length > 0 Then
                            If CheckTimeHHMMSS(strTMP) Then
                                dR.Item("TIME_UV") = SetColonForDate(strTMP)
                            Else
                                dR.Item("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <" + "TIME_UV" + "> в файле " + FileINFO.FullName + " не соответствует формату ЧЧ:ММ:СС.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")

                            End If
                        Else
                            dR.Item("SELECT_FLAG") = False
                        End If


                        ' A size that fails CheckNumberOnly unticks the row and leaves the cell
                        ' empty, which also blocks manual ticking through CheckFillCurRow.
                        strTMP = GetValueFromXML(FileINFO.FullName, "SIZE_ARH", bolCheckXML)
                        If strTMP.Trim.Length > 0 Then
                            If CheckNumberOnly(strTMP) Then
                                dR.Item("SIZE_ARH") = strTMP
                            Else
                                dR.Item("SELECT_FLAG") = False
                                MsgBox("Ошибка! Значение в тэге <" + "SIZE_ARH" + "> в файле " + FileINFO.FullName + " не целочисленное.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            End If
                        Else
                            dR.Item("SELECT_FLAG") = False
                        End If

                        ' OPER and TEL_OPER are optional: a blank value neither unticks the row
                        ' nor shows a message.
                        strTMP = GetValueFromXML(FileINFO.FullName, "OPER", bolCheckXML)
                        If strTMP.Trim.Length > 0 Then

                            dR.Item("OPER") = strTMP
                        End If

                        strTMP = GetValueFromXML(FileINFO.FullName, "TEL_OPER", bolCheckXML)
                        If strTMP.Trim.Length > 0 Then
                            dR.Item("TEL_OPER") = strTMP
                        End If

                        ' bolCheckXML is still True here only if no GetValueFromXML call failed to
                        ' load the file or find a tag.
                        If bolCheckXML Then
                            dT.Rows.Add(dR)
                        End If
                    End If
                End If
            Next

            '---------------------------------------------------------------------------
            GridDoc.TableStyles.Clear()
            GridDoc.DataSource = dSET.Tables(0)
            dv = dSET.Tables(0).DefaultView
            ' Each non-empty date box adds one inclusive bound, with the date converted by
            ' Convert_DDdotMMdotYYYY_To_Date and written with Date.ToString. Clauses are joined
            ' with "and"; with all four boxes empty the filter is empty and every row is shown.
            If tbDATE_ARJ_BEG.Text.Trim.Length > 0 Then
                strWhere = strWhere + " DATE_ARH >= '" + Convert_DDdotMMdotYYYY_To_Date(tbDATE_ARJ_BEG.Text.Trim).ToString + "'"
            End If

            If tbDATE_ARJ_END.Text.Trim.Length > 0 Then
                If strWhere.Trim.Length > 0 Then
                    strWhere = strWhere + "and "
                End If
                strWhere = strWhere + " DATE_ARH <= '" + Convert_DDdotMMdotYYYY_To_Date(tbDATE_ARJ_END.Text.Trim).ToString + "'"
            End If

            If tbDATE_UV_BEG.Text.Trim.Length > 0 Then
                If strWhere.Trim.Length > 0 Then
                    strWhere = strWhere + "and "
                End If
                strWhere = strWhere + " DATE_UV >= '" + Convert_DDdotMMdotYYYY_To_Date(tbDATE_UV_BEG.Text.Trim).ToString + "'"
            End If

            If tbDATE_UV_END.Text.Trim.Length > 0 Then
                If strWhere.Trim.Length > 0 Then
                    strWhere = strWhere + "and "
                End If
                strWhere = strWhere + " DATE_UV <= '" + Convert_DDdotMMdotYYYY_To_Date(tbDATE_UV_END.Text.Trim).ToString + "'"
            End If

            dv.RowFilter = strWhere
            GridDoc.DataSource = dv


            ' The column styles and their count are reset so that repeated FillGrid calls do not
            ' pile up duplicate styles.
            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()

            ts.AllowSorting = False
            ts.ReadOnly = True

            ts.ColumnHeadersVisible = True
            ' Must equal the table name "FILE_INFO"; the grid applies a table style only when its
            ' mapping name matches the bound table.
            ts.MappingName = "FILE_INFO"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            ' Taken from the view, because every later row loop indexes grid rows, which are the
            ' filtered view's rows.
            GridDocCount = dv.Count

            ' The label shows "current / total", for example "1 / 5", or "0 / 0" when the filter
            ' leaves nothing.
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

            'MAIN-GRID

            For i = 0 To dSET.Tables(0).Columns.Count - 1

                ' Each pass builds both a text-style column and a bool column, but the Select Case
                ' adds only the one that fits the current column name. Styles are added in the
                ' table's column order, so a style's position equals the column's position in
                ' FILE_INFO.
                Dim ncolname As New ClsStyle4512U_UV()
                Dim c1 As DataGridBoolColumn
                ncolname.Style4512U_UV("STATUS_CHECK", GridDoc, Priz_Color)
                c1 = New DataGridBoolColumn
                ncolname.ReadOnly = True
                ncolname.NullText = ""
                ncolname.Alignment = HorizontalAlignment.Left


                c1.ReadOnly = False
                c1.NullText = ""
                c1.Alignment = HorizontalAlignment.Center
                ' With nulls disallowed, the tick box has only two states, matching the True/False
                ' values FillGrid and the handlers write.
                c1.AllowNull = False

                Select Case dSET.Tables(0).Columns(i).ColumnName.Trim
                    Case "SELECT_FLAG"
                        c1.HeaderText = "Принять" + vbCrLf + "уведомление"
                        c1.MappingName = "SELECT_FLAG"
                        c1.Width = 80
                        ts.GridColumnStyles.Add(c1)
                        tsColumnsCount += 1
                    Case "FileName"
                        ncolname.HeaderText = "Имя" + vbCrLf + "файла" + vbCrLf + "с уведомлением"
                        ncolname.MappingName = "FileName"
                        ncolname.Width = 240
                        ncolname.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ncolname)
                        tsColumnsCount += 1

                    Case "ARH"
                        ncolname.HeaderText = "Имя" + vbCrLf + "архивного" + vbCrLf + "файла"
                        ncolname.MappingName = "ARH"
                        ncolname.Width = 240
                        ncolname.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ncolname)
                        tsColumnsCount += 1

                    Case "STATUS_CHECK"
                        ncolname.HeaderText = "Статус" + vbCrLf + "архивного" + vbCrLf + "файла"
                        ncolname.MappingName = "STATUS_CHECK"
                        ncolname.Width = 120
                        ncolname.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ncolname)
                        tsColumnsCount += 1

                    Case "DATE_ARH"
                        ncolname.HeaderText = "Дата" + vbCrLf + "формирования" + vbCrLf + "архивного файла"
                        ncolname.MappingName = "DATE_ARH"
                        ncolname.Width = 120
                        ncolname.Alignment = HorizontalAlignment.Center
                        ' Both date columns are shown as day.month.year, the same layout the
                        ' filter boxes use.
                        ncolname.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(ncolname)
                        tsColumnsCount += 1

                    Case "DATE_UV"
                        ncolname.HeaderText = "Дата" + vbCrLf + "формирования" + vbCrLf + "уведомления"
                        ncolname.MappingName = "DATE_UV"
                        ncolname.Width = 120
                        ncolname.Alignment = HorizontalAlignment.Center
                        ncolname.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(ncolname)
                        tsColumnsCount += 1

                    Case "TIME_UV"
                        ncolname.HeaderText = "Время" + vbCrLf + "формирования" + vbCrLf + "уведомления"
                        ncolname.MappingName = "TIME_UV"
                        ncolname.Width = 120
                        ncolname.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ncolname)
                        tsColumnsCount += 1
                    Case "SIZE_ARH"
                        ncolname.HeaderText = "Размер" + vbCrLf + "архивного файла" + vbCrLf + "в байтах"
                        ncolname.MappingName = "SIZE_ARH"
                        ncolname.Width = 120
                        ncolname.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ncolname)
                        tsColumnsCount += 1
                    Case "OPER"
                        ncolname.HeaderText = "Идентификатор" + vbCrLf + "оператора"
                        ncolname.MappingName = "OPER"
                        ncolname.Width = 120
                        ncolname.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ncolname)
                        tsColumnsCount += 1
                    Case "TEL_OPER"
                        ncolname.HeaderText = "Телефон" + vbCrLf + "оператора"
                        ncolname.MappingName = "TEL_OPER"
                        ncolname.Width = 120
                        ncolname.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ncolname)
                        tsColumnsCount += 1
                End Select
            Next

            ' Clearing first keeps the same ts object from being added to TableStyles twice.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()

        Else
            ' Reached only for an empty path: the grid is unbound and the buttons stay disabled
            ' from the top of the method.
            GridDocCount = 0
            GridDoc.DataSource = Nothing
            Exit Sub

        End If


        ' Buttons are enabled only when the filtered view, not the raw table, has rows.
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

        ' For a user whose BCCAS.Current.User.IsAUDIT is set, saving stays disabled even with rows
        ' present; the context menu follows because its item mirrors this button.
        If BCCAS.Current.User.IsAUDIT Then btnSaveKvitok.Enabled = False

    End Sub

#Region "XML_tools"

    ''' <summary>
    ''' Loads the file three ways: schema, DataSet data and XmlDocument. Any failure shows the
    ''' error, sets CheckXML to False and returns "". The parameter is only ever set to False, never
    ''' back to True, so the caller's flag keeps a failure across all its calls for one file.
    ''' </summary>
    Private Function GetValueFromXML(ByVal XmlFile As String, ByVal Tag As String, ByRef CheckXML As Boolean) As String
        Dim tmpDST As New DataSet

        Dim dc As New Xml.XmlDocument
        Dim xdNode As Xml.XmlNode
        Dim strValue As String
        GetValueFromXML = ""

        Try
            tmpDST.ReadXmlSchema(XmlFile)
            tmpDST.ReadXml(XmlFile)
            dc.Load(XmlFile)

        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать XML-файл " & XmlFile + vbCrLf + ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            tmpDST.Clear()
            CheckXML = False
            Exit Function
        End Try
        Try
            ' The path is relative to the document node, so "UV/ARH" matches an ARH element
            ' directly under a root element named UV; a missing element gives Nothing, not an
            ' exception.
            xdNode = dc.SelectSingleNode("UV/" + Tag)
            If xdNode Is Nothing Then
                MsgBox("Ошибка! Не найден тэг <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                CheckXML = False
            Else
                ' Required tags with blank text show a message and return "", but leave CheckXML
                ' unchanged; FillGrid then unticks the row. Tags not listed here, such as OPER and
                ' TEL_OPER, return their trimmed text with no message even when blank.
                Select Case Tag
                    Case "REZ_ARH"
                        If xdNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = xdNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    ' Date values pass through ChangeSepDateToDot before being returned; FillGrid
                    ' then validates the result.
                    Case "DATE_ARH"
                        If xdNode.InnerText.Trim.Length > 0 Then
                            strValue = xdNode.InnerText.Trim
                            GetValueFromXML = ChangeSepDateToDot(strValue)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "DATE_UV"
                        If xdNode.InnerText.Trim.Length > 0 Then
                            strValue = xdNode.InnerText.Trim
                            GetValueFromXML = ChangeSepDateToDot(strValue)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "TIME_UV"
                        If xdNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = xdNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "SIZE_ARH"
                        If xdNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = xdNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "ARH"
                        If xdNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = xdNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" + Tag + "> в файле " + XmlFile + ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case Else
                        GetValueFromXML = xdNode.InnerText.Trim
                End Select

            End If

        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать выбранный XML-файл." + vbCrLf + ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            CheckXML = False
            Exit Function
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Keeps the "current / total" label in step as the user moves through rows.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
    End Sub

    ''' <summary>
    ''' Turns the mouse position into grid coordinates and toggles the tick only for a click in
    ''' column 0 on a data row. Header and blank areas give a row below zero and are ignored. A row
    ''' missing required fields is never toggled; a message lists the fields instead.
    ''' </summary>
    Private Sub GridDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.Click

        Dim pt As Point = GridDoc.PointToClient(System.Windows.Forms.Control.MousePosition)
        Dim _HitTestInfo As DataGrid.HitTestInfo
        Dim _strMSG As String = "В текущем уведомлении отсутствуют обязательные для заполнения поля:" + vbCrLf
        Dim bolCheckFill As Boolean
        _HitTestInfo = GridDoc.HitTest(pt)

        If _HitTestInfo.Row >= 0 And _HitTestInfo.Column = 0 Then
            bolCheckFill = CheckFillCurRow(_HitTestInfo.Row, _strMSG)

            If bolCheckFill Then
                GridDoc.Item(_HitTestInfo.Row, 0) = Not CBool(GridDoc.Item(_HitTestInfo.Row, 0))
            Else
                MsgBox(_strMSG + vbCrLf + "Осуществить приём уведомления нельзя.", MsgBoxStyle.Exclamation, "Заполнение текущей записи")
            End If
        End If


    End Sub

    ''' <summary>
    ''' Returns False if any of ARH, DATE_ARH, DATE_UV, TIME_UV or SIZE_ARH is blank, adding one
    ''' line per missing field to Msg, which is passed by reference. A cell FillGrid left unset
    ''' converts to an empty string, so it counts as missing. STATUS_CHECK is not checked here; an
    ''' unknown status is caught in UpdateU4512_ESKR.
    ''' </summary>
    Private Function CheckFillCurRow(ByVal CurRow As Integer, ByRef Msg As String) As Boolean

        CheckFillCurRow = True

        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "ARH")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg + "- Наименование архивного файла" + vbCrLf

        End If
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "DATE_ARH")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg + "- Дата формирования архивного файла" + vbCrLf

        End If
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "DATE_UV")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg + "- Дата формирования уведомления" + vbCrLf

        End If
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "TIME_UV")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg + "- Время формирования уведомления" + vbCrLf

        End If
        If GridDoc.Item(CurRow, GetColNumberByName(ts, tsColumnsCount, "SIZE_ARH")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg + "- Размер архивного файла в байтах" + vbCrLf

        End If

    End Function


    ''' <summary>
    ''' Walks the filtered rows. i counts the ticked rows reached and CountOK counts the ones saved.
    ''' Returns True only when every ticked row reached was saved. An unknown status, a
    ''' folder-creation failure or a copy or delete failure stops the whole run and returns False,
    ''' leaving later rows untouched.
    ''' </summary>
    Private Function UpdateU4512_ESKR(ByRef CountOK As Integer) As Boolean
        Dim ds As New DataSet
        Dim STATUS_CHECK As String = ""
        Dim DATE_ARH As Date
        Dim DATE_UV As Date
        Dim TIME_UV As String
        Dim _PathFile_KVIT As String = ""
        Dim _NewPathFile_KVIT As String = ""
        Dim _FileName_KVIT As String = ""

        UpdateU4512_ESKR = False

        Cursor.Current = Cursors.WaitCursor
        Dim i As Integer = 0
        Dim j As Integer
        For j = 0 To GridDocCount - 1

            If GridDoc.Item(j, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then
                i = i + 1
                _FileName_KVIT = GridDoc.Item(j, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim
                _PathFile_KVIT = TbPath.Text.Trim + "\" + _FileName_KVIT

                ' Status text maps to a code for the stored procedure: "не принят" gives "2" and
                ' "принят" gives "1". The comparison is exact after trimming, and any other text
                ' aborts the run.
                Select Case GridDoc.Item(j, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim
                    Case "не принят"
                        STATUS_CHECK = "2"
                    Case "принят"
                        STATUS_CHECK = "1"
                    Case Else
                        MsgBox("Статус архивного файла """ + GridDoc.Item(j, GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim + """ не определен.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Exit Function
                End Select


                ' Only the date part of DATE_ARH is kept, via new Date(year, month, day).
                DATE_ARH = CType(GridDoc.Item(j, GetColNumberByName(ts, tsColumnsCount, "DATE_ARH")), Date)
                DATE_ARH = New Date(Year(DATE_ARH), Month(DATE_ARH), DateAndTime.Day(DATE_ARH))
                DATE_UV = CType(GridDoc.Item(j, GetColNumberByName(ts, tsColumnsCount, "DATE_UV")), Date)
                TIME_UV = GridDoc.Item(j, GetColNumberByName(ts, tsColumnsCount, "TIME_UV"))
                ' The notification date and the TIME_UV text are combined into one DateTime;
                ' "14:05:30" adds hour 14, minute 5 and second 30 to the notification date.
                DATE_UV = New Date(Year(DATE_UV), Month(DATE_UV), DateAndTime.Day(DATE_UV), CType(TIME_UV.ToString.Trim.Substring(0, 2), Integer), CType(TIME_UV.ToString.Trim.Substring(3, 2), Integer), CType(TIME_UV.ToString.Trim.Substring(6, 2), Integer))

                If SaveUV(_PathFile_KVIT, DATE_ARH, GridDoc.Item(j, GetColNumberByName(ts, tsColumnsCount, "ARH")).ToString.Trim, STATUS_CHECK, DATE_UV) Then
                    CountOK = CountOK + 1
                    ' A saved row is unticked at once, so if the run stops later it is not sent
                    ' again on the next click.
                    GridDoc.Item(j, 0) = False
                    GridDoc.UnSelect(j)

                    ' Move mode: the target is a subfolder of TbPath named by tbNewDirectory,
                    ' created if missing. An existing file with the same name there is deleted
                    ' first, with errors ignored, so FileCopy can write it. Then the source is
                    ' copied and deleted; if that last delete fails, the copy stays in the target
                    ' and the run stops.
                    If rbMoveKVIT.Checked Then

                        If tbNewDirectory.Text.Trim.Length > 0 Then
                            _NewPathFile_KVIT = TbPath.Text.Trim + "\" + tbNewDirectory.Text.Trim
                            If Not Directory.Exists(_NewPathFile_KVIT) Then
                                Try
                                    Directory.CreateDirectory(_NewPathFile_KVIT)
                                Catch x As Exception
                                    UpdateU4512_ESKR = False
                                    Beep()
                                    MsgBox("Ошибка при создании каталога " + vbCrLf + _NewPathFile_KVIT + vbCrLf + vbCrLf + x.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                    Exit Function
                                End Try
                            End If
                        End If

                        Try
                            Kill(_NewPathFile_KVIT + "\" + _FileName_KVIT)
                        Catch ex As Exception

                        End Try
                        Try
                            FileCopy(_PathFile_KVIT, _NewPathFile_KVIT + "\" + _FileName_KVIT)
                        Catch ex As Exception
                            UpdateU4512_ESKR = False
                            Beep()
                            MsgBox("Ошибка при копировании файла уведомления " + vbCrLf _
                             + _FileName_KVIT + vbCrLf _
                             + "из каталога " + TbPath.Text.Trim + vbCrLf _
                             + "в каталог   " + _NewPathFile_KVIT + vbCrLf + vbCrLf + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try
                        Try
                            Kill(_PathFile_KVIT)
                        Catch ex As Exception
                            UpdateU4512_ESKR = False
                            Beep()
                            MsgBox("Ошибка при удалении файла уведомления " + vbCrLf _
                             + _FileName_KVIT + vbCrLf _
                             + "из каталога " + TbPath.Text.Trim + vbCrLf + vbCrLf + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try

                    End If

                    ' Delete mode removes the source once it is saved. If neither rbMoveKVIT nor
                    ' rbDeleteKVIT is checked, the file stays where it is.
                    If rbDeleteKVIT.Checked Then
                        Try
                            Kill(_PathFile_KVIT)
                        Catch ex As Exception
                            UpdateU4512_ESKR = False
                            Beep()
                            MsgBox("Ошибка при удалении файла уведомления " + vbCrLf _
                             + _FileName_KVIT + vbCrLf _
                             + "из каталога " + TbPath.Text.Trim + vbCrLf + vbCrLf + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try
                    End If
                End If

                ' Updated for every ticked row, whether or not its save succeeded; DoEvents lets
                ' the label repaint inside the loop.
                LbToolBar.Text = "Приём уведомлений: обработано " + i.ToString + " из " + intCountSelectKVITOK.ToString + " выбранных для приёма уведомлений"
                Application.DoEvents()

            End If

        Next
        LbToolBar.Text = ""
        Cursor.Current = Cursors.Default
        ' For example, 5 ticked rows with 4 saved gives False, and the click handler reports 4 of
        ' 5.
        If CountOK = i Then UpdateU4512_ESKR = True
        ' Rescans the folder and reapplies the date filter, so moved or deleted files drop out of
        ' the grid.
        FillGrid(TbPath.Text)

    End Function


    Private Function SaveUV(ByVal sPathToKVITOK As String, ByVal dDATE_F As Date, ByVal sARJFILENAME As String, ByVal sPR_KVITOK As String, ByVal dD_REPLY As Date) As Boolean
        Dim ds As New DataSet
        SaveUV = False
        Dim cmdExp As SqlCommand
        Dim Result As Integer
        Dim bytFileBody As Byte() = New Byte() {0}

        If chkSaveKvitok.Checked Then
            ' The file is checked before opening; a missing file returns False without touching
            ' the database.
            If Not File.Exists(sPathToKVITOK) Then
                Beep()
                MsgBox("Указанный файл " + sPathToKVITOK + vbCrLf + " с уведомлением не найден.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Function
            End If

            Dim fsKVITOK As FileStream
            Try
                fsKVITOK = New FileStream(sPathToKVITOK.Trim, FileMode.OpenOrCreate, FileAccess.Read)
            Catch ex As IOException
                MsgBox("Ошибка при чтении файла с уведомлением:" & vbCrLf & sPathToKVITOK.Trim & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Чтение файла с уведомлением.")
                Exit Function
            End Try

            ' The array is sized to the file length, so a 2048-byte file gives indices 0 to 2047
            ' and is read in one call.
            ReDim bytFileBody(fsKVITOK.Length - 1)
            Try
                fsKVITOK.Read(bytFileBody, 0, fsKVITOK.Length)
            Catch ex As IOException
                bytFileBody = Nothing
                MsgBox("Ошибка при чтении файла с уведомлением:" & vbCrLf & sPathToKVITOK.Trim & vbCrLf & ex.Message & vbCrLf & ex.Source.ToString, MsgBoxStyle.Exclamation, "Чтение файла с уведомлением.")
                Exit Function
            Finally
                fsKVITOK.Close()
            End Try
        End If
        Try
            gConString.Open()

            cmdExp = New SqlCommand
            cmdExp.CommandType = CommandType.StoredProcedure
            cmdExp.CommandText = "U4512_ESKR_UPDATE_KVIT"
            cmdExp.Connection = gConString

            ' Output parameter that receives the procedure's result code, read after
            ' ExecuteNonQuery.
            cmdExp.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
            cmdExp.Parameters.Add(New SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
            cmdExp.Parameters.Add(New SqlParameter("@DATE_F", dDATE_F))
            cmdExp.Parameters.Add(New SqlParameter("@ARJFILENAME", sARJFILENAME))
            cmdExp.Parameters.Add(New SqlParameter("@PR_KVITOK", sPR_KVITOK))
            cmdExp.Parameters.Add(New SqlParameter("@D_REPLY", dD_REPLY))
            ' Only the file name goes to the database, not the folder path.
            cmdExp.Parameters.Add(New SqlParameter("@REPLY_FILENAME", IO.Path.GetFileName(sPathToKVITOK.Trim)))
            If chkSaveKvitok.Checked Then
                cmdExp.Parameters.Add(New SqlParameter("@REPLY", bytFileBody))
            End If
            cmdExp.Parameters.Add(New SqlParameter("@UID", BCCAS.Current.User.UID))
            cmdExp.ExecuteNonQuery()

            Result = cmdExp.Parameters("@RC").Value
            ' Code 10 reports an update error for the archive record. Code 15 reports that the
            ' archive awaiting this notification is not in the registration journal or is not
            ' marked as sent.
            Select Case Result
                Case 10
                    MsgBox("Ошибка при обновлении информации об архивном файле." + vbCrLf + "Обработка уведомления " + sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                Case 15
                    MsgBox("Архивный файл, ожидающий уведомления о принятии/непринятии - не найден в Журнале регистрации или не имеет статус «отправлен»." + vbCrLf + "Обработка уведомления " + sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                Case 0
                    SaveUV = True
            End Select
        Catch ex As Exception
            ' Any exception, including failure to open the connection, shows the details and
            ' leaves the result False.
            MsgBox("Ошибка при коррекции информации в таблице U4512_ESKR." + vbCrLf + ex.ToString, MsgBoxStyle.Exclamation, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Locks the input groups, the save button and the close button while notifications are
    ''' processed; SetFormEnabled below undoes exactly these controls.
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


    ''' <summary>
    ''' Ticks every filtered row that passes CheckFillCurRow; incomplete rows keep their current
    ''' state, and the collected message text is discarded. The current row is remembered and put
    ''' back after the loop.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim i As Integer
        Dim bolCheckFill As Boolean

        Dim CurRow As Integer = GridDoc.CurrentRowIndex
        For i = 0 To GridDocCount - 1
            Dim _strMSG As String = ""

            bolCheckFill = CheckFillCurRow(i, _strMSG)
            If bolCheckFill Then
                GridDoc.Item(i, 0) = True
            End If
        Next
        GridDoc.CurrentRowIndex = CurRow
    End Sub

    ''' <summary>
    ''' Unticks every filtered row without any check.
    ''' </summary>
    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        Dim i As Integer

        Dim CurRow As Integer = GridDoc.CurrentRowIndex
        For i = 0 To GridDocCount - 1
            GridDoc.Item(i, 0) = False
        Next
        GridDoc.CurrentRowIndex = CurRow
    End Sub

    ''' <summary>
    ''' Preselects the current path in the dialog when Dir finds it as a directory; errors from that
    ''' probe are ignored. A non-empty choice replaces TbPath and refills the grid.
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim strTMP As String = TbPath.Text.Trim

        If strTMP.Length > 0 Then
            If strTMP.Substring(strTMP.Length - 1, 1) = "\" Then
                strTMP = strTMP.Substring(0, strTMP.Length - 1)
            End If
            Try
                If Dir(strTMP, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = strTMP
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
    ''' Clears all four date bounds, then runs the normal selection so the grid is rebuilt with no
    ''' filter.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbDATE_ARJ_BEG.Text = ""
        tbDATE_ARJ_END.Text = ""
        tbDATE_UV_BEG.Text = ""
        tbDATE_UV_END.Text = ""
        btnSelect_Click(sender, e)
    End Sub


#Region "CheckUslOtbora"

    ''' <summary>
    ''' Returns True only if the path is present and exists, and each date pair with both ends
    ''' filled has begin not after end, compared through FormatDateForEqual. On the first failure it
    ''' shows a message and moves focus to the control that failed.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean
        CheckUslOtbora = False

        If TbPath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует путь к каталогу с уведомлениями о принятии/непринятии архивных файлов.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowser.Focus()
            Exit Function
        End If

        If Not Directory.Exists(TbPath.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с уведомлениями о принятии/непринятии архивных файлов.", MsgBoxStyle.Exclamation, Me.Text)
            TbPath.Focus()
            Exit Function
        End If

        If tbDATE_ARJ_BEG.Text.Trim.Length <> 0 And tbDATE_ARJ_END.Text.Trim.Length <> 0 Then
            If FormatDateForEqual(tbDATE_ARJ_BEG.Text) > FormatDateForEqual(tbDATE_ARJ_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_ARJ_BEG.Focus()
                Exit Function
            End If
        End If

        If tbDATE_UV_BEG.Text.Trim.Length <> 0 And tbDATE_UV_END.Text.Trim.Length <> 0 Then
            If FormatDateForEqual(tbDATE_UV_BEG.Text) > FormatDateForEqual(tbDATE_UV_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_UV_BEG.Focus()
                Exit Function
            End If
        End If
        CheckUslOtbora = True
    End Function
#End Region


    ''' <summary>
    ''' The grid is rebuilt only after the folder and date bounds pass CheckUslOtbora.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        If CheckUslOtbora() Then FillGrid(TbPath.Text)
    End Sub


    ''' <summary>
    ''' Builds the full path of the current row's notification file and hands it, with the form's
    ''' window handle, to ShowByViewerFromReestr.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim.Length > 0 Then

            Dim fullNameXML As String

            fullNameXML = TbPath.Text.Trim + "\" + GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim


            ShowByViewerFromReestr(fullNameXML, Me.Handle, False)


        End If
    End Sub

    ''' <summary>
    ''' The menu items mirror the enabled state of their buttons, so the audit-user rule and the
    ''' no-rows rule also apply to the menu.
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
        Dim FrmLegenda As New FrmLegenda4512U_KVIT
        FrmLegenda.ShowDialog()
    End Sub

    ''' <summary>
    ''' Flips Priz_Color and repaints the grid.
    ''' </summary>
    Private Sub MnuColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        Priz_Color = Not Priz_Color
        GridDoc.Refresh()
    End Sub

    ''' <summary>
    ''' The folder name box is usable only in move mode. Entering move mode with an empty box fills
    ''' in today's date as dd.MM.yyyy, and leaving it clears the box.
    ''' </summary>
    Private Sub rbMoveKVIT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMoveKVIT.CheckedChanged
        tbNewDirectory.Enabled = rbMoveKVIT.Checked
        If rbMoveKVIT.Checked And tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = Format(Now(), "dd.MM.yyyy")
        End If
        If Not rbMoveKVIT.Checked Then
            tbNewDirectory.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' FiltrFileName runs on every change to the folder name typed by the user.
    ''' </summary>
    Private Sub tbNewDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        FiltrFileName(tbNewDirectory)
    End Sub

    ''' <summary>
    ''' Enter moves to the next control; in the handlers for tbDATE_UV_END and chkSaveKvitok it
    ''' jumps back to tbDATE_ARJ_BEG instead.
    ''' </summary>
    Private Sub tbD_ES_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_ARJ_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Each date box runs FiltrInputDate on every text change and FormatInputDate when it loses
    ''' focus.
    ''' </summary>
    Private Sub tbD_ES_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_END.TextChanged
        FiltrInputDate(tbDATE_ARJ_END)
    End Sub

    Private Sub tbD_ES_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_ARJ_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_REPLY_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_UV_BEG.TextChanged
        FiltrInputDate(tbDATE_UV_BEG)
    End Sub

    Private Sub tbD_REPLY_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_UV_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_REPLY_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_UV_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_ARJ_BEG.Focus()
        End If
    End Sub

    Private Sub tbD_REPLY_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_UV_END.TextChanged
        FiltrInputDate(tbDATE_UV_END)
    End Sub

    Private Sub tbD_ES_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_ARJ_BEG.TextChanged
        FiltrInputDate(tbDATE_ARJ_BEG)
    End Sub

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

    Private Sub chkSaveKvitok_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSaveKvitok.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_ARJ_BEG.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The menu items reuse the button handlers through PerformClick rather than repeating their
    ''' logic.
    ''' </summary>
    Private Sub MnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrint.Click
        btnPrint.PerformClick()
    End Sub

    Private Sub MnuSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveKvitok.Click
        btnSaveKvitok.PerformClick()
    End Sub

End Class

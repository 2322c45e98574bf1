' Lists the receipt XML files found in a chosen folder in a grid and lets the user tick which to
' accept. Each ticked receipt is recorded in the database through a stored procedure, optionally
' with the file's bytes, and the file is then moved into a subfolder or deleted. The load event
' and the folder, filter and clear buttons call FillGrid, which scans the folder, checks each
' file's name with IsFormatKVIT and its tags with GetValueFromXML, and binds a filtered DataView
' to GridDoc. The save button runs Check, then UpdateU4512_ECKR_DETAILS, which calls SaveEС once
' per ticked row and reloads the grid at the end. Most cell access looks up column positions with
' TSGrids.GetColNumberByName over ts and tsColumnsCount, so both must be rebuilt whenever the grid
' is refilled.
Option Strict Off
Option Explicit On

Imports System.Xml
Imports System.IO
Imports BCCAS.MsgBoxExceptionUnvisible
Imports BCCAS.Common

''' <summary>
''' Форма приёма квитанций о приеме/неприеме ЭККР из указанного каталога в БД. 
''' форма 4512У. 
''' ТЗ9 2016.01 раздел 3.300 
''' </summary>
''' <remarks></remarks>
Public Class Frm4512U_ECKR_KVIT

#Region "Объявление глобальных переменных уровня формы"
    ''' <summary>Определяет внешний вид и поведение табличного объекта, предназначенного для отображения объекта DataTable в элементе управления DataGrid</summary>
    Private ts As New DataGridTableStyle

    ''' <summary>Количество колонок в табличном объекте</summary>
    Private tsColumnsCount As Integer = 0

    ''' <summary>Количество записей в представление </summary>
    Private GridDocCount As Integer = 0

    ''' <summary>Количество выбранных квитанций о приеме/непринятии ЭКР для приема квитанций в БД</summary>
    Private intCountSelectKVITOK As Integer

    ''' <summary>
    ''' Grid colouring flag. It starts True on each load, is passed to each text column style when
    ''' FillGrid builds them, is flipped by the colour menu item, and drives that item's caption in
    ''' the popup handler.
    ''' </summary>
    Private Priz_Color As Boolean = True
#End Region

    ''' <summary>
    ''' Only builds the designer controls; all data loading waits for the Load event.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Событие при загрузки формы. 
    ''' Запускается автоматически при первом отображении формы на экране. 
    ''' При закрытии и повторном открытии окна цикл Form_Load не запускается, 
    ''' если вы явно не выгрузите форму, используя оператор Unload.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Frm4512_KVIT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Colouring is switched back on every time the form loads.
        Priz_Color = True
        ' The starting folder comes from the global gPathToECK4512U_KVIT, trimmed of surrounding
        ' blanks.
        TbPath.Text = gPathToECK4512U_KVIT.Trim

        If TbPath.Text.Length > 0 Then
            ' A trailing backslash is removed because later code appends "\" and a file name. For
            ' example "C:\Kvit\" becomes "C:\Kvit", so a file path becomes "C:\Kvit\name.xml"
            ' rather than having a doubled separator.
            If TbPath.Text.Substring(TbPath.Text.Length - 1, 1) = "\" Then
                TbPath.Text = TbPath.Text.Substring(0, TbPath.Text.Length - 1)
            End If
            ' For a folder that does not exist, the action buttons are disabled and the grid is
            ' not filled. For an empty path there is neither a message nor a fill.
            If Not System.IO.Directory.Exists(TbPath.Text) Then
                MsgBox("Указан не существующий путь к каталогу с квитанциями о принятии/непринятии ЭККР.", MsgBoxStyle.Exclamation, Me.Text)
                btnSelectAll.Enabled = False
                btnUnSelectAll.Enabled = False
                btnPrint.Enabled = False
                btnSaveKvitok.Enabled = False
            Else
                FillGrid(TbPath.Text)
            End If
        End If
        ' Defaults: store the file bytes with the database record, and move files after
        ' acceptance. Setting the radio button raises rbMoveKVIT_CheckedChanged when this changes
        ' its checked state, and that handler fills an empty subfolder name with the current date.
        chkSaveKvitok.Checked = True
        rbMoveKVIT.Checked = True

        Me.tbD_ES_BEG.Focus()

        SetLabelsBold(Me)

    End Sub

    ''' <summary>
    ''' Событие обрабатывает указания на приём квитанций о принятии/непринятии ЭККР
    ''' в БД. При успешном сохранении информации в БД выводит сообщение об окончании 
    ''' приёма квитанций, при неуспешном - сообщение об окончании приёма квитанций, 
    ''' сообщает об успешно принятых кВитанциях.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveKvitok.Click
        ' Passed by reference so that UpdateU4512_ECKR_DETAILS can report how many rows succeeded
        ' even when it stops early.
        Dim CountOK As Integer = 0

        ' Check also sets intCountSelectKVITOK, which the messages below use. The form is disabled
        ' during processing because the save loop calls Application.DoEvents, which would
        ' otherwise let the user change the selection or close the form mid-run.
        If Check() Then
            SetFormDisabled()
            ' True only when every ticked row was saved. Otherwise the message shows successes out
            ' of the number selected, e.g. 3 of 5, including the case where the loop stopped on
            ' the first failure.
            If UpdateU4512_ECKR_DETAILS(CountOK) Then
                MsgBox("Приём квитанций осуществлён успешно.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Приём квитанций осуществлён, успешно обработано " & CountOK.ToString & " из " & intCountSelectKVITOK.ToString & " выбранных квитанций.", MsgBoxStyle.Information, Me.Text)
            End If
            SetFormEnabled()
        End If

    End Sub

    ''' <summary>
    ''' Проверка заполнения формы. 
    ''' </summary>
    ''' <returns>True - проверка пройдена успешно</returns>
    ''' <remarks></remarks>
    Private Function Check() As Boolean
        ' Counts ticked rows among the first GridDocCount rows, which are the visible filtered
        ' rows. GridDoc.Item returns Object, and the comparison with True relies on Option Strict
        ' Off.
        Dim i As Integer
        Dim intCount As Integer = 0
        Check = False

        For i = 0 To GridDocCount - 1
            If GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then
                intCount += 1
            End If
        Next

        intCountSelectKVITOK = intCount

        ' The checks run in order: at least one row must be ticked, and only in move mode must a
        ' subfolder name be filled in. Focus is moved to the control that needs correcting.
        If intCount = 0 Then
            Beep()
            MsgBox("В списке не выбрано ни одной квитанции.", MsgBoxStyle.Exclamation, Text)
            GridDoc.Focus()
        ElseIf rbMoveKVIT.Checked AndAlso tbNewDirectory.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Me.Text)
            tbNewDirectory.Focus()
        Else
            Check = True
        End If

    End Function

    ''' <summary>
    ''' Событие закрывающее форму.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Процелура заполнения таблицы GridDoc сведениями о файлах xml по созданию/изменению ЭККР
    ''' </summary>
    ''' <param name="strDirPath">каталог размещения файлов</param>
    ''' <remarks></remarks>
    Private Sub FillGrid(ByVal strDirPath As String)
        ' All action buttons and the counter are reset first, so any exit path leaves them
        ' disabled until a successful fill re-enables them.
        Dim ds As New DataSet
        Dim table As New DataTable("FILE_INFO")
        Dim column As DataColumn
        Dim row As DataRow
        Dim RowFilter As String = ""
        Dim view As New DataView

        Me.btnSelectAll.Enabled = False
        Me.btnUnSelectAll.Enabled = False
        Me.btnSaveKvitok.Enabled = False
        Me.btnPrint.Enabled = False
        Me.LbCount.Text = ""
        Me.GridDocCount = 0

        ' An empty or blank path skips the scan and unbinds the grid in the Else branch below.
        If strDirPath.Trim.Length > 0 Then
            ' The in-memory table has a fixed schema. SELECT_FLAG is an editable Boolean, N_PS is
            ' read-only, and the date columns are DateTime so the RowFilter comparisons and the
            ' "dd.MM.yyyy" display format work on them. Times, size and operator data are kept as
            ' strings.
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
            column.ColumnName = "N_PS"
            column.AutoIncrement = False
            column.Caption = "N_PS"
            column.ReadOnly = True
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
            column.ColumnName = "ES"
            column.AutoIncrement = False
            column.Caption = "ES"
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
            column = New DataColumn
            ' Being DateTime, DATE_ES receives a value converted from dot-separated text when the
            ' row is filled. UpdateU4512_ECKR_DETAILS later casts it back to Date.
            column.DataType = Type.GetType("System.DateTime")
            column.ColumnName = "DATE_ES"
            column.AutoIncrement = False
            column.Caption = "DATE_ES"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)
            column = New DataColumn
            column.DataType = Type.GetType("System.String")
            column.ColumnName = "TIME_ES"
            column.AutoIncrement = False
            column.Caption = "TIME_ES"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)
            column = New DataColumn
            column.DataType = Type.GetType("System.DateTime")
            column.ColumnName = "DATE_KVIT"
            column.AutoIncrement = False
            column.Caption = "DATE_KVIT"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)
            column = New DataColumn
            column.DataType = Type.GetType("System.String")
            column.ColumnName = "TIME_KVIT"
            column.AutoIncrement = False
            column.Caption = "TIME_KVIT"
            column.ReadOnly = False
            column.Unique = False
            table.Columns.Add(column)
            column = New DataColumn
            column.DataType = Type.GetType("System.String")
            column.ColumnName = "SIZE_ES"
            column.AutoIncrement = False
            column.Caption = "SIZE_ES"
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

            Dim di As New IO.DirectoryInfo(strDirPath)
            Dim fi As System.IO.FileInfo
            Dim Chech As Boolean
            Dim Reply_id As Integer = -1
            Dim sNum_UK As String = ""
            Dim strValue As String = ""
            Dim CheckPreviousYear As Boolean = False

            ' GetFiles with no pattern lists only the top folder, so receipts already moved into a
            ' subfolder of this folder are not listed again.
            Dim aryFi As System.IO.FileInfo() = di.GetFiles()
            For Each fi In aryFi
                ' IsFormatKVIT runs first through AndAlso, and it guarantees a 55-character name
                ' before the extension. That makes the fixed-position Substring calls here and
                ' below safe. The name must also start with "FC" or "EC".
                If IsFormatKVIT(fi.Name.ToString.Trim, fi.Extension, 55) AndAlso (fi.Name.ToString.Trim.Substring(0, 2) = "FC" Or fi.Name.ToString.Trim.Substring(0, 2) = "EC") Then
                    ' Character 21 must be "5" or "6", and characters 25–33 must equal
                    ' gBankRegNumber after "_" is replaced with "/". For example, a segment
                    ' "1234_5678" is compared as "1234/5678". Any other file is skipped silently.
                    If (fi.Name.ToString.Trim.Substring(21, 1) = "5" Or (fi.Name.ToString.Trim.Substring(21, 1) = "6")) And fi.Name.ToString.Trim.Substring(25, 9).Replace("_", "/") = gBankRegNumber Then
                        Chech = False
                        ' A trial read into a throwaway DataSet decides whether the file is
                        ' parsable XML before any tags are read.
                        Try
                            Dim ds2 As New DataSet
                            ds2.ReadXml(fi.FullName)
                            Chech = True
                        Catch ex As Exception
                            ' The dialog appears only while CheckPreviousYear is False. Yes keeps
                            ' showing a dialog for each later unreadable file. No sets the flag,
                            ' so later unreadable files are skipped silently. Cancel or the close
                            ' box ends the scan, but the rows collected so far are still bound
                            ' below.
                            If Not CheckPreviousYear Then 'Не было предыдущей ругани

                                Dim res As DialogResult = MessageBox.Show("Ошибка! Невозможно прочитать XML-файл квитанции" & vbCrLf & _
                                         fi.Name & vbCrLf & _
                                         "Возможно, XML-файл квитанции поврежден или содержит КА (код аутентификации)." & vbCrLf & _
                                         "В этом случае проведите процедуру аутентификации квитанции c помощью СКЗИ." & vbCrLf & vbCrLf & _
                                         "Продолжить формировать сообщения о неудачных попытках чтения XML-файлов?", Me.Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                                If res = DialogResult.Yes Then
                                    Chech = False
                                ElseIf res = DialogResult.No Then
                                    CheckPreviousYear = True
                                Else 'по крестику не выбрано
                                    Exit For
                                End If
                            End If
                        End Try
                        If Chech Then
                            Reply_id += 1
                            row = table.NewRow()
                            ' A row starts ticked, and any missing or malformed tag clears the
                            ' tick. The row is still added unless GetValueFromXML cleared Chech.
                            row("SELECT_FLAG") = True
                            ' Builds the number from fixed positions 2–9, 11–14, 16–19, 21 and 23.
                            ' For example, those segments "12345678", "0001", "0002", "5" and "1"
                            ' give "12345678/0001/0002/5/1".
                            sNum_UK = fi.Name.ToString.Trim.Substring(2, 8) + "/" & _
                                fi.Name.ToString.Trim.Substring(11, 4) + "/" & _
                                fi.Name.ToString.Trim.Substring(16, 4) + "/" & _
                                fi.Name.ToString.Trim.Substring(21, 1) + "/" & _
                                fi.Name.ToString.Trim.Substring(23, 1)

                            row("N_PS") = sNum_UK
                            row("FileName") = fi.Name.ToString.Trim

                            ' Each lookup can set Chech to False (unreadable file or absent tag),
                            ' and Chech decides at the end whether the row is added at all. An
                            ' empty required value instead returns "" and only unticks the row.
                            strValue = GetValueFromXML(fi.FullName, "ES", Chech)


                            If strValue.Trim.Length > 0 Then
                                row("ES") = strValue
                            Else
                                row("SELECT_FLAG") = False
                            End If
                            strValue = GetValueFromXML(fi.FullName, "REZ_ES", Chech)
                            If strValue.Trim.Length > 0 Then
                                row("STATUS_CHECK") = strValue
                            Else
                                row("SELECT_FLAG") = False
                            End If

                            ' The date text is validated by CheckDatDDMMYYYY before conversion. A
                            ' bad format produces a message naming the file and unticks the row,
                            ' but does not drop it.
                            strValue = GetValueFromXML(fi.FullName, "DATE_ES", Chech)
                            If strValue.Trim.Length > 0 Then
                                If CheckDatDDMMYYYY(strValue) Then
                                    row("DATE_ES") = Convert_DDdotMMdotYYYY_To_Date(SetDotForDate(strValue))
                                Else
                                    row("SELECT_FLAG") = False
                                    MsgBox("Ошибка! Значение в тэге <DATE_ES> в файле " & fi.FullName & " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                End If
                            Else
                                row("SELECT_FLAG") = False
                            End If

                            ' Times are checked by CheckTimeHHMMSS and stored after
                            ' SetColonForDate. UpdateU4512_ECKR_DETAILS later reads hours, minutes
                            ' and seconds from positions 0, 3 and 6, so the stored text must
                            ' follow the HH:MM:SS layout.
                            strValue = GetValueFromXML(fi.FullName, "TIME_ES", Chech)
                            If strValue.Trim.Length > 0 Then
                                If CheckTimeHHMMSS(strValue) Then
                                    row("TIME_ES") = SetColonForDate(strValue)
                                Else
                                    row("SELECT_FLAG") = False
                                    MsgBox("Ошибка! Значение в тэге <TIME_ES> в файле " & fi.FullName & " не соответствует формату ЧЧ:ММ:СС.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                End If
                            Else
                                row("SELECT_FLAG") = False
                            End If
                            strValue = GetValueFromXML(fi.FullName, "DATE_KVIT", Chech)
                            If strValue.Trim.Length > 0 Then
                                If CheckDatDDMMYYYY(strValue) Then
                                    row("DATE_KVIT") = Convert_DDdotMMdotYYYY_To_Date(SetDotForDate(strValue))
                                Else
                                    row("SELECT_FLAG") = False
                                    MsgBox("Ошибка! Значение в тэге <DATE_KVIT> в файле " & fi.FullName & " не соответствует формату ДД.ММ.ГГГГ.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                End If
                            Else
                                row("SELECT_FLAG") = False
                            End If

                            strValue = GetValueFromXML(fi.FullName, "TIME_KVIT", Chech)
                            If strValue.Trim.Length > 0 Then
                                If CheckTimeHHMMSS(strValue) Then
                                    row("TIME_KVIT") = SetColonForDate(strValue)
                                Else
                                    row("SELECT_FLAG") = False
                                    MsgBox("Ошибка! Значение в тэге <TIME_KVIT> в файле " & fi.FullName & " не соответствует формату ЧЧ:ММ:СС.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                End If
                            Else
                                row("SELECT_FLAG") = False
                            End If
                            ' SIZE_ES must pass CheckNumberOnly, because SaveEС converts it with
                            ' CInt when passing it to the stored procedure.
                            strValue = GetValueFromXML(fi.FullName, "SIZE_ES", Chech)
                            If strValue.Trim.Length > 0 Then
                                If CheckNumberOnly(strValue) Then
                                    row("SIZE_ES") = strValue
                                Else
                                    row("SELECT_FLAG") = False
                                    MsgBox("Ошибка! Значение в тэге <SIZE_ES> в файле " & fi.FullName & " не целочисленное.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                End If
                            Else
                                row("SELECT_FLAG") = False
                            End If
                            ' OPER and TEL_OPER may be empty without unticking the row, but their
                            ' tags must exist, since an absent tag clears Chech and the row is
                            ' dropped.
                            strValue = GetValueFromXML(fi.FullName, "OPER", Chech)
                            If strValue.Trim.Length > 0 Then
                                row("OPER") = strValue
                            End If
                            strValue = GetValueFromXML(fi.FullName, "TEL_OPER", Chech)
                            If strValue.Trim.Length > 0 Then
                                row("TEL_OPER") = strValue
                            End If

                            ' The row is added only if the file stayed readable and all eight tags
                            ' were present across every lookup.
                            If Chech Then
                                table.Rows.Add(row)
                            End If
                        End If
                    End If
                End If
            Next

            ' The table is bound first, then replaced by its default view once the date filter has
            ' been built.
            Me.GridDoc.TableStyles.Clear()
            Me.GridDoc.DataSource = ds.Tables(0)
            view = ds.Tables(0).DefaultView

            ' Each non-empty filter box adds one condition, and the conditions are joined with
            ' "and ". For example, filling only the start of the ES range gives a single DATE_ES
            ' >= condition, and filling both reply dates adds two DATE_KVIT conditions. Empty
            ' boxes leave the filter empty, so all rows are shown.
            If Me.tbD_ES_BEG.Text.Trim.Length > 0 Then
                RowFilter = " DATE_ES >= '" & Convert_DDdotMMdotYYYY_To_Date(Me.tbD_ES_BEG.Text.Trim).ToString & "'"
            End If
            If Me.tbD_ES_END.Text.Trim.Length > 0 Then
                If RowFilter.Trim.Length > 0 Then
                    RowFilter += "and "
                End If
                RowFilter += " DATE_ES <= '" & Convert_DDdotMMdotYYYY_To_Date(Me.tbD_ES_END.Text.Trim).ToString & "'"
            End If
            If Me.tbD_REPLY_BEG.Text.Trim.Length > 0 Then
                If RowFilter.Trim.Length > 0 Then
                    RowFilter += "and "
                End If
                RowFilter += " DATE_KVIT >= '" & Convert_DDdotMMdotYYYY_To_Date(Me.tbD_REPLY_BEG.Text.Trim).ToString & "'"
            End If
            If Me.tbD_REPLY_END.Text.Trim.Length > 0 Then
                If RowFilter.Trim.Length > 0 Then
                    RowFilter += "and "
                End If
                RowFilter += " DATE_KVIT <= '" & Convert_DDdotMMdotYYYY_To_Date(Me.tbD_REPLY_END.Text.Trim).ToString & "'"
            End If

            ' The filter is applied before GridDocCount is read, so counts and loops follow the
            ' filtered rows.
            view.RowFilter = RowFilter
            Me.GridDoc.DataSource = view

            ' The style is rebuilt from scratch, and the counter restarts with it so that it stays
            ' equal to the number of styles added.
            tsColumnsCount = 0

            Me.ts.GridColumnStyles.Clear()
            Me.ts.AllowSorting = True
            ' The whole style is read-only, so ticking a row is done in code by GridDoc_Click and
            ' the select/unselect buttons rather than by editing the cell.
            Me.ts.ReadOnly = True
            Me.ts.ColumnHeadersVisible = True
            Me.ts.MappingName = "FILE_INFO"
            Me.ts.RowHeadersVisible = True
            Me.ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
            Me.ts.AlternatingBackColor = Color.LightGray
            Me.ts.BackColor = Color.WhiteSmoke
            Me.ts.PreferredRowHeight = 19

            ' The counter shows the current row over the total. For example, current row index 2
            ' of 7 visible rows gives "3 / 7", and an empty view gives "0 / 0".
            Me.GridDocCount = view.Count
            Me.LbCount.Text = IIf(Me.GridDocCount = 0, "0", (Me.GridDoc.CurrentRowIndex + 1).ToString) & " / " & Me.GridDocCount.ToString
            Dim ii As Integer
            ' Iterates the table columns in schema order, so the column styles are added in that
            ' same order and SELECT_FLAG becomes grid column 0.
            For ii = 0 To ds.Tables(0).Columns.Count - 1

                ' A fresh text column style is made on each pass and configured with the colouring
                ' flag. The cast below shows it derives from DataGridTextBoxColumn.
                Dim ts_ColumnStyle_Name As New ClsStyle4512U_KVIT
                ts_ColumnStyle_Name.Style4512U_KVIT("STATUS_CHECK", Me.GridDoc, Priz_Color, "ЭККР")

                ' A checkbox column is also made on each pass, but only the SELECT_FLAG case adds
                ' it. On the other passes only the text style is added, so each column gets
                ' exactly one style.
                Dim bCol As New DataGridBoolColumn
                CType(ts_ColumnStyle_Name, DataGridTextBoxColumn).ReadOnly = True
                ts_ColumnStyle_Name.NullText = ""
                ts_ColumnStyle_Name.Alignment = HorizontalAlignment.Left

                bCol.ReadOnly = False
                bCol.NullText = ""
                bCol.Alignment = HorizontalAlignment.Center
                bCol.AllowNull = False

                Select Case ds.Tables(0).Columns.Item(ii).ColumnName.Trim

                    ' As the first style, this is grid column 0, which GridDoc_Click, both select
                    ' buttons and the save loop address directly by index 0.
                    Case "SELECT_FLAG"
                        bCol.HeaderText = "Принять" + vbCrLf + "квитанцию"
                        bCol.MappingName = "SELECT_FLAG"
                        bCol.Width = 80
                        ts.GridColumnStyles.Add(bCol)
                        tsColumnsCount += 1

                    Case "N_PS"
                        ts_ColumnStyle_Name.HeaderText = "Номер" & vbCrLf & "УК"
                        ts_ColumnStyle_Name.MappingName = "N_PS"
                        ts_ColumnStyle_Name.Width = 140
                        ts_ColumnStyle_Name.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ts_ColumnStyle_Name)
                        tsColumnsCount += 1

                    Case "FileName"
                        ts_ColumnStyle_Name.HeaderText = "Имя" + vbCrLf + "файла" + vbCrLf + "с квитанцией"
                        ts_ColumnStyle_Name.MappingName = "FileName"
                        ts_ColumnStyle_Name.Width = 370
                        ts_ColumnStyle_Name.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ts_ColumnStyle_Name)
                        tsColumnsCount += 1

                    Case "ES"
                        ts_ColumnStyle_Name.HeaderText = "Имя" + vbCrLf + "файла" + vbCrLf + "ЭККР"
                        ts_ColumnStyle_Name.MappingName = "ES"
                        ts_ColumnStyle_Name.Width = 370
                        ts_ColumnStyle_Name.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ts_ColumnStyle_Name)
                        tsColumnsCount += 1

                    Case "STATUS_CHECK"
                        ts_ColumnStyle_Name.HeaderText = "Статус" + vbCrLf + "ЭККР"
                        ts_ColumnStyle_Name.MappingName = "STATUS_CHECK"
                        ts_ColumnStyle_Name.Width = 120
                        ts_ColumnStyle_Name.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ts_ColumnStyle_Name)
                        tsColumnsCount += 1

                    ' Dates are displayed as dd.MM.yyyy while they are stored as DateTime values
                    ' in the table.
                    Case "DATE_ES"
                        ts_ColumnStyle_Name.HeaderText = "Дата" + vbCrLf + "формирования" + vbCrLf + "ЭККР"
                        ts_ColumnStyle_Name.MappingName = "DATE_ES"
                        ts_ColumnStyle_Name.Width = 120
                        ts_ColumnStyle_Name.Alignment = HorizontalAlignment.Center
                        ts_ColumnStyle_Name.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(ts_ColumnStyle_Name)
                        tsColumnsCount += 1

                    Case "TIME_ES"
                        ts_ColumnStyle_Name.HeaderText = "Время" + vbCrLf + "формирования" + vbCrLf + "ЭККР"
                        ts_ColumnStyle_Name.MappingName = "TIME_ES"
                        ts_ColumnStyle_Name.Width = 120
                        ts_ColumnStyle_Name.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ts_ColumnStyle_Name)
                        tsColumnsCount += 1

                    Case "DATE_KVIT"
                        ts_ColumnStyle_Name.HeaderText = "Дата" + vbCrLf + "формирования" + vbCrLf + "квитанции"
                        ts_ColumnStyle_Name.MappingName = "DATE_KVIT"
                        ts_ColumnStyle_Name.Width = 120
                        ts_ColumnStyle_Name.Alignment = HorizontalAlignment.Center
                        ts_ColumnStyle_Name.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(ts_ColumnStyle_Name)
                        tsColumnsCount += 1

                    Case "TIME_KVIT"
                        ts_ColumnStyle_Name.HeaderText = "Время" + vbCrLf + "формирования" + vbCrLf + "квитанции"
                        ts_ColumnStyle_Name.MappingName = "TIME_KVIT"
                        ts_ColumnStyle_Name.Width = 120
                        ts_ColumnStyle_Name.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ts_ColumnStyle_Name)
                        tsColumnsCount += 1

                    Case "SIZE_ES"
                        ts_ColumnStyle_Name.HeaderText = "Размер файла" + vbCrLf + "ЭККР" + vbCrLf + "в байтах"
                        ts_ColumnStyle_Name.MappingName = "SIZE_ES"
                        ts_ColumnStyle_Name.Width = 120
                        ts_ColumnStyle_Name.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(ts_ColumnStyle_Name)
                        tsColumnsCount += 1

                    Case "OPER"
                        ts_ColumnStyle_Name.HeaderText = "Идентификатор" & vbCrLf & "оператора"
                        ts_ColumnStyle_Name.MappingName = "OPER"
                        ts_ColumnStyle_Name.Width = 120
                        ts_ColumnStyle_Name.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ts_ColumnStyle_Name)
                        tsColumnsCount += 1

                    Case "TEL_OPER"
                        ts_ColumnStyle_Name.HeaderText = "Телефон" & vbCrLf & "оператора"
                        ts_ColumnStyle_Name.MappingName = "TEL_OPER"
                        ts_ColumnStyle_Name.Width = 120
                        ts_ColumnStyle_Name.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(ts_ColumnStyle_Name)
                        tsColumnsCount += 1

                End Select

            Next

            ' Clearing before adding ensures the grid holds only this one table style after a
            ' reload.
            Me.GridDoc.TableStyles.Clear()
            Me.GridDoc.TableStyles.Add(Me.ts)

            Me.GridDoc.Refresh()

        Else
            ' With an empty path the grid is unbound, and the buttons stay disabled as set at the
            ' top.
            GridDocCount = 0
            GridDoc.DataSource = Nothing
            Exit Sub
        End If

        ' The action buttons are enabled only when the filtered view has at least one row.
        If view.Count > 0 Then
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

        ' For audit users the save button is always disabled, whatever the row count.
        If BCCAS.Current.User.IsAUDIT Then
            Me.btnSaveKvitok.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Чтение из XML-файла порванного каталога PathToKvitok квитанции о приеме /не приеме 
    ''' квитанции ЭККРR значение тэга Tag
    ''' </summary>
    ''' <param name="XmlFile">Имя файла с квитанцией</param>
    ''' <param name="Tag">Тэг, значение которого извлекается</param>
    ''' <param name="CheckXML">Производилась ли проверка нормативных тэгов переданного файла
    ''' </param>
    ''' <returns>Значение тэга</returns>
    ''' <remarks></remarks>
    Private Function GetValueFromXML(ByVal XmlFile As String, ByVal Tag As String, ByRef CheckXML As Boolean) As String
        ' Each call reloads the whole file three ways (schema, DataSet, XmlDocument), and FillGrid
        ' makes eight calls per file. Any load error shows a message, sets CheckXML to False and
        ' returns "".
        Dim ds As New DataSet
        Dim xmlDoc As XmlDocument = New XmlDocument()

        GetValueFromXML = ""

        Try
            ds.ReadXmlSchema(XmlFile)
            ds.ReadXml(XmlFile)
            xmlDoc.Load(XmlFile)
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать XML-файл " & XmlFile & vbCrLf & _
                            ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            ds.Clear()
            CheckXML = False
            Exit Function
        End Try

        Try
            'Тэг
            Dim xmlNode As XmlNode = xmlDoc.SelectSingleNode("KVIT/" & Tag)
            ' An absent tag is reported and clears CheckXML, which makes FillGrid drop the whole
            ' row, even for the optional OPER and TEL_OPER.
            If xmlNode Is Nothing Then
                MsgBox("Ошибка! Не найден тэг <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                CheckXML = False
            Else
                ' Required tags that are present but blank are reported and return "". They do not
                ' touch CheckXML, so the caller keeps the row but unticks it.
                Select Case Tag
                    Case "ES"
                        'обязательное для заполнения поле
                        If xmlNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = xmlNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "REZ_ES"
                        'обязательное для заполнения поле
                        If xmlNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = xmlNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    ' Date values are passed through ChangeSepDateToDot before being returned. The
                    ' caller then validates them with CheckDatDDMMYYYY.
                    Case "DATE_ES"
                        'обязательное для заполнения поле
                        'проверка формата
                        If xmlNode.InnerText.Trim.Length > 0 Then
                            'функция SetDotForDate(strparam) сама проверит формат поля
                            GetValueFromXML = ChangeSepDateToDot(xmlNode.InnerText.Trim)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "TIME_ES"
                        'обязательное для заполнения поле
                        If xmlNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = xmlNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "DATE_KVIT"
                        'обязательное для заполнения поле
                        'проверка формата
                        If xmlNode.InnerText.Trim.Length > 0 Then
                            'функция SetDotForDate(strparam) сама проверит формат поля
                            GetValueFromXML = ChangeSepDateToDot(xmlNode.InnerText.Trim)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "TIME_KVIT"
                        'обязательное для заполнения поле
                        If xmlNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = xmlNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "SIZE_ES"
                        'обязательное для заполнения поле
                        If xmlNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = xmlNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    ' Any other tag, here OPER and TEL_OPER, returns its trimmed text as is, and
                    ' an empty value is accepted without a message.
                    Case Else
                        GetValueFromXML = xmlNode.InnerText.Trim
                End Select

            End If
        Catch ex As Exception
            ' Any failure while querying the loaded document also marks the file as unusable.
            MsgBox("Ошибка! Невозможно прочитать выбранный XML-файл." & vbCrLf & _
                            ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            CheckXML = False
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Событие переключения текущей строки в таблице GridDoc. 
    ''' переключает выбор текущей строки в таблице
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        ' Keeps the "current / total" counter in step with the selected row, using the same
        ' formula as FillGrid.
        Me.LbCount.Text = IIf(Me.GridDocCount = 0, "0", (Me.GridDoc.CurrentRowIndex + 1).ToString) & " / " & Me.GridDocCount.ToString
    End Sub

    ''' <summary>
    ''' Событие выбора записи в таблице GridDoc. Переключает выбор записи в 
    ''' таблице при нажатии на флажок.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GridDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.Click
        ' The mouse position is converted from screen to grid coordinates so that the hit test can
        ' tell which cell was clicked.
        Dim pt As Point = GridDoc.PointToClient(MousePosition)
        Dim ht As DataGrid.HitTestInfo = GridDoc.HitTest(pt) 'Текущая строка в таблице
        Dim Msg As String

        Msg = "В текущей квитанции отсутствуют обязательные для заполнения поля:" & vbCrLf
        ' Only clicks on a data row (row index 0 or more) in column 0, the checkbox column, toggle
        ' the tick. Clicks on headers or other cells change nothing.
        If ht.Row >= 0 And ht.Column = 0 Then
            'Нажатие на флажок в первой колонке таблицы
            If CheckFillCurRow(ht.Row, Msg) Then
                GridDoc.Item(ht.Row, 0) = Not CBool(GridDoc.Item(ht.Row, 0))
            Else
                MsgBox(Msg & vbCrLf & "Осуществить приём квитанции нельзя.", MsgBoxStyle.Exclamation, "Заполнение текущей записи")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Проверяет наличие всех обязательных полей в строке
    ''' </summary>
    ''' <param name="CurRow">Номер строки</param>
    ''' <param name="Msg">строка текста, описывающая отсутствующие данные в обязательных для заполнения полях</param>
    ''' <returns>True - обязательные поля заполнены</returns>
    ''' <remarks></remarks>
    Private Function CheckFillCurRow(ByVal CurRow As Integer, ByRef Msg As String) As Boolean
        ' All seven checks run, so the message lists every gap rather than just the first. For
        ' example, a row lacking DATE_ES and SIZE_ES adds two lines. A DBNull cell converts to ""
        ' and counts as missing. OPER and TEL_OPER are not checked.
        CheckFillCurRow = True
        If GridDoc.Item(CurRow, TSGrids.GetColNumberByName(ts, tsColumnsCount, "ES")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Наименование файла ЭККР" & vbCrLf
        End If
        If GridDoc.Item(CurRow, TSGrids.GetColNumberByName(ts, tsColumnsCount, "N_PS")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Номер УК" & vbCrLf
        End If
        If GridDoc.Item(CurRow, TSGrids.GetColNumberByName(ts, tsColumnsCount, "DATE_ES")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Дата формирования ЭККР" & vbCrLf
        End If
        If GridDoc.Item(CurRow, TSGrids.GetColNumberByName(ts, tsColumnsCount, "TIME_ES")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Время формирования ЭККР" & vbCrLf
        End If
        If GridDoc.Item(CurRow, TSGrids.GetColNumberByName(ts, tsColumnsCount, "DATE_KVIT")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Дата формирования квитанции" & vbCrLf
        End If
        If GridDoc.Item(CurRow, TSGrids.GetColNumberByName(ts, tsColumnsCount, "TIME_KVIT")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Время формирования квитанции" & vbCrLf
        End If
        If GridDoc.Item(CurRow, TSGrids.GetColNumberByName(ts, tsColumnsCount, "SIZE_ES")).ToString.Trim.Length = 0 Then
            CheckFillCurRow = False
            Msg = Msg & "- Размер файла ЭККР в байтах" & vbCrLf
        End If

    End Function


    ''' <summary>
    ''' Фунуция обновления информации в таблице U4512_ECKR_DETAILS, устанавливаем признак принятия 
    ''' квитанции о принятии/непринятии ЭККР (0 отправлено) администратором, запоминаем информацию
    ''' о принятии квитанции (номер пользователя, дату и время изменения записи). 
    ''' Если нужно - перемещаем или удаляем файл квитанции.
    ''' </summary>
    ''' <param name="CountOK">Количество успешно обработанных квитанций</param>
    ''' <returns>True - вся информация в базе данных скорректирована успешно</returns>
    ''' <remarks></remarks>
    Private Function UpdateU4512_ECKR_DETAILS(ByRef CountOK As Integer) As Boolean
        ' Walks the visible rows. ICountOK counts ticked rows attempted and CountOK counts rows
        ' saved, and the result is True only if the two match.
        Dim ds As New DataSet
        Dim strPathNameECKR As String 'полный путь к файлу ЭККР, сформированной в текущий момент
        Dim strSTATUS_CHECK As String = ""
        Dim dD_ES, dD_REPLY As Date
        Dim st_D_ES As DateTime
        Dim st_D_REPLY As DateTime
        Dim st_D_ES_Date As String
        Dim st_D_REPLY_Date As String
        Dim strNewDirectory As String = ""
        Dim strFileName As String = ""

        UpdateU4512_ECKR_DETAILS = False
        Cursor.Current = Cursors.WaitCursor
        Dim ICountOK As Integer = 0
        For i = 0 To GridDocCount - 1
            If GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True Then
                ICountOK += 1
                strFileName = GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim
                ' Files are addressed in the folder shown in TbPath, so the path text must still
                ' match the folder the grid was filled from.
                strPathNameECKR = Me.TbPath.Text.Trim + "\" & strFileName
                ' Maps the status text to the code sent to the database: "ЭККР не принято" becomes
                ' "1" and "ЭККР принято" becomes "0".
                Select Case GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim
                    Case "ЭККР не принято"
                        strSTATUS_CHECK = "1"
                    Case "ЭККР принято"
                        strSTATUS_CHECK = "0"
                    ' Any other status stops the whole run, returning False and leaving the
                    ' remaining ticked rows unprocessed.
                    Case Else
                        MsgBox("Статус ЭККР " + Chr(34) & GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString.Trim & Chr(34) & " не определен.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Exit Function
                End Select

                ' Combines the DATE_ES date with hours, minutes and seconds read from positions 0,
                ' 3 and 6 of TIME_ES. For example, a date with "14:05:30" gives that day at
                ' 14:05:30. The same is done for the reply date and time below.
                dD_ES = CType(GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "DATE_ES")), Date)
                st_D_ES_Date = CType(GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "TIME_ES")), String)
                st_D_ES = New DateTime(Year(dD_ES), Month(dD_ES), DateAndTime.Day(dD_ES), CInt(st_D_ES_Date.ToString.Trim.Substring(0, 2)), CInt(st_D_ES_Date.ToString.Trim.Substring(3, 2)), CInt(st_D_ES_Date.ToString.Trim.Substring(6, 2)))

                dD_REPLY = CType(GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "DATE_KVIT")), Date)
                st_D_REPLY_Date = CType(GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "TIME_KVIT")), String)
                st_D_REPLY = New DateTime(Year(dD_REPLY), Month(dD_REPLY), DateAndTime.Day(dD_REPLY), CInt(st_D_REPLY_Date.ToString.Trim.Substring(0, 2)), CInt(st_D_REPLY_Date.ToString.Trim.Substring(3, 2)), CInt(st_D_REPLY_Date.ToString.Trim.Substring(6, 2)))

                ' A row counts as accepted only if SaveEС returns True. Only then is the file
                ' moved or deleted, so a file whose database update failed stays in the source
                ' folder.
                If SaveEС(strPathNameECKR, _
               GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "N_PS")).ToString.Trim, _
               GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "SIZE_ES")).ToString.Trim, _
               st_D_ES, _
               st_D_REPLY, _
               strSTATUS_CHECK, _
               GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "OPER")).ToString.Trim, _
               GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "TEL_OPER")).ToString.Trim, _
               GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "ES")).ToString.Trim) Then

                    ' The saved row is unticked at once, so a later run in the same view would not
                    ' send it again.
                    CountOK += 1
                    GridDoc.Item(i, 0) = False
                    GridDoc.UnSelect(i)
                    ' The move goes into a subfolder of the source folder, created if needed. The
                    ' file is copied first and deleted only after the copy succeeds, so a failed
                    ' copy leaves the original in place. Any failure returns False at once.
                    If rbMoveKVIT.Checked Then
                        If Me.tbNewDirectory.Text.Trim.Length > 0 Then
                            strNewDirectory = Me.TbPath.Text.Trim + "\" & Me.tbNewDirectory.Text.Trim
                            If Not System.IO.Directory.Exists(strNewDirectory) Then
                                Try
                                    System.IO.Directory.CreateDirectory(strNewDirectory)
                                Catch ex As Exception
                                    UpdateU4512_ECKR_DETAILS = False
                                    Beep()
                                    MsgBox("Ошибка при создании каталога " & vbCrLf & strNewDirectory & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                    Exit Function
                                End Try
                            End If
                        End If
                        ' An existing file of the same name in the target is removed first, and
                        ' any error from that removal, such as no file being there, is ignored.
                        Try
                            Kill(strNewDirectory & "\" & strFileName)
                        Catch ex As Exception
                        End Try
                        Try
                            FileCopy(strPathNameECKR, strNewDirectory & "\" & strFileName)
                        Catch ex As Exception
                            UpdateU4512_ECKR_DETAILS = False
                            Beep()
                            MsgBox("Ошибка при копировании файла квитанции " & vbCrLf & strFileName & vbCrLf & "из каталога " & Me.TbPath.Text.Trim & vbCrLf & "в каталог   " & strNewDirectory & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try
                        Try
                            Kill(strPathNameECKR)
                        Catch ex As Exception
                            UpdateU4512_ECKR_DETAILS = False
                            Beep()
                            MsgBox("Ошибка при удалении файла квитанции " & vbCrLf & strFileName & vbCrLf & "из каталога " & Me.TbPath.Text.Trim & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try
                    End If
                    ' Delete mode removes the source file directly. A failure stops the run and
                    ' returns False.
                    If rbDeleteKVIT.Checked Then
                        Try
                            Kill(strPathNameECKR)
                        Catch ex As Exception
                            UpdateU4512_ECKR_DETAILS = False
                            Beep()
                            MsgBox("Ошибка при удалении файла квитанции " & vbCrLf & strFileName & vbCrLf & "из каталога " & Me.TbPath.Text.Trim & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Exit Function
                        End Try
                    End If

                End If
                ' Progress is shown after each ticked row, and DoEvents repaints the label while
                ' the loop is still running.
                Me.LbToolBar.Text = "Приём квитанций: обработано " & ICountOK.ToString & " из " & intCountSelectKVITOK.ToString & " выбранных для приёма квитанций"
                Application.DoEvents()
            End If
        Next
        ' The progress text and wait cursor are reset only when the loop completes. The early
        ' exits above return before reaching these lines.
        Me.LbToolBar.Text = ""
        Cursor.Current = Cursors.Default

        If CountOK = ICountOK Then
            UpdateU4512_ECKR_DETAILS = True
        End If
        ' Reloads the folder so that moved or deleted files drop out of the list. If neither move
        ' nor delete is chosen, accepted files are listed again and start ticked.
        FillGrid(Me.TbPath.Text)
    End Function

    ''' <summary>
    ''' Сохраняется информация должна быть аналогична информации из XML файла квитанции.
    ''' </summary>
    ''' <returns>True - информация успешно сохранена в БД</returns>
    ''' <remarks></remarks>
    Private Function SaveEС(ByVal sPathToKVITOK As String, ByVal sN_PC As String, ByVal sSIZE_ES As String, ByVal dD_ES As DateTime, ByVal dD_REPLY As DateTime, ByVal sSTATUS_CHECK As String, ByVal sOPER As String, ByVal sTEL_OPER As String, ByVal sES As String) As Boolean
        ' The one-byte buffer is only a placeholder. The file bytes are read into it and sent as
        ' @REPLY only when the store-receipt checkbox is ticked.
        Dim ds As New DataSet
        Dim rc As Integer
        Dim aBuf() As Byte = New Byte(0) {}


        SaveEС = False

        ' With storing enabled, a missing file or a read error returns False before any database
        ' call is made.
        If Me.chkSaveKvitok.Checked Then
            'пытаемся прочесть весь файл
            If Not System.IO.File.Exists(sPathToKVITOK) Then
                Beep()
                MsgBox("Указанный файл " & sPathToKVITOK & vbCrLf & " с квитанцией не найден.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Function
            Else
                Dim oFS As System.IO.FileStream
                Try
                    oFS = New System.IO.FileStream(sPathToKVITOK.Trim, IO.FileMode.OpenOrCreate, IO.FileAccess.Read)
                Catch ex As IOException
                    MsgBox("Ошибка при чтении файла с квитанцией:" & vbCrLf & sPathToKVITOK.Trim & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Чтение файла с квитанцией.")
                    Exit Function
                End Try
                ' The buffer is sized to the file length and filled in a single Read call. For
                ' example, a 2048-byte file gives indices 0 to 2047.
                aBuf = New Byte(CInt(oFS.Length) - 1) {}
                Try
                    oFS.Read(aBuf, 0, oFS.Length)
                Catch ex As IOException
                    aBuf = Nothing
                    MsgBox("Ошибка при чтении файла с квитанцией:" & vbCrLf & sPathToKVITOK.Trim & vbCrLf & ex.Message & vbCrLf & ex.Source.ToString, MsgBoxStyle.Exclamation, "Чтение файла с квитанцией.")
                    Exit Function
                Finally
                    ' The stream is closed whether or not the read succeeded.
                    oFS.Close()
                End Try
            End If
        End If

        '------------------------
        Dim oSQLcmdK As SqlClient.SqlCommand

        Try
            ' The shared global connection is opened here and closed in Finally, so it must be
            ' closed when this is called. Opening an already open connection throws, and that
            ' exception lands in the Catch below.
            gConString.Open()

            oSQLcmdK = New SqlClient.SqlCommand()

            oSQLcmdK.CommandType = CommandType.StoredProcedure
            oSQLcmdK.CommandText = "U4512_ECKR_DETAILS_UPDATE_KVIT"
            oSQLcmdK.Connection = gConString

            ' @RC is an output integer that the stored procedure sets, and it is read after
            ' execution to decide the result.
            oSQLcmdK.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
            oSQLcmdK.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
            oSQLcmdK.Parameters.Add(New SqlClient.SqlParameter("@N_PC", sN_PC))
            ' The size text has already passed CheckNumberOnly in FillGrid, and the status text is
            ' "0" or "1" from the caller, so both CInt conversions expect digits.
            oSQLcmdK.Parameters.Add(New SqlClient.SqlParameter("@SIZE_EC", CInt(sSIZE_ES)))
            oSQLcmdK.Parameters.Add(New SqlClient.SqlParameter("@D_EC", dD_ES))
            oSQLcmdK.Parameters.Add(New SqlClient.SqlParameter("@D_REPLY", dD_REPLY))
            oSQLcmdK.Parameters.Add(New SqlClient.SqlParameter("@STATUS_CHECK", CInt(sSTATUS_CHECK)))
            oSQLcmdK.Parameters.Add(New SqlClient.SqlParameter("@REPLY_FILENAME", System.IO.Path.GetFileName(sPathToKVITOK.Trim)))
            ' @REPLY is added only in store mode, so in the other mode the stored procedure
            ' receives no receipt bytes.
            If Me.chkSaveKvitok.Checked Then
                oSQLcmdK.Parameters.Add(New SqlClient.SqlParameter("@REPLY", aBuf))
            End If
            oSQLcmdK.Parameters.Add(New SqlClient.SqlParameter("@OPER", sOPER))
            oSQLcmdK.Parameters.Add(New SqlClient.SqlParameter("@TEL_OPER", sTEL_OPER))
            oSQLcmdK.Parameters.Add(New SqlClient.SqlParameter("@ES", sES))
            oSQLcmdK.Parameters.Add(New SqlClient.SqlParameter("@UID", BCCAS.Current.User.UID))

            oSQLcmdK.ExecuteNonQuery()

            rc = CInt(oSQLcmdK.Parameters.Item("@RC").Value)

            ' 0 means success. 10 and 15 show specific messages. Any other code returns False
            ' without a message.
            Select Case rc
                Case 10
                    MsgBox("Ошибка при обновлении ЭККР." & vbCrLf & "Обработка квитанции " & sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function
                Case 15
                    MsgBox("ЭККР, ожидающее квитанции о принятии/непринятии - не найдено в Журнале регистрации или не имеет статус «отправлено»." & vbCrLf & "Обработка квитанции " & sPathToKVITOK, MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function
                Case 0
                    SaveEС = True
            End Select

        Catch ex As Exception
            ' Any SQL or conversion error is shown with its full text and counts as a failure for
            ' this row.
            MsgBox("Ошибка при коррекции информации в таблице U4512_ECKR_DETAILS." & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' процедура управляет доступностью информационных элементов формы
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetFormDisabled()
        ' Locks the inputs and the save and close buttons while the save loop runs, so that
        ' DoEvents cannot start a second run or close the form.
        gbKVITOK.Enabled = False
        GbContent.Enabled = False
        chkSaveKvitok.Enabled = False
        GbUslOtbora.Enabled = False
        GbADDForce.Enabled = False
        btnSaveKvitok.Enabled = False
        btnClose.Enabled = False
    End Sub

    ''' <summary>
    ''' процедура управляет доступностью информационных элементов формы
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetFormEnabled()
        ' Restores the same controls after the run, including the save button.
        gbKVITOK.Enabled = True
        GbContent.Enabled = True
        chkSaveKvitok.Enabled = True
        GbUslOtbora.Enabled = True
        GbADDForce.Enabled = True
        btnSaveKvitok.Enabled = True
        btnClose.Enabled = True
    End Sub

    ''' <summary>
    ''' Процедура выделения в таблице GridDoc всех записей
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        ' Ticks only the visible rows whose required fields are all filled, leaving incomplete
        ' rows unchanged. The current row index is saved before the loop and put back afterwards.
        Dim CurRow As Integer
        CurRow = Me.GridDoc.CurrentRowIndex
        For i = 0 To Me.GridDocCount - 1
            Dim Msg As String = ""
            If CheckFillCurRow(i, Msg) Then
                Me.GridDoc.Item(i, 0) = True
            End If
        Next
        Me.GridDoc.CurrentRowIndex = CurRow
    End Sub

    ''' <summary>
    ''' Процедура снятия выделения в таблице GridDoc всех записей
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        ' Unticks every visible row without any checks, then restores the current row.
        Dim CurRow As Integer
        CurRow = Me.GridDoc.CurrentRowIndex
        For i = 0 To Me.GridDocCount - 1
            Me.GridDoc.Item(i, 0) = False
        Next
        Me.GridDoc.CurrentRowIndex = CurRow
    End Sub


    ''' <summary>
    ''' Событие выбора каталога с файлами квитанций о приеме/неприеме ЭККР
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnFolderBrowserEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim sPath As String = ""

        ' A trailing backslash is dropped before the path is offered to the dialog as its starting
        ' folder.
        sPath = Me.TbPath.Text.Trim
        If sPath.Length > 0 Then
            If sPath.Substring(sPath.Length - 1, 1) = "\" Then
                sPath = sPath.Substring(0, sPath.Length - 1)
            End If
            Try
                ' Dir with the Directory attribute returns a non-empty name for an existing
                ' folder. Any error is ignored, and the dialog then opens at its default location.
                If Dir(sPath, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = sPath
                End If
            Catch ex As Exception

            End Try

        End If

        ' A confirmed, non-empty choice replaces the path and reloads the grid at once, using the
        ' current date filters.
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                Me.TbPath.Text = FolderBrowserDialog1.SelectedPath
                FillGrid(Me.TbPath.Text)
            End If
        End If
        ' The dialog component is disposed after each use.
        FolderBrowserDialog1.Dispose()
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clears all four date filters, then reruns selection, so the path is validated again
        ' before the grid is refilled without filters.
        Me.tbD_ES_BEG.Text = ""
        Me.tbD_ES_END.Text = ""
        Me.tbD_REPLY_BEG.Text = ""
        Me.tbD_REPLY_END.Text = ""

        btnSelect_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Проверка условий отбора на соответствие "дата окончания" больше "даты начала"
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CheckUslOtbora() As Boolean
        ' The checks run in order: path present, folder exists, ES range, then reply range. Each
        ' range is checked only when both of its ends are filled.
        CheckUslOtbora = False
        If Me.TbPath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует путь к каталогу с квитанциями о принятии/непринятии ЭККР.", MsgBoxStyle.Exclamation, Me.Text)
            Me.BtnFolderBrowser.Focus()
        ElseIf Not System.IO.Directory.Exists(Me.TbPath.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с квитанциями о принятии/непринятии ЭККР.", MsgBoxStyle.Exclamation, Me.Text)
            Me.TbPath.Focus()
        ElseIf ((Me.tbD_ES_BEG.Text.Trim.Length <> 0) And (Me.tbD_ES_END.Text.Trim.Length <> 0)) AndAlso FormatDateForEqual(Me.tbD_ES_BEG.Text) > FormatDateForEqual(Me.tbD_ES_END.Text) Then
            Beep()
            MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbD_ES_BEG.Focus()

        ElseIf ((Me.tbD_REPLY_BEG.Text.Trim.Length <> 0) And (Me.tbD_REPLY_END.Text.Trim.Length <> 0)) AndAlso FormatDateForEqual(Me.tbD_REPLY_BEG.Text) > FormatDateForEqual(Me.tbD_REPLY_END.Text) Then
            Beep()
            MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbD_REPLY_BEG.Focus()

        Else
            CheckUslOtbora = True
        End If

    End Function
    ''' <summary>
    ''' Событие нажатия кнопки отбора актов по указанным условиям
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' The grid is refilled only after the path and date ranges pass validation.
        If CheckUslOtbora() Then
            FillGrid(Me.TbPath.Text)
        End If
    End Sub

    ''' <summary>
    ''' Просмотр квитанции
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim strPathNameECKR As String
        ' Opens the receipt of the current row by joining the folder path and its file name, and
        ' does nothing if the name is empty.
        If Me.GridDoc.Item(Me.GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim.Length > 0 Then
            strPathNameECKR = Me.TbPath.Text.Trim + "\" & Me.GridDoc.Item(Me.GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString.Trim
            ShowByViewerFromReestr(strPathNameECKR, Me.Handle, False)
        End If

    End Sub

    ''' <summary>
    ''' Событие открытия контекстного меню таблицы GridDoc, доступности пунктов меню 
    ''' и изменения заголовка пункта меню управления цветовой поддержкой
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CntMnu4512_KVITOK_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CntMnu4512U_KVIT.Popup
        ' The menu items mirror the buttons' enabled state, and the colour item's caption offers
        ' the opposite of the current colouring state.
        MnuPrint.Enabled = Me.btnPrint.Enabled
        MnuSaveKvitok.Enabled = Me.btnSaveKvitok.Enabled
        MnuColor.Enabled = True
        If Priz_Color = False Then
            Me.MnuColorOff.Text = "Включить"
        Else
            Me.MnuColorOff.Text = "Отключить"
        End If
    End Sub

    ''' <summary>
    ''' Обновление формы на неровность цвета
    ''' Выведение на экран формы с условными обозначениями по цвету в таблице
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MnuShowLeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuShowLeg.Click
        ' Shows the colour legend form modally.
        Dim ShowLeg As New FrmLegenda4512U_KVIT
        ShowLeg.ShowDialog()
    End Sub

    ''' <summary>
    ''' Обновление формы для изменения признака раскраски таблицы
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MnuColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        ' Flips the colouring flag and repaints the grid. The column styles themselves are not
        ' rebuilt here.
        Priz_Color = Not Priz_Color
        GridDoc.Refresh()
    End Sub

    ''' <summary>
    ''' Установка доступности выбора имени каталога при 
    ''' перемещении файлов квитанций
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rbMoveKVIT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMoveKVIT.CheckedChanged
        ' The subfolder name can be edited only in move mode.
        Me.tbNewDirectory.Enabled = Me.rbMoveKVIT.Checked
        If Me.rbMoveKVIT.Checked And Me.tbNewDirectory.Text.Trim.Length = 0 Then
            ' In move mode an empty name defaults to the current date as day.month.year text, e.g.
            ' "05.03.2024".
            Me.tbNewDirectory.Text = Format(Date.Now, "dd.MM.yyyy")
        End If
        ' Leaving move mode clears the name, so returning to move mode restores the date default.
        If Not Me.rbMoveKVIT.Checked Then
            Me.tbNewDirectory.Text = ""
        End If
    End Sub

    Private Sub tbNewDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        ' Every edit of the subfolder name is passed through FiltrFileName.
        FiltrFileName(Me.tbNewDirectory)
    End Sub

    ''' <summary>
    ''' Конец заполнения поля ввода даты с
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tbD_ES_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ES_BEG.KeyDown
        ' Enter moves focus to the next control in tab order instead of being handled by the text
        ' box.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Проверка ввода данныхв поле tbD_ES_END
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tbD_ES_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ES_END.TextChanged
        ' Each date box is filtered with FiltrInputDate on every text change and reformatted with
        ' FormatInputDate when it loses focus.
        FiltrInputDate(Me.tbD_ES_END)
    End Sub

    ''' <summary>
    ''' Конец заполнения поля ввода даты по
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tbD_ES_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ES_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_REPLY_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY_BEG.TextChanged
        FiltrInputDate(Me.tbD_REPLY_BEG)
    End Sub

    ''' <summary>
    ''' Конец заполнения поля ввода даты с
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tbD_REPLY_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Конец заполнения поля ввода даты по 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tbD_REPLY_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY_END.KeyDown
        ' Enter in the last date box wraps focus back to the first date box rather than moving on
        ' in tab order.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.tbD_ES_BEG.Focus()
        End If
    End Sub

    Private Sub tbD_REPLY_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY_END.TextChanged
        FiltrInputDate(Me.tbD_REPLY_END)
    End Sub

    Private Sub tbD_ES_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ES_BEG.TextChanged
        FiltrInputDate(Me.tbD_ES_BEG)
    End Sub

    Private Sub tbD_ES_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ES_BEG.LostFocus
        FormatInputDate(Me.tbD_ES_BEG)
    End Sub

    Private Sub tbD_ES_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ES_END.LostFocus
        FormatInputDate(Me.tbD_ES_END)
    End Sub

    Private Sub tbD_REPLY_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY_BEG.LostFocus
        FormatInputDate(Me.tbD_REPLY_BEG)
    End Sub

    Private Sub tbD_REPLY_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY_END.LostFocus
        FormatInputDate(Me.tbD_REPLY_END)
    End Sub

    ''' <summary>
    ''' Enter on the checkbox also returns focus to the first date box.
    ''' </summary>
    Private Sub chkSaveKvitok_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSaveKvitok.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_ES_BEG.Focus()
        End If
    End Sub

    Private Sub MnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrint.Click
        ' The menu items reuse the button handlers through PerformClick, which has no effect while
        ' a button is disabled.
        btnPrint.PerformClick()
    End Sub

    Private Sub MnuSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveKvitok.Click
        btnSaveKvitok.PerformClick()
    End Sub

    ''' <summary>
    ''' Проверка на соответствие наименования файла квитанции
    ''' </summary>
    ''' <param name="FileName">проверяемое имя файла квитанции</param>
    ''' <param name="Ext">расширение файла</param>
    ''' <param name="iLen">количество символов в имени файла</param>
    ''' <returns>True- имя файла квитанции соответствует</returns>
    ''' <remarks></remarks>
    Function IsFormatKVIT(ByVal FileName As String, ByVal Ext As String, ByVal iLen As Integer) As Boolean
        ' Accepts a name only if it has exactly iLen characters before the extension and
        ' underscores at nine fixed positions. FillGrid passes 55 as iLen.
        IsFormatKVIT = False
        ' The extension length includes its dot. For example, with ".xml" a 59-character name has
        ' 55 characters before the extension. The length test comes first so that the Substring
        ' calls below never index past the end.
        If (FileName.Length - Ext.Length) <> iLen Then
            IsFormatKVIT = False
        ElseIf FileName.Substring(10, 1) <> "_" Or FileName.Substring(15, 1) <> "_" Or FileName.Substring(20, 1) <> "_" Or FileName.Substring(22, 1) <> "_" Or FileName.Substring(24, 1) <> "_" Or FileName.Substring(29, 1) <> "_" Or FileName.Substring(34, 1) <> "_" Or FileName.Substring(39, 1) <> "_" Or FileName.Substring(48, 1) <> "_" Then
            IsFormatKVIT = False
        Else
            IsFormatKVIT = True
        End If
    End Function

End Class

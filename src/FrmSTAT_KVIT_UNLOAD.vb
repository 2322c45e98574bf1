' Filters rows returned by the stored procedure STAT_KVIT_SELECT by two date ranges, a result
' code, a status code and a checkbox flag, then writes the stored binary content of the rows
' chosen in gridES to files in a user-selected folder. After the files are written, it saves a
' text protocol that lists which files were written and which had no stored content. FillGrid
' turns the control values into SQL literals and, after a successful fill, SaveParam snapshots the
' same controls into the Old_ fields. ChangeFilter rebuilds those values and compares them with
' the snapshot, so btnRun_Click blocks the export whenever the grid no longer matches the visible
' criteria. The export button is enabled only after a fill that returned rows, and never for an
' audit user. The path of the last protocol is kept so btnProtokol can reopen it.
Imports System.IO
Imports System.Text

Public Class FrmSTAT_KVIT_UNLOAD

    ''' <summary>
    ''' The Old_ fields hold the filter as it was when the grid was last filled. An empty string
    ''' means the control was blank or set to "all"; codes are stored unquoted, in the same form
    ''' ChangeFilter builds, so the two can be compared directly.
    ''' </summary>
    Private Old_D_ESSF_C As String = ""
    Private Old_D_ESSF_PO As String = ""
    Private Old_D_LOAD_FROM_FTS_C As String = ""
    Private Old_D_LOAD_FROM_FTS_PO As String = ""
    Private Old_REZ_ESSF As String = ""
    Private Old_STATUS_CHECK As String = ""
    Private Old_NoARJ As String = ""

    ''' <summary>
    ''' Row count from the last successful fill, used only to decide whether btnRun is enabled; a
    ''' fill that throws leaves the previous value in place.
    ''' </summary>
    Private Count As Integer = 0

    ''' <summary>
    ''' Full path of the last protocol file written; it is set to empty when writing the protocol
    ''' fails, which also hides btnProtokol.
    ''' </summary>
    Private remLastProtokolFileName As String = ""

    ''' <summary>
    ''' The item order in both combos matters, because FillGrid, ChangeFilter and SaveParam map
    ''' SelectedIndex positions to codes, with index 0 meaning "all". Adding or reordering items
    ''' requires matching changes in all three methods. Binding an empty DataTable gives the grid a
    ''' data source before the first filter is applied.
    ''' </summary>
    Private Sub FrmSetD_PRED_STAT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If BCCAS.Current.User.IsAUDIT Then
            btnRun.Enabled = False
        End If

        cmbREZ_ESSF.Items.Add("< все >")
        cmbREZ_ESSF.Items.Add("ЭС принято (сформирована квитанция о принятии ЭС)")
        cmbREZ_ESSF.Items.Add("ЭС не принято (сформирована квитанция о непринятии ЭС)")
        cmbREZ_ESSF.SelectedIndex = 0

        cmbSTATUS_CHECK.Items.Add("< все >")
        cmbSTATUS_CHECK.Items.Add("Отправлен")
        cmbSTATUS_CHECK.Items.Add("Принят")
        cmbSTATUS_CHECK.Items.Add("Не принят")
        cmbSTATUS_CHECK.SelectedIndex = 0

        gridES.UpdateDataSource(New DataTable)

        SetLabelsBold(Me)


    End Sub

#Region "Заполнение грида"
    Private Sub FillGrid()
        Dim ds As New DataSet
        Dim da As SqlClient.SqlDataAdapter

        Dim D_ESSF_C As String = "NULL"
        Dim D_ESSF_PO As String = "NULL"
        Dim D_LOAD_FROM_FTS_C As String = "NULL"
        Dim D_LOAD_FROM_FTS_PO As String = "NULL"
        Dim REZ_ESSF As String = "NULL"

        Dim STATUS_CHECK As String = "NULL"
        Dim NoARJ As String = "NULL"

        LbCount.Text = ""
        LbES.Text = ""

        ' The result of FormatDateForSQL is pasted directly into the command text, so it has to be
        ' a complete SQL literal, including any quotes it needs.
        If (tbD_ESSF_C.Text.Trim.Length > 0) Then D_ESSF_C = FormatDateForSQL(tbD_ESSF_C.Text.Trim)
        If (tbD_ESSF_PO.Text.Trim.Length > 0) Then D_ESSF_PO = FormatDateForSQL(tbD_ESSF_PO.Text.Trim)
        If (tbD_LOAD_FROM_FTS_C.Text.Trim.Length > 0) Then D_LOAD_FROM_FTS_C = FormatDateForSQL(tbD_LOAD_FROM_FTS_C.Text.Trim)
        If (tbD_LOAD_FROM_FTS_PO.Text.Trim.Length > 0) Then D_LOAD_FROM_FTS_PO = FormatDateForSQL(tbD_LOAD_FROM_FTS_PO.Text.Trim)

        ' REZ_ESSF is passed as a quoted string and STATUS_CHECK as a bare number. Result index 1
        ' maps to '0' and index 2 to '1'; status indexes 1 to 3 map to 0 to 2.
        If (cmbREZ_ESSF.SelectedIndex > 0) Then
            Select Case cmbREZ_ESSF.SelectedIndex
                Case 1
                    REZ_ESSF = "'0'"
                Case 2
                    REZ_ESSF = "'1'"
            End Select
        End If

        If (cmbSTATUS_CHECK.SelectedIndex > 0) Then
            Select Case cmbSTATUS_CHECK.SelectedIndex
                Case 1
                    STATUS_CHECK = "0"
                Case 2
                    STATUS_CHECK = "1"
                Case 3
                    STATUS_CHECK = "2"
            End Select
        End If

        ' When the checkbox is ticked, @PR_NO_ARJ receives '*'; otherwise it stays NULL.
        If (chkNoARJ.Checked) Then NoARJ = "'*'"

        Try
            ' The shared connection is opened here and closed in Finally, so it is released even
            ' when Fill throws. On an error the method exits before the grid, the button or the
            ' saved filter are touched, so the snapshot still describes the old grid contents.
            Common.gConString.Open()
            da = New SqlClient.SqlDataAdapter("EXECUTE STAT_KVIT_SELECT " &
                                                "        @BANK_ID                 = " & Common.gBANK_ID.ToString &
                                                ",         @D_ESSF_BEG              = " & D_ESSF_C &
                                                ",         @D_ESSF_END              = " & D_ESSF_PO &
                                                ",         @D_LOAD_FROM_FTS_BEG     = " & D_LOAD_FROM_FTS_C &
                                                ",         @D_LOAD_FROM_FTS_END     = " & D_LOAD_FROM_FTS_PO &
                                                ",         @REZ_ESSF                = " & REZ_ESSF &
                                                ",         @STATUS_CHECK            = " & STATUS_CHECK &
                                                ",         @PR_NO_ARJ               = " & NoARJ, Common.gConString)
            da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            da.Fill(ds)

            If Not IsNothing(ds) Then
                ' Only the first result table is counted and bound to the grid.
                Count = ds.Tables(0).Rows.Count
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы STAT_ARJ_FTS_DETAILS." & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Exit Sub
        Finally
            Common.gConString.Close()
        End Try

        If Not IsNothing(ds) Then
            gridES.UpdateDataSource(ds.Tables(0))
        End If


        ' Both conditions must hold for export to be allowed: the fill returned at least one row
        ' and the user is not an audit user.
        If Count > 0 And Not BCCAS.Current.User.IsAUDIT Then
            btnRun.Enabled = True
        Else
            btnRun.Enabled = False
        End If

        ' Called only after a successful fill, so the snapshot always describes the criteria that
        ' produced the rows now in the grid.
        SaveParam()

    End Sub

#End Region

    ''' <summary>
    ''' Returns True when any criterion differs from the snapshot taken by SaveParam. It uses the
    ''' same normalization: trimmed text, unquoted codes, and "*" for the checkbox. For example,
    ''' after filling with blank dates, typing a date into tbD_ESSF_C gives "dd.MM.yyyy" against "",
    ''' so the result is True. If this encoding and SaveParam's drift apart, every export will be
    ''' refused.
    ''' </summary>
    Private Function ChangeFilter() As Boolean
        Dim D_ESSF_C As String = ""
        Dim D_ESSF_PO As String = ""
        Dim D_LOAD_FROM_FTS_C As String = ""
        Dim D_LOAD_FROM_FTS_PO As String = ""
        Dim REZ_ESSF As String = ""
        Dim STATUS_CHECK As String = ""
        Dim NoARJ As String = ""

        ChangeFilter = False

        If (tbD_ESSF_C.Text.Trim.Length > 0) Then D_ESSF_C = tbD_ESSF_C.Text.Trim
        If (tbD_ESSF_PO.Text.Trim.Length > 0) Then D_ESSF_PO = tbD_ESSF_PO.Text.Trim
        If (tbD_LOAD_FROM_FTS_C.Text.Trim.Length > 0) Then D_LOAD_FROM_FTS_C = tbD_LOAD_FROM_FTS_C.Text.Trim
        If (tbD_LOAD_FROM_FTS_PO.Text.Trim.Length > 0) Then D_LOAD_FROM_FTS_PO = tbD_LOAD_FROM_FTS_PO.Text.Trim

        If (cmbREZ_ESSF.SelectedIndex > 0) Then
            Select Case cmbREZ_ESSF.SelectedIndex
                Case 1
                    REZ_ESSF = "0"
                Case 2
                    REZ_ESSF = "1"
            End Select
        End If

        If (cmbSTATUS_CHECK.SelectedIndex > 0) Then
            Select Case cmbSTATUS_CHECK.SelectedIndex
                Case 1
                    STATUS_CHECK = "0"
                Case 2
                    STATUS_CHECK = "1"
                Case 3
                    STATUS_CHECK = "2"
            End Select
        End If

        If (chkNoARJ.Checked) Then NoARJ = "*"

        If (Old_D_ESSF_C) <> (D_ESSF_C) Or (Old_D_ESSF_PO) <> (D_ESSF_PO) Or (Old_D_LOAD_FROM_FTS_C) <> (D_LOAD_FROM_FTS_C) Or (Old_D_LOAD_FROM_FTS_PO) <> (D_LOAD_FROM_FTS_PO) _
            Or (Old_REZ_ESSF) <> (REZ_ESSF) Or (Old_STATUS_CHECK) <> (STATUS_CHECK) Or (Old_NoARJ) <> (NoARJ) Then
            ChangeFilter = True
        End If

    End Function


#Region "Выгрузка квитанций"


    ''' <summary>
    ''' Export is refused while the controls differ from the criteria last applied, so the files
    ''' always come from the rows produced by the visible filter. Focus moves to the filter button
    ''' so the user can reapply the filter.
    ''' </summary>
    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        If (ChangeFilter()) Then
            BCCAS.Message.Warning("Были изменены условия отбора информации. Необходимо применить условия отбора.", Me.Text)
            btnFiltr.Focus()
            Exit Sub
        End If
        KVIT_UNLOAD()

    End Sub

    ''' <summary>
    ''' Runs a chain of checks and stops at the first that fails: protocol folder configured,
    ''' protocol folder exists, target folder given and creatable, and at least one chosen row with
    ''' stored content. After user confirmation, it writes each file, writes the protocol and
    ''' reports the outcome.
    ''' </summary>
    Private Sub KVIT_UNLOAD()

        Dim strPath As String = ""
        Dim strPathToProtokol As String = ""
        Dim CountNoKVIT As Long = 0
        Dim msgText As String = ""


        ' The message tells the user to set the protocol folder under the working-directories
        ' settings in the main menu and then retry.
        If Len(Trim(gPathProtokol)) = 0 Then
            If Len(Trim(gPathProtokol)) = 0 Then msgText = msgText + "Не указан путь к каталогу протоколов." + vbNewLine + vbNewLine
            msgText = msgText _
                   + "Зайдите в пункт главного меню" + vbNewLine _
                   + "Файл -> Настройка - > Рабочие каталоги" + vbNewLine _
                   + "и укажите путь к каталогу протоколов" + vbNewLine _
                   + "(раздел ""3. Прочие каталоги для хранения и обработки информации"")." + vbNewLine _
                   + "Повторите действия по приёму информации."

            MsgBox(msgText, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        ' Dir with vbDirectory returns an empty string when the folder is not found.
        If Len(Trim(Dir(gPathProtokol, vbDirectory))) = 0 Then
            Beep()
            MsgBox("Каталог для протоколов (указанный в настройке программных средств) не найден.", _
                   MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        If tbPathToKVIT.Text.Trim.Length = 0 Then
            BCCAS.Message.Information("Укажите путь к каталогу для выгрузки из базы данных квитанций(и) о принятии (непринятии) ЭС.", Me.Text)
            tbPathToKVIT.Focus()
            Exit Sub
        End If

        ' Creates the target folder if it is missing. Any exception, such as from an invalid path
        ' or denied access, is reported as a wrong path, and the export stops.
        Try
            strPath = tbPathToKVIT.Text.Trim
            If Not IO.Directory.Exists(strPath) Then
                IO.Directory.CreateDirectory(strPath)
            End If
        Catch ex As Exception
            BCCAS.Message.Information("Неверный путь к каталогу для выгрузки из базы данных квитанций(и) о принятии (непринятии) ЭС.", Me.Text)
            tbPathToKVIT.Focus()
            Exit Sub
        End Try


        If gridES.ChosenRowCount = 0 Then
            BCCAS.Message.Information("Не выбраны квитанции о принятии (непринятии) ЭС.", Me.Text)
            Exit Sub
        Else
            ' Counts chosen rows whose KVIT_FILE is DBNull. With 5 chosen rows and 2 empty ones,
            ' the confirmation mentions the 2 and the export continues; with 5 of 5 empty, it
            ' stops here.
            For Each row As DataGridViewRow In gridES.ChosenRows
                If IsDBNull(row.Cells("KVIT_FILE").Value) Then
                    CountNoKVIT = CountNoKVIT + 1
                End If
            Next

            If gridES.ChosenRowCount = CountNoKVIT Then
                BCCAS.Message.Information("Выбранные квитанции о принятии (непринятии) ЭС не сохранены в базе данных.", Me.Text)
                gridES.Focus()
                Exit Sub
            Else
                If BCCAS.Message.Question("Выбрано квитанций - " & gridES.ChosenRowCount.ToString & "." & IIf(CountNoKVIT > 0, vbNewLine & "Среди выбранных квитанций " & CountNoKVIT.ToString & " не сохраненны в базе данных.", "") _
                                    , "Вы действительно хотите выгрузить квитанции из базы данных в указанный каталог ?", Me.Text, True) = System.Windows.Forms.DialogResult.Yes Then

                    ' A trailing backslash is added so that plain concatenation with a file name
                    ' lands inside the folder: "C:\Out" becomes "C:\Out\". strPath is non-empty
                    ' here because of the earlier length check.
                    strPath = IIf(strPath.Substring(strPath.Length - 1, 1) <> "\", strPath + "\", strPath)
                    strPathToProtokol = IIf(gPathProtokol.Substring(gPathProtokol.Length - 1, 1) <> "\", gPathProtokol + "\", gPathProtokol)

                    Cursor.Current = Cursors.WaitCursor
                    ' The progress bar range equals the chosen row count, and the bar advances
                    ' once per row.
                    pbKVIT.Minimum = 0
                    pbKVIT.Maximum = gridES.ChosenRowCount
                    pbKVIT.Value = 0

                    ' The same timestamp appears in the protocol header and in the protocol file
                    ' name.
                    Dim d As String = Format(Date.Now, "dd.MM.yyyy HH:mm:ss")
                    Dim sProtokol As String = "=============================================================================================" & vbNewLine _
                                              & "Протокол выгрузки квитанций от " & d & vbNewLine & vbNewLine

                    Dim listFiles As New List(Of String)
                    Dim listNoKVIT As New List(Of String)

                    ' Rows with content go to KVIT_Save, which adds the name to listFiles only
                    ' after a successful write. Rows without content add either their file name
                    ' or, when that name is blank, a line built from NFILE_ESSF.
                    For Each row As DataGridViewRow In gridES.ChosenRows
                        pbKVIT.Value += 1

                        If Not IsDBNull(row.Cells("KVIT_FILE").Value) Then
                            KVIT_Save(strPath, row.Cells("KVIT_FILE").Value, row.Cells("KVIT_FILENAME").FormattedValue.ToString, listFiles)
                        Else
                            listNoKVIT.Add(IIf(row.Cells("KVIT_FILENAME").FormattedValue.ToString.Trim.Length > 0, row.Cells("KVIT_FILENAME").FormattedValue.ToString, "Наименование квитанции ЭС " & row.Cells("NFILE_ESSF").FormattedValue.ToString & " отсутствует в базе данных."))
                        End If
                    Next

                    ' Path.GetFileName keeps only the part after the last path separator, so the
                    ' protocol shows bare names.
                    For i As Integer = 0 To listFiles.Count - 1
                        listFiles.Item(i) = Path.GetFileName(listFiles.Item(i))
                    Next
                    For i As Integer = 0 To listNoKVIT.Count - 1
                        listNoKVIT.Item(i) = Path.GetFileName(listNoKVIT.Item(i))
                    Next

                    ' The protocol consists of a header, the target folder, the count and list of
                    ' written files, a separator line, and then, only if any exist, the list of
                    ' rows that had no stored content.
                    sProtokol = sProtokol & "В каталоге " & strPath & " сформировано файлов - " & listFiles.Count.ToString() & vbNewLine & vbNewLine _
                                & IIf(listFiles.Count > 0, "Список сформированных файлов:" & vbNewLine & String.Join(vbNewLine, listFiles) & vbNewLine & vbNewLine, "") _
                                & "============================================================================================="

                    sProtokol = sProtokol & IIf(listNoKVIT.Count > 0, vbNewLine & vbNewLine & "Список не сформированных файлов, по причине отсутствия квитанции в базе данных:" & vbNewLine & String.Join(vbNewLine, listNoKVIT) & vbNewLine & vbNewLine, "")

                    Dim strProtokol_FileName = ""
                    Try
                        ' Colons in the time are replaced with underscores because Windows file
                        ' names cannot contain ":"; HH:mm:ss becomes HH_mm_ss. The False argument
                        ' overwrites any existing file with the same name, and Encoding.Default
                        ' writes in the system ANSI code page.
                        strProtokol_FileName = strPathToProtokol & "Протокол выгрузки квитанций от " & d.Replace(":", "_") & ".txt"
                        Dim sw As New StreamWriter(strProtokol_FileName, False, Encoding.Default)
                        sw.Write(sProtokol)
                        sw.Close()
                    Catch ex As Exception
                        BCCAS.Message.Information("Произошла ошибка при формировании файла протокола:" & vbNewLine & ex.ToString, "")
                        strProtokol_FileName = ""
                    End Try

                    pbKVIT.Value = 0

                    ' This reminder about adding the bank's authentication code is appended to
                    ' whichever final message is shown.
                    Dim sText = vbNewLine _
                                + vbNewLine + vbNewLine _
                                + "Внимание !" + vbNewLine _
                                + "Для дальнейшего формирования архивного файла уполномоченного банка квитанции необходимо" + vbNewLine _
                                + "снабдить кодом аутентификации уполномоченного банка."
                    ' When a protocol was written, its path is remembered, btnProtokol is shown,
                    ' and the user is offered the chance to open the protocol right away.
                    If strProtokol_FileName.Length > 0 Then
                        remLastProtokolFileName = strProtokol_FileName
                        btnProtokol.Visible = True
                        If (BCCAS.Message.Question("Выгрузка квитанций успешно выполнена." + sText, vbNewLine + vbNewLine + "Сформирован файл протокола:" + vbNewLine + strProtokol_FileName + vbNewLine + vbNewLine + "Просмотреть протокол?", Me.Text, True) = DialogResult.Yes) Then
                            ShowByViewerFromReestr(strProtokol_FileName, Handle, False)
                        End If
                    Else
                        remLastProtokolFileName = ""
                        btnProtokol.Visible = False
                        BCCAS.Message.Information("Формирование документов успешно выполнено." + sText, Me.Text)
                    End If


                    ' All choice marks are cleared after the export, so a repeated click needs a
                    ' fresh selection.
                    gridES.ChooseAllRows(False)

                    Cursor.Current = Cursors.Default

                    ' A full garbage collection is forced and pending finalizers are awaited
                    ' before the method returns.
                    GC.Collect()
                    GC.WaitForPendingFinalizers()
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' KVIT must hold a Byte array. The conversion happens before the Try block, so a value of any
    ''' other type throws to the caller rather than showing the message below. The byte count is
    ''' UBound + 1: a 1024-byte array has UBound 1023, giving 1024. FileMode.Create overwrites an
    ''' existing file with the same name. On a write error the name is not added to listFiles, so
    ''' the protocol counts only files actually written.
    ''' </summary>
    Private Sub KVIT_Save(ByVal strPathToKVIT As String, ByVal KVIT As Object, ByVal KVIT_FILENAME As String, ByRef listFiles As List(Of String))


        Dim b As Byte() = KVIT
        Dim cb As Long = UBound(b) + 1 ' длина содержимого

        Dim fs As FileStream = Nothing
        Try
            fs = New FileStream(strPathToKVIT + KVIT_FILENAME, FileMode.Create, FileAccess.Write)
            fs.Write(b, 0, cb)
        Catch ex As Exception
            MsgError("Ошибка при записи файла на диск. " + vbNewLine + ex.Message + vbNewLine + ex.Source.ToString, "Сообщение об ошибке")
            Exit Sub
        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try
        listFiles.Add(KVIT_FILENAME)

    End Sub

#End Region

#Region "Сохранение параметров отбора"

    ''' <summary>
    ''' Clears the snapshot and then refills it from the controls, using exactly the encoding that
    ''' ChangeFilter produces.
    ''' </summary>
    Private Sub SaveParam()

        Old_D_ESSF_C = ""
        Old_D_ESSF_PO = ""
        Old_D_LOAD_FROM_FTS_C = ""
        Old_D_LOAD_FROM_FTS_PO = ""
        Old_REZ_ESSF = ""
        Old_STATUS_CHECK = ""
        Old_NoARJ = ""

        If (tbD_ESSF_C.Text.Trim.Length > 0) Then Old_D_ESSF_C = tbD_ESSF_C.Text.Trim
        If (tbD_ESSF_PO.Text.Trim.Length > 0) Then Old_D_ESSF_PO = tbD_ESSF_PO.Text.Trim
        If (tbD_LOAD_FROM_FTS_C.Text.Trim.Length > 0) Then Old_D_LOAD_FROM_FTS_C = tbD_LOAD_FROM_FTS_C.Text.Trim
        If (tbD_LOAD_FROM_FTS_PO.Text.Trim.Length > 0) Then Old_D_LOAD_FROM_FTS_PO = tbD_LOAD_FROM_FTS_PO.Text.Trim

        If (cmbREZ_ESSF.SelectedIndex > 0) Then
            Select Case cmbREZ_ESSF.SelectedIndex
                Case 1
                    Old_REZ_ESSF = "0"
                Case 2
                    Old_REZ_ESSF = "1"
            End Select
        End If

        If (cmbSTATUS_CHECK.SelectedIndex > 0) Then
            Select Case cmbSTATUS_CHECK.SelectedIndex
                Case 1
                    Old_STATUS_CHECK = "0"
                Case 2
                    Old_STATUS_CHECK = "1"
                Case 3
                    Old_STATUS_CHECK = "2"
            End Select
        End If

        If (chkNoARJ.Checked) Then Old_NoARJ = "*"

    End Sub
#End Region


#Region "Проверка введённой информации"


    ''' <summary>
    ''' A range is checked only when both of its ends are filled, and equal dates pass. The &gt;
    ''' comparison relies on FormatDateForEqual returning values that order like dates. On the first
    ''' reversed range, focus moves to that range's start field and the function returns False.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        If tbD_ESSF_C.Text.Trim.Length > 0 And tbD_ESSF_PO.Text.Trim.Length > 0 Then
            If (FormatDateForEqual(tbD_ESSF_C.Text.Trim)) > (FormatDateForEqual(tbD_ESSF_PO.Text.Trim)) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_ESSF_C.Focus()
                Exit Function
            End If
        End If

        If tbD_LOAD_FROM_FTS_C.Text.Trim.Length > 0 And tbD_LOAD_FROM_FTS_PO.Text.Trim.Length > 0 Then
            If (FormatDateForEqual(tbD_LOAD_FROM_FTS_C.Text.Trim)) > (FormatDateForEqual(tbD_LOAD_FROM_FTS_PO.Text.Trim)) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_LOAD_FROM_FTS_C.Focus()
                Exit Function
            End If
        End If

        Check = True
    End Function

#End Region

#Region "Счетчик записей"

    ''' <summary>
    ''' Shows the 1-based position of the current row against the total; the third of 10 rows reads
    ''' "3 / 10". LbES shows that row's NFILE_ESSF.
    ''' </summary>
    Private Sub gridES_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridES.CurrentCellChanged
        If gridES.CurrentRow Is Nothing Then
            LbCount.Text = "0"
            LbES.Text = ""
            Exit Sub
        End If
        LbCount.Text = (gridES.CurrentRow.Index + 1).ToString + " / " + gridES.RowCount.ToString

        LbES.Text = gridES.CurrentRow.Cells("NFILE_ESSF").FormattedValue
    End Sub

#End Region

    ''' <summary>
    ''' Reopens the protocol from the last export; nothing happens if no protocol has been written
    ''' yet or the last write failed.
    ''' </summary>
    Private Sub btnProtokol_Click(sender As Object, e As EventArgs) Handles btnProtokol.Click
        If remLastProtokolFileName.Length > 0 Then
            ShowByViewerFromReestr(remLastProtokolFileName, Handle, False)
        End If
    End Sub

#Region "Работа с элементами управления"

    ''' <summary>
    ''' Enter moves focus to the next control in tab order. The other KeyDown handlers below, apart
    ''' from the checkbox, do the same.
    ''' </summary>
    Private Sub tbD_DOC_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ESSF_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' TextChanged filters the characters typed into the date box, and LostFocus formats the
    ''' finished entry.
    ''' </summary>
    Private Sub tbD_DOC_C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ESSF_C.TextChanged
        FiltrInputDate(tbD_ESSF_C)
    End Sub

    Private Sub tbD_DOC_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ESSF_C.LostFocus
        FormatInputDate(tbD_ESSF_C, True)
    End Sub

    Private Sub tbD_DOC_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ESSF_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_DOC_PO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ESSF_PO.TextChanged
        FiltrInputDate(tbD_ESSF_PO)
    End Sub

    Private Sub tbD_DOC_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ESSF_PO.LostFocus
        FormatInputDate(tbD_ESSF_PO, True)
    End Sub

    ''' <summary>
    ''' FrmMonth opens with the current text; if it returns an empty sDate, the existing text is
    ''' kept.
    ''' </summary>
    Private Sub btnMonth_D_DOC_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_ESSF_C.Click
        Dim s As String = tbD_ESSF_C.Text.Trim
        Dim frmForm As New FrmMonth(s, False)
        frmForm.ShowDialog()
        tbD_ESSF_C.Text = IIf(frmForm.sDate.Trim.Length > 0, frmForm.sDate.Trim, tbD_ESSF_C.Text)

    End Sub

    Private Sub btnMonth_D_DOC_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_ESSF_PO.Click
        Dim s As String = tbD_ESSF_PO.Text.Trim
        Dim frmForm As New FrmMonth(s, False)
        frmForm.ShowDialog()
        tbD_ESSF_PO.Text = IIf(frmForm.sDate.Trim.Length > 0, frmForm.sDate.Trim, tbD_ESSF_PO.Text)
    End Sub

    ''' <summary>
    ''' Only the controls are reset; the grid and the snapshot stay as they were, so ChangeFilter
    ''' reports a change until the filter is applied again.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbD_ESSF_C.Text = ""
        tbD_ESSF_PO.Text = ""
        tbD_LOAD_FROM_FTS_C.Text = ""
        tbD_LOAD_FROM_FTS_PO.Text = ""

        cmbREZ_ESSF.SelectedIndex = 0
        cmbSTATUS_CHECK.SelectedIndex = 0
        chkNoARJ.Checked = False

    End Sub

    ''' <summary>
    ''' The grid is refilled only when both date ranges are in order.
    ''' </summary>
    Private Sub btnFiltr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltr.Click
        If Check() Then
            FillGrid()
        End If

    End Sub

    Private Sub btnMonth_D_LOAD_FROM_FTS_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_LOAD_FROM_FTS_C.Click
        Dim s As String = tbD_LOAD_FROM_FTS_C.Text.Trim
        Dim frmForm As New FrmMonth(s, False)
        frmForm.ShowDialog()
        tbD_LOAD_FROM_FTS_C.Text = IIf(frmForm.sDate.Trim.Length > 0, frmForm.sDate.Trim, tbD_LOAD_FROM_FTS_C.Text)
    End Sub


    Private Sub btnMonth_D_LOAD_FROM_FTS_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_LOAD_FROM_FTS_PO.Click
        Dim s As String = tbD_LOAD_FROM_FTS_PO.Text.Trim
        Dim frmForm As New FrmMonth(s, False)
        frmForm.ShowDialog()
        tbD_LOAD_FROM_FTS_PO.Text = IIf(frmForm.sDate.Trim.Length > 0, frmForm.sDate.Trim, tbD_LOAD_FROM_FTS_PO.Text)
    End Sub

    ''' <summary>
    ''' A trailing backslash is removed before the Dir check. If Dir throws or finds nothing, the
    ''' dialog opens at its default location. The dialog is disposed after each use.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(sender As Object, e As EventArgs) Handles BtnFolderBrowser.Click

        Dim s As String = tbPathToKVIT.Text.Trim
        If s.Length > 0 Then
            If s.Substring(s.Length - 1, 1) = "\" Then
                s = s.Substring(0, s.Length - 1)
            End If
            Try
                If Dir(s, vbDirectory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        End If

        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            tbPathToKVIT.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    Private Sub tbD_LOAD_FROM_FTS_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_LOAD_FROM_FTS_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_LOAD_FROM_FTS_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_LOAD_FROM_FTS_PO.LostFocus
        FormatInputDate(tbD_LOAD_FROM_FTS_PO, True)
    End Sub

    Private Sub tbD_LOAD_FROM_FTS_PO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_LOAD_FROM_FTS_PO.TextChanged
        FiltrInputDate(tbD_LOAD_FROM_FTS_PO)
    End Sub

    Private Sub tbD_LOAD_FROM_FTS_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_LOAD_FROM_FTS_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_LOAD_FROM_FTS_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_LOAD_FROM_FTS_C.LostFocus
        FormatInputDate(tbD_LOAD_FROM_FTS_C, True)
    End Sub

    Private Sub tbD_LOAD_FROM_FTS_C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_LOAD_FROM_FTS_C.TextChanged
        FiltrInputDate(tbD_LOAD_FROM_FTS_C)
    End Sub

    Private Sub cmbREZ_ESSF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbREZ_ESSF.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbSTATUS_CHECK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbSTATUS_CHECK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter on the checkbox, the last filter control, sends focus back to the first date field.
    ''' </summary>
    Private Sub chkNoARJ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkNoARJ.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_ESSF_C.Focus()
        End If
    End Sub

#End Region


End Class

' Lets the user filter stored receipt records through the GTD_KVIT_SELECT procedure, pick rows in
' gridES, write each picked row's stored bytes to a file in a chosen folder, and then write a text
' protocol into the configured protocol folder. The work runs as btnFiltr → Check → FillGrid →
' SaveParam, and later as btnRun → ChangeFilter → KVIT_UNLOAD → KVIT_Save for each picked row. The
' Old_* fields hold the filter that was last applied. ChangeFilter compares the controls against
' that snapshot, so an unload is refused until the grid has been refreshed after any filter edit.
' remLastProtokolFileName keeps the last protocol path so btnProtokol can reopen it.
Imports System.IO
Imports BCCAS

Public Class FrmGTD_KVIT_UNLOAD
    ''' <summary>
    ''' Snapshot of the filter as it stood when the grid was last filled successfully. It uses the
    ''' ChangeFilter encoding: an empty string for an unset value and bare "0"/"1"/"2"/"*" with no
    ''' quotes, not the SQL text that FillGrid builds.
    ''' </summary>
    Private Old_D_ESDT_C As String = ""
    Private Old_D_ESDT_PO As String = ""
    Private Old_D_LOAD_FROM_FTS_C As String = ""
    Private Old_D_LOAD_FROM_FTS_PO As String = ""

    Private Old_REZ_ESDT As String = ""
    Private Old_STATUS_CHECK As String = ""
    Private Old_NoARJ As String = ""

    ''' <summary>
    ''' Row count from the last successful FillGrid, used only to decide whether btnRun is enabled.
    ''' </summary>
    Private Count As Integer = 0
    ''' <summary>
    ''' Full path of the last protocol written by KVIT_UNLOAD, or empty when writing it failed;
    ''' btnProtokol opens it.
    ''' </summary>
    Private remLastProtokolFileName As String = ""

    ''' <summary>
    ''' Audit users get btnRun disabled here, and FillGrid keeps it disabled for them. The order of
    ''' the combo items matters because FillGrid, ChangeFilter and SaveParam all map selections by
    ''' index.
    ''' </summary>
    Private Sub FrmSetD_PRED_STAT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Current.User.IsAUDIT Then
            btnRun.Enabled = False
        End If

        ' Index 0 means no filter; index 1 maps to result code 0 and index 2 to result code 1.
        cmbREZ_ESDT.Items.Add("< все >")
        cmbREZ_ESDT.Items.Add("ЭС принято (сформирована квитанция о принятии ЭС)")
        cmbREZ_ESDT.Items.Add("ЭС не принято (сформирована квитанция о непринятии ЭС)")
        cmbREZ_ESDT.SelectedIndex = 0

        ' Indices 1, 2 and 3 map to status codes 0, 1 and 2; index 0 leaves the status unfiltered.
        cmbSTATUS_CHECK.Items.Add("< все >")
        cmbSTATUS_CHECK.Items.Add("Отправлен")
        cmbSTATUS_CHECK.Items.Add("Принят")
        cmbSTATUS_CHECK.Items.Add("Не принят")
        cmbSTATUS_CHECK.SelectedIndex = 0

        ' Gives the grid an empty source so it has columns to bind before the first filter is
        ' applied.
        Call gridES.UpdateDataSource(New DataTable)

        Call Common.SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' Builds an EXECUTE statement in which every unset filter stays as the literal NULL, runs it
    ''' on the shared connection and binds the first result table to the grid. Only after a
    ''' successful fill does it update btnRun and take the snapshot. When the query fails, the Catch
    ''' exits before SaveParam, so the previous snapshot stays in place.
    ''' </summary>
    Private Sub FillGrid()
        Dim dsIsx As New DataSet
        Dim D_ESDT_C As String = "NULL", D_ESDT_PO As String = "NULL"
        Dim D_LOAD_FROM_FTS_C As String = "NULL", D_LOAD_FROM_FTS_PO As String = "NULL"
        Dim REZ_ESDT As String = "NULL"
        Dim STATUS_CHECK As String = "NULL"
        Dim CommandText As String = ""
        Dim NoARJ As String = "NULL"

        ' Cleared here and refilled by gridES_CurrentCellChanged once the grid gets a current row.
        LbCount.Text = ""
        LbES.Text = ""

        ' Each date bound is passed through Common.FormatDateForSQL only when its box is
        ' non-blank; otherwise the parameter stays NULL.
        If tbD_ESDT_C.Text.Trim.Length > 0 Then
            D_ESDT_C = Common.FormatDateForSQL(tbD_ESDT_C.Text.Trim())
        End If
        If tbD_ESDT_PO.Text.Trim.Length > 0 Then
            D_ESDT_PO = Common.FormatDateForSQL(tbD_ESDT_PO.Text.Trim())
        End If
        If tbD_LOAD_FROM_FTS_C.Text.Trim.Length > 0 Then
            D_LOAD_FROM_FTS_C = Common.FormatDateForSQL(tbD_LOAD_FROM_FTS_C.Text.Trim())
        End If
        If tbD_LOAD_FROM_FTS_PO.Text.Trim.Length > 0 Then
            D_LOAD_FROM_FTS_PO = Common.FormatDateForSQL(tbD_LOAD_FROM_FTS_PO.Text.Trim())
        End If

        ' The result filter is sent as a quoted string literal, while the status filter below is
        ' sent unquoted. For example, index 2 yields @REZ_ESDT = '1'.
        If cmbREZ_ESDT.SelectedIndex > 0 Then
            Select Case cmbREZ_ESDT.SelectedIndex
                Case 1
                    REZ_ESDT = "'" & "0" & "'"
                Case 2
                    REZ_ESDT = "'" & "1" & "'"
            End Select
        End If

        If cmbSTATUS_CHECK.SelectedIndex > 0 Then
            Select Case cmbSTATUS_CHECK.SelectedIndex
                Case 1
                    STATUS_CHECK = "0"
                Case 2
                    STATUS_CHECK = "1"
                Case 3
                    STATUS_CHECK = "2"
            End Select
        End If

        ' A checked box sends '*' to @PR_NO_ARJ; an unchecked box sends NULL.
        If chkNoARJ.Checked = True Then
            NoARJ = "'" & "*" & "'"
        End If

        Try
            ' The connection is opened here and closed in Finally, which also runs when the Catch
            ' leaves with Exit Sub.
            Common.gConString.Open()

            ' Example: with only the ESDT start date filled and status "Принят" selected, the text
            ' carries the formatted start date, @D_ESDT_END = NULL, both FTS load bounds NULL,
            ' @REZ_ESDT = NULL, @STATUS_CHECK = 1 and @PR_NO_ARJ = NULL, after the bank id from
            ' Common.gBANK_ID.
            CommandText = "EXECUTE GTD_KVIT_SELECT " &
                            "        @BANK_ID                 = " & Common.gBANK_ID.ToString & "," &
                            "        @D_ESDT_BEG              = " & D_ESDT_C & "," &
                            "        @D_ESDT_END              = " & D_ESDT_PO & "," &
                            "        @D_LOAD_FROM_FTS_BEG     = " & D_LOAD_FROM_FTS_C & "," &
                            "        @D_LOAD_FROM_FTS_END     = " & D_LOAD_FROM_FTS_PO & "," &
                            "        @REZ_ESDT                = " & REZ_ESDT & "," &
                            "        @STATUS_CHECK            = " & STATUS_CHECK & "," &
                            "        @PR_NO_ARJ               = " & NoARJ


            Dim da As New SqlClient.SqlDataAdapter(CommandText, Common.gConString)
            ' The timeout comes from the shared setting and is converted with CInt, so a setting
            ' that is not numeric throws and is reported by the Catch.
            da.SelectCommand.CommandTimeout = CInt(Common.gCommandTimeout)
            da.Fill(dsIsx)

            ' Таблица с исходящими документами
            Call gridES.UpdateDataSource(dsIsx.Tables(0))
            Call gridES.Focus()
            ' Only the first table returned by the procedure is shown and counted.
            Count = dsIsx.Tables(0).Rows.Count
        Catch ex As Exception
            Call Common.MsgError("Ошибка чтения информации из таблицы GTD_ARJ_FTS_DETAILS." & _
                                 Chr(13) & Chr(10) & ex.ToString, "Сообщение об ошибке")
            Exit Sub
        Finally
            ' Закрываем подключение
            Common.gConString.Close()
        End Try


        ' And evaluates both operands. The button is enabled only when rows came back and the user
        ' is not an auditor.
        If Count > 0 And Not Current.User.IsAUDIT Then
            btnRun.Enabled = True
        Else
            btnRun.Enabled = False
        End If

        ' The snapshot is taken only after the grid matches the controls, so ChangeFilter can
        ' later detect edits that have not been applied.
        Call SaveParam()

    End Sub

    ''' <summary>
    ''' Rebuilds the current filter in the same encoding SaveParam stores and returns True if any
    ''' one value differs. Any new filter control must be added here, in SaveParam and in FillGrid
    ''' together, or unloads will be wrongly allowed or blocked.
    ''' </summary>
    Private Function ChangeFilter() As Boolean
        Dim D_ESDT_C As String = ""
        Dim D_ESDT_PO As String = ""
        Dim D_LOAD_FROM_FTS_C As String = ""
        Dim D_LOAD_FROM_FTS_PO As String = ""

        Dim REZ_ESDT As String = ""
        Dim STATUS_CHECK As String = ""
        Dim NoARJ As String = ""

        ChangeFilter = False

        If tbD_ESDT_C.Text.Trim.Length > 0 Then
            D_ESDT_C = tbD_ESDT_C.Text.Trim()
        End If
        If tbD_ESDT_PO.Text.Trim.Length > 0 Then
            D_ESDT_PO = tbD_ESDT_PO.Text.Trim()
        End If
        If tbD_LOAD_FROM_FTS_C.Text.Trim.Length > 0 Then
            D_LOAD_FROM_FTS_C = tbD_LOAD_FROM_FTS_C.Text.Trim()
        End If
        If tbD_LOAD_FROM_FTS_PO.Text.Trim.Length > 0 Then
            D_LOAD_FROM_FTS_PO = tbD_LOAD_FROM_FTS_PO.Text.Trim()
        End If

        If cmbREZ_ESDT.SelectedIndex > 0 Then
            Select Case cmbREZ_ESDT.SelectedIndex
                Case 1
                    REZ_ESDT = "0"
                Case 2
                    REZ_ESDT = "1"
            End Select
        End If

        If cmbSTATUS_CHECK.SelectedIndex > 0 Then
            Select Case cmbSTATUS_CHECK.SelectedIndex
                Case 1
                    STATUS_CHECK = "0"
                Case 2
                    STATUS_CHECK = "1"
                Case 3
                    STATUS_CHECK = "2"
            End Select
        End If

        If chkNoARJ.Checked = True Then
            NoARJ = "*"
        End If

        ' The initial Old_* values equal the encoding of the default controls (blank dates, index
        ' 0, unchecked), so an untouched form counts as unchanged.
        If Old_D_ESDT_C <> D_ESDT_C Or Old_D_ESDT_PO <> D_ESDT_PO Or _
            Old_D_LOAD_FROM_FTS_C <> D_LOAD_FROM_FTS_C Or Old_D_LOAD_FROM_FTS_PO <> D_LOAD_FROM_FTS_PO Or _
            Old_REZ_ESDT <> REZ_ESDT Or Old_STATUS_CHECK <> STATUS_CHECK Or _
            Old_NoARJ <> NoARJ Then
            ChangeFilter = True
        End If
    End Function

    ''' <summary>
    ''' Blocks an unload whenever the visible grid may not reflect the current filter, and moves
    ''' focus to btnFiltr so the user refreshes first.
    ''' </summary>
    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        If ChangeFilter() = True Then
            Message.Warning("Были изменены условия отбора информации. Необходимо применить условия отбора.", Me.Text)
            Me.btnFiltr.Focus()
            Exit Sub
        End If

        Call KVIT_UNLOAD()
    End Sub
    ''' <summary>
    ''' Checks the protocol folder, the target folder and the row selection; counts picked rows with
    ''' no stored bytes; asks for confirmation; writes each row that has bytes through KVIT_Save;
    ''' then writes and offers the protocol. Any early check that fails exits before anything is
    ''' written.
    ''' </summary>
    Private Sub KVIT_UNLOAD()
        Dim strPathToKVIT As String = ""
        Dim strPathToProtokolKVIT As String = ""
        Dim NumZapToFile As Long = 0
        Dim strMsgInf As String = ""


        ' A blank protocol-path setting produces instructions for setting it and stops the unload.
        If Len(Trim$(Common.gPathProtokol)) = 0 Then
            If Len(Trim$(Common.gPathProtokol)) = 0 Then
                strMsgInf = strMsgInf & "Не указан путь к каталогу протоколов." & vbCrLf & vbCrLf
            End If

            strMsgInf = strMsgInf & "Зайдите в пункт главного меню" & vbCrLf & "Файл -> Настройка - > Рабочие каталоги" & vbCrLf & _
                      "и укажите путь к каталогу протоколов" & vbCrLf & _
                      "(раздел ""3. Прочие каталоги для хранения и обработки информации"")." & vbCrLf & _
                      "Повторите действия по приёму информации."
            MsgBox(strMsgInf, vbInformation, Me.Text)
            Exit Sub
        End If

        ' Dir with the Directory attribute returns an empty string when nothing matches, so it
        ' serves as an existence test for the configured folder.
        If Len(Trim$(Dir(Common.gPathProtokol, FileAttribute.Directory))) = 0 Then
            Beep()
            MsgBox("Каталог для протоколов (указанный в настройке программных средств) не найден.", vbInformation, Me.Text)
            Exit Sub
        End If

        If tbPathToKVIT.Text.Trim.Length = 0 Then
            Message.Information("Укажите путь к каталогу для выгрузки из базы данных квитанций(и) о принятии (непринятии) ЭС.", Me.Text)
            Me.tbPathToKVIT.Focus()
            Exit Sub
        Else
            ' The target folder is created when it is missing. Any exception from the existence
            ' check or the creation is reported as an invalid path.
            Try
                strPathToKVIT = tbPathToKVIT.Text.Trim
                If Not IO.Directory.Exists(strPathToKVIT) Then
                    IO.Directory.CreateDirectory(strPathToKVIT)
                End If
            Catch ex As Exception
                Call Message.Information("Неверный путь к каталогу для выгрузки из базы данных квитанций(и) о принятии (непринятии) ЭС.", Me.Text)
                Me.tbPathToKVIT.Focus()
                Exit Sub
            End Try
        End If

        If gridES.ChosenRowCount = 0 Then
            Call Message.Information("Не выбраны квитанции о принятии (непринятии) ЭС.", Me.Text)
            Exit Sub
        End If

        ' NumZapToFile counts picked rows whose KVIT_FILE is DBNull, meaning there are no bytes to
        ' write for them.
        For Each chosen_row As DataGridViewRow In gridES.ChosenRows
            If IsDBNull(chosen_row.Cells("KVIT_FILE").Value) Then
                NumZapToFile = NumZapToFile + 1
            End If
        Next

        ' Stops only when every picked row lacks bytes. For example, 3 picked with 3 empty stops
        ' here, while 3 picked with 1 empty continues and mentions the 1 in the question text.
        If gridES.ChosenRowCount = NumZapToFile Then
            Call Message.Information("Выбранные квитанции о принятии (непринятии) ЭС не сохранены в базе данных.", Me.Text)
            gridES.Focus()
            Exit Sub
        End If

        If Message.Question("Выбрано квитанций - " & gridES.ChosenRowCount.ToString & "." & _
                                IIf(NumZapToFile > 0, vbNewLine & "Среди выбранных квитанций " & NumZapToFile.ToString & " не сохраненны в базе данных.", "") _
                            , "Вы действительно хотите выгрузить квитанции из базы данных в указанный каталог ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then

            ' Appends a trailing backslash so file names can be concatenated; for example, C:\Out
            ' becomes C:\Out\. Both paths are known to be non-blank here, so Substring never gets
            ' a negative index.
            strPathToKVIT = IIf(strPathToKVIT.Substring(strPathToKVIT.Length - 1, 1) <> "\", strPathToKVIT & "\", strPathToKVIT)
            strPathToProtokolKVIT = IIf(Common.gPathProtokol.Substring(Common.gPathProtokol.Length - 1, 1) <> "\", Common.gPathProtokol & "\", Common.gPathProtokol)

            Cursor.Current = Cursors.WaitCursor

            ' The bar's range equals the picked count, and each loop pass adds exactly one, so it
            ' ends at Maximum.
            pbKVIT.Minimum = 0
            pbKVIT.Maximum = gridES.ChosenRowCount
            pbKVIT.Value = 0

            ' This one timestamp is used in both the protocol header and its file name; colons are
            ' replaced at the file-name step because Windows file names cannot contain them.
            Dim sDate As String = Format(Date.Now, "dd.MM.yyyy HH:mm:ss")
            Dim FileProtokol_strText As String = "=============================================================================================" & vbCrLf & _
                                                 "Протокол выгрузки квитанций от " & sDate & vbCrLf & vbCrLf
            ' ListFiles receives only names that KVIT_Save actually wrote. ListNoFiles receives
            ' each empty row's KVIT_FILENAME, or a message naming its NFILE_ESDT when that file
            ' name is blank.
            Dim ListFiles As New List(Of String)
            Dim ListNoFiles As New List(Of String)
            For Each chosen_row As DataGridViewRow In gridES.ChosenRows
                pbKVIT.Value = pbKVIT.Value + 1

                If Not IsDBNull(chosen_row.Cells("KVIT_FILE").Value) Then
                    Call KVIT_Save(strPathToKVIT, chosen_row.Cells("KVIT_FILE").Value, chosen_row.Cells("KVIT_FILENAME").FormattedValue.ToString, ListFiles)
                Else
                    ListNoFiles.Add(IIf(chosen_row.Cells("KVIT_FILENAME").FormattedValue.ToString.Trim.Length > 0, chosen_row.Cells("KVIT_FILENAME").FormattedValue.ToString, "Наименование квитанции ЭС " & chosen_row.Cells("NFILE_ESDT").FormattedValue.ToString & " отсутствует в базе данных."))
                End If

            Next chosen_row

            ' Strips any directory part so the protocol lists bare names.
            For i As Integer = 0 To ListFiles.Count - 1
                ListFiles(i) = IO.Path.GetFileName(ListFiles(i))
            Next

            For i As Integer = 0 To ListNoFiles.Count - 1
                ListNoFiles(i) = IO.Path.GetFileName(ListNoFiles(i))
            Next

            ' The protocol gives the target folder and written count, the written names, a
            ' separator line, and then the list of rows not written, which is appended only when
            ' it is non-empty.
            FileProtokol_strText += "В каталоге " & strPathToKVIT & " сформировано файлов - " & ListFiles.Count.ToString & vbCrLf & vbCrLf & _
                                    IIf(ListFiles.Count > 0, "Список сформированных файлов:" & vbCrLf & String.Join(vbCrLf, ListFiles) & vbCrLf & vbCrLf, "") & _
                                    "============================================================================================="

            FileProtokol_strText += _
                                    IIf(ListNoFiles.Count > 0, vbCrLf & vbCrLf & "Список не сформированных файлов, по причине отсутствия квитанции в базе данных:" & vbCrLf & _
                                    String.Join(vbCrLf, ListNoFiles) & vbCrLf & vbCrLf, "")

            Dim FilePath_protokol As String = ""

            Try
                ' Overwrites any file with the same name, using Encoding.Default, which is the
                ' system ANSI code page. On failure the path is blanked, which selects the Else
                ' branch below.
                FilePath_protokol = strPathToProtokolKVIT & "Протокол выгрузки квитанций от " & sDate.Replace(":", "_") & ".txt"
                Dim sr_protokol As New IO.StreamWriter(FilePath_protokol, False, System.Text.Encoding.Default)
                sr_protokol.Write(FileProtokol_strText)
                sr_protokol.Close()
            Catch ex As Exception
                Call Message.Information("Произошла ошибка при формировании файла протокола:" & vbCrLf & ex.ToString, "")
                FilePath_protokol = ""
            End Try

            pbKVIT.Value = 0

            Dim Endoflog As String = vbCrLf & vbCrLf & vbCrLf & _
                                     "Внимание !" & vbCrLf & _
                                     "Для дальнейшего формирования архивного файла уполномоченного банка квитанции необходимо" & vbCrLf & _
                                     "снабдить кодом аутентификации уполномоченного банка."
            ' A non-empty path means the protocol exists; it is remembered for btnProtokol and
            ' offered for viewing. Otherwise the button is hidden so it cannot open a stale file.
            If FilePath_protokol.Length > 0 Then
                remLastProtokolFileName = FilePath_protokol
                btnProtokol.Visible = True
                If Message.Question("Выгрузка квитанций успешно выполнена." & Endoflog, vbNewLine & vbNewLine & "Сформирован файл протокола:" & vbNewLine & FilePath_protokol & vbNewLine & vbNewLine & "Просмотреть протокол?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
                    Dim strFIleNamePath As String = (FilePath_protokol)
                    ShowByViewerFromReestr(strFIleNamePath, Me.Handle, False)
                End If
            Else
                remLastProtokolFileName = ""
                btnProtokol.Visible = False
                Message.Information("Формирование документов успешно выполнено." & Endoflog, Me.Text)
            End If

            ' Clears the selection after the unload, so another run needs a new choice of rows.
            Call gridES.ChooseAllRows(False)
            Cursor.Current = Cursors.Default
            GC.Collect()
            GC.WaitForPendingFinalizers()
        End If

    End Sub

    ''' <summary>
    ''' Converts the cell value to a byte array and writes all of it to the folder plus file name,
    ''' creating or overwriting the file. The name is added to listFiles only after a successful
    ''' write, so the protocol lists only files that exist.
    ''' </summary>
    Private Sub KVIT_Save(ByVal strPathToKVIT As String, ByVal KVIT As Object, ByVal KVIT_FILENAME As String, ByRef listFiles As List(Of String))
        Dim FileKVIT As FileStream = Nothing

        Dim nRec As Long = 0
        Dim bytes() As Byte

        bytes = CType(KVIT, Byte())

        ' UBound gives the last index, so nRec + 1 is the length. For example, a 10-byte array has
        ' UBound 9 and writes 10 bytes; an empty array has UBound -1 and writes 0 bytes.
        nRec = UBound(bytes)
        Try
            FileKVIT = New FileStream(strPathToKVIT & KVIT_FILENAME, FileMode.Create, FileAccess.Write)
            FileKVIT.Write(bytes, 0, CInt(nRec) + 1)
        Catch g As Exception
            Call Common.MsgError("Ошибка при записи файла на диск. " & Chr(13) & Chr(10) _
                                   & g.Message & Chr(13) & Chr(10) & g.Source.ToString, "Сообщение об ошибке")
            ' After an error the name is not added to listFiles. Finally still closes the
            ' stream.
            Exit Sub
        Finally
            ' Closes the stream whether or not the write succeeded.
            If FileKVIT IsNot Nothing Then FileKVIT.Close()
        End Try
        listFiles.Add(KVIT_FILENAME)
    End Sub

    ''' <summary>
    ''' Stores the applied filter in exactly the encoding ChangeFilter builds. Every field is reset
    ''' to "" first, so a filter cleared since the last fill is recorded as unset.
    ''' </summary>
    Private Sub SaveParam()
        Old_D_ESDT_C = ""
        Old_D_ESDT_PO = ""
        Old_D_LOAD_FROM_FTS_C = ""
        Old_D_LOAD_FROM_FTS_PO = ""

        Old_REZ_ESDT = ""
        Old_STATUS_CHECK = ""
        Old_NoARJ = ""

        If tbD_ESDT_C.Text.Trim.Length > 0 Then
            Old_D_ESDT_C = tbD_ESDT_C.Text.Trim()
        End If
        If tbD_ESDT_PO.Text.Trim.Length > 0 Then
            Old_D_ESDT_PO = tbD_ESDT_PO.Text.Trim()
        End If
        If tbD_LOAD_FROM_FTS_C.Text.Trim.Length > 0 Then
            Old_D_LOAD_FROM_FTS_C = tbD_LOAD_FROM_FTS_C.Text.Trim()
        End If
        If tbD_LOAD_FROM_FTS_PO.Text.Trim.Length > 0 Then
            Old_D_LOAD_FROM_FTS_PO = tbD_LOAD_FROM_FTS_PO.Text.Trim()
        End If

        If cmbREZ_ESDT.SelectedIndex > 0 Then
            Select Case cmbREZ_ESDT.SelectedIndex
                Case 1
                    Old_REZ_ESDT = "0"
                Case 2
                    Old_REZ_ESDT = "1"
            End Select
        End If

        If cmbSTATUS_CHECK.SelectedIndex > 0 Then
            Select Case cmbSTATUS_CHECK.SelectedIndex
                Case 1
                    Old_STATUS_CHECK = "0"
                Case 2
                    Old_STATUS_CHECK = "1"
                Case 3
                    Old_STATUS_CHECK = "2"
            End Select
        End If

        If chkNoARJ.Checked = True Then
            Old_NoARJ = "*"
        End If

    End Sub

    ''' <summary>
    ''' Rejects a range only when both of its bounds are filled and the start is later than the end,
    ''' using Common.FormatDateForEqual for the comparison; a single bound is accepted. It returns
    ''' False after focusing the start box of the bad pair.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        If tbD_ESDT_C.Text.Trim.Length > 0 And tbD_ESDT_PO.Text.Trim.Length > 0 Then
            If Common.FormatDateForEqual(tbD_ESDT_C.Text.Trim()) > Common.FormatDateForEqual(tbD_ESDT_PO.Text.Trim()) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                Me.tbD_ESDT_C.Focus()
                Exit Function
            End If
        End If

        If tbD_LOAD_FROM_FTS_C.Text.Trim.Length > 0 And tbD_LOAD_FROM_FTS_PO.Text.Trim.Length > 0 Then
            If Common.FormatDateForEqual(tbD_LOAD_FROM_FTS_C.Text.Trim()) > Common.FormatDateForEqual(tbD_LOAD_FROM_FTS_PO.Text.Trim()) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                Me.tbD_LOAD_FROM_FTS_C.Focus()
                Exit Function
            End If
        End If

        Check = True
    End Function

    ''' <summary>
    ''' Shows the position as, for example, "3 / 10" for the third of ten rows, plus that row's
    ''' NFILE_ESDT; with no current row the label shows "0".
    ''' </summary>
    Private Sub gridES_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridES.CurrentCellChanged
        If gridES.CurrentRow Is Nothing Then
            LbCount.Text = "0"
            LbES.Text = ""
            Exit Sub
        End If

        LbCount.Text = (gridES.CurrentRow.Index + 1).ToString & " / " & gridES.RowCount.ToString
        LbES.Text = gridES.CurrentRow.Cells("NFILE_ESDT").FormattedValue
    End Sub

    Private Sub btnProtokol_Click(sender As Object, e As EventArgs) Handles btnProtokol.Click
        If remLastProtokolFileName.Length > 0 Then
            Dim strFIleNamePath As String = (remLastProtokolFileName)
            ShowByViewerFromReestr(strFIleNamePath, Me.Handle, False)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order; setting Handled stops the default key
    ''' handling.
    ''' </summary>
    Private Sub tbD_DOC_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ESDT_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Input is filtered as it is typed and normalised on LostFocus, both by Common helpers, so the
    ''' date text reaching Check and FillGrid has already been through both.
    ''' </summary>
    Private Sub tbD_DOC_C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ESDT_C.TextChanged
        Common.FiltrInputDate(tbD_ESDT_C)
    End Sub

    Private Sub tbD_DOC_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ESDT_C.LostFocus
        Common.FormatInputDate(tbD_ESDT_C, True)
    End Sub

    Private Sub tbD_DOC_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ESDT_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_DOC_PO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ESDT_PO.TextChanged
        Common.FiltrInputDate(tbD_ESDT_PO)
    End Sub

    Private Sub tbD_DOC_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ESDT_PO.LostFocus
        Common.FormatInputDate(tbD_ESDT_PO, True)
    End Sub

    ''' <summary>
    ''' Opens the month picker seeded with the current text, and keeps the old text when the picker
    ''' returns a blank date.
    ''' </summary>
    Private Sub btnMonth_D_DOC_C_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_D_ESDT_C.Click
        Dim strText As String = tbD_ESDT_C.Text.Trim
        Dim frmSpr As New FrmMonth(strText, False)

        frmSpr.ShowDialog()

        tbD_ESDT_C.Text = IIf(frmSpr.sDate.Trim.Length > 0, frmSpr.sDate.Trim, tbD_ESDT_C.Text)
    End Sub
    Private Sub btnMonth_D_DOC_PO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_D_ESDT_PO.Click
        Dim strText As String = tbD_ESDT_PO.Text.Trim
        Dim frmSpr As New FrmMonth(strText, False)

        frmSpr.ShowDialog()

        tbD_ESDT_PO.Text = IIf(frmSpr.sDate.Trim.Length > 0, frmSpr.sDate.Trim, tbD_ESDT_PO.Text)
    End Sub

    ''' <summary>
    ''' Resets the controls to their defaults without re-querying, so ChangeFilter will block an
    ''' unload if the last applied filter was not the default.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbD_ESDT_C.Text = ""
        tbD_ESDT_PO.Text = ""
        tbD_LOAD_FROM_FTS_C.Text = ""
        tbD_LOAD_FROM_FTS_PO.Text = ""

        cmbREZ_ESDT.SelectedIndex = 0
        cmbSTATUS_CHECK.SelectedIndex = 0
        chkNoARJ.Checked = False
    End Sub

    ''' <summary>
    ''' An invalid date range leaves both the grid and the snapshot unchanged.
    ''' </summary>
    Private Sub btnFiltr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltr.Click
        If Check() = True Then
            Call FillGrid()
        End If
    End Sub

    Private Sub btnMonth_D_LOAD_FROM_FTS_C_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_D_LOAD_FROM_FTS_C.Click
        Dim strText As String = tbD_LOAD_FROM_FTS_C.Text.Trim
        Dim frmSpr As New FrmMonth(strText, False)

        frmSpr.ShowDialog()

        tbD_LOAD_FROM_FTS_C.Text = IIf(frmSpr.sDate.Trim.Length > 0, frmSpr.sDate.Trim, tbD_LOAD_FROM_FTS_C.Text)
    End Sub

    Private Sub btnMonth_D_LOAD_FROM_FTS_PO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_D_LOAD_FROM_FTS_PO.Click
        Dim strText As String = tbD_LOAD_FROM_FTS_PO.Text.Trim
        Dim frmSpr As New FrmMonth(strText, False)

        frmSpr.ShowDialog()

        tbD_LOAD_FROM_FTS_PO.Text = IIf(frmSpr.sDate.Trim.Length > 0, frmSpr.sDate.Trim, tbD_LOAD_FROM_FTS_PO.Text)
    End Sub

    ''' <summary>
    ''' Drops a trailing backslash and preselects the typed folder only when Dir finds it.
    ''' Exceptions from Dir are ignored, so the dialog then opens at its own default location.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As Object, _
                        ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click

        Dim pathFolder As String
        pathFolder = tbPathToKVIT.Text.Trim

        If pathFolder.Length > 0 Then
            If pathFolder.Substring(pathFolder.Length - 1, 1) = "\" Then
                pathFolder = pathFolder.Substring(0, pathFolder.Length - 1)
            End If

            Try
                Dim val As String = Dir(pathFolder, vbDirectory).Trim
                If Not val.Length = 0 Then
                    FolderBrowserDialog1.SelectedPath = pathFolder
                End If
            Catch ex As Exception
            End Try
        End If

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToKVIT.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    Private Sub tbD_LOAD_FROM_FTS_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_LOAD_FROM_FTS_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_LOAD_FROM_FTS_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_LOAD_FROM_FTS_PO.LostFocus
        Common.FormatInputDate(tbD_LOAD_FROM_FTS_PO, True)
    End Sub

    Private Sub tbD_LOAD_FROM_FTS_PO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_LOAD_FROM_FTS_PO.TextChanged
        Common.FiltrInputDate(tbD_LOAD_FROM_FTS_PO)
    End Sub

    Private Sub tbD_LOAD_FROM_FTS_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_LOAD_FROM_FTS_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_LOAD_FROM_FTS_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_LOAD_FROM_FTS_C.LostFocus
        Common.FormatInputDate(tbD_LOAD_FROM_FTS_C, True)
    End Sub

    Private Sub tbD_LOAD_FROM_FTS_C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_LOAD_FROM_FTS_C.TextChanged
        Common.FiltrInputDate(tbD_LOAD_FROM_FTS_C)
    End Sub

    Private Sub cmbREZ_ESDT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbREZ_ESDT.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbSTATUS_CHECK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbSTATUS_CHECK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter on the checkbox, the last filter control, sends focus back to the first date box
    ''' instead of the next control in tab order.
    ''' </summary>
    Private Sub chkNoARJ_KeyDown(sender As Object, e As KeyEventArgs) Handles chkNoARJ.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_ESDT_C.Focus()
        End If
    End Sub
End Class

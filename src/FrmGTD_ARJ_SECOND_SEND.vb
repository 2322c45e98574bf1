' Builds a repeat ARJ archive from authenticated receipt XML files and registers it in the
' database, and can also export the receipts of an earlier archive from the database back to disk.
' On load the form fills the list of earlier archives (DS_FILE_ID), the operator list (DS_FIO) and
' the receipt grid, which is scanned from the receipt directory into DSXml. Generating runs Check,
' which also stores the chosen count in intCountSelect, then MakeFileARJ to pack each chosen file,
' then MakeDetailsARJ to insert the archive header and one detail row per receipt; if any detail
' fails, DeleteNUM_F removes the header. Grid rows and DSXml rows, and combo items and their
' DataSet rows, are matched by index throughout, so each pair must stay in the same order.
Imports BCCAS.Exceptions
Imports BCCAS.Messages
Imports BCCAS.Constants
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text

Public Class FrmGTD_ARJ_SECOND_SEND

    ''' <summary>
    ''' Holds the single table the grid is bound to; FillGrid replaces it each time, and row N of
    ''' Tables(0) is read as the file behind grid row N.
    ''' </summary>
    Private DSXml As New DataSet
    Private GridDocCount As Integer = 0   'количество строк в таблице ГРИД
    ''' <summary>
    ''' Set by Check from the number of chosen rows and used only in the "N of M" progress text, so
    ''' Check must run before MakeFileARJ and MakeDetailsARJ.
    ''' </summary>
    Private intCountSelect As Integer 'количество выбранных квитанций

    ''' <summary>
    ''' Rows are in the same order as the cmbFileName items, so cmbFileName.SelectedIndex indexes
    ''' this table to read FILE_ID and MIGRATE_SURROGAT.
    ''' </summary>
    Private DS_FILE_ID As New DataSet
    ''' <summary>
    ''' Filled by ReadUpolnomB together with cmbFIO; cmbFIO_SelectedIndexChanged reads TEL from the
    ''' row at the combo's selected index.
    ''' </summary>
    Private DS_FIO As New DataSet

    ''' <summary>
    ''' Preselects the archive whose name exactly matches sNameARJ; a blank or whitespace-only name
    ''' leaves the selection as it is. FindStringExact returns -1 when nothing matches, and that
    ''' index clears the selection.
    ''' </summary>
    Public Sub New(ByVal sNameARJ As String)

        ' Этот вызов является обязательным для конструктора форм Windows Form.
        InitializeComponent()

        ' Добавьте все инициализирующие действия после вызова InitializeComponent().
        If sNameARJ.Trim.Length > 0 Then
            cmbFileName.SelectedIndex = cmbFileName.FindStringExact(sNameARJ)
        End If

    End Sub

    ''' <summary>
    ''' Nothing else is initialised unless ReadListARJ succeeds, so after a database error the form
    ''' opens with empty fields.
    ''' </summary>
    Private Sub FrmGTD_ARJ_SECOND_SEND_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sBuf As String

        If ReadListARJ() Then
            tbDATE_F.Text = Format(gBaseDate, "dd.MM.yyyy")
            ' The next sequence number for the date comes from FrmGTD_ARJ.GetNextFreeNUM_F;
            ' SetARJFileName then builds the name once both the date and the number are in place.
            tbNUM_F.Text = FrmGTD_ARJ.GetNextFreeNUM_F(tbDATE_F.Text).ToString
            SetARJFileName()
            ' The default resend date is DATE_ADD_WORK_DAYS applied with 1 to the base date; Check
            ' later requires this date to be no earlier than the base date.
            tbDATE_O.Text = DATE_ADD_WORK_DAYS(1, Format(gBaseDate, "dd.MM.yyyy"))
            'Формирование ФИО операторов в комбобоксе
            Dim sPattern As String = "PR_1459"
            ' Loads the operators matching the pattern into cmbFIO and DS_FIO. The saved operator
            ' name and phone for this bank are then restored from the settings file under keys
            ' prefixed with gBANK_ID, the same keys that btnMakeFile_Click writes.
            ReadUpolnomB(cmbFIO, DS_FIO, "FIO", sPattern)
            cmbFIO.Text = ReadValueFromSetFileByBank_ID(gBANK_ID.ToString & "_GTD_FIO")
            tbTELEFON.Text = ReadValueFromSetFileByBank_ID(gBANK_ID.ToString & "_GTD_TEL")

            Dim sTemp As String = ""

            ' The authentication-code check is on unless the saved value is exactly "0" after
            ' trimming; a missing or blank value also turns it on.
            sTemp = ReadValueFromSetFileByBank_ID(gBANK_ID.ToString & "_GTD_CHECK_KA")
            If sTemp.Trim.Length > 0 Then
                If sTemp.Trim = "0" Then
                    chkCheckKA.Checked = False
                Else
                    chkCheckKA.Checked = True
                End If
            Else
                chkCheckKA.Checked = True
            End If
            ' For registration numbers that start with 0843, the check is forced on and the user
            ' cannot turn it off. Substring(0, 4) needs gBankRegNumber to have at least four
            ' characters.
            If gBankRegNumber.Substring(0, 4) = "0843" Then
                chkCheckKA.Checked = True
                chkCheckKA.Enabled = False
            End If

            sBuf = gPathToFTS_1459PP_ARJ_KVIT
            TbFilePath.Text = sBuf

            If TbFilePath.Text.Length > 0 Then
                ' A trailing backslash is removed because every later path is built by appending
                ' "\" and a file name; for example, ARJ\ becomes ARJ.
                If TbFilePath.Text.Substring(TbFilePath.Text.Length - 1, 1) = "\" Then
                    TbFilePath.Text = TbFilePath.Text.Substring(0, TbFilePath.Text.Length - 1)
                End If
                ' A missing archive directory only produces a warning here; Check blocks
                ' generation later if the directory still does not exist.
                If Directory.Exists(TbFilePath.Text) = False Then
                    MsgBox("Указан не существующий путь к каталогу для архивных файлов, содержащих квитанции.", MsgBoxStyle.Exclamation, Me.Text)
                End If
            End If

            sBuf = gPathToFTS_1459PP_KVIT_Secret
            TbFilePathToKVIT.Text = sBuf

            If TbFilePathToKVIT.Text.Length > 0 Then
                If TbFilePathToKVIT.Text.Substring(TbFilePathToKVIT.Text.Length - 1, 1) = "\" Then
                    TbFilePathToKVIT.Text = TbFilePathToKVIT.Text.Substring(0, TbFilePathToKVIT.Text.Length - 1)
                End If
                ' Without the receipt directory there is nothing to list, so printing and
                ' generating are disabled and the grid is not filled.
                If Directory.Exists(TbFilePathToKVIT.Text) = False Then
                    MsgBox("Указан не существующий путь к каталогу для квитаций, снабжённых кодом аутентификации (КА).", MsgBoxStyle.Exclamation, Me.Text)
                    btnPrint.Enabled = False
                    btnMakeFile.Enabled = False
                Else
                    FillGrid(TbFilePathToKVIT.Text)
                End If
            End If

            cmbFIO.Focus()
            SetLabelsBold(Me)

        End If


    End Sub

    ''' <summary>
    ''' Loads this bank's earlier archives and appends each ARJFILENAME to cmbFileName in row order,
    ''' which keeps the combo index and the DS_FILE_ID row index aligned. Returns True only when the
    ''' query and the filling finish without an exception; on failure it shows the full exception
    ''' text and returns False.
    ''' </summary>
    Public Function ReadListARJ() As Boolean
        ReadListARJ = False

        Dim i As Integer

        Try
            ' Only the bank ID is placed into the command text. The result set is read elsewhere
            ' for ARJFILENAME, FILE_ID and MIGRATE_SURROGAT.
            Dim da As New SqlDataAdapter("EXECUTE GTD_ARJ_BANK_SELECT @BANK_ID" & vbTab & "   = " & gBANK_ID.ToString, gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout

            DS_FILE_ID.Clear()

            da.Fill(DS_FILE_ID)

            For i = 0 To DS_FILE_ID.Tables(0).Rows.Count - 1
                cmbFileName.Items.Add(DS_FILE_ID.Tables(0).Rows(i).Item("ARJFILENAME"))
            Next

            ReadListARJ = True

        Catch exp As Exception

            MsgError("Ошибка чтения информации из таблицы GTD_ARJ_BANK." & vbNewLine & exp.ToString, "Сообщение об ошибке")

        Finally

            ' The shared connection is closed whether or not Fill failed; the other database
            ' methods below do the same in their Finally blocks.
            gConString.Close()

        End Try

    End Function

    ''' <summary>
    ''' Removes an archive header and its related rows through GTD_ARJ_BANK_DELETE; MakeDetailsARJ
    ''' uses it to undo a header whose details could not all be inserted. The procedure returns RC
    ''' in the first row: 0 means success, 10, 31, 41 and 51 each name the step that failed, and any
    ''' other value passes without a message. Errors are only shown to the user; the caller receives
    ''' no result.
    ''' </summary>
    Public Shared Sub DeleteNUM_F(ByVal sFileID As String)
        Dim DS_DELETE_RC As New DataSet
        Dim iRC As Integer

        Try
            Dim da As New SqlDataAdapter("EXECUTE GTD_ARJ_BANK_DELETE @BANK_ID" & vbTab & "        = " & gBANK_ID.ToString & ", @GTD_ARJ_BANK_ID  = " & sFileID & ", @RC               = 0", gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS_DELETE_RC)
            iRC = DS_DELETE_RC.Tables(0).Rows(0).Item("RC")

            Select Case iRC
                Case 0
                    'Успешное завершение
                Case 10
                    MsgError("Ошибка при удалении информации об архивном файле уполномоченного банка.", "Сообщение об ошибке")
                Case 31
                    MsgError("Ошибка при удалении записей в таблице GTD_ARJ_FTS.", "Сообщение об ошибке")
                Case 41
                    MsgError("Ошибка при удалении записей в таблице GTD_ARJ_FTS_DETAILS.", "Сообщение об ошибке")
                Case 51
                    MsgError("Ошибка при удалении записей в таблице GTD_ARJ_BANK_DETAILS.", "Сообщение об ошибке")
            End Select

        Catch exp As Exception

            MsgError("Ошибка при удалении информации об архивном файле уполномоченного банка." & vbNewLine & exp.Message.ToString, "Сообщение об ошибке")

        Finally

            gConString.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Returns through Path the directory that will hold the archive: TbFilePath, plus the
    ''' tbNewDirectory subfolder when chkNewDirectory is checked and a name is given. The subfolder
    ''' is created if needed, so a base of ARJ with subfolder X gives ARJ\X. Check has already
    ''' confirmed that the base directory exists.
    ''' </summary>
    Private Sub FillFullPathToARJ(ByRef Path As String)

        Path = TbFilePath.Text.Trim

        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length > 0 Then
            Path = Path & "\" & tbNewDirectory.Text.Trim
            If Directory.Exists(Path) = False Then
                Directory.CreateDirectory(Path)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The order of steps matters here. The archive file is built first and registered in the
    ''' database only after that succeeds, so a failed pack leaves no database record. The form is
    ''' locked during both steps because their loops call DoEvents.
    ''' </summary>
    Private Sub btnMakeFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeFile.Click
        Dim sFullPathToARJ As String = ""

        If Check() = False Then Exit Sub

        FillFullPathToARJ(sFullPathToARJ)

        SetFormDisabled()

        If MakeFileARJ(sFullPathToARJ) Then
            If MakeDetailsARJ(sFullPathToARJ) Then
                MsgBox("Архивный файл " & vbNewLine & tbFileName.Text & vbNewLine & "успешно сформирован и записан в каталог " & vbNewLine & sFullPathToARJ & "." & vbNewLine & vbNewLine & "Внимание !" & vbNewLine & "Перед отправкой в территориальное учреждение" & vbNewLine & "архивный файл необходимо снабдить кодом аутентификации.", MsgBoxStyle.Information, Me.Text)
                FillGrid(TbFilePathToKVIT.Text)
            Else
                MsgBox("Архивный файл не сформирован.", MsgBoxStyle.Information, Me.Text)
            End If
            FillGrid(TbFilePathToKVIT.Text)
        Else
            MsgBox("Архивный файл не сформирован.", MsgBoxStyle.Information, Me.Text)
        End If

        SetFormEnabled()

        '-----------------------------------------------------------------------------
        'Запись значений в ini-файл
        On Error Resume Next
        ' Each setting is saved under its own On Error Resume Next, so a failure writing one value
        ' is ignored and does not stop the others. On Error GoTo 0 restores normal error handling
        ' after each write.
        SetPrivateIni(gAppName, gBANK_ID.ToString & "_GTD_FIO", Me.cmbFIO.Text, gBCCASSETFileName)
        On Error GoTo 0
        On Error Resume Next
        SetPrivateIni(gAppName, gBANK_ID.ToString & "_GTD_TEL", Me.tbTELEFON.Text, gBCCASSETFileName)
        On Error GoTo 0
        On Error Resume Next
        ' The check box is stored as "1" or "0", which matches the "0" test in Load.
        SetPrivateIni(gAppName, gBANK_ID.ToString & "_GTD_CHECK_KA", IIf(Me.chkCheckKA.Checked = True, "1", "0"), gBCCASSETFileName)
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Packs every chosen receipt into tbFileName inside sFullPathToARJ using ARJ32.EXE from the
    ''' application folder, with one AddFileToArjArchive call per file. On the first missing file,
    ''' receipt without an authentication code, read error or packing failure, it restores the
    ''' status text and cursor and returns False. It returns True only once every chosen row has
    ''' been added.
    ''' </summary>
    Private Function MakeFileARJ(ByVal sFullPathToARJ As String) As Boolean
        Dim intCount As Integer = 0
        MakeFileARJ = False
        Dim sFullPathARJ As String
        Dim sARJPath As String
        Dim sFileKVIT As String
        sFileKVIT = ""
        'Get current App Path 
        If Mid(Trim(gAppBCCASPath), Len(Trim(gAppBCCASPath)), 1) = "\" Then
            sARJPath = gAppBCCASPath & "ARJ32.EXE"
        Else
            sARJPath = gAppBCCASPath & "\ARJ32.EXE"
        End If

        If File.Exists(sARJPath) = False Then

            Beep()
            MsgBox("Не найден файл " & sARJPath, MsgBoxStyle.Exclamation, "Сообщение об ошибке")

            Exit Function
        End If

        If Mid(Trim(sFullPathToARJ), Len(Trim(sFullPathToARJ)), 1) = "\" Then
            sFullPathARJ = sFullPathToARJ.Trim & tbFileName.Text.Trim
        Else
            sFullPathARJ = sFullPathToARJ.Trim & "\" & tbFileName.Text.Trim
        End If

        ' An existing archive with the same name is deleted before packing; if it cannot be
        ' deleted, nothing is packed and False is returned.
        If File.Exists(sFullPathARJ) Then
            Try
                Kill(sFullPathARJ)
            Catch exp As Exception
                Beep()
                MsgBox("Ошибка при удалении уже существующего архивного файла " & vbNewLine & tbFileName.Text.Trim _
                & vbNewLine & "из каталога " & vbNewLine & sFullPathToARJ.Trim & vbNewLine & exp.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Function
            End Try
        End If

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim sSaveLbToolBar As String = LbToolBar.Text
        Dim iCount As Integer = 0
        ' ChosenRows holds the grid rows the user picked. Each row's Index selects the matching
        ' DSXml row, so the grid must list rows in table order.
        Dim SelectedRows As List(Of DataGridViewRow) = GridDoc.ChosenRows

        sFileKVIT = ""

        Do While intCount < SelectedRows.Count
            iCount = iCount + 1

            If File.Exists(TbFilePathToKVIT.Text.Trim & "\" & DSXml.Tables(0).Rows(SelectedRows(intCount).Index).Item("FileName").ToString.Trim) = False Then
                Beep()
                MsgBox("Не найден файл " & TbFilePathToKVIT.Text.Trim & "\" & DSXml.Tables(0).Rows(SelectedRows(intCount).Index).Item("FileName").ToString.Trim & vbNewLine & "Архивный файл не сформирован.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                LbToolBar.Text = sSaveLbToolBar
                Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Function
            End If

            sFileKVIT = TbFilePathToKVIT.Text.Trim & "\" & DSXml.Tables(0).Rows(SelectedRows(intCount).Index).Item("FileName").ToString.Trim

            ' With the check off, the receipt files are packed without reading their content.
            If chkCheckKA.Checked Then


                Try
                    Dim sBuff As String = File.ReadAllText(sFileKVIT, Encoding.Default)
                    sBuff = sBuff.TrimEnd()

                    ' A receipt counts as lacking an authentication code when its text, after
                    ' trailing whitespace is trimmed, ends exactly with the 16-character closing
                    ' tag. For example, a 1000-character text that ends with the tag gives index
                    ' 984, and 984 + 16 = 1000 equals the length, so the file is rejected. Any
                    ' characters after the tag, or no tag at all, let the file pass.
                    Dim index As Integer = sBuff.LastIndexOf("</KVIT_ESDT_BNK>", StringComparison.Ordinal)
                    If index <> -1 AndAlso Not (sBuff.Length <> index + "</KVIT_ESDT_BNK>".Length) Then
                        Beep()
                        MsgBox("Квитанция " & DSXml.Tables(0).Rows(SelectedRows(intCount).Index).Item("FileName").ToString.Trim & " не снабжена кодом аутентификации (КА).", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        LbToolBar.Text = sSaveLbToolBar
                        Cursor.Current = System.Windows.Forms.Cursors.Default
                        Exit Function
                    End If
                Catch exp As Exception
                    Beep()
                    MsgBox("Ошибка чтения информации из файла " & sFileKVIT & vbNewLine & exp.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    LbToolBar.Text = sSaveLbToolBar
                    Cursor.Current = System.Windows.Forms.Cursors.Default
                    Exit Function
                End Try
            End If

            If AddFileToArjArchive(sFullPathARJ, sFileKVIT, 0) Then
                ' Progress is shown against intCountSelect from Check; DoEvents lets the label
                ' repaint while the loop runs.
                LbToolBar.Text = "Обработано " & iCount.ToString & " из " & intCountSelect.ToString & " выбранных квитанций"
                System.Windows.Forms.Application.DoEvents()
            Else
                LbToolBar.Text = sSaveLbToolBar
                Cursor.Current = System.Windows.Forms.Cursors.Default
                MakeFileARJ = False
                Exit Function
            End If

            intCount = intCount + 1
        Loop

        LbToolBar.Text = sSaveLbToolBar
        Cursor.Current = System.Windows.Forms.Cursors.Default

        MakeFileARJ = True

    End Function

    ''' <summary>
    ''' Validates the fields in a fixed order and stops at the first problem, beeping, showing a
    ''' message and moving focus to the control that needs fixing. Returns True only when every
    ''' check passes. As a side effect it stores the number of chosen rows in intCountSelect, which
    ''' the generation steps use for progress.
    ''' </summary>
    Private Function Check() As Boolean

        Check = False

        If tbNUM_F.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Порядковый номер файла за день.", MsgBoxStyle.Exclamation, Me.Text)
            tbNUM_F.Focus()
        ElseIf Convert.ToInt16(tbNUM_F.Text) <= 0 Then
            Beep()
            MsgBox("Укажите Порядковый номер файла за день > 0.", MsgBoxStyle.Exclamation, Me.Text)
            tbNUM_F.Focus()
        ElseIf tbDATE_F.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата формирования файла.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_F.Focus()
        ElseIf FormatDateForEqual(tbDATE_F.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата формирования файла не должна превышать текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_F.Focus()
        ElseIf tbFileName.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Имя архивного файла.", MsgBoxStyle.Exclamation, Me.Text)
            tbFileName.Focus()
        ElseIf TbFilePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к архивному файлу.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowser.Focus()
        ElseIf Directory.Exists(TbFilePath.Text.Trim) = False Then
            Beep()
            MsgBox("Указан не существующий путь к архивному файлу.", MsgBoxStyle.Exclamation, Me.Text)
            TbFilePath.Focus()
        ElseIf chkNewDirectory.Checked = True AndAlso tbNewDirectory.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Me.Text)
            tbNewDirectory.Focus()
        ElseIf CheckPathToKVIT() = False Then
        Else
            intCountSelect = GridDoc.ChosenRows.Count
            If intCountSelect = 0 Then
                Beep()
                MsgBox("В списке не выбрана ни одна квитанция.", MsgBoxStyle.Exclamation, Me.Text)
                GridDoc.Focus()
            ElseIf intCountSelect > 2000 Then
                Beep()
                MsgBox("В один архивный файл можно включить не более 2000 квитанций.", MsgBoxStyle.Exclamation, Me.Text)
                GridDoc.Focus()
            ElseIf tbDATE_O.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует Дата повторного отправления файла.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_O.Focus()
            ElseIf FormatDateForEqual(tbDATE_O.Text.Trim) < FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата повторного отправления файла не должна быть ранее текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_O.Focus()
            ElseIf cmbFIO.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не указан оператор.", MsgBoxStyle.Exclamation, Me.Text)
                cmbFIO.Focus()
            ElseIf tbTELEFON.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует Контактный телефон оператора.", MsgBoxStyle.Exclamation, Me.Text)
                tbTELEFON.Focus()
            Else
                Check = True
            End If
        End If

    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub
    ''' <summary>
    ''' Lists the receipt files in strDirPath into a new table bound to GridDoc and replaces DSXml
    ''' with it. A file is listed only when its name is 33 or 54 characters long, starts with
    ''' ERESDT, FT or ET, and has an .xml extension in any letter case. Make and Print are enabled
    ''' only when rows exist, and Make stays disabled for audit users. An empty path gives an empty
    ''' grid.
    ''' </summary>
    Private Sub FillGrid(ByVal strDirPath As String)

        Dim DT As New DataTable
        GridDocCount = 0

        btnPrint.Enabled = False

        DT.Columns.Add("FileName")
        DT.Columns.Add("FileCreationTime", GetType(DateTime))
        DT.Columns.Add("FileLastWriteTime", GetType(DateTime))
        DT.Columns.Add("FileLegth", GetType(Int32))

        If strDirPath.Trim.Length > 0 Then

            Dim i As Integer = -1
            Dim DirInfo As New DirectoryInfo(strDirPath)


            Dim PathFile As FileInfo
            Dim arrFile As FileInfo()
            arrFile = DirInfo.GetFiles()

            For Each PathFile In arrFile
                If (PathFile.Name.ToString.Trim.Length = 33 Or PathFile.Name.ToString.Trim.Length = 54) _
                    AndAlso ((PathFile.Name.ToString.Trim.Substring(0, 6) = "ERESDT" Or PathFile.Name.ToString.Trim.Substring(0, 2) = "FT" _
                    Or PathFile.Name.ToString.Trim.Substring(0, 2) = "ET") _
                    And Path.GetExtension(strDirPath & "\" & PathFile.Name).ToUpper = ".xml".ToUpper) Then

                    ' Files with an upper-case .XML extension are renamed on disk to lower-case
                    ' .xml, and MoveTo updates PathFile, so the row records the new name.
                    ' Lower-case or mixed-case extensions such as .Xml keep their name.
                    If Path.GetExtension(strDirPath & "\" & PathFile.Name) = ".XML" Then
                        PathFile.MoveTo(strDirPath & "\" & Path.GetFileNameWithoutExtension(strDirPath & "\" & PathFile.Name) & ".xml")
                    End If

                    i = i + 1

                    Dim DR As DataRow = DT.NewRow
                    DR.Item("FileName") = PathFile.Name.ToString.Trim

                    ' A creation time earlier than 2011 is replaced by the last write time in the
                    ' creation column.
                    If PathFile.CreationTime.Year >= 2011 Then
                        DR.Item("FileCreationTime") = PathFile.CreationTime
                    Else
                        DR.Item("FileCreationTime") = PathFile.LastWriteTime
                    End If

                    DR.Item("FileLastWriteTime") = PathFile.LastWriteTime
                    DR.Item("FileLegth") = PathFile.Length

                    DT.Rows.Add(DR)

                End If

            Next

        End If
        ' The old DataSet is disposed and replaced, so DSXml.Tables(0) is always the table that
        ' was just bound to the grid.
        DSXml.Dispose()
        DSXml = New DataSet
        DSXml.Tables.Add(DT)
        GridDoc.UpdateDataSource(DSXml.Tables(0))

        GridDocCount = GridDoc.RowCount

        If GridDocCount > 0 Then
            btnMakeFile.Enabled = True
            btnPrint.Enabled = True
        Else
            btnMakeFile.Enabled = False
            btnPrint.Enabled = False
        End If

        If BCCAS.Current.User.IsAUDIT Then
            btnMakeFile.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Adds one receipt file name as a detail row of archive sFILE_ID. The file name is passed as a
    ''' command parameter, while the bank and archive IDs are placed directly in the command text.
    ''' The result reads as True only when the procedure reports RC 0. Codes 10 to 70 each show
    ''' their own message, with 70 meaning the receipt is not found in the database; any other code
    ''' or an exception leaves the initial False.
    ''' </summary>
    Private Function GTD_ARJ_BANK_DETAILS_INSERT(ByVal sFILE_ID As String, ByVal FileName As String) As String
        Dim DS_GTD_ARJ_RC As New DataSet
        Dim iRC As Integer
        GTD_ARJ_BANK_DETAILS_INSERT = False
        Try
            Dim da As New SqlDataAdapter("EXECUTE GTD_ARJ_BANK_DETAILS_INSERT @BANK_ID" & vbTab & "        = " & gBANK_ID.ToString _
                                        & ", @GTD_ARJ_BANK_ID  = " & sFILE_ID _
                                        & ", @FILENAME         = @FILENAME_VALUE" _
                                        & ",  @RC               = 0", gConString)
            da.SelectCommand.Parameters.AddWithValue("@FILENAME_VALUE", FileName)

            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS_GTD_ARJ_RC)
            iRC = DS_GTD_ARJ_RC.Tables(0).Rows(0).Item("RC")

            Select Case iRC
                Case 0
                    GTD_ARJ_BANK_DETAILS_INSERT = True
                Case 10
                    MsgError("Ошибка при добавлении строки-детализации архивного файла в таблицу GTD_ARJ_BANK_DETAILS.", Me.Text)
                Case 20
                    MsgError("Ошибка при вычислении идентификатора записи в архивном файле.", Me.Text)
                Case 30
                    MsgError("Ошибка при чтении информации из таблицы GTD_ARJ_FTS_DETAILS.", Me.Text)
                Case 40
                    MsgError("Ошибка при чтении информации из таблицы GTD_ARJ_FTS.", Me.Text)
                Case 50
                    MsgError("Ошибка при обновлении информации в таблице GTD_ARJ_FTS_DETAILS.", Me.Text)
                Case 60
                    MsgError("Ошибка при обновлении информации в таблице GTD_ARJ_FTS.", Me.Text)
                Case 70
                    MsgError("В базе данных отсутствует информация о квитанции " & Sentence(FileName), Me.Text)
            End Select

        Catch exp As Exception
            MsgError("Ошибка при добавлении строки-детализации архивного файла в таблицу GTD_ARJ_BANK_DETAILS." & vbNewLine & exp.ToString, Me.Text)

        Finally
            gConString.Close()

        End Try



    End Function

    ''' <summary>
    ''' Registers the generated archive. GTD_ARJ_BANK_INSERT creates the header from the form fields
    ''' and returns its GTD_ARJ_BANK_ID, and each chosen receipt is then attached through
    ''' GTD_ARJ_BANK_DETAILS_INSERT. Text fields are passed as parameters and dates are converted
    ''' with FormatDateForSQL. If any detail insert fails, DeleteNUM_F removes the header with the
    ''' same ID and the function returns False; True means the header and all details were written.
    ''' </summary>
    Private Function MakeDetailsARJ(ByVal sFilePath As String) As Boolean
        Dim DS_GTD_ARJ_RC As New DataSet
        Dim iRC As Integer
        Dim sFILE_ID As String = ""
        MakeDetailsARJ = False
        Cursor.Current = Cursors.WaitCursor
        Try
            Dim da As New SqlDataAdapter("EXECUTE GTD_ARJ_BANK_INSERT @BANK_ID" & vbTab & "        = " & gBANK_ID.ToString _
                                        & ", @NUM_F            = " & tbNUM_F.Text.Trim _
                                        & ", @DATE_F           = " & FormatDateForSQL(tbDATE_F.Text.Trim).ToString _
                                        & ",  @DATE_O           = " & FormatDateForSQL(tbDATE_O.Text.Trim).ToString _
                                        & ",  @UID" & vbTab & "            = " & BCCAS.Current.User.UID.ToString _
                                        & ",  @ARJFILENAME      = @ARJFILENAME_VALUE" _
                                        & ",  @OPER" & vbTab & "            = @OPER_VALUE" _
                                        & ",  @TEL_OPER" & vbTab & "        = @TEL_OPER_VALUE" _
                                        & ",  @GTD_ARJ_BANK_ID" & vbTab & "= 0 " _
                                        & ",  @RC               = 0", gConString)
            da.SelectCommand.Parameters.AddWithValue("@ARJFILENAME_VALUE", tbFileName.Text.Trim)
            da.SelectCommand.Parameters.AddWithValue("@OPER_VALUE", cmbFIO.Text.Trim)
            da.SelectCommand.Parameters.AddWithValue("@TEL_OPER_VALUE", tbTELEFON.Text.Trim)

            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS_GTD_ARJ_RC)
            iRC = DS_GTD_ARJ_RC.Tables(0).Rows(0).Item("RC")

            ' RC 0 carries the new ID, while 10 and 20 end the function. Exit Function inside the
            ' Try still runs the Finally block, so the connection is closed and the cursor
            ' restored.
            Select Case iRC
                Case 0
                    sFILE_ID = DS_GTD_ARJ_RC.Tables(0).Rows(0).Item("GTD_ARJ_BANK_ID").ToString
                Case 10
                    MsgError("Ошибка при добавлении заголовка архивного файла.", Me.Text)
                    Exit Function
                Case 20
                    MsgError("Ошибка при удалении записей из таблицы GTD_ARJ_BANK и таблицы GTD_ARJ_BANK_DETAILS.", Me.Text)
                    Exit Function
            End Select

        Catch exp As Exception
            MsgError("Ошибка при добавлении заголовка архивного файла." & vbNewLine & exp.ToString, Me.Text)
            Exit Function

        Finally
            gConString.Close()
            Cursor.Current = Cursors.Default
        End Try

        'Add Detales

        Dim SelectedRows As List(Of DataGridViewRow) = GridDoc.ChosenRows

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim iCount As Integer = 0
        Dim intCount As Integer = 0

        ' Detail rows are inserted in the same order the files were packed, with one call per
        ' chosen row, stopping at the first failure.
        Do While intCount < SelectedRows.Count
            iCount = iCount + 1

            ' A failed insert undoes the whole registration by deleting the header; the archive
            ' file already written to disk is left in place.
            If GTD_ARJ_BANK_DETAILS_INSERT(sFILE_ID, DSXml.Tables(0).Rows(SelectedRows(intCount).Index).Item("FileName")) = False Then
                DeleteNUM_F(sFILE_ID)
                LbToolBar.Text = ""
                Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Function
            Else
                LbToolBar.Text = "Запись в журнал регистрации архивных файлов: обработано " & iCount.ToString & " из " & intCountSelect.ToString & " выбранных для архивирования квитанций"
                System.Windows.Forms.Application.DoEvents()
            End If

            intCount = intCount + 1
        Loop

        LbToolBar.Text = ""
        Cursor.Current = Cursors.Default
        MakeDetailsARJ = True

    End Function

    ''' <summary>
    ''' Locks every input group and button while generation runs, so DoEvents in the loops cannot
    ''' start a second run or close the form; SetFormEnabled reverses each of these settings.
    ''' </summary>
    Private Sub SetFormDisabled()
        GbFile.Enabled = False
        GbContent.Enabled = False
        GbOtv.Enabled = False
        btnMakeFile.Enabled = False
        btnClose.Enabled = False
        gbEM.Enabled = False
        gbFirstARJ.Enabled = False

    End Sub
    Private Sub SetFormEnabled()
        GbFile.Enabled = True
        GbContent.Enabled = True
        GbOtv.Enabled = True
        btnMakeFile.Enabled = True
        btnClose.Enabled = True
        gbEM.Enabled = True
        gbFirstARJ.Enabled = True

    End Sub

    ''' <summary>
    ''' Opens the folder picker at the current archive directory when that directory exists. Dir
    ''' with attribute 16 (vbDirectory) returns a non-empty name for an existing directory, and any
    ''' error it raises is ignored, so the picker simply opens without a start folder. A chosen
    ''' existing folder is shown in the box and saved with SetPath under PathToFTS_1459PP_ARJ_KVIT;
    ''' the global path variable is not changed here.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click

        Dim strPath As String = TbFilePath.Text.Trim

        If strPath.Length > 0 Then
            If strPath.Substring(strPath.Length - 1, 1) = "\" Then
                strPath = strPath.Substring(0, strPath.Length - 1)
            End If
            Try
                If Dir(strPath, 16).Trim.Length Then
                    FolderBrowserDialog1.SelectedPath = strPath
                End If
            Catch exp As Exception

            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If

        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                TbFilePath.Text = FolderBrowserDialog1.SelectedPath

                If Dir(TbFilePath.Text, 16).Trim.Length Then
                    SetPath(False, "PathToFTS_1459PP_ARJ_KVIT", TbFilePath.Text.Trim)
                End If

            End If
        End If

        FolderBrowserDialog1.Dispose()

    End Sub

    ''' <summary>
    ''' Follows the same picker flow for the receipt directory, but starts from
    ''' gPathToFTS_1459PP_KVIT_Secret rather than the text box, updates that global, and re-reads
    ''' the grid from the newly chosen folder.
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowserEM.Click

        Dim strPath As String = gPathToFTS_1459PP_KVIT_Secret.Trim

        If strPath.Length > 0 Then
            If strPath.Substring(strPath.Length - 1, 1) = "\" Then
                strPath = strPath.Substring(0, strPath.Length - 1)
            End If
            Try
                If Dir(strPath, 16).Trim.Length Then
                    FolderBrowserDialog1.SelectedPath = strPath
                End If
            Catch exp As Exception

            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If

        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                TbFilePathToKVIT.Text = FolderBrowserDialog1.SelectedPath

                If Dir(TbFilePathToKVIT.Text, 16).Trim.Length Then
                    SetPath(False, "PathToFTS_1459PP_KVIT_Secret", TbFilePathToKVIT.Text.Trim)
                End If

                gPathToFTS_1459PP_KVIT_Secret = TbFilePathToKVIT.Text

                FillGrid(TbFilePathToKVIT.Text)
            End If
        End If

        FolderBrowserDialog1.Dispose()


    End Sub

    ''' <summary>
    ''' Returns True when the receipt directory box is not blank and names an existing directory;
    ''' otherwise it warns the user and moves focus to the directory's browse button.
    ''' </summary>
    Public Function CheckPathToKVIT() As Boolean
        CheckPathToKVIT = False

        If TbFilePathToKVIT.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к каталогу с квитанциями.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowserEM.Focus()
        ElseIf Directory.Exists(TbFilePathToKVIT.Text.Trim) = False Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с квитанциями.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowserEM.Focus()
        Else
            CheckPathToKVIT = True
        End If
    End Function

    ''' <summary>
    ''' Exports the receipts of the archive chosen in cmbFileName back to the receipt directory. Two
    ''' procedures return rows from two receipt tables, and each row's KVIT_FTS bytes are written to
    ''' a file named by KVIT_FILENAME, replacing any file with that name. Afterwards the grid is
    ''' re-read and the user is reminded that the files still need an authentication code.
    ''' </summary>
    Private Sub ReadKVITFromDB()
        Dim DS_GTD_DR As New DataSet
        Dim DS_GTD_DR_DETAILS As New DataSet
        Dim i As Integer

        Dim bArr As Byte()
        Dim lLen As Long
        Dim sKvitName As String = ""
        Dim sKvitPath As String = ""

        Try
            ' FILE_ID comes from the DS_FILE_ID row at the combo's selected index, which depends
            ' on ReadListARJ having added the items in row order.
            Dim da As New SqlDataAdapter("EXECUTE GTD_ARJ_FTS_KVIT_SELECT @BANK_ID" & vbTab & "        = " & gBANK_ID.ToString _
                                        & ",  @GTD_ARJ_BANK_ID" & vbTab & "= " & DS_FILE_ID.Tables(0).Rows(cmbFileName.SelectedIndex).Item("FILE_ID").ToString, gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout

            da.Fill(DS_GTD_DR)

            Dim da_DETAILS As New SqlDataAdapter("EXECUTE GTD_ARJ_FTS_DETAILS_KVIT_SELECT @BANK_ID" & vbTab & "        = " & gBANK_ID.ToString _
                                        & ",  @GTD_ARJ_BANK_ID" & vbTab & "= " & DS_FILE_ID.Tables(0).Rows(cmbFileName.SelectedIndex).Item("FILE_ID").ToString, gConString)
            da_DETAILS.SelectCommand.CommandTimeout = gCommandTimeout

            da_DETAILS.Fill(DS_GTD_DR_DETAILS)

            ' When both result sets are empty, the user is told so and Exit Try jumps to Finally
            ' without writing anything.
            If DS_GTD_DR.Tables(0).Rows.Count + DS_GTD_DR_DETAILS.Tables(0).Rows.Count = 0 Then
                MsgBox("В базе данных не найдены квитанции, которые входили в состав архивного файла " & cmbFileName.Text.Trim() & ", ранее отправленного в ФТС.", MsgBoxStyle.Exclamation, "Сообщение об ошибке.")
                Exit Try
            End If

            For i = 0 To DS_GTD_DR.Tables(0).Rows.Count - 1
                bArr = DS_GTD_DR.Tables(0).Rows(i).Item("KVIT_FTS")
                ' UBound gives the last index, so the byte count is UBound + 1; a 512-byte array
                ' has UBound 511, and 512 bytes are written.
                lLen = UBound(bArr)

                sKvitName = DS_GTD_DR.Tables(0).Rows(i).Item("KVIT_FILENAME")
                sKvitPath = TbFilePathToKVIT.Text.Trim & "\" & sKvitName
                Dim fs As New System.IO.FileStream(sKvitPath, System.IO.FileMode.Create, System.IO.FileAccess.Write)
                Try
                    fs.Write(bArr, 0, CInt(lLen) + 1)
                Catch exp As System.IO.IOException
                    bArr = Nothing
                    MsgBox("Ошибка при записи файла с квитанцией на диск:" _
                         & vbNewLine & DS_GTD_DR.Tables(0).Rows(i).Item("KVIT_FILENAME").ToString _
                         & vbNewLine & exp.Message _
                         & vbNewLine & exp.Source.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке.")
                    ' On a write error the export stops at that file. Files already written stay
                    ' on disk and the grid is not refreshed; the inner Finally closes the stream
                    ' and the outer one closes the connection.
                    Exit Sub
                Finally
                    fs.Close()
                End Try
            Next i

            For i = 0 To DS_GTD_DR_DETAILS.Tables(0).Rows.Count - 1
                bArr = CType(DS_GTD_DR_DETAILS.Tables(0).Rows(i).Item("KVIT_FTS"), Byte())
                lLen = UBound(bArr)

                sKvitName = DS_GTD_DR_DETAILS.Tables(0).Rows(i).Item("KVIT_FILENAME")
                sKvitPath = TbFilePathToKVIT.Text.Trim & "\" & sKvitName
                Dim fs As New System.IO.FileStream(sKvitPath, System.IO.FileMode.Create, System.IO.FileAccess.Write)
                Try
                    fs.Write(bArr, 0, CInt(lLen) + 1)
                Catch exp As System.IO.IOException
                    bArr = Nothing
                    MsgBox("Ошибка при записи файла с квитанцией на диск:" _
                         & vbNewLine & DS_GTD_DR_DETAILS.Tables(0).Rows(i).Item("KVIT_FILENAME").ToString _
                         & vbNewLine & exp.Message _
                         & vbNewLine & exp.Source.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке.")
                    Exit Sub
                Finally
                    fs.Close()
                End Try
            Next i

            FillGrid(TbFilePathToKVIT.Text)

            MsgBox("Квитанции успешно выгружены из базы данных. " & Chr(13) & Chr(10) _
                   & Chr(13) & Chr(10) _
                   & "Внимание !" & Chr(13) & Chr(10) _
                   & "Для дальнейшего формирования архивного файла уполномоченного банка квитанции необходимо:" & Chr(13) & Chr(10) _
                   & "снабдить кодом аутентификации уполномоченного банка.", MsgBoxStyle.OkOnly, Me.Text)

        Catch exp As Exception
            MsgError("Ошибка чтения информации из таблицы GTD_ARJ_BANK." & vbNewLine & exp.ToString, "Сообщение об ошибке")

        Finally
            gConString.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Builds the archive name from the bank number, file date and sequence number: KESDT_,
    ''' characters 0 to 3 of gBankRegNumber, an underscore, characters 5 to 8 (index 4 is skipped),
    ''' an underscore, the date as yyyyMMdd, an underscore, the number padded to three digits, then
    ''' .arj. For example, number 7 becomes 007. A blank number, or a date that is not exactly 10
    ''' characters long, leaves the placeholder ххх or YYYYMMDD in the name.
    ''' </summary>
    Private Sub SetARJFileName()

        Dim s3_NUM_F As String = "ххх"
        Dim sYYYYMMDD_DATE_F As String = "YYYYMMDD"

        If tbNUM_F.Text.Trim.Length > 0 Then
            s3_NUM_F = tbNUM_F.Text.Trim.PadLeft(3, "0"c)
        End If

        If tbDATE_F.Text.Trim.Length = 10 Then
            sYYYYMMDD_DATE_F = tbDATE_F.Text.Substring(6, 4) & tbDATE_F.Text.Substring(3, 2) & tbDATE_F.Text.Substring(0, 2)
        End If

        tbFileName.Text = "KESDT_" & gBankRegNumber.Substring(0, 4) & "_" & gBankRegNumber.Substring(5, 4) & "_" & sYYYYMMDD_DATE_F & "_" & s3_NUM_F & ".arj"

    End Sub

    ''' <summary>
    ''' Shows the receipt file of the current grid row in FrmShow, as text decoded with code page
    ''' 1251. A blank file name does nothing, and a missing file only produces a notice.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim sKvitPath As String = ""

        If GridDoc.CurrentRow.Cells("FileName").FormattedValue.ToString.Trim.Length > 0 Then
            sKvitPath = TbFilePathToKVIT.Text.Trim & "\" & GridDoc.CurrentRow.Cells("FileName").FormattedValue.ToString.Trim
        End If

        If GridDoc.CurrentRow.Cells("FileName").FormattedValue.ToString.Trim.Length > 0 Then
            If File.Exists(sKvitPath) = False Then
                Beep()
                MsgBox("Не найден файл " & sKvitPath, MsgBoxStyle.Information, Me.Text)

                Exit Sub
            End If

            Try
                Dim file As New StreamReader(sKvitPath, System.Text.Encoding.GetEncoding(1251))
                Dim TextBody As String = file.ReadToEnd()
                Dim frmExp As New FrmShow(TextBody, Me.Name, "")
                frmExp.ShowDialog()
                ' The reader is closed only after the viewer dialog has been closed.
                file.Close()
            Catch exp As Exception
                MsgError("Ошибка чтения информации из файла " & sKvitPath & vbNewLine & exp.ToString, Me.Text)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order instead of performing its default action,
    ''' and e.Handled marks the key as processed. The KeyDown handlers below follow the same
    ''' pattern.
    ''' </summary>
    Private Sub chkNewDirectory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkNewDirectory.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbNewDirectory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNewDirectory.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Checking the box enables the subfolder name and, when it is empty, fills it with today's
    ''' date from the system clock rather than the base date. Unchecking clears the name, so
    ''' FillFullPathToARJ ignores it.
    ''' </summary>
    Private Sub chkNewDirectory_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNewDirectory.CheckedChanged
        tbNewDirectory.Enabled = chkNewDirectory.Checked
        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = Format(Date.Now, "dd.MM.yyyy")
        End If

        If chkNewDirectory.Checked = False Then
            tbNewDirectory.Text = ""
        End If
    End Sub

    Private Sub tbNewDirectory_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        FiltrFileName(Me.tbNewDirectory)
    End Sub

    Private Sub tbDATE_O_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_O.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_O_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.TextChanged
        FiltrInputDate(Me.tbDATE_O)
    End Sub

    Private Sub tbDATE_O_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.LostFocus
        FormatInputDate(Me.tbDATE_O, True)
    End Sub


    Private Sub cmbFIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIO.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub


    ''' <summary>
    ''' Enter here jumps straight to the archive list instead of the next control in tab order.
    ''' </summary>
    Private Sub tbTELEFON_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbTELEFON.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbFileName.Focus()
        End If

    End Sub


    Private Sub tbDATE_F_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F.TextChanged
        FiltrInputDate(tbDATE_F)
    End Sub

    Private Sub tbNUM_F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The archive name is rebuilt on every change to the number, so tbFileName keeps following
    ''' tbNUM_F.
    ''' </summary>
    Private Sub tbNUM_F_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNUM_F.TextChanged
        FiltrInputNumber(Me.tbNUM_F)
        SetARJFileName()
    End Sub
    Private Sub tbDATE_F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The date is reformatted first, and the name is rebuilt only when the field loses focus. A
    ''' partly typed date is not 10 characters long and would leave the YYYYMMDD placeholder.
    ''' </summary>
    Private Sub tbDATE_F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F.LostFocus
        FormatInputDate(tbDATE_F, True)
        SetARJFileName()
    End Sub

    Private Sub cmbFileName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFileName.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enables reuse and search only when an archive name is present. Archives whose DS_FILE_ID row
    ''' has a non-null MIGRATE_SURROGAT are refused for export. Otherwise, if the receipt directory
    ''' is valid, the user is asked to confirm before ReadKVITFromDB writes the receipts there.
    ''' </summary>
    Private Sub cmbFileName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFileName.SelectedIndexChanged
        If cmbFileName.Text.Trim.Length > 0 Then
            chkSaveName.Enabled = True
            btnFindARJ.Enabled = True
        Else
            chkSaveName.Enabled = False
            btnFindARJ.Enabled = False
        End If
        If cmbFileName.Text.Trim.Length > 0 Then
            If IsDBNull(DS_FILE_ID.Tables(0).Rows(cmbFileName.SelectedIndex).Item("MIGRATE_SURROGAT")) = False Then
                MsgBox("Данный архивный файл был сформирован в ТБСВК. Выгрузка из базы данных квитанций невозможна.", MsgBoxStyle.Exclamation, Me.Text)
                cmbFileName.Focus()
                Exit Sub
            End If
        End If
        If CheckPathToKVIT() And cmbFileName.Text.Trim.Length > 0 Then
            If MsgBox("Вы действительно хотите выгрузить из базы данных квитанции в каталог: " & TbFilePathToKVIT.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Information) = MsgBoxResult.Yes Then
                Me.ReadKVITFromDB()
            End If
        End If
    End Sub


    ''' <summary>
    ''' When checked, the chosen archive's name is reused and the number and date fields are locked;
    ''' both values are read back from fixed positions in that name (yyyy at 16, MM at 20, dd at 22,
    ''' number at 25), which reverses SetARJFileName's layout. When unchecked, the form returns to
    ''' the base date and the next free number.
    ''' </summary>
    Private Sub chkSaveName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSaveName.CheckedChanged
        tbNUM_F.Enabled = Not chkSaveName.Checked
        tbDATE_F.Enabled = Not chkSaveName.Checked

        If chkSaveName.Checked And cmbFileName.Text.Trim.Length > 0 Then
            tbFileName.Text = cmbFileName.Text
            tbDATE_F.Text = cmbFileName.Text.Trim.Substring(22, 2) & "." & cmbFileName.Text.Trim.Substring(20, 2) & "." & cmbFileName.Text.Trim.Substring(16, 4)
            ' Converting to Int16 drops leading zeros, so 007 becomes 7. Setting tbNUM_F fires
            ' tbNUM_F_TextChanged, which rebuilds tbFileName from the parsed date and number; this
            ' reproduces the chosen name when its bank part matches gBankRegNumber.
            tbNUM_F.Text = Convert.ToInt16(cmbFileName.Text.Trim.Substring(25, 3)).ToString
        Else
            tbDATE_F.Text = Format(gBaseDate, "dd.MM.yyyy")
            tbNUM_F.Text = FrmGTD_ARJ.GetNextFreeNUM_F(tbDATE_F.Text).ToString
            SetARJFileName()
        End If
    End Sub

    Private Sub btnFindARJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindARJ.Click
        FindInCmb(cmbFileName, False, False, "", Nothing)
    End Sub

    ''' <summary>
    ''' The phone is cleared first, so an operator with no TEL value leaves it blank. The row is
    ''' taken from DS_FIO at the combo's selected index, and an index of -1 (no selection) is
    ''' skipped.
    ''' </summary>
    Private Sub cmbFIO_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIO.SelectedIndexChanged
        Dim iSelectedIndex As Integer
        tbTELEFON.Text = ""
        iSelectedIndex = cmbFIO.SelectedIndex
        If iSelectedIndex >= 0 AndAlso IsDBNull(DS_FIO.Tables(0).Rows(iSelectedIndex).Item("TEL")) = False Then
            tbTELEFON.Text = DS_FIO.Tables(0).Rows(iSelectedIndex).Item("TEL").ToString.Trim
        End If
    End Sub
End Class

' Builds .arj archives from receipt XML files picked in the grid and records each archive and its
' receipts in the database. FillGrid lists matching files from the receipts directory into DSXml.
' The generate button then runs Check, FillFullPathToARJ, MakeFileARJ and MakeDetailsARJ in that
' order, so archives are on disk before any header or detail row is inserted. MakeFileARJ and
' MakeDetailsARJ both split the selection into parts of intPartCount files, numbered up from
' tbNUM_F, and must split it the same way. Grid rows map to DSXml rows by row index, and
' aNameFileArc carries the archive names back to the click handler.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Text
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.INIFILES
Imports BCCAS.SpecialDirectory
Imports Microsoft.VisualBasic.DateAndTime

Public Class FrmSTAT_ARJ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the single table built by FillGrid (name, creation time, last write time, length).
    ''' Grid row i corresponds to table row i, and MakeFileARJ and MakeDetailsARJ look up file names
    ''' by that index.
    ''' </summary>
    Dim DSXml As New DataSet
    ''' <summary>
    ''' Grid row count after the last FillGrid; it decides whether the make and print buttons are
    ''' enabled.
    ''' </summary>
    Dim GridDocCount As Integer = 0

    ''' <summary>
    ''' Check stores the selection count here, and MakeDetailsARJ reads it only for its progress
    ''' text. Check has a local of the same name, hence the explicit Me. assignment there.
    ''' </summary>
    Dim intCountSelect As Integer

    Dim DS_Residents As New DataSet
    ''' <summary>
    ''' Loaded together with cmbFIO. cmbFIO_SelectedIndexChanged reads the TEL column at the combo's
    ''' selected index, so this table's row order must match the combo's item order.
    ''' </summary>
    Private DS_FIO As New DataSet

    ''' <summary>
    ''' MakeFileARJ and MakeDetailsARJ both split on this value. For example, 4500 selected receipts
    ''' with NUM_F 3 give parts 3, 4 and 5 holding 2000, 2000 and 500 files.
    ''' </summary>
    Dim intPartCount As Integer = 2000 'Максимальное кол-во файлов в одной части архивного файла

    ''' <summary>
    ''' Base receipts directory without any dated subfolder. cmbNewDirToKvit_SelectedIndexChanged
    ''' rebuilds TbFilePathToKVIT from it, so it must be set before that combo's selection changes.
    ''' </summary>
    Dim SaveFilePathToKVIT As String = ""

    ''' <summary>
    ''' Names of the archives written by the last MakeFileARJ run, with one empty slot always kept
    ''' at the end. ReDim (0) leaves one slot, and each archive grows the array and fills the
    ''' second-to-last slot. So UBound equals the number of archives: 1 for a single archive.
    ''' </summary>
    Private aNameFileArc(0) As String

    Private Sub FrmSTAT_ARJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strValue As String
        Dim strValue2 As String

        ' These four texts are the only patterns NameDirByFormatDate maps to date formats.
        ' Changing an item's text needs the same change in that function's Select Case.
        cmbNewDirToKvit.Items.Clear()
        cmbNewDirToKvit.Items.Add("ГГГГ_ММ_ДД")
        cmbNewDirToKvit.Items.Add("ДД_ММ_ГГГГ")
        cmbNewDirToKvit.Items.Add("ГГГГ.ММ.ДД")
        cmbNewDirToKvit.Items.Add("ДД.ММ.ГГГГ")
        cmbNewDirToKvit.SelectedIndex = -1

        ' The operator list and DS_FIO are loaded together here; the phone lookup in
        ' cmbFIO_SelectedIndexChanged depends on both being filled in the same order.
        ReadUpolnomB(cmbFIO, DS_FIO, "FIO", "PR_1459")

        ' Operator name and phone are restored from per-bank settings keyed by gBANK_ID;
        ' btnMakeFile_Click writes the same keys back after each run.
        cmbFIO.Text = ReadValueFromSetFileByBank_ID(gBANK_ID.ToString & "_STAT_FIO")
        tbTELEFON.Text = ReadValueFromSetFileByBank_ID(gBANK_ID.ToString & "_STAT_TEL")

        strValue = ""
        ' Stored value "0" turns the authentication-code check off, any other non-blank value
        ' turns it on, and a missing or blank value defaults to on.
        strValue = ReadValueFromSetFileByBank_ID(gBANK_ID.ToString & "_STAT_CHECK_KA")

        If strValue.Trim.Length > 0 Then
            If strValue.Trim = "0" Then
                chkCheckKA.Checked = False
            Else
                chkCheckKA.Checked = True
            End If

        Else
            chkCheckKA.Checked = True
        End If

        ' When the registration number begins with this prefix, the check is forced on and the
        ' checkbox locked, whatever the stored setting says. gBankRegNumber must have at least
        ' four characters here.
        If gBankRegNumber.Substring(0, 4) = "0843" Then
            chkCheckKA.Checked = True
            chkCheckKA.Enabled = False
        End If

        ' Both dates start at gBaseDate in dd.MM.yyyy. Check, MakeARJFileName and SetARJFileName
        ' read this layout as day at offset 0, month at 3 and year at 6.
        tbDATE_F.Text = Format(gBaseDate, "dd.MM.yyyy")

        ' The number comes from the database for this date. Setting tbNUM_F fires its TextChanged
        ' handler, which refreshes the file name preview; the explicit SetARJFileName call also
        ' covers the case where the text does not change.
        tbNUM_F.Text = GetNextFreeNUM_F(tbDATE_F.Text).ToString

        SetARJFileName()

        tbDATE_O.Text = Format(gBaseDate, "dd.MM.yyyy")

        ' Archive output directory from global settings. The trailing backslash is dropped because
        ' paths are later built as directory plus "\" plus name. A missing directory only warns
        ' here; Check refuses it later.
        TbFilePath.Text = gPathToFTS_347PP_ARJ_KVIT

        If TbFilePath.Text.Length > 0 Then
            If TbFilePath.Text.Substring(TbFilePath.Text.Length - 1, 1) = "\" Then
                TbFilePath.Text = TbFilePath.Text.Substring(0, TbFilePath.Text.Length - 1)
            End If

            If Not IO.Directory.Exists(TbFilePath.Text) Then MsgBox("Указан не существующий путь к каталогу для архивных файлов, содержащих квитанции: " & vbCrLf &
                   TbFilePath.Text, MsgBoxStyle.Exclamation, Me.Text)

        End If

        ' strValue2 tracks the directory the grid will list. It becomes "" when the final receipts
        ' directory does not exist.
        TbFilePathToKVIT.Text = gPathToFTS_347PP_KVIT_Secret

        strValue2 = TbFilePathToKVIT.Text

        If TbFilePathToKVIT.Text.Length > 0 Then
            If TbFilePathToKVIT.Text.Substring(TbFilePathToKVIT.Text.Length - 1, 1) = "\" Then
                TbFilePathToKVIT.Text = TbFilePathToKVIT.Text.Substring(0, TbFilePathToKVIT.Text.Length - 1)
            End If

            ' Set before the next line because changing SelectedIndex fires
            ' cmbNewDirToKvit_SelectedIndexChanged, which rebuilds TbFilePathToKVIT from this
            ' field. At that moment chkNewDirToKvit is still unchecked, so the handler resets the
            ' path to the base directory. FindStringExact gives -1 for an empty or unknown saved
            ' format, leaving nothing selected.
            SaveFilePathToKVIT = TbFilePathToKVIT.Text
            cmbNewDirToKvit.SelectedIndex = cmbNewDirToKvit.FindStringExact(ReadValueFromSetFileByBank_ID(gBANK_ID.ToString & "_STAT_NewDirToKvit").Trim())

            ' With a saved format the checkbox is ticked and today's subfolder is appended. For
            ' example, format ГГГГ_ММ_ДД appends the current date as yyyy_MM_dd.
            If cmbNewDirToKvit.Text.Length > 0 Then
                chkNewDirToKvit.Checked = True
                TbFilePathToKVIT.Text += "\" & NameDirByFormatDate(cmbNewDirToKvit.Text.Trim)
            End If

            ' If the final directory, including any dated subfolder, is missing, printing and
            ' generation are disabled and the grid is filled empty.
            If Not IO.Directory.Exists(TbFilePathToKVIT.Text) Then
                MsgBox("Указан не существующий путь к каталогу для квитанций, снабжённых кодом аутентификации (КА).", MsgBoxStyle.Exclamation, Me.Text)

                btnPrint.Enabled = False
                btnMakeFile.Enabled = False
                strValue2 = ""
            Else
                strValue2 = TbFilePathToKVIT.Text
            End If

        End If

        ' FillGrid re-evaluates both buttons from the row count; an empty path leaves them
        ' disabled.
        FillGrid(strValue2)

        cmbFIO.Focus()

        Call SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' Calls STAT_ARJ_BANK_DEF_NUM_F with the bank and date, and returns NUM_F from the first row
    ''' of the first result table. It returns 0 for a blank date, or when the call fails after
    ''' showing the error. Check rejects 0, so the user must then type a number.
    ''' </summary>
    Public Function GetNextFreeNUM_F(ByVal DATE_F As String) As Integer
        Dim tDataSet As New DataSet
        Dim sSQL As String

        GetNextFreeNUM_F = 0
        If DATE_F.Trim.Length > 0 Then
            Try
                ' The bank id and the FormatDateForSQL result are placed directly into the command
                ' text.
                sSQL = "EXECUTE STAT_ARJ_BANK_DEF_NUM_F @BANK_ID	  = " & gBANK_ID.ToString & ",  @DATE_F	  = " & FormatDateForSQL(DATE_F.Trim)
                With New SqlClient.SqlDataAdapter(sSQL, gConString)
                    .SelectCommand.CommandTimeout = gCommandTimeout
                    .Fill(tDataSet)
                    GetNextFreeNUM_F = Convert.ToInt32(tDataSet.Tables(0).Rows(0).Item("NUM_F"))
                End With
            Catch exp As Exception
                GetNextFreeNUM_F = 0
                MsgError("Ошибка при вычислении Номера файла (процедура STAT_ARJ_BANK_DEF_NUM_F)." & vbCrLf &
                         exp.Message.ToString, "Сообщение об ошибке")
            Finally
                gConString.Close()
            End Try
        End If
    End Function

    ''' <summary>
    ''' Deletes the archive record with the given id through STAT_ARJ_BANK_DELETE and reports
    ''' failure by the returned RC. Codes 31, 41, 51 and 10 each show a message; any other RC is
    ''' silent. Errors are shown, not thrown, so a caller cannot tell whether the delete succeeded.
    ''' </summary>
    Public Shared Sub DeleteNUM_F(ByVal sFileID As String)
        Dim tDataSet As New DataSet
        Dim rc As Integer

        Try
            Dim sSQL As String = "EXECUTE STAT_ARJ_BANK_DELETE @BANK_ID	         = " & gBANK_ID.ToString & ", @STAT_ARJ_BANK_ID  = " & sFileID & ", @RC                = 0"

            With New SqlClient.SqlDataAdapter(sSQL, gConString)
                .SelectCommand.CommandTimeout = gCommandTimeout
                .Fill(tDataSet)
            End With

            rc = CInt(tDataSet.Tables(0).Rows(0).Item("RC"))

            Select Case rc
                Case 31
                    MsgError("Ошибка при удалении записей в таблице STAT_ARJ_FTS.", "Сообщение об ошибке")
                Case 41
                    MsgError("Ошибка при удалении записей в таблице STAT_ARJ_FTS_DETAILS.", "Сообщение об ошибке")
                Case 51
                    MsgError("Ошибка при удалении записей в таблице STAT_ARJ_BANK_DETAILS.", "Сообщение об ошибке")
                Case 10
                    MsgError("Ошибка при удалении информации об архивном файле уполномоченного банка.", "Сообщение об ошибке")
            End Select
        Catch exp As Exception
            MsgError("Ошибка при удалении информации об архивном файле уполномоченного банка." & vbCrLf &
                             exp.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns through ByRef Path the archive output directory. That is TbFilePath, plus the
    ''' subfolder name when chkNewDirectory is ticked and the name is non-blank; the subfolder is
    ''' created if missing. Check has already refused a ticked box with a blank name.
    ''' </summary>
    Private Sub FillFullPathToARJ(ByRef Path As String)
        Path = TbFilePath.Text.Trim

        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length > 0 Then
            Path &= "\" & tbNewDirectory.Text.Trim
            If Not IO.Directory.Exists(Path) Then
                IO.Directory.CreateDirectory(Path)
            End If
        End If
    End Sub

    Private Sub btnMakeFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeFile.Click
        Dim str As String = ""
        Dim sFullPathToARJ As String = ""

        '--- Проверка заполнения полей ---
        If Not Check() Then Return
        '---------------------------------

        Call FillFullPathToARJ(sFullPathToARJ)
        ' Controls stay disabled for the whole run because MakeFileARJ and MakeDetailsARJ call
        ' Application.DoEvents. Otherwise the user could start a second run or change the
        ' selection midway.
        Call SetFormDisabled()

        ' MakeDetailsARJ runs only after every archive is written. If it fails, it reports its own
        ' error, no summary is shown, and the archives already on disk remain.
        If MakeFileARJ(sFullPathToARJ) Then
            If MakeDetailsARJ() Then
                ' UBound = 1 means exactly one archive name (see aNameFileArc). The loop below
                ' stops before the trailing empty slot.
                If UBound(aNameFileArc) = 1 Then
                    str = "Архивный файл " & vbCrLf &
                        aNameFileArc(0) & vbCrLf &
                           "успешно сформирован и записан в каталог " & vbCrLf &
                           sFullPathToARJ & "." & vbCrLf & vbCrLf &
                           "Внимание !" & vbCrLf &
                           "Перед отправкой в территориальное учреждение Банка России" & vbCrLf &
                           "архивный файл необходимо снабдить кодом аутентификации."
                Else
                    str = "Архивные файлы: " & vbCrLf
                    For i As Integer = 0 To (UBound(aNameFileArc) - 1)
                        str = str & "- " & aNameFileArc(i) & vbCrLf
                    Next

                    str = str & "успешно сформированы и записаны в каталог " & vbCrLf &
                               sFullPathToARJ & "." & vbCrLf & vbCrLf &
                               "Внимание !" & vbCrLf &
                               "Перед отправкой в территориальное учреждение Банка России" & vbCrLf &
                               "архивные файлы необходимо снабдить кодом аутентификации."

                End If

                MsgBox(str, MsgBoxStyle.Information, Me.Text)
            End If
        Else
            MsgBox("Архивный файл не сформирован.", MsgBoxStyle.Information, Me.Text)
        End If

        ' Whatever the outcome, the next free number and the grid are re-read and the controls
        ' re-enabled. After a successful run, tbNUM_F therefore moves past the numbers just used.
        tbNUM_F.Text = GetNextFreeNUM_F(tbDATE_F.Text).ToString
        FillGrid(TbFilePathToKVIT.Text)
        Call SetFormEnabled()
        ' Each settings write has its own On Error Resume Next, so a failure on one key does not
        ' stop the others. These are the keys Load reads back.
        On Error Resume Next
        SetPrivateIni(gAppName, gBANK_ID.ToString & "_STAT_FIO", cmbFIO.Text, gBCCASSETFileName)
        On Error GoTo 0
        On Error Resume Next
        SetPrivateIni(gAppName, gBANK_ID.ToString & "_STAT_TEL", tbTELEFON.Text, gBCCASSETFileName)
        On Error GoTo 0
        On Error Resume Next
        ' Stored as "1" or "0", the values Load interprets for the checkbox.
        SetPrivateIni(gAppName, gBANK_ID.ToString & "_STAT_CHECK_KA", CStr(IIf(chkCheckKA.Checked, "1", "0")), gBCCASSETFileName)
        On Error GoTo 0
        On Error Resume Next
        SetPrivateIni(gAppName, gBANK_ID.ToString & "_STAT_NewDirToKvit", cmbNewDirToKvit.Text.Trim, gBCCASSETFileName)
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Copies the selected receipts to a temporary folder part by part and packs each part into an
    ''' archive named by MakeARJFileName, numbered up from tbNUM_F. Returns True only if every file
    ''' was found, passed the optional authentication-code check, was copied and was archived. Any
    ''' failure shows a message, restores the status text and cursor, and returns False; parts
    ''' packed before the failure stay on disk.
    ''' </summary>
    Private Function MakeFileARJ(ByVal sFullPathToARJ As String) As Boolean
        Dim i As Integer = 0
        Dim str As String
        Dim sPathARJ As String = ""
        Dim sNewTempCatalog As String = ""
        Dim strTempNewCatalog As String = ""

        Dim iStartNumber As Integer = 1
        Dim ir As Integer = 0

        Dim strLbToolBar As String = ""

        MakeFileARJ = False
        '====================================================================================

        sPathARJ = gAppBCCASPath.TrimEnd(CChar("\"), CChar(" "c)) & "\ARJ32.EXE"

        If Not System.IO.File.Exists(sPathARJ) Then
            Beep()
            MsgBox("Не найден файл " & sPathARJ, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Function
        End If

        ' The parameter is ByVal, so trimming here changes only the local copy.
        sFullPathToARJ = sFullPathToARJ.TrimEnd(CChar("\"), CChar(" "c))
        If Not IO.Directory.Exists(sFullPathToARJ) Then
            Beep()
            MsgBox("Не найден каталог с архивными файлами " & vbCrLf & sFullPathToARJ, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Function
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        strLbToolBar = LbToolBar.Text

        ' Clears the archive name list back to its single empty slot before this run collects
        ' names.
        ReDim aNameFileArc(0)

        ' Uses the same trailing-empty-slot pattern as aNameFileArc, so UBound(aFileName) is the
        ' number of selected files. For example, 3 selected rows give slots 0 to 3, with names in
        ' slots 0 to 2.
        Dim aFileName(0)

        Dim aSelect As List(Of DataGridViewRow) = GridDoc.ChosenRows

        i = 0
        While i < aSelect.Count
            ReDim Preserve aFileName(UBound(aFileName) + 1)
            ' The grid row Index is used as a row number into DSXml. This holds only while the
            ' grid shows the table rows in their original order.
            aFileName(UBound(aFileName) - 1) = DSXml.Tables(0).Rows(aSelect.Item(i).Index).Item("FileName")
            i += 1
        End While

        ' CInt relies on Check having already confirmed tbNUM_F holds a positive number.
        iStartNumber = CInt(tbNUM_F.Text.Trim)
        ir = 0

        LbToolBar.Text = "Проверка и архивирование " & UBound(aFileName).ToString & " выбранных квитанций ..."
        Application.DoEvents()

        For i = 0 To (UBound(aFileName) - 1) Step 1
            str = CStr(aFileName(i))

            ' Files are read from the current TbFilePathToKVIT text, which includes any dated
            ' subfolder.
            If Not System.IO.File.Exists(TbFilePathToKVIT.Text.Trim & "\" & str) Then
                Beep()
                MsgBox("Не найден файл " & str & vbCrLf &
                "в каталоге " & TbFilePathToKVIT.Text.Trim & "." & vbCrLf &
                 "Архивный файл не сформирован.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                LbToolBar.Text = strLbToolBar
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Function
            End If

            Dim strKVIT As String

            ' With the check on, a receipt whose end-trimmed text ends exactly with the closing
            ' tag counts as lacking an authentication code. Any text after that tag, or no such
            ' tag at all, passes. A read error is caught and the file goes on without the check.
            If chkCheckKA.Checked Then
                Try
                    strKVIT = System.IO.File.ReadAllText(TbFilePathToKVIT.Text.Trim & "\" & str, System.Text.Encoding.Default).TrimEnd()

                    ' Ordinal search. For example, a 500-character text ending in the 16-character
                    ' tag gives tail 484, and 484 + 16 = 500, so the receipt is refused.
                    Dim tail As Integer = strKVIT.LastIndexOf("</KVIT_ESSF_BNK>", StringComparison.Ordinal)
                    If (tail <> -1) AndAlso strKVIT.Length = tail + "</KVIT_ESSF_BNK>".Length Then
                        Beep()

                        MsgBox("Квитанция " & str & " не снабжена кодом аутентификации (КА)." & vbCrLf &
                               "Архивный файл не сформирован.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        LbToolBar.Text = strLbToolBar
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                        Exit Function
                    End If
                Catch ex As Exception
                End Try
            End If

            ' ir counts files in the current part and is 1 at each part's first file. A fresh temp
            ' folder with a GUID name is created at that point, so parts never share a folder.
            ir = ir + 1

            If ir = 1 Then
                sNewTempCatalog = Guid.NewGuid.ToString()
                strTempNewCatalog = CreateTempFolder(sNewTempCatalog)

                ' An empty string returned by CreateTempFolder is treated as failure to create the
                ' folder.
                If strTempNewCatalog.Length = 0 Then
                    Beep()
                    MsgBox("Ошибка при создании подкаталога" & vbCrLf &
                         sNewTempCatalog & vbCrLf &
                           "в каталоге временных файлов." & vbCrLf &
                           "Архивный файл не сформирован.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    LbToolBar.Text = strLbToolBar
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Exit Function
                End If
            End If
            Try
                ' Overwrite is on. Since each part gets a new folder, it matters only if the same
                ' name is selected twice within a part.
                System.IO.File.Copy(TbFilePathToKVIT.Text.Trim & "\" & str,
                                    strTempNewCatalog & "\" & str, True)
            Catch exp As Exception
                Beep()
                MsgBox("Ошибка копирования файла " & str & vbCrLf &
           "из каталога " & vbCrLf &
           TbFilePathToKVIT.Text.Trim & vbCrLf &
           "в каталог " & vbCrLf &
           strTempNewCatalog & vbCrLf &
           "Архивный файл не сформирован.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                LbToolBar.Text = strLbToolBar
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Function
            End Try

            ' A part closes when it reaches intPartCount files or at the last selected file. For
            ' example, 2001 files starting at number 5 close part 005 at i = 1999 and part 006,
            ' with one file, at i = 2000.
            If (ir = intPartCount Or i = (UBound(aFileName) - 1)) Then


                sPathARJ = sFullPathToARJ.Trim & "\" & MakeARJFileName(iStartNumber)


                ' An archive with the same name already in the directory is removed before
                ' packing; if removal fails, the run stops.
                If System.IO.File.Exists(sPathARJ) Then
                    Try
                        Kill(sPathARJ)
                    Catch exp As Exception
                        Beep()
                        MsgBox("Ошибка при удалении существующего архивного файла " & vbCrLf &
               MakeARJFileName(iStartNumber) & vbCrLf &
               "из каталога " & vbCrLf &
               sFullPathToARJ.Trim & vbCrLf &
               exp.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        LbToolBar.Text = strLbToolBar
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                        Exit Function
                    End Try
                End If

                ' The part's temp folder is packed with mask *.xml into sPathARJ; a False result
                ' stops the run.
                If Not AddFolderToArjArchive(sPathARJ, strTempNewCatalog, 0, "*.xml", 0, Nothing, 0, True) Then
                    Beep()
                    MsgBox("Ошибка при добавлении файлов в архив " & vbCrLf & sPathARJ, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    LbToolBar.Text = strLbToolBar
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Exit Function
                End If

                ' The archive name is recorded only after packing succeeds, so aNameFileArc lists
                ' finished archives only.
                ReDim Preserve aNameFileArc(UBound(aNameFileArc) + 1)
                aNameFileArc(UBound(aNameFileArc) - 1) = MakeARJFileName(iStartNumber)

                Try
                    ' The temp folder is removed after packing; a failure to delete it is ignored
                    ' and does not fail the run.
                    My.Computer.FileSystem.DeleteDirectory(strTempNewCatalog, FileIO.DeleteDirectoryOption.DeleteAllContents)
                Catch exp As Exception

                End Try

                ' Resetting ir and advancing the number gives the next part the next archive name.
                ' This matches how MakeDetailsARJ advances sNUM_F.
                ir = 0
                iStartNumber = iStartNumber + 1

                ' Progress uses i + 1 because i is zero-based, e.g. 2000 after the first full
                ' part.
                LbToolBar.Text = "Проверено и добавлено в архив " & (i + 1).ToString & " из " & UBound(aFileName).ToString & " выбранных квитанций ..."
                Application.DoEvents()

            End If

        Next i

        LbToolBar.Text = strLbToolBar

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        MakeFileARJ = True

    End Function

    ''' <summary>
    ''' Validates the fields in a fixed order. It shows a message, focuses the first bad control and
    ''' returns False. The file number must parse as a positive Int16. The formation date may not be
    ''' after gBaseDate, and the sending date may not be before it (the same day passes). Both
    ''' directories must exist, and a ticked option needs its name or format.
    ''' </summary>
    Private Function Check() As Boolean
        Dim intCountSelect As Integer

        Check = False


        '------------------------------
        If tbNUM_F.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Порядковый номер файла за день.", MsgBoxStyle.Exclamation, Me.Text)
            tbNUM_F.Focus()
            Exit Function
        End If

        '------------------------------
        If Convert.ToInt16(tbNUM_F.Text) <= 0 Then
            Beep()
            MsgBox("Укажите Порядковый номер файла за день > 0.", MsgBoxStyle.Exclamation, Me.Text)
            tbNUM_F.Focus()
            Exit Function
        End If

        '------------------------------
        If tbDATE_F.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата формирования файла.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_F.Focus()
            Exit Function
        End If

        '------------------------------
        If FormatDateForEqual(tbDATE_F.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата формирования файла не должна превышать текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_F.Focus()
            Exit Function
        End If

        '------------------------------
        If tbDATE_O.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата отправления файла.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_O.Focus()
            Exit Function
        End If

        '------------------------------
        If FormatDateForEqual(tbDATE_F.Text.Trim) > FormatDateForEqual(tbDATE_O.Text.Trim) Then
            Beep()
            MsgBox("Дата отправления файла не должна быть ранее даты формирования.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_O.Focus()
            Exit Function
        End If

        '------------------------------
        If cmbFIO.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указан оператор.", MsgBoxStyle.Exclamation, Me.Text)
            cmbFIO.Focus()
            Exit Function
        End If

        '------------------------------
        If tbTELEFON.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Контактный телефон оператора.", MsgBoxStyle.Exclamation, Me.Text)
            tbTELEFON.Focus()
            Exit Function
        End If

        '------------------------------
        If tbFileName.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Имя архивного файла.", MsgBoxStyle.Exclamation, Me.Text)
            tbFileName.Focus()
            Exit Function
        End If

        '------------------------------
        If TbFilePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к архивному файлу.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowser.Focus()
            Exit Function
        End If

        '------------------------------
        If Not IO.Directory.Exists(TbFilePath.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к архивному файлу.", MsgBoxStyle.Exclamation, Me.Text)
            TbFilePath.Focus()
            Exit Function
        End If

        '------------------------------
        If chkNewDirectory.Checked AndAlso (tbNewDirectory.Text.Trim.Length = 0) Then
            Beep()
            MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Me.Text)
            tbNewDirectory.Focus()
            Exit Function
        End If

        '------------------------------
        If TbFilePathToKVIT.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к каталогу с квитанциями.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowserEM.Focus()
            Exit Function
        End If

        '------------------------------
        If Not IO.Directory.Exists(TbFilePathToKVIT.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с квитанциями: " & vbCrLf &
                   TbFilePathToKVIT.Text.Trim, MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowserEM.Focus()
            Exit Function
        End If

        '------------------------------
        If chkNewDirToKvit.Checked AndAlso (cmbNewDirToKvit.Text.Trim.Length = 0) Then
            Beep()
            MsgBox("Не указан формат имени подкаталога.", MsgBoxStyle.Exclamation, Me.Text)
            cmbNewDirToKvit.Focus()
            Exit Function
        End If

        '------------------------------
        intCountSelect = GridDoc.ChosenRows.Count
        ' Copies the count to the field so MakeDetailsARJ can show it in its progress text.
        Me.intCountSelect = intCountSelect
        If intCountSelect = 0 Then
            Beep()
            MsgBox("В списке не выбрана ни одна квитанция.", MsgBoxStyle.Exclamation, Me.Text)
            GridDoc.Focus()
            Exit Function
        End If

        ' More than intPartCount selected means several archives. For example, 2500 receipts make
        ' two, numbered tbNUM_F and tbNUM_F + 1. Cancel returns False before anything is written.
        If intCountSelect > intPartCount Then

            Beep()
            If MsgBox("Всего выбрано " & intCountSelect.ToString & " квитанций." & vbCrLf &
                      vbCrLf &
                      "Будет сформировано несколько архивных файлов, содержащих не более " &
                   intPartCount.ToString & " квитанций в каждом архивном файле." & vbCrLf &
                      vbCrLf &
                      "Продолжить выполнение операции?" & vbCrLf,
                      MsgBoxStyle.Question + MsgBoxStyle.OkCancel, Me.Text) = vbCancel Then
                tbNUM_F.Focus()
                Exit Function
            End If

        End If

        Check = True

    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Rebuilds DSXml and the grid from files in strDirPath. Files are listed only when strDirPath
    ''' is non-blank and TbFilePathToKVIT names an existing directory; otherwise the table stays
    ''' empty. Button states follow the row count, and generation stays off for an audit user.
    ''' </summary>
    Private Sub FillGrid(ByVal strDirPath As String)
        Dim DSXmlTable As New DataTable
        Dim irow As DataRow

        GridDocCount = 0
        btnPrint.Enabled = False

        DSXmlTable.Columns.Add("FileName")
        DSXmlTable.Columns.Add("FileCreationTime", GetType(Date))
        DSXmlTable.Columns.Add("FileLastWriteTime", GetType(Date))
        ' The column name FileLegth is used as spelled when the rows are filled below, so a rename
        ' must change both places.
        DSXmlTable.Columns.Add("FileLegth", GetType(Integer))

        If (strDirPath.Trim.Length > 0) And IO.Directory.Exists(TbFilePathToKVIT.Text) Then
            Dim iCount As Integer = -1
            Dim DirInfo As New IO.DirectoryInfo(strDirPath)

            For Each File As System.IO.FileInfo In DirInfo.GetFiles
                ' A file is listed when its trimmed name is 33 or 54 characters long, starts with
                ' ERESSF, FF or EF, and has an .xml extension in any case. The length test comes
                ' first with AndAlso, so Substring(0, 6) never sees a shorter name.
                If ((File.Name.ToString.Trim.Length = 33) Or
                    (File.Name.ToString.Trim.Length = 54)) AndAlso
                    (((File.Name.ToString.Trim.Substring(0, 6) = "ERESSF") Or
                    (File.Name.ToString.Trim.Substring(0, 2) = "FF") Or
                    (File.Name.ToString.Trim.Substring(0, 2) = "EF")) And
                    (IO.Path.GetExtension(strDirPath & "\" & File.Name).ToUpper = ".xml".ToUpper)) Then

                    ' Only an extension of exactly ".XML" is renamed to lower case; a mixed case
                    ' such as ".Xml" is listed unchanged. FileInfo.MoveTo updates File.Name, so
                    ' the new name is the one stored below.
                    If IO.Path.GetExtension(strDirPath & "\" & File.Name) = ".XML" Then
                        File.MoveTo(strDirPath & "\" & IO.Path.GetFileNameWithoutExtension(strDirPath & "\" & File.Name) & ".xml")
                    End If

                    iCount = iCount + 1

                    irow = DSXmlTable.NewRow()
                    irow("FileName") = File.Name.ToString.Trim
                    ' When the creation year is below the threshold shown, the last write time is
                    ' used as the creation time instead.
                    If Year(File.CreationTime) >= 2011 Then
                        irow("FileCreationTime") = File.CreationTime
                    Else
                        irow("FileCreationTime") = File.LastWriteTime
                    End If

                    irow("FileLastWriteTime") = File.LastWriteTime
                    irow("FileLegth") = File.Length

                    DSXmlTable.Rows.Add(irow)

                End If
            Next File

        End If

        ' The old DataSet is disposed and replaced, so the grid is bound only to the table built
        ' in this call.
        DSXml.Dispose()
        DSXml = New DataSet
        DSXml.Tables.Add(DSXmlTable)

        GridDoc.UpdateDataSource(DSXml.Tables(0))
        GridDocCount = GridDoc.RowCount

        If GridDocCount > 0 Then
            btnMakeFile.Enabled = True
            btnPrint.Enabled = True
        Else
            btnMakeFile.Enabled = False
            btnPrint.Enabled = False
        End If

        ' This runs after the row-count logic so that it overrides it for an audit user.
        If Current.User.IsAUDIT Then btnMakeFile.Enabled = False

    End Sub

    ''' <summary>
    ''' Inserts a detail row linking one receipt file name to archive record sFILE_ID through
    ''' STAT_ARJ_BANK_DETAILS_INSERT. It is declared As String but assigned Booleans, which Option
    ''' Strict Off turns into "True" or "False"; the caller converts them back with CBool. RC 30,
    ''' 40, 50, 60 and 70 show a message and give False, any other RC gives True, and an exception
    ''' gives False.
    ''' </summary>
    Private Function STAT_ARJ_BANK_DETAILS_INSERT(ByVal sFILE_ID As String, ByVal FileName As String) As String
        Dim tDataSet As New DataSet
        Dim rc As Integer

        STAT_ARJ_BANK_DETAILS_INSERT = False

        Try
            ' The file name goes in as parameter @pFILENAME, while the bank and archive ids are
            ' placed in the command text.
            With New SqlClient.SqlDataAdapter("EXECUTE STAT_ARJ_BANK_DETAILS_INSERT @BANK_ID	        = " & gBANK_ID.ToString & ", @STAT_ARJ_BANK_ID  = " & sFILE_ID & ", @FILENAME         = @pFILENAME,  @RC               = 0", gConString)
                .SelectCommand.Parameters.AddWithValue("@pFILENAME", FileName)
                .SelectCommand.CommandTimeout = gCommandTimeout
                .Fill(tDataSet)
            End With

            rc = CInt(tDataSet.Tables(0).Rows(0).Item("RC"))

            Select Case rc
                Case 30
                    MsgError("Ошибка при чтении информации из таблицы STAT_ARJ_FTS_DETAILS.", Me.Text)
                Case 40
                    MsgError("Ошибка при чтении информации из таблицы STAT_ARJ_FTS.", Me.Text)
                Case 50
                    MsgError("Ошибка при обновлении информации в таблице STAT_ARJ_FTS_DETAILS.", Me.Text)
                Case 60
                    MsgError("Ошибка при обновлении информации в таблице STAT_ARJ_FTS.", Me.Text)
                Case 70
                    MsgError("В базе данных отсутствует информация о квитанции " & I138_XML.Sentence(FileName), Me.Text)
                Case Else
                    STAT_ARJ_BANK_DETAILS_INSERT = True
            End Select
        Catch exp As Exception
            MsgError("Ошибка при добавлении строки-детализации архивного файла в таблицу STAT_ARJ_BANK_DETAILS." & vbCrLf &
                             exp.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Writes database records for the archives MakeFileARJ built. It inserts one header per part
    ''' through STAT_ARJ_BANK_INSERT, then one detail row per selected receipt under that part's
    ''' header. Returns True only when every insert succeeded.
    ''' </summary>
    Private Function MakeDetailsARJ() As Boolean
        Dim tDataSet As New DataSet
        Dim sFILE_ID As String = ""
        Dim sNUM_F As Integer = 1
        Dim iCountPart As Integer = 0
        Dim iCountAll As Integer = 0

        Dim PrintDS As New DataSet

        MakeDetailsARJ = False

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        sNUM_F = CInt(tbNUM_F.Text.Trim)
        iCountPart = 0

        Dim aSelect As List(Of DataGridViewRow) = GridDoc.ChosenRows

        For Each btr As DataGridViewRow In aSelect
            tDataSet.Clear()

            iCountAll = iCountAll + 1
            iCountPart = iCountPart + 1
            ' iCountPart runs from 1 to intPartCount. The file after a full part resets it to 1
            ' and advances sNUM_F, so files 1 to 2000 go under the first number and file 2001
            ' starts the next header.
            If iCountPart = (intPartCount + 1) Then
                iCountPart = 1
                sNUM_F = sNUM_F + 1
            End If

            ' A header is inserted only at a part's first file. MakeARJFileName(sNUM_F) gives it
            ' the same name MakeFileARJ used for that part's archive.
            If iCountPart = 1 Then
                Try
                    With New SqlClient.SqlDataAdapter("EXECUTE STAT_ARJ_BANK_INSERT @BANK_ID	        = " & gBANK_ID.ToString &
                                                      ", @NUM_F            = " & sNUM_F.ToString &
                                                      ", @DATE_F           = " & FormatDateForSQL(tbDATE_F.Text.Trim).ToString &
                                                      ",  @DATE_O           = " & FormatDateForSQL(tbDATE_O.Text.Trim).ToString &
                                                      ",  @UID	            = " & Current.User.UID.ToString &
                                                      ",  @ARJFILENAME      = @pARJFILENAME" &
                                                      ",  @OPER	            = @pOPER" &
                                                      ",  @TEL_OPER	        = @pTEL_OPER" &
                                                      ",  @STAT_ARJ_BANK_ID	= 0 ,  @RC               = 0", gConString)
                        .SelectCommand.Parameters.AddWithValue("@pARJFILENAME", MakeARJFileName(sNUM_F))
                        .SelectCommand.Parameters.AddWithValue("@pOPER", cmbFIO.Text.Trim)
                        .SelectCommand.Parameters.AddWithValue("@pTEL_OPER", tbTELEFON.Text.Trim)
                        .SelectCommand.CommandTimeout = gCommandTimeout
                        tDataSet.Clear()
                        .Fill(tDataSet)
                    End With

                    ' RC 10 or 20 aborts the run, and RC 0 stores the new id. Any other RC leaves
                    ' sFILE_ID as it was, which is empty for the first part.
                    Select Case CInt(tDataSet.Tables(0).Rows(0).Item("RC"))
                        Case 10
                            MsgError("Ошибка при добавлении заголовка архивного файла.", Me.Text)
                            Exit Function
                        Case 20
                            MsgError("Ошибка при удалении записей из таблицы STAT_ARJ_BANK и таблицы STAT_ARJ_BANK_DETAILS.", Me.Text)
                            Exit Function
                        Case 0
                            sFILE_ID = tDataSet.Tables(0).Rows(0).Item("STAT_ARJ_BANK_ID").ToString
                    End Select

                Catch exp As Exception
                    MsgError("Ошибка при добавлении заголовка архивного файла." & vbCrLf &
                             exp.ToString, Me.Text)
                    Exit Function
                Finally
                    ' The Finally block resets the cursor after every header, so the wait cursor
                    ' is not kept for the remaining rows.
                    gConString.Close()
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                End Try
            End If

            ' The receipt name comes from DSXml by grid row index. On failure only the current
            ' part's header is removed via DeleteNUM_F; earlier parts' headers and all archive
            ' files are not touched here.
            If Not CBool(STAT_ARJ_BANK_DETAILS_INSERT(sFILE_ID, CStr(DSXml.Tables(0).Rows(btr.Index)("FileName")))) Then

                DeleteNUM_F(sFILE_ID)
                LbToolBar.Text = ""
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Function
            End If

            LbToolBar.Text = "Запись в журнал регистрации архивных файлов: обработано " & iCountAll.ToString & " из " & intCountSelect.ToString & " выбранных для архивирования квитанций"
            Application.DoEvents()

        Next

        LbToolBar.Text = ""

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        MakeDetailsARJ = True

    End Function

    ''' <summary>
    ''' Builds the archive name: KESSF_, characters 0–3 and 5–8 of gBankRegNumber, the date turned
    ''' from dd.MM.yyyy into yyyyMMdd, and the number padded to three digits. For example, number 7
    ''' gives the suffix _007.arj, and 1234 keeps all four digits. gBankRegNumber needs at least
    ''' nine characters. A date shorter than 10 characters shows an error and uses the literal
    ''' YYYYMMDD.
    ''' </summary>
    Private Function MakeARJFileName(ByVal intPartCur As Integer) As String
        If tbDATE_F.Text.Trim.Length >= 10 Then
            MakeARJFileName = "KESSF_" & gBankRegNumber.Substring(0, 4) & "_" &
                            gBankRegNumber.Substring(5, 4) & "_" &
                            tbDATE_F.Text.Substring(6, 4) & tbDATE_F.Text.Substring(3, 2) &
                            tbDATE_F.Text.Substring(0, 2) & "_" & intPartCur.ToString.Trim.PadLeft(3, "0"c) &
                            ".arj"
        Else
            MsgError("Укажите Дату формирования файла.", Me.Text)
            MakeARJFileName = "KESSF_" & gBankRegNumber.Substring(0, 4) & "_" &
                            gBankRegNumber.Substring(5, 4) & "_" &
                       "YYYYMMDD_" & intPartCur.ToString.Trim.PadLeft(3, "0"c) &
                            ".arj"
        End If
    End Function

    ''' <summary>
    ''' Shows a preview of the name in tbFileName, using the same layout as MakeARJFileName but with
    ''' placeholders and no message. The number becomes ххх when blank, and the date becomes
    ''' YYYYMMDD unless it is exactly 10 characters. Archives are named by MakeARJFileName, not by
    ''' this text; Check only requires it to be non-blank.
    ''' </summary>
    Private Sub SetARJFileName()
        Dim strNum_f As String = "ххх"
        Dim strDate_f As String = "YYYYMMDD"

        If tbNUM_F.Text.Trim.Length > 0 Then
            strNum_f = tbNUM_F.Text.Trim.PadLeft(3, "0"c)
        End If

        If tbDATE_F.Text.Trim.Length = 10 Then
            strDate_f = tbDATE_F.Text.Substring(6, 4) & tbDATE_F.Text.Substring(3, 2) &
                        tbDATE_F.Text.Substring(0, 2)
        End If

        tbFileName.Text = "KESSF_" & gBankRegNumber.Substring(0, 4) & "_" &
                             gBankRegNumber.Substring(5, 4) & "_" &
                             strDate_f & "_" & strNum_f & ".arj"
    End Sub

    ''' <summary>
    ''' Reads the receipt in the current grid row using code page 1251 and shows its text in a modal
    ''' FrmShow window. A missing file or a read error only shows a message.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim strFullFileName As String = ""

        If GridDoc.CurrentRow.Cells.Item("FileName").FormattedValue.ToString.Trim.Length > 0 Then
            strFullFileName = TbFilePathToKVIT.Text.Trim & "\" & GridDoc.CurrentRow.Cells.Item("FileName").FormattedValue.ToString.Trim
        End If

        If GridDoc.CurrentRow.Cells.Item("FileName").FormattedValue.ToString.Trim.Length > 0 Then
            If Not System.IO.File.Exists(strFullFileName) Then
                Beep()
                MsgBox("Не найден файл " & strFullFileName, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            Try
                Dim str As String
                Using objSR As IO.StreamReader = New IO.StreamReader(strFullFileName, System.Text.Encoding.GetEncoding(1251))
                    str = objSR.ReadToEnd()
                End Using

                Dim d As New FrmShow(str, Me.Name, "")
                d.ShowDialog()

            Catch exp As Exception
                MsgError("Ошибка чтения информации из файла " & strFullFileName & vbCrLf &
                         exp.ToString, Me.Text)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Paired with SetFormEnabled around a generation run. SetFormEnabled turns btnMakeFile back on
    ''' unconditionally.
    ''' </summary>
    Private Sub SetFormDisabled()
        GbFile.Enabled = False
        GbContent.Enabled = False
        GbOtv.Enabled = False
        btnMakeFile.Enabled = False
        btnJournal.Enabled = False
        btnClose.Enabled = False
        gbEM.Enabled = False
    End Sub

    Private Sub SetFormEnabled()
        GbFile.Enabled = True
        GbContent.Enabled = True
        GbOtv.Enabled = True
        btnMakeFile.Enabled = True
        btnJournal.Enabled = True
        btnClose.Enabled = True
        gbEM.Enabled = True
    End Sub

    ''' <summary>
    ''' Opens the folder picker at the current archive directory when Dir finds it, after the
    ''' trailing backslash is removed. On OK the chosen path goes into TbFilePath and, if it exists,
    ''' is saved with SetPath under PathToFTS_347PP_ARJ_KVIT.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim str As String = TbFilePath.Text.Trim

        If str.Length > 0 Then
            If str.Substring(str.Length - 1, 1) = "\" Then
                str = str.Substring(0, str.Length - 1)
            End If

            Try
                If Dir(str, FileAttribute.Directory).Trim.Length <> 0 Then
                    Me.FolderBrowserDialog1.SelectedPath = str
                End If
            Catch e2 As Exception
            End Try
        Else
            Me.FolderBrowserDialog1.SelectedPath = ""
        End If

        If Me.FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            If (Not Me.FolderBrowserDialog1.SelectedPath.Trim = "") Then
                TbFilePath.Text = FolderBrowserDialog1.SelectedPath
                If Dir(TbFilePath.Text, FileAttribute.Directory).Trim.Length <> 0 Then
                    Call SetPath(False, "PathToFTS_347PP_ARJ_KVIT", TbFilePath.Text.Trim) 'Запоминаем выбранный путь в *.ret
                End If
            End If
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Each change filters the input, then refreshes the file name preview so it follows the number
    ''' as typed.
    ''' </summary>
    Private Sub tbNUM_f_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNUM_F.TextChanged
        Call FiltrInputNumber(tbNUM_F)

        SetARJFileName()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order, and Handled stops any further processing
    ''' of the key.
    ''' </summary>
    Private Sub TxtNUM_Z_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtDATE_Z_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The date is formatted when the field loses focus, and only then is the preview refreshed;
    ''' typing alone does not refresh it.
    ''' </summary>
    Private Sub TxtDATE_Z_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F.LostFocus
        Call FormatInputDate(tbDATE_F, True)

        SetARJFileName()
    End Sub

    Private Sub TxtDATE_Z_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F.TextChanged
        Call FiltrInputDate(tbDATE_F)
    End Sub

    ''' <summary>
    ''' After the modal journal closes, the next number and the grid are re-read, so the form
    ''' reflects any records or files changed there.
    ''' </summary>
    Private Sub btnJournal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJournal.Click
        Dim ob As New FrmSTAT_ARJ_JOURNAL
        ob.ShowDialog()

        tbNUM_F.Text = GetNextFreeNUM_F(tbDATE_F.Text).ToString

        FillGrid(TbFilePathToKVIT.Text)

    End Sub

    Private Sub chkNewDirectory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkNewDirectory.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbNewDirectory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNewDirectory.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts from gPathToFTS_347PP_KVIT_Secret, not from the text box. On OK the chosen path
    ''' becomes SaveFilePathToKVIT and the global value, is saved with SetPath if it exists, and the
    ''' grid is refilled. No dated subfolder is appended here, even when chkNewDirToKvit is ticked,
    ''' until the combo selection changes.
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowserEM.Click
        Dim strPathToKVIT As String = gPathToFTS_347PP_KVIT_Secret.Trim

        If strPathToKVIT.Length > 0 Then
            If strPathToKVIT.Substring(strPathToKVIT.Length - 1, 1) = "\" Then
                strPathToKVIT = strPathToKVIT.Substring(0, strPathToKVIT.Length - 1)
            End If

            Try
                If Dir(strPathToKVIT, FileAttribute.Directory).Trim.Length <> 0 Then
                    Me.FolderBrowserDialog1.SelectedPath = strPathToKVIT
                End If
            Catch e2 As Exception
            End Try

        Else
            Me.FolderBrowserDialog1.SelectedPath = ""
        End If

        If Me.FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            If (Not Me.FolderBrowserDialog1.SelectedPath.Trim = "") Then
                TbFilePathToKVIT.Text = FolderBrowserDialog1.SelectedPath
                SaveFilePathToKVIT = TbFilePathToKVIT.Text
                If Dir(TbFilePathToKVIT.Text, FileAttribute.Directory).Trim.Length <> 0 Then
                    Call SetPath(False, "PathToFTS_347PP_KVIT_Secret", TbFilePathToKVIT.Text.Trim) 'Запоминаем выбранный путь в *.ret
                End If
                gPathToFTS_347PP_KVIT_Secret = TbFilePathToKVIT.Text
                FillGrid(TbFilePathToKVIT.Text)
            End If
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Ticking fills an empty name with the current clock date in dd.MM.yyyy, not gBaseDate.
    ''' Unticking clears the name, so FillFullPathToARJ then uses the base directory.
    ''' </summary>
    Private Sub chkNewDirectory_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNewDirectory.CheckedChanged
        tbNewDirectory.Enabled = chkNewDirectory.Checked
        If chkNewDirectory.Checked And Not (tbNewDirectory.Text.Trim.Length > 0) Then
            tbNewDirectory.Text = Format(Date.Now, "dd.MM.yyyy")
        End If

        If Not chkNewDirectory.Checked Then
            tbNewDirectory.Text = ""
        End If
    End Sub

    Private Sub tbNewDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        Call FiltrFileName(tbNewDirectory)
    End Sub

    Private Sub tbDATE_O_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_O.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_O_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.TextChanged
        Call FiltrInputDate(tbDATE_O)
    End Sub

    Private Sub tbDATE_O_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.LostFocus
        Call FormatInputDate(tbDATE_O, True)
    End Sub

    Private Sub cmbFIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter on the phone field jumps straight to tbNUM_F instead of following tab order.
    ''' </summary>
    Private Sub tbTELEFON_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbTELEFON.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbNUM_F.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The phone is cleared first, then taken from DS_FIO at the selected index. An index of -1 or
    ''' a DBNull TEL value leaves it blank.
    ''' </summary>
    Private Sub cmbFIO_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbFIO.SelectedIndexChanged
        tbTELEFON.Text = ""
        Dim curIndex As Integer = cmbFIO.SelectedIndex
        If (curIndex >= 0) Then
            If Not IsDBNull(DS_FIO.Tables(0).Rows(curIndex).Item("TEL")) Then
                tbTELEFON.Text = DS_FIO.Tables(0).Rows(curIndex).Item("TEL").ToString.Trim
            End If
        End If
    End Sub

    ''' <summary>
    ''' FrmMonth returns its choice in sDate, and a blank result keeps the existing date. Setting
    ''' Text here does not raise LostFocus, so the file name preview is not refreshed by this.
    ''' </summary>
    Private Sub btnMonth_D_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_F.Click
        Dim frmM As FrmMonth
        Dim strDate As String
        strDate = tbDATE_F.Text.Trim

        frmM = New FrmMonth(strDate, False)
        frmM.ShowDialog()

        tbDATE_F.Text = CStr(IIf(frmM.sDate.Trim.Length > 0, frmM.sDate.Trim, tbDATE_F.Text))
    End Sub

    Private Sub btnMonth_DATE_O_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_O.Click
        Dim frmM As FrmMonth
        Dim strDate As String
        strDate = tbDATE_O.Text.Trim

        frmM = New FrmMonth(strDate, False)
        frmM.ShowDialog()

        tbDATE_O.Text = CStr(IIf(frmM.sDate.Trim.Length > 0, frmM.sDate.Trim, tbDATE_O.Text))

    End Sub

    Private Sub tbNewDirToKvit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub


    ''' <summary>
    ''' Unticking disables the combo and clears its selection. That fires
    ''' cmbNewDirToKvit_SelectedIndexChanged, which returns the path to the base directory. The
    ''' saved format key is also cleared, so Load will not restore it.
    ''' </summary>
    Private Sub chkNewDirToKvit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNewDirToKvit.CheckedChanged
        cmbNewDirToKvit.Enabled = chkNewDirToKvit.Checked

        If Not cmbNewDirToKvit.Enabled Then
            cmbNewDirToKvit.SelectedIndex = -1
        End If

        If Not chkNewDirToKvit.Checked Then
            On Error Resume Next
            SetPrivateIni(gAppName, gBANK_ID.ToString & "_STAT_NewDirToKvit", "", gBCCASSETFileName)
            On Error GoTo 0
        End If
    End Sub

    ''' <summary>
    ''' With the box ticked and a format chosen, the path becomes SaveFilePathToKVIT plus today's
    ''' folder name, unless the current path already contains that name. Otherwise the path reverts
    ''' to the base directory. The grid is then refilled, or emptied when the directory is missing.
    ''' </summary>
    Private Sub cmbNewDirToKvit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNewDirToKvit.SelectedIndexChanged
        If chkNewDirToKvit.Checked And cmbNewDirToKvit.Text.Length > 0 Then
            If TbFilePathToKVIT.Text.IndexOf(NameDirByFormatDate(cmbNewDirToKvit.Text)) < 0 Then
                TbFilePathToKVIT.Text = SaveFilePathToKVIT & "\" & NameDirByFormatDate(cmbNewDirToKvit.Text.Trim)
            End If
        Else
            TbFilePathToKVIT.Text = SaveFilePathToKVIT
        End If

        If IO.Directory.Exists(TbFilePathToKVIT.Text) Then
            FillGrid(TbFilePathToKVIT.Text)
        Else
            FillGrid("")
        End If
    End Sub

    ''' <summary>
    ''' Maps one of the four combo patterns to the current clock date (Now, not tbDATE_F or
    ''' gBaseDate). For example, ДД.ММ.ГГГГ gives dd.MM.yyyy. A blank or unknown pattern returns "".
    ''' </summary>
    Private Function NameDirByFormatDate(ByVal PATH_KVIT_NEW_DIR As String) As String
        If PATH_KVIT_NEW_DIR.Trim.Length > 0 Then
            Select Case PATH_KVIT_NEW_DIR
                Case "ГГГГ_ММ_ДД"
                    NameDirByFormatDate = Format(Now, "yyyy_MM_dd")
                Case "ДД_ММ_ГГГГ"
                    NameDirByFormatDate = Format(Now, "dd_MM_yyyy")
                Case "ГГГГ.ММ.ДД"
                    NameDirByFormatDate = Format(Now, "yyyy.MM.dd")
                Case "ДД.ММ.ГГГГ"
                    NameDirByFormatDate = Format(Now, "dd.MM.yyyy")
                Case Else
                    NameDirByFormatDate = ""
            End Select

        Else
            NameDirByFormatDate = ""

        End If
    End Function

    ''' <summary>
    ''' Re-reads the current receipts directory; a missing directory empties the grid and disables
    ''' both buttons.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If IO.Directory.Exists(TbFilePathToKVIT.Text) Then
            FillGrid(TbFilePathToKVIT.Text)
        Else
            FillGrid("")
        End If
    End Sub

End Class

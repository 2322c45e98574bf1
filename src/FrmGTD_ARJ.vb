' Packs chosen XML receipt files into ARJ archives and records each archive in the database. On
' load the form restores the saved operator, phone and authentication-code check, gets the next
' free file number for the date, and lists the receipt folder through FillGrid into DSXml. The
' make button runs Check, then MakeFileARJ, which copies the chosen files into temporary folders
' and packs them in batches of at most intPartCount. MakeDetailsARJ then inserts one header per
' archive and one detail row per receipt, using the same numbering so that names and records
' agree. Afterwards the file number and grid are refreshed and the settings are saved.
Imports System.Text
Imports BCCAS
Imports BCCAS.Data
Imports System.IO
Imports System.Data.SqlClient

Public Class FrmGTD_ARJ
    ''' <summary>
    ''' Table of receipt files shown in GridDoc, rebuilt by FillGrid; other methods reach its rows
    ''' through the grid row Index, so the grid must be bound to this table.
    ''' </summary>
    Private DSXml As New DataSet
    ''' <summary>
    ''' Row count of the grid after the last FillGrid.
    ''' </summary>
    Dim GridDocCount As Integer = 0
    ''' <summary>
    ''' Number of chosen receipts stored by Check and shown as the total in MakeDetailsARJ progress
    ''' text.
    ''' </summary>
    Dim intCountSelect As Integer
    Dim DS_Residents As New DataSet
    ''' <summary>
    ''' Filled together with cmbFIO; its rows are read by the combo's SelectedIndex, so row order
    ''' must match item order.
    ''' </summary>
    Dim DS_FIO As New DataSet
    ''' <summary>
    ''' Largest number of receipts per archive. MakeFileARJ and MakeDetailsARJ both split at this
    ''' count, so archive files and database headers receive the same numbers.
    ''' </summary>
    Dim intPartCount As Integer = 2000
    ''' <summary>
    ''' Receipt folder without any dated subfolder, kept so the subfolder can be swapped when the
    ''' format choice changes.
    ''' </summary>
    Dim SaveFilePathToKVIT As String = ""
    ''' <summary>
    ''' Names of archives made in the last run, followed by one empty slot, so UBound equals the
    ''' number of archives: after two archives UBound is 2 and the names sit in slots 0 and 1.
    ''' </summary>
    Dim aNameFileArc(0) As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Restores the saved settings, fills the number and file-name preview, checks both folders and
    ''' lists the receipts.
    ''' </summary>
    Private Sub FrmGTD_ARJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sValue As String
        Dim FullFilePathToKVIT As String

        ' The items are name patterns for a dated subfolder of the receipt folder;
        ' NameDirByFormatDate turns each one into a folder name.
        cmbNewDirToKvit.Items.Clear()
        cmbNewDirToKvit.Items.Add("ГГГГ_ММ_ДД")
        cmbNewDirToKvit.Items.Add("ДД_ММ_ГГГГ")
        cmbNewDirToKvit.Items.Add("ГГГГ.ММ.ДД")
        cmbNewDirToKvit.Items.Add("ДД.ММ.ГГГГ")
        cmbNewDirToKvit.SelectedIndex = -1

        ' Saved values are keyed by the bank ID, so each bank keeps its own operator, phone and
        ' options.
        ReadUpolnomB(cmbFIO, DS_FIO, "FIO", "PR_1459")
        cmbFIO.Text = ReadValueFromSetFileByBank_ID(gBANK_ID.ToString & "_GTD_FIO")
        tbTELEFON.Text = ReadValueFromSetFileByBank_ID(gBANK_ID.ToString & "_GTD_TEL")
        sValue = ""
        sValue = ReadValueFromSetFileByBank_ID(gBANK_ID.ToString & "_GTD_CHECK_KA")
        ' A missing setting leaves the check on; only a stored "0" turns it off.
        If sValue.Trim.Length > 0 Then
            If sValue.Trim = "0" Then
                chkCheckKA.Checked = False
            Else
                chkCheckKA.Checked = True
            End If
        Else
            chkCheckKA.Checked = True
        End If
        'если в БИК-банка = 0843 - проверка ВСЕГДА устанавливается и не может быть отключена

        If Common.gBankRegNumber.Substring(0, 4) = "0843" Then
            chkCheckKA.Checked = True
            chkCheckKA.Enabled = False
        End If

        ' Setting tbNUM_F raises its TextChanged handler, which already refreshes the file-name
        ' preview; SetARJFileName is called again once both fields are set.
        tbDATE_F.Text = Format(gBaseDate, "dd.MM.yyyy")
        tbNUM_F.Text = GetNextFreeNUM_F(tbDATE_F.Text).ToString

        SetARJFileName()

        tbDATE_O.Text = Format(gBaseDate, "dd.MM.yyyy")

        TbFilePath.Text = gPathToFTS_1459PP_ARJ_KVIT
        If TbFilePath.Text.Length > 0 Then
            ' A trailing backslash is dropped so later code can join names with a single "\".
            If TbFilePath.Text.Substring(TbFilePath.Text.Length - 1, 1) = "\" Then
                TbFilePath.Text = TbFilePath.Text.Substring(0, TbFilePath.Text.Length - 1)
            End If
            If Not Directory.Exists(TbFilePath.Text) Then
                MsgBox("Указан не существующий путь к каталогу для архивных файлов, содержащих квитанции: " & ControlChars.CrLf & _
                       TbFilePath.Text, MsgBoxStyle.Exclamation, Me.Text)
            End If
        End If

        TbFilePathToKVIT.Text = gPathToFTS_1459PP_KVIT_Secret
        FullFilePathToKVIT = TbFilePathToKVIT.Text
        If TbFilePathToKVIT.Text.Length > 0 Then
            If TbFilePathToKVIT.Text.Substring(TbFilePathToKVIT.Text.Length - 1, 1) = "\" Then
                TbFilePathToKVIT.Text = TbFilePathToKVIT.Text.Substring(0, TbFilePathToKVIT.Text.Length - 1)
            End If
            ' Remember the base folder before any dated subfolder is appended.
            SaveFilePathToKVIT = TbFilePathToKVIT.Text

            ' FindStringExact gives -1 when the saved pattern is missing, which leaves no
            ' selection. Assigning SelectedIndex raises cmbNewDirToKvit_SelectedIndexChanged,
            ' which may rewrite TbFilePathToKVIT and refill the grid before the code below runs.
            cmbNewDirToKvit.SelectedIndex = cmbNewDirToKvit.FindStringExact(ReadValueFromSetFileByBank_ID(gBANK_ID.ToString & "_GTD_NewDirToKvit").Trim)

            If cmbNewDirToKvit.Text.Length > 0 Then
                chkNewDirToKvit.Checked = True
                ' Appends a folder named after today's date in the chosen pattern.
                TbFilePathToKVIT.Text &= "\" & NameDirByFormatDate(cmbNewDirToKvit.Text.Trim)
            End If
            If Not Directory.Exists(TbFilePathToKVIT.Text) Then
                MsgBox("Указан не существующий путь к каталогу для квитанций, снабжённых кодом аутентификации (КА).", MsgBoxStyle.Exclamation, Me.Text)
                btnPrint.Enabled = False
                btnMakeFile.Enabled = False
                ' An empty path makes FillGrid show an empty list.
                FullFilePathToKVIT = ""
            Else
                FullFilePathToKVIT = TbFilePathToKVIT.Text
            End If
        End If
        FillGrid(FullFilePathToKVIT)
        cmbFIO.Focus()


        SetLabelsBold(Me)
    End Sub

#Region "Определение оптимального НОМЕРА ФАЙЛА"
    ''' <summary>
    ''' Asks the stored procedure for the next free file number for the bank and the given
    ''' dd.MM.yyyy date. Returns 0 when the date is blank or the call fails; in the failure case an
    ''' error message is also shown.
    ''' </summary>
    Function GetNextFreeNUM_F(ByVal DATE_F As String) As Integer
        Dim DS_Year As New DataSet
        GetNextFreeNUM_F = 0
        If DATE_F.Trim.Length > 0 Then
            Try
                Dim sSQL As String = "EXECUTE GTD_ARJ_BANK_DEF_NUM_F @BANK_ID	  = " & gBANK_ID.ToString _
                                     & ",  @DATE_F	  = " & _
                                     FormatDateForSQL(DATE_F.Trim)
                Dim da As New SqlDataAdapter(sSQL, gConString)
                da.SelectCommand.CommandTimeout = gCommandTimeout
                da.Fill(DS_Year)
                ' The procedure's first result row carries the number in column NUM_F.
                GetNextFreeNUM_F = Convert.ToInt32(DS_Year.Tables(0).Rows(0).Item("NUM_F"))
            Catch ex As Exception
                GetNextFreeNUM_F = 0
                MsgError("Ошибка при вычислении Номера файла (процедура GTD_ARJ_BANK_DEF_NUM_F)." & ControlChars.CrLf & _
                         "" & ex.Message.ToString, "Сообщение об ошибке")
            Finally
                gConString.Close()
            End Try
        End If
    End Function
#End Region

#Region " Удаление из БД информации об архивном файле уполномоченного банка (филиала)"
    'если ошибка при СОЗДАНИИ архивного файла
    Public Shared Sub DeleteNUM_F(ByVal sFileID As String)
        'Удаление ТОЛЬКО заголовка - деталировки (GTD_ARJ_BANK)
        Dim ds As New DataSet, ERR_CODE As Integer
        Try
            Dim sSQL As String = "EXECUTE GTD_ARJ_BANK_DELETE @BANK_ID	        = " _
                                      & gBANK_ID.ToString & _
                              ", @GTD_ARJ_BANK_ID  = " & sFileID & ", @RC               = 0"
            Dim da As New SqlDataAdapter(sSQL, gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds)
            ERR_CODE = CInt(ds.Tables(0).Rows(0).Item("RC"))
            ' In VB each Case is separate, so the empty cases 0, 20, 30, 40 and 50 show nothing;
            ' only 10, 31, 41 and 51 produce a message.
            Select Case ERR_CODE

                Case 0
                Case 10
                    MsgError("Ошибка при удалении информации об архивном файле уполномоченного банка.", "Сообщение об ошибке")
                Case 20
                Case 30
                Case 31
                    MsgError("Ошибка при удалении записей в таблице GTD_ARJ_FTS.", "Сообщение об ошибке")
                Case 40
                Case 41
                    MsgError("Ошибка при удалении записей в таблице GTD_ARJ_FTS_DETAILS.", "Сообщение об ошибке")
                Case 50
                Case 51
                    MsgError("Ошибка при удалении записей в таблице GTD_ARJ_BANK_DETAILS.", "Сообщение об ошибке")
                Case Else
            End Select
        Catch ex As Exception
            MsgError("Ошибка при удалении информации об архивном файле уполномоченного банка." & ControlChars.CrLf & _
                    ex.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Returns through Path the folder that receives the archives: the chosen folder, or a named
    ''' subfolder inside it that is created when absent.
    ''' </summary>
    Private Sub FillFullPathToARJ(ByRef Path As String)
        Path = TbFilePath.Text.Trim
        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length > 0 Then
            Path = Path & "\" & tbNewDirectory.Text.Trim
            If Not Directory.Exists(Path) Then
                Directory.CreateDirectory(Path)
            End If
        End If
    End Sub

#Region " Формирование архивного файла"
    ''' <summary>
    ''' Runs the whole cycle: validate, lock the form, write the archives, write the database
    ''' records, report, then refresh and save settings.
    ''' </summary>
    Private Sub btnMakeFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeFile.Click
        Dim Stroka As String = "", FullPathToARJ As String = ""
        ' On failed validation nothing runs, and the settings at the end are not saved either.
        If Check() = False Then Exit Sub

        Call FillFullPathToARJ(FullPathToARJ)

        SetFormDisabled()

        ' The database records are written only after every archive file has been made.
        If MakeFileARJ(FullPathToARJ) Then
            If MakeDetailsARJ() Then
                ' UBound of 1 means exactly one archive was made, so the singular message is used.
                If UBound(aNameFileArc) = 1 Then
                    Stroka = "Архивный файл " & ControlChars.CrLf _
                             & aNameFileArc(0) _
                             & ControlChars.CrLf & "успешно сформирован и записан в каталог " _
                             & ControlChars.CrLf & FullPathToARJ & "." _
                             & ControlChars.CrLf & ControlChars.CrLf & "Внимание !" _
                             & ControlChars.CrLf & "Перед отправкой в территориальное учреждение Банка России" _
                             & ControlChars.CrLf & "архивный файл необходимо снабдить кодом аутентификации."
                Else
                    Stroka = "Архивные файлы: " & ControlChars.CrLf
                    For intX As Integer = 0 To UBound(aNameFileArc) - 1
                        Stroka &= "- " & aNameFileArc(intX) & ControlChars.CrLf
                    Next
                    Stroka &= "успешно сформированы и записаны в каталог " _
                             & ControlChars.CrLf & FullPathToARJ & "." _
                             & ControlChars.CrLf & ControlChars.CrLf & "Внимание !" _
                             & ControlChars.CrLf & "Перед отправкой в территориальное учреждение Банка России" _
                             & ControlChars.CrLf & "архивные файлы необходимо снабдить кодом аутентификации."
                End If
                MsgBox(Stroka, MsgBoxStyle.Information, Me.Text)
            End If
        Else
            MsgBox("Архивный файл не сформирован.", MsgBoxStyle.Information, Me.Text)
        End If
        ' The new headers use up file numbers, so the next free one is fetched again.
        tbNUM_F.Text = GetNextFreeNUM_F(tbDATE_F.Text).ToString
        FillGrid(Me.TbFilePathToKVIT.Text)
        SetFormEnabled()

        'Запись ФИО, телефона пользователя и признака проверки КА в квитанциях
        On Error Resume Next
        SetPrivateIni(gAppName, gBANK_ID.ToString & "_GTD_FIO", cmbFIO.Text, Common.gBCCASSETFileName)
        On Error GoTo 0

        On Error Resume Next
        SetPrivateIni(gAppName, gBANK_ID.ToString & "_GTD_TEL", tbTELEFON.Text, Common.gBCCASSETFileName)
        On Error GoTo 0

        On Error Resume Next
        SetPrivateIni(gAppName, gBANK_ID.ToString & "_GTD_CHECK_KA", IIf(chkCheckKA.Checked, "1", "0"), Common.gBCCASSETFileName)
        On Error GoTo 0

        On Error Resume Next
        SetPrivateIni(gAppName, gBANK_ID.ToString & "_GTD_NewDirToKvit", cmbNewDirToKvit.Text.Trim, gBCCASSETFileName)
        On Error GoTo 0

    End Sub

#End Region

#Region "Формирование архивного файла"
    ''' <summary>
    ''' Creates the archives in sFullPathToARJ from the receipts chosen in the grid, in batches of
    ''' intPartCount. Any missing file, a receipt without an authentication code (when the check is
    ''' on), a copy error or an archiver error shows a message and returns False.
    ''' </summary>
    Private Function MakeFileARJ(ByVal sFullPathToARJ As String) As Boolean
        Dim ii As Integer = 0
        Dim sFullPathToArjFile As String = ""
        Dim arjExeFile As String = ""
        Dim sFileName_Kvit As String = "", _
            sTime As String = "", _
            sLabelString As String = ""
        Dim sFullPathToTempDir As String = ""
        Dim FromFullFileName As String = ""
        Dim ToFullFileName As String = ""

        Dim IntKolKvit As Integer
        Dim sFileNameKvitToArchive() As Object
        Dim sNumKvit As Integer = 1

        MakeFileARJ = False
        '-------------------------------------------------------------------
        'Проверяем наличие архиватора
        '-------------------------------------------------------------------
        arjExeFile = gAppBCCASPath.TrimEnd("\"c, " "c) & "\ARJ32.EXE"

        If Not (File.Exists(arjExeFile)) Then
            Beep()
            MsgBox("Не найден файл " & arjExeFile, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Function
        Else
            sFullPathToARJ = sFullPathToARJ.TrimEnd("\"c, " "c)
            If Not Directory.Exists(sFullPathToARJ) Then
                Beep()
                MsgBox("Не найден каталог с архивными файлами " & ControlChars.CrLf _
                       & sFullPathToARJ, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Function
            End If
        End If

        Cursor.Current = Cursors.WaitCursor
        sLabelString = LbToolBar.Text
        ' Both arrays keep one empty slot at the end, so UBound is the count. With three chosen
        ' rows sFileNameKvitToArchive has four slots, UBound is 3, and the loop below runs 0 to 2.
        ReDim aNameFileArc(0)
        ReDim sFileNameKvitToArchive(0)
        For ii = 0 To GridDoc.ChosenRows().Count - 1
            ReDim Preserve sFileNameKvitToArchive(UBound(sFileNameKvitToArchive) + 1)
            sFileNameKvitToArchive(UBound(sFileNameKvitToArchive) - 1) = DSXml.Tables(0).Rows(GridDoc.ChosenRows().Item(ii).Index)("FileName")
        Next

        ' Numbering starts at the number typed in the form and goes up by one for each archive.
        sNumKvit = CInt(tbNUM_F.Text.Trim)
        IntKolKvit = 0
        LbToolBar.Text = "Проверка и архивирование " & UBound(sFileNameKvitToArchive).ToString & _
                         " выбранных квитанций ..."
        ' Lets the label repaint before the long loop.
        System.Windows.Forms.Application.DoEvents()

        'обрабатываем ТОЛЬКО выбранные документы
        For ii = 0 To UBound(sFileNameKvitToArchive) - 1
            sFileName_Kvit = CStr(sFileNameKvitToArchive(ii))
            'формируем архивный файл из файла квитанции
            FromFullFileName = TbFilePathToKVIT.Text.Trim & "\" & sFileName_Kvit
            If Not (File.Exists(FromFullFileName)) Then
                Beep()
                MsgBox("Не найден файл " & sFileName_Kvit & ControlChars.CrLf & _
                       "в каталоге " & TbFilePathToKVIT.Text.Trim & "." & ControlChars.CrLf & _
                       "Архивный файл не сформирован.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                LbToolBar.Text = sLabelString
                Cursor.Current = Cursors.Default
                Exit Function
            End If
            ' A receipt counts as lacking an authentication code when, after trailing whitespace
            ' is trimmed, the text ends exactly with the closing KVIT_ESDT_BNK tag, meaning
            ' nothing follows it. A file without that tag passes this check.
            If chkCheckKA.Checked Then
                Try
                    Dim contentFile As String = File.ReadAllText(TbFilePathToKVIT.Text.Trim & "\" & sFileName_Kvit, System.Text.Encoding.Default).TrimEnd
                    Dim pos As Integer = contentFile.LastIndexOf("</KVIT_ESDT_BNK>", StringComparison.Ordinal)
                    If pos <> -1 Then
                        If contentFile.Length = pos + "</KVIT_ESDT_BNK>".Length Then
                            Beep()
                            MsgBox("Квитанция " & sFileName_Kvit & " не снабжена кодом аутентификации (КА)." & ControlChars.CrLf & _
                                     "Архивный файл не сформирован.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            LbToolBar.Text = sLabelString
                            Cursor.Current = Cursors.Default
                            Exit Function
                        End If
                    End If
                Catch ex As Exception
                End Try
            End If
            ' --- последовательность нумерации имён архивных файлов - задаёт пользователь - GTD_ARJ_BANK.NUM_F
            IntKolKvit += 1
            ' The first receipt of each batch gets a fresh temporary folder with a unique GUID
            ' name, so batches never mix files.
            If IntKolKvit = 1 Then
                'создаём подкаталог во временном каталоге для файлов архива
                sTime = System.Guid.NewGuid.ToString
                sFullPathToTempDir = SpecialDirectory.CreateTempFolder(sTime)
                If sFullPathToTempDir.Length = 0 Then
                    Beep()
                    MsgBox("Ошибка при создании подкаталога" & ControlChars.CrLf & sTime & ControlChars.CrLf & _
                           "в каталоге временных файлов." & ControlChars.CrLf & "Архивный файл не сформирован.", _
                           MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    LbToolBar.Text = sLabelString
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If
            End If
            Try
                'копируем файл-квитанцию в каталог временных файлов
                ToFullFileName = sFullPathToTempDir & "\" & sFileName_Kvit
                File.Copy(FromFullFileName, ToFullFileName, True)
            Catch excp As System.Exception
                Beep()
                MsgBox("Ошибка копирования файла " & sFileName_Kvit & ControlChars.CrLf & _
                       "из каталога " & ControlChars.CrLf & TbFilePathToKVIT.Text.Trim & ControlChars.CrLf & _
                       "в каталог " & ControlChars.CrLf & sFullPathToTempDir & ControlChars.CrLf & _
                       "Архивный файл не сформирован.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                LbToolBar.Text = sLabelString
                Cursor.Current = Cursors.Default
                Exit Function
            End Try

            ' The archive is written when the batch is full or the last chosen receipt has been
            ' copied. For example, 4500 receipts starting at number 5 give archive 005 after index
            ' 1999, 006 after index 3999, and 007 holding 500 files after index 4499.
            If IntKolKvit = intPartCount Or ii = UBound(sFileNameKvitToArchive) - 1 Then
                sFullPathToArjFile = sFullPathToARJ.Trim & "\" & MakeARJFileName(sNumKvit)
                ' An existing archive of the same name is removed first so the new archive holds
                ' only this batch.
                If File.Exists(sFullPathToArjFile) Then
                    Try
                        Kill(sFullPathToArjFile)
                    Catch excp As System.Exception
                        Beep()
                        MsgBox("Ошибка при удалении существующего архивного файла " & ControlChars.CrLf & _
                            MakeARJFileName(sNumKvit) & ControlChars.CrLf & "из каталога " & ControlChars.CrLf & _
                            sFullPathToARJ.Trim & ControlChars.CrLf & excp.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        LbToolBar.Text = sLabelString
                        Cursor.Current = Cursors.Default
                        Exit Function
                    End Try
                End If
                ' Packs every .xml file in the temporary folder into the archive.
                If Not AddFolderToArjArchive(sFullPathToArjFile, sFullPathToTempDir, 0, "*.xml", 0, Nothing, 0, True) Then
                    Beep()
                    MsgBox("Ошибка при добавлении файлов в архив " & ControlChars.CrLf & _
                           sFullPathToArjFile, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    LbToolBar.Text = sLabelString
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                ReDim Preserve aNameFileArc(UBound(aNameFileArc) + 1)
                aNameFileArc(UBound(aNameFileArc) - 1) = MakeARJFileName(sNumKvit)
                Try
                    ' A failure to delete the temporary folder is ignored, so the archive still
                    ' counts as made.
                    My.Computer.FileSystem.DeleteDirectory(sFullPathToTempDir, FileIO.DeleteDirectoryOption.DeleteAllContents)
                Catch ex As Exception
                End Try

                ' Reset the batch counter and move to the next archive number.
                IntKolKvit = 0
                sNumKvit += 1
                LbToolBar.Text = "Проверено и добавлено в архив " & (ii + 1).ToString & " из " & UBound(sFileNameKvitToArchive).ToString & _
                                 " выбранных квитанций ..."
                System.Windows.Forms.Application.DoEvents()
            End If
        Next ii
        LbToolBar.Text = sLabelString
        Cursor.Current = Cursors.Default
        MakeFileARJ = True
    End Function
#End Region

    ''' <summary>
    ''' Checks the form in order and stops at the first problem, focusing the field concerned. Also
    ''' stores the chosen count and asks for confirmation when more than intPartCount receipts will
    ''' be split into several archives.
    ''' </summary>
    Private Function Check() As Boolean
        Dim intChosenKVIT As Integer = 0
        Check = False
        If tbNUM_F.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Порядковый номер файла за день.", MsgBoxStyle.Exclamation, Me.Text)
            tbNUM_F.Focus() : Exit Function
        Else
            ' Convert.ToInt16 reads the number that was filtered on input; zero is refused.
            If 0 >= Convert.ToInt16(tbNUM_F.Text) Then
                Beep()
                MsgBox("Укажите Порядковый номер файла за день > 0.", MsgBoxStyle.Exclamation, Me.Text)
                tbNUM_F.Focus() : Exit Function
            End If
        End If
        If tbDATE_F.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата формирования файла.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_F.Focus() : Exit Function
        Else
            ' Dates are compared using the values returned by FormatDateForEqual; the file date
            ' may not be after the base date or after the sending date.
            If FormatDateForEqual(tbDATE_F.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата формирования файла не должна превышать текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_F.Focus() : Exit Function
            End If
            If tbDATE_O.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует Дата отправления файла.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_O.Focus() : Exit Function
            End If
            If FormatDateForEqual(tbDATE_F.Text.Trim) > FormatDateForEqual(tbDATE_O.Text.Trim) Then
                Beep()
                MsgBox("Дата отправления файла не должна быть ранее даты формирования.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_O.Focus() : Exit Function
            End If
        End If
        If cmbFIO.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указан оператор.", MsgBoxStyle.Exclamation, Me.Text)
            cmbFIO.Focus() : Exit Function
        End If
        If tbTELEFON.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Контактный телефон оператора.", MsgBoxStyle.Exclamation, Me.Text)
            tbTELEFON.Focus() : Exit Function
        End If

        If tbFileName.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Имя архивного файла.", MsgBoxStyle.Exclamation, Me.Text)
            tbFileName.Focus() : Exit Function
        End If

        If TbFilePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к архивному файлу.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowser.Focus() : Exit Function
        End If
        If Not Directory.Exists(TbFilePath.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к архивному файлу.", MsgBoxStyle.Exclamation, Me.Text)
            TbFilePath.Focus() : Exit Function
        End If
        ' A new archive subfolder needs a name; FillFullPathToARJ creates it later.
        If chkNewDirectory.Checked Then
            If tbNewDirectory.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Me.Text)
                tbNewDirectory.Focus() : Exit Function
            End If
        End If

        If TbFilePathToKVIT.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к каталогу с квитанциями.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowserEM.Focus() : Exit Function
        End If

        If Not Directory.Exists(TbFilePathToKVIT.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с квитанциями: " & ControlChars.CrLf & _
                   TbFilePathToKVIT.Text.Trim, MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowserEM.Focus() : Exit Function
        End If

        If chkNewDirToKvit.Checked Then
            If cmbNewDirToKvit.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не указан формат имени подкаталога.", MsgBoxStyle.Exclamation, Me.Text)
                cmbNewDirToKvit.Focus() : Exit Function
            End If
        End If

        ' intCountSelect is kept for the progress text in MakeDetailsARJ.
        intChosenKVIT = GridDoc.ChosenRows.Count
        intCountSelect = intChosenKVIT
        If intChosenKVIT = 0 Then
            Beep()
            MsgBox("В списке не выбрана ни одна квитанция.", MsgBoxStyle.Exclamation, Me.Text)
            GridDoc.Focus() : Exit Function
        Else
            'если выбрано НЕСКОЛЬКО квитанций - можно сразу сформировать НЕСКОЛЬКО архивных файлов
            If intChosenKVIT > intPartCount Then
                Beep()
                If MsgBox("Всего выбрано " & intChosenKVIT.ToString & " квитанций." & ControlChars.CrLf & _
               "" & ControlChars.CrLf & _
               "Будет сформировано несколько архивных файлов, содержащих не более " & intPartCount.ToString & " квитанций в каждом архивном файле." & ControlChars.CrLf & _
               "" & ControlChars.CrLf & _
               "Продолжить выполнение операции?" & ControlChars.CrLf, MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Cancel Then
                    tbNUM_F.Focus() : Exit Function
                End If
            End If
        End If
        Check = True
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#Region "Заполение таблицы"
    ''' <summary>
    ''' Lists the matching receipt files of strDirPath in a new table and binds it to GridDoc. An
    ''' empty path or missing folder gives an empty grid. The make and print buttons are enabled
    ''' only when rows exist.
    ''' </summary>
    Private Sub FillGrid(ByVal strDirPath As String)
        Dim dt As DataTable = New DataTable
        GridDocCount = 0
        btnPrint.Enabled = False
        dt.Columns.Add("FileName")
        dt.Columns.Add("FileCreationTime", GetType(Date))
        dt.Columns.Add("FileLastWriteTime", GetType(Date))
        dt.Columns.Add("FileLegth", GetType(Integer))
        If strDirPath.Trim.Length > 0 And (Directory.Exists(TbFilePathToKVIT.Text)) Then
            Dim i As Integer = -1
            Dim dir_info As New DirectoryInfo(strDirPath)
            Dim files_info As FileInfo() = dir_info.GetFiles()
            For Each aFile As FileInfo In files_info
                ' A file is listed when its trimmed name is 33 or 54 characters long, starts with
                ' "ERESDT", "FT" or "ET", and has an .xml extension in any case. AndAlso makes
                ' sure Substring only runs once the length has been checked.
                If (aFile.Name.ToString.Trim.Length = 33 _
                    Or aFile.Name.ToString.Trim.Length = 54) _
                  AndAlso ((aFile.Name.ToString.Trim.Substring(0, 6) = "ERESDT" Or aFile.Name.ToString.Trim.Substring(0, 2) = "FT" _
                     Or aFile.Name.ToString.Trim.Substring(0, 2) = "ET") _
                  And Path.GetExtension(strDirPath & "\" & aFile.Name).ToUpper = (".xml").ToUpper) Then
                    ' Files with an upper-case ".XML" extension are renamed to ".xml", matching
                    ' the "*.xml" mask later passed to the archiver; other mixed cases are listed
                    ' without renaming.
                    If Path.GetExtension(strDirPath & "\" & aFile.Name) = ".XML" Then
                        aFile.MoveTo(strDirPath & "\" & Path.GetFileNameWithoutExtension(strDirPath & "\" & aFile.Name) & ".xml")
                    End If
                    i += 1
                    Dim dr As DataRow = dt.NewRow()
                    dr("FileName") = aFile.Name.ToString.Trim
                    ' A creation year before 2011 is replaced by the last write time.
                    If Year(aFile.CreationTime) >= 2011 Then
                        dr("FileCreationTime") = aFile.CreationTime
                    Else
                        dr("FileCreationTime") = aFile.LastWriteTime
                    End If
                    dr("FileLastWriteTime") = aFile.LastWriteTime
                    dr("FileLegth") = aFile.Length
                    dt.Rows.Add(dr)
                End If
            Next
        End If
        ' The old DataSet is replaced entirely, so grid row indexes always point into the newest
        ' table.
        DSXml.Dispose()
        DSXml = New DataSet
        DSXml.Tables.Add(dt)
        GridDoc.UpdateDataSource(DSXml.Tables(0))
        GridDocCount = GridDoc.RowCount
        If GridDocCount > 0 Then
            btnMakeFile.Enabled = True
            btnPrint.Enabled = True
        Else
            btnMakeFile.Enabled = False
            btnPrint.Enabled = False
        End If
        ' Audit users never get the make button, whatever the row count.
        If BCCAS.Current.User.IsAUDIT Then btnMakeFile.Enabled = False
    End Sub
#End Region
    ''' <summary>
    ''' Inserts one detail row tying a receipt file name to the header sFILE_ID. It returns "True"
    ''' or "False" as text, which the caller reads back with CBool.
    ''' </summary>
    Private Function GTD_ARJ_BANK_DETAILS_INSERT(ByVal sFILE_ID As String, ByVal FileName As String) As String
        Dim DS_Year As New DataSet, ERR_CODE As Integer, sSQL As String
        GTD_ARJ_BANK_DETAILS_INSERT = CStr(False)
        Try
            sSQL = "EXECUTE GTD_ARJ_BANK_DETAILS_INSERT @BANK_ID	        = " & gBANK_ID.ToString _
                      & ", @GTD_ARJ_BANK_ID  = " & sFILE_ID _
                      & ", @FILENAME         = @pFILENAME" _
                      & ",  @RC               = 0"
            Dim da As New SqlDataAdapter(sSQL, gConString)
            ' The file name is passed as a parameter, while the numeric IDs are built into the
            ' command text.
            da.SelectCommand.Parameters.AddWithValue("@pFILENAME", FileName)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS_Year)
            ERR_CODE = CInt(DS_Year.Tables(0).Rows(0).Item("RC"))

            ' Codes 30 to 70 are failures and leave the result as "False"; any other code,
            ' including 0, counts as success.
            Select Case ERR_CODE
                Case 30
                    MsgError("Ошибка при чтении информации из таблицы GTD_ARJ_FTS_DETAILS.", Me.Text)
                Case 40
                    MsgError("Ошибка при чтении информации из таблицы GTD_ARJ_FTS.", Me.Text)
                Case 50
                    MsgError("Ошибка при обновлении информации в таблице GTD_ARJ_FTS_DETAILS.", Me.Text)
                Case 60
                    MsgError("Ошибка при обновлении информации в таблице GTD_ARJ_FTS.", Me.Text)
                Case 70
                    MsgError("В базе данных отсутствует информация о квитанции " & I138_XML.Sentence(FileName), Me.Text)
                Case Else
                    GTD_ARJ_BANK_DETAILS_INSERT = CStr(True)
            End Select
        Catch ex As Exception
            MsgError("Ошибка при добавлении строки-детализации архивного файла в таблицу GTD_ARJ_BANK_DETAILS." & ControlChars.CrLf & _
                    "" & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Function

#Region "Запись информации в пару таблиц"
    ''' <summary>
    ''' Writes the database records for the archives just made. It walks the chosen rows in the same
    ''' order and with the same intPartCount split as MakeFileARJ, so each header's number and
    ''' archive name match a file on disk.
    ''' </summary>
    Private Function MakeDetailsARJ() As Boolean
        Dim DS_Details As New DataSet()
        Dim sFILE_ID As String = ""
        Dim intPartCurrent As Integer = 1
        Dim intCountInPart As Integer = 0
        Dim ii As Integer = 0

        Dim DS_ARJ_BANK_DETAILS_ID As New DataSet()

        MakeDetailsARJ = False
        Cursor.Current = Cursors.WaitCursor

        intPartCurrent = CInt(tbNUM_F.Text.Trim) 'NUM_F
        intCountInPart = 0
        ' Every receipt goes to the header of its part. For example, starting at number 5, the
        ' 2001st row pushes the counter to intPartCount + 1, which resets it to 1 and opens part 6
        ' with a new header.
        For Each i In GridDoc.ChosenRows()
            DS_Details.Clear()
            ii += 1
            intCountInPart += 1
            If intCountInPart = intPartCount + 1 Then
                intCountInPart = 1
                intPartCurrent += 1
            End If

            ' Only the first receipt of a part creates a header; its returned ID is used for every
            ' following detail row of that part.
            If intCountInPart = 1 Then
                Try
                    Dim SQLString As String = "EXECUTE GTD_ARJ_BANK_INSERT @BANK_ID	        = " & gBANK_ID.ToString _
                         & ", @NUM_F            = " & intPartCurrent.ToString _
                         & ", @DATE_F           = " & FormatDateForSQL(tbDATE_F.Text.Trim).ToString _
                         & ",  @DATE_O           = " & FormatDateForSQL(tbDATE_O.Text.Trim).ToString _
                         & ",  @UID	            = " & BCCAS.Current.User.UID.ToString _
                         & ",  @ARJFILENAME      = @pARJFILENAME" _
                         & ",  @OPER	            = @pOPER" _
                         & ",  @TEL_OPER	        = @pTEL_OPER" _
                         & ",  @GTD_ARJ_BANK_ID	= 0 " _
                         & ",  @RC               = 0"

                    Dim da As New SqlDataAdapter(SQLString, gConString)
                    da.SelectCommand.Parameters.AddWithValue("@pARJFILENAME", MakeARJFileName(intPartCurrent))
                    da.SelectCommand.Parameters.AddWithValue("@pOPER", cmbFIO.Text.Trim)
                    da.SelectCommand.Parameters.AddWithValue("@pTEL_OPER", tbTELEFON.Text.Trim)
                    da.SelectCommand.CommandTimeout = gCommandTimeout
                    DS_Details.Clear()
                    da.Fill(DS_Details)
                    ' RC 10 or 20 ends the run; RC 0 gives the new header ID. Any other code keeps
                    ' the ID already held.
                    Select Case CInt(DS_Details.Tables(0).Rows(0).Item("RC"))
                        Case 10
                            MsgError("Ошибка при добавлении заголовка архивного файла.", Me.Text)
                            Exit Function
                        Case 20
                            MsgError("Ошибка при удалении записей из таблицы GTD_ARJ_BANK и таблицы GTD_ARJ_BANK_DETAILS.", Me.Text)
                            Exit Function
                        Case 0
                            sFILE_ID = DS_Details.Tables(0).Rows(0).Item("GTD_ARJ_BANK_ID").ToString
                        Case Else
                    End Select
                Catch ex As Exception
                    MsgError("Ошибка при добавлении заголовка архивного файла." & ControlChars.CrLf & _
                            "" & ex.ToString, Me.Text)
                    Exit Function
                Finally
                    gConString.Close()
                    Cursor.Current = Cursors.Default
                End Try
            End If

            ' When a detail insert fails, the current header is deleted through DeleteNUM_F and
            ' the run stops with False.
            If Not CBool(GTD_ARJ_BANK_DETAILS_INSERT(sFILE_ID, CStr(DSXml.Tables(0).Rows(i.Index).Item("FileName")))) Then
                DeleteNUM_F(sFILE_ID)
                LbToolBar.Text = ""
                Cursor.Current = Cursors.Default
                Exit Function
            Else
                LbToolBar.Text = "Запись в журнал регистрации архивных файлов: обработано " & ii.ToString & " из " & intCountSelect.ToString & " выбранных для архивирования квитанций"
                System.Windows.Forms.Application.DoEvents()
            End If
        Next
        LbToolBar.Text = ""
        Cursor.Current = Cursors.Default
        MakeDetailsARJ = True
    End Function
#End Region

#Region " Формирование имени архивного файла"
    ''' <summary>
    ''' Builds the archive name "KESDT_" + the first four characters of gBankRegNumber + "_" + the
    ''' four characters after index 4 (the character at index 4 is skipped) + "_" + the file date
    ''' reordered from dd.MM.yyyy to yyyyMMdd + "_" + the part number + ".arj".
    ''' </summary>
    Private Function MakeARJFileName(ByVal intPartCur As Integer) As String
        If tbDATE_F.Text.Trim.Length >= 10 Then
            ' Padding gives part 7 as "007"; numbers of four or more digits are not shortened.
            MakeARJFileName = _
            "KESDT_" & gBankRegNumber.Substring(0, 4) & _
            "_" & gBankRegNumber.Substring(5, 4) & _
            "_" & tbDATE_F.Text.Substring(6, 4) & tbDATE_F.Text.Substring(3, 2) & tbDATE_F.Text.Substring(0, 2) & _
            "_" & intPartCur.ToString.Trim.PadLeft(3, "0"c) & ".arj"
        Else
            ' When the date is shorter than ten characters, an error is shown and the text
            ' YYYYMMDD stands in the name.
            MsgError("Укажите Дату формирования файла.", Me.Text)
            MakeARJFileName = _
            "KESDT_" & gBankRegNumber.Substring(0, 4) & _
            "_" & gBankRegNumber.Substring(5, 4) & _
            "_" & "YYYYMMDD" & _
            "_" & intPartCur.ToString.Trim.PadLeft(3, "0"c) & ".arj"
        End If
    End Function
#End Region

    ''' <summary>
    ''' Shows the name of the first archive in tbFileName. It uses placeholders until both fields
    ''' are filled, and a date only when it is exactly ten characters.
    ''' </summary>
    Private Sub SetARJFileName()
        Dim sNumFileName As String = "ххх"
        Dim sDateFileName As String = "YYYYMMDD"
        If tbNUM_F.Text.Trim.Length > 0 Then sNumFileName = tbNUM_F.Text.Trim.PadLeft(3, "0"c)
        If tbDATE_F.Text.Trim.Length = 10 Then sDateFileName = tbDATE_F.Text.Substring(6, 4) & tbDATE_F.Text.Substring(3, 2) & tbDATE_F.Text.Substring(0, 2)
        tbFileName.Text = "KESDT_" & gBankRegNumber.Substring(0, 4) & _
                        "_" & gBankRegNumber.Substring(5, 4) & _
                        "_" & sDateFileName & _
                        "_" & sNumFileName & ".arj"
    End Sub

    ''' <summary>
    ''' Shows the current grid row's receipt, read as Windows-1251 text, in a modal FrmShow window.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim sFileName As String = ""
        If GridDoc.CurrentRow.Cells("FileName").FormattedValue.ToString.Trim.Length > 0 Then
            sFileName = TbFilePathToKVIT.Text.Trim & "\" & GridDoc.CurrentRow.Cells("FileName").FormattedValue.ToString.Trim
        End If
        If GridDoc.CurrentRow.Cells("FileName").FormattedValue.ToString.Trim.Length > 0 Then
            If Not (File.Exists(sFileName)) Then
                Beep()
                MsgBox("Не найден файл " & sFileName, MsgBoxStyle.Information, Me.Text)
            Else
                Try
                    Dim objReader As New System.IO.StreamReader(sFileName, System.Text.Encoding.GetEncoding(1251))
                    Dim sLine As String = objReader.ReadToEnd()
                    Dim frmShowKvit As New FrmShow(sLine, Me.Name, "")
                    frmShowKvit.ShowDialog()
                    objReader.Close()
                Catch excp As System.Exception
                    MsgError("Ошибка чтения информации из файла " & sFileName & ControlChars.CrLf & _
                             excp.ToString, Me.Text)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Locks the inputs and buttons while archives are made, so the selection and fields cannot
    ''' change midway; SetFormEnabled undoes this.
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
    ''' Lets the user pick the archive folder, opening at the current folder when Dir finds it. A
    ''' choice is saved through SetPath only when Dir confirms the folder exists.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim FolderBrPath As String = Me.TbFilePath.Text.Trim
        Dim strTemp As String = ""
        If FolderBrPath.Length > 0 Then
            If FolderBrPath.Substring(FolderBrPath.Length - 1, 1) = "\" Then
                FolderBrPath = FolderBrPath.Substring(0, FolderBrPath.Length - 1)
            End If
            Try
                strTemp = Dir(FolderBrPath, FileAttribute.Directory).Trim
                If Not strTemp.Length = 0 Then
                    FolderBrowserDialog1.SelectedPath = FolderBrPath
                End If
            Catch excp As System.Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If

        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                Me.TbFilePath.Text = FolderBrowserDialog1.SelectedPath
                strTemp = Dir(Me.TbFilePath.Text, FileAttribute.Directory).Trim
                If Not strTemp.Length = 0 Then
                    SetPath(False, "PathToFTS_1459PP_ARJ_KVIT", Me.TbFilePath.Text.Trim)
                End If
            End If
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Removes non-numeric input, then refreshes the file-name preview.
    ''' </summary>
    Private Sub tbNUM_f_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNUM_F.TextChanged
        FiltrInputNumber(tbNUM_F)
        Call SetARJFileName()
    End Sub

    ''' <summary>
    ''' Enter moves to the next control instead of being handled by the box.
    ''' </summary>
    Private Sub TxtNUM_Z_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub TxtDATE_Z_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub


    ''' <summary>
    ''' The date is formatted before the preview is rebuilt, because SetARJFileName uses the date
    ''' only at full length.
    ''' </summary>
    Private Sub TxtDATE_Z_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F.LostFocus
        FormatInputDate(tbDATE_F, True)
        Call SetARJFileName()
    End Sub

    Private Sub TxtDATE_Z_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F.TextChanged
        FiltrInputDate(tbDATE_F)
    End Sub


    ''' <summary>
    ''' The journal may change the stored archives, so the next free number and the list are
    ''' reloaded after it closes.
    ''' </summary>
    Private Sub btnJournal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJournal.Click
        Dim frmARJJournal As New FrmGTD_ARJ_JOURNAL()
        frmARJJournal.ShowDialog()
        tbNUM_F.Text = GetNextFreeNUM_F(tbDATE_F.Text).ToString
        FillGrid(TbFilePathToKVIT.Text)
    End Sub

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
    ''' Lets the user pick the receipt folder, starting from the global path rather than the text
    ''' box. The choice becomes the new base folder in SaveFilePathToKVIT and the global path, and
    ''' the list is reloaded; no dated subfolder is appended here.
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowserEM.Click
        Dim FolderBrPath As String = gPathToFTS_1459PP_KVIT_Secret.Trim
        Dim strTemp As String = ""
        If FolderBrPath.Length > 0 Then
            If FolderBrPath.Substring(FolderBrPath.Length - 1, 1) = "\" Then
                FolderBrPath = FolderBrPath.Substring(0, FolderBrPath.Length - 1)
            End If
            Try
                strTemp = Dir(FolderBrPath, FileAttribute.Directory).Trim
                If Not strTemp.Length = 0 Then
                    FolderBrowserDialog1.SelectedPath = FolderBrPath
                End If
            Catch excp As System.Exception
            End Try
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If

        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                Me.TbFilePathToKVIT.Text = FolderBrowserDialog1.SelectedPath
                SaveFilePathToKVIT = TbFilePathToKVIT.Text
                strTemp = Dir(Me.TbFilePathToKVIT.Text, FileAttribute.Directory).Trim
                If Not strTemp.Length = 0 Then
                    SetPath(False, "PathToFTS_1459PP_KVIT_Secret", Me.TbFilePathToKVIT.Text.Trim)
                End If
                gPathToFTS_1459PP_KVIT_Secret = TbFilePathToKVIT.Text
                FillGrid(TbFilePathToKVIT.Text)
            End If
        End If
        FolderBrowserDialog1.Dispose()

    End Sub

    ''' <summary>
    ''' Turning the option on fills an empty name with today's date in dd.MM.yyyy form; turning it
    ''' off clears the name.
    ''' </summary>
    Private Sub chkNewDirectory_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNewDirectory.CheckedChanged
        tbNewDirectory.Enabled = chkNewDirectory.Checked
        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = Format(DateTime.Now, "dd.MM.yyyy")
        End If
        If Not chkNewDirectory.Checked Then
            tbNewDirectory.Text = ""
        End If
    End Sub

    Private Sub tbNewDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        ' Removes characters that FiltrFileName rejects from the folder name.
        FiltrFileName(tbNewDirectory)
    End Sub

    Private Sub tbDATE_O_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_O.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_O_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.TextChanged
        FiltrInputDate(tbDATE_O)
    End Sub

    Private Sub tbDATE_O_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.LostFocus
        FormatInputDate(tbDATE_O, True)
    End Sub

    Private Sub cmbFIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter here jumps straight to the file-number box.
    ''' </summary>
    Private Sub tbTELEFON_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbTELEFON.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbNUM_F.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The phone box is cleared first, then filled from the DS_FIO row at the same index when that
    ''' row has a phone.
    ''' </summary>
    Private Sub cmbFIO_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIO.SelectedIndexChanged
        tbTELEFON.Text = ""
        Dim i As Integer = cmbFIO.SelectedIndex
        If i >= 0 Then
            If Not (IsDBNull(DS_FIO.Tables(0).Rows(i).Item("TEL"))) Then
                tbTELEFON.Text = DS_FIO.Tables(0).Rows(i).Item("TEL").ToString.Trim
            End If
        End If
    End Sub

    Private Sub btnMonth_D_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_F.Click
        Dim sDATE As String = tbDATE_F.Text.Trim
        Dim frmMonthDlg As New FrmMonth(sDATE, False)
        frmMonthDlg.ShowDialog()
        ' An empty result from the calendar dialog keeps the date already shown.
        tbDATE_F.Text = IIf(frmMonthDlg.sDate.Trim.Length > 0, frmMonthDlg.sDate.Trim, tbDATE_F.Text)
    End Sub

    Private Sub btnMonth_DATE_O_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_O.Click
        Dim sDATE As String = tbDATE_O.Text.Trim
        Dim frmMonthDlg As New FrmMonth(sDATE, False)
        frmMonthDlg.ShowDialog()
        tbDATE_O.Text = IIf(frmMonthDlg.sDate.Trim.Length > 0, frmMonthDlg.sDate.Trim, tbDATE_O.Text)
    End Sub

    Private Sub tbNewDirToKvit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Turning the option off clears the pattern choice, which runs
    ''' cmbNewDirToKvit_SelectedIndexChanged and returns the list to the base folder. The stored
    ''' pattern is also erased so the next load does not restore it.
    ''' </summary>
    Private Sub chkNewDirToKvit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNewDirToKvit.CheckedChanged
        cmbNewDirToKvit.Enabled = chkNewDirToKvit.Checked
        If Not cmbNewDirToKvit.Enabled Then
            cmbNewDirToKvit.SelectedIndex = -1
        End If
        If Not chkNewDirToKvit.Checked Then
            On Error Resume Next
            SetPrivateIni(gAppName, gBANK_ID.ToString & "_GTD_NewDirToKvit", "", gBCCASSETFileName)
            On Error GoTo 0
        End If
    End Sub

    ''' <summary>
    ''' With the option on and a pattern chosen, the dated subfolder is appended to the base folder
    ''' unless the path already contains that name; otherwise the base folder is used. A folder that
    ''' does not exist gives an empty list.
    ''' </summary>
    Private Sub cmbNewDirToKvit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNewDirToKvit.SelectedIndexChanged
        If chkNewDirToKvit.Checked And cmbNewDirToKvit.Text.Length > 0 Then
            If TbFilePathToKVIT.Text.IndexOf(NameDirByFormatDate(cmbNewDirToKvit.Text)) < 0 Then
                TbFilePathToKVIT.Text = SaveFilePathToKVIT & "\" & NameDirByFormatDate(cmbNewDirToKvit.Text.Trim)
            End If
        Else
            TbFilePathToKVIT.Text = SaveFilePathToKVIT
        End If
        If Directory.Exists(TbFilePathToKVIT.Text) Then
            FillGrid(TbFilePathToKVIT.Text)
        Else
            FillGrid("")
        End If

    End Sub

    ''' <summary>
    ''' Turns a pattern from cmbNewDirToKvit into a folder name for today's date on the computer
    ''' clock, not gBaseDate. An unknown or blank pattern gives an empty string.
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
    ''' Re-reads the receipt folder, or empties the list when the folder is gone.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If Directory.Exists(TbFilePathToKVIT.Text) Then
            FillGrid(TbFilePathToKVIT.Text)
        Else
            FillGrid("")
        End If

    End Sub
End Class

' Windows form that lists electronic-message XML files found in a chosen folder, lets the user
' tick which ones to pack, and adds each ticked file (with its UKEP signature file when one
' exists) to one or more numbered archives. It then records every archive and its contents in the
' database through stored procedures. Loading fills the responsible-person fields, the next free
' file number and the archive name, then scans the message folder into DSXml, the single table
' that the grid, Check, MakeFileARJ and MakeDetailsARJ all read. A run goes btnMakeFile_Click,
' Check, protocol file, MakeFileARJ, then MakeDetailsARJ; the last two must split the ticked rows
' into parts of intPartCount in the same way, so the archive numbers written to disk match those
' registered. Afterwards the number is re-queried, the list rescanned, the protocol shown, and the
' person's details and folder paths saved. Every SqlDataAdapter in the form is built on
' Common.gConString, which is closed again in a Finally block.
Imports System.IO
Imports BCCAS
Imports System

Public Class Frm172U_ES_ARJ

#Region "Переменные уровня формы"

    ''' <summary>
    ''' Path of the protocol written by the last run; it stays empty until a run reaches the
    ''' protocol stage, and btnProtocol_Click opens nothing while it is empty.
    ''' </summary>
    Private sFileProtokol As String = ""
    ''' <summary>
    ''' Holds the single FILE_INFO table of message files; FillGrid_PS disposes and replaces it on
    ''' every rescan, so ticks and row positions from before a rescan do not carry over.
    ''' </summary>
    Private DSXml As New Data.DataSet
    ''' <summary>
    ''' Grid table style reused across rescans: FillGrid_PS clears its column styles and sets
    ''' MappingName to FILE_INFO, the name by which Check and MakeFileARJ also look up the table.
    ''' </summary>
    Private ts As New Windows.Forms.DataGridTableStyle
    ''' <summary>
    ''' Number of column styles added to ts in the last rescan; FileNameUKEP gets no style, so this
    ''' is 7 while the table has 8 columns.
    ''' </summary>
    Private tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Row count after the last rescan; the select-all and unselect-all loops iterate exactly this
    ''' many rows, and LbCount shows it as the total.
    ''' </summary>
    Private GridDocCount As Integer = 0
    ''' <summary>
    ''' Number of ticked rows, set by Check before a run and shown as the denominator in the
    ''' progress text of MakeFileARJ and MakeDetailsARJ.
    ''' </summary>
    Private intCountSelectPS As Integer
    Private DS_PS As New Data.DataSet
    ''' <summary>
    ''' Responsible persons loaded on form load; cmbFIO_SelectedIndexChanged reads TEL and DOL from
    ''' the row whose index equals the combo's selected index.
    ''' </summary>
    Private DS_FIO As New Data.DataSet
    ''' <summary>
    ''' Maximum number of messages per archive: when more rows are ticked, MakeFileARJ and
    ''' MakeDetailsARJ move to the next archive number after every intPartCount rows.
    ''' </summary>
    Private intPartCount As Integer = 1000
    ''' <summary>
    ''' Names of the archives built in the current run, always followed by one empty slot: it starts
    ''' with one element, and each new archive grows it by one and writes into the next-to-last
    ''' slot, so UBound equals the number of archives.
    ''' </summary>
    Private aNameFileArc(0) As String

#End Region

#Region "Загрузка формы"

    ''' <summary>
    ''' Fills the responsible-person fields, proposes the base date for both dates along with the
    ''' next free number, removes a trailing backslash from both folder paths, and scans the message
    ''' folder when it exists.
    ''' </summary>
    Private Sub Frm172U_ES_ARJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        'Чтение списка исполнителей
        ReadUpolnomB(Me.cmbFIO, DS_FIO, "FIO", "PR_4512")
        Me.cmbFIO.Text = ReadValueFromSetFileByBank_ID("172U_FIO")
        Me.tbDOLGNOST.Text = ReadValueFromSetFileByBank_ID("172U_DOL")
        Me.tbTELEFON.Text = ReadValueFromSetFileByBank_ID("172U_TEL")

        ' Order matters: tbDATE_F must be filled before GetNextFreeNUM_F, which returns 0 for an
        ' empty date, and both tbNUM_F and tbDATE_F must be set before SetARJFileName builds the
        ' name from them.
        Me.tbDATE_F.Text = Format(gBaseDate, "dd.MM.yyyy")

        Me.tbNUM_F.Text = GetNextFreeNUM_F().ToString()
        SetARJFileName()
        Me.tbDATE_O.Text = Format(gBaseDate, "dd.MM.yyyy")

        ' A single trailing backslash is stripped so later code can append "\" and a name; a
        ' missing folder only warns and leaves the path in the box for Check to reject.
        Me.TbFilePath.Text = gPathToES172U_ARJ.Trim()
        If Me.TbFilePath.Text.Length > 0 Then
            If Me.TbFilePath.Text.Substring(Me.TbFilePath.Text.Length - 1, 1) = "\" Then
                TbFilePath.Text = TbFilePath.Text.Substring(0, Me.TbFilePath.Text.Length - 1)
            End If
            If Not System.IO.Directory.Exists(Me.TbFilePath.Text) Then
                MsgBox("Указан не существующий путь к каталогу с архивными файлами.", MsgBoxStyle.Exclamation, Me.Text)
            End If
        End If
        ' If the message folder is missing, the selection and make buttons are disabled and the
        ' grid is not filled, so no run can start until another folder is chosen through
        ' BtnFolderBrowserEM, which rescans.
        Me.TbFilePathToEM.Text = gPathToES172U_KA_Secret.Trim()
        If Me.TbFilePathToEM.Text.Length > 0 Then
            If Me.TbFilePathToEM.Text.Substring(Me.TbFilePathToEM.Text.Length - 1, 1) = "\" Then
                Me.TbFilePathToEM.Text = Me.TbFilePathToEM.Text.Substring(0, Me.TbFilePathToEM.Text.Length - 1)
            End If
            If Not System.IO.Directory.Exists(Me.TbFilePathToEM.Text) Then
                MsgBox("Указан не существующий путь к каталогу для ЭC, подписанных УКЭП, сжатых методом GZIP и зашифрованных.", MsgBoxStyle.Exclamation, Me.Text)
                Me.btnSelectAll.Enabled = False
                Me.btnUnSelectAll.Enabled = False
                Me.btnMakeFile.Enabled = False
            Else
                FillGrid_PS(Me.TbFilePathToEM.Text)
            End If
        End If
        Me.cmbFIO.Focus()
        Common.SetLabelsBold(Me)

    End Sub


    ''' <summary>
    ''' Asks U172_ES_DEF_NUM_F for the next free file number for this bank and the date in tbDATE_F,
    ''' reading column NUM_F of the first returned row. It returns 0 when the date box is empty or
    ''' the call fails, and Check rejects 0 as a file number.
    ''' </summary>
    Private Function GetNextFreeNUM_F() As Integer

        Dim DSNUM_F As New Data.DataSet
        GetNextFreeNUM_F = 0

        If Me.tbDATE_F.Text.Trim().Length > 0 Then
            Try
                ' The bank id and the date, formatted by Common.FormatDateForSQL, are concatenated
                ' into the command text rather than passed as parameters.
                Dim DA As New SqlClient.SqlDataAdapter("EXECUTE U172_ES_DEF_NUM_F " & "@BANK_ID	  = " & gBANK_ID.ToString() & _
                                                   ",  @DATE_F	  = " & Common.FormatDateForSQL(Me.tbDATE_F.Text.Trim()), _
                                                   Common.gConString)
                DA.SelectCommand.CommandTimeout = CInt(Common.gCommandTimeout)
                DA.Fill(DSNUM_F)
                GetNextFreeNUM_F = Convert.ToInt32(DSNUM_F.Tables(0).Rows(0).Item("NUM_F"))
            Catch ex As Exception
                GetNextFreeNUM_F = 0
                Common.MsgError("Ошибка при вычислении Номера архивного файла (процедура U172_ES_DEF_NUM_F)." & vbCrLf & ex.Message.ToString(), "Сообщение об ошибке")
            Finally
                'Закрываем соединение
                Common.gConString.Close()
            End Try
        End If

    End Function

    'Удаление записи
    Public Shared Sub DeleteNUM_F(ByVal sFileID As String)

        Dim DS As New Data.DataSet
        Dim RC As Integer

        ' Shared helper that removes the archive header with the given FILE_ID through
        ' U172_ES_DELETE; MakeDetailsARJ calls it to take back a header whose detail rows could
        ' not be written. Only result code 10 shows a message, any other non-zero code returns
        ' silently, and exceptions are shown rather than thrown.
        Try
            Dim DA As New SqlClient.SqlDataAdapter("EXECUTE U172_ES_DELETE @BANK_ID	        = " & Common.gBANK_ID.ToString() & _
                                                    ", @FILE_ID          = " & sFileID & _
                                                    ", @RC               = 0", Common.gConString)
            DA.SelectCommand.CommandTimeout = CInt(Common.gCommandTimeout)
            DA.Fill(DS)
            RC = CInt(DS.Tables(0).Rows(0).Item("RC"))

            If RC <> 0 Then
                If RC = 10 Then
                    Common.MsgError("Ошибка при удалении заголовка архивного файла ежедневного обмена.", "Сообщение об ошибке")
                    Exit Sub
                End If
            End If

        Catch ex As Exception
            Common.MsgError("Ошибка при удалении заголовка архивного файла ежедневного обмена." & vbCrLf & ex.Message.ToString(), "Сообщение об ошибке")
        Finally
            'Закрываем соединение
            Common.gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Writes the target folder into the ByRef Path: the archive folder, plus the new subfolder
    ''' when that option is ticked and named, creating the subfolder if it does not exist yet. With
    ''' the option ticked but no name, the base folder is used.
    ''' </summary>
    Private Sub FillFullPathToARJ(ByRef Path As String)

        Path = TbFilePath.Text.Trim()

        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim().Length > 0 Then
            Path = Path & "\" & tbNewDirectory.Text.Trim()
            If Not IO.Directory.Exists(Path) Then
                IO.Directory.CreateDirectory(Path)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs the whole job, with each stage entered only if the previous one succeeded: Check,
    ''' protocol creation, protocol header, archive building, then registration in the database. The
    ''' protocol goes to Common.gPathProtokol as 172U_ES_ARJ_ plus the base date as yyyyMMdd plus
    ''' the current HHmm, e.g. a run at 14:05 ends in ...1405.txt.
    ''' </summary>
    Private Sub btnMakeFile_Click(sender As Object, e As EventArgs) Handles btnMakeFile.Click

        Dim sMsg As String = ""
        Dim sFullPathToARJ As String = ""
        Dim IndxFile As Integer = 0

        If Check() Then
            Dim iNumFileProtokol As Integer
            FillFullPathToARJ(sFullPathToARJ)
            iNumFileProtokol = 0

            Dim YYMMDD As String
            Dim lHHmm As String
            ' Month and day are padded by hand to two digits, so month 3, day 7 contributes 0307
            ' after the year.
            YYMMDD = Common.gBaseDate.Year.ToString() & If(Common.gBaseDate.Month >= 10, Common.gBaseDate.Month.ToString(), "0" & Common.gBaseDate.Month.ToString()) & If(Common.gBaseDate.Day >= 10, Common.gBaseDate.Day.ToString(), "0" & Common.gBaseDate.Day.ToString())
            lHHmm = Format(Date.Now, "HHmm")
            YYMMDD = YYMMDD & lHHmm
            Dim strNameFileProtokol As String = Common.gPathProtokol & "\" & "172U_ES_ARJ_" & YYMMDD & ".txt"

            If MakeProtokol(strNameFileProtokol, iNumFileProtokol) = 0 Then
                If MakeTitleProtokol(strNameFileProtokol, iNumFileProtokol, sFullPathToARJ) = 0 Then
                    ' The form is disabled for the run because MakeFileARJ and MakeDetailsARJ call
                    ' Application.DoEvents, which would otherwise let the user click buttons or
                    ' edit fields mid-run.
                    SetFormDisabled()
                    If MakeFileARJ(sFullPathToARJ, iNumFileProtokol, strNameFileProtokol) Then
                        ' Registration runs only after every archive was built; if it returns
                        ' False no summary is shown, but the refresh, protocol and settings steps
                        ' below still run.
                        If MakeDetailsARJ(sFullPathToARJ, iNumFileProtokol, strNameFileProtokol) Then
                            ' UBound of 1 means exactly one archive (one name plus the trailing
                            ' empty slot); otherwise all names are listed, the loop stopping
                            ' before the empty last slot.
                            If UBound(aNameFileArc) = 1 Then
                                sMsg = "Архивный файл " & vbCrLf & aNameFileArc(0) & vbCrLf & "успешно сформирован и записан в каталог " & vbCrLf & sFullPathToARJ & "." & vbCrLf & vbCrLf & _
                                       "Внимание !" & vbCrLf & "Перед отправкой в территориальное учреждение Банка России" & vbCrLf & "архивный файл необходимо снабдить кодом аутентификации."
                            Else
                                sMsg = "Архивные файлы: " & vbCrLf
                                For IndxFile = 0 To UBound(aNameFileArc) - 1
                                    sMsg = sMsg & "- " & aNameFileArc(IndxFile) & vbCrLf
                                Next
                                sMsg = sMsg & "успешно сформированы и записаны в каталог " & vbCrLf & sFullPathToARJ & "." & vbCrLf & vbCrLf & _
                                       "Внимание !" & vbCrLf & "Перед отправкой в территориальное учреждение Банка России" & vbCrLf & "архивный файл необходимо снабдить кодом аутентификации."
                            End If
                            MsgBox(sMsg, MsgBoxStyle.Information, Me.Text)
                        End If
                    Else
                        MsgBox("Архивный файл не сформирован.", MsgBoxStyle.Information, Me.Text)
                    End If
                    'Обновить номер файла
                    Me.tbNUM_F.Text = GetNextFreeNUM_F().ToString()
                    'Обновить список УК
                    FillGrid_PS(Me.TbFilePathToEM.Text)

                    ' The protocol is closed before it is shown, so everything printed to it is on
                    ' disk when the viewer opens it.
                    FileClose(iNumFileProtokol)

                    ' Storing the name makes the protocol button usable later, and calling its
                    ' handler directly shows the protocol at once.
                    sFileProtokol = strNameFileProtokol
                    btnProtocol.Visible = True
                    btnProtocol_Click(Me, EventArgs.Empty)

                    SetFormEnabled()

                    Try
                        ' Person, post and phone are saved under keys prefixed with the bank id; a
                        ' failure to write any of them is ignored and does not stop the remaining
                        ' steps.
                        INIFILES.SetPrivateIni(gAppName, gBANK_ID.ToString() & "_172U_FIO", cmbFIO.Text, gBCCASSETFileName)
                    Catch ex As Exception

                    End Try
                    Try
                        INIFILES.SetPrivateIni(gAppName, gBANK_ID.ToString() & "_172U_DOL", tbDOLGNOST.Text, gBCCASSETFileName)
                    Catch ex As Exception

                    End Try
                    Try
                        INIFILES.SetPrivateIni(gAppName, gBANK_ID.ToString() & "_172U_TEL", tbTELEFON.Text, gBCCASSETFileName)
                    Catch ex As Exception

                    End Try

                    ' Folder paths are saved as defaults only when no default exists yet; an
                    ' existing default is never overwritten by the folders used in this run.
                    If gPathToES172U_ARJ.Trim().Length = 0 Then
                        gPathToES172U_ARJ = Me.TbFilePath.Text.Trim()
                        Try
                            SetPath(False, "PathToES172U_ARJ", Me.TbFilePath.Text.Trim())
                        Catch ex As Exception

                        End Try
                    End If
                    If gPathToES172U_KA_Secret.Trim().Length = 0 Then
                        gPathToES172U_KA_Secret = Me.TbFilePathToEM.Text.Trim()
                        Try
                            SetPath(False, "PathToES172U_KA_Secret", Me.TbFilePathToEM.Text.Trim())
                        Catch ex As Exception

                        End Try
                    End If

                Else
                    ' The header could not be written: the protocol file is closed and nothing
                    ' else runs; the form was never disabled on this path.
                    FileClose(iNumFileProtokol)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Packs every ticked row's message file, and its signature file when present, into archives in
    ''' sFullPathToARJ, printing one protocol line per packed message. It returns True only when the
    ''' whole loop finishes; any failure shows a message, restores the status text and cursor, and
    ''' returns False at once, with archives already written left on disk.
    ''' </summary>
    Private Function MakeFileARJ(sFullPathToARJ As String, iNFileProtokol As Integer, sNameFileProtokol As String) As Boolean

        Dim FullPathARJ32 = String.Empty
        Dim NameFileArc As String = ""
        Dim Indx As Integer

        Dim bRezultCopyFile As Boolean
        Dim IsCheckUKEP As Boolean

        NameFileArc = ""
        MakeFileARJ = False

        ' The archiver path is the application folder plus ARJ32.EXE, with a backslash inserted
        ' only when the folder does not already end in one; nothing is packed unless that file
        ' exists.
        If Microsoft.VisualBasic.Mid(Trim(gAppBCCASPath), Len(Trim(gAppBCCASPath)), 1) = "\" Then
            FullPathARJ32 = gAppBCCASPath & "ARJ32.EXE"
        Else
            FullPathARJ32 = gAppBCCASPath & "\ARJ32.EXE"
        End If

        If Not IO.File.Exists(FullPathARJ32) Then
            Beep()
            MsgBox("Не найден файл " & FullPathARJ32, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Function
        End If

        Cursor.Current = Cursors.WaitCursor

        ' The current status text is kept so each exit path can restore it after the progress text
        ' has replaced it.
        Dim sLastMsg As String = LbToolBar.Text
        Dim iCountARJFile As Integer = 0
        Dim sFileES As String = ""
        Dim sFileUKEP As String = ""
        Dim nFileCur As Integer
        Dim intFirstFile As Integer = 0
        Dim intCountInPart As Integer = 0

        ' Numbering starts at the value in tbNUM_F, which Check has already validated;
        ' intFirstFile keeps that start for the archive count in the footer.
        nFileCur = CInt(tbNUM_F.Text.Trim())
        intFirstFile = nFileCur
        intCountInPart = 0
        ' The name list is reset to a single empty slot for this run.
        ReDim aNameFileArc(0)
        For Indx = 0 To (DSXml.Tables(0).Rows.Count - 1)

            If DSXml.Tables(ts.MappingName.Trim.ToString).Rows(Indx).Item("SELECT_FLAG") = True Then
                iCountARJFile += 1
                intCountInPart += 1
                ' Part switching: with intPartCount 1000 and 2500 ticked rows starting at number
                ' 5, rows 1 to 1000 go to archive 5, rows 1001 to 2000 to archive 6 and rows 2001
                ' to 2500 to archive 7; intCountInPart returns to 1 on rows 1001 and 2001.
                If intCountInPart = intPartCount + 1 Then
                    intCountInPart = 1
                    nFileCur += 1
                End If
                ' At the first row of each part, the archive name is derived from nFileCur, any
                ' existing file with that name is deleted so the archive starts empty, and the
                ' name is appended to aNameFileArc.
                If intCountInPart = 1 Then
                    ' Высчитываем имя файла ARJ архива, запоминаем его
                    If Microsoft.VisualBasic.Mid(Trim(sFullPathToARJ), Len(Trim(sFullPathToARJ)), 1) = "\" Then
                        NameFileArc = sFullPathToARJ.Trim & MakeARJFileName(nFileCur)
                    Else
                        NameFileArc = sFullPathToARJ.Trim & "\" & MakeARJFileName(nFileCur)
                    End If
                    ' Проверяем наличие файла в каталоге, удаляем его если такой есть
                    If IO.File.Exists(NameFileArc) Then
                        Try
                            Kill(NameFileArc)
                        Catch ex As Exception
                            Beep()
                            MsgBox("Ошибка при удалении уже существующего архивного файла " & vbCrLf & _
                                    MakeARJFileName(nFileCur) & vbCrLf & _
                                    "из каталога " & vbCrLf & _
                                    sFullPathToARJ.Trim & vbCrLf & _
                                    ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            Print(iNFileProtokol, "Ошибка при удалении уже существующего архивного файла " & MakeARJFileName(nFileCur) & "из каталога " & sFullPathToARJ.Trim & vbCrLf & ex.Message + vbCrLf)
                            Exit Function
                        End Try
                    End If
                    ' Growing the array by one and writing into UBound - 1 keeps the empty slot
                    ' last; after two archives the array holds name1, name2 and an empty entry.
                    ReDim Preserve aNameFileArc(UBound(aNameFileArc) + 1)
                    aNameFileArc(UBound(aNameFileArc) - 1) = MakeARJFileName(nFileCur)
                End If ' intCountInPart = 1

                ' Проверяем наличие файла ЭС в каталоге
                IsCheckUKEP = True
                ' A missing message file stops the whole run with False; archives written before
                ' this point remain on disk.
                If Not File.Exists(Me.TbFilePathToEM.Text.Trim() & "\" & DSXml.Tables(0).Rows(Indx).Item("FileName").ToString().Trim()) Then
                    Beep()
                    MsgBox("Не найден файл " & DSXml.Tables(0).Rows(Indx).Item("FileName").ToString() & vbCrLf & "Архивный файл не сформирован.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    LbToolBar.Text = sLastMsg
                    Cursor.Current = Cursors.Default
                    Print(iNFileProtokol, "Не найден файл " & DSXml.Tables(0).Rows(Indx).Item("FileName").ToString() & ". " & "Архивный файл не сформирован." & vbCrLf)
                    Exit Function
                End If

                ' Проверяем наличие запроса на представление сведений в U172_INFO
                If Not CheckExistU172_INFO(DSXml.Tables(0).Rows(Indx).Item("N_PS").ToString()) Then
                    ' When CheckExistU172_INFO returns False for the row's N_PS, the run also
                    ' stops; here the current archive file is deleted too, and any error while
                    ' deleting it is ignored.
                    Beep()
                    MsgBox("Не найден запрос на представление сведений по УК " & DSXml.Tables(0).Rows(Indx).Item("N_PS").ToString() & vbCrLf & "Проверьте наличие запроса, в форме коррекции УК, на закладке ""Информация о соблюдении порядка оплаты поставки природного газа.""" & vbCrLf & "Архивный файл не сформирован.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    LbToolBar.Text = sLastMsg
                    Cursor.Current = Cursors.Default
                    Print(iNFileProtokol, "Не найден запрос на представление сведений по УК " & DSXml.Tables(0).Rows(Indx).Item("N_PS").ToString() & ". " & "Архивный файл не сформирован." & vbCrLf)
                    Try
                        Kill(NameFileArc)
                    Catch ex As Exception
                    End Try
                    Exit Function
                End If

                ' The signature is packed only when a signature name was found during the scan and
                ' that file still exists. A missing file shows a warning and the message is packed
                ' alone, while an empty name packs the message alone with no warning.
                If DSXml.Tables(0).Rows(Indx).Item("FileNameUKEP").ToString().Trim().Length > 0 Then
                    If Not File.Exists(Me.TbFilePathToEM.Text.Trim() & "\" & DSXml.Tables(0).Rows(Indx).Item("FileNameUKEP").ToString().Trim()) Then
                        IsCheckUKEP = False
                        MsgBox("Не найден файл УКЭП для электронного сообщения " & DSXml.Tables(0).Rows(Indx).Item("FileName").ToString(), MsgBoxStyle.Information, "Предупреждающее сообщение")
                    End If
                Else
                    IsCheckUKEP = False
                End If
                sFileES = Me.TbFilePathToEM.Text.Trim() & "\" & DSXml.Tables(0).Rows(Indx).Item("FileName").ToString().Trim()
                sFileUKEP = Me.TbFilePathToEM.Text.Trim() & "\" & DSXml.Tables(0).Rows(Indx).Item("FileNameUKEP").ToString().Trim()
                ' The signature is added only after the message itself was added successfully; a
                ' False from either call stops the run.
                bRezultCopyFile = VK.AddFileToArjArchive(NameFileArc, sFileES, 0)
                If bRezultCopyFile And IsCheckUKEP Then
                    bRezultCopyFile = VK.AddFileToArjArchive(NameFileArc, sFileUKEP, 0)
                End If
                If bRezultCopyFile Then
                    ' В файл протокола добавляем колонку с номером ес, именем файла и именем архивного файла в который включен ес
                    Print(iNFileProtokol, iCountARJFile.ToString().PadLeft(8) & "   " & DSXml.Tables(0).Rows(Indx).Item("FileName").ToString().Trim.PadLeft(42) & "          " & MakeARJFileName(nFileCur) & vbCrLf)
                    LbToolBar.Text = "Обработано " & iCountARJFile.ToString & " из " & intCountSelectPS.ToString & " выбранных электронных сообщений"
                    ' DoEvents repaints the progress text during a long run; the disabled form
                    ' keeps the user from starting anything else meanwhile.
                    Application.DoEvents()
                Else
                    LbToolBar.Text = sLastMsg
                    Cursor.Current = Cursors.Default
                    MakeFileARJ = False
                    Exit Function
                End If

            End If
        Next

        ' Footer totals are the number of messages packed and the number of archives, nFileCur -
        ' intFirstFile + 1; in the 2500-row example that is 7 - 5 + 1 = 3.
        MakeFootProtokol(sNameFileProtokol, iNFileProtokol, iCountARJFile, nFileCur - intFirstFile + 1)

        LbToolBar.Text = sLastMsg
        Cursor.Current = Cursors.Default
        MakeFileARJ = True

    End Function

    ''' <summary>
    ''' Validates the form in a fixed order and, at the first problem, focuses the offending control
    ''' and returns False. It returns True only after the number, dates, person, archive name and
    ''' folders pass and the user has accepted any prompt about splitting or unsigned messages. It
    ''' also stores the ticked-row count in intCountSelectPS.
    ''' </summary>
    Private Function Check() As Boolean

        Dim Indx As Integer
        Dim intQueryCount As Integer = 0

        Check = False

        If tbNUM_F.Text.Trim().Length = 0 Then
            Beep()
            MsgBox("Отсутствует Порядковый номер файла за день.", MsgBoxStyle.Exclamation, Me.Text)
            tbNUM_F.Focus()
            Exit Function
        ElseIf Convert.ToInt16(tbNUM_F.Text) <= 0 Then
            Beep()
            MsgBox("Укажите Порядковый номер файла за день > 0.", MsgBoxStyle.Exclamation, Me.Text)
            tbNUM_F.Focus()
            Exit Function
        End If

        If tbDATE_F.Text.Trim().Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата формирования файла.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_F.Focus()
            Exit Function
        ElseIf Common.FormatDateForEqual(tbDATE_F.Text.Trim()) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата формирования файла не должна превышать текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_F.Focus()
            Exit Function
        ElseIf Common.FormatDateForEqual(tbDATE_F.Text.Trim()) < Common.FormatDateForEqual("01.04.2022") Then
            Beep()
            MsgBox("Дата формирования файла не должна быть ранее даты вступления в силу Указания 172-У.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_F.Focus()
            Exit Function
        End If

        If tbDATE_O.Text.Trim().Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата отправления файла.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_O.Focus()
            Exit Function
        ElseIf Common.FormatDateForEqual(tbDATE_F.Text.Trim()) > Common.FormatDateForEqual(tbDATE_O.Text.Trim()) Then
            Beep()
            MsgBox("Дата отправления файла не должна быть ранее даты формирования.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_O.Focus()
            Exit Function
        End If


        If Me.cmbFIO.Text.Trim().Length = 0 Then
            Beep()
            MsgBox("Отсутствует ФИО ответственного лица.", MsgBoxStyle.Exclamation, Me.Text)
            Me.cmbFIO.Focus()
            Exit Function
        ElseIf Me.tbDOLGNOST.Text.Trim().Length = 0 Then
            Beep()
            MsgBox("Отсутствует Должность ответственного лица.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbDOLGNOST.Focus()
            Exit Function
        ElseIf Me.tbTELEFON.Text.Trim().Length = 0 Then
            Beep()
            MsgBox("Отсутствует Контактный телефон ответственного лица.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbTELEFON.Focus()
            Exit Function
        End If

        If Me.tbFileName.Text.Trim().Length = 0 Then
            Beep()
            MsgBox("Отсутствует Имя архивного файла.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbFileName.Focus()
            Exit Function
        ElseIf Me.TbFilePath.Text.Trim().Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к архивному файлу.", MsgBoxStyle.Exclamation, Me.Text)
            Me.BtnFolderBrowser.Focus()
            Exit Function
        ElseIf Not System.IO.Directory.Exists(Me.TbFilePath.Text.Trim()) Then
            Beep()
            MsgBox("Указан не существующий путь к архивному файлу.", MsgBoxStyle.Exclamation, Me.Text)
            Me.TbFilePath.Focus()
            Exit Function
        ElseIf Me.chkNewDirectory.Checked AndAlso Me.tbNewDirectory.Text.Trim().Length = 0 Then
            Beep()
            MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbNewDirectory.Focus()
            Exit Function
        End If

        If Me.TbFilePathToEM.Text.Trim().Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к каталогу с электронными сообщениями.", MsgBoxStyle.Exclamation, Me.Text)
            Me.BtnFolderBrowserEM.Focus()
            Exit Function
        ElseIf Not System.IO.Directory.Exists(Me.TbFilePathToEM.Text.Trim()) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с электронными сообщениями.", MsgBoxStyle.Exclamation, Me.Text)
            Me.BtnFolderBrowserEM.Focus()
            Exit Function
        End If

        'Проверяем наличие l-нных запросов в таблице. 
        ' Определяем сколько элементов отмеченно во временной таблице
        For Indx = 0 To (DSXml.Tables(0).Rows.Count - 1)
            ' The table is looked up by ts.MappingName, which FillGrid_PS sets to FILE_INFO, the
            ' name of the only table it adds, so this is the same table as Tables(0).
            If DSXml.Tables(ts.MappingName.Trim.ToString).Rows(Indx).Item("SELECT_FLAG") = True Then
                intQueryCount += 1
            End If
        Next

        ' intCountSelectPS keeps this count for the progress text of both later stages.
        intCountSelectPS = intQueryCount
        If intQueryCount = 0 Then
            Beep()
            MsgBox("В списке не выбрано ни одно ЭС.", MsgBoxStyle.Exclamation, Me.Text)
            GridDoc.Focus()
            Exit Function
        End If
        ' With 2500 ticked and intPartCount 1000, the user is asked to confirm a split (three
        ' archives here); Cancel returns False with focus on the number box.
        If intQueryCount > intPartCount Then
            Beep()
            If MsgBox("Всего выбрано " & intQueryCount.ToString & "электронных сообщений." & vbCrLf & vbCrLf & _
                      "Будет сформировано несколько архивных файлов, содержащих не более " & intPartCount.ToString & " электроннных сообщений в каждом архивном файле." & vbCrLf & vbCrLf & _
                      "Продолжить выполнение операции?" & vbCrLf, _
                      MsgBoxStyle.OkCancel + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Cancel Then

                Me.tbNUM_F.Focus()
                Exit Function

            End If
        End If
        ' Example for the test below: 10 rows, 4 unticked and 6 ticked of which 5 carry the
        ' PR_UKEP mark, gives 4 + 5 = 9, fewer than 10, so the user is warned that not all ticked
        ' messages are signed.
        intQueryCount = 0
        ' This count covers every unselected row and every signed selected row, and is compared
        ' with the total row count.
        For Indx = 0 To (DSXml.Tables(0).Rows.Count - 1)
            If DSXml.Tables(ts.MappingName.Trim.ToString).Rows(Indx).Item("SELECT_FLAG") = False OrElse _
               DSXml.Tables(ts.MappingName.Trim.ToString).Rows(Indx).Item("PR_UKEP").ToString().Trim().Length > 0 Then
                intQueryCount += 1
            End If
        Next
        ' у части или у всех - нет признака наличия УКЭП
        If intQueryCount < DSXml.Tables(0).Rows.Count Then
            Beep()
            If MsgBox("Не все выбранные для архивации ЭС подписаны УКЭП." & vbCrLf & vbCrLf & _
                      "Продолжить выполнение операции?" & vbCrLf, _
                      MsgBoxStyle.OkCancel + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Cancel Then

                Exit Function

            End If
        End If

        Check = True

    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Rescans strDirPath and rebuilds DSXml and the grid from scratch, with every matching file
    ''' starting ticked. An empty path clears the grid and returns before the button states at the
    ''' end are set, so btnMakeFile keeps its previous state in that case.
    ''' </summary>
    Public Sub FillGrid_PS(ByVal strDirPath As String)
        'DirectoryInfo собержит методы для доступа и управления каталогами
        Dim RezultDirInfo As IO.DirectoryInfo

        Dim PaySystemParamTable As New DataTable("FILE_INFO")

        ' The previous DataSet is disposed and replaced, which discards all ticks the user had
        ' set.
        DSXml.Dispose()
        DSXml = New Data.DataSet
        LbCount.Text = ""
        GridDocCount = 0

        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False

        If strDirPath.Trim.Length > 0 Then
            'Добавляем Колонки 
            Dim column_SELECT_FLAG As New DataColumn

            ' SELECT_FLAG is the only Boolean column; Check, MakeFileARJ and MakeDetailsARJ test
            ' it to decide which rows to process.
            column_SELECT_FLAG.DataType = System.Type.GetType("System.Boolean")
            column_SELECT_FLAG.ColumnName = "SELECT_FLAG"
            column_SELECT_FLAG.AutoIncrement = False
            column_SELECT_FLAG.Caption = "SELECT_FLAG"
            column_SELECT_FLAG.ReadOnly = False
            column_SELECT_FLAG.Unique = False
            'Добавляем колонку в таблицу
            PaySystemParamTable.Columns.Add(column_SELECT_FLAG)

            Dim column_N_PS As New DataColumn
     
            column_N_PS.DataType = System.Type.GetType("System.String")
            column_N_PS.ColumnName = "N_PS"
            column_N_PS.AutoIncrement = False
            column_N_PS.Caption = "N_PS"
            column_N_PS.ReadOnly = True
            column_N_PS.Unique = False
            'Добавляем колонку в таблицу
            PaySystemParamTable.Columns.Add(column_N_PS)

            Dim column_FileName As New DataColumn

            column_FileName.DataType = System.Type.GetType("System.String")
            column_FileName.ColumnName = "FileName"
            column_FileName.AutoIncrement = False
            column_FileName.Caption = "FileName"
            column_FileName.ReadOnly = False
            column_FileName.Unique = False
            'Добавляем колонку в таблицу
            PaySystemParamTable.Columns.Add(column_FileName)

            Dim column_FileCreationTime As New DataColumn

            column_FileCreationTime.DataType = System.Type.GetType("System.DateTime")
            column_FileCreationTime.ColumnName = "FileCreationTime"
            column_FileCreationTime.AutoIncrement = False
            column_FileCreationTime.Caption = "FileCreationTime"
            column_FileCreationTime.ReadOnly = False
            column_FileCreationTime.Unique = False
            'Добавляем колонку в таблицу
            PaySystemParamTable.Columns.Add(column_FileCreationTime)

            Dim column_FileLastWriteTime As New DataColumn

            column_FileLastWriteTime.DataType = System.Type.GetType("System.DateTime")
            column_FileLastWriteTime.ColumnName = "FileLastWriteTime"
            column_FileLastWriteTime.AutoIncrement = False
            column_FileLastWriteTime.Caption = "FileLastWriteTime"
            column_FileLastWriteTime.ReadOnly = False
            column_FileLastWriteTime.Unique = False
            'Добавляем колонку в таблицу
            PaySystemParamTable.Columns.Add(column_FileLastWriteTime)

            Dim column_FileLegth As New DataColumn

            column_FileLegth.DataType = System.Type.GetType("System.Int64")
            column_FileLegth.ColumnName = "FileLegth"
            column_FileLegth.AutoIncrement = False
            column_FileLegth.Caption = "FileLegth"
            column_FileLegth.ReadOnly = False
            column_FileLegth.Unique = False
            'Добавляем колонку в таблицу
            PaySystemParamTable.Columns.Add(column_FileLegth)

            ' PR_UKEP holds "*" when a signature file was found for the row and is empty
            ' otherwise; Check counts only non-empty values as signed.
            Dim column_PR_UKEP As New DataColumn

            column_PR_UKEP.DataType = System.Type.GetType("System.String")
            column_PR_UKEP.ColumnName = "PR_UKEP"
            column_PR_UKEP.AutoIncrement = False
            column_PR_UKEP.Caption = "PR_UKEP"
            column_PR_UKEP.ReadOnly = True
            column_PR_UKEP.Unique = False
            'Добавляем колонку в таблицу
            PaySystemParamTable.Columns.Add(column_PR_UKEP)

            ' FileNameUKEP keeps the signature file name for MakeFileARJ; it gets no grid column
            ' style, so it is never shown.
            Dim column_FileNameUKEP As New DataColumn

            column_FileNameUKEP.DataType = System.Type.GetType("System.String")
            column_FileNameUKEP.ColumnName = "FileNameUKEP"
            column_FileNameUKEP.AutoIncrement = False
            column_FileNameUKEP.Caption = "FileNameUKEP"
            column_FileNameUKEP.ReadOnly = False
            column_FileNameUKEP.Unique = False
            'Добавляем колонку в таблицу
            PaySystemParamTable.Columns.Add(column_FileNameUKEP)

            'Добавляем таблицу в DataSet
            DSXml.Tables.Add(PaySystemParamTable)

            RezultDirInfo = New IO.DirectoryInfo(strDirPath)

            'добавляем строки
            Dim RowParam As DataRow
            Dim FileCur As System.IO.FileInfo
            Dim Numfile As Integer = -1
            Dim N_PS As String = ""
            ' A file is listed when its trimmed name has at least 39 characters, its extension is
            ' .xml in any case, and it either starts with VBK and has neither 5 nor 6 as its 23rd
            ' character, or starts with INFO.
            For Each FileCur In RezultDirInfo.GetFiles()
                If FileCur.Name.ToString().Trim().Length >= 39 Then
                    If ((Mid(FileCur.Name.ToString().Trim(), 1, 3) = "VBK" And _
                        Mid(FileCur.Name.ToString().Trim(), 23, 1) <> "5" And _
                        Mid(FileCur.Name.ToString().Trim(), 23, 1) <> "6") Or _
                        Mid(FileCur.Name.ToString().Trim(), 1, 4) = "INFO") And _
                        FileCur.Extension.ToUpper() = ".xml".ToUpper Then
                        ' An upper-case .XML extension is renamed to lower case on disk; Replace
                        ' changes every XML in the name, not only the extension.
                        If FileCur.Extension = ".XML" Then
                            FileCur.MoveTo(strDirPath & "\" & FileCur.Name.Replace("XML", "xml"))
                        End If
                        Numfile += 1
                        RowParam = PaySystemParamTable.NewRow

                        RowParam("SELECT_FLAG") = True

                        Dim lN_PS As Object
                        ' N_PS is cut from the name after every VBK and INFO is removed:
                        ' characters 0-7, 9-12, 14-17, 19 and 21 are joined by slashes, so a
                        ' remainder starting 12345678_1234_1234_1_1 gives 12345678/1234/1234/1/1.
                        lN_PS = FileCur.Name.ToString().Trim.Replace("VBK", "")
                        lN_PS = lN_PS.Replace("INFO", "")
                        N_PS = lN_PS.Substring(0, 8) & "/" & lN_PS.Substring(9, 4) & "/" & lN_PS.Substring(14, 4) & "/" & _
                                lN_PS.Substring(19, 1) & "/" & lN_PS.Substring(21, 1)

                        RowParam("N_PS") = N_PS
                        RowParam("FileName") = FileCur.Name.ToString().Trim()
                        ' A creation time with a year before 2011 is replaced by the last write
                        ' time; MakeDetailsARJ makes its own year test, strictly after 2011, when
                        ' choosing the date it registers.
                        If Year(FileCur.CreationTime) >= 2011 Then
                            RowParam("FileCreationTime") = FileCur.CreationTime
                        Else
                            RowParam("FileCreationTime") = FileCur.LastWriteTime
                        End If
                        RowParam("FileLastWriteTime") = FileCur.LastWriteTime
                        RowParam("FileLegth") = FileCur.Length
                        Dim FileNameUKEP As String = ""
                        ' CheckExistUKEP fills FileNameUKEP through ByRef and returns whether a
                        ' signature was found; with no match, the name stays empty.
                        RowParam("PR_UKEP") = IIf(CheckExistUKEP(RezultDirInfo, FileCur, FileNameUKEP), "*", "")
                        RowParam("FileNameUKEP") = FileNameUKEP
                        'Добавляем строку в таблицу
                        PaySystemParamTable.Rows.Add(RowParam)
                    End If
                End If
            Next
            GridDoc.TableStyles.Clear()
            ' The grid is bound to the new table first, and the rebuilt style is attached
            ' afterwards, once any earlier style has been cleared.
            GridDoc.DataSource = DSXml.Tables(0)
            ' Описатель грида
            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ts.MappingName = "FILE_INFO"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = System.Drawing.Color.LightGray
            ts.BackColor = System.Drawing.Color.WhiteSmoke
            ts.PreferredRowHeight = 19
            GridDocCount = DSXml.Tables(0).Rows.Count
            ' LbCount shows current row over total, e.g. 1 / 12, or 0 / 0 when the table is empty.
            LbCount.Text = IIf(GridDocCount = 0, "0", Me.GridDoc.CurrentRowIndex + 1).ToString() & " / " & GridDocCount.ToString()
            'заполнение описателя гридов по типу содержимого столбцов
            Dim GridColumn As System.Windows.Forms.DataGridTextBoxColumn
            Dim GridColumnBool As System.Windows.Forms.DataGridBoolColumn

            ' Styles are added in table column order for every column except FileNameUKEP, so
            ' SELECT_FLAG becomes grid column 0, the index that GridDoc_Click and the select-all
            ' handlers write to. Only the Boolean style is editable.
            For Indx As Integer = 0 To (DSXml.Tables(0).Columns.Count - 1)
                GridColumn = New System.Windows.Forms.DataGridTextBoxColumn
                ' A text style and a Boolean style are created on every pass, but only the one
                ' matching the column's case is added.
                GridColumnBool = New System.Windows.Forms.DataGridBoolColumn
                GridColumn.ReadOnly = True
                GridColumn.NullText = ""
                GridColumn.Alignment = HorizontalAlignment.Left

                GridColumnBool.ReadOnly = False
                GridColumnBool.NullText = ""
                GridColumnBool.Alignment = HorizontalAlignment.Center
                GridColumnBool.AllowNull = False

                Select Case DSXml.Tables(0).Columns(Indx).ColumnName.Trim()
                    Case "SELECT_FLAG"
                        GridColumnBool.HeaderText = "Включить" & vbCrLf & "в архивный" & vbCrLf & "файл"
                        GridColumnBool.MappingName = "SELECT_FLAG"
                        GridColumnBool.Width = 80
                        ts.GridColumnStyles.Add(GridColumnBool)
                        tsColumnsCount += 1

                    Case "N_PS"
                        GridColumn.HeaderText = "Номер" & vbCrLf & "УК"
                        GridColumn.MappingName = "N_PS"
                        GridColumn.Width = 140
                        GridColumn.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(GridColumn)
                        tsColumnsCount += 1
                    Case "FileName"
                        GridColumn.HeaderText = "Имя" & vbCrLf & "файла" & vbCrLf & "ЭС"
                        GridColumn.MappingName = "FileName"
                        GridColumn.Width = 260
                        GridColumn.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(GridColumn)
                        tsColumnsCount += 1
                    Case "FileCreationTime"
                        GridColumn.HeaderText = "Дата и время" & vbCrLf & "создания" & vbCrLf & "файла ЭС"
                        GridColumn.MappingName = "FileCreationTime"
                        GridColumn.Width = 120
                        GridColumn.Alignment = HorizontalAlignment.Center
                        GridColumn.Format = "dd.MM.yyyy HH:mm:ss"
                        ts.GridColumnStyles.Add(GridColumn)
                        tsColumnsCount += 1
                    Case "FileLastWriteTime"
                        GridColumn.HeaderText = "Дата и время" & vbCrLf & "изменения" & vbCrLf & "файла ЭС"
                        GridColumn.MappingName = "FileLastWriteTime"
                        GridColumn.Width = 120
                        GridColumn.Alignment = HorizontalAlignment.Center
                        GridColumn.Format = "dd.MM.yyyy HH:mm:ss"
                        ts.GridColumnStyles.Add(GridColumn)
                        tsColumnsCount += 1
                    Case "FileLegth"
                        GridColumn.HeaderText = "Размер" & vbCrLf & "файла" & vbCrLf & "ЭС"
                        GridColumn.MappingName = "FileLegth"
                        GridColumn.Width = 120
                        GridColumn.Alignment = HorizontalAlignment.Center
                        GridColumn.Format = "N0"
                        ts.GridColumnStyles.Add(GridColumn)
                        tsColumnsCount += 1
                    Case "PR_UKEP"
                        GridColumn.HeaderText = "Признак" & vbCrLf & "наличия" & vbCrLf & "УКЭП"
                        GridColumn.MappingName = "PR_UKEP"
                        GridColumn.Width = 150
                        GridColumn.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(GridColumn)
                        tsColumnsCount += 1
                End Select

            Next

            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)

            GridDoc.Refresh()
        Else
            GridDocCount = 0
            GridDoc.DataSource = Nothing
            Exit Sub
        End If

        ' Buttons follow the row count, but an audit user never gets btnMakeFile enabled, whatever
        ' the count.
        If DSXml.Tables(0).Rows.Count > 0 Then
            btnSelectAll.Enabled = True
            btnUnSelectAll.Enabled = True
            btnMakeFile.Enabled = True
        Else
            btnSelectAll.Enabled = False
            btnUnSelectAll.Enabled = False
            btnMakeFile.Enabled = False
        End If
        If BCCAS.Current.User.IsAUDIT Then
            btnMakeFile.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Finds the signature file for aFileES in the same folder. A match is a file whose name up to
    ''' the first dot equals the message's, whose part from the first dot differs from the message's
    ''' extension, whose last extension equals gExpUKEP ignoring case, and whose name contains .xml.
    ''' or .XML. For VBKx.xml with gExpUKEP set to ext, VBKx.xml.ext matches. The first match in
    ''' GetFiles order is returned, and the folder is listed again for every message file.
    ''' </summary>
    Private Function CheckExistUKEP(arrFiles As DirectoryInfo, aFileES As FileInfo, ByRef FileUKEP As String) As Boolean

        Dim sFileUKEP As FileInfo

        For Each sFileUKEP In arrFiles.GetFiles()
            ' Names without a dot are skipped, because Remove with an IndexOf result of -1 would
            ' throw.
            If sFileUKEP.Name.IndexOf(".") < 0 Then
                Continue For
            End If
            If sFileUKEP.Name.Remove(sFileUKEP.Name.IndexOf("."), sFileUKEP.Name.Length - sFileUKEP.Name.IndexOf(".")) = _
               aFileES.Name.Remove(aFileES.Name.IndexOf("."), aFileES.Name.Length - aFileES.Name.IndexOf(".")) And _
               sFileUKEP.Name.Remove(0, sFileUKEP.Name.IndexOf(".")) <> aFileES.Extension And _
               sFileUKEP.Name.Remove(0, sFileUKEP.Name.LastIndexOf(".")).ToUpper() = "." & gExpUKEP.ToUpper() And _
               (sFileUKEP.Name.IndexOf(".xml.") > 0 Or sFileUKEP.Name.IndexOf(".XML.") > 0) Then
                FileUKEP = sFileUKEP.Name
                Return True
            End If
        Next

        Return False

    End Function

    Private Sub GridDoc_CurrentCellChanged(sender As Object, e As EventArgs) Handles GridDoc.CurrentCellChanged
        ' Keeps the position counter in step with the grid's current row.
        LbCount.Text = IIf(GridDocCount = 0, "0", Me.GridDoc.CurrentRowIndex + 1).ToString() & " / " & GridDocCount.ToString()
    End Sub

    Private Sub GridDoc_Click(sender As Object, e As EventArgs) Handles GridDoc.Click
        ' Toggles the tick when a data row in grid column 0 is clicked, writing the negated value
        ' back through the grid indexer; a click outside the data rows gives a negative Row and is
        ' ignored.
        Dim Coord As Point
        Coord = GridDoc.PointToClient(Control.MousePosition)
        Dim oHit As DataGrid.HitTestInfo = GridDoc.HitTest(Coord)
        If oHit.Row >= 0 And oHit.Column = 0 Then
            GridDoc(oHit.Row, 0) = Not CBool(GridDoc(oHit.Row, 0))
        End If
    End Sub

#End Region

#Region "Формирование архивного файла"

    ' Вставка строки в таблицу U172_ES_DETAILS
    Private Function ARJ_DETAILS_INSERT(ByVal sFILE_ID As String, ByVal sRESIDENT_ID As String, ByVal sPS_ID As String, _
                                        ByVal sN_PS As String, ByVal sD_ES As String, ByVal sD_ES_LAST_WRITE As String, _
                                        ByVal sSIZE_ES As String, ByVal sND As String) As Boolean

        ' Inserts one detail row under file sFILE_ID through U172_ES_DETAILS_INSERT; N_PS and ND
        ' are passed as SQL parameters, the other values are concatenated, and both dates are
        ' formatted by Common.FormatDateForSQL3. It returns True only for result code 0: codes 10,
        ' 20 and 30 each show their message, and any other code returns False silently. An
        ' exception first shows the two formatted dates, then the error.
        Dim DS_SQL As New Data.DataSet
        Dim RC As Integer

        Try
            ARJ_DETAILS_INSERT = False
            Dim DA_SQL As New SqlClient.SqlDataAdapter("EXECUTE U172_ES_DETAILS_INSERT @BANK_ID	        = " & CStr(Current.Bank.ID) & _
                                                    ", @FILE_ID          = " & sFILE_ID & _
                                                    ", @RESIDENT_ID      = " & sRESIDENT_ID & _
                                                    ",  @PS_ID            = " & sPS_ID & _
                                                    ",  @N_PS             = @P_N_PS" & _
                                                    ",  @D_ES             = " & Common.FormatDateForSQL3(sD_ES) & _
                                                    ",  @D_ES_LAST_WRITE  = " & Common.FormatDateForSQL3(sD_ES_LAST_WRITE) & _
                                                    ",  @SIZE_ES          = " & sSIZE_ES & _
                                                    ",  @ND               = @P_ND" & _
                                                    ",  @RC               = 0", Common.gConString)
            DA_SQL.SelectCommand.Parameters.AddWithValue("@P_N_PS", sN_PS)
            DA_SQL.SelectCommand.Parameters.AddWithValue("@P_ND", sND)
            DA_SQL.SelectCommand.CommandTimeout = CInt(Common.gCommandTimeout)
            DA_SQL.Fill(DS_SQL)
            RC = CInt(DS_SQL.Tables(0).Rows(0).Item("RC"))
            Select Case RC
                Case 0
                    ARJ_DETAILS_INSERT = True
                Case 10
                    Common.MsgError("Ошибка при добавлении строки-детализации архивного файла в таблицу U172_ES_DETAILS.", Me.Text)
                Case 20
                    Common.MsgError("Ошибка при обновлении информации в таблице U172_INFO.", Me.Text)
                Case 30
                    Common.MsgError("Ошибка при обновлении информации в таблице U172_INFO." & vbCrLf & vbCrLf & _
                                    "Не найден запрос на представление сведений по УК.", Me.Text)
            End Select
        Catch ex As Exception
            MsgBox("D_ES = " & Common.FormatDateForSQL3(sD_ES) & " , sD_ES_LAST_WRITE = " & Common.FormatDateForSQL3(sD_ES_LAST_WRITE))
            Common.MsgError("Ошибка при добавлении строки-детализации архивного файла в таблицу U172_ES_DETAILS." & vbCrLf & ex.ToString, Me.Text)
        Finally
            Common.gConString.Close()
        End Try

    End Function

    ' Регистрация архивных файлов в таблицах U172_ES и U172_ES_DETAILS
    Public Function MakeDetailsARJ(sFilePath As String, intNFileProtokol As Integer, PathToFiles As String) As Boolean

        ' Registers the ticked rows, splitting them into parts exactly as MakeFileARJ does, so the
        ' registered numbers and names are the ones used on disk. The first row of each part
        ' inserts a header through U172_ES_INSERT and keeps its FILE_ID, and every row then adds a
        ' detail line under that id. When reading a row or inserting its detail fails, that part's
        ' header is removed with DeleteNUM_F, a protocol line is written and False is returned,
        ' while headers of earlier parts remain.
        Dim iii As Integer
        Dim nFileCur As Integer
        Dim nFileID As Integer
        Dim DS As New Data.DataSet
        Dim RC As Integer

        Dim intCountProcessed As Integer = 1
        Dim intFirstFile As Integer = 0
        Dim intCountInPart As Integer = 0

        MakeDetailsARJ = False

        Cursor.Current = Cursors.WaitCursor

        Cursor.Current = Cursors.WaitCursor
        Dim intIndxES As Integer = 0

        ' This local DataSet hides the form-level DS_PS and is cleared for each ticked row before
        ' being refilled.
        Dim DS_PS As New Data.DataSet

        'Первая секция
        nFileCur = CInt(tbNUM_F.Text.Trim())
        intFirstFile = nFileCur
        intCountInPart = 0
        For iii = 0 To (DSXml.Tables(0).Rows.Count - 1)
            If DSXml.Tables(0).Rows(iii).Item("SELECT_FLAG") = True Then
                DS_PS.Clear()

                intIndxES += 1
                intCountInPart += 1
                If intCountInPart = intPartCount + 1 Then
                    intCountInPart = 1
                    nFileCur += 1
                End If
                

                If intCountInPart = 1 Then

                    Try
                        ' REGN and FILB are characters 0-3 and 5-8 of gBankRegNumber, the same
                        ' parts used in the archive name; text fields are passed as parameters,
                        ' while numbers and dates are concatenated.
                        Dim DA As New SqlClient.SqlDataAdapter("EXECUTE U172_ES_INSERT @BANK_ID	        = " & CStr(Current.Bank.ID) & _
                                                           ", @NUM_F            = " & nFileCur.ToString() & _
                                                           ", @DATE_F           = " & Common.FormatDateForSQL(tbDATE_F.Text.Trim()).ToString() & _
                                                           ",  @DATE_O           = " & Common.FormatDateForSQL(tbDATE_O.Text.Trim()).ToString() & _
                                                           ",  @NAM_BANK         = @P_NAM_BANK" & _
                                                           ",  @REGN             = @P_REGN" & _
                                                           ",  @FILB             = @P_FILB" & _
                                                           ",  @FIO              = @P_FIO" & _
                                                           ",  @DOLGNOST	        = @P_DOLGNOST" & _
                                                           ",  @TELEFON	        = @P_TELEFON" & _
                                                           ",  @VERSPO	        = @P_VERSPO" & _
                                                           ", @ARJFILENAME      = @P_ARJFILENAME" & _
                                                           ",  @ARJFILEPATH      = @P_ARJFILEPATH" & _
                                                           ",  @UID	            = " & BCCAS.Current.User.UID & _
                                                           ",  @FILE_ID	        = 0 " & _
                                                           ",  @RC               = 0", _
                                                            Common.gConString)
                        DA.SelectCommand.Parameters.AddWithValue("@P_NAM_BANK", gBankName.Trim())
                        DA.SelectCommand.Parameters.AddWithValue("@P_REGN", gBankRegNumber.Substring(0, 4))
                        DA.SelectCommand.Parameters.AddWithValue("@P_FILB", gBankRegNumber.Substring(5, 4))
                        DA.SelectCommand.Parameters.AddWithValue("@P_FIO", cmbFIO.Text.Trim())
                        DA.SelectCommand.Parameters.AddWithValue("@P_DOLGNOST", tbDOLGNOST.Text.Trim())
                        DA.SelectCommand.Parameters.AddWithValue("@P_TELEFON", tbTELEFON.Text.Trim())
                        DA.SelectCommand.Parameters.AddWithValue("@P_VERSPO", CStr(Current.ProductName))
                        DA.SelectCommand.Parameters.AddWithValue("@P_ARJFILENAME", MakeARJFileName(nFileCur))
                        DA.SelectCommand.Parameters.AddWithValue("@P_ARJFILEPATH", sFilePath.Trim())
                        DA.SelectCommand.CommandTimeout = CInt(Common.gCommandTimeout)
                        DS.Clear()
                        DA.Fill(DS)
                        RC = CInt(DS.Tables(0).Rows(0).Item("RC"))
                        ' Code 0 yields the new FILE_ID used by the detail rows of this part;
                        ' codes 10 and 20 show a message, write to the protocol and stop the
                        ' registration.
                        Select Case RC
                            Case 10
                                Common.MsgError("Ошибка при добавлении заголовка архивного файла.", Me.Text)

                                Print(intNFileProtokol, "Ошибка при добавлении заголовка архивного файла " & MakeARJFileName(nFileCur) & ".  " & vbCrLf & "Внимание !" & vbCrLf & "Информация о данном файле будет отсутствовать в Журнале регистрации!" & vbCrLf)
                                Exit Function
                            Case 20
                                Common.MsgError("Ошибка при удалении записей из таблиц U172_ES, U172_ES_DETAILS и U172_INFO.", Me.Text)
                                Print(intNFileProtokol, "Ошибка при удалении записей из таблиц U172_ES, U172_ES_DETAILS и U172_INFO" & _
                                        " при обработке архивного файла " & MakeARJFileName(nFileCur) & ". " & vbCrLf & "Внимание !" & vbCrLf & " Информация о данном файле будет отсутствовать в Журнале регистрации!" & vbCrLf)
                                Exit Function
                            Case 0
                                nFileID = Convert.ToInt32(DS.Tables(0).Rows(0).Item("FILE_ID"))
                        End Select
                    Catch ex As Exception
                        Common.MsgError("Ошибка при добавлении заголовка архивного файла." & vbCrLf & ex.ToString, Me.Text)
                        Print(intNFileProtokol, "Ошибка при добавлении заголовка архивного файла " & MakeARJFileName(nFileCur) & ". " & vbCrLf & "Внимание !" & vbCrLf & "Информация о данном файле будет отсутствовать в Журнале регистрации!" & vbCrLf)
                        Exit Function
                    Finally
                        Common.gConString.Close()
                        Cursor.Current = Cursors.Default
                    End Try
                End If
                ' Функция чтения, возвращает resident_id и at_ps_ipdl по n_ps в списочной форме
                If Not VK.Read_PS_BY_N_PS(DSXml.Tables(0).Rows(iii).Item("N_PS").ToString(), DS_PS) Then
                    'Откатываем запись в U172_ES
                    DeleteNUM_F(nFileID.ToString())
                    LbToolBar.Text = ""
                    Cursor.Current = Cursors.Default
                    Print(intNFileProtokol, "Ошибка при считывании информации УК " & DSXml.Tables(0).Rows(iii).Item("N_PS").ToString() & _
                          ". Обработка архивного файла " & MakeARJFileName(nFileCur) & ". " & vbCrLf & "Внимание !" & vbCrLf & "Информация о данном файле будет отсутствовать в Журнале регистрации!" & vbCrLf)
                    Exit Function
                End If

                ' The registered message date is the creation time when its year is after 2011,
                ' otherwise the last write time; both dates are passed as dd.MM.yyyy HH:mm:ss
                ' text, and ND is the message file name.
                If Not ARJ_DETAILS_INSERT(nFileID.ToString(), DS_PS.Tables(0).Rows(0).Item("RESIDENT_ID").ToString(), _
                                            DS_PS.Tables(0).Rows(0).Item("PS_ID").ToString(), DSXml.Tables(0).Rows(iii).Item("N_PS").ToString(), _
                                            Format(IIf(DSXml.Tables(0).Rows(iii).Item("FileCreationTime").Year > 2011, DSXml.Tables(0).Rows(iii).Item("FileCreationTime"), DSXml.Tables(0).Rows(iii).Item("FileLastWriteTime")), "dd.MM.yyyy HH:mm:ss"), _
                                            Format(DSXml.Tables(0).Rows(iii).Item("FileLastWriteTime"), "dd.MM.yyyy HH:mm:ss"), _
                                            DSXml.Tables(0).Rows(iii).Item("FileLegth").ToString(), _
                                            DSXml.Tables(0).Rows(iii).Item("FileName").ToString()) Then
                    'Откатываем запись в U172_ES
                    DeleteNUM_F(nFileID.ToString())
                    LbToolBar.Text = ""
                    Cursor.Current = Cursors.Default
                    Print(intNFileProtokol, "Ошибка при добавлении строки-детализации архивного файла " & MakeARJFileName(nFileCur) & ".  " & vbCrLf & "Внимание !" & vbCrLf & "Информация о данном файле будет отсутствовать в Журнале регистрации!" & vbCrLf)
                    Exit Function
                End If

            End If
            ' This line sits outside the tick test, so the text refreshes for every row, while
            ' intIndxES counts ticked rows only.
            LbToolBar.Text = "Запись в журнал регистрации архивных файлов: обработано " & intIndxES.ToString & " из " & intCountSelectPS.ToString & " выбранных для архивирования ЭС"
            Application.DoEvents()
        Next
        LbToolBar.Text = ""
        Cursor.Current = Cursors.Default
        MakeDetailsARJ = True

    End Function

    ''' <summary>
    ''' Shows the proposed name of the first archive: RUBVBK_, then characters 0-3 and 5-8 of
    ''' gBankRegNumber, the date and the number. The number is left-padded to three digits (7 gives
    ''' 007). The date is used only when tbDATE_F holds exactly 10 characters, read as dd.MM.yyyy
    ''' and rewritten as yyyyMMdd; otherwise the placeholders ххх and YYYYMMDD remain.
    ''' </summary>
    Private Sub SetARJFileName()

        Dim strNum_Z As String = "ххх"
        Dim strDATE_Z As String = "YYYYMMDD"

        If Me.tbNUM_F.Text.Trim().Length > 0 Then
            strNum_Z = Me.tbNUM_F.Text.Trim().PadLeft(3, "0")
        End If
        If Me.tbDATE_F.Text.Trim().Length = 10 Then
            strDATE_Z = Me.tbDATE_F.Text.Substring(6, 4) & Me.tbDATE_F.Text.Substring(3, 2) & Me.tbDATE_F.Text.Substring(0, 2)
        End If

        tbFileName.Text = "RUBVBK_" & gBankRegNumber.Substring(0, 4) & "_" & gBankRegNumber.Substring(5, 4) & "_" & strDATE_Z & "_" & strNum_Z & ".arj"

    End Sub

    ''' <summary>
    ''' Builds the name of archive number intPartCur in the same pattern as SetARJFileName, but
    ''' reads fixed positions of tbDATE_F with no length test, so it needs a complete dd.MM.yyyy
    ''' date. PadLeft never shortens, so 1000 gives _1000.
    ''' </summary>
    Private Function MakeARJFileName(intPartCur As Integer) As String

        MakeARJFileName = "RUBVBK_" & gBankRegNumber.Substring(0, 4) & "_" & gBankRegNumber.Substring(5, 4) & "_" & Me.tbDATE_F.Text.Substring(6, 4) & Me.tbDATE_F.Text.Substring(3, 2) & Me.tbDATE_F.Text.Substring(0, 2) & "_" & intPartCur.ToString().Trim.PadLeft(3, "0") & ".arj"

    End Function

    ''' <summary>
    ''' Locks the groups and buttons that could start or change a run while MakeFileARJ and
    ''' MakeDetailsARJ pump messages; SetFormEnabled switches the same seven controls back on.
    ''' </summary>
    Private Sub SetFormDisabled()

        Me.GbFile.Enabled = False
        Me.GbContent.Enabled = False
        Me.GbOtv.Enabled = False
        Me.btnMakeFile.Enabled = False
        Me.btnJournal.Enabled = False
        Me.btnClose.Enabled = False
        Me.gbEM.Enabled = False

    End Sub

    Private Sub SetFormEnabled()

        Me.GbFile.Enabled = True
        Me.GbContent.Enabled = True
        Me.GbOtv.Enabled = True
        Me.btnMakeFile.Enabled = True
        Me.btnJournal.Enabled = True
        Me.btnClose.Enabled = True
        Me.gbEM.Enabled = True

    End Sub

    ''' <summary>
    ''' After the journal dialog closes, the file number is requested again and the message list
    ''' rescanned, so both reflect the current database and folder state.
    ''' </summary>
    Private Sub btnJournal_Click(sender As Object, e As EventArgs) Handles btnJournal.Click

        Dim FormJournal As New Frm172U_ES_JOURNAL()

        FormJournal.ShowDialog()

        'Обновить номер файла
        Me.tbNUM_F.Text = GetNextFreeNUM_F().ToString()
        'Обновить список УК, ещё раз
        FillGrid_PS(Me.TbFilePathToEM.Text)

    End Sub

    ''' <summary>
    ''' Starts the browser at the saved default message folder (with a trailing backslash stripped)
    ''' when that folder exists, and any error only skips the presetting. A chosen folder is put in
    ''' the box and rescanned at once.
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(sender As Object, e As EventArgs) Handles BtnFolderBrowserEM.Click

        Dim InitDir As String = gPathToES172U_KA_Secret.Trim()


        If InitDir.Length > 0 Then
            If InitDir.Substring(InitDir.Length - 1, 1) = "\" Then
                InitDir = InitDir.Substring(0, InitDir.Length - 1)
            End If
            Try
                ' Dir returns a non-empty name for an existing folder, and a non-zero Length
                ' converts to True in the If, so any existing folder presets the dialog.
                If Dir(InitDir, FileAttribute.Directory).Trim().Length Then
                    FolderBrowserDialog1.SelectedPath = InitDir
                End If
            Catch ex As Exception
            End Try
        End If

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                Me.TbFilePathToEM.Text = FolderBrowserDialog1.SelectedPath
                FillGrid_PS(Me.TbFilePathToEM.Text)
            End If
        End If

        FolderBrowserDialog1.Dispose()

    End Sub

    ''' <summary>
    ''' Returns True only when U172_INFO_CHECK_EXIST reports code 1 for the RESIDENT_ID and PS_ID
    ''' read for sN_PS. It returns False when VK.Read_PS_BY_N_PS returns False, when any other code
    ''' comes back, or on an error, which is also shown.
    ''' </summary>
    Public Function CheckExistU172_INFO(ByVal sN_PS As String) As Boolean

        Dim DS As New Data.DataSet
        Dim DS_PS_Query As New Data.DataSet

        ' Функция чтения, возвращает resident_id и at_ps_ipdl по n_ps в списочной форме
        If Not VK.Read_PS_BY_N_PS(sN_PS, DS_PS_Query) Then
            Return False
        End If

        Try
            Dim DA As New SqlClient.SqlDataAdapter("EXECUTE U172_INFO_CHECK_EXIST  @BANK_ID      = " & CStr(Current.Bank.ID) & _
                                                    ", @RESIDENT_ID  = " & DS_PS_Query.Tables(0).Rows(0).Item("RESIDENT_ID").ToString() & _
                                                    ", @PS_ID        = " & DS_PS_Query.Tables(0).Rows(0).Item("PS_ID").ToString() & _
                                                    ", @RC           = 0", Common.gConString)
            DA.SelectCommand.CommandTimeout = CInt(Common.gCommandTimeout)
            DA.Fill(DS)

            If Convert.ToInt32(DS.Tables(0).Rows(0).Item("RC")) = 1 Then
                CheckExistU172_INFO = True
            End If
        Catch ex As Exception
            Common.MsgError("Ошибка при выполнении процедуры U172_INFO_CHECK_EXIST." & _
                             vbCrLf & ex.ToString, "Предупреждающее сообщение")
            CheckExistU172_INFO = False
        Finally
            'Закрываем соединение
            Common.gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Same presetting as BtnFolderBrowserEM_Click, but starting from the archive folder box; no
    ''' rescan follows, because the list is read only from the message folder.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(sender As Object, e As EventArgs) Handles BtnFolderBrowser.Click

        Dim InitDir As String = TbFilePath.Text.Trim()

        If InitDir.Length > 0 Then
            If InitDir.Substring(InitDir.Length - 1, 1) = "\" Then
                InitDir = InitDir.Substring(0, InitDir.Length - 1)
            End If
            Try
                If Dir(InitDir, FileAttribute.Directory).Trim().Length Then
                    FolderBrowserDialog1.SelectedPath = InitDir
                End If
            Catch ex As Exception
            End Try
        End If

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
                Me.TbFilePath.Text = FolderBrowserDialog1.SelectedPath
            End If
        End If

        FolderBrowserDialog1.Dispose()

    End Sub

    ''' <summary>
    ''' FiltrInputNumber runs first, so the archive name is rebuilt from the filtered text.
    ''' </summary>
    Private Sub tbNUM_f_TextChanged(sender As Object, e As EventArgs) Handles tbNUM_F.TextChanged
        Common.FiltrInputNumber(Me.tbNUM_F)
        SetARJFileName()
    End Sub

#End Region

    Private Sub TxtNUM_Z_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F.KeyDown

        ' Enter moves focus to the next control in tab order, and marking the key handled keeps
        ' the box from processing it.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub TxtDATE_Z_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub cmbFIO_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIO.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub TxtDOLGNOST_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLGNOST.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub txtTELEFON_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbTELEFON.KeyDown

        ' From the phone box, Enter goes back to the file number instead of the next control.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbNUM_F.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The archive name is updated only here for the formation date, after FormatInputDate
    ''' normalises it, because the date's TextChanged handler only filters input.
    ''' </summary>
    Private Sub TxtDATE_Z_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_F.LostFocus

        Common.FormatInputDate(Me.tbDATE_F, True)
        SetARJFileName()

    End Sub

    Private Sub TxtDATE_Z_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_F.TextChanged

        Common.FiltrInputDate(Me.tbDATE_F)

    End Sub

    ''' <summary>
    ''' Writes True into column 0 of each of GridDocCount rows through the grid, then puts back the
    ''' current row index saved before the loop.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click

        Dim Indx As Integer
        Dim CurIndex As Integer

        CurIndex = Me.GridDoc.CurrentRowIndex
        For Indx = 0 To Me.GridDocCount - 1

            Me.GridDoc.Item(Indx, 0) = True

        Next
        Me.GridDoc.CurrentRowIndex = CurIndex

    End Sub

    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click

        Dim Indx As Integer
        Dim CurIndex As Integer

        CurIndex = Me.GridDoc.CurrentRowIndex
        For Indx = 0 To Me.GridDocCount - 1

            Me.GridDoc.Item(Indx, 0) = False

        Next
        Me.GridDoc.CurrentRowIndex = CurIndex

    End Sub

    Private Sub chkNewDirectory_KeyDown(sender As Object, e As KeyEventArgs) Handles chkNewDirectory.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub tbNewDirectory_KeyDown(sender As Object, e As KeyEventArgs) Handles tbNewDirectory.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    ''' <summary>
    ''' Ticking the option offers the current date as dd.MM.yyyy for the subfolder name when the box
    ''' is empty; unticking clears the name and disables the box.
    ''' </summary>
    Private Sub chkNewDirectory_CheckedChanged(sender As Object, e As EventArgs) Handles chkNewDirectory.CheckedChanged

        Me.tbNewDirectory.Enabled = Me.chkNewDirectory.Checked
        If Me.chkNewDirectory.Checked And Me.tbNewDirectory.Text.Trim().Length = 0 Then
            Me.tbNewDirectory.Text = Format(DateAndTime.Now(), "dd.MM.yyyy")
        End If
        If Not Me.chkNewDirectory.Checked Then
            Me.tbNewDirectory.Text = ""
        End If

    End Sub

    Private Sub tbNewDirectory_TextChanged(sender As Object, e As EventArgs) Handles tbNewDirectory.TextChanged
        FiltrFileName(Me.tbNewDirectory)
    End Sub

    Private Sub tbDATE_O_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDATE_O.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub tbDATE_O_TextChanged(sender As Object, e As EventArgs) Handles tbDATE_O.TextChanged
        Common.FiltrInputDate(Me.tbDATE_O)
    End Sub

    Private Sub tbDATE_O_LostFocus(sender As Object, e As EventArgs) Handles tbDATE_O.LostFocus
        Common.FormatInputDate(Me.tbDATE_O, True)
    End Sub

    ''' <summary>
    ''' Replaces post and phone with the selected person's DOL and TEL, using SelectedIndex as a row
    ''' index into DS_FIO.Tables(0), so the combo's items and that table's rows must be in the same
    ''' order. Null values, or no selection (-1), leave the boxes empty.
    ''' </summary>
    Private Sub cmbFIO_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFIO.SelectedIndexChanged

        Me.tbTELEFON.Text = ""
        Me.tbDOLGNOST.Text = ""


        Dim aa As Integer

        aa = Me.cmbFIO.SelectedIndex

        If aa >= 0 Then

            If Not IsDBNull(DS_FIO.Tables(0).Rows(aa).Item("TEL")) Then
                Me.tbTELEFON.Text = DS_FIO.Tables(0).Rows(aa).Item("TEL").ToString().Trim()
            End If
            If Not IsDBNull(DS_FIO.Tables(0).Rows(aa).Item("DOL")) Then
                Me.tbDOLGNOST.Text = DS_FIO.Tables(0).Rows(aa).Item("DOL").ToString().Trim()
            End If

        End If

    End Sub

    ''' <summary>
    ''' An empty result from FrmMonth keeps the current date; focusing tbDATE_F afterwards lets its
    ''' LostFocus handler reformat the date and rebuild the archive name when focus leaves.
    ''' </summary>
    Private Sub btnMonth_DATE_F_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_F.Click
        Dim s = tbDATE_F.Text.Trim()
        Dim FormMONTH = New FrmMonth(s, False)
        FormMONTH.ShowDialog()

        tbDATE_F.Text = IIf(FormMONTH.sDate.Trim().Length > 0, FormMONTH.sDate.Trim(), tbDATE_F.Text)
        tbDATE_F.Focus()
    End Sub


    ''' <summary>
    ''' No refocus here, since the archive name does not depend on the sending date.
    ''' </summary>
    Private Sub btnMonth_DATE_O_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_O.Click
        Dim s = tbDATE_O.Text.Trim()
        Dim FormMONTH = New FrmMonth(s, False)
        FormMONTH.ShowDialog()

        tbDATE_O.Text = IIf(FormMONTH.sDate.Trim().Length > 0, FormMONTH.sDate.Trim(), tbDATE_O.Text)
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        'Обновить список УК
        FillGrid_PS(Me.TbFilePathToEM.Text)
    End Sub

#Region "Протокол"

    ''' <summary>
    ''' Writes the protocol header, ending with column headings laid out for the per-message lines
    ''' that MakeFileARJ prints. It returns 0 on success and -16 when writing fails, which makes
    ''' btnMakeFile_Click close the protocol and stop.
    ''' </summary>
    Private Function MakeTitleProtokol(strNameFileProtokol As String, intNFileProtokol As Integer, PathToFiles As String) As Integer

        Try
            Print(intNFileProtokol, "===============================================================================================================" & vbCrLf)
            Print(intNFileProtokol, "     Протокол формирования архивных файлов с электронными сообщениями" & vbCrLf)
            Print(intNFileProtokol, "===============================================================================================================" & vbCrLf)
            Print(intNFileProtokol, " " & vbCrLf)
            Print(intNFileProtokol, "Файл протокола   : " & strNameFileProtokol & vbCrLf)
            Print(intNFileProtokol, "Дата и время     : " & Format(Date.Now, "dd.MM.yyyy HH:mm:ss") & vbCrLf)
            Print(intNFileProtokol, "Каталог с архивными файлами: " & PathToFiles & vbCrLf)
            Print(intNFileProtokol, " " & vbCrLf)
            Print(intNFileProtokol, "===============================================================================================================" & vbCrLf)
            Print(intNFileProtokol, "I Номер  I            Имя Файла                         I          Имя архивного файла                    " & vbCrLf)
            Print(intNFileProtokol, "===============================================================================================================" & vbCrLf)

        Catch ex As Exception
            BCCAS.Message.Error("Ошибка записи в файл протокола " & strNameFileProtokol & " .", ex, "")
            MakeTitleProtokol = -16
            Exit Function
        End Try

        MakeTitleProtokol = 0

    End Function

    ''' <summary>
    ''' Writes the two totals after the detail lines; returns 0, or -16 on a write error.
    ''' </summary>
    Public Function MakeFootProtokol(strNameFileProtokol As String, intNFileProtokol As Integer, lngCountAll As Long, lngCountARJ As Long) As Integer

        Try

            Print(intNFileProtokol, "===============================================================================================================" & vbCrLf)
            Print(intNFileProtokol, " " & vbCrLf)
            Print(intNFileProtokol, "Всего обработано документов: " & lngCountAll & vbCrLf)
            Print(intNFileProtokol, "Всего создано архивных файлов: " & lngCountARJ & vbCrLf)
            Print(intNFileProtokol, " " & vbCrLf)

        Catch ex As Exception
            BCCAS.Message.Error("Ошибка записи в файл протокола " & strNameFileProtokol & " .", ex, "")
            MakeFootProtokol = -16
            Exit Function
        End Try

        MakeFootProtokol = 0

    End Function

    ''' <summary>
    ''' Opens the last protocol with notepad.exe through Shell without waiting for it; before any
    ''' run, or when the file no longer exists, it only informs the user.
    ''' </summary>
    Private Sub btnProtocol_Click(sender As Object, e As EventArgs) Handles btnProtocol.Click

        If sFileProtokol.Length = 0 Then
            BCCAS.Message.Information("Файл протокола будет сформирован после формирования архивных файлов.", "", Me.Text)
            Exit Sub
        End If

        Try

            If System.IO.File.Exists(sFileProtokol) Then
                Shell("notepad.exe " + sFileProtokol, AppWinStyle.NormalNoFocus, False)
            Else
                BCCAS.Message.Information("Файл с протоколом " & sFileProtokol & " не найден.", Me.Text)
            End If
        Catch ex As Exception
            BCCAS.Message.Information("Ошибка при открытии файла " & sFileProtokol & vbCrLf & ex.ToString(), Me.Text)
        End Try

    End Sub

#End Region

End Class

' Lists the signed XML electronic messages found in a chosen directory, lets the user tick which
' ones to include, packs the ticked files and any UKEP signature files beside them into numbered
' .arj archives, and records each archive and its contents in the database through the
' U4512_ESKR_* stored procedures. The grid table in DSXml is the single source for the selection.
' Check counts the ticks, MakeFileARJ copies and archives the ticked files in row order, and
' MakeDetailsARJ walks the same rows in the same order to register them. Both therefore split the
' selection into batches of intPartCount at the same points and name archives through
' MakeARJFileName from tbNUM_F and tbDATE_F. A text protocol opened in btnMakeFile_Click gets a
' title, one line per archived message and a footer, and is then shown in Notepad.
Imports System.ComponentModel
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.IO
Imports BCCAS.Data
Imports BCCAS.SpecialDirectory

Public Class Frm4512U_ESKR_ARJ
    ''' <summary>
    ''' Full path of the last protocol written by btnMakeFile_Click; it stays empty until the first
    ''' run, and btnProtocol_Click uses that emptiness to tell the user no protocol exists yet.
    ''' </summary>
    Private sFileProtokol As String = ""
    ''' <summary>
    ''' Holds the single FILE_INFO table built by FillGrid_PS; it is disposed and recreated on every
    ''' rescan, and its SELECT_FLAG column is what Check, MakeFileARJ and MakeDetailsARJ read to
    ''' find the ticked messages.
    ''' </summary>
    Private DSXml As New DataSet
    ''' <summary>
    ''' One table style reused across rescans; FillGrid_PS clears and refills its column styles, and
    ''' its MappingName FILE_INFO is also used to look up the grid table by name.
    ''' </summary>
    Private ts As New DataGridTableStyle
    ''' <summary>
    ''' Number of column styles added by the last FillGrid_PS; FileNameUKEP gets no style, so this
    ''' ends one below the table's column count.
    ''' </summary>
    Private tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Row count of the grid table after the last scan; the select-all loops and the position label
    ''' rely on it, so it must be refreshed whenever the table is rebuilt.
    ''' </summary>
    Private GridDocCount As Integer = 0
    ''' <summary>
    ''' Number of ticked rows counted by Check, reused by MakeDetailsARJ only as the total in its
    ''' progress text.
    ''' </summary>
    Private intCountSelectPS As Integer
    ''' <summary>
    ''' cmbFIO_SelectedIndexChanged reads row SelectedIndex of DS_FIO's first table, so the combo
    ''' items filled by ReadUpolnomB and those rows must stay in the same order.
    ''' </summary>
    Private DS_Residents As New DataSet, DS_PS As New DataSet, DS_FIO As New DataSet
    ''' <summary>
    ''' Maximum number of messages per archive. With 2500 ticked rows and a starting file number of
    ''' 3, MakeFileARJ writes archives 003, 004 and 005 holding 1000, 1000 and 500 messages, and
    ''' MakeDetailsARJ opens a new header at the same points.
    ''' </summary>
    Private intPartCount As Integer = 1000
    ''' <summary>
    ''' Names of the archives written by the last MakeFileARJ run. The array keeps one spare slot at
    ''' the end: names live at indexes 0 to UBound-1, so UBound equals the number of archives, and a
    ''' value of 1 means exactly one.
    ''' </summary>
    Private aNameFileArc(0) As String

    ''' <summary>
    ''' Fills the responsible-person combo, restores the last saved person, position and phone,
    ''' proposes a file number and dates, then checks the two default directories; the grid is
    ''' filled only when the message directory exists.
    ''' </summary>
    Private Sub Frm4512U_ESKR_ARJ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' ---------------------------------------------------------------------------
        ' Реквизиты Уполномоченного представителя (получателя) для подписания ИСС СОД
        ' ---------------------------------------------------------------------------
        ' ПОЛУЧИМ из dbo.CL_UPOLN 
        Call ReadUpolnomB(cmbFIO, DS_FIO, "FIO", "PR_4512")

        ' <------------------------------------------------------ Установим значения по умолчанию
        cmbFIO.Text = ReadValueFromSetFileByBank_ID("4512U_FIO")
        tbDOLGNOST.Text = ReadValueFromSetFileByBank_ID("4512U_DOL")
        tbTELEFON.Text = ReadValueFromSetFileByBank_ID("4512U_TEL")

        ' <------------------------------------------------------ Установим значение по умолчанию даты формирования файла за день = Текущей
        tbDATE_F.Text = Format(gBaseDate, "dd.MM.yyyy")
        ' The formation date must be in place before this call, because GetNextFreeNUM_F returns 0
        ' without querying when tbDATE_F is empty.
        tbNUM_F.Text = GetNextFreeNUM_F.ToString

        ' Called explicitly because the preview name depends on both the number and the date, and
        ' tbDATE_F only refreshes it on LostFocus.
        Call SetARJFileName()

        ' The default sending date is derived from the formation date by DATE_ADD_WORK_DAYS with
        ' an argument of 1; Check later requires it to be no earlier than the formation date.
        tbDATE_O.Text = DATE_ADD_WORK_DAYS(1, tbDATE_F.Text)

        ' <------------------------------------------------------ Установим значение по умолчанию каталога с архивными файлами
        TbFilePath.Text = gPathToESK4512U_ARJ.Trim()
        ' One trailing backslash is stripped so later code can append a backslash and a name
        ' without doubling it; a missing directory only produces a warning here, because Check
        ' blocks the build until it exists.
        If TbFilePath.Text.Length > 0 Then
            If TbFilePath.Text.Substring(TbFilePath.Text.Length - 1, 1) = "\" Then
                TbFilePath.Text = TbFilePath.Text.Substring(0, TbFilePath.Text.Length - 1)
            End If
            If Not Directory.Exists(TbFilePath.Text) Then
                MsgBox("Указан не существующий путь к каталогу с архивными файлами.", MsgBoxStyle.Exclamation, Me.Text)
            End If
        End If

        ' <------------------------------------------------------ Установим значение по умолчанию каталога с электронными сообщениями
        TbFilePathToEM.Text = gPathToESK4512U_KA_Secret.Trim()
        If TbFilePathToEM.Text.Length > 0 Then
            If TbFilePathToEM.Text.Substring(TbFilePathToEM.Text.Length - 1, 1) = "\" Then
                TbFilePathToEM.Text = TbFilePathToEM.Text.Substring(0, TbFilePathToEM.Text.Length - 1)
            End If
            ' Unlike the archive directory, a missing message directory disables the selection and
            ' build buttons and skips the scan, since there is nothing to list.
            If Not Directory.Exists(TbFilePathToEM.Text) Then
                MsgBox("Указан не существующий путь к каталогу для ЭC, подписанных УКЭП и зашифрованных.", MsgBoxStyle.Exclamation, Me.Text)
                btnSelectAll.Enabled = False
                btnUnSelectAll.Enabled = False
                btnMakeFile.Enabled = False
            Else
                Call FillGrid_PS(TbFilePathToEM.Text)
            End If
        End If

        cmbFIO.Focus()

        Call SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' Asks U4512_ESKR_DEF_NUM_F for the next file number for this bank and formation date, read
    ''' from column NUM_F of the first returned row. Returns 0 when the date box is empty or the
    ''' call fails, and a failure also shows the error text. Because Check rejects numbers of 0 or
    ''' less, a 0 here stops the build until the user types a number.
    ''' </summary>
    Private Function GetNextFreeNUM_F() As Integer
        ' Получим Порядковый номер файла за день 
        Dim MyDataSet As New DataSet
        GetNextFreeNUM_F = 0
        If tbDATE_F.Text.Trim.Length > 0 Then
            Try
                ' The vbTab characters are only whitespace between a parameter name and its value
                ' inside the EXECUTE text; FormatDateForSQL supplies the date literal.
                Dim MyDataAdapter As New SqlDataAdapter("EXECUTE U4512_ESKR_DEF_NUM_F @BANK_ID" & vbTab & "  = " & gBANK_ID.ToString() & ", " & " @DATE_F" & vbTab & "  = " & FormatDateForSQL(tbDATE_F.Text.Trim), gConString)
                MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
                MyDataAdapter.Fill(MyDataSet)
                ' Only the first row's NUM_F is read; an empty result set throws and is handled
                ' like any other failure, giving 0.
                GetNextFreeNUM_F = Convert.ToInt32(MyDataSet.Tables(0).Rows(0).Item("NUM_F"))
            Catch ex As Exception
                GetNextFreeNUM_F = 0
                MsgError("Ошибка при вычислении Номера архивного файла (процедура U4512_ESKR_DEF_NUM_F)." & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
            Finally
                gConString.Close()
            End Try
        End If
    End Function

    ''' <summary>
    ''' Removes an archive header through U4512_ESKR_DELETE; MakeDetailsARJ calls it to undo the
    ''' header of the batch whose details could not be written. Only RC 10 produces a message, other
    ''' non-zero codes are silent, and an exception is reported but not rethrown, so the caller
    ''' cannot tell whether the delete happened.
    ''' </summary>
    Public Shared Sub DeleteNUM_F(ByVal sFileID As String)
        ' Удаление заголовка архивного файла
        Dim MyDataSet As New DataSet
        Dim RC As Integer

        Try
            Dim MyDataAdapter As New SqlDataAdapter("EXECUTE U4512_ESKR_DELETE @BANK_ID" & vbTab & "        = " & _
                                                    gBANK_ID.ToString() & ", @FILE_ID          = " & sFileID & ", @RC               = 0", gConString)
            MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            MyDataAdapter.Fill(MyDataSet)
            RC = CType(MyDataSet.Tables(0).Rows(0).Item("RC"), Integer)
            If RC <> 0 Then
                If RC = 10 Then
                    MsgError("Ошибка при удалении заголовка архивного файла ежедневного обмена.", "Сообщение об ошибке")
                End If
            End If
        Catch ex As Exception
            MsgError("Ошибка при удалении заголовка архивного файла ежедневного обмена." & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns through Path the directory the archives go to: the chosen archive directory, plus
    ''' the new subdirectory name when that option is ticked, creating the subdirectory if it is
    ''' absent. Check has already made sure a ticked option comes with a non-empty name, and a
    ''' creation failure propagates to btnMakeFile_Click.
    ''' </summary>
    Private Sub FillFullPathToARJ(ByRef Path As String)
        ' Подготовка наименования конечного каталога для архивирования
        Path = TbFilePath.Text.Trim()
        If (chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length > 0) Then
            Path &= "\" & tbNewDirectory.Text.Trim
            If Not Directory.Exists(Path) Then
                Directory.CreateDirectory(Path)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the whole build in order: validation, target directory, protocol file, archives,
    ''' database registration, then a fresh file number and grid, the protocol in Notepad, and
    ''' saving of the responsible-person fields. The form is disabled between building and
    ''' registering so the DoEvents calls inside those steps cannot start a second run.
    ''' </summary>
    Private Sub btnMakeFile_Click(sender As Object, e As EventArgs) Handles btnMakeFile.Click
        ' Формирование архивного файла
        Dim msgText As String = ""
        Dim i As Integer = 0
        Dim sFullPathToARJ As String = ""

        ' When Check fails nothing is created or written, neither the target subdirectory nor the
        ' protocol.
        If Not Check() Then Exit Sub

        Call FillFullPathToARJ(sFullPathToARJ)

        Dim intNFileProtokol As Integer = 0
        Dim iRC As Integer = 0
        Dim strDate, strTime, strNameFileProtokol As String
        ' The protocol name stamps the base date as yyyyMMdd, padding month and day with a zero by
        ' hand, followed by the wall-clock time as HHmm; month 3 and day 7 give 0307. Two runs in
        ' the same minute produce the same name.
        strDate = gBaseDate.Year.ToString() & (If(gBaseDate.Month >= 10, gBaseDate.Month.ToString(), "0" & gBaseDate.Month.ToString())) &
                  (If(gBaseDate.Day >= 10, gBaseDate.Day.ToString(), "0" & gBaseDate.Day.ToString()))
        strTime = Format(DateTime.Now, "HHmm")
        strNameFileProtokol = gPathProtokol & "\ESKR_ARJ_" & strDate & strTime & ".txt"

        ' A non-zero result from either protocol step ends the run before any file is copied.
        iRC = MakeProtokol(strNameFileProtokol, intNFileProtokol)
        If iRC <> 0 Then
            Exit Sub
        Else
            iRC = MakeTitleProtokol(strNameFileProtokol, intNFileProtokol, sFullPathToARJ)
            If iRC <> 0 Then Exit Sub
        End If

        Call SetFormDisabled()
        Dim UpdResult As Boolean = False

        ' Archives are written first, and the database is touched only if every archive was built.
        ' If registration then fails, the archives stay on disk and no success message appears.
        UpdResult = MakeFileARJ(sFullPathToARJ, intNFileProtokol, strNameFileProtokol)

        If UpdResult Then
            If MakeDetailsARJ(sFullPathToARJ, intNFileProtokol, strNameFileProtokol) Then
                ' UBound of aNameFileArc equals the archive count because of its spare last slot,
                ' so 1 picks the singular message and the loop below lists indexes 0 to count-1.
                If UBound(aNameFileArc) = 1 Then
                    msgText = "Архивный файл " & vbCrLf _
                            & aNameFileArc(0) & vbCrLf _
                            & "успешно сформирован и записан в каталог " & vbCrLf _
                            & sFullPathToARJ & "." & vbCrLf & vbCrLf _
                            & "Внимание !" & vbCrLf _
                            & "Перед отправкой в территориальное учреждение Банка России архивный файл необходимо снабдить кодом аутентификации."
                Else
                    msgText = "Архивные файлы: " & vbCrLf
                    For i = 0 To UBound(aNameFileArc) - 1
                        msgText = msgText & "- " & aNameFileArc(i) & vbCrLf
                    Next i
                    msgText = msgText & "успешно сформированы и записаны в каталог " & vbCrLf _
                                      & sFullPathToARJ & "." & vbCrLf & vbCrLf _
                                      & "Внимание !" & vbCrLf _
                                      & "Перед отправкой в территориальное учреждение Банка России архивные файлы необходимо снабдить кодом аутентификации."
                End If
                MsgBox(msgText, MsgBoxStyle.Information, Me.Text)
            End If
        Else
            MsgBox("Архивный файл не сформирован.", MsgBoxStyle.Information, Me.Text)
        End If

        ' Whatever the outcome, the next free number is re-queried and the directory rescanned, so
        ' the grid shows the current files and every row is ticked again.
        tbNUM_F.Text = GetNextFreeNUM_F.ToString()
        Call FillGrid_PS(TbFilePathToEM.Text)

        ' The protocol is closed before it is opened in Notepad so its content is on disk.
        FileClose(intNFileProtokol)

        sFileProtokol = strNameFileProtokol

        btnProtocol.Visible = True
        Call btnProtocol_Click(Me, EventArgs.Empty)

        Call SetFormEnabled()

        ' Each settings write has its own On Error Resume Next so a failure on one key does not
        ' stop the others; the keys are prefixed with the bank ID.
        On Error Resume Next
        SetPrivateIni(gAppName, gBANK_ID.ToString() & "_4512U_FIO", cmbFIO.Text, gBCCASSETFileName)
        On Error GoTo 0
        On Error Resume Next
        SetPrivateIni(gAppName, gBANK_ID.ToString() & "_4512U_DOL", tbDOLGNOST.Text, gBCCASSETFileName)
        On Error GoTo 0
        On Error Resume Next
        SetPrivateIni(gAppName, gBANK_ID.ToString() & "_4512U_TEL", tbTELEFON.Text, gBCCASSETFileName)
        On Error GoTo 0

        ' The directory paths are stored only when no default was configured, so an existing
        ' default is never overwritten by what the user picked in this form.
        If gPathToESK4512U_ARJ.Trim.Length = 0 Then
            gPathToESK4512U_ARJ = Me.TbFilePath.Text.Trim
            On Error Resume Next
            Call SetPath(False, "PathToESK4512U_ARJ", Me.TbFilePath.Text.Trim)
            On Error GoTo 0
        End If
        If gPathToESK4512U_KA_Secret.Trim.Length = 0 Then
            gPathToESK4512U_KA_Secret = Me.TbFilePathToEM.Text.Trim
            On Error Resume Next
            Call SetPath(False, "PathToESK4512U_KA_Secret", Me.TbFilePathToEM.Text.Trim)
            On Error GoTo 0
        End If
    End Sub


    ''' <summary>
    ''' Copies the ticked messages, and the UKEP file of each where one exists, into a temporary
    ''' GUID-named folder and packs each batch of up to intPartCount files into one archive named by
    ''' MakeARJFileName, numbering batches from tbNUM_F. Returns True only when every selected file
    ''' was copied and every batch archived. Any error stops the run with a message and a protocol
    ''' line, leaving archives already written in place and their names in aNameFileArc.
    ''' </summary>
    Private Function MakeFileARJ(ByVal sFullPathToARJ As String, _
                                 ByVal iNFileProtokol As Integer, _
                                 ByVal sNameFileProtokol As String) As Boolean
        Dim iARJ As Integer
        Dim sNameFileARJ As String = ""
        Dim sFullPathFileARJ As String = ""
        Dim OldTextToolBar As String
        Dim sFileName As String = ""
        Dim sFileNameUKEP As String = ""
        Dim sGUIDDirName As String = "", sPathTempFiles As String = ""
        Dim iAllCurFile As Integer = 0
        Dim iNumPackCur As Integer = 1          ' Номер пачки 
        Dim intNumPackStart As Integer = 0      ' Первый номер пачки в интервале для документа
        Dim sFileUKEPtoARC As Boolean = True
        Dim oGuid As Guid

        MakeFileARJ = False

        ' Проверим, что путь которы можно использовать для работы с ARJ32.EXE
        sFullPathFileARJ = gAppBCCASPath.TrimEnd("\"c, " "c) & "\ARJ32.EXE"
        If File.Exists(sFullPathFileARJ) = False Then
            Beep()
            MsgBox("Не найден файл " & sFullPathFileARJ, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Print(iNFileProtokol, "Не найден файл " & sFullPathFileARJ & vbCrLf)
            Exit Function
        End If
        ' Trailing backslashes and spaces are removed from this local copy only, so the archive
        ' paths built below have exactly one separator.
        sFullPathToARJ = sFullPathToARJ.TrimEnd("\"c, " "c)
        If Not Directory.Exists(sFullPathToARJ) Then
            Beep()
            MsgBox("Не найден каталог для архивных файлов " & vbCrLf & sFullPathToARJ, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Print(iNFileProtokol, "Не найден каталог для архивных файлов " & sFullPathToARJ & vbCrLf)
            Exit Function
        End If
        ' -----------------------------------------------------------------------------------------------------------
        Cursor.Current = Cursors.WaitCursor
        OldTextToolBar = LbToolBar.Text

        ' Reset so only this run's archives are reported; the two name arrays below use the same
        ' spare-last-slot layout, so UBound(aFileName) is the number of selected files.
        ReDim aNameFileArc(0)
        Dim aFileName(0) As String, aFileNamePKEI(0) As String

        ' ----------------------------------------------------------------------------------------------------------
        ' Определим список ЭСКР для архивирования
        For iARJ = 0 To DSXml.Tables(0).Rows.Count - 1
            If DSXml.Tables(ts.MappingName.Trim.ToString).Rows(iARJ).Item("SELECT_FLAG") = True Then
                ReDim Preserve aFileName(UBound(aFileName) + 1)
                ' Each pair stores the message name and its UKEP file name, which is empty when
                ' CheckExistUKEP found none during the scan.
                aFileName(UBound(aFileName) - 1) = DSXml.Tables(0).Rows(iARJ).Item("FileName").ToString.Trim
                ReDim Preserve aFileNamePKEI(UBound(aFileNamePKEI) + 1)
                aFileNamePKEI(UBound(aFileNamePKEI) - 1) = DSXml.Tables(0).Rows(iARJ).Item("FileNameUKEP").ToString.Trim
            End If
        Next iARJ
        ' ----------------------------------------------------------------------------------------------------------
        intNumPackStart = CInt(Me.tbNUM_F.Text.Trim)
        iNumPackCur = intNumPackStart
        iAllCurFile = 0
        LbToolBar.Text = "Проверка и архивирование " & UBound(aFileName).ToString & " выбранных ЭСКР ..."
        Application.DoEvents()
        ' Работем со списком выбранных ЭСКР
        For iARJ = 0 To UBound(aFileName) - 1
            sFileName = aFileName(iARJ)
            sFileNameUKEP = aFileNamePKEI(iARJ)
            ' A message removed after the scan aborts the whole run, whereas a missing UKEP file
            ' below only warns and the message is archived without it.
            If Not File.Exists(Me.TbFilePathToEM.Text.Trim() & "\" & sFileName) Then
                Beep()
                MsgBox("Не найден файл " & sFileName & vbCrLf & "в каталоге " & Me.TbFilePathToEM.Text.Trim & "." & vbCrLf & "Архивный файл не сформирован.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                LbToolBar.Text = OldTextToolBar
                Cursor.Current = Cursors.Default
                Print(iNFileProtokol, "Не найден файл " & sFileName & " в каталоге " & Me.TbFilePathToEM.Text.Trim & ". Архивный файл не сформирован." & vbCrLf)
                Exit Function
            End If
            ' Проверим наличие файла УКЭП
            sFileUKEPtoARC = True
            ' sFileUKEPtoARC decides whether the signature file is copied; it is False both when
            ' none was found at scan time and when it has disappeared since.
            If sFileNameUKEP.Trim.Length > 0 Then
                If Not File.Exists(Me.TbFilePathToEM.Text.Trim() & "\" & sFileNameUKEP) Then
                    sFileUKEPtoARC = False
                    MsgBox("Не найден файл УКЭП для электронного сообщения " & sFileNameUKEP, MsgBoxStyle.Information, "Предупреждающее сообщение")
                    Print(iNFileProtokol, "Не найден файл " & sFileNameUKEP & " в каталоге " & Me.TbFilePathToEM.Text.Trim & vbCrLf)
                End If
            Else
                sFileUKEPtoARC = False
            End If

            iAllCurFile += 1
            ' A new temporary folder is made at the first file of every batch, because the
            ' previous batch's folder is deleted after archiving; an empty path from
            ' CreateTempFolder is treated as failure.
            If iAllCurFile = 1 Then
                'Откроем наименование временного подкаталога
                oGuid = Guid.NewGuid()
                sGUIDDirName = oGuid.ToString
                sPathTempFiles = CreateTempFolder(sGUIDDirName)
                If sPathTempFiles.Length = 0 Then
                    Beep()
                    MsgBox("Ошибка создания подкаталога" & vbCrLf & sGUIDDirName & vbCrLf & "в каталоге временных файлов." & vbCrLf & "Архивный файл не сформирован.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    LbToolBar.Text = OldTextToolBar
                    Cursor.Current = Cursors.Default
                    Print(iNFileProtokol, "Ошибка создания подкаталога " & sGUIDDirName & " в каталоге временных файлов. Архивный файл не сформирован." & vbCrLf)
                    Exit Function
                End If
            End If
            ' скопируем файл во временный каталог
            Try
                ' Overwrite is allowed so a file of the same name already in the temporary folder
                ' does not stop the copy.
                File.Copy(Me.TbFilePathToEM.Text.Trim() & "\" & sFileName, sPathTempFiles & "\" & sFileName, True)
            Catch ex As Exception
                Beep()
                MsgBox("Ошибка копирования файла " & sFileName & vbCrLf & "из каталога " & vbCrLf & Me.TbFilePathToEM.Text.Trim() & vbCrLf & "в каталог " & vbCrLf & sPathTempFiles & vbCrLf & "Архивный файл не сформирован.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                LbToolBar.Text = OldTextToolBar
                Cursor.Current = Cursors.Default
                Print(iNFileProtokol, "Ошибка копирования файла " & sFileName & " из каталога " & Me.TbFilePathToEM.Text.Trim() & _
                                    " в каталог " & sPathTempFiles & ". Архивный файл не сформирован." & vbCrLf)
                Exit Function
            End Try
            ' (Номер пачки открытого архивного файла, имя файла ЭСКР, имя архивного файла УКЭП)
            Print(iNFileProtokol, (iARJ + 1).ToString.PadLeft(8) & _
                                  "   " & sFileName & "          " & Me.MakeARJFileName(iNumPackCur) & vbCrLf)
            ' скопируем файл УКЭП во временный каталог
            If sFileUKEPtoARC Then
                Try
                    File.Copy(Me.TbFilePathToEM.Text.Trim() & "\" & sFileNameUKEP, sPathTempFiles & "\" & sFileNameUKEP, True)
                Catch ex As Exception
                    Beep()
                    MsgBox("Ошибка копирования файла " & sFileNameUKEP & vbCrLf & "из каталога " & vbCrLf & Me.TbFilePathToEM.Text.Trim() & vbCrLf & "в каталог " & vbCrLf & sPathTempFiles & vbCrLf & "Архивный файл не сформирован.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    LbToolBar.Text = OldTextToolBar
                    Cursor.Current = Cursors.Default
                    Print(iNFileProtokol, "Ошибка копирования файла " & sFileNameUKEP & " из каталога " & Me.TbFilePathToEM.Text.Trim() & _
                                        " в каталог " & sPathTempFiles & ". Архивный файл не сформирован." & vbCrLf)
                    Exit Function
                End Try
            End If
            ' A batch closes when it reaches intPartCount files or at the last selected file; with
            ' 1000 per batch, positions 1000 and 2000 close full archives and the last file closes
            ' whatever remains.
            If iAllCurFile = Me.intPartCount Or iARJ = UBound(aFileName) - 1 Then
                ' Сформируем архивный файл
                sNameFileARJ = Me.MakeARJFileName(iNumPackCur)
                sFullPathFileARJ = sFullPathToARJ.Trim() & "\" & sNameFileARJ
                ' An existing archive of the same name is deleted before packing; if it cannot be
                ' deleted the run stops.
                If File.Exists(sFullPathFileARJ) Then
                    Try
                        Kill(sFullPathFileARJ)
                    Catch ex As Exception
                        Beep()
                        MsgBox("Ошибка удаления существующего архивного файла " & vbCrLf & sNameFileARJ & vbCrLf & "из каталога " & vbCrLf & sFullPathToARJ.Trim() & vbCrLf & "Архивный файл не сформирован." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        LbToolBar.Text = OldTextToolBar
                        Cursor.Current = Cursors.Default
                        Print(iNFileProtokol, "Ошибка удаления существующего архивного файла " & sNameFileARJ & " из каталога " & sFullPathToARJ.Trim() & ". Архивный файл не сформирован." & vbCrLf)
                        Exit Function
                    End Try
                End If
                ' Добавим файлы в архивный файл
                If Not AddFolderToArjArchive(sFullPathFileARJ, sPathTempFiles, 0, "*.*", 0, Nothing, 0, True) Then
                    Beep()
                    MsgBox("Ошибка добавления файлов в архив " & vbCrLf & sFullPathFileARJ & vbCrLf & "Архивный файл не сформирован.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    LbToolBar.Text = OldTextToolBar
                    Cursor.Current = Cursors.Default
                    Print(iNFileProtokol, "Ошибка добавления файлов в архив " & sFullPathFileARJ & "." & " Архивный файл не сформирован." & vbCrLf)
                    Exit Function
                End If
                ' Grows the array by one and writes into the former spare slot, so the spare slot
                ' stays at the end.
                ReDim Preserve aNameFileArc(UBound(aNameFileArc) + 1)
                aNameFileArc(UBound(aNameFileArc) - 1) = sNameFileARJ
                ' Failure to delete the temporary folder is ignored, since the archive is already
                ' complete.
                Try
                    My.Computer.FileSystem.DeleteDirectory(sPathTempFiles, FileIO.DeleteDirectoryOption.DeleteAllContents)
                Catch ex As Exception
                End Try
                iAllCurFile = 0
                ' After the loop, iNumPackCur minus the starting number is the count of archives
                ' written; start 3 and three batches leave 6, giving 3 for the footer.
                iNumPackCur += 1
                LbToolBar.Text = "Проверено и добавлено в архив " & (iARJ + 1).ToString & " из " & UBound(aFileName).ToString & " выбранных ЭСКР ..."
                Application.DoEvents()
            End If
        Next iARJ

        ' The footer gets the number of selected files, all of which were archived once the loop
        ' finished, and the archive count.
        Call MakeFootProtokol(sNameFileProtokol, iNFileProtokol, UBound(aFileName), iNumPackCur - intNumPackStart)

        LbToolBar.Text = OldTextToolBar
        Cursor.Current = Cursors.Default

        MakeFileARJ = True
    End Function

    ''' <summary>
    ''' Validates the form top to bottom and stops at the first failing rule, showing a message and
    ''' focusing the offending control, then counts ticked rows. Returns True only when every field
    ''' passes, at least one row is ticked, and the user confirms both optional warnings: more rows
    ''' than fit in one archive, and ticked rows without a UKEP file.
    ''' </summary>
    Private Function Check() As Boolean
        ' Установим признак УМОЛЧАНИЮ Ошибка формата
        Check = False
        Dim i = 0
        Dim iCountSelectPS As Integer = 0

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
        ElseIf FormatDateForEqual(tbDATE_F.Text.Trim) < FormatDateForEqual("01.03.2018") Then
            Beep()
            MsgBox("Дата формирования файла не должна быть ранее даты вступления в силу Указания 181-У.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_F.Focus()
        ElseIf tbDATE_O.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата отправления файла.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_O.Focus()
        ElseIf FormatDateForEqual(tbDATE_F.Text.Trim) > FormatDateForEqual(tbDATE_O.Text.Trim) Then
            Beep()
            MsgBox("Дата отправления файла не должна быть ранее даты формирования.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_O.Focus()
        ElseIf cmbFIO.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует ФИО ответственного лица.", MsgBoxStyle.Exclamation, Me.Text)
            cmbFIO.Focus()
        ElseIf tbDOLGNOST.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Должность ответственного лица.", MsgBoxStyle.Exclamation, Me.Text)
            tbDOLGNOST.Focus()
        ElseIf tbTELEFON.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Контактный телефон ответственного лица.", MsgBoxStyle.Exclamation, Me.Text)
            tbTELEFON.Focus()
        ElseIf tbFileName.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Имя архивного файла.", MsgBoxStyle.Exclamation, Me.Text)
            tbFileName.Focus()
        ElseIf TbFilePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к архивному файлу.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowser.Focus()
        ElseIf Not Directory.Exists(TbFilePath.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к архивному файлу.", MsgBoxStyle.Exclamation, Me.Text)
            TbFilePath.Focus()
        ElseIf (chkNewDirectory.Checked AndAlso tbNewDirectory.Text.Trim.Length = 0) Then
            Beep()
            MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Me.Text)
            tbNewDirectory.Focus()
        ElseIf TbFilePathToEM.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к каталогу с электронными сообщениями.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowserEM.Focus()
        ElseIf Not Directory.Exists(TbFilePathToEM.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с электронными сообщениями.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowserEM.Focus()
        Else
            ' Counts ticked rows into both the local counter and intCountSelectPS, which
            ' MakeDetailsARJ later shows as the total in its progress text.
            For i = 0 To DSXml.Tables(0).Rows.Count - 1
                If DSXml.Tables(ts.MappingName.Trim.ToString).Rows(i).Item("SELECT_FLAG") = True Then iCountSelectPS += 1
            Next i
            intCountSelectPS = iCountSelectPS
            If iCountSelectPS = 0 Then
                Beep()
                MsgBox("В списке не выбрано ни одно ЭСКР.", MsgBoxStyle.Exclamation, Me.Text)
                GridDoc.Focus()
            Else
                ' Going over intPartCount only needs confirmation, because MakeFileARJ splits the
                ' selection into several archives; Cancel returns focus to the file number.
                If iCountSelectPS > intPartCount Then
                    Beep()
                    If MsgBox("Всего выбрано " & iCountSelectPS.ToString & " электронных сообщений." & vbCrLf _
                       & vbCrLf & "Будет сформировано несколько архивных файлов, содержащих не более " & intPartCount.ToString & " электроннных сообщений в каждом архивном файле." & vbCrLf & vbCrLf _
                       & "Продолжить выполнение операции ?" & vbCrLf, MsgBoxStyle.Question + MsgBoxStyle.OkCancel, Me.Text) = vbCancel Then
                        tbNUM_F.Focus()
                        Check = False
                        Exit Function
                    End If
                End If
                ' Reuses the counter for ticked rows whose PR_UKEP is non-empty, that is rows
                ' where FillGrid_PS found a signature file and stored an asterisk; fewer than all
                ' ticked rows triggers a confirmation.
                iCountSelectPS = 0
                For i = 0 To DSXml.Tables(0).Rows.Count - 1
                    If DSXml.Tables(0).Rows(i).Item("SELECT_FLAG") = True AndAlso DSXml.Tables(0).Rows(i).Item("PR_UKEP").ToString.Trim.Length > 0 Then iCountSelectPS += 1
                Next i
                If iCountSelectPS < intCountSelectPS Then
                    Beep()
                    If MsgBox("Не все выбранные для архивации ЭСКР подписаны УКЭП." & vbCrLf _
                              & vbCrLf & "Продолжить выполнение операции ?" & vbCrLf, MsgBoxStyle.Question + MsgBoxStyle.OkCancel, Me.Text) = vbCancel Then
                        Check = False
                        Exit Function
                    End If
                End If
                Check = True
            End If
        End If
    End Function

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds DSXml from the files in strDirPath and binds it to GridDoc with its column styles.
    ''' Every accepted file becomes one ticked row, so a rescan discards earlier ticks. An empty
    ''' path clears the grid and returns early; otherwise the selection and build buttons are
    ''' enabled only when at least one file was found, and the build button stays disabled for audit
    ''' users.
    ''' </summary>
    Public Sub FillGrid_PS(ByVal strDirPath As String)
        Dim i As Integer
        Dim oDirInfo As DirectoryInfo
        Dim oFileInfo As FileInfo
        Dim WorkTable As New DataTable("FILE_INFO")
        Dim WorkColumn As DataColumn
        Dim WorkRow As DataRow
        Dim ColumnName As String = ""

        ' Если уже делалась, то удаляем 
        DSXml.Dispose()
        DSXml = New DataSet
        LbCount.Text = ""
        GridDocCount = 0
        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False

        If strDirPath.Trim.Length > 0 Then
            ' создали колонку признак выбора документа в пакет на формирование 
            WorkColumn = New DataColumn
            WorkColumn.DataType = System.Type.GetType("System.Boolean")
            WorkColumn.ColumnName = "SELECT_FLAG"
            WorkColumn.AutoIncrement = False
            WorkColumn.Caption = "SELECT_FLAG"
            WorkColumn.ReadOnly = False
            WorkColumn.Unique = False
            ' добавили в коллекцию колонок таблицы
            WorkTable.Columns.Add(WorkColumn)

            ' создали колонку номер УК 
            WorkColumn = New DataColumn
            WorkColumn.DataType = System.Type.GetType("System.String")
            WorkColumn.ColumnName = "N_PS"
            WorkColumn.AutoIncrement = False
            WorkColumn.Caption = "N_PS"
            WorkColumn.ReadOnly = True
            ' N_PS is unique, so two files that yield the same number make Rows.Add throw a
            ' ConstraintException and the scan stops.
            WorkColumn.Unique = True
            ' добавили в коллекцию колонок таблицы 
            WorkTable.Columns.Add(WorkColumn)

            ' добавили колонку FileName
            WorkColumn = New DataColumn
            WorkColumn.DataType = System.Type.GetType("System.String")
            WorkColumn.ColumnName = "FileName"
            WorkColumn.AutoIncrement = False
            WorkColumn.Caption = "FileName"
            WorkColumn.ReadOnly = False
            WorkColumn.Unique = False
            ' добавили в коллекцию колонок таблицы
            WorkTable.Columns.Add(WorkColumn)

            ' добавили колонку Дата и время создания файла FileCreationTime
            WorkColumn = New DataColumn
            WorkColumn.DataType = System.Type.GetType("System.DateTime")
            WorkColumn.ColumnName = "FileCreationTime"
            WorkColumn.AutoIncrement = False
            WorkColumn.Caption = "FileCreationTime"
            WorkColumn.ReadOnly = False
            WorkColumn.Unique = False
            ' добавили в коллекцию колонок таблицы
            WorkTable.Columns.Add(WorkColumn)

            ' добавили колонку Дата и время изменения файла FileLastWriteTime
            WorkColumn = New DataColumn
            WorkColumn.DataType = System.Type.GetType("System.DateTime")
            WorkColumn.ColumnName = "FileLastWriteTime"
            WorkColumn.AutoIncrement = False
            WorkColumn.Caption = "FileLastWriteTime"
            WorkColumn.ReadOnly = False
            WorkColumn.Unique = False
            ' добавили в коллекцию колонок таблицы
            WorkTable.Columns.Add(WorkColumn)

            ' добавили колонку Размер FileLegth
            WorkColumn = New DataColumn
            WorkColumn.DataType = System.Type.GetType("System.Int64")
            WorkColumn.ColumnName = "FileLegth"
            WorkColumn.AutoIncrement = False
            WorkColumn.Caption = "FileLegth"
            WorkColumn.ReadOnly = False
            WorkColumn.Unique = False
            ' добавили в коллекцию колонок таблицы
            WorkTable.Columns.Add(WorkColumn)

            ' добавили колонку признак подписано УКЭП PR_UKEP
            WorkColumn = New DataColumn
            WorkColumn.DataType = System.Type.GetType("System.String")
            WorkColumn.ColumnName = "PR_UKEP"
            WorkColumn.AutoIncrement = False
            WorkColumn.Caption = "PR_UKEP"
            ' PR_UKEP holds an asterisk when a signature file was found and an empty string
            ' otherwise.
            WorkColumn.ReadOnly = True
            WorkColumn.Unique = False
            ' добавили в коллекцию колонок таблицы
            WorkTable.Columns.Add(WorkColumn)

            ' добавили колонку FileNameUKEP
            WorkColumn = New DataColumn
            ' FileNameUKEP gets no column style below, so it stays hidden in the grid while
            ' MakeFileARJ still reads it.
            WorkColumn.DataType = System.Type.GetType("System.String")
            WorkColumn.ColumnName = "FileNameUKEP"
            WorkColumn.AutoIncrement = False
            WorkColumn.Caption = "FileNameUKEP"
            WorkColumn.ReadOnly = False
            WorkColumn.Unique = False
            ' добавили в коллекцию колонок таблицы
            WorkTable.Columns.Add(WorkColumn)

            DSXml.Tables.Add(WorkTable)

            ' --------------------------------------------------------------------
            oDirInfo = New DirectoryInfo(strDirPath)
            Dim iCountFile As Integer = -1
            Dim sNumberUK As String = ""
            For Each oFileInfo In oDirInfo.GetFiles()
                ' Accepts only names of exactly 38 characters that start with PS but not PSKR or
                ' PSEI, have 5 or 6 at index 21 and end in .xml in any letter case; everything
                ' else in the directory, including the signature files and .arj archives, is
                ' ignored.
                If oFileInfo.Name.ToString.Trim.Length = 38 AndAlso _
                           ((oFileInfo.Name.ToString.Trim.Substring(0, 2)) = "PS" And _
                           (oFileInfo.Name.ToString.Trim.Substring(21, 1) = "5" Or oFileInfo.Name.ToString.Trim.Substring(21, 1) = "6") And _
                           (oFileInfo.Name.ToString.Trim.Substring(0, 4)) <> "PSKR" And _
                           (oFileInfo.Name.ToString.Trim.Substring(0, 4)) <> "PSEI" And _
                           (oFileInfo.Name.ToString.Trim.Substring(0, 4)) <> "DCEI" And _
                           (oFileInfo.Name.ToString.Trim.Substring(0, 4)) <> "DCKR" And _
                            oFileInfo.Name.ToString.Trim.Substring(34, 4).ToUpper = ".xml".ToUpper) Then

                    ' An exactly upper-case .XML extension is renamed on disk to .xml, and the row
                    ' below takes the name after the move; other mixed-case extensions are kept as
                    ' found.
                    If oFileInfo.Name.ToString.Trim.Substring(34, 4) = ".XML" Then
                        oFileInfo.MoveTo(strDirPath & "\" & oFileInfo.Name.Substring(0, 34) & ".xml")
                    End If
                    iCountFile += 1

                    WorkRow = WorkTable.NewRow
                    ' Every new row starts ticked.
                    WorkRow.Item("SELECT_FLAG") = True

                    ' Builds the number from fixed slices of the name: 8 characters from index 2,
                    ' 4 from 11, 4 from 16, and single characters at 21 and 23, joined by slashes;
                    ' a name beginning PS12345678_1234_0001_5_1 gives 12345678/1234/0001/5/1.
                    sNumberUK = oFileInfo.Name.ToString.Trim.Substring(2, 8) & "/" & _
                                oFileInfo.Name.ToString.Trim.Substring(11, 4) & "/" & _
                                oFileInfo.Name.ToString.Trim.Substring(16, 4) & "/" & _
                                oFileInfo.Name.ToString.Trim.Substring(21, 1) & "/" & _
                                oFileInfo.Name.ToString.Trim.Substring(23, 1)
                    WorkRow.Item("N_PS") = sNumberUK

                    WorkRow.Item("FileName") = oFileInfo.Name.ToString.Trim

                    ' Creation times before 2011 are replaced by the last write time;
                    ' MakeDetailsARJ applies the same rule when it sends the date to the database.
                    If Year(oFileInfo.CreationTime) >= 2011 Then
                        WorkRow.Item("FileCreationTime") = oFileInfo.CreationTime
                    Else
                        WorkRow.Item("FileCreationTime") = oFileInfo.LastWriteTime
                    End If
                    WorkRow.Item("FileLastWriteTime") = oFileInfo.LastWriteTime
                    WorkRow.Item("FileLegth") = oFileInfo.Length
                    Dim FileUKEP As String = ""
                    ' CheckExistUKEP fills FileUKEP by reference, so the hidden column receives
                    ' the signature file name or stays empty when none matches.
                    WorkRow.Item("PR_UKEP") = IIf(CheckExistUKEP(oDirInfo, oFileInfo, FileUKEP) = True, "*", "")
                    WorkRow.Item("FileNameUKEP") = FileUKEP
                    WorkTable.Rows.Add(WorkRow)

                End If
            Next
            ' --------------------------------------------------------------------
            ' Устанавливаем связывание с таблицей том - объект
            GridDoc.TableStyles.Clear()
            GridDoc.DataSource = DSXml.Tables(0)
            tsColumnsCount = 0
            '    Настроим по умолчанию
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True          ' Таблица только для чтения
            ts.ColumnHeadersVisible = True
            ts.MappingName = "FILE_INFO"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19          ' Высота строки
            GridDocCount = DSXml.Tables(0).Rows.Count
            ' Shows position / total; with an empty table the position reads 0.
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString()

            ' ~~~~~~~~~~~~~~~~~~~ Настроим колонки грида  и стиль таблицы ~~~~~~~~~~~~~~~~~~
            Dim TextBoxColumnStyle As DataGridTextBoxColumn
            Dim CheckBoxColumnStyle As DataGridBoolColumn
            ' A pair of style objects is created for each table column and only the one matching
            ' the column is added; a column not named in the Select Case gets no style and is
            ' hidden.
            For i = 0 To DSXml.Tables(0).Columns.Count - 1
                ' создаем колонки 
                TextBoxColumnStyle = New DataGridTextBoxColumn
                CheckBoxColumnStyle = New DataGridBoolColumn

                '    Режим ReadOnly
                TextBoxColumnStyle.ReadOnly = True
                TextBoxColumnStyle.NullText = ""        ' чтобы не отображалось (Null)
                TextBoxColumnStyle.Alignment = Windows.Forms.HorizontalAlignment.Left

                '    Режим ReadOnly (если только надо )
                CheckBoxColumnStyle.ReadOnly = False
                CheckBoxColumnStyle.NullText = ""        ' чтобы не отображалось (Null)
                CheckBoxColumnStyle.Alignment = Windows.Forms.HorizontalAlignment.Center
                CheckBoxColumnStyle.AllowNull = False

                ColumnName = DSXml.Tables(0).Columns(i).ColumnName.Trim

                Select Case ColumnName
                    ' Признак выделения документа в пaкет формирования 
                    Case "SELECT_FLAG"
                        CheckBoxColumnStyle.HeaderText = "Включить" & vbCrLf & _
                                                         "в архивный" & vbCrLf & _
                                                         "файл"
                        CheckBoxColumnStyle.MappingName = "SELECT_FLAG"
                        CheckBoxColumnStyle.Width = 80
                        '--------------------- Вставили колонку в таблицу стилей --------
                        ts.GridColumnStyles.Add(CheckBoxColumnStyle)
                        tsColumnsCount += 1
                        ' --------------------- Номер УК ---------------
                    Case "N_PS"
                        TextBoxColumnStyle.HeaderText = "Номер" & vbCrLf & _
                                                        "УК"
                        TextBoxColumnStyle.MappingName = "N_PS"
                        TextBoxColumnStyle.Width = 140
                        TextBoxColumnStyle.Alignment = Windows.Forms.HorizontalAlignment.Left
                        '--------------------- Вставили колонку в таблицу стилей --------
                        ts.GridColumnStyles.Add(TextBoxColumnStyle)
                        tsColumnsCount += 1

                        ' -------- Имя файла
                    Case "FileName"
                        TextBoxColumnStyle.HeaderText = "Имя" & vbCrLf & _
                                                        "файла" & vbCrLf & _
                                                        "ЭСКР"
                        TextBoxColumnStyle.MappingName = "FileName"
                        TextBoxColumnStyle.Width = 240
                        TextBoxColumnStyle.Alignment = Windows.Forms.HorizontalAlignment.Left
                        '--------------------- Вставили колонку в таблицу стилей --------
                        ts.GridColumnStyles.Add(TextBoxColumnStyle)
                        tsColumnsCount += 1

                        ' Дата и время создания
                    Case "FileCreationTime"
                        TextBoxColumnStyle.HeaderText = "Дата и время" & vbCrLf & _
                                                        "создания" & vbCrLf & _
                                                        "файла ЭСКР"
                        TextBoxColumnStyle.MappingName = "FileCreationTime"
                        TextBoxColumnStyle.Width = 120
                        TextBoxColumnStyle.Alignment = Windows.Forms.HorizontalAlignment.Center
                        TextBoxColumnStyle.Format = "dd.MM.yyyy HH:mm:ss"
                        '--------------------- Вставили колонку в таблицу стилей --------
                        ts.GridColumnStyles.Add(TextBoxColumnStyle)
                        tsColumnsCount += 1

                        ' -------- Дата и время изменения файла
                    Case "FileLastWriteTime"
                        TextBoxColumnStyle.HeaderText = "Дата и время" & vbCrLf & _
                                                        "изменения" & vbCrLf & _
                                                        "файла ЭСКР"
                        TextBoxColumnStyle.MappingName = "FileLastWriteTime"
                        TextBoxColumnStyle.Width = 120
                        TextBoxColumnStyle.Alignment = Windows.Forms.HorizontalAlignment.Center
                        TextBoxColumnStyle.Format = "dd.MM.yyyy HH:mm:ss"
                        '--------------------- Вставили колонку в таблицу стилей --------
                        ts.GridColumnStyles.Add(TextBoxColumnStyle)
                        tsColumnsCount += 1

                        ' ------------- Размер
                    Case "FileLegth"
                        TextBoxColumnStyle.HeaderText = "Размер" & vbCrLf & _
                                                        "файла" & vbCrLf & _
                                                        "ЭСКР"
                        TextBoxColumnStyle.MappingName = "FileLegth"
                        TextBoxColumnStyle.Width = 120
                        TextBoxColumnStyle.Alignment = Windows.Forms.HorizontalAlignment.Center
                        TextBoxColumnStyle.Format = "N0"

                        '--------------------- Вставили колонку в таблицу стилей --------
                        ts.GridColumnStyles.Add(TextBoxColumnStyle)
                        tsColumnsCount += 1

                        ' ------------- Признак наличия УКЭП
                    Case "PR_UKEP"
                        TextBoxColumnStyle.HeaderText = "Признак" & vbCrLf & _
                                                        "наличия" & vbCrLf & _
                                                        "УКЭП"
                        TextBoxColumnStyle.MappingName = "PR_UKEP"
                        TextBoxColumnStyle.Width = 150
                        TextBoxColumnStyle.Alignment = Windows.Forms.HorizontalAlignment.Center

                        '--------------------- Вставили колонку в таблицу стилей --------
                        ts.GridColumnStyles.Add(TextBoxColumnStyle)
                        tsColumnsCount += 1

                End Select
                ' ~~~~~~~~~~~~~~~~~~~~~~~  Настроили колонку грида  и стиль таблицы ~~~~~~~~~~~~~

            Next i
            ' --------- Закрепили правила отображения за таблицей стилей ----------
            GridDoc.TableStyles.Clear()
            ' ts is added only after its column styles are complete and the table is bound; its
            ' MappingName FILE_INFO ties it to that table.
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()

        Else
            ' With no directory the grid is unbound; the build button keeps its previous state.
            GridDocCount = 0
            GridDoc.DataSource = Nothing
            Exit Sub
        End If

        If DSXml.Tables(0).Rows.Count > 0 Then
            btnSelectAll.Enabled = True
            btnUnSelectAll.Enabled = True
            btnMakeFile.Enabled = True
        Else
            btnSelectAll.Enabled = False
            btnUnSelectAll.Enabled = False
            btnMakeFile.Enabled = False
        End If
        ' Audit users can browse and tick but never build.
        If BCCAS.Current.User.IsAUDIT Then btnMakeFile.Enabled = False
    End Sub

    ''' <summary>
    ''' Searches the directory for the signature file of message aFileES and returns its name
    ''' through FileUKEP. A candidate must share the part of the name before the first dot, differ
    ''' from the message in everything after that dot, end with a dot and gExpUKEP in any case, and
    ''' contain .xml. or .XML.; for a message X.xml, the name X.xml. followed by gExpUKEP matches.
    ''' The first match in GetFiles order wins, and each call lists the whole directory again.
    ''' </summary>
    Private Function CheckExistUKEP(ByVal arrFiles As DirectoryInfo, _
                                    ByVal aFileES As FileInfo, _
                                    ByRef FileUKEP As String) As Boolean


        Dim arrFile As FileInfo

        For Each arrFile In arrFiles.GetFiles()
            ' Names without a dot are skipped because the Remove calls below need a dot position.
            If arrFile.Name.IndexOf(".") < 0 Then Continue For
            If arrFile.Name.Remove(arrFile.Name.IndexOf("."), arrFile.Name.Length - arrFile.Name.IndexOf(".")) = aFileES.Name.Remove(aFileES.Name.IndexOf("."), aFileES.Name.Length - aFileES.Name.IndexOf(".")) And _
               arrFile.Name.Remove(0, arrFile.Name.IndexOf(".")) <> aFileES.Extension And _
               arrFile.Name.Remove(0, arrFile.Name.LastIndexOf(".")).ToUpper = "." & gExpUKEP.ToUpper And _
               (arrFile.Name.IndexOf(".xml.") > 0 Or arrFile.Name.IndexOf(".XML.") > 0) Then
                FileUKEP = arrFile.Name
                Return True
            End If
        Next arrFile
        Return False

    End Function

    ''' <summary>
    ''' Keeps the position label in step with the current row.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(sender As Object, e As EventArgs) Handles GridDoc.CurrentCellChanged
        ' Откорректируем номер текущей строки 
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString()
    End Sub

    ' корректно отработаем выбор и снимание отметки в строке (ПО КОЛОНКЕ)
    Private Sub GridDoc_Click(sender As Object, e As EventArgs) Handles GridDoc.Click
        ' The grid's table style is read-only, so ticking happens here: a click on column 0 of a
        ' data row flips its tick, while clicks on headers, which give a negative row, or on other
        ' columns do nothing.
        Dim MyHitTest As System.Windows.Forms.DataGrid.HitTestInfo
        Dim MyLocation As Point

        ' определим положение точки клика относительно объекта грида GridDoc
        MyLocation = GridDoc.PointToClient(MousePosition)

        ' определим, по какой точке кликнули: по ячейке, по хедеру или мимо
        MyHitTest = GridDoc.HitTest(MyLocation)

        '    Если строка >= 0 и клик сделан по ячейке (ColumnIndex = 0)
        If MyHitTest.Row >= 0 And MyHitTest.Column = 0 Then
            ' установим значение в чекбоксе
            GridDoc(MyHitTest.Row, 0) = Not CBool(GridDoc(MyHitTest.Row, 0))
        End If

    End Sub

    ''' <summary>
    ''' Inserts one detail row for a message under header FILE_ID through U4512_ESKR_DETAILS_INSERT
    ''' and returns True only when the procedure reports RC 0. Text arguments have single quotes
    ''' doubled before being embedded; numeric ones and the FormatDateForSQL3 date literals go in as
    ''' given. RC 10 shows an error, other non-zero codes return False silently, and an exception
    ''' shows the two formatted dates and the full exception text.
    ''' </summary>
    Private Function ARJ_DETAILS_INSERT(ByVal sFILE_ID As String, _
                                        ByVal sRESIDENT_ID As String, _
                                        ByVal sPS_ID As String, _
                                        ByVal sN_PS As String, _
                                        ByVal sD_ES As String, _
                                        ByVal sD_ES_LAST_WRITE As String, _
                                        ByVal sSIZE_ES As String, _
                                        ByVal sND As String) As Boolean
        ' Добавление строки в таблицу U4512_ESKR_DETAILS
        Dim myDataSet As New DataSet
        Dim RC As Integer

        Try
            ARJ_DETAILS_INSERT = False
            Dim MyDataAdapter As New SqlDataAdapter("EXECUTE U4512_ESKR_DETAILS_INSERT @BANK_ID" & vbTab & "        = " & _
                                                    gBANK_ID.ToString() & ", @FILE_ID          = " & sFILE_ID & _
                                                    ", @RESIDENT_ID      = " & sRESIDENT_ID & _
                                                    ",  @PS_ID            = " & sPS_ID & _
                                                    ",  @N_PC             = '" & sN_PS.Replace("'", "''") & "'" & _
                                                    ",  @D_ES             = " & FormatDateForSQL3(sD_ES) & _
                                                    ",  @D_ES_LAST_WRITE  = " & FormatDateForSQL3(sD_ES_LAST_WRITE) & _
                                                    ",  @SIZE_ES          = " & sSIZE_ES & _
                                                    ",  @ND               = '" & sND.Replace("'", "''") & "'" & _
                                                    ",  @RC               = 0", gConString)
            MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            MyDataAdapter.Fill(myDataSet)
            RC = CType(myDataSet.Tables(0).Rows(0).Item("RC"), Integer)
            If RC <> 0 Then
                If RC = 10 Then
                    MsgError("Ошибка при добавлении строки-детализации архивного файла в таблицу U4512_ESKR_DETAILS.", Me.Text)
                End If
            Else
                ARJ_DETAILS_INSERT = True
            End If
        Catch ex As Exception
            MsgBox("D_ES = " & FormatDateForSQL3(sD_ES) & " , sD_ES_LAST_WRITE = " & FormatDateForSQL3(sD_ES_LAST_WRITE))
            MsgError("Ошибка при добавлении строки-детализации архивного файла в таблицу U4512_ESKR_DETAILS." & vbCrLf & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Registers the archives MakeFileARJ just wrote: walks the grid rows in the same order,
    ''' numbers batches from tbNUM_F as MakeFileARJ does, creates one header per batch with
    ''' U4512_ESKR_INSERT and one detail row per message. Returns True only when every ticked row
    ''' was registered. A failed header stops the run; a failed lookup or detail insert deletes the
    ''' current batch's header with DeleteNUM_F and stops, leaving headers of earlier batches in
    ''' place.
    ''' </summary>
    Private Function MakeDetailsARJ(ByVal sFilePath As String, _
                                    ByVal intNFileProtokol As Integer, _
                                    ByVal PathToFiles As String) As Boolean
        Dim i As Integer
        Dim myDataSet As New DataSet
        Dim FILE_ID As Integer, intCurNumFile As Integer = 1                 ' № л/п архивного файла за день
        Dim intCurPartCount As Integer = 0                                   ' № ЭСКР в текущем архивном файле
        Dim allSelectCount As Integer = 0
        Dim RC As Integer
        ' Filled per message by Read_PS_BY_N_PS; this local hides the field of the same name.
        Dim DS_PS As New DataSet

        MakeDetailsARJ = False
        allSelectCount = 0

        ' Starts from the same number MakeFileARJ used for the first archive.
        intCurNumFile = CInt(tbNUM_F.Text.Trim())
        intCurPartCount = 0

        For i = 0 To DSXml.Tables(0).Rows.Count - 1
            If DSXml.Tables(0).Rows(i).Item("SELECT_FLAG") = True Then
                DS_PS.Clear()
                allSelectCount += 1
                intCurPartCount += 1
                ' Перейдём к следующему архивному файлу
                If intCurPartCount = intPartCount + 1 Then
                    intCurPartCount = 1
                    intCurNumFile += 1
                End If
                ' A header is created once, at the first message of each archive, and the FILE_ID
                ' it returns is used for every detail row of that archive.
                If intCurPartCount = 1 Then
                    Try
                        ' The header stores the archive name rebuilt by MakeARJFileName for this
                        ' number, the archive directory, bank and user data and the
                        ' responsible-person fields; REGN and FILB are the same two four-character
                        ' slices of gBankRegNumber at indexes 0 and 5 that appear in the archive
                        ' names.
                        Dim MyDataAdapter As New SqlDataAdapter("EXECUTE U4512_ESKR_INSERT @BANK_ID" & vbTab & "        = " & _
                                                                BCCAS.Current.Bank.ID.ToString() & ", @NUM_F            = " & intCurNumFile.ToString() & _
                                                                ", @DATE_F           = " & FormatDateForSQL(tbDATE_F.Text.Trim()).ToString & _
                                                                ",  @DATE_O           = " & FormatDateForSQL(tbDATE_O.Text.Trim()).ToString & _
                                                                ",  @NAM_BANK         = '" & gBankName.Trim.Replace("'", "''") & "'" & _
                                                                ",  @REGN             = '" & gBankRegNumber.Substring(0, 4) & "'" & _
                                                                ",  @FILB             = '" & gBankRegNumber.Substring(5, 4) & "'" & _
                                                                ",  @FIO              = '" & cmbFIO.Text.Trim.Replace("'", "''") & "'" & _
                                                                ",  @DOLGNOST" & vbTab & "        = '" & tbDOLGNOST.Text.Trim.Replace("'", "''") & "'" & _
                                                                ",  @TELEFON" & vbTab & "        = '" & tbTELEFON.Text.Trim.Replace("'", "''") & "'" & _
                                                                ",  @VERSPO" & vbTab & "        = '" & BCCAS.Current.ProductName.Replace("'", "''") & "'" & _
                                                                ", @ARJFILENAME      = '" & MakeARJFileName(intCurNumFile).Replace("'", "''") & "'" & _
                                                                ",  @ARJFILEPATH      = '" & sFilePath.Trim().Replace("'", "''") & "'" & _
                                                                ",  @UID" & vbTab & "            = " & BCCAS.Current.User.UID.ToString() & _
                                                                ",  @FILE_ID" & vbTab & "        = 0 ,  @RC               = 0", gConString)
                        MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
                        myDataSet.Clear()
                        MyDataAdapter.Fill(myDataSet)
                        RC = CType(myDataSet.Tables(0).Rows(0).Item("RC"), Integer)
                        ' RC 10 and 20 abort with a protocol note, and on 0 the new FILE_ID is
                        ' read; any other code leaves FILE_ID as it was and processing continues.
                        Select Case RC
                            Case 10
                                MsgError("Ошибка при добавлении заголовка архивного файла.", Me.Text)
                                Print(intNFileProtokol, "Ошибка при добавлении заголовка архивного файла " & MakeARJFileName(intCurNumFile) & "." & vbCrLf & "Внимание !" & vbCrLf & "Информация о данном файле будет отсутствовать в Журнале регистрации!" & vbCrLf)
                                Exit Function
                            Case 20
                                MsgError("Ошибка при удалении записей из таблицы U4512_ESKR и таблицы U4512_ESKR_DETAILS.", Me.Text)
                                Print(intNFileProtokol, "Ошибка при удалении записей из таблицы U4512_ESVT и таблицы U4512_ESVT_DETAILS при обработке архивного файла " & MakeARJFileName(intCurNumFile) & "." & vbCrLf & "Внимание !" & vbCrLf & " Информация о данном файле будет отсутствовать в Журнале регистрации!" & vbCrLf)
                                Exit Function
                            Case 0
                                FILE_ID = Convert.ToInt32(myDataSet.Tables(0).Rows(0).Item("FILE_ID"))
                        End Select
                    Catch ex As Exception
                        MsgError("Ошибка при добавлении заголовка архивного файла." & vbCrLf & ex.ToString, Me.Text)
                        Print(intNFileProtokol, "Ошибка при добавлении заголовка архивного файла " & MakeARJFileName(intCurNumFile) & "." & vbCrLf & "Внимание !" & vbCrLf & "Информация о данном файле будет отсутствовать в Журнале регистрации!" & vbCrLf)
                        Exit Function
                    Finally
                        gConString.Close()
                    End Try
                End If

                ' Получим данные по УК
                If Not Read_PS_BY_N_PS(DSXml.Tables(0).Rows(i).Item("N_PS").ToString(), DS_PS) Then
                    Call DeleteNUM_F(FILE_ID.ToString)
                    Print(intNFileProtokol, "Ошибка при считывании информации УК " & DSXml.Tables(0).Rows(i).Item("N_PS").ToString() & _
                                            ". Обработка архивного файла " & MakeARJFileName(intCurNumFile) & "." & vbCrLf & "Внимание !" & _
                                            vbCrLf & "Информация о данном файле будет отсутствовать в Журнале регистрации!" & vbCrLf)
                    Exit Function
                End If

                ' The creation date repeats the 2011 rule from FillGrid_PS, both dates are
                ' formatted dd.MM.yyyy HH:mm:ss for FormatDateForSQL3, and the message file name
                ' is passed as ND.
                If Not ARJ_DETAILS_INSERT(FILE_ID.ToString(), _
                                          DS_PS.Tables(0).Rows(0).Item("RESIDENT_ID").ToString(), _
                                          DS_PS.Tables(0).Rows(0).Item("PS_ID").ToString(), _
                                          DSXml.Tables(0).Rows(i).Item("N_PS").ToString(), _
                                          Format(If((DSXml.Tables(0).Rows(i).Item("FileCreationTime").Year >= 2011), DSXml.Tables(0).Rows(i).Item("FileCreationTime"), DSXml.Tables(0).Rows(i).Item("FileLastWriteTime")), "dd.MM.yyyy HH:mm:ss"), _
                                          Format(DSXml.Tables(0).Rows(i).Item("FileLastWriteTime"), "dd.MM.yyyy HH:mm:ss"), _
                                          DSXml.Tables(0).Rows(i).Item("FileLegth").ToString(), _
                                          DSXml.Tables(0).Rows(i).Item("FileName").ToString()) Then

                    ' Удаление заголовка архивного файла
                    Call DeleteNUM_F(FILE_ID.ToString)
                    Print(intNFileProtokol, "Ошибка при добавлении строки-детализации архивного файла " & MakeARJFileName(intCurNumFile) & "." & vbCrLf & "Внимание !" & vbCrLf & "Информация о данном файле будет отсутствовать в Журнале регистрации!" & vbCrLf)
                    Exit Function
                End If
            End If
            ' The progress text is refreshed on every grid row, ticked or not, while the counter
            ' only grows on ticked rows.
            LbToolBar.Text = "Запись в журнал регистрации архивных файлов: обработано " & allSelectCount.ToString & " из " & intCountSelectPS.ToString & " выбранных для архивирования ЭСКР"
            Application.DoEvents()
        Next i
        LbToolBar.Text = ""
        Application.DoEvents()
        MakeDetailsARJ = True
    End Function

    ''' <summary>
    ''' Shows the name the first archive will get, using placeholders when input is missing: the
    ''' strNFileName default for an empty number and YYYYMMDD unless the date box holds exactly 10
    ''' characters. A number of 7 becomes 007, and a dd.MM.yyyy date is rearranged to year, month,
    ''' day.
    ''' </summary>
    Private Sub SetARJFileName()
        Dim strNFileName As String = "ххх"
        Dim strDDFileName As String = "YYYYMMDD"

        If tbNUM_F.Text.Trim.Length > 0 Then
            strNFileName = tbNUM_F.Text.Trim.PadLeft(3, "0"c)
        End If

        If tbDATE_F.Text.Trim.Length = 10 Then
            strDDFileName = tbDATE_F.Text.Substring(6, 4) & tbDATE_F.Text.Substring(3, 2) & tbDATE_F.Text.Substring(0, 2)
        End If

        ' Same pattern as MakeARJFileName; the two must stay in step, since Check only tests that
        ' this preview is non-empty.
        tbFileName.Text = "PSKR_" & _
                          gBankRegNumber.Substring(0, 4) & "_" & _
                          gBankRegNumber.Substring(5, 4) & "_" & _
                          strDDFileName & "_" & _
                          strNFileName & ".arj"

    End Sub

    ''' <summary>
    ''' Builds the archive name for number intPartCur: PSKR_, the two four-character slices of
    ''' gBankRegNumber at indexes 0 and 5, the formation date rearranged from dd.MM.yyyy to
    ''' yyyyMMdd, and the number padded to three digits. PadLeft never truncates, so 1000 stays four
    ''' digits. It reads tbDATE_F directly, so the box must hold a full 10-character date.
    ''' </summary>
    Private Function MakeARJFileName(intPartCur As Integer) As String
        MakeARJFileName = "PSKR_" & _
                          gBankRegNumber.Substring(0, 4) & "_" & _
                          gBankRegNumber.Substring(5, 4) & "_" & _
                          tbDATE_F.Text.Substring(6, 4) & tbDATE_F.Text.Substring(3, 2) & tbDATE_F.Text.Substring(0, 2) & "_" & _
                          intPartCur.ToString.Trim.PadLeft(3, "0"c) & ".arj"

    End Function

    ''' <summary>
    ''' Called before building and reversed by SetFormEnabled afterwards, so the DoEvents calls
    ''' inside MakeFileARJ and MakeDetailsARJ cannot let the user start another run or change inputs
    ''' mid-run.
    ''' </summary>
    Private Sub SetFormDisabled()
        ' Заблокируем элементы формы
        GbFile.Enabled = False
        GbContent.Enabled = False
        GbOtv.Enabled = False
        btnMakeFile.Enabled = False
        btnJournal.Enabled = False
        btnClose.Enabled = False
        gbEM.Enabled = False
    End Sub

    ''' <summary>
    ''' Reverses SetFormDisabled once the build, rescan and protocol display are done.
    ''' </summary>
    Private Sub SetFormEnabled()
        ' Разблокируем элементы формы
        GbFile.Enabled = True
        GbContent.Enabled = True
        GbOtv.Enabled = True
        btnMakeFile.Enabled = True
        btnJournal.Enabled = True
        btnClose.Enabled = True
        gbEM.Enabled = True
    End Sub

    ''' <summary>
    ''' After the journal dialog closes, the next free number is re-queried and the message
    ''' directory rescanned.
    ''' </summary>
    Private Sub btnJournal_Click(sender As Object, e As EventArgs) Handles btnJournal.Click

        Dim Frm As New Frm4512U_ESKR_JOURNAL
        Frm.ShowDialog()
        tbNUM_F.Text = GetNextFreeNUM_F.ToString()
        Call FillGrid_PS(TbFilePathToEM.Text)

    End Sub

    ''' <summary>
    ''' The dialog starts in the configured default message directory, not the one currently in the
    ''' box; choosing a folder sets the box and rescans the grid.
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(sender As Object, e As EventArgs) Handles BtnFolderBrowserEM.Click
        Dim OyFolder As String = gPathToESK4512U_KA_Secret.Trim()

        If OyFolder.Length > 0 Then
            If OyFolder.Substring(OyFolder.Length - 1, 1) = "\" Then
                OyFolder = OyFolder.Substring(0, OyFolder.Length - 1)
            End If
            Try
                ' Dir returns a non-empty string only for an existing path, so a stale default is
                ' not preselected; errors from Dir are ignored.
                If Dir(OyFolder, vbDirectory).Trim.Length <> 0 Then FolderBrowserDialog1.SelectedPath = OyFolder
            Catch ex As Exception
            End Try
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK AndAlso FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
            TbFilePathToEM.Text = FolderBrowserDialog1.SelectedPath
            Call FillGrid_PS(TbFilePathToEM.Text)
        End If

        ' Очищаем ресурсы, занимаемые элементом управления FolderBrowserDialog   
        FolderBrowserDialog1.Dispose()

    End Sub

    ''' <summary>
    ''' Starts from the path in the box; choosing a folder only updates the box, and Check verifies
    ''' it later.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(sender As Object, e As EventArgs) Handles BtnFolderBrowser.Click

        Dim OyFolder As String = TbFilePath.Text.Trim

        If OyFolder.Length > 0 Then
            If OyFolder.Substring(OyFolder.Length - 1, 1) = "\" Then
                OyFolder = OyFolder.Substring(0, OyFolder.Length - 1)
            End If
            Try
                If Dir(OyFolder, vbDirectory).Trim.Length <> 0 Then FolderBrowserDialog1.SelectedPath = OyFolder
            Catch ex As Exception
            End Try
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK AndAlso FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
            TbFilePath.Text = FolderBrowserDialog1.SelectedPath
        End If

        ' Очищаем ресурсы, занимаемые элементом управления FolderBrowserDialog   
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Input is filtered first, then the archive name preview is rebuilt on every change.
    ''' </summary>
    Private Sub tbNUM_f_TextChanged(sender As Object, e As EventArgs) Handles tbNUM_F.TextChanged
        Call FiltrInputNumber(tbNUM_F)
        Call SetARJFileName()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order instead of being typed.
    ''' </summary>
    Private Sub TxtNUM_Z_KeyDown(sender As Object, e As KeyEventArgs) Handles tbNUM_F.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub TxtDATE_Z_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDATE_F.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbFIO_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbFIO.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub TxtDOLGNOST_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDOLGNOST.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the phone field sends focus back to the file number rather than to the next
    ''' control.
    ''' </summary>
    Private Sub txtTELEFON_KeyDown(sender As Object, e As KeyEventArgs) Handles tbTELEFON.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            tbNUM_F.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The date is formatted by FormatInputDate before the preview name is rebuilt from its slices.
    ''' </summary>
    Private Sub TxtDATE_Z_LostFocus(sender As Object, e As EventArgs) Handles tbDATE_F.LostFocus
        Call FormatInputDate(tbDATE_F, True)
        Call SetARJFileName()
    End Sub

    Private Sub TxtDATE_Z_TextChanged(sender As Object, e As EventArgs) Handles tbDATE_F.TextChanged
        Call FiltrInputDate(tbDATE_F)
    End Sub

    ''' <summary>
    ''' Ticks every row by writing through the grid cell indexer, then restores the current row
    ''' position.
    ''' </summary>
    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        Dim CurRowIndeGrid As Integer = GridDoc.CurrentRowIndex
        For i = 0 To GridDocCount - 1
            GridDoc(i, 0) = True
        Next i
        GridDoc.CurrentRowIndex = CurRowIndeGrid
    End Sub

    ''' <summary>
    ''' Clears every tick the same way and restores the current row.
    ''' </summary>
    Private Sub btnUnSelectAll_Click(sender As Object, e As EventArgs) Handles btnUnSelectAll.Click
        Dim CurRowIndeGrid As Integer = GridDoc.CurrentRowIndex
        For i = 0 To GridDocCount - 1
            GridDoc(i, 0) = False
        Next i
        GridDoc.CurrentRowIndex = CurRowIndeGrid
    End Sub

    Private Sub chkNewDirectory_KeyDown(sender As Object, e As KeyEventArgs) Handles chkNewDirectory.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbNewDirectory_KeyDown(sender As Object, e As KeyEventArgs) Handles tbNewDirectory.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Ticking the option enables the name box and, if it is empty, fills it with today's date as
    ''' dd.MM.yyyy from the system clock, not the base date; unticking clears it.
    ''' </summary>
    Private Sub chkNewDirectory_CheckedChanged(sender As Object, e As EventArgs) Handles chkNewDirectory.CheckedChanged
        tbNewDirectory.Enabled = chkNewDirectory.Checked
        If (chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length = 0) Then
            tbNewDirectory.Text = Format(DateTime.Now, "dd.MM.yyyy")
        End If
        If (chkNewDirectory.Checked = False) Then
            tbNewDirectory.Text = ""
        End If
    End Sub

    Private Sub tbNewDirectory_TextChanged(sender As Object, e As EventArgs) Handles tbNewDirectory.TextChanged
        Call FiltrFileName(tbNewDirectory)
    End Sub

    Private Sub tbDATE_O_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDATE_O.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_O_TextChanged(sender As Object, e As EventArgs) Handles tbDATE_O.TextChanged
        Call FiltrInputDate(tbDATE_O)
    End Sub

    Private Sub tbDATE_O_LostFocus(sender As Object, e As EventArgs) Handles tbDATE_O.LostFocus
        Call FormatInputDate(tbDATE_O, True)
    End Sub

    ''' <summary>
    ''' Clears position and phone, then fills them from the DS_FIO row at the selected index,
    ''' skipping null columns.
    ''' </summary>
    Private Sub cmbFIO_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFIO.SelectedIndexChanged
        tbTELEFON.Text = ""
        tbDOLGNOST.Text = ""
        Dim idxCur As Integer = cmbFIO.SelectedIndex
        If idxCur >= 0 Then
            If Not IsDBNull(DS_FIO.Tables(0).Rows(idxCur).Item("TEL")) Then tbTELEFON.Text = DS_FIO.Tables(0).Rows(idxCur).Item("TEL").ToString.Trim()
            If Not IsDBNull(DS_FIO.Tables(0).Rows(idxCur).Item("DOL")) Then tbDOLGNOST.Text = DS_FIO.Tables(0).Rows(idxCur).Item("DOL").ToString.Trim()
        End If
    End Sub

    ''' <summary>
    ''' FrmMonth returns the picked date in sDate, and an empty result keeps the old text; focus
    ''' goes back to tbDATE_F so its LostFocus handler later formats the date and rebuilds the
    ''' preview name.
    ''' </summary>
    Private Sub btnMonth_DATE_F_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_F.Click
        Dim sDate As String = tbDATE_F.Text.Trim
        Dim Frm As New FrmMonth(sDate, False)
        Frm.ShowDialog()

        tbDATE_F.Text = IIf(Frm.sDate.Trim.Length > 0, Frm.sDate.Trim, tbDATE_F.Text)
        tbDATE_F.Focus()
    End Sub

    ''' <summary>
    ''' Same as the formation date picker, but focus is not moved back.
    ''' </summary>
    Private Sub btnMonth_DATE_O_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_O.Click
        Dim sDate As String = tbDATE_O.Text.Trim
        Dim Frm As New FrmMonth(sDate, False)
        Frm.ShowDialog()

        tbDATE_O.Text = IIf(Frm.sDate.Trim.Length > 0, Frm.sDate.Trim, tbDATE_O.Text)
    End Sub

    ''' <summary>
    ''' Rescanning resets every row to ticked.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Call FillGrid_PS(TbFilePathToEM.Text)
    End Sub

    '------------------------------------------------------------------------------
    '         Фнкция записи в файл протокола заголовка ( итоговое сообщение )
    '         Входные параметры:
    '               - strNameFileProtokol - полный путь к итоговому файлу
    '               - intNFileProtokol - handle файла 
    '               - PathToFiles - каталог для сформированных документов
    '         Возврат: 0 - нет ошибки
    '------------------------------------------------------------------------------
    Private Function MakeTitleProtokol(ByVal strNameFileProtokol As String, _
                                       ByVal intNFileProtokol As Integer, _
                                       ByVal PathToFiles As String) As Integer
        ' Writes the header block, including the column heads for the per-message lines
        ' MakeFileARJ prints; a write error is reported and -16 returned, which makes
        ' btnMakeFile_Click stop.
        Try
            Print(intNFileProtokol, "===============================================================================================================" & vbCrLf)
            Print(intNFileProtokol, "     Протокол формирования архивных файлов с электронными сообщениями (код вида кредитного Договора 5 или 6)" & vbCrLf)
            Print(intNFileProtokol, "===============================================================================================================" & vbCrLf)
            Print(intNFileProtokol, " " & vbCrLf)
            Print(intNFileProtokol, "Файл протокола              : " & strNameFileProtokol & vbCrLf)
            Print(intNFileProtokol, "Дата и время                : " & Format(DateTime.Now, "dd.MM.yyyy HH:mm:ss") & vbCrLf)
            Print(intNFileProtokol, "Каталог с ЭСКР              : " & TbFilePathToEM.Text.Trim & vbCrLf)
            Print(intNFileProtokol, "Каталог с архивными файлами : " & PathToFiles & vbCrLf)
            Print(intNFileProtokol, " " & vbCrLf)

            Print(intNFileProtokol, "===============================================================================================================" & vbCrLf)
            Print(intNFileProtokol, "I Номер  I            Имя Файла                         I          Имя архивного файла                    " & vbCrLf)
            Print(intNFileProtokol, "===============================================================================================================" & vbCrLf)

        Catch ex As Exception
            BCCAS.Message.[Error]("Ошибка записи в файл протокола " & strNameFileProtokol & " .", ex, "")
            Return -16
        End Try

        Return 0
    End Function

    '------------------------------------------------------------------------------
    '         Фнкция записи в файл протокола заключительные данные 
    '         Входные параметры:
    '               - strNameFileProtokol - полный путь к итоговому файлу
    '               - intNFileProtokol - handle файла 
    '               - lngCountAll - всего обработано документов
    '               - lngCountARJ - всего создано архивных файлов
    '         Возврат: 0 - нет ошибки
    '------------------------------------------------------------------------------
    Public Function MakeFootProtokol(ByVal strNameFileProtokol As String, _
                                ByVal intNFileProtokol As Integer, _
                                ByVal lngCountAll As Long, _
                                ByVal lngCountARJ As Long) As Integer
        ' Writes the totals; a write error is reported and -16 returned.
        Try
            Print(intNFileProtokol, "===============================================================================================================" & vbCrLf)
            Print(intNFileProtokol, " " & vbCrLf)
            Print(intNFileProtokol, "Всего обработано документов    : " & lngCountAll & vbCrLf)
            Print(intNFileProtokol, "Всего создано архивных файлов  : " & lngCountARJ & vbCrLf)
            Print(intNFileProtokol, " " & vbCrLf)
        Catch ex As Exception
            BCCAS.Message.[Error]("Ошибка записи в файл протокола " & strNameFileProtokol & " .", ex, "")
            Return -16
        End Try

        Return 0
    End Function

    Private Sub btnProtocol_Click(sender As Object, e As EventArgs) Handles btnProtocol.Click
        ' Before the first build there is no protocol, so only an informational message appears;
        ' otherwise the file is opened in Notepad without taking focus.
        If sFileProtokol.Length = 0 Then
            BCCAS.Message.Information("Файл протокола будет сформирован после формирования архивных файлов.", "", Me.Text)
            Exit Sub
        End If
        Try

            If File.Exists(sFileProtokol) Then
                Call Shell("notepad.exe """ & sFileProtokol & """", vbNormalNoFocus)
            Else
                BCCAS.Message.Information("Файл с протоколом " & sFileProtokol & " не найден.", Me.Text)
            End If

        Catch ex As Exception
            BCCAS.Message.Information("Ошибка при открытии файла " & sFileProtokol & vbCrLf & ex.ToString, Me.Text)
        End Try
    End Sub

End Class

' Windows form that, for a chosen reporting period (year, month and ten-day decade), builds
' electronic VBK XML files from reportable violations, then packs chosen XML files into one ARJ
' archive and logs that archive in the database. The three period combos drive everything: the
' violation query, the next free archive number, the archive file name and the log clearing all
' take the year, the zero-padded month and the decade from their selected indexes.
' btnMakeVBK_Click loads violations into DS_VIOL, checks them with CheckEM, stamps sent dates,
' writes one XML per qualifying row into the EM folder and then reloads gridVBK from that folder.
' btnMakeFile_Click validates with Check, inserts an archive header for the first chosen file,
' adds each file to the archive with a detail row, and deletes the header when a later step fails.
' The database helpers build their own EXECUTE text and close the shared gConString in their
' Finally blocks.
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient

Public Class Frm4498U_EVBK
    Private DS_Residents As New DataSet
    Private DS_PS As New DataSet
    Private DS_FIO As New DataSet
    ''' <summary>
    ''' Holds at most one table: the violations loaded by FillVIOL with N_PS filled in. CheckEM and
    ''' btnMakeVBK_Click read only Tables(0), so FillVIOL must run before either of them.
    ''' </summary>
    Private DS_VIOL As New DataSet


    ''' <summary>
    ''' Year, Month and Decade are applied directly as SelectedIndex values of the combos, not as
    ''' calendar values: Year 0 selects 2018, Month 0 selects January, Decade 0 selects the first
    ''' decade. A negative Year (the default) makes the form pick a period from gBaseDate instead,
    ''' and in that case Month and Decade are ignored.
    ''' </summary>
    Public Sub New(Optional Year As Int16 = -1, Optional Month As Int16 = -1, Optional Decade As Int16 = -1)
        'Вызов процедуры инициализации формы.

        InitializeComponent()


        ' Добавьте код инициализации в следующую процедуру после вызова процедуры InitializeComponent().
        Me.cmbMonth.Items.Clear()
        ' The order of these items is what makes SelectedIndex + 1 the month number everywhere in
        ' the form, e.g. index 2 ("Март") becomes month "03".
        Me.cmbMonth.Items.Add("Январь")
        Me.cmbMonth.Items.Add("Февраль")
        Me.cmbMonth.Items.Add("Март")
        Me.cmbMonth.Items.Add("Апрель")
        Me.cmbMonth.Items.Add("Май")
        Me.cmbMonth.Items.Add("Июнь")
        Me.cmbMonth.Items.Add("Июль")
        Me.cmbMonth.Items.Add("Август")
        Me.cmbMonth.Items.Add("Сентябрь")
        Me.cmbMonth.Items.Add("Октябрь")
        Me.cmbMonth.Items.Add("Ноябрь")
        Me.cmbMonth.Items.Add("Декабрь")

        Me.cmbYear.Items.Clear()
        Dim i As Int16

        ' Lists every year from 2018 through the year after gBaseDate. With a base year of 2024
        ' that gives 2018 to 2025, eight items. The year text is read back later through
        ' cmbYear.Text, so each item must stay a plain four-digit year.
        For i = 2018 To CInt(gBaseDate.Year) + 1
            Me.cmbYear.Items.Add(CStr(i))
        Next

        Me.cmbDecade.Items.Clear()
        ' SelectedIndex + 1 is used as the decade number 1 to 3 in every query and in the archive
        ' name, so these three items must keep this order.
        Me.cmbDecade.Items.Add("1  (1   -   10 число месяца)")
        Me.cmbDecade.Items.Add("2  (11  -   20 число месяца)")
        Me.cmbDecade.Items.Add("3  (21  -   последнее число месяца)")

        ' The caller's indexes are applied without checking them against the item counts.
        If Year >= 0 Then
            Me.cmbYear.SelectedIndex = Year
            Me.cmbMonth.SelectedIndex = Month
            Me.cmbDecade.SelectedIndex = Decade
        Else
            ' The default period depends on gBaseDate: the month index is one less than the base
            ' month, and the year is found by its exact text.
            Me.cmbMonth.SelectedIndex = gBaseDate.Month - 1
            Me.cmbYear.SelectedIndex = Me.cmbYear.FindStringExact(gBaseDate.Year.ToString)
            ' In the first three days of a month the previous period is still the one being
            ' reported, so the form steps back to the third decade of the previous month. Example:
            ' a base date of 2 March selects February, decade 3; a base date of 15 March selects
            ' March, decade 2.
            Select Case gBaseDate.Day
                Case Is <= 3
                    If Me.cmbMonth.SelectedIndex > 0 Then
                        Me.cmbMonth.SelectedIndex -= 1
                        Me.cmbDecade.SelectedIndex = 2
                    Else
                        ' January can only step back to December of the previous year when that
                        ' year is in the list. 2018 is the first item, so for January 2018 the
                        ' form keeps January and selects the first decade.
                        If CInt(Me.cmbYear.Text) > 2018 Then
                            Me.cmbYear.SelectedIndex -= 1
                            Me.cmbMonth.SelectedIndex = 11
                            Me.cmbDecade.SelectedIndex = 2
                        Else
                            Me.cmbDecade.SelectedIndex = 0
                        End If
                    End If
                ' Days 4 to 13 map to decade 1 and days 14 to 23 map to decade 2. Any later day
                ' maps to decade 3, so each decade is reported a few days after it ends.
                Case Is <= 13
                    Me.cmbDecade.SelectedIndex = 0
                Case Is <= 23
                    Me.cmbDecade.SelectedIndex = 1
                Case Else
                    Me.cmbDecade.SelectedIndex = 2
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Audit users can view the form but cannot clear the log, build VBK files or build the
    ''' archive. The date fields start at gBaseDate, and both folder paths come from the stored
    ''' settings gPathToARJ4498U_VBK and gPathToVBK4498U.
    ''' </summary>
    Private Sub Frm4498U_ARJ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If BCCAS.Current.User.IsAUDIT Then
            btnClearLog.Enabled = False
            btnMakeVBK.Enabled = False
            btnMakeFile.Enabled = False
        End If

        ' tbDATE_F has to be filled before SetArchiveFileName runs, because that method reads it
        ' both for the archive name and for the next-number query.
        Me.tbDATE_F.Text = Format(gBaseDate, "dd.MM.yyyy")
        Me.SetArchiveFileName()

        Me.tbDATE_O.Text = Format(gBaseDate, "dd.MM.yyyy")

        ' A trailing backslash is stripped here, which is why later code can append "\" and a name
        ' to these paths.
        Me.TbFilePath.Text = gPathToARJ4498U_VBK.Trim
        If Me.TbFilePath.Text.Trim.Length > 0 Then
            If Me.TbFilePath.Text.Substring(Me.TbFilePath.Text.Length - 1, 1) = "\" Then
                Me.TbFilePath.Text = Me.TbFilePath.Text.Substring(0, Me.TbFilePath.Text.Length - 1)
            End If
            If Not Directory.Exists(Me.TbFilePath.Text) Then
                MsgBox("Указан не существующий путь к каталогу для архивных файлов с ЭВБК.", MsgBoxStyle.Exclamation, Me.Text)
                Me.BtnFolderBrowser.Select()
            End If
        End If

        ' The XML folder is also the folder the grid lists. When it does not exist, the grid stays
        ' empty and archive building is blocked until a valid folder is chosen.
        Me.TbFilePathToEM.Text = gPathToVBK4498U.Trim
        If Me.TbFilePathToEM.Text.Trim.Length > 0 Then
            If Me.TbFilePathToEM.Text.Substring(Me.TbFilePathToEM.Text.Length - 1, 1) = "\" Then
                Me.TbFilePathToEM.Text = Me.TbFilePathToEM.Text.Substring(0, Me.TbFilePathToEM.Text.Length - 1)
            End If

            If Not Directory.Exists(Me.TbFilePathToEM.Text) Then
                MsgBox("Указан не существующий путь к каталогу для электронных ВБК.", MsgBoxStyle.Exclamation, Me.Text)
                Me.BtnFolderBrowserEM.Select()
                Me.btnMakeFile.Enabled = False

            Else
                ' FillGrid_VBK also decides whether btnMakeFile is enabled, from the number of
                ' rows and the audit flag.
                FillGrid_VBK(Me.TbFilePathToEM.Text)
            End If
        End If

        Common.SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' Loads the violations that are marked for reporting (PR_TO_REPORT = 1) for the selected bank,
    ''' user and period. Only rows with N_PS filled in are kept. On a query error or an exception
    ''' the dataset stays empty and a message is shown.
    ''' </summary>
    Private Sub FillVIOL()
        Dim iDecade As Integer
        Dim sMonth, sYEAR As String
        iDecade = Me.cmbDecade.SelectedIndex + 1
        sMonth = CStr(IIf(Len(CStr(Me.cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(Me.cmbMonth.SelectedIndex + 1), CStr(Me.cmbMonth.SelectedIndex + 1)))
        sYEAR = Me.cmbYear.Text.Trim

        Try
            ' Both the rows and the tables are cleared. If the query then fails, Tables.Count
            ' stays 0, CheckEM returns False without a message, and stale rows from an earlier
            ' period cannot be processed.
            DS_VIOL.Clear()
            DS_VIOL.Tables.Clear()

            Dim sqlComm As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.VIOLATIONS_SELECT", CommandType.StoredProcedure)

            With sqlComm.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                .AddWithValue("@YEAR", sYEAR.Trim)
                .AddWithValue("@MONTH", sMonth.Trim)
                .AddWithValue("@DECADE", iDecade)
                .AddWithValue("@UID", BCCAS.Current.User.UID)
                .AddWithValue("@RESIDENT_ID", DBNull.Value)
                .AddWithValue("@VIOLATION_TYPE", DBNull.Value)
                .AddWithValue("@PR_USER_ADD", DBNull.Value)
                .AddWithValue("@DATE_VIOLATION_BEG", DBNull.Value)
                .AddWithValue("@DATE_VIOLATION_END", DBNull.Value)
                .AddWithValue("@DATE_DEF_VIOLATION_BEG", DBNull.Value)
                .AddWithValue("@DATE_DEF_VIOLATION_END", DBNull.Value)
                .AddWithValue("@DATE_CRT_VIOLATION_BEG", DBNull.Value)
                .AddWithValue("@DATE_CRT_VIOLATION_END", DBNull.Value)
                ' Apart from the reporting flag, every other filter is passed as NULL, so the
                ' procedure applies no restriction for those parameters.
                .AddWithValue("@PR_TO_REPORT", 1)
                .AddWithValue("@PR_CLOSE", DBNull.Value)
            End With

            Dim result As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(sqlComm)

            If result.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", result.Error, Me.Text)
                Return
            End If

            ' The row filter applies only to the view, so ToTable copies just the matching rows
            ' into a new table before it is added to DS_VIOL.
            Dim dv As DataView = result.DT.DefaultView
            dv.RowFilter = "N_PS IS NOT NULL"

            DS_VIOL.Tables.Add(dv.ToTable)
        Catch exc As System.Exception
            MsgError("Ошибка при выполнении хранимой процедуры VIOLATIONS_SELECT." & vbCrLf & exc.ToString, Me.Text)
        Finally
            ' The shared connection is closed whether the query succeeds, fails or throws.
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Asks U4498_ARHVBK_DEF_NUM_F for the next sequence number for the archive of the selected
    ''' period and formation date in tbDATE_F. The procedure's return value is the number. tbDATE_F
    ''' must hold a dd.MM.yyyy date for the conversion.
    ''' </summary>
    Private Function GetNextFreeNUM_ARJ() As Integer
        Dim sMonth, sYEAR As String
        Dim iDecade As Integer

        sMonth = CStr(IIf(Len(CStr(Me.cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(Me.cmbMonth.SelectedIndex + 1), CStr(Me.cmbMonth.SelectedIndex + 1)))
        sYEAR = cmbYear.Text.Trim
        iDecade = Me.cmbDecade.SelectedIndex + 1

        Dim sqlComm As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.U4498_ARHVBK_DEF_NUM_F", CommandType.StoredProcedure)
        With sqlComm.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@YEAR", sYEAR)
            .AddWithValue("@MONTH", sMonth)
            .AddWithValue("@DECADE", iDecade)
            .AddWithValue("@DATE_F", BCCAS.Convert.Date.FromString(tbDATE_F.Text, "dd.MM.yyyy"))
        End With
        Dim result As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(sqlComm)


        If result.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
            Return result.ReturnValue
        Else
            BCCAS.Message.Error("Ошибка при вычислении № п/п архивного файла за день.", result.Error, Me.Text)
            ' On failure the error is shown and 1 is returned, so the form still proposes a file
            ' name whose number part is "001".
            Return 1
        End If
    End Function

    ''' <summary>
    ''' The subfolder is appended after a single backslash, whether or not the base path already
    ''' ends with one. Load removes a trailing backslash. The folder is created if it is missing.
    ''' </summary>
    Private Sub FillFullPathToARJ(ByRef Path As String)
        Path = TbFilePath.Text.Trim
        ' The non-short-circuit And evaluates both sides. With the box unchecked, or with an empty
        ' subfolder name, the base folder is returned unchanged. Check rejects an empty TbFilePath
        ' before this runs, so Substring always has at least one character to read.
        If Me.chkNewDirectory.Checked And Me.tbNewDirectory.Text.Trim.Length > 0 Then
            If Path.Trim.Substring(Path.Trim.Length - 1, 1) <> "\" Then
                Path = Path & "\" & Me.tbNewDirectory.Text.Trim
            Else
                Path = Path & Me.tbNewDirectory.Text.Trim
            End If
            If Not Directory.Exists(Path) Then
                Directory.CreateDirectory(Path)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Order matters: validate, resolve both folders (this may create the subfolders), lock the
    ''' form, build the archive, then unlock it. The form is unlocked whether the build succeeds or
    ''' fails.
    ''' </summary>
    Private Sub btnMakeFile_Click(sender As Object, e As EventArgs) Handles btnMakeFile.Click
        Dim strPathToARJ As String = ""
        Dim strPathToEM As String = ""
        ' Check shows its own message and moves the focus, so the handler only has to stop.
        If Not Check() Then Return

        FillFullPathToARJ(strPathToARJ)
        FillFullPathToEM(strPathToEM)
        SetFormDisabled()
        If MakeFileARJ(strPathToARJ, strPathToEM) Then
            MsgBox("Архивный файл " & Chr(13) & Chr(10) & Me.tbFileName.Text & Chr(13) & Chr(10) & "успешно сформирован.", MsgBoxStyle.Information, Me.Text)
            ' After a successful build the name is recomputed, so the number part is fetched again
            ' from the database.
            SetArchiveFileName()
        End If
        SetFormEnabled()
    End Sub

    ''' <summary>
    ''' Returns True only when every chosen grid row has been added to the archive and logged.
    ''' sFullPathToEM must be the folder that holds the listed XML files, because each file is
    ''' located by its FILE_NAME cell under that folder. The header row is created lazily for the
    ''' first file, and its FILE_ID links every detail row.
    ''' </summary>
    Private Function MakeFileARJ(ByVal sFullPathToARJ As String, sFullPathToEM As String) As Boolean
        Dim sFullPathToArchiveFile As String
        Dim strARJ_TOOLS_PATH As String
        Dim strARJFILENAME As String = ""
        Dim intFILE_ID As Integer = 0
        Dim flEr As Boolean = False
        Dim bmk As String
        Dim intCNT As Integer

        MakeFileARJ = False

        ' ARJ32.EXE must sit in the application folder gAppBCCASPath. A separator is added only
        ' when that path does not already end with one.
        If Mid(Trim(gAppBCCASPath), Len(Trim(gAppBCCASPath)), 1) = "\" Then
            strARJ_TOOLS_PATH = gAppBCCASPath & "ARJ32.EXE"
        Else
            strARJ_TOOLS_PATH = gAppBCCASPath & "\ARJ32.EXE"
        End If
        If Not IO.File.Exists(strARJ_TOOLS_PATH) Then
            Beep()
            MsgBox("Не найден файл " & strARJ_TOOLS_PATH, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Return False
        End If

        ' The archive path is the target folder plus the name shown in tbFileName, so the name
        ' must be final before this point.
        If Mid(Trim(sFullPathToARJ), Len(Trim(sFullPathToARJ)), 1) = "\" Then
            sFullPathToArchiveFile = sFullPathToARJ.Trim & Me.tbFileName.Text.Trim
        Else
            sFullPathToArchiveFile = sFullPathToARJ.Trim & "\" & Me.tbFileName.Text.Trim
        End If

        'удаляем существующий архивный файл, чтобы его не пополнять, если он уже сформирован ранее
        If IO.File.Exists(sFullPathToArchiveFile) Then
            Try
                Kill(sFullPathToArchiveFile)
            Catch exc As Exception
                Beep()
                MsgBox("Ошибка при удалении уже существующего архивного файла " & Chr(13) & Chr(10) & _
                        Me.tbFileName.Text.Trim & Chr(13) & Chr(10) & _
                        "из каталога " & Chr(13) & Chr(10) & _
                        sFullPathToARJ.Trim & Chr(13) & Chr(10) & _
                        exc.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                ' MakeFileARJ was set to False at the start, so leaving here reports failure to
                ' the caller.
                Exit Function
            End Try
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' The toolbar text is saved so that every exit path can put it back after the progress
        ' messages.
        bmk = LbToolBar.Text
        intCNT = 0
        strARJFILENAME = ""

        ' Only the rows the user chose in gridVBK are processed, in the grid's order; intCNT
        ' counts them from 1.
        For Each row As System.Windows.Forms.DataGridViewRow In Me.gridVBK.ChosenRows
            intCNT += 1
            If Not System.IO.File.Exists(sFullPathToEM & "\" & row.Cells("FILE_NAME").FormattedValue) Then
                ' For the first row intFILE_ID is still 0, so this call does nothing; for later
                ' rows it removes the header already logged for this archive.
                Call DeleteARJ_Info(intFILE_ID)

                Beep()
                MsgBox("Не найден файл " & sFullPathToEM & "\" & row.Cells("FILE_NAME").FormattedValue & Chr(13) & Chr(10) & _
                   "Архивный файл не сформирован.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                LbToolBar.Text = bmk
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Function
            End If

            ' The header is inserted once, on the first chosen row, after that file is confirmed
            ' to exist, so a missing first file never leaves a header in the database.
            If intCNT = 1 Then
                If Not ARJ_INSERT(CInt(Me.tbNUM_F.Text), Me.tbDATE_F.Text.Trim, Me.tbDATE_O.Text.Trim, Path.GetFileName(sFullPathToArchiveFile), sFullPathToARJ, BCCAS.Current.User.UID, intFILE_ID) Then
                    flEr = True
                    GoTo lbl_MAKE_ARJ_EX
                End If
            End If

            strARJFILENAME = sFullPathToEM & "\" & row.Cells("FILE_NAME").FormattedValue
            ' The file is appended to the archive first and logged second; a False result from the
            ' archiver drops the header and ends the build.
            If VK.AddFileToArjArchive(sFullPathToArchiveFile, strARJFILENAME, 0) Then
                Dim finfo As New System.IO.FileInfo(strARJFILENAME)
                ' Files whose creation year is 2017 or earlier are logged with their last-write
                ' time instead. Example: a file showing a creation year of 2016 and a last write
                ' in 2024 is logged with the 2024 time in both date columns.
                If Not ARJ_DETAILS_INSERT(intFILE_ID, If(finfo.CreationTime.Year > 2017, finfo.CreationTime, finfo.LastWriteTime), finfo.LastWriteTime, CInt(finfo.Length), Path.GetFileName(strARJFILENAME)) Then
                    Call DeleteARJ_Info(intFILE_ID)
                    flEr = True
                    GoTo lbl_MAKE_ARJ_EX
                End If

                LbToolBar.Text = "Обработано " & intCNT.ToString & " из " & Me.gridVBK.ChosenRowCount.ToString & " выбранных ВБК"
                ' DoEvents lets the progress text repaint between files, since the whole build
                ' runs on the UI thread.
                System.Windows.Forms.Application.DoEvents()
            Else
                Call DeleteARJ_Info(intFILE_ID)
                LbToolBar.Text = bmk
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                flEr = True
                GoTo lbl_MAKE_ARJ_EX
            End If
        Next
' Every jump to this label has already set flEr, so the result here depends only on that flag.
lbl_MAKE_ARJ_EX:
        LbToolBar.Text = bmk
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        If flEr = True Then
            MakeFileARJ = False
        Else
            MakeFileARJ = True
        End If
    End Function

    ''' <summary>
    ''' Adds the header row of an archive to U4498_ARHVBK and returns its new id through intFILE_ID.
    ''' The period is read from the combos again rather than passed in. It returns True only when
    ''' the RC column of the first result row equals intRCok.
    ''' </summary>
    Private Function ARJ_INSERT(ByVal intNUM_F As Integer, _
                        ByVal strDATE_F As String, _
                        ByVal strDATE_O As String, _
                        ByVal strARJFILENAME As String, _
                        ByVal strARJFILEPATH As String, _
                        ByVal intUID As Integer, _
                        ByRef intFILE_ID As Integer) As Boolean

        Dim Ds As New DataSet
        Dim intRC As Integer
        Dim sMonth, sYEAR As String
        Dim iDecade As Int16

        sMonth = CStr(IIf(Len(CStr(Me.cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(Me.cmbMonth.SelectedIndex + 1), CStr(Me.cmbMonth.SelectedIndex + 1)))
        sYEAR = cmbYear.Text.Trim
        iDecade = Me.cmbDecade.SelectedIndex + 1

        Try
            ARJ_INSERT = False
            ' Numeric values and the two dates are spliced into the EXECUTE text, the dates
            ' through FormatDateForSQL; the year, the month and the three text values go in as
            ' parameters. FILE_ID and RC are passed as literal zeros, and the procedure's results
            ' are read from the returned row, not from output parameters.
            Dim daARJ As New SqlClient.SqlDataAdapter("EXECUTE U4498_ARHVBK_INSERT " & _
                                                                "@BANK_ID" & vbTab & "        = " & gBANK_ID.ToString & ", " & _
                                                                "@YEAR             = @YEAR, " & _
                                                                " @MONTH            = @MONTH, " & _
                                                                " @DECADE           = " & iDecade.ToString & ", " & _
                                                                " @NUM_F            = " & intNUM_F.ToString & ", " & _
                                                                " @DATE_F           = " & FormatDateForSQL(strDATE_F) & ", " & _
                                                                " @DATE_O           = " & FormatDateForSQL(strDATE_O) & ", " & _
                                                                " @VERSPO           = @VERSPO," & _
                                                                " @ARJFILENAME      = @ARJFILENAME, " & _
                                                                " @ARJFILEPATH      = @ARJFILEPATH, " & _
                                                                " @UID              = " & intUID.ToString & ", " & _
                                                                " @FILE_ID          = 0 , " & _
                                                                " @RC               = 0", gConString)
            With daARJ.SelectCommand.Parameters
                .AddWithValue("@YEAR", sYEAR)
                .AddWithValue("@MONTH", sMonth)
                .AddWithValue("@VERSPO", BCCAS.Current.ProductName)
                .AddWithValue("@ARJFILENAME", strARJFILENAME)
                .AddWithValue("@ARJFILEPATH", strARJFILEPATH)
            End With

            daARJ.SelectCommand.CommandTimeout = gCommandTimeout
            daARJ.Fill(Ds)

            intRC = Ds.Tables(0).Rows(0).Item("RC")

            ' A message is shown only for RC 10; any other code that is not intRCok returns False
            ' without a message.
            If intRC <> intRCok Then
                If intRC = 10 Then
                    MsgError("Ошибка при добавлении строки в таблицу U4498_ARHVBK.", Me.Text)
                End If
            Else
                ARJ_INSERT = True
                ' FILE_ID is copied out only on success, so on failure the caller's variable keeps
                ' its previous value.
                intFILE_ID = System.Convert.ToInt32(Ds.Tables(0).Rows(0).Item("FILE_ID"))
            End If
        Catch exc As System.Exception
            MsgError("Ошибка при добавлении строки в таблицу U4498_ARHVBK." & vbCrLf & exc.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Adds one detail row to U4498_ARHVBK_DETAILS for a file just placed in the archive, linked to
    ''' the header by intFILE_ID and to the period selected in the combos. Success is reported the
    ''' same way as in ARJ_INSERT, through the RC column.
    ''' </summary>
    Private Function ARJ_DETAILS_INSERT(ByVal intFILE_ID As Integer, _
                                    ByVal strD_EC As DateTime, _
                                    ByVal strD_EC_LAST_WRITE As DateTime, _
                                    ByVal intSIZE_EC As Integer, _
                                    ByVal strFILE_NAME As String) As Boolean

        Dim Ds As New DataSet
        Dim intRC As Integer
        Dim sMonth, sYEAR As String
        Dim iDecade As Int16

        sMonth = CStr(IIf(Len(CStr(Me.cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(Me.cmbMonth.SelectedIndex + 1), CStr(Me.cmbMonth.SelectedIndex + 1)))
        sYEAR = cmbYear.Text.Trim
        iDecade = Me.cmbDecade.SelectedIndex + 1

        Try
            ARJ_DETAILS_INSERT = False
            ' Unlike ARJ_INSERT, the dates here are DateTime values and are turned into text by
            ' FormatDateForSQL5. The file name is passed as a parameter.
            Dim daARJ As New SqlClient.SqlDataAdapter("EXECUTE U4498_ARHVBK_DETAILS_INSERT " & _
                                                                "@BANK_ID" & vbTab & "        = " & gBANK_ID.ToString & ", " & _
                                                                " @FILE_ID          = " & intFILE_ID.ToString & ", " & _
                                                                " @YEAR             = @YEAR, " & _
                                                                " @MONTH            = @MONTH, " & _
                                                                " @DECADE           = " & iDecade.ToString & ", " & _
                                                                " @D_EC             = " & FormatDateForSQL5(strD_EC) & ", " & _
                                                                " @D_EC_LAST_WRITE  = " & FormatDateForSQL5(strD_EC_LAST_WRITE) & ", " & _
                                                                " @SIZE_EC          = " & intSIZE_EC.ToString & ", " & _
                                                                " @FILE_NAME        = @FILE_NAME, " & _
                                                                " @RC               = 0", gConString)
            With daARJ.SelectCommand.Parameters
                .AddWithValue("@YEAR", sYEAR)
                .AddWithValue("@MONTH", sMonth)
                .AddWithValue("@FILE_NAME", strFILE_NAME)
            End With
            daARJ.SelectCommand.CommandTimeout = gCommandTimeout
            daARJ.Fill(Ds)

            intRC = Ds.Tables(0).Rows(0).Item("RC")

            If intRC <> intRCok Then
                If intRC = 10 Then
                    MsgError("Ошибка при добавлении строки-детализации архивного файла в таблицу U4498_ARHVBK_DETAILS.", Me.Text)
                End If
            Else
                ARJ_DETAILS_INSERT = True
            End If
        Catch exc As System.Exception
            MsgError("Ошибка при добавлении строки-детализации архивного файла в таблицу U4498_ARHVBK_DETAILS." & vbCrLf & exc.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Removes an archive header through U4498_ARHVBK_DELETE after a failed build. An id of 0 means
    ''' no header was inserted, so the method returns at once. Failures are shown to the user but
    ''' not reported to the caller, so the build's result does not depend on whether the cleanup
    ''' worked.
    ''' </summary>
    Private Sub DeleteARJ_Info(ByVal intFILE_ID As Integer)
        If intFILE_ID = 0 Then
            Exit Sub
        End If

        Dim Ds As New DataSet
        Dim intRC As Integer

        Try
            Dim daARJ As New SqlClient.SqlDataAdapter("EXECUTE U4498_ARHVBK_DELETE " & _
                                                                "@BANK_ID" & vbTab & "        = " & gBANK_ID.ToString & ", " & _
                                                                " @FILE_ID          = " & CStr(intFILE_ID) & ", " & _
                                                                " @RC               = 0", gConString)
            daARJ.SelectCommand.CommandTimeout = gCommandTimeout
            daARJ.Fill(Ds)

            intRC = Ds.Tables(0).Rows(0).Item("RC")

            If intRC <> intRCok Then
                If intRC = 10 Then
                    MsgError("Ошибка при удалении заголовка архивного файла в таблице U4498_ARHVBK.", "Сообщение об ошибке")
                End If
            End If
        Catch exc As System.Exception
            MsgError("Ошибка при удалении заголовка архивного файла в таблице U4498_ARHVBK." & vbCrLf & exc.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Validates the archive inputs in a fixed order. It stops at the first problem, shows a
    ''' message and focuses the field to correct, and returns True only when every check passes.
    ''' Check = False at the start makes every failing branch return False.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        If Me.tbNUM_F.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Порядковый номер файла за день.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbNUM_F.Focus()
        ElseIf System.Convert.ToInt16(Me.tbNUM_F.Text) <= 0 Then
            Beep()
            MsgBox("Укажите Порядковый номер файла за день > 0.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbNUM_F.Focus()
        ElseIf Me.tbDATE_F.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата формирования файла.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbDATE_F.Focus()
        ElseIf FormatDateForEqual(Me.tbDATE_F.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата формирования файла не должна превышать текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbDATE_F.Focus()

        ElseIf Me.tbDATE_O.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата отправления файла.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbDATE_O.Focus()
        ElseIf FormatDateForEqual(Me.tbDATE_F.Text.Trim) > FormatDateForEqual(Me.tbDATE_O.Text.Trim) Then
            Beep()
            MsgBox("Дата отправления файла не должна быть ранее даты формирования.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbDATE_O.Focus()

        ElseIf Me.tbFileName.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Имя архивного файла.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbFileName.Focus()
        ElseIf Me.TbFilePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к архивному файлу.", MsgBoxStyle.Exclamation, Me.Text)
            Me.BtnFolderBrowser.Focus()
        ElseIf Not Directory.Exists(Me.TbFilePath.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к архивному файлу.", MsgBoxStyle.Exclamation, Me.Text)
            Me.TbFilePath.Focus()
        ElseIf Me.chkNewDirectory.Checked AndAlso Me.tbNewDirectory.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbNewDirectory.Focus()
        ElseIf Me.TbFilePathToEM.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к каталогу с электронными ВБК.", MsgBoxStyle.Exclamation, Me.Text)
            Me.BtnFolderBrowserEM.Focus()
        ElseIf Not Directory.Exists(Me.TbFilePathToEM.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с электронными ВБК.", MsgBoxStyle.Exclamation, Me.Text)
            Me.BtnFolderBrowserEM.Focus()
        ElseIf Me.chkNewDirectoryEM.Checked AndAlso Me.tbNewDirectoryEM.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbNewDirectoryEM.Focus()
        ElseIf Me.gridVBK.ChosenRowCount = 0 Then
            Beep()
            MsgBox("В списке не выбрана ни одна строка.", MsgBoxStyle.Exclamation, Me.Text)
            Me.gridVBK.Focus()

        Else
            Return True
        End If
    End Function

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lists the VBK XML files that belong to the current bank in strDirPath and shows them in
    ''' gridVBK. An empty path clears the grid. The method also refreshes the row counter and
    ''' enables btnMakeFile only when there are rows and the user is not an audit user.
    ''' </summary>
    Public Sub FillGrid_VBK(strDirPath As String)
        LbCount.Text = ""

        Dim dt As New DataTable
        dt.Columns.Add("UNK")
        dt.Columns.Add("FILE_NAME")
        dt.Columns.Add("FILE_CREATION_TIME", GetType(DateTime))
        dt.Columns.Add("FILE_LAST_WRITE_TIME", GetType(DateTime))
        dt.Columns.Add("FILE_SIZE", GetType(Integer))

        If strDirPath.Trim.Length > 0 Then
            ' Get the current directory.
            Dim di As System.IO.DirectoryInfo = New IO.DirectoryInfo(strDirPath)
            ' GetFiles reads only the top level of the folder; subfolders are not searched.
            Dim fiArr As System.IO.FileInfo() = di.GetFiles()
            For Each fri As System.IO.FileInfo In fiArr
                ' A name is accepted when it has exactly 39 characters, starts with "VBK" but not
                ' "VBKEI", ends with ".xml" in any case, and carries the bank's REGNB parts at
                ' positions 26-29 and 31-34. These positions match the names built in
                ' btnMakeVBK_Click: for N_PS "12345678/1234/5678/1/0" and REGNB "1234/0005" the
                ' name is "VBK12345678_1234_5678_1_0_1234_0005.xml".
                If fri.Name.ToString.Trim.Length = 39 _
                    AndAlso (fri.Name.ToString.Trim.Substring(0, 3) = "VBK" _
                    And fri.Name.ToString.Trim.Substring(0, 5) <> "VBKEI" _
                    And fri.Name.ToString.Trim.Substring(26, 4) = BCCAS.Current.Bank.REGNB.Substring(0, 4) _
                    And fri.Name.ToString.Trim.Substring(31, 4) = BCCAS.Current.Bank.REGNB.Substring(5, 4) _
                    And fri.Name.ToString.Trim.Substring(35, 4).ToUpper = ".xml".ToUpper) Then
                    Dim newrow As DataRow = dt.NewRow
                    ' Rebuilds N_PS from the name by putting "/" back between its parts; the
                    ' example name above gives "12345678/1234/5678/1/0".
                    newrow("UNK") = fri.Name.ToString.Trim.Substring(3, 8) & "/" & fri.Name.ToString.Trim.Substring(12, 4) & "/" & fri.Name.ToString.Trim.Substring(17, 4) & "/" & fri.Name.ToString.Trim.Substring(22, 1) & "/" & fri.Name.ToString.Trim.Substring(24, 1)
                    newrow("FILE_NAME") = fri.Name.ToString.Trim
                    ' Files with a creation year before 2011 show their last-write time as the
                    ' creation time.
                    newrow("FILE_CREATION_TIME") = If(fri.CreationTime.Year >= 2011, fri.CreationTime, fri.LastWriteTime)
                    newrow("FILE_LAST_WRITE_TIME") = fri.LastWriteTime
                    newrow("FILE_SIZE") = fri.Length
                    dt.Rows.Add(newrow)
                End If
            Next
        End If
        ' The grid's data source is replaced each time, so any earlier row choices are cleared.
        Me.gridVBK.UpdateDataSource(dt)

        ' The counter shows the current row out of the total, e.g. "3 / 10"; when there are no
        ' rows it shows "0 / 0".
        LbCount.Text = CStr(IIf(Me.gridVBK.Rows.Count = 0, "0", CStr(Me.gridVBK.CurrentRowIndex + 1))) & " / " & Me.gridVBK.Rows.Count.ToString

        If Me.gridVBK.Rows.Count > 0 AndAlso Not BCCAS.Current.User.IsAUDIT Then
            Me.btnMakeFile.Enabled = True
        Else
            Me.btnMakeFile.Enabled = False
        End If
    End Sub

    Private Sub SetARJFileName()
        Dim sNUM_F As String = "ххх"
        Dim sDATE_F As String = "YYYYMMDD"

        If Me.tbNUM_F.Text.Trim.Length > 0 Then
            sNUM_F = Me.tbNUM_F.Text.Trim.PadLeft(3, "0"c)
        End If

        If Me.tbDATE_F.Text.Trim.Length = 10 Then
            sDATE_F = Me.tbDATE_F.Text.Substring(6, 4) & _
                        Me.tbDATE_F.Text.Substring(3, 2) & _
                            Me.tbDATE_F.Text.Substring(0, 2)
        End If
        Me.tbFileName.Text = "VBKEI_" & gBankRegNumber.Substring(0, 4) & _
                              "_" & gBankRegNumber.Substring(5, 4) & "_" & _
                              sDATE_F & "_" & _
                              sNUM_F & _
                              ".arj"
    End Sub
    ''' <summary>
    ''' Composes the archive name from the period, the bank's REGNB, the formation date and the next
    ''' free number from GetNextFreeNUM_ARJ. Every call queries the database, and it runs from Load,
    ''' from the date field and the period combos losing focus, and after a successful build or log
    ''' clearing.
    ''' </summary>
    Private Sub SetArchiveFileName()
        Dim sMonth, sYEAR As String
        Dim iDecade As Integer
        Dim sPeriodID, sNUM_F, sDATE_F As String

        sMonth = CStr(IIf(Len(CStr(Me.cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(Me.cmbMonth.SelectedIndex + 1), CStr(Me.cmbMonth.SelectedIndex + 1)))
        sYEAR = cmbYear.Text.Trim
        iDecade = Me.cmbDecade.SelectedIndex + 1
        ' The period part is the two-digit year, the two-digit month, "0" and the decade. Example:
        ' 2024, March, decade 2 gives "240302".
        sPeriodID = sYEAR.Substring(2, 2) & sMonth & "0" & iDecade.ToString

        sNUM_F = "000"
        sDATE_F = "YYYYMMDD"

        ' The database number overwrites whatever the user typed in tbNUM_F; it is padded to three
        ' digits, so 2 becomes "002".
        Me.tbNUM_F.Text = CStr(GetNextFreeNUM_ARJ())
        If Me.tbNUM_F.Text.Trim.Length > 0 Then
            sNUM_F = Me.tbNUM_F.Text.Trim.PadLeft(3, "0"c)
        End If

        ' A ten-character dd.MM.yyyy date is rearranged to yyyyMMdd, so "15.03.2024" becomes
        ' "20240315". Any other length leaves the literal "YYYYMMDD" in the name.
        If Me.tbDATE_F.Text.Trim.Length = 10 Then
            sDATE_F = Me.tbDATE_F.Text.Substring(6, 4) & _
                        Me.tbDATE_F.Text.Substring(3, 2) & _
                            Me.tbDATE_F.Text.Substring(0, 2)
        End If

        ' Every "/" in REGNB becomes "_". Example: period 240302, REGNB "1234/0005", date
        ' 15.03.2024 and number 2 give "ARHVBK240302_1234_0005_20240315_002.arj".
        Me.tbFileName.Text = "ARHVBK" & sPeriodID & "_" & _
                                BCCAS.Current.Bank.REGNB.Replace("/", "_") & "_" & _
                                sDATE_F & "_" & _
                                sNUM_F & _
                                ".arj"
    End Sub
    'Подготовка формы к запуску просчета
    Private Sub SetFormDisabled()
        GbFile.Enabled = False
        GbContent.Enabled = False
        btnMakeFile.Enabled = False
        btnMakeVBK.Enabled = False
        btnClose.Enabled = False
        gbEM.Enabled = False
    End Sub

    'Восстановление формы после просчета
    Private Sub SetFormEnabled()
        GbFile.Enabled = True
        GbContent.Enabled = True
        btnMakeFile.Enabled = True
        btnMakeVBK.Enabled = True
        btnClose.Enabled = True
        gbEM.Enabled = True
    End Sub

    ''' <summary>
    ''' Opens the folder dialog on the current archive folder when that folder exists. The choice
    ''' becomes the global gPathToARJ4498U_VBK, and it is saved through VK.SetPath only when Dir
    ''' reports it as an existing directory.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(sender As Object, e As EventArgs) Handles BtnFolderBrowser.Click
        Dim sPath As String
        sPath = Me.TbFilePath.Text.Trim

        If sPath.Length > 0 Then
            If sPath.Substring(sPath.Length - 1, 1) = "\" Then
                sPath = sPath.Substring(0, sPath.Length - 1)
            End If

            Try
                ' A failing Dir lookup is caught and ignored, so an unreadable path just opens the
                ' dialog without a preselected folder.
                If FileSystem.Dir(sPath, FileAttribute.Directory).Trim.Length <> 0 Then
                    Me.FolderBrowserDialog1.SelectedPath = sPath
                End If
            Catch exc As Exception
            End Try
        Else
            Me.FolderBrowserDialog1.SelectedPath = ""
        End If

        Dim result As DialogResult = Me.FolderBrowserDialog1.ShowDialog()
        If result = DialogResult.OK AndAlso Me.FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
            Me.TbFilePath.Text = Me.FolderBrowserDialog1.SelectedPath
            If FileSystem.Dir(Me.TbFilePath.Text, FileAttribute.Directory).Trim.Length <> 0 Then
                VK.SetPath(False, "PathToARJ4498U_VBK", Me.TbFilePath.Text.Trim)
            End If
            gPathToARJ4498U_VBK = Me.TbFilePath.Text.Trim
        End If

        Me.FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Validates the inputs needed to build VBK files and requires at least one violation that
    ''' btnMakeVBK_Click would process. Each failed check shows a message and returns False. An
    ''' empty DS_VIOL returns False with no message, because FillVIOL has already reported its
    ''' error.
    ''' </summary>
    Private Function CheckEM() As Boolean
        Dim INDX As Integer = 0
        Dim strPS_ID As String = ""

        CheckEM = False

        If Me.tbDATE_O.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата отправления архивного файла (дата передачи информации в уполномоченный орган валютного контроля).", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbDATE_O.Focus()
            Exit Function
        ElseIf Me.TbFilePathToEM.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к каталогу с электронными ВБК.", MsgBoxStyle.Exclamation, Me.Text)
            Me.BtnFolderBrowserEM.Focus()
            Exit Function
        ElseIf Not Directory.Exists(Me.TbFilePathToEM.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с электронными ВБК.", MsgBoxStyle.Exclamation, Me.Text)
            Me.BtnFolderBrowserEM.Focus()
            Exit Function
        ElseIf Me.chkNewDirectoryEM.Checked AndAlso Me.tbNewDirectoryEM.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbNewDirectoryEM.Focus()
            Exit Function
        End If

        ' FillVIOL leaves no table when its query failed, so this guard keeps Tables(0) from being
        ' read.
        If DS_VIOL.Tables.Count = 0 Then Exit Function

        For i As Long = 0 To DS_VIOL.Tables(0).Rows.Count - 1
            strPS_ID = DS_VIOL.Tables(0).Rows(i).Item("N_PS").ToString.Trim

            ' A row counts when N_PS has 22 characters, N_ACCEPT_AKT contains "173", N_PUNKT
            ' contains "19", or contains "24" together with one of "24 4", "ЧАСТЬ 4", "Ч. 4" or
            ' "Ч.4", and N_PS character 19 is 1, 2, 3, 4 or 9. Example: "Статья 24, часть 4"
            ' passes, while "Статья 24, часть 2" fails. The text matching in N_PUNKT is by
            ' substring, so any text containing "19" passes.
            If strPS_ID.Trim.Length = 22 _
            AndAlso ((DS_VIOL.Tables(0).Rows(i).Item("N_ACCEPT_AKT").ToString.Trim.IndexOf("173") >= 0) _
            And (DS_VIOL.Tables(0).Rows(i).Item("N_PUNKT").ToString.Trim.IndexOf("19") >= 0 _
                    Or (DS_VIOL.Tables(0).Rows(i).Item("N_PUNKT").ToString.Trim.IndexOf("24") >= 0 _
                        And (DS_VIOL.Tables(0).Rows(i).Item("N_PUNKT").ToString.Trim.IndexOf("24 4") >= 0 _
                         Or DS_VIOL.Tables(0).Rows(i).Item("N_PUNKT").ToString.Trim.ToUpper.IndexOf("ЧАСТЬ 4") >= 0 _
                         Or DS_VIOL.Tables(0).Rows(i).Item("N_PUNKT").ToString.Trim.ToUpper.IndexOf("Ч. 4") >= 0 _
                         Or DS_VIOL.Tables(0).Rows(i).Item("N_PUNKT").ToString.Trim.ToUpper.IndexOf("Ч.4") >= 0) _
                        )) _
                And (strPS_ID.Substring(19, 1) = "1" _
                    Or strPS_ID.Substring(19, 1) = "2" _
                    Or strPS_ID.Substring(19, 1) = "3" _
                    Or strPS_ID.Substring(19, 1) = "4" _
                    Or strPS_ID.Substring(19, 1) = "9")) Then

                INDX += 1
            End If
        Next i

        ' With nothing to process the user is told why and btnMakeVBK_Click stops before writing
        ' any file.
        If INDX = 0 Then
            Beep()
            MsgBox("В списке нарушений, за указанный отчётный период, отсутствуют нарушения по 173-ФЗ статья 19 и нарушения по 173-ФЗ статья 24 часть 4, или у нарушений снята отметка о включении в ЭС.", _
                    MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If

        Return True
    End Function

    ''' <summary>
    ''' Works like FillFullPathToARJ, but for the XML folder and its own subfolder option.
    ''' btnMakeVBK_Click writes into the folder returned here, and btnMakeFile_Click reads the
    ''' chosen files from it.
    ''' </summary>
    Private Sub FillFullPathToEM(ByRef Path As String)
        Path = TbFilePathToEM.Text.Trim
        If Me.chkNewDirectoryEM.Checked And Me.tbNewDirectoryEM.Text.Trim.Length > 0 Then
            If Path.Trim.Substring(Path.Trim.Length - 1, 1) <> "\" Then
                Path = Path & "\" & Me.tbNewDirectoryEM.Text.Trim
            Else
                Path = Path & Me.tbNewDirectoryEM.Text.Trim
            End If
            If Not Directory.Exists(Path) Then
                Directory.CreateDirectory(Path)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Bound to two buttons. It reloads the violations, validates them, picks the XML format from
    ''' the period, then for each qualifying row records the sending date and writes one VBK XML
    ''' file. A summary of processed, successful and failed rows is shown, and the grid is then
    ''' reloaded from the output folder.
    ''' </summary>
    Private Sub btnMakeVBK_Click(sender As Object, e As EventArgs) Handles btnMakeVBK.Click, btnMake_VBK.Click
        Dim strFILE_NAME As String = ""
        Dim N_PS As String = ""
        Dim RC As Integer = 0
        Dim strFullPathToEM As String = ""
        Dim sMonth As String
        Dim sYEAR As String
        Dim numrows As Integer = 0
        Dim numrows_Do As Integer = 0
        Dim numrows_Err As Integer = 0
        Dim errRC As Boolean = False

        ' FillVIOL runs before CheckEM, so the check always sees the violations of the currently
        ' selected period.
        Call FillVIOL()

        If Not CheckEM() Then Exit Sub

        FillFullPathToEM(strFullPathToEM)

        sMonth = CStr(IIf(Len(CStr(Me.cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(Me.cmbMonth.SelectedIndex + 1), CStr(Me.cmbMonth.SelectedIndex + 1)))
        sYEAR = cmbYear.Text.Trim
        Dim vt As constant.LowType
        Dim flF6663U As Boolean = True
        ' Year and month are joined into six characters, so a plain string comparison orders them
        ' chronologically. Periods from "202404" on use the U6663 builders; "202210" to "202403"
        ' use the older builders with U6062; anything earlier, e.g. "202209", uses the older
        ' builders with FZ265.
        If sYEAR & sMonth >= "202404" Then
            flF6663U = True
            vt = constant.LowType.U6663
        Else
            flF6663U = False
            If sYEAR & sMonth >= "202210" And sYEAR & sMonth < "202404" Then
                vt = constant.LowType.U6062
            Else
                vt = constant.LowType.FZ265
            End If
        End If

        Dim i As Long

        ' Assumes DS_VIOL has its table, which CheckEM has just confirmed.
        For i = 0 To DS_VIOL.Tables(0).Rows.Count - 1
            N_PS = DS_VIOL.Tables(0).Rows(i).Item("N_PS").ToString.Trim

            'formirovanie VBK
            If N_PS.Trim.Length = 22 _
            AndAlso ((DS_VIOL.Tables(0).Rows(i).Item("N_ACCEPT_AKT").ToString.Trim.IndexOf("173") >= 0) _
            And (DS_VIOL.Tables(0).Rows(i).Item("N_PUNKT").ToString.Trim.IndexOf("19") >= 0 _
                    Or (DS_VIOL.Tables(0).Rows(i).Item("N_PUNKT").ToString.Trim.IndexOf("24") >= 0 _
                        And (DS_VIOL.Tables(0).Rows(i).Item("N_PUNKT").ToString.Trim.IndexOf("24 4") >= 0 _
                         Or DS_VIOL.Tables(0).Rows(i).Item("N_PUNKT").ToString.Trim.ToUpper.IndexOf("ЧАСТЬ 4") >= 0 _
                         Or DS_VIOL.Tables(0).Rows(i).Item("N_PUNKT").ToString.Trim.ToUpper.IndexOf("Ч. 4") >= 0 _
                         Or DS_VIOL.Tables(0).Rows(i).Item("N_PUNKT").ToString.Trim.ToUpper.IndexOf("Ч.4") >= 0) _
                        )) _
                And (N_PS.Substring(19, 1) = "1" _
                    Or N_PS.Substring(19, 1) = "2" _
                    Or N_PS.Substring(19, 1) = "3" _
                    Or N_PS.Substring(19, 1) = "4" _
                    Or N_PS.Substring(19, 1) = "9")) Then

                    ' Builds the XML name from the parts of N_PS and of gBankRegNumber; the layout
                    ' matches the filter in FillGrid_VBK, so new files appear in the grid. A
                    ' failure here ends the whole handler without the summary and without
                    ' reloading the grid.
                    Try
                        strFILE_NAME = "VBK" & N_PS.Substring(0, 8) & "_" & N_PS.Substring(9, 4) & "_" & N_PS.Substring(14, 4) & "_" & N_PS.Substring(19, 1) & "_" & N_PS.Substring(21, 1) _
                            & "_" & gBankRegNumber.Substring(0, 4) _
                            & "_" & gBankRegNumber.Substring(5, 4) & ".xml"
                    Catch exc As Exception
                        numrows_Err += 1
                        MsgError("Ошибка при формировании имени файла электронной ВБК по УК: " & N_PS & vbCrLf & exc.ToString, constant.gAppFullName)
                        Exit Sub
                    End Try

                ' numrows counts every row that passes the filter, whether its XML is written or
                ' not.
                numrows += 1

                ' errRC is reset for each row, so a failed sent-date update skips only that row's
                ' XML and the loop continues.
                errRC = False

                ' Only system-recommended 173-ФЗ rows with these exact N_PUNKT texts get a sent
                ' date on the PS_IV_I record. For "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 3" it happens only
                ' when PS_IV_I_ID is present.
                If DS_VIOL.Tables(0).Rows(i).Item("PR_USER_ADD").ToString.Trim.ToUpper = "РЕКОМЕНДОВАНО СИСТЕМОЙ" _
                            And DS_VIOL.Tables(0).Rows(i).Item("N_ACCEPT_AKT").ToString.Trim.ToUpper = "173-ФЗ" _
                            And (DS_VIOL.Tables(0).Rows(i).Item("N_PUNKT").ToString.Trim.ToUpper = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 1" _
                                Or DS_VIOL.Tables(0).Rows(i).Item("N_PUNKT").ToString.Trim.ToUpper = "СТАТЬЯ 24, ЧАСТЬ 4" _
                                Or (DS_VIOL.Tables(0).Rows(i).Item("N_PUNKT").ToString.Trim.ToUpper = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 3" _
                                    And Not IsDBNull(DS_VIOL.Tables(0).Rows(i).Item("PS_IV_I_ID")))) Then


                        RC = FIX_D_SENT_PS_IV_I(CInt(DS_VIOL.Tables(0).Rows(i).Item("RESIDENT_ID")), CInt(DS_VIOL.Tables(0).Rows(i).Item("SPR_PS_ID")), CInt(DS_VIOL.Tables(0).Rows(i).Item("PS_IV_I_ID")), CInt(DS_VIOL.Tables(0).Rows(i).Item("VIOLATION_ID")), CInt(DS_VIOL.Tables(0).Rows(i).Item("VIOLATION_NPP")), sYEAR, sMonth)

                        If RC <> 0 Then
                            numrows_Err += 1
                            errRC = True
                        End If
                    End If

                ' A "ПУНКТ 3" row that has both ids goes through both updates, and each failure
                ' adds one to numrows_Err, so one row can count twice.
                If DS_VIOL.Tables(0).Rows(i).Item("PR_USER_ADD").ToString.Trim.ToUpper = "РЕКОМЕНДОВАНО СИСТЕМОЙ" _
                            And DS_VIOL.Tables(0).Rows(i).Item("N_ACCEPT_AKT").ToString.Trim.ToUpper = "173-ФЗ" _
                            And (DS_VIOL.Tables(0).Rows(i).Item("N_PUNKT").ToString.Trim.ToUpper = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 2" _
                                Or (DS_VIOL.Tables(0).Rows(i).Item("N_PUNKT").ToString.Trim.ToUpper = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 3" _
                                    And Not IsDBNull(DS_VIOL.Tables(0).Rows(i).Item("PS_IV_II_ID")))) Then

                    RC = FIX_D_SENT_PS_IV_II(CInt(DS_VIOL.Tables(0).Rows(i).Item("RESIDENT_ID")), CInt(DS_VIOL.Tables(0).Rows(i).Item("SPR_PS_ID")), CInt(DS_VIOL.Tables(0).Rows(i).Item("PS_IV_II_ID")), CInt(DS_VIOL.Tables(0).Rows(i).Item("VIOLATION_ID")), CInt(DS_VIOL.Tables(0).Rows(i).Item("VIOLATION_NPP")), sYEAR, sMonth)
                    If RC <> 0 Then
                        numrows_Err += 1
                        errRC = True
                    End If
                    End If

                    ' The XML is written only when neither sent-date update failed for this row.
                    If Not errRC Then
                        Try
                            If N_PS.Substring(19, 1) = "1" _
                            Or N_PS.Substring(19, 1) = "2" _
                            Or N_PS.Substring(19, 1) = "3" _
                            Or N_PS.Substring(19, 1) = "4" _
                            Or N_PS.Substring(19, 1) = "9" Then

                                ' Both builders receive the period's format value vt, the output
                                ' folder, the file name, the current time and the sending date
                                ' text. A return code of 0 means success.
                                If flF6663U Then
                                    RC = VK.Make_XML_VBK_KONTRAKT_181I_6663U(N_PS, CInt(DS_VIOL.Tables(0).Rows(i).Item("RESIDENT_ID")), CInt(DS_VIOL.Tables(0).Rows(i).Item("SPR_PS_ID")), strFullPathToEM, strFILE_NAME, DateAndTime.Now, vt, Me.tbDATE_O.Text.Trim, 0)
                                Else
                                    RC = VK.Make_XML_VBK_KONTRAKT_181I(N_PS, CInt(DS_VIOL.Tables(0).Rows(i).Item("RESIDENT_ID")), CInt(DS_VIOL.Tables(0).Rows(i).Item("SPR_PS_ID")), strFullPathToEM, strFILE_NAME, DateAndTime.Now(), vt, Me.tbDATE_O.Text.Trim, 0)
                                End If
                            End If

                            If N_PS.Substring(19, 1) = "5" Then
                                If flF6663U Then
                                    RC = VK.Make_XML_VBK_KREDIT_181I_6663U(N_PS, CInt(DS_VIOL.Tables(0).Rows(i).Item("RESIDENT_ID")), CInt(DS_VIOL.Tables(0).Rows(i).Item("SPR_PS_ID")), strFullPathToEM, strFILE_NAME, DateAndTime.Now(), vt, Me.tbDATE_O.Text.Trim)
                                Else
                                    RC = VK.Make_XML_VBK_KREDIT_181I(N_PS, CInt(DS_VIOL.Tables(0).Rows(i).Item("RESIDENT_ID")), CInt(DS_VIOL.Tables(0).Rows(i).Item("SPR_PS_ID")), strFullPathToEM, strFILE_NAME, DateAndTime.Now(), vt, Me.tbDATE_O.Text.Trim)
                                End If
                            End If
                        Catch exc As Exception
                            numrows_Err += 1
                            MsgError("Ошибка при формировании электронной ВБК по УК : " & N_PS & vbCrLf & exc.ToString, constant.gAppFullName)
                            ' An exception or a nonzero code stops the loop, so later rows are not
                            ' processed; the summary and the grid refresh still run.
                            Exit For
                        End Try

                        If RC <> 0 Then
                            numrows_Err += 1
                            MsgBox("Ошибка при формировании электронной ВБК по УК : " & N_PS & vbCrLf & "Код ошибки: " & RC.ToString, MsgBoxStyle.Exclamation, Me.Text)
                            Exit For
                        Else
                            numrows_Do += 1
                        End If
                    End If
                End If
            Next i

            ' The three counters are reported as they stand when the loop ended, whether it
            ' finished or stopped early.
            MsgBox("Всего обработано записей   :   " & numrows & vbCrLf & vbCrLf & "из них: " & vbCrLf & "- успешно обработано       :   " & numrows_Do & vbCrLf & "- обработано c ошибками    :   " & numrows_Err, MsgBoxStyle.Information, Me.Text)

        ' The grid is reloaded from the folder the files were written to, which may be the new
        ' subfolder.
        FillGrid_VBK(strFullPathToEM)
    End Sub

    ''' <summary>
    ''' Sets the sent date of a PS_IV_I record to tbDATE_O through PS_IV_I_FIX_D_SENT, linking it to
    ''' the violation and to the period. It returns the procedure's RC, where btnMakeVBK_Click
    ''' treats anything but 0 as failure, or -10 after an exception.
    ''' </summary>
    Private Function FIX_D_SENT_PS_IV_I(ByVal intRESIDENT_ID As Integer, _
                                        ByVal intPS_ID As Integer, _
                                        ByVal intPS_IV_I_ID As Integer, _
                                        ByVal intVIOLATION_ID As Integer, _
                                        ByVal intVIOLATION_NPP As Integer, _
                                        ByVal strYear As String, _
                                        ByVal strMonth As String) As Integer
        Dim Ds As New DataSet
        Dim intRC As Integer = 0

        Try
            ' The ids and the date are spliced into the EXECUTE text; only the year and the month
            ' go in as parameters.
            Dim daPS_IV_I As New SqlClient.SqlDataAdapter("EXECUTE PS_IV_I_FIX_D_SENT " & _
                                                                " @BANK_ID" & vbTab & "    = " & gBANK_ID.ToString & ", " & _
                                                                " @RESIDENT_ID  = " & intRESIDENT_ID.ToString & ", " & _
                                                                " @PS_ID        = " & intPS_ID.ToString & ", " & _
                                                                " @ID           = " & intPS_IV_I_ID.ToString & ", " & _
                                                                " @D_SENT" & vbTab & "    = " & FormatDateForSQL(tbDATE_O.Text.Trim) & ", " & _
                                                                " @YEAR          = @YEAR, " & _
                                                                " @MONTH         = @MONTH, " & _
                                                                " @VIOLATION_ID  = " & intVIOLATION_ID.ToString & ", " & _
                                                                " @VIOLATION_NPP = " & intVIOLATION_NPP.ToString & ", " & _
                                                                " @RC           = 0", gConString)
            With daPS_IV_I.SelectCommand.Parameters
                .AddWithValue("@YEAR", strYear.Trim)
                .AddWithValue("@MONTH", strMonth.Trim)
            End With
            daPS_IV_I.SelectCommand.CommandTimeout = gCommandTimeout

            daPS_IV_I.Fill(Ds)

            intRC = Ds.Tables(0).Rows(0).Item("RC")
        Catch exc As System.Exception
            intRC = -10
            MsgError("Ошибка при выполнении хранимой процедуры PS_IV_I_FIX_D_SENT." & vbCrLf & exc.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

        Return intRC
    End Function


    ''' <summary>
    ''' Same flow as FIX_D_SENT_PS_IV_I, but for PS_IV_II records through PS_IV_II_FIX_D_SENT. It
    ''' also returns the RC value or -10.
    ''' </summary>
    Private Function FIX_D_SENT_PS_IV_II(ByVal intRESIDENT_ID As Integer, _
                                        ByVal intPS_ID As Integer, _
                                        ByVal intPS_IV_II_ID As Integer, _
                                        ByVal intVIOLATION_ID As Integer, _
                                        ByVal intVIOLATION_NPP As Integer, _
                                        ByVal strYear As String, _
                                        ByVal strMonth As String) As Integer
        Dim Ds As New DataSet
        Dim intRC As Integer = 0

        Try
            Dim daPS_IV_II As New SqlClient.SqlDataAdapter("EXECUTE PS_IV_II_FIX_D_SENT " & _
                                                                " @BANK_ID" & vbTab & "     = " & gBANK_ID.ToString & ", " & _
                                                                " @RESIDENT_ID   = " & intRESIDENT_ID.ToString & ", " & _
                                                                " @PS_ID         = " & intPS_ID.ToString & ", " & _
                                                                " @ID            = " & intPS_IV_II_ID.ToString & ", " & _
                                                                " @D_SENT" & vbTab & "     = " & FormatDateForSQL(tbDATE_O.Text.Trim) & ", " & _
                                                                " @YEAR          = @YEAR, " & _
                                                                " @MONTH         = @MONTH, " & _
                                                                " @VIOLATION_ID  = " & intVIOLATION_ID.ToString & ", " & _
                                                                " @VIOLATION_NPP = " & intVIOLATION_NPP.ToString & ", " & _
                                                                " @RC            = 0", gConString)
            With daPS_IV_II.SelectCommand.Parameters
                .AddWithValue("@YEAR", strYear.Trim)
                .AddWithValue("@MONTH", strMonth.Trim)
            End With
            daPS_IV_II.SelectCommand.CommandTimeout = gCommandTimeout

            daPS_IV_II.Fill(Ds)

            intRC = Ds.Tables(0).Rows(0).Item("RC")
        Catch exc As System.Exception
            intRC = -10
            MsgError("Ошибка при выполнении хранимой процедуры PS_IV_II_FIX_D_SENT." & vbCrLf & exc.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

        Return intRC
    End Function

    ''' <summary>
    ''' After a confirmation that names the period (e.g. "Март 2024 2 декада"),
    ''' U4498_ARHVBK_DECADE_DELETE removes the period's logged VBK and archive information.
    ''' Answering No leaves the log untouched.
    ''' </summary>
    Private Sub btnClearLog_Click(sender As Object, e As EventArgs) Handles btnClearLog.Click

        Dim sMonth, sYEAR As String
        Dim iDecade As Integer

        sMonth = CStr(IIf(Len(CStr(Me.cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(Me.cmbMonth.SelectedIndex + 1), CStr(Me.cmbMonth.SelectedIndex + 1)))
        sYEAR = Me.cmbYear.Text.Trim
        iDecade = cmbDecade.SelectedIndex + 1

        If BCCAS.Message.Question("Из журнала будет удалена информация о формировании электронных ВБК и архивных файлов за отчётный период """ & GetReportPeriodAsText(sYEAR, sMonth, iDecade) & """." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                                                     "Если архивный файл уже направлен в ТУ Банка России, то после удаления информации из журнала будет невозможно принять извещения о принятии (об отказе в принятии) архивных файлов и ЭВБК.", _
                                                    "Очистить журнал?", "Удаление информации из журнала", False) = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else
            Dim sqlComm As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.U4498_ARHVBK_DECADE_DELETE", CommandType.StoredProcedure)
            With sqlComm.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                .AddWithValue("@YEAR", sYEAR)
                .AddWithValue("@MONTH", sMonth)
                .AddWithValue("@DECADE", iDecade)
            End With

            Dim result As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(sqlComm)
            If result.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
                ' Return codes: 0 means deleted; 10 means receipt notices have already arrived, so
                ' nothing can be deleted; 100 means the deletion failed. Any other code is shown
                ' as it is.
                Select Case result.ReturnValue
                    Case 0
                        BCCAS.Message.Information("Информация удалена из журнала.", "Удаление информации из журнала")
                        ' After a deletion the archive name is rebuilt, so the number part is
                        ' fetched again from the database.
                        SetArchiveFileName()
                    Case 10
                        BCCAS.Message.Information("Невозможно удалить сведения об архивном файле, так как получены извещения о принятии (об отказе в принятии) архивных файлов и ЭВБК.", "Удаление информации из журнала")
                    Case 100
                        BCCAS.Message.Information("Ошибка при удалении сведений об архивном файле.", "Удаление информации из журнала")
                    Case Else
                        BCCAS.Message.Information("Необработанный код возврата: " & result.ReturnValue.ToString, "Удаление информации из журнала")
                End Select
            Else
                BCCAS.Message.Error("Ошибка при удалении информации из журнала.", result.Error, "Удаление информации из журнала")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every edit of the number box is passed to FiltrInputNumber.
    ''' </summary>
    Private Sub tbNUM_f_TextChanged(sender As Object, e As EventArgs) Handles tbNUM_F.TextChanged
        Call FiltrInputNumber(Me.tbNUM_F)
    End Sub

    ''' <summary>
    ''' Enter moves the focus to the next control instead of being typed into the box.
    ''' </summary>
    Private Sub TxtNUM_Z_KeyDown(sender As Object, e As KeyEventArgs) Handles tbNUM_F.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub TxtDATE_Z_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDATE_F.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbFIO_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub TxtDOLGNOST_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtTELEFON_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.tbNUM_F.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The date is normalised first, because SetArchiveFileName needs a ten-character dd.MM.yyyy
    ''' value to put the date into the name.
    ''' </summary>
    Private Sub TxtDATE_Z_LostFocus(sender As Object, e As EventArgs) Handles tbDATE_F.LostFocus
        Call FormatInputDate(Me.tbDATE_F, True)
        Me.SetArchiveFileName()
    End Sub

    Private Sub TxtDATE_Z_TextChanged(sender As Object, e As EventArgs) Handles tbDATE_F.TextChanged
        Call FiltrInputDate(Me.tbDATE_F)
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

    Private Sub BtnFolderBrowserEM_Click(sender As Object, e As EventArgs) Handles BtnFolderBrowserEM.Click
        Dim sPath As String
        sPath = Me.TbFilePathToEM.Text.Trim

        If sPath.Length > 0 Then
            If sPath.Substring(sPath.Length - 1, 1) = "\" Then
                sPath = sPath.Substring(0, sPath.Length - 1)
            End If

            Try
                If FileSystem.Dir(sPath, FileAttribute.Directory).Trim.Length <> 0 Then
                    Me.FolderBrowserDialog1.SelectedPath = sPath
                End If
            Catch exc As Exception
            End Try
        Else
            Me.FolderBrowserDialog1.SelectedPath = ""
        End If

        Dim result As DialogResult = Me.FolderBrowserDialog1.ShowDialog()
        If result = DialogResult.OK AndAlso Me.FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
            Me.TbFilePathToEM.Text = Me.FolderBrowserDialog1.SelectedPath
            If FileSystem.Dir(Me.TbFilePathToEM.Text, FileAttribute.Directory).Trim.Length <> 0 Then
                VK.SetPath(False, "PathToVBK4498U", Me.TbFilePathToEM.Text.Trim)
            End If
            gPathToVBK4498U = Me.TbFilePathToEM.Text.Trim
            FillGrid_VBK(Me.TbFilePathToEM.Text)
        End If

        Me.FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Enables the subfolder box only while the option is on. An empty box gets today's date as
    ''' dd.MM.yyyy, and turning the option off clears the name, so FillFullPathToARJ falls back to
    ''' the base folder.
    ''' </summary>
    Private Sub chkNewDirectory_CheckedChanged(sender As Object, e As EventArgs) Handles chkNewDirectory.CheckedChanged
        Me.tbNewDirectory.Enabled = Me.chkNewDirectory.Checked
        If Me.chkNewDirectory.Checked And Me.tbNewDirectory.Text.Trim.Length = 0 Then
            Me.tbNewDirectory.Text = Format(DateTime.Now, "dd.MM.yyyy")
        End If
        If Not Me.chkNewDirectory.Checked Then
            Me.tbNewDirectory.Text = ""
        End If
    End Sub

    Private Sub tbNewDirectory_TextChanged(sender As Object, e As EventArgs) Handles tbNewDirectory.TextChanged
        Call FiltrFileName(Me.tbNewDirectory)
    End Sub

    Private Sub tbDATE_O_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDATE_O.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_O_TextChanged(sender As Object, e As EventArgs) Handles tbDATE_O.TextChanged
        Call FiltrInputDate(Me.tbDATE_O)
    End Sub

    Private Sub tbDATE_O_LostFocus(sender As Object, e As EventArgs) Handles tbDATE_O.LostFocus
        Call FormatInputDate(Me.tbDATE_O, True)
    End Sub

    Private Sub TbFilePathToEM_TextChanged(sender As Object, e As EventArgs) Handles TbFilePathToEM.TextChanged

    End Sub

    Private Sub tbNewDirectoryEM_KeyDown(sender As Object, e As KeyEventArgs) Handles tbNewDirectoryEM.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.tbNUM_F.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the grid in step with the folder FillFullPathToEM would return. Turning the option off
    ''' lists the base folder again; turning it on lists the dated subfolder, but only when it
    ''' already exists, otherwise the grid keeps its previous content.
    ''' </summary>
    Private Sub chkNewDirectoryEM_CheckedChanged(sender As Object, e As EventArgs) Handles chkNewDirectoryEM.CheckedChanged
        Me.tbNewDirectoryEM.Enabled = Me.chkNewDirectoryEM.Checked
        If Me.chkNewDirectoryEM.Checked And Me.tbNewDirectoryEM.Text.Trim.Length = 0 Then
            Me.tbNewDirectoryEM.Text = Format(DateTime.Now, "dd.MM.yyyy")
        End If
        If Not Me.chkNewDirectoryEM.Checked Then
            Me.tbNewDirectoryEM.Text = ""
            If Directory.Exists(Me.TbFilePathToEM.Text.Trim) Then
                Call FillGrid_VBK(Me.TbFilePathToEM.Text.Trim)
            End If
        End If

        ' The subfolder path is joined here the same way FillFullPathToEM joins it, so the grid
        ' and the archive build look in the same folder.
        If Me.TbFilePathToEM.Text.Trim.Length > 0 And Me.chkNewDirectoryEM.Checked And Me.tbNewDirectoryEM.Text.Trim.Length > 0 Then
            Dim sFullPathToEM As String = Me.TbFilePathToEM.Text.Trim
            If sFullPathToEM.Trim.Substring(sFullPathToEM.Trim.Length - 1, 1) <> "\" Then
                sFullPathToEM = sFullPathToEM & "\" & Me.tbNewDirectoryEM.Text.Trim
            Else
                sFullPathToEM = sFullPathToEM & Me.tbNewDirectoryEM.Text.Trim
            End If
            If Directory.Exists(sFullPathToEM) Then
                Call FillGrid_VBK(sFullPathToEM)
            End If
        End If
    End Sub

    ''' <summary>
    ''' FrmMonth returns the picked date in sDate; an empty result keeps the current text. The
    ''' archive name is rebuilt afterwards, because the formation date is part of it.
    ''' </summary>
    Private Sub btnMonth_DATE_F_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_F.Click
        Dim s As String = Me.tbDATE_F.Text.Trim

        Dim frm As New FrmMonth(s, False)
        frm.ShowDialog()
        Me.tbDATE_F.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, Me.tbDATE_F.Text)
        frm.Dispose()
        Me.SetArchiveFileName()
    End Sub
    Private Sub btnMonth_DATE_O_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_O.Click
        Dim s As String = Me.tbDATE_O.Text.Trim

        Dim frm As New FrmMonth(s, False)
        frm.ShowDialog()
        Me.tbDATE_O.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, Me.tbDATE_O.Text)
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Turns a period into text for the confirmation message, e.g. ("2024", "03", 2) gives "Март
    ''' 2024 2 декада". _month must convert to a number; a value outside 1 to 12 leaves the month
    ''' name empty, and the text then starts with a space.
    ''' </summary>
    Private Function GetReportPeriodAsText(_year As String, _month As String, _decade As Integer) As String
        Dim _mounth_text As String = ""
        Select Case CInt(_month)
            Case 1
                _mounth_text = "Январь"
            Case 2
                _mounth_text = "Февраль"
            Case 3
                _mounth_text = "Март"
            Case 4
                _mounth_text = "Апрель"
            Case 5
                _mounth_text = "Май"
            Case 6
                _mounth_text = "Июнь"
            Case 7
                _mounth_text = "Июль"
            Case 8
                _mounth_text = "Август"
            Case 9
                _mounth_text = "Сентябрь"
            Case 10
                _mounth_text = "Октябрь"
            Case 11
                _mounth_text = "Ноябрь"
            Case 12
                _mounth_text = "Декабрь"
        End Select
        _mounth_text = _mounth_text & " " & _year.ToString & " " & _decade.ToString & " декада"
        Return _mounth_text
    End Function

    ''' <summary>
    ''' Keeps the "current / total" counter in step as the user moves through the grid.
    ''' </summary>
    Private Sub gridVBK_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridVBK.CurrentCellChanged
        LbCount.Text = CStr(IIf(Me.gridVBK.Rows.Count = 0, "0", CStr(Me.gridVBK.CurrentRowIndex + 1))) & " / " & Me.gridVBK.Rows.Count.ToString
    End Sub

    ''' <summary>
    ''' Each period combo rebuilds the archive name when it loses focus, so the name and the number
    ''' always follow the selected period.
    ''' </summary>
    Private Sub cmbYear_LostFocus(sender As Object, e As EventArgs) Handles cmbYear.LostFocus
        Me.SetArchiveFileName()
    End Sub

    Private Sub cmbMonth_LostFocus(sender As Object, e As EventArgs) Handles cmbMonth.LostFocus
        Me.SetArchiveFileName()
    End Sub

    Private Sub cmbDecade_LostFocus(sender As Object, e As EventArgs) Handles cmbDecade.LostFocus
        Me.SetArchiveFileName()
    End Sub

    Private Sub cmbYear_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbYear.SelectedIndexChanged

    End Sub


End Class

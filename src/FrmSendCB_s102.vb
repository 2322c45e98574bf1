' Prepares bank control statements (contracts when TYPE_PS is 0, credit agreements when it is 1)
' for accounts deregistered within a chosen closing-date range. It writes one XML file per
' account, checks each file against an XSD, packs the files into an ARJ archive (possibly in
' several volumes) and copies it to the central-bank folder. The user first loads the account list
' for the range through FillListPS, which also fetches the package sequence number. btnGo_Click
' then refuses to run unless the grid still matches the range typed in the boxes. Each generated
' file is written to a text protocol and recorded in a send log, and the run's log rows are
' deleted again if the user abandons the run or the archive folder cannot be created. Form-level
' fields carry the package number, date stamp, archive prefix and working folder between these
' steps.
Imports System.IO
Imports BCCAS
Imports BCCAS.Common
Imports BCCAS.Message
Imports BCCAS.Security
Imports BCCAS.Security.Sql
Imports ELSANOR.VK
Imports System.Data.SqlClient

Public Class FrmSendCB_s102

    ''' <summary>
    ''' Selects the statement kind for the whole form: it drives the title, the archive prefix,
    ''' which XML generator runs, several error texts and the VBK_TYPE passed to the send-log
    ''' procedures.
    ''' </summary>
    Dim TYPE_PS As Integer ' = 0 - контракты 
    ' = 1 - кредитные договоры

    Dim remD_CLOSE_BEG As String = "" ' Предыдущие Начальные дата отчетного периода
    ''' <summary>
    ''' Together with remD_CLOSE_BEG, this holds the range the grid was last loaded with. Check
    ''' stops the run when either text box differs from it, so files are built only from a list that
    ''' belongs to the typed range.
    ''' </summary>
    Dim remD_CLOSE_END As String = "" ' Предыдущие Конечные дата отчетного периода

    ''' <summary>
    ''' Package sequence number read from the second result set of the list query and left-padded to
    ''' two digits. It appears in the protocol, archive and remark names and in each log row, so an
    ''' empty value blocks the run in Check.
    ''' </summary>
    Dim ARJ_NPP As String = "" ' Порядковый номер пакета

    ''' <summary>
    ''' Temporary folder created afresh on each run. The XML files and the remark file are written
    ''' here, and the whole folder is then archived.
    ''' </summary>
    Dim gPathVBK As String = ""

    ''' <summary>
    ''' Base date as yyyyMMdd, set on load. The protocol name uses the whole value, while archive
    ''' and remark names use its yyMMdd part through Mid(..., 3, 6).
    ''' </summary>
    Dim strYYYYMMDD As String = ""

    ''' <summary>
    ''' Archive name prefix chosen on load from TYPE_PS. It stays empty for any TYPE_PS value other
    ''' than 0 or 1.
    ''' </summary>
    Dim sIDArj As String = ""

    ''' <summary>
    ''' Path of the last protocol written. btnProtocol_Click opens this file, or reports that no
    ''' protocol exists while the path is still empty.
    ''' </summary>
    Dim sFileProtokol As String = ""

    ''' <summary>
    ''' These two fields keep the range that was typed before chkAllPS was ticked, so it can be
    ''' restored when the box is cleared.
    ''' </summary>
    Dim D_CLOSE_BEG_Before_chkAllPS As String = "" ' Текущие начальная дата отчетного периода перед выбором chkAllPS
    Dim D_CLOSE_END_Before_chkAllPS As String = "" ' Текущие конечная дата отчетного периода перед выбором chkAllPS


    ''' <summary>
    ''' Отчеты по УК, снятым с учета, за выбранный месяц
    ''' </summary>
    ''' <param name="pTYPE_PS">= 0 - контракты
    ''' = 1 - кредитные договоры</param>
    ''' <summary>TYPE_PS of the form: VBK of contracts (0) or of credit agreements (1).</summary>
    Public Enum Sign_s102 As Integer
        s1102_011 = 0
        s401_020 = 1
    End Enum

    ''' <summary>
    ''' TYPE_PS must be set here because the Load handler reads it to choose the title and the
    ''' archive prefix.
    ''' </summary>
    Public Sub New(pTYPE_PS As Integer)
        InitializeComponent()
        TYPE_PS = pTYPE_PS
    End Sub

    Private Sub FrmSendCB_EveryDay_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If TYPE_PS = 0 Then
            Me.Text = "Подготовка информации ВБК (контракты) для передачи в ЦБ России"
            sIDArj = "ZVBK"
        End If
        If TYPE_PS = 1 Then
            Me.Text = "Подготовка информации ВБК (кредитные договоры) для передачи в ЦБ России"
            sIDArj = "ZKR"
        End If

        ' Both ends of the range start at the base date, so the first list load covers accounts
        ' closed on that single day.
        Me.tbD_CLOSE_BEG.Text = Format(gBaseDate, "dd.MM.yyyy")
        Me.tbD_CLOSE_END.Text = Format(gBaseDate, "dd.MM.yyyy")

        ' Заполняем gridPS списком УК, с которыми проводились операции за выбранный месяц
        FillListPS()

        strYYYYMMDD = Format(gBaseDate, "yyyyMMdd")

        SetLabelsBold(Me)

        ' если субъект аудита, то запрещаем работать с этой формой
        If Current.User.IsAUDIT Then
            ' Audit users can still load the list and open the protocol; only starting generation
            ' is blocked.
            Me.btnGo.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Runs the list procedure for the bank, TYPE_PS and the typed range, and fills the grid from
    ''' the first result set. A second result set, when present, supplies the package number from
    ''' its first row; when it is absent, ARJ_NPP keeps its previous value. Any failure, including
    ''' an empty second set, is shown as an error message, and the Finally block always closes the
    ''' shared connection.
    ''' </summary>
    Private Sub FillListPS()
        Dim dsPS As New DataSet()

        Try
            gConString.Open() ' Открываем соединение с БД

            ' Each date passes through FormatDateForSQL before it is spliced into the EXECUTE
            ' text. TYPE_PS limits the list to contracts or to credit agreements.
            Dim strSQL As String = "EXECUTE VBK_LIST_TO_CB_S102 " +
                "        @BANK_ID        = " + gBANK_ID.ToString +
                ",        @TYPE_PS        = " + TYPE_PS.ToString +
                ",        @D_CLOSE_BEG    = " + FormatDateForSQL(Me.tbD_CLOSE_BEG.Text.Trim) +
                ",        @D_CLOSE_END    = " + FormatDateForSQL(Me.tbD_CLOSE_END.Text.Trim)
            Dim daPS As New SqlDataAdapter(strSQL, gConString) ' Задаем запрос
            ' The shared command timeout is applied because the list procedure may run long over
            ' wide ranges.
            daPS.SelectCommand.CommandTimeout = CInt(Common.gCommandTimeout)
            daPS.Fill(dsPS) ' Выполняем запрос

            ' Заполняем gridPS 
            gridPS.UpdateDataSource(dsPS.Tables(0))

            ' These values are stored only after the grid has been filled. If the query throws,
            ' the previously remembered range stays, and Check will flag any difference from the
            ' typed range.
            remD_CLOSE_BEG = Me.tbD_CLOSE_BEG.Text
            remD_CLOSE_END = Me.tbD_CLOSE_END.Text

            If dsPS.Tables.Count > 1 Then
                ARJ_NPP = dsPS.Tables(1).Rows(0)("ARJ_NPP").ToString

                ' Example: a returned 7 becomes 07, while 12 stays 12. Only one-character values
                ' are padded.
                If ARJ_NPP.Length = 1 Then
                    ARJ_NPP = "0" + ARJ_NPP
                End If

            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы PS." & vbCrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close() ' Закрываем соединение с БД
        End Try

    End Sub


    ''' <summary>
    ''' Enter moves focus to the other date box instead of being passed on, so the two boxes
    ''' alternate on Enter.
    ''' </summary>
    Private Sub tbD_CLOSE_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_CLOSE_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_CLOSE_END.Focus()
        End If
    End Sub
    Private Sub tbD_CLOSE_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE_BEG.LostFocus
        FormatInputDate(Me.tbD_CLOSE_BEG, True)
    End Sub

    Private Sub tbD_CLOSE_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_CLOSE_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_CLOSE_BEG.Focus()
        End If
    End Sub
    Private Sub tbD_CLOSE_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE_END.LostFocus
        FormatInputDate(Me.tbD_CLOSE_END, True)
    End Sub

    Private Sub tbD_CLOSE_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE_BEG.TextChanged
        FiltrInputDate(Me.tbD_CLOSE_BEG)
    End Sub
    Private Sub tbD_CLOSE_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE_END.TextChanged
        FiltrInputDate(Me.tbD_CLOSE_END)
    End Sub

    Private Sub btnMonth_D_CLOSE_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_CLOSE_C.Click
        Dim frmM As FrmMonth
        frmM = New FrmMonth(Me.tbD_CLOSE_BEG.Text.Trim, False)
        frmM.ShowDialog()
        ' An empty sDate from the month dialog keeps the current text, so the box is never blanked
        ' by the picker.
        Me.tbD_CLOSE_BEG.Text = IIf(frmM.sDate.Trim.Length > 0, frmM.sDate.Trim, Me.tbD_CLOSE_BEG.Text)
    End Sub
    Private Sub btnMonth_D_CLOSE_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_CLOSE_PO.Click
        Dim frmM As FrmMonth
        frmM = New FrmMonth(Me.tbD_CLOSE_END.Text.Trim, False)
        frmM.ShowDialog()
        Me.tbD_CLOSE_END.Text = IIf(frmM.sDate.Trim.Length > 0, frmM.sDate.Trim, Me.tbD_CLOSE_END.Text)
    End Sub

    ''' <summary>
    ''' Validates only the date range: both ends must be filled, the start must not be later than
    ''' the end, and the start must not precede the fixed start of the reporting obligation.
    ''' Comparisons go through FormatDateForEqual. Each failure shows a message, focuses the
    ''' offending box and returns False.
    ''' </summary>
    Private Function CheckUsl() As Boolean

        CheckUsl = False

        ' Проверяем задание интервала Даты снятия с учета
        If Me.tbD_CLOSE_BEG.Text.Trim.Length = 0 Then
            Information("Укажите начальную дату интервала дат снятия с учета.", "", Me.Text)
            Me.tbD_CLOSE_BEG.Focus()
            Exit Function
        End If
        If Me.tbD_CLOSE_END.Text.Trim.Length = 0 Then
            Information("Укажите конечную дату интервала дат снятия с учета.", "", Me.Text)
            Me.tbD_CLOSE_END.Focus()
            Exit Function
        End If
        If FormatDateForEqual(tbD_CLOSE_BEG.Text.Trim) > FormatDateForEqual(tbD_CLOSE_END.Text.Trim) Then
            Information("Начальная дата интервала превышает конечную.", "", Me.Text)
            Me.tbD_CLOSE_BEG.Focus()
            Exit Function
        End If

        ' Проверяем задание интервала дат на начало обязательности передачи
        If FormatDateForEqual(Me.tbD_CLOSE_BEG.Text.Trim) < FormatDateForEqual("01.03.2018") Then
            Information("Передача ВБК по УК в ЦБ России по критериям строки 141 Приложения 2 к 6406-У осуществляется для УК, снятых с учета с 01.03.2018 г. по основаниям, указанным в пунктах 6.1.1 и 6.1.3 Инструкции Банка России №181-И.", "", Me.Text)
            Me.tbD_CLOSE_BEG.Focus()
            Exit Function
        End If

        CheckUsl = True

    End Function

    ''' <summary>
    ''' Full precondition check before generation, returning False at the first failed rule. It
    ''' checks the range rules from CheckUsl, that the output and protocol folders are set and
    ''' exist, that the base date is not before the obligation start, that the grid was loaded for
    ''' exactly the typed range, that the grid is not empty, and that a package number is known.
    ''' </summary>
    Private Function Check()

        Check = False

        If Not CheckUsl() Then Exit Function

        '---- Проверяем задание пути сохранения файлов, передаваемых в ЦБ России
        If gPathCentralBank.Length = 0 Then
            Information("Не указан каталог для информации, передаваемой в ЦБ России.", "")
            Exit Function
        End If
        If Not Directory.Exists(gPathCentralBank) Then
            Information("Каталог для информации, передаваемой в ЦБ России, не найден.", "")
            Exit Function
        End If
        If gPathProtokol.Length = 0 Then
            Information("Не указан каталог для протоколов.", "")
            Exit Function
        End If
        If Not Directory.Exists(gPathProtokol) Then
            Information("Каталог для протоколов не найден.", "")
            Exit Function
        End If

        If FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) < FormatDateForEqual("01.03.2018") Then
            Information("Передача ВБК по УК в ЦБ России по критериям строки 141 Приложения 2 к 6406-У осуществляется с 01.03.2018 г.", "", Me.Text)
            Me.tbD_CLOSE_BEG.Focus()
            Exit Function
        End If

        ' Проверяем задание интервала дат снятия с учета
        If (Me.tbD_CLOSE_BEG.Text.Trim <> remD_CLOSE_BEG) Or
            (Me.tbD_CLOSE_END.Text.Trim <> remD_CLOSE_END) Then
            Information("Указанный интервал дат снятия с учета не соответствует данным в списке УК.", "Перед формированием файлов ВБК примените текущие условия отбора.", Me.Text)
            Me.tbD_CLOSE_BEG.Focus()
            Exit Function
        End If

        If gridPS.RowCount = 0 Then
            Information("Информация по заданным условиям отбора не найдена.", "", Me.Text)
            Exit Function
        End If

        If ARJ_NPP.Length = 0 Then
            Information("Не удалось определить порядковый номер архива за день", "", Me.Text)
            Exit Function
        End If

        Check = True

    End Function

    ''' <summary>
    ''' The list is reloaded only when the range passes CheckUsl. The gauge caption is changed
    ''' around the query so the user sees that the lookup is running.
    ''' </summary>
    Private Sub btnUsl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUsl.Click
        If CheckUsl() Then
            ' Заполняем gridPS списком УК, с которыми проводились операции за выбранный месяц
            gbGauge.Text = "Индикатор состояния процесса ... Определение списка УК"
            gbGauge.Refresh()

            FillListPS()

            gbGauge.Text = "Индикатор состояния процесса "
            gbGauge.Refresh()

            If gridPS.RowCount = 0 Then
                Information("Информация по заданным условиям отбора не найдена.", "", Me.Text)
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ticking the box forces the widest range, from the obligation start to the base date, and
    ''' locks the date inputs and month buttons. Unticking unlocks them and restores the saved
    ''' range. The grid is not reloaded here, so the user must still apply the conditions before
    ''' Check accepts a run.
    ''' </summary>
    Private Sub chkAllPS_CheckedChanged(sender As Object, e As EventArgs) Handles chkAllPS.CheckedChanged
        If chkAllPS.Checked Then
            D_CLOSE_BEG_Before_chkAllPS = tbD_CLOSE_BEG.Text.Trim
            D_CLOSE_END_Before_chkAllPS = tbD_CLOSE_END.Text.Trim
            tbD_CLOSE_BEG.Text = "01.03.2018" 'Поле №3
            tbD_CLOSE_END.Text = Format(gBaseDate, "dd.MM.yyyy") 'Поле №4
            tbD_CLOSE_BEG.Enabled = False
            btnMonth_D_CLOSE_C.Enabled = False
            tbD_CLOSE_END.Enabled = False
            btnMonth_D_CLOSE_PO.Enabled = False
        Else
            tbD_CLOSE_BEG.Enabled = True
            btnMonth_D_CLOSE_C.Enabled = True
            tbD_CLOSE_END.Enabled = True
            btnMonth_D_CLOSE_PO.Enabled = True
            tbD_CLOSE_BEG.Text = D_CLOSE_BEG_Before_chkAllPS
            tbD_CLOSE_END.Text = D_CLOSE_END_Before_chkAllPS
        End If
    End Sub

    ''' Формируем файл-ремарку к архиву
    Private Function Make_FileReMark(lngCountNoError As Long, sNameFileArc As String) As Integer
        Make_FileReMark = 0

        ' Определяем размер пакета
        Dim lngCommonVolume As Long = 0
        ' Total size of the files already in the working folder, so the figure covers only files
        ' written before this call.
        lngCommonVolume = DefFilesSizeInDir(gPathVBK)

        Dim strNameFileReMark As String = ""
        ' Pattern: re_ + prefix + registration-number characters 1–4 and 6–9 + _ + yyMMdd + _ +
        ' package number + .txt. For example, prefix ZKR with package 07 gives
        ' re_ZKR…_yyMMdd_07.txt. The same stem without re_ is the archive name written inside the
        ' file.
        strNameFileReMark = gPathVBK & "\re_" & sIDArj & Mid(gBankRegNumber, 1, 4) & Mid(gBankRegNumber, 6, 4) & "_" & Mid(strYYYYMMDD, 3, 6) & "_" & ARJ_NPP & ".txt"

        ' Если файл-ремарка уже есть, то удаляем его 
        If File.Exists(strNameFileReMark) Then
            Try
                Kill(strNameFileReMark)
            Catch ex As Exception
                Beep()
                MsgBox("Ошибка при удалении файла ремарки " & strNameFileReMark & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Make_FileReMark = -16
                Exit Function
            End Try

        End If

        Dim ff As Integer
        ' FreeFile returns a VB file number that is not in use, and the number must be released
        ' with FileClose after the lines are printed.
        ff = FreeFile()
        Try
            FileOpen(ff, strNameFileReMark, OpenMode.Output)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка создания файла ремарки " & strNameFileReMark & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Make_FileReMark = -16
            Exit Function
        End Try

        Dim str_FNAME As String = ""
        str_FNAME = sIDArj & Mid(gBankRegNumber, 1, 4) & Mid(gBankRegNumber, 6, 4) & "_" & Mid(strYYYYMMDD, 3, 6) & "_" & ARJ_NPP
        ' Заполняем файл-ремарку
        Print(ff, "БАНК :" & gBankName & vbCrLf)
        Print(ff, "Адрес:" & gBankAdres & vbCrLf)
        Print(ff, "Рег.N:" & gBankRegNumber & vbCrLf)
        Print(ff, "ОГРН :" & gBankOGRN & vbCrLf)
        Print(ff, "Архив:" & str_FNAME & ".arj" & vbCrLf)
        Print(ff, "Вcего файлов в архиве:" & lngCountNoError & vbCrLf)
        Print(ff, "Общий объем:" & lngCommonVolume & vbCrLf)
        Print(ff, "Дата создания:" & Format(gBaseDate, "dd.MM.yyyy") & vbCrLf)
        Print(ff, "ОС   :" & Environment.OSVersion.ToString & vbCrLf)
        Print(ff, "CPU  :" & Environment.GetEnvironmentVariable("PROCESSOR_IDENTIFIER") & vbCrLf)
        Print(ff, "ПО   :" & Current.ProductName & vbCrLf)
        Print(ff, "СУБД :" & "MS SQL Server " & Current.Sql.ServerVersion.ToString & vbCrLf)
        Print(ff, "Примечание:" & Trim(tbPrim.Text) & vbCrLf)
        FileClose(ff)

        Make_FileReMark = AddFileReMark(strNameFileReMark, sNameFileArc)

    End Function

    ''' Заполняем Титул протокола
    Private Function MakeTitleProtokol(strNameFileProtokol As String, intNFileProtokol As Integer) As Integer

        ' Writes the protocol header and the column header of the per-file table. Rows printed
        ' later in btnGo_Click pad their columns to the same widths: 8 for the number, 22 for the
        ' account number and 39 for the file name. Returns 0, or -16 after showing the write
        ' error.
        MakeTitleProtokol = 0

        Try

            Print(intNFileProtokol, "===========================================================================================================================" & vbCrLf)
            Print(intNFileProtokol, "                    Протокол подготовки информации                          " & vbCrLf)

            If TYPE_PS = 0 Then
                Print(intNFileProtokol, "        Ведомостей банковского контроля (контракты)                " & vbCrLf)
            Else
                Print(intNFileProtokol, "        Ведомостей банковского контроля (кредитные договоры)                " & vbCrLf)
            End If

            Print(intNFileProtokol, "                       для передачи в ЦБ России                             " & vbCrLf)
            Print(intNFileProtokol, "===========================================================================================================================" & vbCrLf)
            Print(intNFileProtokol, " " & vbCrLf)

            Print(intNFileProtokol, "Файл протокола                : " & strNameFileProtokol & vbCrLf)
            Print(intNFileProtokol, "Дата и время отбора информации: " & Now() & vbCrLf)

            Print(intNFileProtokol, " " & vbCrLf)
            Print(intNFileProtokol, "===========================================================================================================================" & vbCrLf)
            Print(intNFileProtokol, "I Номер  I        Номер УК        I             Имя XML Файла              I Ошибки формирования / Соответствие XSD схеме I" & vbCrLf)
            Print(intNFileProtokol, "===========================================================================================================================" & vbCrLf)

        Catch ex As Exception
            Beep()
            MsgBox("Ошибка записи в файл протокола " & strNameFileProtokol & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            MakeTitleProtokol = -16
            Exit Function
        End Try

        MakeTitleProtokol = 0
    End Function

    ''' Подводим итоги в Протокол
    Public Function MakeFootProtokol(strNameFileProtokol As String, intNFileProtokol As Integer, lngCountAll As Long, lngCountError As Long, lngCountNoError As Long, lngCountWarning As Long) As Integer
        ' Writes the totals block. The "without errors" line prints lngCountNoError minus
        ' lngCountWarning, and btnGo_Click's lngCountNoError already includes files with XSD
        ' warnings, so the three category lines add up to lngCountAll. Example: 10 rows, 2 errors
        ' and 3 warnings print 8 − 3 = 5, then 2, then 3.
        MakeFootProtokol = 0

        Try

            Print(intNFileProtokol, "===========================================================================================================================" & vbCrLf)
            Print(intNFileProtokol, " " & vbCrLf)
            Print(intNFileProtokol, "Всего обработано документов: " & lngCountAll & vbCrLf)
            Print(intNFileProtokol, "Из них: " & vbCrLf)
            Print(intNFileProtokol, "- без ошибок               : " & lngCountNoError - lngCountWarning & vbCrLf)
            Print(intNFileProtokol, "- c ошибками               : " & lngCountError & vbCrLf)
            Print(intNFileProtokol, "- c предупреждениями       : " & lngCountWarning & vbCrLf)
            Print(intNFileProtokol, " " & vbCrLf)

        Catch ex As Exception
            Beep()
            MsgBox("Ошибка записи в файл протокола " & strNameFileProtokol & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            MakeFootProtokol = -16
            Exit Function
        End Try

        MakeFootProtokol = 0

    End Function


    ''' действия при нажатии кнопки Выполнить
    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click

        ' Generation run. After Check, each grid row yields one XML file in a fresh temporary
        ' folder, is validated, and is logged and written to the protocol. The user may then
        ' abandon the run, which rolls back the log rows. Otherwise a remark file is added, the
        ' folder is archived, the volumes are copied to the central-bank folder, the archive is
        ' optionally verified and the list is reloaded.
        Dim strNameFileProtokol As String = "" ' Имя файла протокола
        Dim intNFileProtokol As Integer  ' Номер файла протокола

        ' Результат выполнения функций
        Dim intRes As Integer   ' Результат выполнения функций

        Dim strN_PS As String = ""

        Dim RESIDENT_ID As Integer = 0
        Dim PS_ID As Integer = 0

        Dim D_CLOSE = ""

        If Check() = False Then Exit Sub

        Dim sFileNameXML As String = ""

        Dim listFiles As New List(Of String)
        Dim listPS_ID As New List(Of Tuple(Of String, String, Integer, Integer))

        ' A new GUID-named folder per run keeps files from earlier runs out of this archive. An
        ' empty path means the folder could not be created, and the run stops before anything is
        ' logged.
        gPathVBK = CreateTemporaryDirectory(Guid.NewGuid.ToString)
        If gPathVBK.Length = 0 Then
            Exit Sub
        End If

        ' Формируем протокол выполнения операции
        strNameFileProtokol = gPathProtokol.TrimEnd("\"c, " "c) & "\" & sIDArj & strYYYYMMDD & "_" & ARJ_NPP & ".TXT"
        intRes = MakeProtokol(strNameFileProtokol, intNFileProtokol)
        ' Nothing has been logged before this point, so these early exits need no ClearLog.
        If intRes <> 0 Then Exit Sub

        intRes = MakeTitleProtokol(strNameFileProtokol, intNFileProtokol)
        If intRes <> 0 Then
            FileClose(intNFileProtokol)
            Exit Sub
        End If

        ' Выводим часики в поле состояния формы
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Выставляем начальные условия в строке прогресса 
        gbGauge.Text = "Индикатор состояния процесса "
        gbGauge.Refresh()

        ProgressBar1.Minimum = 0
        ' Value receives the zero-based index before each row is processed, so the bar shows the
        ' rows finished so far.
        ProgressBar1.Maximum = gridPS.RowCount

        Dim lngCountAll As Long = gridPS.RowCount
        Dim lngCountError As Long = 0
        Dim lngCountNoError As Long = 0
        Dim lngCountWarning As Long = 0

        ' Both buttons are disabled during the loop because DoEvents below lets user clicks
        ' through while rows are processed.
        btnGo.Enabled = False
        btnUsl.Enabled = False
        For Each dgRow As DataGridViewRow In gridPS.Rows

            ProgressBar1.Value = dgRow.Index
            gbGauge.Text = "Индикатор состояния процесса ... Формирование XML файлов"
            gbGauge.Refresh()
            Application.DoEvents()

            ' The grid must contain the columns N_PS, RESIDENT_ID, PS_ID and D_CLOSE, which come
            ' from the first result set of the list procedure.
            strN_PS = dgRow.Cells("N_PS").FormattedValue.ToString
            RESIDENT_ID = CInt(dgRow.Cells("RESIDENT_ID").FormattedValue)
            PS_ID = CInt(dgRow.Cells("PS_ID").FormattedValue)
            D_CLOSE = dgRow.Cells("D_CLOSE").FormattedValue.ToString

            ' N_PS must have at least 22 characters. Its segments at positions 0–7, 9–12, 14–17,
            ' 19 and 21 are joined with underscores, dropping the separators at positions 8, 13,
            ' 18 and 20. Registration-number characters 0–3 and 5–8 follow. A shorter N_PS throws
            ' here, outside any Try.
            sFileNameXML = "VBK" & strN_PS.Substring(0, 8) & "_" & strN_PS.Substring(9, 4) & "_" & strN_PS.Substring(14, 4) & "_" & strN_PS.Substring(19, 1) & "_" & strN_PS.Substring(21, 1) & "_" & gBankRegNumber.Substring(0, 4) & "_" & gBankRegNumber.Substring(5, 4) & ".xml"

            Dim BaseDate As String = Format(gBaseDate, "dd.MM.yyyy")

            ''' Формируем Xml по контракту для ЦБ
            Dim version As constant.LowType = If(FormatDateForEqual(D_CLOSE) >= FormatDateForEqual("01.10.2022"), constant.LowType.v130111U, constant.LowType.v130049U)
            ' D_CLOSE, in dd.MM.yyyy form, chooses the format. Closures on or after the later
            ' cutoff use the _6663U generators with LowType.None. Earlier closures use the 181I
            ' generators with the version picked just above by the earlier cutoff. The
            ' credit-agreement calls take one argument fewer than the contract calls.
            If TYPE_PS = 0 Then
                If FormatDateForEqual(D_CLOSE) >= FormatDateForEqual("01.04.2024") Then
                    intRes = Make_XML_VBK_KONTRAKT_181I_6663U(strN_PS, RESIDENT_ID, PS_ID, gPathVBK, sFileNameXML, DateTime.Now, constant.LowType.None, BaseDate, 0)
                Else
                    intRes = Make_XML_VBK_KONTRAKT_181I(strN_PS, RESIDENT_ID, PS_ID, gPathVBK, sFileNameXML, DateTime.Now, version, BaseDate, 0)
                End If
            Else
                If FormatDateForEqual(D_CLOSE) >= FormatDateForEqual("01.04.2024") Then
                    intRes = Make_XML_VBK_KREDIT_181I_6663U(strN_PS, RESIDENT_ID, PS_ID, gPathVBK, sFileNameXML, DateTime.Now, constant.LowType.None, BaseDate)
                Else
                    intRes = Make_XML_VBK_KREDIT_181I(strN_PS, RESIDENT_ID, PS_ID, gPathVBK, sFileNameXML, DateTime.Now, version, BaseDate)
                End If
            End If

            ' Zero means the file was built and saved. Every other value is an error code that is
            ' mapped to text below.
            If intRes = 0 Then ' Если при формировании ошибки не было и успешно сохранили файл

                listFiles.Add(sFileNameXML)

                ' An XSD mismatch does not drop the file: it stays in listFiles, is logged and
                ' archived, and is counted only as a warning.
                Dim listError As List(Of String) = GetXSDValidationErrors(gPathVBK & "\" & sFileNameXML)
                If listError.Count = 0 Then
                    Print(intNFileProtokol, (dgRow.Index + 1).ToString.PadLeft(8) + "   " + strN_PS + "   " + sFileNameXML + "  Соответствует" + vbCrLf)
                Else
                    Print(intNFileProtokol, (dgRow.Index + 1).ToString.PadLeft(8) + "   " + strN_PS + "   " + sFileNameXML + "  " + listError(0) + vbCrLf)
                    ' The first message shares the row line. Each further message goes on its own
                    ' line, padded so it aligns under the last column.
                    For i As Integer = 1 To listError.Count - 1
                        Print(intNFileProtokol, "".PadLeft(8) + "   " + "".PadLeft(22) + "   " + "".PadLeft(39) + "  " + listError(i) + vbCrLf)
                    Next

                    lngCountWarning += 1

                End If

                ' Year and month are cut from D_CLOSE in dd.MM.yyyy form, taking characters 6–9
                ' and 3–4. The same tuple is kept so ClearLog can remove exactly these log rows if
                ' the run is abandoned. The result of WriteLog is not checked, so a failed log
                ' write does not stop generation.
                WriteLog(D_CLOSE.Substring(6, 4), D_CLOSE.Substring(3, 2), RESIDENT_ID, PS_ID, ARJ_NPP)
                listPS_ID.Add(Tuple.Create(D_CLOSE.Substring(6, 4), D_CLOSE.Substring(3, 2), RESIDENT_ID, PS_ID))
            Else

                Dim strNameErr As String = ""

                ' The negative codes come from the generators. Several texts depend on TYPE_PS
                ' because the same code refers to different statement sections for contracts and
                ' for credit agreements. Unknown codes are still reported, with their number.
                Select Case intRes

                    Case -10
                        strNameErr = "Ошибка формирования файла"

                    Case -8
                        strNameErr = "Ошибка закрытия файла"
                    Case -4
                        strNameErr = "Ошибка создания и открытия файла"

                    Case -100
                        strNameErr = "Информация о резиденте не найдена"
                    Case -110
                        strNameErr = "Ошибка чтения информации о резиденте"

                    Case -200
                        strNameErr = "Информация об иностранном контрагенте не найдена"
                    Case -210
                        strNameErr = "Ошибка чтения информации об иностранном контрагенте"

                    Case -300
                        strNameErr = "Информация о контракте не найдена"
                    Case -310
                        strNameErr = "Информация о наименовании валюты контракта не найдена"
                    Case -320
                        strNameErr = "Ошибка чтения информации о контракте"
                    Case -330
                        strNameErr = "Ошибка чтения информации о валюте контракта"

                    Case -400
                        strNameErr = "Cведения об оформлении, о переводе и снятии с учёта УК не найдены"
                    Case -410
                        strNameErr = "Ошибка чтения сведений об оформлении, о переводе и снятии с учёта УК"

                    Case -500
                        strNameErr = "Ошибка чтения сведений о внесении изменений в Раздел 1 ВБК"

                    Case -600
                        strNameErr = If(TYPE_PS = 1, "Ошибка чтения сведений о сумме и сроках привлечения (предоставления) траншей по кредитному (договору)", "Ошибка чтения сведений о платежах")
                    Case -700
                        strNameErr = If(TYPE_PS = 1, "Ошибка чтения описаний графика платежей по возврату основного долга и процентных платежей", "Ошибка чтения сведений о подтверждающих документах (раздел III.I)")

                    Case -701
                        strNameErr = "Ошибка чтения сведений о подтверждающих документах (раздел III.II)"

                    Case -800
                        strNameErr = If(TYPE_PS = 1, "Ошибка чтения информации о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе", "Ошибка чтения сведений раздела IV_I")

                    Case -900
                        strNameErr = If(TYPE_PS = 1, "Ошибка чтения сведений о платежах", "Ошибка чтения сведений раздела IV_II")

                    Case -1000
                        strNameErr = If(TYPE_PS = 1, "Ошибка чтения сведений о подтверждающих документах", "Итоговые сведения не найдены")

                    Case -1010
                        strNameErr = "Ошибка чтения итоговых сведений"

                    Case -2000
                        strNameErr = "Ошибка при проставлении номеров по порядку в ВБК для Платежей"
                    Case -3000
                        strNameErr = "Ошибка при проставлении номеров по порядку в ВБК для Подтверждающих документов"

                    Case -4000
                        strNameErr = "Информация о задолженности по основному долгу не найдена"
                    Case -4010
                        strNameErr = "Ошибка чтения информация о задолженности по основному долгу"

                    Case -5000
                        strNameErr = "Ошибка чтения сведений из подраздела V.I ВБК"
                    Case -6000
                        strNameErr = "Ошибка чтения сведений из подраздела V.I ВБК"
                    Case Else
                        strNameErr = "Необработанный код возврата: " + intRes.ToString
                End Select
                ' The numeric code is always appended, for example "...not found (-300)", so the
                ' protocol row keeps the raw value next to the text.
                strNameErr = strNameErr + " (" + intRes.ToString + ")"

                Print(intNFileProtokol, (dgRow.Index + 1).ToString.PadLeft(8) + "   " + strN_PS + "   " + sFileNameXML + "  Файл не сформирован: " + strNameErr + vbCrLf)

                lngCountError += 1

            End If
        Next
        btnGo.Enabled = True
        btnUsl.Enabled = True

        ' Скрываем строку прогресса 
        ProgressBar1.Value = 0
        gbGauge.Text = "Индикатор состояния процесса "
        gbGauge.Refresh()

        ' This counts every row that did not fail, so it includes files with XSD warnings.
        lngCountNoError = lngCountAll - lngCountError
        '***** Закрываем файл протокола *****
        intRes = MakeFootProtokol(strNameFileProtokol, intNFileProtokol, lngCountAll, lngCountError, lngCountNoError, lngCountWarning)

        ' The XML files actually on disk are compared with lngCountNoError, which catches a
        ' generator that reported success without leaving a file.
        Dim diTemp As New DirectoryInfo(gPathVBK)
        Dim listActualFiles As New List(Of FileInfo)
        listActualFiles.AddRange(diTemp.GetFiles("*.xml", SearchOption.TopDirectoryOnly))

        If lngCountError > 0 Or lngCountWarning > 0 Or listActualFiles.Count <> lngCountNoError Then
            Dim strMSGXml As String = "При формировании xml файлов ведомостей банковского контроля было выявлено:" & vbCrLf +
                If(listActualFiles.Count <> lngCountNoError, vbCrLf + " - необработанных ошибок (файл ВБК отсутствует на файловой системе): " + (lngCountNoError - listActualFiles.Count).ToString + " ;", "") +
                If(lngCountError > 0, vbCrLf + " - ошибок (файл ВБК не сформирован): " + lngCountError.ToString + " ;", "") +
                If(lngCountWarning > 0, vbCrLf + " - предупреждений (файл ВБК не соответствует xsd схеме): " + lngCountWarning.ToString + " ;", "")

            If listActualFiles.Count <> lngCountNoError Then
                Try
                    ' Lists the expected names that are missing from disk. If building that list
                    ' throws, only the size of the shortfall is written.
                    MakeLineProtokol(strNameFileProtokol, intNFileProtokol, "Следующие xml-файлы не были сформированы на файловой системе из-за неизвестной ошибки:", vbCrLf + vbTab + String.Join(vbCrLf + vbTab, listFiles.Except(listActualFiles.Select(Function(fi) fi.Name).ToList).ToList) + vbCrLf)
                Catch ex As Exception
                    MakeLineProtokol(strNameFileProtokol, intNFileProtokol, "Из-за неизвестной ошибки не были сформированы на файловой системе xml-файлы в количестве:", (lngCountNoError - listActualFiles.Count).ToString + vbCrLf)
                End Try
            End If

            ' Answering Yes abandons the run: the protocol is closed, the log rows written in this
            ' run are deleted, and the protocol is opened. Any other answer continues to
            ' archiving, including the files with warnings.
            If Message.Question(strMSGXml, "Прервать процесс подготовки информации и открыть протокол?" + vbCrLf + vbCrLf +
                                "В ином случае будет продолжен процесс подготовки информации (формирование архивного файла)." +
                                vbCrLf + vbCrLf +
                                "Внимание! Файлы ВБК, не соответствующие xsd схеме, могут быть отклонены при приёме ЦБ России.",
                            "Формирование xml-файлов ВБК", True) = Windows.Forms.DialogResult.Yes Then
                FileClose(intNFileProtokol)
                sFileProtokol = strNameFileProtokol
                ClearLog(listPS_ID)
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                Call btnProtocol_Click(Me, System.EventArgs.Empty)
                Exit Sub
            End If
        End If

        ' формирование архивного файла
        Dim sTempDir As String = CreateTemporaryDirectory(Guid.NewGuid.ToString)
        ' The archive is built in a second temporary folder, separate from the XML folder it
        ' packs. If that folder cannot be created, the log rows are rolled back as on an abandoned
        ' run.
        If sTempDir.Length = 0 Then
            FileClose(intNFileProtokol)
            sFileProtokol = strNameFileProtokol
            ClearLog(listPS_ID)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        gbGauge.Text = "Индикатор состояния процесса ... Архивация XML файлов"
        gbGauge.Refresh()

        ' === Формируем архивный файл ============================================
        Dim sARJ_FILES As String = sIDArj + Mid(gBankRegNumber, 1, 4) + Mid(gBankRegNumber, 6, 4) + "_" + Mid(strYYYYMMDD, 3, 6) + "_" + ARJ_NPP
        Dim sArchiveName As String = sTempDir & "\" & sARJ_FILES

        ' The remark file is written into the XML folder before archiving so it is packed with the
        ' XML files. Its name joins listFiles so that CheckArchive expects it in the archive.
        Dim sFileREMARK_MC As String = CreateFileRemark4927U(gPathVBK, sARJ_FILES, listFiles.Count, tbPrim.Text.Trim)
        If sFileREMARK_MC.Length > 0 Then
            listFiles.Add(Path.GetFileName(sFileREMARK_MC))
        End If

        ' Формирование сообщение по завершению формирования ВБК
        Dim strMsg As String = "Всего обработано Ведомостей банковского контроля : " & lngCountAll & vbCrLf +
            "Из них: " & vbCrLf +
            "- без ошибок : " & lngCountAll - lngCountError - lngCountWarning & vbCrLf +
            "- c ошибками : " & lngCountError & vbCrLf +
            "- c предупреждениями : " & lngCountWarning & vbCrLf +
            " " & vbCrLf

        Dim listVolumes As New List(Of String)

        ' Volume paths come back in listVolumes. When none are reported, DefCountVolumes looks
        ' them up from the archive name.
        If AddFolderToArjArchive(sArchiveName, gPathVBK, 0, "", 0, listVolumes, 0, True) Then

            Dim sFileLastVolume As String = If(listVolumes.Count > 0, listVolumes(listVolumes.Count - 1), "")
            If listVolumes.Count = 0 Then
                Dim lngVolumeCount As Long = 0
                DefCountVolumes(sArchiveName, lngVolumeCount, sFileLastVolume, listVolumes)
            End If

            If listVolumes.Count > 0 Then
                Dim executeStatus As Boolean = True

                ' Copies every file in the temporary archive folder whose name starts with the
                ' stem plus a dot, overwriting same-named files in the central-bank folder. The
                ' first copy failure stops copying and marks the archive as not formed.
                For Each sFile As String In Directory.GetFiles(Path.GetDirectoryName(sArchiveName)).Where(Function(fn) Path.GetFileName(fn).StartsWith(Path.GetFileNameWithoutExtension(sArchiveName) + ".", StringComparison.OrdinalIgnoreCase))
                    Try
                        File.Copy(sFile, gPathCentralBank & "\" & Path.GetFileName(sFile), True)
                    Catch ex As Exception
                        Message.Error("Ошибка при копировании из временного каталога сформированного архивного файла" & vbCrLf + sFile + " .", "Архивный файл не сформирован.", ex, "Создание архивного файла")
                        executeStatus = False
                        Exit For
                    End Try
                Next

                If executeStatus Then
                    intRes = MakeLineProtokol(strNameFileProtokol, intNFileProtokol, "В каталоге " & gPathCentralBank & " сформирован архивный файл:", sARJ_FILES + ".arj")

                    strMsg += "Сформирован архив " & gPathCentralBank + "\" + sARJ_FILES + ".arj" + vbCrLf + vbCrLf +
                        "В архив включено Ведомостей банковского контроля : " & lngCountNoError & vbCrLf + vbCrLf +
                        "В архив включен текстовый файл комментариев."

                    ' The optional check compares the names stored in the volumes against
                    ' listFiles and adds the result to the protocol before the protocol is closed.
                    If chkChekingArchive.Checked Then
                        CheckArchive(listVolumes, listFiles, strNameFileProtokol, intNFileProtokol)
                    End If
                Else
                    strMsg += "Архив с Ведомостями банковского контроля не сформирован из-за ошибки копирования информации из временного каталога."
                End If
            Else
                strMsg += "Архив не найден на файловой системе."
            End If
        Else
            strMsg += "Архив с Ведомостями банковского контроля не сформирован из-за ошибки."
        End If

        ' Закрываем файл протокола
        FileClose(intNFileProtokol)
        ' Remembered so the protocol button opens this run's file, whether or not archiving
        ' succeeded.
        sFileProtokol = strNameFileProtokol

        gbGauge.Text = "Индикатор состояния процесса "
        gbGauge.Refresh()

        ' Убираем часики в поле состояния формы
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        ' Выводим сообщene по завершению формирования ВБК
        Information(strMsg, "")

        ' Обновляем список
        FillListPS()

    End Sub
    ''' <summary>
    ''' Opens the protocol in Notepad without taking focus. Before any run, it only tells the user
    ''' that the protocol will appear after generation.
    ''' </summary>
    Private Sub btnProtocol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProtocol.Click
        If sFileProtokol.Length = 0 Then
            Information("Файл протокола будет сформирован после формирования ВБК.", "", Me.Text)
            Exit Sub
        End If

        Try
            If File.Exists(sFileProtokol) Then
                Dim strProcData As String
                strProcData = "notepad.exe " & sFileProtokol
                Shell(strProcData, AppWinStyle.NormalNoFocus)
            Else
                MsgBox("Файл с протоколом " & sFileProtokol & " не найден.", MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            MsgError("Ошибка при открытии файла." & sFileProtokol & vbCrLf &
                     ex.ToString, Me.Text)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Deletes send-log rows for the given year, month, resident and account tuples, reusing one
    ''' command and clearing its parameters on each pass. It stops at the first failure, leaving
    ''' later rows in place, and returns False. It returns True when all rows were removed, or when
    ''' the list is empty.
    ''' </summary>
    Private Function ClearLog(listPS_ID As List(Of Tuple(Of String, String, Integer, Integer))) As Boolean
        Dim cmd = Current.Sql.NewSqlCommand("dbo.SEND_LOG_VBK_4212U_DELETE", CommandType.StoredProcedure)
        For Each tmp_ps_id As Tuple(Of String, String, Integer, Integer) In listPS_ID
            With cmd.Parameters
                .Clear()
                .AddWithValue("@BANK_ID", Current.Bank.ID)
                .AddWithValue("@REPORT_TYPE", 1)
                .AddWithValue("@VBK_TYPE", TYPE_PS)
                .AddWithValue("@YEAR", tmp_ps_id.Item1)
                .AddWithValue("@MONTH", tmp_ps_id.Item2)
                .AddWithValue("@RESIDENT_ID", tmp_ps_id.Item3)
                .AddWithValue("@PS_ID", tmp_ps_id.Item4)
            End With
            Dim res = Sql.ExecuteCommand(cmd)
            If res.Status <> 0 Or res.ReturnValue <> 0 Then
                Message.Error("Ошибка при удалении информации из журнала.", res.Error, "")
                Return False
            End If
        Next
        Return True
    End Function
    Private Function WriteLog(_year As String, _month As String, _resident_id As Integer, _ps_id As Integer, sArjNpp As String) As Boolean
        Dim cmd = Current.Sql.NewSqlCommand("dbo.SEND_LOG_VBK_4212U_INSERT", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@REPORT_TYPE", 1)
            .AddWithValue("@VBK_TYPE", TYPE_PS)
            .AddWithValue("@YEAR", CInt(_year))
            .AddWithValue("@MONTH", CInt(_month))
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PS_ID", _ps_id)
            .AddWithValue("@ARJ_NPP", CInt(sArjNpp))
            .AddWithValue("@UID", Current.User.UID)
            .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
        End With
        Dim res = Sql.ExecuteCommand(cmd)

        If res.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка при добавлении информации в журнал.", res.Error, "")
            Return False
        End If
        If res.ReturnValue <> 0 Then
            Message.Error("Ошибка при добавлении информации в журнал.", cmd.Parameters("@ERR_MSG").Value.ToString, Me.Text)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Passes the same report type 1 and TYPE_PS that WriteLog and ClearLog use, so the viewer
    ''' works with this form's log rows.
    ''' </summary>
    Private Sub btnSEND_LOG_VBK_Click(sender As Object, e As EventArgs) Handles btnSEND_LOG_VBK.Click
        ' Запуск на просмотр журнала отправки ВБК
        Dim frm As New FrmSendCB_LOG(1, TYPE_PS)
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reads the file names stored in each archive volume and compares them with the files that
    ''' were meant to be packed. Reading stops at the first volume that fails. Any error text
    ''' collected is saved to a _ARJ32.txt file next to the protocol. The result is shown to the
    ''' user and appended to the protocol.
    ''' </summary>
    Public Sub CheckArchive(sArchiveFiles As List(Of String), listFiles As List(Of String), sProtocolFileName As String, iProtocolNFile As Integer)
        Dim listArcFiles As New List(Of String)
        Dim listFN As New List(Of String)
        Dim strFiles As String = ""
        Dim strError As String = ""
        Dim strMessage As String = ""

        For Each archiveFN As String In sArchiveFiles
            listFN.Clear()
            If GetArchiveFileNames(archiveFN, listFN, strError) Then
                listArcFiles.AddRange(listFN)
            Else
                strMessage = "Не удалось проверить архив на наличие файлов."
                If strError.Length > 0 Then
                    strFiles = If(strFiles.Length = 0, strError, strFiles + vbCrLf + strError)
                End If
                Exit For
            End If
            ' Error text from successful reads is collected too, so a details file may be written
            ' even when every volume was read.
            strFiles = If(strFiles.Length = 0, strError, strFiles + vbCrLf + strError)
        Next

        ' Duplicate names across volumes are removed before counting, so a file split over volumes
        ' is counted once.
        listArcFiles = listArcFiles.Distinct.ToList

        If strMessage.Length = 0 Then
            ' Only the counts are compared. The missing names are listed with Except, and if that
            ' throws, only the difference in counts is reported.
            If listFiles.Count <> listArcFiles.Count Then
                Try
                    strMessage = "Следующие xml-файлы не были включены в архив:" + vbCrLf + vbTab + String.Join(vbCrLf + vbTab, listFiles.Except(listArcFiles).ToList)
                Catch ex As Exception
                    strMessage = "В архив не были включены xml-файлы в количестве: " + (listFiles.Count - listArcFiles.Count).ToString
                End Try
            Else
                ' Any archived name containing re_ is treated as the remark file when the success
                ' message is built.
                strMessage = "В архив включены все файлы в количестве: " + listArcFiles.Count.ToString + If(listArcFiles.Where(Function(s) s.IndexOf("re_") > -1).Count > 0, " (включая текстовый файл комментариев)", "")
            End If
        End If

        Dim sFileNameDetails As String = ""
        If strFiles.Length > 0 Then
            sFileNameDetails = Path.GetDirectoryName(sProtocolFileName) & "\" & Path.GetFileNameWithoutExtension(sProtocolFileName) & "_ARJ32.txt"
            File.WriteAllText(sFileNameDetails, strFiles)
        End If
        Information(strMessage + If(strFiles.Length > 0, vbCrLf + vbCrLf + "Подробная информация о файлах, включенных в архив:" + vbCrLf + sFileNameDetails, ""), Text)

        MakeLineProtokol(sProtocolFileName, iProtocolNFile, vbCrLf + strMessage, "")
    End Sub
End Class

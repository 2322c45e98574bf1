' Scans a folder for XML conclusion and error-message files, shows those addressed to the current
' bank in a grid, and passes the chosen ones to stored procedures. FillKVIT turns each matching
' file into a DataTable row, SetFilter narrows the grid by date ranges, and Check validates the
' chosen options before Accept calls Load_KVIT for each chosen row, moves or deletes accepted
' files and writes a text protocol. File paths are rebuilt from tbFolderKVIT plus the
' KVIT_FILENAME column throughout. After loading, the folder is saved to the INI file and
' rescanned.
Imports System.Text
Imports BCCAS
Imports BCCAS.Data
Imports System.Data.SqlClient
Imports System.Xml.Linq
Imports System.IO
Imports System.Globalization
Imports BCCAS.Current

''' <summary>
''' The form holds the whole receive workflow. Scanning and loading both reuse its grid, progress
''' bar and status labels, and SetFormDisabled/SetFormEnabled bracket each long run, because
''' Application.DoEvents keeps the window responsive while the run is in progress.
''' </summary>
Public Class FrmXmlDoc_1216_KVITOK

    ''' <summary>
    ''' Путь к каталогу с запросом, полученным из ДФМиВК (последний успешно использованный)
    ''' </summary>
    ''' <remarks></remarks>
    Private gPathZaprosFromDFMVK As String = GetPrivateIni("PATHWORKDIR", "PathZaprosFromDFMVK", gBCCASSETFileName)

    ''' <summary>
    ''' Конструктор формы
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' Initialises controls with properties setted in intializecomponents

        InitializeComponent()

        ' тип режима работы с каталогом по умолчанию:
        ' переносить файл из входного каталог в отдельный целевой каталог
        Me.tbFolderKVIT.Text = gPathZaprosFromDFMVK.TrimEnd(New Char() {"\"c, " "c})
        ' Setting the move option raises rbMoveKVIT_CheckedChanged when the value changes. That
        ' handler enables tbNewDirectoryKVIT and fills it with the current date, because its Tag
        ' is still empty at this point.
        Me.rbMoveKVIT.Checked = True

        ' Таблица данных для дополнительного отображения информации
        Me.gridKVIT.UpdateDataSource(New DataTable)

        ' устанавливаем Bold всем лейблам на форме
        Common.SetLabelsBold(DirectCast(Me, Control))

        ' Runs after InitializeComponent so every child control already exists when the recursive
        ' walk reads the Controls collections.
        AddHandlerKeyDown(Me)

    End Sub

    ''' <summary>
    ''' добавление обработчиков события KeyDown для всех элементов управления на форме
    ''' </summary>
    ''' <param name="parent">родительский элемент управления</param>
    ''' <remarks></remarks>
    Private Sub AddHandlerKeyDown(parent As Control)

        ' Walks the control tree depth first. A container gets the handler itself when it is a tab
        ' stop, and its children are visited as well.
        For Each cntrl As Control In parent.Controls
            ' Buttons are left out so that Enter keeps its normal click behaviour on them.
            If cntrl.TabStop And Not TypeOf cntrl Is Button Then
                AddHandler cntrl.KeyDown, New KeyEventHandler(AddressOf Control_KeyDown)
            End If
            ' Recursion reaches controls inside group boxes and panels, which would otherwise
            ' never get Enter navigation.
            If cntrl.Controls.Count > 0 Then
                AddHandlerKeyDown(cntrl)
            End If
        Next cntrl

    End Sub

    ''' <summary>
    ''' Обработка посимвольного ввода для элементов управления
    ''' </summary>
    ''' <param name="sender">элементы управления</param>
    ''' <param name="e">символ</param>
    ''' <remarks></remarks>
    Public Sub Control_KeyDown(sender As Object, e As KeyEventArgs)
        ' The button guard is repeated here so the handler does nothing if a button is ever wired
        ' to it some other way.
        If TypeOf sender Is Button Then Exit Sub
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' Only Enter gets this far; it is marked handled and turned into a focus move below.
        e.Handled = True
        ' After the last ES date field, focus goes to the new-folder name only in move mode, when
        ' that box is enabled. Otherwise it wraps to the first conclusion date field.
        If sender.Equals(Me.dateES_END) Then
            If tbNewDirectoryKVIT.Enabled Then
                tbNewDirectoryKVIT.Focus()
            Else
                dateKVIT_BEG.Focus()
            End If

        ElseIf sender.Equals(Me.tbNewDirectoryKVIT) Then
            ' The folder name box is followed by the first conclusion date field rather than by
            ' the next control in tab order.
            dateKVIT_BEG.Focus()
        Else
            ' Every other control moves to the next tab stop forward, including nested controls,
            ' and wraps from the last control back to the first.
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)

        End If

    End Sub

    ''' <summary>
    ''' Заполнение приема сообщений из ДиБИ
    ''' </summary>
    ''' <param name="showMsgNoKVIT"></param>
    ''' <remarks></remarks>
    Private Sub FillKVIT(showMsgNoKVIT As Boolean, resetTable As Boolean)

        ' Rebuilds the grid from the files in tbFolderKVIT. showMsgNoKVIT adds a warning when no
        ' file names match, and resetTable picks the RowSelect mode passed to the grid.
        Dim KVITPath As String = Me.tbFolderKVIT.Text
        ' An empty or missing folder clears the grid and disables both action buttons before
        ' returning, so the buttons never act on a list from an earlier folder.
        If KVITPath = "" OrElse Not IO.Directory.Exists(KVITPath) Then
            If KVITPath = "" Then
                Message.Warning("Не указан путь к каталогу с заключениями / ЭС из ДФМиВК.", Me.Text)
                Me.tbFolderKVIT.Focus()
            Else
                Message.Warning("Указан не существующий путь к каталогу с заключениями / ЭС из ДФМиВК.", Me.Text)
                Me.tbFolderKVIT.Focus()
            End If
            Me.btnLoadReply.Enabled = False
            Me.btnShowReply.Enabled = False
            Me.gridKVIT.UpdateDataSource(New DataTable)
            ' With the empty table there is no current row, so RefreshStatus shows the counter as
            ' 0.
            Me.RefreshStatus()
            Exit Sub
        End If

        ' Rows are added positionally, so the column order here must match the order of values in
        ' _dt.Rows.Add below. KVIT_KA holds CheckState, SEND_FILE_SIZE holds Integer, and the two
        ' date columns hold DateTime; SetFilter's KVIT_DATE comparisons rely on that column being
        ' DateTime.
        Dim _dt As New DataTable
        With _dt.Columns
            .Add("KVIT_FILENAME")                               ' имя файла заключения / ЭС
            .Add("KVIT_TYPE")                                   ' тип сообщения (VBK - заключение, ARJ - ЭС)
            .Add("KVIT_TYPE_NAME")                              ' наименование типа сообщения
            .Add("KVIT_KA", GetType(System.Windows.Forms.CheckState))                   ' признак наличия КА в заключении / ЭС
            .Add("SEND_FILENAME")                               ' имя ВБК или архивного файла
            .Add("SEND_FILE_SIZE", GetType(Integer))            ' размер ВБК или архивного файла в байтах
            .Add("SEND_FILE_D_MAKE", GetType(System.DateTime))  ' дата и время формирования ВБК или архивного файла
            .Add("VBK_REZ_ES")                                  ' код результата проверки по заключению
            .Add("VBK_REZ_ES_NAME")                             ' наименование кода результата проверки по заключению ("Выявленный недостаток")
            .Add("KVIT_DATE", GetType(System.DateTime))         ' дата и время формирования заключения / ЭС
            .Add("KVIT_OPER")                                   ' идентификатор оператора
            .Add("KVIT_CONTACT_INFO")                           ' контактная информация оператора
            .Add("KVIT_ERRORS")                                 ' для передачи кода ошибки читаемости XML-файла заключения (например, есть КА)
        End With

        Dim ourBankREGNP As String = Current.Bank.REGNB.Substring(0, 4)
        Dim ourBankREGNB As String = Current.Bank.REGNB.Substring(5, 4)

        ' получаем список XML-файлов с ЭС (заключениями) соответствующего стандарта по наименованию
        Dim fileListARJ As List(Of String) = (From f As String In Directory.GetFiles(KVITPath, "ERRDIVBK*.xml")
                                              Where Path.GetFileName(f).Length = 33 And f.ToLower.EndsWith(".xml")
                                              Select f).ToList()

        ' Error messages (ERRDIVBK…, 33 characters including the extension) and conclusions
        ' (DIVBK…, 41 characters) are told apart by prefix and exact name length, so names of
        ' other lengths are ignored. The EndsWith check is kept because Directory.GetFiles with a
        ' three-letter extension in the pattern can also return longer extensions such as .xmlx.
        ' The DIVBK pattern does not pick up ERRDIVBK names, because the pattern is matched from
        ' the start of the name.
        Dim fileListVBK As List(Of String) = (From f As String In Directory.GetFiles(KVITPath, "DIVBK*.xml")
                                              Where Path.GetFileName(f).Length = 41 And f.ToLower.EndsWith(".xml")
                                              Select f).ToList()

        ' список XML-файлов с ЭС и заключениями
        Dim FileList As New List(Of String)
        ' Error messages are processed before conclusions. This order only affects the sequence of
        ' rows and of progress updates.
        FileList.AddRange(fileListARJ)
        FileList.AddRange(fileListVBK)

        ' The form stays disabled for the whole scan, because Application.DoEvents below lets UI
        ' events run between files.
        SetFormDisabled()
        Me.progress.Visible = True
        ' Math.Max keeps Maximum at 1 or more, so Value = 1 stays in range even when no file
        ' matched.
        Me.progress.Maximum = Math.Max(FileList.Count, 1)
        Me.progress.Value = 1
        Me.txtCount.Text = "Анализ ЭС ..."
        Me.txtKvitFileName.Text = ""
        Application.DoEvents()

        Me.Cursor = Cursors.WaitCursor

        ' Becomes True once the user answers No in the error dialog. From then on, unreadable
        ' files are skipped without asking.
        Dim hasLoadedErrors As Boolean = False

        ' Each file is handled in its own Try, so one bad file never stops the scan unless the
        ' user cancels.
        For Each kvitFullName As String In FileList
            Dim FileName As String = Path.GetFileName(kvitFullName)               ' имя файла заключения / ЭС
            ' The type comes from the name prefix alone: ERR… means an error message (ARJ), and
            ' every other file from the DIVBK list is a conclusion (VBK). The type decides which
            ' XML element names are read below.
            Dim KVIT_TYPE As String = If(FileName.StartsWith("ERR", StringComparison.OrdinalIgnoreCase), "ARJ", "VBK")      ' тип сообщения (VBK - заключение, ARJ - ЭС)
            Dim KVIT_TYPE_NAME As String = If(KVIT_TYPE = "ARJ", "ЭС", "Заключение")    ' Наименование типа сообщения
            ' Indeterminate remains when the text has no </KVIT> closing tag at all, so the
            ' authentication-code state is unknown for that file.
            Dim KVIT_KA As System.Windows.Forms.CheckState = System.Windows.Forms.CheckState.Indeterminate     ' Содержит ли файл заключения / ЭС КА
            Try
                ' Files are read as Windows-1251 text and trailing whitespace is dropped, so a
                ' line break after </KVIT> does not count as extra content.
                Dim _xmlFileKVIT As String = File.ReadAllText(kvitFullName, Encoding.GetEncoding(1251)).TrimEnd()

                ' LastIndexOf finds the final closing tag, and anything after it is treated as an
                ' appended КА. Example: the trimmed text has 120 characters with </KVIT> at index
                ' 110, so the tag ends at 110 + 7 = 117. The 3 extra characters mark KVIT_KA as
                ' Checked, and the text is cut to 117 characters before parsing.
                Dim stopIdx = _xmlFileKVIT.LastIndexOf("</KVIT>", StringComparison.Ordinal)
                If stopIdx <> -1 Then
                    If _xmlFileKVIT.Length <> stopIdx + "</KVIT>".Length Then
                        KVIT_KA = CheckState.Checked
                    Else
                        KVIT_KA = CheckState.Unchecked
                    End If
                    ' Cutting the tail lets XDocument.Parse accept files that carry data after the
                    ' root element; such content would otherwise make the document malformed.
                    _xmlFileKVIT = _xmlFileKVIT.Substring(0, stopIdx + "</KVIT>".Length)
                End If

                ' Пытаемся прочитать XML-файл заключения / ЭС
                Dim _xElement As XElement = XDocument.Parse(_xmlFileKVIT).Descendants("KVIT").Single

                ' получаем значения элементов из XML-файла заключения / ЭС
                Dim REGN As String = I138_XML.GetXmlTagValue(_xElement, "REGN", True)    ' регистрационный номер уполномоченного банка (филиала)
                ' Element names depend on the type: ARH/SIZE_ARH/DATE_ARH/TIME_ARH for error
                ' messages and ES/SIZE_ES/DATE_ES/TIME_ES for conclusions. The Single call above
                ' throws unless the document holds exactly one KVIT element, which sends the file
                ' to the error dialog.
                Dim SEND_FILE_NAME As String = I138_XML.GetXmlTagValue(_xElement, If(KVIT_TYPE = "ARJ", "ARH", "ES"), True)   ' наименование архивного файла / файла ВБК
                Dim sendFileSize As Integer                 ' размер файла ВБК / архивного файла в байтах
                Dim SEND_FILE_SIZE As String = I138_XML.GetXmlTagValue(_xElement, If(KVIT_TYPE = "ARJ", "SIZE_ARH", "SIZE_ES"), True)        ' размер файла ВБК / архивного файла
                Dim SEND_FILE_DATE As String = I138_XML.GetXmlTagValue(_xElement, If(KVIT_TYPE = "ARJ", "DATE_ARH", "DATE_ES"), True)         ' дата формирования файла ВБК / архивного файла
                Dim SEND_FILE_D_MAKE As System.DateTime
                Dim SEND_FILE_TIME As String = I138_XML.GetXmlTagValue(_xElement, If(KVIT_TYPE = "ARJ", "TIME_ARH", "TIME_ES"), True)         ' время формирования файла ВБК / архивного файла

                ' Список ошибок, возникших в процессе проверки архивного файала / ВБК
                Dim KVIT_ERRORS = _xElement.Descendants("ERR_REC").Select(Function(x) "Код ошибки " & x.Element("KOD_ERR").Value & ". " & x.Element("NAM_ERR").Value).ToArray()

                ' Error messages have no REZ_ES element, so the empty string stands for them and
                ' maps to the "archive file not accepted" text below. Each ERR_REC read above must
                ' contain both KOD_ERR and NAM_ERR; a missing one throws, and the file is reported
                ' as unreadable.
                Dim VBK_REZ_ES As String = If(KVIT_TYPE = "ARJ", "", I138_XML.GetXmlTagValue(_xElement, "REZ_ES", True))     ' результат проверки
                Dim VBK_REZ_ES_NAME As String = ""          ' наименование кода результата проверки
                Dim KVIT_DATE As System.DateTime            ' дата и время формирования заключения / ЭС
                Dim _dateKvit As String = I138_XML.GetXmlTagValue(_xElement, "DATE_KVIT", True)      ' Дата формирования заключения / ЭС
                Dim _timeKvit As String = I138_XML.GetXmlTagValue(_xElement, "TIME_KVIT", True)      ' Время формирования заключения / ЭС
                Dim KVIT_OPER As String = I138_XML.GetXmlTagValue(_xElement, "OPER", True)           ' Идентификатор оператора
                Dim KVIT_CONTACT_INFO As String = I138_XML.GetXmlTagValue(_xElement, "CONTACT_INFO", True)       ' контактная информация оператора

                ' Every validation failure below is raised as an exception. The single Catch then
                ' reports it in the same dialog as XML parse errors, and the file is left out of
                ' the grid.
                If Not Integer.TryParse(SEND_FILE_SIZE, sendFileSize) Then
                    Throw New System.Exception("некорректное значение размера " & If(KVIT_TYPE = "ARJ", "архивного файла (элемент <SIZE_ARH>)", "файла ВБК (элемент <SIZE_ES>)"))
                End If

                ' значение даты и времени неверное в нескольких форматах
                If Not DateTime.TryParseExact(SEND_FILE_DATE & SEND_FILE_TIME, "dd'/'MM'/'yyyyHH':'mm':'ss", CultureInfo.InvariantCulture, DateTimeStyles.None, SEND_FILE_D_MAKE) Then
                    ' Date and time elements are joined without a separator and must match
                    ' dd/MM/yyyy followed directly by HH:mm:ss. The slashes and colons are
                    ' literals, independent of the current culture. A missing leading zero or a
                    ' stray space fails the parse and reaches this Throw.
                    Throw New System.Exception("некорректное значение даты и времени формирования " & If(KVIT_TYPE = "ARJ", "архивного файла (элементы <DATE_ARH> и <TIME_ARH>)", "файла ВБК (элементы <DATE_ES> и <TIME_ES>)"))
                End If

                ' проставляем наименование результата проверки сведений, содержащихся в ВБК
                If VBK_REZ_ES = "" Then
                    ' The same result codes are mapped again, with fixed-width texts in Accept and
                    ' longer texts in Load_KVIT. A new code must be added in all three places.
                    VBK_REZ_ES_NAME = "Архивный файл не принят"
                ElseIf VBK_REZ_ES = "0" Then
                    VBK_REZ_ES_NAME = "Сведения подтверждены"
                ElseIf VBK_REZ_ES = "1" Then
                    VBK_REZ_ES_NAME = "Сведения не подтверждены"
                ElseIf VBK_REZ_ES = "2" Then
                    VBK_REZ_ES_NAME = "ВБК отсутствует в ДФМиВК"
                ElseIf VBK_REZ_ES = "3" Then
                    VBK_REZ_ES_NAME = "ВБК не соответствует формату и структуре"
                Else
                    ' Any other REZ_ES value makes the file unreadable, so only codes 0 to 3, or
                    ' an absent element, ever reach the grid.
                    Throw New System.Exception("неизвестный результат проверки достоверности информации в ВБК (элемент <REZ_ES>)")
                End If

                ' значение даты и времени неверное в нескольких форматах
                If Not DateTime.TryParseExact(_dateKvit & _timeKvit, "dd'/'MM'/'yyyyHH':'mm':'ss", CultureInfo.InvariantCulture, DateTimeStyles.None, KVIT_DATE) Then
                    ' The conclusion's own date and time use the same exact format as the
                    ' sent-file date above. After this check, a file that parsed cleanly is still
                    ' dropped silently when its REGN differs from the current bank's full
                    ' registration number.
                    Throw New System.Exception("некорректное значение даты и времени формирования " & If(KVIT_TYPE = "ARJ", "ЭС о непринятии архивного файла ", "заключения о подтверждении (неподтверждении) сведений ") & "(элементы <DATE_KVIT> и <TIME_KVIT>)")
                End If

                ' в список попадают только сообщения для текущего банка
                If REGN = Current.Bank.REGNB Then
                    ' Заносим в таблицу
                    _dt.Rows.Add(FileName, _
                                 KVIT_TYPE, _
                                 KVIT_TYPE_NAME, _
                                 KVIT_KA, _
                                 SEND_FILE_NAME, _
                                 sendFileSize, _
                                 SEND_FILE_D_MAKE, _
                                 VBK_REZ_ES, _
                                 VBK_REZ_ES_NAME, _
                                 KVIT_DATE, _
                                 KVIT_OPER, _
                                 KVIT_CONTACT_INFO, _
                                 String.Join(Chr(13) & Chr(10), KVIT_ERRORS))
                End If


            Catch ex As Exception
                ' Parse and validation failures arrive here. Yes keeps reporting later failures,
                ' and No suppresses further dialogs but keeps scanning. Cancel, or closing the
                ' dialog, stops the scan; rows collected so far are still shown.
                If Not hasLoadedErrors Then
                    Dim res = Message.Question("Ошибка! Невозможно прочитать XML-файл " & If(KVIT_TYPE = "VBK", "заключения о подтверждении (неподтверждении) сведений", "ЭС о непринятии архивного файла") & _
                    Chr(13) & Chr(10) & FileName & _
                    Chr(13) & Chr(10) & "(" & ex.Message & ")." & Chr(13) & Chr(10) & _
                    Chr(13) & Chr(10) & "Возможно, XML-файл поврежден или содержит КА (код аутентификации) ДФМиВК." & _
                    " В этом случае проведите процедуру аутентификации квитанции c помощью СКЗИ." & _
                    Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Продолжить формировать сообщения о неудачных попытках чтения XML-файлов?", Me.Text, MessageBoxButtons.YesNoCancel, MessageBoxDefaultButton.Button1)
                    If res = DialogResult.No Then
                        hasLoadedErrors = True
                    ElseIf res <> DialogResult.Yes Then
                        Exit For
                    End If
                End If
                ' Continue For skips the status text and PerformStep below, so the progress bar
                ' only advances for files processed without an exception.
                Continue For
            End Try

            ' Value still holds the count before this file's step. It starts at 1, so the first
            ' processed file shows "1 of N".
            Me.txtKvitFileName.Text = String.Format("Проанализировано {0} из {1} файлов", Me.progress.Value, Me.progress.Maximum)
            ' PerformStep advances Value by the bar's Step setting after the status text has been
            ' written.
            Me.progress.PerformStep()
            Application.DoEvents()
        Next kvitFullName

        ' resetTable chooses between RowSelect.ResetChooseAndFind, used for the initial load and
        ' folder changes, and RowSelect.ResetChoose, used for the rescan after loading.
        Me.gridKVIT.UpdateDataSource(
            _dt,
            If(resetTable, RowSelect.ResetChooseAndFind, RowSelect.ResetChoose),
            Nothing)

        Me.progress.Visible = False

        SetFormEnabled()

        ' The warning depends on matching file names only. A folder whose files all belong to
        ' other banks, or all fail to parse, gives an empty grid without this message.
        If showMsgNoKVIT And FileList.Count = 0 Then
            Message.Warning("Указанный путь к каталогу с заключениями / ЭС из ДФМиВК не содержит заключений / ЭС для данного уполномоченного банка (филиала).", Me.Text)
            VK.SelectTextInControl(Me.tbFolderKVIT)
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The scan is posted with BeginInvoke, so it runs after this handler returns and the form can
    ''' appear first; DoEvents lets it paint before the possibly long scan. The startup scan passes
    ''' showMsgNoKVIT as False, so an empty folder produces no warning.
    ''' </summary>
    Private Sub FrmCB_XML_ARJ_KVITOK_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        BeginInvoke(DirectCast(
            Sub()
                Application.DoEvents()

                ' Focus goes to the new-folder name box. If that box is disabled, the Focus call
                ' has no effect.
                tbNewDirectoryKVIT.Focus()

                ' Загружаем заключения / ЭС
                FillKVIT(False, True)

            End Sub, MethodInvoker))

    End Sub

    ''' <summary>
    ''' Проверки перед приемом заключений / ЭС
    ''' </summary>
    ''' <remarks></remarks>
    Private Function Check()

        ' при переносе -----------------------------------------------------------------------------------------------

        If Me.rbMoveKVIT.Checked Then

            ' не введено наименование нового каталога
            If String.IsNullOrWhiteSpace(Me.tbNewDirectoryKVIT.Text) Then
                ' Check runs before any loading and returns False right after showing a warning
                ' and, for field errors, selecting the offending field. In move mode the target
                ' subfolder name must not be blank.
                Message.Warning("Не указано наименование нового каталога для переноса успешно принятых заключений / ЭС.", Me.Text)
                VK.SelectTextInControl(Me.tbNewDirectoryKVIT)
                Return False
            End If

            ' наименование нового каталога содержит недопустимые символы
            If Me.tbNewDirectoryKVIT.Text.Trim.IndexOfAny(Path.GetInvalidFileNameChars) > -1 Then
                ' The name is tested against the invalid file-name characters, which include path
                ' separators. As a result, the target can only be a single subfolder directly
                ' under the source folder.
                Message.Warning("Наименование нового каталога для переноса успешно принятых заключений / ЭС содержит недопустимые символы.", Me.Text)
                VK.SelectTextInControl(Me.tbNewDirectoryKVIT)
                Return False
            End If

            ' The target path is the source folder plus the trimmed name. Accept and Load_KVIT
            ' build the same path from the same controls, so all three must stay in step.
            Dim dirKVIT As String = Me.tbFolderKVIT.Text & "\" & Me.tbNewDirectoryKVIT.Text.Trim
            ' A GUID-based name avoids clashing with an existing file while probing write access.
            Dim newfile As String = dirKVIT & "\" & System.Guid.NewGuid.ToString & ".tmp"

            ' проверяем, что нет проблем при создании каталога
            If Not IO.Directory.Exists(dirKVIT) Then
                Try
                    ' A missing folder is created and removed again only to prove it can be made.
                    ' Accept creates it for real when the first file is moved.
                    IO.Directory.CreateDirectory(dirKVIT)
                    IO.Directory.Delete(dirKVIT) ' удаляем сразу каталог, фактически создание каталога только проверяется
                Catch ex As Exception
                    Message.Warning("Невозможно создать подкаталог" & _
                                    Chr(13) & Chr(10) & Me.tbNewDirectoryKVIT.Text.Trim & _
                                    Chr(13) & Chr(10) & "в каталоге" & _
                                    Chr(13) & Chr(10) & Me.tbFolderKVIT.Text & "." & _
                                    Chr(13) & Chr(10) & ex.Message & _
                                    Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Укажите корректное наименование нового каталога для переноса успешно принятых заключений / ЭС.", Me.Text)
                    VK.SelectTextInControl(Me.tbNewDirectoryKVIT)
                    Return False
                End Try
            Else
                ' проверяем, что нет проблем при записи файла
                Try
                    ' For an existing folder, write access is probed by creating and deleting an
                    ' empty temporary file. The Using block closes the handle so that the Delete
                    ' can succeed.
                    Using File.Create(newfile)
                    End Using
                    File.Delete(newfile) ' удаляем сразу файл, фактически создание файла только проверяется
                Catch ex As Exception
                    Message.Warning("Невозможно использовать каталог" & _
                                    Chr(13) & Chr(10) & dirKVIT & _
                                    Chr(13) & Chr(10) & "для переноса успешно принятых заключений / ЭС." & _
                                    Chr(13) & Chr(10) & ex.Message & _
                                    Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Проверьте, что у Вас есть права на создание файлов в данном каталоге.", Me.Text)
                    VK.SelectTextInControl(Me.tbNewDirectoryKVIT)
                    Return False
                End Try
            End If

        End If
        ' ------------------------------------------------------------------------------------------------------------

        ' Если нет записей в списке квитанций ЭС ДФМиВК
        If Me.gridKVIT.RowCount = 0 Then
            ' An empty grid and an empty selection are rejected separately, so the user gets the
            ' specific message.
            Message.Warning("Отсутствуют заключения / ЭС.", Me.Text)
            Return False
        End If

        ' в списке не выбрано квитанций ДиБИ
        If gridKVIT.ChosenRowCount = 0 Then
            Message.Warning("В списке не выбрано ни одно заключение / ЭС.", Me.Text)
            Return False
        Else
            ' Запрос о квитанциях с установленным КА
            If Me.cbSaveKVIT.Checked Then
                ' Only rows whose KVIT_KA is Checked count here; Indeterminate rows are not asked
                ' about. The question is only raised when file contents will be stored in the
                ' database.
                Dim _filteredArray = (From row As DataGridViewRow In gridKVIT.ChosenRows _
                                      Where row.Cells("KVIT_KA").Value = CheckState.Checked).ToArray()

                If _filteredArray.Any Then
                    If Message.Question("Одно или несколько принимаемых заключений / ЭС содержат код аутентификации (КА). " & _
                                        "При просмотре данные XML-файлы могут открываться некорректно.", _
                                        "Вы уверены, что хотите сохранить файлы заключений / ЭС с КА в базе данных?", Text, True) = System.Windows.Forms.DialogResult.No Then
                        ' Answering No cancels the whole load, not just the flagged files.
                        Return False
                    End If

                End If
            End If

        End If

        ' ------------------------------------------------------------------------------------------------------------

        Return True

    End Function

    ''' <summary>
    ''' Обработка уведомлений из ДФМиВК
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Accept()
        ' Путь к файлу протокола загрузки квитанций ЭС из ДФМиВК
        Dim _Protokol As String = Common.gPathProtokol & "\Протокол загрузки заключений и ЭС из ДФМиВК " & Format(DateTime.Now(), "yyyy.MM.dd HH-mm-ss") & ".txt"
        ' Accept writes a fixed-width text protocol. The header and summary table go into
        ' _filetxt, and the per-file detail blocks from Load_KVIT go into protokolTxtStroki; both
        ' are joined at the end. The file name uses HH-mm-ss because colons are not allowed in
        ' Windows file names.
        Dim _filetxt As New StringBuilder
        ' заполняем информацию о приеме квитанций о принятии / непринятии пачки
        With _filetxt
            .AppendLine("                            Протокол загрузки заключений о подтверждении (неподтверждении) сведений и")
            .AppendLine("                     электронных сообщений (ЭС) о непринятии архивных файлов уполномоченных банков (филиалов)")
            .AppendLine("                       из Департамента финансового мониторинга и валютного контроля Банка России (ДФМиВК)")
            .AppendLine("==================================================================================================================================")
            .AppendLine()
            .AppendLine("Файл протокола                      : " & _Protokol)
            .AppendLine("Дата и время формирования           : " & DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss"))
            .AppendLine("Пользователь                        : " & Current.User.Name & " (" & Current.User.Login & ")")
            .AppendLine("Путь к каталогу с заключениями и ЭС : " & Me.tbFolderKVIT.Text)
            .AppendLine()
            .AppendLine("==================================================================================================================================")
            .AppendLine("|  № |          Имя файла заключения / ЭС        |  Статус   |        Номер ПС        |       Результат проверки сведений        |")
            .AppendLine("==================================================================================================================================")
        End With

        ' Detail blocks are collected separately so they can follow the summary totals, which are
        ' only known after the loop.
        Dim protokolTxtStroki As New StringBuilder

        ' all counts processed chosen rows, ok counts accepted ones and err counts rejected ones.
        ' Each pass adds to exactly one of ok and err, so ok + err equals all.
        Dim all As Integer = 0
        Dim ok As Integer = 0
        Dim err As Integer = 0

        ' Rows are processed in the order returned by ChosenRowsIndex. Each result feeds both the
        ' summary table and the detail section.
        For Each idx As Integer In gridKVIT.ChosenRowsIndex
            Dim R As String = ""
            ' Load_KVIT returns True when the stored procedure accepted the file. In either case
            ' it fills R with a multi-line detail text.
            Dim added = Load_KVIT(idx, R)

            protokolTxtStroki.AppendLine(R)
            protokolTxtStroki.AppendLine("----------------------------------------------------------------------------------------------------------------------------------")

            all += 1

            ' The row number is right-aligned in 3 characters plus a trailing space to fill the
            ' 4-character number column. For example, 7 becomes "  7 " and 123 becomes "123 ".
            Dim row_Num As String = all.ToString.PadLeft(3).PadRight(4)

            ' The name is padded to 41 characters, which is the full length of a conclusion file
            ' name, so the column stays aligned for the shorter ES names. The file itself is
            ' named without the padding (TrimEnd below).
            Dim row_KVIT_FILENAME As String = gridKVIT.Item("KVIT_FILENAME", idx).Value.ToString.PadRight(41)
            ' Both status texts are 9 characters long, so the column stays aligned.
            Dim row_KVIT_RESULT As String = If(added = True, " Принято ", "Отклонено")
            ' Error messages get 22 spaces in the number column. For conclusions, the 22
            ' characters after the five-letter DIVBK prefix are taken and underscores become
            ' slashes; this relies on the 41-character name length enforced in FillKVIT.
            Dim row_KVIT_ARJ_BANK As String = "".PadRight(22)
            If gridKVIT.Item("KVIT_TYPE", idx).Value = "VBK" Then
                row_KVIT_ARJ_BANK = row_KVIT_FILENAME.Substring(5, 22).Replace("_", "/")
            End If
            ' Every result text is 40 characters wide to match the result column. An unexpected
            ' code keeps the 40 spaces.
            Dim row_KVIT_RES As String = "".PadRight(40)
            ' The cell value is read as Object and compared with strings; error-message rows hold
            ' the empty string.
            Dim _KVIT_RES_ES = gridKVIT.Item("VBK_REZ_ES", idx).Value
            If _KVIT_RES_ES = "" Then
                row_KVIT_RES = "Архивный файл не принят                 "
            ElseIf _KVIT_RES_ES = "0" Then
                row_KVIT_RES = "Сведения подтверждены                   "
            ElseIf _KVIT_RES_ES = "1" Then
                row_KVIT_RES = "Сведения не подтверждены                "
            ElseIf _KVIT_RES_ES = "2" Then
                row_KVIT_RES = "ВБК отсутствует в ДФМиВК                "
            ElseIf _KVIT_RES_ES = "3" Then
                row_KVIT_RES = "ВБК не соответствует формату и структуре"
            End If

            ' Each table line uses the padded values above. The widths must match the header
            ' lines, or the protocol columns shift.
            _filetxt.AppendFormat("|{0}| {1} | {2} | {3} | {4} |" & vbCrLf, row_Num, row_KVIT_FILENAME, row_KVIT_RESULT, row_KVIT_ARJ_BANK, row_KVIT_RES)

            If added Then
                ok += 1

                ' Accepted rows are unchosen at once, so they are no longer marked even if moving
                ' or deleting the file fails afterwards.
                Me.gridKVIT.ChooseRow(idx, False)

                ' In move mode the subfolder is created if needed, any file of the same name
                ' already there is deleted, and then the file is moved. File.Move fails when the
                ' destination exists, so the delete must come first. Failures only warn, because
                ' the file already counts as accepted in the protocol.
                If Me.rbMoveKVIT.Checked Then
                    Dim _file As String = Me.tbFolderKVIT.Text & "\" & Me.tbNewDirectoryKVIT.Text.Trim
                    Try
                        If Not IO.Directory.Exists(_file) Then
                            IO.Directory.CreateDirectory(_file)
                        End If
                        ' File.Delete does nothing when the file does not exist, so this line is
                        ' harmless for a first move.
                        IO.File.Delete(_file & "\" & row_KVIT_FILENAME.TrimEnd)
                        IO.File.Move(Me.tbFolderKVIT.Text & "\" & row_KVIT_FILENAME.TrimEnd, _file & "\" & row_KVIT_FILENAME.TrimEnd)
                    Catch _Error As Exception
                        Message.Warning("Не удалось перенести заключение / ЭС" & _
                                        Chr(13) + Chr(10) & row_KVIT_FILENAME.TrimEnd & _
                                        Chr(13) + Chr(10) & "из каталога" & _
                                        Chr(13) + Chr(10) & Me.tbFolderKVIT.Text & _
                                        Chr(13) + Chr(10) & "в каталог" & _
                                        Chr(13) + Chr(10) & _file & "." & _
                                        Chr(13) + Chr(10) & Chr(13) + Chr(10) & _Error.Message, Me.Text)
                    End Try
                End If

                ' In delete mode the source file is removed after acceptance. With neither option
                ' checked, the file stays in the folder and the rescan lists it again.
                If Me.rbDeleteKVIT.Checked Then
                    Try
                        ' A delete failure shows the full exception text, and the accepted status
                        ' already recorded in the protocol is unchanged.
                        IO.File.Delete(Me.tbFolderKVIT.Text & "\" & row_KVIT_FILENAME.TrimEnd)
                    Catch _Error As Exception
                        Message.Warning("Ошибка при удалении файла заключения / ЭС" & _
                                        Chr(13) + Chr(10) & row_KVIT_FILENAME.TrimEnd & _
                                        Chr(13) + Chr(10) & "из каталога" & Me.tbFolderKVIT.Text & "." & _
                                        Chr(13) + Chr(10) & Chr(13) + Chr(10) & _Error.ToString, Me.Text)

                    End Try
                End If

            Else
                ' Rejected files are left in place and stay chosen for another attempt.
                err += 1
            End If

            If gridKVIT.Item("KVIT_TYPE", idx).Value = "VBK" Then
                txtCount.Text = "Прием заключений ..."
            Else
                txtCount.Text = "Прием ЭС ..."
            End If

            ' Value is reported before stepping. btnLoadReply_Click sets Value to 1 and Maximum to
            ' the chosen row count before Accept runs.
            txtKvitFileName.Text = String.Format("Обработано {0} из {1} выбранных файлов заключений / ЭС", progress.Value, progress.Maximum)
            progress.PerformStep()
            Application.DoEvents()
        Next idx

        With _filetxt
            .AppendLine("==================================================================================================================================")
            .AppendLine()
            .AppendLine("Всего заключений и ЭС : " & CType(all, String))
            .AppendLine("   из них принято     : " & CType(ok, String))
            .AppendLine("   из них отклонено   : " & CType(err, String))
            .AppendLine()
            .AppendLine()
            .AppendLine("----------------------------------------------------------------------------------------------------------------------------------")
            .AppendLine("   Подробные сведения о загрузке заключений / ЭС")
            .AppendLine("----------------------------------------------------------------------------------------------------------------------------------")
            ' TrimEnd drops the trailing line break left after the last separator line.
            .Append(protokolTxtStroki.ToString.TrimEnd())
        End With

        Try
            ' The protocol is written as UTF-8, while the input files were read as Windows-1251.
            IO.File.WriteAllText(_Protokol, _filetxt.ToString(), Encoding.UTF8)
        Catch ex As Exception
            Message.Error("Ошибка записи в файл протокола " & _Protokol & ".", ex, Me.Text)
            ' On a write failure the user still learns how many files were accepted. Exit Sub then
            ' skips the offer to open the protocol.
            If err = 0 Then
                Message.Warning("Приём квитанций осуществлён успешно." & vbCrLf & vbCrLf & "Сформировать протокол не удалось. " & ex.Message, Me.Text)
            Else
                Message.Warning("Приём квитанций осуществлён, успешно обработано " & CType(ok, String) & " из " & CType(all, String) & " выбранных заключений / ЭС." & vbCrLf & vbCrLf & "Сформировать протокол не удалось. " & ex.Message, Me.Text)
            End If
            Exit Sub
        End Try

        ' err = 0 selects the full-success text; otherwise the text gives ok out of all chosen
        ' files. The protocol path goes to VK.ShowByViewerFromReestr only when the user answers
        ' Yes.
        If err = 0 Then
            If Message.Question("Приём квитанций осуществлён успешно. Сформирован файл протокола с результатом принятия заключений / ЭС:" & vbCrLf & _Protokol, "Открыть протокол?", Me.Text, True) = DialogResult.Yes Then
                VK.ShowByViewerFromReestr(_Protokol, Me.Handle, False)
            End If
        Else
            If Message.Question("Приём квитанций осуществлён, успешно обработано " & CType(ok, String) & " из " & CType(all, String) & " выбранных заключений / ЭС. Сформирован файл протокола с результатом принятия заключений / ЭС:" & vbCrLf & _Protokol, "Открыть протокол?", Me.Text, True) = DialogResult.Yes Then
                VK.ShowByViewerFromReestr(_Protokol, Me.Handle, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads one grid row through a stored procedure chosen by KVIT_TYPE and returns True on
    ''' acceptance. infoKVIT receives a detail block built from a format template: on acceptance the
    ''' last slot holds the ERR_REC list, and on rejection it holds the exception message.
    ''' </summary>
    Private Function Load_KVIT(row As Integer, ByRef infoKVIT As String) As Boolean

        ' This is the full path of the file in the source folder, read again when its contents are
        ' stored in @KVIT.
        Dim fileName As String = gridKVIT.Item("KVIT_FILENAME", row).Value
        Dim KvitFull As String = Me.tbFolderKVIT.Text & "\" & fileName
        ' The stored location is where the file ends up after Accept: the move subfolder in move
        ' mode, otherwise the source folder. It is computed before the move, so it records the
        ' intended place even if the later move fails.
        Dim _Lochation As String = Me.tbFolderKVIT.Text & If(Me.rbMoveKVIT.Checked, "\" & Me.tbNewDirectoryKVIT.Text.Trim, "")
        Dim _errors As String = CType(gridKVIT.Item("KVIT_ERRORS", row).Value(), String)
        ' The operator id and contact information are joined with a comma, and empty values are
        ' skipped. For example, an operator id with empty contact information gives just the id.
        Dim _дopinf As String = String.Join(", ", (New Object() {gridKVIT.Item("KVIT_OPER", row).Value, gridKVIT.Item("KVIT_CONTACT_INFO", row).Value}).Where(Function(s) s.Length > 0))
        Dim fileNameSend As String = gridKVIT.Item("SEND_FILENAME", row).Value
        ' ReturnID receives the path output parameter of the procedure. It stays empty when the
        ' call fails before that point.
        Dim ReturnID As String = ""


        Select Case gridKVIT.Item("KVIT_TYPE", row).Value()
            Case "ARJ"

                ' The XElement's Value returns the text unchanged, and it is used as a composite
                ' format string: {0} ES file, {1} archive file, {2} returned path, {3} status, {4}
                ' contact text, {5} errors or exception message. Trim removes the leading line
                ' break after formatting.
                Dim _comment As XElement = New XElement("s", vbLf & _
                                                        "Тип сообщения          : ЭС о непринятии архивного файла" & vbLf & _
                                                        "Статус обработки       : {3}" & vbLf & _
                                                        "Файл ЭС                : {0}" & vbLf & _
                                                        "Контактная информация  : {4}" & vbLf & _
                                                        "Aрхивный файл          : {1}" & vbLf & _
                                                        "Путь к архивному файлу : {2}" & vbLf & vbLf & _
                                                        "{5}" & vbLf)

                Dim sComment As String = _comment.Value

                Try
                    ' Error messages go to XML_VBK_ZAPROS_DFMVK_LOAD_KVIT. Conclusions use the
                    ' DETAILS procedure below, which follows the same pattern with @VBK_* names
                    ' and an extra @KVIT_REZ_ES.
                    Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("XML_VBK_ZAPROS_DFMVK_LOAD_KVIT", CommandType.StoredProcedure)

                    With cmd.Parameters
                        Dim resultEx As Security.ExecuteInfo

                        ' The bank id comes from Current, the same bank whose REGN the scan
                        ' filtered on.
                        .AddWithValue("@BANK_ID", Current.Bank.ID)

                        ' загружаем только заключения из базы, если стоит соотвествующая опция
                        If Me.cbSaveKVIT.Checked Then
                            ' загружаем XML-файл заключения / ЭС из файла в массив байтов
                            Try
                                ' @KVIT is added only when cbSaveKVIT is checked. A read failure
                                ' is shown here and then rethrown, so the outer Catch turns it
                                ' into a rejection.
                                .AddWithValue("@KVIT", File.ReadAllBytes(KvitFull))
                            Catch ex As Exception
                                Message.Error("Произошла ошибка при сохранении файла с ЭС " & fileName & " в базе данных.", ex, Me.Text)
                                Throw New Exception("Ошибка при сохранении файла с ЭС в базе данных (" & ex.Message & ")")
                            End Try
                        End If

                        ' Sql параметры
                        .AddWithValue("@KVIT_FILENAME", gridKVIT.Item("KVIT_FILENAME", row).Value)
                        ' The remaining inputs come straight from the grid columns filled by
                        ' FillKVIT, so their types (DateTime, Integer) follow the DataTable
                        ' definition.
                        .AddWithValue("@KVIT_FILEPATH", _Lochation)
                        .AddWithValue("@KVIT_DATE", gridKVIT.Item("KVIT_DATE", row).Value)
                        .AddWithValue("@KVIT_OPER", gridKVIT.Item("KVIT_OPER", row).Value)
                        .AddWithValue("@KVIT_CONTACT_INFO", gridKVIT.Item("KVIT_CONTACT_INFO", row).Value)
                        .AddWithValue("@ARJ_FILENAME", gridKVIT.Item("SEND_FILENAME", row).Value)
                        .AddWithValue("@ARJ_SIZE", gridKVIT.Item("SEND_FILE_SIZE", row).Value)
                        .AddWithValue("@ARJ_D_CREATE", gridKVIT.Item("SEND_FILE_D_MAKE", row).Value)
                        ' Both outputs are VarChar with fixed sizes, 255 for the path and 1000 for
                        ' the message, which limits what the procedure can pass back.
                        .Add(New SqlParameter("@ARJ_FILEPATH", SqlDbType.VarChar, 255)).Direction = ParameterDirection.Output
                        .Add(New SqlParameter("@ERROR_MSG", SqlDbType.VarChar, 1000)).Direction = ParameterDirection.Output

                        ' The result carries a status, the procedure's return value and, on
                        ' failure, an error object used below.
                        resultEx = Security.Sql.ExecuteCommand(cmd)
                        If resultEx.Status = Security.ExecuteCommandStatus.OK Then
                            ' A return value of 0 means accepted, and the path output is taken. A
                            ' value of 10 means the procedure refused: the path is kept for the
                            ' detail text, and @ERROR_MSG becomes the rejection reason. Any other
                            ' return value leaves ReturnID empty and reaches the accepted branch.
                            Select Case resultEx.ReturnValue
                                Case 0
                                    ReturnID = CType(cmd.Parameters("@ARJ_FILEPATH").Value, String)
                                Case 10
                                    ReturnID = cmd.Parameters("@ARJ_FILEPATH").Value.ToString
                                    Throw New System.Exception(CType(cmd.Parameters("@ERROR_MSG").Value, String))
                            End Select
                        Else
                            ' A failed execution is shown to the user immediately and then
                            ' rethrown, so this row is reported as rejected instead of stopping
                            ' the whole Accept loop.
                            Message.Error("Произошла ошибка при приёме ЭС о непринятии архивного файла " & fileName & ".", resultEx.Error, Me.Text)
                            Throw New Exception("Ошибка при приёме ЭС (" & resultEx.Error.Message & ")")
                        End If
                    End With

                Catch ex As Exception
                    ' The placeholders are filled with the rejection status and the exception
                    ' text. Trim removes the template's leading and trailing line breaks.
                    infoKVIT = String.Format(sComment, fileName, fileNameSend, ReturnID, "Отклонено", _дopinf, ex.Message).Trim()
                    Return False
                End Try

                ' On acceptance the last slot gets the ERR_REC list parsed by FillKVIT, joined
                ' with CRLF.
                infoKVIT = String.Format(sComment, fileName, fileNameSend, ReturnID, "Принято", _дopinf, _errors).Trim()

            Case "VBK"

                ' This is the conclusion template: {0} file, {1} result text, {2} VBK file, {3}
                ' returned path, {4} status, {5} contact text, {6} errors or exception message.
                Dim _comment As XElement = New XElement("s", vbLf & _
                                                        "Тип сообщения         : заключение о подтверждении (неподтверждении) сведений" & vbLf & _
                                                        "Статус обработки      : {4}" & vbLf & _
                                                        "Файл заключения       : {0}" & vbLf & _
                                                        "Контактная информация : {5}" & vbLf & _
                                                        "Результат проверки    : {1}" & vbLf & _
                                                        "Файл ВБК              : {2}" & vbLf & _
                                                        "Путь к файлу ВБК      : {3}" & vbLf & vbLf & _
                                                        "{6}" & vbLf)

                Dim sComment As String = _comment.Value

                Dim KVIT_RES_ES_NAME As String = ""
                ' These long result texts differ from the grid and protocol names. An unknown code
                ' leaves the text empty, but FillKVIT only lets codes 0 to 3 through for
                ' conclusions.
                Dim KVIT_RES_ES As Object = gridKVIT.Item("VBK_REZ_ES", row).Value

                If KVIT_RES_ES = "0" Then
                    KVIT_RES_ES_NAME = "Сведения, содержащиеся в ВБК, подтверждены"
                ElseIf KVIT_RES_ES = "1" Then
                    KVIT_RES_ES_NAME = "Сведения, содержащиеся в ВБК, не подтверждены"
                ElseIf KVIT_RES_ES = "2" Then
                    KVIT_RES_ES_NAME = "ВБК отсутствует в ДФМиВК"
                ElseIf KVIT_RES_ES = "3" Then
                    KVIT_RES_ES_NAME = "несоответствие форматов и структуры ВБК требованиям, установленным приложением 8 к Инструкции № 138-И"
                End If

                Try
                    ' Same flow as the ARJ branch: the outputs are @VBK_FILEPATH and @ERROR_MSG,
                    ' with return codes 0 and 10 handled the same way.
                    Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("XML_VBK_ZAPROS_DFMVK_DETAILS_LOAD_KVIT", CommandType.StoredProcedure)

                    With cmd.Parameters
                        Dim resultEx As Security.ExecuteInfo

                        .AddWithValue("@BANK_ID", Current.Bank.ID)

                        ' загружаем только заключения из базы, если стоит соотвествующая опция
                        If Me.cbSaveKVIT.Checked Then
                            ' загружаем XML-файл заключения / ЭС из файла в массив байтов
                            Try
                                ' As in the ARJ branch, the file bytes are read only when saving
                                ' is enabled, and a read failure becomes a rejection of this row.
                                .AddWithValue("@KVIT", File.ReadAllBytes(KvitFull))
                            Catch ex As Exception
                                Message.Error("Произошла ошибка при сохранении файла с заключением о подтверждении (неподтверждении) сведений " & fileName & " в базе данных.", ex, Me.Text)
                                Throw New Exception("Ошибка при сохранении файла с заключением в базе данных (" & ex.Message & ")")
                            End Try
                        End If

                        ' Sql параметры
                        .AddWithValue("@KVIT_REZ_ES", gridKVIT.Item("VBK_REZ_ES", row).Value)
                        .AddWithValue("@KVIT_FILENAME", gridKVIT.Item("KVIT_FILENAME", row).Value)
                        .AddWithValue("@KVIT_FILEPATH", _Lochation)
                        .AddWithValue("@KVIT_DATE", gridKVIT.Item("KVIT_DATE", row).Value)
                        .AddWithValue("@KVIT_OPER", gridKVIT.Item("KVIT_OPER", row).Value)
                        .AddWithValue("@KVIT_CONTACT_INFO", gridKVIT.Item("KVIT_CONTACT_INFO", row).Value)
                        .AddWithValue("@VBK_FILENAME", gridKVIT.Item("SEND_FILENAME", row).Value)
                        .AddWithValue("@VBK_SIZE", gridKVIT.Item("SEND_FILE_SIZE", row).Value)
                        .AddWithValue("@VBK_D_MAKE", gridKVIT.Item("SEND_FILE_D_MAKE", row).Value)
                        .Add(New SqlParameter("@VBK_FILEPATH", SqlDbType.VarChar, 255)).Direction = ParameterDirection.Output
                        .Add(New SqlParameter("@ERROR_MSG", SqlDbType.VarChar, 1000)).Direction = ParameterDirection.Output

                        resultEx = Security.Sql.ExecuteCommand(cmd)
                        If resultEx.Status = Security.ExecuteCommandStatus.OK Then
                            Select Case resultEx.ReturnValue
                                Case 0
                                    ReturnID = CType(cmd.Parameters("@VBK_FILEPATH").Value, String)
                                Case 10
                                    ReturnID = cmd.Parameters("@VBK_FILEPATH").Value.ToString
                                    Throw New System.Exception(CType(cmd.Parameters("@ERROR_MSG").Value, String))
                            End Select
                        Else
                            Message.Error("Произошла ошибка при приёме заключения о подтверждении (неподтверждении) сведений " & fileName & ".", resultEx.Error, Me.Text)
                            Throw New Exception("Ошибка при приёме заключения (" & resultEx.Error.Message & ")")
                        End If
                    End With
                Catch ex As Exception
                    ' The status slot moves to {4} in this template, so the arguments are in a
                    ' different order from the ARJ call.
                    infoKVIT = String.Format(sComment, fileName, KVIT_RES_ES_NAME, fileNameSend, ReturnID, "Отклонено", _дopinf, ex.Message).Trim()
                    Return False
                End Try

                ' The result name is passed in slot {1} for both outcomes, so the detail block
                ' shows what the conclusion said even when the load itself is rejected.
                infoKVIT = String.Format(sComment, fileName, KVIT_RES_ES_NAME, fileNameSend, ReturnID, "Принято", _дopinf, _errors).Trim()

        End Select

        ' Reached after either branch accepted the row. FillKVIT only ever writes ARJ or VBK into
        ' KVIT_TYPE.
        Return True

    End Function

    ''' <summary>
    ''' Check must pass first. The progress bar is set up here because Accept only steps it.
    ''' </summary>
    Private Sub btnLoadReply_Click(sender As System.Object, e As System.EventArgs) Handles btnLoadReply.Click
        If Not Check() Then Exit Sub
        SetFormDisabled()
        Me.Cursor = Cursors.WaitCursor
        Me.progress.Visible = True
        Me.progress.Value = 1
        ' Maximum equals the chosen row count, which Check has just required to be at least one.
        Me.progress.Maximum = Me.gridKVIT.ChosenRowCount
        Me.txtCount.Text = ""
        Me.txtKvitFileName.Text = ""
        Application.DoEvents()
        Accept()
        ' The folder is remembered in the field and the INI file only after a load attempt, not
        ' when merely browsing. The rescan that follows drops moved and deleted files from the
        ' list.
        gPathZaprosFromDFMVK = Me.tbFolderKVIT.Text
        Inifile.Write("PATHWORKDIR", "PathZaprosFromDFMVK", gPathZaprosFromDFMVK)
        ' заполняем GridView, т.е. оставляем только те файлы, которые не приняты
        FillKVIT(False, False)
        Me.Cursor = Cursors.Default
        Me.progress.Visible = False
        Me.RefreshStatus()
        SetFormEnabled()
    End Sub

    ''' <summary>
    ''' Проверка на корректность условий отбора заключений по датам
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CheckUslOtbora(showErrorMsg As Boolean) As Boolean
        ' проверка дат приема заключений
        If Me.dateKVIT_BEG.Text <> "" And Me.dateKVIT_END.Text <> "" Then

            ' Only a range with both ends filled is checked. The values from
            ' Common.FormatDateForEqual are compared with >, and a start greater than the end is
            ' rejected.
            If Common.FormatDateForEqual(Me.dateKVIT_BEG.Text) > Common.FormatDateForEqual(Me.dateKVIT_END.Text) Then
                If showErrorMsg Then
                    Message.Warning("Указан недопустимый диапазон дат формирования архивного файла.", Me.Text)
                    VK.SelectTextInControl(Me.dateKVIT_END)
                End If

                Return False
            End If

        End If

        'проверка дат приема ЭС
        If Me.dateES_BEG.Text <> "" And Me.dateES_END.Text <> "" Then

            ' The ES date range gets the same test. With showErrorMsg False, both checks return
            ' their result silently.
            If Common.FormatDateForEqual(Me.dateES_BEG.Text) > Common.FormatDateForEqual(Me.dateES_END.Text) Then
                If showErrorMsg Then
                    Message.Warning("Указан недопустимый диапазон дат формирования ЭС.", Me.Text)
                    VK.SelectTextInControl(Me.dateES_END)
                End If

                Return False
            End If

        End If

        ' Both ranges are either empty, half-filled or in order at this point.
        Return True

    End Function

    ''' <summary>
    ''' Builds a DataView filter: the conclusion date fields restrict VBK rows, and the ES date
    ''' fields restrict ARJ rows. The two groups are joined with OR, so each type is filtered only
    ''' by its own range. Example: with only dateES_BEG set, the result is (KVIT_TYPE = 'ARJ' AND
    ''' KVIT_DATE &gt;= …) OR (KVIT_TYPE = 'VBK').
    ''' </summary>
    Private Sub SetFilter()

        ' Exits while the grid has no data source yet.
        If Me.gridKVIT.DataSource Is Nothing Then Exit Sub

        Dim filterTemplate As String = "(KVIT_TYPE = 'ARJ'{0}) OR (KVIT_TYPE = 'VBK'{1})"

        ' Each string collects AND clauses appended to its own type's condition. An empty string
        ' leaves that type unfiltered.
        Dim filterStrVBK As String = ""
        Dim filterStrARJ As String = ""

        If Me.dateKVIT_BEG.Text.Length <> 0 Then
            filterStrVBK += String.Format(" AND KVIT_DATE >= {0}", Common.FormatDateForDataView(Me.dateKVIT_BEG.Text))
        End If

        If Me.dateKVIT_END.Text.Length <> 0 Then
            filterStrVBK += String.Format(" AND KVIT_DATE <= {0}", Common.FormatDateForDataView(Me.dateKVIT_END.Text))
        End If

        If Me.dateES_BEG.Text.Length <> 0 Then
            filterStrARJ += String.Format(" AND KVIT_DATE >= {0}", Common.FormatDateForDataView(Me.dateES_BEG.Text))
        End If

        If Me.dateES_END.Text.Length <> 0 Then
            filterStrARJ += String.Format(" AND KVIT_DATE <= {0}", Common.FormatDateForDataView(Me.dateES_END.Text))
        End If

        ' Slot {0} takes the ARJ conditions and slot {1} the VBK conditions, matching the template
        ' order.
        filterTemplate = String.Format(filterTemplate, filterStrARJ, filterStrVBK)

        Me.gridKVIT.SetFilter(filterTemplate)

        ' The buttons follow the filtered row count and the user's IsOPER flag, the same rule as
        ' in SetFormEnabled.
        Me.btnLoadReply.Enabled = (Me.gridKVIT.RowCount > 0) And Current.User.IsOPER
        Me.btnShowReply.Enabled = Me.btnLoadReply.Enabled

    End Sub

    Private Sub btnShowReply_Click(sender As System.Object, e As System.EventArgs) Handles btnShowReply.Click
        ' Does nothing without a current row. Otherwise it passes the full path of the current
        ' row's file in the source folder to VK.ShowByViewerFromReestr.
        If gridKVIT.CurrentRow Is Nothing Then Return

        Dim KvitFull As String = Me.tbFolderKVIT.Text & "\" & gridKVIT.CurrentRow.Cells("KVIT_FILENAME").Value
        VK.ShowByViewerFromReestr(KvitFull, Me.Handle, False)
    End Sub

    Private Sub RefreshStatus()
        ' The counter shows the 1-based position of the current row against the row count, for
        ' example 3 / 10.
        If gridKVIT.CurrentRow Is Nothing Then
            Me.txtCount.Text = "0"
            Me.txtKvitFileName.Text = ""
            Return
        End If
        Me.txtCount.Text = (gridKVIT.CurrentRow.Index + 1) & " / " & Me.gridKVIT.RowCount
        Me.txtKvitFileName.Text = CType(gridKVIT.CurrentRow.Cells("KVIT_FILENAME").Value, String)
    End Sub

    Private Sub btnShowFolderKVIT_Click(sender As System.Object, e As System.EventArgs) Handles btnShowFolderKVIT.Click

        Me.folderDialog.SelectedPath = Me.tbFolderKVIT.Text
        If Me.folderDialog.ShowDialog() = DialogResult.OK Then
            ' Trimming trailing backslashes keeps paths built as folder & "\" & name free of
            ' double separators. The scan then warns if no matching files are found.
            Me.tbFolderKVIT.Text = Me.folderDialog.SelectedPath.TrimEnd(New Char() {"\"c, " "c})
            FillKVIT(True, True)
        End If

    End Sub

    ''' <summary>
    ''' While move mode is off, Tag keeps the typed subfolder name, so switching back restores it.
    ''' With no saved name, the current date in dd.MM.yyyy form is proposed.
    ''' </summary>
    Private Sub rbMoveKVIT_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbMoveKVIT.CheckedChanged
        Me.tbNewDirectoryKVIT.Enabled = Me.rbMoveKVIT.Checked

        If Me.rbMoveKVIT.Checked Then
            If String.IsNullOrWhiteSpace(Me.tbNewDirectoryKVIT.Tag) Then
                Me.tbNewDirectoryKVIT.Text = Format(Current.Date, "dd.MM.yyyy")
            Else
                Me.tbNewDirectoryKVIT.Text = CType(Me.tbNewDirectoryKVIT.Tag, String)
            End If
        Else
            ' Leaving move mode saves the name in Tag and empties the now disabled box.
            Me.tbNewDirectoryKVIT.Tag = Me.tbNewDirectoryKVIT.Text
            Me.tbNewDirectoryKVIT.Text = ""
        End If
    End Sub

    Private Sub btnSelect_Click(sender As System.Object, e As System.EventArgs) Handles btnSelect.Click
        ' The filter is only applied when both date ranges are in order. Otherwise the warning is
        ' shown and the previous filter stays.
        If CheckUslOtbora(True) Then SetFilter()

    End Sub

    Private Sub btnClear_Click(sender As System.Object, e As System.EventArgs) Handles btnClear.Click
        Me.dateKVIT_BEG.Text = ""
        Me.dateKVIT_END.Text = ""
        Me.dateES_BEG.Text = ""
        Me.dateES_END.Text = ""
        ' With all four fields empty, the filter becomes (KVIT_TYPE = 'ARJ') OR (KVIT_TYPE =
        ' 'VBK'), which shows every row.
        SetFilter()
    End Sub

    ''' <summary>
    ''' Отключение элементов управления на форме
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetFormDisabled()

        ' Called around scanning and loading, which both use Application.DoEvents. Disabling these
        ' controls keeps clicks from starting a second run meanwhile.
        Me.gbKVIT.Enabled = False
        Me.gbUslOtbora.Enabled = False
        Me.gbToDo.Enabled = False
        Me.gridKVIT.Enabled = False
        Me.btnLoadReply.Enabled = False
        Me.btnShowReply.Enabled = False
        Me.btnClose.Enabled = False

    End Sub

    ''' <summary>
    ''' Активация элементов управления на форме
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetFormEnabled()

        Me.gbKVIT.Enabled = True
        Me.gbUslOtbora.Enabled = True
        Me.gbToDo.Enabled = True
        Me.gridKVIT.Enabled = True
        ' The load and show buttons are re-derived rather than restored: they need rows in the
        ' grid and the IsOPER flag.
        Me.btnLoadReply.Enabled = Me.gridKVIT.RowCount > 0 And Current.User.IsOPER
        Me.btnShowReply.Enabled = Me.btnLoadReply.Enabled
        Me.btnClose.Enabled = True

    End Sub

    ''' <summary>
    ''' Keeps the counter and file name text in step with grid navigation. Scanning and loading
    ''' overwrite the same labels while they run.
    ''' </summary>
    Private Sub gridKVIT_CurrentCellChanged(sender As Object, e As System.EventArgs) Handles gridKVIT.CurrentCellChanged
        RefreshStatus()
    End Sub

    ''' <summary>
    ''' All four date boxes delegate to Common: FiltrInputDate on every text change and
    ''' FormatInputDate when focus leaves.
    ''' </summary>
    Private Sub dateKVIT_BEG_TextChanged(sender As Object, e As System.EventArgs) Handles dateKVIT_BEG.TextChanged
        Common.FiltrInputDate(DirectCast(sender, TextBox))
    End Sub

    Private Sub dateKVIT_END_TextChanged(sender As Object, e As System.EventArgs) Handles dateKVIT_END.TextChanged
        Common.FiltrInputDate(DirectCast(sender, TextBox))
    End Sub

    Private Sub dateKVIT_BEG_Leave(sender As Object, e As System.EventArgs) Handles dateKVIT_BEG.Leave
        Common.FormatInputDate(DirectCast(sender, TextBox), True)
    End Sub

    Private Sub dateKVIT_END_Leave(sender As Object, e As System.EventArgs) Handles dateKVIT_END.Leave
        Common.FormatInputDate(DirectCast(sender, TextBox), True)
    End Sub

    Private Sub dateES_BEG_TextChanged(sender As Object, e As System.EventArgs) Handles dateES_BEG.TextChanged
        Common.FiltrInputDate(DirectCast(sender, TextBox))
    End Sub

    Private Sub dateES_END_TextChanged(sender As Object, e As System.EventArgs) Handles dateES_END.TextChanged
        Common.FiltrInputDate(DirectCast(sender, TextBox))
    End Sub

    Private Sub dateES_BEG_Leave(sender As Object, e As System.EventArgs) Handles dateES_BEG.Leave
        Common.FormatInputDate(DirectCast(sender, TextBox), True)
    End Sub

    Private Sub dateES_END_Leave(sender As Object, e As System.EventArgs) Handles dateES_END.Leave
        Common.FormatInputDate(DirectCast(sender, TextBox), True)
    End Sub

    ''' <summary>
    ''' Each date picker button opens FrmMonth with the current text. An empty sDate keeps the
    ''' existing value. The dialog is disposed explicitly, because a form shown with ShowDialog is
    ''' not disposed when it closes.
    ''' </summary>
    Private Sub dateSelectKVIT_BEG_Click(sender As System.Object, e As System.EventArgs) Handles dateSelectKVIT_BEG.Click

        Dim dateKVIT As String = Me.dateKVIT_BEG.Text.Trim()
        Dim _Month As New FrmMonth(dateKVIT, False)

        _Month.ShowDialog()
        Me.dateKVIT_BEG.Text = IIf(_Month.sDate.Trim().Length > 0, _Month.sDate.Trim(), Me.dateKVIT_BEG.Text)
        _Month.Dispose()

    End Sub

    ''' <summary>
    ''' Same picker flow for the end of the conclusion date range.
    ''' </summary>
    Private Sub dateSelectKVIT_END_Click(sender As System.Object, e As System.EventArgs) Handles dateSelectKVIT_END.Click

        Dim dateKVIT As String = Me.dateKVIT_END.Text.Trim()
        Dim _Month As New FrmMonth(dateKVIT, False)

        _Month.ShowDialog()
        Me.dateKVIT_END.Text = IIf(_Month.sDate.Trim().Length > 0, _Month.sDate.Trim(), Me.dateKVIT_END.Text)
        _Month.Dispose()

    End Sub

    ''' <summary>
    ''' Same picker flow for the start of the ES date range.
    ''' </summary>
    Private Sub dateSelectES_BEG_Click(sender As System.Object, e As System.EventArgs) Handles dateSelectES_BEG.Click
        Dim dateES As String = Me.dateES_BEG.Text.Trim()
        Dim _Month As New FrmMonth(dateES, False)

        _Month.ShowDialog()
        Me.dateES_BEG.Text = IIf(_Month.sDate.Trim().Length > 0, _Month.sDate.Trim(), Me.dateES_BEG.Text)
        _Month.Dispose()

    End Sub

    ''' <summary>
    ''' Same picker flow for the end of the ES date range.
    ''' </summary>
    Private Sub dateSelectES_END_Click(sender As System.Object, e As System.EventArgs) Handles dateSelectES_END.Click
        Dim dateES As String = Me.dateES_END.Text.Trim()
        Dim _Month As New FrmMonth(dateES, False)

        _Month.ShowDialog()
        Me.dateES_END.Text = IIf(_Month.sDate.Trim().Length > 0, _Month.sDate.Trim(), Me.dateES_END.Text)
        _Month.Dispose()

    End Sub

End Class

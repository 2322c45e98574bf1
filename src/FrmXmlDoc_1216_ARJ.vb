' Scans a chosen folder for request XML files whose names carry the bank's REGNB and checks each
' one: its name pattern, the make date in the name, whether it is encrypted, whether text follows
' the closing root tag, whether it matches the XSD schema, and what status the database holds for
' it. The results go into a grid, together with every problem found for each file. The build
' button runs Check first, then creates the target folder if asked. It then packs the chosen files
' with ARJ32.EXE into an archive named from the REGNB, the date and the daily number. Database
' records are written only after every chosen file was added to the archive. After a successful
' build the person's details and both folders are saved to ini settings, the next free number is
' fetched and the folder is scanned again. The ALL_ERRORS text of each row drives the two
' selection menu items and the error protocol file.
Imports BCCAS
Imports BCCAS.Data
Imports System.IO
Imports System.Data.SqlClient
Imports BCCAS.Security
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml
Imports System.Xml.Schema
Imports System.Globalization

Public Class FrmXmlDoc_1216_ARJ

#Region " Переменные уровня класса "

    ' Путь к каталогу с запросами
    Private gPathZaprosToDFMVK_ARJ As String = GetPrivateIni("PATHWORKDIR", "PathZaprosToDFMVK_ARJ", BCCAS.Configuration.GetFile(BCCAS.Configuration.Type.Local))
    ''' <summary>
    ''' Both paths start as stored by the last successful build, which assigns and stores them.
    ''' </summary>
    Private gPathZaprosToDFMVK_VBK As String = GetPrivateIni("PATHWORKDIR", "PathZaprosToDFMVK_VBK", BCCAS.Configuration.GetFile(BCCAS.Configuration.Type.Local))
    ' Набор данных с доверенными лицами уполномоченного банка
    Private ReadOnly _dsUpolnomB As New DataSet
    ''' <summary>
    ''' Stays True until the user confirms the after-16:00 question in Check once; after that the
    ''' question is not asked again for this form instance.
    ''' </summary>
    Private _question16Hours As Boolean = True

#End Region

#Region " Форма "

    ' <--
    Public Sub New()

        ' Этот вызов обязателен для конструктора форм Windows Forms.
        InitializeComponent()

        ' Set first: GetNextFreeNUM_ARJ on the next line reads this text as the date whose
        ' archives it counts.
        dateDATE_F.Text = Format(BCCAS.Current.Date, "dd.MM.yyyy")
        ' The returned Integer becomes the text. Setting it also raises TextChanged, which filters
        ' the input and rebuilds the archive name.
        tbNUM_ARJ.Text = GetNextFreeNUM_ARJ()
        tbNameARJ.Text = GetARJFileName()

        ' Both path fields hold the folders of the last successful build here (empty before the first
        ' one, and the first scan then warns about the missing request folder).
        tbFolderARJ.Text = gPathZaprosToDFMVK_ARJ.TrimEnd("\"c, " "c)
        tbFolderZAPROS.Text = gPathZaprosToDFMVK_VBK.TrimEnd("\"c, " "c)
        'Заполнение справочника доверенных лиц уполномоченного банка
        VK.ReadUpolnomB(cmbFIO, _dsUpolnomB, "FIO", "PR_DFMVK_1216")
        ' The name, post and phone come from per-bank settings under the same key names a
        ' successful build writes. Post and phone are set after the name, so any fill done by the
        ' name's selection handler is replaced by the stored values.
        cmbFIO.Text = VK.ReadValueFromSetFileByBank_ID("XML_VBK_ZAPROS_DFMVK_FIO")
        tbDOLGNOST.Text = VK.ReadValueFromSetFileByBank_ID("XML_VBK_ZAPROS_DFMVK_DOL")
        tbTELEFON.Text = VK.ReadValueFromSetFileByBank_ID("XML_VBK_ZAPROS_DFMVK_TEL")

        ' Raises SelectedIndexChanged and so SetFilter, which returns early while the grid has no
        ' data source. Index 0 falls to the empty filter that shows all requests.
        cmbZAPROS_STATUS.SelectedIndex = 0
        ' Gives the grid an empty source until the deferred first scan in Load fills it.
        gridZAPROS.UpdateDataSource(New DataTable)

        ' Установить не жирный шрифт для меток
        SetLabelsBold(Me)
        ' Wires Enter-to-next-field handling for every tab-stop control on the form, nested ones
        ' included.
        AddHandlerKeyDown(Me)
    End Sub

    ' <--
    Private Sub AddHandlerKeyDown(ByVal parent As Control)
        For Each ctrl As Control In parent.Controls
            ' Buttons are left out so that Enter still clicks them. Controls with children recurse
            ' on the next line, so controls inside group boxes get the handler too.
            If ctrl.TabStop And Not TypeOf ctrl Is Button Then AddHandler ctrl.KeyDown, AddressOf Control_KeyDown
            If ctrl.Controls.Count > 0 Then AddHandlerKeyDown(ctrl)
        Next
    End Sub
    ' <--
    Public Sub Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If TypeOf sender Is Button Then Exit Sub

        ' Marking the key handled keeps the control from acting on Enter itself.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter in the number field jumps to the new-folder name when that box is enabled, and
            ' otherwise to the person's name.
            If sender.Equals(tbNUM_ARJ) Then
                If tbNewDirectoryARJ.Enabled Then tbNewDirectoryARJ.Focus() : Exit Sub
                cmbFIO.Focus()
                Exit Sub
            End If
            ' Enter in the phone field loops back to the archive number instead of moving on.
            If sender.Equals(tbTELEFON) Then tbNUM_ARJ.Focus() : Exit Sub
            ' Any other control passes focus forward in tab order among tab stops, nested controls
            ' included, wrapping after the last one.
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub FrmCB_XML_ARJ_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' BeginInvoke runs the lambda after Load returns, so the form is shown before the warning
        ' and the possibly long folder scan. DoEvents lets it paint first.
        BeginInvoke(Sub()

                        Application.DoEvents()
                        tbNUM_ARJ.Focus()

                        ' Only a non-empty path that does not exist gets a warning here; an empty
                        ' one is left for Check to report.
                        If tbFolderARJ.Text <> "" AndAlso Not Directory.Exists(tbFolderARJ.Text) Then
                            BCCAS.Message.Warning("Указан несуществующий путь к каталогу с архивными файлами.", Text)
                            tbFolderARJ.Focus()
                        End If

                        ' False: an empty request folder gives no warning when the form opens.
                        FillGrid_ZAPROS(False)
                    End Sub)

    End Sub

#End Region

#Region "ФОРМИРОВАНИЕ ИМЕНИ АРХИВНОГО ФАЙЛА"

    ' <-- Вычисляется следующий свободный номер архивного файла, сформированного в течение дня
    Private Function GetNextFreeNUM_ARJ() As Integer

        ' The stored procedure's return value, for this bank and the date in dateDATE_F, is taken
        ' as the next number. A failed call shows the error and falls back to 1.
        Dim command As SqlCommand = Current.Sql.NewSqlCommand("dbo.XML_VBK_ZAPROS_DFMVK_DEF_NUM_ARJ", CommandType.StoredProcedure)
        command.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        command.Parameters.AddWithValue("@DATE_F", Convert_DDdotMMdotYYYY_To_Date(dateDATE_F.Text))

        Dim info As ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(command)
        If info.Status <> ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при вычислении № п/п архивного файла за день.", info.Error, Text)
            Return 1
        Else
            Return info.ReturnValue
        End If
    End Function
    ' <-- Функция формирует имя для создаваемого архивного файла
    Private Function GetARJFileName() As String

        ' Placeholders nnn and ggmmdd fill in while the number or the date is empty, so the name
        ' box shows the pattern. Example: number 7 pads to 007, date text dd.MM.yyyy yields yy &
        ' MM & dd, and a REGNB of 1234/0005 yields UKVBK_1234_0005_yyMMdd_007.arj. The two REGNB
        ' substrings skip the separator at index 4.
        Dim numARJ As String = "nnn"
        If tbNUM_ARJ.Text.Trim.Length > 0 Then numARJ = tbNUM_ARJ.Text.Trim.PadLeft(3, "0"c)
        Dim dateF As String = "ggmmdd"
        If dateDATE_F.Text <> "" Then dateF = dateDATE_F.Text.Substring(8, 2) & dateDATE_F.Text.Substring(3, 2) & dateDATE_F.Text.Substring(0, 2)

        Return String.Format("UKVBK_{0}_{1}_{2}_{3}.arj", Current.Bank.REGNB.Substring(0, 4), Current.Bank.REGNB.Substring(5, 4), dateF, numARJ)
    End Function

#End Region

#Region "ФОРМИРОВАНИЕ АРХИВНОГО ФАЙЛА И БАЗЫ ДАННЫХ"

    ' <-- Проверить каталог для архивного файла
    Private Sub cbNewDirectoryARJ_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbNewDirectoryARJ.CheckedChanged
        tbNewDirectoryARJ.Enabled = cbNewDirectoryARJ.Checked
        ' Unchecking parks the typed name in Tag and clears the box, so GetFullPathToFolderARJ
        ' adds no subfolder. Checking again restores the parked name, or uses today's date as
        ' dd.MM.yyyy when nothing was parked.
        If cbNewDirectoryARJ.Checked Then
            'Заполнение каталога для архивного файла
            If String.IsNullOrWhiteSpace(tbNewDirectoryARJ.Tag) Then tbNewDirectoryARJ.Text = Format(BCCAS.Current.Date, "dd.MM.yyyy") Else tbNewDirectoryARJ.Text = tbNewDirectoryARJ.Tag
        Else
            tbNewDirectoryARJ.Tag = tbNewDirectoryARJ.Text : tbNewDirectoryARJ.Text = ""
        End If
    End Sub

    ' <-- Показаь должность и телефон
    Private Sub cmbFIO_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIO.SelectedIndexChanged
        ' The combo's index is used directly as a row index into the first table of the data set,
        ' so the items and the table rows share their order. An index of -1 leaves both fields
        ' empty.
        Dim pfio As Integer = cmbFIO.SelectedIndex
        tbTELEFON.Text = ""
        tbDOLGNOST.Text = ""
        If pfio >= 0 Then
            'Заполнение телефона
            If Not IsDBNull(_dsUpolnomB.Tables(0).Rows(pfio).Item("TEL")) Then tbTELEFON.Text = _dsUpolnomB.Tables(0).Rows(pfio).Item("TEL").ToString.Trim
            'Заполнение должности
            If Not IsDBNull(_dsUpolnomB.Tables(0).Rows(pfio).Item("DOL")) Then tbDOLGNOST.Text = _dsUpolnomB.Tables(0).Rows(pfio).Item("DOL").ToString.Trim
        End If
    End Sub

#End Region

#Region "ФОРМИРОВАНИЕ АРХИВНОГО ФАЙЛА И БАЗЫ ДАННЫХ"

    Private Sub btnShowFolderARJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowFolderARJ.Click
        folderDialog.SelectedPath = tbFolderARJ.Text
        folderDialog.Description = "Укажите путь к каталогу для формирования архивных файлов уполномоченного банка (филиала)."
        ' The chosen path loses trailing backslashes and spaces, like the paths loaded at start.
        If folderDialog.ShowDialog() = DialogResult.OK Then tbFolderARJ.Text = folderDialog.SelectedPath.TrimEnd("\"c, " "c)
    End Sub

    Private Sub btnShowFolderVBK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowFolderVBK.Click
        folderDialog.SelectedPath = tbFolderZAPROS.Text
        folderDialog.Description = "Укажите путь к каталогу с запросами ВБК."
        If folderDialog.ShowDialog = DialogResult.OK Then
            tbFolderZAPROS.Text = folderDialog.SelectedPath.TrimEnd("\"c, " "c)
            ' True: picking a folder by hand warns when it holds no matching request files.
            FillGrid_ZAPROS(True)
        End If
    End Sub

#End Region

#Region "СПИСОК ФАЙЛОВ ЗАПРОСОВ"

    ' <--  Заполнение списка файлов запросов
    Private Sub FillGrid_ZAPROS(ByVal showMsgNoVBK As Boolean)
        Dim pathToFolderZAPROS As String = tbFolderZAPROS.Text
        ' An empty or missing folder clears the grid and disables the build button without
        ' scanning. SetFilter is not reached on this path.
        If pathToFolderZAPROS = "" OrElse Not Directory.Exists(pathToFolderZAPROS) Then
            If pathToFolderZAPROS = "" Then
                BCCAS.Message.Warning("Не указан путь к каталогу с запросами ВБК.", Text)
                tbFolderZAPROS.Focus()
            Else
                BCCAS.Message.Warning("Указан не существующий путь к каталогу с запросами ВБК.", Text)
                tbFolderZAPROS.Focus()
            End If
            btnMakeARJ.Enabled = False
            gridZAPROS.UpdateDataSource(New DataTable)
            RefreshStatus()
            Exit Sub
        End If

        Dim dt As New DataTable
        ' Column order must match the value order of dt.Rows.Add below, which fills the columns by
        ' position. ERROR_KA receives the trailing-text flag ERROR_XML6.
        dt.Columns.Add("ZAPROS_NAME")
        dt.Columns.Add("N_PS")
        dt.Columns.Add("FILE_SIZE", GetType(Integer))
        dt.Columns.Add("DATE_MAKE_ZAPROS", GetType(DateTime))
        dt.Columns.Add("DATE_LASTWRITE", GetType(DateTime))
        dt.Columns.Add("IS_CRYPT", GetType(CheckState))
        dt.Columns.Add("ERROR_KA", GetType(CheckState))
        dt.Columns.Add("ERROR_XML8", GetType(CheckState))
        dt.Columns.Add("D_PS", GetType(DateTime))
        dt.Columns.Add("REGNB_CLOSE")
        dt.Columns.Add("D_CLOSE", GetType(DateTime))
        dt.Columns.Add("O_CLOSE")
        dt.Columns.Add("ZAPROS_STATUS_INT", GetType(Integer))
        dt.Columns.Add("ZAPROS_STATUS")
        dt.Columns.Add("ALL_ERRORS")

        ' Keeps only names exactly 48 characters long whose characters 28–36, with "_" made "/",
        ' equal REGNB; for example ..._1234_0005_... matches 1234/0005. Names that pass this test
        ' but fail the stricter pattern below are still listed, with an error.
        Dim paths As List(Of String) = Directory.GetFiles(pathToFolderZAPROS, "UKVBK*.xml").Where(Function(f) Path.GetFileName(f).Length = 48 AndAlso (Path.GetFileName(f).Substring(28, 9).Replace("_", "/") = Current.Bank.REGNB) AndAlso f.ToLower.EndsWith(".xml")).ToList

        SetFormDisabled()
        progress.Visible = True
        ' Maximum is at least 1 so that setting Value to 1 stays in range even when no file
        ' matched.
        progress.Maximum = Math.Max(paths.Count, 1)
        progress.Value = 1
        txtCount.Text = "Анализ запросов ВБК ..."
        txtInfo.Text = ""
        ' DoEvents repaints the disabled form and the progress bar before the loop occupies the UI
        ' thread.
        Application.DoEvents()
        Cursor = Cursors.WaitCursor

        For Each filePath As String In paths

            ' ================================================================================================================================================================
            'Получение имени файла запроса ВБК
            ' ================================================================================================================================================================
            Dim zaprosName As String = Path.GetFileName(filePath)
            ' Nothing here is DateTime.MinValue. The row build below and GetStatusVBK both treat
            ' that value as "no date".
            Dim DATE_MAKE_ZAPROS As DateTime = Nothing
            ' N_PS becomes characters 5–26 of the name with "_" turned into "/". The make date
            ' comes from the six digits at positions 38–43, read as yy, MM, dd, with "20" put
            ' before the year. Positions that hold no real date leave it unknown and are flagged.
            Dim N_PS As String = ""
            ' -1 marks a size that could not be read. It becomes DBNull in the row and makes
            ' GetStatusVBK return 99.
            Dim FILE_SIZE As Integer = -1
            Dim DATE_LASTWRITE As DateTime = Nothing
            ' Indeterminate means the check could not run: after a failed read for all three
            ' flags, and for an encrypted file for the trailing-text flag and the schema flag.
            Dim IS_CRYPT As System.Windows.Forms.CheckState = CheckState.Indeterminate
            Dim ERROR_XML6 As System.Windows.Forms.CheckState = CheckState.Indeterminate
            Dim ERROR_XML8 As System.Windows.Forms.CheckState = CheckState.Indeterminate
            Dim datePS As DateTime = Nothing
            Dim REGNB_CLOSE As String = ""
            Dim O_CLOSE As String = ""
            Dim D_CLOSE As DateTime = Nothing
            Dim ZAPROS_STATUS_INT As Integer
            Dim ZAPROS_STATUS As String = ""
            Dim fileXDoc As XDocument

            ' pb collects every problem found for this file, one per line. Its text becomes
            ' ALL_ERRORS, and an empty result marks the file as good for the selection menu items
            ' and the protocol.
            Dim pb As New StringBuilder

            ' Проверка допустимого наименования файла Запроса
            If Not Regex.IsMatch(zaprosName, "^UKVBK\d{4}[0-9A-Z]{4}_((0000_GU\d\d)|(\d{4}_\d{4}))_[12349]_[0123]_((0000_GU\d\d)|(\d{4}_\d{4}))_\d{6}[.](xml|XML)$") Then pb.AppendLine("Наименование запроса имеет некорректную структуру.")

            ' Вычисление номера уполномоченного учреждения Банка России
            N_PS = zaprosName.Substring(5, 22).Replace("_", "/")

            ' Вычисление даты формирования файла ВБК 
            If Not DateTime.TryParseExact("20" & zaprosName.Substring(38, 6), "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, DATE_MAKE_ZAPROS) Then pb.AppendLine("Наименование запроса содержит некорректную дату формирования.")

            ' Размер файла и дата создания
            Try
                ' Refresh makes sure the size and last write time are read from disk at this
                ' moment.
                Dim fi As New FileInfo(filePath) : fi.Refresh()
                FILE_SIZE = fi.Length
                DATE_LASTWRITE = fi.LastWriteTime
            Catch ex As Exception
                pb.AppendLine("Ошибка чтения атрибутов файла (размер и дата создания): " & ex.Message)
            End Try

            ' Файл является XML-документом (не зашифрован и присутствует текст КА)
            fileXDoc = Nothing
            Try
                ' The file is read as Windows-1251 text with trailing whitespace trimmed, so a
                ' file ending in the closing tag and a newline still counts as having nothing
                ' after the tag.
                Dim fileText As String = File.ReadAllText(filePath, Encoding.GetEncoding(1251)).TrimEnd
                ' The last closing root tag decides. If there is no such tag, the content is not
                ' readable as this XML and the file is treated as encrypted.
                Dim idx As Integer = fileText.LastIndexOf("</Vbk_Request>", StringComparison.Ordinal)
                If idx <> -1 Then
                    ' Файл не зашифрован, эти в нём может быть на не более КА
                    IS_CRYPT = CheckState.Unchecked
                    ' Any text left after the closing tag sets ERROR_XML6 to Checked, which shows
                    ' in the ERROR_KA column and is read by Check as the KA being present. Nothing
                    ' after the tag gives Unchecked, which Check refuses.
                    If fileText.Length <> idx + "</Vbk_Request>".Length Then ERROR_XML6 = CheckState.Checked Else ERROR_XML6 = CheckState.Unchecked
                    If ERROR_XML6 = CheckState.Unchecked Then pb.AppendLine("Файл не зашифрован и не содержит КА.") Else pb.AppendLine("Файл не зашифрован.")
                    ' Обрезка текста до закрытия тэга </Vbk_Request>
                    fileText = fileText.Substring(0, idx + "</Vbk_Request>".Length)
                Else
                    ' Файл зашифрован
                    IS_CRYPT = CheckState.Checked
                End If
                ' Only unencrypted text is parsed. fileXDoc stays Nothing after encryption, a read
                ' failure or a parse failure, and that skips the schema step and the tag step.
                If IS_CRYPT = CheckState.Unchecked Then
                    Try
                        fileXDoc = XDocument.Parse(fileText)
                    Catch ex As Exception
                        pb.AppendLine("Файл не является XML-документом: " & ex.Message)
                    End Try
                End If
            Catch ex As Exception
                pb.AppendLine("Ошибка чтения файла: " & ex.Message)
            End Try

            ' XML соответствует XSD схеме
            If fileXDoc IsNot Nothing Then
                Try
                    Dim schemas As XmlSchemaSet = New XmlSchemaSet()
                    ' The schema text comes from the vbk_request resource.
                    Dim schemaReader As XmlReader = XmlReader.Create(New StringReader(My.Resources.vbk_request))
                    schemas.Add("", schemaReader)
                    ' Set to Unchecked before validating, and the handler turns it Checked on any
                    ' message, warnings included, since the handler ignores severity. A schema
                    ' load failure throws before this line and leaves the flag Indeterminate.
                    ERROR_XML8 = CheckState.Unchecked
                    ' Passing a handler makes Validate report each problem through it instead of
                    ' throwing on the first one, so pb lists them all.
                    fileXDoc.Validate(schemas, Sub(sender As Object, e As ValidationEventArgs)
                                                   pb.AppendLine("Некорректная структура файла: " & e.Message)
                                                   ERROR_XML8 = CheckState.Checked
                                               End Sub)
                Catch ex As Exception
                    pb.AppendLine("Не удалось проверить XML-файл на соответствие XSD схеме: " & ex.Message)
                End Try

                ' Получение значений тэгов XML-файла
                Try
                    Dim tagName As Object
                    ' Выделение основных "вышестоящих" тэгов из XML-файла
                    tagName = I138_XML.GetXmlTagValue(fileXDoc.Root, "Date", True) : If tagName <> "" Then DateTime.TryParseExact(tagName, "dd'/'MM'/'yyyy", Globalization.CultureInfo.InvariantCulture, DateTimeStyles.None, datePS)
                    REGNB_CLOSE = I138_XML.GetXmlTagValue(fileXDoc.Root, "Regn_Close", True)
                    tagName = I138_XML.GetXmlTagValue(fileXDoc.Root, "Close_Date", True) : If tagName <> "" Then DateTime.TryParseExact(tagName, "dd'/'MM'/'yyyy", Globalization.CultureInfo.InvariantCulture, DateTimeStyles.None, D_CLOSE)
                    O_CLOSE = I138_XML.GetXmlTagValue(fileXDoc.Root, "Close_Reason", True)
                Catch ex As Exception
                    pb.AppendLine("Ошибка чтения данных: " & ex.Message)
                End Try
            End If

            ' Runs for every file, even unreadable ones, for which it returns 99 without querying
            ' the database.
            ZAPROS_STATUS_INT = GetStatusVBK(zaprosName, DATE_MAKE_ZAPROS, FILE_SIZE, ZAPROS_STATUS)

            ' MinValue dates and the -1 size go in as DBNull so the grid shows blanks; the
            ' CheckState values and the strings go in unchanged.
            dt.Rows.Add(zaprosName,
                                 N_PS,
                                 If(FILE_SIZE <> -1, FILE_SIZE, DBNull.Value),
                                 If(DATE_MAKE_ZAPROS <> Nothing, DATE_MAKE_ZAPROS, DBNull.Value),
                                 If(DATE_LASTWRITE <> Nothing, DATE_LASTWRITE, DBNull.Value),
                                 IS_CRYPT,
                                 ERROR_XML6,
                                 ERROR_XML8,
                                 If(datePS <> Nothing, datePS, DBNull.Value),
                                 REGNB_CLOSE,
                                 If(D_CLOSE <> Nothing, D_CLOSE, DBNull.Value),
                                 O_CLOSE,
                                 ZAPROS_STATUS_INT,
                                 ZAPROS_STATUS,
                                 pb.ToString.TrimEnd)
            ' The count comes from Value before stepping, so the first file reads as 1 of N
            ' because Value started at 1.
            txtInfo.Text = String.Format("Проанализировано {0} из {1} файлов запросов ВБК", progress.Value, progress.Maximum)
            progress.PerformStep()
            Application.DoEvents()
        Next

        ' Обновление таблицы с запросами
        gridZAPROS.UpdateDataSource(dt)
        ' Applies the status filter chosen in the combo to the new table, and sets the build
        ' button from the row count and Current.User.IsOPER.
        SetFilter()

        progress.Visible = False
        SetFormEnabled()
        ' Only the folder button passes True, so opening the form, a rebuild and the journal
        ' refresh stay silent on an empty folder.
        If showMsgNoVBK And paths.Count = 0 Then
            BCCAS.Message.Warning("Указанный путь к каталогу с запросами ВБК не содержит файлов запросов.", Text)
            SelectTextInControl(tbFolderZAPROS)
        End If
        Cursor = Cursors.Default
    End Sub

    ' <-- Вычислить статус запроса ВБК для указанного файла ВБК
    Private Function GetStatusVBK(ByVal fileName As String, ByVal dateMakeVBK As DateTime, ByVal fileSize As Integer, ByRef status As String) As Integer
        ' Возвращаем 99 в том случае, если не бфло возможности вычислить статус 
        If dateMakeVBK = Nothing Or fileSize = -1 Then
            status = "Неизвестно"
            Return 99
        End If

        ' The procedure's return code is turned into text here. Check later treats 0, 1, 2, 10 and
        ' 11 as already sent, and SetFilter groups the codes the same way. A code outside the list
        ' is still returned as a number but sets no text.
        Dim command As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("XML_VBK_ZAPROS_DFMVK_DETAILS_GET_ZAPROS_STATUS", CommandType.StoredProcedure)
        With command.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@VBK_FILENAME", fileName)
            .AddWithValue("@VBK_D_MAKE", dateMakeVBK)
            .AddWithValue("@VBK_SIZE", fileSize)
        End With

        Dim infoF As ExecuteFunctionInfo = BCCAS.Security.Sql.ExecuteFunction(command, SqlDbType.Int)
        Dim ZAPROS_STATUS_INT As Integer
        If infoF.Status = ExecuteCommandStatus.Success Then
            Select Case infoF.ReturnValue
                Case -1 : status = "Запрос не направлялся в Банк России"
                Case 0 : status = "Получена ВБК из Банка России"
                Case 1 : status = "ВБК отсутствует в Банке России"
                Case 2 : status = "Банк России отказал в получении ВБК"
                Case 10 : status = "Запрос находится в обработке Банком России"
                Case 11 : status = "Запрос направлен в Банк России"
                Case 20 : status = "Запрос не обработан (архивный файл не принят Банком России)"
                Case 30 : status = "Запрос не обработан (архивный файл не принят ТУ Банка России)"
                Case 99 : status = "Неизвестно (" & infoF.ReturnValue & ")"
            End Select
            ' A failed call shows its error and returns 99, so one file that fails does not stop
            ' the scan of the others.
            ZAPROS_STATUS_INT = CInt(infoF.ReturnValue)
        Else
            status = "Неизвестно"
            BCCAS.Message.Error("Не удалось получить статус запроса ВБК для файла " & fileName & ".", infoF.Error, Text)
            ZAPROS_STATUS_INT = 99
        End If
        Return ZAPROS_STATUS_INT
    End Function

#End Region

#Region "ПРОВЕРКА"

    ' <-- Проверка подготовки алгоритма
    Public Function Check() As Boolean
        ' Всегда работать можно пока не 16 часов
        Dim thisMoment As DateTime = Date.Now
        ' Uses the local clock. From 16:00 the user is asked once per form instance, and answering
        ' No stops the build before any other check.
        If thisMoment.Hour >= 16 Then
            ' После 16 часов можно работать с учетом проверок "на дурака"...
            If _question16Hours Then
                If BCCAS.Message.Question("Уполномоченный банк (филиал) направляет архивный файл в тот же рабочий день, когда он был сформирован, до 16 часов по местному времени.", "Вы уверены, что хотите сформировать архивный файл?", Text, True) = Windows.Forms.DialogResult.No Then
                    Return False
                Else
                    _question16Hours = False
                End If
            End If
        End If

        ' Проверка № п/п архивного файла за день
        If String.IsNullOrWhiteSpace(tbNUM_ARJ.Text) Then
            BCCAS.Message.Warning("Отсутствует порядковый номер файла за день.", Text)
            SelectTextInControl(tbNUM_ARJ)
            Return False
        ElseIf Integer.Parse(tbNUM_ARJ.Text) <= 0 Then
            BCCAS.Message.Warning("Укажите порядковый номер файла за день, начиная с 1.", Text)
            SelectTextInControl(tbNUM_ARJ)
            Return False
        ElseIf String.IsNullOrWhiteSpace(dateDATE_F.Text) Then
            BCCAS.Message.Warning("Отсутствует дата формирования файла.", Text)
            SelectTextInControl(dateDATE_F)
            Return False
        ElseIf Common.FormatDateForEqual(dateDATE_F.Text) > Common.FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            BCCAS.Message.Warning("Дата формирования и отправки файла в Банк России не должна превышать текущую дату.", Text)
            SelectTextInControl(dateDATE_F)
            Return False
        ElseIf String.IsNullOrWhiteSpace(tbFolderARJ.Text) Then
            BCCAS.Message.Warning("Отсутствует путь к каталогу с архивными файлами.", Text)
            SelectTextInControl(tbFolderARJ)
            Return False
        ElseIf Not Directory.Exists(tbFolderARJ.Text) Then
            BCCAS.Message.Warning("Указан не существующий путь к каталогу с архивными файлами.", Text)
            SelectTextInControl(tbFolderARJ)
            Return False
        End If

        If cbNewDirectoryARJ.Checked Then
            ' The new folder name must not be blank or contain any character listed by
            ' Path.GetInvalidFileNameChars, since it is appended to the archive folder as one path
            ' segment.
            If String.IsNullOrWhiteSpace(tbNewDirectoryARJ.Text) Then
                BCCAS.Message.Warning("Не указано наименование нового каталога для архивного файла.", Text)
                SelectTextInControl(tbNewDirectoryARJ)
                Return False
            ElseIf tbNewDirectoryARJ.Text.Trim.IndexOfAny(Path.GetInvalidFileNameChars) > -1 Then
                BCCAS.Message.Warning("Наименование нового каталога для архивного файла содержит недопустимые символы.", Text)
                SelectTextInControl(tbNewDirectoryARJ)
                Return False
            End If
        End If

        If String.IsNullOrWhiteSpace(cmbFIO.Text) Then
            BCCAS.Message.Warning("Отсутствует ФИО ответственного лица.", Text)
            SelectTextInControl(cmbFIO)
            Return False
        ElseIf String.IsNullOrWhiteSpace(tbDOLGNOST.Text) Then
            BCCAS.Message.Warning("Отсутствует должность ответственного лица.", Text)
            SelectTextInControl(tbDOLGNOST)
            Return False
        ElseIf String.IsNullOrWhiteSpace(tbTELEFON.Text) Then
            BCCAS.Message.Warning("Отсутствует контактный телефон ответственного лица.", Text)
            SelectTextInControl(tbTELEFON)
            Return False
        ElseIf String.IsNullOrWhiteSpace(tbFolderZAPROS.Text) Then
            BCCAS.Message.Warning("Отсутствует путь к каталогу с запросами ВБК.", Text)
            SelectTextInControl(tbFolderZAPROS)
            Return False
        ElseIf Not Directory.Exists(tbFolderZAPROS.Text) Then
            BCCAS.Message.Warning("Указан не существующий путь к каталогу с ВБК.", Text)
            SelectTextInControl(tbFolderZAPROS)
            Return False
        ElseIf gridZAPROS.RowCount = 0 Then
            BCCAS.Message.Warning("Отсутствуют запросы ВБК для формирования архивного файла.", Text)
            Return False
        ElseIf gridZAPROS.ChosenRowCount = 0 Then
            BCCAS.Message.Warning("В списке не выбран ни один запрос ВБК для формирования архивного файла.", Text)
            Return False
        Else

            ' Only chosen rows are checked. Blocking problems are gathered first; if any exist,
            ' the protocol is written and the build stops. Otherwise, rows that were already sent
            ' only trigger a question.
            Dim rows As List(Of DataGridViewRow) = gridZAPROS.ChosenRows, errors As New List(Of String)
            ' Проверка запросов ВБК на зашифрованность и отсутствие в них КА
            ' ============================================================================================================================
            If rows.Any(Function(row) row.Cells("ERROR_KA").Value = CheckState.Unchecked) Then errors.Add("не содержат КА")
            ' A chosen row must be encrypted. Its signature and schema can be read only in a file
            ' that is not encrypted; for an encrypted one they stay Indeterminate and do not refuse it.
            If rows.Any(Function(row) row.Cells("IS_CRYPT").Value <> CheckState.Checked) Then errors.Add("не зашифрованы")
            ' Проверка запросов ВБК на соответствие XSD схеме
            ' ============================================================================================================================
            If rows.Any(Function(row) row.Cells("ERROR_XML8").Value = CheckState.Checked) Then errors.Add("не соответствуют требованиям форматов и структуры")
            ' ============================================================================================================================
            If errors.Count > 0 Then
                ' A single problem is inlined in the sentence. Two or more become a list: a colon,
                ' then "- не содержат КА;" and "- не зашифрованы" on separate lines, followed by
                ' the final period.
                BCCAS.Message.Warning("Среди выбранных файлов есть запросы ВБК, которые " & If(errors.Count = 1, errors(0), ":" & vbCrLf & "- " & String.Join(";" & vbCrLf & "- ", errors)) & "." & vbCrLf & vbCrLf & "Данные запросы ВБК невозможно включить в архивный файл, процесс формирования архивного файла будет прерван. Проанализируйте протокол с описанием всех ошибок и повторите данную операцию.", Text)
                ' формируем и открываем протокол
                ' -----------------------------------------
                MakeProtokol()
                ' ----------------------------------------- 
                Return False
            Else

                ' Проверка запросов ВБК на передачу в Банк России
                ' ============================================================================================================================
                errors.Clear()
                ' Codes 0, 1, 2, 10 and 11 are the answered, refused, in-process and sent statuses
                ' of GetStatusVBK. Rows with -1, 20, 30 or 99 pass without a question.
                If rows.Any(Function(row) New Integer() {0, 1, 2, 10, 11}.Contains(CInt(row.Cells("ZAPROS_STATUS_INT").Value))) Then
                    errors.Add("уже были отправлены в Банк России")
                End If
                ' ============================================================================================================================
                If errors.Count > 0 Then
                    ' Answering No stops the build; Yes lets these requests go into the new
                    ' archive again.
                    If BCCAS.Message.Question("Среди выбранных файлов есть запросы ВБК, которые " & If(errors.Count = 1, errors(0), ":" & vbCrLf & "- " & String.Join(";" & vbCrLf & "- ", errors)) & "." & vbCrLf & vbCrLf & "Вы уверены, что хотите включить данные запросы ВБК в архивный файл?", Text, True) = Windows.Forms.DialogResult.No Then
                        Return False
                    End If
                End If
            End If

        End If

        Return True
    End Function

    ''' <summary>
    ''' Splits each message into lines exactly maxLength characters wide, padded with spaces, and
    ''' breaks at the last space at or before maxLength so words stay whole. Example with maxLength
    ''' 10: in "abcde fghij klm" the last space at or before index 10 is at index 5, giving "abcde"
    ''' padded to 10. The rest, "fghij klm", fits and is padded to 10 as well. The space at each
    ''' break is dropped.
    ''' </summary>
    Public Shared Function GetErrorsForProtokol(ByVal errors As List(Of String), ByVal maxLength As Integer) As List(Of List(Of String))
        Dim listOfErrors As New List(Of List(Of String))
        For Each err As String In errors
            Dim listOfStrings As New List(Of String)
            While err.Length > maxLength
                'Проверка для того, чтобы слово небыло обрезано
                Dim ind As Integer = maxLength
                ' err(ind) stays in range because the loop runs only while the text is longer than
                ' maxLength.
                Do While ind >= 0 AndAlso err(ind) <> " "
                    ind -= 1
                Loop
                ' A run with no space before maxLength is cut at maxLength instead.
                If ind = -1 Then ind = maxLength
                listOfStrings.Add(err.Substring(0, ind).PadRight(maxLength, CType(" ", Char)))
                err = err.Remove(0, ind + 1)
            End While
            ' The last piece, at most maxLength long, is padded too, so every line in the protocol
            ' column has the same width.
            listOfStrings.Add(err.PadRight(maxLength, CType(" ", Char)))
            listOfErrors.Add(listOfStrings)
        Next
        Return listOfErrors
    End Function

#End Region ' Проверка

#Region "ПРОТОКОЛ"

    ' <-- Формирование протокола с запросами ВБК, содержащими ошибки
    Private Sub MakeProtokol()
        ' The file goes into gPathProtokol, with the current time down to the second in its name,
        ' so protocols from separate checks get separate names.
        Dim fullPath As String = gPathProtokol & "\Протокол проверки запросов ВБК для передачи в Банк России " & Format(DateTime.Now, "yyyy.MM.dd HH-mm-ss") & ".txt"
        ' Строка с протоколом
        Dim sb As New StringBuilder
        With sb
            .AppendLine("                                            Протокол проверки электронных документов")
            .AppendLine("                                            запросов Ведомостей банковского контроля")
            .AppendLine("                                            для передачи в Банк России")
            .AppendLine("================================================================================================================================")
            .AppendLine()
            .AppendLine("Файл протокола                 : " & fullPath)
            .AppendLine("Дата и время формирования      : " & Date.Now.ToString("dd.MM.yyyy HH:mm:ss"))
            .AppendLine("Пользователь                   : " & Current.User.Name & " (" & Current.User.Login & ")")
            .AppendLine("Путь к каталогу с запросами    : " & tbFolderZAPROS.Text)
            .AppendLine()
            .AppendLine("Запросы ВБК должны:")
            .AppendLine("- Передаваться зашифрованными и снабженными КА;")
            .AppendLine("- Соответствовать требованиям форматов и структуры Банка России.")
            .AppendLine()
            .AppendLine("=======================================================================================================================================")
            .AppendLine("| Номер |              Имя XML-файла                     |                            Сообщения об ошибках                            |")
            .AppendLine("=======================================================================================================================================")
        End With
        Dim countError As Integer = 0
        ' Only chosen rows with non-empty ALL_ERRORS are listed, numbered from 1 in grid order.
        For Each row As DataGridViewRow In gridZAPROS.ChosenRows.Where(Function(r) r.Cells("ALL_ERRORS").Value <> "")
            countError += 1
            ' Fixed widths keep the table aligned. The number takes 7 characters (3 becomes five
            ' spaces, "3" and one space). The name takes 48, which a standard 48-character request
            ' name fills exactly. The message column takes 74: "- " or two spaces plus a
            ' 72-character line.
            Dim npp As String = countError.ToString.PadLeft(6).PadRight(7)
            Dim fileName As String = row.Cells("ZAPROS_NAME").Value.ToString.PadRight(40).PadLeft(48)
            ' ALL_ERRORS is split on CRLF, the line ends AppendLine wrote during the scan, so each
            ' problem found starts its own "- " item.
            Dim list As List(Of String) = row.Cells("ALL_ERRORS").Value.ToString.Split(New String() {vbCrLf}, StringSplitOptions.None).ToList
            ' A blank ruled row separates one file's block from the next.
            If countError > 1 Then sb.AppendFormat("|{0}|{1}| {2} |{3}", "".PadLeft(npp.Length), "".PadLeft(fileName.Length), "".PadLeft(74), vbCrLf)
            Dim errors As List(Of List(Of String)) = GetErrorsForProtokol(list, 72)
            For i As Integer = 0 To errors.Count - 1 Step 1
                For j As Integer = 0 To errors(i).Count - 1 Step 1
                    Dim line As String = If(j = 0, "- ", "  ")
                    ' Only the first line of a file's block shows its number and name; later lines
                    ' leave those columns blank.
                    If i = 0 And j = 0 Then
                        sb.AppendFormat("|{0}|{1}| {2} |{3}", npp, fileName, line & errors(0)(0), vbCrLf)
                    Else
                        sb.AppendFormat("|{0}|{1}| {2} |{3}", "".PadLeft(npp.Length), "".PadLeft(fileName.Length), line & errors(i)(j), vbCrLf)
                    End If
                Next
            Next
        Next
        With sb
            .AppendLine("=======================================================================================================================================")
            .AppendLine()
            .AppendLine("Всего документов с ошибками : " & countError)
        End With

        Try
            ' Written as UTF-8 and then opened with ShowByViewerFromReestr. A write failure is
            ' reported, and the viewer call is skipped.
            File.WriteAllText(fullPath, sb.ToString, Encoding.UTF8)
            ShowByViewerFromReestr(fullPath, Handle, False)
        Catch ex As Exception
            BCCAS.Message.Error("Ошибка записи в файл протокола " & fullPath & ".", ex, Text)
        End Try
    End Sub
#End Region

#Region "ФОРМИРОВАНИЕ АРХИВНОГО ФАЙЛА"

    ' <-- Возвращает путь к каталогу, в который будет формироваться архивный ф-л
    Private Function GetFullPathToFolderARJ() As String
        Dim sFullPath As String = tbFolderARJ.Text
        ' Формирование пути в выделенный под ф-л каталог
        If cbNewDirectoryARJ.Checked And Not String.IsNullOrWhiteSpace(tbNewDirectoryARJ.Text) Then
            If sFullPath.EndsWith("\") Then sFullPath &= tbNewDirectoryARJ.Text.Trim Else sFullPath &= "\" & tbNewDirectoryARJ.Text.Trim
            If Not Directory.Exists(sFullPath) Then
                Try
                    Directory.CreateDirectory(sFullPath)
                Catch ex As Exception
                    BCCAS.Message.Error("Не удалось создать новый каталог для архивного файла" & vbCrLf & "" & sFullPath & ".", ex, Text)
                    Return ""
                End Try
            End If
        End If

        Return sFullPath
    End Function

    ' <-- Формирование архивного файла
    Private Function MakeFileARJ(ByVal folderARJ As String) As Boolean
        ' Проверка наличия исполняемого файла для упаковки ф-а запроса в архив
        Dim fileNameARJ As String = BCCAS.Configuration.StartupPath & "\ARJ32.EXE"
        ' Without the packer in the startup folder, the build stops before any file is touched.
        If Not File.Exists(fileNameARJ) Then
            BCCAS.Message.Error("В рабочем каталоге приложения не найден файл ARJ32.EXE" & vbCrLf & "" & fileNameARJ & ".", "Архивный файл не сформирован.", Text)
            Return False
        End If

        ' Удаление файла архива, если он уже где-то существует
        Dim zaprosArjName As String = folderARJ & "\" & GetARJFileName()
        ' An archive already at this path, for example from an earlier build with the same number
        ' and date, is deleted first, so packing starts without an old file there.
        If File.Exists(zaprosArjName) Then
            Try : File.Delete(zaprosArjName)
            Catch ex As Exception
                BCCAS.Message.Error("Ошибка при удалении уже существующего архивного файла" & vbCrLf & "" & zaprosArjName & ".", "Архивный файл не сформирован.", ex, Text)
                Return False
            End Try
        End If

        ' Добавление в архив выбранных файлов запросов
        For Each rowIndex As Integer In gridZAPROS.ChosenRowsIndex
            Dim fileVBK As String = gridZAPROS.Item("ZAPROS_NAME", rowIndex).Value
            Dim zaprosFileName As String = tbFolderZAPROS.Text & "\" & fileVBK
            If Not File.Exists(zaprosFileName) Then
                BCCAS.Message.Error("Не найден файл запроса ВБК " & fileVBK & ".", "Архивный файл не сформирован.", Text)
                Return False
            Else
                If AddFileToArjArchive(zaprosArjName, zaprosFileName, 0) Then
                    ' Обновление прогресса формирования архивного файла
                    txtInfo.Text = String.Format("Обработано {0} из {1} выбранных файлов запросов ВБК", progress.Value, progress.Maximum)
                    progress.PerformStep() : Application.DoEvents()
                Else
                    Return False
                End If
            End If
        Next

        Return True
    End Function

    Private Function SaveDetailsARJ(ByVal pathFileARJ As String) As Boolean
        txtInfo.Text = "Сохранение информации в базе данных"
        Application.DoEvents()

        ' The archive just built is read back from disk for its real name, folder and size.
        Dim fi As New FileInfo(pathFileARJ & "\" & GetARJFileName())
        fi.Refresh()

        Dim command As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("XML_VBK_ZAPROS_DFMVK_INSERT", CommandType.StoredProcedure)
        With command.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@NUM_ARJ", Integer.Parse(tbNUM_ARJ.Text.Trim))
            .AddWithValue("@DATE_F", Convert_DDdotMMdotYYYY_To_Date(dateDATE_F.Text))
            .AddWithValue("@ARJ_FILENAME", fi.Name)
            .AddWithValue("@ARJ_FILEPATH", fi.DirectoryName.TrimEnd(CChar("\")))
            .AddWithValue("@ARJ_SIZE", fi.Length)
            ' A creation time whose year is before the threshold in the condition is replaced by
            ' the last write time.
            If fi.CreationTime.Year >= 2016 Then .AddWithValue("@ARJ_D_CREATE", fi.CreationTime) Else .AddWithValue("@ARJ_D_CREATE", fi.LastWriteTime)
            .AddWithValue("@VBK_PATH", tbFolderZAPROS.Text)
            .AddWithValue("@FIO", cmbFIO.Text.Trim)
            .AddWithValue("@DOLGNOST", tbDOLGNOST.Text.Trim)
            .AddWithValue("@TELEFON", tbTELEFON.Text.Trim)
            .AddWithValue("@UID", Current.User.UID)
            ' The output value is read after the call and passed as @ARJ_ID to every detail insert
            ' below.
            .Add("@ARJ_ID", SqlDbType.Int).Direction = ParameterDirection.Output
        End With

        ' Сохранение общей информации об архивном файле в базу
        Dim info As ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(command)
        If info.Status <> ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при добавлении сведений архивного файла в базу данных.", info.Error, Text)
            Return False
        Else
            ' Return codes 10, 20, 30 and 40 each stop the save with their own message; any other
            ' code counts as success.
            Select Case info.ReturnValue
                Case 10
                    BCCAS.Message.Error("Ошибка при добавлении сведений архивного файла в базу данных.", Text)
                    Return False
                Case 20
                    BCCAS.Message.Error("Архивный файл с порядковым номером " & tbNUM_ARJ.Text.Trim & " от " & dateDATE_F.Text & " уже принят ДФМиВК и получено ЭС о непринятии архивного файла уполномоченного банка (филиала).", "Для формирования нового архивного файла укажите следующий порядковый номер архивного файла, сформированного в течение дня. Для удаления информации воспользуйтесь журналом регистрации архивных файлов.", Text)
                    Return False
                Case 30
                    BCCAS.Message.Error("Архивный файл с порядковым номером " & tbNUM_ARJ.Text.Trim & " от " & dateDATE_F.Text & " уже принят ДФМиВК и получены заключения о подтверждении (неподтверждении) сведений, содержащихся в ВБК.", "Для формирования нового архивного файла укажите следующий порядковый номер архивного файла, сформированного в течение дня. Для удаления информации воспользуйтесь журналом регистрации архивных файлов.", Text)
                    Return False
                Case 40
                    BCCAS.Message.Error("Ошибка при удалении записей из таблиц XML_VBK_ZAPROS_DFMVK и XML_VBK_ZAPROS_DFMVK_DETAILS.", Text)
                    Return False
            End Select
        End If

        Dim dfmvkID As Integer = CInt(command.Parameters.Item("@ARJ_ID").Value)

        ' One detail row is inserted per chosen grid row, with the name, N_PS, size and dates
        ' taken straight from the grid cells; DBNull cells from unreadable files are sent
        ' unchanged. A failed call or a nonzero return stops at that row.
        For Each rowIndex As Integer In gridZAPROS.ChosenRowsIndex
            command = Current.Sql.NewSqlCommand("XML_VBK_ZAPROS_DFMVK_DETAILS_INSERT", CommandType.StoredProcedure)
            With command.Parameters
                .AddWithValue("@BANK_ID", Current.Bank.ID)
                .AddWithValue("@ARJ_ID", dfmvkID)
                .AddWithValue("@VBK_FILENAME", gridZAPROS.Item("ZAPROS_NAME", rowIndex).Value)
                .AddWithValue("@VBK_N_PS", gridZAPROS.Item("N_PS", rowIndex).Value)
                .AddWithValue("@VBK_SIZE", gridZAPROS.Item("FILE_SIZE", rowIndex).Value)
                .AddWithValue("@VBK_D_MAKE", gridZAPROS.Item("DATE_MAKE_ZAPROS", rowIndex).Value)
                .AddWithValue("@VBK_D_LASTWRITE", gridZAPROS.Item("DATE_LASTWRITE", rowIndex).Value)
                ' Сохранение информации об архивном файле в базу
                info = BCCAS.Security.Sql.ExecuteCommand(command)
                If info.Status <> ExecuteCommandStatus.Success Then
                    BCCAS.Message.Error("Ошибка при добавлении сведений файла ВБК " & gridZAPROS.Item("ZAPROS_NAME", rowIndex).Value & " в базу данных.", info.Error, Text)
                    Return False
                Else
                    If info.ReturnValue <> 0 Then
                        BCCAS.Message.Error("Ошибка при добавлении сведений файла ВБК " & gridZAPROS.Item("ZAPROS_NAME", rowIndex).Value & " в базу данных.", Text)
                        Return False
                    End If
                End If
            End With
        Next

        Return True
    End Function

    ' <-- Создание архивного отчета
    Private Sub btnMakeARJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeARJ.Click
        ' The order matters: Check, then the target folder (which may be created), then packing,
        ' then the database records. Each step that fails stops the ones after it.
        If Not Check() Then Exit Sub

        ' Получение пути к папке с архивным файлом
        Dim fullPathARJ As String = GetFullPathToFolderARJ()
        If fullPathARJ = "" Then Exit Sub

        SetFormDisabled() : Cursor = Cursors.WaitCursor
        ' One step per chosen file, matching the PerformStep calls in MakeFileARJ; Check has
        ' already made sure at least one row is chosen.
        progress.Visible = True : progress.Value = 1 : progress.Maximum = gridZAPROS.ChosenRowCount
        txtCount.Text = "Создание архива ..."
        txtInfo.Text = "" : Application.DoEvents()

        If MakeFileARJ(fullPathARJ) AndAlso SaveDetailsARJ(fullPathARJ) Then
            BCCAS.Message.Information("Архивный файл " & GetARJFileName() & vbCrLf & "успешно сформирован и записан в каталог" & vbCrLf & "" & fullPathARJ & "." & vbCrLf & vbCrLf & "Внимание !" & vbCrLf & "Не вносите изменения в полученные от резидента XML-файлы ВБК." & vbCrLf & vbCrLf & "Архивный файл направляется в территориальное учреждение по каналам связи, используемым в Банке России для передачи статистической информации.", Text)
            ' After success the next free number is fetched, which also renames the archive in the
            ' name box, and the person's details and both folders are stored for the next time the
            ' form opens.
            tbNUM_ARJ.Text = GetNextFreeNUM_ARJ()
            Current.Inifile.Write(gBANK_ID & "_XML_VBK_ZAPROS_DFMVK_FIO", cmbFIO.Text)
            Current.Inifile.Write(gBANK_ID & "_XML_VBK_ZAPROS_DFMVK_DOL", tbDOLGNOST.Text)
            Current.Inifile.Write(gBANK_ID & "_XML_VBK_ZAPROS_DFMVK_TEL", tbTELEFON.Text)
            ' Сохраняем путь к каталогу запросов
            gPathZaprosToDFMVK_ARJ = tbFolderARJ.Text
            BCCAS.Inifile.Write("PATHWORKDIR", "PathZaprosToDFMVK_ARJ", gPathZaprosToDFMVK_ARJ, BCCAS.Configuration.Type.Local)
            ' Сохраняем путь к каталогу запросов
            gPathZaprosToDFMVK_VBK = tbFolderZAPROS.Text
            BCCAS.Inifile.Write("PATHWORKDIR", "PathZaprosToDFMVK_VBK", gPathZaprosToDFMVK_VBK, BCCAS.Configuration.Type.Local)

            ' Обновить список файлов запросов
            FillGrid_ZAPROS(False)
        End If

        ' Runs whether or not the build succeeded, so the form is re-enabled and the status line
        ' shows the current row again.
        Cursor = Cursors.Default : progress.Visible = False : RefreshStatus() : SetFormEnabled()
    End Sub

#End Region

#Region "ОБНОВЛЕНИЕ СТАТУСОВ"

    Private Sub SetFilter()
        If gridZAPROS.DataSource Is Nothing Then Exit Sub

        ' Filters on the status number. Codes 20 and 30 appear under both index 1 and index 5, so
        ' those two lists overlap.
        Select Case cmbZAPROS_STATUS.SelectedIndex
            Case 1 : gridZAPROS.SetFilter("ZAPROS_STATUS_INT IN (-1, 20, 30, 99)")                                                                  ' Запросы, которые рекомендуется направить в Банк России 
            Case 2 : gridZAPROS.SetFilter("ZAPROS_STATUS_INT IN (10, 11)")                                                                          ' Запросы, которые находятся в обработке в ТУ Банка России
            Case 3 : gridZAPROS.SetFilter("ZAPROS_STATUS_INT = 0")                                                                                  ' Запросы, по которым получена ВБК
            Case 4 : gridZAPROS.SetFilter("ZAPROS_STATUS_INT = 1")                                                                                  ' Запросы, по которым получены сведения об отсутствии ВБК
            Case 5 : gridZAPROS.SetFilter("ZAPROS_STATUS_INT IN (2, 20, 30)")                                                                       ' Запросы, по которым получена отказ в выдаче ВБК
            Case Else : gridZAPROS.SetFilter("")                                                                                                    ' Все запросы
        End Select

        ' Запросы ВБК есть, можно формировать архивный файл
        btnMakeARJ.Enabled = gridZAPROS.RowCount > 0 And Current.User.IsOPER
    End Sub

    Private Sub cmbVBK_STATUS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbZAPROS_STATUS.SelectedIndexChanged
        SetFilter()
    End Sub

    ''' <summary>
    ''' Keeps the "n / total" counter and the file name in the status line in step with the current
    ''' row.
    ''' </summary>
    Private Sub gridVBK_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridZAPROS.CurrentCellChanged
        RefreshStatus()
    End Sub

#End Region

#Region "toolStripButtonClose_Click"

    ''' <summary>
    ''' Every change to the number, typed or set by code, rebuilds the archive name shown in
    ''' tbNameARJ.
    ''' </summary>
    Private Sub tbNUM_ARJ_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNUM_ARJ.TextChanged
        FiltrInputNumber(tbNUM_ARJ)  ' программная фильтрация вводимых символов
        tbNameARJ.Text = GetARJFileName()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Turning off auto-validation lets the form close even when the focused control's
        ' validation would fail.
        AutoValidate = Windows.Forms.AutoValidate.Disable
        Close()
    End Sub

#End Region

#Region "SetFormDisabled и SetFormEnabled"

    Private Sub SetFormDisabled()
        ' Used around the folder scan and the build, so the inputs cannot be changed and no other
        ' action can start while DoEvents lets the UI run.
        gbARJ.Enabled = False : gbOtv.Enabled = False : gbZAPROS.Enabled = False
        gridZAPROS.Enabled = False
        btnMakeARJ.Enabled = False
        btnJournal.Enabled = False
        btnClose.Enabled = False
    End Sub

    Private Sub SetFormEnabled()
        gbARJ.Enabled = True : gbOtv.Enabled = True : gbZAPROS.Enabled = True
        gridZAPROS.Enabled = True
        ' The build button comes back only when the grid has rows and Current.User.IsOPER is true,
        ' the same rule as in SetFilter.
        btnMakeARJ.Enabled = gridZAPROS.RowCount > 0 And Current.User.IsOPER
        btnJournal.Enabled = True
        btnClose.Enabled = True
    End Sub

    Private Sub RefreshStatus()
        ' With no current row, for example in an empty grid, the counter shows 0.
        If gridZAPROS.CurrentRow Is Nothing Then
            txtCount.Text = "0"
            txtInfo.Text = ""
        Else
            ' Example: the third of ten rows shows "3 / 10".
            txtCount.Text = (gridZAPROS.CurrentRow.Index + 1) & " / " & gridZAPROS.RowCount
            txtInfo.Text = gridZAPROS.CurrentRow.Cells("ZAPROS_NAME").Value
        End If
    End Sub

#End Region

    Private Sub cmbFIO_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIO.Resize
        With CType(sender, ComboBox)
            ' Clears the selection highlight that a resize leaves in the text of an unfocused
            ' combo.
            If Not .Focused Then .SelectionLength = 0
        End With
    End Sub

    Private Sub btnJournal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnJournal.Click
        ' The journal opens modally; once it closes, the next free number and the request statuses
        ' are read again from the database.
        Using frm As New FrmXmlDoc_1216_JOURNAL
            frm.ShowDialog()
        End Using

        ' Обновить данные в форме
        tbNUM_ARJ.Text = GetNextFreeNUM_ARJ()
        FillGrid_ZAPROS(False)
    End Sub

    ''' <summary>
    ''' Chooses every row with no errors and unchooses every row with errors, so the choice ends up
    ''' holding exactly the good files.
    ''' </summary>
    Private Sub miAllGoodVBK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miAllGoodVBK.Click
        Cursor = Cursors.WaitCursor
        For row As Integer = 0 To gridZAPROS.RowCount - 1 Step 1
            If gridZAPROS.Item("ALL_ERRORS", row).Value = "" Then
                gridZAPROS.ChooseRow(row, True)
            Else
                gridZAPROS.ChooseRow(row, False)
            End If
        Next
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Only unchooses chosen rows that have errors; the rest of the choice stays as it was.
    ''' </summary>
    Private Sub miNoBadVBK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miNoBadVBK.Click
        Cursor = Cursors.WaitCursor
        For row As Integer = 0 To gridZAPROS.RowCount - 1 Step 1
            If gridZAPROS.IsChosenRow(row) And gridZAPROS.Item("ALL_ERRORS", row).Value <> "" Then
                gridZAPROS.ChooseRow(row, False)
            End If
        Next
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Both items are enabled only while the grid has rows.
    ''' </summary>
    Private Sub menuVBK_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles menuVBK.Opening
        miAllGoodVBK.Enabled = gridZAPROS.RowCount > 0
        miNoBadVBK.Enabled = gridZAPROS.RowCount > 0
    End Sub
End Class

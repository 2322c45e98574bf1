' Lets the user filter electronic copies of documents by client, record, date range and action,
' tick rows in a grid, and write each ticked copy to disk as an outgoing message file with a
' generated name. FillGrid_EC loads the list from the stored procedure U4512_LIST_ECVT into the
' shared DataSet DSXml. The grid is bound to that DataSet, and Check and MakeFilesEC read it by
' table row index. btnMakeEC_Click runs the steps in a fixed order: validate, resolve the output
' folder, open the protocol file and write its header, lock the form, generate the files, then
' show the result, reload the list and open the protocol. MakeFilesEC numbers each message either
' from the database or from the previous ticked row. It records the final file name back through
' GRAFIC_FILES_SET_EC4512U and keeps files over 5 MB in aNameFileEC for the closing warning.
#Region "  ИМПОРТ  "
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports BCCAS.Data
Imports BCCAS.Data.Constants

#End Region


Public Class Frm4512U_ECVT

    ''' <summary>
    ''' Full path of the protocol from the last successful MakeFilesEC run; it stays empty until
    ''' then, and btnProtocol_Click treats an empty value as nothing to show.
    ''' </summary>
    Private sFileProtokol As String = ""
    ''' <summary>
    ''' Holds the ECVT table filled by FillGrid_EC; SELECT_FLAG and the document fields are read
    ''' from it by table row index, not by the order shown in the grid.
    ''' </summary>
    Private DSXml As New DataSet  ' иммитация таблиц в  XML - файле
    ''' <summary>
    ''' Table style reused on every reload: FillGrid_EC clears and rebuilds its column styles, and
    ''' GetColNumberByName is given it to find column positions.
    ''' </summary>
    Private ts As New DataGridTableStyle
    ''' <summary>
    ''' Number of column styles added to ts by the last FillGrid_EC call, passed together with ts to
    ''' GetColNumberByName.
    ''' </summary>
    Private tsColumnsCount As Int32 = 0
    Private GridDocCount As Int32 = 0       ' число строк в таблице GridDoc
    ''' <summary>
    ''' Ticked-row count stored by Check just before generation; MakeFilesEC shows it as the total
    ''' in its progress text.
    ''' </summary>
    Private intCountSelectEC As Integer
    ''' <summary>
    ''' Client list behind cmbResidents; row k of its first table matches combo item k+1 because
    ''' item 0 is the "all" entry.
    ''' </summary>
    Private DS_Residents As New DataSet()
    ''' <summary>
    ''' Records of the chosen client, loaded together with cmbPS; FillGrid_EC reads row
    ''' SelectedIndex-1, with the same one-item offset as DS_Residents.
    ''' </summary>
    Private DS_PS As DataSet = New DataSet()
    ''' <summary>
    ''' Names of generated files larger than 5 MB, with one spare empty slot kept at the end. After
    ''' ReDim (0) the upper bound is 0 and no names are stored; after one large file it is 1 with
    ''' the name at index 0. The names therefore sit at indexes 0 to UBound-1.
    ''' </summary>
    Private aNameFileEC(0) As String


#Region "      ОБРАБОТКА ДАННЫХ ФОРМЫ   "


    ''' <summary>
    ''' Sets both date bounds to the working date and prefills the output folder from the stored
    ''' setting, warning without blocking if that folder does not exist. It then fills the filter
    ''' lists and leaves the action buttons disabled until a search returns rows.
    ''' </summary>
    Private Sub Frm4512U_ECVT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        tbD_BEG.Text = Format(gBaseDate, "dd.MM.yyyy")
        tbD_END.Text = Format(gBaseDate, "dd.MM.yyyy")

        ' проверка каталога с электронными сообщениями
        TbFilePath.Text = gPathToECC4512U
        If gPathToECC4512U.Trim.Length > 0 Then
            If Not IO.Directory.Exists(gPathToECC4512U) Then
                MsgBox("Указан не существующий путь к каталогу с электронными сообщениями.", MsgBoxStyle.Exclamation, Me.Text)
            End If
        End If

        ' заполнение списка Клиентов Банка 
        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()

        ' A non-zero result from VK.Read_Residents is treated as failure and clears the combo
        ' completely, including the "all" item; this is why btnClear_Click checks the item count
        ' before selecting index 0.
        If VK.Read_Residents(cmbResidents, DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
        Else
            cmbResidents.SelectedIndex = 0
        End If

        cmbPS.Items.Clear()
        ' Until a client is picked, the record list holds only the "all" entry, so btnFindPS stays
        ' disabled.
        cmbPS.Items.Add("< все >")
        cmbPS.SelectedIndex = 0

        ' заполнение списка Действий
        cmbAction.Items.Clear()
        ' FillGrid_EC sends the position of the chosen item as @ACTION, so the order of these four
        ' entries is what the procedure receives.
        cmbAction.Items.Add("< все >")
        cmbAction.Items.Add("новая электронная копия")
        cmbAction.Items.Add("рекомендовано Пользователем")
        cmbAction.Items.Add("получена квитанция о непринятии")
        cmbAction.SelectedIndex = 0

        btnFindPS.Enabled = False

        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        btnPrint.Enabled = False
        btnMakeEC.Enabled = False

        cmbResidents.Focus()

        SetLabelsBold(Me)

    End Sub

    ''' <summary>
    ''' Returns in Path the folder where messages are written: the trimmed base path, plus the
    ''' optional subfolder when the box is ticked and a name is given, creating that subfolder if it
    ''' is missing. Check runs first, so the base folder is known to exist and an empty subfolder
    ''' name has already been rejected. For example, base C:\Out with subfolder X gives C:\Out\X.
    ''' </summary>
    Private Sub FillFullPathToEС(ByRef Path As String)
        Path = TbFilePath.Text.Trim
        ' при необходимости сформировать новый каталог верхнего уровня
        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length > 0 Then
            Path = Path + "\" + tbNewDirectory.Text.Trim
            ' при отсутствии каталога его нужно создать 
            If Not IO.Directory.Exists(Path) Then
                IO.Directory.CreateDirectory(Path)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Drives one generation run. The protocol file opened here is closed by this method when the
    ''' header cannot be written, and closed and deleted when MakeFilesEC fails; on success
    ''' MakeFilesEC closes it itself.
    ''' </summary>
    Private Sub btnMakeEC_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles btnMakeEC.Click
        Dim i As Int32
        Dim iFileProtokol As Int32 = 0
        Dim Result As Int32
        Dim sNameFileProtokol As String
        Dim sDateTimePrtokol As String
        Dim FullPathECVT As String = ""
        Dim sMsgWarning As String = ""

        ' Check also stores the ticked count in intCountSelectEC, which MakeFilesEC uses for its
        ' progress text, so it has to run before generation.
        If Not Check() Then     ' Проверка всех условий перед  началом работы
            Exit Sub
        End If

        ' The subfolder is created here, before the protocol exists, so it stays on disk even if a
        ' later step stops the run.
        FillFullPathToEС(FullPathECVT)

        ' формируем имя файла протокола   
        sDateTimePrtokol = gBaseDate.Year.ToString + _
        If(gBaseDate.Month >= 10, gBaseDate.Month.ToString, "0" + gBaseDate.Month.ToString) + _
        If(gBaseDate.Day >= 10, gBaseDate.Day.ToString, "0" + gBaseDate.Day.ToString) + _
        Format(Date.Now(), "HHmm")

        ' The protocol name is ECVT followed by the year, the two-digit month and the two-digit
        ' day of the working date, then the current hour and minute as HHmm; for example, month 3
        ' is written "03" and day 7 is written "07".
        sNameFileProtokol = gPathProtokol + "\ECVT" + sDateTimePrtokol + ".txt"

        ' создаем файл  протокола 
        Result = VK.MakeProtokol(sNameFileProtokol, iFileProtokol)
        ' A non-zero result means the protocol could not be created; nothing has been locked or
        ' written yet, so leaving directly is enough.
        If Result <> 0 Then  ' Ошибка создания файла протокола 
            Exit Sub
        End If

        ' запись в файл протокола: заголовок
        Result = MakeTitleProtokol( _
        sNameFileProtokol, _
        iFileProtokol, _
        FullPathECVT)
        ' MakeTitleProtokol returns -16 on a write error; the open file is closed but left on
        ' disk.
        If Result <> 0 Then  ' Ошибка записи файла протокола 
            FileClose(iFileProtokol)
            Exit Sub
        End If

        ' блокировка формы на период формирования 
        SetFormDisabled()

        ' формирование файлов  ЭКВТ 
        If MakeFilesEC(FullPathECVT, iFileProtokol, sNameFileProtokol) Then
            ' An upper bound greater than 0 means at least one file exceeded 5 MB; the names sit
            ' at indexes 0 to UBound-1 because MakeFilesEC keeps one empty slot at the end.
            If UBound(aNameFileEC) > 0 Then
                sMsgWarning = "Внимание !" + vbNewLine + vbNewLine
                sMsgWarning = sMsgWarning + "В процессе формирования выявлены электронные сообщения, объём которых превышает 5 Мбайт. По каждому из перечисленных электронных сообщений необходимо сформировать многотомный архивный файл:" + vbNewLine
                For i = 0 To UBound(aNameFileEC) - 1
                    sMsgWarning = sMsgWarning + "- " + aNameFileEC(i) + vbNewLine
                Next i
                sMsgWarning = sMsgWarning + vbNewLine + vbNewLine + "Многотомный архивный файл формируется:" + vbNewLine + "1. Cредствами АСВКБ на этапе формирования архивных файлов" + vbNewLine + "    с электронными сообщениями." + vbNewLine + vbNewLine + "или" + vbNewLine + vbNewLine + "2. С использованием командной строки:" + vbNewLine + "    Arj32.exe A -V5000k -Y -E <имя архивного файла> <имя файла в архив>"
            End If

            ' The working date is compared with a fixed cut-off through FormatDateForEqual. From
            ' that date on, the instructions ask for a qualified electronic signature; before it,
            ' they ask for the bank's authentication code. The remaining steps and the list of
            ' large files are the same in both texts.
            If FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("16.09.2019") Then
                MsgBox("Сформированы электронные сообщения ( ЭКВТ ) по выбранным из списка электронным копиям и записаны в каталог:" + vbNewLine + _
                FullPathECVT + vbNewLine + vbNewLine + vbNewLine + "Внимание !" + vbNewLine + vbNewLine + _
                "Для дальнейшего формирования архивного файла электронные сообщения необходимо:" + _
                vbNewLine + "1. Подписать усиленной квалифицированной электронной подписью (УКЭП);" + _
                vbNewLine + "2. В случае превышения объёма 5 Мбайт, сформировать многотомный архивный файл, содержащий соответствующее электронное сообщение;" + vbNewLine + _
                "3. Каждое электронное сообщение и каждый том многотомного архивного файла, содержащего электронное сообщение, сжать методом GZIP и зашифровать с использованием ключа шифрования." + vbNewLine + vbNewLine + vbNewLine + sMsgWarning, _
                MsgBoxStyle.OkOnly, Me.Text)
            Else
                MsgBox("Сформированы электронные сообщения ( ЭКВТ ) по выбранным из списка электронным копиям и записаны в каталог:" + vbNewLine + _
                FullPathECVT + vbNewLine + vbNewLine + vbNewLine + "Внимание !" + vbNewLine + vbNewLine + _
                "Для дальнейшего формирования архивного файла электронные сообщения необходимо:" + _
                vbNewLine + "1. Снабдить кодом аутентификации уполномоченного банка (филиала уполномоченного банка);" + _
                vbNewLine + "2. В случае превышения объёма 5 Мбайт, сформировать многотомный архивный файл, содержащий соответствующее электронное сообщение;" + vbNewLine + _
                "3. Каждое электронное сообщение и каждый том многотомного архивного файла, содержащего электронное сообщение, сжать методом GZIP и зашифровать с использованием ключа шифрования." + vbNewLine + vbNewLine + vbNewLine + sMsgWarning, _
                MsgBoxStyle.OkOnly, Me.Text)
            End If

            Dim timer_fen As DateTime = Date.Now()
            ' Reloads the list with the same filters so the statuses written during generation
            ' appear; False suppresses the "nothing found" message if no rows are left.
            FillGrid_EC(False)
            Dim timer_fenGrid As DateTime = Date.Now()

            ' Opens the new protocol in Notepad; sFileProtokol was set by MakeFilesEC just before
            ' it returned True.
            btnProtocol_Click(Me, EventArgs.Empty)
        Else
            ' закрываем файл протокола 
            Try
                ' MakeFilesEC returns False without closing the protocol, so it is closed and
                ' deleted here. Files and database records already produced for earlier rows are
                ' not removed. Errors are swallowed so that the form is still unlocked below.
                FileClose(iFileProtokol)   ' close file 
                IO.File.Delete(sNameFileProtokol)   ' delete file 
            Catch ex As Exception

            End Try
        End If

        ' разблокировка экранной формы 
        SetFormEnabled()

        ' When no folder was stored yet, the folder used in this run is kept in the global and
        ' saved through SetPath; an error while saving is ignored.
        If gPathToECC4512U.Trim.Length = 0 Then
            gPathToECC4512U = TbFilePath.Text.Trim
            Try
                Call SetPath(False, "PathToECC4512U", TbFilePath.Text.Trim)
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Validates a run before anything is written. A base folder must be filled in and must exist,
    ''' a subfolder name must be given when one is requested, and at least one row must be ticked.
    ''' The method returns False at the first broken rule after focusing the related control, and
    ''' stores the ticked count in intCountSelectEC as a side result.
    ''' </summary>
    Private Function Check() As Boolean

        Dim i As Int32
        Dim iSelectCount As Int32 = 0

        Check = False

        ' проверка  значения:  Путь к каталогу с электроннными сообщениями 
        If TbFilePath.Text.Trim.Length = 0 Then
            Call Beep()
            MsgBox("Отсутствует Путь к каталогу с электронными сообщениями.", 48, Me.Text)
            BtnFolderBrowser.Focus()
            Exit Function
        End If

        If Not IO.Directory.Exists(TbFilePath.Text.Trim) Then
            Call Beep()
            MsgBox("Указан не существующий путь к каталогу с электронными сообщениями.", MsgBoxStyle.Exclamation, Me.Text)
            TbFilePath.Focus()
            Exit Function
        End If

        ' проверка  значения:  Наименование нового каталога
        If chkNewDirectory.Checked Then
            If tbNewDirectory.Text.Trim.Length = 0 Then
                Call Beep()
                MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Me.Text)
                tbNewDirectory.Focus()
                Exit Function
            End If
        End If

        ' Tables(0) and Tables(ts.MappingName) both name the ECVT table filled by FillGrid_EC.
        ' btnMakeEC is enabled by FillGrid_EC only when that table has rows, so the table exists
        ' when this loop runs.
        For i = 0 To DSXml.Tables(0).Rows.Count - 1
            If (DSXml.Tables(ts.MappingName.Trim.ToString).Rows(i).Item("SELECT_FLAG") = True) Then
                iSelectCount = iSelectCount + 1
            End If
        Next i
        intCountSelectEC = iSelectCount

        ' проверка  значения:   В списке не выбрана ни одина электронная копия
        If iSelectCount = 0 Then
            Call Beep()
            MsgBox("В списке не выбрана ни одина электронная копия.", 48, Me.Text)
            GridDoc.Focus()
            Exit Function
        End If

        Check = True

    End Function

    ''' <summary>
    ''' Checks the filter before a search: when both dates are filled, the start must not be later
    ''' than the end, as compared by FormatDateForEqual. An empty bound is accepted and later sent
    ''' as NULL, leaving that side of the range open.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean

        CheckUslOtbora = False

        If tbD_BEG.Text.Trim.Length <> 0 And tbD_END.Text.Trim.Length <> 0 Then
            If (FormatDateForEqual(tbD_BEG.Text) > FormatDateForEqual(tbD_END.Text)) Then
                Call Beep()
                MsgBox("Неверный диапазон дат.", 48, Me.Text)
                tbD_BEG.Focus()
                Exit Function
            End If
        End If

        CheckUslOtbora = True

    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs U4512_LIST_ECVT with the current filters, loads the result into DSXml and rebuilds the
    ''' grid's column styles, counters and button states. Combo index 0 and empty date boxes become
    ''' DBNull. pFlagShowMsg only controls the "nothing found" message; errors are reported through
    ''' Common.MsgError.
    ''' </summary>
    Private Sub FillGrid_EC(ByVal pFlagShowMsg As Boolean)

        Dim i As Int32

        Try

            GridDoc.CaptionVisible = False      ' Заголовок над основной таблицей : Прячем
            GridDoc.CaptionText = ""            ' Заголовок над основной таблицей
            LbCount.Text = ""                   ' количество строк в таблице
            LbToolBar.Text = ""                 ' наименование клиента

            GridDocCount = 0
            GridDoc.DataSource = Nothing
            GridDoc.TableStyles.Clear()

            ' формирование условий отбора необходимой информации  для формирования электронного сообщения
            Dim ID_RESIDENT As Object = DBNull.Value
            ' Index 0 of each combo is "< все >", so the data row is SelectedIndex-1; picking the
            ' client at index 3 reads row 2 of DS_Residents.
            Dim ID_PS As Object = DBNull.Value
            Dim D_DOC_BEG As Object = DBNull.Value       ' дата начала периода
            Dim D_DOC_END As Object = DBNull.Value       ' дата конца периода
            Dim ACTION As String = "NULL"       ' Действие: новая электронная копия / рекомендовано Пользователем

            If cmbResidents.SelectedIndex > 0 Then
                ID_RESIDENT = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
            End If

            If cmbPS.SelectedIndex > 0 Then
                ID_PS = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("PS_ID").ToString.Trim
            End If

            If tbD_BEG.Text.Trim.Length > 0 Then
                ' Dates are parsed strictly as dd.MM.yyyy with the invariant culture; text in any
                ' other form raises an exception that is caught below and reported.
                D_DOC_BEG = Date.ParseExact(tbD_BEG.Text.Trim, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
            End If

            If tbD_END.Text.Trim.Length > 0 Then
                D_DOC_END = Date.ParseExact(tbD_END.Text.Trim, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
            End If

            ' @ACTION receives the list position as text: 0 for all, 1 for a new copy, 2 for
            ' recommended by the user, 3 for a non-acceptance receipt.
            ACTION = cmbAction.SelectedIndex


            ' Every filter value is passed as a command parameter rather than joined into the SQL
            ' text.
            Dim taSqlCmd As New SqlDataAdapter("EXECUTE U4512_LIST_ECVT  @BANK_ID              = @BANK_ID" + _
                                                               ",  @RESIDENT_ID          = @RESIDENT_ID" + _
                                                               ",  @PS_ID                = @PS_ID" + _
                                                               ",  @D_BEG                = @D_BEG" + _
                                                               ",  @D_END                = @D_END" + _
                                                               ",  @ACTION               = @ACTION", _
                                                               gConString)
            taSqlCmd.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            taSqlCmd.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", ID_RESIDENT)
            taSqlCmd.SelectCommand.Parameters.AddWithValue("@PS_ID", ID_PS)
            taSqlCmd.SelectCommand.Parameters.AddWithValue("@D_BEG", D_DOC_BEG)
            taSqlCmd.SelectCommand.Parameters.AddWithValue("@D_END", D_DOC_END)
            taSqlCmd.SelectCommand.Parameters.AddWithValue("@ACTION", ACTION)

            ' Clearing empties the rows of the previous search, and Fill then loads the new result
            ' into the ECVT table.
            DSXml.Clear()
            taSqlCmd.SelectCommand.CommandTimeout = gCommandTimeout
            taSqlCmd.Fill(DSXml, "ECVT")

            GridDoc.Enabled = True
            GridDoc.DataSource = DSXml
            GridDoc.DataMember = "ECVT"

            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ' The style is read-only, so ticks are not edited in the cell; GridDoc_Click and the
            ' select buttons set SELECT_FLAG through the grid's Item property instead.
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ts.MappingName = "ECVT"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            ' Column styles are created in the order in which the procedure returns its columns,
            ' and only the columns named in the cases below get one, so any other returned column
            ' is not displayed. GridDoc_Click relies on SELECT_FLAG coming out as column 0.
            For i = 0 To DSXml.Tables(0).Columns.Count - 1
                ' A text style and a bool style are built for each column, and at most one of them
                ' is added, depending on the column's case.
                Dim tscOther As New DataGridTextBoxColumn()
                Dim tscBool As New DataGridBoolColumn()
                tscOther.ReadOnly = True
                tscOther.NullText = ""
                tscOther.Alignment = HorizontalAlignment.Left
                tscBool.ReadOnly = True
                tscBool.NullText = ""
                tscBool.Alignment = HorizontalAlignment.Center
                tscBool.AllowNull = 0

                Select Case DSXml.Tables(0).Columns(i).ColumnName.Trim
                    Case "SELECT_FLAG"
                        tscBool.HeaderText = "Сформировать" + vbNewLine + "ЭКВТ"
                        tscBool.MappingName = "SELECT_FLAG"
                        tscBool.Width = 100
                        ts.GridColumnStyles.Add(tscBool)
                        tsColumnsCount += 1

                    ' RESIDENT_ID, PS_ID and FILES_ID get zero-width styles: they are hidden from
                    ' the user but still reachable through GetColNumberByName, which
                    ' btnPrint_Click uses to open the copy.
                    Case "RESIDENT_ID"      ' Клиент Банка - отправитель
                        tscOther.HeaderText = ""
                        tscOther.MappingName = "RESIDENT_ID"
                        tscOther.Width = 0
                        ts.GridColumnStyles.Add(tscOther)
                        tsColumnsCount += 1

                    Case "PS_ID"
                        tscOther.HeaderText = ""
                        tscOther.MappingName = "PS_ID"
                        tscOther.Width = 0
                        ts.GridColumnStyles.Add(tscOther)
                        tsColumnsCount += 1

                    Case "FILES_ID"
                        tscOther.HeaderText = ""
                        tscOther.MappingName = "FILES_ID"
                        tscOther.Width = 0
                        ts.GridColumnStyles.Add(tscOther)
                        tsColumnsCount += 1

                    Case "N_PS"     '  Номер УК
                        tscOther.HeaderText = "Номер" + vbNewLine + "УК"
                        tscOther.MappingName = "N_PS"
                        tscOther.Width = 160
                        tscOther.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tscOther)
                        tsColumnsCount += 1

                    Case "D_PS"     '  Дата постановки на учёт
                        tscOther.HeaderText = "Дата" + vbNewLine + "постановки" + vbNewLine + "на учёт УК"
                        tscOther.MappingName = "D_PS"
                        tscOther.Width = 120
                        tscOther.Alignment = HorizontalAlignment.Center
                        tscOther.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(tscOther)
                        tsColumnsCount += 1

                    Case "DOCUMENT_DATE"
                        tscOther.HeaderText = "Дата" + vbNewLine + "документа"
                        tscOther.MappingName = "DOCUMENT_DATE"
                        tscOther.Width = 120
                        tscOther.Alignment = HorizontalAlignment.Center
                        tscOther.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(tscOther)
                        tsColumnsCount += 1

                    Case "DOCUMENT_NUMBER"
                        tscOther.HeaderText = "Номер" + vbNewLine + "документа"
                        tscOther.MappingName = "DOCUMENT_NUMBER"
                        tscOther.Width = 120
                        tscOther.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tscOther)
                        tsColumnsCount += 1

                    Case "DOCUMENT_PART_NUMBER"
                        tscOther.HeaderText = "№ п/п" + vbNewLine + "части" + vbNewLine + "скан-копии" + vbNewLine + "документа"
                        tscOther.MappingName = "DOCUMENT_PART_NUMBER"
                        tscOther.Width = 80
                        tscOther.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tscOther)
                        tsColumnsCount += 1

                    Case "DOCUMENT_EXT"
                        tscOther.HeaderText = "Расширение" + vbNewLine + "имени" + vbNewLine + "файла"
                        tscOther.MappingName = "DOCUMENT_EXT"
                        tscOther.Width = 80
                        tscOther.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tscOther)
                        tsColumnsCount += 1

                    Case "D_REPLY"
                        tscOther.HeaderText = "Дата" + vbNewLine + "формирования" + vbNewLine + " последней " + vbNewLine + "квитанции о непринятии"
                        tscOther.MappingName = "D_REPLY"
                        tscOther.Width = 140
                        tscOther.Alignment = HorizontalAlignment.Center
                        tscOther.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(tscOther)
                        tsColumnsCount += 1

                    Case "REC_SEND_DATE"
                        tscOther.HeaderText = "Дата последней" + vbNewLine + "рекомендации" + vbNewLine + "к передаче"
                        tscOther.MappingName = "REC_SEND_DATE"
                        tscOther.Width = 120
                        tscOther.Alignment = HorizontalAlignment.Center
                        tscOther.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(tscOther)
                        tsColumnsCount += 1

                    Case "REC_SEND_PRIM"
                        tscOther.HeaderText = "Причина последней" + vbNewLine + "рекомендации" + vbNewLine + "к передаче"
                        tscOther.MappingName = "REC_SEND_PRIM"
                        tscOther.Width = 250
                        tscOther.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tscOther)
                        tsColumnsCount += 1

                    Case "ACTION"
                        tscOther.HeaderText = "Причина" + vbNewLine + "формирования" + vbNewLine + "ЭКВТ"
                        tscOther.MappingName = "ACTION"
                        tscOther.Width = 250
                        tscOther.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tscOther)
                        tsColumnsCount += 1

                    Case "UK_TYPE"  '  Тип  УК 
                        tscOther.HeaderText = "Тип" + vbNewLine + "УК"
                        tscOther.MappingName = "UK_TYPE"
                        tscOther.Width = 80
                        tscOther.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(tscOther)
                        tsColumnsCount += 1

                    Case "UK_NUMBER"    '  Номер  УК 
                        tscOther.HeaderText = "Номер" + vbNewLine + "УК"
                        tscOther.MappingName = "UK_NUMBER"
                        tscOther.Width = 80
                        tscOther.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(tscOther)
                        tsColumnsCount += 1

                    Case "NAMER"
                        tscOther.HeaderText = "Наименование" + vbNewLine + "Клиента Банка"
                        tscOther.MappingName = "NAMER"
                        tscOther.Width = 150
                        tscOther.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tscOther)
                        tsColumnsCount += 1

                    Case "STATUS_CHECK"
                        tscOther.HeaderText = "Статус" + vbNewLine + "последнего" + vbNewLine + "сформированного ЭКВТ"
                        tscOther.MappingName = "STATUS_CHECK"
                        tscOther.Width = 260
                        tscOther.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tscOther)
                        tsColumnsCount += 1

                    Case "ARJFILENAME"
                        tscOther.HeaderText = "Имя" + vbNewLine + "последнего" + vbNewLine + "архивного файла"
                        tscOther.MappingName = "ARJFILENAME"
                        tscOther.Width = 200
                        tscOther.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tscOther)
                        tsColumnsCount += 1

                    Case "DATE_F"
                        tscOther.HeaderText = "Дата" + vbNewLine + "формирования" + vbNewLine + "последнего" + vbNewLine + "архивного файла"
                        tscOther.MappingName = "DATE_F"
                        tscOther.Width = 120
                        tscOther.Alignment = HorizontalAlignment.Center
                        tscOther.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(tscOther)
                        tsColumnsCount += 1

                End Select

            Next i

            ' The style is attached only after all column styles exist; the row count then drives
            ' the counter label and the buttons.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()

            GridDocCount = DSXml.Tables(0).Rows.Count
            ' The label shows the current row over the total; for example, the first of 12 rows
            ' gives "1 / 12", and an empty list reads "0 / 0".
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) + " / " + GridDocCount.ToString

            LbToolBar.Text = ""
            If GridDocCount > 0 Then LbToolBar.Text = IIf(GridDocCount = 0, "", GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString.Trim)

            If GridDocCount > 0 Then
                btnSelectAll.Enabled = True
                btnUnSelectAll.Enabled = True
                btnMakeEC.Enabled = True
                btnPrint.Enabled = True
            Else
                btnSelectAll.Enabled = False
                btnUnSelectAll.Enabled = False
                btnMakeEC.Enabled = False
                btnPrint.Enabled = False

                If pFlagShowMsg Then
                    MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
                End If
            End If

            ' Audit users can still search, tick and view copies, but this reload leaves
            ' generation disabled for them.
            If BCCAS.Current.User.IsAUDIT Then btnMakeEC.Enabled = False

        Catch ex As Exception

            Common.MsgError("Ошибка при отборе электронных копий." + vbNewLine + ex.ToString, Me.Text)

        Finally
            ' The shared gConString connection is closed whether the query succeeded or not.
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Keeps the counter and the client name in the toolbar in step with the current row; while the
    ''' list is empty they read "0 / 0" and blank.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles GridDoc.CurrentCellChanged
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) + " / " + GridDocCount.ToString
        LbToolBar.Text = If(GridDocCount = 0, "", GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString.Trim)

    End Sub

    ''' <summary>
    ''' Toggles the tick of a row when the user clicks in its first column, because the read-only
    ''' style does not edit in place. HitTest gives a row below 0 for clicks on headers or empty
    ''' space, and those clicks are ignored.
    ''' </summary>
    Private Sub GridDoc_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles GridDoc.Click
        ' Переменные для хранения данных о местоположении курсора мыши
        Dim myPoint As Point
        Dim myHitTest As DataGrid.HitTestInfo

        ' Объявить объект Point, используя текущие координаты позиции курсора мыши.
        myPoint = GridDoc.PointToClient(Control.MousePosition)

        ' Получить HitTestInfo указанной точки
        myHitTest = GridDoc.HitTest(myPoint)

        If myHitTest.Row >= 0 And myHitTest.Column = 0 Then
            ' Writing through GridDoc.Item stores the value in the bound ECVT row, where Check and
            ' MakeFilesEC read it.
            GridDoc.Item(myHitTest.Row, 0) = Not CBool(GridDoc.Item(myHitTest.Row, 0))
        End If

    End Sub

    ''' <summary>
    ''' Writes one message file per ticked row of DSXml in table order, and returns True only if
    ''' every ticked row succeeded. For each row it picks the sequence number, builds the name with
    ''' VK.MakeECFileName, saves the copy through VK.SaveGraficFileToDisk and stamps its creation
    ''' time. It then notes files over 5 MB, records the final name with GRAFIC_FILES_SET_EC4512U
    ''' and writes a protocol line. On the first failure it returns False and leaves the protocol
    ''' open for btnMakeEC_Click.
    ''' </summary>
    Private Function MakeFilesEC _
    (ByVal sPathToEC As String, _
     ByVal iNFileProtokol As Int32, _
     ByVal sNameFileProtokol As String _
    ) As Boolean

        Dim i As Int32
        Dim ds As New System.Data.DataSet
        Dim Result As Int32
        Dim TypeSameFile As Int32 = 0
        Dim sN_PS_Prev As String = ""
        Dim sN_PS_Curr As String = ""
        Dim dtD_LETTER_Prev As String = ""
        Dim dtD_LETTER_Curr As String = ""
        Dim sNUMBER_DOCUMENT_Prev As String = ""
        Dim sNUMBER_DOCUMENT_Curr As String = ""
        Dim ln_DOC_PART_NUMBER_Prev As Int32 = 0
        Dim ln_DOC_PART_NUMBER_Curr As Int32 = 0
        ' Carries the sequence number between consecutive ticked rows: Case 0 reloads it from the
        ' database, Case 1 increments it and Case 2 reuses it.
        Dim ln_PreviousNumberReg As Int32 = 0              ' Порядковый номер записи в журнале регистрации предыдущей строки

        Dim timer_start As DateTime = Date.Now()
        Dim timer_get As DateTime

        MakeFilesEC = False
        Cursor.Current = Cursors.WaitCursor

        Cursor.Current = Cursors.WaitCursor
        Dim sSaveLbToolBar As String = LbToolBar.Text
        Dim iCount As Int32 = 0
        ' Captured once, so all files of one run get the same creation time.
        Dim dtCurrDateTime As DateTime = Date.Now()

        ' Resets the list of large files to a single empty slot before the run.
        ReDim aNameFileEC(0)

        For i = 0 To DSXml.Tables(0).Rows.Count - 1
            If (DSXml.Tables(0).Rows(i).Item("SELECT_FLAG") = True) Then
                timer_get = Date.Now()

                iCount = iCount + 1
                ' A copy without a stored extension cannot be named, so the run stops before
                ' anything is written for this row.
                If IsDBNull(DSXml.Tables(0).Rows(i).Item("DOCUMENT_EXT")) Then
                    Common.MsgError("Ошибка при определении расширения файла с электронной копией.", Me.Text)
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If
                ' Filled either by U4512_MAKE_CHANGES_NUMBER in Case 0 or from
                ' ln_PreviousNumberReg in Cases 1 and 2; it becomes the sequence part of the file
                ' name.
                Dim sNumberChanges As String = ""

                ' при первой итерации сравниваем, тем самым устанавливаем в переменных сравниваемые значения,
                ' у следующих записей будем сравнивать по сохраненным в переменных значениям
                ' задаяем переменные для проверки на совпадение  первой части в новом документе
                TypeSameFile = 0
                ' Only the first table row, a row whose row above is not selected, or a row whose
                ' N_PS differs from the row above, gets a number from the database. Every other
                ' row is compared with the selected row i-1 of the table. The numbering therefore
                ' depends on the order of rows returned by U4512_LIST_ECVT.
                If i = 0 OrElse DSXml.Tables(0).Rows(i - 1).Item("SELECT_FLAG") <> True Then
                    TypeSameFile = 0
                Else
                    ' Reached only when the row above is also ticked; a different N_PS starts a
                    ' new numbering from the database.
                    sN_PS_Curr = DSXml.Tables(0).Rows(i).Item("N_PS")
                    sN_PS_Prev = DSXml.Tables(0).Rows(i - 1).Item("N_PS")
                    If sN_PS_Curr <> sN_PS_Prev Then
                        TypeSameFile = 0
                    Else
                        ' Dates are compared after FormatDateForDDdotMMdotYYYY and
                        ' FormatDateForEqual. A missing document number counts as "" and a missing
                        ' part number as 0, so two rows that both lack a value compare as equal.
                        dtD_LETTER_Curr = FormatDateForEqual(FormatDateForDDdotMMdotYYYY(DSXml.Tables(0).Rows(i).Item("DOCUMENT_DATE")))
                        dtD_LETTER_Prev = FormatDateForEqual(FormatDateForDDdotMMdotYYYY(DSXml.Tables(0).Rows(i - 1).Item("DOCUMENT_DATE")))
                        sNUMBER_DOCUMENT_Curr = IIf(IsDBNull(DSXml.Tables(0).Rows(i).Item("DOCUMENT_NUMBER")), "", DSXml.Tables(0).Rows(i).Item("DOCUMENT_NUMBER"))
                        sNUMBER_DOCUMENT_Prev = IIf(IsDBNull(DSXml.Tables(0).Rows(i - 1).Item("DOCUMENT_NUMBER")), "", DSXml.Tables(0).Rows(i - 1).Item("DOCUMENT_NUMBER"))
                        ln_DOC_PART_NUMBER_Curr = IIf(IsDBNull(DSXml.Tables(0).Rows(i).Item("DOCUMENT_PART_NUMBER")), 0, DSXml.Tables(0).Rows(i).Item("DOCUMENT_PART_NUMBER"))
                        ln_DOC_PART_NUMBER_Prev = IIf(IsDBNull(DSXml.Tables(0).Rows(i - 1).Item("DOCUMENT_PART_NUMBER")), 0, DSXml.Tables(0).Rows(i - 1).Item("DOCUMENT_PART_NUMBER"))

                        ' For the same N_PS, a different date or document number gives 1 (next
                        ' number). The same date and number with a different part gives 2 (same
                        ' number), and the same date, number and part gives 1 again. Example:
                        ' parts 1 and 2 of document 5 followed by part 1 of document 7 give types
                        ' 0, 2 and 1, which means numbers 3, 3 and 4 if the database returned 3.
                        If dtD_LETTER_Curr <> dtD_LETTER_Prev Or _
                           sNUMBER_DOCUMENT_Curr <> sNUMBER_DOCUMENT_Prev Then
                            TypeSameFile = 1  ' такой документ Уже ранее добавили в этот файл
                        Else
                            If ln_DOC_PART_NUMBER_Curr <> ln_DOC_PART_NUMBER_Prev Then
                                TypeSameFile = 2   ' этот  документ   мы добавляем в  файл  первый раз
                            Else
                                TypeSameFile = 1   ' такой документ Уже ранее добавили в этот файл
                            End If
                        End If
                    End If
                End If

                Select Case TypeSameFile
                    Case 0      ' This is first document
                        timer_get = Date.Now()

                        ' The procedure returns the number as text in sNumberChanges, and that
                        ' text goes into the file name as returned; False aborts the run.
                        If Not U4512_MAKE_CHANGES_NUMBER(DSXml.Tables(0).Rows(i).Item("RESIDENT_ID"), _
                                                         DSXml.Tables(0).Rows(i).Item("FILES_ID"), _
                                                         sNumberChanges) _
                        Then    ' Определения порядкового номера изменений ЭС
                            Common.MsgError("Ошибка при определении порядкового номера изменений.", Me.Text)
                            Cursor.Current = Cursors.Default
                            Exit Function
                        End If
                        ' The text is converted implicitly to a number, so "0003" becomes 3 for
                        ' the rows that follow.
                        ln_PreviousNumberReg = sNumberChanges
                        timer_get = Date.Now()

                    Case 1      ' The same document, but diferent text

                        ' Next number for a new document under the same N_PS, left-padded to four
                        ' digits: 3 becomes 4 and is written "0004".
                        ln_PreviousNumberReg = ln_PreviousNumberReg + 1
                        sNumberChanges = ln_PreviousNumberReg.ToString.Trim.PadLeft(4, "0")
                    Case 2      ' The same document, first part
                        ' Another part of the same document keeps the previous number, so its
                        ' parts share one number and differ only in the part field.
                        sNumberChanges = ln_PreviousNumberReg.ToString.Trim.PadLeft(4, "0")
                End Select

                ' The part number is padded to six digits, so part 3 becomes "000003"; a missing
                ' part number is treated as part 1.
                Dim sNUM_PART_Curr As String = "000001"
                If Not IsDBNull(DSXml.Tables(0).Rows(i).Item("DOCUMENT_PART_NUMBER")) Then
                    sNUM_PART_Curr = DSXml.Tables(0).Rows(i).Item("DOCUMENT_PART_NUMBER").ToString.Trim.PadLeft(6, "0")
                End If
                ' формирование имени файла по технике сформированной ЭКВТ 
                Dim sN_PS As String = DSXml.Tables(0).Rows(i).Item("N_PS")
                Dim sNUMBER_REG As String = sNumberChanges
                ' The name is built from the record number, the sequence number, the document date
                ' as YYYYMMDD, the six-digit part and the stored extension.
                Dim sNameFileECVT As String = VK.MakeECFileName( _
                                              sN_PS, _
                                              sNUMBER_REG, _
                                              FormatDateForYYYYMMDD(DSXml.Tables(0).Rows(i).Item("DOCUMENT_DATE")), _
                                              sNUM_PART_Curr, _
                                              DSXml.Tables(0).Rows(i).Item("DOCUMENT_EXT") _
                                              )
                Dim sFullPAthEC As String = ""
                timer_get = Date.Now()

                ' сохраняем файл изображения на жесткий диск
                sFullPAthEC = VK.SaveGraficFileToDisk( _
                              BCCAS.Current.Bank.ID, _
                              DSXml.Tables(0).Rows(i).Item("RESIDENT_ID"), _
                              DSXml.Tables(0).Rows(i).Item("FILES_ID"), _
                              sPathToEC, sNameFileECVT, _
                              New String() {"pdf", "tif", "tiff"})

                timer_get = Date.Now()
                ' An empty path from VK.SaveGraficFileToDisk means the file was not written, and
                ' the run stops; otherwise the file gets the run's common creation time.
                If sFullPAthEC.Length > 0 Then
                    Try
                        IO.File.SetCreationTime(sFullPAthEC, dtCurrDateTime)
                    Catch ex As Exception
                        Common.MsgError("Ошибка при изменении даты файла электронного сообщения." + vbNewLine + ex.ToString, Me.Text)
                        Cursor.Current = Cursors.Default
                        Exit Function
                    End Try
                Else      ' не созданы ЭКВТ в папки для передачи в ВСП 
                    Common.MsgError("Ошибка при формировании электронного сообщения.", Me.Text)
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                ' проверяем, что файл больше 5 Мбайт, если да - имя файла заменяем на имя архивного файла
                Dim flagEditExt As Boolean = False
                ' The limit is 5 * 1024 * 1024 = 5,242,880 bytes. SizeGF returns -1 when the file
                ' cannot be read, and -1 never passes this test.
                If SizeGF(sFullPAthEC) > 5 * 1024 * 1024 Then
                    ' Growing by one and writing at the old last index keeps the spare empty slot
                    ' at the end; with one name already stored, the bound goes from 1 to 2 and the
                    ' new name lands at index 1.
                    ReDim Preserve aNameFileEC(UBound(aNameFileEC) + 1)
                    aNameFileEC(UBound(aNameFileEC) - 1) = sNameFileECVT
                    flagEditExt = True
                End If
                ' For a large file, the name recorded in the database is the .arj name from
                ' EditExt, while the protocol line below still shows the original name.
                Dim sNameFileECVTLast As String = sNameFileECVT
                If flagEditExt Then
                    sNameFileECVTLast = EditExt(sNameFileECVT)
                End If

                timer_get = Date.Now()

                ' Records the final file name for the copy; False aborts the run with no message
                ' shown here.
                If Not GRAFIC_FILES_SET_EC4512U( _
                DSXml.Tables(0).Rows(i).Item("RESIDENT_ID"), _
                DSXml.Tables(0).Rows(i).Item("FILES_ID"), _
                sNameFileECVTLast) Then
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                timer_get = Date.Now()

                ' запись в файл протакола успешно сформированного  ЭКВТ
                timer_get = Date.Now()
                ' Protocol line: the running count right-aligned in eight characters, three
                ' spaces, then the file name, matching the header columns written by
                ' MakeTitleProtokol.
                Print(iNFileProtokol, iCount.ToString.PadLeft(8) + "   " + sNameFileECVT + vbNewLine)

                LbToolBar.Text = "Обработанo " + iCount.ToString + " из " + intCountSelectEC.ToString + " выбранных электронных копий"
            End If
            ' Runs for every row, ticked or not, and lets the progress label repaint during long
            ' runs. SetFormDisabled has locked the groups and buttons it covers beforehand, so
            ' they stay inert meanwhile.
            System.Windows.Forms.Application.DoEvents()
        Next i

        ' запись  в файл  протокола 
        Result = MakeFootProtokol( _
                 sNameFileProtokol, _
                 iNFileProtokol, _
                 iCount)


        timer_get = Date.Now()

        ' закрываем файл протокола 
        FileClose(iNFileProtokol)
        ' The protocol is closed here on success and its path kept for btnProtocol_Click, which is
        ' why the caller does not close it again on this path.
        sFileProtokol = sNameFileProtokol       ' имя  файла протокола 

        ' The protocol button becomes visible only after a successful run.
        btnProtocol.Visible = True
        LbToolBar.Text = sSaveLbToolBar
        Cursor.Current = Cursors.Default
        MakeFilesEC = True
    End Function

    ''' <summary>
    ''' Returns the first 55 characters of the trimmed name followed by .arj. The name must have at
    ''' least 55 characters, because Substring throws otherwise. MakeFilesEC applies it to files
    ''' over 5 MB.
    ''' </summary>
    Function EditExt(ByVal FileName As String) As String
        Dim sNewName As String
        sNewName = FileName.Trim.Substring(0, 55) + ".arj"
        EditExt = sNewName
    End Function

    ''' <summary>
    ''' Returns the file length in bytes, or -1 when FileInfo cannot read the file. A length beyond
    ''' the Int32 range also ends in -1, because the narrowing conversion fails inside the Try.
    ''' </summary>
    Function SizeGF(ByVal FullPath As String) As Int32
        Dim size As IO.FileInfo

        Try
            size = New IO.FileInfo(FullPath)
            SizeGF = size.Length()
        Catch ex As Exception
            SizeGF = -1
        End Try

    End Function

    ''' <summary>
    ''' Copies the message under the new name into the target folder, overwriting any file with that
    ''' name, then sets its creation time. Each failure shows a warning and returns False; the
    ''' source file is left in place.
    ''' </summary>
    Function RenameEC(ByVal sPathToECVT As String,
                   ByVal sFullPAthEC As String,
                   ByVal sNameFileECVT As String,
                   ByVal dateCreate As DateTime
    ) As Boolean

        Try
            ' переименовываем файл 
            FileIO.FileSystem.CopyFile(sFullPAthEC, sPathToECVT + "\" + sNameFileECVT, True)
        Catch ex As Exception
            BCCAS.Message.Warning("Ошибка при копировании электронного сообщения в каталог для ЭКВТ." + vbNewLine + ex.ToString, Me.Text)
            Return False
        End Try

        Try
            IO.File.SetCreationTime(sPathToECVT + "\" + sNameFileECVT, dateCreate)
        Catch ex As Exception
            BCCAS.Message.Warning("Ошибка при изменении даты файла электронного сообщения." + vbNewLine + ex.ToString, Me.Text)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Performs the same copy and timestamp steps as RenameEC, then packs the copy into an ARJ
    ''' archive with VK.AddFileToArjArchive, stamps the archive files with dateCreate and deletes
    ''' the plain copy, so on True only the archive remains. Each failure reports through
    ''' Common.MsgError and returns False, leaving in place whatever was already written.
    ''' </summary>
    Function RenameEC_ARJ(ByVal sPathToECVT As String,
               ByVal sFullPAthEC As String,
               ByVal sNameFileECVT As String,
               ByVal dateCreate As DateTime
) As Boolean
        Dim sPathExe As String
        Dim sArjFileNameWithPath As Object
        Dim sArjFileNameWithPathStar As Object

        Try
            ' переименовываем файл 
            FileIO.FileSystem.CopyFile(sFullPAthEC, sPathToECVT + "\" + sNameFileECVT, True)
        Catch ex As Exception
            Common.MsgError("Ошибка при копировании электронного сообщения в каталог для ЭКВТ." + vbNewLine + ex.ToString, Me.Text)
            Return False
        End Try

        Try
            IO.File.SetCreationTime(sPathToECVT + "\" + sNameFileECVT, dateCreate)
        Catch ex As Exception
            Common.MsgError("Ошибка при изменении даты файла электронного сообщения." + vbNewLine + ex.ToString, Me.Text)
            Return False
        End Try

        ' определяем путь к архиватору
        If Mid(Trim(gAppBCCASPath), Len(Trim(gAppBCCASPath)), 1) = "\" Then
            ' ARJ32.EXE is expected in the application folder; a backslash is added only when the
            ' path does not already end with one.
            sPathExe = gAppBCCASPath & "ARJ32.EXE"
        Else
            sPathExe = gAppBCCASPath & "\ARJ32.EXE"
        End If

        ' проверяем наличие файла Arj32.exe
        If Not IO.File.Exists(sPathExe) Then
            Common.MsgError("Не найден файл " + sPathExe, Me.Text)
            Return False
        End If

        ' For a name such as A.pdf, the archive is A.arj, and the pattern A.a* covers it and any
        ' further volumes whose extension starts with .a.
        sArjFileNameWithPath = sPathToECVT + "\" + IO.Path.GetFileNameWithoutExtension(sNameFileECVT) + ".arj"
        sArjFileNameWithPathStar = sPathToECVT + "\" + IO.Path.GetFileNameWithoutExtension(sNameFileECVT) + ".a*"

        ' Old volumes are removed only when the main .arj exists, before the new archive is built
        ' in the same place.
        If IO.File.Exists(sArjFileNameWithPath) Then
            Try
                Kill(sArjFileNameWithPathStar)
            Catch ex As Exception
                Common.MsgError("Ошибка при удалении уже существующего архивного файла " + vbNewLine + _
                                IO.Path.GetFileNameWithoutExtension(sNameFileECVT) + ".arj" + vbNewLine + _
                                "из каталога " + vbNewLine + _
                                sPathToECVT.Trim + vbNewLine + _
                                ex.Message, Me.Text)
                Return False
            End Try
        End If

        ' создаем архив
        If VK.AddFileToArjArchive(sArjFileNameWithPath, sPathToECVT + "\" + sNameFileECVT, 5000) Then
            Try
                Dim oDirectoryInfo As IO.DirectoryInfo = New IO.DirectoryInfo(sPathToECVT)
                Dim oFileInfo As IO.FileInfo

                ' Matches files whose name up to the first dot equals the base name, so every
                ' archive volume gets the creation time; this also catches the plain copy, which
                ' is deleted next. Files without a dot are skipped.
                For Each oFileInfo In oDirectoryInfo.GetFiles
                    If oFileInfo.Name.ToString.Trim.IndexOf(".") >= 0 AndAlso oFileInfo.Name.ToString.Trim.Substring(0, oFileInfo.Name.ToString.Trim.IndexOf(".")) = IO.Path.GetFileNameWithoutExtension(sNameFileECVT) Then

                        ' изменяем дату создания архивного файла
                        IO.File.SetCreationTime(oFileInfo.FullName, dateCreate)
                    End If
                Next

            Catch ex As Exception
                Common.MsgError("Ошибка при изменении даты файла электронного сообщения." + vbNewLine + ex.ToString, Me.Text)
                Return False
            End Try
        Else
            Common.MsgError("Ошибка при формировании архивного файла " + sArjFileNameWithPath, Me.Text)
            Return False
        End If

        ' удаляем файл ЭКВТ
        Try
            ' The plain copy is deleted last, after the archive has been built and stamped.
            Kill(sPathToECVT + "\" + sNameFileECVT)
        Catch ex As Exception
            Common.MsgError("Ошибка при удалении временного файла ЭКВТ " + sPathToECVT + "\" + sNameFileECVT, Me.Text)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Locks the file, filter and content groups and the action buttons while MakeFilesEC runs,
    ''' because its DoEvents calls would otherwise let the user act mid-run; SetFormEnabled turns
    ''' the same controls back on.
    ''' </summary>
    Private Sub SetFormDisabled()

        GbFile.Enabled = False
        GbUslOtbora.Enabled = False
        GbContent.Enabled = False

        btnMakeEC.Enabled = False

        btnJournal.Enabled = False
        btnClose.Enabled = False
        btnMakeARJ.Enabled = False

    End Sub

    Private Sub SetFormEnabled()

        GbFile.Enabled = True
        GbUslOtbora.Enabled = True
        GbContent.Enabled = True

        btnMakeEC.Enabled = True

        btnJournal.Enabled = True
        btnClose.Enabled = True
        btnMakeARJ.Enabled = True

    End Sub

#End Region

#Region "      ОБРАБОТЧИКИ СОБЫТИЯВ ПО ФОРМЕ "

    ''' <summary>
    ''' Clears the grid and the buttons that depend on it, validates the date range and reloads with
    ''' the "nothing found" message enabled. If validation fails, the grid stays empty and those
    ''' buttons stay disabled. The file and filter groups are locked only while this handler runs.
    ''' </summary>
    Private Sub btnSelect_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles btnSelect.Click

        GbFile.Enabled = False
        GbUslOtbora.Enabled = False

        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        btnMakeEC.Enabled = False
        btnPrint.Enabled = False

        ' Получение данных для заполнения грида 
        GridDoc.DataSource = Nothing
        GridDoc.TableStyles.Clear()

        GridDocCount = 0
        LbCount.Text = ""
        LbToolBar.Text = ""

        If CheckUslOtbora() Then
            FillGrid_EC(True)
        End If

        GbFile.Enabled = True
        GbUslOtbora.Enabled = True

    End Sub

    ''' <summary>
    ''' Resets the filters to their initial state; the client list may be empty after a failed load,
    ''' hence the count check.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        If cmbResidents.Items.Count > 0 Then
            cmbResidents.SelectedIndex = 0
        End If
        cmbPS.SelectedIndex = 0
        cmbAction.SelectedIndex = 0

        tbD_BEG.Text = Format(gBaseDate, "dd.MM.yyyy")
        tbD_END.Text = Format(gBaseDate, "dd.MM.yyyy")

        ChkSTATUS_NO_CHECK.Checked = False
        ChkSTATUS_SEND_CHECK.Checked = False
        ChkSTATUS_MINUS_CHECK.Checked = False
        ChkSTATUS_PLUS_CHECK.Checked = False


    End Sub

    ''' <summary>
    ''' Opens the copy of the current row, identified through the hidden RESIDENT_ID and FILES_ID
    ''' columns; the button is enabled only while the list has rows.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        VK.ViewGraficFile(BCCAS.Current.Bank.ID, GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "RESIDENT_ID")), GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILES_ID")))
    End Sub

    ''' <summary>
    ''' Opens the folder dialog, preselecting the current path after stripping one trailing
    ''' backslash. The chosen folder replaces the text only when the user confirms with OK.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click( _
    ByVal sender As Object,
    ByVal e As System.EventArgs) _
    Handles BtnFolderBrowser.Click

        Dim s As String

        s = TbFilePath.Text.Trim

        If s.Length > 0 Then

            If s.Substring(s.Length - 1, 1) = "\" Then
                s = s.Substring(0, s.Length - 1)
            End If

            Try
                ' Dir returns an empty string when nothing matches, so the path is preselected
                ' only when something exists there; a Dir error is ignored and the dialog opens at
                ' its default.
                If Dir(s, FileAttribute.Directory).Trim.Length <> 0 Then
                    Me.FolderBrowserDialog1.SelectedPath = s
                End If
            Catch ex As Exception
            End Try
        End If

        If Me.FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then

            TbFilePath.Text = Me.FolderBrowserDialog1.SelectedPath

        End If

        FolderBrowserDialog1.Dispose()

    End Sub

    ''' <summary>
    ''' Enter moves through the filters in a fixed chain: client, then record, then start date, then
    ''' tab order; the last status box and the action list lead back to the client list.
    ''' </summary>
    Private Sub cmbResidents_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles cmbResidents.KeyDown
        ' Если была нажата клавиша Enter
        If (e.KeyCode = Keys.Return) Then
            ' отменяем стандартную обработку нажатия клавиши
            e.Handled = True
            ' Передаем фокус на элемент (с кнопкой)
            cmbPS.Focus()
        End If
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        ' Если была нажата клавиша Enter
        If (e.KeyCode = Keys.Return) Then
            ' отменяем стандартную обработку нажатия клавиши
            e.Handled = True
            ' Передаем фокус на элемент (с кнопкой)
            tbD_BEG.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The SelectNextControl arguments mean: move forward, stop only at tab stops, include nested
    ''' controls and wrap around.
    ''' </summary>
    Private Sub txtD_DOC_BEG_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles tbD_BEG.KeyDown
        ' Если была нажата клавиша Enter
        If (e.KeyCode = Keys.Return) Then
            ' отменяем стандартную обработку нажатия клавиши
            e.Handled = True
            ' Передаем фокус на элемент (с кнопкой)
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtD_DOC_END_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles tbD_END.KeyDown
        ' Если была нажата клавиша Enter
        If (e.KeyCode = Keys.Return) Then
            ' отменяем стандартную обработку нажатия клавиши
            e.Handled = True
            ' Передаем фокус на элемент (с кнопкой)
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub ChkSTATUS_NO_CHECK_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles ChkSTATUS_NO_CHECK.KeyDown
        ' Если была нажата клавиша Enter
        If (e.KeyCode = Keys.Return) Then
            ' отменяем стандартную обработку нажатия клавиши
            e.Handled = True
            ' Передаем фокус на элемент (с кнопкой)
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub ChkSTATUS_SEND_CHECK_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles ChkSTATUS_SEND_CHECK.KeyDown
        ' Если была нажата клавиша Enter
        If (e.KeyCode = Keys.Return) Then
            ' отменяем стандартную обработку нажатия клавиши
            e.Handled = True
            ' Передаем фокус на элемент (с кнопкой)
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub ChkSTATUS_MINUS_CHECK_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles ChkSTATUS_MINUS_CHECK.KeyDown
        ' Если была нажата клавиша Enter
        If (e.KeyCode = Keys.Return) Then
            ' отменяем стандартную обработку нажатия клавиши
            e.Handled = True
            ' Передаем фокус на элемент (с кнопкой)
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub ChkSTATUS_PLUS_CHECK_KeyDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles ChkSTATUS_PLUS_CHECK.KeyDown
        ' Если была нажата клавиша Enter
        If (e.KeyCode = Keys.Return) Then
            ' отменяем стандартную обработку нажатия клавиши
            e.Handled = True
            ' Передаем фокус на элемент (с кнопкой)
            cmbResidents.Focus()
        End If
    End Sub

    ''' <summary>
    ''' On leaving the box, FormatInputDate normalises the text; while typing, FiltrInputDate
    ''' filters it; FillGrid_EC later parses the result as dd.MM.yyyy.
    ''' </summary>
    Private Sub txtD_DOC_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_BEG.LostFocus
        FormatInputDate(tbD_BEG, True)
    End Sub

    Private Sub txtD_DOC_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_BEG.TextChanged
        FiltrInputDate(tbD_BEG)
    End Sub

    Private Sub txtD_DOC_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.LostFocus
        FormatInputDate(tbD_END, True)
    End Sub

    Private Sub txtD_DOC_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.TextChanged
        FiltrInputDate(tbD_END)
    End Sub

    ''' <summary>
    ''' Reloads the record list for the chosen client into cmbPS and DS_PS. A client id of 0 or less
    ''' empties the list and returns early, leaving btnFindPS as it was; a failed load also empties
    ''' it. Choosing "all" restores the single "all" entry.
    ''' </summary>
    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged

        If cmbResidents.SelectedIndex > 0 Then

            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0

            Dim res As Int32
            If CType(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"), Int32) > 0 Then
                res = VK.Read_PS_By_Resident2(cmbPS, DS_PS, DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"), 1)
            Else
                cmbPS.Items.Clear()
                Return
            End If
            If res = 0 Then
                cmbPS.SelectedIndex = 0
            Else
                cmbPS.Items.Clear()
            End If
        Else
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
        End If

        ' Searching the record list is offered only when it holds more than the "all" entry.
        If cmbPS.Items.Count > 1 Then
            btnFindPS.Enabled = True
        Else
            btnFindPS.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Ticks each of the GridDocCount rows through the grid, which writes SELECT_FLAG into DSXml,
    ''' then puts the current row back where it was.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim i As Integer
        Dim CurrPos As Integer = GridDoc.CurrentRowIndex

        For i = 0 To GridDocCount - 1
            GridDoc.Item(i, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True
        Next
        GridDoc.CurrentRowIndex = CurrPos

    End Sub

    ''' <summary>
    ''' Clears every tick in the same way and restores the current row.
    ''' </summary>
    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        Dim i As Integer
        Dim CurrPos As Integer = GridDoc.CurrentRowIndex

        For i = 0 To GridDocCount - 1
            GridDoc.Item(i, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = False
        Next
        GridDoc.CurrentRowIndex = CurrPos

    End Sub

    ''' <summary>
    ''' After the journal form closes, the list is reloaded with the current filters and without the
    ''' "nothing found" message.
    ''' </summary>
    Private Sub btnJournal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJournal.Click

        Dim frm As New Frm4512U_ECVT_JOURNAL
        frm.ShowDialog()
        Call FillGrid_EC(False)

    End Sub

    Private Sub cmbAction_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbAction.KeyDown

        If (e.KeyCode = Keys.Return) Then
            ' отменяем стандартную обработку нажатия клавиши
            e.Handled = True
            ' Передаем фокус на элемент (с кнопкой)
            cmbResidents.Focus()
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Enables the subfolder name only while the box is ticked. It proposes the date from
    ''' BCCAS.Current.Date as dd.MM.yyyy when the name is empty, and clears the name when the box is
    ''' unticked.
    ''' </summary>
    Private Sub chkNewDirectory_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNewDirectory.CheckedChanged
        tbNewDirectory.Enabled = chkNewDirectory.Checked
        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = Format(BCCAS.Current.Date, "dd.MM.yyyy")
        End If
        If chkNewDirectory.Checked = False Then
            tbNewDirectory.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The text is passed through FiltrFileName on each change; FillFullPathToEС joins the result
    ''' directly onto the base path.
    ''' </summary>
    Private Sub tbNewDirectory_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        FiltrFileName(tbNewDirectory)
    End Sub

    Private Sub btnMakeARJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeARJ.Click
        Dim frm As New Frm4512U_ECVT_ARJ
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the calendar form with the current text; if sDate is empty when it closes, the box
    ''' keeps its old value.
    ''' </summary>
    Private Sub btnMonth_D_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_BEG.Click
        Dim frm As FrmMonth
        Dim sMaxDate As String = tbD_BEG.Text.Trim

        frm = New FrmMonth(sMaxDate, False)
        frm.ShowDialog()
        tbD_BEG.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbD_BEG.Text)
    End Sub

    Private Sub btnMonth_D_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_END.Click
        Dim frm As FrmMonth
        Dim sMaxDate As String = tbD_END.Text.Trim

        frm = New FrmMonth(sMaxDate, False)
        frm.ShowDialog()
        tbD_END.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbD_END.Text)
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

    ''' <summary>
    ''' Writes the protocol header: title, protocol path, time of the run, output folder, and the
    ''' column captions for the per-file lines. Returns 0, or -16 after reporting a write error, in
    ''' which case the caller closes the file.
    ''' </summary>
    Private Function MakeTitleProtokol _
        (ByVal strNameFileProtokol As String, _
         ByVal intNFileProtokol As Int32, _
         ByVal PathToFiles As String _
        ) As Int32

        Try
            Print(intNFileProtokol, "===============================================================================================================" + vbNewLine)
            Print(intNFileProtokol, "     Протокол формирования электронных сообщений c копиями документов по УК (код вида Контракта 1, 2, 3, 4 и 9)" + vbNewLine)
            Print(intNFileProtokol, "===============================================================================================================" + vbNewLine)
            Print(intNFileProtokol, " " + vbNewLine)
            Print(intNFileProtokol, "Файл протокола   : " + strNameFileProtokol + vbNewLine)
            Print(intNFileProtokol, "Дата и время     : " + Format(Date.Now(), "dd.MM.yyyy HH:mm:ss") + vbNewLine)
            Print(intNFileProtokol, "Каталог с файлами: " + PathToFiles + vbNewLine)
            Print(intNFileProtokol, " " + vbNewLine)
            Print(intNFileProtokol, "===============================================================================================================" + vbNewLine)
            Print(intNFileProtokol, "I Номер  I            Имя Файла                                             " + vbNewLine)
            Print(intNFileProtokol, "===============================================================================================================" + vbNewLine)

        Catch ex As Exception
            BCCAS.Message.Error("Ошибка записи в файл протокола " + strNameFileProtokol + " .", ex, "")
            Return (-16) ' ошибка записи в файд протоколов 
        End Try

        Return (0)

    End Function

    ''' <summary>
    ''' Writes the closing rule and the total number of files processed; iCount from MakeFilesEC
    ''' widens to Int64. Returns 0, or -16 after reporting the error; the file stays open for the
    ''' caller to close.
    ''' </summary>
    Public Function MakeFootProtokol _
(ByVal strNameFileProtokol As String, _
     ByVal intNFileProtokol As Int32, _
     ByVal lngCountAll As Int64 _
) As Int32

        Try
            Print(intNFileProtokol, "===============================================================================================================" + vbNewLine)

            Print(intNFileProtokol, " " + vbNewLine)
            Print(intNFileProtokol, "Всего обработано документов: " & CStr(lngCountAll) + vbNewLine)
            Print(intNFileProtokol, " " + vbNewLine)

        Catch ex As Exception
            BCCAS.Message.Error("Ошибка записи в файл протокола " + strNameFileProtokol + " .", ex, "")
            Return (-16) ' ошибка записи в файд протоколов 
        End Try

        Return (0)

    End Function

    ''' <summary>
    ''' Shows the protocol of the last successful run in Notepad without waiting for it and without
    ''' taking focus. Before any run, or when the file is gone, it only shows an information
    ''' message.
    ''' </summary>
    Private Sub btnProtocol_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProtocol.Click

        If sFileProtokol.Length = 0 Then
            BCCAS.Message.Information("Файл протокола будет сформирован после формирования ЭКВТ.", "", Me.Text)
            Exit Sub
        End If

        Try
            If IO.File.Exists(sFileProtokol) Then
                Shell("notepad.exe " + sFileProtokol, AppWinStyle.NormalNoFocus, False, -1)
            Else
                BCCAS.Message.Information("Файл с протоколом " + sFileProtokol + " не найден.", Me.Text)
            End If
        Catch ex As Exception
            BCCAS.Message.Information("Ошибка при открытии файла " + sFileProtokol + vbNewLine + ex.ToString, Me.Text)
        End Try

    End Sub

End Class

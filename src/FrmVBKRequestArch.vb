Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' This form lists request files from a folder and packs the chosen ones into a numbered daily
''' archive. It then records the archive and each file in the database.
''' </summary>
Public Class FrmVBKRequestArch

    ' набор строк таблицы gridZAPROS
    ' содержит список входных файлов XML-запросов ВБК из отдела Key Account
    Private DT_Files As DataTable

    Public Sub New()

        ' Этот вызов является обязательным для конструктора форм Windows Form.
        InitializeComponent()

        ' Добавьте все инициализирующие действия после вызова InitializeComponent().

        ' предустановить текущую дату
        dateDATE_F.Text = Format(BCCAS.Current.Date, "dd.MM.yyyy")
        ' dateDATE_F must already be set, because the stored procedure is queried for this date.
        ' Setting the text fires tbNUM_ARJ_TextChanged, which rebuilds the name.
        tbNUM_ARJ.Text = CStr(GetNextFreeNUM_ARJ())
        tbNameARJ.Text = GetARJFileName()

        ' заполнение пути к каталогу с файлами VBK-запросов
        tbFolderARJ.Text = Common.gPathToVBKRequest_ARJ.TrimEnd(New Char() {"\"c, " "c})
        tbFolderVBK.Text = Common.gPathToVBKRequest_KA.TrimEnd(New Char() {"\"c, " "c})

        ' создаём структуру таблицы, кладём в gridZAPROS
        DT_Files = New DataTable()
        ' Column names must match the grid columns' DataPropertyName. MakeFileARJ and
        ' SaveDetailsARJ read the cells by these names.
        DT_Files.Columns.Add("FILENAME")
        DT_Files.Columns.Add("N_PS")
        DT_Files.Columns.Add("FILESIZE")
        ' The two date columns are typed Date, so SaveDetailsARJ can pass their Value straight to
        ' SQL.
        DT_Files.Columns.Add("D_MAKE", GetType(Date))
        DT_Files.Columns.Add("D_LASTWRITE", GetType(Date))
        DT_Files.Columns.Add("FILEPATH")

        ' заполнить gridZAPROS
        FillGridZapros(tbFolderVBK.Text)

        ' формирование списка уполномоченных лиц Банка
        FillSignatures()

        ' заполнение информации об уполномоченных лицах Банка подготавливающих отчет
        cmbFIO.Text = BCCAS.Current.Inifile.Read(Common.gBANK_ID & "_XML_VBK_REQUEST_ARJ_FIO", "")
        ' This is read after cmbFIO.Text is set, because that assignment fires cmbFIO_TextChanged.
        ' That handler would overwrite the position and phone with values from the list or with
        ' empty text.
        tbDOLGNOST.Text = BCCAS.Current.Inifile.Read(Common.gBANK_ID & "_XML_VBK_REQUEST_ARJ_DOL", "")
        tbTELEFON.Text = BCCAS.Current.Inifile.Read(Common.gBANK_ID & "_XML_VBK_REQUEST_ARJ_TEL", "")

    End Sub

    Private Function GetARJFileName() As String

        ' UKVBK_лллл_мммм_ггммдд_NNN.arj
        ' где: ллллмммм – регистрационный номер УК
        '      ггммдд - дата формирования файла
        '      NNN - порядковый номер архивного файла за день

        Dim nnn As String = "nnn"
        ' The placeholders stay in the shown name while the number or the date is empty.
        Dim ggmmdd As String = "ggmmdd"

        If tbNUM_ARJ.Text.Trim().Length > 0 Then
            ' MaxLength is 3, so the number pads to at most three digits, e.g. "7" becomes "007".
            nnn = tbNUM_ARJ.Text.Trim().PadLeft(3, "0"c)
        End If

        If dateDATE_F.Text <> "" Then
            ' This expects dateDATE_F in dd.MM.yyyy form. Positions 8, 3 and 0 take yy, MM and dd,
            ' giving a yyMMdd string.
            ggmmdd = dateDATE_F.Text.Substring(8, 2) & dateDATE_F.Text.Substring(3, 2) & dateDATE_F.Text.Substring(0, 2)
        End If

        ' REGNB must have at least 9 characters. Characters 0 to 3 and 5 to 8 are used, and the
        ' character at index 4 is dropped.
        Return String.Format("UKVBK_{0}_{1}_{2}_{3}.arj", BCCAS.Current.Bank.REGNB.Substring(0, 4), _
                             BCCAS.Current.Bank.REGNB.Substring(5, 4), _
                             ggmmdd, nnn)

    End Function

    Private Sub btnShowFolderARJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowFolderARJ.Click
        ' выбор папки для сохранения ARJ-файла VBK-запросов
        folderDialog.SelectedPath = tbFolderARJ.Text
        folderDialog.Description = "Укажите путь к каталогу для формирования архивных файлов уполномоченного банка (филиала)."
        If folderDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            tbFolderARJ.Text = folderDialog.SelectedPath.TrimEnd(New Char() {"\"c, " "c})
        End If
    End Sub

    Private Sub btnShowFolderVBK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowFolderVBK.Click
        ' выбор папки с входными XML-файлами запросов ВБК
        folderDialog.SelectedPath = tbFolderVBK.Text
        folderDialog.Description = "Укажите путь к каталогу с запросами ВБК."
        If folderDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            tbFolderVBK.Text = folderDialog.SelectedPath.TrimEnd(New Char() {"\"c, " "c})
            ' сразу отобразим список файлов в директории
            FillGridZapros(tbFolderVBK.Text)
        End If
    End Sub

    Private Sub FillGridZapros(ByVal VBK_Path As String)
        ' получить список файлов Запросов VBK из указанного каталога

        Dim FilesVBK As New List(Of FileInfo)

        ' An empty or missing path leaves the list empty and clears the grid.
        If VBK_Path.Length > 0 AndAlso Directory.Exists(VBK_Path) Then
            Dim DirInfo As New DirectoryInfo(VBK_Path)

            Dim FilesInFolder As FileInfo() = DirInfo.GetFiles("UKVBK*.xml")

            ' GetFiles treats a three-letter extension pattern as a prefix, so "*.xml" also
            ' matches longer extensions. The EndsWith test keeps only true ".xml" names. Names
            ' must be exactly 48 characters, and characters 28 to 36, with "_" turned into "/",
            ' must equal the bank's REGNB, and characters 38 to 43 must be a real date yyMMdd.
            FilesVBK = (From F As FileInfo In FilesInFolder
                        Where F.Name.Length = 48 _
                        AndAlso F.Name.Substring(28, 9).Replace("_", "/") = BCCAS.Current.Bank.REGNB _
                        AndAlso F.Name.ToLower().EndsWith(".xml") _
                        AndAlso Date.TryParseExact("20" & F.Name.Substring(38, 6), "yyyyMMdd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Nothing)
                        ).ToList()
        End If

        ' заполним DT_Files, получим список выбранных файлов Запросов VBK из каталога
        DT_Files.Clear()
        For Each ItemFileVBK As FileInfo In FilesVBK
            ' The column layout relies on the 48-character name. Characters 5 to 26 give N_PS,
            ' with "_" turned into "/". Characters 38 to 43 give yyMMdd, and "20" is prefixed to
            ' the year. The filter keeps only names whose date positions hold a real date.
            DT_Files.Rows.Add(ItemFileVBK.Name, _
                              ItemFileVBK.Name.Substring(5, 22).Replace("_", "/"), _
                              ItemFileVBK.Length, _
                              New Date(CInt("20" & ItemFileVBK.Name.Substring(38, 2)), _
                              CInt(ItemFileVBK.Name.Substring(40, 2)), _
                              CInt(ItemFileVBK.Name.Substring(42, 2))), _
                              ItemFileVBK.LastWriteTime, _
                              ItemFileVBK.FullName)
        Next

        ' заполним gridZAPROS
        gridZAPROS.UpdateDataSource(DT_Files)
    End Sub

    Private Sub tbNUM_ARJ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNUM_ARJ.TextChanged

        ' фильтрация номера сообщения
        Common.FiltrInputNumber(Me.tbNUM_ARJ)

        ' оформление имени ARJ-файла
        tbNameARJ.Text = GetARJFileName()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Checks run in order. The first failure shows a warning, selects the field and returns False.
    ''' </summary>
    Private Function check() As Boolean

        If String.IsNullOrWhiteSpace(tbNUM_ARJ.Text) Then
            BCCAS.Message.Warning("Отсутствует порядковый номер файла за день.", Me.Text)
            VK.SelectTextInControl(tbNUM_ARJ)
            Return False
        ElseIf Integer.Parse(tbNUM_ARJ.Text) <= 0 Then
            BCCAS.Message.Warning("Укажите порядковый номер файла за день, начиная с 1.", Me.Text)
            VK.SelectTextInControl(tbNUM_ARJ)
            Return False
        End If

        If String.IsNullOrWhiteSpace(dateDATE_F.Text) Then
            BCCAS.Message.Warning("Отсутствует дата формирования файла.", Me.Text)
            VK.SelectTextInControl(dateDATE_F)
            Return False
        ElseIf Common.FormatDateForEqual(dateDATE_F.Text) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
            BCCAS.Message.Warning("Дата формирования и отправки файла в Банк России не должна превышать текущую дату.", Me.Text)
            VK.SelectTextInControl(dateDATE_F)
            Return False
        End If

        If String.IsNullOrWhiteSpace(tbFolderARJ.Text) Then
            BCCAS.Message.Warning("Отсутствует путь к каталогу с архивными файлами.", Me.Text)
            VK.SelectTextInControl(tbFolderARJ)
            Return False
        ElseIf Not Directory.Exists(tbFolderARJ.Text) Then
            BCCAS.Message.Warning("Указан не существующий путь к каталогу с архивными файлами.", Me.Text)
            VK.SelectTextInControl(tbFolderARJ)
            Return False
        End If

        If String.IsNullOrWhiteSpace(tbFolderVBK.Text) Then
            BCCAS.Message.Warning("Отсутствует путь к каталогу с запросами ВБК.", Me.Text)
            VK.SelectTextInControl(tbFolderVBK)
            Return False
        ElseIf Not Directory.Exists(tbFolderVBK.Text) Then
            BCCAS.Message.Warning("Указан не существующий путь к каталогу с ВБК.", Me.Text)
            VK.SelectTextInControl(tbFolderVBK)
            Return False
        End If

        ' все проверки пройдены
        Return True

    End Function

    Private Sub btnArch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArch.Click

        ' проверка корректности введённых значений
        If Not check() Then
            Exit Sub
        End If

        Dim folderARJ As String = tbFolderARJ.Text
        If folderARJ = "" Then
            ' каталог выходных файлов не указан
            Exit Sub
        End If

        btnArch.Enabled = False
        btnClose.Enabled = False
        Cursor = Cursors.WaitCursor
        ' The buttons are disabled and the form repainted before the long run. Finally re-enables
        ' them even after an exception.
        Application.DoEvents()

        Try
            ' формирование выходного ARJ-файла и запись его в указанный каталог
            If MakeFileARJ(folderARJ) Then
                ' The name is built before the number is advanced, so the message shows the file
                ' just written.
                BCCAS.Message.Information("Архивный файл " & GetARJFileName() & vbCrLf & "успешно сформирован и записан в каталог" & vbCrLf & folderARJ & ".", Me.Text)

                ' создать новый номер файла после успешного формирования
                tbNUM_ARJ.Text = CStr(GetNextFreeNUM_ARJ())

                ' запомнить каталог файла ARJ
                If Common.gPathToVBKRequest_ARJ <> tbFolderARJ.Text Then
                    Common.gPathToVBKRequest_ARJ = tbFolderARJ.Text
                    VK.SetPath(False, "PathToVBKRequest_ARJ", Common.gPathToVBKRequest_ARJ)
                End If
                ' запомнить путь в качестве каталога с файлами ВБК-запросами
                If Common.gPathToVBKRequest_KA <> tbFolderVBK.Text Then
                    Common.gPathToVBKRequest_KA = tbFolderVBK.Text
                    VK.SetPath(False, "PathToVBKRequest_KA", Common.gPathToVBKRequest_KA)
                End If
            End If
        Catch ex As Exception
            BCCAS.Message.Error("Ошибка при архивации информации.", ex, "")
        Finally
            Cursor = Cursors.Default
            btnArch.Enabled = True
            btnClose.Enabled = True
        End Try

        ' сохранение информации об уполномоченных лицах Банка подготавливающих отчет
        BCCAS.Current.Inifile.Write(Common.gBANK_ID & "_XML_VBK_REQUEST_ARJ_FIO", cmbFIO.Text)
        BCCAS.Current.Inifile.Write(Common.gBANK_ID & "_XML_VBK_REQUEST_ARJ_DOL", tbDOLGNOST.Text)
        BCCAS.Current.Inifile.Write(Common.gBANK_ID & "_XML_VBK_REQUEST_ARJ_TEL", tbTELEFON.Text)
    End Sub

    Private Function MakeFileARJ(ByVal folderARJ As String) As Boolean
        ' Формирование выходного ARJ-файла
        ' Проверка наличия архиватора
        Dim StartupPath As String = BCCAS.Configuration.StartupPath & "\ARJ32.EXE"
        If Not File.Exists(StartupPath) Then
            BCCAS.Message.Error("В рабочем каталоге приложения не найден файл ARJ32.EXE" & vbCrLf & StartupPath & ".", "Архивный файл не сформирован.", Me.Text)
            Return False
        End If

        Dim nameFileARJ As String = folderARJ + "\" + GetARJFileName()
        ' Declining keeps the existing archive and stops. Agreeing deletes it first, so nothing is
        ' packed into an old file.
        If System.IO.File.Exists(nameFileARJ) Then
            If BCCAS.Message.Question("Файл архива с наименованием " & nameFileARJ & " уже существует." & vbCrLf & _
                                      "Возможно, следует изменить порядковый номер архивного файла за день.", _
                                      "Перезаписать уже существующий файл?", Me.Text, True) = Windows.Forms.DialogResult.No Then _
                    Return False
            Try
                File.Delete(nameFileARJ)
            Catch ex As Exception
                BCCAS.Message.Error("Ошибка при удалении уже существующего архивного файла" & vbCrLf & nameFileARJ & ".", "Архивный файл не сформирован.", ex, Me.Text)
                Return False
            End Try
        End If

        Dim folderVBK As String = tbFolderVBK.Text

        If gridZAPROS.Rows.Count = 0 Then
            BCCAS.Message.Information("Файлов запроса ВБК не найдено в каталоге " & folderVBK, "")
            Return False
        End If

        If gridZAPROS.ChosenRowCount = 0 Then
            ' нет выбранных строк файлов к включению в архив
            BCCAS.Message.Information("Выберите файлы запроса ВБК для включения в архивный файл.", "")
            Return False
        End If

        If BCCAS.Message.Question("Внимание!" & vbCrLf & _
                                  "Убедитесь, что в каталоге " & tbFolderVBK.Text & " находятся только зашифрованные и снабженные КА файлы запросов, которые следует включить в архив.", _
                                  "В архив будут включены все файлы, расположенные в данном каталоге." & vbCrLf & "Сформировать архивный файл?", Me.Text, True) = Windows.Forms.DialogResult.No Then Return False

        Dim nameFileVBK As String = ""

        ' упаковать в архив выбранные файлы
        For Each row As DataGridViewRow In gridZAPROS.ChosenRows

            ' FILEPATH is a hidden column that holds the full path.
            nameFileVBK = CStr(row.Cells.Item("FILEPATH").FormattedValue)

            If Not File.Exists(nameFileVBK) Then
                BCCAS.Message.Error("Не найден файл запроса ВБК " & nameFileVBK & ".", "Архивный файл не сформирован.", Me.Text)
                Return False
            End If

            ' Packing stops at the first file that fails, and no database record is written then.
            If VK.AddFileToArjArchive(nameFileARJ, nameFileVBK, 0L) Then
                ' не мешая работе основного потока
                Application.DoEvents()
            Else
                Return False
            End If
        Next

        ' сформирован выходной ARJ-файл запросов ВБК, сохраним информацию о нём в базе данных

        If Not SaveDetailsARJ(nameFileARJ) Then Return False

        Return True
    End Function

    Private Function GetNextFreeNUM_ARJ() As Integer
        ' определение порядкового номера нового архивного файла за день
        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.XML_VBK_ZAPROS_DFMVK_DEF_NUM_ARJ", CommandType.StoredProcedure)
        With cmd
            .Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
            .Parameters.AddWithValue("@DATE_F", Common.Convert_DDdotMMdotYYYY_To_Date(dateDATE_F.Text))
        End With
        ' ex holds the execution result, not an exception.
        Dim ex As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        Select Case ex.Status
            Case BCCAS.Security.ExecuteCommandStatus.OK
                Return ex.ReturnValue
            Case Else
                BCCAS.Message.Error("Ошибка при вычислении № п/п архивного файла за день.", ex.Error, Me.Text)
                ' On error, 1 is used so the form can still open with a number.
                Return 1
        End Select
    End Function

    ''' <summary>
    ''' Inserts the archive record first, then one detail row per chosen file. It returns False at
    ''' the first failure.
    ''' </summary>
    Private Function SaveDetailsARJ(ByVal fullPathFileARJ As String) As Boolean
        ' сохранить в БД информацию об успешно созданном Arj-файле и включённых в него ВБК-запросах
        Dim fiARJ As New System.IO.FileInfo(fullPathFileARJ)
        ' This re-reads the file so the length and times describe the finished archive.
        fiARJ.Refresh()

        Dim cmdARJ As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("XML_VBK_ZAPROS_DFMVK_INSERT", CommandType.StoredProcedure)
        With cmdARJ.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@NUM_ARJ", Integer.Parse(tbNUM_ARJ.Text.Trim()))
            .AddWithValue("@DATE_F", Common.Convert_DDdotMMdotYYYY_To_Date(dateDATE_F.Text))
            .AddWithValue("@ARJ_FILENAME", fiARJ.Name)
            .AddWithValue("@ARJ_FILEPATH", fiARJ.DirectoryName.TrimEnd("\"c))
            .AddWithValue("@ARJ_SIZE", fiARJ.Length)
            ' A creation time with a year before 2016 is not stored; the last-write time is used
            ' in its place.
            If fiARJ.CreationTime.Year >= 2016 Then
                .AddWithValue("@ARJ_D_CREATE", fiARJ.CreationTime)
            Else
                .AddWithValue("@ARJ_D_CREATE", fiARJ.LastWriteTime)
            End If
            .AddWithValue("@VBK_PATH", tbFolderVBK.Text)
            .AddWithValue("@FIO", cmbFIO.Text)
            .AddWithValue("@DOLGNOST", tbDOLGNOST.Text)
            .AddWithValue("@TELEFON", tbTELEFON.Text)
            .AddWithValue("@ZAPROS_TYPE", 1)
            .AddWithValue("@UID", BCCAS.Current.User.UID)
            ' The new archive's id is returned here and links every detail row to this archive.
            .Add("@ARJ_ID", SqlDbType.Int).Direction = ParameterDirection.Output
        End With
        Dim ex As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmdARJ)
        ' A failed archive insert shows a message and returns False without writing detail rows.
        If ex.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            BCCAS.Message.Error("Ошибка при добавлении сведений архивного файла в базу данных.", ex.Error, Me.Text)
            Return False
        End If
        Dim ARJ_ID As Integer = CInt(cmdARJ.Parameters("@ARJ_ID").Value)

        ' добавить в базу данных информацию о каждом файле-запросе ВБК
        Dim cmdVBK_Details As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("XML_VBK_ZAPROS_DFMVK_DETAILS_INSERT", CommandType.StoredProcedure)
        For Each row As DataGridViewRow In gridZAPROS.ChosenRows
            ' One command object is reused for every row, so its parameters must be cleared each
            ' time.
            cmdVBK_Details.Parameters.Clear()

            With cmdVBK_Details.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                .AddWithValue("@ARJ_ID", ARJ_ID)
                .AddWithValue("@VBK_FILENAME", row.Cells.Item("FILENAME").FormattedValue)
                .AddWithValue("@VBK_N_PS", row.Cells.Item("N_PS").FormattedValue)
                .AddWithValue("@VBK_SIZE", row.Cells.Item("FILESIZE").FormattedValue)
                ' Value is used instead of FormattedValue so the Date type reaches SQL
                ' unformatted.
                .AddWithValue("@VBK_D_MAKE", row.Cells.Item("D_MAKE").Value)
                .AddWithValue("@VBK_D_LASTWRITE", row.Cells.Item("D_LASTWRITE").Value)
            End With

            ex = BCCAS.Security.Sql.ExecuteCommand(cmdVBK_Details)
            If ex.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
                BCCAS.Message.Error("Ошибка при добавлении сведений файла ВБК " & row.Cells.Item("FILENAME").FormattedValue & " в базу данных.", ex.Error, Me.Text)
                Return False
            ElseIf ex.ReturnValue <> 0 Then
                BCCAS.Message.Error("Ошибка при добавлении сведений файла ВБК " & row.Cells.Item("FILENAME").FormattedValue & " в базу данных.", Me.Text)
                Return False
            End If
        Next

        Return True

    End Function

    'УПОЛНОМОЧЕННОЕ ЛИЦО БАНКА ПОДГОТАВЛИВАЮЩЕЕ ОТЧЕТ
    Private Sub FillSignatures()

        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.UPOLNOMB_SELECT_181", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@PR_DFMVK_1216", "*")
            .AddWithValue("@BLOCK_STATUS", 0)
        End With


        Dim ex As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)

        ' On error, no DataSource is set, so the list stays empty but a name can still be typed.
        If ex.Status = BCCAS.Security.ExecuteCommandStatus.OK Then
            cmbFIO.DataSource = ex.DT
        Else : BCCAS.Message.Error("Ошибка чтения информации уполномоченных лиц Банка.", ex.Error, Me.Text)
        End If

        ' Binding a DataSource selects the first row, so the selection is cleared and the saved
        ' name from the ini file is shown instead.
        cmbFIO.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' This also fires while typing. Text not matched to a list row clears the position and phone.
    ''' </summary>
    Private Sub cmbFIO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIO.TextChanged
        ' ввод в поле ввода текстового значения из строки выпадающего списка или ввод с клавиатуры
        If cmbFIO.Text.Length = 0 Then
            cmbFIO.SelectedIndex = -1
            tbTELEFON.Text = ""
            tbDOLGNOST.Text = ""
        ElseIf (cmbFIO.SelectedItem Is Nothing) Then
            tbTELEFON.Text = ""
            tbDOLGNOST.Text = ""
        Else
            ' Items are DataRowView rows of the bound table, which must have TEL and DOL columns.
            tbTELEFON.Text = DirectCast(cmbFIO.SelectedItem, DataRowView).Item("TEL").ToString()
            tbDOLGNOST.Text = DirectCast(cmbFIO.SelectedItem, DataRowView).Item("DOL").ToString()
        End If
    End Sub

    ''' <summary>
    ''' This fires only on a user pick from the list, not on programmatic changes.
    ''' </summary>
    Private Sub cmbFIO_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIO.SelectionChangeCommitted
        ' выбор элемента из выпадающего списка
        If (cmbFIO.SelectedItem Is Nothing) Then
            tbTELEFON.Text = ""
            tbDOLGNOST.Text = ""
        Else
            tbTELEFON.Text = DirectCast(cmbFIO.SelectedItem, DataRowView).Item("TEL").ToString()
            tbDOLGNOST.Text = DirectCast(cmbFIO.SelectedItem, DataRowView).Item("DOL").ToString()
        End If
    End Sub

End Class

' Lists a bank's client accounts opened outside Russia and, for the rows the user chooses, writes
' one text request file per account for the tax service (ФНС). The grid is filled through the
' stored procedure ZARUBEZH_SCHET_SELECT_211PR, filtered by client and by whether a message was
' already made. Generating runs in a fixed order: check validates the sender fields and the chosen
' rows, FillFullPathToZapros picks the target folder, and MakeTxtFilesZapros then handles each
' row. For each row, ES_INSERT registers the message and gets back its number and file name,
' MakeTxtFileZapros builds the "code:value" text, and ES_DELETE removes the record again if the
' file cannot be written. DS_Residents and DS_FIO hold the rows behind the two combo boxes and are
' looked up by list position.
Imports System.IO
Imports System.Text.RegularExpressions
Imports BCCAS

Public Class Frm211PR

    ''' <summary>
    ''' Rows behind cmbResidents, offset by one because cmbResidents starts with the "&lt; все &gt;"
    ''' item, so list index n maps to table row n-1.
    ''' </summary>
    Private DS_Residents As New DataSet
    ''' <summary>
    ''' Sender rows behind cmbFIO; cmbFIO_SelectedIndexChanged reads TEL and DOL from the row at the
    ''' same index as the selected item.
    ''' </summary>
    Private DS_FIO As New DataSet

    Private Sub Frm211PR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The bank's BIK, INN and KPP all go into the file name and the request header, so the
        ' form closes at once if any of them is empty.
        If Current.Bank.BIK.Length = 0 Or Current.Bank.INN.Length = 0 Or Current.Bank.KPP.Length = 0 Then
            Message.Information("Для формирования ЭС в ФНС России у Банка должны быть заполнены следующие реквизиты:" & vbNewLine & "БИК, ИНН, КПП.", "Заполните через приложение ""Администратор пользователей"" недостающие реквизиты.", Me.Text)
            Me.Close()
            Exit Sub
        End If
        TbFilePath.Text = gPathToFNS211PR
        ' A missing stored folder only draws a warning here; check blocks generation later if the
        ' folder still does not exist.
        If gPathToFNS211PR.Trim.Length > 0 AndAlso Not Directory.Exists(gPathToFNS211PR) Then
            Message.Warning("Указан не существующий путь к каталогу с электронными сообщениями.", Me.Text)
        End If
        VK.ReadUpolnomB(cmbFIO, Me.DS_FIO, "FIO", "PR_211")
        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        Me.DS_Residents.Clear()
        ' When Read_Residents returns anything other than 0, the list is emptied, including "< все
        ' >". SelectedIndex then stays -1, and ReadZarubezhSchet sends a NULL client, which is the
        ' same as "all".
        If VK.Read_Residents(cmbResidents, Me.DS_Residents, True, -1) = 0 Then
            cmbResidents.SelectedIndex = 0
        Else
            cmbResidents.Items.Clear()
        End If
        ' The position of these four items is what ReadZarubezhSchet and
        ' cmbES_SelectedIndexChanged check, so adding or reordering items changes the filter
        ' values sent.
        cmbES.Items.Clear()
        cmbES.Items.Add("Счета, по которым рекомендуется сформировать ЭС")
        cmbES.Items.Add("Счета, по которым не формировались ЭС")
        cmbES.Items.Add("Счета, по которым формировались ЭС")
        cmbES.Items.Add("Все счета")
        cmbES.SelectedIndex = 0
        btnMakeZapros.Enabled = False
        ' The first load passes False so an empty result gives no message box; the generate button
        ' stays disabled until FillGrid finds rows.
        FillGrid(False)
        Me.cmbResidents.Focus()
        SetLabelsBold(Me)
    End Sub

    Private Sub btnFindResident_Click(sender As Object, e As EventArgs) Handles btnFindResident.Click
        ELSANOR.REFRESH.FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        ' The filter, file and sender groups are locked while the query runs so the selection
        ' cannot change mid-read.
        GbFile.Enabled = False : GbUslOtbora.Enabled = False : GbOtpravitel.Enabled = False
        btnMakeZapros.Enabled = False
        Me.LbCount.Text = ""
        Me.LbToolBar.Text = ""
        FillGrid()
        GbFile.Enabled = True : GbUslOtbora.Enabled = True : GbOtpravitel.Enabled = True
    End Sub

    ''' <summary>
    ''' Reloads the grid from ReadZarubezhSchet. The generate button is enabled only when the grid
    ''' has a current row, and the counter and client-name labels are kept in step with that row.
    ''' </summary>
    Private Sub FillGrid(Optional ShowMsg As Boolean = True)
        Dim DT As New DataTable
        Call ReadZarubezhSchet(DT)
        Me.gridDoc.UpdateDataSource(DT)
        If Me.gridDoc.CurrentRow Is Nothing Then
            Me.LbCount.Text = "0"
            Me.LbToolBar.Text = ""
            btnMakeZapros.Enabled = False
            If ShowMsg Then Message.Information("По заданным условиям отбора данных не найдено.", Me.Text)
        Else
            ' Shows position over total, e.g. current row index 2 of 10 rows gives "3 / 10".
            Me.LbCount.Text = (Me.gridDoc.CurrentRow.Index + 1).ToString & " / " & Me.gridDoc.RowCount.ToString
            Me.LbToolBar.Text = Me.gridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString
            btnMakeZapros.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Turns the filter controls into parameters and fills DT. The string "NULL" marks "no filter"
    ''' and is sent as DBNull, never as text. If the query fails, an error is shown and DT stays
    ''' empty, so FillGrid then reports no data.
    ''' </summary>
    Private Sub ReadZarubezhSchet(ByRef DT As DataTable)
        Dim sResident_id As String = "NULL", sIS_ES As String = "NULL", sFNS_Result As String = "NULL"
        ' Index 0 is "< все >" and sends NULL; index 1 and up read RESIDENT_ID from table row
        ' index-1.
        If Me.cmbResidents.SelectedIndex > 0 Then sResident_id = Me.DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim
        ' IS_ES values by list position: 0 → "2", 1 → "0", 2 → "1". Position 3 ("Все счета")
        ' leaves IS_ES as NULL, so no status filter is applied.
        If Me.cmbES.SelectedIndex = 0 Then '1. Счета, по которым рекомендуется сформировать ЭС
            sIS_ES = "2"
        ElseIf Me.cmbES.SelectedIndex = 1 Then '2. Счета, по которым не формировались ЭС
            sIS_ES = "0"
        ElseIf Me.cmbES.SelectedIndex = 2 Then '3. Счета, по которым формировались ЭС
            sIS_ES = "1"
            ' FNS_RESULT is set only for position 2, the only case where gbFNSResult is enabled.
            ' If none of the three radio buttons is checked, it stays NULL.
            If rbErr.Checked Then sFNS_Result = "0"
            If rbSpr.Checked Then sFNS_Result = "1"
            If rbWait.Checked Then sFNS_Result = "2"
        End If
        Try
            ' The procedure's arguments are passed as bound parameters rather than joined into the
            ' SQL text.
            Dim DA As New SqlClient.SqlDataAdapter("EXECUTE ZARUBEZH_SCHET_SELECT_211PR " & _
                                              " @BANK_ID      = @BANK_ID" & _
                                                              ", @RESIDENT_ID  = @RESIDENT_ID" & _
                                                              ", @NSET         = @NSET" & _
                                                              ", @IS_ES        = @IS_ES" & _
                                                              ", @FNS_RESULT   = @FNS_RESULT", gConString)
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            DA.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", If(sResident_id = "NULL", CObj(DBNull.Value), sResident_id))
            DA.SelectCommand.Parameters.AddWithValue("@NSET", gUserNSet)
            DA.SelectCommand.Parameters.AddWithValue("@IS_ES", If(sIS_ES = "NULL", CObj(DBNull.Value), sIS_ES))
            DA.SelectCommand.Parameters.AddWithValue("@FNS_RESULT", If(sFNS_Result = "NULL", CObj(DBNull.Value), sFNS_Result))
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DT)
        Catch ex As Exception
            MsgError("Ошибка при чтении счетов Клиента Банка, открытых за пределами РФ." & vbNewLine & ex.Message.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    Private Sub gridDoc_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridDoc.CurrentCellChanged
        If Me.gridDoc.CurrentRow Is Nothing Then
            Me.LbCount.Text = "0"
            Me.LbToolBar.Text = ""
            Exit Sub
        End If
        Me.LbCount.Text = (Me.gridDoc.CurrentRow.Index + 1).ToString & " / " & Me.gridDoc.RowCount.ToString
        Me.LbToolBar.Text = Me.gridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        If cmbResidents.Items.Count > 0 Then cmbResidents.SelectedIndex = 0
        cmbES.SelectedIndex = 0
        FillGrid(False)
    End Sub

    ''' <summary>
    ''' Works in two passes over the chosen rows and returns False if generation must stop. The
    ''' first pass drops rows that lack required personal data, after asking the user whether to go
    ''' on. The second pass rejects the whole batch when a bank name or SWIFT code is malformed.
    ''' </summary>
    Private Function CheckChosenRows() As Boolean
        Dim DicResinDelete As New Dictionary(Of Integer, String)
        For Each row As DataGridViewRow In gridDoc.ChosenRows
            ' Only clients with an empty or 12-character INN are checked here, because
            ' MakeTxtFileZapros writes the ФИОНП/ДатаРожд/СерНомУдЛ/ДатаУдЛ block only for them. A
            ' 10-character INN skips this check.
            If row.Cells("RES_INN").FormattedValue.ToString.Length = 0 Or row.Cells("RES_INN").FormattedValue.ToString.Length = 12 Then
                If row.Cells("RES_FIO_F").FormattedValue.ToString.Length = 0 Or
                   row.Cells("RES_FIO_I").FormattedValue.ToString.Length = 0 Or
                   row.Cells("RES_D_ROGD").FormattedValue.ToString.Length = 0 Or
                   row.Cells("RES_ID_DOC").FormattedValue.ToString.Length = 0 Or
                   row.Cells("RES_ID_DATE").FormattedValue.ToString.Length = 0 Then
                    ' Keyed by RESIDENT_ID so a client with several accounts is listed once in the
                    ' message, while every one of its rows is unchosen.
                    If Not DicResinDelete.ContainsKey(CInt(row.Cells("RESIDENT_ID").FormattedValue)) Then
                        DicResinDelete.Add(CInt(row.Cells("RESIDENT_ID").FormattedValue), row.Cells("NAMER").FormattedValue.ToString)
                    End If
                    gridDoc.ChooseRow(row.Index, False)
                End If
            End If
        Next
        If DicResinDelete.Count > 0 Then
            If Message.Question("Невозможно сформировать сообщения для счетов, открытых следующими Клиентами:" & vbNewLine & vbNewLine &
                                String.Join(vbNewLine, DicResinDelete.Values) & vbNewLine & vbNewLine &
                                "Согласно формату запроса Банка (Приказ ФНС России) для Клиентов, в информации которых реквизит ИНН не указан, либо длина реквизита составляет 12 символов, обязательными для заполнения являются поля, указанные в разделе ""2. Личные данные и документы"" на форме ввода и коррекции информации Клиента Банка (группы полей ""Личная информация"" и ""Документ, удостоверяющий личность"").",
                                "Продолжить формирование сообщений для других Клиентов?", Me.Text, True) <> Windows.Forms.DialogResult.Yes Then
                Return False
            End If
        End If

        Dim RuError As Boolean = False, NronLatinError As Boolean = False
        Dim StrINN As String = ""
        ' This pass runs over the rows still chosen after the first pass, so rows dropped there
        ' are not checked again.
        For Each row As DataGridViewRow In gridDoc.ChosenRows
            If System.Text.RegularExpressions.Regex.IsMatch(CStr(row.Cells("NAMEB").FormattedValue), "[\p{IsCyrillic}]", RegexOptions.IgnoreCase) Then RuError = True
            StrINN = CStr(row.Cells("SWIFT").FormattedValue)
            ' An empty SWIFT is allowed. Otherwise the code must be six capital Latin letters plus
            ' two capital letters or digits, with an optional further three. For example,
            ' "ABCDEF12" and "ABCDEF12XXX" pass, but "abcdef12" and "ABCDEF1" do not.
            If StrINN <> "" AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(StrINN, "^[A-Z]{6}[0-9A-Z]{2}([0-9A-Z]{3})?$") Then NronLatinError = True
        Next
        ' Both problems are reported together in one message, and nothing is generated until the
        ' rows are corrected.
        If RuError Or NronLatinError Then
            Message.Information(String.Format("Выявлены некорректные данные в информации счетов:{0}{1}{2}", vbNewLine,
                                              If(RuError, vbNewLine + " - в наименовании банка-нерезидента присутствуют недопустимые символы (кириллица);", ""),
                                              If(NronLatinError, vbNewLine + " - некорректное значение кода СВИФТ;", "")), Me.Text)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Validates in order and stops at the first failure, focusing the control concerned. The
    ''' sender limits are 60 characters for the surname, 100 for the position and 20 for the phone.
    ''' </summary>
    Private Function check() As Boolean
        check = False
        If TbFilePath.Text.Trim.Length = 0 Then
            Message.Information("Отсутствует Путь к каталогу с электронными сообщениями.", Me.Text) : BtnFolderBrowser.Focus() : check = False : Exit Function
        ElseIf Not Directory.Exists(TbFilePath.Text.Trim) Then
            Message.Information("Указан не существующий путь к каталогу с электронными сообщениями.", Me.Text) : TbFilePath.Focus() : check = False : Exit Function
        ElseIf chkNewDirectory.Checked AndAlso tbNewDirectory.Text.Trim.Length = 0 Then
            Message.Information("Не указано наименование нового каталога.", Me.Text) : tbNewDirectory.Focus() : check = False : Exit Function
        ElseIf cmbFIO.Text.Trim.Length = 0 Then
            Message.Information("Не указана фамилия отправителя.", Me.Text) : cmbFIO.Focus() : check = False : Exit Function
        ElseIf cmbFIO.Text.Trim.Length > 60 Then
            Message.Information("Фамилия отправителя не должна превышать 60 символов.", Me.Text) : cmbFIO.Focus() : check = False : Exit Function
        ElseIf tbDolzh.Text.Trim.Length = 0 Then
            Message.Information("Не указана должность отправителя.", Me.Text) : tbDolzh.Focus() : check = False : Exit Function
        ElseIf tbDolzh.Text.Trim.Length > 100 Then
            Message.Information("Должность отправителя не должна превышать 100 символов.", Me.Text) : tbDolzh.Focus() : check = False : Exit Function
        ElseIf tbTelefon.Text.Trim.Length = 0 Then
            Message.Information("Не указан телефон отправителя.", Me.Text) : tbTelefon.Focus() : check = False : Exit Function
        ElseIf tbTelefon.Text.Trim.Length > 20 Then
            Message.Information("Телефон отправителя не должен превышать 20 символов.", Me.Text) : tbTelefon.Focus() : check = False : Exit Function

        ElseIf Not CheckChosenRows() Then
            Return False
        ElseIf gridDoc.ChosenRowCount = 0 Then
            Message.Information("В списке не выбран ни один счет.", Me.Text) : check = False : Exit Function
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Returns the base folder, or the base folder plus the new subfolder when that option is on,
    ''' and creates the subfolder if needed. check has already confirmed the base folder exists.
    ''' </summary>
    Private Function FillFullPathToZapros() As String
        FillFullPathToZapros = ""
        FillFullPathToZapros = TbFilePath.Text.Trim
        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length > 0 Then
            FillFullPathToZapros = FillFullPathToZapros & "\" & tbNewDirectory.Text.Trim
            If Not Directory.Exists(FillFullPathToZapros) Then
                System.IO.Directory.CreateDirectory(FillFullPathToZapros)
            End If
        End If

    End Function

    Private Sub btnMakeZapros_Click(sender As Object, e As EventArgs) Handles btnMakeZapros.Click
        Dim sFullPathToZapros As String = ""
        ' Nothing is written to disk or the database unless every check passes.
        If Not check() Then Exit Sub
        sFullPathToZapros = FillFullPathToZapros()

        ' The form stays locked during the whole batch so the chosen rows and sender fields cannot
        ' change while files are written. It is unlocked whether or not the batch succeeded.
        SetFormDisabled()
        If MakeTxtFilesZapros(sFullPathToZapros) Then
            Message.Information("Сформированы электронные сообщения по выбранным из списка счетам и записаны в каталог:" & vbNewLine & sFullPathToZapros, "Внимание !" & vbNewLine & "Для дальнейшего формирования архивного файла электронные сообщения необходимо:" & vbNewLine & "1. Снабдить кодом аутентификации уполномоченного банка;" & vbNewLine & "2. Зашифровать с использованием ключа шифрования.", Me.Text)
            ' The grid is reloaded so the rows just processed move between the "made / not made"
            ' filters.
            FillGrid(False)
        End If
        SetFormEnabled()

        ' The chosen folder is saved as the default only when no default was stored yet; an
        ' existing default is never overwritten here.
        If gPathToFNS211PR.Trim.Length = 0 Then
            gPathToFNS211PR = TbFilePath.Text.Trim
            VK.SetPath(False, "PathToFNS211PR", TbFilePath.Text.Trim)
        End If

    End Sub

    Private Sub BtnFolderBrowser_Click(sender As Object, e As EventArgs) Handles BtnFolderBrowser.Click
        Dim fullcatalog As String = Me.TbFilePath.Text.Trim
        If fullcatalog.Length > 0 Then
            ' A trailing backslash is removed before Dir checks the folder, e.g. "C:\Out\" becomes
            ' "C:\Out".
            If fullcatalog.Substring(fullcatalog.Length - 1, 1) = "\" Then fullcatalog = fullcatalog.Substring(0, fullcatalog.Length - 1)
            Try
                ' Any error from Dir is ignored, and the dialog then just opens without a preset
                ' folder.
                If Dir(fullcatalog, FileAttribute.Directory).Trim.Length <> 0 Then fbdSelectCatalogForZapros.SelectedPath = fullcatalog
            Catch ex As Exception
            End Try
        End If
        If fbdSelectCatalogForZapros.ShowDialog() = Windows.Forms.DialogResult.OK Then TbFilePath.Text = fbdSelectCatalogForZapros.SelectedPath
        fbdSelectCatalogForZapros.Dispose()
    End Sub

    Private Sub chkNewDirectory_CheckedChanged(sender As Object, e As EventArgs) Handles chkNewDirectory.CheckedChanged
        tbNewDirectory.Enabled = chkNewDirectory.Checked
        ' Turning the option on with an empty name fills in today's date as "dd.MM.yyyy"; turning
        ' it off clears the name, so FillFullPathToZapros then uses the base folder alone.
        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length = 0 Then tbNewDirectory.Text = Format(DateTime.Now, "dd.MM.yyyy")
        If Not chkNewDirectory.Checked Then tbNewDirectory.Text = ""
    End Sub

    ''' <summary>
    ''' Locks every group and button. SetFormEnabled reverses exactly this set, so the two must be
    ''' kept in step.
    ''' </summary>
    Private Sub SetFormDisabled()
        GbFile.Enabled = False
        GbUslOtbora.Enabled = False
        GbContent.Enabled = False
        Me.GbOtpravitel.Enabled = False
        btnMakeZapros.Enabled = False
        btnJournal.Enabled = False
        btnClose.Enabled = False
        btnMakeARJ.Enabled = False
    End Sub

    Private Sub SetFormEnabled()
        GbFile.Enabled = True
        GbUslOtbora.Enabled = True
        GbContent.Enabled = True
        Me.GbOtpravitel.Enabled = True
        btnMakeZapros.Enabled = True
        btnJournal.Enabled = True
        btnClose.Enabled = True
        btnMakeARJ.Enabled = True
    End Sub

    ''' <summary>
    ''' Processes each chosen grid row in turn. If a database insert fails, that row is skipped
    ''' after ES_INSERT's own message and the loop goes on. If writing a file fails, the new record
    ''' is deleted and the loop stops with False, while files already written stay on disk.
    ''' </summary>
    Private Function MakeTxtFilesZapros(sFullPathToZapros As String) As Boolean
        Cursor.Current = Cursors.WaitCursor
        ' One timestamp serves the whole batch, so every file shares the same date in its name,
        ' ИдФайл, ДатаЗапр and year.
        Dim DTn1 As Date = DateTime.Now
        Dim strZapros As String = "", FileName As String = ""
        Dim ES_ID As Integer = 0, NoForDay As Integer = 0
        Dim OldCaptionToolBar As String = Me.LbToolBar.Text, i As Integer = 0
        For Each RowNo As Integer In Me.gridDoc.ChosenRowsIndex
            i = i + 1
            ' The name starts from a prefix that uses seven BIK characters from the third on, so
            ' BIK needs at least nine characters. ES_INSERT receives it by reference and replaces
            ' it with the name returned by the database.
            FileName = "ZAV1" & Current.Bank.BIK.Substring(2, 7) & "_9965" & Format(DTn1, "yyyyMMdd") & "_"

            If ES_INSERT(Me.gridDoc.Rows(RowNo), DTn1, FileName, sFullPathToZapros, NoForDay, ES_ID) Then
                ' The sequence number and ES_ID used in the text come from the insert just done,
                ' which is why the text is built only after ES_INSERT succeeds.
                strZapros = MakeTxtFileZapros(Me.gridDoc.Rows(RowNo), DTn1, NoForDay, ES_ID)
                Try
                    ' WriteAllText replaces any existing file of the same name, using code page
                    ' 866.
                    File.WriteAllText(sFullPathToZapros & "\" & FileName, strZapros, System.Text.Encoding.GetEncoding(866)) 'creates the file, writes the text, and closes the file
                Catch ex As Exception
                    Message.Error("Ошибка при создании файла запроса на файловой системе.", "")
                    ' Rolls back the database record for the file that failed, so it is not left
                    ' marked as generated.
                    Call ES_DELETE(ES_ID, Format(DTn1, "yyyy"))
                    Cursor.Current = Cursors.Default
                    Return False
                End Try
            End If
            Me.LbToolBar.Text = "Обработан " & i.ToString & " из " & Me.gridDoc.ChosenRowCount.ToString & " выбранных счетов"
            ' Lets the progress label repaint between rows during the long loop.
            Application.DoEvents()
        Next
        Me.LbToolBar.Text = OldCaptionToolBar
        Cursor.Current = Cursors.Default
        Return True
    End Function

    ''' <summary>
    ''' Calls PR211_INSERT and, when it returns 0, passes back the new ES_ID, the file name with
    ''' ".txt" added, and the message's number for the day. A non-zero return or a failed call shows
    ''' a message and gives False, leaving the ByRef values as they were.
    ''' </summary>
    Private Function ES_INSERT(row As DataGridViewRow, DateCreate As Date,
                           ByRef FileName As String, FilePath As String,
                           ByRef NoForDay As Integer, ByRef ES_ID As Integer) As Boolean
        Dim command As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PR211_INSERT", CommandType.StoredProcedure)
        command.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        command.Parameters.AddWithValue("@ES_YEAR", Format(DateCreate, "yyyy"))
        command.Parameters.AddWithValue("@RESIDENT_ID", CInt(row.Cells("RESIDENT_ID").Value))
        command.Parameters.AddWithValue("@SCHET_ID", CInt(row.Cells("SCHET_ID").Value))
        command.Parameters.AddWithValue("@FILENAME", FileName)
        command.Parameters.AddWithValue("@ES_PATH", FilePath)
        command.Parameters.AddWithValue("@ES_D_CREATE", DateCreate)
        command.Parameters.Add("@ES_ID", SqlDbType.Int).Direction = ParameterDirection.Output
        command.Parameters.Add("@ERROR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
        command.Parameters.Add("@ES_FILENAME", SqlDbType.VarChar, 300).Direction = ParameterDirection.Output
        command.Parameters.Add("@ES_NO_FOR_DAY", SqlDbType.Int).Direction = ParameterDirection.Output
        Dim info As Security.ExecuteInfo = Security.Sql.ExecuteCommand(command)
        If info.Status = Security.ExecuteCommandStatus.OK Then
            If info.ReturnValue = 0 Then
                ES_ID = command.Parameters("@ES_ID").Value
                FileName = command.Parameters("@ES_FILENAME").Value & ".txt"
                NoForDay = command.Parameters("@ES_NO_FOR_DAY").Value
            Else
                Message.Warning("Произошла ошибка при добавлении информации об ЭС в базу данных.", command.Parameters("@ERROR_MSG").Value, Me.Text)
                Return False
            End If
        Else
            Message.Error("Произошла ошибка при выполнении хранимой процедуры добавления информации об ЭС.", info.Error, Me.Text)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Removes a message record by bank, year and ES_ID; the year must be the same "yyyy" string
    ''' used by ES_INSERT.
    ''' </summary>
    Private Function ES_DELETE(ES_ID As Integer, year As String) As Boolean
        Dim command As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PR211_DELETE", CommandType.StoredProcedure)
        command.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        command.Parameters.AddWithValue("@ES_YEAR", year)
        command.Parameters.AddWithValue("@ES_ID", ES_ID)

        Dim info As Security.ExecuteInfo = Security.Sql.ExecuteCommand(command)
        If info.Status = Security.ExecuteCommandStatus.OK Then
            If info.ReturnValue = 0 Then
            Else
                Message.Warning("Ошибка при удалении информации об ЭС.", Me.Text)
                Return False
            End If
        Else
            Message.Error("Произошла ошибка при выполнении хранимой процедуры удаления информации об ЭС.", info.Error, Me.Text)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Builds the request text. It has a header block ended by "###" and "@@@", then one document
    ''' block ended by "###", "@@@" and "===". Which client fields are written depends on the length
    ''' of the client's INN.
    ''' </summary>
    Private Function MakeTxtFileZapros(row As DataGridViewRow, DateCreate As Date,
                                       iNoForDay As Integer, iES_ID As Integer) As String
        Dim strZapros As String = ""
        Dim sNoForDay As String = iNoForDay.ToString

        ' Left-pads the day number with zeros to six digits, e.g. 42 becomes "000042".
        While sNoForDay.Length <> 6 'Формируем 6ти символьный номер запроса        
            sNoForDay = "0" & sNoForDay
        End While

        ' ИдФайл is the bank INN, "**", the KPP, the date as yyyyMMdd and the six-digit number.
        ' ИдДок below adds "000001", since each file holds a single document (КолДок = 1).
        Dim sIdFail As String = Current.Bank.INN & "**" & Current.Bank.KPP & Format(DateCreate, "yyyyMMdd") & sNoForDay
        AddRekvizit(strZapros, "ИдФайл", sIdFail)
        AddRekvizit(strZapros, "ТипИнф", "ЗАПРОСБАНКА")
        AddRekvizit(strZapros, "ВерсПрог", Current.ProductName)
        AddRekvizit(strZapros, "ТелОтпр", Me.tbTelefon.Text.Trim)
        AddRekvizit(strZapros, "ДолжнОтпр", Me.tbDolzh.Text.Trim)
        AddRekvizit(strZapros, "ФамОтпр", Me.cmbFIO.Text.Trim)
        AddRekvizit(strZapros, "КолДок", "1")
        AddRekvizit(strZapros, "ВерсФорм", "2.00")
        AddEndOfSymbols(strZapros, 1)
        AddEndOfSymbols(strZapros, 2)

        AddRekvizit(strZapros, "ИдДок", sIdFail & "000001")
        AddRekvizit(strZapros, "НомЗапр", Format(DateCreate, "yyyy") & "_" & iES_ID.ToString)
        AddRekvizit(strZapros, "ДатаЗапр", Format(DateCreate, "dd.MM.yyyy"))

        ' REGNB is read as two four-character parts at positions 0–3 and 5–8, so it needs at least
        ' nine characters. Leading zeros are removed from each, e.g. "0123" becomes "123".
        Dim sRegNumKO As String = Current.Bank.REGNB.Substring(0, 4)
        While sRegNumKO.Length > 0 AndAlso sRegNumKO.Substring(0, 1) = "0"
            sRegNumKO = sRegNumKO.Substring(1, sRegNumKO.Length - 1)
        End While
        AddRekvizit(strZapros, "РегНомКО", sRegNumKO) 'Регистрационный номер кредитной организации     REGNB
        Dim sNomF As String = Current.Bank.REGNB.Substring(5, 4)
        While sNomF.Length > 0 AndAlso sNomF.Substring(0, 1) = "0"
            sNomF = sNomF.Substring(1, sNomF.Length - 1)
        End While
        ' A branch part of all zeros becomes empty after stripping, and НомФ is then left out.
        If sNomF.Length <> 0 Then AddRekvizit(strZapros, "НомФ", sNomF) 'Номер филиала
        AddRekvizit(strZapros, "БИК", Current.Bank.BIK) 'Код подразделения Банка России Ф.6
        AddRekvizit(strZapros, "ИННКО", Current.Bank.INN) 'Идентификационный номер налогоплательщика кредитной организации - ФНС 
        AddRekvizit(strZapros, "КППКО", Current.Bank.KPP) 'Код причины постановки на учет кредитной организации - ФНС
        ' Uses the trade name first, then the short name, and the full name only when both are
        ' empty.
        If Current.Bank.TradeName.Length > 0 Then
            AddRekvizit(strZapros, "НаимКО", Current.Bank.TradeName) 'Полное наименование кредитной организации    FULL_NAME
        Else
            AddRekvizit(strZapros, "НаимКО", IIf(Current.Bank.ShortName.Length > 0, Current.Bank.ShortName, Current.Bank.FullName)) 'Размер не должен превышать 255 знаков
        End If

        ' Any non-empty INN is written. A 10-character INN also adds ОГРННП and НаимНП; a
        ' 12-character or empty INN adds the personal block instead. Any other length gets neither
        ' block.
        If row.Cells("RES_INN").FormattedValue.ToString.Trim.Length <> 0 Then

            AddRekvizit(strZapros, "ИНННП", row.Cells("RES_INN").FormattedValue) 'Идентификационный номер налогоплательщика нерезидента - Клиент     INN
        End If
        If row.Cells("RES_INN").FormattedValue.ToString.Trim.Length = 10 Then
            AddRekvizit(strZapros, "ОГРННП", row.Cells("RES_OGRN").FormattedValue) 'Основной государственный регистрационный номер нерезидента - Клиент    OGRN
            AddRekvizit(strZapros, "НаимНП", row.Cells("NAMER").FormattedValue) 'Полное наименование нерезидента - клиент    FULL_NAME
        End If

        If row.Cells("RES_INN").FormattedValue.ToString.Trim.Length = 12 Or row.Cells("RES_INN").FormattedValue.ToString.Trim.Length = 0 Then
            ' The name parts are joined with commas, so commas are stripped from the first name;
            ' the surname and patronymic are written as they are.
            AddRekvizit(strZapros, "ФИОНП", row.Cells("RES_FIO_F").FormattedValue & "," & row.Cells("RES_FIO_I").FormattedValue.ToString.Replace(",", "") & "," & row.Cells("RES_FIO_O").FormattedValue)
            AddRekvizit(strZapros, "ДатаРожд", row.Cells("RES_D_ROGD").FormattedValue)
            AddRekvizit(strZapros, "СерНомУдЛ", row.Cells("RES_ID_DOC").FormattedValue)
            AddRekvizit(strZapros, "ДатаУдЛ", row.Cells("RES_ID_DATE").FormattedValue)
        End If

        AddRekvizit(strZapros, "НомСч", row.Cells("N_SCHET").FormattedValue) 'Номер счета    N_SCHET
        ' An empty opening date is left out rather than written as a blank value.
        If row.Cells("D_OPEN").FormattedValue.ToString.Length <> 0 Then AddRekvizit(strZapros, "ДатаОткрСч", row.Cells("D_OPEN").FormattedValue) 'Дата открытия счета   D_OPEN
        AddRekvizit(strZapros, "КодОКСМ", row.Cells("KODS").FormattedValue) 'Код страны     KODS
        ' A SWIFT code marks the foreign bank as a financial organisation (ПрФинОрг 1). Otherwise
        ' ПрФинОрг is 2, and the registration number from HP_INFO is written if there is one.
        If row.Cells("SWIFT").FormattedValue.ToString.Length > 0 Then
            AddRekvizit(strZapros, "ПрФинОрг", "1") 'Признак финансовой организации
            Dim SWIFT As String = row.Cells("SWIFT").FormattedValue
            ' A final three-letter branch suffix matching either literal is cut off, e.g.
            ' "ABCDEF12XXX" becomes "ABCDEF12"; codes without it are written unchanged.
            If SWIFT.Length > 2 AndAlso (SWIFT.Substring(SWIFT.Length - 3, 3) = "XXX" Or SWIFT.Substring(SWIFT.Length - 3, 3) = "ХХХ") Then SWIFT = SWIFT.Substring(0, SWIFT.Length - 3)
            AddRekvizit(strZapros, "КОДИБ", SWIFT) 'Код иностранной организации    SWIFT
        Else
            AddRekvizit(strZapros, "ПрФинОрг", "2")
            If row.Cells("HP_INFO").FormattedValue.ToString.Length > 0 Then AddRekvizit(strZapros, "НомерНПИнГос", row.Cells("HP_INFO").FormattedValue) 'HP_INFO - Номер присвоенный в стране регистрации (номер НП)
        End If
        AddRekvizit(strZapros, "НаимИБ", row.Cells("NAMEB").FormattedValue) 'Наименование иностранного банка     NAMEB

        AddEndOfSymbols(strZapros, 1)
        AddEndOfSymbols(strZapros, 2)
        AddEndOfSymbols(strZapros, 3)

        Return strZapros
    End Function

    ''' <summary>
    ''' Appends one "code:value" line ended by vbNewLine. Cell values passed here are turned into
    ''' strings on the way in.
    ''' </summary>
    Private Sub AddRekvizit(ByRef strZapros As String, Rekv_Kod As String, Rekv_Value As String)
        strZapros = strZapros & Rekv_Kod & ":" & Rekv_Value & vbNewLine
    End Sub

    ''' <summary>
    ''' Writes the block markers: 1 is "###", 2 is "@@@" and 3 is "===". Any other number adds
    ''' nothing.
    ''' </summary>
    Private Sub AddEndOfSymbols(ByRef strZapros As String, TypeEndOff As Integer)
        Dim EndOfSymbols As String = ""
        Select Case TypeEndOff
            Case 1
                EndOfSymbols = "###"
            Case 2
                EndOfSymbols = "@@@"
            Case 3
                EndOfSymbols = "==="
            Case Else
                Exit Sub
        End Select
        If EndOfSymbols.Length > 0 Then strZapros = strZapros & EndOfSymbols & vbNewLine
    End Sub

    Private Sub tbNewDirectory_TextChanged(sender As Object, e As EventArgs) Handles tbNewDirectory.TextChanged
        ' Runs FiltrFileName on the subfolder name box each time its text changes.
        FiltrFileName(tbNewDirectory)
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control instead of being passed to the box. The same handler
    ''' is repeated for the other inputs below.
    ''' </summary>
    Private Sub tbTelefon_KeyDown(sender As Object, e As KeyEventArgs) Handles tbTelefon.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDolzh_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDolzh.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbResidents_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbFIO_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbFIO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Both fields are cleared first, so a name typed in rather than picked leaves the phone and
    ''' position blank. A NULL TEL or DOL also leaves its field blank.
    ''' </summary>
    Private Sub cmbFIO_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFIO.SelectedIndexChanged
        tbTelefon.Text = "" : tbDolzh.Text = ""
        If Me.cmbFIO.SelectedIndex >= 0 Then
            If Not IsDBNull(Me.DS_FIO.Tables(0).Rows(Me.cmbFIO.SelectedIndex)("TEL")) Then Me.tbTelefon.Text = Me.DS_FIO.Tables(0).Rows(Me.cmbFIO.SelectedIndex)("TEL").ToString.Trim
            If Not IsDBNull(Me.DS_FIO.Tables(0).Rows(Me.cmbFIO.SelectedIndex)("DOL")) Then Me.tbDolzh.Text = Me.DS_FIO.Tables(0).Rows(Me.cmbFIO.SelectedIndex)("DOL").ToString.Trim
        End If
    End Sub

    Private Sub btnMakeARJ_Click(sender As Object, e As EventArgs) Handles btnMakeARJ.Click
        Dim MyForm As New Frm211PR_ARJ
        MyForm.ShowDialog()
    End Sub

    Private Sub btnJournal_Click(sender As Object, e As EventArgs) Handles btnJournal.Click
        Dim MyForm As New Frm211PR_ARJ_JOURNAL
        MyForm.ShowDialog()
    End Sub

    Private Sub chkNewDirectory_KeyDown(sender As Object, e As KeyEventArgs) Handles chkNewDirectory.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The FNS result radio buttons are used only for the "formed" filter (position 2), so the
    ''' group is enabled only then.
    ''' </summary>
    Private Sub cmbES_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbES.SelectedIndexChanged
        If cmbES.SelectedIndex = 2 Then
            Me.gbFNSResult.Enabled = True
        Else
            gbFNSResult.Enabled = False
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class

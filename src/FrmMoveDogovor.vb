' Moves contracts selected in a grid from another branch of the Bank into the current one, and
' records each outcome in a text protocol file. The constructor admits only users whose network
' number is «000» and loads the other branches. Changing the branch reloads the group list, which
' in turn reloads the client list, and then refreshes the contract grid. The move button opens the
' protocol, calls the DOGOVOR_MOVE_TO_FILIAL procedure once per chosen row and closes the protocol
' with totals. The protocol writer, its row counter and the last file path are form fields shared
' by these steps, so StartWriteProtocol must run before any row is written and EndWriteProtocol
' must run last.
Imports BCCAS.Data
Imports System.Data.SqlClient
Imports BCCAS.Security
Imports BCCAS.Convert
Imports System.IO

Public Class FrmMoveDogovor

    'Форма доступна и исправна?
    Public IsAvailable As Boolean = False

    'Имя файла протокола последнего приёма
    Private pathFileprotocol As String = ""

    '-------------------------------------------------------------------------------------------------
    'Поток протокола
    '-------------------------------------------------------------------------------------------------
    Private swProtocol As System.IO.StreamWriter

    '-------------------------------------------------------------------------------------------------
    '№ п/п приема контракта (договора)
    '-------------------------------------------------------------------------------------------------
    Private Dogovor_NPP As Integer = 0


    ''' <summary>
    ''' IsAvailable stays False when either check below fails, so it signals whether the form
    ''' finished its setup; an early Exit Sub leaves the branch, group and client lists unloaded.
    ''' </summary>
    Public Sub New()

        ' Этот вызов является обязательным для конструктора форм Windows Form.
        InitializeComponent()

        ' Добавьте все инициализирующие действия после вызова InitializeComponent().
        If BCCAS.Current.User.NSet <> "000" Then
            BCCAS.Message.Warning("Загрузка информации из другого филиала Банка доступна только пользователям с сетевым номером «000» (без ограничения доступа к Клиентам Банка).", String.Empty)
            Exit Sub
        End If

        ' Binding the branch list and selecting its first item raise
        ' cmbFilial_SelectedIndexChanged, so groups, clients and contracts are loaded through that
        ' handler before the constructor continues.
        If Fill_Filials() = False Then
            Exit Sub
        End If

        ' Index 1 of the matching mode is the option that MoveDogovor sends as
        ' @USE_RESIDENTS_EQUALS_BY_INN_OGRN, so matching by INN and OGRN is the default way
        ' clients are paired between branches.
        cmbEqualResidents.SelectedIndex = 1

        IsAvailable = True

    End Sub

    '<summary>
    ' Заполнение combobox Филиалов Банка
    '</summary>
    Private Function Fill_Filials() As Boolean

        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.BANKS_SELECT", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)

        Dim info As ExecuteQueryInfo = Sql.ExecuteQuery(cmd)

        ' ExecuteQueryInfo.Status is treated as an error flag here: True means the query failed
        ' and info.Error carries the reason.
        If info.Status Then
            BCCAS.Message.Error("Ошибка чтения информации из таблицы BANKS.", info.Error, Me.Text)
            Return False
        End If

        ' The current bank is filtered out of the view because contracts are only moved from
        ' another branch into this one; for a current bank ID of 5 the filter reads "BANK_ID <>
        ' 5".
        info.DT.DefaultView.RowFilter = "BANK_ID <> " & BCCAS.Current.Bank.ID.ToString

        ' An empty view means the user can reach no branch other than the current one, so there is
        ' nothing to move from and the form stays unavailable.
        If info.DT.DefaultView.Count = 0 Then
            BCCAS.Message.Warning("Пользователь имеет доступ только к текущему Филиалу Банка (Банку).", Me.Text)
            Return False
        End If

        ' The combo box binds through the table's DefaultView, so the filter set above also
        ' decides which branches are offered.
        Me.cmbFilial.DataSource = info.DT

        Me.cmbFilial.SelectedIndex = 0

        Return True

    End Function

    '<summary>
    ' Заполнение combobox Группа клиентов Банка
    '</summary>
    Private Sub Fill_Groups()

        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.RESIDENTS_GROUP_SELECT", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", cmbFilial.SelectedValue)
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)

        Dim info As ExecuteQueryInfo = Sql.ExecuteQuery(cmd)

        ' AddAllElement is given the «< все >» label with GROUP_ID -1; the value -1 is what
        ' Fill_Residents and Fill_Dogovor test to leave out the @GROUP_ID parameter.
        FrmMovePS.AddAllElement(info.DT, "GROUP_NAME", "< все >", "GROUP_ID", -1)

        Me.cmbGroup.DataSource = info.DT
        ' Selecting index 0 raises cmbGroup_SelectedIndexChanged, which reloads the client list
        ' for the new branch and group.
        Me.cmbGroup.SelectedIndex = 0

        ' The error is reported only after the list has been bound and its first item selected.
        If info.Status Then
            BCCAS.Message.Error("Ошибка чтения информации из таблицы RESIDENTS_GROUP.", info.Error, Me.Text)
            Exit Sub
        End If

    End Sub

    '<summary>
    ' Заполнение combobox Клиенты банка
    '</summary>
    Private Sub Fill_Residents()

        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.RESIDENTS_SELECT", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", cmbFilial.SelectedValue)

        ' With «< все >» (value -1) selected, @GROUP_ID is not passed, so the call is not narrowed
        ' by group.
        If cmbGroup.SelectedValue <> -1 Then
            cmd.Parameters.AddWithValue("@GROUP_ID", cmbGroup.SelectedValue)
        End If

        ' @NSET is always sent as "000", matching the constructor's rule that only users with that
        ' network number may use this form.
        cmd.Parameters.AddWithValue("@NSET", "000")
        Dim info As ExecuteQueryInfo = Sql.ExecuteQuery(cmd)

        ' The same -1 convention marks «< все >» in the client list, and Fill_Dogovor uses it to
        ' skip @RESIDENT_ID.
        FrmMovePS.AddAllElement(info.DT, "NAMER", "< все >", "RESIDENT_ID", -1)

        Me.cmbResident.DataSource = info.DT
        Me.cmbResident.SelectedIndex = 0

        If info.Status Then
            BCCAS.Message.Error("Ошибка чтения информации из таблицы RESIDENTS.", info.Error, Me.Text)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Groups are filled first because Fill_Groups, through the group change handler, also reloads
    ''' clients, and Fill_Dogovor reads both the group and the client selection to build its filter.
    ''' </summary>
    Private Sub cmbFilial_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFilial.SelectedIndexChanged

        Fill_Groups()
        Fill_Dogovor()

    End Sub

    '<summary>
    ' Заполнение Клиентов банка и их контрактов (договоров) без пост. на учет
    '</summary>
    Private Sub Fill_Dogovor()
        ' Each filter control adds a parameter only when it holds a value, so with all filters
        ' cleared only @BANK_ID is sent.
        Me.Cursor = Cursors.WaitCursor

        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_SELECT_CURRENT_NO_PS_BY_BANK_ID", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", cmbFilial.SelectedValue)

        If cmbGroup.SelectedValue <> -1 Then
            cmd.Parameters.AddWithValue("@GROUP_ID", cmbGroup.SelectedValue)
        End If

        If cmbResident.SelectedValue <> -1 Then
            cmd.Parameters.AddWithValue("@RESIDENT_ID", cmbResident.SelectedValue)
        End If

        If tbD_DOPSOGL_FROM.Text <> "" Then
            ' Both date bounds are optional and are parsed with the day-first dd.MM.yyyy pattern
            ' before being sent.
            cmd.Parameters.AddWithValue("@D_DOPSOGL_FROM", BCCAS.Convert.Date.FromString(Me.tbD_DOPSOGL_FROM.Text, "dd.MM.yyyy"))
        End If

        If tbD_DOPSOGL_TO.Text <> "" Then
            cmd.Parameters.AddWithValue("@D_DOPSOGL_TO", BCCAS.Convert.Date.FromString(Me.tbD_DOPSOGL_TO.Text, "dd.MM.yyyy"))
        End If

        ' The checked box sends the application's current date, BCCAS.Current.Date, as @D_END_FROM
        ' rather than the machine clock.
        If cbD_END.Checked = True Then
            cmd.Parameters.AddWithValue("@D_END_FROM", BCCAS.Current.Date)
        End If

        Dim info As ExecuteQueryInfo = Sql.ExecuteQuery(cmd)

        ' The grid is refreshed even when the query failed, and the cursor is restored before any
        ' error message box appears.
        gvDogovor.UpdateDataSource(info.DT)

        Me.Cursor = Cursors.Default

        If info.Status Then
            BCCAS.Message.Error("Ошибка чтения информации из таблицы DOGOVOR.", info.Error, Me.Text)
            Exit Sub
        End If
    End Sub

    '<summary>
    ' Кнопка Перенести контракты (договора)
    '</summary>
    Private Sub bMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMove.Click

        ' Nothing is moved without a protocol directory, since each contract's outcome is written
        ' to a file there.
        If String.IsNullOrWhiteSpace(gPathProtokol) = True Then
            BCCAS.Message.Warning("Не указан путь к каталогу протоколов.", "Заполните раздел «Прочие каталоги для хранения и обработки информации» (пункт главного меню Файл => Настройка => Рабочие каталоги).", Me.Text)
            Exit Sub
        End If

        'Создаем каталог протоколов, если он еще не создан
        If (Not System.IO.Directory.Exists(gPathProtokol.Trim())) Then
            ' The trimmed path is created on demand; a failure here stops the move before any
            ' contract is touched.
            Try
                System.IO.Directory.CreateDirectory(gPathProtokol.Trim())
            Catch ex As Exception
                BCCAS.Message.Error("Не удалось создать каталог для протоколов.", "Корректно заполните раздел «Прочие каталоги для хранения и обработки информации» (пункт главного меню Файл => Настройка => Рабочие каталоги). ", ex, Me.Text)
                Exit Sub
            End Try
        End If

        '-------------------------------------------------------------
        Dim CountMove As Integer = gvDogovor.ChosenRowCount
        ' CountGood and CountBad feed both the final message and the totals that EndWriteProtocol
        ' writes into the protocol.
        Dim CountGood, CountBad As Integer
        '-------------------------------------------------------------

        CountGood = 0
        CountBad = 0
        Me.pgMoveDogovor.Maximum = CountMove
        Me.pgMoveDogovor.Minimum = 1
        Me.pgMoveDogovor.Step = 1
        Me.pgMoveDogovor.Value = 1

        ' The progress bar is made visible only after confirmation, so with no chosen rows its
        ' settings above have no visible effect.
        If CountMove = 0 Then
            BCCAS.Message.Warning("Не выбран ни один контракт (договор) для переноса.", Me.Text)
            Exit Sub
        End If

        'уточнение с пользователем
        If BCCAS.Message.Question(
            String.Format("Вы собираетесь перенести контракты (договора) из филиала Банка с номером «{1}» в количестве: {0}." & vbCrLf &
                          "Данная операция необратима.", CountMove, cmbFilial.SelectedItem.Item("REGNB")),
            "Перенести данные контракты (договоры) со всеми доп. соглашениями?", Me.Text, False) = System.Windows.Forms.DialogResult.No Then
            ' Declining the confirmation leaves data and files untouched, and no protocol file is
            ' created.
            Exit Sub
        End If

        Me.pgMoveDogovor.Visible = True
        Me.Cursor = Cursors.WaitCursor

        ' StartWriteProtocol leaves swProtocol as Nothing when the file cannot be opened, and that
        ' is the only signal checked here; the move stops before any contract is sent.
        StartWriteProtocol()      'Открыть протокол
        If Me.swProtocol Is Nothing Then
            Me.Cursor = Cursors.Default
            Me.pgMoveDogovor.Visible = False
            Exit Sub
        End If

        ' Rows come from ChosenRowsIndex, the same selection counted in CountMove, and their key
        ' cells are parsed as integers to identify the source contract for MoveDogovor.
        For Each IndexRow As Integer In gvDogovor.ChosenRowsIndex

            Dim BANK_ID As Integer = Integer.Parse(gvDogovor.Rows(IndexRow).Cells("BANK_ID").Value)
            Dim RESIDENT_ID As Integer = Integer.Parse(gvDogovor.Rows(IndexRow).Cells("RESIDENT_ID").Value)
            Dim DOG_ID As Integer = Integer.Parse(gvDogovor.Rows(IndexRow).Cells("DOG_ID").Value)

            ' MoveDogovor fills both strings ByRef; an empty client name after a success is
            ' written to the protocol as a newly created client, while the "-" set on failure is
            ' written as no new client.
            Dim ErrorMsg As String = ""
            Dim ExistsResidentNamer As String = ""

            'Перенос данных
            Dim IsMove As Boolean = MoveDogovor(BANK_ID, RESIDENT_ID, DOG_ID, ErrorMsg, ExistsResidentNamer)

            'Запись в протокол
            WriteDogovor_To_Protocol(gvDogovor.Rows(IndexRow).Cells("N_KONTR").FormattedValue,
                                 gvDogovor.Rows(IndexRow).Cells("D_KONTR").FormattedValue,
                                 IsMove,
                                 String.IsNullOrEmpty(ExistsResidentNamer),
                                 ErrorMsg.Replace(vbCrLf, " "))

            ' A failed contract does not stop the loop; each chosen row is attempted once and
            ' counted in exactly one of the two totals.
            If IsMove = True Then
                CountGood = CountGood + 1
            Else
                CountBad = CountBad + 1
            End If

            Me.pgMoveDogovor.PerformStep()

        Next

        ' The main window's contract list is refreshed through MDI.EditDocument only when at least
        ' one contract was moved.
        If CountGood > 0 Then
            'Обновляем информацию в главной форме
            MDI.EditDocument(MDI.MDIForm.Dogovor)
        End If

        'Закрыть файл протокола
        EndWriteProtocol(CountGood, CountBad)

        ' Once a protocol has been written, the button that opens the file named in
        ' pathFileprotocol becomes visible.
        Me.btnOpenProtocol.Visible = True

        Me.Cursor = Cursors.Default

        BCCAS.Message.Information("Успешно принято контрактов (договоров) : " & CountGood.ToString & vbCrLf & "Отклонено контрактов (договоров) : " & CountBad.ToString,
                                  "Подробная информация находится в файле протокола приёма контрактов (договоров) на обслуживание.", Me.Text)
        Me.pgMoveDogovor.Visible = False
    End Sub

    '<summary>
    ' Перенос договора
    ' функция возвращает результат переноса
    '</summary>
    Private Function MoveDogovor(ByVal BANK_ID As Integer,
                             ByVal RESIDENT_ID As Integer,
                             ByVal DOG_ID As Integer,
                             ByRef ErrorMsg As String,
                             ByRef ExistsResidentNamer As String) As Boolean

        ' The command is built directly rather than through NewSqlCommand so it can use
        ' gCommandTimeout and the gConString connection, which is opened and closed around this
        ' single call.
        Dim sqlMove As New SqlCommand("DOGOVOR_MOVE_TO_FILIAL")

        sqlMove.CommandType = Data.CommandType.StoredProcedure
        sqlMove.CommandTimeout = gCommandTimeout
        sqlMove.Connection = gConString

        ' The source is identified by branch, client and contract IDs, and the target branch is
        ' always the application's current bank, gBANK_ID.
        sqlMove.Parameters.AddWithValue("@BANK_ID_FROM", BANK_ID)
        sqlMove.Parameters.AddWithValue("@RESIDENT_ID_FROM", RESIDENT_ID)
        sqlMove.Parameters.AddWithValue("@DOG_ID_FROM", DOG_ID)
        sqlMove.Parameters.AddWithValue("@BANK_ID_TO", gBANK_ID)

        ' One client-matching flag is sent, chosen by list index: 0 matches by INN, 1 by INN and
        ' OGRN, 2 by TELEX; any other index sends none.
        Select Case cmbEqualResidents.SelectedIndex
            Case 0 : sqlMove.Parameters.AddWithValue("@USE_RESIDENTS_EQUALS_BY_INN", 1)
            Case 1 : sqlMove.Parameters.AddWithValue("@USE_RESIDENTS_EQUALS_BY_INN_OGRN", 1)
            Case 2 : sqlMove.Parameters.AddWithValue("@USE_RESIDENTS_EQUALS_BY_TELEX", 1)
        End Select

        ' @MOVE_SCHET is sent only when the accounts box is checked; otherwise the parameter is
        ' omitted.
        If cbMoveSchet.Checked = True Then
            sqlMove.Parameters.AddWithValue("@MOVE_SCHET", 1)
        End If

        sqlMove.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)

        ' The return value RC decides success when it is 0, @ERROR_MSG carries the reason text on
        ' failure, and @RESIDENT_NAMER_TO returns the target client name; the sizes 8000 and 300
        ' cap how much text can be read back.
        sqlMove.Parameters.Add(New SqlParameter("RC", SqlDbType.Int)).Direction = Data.ParameterDirection.ReturnValue
        sqlMove.Parameters.Add(New SqlParameter("@ERROR_MSG", SqlDbType.VarChar, 8000)).Direction = Data.ParameterDirection.Output
        sqlMove.Parameters.Add(New SqlParameter("@RESIDENT_NAMER_TO", SqlDbType.VarChar, 300)).Direction = Data.ParameterDirection.Output

        Try
            sqlMove.Connection.Open()

            sqlMove.ExecuteNonQuery()

            'Обработка результата запроса
            If CInt(sqlMove.Parameters("RC").Value) = 0 Then
                ' The client name is read as text, so a database NULL becomes an empty string,
                ' which bMove_Click records as a new client.
                ErrorMsg = ""
                ExistsResidentNamer = sqlMove.Parameters("@RESIDENT_NAMER_TO").Value.ToString()
                Return True
            Else
                ' Any nonzero RC is a failure; "-" is set so the protocol does not report a new
                ' client for a contract that was not moved.
                ErrorMsg = sqlMove.Parameters("@ERROR_MSG").Value.ToString()
                ExistsResidentNamer = "-"
                Return False
            End If

        Catch ex As Exception
            ' Exceptions, such as a connection or timeout failure, become the same failure result
            ' with the exception text as the reason, so the caller's loop goes on with the next
            ' contract.
            ErrorMsg = ex.Message
            ExistsResidentNamer = "-"

            Return False
        Finally
            ' Closing in Finally releases the connection whether the call succeeded, returned an
            ' error code or threw.
            sqlMove.Connection.Close()
        End Try

    End Function

    Private Sub bFiltr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltr.Click
        Me.Fill_Dogovor()
    End Sub

    Private Sub bClearFiltr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFiltr.Click
        ' Index 0 is the «< все >» group. Changing it reloads clients. The client is reset
        ' directly too, because no group change is raised when the group is already at «< все >».
        cmbGroup.SelectedIndex = 0
        cmbResident.SelectedIndex = 0
        tbD_DOPSOGL_FROM.Text = ""
        tbD_DOPSOGL_TO.Text = ""
        cbD_END.Checked = False
        ' After every filter is reset, the grid is reloaded with only the branch restriction left.
        Me.Fill_Dogovor()
    End Sub

#Region "Протокол"
    '-------------------------------------------------------------------------
    'Запись в протокол
    '-------------------------------------------------------------------------
    Private Sub AppendProtocol(ByVal line As String, Optional ByVal addCRLF As Boolean = False)
        ' WriteLine already ends the line, so addCRLF adds one more break and leaves a blank line
        ' after the text.
        If addCRLF Then line = line + vbCrLf
        Me.swProtocol.WriteLine(line)
    End Sub

    '-------------------------------------------------------------------------
    'Открыть файл протокола на запись и записать заголовок
    '-------------------------------------------------------------------------
    Private Sub StartWriteProtocol()

        Dim dtProtocol As DateTime = DateTime.Now
        ' The file name is the start time as yyyyMMdd_HHmmss plus "_Dogovor_Receipt.txt" in the
        ' protocol directory, so each run gets its own file unless two runs start within the same
        ' second; the later one then replaces the file because append is False.
        Me.pathFileprotocol = gPathProtokol.Trim & System.IO.Path.DirectorySeparatorChar & dtProtocol.ToString("yyyyMMdd_HHmmss") & "_Dogovor_Receipt.txt"

        Try

            Me.swProtocol = New StreamWriter(Me.pathFileprotocol, False, System.Text.Encoding.Default)
            ' AutoFlush writes each line to disk as it is appended, so the file holds every
            ' processed contract even if the run stops partway.
            Me.swProtocol.AutoFlush = True

            ' The row counter is reset here so each protocol numbers its contracts from 1.
            Me.Dogovor_NPP = 0

            AppendProtocol(gASVKB_FullName, True)
            AppendProtocol("Протокол переноса контрактов (договоров) без уникального номера из другого филиала Банка.", False)
            AppendProtocol(dtProtocol.ToString("Дата и время приёма : dd.MM.yyyy HH:mm:ss"), False)
            AppendProtocol("Пользователь        : " & gAppUserName & " (" & User.GetWindowsIdentityName & ")", True)
            AppendProtocol("Филиал Банка, откуда переносятся контракты (договора)      : " + cmbFilial.SelectedItem.Item(cmbFilial.DisplayMember), False)
            AppendProtocol("Филиал Банка, куда переносятся контракты (договора)        : " + gBankRegNumber & "  -  " & gBankName, False)
            ' The header repeats the options that MoveDogovor reads from the same controls, so the
            ' file records the settings in force for every row below it.
            AppendProtocol("Сопоставлять одинаковых Клиентов в филиалах на основании   : " + cmbEqualResidents.SelectedItem, False)
            AppendProtocol("Переносить счета Клиентов, открытые в уполномоченном Банке : " & IIf(cbMoveSchet.Checked = True, "Да", "Нет"), False)

            AppendProtocol("-------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------", True)
            AppendProtocol("Список контрактов (договоров) :", True)
            AppendProtocol("-------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------", False)
            AppendProtocol(" № п/п |             Номер договора               | Дата договора | Контракт (договор) перенесен  | Создан новый Клиент Банка |                       Причина отказа в переносе сведений                               |", False)
            AppendProtocol("-------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------", False)

        Catch ex As Exception
            ' On failure the partly opened writer is released and swProtocol is set to Nothing,
            ' which is how bMove_Click learns it must stop.
            If Me.swProtocol IsNot Nothing Then Me.swProtocol.Dispose()
            Me.swProtocol = Nothing
            Common.MsgError("Ошибка при подготовке протокола приёма: " + ex.Message, "")
        End Try
    End Sub

    '-------------------------------------------------------------------------
    'Сделать №п/п 3-значным
    '-------------------------------------------------------------------------
    Private Function GetStringNPP(ByVal npp As Integer) As String

        ' Numbers are right-aligned to four characters: 7 gives "   7", 42 gives "  42", 123 gives
        ' " 123", and 1234 or more is returned unpadded.
        Select Case npp.ToString().Length
            Case 1 : Return "   " + npp.ToString()
            Case 2 : Return "  " + npp.ToString()
            Case 3 : Return " " + npp.ToString()
            Case Else : Return npp.ToString()
        End Select

    End Function


    '-------------------------------------------------------------------------
    'Записать договор в протокол
    '-------------------------------------------------------------------------
    Private Sub WriteDogovor_To_Protocol(ByVal N_Kontr As String,
                                     ByVal D_Kontr As String,
                                     ByVal IsSuccess As Boolean,
                                     ByVal IsNewResident As Boolean,
                                     ByVal errorMsg As String)

        ' The counter is advanced before formatting, so the first contract of a run is numbered 1.
        Me.Dogovor_NPP += 1

        ' The reason is padded with spaces to two less than the length of the header literal so
        ' the closing separator lines up; a reason already that long or longer gets no padding,
        ' because Math.Max keeps the count at zero.
        errorMsg += New System.Text.StringBuilder().Append(" "c, Math.Max("                       Причина отказа в принятии на обслуживание                        ".Length - errorMsg.Length - 2, 0)).ToString()

        Dim FormatString As String = "  {0} |  {1}  |   {2}  |            {3}                 |             {4}           | {5} |"

        ' The contract number is padded the same way to the length of its header literal; a longer
        ' number is left as it is and pushes the rest of the row to the right.
        Dim postFixN_Kontr As String = N_Kontr + New System.Text.StringBuilder().Append(" "c, Math.Max("           Номер договора             ".Length - N_Kontr.Length, 0)).ToString()
        ' A nine-character date, the length of the sample literal with its one-digit day, gets a
        ' leading space so it lines up with ten-character dates that have a two-digit day.
        Dim postFixD_Kontr As String = IIf(D_Kontr.Length = "1.01.2012".Length, " " + D_Kontr, D_Kontr)

        ' The "да " and "нет" flags both take three characters, so the columns stay aligned
        ' whatever the outcome.
        AppendProtocol(String.Format(FormatString, GetStringNPP(Me.Dogovor_NPP), postFixN_Kontr, postFixD_Kontr, IIf(IsSuccess, "да ", "нет"), IIf(IsNewResident, "да ", "нет"), errorMsg))
    End Sub

    '-------------------------------------------------------------------------
    'Закрыть файл протокола после записи
    '-------------------------------------------------------------------------
    Private Sub EndWriteProtocol(ByVal good As Integer, ByVal bad As Integer)

        ' The closing block writes the totals and the end time and then closes the writer; the
        ' file is complete only after this runs at the end of bMove_Click.
        AppendProtocol("-------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------", True)
        AppendProtocol("Всего :      успешно принято " + good.ToString(), False)
        AppendProtocol("                   отклонено " + bad.ToString(), True)
        AppendProtocol("Конец приёма : " & DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss"), False)

        Me.swProtocol.Close()

    End Sub

#End Region

    Private Sub bClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both date boxes use the same pair of helpers: Common.FiltrInputDate on every text change and
    ''' Common.FormatInputDate when focus leaves.
    ''' </summary>
    Private Sub tbD_CLOSE_FROM_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_DOPSOGL_FROM.TextChanged
        Common.FiltrInputDate(tbD_DOPSOGL_FROM)
    End Sub

    Private Sub tbD_CLOSE_TO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_DOPSOGL_TO.TextChanged
        Common.FiltrInputDate(tbD_DOPSOGL_TO)
    End Sub

    Private Sub tbD_CLOSE_FROM_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_DOPSOGL_FROM.Leave
        Common.FormatInputDate(tbD_DOPSOGL_FROM, True)
    End Sub

    Private Sub tbD_CLOSE_TO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_DOPSOGL_TO.Leave
        Common.FormatInputDate(tbD_DOPSOGL_TO, True)
    End Sub

    '<summary>
    ' Открыть последний сохраненный файл протокола
    '</summary>
    Private Sub bOpenProtocol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenProtocol.Click
        ' pathFileprotocol is empty until a move has started a protocol, so the warning is shown
        ' before the first run or when the file has since been removed.
        If IO.File.Exists(Me.pathFileprotocol) = True Then
            Process.Start(Me.pathFileprotocol)
        Else
            BCCAS.Message.Warning("Файл последнего протокола приёма контрактов (договоров) на обслуживание без постановки на учет не обнаружен.", Me.Text)
        End If
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ELSANOR.REFRESH.FindInCmb(cmbResident, True, False, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindGroup.Click
        ELSANOR.REFRESH.FindInCmb(cmbGroup, False, False, "", Nothing)
    End Sub

    ''' <summary>
    ''' Changing the group reloads only the client list; the contract grid is refreshed by a branch
    ''' change or the filter button.
    ''' </summary>
    Private Sub cmbGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGroup.SelectedIndexChanged
        Fill_Residents()
    End Sub

    '<summary>
    ' Вывод формы с Годами и месяцами, из которой выбираем месяц
    '</summary>
    Private Sub dateSelectD_DOPSOGL_FROM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateSelectD_DOPSOGL_FROM.Click
        ' FrmMonth is shown modally with the current text; when it returns a blank sDate, the box
        ' keeps its previous value.
        Dim f As New FrmMonth(tbD_DOPSOGL_FROM.Text, False)
        f.ShowDialog()
        Me.tbD_DOPSOGL_FROM.Text = If(f.sDate.Trim().Length > 0, f.sDate.Trim(), Me.tbD_DOPSOGL_FROM.Text)
    End Sub

    '<summary>
    ' Вывод формы с Годами и месяцами, из которой выбираем месяц
    '</summary>
    Private Sub dateSelectD_DOPSOGL_TO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateSelectD_DOPSOGL_TO.Click
        ' The upper bound uses the same dialog and likewise keeps its old value when no date comes
        ' back.
        Dim f As New FrmMonth(tbD_DOPSOGL_TO.Text, False)
        f.ShowDialog()
        Me.tbD_DOPSOGL_TO.Text = If(f.sDate.Trim().Length > 0, f.sDate.Trim(), Me.tbD_DOPSOGL_TO.Text)
    End Sub

End Class

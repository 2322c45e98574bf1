' Runs a fixed sequence of stored-procedure checks on the data behind form 0409664 and writes what
' they find into a plain-text protocol file. ErrorForEdit builds one parameter string from the
' bank, the current user and either a year/month/N_DEC selection or a PERIOD_BEG/PERIOD_END range,
' then reuses it for most checks. CreateCheckAdapter binds the year, month and N_DEC values as SQL
' parameters on every adapter. All checks share one DataSet, cleared before each Fill, and one
' StringBuilder that collects the protocol text, which is saved under gPathProtokol and shown in
' Notepad when any check reported something.
Imports System.Text

Partial Public Class Frm664
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when at least one check returned rows, or when a check threw. Returns False
    ''' when every check came back empty, and also whenever the protocol file could not be written,
    ''' whatever the checks found. The report is selected either by sYear/sMonth (plus an optional
    ''' decade from cmbDec) or by the D_BEG/D_END range; cmbDec may be Nothing.
    ''' </summary>
    Public Function ErrorForEdit(ByVal gBANK_ID As String, ByVal sYear As String, ByVal sMonth As String, ByVal cmbDec As ComboBox, ByVal D_BEG As String, ByVal D_END As String) As Boolean
        Dim sql As String
        Dim sqlAdapter As SqlClient.SqlDataAdapter
        Dim sqlDS As New DataSet
        Dim i As Integer
        Dim sDir As String
        Dim RC As Integer
        Dim sb As New StringBuilder

        ErrorForEdit = False
        ' Takes the last character of the trimmed protocol path and appends a backslash if it is
        ' missing, so "C:\Prot" becomes "C:\Prot\" and the file name can be concatenated directly.
        If Mid(Trim(gPathProtokol), Len(Trim(gPathProtokol)), 1) <> "\" Then
            sDir = gPathProtokol & "\"
        Else
            sDir = gPathProtokol
        End If

        ' The first protocol line is the full path of the protocol file itself, followed by an
        ' empty line.
        sb.AppendLine(sDir & "F664WARN.TXT" & vbCrLf)
        sb.AppendLine("Протокол формирования отчёта по форме 0409664")

        ' Trimming here means a year or month made only of spaces counts as absent in every Length
        ' test below.
        sYear = sYear.Trim()
        sMonth = sMonth.Trim()

        ' D_END is converted only together with D_BEG, so a period is expected to come as a pair.
        ' Both converted values are pasted straight into the SQL text below, not bound as
        ' parameters.
        If D_BEG.Length > 0 Then
            D_BEG = FormatDateForSQL(D_BEG)
            D_END = FormatDateForSQL(D_END)
        End If
        ' Year, month and N_DEC appear as the placeholders @P_YEAR, @P_MONTH and @P_N_DEC, which
        ' CreateCheckAdapter binds; an absent value becomes the literal NULL instead. For example,
        ' a filled year with an empty month and no decade gives "@YEAR = @P_YEAR, @MONTH = NULL,
        ' @N_DEC = NULL".
        Dim sParams As String = String.Format(" @BANK_ID = {0}, @UID = {1}, @YEAR = {2}, @MONTH = {3}, @N_DEC = {4}, @PERIOD_BEG = {5}, @PERIOD_END = {6}" _
                                , gBANK_ID _
                                , BCCAS.Current.User.UID.ToString() _
                                , If(sYear.Length > 0, "@P_YEAR", "NULL") _
                                , If(sMonth.Length > 0, "@P_MONTH", "NULL") _
                                , If((Not cmbDec Is Nothing AndAlso cmbDec.Text.Trim().Length > 0), "@P_N_DEC", "NULL") _
                                , If(D_BEG.Length > 0, D_BEG, "NULL") _
                                , If(D_END.Length > 0, D_END, "NULL"))

        Try
            ' Each check follows the same pattern: build the EXECUTE text, create a fresh adapter,
            ' clear the shared DataSet, fill it, and append a protocol section only if the first
            ' result table has rows. The checks are independent, so one check finding rows does
            ' not stop the later ones.
            sql = "EXECUTE F664_CHECK_RESIDENTS" & sParams
            sqlAdapter = CreateCheckAdapter(sql, sYear, sMonth, cmbDec)
            ' Clearing drops the rows left by the previous check, so Rows.Count below counts only
            ' this procedure's result.
            sqlDS.Clear()
            sqlAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            sqlAdapter.Fill(sqlDS)
            ' контроль на наличие клиентов, у которых нет резиденства
            If sqlDS.Tables(0).Rows.Count > 0 Then
                ' Any non-empty check makes the whole result True and later triggers opening the
                ' protocol in Notepad.
                ErrorForEdit = True
                ' Вывод документа в протокол формирования отчёта по форме 0409664
                sb.AppendLine("====================================================================================")
                sb.AppendLine("СПИСОК КЛИЕНТОВ БАНКА, ПЛАТЕЖИ КОТОРЫХ НЕ ВОЙДУТ В РАСЧЕТ ОТЧЁТА, ПО ПРИЧИНЕ")
                sb.AppendLine("ОТСУТСТВИЯ ПРИЗНАКА <РЕЗИДЕНТ/НЕ РЕЗИДЕНТ> ИЛИ ОТСУТСТВИЯ <ТИПА КЛИЕНТА БАНКА>")
                sb.AppendLine("====================================================================================")
                For i = 0 To sqlDS.Tables(0).Rows.Count - 1
                    sb.AppendLine("Клиент банка               : " & sqlDS.Tables(0).Rows(i).Item("NAMER"))
                    sb.AppendLine("ИНН                        : " & sqlDS.Tables(0).Rows(i).Item("INN"))
                    sb.AppendLine("KPP                        : " & sqlDS.Tables(0).Rows(i).Item("KPP"))
                    sb.AppendLine("Код ОКПО                   : " & sqlDS.Tables(0).Rows(i).Item("OKPOR"))
                    sb.AppendLine("ОГРН                       : " & sqlDS.Tables(0).Rows(i).Item("OGRN"))
                    sb.AppendLine("Резидент (R)/нерезидент (N): " & sqlDS.Tables(0).Rows(i).Item("PR_REZ"))
                    sb.AppendLine("Тип Клиента Банка          : " & sqlDS.Tables(0).Rows(i).Item("NAME_TYPE"))
                    sb.AppendLine("====================================================================================")
                Next
                ' The summary line follows the last separator and reports how many clients were
                ' listed in this section.
                sb.AppendLine("Количество Клиентов Банка - " & sqlDS.Tables(0).Rows.Count & ", платежи данных Клиентов Банка не будут включены в отчёт.")
            End If
            ' контроль на отсутствие номеров счетов у платежей
            sql = "EXECUTE F664_CHECK_OPLATA_SCHET_ID" & sParams
            sqlAdapter = CreateCheckAdapter(sql, sYear, sMonth, cmbDec)
            sqlDS.Clear()
            sqlAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            sqlAdapter.Fill(sqlDS)
            If sqlDS.Tables(0).Rows.Count > 0 Then
                ErrorForEdit = True
                ' Вывод документа в протокол формирования отчёта по форме 0409664
                sb.AppendLine("====================================================================================")
                sb.AppendLine("СПИСОК ПЛАТЕЖЕЙ, У КОТОРЫХ НЕ УКАЗАН НОМЕР СЧЕТА                                ")
                sb.AppendLine("====================================================================================")
                For i = 0 To sqlDS.Tables(0).Rows.Count - 1
                    sb.AppendLine("Клиент банка                : " & sqlDS.Tables(0).Rows(i).Item("NAMER"))
                    sb.AppendLine("№ УК ( ПС )                 : " & sqlDS.Tables(0).Rows(i).Item("N_PS"))
                    sb.AppendLine("№ п/п платежа               : " & sqlDS.Tables(0).Rows(i).Item("NPP"))
                    sb.AppendLine("Код вида операции           : " & sqlDS.Tables(0).Rows(i).Item("KODOP"))
                    sb.AppendLine("Направление платежа         : " & sqlDS.Tables(0).Rows(i).Item("DIRECTION"))
                    ' D_REFER goes through Format without a DBNull test, unlike D_OPEN in the
                    ' account check below.
                    sb.AppendLine("Дата платежа                : " & Format(sqlDS.Tables(0).Rows(i).Item("D_REFER"), "dd.MM.yyyy"))
                    sb.AppendLine("Код валюты платежа          : " & sqlDS.Tables(0).Rows(i).Item("VALP"))
                    sb.AppendLine("Сумма платежа               : " & sqlDS.Tables(0).Rows(i).Item("SUMP"))
                    sb.AppendLine("====================================================================================")
                Next
                sb.AppendLine("Количество платежей - " & sqlDS.Tables(0).Rows.Count & ", данные платежи не будут включены в отчёт.")
            End If
            ' контроль на отсутствие видов счетов у счетов
            sql = "EXECUTE F664_CHECK_SCHET_TYPE" & sParams
            sqlAdapter = CreateCheckAdapter(sql, sYear, sMonth, cmbDec)
            sqlDS.Clear()
            sqlAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            sqlAdapter.Fill(sqlDS)
            If sqlDS.Tables(0).Rows.Count > 0 Then
                ErrorForEdit = True
                ' Вывод документа в протокол формирования отчёта по форме 0409664
                sb.AppendLine("====================================================================================")
                sb.AppendLine("СПИСОК СЧЕТОВ, У КОТОРЫХ ОТСУТСТВУЕТ ВИД СЧЁТА")
                sb.AppendLine("====================================================================================")
                For i = 0 To sqlDS.Tables(0).Rows.Count - 1
                    sb.AppendLine("Клиент банка               : " & sqlDS.Tables(0).Rows(i).Item("NAMER"))
                    sb.AppendLine("№ счёта                    : " & sqlDS.Tables(0).Rows(i).Item("N_SCHET"))
                    sb.AppendLine("Код валюты счёта           : " & sqlDS.Tables(0).Rows(i).Item("KODV"))
                    ' An account without an opening date still gets its line, with an empty value
                    ' after the label, instead of passing DBNull to Format.
                    If IsDBNull(sqlDS.Tables(0).Rows(i).Item("D_OPEN")) Then
                        sb.AppendLine("Дата открытия счёта        : ")
                    Else
                        sb.AppendLine("Дата открытия счёта        : " & Format(sqlDS.Tables(0).Rows(i).Item("D_OPEN"), "dd.MM.yyyy"))
                    End If
                    sb.AppendLine("Примечание                 : " & sqlDS.Tables(0).Rows(i).Item("PRIM"))
                    sb.AppendLine("====================================================================================")
                Next
                sb.AppendLine("Количество счетов - " & sqlDS.Tables(0).Rows.Count & ", информация по данным счетам не будет включена в отчёт.")
            End If
            ' контроль на отсутствие кодов стран местонахождения у резидентов
            sql = "EXECUTE F664_CHECK_RESIDENTS_KODS" & sParams
            sqlAdapter = CreateCheckAdapter(sql, sYear, sMonth, cmbDec)
            sqlDS.Clear()
            sqlAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            sqlAdapter.Fill(sqlDS)
            If sqlDS.Tables(0).Rows.Count > 0 Then
                ErrorForEdit = True
                ' Вывод документа в протокол формирования отчёта по форме 0409664
                sb.AppendLine("====================================================================================")
                sb.AppendLine("СПИСОК КЛИЕНТОВ БАНКА, ПЛАТЕЖИ КОТОРЫХ НЕ ВОЙДУТ В РАСЧЁТ ОТЧЁТА, ПО ПРИЧИНЕ")
                sb.AppendLine("ОТСУТСТВИЯ КОДА СТРАНЫ РЕГИСТРАЦИИ")
                sb.AppendLine("====================================================================================")
                For i = 0 To sqlDS.Tables(0).Rows.Count - 1
                    sb.AppendLine("Клиент банка               : " & sqlDS.Tables(0).Rows(i).Item("NAMER"))
                    sb.AppendLine("ИНН                        : " & sqlDS.Tables(0).Rows(i).Item("INN"))
                    sb.AppendLine("KPP                        : " & sqlDS.Tables(0).Rows(i).Item("KPP"))
                    sb.AppendLine("Код ОКПО                   : " & sqlDS.Tables(0).Rows(i).Item("OKPOR"))
                    sb.AppendLine("ОГРН                       : " & sqlDS.Tables(0).Rows(i).Item("OGRN"))
                    sb.AppendLine("Резидент (R)/нерезидент (N): " & sqlDS.Tables(0).Rows(i).Item("PR_REZ"))
                    sb.AppendLine("Тип Клиента Банка          : " & sqlDS.Tables(0).Rows(i).Item("NAME_TYPE"))
                    sb.AppendLine("====================================================================================")
                Next
                sb.AppendLine("Количество Клиентов Банка - " & sqlDS.Tables(0).Rows.Count & ", платежи данных Клиентов Банка не будут включены в отчёт.")
            End If
            ' контроль на несоответствие кода валюты счета и кода валюты платежа
            sql = "EXECUTE F664_CHECK_OPLATA_VALP" & sParams
            sqlAdapter = CreateCheckAdapter(sql, sYear, sMonth, cmbDec)
            sqlDS.Clear()
            sqlAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            sqlAdapter.Fill(sqlDS)
            If sqlDS.Tables(0).Rows.Count > 0 Then
                ErrorForEdit = True
                ' Вывод документа в протокол формирования отчёта по форме 0409664
                sb.AppendLine("====================================================================================")
                sb.AppendLine("СПИСОК ПЛАТЕЖЕЙ, У КОТОРЫХ КОД ВАЛЮТЫ ПЛАТЕЖА НЕ СООТВЕТСТВУЕТ КОДУ ВАЛЮТЫ СЧЁТА")
                sb.AppendLine("====================================================================================")
                For i = 0 To sqlDS.Tables(0).Rows.Count - 1
                    sb.AppendLine("Клиент банка               : " & sqlDS.Tables(0).Rows(i).Item("NAMER"))
                    sb.AppendLine("№ УК ( ПС )                : " & sqlDS.Tables(0).Rows(i).Item("N_PS"))
                    sb.AppendLine("№ п/п платежа              : " & sqlDS.Tables(0).Rows(i).Item("NPP"))
                    sb.AppendLine("Код вида операции          : " & sqlDS.Tables(0).Rows(i).Item("KODOP"))
                    sb.AppendLine("Направление платежа        : " & sqlDS.Tables(0).Rows(i).Item("DIRECTION"))
                    sb.AppendLine("Дата платежа               : " & Format(sqlDS.Tables(0).Rows(i).Item("D_REFER"), "dd.MM.yyyy"))
                    sb.AppendLine("Код валюты платежа         : " & sqlDS.Tables(0).Rows(i).Item("VALP"))
                    sb.AppendLine("Сумма платежа              : " & sqlDS.Tables(0).Rows(i).Item("SUMP"))
                    sb.AppendLine("Код валюты счёта           : " & sqlDS.Tables(0).Rows(i).Item("KODV"))
                    sb.AppendLine("№ счёта                    : " & sqlDS.Tables(0).Rows(i).Item("N_SCHET"))
                    sb.AppendLine("====================================================================================")
                Next
                sb.AppendLine("Количество платежей - " & sqlDS.Tables(0).Rows.Count & ", данные платежи не будут включены в отчёт.")
            End If
            ' контроль наличия остатков на начало отчётного периода

            If sYear.Length > 0 Then
                ' This check builds its own parameter list instead of sParams. The year path is
                ' chosen whenever a year is given, even if a period is also set. Unlike sParams,
                ' @MONTH is always bound to @P_MONTH here, so an empty month reaches the procedure
                ' as an empty string rather than NULL.
                sql = "EXECUTE F664_TUNER_CHECK_EXISTS  @BANK_ID = " & gBANK_ID & ",  @UID     = " & BCCAS.Current.User.UID & ", @YEAR    = @P_YEAR,  @MONTH   = @P_MONTH,  @N_DEC   = " & If(Not cmbDec Is Nothing AndAlso cmbDec.Text.Trim().Length > 0, "@P_N_DEC", "NULL") & ", " & " @RC      = 0"
            ElseIf D_BEG.Length > 0 Then
                ' The period path is taken only when no year is given and D_BEG is not empty,
                ' using the D_BEG/D_END values converted earlier.
                sql = "EXECUTE F664_PERIOD_TUNER_CHECK_EXISTS  @BANK_ID       = " & gBANK_ID & ",  @UID           = " & BCCAS.Current.User.UID & ", @PERIOD_BEG    = " & D_BEG & ",  @PERIOD_END    = " & D_END & ",  @RC            = 0"
            End If
            sqlAdapter = CreateCheckAdapter(sql, sYear, sMonth, cmbDec)
            sqlDS.Clear()
            sqlAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            sqlAdapter.Fill(sqlDS)
            ' The first row of the first result set carries the return code RC. RC = 10 means no
            ' opening-balance information exists at all, and only a fixed message is written. Any
            ' other non-zero RC adds nothing to the protocol. RC = 0 means the second result set
            ' lists the currencies without an opening balance.
            RC = Convert.ToInt32(sqlDS.Tables(0).Rows(0).Item("RC"))
            If RC <> 0 Then
                If RC = 10 Then
                    ErrorForEdit = True
                    ' Вывод документа в протокол формирования отчёта по форме 0409664
                    sb.AppendLine("====================================================================================")
                    sb.AppendLine("СПИСОК КОДОВ ВАЛЮТ, ПО КОТОРЫМ НЕ ОПРЕДЕЛЕНЫ ОСТАТКИ НА НАЧАЛО ОТЧЁТНОГО ПЕРИОДА")
                    sb.AppendLine("====================================================================================")
                    sb.AppendLine("Отсутствует информация об остатках на начало отчётного периода." & vbCrLf)
                End If
            Else
                ' Tables(1) is the second result set of the same call; its VALP column holds the
                ' currency codes.
                If sqlDS.Tables(1).Rows.Count > 0 Then
                    ErrorForEdit = True
                    ' Вывод документа в протокол формирования отчёта по форме 0409664
                    sb.AppendLine("====================================================================================")
                    sb.AppendLine("СПИСОК КОДОВ ВАЛЮТ, ПО КОТОРЫМ НЕ ОПРЕДЕЛЕНЫ ОСТАТКИ НА НАЧАЛО ОТЧЁТНОГО ПЕРИОДА")
                    sb.AppendLine("====================================================================================")
                    For i = 0 To sqlDS.Tables(1).Rows.Count - 1
                        sb.AppendLine("Код валюты : " & sqlDS.Tables(1).Rows(i).Item("VALP"))
                        sb.AppendLine("====================================================================================")
                    Next
                    sb.AppendLine("Количество кодов валют - " & sqlDS.Tables(1).Rows.Count)
                End If
            End If

            ' контроль остатков на отчётную дату и на отчётный период
            If sYear.Length > 0 Then
                ' The year variant passes no @RC. Both variants return currencies with zero
                ' balances and no movement in the first result set, read through column KVAL.
                sql = "EXECUTE F664_TUNER_CHECK_NOT_EXISTS  @BANK_ID  = " & gBANK_ID & ",  @UID      = " & BCCAS.Current.User.UID & ", @YEAR     = @P_YEAR,  @MONTH    = @P_MONTH,  @N_DEC    = " & If(Not cmbDec Is Nothing AndAlso cmbDec.Text.Trim().Length > 0, "@P_N_DEC", "NULL")
            Else
                ' This branch is used whenever no year is given, so it relies on D_BEG and D_END
                ' having been supplied.
                sql = "EXECUTE F664_PERIOD_TUNER_CHECK_NOT_EXISTS  @BANK_ID       = " & gBANK_ID & ",  @UID           = " & BCCAS.Current.User.UID & ", @PERIOD_BEG    = " & D_BEG & ",  @PERIOD_END    = " & D_END & ",  @RC            = 0"
            End If
            sqlAdapter = CreateCheckAdapter(sql, sYear, sMonth, cmbDec)
            sqlDS.Clear()
            sqlAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            sqlAdapter.Fill(sqlDS)
            If sqlDS.Tables(0).Rows.Count > 0 Then
                ErrorForEdit = True
                ' Вывод документа в протокол формирования отчёта по форме 0409664
                sb.AppendLine("===============================================================================================")
                sb.AppendLine("СПИСОК КОДОВ ВАЛЮТ С НУЛЕВЫМИ ОСТАТКАМИ, ПО КОТОРЫМ НЕ БЫЛО ДВИЖЕНИЯ СРЕДСТВ В ОТЧЁТНОМ ПЕРИОДЕ")
                sb.AppendLine("===============================================================================================")
                For i = 0 To sqlDS.Tables(0).Rows.Count - 1
                    sb.AppendLine("Код валюты : " & sqlDS.Tables(0).Rows(i).Item("KVAL"))
                    sb.AppendLine("===============================================================================================")
                Next
                sb.AppendLine("Количество кодов валют - " & sqlDS.Tables(0).Rows.Count)
            End If

            ' контроль  на наличие платежей, которые не попадают в отчёт
            sql = "EXECUTE F664_CHECK_OPLATA_NO_IN_REPORT" & sParams
            sqlAdapter = CreateCheckAdapter(sql, sYear, sMonth, cmbDec)
            sqlDS.Clear()
            sqlAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            sqlAdapter.Fill(sqlDS)
            If sqlDS.Tables(0).Rows.Count > 0 Then
                ErrorForEdit = True
                ' Вывод документа в протокол формирования отчёта по форме 0409664
                sb.AppendLine("====================================================================================")
                sb.AppendLine("СПИСОК ПЛАТЕЖЕЙ, У КОТОРЫХ ЗАПОЛНЕННЫ ВСЕ РЕКВИЗИТЫ, НО ОНИ НЕ ПОПАДУТ В ОТЧЁТ      ")
                sb.AppendLine("====================================================================================")
                For i = 0 To sqlDS.Tables(0).Rows.Count - 1
                    sb.AppendLine("Клиент банка                : " & sqlDS.Tables(0).Rows(i).Item("NAMER"))
                    sb.AppendLine("№ УК ( ПС )                 : " & sqlDS.Tables(0).Rows(i).Item("N_PS"))
                    sb.AppendLine("№ п/п платежа               : " & sqlDS.Tables(0).Rows(i).Item("NPP"))
                    sb.AppendLine("Код вида операции           : " & sqlDS.Tables(0).Rows(i).Item("KODOP"))
                    sb.AppendLine("Направление платежа         : " & sqlDS.Tables(0).Rows(i).Item("DIRECTION"))
                    sb.AppendLine("Дата платежа                : " & Format(sqlDS.Tables(0).Rows(i).Item("D_REFER"), "dd.MM.yyyy"))
                    sb.AppendLine("Код валюты платежа          : " & sqlDS.Tables(0).Rows(i).Item("VALP"))
                    sb.AppendLine("Сумма платежа               : " & sqlDS.Tables(0).Rows(i).Item("SUMP"))
                    sb.AppendLine("====================================================================================")
                Next
                sb.AppendLine("Количество платежей - " & sqlDS.Tables(0).Rows.Count & ", данные платежи не будут включены в отчёт.")
            End If

        Catch exc As Exception
            MsgBox("Ошибка при контроле информации." & vbCrLf & exc.ToString)
            gConString.Close()
            ErrorForEdit = True
        End Try

        Try
            ' WriteAllText replaces any earlier protocol with this run's text and writes it as
            ' UTF-8, which keeps the Cyrillic labels readable.
            IO.File.WriteAllText(sDir & "F664WARN.TXT", sb.ToString())
        Catch exc As Exception
            BCCAS.Message.Warning("Не удалось сохранить Протокол формирования отчёта по форме 0409664.", exc.Message, Me.Text)
            ' A failed save returns False even if checks found problems, so the caller cannot tell
            ' that from a clean run.
            Return False
        End Try

        If ErrorForEdit Then
            ' Notepad is started without taking focus, and only when something was reported. The
            ' returned process ID is stored in i and not used afterwards.
            i = Shell("notepad.exe " & sDir & "F664WARN.TXT", AppWinStyle.NormalNoFocus)
        End If
    End Function

    ''' <summary>
    ''' Creates an adapter for the given EXECUTE text on gConString and always binds all three
    ''' placeholders as string values, even when the text uses NULL instead of them or does not
    ''' mention them at all. A missing combo box is bound as an empty string, and its text is
    ''' trimmed the same way as in the NULL test that builds sParams.
    ''' </summary>
    Private Function CreateCheckAdapter(ByVal sql As String, ByVal sYear As String, ByVal sMonth As String, ByVal cmbDec As ComboBox) As SqlClient.SqlDataAdapter
        Dim adapter As New SqlClient.SqlDataAdapter(sql, gConString)
        adapter.SelectCommand.Parameters.AddWithValue("@P_YEAR", sYear)
        adapter.SelectCommand.Parameters.AddWithValue("@P_MONTH", sMonth)
        adapter.SelectCommand.Parameters.AddWithValue("@P_N_DEC", If(cmbDec Is Nothing, String.Empty, cmbDec.Text.Trim()))
        Return adapter
    End Function

End Class

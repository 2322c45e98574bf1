''' <summary>
''' Builds the exchange file for report form 0409664 from stored-procedure results, and writes a
''' warnings log in the configured log folder. On load the form selects the previous month and
''' proposes a file path, and DefButton and Dec_Enabled keep the month, decade and period controls
''' consistent as the user changes them. btnRun_Click is the only export path: it runs
''' CheckPathToOtchet, then the checks in ErrorForEdit, then either PrepareExportToKLIKO_012019
''' followed by the six-section ExportToKLIKO_012019, or, for a date range, ExportToKLIKO_022022.
''' The fields sMonth and sYear carry the chosen period from the handlers into those methods and are
''' refreshed from the combos before each run.
''' </summary>
Public Class Frm664_KLIKO
    Dim NotError As Boolean                'признак наличия ошибок при обработке

    ''' <summary>
    ''' Shared with the export, prepare and check methods, which read the month from here rather
    ''' than from cmbMonth. It is written by btnRun_Click, Dec_Enabled and btnFillRest_Click as
    ''' SelectedIndex + 1 padded to two digits, so index 0 gives "01" and index 11 gives "12".
    ''' </summary>
    Dim sMonth As String                   'выбранный месяц отчёта в 2 -х значном виде
    ''' <summary>
    ''' Trimmed text of cmbYear, set together with sMonth. The two are joined into a year-then-month
    ''' key for the cut-off test in btnRun_Click, and every monthly or decade stored procedure
    ''' receives them as quoted strings.
    ''' </summary>
    Dim sYear As String                    'выбранный год

    Dim FileOTCHET As Integer

    '------------------------------------------------------------------------
    'Описание : обработка загрузки формы
    '------------------------------------------------------------------------
    Private Sub Frm664_KLIKO_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-----------------------------------------
        'Описание : проверка на выполнение кнопок ЦП
        '-----------------------------------------
        If BCCAS.Current.User.IsAUDIT Then btnFillRest.Enabled = False

        '-----------------------------------------
        'Описание : вывод соощения о режиме работы
        '-----------------------------------------
        LblMsg.Text = "Данный режим предназначен для создания файла обмена между ПО АСВКБ разработки NORRONIX и " & _
                        "программой подготовки отчётности KLIKO (ЦБ России). Файл обмена может быть использован программой " & _
                        "подготовки отчётности KLIKO для формирования отчёта по форме 0409664. "
        ' Repaints the label at once, so the mode description is visible before the rest of the
        ' load work runs.
        LblMsg.Refresh()

        '-----------------------------------------
        'Описание : определение границ основного меню
        '-----------------------------------------
        rbtnMon.Checked = True
        ' Checking the monthly option just before this raises rbtnMon_CheckedChanged and so
        ' DefButton. Decade mode starts disabled and stays so until Dec_Enabled decides, from the
        ' chosen month and year, whether it is allowed.
        rbtnDec.Enabled = False

        '-----------------------------------------
        'Описание : заполнение списка месяцев текущим значением
        '-----------------------------------------
        cmbMonth.Items.Clear()

        ' The order of the twelve names matters. Everywhere in the form the month number is
        ' SelectedIndex + 1, so index 0 must be the first month and index 11 the last, and
        ' inserting or reordering items would shift every exported month.
        cmbMonth.Items.Add("Январь")
        cmbMonth.Items.Add("Февраль")
        cmbMonth.Items.Add("Март")
        cmbMonth.Items.Add("Апрель")
        cmbMonth.Items.Add("Май")
        cmbMonth.Items.Add("Июнь")
        cmbMonth.Items.Add("Июль")
        cmbMonth.Items.Add("Август")
        cmbMonth.Items.Add("Сентябрь")
        cmbMonth.Items.Add("Октябрь")
        cmbMonth.Items.Add("Ноябрь")
        cmbMonth.Items.Add("Декабрь")

        ' The default is the previous month. In January that is index 11, the last month of the
        ' previous year, which matches the year default chosen below. Setting SelectedIndex raises
        ' cmbMonth_SelectedIndexChanged, so Dec_Enabled runs here while the year list is still
        ' empty.
        If Now.Month = 1 Then
            cmbMonth.SelectedIndex = 11
        Else
            ' For any month after the first, Month - 2 is the zero-based index of the month before
            ' it. In month 5 the index is 3, which is the fourth name in the list.
            cmbMonth.SelectedIndex = Now.Month - 2
        End If

        '-----------------------------------------
        'Описание : заполнение списка годов
        '-----------------------------------------
        cmbYear.Items.Clear()

        Dim M_I As Integer
        ' The list runs from 2004 up to and including the current year, so the last item is always
        ' the current year, and that fact is relied on just below.
        For M_I = 2004 To Now.Year
            cmbYear.Items.Add(CStr(M_I))
        Next

        ' In January the previous year is found by its exact text, to pair with the default month
        ' chosen above; in other months the last item, the current year, is taken. Either
        ' selection raises cmbYear_SelectedIndexChanged, so Dec_Enabled runs again with both month
        ' and year set, and that call settles whether decade mode is enabled.
        If Now.Month = 1 Then
            cmbYear.SelectedIndex = cmbYear.FindStringExact(CStr(Now.Year - 1).Trim)
        Else
            cmbYear.SelectedIndex = cmbYear.Items.Count - 1
        End If

        Dim sMonth As String = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))

        '-----------------------------------------
        'Описание : формирование полного пути к файлу обмена
        '-----------------------------------------
        tbPath.Text = gPathF664.Trim()

        ' The proposed name joins characters 1–4 and 6–9 of gBankRegNumber, skipping the fifth,
        ' and adds .SAV. For a value 1234-5678 this gives 12345678.SAV, eight characters, which is
        ' the longest base name CheckPathToOtchet accepts. A backslash is inserted only when the
        ' folder does not already end in one, and an empty configured folder leaves the path box
        ' empty.
        If tbPath.Text.Trim.Length > 0 Then
            If tbPath.Text.Trim.Substring(tbPath.Text.Trim.Length - 1, 1) = "\" Then
                ' Folder already ends in a backslash, so the name is appended directly and no
                ' doubled separator appears.
                tbPath.Text = tbPath.Text.Trim() & Mid(gBankRegNumber, 1, 4) & Mid(gBankRegNumber, 6, 4) & ".SAV"
            Else
                tbPath.Text = tbPath.Text.Trim() & "\" & Mid(gBankRegNumber, 1, 4) & Mid(gBankRegNumber, 6, 4) & ".SAV"
            End If
        End If
    End Sub

    '------------------------------------------------------------------------
    'Описание : событие на нажатие кнопки [Выполнить]
    '------------------------------------------------------------------------
    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        '-----------------------------------------
        'Описание : формирование переменных с датой
        '-----------------------------------------
        sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        ' Together with the previous statement this refreshes the shared period fields on every
        ' click, so the export always uses what is on screen now. Month index 2 gives "3", which
        ' is padded to "03"; an unselected month combo, index -1, would give "00".
        sYear = cmbYear.Text.Trim()

        ' Set from ErrorForEdit; True means the checks wrote warnings or stopped on an error, and
        ' only then does the final message name the warnings file.
        Dim lRes As Boolean = False
        ' Starts False, so when a path check fails, the period check rejects the dates, or an
        ' export returns False, the summary at the end reports that preparation was not performed.
        Dim NotError As Boolean = False
        Dim sMsg As String = ""

        '-----------------------------------------
        'Описание : проверка выгрузки отчётной информации
        '-----------------------------------------
        If gPR_OTKAZ And (sYear & sMonth) >= gDateOTKAZMakeReports Then
            ' When gPR_OTKAZ is set, a period whose year-and-month key is at or after
            ' gDateOTKAZMakeReports is refused before anything is checked or written. The
            ' comparison is between strings, which orders periods correctly only because both
            ' start with a four-digit year followed by a two-digit month, as the Substring calls
            ' in the message assume. In period mode the key still comes from the month and year
            ' combos, not from the date boxes.
            Beep()
            ' The message rebuilds the first affected month as 01.MM.YYYY from characters 5–6 and
            ' 1–4 of gDateOTKAZMakeReports, so that value must be at least six characters long or
            ' Substring throws.
            MsgBox("Из-за отказа от технической поддержки Вы не можете формировать отчёт по форме 0409664 начиная с 01." & gDateOTKAZMakeReports.Trim.Substring(4, 2) & "." & gDateOTKAZMakeReports.Trim.Substring(0, 4), MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Сообщение")
            Exit Sub
        End If

        '-----------------------------------------
        'Описание : Проверки
        '-----------------------------------------
        If CheckPathToOtchet() Then

            '-----------------------------------------
            'Описание :  обработка выгрузки информации за произвольный период
            '-----------------------------------------
            If rbtnPeriod.Checked Then

                '-----------------------------------------
                'Описание : проверка периода
                '-----------------------------------------
                If CheckPeriod() Then

                    '-----------------------------------------
                    'Описание : выполнение процедуры проверки
                    '-----------------------------------------
                    lRes = ErrorForEdit(gBANK_ID.ToString(), "", "", Nothing, tbD_BEG.Text, tbD_END.Text)

                    '-----------------------------------------
                    'Описание : выгрузка отчётных данных в файл обмена
                    '-----------------------------------------
                    NotError = ExportToKLIKO_022022()

                End If
            Else

                '-----------------------------------------
                'Описание : выполнение процедуры проверки
                '-----------------------------------------
                lRes = ErrorForEdit(gBANK_ID.ToString(), sYear, sMonth, cmbDec, "", "")

                '-----------------------------------------
                'Описание : заполнение отчётных данных
                '-----------------------------------------
                If Not PrepareExportToKLIKO_012019() Then
                    ' Cancel on the fixation question, or any failed table fill, ends the click
                    ' here with no summary message and without creating the exchange file. The
                    ' warnings file from ErrorForEdit has already been written by this point.
                    Exit Sub
                End If

                '-----------------------------------------
                'Описание : выгрузка отчётных данных в файл обмена
                '-----------------------------------------
                NotError = ExportToKLIKO_012019()
            End If

        End If

        '-----------------------------------------
        'Описание : анализ выгрузки без ошибок
        '-----------------------------------------
        sMsg = ""
        ' Rebuilt with the same rule ErrorForEdit uses for the log folder, so the message names
        ' exactly the file that was written: a backslash is appended to gPathProtokol only when
        ' its trimmed value does not already end in one.
        Dim sPathFileWARN$                        'полный путь к файлу с ошибками
        ' Success depends only on the export result. Warnings from the checks never stop the
        ' export; they only add the log path to the message.
        If NotError Then
            sMsg = "Подготовка информации для отчёта по форме 0409664 выполнена."
            ' lRes is also True when a check query failed, in which case the named log holds only
            ' what was written before the failure.
            If lRes = True Then
                If Mid(Trim(gPathProtokol), Len(Trim(gPathProtokol)), 1) <> "\" Then
                    sPathFileWARN = gPathProtokol & "\"
                Else
                    sPathFileWARN = gPathProtokol
                End If
                sMsg = sMsg & vbNewLine & "Протокол с предупреждениями в файле: " & sPathFileWARN & "F664WARN.TXT"
            End If
        Else
            ' Reached after a failed path check, a rejected period or a failed export; each of
            ' those has already shown its own message before this summary.
            sMsg = "Подготовка информации для отчёта по форме 0409664 не выполнена."
        End If
        MsgBox(sMsg, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
    End Sub

    '------------------------------------------------------------------------
    'Описание : проверка периода
    '------------------------------------------------------------------------
    Private Function CheckPeriod() As Boolean
        ' Outside period mode there is nothing to check and the result is True. In period mode the
        ' checks run in order, and the first failure shows a message, focuses the offending box
        ' and returns False, so only one problem is reported per click.
        If rbtnPeriod.Checked Then 'если выбран отчет за период

            If tbD_BEG.Text.Trim.Length = 0 Then
                BCCAS.Message.Information("Укажите дату начала временного периода.", "", Me.Text)
                tbD_BEG.Focus()
                Return False
            End If

            If tbD_END.Text.Trim.Length = 0 Then
                BCCAS.Message.Information("Укажите дату окончания временного периода.", "", Me.Text)
                tbD_END.Focus()
                Return False
            End If

            ' Only the out target for the parse tests; the parsed value is never read afterwards.
            Dim dPeriod As Date
            ' Both dates must match dd.MM.yyyy exactly under the invariant culture: two-digit day,
            ' two-digit month, four-digit year and dots as separators. A day typed as a single
            ' digit, or a slash instead of a dot, fails here even if the text would parse loosely.
            If Not Date.TryParseExact(tbD_BEG.Text.Trim(), "dd.MM.yyyy", System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, dPeriod) Then
                BCCAS.Message.Information("Неверно указана дата начала временного периода.", "", Me.Text)
                tbD_BEG.Focus()
                Return False
            End If

            ' The end date gets the same exact-format test as the start, so by the ordering test
            ' below both texts are known to be well-formed.
            If Not Date.TryParseExact(tbD_END.Text.Trim(), "dd.MM.yyyy", System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, dPeriod) Then
                BCCAS.Message.Information("Неверно указана дата окончания временного периода.", "", Me.Text)
                tbD_END.Focus()
                Return False
            End If

            ' Ordering is compared through FormatDateForEqual on the text, not on the parsed
            ' dates. Equal start and end pass this test, so a single-day period is accepted.
            If FormatDateForEqual(tbD_BEG.Text.Trim()) > FormatDateForEqual(tbD_END.Text.Trim()) Then
                BCCAS.Message.Information("Начальная дата интервала превышает конечную.", "", Me.Text)
                tbD_BEG.Focus()
                Return False
            End If

            ' Start dates before the fixed lower bound quoted in the message are rejected. The end
            ' date is not compared with that bound directly; the ordering test above already keeps
            ' it at or after the start.
            If FormatDateForEqual(tbD_BEG.Text.Trim()) < FormatDateForEqual("28.02.2022") Then
                BCCAS.Message.Information("Согласно письму ЦБ № ИН-019-12/18 от 28.02.2022 г. начальный период возможен не ранее 28.02.2022 г.", "", Me.Text)
                tbD_BEG.Focus()
                Return False
            End If

        End If
        Return True
    End Function

    '------------------------------------------------------------------------
    'Описание : проверка информации о наличии пути к отчёту (подготовка к выгрузке)
    '------------------------------------------------------------------------
    Private Function CheckPathToOtchet() As Boolean
        ' The function result starts False, so every Exit Function below returns False, and only
        ' reaching the last statement returns True. Checks stop at the first failure, each with
        ' its own message.
        CheckPathToOtchet = False  'Флаг ошибки поиска отчета

        '=================================================================
        'проверка наличия пути к протоколам в [ПСБ-2010]
        '=================================================================
        If gPathProtokol.Trim.Length = 0 Then
            ' The log folder is checked first because ErrorForEdit writes F664WARN.TXT there
            ' before any export; an empty setting would make that file land in a wrong location or
            ' fail.
            MsgBox("Неверный путь к каталогу протоколов." & vbNewLine & vbNewLine & _
                   "Зайдите в пункт главного меню" & vbNewLine & _
                   "Файл -> Настройка - > Рабочие каталоги" & vbNewLine & _
                   "и укажите путь к каталогу протоколов" & vbNewLine & _
                   "(раздел ""3. Прочие каталоги для хранения и обработки информации"")." & vbNewLine, _
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If

        '===========================================
        ' Проверка наличия каталога для отчетов [ПСБ-2010]
        '===========================================
        If Dir(gPathProtokol, FileAttribute.Directory).Trim.Length = 0 Then
            ' Reached when Dir, asked for a directory, returned an empty string, which means the
            ' configured log folder does not exist.
            Beep()
            MsgBox("Каталог для протоколов (указанный в настройке программных средств) не найден.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        ' The path box must not be blank; it is blank after load when the configured exchange
        ' folder was empty and no folder has been picked.
        If tbPath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите полный путь к файлу.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Me.Text)
            tbPath.Focus()
            Exit Function
        End If
        ' The extension test goes through UCase, so .sav and .SAV both pass, while any other
        ' extension, or none at all, fails with this message.
        If UCase(System.IO.Path.GetExtension(tbPath.Text.Trim()).Trim()) <> ".SAV" Then
            Beep()
            MsgBox("Укажите файл в формате *.SAV.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Me.Text)
            tbPath.Focus()
            Exit Function
        End If

        ' A bare file name with no folder gives an empty directory name and is rejected as an
        ' incomplete path.
        Dim sPath As String = System.IO.Path.GetDirectoryName(tbPath.Text.Trim())
        If Len(sPath.Trim()) = 0 Then
            Beep()
            MsgBox("Укажите полный путь к файлу.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Me.Text)
            tbPath.Focus()
            Exit Function
        End If
        ' The target folder must already exist, because the exporters only create the file through
        ' StreamWriter and never create missing folders.
        If Len(Trim(Dir(sPath, FileAttribute.Directory))) = 0 Then
            Beep()
            MsgBox("Указанный каталог не найден.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        Dim fName As String = System.IO.Path.GetFileNameWithoutExtension(tbPath.Text.Trim())
        ' The base name must be 1 to 8 characters. 12345678.SAV passes and 123456789.SAV fails;
        ' .SAV alone has an empty base name and fails with the same message about length.
        If (Len(fName.Trim()) <= 0 Or Len(fName.Trim()) > 8) Then
            Beep()
            MsgBox("Слишком длинное имя файла.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Me.Text)
            tbPath.Focus()
            Exit Function
        End If

        CheckPathToOtchet = True 'выход
    End Function

    '------------------------------------------------------------------------
    'Описание : подготовка данных для экспорта в программу KLIKO
    '------------------------------------------------------------------------
    Private Function PrepareExportToKLIKO_012019() As Boolean
        ' Empty means the fills use the current state of the data; a value fixes that state at the
        ' moment of the run. In decade mode no question is asked and the value stays empty.
        Dim sNDATE As String = ""                 'фиксированная дата отчёта
        If rbtnMon.Checked Then
            ' Only monthly reports offer fixation, and No is the default button. Cancel leaves the
            ' function result at its default False, which makes btnRun_Click stop without
            ' exporting or showing a summary.
            Select Case MsgBox("Зафиксировать состояние отчётности после её формирования?" & vbNewLine & vbNewLine & _
                                  "Данная информация может понадобиться в следующем отчётном периоде" & vbNewLine & _
                                  "для выявления предыдущих отчётных периодов, в которых произошли изменения.", _
                                  MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton2, Me.Text)
                Case MsgBoxResult.Yes 'для фиксации состояния отчётности
                    ' Yes stores the current time formatted by FormatDateForSQL4 and passes that
                    ' same value to all six fills below.
                    sNDATE = FormatDateForSQL4(Date.Now())
                Case MsgBoxResult.No 'для текущего состояния
                    sNDATE = ""
                Case MsgBoxResult.Cancel : Exit Function
            End Select
        End If

        ' The six fills run in order R1 to R6, each only if every earlier one returned True, so
        ' the first False skips the rest and becomes the result. All receive the same bank, year,
        ' month, fixation value and decade text, plus the status bar panel.
        PrepareExportToKLIKO_012019 = Frm664.FillF664_4_R1(gBANK_ID, sYear, sMonth, sNDATE, cmbDec.Text.Trim(), StatusBarPanel1)
        If PrepareExportToKLIKO_012019 Then PrepareExportToKLIKO_012019 = Frm664.FillF664_4_R2(gBANK_ID, sYear, sMonth, sNDATE, cmbDec.Text.Trim(), StatusBarPanel1)
        If PrepareExportToKLIKO_012019 Then PrepareExportToKLIKO_012019 = Frm664.FillF664_4_R3(gBANK_ID, sYear, sMonth, sNDATE, cmbDec.Text.Trim(), StatusBarPanel1)
        If PrepareExportToKLIKO_012019 Then PrepareExportToKLIKO_012019 = Frm664.FillF664_4_R4(gBANK_ID, sYear, sMonth, sNDATE, cmbDec.Text.Trim(), StatusBarPanel1)
        If PrepareExportToKLIKO_012019 Then PrepareExportToKLIKO_012019 = Frm664.FillF664_4_R5(gBANK_ID, sYear, sMonth, sNDATE, cmbDec.Text.Trim(), StatusBarPanel1)
        ' When R1 to R5 all succeeded, the R6 result alone decides the function result.
        If PrepareExportToKLIKO_012019 Then PrepareExportToKLIKO_012019 = Frm664.FillF664_4_R6(gBANK_ID, sYear, sMonth, sNDATE, cmbDec.Text.Trim(), StatusBarPanel1)
    End Function

    '------------------------------------------------------------------------
    'Описание : экспорт данных для передачи в программу KLIKO
    '------------------------------------------------------------------------
    Private Function ExportToKLIKO_012019() As Boolean
        '-----------------------------------------
        'Описание : объявление переменных
        '-----------------------------------------
        Dim DS_OTC_R1 As New DataSet
        ' DS_OTC_R1 holds each section's top-level query, this DataSet the second-level query per
        ' row, and DS_OTC_R3 the third level used by sections 2 and 4. All three are reused across
        ' sections and cleared before refilling, because Fill adds rows to tables that already
        ' hold rows.
        Dim DS_OTC_R2 As New DataSet
        Dim DS_OTC_R3 As New DataSet
        Dim I As Integer, I_1 As Integer, I_2 As Integer
        Dim st_out As System.IO.StreamWriter
        Dim sOut As String = ""
        Dim sOutKodop As String = ""
        Dim sTypeReport As String = ""
        ' Starts True. Each section's error handler sets False, closes the file and exits, so a
        ' failure in one section leaves the earlier sections in the file and writes none of the
        ' later ones.
        ExportToKLIKO_012019 = True

        '-----------------------------------------
        'Описание : определение вида отчёта
        '-----------------------------------------
        If rbtnMon.Checked Then
            ' The letter prefixes every section tag: F for monthly and D for decade, so section 1
            ' opens with <F6641> or <D6641>. Period exports use V instead.
            sTypeReport = "F"
        Else
            sTypeReport = "D"
        End If

        ' Cleared again on every exit path below, on success and on each error.
        StatusBarPanel1.Text = "... Ждите. Выполняется экспорт информации ..."

        '-----------------------------------------
        'Описание : удаление файла обмена
        '-----------------------------------------
        Try
            ' Deleting first and swallowing any error covers a file that does not exist yet. If
            ' the file is locked, the delete fails silently but the open below then fails and
            ' reports it.
            Kill(tbPath.Text.Trim()) 'создать новый файл
        Catch sExc1 As Exception

        End Try

        '-----------------------------------------
        'Описание : создание файла обмена
        '-----------------------------------------
        Try
            ' The file is opened with append False in code page 866, so any surviving old content
            ' is replaced. If this fails nothing has been written and the method returns False.
            st_out = New System.IO.StreamWriter(tbPath.Text.Trim(), False, System.Text.Encoding.GetEncoding(866))
        Catch sExc As Exception
            ExportToKLIKO_012019 = False
            StatusBarPanel1.Text = ""
            MsgError("Файл с экспортом данных не сформирован." & vbNewLine & _
                                  "Ошибка открытия файла " & tbPath.Text.Trim() & vbNewLine & _
                                  "Возможно файл открыт или используется другим Пользователем или каталог, в котором формируется файл имеет разрешение только на чтение." & vbNewLine & _
                                  sExc.ToString(), Me.Text)
            Exit Function
        End Try

        '-----------------------------------------
        'Описание : начало заполнения раздела 1
        '-----------------------------------------
        Try
            ' Each section starts with a tag line. The lines that follow are comma-separated
            ' fields, each wrapped in double quotes, with empty fields written as two quote marks
            ' and no comma after the last field.
            st_out.WriteLine("<" & sTypeReport & "6641>")
            '-----------------------------------------
            'Описание : общие итоги по кодам валют
            '-----------------------------------------
            Dim SQL_Periods_TOTAL_R1 As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R1_EXPORT  @BANK_ID = " & gBANK_ID.ToString() & ", @UID     = " & BCCAS.Current.User.UID.ToString() & ", @YEAR    = '" & sYear.Trim() & "' , @MONTH   = '" & sMonth.Trim() & "',  @N_DEC   = " & IIf(cmbDec.Text.Trim().Length > 0, cmbDec.Text.Trim(), "NULL"), gConString)
            SQL_Periods_TOTAL_R1.SelectCommand.CommandTimeout = gCommandTimeout
            SQL_Periods_TOTAL_R1.Fill(DS_OTC_R1)

            ' With no currency rows, one placeholder line is written so the section is never
            ' empty; it keeps the ten-field layout of a data line.
            If DS_OTC_R1.Tables(0).Rows.Count = 0 Then 'нет отчетов
                sOut = ""
                sOut = """"",""Данные отсутствуют"","""","""","""","""","""",""1"",""1"","""""
                st_out.WriteLine(sOut)
            Else
                ' A summary line per currency has ten fields: KVAL, NAMEV, Всего, outgoing and
                ' incoming totals, opening and closing balances, then the constants 2 and 1 and an
                ' empty field. A null sum becomes an empty field, not zero.
                For I = 0 To DS_OTC_R1.Tables(0).Rows.Count - 1 'по кодам валют
                    '-----------------------------------------
                    'Описание : записать итоги за период по выбранной валюте
                    '-----------------------------------------
                    sOut = ""
                    sOut = """" & DS_OTC_R1.Tables(0).Rows(I)!KVAL.ToString.Trim & ""","
                    sOut = sOut & """" & DS_OTC_R1.Tables(0).Rows(I)!NAMEV.ToString.Trim & ""","
                    sOut = sOut & """" & "Всего" & ""","
                    ' Totals come from the second result set at the same index as the currency
                    ' row, which is the alignment rule stated where the query is built.
                    If Not IsDBNull(DS_OTC_R1.Tables(1).Rows(I)!TOTAL_SUM_OUT) Then
                        sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R1.Tables(1).Rows(I)!TOTAL_SUM_OUT)) & ""","
                    Else
                        sOut = sOut & """"","
                    End If
                    '7 поле
                    If Not IsDBNull(DS_OTC_R1.Tables(1).Rows(I)!TOTAL_SUM_IN) Then
                        sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R1.Tables(1).Rows(I)!TOTAL_SUM_IN)) & ""","
                    Else
                        sOut = sOut & """"","
                    End If
                    '8 поле   остаток на начало или пусто для рублей
                    If DS_OTC_R1.Tables(0).Rows(I)!KVAL.ToString.Trim = "643" Then
                        sOut = sOut & """"","
                    Else

                        If Not IsDBNull(DS_OTC_R1.Tables(0).Rows(I)!REST_BEGIN) Then
                            sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R1.Tables(0).Rows(I)!REST_BEGIN)) & ""","
                        Else
                            sOut = sOut & """"","
                        End If
                    End If
                    '9 поле   остаток на конец или пусто для рублей
                    If DS_OTC_R1.Tables(0).Rows(I)!KVAL.ToString.Trim = "643" Then
                        sOut = sOut & """"","
                    Else
                        If Not IsDBNull(DS_OTC_R1.Tables(0).Rows(I)!REST_END) Then
                            sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R1.Tables(0).Rows(I)!REST_END)) & ""","
                        Else
                            sOut = sOut & """"","
                        End If
                    End If
                    '10 поле
                    sOut = sOut & """" & "2" & ""","
                    '11 поле
                    sOut = sOut & """" & "1" & ""","
                    '12 поле
                    sOut = sOut & """" & "" & """"
                    ' The summary is written before the currency's detail query runs, so each
                    ' currency's operation lines follow directly under its summary.
                    st_out.WriteLine(sOut)

                    '-----------------------------------------
                    'Описание : записать коды операций за период по выбранной валюте
                    '-----------------------------------------
                    Dim SQL_KODOP_R1 As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R1_EXPORT_KODOP  @BANK_ID   = " & gBANK_ID.ToString() & ", @UID       = " & BCCAS.Current.User.UID.ToString() & ", @YEAR      = '" & sYear.Trim() & "' , @MONTH     = '" & sMonth.Trim() & "', @KVAL      = @pKVAL, @N_DEC     = " & IIf(cmbDec.Text.Trim().Length > 0, cmbDec.Text.Trim(), "NULL"), gConString)
                    SQL_KODOP_R1.SelectCommand.Parameters.AddWithValue("@pKVAL", DS_OTC_R1.Tables(0).Rows(I)!KVAL.ToString.Trim)
                    SQL_KODOP_R1.SelectCommand.CommandTimeout = gCommandTimeout
                    ' Clearing removes the previous currency's operation rows so they are not
                    ' written again under this currency.
                    DS_OTC_R2.Clear()
                    SQL_KODOP_R1.Fill(DS_OTC_R2)

                    sOutKodop = ""
                    ' Detail lines keep the ten fields: currency, an empty field, KODOP, outgoing
                    ' and incoming sums, two empty balance fields, then 2, 0 and 1. A currency
                    ' with no operation rows gets only its summary line.
                    For I_1 = 0 To DS_OTC_R2.Tables(0).Rows.Count - 1

                        sOutKodop = """" & DS_OTC_R1.Tables(0).Rows(I)!KVAL.ToString.Trim & ""","
                        sOutKodop = sOutKodop & """""" & ","
                        'Поле 3
                        If Not IsDBNull(DS_OTC_R2.Tables(0).Rows(I_1)!KODOP) Then
                            sOutKodop = sOutKodop & """" & DS_OTC_R2.Tables(0).Rows(I_1)!KODOP.ToString.Trim & ""","
                        Else
                            sOutKodop = sOutKodop & """"","
                        End If
                        'Поле 4
                        If Not IsDBNull(DS_OTC_R2.Tables(0).Rows(I_1)!SUM_OUT) Then
                            sOutKodop = sOutKodop & """" & FormatSumForXML3(CDec(DS_OTC_R2.Tables(0).Rows(I_1)!SUM_OUT)) & ""","
                        Else
                            sOutKodop = sOutKodop & """"","
                        End If
                        'Поле 5
                        If Not IsDBNull(DS_OTC_R2.Tables(0).Rows(I_1)!SUM_IN) Then
                            sOutKodop = sOutKodop & """" & FormatSumForXML3(CDec(DS_OTC_R2.Tables(0).Rows(I_1)!SUM_IN)) & ""","
                        Else
                            sOutKodop = sOutKodop & """"","
                        End If
                        sOutKodop = sOutKodop & """"","
                        sOutKodop = sOutKodop & """"","
                        sOutKodop = sOutKodop & """2"","
                        sOutKodop = sOutKodop & """0"","
                        sOutKodop = sOutKodop & """1"""
                        st_out.WriteLine(sOutKodop)

                    Next I_1
                Next I
            End If
        Catch sExc As Exception
            ' Any error in this section, whether from the query, a missing column or a failed
            ' cast, closes the file with what was written so far, clears the status text and ends
            ' the export with False.
            ExportToKLIKO_012019 = False
            st_out.Close()
            StatusBarPanel1.Text = ""
            MsgError("Ошибка формирования Раздела 1." & vbNewLine & _
                                   sExc.ToString(), Me.Text)
            Exit Function
        End Try

        '-----------------------------------------
        'Описание : начало заполнения раздела 2
        '-----------------------------------------
        sOut = ""
        sOutKodop = ""
        Try
            ' Section 2 is grouped by structure code KSTR on three levels: structures, then the
            ' currencies of each structure, then the operation codes for each structure and
            ' currency pair.
            st_out.WriteLine("<" & sTypeReport & "6644>")
            '-----------------------------------------
            'Описание : общие итоги по кодам валют
            '-----------------------------------------
            Dim SQL_Periods_TOTAL_R2 As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R2_EXPORT_KSTR  @BANK_ID   = " & gBANK_ID.ToString() & ", @UID       = " & BCCAS.Current.User.UID.ToString() & ", @YEAR      = '" & sYear.Trim() & "' , @MONTH     = '" & sMonth.Trim() & "', @N_DEC     = " & IIf(cmbDec.Text.Trim().Length > 0, cmbDec.Text.Trim(), "NULL"), gConString)
            SQL_Periods_TOTAL_R2.SelectCommand.CommandTimeout = gCommandTimeout
            ' DS_OTC_R1 still holds section 1's currency rows; clearing it first keeps them out of
            ' this section.
            DS_OTC_R1.Clear()
            SQL_Periods_TOTAL_R2.Fill(DS_OTC_R1)

            If DS_OTC_R1.Tables(0).Rows.Count = 0 Then 'нет отчетов
                sOut = ""
                ' This placeholder has ten fields and carries a letter in the seventh field, the
                ' position where data header lines carry Г.
                sOut = """"",""Данные отсутствуют"","""","""","""","""",""З"",""1"",""1"","""""
                st_out.WriteLine(sOut)
            Else
                For I = 0 To DS_OTC_R1.Tables(0).Rows.Count - 1 'по кодам структур
                    '-----------------------------------------
                    'Описание : записать итоги за период по выбранной структуре
                    '-----------------------------------------
                    sOut = ""
                    ' Header line for one structure: KSTR, its name, four empty fields, Г, 2, 1
                    ' and an empty field, ten fields in all.
                    sOut = """" & DS_OTC_R1.Tables(0).Rows(I)!KSTR.ToString.Trim & ""","
                    If Not IsDBNull(DS_OTC_R1.Tables(0).Rows(I)!NAMES_FULL) Then
                        ' Structure names pass through ChangeQuotes before being wrapped in
                        ' quotes; the other fields in these lines are written as they come.
                        sOut = sOut & """" & ChangeQuotes(DS_OTC_R1.Tables(0).Rows(I)!NAMES_FULL.ToString.Trim) & ""","
                    Else
                        sOut = sOut & """"","
                    End If
                    sOut = sOut & """"","
                    sOut = sOut & """"","
                    sOut = sOut & """"","
                    sOut = sOut & """"","
                    sOut = sOut & """Г"","
                    '7 поле
                    sOut = sOut & """" & "2" & ""","
                    '8 поле
                    sOut = sOut & """" & "1" & ""","
                    '9 поле
                    sOut = sOut & """" & "" & """"
                    st_out.WriteLine(sOut)

                    '-----------------------------------------
                    'Описание : записать данные за период по выбранной структуре
                    '-----------------------------------------
                    Dim SQL_Periods_TOTAL_R22 As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R2_EXPORT_KVAL  @BANK_ID  = " & gBANK_ID.ToString() & ", @UID      = " & BCCAS.Current.User.UID.ToString() & ", @YEAR     = '" & sYear.Trim() & "' , @MONTH    = '" & sMonth.Trim() & "', @KSTR     = @pKSTR, @N_DEC    = " & IIf(cmbDec.Text.Trim().Length > 0, cmbDec.Text.Trim(), "NULL"), gConString)
                    SQL_Periods_TOTAL_R22.SelectCommand.Parameters.AddWithValue("@pKSTR", DS_OTC_R1.Tables(0).Rows(I)!KSTR.ToString.Trim)
                    SQL_Periods_TOTAL_R22.SelectCommand.CommandTimeout = gCommandTimeout
                    DS_OTC_R2.Clear()
                    SQL_Periods_TOTAL_R22.Fill(DS_OTC_R2)

                    For I_1 = 0 To DS_OTC_R2.Tables(0).Rows.Count - 1 'по кодам валют

                        ' A new adapter is built per currency, with structure and currency both
                        ' sent as parameters. DS_OTC_R3 is cleared before each Fill, so only this
                        ' pair's operation codes are written.
                        Dim SQL_KODOP_R2 As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R2_EXPORT_KODOP  @BANK_ID  = " & gBANK_ID.ToString() & ", @UID      = " & BCCAS.Current.User.UID.ToString() & ", @YEAR     = '" & sYear.Trim() & "' , @MONTH    = '" & sMonth.Trim() & "', @KSTR     = @pKSTR, @KVAL     = @pKVAL, @N_DEC    = " & IIf(cmbDec.Text.Trim().Length > 0, cmbDec.Text.Trim(), "NULL"), gConString)
                        SQL_KODOP_R2.SelectCommand.Parameters.AddWithValue("@pKSTR", DS_OTC_R1.Tables(0).Rows(I)!KSTR.ToString.Trim)
                        SQL_KODOP_R2.SelectCommand.Parameters.AddWithValue("@pKVAL", DS_OTC_R2.Tables(0).Rows(I_1)!KVAL.ToString.Trim)
                        SQL_KODOP_R2.SelectCommand.CommandTimeout = gCommandTimeout
                        DS_OTC_R3.Clear()
                        SQL_KODOP_R2.Fill(DS_OTC_R3)

                        For I_2 = 0 To DS_OTC_R3.Tables(0).Rows.Count - 1
                            ' The first operation row of each structure and currency pair ends
                            ' with Д, 3, 1 and an empty field; every later row ends with П, 3, 0,
                            ' 1. Both forms have ten fields: KSTR, an empty number field, KVAL,
                            ' KODOP, both sums and four trailing values. A pair with no operation
                            ' rows writes nothing beyond the structure header.
                            If I_2 = 0 Then
                                sOut = ""
                                sOut = """" & DS_OTC_R1.Tables(0).Rows(I)!KSTR.ToString.Trim & ""","
                                sOut = sOut & """""" & "," 'номер п/п
                                sOut = sOut & """" & DS_OTC_R2.Tables(0).Rows(I_1)!KVAL.ToString.Trim & ""","
                                If Not IsDBNull(DS_OTC_R3.Tables(0).Rows(I_2)!KODOP) Then
                                    sOut = sOut & """" & DS_OTC_R3.Tables(0).Rows(I_2)!KODOP.ToString.Trim & ""","
                                Else
                                    sOut = sOut & """"","
                                End If
                                If Not IsDBNull(DS_OTC_R3.Tables(0).Rows(I_2)!SUM_OUT) Then
                                    sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R3.Tables(0).Rows(I_2)!SUM_OUT)) & ""","
                                Else
                                    sOut = sOut & """"","
                                End If
                                If Not IsDBNull(DS_OTC_R3.Tables(0).Rows(I_2)!SUM_IN) Then
                                    sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R3.Tables(0).Rows(I_2)!SUM_IN)) & ""","
                                Else
                                    sOut = sOut & """"","
                                End If
                                sOut = sOut & """Д"","
                                sOut = sOut & """3"","
                                sOut = sOut & """1"","
                                sOut = sOut & """"""
                                st_out.WriteLine(sOut)
                            Else
                                ' Later rows of the same pair, built in their own variable with
                                ' the same first six fields as the first row.
                                sOutKodop = ""

                                sOutKodop = """" & DS_OTC_R1.Tables(0).Rows(I)!KSTR.ToString.Trim & ""","
                                sOutKodop = sOutKodop & """""," 'номер п/п
                                sOutKodop = sOutKodop & """" & DS_OTC_R2.Tables(0).Rows(I_1)!KVAL.ToString.Trim & ""","
                                If Not IsDBNull(DS_OTC_R3.Tables(0).Rows(I_2)!KODOP) Then
                                    sOutKodop = sOutKodop & """" & DS_OTC_R3.Tables(0).Rows(I_2)!KODOP.ToString.Trim & ""","
                                Else
                                    sOutKodop = sOutKodop & """"","
                                End If
                                If Not IsDBNull(DS_OTC_R3.Tables(0).Rows(I_2)!SUM_OUT) Then
                                    sOutKodop = sOutKodop & """" & FormatSumForXML3(CDec(DS_OTC_R3.Tables(0).Rows(I_2)!SUM_OUT)) & ""","
                                Else
                                    sOutKodop = sOutKodop & """"","
                                End If
                                If Not IsDBNull(DS_OTC_R3.Tables(0).Rows(I_2)!SUM_IN) Then
                                    sOutKodop = sOutKodop & """" & FormatSumForXML3(CDec(DS_OTC_R3.Tables(0).Rows(I_2)!SUM_IN)) & ""","
                                Else
                                    sOutKodop = sOutKodop & """"","
                                End If
                                sOutKodop = sOutKodop & """П"","
                                sOutKodop = sOutKodop & """3"","
                                sOutKodop = sOutKodop & """0"","
                                sOutKodop = sOutKodop & """1"""
                                st_out.WriteLine(sOutKodop)
                            End If
                        Next I_2
                    Next I_1
                Next I
            End If
        Catch sExc As Exception
            ' Same error handling as section 1, with the section number in the message; sections 3
            ' to 6 are not written.
            ExportToKLIKO_012019 = False
            st_out.Close()
            StatusBarPanel1.Text = ""
            MsgError("Ошибка формирования Раздела 2." & vbNewLine & _
                                   sExc.ToString(), Me.Text)
            Exit Function
        End Try


        '-----------------------------------------
        'Описание : начало заполнения раздела 3
        '-----------------------------------------
        sOut = ""
        sOutKodop = ""
        Try
            ' Section 3 reads one result set per query: totals come from Tables(0) together with
            ' the names, unlike section 1, and there are no balance columns, so every line here
            ' has eight fields.
            st_out.WriteLine("<" & sTypeReport & "66411>")
            '-----------------------------------------
            'Описание : ОПР по кодам валют
            '-----------------------------------------
            Dim SQL_OPR_R3 As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R3_EXPORT  @BANK_ID = " & gBANK_ID.ToString() & ", @UID     = " & BCCAS.Current.User.UID.ToString() & ", @YEAR    = '" & sYear.Trim() & "' , @MONTH   = '" & sMonth.Trim() & "',  @N_DEC   = " & IIf(cmbDec.Text.Trim().Length > 0, cmbDec.Text.Trim(), "NULL"), gConString)
            SQL_OPR_R3.SelectCommand.CommandTimeout = gCommandTimeout
            DS_OTC_R1.Clear()
            SQL_OPR_R3.Fill(DS_OTC_R1)

            ' Placeholder with eight fields, matching the shorter layout of this section.
            If DS_OTC_R1.Tables(0).Rows.Count = 0 Then 'нет отчетов
                sOut = ""
                sOut = """"",""Данные отсутствуют"","""","""","""",""1"",""1"","""""
                st_out.WriteLine(sOut)
            Else
                For I = 0 To DS_OTC_R1.Tables(0).Rows.Count - 1 'по кодам валют
                    '-----------------------------------------
                    'Описание : записать итоги за период по выбранной валюте
                    '-----------------------------------------
                    sOut = ""
                    sOut = """" & DS_OTC_R1.Tables(0).Rows(I)!KVAL.ToString.Trim & ""","
                    sOut = sOut & """" & DS_OTC_R1.Tables(0).Rows(I)!NAMEV.ToString.Trim & ""","
                    sOut = sOut & """" & "Всего" & ""","
                    ' Totals are read from the same row as KVAL and NAMEV, so no alignment with
                    ' another result set is needed here.
                    If Not IsDBNull(DS_OTC_R1.Tables(0).Rows(I)!TOTAL_SUM_OUT) Then
                        sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R1.Tables(0).Rows(I)!TOTAL_SUM_OUT)) & ""","
                    Else
                        sOut = sOut & """"","
                    End If
                    '7 поле
                    If Not IsDBNull(DS_OTC_R1.Tables(0).Rows(I)!TOTAL_SUM_IN) Then
                        sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R1.Tables(0).Rows(I)!TOTAL_SUM_IN)) & ""","
                    Else
                        sOut = sOut & """"","
                    End If
                    '8 поле
                    sOut = sOut & """" & "2" & ""","
                    '9 поле
                    sOut = sOut & """" & "1" & ""","
                    '10 поле
                    sOut = sOut & """" & "" & """"

                    st_out.WriteLine(sOut)

                    '-----------------------------------------
                    'Описание : записать коды операций за период по выбранной валюте
                    '-----------------------------------------
                    Dim SQL_KODOP_R3 As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R3_EXPORT_KODOP  @BANK_ID   = " & gBANK_ID.ToString() & ", @UID       = " & BCCAS.Current.User.UID.ToString() & ", @YEAR      = '" & sYear.Trim() & "' , @MONTH     = '" & sMonth.Trim() & "', @KVAL      = @pKVAL, @N_DEC     = " & IIf(cmbDec.Text.Trim().Length > 0, cmbDec.Text.Trim(), "NULL"), gConString)
                    SQL_KODOP_R3.SelectCommand.Parameters.AddWithValue("@pKVAL", DS_OTC_R1.Tables(0).Rows(I)!KVAL.ToString.Trim)
                    SQL_KODOP_R3.SelectCommand.CommandTimeout = gCommandTimeout
                    DS_OTC_R2.Clear()
                    SQL_KODOP_R3.Fill(DS_OTC_R2)

                    sOutKodop = ""
                    ' Detail lines have eight fields: currency, an empty field, KODOP, both sums,
                    ' then 2, 0 and 1. They omit the two empty balance fields that section 1
                    ' keeps.
                    For I_1 = 0 To DS_OTC_R2.Tables(0).Rows.Count - 1

                        sOutKodop = """" & DS_OTC_R1.Tables(0).Rows(I)!KVAL.ToString.Trim & ""","
                        sOutKodop = sOutKodop & """""" & ","
                        'Поле 3
                        If Not IsDBNull(DS_OTC_R2.Tables(0).Rows(I_1)!KODOP) Then
                            sOutKodop = sOutKodop & """" & DS_OTC_R2.Tables(0).Rows(I_1)!KODOP.ToString.Trim & ""","
                        Else
                            sOutKodop = sOutKodop & """"","
                        End If
                        'Поле 4
                        If Not IsDBNull(DS_OTC_R2.Tables(0).Rows(I_1)!SUM_OUT) Then
                            sOutKodop = sOutKodop & """" & FormatSumForXML3(CDec(DS_OTC_R2.Tables(0).Rows(I_1)!SUM_OUT)) & ""","
                        Else
                            sOutKodop = sOutKodop & """"","
                        End If
                        'Поле 5
                        If Not IsDBNull(DS_OTC_R2.Tables(0).Rows(I_1)!SUM_IN) Then
                            sOutKodop = sOutKodop & """" & FormatSumForXML3(CDec(DS_OTC_R2.Tables(0).Rows(I_1)!SUM_IN)) & ""","
                        Else
                            sOutKodop = sOutKodop & """"","
                        End If
                        sOutKodop = sOutKodop & """2"","
                        sOutKodop = sOutKodop & """0"","
                        sOutKodop = sOutKodop & """1"""

                        st_out.WriteLine(sOutKodop)
                    Next I_1

                Next I
            End If
        Catch sExc As Exception
            ' Same error handling as the earlier sections; sections 4 to 6 are not written.
            ExportToKLIKO_012019 = False
            st_out.Close()
            StatusBarPanel1.Text = ""
            MsgError("Ошибка формирования Раздела 3." & vbNewLine & _
                                   sExc.ToString(), Me.Text)
            Exit Function
        End Try


        '-----------------------------------------
        'Описание : начало заполнения раздела 4
        '-----------------------------------------
        sOut = ""
        sOutKodop = ""
        Try
            ' Section 4 repeats section 2's three-level layout, placeholder and line formats,
            ' using the R4 procedures instead of the R2 ones.
            st_out.WriteLine("<" & sTypeReport & "66444>")
            '-----------------------------------------
            'Описание : общие итоги по кодам валют
            '-----------------------------------------
            Dim SQL_Periods_TOTAL_R4 As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R4_EXPORT_KSTR  @BANK_ID   = " & gBANK_ID.ToString() & ", @UID       = " & BCCAS.Current.User.UID.ToString() & ", @YEAR      = '" & sYear.Trim() & "' , @MONTH     = '" & sMonth.Trim() & "', @N_DEC     = " & IIf(cmbDec.Text.Trim().Length > 0, cmbDec.Text.Trim(), "NULL"), gConString)
            SQL_Periods_TOTAL_R4.SelectCommand.CommandTimeout = gCommandTimeout
            ' Clears section 3's currency rows before the structure list is loaded.
            DS_OTC_R1.Clear()
            SQL_Periods_TOTAL_R4.Fill(DS_OTC_R1)

            If DS_OTC_R1.Tables(0).Rows.Count = 0 Then 'нет отчетов
                sOut = ""
                sOut = """"",""Данные отсутствуют"","""","""","""","""",""З"",""1"",""1"","""""
                st_out.WriteLine(sOut)
            Else
                For I = 0 To DS_OTC_R1.Tables(0).Rows.Count - 1 'по кодам структур
                    '-----------------------------------------
                    'Описание : записать итоги за период по выбранной структуре
                    '-----------------------------------------
                    sOut = ""
                    sOut = """" & DS_OTC_R1.Tables(0).Rows(I)!KSTR.ToString.Trim & ""","
                    If Not IsDBNull(DS_OTC_R1.Tables(0).Rows(I)!NAMES_FULL) Then
                        sOut = sOut & """" & ChangeQuotes(DS_OTC_R1.Tables(0).Rows(I)!NAMES_FULL.ToString.Trim) & ""","
                    Else
                        sOut = sOut & """"","
                    End If
                    sOut = sOut & """"","
                    'Поле 4
                    sOut = sOut & """"","
                    sOut = sOut & """"","
                    sOut = sOut & """"","
                    sOut = sOut & """Г"","
                    'Поле 7
                    sOut = sOut & """2"","
                    'Поле 8
                    sOut = sOut & """" & "1" & ""","
                    'Поле 9
                    sOut = sOut & """" & "" & """"

                    st_out.WriteLine(sOut)

                    '-----------------------------------------
                    'Описание : записать данные за период по выбранной структуре
                    '-----------------------------------------
                    Dim SQL_Periods_TOTAL_R42 As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R4_EXPORT_KVAL  @BANK_ID  = " & gBANK_ID.ToString() & ", @UID      = " & BCCAS.Current.User.UID.ToString() & ", @YEAR     = '" & sYear.Trim() & "' , @MONTH    = '" & sMonth.Trim() & "', @KSTR     = @pKSTR, @N_DEC    = " & IIf(cmbDec.Text.Trim().Length > 0, cmbDec.Text.Trim(), "NULL"), gConString)
                    SQL_Periods_TOTAL_R42.SelectCommand.Parameters.AddWithValue("@pKSTR", DS_OTC_R1.Tables(0).Rows(I)!KSTR.ToString.Trim)
                    SQL_Periods_TOTAL_R42.SelectCommand.CommandTimeout = gCommandTimeout
                    DS_OTC_R2.Clear()
                    SQL_Periods_TOTAL_R42.Fill(DS_OTC_R2)

                    For I_1 = 0 To DS_OTC_R2.Tables(0).Rows.Count - 1 'по кодам валют

                        Dim SQL_KODOP_R4 As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R4_EXPORT_KODOP  @BANK_ID  = " & gBANK_ID.ToString() & ", @UID      = " & BCCAS.Current.User.UID.ToString() & ", @YEAR     = '" & sYear.Trim() & "' , @MONTH    = '" & sMonth.Trim() & "', @KSTR     = @pKSTR, @KVAL     = @pKVAL, @N_DEC    = " & IIf(cmbDec.Text.Trim().Length > 0, cmbDec.Text.Trim(), "NULL"), gConString)
                        SQL_KODOP_R4.SelectCommand.Parameters.AddWithValue("@pKSTR", DS_OTC_R1.Tables(0).Rows(I)!KSTR.ToString.Trim)
                        SQL_KODOP_R4.SelectCommand.Parameters.AddWithValue("@pKVAL", DS_OTC_R2.Tables(0).Rows(I_1)!KVAL.ToString.Trim)
                        SQL_KODOP_R4.SelectCommand.CommandTimeout = gCommandTimeout
                        DS_OTC_R3.Clear()
                        SQL_KODOP_R4.Fill(DS_OTC_R3)

                        ' As in section 2, the first operation row of each structure and currency
                        ' pair ends with Д, 3, 1 and an empty field, and later rows end with П, 3,
                        ' 0, 1.
                        For I_2 = 0 To DS_OTC_R3.Tables(0).Rows.Count - 1
                            If I_2 = 0 Then
                                sOut = ""
                                sOut = """" & DS_OTC_R1.Tables(0).Rows(I)!KSTR.ToString.Trim & ""","
                                sOut = sOut & """""" & "," 'номер п/п
                                sOut = sOut & """" & DS_OTC_R2.Tables(0).Rows(I_1)!KVAL.ToString.Trim & ""","
                                If Not IsDBNull(DS_OTC_R3.Tables(0).Rows(I_2)!KODOP) Then
                                    sOut = sOut & """" & DS_OTC_R3.Tables(0).Rows(I_2)!KODOP.ToString.Trim & ""","
                                Else
                                    sOut = sOut & """"","
                                End If
                                If Not IsDBNull(DS_OTC_R3.Tables(0).Rows(I_2)!SUM_OUT) Then
                                    sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R3.Tables(0).Rows(I_2)!SUM_OUT)) & ""","
                                Else
                                    sOut = sOut & """"","
                                End If
                                If Not IsDBNull(DS_OTC_R3.Tables(0).Rows(I_2)!SUM_IN) Then
                                    sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R3.Tables(0).Rows(I_2)!SUM_IN)) & ""","
                                Else
                                    sOut = sOut & """"","
                                End If
                                sOut = sOut & """Д"","
                                sOut = sOut & """3"","
                                sOut = sOut & """1"","
                                sOut = sOut & """"""
                                st_out.WriteLine(sOut)
                            Else
                                sOutKodop = ""

                                sOutKodop = """" & DS_OTC_R1.Tables(0).Rows(I)!KSTR.ToString.Trim & ""","
                                sOutKodop = sOutKodop & """""," 'номер п/п
                                sOutKodop = sOutKodop & """" & DS_OTC_R2.Tables(0).Rows(I_1)!KVAL.ToString.Trim & ""","
                                If Not IsDBNull(DS_OTC_R3.Tables(0).Rows(I_2)!KODOP) Then
                                    sOutKodop = sOutKodop & """" & DS_OTC_R3.Tables(0).Rows(I_2)!KODOP.ToString.Trim & ""","
                                Else
                                    sOutKodop = sOutKodop & """"","
                                End If
                                If Not IsDBNull(DS_OTC_R3.Tables(0).Rows(I_2)!SUM_OUT) Then
                                    sOutKodop = sOutKodop & """" & FormatSumForXML3(CDec(DS_OTC_R3.Tables(0).Rows(I_2)!SUM_OUT)) & ""","
                                Else
                                    sOutKodop = sOutKodop & """"","
                                End If
                                If Not IsDBNull(DS_OTC_R3.Tables(0).Rows(I_2)!SUM_IN) Then
                                    sOutKodop = sOutKodop & """" & FormatSumForXML3(CDec(DS_OTC_R3.Tables(0).Rows(I_2)!SUM_IN)) & ""","
                                Else
                                    sOutKodop = sOutKodop & """"","
                                End If
                                sOutKodop = sOutKodop & """П"","
                                sOutKodop = sOutKodop & """3"","
                                sOutKodop = sOutKodop & """0"","
                                sOutKodop = sOutKodop & """1"""

                                st_out.WriteLine(sOutKodop)
                            End If
                        Next I_2
                    Next I_1
                Next I
            End If
        Catch sExc As Exception
            ' Same error handling as before; sections 5 and 6 are not written.
            ExportToKLIKO_012019 = False
            st_out.Close()
            StatusBarPanel1.Text = ""
            MsgError("Ошибка формирования Раздела 4." & vbNewLine & _
                                   sExc.ToString(), Me.Text)
            Exit Function
        End Try

        '-----------------------------------------
        'Описание : начало заполнения раздела 5
        '-----------------------------------------
        sOut = ""
        sOutKodop = ""
        Try
            ' Section 5 makes one procedure call for both account kinds: Tables(0) and Tables(1)
            ' hold the БН operation rows and totals, Tables(2) and Tables(3) the ЮН ones. The ЮН
            ' block after this one reads the same DataSet, so nothing may clear or refill
            ' DS_OTC_R1 between the two.
            st_out.WriteLine("<" & sTypeReport & "6642>")

            Dim SQL_Periods_R5 As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R5_EXPORT  @BANK_ID  = " & gBANK_ID.ToString() & ", @UID      = " & BCCAS.Current.User.UID.ToString() & ", @YEAR     = '" & sYear.Trim() & "' , @MONTH    = '" & sMonth.Trim() & "', @N_DEC    = " & IIf(cmbDec.Text.Trim().Length > 0, cmbDec.Text.Trim(), "NULL"), gConString)
            SQL_Periods_R5.SelectCommand.CommandTimeout = gCommandTimeout
            DS_OTC_R1.Clear()
            ' The emptiness test that follows uses And, which evaluates every operand, so
            ' Tables(1) must have a first row with non-null amounts even when operation rows
            ' exist; a null fails the cast and ends in this section's error. The placeholder is
            ' written only when there are no operation rows and all four amounts are zero.
            SQL_Periods_R5.Fill(DS_OTC_R1)

            '-----------------------------------------
            'Описание : данные по счетам БН
            '-----------------------------------------
            If DS_OTC_R1.Tables(0).Rows.Count = 0 And CDec(DS_OTC_R1.Tables(1).Rows(0)!REST_BEGIN) = 0 And _
                    CDec(DS_OTC_R1.Tables(1).Rows(0)!REST_END) = 0 And CDec(DS_OTC_R1.Tables(1).Rows(0)!TOTAL_SUM_OUT) = 0 And _
                    CDec(DS_OTC_R1.Tables(1).Rows(0)!TOTAL_SUM_IN) = 0 Then 'нет отчетов
                sOut = ""
                ' Placeholder with seven fields, the width of every line in this section.
                sOut = """"",""Данные отсутствуют"","""","""",""1"",""1"","""""
                st_out.WriteLine(sOut)
            Else
                ' For each totals row three lines are written, all starting with БН: the Всего
                ' line with both sums and 2, 1, empty; the opening-balance line with an empty
                ' third field, REST_BEGIN and 2, 2, empty; and the closing-balance line with
                ' REST_END and 2, 3, empty. Each has seven fields.
                For I = 0 To DS_OTC_R1.Tables(1).Rows.Count - 1
                    sOut = ""
                    sOut = """" & "БН" & ""","
                    sOut = sOut & """" & "Всего" & ""","
                    If Not IsDBNull(DS_OTC_R1.Tables(1).Rows(I)!TOTAL_SUM_OUT) Then
                        sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R1.Tables(1).Rows(I)!TOTAL_SUM_OUT)) & ""","
                    Else
                        sOut = sOut & """"","
                    End If
                    If Not IsDBNull(DS_OTC_R1.Tables(1).Rows(I)!TOTAL_SUM_IN) Then
                        sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R1.Tables(1).Rows(I)!TOTAL_SUM_IN)) & ""","
                    Else
                        sOut = sOut & """"","
                    End If
                    sOut = sOut & """" & "2" & ""","
                    sOut = sOut & """" & "1" & ""","
                    sOut = sOut & """" & "" & """"

                    st_out.WriteLine(sOut)

                    sOut = ""
                    sOut = """" & "БН" & ""","
                    sOut = sOut & """" & "Остатки на начало отч. периода" & ""","
                    '3
                    sOut = sOut & """" & "" & ""","

                    If Not IsDBNull(DS_OTC_R1.Tables(1).Rows(I)!REST_BEGIN) Then
                        sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R1.Tables(1).Rows(I)!REST_BEGIN)) & ""","
                    Else
                        sOut = sOut & """"","
                    End If
                    '4
                    sOut = sOut & """" & "2" & ""","
                    '5
                    sOut = sOut & """" & "2" & ""","
                    '6
                    sOut = sOut & """" & "" & """"

                    st_out.WriteLine(sOut)


                    sOut = ""
                    sOut = """" & "БН" & ""","
                    sOut = sOut & """" & "Остатки на конец отч. периода" & ""","
                    '3
                    sOut = sOut & """" & "" & ""","

                    If Not IsDBNull(DS_OTC_R1.Tables(1).Rows(I)!REST_END) Then
                        sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R1.Tables(1).Rows(I)!REST_END)) & ""","
                    Else
                        sOut = sOut & """"","
                    End If
                    '4
                    sOut = sOut & """" & "2" & ""","
                    '5
                    sOut = sOut & """" & "3" & ""","
                    '6
                    sOut = sOut & """" & "" & """"

                    st_out.WriteLine(sOut)

                    ' The operation lines follow the balance lines: БН, KODOP, both sums, then 2,
                    ' 0 and 3. They are seven fields with no label field, unlike the three lines
                    ' above.
                    For I_1 = 0 To DS_OTC_R1.Tables(0).Rows.Count - 1
                        sOut = ""
                        sOut = """" & "БН" & ""","
                        '3
                        If Not IsDBNull(DS_OTC_R1.Tables(0).Rows(I_1)!KODOP) Then
                            sOut = sOut & """" & DS_OTC_R1.Tables(0).Rows(I_1)!KODOP.ToString.Trim & ""","
                        Else
                            sOut = sOut & """"","
                        End If
                        '4
                        If Not IsDBNull(DS_OTC_R1.Tables(0).Rows(I_1)!SUM_OUT) Then
                            sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R1.Tables(0).Rows(I_1)!SUM_OUT)) & ""","
                        Else
                            sOut = sOut & """"","
                        End If
                        '5
                        If Not IsDBNull(DS_OTC_R1.Tables(0).Rows(I_1)!SUM_IN) Then
                            sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R1.Tables(0).Rows(I_1)!SUM_IN)) & ""","
                        Else
                            sOut = sOut & """"","
                        End If
                        '6
                        sOut = sOut & """" & "2" & ""","
                        '7 
                        sOut = sOut & """" & "0" & ""","
                        '8 
                        sOut = sOut & """" & "3" & """"

                        st_out.WriteLine(sOut)

                    Next I_1
                Next I
            End If
        Catch sExc As Exception
            ' An error here leaves the file ending in the БН part; the ЮН part and section 6 are
            ' not written.
            ExportToKLIKO_012019 = False
            st_out.Close()
            StatusBarPanel1.Text = ""
            MsgError("Ошибка формирования Раздела 5 (счёт БН)." & vbNewLine & _
                                   sExc.ToString(), Me.Text)
            Exit Function
        End Try
        sOut = ""
        sOutKodop = ""
        Try
            '-----------------------------------------
            'Описание : данные по счетам ЮН
            '-----------------------------------------
            st_out.WriteLine("<" & sTypeReport & "66422>")
            ' Same rule as for БН: Tables(3) must have a first row with non-null amounts, and the
            ' placeholder appears only when there are no ЮН operation rows and all four amounts
            ' are zero.
            If DS_OTC_R1.Tables(2).Rows.Count = 0 And CDec(DS_OTC_R1.Tables(3).Rows(0)!REST_BEGIN) = 0 And _
                    CDec(DS_OTC_R1.Tables(3).Rows(0)!REST_END) = 0 And CDec(DS_OTC_R1.Tables(3).Rows(0)!TOTAL_SUM_OUT) = 0 And _
                    CDec(DS_OTC_R1.Tables(3).Rows(0)!TOTAL_SUM_IN) = 0 Then 'нет отчетов
                sOut = ""
                sOut = """"",""Данные отсутствуют"","""","""",""1"",""1"","""""
                st_out.WriteLine(sOut)
            Else
                ' Same three-line pattern as for БН, with ЮН as the first field and the amounts
                ' taken from Tables(3).
                For I = 0 To DS_OTC_R1.Tables(3).Rows.Count - 1
                    sOut = ""
                    sOut = """" & "ЮН" & ""","
                    sOut = sOut & """" & "Всего" & ""","
                    If Not IsDBNull(DS_OTC_R1.Tables(3).Rows(I)!TOTAL_SUM_OUT) Then
                        sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R1.Tables(3).Rows(I)!TOTAL_SUM_OUT)) & ""","
                    Else
                        sOut = sOut & """"","
                    End If
                    If Not IsDBNull(DS_OTC_R1.Tables(3).Rows(I)!TOTAL_SUM_IN) Then
                        sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R1.Tables(3).Rows(I)!TOTAL_SUM_IN)) & ""","
                    Else
                        sOut = sOut & """"","
                    End If
                    sOut = sOut & """" & "2" & ""","
                    sOut = sOut & """" & "1" & ""","
                    sOut = sOut & """" & "" & """"

                    st_out.WriteLine(sOut)

                    sOut = ""
                    sOut = """" & "ЮН" & ""","
                    sOut = sOut & """" & "Остатки на начало отч. периода" & ""","
                    '3
                    sOut = sOut & """" & "" & ""","

                    If Not IsDBNull(DS_OTC_R1.Tables(3).Rows(I)!REST_BEGIN) Then
                        sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R1.Tables(3).Rows(I)!REST_BEGIN)) & ""","
                    Else
                        sOut = sOut & """"","
                    End If
                    '4
                    sOut = sOut & """" & "2" & ""","
                    '5
                    sOut = sOut & """" & "2" & ""","
                    '6
                    sOut = sOut & """" & "" & """"
                    st_out.WriteLine(sOut)

                    sOut = ""
                    sOut = """" & "ЮН" & ""","
                    sOut = sOut & """" & "Остатки на конец отч. периода" & ""","
                    '3
                    sOut = sOut & """" & "" & ""","

                    If Not IsDBNull(DS_OTC_R1.Tables(3).Rows(I)!REST_END) Then
                        sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R1.Tables(3).Rows(I)!REST_END)) & ""","
                    Else
                        sOut = sOut & """"","
                    End If
                    '4
                    sOut = sOut & """" & "2" & ""","
                    '5
                    sOut = sOut & """" & "3" & ""","
                    '6
                    sOut = sOut & """" & "" & """"
                    st_out.WriteLine(sOut)

                    ' ЮН operation lines, same seven fields as for БН, taken from Tables(2).
                    For I_1 = 0 To DS_OTC_R1.Tables(2).Rows.Count - 1

                        sOut = """" & "ЮН" & ""","
                        '3
                        If Not IsDBNull(DS_OTC_R1.Tables(2).Rows(I_1)!KODOP) Then
                            sOut = sOut & """" & DS_OTC_R1.Tables(2).Rows(I_1)!KODOP.ToString.Trim & ""","
                        Else
                            sOut = sOut & """"","
                        End If
                        '4
                        If Not IsDBNull(DS_OTC_R1.Tables(2).Rows(I_1)!SUM_OUT) Then
                            sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R1.Tables(2).Rows(I_1)!SUM_OUT)) & ""","
                        Else
                            sOut = sOut & """"","
                        End If
                        '5
                        If Not IsDBNull(DS_OTC_R1.Tables(2).Rows(I_1)!SUM_IN) Then
                            sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R1.Tables(2).Rows(I_1)!SUM_IN)) & ""","
                        Else
                            sOut = sOut & """"","
                        End If
                        '6
                        sOut = sOut & """" & "2" & ""","
                        '7
                        sOut = sOut & """" & "0" & ""","
                        '8
                        sOut = sOut & """" & "3" & """"

                        st_out.WriteLine(sOut)

                    Next I_1

                Next I
            End If
        Catch sExc As Exception
            ExportToKLIKO_012019 = False
            st_out.Close()
            StatusBarPanel1.Text = ""
            MsgError("Ошибка формирования Раздела 5 (счёт ЮН)." & vbNewLine & _
                                   sExc.ToString(), Me.Text)
            Exit Function
        End Try

        '-----------------------------------------
        'Описание : начало заполнения раздела 6
        '-----------------------------------------
        sOut = ""
        sOutKodop = ""
        Try
            ' Section 6 runs the same two procedures twice, once with @TYPE_SCHET 'БН' under this
            ' tag and once with 'ЮН' under the second tag; each structure gets an eight-field
            ' header and then its operation lines.
            st_out.WriteLine("<" & sTypeReport & "6643>")
            '-----------------------------------------
            'Описание : БН
            '-----------------------------------------
            sOut = ""

            Dim SQL_Periods_TOTAL_R6 As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R6_EXPORT_KSTR  @BANK_ID    = " & gBANK_ID.ToString() & ",  @UID        = " & BCCAS.Current.User.UID.ToString() & ", @YEAR       = '" & sYear.Trim() & "',  @MONTH      = '" & sMonth.Trim() & "',  @TYPE_SCHET = 'БН', @N_DEC      = " & IIf(cmbDec.Text.Trim().Length > 0, cmbDec.Text.Trim(), "NULL"), gConString)
            SQL_Periods_TOTAL_R6.SelectCommand.CommandTimeout = gCommandTimeout
            DS_OTC_R1.Clear()
            ' Clearing first drops the section 5 tables; the ЮН part of section 5 has already been
            ' written, so they are no longer needed.
            SQL_Periods_TOTAL_R6.Fill(DS_OTC_R1)

            ' Placeholder with eight fields, matching the header and detail lines of this section.
            If DS_OTC_R1.Tables(0).Rows.Count = 0 Then 'нет отчетов
                sOut = ""
                sOut = """"",""Данные отсутствуют"","""","""","""",""1"",""1"","""""
                st_out.WriteLine(sOut)
            Else
                For I = 0 To DS_OTC_R1.Tables(0).Rows.Count - 1
                    sOut = ""

                    ' A null KSTR gives an empty first field here and on every detail line below;
                    ' the detail query still receives it through ToString, which turns a null into
                    ' an empty string.
                    If Not IsDBNull(DS_OTC_R1.Tables(0).Rows(I)!KSTR) Then
                        sOut = """" & DS_OTC_R1.Tables(0).Rows(I)!KSTR.ToString.Trim & ""","
                    Else
                        sOut = """"","
                    End If

                    ' Header for one structure: KSTR, name after ChangeQuotes, three empty fields,
                    ' then 2, 1 and an empty field, eight fields in all.
                    If Not IsDBNull(DS_OTC_R1.Tables(0).Rows(I)!NAMES_FULL) Then
                        sOut = sOut & """" & ChangeQuotes(DS_OTC_R1.Tables(0).Rows(I)!NAMES_FULL.ToString.Trim) & ""","
                    Else
                        sOut = sOut & """"","
                    End If

                    'Поле 3
                    sOut = sOut & """"","
                    sOut = sOut & """"","
                    sOut = sOut & """"","
                    sOut = sOut & """2"","
                    'Поле 7
                    sOut = sOut & """1"","
                    'Поле 8
                    sOut = sOut & """"""
                    st_out.WriteLine(sOut)


                    ' Operation codes for this structure and account kind; KSTR goes as @pKSTR,
                    ' while the account kind is fixed in the text.
                    Dim SQL_Periods_TOTAL_R62 As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R6_EXPORT_KODOP  @BANK_ID    = " & gBANK_ID.ToString() & ",  @UID        = " & BCCAS.Current.User.UID.ToString() & ", @YEAR       = '" & sYear.Trim() & "',  @MONTH      = '" & sMonth.Trim() & "',  @KSTR       = @pKSTR,  @TYPE_SCHET = 'БН', @N_DEC      = " & IIf(cmbDec.Text.Trim().Length > 0, cmbDec.Text.Trim(), "NULL"), gConString)
                    SQL_Periods_TOTAL_R62.SelectCommand.Parameters.AddWithValue("@pKSTR", DS_OTC_R1.Tables(0).Rows(I)!KSTR.ToString.Trim)
                    SQL_Periods_TOTAL_R62.SelectCommand.CommandTimeout = gCommandTimeout
                    DS_OTC_R2.Clear()
                    SQL_Periods_TOTAL_R62.Fill(DS_OTC_R2)

                    sOutKodop = ""
                    ' Detail lines have eight fields: KSTR, an empty field, KODOP, both sums, then
                    ' 2, 0 and 1. A structure with no operation rows gets only its header.
                    For I_1 = 0 To DS_OTC_R2.Tables(0).Rows.Count - 1

                        sOutKodop = ""
                        If Not IsDBNull(DS_OTC_R1.Tables(0).Rows(I)!KSTR) Then
                            sOutKodop = """" & DS_OTC_R1.Tables(0).Rows(I)!KSTR.ToString.Trim & ""","
                        Else
                            sOutKodop = """"","
                        End If


                        sOutKodop = sOutKodop & """"","
                        'Поле 3
                        If Not IsDBNull(DS_OTC_R2.Tables(0).Rows(I_1)!KODOP) Then
                            sOutKodop = sOutKodop & """" & DS_OTC_R2.Tables(0).Rows(I_1)!KODOP.ToString.Trim & ""","
                        Else
                            sOutKodop = sOutKodop & """"","
                        End If
                        'Поле 4
                        If Not IsDBNull(DS_OTC_R2.Tables(0).Rows(I_1)!SUM_OUT) Then
                            sOutKodop = sOutKodop & """" & FormatSumForXML3(CDec(DS_OTC_R2.Tables(0).Rows(I_1)!SUM_OUT)) & ""","
                        Else
                            sOutKodop = sOutKodop & """"","
                        End If
                        'Поле 5
                        If Not IsDBNull(DS_OTC_R2.Tables(0).Rows(I_1)!SUM_IN) Then
                            sOutKodop = sOutKodop & """" & FormatSumForXML3(CDec(DS_OTC_R2.Tables(0).Rows(I_1)!SUM_IN)) & ""","
                        Else
                            sOutKodop = sOutKodop & """"","
                        End If
                        sOutKodop = sOutKodop & """2"","
                        sOutKodop = sOutKodop & """0"","
                        sOutKodop = sOutKodop & """1"""
                        st_out.WriteLine(sOutKodop)
                    Next I_1
                Next I
            End If
        Catch sExc As Exception
            ' Error in the БН part: the file ends there and the ЮН part is not written.
            ExportToKLIKO_012019 = False
            st_out.Close()
            StatusBarPanel1.Text = ""
            MsgError("Ошибка формирования Раздела 6 (счёт БН)." & vbNewLine & _
                                   sExc.ToString(), Me.Text)
            Exit Function
        End Try
        sOut = ""
        sOutKodop = ""
        Try
            st_out.WriteLine("<" & sTypeReport & "66433>")
            '-----------------------------------------
            'Описание : ЮН
            '-----------------------------------------
            sOut = ""

            ' ЮН pass with the same procedures, placeholder and line formats as the БН pass,
            ' differing only in the fixed account kind and the tag.
            Dim SQL_Periods_TOTAL_R63 As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R6_EXPORT_KSTR  @BANK_ID    = " & gBANK_ID.ToString() & ",  @UID        = " & BCCAS.Current.User.UID.ToString() & ", @YEAR       = '" & sYear.Trim() & "',  @MONTH      = '" & sMonth.Trim() & "',  @TYPE_SCHET = 'ЮН', @N_DEC      = " & IIf(cmbDec.Text.Trim().Length > 0, cmbDec.Text.Trim(), "NULL"), gConString)
            DS_OTC_R1.Clear()
            SQL_Periods_TOTAL_R63.SelectCommand.CommandTimeout = gCommandTimeout
            SQL_Periods_TOTAL_R63.Fill(DS_OTC_R1)

            If DS_OTC_R1.Tables(0).Rows.Count = 0 Then 'нет отчетов
                sOut = ""
                sOut = """"",""Данные отсутствуют"","""","""","""",""1"",""1"","""""
                st_out.WriteLine(sOut)
            Else
                For I = 0 To DS_OTC_R1.Tables(0).Rows.Count - 1
                    sOut = ""

                    If Not IsDBNull(DS_OTC_R1.Tables(0).Rows(I)!KSTR) Then
                        sOut = """" & DS_OTC_R1.Tables(0).Rows(I)!KSTR.ToString.Trim & ""","
                    Else
                        sOut = """"","
                    End If

                    If Not IsDBNull(DS_OTC_R1.Tables(0).Rows(I)!NAMES_FULL) Then
                        sOut = sOut & """" & ChangeQuotes(DS_OTC_R1.Tables(0).Rows(I)!NAMES_FULL.ToString.Trim) & ""","
                    Else
                        sOut = sOut & """"","
                    End If

                    'Поле 3
                    sOut = sOut & """"","
                    sOut = sOut & """"","
                    sOut = sOut & """"","
                    sOut = sOut & """2"","
                    'Поле 7
                    sOut = sOut & """1"","
                    'Поле 8
                    sOut = sOut & """"""
                    st_out.WriteLine(sOut)

                    Dim SQL_Periods_TOTAL_R63_KODOP As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R6_EXPORT_KODOP  @BANK_ID     = " & gBANK_ID.ToString() & ",  @UID         = " & BCCAS.Current.User.UID.ToString() & ", @YEAR        = '" & sYear.Trim() & "',  @MONTH       = '" & sMonth.Trim() & "',  @KSTR        = @pKSTR,  @TYPE_SCHET  = 'ЮН', @N_DEC       = " & IIf(cmbDec.Text.Trim().Length > 0, cmbDec.Text.Trim(), "NULL"), gConString)
                    SQL_Periods_TOTAL_R63_KODOP.SelectCommand.Parameters.AddWithValue("@pKSTR", DS_OTC_R1.Tables(0).Rows(I)!KSTR.ToString.Trim)
                    SQL_Periods_TOTAL_R63_KODOP.SelectCommand.CommandTimeout = gCommandTimeout
                    DS_OTC_R2.Clear()
                    SQL_Periods_TOTAL_R63_KODOP.Fill(DS_OTC_R2)

                    sOutKodop = ""
                    For I_1 = 0 To DS_OTC_R2.Tables(0).Rows.Count - 1

                        sOutKodop = ""
                        If Not IsDBNull(DS_OTC_R1.Tables(0).Rows(I)!KSTR) Then
                            sOutKodop = """" & DS_OTC_R1.Tables(0).Rows(I)!KSTR.ToString.Trim & ""","
                        Else
                            sOutKodop = """"","
                        End If


                        sOutKodop = sOutKodop & """"","
                        'Поле 3
                        If Not IsDBNull(DS_OTC_R2.Tables(0).Rows(I_1)!KODOP) Then
                            sOutKodop = sOutKodop & """" & DS_OTC_R2.Tables(0).Rows(I_1)!KODOP.ToString.Trim & ""","
                        Else
                            sOutKodop = sOutKodop & """"","
                        End If
                        'Поле 4
                        If Not IsDBNull(DS_OTC_R2.Tables(0).Rows(I_1)!SUM_OUT) Then
                            sOutKodop = sOutKodop & """" & FormatSumForXML3(CDec(DS_OTC_R2.Tables(0).Rows(I_1)!SUM_OUT)) & ""","
                        Else
                            sOutKodop = sOutKodop & """"","
                        End If
                        'Поле 5
                        If Not IsDBNull(DS_OTC_R2.Tables(0).Rows(I_1)!SUM_IN) Then
                            sOutKodop = sOutKodop & """" & FormatSumForXML3(CDec(DS_OTC_R2.Tables(0).Rows(I_1)!SUM_IN)) & ""","
                        Else
                            sOutKodop = sOutKodop & """"","
                        End If
                        sOutKodop = sOutKodop & """2"","
                        sOutKodop = sOutKodop & """0"","
                        sOutKodop = sOutKodop & """1"""
                        st_out.WriteLine(sOutKodop)

                    Next I_1
                Next I
            End If
        Catch sExc As Exception
            ' Error in the last part; everything before it stays in the file.
            ExportToKLIKO_012019 = False
            st_out.Close()
            StatusBarPanel1.Text = ""
            MsgError("Ошибка формирования Раздела 6 (счёт ЮН)." & vbNewLine & _
                                   sExc.ToString(), Me.Text)
            Exit Function
        End Try

        ' Reached only when every section succeeded. Closing flushes the writer, so the file is
        ' complete only after this call, and the result stays True.
        st_out.Close()
        StatusBarPanel1.Text = ""
    End Function

    '------------------------------------------------------------------------
    'Описание : экспорт данных за произвольный временной период
    '------------------------------------------------------------------------
    Private Function ExportToKLIKO_022022() As Boolean
        '-----------------------------------------
        'Описание : объявление переменных
        '-----------------------------------------
        Dim DS_OTC_R1 As New DataSet                'раздел 1
        Dim DS_OTC_R2 As New DataSet                'для раздела 1 при разбивке по кодам операций
        Dim DS_OTC_R3 As New DataSet                'раздел 3 при разбивке по кодам операций
        Dim I As Integer, I_1 As Integer            'индексная переменная для DS_OTC_R1
        Dim st_out As System.IO.StreamWriter        'ключ открытого файла обмена
        Dim sOut As String = ""                     'строка на запись в файл обмена (для обычных данных таблицы DS_OTC_R1)
        Dim sOutKodop As String = ""                'строка на запись в файл обмена (для кодовых данных таблицы DS_OTC_R2)
        Dim sTypeReport As String = "V"             'для определения периодов выгрузки для KLIKO 66411
        ' Writes only section 1, in the same ten-field layout as the monthly export, for the date
        ' range in tbD_BEG and tbD_END and with the V prefix, so the file holds a single <V6641>
        ' section.
        ExportToKLIKO_022022 = True

        '-----------------------------------------
        'Описание : удаление файла обмена
        '-----------------------------------------
        StatusBarPanel1.Text = "... Ждите. Выполняется экспорт информации ..."
        Try
            ' As in the monthly export, a failed delete is ignored and a locked file is reported
            ' by the open that follows.
            Kill(tbPath.Text.Trim()) 'создать новый файл
        Catch sExc As Exception

        End Try

        '-----------------------------------------
        'Описание : создание файла обмена
        '-----------------------------------------
        Try
            ' Code page 866, overwrite mode; a failure here returns False before anything is
            ' written.
            st_out = New System.IO.StreamWriter(tbPath.Text.Trim(), False, System.Text.Encoding.GetEncoding(866))
        Catch sExc As Exception
            ExportToKLIKO_022022 = False
            StatusBarPanel1.Text = ""
            MsgError("Файл с экспортом данных не сформирован." & vbNewLine & _
                                  "Ошибка открытия файла " & tbPath.Text.Trim() & vbNewLine & _
                                  "Возможно файл открыт или используется другим Пользователем или каталог, в котором формируется файл имеет разрешение только на чтение." & vbNewLine & _
                                  sExc.ToString(), Me.Text)
            Exit Function
        End Try

        '-----------------------------------------
        'Описание : начало заполнения раздела 1
        '-----------------------------------------
        Try
            st_out.WriteLine("<" & sTypeReport & "6641>")
            '-----------------------------------------
            'Описание : общие итоги по кодам валют
            '-----------------------------------------

            Dim SQL_Periods_TOTAL_R1 As New SqlClient.SqlDataAdapter("EXECUTE F664_4_PERIOD_R1_EXPORT  @BANK_ID = " & gBANK_ID.ToString() & ", @UID     = " & BCCAS.Current.User.UID.ToString() & ", @D_BEG   = " & FormatDateForSQL(tbD_BEG.Text.Trim()) & ",  @D_END   = " & FormatDateForSQL(tbD_END.Text.Trim()), gConString)
            ' Both dates go through FormatDateForSQL and are placed in the text; no decade is
            ' passed. As in the monthly version, totals are read from Tables(1) at the currency's
            ' index, so the procedure must return them aligned row for row with the currencies in
            ' Tables(0).
            SQL_Periods_TOTAL_R1.SelectCommand.CommandTimeout = gCommandTimeout
            SQL_Periods_TOTAL_R1.Fill(DS_OTC_R1)

            ' Same ten-field placeholder as the monthly section 1.
            If DS_OTC_R1.Tables(0).Rows.Count = 0 Then 'нет отчетов
                sOut = ""
                sOut = """"",""Данные отсутствуют"","""","""","""","""","""",""1"",""1"","""""
                st_out.WriteLine(sOut)
            Else
                For I = 0 To DS_OTC_R1.Tables(0).Rows.Count - 1 'по кодам валют
                    '-----------------------------------------
                    'Описание : записать итоги за период по выбранной валюте
                    '-----------------------------------------
                    sOut = ""
                    sOut = """" & DS_OTC_R1.Tables(0).Rows(I)!KVAL.ToString.Trim & ""","
                    sOut = sOut & """" & DS_OTC_R1.Tables(0).Rows(I)!NAMEV.ToString.Trim & ""","
                    sOut = sOut & """" & "Всего" & ""","
                    If Not IsDBNull(DS_OTC_R1.Tables(1).Rows(I)!TOTAL_SUM_OUT) Then
                        sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R1.Tables(1).Rows(I)!TOTAL_SUM_OUT)) & ""","
                    Else
                        sOut = sOut & """"","
                    End If
                    '7 поле
                    If Not IsDBNull(DS_OTC_R1.Tables(1).Rows(I)!TOTAL_SUM_IN) Then
                        sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R1.Tables(1).Rows(I)!TOTAL_SUM_IN)) & ""","
                    Else
                        sOut = sOut & """"","
                    End If
                    '8 поле   остаток на начало или пусто для рублей
                    If DS_OTC_R1.Tables(0).Rows(I)!KVAL.ToString.Trim = "643" Then
                        sOut = sOut & """"","
                    Else

                        If Not IsDBNull(DS_OTC_R1.Tables(0).Rows(I)!REST_BEGIN) Then
                            sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R1.Tables(0).Rows(I)!REST_BEGIN)) & ""","
                        Else
                            sOut = sOut & """"","
                        End If
                    End If
                    '9 поле   остаток на конец или пусто для рублей
                    If DS_OTC_R1.Tables(0).Rows(I)!KVAL.ToString.Trim = "643" Then
                        sOut = sOut & """"","
                    Else
                        If Not IsDBNull(DS_OTC_R1.Tables(0).Rows(I)!REST_END) Then
                            sOut = sOut & """" & FormatSumForXML3(CDec(DS_OTC_R1.Tables(0).Rows(I)!REST_END)) & ""","
                        Else
                            sOut = sOut & """"","
                        End If
                    End If
                    '10 поле
                    sOut = sOut & """" & "2" & ""","
                    '11 поле
                    sOut = sOut & """" & "1" & ""","
                    '12 поле
                    sOut = sOut & """" & "" & """"
                    st_out.WriteLine(sOut)

                    '-----------------------------------------
                    'Описание : записать коды операций за период по выбранной валюте
                    '-----------------------------------------
                    Dim SQL_KODOP_R1 As New SqlClient.SqlDataAdapter("EXECUTE F664_4_PERIOD_R1_EXPORT_KODOP  @BANK_ID   = " & gBANK_ID.ToString() & ", @UID       = " & BCCAS.Current.User.UID.ToString() & ", @D_BEG     = " & FormatDateForSQL(tbD_BEG.Text.Trim()) & ",  @D_END     = " & FormatDateForSQL(tbD_END.Text.Trim()) & ",  @KVAL      = @pKVAL", gConString)
                    ' The currency is the only real parameter; the date range is repeated in the
                    ' text for every currency's query.
                    SQL_KODOP_R1.SelectCommand.Parameters.AddWithValue("@pKVAL", DS_OTC_R1.Tables(0).Rows(I)!KVAL.ToString.Trim)
                    SQL_KODOP_R1.SelectCommand.CommandTimeout = gCommandTimeout
                    DS_OTC_R2.Clear()
                    SQL_KODOP_R1.Fill(DS_OTC_R2)

                    sOutKodop = ""
                    ' Detail lines match the monthly section 1: currency, empty, KODOP, both sums,
                    ' two empty fields, then 2, 0 and 1.
                    For I_1 = 0 To DS_OTC_R2.Tables(0).Rows.Count - 1

                        sOutKodop = """" & DS_OTC_R1.Tables(0).Rows(I)!KVAL.ToString.Trim & ""","
                        sOutKodop = sOutKodop & """""" & ","
                        'Поле 3
                        If Not IsDBNull(DS_OTC_R2.Tables(0).Rows(I_1)!KODOP) Then
                            sOutKodop = sOutKodop & """" & DS_OTC_R2.Tables(0).Rows(I_1)!KODOP.ToString.Trim & ""","
                        Else
                            sOutKodop = sOutKodop & """"","
                        End If
                        'Поле 4
                        If Not IsDBNull(DS_OTC_R2.Tables(0).Rows(I_1)!SUM_OUT) Then
                            sOutKodop = sOutKodop & """" & FormatSumForXML3(CDec(DS_OTC_R2.Tables(0).Rows(I_1)!SUM_OUT)) & ""","
                        Else
                            sOutKodop = sOutKodop & """"","
                        End If
                        'Поле 5
                        If Not IsDBNull(DS_OTC_R2.Tables(0).Rows(I_1)!SUM_IN) Then
                            sOutKodop = sOutKodop & """" & FormatSumForXML3(CDec(DS_OTC_R2.Tables(0).Rows(I_1)!SUM_IN)) & ""","
                        Else
                            sOutKodop = sOutKodop & """"","
                        End If
                        sOutKodop = sOutKodop & """"","
                        sOutKodop = sOutKodop & """"","
                        sOutKodop = sOutKodop & """2"","
                        sOutKodop = sOutKodop & """0"","
                        sOutKodop = sOutKodop & """1"""
                        st_out.WriteLine(sOutKodop)

                    Next I_1
                Next I
            End If
        Catch sExc As Exception
            ' Any error closes the file, clears the status text and returns False; btnRun_Click
            ' then reports that preparation was not performed.
            ExportToKLIKO_022022 = False
            st_out.Close()
            StatusBarPanel1.Text = ""
            MsgError("Ошибка формирования Раздела 1." & vbNewLine & _
                                   sExc.ToString(), Me.Text)
            Exit Function
        End Try
        ' Closing flushes the single section to disk; the result stays True.
        st_out.Close()
        StatusBarPanel1.Text = ""
    End Function

    '------------------------------------------------------------------------
    'Описание : проверка информации перед выгрузкой данных
    '------------------------------------------------------------------------
    Private Function ErrorForEdit(ByVal gBANK_ID As String, ByVal sYear As String, ByVal sMonth As String, ByVal cmbDec As ComboBox, ByVal D_BEG As String, ByVal D_END As String) As Boolean
        ' Runs the data checks for the chosen period and writes their findings to F664WARN.TXT in
        ' the log folder. Returns True when a check found rows or failed; the export runs either
        ' way. In period mode it is called with an empty year and month and cmbDec set to Nothing,
        ' and these go to the procedures as NULL.
        Dim SQL_DataAdapter1 As System.Data.SqlClient.SqlDataAdapter
        Dim SQL_Data_Set_Counterparty As New DataSet
        Dim SQL_Data_Set_Oplata_no_schet_ID As New DataSet
        Dim SQL_Data_Set_Schet_no_Type As New DataSet
        Dim SQL_Data_Set_kod_STRANa_REGISTR As New DataSet
        Dim SQL_Data_Set_Oplata_no_kod_STRANa_REGISTR As New DataSet
        Dim SQL_Data_Set_no_VALP As New DataSet
        Dim SQL_Data_Set_no_OSTATKI As New DataSet
        Dim SQL_Data_Set_no_OSTATKI_With_VALP As New DataSet
        Dim SQL_Data_Set_Select_data As New DataSet

        Dim nError As Boolean = False
        Dim I As Integer
        ' FreeFile returns an unused file number. Opening for Output replaces any earlier
        ' F664WARN.TXT, so the log always describes only the latest run.
        Dim FileNumError As Integer = FreeFile()
        Dim sPath As String
        ' A folder that does not end in a backslash gets one, so a folder ending in Logs becomes
        ' Logs\ and the file name can be appended directly.
        If Mid(Trim(gPathProtokol), Len(Trim(gPathProtokol)), 1) <> "\" Then
            sPath = gPathProtokol & "\"
        Else
            sPath = gPathProtokol
        End If
        FileOpen(FileNumError, sPath & "F664WARN.TXT", OpenMode.Output)
        ' Print does not end the line, so every later entry starts with vbNewLine. The log opens
        ' with its own full path followed by a title.
        Print(FileNumError, sPath & "F664WARN.TXT" & vbNewLine)
        Print(FileNumError, "Протокол экспорта информации в программу подготовки отчётности KLIKO")

        'подготовка строки параметров
        sYear = sYear.Trim
        ' Trimmed so the Length tests below treat a blank year or month as absent and send NULL.
        sMonth = sMonth.Trim

        ' sError receives the RC value returned by the balance check.
        Dim sParam As String, sError As Integer
        ' In month mode D_BEG is empty and both dates stay empty; in period mode both are
        ' converted with FormatDateForSQL. Only D_BEG's length is tested, so D_END is converted
        ' under the same condition.
        If D_BEG.Length > 0 Then
            D_BEG = FormatDateForSQL(D_BEG)
            D_END = FormatDateForSQL(D_END)
        End If

        ' One parameter string serves every generic check below. Empty year, month, decade or
        ' dates become NULL. For month 3 without a decade the result is @YEAR = 'Y', @MONTH =
        ' '03', @N_DEC = NULL, @PERIOD_BEG = NULL and @PERIOD_END = NULL, where Y is the chosen
        ' year.
        sParam = " @BANK_ID = {0}, @UID = {1}, @YEAR = {2}, @MONTH = {3}, @N_DEC = {4}, @PERIOD_BEG = {5}, @PERIOD_END = {6}"
        ' Year and month are quoted here, while the decade and both dates are inserted unquoted,
        ' exactly as the combo or FormatDateForSQL returned them.
        sParam = String.Format(sParam, gBANK_ID, _
                                        BCCAS.Current.User.UID.ToString, _
                                        If(sYear.Length > 0, "'" & sYear & "'", "NULL"), _
                                        If(sMonth.Length > 0, "'" & sMonth & "'", "NULL"), _
                                        If(cmbDec IsNot Nothing AndAlso cmbDec.Text.Trim().Length > 0, cmbDec.Text.Trim(), "NULL"), _
                                        If(D_BEG.Length > 0, D_BEG, "NULL"), _
                                        If(D_END.Length > 0, D_END, "NULL"))

        ' All checks share one Try, so an exception in any of them skips every check after it.
        Try
            '=================================================================
            'Проверка наличия Клиентов Банка в РЕЗИДЕНТЫ У которых нет признака <Резидент/ Нерезидент>
            '=================================================================
            SQL_DataAdapter1 = New System.Data.SqlClient.SqlDataAdapter("EXECUTE F664_CHECK_RESIDENTS" & sParam, gConString)
            SQL_Data_Set_Counterparty.Clear()
            SQL_DataAdapter1.SelectCommand.CommandTimeout = gCommandTimeout
            SQL_DataAdapter1.Fill(SQL_Data_Set_Counterparty)

            ' Clients listed here lack the resident flag or the client type; their payments are
            ' left out of the report.
            If SQL_Data_Set_Counterparty.Tables(0).Rows.Count > 0 Then
                nError = True
                Print(FileNumError, vbNewLine & "====================================================================================")
                Print(FileNumError, vbNewLine & "СПИСОК КЛИЕНТОВ БАНКА, ПЛАТЕЖИ КОТОРЫХ НЕ ВОЙДУТ В РАСЧЕТ ОТЧЁТА, ПО ПРИЧИНЕ")
                Print(FileNumError, vbNewLine & "ОТСУТСТВИЯ ПРИЗНАКА <РЕЗИДЕНТ/НЕ РЕЗИДЕНТ> ИЛИ ОТСУТСТВИЯ <ТИПА КЛИЕНТА БАНКА>")
                Print(FileNumError, vbNewLine & "====================================================================================")
                For I = 0 To SQL_Data_Set_Counterparty.Tables(0).Rows.Count - 1
                    Print(FileNumError, vbNewLine & "Клиент банка               : " & SQL_Data_Set_Counterparty.Tables(0).Rows(I)!NAMER)
                    Print(FileNumError, vbNewLine & "ИНН                        : " & SQL_Data_Set_Counterparty.Tables(0).Rows(I)!INN)
                    Print(FileNumError, vbNewLine & "KPP                        : " & SQL_Data_Set_Counterparty.Tables(0).Rows(I)!KPP)
                    Print(FileNumError, vbNewLine & "Код ОКПО                   : " & SQL_Data_Set_Counterparty.Tables(0).Rows(I)!OKPOR)
                    Print(FileNumError, vbNewLine & "ОГРН                       : " & SQL_Data_Set_Counterparty.Tables(0).Rows(I)!OGRN)
                    Print(FileNumError, vbNewLine & "Резидент (R)/нерезидент (N): " & SQL_Data_Set_Counterparty.Tables(0).Rows(I)!PR_REZ)
                    Print(FileNumError, vbNewLine & "Тип Клиента Банка          : " & SQL_Data_Set_Counterparty.Tables(0).Rows(I)!NAME_TYPE)
                    Print(FileNumError, vbNewLine & "====================================================================================")
                Next I
                Print(FileNumError, vbNewLine & "Количество Клиентов Банка - " & CStr(SQL_Data_Set_Counterparty.Tables(0).Rows.Count) & _
                        ", платежи данных Клиентов Банка не будут включены в отчёт.")
            End If

            '=================================================================
            ' Проверка наличия счетов которые не переведены в операциях
            '=================================================================
            SQL_DataAdapter1 = New System.Data.SqlClient.SqlDataAdapter("EXECUTE F664_CHECK_OPLATA_SCHET_ID" & sParam, gConString)
            SQL_Data_Set_Oplata_no_schet_ID.Clear()
            SQL_DataAdapter1.SelectCommand.CommandTimeout = gCommandTimeout
            SQL_DataAdapter1.Fill(SQL_Data_Set_Oplata_no_schet_ID)

            If SQL_Data_Set_Oplata_no_schet_ID.Tables(0).Rows.Count > 0 Then
                nError = True
                Print(FileNumError, vbNewLine & "====================================================================================")
                Print(FileNumError, vbNewLine & "СПИСОК ПЛАТЕЖЕЙ, У КОТОРЫХ НЕ УКАЗАН НОМЕР СЧЁТА                                ")
                Print(FileNumError, vbNewLine & "====================================================================================")
                For I = 0 To SQL_Data_Set_Oplata_no_schet_ID.Tables(0).Rows.Count - 1
                    Print(FileNumError, vbNewLine & "Клиент банка               : " & SQL_Data_Set_Oplata_no_schet_ID.Tables(0).Rows(I)!NAMER)
                    Print(FileNumError, vbNewLine & "№ УК ( ПС )                : " & SQL_Data_Set_Oplata_no_schet_ID.Tables(0).Rows(I)!N_PS)
                    Print(FileNumError, vbNewLine & "№ п/п платежа              : " & SQL_Data_Set_Oplata_no_schet_ID.Tables(0).Rows(I)!NPP)
                    Print(FileNumError, vbNewLine & "Код вида операции          : " & SQL_Data_Set_Oplata_no_schet_ID.Tables(0).Rows(I)!KODOP)
                    Print(FileNumError, vbNewLine & "Направление платежа        : " & SQL_Data_Set_Oplata_no_schet_ID.Tables(0).Rows(I)!DIRECTION)
                    Print(FileNumError, vbNewLine & "Дата платежа               : " & Format(SQL_Data_Set_Oplata_no_schet_ID.Tables(0).Rows(I)!D_REFER, "dd.MM.yyyy"))
                    Print(FileNumError, vbNewLine & "Код валюты платежа         : " & SQL_Data_Set_Oplata_no_schet_ID.Tables(0).Rows(I)!VALP)
                    Print(FileNumError, vbNewLine & "Сумма платежа              : " & SQL_Data_Set_Oplata_no_schet_ID.Tables(0).Rows(I)!SUMP)
                    Print(FileNumError, vbNewLine & "====================================================================================")
                Next I
                Print(FileNumError, vbNewLine & "Количество платежей - " & CStr(SQL_Data_Set_Oplata_no_schet_ID.Tables(0).Rows.Count) & _
                        ", данные платежи не будут включены в отчёт.")
            End If

            '=================================================================
            ' Проверка наличия счетов у которых нет Вида счета
            '=================================================================
            SQL_DataAdapter1 = New System.Data.SqlClient.SqlDataAdapter("EXECUTE F664_CHECK_SCHET_TYPE" & sParam, gConString)
            SQL_Data_Set_Schet_no_Type.Clear()
            SQL_DataAdapter1.SelectCommand.CommandTimeout = gCommandTimeout
            SQL_DataAdapter1.Fill(SQL_Data_Set_Schet_no_Type)

            If SQL_Data_Set_Schet_no_Type.Tables(0).Rows.Count > 0 Then
                nError = True
                Print(FileNumError, vbNewLine & "====================================================================================")
                Print(FileNumError, vbNewLine & "СПИСОК СЧЕТОВ, У КОТОРЫХ ОТСУТСТВУЕТ ВИД СЧЁТА")
                Print(FileNumError, vbNewLine & "====================================================================================")
                For I = 0 To SQL_Data_Set_Schet_no_Type.Tables(0).Rows.Count - 1
                    Print(FileNumError, vbNewLine & "Клиент банка               : " & SQL_Data_Set_Schet_no_Type.Tables(0).Rows(I)!NAMER)
                    Print(FileNumError, vbNewLine & "№ счёта                    : " & SQL_Data_Set_Schet_no_Type.Tables(0).Rows(I)!N_SCHET)
                    Print(FileNumError, vbNewLine & "Код валюты счёта           : " & SQL_Data_Set_Schet_no_Type.Tables(0).Rows(I)!KODV)
                    ' Only the opening date is tested for null here; a null D_OPEN prints an empty
                    ' value instead of being passed to Format.
                    If IsDBNull(SQL_Data_Set_Schet_no_Type.Tables(0).Rows(I)!D_OPEN) Then
                        Print(FileNumError, vbNewLine & "Дата открытия счёта        : ")
                    Else
                        Print(FileNumError, vbNewLine & "Дата открытия счёта        : " & Format(SQL_Data_Set_Schet_no_Type.Tables(0).Rows(I)!D_OPEN, "dd.MM.yyyy"))
                    End If
                    Print(FileNumError, vbNewLine & "Примечание                 : " & SQL_Data_Set_Schet_no_Type.Tables(0).Rows(I)!PRIM)
                    Print(FileNumError, vbNewLine & "====================================================================================")
                Next I
                Print(FileNumError, vbNewLine & "Количество счетов - " & CStr(SQL_Data_Set_Schet_no_Type.Tables(0).Rows.Count) & _
                        ", информация по данным счетам не будет включена в отчёт.")
            End If

            '=================================================================
            ' Проверка наличия РЕЗИДЕНТОВ у которых нет Кода страны регистрации
            '=================================================================
            SQL_DataAdapter1 = New System.Data.SqlClient.SqlDataAdapter("EXECUTE F664_CHECK_RESIDENTS_KODS" & sParam, gConString)
            SQL_Data_Set_kod_STRANa_REGISTR.Clear()
            SQL_DataAdapter1.SelectCommand.CommandTimeout = gCommandTimeout
            SQL_DataAdapter1.Fill(SQL_Data_Set_kod_STRANa_REGISTR)

            If SQL_Data_Set_kod_STRANa_REGISTR.Tables(0).Rows.Count > 0 Then
                nError = True
                Print(FileNumError, vbNewLine & "====================================================================================")
                Print(FileNumError, vbNewLine & "СПИСОК КЛИЕНТОВ БАНКА, ПЛАТЕЖИ КОТОРЫХ НЕ ВОЙДУТ В РАСЧЁТ ОТЧЁТА, ПО ПРИЧИНЕ")
                Print(FileNumError, vbNewLine & "ОТСУТСТВИЯ КОДА СТРАНЫ РЕГИСТРАЦИИ")
                Print(FileNumError, vbNewLine & "====================================================================================")
                For I = 0 To SQL_Data_Set_kod_STRANa_REGISTR.Tables(0).Rows.Count - 1
                    Print(FileNumError, vbNewLine & "Клиент банка               : " & SQL_Data_Set_kod_STRANa_REGISTR.Tables(0).Rows(I)!NAMER)
                    Print(FileNumError, vbNewLine & "ИНН                        : " & SQL_Data_Set_kod_STRANa_REGISTR.Tables(0).Rows(I)!INN)
                    Print(FileNumError, vbNewLine & "KPP                        : " & SQL_Data_Set_kod_STRANa_REGISTR.Tables(0).Rows(I)!KPP)
                    Print(FileNumError, vbNewLine & "Код ОКПО                   : " & SQL_Data_Set_kod_STRANa_REGISTR.Tables(0).Rows(I)!OKPOR)
                    Print(FileNumError, vbNewLine & "ОГРН                       : " & SQL_Data_Set_kod_STRANa_REGISTR.Tables(0).Rows(I)!OGRN)
                    Print(FileNumError, vbNewLine & "Резидент (R)/нерезидент (N): " & SQL_Data_Set_kod_STRANa_REGISTR.Tables(0).Rows(I)!PR_REZ)
                    Print(FileNumError, vbNewLine & "Тип Клиента Банка          : " & SQL_Data_Set_kod_STRANa_REGISTR.Tables(0).Rows(I)!NAME_TYPE)
                    Print(FileNumError, vbNewLine & "====================================================================================")
                Next I
                Print(FileNumError, vbNewLine & "Количество Клиентов Банка - " & CStr(SQL_Data_Set_kod_STRANa_REGISTR.Tables(0).Rows.Count) & _
                        ", платежи данных Клиентов Банка не будут включены в отчёт.")
            End If

            '=================================================================
            ' Проверка наличия счетов у которых код валюты платежа не соответствует валюте счета
            '=================================================================
            SQL_DataAdapter1 = New System.Data.SqlClient.SqlDataAdapter("EXECUTE F664_CHECK_OPLATA_VALP" & sParam, gConString)
            SQL_Data_Set_no_VALP.Clear()
            SQL_DataAdapter1.SelectCommand.CommandTimeout = gCommandTimeout
            SQL_DataAdapter1.Fill(SQL_Data_Set_no_VALP)

            If SQL_Data_Set_no_VALP.Tables(0).Rows.Count > 0 Then
                nError = True
                Print(FileNumError, vbNewLine & "====================================================================================")
                Print(FileNumError, vbNewLine & "СПИСОК ПЛАТЕЖЕЙ, У КОТОРЫХ КОД ВАЛЮТЫ ПЛАТЕЖА НЕ СООТВЕТСТВУЕТ КОДУ ВАЛЮТЫ СЧЁТА")
                Print(FileNumError, vbNewLine & "====================================================================================")
                For I = 0 To SQL_Data_Set_no_VALP.Tables(0).Rows.Count - 1
                    Print(FileNumError, vbNewLine & "Клиент банка               : " & SQL_Data_Set_no_VALP.Tables(0).Rows(I)!NAMER)
                    Print(FileNumError, vbNewLine & "№ УК ( ПС )                : " & SQL_Data_Set_no_VALP.Tables(0).Rows(I)!N_PS)
                    Print(FileNumError, vbNewLine & "№ п/п платежа              : " & SQL_Data_Set_no_VALP.Tables(0).Rows(I)!NPP)
                    Print(FileNumError, vbNewLine & "Код вида операции          : " & SQL_Data_Set_no_VALP.Tables(0).Rows(I)!KODOP)
                    Print(FileNumError, vbNewLine & "Направление платежа        : " & SQL_Data_Set_no_VALP.Tables(0).Rows(I)!DIRECTION)
                    Print(FileNumError, vbNewLine & "Дата платежа               : " & Format(SQL_Data_Set_no_VALP.Tables(0).Rows(I)!D_REFER, "dd.MM.yyyy"))
                    Print(FileNumError, vbNewLine & "Код валюты платежа         : " & SQL_Data_Set_no_VALP.Tables(0).Rows(I)!VALP)
                    Print(FileNumError, vbNewLine & "Сумма платежа              : " & SQL_Data_Set_no_VALP.Tables(0).Rows(I)!SUMP)
                    Print(FileNumError, vbNewLine & "Код валюты счета           : " & SQL_Data_Set_no_VALP.Tables(0).Rows(I)!KODV)
                    Print(FileNumError, vbNewLine & "№ счёта                    : " & SQL_Data_Set_no_VALP.Tables(0).Rows(I)!N_SCHET)
                    Print(FileNumError, vbNewLine & "====================================================================================")
                Next I
                Print(FileNumError, vbNewLine & "Количество платежей - " & CStr(SQL_Data_Set_no_VALP.Tables(0).Rows.Count) & _
                        ", данные платежи не будут включены в отчёт.")
            End If

            '=================================================================
            ' Проверка наличия счетов у которых нет остатков
            '=================================================================
            If sYear.Length > 0 Then
                ' The balance check has separate month and period procedures with their own
                ' parameter lists instead of sParam. The month form reads cmbDec.Text, and the
                ' caller supplies cmbDec whenever it also supplies a year. Both forms send @RC =
                ' 0.
                SQL_DataAdapter1 = New System.Data.SqlClient.SqlDataAdapter("EXECUTE F664_TUNER_CHECK_EXISTS " & _
                    " @BANK_ID = " & gBANK_ID & ",  @UID     = " & BCCAS.Current.User.UID.ToString() & ", @YEAR    = '" & sYear.Trim() & "', " & _
                    " @MONTH   = '" & sMonth.Trim() & "',  @N_DEC   = " & IIf(cmbDec.Text.Trim().Length > 0, cmbDec.Text.Trim(), "NULL") & ", " & _
                    " @RC      = 0", gConString)
            ElseIf D_BEG.Length > 0 Then ' временной период
                SQL_DataAdapter1 = New System.Data.SqlClient.SqlDataAdapter("EXECUTE F664_PERIOD_TUNER_CHECK_EXISTS " & _
                    " @BANK_ID       = " & gBANK_ID & ",  @UID           = " & BCCAS.Current.User.UID.ToString() & ", @PERIOD_BEG    = " & D_BEG & ", " & _
                    " @PERIOD_END    = " & D_END & ",  @RC            = 0", gConString)
            End If

            SQL_Data_Set_no_OSTATKI.Clear()
            SQL_DataAdapter1.SelectCommand.CommandTimeout = gCommandTimeout
            SQL_DataAdapter1.Fill(SQL_Data_Set_no_OSTATKI)
            ' RC is read from the first row of the first result set, so the procedure must always
            ' return that row. An RC of 10 writes a heading and a fixed sentence with no list; any
            ' other nonzero RC writes nothing. Only RC 0 lets Tables(1) list currencies, one VALP
            ' per entry.
            sError = System.Convert.ToInt32(SQL_Data_Set_no_OSTATKI.Tables(0).Rows(0).Item("RC"))

            If sError <> 0 Then
                If sError = 10 Then
                    nError = True
                    Print(FileNumError, vbNewLine & "====================================================================================")
                    Print(FileNumError, vbNewLine & "СПИСОК КОДОВ ВАЛЮТ, ПО КОТОРЫМ НЕ ОПРЕДЕЛЕНЫ ОСТАТКИ НА НАЧАЛО ОТЧЁТНОГО ПЕРИОДА")
                    Print(FileNumError, vbNewLine & "====================================================================================")
                    Print(FileNumError, vbNewLine & "Отсутствует информация об остатках на начало отчётного периода." & vbNewLine)
                End If
            ElseIf SQL_Data_Set_no_OSTATKI.Tables(1).Rows.Count > 0 Then
                nError = True
                Print(FileNumError, vbNewLine & "====================================================================================")
                Print(FileNumError, vbNewLine & "СПИСОК КОДОВ ВАЛЮТ, ПО КОТОРЫМ НЕ ОПРЕДЕЛЕНЫ ОСТАТКИ НА НАЧАЛО ОТЧЁТНОГО ПЕРИОДА")
                Print(FileNumError, vbNewLine & "====================================================================================")
                For I = 0 To SQL_Data_Set_no_OSTATKI.Tables(1).Rows.Count - 1
                    Print(FileNumError, vbNewLine & "Код валюты : " & SQL_Data_Set_no_OSTATKI.Tables(1).Rows(I)!VALP)
                    Print(FileNumError, vbNewLine & "====================================================================================")
                Next I
                Print(FileNumError, vbNewLine & "Количество кодов валют - " & CStr(SQL_Data_Set_no_OSTATKI.Tables(1).Rows.Count))
            End If

            '=================================================================
            ' Проверка наличия отчёта при нулевых остатках
            '================================================================='
            If sYear.Length > 0 Then
                ' The zero-balance check also has month and period forms; its first result set
                ' lists the currencies by KVAL.
                SQL_DataAdapter1 = New System.Data.SqlClient.SqlDataAdapter("EXECUTE F664_TUNER_CHECK_NOT_EXISTS " & _
                        " @BANK_ID  = " & gBANK_ID.ToString() & ",  @UID      = " & BCCAS.Current.User.UID.ToString() & ", @YEAR     = '" & sYear.Trim() & "', " & _
                        " @MONTH    = '" & sMonth.Trim() & "',  @N_DEC    = " & IIf(cmbDec.Text.Trim().Length > 0, cmbDec.Text.Trim(), "NULL"), gConString)
            Else
                SQL_DataAdapter1 = New System.Data.SqlClient.SqlDataAdapter("EXECUTE F664_PERIOD_TUNER_CHECK_NOT_EXISTS " & _
                        " @BANK_ID       = " & gBANK_ID.ToString() & ",  @UID           = " & BCCAS.Current.User.UID.ToString() & ", @PERIOD_BEG    = " & D_BEG & ", " & _
                        " @PERIOD_END    = " & D_END & ",  @RC            = 0", gConString)
            End If
            SQL_Data_Set_no_OSTATKI_With_VALP.Clear()
            SQL_DataAdapter1.SelectCommand.CommandTimeout = gCommandTimeout
            SQL_DataAdapter1.Fill(SQL_Data_Set_no_OSTATKI_With_VALP)

            If SQL_Data_Set_no_OSTATKI_With_VALP.Tables(0).Rows.Count > 0 Then
                nError = True
                Print(FileNumError, vbNewLine & "===============================================================================================")
                Print(FileNumError, vbNewLine & "СПИСОК КОДОВ ВАЛЮТ С НУЛЕВЫМИ ОСТАТКАМИ, ПО КОТОРЫМ НЕ БЫЛО ДВИЖЕНИЯ СРЕДСТВ В ОТЧЁТНОМ ПЕРИОДЕ")
                Print(FileNumError, vbNewLine & "===============================================================================================")
                For I = 0 To SQL_Data_Set_no_OSTATKI_With_VALP.Tables(0).Rows.Count - 1
                    Print(FileNumError, vbNewLine & "Код валюты : " & SQL_Data_Set_no_OSTATKI_With_VALP.Tables(0).Rows(I)!KVAL)
                    Print(FileNumError, vbNewLine & "===============================================================================================")
                Next I
                Print(FileNumError, vbNewLine & "Количество кодов валют - " & CStr(SQL_Data_Set_no_OSTATKI_With_VALP.Tables(0).Rows.Count))
            End If

            '=================================================================
            ' Проверка наличия платежей с заполненными реквизитами которые не попадут в отчёт
            '================================================================='
            SQL_DataAdapter1 = New System.Data.SqlClient.SqlDataAdapter("EXECUTE F664_CHECK_OPLATA_NO_IN_REPORT" & sParam, gConString)
            SQL_Data_Set_Select_data.Clear()
            SQL_DataAdapter1.SelectCommand.CommandTimeout = gCommandTimeout
            SQL_DataAdapter1.Fill(SQL_Data_Set_Select_data)

            If SQL_Data_Set_Select_data.Tables(0).Rows.Count > 0 Then
                nError = True
                Print(FileNumError, vbNewLine & "====================================================================================")
                Print(FileNumError, vbNewLine & "СПИСОК ПЛАТЕЖЕЙ, У КОТОРЫХ ЗАПОЛНЕННЫ ВСЕ РЕКВИЗИТЫ, НО ОНИ НЕ ПОПАДУТ В ОТЧЁТ      ")
                Print(FileNumError, vbNewLine & "====================================================================================")
                For I = 0 To SQL_Data_Set_Select_data.Tables(0).Rows.Count - 1
                    Print(FileNumError, vbNewLine & "Клиент банка                : " & SQL_Data_Set_Select_data.Tables(0).Rows(I)!NAMER)
                    Print(FileNumError, vbNewLine & "№ УК ( ПС )                 : " & SQL_Data_Set_Select_data.Tables(0).Rows(I)!N_PS)
                    Print(FileNumError, vbNewLine & "№ п/п платежа               : " & SQL_Data_Set_Select_data.Tables(0).Rows(I)!NPP)
                    Print(FileNumError, vbNewLine & "Код вида операции           : " & SQL_Data_Set_Select_data.Tables(0).Rows(I)!KODOP)
                    Print(FileNumError, vbNewLine & "Направление платежа         : " & SQL_Data_Set_Select_data.Tables(0).Rows(I)!DIRECTION)
                    Print(FileNumError, vbNewLine & "Дата платежа                : " & Format(SQL_Data_Set_Select_data.Tables(0).Rows(I)!D_REFER, "dd.MM.yyyy"))
                    Print(FileNumError, vbNewLine & "Код валюты платежа          : " & SQL_Data_Set_Select_data.Tables(0).Rows(I)!VALP)
                    Print(FileNumError, vbNewLine & "Сумма платежа               : " & SQL_Data_Set_Select_data.Tables(0).Rows(I)!SUMP)
                    Print(FileNumError, vbNewLine & "====================================================================================")
                Next I
                Print(FileNumError, vbNewLine & "Количество платежей - " & CStr(SQL_Data_Set_Select_data.Tables(0).Rows.Count) & _
                        ", данные платежи не будут включены в отчёт.")
            End If

        Catch sExc As Exception
            ' A failed check shows the message and skips the checks after it. Warnings already
            ' written stay in the file, and the result is True, as the checks did not all run.
            ' gConString is the connection shared by all these adapters and is closed here.
            MsgBox("Ошибка при контроле информации." & vbNewLine & sExc.ToString, MsgBoxStyle.OkOnly)
            gConString.Close()
            nError = True
        End Try

        ' Closed on both the normal and the error path, before Notepad opens the file.
        FileClose(FileNumError)

        If nError Then
            ' Notepad opens without taking focus, and only when nError is True, that is when there
            ' is something to read or a check failed.
            I = Shell("notepad.exe " & sPath & "F664WARN.TXT", AppWinStyle.NormalNoFocus)
        End If

        Return nError
    End Function

    '------------------------------------------------------------------------
    'Описание : событие на нажатие [Найти]
    '------------------------------------------------------------------------
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        ' The dialog result is not read. The chosen folder is handled in
        ' FolderBrowserDialog1_Disposed, which the Dispose call that follows raises, so the two
        ' calls must stay in this order.
        FolderBrowserDialog1.ShowDialog()
        FolderBrowserDialog1.Dispose()
    End Sub

    '------------------------------------------------------------------------
    'Описание : событие при выборе каталога файла обмена
    '------------------------------------------------------------------------
    Private Sub FolderBrowserDialog1_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles FolderBrowserDialog1.Disposed
        ' An empty SelectedPath, such as after the reset at the end of this handler, leaves tbPath
        ' untouched. Otherwise the folder gets the same generated file name as on load, replacing
        ' any name typed earlier.
        If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
            tbPath.Text = FolderBrowserDialog1.SelectedPath
            If Len(tbPath.Text.Trim()) > 0 Then
                If tbPath.Text.Trim.Substring(tbPath.Text.Trim.Length - 1, 1) = "\" Then
                    tbPath.Text = tbPath.Text.Trim() & Mid(gBankRegNumber, 1, 4) & Mid(gBankRegNumber, 6, 4) & ".SAV"
                Else
                    tbPath.Text = tbPath.Text.Trim() & "\" & Mid(gBankRegNumber, 1, 4) & Mid(gBankRegNumber, 6, 4) & ".SAV"
                End If
            End If
            ' Resetting SelectedPath means a later Dispose with no new folder chosen does not
            ' rewrite tbPath.
            FolderBrowserDialog1.SelectedPath = ""
        End If
    End Sub

    '------------------------------------------------------------------------
    'Описание : событие на нажатие [Закрыть]
    '------------------------------------------------------------------------
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    '------------------------------------------------------------------------
    'Описание : событие на нажатие [Протокол]
    '------------------------------------------------------------------------
    Private Sub btnProtokol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProtokol.Click
        Dim sPathFileError$ = ""               'полный путь к файлу с ошибками

        '==========================================================
        ' проверки правильности наличия каталога для протоколов [ПСБ-2010]
        '==========================================================

        If Len(Trim(gPathProtokol)) = 0 Then
            ' Same two log-folder tests as in CheckPathToOtchet, so this button fails the same way
            ' the export would.
            MsgBox("Неверный путь к каталогу протоколов." & vbNewLine & vbNewLine & _
                   "Зайдите в пункт главного меню" & vbNewLine & _
                   "Файл -> Настройка - > Рабочие каталоги" & vbNewLine & _
                   "и укажите путь к каталогу протоколов" & vbNewLine & _
                   "(раздел ""3. Прочие каталоги для хранения и обработки информации"")." & vbNewLine, _
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        '===========================================
        ' Проверка наличия каталога для протоколов [ПСБ-2010]
        '===========================================
        If Len(Trim(Dir(gPathProtokol, FileAttribute.Directory))) = 0 Then
            Beep()
            MsgBox("Каталог для протоколов (указанный в настройке программных средств) не найден.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        If Mid(Trim(gPathProtokol), Len(Trim(gPathProtokol)), 1) <> "\" Then
            sPathFileError = gPathProtokol & "\"
        Else
            sPathFileError = gPathProtokol
        End If

        Try
            If Mid(Trim(gPathProtokol), Len(Trim(gPathProtokol)), 1) <> "\" Then
                sPathFileError = gPathProtokol & "\"
            Else
                sPathFileError = gPathProtokol
            End If
            ' Opens the log from the last ErrorForEdit run in Notepad; until a run has created it,
            ' the user is told to run the preparation first.
            If System.IO.File.Exists(sPathFileError & "F664WARN.TXT") Then
                Shell("notepad.exe " & sPathFileError & "F664WARN.TXT", AppWinStyle.NormalNoFocus)
            Else
                MsgBox("Сначала необходимо запустить на выполнение, подготовку информации для отчёта.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch sExc As Exception
            MsgError("Ошибка при открытии файла." & sPathFileError & "F664WARN.TXT" & vbNewLine & sExc.ToString, Me.Text)
        End Try
    End Sub

    '------------------------------------------------------------------------
    'Описание : обработка нажатия кнопки клавиатуры - запрещает нажатие <Enter>
    '------------------------------------------------------------------------
    Private Sub FrmOTCHET_CB_664_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character, code 13, as handled at form level so it is not processed
        ' further; the KeyDown handlers below turn Enter on particular controls into a move to
        ' another control.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    '------------------------------------------------------------------------
    'Описание : обработка кодов выполнения отчётов
    '------------------------------------------------------------------------
    Private Sub cmbMonth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbMonth.KeyDown
        ' SelectNextControl with forward, tab-stop-only, nested and wrap all True moves to the
        ' next control in tab order and wraps from the last control to the first.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    '------------------------------------------------------------------------
    'Описание : обработка  кодов выполнения отчётов
    '------------------------------------------------------------------------
    Private Sub cmbYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbYear.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    '------------------------------------------------------------------------
    'Описание : обработка  кодов выполнения отчётов
    '------------------------------------------------------------------------
    Private Sub tbFullPath_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPath.KeyDown
        ' Enter in the path box jumps to the month combo instead of the next control in tab order.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbMonth.Focus()
        End If
    End Sub

    '------------------------------------------------------------------------
    'Описание : событие нажатие кнопки выявления месяцев, в которых произошли изменения
    '------------------------------------------------------------------------
    Private Sub btnCalcDop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCalcDop.Click
        ' Opened modally, so this form waits until the dialog closes.
        Dim aFrm664CalcAmountPrevMonth As New Frm664CalcAmountPrevMonth
        aFrm664CalcAmountPrevMonth.ShowDialog()
    End Sub

    '------------------------------------------------------------------------
    'Описание : проверка периода выполнения отчёта
    '------------------------------------------------------------------------
    Private Sub Dec_Enabled()
        '-----------------------------------------
        'Описание : запоминание текущей даты
        '-----------------------------------------
        sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        ' Also updates the shared sMonth and sYear fields, so every month or year change leaves
        ' them in step with the combos.
        sYear = cmbYear.Text.Trim

        '-----------------------------------------
        'Описание : определение границ декадных отчётов (определяется Центральным Сервером)
        '-----------------------------------------
        If FormatDateForEqual("01." & sMonth & "." & sYear) < FormatDateForEqual("01.07.2015") Then
            ' The first day of the chosen month, built as 01.MM.YYYY, is compared with a fixed
            ' cut-off. Before it, the decade option is unchecked and disabled and the monthly
            ' option checked, which raises the CheckedChanged handlers and DefButton. On load the
            ' first call sees an empty year text, and the later year selection repeats the test.
            rbtnDec.Checked = False
            rbtnDec.Enabled = False
            rbtnMon.Checked = True
            Exit Sub
        End If

        ' From the cut-off onward the decade option is only enabled, not selected, so the current
        ' mode is kept.
        rbtnDec.Enabled = True
    End Sub

    '------------------------------------------------------------------------
    'Описание : обработка  кодов для установки вида отчёта
    '------------------------------------------------------------------------
    Private Sub rbtnMon_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbtnMon.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    '------------------------------------------------------------------------
    'Описание : обработка  кодов для установки вида отчёта
    '------------------------------------------------------------------------
    Private Sub rbtnDec_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbtnDec.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    '------------------------------------------------------------------------
    'Описание : обработка события изменения отчётного месяца
    '------------------------------------------------------------------------
    Private Sub cmbMonth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMonth.SelectedIndexChanged
        Dec_Enabled()
    End Sub

    '------------------------------------------------------------------------
    'Описание : обработка события изменения вида отчёта
    '------------------------------------------------------------------------
    Private Sub rbtnMon_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnMon.CheckedChanged
        DefButton()
    End Sub

    '------------------------------------------------------------------------
    'Описание : обработка события изменения отчётного года
    '------------------------------------------------------------------------
    Private Sub cmbYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbYear.SelectedIndexChanged
        Dec_Enabled()
    End Sub

    '------------------------------------------------------------------------
    'Описание : событие нажатие кнопки заполнения остатков на начало отчётного периода
    '------------------------------------------------------------------------
    Private Sub btnFillRest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFillRest.Click
        '-----------------------------------------
        'Описание :  обработка выгрузки информации за произвольный период
        '-----------------------------------------
        If Not rbtnPeriod.Checked Then 'если выбран отчет за месяц или декаду

            '-----------------------------------------
            'Описание : запоминание текущей даты
            '-----------------------------------------
            sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
            sYear = cmbYear.Text.Trim

            '-----------------------------------------
            'Описание : запоминание текущей даты
            '-----------------------------------------
            Tuner664_Year = sYear
            ' The globals are set before FrmTuner664 is created, so they hold the month and year
            ' on screen while that dialog is open.
            Tuner664_Month = sMonth

            '-----------------------------------------
            'Описание : запуск заполнения остатков на начало отчётного периода
            '-----------------------------------------
            Dim aFrmTuner664 As New FrmTuner664
            aFrmTuner664.ShowDialog()

        Else

            '-----------------------------------------
            'Описание : проверяем введённые даты
            '-----------------------------------------
            If tbD_BEG.Text.Length = 0 Or tbD_END.Text.Length = 0 Then
                ' Only empty boxes are caught here; format and order are tested by CheckPeriod,
                ' which this path does not call.
                BCCAS.Message.Information("Укажите временной период.", Me.Text)
                tbD_BEG.Focus()
                Exit Sub
            End If

            '-----------------------------------------
            'Описание : запуск формы настройки отчётности за указанный временной период
            '-----------------------------------------
            Dim aFrm664_PeriodTuner As New Frm664_PeriodTuner(tbD_BEG.Text, tbD_END.Text)
            ' The period tuner receives the raw text of both date boxes.
            aFrm664_PeriodTuner.ShowDialog()
        End If
    End Sub

    '------------------------------------------------------------------------
    'Описание : обработка события изменения вида отчёта
    '------------------------------------------------------------------------
    Private Sub rbtnDec_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnDec.CheckedChanged
        ' The radio being unchecked and the one being checked both raise CheckedChanged, so
        ' DefButton can run twice per switch; it reads the current state each time, so the result
        ' is the same.
        DefButton()
    End Sub


    '------------------------------------------------------------------------
    'Описание : обработка радиобаттона "За временной период"
    '------------------------------------------------------------------------
    Private Sub rbtnPeriod_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnPeriod.CheckedChanged
        DefButton()
        ' FillPeriod clears the dates when period mode is left and proposes a period when it is
        ' entered.
        FillPeriod()
    End Sub


    '------------------------------------------------------------------------
    'Описание : обработка событий групповых кнопок
    '------------------------------------------------------------------------
    Public Sub DefButton()
        ' Monthly mode enables the month group and the previous-month calculation button and
        ' disables the decade and period groups; decade mode adds the decade group; period mode
        ' enables only the date group.
        If rbtnMon.Checked Then
            grMon.Enabled = True
            grDec.Enabled = False
            btnCalcDop.Enabled = True
            grbPeriod.Enabled = False
        End If

        If rbtnDec.Checked Then
            grMon.Enabled = True
            grDec.Enabled = True
            btnCalcDop.Enabled = False
            grbPeriod.Enabled = False
            ' The default decade follows the day of gBaseDate: days 1–15 select "1", 16–25 select
            ' "2" and 26–31 select "3", so day 20 shows "2". If the text is not among the items,
            ' FindStringExact returns -1 and the selection is cleared.
            If gBaseDate.Day >= 1 And gBaseDate.Day <= 15 Then
                cmbDec.SelectedIndex = cmbDec.FindStringExact("1")
            ElseIf gBaseDate.Day >= 16 And gBaseDate.Day <= 25 Then
                cmbDec.SelectedIndex = cmbDec.FindStringExact("2")
            ElseIf gBaseDate.Day >= 26 And gBaseDate.Day <= 31 Then
                cmbDec.SelectedIndex = cmbDec.FindStringExact("3")
            Else
                cmbDec.SelectedIndex = 0
            End If
        End If

        If rbtnPeriod.Checked Then
            grMon.Enabled = False
            grDec.Enabled = False
            btnCalcDop.Enabled = False
            grbPeriod.Enabled = True
        End If

    End Sub

    '------------------------------------------------------------------------
    'Описание : выбор месяца для даты [С]
    '------------------------------------------------------------------------
    Private Sub btnMonth_D_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_C.Click
        Dim aFrmMonth As FrmMonth
        Dim sDate As String = tbD_BEG.Text.Trim
        aFrmMonth = New FrmMonth(sDate, False)
        aFrmMonth.ShowDialog()
        ' The picked date replaces the box text only when FrmMonth returns a non-empty sDate;
        ' otherwise the old text stays.
        tbD_BEG.Text = IIf(aFrmMonth.sDate.Trim.Length > 0, aFrmMonth.sDate.Trim, tbD_BEG.Text)
    End Sub
    '------------------------------------------------------------------------
    'Описание : выбор месяца для даты [ПО]
    '------------------------------------------------------------------------
    Private Sub btnMonth_D_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_PO.Click
        Dim aFrmMonth As New FrmMonth(tbD_END.Text.Trim, False)
        aFrmMonth.ShowDialog()
        ' Same rule for the end date: an empty result from FrmMonth keeps the old text.
        tbD_END.Text = IIf(aFrmMonth.sDate.Trim.Length > 0, aFrmMonth.sDate.Trim, tbD_END.Text)
    End Sub

    '------------------------------------------------------------------------
    'Описание : обработка события отключения даты [С]
    '------------------------------------------------------------------------
    Private Sub tbD_BEG_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_BEG.EnabledChanged
        ' Unless EnabledChangedByForm reports the change as coming from the form, disabling this
        ' box clears its text, so a disabled start date never keeps a stale value.
        If EnabledChangedByForm() Then Exit Sub
        If tbD_BEG.Enabled = False Then
            tbD_BEG.Text = ""
        End If
    End Sub

    '------------------------------------------------------------------------
    'Описание : форматирование даты [С]
    '------------------------------------------------------------------------
    Private Sub tbD_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_BEG.LostFocus
        ' Reformats the typed start date when the box loses focus, before CheckPeriod sees it.
        FormatInputDate(tbD_BEG, True)
    End Sub

    '------------------------------------------------------------------------
    'Описание : ввод даты
    '------------------------------------------------------------------------
    Private Sub tbD_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_BEG.TextChanged
        FiltrInputDate(tbD_BEG)
    End Sub

    '------------------------------------------------------------------------
    'Описание : обработка события отключения даты [ПО]
    '------------------------------------------------------------------------
    Private Sub tbD_END_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.EnabledChanged
        ' Same rule as for the start date: disabling the box clears it unless EnabledChangedByForm
        ' says otherwise.
        If EnabledChangedByForm() Then Exit Sub
        If tbD_END.Enabled = False Then
            tbD_END.Text = ""
        End If
    End Sub


    '------------------------------------------------------------------------
    'Описание : форматирование даты [По]
    '------------------------------------------------------------------------
    Private Sub tbD_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.LostFocus
        FormatInputDate(tbD_END, True)
    End Sub

    '------------------------------------------------------------------------
    'Описание : ввод даты
    '------------------------------------------------------------------------
    Private Sub tbD_END_TextChanged(sender As Object, e As EventArgs) Handles tbD_END.TextChanged
        FiltrInputDate(tbD_END)
    End Sub


    '------------------------------------------------------------------------
    'Описание : обработка события очистки выбора декады
    '------------------------------------------------------------------------
    Private Sub cmbDec_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDec.EnabledChanged
        ' Clearing the selection when the combo is disabled empties its text, which the exports
        ' and checks then send as @N_DEC = NULL.
        If EnabledChangedByForm() Then Exit Sub
        If cmbDec.Enabled = False Then
            cmbDec.SelectedIndex = -1
        End If
    End Sub

    '------------------------------------------------------------------------
    'Описание : событие Заполнение остатков на начало отчётного временного периода
    '------------------------------------------------------------------------
    Private Sub FillPeriod()
        '-----------------------------------------
        'Описание :  если не выбран период, то очищаем края выгружаемой отчётности
        '-----------------------------------------
        If Not rbtnPeriod.Checked Then
            ' Leaving period mode empties both date boxes.
            tbD_BEG.Text = ""
            tbD_END.Text = ""
            Return
        End If

        Dim sRez() As String = VK.F664GetCurPeriod()
        ' The proposed period is used only when the returned array has exactly two elements, start
        ' then end; any other length leaves the boxes as they were.
        If sRez.Length = 2 Then
            tbD_BEG.Text = sRez(0)
            tbD_END.Text = sRez(1)
        End If
    End Sub

    '------------------------------------------------------------------------
    'Описание : выбор периода
    '------------------------------------------------------------------------
    Private Sub btnPeriodSelect_Click(sender As Object, e As EventArgs) Handles btnPeriodSelect.Click
        Dim aFrm664_PeriodSelect As New Frm664_PeriodSelect()
        aFrm664_PeriodSelect.ShowDialog()
        ' The selection is taken only when a non-empty start came back; the end is copied with it
        ' without a separate check.
        If aFrm664_PeriodSelect.PERIOD_BEG.Length > 0 Then
            Me.tbD_BEG.Text = aFrm664_PeriodSelect.PERIOD_BEG
            Me.tbD_END.Text = aFrm664_PeriodSelect.PERIOD_END
        End If
        aFrm664_PeriodSelect = Nothing
    End Sub

End Class

' Builds a tab-separated text exchange file for the form 0409402 report, for one bank or branch
' chosen in a grid and a chosen reporting month and year. The Load handler fills the period
' combos, the default output path, the saved signatory settings and the bank grid. btnRun_Click
' then validates the input and saves the settings. It writes a warning protocol through
' ErrorForEdit, checks mandatory fields, recalculates the report tables with FillF402 and writes
' the file with ExportToPTKPCD. The period strings sMonth and sYear, the bank count and the grid
' column styles are form fields shared by all these steps, so btnRun_Click must set the period
' before it calls them.
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Text
Imports ClosedXML.Excel
Imports System.Web

Public Class Frm402_PTK_PCD


    Private DS_FIO_BOSS As New DataSet
    Private DS_FIO_ISPOLNITEL As New DataSet
    Private DS_FIO_BUHG As New DataSet

    ''' <summary>
    ''' Reporting period as strings, set at the start of btnRun_Click before any database step.
    ''' sMonth is always two digits ("01" to "12") and sYear is the trimmed year text from cmbYear.
    ''' ErrorForEdit, F402_CHECK_FILL_NOT_NULL_FIELDS and ExportToPTKPCD read these fields instead
    ''' of taking the period as parameters, so calling them before btnRun_Click has set the period
    ''' would send empty strings.
    ''' </summary>
    Private sMonth, sYear As String
    ''' <summary>
    ''' Number of rows in the filtered bank view, set by Load_Grid. Every loop over grid rows in
    ''' this form runs from 0 to lngBANKSCount - 1, so it must be refreshed whenever the grid's data
    ''' source changes.
    ''' </summary>
    Public lngBANKSCount As Long

    ''' <summary>
    ''' Grid table style built by Load_Grid, and the number of column styles added to it. Both are
    ''' passed to GetColNumberByName to turn a column name such as MARK, BANK_ID or REGNB into the
    ''' grid column index used by grdBANKS(row, column).
    ''' </summary>
    Private ts As New DataGridTableStyle
    Private tsColumnsCount As Integer = 0

    ''' <summary>
    ''' Prepares the form. It defaults the period to the previous calendar month and builds the
    ''' default output path. It restores signatory and identification values saved by SaveRekvizite
    ''' under the same key names, puts today's date in the signing-date box and loads the bank grid.
    ''' </summary>
    Private Sub Frm402_PTK_PCD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iYear As Integer


        LblMsg.Text = "Данный режим предназначен для создания файла обмена между ПО АСВКБ разработки NORRONIX и программно-технологическим комплексом подготовки и сбора данных (ПТК ПСД). " & _
                      "Файл обмена может быть использован программно-технологическим комплексом подготовки и сбора данных (ПТК ПСД) для формирования отчёта по форме 0409402."
        LblMsg.Refresh()

        '
        '   Заполнение combobox'ов на форме
        '
        With cmbMonth
            .Items.Clear()
            .Items.Add("Январь")
            .Items.Add("Февраль")
            .Items.Add("Март")
            .Items.Add("Апрель")
            .Items.Add("Май")
            .Items.Add("Июнь")
            .Items.Add("Июль")
            .Items.Add("Август")
            .Items.Add("Сентябрь")
            .Items.Add("Октябрь")
            .Items.Add("Ноябрь")
            .Items.Add("Декабрь")

            ' Defaults to the previous month. In May (Month 5) the index is 5 - 2 = 3, which is
            ' April. In January the previous month is December at index 11, and the year combo
            ' below also steps back one year.
            If Now.Month = 1 Then
                .SelectedIndex = 11
            Else
                .SelectedIndex = Now.Month - 2
            End If
        End With


        With cmbYear
            .Items.Clear()
            For iYear = 2004 To Now.Year
                .Items.Add(CStr(iYear))
            Next

            ' The year list ends with the current year, so the last item is this year. In January
            ' FindStringExact picks the entry for the current year minus one, matching the
            ' December default chosen above.
            If Now.Month = 1 Then
                .SelectedIndex = .FindStringExact(CStr(Now.Year - 1).Trim)
            Else
                .SelectedIndex = .Items.Count - 1
            End If
        End With

        ' Appends the fixed file name F402_PTKPCD.txt to the configured folder, adding a backslash
        ' only when the folder does not already end with one: a folder …\Out becomes
        ' …\Out\F402_PTKPCD.txt. An empty setting leaves the path box empty, which btnRun_Click
        ' later refuses.
        tbPath.Text = gPathF402.Trim
        If tbPath.Text.Trim.Length > 0 Then
            If tbPath.Text.Trim.Substring(tbPath.Text.Trim.Length - 1, 1) = "\" Then
                tbPath.Text = tbPath.Text.Trim & "F402_PTKPCD.txt"
            Else
                tbPath.Text = tbPath.Text.Trim & "\F402_PTKPCD.txt"
            End If
        End If

        ' Each name combo is filled first and then given its saved text. Setting Text can raise
        ' SelectedIndexChanged, which overwrites the position (and telephone) boxes from the list.
        ' The saved position and telephone are therefore assigned afterwards so that the saved
        ' values are the ones left on screen.
        ReadUpolnomB(cmbFIO_BOSS, DS_FIO_BOSS, "FIO", "PR_402")
        cmbFIO_BOSS.Text = ReadValueFromSetFileByBank_ID("FIO_PTK_PCD_402_OTV")
        tbDOL_BOSS.Text = ReadValueFromSetFileByBank_ID("DOL_PTK_PCD_402_OTV")

        ReadUpolnomB(cmbFIO_ISPOLNITEL, DS_FIO_ISPOLNITEL, "FIO", "PR_402")
        cmbFIO_ISPOLNITEL.Text = ReadValueFromSetFileByBank_ID("FIO_PTK_PCD_402_ISP")
        tbDOL_ISPOLNITEL.Text = ReadValueFromSetFileByBank_ID("DOL_PTK_PCD_402_ISP")
        tbTELEFON.Text = ReadValueFromSetFileByBank_ID("PTK_PCD_402_TEL")

        ' SaveRekvizite stores this setting as "*" when the other-identifier option was checked
        ' and as an empty string otherwise, so any non-empty value restores the option. Checking
        ' it also enables tbBIK_REGNB through rbtnOther_CheckedChanged.
        If ReadValueFromSetFileByBank_ID("OTHER_PTK_PCD_402").Trim.Length > 0 Then
            rbtnOther.Checked = True
        End If
        tbBIK_REGNB.Text = ReadValueFromSetFileByBank_ID("BIK_REGNB_PTK_PCD_402")

        ' The signing date defaults to today in dd.MM.yyyy form. ExportToPTKPCD writes this box's
        ' text unchanged on the chiefdate line, so whatever the user types here ends up in the
        ' file.
        tbDATA.Text = Format(DateTime.Now, "dd.MM.yyyy")

        ' В пределах отчетного месяца делаем 
        ' элементы управления данными доступными или нет
        CheckEnabledFilds()

        '
        '   Заполняем сеточку (grid) /
        '
        Load_Grid()

        SetLabelsBold(Me)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Reloads grdBANKS from BANKS_SELECT_WITHOUT_MARK. It keeps only rows that have the identifier
    ''' chosen by the radio buttons and that belong to the current user's bank IDs. It then rebuilds
    ''' the column styles that GetColNumberByName and grdBANKS_Click depend on. lngBANKSCount is
    ''' reset to 0 first, so after a failure the row loops elsewhere do nothing.
    ''' </summary>
    Public Sub Load_Grid()
        Dim ds As New DataSet
        Dim dv As New DataView
        Dim I As Integer
        lngBANKSCount = 0

        Try
            ' Filling into the table name BANKS_ ties the data to the style's MappingName set
            ' below; the rows include the MARK column that the check boxes edit.
            Dim da As New SqlDataAdapter("EXECUTE BANKS_SELECT_WITHOUT_MARK", gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds, "BANKS_")

            dv = ds.Tables(0).DefaultView

            Dim sFilter As String

            ' The Isnull(..., 'Null Column') test drops banks whose BIK is null, or whose REGNB is
            ' null when the BIK option is not checked. The listed rows then have a value for the
            ' identifier that was selected when this method ran. A later change of the radio
            ' buttons does not refilter the grid by itself.
            If rbtnBIK.Checked Then
                sFilter = "(Isnull(BIK,'Null Column') <> 'Null Column') AND "
            Else
                sFilter = "(Isnull(REGNB,'Null Column') <> 'Null Column') AND "
            End If

            ' Restricts the view to the user's bank IDs. For IDs 3 and 7 the filter ends with
            ' (BANK_ID in (3,7)). A user with no banks gets (1 = 0), which matches no row, so the
            ' grid is empty and lngBANKSCount is 0.
            sFilter = sFilter & If(BCCAS.Current.User.Banks.Any(), String.Format("(BANK_ID in ({0}))", String.Join(",", BCCAS.Current.User.Banks)), "(1 = 0)")
            dv.RowFilter = sFilter

            grdBANKS.TableStyles.Clear()
            grdBANKS.DataSource = dv
            ' The count is taken from the filtered view, not from the table, so it equals the
            ' number of visible grid rows that the loops index through.
            lngBANKSCount = dv.Count

            ' The same style object is reused on every call, so its column list and counter are
            ' reset before the columns are added again; otherwise repeated loads would accumulate
            ' column styles.
            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            '   Описание:
            '           ts  - таблица 
            '           tsColumnsCount - количество колонок таблицы
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = False
            ' The style applies only because MappingName matches the table name BANKS_ used in
            ' da.Fill; renaming either one alone would make the grid ignore these settings.
            ts.MappingName = "BANKS_"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            With ts
                .AlternatingBackColor = Color.LightGray
                .BackColor = Color.WhiteSmoke
                .PreferredRowHeight = 19
            End With

            '   Настраиваем отображение грида 
            For I = 0 To ds.Tables(0).Columns.Count - 1
                Dim tc1 As New DataGridTextBoxColumn
                Dim tc2 As New DataGridBoolColumn

                tc1.ReadOnly = True
                tc1.NullText = ""
                tc1.Alignment = HorizontalAlignment.Left

                tc2.ReadOnly = True
                tc2.NullText = ""
                tc2.Alignment = HorizontalAlignment.Center
                tc2.AllowNull = False

                Select Case Trim(ds.Tables(0).Columns.Item(I).ColumnName)
                    ' BANK_ID is kept as a zero-width column, hidden from the user but still
                    ' readable from the grid by index when a marked row is processed.
                    Case "BANK_ID"
                        tc1.HeaderText = "BANK_ID"
                        tc1.MappingName = "BANK_ID"
                        tc1.Width = 0
                        ts.GridColumnStyles.Add(tc1)
                        tsColumnsCount += 1

                    ' MARK is the check box column toggled in grdBANKS_Click and btnCurBank_Click.
                    ' AllowNull is False, so a cell shows only checked or unchecked, never an
                    ' undetermined state.
                    Case "MARK"
                        tc2.HeaderText = ""
                        tc2.MappingName = "MARK"
                        tc2.Width = 30
                        ts.GridColumnStyles.Add(tc2)
                        tsColumnsCount += 1

                    Case "NAMEB"
                        tc1.HeaderText = "Полное наименование"
                        tc1.MappingName = "NAMEB"
                        tc1.Width = 300
                        ts.GridColumnStyles.Add(tc1)
                        tsColumnsCount += 1

                    Case "OGRNB"
                        tc1.HeaderText = "Основн.гос.рег.ном."
                        tc1.MappingName = "OGRNB"
                        tc1.Width = 100
                        ts.GridColumnStyles.Add(tc1)
                        tsColumnsCount += 1

                    Case "REGNB"
                        tc1.HeaderText = "Рег.ном./пор.ном."
                        tc1.MappingName = "REGNB"
                        tc1.Width = 100
                        tc1.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(tc1)
                        tsColumnsCount += 1

                    Case "OKPOB"
                        tc1.HeaderText = "Код ОКПО"
                        tc1.MappingName = "OKPOB"
                        tc1.Width = 80
                        tc1.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(tc1)
                        tsColumnsCount += 1

                    Case "BIK"
                        tc1.HeaderText = "БИК"
                        tc1.MappingName = "BIK"
                        tc1.Width = 80
                        tc1.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(tc1)
                        tsColumnsCount += 1

                    Case "OKATO"
                        tc1.HeaderText = "ОКАТО"
                        tc1.MappingName = "OKATO"
                        tc1.Width = 100
                        tc1.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(tc1)
                        tsColumnsCount += 1

                    Case "ADRES"
                        tc1.HeaderText = "Юридический адрес"
                        tc1.MappingName = "ADRES"
                        tc1.Width = 300
                        ts.GridColumnStyles.Add(tc1)
                        tsColumnsCount += 1

                    Case "POST_ADRES"
                        tc1.HeaderText = "Почтовый адрес"
                        tc1.MappingName = "POST_ADRES"
                        tc1.Width = 300
                        ts.GridColumnStyles.Add(tc1)
                        tsColumnsCount += 1

                End Select
            Next

            With grdBANKS
                .TableStyles.Clear()
                .TableStyles.Add(ts)

                ' The first bank is highlighted only when the filter left at least one row;
                ' Select(0) on an empty grid is avoided.
                If lngBANKSCount > 0 Then
                    .Select(0)
                End If

            End With

            'Разрешаем кнопку "Выбрать Текущий Банк/Филиал"
            '(т.е. если выбран головной офис, то смотрим сколько филиалов,
            'если выбран филиал, то смотрим есть ли у него подфилиалы. 
            'Если таковые есть, то активируем кнопку)
            If lngBANKSCount > 1 Then
                btnCurBank.Enabled = True
            Else
                btnCurBank.Enabled = False
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы BANKS. " & vbNewLine & _
                     ex.ToString, Text)
        Finally
            ' Fill opens the shared connection itself when it is closed. Closing it here on every
            ' outcome leaves it closed for code such as FillF402 that opens it explicitly.
            gConString.Close()
        End Try

        Exit Sub
    End Sub

    ''' <summary>
    ''' Runs the whole export for the selected period and bank. Each guard exits before any database
    ''' work when its condition fails. SaveRekvizite runs before the path checks, so signatory
    ''' settings are stored even when the path is refused afterwards. The database steps run in this
    ''' order: protocol, mandatory-field check, calculation, export.
    ''' </summary>
    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnRun.Click

        Dim FolderDest, BankNameRUS As String
        Dim RecCounter1, RecCounter2, BanksCount As Integer
        Dim lngRet, lngRet0409707 As Boolean


        ' Builds the two-digit month from the combo index: index 2 gives "3", whose length is 1,
        ' so the result is "03"; index 10 gives "11", which is kept as it is.
        sMonth = CStr(IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1)))
        sYear = cmbYear.Text.Trim
        lngRet = True

        Dim strMsg As String = ""
        Dim i400JobID As Integer = 0
        Dim sBANK_ID As String = ""

        ' Проверяем отказ ЦБ от технической поддержки АС ВКБ
        If gPR_OTKAZ And (sYear & sMonth >= gDateOTKAZMakeReports) Then
            Beep()
            MsgBox("Из-за отказа от технической поддержки Вы не можете формировать отчёт по форме 0409402 начиная с 01." & gDateOTKAZMakeReports.Trim.Substring(4, 2) & "." & gDateOTKAZMakeReports.Trim.Substring(0, 4), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Сообщение")
            Exit Sub
        End If

        ' Users whose network number is not "000" see only part of the data, so they are warned
        ' and can cancel. OK continues the export with their restricted view.
        If gUserNSet <> "000" Then
            If MsgBox("Внимание !!!" & vbNewLine + vbNewLine + "Вы не имеете доступа ко всей информации." & vbNewLine + _
                      "Ваш сетевой номер - " & Chr(34) + gUserNSet + Chr(34) + vbNewLine + vbNewLine + _
                      "Экспорт всей информации, выполняется Пользователем с сетевым номером - " & _
                      Chr(34) + "000" + Chr(34) + "." + vbNewLine + vbNewLine + _
                      "Продолжить экспорт информации ?" _
                      , MsgBoxStyle.OkCancel + MsgBoxStyle.Information, Text) _
                       = MsgBoxResult.Cancel Then

                Exit Sub
            End If
        End If

        ' With the other-identifier option checked, the typed value replaces BIK or REGNB as the
        ' first field of every exported line, so an empty value is refused before anything is
        ' saved.
        If rbtnOther.Checked And tbBIK_REGNB.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите значение для идентификации Банка в ПТК ПСД.", MsgBoxStyle.Information, Text)
            Exit Sub
        End If

        '
        '   Запоминаем значения полей/реквизитов на "FORM402_PTK_PCD"
        '
        SaveRekvizite()

        ' Проверяем, определён ли каталог куда помещать протоколы
        ' (чтобы программа отработала, каталог для протоколов должен быть 
        ' определён в разделе "Файл -> Настройка -> Рабочие каталоги" )
        '
        If Len(Trim(gPathProtokol)) = 0 Then

            If Len(Trim(gPathProtokol)) = 0 Then strMsg = strMsg + "Не указан путь к каталогу протоколов." + vbNewLine
            strMsg = strMsg + "Укажите каталог для протоколов (пункт главного меню Файл -> Настройка -> Рабочие каталоги -> раздел " + Chr(34) + "Прочие каталоги для хранения и обработки информации" + Chr(34) + ")." + vbNewLine + _
                        "Повторите действия по подготовке информации для отчёта по форме 0409402."

            ' Выводим сообщение
            MsgBox(strMsg, MsgBoxStyle.Information, Text)
            Exit Sub
        End If

        ' Dir with FileAttribute.Directory returns an empty string when the folder does not exist.
        ' ErrorForEdit writes F402WARN.TXT into this folder, so a missing folder stops the run
        ' before any check.
        If Len(Trim(gPathProtokol)) > 0 Then 'Проверяем наличие каталога для протоколов
            If Len(Trim(Dir(gPathProtokol, FileAttribute.Directory))) = 0 Then 'выводим сообщение, если каталог для протоколов не найден
                Beep()
                MsgBox("Каталог для протоколов (указанный в настройке рабочих каталогов) не найден.", MsgBoxStyle.Information, Text)
                Exit Sub
            End If
        End If

        '
        '   Проверяем корректность ввода пути и имени файла 
        '   для сохранения txt-файла обмена с ПО - ПТК ПСД
        '
        If Len(tbPath.Text.Trim) = 0 Then
            Beep()
            MsgBox("Укажите полный путь к файлу.", MsgBoxStyle.Exclamation, Text)
            tbPath.Focus()
            Exit Sub
        End If

        ' GetExtension returns the extension with its dot, and UCase makes the test
        ' case-insensitive, so data.TXT and data.txt pass while data.csv or a name without an
        ' extension is refused.
        If (UCase(System.IO.Path.GetExtension(tbPath.Text.Trim).Trim) <> ".TXT") Then
            Beep()
            MsgBox("Укажите файл в формате *.txt.", MsgBoxStyle.Exclamation, Text)
            tbPath.Focus()
            Exit Sub
        End If

        ' GetDirectoryName of a bare file name such as out.txt is empty, so the user must enter a
        ' full path. Dir then confirms that the folder exists before anything is written.
        FolderDest = System.IO.Path.GetDirectoryName(tbPath.Text.Trim)
        If Len(FolderDest.Trim) = 0 Then
            Beep()
            MsgBox("Укажите полный путь к файлу.", MsgBoxStyle.Exclamation, Text)
            tbPath.Focus()
            Exit Sub
        End If

        If Len(Trim(Dir(FolderDest, FileAttribute.Directory))) = 0 Then
            Beep()
            MsgBox("Указанный каталог не найден.", MsgBoxStyle.Information, Text)
            Exit Sub
        End If


        ' The file name without its extension must not be empty, so a path ending in just \.txt is
        ' refused.
        BankNameRUS = System.IO.Path.GetFileNameWithoutExtension(tbPath.Text.Trim).Trim
        If Len(BankNameRUS) <= 0 Then
            Beep()
            MsgBox("Укажите имя файла.", MsgBoxStyle.Exclamation, Text)
            tbPath.Focus()
            Exit Sub
        End If


        ' Counts the marked rows and remembers the BANK_ID of the last one. Exactly one marked row
        ' is required just below, so when the run goes on, sBANK_ID is the only selected bank.
        For RecCounter1 = 0 To lngBANKSCount - 1
            If Convert.ToBoolean(grdBANKS(RecCounter1, GetColNumberByName(ts, tsColumnsCount, "MARK"))) Then
                i400JobID = i400JobID + 1
                sBANK_ID = grdBANKS(RecCounter1, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString
            End If
        Next

        If i400JobID = 0 Then
            BCCAS.Message.Information("Не выбран Банк / Филиал Банка для формирования отчёта по форме №0409402.", Text)
            grdBANKS.Focus()
            Exit Sub
        ElseIf i400JobID > 1 Then
            BCCAS.Message.Information("Выберите один Банк / Филиал Банка для формирования отчёта по форме №0409402.", Text)
            grdBANKS.Focus()
            Exit Sub
        End If

        ' Writes the warning protocol for the marked bank before the report is recalculated and
        ' opens it when any check found payments. The run continues whatever the protocol
        ' contains.
        ErrorForEdit()

        ' When the mandatory-field check finds a payment without a required value, or the check
        ' itself fails, the list is shown in a report viewer. The user then decides whether to
        ' continue. According to the message, such payments do not enter the calculation.
        If Not F402_CHECK_FILL_NOT_NULL_FIELDS(sBANK_ID) Then

            Dim frmV = New FrmReportViewer With {
                .Text = "Список платежей, у которых отсутствует один из обязательных для заполнения реквизитов"
            }
            frmV.Show()

            FrmReportViewer.Print_F402_CHECK_FILL_NOT_NULL_FIELDS(0, sYear, sMonth, sBANK_ID)

            If MsgBox("В процессе расчёта отчёта по форме 0409402 выявлены платежи," & vbNewLine & _
                      "у которых отсутствует один из обязательных для заполнения реквизитов." & vbNewLine & _
                      "Данные платежи не войдут в расчёт отчёта по форме 0409402." & vbNewLine + vbNewLine + _
                      "Продолжить экспорт информации?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Text _
                      ) <> MsgBoxResult.Ok Then
                Exit Sub
            End If

        End If


        ' The export runs only when the calculation returned True, and the final message appears
        ' only when both succeed. Each failing step has already shown its own error.
        lngRet0409707 = FillF402(sYear, sMonth)
        If Not lngRet0409707 Then Exit Sub
        lngRet = ExportToPTKPCD()


        If (lngRet And lngRet0409707) = True Then
            MsgBox("Подготовка информации для отчёта по форме 0409402 выполнена." & vbNewLine & _
                   "Для экспорта информации в программу ПТК ПСД сформирован файл : " & tbPath.Text.Trim, _
                   MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Text)
        End If


        Exit Sub
    End Sub

    '
    '   Параметры хранимых процедур формы 0409402 (Банк, Пользователь, год, месяц)
    '
    Private Sub AddF402Parameters(ByVal cmd As SqlCommand, ByVal BANK_ID As String, ByVal myYear As String, ByVal myMonth As String)
        ' Clears the existing parameters first, so one SqlCommand can be reused for each bank and
        ' each procedure without duplicate names. The bank, the current user's UID and the period
        ' (trimmed strings, e.g. @YEAR "YYYY" and @MONTH "03") are all sent as named parameters.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@BANK_ID", BANK_ID)
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        cmd.Parameters.AddWithValue("@YEAR", Trim(myYear))
        cmd.Parameters.AddWithValue("@MONTH", Trim(myMonth))
    End Sub

    ''' <summary>
    ''' Recalculates the report tables for the period in two phases on one open connection. First
    ''' F402_F402_ALL_DELETE clears the current user's data for the year and month; no BANK_ID is
    ''' passed. Then F402_CALC fills the tables for each marked bank. The method returns False after
    ''' showing a message on the first error. Exit Function inside a Try still runs its Finally,
    ''' which clears the status text and closes the connection.
    ''' </summary>
    Private Function FillF402(ByVal myYear As String, ByVal myMonth As String) As Boolean
        Dim DS As New DataSet
        Dim SQLC As New SqlCommand
        Dim lngRet As Integer
        Dim RecCounter As Integer
        Dim RC As Integer
        FillF402 = True

        StatusBarPanel1.Text = "... Ждите. Выполняется расчет формы 0409402 ..."

        Try
            With SQLC
                ' Удаляем информацию по указанному банку за указанный месяц/год 
                ' из таблицы 
                .Connection = gConString
                .CommandText = " EXECUTE F402_F402_ALL_DELETE  @UID     = @UID" & _
                                                            ", @YEAR    = @YEAR" & _
                                                            ", @MONTH   = @MONTH" & _
                                                            ", @RC      = 0"
                .Parameters.Clear()
                .Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
                .Parameters.AddWithValue("@YEAR", myYear.Trim)
                .Parameters.AddWithValue("@MONTH", myMonth.Trim)
                .CommandTimeout = gCommandTimeout
                ' The connection opened here stays open for the per-bank loop below. It is closed
                ' in the second Finally block. If the delete fails, the first Finally block closes it.
                .Connection.Open()

                ' ExecuteScalar returns Nothing when the procedure yields no result set, and
                ' If(..., -999) turns that into -999 so the missing return code is reported. Codes
                ' 10 and 20 are errors; any other value, such as 0, falls through the Select Case
                ' and counts as success.
                lngRet = -999
                lngRet = If(.ExecuteScalar(), -999)
                Select Case lngRet
                    Case -999
                        MsgError("Процедура F402_F402_ALL_DELETE не вернула код возврата.", Text)
                        FillF402 = False
                        Exit Function
                    Case 10
                        MsgError("Ошибка удаления информации из таблицы F402.", Text)
                        FillF402 = False
                        Exit Function
                    Case 20
                        MsgError("Ошибка удаления информации из таблицы F402_ALL.", Text)
                        FillF402 = False
                        Exit Function

                End Select
            End With
        Catch ex As Exception
            MsgError("Ошибка при удалении информации из таблиц F402 и F402_ALL." & vbNewLine & _
                     ex.ToString, Text)
            FillF402 = False
            SQLC.Connection.Close()
            Exit Function
        Finally
            StatusBarPanel1.Text = ""
            If Not FillF402 Then SQLC.Connection.Close()
        End Try

        Try
            Cursor.Current = Cursors.WaitCursor
            ' Only rows with MARK checked are calculated, and btnRun_Click has already ensured
            ' there is exactly one. SQLC keeps the connection opened in the delete phase, so it is
            ' not opened again here.
            For RecCounter = 0 To lngBANKSCount - 1
                If Convert.ToBoolean(grdBANKS(RecCounter, GetColNumberByName(ts, tsColumnsCount, "MARK"))) Then
                    With SQLC
                        .CommandText = " EXECUTE F402_CALC  @BANK_ID = @BANK_ID" & _
                                                    ", @UID     = @UID" & _
                                                    ", @YEAR    = @YEAR" & _
                                                    ", @MONTH   = @MONTH" & _
                                                    ", @RC      = 0"
                        AddF402Parameters(SQLC, grdBANKS(RecCounter, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString, myYear, myMonth)

                        .CommandTimeout = gCommandTimeout
                        lngRet = -999
                        lngRet = If(.ExecuteScalar(), -999)
                        ' Codes 10, 15, 20 and 25 each stand for one delete or insert step on F402
                        ' or F402_ALL, and -999 means no value came back. Any other code lets the
                        ' loop go on to the next marked bank.
                        Select Case lngRet
                            Case -999
                                MsgError("Процедура F402_CALC не вернула код возврата.", Text)
                                FillF402 = False
                                Exit Function
                            Case 10
                                MsgError("Ошибка удаления информации из таблицы F402.", Text)
                                FillF402 = False
                                Exit Function
                            Case 15
                                MsgError("Ошибка удаления информации из таблицы F402_ALL.", Text)
                                FillF402 = False
                                Exit Function
                            Case 20
                                MsgError("Ошибка записи в таблицу F402.", Text)
                                FillF402 = False
                                Exit Function
                            Case 25
                                MsgError("Ошибка записи в таблицу F402_ALL.", Text)
                                FillF402 = False
                                Exit Function
                        End Select
                    End With
                End If
            Next
        Catch ex As Exception
            MsgError("Ошибка при выполнении расчета формы № 0409402." & vbNewLine & _
                     ex.ToString, Text)
            FillF402 = False
            Exit Function
        Finally
            StatusBarPanel1.Text = ""
            SQLC.Connection.Close()
            Cursor.Current = Cursors.Default
        End Try

        Exit Function
    End Function


    ''' <summary>
    ''' Writes the exchange file. For each marked bank, F402_EXPORT_PTK_PCD builds the export rows,
    ''' F402_PTK_PCD_SELECT reads them back, and BANKS_SELECT_BY_ID supplies the bank's details. The
    ''' file then gets tab-separated header lines, one per bank attribute or signatory value,
    ''' followed by one line per data cell. The method returns False after a message on any failure,
    ''' including a period with no data.
    ''' </summary>
    Private Function ExportToPTKPCD() As Boolean
        '
        ' TXT-файл для программы Импорта данных в ПТК ПСД
        '
        Dim DS As New DataSet
        Dim DSBanks As New DataSet
        Dim RecCounter1, RecCounter2, RecCounter3, BanksCount As Integer
        Dim s As StreamWriter
        Dim myFullPath As String

        Dim strMsg As String
        Dim SQLC As New SqlCommand

        ExportToPTKPCD = True

        StatusBarPanel1.Text = "... Ждите. Выполняется экспорт информации ..."

        Try
            ' Any existing file is deleted first and errors are ignored, so a missing file is not
            ' a failure. A file that cannot be deleted makes the StreamWriter below fail, which is
            ' reported there.
            Kill(tbPath.Text.Trim)
        Catch ex1 As Exception
        End Try

        Try
            ' append is False, so the file is overwritten. Code page 1251 is the Windows Cyrillic
            ' encoding, so Russian names and addresses are written one byte per character.
            s = New StreamWriter(tbPath.Text.Trim, False, System.Text.Encoding.GetEncoding(1251))
        Catch ex As Exception
            ExportToPTKPCD = False
            StatusBarPanel1.Text = ""
            MsgError("Файл с экспортом данных не сформирован." & _
                            vbNewLine & "Ошибка открытия файла " & tbPath.Text.Trim & _
                            vbNewLine & "Возможно файл открыт или используется другим Пользователем или каталог, в котором формируется файл имеет разрешение только на чтение." & _
                            vbNewLine & ex.ToString, Me.Text)
            Exit Function
        End Try

        Try

            Dim sSQLText1, RegNbF402 As String

            For RecCounter1 = 0 To lngBANKSCount - 1
                If Convert.ToBoolean(grdBANKS(RecCounter1, GetColNumberByName(ts, tsColumnsCount, "MARK"))) Then

                    ' SQLC is opened here for each marked bank and closed in Finally. With the
                    ' single marked bank that btnRun_Click requires, it is opened once.
                    SQLC.Connection = gConString
                    SQLC.CommandText = "EXECUTE F402_EXPORT_PTK_PCD  @BANK_ID = @BANK_ID" & _
                                       ", @UID     = @UID" & _
                                       ", @YEAR    = @YEAR " & _
                                       ", @MONTH   = @MONTH " & _
                                       ", @RC      = 0 "
                    AddF402Parameters(SQLC, grdBANKS(RecCounter1, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString, sYear, sMonth)
                    SQLC.CommandTimeout = gCommandTimeout
                    SQLC.Connection.Open()

                    '
                    '1.  Запись итоговой суммы
                    '
                    Dim lngRet As Integer = -999
                    ' Codes 10 and 40 report the delete and insert steps of the export table, and
                    ' -999 means no value came back. Exit Function inside the Try still runs
                    ' Finally, so the writer and the connection are closed on these paths too.
                    lngRet = If(SQLC.ExecuteScalar(), -999)
                    Select Case lngRet
                        Case -999
                            MsgError("Процедура F402_EXPORT_PTK_PCD не вернула код возврата.", Me.Text)
                            ExportToPTKPCD = False
                            Exit Function
                        Case 10
                            MsgError("Ошибка при удалении информации из таблицы" & vbTab & "F402_PTK_PCD.", Me.Text)
                            ExportToPTKPCD = False
                            Exit Function
                        Case 40
                            MsgError("Ошибка при добавлении строки в таблицу F402_PTK_PCD.", Me.Text)
                            ExportToPTKPCD = False
                            Exit Function

                    End Select

                    sSQLText1 = "EXECUTE F402_PTK_PCD_SELECT  @BANK_ID = @BANK_ID" & _
                                ", @UID     = @UID" & _
                                ", @YEAR    = @YEAR " & _
                                ", @MONTH   = @MONTH"

                    ' The same DataSet is reused for each bank. DS.Clear removes the previous
                    ' rows, so Tables(0) holds only this bank's export rows.
                    Dim da1 As New SqlDataAdapter(sSQLText1, gConString)
                    AddF402Parameters(da1.SelectCommand, grdBANKS(RecCounter1, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString, sYear, sMonth)
                    DS.Clear()

                    da1.SelectCommand.CommandTimeout = gCommandTimeout
                    da1.Fill(DS)

                    ' No rows means there is nothing to export for the period. The method returns
                    ' False, so btnRun_Click shows no success message, though the file opened
                    ' above stays on disk.
                    If DS.Tables(0).Rows.Count = 0 Then
                        ExportToPTKPCD = False
                        StatusBarPanel1.Text = ""
                        MsgBox("Данные для экспорта за указанный отчётный период отсутствуют.", MsgBoxStyle.Information, Me.Text)
                        Exit Function
                    End If



                    Dim strString As String

                    If DS.Tables(0).Rows.Count > 0 Then

                        ' Bank details are read from the first row of BANKS_SELECT_BY_ID for the
                        ' marked bank. Every header field below comes from Rows(0).
                        Dim sSQLText As String = "EXECUTE BANKS_SELECT_BY_ID  @BANK_ID     = @BANK_ID"

                        Dim da As New SqlDataAdapter(sSQLText, gConString)
                        da.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(RecCounter1, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                        DSBanks.Clear()

                        da.SelectCommand.CommandTimeout = gCommandTimeout
                        da.Fill(DSBanks)

                        strMsg = ""

                        ' Builds the prefix shared by every header line: identifier, tab,
                        ' reporting date, tab, then the two $attrib$ markers. The identifier is
                        ' the typed value, the bank's BIK, or its REGNB with slashes removed
                        ' (0631/0062 becomes 06310062). When the chosen bank value is null or
                        ' empty, the prefix starts directly with the date.
                        If rbtnOther.Checked Then
                            ' Every free-text value written to the file goes through the same
                            ' chain of ChangeApostrophe, DeleteQuestion and DeletePlus, so any
                            ' change to how text is cleaned belongs in those helpers, not at each
                            ' call.
                            strMsg = ChangeApostrophe(DeleteQuestion(DeletePlus(tbBIK_REGNB.Text.Trim))) & vbTab
                        ElseIf rbtnBIK.Checked Then
                            If (Not IsDBNull(DSBanks.Tables(0).Rows(0).Item("BIK"))) Then
                                If DSBanks.Tables(0).Rows(0).Item("BIK").ToString.Trim.Length > 0 Then
                                    strMsg = ChangeApostrophe(DeleteQuestion(DeletePlus(DSBanks.Tables(0).Rows(0).Item("BIK").ToString.Trim))) & vbTab
                                End If
                            End If
                        Else
                            If (Not IsDBNull(DSBanks.Tables(0).Rows(0).Item("REGNB"))) Then
                                If DSBanks.Tables(0).Rows(0).Item("REGNB").ToString.Trim.Length > 0 Then
                                    strMsg = ChangeApostrophe(DeleteQuestion(DeletePlus(DSBanks.Tables(0).Rows(0).Item("REGNB").ToString.Trim))).Replace("/", "") & vbTab

                                End If
                            End If
                        End If


                        If (Not IsDBNull(DS.Tables(0).Rows(0).Item("DATE_OTCH"))) Then
                            If DS.Tables(0).Rows(0).Item("DATE_OTCH").ToString.Trim.Length > 0 Then
                                ' Format with "Short Date" uses the current culture's short date
                                ' pattern, so this field follows the machine's regional settings,
                                ' unlike tbDATA, which is written as typed.
                                strMsg = strMsg & Format(DS.Tables(0).Rows(0).Item("DATE_OTCH"), "Short Date") & vbTab
                            End If
                        End If

                        strMsg = strMsg & "$attrib$2" & vbTab
                        strMsg = strMsg & "$attrib$" & vbTab


                        ' Each header line is prefix + key + tab + value + tab + "F402", for
                        ' example the prefix followed by soato, the OKATO code and F402. Lines for
                        ' null or empty bank values are skipped, so the set of header lines can
                        ' differ from bank to bank.
                        If (Not IsDBNull(DSBanks.Tables(0).Rows(0).Item("OKATO"))) Then
                            If DSBanks.Tables(0).Rows(0).Item("OKATO").ToString.Trim.Length > 0 Then
                                strString = strMsg & "soato" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(DSBanks.Tables(0).Rows(0).Item("OKATO").ToString.Trim))) & vbTab & "F402"
                                s.WriteLine(strString)
                            End If
                        End If

                        If (Not IsDBNull(DSBanks.Tables(0).Rows(0).Item("OKPOB"))) Then
                            If DSBanks.Tables(0).Rows(0).Item("OKPOB").ToString.Trim.Length > 0 Then
                                strString = strMsg & "okpo" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(DSBanks.Tables(0).Rows(0).Item("OKPOB").ToString.Trim))) & vbTab & "F402"
                                s.WriteLine(strString)
                            End If
                        End If

                        If (Not IsDBNull(DSBanks.Tables(0).Rows(0).Item("OGRNB"))) Then
                            If DSBanks.Tables(0).Rows(0).Item("OGRNB").ToString.Trim.Length > 0 Then
                                strString = strMsg & "ogrn" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(DSBanks.Tables(0).Rows(0).Item("OGRNB").ToString.Trim))) & vbTab & "F402"
                                s.WriteLine(strString)
                            End If
                        End If
                        ' The regnom line is always written. With tbRegN empty, it is built from
                        ' the bank's REGNB through FormatRegNumberBank (0631/0062 becomes 631/62).
                        ' Otherwise tbRegN is used, and a value ending in "/" gets "0" appended,
                        ' so 631/ becomes 631/0.
                        If tbRegN.Text.Trim.Length = 0 Then

                            strString = strMsg & "regnom" & vbTab & _
                                        FormatRegNumberBank(DSBanks.Tables(0).Rows(0).Item("REGNB").ToString.Trim) & vbTab & "F402"
                        Else
                            If tbRegN.Text.Trim.IndexOf("/") = tbRegN.Text.Trim.Trim.Length - 1 Or _
                               tbRegN.Text.Trim.IndexOf("/") = tbRegN.Text.Trim.Trim.Length - 1 Then
                                strString = strMsg & "regnom" & vbTab & _
                                            tbRegN.Text.Trim + "0" & vbTab & "F402"
                            Else
                                strString = strMsg & "regnom" & vbTab & _
                                            tbRegN.Text.Trim & vbTab & "F402"
                            End If
                        End If
                        s.WriteLine(strString)

                        If (Not IsDBNull(DSBanks.Tables(0).Rows(0).Item("BIK"))) Then
                            If DSBanks.Tables(0).Rows(0).Item("BIK").ToString.Trim.Length > 0 Then
                                strString = strMsg & "bik" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(DSBanks.Tables(0).Rows(0).Item("BIK").ToString.Trim))) & vbTab & "F402"
                                s.WriteLine(strString)
                            End If
                        End If

                        If (Not IsDBNull(DSBanks.Tables(0).Rows(0).Item("NAMEB"))) Then
                            If DSBanks.Tables(0).Rows(0).Item("NAMEB").ToString.Trim.Length > 0 Then
                                strString = strMsg & "fullname" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(DSBanks.Tables(0).Rows(0).Item("NAMEB").ToString.Trim))) & vbTab & "F402"
                                s.WriteLine(strString)
                            End If
                        End If

                        If (Not IsDBNull(DSBanks.Tables(0).Rows(0).Item("POST_ADRES"))) Then
                            If DSBanks.Tables(0).Rows(0).Item("POST_ADRES").ToString.Trim.Length > 0 Then
                                strString = strMsg & "address" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(DSBanks.Tables(0).Rows(0).Item("POST_ADRES").ToString.Trim))) & vbTab & "F402"
                                s.WriteLine(strString)
                            End If
                        End If

                        ' Signatory lines come from the form boxes, not from the database, so they
                        ' carry what is on screen at export time. Each line is written only when
                        ' its box is not empty.
                        If tbDOL_BOSS.Text.Trim.Length > 0 Then
                            strString = strMsg & "chiefpost" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(tbDOL_BOSS.Text.Trim))) & vbTab & "F402"
                            s.WriteLine(strString)
                        End If

                        If cmbFIO_BOSS.Text.Trim.Length > 0 Then
                            strString = strMsg & "chiefname" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(cmbFIO_BOSS.Text.Trim))) & vbTab & "F402"
                            s.WriteLine(strString)
                        End If

                        If tbDOL_ISPOLNITEL.Text.Trim.Length > 0 Then
                            strString = strMsg & "execpost" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(tbDOL_ISPOLNITEL.Text.Trim))) & vbTab & "F402"
                            s.WriteLine(strString)
                        End If

                        If cmbFIO_ISPOLNITEL.Text.Trim.Length > 0 Then
                            strString = strMsg & "exec" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(cmbFIO_ISPOLNITEL.Text.Trim))) & vbTab & "F402"
                            s.WriteLine(strString)
                        End If

                        If tbTELEFON.Text.Trim.Length > 0 Then
                            strString = strMsg & "exectlf" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(tbTELEFON.Text.Trim))) & vbTab & "F402"
                            s.WriteLine(strString)
                        End If

                        If tbDATA.Text.Trim.Length > 0 Then
                            ' The date is written without the cleaning helpers, exactly as it
                            ' stands in tbDATA.
                            strString = strMsg & "chiefdate" & vbTab & tbDATA.Text.Trim & vbTab & "F402"
                            s.WriteLine(strString)
                        End If

                    End If

                    ' Writes one line per export row: identifier, date, F402, row code, column
                    ' code, value, then the $empty$ marker. In BIK mode the identifier comes from
                    ' the export row's BIK column, not from the bank details used for the header
                    ' lines.
                    For RecCounter2 = 0 To DS.Tables(0).Rows.Count - 1

                        strMsg = ""

                        If rbtnOther.Checked Then
                            strMsg = ChangeApostrophe(DeleteQuestion(DeletePlus(tbBIK_REGNB.Text.Trim))) & vbTab
                        ElseIf rbtnBIK.Checked Then
                            strMsg = ChangeApostrophe(DeleteQuestion(DeletePlus(DS.Tables(0).Rows(RecCounter2).Item("BIK").ToString.Trim))) & vbTab
                        Else
                            strMsg = ChangeApostrophe(DeleteQuestion(DeletePlus(DSBanks.Tables(0).Rows(0).Item("REGNB").ToString.Trim))).Replace("/", "") & vbTab
                        End If

                        ' Контрольно-идентификационные реквизиты
                        strMsg = strMsg + Format(DS.Tables(0).Rows(RecCounter2).Item("DATE_OTCH"), "Short Date") & vbTab

                        strMsg = strMsg & "F402" & vbTab
                        strMsg = strMsg & DS.Tables(0).Rows(RecCounter2).Item("KOD_ROW").ToString.Trim & vbTab
                        strMsg = strMsg & DS.Tables(0).Rows(RecCounter2).Item("KOD_COLUMN").ToString.Trim & vbTab

                        ' Column code "0" carries the registration number. tbRegN is used when it
                        ' is not empty and contains neither "/" nor "\"; otherwise the stored DATA
                        ' value is written. So 631/62 in tbRegN falls back to DATA, while 631 is
                        ' written as typed.
                        If DS.Tables(0).Rows(RecCounter2).Item("KOD_COLUMN").ToString.Trim = "0" Then
                            If tbRegN.Text.Trim.Length > 0 And tbRegN.Text.Trim.IndexOf("\") < 0 And tbRegN.Text.Trim.IndexOf("/") < 0 Then
                                strMsg = strMsg & ChangeApostrophe(DeleteQuestion(DeletePlus(tbRegN.Text.Trim))) & vbTab
                            Else
                                strMsg = strMsg & ChangeApostrophe(DeleteQuestion(DeletePlus(DS.Tables(0).Rows(RecCounter2).Item("DATA").ToString.Trim))) & vbTab
                            End If

                        Else
                            ' For column code "7S", an 8-character cleaned value gets "XXX"
                            ' appended when blnAutoFillSwiftXXX is set, giving 11 characters.
                            ' Values of any other length, or with the flag off, are written
                            ' unchanged.
                            If DS.Tables(0).Rows(RecCounter2).Item("KOD_COLUMN").ToString.Trim = "7S" Then

                                If (ChangeApostrophe(DeleteQuestion(DeletePlus(DS.Tables(0).Rows(RecCounter2).Item("DATA").ToString.Trim))).ToString.Trim.Length = 8 And _
                                   blnAutoFillSwiftXXX) Then
                                    strMsg = strMsg & ChangeApostrophe(DeleteQuestion(DeletePlus(DS.Tables(0).Rows(RecCounter2).Item("DATA").ToString.Trim))) & "XXX" & vbTab
                                Else
                                    strMsg = strMsg & ChangeApostrophe(DeleteQuestion(DeletePlus(DS.Tables(0).Rows(RecCounter2).Item("DATA").ToString.Trim))) & vbTab
                                End If
                            Else
                                strMsg = strMsg & ChangeApostrophe(DeleteQuestion(DeletePlus(DS.Tables(0).Rows(RecCounter2).Item("DATA").ToString.Trim))) & vbTab
                            End If
                        End If

                        strMsg = strMsg & "$empty$"

                        s.WriteLine(strMsg)

                    Next
                End If
            Next


        Catch ex As Exception
            ExportToPTKPCD = False
            MsgError("Ошибка при выполнении экспорта информации в программно-технологический комплекс подготовки и сбора данных (ПТК ПСД)." & _
                vbNewLine & ex.ToString, Me.Text)
        Finally
            ' Finally closes the writer on every path, including the Exit Function returns above,
            ' so the file is released even after an error and nothing more is written to it.
            s.Close()
            StatusBarPanel1.Text = ""
            SQLC.Connection.Close()
        End Try

        Exit Function
    End Function

    '
    ' Проверяем, заполнение обязательных реквизитов
    ' Форма 0409402 и 0409403
    '
    Private Function F402_CHECK_FILL_NOT_NULL_FIELDS(ByVal BANK_ID As String) As Boolean
        Dim DS As New DataSet '- таблица платежей, у которых имеется одна из ошибок описанных в этом контроле
        Dim lngRet As Boolean

        Try
            lngRet = True
            Dim da As New SqlDataAdapter("EXECUTE F402_CHECK_FILL_NOT_NULL_FIELDS" & _
                                         " @BANK_ID = @BANK_ID" & _
                                         ", @UID     = @UID" & _
                                         ", @YEAR    = @YEAR" & _
                                         ", @MONTH   = @MONTH", _
                gConString)
            AddF402Parameters(da.SelectCommand, BANK_ID, sYear, sMonth)

            DS.Clear()
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS)

            ' Если сохранения нет, то DS не заполняется, 
            ' если есть таблица не пустая, то ошибки есть - отчёт не будет сохраняться
            If DS.Tables(0).Rows.Count > 0 Then
                lngRet = False
            End If

        Catch ex As Exception
            MsgBox("Ошибка при контроле информации. Выполнение хранимой процедуры F402_CHECK_FILL_NOT_NULL_FIELDS." & vbNewLine & ex.ToString)
            gConString.Close()
            lngRet = False
        End Try

        Return lngRet
    End Function

    '
    '   Проверяем наличие 
    '       последовательности пунктов 6.2.2.2 ЦБ РФ № 1923-У, 
    '       по формированию  
    '       Отчета по Форме 0409402
    '
    Private Function ErrorForEdit() As Boolean
        Dim DS As New DataSet
        ErrorForEdit = False

        Dim Rec1, Rec2 As Integer
        ' FreeFile gives an unused file number for the FileOpen and Print calls. Print adds no
        ' line break of its own, which is why each printed text begins with vbNewLine.
        Dim ProtokolFileName As Integer = FreeFile()
        Dim targetPath As String

        ' Mid takes the last character of the trimmed folder path, and a backslash is added only
        ' when it is missing, so …\Prot becomes …\Prot\ and …\Prot\ stays as it is.
        If Mid(Trim(gPathProtokol), Len(Trim(gPathProtokol)), 1) <> "\" Then
            targetPath = gPathProtokol & "\"
        Else
            targetPath = gPathProtokol
        End If

        FileOpen(ProtokolFileName, targetPath & "F402WARN.TXT", OpenMode.Output) 'имя протокола F402WARN.TXT
        Print(ProtokolFileName, targetPath & "F402WARN.TXT" & vbNewLine)
        Print(ProtokolFileName, "Протокол экспорта информации в программу подготовки отчётности ПТК ПСД")

        Try
            For Rec1 = 0 To lngBANKSCount - 1
                If Convert.ToBoolean(grdBANKS(Rec1, GetColNumberByName(ts, tsColumnsCount, "MARK"))) Then
                    Print(ProtokolFileName, vbNewLine & "======================================================================================")
                    Print(ProtokolFileName, vbNewLine & "    ПРОТОКОЛ ДЛЯ БАНКА / ФИЛИАЛА БАНКА " & Chr(34) & grdBANKS(Rec1, GetColNumberByName(ts, tsColumnsCount, "NAMEB")) & Chr(34))
                    Print(ProtokolFileName, vbNewLine & "                        Рег.ном./пор.ном.: " & grdBANKS(Rec1, GetColNumberByName(ts, tsColumnsCount, "REGNB")))
                    Print(ProtokolFileName, vbNewLine & "======================================================================================")

                    Dim da As New SqlDataAdapter("EXECUTE F402_CHECK_IN_PART" & _
                                                " @BANK_ID = @BANK_ID" & _
                                                ", @UID     = @UID" & _
                                                ", @YEAR    = @YEAR" & _
                                                ", @MONTH   = @MONTH", gConString)
                    AddF402Parameters(da.SelectCommand, grdBANKS(Rec1, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString, sYear, sMonth)
                    ' DS is shared by all the checks. Clear before each Fill drops the previous
                    ' check's rows, so Rows.Count counts only the current check's result.
                    DS.Clear()
                    da.SelectCommand.CommandTimeout = gCommandTimeout
                    da.Fill(DS)
                    ' Rows from F402_CHECK_IN_PART are payments without a foreign counterparty;
                    ' the count line tells the reader they will be left out of the report.
                    If DS.Tables(0).Rows.Count > 0 Then
                        ErrorForEdit = True
                        Print(ProtokolFileName, vbNewLine & "======================================================================================")
                        Print(ProtokolFileName, vbNewLine & "    СПИСОК ПЛАТЕЖЕЙ У КОТОРЫХ ОТСУТСТВУЕТ ИНОСТРАННЫЙ КОНТРАГЕНТ ")
                        Print(ProtokolFileName, vbNewLine & "======================================================================================")

                        For Rec2 = 0 To DS.Tables(0).Rows.Count - 1

                            Print(ProtokolFileName, vbNewLine & "Клиент банка               : " & DS.Tables(0).Rows(Rec2).Item("NAMER"))

                            Print(ProtokolFileName, vbNewLine & "№ ПС                       : " & DS.Tables(0).Rows(Rec2).Item("N_PS"))

                            Print(ProtokolFileName, vbNewLine & "№ п/п платежа              : " & DS.Tables(0).Rows(Rec2).Item("NPP"))

                            Print(ProtokolFileName, vbNewLine & "Код вида валютной операции : " & DS.Tables(0).Rows(Rec2).Item("KODOP"))

                            Print(ProtokolFileName, vbNewLine & "Код вида работ, услуг...   : " & DS.Tables(0).Rows(Rec2).Item("VID_USLUG"))

                            Print(ProtokolFileName, vbNewLine & "Код вида операции          : " & DS.Tables(0).Rows(Rec2).Item("F402_KODOP"))

                            Print(ProtokolFileName, vbNewLine & "Направление платежа        : " & DS.Tables(0).Rows(Rec2).Item("VID_DIRECTION"))

                            Print(ProtokolFileName, vbNewLine & "Дата валютирования         : " & Format(DS.Tables(0).Rows(Rec2).Item("D_VAL"), "dd.MM.yyyy"))

                            Print(ProtokolFileName, vbNewLine & "Код валюты платежа         : " & DS.Tables(0).Rows(Rec2).Item("KOD_VAL"))

                            Print(ProtokolFileName, vbNewLine & "Сумма платежа              : " & DS.Tables(0).Rows(Rec2).Item("SUM_VAL"))

                            Print(ProtokolFileName, vbNewLine & "======================================================================================")

                        Next
                        Print(ProtokolFileName, vbNewLine & "Количество платежей - " & CStr(DS.Tables(0).Rows.Count) & ", платежи данных Клиентов Банка не будут включены в отчёт.")

                    End If

                    ' This check runs only when the first day of the chosen month, as produced by
                    ' FormatDateForEqual, falls before the cut-off in the condition. Later periods
                    ' skip it.
                    If FormatDateForEqual("01." & sMonth & "." & sYear) < FormatDateForEqual("01.07.2011") Then


                        da = New SqlDataAdapter("EXECUTE F402_CHECK_IN_PART_BANKS" & _
                                                " @BANK_ID = @BANK_ID" & _
                                                ", @UID     = @UID" & _
                                                ", @YEAR    = @YEAR" & _
                                                ", @MONTH   = @MONTH", gConString)
                        AddF402Parameters(da.SelectCommand, grdBANKS(Rec1, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString, sYear, sMonth)
                        DS.Clear()
                        da.SelectCommand.CommandTimeout = gCommandTimeout
                        da.Fill(DS)
                        If DS.Tables(0).Rows.Count > 0 Then
                            ErrorForEdit = True
                            Print(ProtokolFileName, vbNewLine & "======================================================================================")
                            Print(ProtokolFileName, vbNewLine & "    СПИСОК ПЛАТЕЖЕЙ У КОТОРЫХ ОТСУТСТВУЕТ ИНФОРМАЦИЯ О БАНКЕ ИНОСТРАННОГО КОНТРАГЕНТА ")
                            Print(ProtokolFileName, vbNewLine & "======================================================================================")

                            For Rec2 = 0 To DS.Tables(0).Rows.Count - 1

                                Print(ProtokolFileName, vbNewLine & "Клиент банка               : " & DS.Tables(0).Rows(Rec2).Item("NAMER"))

                                Print(ProtokolFileName, vbNewLine & "№ ПС                       : " & DS.Tables(0).Rows(Rec2).Item("N_PS"))

                                Print(ProtokolFileName, vbNewLine & "№ п/п платежа              : " & DS.Tables(0).Rows(Rec2).Item("NPP"))

                                Print(ProtokolFileName, vbNewLine & "Код вида валютной операции : " & DS.Tables(0).Rows(Rec2).Item("KODOP"))

                                Print(ProtokolFileName, vbNewLine & "Код вида работ, услуг...   : " & DS.Tables(0).Rows(Rec2).Item("VID_USLUG"))

                                Print(ProtokolFileName, vbNewLine & "Направление платежа        : " & DS.Tables(0).Rows(Rec2).Item("VID_DIRECTION"))

                                Print(ProtokolFileName, vbNewLine & "Дата валютирования         : " & Format(DS.Tables(0).Rows(Rec2).Item("D_VAL"), "dd.MM.yyyy"))

                                Print(ProtokolFileName, vbNewLine & "Код валюты платежа         : " & DS.Tables(0).Rows(Rec2).Item("KOD_VAL"))

                                Print(ProtokolFileName, vbNewLine & "Сумма платежа              : " & DS.Tables(0).Rows(Rec2).Item("SUM_VAL"))

                                Print(ProtokolFileName, vbNewLine & "======================================================================================")

                            Next
                            Print(ProtokolFileName, vbNewLine & "Количество платежей - " & CStr(DS.Tables(0).Rows.Count) & ", у данных платежей будет отсутствовать " & Chr(34) & "Примечание - банк-нерезидент" & Chr(34) & ".")

                        End If
                    End If


                    ' Lists payments with direction 3 or 4 and a currency code other than 643, as
                    ' the section title says. This check runs for every period.
                    da = New SqlDataAdapter("EXECUTE F402_CHECK_KOD_VAL_AND_DIRECTION" & _
                                            " @BANK_ID = @BANK_ID" & _
                                            ", @UID     = @UID" & _
                                            ", @YEAR    = @YEAR" & _
                                            ", @MONTH   = @MONTH", gConString)
                    AddF402Parameters(da.SelectCommand, grdBANKS(Rec1, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString, sYear, sMonth)
                    DS.Clear()
                    da.SelectCommand.CommandTimeout = gCommandTimeout
                    da.Fill(DS)

                    If DS.Tables(0).Rows.Count > 0 Then
                        ErrorForEdit = True

                        Print(ProtokolFileName, vbNewLine & "======================================================================================")
                        Print(ProtokolFileName, vbNewLine & "    СПИСОК ПЛАТЕЖЕЙ С НАПРАВЛЕНИЕМ ПЛАТЕЖА 3 ИЛИ 4 И КОДОМ ВАЛЮТЫ <> 643")
                        Print(ProtokolFileName, vbNewLine & "======================================================================================")

                        For Rec2 = 0 To DS.Tables(0).Rows.Count - 1

                            Print(ProtokolFileName, vbNewLine & "Клиент банка               : " & DS.Tables(0).Rows(Rec2).Item("NAMER"))

                            Print(ProtokolFileName, vbNewLine & "№ ПС                       : " & DS.Tables(0).Rows(Rec2).Item("N_PS"))

                            Print(ProtokolFileName, vbNewLine & "№ п/п платежа              : " & DS.Tables(0).Rows(Rec2).Item("NPP"))

                            Print(ProtokolFileName, vbNewLine & "Код вида валютной операции : " & DS.Tables(0).Rows(Rec2).Item("KODOP"))

                            Print(ProtokolFileName, vbNewLine & "Код вида работ, услуг...   : " & DS.Tables(0).Rows(Rec2).Item("VID_USLUG"))

                            Print(ProtokolFileName, vbNewLine & "Код вида операции          : " & DS.Tables(0).Rows(Rec2).Item("F402_KODOP"))

                            Print(ProtokolFileName, vbNewLine & "Направление платежа        : " & DS.Tables(0).Rows(Rec2).Item("VID_DIRECTION"))

                            Print(ProtokolFileName, vbNewLine & "Дата валютирования         : " & Format(DS.Tables(0).Rows(Rec2).Item("D_VAL"), "dd.MM.yyyy"))

                            Print(ProtokolFileName, vbNewLine & "Код валюты платежа         : " & DS.Tables(0).Rows(Rec2).Item("KOD_VAL"))

                            Print(ProtokolFileName, vbNewLine & "Сумма платежа              : " & DS.Tables(0).Rows(Rec2).Item("SUM_VAL"))

                            Print(ProtokolFileName, vbNewLine & "======================================================================================")

                        Next
                        Print(ProtokolFileName, vbNewLine & "Количество платежей - " & CStr(DS.Tables(0).Rows.Count))
                    End If


                    ' Lists payments whose non-resident counterparty has country code 643. This
                    ' check also runs for every period and prints the counterparty name and
                    ' country code in addition to the usual fields.
                    da = New SqlDataAdapter("EXECUTE F402_CHECK_KODS_IN_PART" & _
                                            " @BANK_ID = @BANK_ID" & _
                                            ", @UID     = @UID" & _
                                            ", @YEAR    = @YEAR" & _
                                            ", @MONTH   = @MONTH", gConString)
                    AddF402Parameters(da.SelectCommand, grdBANKS(Rec1, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString, sYear, sMonth)
                    DS.Clear()
                    da.SelectCommand.CommandTimeout = gCommandTimeout
                    da.Fill(DS)

                    If DS.Tables(0).Rows.Count > 0 Then
                        ErrorForEdit = True

                        Print(ProtokolFileName, vbNewLine & "======================================================================================")
                        Print(ProtokolFileName, vbNewLine & "    СПИСОК ПЛАТЕЖЕЙ С КОДОМ СТРАНЫ НЕРЕЗИДЕНТА = 643")
                        Print(ProtokolFileName, vbNewLine & "======================================================================================")

                        For Rec2 = 0 To DS.Tables(0).Rows.Count - 1

                            Print(ProtokolFileName, vbNewLine & "Клиент банка                        : " & DS.Tables(0).Rows(Rec2).Item("NAMER"))

                            Print(ProtokolFileName, vbNewLine & "№ ПС                                : " & DS.Tables(0).Rows(Rec2).Item("N_PS"))

                            Print(ProtokolFileName, vbNewLine & "№ п/п платежа                       : " & DS.Tables(0).Rows(Rec2).Item("NPP"))

                            Print(ProtokolFileName, vbNewLine & "Код вида валютной операции          : " & DS.Tables(0).Rows(Rec2).Item("KODOP"))

                            Print(ProtokolFileName, vbNewLine & "Иностранный Контрагент              : " & DS.Tables(0).Rows(Rec2).Item("NAMEP"))

                            Print(ProtokolFileName, vbNewLine & "Код страны Иностранного Контрагента : " & DS.Tables(0).Rows(Rec2).Item("KODS"))

                            Print(ProtokolFileName, vbNewLine & "Код вида работ, услуг...            : " & DS.Tables(0).Rows(Rec2).Item("VID_USLUG"))

                            Print(ProtokolFileName, vbNewLine & "Код вида операции                   : " & DS.Tables(0).Rows(Rec2).Item("F402_KODOP"))

                            Print(ProtokolFileName, vbNewLine & "Направление платежа                 : " & DS.Tables(0).Rows(Rec2).Item("VID_DIRECTION"))

                            Print(ProtokolFileName, vbNewLine & "Дата валютирования                  : " & Format(DS.Tables(0).Rows(Rec2).Item("D_VAL"), "dd.MM.yyyy"))

                            Print(ProtokolFileName, vbNewLine & "Код валюты платежа                  : " & DS.Tables(0).Rows(Rec2).Item("KOD_VAL"))

                            Print(ProtokolFileName, vbNewLine & "Сумма платежа                       : " & DS.Tables(0).Rows(Rec2).Item("SUM_VAL"))

                            Print(ProtokolFileName, vbNewLine & "======================================================================================")

                        Next
                        Print(ProtokolFileName, vbNewLine & "Количество платежей - " & CStr(DS.Tables(0).Rows.Count))
                    End If


                    ' Lists payments at or above the value threshold whose purpose or goods field
                    ' is empty, per the section title. The operation code line is printed only for
                    ' periods from the cut-off in the inner condition.
                    da = New SqlDataAdapter("EXECUTE F402_CHECK_PRIM_USLUG" & _
                                            " @BANK_ID = @BANK_ID" & _
                                            ", @UID     = @UID" & _
                                            ", @YEAR    = @YEAR" & _
                                            ", @MONTH   = @MONTH", gConString)
                    AddF402Parameters(da.SelectCommand, grdBANKS(Rec1, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString, sYear, sMonth)
                    DS.Clear()
                    da.SelectCommand.CommandTimeout = gCommandTimeout
                    da.Fill(DS)

                    If DS.Tables(0).Rows.Count > 0 Then
                        ErrorForEdit = True
                        Print(ProtokolFileName, vbNewLine & "======================================================================================")
                        Print(ProtokolFileName, vbNewLine & "    СПИСОК ПЛАТЕЖЕЙ С НЕЗАПОЛНЕННЫМ ПОЛЕМ НАЗНАЧЕНИЕ ПЛАТЕЖА/КРАТКОЕ НАИМЕНОВАНИЕ ТОВАРА")
                        Print(ProtokolFileName, vbNewLine & "    ПРИ ПРЕВЫШЕНИИ ПОРОГА ЗНАЧЕНИЯ")
                        Print(ProtokolFileName, vbNewLine & "(сумма платежа в валюте корреспондентского счета превышает (равна) установленный")
                        Print(ProtokolFileName, vbNewLine & "стоимостный порог значения)")
                        Print(ProtokolFileName, vbNewLine & "======================================================================================")


                        For Rec2 = 0 To DS.Tables(0).Rows.Count - 1

                            Print(ProtokolFileName, vbNewLine & "Клиент банка               : " & DS.Tables(0).Rows(Rec2).Item("NAMER"))

                            Print(ProtokolFileName, vbNewLine & "№ ПС                       : " & DS.Tables(0).Rows(Rec2).Item("N_PS"))

                            Print(ProtokolFileName, vbNewLine & "№ п/п платежа              : " & DS.Tables(0).Rows(Rec2).Item("NPP"))

                            Print(ProtokolFileName, vbNewLine & "Код вида валютной операции : " & DS.Tables(0).Rows(Rec2).Item("KODOP"))

                            Print(ProtokolFileName, vbNewLine & "Код вида работ, услуг...   : " & DS.Tables(0).Rows(Rec2).Item("VID_USLUG"))

                            If FormatDateForEqual("01." & sMonth & "." & sYear) >= FormatDateForEqual("01.01.2013") Then
                                Print(ProtokolFileName, vbNewLine & "Код вида операции   : " & DS.Tables(0).Rows(Rec2).Item("F402_KODOP"))
                            End If

                            Print(ProtokolFileName, vbNewLine & "Направление платежа        : " & DS.Tables(0).Rows(Rec2).Item("VID_DIRECTION"))

                            Print(ProtokolFileName, vbNewLine & "Дата валютирования         : " & Format(DS.Tables(0).Rows(Rec2).Item("D_VAL"), "dd.MM.yyyy"))

                            Print(ProtokolFileName, vbNewLine & "Код валюты платежа         : " & DS.Tables(0).Rows(Rec2).Item("KOD_VAL"))

                            Print(ProtokolFileName, vbNewLine & "Сумма платежа              : " & DS.Tables(0).Rows(Rec2).Item("SUM_VAL"))

                            Print(ProtokolFileName, vbNewLine & "======================================================================================")

                        Next
                        Print(ProtokolFileName, vbNewLine & "Количество платежей - " & CStr(DS.Tables(0).Rows.Count))

                    End If


                    ' Mirror of the previous check: payments below the threshold whose purpose or
                    ' goods field is filled, with the same cut-off for the operation code line.
                    da = New SqlDataAdapter("EXECUTE F402_CHECK_PRIM_USLUG_NOT_FILL" & _
                                            " @BANK_ID = @BANK_ID" & _
                                            ", @UID     = @UID" & _
                                            ", @YEAR    = @YEAR" & _
                                            ", @MONTH   = @MONTH", gConString)
                    AddF402Parameters(da.SelectCommand, grdBANKS(Rec1, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString, sYear, sMonth)
                    DS.Clear()
                    da.SelectCommand.CommandTimeout = gCommandTimeout
                    da.Fill(DS)

                    If DS.Tables(0).Rows.Count > 0 Then
                        ErrorForEdit = True
                        Print(ProtokolFileName, vbNewLine & "======================================================================================")
                        Print(ProtokolFileName, vbNewLine & "    СПИСОК ПЛАТЕЖЕЙ С ЗАПОЛНЕННЫМ ПОЛЕМ НАЗНАЧЕНИЕ ПЛАТЕЖА/КРАТКОЕ НАИМЕНОВАНИЕ ТОВАРА ")
                        Print(ProtokolFileName, vbNewLine & "    ПРИ НЕ ПРЕВЫШЕНИИ ПОРОГА ЗНАЧЕНИЯ")
                        Print(ProtokolFileName, vbNewLine & "(сумма платежа в валюте корреспондентского счета не превышает (не равна) установленный")
                        Print(ProtokolFileName, vbNewLine & "стоимостный порог значения)")
                        Print(ProtokolFileName, vbNewLine & "======================================================================================")


                        For Rec2 = 0 To DS.Tables(0).Rows.Count - 1 'всего строк
                            Print(ProtokolFileName, vbNewLine & "Клиент банка               : " & DS.Tables(0).Rows(Rec2).Item("NAMER"))

                            Print(ProtokolFileName, vbNewLine & "№ ПС                       : " & DS.Tables(0).Rows(Rec2).Item("N_PS"))

                            Print(ProtokolFileName, vbNewLine & "№ п/п платежа              : " & DS.Tables(0).Rows(Rec2).Item("NPP"))

                            Print(ProtokolFileName, vbNewLine & "Код вида валютной операции : " & DS.Tables(0).Rows(Rec2).Item("KODOP"))

                            Print(ProtokolFileName, vbNewLine & "Код вида работ, услуг...   : " & DS.Tables(0).Rows(Rec2).Item("VID_USLUG"))

                            If FormatDateForEqual("01." & sMonth & "." & sYear) >= FormatDateForEqual("01.01.2013") Then
                                Print(ProtokolFileName, vbNewLine & "Код вида операции   : " & DS.Tables(0).Rows(Rec2).Item("F402_KODOP"))
                            End If

                            Print(ProtokolFileName, vbNewLine & "Направление платежа        : " & DS.Tables(0).Rows(Rec2).Item("VID_DIRECTION"))

                            Print(ProtokolFileName, vbNewLine & "Дата валютирования         : " & Format(DS.Tables(0).Rows(Rec2).Item("D_VAL"), "dd.MM.yyyy"))

                            Print(ProtokolFileName, vbNewLine & "Код валюты платежа         : " & DS.Tables(0).Rows(Rec2).Item("KOD_VAL"))

                            Print(ProtokolFileName, vbNewLine & "Сумма платежа              : " & DS.Tables(0).Rows(Rec2).Item("SUM_VAL"))

                            Print(ProtokolFileName, vbNewLine & "======================================================================================")

                        Next
                        Print(ProtokolFileName, vbNewLine & "Количество платежей - " & CStr(DS.Tables(0).Rows.Count))
                    End If


                    ' Periods before the cut-off get the OKPO check (client OKPO neither 8 nor 0
                    ' characters long). Later periods get the INN check (INN missing or not 10
                    ' characters long). Exactly one of the two runs for each bank.
                    If FormatDateForEqual("01." & sMonth & "." & sYear) < FormatDateForEqual("01.01.2010") Then
                        da = New SqlDataAdapter("EXECUTE F402_CHECK_OKPO" & _
                                                " @BANK_ID = @BANK_ID" & _
                                                ", @UID     = @UID" & _
                                                ", @YEAR    = @YEAR" & _
                                                ", @MONTH   = @MONTH", gConString)
                        AddF402Parameters(da.SelectCommand, grdBANKS(Rec1, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString, sYear, sMonth)
                        DS.Clear()
                        da.SelectCommand.CommandTimeout = gCommandTimeout
                        da.Fill(DS)

                        If DS.Tables(0).Rows.Count > 0 Then
                            ErrorForEdit = True
                            Print(ProtokolFileName, vbNewLine & "======================================================================================")
                            Print(ProtokolFileName, vbNewLine & "    СПИСОК ПЛАТЕЖЕЙ У КОТОРЫХ У КЛИЕНТА БАНКА ОКПО <> 8 И ОКПО <> 0 СИМВОЛОВ ")
                            Print(ProtokolFileName, vbNewLine & "======================================================================================")

                            For Rec2 = 0 To DS.Tables(0).Rows.Count - 1

                                Print(ProtokolFileName, vbNewLine & "Клиент банка               : " & DS.Tables(0).Rows(Rec2).Item("NAMER"))

                                Print(ProtokolFileName, vbNewLine & "ОКПО Клиента банка         : " & DS.Tables(0).Rows(Rec2).Item("OKPOR"))

                                Print(ProtokolFileName, vbNewLine & "№ ПС                       : " & DS.Tables(0).Rows(Rec2).Item("N_PS"))

                                Print(ProtokolFileName, vbNewLine & "№ п/п платежа              : " & DS.Tables(0).Rows(Rec2).Item("NPP"))

                                Print(ProtokolFileName, vbNewLine & "Код вида валютной операции : " & DS.Tables(0).Rows(Rec2).Item("KODOP"))

                                Print(ProtokolFileName, vbNewLine & "Код вида работ, услуг...   : " & DS.Tables(0).Rows(Rec2).Item("VID_USLUG"))

                                Print(ProtokolFileName, vbNewLine & "Направление платежа        : " & DS.Tables(0).Rows(Rec2).Item("VID_DIRECTION"))

                                Print(ProtokolFileName, vbNewLine & "Дата валютирования         : " & Format(DS.Tables(0).Rows(Rec2).Item("D_VAL"), "dd.MM.yyyy"))

                                Print(ProtokolFileName, vbNewLine & "Код валюты платежа         : " & DS.Tables(0).Rows(Rec2).Item("KOD_VAL"))

                                Print(ProtokolFileName, vbNewLine & "Сумма платежа              : " & DS.Tables(0).Rows(Rec2).Item("SUM_VAL"))

                                Print(ProtokolFileName, vbNewLine & "======================================================================================")

                            Next
                            Print(ProtokolFileName, vbNewLine & "Количество платежей - " & CStr(DS.Tables(0).Rows.Count))
                        End If
                    Else
                        da = New SqlDataAdapter("EXECUTE F402_CHECK_INN" & _
                                                " @BANK_ID = @BANK_ID" & _
                                                ", @UID     = @UID" & _
                                                ", @YEAR    = @YEAR" & _
                                                ", @MONTH   = @MONTH", gConString)
                        AddF402Parameters(da.SelectCommand, grdBANKS(Rec1, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString, sYear, sMonth)
                        DS.Clear()
                        da.SelectCommand.CommandTimeout = gCommandTimeout
                        da.Fill(DS)

                        If DS.Tables(0).Rows.Count > 0 Then
                            ErrorForEdit = True
                            Print(ProtokolFileName, vbNewLine & "======================================================================================")
                            Print(ProtokolFileName, vbNewLine & "    СПИСОК ПЛАТЕЖЕЙ КЛИЕНТА БАНКА, У КОТОРОГО ИНН ОТСУТСТВУЕТ ИЛИ НЕ РАВЕН 10 СИМВОЛАМ ")
                            Print(ProtokolFileName, vbNewLine & "======================================================================================")

                            For Rec2 = 0 To DS.Tables(0).Rows.Count - 1

                                Print(ProtokolFileName, vbNewLine & "Клиент банка               : " & DS.Tables(0).Rows(Rec2).Item("NAMER"))

                                Print(ProtokolFileName, vbNewLine & "ИНН Клиента банка          : " & DS.Tables(0).Rows(Rec2).Item("INN"))

                                Print(ProtokolFileName, vbNewLine & "№ ПС                       : " & DS.Tables(0).Rows(Rec2).Item("N_PS"))

                                Print(ProtokolFileName, vbNewLine & "№ п/п платежа              : " & DS.Tables(0).Rows(Rec2).Item("NPP"))

                                Print(ProtokolFileName, vbNewLine & "Код вида валютной операции : " & DS.Tables(0).Rows(Rec2).Item("KODOP"))

                                Print(ProtokolFileName, vbNewLine & "Код вида работ, услуг...   : " & DS.Tables(0).Rows(Rec2).Item("VID_USLUG"))

                                Print(ProtokolFileName, vbNewLine & "Код вида операции          : " & DS.Tables(0).Rows(Rec2).Item("F402_KODOP"))

                                Print(ProtokolFileName, vbNewLine & "Направление платежа        : " & DS.Tables(0).Rows(Rec2).Item("VID_DIRECTION"))

                                Print(ProtokolFileName, vbNewLine & "Дата валютирования         : " & Format(DS.Tables(0).Rows(Rec2).Item("D_VAL"), "dd.MM.yyyy"))

                                Print(ProtokolFileName, vbNewLine & "Код валюты платежа         : " & DS.Tables(0).Rows(Rec2).Item("KOD_VAL"))

                                Print(ProtokolFileName, vbNewLine & "Сумма платежа              : " & DS.Tables(0).Rows(Rec2).Item("SUM_VAL"))

                                Print(ProtokolFileName, vbNewLine & "======================================================================================")

                            Next
                            Print(ProtokolFileName, vbNewLine & "Количество платежей - " & CStr(DS.Tables(0).Rows.Count))
                        End If
                    End If

                    ' The BIK check uses the same cut-off as the OKPO check, so it runs only for
                    ' the earlier periods.
                    If FormatDateForEqual("01." & sMonth & "." & sYear) < FormatDateForEqual("01.01.2010") Then
                        da = New SqlDataAdapter("EXECUTE F402_CHECK_BIK" & _
                                                " @BANK_ID = @BANK_ID" & _
                                                ", @UID     = @UID" & _
                                                ", @YEAR    = @YEAR" & _
                                                ", @MONTH   = @MONTH", gConString)
                        AddF402Parameters(da.SelectCommand, grdBANKS(Rec1, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString, sYear, sMonth)
                        DS.Clear()
                        da.SelectCommand.CommandTimeout = gCommandTimeout
                        da.Fill(DS)

                        If DS.Tables(0).Rows.Count > 0 Then
                            ErrorForEdit = True
                            Print(ProtokolFileName, vbNewLine & "==============================================================================================")
                            Print(ProtokolFileName, vbNewLine & "    СПИСОК ПЛАТЕЖЕЙ У КОТОРЫХ У ИНОСТРАННОГО КОНТРАГЕНТА НЕ ЗАПОЛНЕН БИК УПОЛНОМОЧЕННОГО БАНКА")
                            Print(ProtokolFileName, vbNewLine & "==============================================================================================")

                            For Rec2 = 0 To DS.Tables(0).Rows.Count - 1

                                Print(ProtokolFileName, vbNewLine & "Клиент банка                                 : " & DS.Tables(0).Rows(Rec2).Item("NAMER"))

                                Print(ProtokolFileName, vbNewLine & "Наименование Банка  иностранного контрагента : " & DS.Tables(0).Rows(Rec2).Item("NAMEB"))

                                Print(ProtokolFileName, vbNewLine & "№ ПС                                         : " & DS.Tables(0).Rows(Rec2).Item("N_PS"))

                                Print(ProtokolFileName, vbNewLine & "№ п/п платежа                                : " & DS.Tables(0).Rows(Rec2).Item("NPP"))

                                Print(ProtokolFileName, vbNewLine & "Код вида валютной операции                   : " & DS.Tables(0).Rows(Rec2).Item("KODOP"))

                                Print(ProtokolFileName, vbNewLine & "Код вида работ, услуг...                     : " & DS.Tables(0).Rows(Rec2).Item("VID_USLUG"))

                                Print(ProtokolFileName, vbNewLine & "Код вида операции                            : " & DS.Tables(0).Rows(Rec2).Item("F402_KODOP"))

                                Print(ProtokolFileName, vbNewLine & "Направление платежа                          : " & DS.Tables(0).Rows(Rec2).Item("VID_DIRECTION"))

                                Print(ProtokolFileName, vbNewLine & "Дата валютирования                           : " & Format(DS.Tables(0).Rows(Rec2).Item("D_VAL"), "dd.MM.yyyy"))

                                Print(ProtokolFileName, vbNewLine & "Код валюты платежа                           : " & DS.Tables(0).Rows(Rec2).Item("KOD_VAL"))

                                Print(ProtokolFileName, vbNewLine & "Сумма платежа                                : " & DS.Tables(0).Rows(Rec2).Item("SUM_VAL"))

                                Print(ProtokolFileName, vbNewLine & "======================================================================================")

                            Next
                            Print(ProtokolFileName, vbNewLine & "Количество платежей - " & CStr(DS.Tables(0).Rows.Count))
                        End If
                    End If

                    '
                    '   Плаетежи, у которых в поле "Детализация операции" - К21 или К90 или К91 или К92
                    '
                    If FormatDateForEqual("01." & sMonth & "." & sYear) >= FormatDateForEqual("01.01.2011") Then
                        ' Runs only for periods from the cut-off in the condition above. Found
                        ' payments will lack the note with the name of the foreign bank serving
                        ' the counterparty, as the count line states.
                        da = New SqlDataAdapter("EXECUTE F402_CHECK_PRIM_IN_PART_BANK_USLUG" & _
                                                " @BANK_ID = @BANK_ID" & _
                                                ", @UID     = @UID" & _
                                                ", @YEAR    = @YEAR" & _
                                                ", @MONTH   = @MONTH", gConString)
                        AddF402Parameters(da.SelectCommand, grdBANKS(Rec1, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString, sYear, sMonth)
                        DS.Clear()
                        da.SelectCommand.CommandTimeout = gCommandTimeout
                        da.Fill(DS)

                        If DS.Tables(0).Rows.Count > 0 Then
                            ErrorForEdit = True
                            Print(ProtokolFileName, vbNewLine & "==================================================================================================================")
                            Print(ProtokolFileName, vbNewLine & "    СПИСОК ПЛАТЕЖЕЙ У КОТОРЫХ НЕ ЗАПОЛНЕНО НАИМЕНОВАНИЕ ИНОСТРАННОГО БАНКА, ОБСЛУЖИВАЮЩЕГО КОНТРАГЕНТА-НЕРЕЗИДЕНТА")
                            Print(ProtokolFileName, vbNewLine & "==================================================================================================================")


                            For Rec2 = 0 To DS.Tables(0).Rows.Count - 1

                                Print(ProtokolFileName, vbNewLine & "Клиент банка                                 : " & DS.Tables(0).Rows(Rec2).Item("NAMER"))

                                Print(ProtokolFileName, vbNewLine & "Наименование иностранного банка, обслуживающего контрагента-нерезидента : " & DS.Tables(0).Rows(Rec2).Item("PRIM_IN_PART_BANK_USLUG"))

                                Print(ProtokolFileName, vbNewLine & "№ ПС                                         : " & DS.Tables(0).Rows(Rec2).Item("N_PS"))

                                Print(ProtokolFileName, vbNewLine & "№ п/п платежа                                : " & DS.Tables(0).Rows(Rec2).Item("NPP"))

                                Print(ProtokolFileName, vbNewLine & "Код вида валютной операции                   : " & DS.Tables(0).Rows(Rec2).Item("KODOP"))

                                Print(ProtokolFileName, vbNewLine & "Код вида работ, услуг...                     : " & DS.Tables(0).Rows(Rec2).Item("VID_USLUG"))

                                Print(ProtokolFileName, vbNewLine & "Направление платежа                          : " & DS.Tables(0).Rows(Rec2).Item("VID_DIRECTION"))

                                Print(ProtokolFileName, vbNewLine & "Дата валютирования                           : " & Format(DS.Tables(0).Rows(Rec2).Item("D_VAL"), "dd.MM.yyyy"))

                                Print(ProtokolFileName, vbNewLine & "Код валюты платежа                           : " & DS.Tables(0).Rows(Rec2).Item("KOD_VAL"))

                                Print(ProtokolFileName, vbNewLine & "Сумма платежа                                : " & DS.Tables(0).Rows(Rec2).Item("SUM_VAL"))

                                Print(ProtokolFileName, vbNewLine & "==================================================================================================================")

                            Next
                            Print(ProtokolFileName, vbNewLine & "Количество платежей - " & CStr(DS.Tables(0).Rows.Count) & _
                                    ", у данных платежей будет отсутствовать " & Chr(34) & "Примечание - наименование иностранного банка, обслуживающего контрагента-нерезидента" & Chr(34) & ".")

                        End If
                    End If

                    '   Плаетежи, у которых не заполнено поле "Код страны, на территории которой осуществлялась покупка (продажа) товара"
                    '
                    If FormatDateForEqual("01." & sMonth & "." & sYear) >= FormatDateForEqual("01.01.2012") Then
                        ' Runs only from its own cut-off. Found payments will lack the note with
                        ' the country where the goods were bought or sold.
                        da = New SqlDataAdapter("EXECUTE F402_CHECK_PRIM_KODS" & _
                                                " @BANK_ID = @BANK_ID" & _
                                                ", @UID     = @UID" & _
                                                ", @YEAR    = @YEAR" & _
                                                ", @MONTH   = @MONTH", gConString)
                        AddF402Parameters(da.SelectCommand, grdBANKS(Rec1, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString, sYear, sMonth)
                        DS.Clear()
                        da.SelectCommand.CommandTimeout = gCommandTimeout
                        da.Fill(DS)

                        If DS.Tables(0).Rows.Count > 0 Then
                            ErrorForEdit = True
                            Print(ProtokolFileName, vbNewLine & "==================================================================================================================")
                            Print(ProtokolFileName, vbNewLine & "  СПИСОК ПЛАТЕЖЕЙ У КОТОРЫХ НЕ ЗАПОЛНЕН КОД СТРАНЫ, НА ТЕРРИТОРИИ КОТОРОЙ ОСУЩЕСТВЛЯЛАСЬ ПОКУПКА (ПРОДАЖА) ТОВАРА")
                            Print(ProtokolFileName, vbNewLine & "==================================================================================================================")


                            For Rec2 = 0 To DS.Tables(0).Rows.Count - 1

                                Print(ProtokolFileName, vbNewLine & "Клиент банка                                 : " & DS.Tables(0).Rows(Rec2).Item("NAMER"))

                                Print(ProtokolFileName, vbNewLine & "Код страны, на территории которой осуществлялась покупка (продажа) товара : " & DS.Tables(0).Rows(Rec2).Item("PRIM_KODS"))

                                Print(ProtokolFileName, vbNewLine & "№ ПС                                         : " & DS.Tables(0).Rows(Rec2).Item("N_PS"))

                                Print(ProtokolFileName, vbNewLine & "№ п/п платежа                                : " & DS.Tables(0).Rows(Rec2).Item("NPP"))

                                Print(ProtokolFileName, vbNewLine & "Код вида валютной операции                   : " & DS.Tables(0).Rows(Rec2).Item("KODOP"))

                                Print(ProtokolFileName, vbNewLine & "Код вида операции                            : " & DS.Tables(0).Rows(Rec2).Item("F402_KODOP"))

                                Print(ProtokolFileName, vbNewLine & "Направление платежа                          : " & DS.Tables(0).Rows(Rec2).Item("VID_DIRECTION"))

                                Print(ProtokolFileName, vbNewLine & "Дата валютирования                           : " & Format(DS.Tables(0).Rows(Rec2).Item("D_VAL"), "dd.MM.yyyy"))

                                Print(ProtokolFileName, vbNewLine & "Код валюты платежа                           : " & DS.Tables(0).Rows(Rec2).Item("KOD_VAL"))

                                Print(ProtokolFileName, vbNewLine & "Сумма платежа                                : " & DS.Tables(0).Rows(Rec2).Item("SUM_VAL"))

                                Print(ProtokolFileName, vbNewLine & "==================================================================================================================")

                            Next
                            Print(ProtokolFileName, vbNewLine & "Количество платежей - " & CStr(DS.Tables(0).Rows.Count) & _
                                    ", у данных платежей будет отсутствовать " & Chr(34) & "Примечание - код страны, на территории которой осуществлялась покупка (продажа) товара" & Chr(34) & ".")

                        End If
                    End If


                End If
            Next
        Catch ex As Exception
            ' A failing check ends the checks for all remaining banks. The message is shown and
            ' the shared connection closed. The protocol file is still closed afterwards, keeping
            ' whatever was printed up to that point.
            MsgBox("Ошибка при контроле информации." + vbNewLine + ex.ToString)
            gConString.Close()
        End Try

        FileClose(ProtokolFileName)

        If ErrorForEdit Then
            ' Notepad is started only when some check found payments. Otherwise the user can still
            ' open the file later with btnProtokol_Click.
            ProtokolFileName = Shell("notepad.exe """ & targetPath & "F402WARN.TXT""", 4)
        End If
        Exit Function
    End Function

    ''' <summary>
    ''' Opens the latest F402WARN.TXT in Notepad after the same protocol-folder checks as
    ''' btnRun_Click. If the file does not exist yet, the user is told to run the preparation first.
    ''' </summary>
    Private Sub btnProtokol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProtokol.Click
        Dim strMsg As String = ""
        Dim f_Name As String = ""
        Dim targetPath As String = ""

        ' Проверяем, определён ли каталог куда помещать протоколы
        ' (чтобы программа отработала, каталог для протоколов должен быть 
        ' определён в разделе "Файл -> Настройка -> Рабочие каталоги" )
        '
        If Len(Trim(gPathProtokol)) = 0 Then

            If Len(Trim(gPathProtokol)) = 0 Then strMsg = strMsg + "Не указан путь к каталогу протоколов." + vbNewLine
            strMsg = strMsg + "Укажите каталог для протоколов (пункт главного меню Файл -> Настройка -> Рабочие каталоги -> раздел " + Chr(34) + "Прочие каталоги для хранения и обработки информации" + Chr(34) + ")." + vbNewLine + _
                        "Повторите действия по подготовке информации для отчёта по форме 0409402."

            ' Выводим сообщение
            MsgBox(strMsg, MsgBoxStyle.Information, Text)
            Exit Sub
        End If

        If Len(Trim(gPathProtokol)) > 0 Then 'Проверяем наличие каталога для протоколов
            If Len(Trim(Dir(gPathProtokol, FileAttribute.Directory))) = 0 Then 'выводим сообщение, если каталог для протоколов не найден
                Beep()
                MsgBox("Каталог для протоколов (указанный в настройке рабочих каталогов) не найден.", MsgBoxStyle.Information, Text)
                Exit Sub
            End If
        End If

        If Mid(Trim(gPathProtokol), Len(Trim(gPathProtokol)), 1) <> "\" Then
            f_Name = gPathProtokol & "\"
        Else
            f_Name = gPathProtokol
        End If


        Try
            If Mid(Trim(gPathProtokol), Len(Trim(gPathProtokol)), 1) <> "\" Then
                targetPath = gPathProtokol & "\"
            Else
                targetPath = gPathProtokol
            End If


            If System.IO.File.Exists(targetPath & "F402WARN.TXT") Then
                Dim ProtokolFileName As Integer = Shell("notepad.exe """ & targetPath & "F402WARN.TXT""", 4)
            Else
                MsgBox("Сначала необходимо запустить на выполнение, подготовку информации для отчёта.", MsgBoxStyle.Exclamation, Text)
            End If

        Catch ex As Exception
            MsgError("Ошибка при открытии файла." & targetPath & "F402WARN.TXT" + vbNewLine & ex.ToString, Text)
        End Try


    End Sub

    ''' <summary>
    ''' Saves seven form values to the settings file under keys that start with gBANK_ID and "_".
    ''' These are the same key names that Frm402_PTK_PCD_Load reads back, so values are kept per
    ''' bank. Each write has its own Try, so a failing key does not stop the others.
    ''' </summary>
    Private Sub SaveRekvizite()
        Try

            SetPrivateIni(gAppName, gBANK_ID.ToString & "_" & "FIO_PTK_PCD_402_OTV", Me.cmbFIO_BOSS.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception
        End Try

        Try
            SetPrivateIni(gAppName, gBANK_ID.ToString & "_" & "DOL_PTK_PCD_402_OTV", Me.tbDOL_BOSS.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception
        End Try

        Try
            SetPrivateIni(gAppName, gBANK_ID.ToString & "_" & "FIO_PTK_PCD_402_ISP", Me.cmbFIO_ISPOLNITEL.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception
        End Try

        Try
            SetPrivateIni(gAppName, gBANK_ID.ToString & "_" & "DOL_PTK_PCD_402_ISP", Me.tbDOL_ISPOLNITEL.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception
        End Try

        Try
            SetPrivateIni(gAppName, gBANK_ID.ToString & "_" & "PTK_PCD_402_TEL", Me.tbTELEFON.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception
        End Try

        Try
            SetPrivateIni(gAppName, gBANK_ID.ToString & "_" & "BIK_REGNB_PTK_PCD_402", Me.tbBIK_REGNB.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception
        End Try

        Try
            ' The other-identifier option is stored as "*" when checked and as an empty string
            ' when not; the Load handler restores it from the length of that value.
            SetPrivateIni(gAppName, gBANK_ID.ToString & "_" & "OTHER_PTK_PCD_402", CStr(IIf(rbtnOther.Checked = True, "*", "")), gBCCASSETFileName)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Re-selects the current row whenever the current cell moves, so the whole row stays
    ''' highlighted. This is skipped when the grid has no rows.
    ''' </summary>
    Private Sub grdBANKS_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdBANKS.CurrentCellChanged
        ' Если все выбраны, то должна быть видна последняя запись
        If lngBANKSCount > 0 Then
            grdBANKS.Select(grdBANKS.CurrentRowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Paint repeats the selection so the highlight of the current row survives repaints.
    ''' CurrentRowIndex is -1 when there is no current row, and the test excludes that case.
    ''' </summary>
    Private Sub grdBANKS_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles grdBANKS.Paint
        If grdBANKS.CurrentRowIndex >= 0 Then
            grdBANKS.Select(grdBANKS.CurrentRowIndex)
        End If
    End Sub

    ''' <summary>
    ''' The chosen folder is applied in FolderBrowserDialog1_Disposed, which Dispose raises right
    ''' after the dialog closes.
    ''' </summary>
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        FolderBrowserDialog1.ShowDialog()
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Builds the output path from the chosen folder the same way as the Load handler, appending
    ''' F402_PTKPCD.txt after exactly one backslash. SelectedPath is reset afterwards, so a later
    ''' Dispose with no folder chosen finds an empty path and leaves tbPath unchanged.
    ''' </summary>
    Private Sub FolderBrowserDialog1_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FolderBrowserDialog1.Disposed

        ' тут мы используем отвязку метода Dispose()
        If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then

            tbPath.Text = FolderBrowserDialog1.SelectedPath

            If Len(tbPath.Text.Trim) > 0 Then

                If tbPath.Text.Trim.Substring(tbPath.Text.Trim.Length - 1, 1) = "\" Then
                    tbPath.Text = tbPath.Text.Trim & "F402_PTKPCD.txt"
                Else
                    tbPath.Text = tbPath.Text.Trim & "\F402_PTKPCD.txt"
                End If
            End If

            ' сбрасываем путь
            FolderBrowserDialog1.SelectedPath = ""
        End If

    End Sub

    ''' <summary>
    ''' Marks Enter as handled at form level; the KeyDown handlers below move focus on Enter instead
    ''' of letting it act as a default action.
    ''' </summary>
    Private Sub Frm402_PTK_PCD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter acts like Tab: SelectNextControl moves forward to the next tab-stop control, searching
    ''' nested containers and wrapping around at the end.
    ''' </summary>
    Private Sub cmbMonth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbMonth.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbYear.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the path box jumps straight to the boss position box instead of following the tab
    ''' order.
    ''' </summary>
    Private Sub tbFullPath_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPath.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDOL_BOSS.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Toggles the check box in the MARK column for the clicked row and clears it in every other
    ''' row, so a click leaves at most one bank marked. Only clicks on data rows in the column at
    ''' index 1 count, and that column must be MARK in the style order built by Load_Grid. When a
    ''' row becomes marked, tbRegN gets its formatted registration number (0631/0062 shows as
    ''' 631/62). Unmarking clears tbRegN.
    ''' </summary>
    Private Sub grdBANKS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdBANKS.Click
        Dim nCol As Integer = 1 ' номер колонки с флажком (для помещения/снятия флажка)

        Dim DataGridPosition As Point = grdBANKS.PointToClient(Control.MousePosition)
        ' поместим в HitTestInfo инфу о том,где щёлкнул юзер
        Dim loHitTestInfo As DataGrid.HitTestInfo = grdBANKS.HitTest(DataGridPosition)

        Dim currRow As Integer = grdBANKS.CurrentRowIndex ' текущая строка в датагриде
        Dim i As Integer ' счётчик

        ' если щёлкнул по датагриду(грид не пустой) и кликнул по нужной колонке
        If loHitTestInfo.Row >= 0 And loHitTestInfo.Column = nCol Then
            ' если какая-то из строчек была уже выбрана, то мы её отменим
            ' ведь галочка, не важно, в какой строке, будет первой.
            ' мы её, собственно, сюда и помещаем
            ' i <- индекс строки
            Dim isCurrRowCheck As Boolean = Not CBool(grdBANKS(loHitTestInfo.Row, nCol))

            ' The new state is computed before every row is cleared, because clearing would
            ' otherwise lose the clicked row's old value. Clicking a row that is already checked
            ' yields False and leaves no row marked.
            For i = 0 To lngBANKSCount - 1
                grdBANKS(i, nCol) = False
                grdBANKS.UnSelect(i)
            Next
            grdBANKS(loHitTestInfo.Row, nCol) = isCurrRowCheck


            If grdBANKS(loHitTestInfo.Row, nCol) = True Then
                tbRegN.Text = FormatRegNumberBank(grdBANKS(loHitTestInfo.Row, GetColNumberByName(ts, tsColumnsCount, "REGNB")).ToString)
            Else
                tbRegN.Text = ""
            End If

            ' опять помещаем в текущую строку,
            ' чтобы не прыгал датагрид
            grdBANKS.CurrentRowIndex = currRow

        End If

    End Sub

    ''' <summary>
    ''' Turns a registration number of the form NNNN/NNNN into the short form used in the file.
    ''' Leading zeros are stripped from both parts, and an all-zero second part becomes 0: 0631/0062
    ''' gives 631/62, and 9999/0000 gives 9999/0. The parts are read at fixed positions (characters
    ''' 1–4 and 6–9), so the trimmed input must be at least 9 characters long or Substring throws.
    ''' </summary>
    Private Function FormatRegNumberBank(ByVal RegNum As String) As String
        ' Форматируем рег.№ для отчёта 0409101:
        ' например, "0669-2, 0631-62, 0531-22 и т.д.
        FormatRegNumberBank = ""
        Dim strRegNumber As String = ""
        strRegNumber = RegNum.Trim.Substring(0, 4) '1-ая часть рег.№, например 0353 или 0631 и т.д.
        Dim strRegNumber2 As String = ""
        strRegNumber2 = RegNum.Trim.Substring(5, 4) '2-ая часть рег.№, например 0001 или 0002 и т.д.
        If strRegNumber2.TrimStart(CChar("0")).Length = 0 Then
            'Значит был 9999/0000 и т.д.
            strRegNumber2 = "0"
        Else
            strRegNumber2 = strRegNumber2.TrimStart(CChar("0"))
        End If
        FormatRegNumberBank = strRegNumber.TrimStart(CChar("0")) + "/" + strRegNumber2.Trim

        Exit Function
    End Function

    Private Sub tbFIO_BOSS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIO_BOSS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbFIO_ISPOLNITEL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIO_ISPOLNITEL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbTELEFON_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbTELEFON.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the date box sends focus back to the month combo, closing the keyboard cycle
    ''' through the form.
    ''' </summary>
    Private Sub tbDATA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATA.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbMonth.Focus()
        End If
    End Sub

    Private Sub tbDATA_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATA.TextChanged
        FiltrInputDate(tbDATA)
    End Sub

    Private Sub tbDATA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATA.LostFocus
        FormatInputDate(tbDATA, True)
    End Sub

    Private Sub tbDOL_BOSS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOL_BOSS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDOL_ISPOLNITEL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOL_ISPOLNITEL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Fills the position from the selected row of DS_FIO_BOSS. The box is cleared first, so a null
    ''' position leaves it empty instead of showing the previous person's value.
    ''' </summary>
    Private Sub cmbFIO_BOSS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIO_BOSS.SelectedIndexChanged
        Dim I As Integer

        tbDOL_BOSS.Text = ""

        I = cmbFIO_BOSS.SelectedIndex
        If I >= 0 Then
            ' DOL
            If (Not IsDBNull(DS_FIO_BOSS.Tables(0).Rows(I).Item("DOL"))) Then
                tbDOL_BOSS.Text = DS_FIO_BOSS.Tables(0).Rows(I).Item("DOL").ToString.Trim
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the executor's position and telephone from the selected row of DS_FIO_ISPOLNITEL. Both
    ''' boxes are cleared first, so a null value leaves that box empty rather than stale.
    ''' </summary>
    Private Sub cmbFIO_ISPOLNITEL_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIO_ISPOLNITEL.SelectedIndexChanged
        Dim I As Integer

        tbDOL_ISPOLNITEL.Text = ""
        tbTELEFON.Text = ""

        I = cmbFIO_ISPOLNITEL.SelectedIndex
        If I >= 0 Then

            ' DOL
            If (Not IsDBNull(DS_FIO_ISPOLNITEL.Tables(0).Rows(I).Item("DOL"))) Then
                tbDOL_ISPOLNITEL.Text = DS_FIO_ISPOLNITEL.Tables(0).Rows(I).Item("DOL").ToString.Trim
            End If

            ' TEL
            If (Not IsDBNull(DS_FIO_ISPOLNITEL.Tables(0).Rows(I).Item("TEL"))) Then
                tbTELEFON.Text = DS_FIO_ISPOLNITEL.Tables(0).Rows(I).Item("TEL").ToString.Trim
            End If

        End If

    End Sub

    Private Sub cmbMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMonth.SelectedIndexChanged
        CheckEnabledFilds()
        Exit Sub
    End Sub

    Private Sub CheckEnabledFilds()

        Exit Sub
    End Sub

    Private Sub cmbYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbYear.SelectedIndexChanged
        CheckEnabledFilds()
        Exit Sub
    End Sub

    ''' <summary>
    ''' The typed identifier can be edited only while the other-identifier option is checked. Its
    ''' text is kept when the option is cleared and is still saved by SaveRekvizite.
    ''' </summary>
    Private Sub rbtnOther_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnOther.CheckedChanged
        ' Указать другое значение
        tbBIK_REGNB.Enabled = rbtnOther.Checked
    End Sub

    ''' <summary>
    ''' Opens the calendar form FrmMonth with the current date text. If it returns an empty sDate,
    ''' the previous date in tbDATA is kept.
    ''' </summary>
    Private Sub btnMonth_DATA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATA.Click
        Dim FrmMonth_ As FrmMonth
        FrmMonth_ = New FrmMonth(tbDATA.Text.Trim, False)
        FrmMonth_.ShowDialog()
        tbDATA.Text = CStr(IIf(FrmMonth_.sDate.Trim.Length > 0, FrmMonth_.sDate.Trim, tbDATA.Text))
        FrmMonth_.Dispose()
        Exit Sub
    End Sub


    ''' <summary>
    ''' Marks every row whose REGNB equals gBankRegNumber and unmarks and deselects the rest, then
    ''' makes the last matching row current. tbRegN gets the formatted number of that row. If no row
    ''' matches, all marks are cleared and the current row stays where it was.
    ''' </summary>
    Private Sub btnCurBank_Click(sender As Object, e As EventArgs) Handles btnCurBank.Click

        Dim I As Integer
        Dim REC_NUM As Integer = -1

        For I = 0 To lngBANKSCount - 1
            If grdBANKS(I, GetColNumberByName(ts, tsColumnsCount, "REGNB")) = gBankRegNumber Then
                grdBANKS(I, GetColNumberByName(ts, tsColumnsCount, "MARK")) = True
                REC_NUM = I
                tbRegN.Text = FormatRegNumberBank(grdBANKS(I, GetColNumberByName(ts, tsColumnsCount, "REGNB")).ToString)
            Else
                grdBANKS(I, GetColNumberByName(ts, tsColumnsCount, "MARK")) = False
                grdBANKS.UnSelect(I)
            End If
        Next
        If REC_NUM >= 0 Then
            grdBANKS.CurrentRowIndex = REC_NUM
        End If

        Exit Sub
    End Sub

    Private Sub grdBANKS_Navigate(sender As Object, ne As NavigateEventArgs) Handles grdBANKS.Navigate

    End Sub
End Class

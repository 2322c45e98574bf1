' Prepares bank control statement (ВБК) files for the Central Bank of Russia for one reporting
' ten-day period, either for contracts or for credit agreements, chosen by the constructor
' argument. The user picks year, month and ten-day period. btnReport_Click then clears the
' database log for that period, reads the list of records from a stored procedure, builds and
' XSD-checks one XML file per record, and logs each built file. It writes a text protocol and
' packs the XML files into an ARJ archive with a remark file. btnPreview_Click only reads a
' preview list and shows it in Excel. _VBK_Type is shared by every stored procedure call and the
' file naming, and sFileProtokol connects a finished run to the protocol button.
Imports BCCAS
Imports BCCAS.Security
Imports BCCAS.SpecialDirectory

Public Class FrmSendCB_s8A

#Region "Объявление переменных"
    ''' <summary>
    ''' Stays empty until btnReport_Click closes a protocol, either at the end or when the user
    ''' aborts after errors; btnProtocol_Click treats empty as no protocol yet.
    ''' </summary>
    Dim sFileProtokol As String = "" 'Имя файла протокола
    ''' <summary>
    ''' Set once in the constructor: 0 selects contracts, any other value selects credit agreements.
    ''' It is sent to every stored procedure and selects the XML builder and the file name prefix.
    ''' </summary>
    Private _VBK_Type As Integer
#End Region

#Region "Заполнение выпадающих списков"
    ''' <summary>
    ''' Fills the period lists and picks a default period from gBaseDate. The year list is fixed to
    ''' 2018–2021 and defaults to its last item, while the month and ten-day period follow the base
    ''' date's day.
    ''' </summary>
    Private Sub FillCmbReportPeriod()
        cmbYear.Items.Clear()
        For i = 2018 To 2021
            cmbYear.Items.Add(i.ToString())
        Next
        cmbYear.SelectedIndex = cmbYear.Items.Count - 1

        cmbMonth.Items.Clear()
        cmbMonth.Items.Add("январь")
        cmbMonth.Items.Add("февраль")
        cmbMonth.Items.Add("март")
        cmbMonth.Items.Add("апрель")
        cmbMonth.Items.Add("май")
        cmbMonth.Items.Add("июнь")
        cmbMonth.Items.Add("июль")
        cmbMonth.Items.Add("август")
        cmbMonth.Items.Add("сентябрь")
        cmbMonth.Items.Add("октябрь")
        cmbMonth.Items.Add("ноябрь")
        cmbMonth.Items.Add("декабрь")

        ' SelectedIndex is zero-based, so March (Month = 3) becomes index 2.
        cmbMonth.SelectedIndex = gBaseDate.Month - 1
        cmbDekade.Items.Clear()
        cmbDekade.Items.Add("1  (1   -   10 число месяца)")
        cmbDekade.Items.Add("2  (11  -   20 число месяца)")
        cmbDekade.Items.Add("3  (21  -   последнее число месяца)")

        ' Days 1–4 point back to the third period of the previous month, e.g. 3 March gives
        ' February with period 3; days 5–14 give period 1, 15–24 give period 2, and 25 onward give
        ' period 3.
        Select Case gBaseDate.Day
            Case Is < 5
                If (cmbMonth.SelectedIndex > 0) Then
                    cmbMonth.SelectedIndex = cmbMonth.SelectedIndex - 1
                    cmbDekade.SelectedIndex = 2
                Else
                    ' In January the year steps back one item and the month becomes December. If
                    ' the year is already 2018 there is no earlier item, so January 2018 period 1
                    ' is kept.
                    If CInt(cmbYear.Text) > 2018 Then
                        cmbYear.SelectedIndex = cmbYear.SelectedIndex - 1
                        cmbMonth.SelectedIndex = 11
                        cmbDekade.SelectedIndex = 2
                    Else
                        cmbDekade.SelectedIndex = 0
                    End If
                End If
            Case 5 To 14
                cmbDekade.SelectedIndex = 0
            Case 15 To 24
                cmbDekade.SelectedIndex = 1
            Case Else
                cmbDekade.SelectedIndex = 2
        End Select
    End Sub
#End Region

#Region "Инициализация формы"
    ''' <summary>
    ''' InitializeComponent must run before any control is touched. The type is stored before
    ''' CheckUKDouble, which sends it to the database. The captions differ only in contracts versus
    ''' credit agreements.
    ''' </summary>
    Public Sub New(ByVal VBK_Type As Integer)
        InitializeComponent()
        _VBK_Type = VBK_Type
        FillCmbReportPeriod()
        If _VBK_Type = 0 Then
            Me.Text = "Подготовка информации ВБК (контракты) для передачи в ЦБ России"
            lbInformation.Text =
    "Будут сформированы ВБК (за исключением ВБК, направленных ранее в соответствии с пунктом 124 Приложения 2 к 4927-У" & Chr(13) & Chr(10) &
    "по контрактам, не снятым с учета на конец отчетного периода, снятым с учета в отчетном периоде, а также ВБК" & Chr(13) & Chr(10) &
    "по контрактам, снятым с учета в периоды, предшествующие отчетному, в которых в отчетном периоде были" & Chr(13) & Chr(10) &
    "скорректированы либо дополнены данные о платежах и (или) подтверждающих документах"
        Else
            Me.Text = "Подготовка информации ВБК (кредитные договора) для передачи в ЦБ России"
            lbInformation.Text =
                 "Будут сформированы ВБК (за исключением ВБК, направленных ранее в соответствии с пунктом 124 Приложения 2 к 4927-У" & Chr(13) & Chr(10) &
                 "по кредитным договорам, не снятым с учета на конец отчетного периода, снятым с учета в отчетном периоде, а также ВБК" & Chr(13) & Chr(10) &
                 "по кредитным договорам, снятым с учета в периоды, предшествующие отчетному, в которых в отчетном периоде были" & Chr(13) & Chr(10) &
                 "скорректированы либо дополнены данные о платежах и (или) подтверждающих документах"
        End If
        ' Trailing backslashes and spaces are trimmed here and again wherever a path is composed,
        ' so appending "\" never doubles the separator.
        tbFilePath.Text = gPathCentralBank.TrimEnd("\"c, " "c)
        ' Wires Enter-to-next-control handling into every nested input control.
        AddHandlerKeyDown(Me)
        SetLabelsBold(Me)
        'Запрет формирования пользователям роли Аудит
        If Current.User.IsAUDIT Then
            ' Only report generation is blocked for the audit role; preview and the protocol
            ' button stay available.
            btnReport.Enabled = False
        End If

        ' Runs inside the constructor, so the duplicate warning dialog appears before the form
        ' itself is shown.
        CheckUKDouble()
    End Sub
#End Region

    ''' <summary>
    ''' Asks the database for active records with repeated numbers of the current type. A Nothing or
    ''' empty table means nothing to report, and the Excel export happens only when the user answers
    ''' Yes.
    ''' </summary>
    Private Sub CheckUKDouble()
        Dim table_double_uk As DataTable = VK.PS_SELECT_DOUBLE(_VBK_Type.ToString())

        If table_double_uk IsNot Nothing AndAlso table_double_uk.Rows.Count > 0 Then
            Select Case Message.Question("Внимание!" & vbCrLf &
                                          "В базе данных валютного контроля обнаружены действующие УК с одинаковыми номерами.",
                                          "Сформировать файл MS Excel с информацией о таких УК?", Text, True)

                Case DialogResult.Yes
                    ' Сохранение в MS Excel
                    VK.PS_DOUBLE_TO_EXCEL(table_double_uk)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Deletes earlier log rows for this bank, type and period before a new run, so repeating a
    ''' period replaces its log instead of adding to it. It fails when either the execution status
    ''' is not SUCCESS or the procedure's return value is non-zero; both operands of Or are
    ''' evaluated.
    ''' </summary>
    Private Function ClearLog(ByVal _year As Integer, ByVal _month As Integer, ByVal _dekade As Integer) As Boolean
        Dim cmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SEND_LOG_VBK_4212U_DELETE", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@REPORT_TYPE", 0)
            .AddWithValue("@VBK_TYPE", _VBK_Type)
            .AddWithValue("@YEAR", _year)
            .AddWithValue("@MONTH", _month)
            .AddWithValue("@DEKADE", _dekade)
        End With
        Dim result As ExecuteInfo = Sql.ExecuteCommand(cmd)
        If (result.Status <> ExecuteCommandStatus.SUCCESS) Or (result.ReturnValue <> 0) Then
            Message.Error("Ошибка при удалении информации из журнала.", result.Error, "")
            Return False
        End If
        Return True
    End Function

    Private Function WriteLog(ByVal _year As Integer, ByVal _month As Integer, ByVal _dekade As Integer,
                              ByVal _resident_id As Integer, ByVal _ps_id As Integer) As Boolean
        Dim cmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SEND_LOG_VBK_4212U_INSERT", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@REPORT_TYPE", 0)
            .AddWithValue("@VBK_TYPE", _VBK_Type)
            .AddWithValue("@YEAR", _year)
            .AddWithValue("@MONTH", _month)
            .AddWithValue("@DEKADE", _dekade)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PS_ID", _ps_id)
            .AddWithValue("@UID", Current.User.UID)
            ' The output parameter must be added before execution so that the procedure's message
            ' can be read back on a non-zero return.
            .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
        End With
        Dim result As ExecuteInfo = Sql.ExecuteCommand(cmd)
        If (result.Status <> ExecuteCommandStatus.SUCCESS) Then
            Message.Error("Ошибка при добавлении информации в журнал.", result.Error, "")
            Return False
        ElseIf (result.ReturnValue <> 0) Then
            Message.Error("Ошибка при добавлении информации в журнал.", cmd.Parameters("@ERR_MSG").Value.ToString(), Text)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The same parameters feed either the full list or the preview procedure, depending on
    ''' _preview. Nothing is returned only after an error message, so callers must test for Nothing;
    ''' an empty table is a valid result.
    ''' </summary>
    Private Function ReadPSForReport(ByVal _year As Integer, ByVal _month As Integer, ByVal _dekade As Integer,
                                     Optional _preview As Boolean = False) As DataTable
        Dim cmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand(If(Not _preview, "dbo.VBK_LIST_TO_CB_S8A", "dbo.VBK_LIST_TO_CB_S8A_PREVIEW"),
                                                                     CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@YEAR", _year)
            .AddWithValue("@MONTH", _month)
            .AddWithValue("@DEKADE", _dekade)
            .AddWithValue("@VBK_TYPE", _VBK_Type)
        End With
        Dim result As ExecuteQueryInfo = Sql.ExecuteQuery(cmd)
        If (result.Status <> ExecuteCommandStatus.SUCCESS) Then
            Message.Error("Ошибка чтения информации списка УК " +
                          "для формирования ВБК.", result.Error, "")
            Return Nothing
        End If
        Return result.DT
    End Function

#Region "Предварительный просмотр"
    ''' <summary>
    ''' Exports the preview list to a new workbook through late-bound COM automation, so Excel
    ''' enumeration values appear as plain numbers. The sheet has two title rows, a header in row 4
    ''' and the data starting at row 5, in three text columns: sequence number, record number and
    ''' reason.
    ''' </summary>
    Private Sub ListUKPreviewToExcel(ByVal table As DataTable)
        Dim cnt As Integer = table.Rows.Count
        Dim Status As String = ""
        Dim Worksheet As Object
        Dim i, j As Integer
        Dim table_temp(,) As Object

        Dim CultureInfo As System.Globalization.CultureInfo
        Dim dtfi As System.Globalization.DateTimeFormatInfo
        Dim nfi As System.Globalization.NumberFormatInfo

        ' The row limit of the older xls format; it is applied only when VK.ExcelExt ends up as
        ' "xls".
        Const MaxXlsRecordCount As Integer = 65536 '65 536 число записей MS Excel 2003
        Dim exApp As Object
        Try
            exApp = CreateObject("Excel.Application")
        Catch ex As Exception
            exApp = Nothing
            Message.Information("На Вашем компьютере не установлен Microsoft Excel.", Text)
            Exit Sub
        End Try

        Try
            ' A parsed version of 12 or higher switches to xlsx, and a parse failure falls back to
            ' xls. For a lower version VK.ExcelExt keeps whatever value it already had.
            If VK.StrToDouble(exApp.Version.Trim()) >= 12 Then
                VK.ExcelExt = "xlsx"
            End If
        Catch ex As Exception
            VK.ExcelExt = "xls"
        End Try
        If VK.ExcelExt = "xls" AndAlso cnt > MaxXlsRecordCount Then
            Message.Information("Количество строк, возвращенных запросом, превышает 65 536." & Chr(13) & Chr(10) &
                                "MS Excel имеет ограничение - не более 65 536 строк.",
                                "Укажите дополнительные условия для уменьшения количества строк, возвращаемых запросом.",
                                Text)
            Exit Sub
        End If

        ' Switches the thread to en-US for the Excel calls but copies back the user's date and
        ' number formats. The original culture object saved here is restored after the workbook
        ' becomes visible.
        CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        dtfi = System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat
        nfi = System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat = dtfi
        System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat = nfi

        Worksheet = exApp.Workbooks.Add.Worksheets(1)
        Dim ColCount As Integer = 3 ' Кол-во выводимых столбцов
        ' Bounds are inclusive, so the array is (cnt+1)×4. Only rows 0..cnt-1 and columns 0..2 are
        ' filled, and Resize(cnt, ColCount) takes exactly that block, e.g. 10 rows land in A5:C14.
        ReDim table_temp(0 To cnt, 0 To ColCount)

        For i = 0 To cnt - 1
            j = 0

            table_temp(i, j) = (i + 1).ToString
            j = j + 1
            table_temp(i, j) = table.Rows(i)("N_PS").ToString
            j = j + 1

            ' Status code 1 means the record is still registered, and 2 means it was closed in the
            ' period. For 3, the text depends on which of KOR_OPLATA (payments) and KOR_PD
            ' (documents) is non-null.
            Select Case table.Rows(i)("STATUS").ToString()
                Case "1"
                    Status = "Состоящий на учете УК"
                    Exit Select
                Case "2"
                    Status = "Снятый с учета в отчётном периоде УК не по основаниям 6.1.1 / 6.1.3"
                    Exit Select
                Case "3"
                    If Not IsDBNull(table.Rows(i)("KOR_OPLATA")) And
                       IsDBNull(table.Rows(i)("KOR_PD")) Then
                        Status =
                            "Снятый с учета ранее УК, в информацию платежей которого в отчетном периоде внесены изменения"
                    End If
                    If IsDBNull(table.Rows(i)("KOR_OPLATA")) And
                       Not IsDBNull(table.Rows(i)("KOR_PD")) Then
                        Status =
                            "Снятый с учета ранее УК, в информацию ПД которого в отчетном периоде внесены изменения"
                    End If
                    If Not IsDBNull(table.Rows(i)("KOR_OPLATA")) And
                       Not IsDBNull(table.Rows(i)("KOR_PD")) Then
                        Status =
                            "Снятый с учета ранее УК, в информацию платежей и ПД которого в отчетном периоде внесены изменения"
                    End If
                    Exit Select
                Case Else
            End Select
            table_temp(i, j) = Status
        Next

        Dim row As Integer = 5 ' Начальная строка для заполнения таблицы с данными

        ' The "@" number format makes Excel store the values as text, so record numbers and
        ' sequence numbers are not reinterpreted. The ranges run one row past the data.
        With Worksheet.Range("A" & row.ToString, "A" & (cnt + row).ToString)
            .HorizontalAlignment = -4108
            .VerticalAlignment = -4160
            .NumberFormat = "@"
        End With
        With Worksheet.Range("B" & row.ToString, "B" & (cnt + row).ToString)
            .HorizontalAlignment = -4108
            .VerticalAlignment = -4160
            .NumberFormat = "@"
        End With
        With Worksheet.Range("C" & row.ToString, "C" & (cnt + row).ToString)
            .HorizontalAlignment = -4131
            .VerticalAlignment = -4160
            .NumberFormat = "@"
        End With

        ' Writes the whole array in one COM call instead of one call per cell.
        Worksheet.Range("A" & row.ToString).Resize(cnt, ColCount).Value = table_temp
        With Worksheet.Rows(1).Cells(1)
            .Value = "Список УК для формирования ВБК для передачи в ЦБ РФ (пункт 14 Приложения 2 к 4927-У)"
            .NumberFormat = "@"
            .Font.Bold = True
        End With

        With Worksheet.Rows(2).Cells(1)
            .Value = "Отчётный период: " + cmbMonth.Text.Trim() + " " + cmbYear.Text.Trim() + " (" +
                     cmbDekade.Text.Substring(0, 1) + " декада)"
            .NumberFormat = "@"
            .Font.Bold = True
        End With

        j = 1
        With Worksheet.Rows(row - 1).Cells(j)
            .Value = "№"
            .NumberFormat = "@"
            .HorizontalAlignment = 3
            .Font.Bold = True
        End With
        j = j + 1
        With Worksheet.Rows(row - 1).Cells(j)
            .Value = "Номер УК"
            .NumberFormat = "@"
            .HorizontalAlignment = 3
            .Font.Bold = True
        End With
        j = j + 1
        With Worksheet.Rows(row - 1).Cells(j)
            .Value = "Причина передачи"
            .NumberFormat = "@"
            .HorizontalAlignment = 3
            .Font.Bold = True
        End With

        Dim c As String = "A", amax As String = "C"
        ' Borders cover the header row through the last data row (row-1 to cnt+row-1), e.g. A4:C14
        ' for 10 rows. The six blocks apply the same line style to six border indices.
        With Worksheet.Range(c & (row - 1).ToString(), amax & (cnt + row - 1).ToString()).Borders(7)
            .LineStyle = 1
            .ColorIndex = -4105
            .Weight = 2
        End With
        With Worksheet.Range(c & (row - 1).ToString(), amax & (cnt + row - 1).ToString()).Borders(8)
            .LineStyle = 1
            .ColorIndex = -4105
            .Weight = 2
        End With
        With Worksheet.Range(c & (row - 1).ToString(), amax & (cnt + row - 1).ToString()).Borders(9)
            .LineStyle = 1
            .ColorIndex = -4105
            .Weight = 2
        End With
        With Worksheet.Range(c & (row - 1).ToString(), amax & (cnt + row - 1).ToString()).Borders(10)
            .LineStyle = 1
            .ColorIndex = -4105
            .Weight = 2
        End With
        With Worksheet.Range(c & (row - 1).ToString(), amax & (cnt + row - 1).ToString()).Borders(11)
            .LineStyle = 1
            .ColorIndex = -4105
            .Weight = 2
        End With
        With Worksheet.Range(c & (row - 1).ToString(), amax & (cnt + row - 1).ToString()).Borders(12)
            .LineStyle = 1
            .ColorIndex = -4105
            .Weight = 2
        End With
        Worksheet.Range(c & (row - 1).ToString(), amax & (cnt + row - 1).ToString()).Columns.AutoFit()

        ' The workbook is left open and unsaved for the user, and the Excel instance is not closed
        ' here.
        exApp.Visible = True
        System.Threading.Thread.CurrentThread.CurrentCulture = CultureInfo
    End Sub

#End Region

#Region "Выбор кнопок действий пользователя"

    ''' <summary>
    ''' Runs the same validation as the report, which can already create the subfolder. The button
    ''' is disabled during the query and re-enabled on each exit path shown.
    ''' </summary>
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        If Not check() Then Exit Sub
        If (Message.Question("Формирование для просмотра списка УК, " &
                      "ВБК по которым рекомендованы к передаче в ЦБ РФ, " &
                      "может занять продолжительное время.", "Продолжить?", Text, True) = DialogResult.No) Then
            Exit Sub
        End If

        btnPreview.Enabled = False

        ' The month is SelectedIndex + 1 and the period is the leading digit of its text.
        Dim result As DataTable = ReadPSForReport(CInt(cmbYear.Text),
                                                  cmbMonth.SelectedIndex + 1,
                                                  CInt(cmbDekade.Text.Substring(0, 1)), True)
        If (result Is Nothing) OrElse (result.Rows.Count = 0) Then
            Message.Information("По заданным условиям отбора данных не найдено.", Text)
            btnPreview.Enabled = True
            Exit Sub
        End If
        ListUKPreviewToExcel(result)
        ' Runs after the export so that runtime wrappers around the Excel objects can be
        ' finalized.
        GC.Collect()
        GC.WaitForPendingFinalizers()

        btnPreview.Enabled = True
    End Sub

    ''' <summary>
    ''' Validates output folders and the period allowed for this form, using exceptions to jump to
    ''' one handler. ctrlErr records which control to select on failure. Creating the new subfolder
    ''' is a side effect of a successful check.
    ''' </summary>
    Private Function check() As Boolean
        Dim ctrlErr As Control = Nothing
        Try
            ctrlErr = tbFilePath

            If tbFilePath.Text.Trim.Length = 0 Then Throw New Exception("Не указан каталог для формирования " &
                                                                        "архивного файла.")
            Dim path As String = tbFilePath.Text.TrimEnd("\"c, " "c)
            If chkNewDirectory.Checked Then 'Создание нового подкаталога
                ' An empty subfolder name is ignored, so the output goes to the base folder even
                ' though the box is checked.
                If tbNewDirectory.Text.Trim.Length > 0 Then
                    path &= "\" & tbNewDirectory.Text.Trim
                    If Not System.IO.Directory.Exists(path) Then
                        Try
                            System.IO.Directory.CreateDirectory(path)
                        Catch ex As Exception
                            ' The original exception text is replaced by a message that names the
                            ' path.
                            Throw New Exception("Произошла ошибка при создании каталога:" + Chr(13) + Chr(10) + path &
                                                " .")
                        End Try
                    End If
                End If
            End If

            ' The protocol folder must already exist; unlike the output folder, it is never
            ' created.
            If gPathProtokol.Length = 0 Then _
                Throw New Exception("Не указан каталог для протоколов.")
            If Not System.IO.Directory.Exists(gPathProtokol) Then _
                Throw New Exception("Каталог для протоколов не найден.")

            ' Periods before March 2018 are rejected: January and February are indices 0 and 1.
            If cmbYear.Text = "2018" And cmbMonth.SelectedIndex < 2 Then
                ctrlErr = cmbMonth
                Throw New Exception("Отчётность в рамках строки 8А Приложения 2 к 4212-У " &
                                    "формируется начиная с отчётного периода ""март 2018"".")
            End If

            ' Periods after March 2021 are rejected: index 2 (March) passes, index 3 (April) and
            ' later fail.
            If cmbYear.Text = "2021" And cmbMonth.SelectedIndex > 2 Then
                ctrlErr = cmbMonth
                Throw New Exception("Отчётность в рамках пункта 14 Приложения 2 к 4212-У " &
                                    "формируется до отчётного периода ""апрель 2021"".")
            End If
        Catch ex As Exception
            ' The empty-message guard keeps a message box from showing when the exception has no
            ' text.
            If Not String.IsNullOrEmpty(ex.Message) Then Message.Warning(ex.Message, Text)
            If ctrlErr IsNot Nothing Then VK.SelectTextInControl(ctrlErr)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Main run, in strict order: validate, clear the log, create a temp folder, open the protocol
    ''' and write its title, read the list, then build, check and log each XML. After that it writes
    ''' the protocol footer, optionally lets the user abort, archives, closes the protocol and
    ''' reports.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click
        If Not check() Then Exit Sub
        Dim st As String
        ' The prefix also names the temp folder, the protocol file and the archive, so the two
        ' record types never share file names.
        If _VBK_Type = 0 Then
            st = "VBK"
        Else
            st = "KR_"
        End If

        ' Builds yyyymmdd from gBaseDate with zero padding, e.g. 5 March 2021 gives "20210305".
        Dim strCurDate As String = (gBaseDate.Year).ToString() & (If((gBaseDate.Month >= 10), (gBaseDate.Month).ToString(), ("0" & (gBaseDate.Month).ToString()))) & (If((gBaseDate.Day >= 10), (gBaseDate.Day).ToString(), ("0" & (gBaseDate.Day).ToString())))

        Dim errValue As Integer = 0
        Dim ReportYear As Integer = CInt(cmbYear.Text)
        Dim ReportMonth As Integer = cmbMonth.SelectedIndex + 1
        Dim ReportDekade As Integer = CInt(cmbDekade.Text.Substring(0, 1))
        Dim strLastDateOfDekade As String
        ' Period 3 ends on the last day of the month, found as the first of the next month minus
        ' one day: February 2020 gives 29.02.2020. Periods 1 and 2 end on day 10 or 20, e.g.
        ' 20.02.2020.
        strLastDateOfDekade = If((ReportDekade = 3), Format(DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, New DateTime(ReportYear, ReportMonth, 1))), "dd.MM.yyyy"), Format(New DateTime(ReportYear, ReportMonth, ReportDekade * 10), "dd.MM.yyyy"))
        Dim Resident_Id As Integer = 0
        Dim Ps_Id As Integer = 0
        Dim Ps_Number As String = ""
        Dim FileNameVBK As String = ""
        Dim NFileProtokol As Integer
        ' Counts files that failed the schema check at least once, not individual error lines.
        Dim ErrXSDCount As Long ' Кол-во ошибок КАЧЕСТВО
        Dim lngCountNoError As Long = 0
        Dim strNameFileProtokol As String

        ' The log is cleared before anything is created, so a failure here leaves no files behind.
        If Not ClearLog(ReportYear, ReportMonth, ReportDekade) Then Exit Sub
        Dim pathVBK As String = SpecialDirectory.CreateTempFolder(st + strCurDate) ' Создание каталога xml
        ' An empty path is how CreateTempFolder signals failure.
        If pathVBK.Length = 0 Then Exit Sub

        ' Открыть файл протокола

        strNameFileProtokol = gPathProtokol & "\" & st & strCurDate & ".txt"
        ' The protocol goes to gPathProtokol as prefix + date + ".txt", so a second run on the
        ' same base date reuses the same name. The file number used by later Print and FileClose
        ' calls comes from this call.
        errValue = VK.MakeProtokol(strNameFileProtokol, NFileProtokol)
        If errValue <> 0 Then Exit Sub

        ' Запись в файл протокола общей информации
        errValue = MakeTitleProtokol(strNameFileProtokol, NFileProtokol, ReportYear, cmbMonth.Text, ReportDekade)
        ' The protocol file is already open at this point and must be closed on every early exit
        ' from here on.
        If errValue <> 0 Then
            FileClose(NFileProtokol)
            Exit Sub
        End If
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

        gbGauge.Text = "Индикатор состояния процесса ... Определение списка УК"
        gbGauge.Refresh()

        ' Only Nothing aborts. An empty table continues with countPS = 0 and produces an archive
        ' holding just the remark file.
        Dim table_ps As DataTable = ReadPSForReport(ReportYear, ReportMonth, ReportDekade, False)
        If table_ps Is Nothing Then
            FileClose(NFileProtokol)
            gbGauge.Text = "Индикатор состояния процесса "
            gbGauge.Refresh()

            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            Exit Sub
        End If

        progressReport.Minimum = 0
        ' Progress goes from 0 to the row count, and NumberDataSet reaches the maximum on the last
        ' row.
        progressReport.Maximum = table_ps.Rows.Count

        ' Формирование XML-файлов

        Dim countPS As Long = table_ps.Rows.Count
        Dim countErrorXMLFiles As Long = 0
        Dim countNoErrorXMLFiles As Long = 0
        Dim NumberDataSet As Integer

        gbGauge.Text = "Индикатор состояния процесса ... Формирование XML файлов"
        gbGauge.Refresh()

        NumberDataSet = 0

        ' The report button stays disabled while DoEvents runs inside the loop.
        btnReport.Enabled = False
        ' Finally re-enables the button even if an exception leaves the loop.
        Try
        For Each row As DataRow In table_ps.Rows
            NumberDataSet = NumberDataSet + 1
            progressReport.Value = NumberDataSet
            gbGauge.Refresh()
            ' Lets the form repaint the progress and process input during the long loop.
            Application.DoEvents()

            Resident_Id = CInt(row("RESIDENT_ID"))
            Ps_Id = CInt(row("PS_ID"))
            Ps_Number = row("N_PS").ToString()
            ' Splits N_PS and REGNB by fixed positions, skipping separator characters. N_PS needs
            ' at least 22 characters, e.g. "12345678/1234/5678/9/0" gives
            ' "VBK12345678_1234_5678_9_0_…", and REGNB at least 9. A shorter value throws out of
            ' Substring.
            FileNameVBK = "VBK" + Ps_Number.Substring(0, 8) + "_" + Ps_Number.Substring(9, 4) + "_" +
                              Ps_Number.Substring(14, 4) + "_" + Ps_Number.Substring(19, 1) + "_" +
                              Ps_Number.Substring(21, 1) + "_" + Current.Bank.REGNB.Substring(0, 4) + "_" +
                              Current.Bank.REGNB.Substring(5, 4) + ".xml"

            If (_VBK_Type = 0) Then
                ' The contract builder takes an extra trailing argument that the credit builder
                ' does not. Both get the period end date and the current time.
                errValue = VK.Make_XML_VBK_KONTRAKT_181I(Ps_Number, Resident_Id, Ps_Id, pathVBK, FileNameVBK,
                                                         Date.Now, constant.LowType.None, strLastDateOfDekade, 0)
            Else
                errValue = VK.Make_XML_VBK_KREDIT_181I(Ps_Number, Resident_Id, Ps_Id, pathVBK, FileNameVBK,
                                                       Date.Now, constant.LowType.None, strLastDateOfDekade)
            End If
            ' Zero means the file was written. A schema mismatch still counts as a built file and
            ' is only reported as a warning.
            If errValue = 0 Then 'XML-File успешно создан
                Dim RowList As List(Of String) = VK.GetXSDValidationErrors(pathVBK + "\" + FileNameVBK)
                If RowList.Count = 0 Then
                    ' Rows are padded to the column widths of the protocol header written by
                    ' MakeTitleProtokol.
                    Print(NFileProtokol, NumberDataSet.ToString().PadLeft(8) & "   " & Ps_Number & "   " & FileNameVBK &
                          "  Соответствует" & vbNewLine)
                Else
                    Print(NFileProtokol, NumberDataSet.ToString().PadLeft(8) & "   " & Ps_Number & "   " & FileNameVBK &
                          "  " & RowList.Item(0) & vbNewLine)
                    ' Further schema errors go on continuation lines, blank-padded by 8, 22 and 39
                    ' characters so they align under the last column.
                    For i As Integer = 1 To RowList.Count - 1
                        Print(NFileProtokol, "".PadLeft(8) & "   " & "".PadLeft(22) & "   " & "".PadLeft(39) & "  " +
                              RowList(i) &
                              vbNewLine)
                    Next
                    ErrXSDCount = ErrXSDCount + 1
                End If

                ' Logged for every built file, whether or not it matched the schema; files that
                ' failed to build are only counted.
                WriteLog(ReportYear, ReportMonth, ReportDekade, Resident_Id, Ps_Id)
            Else
                ' XML-File не удалось создать (ошибка), протоколирование
                countErrorXMLFiles = countErrorXMLFiles + 1
            End If
        Next
        Finally
            btnReport.Enabled = True
        End Try
        progressReport.Value = 0
        gbGauge.Text = "Индикатор состояния процесса "
        gbGauge.Refresh()

        ' Counts built files including those with warnings. "Without errors" is this minus
        ' ErrXSDCount, e.g. 10 rows with 2 failures and 3 warnings give 8 built and 5 clean.
        lngCountNoError = countPS - countErrorXMLFiles
        errValue = MakeFootProtokol(strNameFileProtokol, NFileProtokol, countPS, countErrorXMLFiles, lngCountNoError,
                                    ErrXSDCount)


        ' Asked only when a file failed or mismatched the schema. Yes ends the run without
        ' archiving; No continues to the archive.
        If (countErrorXMLFiles > 0) Or (ErrXSDCount > 0) Then
            Select Case Message.Question("При формировании xml файлов ведомостей банковского контроля " &
                                         "было выявлено:" +
                                         If(countErrorXMLFiles > 0,
                                            Chr(13) & Chr(10) & " - ошибок (файл ВБК не сформирован): " &
                                            countErrorXMLFiles.ToString & " ;", "") +
                                         If(ErrXSDCount > 0,
                                            Chr(13) & Chr(10) & " - предупреждений (файл ВБК не соответствует xsd схеме): " &
                                            ErrXSDCount.ToString & " ;", ""),
                                         "Прервать процесс подготовки информации и открыть протокол?" & Chr(13) &
                                         Chr(10) & Chr(13) & Chr(10) &
                                         "В ином случае будет продолжен процесс подготовки информации " &
                                         "(формирование архивного файла)." & Chr(13) & Chr(10) & Chr(13) & Chr(10) &
                                         "Внимание! Файлы ВБК, не соответствующие xsd схеме, могут быть " &
                                         "отклонены при приёме ЦБ России.", "Формирование xml-файлов ВБК", True)

                ' Aborting closes the protocol, records its path and opens it at once. The
                ' generated XML files stay in the temp folder.
                Case DialogResult.Yes
                    FileClose(NFileProtokol)
                    sFileProtokol = strNameFileProtokol
                    btnProtocol.Visible = True

                    gbGauge.Text = "Индикатор состояния процесса "
                    gbGauge.Refresh()

                    Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
                    btnProtocol_Click(Me, EventArgs.Empty)
                    Exit Sub
                Case DialogResult.No
            End Select
        End If

        ' Recomputes the same folder that check() validated. If it still cannot be created, the
        ' configured Central Bank folder is used instead and shown in the text box.
        Dim folder As String = tbFilePath.Text.TrimEnd("\"c, " "c) &
                               (If(chkNewDirectory.Checked, "\" & tbNewDirectory.Text.TrimEnd("\"c, " "c), ""))
        If Not System.IO.Directory.Exists(folder) Then
            Try
                System.IO.Directory.CreateDirectory(folder)
            Catch ex As Exception
                folder = gPathCentralBank
                tbFilePath.Text = gPathCentralBank
            End Try
        End If

        ' The archive name is prefix + REGNB characters 0–3 and 5–8 + "_" + yymmdd, e.g.
        ' "20210305" gives "210305". No extension is added here; the messages add ".arj".
        Dim sNameArchiveFullPath As String = folder & "\" & st & Current.Bank.REGNB.Substring(0, 4) & Current.Bank.REGNB.Substring(5, 4) & "_" & strCurDate.Substring(2, 6)
        gbGauge.Text = "Индикатор состояния процесса ... Архивация XML файлов"
        gbGauge.Refresh()

        Dim RezMes As String = ""

        ' Формирование и подгонка файла ремарки. В случае отсутствия файлов архив содержит только файл ремарки
        If countPS = 0 Then
            ' With no records the archive is built from the remark file alone, with a file count
            ' of 0 and one volume.
            errValue = Make_FileReMark(pathVBK, sNameArchiveFullPath, 0, 1)
            If errValue = 0 Then
                errValue = VK.MakeLineProtokol(strNameFileProtokol, NFileProtokol, "Создан архивный файл:",
                                                (Chr(13) & Chr(10) & Chr(9) & Chr(9) & Chr(9) & sNameArchiveFullPath & ".ARJ"))
                RezMes = "ВБК для передачи в ЦБ России не найдено." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Сформирован " &
                         "архив " & sNameArchiveFullPath & ".arj" & Chr(13) & Chr(10) & Chr(13) & Chr(10) &
                         "В архив включен текстовый файл комментариев."
            Else
                RezMes = "Архив не сформирован из-за ошибки."
            End If
        Else
            RezMes = "Всего обработано Ведомостей банковского контроля : " & countPS.ToString() & Chr(13) & Chr(10) &
                     "Из них: " & Chr(13) & Chr(10) & "- без ошибок : " & (lngCountNoError - ErrXSDCount).ToString() &
                     Chr(13) & Chr(10) &
                     "- c ошибками : " & countErrorXMLFiles.ToString() & Chr(13) & Chr(10) & "- c предупреждениями : " &
                     ErrXSDCount.ToString() & Chr(13) & Chr(10) & Chr(13) & Chr(10)

            Dim sLstVolumes As List(Of String) = New List(Of String)()
            ' A volume size of 0 asks for a single archive; otherwise the size is numPartMb ×
            ' 1000, e.g. 5 gives 5000. Only *.xml files from the temp folder are added.
            If VK.AddFolderToArjArchive(sNameArchiveFullPath, pathVBK,
                                        Convert.ToInt64(If(chkOneArchive.Checked, 0, (numPartMb.Value * 1000))), "*.xml",
                                        0, sLstVolumes, 0, True) Then
                ' The last volume name is used when the helper listed volumes. If it listed none,
                ' DefCountVolumes looks them up from the archive name.
                Dim strLastVol As String = If(sLstVolumes.Count > 0, sLstVolumes(sLstVolumes.Count - 1), "")
                If sLstVolumes.Count = 0 Then
                    Dim unused As Long = 0
                    VK.DefCountVolumes(sNameArchiveFullPath, unused, strLastVol, sLstVolumes)
                End If
                If sLstVolumes.Count > 0 Then

                    ' Формирование и подгонка файла ремарки и вывод в протокол
                    errValue = Make_FileReMark(pathVBK, If(strLastVol.Length > 0, strLastVol, sNameArchiveFullPath),
                                               lngCountNoError, sLstVolumes.Count)
                    ' All volume names are written to the protocol, one per tab-indented line.
                    errValue = VK.MakeLineProtokol(strNameFileProtokol, NFileProtokol,
                                                   If(sLstVolumes.Count > 1, "Созданы архивные файлы:", "Создан архивный файл:"),
                                                   (Chr(13) & Chr(10) & Chr(9) & Chr(9) & Chr(9) &
                                                    Join(sLstVolumes.ToArray(), Chr(13) & Chr(10) & Chr(9) & Chr(9) & Chr(9))))

                    RezMes += "В архив " & sNameArchiveFullPath & ".arj" & Chr(13) & Chr(10) &
                              "включено Ведомостей банковского контроля : " & lngCountNoError.ToString() & Chr(13) &
                              Chr(10) & Chr(13) & Chr(10) & "В архив включен текстовый файл комментариев."
                Else
                    RezMes += "Архив не найден на файловой системе."
                End If
            Else
                RezMes += "Архив с Ведомостями банковского контроля не сформирован из-за ошибки."
            End If
        End If

        ' Normal completion closes the protocol here and publishes its path, so the protocol
        ' button can open it.
        FileClose(NFileProtokol)
        sFileProtokol = strNameFileProtokol

        btnProtocol.Visible = True

        gbGauge.Text = "Индикатор состояния процесса "
        gbGauge.Refresh()

        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default

        Message.Information(RezMes, "")
    End Sub
#End Region

#Region "Формирование протокола"
    ''' <summary>
    ''' Writes the protocol header, whose column layout the per-file rows in btnReport_Click are
    ''' padded to match. It returns 0 on success and -16 after showing a write error, and the caller
    ''' closes the file when the result is non-zero.
    ''' </summary>
    Private Function MakeTitleProtokol(ByVal strNameFileProtokol As String, ByVal intNFileProtokol As Integer, ByVal _year As Integer, ByVal _smonth As String, ByVal _dekade As Integer) As Integer
        Try
            Print(intNFileProtokol, "===============================================================================================================" & vbNewLine)
            Print(intNFileProtokol, "                    Протокол подготовки информации                          " & vbNewLine)
            If _VBK_Type = 0 Then
                Print(intNFileProtokol, "             Ведомостей банковского контроля (контракты)                    " & vbNewLine)
            Else
                Print(intNFileProtokol, "        Ведомостей банковского контроля (кредитные договоры)                " & vbNewLine)

            End If

            Print(intNFileProtokol, "                       для передачи в ЦБ России                             " & vbNewLine)
            Print(intNFileProtokol, "===============================================================================================================" & vbNewLine)
            Print(intNFileProtokol, " " & vbNewLine)
            Print(intNFileProtokol, "Файл протокола                : " & strNameFileProtokol & vbNewLine)
            Print(intNFileProtokol, "Дата и время отбора информации: " & Format(DateTime.Now, "dd.MM.yyyy HH:mm:ss") & vbNewLine)
            Print(intNFileProtokol, "Отчетный период               : " & _dekade.ToString() & " декада " & _smonth & " " & _year.ToString() & " г." & vbNewLine)
            Print(intNFileProtokol, " " & vbNewLine)
            Print(intNFileProtokol, "===============================================================================================================" & vbNewLine)
            Print(intNFileProtokol, "I Номер  I        Номер УК        I             Имя XML Файла              I Соответствие XSD схеме ЦБ России I" & vbNewLine)
            Print(intNFileProtokol, "===============================================================================================================" & vbNewLine)

        Catch ex As Exception
            Message.Error("Ошибка записи в файл протокола " & strNameFileProtokol & " .", ex, "")
            Return (-16)
        End Try
        Return (0)
    End Function

    ''' <summary>
    ''' Writes the summary counts. Subtraction binds tighter than &amp;, so the "without errors"
    ''' line prints lngCountNoError - lngCountWarning before concatenation. It returns 0 or -16 like
    ''' the title writer.
    ''' </summary>
    Public Function MakeFootProtokol(ByVal strNameFileProtokol As String, ByVal intNFileProtokol As Integer, ByVal lngCountAll As Long, ByVal lngCountError As Long, ByVal lngCountNoError As Long, ByVal lngCountWarning As Long) As Integer
        Try
            Print(intNFileProtokol, "===============================================================================================================" & vbNewLine)
            Print(intNFileProtokol, " " & vbNewLine)
            Print(intNFileProtokol, "Всего обработано документов: " & lngCountAll & vbNewLine)
            Print(intNFileProtokol, "Из них: " & vbNewLine)
            Print(intNFileProtokol, "- без ошибок               : " & lngCountNoError - lngCountWarning & vbNewLine)
            Print(intNFileProtokol, "- c ошибками               : " & lngCountError & vbNewLine)
            Print(intNFileProtokol, "- c предупреждениями       : " & lngCountWarning & vbNewLine)
            Print(intNFileProtokol, " " & vbNewLine)
        Catch ex As Exception
            Message.Error("Ошибка записи в файл протокола " & strNameFileProtokol & " .", ex, "")
            Return (-16)
        End Try
        Return (0)
    End Function

    ''' <summary>
    ''' Builds a text remark file in the temp folder and attaches it to the archive through
    ''' VK.AddFileReMark, whose code it returns. The file holds bank details, the file and volume
    ''' counts, the total size of the temp folder, the base date, environment details and the user's
    ''' note. It returns -16 if an old copy cannot be deleted or the file cannot be opened.
    ''' </summary>
    Private Function Make_FileReMark(pathVBK As String, ByVal sArcFileName As String, lngCountNoError As Long, lCountVol As Long) As Integer
        Dim SizeVBKFiles As Long = 0
        Dim errValue As Integer = 0

        SizeVBKFiles = DefFilesSizeInDir(pathVBK)
        ' GetFileNameWithoutExtension drops both the folder and any volume extension, so "re_"
        ' plus the bare archive name ties the remark file to its archive.
        Dim vbkFileName As String = pathVBK & "\re_" & System.IO.Path.GetFileNameWithoutExtension(sArcFileName) & ".txt"
        If System.IO.File.Exists(vbkFileName) Then
            Try
                Kill(vbkFileName)
            Catch ex As Exception
                Message.Error("Ошибка при удалении файла ремарки " & vbkFileName, ex, "")
                Return (-16)
            End Try

        End If

        ' FreeFile supplies an unused file number, separate from the open protocol's number.
        Dim grFile As Integer = FreeFile()
        Try
            FileOpen(grFile, vbkFileName, OpenMode.Output)
        Catch ex As Exception
            Message.Error("Ошибка создания файла ремарки " & vbkFileName, ex, "")
            Return (-16)
        End Try
        Print(grFile, "БАНК :" & Current.Bank.FullName & vbNewLine)
        Print(grFile, "Адрес:" & Current.Bank.LegalAddress & vbNewLine)
        Print(grFile, "Рег.N:" & Current.Bank.REGNB & vbNewLine)
        Print(grFile, "ОГРН :" & Current.Bank.OGRN & vbNewLine)
        Print(grFile, "Архив:" & System.IO.Path.GetFileNameWithoutExtension(sArcFileName) & ".arj" & vbNewLine)
        Print(grFile, "Вcего файлов в архиве:" & lngCountNoError.ToString() & vbNewLine)
        Print(grFile, "Количество томов в архиве:" & lCountVol.ToString() & vbNewLine)
        Print(grFile, "Общий объем:" & SizeVBKFiles.ToString() & vbNewLine)
        Print(grFile, "Дата создания:" & Format(gBaseDate, "dd.MM.yyyy") & vbNewLine)
        Print(grFile, "ОС   :" & Environment.OSVersion.ToString & vbNewLine)
        Print(grFile, "CPU  :" & Environment.GetEnvironmentVariable("PROCESSOR_IDENTIFIER") & vbNewLine)
        Print(grFile, "ПО   :" & Current.ProductName & vbNewLine)
        Print(grFile, "СУБД :" & "MS SQL Server " & Current.Sql.ServerVersion.ToString & vbNewLine)
        Print(grFile, "Примечание:" & tbPrim.Text.Trim & vbNewLine)
        FileClose(grFile)

        errValue = VK.AddFileReMark(vbkFileName, sArcFileName)

        Return (errValue)
    End Function

#End Region

#Region "Открыть файл протокола"

    ''' <summary>
    ''' Opens the protocol in Notepad without taking focus. btnReport_Click also calls it directly
    ''' after an abort, passing Me as the sender.
    ''' </summary>
    Private Sub btnProtocol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProtocol.Click
        If sFileProtokol.Length = 0 Then
            Message.Information("Файл протокола будет сформирован после формирования ВБК.", "", Text)
            Exit Sub
        End If

        Try
            If IO.File.Exists(sFileProtokol) Then
                Shell("notepad.exe " & sFileProtokol, AppWinStyle.NormalNoFocus)
            Else
                Message.Information("Файл с протоколом " & sFileProtokol & " не найден.", Text)
            End If
        Catch ex As Exception
            Message.Information("Ошибка при открытии файла " & sFileProtokol & Chr(13) & Chr(10) & ex.ToString(),
                                Text)
        End Try
    End Sub
#End Region

#Region "Общие процедуры"

    ''' <summary>
    ''' Walks the control tree recursively, attaching the Enter handler to tab-stop controls that
    ''' are not buttons, and descends into any control that has children.
    ''' </summary>
    Private Sub AddHandlerKeyDown(ByVal parent As Control)
        For Each c As Control In parent.Controls
            If c.TabStop And Not TypeOf c Is Button Then
                AddHandler c.KeyDown, AddressOf Control_KeyDown
            End If
            If c.Controls.Count > 0 Then AddHandlerKeyDown(c)
        Next
    End Sub

    ''' <summary>
    ''' Enter moves focus forward through tab stops, nested and wrapping. The note box is the last
    ''' field and jumps back to the year list instead.
    ''' </summary>
    Public Sub Control_KeyDown(sender As Object, e As KeyEventArgs)
        If (Not TypeOf sender Is Button) AndAlso (e.KeyCode = Keys.Enter) Then
            e.Handled = True 'cancels the beep when enter is hit and goes to next control
            If sender.Equals(tbPrim) Then
                cmbYear.Focus()
            Else
                Me.SelectNextControl(sender, True, True, True, True)
            End If
        End If
    End Sub

#End Region

#Region "Блок Архивация информации"

    Private Sub chkOneArchive_CheckedChanged(sender As Object, e As EventArgs) Handles chkOneArchive.CheckedChanged
        ' The volume size applies only when the archive is split.
        numPartMb.Enabled = Not chkOneArchive.Checked
    End Sub

    ''' <summary>
    ''' The dialog starts at the current path only if that folder exists.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim folder As New FolderBrowserDialog()
        If tbFilePath.Text.Length > 0 AndAlso IO.Directory.Exists(tbFilePath.Text) Then
            folder.SelectedPath = tbFilePath.Text
        End If
        If folder.ShowDialog = Windows.Forms.DialogResult.OK Then
            tbFilePath.Text = folder.SelectedPath
        End If
        folder.Dispose()
    End Sub

    ''' <summary>
    ''' Proposes a subfolder name yyyymmdd_декада_N from gBaseDate plus the selected period digit,
    ''' e.g. "20210305_декада_1". A name the user already typed is kept, and unchecking the box
    ''' clears it.
    ''' </summary>
    Private Sub chkNewDirectory_CheckedChanged(sender As Object, e As EventArgs) Handles _
        chkNewDirectory.CheckedChanged
        tbNewDirectory.Enabled = chkNewDirectory.Checked
        If chkNewDirectory.Checked AndAlso tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = gBaseDate.Year.ToString() &
                                  (If(gBaseDate.Month < 10,
                                 "0" & gBaseDate.Month.ToString(),
                                 gBaseDate.Month.ToString())) &
                                  (If(gBaseDate.Day < 10, "0" & gBaseDate.Day.ToString(),
                                                                  gBaseDate.Day.ToString())) &
                                      "_декада_" & cmbDekade.Text.Substring(0, 1)
        End If
        If Not chkNewDirectory.Checked Then tbNewDirectory.Text = ""
    End Sub

    ''' <summary>
    ''' While the subfolder option is on, changing the period rebuilds the proposed name and
    ''' overwrites any edited text.
    ''' </summary>
    Private Sub cmbDekade_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
        cmbDekade.SelectedIndexChanged
        If chkNewDirectory.Checked Then
            tbNewDirectory.Text = gBaseDate.Year.ToString() &
                                  (If(gBaseDate.Month < 10,
                                      "0" & gBaseDate.Month.ToString(),
                                      gBaseDate.Month.ToString())) &
                                  (If(gBaseDate.Day < 10, "0" & gBaseDate.Day.ToString(),
                                                                  gBaseDate.Day.ToString())) &
                                  "_декада_" & cmbDekade.Text.Substring(0, 1)
        End If
    End Sub

#End Region

End Class

' Builds bank control statement XML files for contracts or loan agreements for a chosen reporting
' period, validates each against its XSD, packs them into an archive and copies the archive to the
' chosen output folder. The constructor fills the period selectors, sets texts by type and blocks
' reporting when duplicate numbers exist. The report click clears the period's send log, writes a
' text protocol header, reads the list of records, and generates and validates one file per row
' while logging each success. It then counts the files on disk, adds a remark file, archives with
' retries, and optionally verifies the archive contents. The preview click exports the same
' selection to an Excel sheet instead of producing files.
Imports System.IO
Imports BCCAS
Imports BCCAS.Data

''' <summary>
''' The form's shared state is the type chosen at construction, which drives every query and
''' generator, and the protocol path kept after a run so the protocol button can open it.
''' </summary>
Public Class FrmSendCB_s10a

    ''' <summary>
    ''' Stays empty until a report run reaches the point where the protocol file is closed, and the
    ''' protocol button refuses to open anything while it is empty.
    ''' </summary>
    Dim sFileProtokol As String = ""

    ''' <summary>
    ''' Fills the year, month and period combo boxes and preselects a period from the base date's
    ''' day, then turns archive verification on by default.
    ''' </summary>
    Private Sub FillCmbReportPeriod()
        Dim iYear As Integer

        cmbYear.Items.Clear()
        ' Years run from 2021 up to the base date's year inclusive, and the last one added, the
        ' base year, is selected.
        For iYear = 2021 To Common.gBaseDate.Year
            cmbYear.Items.Add(iYear.ToString)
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
        ' Month indexes are zero based, so the base month number minus one selects the matching
        ' month name.
        cmbMonth.SelectedIndex = Common.gBaseDate.Month - 1
        cmbPeriod.Items.Clear()
        cmbPeriod.Items.Add("1  - 7 число месяца")
        cmbPeriod.Items.Add("8  - 14 число месяца")
        cmbPeriod.Items.Add("15 - 21 число месяца")
        cmbPeriod.Items.Add("22 - последнее число месяца")
        ' Picks the default period from the base day, for example day 9 selects "1 - 7" and day 27
        ' selects "22 - last", while days 1 to 4 step back to the last period of the previous
        ' month.
        Select Case Common.gBaseDate.Day
            Case 1 To 4
                If cmbMonth.SelectedIndex > 0 Then
                    cmbMonth.SelectedIndex = cmbMonth.SelectedIndex - 1
                    cmbPeriod.SelectedIndex = 3
                Else
                    ' In January the step back also moves the year selection one item back and
                    ' selects December, so day 3 of January yields the previous year's December,
                    ' last period.
                    cmbYear.SelectedIndex = cmbYear.SelectedIndex - 1
                    cmbMonth.SelectedIndex = 11
                    cmbPeriod.SelectedIndex = 3
                End If
            Case 5 To 11
                cmbPeriod.SelectedIndex = 0
            Case 12 To 18
                cmbPeriod.SelectedIndex = 1
            Case 19 To 25
                cmbPeriod.SelectedIndex = 2
            Case Else
                cmbPeriod.SelectedIndex = 3
        End Select
        chkChekingArchive.Checked = True
    End Sub

    Dim _VBK_Type As Integer
    ''' <summary>
    ''' VBK_Type 0 means contracts and any other value means loan agreements. It selects the titles,
    ''' file prefix and generators, and it is passed to every stored procedure.
    ''' </summary>
    ''' <summary>VBK_Type of the form: contracts (0) or credit agreements (1).</summary>
    Public Enum VB_locate As Integer
        Contract = 0
        Credit = 1
    End Enum

    ''' <summary>
    ''' The order matters: controls exist only after InitializeComponent, the type must be stored
    ''' before the titles are set and before the duplicate check runs, and the combo boxes must be
    ''' filled before any event that builds a folder name from them.
    ''' </summary>
    Sub New(ByVal VBK_Type As Integer)

        ' Этот вызов является обязательным для конструктора.
        InitializeComponent()

        _VBK_Type = VBK_Type

        ' Добавьте все инициализирующие действия после вызова InitializeComponent().
        FillCmbReportPeriod()
        ' Type 0 gets the contract title and description, and any other value gets the loan
        ' agreement texts.
        If _VBK_Type = 0 Then
            Me.Text = "Подготовка информации ВБК (контракты) для передачи в ЦБ России"
            lbInformation.Text = "Будут сформированы ВБК (за исключением ВБК, направленных ранее в соответствии со строкой 141)" & vbCrLf &
              "по контрактам, не снятым с учета уполномоченным банком на конец отчетного периода," & vbCrLf &
              "снятым с учета уполномоченным банком в отчетном периоде, а также ВБК по контрактам," & vbCrLf &
              "снятым с учета в периоды, предшествующие отчетному, в которых уполномоченным банком в отчетном периоде" & vbCrLf &
              "были скорректированы либо дополнены данные о платежах и (или) подтверждающих документах"
        Else
            Me.Text = "Подготовка информации ВБК (кредитные договора) для передачи в ЦБ России"
            lbInformation.Text = "Будут сформированы ВБК (за исключением ВБК, направленных ранее в соответствии со строкой 141)" & vbCrLf &
            "по кредитным договорам, не снятым с учета уполномоченным банком на конец отчетного периода," & vbCrLf &
            "снятым с учета уполномоченным банком в отчетном периоде, а также ВБК по кредитным договорам," & vbCrLf &
            "снятым с учета в периоды, предшествующие отчетному, в которых уполномоченным банком в отчетном периоде" & vbCrLf &
            "были скорректированы либо дополнены данные о платежах и (или) подтверждающих документах"

        End If
        ' The default output folder is the configured central bank path with trailing backslashes
        ' and spaces removed, so later code can append a backslash and a name.
        tbFilePath.Text = Common.gPathCentralBank.TrimEnd(CChar("\"), CChar(" "))

        ' Wires Enter key navigation onto every focusable non-button control, recursively through
        ' containers.
        AddHandlerKeyDown(Me)
        SetLabelsBold(Me)
        ' Audit users can open the form and preview, but the report button that writes files and
        ' logs is disabled for them.
        If BCCAS.Current.User.IsAUDIT Then
            Me.btnReport.Enabled = False
        End If

        ' Runs last, so a duplicate finding disables the report button after the audit rule has
        ' already been applied.
        CheckUKDouble()
    End Sub

    ''' <summary>
    ''' Asks for active records sharing the same number for this type; any rows mean reporting is
    ''' blocked, the rows are exported to Excel and the report button is disabled.
    ''' </summary>
    Private Sub CheckUKDouble()
        Dim dt As DataTable = PS_SELECT_DOUBLE(_VBK_Type.ToString)

        ' A Nothing result is treated the same as no duplicates, so reporting stays enabled.
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            Message.Information("Внимание!" & vbCrLf & vbCrLf &
                                "В базе данных валютного контроля обнаружены действующие УК с одинаковыми номерами." & vbCrLf &
                                "Формирование отчётности недоступно.", "Сформирован файл MS Excel с информацией о таких УК. Скорректируйте информацию и повторите формирование отчётности.", Me.Text)

            PS_DOUBLE_TO_EXCEL(dt)
            btnReport.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Deletes the send log entries for this bank, type and period, using the same report type
    ''' constant as WriteLog so the pair addresses the same entries.
    ''' </summary>
    Private Function ClearLog(ByVal _year As Integer, ByVal _month As Integer, ByVal _period As Integer) As Boolean
        Dim cmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SEND_LOG_VBK_4212U_DELETE", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@REPORT_TYPE", 2)
            .AddWithValue("@VBK_TYPE", _VBK_Type)
            .AddWithValue("@YEAR", _year)
            .AddWithValue("@MONTH", _month)
            .AddWithValue("@DEKADE", _period)
        End With
        Dim resExec As Security.ExecuteInfo = Security.Sql.ExecuteCommand(cmd)
        ' Both an execution failure and a non-zero procedure return value count as failure; the
        ' user is shown the error and False is returned.
        If resExec.Status <> Security.ExecuteCommandStatus.Success Or resExec.ReturnValue <> 0 Then
            Message.Error("Ошибка при удалении информации из журнала.", resExec.Error, "")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Inserts one send log entry for a record and resident in the given period under the current
    ''' user, and returns False after showing a message on failure.
    ''' </summary>
    Private Function WriteLog(ByVal _year As Integer, ByVal _month As Integer, ByVal _period As Integer, ByVal _resident_id As Integer, ByVal _ps_id As Integer) As Boolean
        Dim cmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SEND_LOG_VBK_4212U_INSERT", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@REPORT_TYPE", 2)
            .AddWithValue("@VBK_TYPE", _VBK_Type)
            .AddWithValue("@YEAR", _year)
            .AddWithValue("@MONTH", _month)
            .AddWithValue("@DEKADE", _period)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PS_ID", _ps_id)
            .AddWithValue("@UID", Current.User.UID)
            ' The procedure reports its own failure text through this output parameter, which
            ' holds up to 1000 characters and is shown only when the return value is non-zero.
            .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
        End With
        Dim resExec As Security.ExecuteInfo = Security.Sql.ExecuteCommand(cmd)
        ' An execution failure shows the execution error, while a successful execution with a
        ' non-zero return value shows the procedure's own message from the output parameter.
        If resExec.Status <> Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при добавлении информации в журнал.", resExec.Error, "")
            Return False
        ElseIf resExec.ReturnValue <> 0 Then
            Message.Error("Ошибка при добавлении информации в журнал.", cmd.Parameters("@ERR_MSG").Value.ToString, Me.Text)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Reads the list of records to report for the period from one of two stored procedures, chosen
    ''' by the preview flag, with the same parameters for both.
    ''' </summary>
    Private Function ReadPSForReport(ByVal _year As Integer, ByVal _month As Integer, ByVal _period As Integer, Optional ByVal _preview As Boolean = False) As DataTable
        Dim cmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand(If(Not _preview, "dbo.VBK_LIST_TO_CB_S8A", "dbo.VBK_LIST_TO_CB_S8A_PREVIEW"), CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@YEAR", _year)
            .AddWithValue("@MONTH", _month)
            .AddWithValue("@DEKADE", _period)
            .AddWithValue("@VBK_TYPE", _VBK_Type)
        End With

        ' Returns Nothing after showing an error when the query fails, so callers can tell a
        ' failure apart from an empty table.
        Dim resExec As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd)
        If resExec.Status = Security.ExecuteCommandStatus.Success Then
            Return resExec.DT
        End If
        Message.Error("Ошибка чтения информации списка УК для формирования ВБК.", resExec.Error, "")
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes the preview list to a new, unsaved Excel workbook: a title and period in rows 1 and
    ''' 2, column headers in row 4, and one row per record from row 5 with a running number, the
    ''' record number and a reason text.
    ''' </summary>
    Private Sub ListUKPreviewToExcel(ByVal table As DataTable)
        Dim i As Integer
        Dim N As Integer = table.Rows.Count
        Dim ZS As String = ""

        Dim x As Object
        Try
            ' Excel is created late bound, so when no Excel is registered the user is told and
            ' nothing is written.
            x = CreateObject("Excel.Application")
        Catch ex As Exception
            x = Nothing
            Message.Information("На Вашем компьютере не установлен Microsoft Excel.", Me.Text)
            Exit Sub
        End Try

        Dim MaxCellRows As Integer = N
        Try
            ' A version of 12 or higher selects the xlsx extension, and a failure to read or parse
            ' the version selects xls; a lower version parsed without error leaves the extension
            ' as it was.
            If StrToDouble(x.Version.Trim) >= 12 Then
                VK.ExcelExt = "xlsx"
            End If
        Catch excExcel As Exception
            VK.ExcelExt = "xls"
        End Try
        ' The xls format holds 65,536 rows, so a larger list is refused with a message instead of
        ' being truncated.
        If VK.ExcelExt = "xls" AndAlso MaxCellRows > 65536 Then
            Message.Information("Количество строк, возвращенных запросом, превышает 65 536." & vbCrLf &
                                "MS Excel имеет ограничение - не более 65 536 строк.",
                                "Укажите дополнительные условия для уменьшения количества строк, возвращаемых запросом.",
                                Me.Text)
            Exit Sub
        End If

        Dim cuFor As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Dim dtFor As Globalization.DateTimeFormatInfo = Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat
        Dim nmFor As Globalization.NumberFormatInfo = Threading.Thread.CurrentThread.CurrentCulture.NumberFormat
        ' Excel calls run under en-US culture, with the user's date and number formats copied in.
        ' The thread's own culture is put back once the workbook is shown.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat = dtFor
        Threading.Thread.CurrentThread.CurrentCulture.NumberFormat = nmFor

        Dim ws = x.Workbooks.Add.Worksheets(1)
        Dim ColCount As Integer = 3
        ' All values are collected in one array first and written to the sheet with a single range
        ' assignment, which avoids one late-bound call per cell.
        Dim allCells(N, ColCount) As Object
        For i = 0 To N - 1
            Dim j As Integer = 0
            allCells(i, j) = (i + 1).ToString

            j += 1
            allCells(i, j) = table.Rows(i).Item("N_PS").ToString

            j += 1
            ' Status 1 marks a record still on register, status 2 one removed in the period, and
            ' status 3 one removed earlier; for status 3 the null checks on the two correction
            ' columns choose between payment changes, document changes or both.
            Select Case table.Rows(i).Item("STATUS").ToString
                Case "1"
                    ZS = "Состоящий на учете УК"
                Case "2"
                    ZS = "Снятый с учета в отчётном периоде УК не по основаниям 6.1.1 / 6.1.3"
                Case "3"
                    If Not IsDBNull(table.Rows(i).Item("KOR_OPLATA")) And IsDBNull(table.Rows(i).Item("KOR_PD")) Then
                        ZS = "Снятый с учета ранее УК, в информацию платежей которого в отчетном периоде внесены изменения"
                    End If
                    If IsDBNull(table.Rows(i).Item("KOR_OPLATA")) And Not IsDBNull(table.Rows(i).Item("KOR_PD")) Then
                        ZS = "Снятый с учета ранее УК, в информацию ПД которого в отчетном периоде внесены изменения"
                    End If
                    If Not IsDBNull(table.Rows(i).Item("KOR_OPLATA")) And Not IsDBNull(table.Rows(i).Item("KOR_PD")) Then
                        ZS = "Снятый с учета ранее УК, в информацию платежей и ПД которого в отчетном периоде внесены изменения"
                    End If
            End Select
            allCells(i, j) = ZS
        Next

        ' Data starts on row 5, which leaves rows 1 and 2 for the title and period and row 4 for
        ' the headers that are written at row Srow minus one.
        Dim Srow As Integer = 5
        Dim Scol = "A"
        Dim Scolend As String
        ' Every data column is set to text format before the values go in, so record numbers are
        ' kept as text instead of being converted by Excel.
        With ws.Range(Scol & Srow.ToString, Scol & (N + Srow).ToString)
            .HorizontalAlignment = -4108
            .VerticalAlignment = -4160
            .NumberFormat = "@"
        End With
        Scol = "B"
        Scolend = Scol
        With ws.Range(Scol & Srow.ToString, Scol & (N + Srow).ToString)
            .HorizontalAlignment = -4108
            .VerticalAlignment = -4160
            .NumberFormat = "@"
        End With
        Scol = "C"
        Scolend = Scol
        With ws.Range(Scol & Srow.ToString, Scol & (N + Srow).ToString)
            .HorizontalAlignment = -4131
            .VerticalAlignment = -4160
            .NumberFormat = "@"
        End With
        ' Resize takes exactly N rows by three columns from the array starting at A5, so for 10
        ' records the block A5:C14 is filled.
        ws.Range("A" & Srow.ToString).Resize(N, ColCount).Value = allCells

        ws.Rows(1).Cells(1).Value = "Список УК для формирования ВБК для передачи в ЦБ РФ (строка 13 Приложения 2 к 6406-У)"
        ws.Rows(1).Cells(1).NumberFormat = "@"
        ws.Rows(1).Cells(1).Font.Bold = True
        ' The period line repeats the selected month, year and period texts exactly as shown in
        ' the combo boxes.
        ws.Rows(2).Cells(1).Value = "Отчётный период: " & cmbMonth.Text.Trim & " " & cmbYear.Text.Trim & " (" & cmbPeriod.Text & ")"
        ws.Rows(2).Cells(1).NumberFormat = "@"
        ws.Rows(2).Cells(1).Font.Bold = True

        Dim col As Integer
        col = 1
        ws.Rows(Srow - 1).Cells(col).Value = "№"
        ws.Rows(Srow - 1).Cells(col).NumberFormat = "@"
        ws.Rows(Srow - 1).Cells(col).HorizontalAlignment = 3
        ws.Rows(Srow - 1).Cells(col).Font.Bold = True

        col += 1
        ws.Rows(Srow - 1).Cells(col).Value = "Номер УК"
        ws.Rows(Srow - 1).Cells(col).NumberFormat = "@"
        ws.Rows(Srow - 1).Cells(col).HorizontalAlignment = 3
        ws.Rows(Srow - 1).Cells(col).Font.Bold = True

        col += 1
        ws.Rows(Srow - 1).Cells(col).Value = "Причина передачи"
        ws.Rows(Srow - 1).Cells(col).NumberFormat = "@"
        ws.Rows(Srow - 1).Cells(col).HorizontalAlignment = 3
        ws.Rows(Srow - 1).Cells(col).Font.Bold = True

        Dim Ecol As String = Scolend
        ' The borders cover the header row and all data rows, from A4 down to column C at row N
        ' plus 4, with each edge and inner line drawn the same way.
        With ws.Range("A" & (Srow - 1).ToString, Ecol & (N + Srow - 1).ToString).Borders(7)
            .LineStyle = 1
            .ColorIndex = -4105
            .Weight = 2
        End With
        With ws.Range("A" & (Srow - 1).ToString, Ecol & (N + Srow - 1).ToString).Borders(8)
            .LineStyle = 1
            .ColorIndex = -4105
            .Weight = 2
        End With
        With ws.Range("A" & (Srow - 1).ToString, Ecol & (N + Srow - 1).ToString).Borders(9)
            .LineStyle = 1
            .ColorIndex = -4105
            .Weight = 2
        End With
        With ws.Range("A" & (Srow - 1).ToString, Ecol & (N + Srow - 1).ToString).Borders(10)
            .LineStyle = 1
            .ColorIndex = -4105
            .Weight = 2
        End With
        With ws.Range("A" & (Srow - 1).ToString, Ecol & (N + Srow - 1).ToString).Borders(11)
            .LineStyle = 1
            .ColorIndex = -4105
            .Weight = 2
        End With
        With ws.Range("A" & (Srow - 1).ToString, Ecol & (N + Srow - 1).ToString).Borders(12)
            .LineStyle = 1
            .ColorIndex = -4105
            .Weight = 2
        End With
        ws.Range("A" & (Srow - 1).ToString, Ecol & (N + Srow - 1).ToString).Columns.AutoFit()

        ' The workbook is left open and visible for the user; nothing is saved to disk here.
        x.Visible = True
        Threading.Thread.CurrentThread.CurrentCulture = cuFor
    End Sub

    ''' <summary>
    ''' Runs the preview only after the same checks as the report and a confirmation, disabling the
    ''' button while it works.
    ''' </summary>
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        If check() Then

            ' Only an explicit No cancels; any other answer to the question continues.
            If Message.Question("Формирование для просмотра списка УК, ВБК по которым рекомендованы к передаче в ЦБ РФ, может занять продолжительное время.", "Продолжить?", Me.Text, True) <> Windows.Forms.DialogResult.No Then

                btnPreview.Enabled = False
                Dim dt As DataTable
                ' The period selectors become numeric parameters: the month index plus one gives 1
                ' to 12, and the period index plus one gives 1 to 4.
                dt = ReadPSForReport(CInt(cmbYear.Text), cmbMonth.SelectedIndex + 1, cmbPeriod.SelectedIndex + 1, True)
                ' Both a failed read and an empty list end here with the button enabled again, and
                ' no Excel instance is started.
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                    Message.Information("По заданным условиям отбора данных не найдено.", Me.Text)
                    btnPreview.Enabled = True
                    Exit Sub
                End If

                ListUKPreviewToExcel(dt)

                ' Forces a collection and waits for finalizers so the late-bound Excel object
                ' references from the preview are released while the workbook stays open for the
                ' user.
                GC.Collect()
                GC.WaitForPendingFinalizers()
                btnPreview.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates the inputs before preview or report; the first problem is thrown as an exception,
    ''' caught below, shown as a warning and followed by selecting the related control.
    ''' </summary>
    Private Function check() As Boolean
        Dim ctrl As Windows.Forms.Control = Nothing
        Try
            ' The path text box is the default control to select, so the protocol folder errors
            ' also put focus there.
            ctrl = tbFilePath
            If tbFilePath.Text.Trim.Length = 0 Then
                Throw New Exception("Не указан каталог для формирования архивного файла.")
            End If

            Dim filePath As String = tbFilePath.Text.TrimEnd(CChar("\"), CChar(" "))
            ' When a subfolder is requested it is created right away, so later writes to it find
            ' it, and a creation failure becomes a validation error.
            If chkNewDirectory.Checked AndAlso tbNewDirectory.Text.Trim.Length > 0 Then
                filePath &= "\" & tbNewDirectory.Text.Trim
                If Not Directory.Exists(filePath) Then
                    Try
                        Directory.CreateDirectory(filePath)
                    Catch ex As Exception
                        Throw New Exception("Произошла ошибка при создании каталога:" & vbNewLine & filePath & " .")
                    End Try
                End If
            End If

            If gPathProtokol.Length = 0 Then
                Throw New Exception("Не указан каталог для протоколов.")
            End If
            If Not Directory.Exists(gPathProtokol) Then
                Throw New Exception("Каталог для протоколов не найден.")
            End If

            ' For 2021 the month index must be at least 3, so January to March of that year are
            ' rejected and April is the first allowed month.
            If cmbYear.Text = "2021" AndAlso cmbMonth.SelectedIndex < 3 Then
                ctrl = cmbMonth
                Throw New Exception("Отчётность в рамках строки 13 Приложения 2 к 6406-У формируется начиная с отчётного периода ""апрель 2021"".")
            End If

        Catch ex As Exception
            If Not String.IsNullOrEmpty(ex.Message) Then Message.Warning(ex.Message, Me.Text)
            If ctrl IsNot Nothing Then SelectTextInControl(ctrl)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Produces the report in stages: clear the period log, open the protocol, generate and
    ''' validate one XML file per record, summarise, add a remark file, archive with retries, copy
    ''' the archive out and optionally verify it.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReport.Click
        If Not check() Then
            Exit Sub
        End If

        ' The type picks the prefix used in both the protocol file name and the archive name.
        Dim strVBK As String = If(_VBK_Type = 0, "VBK", "KR_")

        ' FName is the base date as year, two-digit month and two-digit day; month 3, day 5 yields
        ' the year followed by "0305".
        Dim FName As String = Common.gBaseDate.Year.ToString &
            If(Common.gBaseDate.Month >= 10, Common.gBaseDate.Month.ToString, "0" & Common.gBaseDate.Month.ToString) &
            If(Common.gBaseDate.Day >= 10, Common.gBaseDate.Day.ToString, "0" & Common.gBaseDate.Day.ToString)
        Dim NProtokol As Integer = 0
        Dim iFileProtokol As Integer
        Dim iYear As Integer = CInt(cmbYear.Text)
        Dim iMonth As Integer = cmbMonth.SelectedIndex + 1
        Dim iDekade As Integer = cmbPeriod.SelectedIndex + 1
        ' The first day of the chosen period is the number before the dash, so "15 - 21 ..."
        ' yields 15.
        Dim iPeriod As Integer = CInt(cmbPeriod.Text.Substring(0, cmbPeriod.Text.IndexOf("-")).Trim)
        ' The report date is the period's last day: for a start of 22 it is the last day of the
        ' month, found as the first of the next month minus one day (the 29th in a leap-year
        ' February); otherwise it is the start day plus 6, so 8 gives the 14th.
        Dim tReportOn As String = If(iPeriod = 22, Format(DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, New Date(iYear, iMonth, 1))), "dd.MM.yyyy"), Format(New Date(iYear, iMonth, iPeriod + 6), "dd.MM.yyyy"))
        ' The record type is chosen by comparing the report date with a fixed cutoff; both sides
        ' go through FormatDateForEqual so they are compared in the same form.
        Dim UKType As constant.LowType = If(FormatDateForEqual(tReportOn) >= FormatDateForEqual("01.10.2022"), constant.LowType.Z, constant.LowType.U)

        Dim iResidentId As Integer = 0
        Dim iPsId As Integer = 0

        Dim strNumUK As String = ""
        Dim sTitleName As String = ""
        ' Clearing the period's log first means a rerun for the same period starts from an empty
        ' log that is then refilled with one entry per produced file.
        If ClearLog(iYear, iMonth, iDekade) Then
            ' Each run writes XML files into its own folder named by a new GUID, so runs do not
            ' mix files.
            Dim strPathVBK As String = CreateTemporaryDirectory(Guid.NewGuid.ToString)
            If strPathVBK.Length = 0 Then
                Exit Sub
            End If

            ' The protocol name is the protocol folder, the type prefix, FName and ".txt", so runs
            ' of the same type on the same base date produce the same protocol file name.
            Dim FNameProtokol As String = gPathProtokol.TrimEnd(CChar("\"), CChar(" ")) + "\" + strVBK + FName + ".txt"

            ' After it succeeds, iFileProtokol is the file number used by every Print, footer and
            ' line call and by FileClose.
            NProtokol = MakeProtokol(FNameProtokol, iFileProtokol)
            If NProtokol <> 0 Then
                Exit Sub
            End If
            ' If the header cannot be written, the already opened protocol is closed before
            ' leaving.
            NProtokol = MakeTitleProtokol(FNameProtokol, iFileProtokol, iYear, cmbMonth.Text, cmbPeriod.Text)
            If NProtokol <> 0 Then
                FileClose(iFileProtokol)
                Exit Sub
            End If

            Cursor.Current = Cursors.WaitCursor
            gbGauge.Text = "Индикатор состояния процесса ... Определение списка УК"
            gbGauge.Refresh()

            ' A failed read leaves without generating anything, while an empty table continues and
            ' produces an archive that holds only the remark file.
            Dim dt As DataTable = ReadPSForReport(iYear, iMonth, iDekade)
            If dt Is Nothing Then
                FileClose(iFileProtokol)
                gbGauge.Text = "Индикатор состояния процесса"
                gbGauge.Refresh()
                Cursor.Current = Cursors.Default
                Exit Sub
            End If

            progressReport.Minimum = 0
            progressReport.Maximum = dt.Rows.Count

            Dim iAll As Long = dt.Rows.Count
            Dim iError As Long = 0
            Dim iGood As Long = 0
            Dim iWarning As Long = 0

            gbGauge.Text = "Индикатор состояния процесса ... Формирование XML файлов"
            gbGauge.Refresh()

            Dim iCount As Integer = 0

            ' At most 65,000 files go into one folder; when the count of produced files reaches
            ' the current limit, a new GUID folder is created and the limit moves up by 65,000, so
            ' the 65,000th file triggers the second folder and the 130,000th the third.
            Dim iVBK_KOL As Integer = 65000
            Dim iVBK_Next As Integer = iVBK_KOL

            Dim ListVBKPathToArchive As New List(Of String)
            ' Every folder that will be archived is remembered in order, starting with the first
            ' one.
            ListVBKPathToArchive.Add(strPathVBK)

            Dim listVBK As New List(Of String)
            ' The report button stays disabled while DoEvents runs inside the loop.
            btnReport.Enabled = False
            Try
            For Each row As DataRow In dt.Rows
                iCount += 1
                ' iCount is raised before the progress value is set, so the bar reaches its
                ' maximum on the last row.
                progressReport.Value = iCount
                gbGauge.Refresh()
                ' Lets the form repaint and process input during a long run.
                System.Windows.Forms.Application.DoEvents()
                iResidentId = CInt(row("RESIDENT_ID"))
                iPsId = CInt(row("PS_ID"))
                strNumUK = row("N_PS").ToString
                ' The file name takes fixed slices of the record number at positions 0 to 7, 9 to
                ' 12, 14 to 17, 19 and 21, dropping the characters between them, and joins them
                ' with underscores together with two four-character slices of the bank
                ' registration number; the record number therefore needs at least 22 characters or
                ' Substring throws.
                sTitleName = "VBK" + strNumUK.Substring(0, 8) + "_" + strNumUK.Substring(9, 4) + "_" + strNumUK.Substring(14, 4) + "_" + strNumUK.Substring(19, 1) + "_" + strNumUK.Substring(21, 1) + "_" + Current.Bank.REGNB.Substring(0, 4) + "_" + Current.Bank.REGNB.Substring(5, 4) + ".xml"
                If _VBK_Type = 0 Then
                    ' Report dates on or after the later cutoff use the newer generators with no
                    ' record type; earlier dates use the older generators with the type chosen
                    ' above.
                    If FormatDateForEqual(tReportOn) >= FormatDateForEqual("01.04.2024") Then
                        NProtokol = Make_XML_VBK_KONTRAKT_181I_6663U(strNumUK, iResidentId, iPsId, strPathVBK, sTitleName, Date.Now, constant.LowType.None, tReportOn, 0)
                    Else
                        NProtokol = Make_XML_VBK_KONTRAKT_181I(strNumUK, iResidentId, iPsId, strPathVBK, sTitleName, Date.Now, UKType, tReportOn, 0)
                    End If
                Else
                    If FormatDateForEqual(tReportOn) >= FormatDateForEqual("01.04.2024") Then
                        NProtokol = Make_XML_VBK_KREDIT_181I_6663U(strNumUK, iResidentId, iPsId, strPathVBK, sTitleName, Date.Now, constant.LowType.None, tReportOn)
                    Else
                        NProtokol = Make_XML_VBK_KREDIT_181I(strNumUK, iResidentId, iPsId, strPathVBK, sTitleName, Date.Now, UKType, tReportOn)
                    End If
                End If

                ' A zero result means the file was written; it is then listed, validated and
                ' logged, while any other value is mapped to a message below.
                If NProtokol = 0 Then
                    listVBK.Add(sTitleName)

                    ' An XSD mismatch does not remove the file: the first error goes on the
                    ' record's protocol line, each further error on its own line padded to sit
                    ' under the error column, and the file counts as one warning.
                    Dim ListErrors As List(Of String) = GetXSDValidationErrors(strPathVBK & "\" & sTitleName)
                    If ListErrors.Count = 0 Then
                        Print(iFileProtokol, iCount.ToString.PadLeft(8) & "   " & strNumUK & "   " & sTitleName & "  Соответствует" & vbNewLine)
                    Else
                        Print(iFileProtokol, iCount.ToString.PadLeft(8) & "   " & strNumUK & "   " & sTitleName & "  " & ListErrors(0) & vbNewLine)
                        For iRow As Integer = 1 To ListErrors.Count - 1
                            Print(iFileProtokol, "".PadLeft(8) & "   " & "".PadLeft(22) & "   " & "".PadLeft(39) & "  " & ListErrors(iRow) & vbNewLine)
                        Next
                        iWarning += 1
                    End If

                    ' The log entry is written for every produced file, including files with XSD
                    ' warnings.
                    WriteLog(iYear, iMonth, iDekade, iResidentId, iPsId)

                    ' The split check runs after the current file is written, so the new folder
                    ' receives only the following files.
                    If listVBK.Count = iVBK_Next Then
                        strPathVBK = CreateTemporaryDirectory(Guid.NewGuid.ToString)
                        ListVBKPathToArchive.Add(strPathVBK)
                        iVBK_Next += iVBK_KOL
                    End If
                Else
                    Dim strErr As String = ""

                    ' Each known negative code maps to a fixed text, and from -600 to -1000 the
                    ' text depends on the type; any unknown code is reported with its value.
                    Select Case NProtokol

                        Case -8
                            strErr = "Ошибка закрытия файла"
                        Case -4
                            strErr = "Ошибка создания и открытия файла"
                        Case -10
                            strErr = "Ошибка формирования файла"

                        Case -100
                            strErr = "Информация о резиденте не найдена"
                        Case -110
                            strErr = "Ошибка чтения информации о резиденте"

                        Case -200
                            strErr = "Информация об иностранном контрагенте не найдена"
                        Case -210
                            strErr = "Ошибка чтения информации об иностранном контрагенте"

                        Case -300
                            strErr = "Информация о контракте не найдена"
                        Case -310
                            strErr = "Информация о наименовании валюты контракта не найдена"
                        Case -320
                            strErr = "Ошибка чтения информации о контракте"
                        Case -330
                            strErr = "Ошибка чтения информации о валюте контракта"

                        Case -400
                            strErr = "Cведения об оформлении, о переводе и снятии с учёта УК не найдены"
                        Case -410
                            strErr = "Ошибка чтения сведений об оформлении, о переводе и снятии с учёта УК"

                        Case -500
                            strErr = "Ошибка чтения сведений о внесении изменений в Раздел 1 ВБК"
                        Case -600
                            strErr = If(_VBK_Type = 1, "Ошибка чтения сведений о сумме и сроках привлечения (предоставления) траншей по кредитному (договору)", "Ошибка чтения сведений о платежах")
                        Case -700
                            strErr = If(_VBK_Type = 1, "Ошибка чтения описаний графика платежей по возврату основного долга и процентных платежей", "Ошибка чтения сведений о подтверждающих документах (раздел III.I)")
                        Case -701
                            strErr = "Ошибка чтения сведений о подтверждающих документах (раздел III.II)"

                        Case -800
                            strErr = If(_VBK_Type = 1, "Ошибка чтения информации о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе", "Ошибка чтения сведений раздела IV_I")
                        Case -900
                            strErr = If(_VBK_Type = 1, "Ошибка чтения сведений о платежах", "Ошибка чтения сведений раздела IV_II")
                        Case -1000
                            strErr = If(_VBK_Type = 1, "Ошибка чтения сведений о подтверждающих документах", "Итоговые сведения не найдены")
                        Case -1010
                            strErr = "Ошибка чтения итоговых сведений"

                        Case -2000
                            strErr = "Ошибка при проставлении номеров по порядку в ВБК для Платежей"
                        Case -3000
                            strErr = "Ошибка при проставлении номеров по порядку в ВБК для Подтверждающих документов"

                        Case -4000
                            strErr = "Информация о задолженности по основному долгу не найдена"
                        Case -4010
                            strErr = "Ошибка чтения информация о задолженности по основному долгу"

                        Case -5000
                            strErr = "Ошибка чтения сведений из подраздела V.I ВБК"
                        Case -6000
                            strErr = "Ошибка чтения сведений из подраздела V.I ВБК"

                        Case Else
                            strErr = "Необработанный код возврата: " & NProtokol.ToString
                    End Select

                    ' The numeric code is always appended, so code -300 reads as the "contract not
                    ' found" text followed by " (-300)".
                    strErr &= " (" & NProtokol.ToString & ")"

                    Print(iFileProtokol, iCount.ToString.PadLeft(8) & "   " & strNumUK & "   " & sTitleName & "  Файл не сформирован: " & strErr & vbNewLine)

                    iError += 1
                End If

            Next
            Finally
                btnReport.Enabled = True
            End Try

            progressReport.Value = 0
            gbGauge.Text = "Индикатор состояния процесса"
            gbGauge.Refresh()
            ' Good files are all files not counted as errors, so files with XSD warnings are
            ' counted among them.
            iGood = iAll - iError

            ' The footer prints good minus warnings as the error-free count, so 10 records with 2
            ' errors and 3 warnings show 5 error-free.
            NProtokol = MakeFootProtokol(FNameProtokol, iFileProtokol, iAll, iError, iGood, iWarning)

            'Состав файлов в листе не сформированных файлов
            'Дирректории на отправку в архив типовая проверка
            Dim ListVBKFileInfo As New List(Of IO.FileInfo)
            ' Counts the XML files actually present in every folder, to catch files reported as
            ' written but missing on disk.
            For Each VBKPath As String In ListVBKPathToArchive
                Dim VBKDirInfo As New DirectoryInfo(VBKPath)
                ListVBKFileInfo.AddRange(VBKDirInfo.GetFiles("*.xml", SearchOption.TopDirectoryOnly))
            Next

            ' Any error, warning or difference between files on disk and good files leads to a
            ' summary and a choice to stop or go on to archiving.
            If iError > 0 Or iWarning > 0 Or ListVBKFileInfo.Count <> iGood Then
                Dim msg As String = "При формировании xml файлов ведомостей банковского контроля было выявлено:" & vbCrLf &
                             If(ListVBKFileInfo.Count = iGood, "", vbCrLf & " - необработанных ошибок (файл ВБК отсутствует на файловой системе): " & (iGood - ListVBKFileInfo.Count).ToString & " ;") &
                             If(iError > 0, vbCrLf & " - ошибок (файл ВБК не сформирован): " & iError.ToString & " ;", "") &
                             If(iWarning > 0, vbCrLf & " - предупреждений (файл ВБК не соответствует xsd схеме): " & iWarning.ToString & " ;", "")

                If ListVBKFileInfo.Count <> iGood Then
                    Try
                        ' Lists by name the produced files not found on disk; if building that
                        ' list throws, only their count is written instead.
                        MakeLineProtokol(FNameProtokol, iFileProtokol, "Следующие xml-файлы не были сформированы на файловой системе из-за неизвестной ошибки:",
                                        vbCrLf & vbTab & String.Join(vbCrLf & vbTab, listVBK.Except(ListVBKFileInfo.Select(Function(fi) fi.Name).ToList).ToList) & vbCrLf)
                    Catch ex As Exception
                        MakeLineProtokol(FNameProtokol, iFileProtokol, "Из-за неизвестной ошибки не были сформированы на файловой системе xml-файлы в количестве:",
                                        (iGood - ListVBKFileInfo.Count).ToString & vbCrLf)
                    End Try
                End If
                ' Answering Yes stops the run: the protocol is closed and kept for the button, the
                ' period log is cleared again so no entries remain for this run, and the protocol
                ' is opened.
                If Message.Question(msg, "Прервать процесс подготовки информации и открыть протокол?" & vbCrLf & vbCrLf &
                                    "В ином случае будет продолжен процесс подготовки информации (формирование архивного файла)." & vbCrLf & vbCrLf &
                                    "Внимание! Файлы ВБК, не соответствующие xsd схеме, могут быть отклонены при приёме ЦБ России.", "Формирование xml-файлов ВБК", True) = Windows.Forms.DialogResult.Yes Then
                    FileClose(iFileProtokol)
                    sFileProtokol = FNameProtokol
                    btnProtocol.Visible = True
                    ClearLog(iYear, iMonth, iDekade)
                    Cursor.Current = Cursors.Default
                    btnProtocol_Click(Me, EventArgs.Empty)
                    Exit Sub
                End If
            End If

            ' The archive is built in a separate GUID folder; if it cannot be created the run ends
            ' with the protocol closed and the period log cleared.
            Dim strPath As String = CreateTemporaryDirectory(Guid.NewGuid.ToString)
            If strPath.Length = 0 Then
                FileClose(iFileProtokol)
                sFileProtokol = FNameProtokol
                btnProtocol.Visible = True
                ClearLog(iYear, iMonth, iDekade)
                Cursor.Current = Cursors.Default
                Exit Sub
            End If

            ' The archive name is the type prefix, registration number characters 0 to 3 and 5 to
            ' 8, an underscore and FName without its first two digits, i.e. a two-digit year,
            ' month and day.
            Dim strNameFileArc As String = strVBK & Current.Bank.REGNB.Substring(0, 4) + Current.Bank.REGNB.Substring(5, 4) & "_" & FName.Substring(2, 6)

            ' This path has no extension; it serves as the archive path given to the archiver and
            ' as the name prefix used to find its volume files.
            Dim struListFilesRemark As String = strPath & "\" & strNameFileArc

            gbGauge.Text = "Индикатор состояния процесса ... Архивация XML файлов"
            gbGauge.Refresh()

            ' The remark file goes into the last XML folder, and its file name is added to the
            ' expected list so the archive check looks for it too.
            Dim strFileReMark As String = CreateFileRemark4927U(strPathVBK, strNameFileArc, listVBK.Count, tbPrim.Text.Trim)
            If strFileReMark.Length > 0 Then
                listVBK.Add(Path.GetFileName(strFileReMark))
            End If

            Dim sMessage As String = ""
            ' The error-free count shown is good files minus warnings, matching the protocol
            ' footer.
            If iAll = 0 Then
                sMessage = "ВБК для передачи в ЦБ России не найдено."
            Else
                sMessage = "Всего обработано ВБК : " & iAll.ToString & vbCrLf & _
                    "Из них: " & vbCrLf & _
                    "- без ошибок : " & (iGood - iWarning).ToString & vbCrLf & _
                    "- c ошибками : " & iError.ToString & vbCrLf & _
                    "- c предупреждениями : " & iWarning.ToString
            End If
            Dim ListFilesInHostArchive As New List(Of String)
            ' The final target is the chosen folder plus the optional subfolder; if it cannot be
            ' created, output falls back to the configured central bank folder and the text box is
            ' updated to show that.
            Dim HostArchive As String = tbFilePath.Text.TrimEnd(CChar("\"), CChar(" ")) & If(chkNewDirectory.Checked, "\" & tbNewDirectory.Text.TrimEnd(CChar("\"), CChar(" ")), "")
            If Not Directory.Exists(HostArchive) Then
                Try
                    Directory.CreateDirectory(HostArchive)
                Catch ex As Exception
                    HostArchive = gPathCentralBank
                    tbFilePath.Text = gPathCentralBank
                End Try
            End If

            Dim StartArchiving As Boolean = False, VolumeCount As Integer = 0
            ' Archiving is attempted up to four times, and between attempts the user decides
            ' whether to retry.
            While Not StartArchiving AndAlso VolumeCount < 4
                VolumeCount += 1
                ListFilesInHostArchive.Clear()
                Dim listNameArchFile As New List(Of String)
                For iArch As Integer = 0 To ListVBKPathToArchive.Count - 1
                    ' Each XML folder is added to the same archive in order; a size of 0 is passed
                    ' for a single archive, otherwise the part size times 1000, and the last
                    ' argument is True only for the first folder.
                    StartArchiving = AddFolderToArjArchive(struListFilesRemark, ListVBKPathToArchive(iArch), If(chkOneArchive.Checked, 0, numPartMb.Value * 1000), "", 0, listNameArchFile, 0L, iArch = 0)
                    ListFilesInHostArchive.AddRange(listNameArchFile)
                    If Not StartArchiving Then
                        ' After a failed pass, every temporary file whose name starts with the
                        ' archive base name and a dot is deleted so the next attempt starts clean;
                        ' a deletion failure ends the retry loop with archiving marked as failed.
                        For Each item As String In IO.Directory.GetFiles(IO.Path.GetDirectoryName(struListFilesRemark)).Where(Function(fn) Path.GetFileName(fn).StartsWith(Path.GetFileNameWithoutExtension(struListFilesRemark) & ".", StringComparison.OrdinalIgnoreCase))
                            Try
                                File.Delete(item)
                            Catch ex As Exception
                                If Path.GetExtension(item).ToLower = ".arj" Then
                                    Message.Error("Ошибка при удалении ранее сформированного архивного файла" & vbCrLf & struListFilesRemark & ".", "Архивный файл не сформирован.", ex, "Создание архивного файла")
                                Else
                                    Message.Error("Ошибка при удалении ранее сформированного архивного файла" & vbCrLf & struListFilesRemark & vbCrLf & "том" & vbCrLf & Path.GetFileName(item) & ".", "Архивный файл не сформирован.", ex, "Создание архивного файла")
                                End If
                                Exit While
                            End Try
                        Next
                        Exit For
                    End If
                Next

                If Not StartArchiving Then
                    If Message.Question("Произошла ошибка при архивации информации.", "Повторить попытку формирования архива?", Me.Text, True) = Windows.Forms.DialogResult.No Then
                        Exit While
                    End If
                End If
            End While

            If StartArchiving Then
                ' When the archiver returned no file names, DefCountVolumes is asked to find the
                ' volumes from the archive path instead.
                Dim strLastVolume As String = If(ListFilesInHostArchive.Count > 0, ListFilesInHostArchive(ListFilesInHostArchive.Count - 1), "")
                If ListFilesInHostArchive.Count = 0 Then
                    Dim FilesSize As Long = 0
                    DefCountVolumes(struListFilesRemark, FilesSize, strLastVolume, ListFilesInHostArchive)
                End If
                If ListFilesInHostArchive.Count > 0 Then
                    ' Every file that starts with the archive base name and a dot is copied,
                    ' overwriting, into the target folder; a copy failure marks archiving as
                    ' failed and falls into the fallback below.
                    For Each item As String In IO.Directory.GetFiles(IO.Path.GetDirectoryName(struListFilesRemark)).Where(Function(fn) Path.GetFileName(fn).StartsWith(Path.GetFileNameWithoutExtension(struListFilesRemark) & ".", StringComparison.OrdinalIgnoreCase))
                        Try
                            File.Copy(item, HostArchive & "\" & Path.GetFileName(item), True)
                        Catch ex As Exception
                            Message.Error("Ошибка при копировании из временного каталога сформированного архивного файла" & vbCrLf & item & " .", "Архивный файл не сформирован.", ex, "Создание архивного файла")
                            StartArchiving = False
                            Exit For
                        End Try
                    Next
                    If StartArchiving Then
                        NProtokol = MakeLineProtokol(FNameProtokol, iFileProtokol, "В каталоге " & HostArchive & " " & IIf(ListFilesInHostArchive.Count > 1,
                            "сформированы архивные файлы:", "сформирован архивный файл:"),
                            vbCrLf & vbTab & String.Join(vbCrLf & vbTab, ListFilesInHostArchive.Select(Function(v) Path.GetFileName(v)).ToList))
                        ' Verification is optional and opens the produced volumes to compare their
                        ' contents with the expected list.
                        If chkChekingArchive.Checked Then
                            CheckArchive(ListFilesInHostArchive, listVBK, FNameProtokol, iFileProtokol)
                        End If
                        ' The final message reports the XML count only when there were records; an
                        ' empty run reports an archive holding just the remark file.
                        If iAll = 0 Then
                            sMessage = sMessage & vbCrLf & vbCrLf & "Сформирован архив " & HostArchive & "\" & strNameFileArc & ".arj" & vbCrLf & vbCrLf & "В архив включен текстовый файл комментариев."
                        Else
                            sMessage = sMessage & vbCrLf & vbCrLf & "В архив " & HostArchive & "\" & strNameFileArc & ".arj" & vbCrLf & "включено ВБК : " & iGood.ToString & vbCrLf & vbCrLf & "В архив включен текстовый файл комментариев."
                        End If
                    End If
                Else
                    sMessage &= vbCrLf & "Архив не найден на файловой системе."
                End If
            End If
            ' When archiving fails, the XML folders are copied into a folder named after the
            ' archive inside the target folder, as numbered subfolders when there are several, and
            ' the message gives an archiver command line; errors in this fallback are ignored.
            If Not StartArchiving Then
                sMessage &= vbCrLf & vbCrLf & "Архив с ВБК не сформирован из-за ошибки."
                Try
                    If Directory.Exists(HostArchive & "\" & strNameFileArc) Then Directory.Delete(HostArchive & "\" & strNameFileArc, True)
                    If ListVBKPathToArchive.Count > 1 Then
                        Directory.CreateDirectory(HostArchive & "\" & strNameFileArc)
                        For i As Integer = 0 To ListVBKPathToArchive.Count - 1
                            FileIO.FileSystem.CopyDirectory(ListVBKPathToArchive(i), HostArchive & "\" & strNameFileArc & "\" & i.ToString, True)
                        Next
                    Else
                        FileIO.FileSystem.CopyDirectory(ListVBKPathToArchive(0), HostArchive & "\" & strNameFileArc, True)
                    End If
                    ' The command is only added to the message as text for manual use; it is not
                    ' run here.
                    Dim CommandLine As String = "ARJ32.EXE"
                    If chkOneArchive.Checked Then
                        CommandLine &= String.Format(" a -e -i -y ""{0}"" ""{1}""", HostArchive & "\" & strNameFileArc, HostArchive & "\" & If(ListVBKPathToArchive.Count > 1, strNameFileArc & "\[номер подпапки от 0 до " &
                                    (ListVBKPathToArchive.Count - 1).ToString & "]", strNameFileArc))
                    Else
                        ' For split archives the command uses the same part size as the automatic
                        ' attempt, the chosen value times 1000 with a kilobyte suffix.
                        CommandLine &= String.Format(" a -e -i -y -v{0}k ""{1}"" ""{2}""", numPartMb.Value * 1000, HostArchive & "\" & strNameFileArc, HostArchive & "\" & If(ListVBKPathToArchive.Count > 1, strNameFileArc & "\[номер подпапки от 0 до " &
                                            (ListVBKPathToArchive.Count - 1).ToString & "]", strNameFileArc))
                    End If
                    sMessage &= vbCrLf & vbCrLf & "Внимание! Ошибка произошла на этапе архивации информации." & vbCrLf &
                                "Сформированные файлы ВБК скопированы в каталог:" & vbCrLf &
                                HostArchive & "\" & Path.GetFileNameWithoutExtension(struListFilesRemark) & vbCrLf & vbCrLf &
                                "ИТ-специалисты Банка могут самостоятельно сформировать архив с ВБК для передачи в Банк России, используя " &
                                If(ListVBKPathToArchive.Count > 1, "последовательно следующие команды", "следующую команду") & " командной строки:" &
                                vbCrLf & CommandLine
                Catch ex As Exception

                End Try

            End If

            ' The protocol is closed and remembered only here at the end, so the protocol button
            ' opens the complete file.
            FileClose(iFileProtokol)
            sFileProtokol = FNameProtokol
            btnProtocol.Visible = True

            gbGauge.Text = "Индикатор состояния процесса"
            gbGauge.Refresh()

            Cursor.Current = Cursors.Default

            Message.Information(sMessage, "")
        End If
    End Sub

    ''' <summary>
    ''' Writes the protocol heading, file name, selection time, period and the table header whose
    ''' column widths match the per-record lines; it returns -16 after showing an error if writing
    ''' fails, otherwise 0.
    ''' </summary>
    Private Function MakeTitleProtokol(ByVal strNameFileProtokol As String, ByVal intNFileProtokol As Integer,
                                      ByVal _year As Integer, ByVal _smonth As String, ByVal _period As String) As Integer
        Try
            Print(intNFileProtokol, "===========================================================================================================================" & vbCrLf)
            Print(intNFileProtokol, "                    Протокол подготовки информации                          " & vbCrLf)
            If _VBK_Type = 0 Then
                Print(intNFileProtokol, "             Ведомостей банковского контроля (контракты)                    " & vbCrLf)
            Else
                Print(intNFileProtokol, "        Ведомостей банковского контроля (кредитные договоры)                " & vbCrLf)
            End If
            Print(intNFileProtokol, "                       для передачи в ЦБ России                             " & vbCrLf)
            Print(intNFileProtokol, "===========================================================================================================================" & vbCrLf)
            Print(intNFileProtokol, " " & vbCrLf)
            Print(intNFileProtokol, "Файл протокола                : " & strNameFileProtokol & vbCrLf)
            Print(intNFileProtokol, "Дата и время отбора информации: " & Format(Date.Now, "dd.MM.yyyy HH:mm:ss") & vbCrLf)
            Print(intNFileProtokol, "Отчетный период               : " & _smonth & " " & _year.ToString & " г. (" & _period & ")" & vbCrLf)
            Print(intNFileProtokol, " " & vbCrLf)
            Print(intNFileProtokol, "===========================================================================================================================" & vbCrLf)
            Print(intNFileProtokol, "I Номер  I        Номер УК        I             Имя XML Файла              I Ошибки формирования / Соответствие XSD схеме I" & vbCrLf)
            Print(intNFileProtokol, "===========================================================================================================================" & vbCrLf)
        Catch ex As Exception
            Message.Error("Ошибка записи в файл протокола " & strNameFileProtokol & " .", ex, "")
            Return -16
        End Try

        Return 0
    End Function

    ''' <summary>
    ''' Writes the closing totals to the protocol, printing the error-free count as good minus
    ''' warnings; it returns -16 on a write error and 0 otherwise.
    ''' </summary>
    Public Function MakeFootProtokol(ByVal strNameFileProtokol As String, ByVal intNFileProtokol As Integer,
                                     ByVal lngCountAll As Long, ByVal lngCountError As Long, ByVal lngCountNoError As Long, ByVal lngCountWarning As Long) As Integer
        Try
            Print(intNFileProtokol, "===========================================================================================================================" & vbCrLf)
            Print(intNFileProtokol, " " & vbCrLf)
            Print(intNFileProtokol, "Всего обработано документов: " & lngCountAll & vbCrLf)
            Print(intNFileProtokol, "Из них: " & vbCrLf)
            Print(intNFileProtokol, "- без ошибок               : " & (lngCountNoError - lngCountWarning) & vbCrLf)
            Print(intNFileProtokol, "- c ошибками               : " & lngCountError & vbCrLf)
            Print(intNFileProtokol, "- c предупреждениями       : " & lngCountWarning & vbCrLf)
            Print(intNFileProtokol, " " & vbCrLf)
        Catch ex As Exception
            Message.Error("Ошибка записи в файл протокола " & strNameFileProtokol & " .", ex, "")
            Return -16
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Writes a text remark file named "re_" plus the archive base name into the XML folder with
    ''' bank details, file and volume counts, total size, date, system and note, then hands it to
    ''' AddFileReMark and returns that result.
    ''' </summary>
    Private Function Make_FileReMark(ByVal pathVBK As String, ByVal sArcFileName As String, ByVal lngCountNoError As Long, ByVal lCountVol As Long) As Integer

        Dim iRet As Integer = 0

        Dim sFile As String
        Dim iFile As Integer

        Dim FilesSize As Long = 0
        ' The total size is measured before any earlier remark file is deleted and before the new
        ' one is written.
        FilesSize = DefFilesSizeInDir(pathVBK)

        sFile = pathVBK + "\" + "re_" + Path.GetFileNameWithoutExtension(sArcFileName) + ".txt"

        ' An existing remark file is removed first because the file is opened for output below; a
        ' failure to delete or open returns -16.
        If File.Exists(sFile) Then
            Try
                Kill(sFile)
            Catch ex As Exception
                Message.Error("Ошибка при удалении файла ремарки " & sFile, ex, "")
                Return -16
            End Try
        End If

        ' FreeFile gives an unused file number, which is closed once the lines are written.
        iFile = FreeFile()
        Try
            FileOpen(iFile, sFile, OpenMode.Output)
        Catch ex As Exception
            Message.Error("Ошибка создания файла ремарки " & sFile, ex, "")
            Return -16
        End Try
        Print(iFile, "БАНК :" & Current.Bank.FullName & vbCrLf)
        Print(iFile, "Адрес:" & Current.Bank.LegalAddress & vbCrLf)
        Print(iFile, "Рег.N:" & Current.Bank.REGNB & vbCrLf)
        Print(iFile, "ОГРН :" & Current.Bank.OGRN & vbCrLf)
        Print(iFile, "Архив:" & Path.GetFileNameWithoutExtension(sArcFileName) + ".arj" & vbCrLf)
        Print(iFile, "Вcего файлов в архиве:" & lngCountNoError.ToString & vbCrLf)
        Print(iFile, "Количество томов в архиве:" & lCountVol.ToString & vbCrLf)
        Print(iFile, "Общий объем:" & FilesSize.ToString & vbCrLf)
        Print(iFile, "Дата создания:" & Format(gBaseDate, "dd.MM.yyyy") & vbCrLf)
        Print(iFile, "ОС   :" & Environment.OSVersion.ToString & vbCrLf)
        Print(iFile, "CPU  :" & Environment.GetEnvironmentVariable("PROCESSOR_IDENTIFIER") & vbCrLf)
        Print(iFile, "ПО   :" & Current.ProductName & vbCrLf)
        Print(iFile, "СУБД :" & "MS SQL Server " & Current.Sql.ServerVersion.ToString & vbCrLf)
        Print(iFile, "Примечание:" & tbPrim.Text.Trim & vbCrLf)

        FileClose(iFile)

        iRet = AddFileReMark(sFile, sArcFileName)

        Return iRet

    End Function

    ''' <summary>
    ''' Opens the run's protocol in Notepad without taking focus, or tells the user that no protocol
    ''' exists yet or that the file is gone.
    ''' </summary>
    Private Sub btnProtocol_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnProtocol.Click
        If sFileProtokol.Length = 0 Then
            Message.Information("Файл протокола будет сформирован после формирования ВБК.", "", Me.Text)
            Exit Sub
        End If

        Try
            If File.Exists(sFileProtokol) Then
                Shell("notepad.exe """ & sFileProtokol & """", AppWinStyle.NormalNoFocus)
            Else
                Message.Information("Файл с протоколом " & sFileProtokol & " не найден.", Me.Text)
            End If
        Catch ex As Exception
            Message.Information("Ошибка при открытии файла " & sFileProtokol & vbNewLine & ex.ToString, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Recurses through all nested containers, attaching the Enter handler to every tab-stop
    ''' control except buttons, so buttons keep their normal Enter behaviour.
    ''' </summary>
    Private Sub AddHandlerKeyDown(ByVal parent As Control)
        For Each ctrl As Control In parent.Controls
            If ctrl.TabStop And Not TypeOf (ctrl) Is Button Then
                AddHandler ctrl.KeyDown, AddressOf Me.Control_KeyDown
            End If
            If ctrl.Controls.Count > 0 Then
                AddHandlerKeyDown(ctrl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Enter is consumed and moves focus forward in tab order with wrap-around, except that the
    ''' note box jumps back to the year box.
    ''' </summary>
    Public Sub Control_KeyDown(sender As Object, e As KeyEventArgs)
        If Not TypeOf (sender) Is Button AndAlso e.KeyCode = Keys.Enter Then
            e.Handled = True
            If sender.Equals(tbPrim) Then
                cmbYear.Focus()
            Else
                SelectNextControl(sender, True, True, True, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Part size applies only to split archives, so it is editable only when the single archive
    ''' option is off.
    ''' </summary>
    Private Sub chkOneArchive_CheckedChanged(sender As Object, e As EventArgs) Handles chkOneArchive.CheckedChanged
        numPartMb.Enabled = Not chkOneArchive.Checked
    End Sub

    ''' <summary>
    ''' Starts the folder dialog at the current path when that folder exists, and replaces the path
    ''' only on OK.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim folderDlg = New FolderBrowserDialog
        If tbFilePath.Text.Length > 0 AndAlso IO.Directory.Exists(tbFilePath.Text) Then
            folderDlg.SelectedPath = tbFilePath.Text
        End If

        If folderDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbFilePath.Text = folderDlg.SelectedPath
        End If
        folderDlg.Dispose()
    End Sub

    ''' <summary>
    ''' Enabling the subfolder proposes a name from the period when the box is empty, and disabling
    ''' it clears the name so no subfolder is used.
    ''' </summary>
    Private Sub chkNewDirectory_CheckedChanged(sender As Object, e As EventArgs) Handles chkNewDirectory.CheckedChanged
        tbNewDirectory.Enabled = chkNewDirectory.Checked
        If chkNewDirectory.Checked AndAlso tbNewDirectory.Text.Trim.Length = 0 Then
            ' The name is year, two-digit month, "_период_" and the period number; year Y, March
            ' and the second period give Y followed by "03_период_2".
            tbNewDirectory.Text = cmbYear.Text & If(cmbMonth.SelectedIndex < 9, "0", "") & (cmbMonth.SelectedIndex + 1).ToString & "_период_" & (cmbPeriod.SelectedIndex + 1).ToString
        End If
        If Not chkNewDirectory.Checked Then
            tbNewDirectory.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Keeps the proposed subfolder name in step with the year while the subfolder option is on;
    ''' this also overwrites a name typed by the user.
    ''' </summary>
    Private Sub cmbYear_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbYear.SelectedIndexChanged
        If chkNewDirectory.Checked Then
            tbNewDirectory.Text = cmbYear.Text & If(cmbMonth.SelectedIndex < 9, "0", "") & (cmbMonth.SelectedIndex + 1).ToString & "_период_" & (cmbPeriod.SelectedIndex + 1).ToString
        End If
    End Sub

    ''' <summary>
    ''' Same rebuild as for the year, triggered by a month change.
    ''' </summary>
    Private Sub cmbMonth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMonth.SelectedIndexChanged
        If chkNewDirectory.Checked Then
            tbNewDirectory.Text = cmbYear.Text & If(cmbMonth.SelectedIndex < 9, "0", "") & (cmbMonth.SelectedIndex + 1).ToString & "_период_" & (cmbPeriod.SelectedIndex + 1).ToString
        End If
    End Sub

    ''' <summary>
    ''' Same rebuild as for the year, triggered by a period change.
    ''' </summary>
    Private Sub cmbPeriod_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPeriod.SelectedIndexChanged
        If chkNewDirectory.Checked Then
            tbNewDirectory.Text = cmbYear.Text & If(cmbMonth.SelectedIndex < 9, "0", "") & (cmbMonth.SelectedIndex + 1).ToString & "_период_" & (cmbPeriod.SelectedIndex + 1).ToString
        End If
    End Sub

    ''' <summary>
    ''' Reads the file names from each archive volume, compares them with the expected list, reports
    ''' the result in a message and in the protocol, and saves the archiver's detailed listing next
    ''' to the protocol.
    ''' </summary>
    Public Sub CheckArchive(ByVal sArchiveFiles As List(Of String), ByVal listFiles As List(Of String), ByVal sProtocolFileName As String, ByVal iProtocolNFile As Integer)
        Dim FilesTotal As New List(Of String)
        Dim sCurrentFilesInArchive As New List(Of String)
        Dim tx As String = ""
        Dim tm As String = ""
        Dim ComandRow As String = ""

        For Each sArchiveFile In sArchiveFiles
            sCurrentFilesInArchive.Clear()
            ' Each volume's names are added to the total; on the first volume that cannot be read,
            ' checking stops and the comparison is replaced by a failure notice.
            If GetArchiveFileNames(sArchiveFile, sCurrentFilesInArchive, tm) Then
                FilesTotal.AddRange(sCurrentFilesInArchive)
            Else
                ComandRow = "Не удалось проверить архив на наличие файлов."
                If tm.Length > 0 Then
                    If tx.Length = 0 Then
                        tx = tm
                    Else
                        tx = tx & vbNewLine & tm
                    End If
                End If
                Exit For
            End If
            If tx.Length = 0 Then
                tx = tm
            Else
                tx = tx & vbNewLine & tm
            End If
        Next

        ' A name reported by more than one volume counts once in the comparison.
        FilesTotal = FilesTotal.Distinct.ToList

        If ComandRow.Length = 0 Then
            ' The check compares counts; when they differ it lists the expected names missing from
            ' the archive, or only their number if building that list throws.
            If listFiles.Count <> FilesTotal.Count Then
                Try
                    ComandRow = "Следующие xml-файлы не были включены в архив:" & vbCrLf & vbTab & String.Join(vbCrLf & vbTab, listFiles.Except(FilesTotal).ToList)
                Catch ex As Exception
                    ComandRow = "В архив не были включены xml-файлы в количестве: " & (listFiles.Count - FilesTotal.Count).ToString
                End Try
            Else
                ' The remark file is recognised by "re_" anywhere in a listed name.
                ComandRow = "В архив включены все файлы в количестве: " & FilesTotal.Count.ToString & If(FilesTotal.Where(Function(s) s.IndexOf("re_") > -1).Count > 0, " (включая текстовый файл комментариев)", "")
            End If
        End If

        Dim tFile = ""
        If tx.Length > 0 Then
            ' The details file sits next to the protocol, named after it with "_ARJ32.txt"
            ' appended, and is written only when the archiver produced any listing text.
            tFile = Path.GetDirectoryName(sProtocolFileName) & "\" & Path.GetFileNameWithoutExtension(sProtocolFileName) & "_ARJ32.txt"
            IO.File.WriteAllText(tFile, tx)
        End If

        Message.Information(ComandRow & If(tx.Length > 0, vbCrLf & vbCrLf & "Подробная информация о файлах, включенных в архив:" & vbCrLf & tFile, ""), Me.Text)
        ' The result line is also appended to the still open protocol, which the caller closes
        ' afterwards.
        MakeLineProtokol(sProtocolFileName, iProtocolNFile, vbCrLf & ComandRow, "")

    End Sub
End Class

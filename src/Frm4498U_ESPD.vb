' Windows Forms dialog that works on one reporting period (year, month and decade) picked in three
' combo boxes. For that period it lists rows from the database and lets the user create, link,
' view or clear an electronic copy for each row. It can then pack the chosen rows' copies into ARJ
' archives and register them. FillgridSPD reloads the grid and SetArchiveFileName fetches the next
' free file number and rebuilds the proposed archive name; both rerun whenever a period box loses
' focus. Archive creation runs Check, then MakeESPD (which fills listESPD), then MakeESPDArchive,
' which splits files into parts of about 5 MB and writes each part to the journal through
' AddHeadArchive and AddDetailsArchive.
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Data

Public Class Frm4498U_ESPD


    ''' <summary>
    ''' The optional year, month and decade are zero-based combo box indexes, not calendar values. A
    ''' year of -1, the default, means the period is derived from gBaseDate. When year is 0 or more,
    ''' all three values are applied directly as indexes, so month and decade must then be valid
    ''' indexes as well.
    ''' </summary>
    Sub New(Optional ByVal year As Int16 = -1, Optional ByVal month As Int16 = -1, Optional ByVal decade As Integer = -1)

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()
        ' Добавьте все необходимые инициализирующие действия после вызова InitializeComponent().
        If Current.User.IsAUDIT Then
            btnClearLog.Enabled = False
            btnCreateECopy.Enabled = False
            btnCreateArchive.Enabled = False
        End If
        ' Months are added in calendar order so that SelectedIndex + 1 is the month number. Every
        ' query and file name in this form depends on that.
        cmbMonth.Items.Clear()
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

        cmbYear.Items.Clear()
        ' Years run from 2018 to one year past gBaseDate's year. The default-period logic below
        ' treats 2018 as the first entry. The archive name takes characters 3–4 of the year text,
        ' so the items must stay four-digit strings.
        For j As Int16 = 2018 To CType(gBaseDate.Year + 1, Int16)
            cmbYear.Items.Add(CStr(j))
        Next

        ' Decade index 0, 1 or 2 becomes decade number 1, 2 or 3 through SelectedIndex + 1
        ' everywhere else in the form.
        cmbDecade.Items.Clear()
        cmbDecade.Items.Add("1  (1   -   10 число месяца)")
        cmbDecade.Items.Add("2  (11  -   20 число месяца)")
        cmbDecade.Items.Add("3  (21  -   последнее число месяца)")

        If year >= 0 Then
            cmbYear.SelectedIndex = year
            cmbMonth.SelectedIndex = month
            cmbDecade.SelectedIndex = decade
        Else
            ' Default period from gBaseDate, giving three days of grace after each decade ends.
            ' Days 1–3 select decade 3 of the previous month. Days 4–13 select decade 1, days
            ' 14–23 decade 2, and day 24 onward decade 3. Examples: 2 March gives February, decade
            ' 3; 12 March gives March, decade 1; 15 March gives March, decade 2.
            cmbMonth.SelectedIndex = gBaseDate.Month - 1
            cmbYear.SelectedIndex = cmbYear.FindStringExact(gBaseDate.Year.ToString)
            Select Case gBaseDate.Day
                Case Is <= 3
                    ' For January the previous month is December of the year before. That is
                    ' reachable only when the selected year is after 2018. Otherwise January,
                    ' decade 1 is kept, because the list has no earlier year.
                    If cmbMonth.SelectedIndex > 0 Then
                        cmbMonth.SelectedIndex = cmbMonth.SelectedIndex - 1
                        cmbDecade.SelectedIndex = 2
                    Else
                        If CInt(cmbYear.Text) > 2018 Then
                            cmbYear.SelectedIndex = cmbYear.SelectedIndex - 1
                            cmbMonth.SelectedIndex = 11
                            cmbDecade.SelectedIndex = 2
                        Else
                            cmbDecade.SelectedIndex = 0
                        End If
                    End If
                Case Is <= 13
                    cmbDecade.SelectedIndex = 0
                Case Is <= 23
                    cmbDecade.SelectedIndex = 1
                Case Else
                    cmbDecade.SelectedIndex = 2
            End Select
        End If
        ' The formation date starts as gBaseDate. It must be set before SetArchiveFileName runs,
        ' because that method sends the date to the numbering procedure and puts it in the name.
        tbDATE_F.Text = Format(gBaseDate, "dd.MM.yyyy")
        SetArchiveFileName()
        ' Stored folder paths are shown without trailing spaces or separators, because later code
        ' appends "\" and a name on its own.
        tbArchFolder.Text = gPathToARJ4498U_ESPD.TrimEnd(" "c, IO.Path.DirectorySeparatorChar)
        tbESPDFolder.Text = gPathToESPD4498U.TrimEnd(" "c, IO.Path.DirectorySeparatorChar)
        FillgridSPD()

    End Sub

    ''' <summary>
    ''' Reloads the grid for the current bank and period, then sets the position label and button
    ''' states from the result. It runs from the constructor, after every period change, and after
    ''' each successful link save in SaveECopyIDInViolations. Grid rows are therefore replaced many
    ''' times while the form is open.
    ''' </summary>
    Private Sub FillgridSPD()
        ' The month is sent as a two-digit string. Index 4 gives "5", which has length 1 and
        ' becomes "05"; index 10 gives "11" unchanged. The same expression appears in every method
        ' that passes the period.
        Dim tMONTH As String = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        Dim tYearPeriod As String = cmbYear.Text.Trim
        Dim tDECADE As Integer = cmbDecade.SelectedIndex + 1

        ' The stored procedure is given the bank, year, month and decade. Year and month go as
        ' strings, and the decade as its number 1–3.
        Dim tCom As SqlCommand = Current.Sql.NewSqlCommand("dbo.U4498_VIOLATIONS_SPD_SELECT", CommandType.StoredProcedure)
        With tCom.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@YEAR", tYearPeriod)
            .AddWithValue("@MONTH", tMONTH)
            .AddWithValue("@DECADE", tDECADE)
        End With

        Dim Info As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(tCom)
        ' A failed query shows an error, but the grid is still given Info.DT, and the button
        ' states below are set from whatever row count results.
        If Info.Status <> 0 Then
            Message.Error("Ошибка чтения информации списка СПД из базы данных.", Info.Error, Text)
        End If
        gridSPD.UpdateDataSource(Info.DT)
        ' View is possible only when the current row already has a linked copy, that is, a
        ' non-null GF_FILES_ID. Select is allowed for any row.
        If gridSPD.RowCount > 0 Then
            lbStatus.Text = (gridSPD.CurrentRow.Index + 1).ToString & " / " & gridSPD.RowCount.ToString()
            btnViewECopy.Enabled = Not IsDBNull(gridSPD.CurrentRow.Cells("GF_FILES_ID").Value)
            btnSelectECopy.Enabled = True
            btnCreateArchive.Enabled = Not Current.User.IsAUDIT
            btnCreateECopy.Enabled = Not Current.User.IsAUDIT
        Else
            btnViewECopy.Enabled = False
            btnSelectECopy.Enabled = False
            btnCreateArchive.Enabled = False
            btnCreateECopy.Enabled = False
        End If
    End Sub

    ' Вычислить следующий свободный порядковый номер файла
    Private Function GetNextFreeNUM_ARJ() As Int32
        ' Gets the next file number from the return value of U4498_ARHSPD_DEF_NUM_F for the period
        ' and formation date. If the call fails, a warning is shown and 1 is used, so the caller
        ' always receives a number. Because the date is part of the request, changing the
        ' formation date can change the number.
        Dim tMONTH As String = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        Dim tYearPeriod As String = cmbYear.Text.Trim
        Dim tDECADE As Integer = cmbDecade.SelectedIndex + 1
        Dim intFILE_ID As Int32

        Dim tCom As SqlCommand = Current.Sql.NewSqlCommand("dbo.U4498_ARHSPD_DEF_NUM_F", CommandType.StoredProcedure)
        With tCom.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@YEAR", tYearPeriod)
            .AddWithValue("@MONTH", tMONTH)
            .AddWithValue("@DECADE", tDECADE)
            .AddWithValue("@DATE_F", Convert.Date.FromString(tbDATE_F.Text, "dd.MM.yyyy"))
        End With

        Dim Info As Security.ExecuteInfo = Security.Sql.ExecuteCommand(tCom)
        If Info.Status = 0 Then
            intFILE_ID = Info.ReturnValue
        Else
            Message.Error("Ошибка при вычислении № п/п архивного файла за день.", Info.Error, Text)
            intFILE_ID = 1
        End If

        Return intFILE_ID
    End Function

    ''' <summary>
    ''' Rebuilds the proposed archive name and writes the fetched number into tbNUM_F. Example: year
    ''' 2024, month index 2, decade index 1, date 05.04.2024 and number 7 give
    ''' ARHSPD240302_&lt;REGNB&gt;_20240405_007.arj, with every "/" in REGNB replaced by "_".
    ''' </summary>
    Private Sub SetArchiveFileName()
        Dim tMONTH As String = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        Dim tYearPeriod As String = cmbYear.Text.Trim
        Dim tDECADE As Integer = cmbDecade.SelectedIndex + 1

        ' The decade is written as two digits by putting "0" before 1, 2 or 3. Substring(2, 2)
        ' needs a year text of at least four characters, which the year list supplies.
        Dim tMONTH_DECADE As String = tYearPeriod.Substring(2, 2) & tMONTH & "0" & tDECADE.ToString
        Dim NUM_F As String = "000"
        Dim DATE_F As String = "YYYYMMDD"

        ' Setting the text fires the tbNUM_F TextChanged filter, and the filtered value is then
        ' read back and padded to three digits.
        tbNUM_F.Text = GetNextFreeNUM_ARJ().ToString
        If tbNUM_F.Text.Trim.Length > 0 Then NUM_F = tbNUM_F.Text.Trim.PadLeft(3, "0"c)
        ' The date is rearranged into YYYYMMDD only when the box holds exactly ten characters, as
        ' in dd.MM.yyyy. Otherwise the literal placeholder text stays in the name.
        If tbDATE_F.Text.Trim.Length = 10 Then DATE_F = tbDATE_F.Text.Substring(6, 4) & tbDATE_F.Text.Substring(3, 2) & tbDATE_F.Text.Substring(0, 2)
        tbArchName.Text = "ARHSPD" & tMONTH_DECADE & "_" & Current.Bank.REGNB.Replace("/", "_") & "_" & DATE_F & "_" & NUM_F & ".arj"

    End Sub

    ''' <summary>
    ''' Same name layout as SetArchiveFileName, but it uses the caller's part number instead of
    ''' asking the database. MakeESPDArchive calls it once for each archive part. AddHeadArchive
    ''' later reads the number back as the text between the last "_" and the ".", so both must keep
    ''' that layout.
    ''' </summary>
    Private Function MakeARJFileName(ByVal intPartCur As Int32) As String
        Dim ARJFileName As String

        Dim tMONTH As String = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        Dim tYearPeriod As String = cmbYear.Text.Trim
        Dim tDECADE As Integer = cmbDecade.SelectedIndex + 1

        Dim tMONTH_DECADE As String = tYearPeriod.Substring(2, 2) & tMONTH & "0" & tDECADE.ToString
        Dim DATE_F As String = "YYYYMMDD"

        If tbDATE_F.Text.Trim.Length = 10 Then DATE_F = tbDATE_F.Text.Substring(6, 4) & tbDATE_F.Text.Substring(3, 2) & tbDATE_F.Text.Substring(0, 2)
        ' Part 12 becomes "012". Numbers above 999 keep all their digits, because PadLeft never
        ' shortens a string.
        ARJFileName = "ARHSPD" & tMONTH_DECADE & "_" & Current.Bank.REGNB.Replace("/", "_") & "_" & DATE_F & "_" & intPartCur.ToString.Trim.PadLeft(3, "0"c) & ".arj"

        Return ARJFileName
    End Function

    ''' <summary>
    ''' Every edit of the number box goes through FiltrInputNumber. That includes the programmatic
    ''' assignment in SetArchiveFileName.
    ''' </summary>
    Private Sub tbNUM_f_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNUM_F.TextChanged
        FiltrInputNumber(tbNUM_F)
    End Sub

    ''' <summary>
    ''' Leaving the date box first normalises the text and then recomputes the number and name,
    ''' because both depend on the formation date.
    ''' </summary>
    Private Sub tbDATE_F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F.LostFocus
        FormatInputDate(tbDATE_F, True)
        SetArchiveFileName()
    End Sub

    Private Sub tbDATE_F_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_F.TextChanged
        FiltrInputDate(tbDATE_F)
    End Sub

    ''' <summary>
    ''' An empty sDate from the picker means no date was chosen, so the old text is kept. The number
    ''' and name are recomputed in either case.
    ''' </summary>
    Private Sub btnMonth_DATE_F_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_F.Click
        Dim Month_DATE_F As FrmMonth
        Month_DATE_F = New FrmMonth(tbDATE_F.Text.Trim, False)
        Month_DATE_F.ShowDialog()
        tbDATE_F.Text = IIf(Month_DATE_F.sDate.Trim.Length > 0, Month_DATE_F.sDate.Trim, tbDATE_F.Text)
        SetArchiveFileName()
    End Sub

    ''' <summary>
    ''' The send date is not part of the archive name, so unlike the formation date no name rebuild
    ''' follows.
    ''' </summary>
    Private Sub tbDATE_O_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_O.LostFocus
        FormatInputDate(tbDATE_O, True)
    End Sub

    Private Sub tbDATE_O_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_O.TextChanged
        FiltrInputDate(tbDATE_O)
    End Sub

    Private Sub btnMonth_DATE_O_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_O.Click
        Dim Month_DATE_O As FrmMonth
        Month_DATE_O = New FrmMonth(tbDATE_O.Text.Trim, False)
        Month_DATE_O.ShowDialog()
        tbDATE_O.Text = IIf(Month_DATE_O.sDate.Trim.Length > 0, Month_DATE_O.sDate.Trim, tbDATE_O.Text)
    End Sub

    ''' <summary>
    ''' The chosen folder replaces the text only when the dialog returns OK. Trailing separators are
    ''' stripped, as in the constructor.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        fbd.SelectedPath = tbArchFolder.Text
        fbd.Description = "Укажите путь к каталогу с архивными файлами."
        If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then tbArchFolder.Text = fbd.SelectedPath.TrimEnd(" "c, IO.Path.DirectorySeparatorChar)
    End Sub

    ''' <summary>
    ''' Same dialog pattern as the archive folder button, applied to the folder where copies are
    ''' written.
    ''' </summary>
    Private Sub BtnFolderBrowserESPD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowserESPD.Click
        fbd.SelectedPath = tbESPDFolder.Text
        fbd.Description = "Укажите путь к каталогу для создания ЭСПД."
        If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then tbESPDFolder.Text = fbd.SelectedPath.TrimEnd(" "c, IO.Path.DirectorySeparatorChar)
    End Sub

    ''' <summary>
    ''' Validates every input before archive creation and returns False after showing the first
    ''' problem. Each check throws with its message, and ctlFocus records which control the Catch
    ''' block should highlight. The method also rebuilds listESPDDoubles and may unchoose grid rows,
    ''' so it has side effects even when it returns True.
    ''' </summary>
    Private Function Check() As Boolean
        Dim ctlFocus As Control = Nothing
        Try

            If gPathTemp.Trim.Length = 0 Then
                Throw New Exception("Неверный путь к каталогу для временных файлов." & Chr(13) & Chr(10) & Chr(13) & Chr(10) &
                                    "Зайдите в пункт главного меню" & Chr(13) & Chr(10) &
                                    "Файл -> Настройка - > Рабочие каталоги" & Chr(13) & Chr(10) &
                                    "и укажите каталог для временных файлов" & Chr(13) & Chr(10) &
                                    "(раздел ""3. Прочие каталоги для хранения и обработки информации"").")
            End If

            'Порядковый номер файла за день
            ctlFocus = tbNUM_F
            If tbNUM_F.Text.Trim.Length = 0 Then
                ctlFocus = tbNUM_F
                Throw New Exception("Отсутствует порядковый номер файла за день.")
            Else
                ' Convert.ToInt16 throws on text that is not a number or is above 32767. The Catch
                ' turns that into a warning as well, with focus on this box.
                If System.Convert.ToInt16(tbNUM_F.Text) <= 0 Then
                    Throw New Exception("Порядковый номер файла за день должен быть больше 0.")
                End If
            End If
            'Дата формирования файла
            ctlFocus = tbDATE_F
            If tbDATE_F.Text.Trim.Length = 0 Then
                Throw New Exception("Отсутствует дата формирования файла.")
            Else
                ' Both sides go through FormatDateForEqual before comparing. The formation date
                ' may equal gBaseDate but may not be later.
                If FormatDateForEqual(tbDATE_F.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                    Throw New Exception("Дата формирования файла не должна превышать текущую дату.")
                End If
            End If
            'Дата отправки филиала
            ctlFocus = tbDATE_O
            If tbDATE_O.Text.Trim.Length = 0 Then
                Throw New Exception("Отсутствует дата отправки файла.")
            Else
                ' The send date may equal the formation date but may not come before it.
                If FormatDateForEqual(tbDATE_F.Text.Trim) > FormatDateForEqual(tbDATE_O.Text.Trim) Then
                    Throw New Exception("Дата отправки файла не должна быть ранее даты формирования.")
                End If
            End If
            'Имя файла
            If tbArchName.Text.Trim.Length = 0 Then
                ctlFocus = tbArchName
                Throw New Exception("Отсутствует имя архивного файла.")
            End If
            'Проверка пути
            ctlFocus = tbArchFolder
            If tbArchFolder.Text.Trim.Length = 0 Then
                Throw New Exception("Не указан каталог с архивными файлами.")
            Else
                If Not IO.Directory.Exists(tbArchFolder.Text.Trim) Then
                    Throw New Exception("Указан некорректный путь к каталогу с архивными файлами.")
                End If
            End If

            'Проверка наименования нового каталога
            If chkNewDirectory.Checked AndAlso tbNewDirectory.Text.Trim.Length = 0 Then
                ctlFocus = tbNewDirectory
                Throw New Exception("Не указано наименование нового каталога с архивными файлами.")
            End If

            'Проверка пути для ЭСПД
            ctlFocus = tbESPDFolder
            If tbESPDFolder.Text.Trim.Length = 0 Then
                Throw New Exception("Отсутствует путь к каталогу для формирования ЭСПД.")
            Else
                If Not IO.Directory.Exists(tbESPDFolder.Text.Trim) Then
                    Throw New Exception("Указан некорректный путь к каталогу для формирования ЭСПД.")
                End If
            End If

            ' Problems with the row selection are not tied to any input box, so no control
            ' receives focus.
            ctlFocus = Nothing
            If gridSPD.ChosenRowCount = 0 Then
                Throw New Exception("Выберите документы для формирования ЭСПД и включения в архивный файл.")
            End If
            ' listESPDDoubles is rebuilt on every check. btnCreateArchive_Click reads it
            ' afterwards to offer a follow-up archive for the rows set aside here.
            listESPDDoubles.Clear()
            For Each rowChosen In gridSPD.ChosenRows
                If IsDBNull(rowChosen.Cells("GF_FILES_ID").Value) Then
                    ' Rows without a linked copy (null GF_FILES_ID) cannot be archived, because
                    ' MakeESPD reads the copy through that id.
                    Throw New Exception("Для формирования ЭСПД и включения в архивный файл могут быть выбраны документы, которым сопоставлена электронная копия.")
                End If
                ' D_PRED is required because GetESPDName puts it into the file name.
                If IsDBNull(rowChosen.Cells("D_PRED").Value) Then
                    Throw New Exception("Для формирования ЭСПД и включения в архивный файл могут быть выбраны документы, у которых указана дата СПД." & Chr(13) & Chr(10) & Chr(13) & Chr(10) &
                                        "Для ПД с отсутствующей информацией о включении в справку следует заполнить данные в разделе ""3. Информация о включении в СПД"" в форме ""Редактирование подтверждающего документа"".")
                End If
                ' Compares the row with each chosen row ahead of it in ChosenRows order, stopping
                ' when it reaches itself. The row is listed when an earlier row has the same N_PS
                ' and D_PRED but a different SPR_ID. Example: rows A and B both have N_PS "12/1"
                ' and D_PRED 01.03, with SPR_ID 5 and 6. B is listed, A is not. Rows that also
                ' share SPR_ID are not listed.
                For Each rowBefore As DataGridViewRow In gridSPD.ChosenRows
                    If rowBefore.Index = rowChosen.Index Then
                        Exit For
                    Else
                        If rowChosen.Cells("N_PS").FormattedValue.ToString = rowBefore.Cells("N_PS").FormattedValue.ToString AndAlso
                            rowChosen.Cells("D_PRED").FormattedValue = rowBefore.Cells("D_PRED").FormattedValue AndAlso
                            rowChosen.Cells("SPR_ID").FormattedValue <> rowBefore.Cells("SPR_ID").FormattedValue Then
                            listESPDDoubles.Add(rowChosen.Index)
                            Exit For
                        End If
                    End If
                Next
            Next

            ' Yes unchooses the listed rows and lets the check pass with the rest. No empties the
            ' list and fails the check, so no follow-up archive is offered afterwards.
            If listESPDDoubles.Count > 0 Then
                If Message.Question("Для включения всех файлов в архив, ЭСПД по справкам от одной даты и одному номеру УК следует включать в разные архивы.",
                                    "Снять выбор с таких документов?", Text, True) = Windows.Forms.DialogResult.Yes Then

                    For Each rowIndex In listESPDDoubles
                        gridSPD.ChooseRow(rowIndex, False)
                    Next
                Else
                    listESPDDoubles.Clear()
                    Throw New Exception("Архивный файл ЭСПД не может быть сформирован, так как для включения выбраны СПД от одной даты по одному УК.")
                End If
            End If
        Catch ex As Exception
            ' An exception with an empty message shows no warning, but the check still fails.
            If Not String.IsNullOrEmpty(ex.Message) Then
                Message.Warning(ex.Message, Text)
            End If
            If ctlFocus IsNot Nothing Then SelectTextInControl(ctlFocus)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Writes each chosen row's copy into ESPDPath under GetESPDName and records it in listESPD. An
    ''' empty result from SaveGraficFileToDisk counts as failure. The first failure stops the loop,
    ''' clears listESPD and returns False, and btnCreateArchive_Click then skips archiving.
    ''' </summary>
    Private Function MakeESPD(ByVal ESPDPath As String) As Boolean
        Dim ESPDFileName As String = ""
        lbStatus.Text = "Формирование ЭСПД ..."
        Dim intOK As Integer = 0
        Dim intErrors As Integer = 0

        prBar.Minimum = 0
        prBar.Maximum = gridSPD.ChosenRowCount
        prBar.Value = 1

        ' DoEvents lets the wait cursor and status text paint before the long loop starts.
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        Application.DoEvents()

        listESPD.Clear()
        For Each row As DataGridViewRow In gridSPD.ChosenRows
            ' ESPDInfo reads the size and times from the returned path at once, so the file must
            ' already exist there when this call returns.
            ESPDFileName = SaveGraficFileToDisk(Current.Bank.ID, CInt(row.Cells("RESIDENT_ID").FormattedValue), CInt(row.Cells("GF_FILES_ID").FormattedValue), ESPDPath, GetESPDName(row), {"PDF", "RTF", "TIF", "TIFF"})
            If ESPDFileName.Length > 0 Then
                listESPD.Add(New ESPDInfo(ESPDFileName, row))
                intOK += 1
            Else
                intErrors += 1
                Exit For
            End If
            ' Each step advances the bar by its Step value, and DoEvents keeps the form repainting
            ' during the copy loop.
            prBar.PerformStep()
            Application.DoEvents()
        Next

        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        prBar.Value = 0
        ' Restores the row-position text that the progress message replaced.
        If gridSPD.RowCount > 0 Then
            lbStatus.Text = (gridSPD.CurrentRow.Index + 1).ToString & " / " & gridSPD.RowCount.ToString()
        End If

        If intErrors > 0 Then
            listESPD.Clear()
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Packs the files in listESPDFiles into one or more ARJ archives in ArchiverPath, then
    ''' registers each archive. Files are copied into a temporary GUID folder under the system temp
    ''' path. When the next file would push the running total past 5,242,880 bytes, the files so far
    ''' are archived under the next part name into a second temporary folder, and a fresh folder is
    ''' started. Finished archives are copied to ArchiverPath and read back to list their contents
    ''' for the journal.
    ''' </summary>
    Private Function MakeESPDArchive(ByVal ArchiverPath As String, listESPDFiles As List(Of ESPDInfo)) As Boolean
        lbStatus.Text = "Формирование архивных файлов ..."
        Dim PathToARJ As String = ""
        Dim TempDirName As String = ""
        Dim TempDirPath As String = ""
        Dim TempDirNameRs As String = ""
        Dim TempDirPathRs As String = ""
        Dim NUM_F As Int32 = 1
        Dim i As Int32
        Dim j As Int32
        ' aNameFileArc is a form field used as a growing list. It starts with one empty slot, and
        ' each new name goes into the slot just before the last. Names therefore sit at indexes 0
        ' to UBound - 1, and UBound equals the number of names.
        ReDim aNameFileArc(0)
        Dim ErrFlag As Boolean = False
        Dim strArchiverPathSource As String = ArchiverPath
        Dim strMsg As String
        Dim intFILE_ID As Integer
        Dim strMsgError As String
        Dim ArchiverPathTemp As String = ""
        Dim strARJFileName As String = ""
        ' size_file and size_file_as are declared As Object, so the size sum and the limit
        ' comparison below are late-bound.
        Dim size_file As Object = 0
        Dim size_file_as As Object = 0
        Dim flgOpen As Boolean = False
        Dim intCheck As Integer = 0
        Dim strGRIT_VERSION As String = ""

        MakeESPDArchive = False
        ' ARJ32.EXE must be present in the application folder. Only its existence is checked here;
        ' the archives are built through VK.AddFolderToArjArchive.
        PathToARJ = Common.gAppBCCASPath.TrimEnd(" "c, IO.Path.DirectorySeparatorChar) & "\ARJ32.EXE"
        If Not IO.File.Exists(PathToARJ) Then
            strMsg = "Не найден файл :" & Chr(13) & Chr(10) & PathToARJ
            Beep()
            MsgBox(strMsg, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            ErrFlag = True
        Else
            ' Проверим каталог, в который будем архивировать файл.
            ArchiverPath = ArchiverPath.TrimEnd(" "c, IO.Path.DirectorySeparatorChar)
            ' The trimmed ArchiverPath is used only for this check and for the success message.
            ' Copies go to strArchiverPathSource, the path as it was passed in.
            If Not IO.Directory.Exists(ArchiverPath) Then
                strMsg = "Не найден каталог для архивных файлов :" & Chr(13) & Chr(10) & ArchiverPath
                Beep()
                MsgBox(strMsg, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                ErrFlag = True
            Else
                ' strGRIT_VERSION holds the system temp path without a trailing separator. Both
                ' GUID-named work folders are created inside it.
                strGRIT_VERSION = IO.Path.GetTempPath
                strGRIT_VERSION = strGRIT_VERSION.TrimEnd(" "c, IO.Path.DirectorySeparatorChar)
                If strGRIT_VERSION.Trim.Length = 0 Then
                    strMsg = "Не удалось определить путь к системному каталогу временных файлов."
                    Beep()
                    MsgBox(strMsg, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    ErrFlag = True
                Else
                    If Not IO.Directory.Exists(strGRIT_VERSION) Then
                        strMsg = "Не найден системный каталог временных файлов :" & Chr(13) & Chr(10) & strGRIT_VERSION
                        Beep()
                        MsgBox(strMsg, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        ErrFlag = True
                    Else
                        ' Создаем подкаталог под TEMP
                        TempDirName = System.Guid.NewGuid.ToString()
                        ' TempDirPath collects the files for the current archive part. After each
                        ' part is archived it is replaced by a new GUID folder.
                        TempDirPath = strGRIT_VERSION & "\" & TempDirName
                        Try
                            If Not IO.Directory.Exists(TempDirPath) Then
                                IO.Directory.CreateDirectory(TempDirPath)
                            End If
                        Catch ex As Exception
                            strMsg = "Ошибка создания подкаталога :" & Chr(13) & Chr(10) & TempDirName & Chr(13) & Chr(10) & "в каталоге временных файлов :" & Chr(13) & Chr(10) & strGRIT_VERSION & Chr(13) & Chr(10) & Chr(13) & Chr(10) &
                            "Архивный файл не сформирован."
                            Beep()
                            MsgBox(strMsg, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            ErrFlag = True
                            Exit Function
                        End Try

                        If Not IO.Directory.Exists(TempDirPath) Then
                            strMsg = "Не найден каталог :" & Chr(13) & Chr(10) & TempDirPath
                            Beep()
                            MsgBox(strMsg, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                            ErrFlag = True
                        Else
                            ' Создаем подкаталог под TEMP, в который будем записывать
                            ' переименованные файлы для архивирования.
                            TempDirNameRs = System.Guid.NewGuid.ToString()
                            ' TempDirPathRs receives the built archives under their final names
                            ' before they are copied to the target folder.
                            TempDirPathRs = strGRIT_VERSION & "\" & TempDirNameRs
                            Try
                                If Not IO.Directory.Exists(TempDirPathRs) Then
                                    IO.Directory.CreateDirectory(TempDirPathRs)
                                End If
                            Catch ex As Exception
                                strMsg = "Ошибка создания подкаталога :" & Chr(13) & Chr(10) & TempDirNameRs & Chr(13) & Chr(10) & "в каталоге временных файлов :" & Chr(13) & Chr(10) & strGRIT_VERSION & Chr(13) & Chr(10) & Chr(13) & Chr(10) &
                                "Архивный файл не сформирован."
                                Beep()
                                MsgBox(strMsg, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                ErrFlag = True
                                GoTo EndArchive
                            End Try
                            If Not IO.Directory.Exists(TempDirPathRs) Then
                                strMsg = "Не найден каталог :" & Chr(13) & Chr(10) & TempDirPathRs
                                Beep()
                                MsgBox(strMsg, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                ' Before returning, the first work folder is removed, ignoring
                                ' errors, because EndArchive is not reached from this branch.
                                Try
                                    My.Computer.FileSystem.DeleteDirectory(TempDirPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                Catch ex As Exception
                                End Try
                                ErrFlag = True
                                Exit Function
                            End If

                            Cursor.Current = Cursors.WaitCursor
                            strMsg = lbStatus.Text
                            Application.DoEvents()
                            ' tbNUM_F holds the first number to use. It is reduced by one because
                            ' each part increments the number before naming. With tbNUM_F = 3 and
                            ' three parts, the archives are numbered 003, 004 and 005.
                            NUM_F = CInt(tbNUM_F.Text.Trim)
                            NUM_F = NUM_F - 1 ' - это номер файла за декаду
                            prBar.Minimum = 0
                            prBar.Maximum = listESPDFiles.Count
                            prBar.Value = 1
                            lbStatus.Text = "Архивирование " & listESPDFiles.Count.ToString & " выбранных ЭСПД ..."
                            Application.DoEvents()
                            ' j counts the files, so the first file never triggers a split, even
                            ' when that file alone is over the limit.
                            j = -1
                            For Each ESPDInfo In listESPDFiles
                                j += 1
                                lbStatus.Text = "Архивирование " & ESPDInfo.strESPDFileName & " ..."
                                Application.DoEvents()
                                ' Проверим каталог, из которого будем архивировать файл.
                                If Not IO.File.Exists(ESPDInfo.strESPDFileNameWithPath) Then
                                    strMsg = "Не найден файл ЭСПД :" & Chr(13) & Chr(10) & ESPDInfo.strESPDFileName &
                                    Chr(13) & Chr(10) & "в каталоге :" & Chr(13) & Chr(10) & IO.Path.GetDirectoryName(ESPDInfo.strESPDFileNameWithPath) & Chr(13) & Chr(10) & Chr(13) & Chr(10) &
                                    "Архивный файл не сформирован."
                                    Beep()
                                    MsgBox(strMsg, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                    ErrFlag = True
                                    GoTo EndArchive
                                End If
                                size_file = ESPDInfo.intESPDSize
                                ' The current part is closed before adding this file when the
                                ' folder already holds files and the running total plus this file
                                ' is above 5,242,880 bytes. Example: files of 3,000,000 and
                                ' 2,000,000 bytes total 5,000,000. A third file of 300,000 makes
                                ' 5,300,000, so the first two are archived and the third starts
                                ' the next part. A file larger than the limit ends up alone in its
                                ' part.
                                If j <> 0 And ((size_file_as + size_file) > 5242880L) Then
                                    NUM_F = NUM_F + 1
                                    strARJFileName = MakeARJFileName(NUM_F)
                                    ArchiverPathTemp = TempDirPathRs.Trim & "\" & strARJFileName
                                    ' Grows aNameFileArc by one slot and stores the name in the
                                    ' slot before the last, keeping UBound equal to the number of
                                    ' names.
                                    ReDim Preserve aNameFileArc(UBound(aNameFileArc) + 1)
                                    aNameFileArc(UBound(aNameFileArc) - 1) = strARJFileName
                                    ' Any earlier file with the same name in the result folder is
                                    ' removed. An error from Kill, for example when no such file
                                    ' exists, is ignored.
                                    Try
                                        Kill(ArchiverPathTemp)
                                    Catch ex As Exception

                                    End Try

                                    ' Up to four attempts are made. After each failure the user
                                    ' may stop retrying, and a final failure ends the whole run
                                    ' through EndArchive.
                                    flgOpen = False
                                    intCheck = 0
                                    Do Until flgOpen Or intCheck >= 4
                                        intCheck = intCheck + 1
                                        flgOpen = VK.AddFolderToArjArchive(ArchiverPathTemp, TempDirPath, 0, "*.*", 0, Nothing, 0, True)
                                        If Not flgOpen AndAlso Message.Question("Произошла ошибка при архивации информации.", "Повторить попытку формирования архива ?", Text, True) = Windows.Forms.DialogResult.No Then
                                            Exit Do
                                        End If
                                    Loop

                                    If Not flgOpen Then
                                        strMsg = "Ошибка добавления файлов в архив :" & Chr(13) & Chr(10) & ArchiverPathTemp & Chr(13) & Chr(10) &
                                        "из каталога :" & Chr(13) & Chr(10) & TempDirPath & Chr(13) & Chr(10) & Chr(13) & Chr(10) &
                                        "Архивный файл не сформирован."
                                        Beep()
                                        MsgBox(strMsg, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                        ErrFlag = True
                                        GoTo EndArchive
                                    End If

                                    ' The copies already packed are deleted, and a new empty GUID
                                    ' folder starts the next part. The source files in the copy
                                    ' folder are not touched.
                                    Try
                                        My.Computer.FileSystem.DeleteDirectory(TempDirPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                    Catch ex As Exception
                                    End Try
                                    ' Создаем подкаталог под TEMP 
                                    TempDirName = System.Guid.NewGuid.ToString()
                                    TempDirPath = strGRIT_VERSION & "\" & TempDirName
                                    Try
                                        If Not IO.Directory.Exists(TempDirPath) Then
                                            IO.Directory.CreateDirectory(TempDirPath)
                                        End If
                                    Catch ex As Exception
                                        strMsg = "Ошибка создания подкаталога :" & Chr(13) & Chr(10) & TempDirName & Chr(13) & Chr(10) & "в каталоге временных файлов :" & Chr(13) & Chr(10) & strGRIT_VERSION & Chr(13) & Chr(10) & Chr(13) & Chr(10) &
                                        "Архивный файл не сформирован."
                                        Beep()
                                        MsgBox(strMsg, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                        ErrFlag = True
                                        GoTo EndArchive
                                    End Try
                                    If Not IO.Directory.Exists(TempDirPath) Then
                                        strMsg = "Не найден каталог :" & Chr(13) & Chr(10) & TempDirPath
                                        Beep()
                                        MsgBox(strMsg, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                        ErrFlag = True
                                        GoTo EndArchive
                                    End If

                                    ' The running total restarts at 0; the current file is then
                                    ' copied into the new part below.
                                    size_file_as = 0
                                End If

                                Try
                                    ' The copy overwrites, so two entries with the same file name
                                    ' would leave only one file in the part. Check's duplicate
                                    ' test screens out that case.
                                    IO.File.Copy(ESPDInfo.strESPDFileNameWithPath, TempDirPath & "\" & ESPDInfo.strESPDFileName, True)
                                Catch ex As Exception
                                    strMsg = "Ошибка копирования файла :" & Chr(13) & Chr(10) & ESPDInfo.strESPDFileName & Chr(13) & Chr(10) &
                                    "из каталога :" & Chr(13) & Chr(10) & IO.Path.GetDirectoryName(ESPDInfo.strESPDFileNameWithPath) & Chr(13) & Chr(10) &
                                    "в каталог :" & Chr(13) & Chr(10) & TempDirPath & Chr(13) & Chr(10) & Chr(13) & Chr(10) &
                                    "Архивный файл не сформирован."
                                    Beep()
                                    MsgBox(strMsg, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                    ErrFlag = True
                                    GoTo EndArchive
                                End Try
                                ' Only files actually copied count toward the total that decides
                                ' the next split.
                                size_file_as = size_file_as + size_file
                                size_file = 0
                                prBar.PerformStep()
                                Application.DoEvents()
                            Next

                            prBar.Value = 0
                            ' Добавляем в архив остатки
                            If size_file_as > 0 Then

                                ' The files left after the loop form the last part and get the
                                ' next number. Nothing is archived here when the total is still 0.
                                NUM_F = NUM_F + 1
                                strARJFileName = MakeARJFileName(NUM_F)
                                ArchiverPathTemp = TempDirPathRs.Trim & "\" & strARJFileName
                                ReDim Preserve aNameFileArc(UBound(aNameFileArc) + 1)
                                aNameFileArc(UBound(aNameFileArc) - 1) = strARJFileName
                                Try
                                    Kill(ArchiverPathTemp)
                                Catch ex As Exception

                                End Try

                                flgOpen = False
                                intCheck = 0
                                Do Until flgOpen Or intCheck >= 4
                                    intCheck = intCheck + 1
                                    flgOpen = VK.AddFolderToArjArchive(ArchiverPathTemp, TempDirPath, 0, "*.*", 0, Nothing, 0, True)
                                    If Not flgOpen AndAlso Message.Question("Произошла ошибка при архивации информации.", "Повторить попытку формирования архива ?", Text, True) = Windows.Forms.DialogResult.No Then
                                        Exit Do
                                    End If
                                Loop

                                ' After the last part fails, EndArchive handles cleanup and the
                                ' failure message.
                                If Not flgOpen Then
                                    strMsg = "Ошибка добавления файлов в архив :" & Chr(13) & Chr(10) & ArchiverPathTemp & Chr(13) & Chr(10) &
                                    "из каталога :" & Chr(13) & Chr(10) & TempDirPath & Chr(13) & Chr(10) & Chr(13) & Chr(10) &
                                    "Архивный файл не сформирован."
                                    Beep()
                                    MsgBox(strMsg, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                    ErrFlag = True
                                    GoTo EndArchive
                                Else
                                    ' On success the work folder is removed here. EndArchive tries
                                    ' to delete it again and ignores any error.
                                    Try
                                        My.Computer.FileSystem.DeleteDirectory(TempDirPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                    Catch ex As Exception
                                    End Try
                                End If
                            End If

                            ' Считаем имена сформированных файлов.
                            For i = 0 To UBound(aNameFileArc) - 1
                                Try
                                    ' Each built archive is copied, overwriting, from the result
                                    ' folder to the caller's folder. If any copy fails, the result
                                    ' folder is removed and nothing is registered.
                                    IO.File.Copy(TempDirPathRs.Trim & "\" & aNameFileArc(i), strArchiverPathSource.Trim & "\" & aNameFileArc(i), True)
                                Catch ex As Exception
                                    strMsg = "Ошибка копирования файла :" & Chr(13) & Chr(10) & aNameFileArc(i) &
                                    Chr(13) & Chr(10) & "из каталога :" & Chr(13) & Chr(10) & TempDirPathRs &
                                    Chr(13) & Chr(10) & "в каталог :" & Chr(13) & Chr(10) & strArchiverPathSource & Chr(13) & Chr(10) & Chr(13) & Chr(10) &
                                    "Архивный файл не сформирован."
                                    Beep()
                                    MsgBox(strMsg, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                                    Try
                                        My.Computer.FileSystem.DeleteDirectory(TempDirPathRs, FileIO.DeleteDirectoryOption.DeleteAllContents)
                                    Catch ex1 As Exception
                                    End Try
                                    ErrFlag = True
                                    GoTo EndArchive
                                End Try
                            Next

                            ' Запишем в журнал сводную информацию
                            lbStatus.Text = "Запись результатов архивирования файлов ЭСПД в Журнал регистрации архивных файлов ..."
                            Application.DoEvents()
                            Dim aFileNameArc As String = ""
                            ' listFileNameArc is cleared before each archive. It is then read as
                            ' the list of names GetArchiveFileNames reports for that archive. A
                            ' False result or an empty list stops registration with an error.
                            Dim listFileNameArc As New List(Of String)
                            j = 0
                            For i = 0 To UBound(aNameFileArc) - 1
                                listFileNameArc.Clear()
                                If VK.GetArchiveFileNames(strArchiverPathSource.Trim & "\" & aNameFileArc(i), listFileNameArc, aFileNameArc) Then
                                    'ОПРЕДЕЛЯЕМ СПИСОК СМЭСПД (имена) В АРХ ФАЙЛЕ

                                    ' Вставляем запись о новом архивном файле
                                    If listFileNameArc.Count > 0 Then
                                        intFILE_ID = 0
                                        strMsgError = ""

                                        ' The header row is inserted first, and its new FILE_ID is
                                        ' the key for every detail row. If a detail insert fails,
                                        ' DeleteARJ_Info is called with that FILE_ID and the run
                                        ' is marked failed.
                                        If AddHeadArchive(strArchiverPathSource.Trim, aNameFileArc(i), intFILE_ID, strMsgError) Then
                                            ' Cтавим строку в БД
                                            For c = 0 To listFileNameArc.Count - 1 'ПО ЭСПД В АРХИВЕ
                                                ' j is reused here as a running count of registered
                                                ' names; its earlier role as a file counter has
                                                ' ended.
                                                j = j + 1
                                                For Each ESPDInfo In listESPDFiles

                                                    ' Names inside the archive are matched to
                                                    ' listESPDFiles by bare file name. A name with no
                                                    ' match adds no detail row and raises no error.
                                                    If ESPDInfo.strESPDFileName = listFileNameArc(c) Then
                                                        If Not AddDetailsArchive(intFILE_ID,
                                                                                 ESPDInfo.intRESIDENT_ID,
                                                                                 ESPDInfo.intGF_FILES_ID,
                                                                                 ESPDInfo.intPD_ID,
                                                                                 ESPDInfo.intVIOLATION_ID,
                                                                                 ESPDInfo.intVIOLATION_NPP,
                                                                                 If(ESPDInfo.dESPDCreationTime.Year > 2017, ESPDInfo.dESPDCreationTime, ESPDInfo.dESPDLastWriteTime),
                                                                                 ESPDInfo.dESPDLastWriteTime,
                                                                                 ESPDInfo.intESPDSize,
                                                                                 ESPDInfo.strESPDFileName) Then
                                                            ' Удаляем заголовок файла из таблицы
                                                            DeleteARJ_Info(intFILE_ID)
                                                            ErrFlag = True
                                                        End If

                                                    End If
                                                Next
                                                ' An error stops the remaining names of this
                                                ' archive. The check at the end of the outer loop
                                                ' then stops the remaining archives too. Headers
                                                ' already registered for earlier archives are kept.
                                                If ErrFlag Then
                                                    Exit For
                                                End If
                                            Next
                                        Else
                                            ErrFlag = True
                                            Exit For
                                        End If
                                    Else
                                        strMsgError = "Архивный файл " & aNameFileArc(i) & " не содержит файлов ЭСПД." & Chr(13) & Chr(10) & Chr(13) & Chr(10) &
                                        "Внимание !" & Chr(13) & Chr(10) & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                                        Common.MsgError(strMsgError, Text)

                                        ErrFlag = True
                                        Exit For
                                    End If
                                Else
                                    strMsgError = "Не удалось проверить архивный файл " & aNameFileArc(i) & " на наличие файлов." & Chr(13) & Chr(10) & Chr(13) & Chr(10) &
                                    "Внимание !" & Chr(13) & Chr(10) & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                                    Common.MsgError(strMsgError, Text)
                                    ErrFlag = True
                                    Exit For
                                End If
                                If ErrFlag Then
                                    Exit For
                                End If
                            Next
' Cleanup point for every path that jumps here. Both work folders are deleted with errors ignored,
' the status bar is restored, and the result is reported.
EndArchive:
                            Try
                                My.Computer.FileSystem.DeleteDirectory(TempDirPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
                            Catch ex As Exception
                            End Try

                            Try
                                My.Computer.FileSystem.DeleteDirectory(TempDirPathRs, FileIO.DeleteDirectoryOption.DeleteAllContents)
                            Catch ex As Exception
                            End Try

                            lbStatus.Text = ""
                            prBar.Value = 0
                            Cursor.Current = Cursors.Default
                            If gridSPD.RowCount > 0 Then
                                lbStatus.Text = (gridSPD.CurrentRow.Index + 1).ToString & " / " & gridSPD.RowCount.ToString()
                            End If

                            ' False here leaves listESPD unchanged, but btnCreateArchive_Click
                            ' then skips the folder saving and the follow-up offer.
                            If ErrFlag Then
                                MsgBox("Архивный файл не сформирован.", MsgBoxStyle.Information, Me.Text)
                                Return False
                            Else
                                Dim strMSGNewFile As String = ""
                                If Not ErrFlag Then
                                    ' A UBound of 1 means exactly one archive name was stored,
                                    ' under the slot scheme described above.
                                    If UBound(aNameFileArc) = 1 Then
                                        strMSGNewFile = "Архивный файл :" & Chr(13) & Chr(10) & aNameFileArc(0) & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "успешно сформирован и записан в каталог :" & Chr(13) & Chr(10) & ArchiverPath & "." &
                                            Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Внимание !" & Chr(13) & Chr(10) & "Перед отправкой в территориальное учреждение Банка России архивный файл необходимо зашифровать с использованием ключа шифрования, применяемого для представления отчётной информации в территориальное учреждение Банка России, и снабдить КА уполномоченного банка (филиала уполномоченного банка)."
                                    Else
                                        ' For several parts, every name from index 0 to UBound - 1
                                        ' is listed, one per line.
                                        strMSGNewFile = "Архивные файлы : " & Chr(13) & Chr(10)
                                        For j = 0 To UBound(aNameFileArc) - 1 Step 1
                                            strMSGNewFile = strMSGNewFile & "- " & aNameFileArc(j) & Chr(13) & Chr(10)
                                        Next
                                        strMSGNewFile = strMSGNewFile & Chr(13) & Chr(10) & "успешно сформированы и записаны в каталог :" & Chr(13) & Chr(10) & ArchiverPath & "." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Внимание !" & Chr(13) & Chr(10) & "Перед отправкой в территориальное учреждение Банка России архивные файлы необходимо зашифровать с использованием ключа шифрования, применяемого для представления отчётной информации в территориальное учреждение Банка России, и снабдить КА уполномоченного банка (филиала уполномоченного банка)."
                                    End If
                                    MsgBox(strMSGNewFile, MsgBoxStyle.Information, Me.Text)
                                End If
                                Return True
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Runs the whole process: validate the inputs, create a dated subfolder under the copy folder,
    ''' and write the copies there. Then optionally add a subfolder under the archive folder, build
    ''' the archives, refresh the proposed name, and save any changed folder paths.
    ''' </summary>
    Private Sub btnCreateArchive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateArchive.Click
        If Check() Then
            ' The dated subfolder uses today's date (Date.Now), not gBaseDate or the formation
            ' date, so runs on the same day write into the same folder.
            tbESPDCurFolder.Text = Format(Date.Now, "dd.MM.yyyy")

            Dim CurESPDFolder As String = tbESPDFolder.Text.TrimEnd(" "c, IO.Path.DirectorySeparatorChar) & "\" & tbESPDCurFolder.Text.TrimEnd(" "c, IO.Path.DirectorySeparatorChar)

            Try
                If Not IO.Directory.Exists(CurESPDFolder) Then
                    IO.Directory.CreateDirectory(CurESPDFolder)
                End If
            Catch ex As Exception
                Message.Error("Ошибка при создании подкаталога " & CurESPDFolder & " для формирования ЭСПД.", ex, Text)
                Exit Sub
            End Try
            If MakeESPD(CurESPDFolder) Then
                Dim strArchFolder As String = tbArchFolder.Text.TrimEnd(" "c, IO.Path.DirectorySeparatorChar)
                ' The optional new folder is added under the archive folder. Check has already
                ' required a non-empty name while the box is checked.
                If chkNewDirectory.Checked Then
                    strArchFolder = strArchFolder & "\" & tbNewDirectory.Text.TrimEnd(" "c, IO.Path.DirectorySeparatorChar)
                End If
                Try
                    If Not IO.Directory.Exists(strArchFolder) Then
                        IO.Directory.CreateDirectory(strArchFolder)
                    End If
                Catch ex As Exception
                    Message.Error("Ошибка при создании подкаталога " & strArchFolder & " для формирования архивных файлов.", ex, Text)
                    Exit Sub
                End Try

                If MakeESPDArchive(strArchFolder, listESPD) Then
                    ' The number is fetched again after registration, so the box shows the next
                    ' free number for another run.
                    SetArchiveFileName()
                    ' Folder paths are saved through VK.SetPath only when they differ from the
                    ' stored globals. The base archive folder is saved, without the optional new
                    ' subfolder.
                    If gPathToARJ4498U_ESPD <> tbArchFolder.Text Then
                        gPathToARJ4498U_ESPD = tbArchFolder.Text
                        VK.SetPath(False, "PathToARJ4498U_ESPD", gPathToARJ4498U_ESPD)
                    End If
                    If gPathToESPD4498U <> tbESPDFolder.Text Then
                        gPathToESPD4498U = tbESPDFolder.Text
                        VK.SetPath(False, "PathToESPD4498U", gPathToESPD4498U)
                    End If
                    ' Rows that Check set aside as duplicates can go into a follow-up run. All
                    ' choices are cleared, only those rows are chosen, and this handler calls
                    ' itself. Check rebuilds listESPDDoubles for the new selection, so the
                    ' repetition ends when no duplicates remain or the user declines.
                    If listESPDDoubles.Count > 0 Then
                        If Message.Question("Отметить исключенные из-за дублирования наименования ЭСПД строки и сформировать следующий архив?", Text, True) = Windows.Forms.DialogResult.Yes Then

                            gridSPD.ChooseAllRows(False)
                            For Each rowIndex In listESPDDoubles
                                gridSPD.ChooseRow(rowIndex, True)
                            Next
                            btnCreateArchive_Click(sender, e)
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds the base file name from N_PS, the bank's REGNB and D_PRED formatted as yyyyMMdd, with
    ''' "/" replaced by "_" in both identifiers. Example: N_PS "12/3", REGNB "777/2" and D_PRED 5
    ''' March 2024 give SPD12_3_777_2_20240305. Rows that differ only in SPR_ID get the same name,
    ''' which is the clash Check detects.
    ''' </summary>
    Private Function GetESPDName(ByVal row As DataGridViewRow) As String
        Return "SPD" & row.Cells("N_PS").FormattedValue.ToString.Replace("/", "_") & "_" & Current.Bank.REGNB.Replace("/", "_") & "_" & Format(row.Cells("D_PRED").Value, "yyyyMMdd")
    End Function

    'Сохранить для строки таблицы информацию о присоединении электронной копии (GF_FILES_ID) документа, заполняет информацию:
    'Для GF_FILES_ID >0 - заполняется GF_FILES_ID row.cells("GF_FILES_ID").value = GF_FILES_ID
    'Для 0 - очищается из NULL в row.cells("GF_FILES_ID").value
    Private Function SaveECopyIDInViolations(ByVal row As DataGridViewRow, ByVal GF_FILES_ID As Integer) As Boolean
        ' Saves the row's link by bank, year, month, RESIDENT_ID, VIOLATION_ID and VIOLATION_NPP.
        ' Only return value 0 counts as success, and then the whole grid is reloaded. Callers that
        ' loop over row indexes taken earlier rely on the reload keeping the same row order.
        Dim tMONTH As String = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        Dim tYearPeriod As String = cmbYear.Text.Trim
        Dim Info As Security.ExecuteInfo

        Dim tCom As SqlCommand = Current.Sql.NewSqlCommand("dbo.U4498_VIOLATIONS_UPDATE_GF_FILES_ID", CommandType.StoredProcedure)
        With tCom.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@YEAR", tYearPeriod)
            .AddWithValue("@MONTH", tMONTH)
            .AddWithValue("@RESIDENT_ID", CInt(row.Cells("RESIDENT_ID").FormattedValue))
            .AddWithValue("@VIOLATION_ID", CInt(row.Cells("VIOLATION_ID").FormattedValue))
            .AddWithValue("@VIOLATION_NPP", CInt(row.Cells("VIOLATION_NPP").FormattedValue))
            ' A value of 0 is stored as NULL, which removes the link.
            .AddWithValue("@GF_FILES_ID", If(GF_FILES_ID = 0, DBNull.Value, GF_FILES_ID))
        End With

        Info = Security.Sql.ExecuteCommand(tCom)
        If Info.Status = 0 Then
            Select Case Info.ReturnValue
                Case 0
                    FillgridSPD()
                    Return True
                Case Else
                    Message.Warning("Произошла ошибка при сопоставлении электронной копии.", Text)
            End Select
        Else
            Message.Error("Произошла ошибка при сопоставлении электронной копии.", Info.Error, Text)
        End If
        Return False
    End Function

    Private Sub SelectECopy()
        If gridSPD.CurrentRow Is Nothing Then Exit Sub
        ' A null link becomes 0, so "no copy" and "copy id" can be compared as integers below.
        Dim GF_ID As Integer = If(IsDBNull(gridSPD.CurrentRow.Cells("GF_FILES_ID").Value), 0, CInt(gridSPD.CurrentRow.Cells("GF_FILES_ID").FormattedValue))
        Using frmSelect As New FrmSelectECopyForSPD(CInt(gridSPD.CurrentRow.Cells("RESIDENT_ID").FormattedValue), CInt(gridSPD.CurrentRow.Cells("GRID_PD_ID").FormattedValue), GF_ID)
            frmSelect.ShowDialog()
            ' A positive result from the picker is saved when it differs from the current link.
            ' The user may then link the same copy to other unlinked rows with the same
            ' RESIDENT_ID, PS_ID and SPR_ID but a different GRID_PD_ID.
            If frmSelect.GF_ID > 0 Then
                If (GF_ID = 0 Or GF_ID <> frmSelect.GF_ID) AndAlso
                    SaveECopyIDInViolations(gridSPD.CurrentRow, frmSelect.GF_ID) Then

                    ' The query runs after the save has reloaded the grid, so CurrentRow and the
                    ' candidate rows come from the refreshed data. Only rows that still have no
                    ' link are candidates.
                    Dim listOtherEqualRows = From r As DataGridViewRow In gridSPD.Rows
                                             Where IsDBNull(r.Cells("GF_FILES_ID").Value) AndAlso
                                                 r.Cells("RESIDENT_ID").FormattedValue = gridSPD.CurrentRow.Cells("RESIDENT_ID").FormattedValue AndAlso
                                                 r.Cells("PS_ID").FormattedValue = gridSPD.CurrentRow.Cells("PS_ID").FormattedValue AndAlso
                                                 r.Cells("SPR_ID").FormattedValue = gridSPD.CurrentRow.Cells("SPR_ID").FormattedValue AndAlso
                                                 r.Cells("GRID_PD_ID").FormattedValue <> gridSPD.CurrentRow.Cells("GRID_PD_ID").FormattedValue
                                             Select r.Index

                    Dim listRed As List(Of Integer) = listOtherEqualRows.ToList

                    If listRed.Count > 0 AndAlso Message.Question("Установить сопоставление для несопоставленных строк (" & listRed.Count & ") данной СПД?",
                                                                  "Сопоставление СПД и электронной копии", True) = Windows.Forms.DialogResult.Yes Then

                        ' Each save reloads the grid again, while the indexes in listRed were
                        ' taken before these reloads.
                        For Each rowIndex In listRed
                            Call SaveECopyIDInViolations(gridSPD.Rows(rowIndex), frmSelect.GF_ID)
                        Next

                    End If
                End If
            Else
                ' A non-positive result when a link existed is treated as a reset. It is saved
                ' only after confirmation; otherwise the old link is kept.
                If GF_ID > 0 Then
                    If Message.Question("Сопоставление электронной копии было сброшено." & Chr(13) & Chr(10) &
                                        "При отмене операции будет оставлено прежнее сопоставление.",
                                        "Сбросить сопоставление электронной копии?", "Сопоставление СПД и электронной копии", True) = Windows.Forms.DialogResult.Yes Then
                        SaveECopyIDInViolations(gridSPD.CurrentRow, frmSelect.GF_ID)
                    End If
                End If
            End If
        End Using
    End Sub

    Private Sub btnSelectECopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectECopy.Click
        SelectECopy()

    End Sub

    ''' <summary>
    ''' Inserts the journal header for one archive and returns the new FILE_ID through intFILE_ID.
    ''' The procedure reports its outcome in an RC column of the first result row. 0 means success,
    ''' with FILE_ID in the same row; 10 and 20 have their own messages, and any other code is
    ''' reported as unhandled. Every non-zero code and every exception shows an error and returns
    ''' False, with intFILE_ID left at 0.
    ''' </summary>
    Private Function AddHeadArchive(ByVal sFullPathToARJ As String,
                                    ByVal sNameFileArc As String,
                                    ByRef intFILE_ID As Integer,
                                    ByRef strMsgError As String) As Boolean
        Dim ds As New DataSet
        Dim rc As Integer
        Dim strMsg As String
        AddHeadArchive = False
        intFILE_ID = 0
        strMsgError = ""

        Try
            Dim tMONTH As String = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
            Dim tYearPeriod As String = cmbYear.Text.Trim
            Dim tDECADE As Integer = cmbDecade.SelectedIndex + 1

            ' NUM_F is read back from the archive name: the characters between the last underscore
            ' and the extension, as built by MakeARJFileName. Any change to the end of the name
            ' layout moves the number.
            Dim strSQL As String = "EXECUTE U4498_ARHSPD_INSERT @BANK_ID" & vbTab & "        = " & Common.gBANK_ID.ToString _
                                    & ", @YEAR             = @YEAR" _
                                    & ",  @MONTH            = @MONTH" _
                                    & ",  @DECADE           = " & tDECADE.ToString _
                                    & ",  @NUM_F            = " & CInt(sNameFileArc.Substring(sNameFileArc.LastIndexOf("_"c) + 1, sNameFileArc.LastIndexOf("."c) - sNameFileArc.LastIndexOf("_"c) - 1)).ToString _
                                    & ", @DATE_F           = " & Common.FormatDateForSQL(tbDATE_F.Text.Trim).ToString _
                                    & ",  @DATE_O           = " & Common.FormatDateForSQL(tbDATE_O.Text.Trim).ToString _
                                    & ",  @VERSPO           = @VERSPO" _
                                    & ", @ARJFILENAME      = @ARJFILENAME" _
                                    & ",  @ARJFILEPATH      = @ARJFILEPATH" _
                                    & ",  @UID              = " & Current.User.UID.ToString _
                                    & ",  @FILE_ID          = 0" _
                                    & ",  @RC               = 0"
            ' Each call builds its own adapter, and Fill opens and closes the connection itself
            ' when the connection is given closed.
            Dim Adapter As New SqlDataAdapter(strSQL, Common.gConString)
            With Adapter.SelectCommand.Parameters
                .AddWithValue("@YEAR", tYearPeriod)
                .AddWithValue("@MONTH", tMONTH)
                .AddWithValue("@VERSPO", Current.ProductName)
                .AddWithValue("@ARJFILENAME", sNameFileArc)
                .AddWithValue("@ARJFILEPATH", sFullPathToARJ)
            End With
            Adapter.SelectCommand.CommandTimeout = Common.gCommandTimeout
            ds.Clear()
            Adapter.Fill(ds)
            ' RC is read from the first row of the first result set. If the procedure returns no
            ' row, the indexing throws and the Catch reports an insert failure.
            rc = CInt(ds.Tables(0).Rows(0).Item("RC"))
            Select Case rc
                Case 10 ' Ошибка, создавшая исключительную ситуацию в Microsoft SQL Server.
                    strMsgError = "Ошибка при добавлении в таблицу U4498_ARHSPD информации об архивном файле " & sNameFileArc & "." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Внимание !" & Chr(13) & Chr(10) & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    Common.MsgError(strMsgError, Me.Text)

                    Exit Function
                Case 20 ' Ошибка при удалении из таблиц U4498_ARHSPD и U4498_ARHSPD_DETAILS.
                    strMsgError = "Ошибка при удалении записей из таблицы U4498_ARHSPD и таблицы U4498_ARHSPD_DETAILS при обработке архивного файла " & sNameFileArc & "." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Внимание !" & Chr(13) & Chr(10) & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    Common.MsgError(strMsgError, Me.Text)

                    Exit Function
                Case 0 ' Успешное добавление записи об архивном файле.
                    intFILE_ID = System.Convert.ToInt32(ds.Tables(0).Rows(0).Item("FILE_ID"))
                Case Else
                    strMsg = "Необработанный код возврата : " & rc.ToString
                    strMsgError = strMsg & Chr(13) & Chr(10) & "Ошибка при добавлении в таблицу U4498_ARHSPD информации об архивном файле " & sNameFileArc & "." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Внимание !" & Chr(13) & Chr(10) & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов."
                    Common.MsgError(strMsgError, Me.Text)

                    Exit Function
            End Select
        Catch ex As Exception
            strMsgError = "Ошибка при добавлении в таблицу U4498_ARHSPD информации об архивном файле " & sNameFileArc & "." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Внимание !" & Chr(13) & Chr(10) & "Информация о данном архивном файле будет отсутствовать в Журнале регистрации архивных файлов." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & ex.Message
            Common.MsgError(strMsgError, Me.Text)

            Exit Function
        Finally
            Common.gConString.Close()
        End Try

        AddHeadArchive = True

    End Function

    ''' <summary>
    ''' Inserts one detail row that links a file inside archive FILE_ID to its resident, copy,
    ''' document and violation, along with both file timestamps, the size and the name. RC 0 returns
    ''' True. Code 10, any other code, or an exception shows an error and returns False, and the
    ''' caller then calls DeleteARJ_Info for the header.
    ''' </summary>
    Private Function AddDetailsArchive(ByVal intFILE_ID As Integer,
                                       ByVal intRESIDENT_ID As Integer,
                                       ByVal intGF_FILES_ID As Integer,
                                       ByVal intPD_ID As Integer,
                                       ByVal intVIOLATION_ID As Integer,
                                       ByVal intVIOLATION_NPP As Integer,
                                       ByVal strD_EC As Date,
                                       ByVal strD_EC_LAST_WRITE As Date,
                                       ByVal intSIZE_EC As Integer,
                                       ByVal strFILE_NAME As String) As Boolean
        Dim ds As New DataSet
        Dim rc As Integer
        Dim strMsg As String
        AddDetailsArchive = False
        Try
            AddDetailsArchive = False

            Dim tMONTH As String = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
            Dim tYearPeriod As String = cmbYear.Text.Trim
            Dim tDECADE As Integer = cmbDecade.SelectedIndex + 1

            ' Both timestamps are put into the statement text through FormatDateForSQL5. Year,
            ' month and file name go in as parameters, and the remaining values are written in as
            ' numbers.
            Dim strSQL As String = "EXECUTE U4498_ARHSPD_DETAILS_INSERT @BANK_ID" & vbTab & "        = " & Common.gBANK_ID.ToString _
                                    & ", @FILE_ID          = " & intFILE_ID.ToString _
                                    & ", @RESIDENT_ID      = " & intRESIDENT_ID.ToString _
                                    & ",  @GF_FILES_ID      = " & intGF_FILES_ID.ToString _
                                    & ",  @PD_ID            = " & intPD_ID.ToString _
                                    & ",  @YEAR             = @YEAR" _
                                    & ",  @MONTH            = @MONTH" _
                                    & ",  @DECADE           = " & tDECADE.ToString _
                                    & ",  @VIOLATION_ID     = " & intVIOLATION_ID.ToString _
                                    & ",  @VIOLATION_NPP    = " & intVIOLATION_NPP.ToString _
                                    & ",  @D_EC             = " & Common.FormatDateForSQL5(strD_EC) _
                                    & ",  @D_EC_LAST_WRITE  = " & Common.FormatDateForSQL5(strD_EC_LAST_WRITE) _
                                    & ",  @SIZE_EC          = " & intSIZE_EC.ToString _
                                    & ",  @FILE_NAME        = @FILE_NAME" _
                                    & ",  @RC               = 0"
            Dim Adapter As New SqlDataAdapter(strSQL, Common.gConString)
            With Adapter.SelectCommand.Parameters
                .AddWithValue("@YEAR", tYearPeriod)
                .AddWithValue("@MONTH", tMONTH)
                .AddWithValue("@FILE_NAME", strFILE_NAME)
            End With
            Adapter.SelectCommand.CommandTimeout = Common.gCommandTimeout
            Adapter.Fill(ds)
            rc = CInt(ds.Tables(0).Rows(0).Item("RC"))
            Select Case rc
                Case 0 ' Успешное добавление записи об архивном файле.
                    AddDetailsArchive = True
                Case 10 ' Ошибка, создавшая исключительную ситуацию в Microsoft SQL Server.
                    Common.MsgError("Ошибка при добавлении в таблицу U4498_ARHSPD_DETAILS информации об ЭСПД " & Chr(13) & Chr(10) & strFILE_NAME & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Внимание !" & Chr(13) & Chr(10) & "Информация об архивном файле и данной ЭСПД будет отсутствовать в Журнале регистрации архивных файлов.", Me.Text)

                    Exit Function
                Case Else
                    strMsg = "Необработанный код возврата : " & rc.ToString
                    Common.MsgError(strMsg & Chr(13) & Chr(10) & "Ошибка при добавлении в таблицу U4498_ARHSPD_DETAILS информации об ЭСПД " & Chr(13) & Chr(10) & strFILE_NAME & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Внимание !" & Chr(13) & Chr(10) & "Информация об архивном файле и данной ЭСПД будет отсутствовать в Журнале регистрации архивных файлов.", Me.Text)

                    Exit Function
            End Select
        Catch ex As Exception
            Common.MsgError("Ошибка при добавлении в таблицу U4498_ARHSPD_DETAILS информации об ЭСПД " & Chr(13) & Chr(10) & strFILE_NAME & Chr(13) & Chr(10) & Chr(13) & Chr(10) & ex.Message & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Внимание !" & Chr(13) & Chr(10) & "Информация об архивном файле и данной ЭСПД будет отсутствовать в Журнале регистрации архивных файлов.", Me.Text)

            Exit Function
        Finally
            Common.gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Removes a journal header by FILE_ID. 0 means no header was created, so the call is skipped.
    ''' RC 10 or an exception shows an error; 0 and other codes pass silently, and no result reaches
    ''' the caller.
    ''' </summary>
    Private Sub DeleteARJ_Info(ByVal intFILE_ID As Integer)
        If intFILE_ID = 0 Then
            Exit Sub
        End If
        Dim ds As New DataSet
        Dim rc As Integer
        Try
            Dim strSQL As String = "EXECUTE U4498_ARHSPD_DELETE @BANK_ID" & vbTab & "        = " & Common.gBANK_ID.ToString _
                                    & ", @FILE_ID          = " & CStr(intFILE_ID) _
                                    & ", @RC               = 0"
            Dim Adapter As New SqlDataAdapter(strSQL, Common.gConString)
            Adapter.SelectCommand.CommandTimeout = Common.gCommandTimeout
            Adapter.Fill(ds)
            rc = CInt(ds.Tables(0).Rows(0).Item("RC"))
            Select Case rc
                Case 0
                Case 10 ' Ошибка, создавшая исключительную ситуацию в Microsoft SQL Server.
                    Common.MsgError("Ошибка при удалении заголовка архивного файла в таблице U4498_ARHSPD.", "Сообщение об ошибке")

                Case Else

            End Select
        Catch ex As Exception
            Common.MsgError("Ошибка при удалении заголовка архивного файла в таблице U4498_ARHSPD." & Chr(13) & Chr(10) & ex.Message.ToString, "Сообщение об ошибке")

        Finally
            Common.gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the file length in bytes, or -1 when the file cannot be read. A length above
    ''' Integer.MaxValue makes CInt throw, which also ends in -1.
    ''' </summary>
    Private Function SizeARJ(ByVal FullPath As String) As Integer

        Try
            Dim fi As New IO.FileInfo(FullPath)
            SizeARJ = CInt(fi.Length)
        Catch ex As Exception
            SizeARJ = -1
        End Try

    End Function

    ''' <summary>
    ''' Keeps the position label and buttons in step with the current row, using the same audit rule
    ''' as FillgridSPD. With no current row, only view and select are disabled.
    ''' </summary>
    Private Sub gridSPD_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridSPD.CurrentCellChanged
        If gridSPD.CurrentRow Is Nothing Then
            btnViewECopy.Enabled = False
            btnSelectECopy.Enabled = False
            Exit Sub
        End If
        If gridSPD.RowCount > 0 Then
            lbStatus.Text = (gridSPD.CurrentRow.Index + 1).ToString & " / " & gridSPD.RowCount.ToString()
            btnViewECopy.Enabled = Not IsDBNull(gridSPD.CurrentRow.Cells("GF_FILES_ID").Value)
            btnSelectECopy.Enabled = True
            btnCreateArchive.Enabled = Not Current.User.IsAUDIT
            btnCreateECopy.Enabled = Not Current.User.IsAUDIT
        Else
            btnViewECopy.Enabled = False
            btnSelectECopy.Enabled = False
            btnCreateArchive.Enabled = False
            btnCreateECopy.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Checking the box enables the name field and proposes today's date when the field is empty.
    ''' Unchecking clears it, so Check's non-empty rule applies only while the box is checked.
    ''' </summary>
    Private Sub chkNewDirectory_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNewDirectory.CheckedChanged
        tbNewDirectory.Enabled = chkNewDirectory.Checked
        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = Format(Date.Now, "dd.MM.yyyy")
        End If
        If Not chkNewDirectory.Checked Then tbNewDirectory.Text = ""
    End Sub

    ''' <summary>
    ''' The progress bar takes the strip's width minus the label and a 14-pixel margin.
    ''' </summary>
    Private Sub statusInformation_Resize(sender As Object, e As EventArgs) Handles statusInformation.Resize
        prBar.Width = statusInformation.Width - lbStatus.Width - 14
    End Sub

    Private Sub ViewECopy()
        If gridSPD.CurrentRow Is Nothing Or IsDBNull(gridSPD.CurrentRow.Cells("GF_FILES_ID").Value) Then Exit Sub
        ' The copy is identified by bank, RESIDENT_ID and GF_FILES_ID, the same keys MakeESPD uses
        ' to write it to disk.
        ViewGraficFile(Current.Bank.ID, CInt(gridSPD.CurrentRow.Cells("RESIDENT_ID").FormattedValue), CInt(gridSPD.CurrentRow.Cells("GF_FILES_ID").FormattedValue))
    End Sub

    Private Sub btnViewECopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewECopy.Click
        ViewECopy()
    End Sub

    ''' <summary>
    ''' Example: March, 2024 and decade index 1 give "Март 2024 2 декада".
    ''' </summary>
    Private Function GetReportPeriodAsText() As String
        Return cmbMonth.Text & " " & cmbYear.Text & " " & (cmbDecade.SelectedIndex + 1).ToString & " декада"
    End Function

    ''' <summary>
    ''' Deletes the journal entries for the selected decade after confirmation. Return value 0 also
    ''' calls SetArchiveFileName, so the next number is read from the database again after the
    ''' deletion. 10 means the deletion was refused, and 100 means it failed.
    ''' </summary>
    Private Sub btnClearLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearLog.Click
        If Message.Question("Из журнала будет удалена информация о формировании ЭСПД и архивных файлов за отчётный период " & Chr(34) & GetReportPeriodAsText() & Chr(34) & "." & Chr(13) & Chr(10) & Chr(13) & Chr(10) &
                             "Если архивный файл уже направлен в ТУ Банка России, то после удаления информации из журнала будет невозможно принять извещения о принятии (об отказе в принятии) архивных файлов и ЭСПД.",
                             "Очистить журнал?", "Удаление информации из журнала", False) = Windows.Forms.DialogResult.No Then Exit Sub

        Dim tMONTH As String = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        Dim tYearPeriod As String = cmbYear.Text.Trim
        Dim tDECADE As Integer = cmbDecade.SelectedIndex + 1

        Dim tCom As SqlCommand = Current.Sql.NewSqlCommand("dbo.U4498_ARHSPD_DECADE_DELETE", CommandType.StoredProcedure)
        With tCom.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@YEAR", tYearPeriod)
            .AddWithValue("@MONTH", tMONTH)
            .AddWithValue("@DECADE", tDECADE)
        End With
        Dim Info As Security.ExecuteInfo = Security.Sql.ExecuteCommand(tCom)
        If Info.Status = 0 Then
            Select Case Info.ReturnValue
                Case 0
                    Message.Information("Информация удалена из журнала.", "Удаление информации из журнала")
                    SetArchiveFileName()
                Case 10 'Невозможно удалить сведения об архивном файле, так как получены извещения о принятии.. 
                    Message.Information("Невозможно удалить сведения об архивном файле, так как получены извещения о принятии (об отказе в принятии) архивных файлов и ЭСПД.",
                                        "Удаление информации из журнала")
                Case 100
                    Message.Information("Ошибка при удалении сведений об архивном файле.", "Удаление информации из журнала")
                Case Else
                    Message.Information("Необработанный код возврата: " & Info.ReturnValue.ToString, "Удаление информации из журнала")
            End Select
        Else
            Message.Error("Ошибка при удалении информации из журнала.", Info.Error, "Удаление информации из журнала")
        End If

    End Sub

    ''' <summary>
    ''' Generates a PDF copy for each chosen row that has none, stores it and links it. Every chosen
    ''' row must have D_PRED, or nothing is done. After a row is linked, other chosen rows that are
    ''' still unlinked and share its RESIDENT_ID, PS_ID and SPR_ID, with a different GRID_PD_ID, get
    ''' the same copy.
    ''' </summary>
    Private Sub btnCreateECopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateECopy.Click
        If gridSPD.ChosenRowCount = 0 Then
            Message.Information("Выберите документы для формирования электронных копий.", "")
            Exit Sub
        End If
        For Each row As DataGridViewRow In gridSPD.ChosenRows
            If IsDBNull(row.Cells("D_PRED").Value) Then
                Message.Information("Для формирования ЭСПД и включения в архивный файл могут быть выбраны документы, у которых указана дата СПД.", "Для ПД с отсутствующей информацией о включении в справку следует заполнить данные в разделе ""3. Информация о включении в СПД"" в форме ""Редактирование подтверждающего документа"".", Text)
                Exit Sub
            End If
        Next

        Dim listPDIndex = From r In gridSPD.ChosenRows
                Where IsDBNull(r.Cells("GF_FILES_ID").Value)
            Select r.Index
        Dim listPD As List(Of Integer) = listPDIndex.ToList
        ' An empty list means every chosen row already has a link, so nothing is generated.
        If listPD.Count = 0 Then
            Message.Information("Для выбранных СПД уже сопоставлены электронные копии.", "")
            Exit Sub
        End If
        Dim GF_FILES_ID As Integer

        If Message.Question("Сформировать электронные копии для выбранных СПД, у которых нет сопоставления?", "", True) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        lbStatus.Text = "Формирование электронных копий ..."

        prBar.Minimum = 0
        prBar.Maximum = listPD.Count
        prBar.Value = 1

        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        Application.DoEvents()

        For Each row As Integer In listPD
            ' Checked again because an earlier pass may already have linked this row through the
            ' shared-copy step. The grid is reloaded after every save.
            If IsDBNull(gridSPD.Rows(row).Cells("GF_FILES_ID").Value) Then
                GF_FILES_ID = GraficFilesInsert(gridSPD.Rows(row))
                ' GraficFilesInsert returns -1 on any failure, so the row is skipped and the loop
                ' continues.
                If GF_FILES_ID > 0 Then
                    If SaveECopyIDInViolations(gridSPD.Rows(row), GF_FILES_ID) Then
                        Dim RESIDENT_ID As Integer = CInt(gridSPD.Rows(row).Cells("RESIDENT_ID").FormattedValue)
                        Dim PS_ID As Integer = CInt(gridSPD.Rows(row).Cells("PS_ID").FormattedValue)
                        Dim SPR_ID As Integer = CInt(gridSPD.Rows(row).Cells("SPR_ID").FormattedValue)
                        Dim PD_ID As Integer = CInt(gridSPD.Rows(row).Cells("GRID_PD_ID").FormattedValue)

                        ' FormattedValue cells are compared with Integer variables through
                        ' late-bound comparison. Only chosen rows still without a link qualify.
                        Dim listOtherEqualRowsIndex = From r In gridSPD.ChosenRows
                                Where IsDBNull(r.Cells("GF_FILES_ID").Value) AndAlso r.Cells("RESIDENT_ID").FormattedValue = RESIDENT_ID AndAlso r.Cells("PS_ID").FormattedValue = PS_ID _
                            AndAlso r.Cells("SPR_ID").FormattedValue = SPR_ID AndAlso r.Cells("GRID_PD_ID").FormattedValue <> PD_ID
                            Select r.Index
                        Dim listOtherEqualRows As List(Of Integer) = listOtherEqualRowsIndex.ToList
                        If listOtherEqualRows.Count > 0 Then
                            For Each rowIndex In listOtherEqualRows
                                Call SaveECopyIDInViolations(gridSPD.Rows(rowIndex), GF_FILES_ID)
                            Next
                        End If
                    End If
                End If
            End If
            prBar.PerformStep()
            Application.DoEvents()
        Next

        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        prBar.Value = 0
        Message.Information("Формирование электронных копий и сопоставление с ними документов выполнено.", "")
        If gridSPD.RowCount > 0 Then
            lbStatus.Text = (gridSPD.CurrentRow.Index + 1).ToString & " / " & gridSPD.RowCount.ToString()
        End If

    End Sub

    Private Function GraficFilesInsert(ByVal row As DataGridViewRow) As Integer
        Dim RET_FILE_NAME As String
        RET_FILE_NAME = SpecialDirectory.CreateTempFile(GetESPDName(row) & ".pdf")
        FrmReportViewer.Print_SPR_CONFIRM(2, row.Cells("RESIDENT_ID").Value.ToString, row.Cells("PS_ID").Value.ToString,
                                            row.Cells("SPR_ID").Value.ToString, RET_FILE_NAME.Substring(0, RET_FILE_NAME.Length - 4), "PDF", 1)

        Dim ImagePic As Byte() = Nothing
        Try
            ' If the report did not produce a readable file, the error is shown and -1 is returned
            ' before anything is stored.
            ImagePic = IO.File.ReadAllBytes(RET_FILE_NAME)
        Catch ex As Exception
            Message.Error("Ошибка при чтении содержимого файла:" & Chr(13) & Chr(10) & RET_FILE_NAME, ex.Message, Text)
            Return -1
        End Try

        Dim tCom As SqlCommand = Current.Sql.NewSqlCommand("dbo.GRAFIC_FILES_INSERT", CommandType.StoredProcedure)
        With tCom.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", DirectCast(row.Cells("RESIDENT_ID").Value, Integer))
            .AddWithValue("@TYPE_DOC", "SPR_CONFIRM")
            .AddWithValue("@PD_ID", DirectCast(row.Cells("GRID_PD_ID").Value, Integer))
            .AddWithValue("@TYPE_SAVE", 2)
            .AddWithValue("@NAME_DOC", "Справка о подтверждающих документах")
            .AddWithValue("@NAME_FILE", IO.Path.GetFileName(RET_FILE_NAME))
            .AddWithValue("@PIC", ImagePic)
            .AddWithValue("@EXTENSION", "PDF")
            .AddWithValue("@UID", Current.User.UID)
            .Add("@FILES_ID", SqlDbType.Int).Direction = ParameterDirection.Output
            .Add("@ERR_MSG", SqlDbType.NVarChar, 1000).Direction = ParameterDirection.Output
        End With

        Dim Info As Security.ExecuteInfo = Security.Sql.ExecuteCommand(tCom)
        If Info.Status = 0 Then
            Select Case Info.ReturnValue
                Case 0
                    Return DirectCast(tCom.Parameters("@FILES_ID").Value, Integer)
                Case Else
                    Message.Warning(tCom.Parameters("@ERR_MSG").Value & ".", Text)
            End Select
        Else
            Message.Error("Произошла ошибка при добавлении информации электронной копии.", Info.Error, Text)
        End If
        Return -1
    End Function

    ''' <summary>
    ''' The bulk reset and its separator appear only when rows are chosen. View and reset need a
    ''' linked current row, while select needs only a current row.
    ''' </summary>
    Private Sub cntMnuGridSPD_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cntMnuGridSPD.Opening
        mnuMasClearEcopy.Visible = gridSPD.ChosenRowCount > 0
        sepMas.Visible = gridSPD.ChosenRowCount > 0
        If gridSPD.CurrentRow Is Nothing Then
            mnuViewECopy.Enabled = False
            mnuSelectECopy.Enabled = False
            mnuClearEcopy.Enabled = False
            Exit Sub
        End If
        mnuSelectECopy.Enabled = True
        If IsDBNull(gridSPD.CurrentRow.Cells("GF_FILES_ID").Value) Then
            mnuViewECopy.Enabled = False
            mnuClearEcopy.Enabled = False
            Exit Sub
        End If
        mnuViewECopy.Enabled = True
        mnuClearEcopy.Enabled = True

    End Sub

    Private Sub mnuViewECopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewECopy.Click
        ViewECopy()
    End Sub

    Private Sub mnuSelectECopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectECopy.Click
        SelectECopy()
    End Sub

    ''' <summary>
    ''' Passing 0 stores NULL and removes the current row's link.
    ''' </summary>
    Private Sub mnuClearEcopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClearEcopy.Click
        If gridSPD.CurrentRow Is Nothing Then Exit Sub
        SaveECopyIDInViolations(gridSPD.CurrentRow, 0)
    End Sub

    Private Sub mnuMasClearEcopy_Click(sender As Object, e As EventArgs) Handles mnuMasClearEcopy.Click
        If Message.Question("Будет осуществлен сброс сопоставления электронной копии с выбранных строк (" & gridSPD.ChosenRowCount.ToString & ").",
                            "Сбросить сопоставление?", Text, True) = Windows.Forms.DialogResult.No Then Exit Sub
        ' Each call sends NULL for one chosen row and reloads the grid.
        For Each rowIndex In gridSPD.ChosenRowsIndex
            SaveECopyIDInViolations(gridSPD.Rows(rowIndex), 0)
        Next
        Message.Information("Сброс сопоставления электронной копии с выбранных строк выполнен.", "")
    End Sub

    ''' <summary>
    ''' Period changes take effect when a box loses focus, not when the selection changes: the
    ''' number and name are recomputed and the grid is reloaded. The month and decade boxes do the
    ''' same.
    ''' </summary>
    Private Sub cmbYear_LostFocus(sender As Object, e As EventArgs) Handles cmbYear.LostFocus
        SetArchiveFileName()
        FillgridSPD()
    End Sub

    Private Sub cmbMonth_LostFocus(sender As Object, e As EventArgs) Handles cmbMonth.LostFocus
        SetArchiveFileName()
        FillgridSPD()
    End Sub

    Private Sub cmbDecade_LostFocus(sender As Object, e As EventArgs) Handles cmbDecade.LostFocus
        SetArchiveFileName()
        FillgridSPD()
    End Sub

    Private Sub Frm4498U_ESPD_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' One-slot starting array. MakeESPDArchive uses the slot scheme that keeps UBound equal to the
    ''' number of stored names.
    ''' </summary>
    Private aNameFileArc(0) As String
    ''' <summary>
    ''' Filled by MakeESPD, read by MakeESPDArchive, and cleared when writing fails.
    ''' </summary>
    Private listESPD As New List(Of ESPDInfo)
    Private listNameFileArc As New List(Of String)
    ''' <summary>
    ''' Grid row indexes of chosen rows that Check found to clash with an earlier chosen row.
    ''' btnCreateArchive_Click reads them for the follow-up run.
    ''' </summary>
    Private listESPDDoubles As New List(Of Integer)

#Region "Класс информации о перемещенном файле ЭСПД"
    ''' <summary>
    ''' Snapshot of one written copy: its file name and full path, the row keys, and the file's
    ''' times and size, all read once at construction. MakeESPDArchive uses the size to decide
    ''' splits and the rest to write detail rows.
    ''' </summary>
    Private Class ESPDInfo
        Public strESPDFileName As String
        Public strESPDFileNameWithPath As String
        Public intRESIDENT_ID As Integer
        Public intGF_FILES_ID As Integer
        Public intPD_ID As Integer
        Public intVIOLATION_ID As Integer
        Public intVIOLATION_NPP As Integer
        Public dESPDCreationTime As Date
        Public dESPDLastWriteTime As Date
        Public intESPDSize As Integer

        Public Sub New(ByVal sESPDFileName As String, ByVal rowInfo As DataGridViewRow)
            Me.strESPDFileName = IO.Path.GetFileName(sESPDFileName)
            Me.strESPDFileNameWithPath = sESPDFileName
            intRESIDENT_ID = CInt(rowInfo.Cells("RESIDENT_ID").FormattedValue)
            ' GF_FILES_ID is converted without a null test. MakeESPD runs only after Check has
            ' rejected rows whose GF_FILES_ID is null.
            intGF_FILES_ID = CInt(rowInfo.Cells("GF_FILES_ID").FormattedValue)
            intPD_ID = CInt(rowInfo.Cells("GRID_PD_ID").FormattedValue)
            intVIOLATION_ID = CInt(rowInfo.Cells("VIOLATION_ID").FormattedValue)
            intVIOLATION_NPP = CInt(rowInfo.Cells("VIOLATION_NPP").FormattedValue)
            With New IO.FileInfo(strESPDFileNameWithPath)
                Me.dESPDCreationTime = .CreationTime
                Me.dESPDLastWriteTime = .LastWriteTime
                Me.intESPDSize = CInt(.Length)
            End With
        End Sub

    End Class
#End Region

End Class

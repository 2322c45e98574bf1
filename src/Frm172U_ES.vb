' Lets the user pick a bank client, a УК and a range of info-issue dates, loads the matching
' records through the stored procedure U172_INFO_SELECT into DSXml, and shows them in GridDoc with
' a checkbox column. For every checked row it writes the ready message bytes stored in the
' database to the output folder as an XML file, plus an optional additional file. It checks each
' XML file against the XSD schema and logs the result in a text protocol. The intended order is
' btnSelect (CheckUslOtbora, then FillGrid_PS), then btnMakeXML (Check, FillFullPathToXML,
' MakeProtokol, MakeTitleProtokol, MakeXMLFilesPS, which writes the footer and closes the file).
' State shared between the handlers is DSXml, the grid style ts with its column count, the row and
' selection counters, and sFileProtokol, which btnProtocol later opens.
Imports BCCAS.Security
Imports System.IO
Imports System.Math
Imports System.Xml.Schema
Imports System.Xml

Imports ClosedXML.Excel

Public Class Frm172U_ES

    'Переменная для хранения имени файла POfile
    Private sFileProtokol As String = ""

    ''' <summary>
    ''' Holds the single table "ES" filled by FillGrid_PS; Check and MakeXMLFilesPS read it as
    ''' Tables(0), which is that same table because no other table is ever filled into it.
    ''' </summary>
    Private DSXml As New DataSet

    ''' <summary>
    ''' Reused for every fill: its column styles are cleared and rebuilt, so grid column positions
    ''' follow the order of the mapped columns in the procedure result, not the DataTable column
    ''' order.
    ''' </summary>
    Private ts As New DataGridTableStyle 'Стиль таблицы
    ''' <summary>
    ''' Passed with ts to GetColNumberByName, which turns a column name into a grid column index; it
    ''' must equal the number of styles actually added.
    ''' </summary>
    Private tsColumnsCount As Integer = 0       'Количество столбцов в таблице
    ''' <summary>
    ''' Kept equal to the row count of the last fill and reset to 0 whenever the grid is emptied;
    ''' the select-all loops and the row counter label rely on it.
    ''' </summary>
    Private GridDocCount As Integer = 0         'Колчество строк в Списке платежных распоряжений

    ''' <summary>
    ''' Set by Check to the number of checked rows and used only in the progress text of
    ''' MakeXMLFilesPS ("processed N of M").
    ''' </summary>
    Private intCountSelectPS As Integer

    ''' <summary>
    ''' Row k of its first table matches item k+1 of cmbResidents, because item 0 is the "&lt; все
    ''' &gt;" entry; the same offset of one applies to DS_PS and cmbPS.
    ''' </summary>
    Dim DS_Residents As New DataSet
    Dim DS_PS As New DataSet

    Private Sub Frm172U_ES_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Текущая дата
        Me.tbD_BEG.Text = Format(gBaseDate, "dd.MM.yyyy")
        ' Both ends of the range start at the base date, so an immediate search covers only that
        ' one day.
        Me.tbD_END.Text = Format(gBaseDate, "dd.MM.yyyy")

        'Путь к формированию сообщений
        TbFilePath.Text = gPathToES172U
        ' An empty saved path is allowed here; it only has to be filled in before generation, and
        ' btnMakeXML_Click then stores it.
        If gPathToES172U.Trim.Length > 0 Then
            If Not Directory.Exists(gPathToES172U) Then
                ' This is only a warning: the form still opens, and Check blocks generation until
                ' the folder exists.
                MsgBox("Указан не существующий путь к каталогу с электронными сообщениями.", MsgBoxStyle.Exclamation, Me.Text)
            End If
        End If

        'Чтение списка Клиентов Банка
        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        ' On a non-zero result the combo is emptied entirely, even the "< все >" entry, which is
        ' why btnClear_Click checks the item count before selecting index 0.
        If Read_Residents(cmbResidents, DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
        Else
            cmbResidents.SelectedIndex = 0
        End If

        'Чтение списка Участников ВЭД
        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        ' Until a client is chosen the УК list holds only "< все >", so FillGrid_PS passes NULL
        ' for the УК filter.
        cmbPS.SelectedIndex = 0

        ' Search in the УК list has no use until cmbResidents_SelectedIndexChanged loads more than
        ' the "< все >" entry.
        btnFindPS.Enabled = False

        ' Grid-related buttons stay disabled until FillGrid_PS returns at least one row.
        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        btnPrint.Enabled = False
        btnMakeXML.Enabled = False
        cmbResidents.Focus()

        SetLabelsBold(Me)

        ' Runs after the form is set up, so the duplicate-number warning appears each time the
        ' form is opened.
        CheckPSDouble()
    End Sub

    ''' <summary>
    ''' Warns when УК records with the same number exist and offers to export them to an Excel
    ''' workbook; nothing happens when the query returns Nothing or no rows.
    ''' </summary>
    Private Sub CheckPSDouble()
        Dim DT As DataTable

        'Проверка списка УК c одинаковыми лицевыми счетами
        DT = PS_SELECT_DOUBLE("0")

        If Not DT Is Nothing Then
            If DT.Rows.Count > 0 Then
                ' The export runs only when the user answers Yes; any other answer just continues
                ' with the form.
                If BCCAS.Message.Question("Внимание!" & vbCrLf &
                                          "В базе данных валютного контроля обнаружены состоящие на учёте УК с одинаковыми номерами.",
                                          "Сформировать файл MS Excel с информацией о таких УК?", True) = DialogResult.Yes Then
                    PS_DOUBLE_TO_EXCEL(DT)
                End If
            End If
        End If
    End Sub

    ''' <summary>Формирует полный путь к создаваемым файлам выходного сообщения ЭС</summary>
    ''' <param name="Path">Полный путь к создаваемым файлам выходного сообщения ЭС</param>
    Private Sub FillFullPathToXML(ByRef Path As String)
        ' Starts from the trimmed output folder; the subfolder is appended only when the checkbox
        ' is set and a name is given, which Check has already required.
        Path = TbFilePath.Text.Trim
        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length > 0 Then
            Path = Path & "\" & tbNewDirectory.Text.Trim
            ' The subfolder is created on demand, so later runs with the same name write into the
            ' existing folder.
            If Not Directory.Exists(Path) Then 'Создание каталога
                Directory.CreateDirectory(Path)
            End If
        End If
    End Sub

    Private Sub btnMakeXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeXML.Click
        Dim sPathToXML As String = ""
        ' Check must pass first; it also sets intCountSelectPS, which MakeXMLFilesPS shows in its
        ' progress text.
        If Check() Then
            FillFullPathToXML(sPathToXML)
            Dim intNFileProtokol As Integer = 0    'Номер файла POfile
            ' Builds a stamp from the base date's year, zero-padded month and day, followed by the
            ' current time as HHmm; month 3, day 5 at 14:07 gives the year followed by 03051407.
            ' Runs started in the same minute therefore produce the same protocol name.
            Dim sBaseDateToFile As String = gBaseDate.Year.ToString &
                                            If(gBaseDate.Month < 10, "0" & gBaseDate.Month.ToString, gBaseDate.Month.ToString) &
                                            If(gBaseDate.Day < 10, "0" & gBaseDate.Day.ToString, gBaseDate.Day.ToString) &
                                            Format(DateTime.Now, "HHmm")
            ' The protocol goes to the common protocol folder, not to the message folder.
            Dim sNameFileProtokol As String = gPathProtokol & "\172U_ES" & sBaseDateToFile & ".txt"
            'Создаём и открываем файл sNameFileProtokol и записываем в секцию Шапки 
            If MakeProtokol(sNameFileProtokol, intNFileProtokol) = 0 Then
                'Запись секции шапки
                If MakeTitleProtokol(sNameFileProtokol, intNFileProtokol, sPathToXML) = 0 Then
                    'Блокируем форму от изменений
                    SetFormDisabled()
                    ' MakeXMLFilesPS writes the footer and closes the protocol itself on success;
                    ' on failure it exits early and leaves the file open for the Else branch
                    ' below.
                    If MakeXMLFilesPS(sPathToXML, intNFileProtokol, sNameFileProtokol) Then
                        MsgBox("Сформированы электронные сообщения ( ЭС ) по выбранным из списка УК и записаны в каталог:" & vbCrLf &
                               sPathToXML & vbCrLf & vbCrLf & vbCrLf &
                               "Внимание !" & vbCrLf &
                               "Для дальнейшего формирования архивного файла электронные сообщения необходимо:" & vbCrLf &
                               "1. Подписать усиленной квалифицированной электронной подписью (УКЭП);" & vbCrLf &
                               "2. Сжать методом GZIP и зашифровать с использованием ключа шифрования.", , Me.Text)
                        ' Reloads the grid without the "nothing found" message so the list
                        ' reflects the current database state after generation.
                        FillGrid_PS(False)
                        'Отображение формы Протокола
                        btnProtocol_Click(Me, EventArgs.Empty)
                    Else
                        ' On failure the partial protocol is closed and deleted; errors here are
                        ' ignored so the form is still re-enabled below.
                        Try
                            FileClose(intNFileProtokol) 'Закрываем файл sNameFileProtokol
                            System.IO.File.Delete(sNameFileProtokol)
                        Catch ex As Exception
                        End Try
                    End If

                    ' Re-enabled after both success and failure, undoing SetFormDisabled.
                    SetFormEnabled()

                    ' The folder is saved as a setting only when no path was saved before; a path
                    ' that is already saved is never overwritten from here.
                    If gPathToES172U.Trim.Length = 0 Then
                        'Сохранение пути к каталогу с электронными сообщениями
                        gPathToES172U = TbFilePath.Text.Trim
                        ' A failure to save the setting is ignored; the path is still kept in
                        ' gPathToES172U for this session.
                        Try
                            SetPath(False, "PathToES172U", TbFilePath.Text.Trim)
                        Catch ex As Exception
                        End Try
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>Проверка условий перед формированием выходного XML-сообщения</summary>
    ''' <returns>True - проверка прошла успешно</returns>
    Private Function Check() As Boolean
        ' Checks run in a fixed order: folder given, folder exists, subfolder name, date range,
        ' then at least one checked row. The first failure shows a message, focuses the offending
        ' control and returns False.
        Dim intCountSelect As Integer = 0
        Check = False
        If TbFilePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к каталогу с электронными сообщениями.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowser.Focus()
        ElseIf Not Directory.Exists(TbFilePath.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с электронными сообщениями.", MsgBoxStyle.Exclamation, Me.Text)
            TbFilePath.Focus()
        ElseIf chkNewDirectory.Checked AndAlso tbNewDirectory.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Me.Text)
            tbNewDirectory.Focus()
        ElseIf tbD_BEG.Text.Trim.Length = 0 Or tbD_END.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Диапазон Дат выдачи информации о соблюдении порядка оплаты поставки природного газа.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_BEG.Focus()
        Else
            Dim i As Integer = 0
            ' Loops over Tables(0) but reads through the name in ts.MappingName; both refer to the
            ' "ES" table, so the row indexes agree.
            For i = 0 To DSXml.Tables(0).Rows.Count - 1
                If DSXml.Tables(ts.MappingName.Trim.ToString).Rows(i).Item("SELECT_FLAG") = True Then
                    intCountSelect += 1
                End If
            Next
            ' Stored for MakeXMLFilesPS so its progress text can show the total to process.
            intCountSelectPS = intCountSelect

            If intCountSelect = 0 Then
                Beep()
                MsgBox("В списке не выбран ни один УК.", MsgBoxStyle.Exclamation, Me.Text)
                GridDoc.Focus()
            Else
                Check = True
            End If
        End If
    End Function

    'Проверка условий отбора
    Private Function CheckUslOtbora() As Boolean
        ' Validates the search filters before FillGrid_PS runs; dates are compared through
        ' FormatDateForEqual. The first failed rule focuses a date box and returns False.
        CheckUslOtbora = False
        If tbD_BEG.Text.Trim.Length = 0 Or tbD_END.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_BEG.Focus()
        ElseIf tbD_BEG.Text.Trim.Length <> 0 And tbD_END.Text.Trim.Length <> 0 AndAlso FormatDateForEqual(tbD_BEG.Text) > FormatDateForEqual(tbD_END.Text) Then
            Beep()
            MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_BEG.Focus()
        ElseIf FormatDateForEqual(tbD_BEG.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Даты, указанные в диапазоне, не должны превышать текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_BEG.Focus()
        ElseIf FormatDateForEqual(tbD_BEG.Text.Trim) < FormatDateForEqual("01.04.2022") Then
            Beep()
            MsgBox("Даты, указанные в диапазоне, не должны быть ранее даты вступления в силу 246-П.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_BEG.Focus()
        ElseIf FormatDateForEqual(tbD_END.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Даты, указанные в диапазоне, не должны превышать текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_END.Focus()
        Else
            CheckUslOtbora = True
        End If
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>Заполнение Грид-а списка УК из DSXml</summary>
    Private Sub FillGrid_PS(ByVal pFlagShowMsg As Boolean)
        ' Rebuilds the grid from scratch: it clears the display, runs the selection procedure with
        ' the current filters, builds column styles for the known columns and sets button states
        ' from the row count.
        Try
            GridDoc.CaptionVisible = False
            GridDoc.CaptionText = ""
            LbCount.Text = ""
            LbToolBar.Text = ""
            GridDocCount = 0

            GridDoc.DataSource = Nothing
            GridDoc.TableStyles.Clear()

            Dim Col As Integer

            'Значения переменных для отбора
            Dim sRESIDENT_ID As String = "NULL"
            Dim sPS_ID As String = "NULL"
            Dim sD_BEG As String = "NULL"
            Dim sD_END As String = "NULL"

            ' SelectedIndex minus one maps the combo item to its DataSet row because of the "< все
            ' >" entry at index 0.
            If cmbResidents.SelectedIndex > 0 Then sRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
            If cmbPS.SelectedIndex > 0 Then sPS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("PS_ID").ToString.Trim

            If tbD_BEG.Text.Trim.Length > 0 Then sD_BEG = FormatDateForSQL(tbD_BEG.Text.Trim)
            If tbD_END.Text.Trim.Length > 0 Then sD_END = FormatDateForSQL(tbD_END.Text.Trim)

            ' FLAG_INFO_RESULT is fixed at 1 for this form; BANK_ID comes from the global bank
            ' setting.
            Dim command As New SqlClient.SqlDataAdapter("EXECUTE U172_INFO_SELECT  " &
                                                        "@BANK_ID              = " & gBANK_ID.ToString &
                                                        ",  @RESIDENT_ID          = " & sRESIDENT_ID &
                                                        ",  @PS_ID                = " & sPS_ID &
                                                        ",  @FLAG_INFO_RESULT     = 1, @D_BEG                = " & sD_BEG &
                                                        ",  @D_END                = " & sD_END, gConString)

            ' Clear removes the old rows while the table is kept, so Fill into "ES" refills the
            ' same Tables(0).
            DSXml.Clear()
            command.SelectCommand.CommandTimeout = gCommandTimeout
            command.Fill(DSXml, "ES")

            GridDoc.Enabled = True
            GridDoc.DataSource = DSXml
            GridDoc.DataMember = "ES"
            tsColumnsCount = 0

            'установка стилей DataGrid-а
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ts.MappingName = "ES"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray    'Цвет фона строк DataGrid-а (из серии)
            ts.BackColor = Color.WhiteSmoke

            ts.PreferredRowHeight = 19

            ' Only the columns named in the Select Case get a style; any other column returned by
            ' the procedure stays hidden and cannot be found by GetColNumberByName.
            For Col = 0 To DSXml.Tables(0).Columns.Count - 1
                'создаем экземпляры
                Dim TextCol As New DataGridTextBoxColumn
                Dim CheckCol As New DataGridBoolColumn

                'задаем свойства колонок
                TextCol.ReadOnly = True
                TextCol.NullText = ""
                TextCol.Alignment = HorizontalAlignment.Left
                CheckCol.ReadOnly = True
                CheckCol.NullText = ""
                CheckCol.Alignment = HorizontalAlignment.Center
                CheckCol.AllowNull = False

                ' GridDoc_Click toggles grid column 0, which is the checkbox only while
                ' SELECT_FLAG is the first of these mapped columns in the procedure result.
                Select Case DSXml.Tables(0).Columns(Col).ColumnName.Trim
                    Case "SELECT_FLAG"
                        CheckCol.HeaderText = "Сформировать" & vbCrLf & "ЭС"
                        CheckCol.MappingName = "SELECT_FLAG"
                        CheckCol.Width = 100
                        ts.GridColumnStyles.Add(CheckCol)
                        tsColumnsCount += 1
                    Case "RESIDENT_ID"
                        TextCol.HeaderText = ""
                        TextCol.MappingName = "RESIDENT_ID"
                        ' Width 0 hides the ID columns while keeping them in ts, so btnPrint_Click
                        ' can still read RESIDENT_ID, PS_ID and NPP from the current row.
                        TextCol.Width = 0
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1
                    Case "PS_ID"
                        TextCol.HeaderText = ""
                        TextCol.MappingName = "PS_ID"
                        TextCol.Width = 0
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1
                    Case "PARTNER_ID"
                        TextCol.HeaderText = ""
                        TextCol.MappingName = "PARTNER_ID"
                        TextCol.Width = 0
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1
                    Case "N_PS"
                        TextCol.HeaderText = "Номер УК"
                        TextCol.MappingName = "N_PS"
                        TextCol.Width = 160
                        TextCol.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1
                    Case "D_PS"
                        TextCol.HeaderText = "Дата" & vbCrLf & "постановки" & vbCrLf & "на учёт УК"
                        TextCol.MappingName = "D_PS"
                        TextCol.Width = 120
                        TextCol.Alignment = HorizontalAlignment.Center
                        TextCol.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1
                    Case "INFO_DATE"
                        TextCol.HeaderText = "Дата выдачи" & vbCrLf & "информации" & vbCrLf & "о соблюдении" & vbCrLf & "порядка оплаты газа"
                        TextCol.MappingName = "INFO_DATE"
                        TextCol.Width = 170
                        TextCol.Alignment = HorizontalAlignment.Center
                        TextCol.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1
                    Case "NPP"
                        TextCol.HeaderText = "Порядковый номер выдачи" & vbCrLf & "информации о соблюдении" & vbCrLf & "порядка оплаты газа"
                        TextCol.MappingName = "NPP"
                        TextCol.Width = 250
                        TextCol.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1
                    Case "INFO_RESULT"
                        TextCol.HeaderText = "Результат проверки" & vbCrLf & "соблюдения требований"
                        TextCol.MappingName = "INFO_RESULT"
                        TextCol.Width = 250
                        TextCol.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1
                    Case "NAMER"
                        TextCol.HeaderText = "Наименование" & vbCrLf & "Клиента Банка"
                        TextCol.MappingName = "NAMER"
                        TextCol.Width = 150
                        TextCol.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1
                End Select
            Next

            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)

            GridDoc.Refresh()
            GridDocCount = DSXml.Tables(0).Rows.Count
            ' Shows the current row as one-based over the total; row index 2 of 10 rows gives "3 /
            ' 10", and an empty list gives "0 / 0".
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
            LbToolBar.Text = ""
            If GridDocCount > 0 Then
                ' The status bar shows the client name of the current row; this is skipped for an
                ' empty list, where no row exists to read.
                LbToolBar.Text = IIf(GridDocCount = 0, "", GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString.Trim)
            End If

            If GridDocCount > 0 Then
                btnSelectAll.Enabled = True
                btnUnSelectAll.Enabled = True
                btnMakeXML.Enabled = True
                btnPrint.Enabled = True
            Else
                btnSelectAll.Enabled = False
                btnUnSelectAll.Enabled = False
                btnMakeXML.Enabled = False
                btnPrint.Enabled = False

                ' The "nothing found" message appears only when the caller asks for it; refreshes
                ' after generation or after the journal pass False.
                If pFlagShowMsg Then
                    MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
                End If
            End If

            'Блокировка выполнения команды "Сформировать ЭС" Пользователю АУДИТ
            If BCCAS.Current.User.IsAUDIT Then
                ' Checked after the row-count logic so that an AUDIT user never gets the generate
                ' button, even when rows exist.
                btnMakeXML.Enabled = False
            End If
            btnMakeXML.Focus()
        Catch ex As Exception
            MsgError("Ошибка при отборе УК." & vbCrLf & ex.ToString, Me.Text)
        Finally
            ' Закрыть соединение с БД.
            gConString.Close()
        End Try
    End Sub

    ''' <summary>Изменение ячейки Грид-а</summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GridDoc.CurrentCellChanged
        ' Same counter formula as in FillGrid_PS, kept up to date as the current cell moves.
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
        LbToolBar.Text = If(GridDocCount = 0, "", GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString.Trim)
    End Sub


    Private Sub GridDoc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GridDoc.Click
        Dim oPoint As System.Drawing.Point = GridDoc.PointToClient(MousePosition)
        Dim oHTI As DataGrid.HitTestInfo = GridDoc.HitTest(oPoint)

        ' A Row of -1 means the click was not on a data row, so header clicks are ignored; only
        ' clicks in column 0 flip the checkbox value.
        If oHTI.Row >= 0 And oHTI.Column = 0 Then
            GridDoc.Item(oHTI.Row, 0) = Not CType(GridDoc.Item(oHTI.Row, 0), Boolean)
        End If
    End Sub

    ''' <summary>
    ''' For each checked row it exports the stored XML, validates it, and writes one protocol line
    ''' with either "Соответствует" or the first schema error plus one continuation line per further
    ''' error. At the end it writes the footer, closes the protocol and remembers its name. It
    ''' returns False only when an export fails, and in that case it leaves the protocol open for
    ''' the caller to close.
    ''' </summary>
    Private Function MakeXMLFilesPS(ByVal sPathToXML As String,
                                    ByVal iNFileProtokol As Integer,
                                    ByVal sNameFileProtokol As String) As Boolean
        Dim DSExp As New DataSet
        Dim i As Integer
        ' Counts files with at least one schema error, not the number of errors.
        Dim lngCountWarning As Long

        MakeXMLFilesPS = False
        Cursor.Current = Cursors.WaitCursor 'Устанавливаем курсор в режим ожидания
        Cursor.Current = Cursors.WaitCursor 'Устанавливаем курсор в режим ожидания

        Dim sLbToolBarText As String = LbToolBar.Text  'Сохраняем текс в строке состояния LbToolBar
        Dim iCountRec As Integer = 0

        Dim xmlDSRowCount As Integer
        Dim FileName As String
        Dim dtStart As Date = DateTime.Now

        ' Holds the last row index, so the loop runs from 0 to Count-1 and does nothing when there
        ' are no rows.
        xmlDSRowCount = DSXml.Tables(0).Rows.Count - 1
        For i = 0 To xmlDSRowCount
            If DSXml.Tables(0).Rows(i).Item("SELECT_FLAG") = True Then
                iCountRec += 1

                ' This name must match the name U172ViewES builds from the same N_PS, because
                ' validation below opens sPathToXML\FileName.
                FileName = MakeXMlFileName_172U(DSXml.Tables(0).Rows(i).Item("N_PS"))

                Dim sFileNameDop As String = ""
                ' Document mode 0 writes the XML (and any additional file) into sPathToXML;
                ' sFileNameDop returns the additional file name or "".
                If Not U172ViewES(DSXml.Tables(0).Rows(i).Item("RESIDENT_ID"),
                                   DSXml.Tables(0).Rows(i).Item("PS_ID"),
                                   DSXml.Tables(0).Rows(i).Item("NPP"),
                                   DSXml.Tables(0).Rows(i).Item("N_PS"),
                                   sPathToXML,
                                   0, sFileNameDop) Then

                    MsgError("Ошибка при формировании электронного сообщения.", Me.Text)
                    Cursor.Current = Cursors.Default
                    ' Stops at the first failed export; files already written stay in the folder,
                    ' and the footer and file close are left to the caller's failure branch.
                    Exit Function
                End If

                Dim strErrors As List(Of String)

                'Выявление ошибок соответствия XML XSD-схеме
                strErrors = GetXSDValidationErrors(sPathToXML & "\" & FileName)

                ' Each protocol column is padded to line up under the header written by
                ' MakeTitleProtokol.
                If strErrors.Count = 0 Then
                    Print(iNFileProtokol,
                          iCountRec.ToString.PadLeft(8) + "   " +
                          CStr(DSXml.Tables(0).Rows(i).Item("N_PS")) + "   " +
                          FileName + "   " +
                          sFileNameDop.PadLeft(42) + "        " +
                          "Соответствует" & vbNewLine)
                Else
                    Print(iNFileProtokol,
                           iCountRec.ToString.PadLeft(8) + "   " +
                           CStr(DSXml.Tables(0).Rows(i).Item("N_PS")) + "   " +
                           FileName + "   " +
                           sFileNameDop.PadLeft(42) + "        " +
                           strErrors.Item(0) & vbCrLf)
                    ' Errors after the first go on their own lines, indented with blanks so the
                    ' text stays in the result column.
                    For j As Integer = 1 To strErrors.Count - 1
                        Print(iNFileProtokol, ("".PadLeft(8) + "   " +
                               "".PadLeft(22) + "   " +
                               "".PadLeft(39) +
                               "".PadLeft(39) + "        " + strErrors.Item(j) & vbCrLf))
                    Next
                    lngCountWarning += 1
                End If

                LbToolBar.Text = "Обработан " & iCountRec.ToString & " из " &
                    intCountSelectPS.ToString & " выбранных УК"
            End If
            ' Lets the form repaint the progress text on every row, checked or not, during a long
            ' run.
            System.Windows.Forms.Application.DoEvents()

        Next

        ' The footer result is not acted on; the protocol is closed in either case.
        If MakeFootProtokol(sNameFileProtokol, iNFileProtokol, iCountRec, lngCountWarning) <> 0 Then

        End If

        FileClose(iNFileProtokol) 'Закрываем файл sNameFileProtokol

        ' Recorded only after a complete run, so btnProtocol_Click opens the latest finished
        ' protocol.
        sFileProtokol = sNameFileProtokol
        btnProtocol.Visible = True

        LbToolBar.Text = sLbToolBarText
        Cursor.Current = Cursors.Default 'Устанавливаем курсор в исходный режим
        MakeXMLFilesPS = True
    End Function

    ''' <summary>Выгрузка ЭС из БД в файл: document = 0 - XML в каталог sPathToFile, 1 - PDF во временный файл с просмотром</summary>
    Private Function U172ViewES(ByVal intRESIDENT_ID As Integer,
                                ByVal intPS_ID As Integer,
                                ByVal intNPP As Integer,
                                ByVal sN_PS As String,
                                ByVal sPathToFile As String,
                                ByVal document As Integer,
                                Optional ByRef sFileNameDop As String = "") As Boolean
        Try
            Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.U172_INFO_SELECT_BY_ID", CommandType.StoredProcedure)
            With cmd.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                .AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
                .AddWithValue("@PS_ID", intPS_ID)
                .AddWithValue("@NPP", intNPP)
            End With
            Dim info As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
            ' A failed query is reported with its error and ends the call before any file is
            ' touched.
            If info.Status <> ExecuteCommandStatus.Success Then
                BCCAS.Message.Error("Произошла ошибка при считывании данных запроса из БД.", info.Error, Me.Text)
                Return False
            End If

            If info.DT.Rows.Count > 0 Then
                Dim bytesES As Byte() = Nothing
                If document = 0 Then
                    ' CType needs a byte array here; a NULL column cannot be converted, so the
                    ' call ends in the Catch block.
                    bytesES = CType(info.DT.Rows(0).Item("ES_XML"), Byte())
                Else
                    bytesES = CType(info.DT.Rows(0).Item("ES_PDF"), Byte())
                End If

                ' Cuts fixed positions out of N_PS: a number shaped like AAAAAAAA/BBBB/CCCC/D/E
                ' gives VBKAAAAAAAA_BBBB_CCCC_D_E_ followed by the first four and the
                ' sixth-to-ninth characters of gBankRegNumber. A shorter N_PS (under 22
                ' characters) or a short bank number throws and goes to the Catch block.
                Dim sFileName As String = "VBK" & sN_PS.Substring(0, 8) & "_" & sN_PS.Substring(9, 4) & "_" &
                                          sN_PS.Substring(14, 4) & "_" & sN_PS.Substring(19, 1) & "_" & sN_PS.Substring(21, 1) & "_" &
                                          gBankRegNumber.Substring(0, 4) & "_" & gBankRegNumber.Substring(5, 4) &
                                          If(document = 0, ".xml", ".pdf")

                ' Reset on every found row, so the caller never sees a name left over from a
                ' previous call.
                sFileNameDop = If(Not IsDBNull(info.DT.Rows(0).Item("ES_XML_DOP_FILENAME")),
                                  info.DT.Rows(0).Item("ES_XML_DOP_FILENAME").ToString.Trim, "")

                Dim sFullFileName As String = ""
                If document = 0 Then
                    sFullFileName = sPathToFile & "\" & sFileName
                    ' The additional file is written only in XML mode and only when its name is
                    ' not blank; it goes next to the main file under its stored name.
                    If sFileNameDop.Trim.Length > 0 Then
                        Dim bytesDop As Byte() = Nothing
                        bytesDop = CType(info.DT.Rows(0).Item("ES_XML_DOP"), Byte())
                        File.WriteAllBytes(sPathToFile & "\" & sFileNameDop, bytesDop)
                    End If
                Else
                    sFullFileName = BCCAS.SpecialDirectory.CreateTempFile(sFileName)
                End If

                ' WriteAllBytes replaces any existing file with the same name, so a repeated run
                ' overwrites earlier output.
                File.WriteAllBytes(sFullFileName, bytesES)

                If document = 1 Then
                    ShowByViewerFromReestr(sFullFileName, Me.Handle, False)
                End If
                U172ViewES = True
            End If
        Catch ex As Exception
            BCCAS.Message.Error("Ошибка при просмотре файла ЭС.", ex, Me.Text)
            U172ViewES = False
        End Try
    End Function

    ''' <summary>
    ''' Locks the file, filter and content groups and every action button for the duration of
    ''' generation; SetFormEnabled is the matching unlock.
    ''' </summary>
    Private Sub SetFormDisabled()
        GbFile.Enabled = False
        GbUslOtbora.Enabled = False
        GbContent.Enabled = False
        btnMakeXML.Enabled = False
        btnJournal.Enabled = False
        btnClose.Enabled = False
        btnMakeARJ.Enabled = False
    End Sub

    Private Sub SetFormEnabled()
        GbFile.Enabled = True
        GbUslOtbora.Enabled = True
        GbContent.Enabled = True
        btnMakeXML.Enabled = True
        btnJournal.Enabled = True
        btnClose.Enabled = True
        btnMakeARJ.Enabled = True
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Filters are locked and the old grid is cleared first, so a failed filter check leaves an
        ' empty list rather than stale rows that no longer match the filters.
        GbFile.Enabled = False
        GbUslOtbora.Enabled = False

        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        btnMakeXML.Enabled = False
        btnPrint.Enabled = False

        GridDoc.DataSource = Nothing
        GridDoc.TableStyles.Clear()
        GridDocCount = 0
        LbCount.Text = ""
        LbToolBar.Text = ""

        'Проверка Условий отбора, заполнение Грид-а
        If CheckUslOtbora() Then FillGrid_PS(True)

        GbFile.Enabled = True
        GbUslOtbora.Enabled = True
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' The client combo may be empty after a failed read at load time, so index 0 is set only
        ' when items exist.
        If cmbResidents.Items.Count > 0 Then
            cmbResidents.SelectedIndex = 0
        End If
        cmbPS.SelectedIndex = 0
        tbD_BEG.Text = Format(gBaseDate, "dd.MM.yyyy")
        tbD_END.Text = Format(gBaseDate, "dd.MM.yyyy")
    End Sub


    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim sFolder As String = TbFilePath.Text.Trim
        If sFolder.Length > 0 Then
            ' A trailing backslash is removed before the existence test so that Dir checks the
            ' folder itself.
            If sFolder.Substring(sFolder.Length - 1, 1) = "\" Then
                sFolder = sFolder.Substring(0, sFolder.Length - 1)
            End If
            Try
                ' Dir returns a non-empty name only for an existing directory; errors from odd
                ' paths are ignored and the dialog then opens without a preset folder.
                If Dir(sFolder, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = sFolder
                End If
            Catch ex As Exception
            End Try
        End If

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            TbFilePath.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        ' Enter moves focus through client, then УК, then start date, then onward by tab order,
        ' and is marked handled so it does no other work.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbPS.Focus()
        End If
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_BEG.Focus()
        End If
    End Sub

    Private Sub txtD_DOC_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtD_DOC_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtD_DOC_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_BEG.LostFocus
        ' Formatting on leaving the box and filtering on each change keep the text in the
        ' dd.MM.yyyy form the date checks expect.
        FormatInputDate(Me.tbD_BEG, True)
    End Sub

    Private Sub txtD_DOC_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_BEG.TextChanged
        FiltrInputDate(Me.tbD_BEG)
    End Sub

    Private Sub txtD_DOC_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.LostFocus
        FormatInputDate(Me.tbD_END, True)
    End Sub

    Private Sub txtD_DOC_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.TextChanged
        FiltrInputDate(Me.tbD_END)
    End Sub

    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        ' Picking a real client reloads the УК list for that client (mode 3); picking "< все >"
        ' resets it to the single "< все >" item.
        If cmbResidents.SelectedIndex > 0 Then
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0

            ' A RESIDENT_ID of zero or less empties the УК list and leaves early, so the btnFindPS
            ' state is not updated in that case.
            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 Then
                If Read_PS_By_Resident2(cmbPS, DS_PS, DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"), 3) = 0 Then
                    cmbPS.SelectedIndex = 0
                Else
                    ' On a read failure the list is emptied entirely, which also disables
                    ' btnFindPS below.
                    cmbPS.Items.Clear()
                End If
            Else
                cmbPS.Items.Clear()
                Exit Sub
            End If

        Else
            'Чтение списка Участников ВЭД
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
        End If
        ' Search is enabled only when the list holds at least one real УК besides "< все >".
        If cmbPS.Items.Count > 1 Then
            btnFindPS.Enabled = True
        Else
            btnFindPS.Enabled = False
        End If
    End Sub

    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        ' The current row is saved and restored so the cursor returns to where the user was after
        ' every row has been set.
        Dim iCurrentRowIndex As Integer = GridDoc.CurrentRowIndex
        Dim i As Integer
        For i = 0 To GridDocCount - 1
            ' Writes through the grid using the column found by name, so it works wherever
            ' SELECT_FLAG sits among the styled columns.
            GridDoc.Item(i, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True
        Next
        GridDoc.CurrentRowIndex = iCurrentRowIndex
    End Sub

    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        Dim iCurrentRowIndex As Integer = GridDoc.CurrentRowIndex
        Dim i As Integer
        For i = 0 To GridDocCount - 1
            GridDoc.Item(i, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = False
        Next
        GridDoc.CurrentRowIndex = iCurrentRowIndex
    End Sub

    Private Sub btnJournal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJournal.Click
        Dim FrmJournal As New Frm172U_ES_JOURNAL        'Открываем форму Журнала
        FrmJournal.ShowDialog()

        ' The journal is modal; after it closes the grid is reloaded silently with the current
        ' filters.
        FillGrid_PS(False)

    End Sub

    Private Sub cmbAction_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' Reads the keys of the current row from the hidden ID columns and the visible N_PS, then
        ' shows the stored PDF; no folder is needed in that mode.
        Dim inhID, inPSID, innpp As Integer
        Dim snPS As String
        inhID = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "RESIDENT_ID"))
        inPSID = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PS_ID"))
        innpp = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NPP"))
        snPS = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "N_PS")).ToString.Trim
        U172ViewES(inhID, inPSID, innpp, snPS, "", 1)
    End Sub

    Private Sub chkNewDirectory_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNewDirectory.CheckedChanged
        ' The subfolder name is editable only while the box is checked; checking it with an empty
        ' name fills in the current date as dd.MM.yyyy, and unchecking clears it.
        tbNewDirectory.Enabled = chkNewDirectory.Checked
        If (chkNewDirectory.Checked) And (tbNewDirectory.Text.Trim.Length = 0) Then
            tbNewDirectory.Text = Format(BCCAS.Current.Date, "dd.MM.yyyy")
        End If
        If Not chkNewDirectory.Checked Then tbNewDirectory.Text = ""
    End Sub

    Private Sub tbNewDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        ' FiltrFileName is applied on every change because the text becomes a directory name in
        ' FillFullPathToXML.
        FiltrFileName(Me.tbNewDirectory)
    End Sub

    ''' <summary>Открытие формы "Архивный файл"</summary>
    Private Sub btnMakeARJ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMakeARJ.Click
        ' The archive form is modal and works separately from the grid state of this form.
        Dim FrmARJ As New Frm172U_ES_ARJ        'Открываем форму формирования архивного файла
        FrmARJ.ShowDialog()
    End Sub

    Private Sub btnMonth_D_BEG_Click(sender As Object, e As EventArgs) Handles btnMonth_D_BEG.Click
        Dim myForm As FrmMonth
        myForm = New FrmMonth(tbD_BEG.Text.Trim, False)
        myForm.ShowDialog()
        ' The returned date is used only when the calendar gives a non-empty value; otherwise the
        ' old text is kept.
        tbD_BEG.Text = IIf(myForm.sDate.Trim.Length > 0, myForm.sDate.Trim, tbD_BEG.Text)
    End Sub

    Private Sub btnMonth_D_END_Click(sender As Object, e As EventArgs) Handles btnMonth_D_END.Click
        Dim myForm As FrmMonth
        myForm = New FrmMonth(tbD_END.Text.Trim, False)
        myForm.ShowDialog()
        tbD_END.Text = IIf(myForm.sDate.Trim.Length > 0, myForm.sDate.Trim, tbD_END.Text)
    End Sub

    ''' <summary>Поиск Клиентов Банка в Комбо-боксе</summary>
    Private Sub btnFindResident_Click(sender As Object, e As EventArgs) Handles btnFindResident.Click
        ' The name search covers the client combo; the УК search in btnFindPS_Click uses different
        ' flags and no type.
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    ''' <summary>Поиск УК в Комбо-боксе</summary>
    Private Sub btnFindPS_Click(sender As Object, e As EventArgs) Handles btnFindPS.Click
        FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

    ''' <summary>Запись шапки в файл протокола при формировании электронных сообщений</summary>
    ''' <param name="strNameFileProtokol">Наименование файла протокола</param>
    ''' <param name="intNFileProtokol">Номер файла - результат вызова функции FileOpen</param>
    ''' <returns>0 - нет ошибок</returns>
    Private Function MakeTitleProtokol(ByVal strNameFileProtokol As String,
                                       ByVal intNFileProtokol As Integer, ByVal PathToFiles As String) As Integer
        Try
            Print(intNFileProtokol, "=============================================================================================================================================================" & vbCrLf)
            Print(intNFileProtokol, "             Протокол формирования электронных сообщений с информацией о соблюдении порядка оплаты поставки природного газа          " & vbCrLf)
            Print(intNFileProtokol, "=============================================================================================================================================================" & vbCrLf)
            Print(intNFileProtokol, " " & vbCrLf)
            Print(intNFileProtokol, "Файл протокола   : " & strNameFileProtokol & vbCrLf)
            Print(intNFileProtokol, "Дата и время     : " & Format(DateTime.Now, "dd.MM.yyyy HH:mm:ss") & vbCrLf)
            Print(intNFileProtokol, "Каталог с файлами: " & PathToFiles & vbCrLf)
            Print(intNFileProtokol, " " & vbCrLf)
            Print(intNFileProtokol, "=============================================================================================================================================================" & vbCrLf)
            Print(intNFileProtokol, "I Номер  I        Номер УК        I               Имя Файла               I       Имя дополнительного Файла              I Соответствие XSD схеме ЦБ России I" & vbCrLf)
            Print(intNFileProtokol, "=============================================================================================================================================================" & vbCrLf)

        Catch ex As Exception
            BCCAS.Message.Error("Ошибка записи в файл протокола " & strNameFileProtokol & " .", ex, "")
            Return -16
        End Try
        Return 0
    End Function

    ''' <summary>Запись футера в файл протокола при формировании сообщений</summary>
    ''' <param name="strNameFileProtokol">Наименование файла протокола</param>
    ''' <param name="intNFileProtokol">Номер файла - результат вызова функции FileOpen</param>
    ''' <returns>0 - нет ошибок</returns>
    Public Function MakeFootProtokol(ByVal strNameFileProtokol As String,
                                     ByVal intNFileProtokol As Integer,
                                     ByVal lngCountAll As Long,
                                     ByVal lngCountWarning As Long) As Integer
        Try
            Print(intNFileProtokol, "=============================================================================================================================================================" & vbCrLf)
            Print(intNFileProtokol, " " & vbCrLf)
            Print(intNFileProtokol, "Всего обработано документов: " & CStr(lngCountAll) & vbCrLf)

            Print(intNFileProtokol, "Из них c предупреждениями  : " & CStr(lngCountWarning) & vbCrLf)
            Print(intNFileProtokol, " " & vbCrLf)
        Catch ex As Exception
            BCCAS.Message.Error("Ошибка записи в файл протокола " & strNameFileProtokol & " .", ex, "")
            Return -16
        End Try
        Return 0
    End Function

    ''' <summary>Открытие файла - протокола формирования сообщений</summary>
    Private Sub btnProtocol_Click(sender As Object, e As EventArgs) Handles btnProtocol.Click
        ' An empty name means no generation has completed in this session of the form.
        If sFileProtokol.Length = 0 Then
            BCCAS.Message.Information("Файл протокола будет сформирован после формирования ЭС.", "", Me.Text)
        Else
            Try
                If File.Exists(sFileProtokol) Then
                    ' Notepad is started without waiting for it to exit; the path is quoted so
                    ' folders with spaces still work.
                    Shell("notepad.exe """ & sFileProtokol & """", AppWinStyle.NormalNoFocus, False, -1)
                Else
                    BCCAS.Message.Information("Файл с протоколом " & sFileProtokol & " не найден.", Me.Text)
                End If
            Catch ex As Exception
                BCCAS.Message.Information("Ошибка при открытии файла " & sFileProtokol & vbCrLf & ex.ToString, Me.Text)
            End Try
        End If

    End Sub

End Class

' Lists payment credits for a chosen client and date range, lets the user tick rows, and turns the
' ticked rows into an electronic message (ES) XML file in a chosen folder. FillGrid_OPLATA loads
' rows from P788_OPLATA_INFO_SELECT into the "ES" table of DSXml and binds it to GridDoc, where
' column 0 (SELECT_FLAG) is toggled by clicks. On generation, Check validates the form and counts
' ticked rows into intCountSelectOPL, which MakeES then uses for progress. MakeES first sets
' status 7 on every ticked payment through UpdateStatus, then calls MakeFileES, which runs
' P788_ES_MAKE and saves the returned XML. Executor details and the folder path are written back
' to the settings file once generation has been attempted.
Imports System.IO
Imports System.Data.SqlClient

Public Class Frm788P_ES
    Private sFileProtokol As String = ""                      '.Пат/Имя файла протокола обработки электронного сообщения 
    ''' <summary>
    ''' Its "ES" table is refilled by FillGrid_OPLATA and bound to GridDoc; the SELECT_FLAG column
    ''' of that table is what Check counts and what MakeES walks.
    ''' </summary>
    Private DSXml As New DataSet                              '.Dataset для формирования электронного сообщения
    ''' <summary>
    ''' Reused across every refill: its column styles are cleared and rebuilt each time, and
    ''' MappingName "ES" ties it to the DSXml table.
    ''' </summary>
    Private ts As New DataGridTableStyle                      '.Таблица стиля грида
    ''' <summary>
    ''' Counts only the styles actually added, so GetColNumberByName can find a column such as NAMER
    ''' or SELECT_FLAG by mapping name among them.
    ''' </summary>
    Private tsColumnsCount As Integer = 0                     '.Общее кол-во колонок таблицы стиля грида
    ''' <summary>
    ''' Set after each fill; zero means the grid has no rows, which guards the label updates and
    ''' bounds the select-all loops.
    ''' </summary>
    Private GridDocCount As Integer = 0                       '.Количество строк в гриде
    ''' <summary>
    ''' Written by Check and read only for the progress text in MakeES, so Check must run before
    ''' MakeES.
    ''' </summary>
    Private intCountSelectOPL As Integer                      '.Кол-во выбранных записей в гриде
    ''' <summary>
    ''' Its rows line up with the combo items shifted by one, because item 0 of cmbResidents is the
    ''' "&lt; все &gt;" entry.
    ''' </summary>
    Private DS_Residents As New DataSet

    ''' <summary>
    ''' Both dates default to gBaseDate. An empty global path raises no warning here; Check rejects
    ''' it later, when generation is attempted.
    ''' </summary>
    Private Sub Frm788P_ES_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tbD_BEG.Text = Format(gBaseDate, "dd.MM.yyyy")
        tbD_END.Text = Format(gBaseDate, "dd.MM.yyyy")
        TbFilePath.Text = gPathToES788P

        If (gPathToES788P.Trim.Length > 0 AndAlso Not Directory.Exists(gPathToES788P)) Then
            MsgBox("Указан не существующий путь к каталогу с ЭС.", MsgBoxStyle.Exclamation, Me.Text)
        End If

        ' Executor and bank fields come back from the settings file under the same key suffixes
        ' that btnMakeXML_Click writes.
        tbNAMEB.Text = ReadValueFromSetFileByBank_ID("788P_ES_NAMEB")
        tbFIO_F.Text = ReadValueFromSetFileByBank_ID("788P_ES_F")
        tbFIO_I.Text = ReadValueFromSetFileByBank_ID("788P_ES_I")
        tbFIO_O.Text = ReadValueFromSetFileByBank_ID("788P_ES_O")
        tbDOL.Text = ReadValueFromSetFileByBank_ID("788P_ES_DOL")
        tbTEL.Text = ReadValueFromSetFileByBank_ID("788P_ES_TEL")
        tbEMAIL.Text = ReadValueFromSetFileByBank_ID("788P_ES_EMAIL")

        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")

        '------------- Заполнение списка наименованиями Клиентов Банка
        DS_Residents.Clear()
        ' A non-zero result from Read_Residents empties the combo, including the "< все >" item.
        ' SelectedIndex then stays -1, and FillGrid_OPLATA treats that like "all" because its
        ' filter needs an index above 0.
        If Read_Residents(CType(cmbResidents, Object), DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
        Else
            cmbResidents.SelectedIndex = 0
        End If

        ' The generation buttons stay off until FillGrid_OPLATA finds at least one row.
        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        btnMakeXML.Enabled = False

        cmbResidents.Focus()

        SetLabelsBold(Me)

    End Sub

    ''' <summary>
    ''' Returns through the ByRef argument. With the checkbox set and a name such as "Batch1" typed
    ''' under "C:\ES", the result is "C:\ES\Batch1". That folder is created at once, before any
    ''' generation, so it remains even if MakeES later fails.
    ''' </summary>
    Private Sub FillFullPathToXML(ByRef Path As String)
        Path = TbFilePath.Text.Trim

        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length > 0 Then
            Path = Path + "\" + tbNewDirectory.Text.Trim

            If Not System.IO.Directory.Exists(Path) Then
                System.IO.Directory.CreateDirectory(Path)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Order matters: validation, target path, form lockout, generation, then a grid reload only on
    ''' success. The settings below are saved whenever Check passed, whether or not MakeES
    ''' succeeded.
    ''' </summary>
    Private Sub btnMakeXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeXML.Click
        Dim sPathToXML As String = ""

        If Not Check() Then Exit Sub

        FillFullPathToXML(sPathToXML)           '.Адрес кат-ва, кот-й передается в качестве параметра сохраниния файла ЭС

        ' MakeES calls DoEvents while it works, so the form is locked first to keep clicks from
        ' starting a second run or closing the form mid-way.
        SetFormDisabled()
        '.Начало формирования ЭС
        If MakeES(sPathToXML) Then
            MsgBox("ЭС по выбранным из списка зачислениям сформирован и записан в каталог:" + vbNewLine + sPathToXML + vbNewLine + vbNewLine + vbNewLine + "Внимание !" + vbNewLine + "Для дальнейшего формирования архивного файла ЭС необходимо подписать усиленной квалифицированной электронной подписью (УКЭП).", MsgBoxStyle.OkOnly, Me.Text)
            ' False suppresses the "nothing found" message if the reloaded list comes back empty
            ' after generation.
            FillGrid_OPLATA(False)
        End If
        ' Also reached when MakeES fails, so the form never stays locked.
        SetFormEnabled()

        '-----------------------------------------------------------
        'Сохранение настроек (информации об Исполнители и уполном-м Банке) в файл настроек

        Try
            ' Each key is gBANK_ID followed by the suffix Load reads back. Every write has its own
            ' Try, so one failed write does not stop the others.
            SetPrivateIni(gAppName, gBANK_ID.ToString + "_788P_ES_NAMEB", tbNAMEB.Text, gBCCASSETFileName)
        Catch ex As Exception
        End Try

        Try
            SetPrivateIni(gAppName, gBANK_ID.ToString + "_788P_ES_F", tbFIO_F.Text, gBCCASSETFileName)
        Catch ex As Exception
        End Try

        Try
            SetPrivateIni(gAppName, gBANK_ID.ToString + "_788P_ES_I", tbFIO_I.Text, gBCCASSETFileName)
        Catch ex As Exception
        End Try

        Try
            SetPrivateIni(gAppName, gBANK_ID.ToString + "_788P_ES_O", tbFIO_O.Text, gBCCASSETFileName)
        Catch ex As Exception
        End Try

        Try
            SetPrivateIni(gAppName, gBANK_ID.ToString + "_788P_ES_DOL", tbDOL.Text, gBCCASSETFileName)
        Catch ex As Exception
        End Try

        Try
            SetPrivateIni(gAppName, gBANK_ID.ToString + "_788P_ES_TEL", tbTEL.Text, gBCCASSETFileName)
        Catch ex As Exception
        End Try

        Try
            SetPrivateIni(gAppName, gBANK_ID.ToString + "_788P_ES_EMAIL", tbEMAIL.Text, gBCCASSETFileName)
        Catch ex As Exception

        End Try

        '-----------------------------------------------------------

        If gPathToES788P.Trim.Length = 0 Then
            ' The path is stored only when no global path existed yet. Once one is set, later
            ' edits to TbFilePath are used for generation but are not saved here.
            gPathToES788P = TbFilePath.Text.Trim

            Try
                SetPath(False, "PathToES788P", TbFilePath.Text.Trim)
            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' A chain of guards: the first failing one beeps, shows its message, focuses the offending
    ''' control and leaves with False. Patronymic, email and comment are not required. The date
    ''' range is checked here only for being non-empty; its order was checked by CheckUslOtbora at
    ''' selection time.
    ''' </summary>
    Private Function Check() As Boolean
        Dim intCountSelectZAPROS As Integer = 0
        Dim intr As Integer
        Check = False

        If TbFilePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к каталогу с ЭС.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowser.Focus()
            Exit Function
        End If

        If Not System.IO.Directory.Exists(TbFilePath.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с ЭС.", MsgBoxStyle.Exclamation, Me.Text)
            TbFilePath.Focus()
            Exit Function
        End If

        If chkNewDirectory.Checked AndAlso tbNewDirectory.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Me.Text)
            tbNewDirectory.Focus()
            Exit Function
        End If

        If tbD_BEG.Text.Trim.Length = 0 Or tbD_END.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Диапазон Дат платежа (зачисления).", MsgBoxStyle.Exclamation, Me.Text)
            tbD_BEG.Focus()
            Exit Function
        End If

        If tbNAMEB.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите наименование уполномоченного Банка.", MsgBoxStyle.Exclamation, Me.Text)
            tbNAMEB.Focus()
            Exit Function
        End If

        If tbFIO_F.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите фамилию исполнителя, сформировавшего ЭС.", MsgBoxStyle.Exclamation, Me.Text)
            tbFIO_F.Focus()
            Exit Function
        End If

        If tbFIO_I.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите имя исполнителя, сформировавшего ЭС.", MsgBoxStyle.Exclamation, Me.Text)
            tbFIO_I.Focus()
            Exit Function
        End If

        If tbDOL.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите должность исполнителя, сформировавшего ЭС.", MsgBoxStyle.Exclamation, Me.Text)
            tbDOL.Focus()
            Exit Function
        End If

        If tbTEL.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите телефон исполнителя, сформировавшего ЭС.", MsgBoxStyle.Exclamation, Me.Text)
            tbTEL.Focus()
            Exit Function
        End If

        ' An OKATO code shorter than two characters is rejected, since the message states the code
        ' is part of the ES content.
        If BCCAS.Current.Bank.OKATO.Length < 2 Then
            Beep()
            MsgBox("Отсутствует код ОКАТО в реквизитах текущего уполномоченного Банка (Филиала Банка). Код ОКАТО входит в информацию ЭСа." + vbCrLf + vbCrLf + "Обратитесь к администратору АСВКБ, чтобы обновить реквизиты Банка (Филиала Банка) в приложении """ + BCCAS.Application.GetName(BCCAS.ApplicationType.BCCAS) + """. Затем повторно выполните вход в данную информационную область Банка (Филиала Банка).", MsgBoxStyle.Exclamation, Me.Text)
            tbNAMEB.Focus()
            Exit Function
        End If

        '.Проверка - выбрана ли хотя бы одна запись в таблице
        For intr = 0 To DSXml.Tables(0).Rows.Count - 1
            If DSXml.Tables(ts.MappingName.Trim.ToString).Rows(intr).Item("SELECT_FLAG") = True Then
                intCountSelectZAPROS += 1
            End If
        Next

        intCountSelectOPL = intCountSelectZAPROS

        ' With nothing ticked, focus moves to the grid so the user can tick rows by clicking
        ' column 0.
        If intCountSelectZAPROS = 0 Then
            Beep()
            MsgBox("В списке не выбрано ни одино зачисление.", MsgBoxStyle.Exclamation, Me.Text)
            GridDoc.Focus()
            Exit Function
        End If

        Check = True
    End Function

    ''' <summary>
    ''' Validates the selection filter: both dates present, start not after end, and neither after
    ''' gBaseDate. Example: a start of 10.05 and an end of 05.05 of the same year fails the second
    ''' test.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean
        CheckUslOtbora = False

        If tbD_BEG.Text.Trim.Length = 0 Or tbD_END.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_BEG.Focus()
            Exit Function
        ElseIf tbD_BEG.Text.Trim.Length <> 0 And tbD_END.Text.Trim.Length <> 0 Then
            If FormatDateForEqual(tbD_BEG.Text) > FormatDateForEqual(tbD_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_BEG.Focus()
                Exit Function
            End If
        End If

        ' The base date is formatted the same way as the text boxes, so both sides pass through
        ' FormatDateForEqual and compare consistently.
        If FormatDateForEqual(tbD_BEG.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Даты, указанные в диапазоне, не должны превышать текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_BEG.Focus()
            Exit Function
        End If

        If FormatDateForEqual(tbD_END.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Даты, указанные в диапазоне, не должны превышать текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_END.Focus()
            Exit Function
        End If

        CheckUslOtbora = True
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets the grid and counters, runs the selection procedure, rebuilds the column styles, then
    ''' sets the labels and buttons. Any exception is reported and the grid stays unbound.
    ''' pFlagShowMsg controls only the "nothing found" message.
    ''' </summary>
    Private Sub FillGrid_OPLATA(ByVal pFlagShowMsg As Boolean)
        Dim SqlDataAdapter As SqlDataAdapter
        Dim intis As Integer
        ' The literal text "NULL" goes straight into the EXECUTE string, so any filter left unset
        ' reaches the procedure as SQL NULL.
        Dim RESIDENT_ID As String = "NULL"
        Dim D_BEG As String = "NULL"
        Dim D_END As String = "NULL"

        Try
            GridDoc.CaptionVisible = False
            GridDoc.CaptionText = ""

            LbCount.Text = ""
            LbToolBar.Text = ""

            GridDocCount = 0

            GridDoc.DataSource = Nothing
            GridDoc.TableStyles.Clear()

            If cmbResidents.SelectedIndex > 0 Then
                ' The combo index minus one gives the DS_Residents row; for example, SelectedIndex
                ' 3 reads row 2.
                RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
            End If

            If tbD_BEG.Text.Trim.Length > 0 Then
                ' The value returned by FormatDateForSQL is inserted into the command text as it
                ' stands.
                D_BEG = FormatDateForSQL(tbD_BEG.Text.Trim)
            End If

            If tbD_END.Text.Trim.Length > 0 Then
                D_END = FormatDateForSQL(tbD_END.Text.Trim)
            End If

            SqlDataAdapter = New SqlDataAdapter("EXECUTE P788_OPLATA_INFO_SELECT  @BANK_ID              = " + gBANK_ID.ToString + _
                                                                              ",  @RESIDENT_ID          = " + RESIDENT_ID + _
                                                                              ",  @FLAG_INFO_RESULT     = 1, @D_BEG                = " + D_BEG + _
                                                                              ",  @D_END                = " + D_END, gConString)

            ' Clearing first keeps rows from the previous selection from mixing with the new ones.
            DSXml.Clear()
            SqlDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            SqlDataAdapter.Fill(DSXml, "ES")

            GridDoc.Enabled = True
            GridDoc.DataSource = DSXml
            GridDoc.DataMember = "ES"
            tsColumnsCount = 0

            ' ts is shared across refills, so old styles must go before the new set is added.
            ts.GridColumnStyles.Clear()

            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ts.MappingName = "ES"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = System.Drawing.Color.LightGray
            ts.BackColor = System.Drawing.Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            ' Both a text style and a check-box style are built for every result column, but at
            ' most one is added. Result columns not named below get no style and so are not
            ' displayed.
            For intis = 0 To DSXml.Tables(0).Columns.Count - 1
                Dim aColumn As New DataGridTextBoxColumn
                Dim aColumnCheck As New DataGridBoolColumn

                aColumn.ReadOnly = True
                aColumn.NullText = ""
                aColumn.Alignment = HorizontalAlignment.Left

                aColumnCheck.ReadOnly = True
                aColumnCheck.NullText = ""
                aColumnCheck.Alignment = HorizontalAlignment.Center
                aColumnCheck.AllowNull = False

                '.Выбор необходимых полей из представления
                Select Case DSXml.Tables(0).Columns(intis).ColumnName.Trim
                    ' Styles are added in result-column order, and GridDoc_Click toggles grid
                    ' column 0. SELECT_FLAG therefore has to be the first listed column the
                    ' procedure returns.
                    Case "SELECT_FLAG"
                        aColumnCheck.HeaderText = "Сформировать" + vbCrLf + "ЭС"
                        aColumnCheck.MappingName = "SELECT_FLAG"
                        aColumnCheck.Width = 100
                        ts.GridColumnStyles.Add(aColumnCheck)
                        tsColumnsCount += 1

                    ' Width 0 hides the ID columns while keeping them in the style, so MakeES can
                    ' still read RESIDENT_ID and OPL_ID from the rows.
                    Case "RESIDENT_ID"
                        aColumn.HeaderText = ""
                        aColumn.MappingName = "RESIDENT_ID"
                        aColumn.Width = 0
                        ts.GridColumnStyles.Add(aColumn)
                        tsColumnsCount += 1

                    Case "OPL_ID"
                        aColumn.HeaderText = ""
                        aColumn.MappingName = "OPL_ID"
                        aColumn.Width = 0
                        ts.GridColumnStyles.Add(aColumn)
                        tsColumnsCount += 1

                    Case "NAMER"
                        aColumn.HeaderText = "Наименование" + vbCrLf + "Клиента Банка"
                        aColumn.MappingName = "NAMER"
                        aColumn.Width = 200
                        aColumn.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(aColumn)
                        tsColumnsCount += 1

                    Case "NPP"
                        aColumn.HeaderText = "№ п/п" + vbCrLf + "платежа"
                        aColumn.MappingName = "NPP"
                        aColumn.Width = 80
                        aColumn.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(aColumn)
                        tsColumnsCount += 1

                    Case "D_REFER"
                        aColumn.HeaderText = "Дата" + vbCrLf + "платежа"
                        aColumn.MappingName = "D_REFER"
                        aColumn.Width = 120
                        aColumn.Alignment = HorizontalAlignment.Center
                        aColumn.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(aColumn)
                        tsColumnsCount += 1

                    Case "VALP"
                        aColumn.HeaderText = "Код" + vbCrLf + "валюты"
                        aColumn.MappingName = "VALP"
                        aColumn.Width = 120
                        aColumn.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(aColumn)
                        tsColumnsCount += 1

                    Case "SUMP"
                        aColumn.HeaderText = "Сумма" + vbCrLf + "платежа"
                        aColumn.MappingName = "SUMP"
                        aColumn.Width = 170
                        aColumn.Alignment = HorizontalAlignment.Right
                        aColumn.Format = "N2"
                        ts.GridColumnStyles.Add(aColumn)
                        tsColumnsCount += 1

                End Select
            Next

            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()

            ' The row count is taken from the data table, not the grid, and later bounds the
            ' select-all loops.
            GridDocCount = DSXml.Tables(0).Rows.Count

            ' Shows the current position out of the total: current row index 0 with 5 rows gives
            ' "1 / 5", and an empty result gives "0 / 0".
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

            LbToolBar.Text = ""
            If GridDocCount > 0 Then
                ' NAMER of the current row, found by mapping name rather than by a fixed index,
                ' because hidden columns shift positions.
                LbToolBar.Text = IIf(GridDocCount = 0, "", GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString.Trim)
            End If

            If GridDocCount > 0 Then
                btnSelectAll.Enabled = True
                btnUnSelectAll.Enabled = True
                btnMakeXML.Enabled = True
            Else
                btnSelectAll.Enabled = False
                btnUnSelectAll.Enabled = False
                btnMakeXML.Enabled = False
                If pFlagShowMsg Then
                    MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
                End If
            End If

            ' Audit users can list payments but cannot start generation.
            If BCCAS.Current.User.IsAUDIT Then btnMakeXML.Enabled = False
            btnMakeXML.Focus()

        Catch ex As Exception
            MsgError("Ошибка при отборе платежей." + vbCrLf + ex.ToString, Me.Text)

        Finally
            ' Runs on success and on error alike.
            gConString.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Keeps the position counter and the client name in the toolbar in step with the selected
    ''' cell.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
        LbToolBar.Text = If(GridDocCount = 0, "", GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString.Trim)
    End Sub

    ''' <summary>
    ''' All styles are read-only, so clicking is the only way to change a tick. A hit on a data row
    ''' (Row &gt;= 0 excludes headers) in column 0 flips the value, and writing through GridDoc.Item
    ''' updates the bound DSXml row.
    ''' </summary>
    Private Sub GridDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.Click
        Dim CurPoint As System.Drawing.Point = GridDoc.PointToClient(Control.MousePosition)
        Dim HtInfo As DataGrid.HitTestInfo = GridDoc.HitTest(CurPoint)

        If HtInfo.Row >= 0 And HtInfo.Column = 0 Then
            GridDoc.Item(HtInfo.Row, 0) = Not CBool(GridDoc.Item(HtInfo.Row, 0))
        End If
    End Sub

    ''' <summary>
    ''' Pass one sets status 7 on each ticked payment and stops at the first failure. Statuses
    ''' already set stay set, and no file is written in that case. Pass two is a single MakeFileES
    ''' call, which sends only bank and executor fields, no payment IDs.
    ''' </summary>
    Private Function MakeES(ByVal sPathToXML As String) As Boolean
        '.    Программный модуль (основная функция) формирование сообщений ЭС
        Dim strButton As String
        Dim intis As Integer
        ' This local shadows the GridDocCount field, so counting processed rows here leaves the
        ' grid's row count untouched.
        Dim GridDocCount As Integer

        Cursor.Current = Cursors.WaitCursor
        ' The toolbar text is saved here and restored on every way out of this function.
        strButton = LbToolBar.Text
        GridDocCount = 0

        '.Формирование даных для ЭС

        For intis = 0 To DSXml.Tables(0).Rows.Count - 1

            ' Rows not ticked are skipped, but DoEvents still runs for each of them.
            If DSXml.Tables(0).Rows(intis).Item("SELECT_FLAG") = True Then

                GridDocCount += 1

                '.Установка статуса платежа после его включения в ЭС
                If Not UpdateStatus(CStr(CInt(DSXml.Tables(0).Rows(intis).Item("RESIDENT_ID"))), CStr(CInt(DSXml.Tables(0).Rows(intis).Item("OPL_ID")))) Then
                    LbToolBar.Text = strButton
                    Cursor.Current = Cursors.Default
                    Return False
                End If

                ' For example, the third of five ticked rows shows "Обработано 3 из 5 выбранных
                ' зачислений".
                LbToolBar.Text = "Обработано " + GridDocCount.ToString + " из " + intCountSelectOPL.ToString + " выбранных зачислений"
            End If

            ' Lets the label repaint during a long run; the caller has already disabled the form.
            System.Windows.Forms.Application.DoEvents()
        Next

        If Not MakeFileES(sPathToXML) Then
            LbToolBar.Text = strButton
            Cursor.Current = Cursors.Default
            Return False
        End If

        LbToolBar.Text = strButton
        Cursor.Current = Cursors.Default
        Return True
    End Function

    Private Function MakeFileES(ByVal sPathToXML As String) As Boolean
        Dim C As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.P788_ES_MAKE", CommandType.StoredProcedure)
        With C.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@BANK_NAME", tbNAMEB.Text)
            .AddWithValue("@DOLGNOST", tbDOL.Text)
            .AddWithValue("@FIO_F", tbFIO_F.Text)
            .AddWithValue("@FIO_I", tbFIO_I.Text)
            .AddWithValue("@FIO_O", tbFIO_O.Text)
            .AddWithValue("@TELEFON", tbTEL.Text)
            .AddWithValue("@EMAIL", tbEMAIL.Text)
            ' A blank comment is sent as DBNull rather than an empty string. Both branches of If()
            ' become Object, which lets the two types mix.
            .AddWithValue("@COMMENT", If(tbPRIM.Text.Trim.Length <> 0, tbPRIM.Text.Trim, DBNull.Value))
            .Add(New SqlParameter("@RC", SqlDbType.Int)).Direction = ParameterDirection.Output
            .Add(New SqlParameter("@ES_XML", SqlDbType.Xml)).Direction = ParameterDirection.Output
            ' The file name output is limited to 250 characters and is combined with the target
            ' folder below.
            .Add(New SqlParameter("@ES_FILENAME", SqlDbType.VarChar, 250)).Direction = ParameterDirection.Output
        End With

        Dim r As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(C)

        ' A failed execution is reported with the error from ExecuteInfo, before the return value
        ' is looked at.
        If r.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при формировании ЭС.", r.Error, Me.Text)
            Return False
        End If

        Select Case r.ReturnValue
            Case 0    '.ЭС сформировано.
                Dim ES_FILENAME As String = DirectCast(C.Parameters("@ES_FILENAME").Value, String)
                Dim ES_XML As String = DirectCast(C.Parameters("@ES_XML").Value, String)
                Dim DestFileName As String = System.IO.Path.Combine(sPathToXML, ES_FILENAME)

                ' The XML is parsed with whitespace kept, and its declaration is replaced with one
                ' naming windows-1251. XDocument.Save writes using the encoding named in the
                ' declaration, so the file is windows-1251 whatever the procedure returned.
                Try
                    '.Нужно, чтобы парсер обрабатывал кодировку на основании информации в Declaration, а не из файла.
                    '.Без этого выдает ошибку синтаксического анализа (-2146893802)
                    Dim ES = System.Xml.Linq.XDocument.Parse(ES_XML, System.Xml.Linq.LoadOptions.PreserveWhitespace)

                    '.Изменяем Declaration
                    ES.Declaration = New System.Xml.Linq.XDeclaration("1.0", "windows-1251", Nothing)

                    '.Сохраняем файл с ЭС
                    ES.Save(DestFileName, System.Xml.Linq.SaveOptions.None)

                Catch ex As Exception
                    ' A parse or disk failure returns False even though the payment statuses were
                    ' already set by MakeES.
                    BCCAS.Message.Error("Ошибка при создании файла ЭС на файловой системе.", ex, Me.Text)
                    Return False
                End Try

                Return True

            ' 10 is the procedure's "not formed" result and is shown as a warning, not an error.
            Case 10
                BCCAS.Message.Warning("Операция не выполнена. ЭС не сформировано.", Me.Text)
                Return False

            Case Else
                ' Any other code is shown to the user with its number.
                BCCAS.Message.Error("Необработанный код возврата (P788_ES_MAKE): " & r.ReturnValue & ".", Me.Text)
                Return False

        End Select
    End Function

    '------------------------------------------------------------------------------
    '.Установка статуса платежа после его включения в ЭС
    Private Function UpdateStatus(ByVal RESIDENT_ID As String, ByVal OPL_ID As String) As Boolean
        ' Runs OPLATA_DT_UPDATE_STATUS with STATUS_DT = 7 and reads RC from the first row of the
        ' first result table. 0 means success; 10 and 15 each show their own message. Any other RC
        ' leaves the Select with no Return, so the function ends with the Boolean default False
        ' and shows no message.
        Dim SqlDataAdapter As SqlDataAdapter
        Dim DS As New DataSet

        Try
            SqlDataAdapter = New SqlDataAdapter("EXECUTE OPLATA_DT_UPDATE_STATUS @BANK_ID	      = " + CStr(BCCAS.Current.Bank.ID) + _
                                                                              ", @RESIDENT_ID      = " + RESIDENT_ID + _
                                                                              ", @OPL_ID           = " + OPL_ID + _
                                                                              ", @STATUS_DT        = 7, @RC               = 0", gConString)

            SqlDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            SqlDataAdapter.Fill(DS)

            ' This needs the procedure to return a result set with an RC column. If none comes
            ' back, the indexing throws and the Catch below reports it.
            Select Case CInt(DS.Tables(0).Rows(0).Item("RC"))
                Case 0
                    Return True
                Case 10
                    MsgError("Ошибка при установке статуса ДТ. Обновите списочную форму и повторите формирование ЭС по не обработанным записям.", Me.Text)
                    Return False
                Case 15
                    MsgError("Платеж не найден в базе данных. Обновите списочную форму и повторите формирование ЭС по не обработанным записям.", Me.Text)
                    Return False
            End Select

        Catch ex As Exception
            MsgError("Ошибка при коррекции информации в таблице OPLATA_DT. Обновите списочную форму и повторите формирование ЭС по не обработанным записям." + vbCrLf + ex.Message.ToString, "Сообщение об ошибке")
            Return False
        Finally
            ' Runs on success and on error alike.
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Locks the seven controls SetFormEnabled unlocks again; the two are used as a pair around
    ''' generation.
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

    ''' <summary>
    ''' Turns back on the same seven controls without checking grid contents.
    ''' </summary>
    Private Sub SetFormEnabled()
        GbFile.Enabled = True
        GbUslOtbora.Enabled = True
        GbContent.Enabled = True
        btnMakeXML.Enabled = True
        btnJournal.Enabled = True
        btnClose.Enabled = True
        btnMakeARJ.Enabled = True
    End Sub

    ''' <summary>
    ''' The grid is emptied before validation, so invalid dates leave an empty grid with the
    ''' selection buttons off. Those buttons come back only when FillGrid_OPLATA finds rows.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        GbFile.Enabled = False
        GbUslOtbora.Enabled = False

        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        btnMakeXML.Enabled = False

        GridDoc.DataSource = Nothing
        GridDoc.TableStyles.Clear()

        GridDocCount = 0
        LbCount.Text = ""
        LbToolBar.Text = ""

        If CheckUslOtbora() Then
            FillGrid_OPLATA(True)
        End If

        GbFile.Enabled = True
        GbUslOtbora.Enabled = True
    End Sub

    ''' <summary>
    ''' Resets the filter to "all" and today's base date; the grid is not reloaded.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        If cmbResidents.Items.Count > 0 Then cmbResidents.SelectedIndex = 0
        tbD_BEG.Text = Format(gBaseDate, "dd.MM.yyyy")
        tbD_END.Text = Format(gBaseDate, "dd.MM.yyyy")
    End Sub

    ''' <summary>
    ''' Strips one trailing backslash and preselects the path in the dialog only if Dir finds it as
    ''' a directory. Errors from Dir are ignored, leaving the dialog's default start folder.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim sPath As String = TbFilePath.Text.Trim

        If sPath.Length > 0 Then
            If sPath.Substring(sPath.Length - 1, 1) = "\" Then sPath = sPath.Substring(0, sPath.Length - 1)

            Try
                ' Dir returns an empty string when nothing matches, so a length of 0 converts to
                ' False and any other length to True.
                If Dir(sPath, FileAttribute.Directory).Trim.Length Then
                    FolderBrowserDialog1.SelectedPath = sPath
                End If
            Catch ex As Exception
            End Try
        End If

        ' Only an OK result replaces the path; cancelling leaves TbFilePath unchanged.
        If FolderBrowserDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            TbFilePath.Text = FolderBrowserDialog1.SelectedPath
        End If

        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order, and Handled stops the key from being
    ''' processed further.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtD_DOC_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtD_DOC_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Formatting happens on LostFocus, while TextChanged below only filters the characters typed.
    ''' </summary>
    Private Sub txtD_DOC_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_BEG.LostFocus
        FormatInputDate(tbD_BEG, True)
    End Sub

    Private Sub txtD_DOC_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_BEG.TextChanged
        FiltrInputDate(tbD_BEG)
    End Sub

    Private Sub txtD_DOC_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.LostFocus
        FormatInputDate(tbD_END, True)
    End Sub

    Private Sub txtD_DOC_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.TextChanged
        FiltrInputDate(tbD_END)
    End Sub

    ''' <summary>
    ''' Writes True through the grid into every row up to GridDocCount, finding SELECT_FLAG by
    ''' mapping name, then restores the row the user was on.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim selectRows As Integer = 0
        Dim intis As Integer

        selectRows = GridDoc.CurrentRowIndex

        For intis = 0 To GridDocCount - 1
            GridDoc.Item(intis, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True
        Next

        GridDoc.CurrentRowIndex = selectRows
    End Sub

    ''' <summary>
    ''' Same as select-all, but clears every tick.
    ''' </summary>
    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        Dim selectRows As Integer = 0
        Dim intis As Integer

        selectRows = GridDoc.CurrentRowIndex

        For intis = 0 To GridDocCount - 1
            GridDoc.Item(intis, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = False
        Next

        GridDoc.CurrentRowIndex = selectRows
    End Sub

    ''' <summary>
    ''' The journal opens modally, and the list is reloaded afterwards without the "nothing found"
    ''' message.
    ''' </summary>
    Private Sub btnJournal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJournal.Click
        Dim fr As New Frm788P_ES_JOURNAL

        fr.ShowDialog()

        FillGrid_OPLATA(False)
    End Sub

    ''' <summary>
    ''' Ticking enables the name box and fills it with BCCAS.Current.Date as dd.MM.yyyy when it is
    ''' empty. Unticking clears it, so FillFullPathToXML then adds no subfolder.
    ''' </summary>
    Private Sub chkNewDirectory_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNewDirectory.CheckedChanged
        tbNewDirectory.Enabled = chkNewDirectory.Checked

        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = Format(BCCAS.Current.Date, "dd.MM.yyyy")
        End If

        If Not chkNewDirectory.Checked Then tbNewDirectory.Text = ""
    End Sub

    Private Sub tbNewDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewDirectory.TextChanged
        ' Filters the typed folder name on every change through FiltrFileName.
        FiltrFileName(tbNewDirectory)
    End Sub

    Private Sub btnMakeARJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeARJ.Click
        ' Opens the archive form modally; the grid is not reloaded afterwards.
        Dim fr As New Frm788P_ES_ARJ

        fr.ShowDialog()
    End Sub

    ''' <summary>
    ''' The calendar starts from the current text, and an empty result from the picker keeps the old
    ''' date.
    ''' </summary>
    Private Sub btnMonth_D_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_BEG.Click
        Dim sDate As String = tbD_BEG.Text.Trim
        Dim fr As New FrmMonth(sDate, False)

        fr.ShowDialog()

        tbD_BEG.Text = IIf(fr.sDate.Trim.Length > 0, fr.sDate.Trim, tbD_BEG.Text)
    End Sub

    ''' <summary>
    ''' Same as the start-date picker, applied to the end date.
    ''' </summary>
    Private Sub btnMonth_D_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_END.Click
        Dim sDate As String = tbD_END.Text.Trim
        Dim fr As New FrmMonth(sDate, False)

        fr.ShowDialog()

        tbD_END.Text = IIf(fr.sDate.Trim.Length > 0, fr.sDate.Trim, tbD_END.Text)
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ' Searches the client combo through FindInCmb.
        FindInCmb(CType(cmbResidents, Object), True, True, "RESIDENT", Nothing)
    End Sub

    ''' <summary>
    ''' The bank name is replaced only when the picker closes with OK, and the picker is disposed
    ''' either way.
    ''' </summary>
    Private Sub btnFillNAMEB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFillNAMEB.Click
        Dim fr As New FrmBankSelectName

        If fr.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            tbNAMEB.Text = fr.NameBank
        End If
        fr.Dispose()
    End Sub

    Private Sub tbEMAIL_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbEMAIL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the comment box sends focus back to the client combo instead of moving to the next
    ''' control.
    ''' </summary>
    Private Sub tbPRIM_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

End Class

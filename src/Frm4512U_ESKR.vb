''' <summary>
''' Lets the user filter records from the U4512_LIST_ESKR stored procedure by client, record, date
''' range and action, tick rows in a grid, and write one XML message per ticked row into a chosen
''' folder. Load fills the combo boxes and leaves the action buttons off. btnSelect_Click validates
''' the filter with CheckUslOtbora, and FillGrid_PS then reloads DSXml and rebuilds the shared table
''' style ts. btnMakeXML_Click runs Check, opens a protocol text file and writes its header, and
''' MakeXMLFilesPS then generates each file, checks it against the XSD schema, logs one line per row
''' and closes the protocol with a footer. Grid columns are found by name through ts and
''' tsColumnsCount, so both fields must describe the grid as last filled.
''' </summary>
Public Class Frm4512U_ESKR


    '-------------- для работы в Гриде ------------
    Private sFileProtokol  As String = ""
    ''' <summary>
    ''' Holds the single ESKR table filled by FillGrid_PS. Check and MakeXMLFilesPS read its
    ''' SELECT_FLAG column, and clicks on the grid change that column.
    ''' </summary>
    Private DSXml As New DataSet()
    ''' <summary>
    ''' Table style rebuilt on every grid fill. It gives column positions to GetColNumberByName, and
    ''' Check uses its MappingName as the table name.
    ''' </summary>
    Private ts As New DataGridTableStyle
    ''' <summary>
    ''' Number of column styles added to ts in the last fill. It is passed together with ts to every
    ''' GetColNumberByName call.
    ''' </summary>
    Private tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Row count of the last fill, reset to zero whenever the grid is cleared. The row counter
    ''' label and the select/unselect loops depend on it.
    ''' </summary>
    Private GridDocCount As Integer = 0
    ''' <summary>
    ''' Set by Check to the number of ticked rows and read only for the progress text in
    ''' MakeXMLFilesPS.
    ''' </summary>
    Private intCountSelectPS As Integer
    '----------------------------------------------

    '-------- для комбобоксов ---------------------
    Private DS_Residents As New DataSet
    ''' <summary>
    ''' Passed to Read_PS_By_Resident2 together with cmbPS. FillGrid_PS reads row SelectedIndex - 1
    ''' of its first table, because combo item 0 is the "all" entry.
    ''' </summary>
    Private DS_PS As New DataSet


    ''' <summary>
    ''' Обработка события при загрузке формы
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Frm4512U_ESKR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both ends of the date range start at the base date, as day.month.year text, the same
        ' form CheckUslOtbora compares.
        tbD_BEG.Text = Format(gBaseDate, "dd.MM.yyyy")
        tbD_END.Text = Format(gBaseDate, "dd.MM.yyyy")

        ' The stored gPathToESK4512U is only a default. A missing directory is reported here but
        ' does not stop the form from loading; Check blocks generation later.
        TbFilePath.Text = gPathToESK4512U
        If gPathToESK4512U.Trim.Length > 0 Then
            If System.IO.Directory.Exists(gPathToESK4512U) = False Then
                MsgBox("Указан не существующий путь к каталогу с электронными сообщениями.",
                       vbOKOnly + vbExclamation, Text)
            End If
        End If

        '-------------------------------------------------------------
        ' грузим клиентов Рский в таблицу DS_Residents и в комбобокс
        '-------------------------------------------------------------
        cmbResidents.Items.Clear()
        ' Item 0 means no client filter, so combo index N maps to row N - 1 of DS_Residents in
        ' FillGrid_PS and cmbResidents_SelectedIndexChanged.
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        ' A non-zero result empties the combo entirely. SelectedIndex then stays -1, FillGrid_PS
        ' sends NULL for the client, and btnClear_Click guards for this empty state.
        If Read_Residents(cmbResidents, DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
        Else
            cmbResidents.SelectedIndex = 0
        End If

        ' The record list holds only the "all" entry until a client is chosen in
        ' cmbResidents_SelectedIndexChanged.
        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        cmbPS.SelectedIndex = 0


        '---------------------------------------
        cmbAction.Items.Clear()
        ' Item order matters: FillGrid_PS passes the selected index itself as @ACTION. So 0 is
        ' "all" and 1 to 6 follow the entries below in this order.
        cmbAction.Items.Add("< все >")
        cmbAction.Items.Add("постановка на учёт")
        cmbAction.Items.Add("внесение изменений")
        cmbAction.Items.Add("снятие с учёта")
        cmbAction.Items.Add("рекомендовано Пользователем")
        cmbAction.Items.Add("принятие на обслуживание")
        cmbAction.Items.Add("получена квитанция о непринятии")
        cmbAction.SelectedIndex = 0

        ' These buttons stay off until FillGrid_PS finds at least one row.
        btnFindPS.Enabled = False
        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        btnPrint.Enabled = False
        btnMakeXML.Enabled = False

        cmbResidents.Focus()

        Common.SetLabelsBold(Me)

        ' The duplicate-number check runs on every load, after the controls are set up.
        Call CheckPSDouble()

    End Sub
    ''' <summary>
    ''' Asks PS_SELECT_DOUBLE for records that share the same number. The user is asked only when it
    ''' returns a table with rows, and a Yes passes that table to PS_DOUBLE_TO_EXCEL. A Nothing
    ''' result or an empty table ends silently.
    ''' </summary>
    Private Sub CheckPSDouble()
        Dim aDt As DataTable = PS_SELECT_DOUBLE("0")
        If Not aDt Is Nothing Then
            If aDt.Rows.Count > 0 Then
                If BCCAS.Message.Question("Внимание!" & vbCrLf &
                    "В базе данных валютного контроля обнаружены состоящие на учёте УК с одинаковыми номерами.",
                    "Сформировать файл MS Excel с информацией о таких УК?", True) = DialogResult.Yes Then

                    PS_DOUBLE_TO_EXCEL(aDt)

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the output folder into the ByRef argument: the trimmed base path, plus a backslash
    ''' and the subfolder name when chkNewDirectory is ticked and the name is not blank. For
    ''' example, base D:\Out with subfolder Batch1 gives D:\Out\Batch1.
    ''' </summary>
    Private Sub FillFullPathToXML(ByRef Path As String)
        Path = TbFilePath.Text.Trim

        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length > 0 Then
            Path &= "\" & tbNewDirectory.Text.Trim
            ' Only the subfolder is created here, on demand. The base path must already exist, and
            ' Check has required that before this is called.
            If System.IO.Directory.Exists(Path) = False Then
                System.IO.Directory.CreateDirectory(Path)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Обработка события кнопка "Сформировать ЭСКР"
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnMakeXML_Click(sender As Object, e As EventArgs) Handles btnMakeXML.Click

        ' Order of steps: validate, resolve the folder, open the protocol and write its header,
        ' lock the form, generate the files. Any exit before SetFormDisabled leaves the form state
        ' as it was.
        Dim PathToXML As String = ""

        ' Besides validating, Check stores the ticked-row count that the progress text uses.
        If Check() = False Then Exit Sub

        Call FillFullPathToXML(PathToXML)

        Dim iFile As Integer = 0
        ' Protocol timestamp: the base-date year, the zero-padded month and day, then the current
        ' hour and minute. Month 3, day 7 and a time of 14:05 give the year followed by 03071405.
        Dim strTime As String = gBaseDate.Year.ToString & (CStr(IIf(gBaseDate.Month < 10, "0" & gBaseDate.Month.ToString, gBaseDate.Month.ToString))) &
                                (CStr(IIf(gBaseDate.Day < 10, "0" & gBaseDate.Day.ToString, gBaseDate.Day.ToString))) & Format(System.DateTime.Now, "HHmm")

        ' The protocol goes to gPathProtokol, not to the XML folder.
        Dim strNameFileProtokol As String = gPathProtokol & "\ESKR" & strTime & ".txt"

        ' iFile is passed to MakeProtokol and then used as the open file number by every later
        ' Print call. A non-zero result ends the click before any XML is written.
        If MakeProtokol(strNameFileProtokol, iFile) <> 0 Then Exit Sub

        ' A header write failure has already been reported inside MakeTitleProtokol, so the click
        ' just ends here.
        If MakeTitleProtokol(strNameFileProtokol, iFile, PathToXML) <> 0 Then Exit Sub

        ' Filters and buttons are locked during generation because MakeXMLFilesPS calls DoEvents,
        ' which would otherwise let the user change the filter or start another run mid-batch.
        SetFormDisabled()

        If MakeXMLFilesPS(PathToXML, iFile, strNameFileProtokol) = True Then
            ' The closing message depends on whether the base date is on or after a fixed cutoff.
            ' Later dates tell the user to sign the messages with a qualified electronic
            ' signature, earlier ones to add an authentication code; both then call for GZIP
            ' compression and encryption.
            If FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("16.09.2019") Then
                MsgBox("Сформированы электронные сообщения ( ЭСКР ) по выбранным из списка УК и записаны в каталог:" & vbCrLf &
                       PathToXML & vbCrLf & vbCrLf & vbCrLf &
                       "Внимание !" & vbCrLf &
                       "Для дальнейшего формирования архивного файла электронные сообщения необходимо:" & vbCrLf &
                       "1. Подписать усиленной квалифицированной электронной подписью (УКЭП);" & vbCrLf &
                       "2. Сжать методом GZIP и зашифровать с использованием ключа шифрования.", MsgBoxStyle.OkOnly, Text)
            Else
                MsgBox("Сформированы электронные сообщения ( ЭСКР ) по выбранным из списка УК и записаны в каталог:" & vbCrLf &
                       PathToXML & vbCrLf & vbCrLf & vbCrLf &
                       "Внимание !" & vbCrLf &
                       "Для дальнейшего формирования архивного файла электронные сообщения необходимо:" & vbCrLf &
                       "1. Снабдить кодом аутентификации уполномоченного банка;" & vbCrLf &
                       "2. Сжать методом GZIP и зашифровать с использованием ключа шифрования.",
                       MsgBoxStyle.OkOnly, Text)
            End If

            ' The grid is refilled without the "nothing found" message so its status columns
            ' reflect the new run, and the protocol is opened straight away.
            Call FillGrid_PS(False)
            Call btnProtocol_Click(Me, EventArgs.Empty)

        Else
            ' On failure the protocol that MakeXMLFilesPS left open is closed and deleted. Errors
            ' here are ignored because the generation error has already been shown.
            Try
                FileClose(iFile)
                System.IO.File.Delete(strNameFileProtokol)
            Catch ex As Exception
            End Try
        End If

        ' The form is re-enabled on both the success and the failure path.
        SetFormEnabled()

        ' The chosen path is remembered only when no default existed. A SetPath failure is
        ' ignored, and the in-memory default still applies for the rest of the session.
        If gPathToESK4512U.Trim.Length = 0 Then
            gPathToESK4512U = TbFilePath.Text.Trim
            Try
                SetPath(False, "PathToESK4512U", TbFilePath.Text.Trim)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Проверка наличия пути к каталогу и выбранных из списка УК
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Check() As Boolean

        Dim iRow As Integer
        Dim iCount As Integer = 0
        ' Returns False at the first failing rule, with a beep, a message and focus on the control
        ' to fix. It returns True only when the path exists, a subfolder name is given if one was
        ' requested, both dates are filled and at least one row is ticked.
        Check = False

        If TbFilePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к каталогу с электронными сообщениями.", vbOKOnly + vbExclamation, Text)
            BtnFolderBrowser.Focus()
            Exit Function
        End If

        If System.IO.Directory.Exists(TbFilePath.Text.Trim) = False Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с электронными сообщениями.", vbOKOnly + vbExclamation, Text)
            TbFilePath.Focus()
            Exit Function
        End If

        If chkNewDirectory.Checked = True Then
            If tbNewDirectory.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не указано наименование нового каталога.", vbOKOnly + vbExclamation, Text)
                tbNewDirectory.Focus()
                Exit Function
            End If

        End If

        ' Only the presence of the dates is checked here. Their order and limits were checked by
        ' CheckUslOtbora before the grid was filled.
        If tbD_BEG.Text.Trim.Length = 0 Or tbD_END.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Диапазон Дат совершения операции с УК.", vbOKOnly + vbExclamation, Text)
            tbD_BEG.Focus()
            Exit Function
        End If

        '-----------------------
        For iRow = 0 To CInt(DSXml.Tables(0).Rows.Count - 1)
            If DSXml.Tables(ts.MappingName.Trim.ToString).Rows(iRow).Item("SELECT_FLAG") = True Then
                iCount = iCount + 1
            End If
        Next

        ' Kept for the "processed N of M" progress text in MakeXMLFilesPS.
        intCountSelectPS = iCount

        If iCount = 0 Then
            Beep()
            MsgBox("В списке не выбран ни один УК.", vbOKOnly + vbExclamation, Text)
            GridDoc.Focus()
            Exit Function
        End If

        Check = True

    End Function



    ''' <summary>
    ''' Validates the filter before a grid fill. Both dates must be present, the start must not be
    ''' after the end, the start must be neither after the base date nor before a fixed earliest
    ''' date, and the end must not be after the base date. All comparisons go through
    ''' FormatDateForEqual.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean
        CheckUslOtbora = False

        If tbD_BEG.Text.Trim.Length = 0 Or tbD_END.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите диапазон дат.", vbOKOnly + vbExclamation, Text)
            tbD_BEG.Focus()
            Exit Function
        End If

        '------------------------------------------------------------
        If tbD_BEG.Text.Trim.Length <> 0 And tbD_END.Text.Trim.Length <> 0 Then
            If FormatDateForEqual(tbD_BEG.Text) > FormatDateForEqual(tbD_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", vbOKOnly + vbExclamation, Text)
                tbD_BEG.Focus()
                Exit Function
            End If
        End If

        ' Each failing rule beeps, explains and focuses the offending date box, then returns
        ' False.
        If FormatDateForEqual(tbD_BEG.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Даты, указанные в диапазоне, не должны превышать текущую дату.", vbOKOnly + vbExclamation, Text)
            tbD_BEG.Focus()
            Exit Function
        End If

        If FormatDateForEqual(tbD_BEG.Text.Trim) < FormatDateForEqual("01.03.2018") Then
            Beep()
            MsgBox("Даты, указанные в диапазоне, не должны быть ранее даты вступления в силу 4512-У.", vbOKOnly + vbExclamation, Text)
            tbD_BEG.Focus()
            Exit Function
        End If

        If FormatDateForEqual(tbD_END.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Даты, указанные в диапазоне, не должны превышать текущую дату.", vbOKOnly + vbExclamation, Text)
            tbD_END.Focus()
            Exit Function
        End If

        CheckUslOtbora = True

    End Function


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Процедура заполняет грид документов
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FillGrid_PS(ByVal pFlagShowMsg As Boolean)

        ' pFlagShowMsg controls only the "nothing found" message. Refreshes after generation and
        ' after the journal dialog pass False.
        Dim I As Integer
        ' Filter values start as the literal text NULL and are placed in the EXECUTE text as they
        ' are, so an unset filter reaches the procedure as SQL NULL.
        Dim sRESIDENT_ID As String = "NULL"
        Dim sPS_ID As String = "NULL"
        Dim sD_BEG As String = "NULL"
        Dim sD_END As String = "NULL"
        Dim sACTION As String = "NULL"

        Try
            ' The grid is detached and the counters are reset first, so a failing query leaves an
            ' empty grid rather than stale rows.
            GridDoc.CaptionVisible = False
            GridDoc.CaptionText = ""
            LbCount.Text = ""
            LbToolBar.Text = ""
            GridDocCount = 0
            GridDoc.DataSource = Nothing
            GridDoc.TableStyles.Clear()


            '---------------------------
            If cmbResidents.SelectedIndex > 0 Then
                ' Index minus one skips the "all" entry. Index 0 or -1 leaves NULL.
                sRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
            End If

            If cmbPS.SelectedIndex > 0 Then
                sPS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("PS_ID").ToString.Trim
            End If

            If tbD_BEG.Text.Trim.Length > 0 Then
                ' Entered dates are converted by FormatDateForSQL before being placed in the
                ' command text.
                sD_BEG = FormatDateForSQL(tbD_BEG.Text.Trim)
            End If

            If tbD_END.Text.Trim.Length > 0 Then
                sD_END = FormatDateForSQL(tbD_END.Text.Trim)
            End If

            ' The action index is passed as a number: 0 for "all", 1 to 6 following the cmbAction
            ' order set in Load.
            sACTION = cmbAction.SelectedIndex

            '---------------------------
            Dim bChkNO_CHECK As Boolean = ChkSTATUS_NO_CHECK.Checked
            Dim bChkMINUS_CHECK As Boolean = ChkSTATUS_MINUS_CHECK.Checked
            Dim bChkPLUS_CHECK As Boolean = ChkSTATUS_PLUS_CHECK.Checked
            Dim bChkSEND_CHECK As Boolean = ChkSTATUS_SEND_CHECK.Checked

            '----------------------------
            Dim daXml As New SqlClient.SqlDataAdapter("EXECUTE U4512_LIST_ESKR  @BANK_ID              = " & gBANK_ID.ToString &
                                                     ",  @RESIDENT_ID          = " & sRESIDENT_ID &
                                                     ",  @PS_ID                = " & sPS_ID &
                                                     ",  @D_BEG                = " & sD_BEG &
                                                     ",  @D_END                = " & sD_END &
                                                     ",  @ACTION               = " & sACTION, gConString)

            ' Clear drops the rows of the existing ESKR table but keeps its schema before Fill
            ' reloads it.
            DSXml.Clear()
            daXml.SelectCommand.CommandTimeout = gCommandTimeout
            daXml.Fill(DSXml, "ESKR")

            GridDoc.Enabled = True
            GridDoc.DataSource = DSXml

            GridDoc.DataMember = "ESKR"

            ' The shared style is rebuilt from scratch. tsColumnsCount counts only the columns
            ' matched in the Select Case below, so result columns with other names get no column
            ' style.
            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()

            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ' The style applies only if MappingName equals the grid's DataMember, and Check also
            ' uses this name to find the table.
            ts.MappingName = "ESKR"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            ' Column styles are added in the order the procedure returns its columns, so positions
            ' are looked up by name. The exception is GridDoc_Click, which assumes SELECT_FLAG is
            ' column 0.
            For I = 0 To CInt(DSXml.Tables(0).Columns.Count - 1)
                ' Both column objects are created on each pass, but only the one matching the
                ' column name is added to the style.
                Dim TextCol As New DataGridTextBoxColumn
                Dim BoolCol As New DataGridBoolColumn
                '----- поля общие для всех --------------
                TextCol.ReadOnly = True
                TextCol.NullText = ""
                TextCol.Alignment = HorizontalAlignment.Left

                BoolCol.ReadOnly = True
                BoolCol.NullText = ""
                BoolCol.Alignment = HorizontalAlignment.Center
                BoolCol.AllowNull = False
                '----------------------------------------

                Select Case DSXml.Tables(0).Columns(I).ColumnName.Trim
                    ' SELECT_FLAG is the only boolean column and is the tick box that marks rows
                    ' for generation.
                    Case Is = "SELECT_FLAG"
                        BoolCol.HeaderText = "Сформировать" & vbCrLf &
                                             "ЭСКР"
                        BoolCol.MappingName = "SELECT_FLAG"
                        BoolCol.Width = 100
                        ts.GridColumnStyles.Add(BoolCol)
                        tsColumnsCount += 1

                    ' Zero-width ID columns stay in the style so btnPrint_Click can read them by
                    ' name without showing them.
                    Case Is = "RESIDENT_ID"
                        TextCol.HeaderText = ""
                        TextCol.MappingName = "RESIDENT_ID"
                        TextCol.Width = 0
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                    Case Is = "PS_ID"
                        TextCol.HeaderText = ""
                        TextCol.MappingName = "PS_ID"
                        TextCol.Width = 0
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                    Case Is = "PARTNER_ID"
                        TextCol.HeaderText = ""
                        TextCol.MappingName = "PARTNER_ID"
                        TextCol.Width = 0
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                    Case Is = "N_PS"
                        TextCol.HeaderText = "Номер" & vbCrLf &
                                             "УК"
                        TextCol.MappingName = "N_PS"
                        TextCol.Width = 160
                        TextCol.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                    ' Date columns share centred alignment and the dd.MM.yyyy display format.
                    Case Is = "D_PS"
                        TextCol.HeaderText = "Дата" & vbCrLf &
                                             "постановки" & vbCrLf &
                                             "на учёт УК"
                        TextCol.MappingName = "D_PS"
                        TextCol.Width = 120
                        TextCol.Alignment = HorizontalAlignment.Center
                        TextCol.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                    Case Is = "REC_D_PS_MOD"
                        TextCol.HeaderText = "Дата последнего" & vbCrLf &
                                             "внесения" & vbCrLf &
                                             "изменения в УК" & vbCrLf &
                                             "(за указанный диапазон дат)"
                        TextCol.MappingName = "REC_D_PS_MOD"
                        TextCol.Width = 170
                        TextCol.Alignment = HorizontalAlignment.Center
                        TextCol.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                    Case Is = "D_PS_MOD"
                        TextCol.HeaderText = "Дата последнего" & vbCrLf &
                                             "внесения" & vbCrLf &
                                             "изменения в УК"
                        TextCol.MappingName = "D_PS_MOD"
                        TextCol.Width = 120
                        TextCol.Alignment = HorizontalAlignment.Center
                        TextCol.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                    Case Is = "D_CLOSE"
                        TextCol.HeaderText = "Дата" & vbCrLf &
                                             "снятия" & vbCrLf &
                                             "с учёта УК"
                        TextCol.MappingName = "D_CLOSE"
                        TextCol.Width = 120
                        TextCol.Alignment = HorizontalAlignment.Center
                        TextCol.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                    Case Is = "D_REPLY"
                        TextCol.HeaderText = "Дата" & vbCrLf &
                                             "формирования" & vbCrLf &
                                             " последней " & vbCrLf &
                                             "квитанции о непринятии"
                        TextCol.MappingName = "D_REPLY"
                        TextCol.Width = 140
                        TextCol.Alignment = HorizontalAlignment.Center
                        TextCol.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                    Case Is = "D_REC_SEND_FTS"
                        TextCol.HeaderText = "Дата последней" & vbCrLf &
                                             "рекомендации" & vbCrLf &
                                             "УК" & vbCrLf &
                                             "к передаче"
                        TextCol.MappingName = "D_REC_SEND_FTS"
                        TextCol.Width = 120
                        TextCol.Alignment = HorizontalAlignment.Center
                        TextCol.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                    Case Is = "PRIM_REC_SEND_FTS"
                        TextCol.HeaderText = "Причина последней" & vbCrLf &
                                             "рекомендации" & vbCrLf &
                                             "УК" & vbCrLf &
                                             "к передаче"
                        TextCol.MappingName = "PRIM_REC_SEND_FTS"
                        TextCol.Width = 250
                        TextCol.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                    Case Is = "ACTION"
                        TextCol.HeaderText = "Причина" & vbCrLf &
                                             "формирования" & vbCrLf &
                                             "ЭСКР"
                        TextCol.MappingName = "ACTION"
                        TextCol.Width = 250
                        TextCol.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                    Case Is = "NAMER"
                        TextCol.HeaderText = "Наименование" & vbCrLf &
                                             "Клиента Банка"
                        TextCol.MappingName = "NAMER"
                        TextCol.Width = 150
                        TextCol.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                    Case Is = "STATUS_CHECK"
                        TextCol.HeaderText = "Статус" & vbCrLf &
                                             "последнего" & vbCrLf &
                                             "сформированного ЭСКР"
                        TextCol.MappingName = "STATUS_CHECK"
                        TextCol.Width = 260
                        TextCol.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1


                    Case Is = "ARJFILENAME"
                        TextCol.HeaderText = "Имя" & vbCrLf &
                                             "последнего" & vbCrLf &
                                             "архивного файла"
                        TextCol.MappingName = "ARJFILENAME"
                        TextCol.Width = 200
                        TextCol.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                    Case Is = "DATE_F"
                        TextCol.HeaderText = "Дата" & vbCrLf &
                                             "формирования" & vbCrLf &
                                             "последнего" & vbCrLf &
                                             "архивного файла"
                        TextCol.MappingName = "DATE_F"
                        TextCol.Width = 120
                        TextCol.Alignment = HorizontalAlignment.Center
                        TextCol.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(TextCol)
                        tsColumnsCount += 1

                End Select
            Next

            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()

            ' The counter shows current row plus one over the total; CurrentRowIndex 2 with 10
            ' rows gives "3 / 10".
            GridDocCount = DSXml.Tables(0).Rows.Count
            LbCount.Text = IIf(GridDocCount = 0, "0",
                               (GridDoc.CurrentRowIndex + 1).ToString) & " / " &
                               GridDocCount.ToString

            LbToolBar.Text = ""
            If GridDocCount > 0 Then
                ' IIf evaluates both branches, so the grid read is placed inside the GridDocCount
                ' > 0 test to avoid reading a row from an empty grid.
                LbToolBar.Text = IIf(GridDocCount = 0, "",
                    GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString.Trim)
            End If

            ' The action buttons follow whether the fill found rows.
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

                If pFlagShowMsg Then
                    MsgBox("По заданным условиям отбора данных не найдено.",
                           vbOKOnly + vbInformation, Me.Text)
                End If
            End If

            ' Audit users can view and tick rows, but generation stays off after this fill.
            If BCCAS.Current.User.IsAUDIT Then
                btnMakeXML.Enabled = False
            End If

        Catch ex As Exception
            ' Any failure, including the query itself, is shown with the full exception text and
            ' leaves the grid cleared.
            MsgError("Ошибка при отборе УК." & vbCrLf & ex.ToString,
                      Me.Text)
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Keeps the row counter and the client-name status line in step with the current row. With no
    ''' rows it shows "0 / 0" and an empty status.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        LbCount.Text = (IIf(GridDocCount = 0, "0",
                            (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString)
        ' If short-circuits, so the grid is not read when it is empty.
        LbToolBar.Text = If(GridDocCount = 0, "",
            GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString.Trim)
    End Sub


    ''' <summary>
    ''' The style is read-only, so a click on column 0 of a data row flips SELECT_FLAG in code.
    ''' Hit-test rows below zero are headers or empty space and are ignored.
    ''' </summary>
    Private Sub GridDoc_Click(sender As Object, e As EventArgs) Handles GridDoc.Click
        Dim clickPosition As Point = GridDoc.PointToClient(Control.MousePosition)
        Dim hti As DataGrid.HitTestInfo = GridDoc.HitTest(clickPosition)
        If hti.Row >= 0 And hti.Column = 0 Then
            GridDoc.Item(hti.Row, 0) = Not CBool(GridDoc.Item(hti.Row, 0))
        End If
    End Sub


    ''' <summary>
    ''' Формирование XML-файлов по выбранным в Гриде УК
    ''' </summary>
    ''' <remarks></remarks>
    Private Function MakeXMLFilesPS(ByVal sPathToXML As String,
                                    ByVal iNFileProtokol As Integer,
                                    ByVal sNameFileProtokol As String) As Boolean

        ' Returns True only after every ticked row produced a file and the footer was written and
        ' the protocol closed. The first generation error returns False with the protocol still
        ' open, and btnMakeXML_Click then closes and deletes it.
        MakeXMLFilesPS = False

        Dim sFileName As String '--- имя файла для одного УК ---
        Dim dsPS As New DataSet
        ' Counts files that failed XSD validation. Those files are kept and only reported.
        Dim lngCountWarning As Long

        '---------------------------------------------------------
        Cursor.Current = Cursors.WaitCursor
        Cursor.Current = Cursors.WaitCursor

        Dim iRow As Integer
        Dim strSaveLbToolBar = LbToolBar.Text

        Dim iCount As Integer = 0
        ' One timestamp is taken for the whole batch and passed to every Make_XML_ES_KREDIT_4512U
        ' call.
        Dim datNow As DateTime = DateTime.Now


        ' Rows are walked in table order, not in the grid's sort order, and iCount numbers only
        ' the ticked rows.
        For iRow = 0 To CInt(DSXml.Tables(0).Rows.Count - 1)
            If DSXml.Tables(0).Rows(iRow).Item("SELECT_FLAG") = True Then

                iCount += 1

                ' The file name comes from the record number through MakeXMlFileName_138, and the
                ' same name is used to find the file for validation.
                sFileName = MakeXMlFileName_138(CStr(DSXml.Tables(0).Rows(iRow).Item("N_PS")))

                ' A non-zero result stops the whole batch, while files already written stay in the
                ' folder.
                If Make_XML_ES_KREDIT_4512U(CStr(DSXml.Tables(0).Rows(iRow).Item("N_PS")),
                                        CInt(DSXml.Tables(0).Rows(iRow).Item("RESIDENT_ID")),
                                        CInt(DSXml.Tables(0).Rows(iRow).Item("PS_ID")),
                                        sPathToXML,
                                        sFileName, datNow, constant.LowType.None, "") <> 0 Then
                    MsgError("Ошибка при формировании электронного сообщения.", Me.Text)
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                ' --- запускаем валидацию сгененированного XML  на соответствие поверочной схеме ЦБ
                Dim sErrorList As List(Of String) = VK.GetXSDValidationErrors(sPathToXML & "\" & sFileName)
                If sErrorList.Count = 0 Then
                    Print(iNFileProtokol, iCount.ToString.PadLeft(8) & "   " & CStr(DSXml.Tables(0).Rows(iRow).Item("N_PS")) &
                            "   " & sFileName & "  Соответствует" & vbCrLf)
                Else
                    Print(iNFileProtokol, iCount.ToString.PadLeft(8) & "   " & CStr(DSXml.Tables(0).Rows(iRow).Item("N_PS")) &
                            "   " & sFileName & "  " & sErrorList(0) & vbCrLf)
                    For i As Integer = 1 To sErrorList.Count - 1
                        ' Blank padding takes the place of the number, record and file-name fields
                        ' so that later errors line up under the first.
                        Print(iNFileProtokol, ("".PadLeft(8) & "   " & "".PadLeft(22) & "   " & "".PadLeft(39) & "  " & sErrorList(i)) & vbCrLf)
                    Next

                    lngCountWarning += 1
                End If

                ' After the third of ten ticked rows the text reads "Обработан 3 из 10 выбранных
                ' УК".
                LbToolBar.Text = "Обработан " & iCount.ToString & " из " & intCountSelectPS.ToString & " выбранных УК"

            End If
            ' DoEvents runs for every row, ticked or not, so the label repaints during long
            ' batches.
            System.Windows.Forms.Application.DoEvents()
        Next

        ' The footer's return value is not checked, so a footer write error is reported but the
        ' run still returns True.
        Call MakeFootProtokol(sNameFileProtokol, iNFileProtokol,
                             iCount, lngCountWarning)

        FileClose(iNFileProtokol)

        ' Kept so btnProtocol_Click can open this protocol later; the button becomes visible only
        ' after a successful run.
        sFileProtokol = sNameFileProtokol

        btnProtocol.Visible = True

        ' The client-name status text saved before the loop is restored.
        LbToolBar.Text = strSaveLbToolBar
        '---------------------------------------------------------
        Cursor.Current = Cursors.Default

        MakeXMLFilesPS = True

    End Function


    ''' <summary>
    ''' Disables the three group boxes and the action buttons outside them, and SetFormEnabled turns
    ''' exactly these controls back on.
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

    ''' <summary>
    ''' Locks the filters and clears the grid before validating, so a failed validation leaves an
    ''' empty grid with the action buttons off. The two group boxes are re-enabled whatever the
    ''' outcome.
    ''' </summary>
    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click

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

        If CheckUslOtbora() = True Then

            FillGrid_PS(True)

        End If

        GbFile.Enabled = True
        GbUslOtbora.Enabled = True

    End Sub


    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click

        ' cmbResidents is guarded because a failed load in Form_Load leaves it empty. Setting it
        ' to item 0 raises SelectedIndexChanged when the index actually changes, and that handler
        ' rebuilds cmbPS.
        If cmbResidents.Items.Count > 0 Then cmbResidents.SelectedIndex = 0

        cmbPS.SelectedIndex = 0
        cmbAction.SelectedIndex = 0

        tbD_BEG.Text = Format(gBaseDate, "dd.MM.yyyy")
        tbD_END.Text = Format(gBaseDate, "dd.MM.yyyy")

        ' Clearing the filters does not refresh the grid; the rows shown stay until the next
        ' selection.
        ChkSTATUS_NO_CHECK.Checked = False
        ChkSTATUS_SEND_CHECK.Checked = False
        ChkSTATUS_MINUS_CHECK.Checked = False
        ChkSTATUS_PLUS_CHECK.Checked = False


    End Sub

    ''' <summary>
    ''' Обработка события кнопка с папкой справа от путб к каталогу
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click

        Dim sName As String
        Dim sPath As String

        sPath = TbFilePath.Text.Trim

        If sPath.Length > 0 Then
            ' A trailing backslash is removed before the Dir call, so D:\Out\ becomes D:\Out.
            If sPath.Substring(sPath.Length - 1, 1) = "\" Then sPath = sPath.Substring(0, sPath.Length - 1)

            Try
                sName = Dir(sPath, FileAttribute.Directory).Trim
                If sName.Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = sPath
                End If

            Catch ex As Exception
            End Try

        End If

        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TbFilePath.Text = FolderBrowserDialog1.SelectedPath
        End If


        FolderBrowserDialog1.Dispose()

    End Sub

    ''' <summary>
    ''' Enter moves focus through the filters in order: client, then record, then start date.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbPS.Focus()
        End If
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_BEG.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the date boxes and the status check boxes follows the tab order. The last check box
    ''' and cmbAction send focus back to the client combo.
    ''' </summary>
    Private Sub txtD_DOC_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtD_DOC_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub ChkSTATUS_NO_CHECK_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkSTATUS_NO_CHECK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub ChkSTATUS_SEND_CHECK_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkSTATUS_SEND_CHECK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub ChkSTATUS_MINUS_CHECK_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkSTATUS_MINUS_CHECK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub ChkSTATUS_PLUS_CHECK_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkSTATUS_PLUS_CHECK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.cmbResidents.Focus()
        End If
    End Sub


    ''' <summary>
    ''' FormatInputDate normalises a date box when it loses focus, and FiltrInputDate filters each
    ''' change while the user types.
    ''' </summary>
    Private Sub txtD_DOC_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_BEG.LostFocus
        Call FormatInputDate(tbD_BEG, True)
    End Sub

    Private Sub txtD_DOC_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_BEG.TextChanged
        Call FiltrInputDate(tbD_BEG)
    End Sub

    Private Sub txtD_DOC_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.LostFocus
        Call FormatInputDate(tbD_END, True)
    End Sub

    Private Sub txtD_DOC_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.TextChanged
        Call FiltrInputDate(tbD_END)
    End Sub

    ''' <summary>
    ''' Rebuilds the record combo for the chosen client. A positive RESIDENT_ID loads that client's
    ''' records through Read_PS_By_Resident2, a failed load leaves cmbPS empty, and index 0 or none
    ''' restores only the "all" entry.
    ''' </summary>
    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        Dim iRet As Integer
        If cmbResidents.SelectedIndex > 0 Then
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0

            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 Then
                iRet = Read_PS_By_Resident2(cmbPS, DS_PS, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")), 2)
            Else
                ' A non-positive ID empties cmbPS and returns early, so btnFindPS keeps whatever
                ' state it had before.
                cmbPS.Items.Clear()
                Exit Sub
            End If

            If iRet = 0 Then
                cmbPS.SelectedIndex = 0
            Else
                cmbPS.Items.Clear()
            End If
        Else
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
        End If

        ' Searching the record list is offered only when it holds more than the "all" entry.
        If cmbPS.Items.Count > 1 Then
            btnFindPS.Enabled = True
        Else
            btnFindPS.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Ticks every row through the grid cell for SELECT_FLAG, found by name. The current row is
    ''' saved before the loop and restored after it.
    ''' </summary>
    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        Dim intRow As Integer
        Dim iSaveRow As Integer = GridDoc.CurrentRowIndex
        For intRow = 0 To CInt(GridDocCount - 1)
            GridDoc.Item(intRow, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True
        Next
        GridDoc.CurrentRowIndex = iSaveRow
    End Sub

    ''' <summary>
    ''' Same as btnSelectAll_Click, but clears every tick.
    ''' </summary>
    Private Sub btnUnSelectAll_Click(sender As Object, e As EventArgs) Handles btnUnSelectAll.Click
        Dim intRow As Integer
        Dim iSaveRow As Integer = GridDoc.CurrentRowIndex
        For intRow = 0 To CInt(GridDocCount - 1)
            GridDoc.Item(intRow, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = False
        Next
        GridDoc.CurrentRowIndex = iSaveRow
    End Sub


    ''' <summary>
    ''' Обработка события нажатия на кнопку "Журнал регистрации архивных файлов"
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnJournal_Click(sender As Object, e As EventArgs) Handles btnJournal.Click

        Dim Frm As Frm4512U_ESKR_JOURNAL = New Frm4512U_ESKR_JOURNAL
        Frm.ShowDialog()
        Call FillGrid_PS(False)

    End Sub

    Private Sub cmbAction_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbAction.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.cmbResidents.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Passes the current row's client ID, record ID and record number, read by column name from
    ''' hidden and visible columns, to Show_UK_Credit. The button is enabled only when the grid has
    ''' rows.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Call Show_UK_Credit(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "RESIDENT_ID")).ToString.Trim,
                            GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PS_ID")).ToString.Trim,
                            GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "N_PS")).ToString.Trim)
    End Sub

    ''' <summary>
    ''' Ticking with an empty name proposes the current date as dd.MM.yyyy. Unticking clears the
    ''' name, so Check and FillFullPathToXML see no subfolder.
    ''' </summary>
    Private Sub chkNewDirectory_CheckedChanged(sender As Object, e As EventArgs) Handles chkNewDirectory.CheckedChanged
        tbNewDirectory.Enabled = chkNewDirectory.Checked

        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = Format(BCCAS.Current.Date, "dd.MM.yyyy")
        End If

        If chkNewDirectory.Checked = False Then
            tbNewDirectory.Text = ""
        End If

    End Sub

    Private Sub tbNewDirectory_TextChanged(sender As Object, e As EventArgs) Handles tbNewDirectory.TextChanged
        ' The text becomes a folder name, so each change is passed through FiltrFileName.
        Call FiltrFileName(tbNewDirectory)
    End Sub

    Private Sub btnMakeARJ_Click(sender As Object, e As EventArgs) Handles btnMakeARJ.Click
        Dim Frm As Frm4512U_ESKR_ARJ = New Frm4512U_ESKR_ARJ
        Frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Заполнение тхтбокса Месяца-Года для пуска СПРАВОЧНИИИИКА выбора даты с ДНЕЙ, НЕликом в красный цвэт
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnMonth_D_BEG_Click(sender As Object, e As EventArgs) Handles btnMonth_D_BEG.Click
        Dim sDate As String = tbD_BEG.Text.Trim
        Dim Frm As FrmMonth = New FrmMonth(sDate, False)
        Frm.ShowDialog()
        tbD_BEG.Text = IIf(Frm.sDate.Trim.Length > 0, Frm.sDate.Trim, tbD_BEG.Text)
    End Sub
    ''' <summary>
    ''' Same pattern for the end of the range.
    ''' </summary>
    Private Sub btnMonth_D_END_Click(sender As Object, e As EventArgs) Handles btnMonth_D_END.Click
        Dim sDate As String = tbD_END.Text.Trim
        Dim Frm As FrmMonth = New FrmMonth(sDate, False)
        Frm.ShowDialog()
        tbD_END.Text = IIf(Frm.sDate.Trim.Length > 0, Frm.sDate.Trim, tbD_END.Text)
    End Sub

    ''' <summary>
    ''' FindInCmb searches the combo that is passed in; the client search and the record search use
    ''' different arguments.
    ''' </summary>
    Private Sub btnFindResident_Click(sender As Object, e As EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub
    Private Sub btnFindPS_Click(sender As Object, e As EventArgs) Handles btnFindPS.Click
        FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

    ''' <summary>
    ''' Заголовок протокола
    ''' </summary>
    ''' <param name="strNameFileProtokol">Имя файла протокола</param>
    ''' <param name="intNFileProtokol">Номер файла, открытого для записи данных</param>
    ''' <param name="PathToFiles">Путь  к сформированным файлам</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function MakeTitleProtokol(ByVal strNameFileProtokol As String,
        ByVal intNFileProtokol As Integer,
        ByVal PathToFiles As String) As Integer

        ' Writes the header to the already-open file number, ending with the column heading that
        ' the per-row lines of MakeXMLFilesPS follow. It returns 0, or -16 after reporting a write
        ' error.
        Try
            '---------------------------------------------
            Print(intNFileProtokol, "===============================================================================================================" & vbCrLf)
            Print(intNFileProtokol, "             Протокол формирования электронных сообщений по УК " &
                            "(код вида кредитного Договора 5 или 6)          " & vbCrLf)
            Print(intNFileProtokol, "===============================================================================================================" & vbCrLf)
            Print(intNFileProtokol, " " & vbCrLf)
            Print(intNFileProtokol, "Файл протокола   : " + strNameFileProtokol & vbCrLf)
            Print(intNFileProtokol, "Дата и время     : " & Format(DateTime.Now, "dd.MM.yyyy HH:mm:ss") & vbCrLf)
            Print(intNFileProtokol, "Каталог с файлами: " & PathToFiles & vbCrLf)
            Print(intNFileProtokol, " " & vbCrLf)

            Print(intNFileProtokol, "===============================================================================================================" & vbCrLf)
            Print(intNFileProtokol, "I Номер  I        Номер УК        I               Имя Файла               I" &
                            " Соответствие XSD схеме ЦБ России I" & vbCrLf)
            Print(intNFileProtokol, "===============================================================================================================" & vbCrLf)

        Catch ex As Exception
            BCCAS.Message.Error("Ошибка записи в файл протокола " + strNameFileProtokol & " .", ex, "")
            Return -16
        End Try

        Return 0

    End Function


    ''' <summary>
    ''' Итоги протокола
    ''' </summary>
    ''' <param name="strNameFileProtokol">Имя файла протокола</param>
    ''' <param name="intNFileProtokol">Номер файла, открытого для записи данных</param>
    ''' <param name="lngCountAll">счетчик обработанных документов (Всего)</param>
    ''' <returns>0 - без ошибок, <0 - есть ошибки</returns>
    ''' <remarks></remarks>
    Function MakeFootProtokol(strNameFileProtokol As String, intNFileProtokol As Integer, lngCountAll As Long, lngCountWarning As Long) As Integer

        ' Writes the totals after a closing rule: all ticked rows processed and how many of them
        ' had XSD errors. It returns 0, or -16 after reporting a write error, and leaves closing
        ' the file to the caller.
        Try
            '---------------------------------------------
            Print(intNFileProtokol, "===============================================================================================================" & vbCrLf)
            Print(intNFileProtokol, " " & vbCrLf)

            Print(intNFileProtokol, "Всего обработано документов: " & lngCountAll & vbCrLf)
            Print(intNFileProtokol, "Из них c предупреждениями  : " & lngCountWarning & vbCrLf)

            Print(intNFileProtokol, " " & vbCrLf)

        Catch ex As Exception
            BCCAS.Message.Error("Ошибка записи в файл протокола " + strNameFileProtokol & " .", ex, "")
            Return -16
        End Try

        Return 0
    End Function


    Private Sub btnProtocol_Click(sender As Object, e As EventArgs) Handles btnProtocol.Click
        ' Before any successful run sFileProtokol is empty, so only an information message is
        ' shown.
        If sFileProtokol.Length = 0 Then
            BCCAS.Message.Information("Файл протокола будет сформирован после формирования ЭСКР.", "", Me.Text)
            Exit Sub
        End If

        Try
            If System.IO.File.Exists(sFileProtokol) Then
                ' The protocol opens in a separate process without waiting. A file deleted since
                ' the run gives a not-found message.
                Shell("notepad.exe " & sFileProtokol, AppWinStyle.NormalNoFocus, False, -1)
            Else
                BCCAS.Message.Information("Файл с протоколом " & sFileProtokol & " не найден.", Me.Text)
            End If

        Catch ex As Exception
            BCCAS.Message.Information("Ошибка при открытии файла " & sFileProtokol &
                                vbCrLf & ex.ToString, Me.Text)
        End Try
    End Sub

End Class

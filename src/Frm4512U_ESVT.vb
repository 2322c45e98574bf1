' Lets the user filter records by client, record, date range, reason and status, tick rows in a
' grid, and write one XML electronic message per ticked row, logging each file and its XSD check
' result to a text protocol. The "Select" button checks the filter in CheckUslOtbora, then
' FillGrid_PS runs a stored procedure into DSXml and rebuilds the reused column style ts. Rows are
' ticked through GridDoc_Click or the select-all buttons, which write the SELECT_FLAG column back
' into DSXml. btnMakeXML_Click then runs Check, builds the target folder, and opens and heads the
' protocol before MakeXMLFilesPS loops over the ticked rows and closes the file. Check stores the
' ticked count in intCountSelectPS for the progress text, and MakeXMLFilesPS stores the protocol
' path in sFileProtokol for the protocol button.
Imports System.IO
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Windows.Forms

Imports BCCAS.Data
Imports System.Data.SqlClient

Public Class Frm4512U_ESVT

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "  Объявления переменных  "

    ' Имя протокола последнего запуска для контроля
    Private sFileProtokol As String = ""

    ''' <summary>
    ''' Holds the single table "ESVT" filled by FillGrid_PS. The grid is bound to it, so ticking a
    ''' row changes SELECT_FLAG here, and Check and MakeXMLFilesPS read the ticks from Tables(0).
    ''' </summary>
    Dim DSXml As New DataSet
    ''' <summary>
    ''' One table style reused across fills. FillGrid_PS clears and rebuilds its column styles each
    ''' time, and its MappingName "ESVT" is also used by Check to look up the table.
    ''' </summary>
    Dim ts As New DataGridTableStyle
    ''' <summary>
    ''' Counts only the column styles actually added to ts, that is, result columns whose names
    ''' match a Case in FillGrid_PS. It is passed to TSGrids.GetColNumberByName whenever a column
    ''' index is looked up by name.
    ''' </summary>
    Dim tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Row count of the last fill, or 0 after the grid is cleared. It bounds the select-all loops
    ''' and keeps the labels from reading a row of an empty grid.
    ''' </summary>
    Dim GridDocCount As Integer = 0

    ' Клиенты банка
    Private DS_Residents As New DataSet
    ' Головные контракты Клиента Банка
    Private DS_PS As New DataSet

    ' Количество УК, выбранных для формирования xml-файла электронных сообщений
    Dim intCountSelectPS As Integer

#End Region

#Region "  Обработка событий формы  "

    ''' <summary>
    ''' Puts the base date into both date boxes, loads the filter combos, and leaves the action
    ''' buttons off until a selection returns rows.
    ''' </summary>
    Private Sub Frm4512U_ESVT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        tbD_BEG.Text = Format(Common.gBaseDate, "dd.MM.yyyy")
        tbD_END.Text = Format(Common.gBaseDate, "dd.MM.yyyy")

        TbFilePath.Text = Common.gPathToESC4512U

        ' проверка наличия
        If Common.gPathToESC4512U.Trim.Length > 0 AndAlso Not System.IO.Directory.Exists(Common.gPathToESC4512U) Then
            MsgBox("Указан не существующий путь к каталогу с электронными сообщениями.", MsgBoxStyle.Exclamation, Text)
        End If

        ' Клиенты банка
        cmbResidents.Items.Clear()
        ' "< все >" sits at index 0, so combo index i > 0 maps to row i - 1 of DS_Residents.
        ' FillGrid_PS and cmbResidents_SelectedIndexChanged both rely on this offset.
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        ' A non-zero result is taken as a failure and leaves the combo completely empty, "< все >"
        ' included. This is why btnClear_Click checks Items.Count before setting an index.
        If VK.Read_Residents(cmbResidents, DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
        Else
            ' Setting the index raises cmbResidents_SelectedIndexChanged. At index 0 that handler
            ' rebuilds cmbPS with only "< все >".
            cmbResidents.SelectedIndex = 0
        End If

        ' УК
        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        cmbPS.SelectedIndex = 0

        ' причина формирования ЭСВТ
        cmbAction.Items.Clear()
        ' The item order is the code sent to the procedure, because FillGrid_PS passes
        ' SelectedIndex unchanged as @ACTION: 0 means all, 1 the first reason and so on up to 6.
        ' Inserting or reordering items changes what each code selects.
        cmbAction.Items.Add("< все >")
        cmbAction.Items.Add("постановка на учёт")
        cmbAction.Items.Add("внесение изменений")
        cmbAction.Items.Add("снятие с учёта")
        cmbAction.Items.Add("рекомендовано Пользователем")
        cmbAction.Items.Add("принятие на обслуживание")
        cmbAction.Items.Add("получена квитанция о непринятии")
        cmbAction.SelectedIndex = 0

        ' кнопки
        btnFindPS.Enabled = False
        btnSelectAll.Enabled = False
        btnUnSelectAll.Enabled = False
        btnPrint.Enabled = False
        btnMakeXML.Enabled = False

        cmbResidents.Focus()

        Common.SetLabelsBold(Me)

        ' Runs after the form is fully set up, so the question appears over a ready form.
        CheckPSDouble()

    End Sub

    ''' <summary>
    ''' при начале работы проверяем наличие одинаковых УК
    ''' </summary>
    Private Sub CheckPSDouble()

        ' This method treats a non-empty returned table as "duplicates found". A Nothing or empty
        ' table lets the form open silently.
        Dim dt As System.Data.DataTable = VK.PS_SELECT_DOUBLE("0")

        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            ' Only a Yes answer passes the table on for the spreadsheet export; any other answer
            ' skips it.
            If BCCAS.Message.Question("Внимание!" & vbNewLine & _
                "В базе данных валютного контроля обнаружены состоящие на учёте УК с одинаковыми номерами.", _
                "Сформировать файл MS Excel с информацией о таких УК?", True) = Windows.Forms.DialogResult.Yes Then

                VK.PS_DOUBLE_TO_EXCEL(dt)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Путь к каталогу с электронными сообщениями, проверка
    ''' наличия указанного пути, формирования указанного
    ''' пути, если не существует
    ''' </summary>
    ''' <param name="Path"></param>
    Private Sub FillFullPathToXML(ByRef Path As String)

        ' The result comes back through the ByRef Path. The base folder is the text box; with the
        ' checkbox on and a non-empty name, a subfolder is appended and created. For example
        ' "D:\Out" with name "Batch1" gives "D:\Out\Batch1". Check has already confirmed the base
        ' folder exists, and CreateDirectory errors are not caught here.
        Path = TbFilePath.Text.Trim

        If chkNewDirectory.Checked And _
            tbNewDirectory.Text.Trim.Length > 0 Then

            Path = Path & "\" & tbNewDirectory.Text.Trim

            If Not System.IO.Directory.Exists(Path) Then
                System.IO.Directory.CreateDirectory(Path)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Формирование ЭСВТ для выбранных УК
    ''' </summary>
    Private Sub btnMakeXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeXML.Click

        Dim sPathToXML As String = ""

        ' Check also stores the ticked count in intCountSelectPS, which MakeXMLFilesPS uses later,
        ' so Check must run before generation.
        If Not Check() Then Exit Sub

        ' полный путь к папке для xml-файлов
        FillFullPathToXML(sPathToXML)

        ' формирование потока для записи протокола
        Dim iNFileProtokol As Integer = 0
        ' Builds yyyyMMddHHmm with the date part from the base date and the time part from the
        ' clock. With base month 3, day 5 and clock 14:07, the padding gives "03", "05" and
        ' "1407". Two runs in the same minute on the same base date therefore target the same
        ' protocol name.
        Dim sNowDateTime As String = Common.gBaseDate.Year.ToString & _
                 If(Common.gBaseDate.Month < 10, "0" & Common.gBaseDate.Month.ToString, Common.gBaseDate.Month.ToString) & _
                 If(Common.gBaseDate.Day < 10, "0" & Common.gBaseDate.Day.ToString, Common.gBaseDate.Day.ToString) & _
                 Format(System.DateTime.Now, "HHmm")
        ' The protocol goes to the global protocol folder, not to the message folder chosen on the
        ' form.
        Dim sNameFileProtokol As String = Common.gPathProtokol & "\" & "ESVT" & sNowDateTime & ".txt"

        ' A non-zero result aborts before any UI change. After this, the Print and FileClose calls
        ' use iNFileProtokol as the open file number.
        If VK.MakeProtokol(sNameFileProtokol, iNFileProtokol) <> 0 Then Exit Sub
        ' If the header cannot be written, the half-written protocol is closed and deleted. Errors
        ' from that cleanup are swallowed, so a leftover file gives no message.
        If MakeTitleProtokol(sNameFileProtokol, iNFileProtokol, sPathToXML) <> 0 Then
            Try
                FileClose(iNFileProtokol)
                System.IO.File.Delete(sNameFileProtokol)
            Catch ex As Exception
            End Try
            Exit Sub
        End If

        ' MakeXMLFilesPS calls DoEvents for each row. Without this lock the user could start a
        ' second run, change filters or close the form in the middle of the loop.
        SetFormDisabled()

        ' True only when every ticked row produced a file. On the first generation error the
        ' function returns False with the protocol still open, and the Else branch closes and
        ' deletes it.
        If MakeXMLFilesPS(sPathToXML, iNFileProtokol, sNameFileProtokol) Then

            ' Compares the base date with a fixed cutoff in the FormatDateForEqual form. Only the
            ' first instruction in the message depends on which side of the cutoff the base date
            ' falls.
            If FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("16.09.2019") Then
                ' 16.09.2019 изменения НПА 13-П-Л в 4512-У
                MsgBox("Сформированы электронные сообщения ( ЭСВТ ) по выбранным из списка УК и записаны в каталог:" & vbNewLine & _
                          sPathToXML & vbNewLine & vbNewLine & vbNewLine & _
                          "Внимание !" & vbNewLine & _
                          "Для дальнейшего формирования архивного файла электронные сообщения необходимо:" & vbNewLine & _
                          "1. Подписать усиленной квалифицированной электронной подписью (УКЭП);" & vbNewLine & _
                          "2. Сжать методом GZIP и зашифровать с использованием ключа шифрования.", MsgBoxStyle.OkOnly, Text)

            Else
                ' до 16.09.2019 
                MsgBox("Сформированы электронные сообщения ( ЭСВТ ) по выбранным из списка УК и записаны в каталог:" & vbNewLine & _
                          sPathToXML & vbNewLine & vbNewLine & vbNewLine & _
                          "Внимание !" & vbNewLine & _
                          "Для дальнейшего формирования архивного файла электронные сообщения необходимо:" & vbNewLine & _
                          "1. Снабдить кодом аутентификации уполномоченного банка;" & vbNewLine & _
                          "2. Сжать методом GZIP и зашифровать с использованием ключа шифрования.", MsgBoxStyle.OkOnly, Text)
            End If

            ' Refreshes the grid without the "nothing found" message so the status columns show
            ' the new messages. It then opens the protocol, which works because MakeXMLFilesPS has
            ' just set sFileProtokol.
            FillGrid_PS(False)
            btnProtocol_Click(Me, System.EventArgs.Empty)
        Else
            ' удалить файл протокола, если ошибка
            Try
                FileClose(iNFileProtokol)
                System.IO.File.Delete(sNameFileProtokol)
            Catch ex As Exception
            End Try
        End If

        ' Undoes SetFormDisabled on both the success path and the failure path.
        SetFormEnabled()

        ' запоминаем путь к каталогу с электронными сообщениями
        ' если он не был указан до формирования ЭСВТ
        If Common.gPathToESC4512U.Trim.Length = 0 Then
            ' изменяем значение в глоб. переменной
            Common.gPathToESC4512U = TbFilePath.Text.Trim

            ' сохраняем в базе данных
            Try
                VK.SetPath(False, "PathToESC4512U", TbFilePath.Text.Trim)
            Catch ex As Exception
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Проверка перед формированием файлов электронных сообщений
    ''' </summary>
    Private Function Check() As Boolean

        ' Tests run in a fixed order and stop at the first failure, which beeps, explains and
        ' focuses the control to fix. The result stays False unless every test passes.
        Dim i As Integer = 0
        Dim intCheckCount As Integer = 0

        Check = False

        If TbFilePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Путь к каталогу с электронными сообщениями.", MsgBoxStyle.Exclamation, Text)
            BtnFolderBrowser.Focus()
        ElseIf Not System.IO.Directory.Exists(TbFilePath.Text.Trim) Then
            Beep()
            MsgBox("Указан не существующий путь к каталогу с электронными сообщениями.", MsgBoxStyle.Exclamation, Text)
            TbFilePath.Focus()

        ElseIf chkNewDirectory.Checked AndAlso tbNewDirectory.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указано наименование нового каталога.", MsgBoxStyle.Exclamation, Text)
            tbNewDirectory.Focus()

        ElseIf tbD_BEG.Text.Trim.Length = 0 Or tbD_END.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Диапазон Дат совершения операции с УК.", MsgBoxStyle.Exclamation, Text)
            tbD_BEG.Focus()
        Else
            ' Counts ticked rows. The loop is sized by Tables(0) but indexes the table by
            ' ts.MappingName; both name the one "ESVT" table that FillGrid_PS creates.
            For i = 0 To DSXml.Tables(0).Rows.Count - 1
                If DSXml.Tables(ts.MappingName.Trim.ToString).Rows(i)("SELECT_FLAG") = True Then
                    intCheckCount += 1
                End If
            Next
            ' Stored even when zero. A run only starts when it is positive.
            intCountSelectPS = intCheckCount
            If intCheckCount = 0 Then
                Beep()
                MsgBox("В списке не выбран ни один УК.", MsgBoxStyle.Exclamation, Text)
                GridDoc.Focus()
            Else
                Check = True
            End If
        End If

    End Function


    ''' <summary>
    ''' Проверка перед выбором УК
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean

        ' Диапазон дат может начинаться не ранее 01.03.2018 (дата начала формирования ЭСВТ);
        ' данные за период 01.01.2018-28.02.2018 выгружаются файлом

        CheckUslOtbora = False

        ' The checks run in order: both dates present, begin not after end, begin not after the
        ' base date, begin not before the fixed start date, end not after the base date. A True
        ' result means start <= begin <= end <= base date.
        If tbD_BEG.Text.Trim.Length = 0 Or tbD_END.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите диапазон дат.", MsgBoxStyle.Exclamation, Text)
            tbD_BEG.Focus()
        ElseIf tbD_BEG.Text.Trim.Length <> 0 And tbD_END.Text.Trim.Length <> 0 AndAlso FormatDateForEqual(tbD_BEG.Text) > FormatDateForEqual(tbD_END.Text) Then
            Beep()
            MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Text)
            tbD_BEG.Focus()
        ElseIf FormatDateForEqual(tbD_BEG.Text.Trim) > FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Даты, указанные в диапазоне, не должны превышать текущую дату.", MsgBoxStyle.Exclamation, Text)
            tbD_BEG.Focus()
        ElseIf FormatDateForEqual(tbD_BEG.Text.Trim) < FormatDateForEqual("01.03.2018") Then
            Beep()
            MsgBox("Даты, указанные в диапазоне, не должны быть ранее даты вступления в силу 4512-У.", MsgBoxStyle.Exclamation, Text)
            tbD_BEG.Focus()
        ElseIf FormatDateForEqual(tbD_END.Text.Trim) > FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Даты, указанные в диапазоне, не должны превышать текущую дату.", MsgBoxStyle.Exclamation, Text)
            tbD_END.Focus()
        Else
            CheckUslOtbora = True
        End If

    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Заполнение сетки документами
    ''' </summary>
    Private Sub FillGrid_PS(ByVal pFlagShowMsg As Boolean)

        ' Resets the grid, labels and count first, so an exception in the query leaves an empty
        ' grid rather than stale rows.
        Try
            GridDoc.CaptionVisible = False
            GridDoc.CaptionText = ""
            LbCount.Text = ""
            LbToolBar.Text = ""
            GridDocCount = 0
            GridDoc.DataSource = Nothing
            GridDoc.TableStyles.Clear()

            Dim i As Integer

            ' "NULL" is put into the SQL text as a literal, so every filter left unset reaches the
            ' procedure as SQL NULL.
            Dim sPARAM_RESIDENT_ID As String = "NULL"
            Dim sPARAM_PS_ID As String = "NULL"

            Dim sPARAM_D_BEG As String = "NULL"
            Dim sPARAM_D_END As String = "NULL"
            Dim sPARAM_ACTION As String = "NULL"

            Dim sPARAM_STATUS_NO_CHECK As String = "NULL"
            Dim sPARAM_STATUS_MINUS_CHECK As String = "NULL"
            Dim sPARAM_STATUS_PLUS_CHECK As String = "NULL"
            Dim sPARAM_STATUS_SEND_CHECK As String = "NULL"

            ' Uses the "< все >" offset: combo index i reads DS_Residents row i - 1, and DS_PS
            ' follows the same rule for cmbPS.
            If cmbResidents.SelectedIndex > 0 Then sPARAM_RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
            If cmbPS.SelectedIndex > 0 Then sPARAM_PS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("PS_ID").ToString.Trim

            ' The formatted date is spliced into the command text as is, so FormatDateForSQL must
            ' return a value the EXECUTE statement accepts as a date argument.
            If tbD_BEG.Text.Trim.Length > 0 Then sPARAM_D_BEG = FormatDateForSQL(tbD_BEG.Text.Trim)
            If tbD_END.Text.Trim.Length > 0 Then sPARAM_D_END = FormatDateForSQL(tbD_END.Text.Trim)

            ' The integer index becomes the string "0" to "6". The value 0 is sent rather than
            ' NULL when "< все >" is chosen.
            sPARAM_ACTION = cmbAction.SelectedIndex

            ' Each status box sends 1 when checked and NULL otherwise, never 0.
            If ChkSTATUS_NO_CHECK.Checked Then sPARAM_STATUS_NO_CHECK = "1"
            If ChkSTATUS_MINUS_CHECK.Checked Then sPARAM_STATUS_MINUS_CHECK = "1"
            If ChkSTATUS_PLUS_CHECK.Checked Then sPARAM_STATUS_PLUS_CHECK = "1"
            If ChkSTATUS_SEND_CHECK.Checked Then sPARAM_STATUS_SEND_CHECK = "1"

            ' заполнения DS для сетки

            Dim sCmd As String = "EXECUTE U4512_LIST_ESVT " & _
                " @BANK_ID              = " & gBANK_ID.ToString & _
                ",  @RESIDENT_ID          = " & sPARAM_RESIDENT_ID & _
                ",  @PS_ID                = " & sPARAM_PS_ID & _
                ",  @D_BEG                = " & sPARAM_D_BEG & _
                ",  @D_END                = " & sPARAM_D_END & _
                ",  @ACTION               = " & sPARAM_ACTION & _
                ",  @STATUS_NO_CHECK      = " & sPARAM_STATUS_NO_CHECK & _
                ",  @STATUS_MINUS_CHECK   = " & sPARAM_STATUS_MINUS_CHECK & _
                ",  @STATUS_PLUS_CHECK    = " & sPARAM_STATUS_PLUS_CHECK & _
                ",  @STATUS_SEND_CHECK    = " & sPARAM_STATUS_SEND_CHECK
            ' With every filter left open, the command ends like "@RESIDENT_ID = NULL, ... @ACTION
            ' = 0, @STATUS_NO_CHECK = NULL". The adapter is built from a connection string, so
            ' Fill opens and closes its own connection.
            Dim da As New SqlClient.SqlDataAdapter(sCmd, Common.gConString)

            ' Clear removes the rows but keeps the "ESVT" table, so repeated fills go into the
            ' same table that the grid and ts refer to.
            DSXml.Clear()
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DSXml, "ESVT")

            GridDoc.Enabled = True
            GridDoc.DataSource = DSXml
            GridDoc.DataMember = "ESVT"

            ' ts is reused, so its styles and the count must be reset before the loop adds them
            ' again in result-column order.
            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ts.MappingName = "ESVT"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            ' Only result columns named in the Select Case get a style. The grid shows only styled
            ' columns, and the column positions follow the order in which the procedure returns
            ' them.
            For i = 0 To DSXml.Tables(0).Columns.Count - 1

                Dim tsText As New DataGridTextBoxColumn
                ' Both styles are created on every pass, but each Case adds at most one of them.
                Dim tcCheckBox_Column As New DataGridBoolColumn

                tsText.ReadOnly = True
                tsText.NullText = ""
                tsText.Alignment = HorizontalAlignment.Left

                ' The tick column is read-only as well. Ticks change only through GridDoc_Click
                ' and the select-all buttons, which write the grid values directly.
                tcCheckBox_Column.ReadOnly = True
                tcCheckBox_Column.NullText = ""
                tcCheckBox_Column.Alignment = HorizontalAlignment.Center
                tcCheckBox_Column.AllowNull = False

                Select Case DSXml.Tables(0).Columns(i).ColumnName.Trim

                    ' GridDoc_Click toggles column 0, so the procedure must return SELECT_FLAG as
                    ' its first column for clicks to hit the tick box.
                    Case "SELECT_FLAG"
                        tcCheckBox_Column.HeaderText = "Сформировать" & vbCrLf & "ЭСВТ"
                        tcCheckBox_Column.MappingName = "SELECT_FLAG"
                        tcCheckBox_Column.Width = 100
                        ts.GridColumnStyles.Add(tcCheckBox_Column)
                        tsColumnsCount += 1

                    ' The ID columns get width 0: they are invisible but still reachable by name,
                    ' which btnPrint_Click depends on.
                    Case "RESIDENT_ID"
                        tsText.HeaderText = ""
                        tsText.MappingName = "RESIDENT_ID"
                        tsText.Width = 0
                        ts.GridColumnStyles.Add(tsText)
                        tsColumnsCount += 1
                    Case "PS_ID"
                        tsText.HeaderText = ""
                        tsText.MappingName = "PS_ID"
                        tsText.Width = 0
                        ts.GridColumnStyles.Add(tsText)
                        tsColumnsCount += 1

                    Case "PARTNER_ID"
                        tsText.HeaderText = ""
                        tsText.MappingName = "PARTNER_ID"
                        tsText.Width = 0
                        ts.GridColumnStyles.Add(tsText)
                        tsColumnsCount += 1

                    Case "N_PS"
                        tsText.HeaderText = "Номер" & vbCrLf & "УК"
                        tsText.MappingName = "N_PS"
                        tsText.Width = 160
                        tsText.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tsText)
                        tsColumnsCount += 1

                    Case "D_PS"
                        tsText.HeaderText = "Дата" & vbCrLf & "постановки" & vbCrLf & "на учёт УК"
                        tsText.MappingName = "D_PS"
                        tsText.Width = 120
                        tsText.Alignment = HorizontalAlignment.Center
                        ' The dd.MM.yyyy format applies when the cell holds a date value.
                        tsText.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(tsText)
                        tsColumnsCount += 1

                    Case "REC_D_PS_MOD"
                        tsText.HeaderText = "Дата последнего" & vbCrLf & "внесения" & vbCrLf & "изменения в УК" & vbCrLf & "(за указанный диапазон дат)"
                        tsText.MappingName = "REC_D_PS_MOD"
                        tsText.Width = 170
                        tsText.Alignment = HorizontalAlignment.Center
                        tsText.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(tsText)
                        tsColumnsCount += 1

                    Case "D_PS_MOD"
                        tsText.HeaderText = "Дата последнего" & vbCrLf & "внесения" & vbCrLf & "изменения в УК"
                        tsText.MappingName = "D_PS_MOD"
                        tsText.Width = 120
                        tsText.Alignment = HorizontalAlignment.Center
                        tsText.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(tsText)
                        tsColumnsCount += 1

                    Case "D_CLOSE"
                        tsText.HeaderText = "Дата" & vbCrLf & "снятия" & vbCrLf & "с учёта УК"
                        tsText.MappingName = "D_CLOSE"
                        tsText.Width = 120
                        tsText.Alignment = HorizontalAlignment.Center
                        tsText.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(tsText)
                        tsColumnsCount += 1

                    Case "D_REPLY"
                        tsText.HeaderText = "Дата" & vbCrLf & "формирования" & vbCrLf & " последней " & vbCrLf & "квитанции о непринятии"
                        tsText.MappingName = "D_REPLY"
                        tsText.Width = 140
                        tsText.Alignment = HorizontalAlignment.Center
                        tsText.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(tsText)
                        tsColumnsCount += 1

                    Case "D_REC_SEND_FTS"
                        tsText.HeaderText = "Дата последней" & vbCrLf & "рекомендации" & vbCrLf & "УК" & vbCrLf & "к передаче"
                        tsText.MappingName = "D_REC_SEND_FTS"
                        tsText.Width = 120
                        tsText.Alignment = HorizontalAlignment.Center
                        tsText.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(tsText)
                        tsColumnsCount += 1

                    Case "PRIM_REC_SEND_FTS"
                        tsText.HeaderText = "Причина последней" & vbCrLf & "рекомендации" & vbCrLf & "УК" & vbCrLf & "к передаче"
                        tsText.MappingName = "PRIM_REC_SEND_FTS"
                        tsText.Width = 250
                        tsText.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tsText)
                        tsColumnsCount += 1

                    Case "ACTION"
                        tsText.HeaderText = "Причина" & vbCrLf & "формирования" & vbCrLf & "ЭСВТ"
                        tsText.MappingName = "ACTION"
                        tsText.Width = 250
                        tsText.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tsText)
                        tsColumnsCount += 1

                    Case "NAMER"
                        tsText.HeaderText = "Наименование" & vbCrLf & "Клиента Банка"
                        tsText.MappingName = "NAMER"
                        tsText.Width = 150
                        tsText.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tsText)
                        tsColumnsCount += 1

                    Case "STATUS_CHECK"
                        tsText.HeaderText = "Статус" & vbCrLf & "последнего" & vbCrLf & "сформированного ЭСВТ"
                        tsText.MappingName = "STATUS_CHECK"
                        tsText.Width = 260
                        tsText.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tsText)
                        tsColumnsCount += 1

                    Case "ARJFILENAME"
                        tsText.HeaderText = "Имя" & vbCrLf & "последнего" & vbCrLf & "архивного файла"
                        tsText.MappingName = "ARJFILENAME"
                        tsText.Width = 200
                        tsText.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(tsText)
                        tsColumnsCount += 1

                    Case "DATE_F"
                        tsText.HeaderText = "Дата" & vbCrLf & "формирования" & vbCrLf & "последнего" & vbCrLf & "архивного файла"
                        tsText.MappingName = "DATE_F"
                        tsText.Width = 120
                        tsText.Alignment = HorizontalAlignment.Center
                        tsText.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(tsText)
                        tsColumnsCount += 1

                End Select

            Next

            ' The style is removed and added again so the grid picks up the rebuilt column set.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()

            GridDocCount = DSXml.Tables(0).Rows.Count

            ' Shows "current / total", for example "1 / 12" right after a fill with twelve rows,
            ' or "0 / 0" when nothing was found.
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

            ' статусная строка
            LbToolBar.Text = ""
            ' The status bar shows the client name of the current row, found by column name rather
            ' than position.
            If GridDocCount > 0 Then LbToolBar.Text = IIf(GridDocCount = 0, "", GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString.Trim)

            ' кнопки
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
                ' after generation or after the journal stay silent.
                If pFlagShowMsg Then MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
            End If

            ' для аудитора формирование ЭСВТ отключаем
            If BCCAS.Current.User.IsAUDIT Then
                btnMakeXML.Enabled = False
            End If

        Catch ex As Exception
            ' Any failure in the query or the styling is reported with the full exception text,
            ' and the grid stays in the reset state.
            MsgError("Ошибка при отборе УК." & vbCrLf & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Изменение счётчика записей в грид
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged

        ' IIf evaluates both branches, but the current-row branch is harmless on an empty grid.
        ' The next line uses If, which does not evaluate its branches eagerly, so Item is never
        ' read when the grid has no rows.
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
        LbToolBar.Text = If(GridDocCount = 0, "", GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NAMER")).ToString.Trim)

    End Sub

    ''' <summary>
    ''' Событие при клике в сетке - изменение состояния чекбокса
    ''' </summary>
    Private Sub GridDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.Click

        ' Converts the screen mouse position to grid coordinates, then hit-tests to find the cell
        ' under the click.
        Dim ptMousePos As Point = GridDoc.PointToClient(Control.MousePosition)
        Dim info As DataGrid.HitTestInfo = GridDoc.HitTest(ptMousePos)
        'Проверяем, что клик попал в клетку
        If info.Row >= 0 And info.Column = 0 Then 'CheckBox-колонка всегда нулевая
            GridDoc.Item(info.Row, 0) = Not CBool(GridDoc.Item(info.Row, 0))
        End If

    End Sub

    ''' <summary>
    ''' Создание xml-файлов электронных сообщений
    ''' </summary>
    Private Function MakeXMLFilesPS(ByVal sPathToXML As String, _
                                    ByVal iNFileProtokol As Integer, _
                                    ByVal sNameFileProtokol As String) As Boolean

        MakeXMLFilesPS = False

        Cursor.Current = Cursors.WaitCursor

        Cursor.Current = Cursors.WaitCursor
        Dim i As Integer
        ' The status text is saved so it can be restored after the progress messages have
        ' overwritten it.
        Dim txt As String = LbToolBar.Text
        Dim lngCount As Integer = 0
        ' Taken once, so every message written in this run gets the same formation time.
        Dim dtFORM As DateTime = Date.Now()

        Dim ds As New DataSet

        Dim lngCountWarning As Long
        Dim sFileName As String

        ' Walks every row and processes only the ticked ones. lngCount numbers the processed rows
        ' from 1 in grid order.
        For i = 0 To DSXml.Tables(0).Rows.Count - 1
            ' если строка выбрана
            If DSXml.Tables(0).Rows(i)("SELECT_FLAG") = True Then

                lngCount += 1

                ' The one name built from the row's N_PS is used for writing the file, for
                ' locating it during validation and in the protocol line.
                sFileName = VK.MakeXMlFileName_138(DSXml.Tables(0).Rows(i)("N_PS"))

                ' A non-zero result stops the whole run at once and returns False. Files already
                ' written for earlier rows stay on disk, and no footer is written.
                If VK.Make_XML_ES_KONTRAKT_4512U( _
                                        DSXml.Tables(0).Rows(i)("N_PS"), _
                                        DSXml.Tables(0).Rows(i)("RESIDENT_ID"), _
                                        DSXml.Tables(0).Rows(i)("PS_ID"), _
                                        sPathToXML, _
                                        sFileName, _
                                        dtFORM, _
                                        constant.LowType.None, _
                                        "") <> 0 Then
                    MsgError("Ошибка при формировании электронного сообщения.", Me.Text)
                    Cursor.Current = Cursors.Default
                    Exit Function
                End If

                ' проверяем соответствие сформированного файла XSD схеме
                Dim arr As List(Of String) = VK.GetXSDValidationErrors(sPathToXML & "\" & sFileName)

                ' The layout follows the header in MakeTitleProtokol: an 8-wide right-aligned
                ' counter, then the record number, then the file name. The third processed row,
                ' for example, starts with seven blanks and "3".
                If arr.Count = 0 Then
                    Print(iNFileProtokol, lngCount.ToString.PadLeft(8) & "   " & _
                                            CStr(DSXml.Tables(0).Rows(i)("N_PS")) & "   " & _
                                            sFileName & "  " & _
                                            "Соответствует" & vbNewLine)
                Else
                    Print(iNFileProtokol, lngCount.ToString.PadLeft(8) & "   " & _
                                            CStr(DSXml.Tables(0).Rows(i)("N_PS")) & "   " & _
                                            sFileName & "  " & _
                                            arr(0) & vbNewLine)
                    ' Second and later errors go on continuation lines padded with blanks so they
                    ' line up under the last column.
                    For k As Integer = 1 To arr.Count - 1
                        Print(iNFileProtokol, "".PadLeft(8) & "   " & "".PadLeft(22) & "   " & "".PadLeft(39) & "  " & arr(k) & vbNewLine)
                    Next
                    ' Counts files with at least one error, not the number of errors.
                    lngCountWarning += 1
                End If

                LbToolBar.Text = "Обработан " & lngCount.ToString & " из " & intCountSelectPS.ToString & " выбранных УК"
            End If

            ' Lets the progress text repaint and keeps the window responsive while the form is
            ' locked.
            Application.DoEvents()
        Next

        ' The footer's return code is not checked; the file is closed in either case.
        MakeFootProtokol(sNameFileProtokol, iNFileProtokol, lngCount, lngCountWarning)

        ' The file is closed here on success, so after a True result the caller must not Print to
        ' this number again.
        FileClose(iNFileProtokol)
        ' Saved for btnProtocol_Click, which also makes the protocol button visible for later
        ' runs.
        sFileProtokol = sNameFileProtokol
        btnProtocol.Visible = True

        LbToolBar.Text = txt
        Cursor.Current = Cursors.Default

        MakeXMLFilesPS = True

    End Function

    ''' <summary>
    ''' Блокирование формы и соответсвующие действия - перед формированием ЭСВТ
    ''' </summary>
    Private Sub SetFormDisabled()

        ' Блокирование основных элементов формы
        GbFile.Enabled = False
        ' These controls are exactly the set that SetFormEnabled turns back on.
        GbUslOtbora.Enabled = False
        GbContent.Enabled = False ' Только при формировании
        btnMakeXML.Enabled = False
        btnJournal.Enabled = False
        btnClose.Enabled = False
        btnMakeARJ.Enabled = False

    End Sub

    ''' <summary>
    ''' Turns back on every control that SetFormDisabled turned off, without regard to the grid
    ''' contents or the user's role.
    ''' </summary>
    Private Sub SetFormEnabled()

        ' активация основных элементов формы
        GbFile.Enabled = True
        GbUslOtbora.Enabled = True
        GbContent.Enabled = True
        btnMakeXML.Enabled = True
        btnJournal.Enabled = True
        btnClose.Enabled = True
        btnMakeARJ.Enabled = True

    End Sub


    ''' <summary>
    ''' Выбрать из БД УК по Условиям Отбора
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        ' Clears the grid before the checks, so a failed check leaves an empty grid with its
        ' buttons off. The filter and file groups come back on whatever the outcome.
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

        If CheckUslOtbora() Then
            FillGrid_PS(True)
        End If

        GbFile.Enabled = True
        GbUslOtbora.Enabled = True

    End Sub

    ''' <summary>
    ''' Очистить Условия Отбора
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        ' Guarded because Load leaves this combo empty if reading clients failed. Selecting index
        ' 0 here also resets cmbPS through the SelectedIndexChanged handler.
        If cmbResidents.Items.Count > 0 Then
            cmbResidents.SelectedIndex = 0
        End If
        cmbPS.SelectedIndex = 0

        cmbAction.SelectedIndex = 0

        tbD_BEG.Text = Format(Common.gBaseDate, "dd.MM.yyyy")
        tbD_END.Text = Format(Common.gBaseDate, "dd.MM.yyyy")

        ChkSTATUS_NO_CHECK.Checked = False
        ChkSTATUS_SEND_CHECK.Checked = False
        ChkSTATUS_MINUS_CHECK.Checked = False
        ChkSTATUS_PLUS_CHECK.Checked = False

    End Sub

    ''' <summary>
    ''' Выбор пути к электронным сообщениям
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click

        ' A trailing backslash is removed before Dir checks that the folder exists. Only an
        ' existing folder becomes the dialog's starting point, and errors from Dir are ignored.
        Dim sFullPath As String = Me.TbFilePath.Text.Trim() 'Путь к каталогу с электронными сообщениями

        Const sFolderDirectory As String = "\"

        If sFullPath.Length > 0 Then

            If sFullPath.Substring(sFullPath.Length - 1, 1) = sFolderDirectory Then
                sFullPath = sFullPath.Substring(0, sFullPath.Length - 1)
            End If
            Try
                If Dir(sFullPath, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = sFullPath
                End If
            Catch ex As Exception
            End Try

        End If

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.TbFilePath.Text = FolderBrowserDialog1.SelectedPath
        End If

        FolderBrowserDialog1.Dispose()

    End Sub

    ''' <summary>
    ''' The Enter handlers form a loop: client, record, begin date, then the next controls in tab
    ''' order. The last status box and the action combo both send focus back to the client combo.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown

        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            cmbPS.Focus()
        End If

    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown

        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            tbD_BEG.Focus()
        End If

    End Sub

    Private Sub txtD_DOC_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_BEG.KeyDown

        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub txtD_DOC_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_END.KeyDown

        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub ChkSTATUS_NO_CHECK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkSTATUS_NO_CHECK.KeyDown

        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub ChkSTATUS_SEND_CHECK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkSTATUS_SEND_CHECK.KeyDown

        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub ChkSTATUS_MINUS_CHECK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkSTATUS_MINUS_CHECK.KeyDown

        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub ChkSTATUS_PLUS_CHECK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkSTATUS_PLUS_CHECK.KeyDown

        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Both date boxes use the same pair of Common helpers: one runs on every text change and the
    ''' other when focus leaves the box.
    ''' </summary>
    Private Sub txtD_DOC_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_BEG.LostFocus

        Call Common.FormatInputDate(tbD_BEG, True)

    End Sub

    Private Sub txtD_DOC_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_BEG.TextChanged

        Common.FiltrInputDate(tbD_BEG)

    End Sub

    Private Sub txtD_DOC_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.LostFocus

        Call Common.FormatInputDate(tbD_END, True)

    End Sub

    Private Sub txtD_DOC_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.TextChanged

        Common.FiltrInputDate(tbD_END)

    End Sub

    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged

        ' A chosen client rebuilds the record list and DS_PS, and the same "< все >" offset then
        ' maps cmbPS indexes to DS_PS rows. A RESIDENT_ID of zero or less empties the list and
        ' exits before the search button is updated.
        If cmbResidents.SelectedIndex > 0 Then
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0

            Dim intRes As Integer

            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 Then
                intRes = VK.Read_PS_By_Resident2(cmbPS, DS_PS, DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"), 1)
            Else
                cmbPS.Items.Clear() 'гуп3 или Общий
                Exit Sub
            End If
            ' A non-zero result from the list load is taken as a failure and empties the record
            ' combo.
            If intRes = 0 Then
                cmbPS.SelectedIndex = 0
            Else
                cmbPS.Items.Clear()
            End If
        Else
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
        End If

        ' The search button is enabled only when real records follow "< все >".
        If cmbPS.Items.Count > 1 Then
            btnFindPS.Enabled = True
        Else
            btnFindPS.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Выделить все записи грида
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click

        ' Sets the tick through the grid in every row up to GridDocCount, finding the column by
        ' name, and then returns the cursor to the row it was on.
        Dim i As Integer
        Dim intRec As Integer = GridDoc.CurrentRowIndex
        For i = 0 To GridDocCount - 1
            GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = True
        Next
        GridDoc.CurrentRowIndex = intRec

    End Sub

    ''' <summary>
    ''' Снять выделение со всех записей грида
    ''' </summary>
    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click

        Dim i As Integer
        Dim intRec As Integer = GridDoc.CurrentRowIndex
        For i = 0 To GridDocCount - 1
            GridDoc.Item(i, TSGrids.GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) = False
        Next
        GridDoc.CurrentRowIndex = intRec

    End Sub

    ''' <summary>
    ''' Opens the journal modally and then reruns the selection silently with the current filters,
    ''' whatever the dialog returned.
    ''' </summary>
    Private Sub btnJournal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnJournal.Click

        Dim iResult As Integer
        Dim form As Frm4512U_ESVT_JOURNAL

        form = New Frm4512U_ESVT_JOURNAL()

        iResult = form.ShowDialog()

        FillGrid_PS(False)

    End Sub

    Private Sub cmbAction_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbAction.KeyDown

        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If

    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        ' Passes the current row's client ID, record ID and record number as trimmed strings.
        ' Columns are found by name, so reordering the result does not break this.
        VK.Show_UK_Contract( _
            GridDoc.Item( _
                            GridDoc.CurrentRowIndex, _
                            TSGrids.GetColNumberByName(ts, tsColumnsCount, "RESIDENT_ID")).ToString.Trim, _
            GridDoc.Item( _
                            GridDoc.CurrentRowIndex, _
                            TSGrids.GetColNumberByName(ts, tsColumnsCount, "PS_ID")).ToString.Trim, _
            GridDoc.Item( _
                            GridDoc.CurrentRowIndex, _
                            TSGrids.GetColNumberByName(ts, tsColumnsCount, "N_PS")).ToString.Trim)

    End Sub

    ''' <summary>
    ''' Checking the box fills an empty name with the current date as dd.MM.yyyy. Unchecking clears
    ''' it, so the next check fills the date again.
    ''' </summary>
    Private Sub chkNewDirectory_CheckedChanged(sender As Object, e As EventArgs) Handles chkNewDirectory.CheckedChanged

        tbNewDirectory.Enabled = chkNewDirectory.Checked

        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = Format(BCCAS.Current.Date, "dd.MM.yyyy")
        End If

        If Not chkNewDirectory.Checked Then tbNewDirectory.Text = ""

    End Sub

    Private Sub tbNewDirectory_TextChanged(sender As Object, e As EventArgs) Handles tbNewDirectory.TextChanged

        Common.FiltrFileName(tbNewDirectory)

    End Sub

    ''' <summary>
    ''' Opens the archive form modally; unlike the journal, the grid is not refreshed afterwards.
    ''' </summary>
    Private Sub btnMakeARJ_Click(sender As Object, e As EventArgs) Handles btnMakeARJ.Click

        Dim iResult As Integer
        Dim form As Frm4512U_ESVT_ARJ

        form = New Frm4512U_ESVT_ARJ()

        iResult = form.ShowDialog()

    End Sub

    Private Sub btnMonth_D_BEG_Click(sender As Object, e As EventArgs) Handles btnMonth_D_BEG.Click

        ' The picker's date is taken only when it is non-empty; otherwise the box keeps its
        ' previous text.
        Dim frm As FrmMonth = New FrmMonth(tbD_BEG.Text.Trim, False)

        frm.ShowDialog()

        tbD_BEG.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbD_BEG.Text)

    End Sub

    Private Sub btnMonth_D_END_Click(sender As Object, e As EventArgs) Handles btnMonth_D_END.Click

        Dim frm As FrmMonth = New FrmMonth(tbD_END.Text.Trim, False)

        frm.ShowDialog()

        tbD_END.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbD_END.Text)

    End Sub

    Private Sub btnFindResident_Click(sender As Object, e As EventArgs) Handles btnFindResident.Click

        Call ELSANOR.REFRESH.FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)

    End Sub

    Private Sub btnFindPS_Click(sender As Object, e As EventArgs) Handles btnFindPS.Click

        Call ELSANOR.REFRESH.FindInCmb(cmbPS, False, False, "", Nothing)

    End Sub

    ''' <summary>
    ''' Запись заголовка протокола
    ''' </summary>
    Private Function MakeTitleProtokol(ByVal strNameFileProtokol As String, ByVal intNFileProtokol As Integer, _
                                       ByVal PathToFiles As String) As Integer

        ' Writes the fixed header. Its column widths match the row format in MakeXMLFilesPS. Any
        ' write error shows a message and returns -16, and the caller then closes and deletes the
        ' file.
        Try
            Print(intNFileProtokol, _
            "===============================================================================================================" & vbNewLine)

            Print(intNFileProtokol, _
            "             Протокол формирования электронных сообщений по УК (код вида Контракта 1, 2, 3, 4 и 9)             " & vbNewLine)

            Print(intNFileProtokol, _
            "===============================================================================================================" & vbNewLine)

            Print(intNFileProtokol, _
            " " & vbNewLine)

            Print(intNFileProtokol, _
            "Файл протокола   : " & strNameFileProtokol & vbNewLine)

            Print(intNFileProtokol, _
            "Дата и время     : " & Format(Date.Now, "dd.MM.yyyy HH:mm:ss") & vbNewLine)

            Print(intNFileProtokol, _
            "Каталог с файлами: " & PathToFiles & vbNewLine)

            Print(intNFileProtokol, _
            " " & vbNewLine)

            Print(intNFileProtokol, _
            "===============================================================================================================" & vbNewLine)

            Print(intNFileProtokol, _
            "I Номер  I        Номер УК        I               Имя Файла               I Соответствие XSD схеме ЦБ России I" & vbNewLine)

            Print(intNFileProtokol, _
            "===============================================================================================================" & vbNewLine)


        Catch err As Exception
            BCCAS.Message.Error("Ошибка записи в файл протокола " & strNameFileProtokol & " .", err, "")
            Return -16
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Запись итогов протокола
    ''' </summary>
    Public Function MakeFootProtokol(ByVal strNameFileProtokol As String, ByVal intNFileProtokol As Integer, _
                                     ByVal lngCountAll As Long, ByVal lngCountWarning As Long) As Integer

        ' Writes the totals: lngCountAll is the number of ticked rows processed and
        ' lngCountWarning the number of files that failed validation. A write error returns -16.
        Try
            Print(intNFileProtokol, _
            "===============================================================================================================" & vbNewLine)

            Print(intNFileProtokol, _
            " " & vbNewLine)

            Print(intNFileProtokol, _
            "Всего обработано документов: " & lngCountAll & vbNewLine)

            Print(intNFileProtokol, _
             "Из них c предупреждениями  : " & lngCountWarning & vbNewLine)

            Print(intNFileProtokol, _
            " " & vbNewLine)

        Catch err As Exception
            BCCAS.Message.Error("Ошибка записи в файл протокола " & strNameFileProtokol & " .", err, "")
            Return -16
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' открыть файл журнала
    ''' </summary>
    Private Sub btnProtocol_Click(sender As System.Object, e As System.EventArgs) Handles btnProtocol.Click

        ' Empty until a generation run succeeds in this form instance, so the message explains
        ' that there is no protocol yet.
        If sFileProtokol.Length = 0 Then
            BCCAS.Message.Information("Файл протокола будет сформирован после формирования ЭСВТ.", "", Me.Text)
            Exit Sub
        End If

        Try
            If System.IO.File.Exists(sFileProtokol) Then
                ' The path is quoted so folders with spaces work. Shell does not wait, so the form
                ' stays usable while notepad.exe is open.
                Shell("notepad.exe """ & sFileProtokol & """", AppWinStyle.NormalNoFocus, False, -1)
            Else
                BCCAS.Message.Information("Файл с протоколом " & sFileProtokol & " не найден.", Me.Text)
            End If

        Catch ex As Exception
            BCCAS.Message.Information("Ошибка при открытии файла " & sFileProtokol & vbCrLf & ex.ToString, Me.Text)
        End Try

    End Sub

#End Region

End Class

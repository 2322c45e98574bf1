' Sets up and drives the form that picks payments and builds notifications for them. On load it
' restores the signer details, output format and client-group flags from the INI settings file,
' then fills the client list and the status filter. FillGrid sends those flags, the chosen client,
' the date range and the status to a stored procedure, and shows the returned rows. Rows already
' recorded in the journal are coloured green. btnMake_Click validates with Check, runs
' MakeUVED_VAL with the form disabled, refreshes the grid, and writes the signer fields back to
' the INI file. The PR_* and TYPE_* fields set by ReadFromIniRekvResident are the state that
' FillGrid later passes to the database.
Imports System.Data.SqlClient
Imports System.Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ClosedXML.Excel

Partial Public Class FrmUVED_VAL
    Inherits System.Windows.Forms.Form

    'Form_Load()
    Private Sub FrmUVED_VAL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Проверка наличия каталога временных файлов
        If Common.gPathTemp.Trim.Length = 0 Then
            ' The message is only a warning. Loading continues even when the temporary folder
            ' setting is blank.
            Beep()
            MsgBox("Неверный путь к каталогу для временных файлов." & vbNewLine & vbNewLine & _
                   "Зайдите в пункт главного меню" & vbNewLine & _
                   "Файл -> Настройка - > Рабочие каталоги" & vbNewLine & _
                   "и укажите каталог для временных файлов" & vbNewLine & _
                   "(раздел ""3. Прочие каталоги для хранения и обработки информации"")." & vbNewLine, _
                   MsgBoxStyle.Information, _
                   Me.Text)
        End If

        ' Each INI read below exits Load if it throws, so every later step is skipped for that
        ' load: date, paths, format, client filters, status list, button states and grid setup.
        Dim strValueINI As String = ""

        '------------------------------------------------------------------------------
        'Читаем из INI-файла "BCCASSET.INI" последние данные, которые вводились на форме
        '------------------------------------------------------------------------------
        'ФИО сотрудника ЦБ
        strValueINI = ""
        Try
            strValueINI = INIFILES.GetPrivateIni(Common.gAppName, "Letters_FIO", Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbNewLine & Common.gBCCASSETFileName & vbNewLine & ex.ToString, _
                   MsgBoxStyle.Exclamation, _
                   "Сообщение об ошибке")
            Exit Sub
        End Try
        ' A blank stored value leaves the text box as it is. A non-blank one is trimmed before
        ' use.
        If strValueINI.Trim.Length > 0 Then
            Me.TxtFIO.Text = strValueINI.Trim
        End If

        'Должность подписанта от имени ЦБ
        strValueINI = ""
        Try
            strValueINI = INIFILES.GetPrivateIni(Common.gAppName, "Letters_DOL", Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbNewLine & Common.gBCCASSETFileName & vbNewLine & ex.ToString, _
                   MsgBoxStyle.Exclamation, _
                   "Сообщение об ошибке")
            Exit Sub
        End Try
        If strValueINI.Trim.Length > 0 Then
            Me.TxtDOLGNOST.Text = strValueINI.Trim
        End If

        'Номер телефона
        strValueINI = ""
        Try
            strValueINI = INIFILES.GetPrivateIni(Common.gAppName, "Letters_TELEFON", Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbNewLine & Common.gBCCASSETFileName & vbNewLine & ex.ToString, _
                   MsgBoxStyle.Exclamation, _
                   "Сообщение об ошибке")
            Exit Sub
        End Try
        If strValueINI.Trim.Length > 0 Then
            Me.txtTELEFON.Text = strValueINI.Trim
        End If

        ' The date defaults to gBaseDate in dd.MM.yyyy form, which is the same form Check later
        ' compares against when it rejects future dates.
        Me.TxtDATE_MAKE.Text = Format(Common.gBaseDate, "dd.MM.yyyy")
        Common.FormatInputDate(Me.TxtDATE_MAKE, True)

        Me.TxtFilePath.Text = Common.gPathLetters
        Me.TxtTemplatePath.Text = Common.gPathTemplate

        strValueINI = ""
        Try
            strValueINI = INIFILES.GetPrivateIni(Common.gAppName, "Letters_FILE_TYPE_UVED_VAL", Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbNewLine & Common.gBCCASSETFileName & vbNewLine & ex.ToString, _
                   MsgBoxStyle.Exclamation, _
                   "Сообщение об ошибке")
            Exit Sub
        End Try
        ' Only the exact value "doc" selects Word. Any other non-blank value, such as "pdf",
        ' selects PDF. A blank value leaves both radio buttons as the designer set them.
        If strValueINI.Trim.Length > 0 Then
            If strValueINI.Trim = "doc" Then
                Me.rbtnDOC.Checked = True
            Else
                Me.rbtnPDF.Checked = True
            End If
        End If

        'Читаем из Ini-файла реквизиты для конкретного Cтатуса Клиента Банка, 
        'формируем по ним режим выборки и Панель выбора Клинетов для всей Формы
        Call ReadFromIniRekvResident()

        ' The item order is meaningful. FillGrid sends status 1 for index 1, status 2 for index 2,
        ' and 0 for the blank item at index 0. Index 1 is the default, so a first selection shows
        ' payments not yet recorded.
        Me.CmbStatusUved.Items.Clear()
        Me.CmbStatusUved.Items.Add("")
        Me.CmbStatusUved.Items.Add("Платежи, по которым уведомления не формировались (нет фиксации в Журнале)")
        Me.CmbStatusUved.Items.Add("Платежи, по которым уведомления уже формировались (есть фиксация в Журнале)")
        Me.CmbStatusUved.SelectedIndex = 1

        ' Both buttons stay disabled until FillGrid returns at least one row.
        Me.btnPreview.Enabled = False
        Me.btnMake.Enabled = False

        'Информация о Клиенте
        Me.LbNAMER.Visible = True

        'Индикатор выполнения
        Me.ProgressBar1.Visible = False

        'чтение файла настройки 
        If ReadTunerFileName() = False Then
            ' A False result from ReadTunerFileName ends Load here, before the focus, the bold
            ' labels and the grid legend and row colouring are set up.
            Exit Sub
        End If

        Me.TxtFIO.Focus()

        Call Common.SetLabelsBold(Me)

        'label в подвале грида
        Dim pLegends As New Dictionary(Of System.Drawing.Color, String)
        ' These legend colours must stay in step with the colours that GetRowColor returns below.
        pLegends.Add(Color.Black, "Платежи, по которым уведомления не формировались (нет фиксации в Журнале)")
        pLegends.Add(Color.Green, "Платежи, по которым уведомления уже формировались (есть фиксация в Журнале)")
        GridDoc.Legend = pLegends

        ' A row's colour depends only on its DATE_MAKE cell. Any non-null value means a
        ' notification was already recorded for the payment, so the row is drawn green.
        GridDoc.GetRowColor = Function(index)
                                  If Not IsDBNull(GridDoc("DATE_MAKE", index).Value) Then
                                      Return Color.Green
                                  Else
                                      Return Color.Black
                                  End If
                              End Function
        ' The grid starts with an empty table, so no rows show until the user runs a selection.
        GridDoc.UpdateDataSource(New DataTable)

    End Sub

    '---------------------------------------------------------------------------------------
    'ReadFromIniRekvResident() - Читаем из Ini-файла реквизиты для конкретных Cтатусов Клиентов Банка, 
    'формируем по ним режим выборки
    '---------------------------------------------------------------------------------------
    Private Sub ReadFromIniRekvResident()
        Dim strValueINI As String = ""
        Dim i As Integer
        Dim strTYPE As String = ""

        ' The current flags and report name are copied first, so the code further down can detect
        ' whether anything changed. The client list is reloaded only when the type table read
        ' returns 0.
        Dim strPR_REZ As String = Me.PR_REZ
        Dim strPR_NOTREZ As String = Me.PR_NOTREZ
        Dim strTYPE_B As String = Me.TYPE_B
        Dim strTYPE_F As String = Me.TYPE_F
        Dim strTYPE_I As String = Me.TYPE_I
        Dim strTYPE_P As String = Me.TYPE_P
        Dim strTYPE_U As String = Me.TYPE_U
        Dim strNameReport As String = Me.NameReport

        '-- Проверяем, нужно ли читать реквизиты Клиентов для каждого Банка отдельно
        strValueINI = ""
        Try
            ' A read error is ignored. "0" sets NameReport to the form name in upper case, any
            ' other non-blank value clears it, and a blank value keeps the previous NameReport.
            strValueINI = VK.ReadValueFromSetFileByBank_ID(Me.Name.ToUpper & "_BY_REKV_LIST")
        Catch ex As Exception
        End Try
        If strValueINI.Trim.Length > 0 Then
            If strValueINI = "0" Then
                Me.NameReport = Me.Name.ToUpper
            Else
                Me.NameReport = ""
            End If
        End If


        '--------------------------------------------------------------
        'Панель выбора Клинетов
        '--------------------------------------------------------------
        strValueINI = ""
        Try
            ' Every flag here and in the type loop follows one rule: exactly "0" gives "0", while
            ' any other non-blank value, a blank value or a failed read gives "1". Client groups
            ' are therefore included unless they are switched off explicitly.
            strValueINI = INIFILES.GetPrivateIni(Common.gAppName, Me.Name.ToUpper & "_UVED_PR_REZ_NOTREZ", Common.gBCCASSETFileName)
        Catch ex As Exception
        End Try
        If strValueINI.Trim.Length > 0 Then
            'Все Клиенты , кроме Резидентов и не резидентов
            If strValueINI = "0" Then
                Me.PR_NOTREZ = "0"
            Else
                Me.PR_NOTREZ = "1"
            End If
        Else
            Me.PR_NOTREZ = "1"
        End If

        '-- Резиденты
        strValueINI = ""
        Try
            strValueINI = INIFILES.GetPrivateIni(Common.gAppName, Me.Name.ToUpper & "_UVED_PR_REZ_REZ", Common.gBCCASSETFileName)
        Catch ex As Exception
        End Try
        If strValueINI.Trim.Length > 0 Then
            'Резиденты 
            If strValueINI = "0" Then
                Me.PR_REZ = "0"
            Else
                Me.PR_REZ = "1"
            End If
        Else
            Me.PR_REZ = "1"
        End If

        'Типы клиентов
        If VK.TYPES_RESIDENTSReadForDS(DS_TypeResidents) = 0 Then
            '-- по каждому типу клиентов
            For i = 0 To DS_TypeResidents.Tables(0).Rows.Count - 1
                ' The key suffix comes from the row's TYPE column. For example, type "B" on this
                ' form reads the key FRMUVED_VAL_UVED_TYPE_B.
                strValueINI = ""
                strTYPE = ""
                Try
                    strValueINI = INIFILES.GetPrivateIni(Common.gAppName, _
                                                         Me.Name.ToUpper & "_UVED_TYPE_" & DS_TypeResidents.Tables(0).Rows(i)("TYPE"), _
                                                         Common.gBCCASSETFileName)
                Catch ex As Exception
                End Try
                If strValueINI.Trim.Length > 0 Then
                    If strValueINI = "0" Then
                        strTYPE = "0"
                    Else
                        strTYPE = "1"
                    End If
                Else
                    strTYPE = "1"
                End If
                ' Only the codes B, F, I, P and U have fields. A type with any other code shows a
                ' message, and its flag value is dropped.
                Select Case DS_TypeResidents.Tables(0).Rows(i)("TYPE").ToString
                    Case "B"
                        Me.TYPE_B = strTYPE
                    Case "F"
                        Me.TYPE_F = strTYPE
                    Case "I"
                        Me.TYPE_I = strTYPE
                    Case "P"
                        Me.TYPE_P = strTYPE
                    Case "U"
                        Me.TYPE_U = strTYPE
                    Case Else
                        MsgBox("Отсутствует код для типа Клиента Банка: " & DS_TypeResidents.Tables(0).Rows(i)("NAME_TYPE"), MsgBoxStyle.Information, Me.Text)
                End Select
            Next
            '--------------------------------------------------------------

            If strPR_REZ <> Me.PR_REZ Or _
               strPR_NOTREZ <> Me.PR_NOTREZ Or _
               strTYPE_B <> Me.TYPE_B Or _
               strTYPE_F <> Me.TYPE_F Or _
               strTYPE_I <> Me.TYPE_I Or _
               strTYPE_P <> Me.TYPE_P Or _
               strTYPE_U <> Me.TYPE_U Or _
               Me.NameReport.Trim <> strNameReport.Trim Or _
               Me.NameReport.Trim.Length > 0 Then

                ' The list is reloaded when any flag or the report name changed. A non-blank
                ' NameReport forces a reload on every call, even with nothing changed. "< все >"
                ' sits at index 0, so combo item n matches DS_Residents row n-1, and FillGrid
                ' relies on that.
                Me.cmbResidents.Items.Clear()
                Me.cmbResidents.Items.Add("< все >")
                Me.DS_Residents.Clear()
                If VK.Read_Residents_For_UVED(Me.cmbResidents, _
                                              Me.DS_Residents, _
                                              PR_REZ, _
                                              PR_NOTREZ, _
                                              TYPE_B, _
                                              TYPE_F, _
                                              TYPE_I, _
                                              TYPE_P, _
                                              TYPE_U, _
                                              Me.NameReport) <> 0 Then
                    ' A nonzero result empties the combo, removing even "< все >", and leaves no
                    ' item selected.
                    Me.cmbResidents.Items.Clear()
                    Exit Sub
                End If
                Me.cmbResidents.SelectedIndex = 0
            End If
        End If

    End Sub

    'WriteToLog() - Фиксация в журнале
    Private Function WriteToLog(ByRef intRowIndex As Integer, ByVal sFileName As String) As Integer
        Dim rsDataSet As New DataSet
        Dim iResultCode As Integer = 0
        Dim pRESIDENT_ID As String = ""
        Dim pOPL_ID As String = ""

        WriteToLog = 0

        ' Both IDs are taken from the cells' formatted text and trimmed. The row index is passed
        ' ByRef but is not changed here.
        pRESIDENT_ID = GridDoc.Rows(intRowIndex).Cells("RESIDENT_ID").FormattedValue.ToString.Trim
        pOPL_ID = GridDoc.Rows(intRowIndex).Cells("OPL_ID").FormattedValue.ToString.Trim

        Try
            ' The print and file flags are placed in the SQL text as a literal 1 or NULL,
            ' depending on the checkboxes. The other values go in as parameters, and @RC is passed
            ' as 0.
            Dim rsCommand As New SqlDataAdapter("EXECUTE UVED_VAL_LOG_INSERT @BANK_ID            = @pBANK_ID" & _
                                                                            ", @RESIDENT_ID        = @pRESIDENT_ID" & _
                                                                            ", @OPL_ID             = @pOPL_ID" & _
                                                                            ", @UID              = @pUID" & _
                                                                            ", @PRINT_FLAG       = " & IIf(Me.chkboxToPrint.Checked = True, "1", "NULL") & ", " & _
                                                                            " @FILE_FLAG        = " & IIf(Me.chkboxToFile.Checked = True, "1", "NULL") & ", " & _
                                                                            " @FILE_NAME        = @pFILE_NAME, " & _
                                                                            " @RC               = 0", Common.gConString)
            rsCommand.SelectCommand.Parameters.AddWithValue("@pBANK_ID", Common.gBANK_ID)
            rsCommand.SelectCommand.Parameters.AddWithValue("@pRESIDENT_ID", pRESIDENT_ID)
            rsCommand.SelectCommand.Parameters.AddWithValue("@pOPL_ID", pOPL_ID)
            rsCommand.SelectCommand.Parameters.AddWithValue("@pUID", BCCAS.Current.User.UID)
            rsCommand.SelectCommand.Parameters.AddWithValue("@pFILE_NAME", sFileName.Trim())
            rsCommand.SelectCommand.CommandTimeout = Common.gCommandTimeout
            rsCommand.Fill(rsDataSet)

            ' The code is read from column RC of the first row of the first result table. A value
            ' of 0 means the record was written.
            iResultCode = rsDataSet.Tables(0).Rows(0).Item("RC")
            WriteToLog = iResultCode

            'Ошибка при записи в Журнал
            If Not iResultCode = 0 Then
                ' Only code 10 shows a message here. Any other nonzero code is returned to the
                ' caller without a message.
                If iResultCode = 10 Then
                    Common.MsgError("Ошибка при записи в Журнал факта формирования уведомления.", Me.Text)
                End If
            End If

        Catch ex As Exception
            ' Any exception, including a missing result row, is reported as code 10, the same code
            ' as a failed write.
            iResultCode = 10
            WriteToLog = iResultCode
            Common.MsgError("Ошибка при записи в Журнал факта формирования уведомления." & vbNewLine & ex.Message.ToString, "Сообщение об ошибке")
        Finally
            ' Runs after both success and failure.
            Common.gConString.Close()
        End Try

    End Function

    Private Sub btnMake_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMake.Click
        ' These are the three word forms passed to GetCorrectDeclension, which chooses one to
        ' match the count in the confirmation question.
        Dim stCaption() As String = {"уведомление", "уведомления", "уведомлений"}
        Dim stMsg As String = ""

        If Check() = True Then
            ' The count shown is the number of chosen rows, not the total number of rows in the
            ' grid.
            If BCCAS.Message.Question("Вы действительно хотите cформировать " & GridDoc.ChosenRows.Count.ToString & " " & _
                                      Common.GetCorrectDeclension(GridDoc.ChosenRows.Count, stCaption) & "?", _
                                      Me.Text, True) = DialogResult.Yes Then
                ' The form stays disabled for the whole run of MakeUVED_VAL and is enabled again
                ' afterwards.
                SetFormDisabled()
                MakeUVED_VAL()
                SetFormEnabled()

            End If

            'заново заполняем грид, чтобы зафиксировать знак формирования уведомления
            '- если фильтр имеет тип = 'Платежи, по которым уведомления не формировались'
            If Me.CmbStatusUved.SelectedIndex = 1 Then
                ' The refresh happens only under the "not yet formed" filter, so rows just
                ' recorded drop out of the list. It also runs when the user answered No. Under the
                ' other filters the grid is not refreshed.
                btnSelect_Click(sender, EventArgs.Empty)
            End If

        End If

        ' The INI writes below run on every click, even when Check failed or the user declined.
        ' They happen in the order name, post, phone, file type, and the first failure stops the
        ' rest.
        stMsg = "Ошибка записи информации в файл " & vbNewLine & Common.gBCCASSETFileName
        '--------------------------
        '--------------------------
        'ФИО сотрудника ЦБ
        Try
            INIFILES.SetPrivateIni(Common.gAppName, "Letters_FIO", Me.TxtFIO.Text, Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(stMsg & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        'Должность подписанта от имени ЦБ
        Try
            INIFILES.SetPrivateIni(Common.gAppName, "Letters_DOL", Me.TxtDOLGNOST.Text, Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(stMsg & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        'Номер телефона
        Try
            INIFILES.SetPrivateIni(Common.gAppName, "Letters_TELEFON", Me.txtTELEFON.Text, Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(stMsg & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        'Тип файла
        Try
            ' Stores "doc" or "pdf", which Load reads back to choose the radio button.
            INIFILES.SetPrivateIni(Common.gAppName, "Letters_FILE_TYPE_UVED_VAL", IIf(Me.rbtnDOC.Checked = True, "doc", "pdf"), Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(stMsg & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

    End Sub

    'проверка 
    Private Function Check() As Boolean
        ' The checks run in a fixed order. The first one that fails shows a message, moves focus
        ' to the related control and leaves the result False.
        Check = False

        If Me.chkboxToPrint.Checked = False And Me.chkboxToFile.Checked = False And Me.chkboxToLog.Checked = False Then
            Beep()
            MsgBox("Не указаны действия выполняемые при формировании уведомлений.", _
                   MsgBoxStyle.Exclamation, _
                   Me.Text)
            Me.chkboxToPrint.Focus()
            Exit Function
        ElseIf Me.chkboxToPrint.Checked = False And Me.chkboxToFile.Checked = False And Me.chkboxToLog.Checked = True Then
            ' Journal logging on its own is rejected. At least printing or writing to files must
            ' also be selected.
            Beep()
            MsgBox("Фиксация факта формирования уведомления имеет смысл," & vbNewLine & _
                   "только при выборе хотя бы ещё одного действия:" & vbNewLine & _
                   " - Печать на принтер ;" & vbNewLine & _
                   " - Запись в файлы (формат Word)", _
                   MsgBoxStyle.Exclamation, _
                   Me.Text)
            Me.chkboxToPrint.Focus()
            Exit Function
        ElseIf Me.TxtDATE_MAKE.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Заполните Дату формирования уведомлений.", _
                   MsgBoxStyle.Exclamation, _
                   Me.Text)
            Me.TxtDATE_MAKE.Focus()
            Exit Function
        ElseIf Common.FormatDateForEqual(Me.TxtDATE_MAKE.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
            ' The date fails when it comes after gBaseDate. Both sides are passed through
            ' FormatDateForEqual before they are compared.
            Beep()
            MsgBox("Дата формирования уведомлений не должна превышать текущую дату.", _
                   MsgBoxStyle.Exclamation, _
                   Me.Text)
            Me.TxtDATE_MAKE.Focus()
            Exit Function
        ElseIf Me.chkboxToFile.Checked = True AndAlso Me.TxtFilePath.Text.Trim.Length = 0 Then
            ' A target folder is needed only when writing to files. The template folder checked
            ' next is always required.
            Beep()
            MsgBox("Не указан каталог для уведомлений.", _
                   MsgBoxStyle.Exclamation, _
                   Me.Text)
            Me.BtnFolderBrowser.Focus()
            Exit Function
        ElseIf Me.TxtTemplatePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указан каталог с шаблонами уведомлений.", _
                   MsgBoxStyle.Exclamation, _
                   Me.Text)
            Me.BtnFolderTemplateBrowser.Focus()
            Exit Function
        ElseIf Me.GridDoc.ChosenRows.Count = 0 Then
            ' At least one payment must be chosen in the grid.
            Beep()
            MsgBox("В списке не выбран ни один Платёж.", _
                   MsgBoxStyle.Exclamation, _
                   Me.Text)
            Me.GridDoc.Focus()
            Exit Function
        End If

        Check = True
    End Function

    'проверка 
    Private Function CheckUslOtbora() As Boolean
        CheckUslOtbora = False

        ' The range is checked only when both dates are filled in. If either date is blank, the
        ' check passes.
        If Me.txtD_REFER_BEG.Text.Trim.Length <> 0 And Me.txtD_REFER_END.Text.Trim.Length <> 0 Then
            If Common.FormatDateForEqual(Me.txtD_REFER_BEG.Text) > Common.FormatDateForEqual(Me.txtD_REFER_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", _
                       MsgBoxStyle.Exclamation, _
                       Me.Text)
                txtD_REFER_BEG.Focus()
                Exit Function
            End If
        End If

        CheckUslOtbora = True
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    'процедура заполнения грида
    Private Sub FillGrid(pFlagShowMsg As Boolean)
        Try
            ' The labels and the row count are cleared first, so a failed query leaves them empty.
            LbCount.Text = ""
            LbNAMER.Text = ""
            GridDocCount = 0

            Dim pRESIDENT_ID As Integer = 0
            Dim pSTATUS_UVED As Int16 = 0

            If Me.cmbResidents.SelectedIndex > 0 Then
                ' A selected index of 0 ("< все >") keeps RESIDENT_ID at 0, which is sent as
                ' DBNull. Index n reads DS_Residents row n-1.
                pRESIDENT_ID = DS_Residents.Tables(0).Rows(Me.cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")
            End If
            ' The blank item at index 0 leaves the status at 0.
            Select Case Me.CmbStatusUved.SelectedIndex
                Case 1
                    pSTATUS_UVED = 1
                Case 2
                    pSTATUS_UVED = 2
            End Select

            Dim pCommand As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.OPLATA_SELECT_UVED_VAL", CommandType.StoredProcedure)
            With pCommand.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                .AddWithValue("@RESIDENT_ID", IIf(pRESIDENT_ID > 0, pRESIDENT_ID, DBNull.Value))
                ' A blank date is sent as DBNull. A filled one is parsed as dd.MM.yyyy.
                .AddWithValue("@D_REFER_BEG", If(Me.txtD_REFER_BEG.Text.Trim.Length > 0, CObj(BCCAS.Convert.Date.FromString(Me.txtD_REFER_BEG.Text.Trim, "dd.MM.yyyy")), DBNull.Value))
                .AddWithValue("@D_REFER_END", If(Me.txtD_REFER_END.Text.Trim.Length > 0, CObj(BCCAS.Convert.Date.FromString(Me.txtD_REFER_END.Text.Trim, "dd.MM.yyyy")), DBNull.Value))
                .AddWithValue("@STATUS_UVED", pSTATUS_UVED)
                ' A checked box sends 1, and an unchecked box sends DBNull rather than 0.
                .AddWithValue("@FLAG_NO_PS", If(Me.chkbBezPS.Checked = True, CObj(1), DBNull.Value))
                .AddWithValue("@FLAG_NO_KODOP", If(Me.chkbBezKODOP.Checked = True, CObj(1), DBNull.Value))
                ' The flags are held as the strings "0" or "1", set by ReadFromIniRekvResident,
                ' and are converted to integers here.
                .AddWithValue("@PR_REZ", CInt(Me.PR_REZ))
                .AddWithValue("@PR_NOTREZ", CInt(Me.PR_NOTREZ))
                .AddWithValue("@TYPE_B", CInt(Me.TYPE_B))
                .AddWithValue("@TYPE_F", CInt(Me.TYPE_F))
                .AddWithValue("@TYPE_I", CInt(Me.TYPE_I))
                .AddWithValue("@TYPE_P", CInt(Me.TYPE_P))
                .AddWithValue("@TYPE_U", CInt(Me.TYPE_U))
                .AddWithValue("@UID", BCCAS.Current.User.UID)
                ' The report name is sent in upper case, or as DBNull when NameReport is blank.
                .AddWithValue("@REPORT_NAME", IIf(Me.NameReport.Trim.Length > 0, Me.NameReport.Trim.ToUpper, DBNull.Value))

            End With

            With BCCAS.Security.Sql.ExecuteQuery(pCommand)
                ' A true Status means the query failed, and the grid keeps its previous rows.
                If .Status Then
                    BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", .Error, Me.Text)
                    Exit Sub
                End If

                GridDoc.UpdateDataSource(.DT)
                GridDocCount = GridDoc.RowCount
                ' Shows the current row out of the total. For example, 5 rows with the first row
                ' current gives "1 / 5", and no rows gives "0 / 0".
                LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

                LbNAMER.Text = ""
                If GridDocCount > 0 Then
                    ' Shows the NAMER value of the current row.
                    LbNAMER.Text = IIf(GridDocCount = 0, "", IIf(GridDocCount = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString))
                End If

                If GridDocCount > 0 Then
                    btnPreview.Enabled = True
                    btnMake.Enabled = True
                Else
                    btnPreview.Enabled = False
                    btnMake.Enabled = False
                    ' The "nothing found" message appears only when pFlagShowMsg is False. Passing
                    ' True suppresses it.
                    If pFlagShowMsg = False Then
                        MsgBox("По заданным условиям отбора данных не найдено.",
                                        MsgBoxStyle.Information,
                                        Me.Text)
                    End If
                End If

                ' This check runs after the row-count check, so audit users never get the Make
                ' button, even when rows were found.
                If BCCAS.Current.User.IsAUDIT Then btnMake.Enabled = False
            End With
        Catch ex As Exception
            ' The full exception text is shown, not just its message.
            Common.MsgError("Ошибка при отборе Платежей." & vbNewLine & ex.ToString, Me.Text)
        Finally
            Common.gConString.Close()
        End Try
    End Sub


End Class

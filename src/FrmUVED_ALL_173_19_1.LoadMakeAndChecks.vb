' Sets up and runs a dialog that generates notices for chosen clients, with an option to record
' them in a journal. On load, it restores the contact person, date and output format from the INI
' settings file. It then refreshes the resident selection flags (PR_REZ, PR_NOTREZ, TYPE_B…TYPE_U,
' NameReport) and refills cmbResidents when they change, and prepares GridDoc's colour legend.
' btnMake_Click validates with Check and asks for confirmation. It then runs MakeUVED between
' SetFormDisabled and SetFormEnabled, and afterwards saves the contact fields back to the INI
' file. WriteToLog records each row of DT_173_19_1 through a stored procedure on the shared
' gConString connection.
Partial Public Class FrmUVED_ALL_173_19_1
    Inherits System.Windows.Forms.Form

#Region "1. Переменные уровня формы"

#End Region

#Region "Элементы управления"
#End Region

    ''' <summary>
    ''' A missing temp path only warns. Any INI read failure below ends Load early, which leaves the
    ''' status combo, buttons, resident list and grid unprepared.
    ''' </summary>
    Private Sub FrmUVED_ALL_173_19_1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '1. Проверки
        Dim sPathTemp As String = ""

        'а. Проверка: установлен ли путь к временным каталогам
        If gPathTemp.Trim.Length = 0 Then
            ' Loading continues after this warning, so the form still opens with no temp directory
            ' configured.
            Beep()
            MsgBox("Неверный путь к каталогу для временных файлов." & vbNewLine & vbNewLine & "Зайдите в пункт главного меню" & vbNewLine & "Файл -> Настройка - > Рабочие каталоги" & vbNewLine & "и укажите каталог для временных файлов" & vbNewLine & "(раздел ""3. Прочие каталоги для хранения и обработки информации"")." & vbNewLine, MsgBoxStyle.Information, Me.Text)
        End If


        '2. Вывод на экран значений по умолчанию
        Dim sText As String = ""
        ' This single variable is reused as the catch target by each Try on the following lines.
        Dim Ex As Exception

        ' An empty or whitespace value keeps the control's designer text, and a non-empty one is
        ' stored trimmed.
        sText = "" : Try : sText = INIFILES.GetPrivateIni(gAppName, "Letters_FIO", gBCCASSETFileName) : Catch Ex : Beep() : MsgBox("Ошибка чтения информации из файла " & vbNewLine & gBCCASSETFileName & vbNewLine & Ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке") : Exit Sub : End Try
        If sText.Trim.Length > 0 Then TxtFIO.Text = sText.Trim

        sText = "" : Try : sText = INIFILES.GetPrivateIni(gAppName, "Letters_DOL", gBCCASSETFileName) : Catch Ex : Beep() : MsgBox("Ошибка чтения информации из файла " & vbNewLine & gBCCASSETFileName & vbNewLine & Ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке") : Exit Sub : End Try
        If sText.Trim.Length > 0 Then TxtDOLGNOST.Text = sText.Trim

        sText = "" : Try : sText = INIFILES.GetPrivateIni(gAppName, "Letters_TELEFON", gBCCASSETFileName) : Catch Ex : Beep() : MsgBox("Ошибка чтения информации из файла " & vbNewLine & gBCCASSETFileName & vbNewLine & Ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке") : Exit Sub : End Try
        If sText.Trim.Length > 0 Then txtTELEFON.Text = sText.Trim

        ' The default date is gBaseDate in dd.MM.yyyy form. Check compares against the same
        ' gBaseDate, so this default never trips the "not later than today" rule.
        TxtDATE_MAKE.Text = Format(gBaseDate, "dd.MM.yyyy") : FormatInputDate(TxtDATE_MAKE, True)


        TxtFilePath.Text = gPathLetters
        TxtTemplatePath.Text = gPathTemplate

        ' The value "doc" selects DOC, and any other non-empty value, such as "pdf" or "xls",
        ' selects PDF. An empty value leaves the radio buttons untouched.
        sText = "" : Try : sText = INIFILES.GetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_ALL_173_19_1", gBCCASSETFileName) : Catch Ex : Beep() : MsgBox("Ошибка чтения информации из файла " & vbNewLine & gBCCASSETFileName & vbNewLine & Ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке") : Exit Sub : End Try
        If sText.Trim.Length > 0 Then
            If sText.Trim = "doc" Then rbtnDOC.Checked = True Else rbtnPDF.Checked = True
        End If

        '3. Чтение из INI - файла значений PR_NOTREZ, PR_REZ, TYPE_?
        ReadFromIniRekvResident()

        ' Index 0 is blank, 1 is "not yet logged" and 2 is "already logged". Index 1 is the
        ' default, and btnMake_Click re-runs the selection only while index 1 is chosen.
        CmbStatusUved.Items.Clear() : CmbStatusUved.Items.Add("") : CmbStatusUved.Items.Add("Документы, по которым уведомления не формировались (нет фиксации в Журнале)") : CmbStatusUved.Items.Add("Документы, по которым уведомления уже формировались (есть фиксация в Журнале)")
        CmbStatusUved.SelectedIndex = 1

        btnPreview.Enabled = False

        btnMake.Enabled = False

        LbNAMER.Visible = True

        ProgressBar1.Visible = False

        ' The grid legend, colouring and empty data source are set only when ReadTunerFileName
        ' returns True.
        If ReadTunerFileName() Then

            TxtFIO.Focus()

            SetLabelsBold(Me)

            Dim colors = New Dictionary(Of Color, String)
            colors.Add(Color.Black, "Клиенты, для которых уведомления не формировались (нет фиксации в Журнале)")
            colors.Add(Color.Green, "Клиенты, для которых уведомления уже формировались (есть фиксация в Журнале)")
            GridDoc.Legend = colors

            ' The row colour is derived from the row's DATE_MAKE cell. A non-null value marks a
            ' row that was already logged (green), and a DBNull marks a row that was not (black),
            ' matching the legend above.
            GridDoc.GetRowColor = Function(ByVal index As Integer) As Color
                                      If (Not IsDBNull(GridDoc.Item("DATE_MAKE", index).Value)) Then
                                          Return Color.Green
                                      Else
                                          Return Color.Black
                                      End If
                                  End Function

            ' The grid starts bound to an empty table, so no rows appear until a selection is run.
            GridDoc.UpdateDataSource(New DataTable)

        End If

    End Sub

    ''' <summary>
    ''' Snapshots the current selection flags, rereads them from the settings, and reloads the
    ''' resident list only if something differs or NameReport is non-empty. Read errors are
    ''' swallowed, so a failed read counts as an empty value.
    ''' </summary>
    Private Sub ReadFromIniRekvResident()

        '0. Сохранение информации для Условий отбора
        Dim SAVE_PR_REZ As String = PR_REZ
        Dim SAVE_PR_NOTREZ As String = PR_NOTREZ
        Dim SAVE_TYPE_B As String = TYPE_B
        Dim SAVE_TYPE_F As String = TYPE_F
        Dim SAVE_TYPE_I As String = TYPE_I
        Dim SAVE_TYPE_P As String = TYPE_P
        Dim SAVE_TYPE_U As String = TYPE_U
        Dim SAVE_NameReport As String = NameReport  'ИмяОтчета(по которому формируются УЭ)

        Dim strReadFromIniFile As String = ""
        Dim r As Integer
        Dim iResult As Integer

        'text1. Наименование первичных документов, по которым формируется Уведомление
        strReadFromIniFile = ""
        ' The key is the upper-cased form name plus "_BY_REKV_LIST". Exactly "0" sets NameReport
        ' to that form name, any other non-empty value clears it, and an empty result leaves
        ' NameReport as it was.
        Try : strReadFromIniFile = ReadValueFromSetFileByBank_ID(Me.Name.ToUpper & "_BY_REKV_LIST") : Catch ex As Exception : End Try
        If strReadFromIniFile.Trim.Length > 0 Then
            If strReadFromIniFile = "0" Then NameReport = Me.Name.ToUpper Else NameReport = ""
        End If

        'text3. Если PR_NOTREZ = 1 - Отбираются контрагенты – НЕ Резиденты, PR_REZ = 1 -  контрагенты – Резиденты
        strReadFromIniFile = ""
        ' A missing or failed key defaults to "1". Only the exact string "0" gives "0", so a
        ' stored " 0" with a space still yields "1" because the comparison is not trimmed.
        Try : strReadFromIniFile = INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper & "_UVED_PR_REZ_NOTREZ", gBCCASSETFileName) : Catch ex As Exception : End Try
        If strReadFromIniFile.Trim.Length > 0 Then
            If strReadFromIniFile = "0" Then PR_NOTREZ = "0" Else PR_NOTREZ = "1"
        Else : PR_NOTREZ = "1"
        End If

        'text4. Если PR_REZ = 1 - Отбираются контрагенты – Резиденты
        strReadFromIniFile = "" : Try : strReadFromIniFile = INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper & "_UVED_PR_REZ_REZ", gBCCASSETFileName) : Catch ex As Exception : End Try
        If strReadFromIniFile.Trim.Length > 0 Then
            If strReadFromIniFile = "0" Then PR_REZ = "0" Else PR_REZ = "1"
        Else : PR_REZ = "1"
        End If

        'text5. Это - блок про TYPE_B,TYPE_F,TYPE_I,TYPE_P,TYPE_U
        If TYPES_RESIDENTSReadForDS(DS_TypeResidents) = 0 Then


            ' This loop runs only when TYPES_RESIDENTSReadForDS returns 0. For each type row the
            ' key is built from its TYPE column, for example TYPE "F" reads "<FORM>_UVED_TYPE_F",
            ' with the same "0"/"1" defaulting as above.
            For r = 0 To DS_TypeResidents.Tables(0).Rows.Count - 1
                strReadFromIniFile = ""
                Dim strRes As String = ""
                Try : strReadFromIniFile = INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper & "_UVED_TYPE_" & DS_TypeResidents.Tables(0).Rows(r)("TYPE"), gBCCASSETFileName) : Catch ex As Exception : End Try
                If strReadFromIniFile.Trim.Length > 0 Then
                    If strReadFromIniFile = "0" Then strRes = "0" Else strRes = "1"
                Else : strRes = "1"
                End If

                ' A TYPE outside B, F, I, P and U only produces a message naming it, and its
                ' computed strRes is discarded.
                Select Case DS_TypeResidents.Tables(0).Rows(r)("TYPE").ToString '- Тип контрагента Клиента Банка
                    Case "B" : TYPE_B = strRes '- Банки
                    Case "F" : TYPE_F = strRes '- Физические Лица
                    Case "I" : TYPE_I = strRes '- Индивидуальные предприниматели
                    Case "P" : TYPE_P = strRes '- Прочие юр.лица
                    Case "U" : TYPE_U = strRes '- Юридические лица
                    Case Else : MsgBox("Отсутствует код для типа Клиента Банка: " & DS_TypeResidents.Tables(0).Rows(r)("NAME_TYPE"), MsgBoxStyle.Information, Me.Text)
                End Select
            Next

            ' Because of the final condition, a non-empty NameReport forces a reload on every call
            ' even when no flag changed.
            If SAVE_PR_REZ <> PR_REZ Or SAVE_PR_NOTREZ <> PR_NOTREZ Or SAVE_TYPE_B <> TYPE_B _
              Or SAVE_TYPE_F <> TYPE_F Or SAVE_TYPE_I <> TYPE_I Or SAVE_TYPE_P <> TYPE_P Or SAVE_TYPE_U <> TYPE_U _
              Or NameReport.Trim <> SAVE_NameReport.Trim Or NameReport.Trim.Length > 0 Then
                cmbResidents.Items.Clear()
                cmbResidents.Items.Add("< все >")
                DS_Residents.Clear()
                ' On a non-zero result, the combo is emptied, including the "< все >" entry, and
                ' is left with no selection.
                iResult = Read_Residents_For_UVED(cmbResidents, DS_Residents, PR_REZ, PR_NOTREZ, TYPE_B, TYPE_F, TYPE_I, TYPE_P, TYPE_U, NameReport)
                If iResult <> 0 Then : cmbResidents.Items.Clear() : Exit Sub : End If
                cmbResidents.SelectedIndex = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Calls the log procedure once per row of DT_173_19_1. All rows share one TimeMake, and NPP is
    ''' the zero-based row index. It returns True only if every call returns 0. Otherwise it shows
    ''' the error and returns False, and rows logged before the failure stay recorded.
    ''' </summary>
    Private Function WriteToLog(ByRef intRowIndex As Integer, ByVal sFileName As String) As Boolean

        Dim cmd As New SqlClient.SqlCommand

        Try

            'Дата - время формирования отчета
            Dim TimeMake As DateTime = New DateTime(DateTime.Now.Ticks)

            ' This uses the shared global connection, which is opened here and closed in Finally
            ' whether the loop succeeds or throws.
            cmd.Connection = gConString
            cmd.CommandTimeout = gConnectTimeout
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "[dbo].[UVED_ALL_173_19_1_LOG_INSERT]"
            cmd.Connection.Open()

            For i As Integer = 0 To DT_173_19_1.Rows.Count - 1

                ' The same command object is reused for each row, so the parameters from the
                ' previous row must be removed before adding new ones.
                cmd.Parameters.Clear()

                cmd.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", SqlDbType.Int))
                cmd.Parameters("@BANK_ID").Value = DT_173_19_1.Rows(i)("BANK_ID")

                cmd.Parameters.Add(New SqlClient.SqlParameter("@RESIDENT_ID", SqlDbType.Int))
                cmd.Parameters("@RESIDENT_ID").Value = DT_173_19_1.Rows(i)("RESIDENT_ID")

                cmd.Parameters.Add(New SqlClient.SqlParameter("@PS_ID", SqlDbType.Int))
                cmd.Parameters("@PS_ID").Value = DT_173_19_1.Rows(i)("PS_ID")

                cmd.Parameters.Add(New SqlClient.SqlParameter("@NPP", SqlDbType.Int))
                cmd.Parameters("@NPP").Value = i

                cmd.Parameters.Add(New SqlClient.SqlParameter("@DATE_MAKE", SqlDbType.DateTime))
                cmd.Parameters("@DATE_MAKE").Value = TimeMake

                cmd.Parameters.Add(New SqlClient.SqlParameter("@UID", SqlDbType.Int))
                cmd.Parameters("@UID").Value = BCCAS.Current.User.UID

                cmd.Parameters.Add(New SqlClient.SqlParameter("@PRINT_FLAG", SqlDbType.Int))
                ' The print and file flags are sent as 1 when the box is ticked and as NULL
                ' otherwise, never as 0.
                cmd.Parameters("@PRINT_FLAG").Value = IIf(chkboxToPrint.Checked = True, 1, DBNull.Value)

                cmd.Parameters.Add(New SqlClient.SqlParameter("@FILE_FLAG", SqlDbType.Int))
                cmd.Parameters("@FILE_FLAG").Value = IIf(chkboxToFile.Checked = True, 1, DBNull.Value)

                cmd.Parameters.Add(New SqlClient.SqlParameter("@FILE_NAME", SqlDbType.VarChar, 500))
                cmd.Parameters("@FILE_NAME").Value = sFileName

                ' The procedure's return code is captured here. A non-zero value is turned into an
                ' exception, which stops the loop at that row. For example, a failure on the third
                ' row leaves rows 0 and 1 logged.
                cmd.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int))
                cmd.Parameters("@RC").Direction = ParameterDirection.ReturnValue

                cmd.ExecuteNonQuery()

                If (cmd.Parameters("@RC").Value <> 0) Then Throw New Exception("Ошибка регистрации уведомления на стороне сервера.")

            Next

            Return True


        Catch ex As Exception

            BCCAS.Message.Error("Ошибка при записи в Журнал факта формирования уведомления.", ex, Me.Text)

            Return False

        Finally

            ' Closing in Finally releases the shared connection even when Open or ExecuteNonQuery
            ' threw.
            gConString.Close()

        End Try

    End Function


    ''' <summary>
    ''' The contact and format settings are saved after the If block. They are therefore written
    ''' even when Check fails or the user answers No. If one write fails, the later writes are
    ''' skipped, except that the format write is last and only reports its error.
    ''' </summary>
    Private Sub btnMake_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMake.Click


        '5. Формирование Уведомлений
        'Вызов Диалогового окна с вопросом: 
        'Вы действительно хотите cформировать <N> уведомлений?
        Dim mas(2) As String : mas(0) = "уведомление" : mas(1) = "уведомления" : mas(2) = "уведомлений"

        ' After validation passes, the client list is re-selected when the status filter is "not
        ' yet logged", whether or not the user confirmed. This lets newly logged clients drop out
        ' of the list.
        If Check() = True Then

            ' The count comes from GridDoc.ChosenRows, and GetCorrectDeclension picks one of the
            ' three word forms in mas to agree with it.
            If BCCAS.Message.Question("Вы действительно хотите cформировать " & GridDoc.ChosenRows.Count & " " & GetCorrectDeclension(GridDoc.ChosenRows.Count, mas) & "?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then

                ' Controls are disabled while MakeUVED runs and re-enabled once it returns
                ' normally.
                Call SetFormDisabled()

                Call MakeUVED()

                Call SetFormEnabled()

            End If

            'Обновление списка клиентов с учетом того, чтобы повторно не заходить в метод
            If CmbStatusUved.SelectedIndex = 1 Then btnSelect_Click(sender, System.EventArgs.Empty)

        End If

        Dim ErrText As String = "Ошибка записи информации в файл " & vbNewLine & gBCCASSETFileName

        'text2. Сохраняются: ФИО, Должность, Телефон Контактного лица

        Try
            INIFILES.SetPrivateIni(gAppName, "Letters_FIO", TxtFIO.Text, gBCCASSETFileName)
        Catch Ex As Exception
            Beep()
            MsgBox(ErrText & vbNewLine & Ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        Try
            INIFILES.SetPrivateIni(gAppName, "Letters_DOL", TxtDOLGNOST.Text, gBCCASSETFileName)
        Catch Ex As Exception
            Beep()
            MsgBox(ErrText & vbNewLine & Ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        Try
            INIFILES.SetPrivateIni(gAppName, "Letters_TELEFON", txtTELEFON.Text, gBCCASSETFileName)
        Catch Ex As Exception
            Beep()
            MsgBox(ErrText & vbNewLine & Ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        'text3. Сохраняется доп. информация
        Try
            ' IIf maps the radio choice to "doc" or "pdf", the same strings that Load interprets
            ' on the next opening.
            INIFILES.SetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_ALL_173_19_1", IIf(rbtnDOC.Checked, "doc", "pdf"), gBCCASSETFileName)
        Catch Ex As Exception
            Beep()
            MsgBox(ErrText & vbNewLine & Ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        End Try

    End Sub

    ''' <summary>
    ''' Checks run in order, and the first failure beeps, shows its message, focuses the offending
    ''' control and returns False. Journal logging alone is rejected, because it needs printing or
    ''' file output as well. The output directory is required only for file output, while the
    ''' template directory is always required.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        If chkboxToPrint.Checked = False And chkboxToFile.Checked = False And chkboxToLog.Checked = False Then
            Beep() : MsgBox("Не указаны действия выполняемые при формировании уведомлений.", MsgBoxStyle.Exclamation, Me.Text) : chkboxToPrint.Focus()
        ElseIf chkboxToPrint.Checked = False And chkboxToFile.Checked = False And chkboxToLog.Checked = True Then
            Beep() : MsgBox("Фиксация факта формирования уведомления имеет смысл," & vbNewLine & "только при выборе хотя бы ещё одного действия:" & vbNewLine & " - Печать на принтер ;" & vbNewLine & " - Запись в файлы (формат Word)", MsgBoxStyle.Exclamation, Me.Text) : chkboxToPrint.Focus()
        ElseIf TxtDATE_MAKE.Text.Trim.Length = 0 Then
            Beep() : MsgBox("Заполните Дату формирования уведомлений.", MsgBoxStyle.Exclamation, Me.Text) : TxtDATE_MAKE.Focus()
        ElseIf FormatDateForEqual(TxtDATE_MAKE.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep() : MsgBox("Дата формирования уведомлений не должна превышать текущую дату.", MsgBoxStyle.Exclamation, Me.Text) : TxtDATE_MAKE.Focus()
        ElseIf chkboxToFile.Checked AndAlso TxtFilePath.Text.Trim.Length = 0 Then
            Beep() : MsgBox("Не указан каталог для уведомлений.", MsgBoxStyle.Exclamation, Me.Text) : BtnFolderBrowser.Focus()
        ElseIf TxtTemplatePath.Text.Trim.Length = 0 Then
            Beep() : MsgBox("Не указан каталог с шаблонами уведомлений.", MsgBoxStyle.Exclamation, Me.Text) : BtnFolderTemplateBrowser.Focus()
        ElseIf GridDoc.ChosenRows.Count = 0 Then
            Beep() : MsgBox("В списке не выбран ни один Клиент Банка.", MsgBoxStyle.Exclamation, Me.Text) : GridDoc.Focus()

            'text5. Условия отбора
        ElseIf mskDAYS_BEFORE_D_OZHID.Text.Trim.Length = 0 Then : Beep() : MsgBox("Укажите сколько дней осталось до наступления ожидаемого срока.", MsgBoxStyle.Exclamation, Me.Text) : mskDAYS_BEFORE_D_OZHID.Focus()
        ElseIf chk173_1_1.Checked = False And chk173_1_2.Checked = False And chk173_1_3_OSN.Checked = False And chk173_1_3_PROC.Checked = False Then : Beep() : MsgBox("Укажите норму нормативного правового акта.", MsgBoxStyle.Exclamation, Me.Text) : chk173_1_1.Focus()

        Else : Check = True

        End If

    End Function

    ''' <summary>
    ''' Repeats only the last two rules of Check, the days-before-due field and at least one
    ''' legal-norm box. It returns True when both are satisfied.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean
        CheckUslOtbora = False


        If mskDAYS_BEFORE_D_OZHID.Text.Trim.Length = 0 Then : Beep() : MsgBox("Укажите сколько дней осталось до наступления ожидаемого срока.", MsgBoxStyle.Exclamation, Me.Text) : mskDAYS_BEFORE_D_OZHID.Focus()
        ElseIf chk173_1_1.Checked = False And chk173_1_2.Checked = False And chk173_1_3_OSN.Checked = False And chk173_1_3_PROC.Checked = False Then : Beep() : MsgBox("Укажите норму нормативного правового акта.", MsgBoxStyle.Exclamation, Me.Text) : chk173_1_1.Focus()
        Else : CheckUslOtbora = True

        End If

    End Function

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class

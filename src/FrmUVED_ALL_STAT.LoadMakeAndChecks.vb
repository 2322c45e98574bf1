' Sets up, validates and journals the form that generates notifications for bank clients'
' statistical forms. Load restores the responsible person's name, position, phone and output
' format from the settings INI file, fills the status filter and prepares the grid's legend and
' row colouring. ReadFromIniRekvResident re-reads the resident and client-type filter flags into
' class-level fields and reloads the client combo when they change. btnMake_Click validates
' through Check, asks for confirmation, runs MakeUVED_STAT between SetFormDisabled and
' SetFormEnabled, and then writes the entered values back to the INI file. WriteToLog records one
' journal row per DT_STAT row through a stored procedure.
Imports BCCAS.Base
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports ClosedXML.Excel

Partial Public Class FrmUVED_ALL_STAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the setup steps in a fixed order. Any INI read failure shows the error and ends Load at
    ''' that point, so the date, the paths, the filter lists and the grid setup are all skipped.
    ''' </summary>
    Private Sub FrmUVED_ALL_STAT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Rez As String = ""
        ' This check only warns. Load carries on even when the temporary directory is blank.
        If Common.gPathTemp.Trim.Length = 0 Then
            Beep()
            MsgBox("Неверный путь к каталогу для временных файлов." & vbCrLf & vbCrLf & _
            "Зайдите в пункт главного меню" & vbCrLf & _
            "Файл -> Настройка - > Рабочие каталоги" & vbCrLf & _
            "и укажите каталог для временных файлов" & vbCrLf & _
            "(раздел ""3. Прочие каталоги для хранения и обработки информации"")." & vbCrLf, MsgBoxStyle.Information, Me.Text)
        End If

        'Читаем из INI_файла информацию: ФИО ответственного лица 
        Rez = ""
        ' An empty or missing value keeps the text the designer put in the box. Only a thrown
        ' exception stops the load.
        Try
            Rez = INIFILES.GetPrivateIni(Common.gAppName, "Letters_FIO", Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbCrLf & Common.gBCCASSETFileName & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Сообщение об ошибке")
            Exit Sub
        End Try
        If Rez.Trim.Length > 0 Then
            TxtFIO.Text = Rez.Trim
        End If

        'Читаем из INI_файла информацию: Должность ответственного лица
        Rez = ""
        Try
            Rez = INIFILES.GetPrivateIni(Common.gAppName, "Letters_DOL", Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbCrLf & Common.gBCCASSETFileName & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Сообщение об ошибке")
            Exit Sub
        End Try
        If Rez.Trim.Length > 0 Then
            TxtDOLGNOST.Text = Rez.Trim
        End If
        'Читаем из INI_файла информацию: Телефон ответственного лица
        Rez = ""
        Try
            Rez = INIFILES.GetPrivateIni(Common.gAppName, "Letters_TELEFON", Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbCrLf & Common.gBCCASSETFileName & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Сообщение об ошибке")
            Exit Sub
        End Try
        If Rez.Trim.Length > 0 Then
            txtTELEFON.Text = Rez.Trim
        End If


        'Дата формирования уведомлений
        TxtDATE_MAKE.Text = Format(Common.gBaseDate, "dd.MM.yyyy")
        ' The default date is Common.gBaseDate in dd.MM.yyyy, which is the same value Check uses
        ' as its upper bound, so the initial date always passes the "not after current date" test.
        Common.FormatInputDate(TxtDATE_MAKE, True)

        'Каталог для формируемых Банками уведомлений
        TxtFilePath.Text = Common.gPathLetters

        'Каталог с шаблонами уведомлений
        TxtTemplatePath.Text = Common.gPathTemplate

        'Читаем из INI_файла информацию: В каком формате вести записи
        Rez = ""
        Try
            Rez = INIFILES.GetPrivateIni(Common.gAppName, "Letters_FILE_TYPE_UVED_ALL_STAT", Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbCrLf & Common.gBCCASSETFileName & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Сообщение об ошибке")
            Exit Sub
        End Try
        If Rez.Trim.Length > 0 Then
            ' Only the exact lowercase "doc" selects Word. Any other non-empty value, such as
            ' "DOC" or "pdf", selects PDF, and an empty value leaves both buttons as designed.
            If Rez.Trim = "doc" Then
                rbtnDOC.Checked = True
            Else
                rbtnPDF.Checked = True
            End If
        End If

        ' The filter flags are loaded here, before the status combo and grid are set up, and this
        ' call may also reload the client combo.
        ReadFromIniRekvResident()

        CmbStatusUved.Items.Clear()
        CmbStatusUved.Items.Add("")
        CmbStatusUved.Items.Add("Статформы, по которым уведомления не формировались (нет фиксации в Журнале)")
        CmbStatusUved.Items.Add("Статформы, по которым уведомления уже формировались (есть фиксация в Журнале)")
        ' Index 0 is a blank entry and index 1 means "not yet journaled". btnMake_Click tests for
        ' index 1 to decide whether to re-run the selection after generating.
        CmbStatusUved.SelectedIndex = 1

        ' Preview and generation start disabled whether or not ReadTunerFileName succeeds below.
        btnPreview.Enabled = False
        btnMake.Enabled = False

        LbNAMER.Visible = True
        ProgressBar1.Visible = False

        ' The legend, the row colouring and the empty data source are applied only when
        ' ReadTunerFileName returns True. Otherwise the grid is left without them.
        If ReadTunerFileName() Then
            TxtFIO.Focus()
            Common.SetLabelsBold(Me)

            'Создаем легенду к таблице (строки с разным цветом)
            Dim legend As New Dictionary(Of Color, String)
            legend.Add(Color.Black, "Клиенты, для которых уведомления не формировались (нет фиксации в Журнале)")
            legend.Add(Color.Green, "Клиенты, для которых уведомления уже формировались (есть фиксация в Журнале)")
            GridDoc.Legend = legend


            'Раскраска строк: зеленые - есть фиксация в Журнале, черные - нет фиксации в Журнале
            GridDoc.GetRowColor = Function(index As Integer) As Color
                                      ' Any non-null DATE_MAKE cell counts as a journaled row and
                                      ' is drawn green, so every table bound to GridDoc must
                                      ' contain a DATE_MAKE column.
                                      If (Not IsDBNull(GridDoc.Item("DATE_MAKE", index).Value)) = True Then 'есть фиксация в Журнале
                                          Return Color.Green
                                      Else
                                          Return Color.Black
                                      End If
                                  End Function

            ' The grid starts empty until a selection fills it.
            GridDoc.UpdateDataSource(New DataTable)
        End If
    End Sub

    ''' <summary>
    ''' Takes a snapshot of the current filter fields, re-reads each one from the settings, and
    ''' refills cmbResidents and DS_Residents through VK.Read_Residents_For_UVED when something
    ''' changed or NameReport is non-empty.
    ''' </summary>
    Private Sub ReadFromIniRekvResident()
        Dim Rez As String
        Dim REZ1, REZ2 As String
        Dim I As Integer

        ' These copies hold the previous values so the final comparison can tell whether the
        ' client list must be reloaded.
        REZ1 = PR_REZ
        REZ2 = PR_NOTREZ
        Dim xTYPE_B = TYPE_B
        Dim xTYPE_F = TYPE_F
        Dim xTYPE_I = TYPE_I
        Dim xTYPE_P = TYPE_P
        Dim xTYPE_U = TYPE_U
        Dim xNameReport = NameReport

        'Читем из INI-файла признак меню для которого формируется отчет
        Rez = ""
        ' Read errors are swallowed here. Rez stays empty, so NameReport keeps its previous value.
        Try
            Rez = VK.ReadValueFromSetFileByBank_ID(Me.Name.ToUpper & "_BY_REKV_LIST")
        Catch ex As Exception

        End Try
        ' "0" sets NameReport to the upper-case form name and any other non-empty value clears it.
        ' Because a non-empty NameReport forces the reload at the end, "0" makes every call reload
        ' the list.
        If Rez.Trim.Length > 0 Then
            If Rez = "0" Then 'не различать типы
                NameReport = Me.Name.ToUpper
            Else
                NameReport = ""
            End If
        End If


        'Читем из INI-файла
        Rez = ""
        Try
            Rez = INIFILES.GetPrivateIni(Common.gAppName, Me.Name.ToUpper & "_UVED_PR_REZ_NOTREZ", Common.gBCCASSETFileName)
        Catch ex As Exception

        End Try
        ' Only an exact "0" excludes these clients. A missing, empty or unreadable key defaults to
        ' "1", which includes them.
        If Rez.Trim.Length > 0 Then
            If Rez = "0" Then 'Некорректно заполненные резиденты
                PR_NOTREZ = "0"  'Не попадают в отчет
            Else
                PR_NOTREZ = "1"  'В отчет попадают
            End If
        Else
            PR_NOTREZ = "1"  'В отчет попадают
        End If


        'Читем из INI-файла
        Rez = ""
        Try
            Rez = INIFILES.GetPrivateIni(Common.gAppName, Me.Name.ToUpper & "_UVED_PR_REZ_REZ", Common.gBCCASSETFileName)
        Catch ex As Exception

        End Try
        ' Uses the same rule as the previous flag: "0" excludes and anything else, including
        ' absence, includes.
        If Rez.Trim.Length > 0 Then
            If Rez = "0" Then 'Резидент_Да
                PR_REZ = "0"  'Не попадают в отчет
            Else
                PR_REZ = "1"   'В отчет попадают
            End If
        Else
            PR_REZ = "1"   'В отчет попадают
        End If

        ' A non-zero result leaves this method before the type flags are read and before any
        ' reload, so the combo keeps its previous items.
        Dim v As Integer = VK.TYPES_RESIDENTSReadForDS(DS_TypeResidents)
        If v <> 0 Then
            Exit Sub
        End If

        'Читем из INI-файла
        For I = 0 To DS_TypeResidents.Tables(0).Rows.Count - 1
            Rez = ""
            Dim Rez_TYPE = ""
            Try
                ' The key is built from each row's TYPE value. For example, type "B" reads
                ' "<upper-case form name>_UVED_TYPE_B", and a missing key gives "1".
                Rez = INIFILES.GetPrivateIni(Common.gAppName, Me.Name.ToUpper & "_UVED_TYPE_" & DS_TypeResidents.Tables(0).Rows(I).Item("TYPE"), Common.gBCCASSETFileName)
            Catch ex As Exception

            End Try
            If Rez.Trim.Length > 0 Then
                If Rez = "0" Then
                    Rez_TYPE = "0"  'Не попадают в отчет
                Else
                    Rez_TYPE = "1"  'В отчет попадают
                End If
            Else
                Rez_TYPE = "1"   'В отчет попадают
            End If


            ' Only the codes B, F, I, P and U map to fields. Any other code shows a message with
            ' its NAME_TYPE and the loop moves on to the next type.
            Select Case DS_TypeResidents.Tables(0).Rows(I).Item("TYPE").ToString
                Case "B"
                    TYPE_B = Rez_TYPE

                Case "F"
                    TYPE_F = Rez_TYPE

                Case "I"
                    TYPE_I = Rez_TYPE

                Case "P"
                    TYPE_P = Rez_TYPE

                Case "U"
                    TYPE_U = Rez_TYPE

                Case Else
                    MsgBox("Отсутствует код для типа Клиента Банка: " & DS_TypeResidents.Tables(0).Rows(I).Item("NAME_TYPE"), MsgBoxStyle.Information, Me.Text)

            End Select
        Next

        ' A reload happens when any flag differs from its snapshot or NameReport is non-empty. For
        ' example, if PR_REZ was "1" and the INI now holds "0", the list is rebuilt with residents
        ' excluded.
        If REZ1 <> PR_REZ Or REZ2 <> PR_NOTREZ _
        Or xTYPE_B <> TYPE_B Or xTYPE_F <> TYPE_F _
        Or xTYPE_I <> TYPE_I Or xTYPE_P <> TYPE_P _
        Or xTYPE_U <> TYPE_U Or NameReport.Trim <> xNameReport.Trim Or NameReport.Trim.Length > 0 Then
            cmbResidents.Items.Clear()
            cmbResidents.Items.Add("< все >")
            DS_Residents.Clear()
            ' On failure the combo is emptied completely, including the "< все >" entry. On
            ' success the first item is selected.
            If VK.Read_Residents_For_UVED(cmbResidents, DS_Residents, PR_REZ, PR_NOTREZ, TYPE_B, TYPE_F, TYPE_I, TYPE_P, TYPE_U, NameReport) <> 0 Then
                cmbResidents.Items.Clear()
                Exit Sub
            Else
                cmbResidents.SelectedIndex = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Calls UVED_ALL_STAT_LOG_INSERT once for each DT_STAT row on a single open connection. It
    ''' returns True only when every call returns RC 0.
    ''' </summary>
    Private Function WriteToLog(ByRef intRowIndex As Integer, ByVal sFileName As String) As Boolean
        '------------------------------------------------------------------------
        'Запишем в Журнал результат
        '------------------------------------------------------------------------
        Dim cmd As New SqlCommand
        WriteToLog = False

        Try
            'уведомления формируются у каждого Клиента Банка 
            Dim Time As New DateTime(DateTime.Now.Ticks)

            cmd.Connection = Common.gConString
            cmd.CommandTimeout = Common.gConnectTimeout
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "[dbo].[UVED_ALL_STAT_LOG_INSERT]"

            ' The connection opens once for the whole loop. The Finally block closes it through
            ' Common.gConString whether the loop finishes or throws.
            cmd.Connection.Open()

            'Пробегаем по всем статформам и Банкам в них участвующим
            For i As Integer = 0 To DT_STAT.Rows.Count - 1

                'Заполняем параметры обращения к SQL_серверу
                cmd.Parameters.Clear()
                'Идентификатор Банка - источника данных
                cmd.Parameters.Add(New SqlParameter("@BANK_ID", SqlDbType.Int))
                ' The parameter collection is cleared and rebuilt on every iteration, so each
                ' row's values replace the previous ones.
                cmd.Parameters("@BANK_ID").Value = DT_STAT.Rows(i).Item("BANK_ID")
                'Идентификатор Клиента Банка
                cmd.Parameters.Add(New SqlParameter("@RESIDENT_ID", SqlDbType.Int))
                cmd.Parameters("@RESIDENT_ID").Value = DT_STAT.Rows(i).Item("RESIDENT_ID")
                'Идентификатор статформы
                cmd.Parameters.Add(New SqlParameter("@STAT_ARJ_FTS_DETAILS_ID", SqlDbType.Int))
                cmd.Parameters("@STAT_ARJ_FTS_DETAILS_ID").Value = DT_STAT.Rows(i).Item("STAT_ARJ_FTS_DETAILS_ID")
                'Дата формирования уведомлений 
                cmd.Parameters.Add(New SqlParameter("@DATE_MAKE", SqlDbType.DateTime))
                cmd.Parameters("@DATE_MAKE").Value = Time
                'Пользователь, который сформировал письмо
                cmd.Parameters.Add(New SqlParameter("@UID", SqlDbType.Int))
                cmd.Parameters("@UID").Value = BCCAS.Current.User.UID
                'Были ли отправлены признак отправки на печать: 1 - да
                cmd.Parameters.Add(New SqlParameter("@PRINT_FLAG", SqlDbType.Int))
                ' The print and file flags are 1 when their box is checked and NULL otherwise,
                ' never 0.
                cmd.Parameters("@PRINT_FLAG").Value = IIf(Me.chkboxToPrint.Checked, 1, DBNull.Value)
                'Были ли сохранены в файл
                cmd.Parameters.Add(New SqlParameter("@FILE_FLAG", SqlDbType.Int))
                cmd.Parameters("@FILE_FLAG").Value = IIf(Me.chkboxToFile.Checked, 1, DBNull.Value)
                'Имя файла где сохранено письмо
                cmd.Parameters.Add(New SqlParameter("@FILE_NAME", SqlDbType.VarChar, 500))
                ' The same file name is recorded for every row of the batch.
                cmd.Parameters("@FILE_NAME").Value = sFileName
                'Код возврата
                cmd.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int))
                ' RC receives the procedure's return value after ExecuteNonQuery.
                cmd.Parameters("@RC").Direction = ParameterDirection.ReturnValue

                cmd.ExecuteNonQuery()

                'Запрос обработан с ошибкой
                If cmd.Parameters("@RC").Value <> 0 Then
                    ' A non-zero RC stops the loop. Rows inserted earlier in the loop are not
                    ' undone by this method, because the command has no transaction.
                    Throw New Exception("Ошибка регистрации статистической формы Клиента Банка на стороне сервера.")
                End If
            Next

            WriteToLog = True

        Catch ex As Exception
            ' The error is reported here instead of being rethrown, and the caller sees only
            ' False.
            Common.MsgError("Ошибка при записи в Журнал факта формирования уведомления." & vbCrLf & vbCrLf & ex.Message, Me.Text)
            WriteToLog = False
        Finally
            Common.gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Generates notifications for the chosen grid rows, then saves the responsible person's
    ''' details and the output format to the INI file.
    ''' </summary>
    Private Sub btnMake_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMake.Click
        '------------------------------------------------------------------------
        'Начало формирования уведомлений
        '------------------------------------------------------------------------
        Dim ar() As String = {"уведомление", "уведомления", "уведомлений"}

        'Проверяем условия
        If Check() Then
            ' The prompt shows the count of chosen rows followed by the word form that
            ' Common.GetCorrectDeclension picks from ar for that count.
            If BCCAS.Message.Question("Вы действительно хотите cформировать " & GridDoc.ChosenRows.Count.ToString & " " _
            & Common.GetCorrectDeclension(GridDoc.ChosenRows.Count, ar) & "?", Me.Text, True) = DialogResult.Yes Then
                SetFormDisabled()
                '-------------------------------------
                '-------------------------------------
                MakeUVED_STAT()
                '-------------------------------------
                '-------------------------------------
                SetFormEnabled()
            End If

            ' When the filter shows only forms that are not yet journaled, the selection is re-run
            ' after the dialog, whether the user answered Yes or No.
            If CmbStatusUved.SelectedIndex = 1 Then 'Статформы, по которым уведомления не формировались (нет фиксации в Журнале)
                btnSelect_Click(sender, System.EventArgs.Empty)
            End If
        End If

        ' The settings are saved on every click, even when Check fails. The first write that fails
        ' ends the method and skips the remaining writes.
        Dim ErrMsg As String = "Ошибка записи информации в файл " & vbCrLf & Common.gBCCASSETFileName
        'Записываем в INI_файл информацию: ФИО ответственного лица 
        Try
            INIFILES.SetPrivateIni(Common.gAppName, "Letters_FIO", Me.TxtFIO.Text, Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(ErrMsg & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Сообщение об ошибке")
            Exit Sub
        End Try

        'Записываем в INI_файл информацию: Должность ответственного лица
        Try
            INIFILES.SetPrivateIni(Common.gAppName, "Letters_DOL", Me.TxtDOLGNOST.Text, Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(ErrMsg & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Сообщение об ошибке")
            Exit Sub
        End Try

        'Записываем в INI_файл информацию: Телефон ответственного лица 
        Try
            INIFILES.SetPrivateIni(Common.gAppName, "Letters_TELEFON", Me.txtTELEFON.Text, Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(ErrMsg & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Сообщение об ошибке")
            Exit Sub
        End Try

        'Записываем в INI_файл информацию: В каком формате вести запись
        Dim sTXTtype As String = IIf(Me.rbtnDOC.Checked = True, "doc", "pdf")
        Try
            ' The stored value is "doc" or "pdf", which matches what Load tests for when it
            ' restores the format.
            INIFILES.SetPrivateIni(Common.gAppName, "Letters_FILE_TYPE_UVED_ALL_STAT", sTXTtype, Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(ErrMsg & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Сообщение об ошибке")
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Runs the checks in order. The first failing check beeps, shows a message, moves focus to the
    ''' related control and returns False.
    ''' </summary>
    Private Function Check() As Boolean
        '------------------------------------------------------------------------
        'Проверяем условия
        'True - все условия соблюдены 
        '------------------------------------------------------------------------
        Check = False

        'Не указаны действия выполняемые при формировнии уведомления
        If Me.chkboxToPrint.Checked = False And Me.chkboxToFile.Checked = False And Me.chkboxToLog.Checked = False Then
            Beep()
            MsgBox("Не указаны действия выполняемые при формировании уведомлений.", MsgBoxStyle.Exclamation, Me.Text)
            chkboxToPrint.Focus()
            Exit Function
        End If

        'Фиксация факта формирования уведомления имеет смысл, только при выборе хотя бы ещё одного действия: Печать на принтер ; Запись в файлы (формат Word)
        If Me.chkboxToPrint.Checked = False And Me.chkboxToFile.Checked = False And Me.chkboxToLog.Checked = True Then
            Beep()
            MsgBox("Фиксация факта формирования уведомления имеет смысл," & vbCrLf & _
                   "только при выборе хотя бы ещё одного действия:" & vbCrLf & _
                   " - Печать на принтер ;" & vbCrLf & _
                   " - Запись в файлы (формат Word)", MsgBoxStyle.Exclamation, Me.Text)
            chkboxToPrint.Focus()
            Exit Function
        End If

        'Дата формирования уведомления должна быть заполнена 
        If Me.TxtDATE_MAKE.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Заполните Дату формирования уведомлений.", MsgBoxStyle.Exclamation, Me.Text)
            Me.TxtDATE_MAKE.Focus()
            Exit Function
        End If

        'Дата формирования уведомления не должна превышать текущую
        If Common.FormatDateForEqual(Me.TxtDATE_MAKE.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата формирования уведомлений не должна превышать текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
            Me.TxtDATE_MAKE.Focus()
            Exit Function
        End If

        'Не указано место сохранения уведомлений 
        If Me.chkboxToFile.Checked = True Then
            ' The output directory is required only when saving to file is selected. The template
            ' directory below is always required.
            If Me.TxtFilePath.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не указан каталог для уведомлений.", MsgBoxStyle.Exclamation, Me.Text)
                Me.BtnFolderBrowser.Focus()
                Exit Function
            End If
        End If

        'Не указан каталог с шаблонами уведомлений 
        If Me.TxtTemplatePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указан каталог с шаблонами уведомлений.", MsgBoxStyle.Exclamation, Me.Text)
            Me.BtnFolderTemplateBrowser.Focus()
            Exit Function
        End If

        'Ничего не указано
        If Me.GridDoc.ChosenRows.Count = 0 Then
            Beep()
            MsgBox("В списке не выбран ни один Клиент Банка.", MsgBoxStyle.Exclamation, Me.Text)
            Me.GridDoc.Focus()
            Exit Function
        End If

        Check = True
    End Function

    ''' <summary>
    ''' Validates the load-date range used for selecting clients. It returns False only when both
    ''' dates are filled and the start date is after the end date.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean
        '------------------------------------------------------------------------
        'Проверяем условия Отбора списка Клиентов Банка
        'True - все условия соблюдены 
        '------------------------------------------------------------------------
        CheckUslOtbora = False

        'Даты = ошибки
        If Me.txtD_LOAD_BEG.Text.Trim.Length <> 0 And Me.txtD_LOAD_END.Text.Trim.Length <> 0 Then
            'Неверный диапазон дат
            If Common.FormatDateForEqual(Me.txtD_LOAD_BEG.Text) > Common.FormatDateForEqual(Me.txtD_LOAD_END.Text) Then
                ' For example, a range from 10.05 to 01.05 fails here. Equal dates, or a range
                ' with either end left empty, pass.
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                Me.txtD_LOAD_BEG.Focus()
                Exit Function
            End If
        End If

        CheckUslOtbora = True
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing the form does not write the INI settings. Only btnMake_Click saves them.
        Me.Close()
    End Sub

End Class

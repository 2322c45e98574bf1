''' <summary>
''' Selects bank clients for a reporting month and year, fills a Word template for each ticked
''' client, and then prints the notice, saves it as DOC or PDF, and records it in a database
''' journal. Load reads saved signer details, output format and file-name settings.
''' ReadFromIniRekvResident sets the client filters and the client list, and FillGrid queries the
''' database with them. MakeUVED_NO_VIOLATIONS calls MakeUVED_NO_VIOLATIONS_SELECTED for each ticked
''' row, and that method uses MakeFileNameUVED and Set_Find_Replace_StuctArray on the same grid row.
''' Filters, file-name recipe and replacement array are form fields shared by these steps, and the
''' folder paths are globals that several handlers rewrite.
''' </summary>
Public Class FrmUVED_NO_VIOLATIONS
    ''' <summary>
    ''' Row count from the last successful FillGrid; zero keeps Preview and Make disabled and makes
    ''' MakeUVED_NO_VIOLATIONS do nothing.
    ''' </summary>
    Private GridDocCount As Integer = 0
    Private CurrentColumn As Integer
    ''' <summary>
    ''' Preview subfolder path, recorded only once that folder exists; the Closing handler deletes
    ''' it with everything inside.
    ''' </summary>
    Private strDirPreview As String = ""
    ''' <summary>
    ''' Client rows behind the client combo; DS_Residents row i matches combo item i + 1, because
    ''' item 0 is the "all" entry added before the list is filled.
    ''' </summary>
    Private DS_Residents As New DataSet
    ''' <summary>
    ''' Placeholder and replacement pairs for one grid row, rebuilt by Set_Find_Replace_StuctArray
    ''' before every ReplaceInWordDocStruct call.
    ''' </summary>
    Private aStructReplWord(0) As [GLOBAL].StructReplWord
    ''' <summary>
    ''' File-name recipe: ordered item names with tick flags, free texts, a date-format code and
    ''' fallback values; ReadTunerFileName fills it and MakeFileNameUVED reads it.
    ''' </summary>
    Private structFileNameUVED_NO_VIOLATIONS As [GLOBAL].gFileNameUVED
    Private DS_TypeResidents As New DataSet
    ''' <summary>
    ''' Residency and client-type filters kept as the strings "0" or "1"; ReadFromIniRekvResident
    ''' sets them, FillGrid sends them through CInt, and the filter settings dialog gets them as
    ''' Int16.
    ''' </summary>
    Private PR_REZ As String
    Private PR_NOTREZ As String
    Private TYPE_B As String
    Private TYPE_F As String
    Private TYPE_I As String
    Private TYPE_P As String
    Private TYPE_U As String
    ''' <summary>
    ''' Either empty or the upper-cased form name; FillGrid sends it as the report name only when
    ''' non-empty, and a non-empty value also forces the client list to be rebuilt.
    ''' </summary>
    Private NameReport As String = ""


    Private Sub FrmUVED_NO_VIOLATIONS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strResult As String
        Dim iFor As Integer
        Dim aList As Dictionary(Of Color, String)
        '  ПРОВЕРКА НАСТРОЕЧНОЙ ИНФОРМАЦИИ
        If (gPathTemp.Trim.Length = 0) Then
            'текст сообщения об ошибке
            Beep()
            ' A missing temp folder only produces a warning here and loading goes on;
            ' MakeUVED_NO_VIOLATIONS and Preview test the folder again before they use it.
            MsgBox("Неверный путь к каталогу для временных файлов." & vbNewLine & vbNewLine & _
                   "Зайдите в пункт главного меню" & vbNewLine & _
                   "Файл -> Настройка - > Рабочие каталоги" & vbNewLine & _
                   "и укажите каталог для временных файлов" & vbNewLine & _
                   "(раздел ""3. Прочие каталоги для хранения и обработки информации"")." & vbNewLine, MsgBoxStyle.Information, Me.Text)
        End If
        '---------------------------------------------------------------------------------
        strResult = ""
        Try
            ' A settings read that throws ends Load at once, so the later setup (status list,
            ' month and year lists, grid colouring) is skipped; an empty value leaves the box with
            ' its designer text.
            strResult = INIFILES.GetPrivateIni(gAppName, "Letters_FIO", gBCCASSETFileName)
        Catch ex As System.Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbNewLine & _
                   gBCCASSETFileName & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If strResult.Trim.Length > 0 Then
            TxtFIO.Text = strResult.Trim
        End If
        '---------------------------------------------------------------------------------
        strResult = ""
        Try
            strResult = INIFILES.GetPrivateIni(gAppName, "Letters_DOL", gBCCASSETFileName)
        Catch ex As System.Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbNewLine & _
                   gBCCASSETFileName & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If strResult.Trim.Length > 0 Then
            TxtDOLGNOST.Text = strResult.Trim
        End If
        '---------------------------------------------------------------------------------
        strResult = ""
        Try
            strResult = INIFILES.GetPrivateIni(gAppName, "Letters_TELEFON", gBCCASSETFileName)
        Catch ex As System.Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbNewLine & _
                   gBCCASSETFileName & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If strResult.Trim.Length > 0 Then
            txtTELEFON.Text = strResult.Trim
        End If
        '---------------------------------------------------------------------------------
        TxtDATE_MAKE.Text = Format(gBaseDate, "dd.MM.yyyy")
        ' The default is the base date, which is also the upper limit Check tests against, so an
        ' untouched date passes that rule.
        FormatInputDate(TxtDATE_MAKE, True)
        '---------------------------------------------------------------------------------
        TxtFilePath.Text = gPathLetters
        ' Assigning these boxes fires their TextChanged handlers, which validate the folders and
        ' save them again through VK.SetPath.
        TxtTemplatePath.Text = gPathTemplate
        '---------------------------------------------------------------------------------
        strResult = ""
        Try
            strResult = INIFILES.GetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_NO_VIOLATIONS", gBCCASSETFileName)
        Catch ex As System.Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbNewLine & _
                   gBCCASSETFileName & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If strResult.Trim.Length > 0 Then
            ' Only the exact text "doc" selects DOC; any other non-empty value selects PDF, and an
            ' empty value keeps the designer default.
            If strResult.Trim = "doc" Then
                rbtnDOC.Checked = True
            Else
                rbtnPDF.Checked = True
            End If
        End If
        '---------------------------------------------------------------------------------
        ReadFromIniRekvResident()
        '---------------------------------------------------------------------------------
        CmbStatusUved.Items.Clear()
        ' ReadFromIniRekvResident has already run by now, setting the filter fields that FillGrid
        ' converts with CInt and filling the client combo. The empty status item means no status
        ' filter.
        CmbStatusUved.Items.Add("")
        CmbStatusUved.Items.Add("Клиенты, для которых уведомления не формировались (нет фиксации в Журнале)")
        CmbStatusUved.Items.Add("Клиенты, для которых уведомления уже формировались (есть фиксация в Журнале)")
        ' Index 1 (clients with no journal entry) is the default; FillGrid maps items 1 and 2 to
        ' status codes 1 and 2 and the empty item to 0.
        CmbStatusUved.SelectedIndex = 1

        ' Both actions stay off until FillGrid finds at least one row.
        btnPreview.Enabled = False
        btnMake.Enabled = False

        LbNAMER.Visible = True
        ProgressBar1.Visible = False
        '---------------------------------------------------------------------------------
        If ReadTunerFileName() Then
            ' Reached only when ReadTunerFileName returned True, which fails only when a settings
            ' read throws; otherwise the month, year and grid setup below is skipped.
            TxtFIO.Focus()
            '---------------------------------------------------------------------------------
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
            ' Month index is zero-based: in March Now.Month is 3, so item 2, "Март", is selected.
            ' FillGrid, WriteToLog and MakeFileNameUVED all add 1 back to get the month number.
            cmbMonth.SelectedIndex = Now.Month - 1

            cmbYear.Items.Clear()
            ' Years run from 2007 to the current year, and the newest is preselected; the year
            ' text is sent to the database and used in file names as it stands.
            For iFor = 2007 To Now.Year
                cmbYear.Items.Add(CStr(iFor))
            Next
            cmbYear.SelectedIndex = cmbYear.Items.Count - 1

            SetLabelsBold(Me)
            '---------------------------------------------------------------------------------
            ' Список цветов для строк
            aList = New Dictionary(Of Color, String)
            aList.Add(Color.Black, "Клиенты, для которых уведомления не формировались (нет фиксации в Журнале)")
            aList.Add(Color.Green, "Клиенты, для которых уведомления уже формировались (есть фиксация в Журнале)")
            GridDoc.Legend = aList
            ' A row turns green once DATE_MAKE has a value, either from the query for journalled
            ' clients or set by MakeUVED_NO_VIOLATIONS_SELECTED right after a successful journal
            ' write.
            GridDoc.GetRowColor = New BCCAS.Data.GridView.DefineRowColor(Function(index As Integer)
                                                                             Dim RowColor As Color
                                                                             If Not IsDBNull(GridDoc.Item("DATE_MAKE", index).Value) Then
                                                                                 RowColor = Color.Green
                                                                             Else
                                                                                 RowColor = Color.Black
                                                                             End If
                                                                             Return RowColor
                                                                         End Function)
            ' An empty table gives the grid a defined source until the first selection.
            GridDoc.UpdateDataSource(New DataTable())


        End If
    End Sub
    ''' <summary>
    ''' Rereads the residency and client-type filters and the report-name mode from the settings,
    ''' and rebuilds the client list only if something changed. It snapshots the current values
    ''' first. On the first call those are Nothing, which VB compares as an empty string, so any "0"
    ''' or "1" differs and the list is built.
    ''' </summary>
    Private Sub ReadFromIniRekvResident()
        Dim old_PR_REZ As String = PR_REZ
        Dim old_PR_NOTREZ As String = PR_NOTREZ
        Dim old_TYPE_B As String = TYPE_B
        Dim old_TYPE_F As String = TYPE_F
        Dim old_TYPE_I As String = TYPE_I
        Dim old_TYPE_P As String = TYPE_P
        Dim old_TYPE_U As String = TYPE_U
        Dim old_NameReport As String = NameReport

        Dim RC As Integer
        Dim res_name As String
        Dim iFor As Integer
        Dim strIniSect_value As String
        Dim resultString As String

        '---------------------------------------------------------------------------------
        'Получение наименования отчета для настроек Клиента Банка
        resultString = ""
        Try
            ' A read error is swallowed and treated as empty. "0" makes NameReport the upper-cased
            ' form name, any other non-empty value clears it, and an empty result keeps the
            ' previous NameReport.
            resultString = VK.ReadValueFromSetFileByBank_ID(Me.Name.ToUpper & "_BY_REKV_LIST")
        Catch ex As Exception

        End Try
        If resultString.Trim.Length > 0 Then
            If resultString = "0" Then
                NameReport = Me.Name.ToUpper
            Else
                NameReport = ""
            End If
        End If
        '---------------------------------------------------------------------------------
        'Нерезиденты
        resultString = ""
        Try
            resultString = INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper & "_UVED_PR_REZ_NOTREZ", gBCCASSETFileName)
        Catch ex As Exception

        End Try
        ' Only an exact "0" turns a category off; a missing key, an unreadable key or any other
        ' text such as " 0" gives "1". The same rule is used for residents and for each client
        ' type.
        If resultString.Trim.Length > 0 Then
            If resultString = "0" Then
                PR_NOTREZ = "0"
            Else
                PR_NOTREZ = "1"
            End If
        Else
            PR_NOTREZ = "1"
        End If
        '---------------------------------------------------------------------------------
        'Резиденты
        resultString = ""
        Try
            resultString = INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper & "_UVED_PR_REZ_REZ", gBCCASSETFileName)
        Catch ex As Exception
        End Try
        If resultString.Trim.Length > 0 Then
            If resultString = "0" Then
                PR_REZ = "0"
            Else
                PR_REZ = "1"
            End If
        Else
            PR_REZ = "1"
        End If
        '---------------------------------------------------------------------------------
        'Типы Клиентов Банка
        If VK.TYPES_RESIDENTSReadForDS(DS_TypeResidents) = 0 Then
            ' The type list comes from the database; a nonzero return code skips both the per-type
            ' reads and the client-list rebuild, so the TYPE_ fields keep their previous values.
            For iFor = 0 To DS_TypeResidents.Tables(0).Rows.Count - 1
                resultString = ""
                strIniSect_value = ""
                Try
                    ' The key is the upper-cased form name, then "_UVED_TYPE_", then the type
                    ' code, e.g. "FRMUVED_NO_VIOLATIONS_UVED_TYPE_B".
                    resultString = INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper & "_UVED_TYPE_" & DS_TypeResidents.Tables(0).Rows(iFor)("TYPE"), gBCCASSETFileName)
                Catch ex As Exception

                End Try
                If resultString.Trim.Length > 0 Then
                    If resultString = "0" Then
                        strIniSect_value = "0"
                    Else
                        strIniSect_value = "1"
                    End If
                Else
                    strIniSect_value = "1"
                End If

                res_name = DS_TypeResidents.Tables(0).Rows(iFor)("TYPE").ToString
                ' Only the five codes B, F, I, P and U have fields; any other code shows a message
                ' and its setting is not kept.
                Select Case res_name
                    Case "B"
                        TYPE_B = strIniSect_value
                        Exit Select
                    Case "F"
                        TYPE_F = strIniSect_value
                        Exit Select
                    Case "I"
                        TYPE_I = strIniSect_value
                        Exit Select
                    Case "P"
                        TYPE_P = strIniSect_value
                        Exit Select
                    Case "U"
                        TYPE_U = strIniSect_value
                        Exit Select
                    Case Else
                        MsgBox("Отсутствует код для типа Клиента Банка: " & DS_TypeResidents.Tables(0).Rows(iFor)("NAME_TYPE"), vbInformation, Me.Text)
                        Exit Select
                End Select
            Next
            '---------------------------------------------------------------------------------
            'Проверка был ли изменен тип собираемого отчета для последнего обновления Грида

            If old_PR_REZ <> PR_REZ _
             Or old_PR_NOTREZ <> PR_NOTREZ _
             Or old_TYPE_B <> TYPE_B _
             Or old_TYPE_F <> TYPE_F _
             Or old_TYPE_I <> TYPE_I _
             Or old_TYPE_P <> TYPE_P _
             Or old_TYPE_U <> TYPE_U _
             Or NameReport.Trim <> old_NameReport.Trim _
             Or NameReport.Trim.Length > 0 Then
                'Резиденты
                cmbResidents.Items.Clear()
                ' Rebuilt when any filter changed or whenever NameReport is non-empty, even
                ' without a change. The "< все >" item goes in first so that combo item n lines up
                ' with DS_Residents row n - 1.
                cmbResidents.Items.Add("< все >")
                DS_Residents.Clear()
                RC = VK.Read_Residents_For_UVED(cmbResidents, DS_Residents, PR_REZ, PR_NOTREZ, _
                                                TYPE_B, TYPE_F, TYPE_I, TYPE_P, TYPE_U, NameReport)
                ' On a read error the combo is left empty, so FillGrid sees SelectedIndex -1 and
                ' queries with no client filter.
                If RC <> 0 Then
                    cmbResidents.Items.Clear()
                    Exit Sub
                End If
                ' Reset to "all" because a previous selection's position may no longer match the
                ' reloaded DS_Residents.
                cmbResidents.SelectedIndex = 0
            End If
        End If

    End Sub
    ''' <summary>
    ''' Journals one generated notice for grid row intRowIndex. It takes the client id from that row
    ''' and the period from the month and year boxes. It returns the stored procedure's RC, or 10
    ''' when anything throws.
    ''' </summary>
    Private Function WriteToLog(ByRef intRowIndex As Integer, ByVal sFileName As String) As Integer
        '-----------------------------------------------------------------------------
        '   ФУНКЦИЯ   Записывает в БД / Журнал информацию о сформированном уведомлении
        '   ПАРАМЕТРЫ ФУНКЦИИ
        '       ByVal intRowIndex As Integer - положение строки в гриде   
        '       ByVal sFileName As String - имя файла уведомления
        '   ВОЗВРАЩАЕМЫЕ ЗНАЧЕНИЯ
        '       код ошибки
        '           0 = OK
        '           2 = Ошибка уникальности
        '           10 = Любая другая ошибка 
        '-----------------------------------------------------------------------------
        Dim myDataSet As New DataSet
        Dim sqlCommand As String
        Dim SQLResult As Integer = 0
        Dim strResident_ID As String = ""
        Dim strYear As String = ""
        Dim strMonth As String = ""
        Dim strNumberLetter As String = ""
        Dim strSQL_FILE_NAME As String
        '-----------------------------------------------------------------------------
        Dim result As Integer
        result = 0
        '-----------------------------------------------------------------------------
        strResident_ID = GridDoc.Rows(intRowIndex).Cells.Item("RESIDENT_ID").FormattedValue.ToString.Trim
        strYear = Me.cmbYear.Text.Trim
        ' Zero-pads the one-based month: index 0 gives "01", index 8 gives "09", index 11 gives
        ' "12".
        strMonth = IIf(Len(CType(Me.cmbMonth.SelectedIndex + 1, String)) < 2, _
                      "0" & CType(Me.cmbMonth.SelectedIndex + 1, String), _
                      CType(Me.cmbMonth.SelectedIndex + 1, String))
        '   -----------------------
        If sFileName.Trim.Length > 250 Then
            ' The stored name is capped at 250 characters; a 260-character path keeps only its
            ' first 250.
            strSQL_FILE_NAME = sFileName.Trim.Substring(0, 250)
        Else
            strSQL_FILE_NAME = sFileName.Trim
        End If
        Try
            ' The procedure reports its outcome as a column RC in the first result set, which Fill
            ' loads; the trailing "@RC = 0" passes a literal 0.
            sqlCommand = "EXECUTE UVED_NO_VIOLATIONS_LOG_INSERT @BANK_ID = @BANK_ID" & _
                           ", @RESIDENT_ID = @RESIDENT_ID" & _
                           ", @YEAR = @YEAR" & _
                           ", @MONTH = @MONTH" & _
                           ", @UID = @UID" & _
                           ", @PRINT_FLAG = @PRINT_FLAG" & _
                           ", @FILE_FLAG = @FILE_FLAG" & _
                           ", @FILE_NAME = @FILE_NAME" & _
                           ", @RC = 0"
            Dim sda As New SqlClient.SqlDataAdapter(sqlCommand, gConString)
            sda.SelectCommand.CommandTimeout = gCommandTimeout
            With sda.SelectCommand.Parameters
                .AddWithValue("@BANK_ID", gBANK_ID)
                .AddWithValue("@RESIDENT_ID", strResident_ID)
                .AddWithValue("@YEAR", Trim(strYear))
                .AddWithValue("@MONTH", Trim(strMonth))
                .AddWithValue("@UID", BCCAS.Current.User.UID)
                ' Print and file flags are sent as 1 when ticked and as database NULL when not,
                ' never as 0.
                .AddWithValue("@PRINT_FLAG", IIf(chkboxToPrint.Checked, 1, DBNull.Value))
                .AddWithValue("@FILE_FLAG", IIf(chkboxToFile.Checked, 1, DBNull.Value))
                .AddWithValue("@FILE_NAME", strSQL_FILE_NAME.Trim)
            End With
            sda.Fill(myDataSet)
            ' 0 is success. Only code 10 shows a message here, so another code such as 2 returns
            ' silently and the caller still counts the row as failed.
            SQLResult = myDataSet.Tables(0).Rows(0)("RC")
            result = SQLResult
            If SQLResult <> 0 Then
                If SQLResult = 10 Then MsgError("Ошибка при записи в Журнал факта формирования уведомления.", Me.Text)
            End If
        Catch Excep As Exception
            ' Any exception, including an empty result or a missing RC column, is reported as code
            ' 10.
            result = 10
            MsgError("Ошибка при записи в Журнал факта формирования уведомления." & vbNewLine & Excep.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
        Return result
        '-----------------------------------------------------------------------------
    End Function
    ''' <summary>
    ''' Validates, asks for confirmation, runs generation with the settings groups locked, and then
    ''' saves the signer details and the output format to the settings file.
    ''' </summary>
    Private Sub btnMake_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMake.Click
        ' Three word forms for GetCorrectDeclension, which picks one to match the ticked-row count
        ' in the question.
        Dim strMsg() As String = {"уведомление", "уведомления", "уведомлений"}
        Dim strMsgError As String
        If Check() Then
            If BCCAS.Message.Question("Вы действительно хотите cформировать " & GridDoc.ChosenRows.Count.ToString & " " & GetCorrectDeclension(GridDoc.ChosenRows.Count, strMsg) & "?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
                '------------------------------------------------------------------
                SetFormDisabled()
                '------------------------------------------------------------------
                MakeUVED_NO_VIOLATIONS()
                '------------------------------------------------------------------
                SetFormEnabled()
            End If
            ' With the "not yet journalled" filter the grid is queried again, so the clients just
            ' done drop out; this also runs when the user answers No. Passing the Make button as
            ' sender keeps FillGrid from showing its "nothing found" message.
            If CmbStatusUved.SelectedIndex = 1 Then btnSelect_Click(sender, EventArgs.Empty)
        End If

        '---------------------------------------------------------------------------------
        'СОХРАНЕНИЕ ПОСЛЕДНИХ НАБРАННЫХ ПАРАМЕТРОВ В НАСТРОЕЧНЫЙ ФАЙЛ
        strMsgError = "Ошибка записи информации в файл " & vbNewLine & _
                    gBCCASSETFileName
        ' Saving runs whether Check passed or not. A write that throws shows the error and skips
        ' the writes after it; the last write only shows the error.
        Try
            INIFILES.SetPrivateIni(gAppName, "Letters_FIO", TxtFIO.Text, gBCCASSETFileName)
        Catch ex As System.Exception
            Beep()
            MsgBox(strMsgError & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        Try
            INIFILES.SetPrivateIni(gAppName, "Letters_DOL", TxtDOLGNOST.Text, gBCCASSETFileName)
        Catch ex As System.Exception
            Beep()
            MsgBox(strMsgError & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        Try
            INIFILES.SetPrivateIni(gAppName, "Letters_TELEFON", txtTELEFON.Text, gBCCASSETFileName)
        Catch ex As System.Exception
            Beep()
            MsgBox(strMsgError & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        Try
            INIFILES.SetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_NO_VIOLATIONS", IIf(rbtnDOC.Checked, "doc", "pdf"), gBCCASSETFileName)
        Catch ex As System.Exception
            Beep()
            MsgBox(strMsgError & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when every rule passes. Rules are tested in order and only the first
    ''' failure is shown, with focus moved to the control that needs fixing.
    ''' </summary>
    Private Function Check() As Boolean
        Dim Res As Boolean = False

        If Not chkboxToPrint.Checked And Not chkboxToFile.Checked And Not chkboxToLog.Checked Then
            Beep()
            MsgBox("Не указаны действия выполняемые при формировании уведомлений.", vbExclamation, Me.Text)
            chkboxToPrint.Focus()
        ElseIf Not chkboxToPrint.Checked And Not chkboxToFile.Checked And chkboxToLog.Checked Then
            ' A run that would only journal is refused: printing or file output must be chosen as
            ' well.
            Beep()
            MsgBox("Фиксация факта формирования уведомления имеет смысл," & vbNewLine & _
                   "только при выборе хотя бы ещё одного действия:" & vbNewLine & _
                   " - Печать на принтер ;" & vbNewLine & _
                   " - Запись в файлы (формат Word)", vbExclamation, Me.Text)
            chkboxToPrint.Focus()
        ElseIf TxtDATE_MAKE.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Заполните Дату формирования уведомлений.", vbExclamation, Me.Text)
            TxtDATE_MAKE.Focus()
        ElseIf FormatDateForEqual(TxtDATE_MAKE.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата формирования уведомлений не должна превышать текущую дату.", vbExclamation, Me.Text)
            TxtDATE_MAKE.Focus()
        ElseIf chkboxToFile.Checked AndAlso TxtFilePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указан каталог для уведомлений.", vbExclamation, Me.Text)
            BtnFolderBrowser.Focus()
        ElseIf TxtTemplatePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указан каталог с шаблонами уведомлений.", vbExclamation, Me.Text)
            BtnFolderTemplateBrowser.Focus()
        ElseIf GridDoc.ChosenRows.Count = 0 Then
            Beep()
            MsgBox("В списке не выбран ни один Клиент.", vbExclamation, Me.Text)
            GridDoc.Focus()
        Else
            Res = True
        End If
        Return Res
    End Function

    Private Function CheckUslOtbora() As Boolean
        Dim Res As Boolean = False

        Res = True

        Return Res
    End Function
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reloads the grid from the database using the current filters and refreshes the counters and
    ''' the action buttons. pFlagShowMsg True suppresses the "no data found" message;
    ''' btnSelect_Click passes False only when the Select button itself was pressed.
    ''' </summary>
    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)

        Dim ResidentID As Integer = 0
        Dim StatusUved As Int16 = 0
        '---------------------------------------------------------------------------------
        Try
            LbCount.Text = ""
            LbNAMER.Text = ""
            GridDocCount = 0

            '-------------------------------------------------------------------------------
            If cmbResidents.SelectedIndex > 0 Then ResidentID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")
            ' Status filter: the empty item gives 0, item 1 gives 1, item 2 gives 2.
            Select Case CmbStatusUved.SelectedIndex
                Case 1
                    StatusUved = 1
                Case 2
                    StatusUved = 2
            End Select
            '-------------------------------------------------------------------------------
            Dim Cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.RESIDENTS_SELECT_UVED_NO_VIOLATIONS", System.Data.CommandType.StoredProcedure)
            With Cmd.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                ' ResidentID stays 0 for the "all" item (combo item n maps to DS_Residents row n -
                ' 1), and 0 is sent as DBNull.
                .AddWithValue("@RESIDENT_ID", IIf(ResidentID > 0, ResidentID, DBNull.Value))
                .AddWithValue("@YEAR", Me.cmbYear.Text.Trim)
                .AddWithValue("@MONTH", IIf(Len(CType(Me.cmbMonth.SelectedIndex + 1, String)) < 2, "0" & CType(Me.cmbMonth.SelectedIndex + 1, String), CType(Me.cmbMonth.SelectedIndex + 1, String)))
                .AddWithValue("@STATUS_UVED", StatusUved)
                ' CInt of the "0"/"1" strings set by ReadFromIniRekvResident.
                .AddWithValue("@PR_REZ", CInt(PR_REZ))
                .AddWithValue("@PR_NOTREZ", CInt(PR_NOTREZ))
                .AddWithValue("@TYPE_B", CInt(TYPE_B))
                .AddWithValue("@TYPE_F", CInt(TYPE_F))
                .AddWithValue("@TYPE_I", CInt(TYPE_I))
                .AddWithValue("@TYPE_P", CInt(TYPE_P))
                .AddWithValue("@TYPE_U", CInt(TYPE_U))
                .AddWithValue("@UID", BCCAS.Current.User.UID)
                ' The report name is sent upper-cased when set; otherwise DBNull.
                .AddWithValue("@REPORT_NAME", IIf(NameReport.Trim.Length > 0, NameReport.Trim.ToUpper, DBNull.Value))
            End With
            '-------------------------------------------------------------------------------
            Dim R As BCCAS.Security.ExecuteQueryInfo
            R = BCCAS.Security.Sql.ExecuteQuery(Cmd)
            ' On a nonzero status the grid keeps its previous rows, but GridDocCount and the
            ' labels were already reset, and Preview and Make stay as btnSelect_Click left them,
            ' disabled.
            If R.Status <> 0 Then
                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", R.Error, Me.Text)
                Exit Sub
            Else
                GridDoc.UpdateDataSource(R.DT)
                GridDocCount = GridDoc.RowCount
            End If
            ' Counter shows position over total: the third of 12 rows gives "3 / 12", and an empty
            ' result gives "0 / 0".
            LbCount.Text = IIf(GridDocCount = 0, "0", CStr(GridDoc.CurrentRowIndex + 1)) & " / " & GridDocCount.ToString
            LbNAMER.Text = ""
            If GridDocCount > 0 Then LbNAMER.Text = IIf(GridDocCount = 0, "", IIf(GridDocCount = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString))
            '---------------------------------------------------------------------------------
            If GridDocCount > 0 Then
                btnPreview.Enabled = True
                btnMake.Enabled = True
            Else
                btnPreview.Enabled = False
                btnMake.Enabled = False
                If Not pFlagShowMsg Then MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
            End If
            '---------------------------------------------------------------------------------
            If BCCAS.Current.User.IsAUDIT Then
                ' Audit users can select and preview, but Make stays disabled for them.
                btnMake.Enabled = False
            End If
        Catch ex As System.Exception
            MsgError("Ошибка при отборе Клиентов Банка." & vbNewLine & ex.ToString, Me.Text)

        Finally
            gConString.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Runs the per-row generation over the ticked rows with a progress bar, counts successes and
    ''' failures, and reports both at the end.
    ''' </summary>
    Private Sub MakeUVED_NO_VIOLATIONS()
        If Me.GridDocCount > 0 Then
            Dim intMake_OK As Integer = 0
            Dim intMake_Err As Integer = 0
            Dim intCurIndex As Integer = 0
            Dim strTitle As String = ""

            If gPathTemp.Trim.Length = 0 Then
                Beep()
                MsgBox("Не найден каталог для временных файлов.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
            '---------------------------------------------------------------------------------
            LbNAMER.Visible = False
            ProgressBar1.Visible = True
            ProgressBar1.Value = 0
            ProgressBar1.Minimum = 0
            ' The range equals the ticked-row count; with 4 ticked rows it is 0 to 4, and the bar
            ' moves one step before each row's work.
            ProgressBar1.Maximum = GridDoc.ChosenRows.Count

            intMake_OK = 0
            intMake_Err = 0
            ' The current row is remembered so it can be restored after all ticks are cleared.
            intCurIndex = GridDoc.CurrentRowIndex

            ' Each entry's Index is the grid row handed to MakeUVED_NO_VIOLATIONS_SELECTED, and
            ' the same index also drives the file name, the replacements and the journal.
            Dim ChosenRows As List(Of DataGridViewRow) = GridDoc.ChosenRows
            Dim intRowIndex As Integer = 0
            'Маркеровка сформированных уведомлений
            GridDoc.ChooseRow(GridDoc.CurrentRowIndex, False)
            Do While intRowIndex < ChosenRows.Count
                ProgressBar1.Value = ProgressBar1.Value + 1
                LbCount.Text = ProgressBar1.Value.ToString + " / " + ProgressBar1.Maximum.ToString
                ' DoEvents lets the progress bar and counter repaint between rows.
                Application.DoEvents()
                If MakeUVED_NO_VIOLATIONS_SELECTED(ChosenRows(intRowIndex).Index) Then
                    intMake_OK = intMake_OK + 1
                Else
                    intMake_Err = intMake_Err + 1
                    ' After a failed row the user decides whether to go on; Cancel stops, and the
                    ' rows not yet reached are left unprocessed.
                    If MsgBox("Продолжить формирование уведомлений ?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, Me.Text) <> MsgBoxResult.Ok Then Exit Do
                End If
                intRowIndex = intRowIndex + 1
            Loop
            ProgressBar1.Value = 0
            ProgressBar1.Visible = False
            ' All ticks are cleared at the end, including rows not reached after a cancel.
            GridDoc.ChooseAllRows(False)
            GridDoc.SetCurrentRow(intCurIndex)
            LbNAMER.Visible = True
            '---------------------------------------------------------------------------------
            If intMake_OK = 0 Then
                ' Example: 3 successes and 1 failure give the success text, the count 3 and an
                ' extra line with 1. Zero successes give only the "not done" line, even when rows
                ' failed.
                strTitle = "Формирование Уведомлений об отсутствии нарушений не выполнено."
            Else
                strTitle = "Формирование Уведомлений об отсутствии нарушений выполнено." & vbNewLine & _
                           vbNewLine & _
                           "Успешно сформировано уведомлений: " & intMake_OK.ToString
                If intMake_Err > 0 Then strTitle = strTitle & vbNewLine & _
                                                   "Не сформировано уведомлений из-за ошибок: " & intMake_Err.ToString
            End If
            Beep()
            '------------------
            MsgBox(strTitle, MsgBoxStyle.Information, Me.Text)
            '------------------
        End If
    End Sub
    ''' <summary>
    ''' Produces the notice for grid row intRowIndex. It copies the template into the temp folder
    ''' under the generated name, fills the placeholders, then prints, saves or exports, and
    ''' journals as the check boxes say. It returns True only when every chosen step succeeded.
    ''' </summary>
    Private Function MakeUVED_NO_VIOLATIONS_SELECTED(ByVal intRowIndex As Integer) As Boolean

        Dim gPathSourceFile As String = ""
        Dim strTmpFileName As String = ""
        Dim strTmpFileName_FULL As String = ""
        Dim strLetterFileName_FULL As String = ""
        Dim Result As Boolean = False
        '---------------------------------------------------------------------------------
        gPathTemplate = TxtTemplatePath.Text
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
        gPathSourceFile = gPathTemplate & "\" & "TEMPLATE_UVED_NO_VIOLATIONS_181I.DOC"

        Try
            ' Exit Function in these branches returns False, the function's default, since nothing
            ' was assigned to its name; Result is never returned.
            If Not System.IO.File.Exists(gPathSourceFile) Then
                Result = False
                Beep()
                MsgBox("Не найден файл с шаблоном уведомления:" & vbNewLine & gPathSourceFile, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Function
            End If
        Catch ex As System.Exception
            Result = False
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном уведомления:" & vbNewLine & gPathSourceFile & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Function
        End Try
        '---------------------------------------------------------------------------------
        'Чтение реквизитов резидента, для последующего формирования имени файла уведомления
        '---------------------------------------------------------------------------------

        If gPathTemp.Substring(gPathTemp.Length - 1, 1) = "\" Then gPathTemp = gPathTemp.Substring(0, gPathTemp.Length - 1)
        ' MakeUVED_NO_VIOLATIONS has already checked that the temp path is not empty, so the
        ' last-character test above is safe to evaluate; it trims the global in place.
        strTmpFileName = MakeFileNameUVED(intRowIndex)
        strTmpFileName_FULL = gPathTemp & "\" & strTmpFileName
        ' The full temp name is capped at 250 characters.
        If strTmpFileName_FULL.Trim.Length > 250 Then strTmpFileName_FULL = strTmpFileName_FULL.Substring(0, 250)
        '---------------------------------------------------------------------------------
        Try
            ' Removes a leftover file of the same name; any failure, including a missing file, is
            ' ignored, and the copy below reports the real problem.
            Kill(strTmpFileName_FULL)
        Catch ex As System.Exception

        End Try
        '---------------------------------------------------------------------------------
        Try
            FileCopy(gPathSourceFile, strTmpFileName_FULL)
        Catch ex As System.Exception
            Result = False
            Beep()
            ' If the target still exists after a failed copy, it is probably open, so a shorter
            ' hint is shown instead of the exception text.
            If System.IO.File.Exists(strTmpFileName_FULL) Then
                MsgBox("Внимание!" & vbNewLine & _
                       "Возможно открыто уведомление на просмотр." & vbNewLine & vbNewLine & _
                       "Ошибка при копировании файла шаблона " & vbNewLine & gPathSourceFile & vbNewLine & _
                       "в каталог для временных файлов в файл " & vbNewLine & strTmpFileName_FULL, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Else
                MsgBox("Ошибка при копировании файла шаблона " & vbNewLine & gPathSourceFile & vbNewLine & _
                       "в каталог для временных файлов в файл " & vbNewLine & strTmpFileName_FULL & vbNewLine & _
                        ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If

            Exit Function
        End Try

        ' Must come before the replacement step, which reads aStructReplWord; both use the same
        ' row, so the name and the content describe one client.
        Set_Find_Replace_StuctArray(intRowIndex)

        '---------------------------------------------------------------------------------
        '   ВЫПОЛНЕНИЕ ЗАМЕНЫ  НЕОБХОДИМОЙ ИНФОРМАЦИИ В ЗАПОЛНЯЕМОМ ДОКУМЕНТЕ ПО ЕГО СТРУКТУРЕ И 
        '   ПОСЛЕДУЮЩЕЕ ВЫПОЛНЕНИЕ НЕОБХОДИМОГО ДЕЙСТВИЯ (ИЗ ГРУППЫ: СОХРАНИТЬ / ПОКАЗАТЬ / ПЕЧАТЬ)
        '   ПАРАМЕТРЫ ФУНКЦИИ: 
        '               ОБЩИЕ:
        '   1/ Имя заполняемого файла Word
        '   2/ Массив структуры для поиска слова в шаблоне и последующей его замене на другое,
        '      необходимое при формировании документа.
        '   3/ Необходимое действие после записи в документ Word всей необходимой информации 
        '

        If GALDELIX.ReplaceInWordDocStruct(strTmpFileName_FULL, aStructReplWord, True) = 0 Then
            '--------------------------------------------------
            '   Печать
            '--------------------------------------------------
            If chkboxToPrint.Checked Then
                ' A print failure returns False before file output and the journal, and the temp
                ' file is left in place.
                If GALDELIX.PrintWordDoc(strTmpFileName_FULL, True) <> 0 Then
                    Return False
                End If
            End If
            '--------------------------------------------------
            ' Запись в файлы (DOC/PDF)

            If chkboxToFile.Checked Then
                ' The output folder comes from the box with one trailing backslash removed; the
                ' letter keeps the temp file's generated name.
                gPathLetters = TxtFilePath.Text
                If gPathLetters.Substring(gPathLetters.Length - 1, 1) = "\" Then gPathLetters = gPathLetters.Substring(0, gPathLetters.Length - 1)
                strLetterFileName_FULL = gPathLetters & "\" & strTmpFileName

                ' The DOC copy is made only when the output and temp paths differ; when they are
                ' the same, the temp file already is the letter.
                If strTmpFileName_FULL.Trim <> strLetterFileName_FULL.Trim And rbtnDOC.Checked = True Then

                    Try
                        Try
                            ' An old letter of the same name is removed first; an error here is
                            ' ignored and the copy decides the outcome.
                            Kill(strLetterFileName_FULL)
                        Catch ex2 As System.Exception
                        End Try

                        FileCopy(strTmpFileName_FULL, strLetterFileName_FULL)

                    Catch ex As System.Exception
                        Result = False
                        Beep()
                        MsgBox("Ошибка при копировании из каталога временных файлов файла " & vbNewLine & _
                               strTmpFileName_FULL & vbNewLine & _
                               "в каталог для писем и уведомлений в файл " & vbNewLine & _
                                strLetterFileName_FULL & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Exit Function
                    End Try

                End If

                ' Экспорт в PDF-формат
                If rbtnPDF.Checked = True Then

                    Dim PDF_FULL_FILE_NAME As String = strLetterFileName_FULL.Trim
                    ' MakeFileNameUVED ends every name with ".DOC", so "...\NOTE_A.DOC" becomes
                    ' "...\NOTE_A.PDF". The export reads the filled temp DOC, not a copy in the
                    ' output folder.
                    PDF_FULL_FILE_NAME = PDF_FULL_FILE_NAME.Replace(".DOC", ".PDF")

                    ' A failed PDF export shows a message and fails the row before the journal step.
                    If GALDELIX.ExportWordDocToPDF(strTmpFileName_FULL, True, PDF_FULL_FILE_NAME) <> 0 Then
                        MsgBox("Ошибка при копировании из каталога временных файлов файла " & vbNewLine &
                                   strTmpFileName_FULL & vbNewLine &
                                   "в каталог для писем и уведомлений в файл " & vbNewLine & PDF_FULL_FILE_NAME, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Return False
                    End If
                End If
            End If
            '--------------------------------------------------
            '   Запись в журнал
            '--------------------------------------------------
            '                            
            If chkboxToLog.Checked Then
                ' The journal records the output file name; with file output off,
                ' strLetterFileName_FULL was never set, so an empty name is logged.
                Dim strLetterFileNameLAST As String = strLetterFileName_FULL.Trim

                If rbtnPDF.Checked = True Then
                    ' The same .DOC to .PDF swap as the export, so the journal names the file that
                    ' was written.
                    strLetterFileNameLAST = strLetterFileNameLAST.Replace(".DOC", ".PDF")
                End If

                If WriteToLog(intRowIndex, strLetterFileNameLAST.Trim) <> 0 Then
                    Return False
                End If

                ' Setting DATE_MAKE makes the row-colour delegate paint the row green without a
                ' new query.
                GridDoc.Rows(intRowIndex).Cells("DATE_MAKE").Value = DateTime.Now
            End If
        Else
            Return False
        End If
        Try
            ' This is reached only when every required step succeeded; each early return leaves
            ' the temporary file in place.
            ' A DOC letter written straight into the temp folder is that file, so it is kept.
            If rbtnDOC.Checked = False OrElse strTmpFileName_FULL.Trim <> strLetterFileName_FULL.Trim Then Kill(strTmpFileName_FULL)
        Catch ex2 As System.Exception
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Locks the settings, filter, content and action groups while generation runs; SetFormEnabled
    ''' reverses exactly these four.
    ''' </summary>
    Private Sub SetFormDisabled()
        GbTuner.Enabled = False
        GbUslOtbora.Enabled = False
        GbContent.Enabled = False
        GBTypeDoing.Enabled = False
    End Sub
    Private Sub SetFormEnabled()
        GbTuner.Enabled = True
        GbUslOtbora.Enabled = True
        GbContent.Enabled = True
        GBTypeDoing.Enabled = True
    End Sub
    ''' <summary>
    ''' Builds one filled notice for the current grid row in a preview folder and opens it with
    ''' VK.ShowByViewerFromReestr; it never prints, saves or journals.
    ''' </summary>
    Private Sub Preview()
        Dim gPathSourceFile As String = ""
        Dim strTmpFileName As String = ""
        Dim path_preview As String = ""

        ' Index -1 means there is no current row, so there is nothing to preview.
        If GridDoc.CurrentRowIndex >= 0 Then

            '-----------------------------------------------------------------------
            If TxtTemplatePath.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не указан каталог с шаблонами уведомлений.", MsgBoxStyle.Exclamation, Me.Text)
                BtnFolderTemplateBrowser.Focus()
                Exit Sub
            End If
            gPathTemplate = TxtTemplatePath.Text
            If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
            '-----------------------------------------------------------------------
            gPathSourceFile = gPathTemplate & "\" & "TEMPLATE_UVED_NO_VIOLATIONS_181I.DOC"
            '-----------------------------------------------------------------------
            Try
                If Not System.IO.File.Exists(gPathSourceFile) Then
                    Beep()
                    MsgBox("Не найден файл с шаблоном уведомления:" & vbNewLine & gPathSourceFile, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Exit Sub
                End If
            Catch ex As System.Exception
                Beep()
                MsgBox("Ошибка при поиске файла с шаблоном уведомления:" & vbNewLine & gPathSourceFile & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End Try
            '-----------------------------------------------------------------------
            If gPathTemp.Trim.Length = 0 Then
                Beep()
                MsgBox("Не найден каталог для временных файлов.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
            If gPathTemp.Substring(gPathTemp.Length - 1, 1) = "\" Then gPathTemp = gPathTemp.Substring(0, gPathTemp.Length - 1)
            '-----------------------------------------------------------------------
            Try
                ' Creation errors are ignored; the subfolder is used only if it exists afterwards.
                If Not System.IO.Directory.Exists(gPathTemp & "\" & "_Preview") Then
                    System.IO.Directory.CreateDirectory(gPathTemp & "\" & "_Preview")
                End If
            Catch ex As System.Exception

            End Try

            If System.IO.Directory.Exists(gPathTemp & "\" & "_Preview") Then strDirPreview = gPathTemp & "\" & "_Preview"

            ' Falls back to the temp folder itself when no preview folder has been recorded.
            path_preview = IIf(strDirPreview.Trim.Length > 0, strDirPreview, gPathTemp)

            '-----------------------------------------------------------------------
            strTmpFileName = MakeFileNameUVED(GridDoc.CurrentRowIndex)

            strTmpFileName = path_preview & "\" & strTmpFileName
            '-----------------------------------------------------------------------
            Try
                ' Removes an earlier preview of the same client; if that file is still open the
                ' delete fails silently and the copy below reports it.
                Kill(strTmpFileName)
            Catch ex As System.Exception

            End Try
            '-----------------------------------------------------------------------
            Try
                FileCopy(gPathSourceFile, strTmpFileName)
            Catch ex As System.Exception
                Beep()
                If System.IO.File.Exists(strTmpFileName) Then
                    MsgBox("Внимание! Возможно уведомление уже открыто на просмотр." & vbNewLine & vbNewLine & _
                           "Ошибка при копировании файла шаблона " & vbNewLine & gPathSourceFile & vbNewLine & _
                           "в каталог для временных файлов в файл " & vbNewLine & strTmpFileName, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Else
                    MsgBox("Ошибка при копировании файла шаблона " & vbNewLine & gPathSourceFile & vbNewLine & _
                           "в каталог для временных файлов в файл " & vbNewLine & strTmpFileName & vbNewLine & _
                           ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                End If
                Exit Sub
            End Try
            Me.Set_Find_Replace_StuctArray(GridDoc.CurrentRowIndex)
            '-----------------------------------------------------------------------

            If GALDELIX.ReplaceInWordDocStruct(strTmpFileName, Me.aStructReplWord, True) = 0 Then
                ' The viewer opens only when the replacement returned 0.
                VK.ShowByViewerFromReestr(strTmpFileName, Me.Handle, False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills aStructReplWord with bracketed placeholder texts and their values. Bank data comes
    ''' from globals, client data from grid row intRowIndex, and the period, signer, phone and date
    ''' come from form controls.
    ''' </summary>
    Private Sub Set_Find_Replace_StuctArray(ByVal intRowIndex As Integer)
        Dim R_TELEX As String = ""
        Dim R_NAMER As String = ""
        Dim R_NAMER_S As String = ""
        Dim R_INN As String = ""
        Dim R_KPP As String = ""
        Dim R_POST_ADRESS As String = ""
        Dim R_SERVICE_OFFICE As String = ""

        ReDim aStructReplWord(0)

        ' Cells are read as formatted text and trimmed before use.
        R_TELEX = GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim
        R_NAMER = GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString.Trim
        R_NAMER_S = GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim
        R_INN = GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim
        R_KPP = GridDoc.Rows(intRowIndex).Cells("KPP").FormattedValue.ToString.Trim
        R_POST_ADRESS = GridDoc.Rows(intRowIndex).Cells("POST_ADRESS").FormattedValue.ToString.Trim
        R_SERVICE_OFFICE = GridDoc.Rows(intRowIndex).Cells("SERVICE_OFFICE").FormattedValue.ToString.Trim

        ReDim aStructReplWord(0)

        ' Twenty slots are allocated, and the entries 0 through 18 are filled below.
        ReDim aStructReplWord(19)

        aStructReplWord(0).FindString = "[полное наименование банка]"
        aStructReplWord(0).ReplString = gBankName.Trim

        aStructReplWord(1).FindString = "[краткое наименование банка]"
        aStructReplWord(1).ReplString = gBankName_S.Trim

        aStructReplWord(2).FindString = "[международное наименование банка]"
        aStructReplWord(2).ReplString = gBankName_F.Trim

        aStructReplWord(3).FindString = "[обслуживающий офис банка]"
        aStructReplWord(3).ReplString = R_SERVICE_OFFICE

        aStructReplWord(4).FindString = "[юридический адрес банка]"
        aStructReplWord(4).ReplString = gBankAdres.Trim

        aStructReplWord(5).FindString = "[почтовый адрес банка]"
        aStructReplWord(5).ReplString = gBankPostAdres.Trim

        aStructReplWord(6).FindString = "[полное наименование клиента]"
        aStructReplWord(6).ReplString = R_NAMER

        aStructReplWord(7).FindString = "[краткое наименование клиента]"
        aStructReplWord(7).ReplString = R_NAMER_S

        aStructReplWord(8).FindString = "[базовый идентификатор клиента]"
        aStructReplWord(8).ReplString = R_TELEX

        aStructReplWord(9).FindString = "[ИНН клиента]"
        aStructReplWord(9).ReplString = R_INN

        aStructReplWord(10).FindString = "[КПП клиента]"
        aStructReplWord(10).ReplString = R_KPP

        aStructReplWord(11).FindString = "[почтовый адрес клиента]"
        aStructReplWord(11).ReplString = R_POST_ADRESS

        ' The document gets the month name (for example "Март"), while file names and the database
        ' get the zero-padded month number.
        aStructReplWord(12).FindString = "[месяц отчетного периода]"
        aStructReplWord(12).ReplString = cmbMonth.Text.Trim

        aStructReplWord(13).FindString = "[год отчетного периода]"
        aStructReplWord(13).ReplString = cmbYear.Text.Trim

        aStructReplWord(14).FindString = "[ответственное лицо, сформировавшее уведомление]"
        aStructReplWord(14).ReplString = TxtFIO.Text.Trim

        aStructReplWord(15).FindString = "[должность ответственного лица, сформировавшего уведомление]"
        aStructReplWord(15).ReplString = TxtDOLGNOST.Text.Trim

        aStructReplWord(16).FindString = "[дата формирования уведомления]"
        aStructReplWord(16).ReplString = TxtDATE_MAKE.Text.Trim

        aStructReplWord(17).FindString = "[текущая дата]"
        ' "[текущая дата]" takes the base date, while "[дата формирования уведомления]" takes the
        ' date typed on the form, so the two can differ.
        aStructReplWord(17).ReplString = Format(gBaseDate, "dd.MM.yyyy")

        aStructReplWord(18).FindString = "[контактный телефон]"
        aStructReplWord(18).ReplString = txtTELEFON.Text.Trim

    End Sub
    ''' <summary>
    ''' Opens the template in the chosen folder with VK.ShowByViewerFromReestr, so edits made there
    ''' apply to every notice built afterwards.
    ''' </summary>
    Private Sub TunerTemplate()
        Dim strTitle As String = ""

        gPathTemplate = TxtTemplatePath.Text
        ' Needs a non-empty template path; the button is enabled only after
        ' TxtTemplatePath_TextChanged has accepted the folder.
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)

        strTitle = gPathTemplate & "\" & "TEMPLATE_UVED_NO_VIOLATIONS_181I.DOC"

        Try
            If Not System.IO.File.Exists(strTitle) Then
                Beep()
                MsgBox("Не найден файл с шаблоном уведомления:" & vbNewLine & strTitle, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
        Catch ex As System.Exception
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном уведомления:" & vbNewLine & strTitle & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        VK.ShowByViewerFromReestr(strTitle, Me.Handle, False)
    End Sub
    ''' <summary>
    ''' Overwrites the template in the chosen folder with the .BAC backup from the application
    ''' folder, asking first when a template already exists.
    ''' </summary>
    Private Sub RestoreTemplate()
        Dim TmpFileName As String = ""
        Dim SourceFileName As String = ""
        SourceFileName = gAppBCCASPath & "\" & "TEMPLATE_UVED_NO_VIOLATIONS_181I.BAC"
        Try
            If Not System.IO.File.Exists(SourceFileName) Then
                Beep()
                MsgBox("Не найден файл с резерной копией шаблона уведомления:" & vbNewLine & SourceFileName, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
        Catch ex As System.Exception
            Beep()
            MsgBox("Ошибка при поиске файла с резерной копией шаблона уведомления:" & vbNewLine & SourceFileName & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        gPathTemplate = TxtTemplatePath.Text.Trim
        If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)

        TmpFileName = gPathTemplate & "\" & "TEMPLATE_UVED_NO_VIOLATIONS_181I.DOC"
        Try
            ' An error while checking for an existing template is ignored, and the replacement
            ' then goes ahead without asking.
            If System.IO.File.Exists(TmpFileName) Then
                Beep()
                If MsgBox("Существующий шаблон уведомления:" & vbNewLine & TmpFileName & vbNewLine & _
                           "будет заменён резерной копией шаблона уведомления:" & vbNewLine & SourceFileName & vbNewLine & vbNewLine & _
                          "Выполнить замену ?", MsgBoxStyle.Information Or MsgBoxStyle.OkCancel, "Запрос на подтверждение выполнения операции") <> MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If
        Catch ex As System.Exception

        End Try
        '---------------------------------------------------------------------------------

        Try
            ' Delete before copy, with errors ignored; if the old file is locked, FileCopy below
            ' fails and reports it.
            Kill(TmpFileName)
        Catch ex As System.Exception

        End Try
        '---------------------------------------------------------------------------------
        Try
            FileCopy(SourceFileName, TmpFileName)
        Catch ex As System.Exception
            Beep()
            MsgBox("Ошибка при копировании файла шаблона " & vbNewLine & SourceFileName & vbNewLine & _
                   "в файл " & vbNewLine & TmpFileName & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        '---------------------------------------------------------------------------------
        MsgBox("Шаблон уведомления восстановлен из резервной копии.", MsgBoxStyle.Information, Me.Text)
    End Sub
    ''' <summary>
    ''' Opens the folder dialog at the current output folder when that folder exists; Dir with the
    ''' Directory attribute returns an empty string for a missing folder. Choosing OK changes the
    ''' box, which fires TxtFilePath_TextChanged to save the path.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim TmpPath As String
        TmpPath = TxtFilePath.Text.Trim
        '-----------------------------------------------------------------------------------
        If TmpPath.Length > 0 Then
            If TmpPath.Substring(TmpPath.Length - 1, 1) = "\" Then TmpPath = TmpPath.Substring(0, TmpPath.Length - 1)
            Try
                If Dir(TmpPath, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = TmpPath
                End If
            Catch ex As System.Exception
            End Try
        End If
        '-----------------------------------------------------------------------------------
        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            TxtFilePath.Text = FolderBrowserDialog1.SelectedPath
        End If
        ' The dialog component is disposed after each use.
        FolderBrowserDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' Enter in the date box is marked handled and jumps straight to the month box.
    ''' </summary>
    Private Sub TxtDATE_Z_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDATE_MAKE.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbMonth.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter moves to the next control in tab order, wrapping at the end, the same as Tab.
    ''' </summary>
    Private Sub TxtFIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFIO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub TxtDOLGNOST_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDOLGNOST.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtTELEFON_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTELEFON.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbMonth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbMonth.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the year box jumps straight to the client combo.
    ''' </summary>
    Private Sub cmbYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbYear.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Leaving the box reformats the typed date, while TextChanged passes each change through
    ''' FiltrInputDate.
    ''' </summary>
    Private Sub TxtDATE_MAKE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDATE_MAKE.LostFocus
        FormatInputDate(TxtDATE_MAKE, True)
    End Sub
    Private Sub TxtDATE_MAKE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDATE_MAKE.TextChanged
        FiltrInputDate(TxtDATE_MAKE)
    End Sub
    ''' <summary>
    ''' Searches the client combo together with DS_Residents, which share the one-item offset.
    ''' </summary>
    Private Sub btnFindResident_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", DS_Residents)
    End Sub
    ''' <summary>
    ''' Clears the counters and disables the actions before querying, so a failed or empty query
    ''' leaves Preview and Make off. Only a press of the Select button lets the "nothing found"
    ''' message show; refreshes from other handlers stay quiet.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        GbTuner.Enabled = False
        GbUslOtbora.Enabled = False
        btnPreview.Enabled = False
        btnMake.Enabled = False

        GridDocCount = 0
        LbCount.Text = ""
        LbNAMER.Text = ""
        If CheckUslOtbora() = True Then
            If (sender Is btnSelect) Then
                FillGrid(False)
            Else
                FillGrid(True)
            End If
        End If
        GbTuner.Enabled = True
        GbUslOtbora.Enabled = True
    End Sub
    ''' <summary>
    ''' Resets the filters to all clients, the empty status, the current month and the newest year,
    ''' then selects as if Select were pressed, so an empty result does show the message.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        If cmbResidents.Items.Count > 0 Then cmbResidents.SelectedIndex = 0
        CmbStatusUved.SelectedIndex = 0

        cmbMonth.SelectedIndex = Now.Month - 1
        cmbYear.SelectedIndex = cmbYear.Items.Count - 1

        btnSelect_Click(btnSelect, EventArgs.Empty)
    End Sub
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Preview()
    End Sub
    Private Sub btnTunerTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerTemplate.Click
        TunerTemplate()
    End Sub
    Private Sub BtnFolderTemplateBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderTemplateBrowser.Click
        Dim TmpPath As String
        TmpPath = TxtTemplatePath.Text.Trim
        '-----------------------------------------------------------------------------------
        If TmpPath.Length > 0 Then
            If TmpPath.Substring(TmpPath.Length - 1, 1) = "\" Then TmpPath = TmpPath.Substring(0, TmpPath.Length - 1)
            Try
                If Dir(TmpPath, FileAttribute.Directory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = TmpPath
                End If
            Catch ex As System.Exception
            End Try
        End If
        '-----------------------------------------------------------------------------------
        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            TxtTemplatePath.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub
    Private Sub btnRestoreTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestoreTemplate.Click
        RestoreTemplate()
    End Sub
    ''' <summary>
    ''' The success flag is cleared before the settings dialog and read after it through the type
    ''' name; only a saved change rereads the file-name recipe, which affects names built
    ''' afterwards.
    ''' </summary>
    Private Sub btnTunerFileName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerFileName.Click
        Dim FormTunerUVED_NO_VIOLATIONS As FrmTunerUVED_NO_VIOLATIONS
        FormTunerUVED_NO_VIOLATIONS = New FrmTunerUVED_NO_VIOLATIONS
        FrmTunerUVED_NO_VIOLATIONS.saveFlag_Update_OK = False
        FormTunerUVED_NO_VIOLATIONS.ShowDialog()
        FormTunerUVED_NO_VIOLATIONS.Dispose()
        If FrmTunerUVED_NO_VIOLATIONS.saveFlag_Update_OK Then
            ReadTunerFileName()
        End If
    End Sub
    ''' <summary>
    ''' Checks the template folder, saves it with VK.SetPath, and copies the default template from
    ''' the application folder when none is there; the edit and restore buttons are enabled only
    ''' when all of this succeeds.
    ''' </summary>
    Private Sub TxtTemplatePath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTemplatePath.TextChanged
        Dim strMsgError As String
        btnTunerTemplate.Enabled = False
        btnRestoreTemplate.Enabled = False

        ' gPathTemplate is cleared first and set again only for an existing folder.
        gPathTemplate = ""
        ' While the box has focus the text may be a partial path, so the check waits for Validated.
        If sender IsNot Nothing AndAlso TxtTemplatePath.Focused Then Exit Sub
        If TxtTemplatePath.Text.Trim.Length > 0 Then
            If System.IO.Directory.Exists(TxtTemplatePath.Text.Trim) Then
                strMsgError = "Ошибка записи информации в файл " & vbNewLine & _
                            gBCCASSETFileName
                Try
                    VK.SetPath(False, "PathTemplate", TxtTemplatePath.Text.Trim)
                Catch ex As System.Exception
                    Beep()
                    MsgBox(strMsgError & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Exit Sub
                End Try
                gPathTemplate = TxtTemplatePath.Text.Trim
                If gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
                ' A missing template is copied from the application folder, so choosing a new,
                ' empty folder still yields a usable template.
                If Not System.IO.File.Exists(gPathTemplate & "\" & "TEMPLATE_UVED_NO_VIOLATIONS_181I.DOC") Then
                    Try
                        FileCopy(gAppBCCASPath & "\" & "TEMPLATE_UVED_NO_VIOLATIONS_181I.DOC", _
                                 gPathTemplate & "\" & "TEMPLATE_UVED_NO_VIOLATIONS_181I.DOC")
                    Catch ex As System.Exception
                        Beep()
                        MsgBox("Ошибка при копировании файла шаблона " & vbNewLine & _
                               gAppBCCASPath & "\TEMPLATE_UVED_NO_VIOLATIONS_181I.DOC" & vbNewLine & _
                               "в каталог с шаблонами в файл " & vbNewLine & _
                               gPathTemplate & "\TEMPLATE_UVED_NO_VIOLATIONS_181I.DOC" & vbNewLine & _
                                ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Exit Sub
                    End Try
                End If
                btnTunerTemplate.Enabled = True
                btnRestoreTemplate.Enabled = True
            End If
        End If
    End Sub
    Private Sub TxtTemplatePath_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTemplatePath.Validated
        ' Passing Nothing as sender skips the focus test, so the check runs once editing is
        ' finished.
        TxtTemplatePath_TextChanged(Nothing, EventArgs.Empty)
    End Sub
    ''' <summary>
    ''' Runs on every change, each keystroke included; gPathLetters holds the text only while it
    ''' names an existing folder, and each such value is saved with VK.SetPath.
    ''' </summary>
    Private Sub TxtFilePath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFilePath.TextChanged
        Dim strMsgError As String
        gPathLetters = ""
        If TxtFilePath.Text.Trim.Length > 0 Then
            If System.IO.Directory.Exists(TxtFilePath.Text.Trim) Then
                strMsgError = "Ошибка записи информации в файл " & vbNewLine & _
                            gBCCASSETFileName
                Try
                    VK.SetPath(False, "PathLetters", TxtFilePath.Text.Trim)
                Catch ex As System.Exception
                    Beep()
                    MsgBox(strMsgError & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Exit Sub
                End Try
                gPathLetters = TxtFilePath.Text.Trim
            End If
        End If
    End Sub
    ''' <summary>
    ''' After the journal dialog closes, the grid is queried again so the row colours and the status
    ''' filter match the journal; the journal button as sender keeps the "nothing found" message
    ''' quiet.
    ''' </summary>
    Private Sub btnShowJournal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowJournal.Click
        Dim FormUVED_NO_VIOLATIONS_LOG As ELSANOR.FrmUVED_NO_VIOLATIONS_LOG
        FormUVED_NO_VIOLATIONS_LOG = New ELSANOR.FrmUVED_NO_VIOLATIONS_LOG
        FormUVED_NO_VIOLATIONS_LOG.ShowDialog()
        '------------------------------------------------------------------------------------
        ' Обновление на форме информации
        btnSelect_Click(sender, EventArgs.Empty)
        '------------------------------------------------------------------------------------
        FormUVED_NO_VIOLATIONS_LOG.Dispose()
        FormUVED_NO_VIOLATIONS_LOG = Nothing
    End Sub
    ''' <summary>
    ''' Deletes the preview folder with its contents; errors, such as a preview file still open, are
    ''' ignored and leave the folder behind.
    ''' </summary>
    Private Sub FrmUVED_NO_VIOLATIONS_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If strDirPreview.Trim.Length > 0 Then
            Try
                If System.IO.Directory.Exists(strDirPreview.Trim) Then
                    System.IO.Directory.Delete(strDirPreview.Trim, True)
                End If
            Catch ex As System.Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Loads the file-name recipe from the settings file, falling back to a built-in layout when no
    ''' items are stored. Returns False only when a read throws.
    ''' </summary>
    Private Function ReadTunerFileName() As Boolean
        '-----------------------------------------------------------------------
        ' Чтение свойств формирования имени файла
        '-----------------------------------------------------------------------
        Dim Res As Boolean = True
        Dim iFor As Integer = 0
        Dim strResult As String = ""
        ReDim structFileNameUVED_NO_VIOLATIONS.ITEM_NAME(0)
        ReDim structFileNameUVED_NO_VIOLATIONS.ITEM_CHEKED(0)

        structFileNameUVED_NO_VIOLATIONS.FreeText1 = ""
        structFileNameUVED_NO_VIOLATIONS.FreeText2 = ""
        structFileNameUVED_NO_VIOLATIONS.FreeText3 = ""
        structFileNameUVED_NO_VIOLATIONS.FreeText4 = ""
        structFileNameUVED_NO_VIOLATIONS.FreeText5 = ""
        structFileNameUVED_NO_VIOLATIONS.FreeText6 = ""
        structFileNameUVED_NO_VIOLATIONS.FreeText7 = ""
        structFileNameUVED_NO_VIOLATIONS.FORMAT_CURRENT_DATE = 0
        structFileNameUVED_NO_VIOLATIONS.BASE_NUMBER = ""
        structFileNameUVED_NO_VIOLATIONS.INN = ""
        structFileNameUVED_NO_VIOLATIONS.NAMER = ""
        structFileNameUVED_NO_VIOLATIONS.E_MAIL = ""

        Try
            ' Items are read as numbered pairs (NAME0 with CHEKED0, NAME1 with CHEKED1 …) up to
            ' 100, stopping at the first empty value. Each hit grows the array to iFor + 1,
            ' keeping one spare slot: three stored items give UBound 3 and real items 0 to 2.
            For iFor = 0 To 100
                '--------------
                'ЭЛЕМЕНТЫ 
                strResult = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_ITEM_NAME" & iFor.ToString.Trim, gBCCASSETFileName)
                If strResult.Trim.Length > 0 Then
                    ReDim Preserve structFileNameUVED_NO_VIOLATIONS.ITEM_NAME(iFor + 1)
                    structFileNameUVED_NO_VIOLATIONS.ITEM_NAME(iFor) = strResult.Trim
                Else
                    Exit For
                End If
                '--------------
                'ЭЛЕМЕНТЫ ВЫБРАНЫ
                strResult = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_ITEM_CHEKED" & iFor.ToString.Trim, gBCCASSETFileName)
                If strResult.Trim.Length > 0 Then
                    ReDim Preserve structFileNameUVED_NO_VIOLATIONS.ITEM_CHEKED(iFor + 1)
                    ' Only "1" counts as ticked.
                    structFileNameUVED_NO_VIOLATIONS.ITEM_CHEKED(iFor) = IIf(strResult.Trim = "1", True, False)
                Else
                    Exit For
                End If
                '--------------
            Next
            '--------------
            'ПРОИЗВОЛЬНЫЙ ТЕКСТ 1
            structFileNameUVED_NO_VIOLATIONS.FreeText1 = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FREETEXT1", gBCCASSETFileName)
            '--------------
            'ПРОИЗВОЛЬНЫЙ ТЕКСТ 2
            structFileNameUVED_NO_VIOLATIONS.FreeText2 = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FREETEXT2", gBCCASSETFileName)
            '--------------
            'ПРОИЗВОЛЬНЫЙ ТЕКСТ 3
            structFileNameUVED_NO_VIOLATIONS.FreeText3 = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FREETEXT3", gBCCASSETFileName)
            '--------------
            'ПРОИЗВОЛЬНЫЙ ТЕКСТ 4
            structFileNameUVED_NO_VIOLATIONS.FreeText4 = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FREETEXT4", gBCCASSETFileName)
            '--------------
            'ПРОИЗВОЛЬНЫЙ ТЕКСТ 5
            structFileNameUVED_NO_VIOLATIONS.FreeText5 = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FREETEXT5", gBCCASSETFileName)
            '--------------
            'ПРОИЗВОЛЬНЫЙ ТЕКСТ 6
            structFileNameUVED_NO_VIOLATIONS.FreeText6 = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FREETEXT6", gBCCASSETFileName)
            '--------------
            'ПРОИЗВОЛЬНЫЙ ТЕКСТ 7
            structFileNameUVED_NO_VIOLATIONS.FreeText7 = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FREETEXT7", gBCCASSETFileName)
            '--------------
            'ФОРМАТ ТЕКУЩЕЙ ДАТЫ
            strResult = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            ' A non-numeric format value makes Convert.ToInt32 throw, which lands in the catch and
            ' fails the whole read.
            If strResult.Trim.Length > 0 Then structFileNameUVED_NO_VIOLATIONS.FORMAT_CURRENT_DATE = Convert.ToInt32(strResult.Trim)
            '--------------
            'БАЗОВЫЙ ИДЕНТИФИКАТОР
            structFileNameUVED_NO_VIOLATIONS.BASE_NUMBER = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_BASE_NUMBER", gBCCASSETFileName)
            '--------------
            'ИНН
            structFileNameUVED_NO_VIOLATIONS.INN = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_INN", gBCCASSETFileName)
            '--------------
            'НАИМЕНОВАНИЕ КЛИЕНТА
            strResult = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_TEXT", gBCCASSETFileName)
            If strResult.Trim.Length > 0 Then structFileNameUVED_NO_VIOLATIONS.NAMER = strResult.Trim
            '--------------
            'E_MAIL
            structFileNameUVED_NO_VIOLATIONS.E_MAIL = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_E_MAIL", gBCCASSETFileName)
            '--------------
        Catch ex As System.Exception
            Res = False
            MsgError("Ошибка при чтении настроек имени файла." & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Exit Function
        End Try
        '---------------------------------------------------------------------------------------
        'Если в Ini-файл ничего не записано, то заполняем структуру имени файла по умолчанию
        If UBound(structFileNameUVED_NO_VIOLATIONS.ITEM_NAME) = 0 Then
            ' UBound 0 means not even item 0 was stored. Fourteen slots keep the spare-slot
            ' layout: items 0 to 12 are real, so MakeFileNameUVED's loop to UBound - 1 ends at 12.
            ReDim structFileNameUVED_NO_VIOLATIONS.ITEM_NAME(13)
            ReDim structFileNameUVED_NO_VIOLATIONS.ITEM_CHEKED(13)

            structFileNameUVED_NO_VIOLATIONS.ITEM_NAME(0) = "Произвольный текст 1"
            structFileNameUVED_NO_VIOLATIONS.ITEM_CHEKED(0) = True
            ' Default name order: free text 1, the current date in format 0, "_", the client INN,
            ' "_", then the reporting period; the remaining items are listed but unticked.
            structFileNameUVED_NO_VIOLATIONS.FreeText1 = "УВЕДОМЛЕНИЕ_ОТСУТСТВИЕ_НАРУШЕНИЙ_"

            structFileNameUVED_NO_VIOLATIONS.ITEM_NAME(1) = "Текущая дата"
            structFileNameUVED_NO_VIOLATIONS.ITEM_CHEKED(1) = True
            structFileNameUVED_NO_VIOLATIONS.FORMAT_CURRENT_DATE = 0

            structFileNameUVED_NO_VIOLATIONS.ITEM_NAME(2) = "Произвольный текст 2"
            structFileNameUVED_NO_VIOLATIONS.ITEM_CHEKED(2) = True
            structFileNameUVED_NO_VIOLATIONS.FreeText2 = "_"

            structFileNameUVED_NO_VIOLATIONS.ITEM_NAME(3) = "ИНН Клиента Банка"
            structFileNameUVED_NO_VIOLATIONS.ITEM_CHEKED(3) = True

            structFileNameUVED_NO_VIOLATIONS.ITEM_NAME(4) = "Произвольный текст 3"
            structFileNameUVED_NO_VIOLATIONS.ITEM_CHEKED(4) = True
            structFileNameUVED_NO_VIOLATIONS.FreeText3 = "_"

            structFileNameUVED_NO_VIOLATIONS.ITEM_NAME(5) = "Отчетный период"
            structFileNameUVED_NO_VIOLATIONS.ITEM_CHEKED(5) = True
            '------

            structFileNameUVED_NO_VIOLATIONS.ITEM_NAME(6) = "Базовый идентификатор Клиента Банка"
            structFileNameUVED_NO_VIOLATIONS.ITEM_CHEKED(6) = False

            structFileNameUVED_NO_VIOLATIONS.ITEM_NAME(7) = "Краткое наименование Клиента Банка"
            structFileNameUVED_NO_VIOLATIONS.ITEM_CHEKED(7) = False

            structFileNameUVED_NO_VIOLATIONS.ITEM_NAME(8) = "Произвольный текст 4"
            structFileNameUVED_NO_VIOLATIONS.ITEM_CHEKED(8) = False

            structFileNameUVED_NO_VIOLATIONS.ITEM_NAME(9) = "Произвольный текст 5"
            structFileNameUVED_NO_VIOLATIONS.ITEM_CHEKED(9) = False

            structFileNameUVED_NO_VIOLATIONS.ITEM_NAME(10) = "Произвольный текст 6"
            structFileNameUVED_NO_VIOLATIONS.ITEM_CHEKED(10) = False

            structFileNameUVED_NO_VIOLATIONS.ITEM_NAME(11) = "Произвольный текст 7"
            structFileNameUVED_NO_VIOLATIONS.ITEM_CHEKED(11) = False

            structFileNameUVED_NO_VIOLATIONS.ITEM_NAME(12) = "E-mail Клиента Банка"
            structFileNameUVED_NO_VIOLATIONS.ITEM_CHEKED(12) = False
        End If

        Return Res
        '-----------------------------------------------------------------------
    End Function
    ''' <summary>
    ''' Joins the ticked recipe items in stored order for grid row intRowIndex, passes the text with
    ''' the bank and client ids through VK.AddAccountNumber, and appends ".DOC". With the defaults
    ''' the text before that call looks like "УВЕДОМЛЕНИЕ_ОТСУТСТВИЕ_НАРУШЕНИЙ_" + date + "_" + INN
    ''' + "_" + year_month.
    ''' </summary>
    Private Function MakeFileNameUVED(ByVal intRowIndex As Integer) As String
        Dim Res As String = ""
        Dim iFor As Integer = 0
        Dim strResult As String = ""

        ' Items are matched by their display text; a name that matches no Case adds nothing.
        For iFor = 0 To UBound(structFileNameUVED_NO_VIOLATIONS.ITEM_NAME) - 1
            If structFileNameUVED_NO_VIOLATIONS.ITEM_CHEKED(iFor) Then
                Select Case structFileNameUVED_NO_VIOLATIONS.ITEM_NAME(iFor)
                    '-----------------------------------
                    Case "Базовый идентификатор Клиента Банка"
                        ' The grid value comes first; the stored fallback is used only when the
                        ' cell is empty, and nothing is added when both are empty. INN and e-mail
                        ' follow the same pattern.
                        If GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_NO_VIOLATIONS.BASE_NUMBER.Trim.Length > 0 Then
                                strResult = strResult & structFileNameUVED_NO_VIOLATIONS.BASE_NUMBER.Trim
                            End If
                        Else
                            strResult = strResult & GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim
                        End If
                    Case "ИНН Клиента Банка"
                        If GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_NO_VIOLATIONS.INN.Trim.Length > 0 Then
                                strResult = strResult & structFileNameUVED_NO_VIOLATIONS.INN.Trim
                            End If
                        Else
                            strResult = strResult & GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim
                        End If
                        '-----------------------------------
                    Case "Текущая дата"
                        ' Codes 0 to 7 pick one of the date formatters, and any other code adds
                        ' nothing; the value comes from the clock (Now), not from the base date.
                        Select Case structFileNameUVED_NO_VIOLATIONS.FORMAT_CURRENT_DATE
                            Case 0
                                strResult = strResult & FormatDateForYYYY_MM_DD(Now)
                            Case 1
                                strResult = strResult & FormatDateForDD_MM_YYYY(Now)
                            Case 2
                                strResult = strResult & FormatDateForYYYYMMDD(Now)
                            Case 3
                                strResult = strResult & FormatDateForDDMMYYYY(Now)
                            Case 4
                                strResult = strResult & FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                            Case 5
                                strResult = strResult & FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                            Case 6
                                strResult = strResult & FormatDateForYYYYMMDDHHMMSS(Now)
                            Case 7
                                strResult = strResult & FormatDateForDDMMYYYYHHMMSS(Now)
                        End Select
                        '-----------------------------------
                    Case "Отчетный период"
                        ' Year text, an underscore and the zero-padded month; a year with month
                        ' item 8 selected gives "<year>_09".
                        strResult = strResult + (cmbYear.Text.Trim & "_" & IIf(Len(CType(Me.cmbMonth.SelectedIndex + 1, String)) < 2, "0" & CType(Me.cmbMonth.SelectedIndex + 1, String), CType(Me.cmbMonth.SelectedIndex + 1, String)))
                        '-----------------------------------
                    Case "Краткое наименование Клиента Банка"
                        If GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_NO_VIOLATIONS.NAMER.Trim.Length > 0 Then
                                ' Name values go through GetWriteFileName. For an empty short name
                                ' the stored fallback is used first, then the full name.
                                strResult = strResult & GetWriteFileName(structFileNameUVED_NO_VIOLATIONS.NAMER.Trim)
                            Else
                                strResult = strResult & GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString.Trim)
                            End If
                        Else
                            strResult = strResult & GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim)
                        End If
                    Case "E-mail Клиента Банка"
                        If GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString.Trim.Length = 0 Then
                            If structFileNameUVED_NO_VIOLATIONS.E_MAIL.Trim.Length > 0 Then
                                ' The stored e-mail fallback is appended without GetWriteFileName,
                                ' unlike the grid value.
                                strResult = strResult & structFileNameUVED_NO_VIOLATIONS.E_MAIL.Trim
                            End If
                        Else
                            strResult = strResult & GetWriteFileName(GridDoc.Rows(intRowIndex).Cells("E_MAIL").FormattedValue.ToString.Trim)
                        End If

                        '-----------------------------------
                    Case "Произвольный текст 1"
                        strResult = strResult & structFileNameUVED_NO_VIOLATIONS.FreeText1
                    Case "Произвольный текст 2"
                        strResult = strResult & structFileNameUVED_NO_VIOLATIONS.FreeText2
                    Case "Произвольный текст 3"
                        strResult = strResult & structFileNameUVED_NO_VIOLATIONS.FreeText3
                    Case "Произвольный текст 4"
                        strResult = strResult & structFileNameUVED_NO_VIOLATIONS.FreeText4
                    Case "Произвольный текст 5"
                        strResult = strResult & structFileNameUVED_NO_VIOLATIONS.FreeText5
                    Case "Произвольный текст 6"
                        strResult = strResult & structFileNameUVED_NO_VIOLATIONS.FreeText6
                    Case "Произвольный текст 7"
                        strResult = strResult & structFileNameUVED_NO_VIOLATIONS.FreeText7
                End Select
            End If
        Next
        ' RESIDENT_ID is taken from the raw cell Value and converted with CInt, not from the
        ' formatted text.
        Res = VK.AddAccountNumber(BCCAS.Current.Bank.ID, CInt(GridDoc.Rows(intRowIndex).Cells("RESIDENT_ID").Value), strResult) & ".DOC"
        Return Res
    End Function

    ''' <summary>
    ''' Opens the help page for this template.
    ''' </summary>
    Private Sub btnTunerHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTunerHelp.Click
        VK.ViewHelp("TEMPLATE_UVED_NO_VIOLATIONS_181I.htm")
    End Sub
    ''' <summary>
    ''' Passes the current filters to the settings dialog as Int16 and rereads them afterwards;
    ''' ReadFromIniRekvResident rebuilds the client list only when something changed or a report
    ''' name is set.
    ''' </summary>
    Private Sub btnTunerRekvResident_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTunerRekvResident.Click
        Dim Form As New ELSANOR.FrmUVED_TunerRekvResident
        With Form
            .Parent_Form = Me.Name
            .PR_NOTREZ = Convert.ToInt16(PR_NOTREZ)
            .PR_REZ = Convert.ToInt16(PR_REZ)
            .TYPE_B = Convert.ToInt16(TYPE_B)
            .TYPE_F = Convert.ToInt16(TYPE_F)
            .TYPE_I = Convert.ToInt16(TYPE_I)
            .TYPE_P = Convert.ToInt16(TYPE_P)
            .TYPE_U = Convert.ToInt16(TYPE_U)
            .NameReport = NameReport.Trim

            .ShowDialog()
        End With
        Form.Dispose()
        ReadFromIniRekvResident()
    End Sub
    ''' <summary>
    ''' The picker starts from the date in the box; when it returns an empty date the old text
    ''' stays.
    ''' </summary>
    Private Sub btnMonth_DATE_MAKE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE.Click
        Dim outDate As String
        Dim FormMonth As FrmMonth

        outDate = TxtDATE_MAKE.Text.Trim
        FormMonth = New FrmMonth(outDate, False)
        FormMonth.ShowDialog()
        TxtDATE_MAKE.Text = IIf(FormMonth.sDate.Trim.Length > 0, FormMonth.sDate.Trim, TxtDATE_MAKE.Text)
        FormMonth.Dispose()
    End Sub
    ''' <summary>
    ''' The DOC/PDF choice is enabled only while file output is ticked.
    ''' </summary>
    Private Sub chkboxToFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxToFile.CheckedChanged
        rbtnDOC.Enabled = chkboxToFile.Checked
        rbtnPDF.Enabled = chkboxToFile.Checked
    End Sub

    ''' <summary>
    ''' Keeps the counter and the client-name label in step with the current row; GridDocCount comes
    ''' from the last FillGrid.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        If GridDoc.CurrentRow IsNot Nothing Then
            LbCount.Text = IIf(GridDocCount = 0, "0", CStr(GridDoc.CurrentRowIndex + 1)) & " / " & GridDocCount.ToString
            LbNAMER.Text = IIf(GridDocCount = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString)
        End If
    End Sub
End Class

' Sets up the form for making letters for a filtered list of bank clients: the Load handler
' restores the signer fields and file format from the INI settings, sets default dates and
' folders, fills the selection combos and prepares the grid. ReadFromIniRekvResident runs during
' Load and reloads the resident list into shared globals (PR_REZ, PR_NOTREZ, TYPE_B … TYPE_U,
' NameReport) that WriteToLog later passes to the stored procedures. btnMake_Click runs Check,
' makes the letters, refreshes the grid and writes the signer fields and format back to the INI
' file. WriteToLog first asks the database for the PS IDs of one grid row's client under the
' current filters, then logs each ID.
Imports BCCAS

Partial Public Class FrmUVED_ALL_ENDPS
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Sets up the form in a fixed order; any INI read that throws shows the error and leaves Load
    ''' at once, so the combos, buttons, dates and grid setup further down stay undone for that
    ''' session.
    ''' </summary>
    Private Sub FrmUVED_ALL_ENDPS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Правка 26 по ТЗ 
        'для формы Досрочно выбывших клиентах (FrmUVED_ALL_ENDPS) реализовать
        'возможность просмотра и редактирования шаблонов (как для формы с
        ' письрами «Неоплаченные счета за выполненные услуги»(FrmUVED_DIG_UslOpl)

        Dim strRecordsList As String = ""


        ' An empty temp folder only produces a warning; Load goes on regardless.
        If gPathTemp.Trim.Length = 0 Then
            Beep()
            MsgBox("Неверный путь к каталогу для временных файлов." + vbNewLine + vbNewLine + _
                         "Зайдите в пункт главного меню" + vbNewLine + _
                         "Файл -> Настройка - > Рабочие каталоги" + vbNewLine + _
                         "и укажите каталог для временных файлов" + vbNewLine + _
                         "(раздел ""3. Прочие каталоги для хранения и обработки информации"")." + vbNewLine, _
                        MsgBoxStyle.Information, Me.Text)
        End If


        strRecordsList = ""
        Try
            ' Each INI value is applied only when it is non-blank after trimming, so a missing key
            ' keeps whatever the designer put in the text box.
            strRecordsList = INIFILES.GetPrivateIni(gAppName, "Letters_FIO", gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " + vbNewLine + gBCCASSETFileName + vbNewLine + ex.ToString, _
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If strRecordsList.Trim.Length > 0 Then
            TxtFIO.Text = strRecordsList.Trim
        End If

        strRecordsList = ""
        Try
            strRecordsList = INIFILES.GetPrivateIni(gAppName, "Letters_DOL", gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " + vbNewLine + gBCCASSETFileName + vbNewLine + ex.ToString, _
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If strRecordsList.Trim.Length > 0 Then
            TxtDOLGNOST.Text = strRecordsList.Trim
        End If

        strRecordsList = ""
        Try
            strRecordsList = INIFILES.GetPrivateIni(gAppName, "Letters_TELEFON", gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " + vbNewLine + gBCCASSETFileName + vbNewLine + ex.ToString, _
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If strRecordsList.Trim.Length > 0 Then
            txtTELEFON.Text = strRecordsList.Trim
        End If


        'Правка 37 по ТЗ на задачу 275
        'При открытии окна «Формировать единый список писем»  в поле «Дата формирования писем» - проставлять текущий	день.
        ' Это поле необходимо заполнять вручную
        TxtDATE_MAKE.Text = Format(gBaseDate, "dd.MM.yyyy")                                                                                 'p37               
        'Форматирование полей даты
        Call FormatInputDate(TxtDATE_MAKE, True)


        'Правка 3 по ТЗ на задачу 275
        'Западает папка, в которую раньше сохранялись письма (папка по умолчанию «C:\Letters»)
        TxtFilePath.Text = gPathLetters
        TxtTemplatePath.Text = gPathTemplate


        'Правка 11 по письму 275 при формировании писем формировать в формате *.doc
        strRecordsList = ""
        Try
            strRecordsList = INIFILES.GetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_ALL_ENDPS", gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " + vbNewLine + gBCCASSETFileName + vbNewLine + ex.ToString, _
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")                                                                   'p11
            Exit Sub
        End Try
        If strRecordsList.Trim.Length > 0 Then
            ' Only the exact text "doc" selects DOC; any other non-blank value, for example "pdf"
            ' or "DOC", selects PDF, and a blank value leaves both radio buttons as designed.
            If strRecordsList.Trim = "doc" Then
                rbtnDOC.Checked = True
            Else
                rbtnPDF.Checked = True
            End If
        End If


        ' Must run before the selection controls are filled, because it sets the resident filter
        ' globals and the NameReport value that the queries in WriteToLog use.
        ReadFromIniRekvResident()

        cmbKodContract.Items.Clear()
        cmbKodContract.Items.Add("< все >")
        ' The "< все >" entry is added first, so index 0 always means no contract filter;
        ' WriteToLog relies on this when it ignores index 0. The rest of the setup runs only when
        ' Vid_KontrRead returns 0.
        If Vid_KontrRead(cmbKodContract, 0) = 0 Then
            cmbKodContract.SelectedIndex = 0

            CmbStatusUved.Items.Clear()
            CmbStatusUved.Items.Add("")
            CmbStatusUved.Items.Add("УК, по которым письма не формировались (нет фиксации в Журнале)")
            CmbStatusUved.Items.Add("УК, по которым письма уже формировались (есть фиксация в Журнале)")
            ' Index 0 is an empty entry, 1 is the clients with no letter in the Journal and 2 is
            ' the clients already logged; selecting 1 makes "not yet made" the default filter,
            ' which btnMake_Click checks later to decide on a grid refresh.
            CmbStatusUved.SelectedIndex = 1

            ' Both actions stay disabled until a selection has filled the grid.
            btnPreview.Enabled = False
            btnMake.Enabled = False

            LbNAMER.Visible = True
            ProgressBar1.Visible = False

            ' The "to" date defaults to the system date, while the calculation date comes from
            ' gBaseDate, which can differ from it.
            txtD_END_END_PO.Text = Date.Today.ToString("dd.MM.yyyy")

            txtD_CALC.Text = gBaseDate.ToString("dd.MM.yyyy")


            ' The focus, bold labels, legend and row colouring are set only when ReadTunerFileName
            ' returns True.
            If Me.ReadTunerFileName = True Then
                Me.TxtFIO.Focus()
                'Тонировка обязательных полей для заполнения
                Call SetLabelsBold(Me)

                ' Legends:
                Dim legendDict As Dictionary(Of Color, String) = New Dictionary(Of Color, String)
                legendDict.Add(Color.Black, "Клиенты, по которым письма не формировались (нет фиксации в Журнале)")
                legendDict.Add(Color.Green, "Клиенты, по которым письма уже формировались (есть фиксация в Журнале)")
                GridDoc.Legend = legendDict

                ' A row is green when its DATE_MAKE cell holds any non-null value, meaning a
                ' letter is already logged for it, and black when the cell is DBNull; this matches
                ' the two legend entries above.
                GridDoc.GetRowColor = New BCCAS.Data.GridView.DefineRowColor(Function(index As Integer)
                                                                                  If Not IsDBNull(GridDoc.Item("DATE_MAKE", index).Value) Then
                                                                                      Return Color.Green
                                                                                  Else
                                                                                      Return Color.Black
                                                                                  End If
                                                                              End Function)
                ' Binds an empty table so the grid has a data source before the first selection
                ' fills it.
                GridDoc.UpdateDataSource(New DataTable)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads this form's resident filters from the INI settings and reloads cmbResidents only when
    ''' they differ from the values the shared globals held before, or when NameReport is non-blank.
    ''' </summary>
    Private Sub ReadFromIniRekvResident()
        Dim StrPR_REZ, StrPR_NOTREZ, StrTYPE_B, StrTYPE_F, StrTYPE_I, StrTYPE_P, StrTYPE_U As String
        Dim StrReadRek As String

        ' Takes a snapshot of the shared globals before any of them is overwritten, so the final
        ' comparison can tell whether the resident list must be rebuilt.
        StrPR_REZ = PR_REZ
        StrPR_NOTREZ = PR_NOTREZ
        StrTYPE_B = TYPE_B
        StrTYPE_F = TYPE_F
        StrTYPE_I = TYPE_I
        StrTYPE_P = TYPE_P
        StrTYPE_U = TYPE_U
        Dim StrNameReport As String = NameReport

        '    Для формы Досрочно выбывшие клиенты проверить	если заполнена
        '    таблица REKV_LIST по коду формы в SOURCE_REPORT,
        '      то выводим реквизиты из этой таблицы по SOURCE_ID

        ' что из реквизитов показывать и настраивать условия отбора Клиентов Банка ищем по SOURCE_ID 

        Dim result As String
        result = ""
        Try
            ' The key is the upper-case form name plus "_BY_REKV_LIST", for example
            ' "FRMUVED_ALL_ENDPS_BY_REKV_LIST". Any exception is ignored, so result stays "" and
            ' NameReport keeps its previous value.
            result = ReadValueFromSetFileByBank_ID(Me.Name.ToUpper + "_BY_REKV_LIST")
        Catch ex As Exception

        End Try
        ' A value of "0" ties the requisites to this form by making NameReport the upper-case form
        ' name; any other non-blank value clears NameReport, and a blank value leaves it
        ' unchanged.
        If result.Trim.Length > 0 Then
            If result = "0" Then
                NameReport = Me.Name.ToUpper
            Else
                NameReport = ""
            End If
        End If

        '*************************************************************

        StrReadRek = ""
        Try
            StrReadRek = INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper + "_UVED_PR_REZ_NOTREZ", gBCCASSETFileName)
        Catch ex As Exception
        End Try
        ' The test is on the untrimmed text, so only an exact "0" gives "0"; an empty or missing
        ' key gives "1", and so does " 0" with a space.
        If StrReadRek.Trim.Length > 0 Then
            If StrReadRek = "0" Then
                PR_NOTREZ = "0"
            Else
                PR_NOTREZ = "1"
            End If
        Else
            PR_NOTREZ = "1"
        End If

        StrReadRek = ""
        Try
            StrReadRek = INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper + "_UVED_PR_REZ_REZ", gBCCASSETFileName)
        Catch ex As Exception
        End Try
        If StrReadRek.Trim.Length > 0 Then
            If StrReadRek = "0" Then
                PR_REZ = "0"
            Else
                PR_REZ = "1"
            End If
        Else
            PR_REZ = "1"
        End If

        ' The type flags are read only when TYPES_RESIDENTSReadForDS returns 0; otherwise TYPE_B …
        ' TYPE_U keep their old values and the resident list is not reloaded.
        If TYPES_RESIDENTSReadForDS(DS_TypeResidents) = 0 Then
            Dim i As Integer
            For i = 0 To DS_TypeResidents.Tables(0).Rows.Count - 1
                StrReadRek = ""
                Dim TMP_TYPE As String = ""
                Try
                    ' One key per resident type row, for example "FRMUVED_ALL_ENDPS_UVED_TYPE_F";
                    ' read failures are ignored and fall through to the default "1".
                    StrReadRek = INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper + "_UVED_TYPE_" & DS_TypeResidents.Tables(0).Rows(i).Item("TYPE"), gBCCASSETFileName)
                Catch ex As Exception
                End Try
                If StrReadRek.Trim.Length > 0 Then
                    If StrReadRek = "0" Then
                        TMP_TYPE = "0"
                    Else
                        TMP_TYPE = "1"
                    End If
                Else
                    TMP_TYPE = "1"
                End If

                ' Only the codes B, F, I, P and U map to globals; any other code gets a message
                ' naming its NAME_TYPE, and its INI value is not used.
                Select Case DS_TypeResidents.Tables(0).Rows(i).Item("TYPE").ToString
                    Case "B"
                        TYPE_B = TMP_TYPE
                    Case "F"
                        TYPE_F = TMP_TYPE
                    Case "I"
                        TYPE_I = TMP_TYPE
                    Case "P"
                        TYPE_P = TMP_TYPE
                    Case "U"
                        TYPE_U = TMP_TYPE
                    Case Else
                        MsgBox("Отсутствует код для типа Клиента Банка: " & DS_TypeResidents.Tables(0).Rows(i).Item("NAME_TYPE"), _
                               MsgBoxStyle.Information, Me.Text)
                End Select
            Next

            ' A non-blank NameReport forces a reload even when no flag changed, so the list is
            ' rebuilt on every Load while the form-specific requisites are in use.
            If StrPR_REZ <> PR_REZ Or StrPR_NOTREZ <> PR_NOTREZ Or StrTYPE_B <> TYPE_B Or StrTYPE_F <> TYPE_F Or _
               StrTYPE_I <> TYPE_I Or StrTYPE_P <> TYPE_P Or StrTYPE_U <> TYPE_U Or _
               NameReport.Trim <> StrNameReport.Trim Or NameReport.Trim.Length > 0 Then
                '****************************************************
                cmbResidents.Items.Clear()
                cmbResidents.Items.Add("< все >")

                DS_Residents.Clear()
                ' The "< все >" item goes in first, so index 0 means no resident filter. The list
                ' is filled using the same flags that WriteToLog later sends to the database.
                If Read_Residents_For_UVED(cmbResidents, DS_Residents, PR_REZ, PR_NOTREZ, TYPE_B, TYPE_F, TYPE_I, _
                                             TYPE_P, TYPE_U, NameReport) <> 0 Then
                    cmbResidents.Items.Clear()
                    ' On failure the combo is left completely empty, without the "< все >" entry
                    ' and with nothing selected.
                    Exit Sub
                End If

                ' Selects "< все >" after a successful reload.
                cmbResidents.SelectedIndex = 0
            End If
        End If
    End Sub

#Region " WriteToLog() "
    '-----------------------------------------------------------------------------------
    ' Процедура	        : WriteToLog
    ' Дата/Время	    : 13 август    2010  11:46
    ' Примечание       : Запись Факта формирования письма
    '-----------------------------------------------------------------------------------
    Private Function WriteToLog(ByRef intRowIndex As Integer, ByVal sFileName As String) As Integer
        '05.05.2011
        Dim DsResult As New DataSet
        ' Returns 0 when every insert reports RC 0 or when no PS ID is found, 10 after any error,
        ' and otherwise the last RC the insert procedure returned. The row index selects the grid
        ' row whose RESIDENT_ID is logged.
        Dim intLogResult As Integer = 0

        Dim strCurrentKodFil As String = "0", DataRetrieves As Boolean = False
        Dim strTekRes As String = "", DsSelPriem As New DataSet, adapter As New SqlClient.SqlDataAdapter


        Try

            ' Filters left empty stay as the literal text NULL, or DBNull for the contract type,
            ' so the stored procedure receives SQL NULL for them.
            Dim STR_TYPE_PRINT As Object = DBNull.Value
            Dim STR_D_BEG As String = "NULL"
            Dim STR_D_END As String = "NULL"
            Dim STR_SEL1 As String = "NULL"
            Dim STR_FLAG As String = "NULL"
            Dim STR_D_CALC As String = "NULL"

            strTekRes = ""

            strTekRes = GridDoc.Rows(intRowIndex).Cells("RESIDENT_ID").FormattedValue.ToString.Trim

            ' Only the first character of the contract combo text is sent as the PS type; index 0
            ' ("< все >") leaves it DBNull.
            If cmbKodContract.SelectedIndex > 0 Then
                STR_TYPE_PRINT = Mid(cmbKodContract.Text, 1, 1)
            End If

            If txtD_END_BEG.Text.Trim.Length > 0 Then
                STR_D_BEG = FormatDateForSQL(txtD_END_BEG.Text.Trim)
            End If
            If txtD_END_END_PO.Text.Trim.Length > 0 Then
                STR_D_END = FormatDateForSQL(txtD_END_END_PO.Text.Trim)
            End If

            '0 - < Без доп. условий отбора Клиентов Банка >,
            '1 - УК, по которым письма не формировались (нет фиксации в Журнале),
            '2 - УК, по которым письма уже формировались (есть фиксация в Журнале, и по всем вариантам условий).

            STR_FLAG = "0"
            ' 0 - < Без доп. условий отбора >,
            '1 - УК, по которым письма не формировались (нет фиксации в Журнале),
            '2 - УК, по которым письма уже формировались (есть фиксация в Журнале, и по всем вариантам условий).

            Select Case CmbStatusUved.SelectedIndex
                ' Mirrors the status combo: index 1 sends "1", index 2 sends "2", and the empty
                ' entry at index 0 keeps "0".
                Case 1
                    STR_FLAG = "1"
                Case 2
                    STR_FLAG = "2"
            End Select

            If txtD_CALC.Text.Trim.Length > 0 Then
                STR_D_CALC = FormatDateForSQL(txtD_CALC.Text.Trim)
            End If

            ' The radio buttons are not in index order: rbtnAll gives 0, rbtnNull 1, rbtnPlus 2,
            ' rbtnNotNull 4, and when none of these four is checked the value is 3.
            If rbtnAll.Checked = True Then
                STR_SEL1 = "0"
            ElseIf rbtnNull.Checked = True Then
                STR_SEL1 = "1"
            ElseIf rbtnNotNull.Checked = True Then
                STR_SEL1 = "4"
            ElseIf rbtnPlus.Checked = True Then
                STR_SEL1 = "2"
            Else
                STR_SEL1 = "3"
            End If

            ' Repeats the grid's selection criteria for one client, so the PS IDs found here match
            ' the filters currently shown on screen. Dates, flags and globals are written into the
            ' SQL text, while the client ID, type and report name go in as parameters.
            adapter = New SqlClient.SqlDataAdapter("EXECUTE PS_SELECT_UVED_ALL_ENDPS_LIST_PS_ID  @BANK_ID          = " + gBANK_ID.ToString + _
                                                   ",  @RESIDENT_ID      = @P_RESIDENT_ID" + _
                                                   ",  @D_BEG            = " + STR_D_BEG + _
                                                   ",  @D_END            = " + STR_D_END + _
                                                   ",  @PS_TYPE          = @P_PS_TYPE" + _
                                                   ",  @STATUS_UVED      = " + STR_FLAG + _
                                                   ",  @SALDO            = " + STR_SEL1 + _
                                                   ",  @D_CALC           = " + STR_D_CALC + _
                                                   ",  @PR_REZ           = " + PR_REZ + _
                                                   ",  @PR_NOTREZ        = " + PR_NOTREZ + _
                                                   ",  @TYPE_B           = " + TYPE_B + _
                                                   ",  @TYPE_F           = " + TYPE_F + _
                                                   ",  @TYPE_I           = " + TYPE_I + _
                                                   ",  @TYPE_P           = " + TYPE_P + _
                                                   ",  @TYPE_U           = " + TYPE_U + _
                                                   ",  @UID              = " + Current.User.UID.ToString + _
                                                   ",  @REPORT_NAME      = @P_REPORT_NAME", gConString)
            adapter.SelectCommand.Parameters.AddWithValue("@P_RESIDENT_ID", strTekRes)
            adapter.SelectCommand.Parameters.AddWithValue("@P_PS_TYPE", STR_TYPE_PRINT)
            ' A blank NameReport is sent as DBNull; otherwise it is trimmed and made upper-case,
            ' matching the form-name value that ReadFromIniRekvResident may set.
            adapter.SelectCommand.Parameters.AddWithValue("@P_REPORT_NAME", IIf(NameReport.Trim.Length = 0, DBNull.Value, NameReport.Trim.ToUpper))
            'p37
            DsSelPriem.Clear()
            adapter.SelectCommand.CommandTimeout = gCommandTimeout
            ' Only the first column of each row in the "PS_ID" table is used below.
            adapter.Fill(DsSelPriem, "PS_ID")


        Catch ex As Exception
            ' A failed selection logs nothing and returns 10 after the error message.
            WriteToLog = 10
            MsgError("Ошибка при отборе УК." + vbNewLine + ex.Message.ToString, _
                  "Сообщение об ошибке")
            Exit Function
        Finally
            gConString.Close()
        End Try
        '  За 1 клик выяснили сколько программа должна сделать Кодов для записи в лог
        Dim intIndex As Integer

        Try


            ' One Journal insert per PS ID; with zero rows the loop does not run and the function
            ' keeps its default result of 0.
            For intIndex = 0 To DsSelPriem.Tables(0).Rows.Count - 1
                Dim STR_PS_ID As String = DsSelPriem.Tables(0).Rows(intIndex).Item(0)

                ' PRINT_FLAG and FILE_FLAG become 1 or SQL NULL depending on the print and file
                ' check boxes, so the Journal records which actions were chosen for this letter.
                adapter = New SqlClient.SqlDataAdapter("EXECUTE UVED_ALL_ENDPS_LOG_INSERT @BANK_ID	        = " + gBANK_ID.ToString + _
                                                       ", @RESIDENT_ID	    = @P_RESIDENT_ID" + _
                                                       ", @PS_ID	        = @P_PS_ID" + _
                                                       ", @UID              = " + Current.User.UID.ToString + _
                                                       ", @PRINT_FLAG       = " & IIf(chkboxToPrint.Checked, "1", "NULL") & ", " & _
                                                       " @FILE_FLAG        = " & IIf(chkboxToFile.Checked, "1", "NULL") & ", " & _
                                                       " @FILE_NAME        = @P_FILE_NAME, " & _
                                                       " @RC               = 0", gConString)
                adapter.SelectCommand.Parameters.AddWithValue("@P_RESIDENT_ID", strTekRes)
                adapter.SelectCommand.Parameters.AddWithValue("@P_PS_ID", STR_PS_ID)
                adapter.SelectCommand.Parameters.AddWithValue("@P_FILE_NAME", sFileName.Trim)
                'p37
                adapter.SelectCommand.CommandTimeout = gCommandTimeout
                DsResult.Clear()
                adapter.Fill(DsResult)

                ' Потти(ПС_ID) правильно
                intLogResult = DsResult.Tables(0).Rows(0).Item("RC")
                WriteToLog = intLogResult

                ' RC 10 stops the loop with a message and leaves the remaining PS IDs unlogged;
                ' any other non-zero code lets the loop go on, and the last code becomes the
                ' result.
                Select Case intLogResult
                    Case 0
                    Case 10
                        'Ошибка при записи в Журнал факта формирования письма
                        MsgError("Ошибка при записи в Журнал факта формирования письма.", Me.Text)
                        Exit Function
                End Select
            Next
        Catch ex As Exception
            ' Any exception, including a missing RC row, also ends with result 10.
            WriteToLog = 10
            MsgError("Ошибка при записи в Журнал факта формирования письма." + vbNewLine + ex.Message.ToString, _
                      "Сообщение об ошибке")
            Exit Function
        Finally
            gConString.Close()
        End Try

    End Function

#End Region ' WriteToLog

    ''' <summary>
    ''' Letters are made only after Check passes and the user confirms. The signer fields and file
    ''' format are saved to the INI file afterwards in every case, even when Check fails or the user
    ''' answers No.
    ''' </summary>
    Private Sub btnMake_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMake.Click
        ' Supplies the three word forms that GetCorrectDeclension chooses from for the chosen-row
        ' count shown in the question.
        Dim arrstrSamples() As String = New String() {"письмо", "письма", "писем"}
        Dim strErrorMessageFile As String

        ' Check shows its own message and focuses the offending control, so nothing more is needed
        ' here on failure.
        If Check() Then
            If Message.Question("Вы действительно хотите cформировать " + GridDoc.ChosenRows.Count.ToString + " " + GetCorrectDeclension(GridDoc.ChosenRows.Count, arrstrSamples) + _
                                "?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
                ' Отключить лишние контролы на форме
                Call SetFormDisabled()
                ' Вызов формирования письма
                MakeUVED_ALL_ENDPS()
                ' Включить лишние контролы на форме
                Call SetFormEnabled()
            End If
            ' Переинициализация грида (только после формирования)
            ' Если при запуске отбора были выбраны УК, по которым письма уже формировались (есть фиксация в Журнале),
            ' то после формирования по ныне отобранным УК, писем они появляться
            ' не будут и необходимо провести переинициализацию грида
            If CmbStatusUved.SelectedIndex = 1 Then
                ' With filter 1 the clients just processed would no longer match, so the selection
                ' is run again to rebuild the grid. This also happens when the user answered No.
                btnSelect_Click(sender, System.EventArgs.Empty)
            End If
        End If

        ' The saves run in order and each failure ends the handler, so a failed FIO write also
        ' skips the position, phone and format writes.
        strErrorMessageFile = "Ошибка записи информации в файл " + vbNewLine + gBCCASSETFileName
        Try
            INIFILES.SetPrivateIni(gAppName, "Letters_FIO", TxtFIO.Text, gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(strErrorMessageFile + vbNewLine + ex.ToString, _
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        Try
            INIFILES.SetPrivateIni(gAppName, "Letters_DOL", TxtDOLGNOST.Text, gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(strErrorMessageFile + vbNewLine + ex.ToString, _
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        Try
            INIFILES.SetPrivateIni(gAppName, "Letters_TELEFON", txtTELEFON.Text, gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(strErrorMessageFile + vbNewLine + ex.ToString, _
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        'Правка 11 по письму 275 при формировании писем формировать в формате *.doc
        Try
            ' Saves "doc" or "pdf", the two values that Load reads back; a failure here only shows
            ' a message because it is the last step.
            INIFILES.SetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_ALL_ENDPS", IIf(rbtnDOC.Checked, "doc", "pdf"), gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(strErrorMessageFile + vbNewLine + ex.ToString, _
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")                                                                   'p11
        End Try

    End Sub

#Region " Check() "
    '-----------------------------------------------------------------------------------
    ' Процедура	        : Check
    ' Дата/Время	    : 28 июль      2010  14:06
    ' Примечание       : Проверки
    '-----------------------------------------------------------------------------------
    Private Function Check() As Boolean

        ' Returns False at the first failed rule after a message and moving focus to the control
        ' to fix; True only when every rule passes.
        Check = False

        ' At least one action must be chosen; logging alone is refused by the next rule, because a
        ' log entry needs a printed or saved letter.
        If chkboxToPrint.Checked = False And chkboxToFile.Checked = False And chkboxToLog.Checked = False Then
            Beep()
            MsgBox("Не указаны действия выполняемые при формировании писем.", _
                    MsgBoxStyle.Exclamation, Text)
            chkboxToPrint.Focus()
            Exit Function
        End If
        If chkboxToPrint.Checked = False And chkboxToFile.Checked = False And chkboxToLog.Checked = True Then
            Beep()
            MsgBox("Фиксация факта формирования писем имеет смысл," + vbNewLine + _
                   "только при выборе хотя бы ещё одного действия:" + vbNewLine + _
                   " - Печать на принтер ;" + vbNewLine + _
                   " - Запись в файлы (формат Word)", _
                    MsgBoxStyle.Exclamation, Text)
            chkboxToPrint.Focus()
            Exit Function
        End If
        If TxtDATE_MAKE.Text.Trim.Length = 0 Then  'p37
            Beep()
            MsgBox("Заполните Дату формирования писем.", _
                    MsgBoxStyle.Exclamation, Text)
            TxtDATE_MAKE.Focus()
            Exit Function
        End If
        ' Both sides go through FormatDateForEqual before the comparison, so the letter date may
        ' equal gBaseDate but not be later than it.
        If FormatDateForEqual(TxtDATE_MAKE.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then  'p37
            Beep()
            MsgBox("Дата формирования писем не должна превышать текущую дату.", _
                    MsgBoxStyle.Exclamation, Text)
            TxtDATE_MAKE.Focus()
            Exit Function
        End If
        ' A letter folder is required only when writing to files is checked; the template folder
        ' below is required in every case.
        If chkboxToFile.Checked = True AndAlso TxtFilePath.Text.Trim.Length = 0 Then  'gPathLetters
            Beep()
            MsgBox("Не указан каталог для писем.", _
                    MsgBoxStyle.Exclamation, Text)
            BtnFolderBrowser.Focus()
            Exit Function
        End If
        If TxtTemplatePath.Text.Trim.Length = 0 Then  'gPathTemplate
            Beep()
            MsgBox("Не указан каталог с шаблонами писем.", _
                    MsgBoxStyle.Exclamation, Text)
            BtnFolderTemplateBrowser.Focus()
            Exit Function
        End If
        ' Requires at least one chosen grid row, which is also the count used in btnMake_Click's
        ' question.
        If GridDoc.ChosenRows.Count = 0 Then
            Beep()
            MsgBox("В списке не выбран ни один Клиент Банка.", _
                   MsgBoxStyle.Exclamation, Text)
            GridDoc.Focus()
            Exit Function
        End If

        Return True
    End Function
#End Region ' Check()

#Region " CheckUslOtbora() "
    '-----------------------------------------------------------------------------------
    ' Процедура	        : CheckUslOtbora
    ' Дата/Время	    : 05 август    2010  18:01
    '-----------------------------------------------------------------------------------
    Private Function CheckUslOtbora() As Boolean
        ' *****проверка корректности дат

        If txtD_END_BEG.Text.Trim.Length <> 0 And txtD_END_END_PO.Text.Trim.Length <> 0 Then
            ' Checks the date range only when both ends are filled; a start later than the end is
            ' rejected with focus on the start date, and an open-ended range passes.
            If FormatDateForEqual(txtD_END_BEG.Text) > FormatDateForEqual(txtD_END_END_PO.Text) Then
                Message.Warning("Неверный диапазон дат.", Me.Text)
                txtD_END_BEG.Focus()
                Return False
            End If
        End If

        ' One or both dates empty, or a correctly ordered range, is accepted.
        Return True
    End Function
#End Region ' CheckUslOtbora()

    ''' <summary>
    ''' Closes the form without saving the signer fields; they are written only by btnMake_Click.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class

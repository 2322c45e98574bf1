' Builds end-of-contract notification letters from a grid of chosen UKs. On load the form restores
' the signer name, position, phone and output format from the settings file, then fills the
' contract and status combos and sets the grid's colour legend. ReadFromIniRekvResident reloads
' the resident-category filters and refreshes the resident combo. btnMake_Click validates through
' Check, asks for confirmation, runs MakeUVED_ENDPS between disabling and re-enabling the form,
' then writes the signer fields back to the settings file. WriteToLog records one generated letter
' through a stored procedure and returns its result code, and CheckUslOtbora validates the
' end-date range.
Imports BCCAS.Messages
Imports BCCAS.Console
Imports BCCAS.Data
Imports BCCAS.Common
Imports BCCAS.ReportManager
Imports BCCAS.ResStrings
Imports BCCAS.Legend

Partial Public Class FrmUVED_ENDPS
    Inherits System.Windows.Forms.Form
    'Создание уведомлений - Уведомления об окончании договора ПС

    Private Sub FrmUVED_ENDPS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' sBuf is reused for every settings read and reset to empty before each one, so an absent
        ' key leaves its control with the designer value.
        Dim sBuf As String = ""

        ' This only warns; loading continues even when the temp path is blank.
        If gPathTemp.Trim.Length = 0 Then
            Beep()
            MsgBox("Неверный путь к каталогу для временных файлов." & vbCrLf & vbCrLf & _
                   "Зайдите в пункт главного меню" & vbCrLf & _
                   "Файл -> Настройка - > Рабочие каталоги" & vbCrLf & _
                   "и укажите каталог для временных файлов" & vbCrLf & _
                   "(раздел ""3. Прочие каталоги для хранения и обработки информации"")." & vbCrLf, MsgBoxStyle.Information, Me.Text)
        End If

        '6. Восстановим былые настройки
        'Восстановим былые ФИО
        Dim err_msg As String
        sBuf = ""
        Try
            ' A read failure aborts the whole Load, so the remaining settings, combos and grid
            ' setup are skipped and the form opens only partly filled.
            sBuf = GetPrivateIni(gAppName, "Letters_FIO", gBCCASSETFileName)
        Catch ex As Exception
            err_msg = "Ошибка чтения информации из файла " & vbCrLf & gBCCASSETFileName & vbCrLf & _
                ex.ToString
            Beep()
            MsgBox(err_msg, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        ' A blank or whitespace-only stored value keeps the existing TxtFIO text.
        If sBuf.Trim.Length > 0 Then
            TxtFIO.Text = sBuf.Trim
        End If

        'Восстановим былую Должность
        sBuf = ""
        Try
            sBuf = GetPrivateIni(gAppName, "Letters_DOL", gBCCASSETFileName)
        Catch ex As Exception
            err_msg = "Ошибка чтения информации из файла " & vbCrLf & gBCCASSETFileName & vbCrLf & _
                ex.ToString
            Beep()
            MsgBox(err_msg, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If sBuf.Trim.Length > 0 Then
            TxtDOLGNOST.Text = sBuf.Trim
        End If

        'Восстановим былой ТЕЛЕФОН
        sBuf = ""
        Try
            sBuf = GetPrivateIni(gAppName, "Letters_TELEFON", gBCCASSETFileName)
        Catch ex As Exception
            err_msg = "Ошибка чтения информации из файла " & vbCrLf & gBCCASSETFileName & vbCrLf & _
                ex.ToString
            Beep()
            MsgBox(err_msg, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If sBuf.Trim.Length > 0 Then
            txtTELEFON.Text = sBuf.Trim
        End If

        '7. Восстановим былые параметры (дата формирования, каталог для сохранения)
        TxtDATE_MAKE.Text = Format(gBaseDate, "dd.MM.yyyy")
        Call FormatInputDate(TxtDATE_MAKE, True)
        TxtFilePath.Text = gPathLetters
        TxtTemplatePath.Text = gPathTemplate

        'Вернем былой формат для сохранения (Word, PDF)
        sBuf = ""
        Try
            sBuf = GetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_ENDPS", gBCCASSETFileName)
        Catch ex As Exception
            err_msg = "Ошибка чтения информации из файла " & vbCrLf & gBCCASSETFileName & vbCrLf & _
                ex.ToString
            Beep()
            MsgBox(err_msg, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If sBuf.Trim.Length > 0 Then
            ' Only the exact trimmed value "doc" selects Word; any other non-empty value selects
            ' PDF, and an empty value leaves both radio buttons as designed. These are the two
            ' strings btnMake_Click writes back.
            If sBuf.Trim = "doc" Then
                rbtnDOC.Checked = True
            Else
                rbtnPDF.Checked = True
            End If
        End If


        'ПРОПУСТИТЬ ВСЕХ РЕЗИДЕНТОВ, ПОТОМ......
        Call ReadFromIniRekvResident()

        cmbKodContract.Items.Clear()
        ' "< все >" is added before Vid_KontrRead so that it stays at index 0, ahead of the
        ' entries the read appends.
        cmbKodContract.Items.Add("< все >")
        ' Everything below runs only when Vid_KontrRead returns 0; otherwise the status combo,
        ' buttons and grid are left as designed.
        If Vid_KontrRead(cmbKodContract, 0) = 0 Then
            cmbKodContract.SelectedIndex = 0

            CmbStatusUved.Items.Clear()
            CmbStatusUved.Items.Add("")
            CmbStatusUved.Items.Add("УК, по которым письма не формировались (нет фиксации в Журнале)")
            CmbStatusUved.Items.Add("УК, по которым письма уже формировались (есть фиксация в Журнале)")
            ' Index 1 is the "not yet formed" option, so by default the grid lists only UKs
            ' without a log entry. btnMake_Click re-runs the selection only for this index, which
            ' drops newly logged rows from the list.
            CmbStatusUved.SelectedIndex = 1


            Me.btnPreview.Enabled = False
            Me.btnMake.Enabled = False
            Me.LbNAMER.Visible = True
            Me.ProgressBar1.Visible = False

            ' The end of the range defaults to today, while the calculation date uses gBaseDate;
            ' CheckUslOtbora later requires the start date not to exceed this end date.
            txtD_END_END.Text = Date.Today.ToString("dd.MM.yyyy")
            txtD_CALC.Text = gBaseDate.ToString("dd.MM.yyyy")

            ' Focus, bold labels and the grid setup happen only when ReadTunerFileName returns
            ' True.
            If ReadTunerFileName() Then
                Me.TxtFIO.Focus()
                SetLabelsBold(Me)

                'ЛЕГЕНДА по цветам в гриде
                Dim legendGrid As New Dictionary(Of Drawing.Color, String)
                ' These colours must match GetRowColor below: black for rows whose DATE_MAKE is
                ' DBNull, green otherwise. Dictionary keys must be unique, so each colour can
                ' appear once only.
                legendGrid.Add(Color.Black, "УК, по которым письма не формировались (нет фиксации в Журнале)")
                legendGrid.Add(Color.Green, "УК, по которым письма уже формировались (есть фиксация в Журнале)")

                GridDoc.Legend = legendGrid

                ' Row colour is decided per row index from the DATE_MAKE cell, so any data bound
                ' to the grid needs a DATE_MAKE column.
                GridDoc.GetRowColor = Function(index As Integer) As Color

                                          If Not IsDBNull(GridDoc("DATE_MAKE", index).Value) Then
                                              Return Color.Green
                                          Else
                                              Return Color.Black
                                          End If


                                      End Function

                ' An empty DataTable clears the grid, so no rows show until a selection is run.
                GridDoc.UpdateDataSource(New DataTable)

            End If
        End If
    End Sub


    Private Sub ReadFromIniRekvResident()

        Dim fiRezident As String
        Dim fiNotRezident As String
        Dim FizB As String
        Dim FizF As String
        Dim FizI As String
        Dim FizP As String
        Dim FizU As String
        Dim NameRep As String

        ' The current shared filter values are copied before the settings overwrite them. The
        ' final comparison uses these copies to decide whether the resident list must be reloaded.
        fiRezident = PR_REZ
        fiNotRezident = PR_NOTREZ

        FizB = TYPE_B
        FizF = TYPE_F
        FizI = TYPE_I
        FizP = TYPE_P
        FizU = TYPE_U

        NameRep = NameReport

        Dim sBuf As String = ""

        'Прочитать из SET-файла (c учетом НОМЕРА ДОГОВОРА обслуживания) сохраненные условия отбора
        'если ничего не прочитали, то пропустить
        'Восстановим былые флаги выбора отдельных категорий по Признаку резиденсу
        sBuf = ""
        Try
            ' Read errors are swallowed here and in the reads below. sBuf then stays empty and the
            ' defaults apply.
            sBuf = ReadValueFromSetFileByBank_ID(Me.Name.ToUpper & "_BY_REKV_LIST")
        Catch ex As Exception
        End Try
        If sBuf.Trim.Length > 0 Then
            ' A stored "0" sets NameReport to the upper-cased form name, and any other non-empty
            ' value clears it. An empty read leaves NameReport unchanged.
            If sBuf = "0" Then
                NameReport = Me.Name.ToUpper
            Else
                NameReport = ""
            End If
        End If


        sBuf = ""
        Try
            sBuf = GetPrivateIni(gAppName, Me.Name.ToUpper & "_UVED_PR_REZ_NOTREZ", gBCCASSETFileName)
        Catch ex As Exception
        End Try
        If sBuf.Trim.Length > 0 Then
            ' Only a stored "0" gives "0"; any other value, a missing key or a failed read gives
            ' "1".
            If sBuf = "0" Then
                PR_NOTREZ = "0"
            Else
                PR_NOTREZ = "1"
            End If
        Else
            PR_NOTREZ = "1"
        End If

        sBuf = ""
        Try
            sBuf = GetPrivateIni(gAppName, Me.Name.ToUpper & "_UVED_PR_REZ_REZ", gBCCASSETFileName)
        Catch ex As Exception
        End Try
        If sBuf.Trim.Length > 0 Then
            If sBuf = "0" Then
                PR_REZ = "0"
            Else
                PR_REZ = "1"
            End If
        Else
            PR_REZ = "1"
        End If

        ' The per-type flags are read only when the resident types load with a return of 0;
        ' otherwise the resident combo is not refreshed.
        If TYPES_RESIDENTSReadForDS(DS_TypeResidents) = 0 Then

            'Считаем со шниг состояние галок по каким видам резидентов (физическим и юридическим)
            '                       создавать уведомления и счет-уведомления

            Dim i As Integer

            For i = 0 To DS_TypeResidents.Tables(0).Rows.Count - 1
                sBuf = ""
                Dim fi_type As String = ""

                Try
                    ' The key joins the upper-cased form name with the row's TYPE value. For
                    ' example, type "F" on this form gives FRMUVED_ENDPS_UVED_TYPE_F.
                    sBuf = GetPrivateIni(gAppName, Me.Name.ToUpper & "_UVED_TYPE_" & DS_TypeResidents.Tables(0).Rows(i)("TYPE"), gBCCASSETFileName)
                Catch ex As Exception
                End Try
                If sBuf.Trim.Length > 0 Then
                    If sBuf = "0" Then
                        fi_type = "0"
                    Else
                        fi_type = "1"
                    End If
                Else
                    fi_type = "1"
                End If

                ' Only the codes B, F, I, P and U map to fields. Any other code shows one message
                ' for its row, and its flag is dropped.
                Select Case (DS_TypeResidents.Tables(0).Rows(i)("TYPE").ToString())

                    Case "B"
                        TYPE_B = fi_type

                    Case "F"
                        TYPE_F = fi_type

                    Case "I"
                        TYPE_I = fi_type

                    Case "P"
                        TYPE_P = fi_type

                    Case "U"
                        TYPE_U = fi_type

                    Case Else
                        MsgBox("Отсутствует код для типа Клиента Банка: " & DS_TypeResidents.Tables(0).Rows(i)("NAME_TYPE"), MsgBoxStyle.Information, Me.Text)

                End Select
            Next i

            ' The list reloads when any flag differs from its copy, and also whenever NameReport
            ' is non-empty. So a stored "0" in the _BY_REKV_LIST setting forces a reload on every
            ' call.
            If fiRezident <> PR_REZ Or fiNotRezident <> PR_NOTREZ Or FizB <> TYPE_B Or FizF <> TYPE_F Or FizI <> TYPE_I Or FizP <> TYPE_P Or FizU <> TYPE_U Or NameReport.Trim <> NameRep.Trim() Or NameReport.Trim.Length > 0 Then


                cmbResidents.Items.Clear()
                cmbResidents.Items.Add("< все >")
                DS_Residents.Clear()

                ' The combo is cleared and re-seeded with "< все >" before the read. On a non-zero
                ' return it is emptied completely, including that item.
                If Read_Residents_For_UVED(cmbResidents, DS_Residents, PR_REZ, PR_NOTREZ, TYPE_B, TYPE_F, TYPE_I, TYPE_P, TYPE_U, NameReport) = 0 Then

                    cmbResidents.SelectedIndex = 0

                Else
                    cmbResidents.Items.Clear()
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Logs that a letter was formed for the grid row at intRowIndex. It sends the resident, PS,
    ''' user, print and file flags and the file name to UVED_ENDPS_LOG_INSERT, and returns the
    ''' procedure's RC, or 10 on an exception. intRowIndex is not changed here.
    ''' </summary>
    Private Function WriteToLog(ByRef intRowIndex As Integer, sFileName As String) As Integer
        WriteToLog = 0

        'Записать проставленный факт формирования письма для Управляющей
        Dim DS_WriteToLog As New System.Data.DataSet
        Dim RC_WriteToLog As Integer = 0
        Dim RESIDENT_ID As String = ""
        Dim PS_ID As String = ""
        Dim dbQuery As String

        WriteToLog = 0
        ' FormattedValue turns the cells into trimmed display strings, and these are what the
        ' procedure receives as IDs.
        RESIDENT_ID = GridDoc.Rows(intRowIndex).Cells("RESIDENT_ID").FormattedValue.ToString.Trim
        PS_ID = GridDoc.Rows(intRowIndex).Cells("PS_ID").FormattedValue.ToString.Trim

        ' @RC is passed as a literal 0 in the EXEC text. The result is taken from the RC column of
        ' the first returned row, so the procedure must return a result set with that column.
        Try
            'выполнить процедуру обработки
            dbQuery = "EXECUTE UVED_ENDPS_LOG_INSERT @BANK_ID = @BANK_ID" & _
                                                  ", @RESIDENT_ID = @RESIDENT_ID" & _
                                                  ", @PS_ID = @PS_ID" & _
                                                  ", @UID = @UID" & _
                                                  ", @PRINT_FLAG = @PRINT_FLAG" & _
                                                  ", @FILE_FLAG = @FILE_FLAG" & _
                                                  ", @FILE_NAME = @FILE_NAME" & _
                                                  ", @RC = 0"

            Dim cmSelect As New SqlClient.SqlDataAdapter(dbQuery, gConString)
            cmSelect.SelectCommand.CommandTimeout = gCommandTimeout
            With cmSelect.SelectCommand.Parameters
                .AddWithValue("@BANK_ID", gBANK_ID)
                .AddWithValue("@RESIDENT_ID", RESIDENT_ID)
                .AddWithValue("@PS_ID", PS_ID)
                .AddWithValue("@UID", BCCAS.Current.User.UID)
                ' IIf returns Object, so CObj(1) and DBNull.Value both fit; an unchecked box sends
                ' SQL NULL rather than 0.
                .AddWithValue("@PRINT_FLAG", IIf(chkboxToPrint.Checked, CObj(1), DBNull.Value))
                .AddWithValue("@FILE_FLAG", IIf(chkboxToFile.Checked, CObj(1), DBNull.Value))
                .AddWithValue("@FILE_NAME", sFileName.Trim)
            End With
            cmSelect.Fill(DS_WriteToLog)

            RC_WriteToLog = DS_WriteToLog.Tables(0).Rows(0).Item("RC")

            WriteToLog = RC_WriteToLog

            ' Only RC 10 shows a message here. Other non-zero codes are returned without a
            ' message, for the caller to act on.
            If Not RC_WriteToLog = 0 Then
                If RC_WriteToLog = 10 Then MsgError("Ошибка при записи в Журнал факта формирования письма.", Me.Text)
            End If

        Catch ex As Exception
            ' An exception also yields 10, the same value as the procedure's error code, so
            ' callers see one failure value.
            WriteToLog = 10
            MsgError("Ошибка при записи в Журнал факта формирования письма." & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
            Exit Function
        Finally
            gConString.Close()
        End Try


    End Function

    ''' <summary>
    ''' The settings are saved after the Check block whether or not Check passed or the user
    ''' confirmed, so the signer fields persist even when no letters were made.
    ''' </summary>
    Private Sub btnMake_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMake.Click

        ' These are the three Russian plural forms. GetCorrectDeclension picks one by count, e.g.
        ' 1 письмо, 3 письма, 5 писем.
        Dim DeclensionOfPis As String() = New String() {"письмо", "письма", "писем"}


        Dim ErrMessage As String

        If Check() Then
            If BCCAS.Message.Question("Вы действительно хотите cформировать " & GridDoc.ChosenRows.Count.ToString() & " " & GetCorrectDeclension(GridDoc.ChosenRows.Count, DeclensionOfPis) & "?", Me.Text, True) = DialogResult.Yes Then
                SetFormDisabled()
                MakeUVED_ENDPS()
                SetFormEnabled()
            End If

            ' This sits outside the confirmation, so the list refreshes for status index 1 even
            ' when the user answers No.
            If CmbStatusUved.SelectedIndex = 1 Then
                btnSelect_Click(sender, EventArgs.Empty)
            End If


        End If

        ErrMessage = "Ошибка записи информации в файл " & vbCrLf & gBCCASSETFileName

        'Сохраним настройки в параметры в файле BCCAS.set
        Try
            ' Each write failure stops the remaining writes, so the later settings keep their old
            ' stored values.
            SetPrivateIni(gAppName, "Letters_FIO", TxtFIO.Text, gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(ErrMessage & vbCrLf & _
                   ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        Try
            SetPrivateIni(gAppName, "Letters_DOL", TxtDOLGNOST.Text, gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(ErrMessage & vbCrLf & _
                   ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        Try
            SetPrivateIni(gAppName, "Letters_TELEFON", txtTELEFON.Text, gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(ErrMessage & vbCrLf & _
                   ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        Try
            ' This writes "doc" or "pdf", the values Load reads back to set the format radio
            ' buttons.
            SetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_ENDPS", IIf(rbtnDOC.Checked, "doc", "pdf"), gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(ErrMessage & vbCrLf & _
                   ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

    End Sub


    ''' <summary>
    ''' Checks run in order: action checkboxes, make date, letter folder (only when writing files),
    ''' template folder, then at least one chosen row. The first failure beeps, warns, focuses its
    ''' control and returns False.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        If chkboxToPrint.Checked = False And chkboxToFile.Checked = False And chkboxToLog.Checked = False Then
            Beep()
            MsgBox("Не указаны действия выполняемые при формировании писем.", MsgBoxStyle.Exclamation, Me.Text)
            chkboxToPrint.Focus()
            Exit Function
        ElseIf chkboxToPrint.Checked = False And chkboxToFile.Checked = False And chkboxToLog.Checked = True Then
            Beep()
            MsgBox("Фиксация факта формирования писем имеет смысл," & vbCrLf & _
                   "только при выборе хотя бы ещё одного действия:" & vbCrLf & _
                   " - Печать на принтер ;" & vbCrLf & _
                   " - Запись в файлы (формат Word)", MsgBoxStyle.Exclamation, Me.Text)
            chkboxToPrint.Focus()
            Exit Function
        End If

        If TxtDATE_MAKE.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Заполните Дату формирования писем.", MsgBoxStyle.Exclamation, Me.Text)
            TxtDATE_MAKE.Focus()
            Exit Function
        ElseIf FormatDateForEqual(TxtDATE_MAKE.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата формирования писем не должна превышать текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
            TxtDATE_MAKE.Focus()
            Exit Function
        End If

        '7.05.2012-------------------------
        If chkboxToFile.Checked = True Then
            If TxtFilePath.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не указан каталог для писем.", MsgBoxStyle.Exclamation, Me.Text)
                BtnFolderBrowser.Focus()
                Exit Function
            End If
        End If

        ' The template folder is required whichever actions are chosen.
        If TxtTemplatePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указан каталог с шаблонами писем.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderTemplateBrowser.Focus()
            Exit Function
        End If

        If GridDoc.ChosenRows.Count = 0 Then
            Beep()
            MsgBox("В списке не выбран ни один УК.", MsgBoxStyle.Exclamation, Me.Text)
            GridDoc.Focus()
            Exit Function
        End If

        Check = True
    End Function

    ''' <summary>
    ''' Only the end-date range is checked, and only when both ends are filled; an empty end skips
    ''' the check and returns True.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean

        CheckUslOtbora = False

        'проверки:
        'Диапазон дат корректен, второе не должно быть меньше первого
        If txtD_END_BEG.Text.Trim.Length > 0 And txtD_END_END.Text.Trim.Length > 0 Then
            If FormatDateForEqual(txtD_END_BEG.Text) > FormatDateForEqual(txtD_END_END.Text) Then
                BCCAS.Message.Warning("Неверный диапазон дат.", Me.Text)
                txtD_END_BEG.Focus()
                Exit Function
            End If
        End If

        CheckUslOtbora = True
    End Function


    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class

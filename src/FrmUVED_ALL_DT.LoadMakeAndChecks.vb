' Code-behind for a form that builds notifications for customs declarations (ДТ) of bank clients.
' Load restores the signer's name, position and phone, the output file type and the resident
' filters from the settings INI file, then prepares the status list and the grid. btnMake_Click
' validates the input with Check, asks for confirmation and runs MakeUVED_DT between
' SetFormDisabled and SetFormEnabled. WriteToLog records each row of DT_DT in the server-side
' journal through a stored procedure. The form's flag fields (PR_REZ, PR_NOTREZ, TYPE_x,
' NameReport) are shared between ReadFromIniRekvResident and the resident list it loads.
Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports BCCAS
Partial Public Class FrmUVED_ALL_DT
    Inherits System.Windows.Forms.Form

    Private Sub FrmUVED_ALL_DT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Value As String
        Value = ""
        ' An empty temp path only triggers a warning; loading carries on.
        If Common.gPathTemp.Trim.Length = 0 Then
            Beep()
            MsgBox("Неверный путь к каталогу для временных файлов." + vbNewLine + vbNewLine + "Зайдите в пункт главного меню" + vbNewLine + "Файл -> Настройка - > Рабочие каталоги" + vbNewLine + "и укажите каталог для временных файлов" + vbNewLine + "(раздел ""3. Прочие каталоги для хранения и обработки информации"")." + vbNewLine, MsgBoxStyle.Information, Me.Text)
        End If

        ''''''''''''' ФИО лица/ответственных
        Value = ""
        ' Any failure to read one of the INI keys ends Load at once, so the rest of the setup
        ' below (date, paths, combos, grid) is skipped.
        Try
            Value = GetPrivateIni(gAppName, "Letters_FIO", Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbCrLf & Common.gBCCASSETFileName & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        ' Blank or missing values leave the designer text in the box untouched.
        If Value.Trim.Length > 0 Then
            TxtFIO.Text = Value.Trim
        End If
        ''''''''''''' Должность лица/ответственных
        Value = ""
        Try
            Value = GetPrivateIni(gAppName, "Letters_DOL", Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbCrLf & Common.gBCCASSETFileName & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If Value.Trim.Length > 0 Then
            TxtDOLGNOST.Text = Value.Trim
        End If
        ''''''''''''' Телефон лица/ответственных
        Value = ""
        Try
            Value = GetPrivateIni(gAppName, "Letters_TELEFON", Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbCrLf & Common.gBCCASSETFileName & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If Value.Trim.Length > 0 Then
            txtTELEFON.Text = Value.Trim
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        TxtDATE_MAKE.Text = Format(gBaseDate, "dd.MM.yyyy")

        ' Applies the shared date input formatting to the box after the base date has been written
        ' into it.
        Common.FormatInputDate(TxtDATE_MAKE, True)

        TxtFilePath.Text = Common.gPathLetters

        TxtTemplatePath.Text = Common.gPathTemplate
        ''''''''''''''''''''''''''''''''''''''''''''''''''

        Value = ""
        Try
            Value = GetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_ALL_DT", Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbCrLf & Common.gBCCASSETFileName & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        ' The value "doc" selects Word output and any other non-empty value selects PDF; an empty
        ' value keeps the designer's default radio button.
        If Value.Trim.Length > 0 Then
            If Value.Trim = "doc" Then
                rbtnDOC.Checked = True
            Else
                rbtnPDF.Checked = True
            End If
        End If

        ReadFromIniRekvResident()

        CmbStatusUved.Items.Clear()
        CmbStatusUved.Items.Add("")
        CmbStatusUved.Items.Add("ДТ, по которым уведомления не формировались (нет фиксации в Журнале)")
        CmbStatusUved.Items.Add("ДТ, по которым уведомления уже формировались (есть фиксация в Журнале)")
        ' Index 1 makes the default filter the declarations with no journal entry; index 0 is the
        ' blank option.
        CmbStatusUved.SelectedIndex = 1

        ' Preview and Make stay disabled until a selection fills the grid.
        btnPreview.Enabled = False
        btnMake.Enabled = False

        LbNAMER.Visible = True
        ProgressBar1.Visible = False

        ' The grid's legend and row colouring are set up only when ReadTunerFileName returns True.
        If ReadTunerFileName() Then
            '----------------------
            TxtFIO.Focus()
            Common.SetLabelsBold(Me)
            '----------------------

            Dim legend As New Dictionary(Of Color, String)
            legend.Add(Color.Black, "Клиенты, для которых уведомления не формировались (нет фиксации в Журнале)")
            legend.Add(Color.Green, "Клиенты, для которых уведомления уже формировались (есть фиксация в Журнале)")
            GridDoc.Legend = legend
            ' The colour is computed from each row's DATE_MAKE cell: a non-null value means the
            ' notification is already in the journal (green), DBNull means it is not (black).
            GridDoc.GetRowColor = New BCCAS.Data.GridView.DefineRowColor(Function(index As Integer)
                                                                             Dim rowColor As Color
                                                                             If Not IsDBNull(GridDoc("DATE_MAKE", index).Value) Then
                                                                                 rowColor = Color.Green
                                                                             Else
                                                                                 rowColor = Color.Black
                                                                             End If
                                                                             Return rowColor
                                                                         End Function)
            ' Binds an empty table so the grid shows its columns and legend before any data is
            ' selected.
            GridDoc.UpdateDataSource(New DataTable)
        End If

        Exit Sub

    End Sub

    ''' <summary>
    ''' Reloads the filter flags from the settings and refills cmbResidents only when the flags have
    ''' changed or a report name is in use.
    ''' </summary>
    Private Sub ReadFromIniRekvResident()

        ' Snapshot of the current flags, compared after the reads to decide whether the resident
        ' list must be rebuilt.
        Dim X, Y As String
        X = PR_REZ
        Y = PR_NOTREZ
        Dim TB, TF, TI, TP, TU As String
        TB = TYPE_B  '-Посетитель (B)
        TF = TYPE_F  '-Получатель_нерезидент (F)
        TI = TYPE_I  '-Бенефициар (I)
        TP = TYPE_P  '-Отправитель_резидент (P)
        TU = TYPE_U  '-Получатель/Плательщик_резидент (U)

        Dim S_Name As String
        S_Name = NameReport

        Dim S_R As String = ""
        Try
            ' A setting of "0" ties the resident list to this form's uppercased name; any other
            ' non-empty value clears NameReport; an empty or failed read leaves it as it was.
            S_R = ReadValueFromSetFileByBank_ID(Me.Name.ToUpper + "_BY_REKV_LIST")
        Catch ex As Exception
        End Try
        If S_R.Trim.Length > 0 Then
            If S_R = "0" Then
                NameReport = Me.Name.ToUpper
            Else
                NameReport = ""
            End If
        End If

        ''''''''''''' PR_NOTREZ (признак формирования реестров по нерезидентам )
        S_R = ""
        ' Read errors are swallowed, so S_R stays empty and the flag falls back to "1".
        Try
            S_R = GetPrivateIni(gAppName, Me.Name.ToUpper + "_UVED_PR_REZ_NOTREZ", Common.gBCCASSETFileName)
        Catch ex As Exception
        End Try

        ' Only the exact text "0" turns the flag off. For example "0" gives "0", while "1", "no"
        ' or a missing key all give "1".
        If S_R.Trim.Length > 0 Then
            If S_R = "0" Then
                PR_NOTREZ = "0"
            Else
                PR_NOTREZ = "1"
            End If
        Else
            PR_NOTREZ = "1"
        End If

        ''''''''''''' PR_REZ (признак формирования реестров по резидентам )
        S_R = ""
        Try
            S_R = GetPrivateIni(gAppName, Me.Name.ToUpper + "_UVED_PR_REZ_REZ", Common.gBCCASSETFileName)
        Catch ex As Exception
        End Try
        If S_R.Trim.Length > 0 Then
            If S_R = "0" Then
                PR_REZ = "0"
            Else
                PR_REZ = "1"
            End If
        Else
            PR_REZ = "1"
        End If

        ' The per-type flags are read only when the type table loads with a zero return code;
        ' otherwise the earlier flags and the resident list stay unchanged.
        If TYPES_RESIDENTSReadForDS(DS_TypeResidents) = 0 Then
            For i = 0 To DS_TypeResidents.Tables(0).Rows.Count - 1
                S_R = ""
                Dim S_Type As String = ""
                Try
                    ' The INI key is built from the form name plus the TYPE code of each row, so
                    ' each client type has its own on/off key.
                    S_R = GetPrivateIni(gAppName, Me.Name.ToUpper + "_UVED_TYPE_" & DS_TypeResidents.Tables(0).Rows(i)("TYPE"), Common.gBCCASSETFileName)
                Catch ex As Exception
                End Try

                ''''''''''''''' TYPE_x (признак формирования реестров по типу Клиента Банка )
                If S_R.Trim.Length > 0 Then
                    If S_R = "0" Then
                        S_Type = "0"
                    Else
                        S_Type = "1"
                    End If
                Else
                    S_Type = "1"
                End If

                Select Case DS_TypeResidents.Tables(0).Rows(i)("TYPE").ToString
                    Case "B"
                        TYPE_B = S_Type
                    Case "F"
                        TYPE_F = S_Type
                    Case "I"
                        TYPE_I = S_Type
                    Case "P"
                        TYPE_P = S_Type
                    Case "U"
                        TYPE_U = S_Type
                    ' A type code with no matching field is reported to the user and its flag is
                    ' dropped.
                    Case Else
                        MsgBox("Отсутствует код для типа Клиента Банка: " & DS_TypeResidents.Tables(0).Rows(i)("NAME_TYPE"), MsgBoxStyle.Information, Me.Text)
                End Select
            Next
            ' Skips the reload when all seven flags and the report name are unchanged and
            ' NameReport is empty. For example, when the flags were all "1" before and no keys
            ' exist, the list is not rebuilt.
            If X = PR_REZ And Y = PR_NOTREZ And TB = TYPE_B And TF = TYPE_F And TI = TYPE_I _
                And TP = TYPE_P And TU = TYPE_U And S_Name.Trim = NameReport.Trim And NameReport.Trim.Length = 0 Then
                Exit Sub
            End If

            cmbResidents.Items.Clear()
            cmbResidents.Items.Add("< все >")

            DS_Residents.Clear()
            ' A non-zero return from the loader is treated as failure and leaves the combo empty;
            ' on success the "< все >" entry at index 0 is selected.
            If Read_Residents_For_UVED(cmbResidents, DS_Residents, PR_REZ, PR_NOTREZ, TYPE_B, TYPE_F, TYPE_I, TYPE_P, TYPE_U, NameReport) <> 0 Then
                cmbResidents.Items.Clear()
            Else
                cmbResidents.SelectedIndex = 0
            End If
        End If

        Exit Sub

    End Sub

    ''' <summary>
    ''' Функция записи в журнал регистрации фактов формирования писем (уведомлений)
    ''' </summary>
    ''' <param name="intRowIndex">Индекс строки в DataGrid-е</param>
    ''' <returns>True если все ОК, иначе False</returns>
    Private Function WriteToLog(ByRef intRowIndex As Integer, sFileName As String) As Boolean
        ' Writes one journal row for every row in DT_DT, not only the row at intRowIndex, all
        ' stamped with the same dtTime.
        Dim cmd As New SqlCommand
        Try
            Dim dtTime As DateTime
            dtTime = New DateTime(DateTime.Now.Ticks)

            With cmd
                .Connection = gConString
                .CommandTimeout = gConnectTimeout
                .CommandType = CommandType.StoredProcedure
                .CommandText = "[dbo].[UVED_ALL_DT_LOG_INSERT]"

                .Connection.Open()

                For i As Integer = 0 To DT_DT.Rows.Count - 1
                    ' The same command is reused for each row, so the parameters are cleared and
                    ' rebuilt on every pass.
                    .Parameters.Clear()

                    .Parameters.Add(New SqlParameter("@BANK_ID", SqlDbType.Int))
                    .Parameters("@BANK_ID").Value = DT_DT.Rows(i)("BANK_ID")

                    .Parameters.Add(New SqlParameter("@RESIDENT_ID", SqlDbType.Int))
                    .Parameters("@RESIDENT_ID").Value = DT_DT.Rows(i)("RESIDENT_ID")

                    .Parameters.Add(New SqlParameter("@GTD_ARJ_FTS_DETAILS_ID", SqlDbType.Int))
                    .Parameters("@GTD_ARJ_FTS_DETAILS_ID").Value = DT_DT.Rows(i)("GTD_ARJ_FTS_DETAILS_ID")

                    .Parameters.Add(New SqlParameter("@DATE_MAKE", SqlDbType.DateTime))
                    .Parameters("@DATE_MAKE").Value = dtTime

                    .Parameters.Add(New SqlParameter("@UID", SqlDbType.Int))
                    .Parameters("@UID").Value = Current.User.UID

                    .Parameters.Add(New SqlParameter("@PRINT_FLAG", SqlDbType.Int))
                    ' Print and file flags are sent as 1 when the box is checked and as NULL
                    ' otherwise, never as 0.
                    .Parameters("@PRINT_FLAG").Value = IIf(chkboxToPrint.Checked, 1, DBNull.Value)

                    .Parameters.Add(New SqlParameter("@FILE_FLAG", SqlDbType.Int))
                    .Parameters("@FILE_FLAG").Value = IIf(chkboxToFile.Checked, 1, DBNull.Value)

                    .Parameters.Add(New SqlParameter("@FILE_NAME", SqlDbType.VarChar, 500))
                    .Parameters("@FILE_NAME").Value = sFileName

                    .Parameters.Add(New SqlParameter("@RC", SqlDbType.Int))
                    .Parameters("@RC").Direction = ParameterDirection.ReturnValue

                    .ExecuteNonQuery()

                    ' A non-zero return value from the procedure stops the loop. Rows inserted
                    ' before the failure are not undone by this method, and the caller gets False.
                    If .Parameters("@RC").Value <> 0 Then
                        Throw New Exception("Ошибка регистрации ДТ Клиента Банка на стороне сервера.")
                    End If
                Next ' Next для цикла For 
            End With ' End With для cmd 
            WriteToLog = True
        Catch ex As Exception
            MsgError("Ошибка при записи в Журнал факта формирования уведомления." & vbNewLine & vbNewLine & ex.Message, Me.Text)
            WriteToLog = False
        Finally
            ' The shared connection is closed whether the inserts succeeded or not.
            gConString.Close()
        End Try
    End Function 'WriteToLog 


    Private Sub btnMake_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMake.Click
        Dim sErrorString As String
        ' Three word forms for "notification" are passed to GetCorrectDeclension so the
        ' confirmation message agrees with the number of chosen rows.
        Dim arrString(2) As String
        arrString(0) = "уведомление"
        arrString(1) = "уведомления"
        arrString(2) = "уведомлений"

        If Check() = True Then
            If Message.Question("Вы действительно хотите cформировать " + GridDoc.ChosenRows.Count.ToString + " " + Common.GetCorrectDeclension(GridDoc.ChosenRows.Count, arrString) + "?", Me.Text, True) = System.Windows.Forms.DialogResult.Yes Then
                SetFormDisabled()
                MakeUVED_DT()
                SetFormEnabled()
            End If
            ' With the "not yet logged" filter active, the grid is reselected so that rows just
            ' journaled drop out. This runs even when the user answered No.
            If CmbStatusUved.SelectedIndex = 1 Then
                btnSelect_Click(sender, EventArgs.Empty)
            End If
        End If

        ' The signer's details and output type are saved after every click, whether or not Check
        ' passed or anything was built.
        sErrorString = "Ошибка записи информации в файл " & vbCrLf & Common.gBCCASSETFileName

        Try
            SetPrivateIni(gAppName, "Letters_FIO", TxtFIO.Text, Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(sErrorString & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        Try
            SetPrivateIni(gAppName, "Letters_DOL", TxtDOLGNOST.Text, Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(sErrorString & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        Try
            SetPrivateIni(gAppName, "Letters_TELEFON", txtTELEFON.Text, Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(sErrorString & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        Try
            ' Unlike the three writes above, a failure here does not end the handler, since it is
            ' the last step anyway.
            SetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_ALL_DT", IIf(rbtnDOC.Checked, "doc", "pdf"), Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(sErrorString & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        End Try

    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first failure, which shows a message,
    ''' moves focus to the offending control and returns False.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False
        If chkboxToPrint.Checked = False And chkboxToFile.Checked = False And chkboxToLog.Checked = False Then
            Beep()
            MsgBox("Не указаны действия выполняемые при формировании уведомлений.", MsgBoxStyle.Exclamation, Me.Text)
            chkboxToPrint.Focus()
            GoTo err
        ElseIf (chkboxToPrint.Checked = False And chkboxToFile.Checked = False) And ( _
             chkboxToLog.Checked = True) Then

            Beep()
            MsgBox("Фиксация факта формирования уведомления имеет смысл," & vbNewLine & "только при выборе хотя бы ещё одного действия:" & vbNewLine _
                   & " - Печать на принтер ;" & vbNewLine _
                   & " - Запись в файлы (формат Word)", _
                   MsgBoxStyle.Exclamation, Me.Text)
            chkboxToPrint.Focus()
            GoTo err
        ElseIf TxtDATE_MAKE.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Заполните Дату формирования уведомлений.", MsgBoxStyle.Exclamation, Me.Text)
            TxtDATE_MAKE.Focus()
            GoTo err
        ElseIf FormatDateForEqual(TxtDATE_MAKE.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата формирования уведомлений не должна превышать текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
            TxtDATE_MAKE.Focus()
            GoTo err
        ElseIf chkboxToFile.Checked = True AndAlso TxtFilePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указан каталог для уведомлений.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowser.Focus()
            GoTo err
        ElseIf TxtTemplatePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указан каталог с шаблонами уведомлений.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderTemplateBrowser.Focus()
            GoTo err
        ElseIf GridDoc.ChosenRows.Count = 0 Then
            Beep()
            MsgBox("В списке не выбран ни один Клиент Банка.", MsgBoxStyle.Exclamation, Me.Text)
            GridDoc.Focus()
            GoTo err
        Else
            Check = True
        End If
err:
        Exit Function
    End Function

    ''' <summary>
    ''' Validates the load-date filter and returns True unless both dates are filled and the start
    ''' is later than the end.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean
        CheckUslOtbora = False
        ' AndAlso keeps FormatDateForEqual from running when either box is empty. For example, a
        ' start of 10.05 and an end of 01.05 fail, but a start with no end passes.
        If txtD_LOAD_BEG.Text.Trim.Length <> 0 And txtD_LOAD_END.Text.Trim.Length <> 0 AndAlso FormatDateForEqual(txtD_LOAD_BEG.Text) > FormatDateForEqual(txtD_LOAD_END.Text) Then
            Beep()
            MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
            txtD_LOAD_BEG.Focus()
            GoTo err
        Else
            CheckUslOtbora = True
        End If
err:
        Exit Function
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closes the form without saving the INI values; they are saved only in btnMake_Click.
        Me.Close()
    End Sub

End Class

' Loads saved signer details and filter settings into the form, checks the user's choices, and
' records generated notices in a server journal. Load reads the INI values into the text boxes and
' calls ReadFromIniRekvResident to rebuild the client list. It then reads the tuner files and sets
' the grid's legend and row colouring. btnMake_Click runs Check, asks for confirmation, and
' disables the form around MakeUVED. It then re-runs the selection and saves the signer fields
' back to the INI file. WriteToLog inserts one journal row per entry of DT_173_19_1_SROK over the
' shared gConString connection, and CheckUslOtbora validates the norm and day-range filter inputs.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports BCCAS.Data
Imports ClosedXML.Excel

Partial Public Class FrmUVED_ALL_173_19_1_SROK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps run in a fixed order: signer fields, date, paths, file type, client list, status
    ''' combo, tuner files, grid. Any INI read failure shows the exception and exits, so every later
    ''' step, including grid setup, is skipped.
    ''' </summary>
    Private Sub FrmUVED_ALL_173_19_1_SROK_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sVal As String
        sVal = ""

        ' An empty temp path only warns; loading continues.
        If gPathTemp.Trim.Length = 0 Then
            Beep()
            MsgBox("Неверный путь к каталогу для временных файлов." & vbCrLf & vbCrLf & _
                   "Зайдите в пункт главного меню" & vbCrLf & _
                   "Файл -> Настройка - > Рабочие каталоги" & vbCrLf & _
                   "и укажите каталог для временных файлов" & vbCrLf & _
                   "(раздел ""3. Прочие каталоги для хранения и обработки информации"")." & vbCrLf, _
                   MsgBoxStyle.Information, Text)
        End If

        sVal = ""
        Try
            ' An empty value leaves the text box with its designer text.
            sVal = INIFILES.GetPrivateIni(gAppName, "Letters_FIO", gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbCrLf & gBCCASSETFileName & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If sVal.Trim.Length > 0 Then
            TxtFIO.Text = sVal.Trim
        End If

        sVal = ""
        Try
            sVal = INIFILES.GetPrivateIni(gAppName, "Letters_DOL", gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbCrLf & gBCCASSETFileName & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If sVal.Trim.Length > 0 Then
            TxtDOLGNOST.Text = sVal.Trim
        End If

        sVal = ""
        Try
            sVal = INIFILES.GetPrivateIni(gAppName, "Letters_TELEFON", gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbCrLf & gBCCASSETFileName & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If sVal.Trim.Length > 0 Then
            txtTELEFON.Text = sVal.Trim
        End If

        ' The date defaults to gBaseDate in dd.MM.yyyy form, then FormatInputDate is applied to
        ' the box.
        TxtDATE_MAKE.Text = Format(gBaseDate, "dd.MM.yyyy") : FormatInputDate(TxtDATE_MAKE, True)

        TxtFilePath.Text = gPathLetters
        TxtTemplatePath.Text = gPathTemplate

        sVal = ""
        Try
            sVal = INIFILES.GetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_ALL_173_19_1_SROK", gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbCrLf & gBCCASSETFileName & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If sVal.Trim.Length > 0 Then
            ' Any non-empty value other than "doc" selects PDF; an empty value keeps the designer
            ' default.
            If sVal.Trim = "doc" Then
                rbtnDOC.Checked = True
            Else
                rbtnPDF.Checked = True
            End If
        End If

        ReadFromIniRekvResident()

        CmbStatusUved.Items.Clear()
        CmbStatusUved.Items.Add("")
        CmbStatusUved.Items.Add("Документы, по которым уведомления не формировались (нет фиксации в Журнале)")
        CmbStatusUved.Items.Add("Документы, по которым уведомления уже формировались (есть фиксация в Журнале)")
        ' Index 1 selects the "not yet logged" documents by default; btnMake_Click refreshes the
        ' list only when this index is 1.
        CmbStatusUved.SelectedIndex = 1

        btnPreview.Enabled = False : btnMake.Enabled = False

        LbNAMER.Visible = True
        ProgressBar1.Visible = False
        ' If any tuner reader returns False, Load stops before focus, bold labels and grid setup.
        If Not (ReadTunerFileName()) Then
            Exit Sub
        End If
        If Not (ReadTunerFileName_VBK()) Then
            Exit Sub
        End If
        If Not (ReadTunerFileName_DETAILS()) Then
            Exit Sub
        End If

        TxtFIO.Focus()
        'делаем обязательные поля у Label жирным 
        SetLabelsBold(Me)

        Dim legend As New Dictionary(Of Color, String)
        legend.Add(System.Drawing.Color.Black, "Клиенты, для которых уведомления не формировались (нет фиксации в Журнале)")
        legend.Add(System.Drawing.Color.Green, "Клиенты, для которых уведомления уже формировались (есть фиксация в Журнале)")
        GridDoc.Legend = legend
        ' A row whose DATE_MAKE cell is not DBNull already has a journal entry and is drawn green,
        ' matching the legend. The bound table must therefore contain a DATE_MAKE column.
        GridDoc.GetRowColor = Function(index)
                                  If Not IsDBNull(GridDoc.Rows.Item(index).Cells("DATE_MAKE").Value) Then
                                      Return System.Drawing.Color.Green
                                  Else
                                      Return System.Drawing.Color.Black
                                  End If
                              End Function
        ' Binding an empty table gives the grid its columns-free initial state until a selection
        ' is run.
        GridDoc.UpdateDataSource(New DataTable)
    End Sub

    ''' <summary>
    ''' Reads the residency, client-type and report-name settings into the form fields. It then
    ''' reloads cmbResidents only when a setting changed or NameReport is non-empty. The *_past
    ''' copies snapshot the field values from before this call for that comparison.
    ''' </summary>
    Private Sub ReadFromIniRekvResident()
        Dim sVal As String
        Dim PR_REZ_past As String
        Dim PR_NOTREZ_past As String
        Dim TYPE_B_past As String
        Dim TYPE_F_past As String
        Dim TYPE_I_past As String
        Dim TYPE_P_past As String
        Dim TYPE_U_past As String
        Dim NameReport_past As String

        PR_REZ_past = PR_REZ
        PR_NOTREZ_past = PR_NOTREZ
        TYPE_B_past = TYPE_B
        TYPE_F_past = TYPE_F
        TYPE_I_past = TYPE_I
        TYPE_P_past = TYPE_P
        TYPE_U_past = TYPE_U
        NameReport_past = NameReport

        sVal = ""
        Try
            ' A read failure is swallowed, so sVal stays empty and NameReport keeps its previous
            ' value. "0" selects the upper-cased form name; any other non-empty value clears it.
            sVal = ReadValueFromSetFileByBank_ID(Me.Name.ToUpper & "_BY_REKV_LIST")
        Catch ex As Exception

        End Try
        If sVal.Trim.Length > 0 Then
            If sVal = "0" Then
                NameReport = Me.Name.ToUpper
            Else
                NameReport = ""
            End If
        End If

        'Читаем PR_NOTREZ
        sVal = ""
        Try
            ' Flag rule used for every filter key: "0" gives "0", while any other non-empty value
            ' or a missing key gives "1". For example, "yes", "2" or a blank entry all include the
            ' category.
            sVal = INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper & "_UVED_PR_REZ_NOTREZ", gBCCASSETFileName)
        Catch ex As Exception
        End Try
        If sVal.Trim.Length > 0 Then
            If sVal = "0" Then
                PR_NOTREZ = "0"
            Else
                PR_NOTREZ = "1"
            End If
        Else
            PR_NOTREZ = "1"
        End If

        'Читаем PR_REZ
        sVal = ""
        Try
            sVal = INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper & "_UVED_PR_REZ_REZ", gBCCASSETFileName)
        Catch ex As Exception
        End Try
        If sVal.Trim.Length > 0 Then
            If sVal = "0" Then
                PR_REZ = "0"
            Else
                PR_REZ = "1"
            End If
        Else
            PR_REZ = "1"
        End If

        'читаем коды типов клиентов
        If TYPES_RESIDENTSReadForDS(DS_TypeResidents) <> 0 Then
            Exit Sub
        End If
        For i As Integer = 0 To DS_TypeResidents.Tables(0).Rows.Count - 1
            sVal = ""
            Dim CodeResidents As String = ""
            Try
                ' The key is built from the upper-cased form name, "_UVED_TYPE_" and the row's
                ' TYPE code; for TYPE "F" it ends in "_UVED_TYPE_F".
                sVal = INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper & "_UVED_TYPE_" & DS_TypeResidents.Tables(0).Rows(i).Item("TYPE"), gBCCASSETFileName)
            Catch ex As Exception
            End Try
            If sVal.Trim.Length > 0 Then
                If sVal = "0" Then
                    CodeResidents = "0"
                Else
                    CodeResidents = "1"
                End If
            Else
                CodeResidents = "1"
            End If
            Select Case DS_TypeResidents.Tables(0).Rows(i).Item("TYPE").ToString
                Case "B"
                    TYPE_B = CodeResidents
                Case "F"
                    TYPE_F = CodeResidents
                Case "I"
                    TYPE_I = CodeResidents
                Case "P"
                    TYPE_P = CodeResidents
                Case "U"
                    TYPE_U = CodeResidents
                ' An unrecognised type code only triggers a message; its flag is not stored
                ' anywhere.
                Case Else
                    MsgBox("Отсутствует код для типа Клиента Банка: " & DS_TypeResidents.Tables(0).Rows(i).Item("NAME_TYPE"), MsgBoxStyle.Information, Me.Text)
            End Select
        Next
        ' A non-empty NameReport forces a reload on every call, even when nothing changed.
        If PR_REZ_past <> PR_REZ _
           Or PR_NOTREZ_past <> PR_NOTREZ _
              Or TYPE_B_past <> TYPE_B _
              Or TYPE_F_past <> TYPE_F _
              Or TYPE_I_past <> TYPE_I _
              Or TYPE_P_past <> TYPE_P _
              Or TYPE_U_past <> TYPE_U _
              Or NameReport.Trim <> NameReport_past.Trim _
              Or NameReport.Trim.Length > 0 Then

            cmbResidents.Items.Clear()
            ' Item 0 is the "all" entry, which is selected once loading succeeds.
            cmbResidents.Items.Add("< все >")
            DS_Residents.Clear()
            If Read_Residents_For_UVED(cmbResidents, _
                                       DS_Residents, _
                                       PR_REZ, _
                                       PR_NOTREZ, _
                                       TYPE_B, _
                                       TYPE_F, _
                                       TYPE_I, _
                                       TYPE_P, _
                                       TYPE_U, _
                                       NameReport) <> 0 Then
                ' On a load error the combo is left completely empty, without the "all" item and
                ' without a selection.
                cmbResidents.Items.Clear()
                Exit Sub
            End If
            cmbResidents.SelectedIndex = 0
        End If
    End Sub


    ''' <summary>
    ''' Calls the insert procedure once per row of DT_173_19_1_SROK on one open connection. A
    ''' non-zero return code throws and stops the loop. Rows already inserted stay in place, since
    ''' the shown code opens no transaction. Returns True only when every row succeeded.
    ''' </summary>
    Private Function WriteToLog(ByRef intRowIndex As Integer, _
                                ByVal sFileName As String) As Boolean
        Dim sqlComm As New SqlCommand

        WriteToLog = False
        Try
            ' Taken once before the loop, so all rows of one run share the same DATE_MAKE.
            Dim dateCurr As New DateTime(DateTime.Now.Ticks)

            sqlComm.Connection = gConString
            sqlComm.CommandTimeout = gConnectTimeout
            sqlComm.CommandType = CommandType.StoredProcedure
            sqlComm.CommandText = "[dbo].[UVED_ALL_173_19_1_SROK_LOG_INSERT]"
            sqlComm.Connection.Open()

            For i As Integer = 0 To DT_173_19_1_SROK.Rows.Count - 1
                ' The same command object is reused for every row, so the previous row's
                ' parameters are removed first.
                sqlComm.Parameters.Clear()
                sqlComm.Parameters.Add(New SqlParameter("@BANK_ID", SqlDbType.Int))
                sqlComm.Parameters("@BANK_ID").Value = DT_173_19_1_SROK.Rows(i).Item("BANK_ID")
                sqlComm.Parameters.Add(New SqlParameter("@RESIDENT_ID", SqlDbType.Int))
                sqlComm.Parameters("@RESIDENT_ID").Value = DT_173_19_1_SROK.Rows(i).Item("RESIDENT_ID")
                sqlComm.Parameters.Add(New SqlParameter("@PS_ID", SqlDbType.Int))
                sqlComm.Parameters("@PS_ID").Value = DT_173_19_1_SROK.Rows(i).Item("PS_ID")
                sqlComm.Parameters.Add(New SqlParameter("@NPP", SqlDbType.Int))
                ' NPP is the zero-based row position; for three rows it takes the values 0, 1 and
                ' 2.
                sqlComm.Parameters("@NPP").Value = i
                sqlComm.Parameters.Add(New SqlParameter("@DATE_MAKE", SqlDbType.DateTime))
                sqlComm.Parameters("@DATE_MAKE").Value = dateCurr
                sqlComm.Parameters.Add(New SqlParameter("@UID", SqlDbType.Int))
                sqlComm.Parameters("@UID").Value = BCCAS.Current.User.UID
                sqlComm.Parameters.Add(New SqlParameter("@PRINT_FLAG", SqlDbType.Int))
                ' Flags are sent as 1 when checked and as SQL NULL otherwise, never as 0.
                sqlComm.Parameters("@PRINT_FLAG").Value = IIf(chkboxToPrint.Checked, 1, DBNull.Value)
                sqlComm.Parameters.Add(New SqlParameter("@FILE_FLAG", SqlDbType.Int))
                sqlComm.Parameters("@FILE_FLAG").Value = IIf(chkboxToFile.Checked, 1, DBNull.Value)
                sqlComm.Parameters.Add(New SqlParameter("@FILE_NAME", SqlDbType.VarChar, 500))
                sqlComm.Parameters("@FILE_NAME").Value = sFileName
                sqlComm.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int))
                ' The procedure's return value lands in @RC and is checked after each execution.
                sqlComm.Parameters("@RC").Direction = ParameterDirection.ReturnValue
                sqlComm.ExecuteNonQuery()
                If sqlComm.Parameters("@RC").Value <> 0 Then
                    Throw New Exception("Ошибка регистрации уведомления на стороне сервера.")
                End If
            Next

            WriteToLog = True
        Catch e As Exception
            MsgError("Ошибка при записи в Журнал факта формирования уведомления." & vbCrLf & vbCrLf & e.Message.ToString, Text)
            WriteToLog = False
        Finally
            ' Closes the shared global connection on both the success and the error paths.
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' The INI writes after the generation block run even when Check fails or the user answers No.
    ''' </summary>
    Private Sub btnMake_Click(sender As Object, e As EventArgs) Handles btnMake.Click
        Dim sChetStr() As String = {"уведомление", "уведомления", "уведомлений"}
        Dim sVal As String

        ' The counters are reset before each run so that MakeUVED starts from zero.
        iCountVBK = 0
        iCountDetails = 0

        If Check() Then
            ' The count and one of the three word forms are built from the number of chosen grid
            ' rows.
            If BCCAS.Message.Question("Вы действительно хотите cформировать " _
                                & GridDoc.ChosenRows.Count.ToString & " " _
                                & GetCorrectDeclension(GridDoc.ChosenRows.Count.ToString(), sChetStr) _
                                & "?", _
                                Me.Text, True) = Windows.Forms.DialogResult.Yes Then

                ' The form is disabled while MakeUVED runs and re-enabled afterwards.
                SetFormDisabled()
                MakeUVED()
                SetFormEnabled()
            End If

            ' Re-runs the selection whenever the "not logged" filter is active, even if the user
            ' declined.
            If CmbStatusUved.SelectedIndex = 1 Then
                Call btnSelect_Click(sender, EventArgs.Empty)
            End If
        End If

        ' A failure in any of the first three writes exits, so the keys after it are not saved. A
        ' failure writing the file type only shows a message.
        sVal = "Ошибка записи информации в файл " & vbCrLf & gBCCASSETFileName
        Try
            INIFILES.SetPrivateIni(gAppName, "Letters_FIO", TxtFIO.Text, gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(sVal & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        Try
            INIFILES.SetPrivateIni(gAppName, "Letters_DOL", TxtDOLGNOST.Text, gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(sVal & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        Try
            INIFILES.SetPrivateIni(gAppName, "Letters_TELEFON", txtTELEFON.Text, gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(sVal & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        Try
            ' Stores "doc" or "pdf", the values that Load reads back to set the radio buttons.
            INIFILES.SetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_ALL_173_19_1_SROK", IIf(rbtnDOC.Checked, "doc", "pdf"), gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(sVal & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        End Try

    End Sub

    ''' <summary>
    ''' Rules are tested in order. The first one that fails beeps, shows its message, focuses the
    ''' relevant control and returns False. True is returned only after all rules pass.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        If chkboxToPrint.Checked = False And chkboxToFile.Checked = False And chkboxToLog.Checked = False Then
            Beep()
            MsgBox("Не указаны действия выполняемые при формировании уведомлений.", MsgBoxStyle.Exclamation, Text)
            chkboxToPrint.Focus()
            Exit Function
        End If

        ' Journal logging alone is rejected; printing or file output must also be chosen.
        If chkboxToPrint.Checked = False And chkboxToFile.Checked = False And chkboxToLog.Checked = True Then
            Beep()
            MsgBox("Фиксация факта формирования уведомления имеет смысл," & vbCrLf & _
                   "только при выборе хотя бы ещё одного действия:" & vbCrLf & _
                   " - Печать на принтер ;" & vbCrLf & _
                   " - Запись в файлы (формат Word)", _
                   MsgBoxStyle.Exclamation, Text)
            chkboxToPrint.Focus()
            Exit Function
        End If

        If TxtDATE_MAKE.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Заполните Дату формирования уведомлений.", MsgBoxStyle.Exclamation, Text)
            TxtDATE_MAKE.Focus()
            Exit Function
        Else
            ' Compares the values produced by FormatDateForEqual. With a base date of 10.03.2024,
            ' an entry of 11.03.2024 is rejected and 10.03.2024 is accepted.
            If FormatDateForEqual(TxtDATE_MAKE.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата формирования уведомлений не должна превышать текущую дату.", MsgBoxStyle.Exclamation, Text)
                TxtDATE_MAKE.Focus()
                Exit Function
            End If
        End If

        ' The output folder is required only for file output; the template folder is always
        ' required.
        If chkboxToFile.Checked = True Then
            If TxtFilePath.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не указан каталог для уведомлений.", MsgBoxStyle.Exclamation, Text)
                BtnFolderBrowser.Focus()
                Exit Function
            End If
        End If

        If TxtTemplatePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указан каталог с шаблонами уведомлений.", MsgBoxStyle.Exclamation, Text)
            BtnFolderTemplateBrowser.Focus()
            Exit Function
        End If

        If GridDoc.ChosenRows.Count = 0 Then
            Beep()
            MsgBox("В списке не выбран ни один Клиент Банка.", MsgBoxStyle.Exclamation, Text)
            GridDoc.Focus()
            Exit Function
        End If

        ' At least one of the four norm checkboxes must be set; CheckUslOtbora applies the same
        ' rule.
        If chk173_1_1.Checked = False And chk173_1_2.Checked = False And chk173_1_3_OSN.Checked = False And chk173_1_3_PROC.Checked = False Then
            Beep()
            MsgBox("Укажите норму нормативного правового акта.", MsgBoxStyle.Exclamation, Text)
            chk173_1_1.Focus()
            Exit Function
        End If

        Check = True
    End Function

    ''' <summary>
    ''' Validates the filter inputs: at least one norm must be chosen, and the day range must be
    ''' consistent. Returns False after the first failure, having shown a message and moved focus.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean
        CheckUslOtbora = False

        If chk173_1_1.Checked = False And chk173_1_2.Checked = False And chk173_1_3_OSN.Checked = False And chk173_1_3_PROC.Checked = False Then
            Beep()
            MsgBox("Укажите норму нормативного правового акта.", MsgBoxStyle.Exclamation, Text)
            chk173_1_1.Focus()
            Exit Function
        End If

        ' The range is tested only when both bounds are filled. For example, 30 to 10 is rejected
        ' while 10 to 10 passes. CInt throws if the masked text is not numeric.
        If mskDays_S.Text.Trim.Length > 0 And mskDays_PO.Text.Trim.Length > 0 Then
            If CInt(mskDays_S.Text) > CInt(mskDays_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон.", MsgBoxStyle.Exclamation, Text)
                mskDays_S.Focus()
                Exit Function
            End If
        End If

        CheckUslOtbora = True
    End Function

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class

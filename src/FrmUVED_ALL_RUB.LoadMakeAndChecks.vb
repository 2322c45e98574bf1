' Sets up and drives the form that produces notifications about client payments. Load restores the
' signer details and output format from the settings ini file, then calls ReadFromIniRekvResident
' to apply the resident-type filters and fill the resident list, and prepares the grid.
' btnMake_Click runs Check, asks for confirmation, calls MakeUVED_RUB between disabling and
' re-enabling the form, and then writes the signer details back to the same ini file. WriteToLog
' records each row of DT_Oplata through a stored procedure on the shared connection gConString.
' CheckUslOtbora validates the reference date range separately from Check.
Imports BCCAS

Partial Public Class FrmUVED_ALL_RUB
    Inherits System.Windows.Forms.Form

    Private Sub FrmUVED_ALL_RUB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This is only a warning: loading continues even when the temporary-files path is blank.
        If gPathTemp.Trim.Length = 0 Then
            Beep()
            MsgBox("Неверный путь к каталогу для временных файлов." & vbCrLf _
                 & vbCrLf _
                 & "Зайдите в пункт главного меню" & vbCrLf _
                 & "Файл -> Настройка - > Рабочие каталоги" & vbCrLf _
                 & "и укажите каталог для временных файлов" & vbCrLf _
                 & "(раздел ""3. Прочие каталоги для хранения и обработки информации"")." & vbCrLf, MsgBoxStyle.Information, [Text])
        End If

        ' - РЕКВИЗИТЫ 
        Dim v_value As String = ""
        Try
            ' If any of these ini reads throws, the whole Load handler exits at once, so the later
            ' settings, combo items and grid setup are skipped. A blank or whitespace value leaves
            ' the text box with its designer text.
            v_value = (INIFILES.GetPrivateIni(gAppName, "Letters_FIO", gBCCASSETFileName))
        Catch ex As System.Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbCrLf _
              & gBCCASSETFileName & vbCrLf _
              & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If v_value.Trim.Length > 0 Then
            TxtFIO.Text = v_value.Trim
        End If

        v_value = ""
        Try
            v_value = (INIFILES.GetPrivateIni(gAppName, "Letters_DOL", gBCCASSETFileName))
        Catch ex As System.Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbCrLf _
              & gBCCASSETFileName & vbCrLf _
              & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If v_value.Trim.Length > 0 Then
            TxtDOLGNOST.Text = v_value.Trim
        End If

        v_value = ""
        Try
            v_value = (INIFILES.GetPrivateIni(gAppName, "Letters_TELEFON", gBCCASSETFileName))
        Catch ex As System.Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbCrLf _
              & gBCCASSETFileName & vbCrLf _
              & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If v_value.Trim.Length > 0 Then
            txtTELEFON.Text = v_value.Trim
        End If

        ' The creation date defaults to the base date as text in dd.MM.yyyy form, the same form
        ' Check later compares it against.
        TxtDATE_MAKE.Text = Format(gBaseDate, "dd.MM.yyyy")
        FormatInputDate(TxtDATE_MAKE, True)
        TxtFilePath.Text = gPathLetters

        TxtTemplatePath.Text = gPathTemplate

        v_value = ""
        Try
            ' The format key is read under the same name that btnMake_Click writes it to, so the
            ' last choice is restored on the next open.
            v_value = (INIFILES.GetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_ALL_RUB", gBCCASSETFileName))
        Catch ex As System.Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbCrLf _
              & gBCCASSETFileName & vbCrLf _
              & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If v_value.Trim.Length > 0 Then
            ' Only the exact trimmed value "doc" selects Word; any other non-empty value selects
            ' PDF, and an empty value leaves the designer default.
            If v_value.Trim = "doc" Then
                rbtnDOC.Checked = True
            Else
                rbtnPDF.Checked = True
            End If
        End If


        '+++++++++++++++++++++++++++++++++++
        Call ReadFromIniRekvResident()
        '+++++++++++++++++++++++++++++++++++

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Me.CmbStatusUved.Items.Clear()
        ' Index 0 is an empty choice, index 1 means payments not yet fixed in the log, and index 2
        ' means already fixed ones. Index 1 is the default, and btnMake_Click tests for this same
        ' index to decide on a refresh.
        Me.CmbStatusUved.Items.Add("")
        Me.CmbStatusUved.Items.Add("Платежи, по которым уведомления не формировались (нет фиксации в Журнале)")
        Me.CmbStatusUved.Items.Add("Платежи, по которым уведомления уже формировались (есть фиксация в Журнале)")
        Me.CmbStatusUved.SelectedIndex = 1
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        btnPreview.Enabled = False
        ' Both actions start disabled, and no line in this file enables them again.
        btnMake.Enabled = False

        LbNAMER.Visible = True
        ProgressBar1.Visible = False

        '++++++++++++++++++++++++++++++++++++++++++++
        If ReadTunerFileName() Then
            ' Focus, label styling, the colour legend and the grid reset happen only when
            ' ReadTunerFileName returns True.
            TxtFIO.Focus()

            SetLabelsBold(Me)

            '++++++++++++++++++++++++++++++++++++++++++++
            Dim v_legend As New Dictionary(Of Drawing.Color, String)
            v_legend.Add(Drawing.Color.Black, "Клиенты, для которых уведомления не формировались (нет фиксации в Журнале)")
            v_legend.Add(Drawing.Color.Green, "Клиенты, для которых уведомления уже формировались (есть фиксация в Журнале)")
            GridDoc.Legend = v_legend
            ' Row colour depends only on the row's DATE_MAKE cell: a non-null value (already
            ' logged) gives green, and DBNull gives black. These are the same two colours the
            ' legend describes.
            GridDoc.GetRowColor = Function(index As Integer) As Drawing.Color
                                      If Not IsDBNull(GridDoc("DATE_MAKE", index).Value) Then
                                          Return Drawing.Color.Green
                                      Else
                                          Return Drawing.Color.Black
                                      End If
                                  End Function

            ' The grid starts with an empty table, so no rows exist until a selection loads data.
            GridDoc.UpdateDataSource(New DataTable())


        End If
    End Sub


    Private Sub ReadFromIniRekvResident()
        ' These values are snapshots taken before the ini reads. At the end they are compared with
        ' the new values to decide whether the resident list must be reloaded.
        Dim v_PR_REZ As String = Me.PR_REZ, v_PR_NOTREZ As String = Me.PR_NOTREZ, v_TYPE_B As String = Me.TYPE_B, v_TYPE_F As String = Me.TYPE_F, v_TYPE_I As String = Me.TYPE_I, v_TYPE_P As String = Me.TYPE_P, v_TYPE_U As String = Me.TYPE_U, v_NameReport As String = Me.NameReport


        ' NameReport - блок
        Dim v_used_report = ""
        Try
            ' The key is the upper-cased form name plus "_BY_REKV_LIST". Read errors are
            ' swallowed. "0" sets NameReport to the upper-cased form name, and any other non-empty
            ' value clears it. An empty result leaves NameReport as it was.
            v_used_report = (VK.ReadValueFromSetFileByBank_ID(Me.Name.ToUpper & "_BY_REKV_LIST"))

        Catch ex As Exception
        End Try
        If v_used_report.Trim.Length > 0 Then
            If v_used_report = "0" Then
                Me.NameReport = Me.Name.ToUpper
            Else
                Me.NameReport = ""
            End If

        End If

        ' PR_NOTREZ - блок
        Dim v_pril_7 = ""
        Try
            ' The key has the form <FORM NAME>_UVED_PR_REZ_NOTREZ. Only the exact string "0" turns
            ' the flag off. Any other text, an empty value or a failed read gives "1". The value
            ' is not trimmed before the comparison, so " 0" also yields "1".
            v_pril_7 = (INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper & "_" & "UVED_PR_REZ_NOTREZ", gBCCASSETFileName))
        Catch ex As System.Exception
        End Try
        If v_pril_7.Trim.Length > 0 Then
            If v_pril_7 = "0" Then
                Me.PR_NOTREZ = "0"
            Else
                Me.PR_NOTREZ = "1"
            End If
        Else
            ' по умолчанию
            Me.PR_NOTREZ = "1"
        End If
        ' -------------------------------------------------------------------

        ' PR_REZ - блок
        Dim v_pril_6 = ""
        Try
            ' This uses the same rule as the non-resident flag: exactly "0" gives "0", and
            ' everything else gives "1".
            v_pril_6 = (INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper & "_" & "UVED_PR_REZ_REZ", gBCCASSETFileName))
        Catch ex As System.Exception
        End Try
        If v_pril_6.Trim.Length > 0 Then
            If v_pril_6 = "0" Then
                Me.PR_REZ = "0"
            Else
                Me.PR_REZ = "1"
            End If
        Else
            ' по умолчанию
            Me.PR_REZ = "1"
        End If
        ' -------------------------------------------------------------------

        If VK.TYPES_RESIDENTSReadForDS(Me.DS_TypeResidents) <> 0 Then
            ' On a non-zero result the method stops here. The resident flags have already been
            ' updated, but the resident combo is left untouched.
            Return
        End If

        Dim iRow As Integer
        For iRow = 0 To Me.DS_TypeResidents.Tables(0).Rows.Count - 1

            ' TYPE_?

            ' -------------------------------------------------------------------
            Dim v_pril_11 = ""
            Dim v_pr_x = ""
            Try
                ' The key is built from each row's TYPE column; for example, type F reads <FORM
                ' NAME>_UVED_TYPE_F. The 0/1 rule is the same as for the resident flags.
                v_pril_11 = (INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper & "_" & "UVED_TYPE_" & Me.DS_TypeResidents.Tables(0).Rows(iRow).Item("TYPE"), gBCCASSETFileName))
            Catch ex As System.Exception
            End Try
            If v_pril_11.Trim.Length > 0 Then
                If v_pril_11 = "0" Then
                    v_pr_x = "0"
                Else
                    v_pr_x = "1"
                End If
            Else
                ' по умолчанию
                v_pr_x = "1"
            End If
            ' -------------------------------------------------------------------

            Select Case Me.DS_TypeResidents.Tables(0).Rows(iRow).Item("TYPE").ToString
                Case "B"
                    Me.TYPE_B = v_pr_x
                Case "F"
                    Me.TYPE_F = v_pr_x
                Case "I"
                    Me.TYPE_I = v_pr_x
                Case "P"
                    Me.TYPE_P = v_pr_x
                Case "U"
                    Me.TYPE_U = v_pr_x
                Case Else
                    ' An unrecognised type code is only reported. Its computed flag is discarded,
                    ' and the loop continues with the next type.
                    MsgBox("Отсутствует код для типа Клиента Банка: " & Me.DS_TypeResidents.Tables(0).Rows(iRow).Item("NAME_TYPE"), MsgBoxStyle.Information, Text)
            End Select
        Next

        ' The list is reloaded when any flag changed. It is also reloaded whenever NameReport is
        ' non-empty, even if nothing changed.
        If v_PR_REZ <> Me.PR_REZ Or _
           v_PR_NOTREZ <> Me.PR_NOTREZ Or _
           v_TYPE_B <> Me.TYPE_B Or _
           v_TYPE_F <> Me.TYPE_F Or _
           v_TYPE_I <> Me.TYPE_I Or _
           v_TYPE_P <> Me.TYPE_P Or _
           v_TYPE_U <> Me.TYPE_U Or _
           Me.NameReport.Trim <> v_NameReport.Trim Or _
           Me.NameReport.Trim.Length > 0 Then

            cmbResidents.Items.Clear()
            cmbResidents.Items.Add("< все >")

            ' The combo is reset to a single "< все >" entry at index 0 before
            ' Read_Residents_For_UVED fills both the combo and DS_Residents.
            Me.DS_Residents.Clear()

            If VK.Read_Residents_For_UVED(cmbResidents, DS_Residents, Me.PR_REZ, Me.PR_NOTREZ, Me.TYPE_B, Me.TYPE_F, Me.TYPE_I, Me.TYPE_P, Me.TYPE_U, Me.NameReport) <> 0 Then
                ' On failure even the "< все >" entry is removed, so the combo is left empty with
                ' no selection.
                cmbResidents.Items.Clear()
                Return
            End If

            cmbResidents.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Makes one stored-procedure call per row of DT_Oplata. It returns True only if every call
    ''' returns 0. The first failure stops the loop, and calls already executed for earlier rows are
    ''' not undone here.
    ''' </summary>
    Private Function WriteToLog(ByRef intRowIndex As Integer, ByVal sFileName As String) As Boolean
        Dim sqlCmd As New SqlClient.SqlCommand()

        ' здесь же - запись
        Try
            ' The timestamp is captured once, so every row logged in one call shares the same
            ' DATE_MAKE value.
            Dim v_Date_Time_Now As New DateTime(DateTime.Now.Ticks)

            sqlCmd.Connection = gConString
            sqlCmd.CommandTimeout = gConnectTimeout
            sqlCmd.CommandType = CommandType.StoredProcedure
            sqlCmd.CommandText = "[dbo].[UVED_ALL_RUB_LOG_INSERT]"

            ' The connection is the shared global gConString. If it is already open, Open throws,
            ' and the method reports the error and returns False.
            sqlCmd.Connection.Open()

            Dim ix As Integer
            For ix = 0 To Me.DT_Oplata.Rows.Count - 1
                ' Parameters are cleared and re-added on every iteration, so each row's call
                ' carries only its own values.
                sqlCmd.Parameters.Clear()

                sqlCmd.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", SqlDbType.Int))
                sqlCmd.Parameters("@BANK_ID").Value = Me.DT_Oplata.Rows(ix).Item("BANK_ID")

                sqlCmd.Parameters.Add(New SqlClient.SqlParameter("@RESIDENT_ID", SqlDbType.Int))
                sqlCmd.Parameters("@RESIDENT_ID").Value = Me.DT_Oplata.Rows(ix).Item("RESIDENT_ID")

                sqlCmd.Parameters.Add(New SqlClient.SqlParameter("@OPL_ID", SqlDbType.Int))
                sqlCmd.Parameters("@OPL_ID").Value = Me.DT_Oplata.Rows(ix).Item("OPL_ID")

                sqlCmd.Parameters.Add(New SqlClient.SqlParameter("@DATE_MAKE", SqlDbType.DateTime))
                sqlCmd.Parameters("@DATE_MAKE").Value = v_Date_Time_Now

                sqlCmd.Parameters.Add(New SqlClient.SqlParameter("@UID", SqlDbType.Int))
                sqlCmd.Parameters("@UID").Value = Current.User.UID

                sqlCmd.Parameters.Add(New SqlClient.SqlParameter("@PRINT_FLAG", SqlDbType.Int))
                ' The print and file flags are sent as 1 when checked and as DBNull otherwise,
                ' never as 0.
                sqlCmd.Parameters("@PRINT_FLAG").Value = IIf(Me.chkboxToPrint.Checked, 1, DBNull.Value)

                sqlCmd.Parameters.Add(New SqlClient.SqlParameter("@FILE_FLAG", SqlDbType.Int))
                sqlCmd.Parameters("@FILE_FLAG").Value = IIf(Me.chkboxToFile.Checked, 1, DBNull.Value)

                sqlCmd.Parameters.Add(New SqlClient.SqlParameter("@FILE_NAME", SqlDbType.VarChar, 500))
                sqlCmd.Parameters("@FILE_NAME").Value = sFileName

                sqlCmd.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int))
                sqlCmd.Parameters("@RC").Direction = ParameterDirection.ReturnValue

                sqlCmd.ExecuteNonQuery()

                ' @RC holds the procedure's return value. Any non-zero value is turned into an
                ' exception, so the Catch block handles it like a connection error.
                If sqlCmd.Parameters("@RC").Value <> 0 Then
                    Throw New Exception("Ошибка регистрации платежа Клиента Банка на стороне сервера.")
                End If
            Next

            WriteToLog = True
        Catch ex As Exception
            Message.Error("Ошибка при записи в Журнал факта формирования уведомления.", ex, Text)
            WriteToLog = False
        Finally
            ' Closing in Finally releases the shared connection even when a row fails.
            gConString.Close()
        End Try
    End Function

    Private Sub btnMake_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMake.Click
        ' Three forms of the word "notification" are passed with the chosen-row count to build the
        ' confirmation question.
        Dim declension = New String() {"уведомление", "уведомления", "уведомлений"}
        If Check() Then
            If Message.Question("Вы действительно хотите cформировать " & Me.GridDoc.ChosenRows.Count.ToString & " " & GetCorrectDeclension(Me.GridDoc.ChosenRows.Count, declension) & "?", Text, True) = Windows.Forms.DialogResult.Yes Then

                ' отключение формы
                SetFormDisabled()

                ' основной метод
                MakeUVED_RUB()

                ' включение формы
                SetFormEnabled()
            End If


            ' This refresh runs whenever validation passed, even if the user answered No. It
            ' reloads the "not yet logged" view so that rows just processed can drop out of it.
            If Me.CmbStatusUved.SelectedIndex = 1 Then
                btnSelect_Click(sender, EventArgs.Empty)
            End If

        End If
        ' -------------------------------------------------------------------------------------------------------------------------------- 
        Dim v_Err_Inf As String
        ' The settings are saved on every click, including when Check failed. A failed write stops
        ' the remaining writes, except the last one, which only reports its error.
        v_Err_Inf = "Ошибка записи информации в файл " & vbCrLf _
           & gBCCASSETFileName
        ' - РЕКВИЗИТЫ
        Try
            INIFILES.SetPrivateIni(gAppName, "Letters_FIO", TxtFIO.Text, gBCCASSETFileName)
        Catch ex As System.Exception
            Beep()
            MsgBox(v_Err_Inf & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        Try
            INIFILES.SetPrivateIni(gAppName, "Letters_DOL", TxtDOLGNOST.Text, gBCCASSETFileName)
        Catch ex As System.Exception
            Beep()
            MsgBox(v_Err_Inf & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        Try
            INIFILES.SetPrivateIni(gAppName, "Letters_TELEFON", txtTELEFON.Text, gBCCASSETFileName)
        Catch ex As System.Exception
            Beep()
            MsgBox(v_Err_Inf & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        Try
            ' This stores exactly "doc" or "pdf", which matches what Load tests for when it
            ' restores the format.
            INIFILES.SetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_ALL_RUB", IIf(Me.rbtnDOC.Checked, "doc", "pdf"), gBCCASSETFileName)
        Catch ex As System.Exception
            Beep()
            MsgBox(v_Err_Inf & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        End Try

    End Sub

    Private Function Check() As Boolean
        ' Rules are checked in order. The first one that fails shows a message, focuses the
        ' related control, and leaves the result False.
        Check = False

        ' At least printing or writing to files must be chosen; logging alone is rejected by the
        ' next branch.
        If Not chkboxToPrint.Checked And Not chkboxToFile.Checked And Not chkboxToLog.Checked Then
            Beep()
            MsgBox("Не указаны действия выполняемые при формировании уведомлений.", _
                    MsgBoxStyle.Exclamation, Text)
            chkboxToPrint.Focus()
        ElseIf Not chkboxToPrint.Checked And Not chkboxToFile.Checked And chkboxToLog.Checked Then
            Beep()
            MsgBox("Фиксация факта формирования уведомления имеет смысл," & vbCrLf & _
                   "только при выборе хотя бы ещё одного действия:" & vbCrLf & _
                   " - Печать на принтер ;" & vbCrLf & _
                   " - Запись в файлы (формат Word)", _
                    MsgBoxStyle.Exclamation, Text)
            chkboxToPrint.Focus()
        ElseIf TxtDATE_MAKE.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Заполните Дату формирования уведомлений.", _
                    MsgBoxStyle.Exclamation, Text)
            TxtDATE_MAKE.Focus()
        ElseIf FormatDateForEqual(TxtDATE_MAKE.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата формирования уведомлений не должна превышать текущую дату.", _
                    MsgBoxStyle.Exclamation, Text)
            TxtDATE_MAKE.Focus()
        ElseIf chkboxToFile.Checked AndAlso TxtFilePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указан каталог для уведомлений.", _
                    MsgBoxStyle.Exclamation, Text)
            BtnFolderBrowser.Focus()
        ElseIf TxtTemplatePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указан каталог с шаблонами уведомлений.", _
                    MsgBoxStyle.Exclamation, Text)
            BtnFolderTemplateBrowser.Focus()
        ElseIf GridDoc.ChosenRows.Count = 0 Then
            Beep()
            MsgBox("В списке не выбран ни один Клиент Банка.", MsgBoxStyle.Exclamation, Me.Text)
            GridDoc.Focus()
        Else
            Check = True
        End If
    End Function

    Private Function CheckUslOtbora() As Boolean
        ' The range is validated only when both bounds are filled. If either is empty, the check
        ' passes.
        CheckUslOtbora = False
        ' ------------------------
        If txtD_REFER_BEG.Text.Trim.Length <> 0 And txtD_REFER_END.Text.Trim.Length <> 0 Then
            ' For example, a start of 10.05 and an end of 01.05 of the same year is rejected, and
            ' focus moves to the start field.
            If FormatDateForEqual(txtD_REFER_BEG.Text) > FormatDateForEqual(txtD_REFER_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Text)
                txtD_REFER_BEG.Focus()
            Else
                CheckUslOtbora = True
            End If
        Else
            CheckUslOtbora = True
        End If
        ' -------------------------
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Close raises the form's normal closing events; no settings are saved on this path.
        Me.Close()
    End Sub

End Class

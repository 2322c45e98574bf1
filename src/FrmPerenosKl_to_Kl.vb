' Moves a bank client's data to another client chosen in a combo box, in one of three scopes:
' everything at once, every listed deal passport (PS), or only the checked passports. The form
' lists the source client's passports in a checked list, with their IDs in a parallel array, and
' checks the user's choice and the protocol directory. It then calls stored procedures, once per
' passport or once for the whole client. Every run counts both clients' data through DefCountInf
' before and after, rewrites MOVE_INF.TXT in the protocol directory and appends a before/after
' table through MakeInfCount. Finally it enables a button that opens that file in Notepad.
Imports VB = Microsoft.VisualBasic
Imports BCCAS
''' <summary>
''' The handlers share state held in fields: the source and target client IDs, the ID array that
''' matches the checklist rows, and the file number of the open protocol. Because of this, a move
''' method must open the protocol file before MakeInfCount writes to it and close it afterwards. The
''' checklist must also be filled before any passport-level move runs. Every database call opens and
''' closes the shared connection Common.gConString.
''' </summary>
Public Class FrmPerenosKl_to_Kl

    ''' <summary>
    ''' Target client ID, copied from cmbResidentTo.SelectedValue on every selection change. While
    ''' nothing is selected the value is Nothing, which becomes 0 in this Integer. BtnPerenos_Click
    ''' compares this field with the source ID to refuse a move onto the same client, and every move
    ''' method passes it as the target of the stored procedures.
    ''' </summary>
    Private SelectedResident_ID As Integer
    ''' <summary>
    ''' PS_ID values kept in the same order as the rows of ChkListPS, so a list index also indexes
    ''' this array. FillChkListPS sizes it one larger than the row count. With 3 passports its
    ''' bounds are 0 to 3: slots 0..2 hold IDs and slot 3 stays 0. Re-sorting or editing the list
    ''' without rebuilding this array would send the wrong PS_ID to the database.
    ''' </summary>
    Private aChkListPS() As Integer

    ''' <summary>
    ''' VB file number from FreeFile for the protocol file. It is set by each move method just
    ''' before FileOpen and read by MakeInfCount, which writes to whatever file this number refers
    ''' to at that moment. The number is not reset after FileClose.
    ''' </summary>
    Private FileNumber As Integer

    'ID Резидента, от которого переносится информация
    Dim _resident_id_from As Integer
    ''' <summary>
    ''' Prepares the form. The "move everything" option is preselected, the protocol button stays
    ''' off until a move has written a file, and audit users cannot start a move. The source client
    ''' is fixed here from the main window's current record, its passports are listed, and the
    ''' target combo is filled. If filling the combo fails, the combo is emptied and loading stops,
    ''' with the passport list already in place.
    ''' </summary>
    Private Sub FrmPerenosKl_to_Kl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rbAll.Checked = True
        ' Kept disabled until a move has produced MOVE_INF.TXT. btnProtokol_Click builds the file
        ' path from gPathProtokol without adding a separator, and only a move appends the trailing
        ' backslash to that path.
        btnProtokol.Enabled = False

        ' Audit users can open the form and look at the passport list and the target clients. The
        ' move button is disabled for them, so none of the move methods can be started from this
        ' form.
        If BCCAS.Current.User.IsAUDIT Then
            BtnPerenos.Enabled = False
        End If

        ' Captured once at load. Later changes of the main window's current record do not change
        ' this form's source client, and the label shows the name of the client the move will take
        ' data from.
        _resident_id_from = MDI.CurrentID.RESIDENT_ID
        lblResidentFrom.Text = MDI.CurrentID.RESIDENT_NAME

        'Список ПС Резидента
        FillChkListPS()

        'Заполняем комбо-бокс Клиентами Банка
        If Not Read_Residents_2(cmbResidentTo, -1, False, True) Then
            ' On failure the combo is cleared so no stale entries can be picked. The passport
            ' checklist filled above stays, but without a target the move button refuses to run.
            cmbResidentTo.Items.Clear()
            Exit Sub
        Else
            ' Selecting index 0 raises SelectedIndexChanged with the first client's value, and the
            ' following -1 raises it again with no selection. The form therefore opens with no
            ' target chosen and SelectedResident_ID reset, and the user must pick one explicitly.
            cmbResidentTo.SelectedIndex = 0
            cmbResidentTo.SelectedIndex = -1
        End If
    End Sub
    ''' <summary>
    ''' Reads per-client totals from SELECT_COUNT_FOR_PERENOS for the current bank and the given
    ''' Resident_Id and returns them as strings through the ByRef arguments. Each column that is
    ''' DBNull gives "0". Only the first row is used. If the procedure returns no rows, the
    ''' arguments keep whatever the caller passed in. The query text is built from the two integer
    ''' IDs, and errors are shown as message 00001 instead of being rethrown.
    ''' </summary>
    Private Sub FillFrmPerenos(ByRef N_PS As String, ByRef N_OPL As String, ByRef N_Confirm As String, ByRef N_Val_Opr As String, ByRef N_Rub As String, ByVal Resident_Id As Integer)
        Dim DsPerenos As New DataSet
        Try
            ' Opened explicitly, and the Finally block closes it on every path, including a
            ' failing Fill. SqlConnection.Open on an already open connection throws, so this
            ' Open/Close pairing keeps the shared connection usable for the next caller.
            Call Common.gConString.Open()
            Dim cmd As New SqlClient.SqlDataAdapter("EXECUTE SELECT_COUNT_FOR_PERENOS " & _
             "        @BANK_ID = " & BCCAS.Current.Bank.ID.ToString & "," & _
             "        @RESIDENT_ID = " & Resident_Id.ToString, Common.gConString)
            cmd.SelectCommand.CommandTimeout = Common.gCommandTimeout
            cmd.Fill(DsPerenos)

            ' An empty result skips all five assignments, so the outputs keep their incoming
            ' values.
            If DsPerenos.Tables(0).Rows.Count > 0 Then
                ' OrElse stops the comparison with 0 from running on a DBNull value, which could
                ' not be compared to a number. A DBNull and a numeric zero both end in the string
                ' "0".
                If IsDBNull(DsPerenos.Tables(0).Rows(0).Item("COUNT_PS")) OrElse DsPerenos.Tables(0).Rows(0).Item("COUNT_PS") = 0 Then
                    N_PS = "0"
                Else
                    N_PS = DsPerenos.Tables(0).Rows(0).Item("COUNT_PS")
                End If

                ' COUNT_OPLATA is tested only for DBNull. A numeric 0 goes through the Else branch
                ' and is still converted to the string "0", so the result matches the other
                ' counts.
                If IsDBNull(DsPerenos.Tables(0).Rows(0).Item("COUNT_OPLATA")) Then
                    N_OPL = "0"
                Else
                    N_OPL = DsPerenos.Tables(0).Rows(0).Item("COUNT_OPLATA")
                End If

                If IsDBNull(DsPerenos.Tables(0).Rows(0).Item("COUNT_SPR_CONFIRM")) OrElse DsPerenos.Tables(0).Rows(0).Item("COUNT_SPR_CONFIRM") = 0 Then
                    N_Confirm = "0"
                Else
                    N_Confirm = DsPerenos.Tables(0).Rows(0).Item("COUNT_SPR_CONFIRM")
                End If

                If IsDBNull(DsPerenos.Tables(0).Rows(0).Item("COUNT_SPR_VAL_OPR")) OrElse DsPerenos.Tables(0).Rows(0).Item("COUNT_SPR_VAL_OPR") = 0 Then
                    N_Val_Opr = "0"
                Else
                    N_Val_Opr = DsPerenos.Tables(0).Rows(0).Item("COUNT_SPR_VAL_OPR")
                End If

                If IsDBNull(DsPerenos.Tables(0).Rows(0).Item("COUNT_SPR_RUB")) OrElse DsPerenos.Tables(0).Rows(0).Item("COUNT_SPR_RUB") = 0 Then
                    N_Rub = "0"
                Else
                    N_Rub = DsPerenos.Tables(0).Rows(0).Item("COUNT_SPR_RUB")
                End If
            End If
        Catch ex As Exception
            ' The error is shown, not rethrown. Outputs assigned before the failure keep their new
            ' values and the rest keep the caller's values.
            Call MsgError("Ошибка 00001." & VB.vbCrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            ' Runs after success and after errors alike, so the shared connection is always closed
            ' when this method returns and the next Open elsewhere succeeds.
            Call gConString.Close()
        End Try
    End Sub
    'Button Exit на форме
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub
    'Выбор в combo-боксе Резидентов, к которому переносится информация
    Private Sub CmbResidentK_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbResidentTo.SelectedIndexChanged
        ' Stores the selected item's value as the target ID. With no selection the value is
        ' Nothing and the field becomes 0. The search button and the keyboard can change the
        ' selection too, and each change passes through here.
        SelectedResident_ID = cmbResidentTo.SelectedValue
    End Sub
    'Перенести
    Private Sub BtnPerenos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPerenos.Click
        Dim strMessage As String
        Dim Response As Integer
        strMessage = ""

        ' An empty combo text means no target was chosen. This test comes first because the ID
        ' comparison below would otherwise compare the source with 0.
        If cmbResidentTo.Text.Trim.Length = 0 Then
            BCCAS.Message.Warning("Не выбран Клиент Банка, к которому переносится информация.", Me.Text)
            ' Puts the focus back into the combo so the user can pick a client straight away.
            cmbResidentTo.Select()
            Exit Sub
        End If

        ' Equal IDs would make the stored procedures move a client's data onto itself, so the move
        ' is refused here.
        If SelectedResident_ID = _resident_id_from Then
            BCCAS.Message.Warning("Выбраны одинаковые Клиенты Банка.", Me.Text)
            Exit Sub
        End If

        ' Every move method opens MOVE_INF.TXT in this directory for output. A missing setting is
        ' refused here, with instructions on where to set it, rather than failing inside a move
        ' after the first counts were taken.
        If Common.gPathProtokol.Trim.Length = 0 Then
            If Common.gPathProtokol.Trim.Length = 0 Then strMessage = strMessage & "Не указан путь к каталогу протоколов." & vbCrLf
            strMessage = strMessage & "Укажите каталог для протоколов (пункт главного меню Файл -> Настройка -> Рабочие каталоги -> раздел ""Прочие каталоги для хранения и обработки информации"")." & vbCrLf & _
                "Повторите действия по переносу информации от одного Клиента Банка к другому Клиенту Банка."
            VB.MsgBox(strMessage, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        ElseIf VB.Len(VB.Trim(VB.FileSystem.Dir(Common.gPathProtokol, VB.FileAttribute.Directory))) = 0 Then
            VB.Beep()
            VB.MsgBox("Каталог для протоколов (указанный в настройке рабочих каталогов) не найден.", VB.MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        'Перенос всей информации
        If rbAll.Checked Then
            ' DefaultButton2 makes Cancel the default, so pressing Enter in the dialog does not
            ' start the move. Both client names appear in the question, so the user sees the exact
            ' source and target before confirming.
            Response = VB.MsgBox("Вы действительно хотите перенести всю информацию ?" & vbCrLf & vbCrLf & _
                "Клиент Банка, от которого переносится информация :" & vbCrLf & lblResidentFrom.Text.Trim & vbCrLf & vbCrLf & _
                "Клиент Банка, к  которому переносится информация :" & vbCrLf & cmbResidentTo.Text.Trim, VB.MsgBoxStyle.OkCancel Or VB.MsgBoxStyle.DefaultButton2 Or VB.MsgBoxStyle.Question, "Подтверждение запрошенного действия")
            If Response = VB.MsgBoxResult.Ok Then
                Call MoveAll()
            Else
                Exit Sub
            End If
        End If

        'Перенос всей информации по всем  ПС
        If rbAllPS.Checked Then
            ' With no passports loaded for the source client, a move over all of them would do
            ' nothing. The request is refused before the confirmation dialog.
            If ChkListPS.Items.Count = 0 Then
                VB.Beep()
                VB.MsgBox("Для Клиента Банка, от которого переносится информация не найдены Паспорта сделок.", VB.MsgBoxStyle.Exclamation, Me.Text)
                ' Returns focus to the option so the user can choose a different scope.
                rbAllPS.Focus()
                Exit Sub
            End If
            Response = VB.MsgBox("Вы действительно хотите перенести информацию по всем Паспортам сделок ?" & vbCrLf & vbCrLf & _
                "Клиент Банка, от которого переносится информация :" & vbCrLf & lblResidentFrom.Text.Trim & vbCrLf & vbCrLf & _
                "Клиент Банка, к  которому переносится информация :" & vbCrLf & cmbResidentTo.Text.Trim, VB.MsgBoxStyle.OkCancel Or VB.MsgBoxStyle.DefaultButton2 Or VB.MsgBoxStyle.Question, "Подтверждение запрошенного действия")
            If Response = VB.MsgBoxResult.Ok Then
                Call MoveAllPS()
            Else
                Exit Sub
            End If
        End If

        'Перенос информации выбранную в ChkListBox
        If rbSelectPS.Checked Then
            ' Selection mode needs at least one checked passport. CheckedIndices is the same
            ' collection MoveSelectPS later walks to pick the passports and their IDs.
            If ChkListPS.CheckedIndices.Count = 0 Then
                VB.Beep()
                VB.MsgBox("Не выбран Паспорт сделки.", VB.MsgBoxStyle.Exclamation, Me.Text)
                ChkListPS.Focus()
                Exit Sub
            End If
            Response = VB.MsgBox("Вы действительно хотите перенести информацию по выбранным Паспортам сделок ?" & vbCrLf & vbCrLf & _
                "Клиент Банка, от которого переносится информация :" & vbCrLf & lblResidentFrom.Text.Trim & vbCrLf & vbCrLf & _
                "Клиент Банка, к  которому переносится информация :" & vbCrLf & cmbResidentTo.Text.Trim, VB.MsgBoxStyle.OkCancel Or VB.MsgBoxStyle.DefaultButton2 Or VB.MsgBoxStyle.Question, "Подтверждение запрошенного действия")
            ' This is the last branch, so declining the dialog simply ends the handler without an
            ' explicit Exit Sub.
            If Response = VB.MsgBoxResult.Ok Then
                Call MoveSelectPS()
            End If
        End If
    End Sub
    'Заполняем ChkListPS
    Private Sub FillChkListPS()
        Dim dsPerenos As New DataSet
        ChkListPS.Items.Clear()
        ' Resets the array to a single slot. The loop then grows it so that its upper bound always
        ' stays one above the last filled index.
        ReDim aChkListPS(0)
        Try
            Call Common.gConString.Open()
            Dim cmd As New SqlClient.SqlDataAdapter("EXECUTE PS_SELECT " & _
                "        @BANK_ID = " & BCCAS.Current.Bank.ID.ToString & "," & _
                "        @RESIDENT_ID = " & _resident_id_from.ToString & "," & _
                "        @TYPE = 0", Common.gConString)
            ' The query can take longer than the default timeout when a client has many passports,
            ' so the shared timeout setting is applied.
            cmd.SelectCommand.CommandTimeout = Common.gCommandTimeout
            cmd.Fill(dsPerenos)

            For Index As Integer = 0 To dsPerenos.Tables(0).Rows.Count - 1
                ' The passport number shown here is also the text written to the protocol for each
                ' passport, and MoveAll_ver_714 sends it to the database as @N_PS.
                ChkListPS.Items.Add(dsPerenos.Tables(0).Rows(Index).Item("N_PS"))
                ' Preserve keeps the IDs already stored. Growing to Index + 1 before writing at
                ' Index keeps one slot ready: row 0 makes the bounds 0..1 and fills slot 0, and
                ' row 1 makes them 0..2 and fills slot 1.
                ReDim Preserve aChkListPS(Index + 1)
                aChkListPS(Index) = dsPerenos.Tables(0).Rows(Index).Item("PS_ID")
            Next
        Catch ex As Exception
            ' The error is shown and not rethrown, so loading continues with whatever rows were
            ' added before the failure.
            Call MsgError("Ошибка чтения информации из таблицы PS." & VB.vbCrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            Call Common.gConString.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Shared CheckedChanged handler. It resets all three options to the regular font, bolds the
    ''' sender, then enables the checklist and its select/unselect buttons only for the "selected
    ''' passports" option. CheckedChanged fires both for the option losing the check and for the one
    ''' gaining it, so this runs twice per switch. The enabled state depends only on
    ''' rbSelectPS.Checked, so it comes out the same whichever call runs last.
    ''' </summary>
    Private Sub MoveInfoChanged(ByVal rb As RadioButton)
        ' A Font's style cannot be changed in place, so a new Font is built from the current one
        ' with the new style for each option.
        rbAll.Font = New Font(rbAll.Font, FontStyle.Regular)
        rbAllPS.Font = New Font(rbAllPS.Font, FontStyle.Regular)
        rbSelectPS.Font = New Font(rbSelectPS.Font, FontStyle.Regular)
        rb.Font = New Font(rb.Font, FontStyle.Bold)
        ' The checklist and its bulk buttons only matter when passports are picked by hand.
        ' Disabling them otherwise stops checks from being changed while another scope is chosen;
        ' the checks themselves stay as they were.
        If rbSelectPS.Checked Then
            ChkListPS.Enabled = True
            btnSelectAll.Enabled = True
            btnUnSelectAll.Enabled = True
        Else
            ChkListPS.Enabled = False
            btnSelectAll.Enabled = False
            btnUnSelectAll.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' All three option handlers forward the raising button to MoveInfoChanged, so the font and
    ''' enable logic lives in one place.
    ''' </summary>
    Private Sub rbSelectPS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSelectPS.CheckedChanged
        MoveInfoChanged(DirectCast(sender, System.Windows.Forms.RadioButton))
    End Sub
    Private Sub rbAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAll.CheckedChanged
        MoveInfoChanged(DirectCast(sender, System.Windows.Forms.RadioButton))
    End Sub
    Private Sub rbAllPS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAllPS.CheckedChanged
        MoveInfoChanged(DirectCast(sender, System.Windows.Forms.RadioButton))
    End Sub
    ''' <summary>
    ''' Both bulk buttons act on every row of the checklist. They can only be clicked while
    ''' rbSelectPS is checked, because MoveInfoChanged disables them otherwise.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Call SelectAllPS()
    End Sub
    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        Call UnSelectAllPS()
    End Sub
    ''' <summary>
    ''' Sets the check on every row by index. On an empty list the loop runs zero times.
    ''' </summary>
    Private Sub SelectAllPS()
        For Index As Integer = 0 To ChkListPS.Items.Count - 1
            ChkListPS.SetItemChecked(Index, True)
        Next
    End Sub
    ''' <summary>
    ''' Clears every check mark, which leaves CheckedIndices empty, so the selection branch of the
    ''' move button then refuses to run.
    ''' </summary>
    Private Sub UnSelectAllPS()
        For Index As Integer = 0 To ChkListPS.Items.Count - 1
            ChkListPS.SetItemChecked(Index, False)
        Next
    End Sub
    'Перенос выбранной в ChkListBox информации
    Private Sub MoveSelectPS()
        Dim iDefCountInf As Integer
        Dim strMessage As String
        Dim iPS_ID As Integer
        Dim From_Befor As Common.gCountInf
        Dim From_After As Common.gCountInf
        Dim To_Befor As Common.gCountInf
        Dim To_After As Common.gCountInf
        Dim CountPSSave As Integer
        Dim CountPSError As Integer
        Dim Text As String
        Dim strTitle As String

        Text = ""
        strMessage = ""
        ' CountPSSave counts passports whose procedure returned 0. CountPSError counts nonzero
        ' codes and exceptions. Both feed the summary written to the protocol and shown at the
        ' end.
        CountPSSave = 0
        CountPSError = 0
        'До Переноса : определяем инф.состав у Резидента От и К
        iDefCountInf = DefCountInf(_resident_id_from, From_Befor)
        If iDefCountInf = 0 Then
            iDefCountInf = DefCountInf(SelectedResident_ID, To_Befor)
            If iDefCountInf = 0 Then
                ' FreeFile returns an unused file number. It is stored in the field so
                ' MakeInfCount, called later, writes into this same file.
                FileNumber = FreeFile()
                ' Appends a backslash when the trimmed path does not end with one: D:\Logs becomes
                ' D:\Logs\, so the file is D:\Logs\MOVE_INF.TXT. The change is written back to the
                ' shared setting, and btnProtokol_Click relies on it when it rebuilds the same
                ' path.
                If VB.Mid(VB.Trim(Common.gPathProtokol), VB.Len(VB.Trim(Common.gPathProtokol)), 1) <> "\" Then Common.gPathProtokol = Common.gPathProtokol & "\"
                ' OpenMode.Output creates or truncates the file, so each run replaces the previous
                ' protocol instead of adding to it.
                FileOpen(FileNumber, Common.gPathProtokol & "MOVE_INF.TXT", OpenMode.Output)
                ' Each Print starts with vbCrLf, so every protocol line begins on a new line and
                ' the file itself starts with an empty line.
                Print(FileNumber, vbCrLf & "----------------------------------------------------------------------------")
                Print(FileNumber, vbCrLf & "ПРОТОКОЛ ПЕРЕНОСА ИНФОРМАЦИИ ОТ ОДНОГО КЛИЕНТА БАНКА К ДРУГОМУ КЛИЕНТУ БАНКА")
                Print(FileNumber, vbCrLf & "----------------------------------------------------------------------------")
                ' Stamped with the current clock time. MoveAll and MoveAll_ver_714 use
                ' Common.gBaseDate instead.
                Print(FileNumber, vbCrLf & "Дата и время переноса информации                 : " & Date.Now.ToString)
                Print(FileNumber, vbCrLf & "Состав переносимой информации                    : Информация по выбранным Паспортам сделок")
                Print(FileNumber, vbCrLf & "Клиент Банка, от которого переносится информация : " & lblResidentFrom.Text.Trim)
                Print(FileNumber, vbCrLf & "Клиент Банка, к  которому переносится информация : " & cmbResidentTo.Text.Trim)
                ' Walks the checked rows in list order. Each entry of CheckedIndices is a row
                ' position in ChkListPS, and the same position in aChkListPS.
                For IndexChkListPS As Integer = 0 To ChkListPS.CheckedIndices.Count - 1
                    Text = ChkListPS.Items.Item(ChkListPS.CheckedIndices.Item(IndexChkListPS))
                    ' The PS_ID is looked up by list position, which holds only while the list and
                    ' the array are in step, as FillChkListPS leaves them.
                    iPS_ID = aChkListPS(ChkListPS.CheckedIndices.Item(IndexChkListPS))
                    ' Cleared for each row so a message from the previous passport cannot be
                    ' reported again for this one, including in the Catch below.
                    strMessage = ""
                    Dim cmd As SqlClient.SqlCommand
                    Try
                        ' Each passport gets its own Open/Close pair on the shared connection. The
                        ' Finally below closes it even when the call throws, so the next
                        ' iteration's Open does not fail on an already open connection.
                        Call gConString.Open()
                        cmd = New SqlClient.SqlCommand With {
                            .CommandType = CommandType.StoredProcedure,
                            .CommandText = "PS_MOVE",
                            .Connection = gConString,
                            .CommandTimeout = gCommandTimeout
                        }
                        ' @RC is an Int output parameter with precision 10. The procedure reports
                        ' its result code through it rather than through a result set, and it is
                        ' read after ExecuteNonQuery.
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@RESIDENT_ID_FROM", _resident_id_from))
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@RESIDENT_ID_TO", SelectedResident_ID))
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@PS_ID_FROM", iPS_ID))
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@UID", BCCAS.Current.User.UID))
                        cmd.ExecuteNonQuery()
                        ' The procedure's code is stored in iDefCountInf. A DBNull value here
                        ' could not be converted to Integer, so it would raise an exception and be
                        ' handled as a failed row in the Catch.
                        iDefCountInf = cmd.Parameters.Item("@RC").Value
                        strMessage = ""
                        ' Maps the code from PS_MOVE to a message. 0 is success and counts as
                        ' saved. Every listed nonzero code has its own text, and any code not
                        ' listed gets an "unhandled code" text through Case Else. Example: code 50
                        ' means the target already has a passport with that number, so the row is
                        ' counted as an error and its number and text go to the protocol.
                        Select Case iDefCountInf
                            Case 0
                                CountPSSave = CountPSSave + 1
                            Case 10
                                strMessage = "Не найден Клиент Банка, от которого переносится информация."
                            Case 20
                                strMessage = "Не найден Клиент Банка, к  которому переносится информация."
                            Case 30
                                strMessage = "Не найден ПС с указанным номером."
                            Case 40
                                strMessage = "Не найден ПС с указанным номером для Клиента Банка, от которого переносится информация."
                            Case 50
                                strMessage = "ПС с указанным номером уже есть для Клиента Банка, к которому переносится информация."
                            Case 60
                                strMessage = "Ошибка при переносе информации об иностранном контрагенте Клиента Банка."
                            Case 65
                                strMessage = "Ошибка при записи в таблицу LOG_IN_PART."
                            Case 70
                                strMessage = "Ошибка при переносе информации о Банке иностранного контрагента."
                            Case 75
                                strMessage = "Ошибка при записи в таблицу LOG_IN_PART_BANKS."
                            Case 80
                                strMessage = "Ошибка при переносе информации Счёта."
                            Case 85
                                strMessage = "Ошибка при записи в таблицу LOG_SCHET."
                            Case 90
                                strMessage = "Ошибка при переносе информации об уполномоченном лице Клиента Банка."
                            Case 95
                                strMessage = "Ошибка при записи в таблицу LOG_UPOLNOMR."
                            Case 100
                                strMessage = "Ошибка при переносе информации о Договоре."
                            Case 105
                                strMessage = "Ошибка при записи в таблицу LOG_DOGOVOR."
                            Case 110
                                strMessage = "Ошибка при переносе информации об основном Нерезиденте."
                            Case 120
                                strMessage = "Ошибка при переносе информации Паспорта сделки."
                            Case 125
                                strMessage = "Ошибка при записи в таблицу LOG_PS."
                            Case 130
                                strMessage = "Ошибка при переносе информации разрешений на Паспорт сделки."
                            Case 135
                                strMessage = "Ошибка при записи в таблицу LOG_RAZRESH."
                            Case 140
                                strMessage = "Ошибка при переносе информации Займов."
                            Case 145
                                strMessage = "Ошибка при записи в таблицу LOG_ZAIM."
                            Case 150
                                strMessage = "Ошибка при переносе информации предыдущих условий контракта."
                            Case 155
                                strMessage = "Ошибка при записи в таблицу LOG_KREDIT."
                            Case 160
                                strMessage = "Ошибка при переносе информации Обеспечения исполнения обязательств."
                            Case 165
                                strMessage = "Ошибка при записи в таблицу LOG_OBESPECH."
                            Case 170
                                strMessage = "Ошибка при переносе информации Исполнения обязательств иным способом."
                            Case 175
                                strMessage = "Ошибка при записи в таблицу LOG_ISPOLNEN."
                            Case 180
                                strMessage = "Ошибка при переносе информации Траншей."
                            Case 185
                                strMessage = "Ошибка при записи в таблицу LOG_TRANSH."
                            Case 190
                                strMessage = "Ошибка при переносе информации Графиков платежей."
                            Case 195
                                strMessage = "Ошибка при записи в таблицу LOG_GRAF_PLAT."
                            Case 200
                                strMessage = "Ошибка при переносе информации Графиков возвратов."
                            Case 205
                                strMessage = "Ошибка при записи в таблицу LOG_GRAF_VOZVR."
                            Case 210
                                strMessage = "Ошибка при переносе информации об изменении задолженности в случаях изменения кода валюты цены кредитного договора."
                            Case 215
                                strMessage = "Ошибка при записи в таблицу LOG_PS_IZMEN_ZADOL."
                            Case 220
                                strMessage = "Ошибка при переносе информации о переоформлениях ПС."
                            Case 225
                                strMessage = "Ошибка при записи в таблицу LOG_PS_MOD."
                            Case 230
                                strMessage = "Ошибка при записи в таблицу PS_PEREVOD."
                            Case 240
                                strMessage = "Ошибка при записи в таблицу PS_IV_I."
                            Case 250
                                strMessage = "Ошибка при записи в таблицу PS_IV_I_VBK."
                            Case 260
                                strMessage = "Ошибка при записи в таблицу PS_IV_II."
                            Case 270
                                strMessage = "Ошибка при записи в таблицу PS_IV_II_VBK."
                            Case 280
                                strMessage = "Ошибка при переносе информации Платежей."
                            Case 285
                                strMessage = "Ошибка при записи в таблицу LOG_OPLATA."
                            Case 290
                                strMessage = "Ошибка при переносе информации Платежей в других банках."
                            Case 295
                                strMessage = "Ошибка при записи в таблицу LOG_OPLATA_VBK."
                            Case 300
                                strMessage = "Ошибка при переносе информации Справок о подтверждающих документах."
                            Case 305
                                strMessage = "Ошибка при записи в таблицу LOG_SPR_CONFIRM."
                            Case 310
                                strMessage = "Ошибка при переносе информации Справок о подтверждающих документах в других банках."
                            Case 315
                                strMessage = "Ошибка при записи в таблицу LOG_SPR_CONFIRM_VBK."
                            Case 320
                                strMessage = "Ошибка при переносе информации Справок о валютных операциях."
                            Case 325
                                strMessage = "Ошибка при записи в таблицу LOG_SPR_VAL_OPR."
                            Case 330
                                strMessage = "Ошибка при переносе информации Справок о поступлении валюты РФ."
                            Case 335
                                strMessage = "Ошибка при записи в таблицу LOG_SPR_RUB."
                            Case 340
                                strMessage = "Ошибка при переносе информации графических образов документов."
                            Case 345
                                strMessage = "Ошибка при записи в таблицу LOG_GRAFIC_FILES."
                            Case 350
                                strMessage = "Ошибка при переносе информации о выявленных нарушениях."
                            Case 360
                                strMessage = "Ошибка при переносе информации о выявленных нарушениях, отравленных в ЦБ."
                            Case 370
                                strMessage = "Ошибка при записи в таблицу KU_F665."
                            Case 380
                                strMessage = "Ошибка при записи в таблицу KONTRAKT."
                            Case 390
                                strMessage = "Ошибка при записи в таблицу SEND_LOG_PS."
                            Case 400
                                strMessage = "Ошибка при записи в таблицу SEND_LOG_VBK."
                            Case 410
                                strMessage = "Ошибка при записи в таблицу REZERV."
                            Case 415
                                strMessage = "Ошибка при записи в таблицу LOG_REZERV."
                            Case 420
                                strMessage = "Ошибка при записи в таблицу REZERV_V."
                            Case 425
                                strMessage = "Ошибка при записи в таблицу LOG_REZERV_V."
                            Case 430
                                strMessage = "Ошибка при записи в таблицу XML_VBK."
                            Case 460
                                strMessage = "Ошибка при записи в таблицу GTD."
                            Case 465
                                strMessage = "Ошибка при записи в таблицу GTD_ARJ_FTS_DETAILS."
                            Case 470
                                strMessage = "Ошибка при записи в таблицу RASPRED_OPLATA_OPLATA."
                            Case 480
                                strMessage = "Ошибка при записи в таблицу RASPRED_OPLATA_SPR_CONFIRM."
                            Case 490
                                strMessage = "Ошибка при записи в таблицу P364_DETAILS."
                            Case 500
                                strMessage = "Ошибка при записи в таблицу ZAPROS_FTS_DETAILS."
                            Case 505
                                strMessage = "Ошибка при записи в таблицу LOG_IN_OUT."
                            Case 510
                                strMessage = "Ошибка при удалении информации из таблицы ZAPROS_KFM_ALL."
                            Case 520
                                strMessage = "Ошибка при удалении информации из таблицы ZAPROS_KFM_MONITOR."
                            Case 580
                                strMessage = "Ошибка при удалении информации из таблицы REZERV_V."
                            Case 590
                                strMessage = "Ошибка при удалении информации из таблицы REZERV."
                            Case 600
                                strMessage = "Ошибка при удалении информации из таблицы LOG_GRAFIC_FILES."
                            Case 610
                                strMessage = "Ошибка при удалении информации из таблицы GRAFIC_FILES."
                            Case 700
                                strMessage = "Ошибка при записи в таблицу U4512_ECKR_DETAILS."
                            Case 710
                                strMessage = "Ошибка при записи в таблицу U4512_ECVT_DETAILS."
                            Case 720
                                strMessage = "Ошибка при записи в таблицу U4512_ESKR_DETAILS."
                            Case 730
                                strMessage = "Ошибка при записи в таблицу U4512_ESVT_DETAILS."
                            Case 800
                                strMessage = "Ошибка при записи в таблицу PS_SALDO_ZADOL."
                            Case Else
                                strMessage = "Необработанный код возврата : " & iDefCountInf.ToString
                        End Select

                        ' A non-empty message marks the row as failed. It is counted, written to
                        ' the protocol under the passport number, and shown in an error box, so
                        ' the user sees one box for each failing passport.
                        If VB.Len(VB.Trim(strMessage)) > 0 Then
                            CountPSError = CountPSError + 1
                            Print(FileNumber, vbCrLf & "ПС № " & Text)
                            Print(FileNumber, vbCrLf & strMessage)
                            ' The box title carries the passport number, so each error box says
                            ' which passport it belongs to.
                            Call MsgError(strMessage, "Перенос информации по ПС № " & Text)
                        End If
                    Catch exp As Exception
                        CountPSError = CountPSError + 1
                        Print(FileNumber, vbCrLf & "ПС № " & Text)
                        Print(FileNumber, vbCrLf & strMessage & vbCrLf & exp.ToString)
                        Call MsgError("Ошибка: " & vbCrLf & strMessage & vbCrLf & exp.ToString, "Перенос информации по ПС № " & Text)
                    Finally
                        Call gConString.Close()
                    End Try
                Next

                'После Переноса : определяем инф.состав у Резидента От и К
                Dim iBefor_1 As Integer = DefCountInf(_resident_id_from, From_After)
                Dim iBefor_2 As Integer = DefCountInf(SelectedResident_ID, To_After)
                If iBefor_1 = 0 And iBefor_2 = 0 Then Call MakeInfCount(From_Befor, From_After, To_Befor, To_After)
                Call MDI.EditDocument(MDI.MDIForm.Residents)
                ' The total is read from CheckedIndices before FillChkListPS rebuilds the list and
                ' drops all checks; moved below the reload, it would report 0. Example: 5 checked,
                ' 4 returning 0 and one returning 50 give 4 moved and 1 not moved.
                strTitle = "Всего выбрано Паспортов сделок : " & ChkListPS.CheckedIndices.Count & vbCrLf & _
                    "Из них : " & vbCrLf & _
                    "- перенесено без ошибок      : " & CountPSSave & vbCrLf & _
                    "- не перенесено из-за ошибок : " & CountPSError
                Print(FileNumber, vbCrLf)
                Print(FileNumber, vbCrLf & strTitle)
                ' The file is closed before the button is enabled and the summary is shown, so
                ' Notepad opens a complete protocol.
                FileClose(FileNumber)
                'Включаем кнопку "Протокол"
                btnProtokol.Visible = True
                btnProtokol.Enabled = True
                ' Reloads the source client's passports. Clearing the old items also drops their
                ' checks, so the next selection starts empty.
                FillChkListPS()
                VB.MsgBox(strTitle, MsgBoxStyle.Information, Me.Text)
            End If
        End If
    End Sub
    'Перенос всей информации по всем ПС
    Private Sub MoveAllPS()
        Dim iDefCountInf As Integer
        Dim strMessage As String
        Dim From_Befor As Common.gCountInf
        Dim From_After As Common.gCountInf
        Dim To_Befor As Common.gCountInf
        Dim To_After As Common.gCountInf
        Dim CountPSSave As Integer
        Dim CountPSError As Integer
        Dim Text As String
        Dim iID As Integer
        Dim strTitle As String

        strMessage = ""
        CountPSSave = 0
        CountPSError = 0
        'До Переноса : определяем инф.состав у Резидента От и К
        iDefCountInf = DefCountInf(_resident_id_from, From_Befor)
        If iDefCountInf = 0 Then
            iDefCountInf = DefCountInf(SelectedResident_ID, To_Befor)
            If iDefCountInf = 0 Then
                FileNumber = FreeFile()
                If VB.Mid(VB.Trim(Common.gPathProtokol), VB.Len(VB.Trim(Common.gPathProtokol)), 1) <> "\" Then Common.gPathProtokol = Common.gPathProtokol & "\"
                FileOpen(FileNumber, Common.gPathProtokol & "MOVE_INF.TXT", OpenMode.Output)
                Print(FileNumber, vbCrLf & "----------------------------------------------------------------------------")
                Print(FileNumber, vbCrLf & "ПРОТОКОЛ ПЕРЕНОСА ИНФОРМАЦИИ ОТ ОДНОГО КЛИЕНТА БАНКА К ДРУГОМУ КЛИЕНТУ БАНКА")
                Print(FileNumber, vbCrLf & "----------------------------------------------------------------------------")
                Print(FileNumber, vbCrLf & "Дата и время переноса информации                 : " & Date.Now.ToString)
                Print(FileNumber, vbCrLf & "Состав переносимой информации                    : Информация по всем Паспортам сделок")
                Print(FileNumber, vbCrLf & "Клиент Банка, от которого переносится информация : " & lblResidentFrom.Text.Trim)
                Print(FileNumber, vbCrLf & "Клиент Банка, к  которому переносится информация : " & cmbResidentTo.Text.Trim)
                ' The loop is bounded by Items.Count, so the extra trailing slot of aChkListPS is
                ' never read.
                For IndexChkListPS As Integer = 0 To ChkListPS.Items.Count - 1
                    Text = ChkListPS.Items.Item(IndexChkListPS)
                    ' The list and the array were filled together by FillChkListPS, so the same
                    ' index gives this row's passport ID.
                    iID = aChkListPS(IndexChkListPS)
                    strMessage = ""
                    Dim cmd As SqlClient.SqlCommand
                    Try
                        Call gConString.Open()
                        cmd = New SqlClient.SqlCommand With {
                            .CommandType = CommandType.StoredProcedure,
                            .CommandText = "PS_MOVE",
                            .Connection = gConString,
                            .CommandTimeout = gCommandTimeout
                        }
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@RESIDENT_ID_FROM", _resident_id_from))
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@RESIDENT_ID_TO", SelectedResident_ID))
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@PS_ID_FROM", iID))
                        cmd.Parameters.Add(New SqlClient.SqlParameter("@UID", BCCAS.Current.User.UID))
                        cmd.ExecuteNonQuery()
                        iDefCountInf = cmd.Parameters.Item("@RC").Value
                        strMessage = ""
                        ' Same mapping as in MoveSelectPS, except that codes 505, 700, 710, 720,
                        ' 730 and 800 are not listed. Such codes still produce a failure message
                        ' through Case Else, with the number appended, and count as errors.
                        Select Case iDefCountInf
                            Case 0
                                CountPSSave = CountPSSave + 1
                            Case 10
                                strMessage = "Не найден Клиент Банка, от которого переносится информация."
                            Case 20
                                strMessage = "Не найден Клиент Банка, к  которому переносится информация."
                            Case 30
                                strMessage = "Не найден ПС с указанным номером."
                            Case 40
                                strMessage = "Не найден ПС с указанным номером для Клиента Банка, от которого переносится информация."
                            Case 50
                                strMessage = "ПС с указанным номером уже есть для Клиента Банка, к которому переносится информация."
                            Case 60
                                strMessage = "Ошибка при переносе информации об иностранном контрагенте Клиента Банка."
                            Case 65
                                strMessage = "Ошибка при записи в таблицу LOG_IN_PART."
                            Case 70
                                strMessage = "Ошибка при переносе информации о Банке иностранного контрагента."
                            Case 75
                                strMessage = "Ошибка при записи в таблицу LOG_IN_PART_BANKS."
                            Case 80
                                strMessage = "Ошибка при переносе информации Счёта."
                            Case 85
                                strMessage = "Ошибка при записи в таблицу LOG_SCHET."
                            Case 90
                                strMessage = "Ошибка при переносе информации об уполномоченном лице Клиента Банка."
                            Case 95
                                strMessage = "Ошибка при записи в таблицу LOG_UPOLNOMR."
                            Case 100
                                strMessage = "Ошибка при переносе информации о Договоре."
                            Case 105
                                strMessage = "Ошибка при записи в таблицу LOG_DOGOVOR."
                            Case 110
                                strMessage = "Ошибка при переносе информации об основном Нерезиденте."
                            Case 120
                                strMessage = "Ошибка при переносе информации Паспорта сделки."
                            Case 125
                                strMessage = "Ошибка при записи в таблицу LOG_PS."
                            Case 130
                                strMessage = "Ошибка при переносе информации разрешений на Паспорт сделки."
                            Case 135
                                strMessage = "Ошибка при записи в таблицу LOG_RAZRESH."
                            Case 140
                                strMessage = "Ошибка при переносе информации Займов."
                            Case 145
                                strMessage = "Ошибка при записи в таблицу LOG_ZAIM."
                            Case 150
                                strMessage = "Ошибка при переносе информации предыдущих условий контракта."
                            Case 155
                                strMessage = "Ошибка при записи в таблицу LOG_KREDIT."
                            Case 160
                                strMessage = "Ошибка при переносе информации Обеспечения исполнения обязательств."
                            Case 165
                                strMessage = "Ошибка при записи в таблицу LOG_OBESPECH."
                            Case 170
                                strMessage = "Ошибка при переносе информации Исполнения обязательств иным способом."
                            Case 175
                                strMessage = "Ошибка при записи в таблицу LOG_ISPOLNEN."
                            Case 180
                                strMessage = "Ошибка при переносе информации Траншей."
                            Case 185
                                strMessage = "Ошибка при записи в таблицу LOG_TRANSH."
                            Case 190
                                strMessage = "Ошибка при переносе информации Графиков платежей."
                            Case 195
                                strMessage = "Ошибка при записи в таблицу LOG_GRAF_PLAT."
                            Case 200
                                strMessage = "Ошибка при переносе информации Графиков возвратов."
                            Case 205
                                strMessage = "Ошибка при записи в таблицу LOG_GRAF_VOZVR."
                            Case 210
                                strMessage = "Ошибка при переносе информации об изменении задолженности в случаях изменения кода валюты цены кредитного договора."
                            Case 215
                                strMessage = "Ошибка при записи в таблицу LOG_PS_IZMEN_ZADOL."
                            Case 220
                                strMessage = "Ошибка при переносе информации о переоформлениях ПС."
                            Case 225
                                strMessage = "Ошибка при записи в таблицу LOG_PS_MOD."
                            Case 230
                                strMessage = "Ошибка при записи в таблицу PS_PEREVOD."
                            Case 240
                                strMessage = "Ошибка при записи в таблицу PS_IV_I."
                            Case 250
                                strMessage = "Ошибка при записи в таблицу PS_IV_I_VBK."
                            Case 260
                                strMessage = "Ошибка при записи в таблицу PS_IV_II."
                            Case 270
                                strMessage = "Ошибка при записи в таблицу PS_IV_II_VBK."
                            Case 280
                                strMessage = "Ошибка при переносе информации Платежей."
                            Case 285
                                strMessage = "Ошибка при записи в таблицу LOG_OPLATA."
                            Case 290
                                strMessage = "Ошибка при переносе информации Платежей в других банках."
                            Case 295
                                strMessage = "Ошибка при записи в таблицу LOG_OPLATA_VBK."
                            Case 300
                                strMessage = "Ошибка при переносе информации Справок о подтверждающих документах."
                            Case 305
                                strMessage = "Ошибка при записи в таблицу LOG_SPR_CONFIRM."
                            Case 310
                                strMessage = "Ошибка при переносе информации Справок о подтверждающих документах в других банках."
                            Case 315
                                strMessage = "Ошибка при записи в таблицу LOG_SPR_CONFIRM_VBK."
                            Case 320
                                strMessage = "Ошибка при переносе информации Справок о валютных операциях."
                            Case 325
                                strMessage = "Ошибка при записи в таблицу LOG_SPR_VAL_OPR."
                            Case 330
                                strMessage = "Ошибка при переносе информации Справок о поступлении валюты РФ."
                            Case 335
                                strMessage = "Ошибка при записи в таблицу LOG_SPR_RUB."
                            Case 340
                                strMessage = "Ошибка при переносе информации графических образов документов."
                            Case 345
                                strMessage = "Ошибка при записи в таблицу LOG_GRAFIC_FILES."
                            Case 350
                                strMessage = "Ошибка при переносе информации о выявленных нарушениях."
                            Case 360
                                strMessage = "Ошибка при переносе информации о выявленных нарушениях, отравленных в ЦБ."
                            Case 370
                                strMessage = "Ошибка при записи в таблицу KU_F665."
                            Case 380
                                strMessage = "Ошибка при записи в таблицу KONTRAKT."
                            Case 390
                                strMessage = "Ошибка при записи в таблицу SEND_LOG_PS."
                            Case 400
                                strMessage = "Ошибка при записи в таблицу SEND_LOG_VBK."
                            Case 410
                                strMessage = "Ошибка при записи в таблицу REZERV."
                            Case 415
                                strMessage = "Ошибка при записи в таблицу LOG_REZERV."
                            Case 420
                                strMessage = "Ошибка при записи в таблицу REZERV_V."
                            Case 425
                                strMessage = "Ошибка при записи в таблицу LOG_REZERV_V."
                            Case 430
                                strMessage = "Ошибка при записи в таблицу XML_VBK."
                            Case 460
                                strMessage = "Ошибка при записи в таблицу GTD."
                            Case 465
                                strMessage = "Ошибка при записи в таблицу GTD_ARJ_FTS_DETAILS."
                            Case 470
                                strMessage = "Ошибка при записи в таблицу RASPRED_OPLATA_OPLATA."
                            Case 480
                                strMessage = "Ошибка при записи в таблицу RASPRED_OPLATA_SPR_CONFIRM."
                            Case 490
                                strMessage = "Ошибка при записи в таблицу P364_DETAILS."
                            Case 500
                                strMessage = "Ошибка при записи в таблицу ZAPROS_FTS_DETAILS."
                            Case 510
                                strMessage = "Ошибка при удалении информации из таблицы ZAPROS_KFM_ALL."
                            Case 520
                                strMessage = "Ошибка при удалении информации из таблицы ZAPROS_KFM_MONITOR."
                            Case 580
                                strMessage = "Ошибка при удалении информации из таблицы REZERV_V."
                            Case 590
                                strMessage = "Ошибка при удалении информации из таблицы REZERV."
                            Case 600
                                strMessage = "Ошибка при удалении информации из таблицы LOG_GRAFIC_FILES."
                            Case 610
                                strMessage = "Ошибка при удалении информации из таблицы GRAFIC_FILES."
                            Case Else
                                strMessage = "Необработанный код возврата : " & iDefCountInf.ToString
                        End Select

                        If VB.Len(VB.Trim(strMessage)) > 0 Then
                            CountPSError = CountPSError + 1
                            Print(FileNumber, vbCrLf & "ПС № " & Text)
                            Print(FileNumber, vbCrLf & strMessage)
                            Call MsgError(strMessage, "Перенос информации по ПС № " & Text)
                        End If
                    Catch exp As Exception
                        CountPSError = CountPSError + 1
                        Print(FileNumber, vbCrLf & "ПС № " & Text)
                        ' Only exp.Message is written here, so the protocol gets a one-line reason
                        ' without the stack trace that MoveSelectPS records.
                        Print(FileNumber, vbCrLf & strMessage & vbCrLf & exp.Message.ToString)
                        Call MsgError("Ошибка: " & vbCrLf & strMessage & vbCrLf & exp.Message.ToString, "Перенос информации по ПС № " & Text)
                    Finally
                        Call gConString.Close()
                    End Try
                Next
                'После Переноса : определяем инф.состав у Резидента От и К
                Dim iBefor_1 As Integer = DefCountInf(_resident_id_from, From_After)
                Dim iBefor_2 As Integer = DefCountInf(SelectedResident_ID, To_After)
                If iBefor_1 = 0 And iBefor_2 = 0 Then Call MakeInfCount(From_Befor, From_After, To_Befor, To_After)
                Call MDI.EditDocument(MDI.MDIForm.Residents)
                ' Items.Count is read before FillChkListPS reloads the list below, so it is the
                ' number of passports processed in this run.
                strTitle = "Всего обработано Паспортов сделок : " & ChkListPS.Items.Count & vbCrLf & _
                    "Из них : " & vbCrLf & _
                    "- перенесено без ошибок      : " & CountPSSave & vbCrLf & _
                    "- не перенесено из-за ошибок : " & CountPSError
                Print(FileNumber, vbCrLf)
                Print(FileNumber, vbCrLf & strTitle)
                FileClose(FileNumber)
                'Включаем кнопку "Протокол"
                btnProtokol.Visible = True
                btnProtokol.Enabled = True
                ' Reloaded after the file is closed, so the checklist and aChkListPS show the
                ' source client's passports as the database now returns them.
                FillChkListPS()
                VB.MsgBox(strTitle, MsgBoxStyle.Information, Me.Text)
            End If
        End If
    End Sub
    Private Sub MoveAll_ver_714()
        Dim iDefCountInf As Integer
        Dim strMessage As String
        Dim strN_PS As String
        Dim From_Befor As Common.gCountInf
        Dim From_After As Common.gCountInf
        Dim To_Befor As Common.gCountInf
        Dim To_After As Common.gCountInf
        Dim IndexPS As Integer
        ' ErrorSave is incremented on return code 0 and ErrorMove on each failing or throwing
        ' passport.
        Dim ErrorSave As Integer
        Dim ErrorMove As Integer
        ' Declared outside the loop, so after the loop it still holds the message of the last
        ' passport processed.
        Dim MessageMove As String = "" 'Сообщение после переноса ПС
        Dim iBefor_1 As Integer
        Dim iBefor_2 As Integer
        Dim cmd As SqlClient.SqlCommand

        strMessage = ""
        ErrorSave = 0
        ErrorMove = 0
        'До Переноса : определяем инф.состав у Резидента От и К
        iDefCountInf = DefCountInf(_resident_id_from, From_Befor)
        If iDefCountInf = 0 Then
            iDefCountInf = DefCountInf(SelectedResident_ID, To_Befor)
            If iDefCountInf = 0 Then

                FileNumber = FreeFile()
                Try

                    If VB.Mid(VB.Trim(Common.gPathProtokol), VB.Len(VB.Trim(Common.gPathProtokol)), 1) <> "\" Then Common.gPathProtokol = Common.gPathProtokol & "\"
                    ' Opened inside the outer Try, so a failure to create the protocol file is
                    ' reported by the outer Catch instead of escaping the method.
                    FileOpen(FileNumber, Common.gPathProtokol & "MOVE_INF.TXT", OpenMode.Output)
                    Print(FileNumber, vbCrLf & "----------------------------------------------------------------------------")
                    Print(FileNumber, vbCrLf & "ПРОТОКОЛ ПЕРЕНОСА ИНФОРМАЦИИ ОТ ОДНОГО КЛИЕНТА БАНКА К ДРУГОМУ КЛИЕНТУ БАНКА")
                    Print(FileNumber, vbCrLf & "----------------------------------------------------------------------------")
                    ' The time stamp comes from Common.gBaseDate here, while MoveSelectPS,
                    ' MoveAllPS and MoveNoPS use the current clock.
                    Print(FileNumber, vbCrLf & "Дата и время переноса информации                 : " & Common.gBaseDate.ToString)
                    Print(FileNumber, vbCrLf & "Состав переносимой информации                    : Вся информация")
                    Print(FileNumber, vbCrLf & "Клиент Банка, от которого переносится информация : " & lblResidentFrom.Text.Trim)
                    Print(FileNumber, vbCrLf & "Клиент Банка, к  которому переносится информация : " & cmbResidentTo.Text.Trim)

                    ' Each passport number shown in the list is sent as @N_PS. aChkListPS is not
                    ' read in this method, so the list order alone decides the order of the moves.
                    For IndexPS = 0 To ChkListPS.Items.Count - 1
                        strN_PS = ChkListPS.Items.Item(IndexPS)
                        Try

                            ' Opened per passport and closed in the inner Finally, so a failure on
                            ' one passport leaves the connection closed for the next one.
                            Call Common.gConString.Open()
                            'Переносим информацию по конкретному ПС

                            cmd = New SqlClient.SqlCommand
                            cmd.CommandType = CommandType.StoredProcedure
                            cmd.CommandText = "PS_MOVE"
                            cmd.Connection = gConString
                            cmd.CommandTimeout = gCommandTimeout
                            'Return Value
                            cmd.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
                            'Parameters
                            cmd.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
                            cmd.Parameters.Add(New SqlClient.SqlParameter("@RESIDENT_ID_FROM", _resident_id_from))
                            cmd.Parameters.Add(New SqlClient.SqlParameter("@RESIDENT_ID_TO", SelectedResident_ID))
                            ' The passport is identified by its number here, whereas the other
                            ' passport moves pass PS_ID as @PS_ID_FROM.
                            cmd.Parameters.Add(New SqlClient.SqlParameter("@N_PS", strN_PS))

                            'Execute command
                            cmd.ExecuteNonQuery()

                            'Return Value
                            iDefCountInf = cmd.Parameters.Item("@RC").Value

                            MessageMove = ""
                            ' This method has its own code table: 0 succeeds, each listed code has
                            ' its own text, and anything else becomes an "unhandled code" message.
                            ' The same numbers mean different things than in MoveSelectPS; for
                            ' example 80 here refers to the passport itself, and there to the
                            ' account.
                            Select Case iDefCountInf
                                Case 0
                                    ErrorSave = ErrorSave + 1
                                Case 10
                                    MessageMove = "Не найден Клиент Банка, от которого переносится информация."
                                Case 20
                                    MessageMove = "Не найден Клиент Банка, к  которому переносится информация."
                                Case 30
                                    MessageMove = "Не найден ПС с указанным номером."
                                Case 40
                                    MessageMove = "Не найден ПС с указанным номером для Клиента Банка, от которого переносится информация."
                                Case 50
                                    MessageMove = "ПС с указанным номером уже есть для Клиента Банка, к которому переносится информация."
                                Case 60
                                    MessageMove = "Ошибка при переносе информации об иностранном контрагенте Клиента Банка."
                                Case 65
                                    MessageMove = "Ошибка при переносе информации о Банке иностранного контрагента."
                                Case 70
                                    MessageMove = "Ошибка при переносе информации об уполномоченном лице Клиента Банка."
                                Case 80
                                    MessageMove = "Ошибка при переносе информации Паспорта сделки."
                                Case 81
                                    MessageMove = "Ошибка при сохранении истории по ПС."
                                Case 90
                                    MessageMove = "Ошибка при переносе информации предыдущих условий контракта."
                                Case 91
                                    MessageMove = "Ошибка при переносе информации о переоформлениях ПС."
                                Case 100
                                    MessageMove = "Ошибка при переносе информации разрешений на Паспорт сделки."
                                Case 110
                                    MessageMove = "Ошибка при переносе информации Графиков платежей."
                                Case 120
                                    MessageMove = "Ошибка при переносе информации Графиков возвратов."
                                Case 130
                                    MessageMove = "Ошибка при переносе информации Траншей."
                                Case 140
                                    MessageMove = "Ошибка при переносе информации Займов."
                                Case 150
                                    MessageMove = "Ошибка при переносе информации Исполнения обязательств иным способом."
                                Case 155
                                    MessageMove = "Ошибка при переносе информации об изменении задолженности в случаях изменения кода валюты цены кредитного договора."
                                Case 160
                                    MessageMove = "Ошибка при переносе информации Счетов."
                                Case 170
                                    MessageMove = "Ошибка при переносе информации Платежей."
                                Case 171
                                    MessageMove = "Ошибка при переносе информации Журнала регистрации уведомлений о поступлении валюты РФ."
                                Case 172
                                    MessageMove = "Ошибка при переносе информации Журнала регистрации уведомлений о поступлении иностранной валюты."
                                Case 173
                                    MessageMove = "Ошибка при переносе информации Журнала регистрации писем с информацией об истекших Паспортах сделок."
                                Case 174
                                    MessageMove = "Ошибка при переносе информации Журнала регистрации писем с сальдо по Паспортам сделок."
                                Case 180
                                    MessageMove = "Ошибка при переносе информации Внесения сумм резервирования."
                                Case 190
                                    MessageMove = "Ошибка при переносе информации Возврата сумм резервирования."
                                Case 200
                                    MessageMove = "Ошибка при удалении информации Внесения сумм резервирования."
                                Case 210
                                    MessageMove = "Ошибка при переносе информации Обеспечения исполнения обязательств."
                                Case 220
                                    MessageMove = "Ошибка при переносе информации Кредитов в виде предварительной оплаты или отсрочки платежа."
                                Case 230
                                    MessageMove = "Ошибка при переносе информации Справок о подтверждающих документах."
                                Case 240
                                    MessageMove = "Ошибка при переносе информации Справок о поступлении валюты РФ."
                                Case 250
                                    MessageMove = "Ошибка при переносе информации Справок о валютных операциях."
                                Case 260
                                    MessageMove = "Ошибка при удалении информации о Паспорте сделки."
                                Case 270
                                    MessageMove = "Ошибка при изменении информации в Журнале событий."
                                Case 280
                                    MessageMove = "Ошибка при переносе информации графических образов документов."
                                Case Else
                                    MessageMove = "Необработанный код возврата : " & iDefCountInf.ToString
                            End Select
                            ' A non-empty message counts as a failure for this passport. It is
                            ' written under the passport number and shown in an error box, and the
                            ' loop continues with the next passport.
                            If VB.Len(VB.Trim(MessageMove)) > 0 Then
                                ErrorMove = ErrorMove + 1
                                Print(FileNumber, vbCrLf & "ПС № " & strN_PS)
                                Print(FileNumber, vbCrLf & MessageMove)
                                Call MsgError(MessageMove, "Перенос информации по ПС № " & strN_PS)
                            End If
                        Catch exp As Exception
                            ' An exception counts as a failure as well. MessageMove may still hold
                            ' the previous passport's text, because it is cleared only after the
                            ' call returns.
                            ErrorMove = ErrorMove + 1
                            Print(FileNumber, vbCrLf & "ПС № " & strN_PS)
                            Print(FileNumber, vbCrLf & MessageMove & vbCrLf & exp.ToString)
                            Call MsgError("Ошибка: " & vbCrLf & MessageMove & vbCrLf & exp.ToString, "Перенос информации по ПС № " & strN_PS)
                        Finally
                            Call gConString.Close()
                        End Try

                    Next


                    If VB.Len(VB.Trim(MessageMove)) > 0 Then
                        Print(FileNumber, vbCrLf & MessageMove)
                        Call MsgError(MessageMove, "Сообщение об ошибке")
                    End If

                    'Переносим остальную информацию
                    Call Common.gConString.Open()

                    ' The same command variable is reused with a new command object, so nothing
                    ' from the last passport call carries over into this stage.
                    cmd = New SqlClient.SqlCommand With {
                        .CommandType = CommandType.StoredProcedure,
                        .CommandText = "MOVE_NOPS_INF_KLIENT_TO_KLIENT",
                        .Connection = gConString,
                        .CommandTimeout = gCommandTimeout
                    }
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@RESIDENT_ID_FROM", _resident_id_from))
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@RESIDENT_ID_TO", SelectedResident_ID))
                    cmd.ExecuteNonQuery()

                    'Return Value
                    iDefCountInf = cmd.Parameters.Item("@RC").Value

                    MessageMove = ""
                    strMessage = ""
                    ' Only 0 and the listed codes produce text. There is no Case Else, so an
                    ' unknown nonzero code leaves both strings empty and nothing is logged or
                    ' shown.
                    Select Case iDefCountInf
                        Case 0
                            ' strMessage is set only on success, and it drives the information box
                            ' shown after the Finally.
                            strMessage = "Операция выполнена."
                        Case 60
                            MessageMove = "Ошибка при переносе информации об Иностранном контрагенте Клиента Банка."
                        Case 65
                            MessageMove = "Ошибка при переносе информации о Банке Иностранного контрагента."
                        Case 70
                            MessageMove = "Ошибка при переносе информации об уполномоченном лице Клиента Банка."
                        Case 160
                            MessageMove = "Ошибка при переносе информации Счетов."
                        Case 170
                            MessageMove = "Ошибка при переносе информации Платежей."
                        Case 171
                            MessageMove = "Ошибка при переносе информации Журнала регистрации уведомлений о поступлении валюты РФ."
                        Case 172
                            MessageMove = "Ошибка при переносе информации Журнала регистрации уведомлений о поступлении иностранной валюты."
                        Case 180
                            MessageMove = "Ошибка при переносе информации Внесения сумм резервирования."
                        Case 190
                            MessageMove = "Ошибка при переносе информации Возврата сумм резервирования."
                        Case 200
                            MessageMove = "Ошибка при удалении информации Внесения сумм резервирования."
                        Case 250
                            MessageMove = "Ошибка при переносе информации Справок о валютных операциях."
                        Case 270
                            MessageMove = "Ошибка при изменении информации в Журнале событий."
                        Case 280
                            MessageMove = "Ошибка при переносе информации графических образов документов."
                    End Select

                    If VB.Len(VB.Trim(MessageMove)) > 0 Then
                        Print(FileNumber, vbCrLf & MessageMove)
                        Call MsgError(MessageMove, "Сообщение об ошибке")
                    End If

                    ' Closed here on success and again in the Finally. SqlConnection.Close on a
                    ' closed connection does nothing, so calling it twice is harmless.
                    Call gConString.Close()


                    'После Переноса : определяем инф.состав у Резидента От и К
                    iBefor_1 = DefCountInf(_resident_id_from, From_After)
                    iBefor_2 = DefCountInf(SelectedResident_ID, To_After)
                    ' Runs while the protocol file is still open; the Finally that closes it comes
                    ' after this call.
                    If iBefor_1 = 0 And iBefor_2 = 0 Then Call MakeInfCount(From_Befor, From_After, To_Befor, To_After)

                Catch exp As Exception
                    Print(FileNumber, vbCrLf & MessageMove & vbCrLf & exp.ToString)
                    Call MsgError("Ошибка: " & vbCrLf & MessageMove & vbCrLf & exp.ToString, "Сообщение об ошибке")
                Finally
                    Call gConString.Close()
                    FileClose(FileNumber)
                    btnProtokol.Enabled = True
                End Try

                Call MDI.EditDocument(MDI.MDIForm.Residents)
                ' Reloaded after the Try, so the checklist reflects the database even when one of
                ' the stages failed.
                FillChkListPS()

                If VB.Len(VB.Trim(strMessage)) > 0 Then VB.MsgBox(strMessage, MsgBoxStyle.Information, Me.Text)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Moves all of the source client's data to the target in one call to dbo.RESIDENTS_MOVE. The
    ''' command is created and run through the shared BCCAS SQL helpers rather than the form's own
    ''' connection. A status other than success is turned into an exception, so the protocol and the
    ''' error box receive the helper's error message. The procedure's return value is then mapped to
    ''' a message. As in the other methods, both clients are counted before and after the move.
    ''' </summary>
    Private Sub MoveAll()
        Dim iDefCountInf As Integer
        Dim ReturnValue As Integer 'Код возврата процедуры RESIDENTS_MOVE
        Dim strMessage As String
        ' Holds the status, the error and the return value produced by ExecuteCommand for the
        ' single procedure call.
        Dim CommandInfo As BCCAS.Security.ExecuteInfo
        Dim From_Befor As Common.gCountInf
        Dim From_After As Common.gCountInf
        Dim To_Befor As Common.gCountInf
        Dim To_After As Common.gCountInf

        Dim MessageMove As String = "" 'Сообщение после переноса ПС


        strMessage = ""

        'До Переноса : определяем инф.состав у Резидента От и К
        iDefCountInf = DefCountInf(_resident_id_from, From_Befor)
        If iDefCountInf = 0 Then
            iDefCountInf = DefCountInf(SelectedResident_ID, To_Befor)
            If iDefCountInf = 0 Then

                FileNumber = FreeFile()
                Try
                    ' Same trailing-backslash handling as in MoveSelectPS, but done inside the
                    ' Try, so a bad path or a failed FileOpen is reported by the Catch below.
                    If VB.Mid(VB.Trim(Common.gPathProtokol), VB.Len(VB.Trim(Common.gPathProtokol)), 1) <> "\" Then Common.gPathProtokol = Common.gPathProtokol & "\"
                    FileOpen(FileNumber, Common.gPathProtokol & "MOVE_INF.TXT", OpenMode.Output)
                    Print(FileNumber, vbCrLf & "----------------------------------------------------------------------------")
                    Print(FileNumber, vbCrLf & "ПРОТОКОЛ ПЕРЕНОСА ИНФОРМАЦИИ ОТ ОДНОГО КЛИЕНТА БАНКА К ДРУГОМУ КЛИЕНТУ БАНКА")
                    Print(FileNumber, vbCrLf & "----------------------------------------------------------------------------")
                    Print(FileNumber, vbCrLf & "Дата и время переноса информации                 : " & Common.gBaseDate.ToString)
                    Print(FileNumber, vbCrLf & "Состав переносимой информации                    : Вся информация")
                    Print(FileNumber, vbCrLf & "Клиент Банка, от которого переносится информация : " & lblResidentFrom.Text.Trim)
                    Print(FileNumber, vbCrLf & "Клиент Банка, к  которому переносится информация : " & cmbResidentTo.Text.Trim)


                    'Переносим информацию
                    'Вызываем хранимую процедуру

                    Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.RESIDENTS_MOVE", CommandType.StoredProcedure)

                    ' Only input parameters are added here. The result code is read from
                    ' CommandInfo.ReturnValue instead of an @RC output parameter.
                    With cmd.Parameters
                        'Входные параметры
                        .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                        .AddWithValue("@RESIDENT_ID_FROM", _resident_id_from)
                        .AddWithValue("@RESIDENT_ID_TO", SelectedResident_ID)
                        .AddWithValue("@UID", BCCAS.Current.User.UID)
                    End With

                    'Execute command
                    CommandInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)

                    ' A failed execution is thrown so it takes the same Catch path as other
                    ' errors. MessageMove is still empty at that point, so only the exception text
                    ' is logged.
                    If CommandInfo.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
                        Throw New Exception("Ошибка выполнения хранимой процедуры RESIDENTS_MOVE. " & CommandInfo.Error.Message)
                    End If

                    'Return Value
                    ReturnValue = CommandInfo.ReturnValue
                    MessageMove = ""
                    strMessage = ""
                    ' Code table for RESIDENTS_MOVE. It includes 440 for ZARUBEZH_SCHET, which the
                    ' per-passport tables lack. Unlisted codes produce an "unhandled return code"
                    ' message with the number appended, and 0 sets the success text instead.
                    Select Case ReturnValue
                        Case 0
                            strMessage = "Операция выполнена."
                        Case 10
                            MessageMove = "Не найден Клиент Банка, от которого переносится информация."
                        Case 20
                            MessageMove = "Не найден Клиент Банка, к  которому переносится информация."
                        Case 30
                            MessageMove = "Не найден ПС с указанным номером."
                        Case 40
                            MessageMove = "Не найден ПС с указанным номером для Клиента Банка, от которого переносится информация."
                        Case 50
                            MessageMove = "ПС с указанным номером уже есть для Клиента Банка, к которому переносится информация."
                        Case 60
                            MessageMove = "Ошибка при переносе информации об иностранном контрагенте Клиента Банка."
                        Case 65
                            MessageMove = "Ошибка при записи в таблицу LOG_IN_PART."
                        Case 70
                            MessageMove = "Ошибка при переносе информации о Банке иностранного контрагента."
                        Case 75
                            MessageMove = "Ошибка при записи в таблицу LOG_IN_PART_BANKS."
                        Case 80
                            MessageMove = "Ошибка при переносе информации Счёта."
                        Case 85
                            MessageMove = "Ошибка при записи в таблицу LOG_SCHET."
                        Case 90
                            MessageMove = "Ошибка при переносе информации об уполномоченном лице Клиента Банка."
                        Case 95
                            MessageMove = "Ошибка при записи в таблицу LOG_UPOLNOMR."
                        Case 100
                            MessageMove = "Ошибка при переносе информации о Договоре."
                        Case 105
                            MessageMove = "Ошибка при записи в таблицу LOG_DOGOVOR."
                        Case 110
                            MessageMove = "Ошибка при переносе информации об основном Нерезиденте."
                        Case 120
                            MessageMove = "Ошибка при переносе информации Паспорта сделки."
                        Case 125
                            MessageMove = "Ошибка при записи в таблицу LOG_PS."
                        Case 130
                            MessageMove = "Ошибка при переносе информации разрешений на Паспорт сделки."
                        Case 135
                            MessageMove = "Ошибка при записи в таблицу LOG_RAZRESH."
                        Case 140
                            MessageMove = "Ошибка при переносе информации Займов."
                        Case 145
                            MessageMove = "Ошибка при записи в таблицу LOG_ZAIM."
                        Case 150
                            MessageMove = "Ошибка при переносе информации предыдущих условий контракта."
                        Case 155
                            MessageMove = "Ошибка при записи в таблицу LOG_KREDIT."
                        Case 160
                            MessageMove = "Ошибка при переносе информации Обеспечения исполнения обязательств."
                        Case 165
                            MessageMove = "Ошибка при записи в таблицу LOG_OBESPECH."
                        Case 170
                            MessageMove = "Ошибка при переносе информации Исполнения обязательств иным способом."
                        Case 175
                            MessageMove = "Ошибка при записи в таблицу LOG_ISPOLNEN."
                        Case 180
                            MessageMove = "Ошибка при переносе информации Траншей."
                        Case 185
                            MessageMove = "Ошибка при записи в таблицу LOG_TRANSH."
                        Case 190
                            MessageMove = "Ошибка при переносе информации Графиков платежей."
                        Case 195
                            MessageMove = "Ошибка при записи в таблицу LOG_GRAF_PLAT."
                        Case 200
                            MessageMove = "Ошибка при переносе информации Графиков возвратов."
                        Case 205
                            MessageMove = "Ошибка при записи в таблицу LOG_GRAF_VOZVR."
                        Case 210
                            MessageMove = "Ошибка при переносе информации об изменении задолженности в случаях изменения кода валюты цены кредитного договора."
                        Case 215
                            MessageMove = "Ошибка при записи в таблицу LOG_PS_IZMEN_ZADOL."
                        Case 220
                            MessageMove = "Ошибка при переносе информации о переоформлениях ПС."
                        Case 225
                            MessageMove = "Ошибка при записи в таблицу LOG_PS_MOD."
                        Case 230
                            MessageMove = "Ошибка при записи в таблицу PS_PEREVOD."
                        Case 240
                            MessageMove = "Ошибка при записи в таблицу PS_IV_I."
                        Case 250
                            MessageMove = "Ошибка при записи в таблицу PS_IV_I_VBK."
                        Case 260
                            MessageMove = "Ошибка при записи в таблицу PS_IV_II."
                        Case 270
                            MessageMove = "Ошибка при записи в таблицу PS_IV_II_VBK."
                        Case 280
                            MessageMove = "Ошибка при переносе информации Платежей."
                        Case 285
                            MessageMove = "Ошибка при записи в таблицу LOG_OPLATA."
                        Case 290
                            MessageMove = "Ошибка при переносе информации Платежей в других банках."
                        Case 295
                            MessageMove = "Ошибка при записи в таблицу LOG_OPLATA_VBK."
                        Case 300
                            MessageMove = "Ошибка при переносе информации Справок о подтверждающих документах."
                        Case 305
                            MessageMove = "Ошибка при записи в таблицу LOG_SPR_CONFIRM."
                        Case 310
                            MessageMove = "Ошибка при переносе информации Справок о подтверждающих документах в других банках."
                        Case 315
                            MessageMove = "Ошибка при записи в таблицу LOG_SPR_CONFIRM_VBK."
                        Case 320
                            MessageMove = "Ошибка при переносе информации Справок о валютных операциях."
                        Case 325
                            MessageMove = "Ошибка при записи в таблицу LOG_SPR_VAL_OPR."
                        Case 330
                            MessageMove = "Ошибка при переносе информации Справок о поступлении валюты РФ."
                        Case 335
                            MessageMove = "Ошибка при записи в таблицу LOG_SPR_RUB."
                        Case 340
                            MessageMove = "Ошибка при переносе информации графических образов документов."
                        Case 345
                            MessageMove = "Ошибка при записи в таблицу LOG_GRAFIC_FILES."
                        Case 350
                            MessageMove = "Ошибка при переносе информации о выявленных нарушениях."
                        Case 360
                            MessageMove = "Ошибка при переносе информации о выявленных нарушениях, отравленных в ЦБ."
                        Case 370
                            MessageMove = "Ошибка при записи в таблицу KU_F665."
                        Case 380
                            MessageMove = "Ошибка при записи в таблицу KONTRAKT."
                        Case 390
                            MessageMove = "Ошибка при записи в таблицу SEND_LOG_PS."
                        Case 400
                            MessageMove = "Ошибка при записи в таблицу SEND_LOG_VBK."
                        Case 410
                            MessageMove = "Ошибка при записи в таблицу REZERV."
                        Case 415
                            MessageMove = "Ошибка при записи в таблицу LOG_REZERV."
                        Case 420
                            MessageMove = "Ошибка при записи в таблицу REZERV_V."
                        Case 425
                            MessageMove = "Ошибка при записи в таблицу LOG_REZERV_V."
                        Case 430
                            MessageMove = "Ошибка при записи в таблицу XML_VBK."
                        Case 440
                            MessageMove = "Ошибка при записи в таблицу ZARUBEZH_SCHET."
                        Case 460
                            MessageMove = "Ошибка при записи в таблицу GTD."
                        Case 465
                            MessageMove = "Ошибка при записи в таблицу GTD_ARJ_FTS_DETAILS."
                        Case 470
                            MessageMove = "Ошибка при записи в таблицу RASPRED_OPLATA_OPLATA."
                        Case 480
                            MessageMove = "Ошибка при записи в таблицу RASPRED_OPLATA_SPR_CONFIRM."
                        Case 490
                            MessageMove = "Ошибка при записи в таблицу P364_DETAILS."
                        Case 500
                            MessageMove = "Ошибка при записи в таблицу ZAPROS_FTS_DETAILS."
                        Case 505
                            MessageMove = "Ошибка при записи в таблицу LOG_IN_OUT."
                        Case 510
                            MessageMove = "Ошибка при удалении информации из таблицы ZAPROS_KFM_ALL."
                        Case 520
                            MessageMove = "Ошибка при удалении информации из таблицы ZAPROS_KFM_MONITOR."
                        Case 580
                            MessageMove = "Ошибка при удалении информации из таблицы REZERV_V."
                        Case 590
                            MessageMove = "Ошибка при удалении информации из таблицы REZERV."
                        Case 600
                            MessageMove = "Ошибка при удалении информации из таблицы LOG_GRAFIC_FILES."
                        Case 610
                            MessageMove = "Ошибка при удалении информации из таблицы GRAFIC_FILES."
                        Case 700
                            MessageMove = "Ошибка при записи в таблицу U4512_ECKR_DETAILS."
                        Case 710
                            MessageMove = "Ошибка при записи в таблицу U4512_ECVT_DETAILS."
                        Case 720
                            MessageMove = "Ошибка при записи в таблицу U4512_ESKR_DETAILS."
                        Case 730
                            MessageMove = "Ошибка при записи в таблицу U4512_ESVT_DETAILS."
                        Case 800
                            MessageMove = "Ошибка при записи в таблицу PS_SALDO_ZADOL."
                        Case Else
                            MessageMove = "Необработанный код возврата : " & ReturnValue.ToString
                    End Select


                    ' Errors go both to the protocol and to an error box. Success writes nothing
                    ' here and is announced after the Finally, once the file is closed.
                    If MessageMove.Trim.Length > 0 Then
                        Print(FileNumber, vbCrLf & MessageMove)
                        Call MsgError(MessageMove, "Сообщение об ошибке")
                    End If

                    'После Переноса : определяем инф.состав у Резидента От и К
                    Dim iBefor_1 As Integer = DefCountInf(_resident_id_from, From_After)
                    Dim iBefor_2 As Integer = DefCountInf(SelectedResident_ID, To_After)
                    If iBefor_1 = 0 And iBefor_2 = 0 Then Call MakeInfCount(From_Befor, From_After, To_Befor, To_After)

                Catch exp As Exception
                    ' Logs only exp.Message. MessageMove is empty when the exception came from the
                    ' status check above or from opening the file.
                    Print(FileNumber, vbCrLf & MessageMove & vbCrLf & exp.Message.ToString)
                    Call MsgError("Ошибка: " & vbCrLf & MessageMove & vbCrLf & exp.Message.ToString, "Сообщение об ошибке")
                Finally
                    ' Runs on every path: it closes the connection (a no-op when it was not
                    ' opened), closes the protocol file so the table is complete, and shows and
                    ' enables the protocol button.
                    Call gConString.Close()
                    FileClose(FileNumber)
                    'Включаем кнопку "Протокол"
                    btnProtokol.Visible = True
                    btnProtokol.Enabled = True
                End Try

                Call MDI.EditDocument(MDI.MDIForm.Residents)
                ' Reloads the source client's passports from the database after the file is
                ' closed, so the checklist and aChkListPS match what remains for the source.
                FillChkListPS()

                ' strMessage is non-empty only when the return code was 0, so the information box
                ' appears only after a successful move.
                If VB.Len(VB.Trim(strMessage)) > 0 Then VB.MsgBox(strMessage, MsgBoxStyle.Information, Me.Text)

            End If
        End If

    End Sub
    ''' <summary>
    ''' Moves only the client data that is not tied to a passport, through
    ''' MOVE_NOPS_INF_KLIENT_TO_KLIENT on the form's own connection. It uses the same before/after
    ''' counts, protocol header and error handling as MoveAll. Its code table has no Case Else, so
    ''' an unlisted nonzero code writes nothing and shows no message. It leaves the passport list as
    ''' it is and only enables, not shows, the protocol button.
    ''' </summary>
    Private Sub MoveNoPS()
        Dim iDefCountInf As Integer
        Dim strMessage As String
        Dim From_Befor As Common.gCountInf
        Dim From_After As Common.gCountInf
        Dim To_Befor As Common.gCountInf
        Dim To_After As Common.gCountInf

        Dim MessageMove As String = "" 'Сообщение после переноса ПС


        strMessage = ""

        'До Переноса : определяем инф.состав у Резидента От и К
        iDefCountInf = DefCountInf(_resident_id_from, From_Befor)
        ' As in the other move methods, both counts must succeed before the procedure runs, or the
        ' method ends without writing a protocol.
        If iDefCountInf = 0 Then
            iDefCountInf = DefCountInf(SelectedResident_ID, To_Befor)
            If iDefCountInf = 0 Then

                FileNumber = FreeFile()
                Try
                    If VB.Mid(VB.Trim(Common.gPathProtokol), VB.Len(VB.Trim(Common.gPathProtokol)), 1) <> "\" Then Common.gPathProtokol = Common.gPathProtokol & "\"
                    FileOpen(FileNumber, Common.gPathProtokol & "MOVE_INF.TXT", OpenMode.Output)
                    Print(FileNumber, vbCrLf & "----------------------------------------------------------------------------")
                    Print(FileNumber, vbCrLf & "ПРОТОКОЛ ПЕРЕНОСА ИНФОРМАЦИИ ОТ ОДНОГО КЛИЕНТА БАНКА К ДРУГОМУ КЛИЕНТУ БАНКА")
                    Print(FileNumber, vbCrLf & "----------------------------------------------------------------------------")
                    Print(FileNumber, vbCrLf & "Дата и время переноса информации                 : " & Date.Now.ToString)
                    ' The header names this scope explicitly, so the protocol can be told apart
                    ' from one written by the passport moves.
                    Print(FileNumber, vbCrLf & "Состав переносимой информации                    : Информация по непаспортизируемым контрактам")
                    Print(FileNumber, vbCrLf & "Клиент Банка, от которого переносится информация : " & lblResidentFrom.Text.Trim)
                    Print(FileNumber, vbCrLf & "Клиент Банка, к  которому переносится информация : " & cmbResidentTo.Text.Trim)

                    'Переносим информацию
                    Call Common.gConString.Open()

                    Dim cmd As SqlClient.SqlCommand
                    ' The procedure gets the bank, both client IDs and the @RC output parameter,
                    ' but no user ID.
                    cmd = New SqlClient.SqlCommand With {
                        .CommandType = CommandType.StoredProcedure,
                        .CommandText = "MOVE_NOPS_INF_KLIENT_TO_KLIENT",
                        .Connection = gConString,
                        .CommandTimeout = gCommandTimeout
                    }
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@RESIDENT_ID_FROM", _resident_id_from))
                    cmd.Parameters.Add(New SqlClient.SqlParameter("@RESIDENT_ID_TO", SelectedResident_ID))
                    cmd.ExecuteNonQuery()

                    'Return Value
                    iDefCountInf = cmd.Parameters.Item("@RC").Value

                    MessageMove = ""
                    strMessage = ""
                    ' Only 0 and the listed codes are handled. Success sets strMessage for the
                    ' final box, and each listed failure sets MessageMove for the protocol and the
                    ' error box.
                    Select Case iDefCountInf
                        Case 0
                            strMessage = "Операция выполнена."
                        Case 60
                            MessageMove = "Ошибка при переносе информации об Иностранном контрагенте Клиента Банка."
                        Case 65
                            MessageMove = "Ошибка при переносе информации о Банке Иностранного контрагента."
                        Case 70
                            MessageMove = "Ошибка при переносе информации об уполномоченном лице Клиента Банка."
                        Case 160
                            MessageMove = "Ошибка при переносе информации Счетов."
                        Case 170
                            MessageMove = "Ошибка при переносе информации Платежей."
                        Case 171
                            MessageMove = "Ошибка при переносе информации Журнала регистрации уведомлений о поступлении валюты РФ."
                        Case 172
                            MessageMove = "Ошибка при переносе информации Журнала регистрации уведомлений о поступлении иностранной валюты."
                        Case 180
                            MessageMove = "Ошибка при переносе информации Внесения сумм резервирования."
                        Case 190
                            MessageMove = "Ошибка при переносе информации Возврата сумм резервирования."
                        Case 200
                            MessageMove = "Ошибка при удалении информации Внесения сумм резервирования."
                        Case 250
                            MessageMove = "Ошибка при переносе информации Справок о валютных операциях."
                        Case 270
                            MessageMove = "Ошибка при изменении информации в Журнале событий."
                    End Select

                    If VB.Len(VB.Trim(MessageMove)) > 0 Then
                        Print(FileNumber, vbCrLf & MessageMove)
                        Call MsgError(MessageMove, "Сообщение об ошибке")
                    End If

                    'После Переноса : определяем инф.состав у Резидента От и К
                    Dim iBefor_1 As Integer = DefCountInf(_resident_id_from, From_After)
                    Dim iBefor_2 As Integer = DefCountInf(SelectedResident_ID, To_After)
                    ' Called inside the Try, so the protocol file is still open; the Finally
                    ' closes it afterwards.
                    If iBefor_1 = 0 And iBefor_2 = 0 Then Call MakeInfCount(From_Befor, From_After, To_Befor, To_After)

                Catch exp As Exception
                    Print(FileNumber, vbCrLf & MessageMove & vbCrLf & exp.Message.ToString)
                    Call MsgError("Ошибка: " & vbCrLf & MessageMove & vbCrLf & exp.Message.ToString, "Сообщение об ошибке")
                Finally
                    Call gConString.Close()
                    FileClose(FileNumber)
                    ' The button is enabled but its visibility is not changed here, unlike in
                    ' MoveAll and the passport moves.
                    btnProtokol.Enabled = True
                End Try

                Call MDI.EditDocument(MDI.MDIForm.Residents)
                ' Shown only on code 0. The passport list is not reloaded by this method.
                If VB.Len(VB.Trim(strMessage)) > 0 Then VB.MsgBox(strMessage, MsgBoxStyle.Information, Me.Text)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the protocol in Notepad without taking focus and without waiting for Notepad to close.
    ''' The path is gPathProtokol plus the file name with no separator added, so it relies on a move
    ''' method having appended the trailing backslash. The button is enabled only after one of those
    ''' methods ran.
    ''' </summary>
    Private Sub btnProtokol_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProtokol.Click
        Call Shell("notepad.exe " & Common.gPathProtokol & "MOVE_INF.TXT", AppWinStyle.NormalNoFocus, False, -1)
    End Sub
    'Определение информационного состава 
    Private Function DefCountInf(ByVal intRESIDENT_ID As Integer, ByRef CountInf As Common.gCountInf) As Integer
        Dim dsCount As New DataSet
        Dim iResult As Integer

        Try
            ' SqlDataAdapter.Fill opens a closed connection itself and closes it again. The
            ' Finally below still closes it, so callers' own Open calls succeed afterwards.
            Dim cmd As New SqlClient.SqlDataAdapter("EXECUTE COUNT_INF @BANK_ID	   = " & BCCAS.Current.Bank.ID.ToString & ", " & _
             " @RESIDENT_ID = " & intRESIDENT_ID.ToString & ", " & _
             " @PS_ID       = NULL", Common.gConString)
            cmd.SelectCommand.CommandTimeout = Common.gCommandTimeout
            cmd.Fill(dsCount)

            ' An empty result returns 8 before any field is assigned, so the caller's structure
            ' keeps its earlier values.
            If dsCount.Tables(0).Rows.Count <= 0 Then
                iResult = 8
                Return iResult
            End If

            ' Every column is read from the first row. A missing column, or a value that cannot be
            ' converted to its field, throws and yields 16 through the Catch.
            CountInf.COUNT_GRAF_PLAT = dsCount.Tables(0).Rows(0).Item("COUNT_GRAF_PLAT")
            CountInf.COUNT_GRAF_VOZVR = dsCount.Tables(0).Rows(0).Item("COUNT_GRAF_VOZVR")
            CountInf.COUNT_ISPOLNEN = dsCount.Tables(0).Rows(0).Item("COUNT_ISPOLNEN")
            CountInf.COUNT_KREDIT = dsCount.Tables(0).Rows(0).Item("COUNT_KREDIT")
            CountInf.COUNT_OBESPECH = dsCount.Tables(0).Rows(0).Item("COUNT_OBESPECH")
            CountInf.COUNT_OPLATA_ALL = dsCount.Tables(0).Rows(0).Item("COUNT_OPLATA_ALL")
            CountInf.COUNT_OPLATA_NO_PS = dsCount.Tables(0).Rows(0).Item("COUNT_OPLATA_NO_PS")
            CountInf.COUNT_OPLATA_PS = dsCount.Tables(0).Rows(0).Item("COUNT_OPLATA_PS")
            CountInf.COUNT_PARTNER = dsCount.Tables(0).Rows(0).Item("COUNT_PARTNER")
            CountInf.COUNT_PS_ALL = dsCount.Tables(0).Rows(0).Item("COUNT_PS_ALL")
            CountInf.COUNT_PS_HISTORY = dsCount.Tables(0).Rows(0).Item("COUNT_PS_HISTORY")
            CountInf.COUNT_PS_KONTR = dsCount.Tables(0).Rows(0).Item("COUNT_PS_KONTR")
            CountInf.COUNT_PS_KRED = dsCount.Tables(0).Rows(0).Item("COUNT_PS_KRED")
            CountInf.COUNT_RAZRESH = dsCount.Tables(0).Rows(0).Item("COUNT_RAZRESH")
            CountInf.COUNT_RESIDENT = dsCount.Tables(0).Rows(0).Item("COUNT_RESIDENT")
            CountInf.COUNT_REZER_VNES = dsCount.Tables(0).Rows(0).Item("COUNT_REZER_VNES")
            CountInf.COUNT_REZER_VOZVR = dsCount.Tables(0).Rows(0).Item("COUNT_REZER_VOZVR")
            CountInf.COUNT_SCHET = dsCount.Tables(0).Rows(0).Item("COUNT_SCHET")
            CountInf.COUNT_SPR_CONFIRM_ALL = dsCount.Tables(0).Rows(0).Item("COUNT_SPR_CONFIRM_ALL")
            CountInf.COUNT_SPR_CONFIRM_ROWS = dsCount.Tables(0).Rows(0).Item("COUNT_SPR_CONFIRM_ROWS")
            CountInf.COUNT_SPR_RUB_ALL = dsCount.Tables(0).Rows(0).Item("COUNT_SPR_RUB_ALL")
            CountInf.COUNT_SPR_RUB_ROWS = dsCount.Tables(0).Rows(0).Item("COUNT_SPR_RUB_ROWS")
            CountInf.COUNT_SPR_VAL_OPR_ALL = dsCount.Tables(0).Rows(0).Item("COUNT_SPR_VAL_OPR_ALL")
            CountInf.COUNT_SPR_VAL_OPR_ROWS = dsCount.Tables(0).Rows(0).Item("COUNT_SPR_VAL_OPR_ROWS")
            CountInf.COUNT_TRANSH = dsCount.Tables(0).Rows(0).Item("COUNT_TRANSH")
            CountInf.COUNT_UPOLNOMR = dsCount.Tables(0).Rows(0).Item("COUNT_UPOLNOMR")
            CountInf.COUNT_ZAIM = dsCount.Tables(0).Rows(0).Item("COUNT_ZAIM")

            ' Zero is the only value callers accept as success before they go on to move data or
            ' to write the protocol table.
            Return 0
        Catch ex As Exception
            ' The error box names the failing count and the exception text, then 16 is returned so
            ' the caller can stop or skip the table.
            Call MsgError("Ошибка определения информационного состава у Клиентов Банка." & VB.vbCrLf & ex.ToString, "Сообщение об ошибке")
            Return 16
        Finally
            Call gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Appends a fixed-width table to the open protocol file, one row per counted category, with
    ''' the count before, after and the difference for each client. For the source the difference is
    ''' before minus after (what left it); for the target it is after minus before (what arrived).
    ''' Example: partners going 5 to 2 at the source and 1 to 4 at the target give 3 and 3. It
    ''' writes to FileNumber and must be called while that file is open.
    ''' </summary>
    Private Sub MakeInfCount(ByVal From_Befor As Common.gCountInf, ByVal From_After As Common.gCountInf, ByVal To_Befor As Common.gCountInf, ByVal To_After As Common.gCountInf)
        ' The title and the empty line that follows separate the table from the header or the
        ' per-passport errors written before it.
        Print(FileNumber, vbCrLf & "Информационный состав у Клиентов Банка до и после переноса информации :")
        Print(FileNumber, vbCrLf & "") 'Пустая строка

        Print(FileNumber, vbCrLf & "---------------------------------------------------------------------------------------------------")
        ' Each data cell is a space, the value padded left to 6 characters, then a space, which
        ' fills the 8-character columns of this header. A count above 999999 would push that row's
        ' borders out of line.
        Print(FileNumber, vbCrLf & "| № |  Наименование переносимой информации  | Клиент Банка, от которого| Клиент Банка, к которому |")
        Print(FileNumber, vbCrLf & "|п/п|                                       |  переносится информация  |  переносится информация  |")
        Print(FileNumber, vbCrLf & "|   |                                       |--------|--------|--------|--------|--------|--------|")
        Print(FileNumber, vbCrLf & "|   |                                       |   до   |  после | разница|   до   |  после | разница|")
        ' The rows follow in a fixed order, numbered 1 to 22. Sub-rows 4.1/4.2 and 7.1/7.2 split
        ' the totals above them, and some rows continue their label on extra lines with empty
        ' cells.
        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'Иностранные Контрагенты
        Print(FileNumber, vbCrLf & "| 1 | Иностранные Контрагенты               | " & CStr(From_Befor.COUNT_PARTNER).PadLeft(6) & " | " & CStr(From_After.COUNT_PARTNER).PadLeft(6) & " | " & CStr(From_Befor.COUNT_PARTNER - From_After.COUNT_PARTNER).PadLeft(6) & " | " & CStr(To_Befor.COUNT_PARTNER).PadLeft(6) & " | " & CStr(To_After.COUNT_PARTNER).PadLeft(6) & " | " & CStr(To_After.COUNT_PARTNER - To_Befor.COUNT_PARTNER).PadLeft(6) & " |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'Уполномоченные лица
        Print(FileNumber, vbCrLf & "| 2 | Уполномоченные лица                   | " & CStr(From_Befor.COUNT_UPOLNOMR).PadLeft(6) & " | " & CStr(From_After.COUNT_UPOLNOMR).PadLeft(6) & " | " & CStr(From_Befor.COUNT_UPOLNOMR - From_After.COUNT_UPOLNOMR).PadLeft(6) & " | " & CStr(To_Befor.COUNT_UPOLNOMR).PadLeft(6) & " | " & CStr(To_After.COUNT_UPOLNOMR).PadLeft(6) & " | " & CStr(To_After.COUNT_UPOLNOMR - To_Befor.COUNT_UPOLNOMR).PadLeft(6) & " |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'Счета
        Print(FileNumber, vbCrLf & "| 3 | Счета                                 | " & CStr(From_Befor.COUNT_SCHET).PadLeft(6) & " | " & CStr(From_After.COUNT_SCHET).PadLeft(6) & " | " & CStr(From_Befor.COUNT_SCHET - From_After.COUNT_SCHET).PadLeft(6) & " | " & CStr(To_Befor.COUNT_SCHET).PadLeft(6) & " | " & CStr(To_After.COUNT_SCHET).PadLeft(6) & " | " & CStr(To_After.COUNT_SCHET - To_Befor.COUNT_SCHET).PadLeft(6) & " |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'ПС - всего
        Print(FileNumber, vbCrLf & "| 4 | Паспорта сделок - всего               | " & CStr(From_Befor.COUNT_PS_ALL).PadLeft(6) & " | " & CStr(From_After.COUNT_PS_ALL).PadLeft(6) & " | " & CStr(From_Befor.COUNT_PS_ALL - From_After.COUNT_PS_ALL).PadLeft(6) & " | " & CStr(To_Befor.COUNT_PS_ALL).PadLeft(6) & " | " & CStr(To_After.COUNT_PS_ALL).PadLeft(6) & " | " & CStr(To_After.COUNT_PS_ALL - To_Befor.COUNT_PS_ALL).PadLeft(6) & " |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'в том числе: ПС по контрактам
        Print(FileNumber, vbCrLf & "|4.1| в том числе: ПС по контрактам         | " & CStr(From_Befor.COUNT_PS_KONTR).PadLeft(6) & " | " & CStr(From_After.COUNT_PS_KONTR).PadLeft(6) & " | " & CStr(From_Befor.COUNT_PS_KONTR - From_After.COUNT_PS_KONTR).PadLeft(6) & " | " & CStr(To_Befor.COUNT_PS_KONTR).PadLeft(6) & " | " & CStr(To_After.COUNT_PS_KONTR).PadLeft(6) & " | " & CStr(To_After.COUNT_PS_KONTR - To_Befor.COUNT_PS_KONTR).PadLeft(6) & " |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'в том числе: ПС по кредитным договорам
        Print(FileNumber, vbCrLf & "|4.2| в том числе: ПС по кредитным договорам| " & CStr(From_Befor.COUNT_PS_KRED).PadLeft(6) & " | " & CStr(From_After.COUNT_PS_KRED).PadLeft(6) & " | " & CStr(From_Befor.COUNT_PS_KRED - From_After.COUNT_PS_KRED).PadLeft(6) & " | " & CStr(To_Befor.COUNT_PS_KRED).PadLeft(6) & " | " & CStr(To_After.COUNT_PS_KRED).PadLeft(6) & " | " & CStr(To_After.COUNT_PS_KRED - To_Befor.COUNT_PS_KRED).PadLeft(6) & " |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'Дополнения и изменения к ПС
        Print(FileNumber, vbCrLf & "| 5 | Дополнения и изменения к ПС           | " & CStr(From_Befor.COUNT_PS_HISTORY).PadLeft(6) & " | " & CStr(From_After.COUNT_PS_HISTORY).PadLeft(6) & " | " & CStr(From_Befor.COUNT_PS_HISTORY - From_After.COUNT_PS_HISTORY).PadLeft(6) & " | " & CStr(To_Befor.COUNT_PS_HISTORY).PadLeft(6) & " | " & CStr(To_After.COUNT_PS_HISTORY).PadLeft(6) & " | " & CStr(To_After.COUNT_PS_HISTORY - To_Befor.COUNT_PS_HISTORY).PadLeft(6) & " |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'Разрешения к ПС
        Print(FileNumber, vbCrLf & "| 6 | Разрешения к ПС                       | " & CStr(From_Befor.COUNT_RAZRESH).PadLeft(6) & " | " & CStr(From_After.COUNT_RAZRESH).PadLeft(6) & " | " & CStr(From_Befor.COUNT_RAZRESH - From_After.COUNT_RAZRESH).PadLeft(6) & " | " & CStr(To_Befor.COUNT_RAZRESH).PadLeft(6) & " | " & CStr(To_After.COUNT_RAZRESH).PadLeft(6) & " | " & CStr(To_After.COUNT_RAZRESH - To_Befor.COUNT_RAZRESH).PadLeft(6) & " |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'Платежи - всего
        Print(FileNumber, vbCrLf & "| 7 | Платежи - всего                       | " & CStr(From_Befor.COUNT_OPLATA_ALL).PadLeft(6) & " | " & CStr(From_After.COUNT_OPLATA_ALL).PadLeft(6) & " | " & CStr(From_Befor.COUNT_OPLATA_ALL - From_After.COUNT_OPLATA_ALL).PadLeft(6) & " | " & CStr(To_Befor.COUNT_OPLATA_ALL).PadLeft(6) & " | " & CStr(To_After.COUNT_OPLATA_ALL).PadLeft(6) & " | " & CStr(To_After.COUNT_OPLATA_ALL - To_Befor.COUNT_OPLATA_ALL).PadLeft(6) & " |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'в том числе: Платежи по ПС
        Print(FileNumber, vbCrLf & "|7.1| в том числе: Платежи по ПС            | " & CStr(From_Befor.COUNT_OPLATA_PS).PadLeft(6) & " | " & CStr(From_After.COUNT_OPLATA_PS).PadLeft(6) & " | " & CStr(From_Befor.COUNT_OPLATA_PS - From_After.COUNT_OPLATA_PS).PadLeft(6) & " | " & CStr(To_Befor.COUNT_OPLATA_PS).PadLeft(6) & " | " & CStr(To_After.COUNT_OPLATA_PS).PadLeft(6) & " | " & CStr(To_After.COUNT_OPLATA_PS - To_Befor.COUNT_OPLATA_PS).PadLeft(6) & " |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'в том числе: Платежи без ПС
        Print(FileNumber, vbCrLf & "|7.2| в том числе: Платежи без ПС           | " & CStr(From_Befor.COUNT_OPLATA_NO_PS).PadLeft(6) & " | " & CStr(From_After.COUNT_OPLATA_NO_PS).PadLeft(6) & " | " & CStr(From_Befor.COUNT_OPLATA_NO_PS - From_After.COUNT_OPLATA_NO_PS).PadLeft(6) & " | " & CStr(To_Befor.COUNT_OPLATA_NO_PS).PadLeft(6) & " | " & CStr(To_After.COUNT_OPLATA_NO_PS).PadLeft(6) & " | " & CStr(To_After.COUNT_OPLATA_NO_PS - To_Befor.COUNT_OPLATA_NO_PS).PadLeft(6) & " |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'Внесения сумм резервирования
        Print(FileNumber, vbCrLf & "| 8 | Внесения сумм резервирования          | " & CStr(From_Befor.COUNT_REZER_VNES).PadLeft(6) & " | " & CStr(From_After.COUNT_REZER_VNES).PadLeft(6) & " | " & CStr(From_Befor.COUNT_REZER_VNES - From_After.COUNT_REZER_VNES).PadLeft(6) & " | " & CStr(To_Befor.COUNT_REZER_VNES).PadLeft(6) & " | " & CStr(To_After.COUNT_REZER_VNES).PadLeft(6) & " | " & CStr(To_After.COUNT_REZER_VNES - To_Befor.COUNT_REZER_VNES).PadLeft(6) & " |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'Возвраты сумм резервирования
        Print(FileNumber, vbCrLf & "| 9 | Возвраты сумм резервирования          | " & CStr(From_Befor.COUNT_REZER_VOZVR).PadLeft(6) & " | " & CStr(From_After.COUNT_REZER_VOZVR).PadLeft(6) & " | " & CStr(From_Befor.COUNT_REZER_VOZVR - From_After.COUNT_REZER_VOZVR).PadLeft(6) & " | " & CStr(To_Befor.COUNT_REZER_VOZVR).PadLeft(6) & " | " & CStr(To_After.COUNT_REZER_VOZVR).PadLeft(6) & " | " & CStr(To_After.COUNT_REZER_VOZVR - To_Befor.COUNT_REZER_VOZVR).PadLeft(6) & " |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'Изменения состояния задолженности
        Print(FileNumber, vbCrLf & "| 10| Изменения состояния задолженности     | " & CStr(From_Befor.COUNT_ISPOLNEN).PadLeft(6) & " | " & CStr(From_After.COUNT_ISPOLNEN).PadLeft(6) & " | " & CStr(From_Befor.COUNT_ISPOLNEN - From_After.COUNT_ISPOLNEN).PadLeft(6) & " | " & CStr(To_Befor.COUNT_ISPOLNEN).PadLeft(6) & " | " & CStr(To_After.COUNT_ISPOLNEN).PadLeft(6) & " | " & CStr(To_After.COUNT_ISPOLNEN - To_Befor.COUNT_ISPOLNEN).PadLeft(6) & " |")
        ' Continuation lines carry only the rest of the label. Their cells are blank, so each
        ' row's numbers appear once, on its first line.
        Print(FileNumber, vbCrLf & "|   | (сведения об исполнении обязательств  |        |        |        |        |        |        |")
        Print(FileNumber, vbCrLf & "|   | иным способом)                        |        |        |        |        |        |        |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'Обеспечения исполнения обязательств
        Print(FileNumber, vbCrLf & "| 11| Обеспечения исполнения обязательств   | " & CStr(From_Befor.COUNT_OBESPECH).PadLeft(6) & " | " & CStr(From_After.COUNT_OBESPECH).PadLeft(6) & " | " & CStr(From_Befor.COUNT_OBESPECH - From_After.COUNT_OBESPECH).PadLeft(6) & " | " & CStr(To_Befor.COUNT_OBESPECH).PadLeft(6) & " | " & CStr(To_After.COUNT_OBESPECH).PadLeft(6) & " | " & CStr(To_After.COUNT_OBESPECH - To_Befor.COUNT_OBESPECH).PadLeft(6) & " |")
        Print(FileNumber, vbCrLf & "|   | нерезидента перед резидентом          |        |        |        |        |        |        |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'Кредиты в виде предварительной оплаты или отсрочки платежа
        Print(FileNumber, vbCrLf & "| 12| Кредиты в виде предварительной оплаты | " & CStr(From_Befor.COUNT_KREDIT).PadLeft(6) & " | " & CStr(From_After.COUNT_KREDIT).PadLeft(6) & " | " & CStr(From_Befor.COUNT_KREDIT - From_After.COUNT_KREDIT).PadLeft(6) & " | " & CStr(To_Befor.COUNT_KREDIT).PadLeft(6) & " | " & CStr(To_After.COUNT_KREDIT).PadLeft(6) & " | " & CStr(To_After.COUNT_KREDIT - To_Befor.COUNT_KREDIT).PadLeft(6) & " |")
        Print(FileNumber, vbCrLf & "|   | или отсрочки платежа                  |        |        |        |        |        |        |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'Справки о валютных операциях - всего справок
        Print(FileNumber, vbCrLf & "| 13| Справки о валютных операциях -        | " & CStr(From_Befor.COUNT_SPR_VAL_OPR_ALL).PadLeft(6) & " | " & CStr(From_After.COUNT_SPR_VAL_OPR_ALL).PadLeft(6) & " | " & CStr(From_Befor.COUNT_SPR_VAL_OPR_ALL - From_After.COUNT_SPR_VAL_OPR_ALL).PadLeft(6) & " | " & CStr(To_Befor.COUNT_SPR_VAL_OPR_ALL).PadLeft(6) & " | " & CStr(To_After.COUNT_SPR_VAL_OPR_ALL).PadLeft(6) & " | " & CStr(To_After.COUNT_SPR_VAL_OPR_ALL - To_Befor.COUNT_SPR_VAL_OPR_ALL).PadLeft(6) & " |")
        Print(FileNumber, vbCrLf & "|   | всего справок                         |        |        |        |        |        |        |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'Справки о валютных операциях - всего строк в справках
        Print(FileNumber, vbCrLf & "| 14| Справки о валютных операциях -        | " & CStr(From_Befor.COUNT_SPR_VAL_OPR_ROWS).PadLeft(6) & " | " & CStr(From_After.COUNT_SPR_VAL_OPR_ROWS).PadLeft(6) & " | " & CStr(From_Befor.COUNT_SPR_VAL_OPR_ROWS - From_After.COUNT_SPR_VAL_OPR_ROWS).PadLeft(6) & " | " & CStr(To_Befor.COUNT_SPR_VAL_OPR_ROWS).PadLeft(6) & " | " & CStr(To_After.COUNT_SPR_VAL_OPR_ROWS).PadLeft(6) & " | " & CStr(To_After.COUNT_SPR_VAL_OPR_ROWS - To_Befor.COUNT_SPR_VAL_OPR_ROWS).PadLeft(6) & " |")
        Print(FileNumber, vbCrLf & "|   | всего строк в справках                |        |        |        |        |        |        |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'Справки о подтверждающих документах - всего справок
        Print(FileNumber, vbCrLf & "| 15| Справки о подтверждающих документах - | " & CStr(From_Befor.COUNT_SPR_CONFIRM_ALL).PadLeft(6) & " | " & CStr(From_After.COUNT_SPR_CONFIRM_ALL).PadLeft(6) & " | " & CStr(From_Befor.COUNT_SPR_CONFIRM_ALL - From_After.COUNT_SPR_CONFIRM_ALL).PadLeft(6) & " | " & CStr(To_Befor.COUNT_SPR_CONFIRM_ALL).PadLeft(6) & " | " & CStr(To_After.COUNT_SPR_CONFIRM_ALL).PadLeft(6) & " | " & CStr(To_After.COUNT_SPR_CONFIRM_ALL - To_Befor.COUNT_SPR_CONFIRM_ALL).PadLeft(6) & " |")
        Print(FileNumber, vbCrLf & "|   | всего справок                         |        |        |        |        |        |        |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'Справки о подтверждающих документах - всего строк в справках
        Print(FileNumber, vbCrLf & "| 16| Справки о подтверждающих документах - | " & CStr(From_Befor.COUNT_SPR_CONFIRM_ROWS).PadLeft(6) & " | " & CStr(From_After.COUNT_SPR_CONFIRM_ROWS).PadLeft(6) & " | " & CStr(From_Befor.COUNT_SPR_CONFIRM_ROWS - From_After.COUNT_SPR_CONFIRM_ROWS).PadLeft(6) & " | " & CStr(To_Befor.COUNT_SPR_CONFIRM_ROWS).PadLeft(6) & " | " & CStr(To_After.COUNT_SPR_CONFIRM_ROWS).PadLeft(6) & " | " & CStr(To_After.COUNT_SPR_CONFIRM_ROWS - To_Befor.COUNT_SPR_CONFIRM_ROWS).PadLeft(6) & " |")
        Print(FileNumber, vbCrLf & "|   | всего строк в справках                |        |        |        |        |        |        |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'Справки о поступлении валюты РФ - всего справок
        Print(FileNumber, vbCrLf & "| 17| Справки о поступлении валюты РФ -     | " & CStr(From_Befor.COUNT_SPR_RUB_ALL).PadLeft(6) & " | " & CStr(From_After.COUNT_SPR_RUB_ALL).PadLeft(6) & " | " & CStr(From_Befor.COUNT_SPR_RUB_ALL - From_After.COUNT_SPR_RUB_ALL).PadLeft(6) & " | " & CStr(To_Befor.COUNT_SPR_RUB_ALL).PadLeft(6) & " | " & CStr(To_After.COUNT_SPR_RUB_ALL).PadLeft(6) & " | " & CStr(To_After.COUNT_SPR_RUB_ALL - To_Befor.COUNT_SPR_RUB_ALL).PadLeft(6) & " |")
        Print(FileNumber, vbCrLf & "|   | всего справок                         |        |        |        |        |        |        |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'Справки о поступлении валюты РФ - всего строк в справках
        Print(FileNumber, vbCrLf & "| 18| Справки о поступлении валюты РФ -     | " & CStr(From_Befor.COUNT_SPR_RUB_ROWS).PadLeft(6) & " | " & CStr(From_After.COUNT_SPR_RUB_ROWS).PadLeft(6) & " | " & CStr(From_Befor.COUNT_SPR_RUB_ROWS - From_After.COUNT_SPR_RUB_ROWS).PadLeft(6) & " | " & CStr(To_Befor.COUNT_SPR_RUB_ROWS).PadLeft(6) & " | " & CStr(To_After.COUNT_SPR_RUB_ROWS).PadLeft(6) & " | " & CStr(To_After.COUNT_SPR_RUB_ROWS - To_Befor.COUNT_SPR_RUB_ROWS).PadLeft(6) & " |")
        Print(FileNumber, vbCrLf & "|   | всего строк в справках                |        |        |        |        |        |        |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'Транши
        Print(FileNumber, vbCrLf & "| 19| Транши                                | " & CStr(From_Befor.COUNT_TRANSH).PadLeft(6) & " | " & CStr(From_After.COUNT_TRANSH).PadLeft(6) & " | " & CStr(From_Befor.COUNT_TRANSH - From_After.COUNT_TRANSH).PadLeft(6) & " | " & CStr(To_Befor.COUNT_TRANSH).PadLeft(6) & " | " & CStr(To_After.COUNT_TRANSH).PadLeft(6) & " | " & CStr(To_After.COUNT_TRANSH - To_Befor.COUNT_TRANSH).PadLeft(6) & " |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'Графики платежей
        Print(FileNumber, vbCrLf & "| 20| Графики платежей                      | " & CStr(From_Befor.COUNT_GRAF_PLAT).PadLeft(6) & " | " & CStr(From_After.COUNT_GRAF_PLAT).PadLeft(6) & " | " & CStr(From_Befor.COUNT_GRAF_PLAT - From_After.COUNT_GRAF_PLAT).PadLeft(6) & " | " & CStr(To_Befor.COUNT_GRAF_PLAT).PadLeft(6) & " | " & CStr(To_After.COUNT_GRAF_PLAT).PadLeft(6) & " | " & CStr(To_After.COUNT_GRAF_PLAT - To_Befor.COUNT_GRAF_PLAT).PadLeft(6) & " |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'Графики возвратов
        Print(FileNumber, vbCrLf & "| 21| Графики возвратов                     | " & CStr(From_Befor.COUNT_GRAF_VOZVR).PadLeft(6) & " | " & CStr(From_After.COUNT_GRAF_VOZVR).PadLeft(6) & " | " & CStr(From_Befor.COUNT_GRAF_VOZVR - From_After.COUNT_GRAF_VOZVR).PadLeft(6) & " | " & CStr(To_Befor.COUNT_GRAF_VOZVR).PadLeft(6) & " | " & CStr(To_After.COUNT_GRAF_VOZVR).PadLeft(6) & " | " & CStr(To_After.COUNT_GRAF_VOZVR - To_Befor.COUNT_GRAF_VOZVR).PadLeft(6) & " |")

        Print(FileNumber, vbCrLf & "|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")

        'Кредиты (займы), предоставленные на основе синдицированной (консорциональной) основе
        Print(FileNumber, vbCrLf & "| 22| Кредиты (займы), предоставленные на   | " & CStr(From_Befor.COUNT_ZAIM).PadLeft(6) & " | " & CStr(From_After.COUNT_ZAIM).PadLeft(6) & " | " & CStr(From_Befor.COUNT_ZAIM - From_After.COUNT_ZAIM).PadLeft(6) & " | " & CStr(To_Befor.COUNT_ZAIM).PadLeft(6) & " | " & CStr(To_After.COUNT_ZAIM).PadLeft(6) & " | " & CStr(To_After.COUNT_ZAIM - To_Befor.COUNT_ZAIM).PadLeft(6) & " |")
        Print(FileNumber, vbCrLf & "|   | синдицированной (консорциональной)    |        |        |        |        |        |        |")
        Print(FileNumber, vbCrLf & "|   | основе                                |        |        |        |        |        |        |")

        ' Closing rule of the table. The file stays open, so the caller can add its totals before
        ' closing it.
        Print(FileNumber, vbCrLf & "---------------------------------------------------------------------------------------------------")
    End Sub

    ''' <summary>
    ''' Runs the shared combo search over cmbResidentTo with the RESIDENT search type. If it changes
    ''' the selection, SelectedIndexChanged updates SelectedResident_ID.
    ''' </summary>
    Private Sub btnFindResident_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindResident.Click

        Call ELSANOR.REFRESH.FindInCmb(cmbResidentTo, True, True, "RESIDENT", Nothing)

    End Sub


    ''' <summary>
    ''' Enter in the target combo moves focus to the option that is checked, instead of the default
    ''' Enter handling. When none of the first three options is checked, focus goes to rbSelectPS.
    ''' </summary>
    Private Sub cmbResidentTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidentTo.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' System reaction
            e.Handled = True
            If rbAll.Checked Then
                rbAll.Focus()
            ElseIf rbNoPS.Checked Then
                rbNoPS.Focus()
            ElseIf rbAllPS.Checked Then
                rbAllPS.Focus()
            Else
                rbSelectPS.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Enter on this option sends focus back to the target combo, so Enter moves between the combo
    ''' and the chosen option.
    ''' </summary>
    Private Sub rbAll_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbAll.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' System reaction
            e.Handled = True
            cmbResidentTo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same Enter handling as rbAll: focus returns to the target combo.
    ''' </summary>
    Private Sub rbAllPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbAllPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' System reaction
            e.Handled = True
            cmbResidentTo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same Enter handling as the other options: focus returns to the target combo.
    ''' </summary>
    Private Sub rbNoPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbNoPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' System reaction
            e.Handled = True
            cmbResidentTo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' For the selected-passports option, Enter moves forward in tab order, through tab stops only,
    ''' into nested controls and wrapping at the end.
    ''' </summary>
    Private Sub rbSelectPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbSelectPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' System reaction
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the checklist returns focus to the target combo, completing the keyboard cycle
    ''' between the combo, the option and the list.
    ''' </summary>
    Private Sub ChkListPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkListPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' System reaction
            e.Handled = True
            cmbResidentTo.Focus()
        End If
    End Sub
End Class

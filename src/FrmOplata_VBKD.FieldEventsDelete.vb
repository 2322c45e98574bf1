' Field-level event handling for a form that adds or edits a payment taken from a transferred ВБК.
' Most handlers move focus on Enter, filter or format typed numbers and dates, and enable, disable
' or clear dependent fields from the operation code, the PS number and the advance flag. Disabling
' tbD_AVANS or tbN_KOR clears its text through the EnabledChanged handlers, unless
' EnabledChangedByForm reports that the change comes from the form. Database work goes through two
' stored procedures: CHECK_D_OZHID_D_END, which returns an end date and a result code, and the
' shared delete routine, which reports its outcome by the @RC output. Before a save,
' CheckControlMsg runs the configurable pre-save checks in a fixed order.
Imports BCCAS.Security

Partial Public Class FrmOplata_VBKD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sD_END is an output: it is empty when the procedure returns NULL, otherwise a dd.MM.yyyy
    ''' string. The result starts True and is set False for RC 10 or 100, or when the call fails.
    ''' Only RC 10 shows a message.
    ''' </summary>
    Private Function Check_DATE_D_END(ByRef sD_END As String, ByVal sDATE As String) As Boolean
        Dim ds As New DataSet()
        Dim sqlDA As SqlClient.SqlDataAdapter
        Dim RC As Integer
        Dim sPS_ID As String
        Dim dogid As String
        Dim dogNpp As String

        Check_DATE_D_END = True
        Try
            ' Проверка отправления на сверку ВБК без номера договора

            If PS_ID > 0 Then
                ' The id is spliced into the command text, so a PS_ID of zero or less becomes the
                ' SQL literal NULL rather than a number.
                sPS_ID = PS_ID.ToString()
            Else
                sPS_ID = "NULL"
            End If

            ' The contract id and contract number are always passed as NULL, so the procedure
            ' checks against PS_ID and RESIDENT_ID alone.
            dogid = "NULL"
            dogNpp = "NULL"

            ' Устанавливаем параметры
            sqlDA = New SqlClient.SqlDataAdapter("EXECUTE CHECK_D_OZHID_D_END " & _
                     " @BANK_ID" & vbTab & "   = " & BCCAS.Current.Bank.ID.ToString & _
                     ",  @RESIDENT_ID  = " & RESIDENT_ID.ToString & _
                     ",  @PS_ID        = " & sPS_ID & _
                     ",  @DOG_ID       = " & dogid & _
                     ",  @DOG_NPP      = " & dogNpp & _
                     ",  @D_OZHID      = " & Common.FormatDateForSQL(sDATE) & _
                     ",  @D_END        = NULL " & _
                     ",  @RC           = 0", Common.gConString)
            sqlDA.SelectCommand.CommandTimeout = Common.gCommandTimeout

            ' The code reads D_END and RC from row 0 of the first result set; if there is no row
            ' or no such column, an exception is thrown and the Catch block turns it into False.
            sqlDA.Fill(ds)

            If IsDBNull(ds.Tables(0).Rows(0).Item("D_END")) Then
                sD_END = ""
            Else
                ' For example, a returned date of 5 March comes back as "05.03.yyyy" with the year
                ' in four digits.
                sD_END = Format(ds.Tables(0).Rows(0).Item("D_END"), "dd.MM.yyyy")
            End If

            ' Any RC other than 0, 10 or 100 matches no Case, so the function keeps its initial
            ' True.
            RC = ds.Tables(0).Rows(0).Item("RC")
            Select Case RC

                Case 0 'Ошибок нет, контроль прошел успешно
                    Check_DATE_D_END = True
                Case 10
                    Check_DATE_D_END = False
                    Common.MsgError("Не указаны идентификаторы договора и УК ( ПС ).", Text)
                Case 100
                    Check_DATE_D_END = False

            End Select

        Catch ex As Exception
            Check_DATE_D_END = False
            Common.MsgError("Ошибка при выполнении процедуры CHECK_D_OZHID_D_END." & ControlChars.NewLine & ex.ToString, Text)
        Finally
            ' The shared connection is closed whether Fill succeeded or threw.
            Common.gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Enter moves forward through tab-stop controls, including nested ones, and wraps at the end,
    ''' so Enter works like Tab.
    ''' </summary>
    Private Sub tbREGNB1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbREGNB1.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Marking the KeyDown as handled does not stop the KeyPress for the carriage return, so it is
    ''' swallowed here as well.
    ''' </summary>
    Private Sub tbREGNB1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbREGNB1.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbREGNB2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbREGNB2.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            ' The tabDop page is selected before focus moves on, so the move happens with that
            ' page showing.
            tabs.SelectedTab = tabDop
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbREGNB2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbREGNB2.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbKODOP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODOP.Validated
        ' При уточнении 35010 или 35020
        ' добавляется контроль заполнения значения поля cmbTYPE
        If cmbKODOP.Text.Trim.Length > 0 Then
            ' cmbTYPE is usable only for codes 35010 and 35020 once a PS number is entered; in
            ' every other case its choice is cleared and it is disabled.
            If (cmbKODOP.Text.Trim = "35010" Or cmbKODOP.Text.Trim = "35020") And Len(tbN_PS.Text.Trim) > 0 Then
                cmbTYPE.Enabled = True
            Else
                cmbTYPE.SelectedIndex = -1
                cmbTYPE.Enabled = False
            End If

            ' Mid is 1-based, so this tests the 20th character of the PS number. For example, with
            ' code 99010 and a PS number whose 20th character is "5", the field is enabled. A PS
            ' number shorter than 20 characters gives "" and leaves the field disabled.
            If cmbKODOP.Text.Trim = "99010" And Len(tbN_PS.Text.Trim) > 0 And _
                (Mid(tbN_PS.Text, 20, 1) = "5" Or Mid(tbN_PS.Text, 20, 1) = "6") Then
                cmbTYPE_99010.Enabled = True
            Else
                cmbTYPE_99010.SelectedIndex = -1
                cmbTYPE_99010.Enabled = False
            End If

        Else
            cmbTYPE.SelectedIndex = -1
            cmbTYPE.Enabled = False
            cmbTYPE_99010.SelectedIndex = -1
            cmbTYPE_99010.Enabled = False
        End If

        ' При уточнении авансов
        ' добавляется контроль заполнения значения поля cmbPRIZ_138

        If cmbPRIZ_138.SelectedIndex > 0 Then
            If VK.IsOplataAdvance(cmbKODOP.Text.Trim, "01.10.2012") AndAlso VK.IsDirectionOUT(cmbDIRECTION.Text.Trim) Then
                tbD_AVANS.Enabled = True
                ' lbD_AVANS is shown only for the third choice in cmbPRIZ_138 (index 2).
                lbD_AVANS.Visible = IIf(cmbPRIZ_138.SelectedIndex = 2, True, False)
            Else
                ' Turning tbD_AVANS off fires tbD_AVANS_EnabledChanged, which also empties its
                ' text.
                tbD_AVANS.Enabled = False
                lbD_AVANS.Visible = False
            End If
        Else
            tbD_AVANS.Enabled = False
            lbD_AVANS.Visible = False
        End If
    End Sub

    Private Sub cmbTYPE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTYPE.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub cmbTYPE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbTYPE.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbTYPE_99010_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTYPE_99010.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub cmbTYPE_99010_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbTYPE_99010.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' RESIDENT_ID and PS_ID must be set before this call, because the PS number and currency are
    ''' read from the PS record they identify.
    ''' </summary>
    Private Sub PrepareForAddOplata_VBK()
        Me.Text = "Добавление платежа из переводной ВБК"
        btnSave.Text = "Добавить"

        tbN_PS.Text = CStr(VK.Read_PS_REKV_by_ID(Me.RESIDENT_ID, Me.PS_ID, "N_PS"))
        cmbVALK.Text = CStr(VK.Read_PS_REKV_by_ID(Me.RESIDENT_ID, Me.PS_ID, "KVALK"))
    End Sub

    Private Sub chkPRIZ_FIX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPRIZ_FIX.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_AVANS_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_AVANS.EnabledChanged
        ' When EnabledChangedByForm is True the text is kept, so changes made by the form itself
        ' do not wipe loaded values; only other disables clear the field.
        If EnabledChangedByForm() Then Exit Sub
        If Not tbD_AVANS.Enabled Then tbD_AVANS.Text = ""
    End Sub

    Private Sub tbD_AVANS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_AVANS.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbN_KOR_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_KOR.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Not tbN_KOR.Enabled Then
            tbN_KOR.Text = ""
        End If
    End Sub

    Private Sub tbN_KOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_KOR.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbN_KOR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbN_KOR.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbN_KOR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_KOR.TextChanged
        ' Each edit of the text is passed through the numeric input filter.
        Common.FiltrInputNumber(tbN_KOR)
    End Sub

    Private Sub tbD_AVANS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_AVANS.LostFocus
        ' On leaving the field, the typed text is normalized by Common.FormatInputDateDateTime;
        ' while typing, TextChanged only filters characters.
        Common.FormatInputDateDateTime(tbD_AVANS)
    End Sub

    Private Sub tbD_AVANS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_AVANS.TextChanged
        Common.FiltrInputDate(tbD_AVANS)
    End Sub

    ''' <summary>
    ''' Shared, so a list or another form can delete a record without an instance of this form.
    ''' isMessageOK = False hides only the success notice; error messages always show.
    ''' </summary>
    Public Shared Sub OPLATA_VBK_DELETE(ByVal RESIDENT_ID As Integer, ByVal PS_ID As Integer, ByVal OPL_VBK_ID As Integer, Optional ByVal isMessageOK As Boolean = True)

        Dim com As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.OPLATA_VBK_DELETE", CommandType.StoredProcedure)
        Dim prms As SqlClient.SqlParameterCollection = com.Parameters
        prms.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        prms.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        prms.AddWithValue("@PS_ID", PS_ID)
        prms.AddWithValue("@OPL_VBK_ID", OPL_VBK_ID)


        ' The bank's REGNB goes in as @REGNB_KOR and the current user's UID as @UID, next to the
        ' record keys.
        prms.AddWithValue("@REGNB_KOR", BCCAS.Current.Bank.REGNB)
        prms.AddWithValue("@UID", BCCAS.Current.User.UID)

        prms.Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
        Dim executeInfo As ExecuteInfo
        executeInfo = BCCAS.Security.Sql.ExecuteCommand(com)
        Select Case executeInfo.Status
            Case ExecuteCommandStatus.Successful
                ' RC is read only after a successful execution. Codes 10, 100 and 200 each map to
                ' their own error text, 0 is success, and any other value shows nothing.
                Dim rc As Object = com.Parameters("@RC").Value
                If rc = 10 Then
                    BCCAS.Message.Error("Ошибка удаления платежа из переводной ВБК.", "")

                ElseIf rc = 100 Then
                    BCCAS.Message.Error("Ошибка регистрации события при удалении платежа из переводной ВБК.", "")

                ElseIf rc = 200 Then
                    BCCAS.Message.Error("Ошибка обновления даты коррекции УК при удалении платежа из переводной ВБК.", "")

                ElseIf rc = 0 Then
                    If isMessageOK = True Then
                        BCCAS.Message.Information("Платёж из переводной ВБК удалён.", "")
                    End If
                End If
            ' Execution failures show the error from ExecuteInfo instead of an RC-based message.
            Case Else
                BCCAS.Message.Error("Ошибка удаления платежа из переводной ВБК.", executeInfo.Error, "Удаление платежа")
        End Select

    End Sub

    Private Sub cmbKOD_VAL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKOD_VAL.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbKOD_VAL_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKOD_VAL.SelectedIndexChanged
        ' The code list and the name list are kept index-aligned, so both must hold the same
        ' currencies in the same order. Setting the other combo to the same index raises no
        ' further change event, so the pair does not loop.
        cmbNameKOD_VAL.SelectedIndex = cmbKOD_VAL.SelectedIndex
    End Sub

    Private Sub cmbKOD_VAL_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKOD_VAL.Validated
        If cmbKOD_VAL.Text.Trim.Length <> 0 Then
            ' FindStringExact gives -1 for text that is not in the list. In that case an error is
            ' shown, focus returns to the field and the name combo is cleared.
            cmbKOD_VAL.SelectedIndex = cmbKOD_VAL.FindStringExact(cmbKOD_VAL.Text.Trim)
            If cmbKOD_VAL.SelectedIndex < 0 Then
                Common.MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
                cmbKOD_VAL.Focus()
                cmbNameKOD_VAL.SelectedIndex = -1
            End If
        Else
            cmbNameKOD_VAL.SelectedIndex = -1
        End If
    End Sub

    Private Sub cmbNameKOD_VAL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNameKOD_VAL.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbNameKOD_VAL_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNameKOD_VAL.SelectedIndexChanged
        cmbKOD_VAL.SelectedIndex = cmbNameKOD_VAL.SelectedIndex
    End Sub

    Private Sub cmbPR_PRED_DOC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPR_PRED_DOC.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbPRIM_BANK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM_BANK.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_SPR_PRED_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_SPR_PRED.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_SPR_PRED_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SPR_PRED.LostFocus
        ' LostFocus normalizes the typed date, and TextChanged below filters characters as they
        ' are typed.
        Common.FormatInputDate(tbD_SPR_PRED, True)
    End Sub

    Private Sub tbD_SPR_PRED_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SPR_PRED.TextChanged
        Common.FiltrInputDate(tbD_SPR_PRED)
    End Sub

    Private Sub cmbPR_CASH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPR_CASH.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Function CheckControlMsg(ByVal Mode As String) As Boolean
        CheckControlMsg = True

        ' The function's own return variable goes in ByRef, so ControlMsg can set the result to
        ' False. The checks run in order: the sum check first, then direction and operation code.
        ' The first failure stops the run and moves focus to the field concerned.
        ControlMsg(Mode, "CHECK_SUMK_PS", [GLOBAL].blnTunerOplataDViewMsgCHECK_SUMK_PS, CheckControlMsg)
        If Not CheckControlMsg Then
            tbSUMK.Focus()
            Exit Function
        End If

        ControlMsg(Mode, "CHECK_DIR_and_KODOP", [GLOBAL].blnTunerOplataDViewMsgCHECK_DIR_and_KODOP, CheckControlMsg)
        If Not CheckControlMsg Then
            cmbDIRECTION.Focus()
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' The setting string works as a bit mask over the digits 1 to 7: bit 1 is AUTOR, bit 2 is EDIT
    ''' and bit 4 is ADD. For example, "6" (4+2) runs the check in ADD and EDIT but not in AUTOR. An
    ''' unknown mode or a value outside these sets leaves REC as it was.
    ''' </summary>
    Private Sub ControlMsg(ByVal Mode As String, ByVal TypeMsg As String, ByVal blnTunerOplataDViewMsg As String, ByRef REC As Boolean)

        Select Case Mode
            Case "ADD"
                If blnTunerOplataDViewMsg = "4" _
                    Or blnTunerOplataDViewMsg = "5" _
                    Or blnTunerOplataDViewMsg = "6" _
                    Or blnTunerOplataDViewMsg = "7" Then

                    ControlMsgForDifrMode(Mode, TypeMsg, REC)

                End If
            Case "EDIT"
                If blnTunerOplataDViewMsg = "2" _
                    Or blnTunerOplataDViewMsg = "3" _
                    Or blnTunerOplataDViewMsg = "6" _
                    Or blnTunerOplataDViewMsg = "7" Then

                    ControlMsgForDifrMode(Mode, TypeMsg, REC)

                End If

            Case "AUTOR"
                If blnTunerOplataDViewMsg = "1" _
                    Or blnTunerOplataDViewMsg = "3" _
                    Or blnTunerOplataDViewMsg = "5" _
                    Or blnTunerOplataDViewMsg = "7" Then

                    ControlMsgForDifrMode(Mode, TypeMsg, REC)

                End If

        End Select

    End Sub

End Class

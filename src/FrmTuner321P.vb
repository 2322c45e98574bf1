''' <summary>
''' Edits the settings for the 321P checks: which checks are on, the currency and amount limits for
''' two sum checks, and the day counts for two account checks. Load fills both currency lists
''' through VALWRead and then copies the current values from the shared fields on Frm321P into the
''' controls. Save runs Check first, then writes each value to the ini file through SetPrivateIni
''' and copies it back into the matching Frm321P field, so those fields always hold the last saved
''' state. The CheckedChanged handlers enable or clear the inputs that belong to each check. The
''' currency combos keep their name boxes filled through VALW_GetName.
''' </summary>
Public Class FrmTuner321P

    Private Sub FrmTuner321P_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Holds the status code from VALWRead; only 0 lets loading go on to the next step.
        Dim ri As Integer

        ' Clearing first means the list holds only the items that VALWRead adds.
        cmbVALW_CHECK_LIMIT_SUM_PS.Items.Clear()
        ri = VALWRead(cmbVALW_CHECK_LIMIT_SUM_PS)

        ' If either VALWRead call returns nonzero, nothing below runs: no saved setting is shown
        ' and the controls keep their designer state.
        If ri = 0 Then
            ' Starts with no code selected; the saved code is applied near the end of Load, once
            ' both lists are filled.
            cmbVALW_CHECK_LIMIT_SUM_PS.SelectedIndex = -1
            cmbVALW_CHECK_LIMIT_SUM.Items.Clear()
            ri = VALWRead(cmbVALW_CHECK_LIMIT_SUM)

            If ri = 0 Then
                cmbVALW_CHECK_LIMIT_SUM.SelectedIndex = -1

                'проверка счета получателя средств
                If Frm321P.blnCHECK_NO_EQ_KODS_1 = True Then
                    chkCHECK_NO_EQ_KODS_1.Checked = True
                Else
                    chkCHECK_NO_EQ_KODS_1.Checked = False
                End If

                ' Setting Checked runs CheckedChanged only when the value really changes, so the
                ' Else branch disables the PS amount inputs itself rather than relying on the
                ' event.
                If Frm321P.blnCHECK_LIMIT_SUM_PS_2 = True Then 'Проверки на сумму
                    chkCHECK_LIMIT_SUM_PS_2.Checked = True
                Else
                    chkCHECK_LIMIT_SUM_PS_2.Checked = False
                    cmbVALW_CHECK_LIMIT_SUM_PS.Enabled = False
                    tbSUM_CHECK_LIMIT_SUM_PS.Enabled = False
                    tbNameValw.Enabled = False
                End If
                ' The same pattern applies to the client-level sum check and its three inputs.
                If Frm321P.blnCHECK_LIMIT_SUM_3 = True Then 'Проверки на сумму
                    chkCHECK_LIMIT_SUM_3.Checked = True
                Else
                    chkCHECK_LIMIT_SUM_3.Checked = False
                    cmbVALW_CHECK_LIMIT_SUM.Enabled = False
                    tbSUM_CHECK_LIMIT_SUM.Enabled = False
                    tbNameValw_SUM.Enabled = False
                End If



                If Frm321P.blnCHECK_3_MONTH_4 = True Then
                    chkCHECK_3_MONTH_4.Checked = True
                Else
                    chkCHECK_3_MONTH_4.Checked = False
                End If
                If Frm321P.blnCHECK_11030_11050_11060_PERMANENT_5 = True Then
                    chkCHECK_11030_11050_11060_PERMANENT_5.Checked = True
                Else
                    chkCHECK_11030_11050_11060_PERMANENT_5.Checked = False
                End If

                ' Only a non-blank saved count is shown, trimmed; a blank one leaves the box
                ' empty.
                If Frm321P.sCount_CHECK_11030_11050_11060_PERMANENT_5.Trim.Length > 0 Then
                    tbCount_CHECK_11030_11050_11060_PERMANENT_5.Text = Frm321P.sCount_CHECK_11030_11050_11060_PERMANENT_5.Trim
                Else
                    ' This box's state follows the check flag.
                    ' Ticking the check later enables it again through CheckedChanged.
                    tbCount_CHECK_11030_11050_11060_PERMANENT_5.Enabled = chkCHECK_11030_11050_11060_PERMANENT_5.Checked
                    tbCount_CHECK_11030_11050_11060_PERMANENT_5.Text = ""
                End If

                If Frm321P.blnCHECK_11030_11050_11060_6 = True Then
                    chkCHECK_11030_11050_11060_6.Checked = True
                Else
                    chkCHECK_11030_11050_11060_6.Checked = False
                End If

                ' Follows the same rule as the count for check 5 above.
                If Frm321P.sCount_CHECK_11030_11050_11060_6.Trim.Length > 0 Then
                    tbCount_CHECK_11030_11050_11060_6.Text = Frm321P.sCount_CHECK_11030_11050_11060_6.Trim
                Else
                    tbCount_CHECK_11030_11050_11060_6.Enabled = chkCHECK_11030_11050_11060_6.Checked
                    tbCount_CHECK_11030_11050_11060_6.Text = ""
                End If

                If Frm321P.blnCHECK_13020_12060_7 = True Then
                    chkCHECK_13020_12060_7.Checked = True
                Else
                    chkCHECK_13020_12060_7.Checked = False
                End If

                If Frm321P.blnCHECK_CLIENT_OFFSHORE_8 = True Then
                    chkCHECK_CLIENT_OFFSHORE_8.Checked = True
                Else
                    chkCHECK_CLIENT_OFFSHORE_8.Checked = False
                End If
                If Frm321P.blnCHECK_PARTNER_OFFSHORE_9 = True Then
                    chkCHECK_PARTNER_OFFSHORE_9.Checked = True
                Else
                    chkCHECK_PARTNER_OFFSHORE_9.Checked = False
                End If
                If Frm321P.blnCHECK_PARTNER_BANK_OFFSHORE_10 = True Then
                    chkCHECK_PARTNER_BANK_OFFSHORE_10.Checked = True
                Else
                    chkCHECK_PARTNER_BANK_OFFSHORE_10.Checked = False
                End If
                If Frm321P.blnCHECK_TERROR_11 = True Then
                    chkCHECK_TERROR_11.Checked = True
                Else
                    chkCHECK_TERROR_11.Checked = False
                End If
                If Frm321P.blnCHECK_UNDER_CONTROL_12 = True Then
                    chkCHECK_UNDER_CONTROL_12.Checked = True
                Else
                    chkCHECK_UNDER_CONTROL_12.Checked = False
                End If

                ' FindStringExact returns -1 when the saved code is not in the list loaded above,
                ' so an unknown code leaves nothing selected. A change of selection fires
                ' SelectedIndexChanged, which fills tbNameValw. This only works because the list
                ' was filled before this line.
                If Frm321P.sVALW_CHECK_LIMIT_SUM_PS.Trim.Length > 0 Then
                    cmbVALW_CHECK_LIMIT_SUM_PS.SelectedIndex = cmbVALW_CHECK_LIMIT_SUM_PS.FindStringExact(Frm321P.sVALW_CHECK_LIMIT_SUM_PS.Trim)
                Else
                    cmbVALW_CHECK_LIMIT_SUM_PS.SelectedIndex = -1
                End If

                ' The saved amount is shown exactly as stored, only trimmed; it is not reformatted
                ' here.
                If Frm321P.sSUM_CHECK_LIMIT_SUM_PS.Trim.Length > 0 Then
                    tbSUM_CHECK_LIMIT_SUM_PS.Text = Frm321P.sSUM_CHECK_LIMIT_SUM_PS.Trim
                Else
                    tbSUM_CHECK_LIMIT_SUM_PS.Text = ""
                End If
                ' Same as for the PS combo: the saved code must exactly match an item already in
                ' this list, or the selection stays at -1.
                If Frm321P.sVALW_CHECK_LIMIT_SUM.Trim.Length > 0 Then
                    cmbVALW_CHECK_LIMIT_SUM.SelectedIndex = cmbVALW_CHECK_LIMIT_SUM.FindStringExact(Frm321P.sVALW_CHECK_LIMIT_SUM.Trim)
                Else
                    cmbVALW_CHECK_LIMIT_SUM.SelectedIndex = -1
                End If

                If Frm321P.sSUM_CHECK_LIMIT_SUM.Trim.Length > 0 Then
                    tbSUM_CHECK_LIMIT_SUM.Text = Frm321P.sSUM_CHECK_LIMIT_SUM.Trim
                Else
                    tbSUM_CHECK_LIMIT_SUM.Text = ""
                End If
                ' Runs only on the path where both lists loaded successfully.
                SetLabelsBold(Me)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Nothing is written unless Check returns True; a failed check leaves the file and the Frm321P
    ''' fields untouched.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Check() = True Then
            ' Each block re-arms the handler. An error in any write jumps to ErrH and skips every
            ' later block. Settings written before the error stay changed, both in the file and in
            ' Frm321P.
            On Error GoTo ErrH
            If chkCHECK_NO_EQ_KODS_1.Checked = True Then
                ' Flags are stored as "1" or "0". The Frm321P field is assigned only after
                ' SetPrivateIni returns, so a write that raises an error leaves that field at its
                ' old value.
                SetPrivateIni(gAppName, "321P_CHECK_NO_EQ_KODS_1", "1", gBCCASSETFileName)
                Frm321P.blnCHECK_NO_EQ_KODS_1 = True
            Else
                SetPrivateIni(gAppName, "321P_CHECK_NO_EQ_KODS_1", "0", gBCCASSETFileName)
                Frm321P.blnCHECK_NO_EQ_KODS_1 = False
            End If
            On Error GoTo 0

            On Error GoTo ErrH
            If chkCHECK_LIMIT_SUM_PS_2.Checked = True Then
                SetPrivateIni(gAppName, "321P_CHECK_LIMIT_SUM_PS_2", "1", gBCCASSETFileName)
                Frm321P.blnCHECK_LIMIT_SUM_PS_2 = True
            Else
                SetPrivateIni(gAppName, "321P_CHECK_LIMIT_SUM_PS_2", "0", gBCCASSETFileName)
                Frm321P.blnCHECK_LIMIT_SUM_PS_2 = False
            End If

            ' The currency and amount are written whatever the checkbox state. After the box has
            ' been unticked in this session, CheckedChanged has already emptied them, so empty
            ' strings are stored.
            SetPrivateIni(gAppName, "321P_CHECK_LIMIT_SUM_PS_VALW_2", cmbVALW_CHECK_LIMIT_SUM_PS.Text.Trim, gBCCASSETFileName)
            Frm321P.sVALW_CHECK_LIMIT_SUM_PS = cmbVALW_CHECK_LIMIT_SUM_PS.Text.Trim


            ' The amount is stored as trimmed text, not as a number, and Load shows it back as the
            ' same text.
            SetPrivateIni(gAppName, "321P_CHECK_LIMIT_SUM_PS_SUM_2", tbSUM_CHECK_LIMIT_SUM_PS.Text.Trim, gBCCASSETFileName)
            Frm321P.sSUM_CHECK_LIMIT_SUM_PS = tbSUM_CHECK_LIMIT_SUM_PS.Text.Trim
            On Error GoTo 0


            On Error GoTo ErrH
            If chkCHECK_LIMIT_SUM_3.Checked = True Then
                SetPrivateIni(gAppName, "321P_CHECK_LIMIT_SUM_3", "1", gBCCASSETFileName)
                Frm321P.blnCHECK_LIMIT_SUM_3 = True
            Else
                SetPrivateIni(gAppName, "321P_CHECK_LIMIT_SUM_3", "0", gBCCASSETFileName)
                Frm321P.blnCHECK_LIMIT_SUM_3 = False
            End If

            ' The client-level currency and amount are stored in the same way as the PS pair
            ' above.
            SetPrivateIni(gAppName, "321P_CHECK_LIMIT_SUM_VALW_3", cmbVALW_CHECK_LIMIT_SUM.Text.Trim, gBCCASSETFileName)
            Frm321P.sVALW_CHECK_LIMIT_SUM = cmbVALW_CHECK_LIMIT_SUM.Text.Trim

            SetPrivateIni(gAppName, "321P_CHECK_LIMIT_SUM_SUM_3", tbSUM_CHECK_LIMIT_SUM.Text.Trim, gBCCASSETFileName)
            Frm321P.sSUM_CHECK_LIMIT_SUM = tbSUM_CHECK_LIMIT_SUM.Text.Trim
            On Error GoTo 0

            On Error GoTo ErrH
            If chkCHECK_3_MONTH_4.Checked = True Then
                ' From this check on, the ini key drops the trailing number that the field name
                ' carries. The key string, not the field name, identifies the stored value.
                SetPrivateIni(gAppName, "321P_CHECK_3_MONTH", "1", gBCCASSETFileName)
                Frm321P.blnCHECK_3_MONTH_4 = True
            Else
                SetPrivateIni(gAppName, "321P_CHECK_3_MONTH", "0", gBCCASSETFileName)
                Frm321P.blnCHECK_3_MONTH_4 = False
            End If
            On Error GoTo 0

            On Error GoTo ErrH
            If chkCHECK_11030_11050_11060_PERMANENT_5.Checked = True Then
                SetPrivateIni(gAppName, "321P_CHECK_11030_11050_11060_PERMANENT", "1", gBCCASSETFileName)
                Frm321P.blnCHECK_11030_11050_11060_PERMANENT_5 = True
            Else
                SetPrivateIni(gAppName, "321P_CHECK_11030_11050_11060_PERMANENT", "0", gBCCASSETFileName)
                Frm321P.blnCHECK_11030_11050_11060_PERMANENT_5 = False
            End If
            ' The count is stored as trimmed text, even when it is empty because the check is off.
            SetPrivateIni(gAppName, "321P_CHECK_11030_11050_11060_PERMANENT_COUNT", tbCount_CHECK_11030_11050_11060_PERMANENT_5.Text.Trim, gBCCASSETFileName)
            Frm321P.sCount_CHECK_11030_11050_11060_PERMANENT_5 = tbCount_CHECK_11030_11050_11060_PERMANENT_5.Text.Trim
            On Error GoTo 0

            On Error GoTo ErrH
            If chkCHECK_11030_11050_11060_6.Checked = True Then
                SetPrivateIni(gAppName, "321P_CHECK_11030_11050_11060", "1", gBCCASSETFileName)
                Frm321P.blnCHECK_11030_11050_11060_6 = True
            Else
                SetPrivateIni(gAppName, "321P_CHECK_11030_11050_11060", "0", gBCCASSETFileName)
                Frm321P.blnCHECK_11030_11050_11060_6 = False
            End If
            ' Stored the same way as the count for check 5.
            SetPrivateIni(gAppName, "321P_CHECK_11030_11050_11060_COUNT", tbCount_CHECK_11030_11050_11060_6.Text.Trim, gBCCASSETFileName)
            Frm321P.sCount_CHECK_11030_11050_11060_6 = tbCount_CHECK_11030_11050_11060_6.Text.Trim
            On Error GoTo 0

            On Error GoTo ErrH
            If chkCHECK_13020_12060_7.Checked = True Then
                SetPrivateIni(gAppName, "321P_CHECK_13020_12060", "1", gBCCASSETFileName)
                Frm321P.blnCHECK_13020_12060_7 = True
            Else
                SetPrivateIni(gAppName, "321P_CHECK_13020_12060", "0", gBCCASSETFileName)
                Frm321P.blnCHECK_13020_12060_7 = False
            End If
            On Error GoTo 0

            On Error GoTo ErrH
            If chkCHECK_CLIENT_OFFSHORE_8.Checked = True Then
                SetPrivateIni(gAppName, "321P_CHECK_CLIENT_OFFSHORE", "1", gBCCASSETFileName)
                Frm321P.blnCHECK_CLIENT_OFFSHORE_8 = True
            Else
                SetPrivateIni(gAppName, "321P_CHECK_CLIENT_OFFSHORE", "0", gBCCASSETFileName)
                Frm321P.blnCHECK_CLIENT_OFFSHORE_8 = False
            End If
            On Error GoTo 0

            On Error GoTo ErrH
            If chkCHECK_PARTNER_OFFSHORE_9.Checked = True Then
                SetPrivateIni(gAppName, "321P_CHECK_PARTNER_OFFSHORE", "1", gBCCASSETFileName)
                Frm321P.blnCHECK_PARTNER_OFFSHORE_9 = True
            Else
                SetPrivateIni(gAppName, "321P_CHECK_PARTNER_OFFSHORE", "0", gBCCASSETFileName)
                Frm321P.blnCHECK_PARTNER_OFFSHORE_9 = False
            End If
            On Error GoTo 0

            On Error GoTo ErrH
            If chkCHECK_PARTNER_BANK_OFFSHORE_10.Checked = True Then
                SetPrivateIni(gAppName, "321P_CHECK_PARTNER_BANK_OFFSHORE", "1", gBCCASSETFileName)
                Frm321P.blnCHECK_PARTNER_BANK_OFFSHORE_10 = True
            Else
                SetPrivateIni(gAppName, "321P_CHECK_PARTNER_BANK_OFFSHORE", "0", gBCCASSETFileName)
                Frm321P.blnCHECK_PARTNER_BANK_OFFSHORE_10 = False
            End If
            On Error GoTo 0

            On Error GoTo ErrH
            If chkCHECK_TERROR_11.Checked = True Then
                SetPrivateIni(gAppName, "321P_CHECK_TERROR", "1", gBCCASSETFileName)
                Frm321P.blnCHECK_TERROR_11 = True
            Else
                SetPrivateIni(gAppName, "321P_CHECK_TERROR", "0", gBCCASSETFileName)
                Frm321P.blnCHECK_TERROR_11 = False
            End If
            On Error GoTo 0

            On Error GoTo ErrH
            If chkCHECK_UNDER_CONTROL_12.Checked = True Then
                SetPrivateIni(gAppName, "321P_CHECK_UNDER_CONTROL", "1", gBCCASSETFileName)
                Frm321P.blnCHECK_UNDER_CONTROL_12 = True
            Else
                SetPrivateIni(gAppName, "321P_CHECK_UNDER_CONTROL", "0", gBCCASSETFileName)
                Frm321P.blnCHECK_UNDER_CONTROL_12 = False
            End If
            On Error GoTo 0

            ' Reached only when every block above has run without an error.
            MsgBox("Cохранение выполнено.", MsgBoxStyle.Information, Me.Text)
            ' Keeps the success path from falling through into ErrH.
            Exit Sub
ErrH:
            Beep()
            ' The message names the ini file and gives the error's description.
            MsgBox("Ошибка записи информации в файл " & vbNewLine & gBCCASSETFileName & vbNewLine & Err.Description, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            ' The handler is switched off after the message, which needs the error's description.
            On Error GoTo 0
        End If

    End Sub

    ''' <summary>
    ''' Validates only the inputs of checks that are ticked, in a fixed order: PS sum, client sum,
    ''' then the two day counts. It stops at the first bad field, gives a message and puts focus on
    ''' that field.
    ''' </summary>
    Private Function Check() As Boolean
        ' Every early Exit Function returns this False; only the last line of the function sets
        ' True.
        Check = False
        ' When this check is off, its currency and amount are not validated at all.
        If chkCHECK_LIMIT_SUM_PS_2.Checked = True Then
            ' Only checks that some text is present; whether the code is in the list is checked by
            ' the combo's Validating handler.
            If cmbVALW_CHECK_LIMIT_SUM_PS.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует код валюты .", MsgBoxStyle.Exclamation, Me.Text)
                cmbVALW_CHECK_LIMIT_SUM_PS.Focus()
                Exit Function
            End If
            If tbSUM_CHECK_LIMIT_SUM_PS.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует сумма оборота за указанный период по платежам в рамках ПС.", MsgBoxStyle.Exclamation, Me.Text)
                tbSUM_CHECK_LIMIT_SUM_PS.Focus()
                Exit Function
            End If
            Try
                ' Negative amounts are rejected and zero is accepted. For example, "0" passes,
                ' "-1" fails here, and "abc" makes CDbl throw, which the Catch handles.
                If CDbl(tbSUM_CHECK_LIMIT_SUM_PS.Text) < 0 Then
                    Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                    tbSUM_CHECK_LIMIT_SUM_PS.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                ' Text that CDbl cannot convert ends validation with False, with a message and focus.
                Beep()
                MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                tbSUM_CHECK_LIMIT_SUM_PS.Focus()
                Exit Function
            End Try
        End If

        ' Same rules as the PS block, applied to the client-level currency and amount.
        If chkCHECK_LIMIT_SUM_3.Checked = True Then
            If cmbVALW_CHECK_LIMIT_SUM.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует код валюты .", MsgBoxStyle.Exclamation, Me.Text)
                cmbVALW_CHECK_LIMIT_SUM.Focus()
                Exit Function
            End If
            If tbSUM_CHECK_LIMIT_SUM.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Отсутствует сумма оборота за указанный период по платежам в рамках Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
                tbSUM_CHECK_LIMIT_SUM.Focus()
                Exit Function
            End If
            Try
                ' As above, zero passes and only negatives or text that cannot be converted fail.
                If CDbl(tbSUM_CHECK_LIMIT_SUM.Text) < 0 Then
                    Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                    tbSUM_CHECK_LIMIT_SUM.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                tbSUM_CHECK_LIMIT_SUM.Focus()
                Exit Function
            End Try
        End If

        ' Day counts must be strictly positive: "0" fails the test below, while "3" passes.
        If chkCHECK_11030_11050_11060_PERMANENT_5.Checked = True Then
            If tbCount_CHECK_11030_11050_11060_PERMANENT_5.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Укажите количество дней.", MsgBoxStyle.Exclamation, Me.Text)
                tbCount_CHECK_11030_11050_11060_PERMANENT_5.Focus()
                Exit Function
            End If
            Try
                ' Uses <= where the amount checks use <, so zero days is refused while a zero
                ' amount is allowed.
                If CDbl(tbCount_CHECK_11030_11050_11060_PERMANENT_5.Text) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение количества дней.", MsgBoxStyle.Exclamation, Me.Text)
                    tbCount_CHECK_11030_11050_11060_PERMANENT_5.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение количества дней.", MsgBoxStyle.Exclamation, Me.Text)
                tbCount_CHECK_11030_11050_11060_PERMANENT_5.Focus()
                Exit Function
            End Try
        End If
        ' Same rule as for check 5, applied to the other day count.
        If chkCHECK_11030_11050_11060_6.Checked = True Then
            If tbCount_CHECK_11030_11050_11060_6.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Укажите количество дней.", MsgBoxStyle.Exclamation, Me.Text)
                tbCount_CHECK_11030_11050_11060_6.Focus()
                Exit Function
            End If
            Try
                If CDbl(tbCount_CHECK_11030_11050_11060_6.Text) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение количества дней.", MsgBoxStyle.Exclamation, Me.Text)
                    tbCount_CHECK_11030_11050_11060_6.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение количества дней.", MsgBoxStyle.Exclamation, Me.Text)
                tbCount_CHECK_11030_11050_11060_6.Focus()
                Exit Function
            End Try
        End If

        ' Reached only when every ticked check has valid inputs.
        Check = True
    End Function

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' Closes without saving; the Frm321P fields change only in btnSave_Click, so edits made
        ' since the last save are dropped.
        Me.Close()
    End Sub

    Private Sub btnTunerKODOP_321P_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerKODOP_321P.Click
        Dim F As Form
        ' A new dialog instance is created on each click.
        F = New FrmTunerVIDOP
        ' The Tag string is the only thing passed to the dialog. It is set before ShowDialog, so
        ' it is already in place when the dialog's own load code runs.
        F.Tag = "VIDOP_FOR_MONITOR_321P"
        ' Modal, so this form waits until the dialog closes.
        F.ShowDialog()
    End Sub

    Private Sub cmbVALW_CHECK_LIMIT_SUM_PS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbVALW_CHECK_LIMIT_SUM_PS.SelectedIndexChanged
        Dim sName As String = ""
        ' A return of 0 means sName was filled. Any other value clears the name box, so a name for
        ' a different code never stays on screen.
        If VALW_GetName(cmbVALW_CHECK_LIMIT_SUM_PS.Text.Trim, sName) = 0 Then
            tbNameValw.Text = sName
        Else
            tbNameValw.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Handles typed text as well as picked items. It first refreshes the name from the typed text,
    ''' then snaps the selection to the exact matching item.
    ''' </summary>
    Private Sub cmbVALW_CHECK_LIMIT_SUM_PS_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbVALW_CHECK_LIMIT_SUM_PS.Validating
        Dim sName As String = ""
        If VALW_GetName(cmbVALW_CHECK_LIMIT_SUM_PS.Text.Trim, sName) = 0 Then
            tbNameValw.Text = sName
        Else
            tbNameValw.Text = ""
        End If
        If cmbVALW_CHECK_LIMIT_SUM_PS.Text.Trim.Length > 0 Then
            ' FindStringExact returns -1 when the typed code is not an item in the list. A change
            ' of index also fires SelectedIndexChanged, which looks up the name again.
            cmbVALW_CHECK_LIMIT_SUM_PS.SelectedIndex = cmbVALW_CHECK_LIMIT_SUM_PS.FindStringExact(cmbVALW_CHECK_LIMIT_SUM_PS.Text.Trim)
            If cmbVALW_CHECK_LIMIT_SUM_PS.SelectedIndex < 0 Then
                ' An unknown code gets an error message and focus goes back to the combo.
                Common.MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
                cmbVALW_CHECK_LIMIT_SUM_PS.Focus()
            End If
        Else

            ' Empty text means no code, so the selection is cleared to match.
            cmbVALW_CHECK_LIMIT_SUM_PS.SelectedIndex = -1
        End If
    End Sub

    Private Sub tbSUM_CHECK_LIMIT_SUM_PS_TextChanged(sender As Object, e As EventArgs) Handles tbSUM_CHECK_LIMIT_SUM_PS.TextChanged
        ' Runs on every text change, including the ones made by Load and by CheckedChanged.
        FiltrInputSum(tbSUM_CHECK_LIMIT_SUM_PS)
    End Sub

    Private Sub tbSUM_CHECK_LIMIT_SUM_PS_LostFocus(sender As Object, e As EventArgs) Handles tbSUM_CHECK_LIMIT_SUM_PS.LostFocus
        ' Formatting is applied when focus leaves the box, so Check and Save see the formatted
        ' text.
        Common.FormatInputSum(tbSUM_CHECK_LIMIT_SUM_PS, 16)
    End Sub

    Private Sub cmbVALW_CHECK_LIMIT_SUM_PS_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbVALW_CHECK_LIMIT_SUM_PS.KeyDown
        ' Enter acts like Tab: the arguments select the next control forward, stopping only at tab
        ' stops, searching nested controls and wrapping at the end. Handled keeps Enter from doing
        ' anything else.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Ticking only re-enables the inputs. Unticking disables them and empties them, so Check skips
    ''' them and Save stores empty values.
    ''' </summary>
    Private Sub chkCHECK_LIMIT_SUM_PS_CheckedChanged(sender As Object, e As EventArgs) Handles chkCHECK_LIMIT_SUM_PS_2.CheckedChanged
        If chkCHECK_LIMIT_SUM_PS_2.Checked = True Then
            cmbVALW_CHECK_LIMIT_SUM_PS.Enabled = True
            tbSUM_CHECK_LIMIT_SUM_PS.Enabled = True
            tbNameValw.Enabled = True
        Else
            cmbVALW_CHECK_LIMIT_SUM_PS.Enabled = False
            ' Clearing the combo's text as well as disabling it keeps an old code from being saved
            ' for a check that is switched off.
            cmbVALW_CHECK_LIMIT_SUM_PS.Text = ""
            tbSUM_CHECK_LIMIT_SUM_PS.Enabled = False
            tbSUM_CHECK_LIMIT_SUM_PS.Text = ""
            tbNameValw.Enabled = False
            tbNameValw.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus forward, as in the currency combo's handler.
    ''' </summary>
    Private Sub tbSUM_CHECK_LIMIT_SUM_PS_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSUM_CHECK_LIMIT_SUM_PS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus forward, as in the PS combo's handler.
    ''' </summary>
    Private Sub cmbVALW_CHECK_LIMIT_SUM_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbVALW_CHECK_LIMIT_SUM.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus forward, as in the other KeyDown handlers.
    ''' </summary>
    Private Sub tbSUM_CHECK_LIMIT_SUM_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSUM_CHECK_LIMIT_SUM.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as the PS combo, but it fills tbNameValw_SUM.
    ''' </summary>
    Private Sub cmbVALW_CHECK_LIMIT_SUM_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbVALW_CHECK_LIMIT_SUM.SelectedIndexChanged
        Dim sName As String = ""
        If VALW_GetName(cmbVALW_CHECK_LIMIT_SUM.Text.Trim, sName) = 0 Then
            tbNameValw_SUM.Text = sName
        Else
            tbNameValw_SUM.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the PS combo's Validating handler, applied to the client-level currency.
    ''' </summary>
    Private Sub cmbVALW_CHECK_LIMIT_SUM_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbVALW_CHECK_LIMIT_SUM.Validating
        Dim sName As String = ""
        If VALW_GetName(cmbVALW_CHECK_LIMIT_SUM.Text.Trim, sName) = 0 Then
            tbNameValw_SUM.Text = sName
        Else
            tbNameValw_SUM.Text = ""
        End If
        If cmbVALW_CHECK_LIMIT_SUM.Text.Trim.Length > 0 Then
            cmbVALW_CHECK_LIMIT_SUM.SelectedIndex = cmbVALW_CHECK_LIMIT_SUM.FindStringExact(cmbVALW_CHECK_LIMIT_SUM.Text.Trim)
            ' As above, -1 means the typed code is not an item in the list.
            If cmbVALW_CHECK_LIMIT_SUM.SelectedIndex < 0 Then
                Common.MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
                cmbVALW_CHECK_LIMIT_SUM.Focus()
            End If
        Else
            cmbVALW_CHECK_LIMIT_SUM.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Same filter as the PS amount box.
    ''' </summary>
    Private Sub tbSUM_CHECK_LIMIT_SUM_TextChanged(sender As Object, e As EventArgs) Handles tbSUM_CHECK_LIMIT_SUM.TextChanged
        FiltrInputSum(tbSUM_CHECK_LIMIT_SUM)
    End Sub

    Private Sub tbSUM_CHECK_LIMIT_SUM_LostFocus(sender As Object, e As EventArgs) Handles tbSUM_CHECK_LIMIT_SUM.LostFocus
        ' Same formatting as the PS amount box, applied on leaving the field.
        Common.FormatInputSum(tbSUM_CHECK_LIMIT_SUM, 16)
    End Sub

    ''' <summary>
    ''' Mirrors the PS handler for the client-level sum check: unticking empties and disables its
    ''' three inputs.
    ''' </summary>
    Private Sub chkCHECK_LIMIT_SUM_3_CheckedChanged(sender As Object, e As EventArgs) Handles chkCHECK_LIMIT_SUM_3.CheckedChanged
        If chkCHECK_LIMIT_SUM_3.Checked = True Then
            cmbVALW_CHECK_LIMIT_SUM.Enabled = True
            tbSUM_CHECK_LIMIT_SUM.Enabled = True
            tbNameValw_SUM.Enabled = True
        Else
            cmbVALW_CHECK_LIMIT_SUM.Enabled = False
            cmbVALW_CHECK_LIMIT_SUM.Text = ""
            tbSUM_CHECK_LIMIT_SUM.Enabled = False
            tbSUM_CHECK_LIMIT_SUM.Text = ""
            tbNameValw_SUM.Enabled = False
            tbNameValw_SUM.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Filtered on every change, including the clearing done when the check is unticked.
    ''' </summary>
    Private Sub tbCount_CHECK_11030_11050_11060_6_TextChanged(sender As Object, e As EventArgs) Handles tbCount_CHECK_11030_11050_11060_6.TextChanged
        FiltrInputNumber(tbCount_CHECK_11030_11050_11060_6)
    End Sub

    ''' <summary>
    ''' The count box is usable only while its check is ticked.
    ''' </summary>
    Private Sub chkCHECK_11030_11050_11060_6_CheckedChanged(sender As Object, e As EventArgs) Handles chkCHECK_11030_11050_11060_6.CheckedChanged
        If chkCHECK_11030_11050_11060_6.Checked = True Then
            tbCount_CHECK_11030_11050_11060_6.Enabled = True
        Else
            ' The text is cleared before the box is disabled, so a count is never kept for a check
            ' that is switched off and Save stores an empty value.
            tbCount_CHECK_11030_11050_11060_6.Text = ""
            tbCount_CHECK_11030_11050_11060_6.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same filter as the count box for check 6.
    ''' </summary>
    Private Sub tbCount_CHECK_11030_11050_11060_PERMANENT_5_TextChanged(sender As Object, e As EventArgs) Handles tbCount_CHECK_11030_11050_11060_PERMANENT_5.TextChanged
        FiltrInputNumber(tbCount_CHECK_11030_11050_11060_PERMANENT_5)
    End Sub

    ''' <summary>
    ''' Same enable and clear rule as for check 6, applied to the count for check 5.
    ''' </summary>
    Private Sub chkCHECK_11030_11050_11060_PERMANENT_5_CheckedChanged(sender As Object, e As EventArgs) Handles chkCHECK_11030_11050_11060_PERMANENT_5.CheckedChanged
        If chkCHECK_11030_11050_11060_PERMANENT_5.Checked = True Then
            tbCount_CHECK_11030_11050_11060_PERMANENT_5.Enabled = True
        Else
            tbCount_CHECK_11030_11050_11060_PERMANENT_5.Text = ""
            tbCount_CHECK_11030_11050_11060_PERMANENT_5.Enabled = False
        End If
    End Sub

End Class

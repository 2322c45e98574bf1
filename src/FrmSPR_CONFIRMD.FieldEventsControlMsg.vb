' Handles field-level events of the confirming-document form. Enter moves focus along a fixed
' chain of fields. Paired currency code and name combos are kept on the same index. Sum, rate,
' date and number boxes are filtered as typed and formatted on leave, and the rate is derived from
' the two sums. The operation code rebuilds the direction list and gates the confirmation-type
' combo. The authorise button runs Check, then the tuner-driven warning checks in a fixed order,
' then CheckControlDouble, and only then calls FrmMDI_PD.Authorise, using the button caption as
' the authorised/not-authorised state.
Imports System.IO
Imports System.Text
Imports BCCAS
Imports BCCAS.Convert

Partial Public Class FrmSPR_CONFIRMD
    Inherits System.Windows.Forms.Form

#Region "Events"
    ''' <summary>
    ''' Resolves typed text in the payment currency code combo to a list entry. Blank text just
    ''' clears the name combo. Otherwise FindStringExact returns -1 for an unknown code, which
    ''' leaves no selection, shows the error, returns focus to the combo and clears the name combo.
    ''' </summary>
    Private Sub cmbVALP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALP.Validated
        If Len(cmbVALP.Text.Trim()) = 0 Then
            cmbNameVALP.SelectedIndex = -1
            Return
        End If
        cmbVALP.SelectedIndex = cmbVALP.FindStringExact(cmbVALP.Text.Trim())
        If cmbVALP.SelectedIndex < 0 Then
            MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
            cmbVALP.Focus()
            cmbNameVALP.SelectedIndex = -1
        End If
    End Sub
    ''' <summary>
    ''' Swallows the carriage-return character so Enter, which the KeyDown handlers use to move
    ''' focus, gets no further default handling.
    ''' </summary>
    Private Sub FrmSPR_CONFIRMD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Puts the caret in without selecting the text, so the first keystroke does not replace the
    ''' whole sum.
    ''' </summary>
    Private Sub tbSUMP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP.GotFocus
        tbSUMP.SelectionLength = 0
    End Sub
    ''' <summary>
    ''' Enter chain for the sums: tbSUMP, then cmbVALK, then tbSUMK, then tbKKURS, then chkKOR, then
    ''' the next control in tab order.
    ''' </summary>
    Private Sub tbSUMP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMP.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbVALK.Focus()
        End If
    End Sub
    Private Sub tbSUMK_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.GotFocus
        tbSUMK.SelectionLength = 0
    End Sub
    Private Sub tbSUMK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMK.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbKKURS.Focus()
        End If
    End Sub
    Private Sub tbKKURS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbKKURS.GotFocus
        tbKKURS.SelectionLength = 0
    End Sub
    Private Sub tbKKURS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbKKURS.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkKOR.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Marking the key handled keeps the check box from acting on Enter. SelectNextControl then
    ''' moves forward in tab order, including nested containers and wrapping at the end.
    ''' </summary>
    Private Sub chkKOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkKOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub cmbKODD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKODD.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub
    Private Sub cmbNameVALP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNameVALP.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Mirrors the name selection onto the code combo; -1 clears the code selection too.
    ''' </summary>
    Private Sub cmbNameVALP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNameVALP.SelectedIndexChanged
        cmbVALP.SelectedIndex = cmbNameVALP.SelectedIndex
    End Sub
    Private Sub tbSUMP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP.TextChanged
        FiltrInputSum(tbSUMP)
    End Sub
    Private Sub tbSUMP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP.LostFocus
        FormatInputSum(tbSUMP, 16)
    End Sub
    Private Sub tbSUMK_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.TextChanged
        FiltrInputSum(tbSUMK)
    End Sub
    ''' <summary>
    ''' After formatting the received sum, recomputes the cross rate. When the trimmed currency
    ''' codes match, including when both are blank, the rate is 1 and the received sum copies the
    ''' paid sum. Otherwise the rate is only set when both sums are present.
    ''' </summary>
    Private Sub tbSUMK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.LostFocus
        FormatInputSum(tbSUMK, 16)

        If (Trim(cmbVALP.Text) = Trim(cmbVALK.Text)) Then
            tbKKURS.Text = CDec("1").ToString("N8")
            tbSUMK.Text = tbSUMP.Text
        Else
            If (Len(tbSUMP.Text.Trim()) > 0 And Len(tbSUMK.Text.Trim()) > 0) Then

                ' Rate is received divided by paid, shown with eight decimals. For example, paid
                ' 1000 and received 1250 give 1.25000000. A zero or negative paid sum yields rate
                ' 0 instead of dividing.
                If CDec(tbSUMP.Text.Trim()) > 0 Then
                    tbKKURS.Text = (CDec(tbSUMK.Text) / CDec(tbSUMP.Text)).ToString("N8")
                Else
                    tbKKURS.Text = CDec("0").ToString("N8")
                End If
            End If
        End If
    End Sub
    Private Sub tbKKURS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbKKURS.TextChanged
        FiltrInputSumKOEF(tbKKURS)
    End Sub
    ''' <summary>
    ''' The rate box has its own filter and formatter, separate from the sum boxes, because it holds
    ''' a coefficient rather than an amount.
    ''' </summary>
    Private Sub tbKKURS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbKKURS.LostFocus
        FormatInputKOEF(tbKKURS)
    End Sub
    ''' <summary>
    ''' Both number boxes share FiltrInputNumber on every text change.
    ''' </summary>
    Private Sub tbNPP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNPP.TextChanged
        FiltrInputNumber(tbNPP)
    End Sub
    Private Sub tbNumberSpravki_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNumberSpravki.TextChanged
        FiltrInputNumber(tbNumberSpravki)
    End Sub
    Private Sub cmbVALK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVALK.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbSUMK.Focus()
        End If
    End Sub
    Private Sub cmbVALK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALK.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Leaving the received currency re-applies the same-currency rule used in tbSUMK_LostFocus:
    ''' rate 1 and the received sum copied from the paid sum.
    ''' </summary>
    Private Sub cmbVALK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK.LostFocus
        If Trim(cmbVALP.Text) = Trim(cmbVALK.Text) Then
            tbKKURS.Text = CDec("1").ToString("N8")
            tbSUMK.Text = tbSUMP.Text
        End If
    End Sub

    ''' <summary>
    ''' The code and name combos set each other's index. The echo stops because the combo raises
    ''' SelectedIndexChanged only when the index actually changes.
    ''' </summary>
    Private Sub cmbVALK_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK.SelectedIndexChanged
        cmbNameVALK.SelectedIndex = cmbVALK.SelectedIndex
    End Sub
    Private Sub cmbNameVALK_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNameVALK.SelectedIndexChanged
        cmbVALK.SelectedIndex = cmbNameVALK.SelectedIndex
    End Sub
    Private Sub cmbNameVALK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNameVALK.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbSUMK.Focus()
        End If
    End Sub
    Private Sub cmbNameVALK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNameVALK.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Same resolution as cmbVALP_Validated, for the received currency code and its name combo.
    ''' </summary>
    Private Sub cmbVALK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK.Validated
        If Len(cmbVALK.Text.Trim()) = 0 Then
            cmbNameVALK.SelectedIndex = -1
            Return
        End If
        cmbVALK.SelectedIndex = cmbVALK.FindStringExact(cmbVALK.Text.Trim())
        If cmbVALK.SelectedIndex < 0 Then
            MsgError("Код валюты отсутствует в списке.", "Сообщение")
            cmbVALK.Focus()
            cmbNameVALK.SelectedIndex = -1
        End If
    End Sub

    Private Sub cmbTYPE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTYPE.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Enter from the note field jumps to the first enabled field in this order: cmbKONTR_SROK on
    ''' TabDopInfo, tbDOLUpolnomB on TabUpolnom, tbNumberSpravki, then tbNPP. The tab is switched
    ''' first so the focused control is visible.
    ''' </summary>
    Private Sub tbPrim_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPrim.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmbKONTR_SROK.Enabled Then
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                cmbKONTR_SROK.Focus()
            ElseIf tbDOLUpolnomB.Enabled Then
                TabSPR_CONFIRM.SelectedTab = TabUpolnom
                tbDOLUpolnomB.Focus()
            ElseIf tbNumberSpravki.Enabled Then
                tbNumberSpravki.Focus()
            Else
                tbNPP.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the direction list whenever the operation code changes. Codes "01"/"02", "04" and
    ''' "14" each get two entries; any other code leaves the list empty and disabled.
    ''' </summary>
    Private Sub cmbKODD_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODD.SelectedIndexChanged

        Dim CODE_OPER As String = cmbKODD.Text.Trim()
        Dim Direction As String

        Me.cmbDIRECTION.Items.Clear()
        Select Case CODE_OPER
            Case "01", "02"
                Me.cmbDIRECTION.Enabled = True
                Me.cmbDIRECTION.Items.Add("1 - ВВОЗ ТОВАРОВ НА ТАМОЖ.ТЕРРИТОРИЮ РФ")
                Me.cmbDIRECTION.Items.Add("2 - ВЫВОЗ ТОВАРОВ С ТАМОЖ.ТЕРРИТОРИИ РФ")
            Case "04"
                Me.cmbDIRECTION.Enabled = True
                Me.cmbDIRECTION.Items.Add("1 - ПОЛУЧЕНИЕ РЕЗИДЕНТОМ УСЛУГ")
                Me.cmbDIRECTION.Items.Add("2 - ОКАЗАНИЕ РЕЗИДЕНТОМ УСЛУГ")
            Case "14"
                Me.cmbDIRECTION.Enabled = True
                Me.cmbDIRECTION.Items.Add("1 - ИСПОЛНЕНИЕ ОБЯЗАТЕЛЬСТВ РЕЗИДЕНТОМ")
                Me.cmbDIRECTION.Items.Add("2 - ИСПОЛНЕНИЕ ОБЯЗАТЕЛЬСТВ НЕРЕЗИДЕНТОМ")
            Case Else
                Me.cmbDIRECTION.Enabled = False
        End Select

        ' The direction marker is the 20th character (index 19) of the trimmed LN_PS text, so a
        ' non-blank LN_PS is expected to have at least 20 characters.
        If (Me.LN_PS.Text.Trim.Length = 0) Then
            Direction = ""
        Else
            Direction = Me.LN_PS.Text.Trim.Substring(19, 1)
        End If
        ' Preselection applies only when creating a record; editing always starts with no
        ' direction selected.
        If Me._userOperation = Action.Create Then
            If (Direction.Trim.Length = 0) Then
                Me.cmbDIRECTION.SelectedIndex = -1
            Else
                ' Marker to entry mapping: "1" with codes 01/02 selects the second entry and "2"
                ' selects the first; "3" with code 04 selects the second entry and "4" selects the
                ' first. Example: marker "3" and code "04" select "2 - ОКАЗАНИЕ РЕЗИДЕНТОМ УСЛУГ".
                ' Code "14" and any other pairing leave no selection.
                Select Case Direction.Trim
                    Case "1"
                        If CODE_OPER = "01" Or CODE_OPER = "02" Then
                            Me.cmbDIRECTION.SelectedIndex = 1
                        Else
                            Me.cmbDIRECTION.SelectedIndex = -1
                        End If
                    Case "2"
                        If CODE_OPER = "01" Or CODE_OPER = "02" Then
                            Me.cmbDIRECTION.SelectedIndex = 0
                        Else
                            Me.cmbDIRECTION.SelectedIndex = -1
                        End If
                    Case "3"
                        If CODE_OPER = "04" Then
                            Me.cmbDIRECTION.SelectedIndex = 1
                        Else
                            Me.cmbDIRECTION.SelectedIndex = -1
                        End If
                    Case "4"
                        If CODE_OPER = "04" Then
                            Me.cmbDIRECTION.SelectedIndex = 0
                        Else
                            Me.cmbDIRECTION.SelectedIndex = -1
                        End If
                    Case Else
                        Me.cmbDIRECTION.SelectedIndex = -1
                End Select
            End If
        Else
            Me.cmbDIRECTION.SelectedIndex = -1
        End If

        Me.cmbKONTR_SROK.Enabled = True

        ' The confirmation-type combo depends on the operation code, so its availability is
        ' re-evaluated here.
        Me.DefEnabledcmbTYPES_CONFIRM()
    End Sub
    ''' <summary>
    ''' Enables the confirmation-type combo only when tbN_PS_DR and tbD_DOC are filled, the
    ''' operation code is "01", and the document date is on or after
    ''' constant.sDateBeginInputTypesConfirm. Both dates are passed through FormatDateForEqual
    ''' before comparing. VB And does not short-circuit, so the date conversion runs even when
    ''' tbD_DOC is blank.
    ''' </summary>
    Private Sub DefEnabledcmbTYPES_CONFIRM()
        If (Me.tbN_PS_DR.Text.Trim.Length > 0 And Me.tbD_DOC.Text.Trim.Length > 0 And Me.cmbKODD.Text.Trim = "01") And _
        (FormatDateForEqual(Me.tbD_DOC.Text.Trim) >= FormatDateForEqual(constant.sDateBeginInputTypesConfirm)) Then
            Me.cmbTYPES_CONFIRM.Enabled = True
        Else
            ' Disabling also clears the selection, so a confirmation type chosen earlier is not
            ' kept once the conditions fail.
            Me.cmbTYPES_CONFIRM.Enabled = False
            Me.cmbTYPES_CONFIRM.SelectedIndex = -1
        End If
    End Sub
    Private Sub cmbDIRECTION_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDIRECTION.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbN_GTD.Focus()
        End If
    End Sub
    Private Sub cmbDIRECTION_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbDIRECTION.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub


    Private Sub tbD_PRED_BANK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED_BANK.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbNPP.Focus()
        End If
    End Sub
    Private Sub tbD_PRED_BANK_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_BANK.TextChanged
        FiltrInputDate(tbD_PRED_BANK)
    End Sub
    ''' <summary>
    ''' Filtered on each change, then normalised into a date when focus leaves.
    ''' </summary>
    Private Sub tbD_PRED_BANK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_BANK.LostFocus
        FormatInputDate(tbD_PRED_BANK, True)
    End Sub

    ''' <summary>
    ''' Each stage runs only if the previous one passed. The flags default to False, so a skipped
    ''' stage also blocks the call to Authorise.
    ''' </summary>
    Private Sub BtnAutor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutor.Click

        Dim bCheck As Boolean = Me.Check()
        Dim bControlMsg As Boolean
        Dim bControlDouble As Boolean

        If (bCheck) Then
            bControlMsg = Me.CheckControlMsg("AUTOR")
            If (bControlMsg) Then
                bControlDouble = Me.CheckControlDouble("AUTOR")
            End If
        End If

        If bCheck And bControlMsg And bControlDouble Then
            ' The last argument is True when the caption reads "Авторизовать", which requests
            ' authorisation; otherwise the call cancels it. The document date is parsed as
            ' dd.MM.yyyy.
            If FrmMDI_PD.Authorise(Me._resident_id, Me._pd_id, Me.tbN_GTD.Text.Trim(), BCCAS.Convert.Date.FromString(Me.tbD_DOC.Text, "dd.MM.yyyy"), (BtnAutor.Text = "Авторизовать")) Then
                ' On success the caption is toggled. After authorising, the stored D_AUTHORISE
                ' value is read back and shown with minutes; after cancelling, the field is
                ' cleared.
                If (BtnAutor.Text = "Авторизовать") Then
                    Me.BtnAutor.Text = "Отменить авторизацию"
                    Me.tbD_AUTHORISE.Text = Format(CDate(VK.Read_PD_REKV_by_ID(Me._resident_id, Me._pd_id, "D_AUTHORISE")), "dd.MM.yyyy HH:mm")
                Else
                    Me.BtnAutor.Text = "Авторизовать"
                    Me.tbD_AUTHORISE.Text = ""
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Opens the message-settings dialog modally. It is disposed explicitly because a form shown
    ''' with ShowDialog is not disposed when it closes.
    ''' </summary>
    Private Sub btnTuner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTuner.Click
        Dim frmTunerSPR_CONFIRMD As FrmTunerSPR_CONFIRMD = New FrmTunerSPR_CONFIRMD("")
        frmTunerSPR_CONFIRMD.ShowDialog()
        frmTunerSPR_CONFIRMD.Dispose()
    End Sub

    ''' <summary>
    ''' Runs the warning checks in a fixed order: contract end date, deal passport close date,
    ''' contract sum, passport date, then the not-calculated flag. It stops at the first one that
    ''' leaves REC False and focuses the field it concerns. REC starts True, so checks the settings
    ''' turn off for this mode count as passed.
    ''' </summary>
    Private Function CheckControlMsg(ByVal Mode As String) As Boolean
        Dim REC As Boolean

        REC = True
        ControlMsg(Mode, "CHECK_D_END_PS", blnTunerSPR_CONFIRMDViewMsgCHECK_D_END_PS, REC)
        If (REC = False) Then
            Me.tbD_DOC.Focus()
        Else
            ControlMsg(Mode, "CHECK_D_CLOSE_PS", blnTunerSPR_CONFIRMDViewMsgCHECK_D_CLOSE_PS, REC)
            If (REC = False) Then
                Me.tbD_DOC.Focus()
            Else
                ControlMsg(Mode, "CHECK_SUMK_PS", blnTunerSPR_CONFIRMDViewMsgCHECK_SUMK_PS, REC)
                If (REC = False) Then
                    Me.tbSUMK.Focus()
                Else
                    ControlMsg(Mode, "CHECK_D_PS", blnTunerSPR_CONFIRMDViewMsgCHECK_D_PS, REC)
                    If (REC = False) Then
                        Me.tbD_DOC.Focus()
                    Else
                        ControlMsg(Mode, "PR_NOT_CALC", blnTunerSPR_CONFIRMDViewMsgPR_NOT_CALC, REC)
                        If (REC = False) Then
                            Me.chkPR_NOT_CALC.Focus()
                        End If
                    End If
                End If
            End If
        End If

        Return REC
    End Function
    ''' <summary>
    ''' The setting is one digit read as three bits: 4 means ADD, 2 means EDIT and 1 means AUTOR.
    ''' For example, "5" (4+1) shows the check when adding and authorising but not when editing, "7"
    ''' shows it in all three modes, and "0" in none. An unknown Mode runs nothing.
    ''' </summary>
    Private Sub ControlMsg(ByVal Mode As String, ByVal TypeMsg As String, ByVal blnTunerSPR_CONFIRMDViewMsg As String, ByRef REC As Boolean)
        Select Case Mode
            Case "ADD"
                If (blnTunerSPR_CONFIRMDViewMsg = "4" Or blnTunerSPR_CONFIRMDViewMsg = "5" Or blnTunerSPR_CONFIRMDViewMsg = "6" Or blnTunerSPR_CONFIRMDViewMsg = "7") Then
                    Me.ControlMsgForDifrMode(Mode, TypeMsg, REC)
                End If
            Case "EDIT"
                If (blnTunerSPR_CONFIRMDViewMsg = "2" Or blnTunerSPR_CONFIRMDViewMsg = "3" Or blnTunerSPR_CONFIRMDViewMsg = "6" Or blnTunerSPR_CONFIRMDViewMsg = "7") Then
                    Me.ControlMsgForDifrMode(Mode, TypeMsg, REC)
                End If
            Case "AUTOR"
                If (blnTunerSPR_CONFIRMDViewMsg = "1" Or blnTunerSPR_CONFIRMDViewMsg = "3" Or blnTunerSPR_CONFIRMDViewMsg = "5" Or blnTunerSPR_CONFIRMDViewMsg = "7") Then
                    Me.ControlMsgForDifrMode(Mode, TypeMsg, REC)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Runs one named check and turns a failure into an OK/Cancel warning. OK sets REC back to
    ''' True, while Cancel leaves it False. A check that fails without returning text leaves REC
    ''' False and shows nothing.
    ''' </summary>
    Private Sub ControlMsgForDifrMode(ByVal Mode As String, ByVal TypeMsg As String, ByRef REC As Boolean)

        Dim ResultValue As MsgBoxResult
        Dim sError1_str As String = ""
        Dim sError2_str As String = ""
        Dim sError3_str As String = ""
        Dim sError4_str As String = ""

        ' Matching is on upper-cased names, so TypeMsg may be passed in any letter case.
        Select Case TypeMsg.ToUpper
            Case "CHECK_D_END_PS".ToUpper
                ' The date checks run only when LN_PS is filled. The check returns the conflicting
                ' date in sError1_str, which is shown as dd.MM.yyyy.
                If (Me.LN_PS.Text.Trim.Length > 0) Then
                    REC = Me.CHECK_D_END_PS(sError1_str)
                    If REC = False And sError1_str.Trim.Length > 0 Then
                        ResultValue = MsgBox("Дата подтверждающего документа: " & Me.tbD_DOC.Text & Chr(13) & Chr(10) & "превышает дату завершения исполнения" & Chr(13) & Chr(10) & "обязательств по контракту: " & Format(CDate(sError1_str.Trim()), "dd.MM.yyyy") & "." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Продолжить выполнение операции?" & Chr(13) & Chr(10), MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение")
                        If ResultValue = MsgBoxResult.Ok Then
                            REC = True
                        End If
                    End If
                End If
            Case "CHECK_D_CLOSE_PS".ToUpper
                If (Me.LN_PS.Text.Trim.Length > 0) Then
                    REC = Me.CHECK_D_CLOSE_PS(sError1_str)
                    If REC = False And sError1_str.Trim.Length > 0 Then
                        ResultValue = MsgBox("Дата подтверждающего документа: " & Me.tbD_DOC.Text & Chr(13) & Chr(10) & "превышает дату закрытия паспорта сделки: " & Format(CDate(sError1_str.Trim()), "dd.MM.yyyy") & "." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Продолжить выполнение операции?" & Chr(13) & Chr(10), MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение")
                        If ResultValue = MsgBoxResult.Ok Then
                            REC = True
                        End If
                    End If
                End If
            Case "CHECK_SUMK_PS".ToUpper
                ' The sum check is skipped when chkPR_NOT_CALC is checked. It gets the mode and
                ' returns three strings: the contract sum, the total of earlier documents with
                ' plus detail, and the total with minus detail.
                If (Me.LN_PS.Text.Trim.Length > 0 And Me.chkPR_NOT_CALC.Checked = False) Then
                    REC = Me.CHECK_SUMK_PS(Mode, sError2_str, sError3_str, sError4_str)
                    If REC = False And sError2_str.Trim.Length > 0 Then
                        ResultValue = MsgBox("Общая сумма подтверждающих документов, " & Chr(13) & Chr(10) & "с учетом данного подтверждающего документа, " & Chr(13) & Chr(10) & "превышает сумму контракта по паспорту сделки." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Cумма контракта по Паспорту сделки: " & sError2_str & Chr(13) & Chr(10) & "Общая сумма предыдущих подтверждающиих документов, " & Chr(13) & Chr(10) & "с учетом детализации со знаком плюс : " & sError3_str & Chr(13) & Chr(10) & "Общая сумма предыдущих подтверждающиих документов, " & Chr(13) & Chr(10) & "с учетом детализации со знаком минус: " & sError4_str & Chr(13) & Chr(10) & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Продолжить выполнение операции?" & Chr(13) & Chr(10), MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение")
                        If ResultValue = MsgBoxResult.Ok Then
                            REC = True
                        End If
                    End If
                End If
            Case "CHECK_D_PS".ToUpper
                If (Me.LN_PS.Text.Trim.Length > 0) Then
                    REC = Me.CHECK_D_PS(sError1_str)
                    If REC = False And sError1_str.Trim.Length > 0 Then
                        ResultValue = MsgBox("Дата подтверждающего документа: " & Me.tbD_DOC.Text & Chr(13) & Chr(10) & "меньше даты подписания  ПС: " & Format(CDate(sError1_str.Trim()), "dd.MM.yyyy") & "." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Продолжить выполнение операции?" & Chr(13) & Chr(10), MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение")
                        If ResultValue = MsgBoxResult.Ok Then
                            REC = True
                        End If
                    End If
                End If
            ' Only a reminder shown when chkKOR is checked. It never changes REC, so it cannot
            ' stop the operation.
            Case "PR_NOT_CALC".ToUpper
                If (Me.chkKOR.Checked = True) Then
                    MsgBox("Внимание!" & Chr(13) & Chr(10) & "Указан признак корректировки записи." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Не забудьте в прежнем подтверждающем документе, который был скорректирован данным подтверждающим документом," & Chr(13) & Chr(10) & "указать признак ""Не учитывать в расчёте сальдо и в расчёте раздела 3.1 формы 0409665 и не показывать в ВБК""" & Chr(13) & Chr(10), MsgBoxStyle.Information, "Предупреждающее сообщение")
                End If
        End Select
    End Sub

#End Region

#Region "Designer"

#End Region

End Class

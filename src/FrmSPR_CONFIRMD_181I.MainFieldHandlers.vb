' Handles field-level behaviour of the form that adds a supporting document: filtering and
' formatting of dates, sums and numbers, Enter-key navigation, and keeping the code and name combo
' boxes of both currencies in step. Picking a document code in cmbKODD decides which dependent
' controls are enabled. That state, the 20th character of cmbUK and the document date then decide
' whether gb168T is active. The authorise button runs Check, then the configurable checks of
' CheckControlMsg (whose per-mode switches ControlMsg decodes), then CheckControlDouble, before
' asking FrmMDI_PD to authorise or cancel. ClsFields prepares the form for the next entry.
Imports System.Math
Imports BCCAS
Imports BCCAS.BankLetters
Imports BCCAS.Constants.UchetPeriod
Imports System.Xml.XPath
Imports BCCAS.MessageSPR
Imports BCCAS.XMLMessages
Imports BCCAS.Authentication
Imports BCCAS.CheckSpr


Partial Public Class FrmSPR_CONFIRMD_181I
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the form for entering the next document. The header fields are locked and the
    ''' operation number is advanced. The user input is wiped only if the user agrees.
    ''' </summary>
    Private Sub ClsFields()
        Me.Text = "Добавление подтверждающего документа в СПД по форме Инструкции № 181-И"


        ' The certificate number and the three header dates are made read-only here, so the next
        ' document keeps the header values of the previous one.
        tbNumberSpravki.Enabled = False
        tbD_PRED.Enabled = False
        tbD_PRED_BANK.Enabled = False
        tbD_ACCEPT.Enabled = False

        tbU_ISB_ID.Text = ""

        'Инкремент номера операции --------------------------------------------------------------------------------------------------
        Try
            ' The text is converted with CInt and incremented, so "5" becomes "6". Empty or
            ' non-numeric text makes CInt throw, and the catch blanks the field instead of letting
            ' the error escape.
            tbNPP.Text = CInt(tbNPP.Text) + 1
        Catch ex As Exception
            tbNPP.Text = ""
        End Try
        'Инкремент номера операции --------------------------------------------------------------------------------------------------


        'добавить
        If BCCAS.Message.Question("Очистить информацию в полях ввода?", "Добавление ПД в СПД", True) <> DialogResult.No Then
            'Клиентская часть -----------------------------------------------------------------------------------------------------
            tbD_DOC.Text = ""
            ' Setting SelectedIndex to -1 raises cmbKODD_SelectedIndexChanged, which re-evaluates
            ' every control that depends on the document code.
            cmbKODD.SelectedIndex = -1
            tbN_GTD.Text = ""
            ' The payment currency is cleared both by text and by index. Because the index
            ' changes, cmbVALP_SelectedIndexChanged also clears the currency name combo.
            cmbVALP.Text = ""
            cmbVALP.SelectedIndex = -1
            tbSUMP.Text = ""
            tbSUMP_OZHID.Text = ""
            tbSUMK.Text = ""
            tbSUMK_OZHID.Text = ""
            tbPrim.Text = ""
            tbD_IZM_FOR_KOR.Text = ""
            chkPR_NOT_CALC.Checked = False
            chkPR_NOT_SALDO.Checked = False
            tbPR_N_RAZDEL_VBK.Text = ""
            tbLAST_D_LOAD_GTD.Text = ""
            chkKOR_GTD.Checked = False
            tbN_KOR_GTD.Text = ""
            tbPRIM_VBK_GR12.Text = ""
            tbD_LOAD.Text = ""
            tbD_AUTHORISE.Text = ""
            chkPR_911.Checked = False
            chkPR_134.Checked = False
            tbD_VVOZ_TOV.Text = ""
            tbD_PRED_TAX.Text = ""
            tbD_TAX.Text = ""
            tbKONTR_SROK_168T.Text = ""
            chkPR_PDT.Checked = False
            chkPR_PERERAB.Checked = False
            tbD_SPR_PREV.Text = ""
            chkKOR.Checked = False
            tbN_KOR.Text = ""
            tbPRIM_VBK.Text = ""
            tbVEKSEL.Text = ""
            tbPR_DU.Text = ""
            tbPR1_DU.Text = ""
            chkPR_PROC_PLAT.Checked = False
            chkPR_NEVOZVR.Checked = False
            tbPRIM_VBK_Full.Text = ""
            tbPR_265FZ.Text = ""
            tbSUM1_265FZ.Text = ""
            tbSUM1_N_265FZ.Text = ""
            tbSUM2_265FZ.Text = ""
            tbSUM2_N_265FZ.Text = ""
        End If


    End Sub

    ''' <summary>
    ''' Filtering runs on every keystroke, while reformatting waits for LostFocus, so partial input
    ''' is not rewritten while the user types.
    ''' </summary>
    Private Sub tbD_PRED_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbD_PRED.TextChanged
        Common.FiltrInputDate(tbD_PRED)
    End Sub

    ''' <summary>
    ''' The DateOk flag is handed to FormatInputDate and checked afterwards. The document-code list
    ''' is refilled only when the date was accepted, since FillCmbKODD depends on this date.
    ''' </summary>
    Private Sub tbD_PRED_LostFocus(sender As Object, e As System.EventArgs) Handles tbD_PRED.LostFocus
        Dim DateOk As Boolean = True
        Common.FormatInputDate(tbD_PRED, DateOk)
        If DateOk = True Then
            FillCmbKODD()
        End If
    End Sub

    Private Sub tbD_DOC_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbD_DOC.TextChanged
        Common.FiltrInputDate(tbD_DOC)
    End Sub

    ''' <summary>
    ''' A valid document date re-evaluates gb168T, because both of its date checks compare tbD_DOC
    ''' against fixed cutoffs.
    ''' </summary>
    Private Sub tbD_DOC_LostFocus(sender As Object, e As System.EventArgs) Handles tbD_DOC.LostFocus
        Dim DateOk As Boolean = True
        Common.FormatInputDate(tbD_DOC, DateOk)
        If DateOk = True Then
            Enabled_gb168T()
        End If
    End Sub


    ''' <summary>
    ''' Enter moves focus in a fixed chain: certificate number, then submission date, then bank
    ''' date, then acceptance date.
    ''' </summary>
    Private Sub tbNumberSpravki_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbNumberSpravki.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbD_PRED.Focus()
        End If
    End Sub

    Private Sub tbD_PRED_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbD_PRED_BANK.Focus()
        End If
    End Sub

    Private Sub tbNPP_GotFocus(sender As Object, e As EventArgs) Handles tbNPP.GotFocus

    End Sub

    ''' <summary>
    ''' SelectNextControl with these arguments moves forward in tab order, only to tab-stop
    ''' controls, descends into nested containers and wraps around at the end.
    ''' </summary>
    Private Sub tbNPP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNPP.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub


    ''' <summary>
    ''' Clearing the selection on focus leaves the caret in place, so typing does not overwrite the
    ''' whole value.
    ''' </summary>
    Private Sub tbD_DOC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_DOC.GotFocus
        tbD_DOC.SelectionLength = 0
    End Sub

    Private Sub tbD_DOC_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbD_DOC.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbKODD_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbKODD.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbN_GTD_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_GTD.GotFocus
        tbN_GTD.SelectionLength = 0
    End Sub

    Private Sub tbN_GTD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_GTD.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter on the payment currency code goes straight to the payment sum and skips the currency
    ''' name combo.
    ''' </summary>
    Private Sub cmbVALP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVALP.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbSUMP.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Marking the carriage return as handled stops the combo box from processing Enter as a
    ''' character. The KeyDown handler above does the navigation.
    ''' </summary>
    Private Sub cmbVALP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALP.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Code and name combos are kept in step by index, so both must list currencies in the same
    ''' order. Setting an index to its current value raises no SelectedIndexChanged, which ends the
    ''' mutual updates between the two handlers.
    ''' </summary>
    Private Sub cmbVALP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALP.SelectedIndexChanged

        cmbNameVALP.SelectedIndex = cmbVALP.SelectedIndex

    End Sub

    ''' <summary>
    ''' Runs after the user leaves the code combo. An empty code clears the name. Otherwise the
    ''' trimmed text must match a list item exactly; FindStringExact returns -1 on no match, which
    ''' also clears the selection.
    ''' </summary>
    Private Sub cmbVALP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALP.Validated

        If Len(cmbVALP.Text.Trim) = 0 Then
            cmbNameVALP.SelectedIndex = -1
        Else
            cmbVALP.SelectedIndex = cmbVALP.FindStringExact(cmbVALP.Text.Trim)
            ' On an unknown code the user is told, focus is returned to the combo and the name is
            ' cleared. The typed text is not restored.
            If cmbVALP.SelectedIndex < 0 Then
                MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
                cmbVALP.Focus()
                cmbNameVALP.SelectedIndex = -1
            End If

        End If

    End Sub
    ''' <summary>
    ''' Swallows Enter at form level, so a carriage return that reaches the form does nothing beyond
    ''' the per-control navigation.
    ''' </summary>
    Private Sub FrmSPR_CONFIRMD_138I_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbSUMP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP.GotFocus
        tbSUMP.SelectionLength = 0
    End Sub

    Private Sub tbSUMP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMP.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Handled is set before moving on, so the sum box does not also act on the Enter key.
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbSUMK_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.GotFocus
        tbSUMK.SelectionLength = 0
    End Sub

    Private Sub tbSUMK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub


    Private Sub cmbKODD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKODD.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub


    Private Sub cmbNameVALP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNameVALP.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbNameVALP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNameVALP.SelectedIndexChanged
        cmbVALP.SelectedIndex = cmbNameVALP.SelectedIndex

    End Sub

    Private Sub tbSUMP_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbSUMP.TextChanged
        Common.FiltrInputSum(tbSUMP)
    End Sub

    Private Sub tbSUMP_LostFocus(sender As Object, e As System.EventArgs) Handles tbSUMP.LostFocus
        ' The second argument, 16, is passed to the shared sum formatter for both sums.
        Common.FormatInputSum(tbSUMP, 16)
    End Sub

    Private Sub tbSUMK_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbSUMK.TextChanged
        Common.FiltrInputSum(tbSUMK)
    End Sub

    ''' <summary>
    ''' After formatting the contract sum, the expected contract sum is taken from the expected
    ''' payment sum when both currencies match. Two empty currency fields also count as a match.
    ''' </summary>
    Private Sub tbSUMK_LostFocus(sender As Object, e As System.EventArgs) Handles tbSUMK.LostFocus
        Common.FormatInputSum(tbSUMK, 16)
        If Trim(cmbVALP.Text) = Trim(cmbVALK.Text) Then
            tbSUMK_OZHID.Text = tbSUMP_OZHID.Text
        End If

    End Sub

    Private Sub tbNPP_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbNPP.TextChanged
        Common.FiltrInputNumber(tbNPP)
    End Sub

    Private Sub tbNumberSpravki_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbNumberSpravki.TextChanged
        Common.FiltrInputNumber(tbNumberSpravki)
    End Sub

    Private Sub cmbVALK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVALK.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbSUMK.Focus()
        End If
    End Sub

    Private Sub cmbVALK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALK.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' When the contract currency equals the payment currency, the contract sum is overwritten with
    ''' the payment sum, whatever was typed. For example, a payment sum of 100.00 in matching
    ''' currencies makes the contract sum 100.00.
    ''' </summary>
    Private Sub cmbVALK_LostFocus(sender As System.Object, e As System.EventArgs) Handles cmbVALK.LostFocus
        If Trim(cmbVALP.Text) = Trim(cmbVALK.Text) Then
            tbSUMK.Text = tbSUMP.Text
        End If
    End Sub

    Private Sub cmbVALK_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK.SelectedIndexChanged
        cmbNameVALK.SelectedIndex = cmbVALK.SelectedIndex
    End Sub

    Private Sub cmbNameVALK_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbNameVALK.SelectedIndexChanged
        cmbVALK.SelectedIndex = cmbNameVALK.SelectedIndex
    End Sub

    Private Sub cmbNameVALK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNameVALK.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbSUMK.Focus()
        End If
    End Sub

    Private Sub cmbNameVALK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNameVALK.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same rule as cmbVALP_Validated, applied to the contract currency and its name combo.
    ''' </summary>
    Private Sub cmbVALK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK.Validated

        If Len(cmbVALK.Text.Trim) = 0 Then
            cmbNameVALK.SelectedIndex = -1
        Else
            cmbVALK.SelectedIndex = cmbVALK.FindStringExact(cmbVALK.Text.Trim)
            If cmbVALK.SelectedIndex < 0 Then
                MsgError("Код валюты отсутствует в списке.", "Сообщение")
                cmbVALK.Focus()
                cmbNameVALK.SelectedIndex = -1
            End If

        End If

    End Sub

    Private Sub cmbTYPE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the note field jumps to the first enabled target: the flag on the additional-info
    ''' tab, then the authorised-person tab, then the certificate number, and finally the operation
    ''' number. The tab is switched first because a control on a hidden tab page cannot take focus.
    ''' </summary>
    Private Sub tbPrim_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPrim.KeyDown
        If e.KeyCode = Keys.Enter Then
            If chkPR_911.Enabled = True Then
                Me.TabSPR_CONFIRM.SelectedTab = TabDopInfo
                chkPR_911.Focus()
            Else
                If Me.tbDOLUpolnomB.Enabled = True Then
                    Me.TabSPR_CONFIRM.SelectedTab = TabUpolnom
                    tbDOLUpolnomB.Focus()
                Else
                    If tbNumberSpravki.Enabled = True Then
                        tbNumberSpravki.Focus()
                    Else
                        tbNPP.Focus()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Re-derives every control that depends on the selected document code. The steps run in order
    ''' because later ones read state set by earlier ones.
    ''' </summary>
    Private Sub cmbKODD_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODD.SelectedIndexChanged
        Dim PRIZ_POST As String

        If cmbKODD.SelectedIndex >= 0 Then
            ' The tooltip is switched off and on around SetToolTip so the new text is shown.
            ToolTipKODD.Active = False
            ' The tooltip text is read from DS_CONFIRM_DOC by the combo's index, which assumes the
            ' combo items and the table rows are in the same order.
            ToolTipKODD.SetToolTip(cmbKODD, DS_CONFIRM_DOC.Tables(0).Rows(cmbKODD.SelectedIndex).Item("NAMED"))
            ToolTipKODD.Active = True
        End If

        PRIZ_POST = cmbKODD.Text.Trim

        If cmbUK.Text.Trim.Length > 19 Then
            ' Substring(19, 1) takes the 20th character of cmbUK. The length check guards against
            ' an exception on shorter text.
            PRIZ_POST = cmbUK.Text.Trim.Substring(19, 1)
        End If

        ' Only these ten codes allow the position sign to be chosen. Any other code clears and
        ' disables it, so no leftover value is kept.
        If cmbKODD.Text.Trim = "01_3" Or _
           cmbKODD.Text.Trim = "01_4" Or _
           cmbKODD.Text.Trim = "02_3" Or _
           cmbKODD.Text.Trim = "02_4" Or _
           cmbKODD.Text.Trim = "03_3" Or _
           cmbKODD.Text.Trim = "03_4" Or
           cmbKODD.Text.Trim = "04_3" Or
           cmbKODD.Text.Trim = "04_4" Or
           cmbKODD.Text.Trim = "15_3" Or
           cmbKODD.Text.Trim = "15_4" Then

            cmbPRIZ_POST.Enabled = True
        Else
            cmbPRIZ_POST.SelectedIndex = -1

            cmbPRIZ_POST.Enabled = False

        End If

        ' The expected date is editable only when the chosen position sign starts with "2". This
        ' runs after the reset above, so a disabled sign also clears and disables the date.
        If cmbPRIZ_POST.Text.Trim.Length > 0 Then
            If cmbPRIZ_POST.Text.Substring(0, 1) = "2" Then
                tbD_OZHID.Enabled = True
            Else
                tbD_OZHID.Text = ""
                tbD_OZHID.Enabled = False
            End If
        Else
            tbD_OZHID.Text = ""

            tbD_OZHID.Enabled = False
        End If

        ' The KODS pair is enabled only for codes 02_3 and 02_4. It must be reset before
        ' Enabled_gb168T runs, because that check reads cmbKODS.
        If cmbKODD.Text.Trim = "02_3" Or cmbKODD.Text.Trim = "02_4" Then
            cmbKODS.Enabled = True
            cmbName_KODS.Enabled = True
        Else
            cmbKODS.SelectedIndex = -1
            cmbKODS.Enabled = False
            cmbName_KODS.Enabled = False
        End If

        'Отображение признака проверки ограничения по подтверждающим документам по форме №168T
        Enabled_gb168T()

        ' The bill information button is available only for codes 10_3 and 10_4.
        If cmbKODD.Text.Trim = "10_3" Or cmbKODD.Text.Trim = "10_4" Then
            btnVEKSEL_Info.Enabled = True
        Else
            btnVEKSEL_Info.Enabled = False
        End If

        ' These two calls run last, so they see the final enabled and cleared state of the
        ' controls above.
        MakePrimVBK()

        TunerFTSText()


    End Sub

    ''' <summary>
    ''' True only for document codes 01_3 or 01_4 that also have a last load date. An empty date
    ''' gives False even for those codes.
    ''' </summary>
    Private Function IsDT() As Boolean

        IsDT = False
        If (cmbKODD.Text.Trim = "01_3" Or cmbKODD.Text.Trim = "01_4") And tbLAST_D_LOAD_GTD.Text.Trim.Length > 0 Then
            IsDT = True
        End If

    End Function

    ''' <summary>
    ''' gb168T is enabled only when all of these hold: the 20th character of cmbUK is 1, 2, 3, 4 or
    ''' 9; the code is 02_4; and either KODS is 398 with a document date on or after the first
    ''' cutoff, or KODS is 051 or 417 with a date on or after the second cutoff.
    ''' </summary>
    Private Sub Enabled_gb168T()

        ' Mid returns an empty string when cmbUK is shorter than 20 characters, so a short value
        ' simply fails the test instead of throwing.
        If (Mid(cmbUK.Text.Trim, 20, 1) = "1" Or Mid(cmbUK.Text.Trim, 20, 1) = "2" Or Mid(cmbUK.Text.Trim, 20, 1) = "3" Or Mid(cmbUK.Text.Trim, 20, 1) = "4" Or Mid(cmbUK.Text.Trim, 20, 1) = "9") And _
           cmbKODD.Text.Trim = "02_4" And _
           ((cmbKODS.Text.Trim = "398" And IsDateDOC_168T()) Or _
           ((cmbKODS.Text.Trim = "051" Or cmbKODS.Text.Trim = "417") And IsDateDOC_014_12_1_4609())) Then

            ' The control term is recomputed each time the group is enabled. When the group is
            ' disabled, tbKONTR_SROK_168T keeps its last text.
            gb168T.Enabled = True
            tbKONTR_SROK_168T.Text = CalcKONTR_SROK_168T()
        Else
            gb168T.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Both sides go through FormatDateForEqual so the two dates are compared in the same
    ''' normalised form rather than as raw dd.MM.yyyy strings. An empty document date returns False.
    ''' </summary>
    Private Function IsDateDOC_168T() As Boolean

        If tbD_DOC.Text.Trim.Length > 0 Then
            If (Common.FormatDateForEqual(tbD_DOC.Text.Trim) >= Common.FormatDateForEqual("03.10.2014")) Then
                IsDateDOC_168T = True
            Else
                IsDateDOC_168T = False
            End If
        Else
            IsDateDOC_168T = False
        End If

    End Function

    ''' <summary>
    ''' Same comparison as IsDateDOC_168T, against the later cutoff used for KODS 051 and 417.
    ''' </summary>
    Private Function IsDateDOC_014_12_1_4609() As Boolean

        If tbD_DOC.Text.Trim.Length > 0 Then
            If (Common.FormatDateForEqual(tbD_DOC.Text.Trim) >= Common.FormatDateForEqual("14.06.2016")) Then
                IsDateDOC_014_12_1_4609 = True
            Else
                IsDateDOC_014_12_1_4609 = False
            End If
        Else
            IsDateDOC_014_12_1_4609 = False
        End If

    End Function

    Private Sub tbD_PRED_BANK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED_BANK.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbD_ACCEPT.Focus()
        End If
    End Sub


    Private Sub tbD_PRED_BANK_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbD_PRED_BANK.TextChanged
        Common.FiltrInputDate(tbD_PRED_BANK)
    End Sub

    Private Sub tbD_PRED_BANK_LostFocus(sender As Object, e As System.EventArgs) Handles tbD_PRED_BANK.LostFocus
        ' Passes a literal True instead of a flag variable, so the result of the format check is
        ' not used here.
        Common.FormatInputDate(tbD_PRED_BANK, True)
    End Sub

    ''' <summary>
    ''' Authorises the document or cancels its authorisation. The button caption records which of
    ''' the two the next click does.
    ''' </summary>
    Private Sub BtnAutor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutor.Click

        Dim CheckPrizPost As Object
        Dim PrizPost As String
        Dim ret As Boolean
        Dim REC As Boolean
        Dim REC2 As Boolean
        Dim CheckPrizSPR As Integer = 0
        Dim PrizPostSQL As String = ""

        ' The checks short-circuit: REC is evaluated only after Check passes, and REC2 only after
        ' REC passes. Any False leaves the three flags failing the combined test below.
        ret = Check()

        If ret = True Then
            REC = CheckControlMsg("AUTOR")

            If REC = True Then
                REC2 = CheckControlDouble("AUTOR")
            End If

        End If

        If ret = True And REC = True And REC2 = True Then


            'Проверяем изменение признака должности при Авторизации
            CheckPrizPost = VK.Read_PD_REKV_by_ID(_resident_id, _pd_id, "PRIZ_POST") 'Признак должности при авторизации или отмене утверждения

            ' The stored position sign becomes an SQL fragment: a database null becomes NULL, and
            ' any other value is wrapped in single quotes.
            If IsDBNull(CheckPrizPost) Then
                PrizPostSQL = "NULL"
            Else
                PrizPostSQL = "'" + CheckPrizPost.ToString + "'"
            End If

            CheckPrizSPR = CheckSPR_CONFIRMViolations(NPP_Saved.ToString, _pd_id.ToString, PrizPostSQL)

            ' A violation result of 3 stops the action. A result of 1 lets it go ahead but records
            ' a violation once authorisation succeeds.
            If CheckPrizSPR <> 3 Then
                'Проверка прав доступа к авторизации
                If ELSANOR.FrmMDI_PD.Authorise(_resident_id, _pd_id, tbN_GTD.Text.Trim, BCCAS.Convert.Date.FromString(tbD_DOC.Text, "dd.MM.yyyy"), BtnAutor.Text = "Авторизовать") Then
                    PrizPost = ""

                    If BtnAutor.Text = "Авторизовать" Then
                        BtnAutor.Text = "Отменить авторизацию"
                        ' After authorising, the timestamp is read back from the database instead
                        ' of the clock, so the field shows the stored value.
                        tbD_AUTHORISE.Text = Format(CDate(VK.Read_PD_REKV_by_ID(_resident_id, _pd_id, "D_AUTHORISE")), "dd.MM.yyyy HH:mm")
                    Else
                        BtnAutor.Text = "Авторизовать"
                        tbD_AUTHORISE.Text = ""
                    End If

                    If CheckPrizSPR = 1 Then
                        ViolationAdd(_pd_id.ToString, _ps_id.ToString)
                    End If
                End If
            End If

        End If

    End Sub


    ''' <summary>
    ''' Opens the message settings dialog modally and disposes it as soon as it closes.
    ''' </summary>
    Private Sub btnTuner_Click(sender As Object, e As EventArgs) Handles btnTuner.Click
        Dim nFrmSPR_CONFIRMDTunerSetup As New FrmTunerSPR_CONFIRMD("")
        nFrmSPR_CONFIRMDTunerSetup.ShowDialog()
        nFrmSPR_CONFIRMDTunerSetup.Dispose()
    End Sub

    ''' <summary>
    ''' Runs five configurable checks in a fixed order and stops at the first failure. It moves
    ''' focus to the field that failed and returns the shared REC flag.
    ''' </summary>
    Private Function CheckControlMsg(Mode As String) As Boolean
        Dim REC As Boolean

        REC = True

        ControlMsg(Mode, "CHECK_D_END_PS", blnTunerSPR_CONFIRMDViewMsgCHECK_D_END_PS, REC)

        If REC = False Then
            tbD_DOC.Focus()
        Else
            ControlMsg(Mode, "CHECK_D_CLOSE_PS", blnTunerSPR_CONFIRMDViewMsgCHECK_D_CLOSE_PS, REC)

            If REC = False Then
                tbD_DOC.Focus()
            Else
                ControlMsg(Mode, "CHECK_SUMK_PS", blnTunerSPR_CONFIRMDViewMsgCHECK_SUMK_PS, REC)

                If REC = False Then
                    tbSUMK.Focus()
                Else
                    ControlMsg(Mode, "CHECK_D_PS", blnTunerSPR_CONFIRMDViewMsgCHECK_D_PS, REC)

                    If REC = False Then
                        tbD_DOC.Focus()
                    Else
                        ControlMsg(Mode, "PR_NOT_CALC", blnTunerSPR_CONFIRMDViewMsgPR_NOT_CALC, REC)

                        If REC = False Then
                            chkPR_NOT_CALC.Focus()
                        End If
                    End If
                End If
            End If
        End If

        CheckControlMsg = REC

    End Function

    ''' <summary>
    ''' Decodes a digit setting as a bitmask: 1 turns the check on for AUTOR, 2 for EDIT and 4 for
    ''' ADD. For example, "5" (4 + 1) runs the check when adding and when authorising, but not when
    ''' editing. Any other mode, or an unlisted value, leaves REC unchanged.
    ''' </summary>
    Private Sub ControlMsg(Mode As String, TypeMsg As String, blnTunerSPR_CONFIRMDViewMsg As String, ByRef REC As Boolean)

        Select Case Mode
            Case "ADD"

                If blnTunerSPR_CONFIRMDViewMsg = "4" Or blnTunerSPR_CONFIRMDViewMsg = "5" Or blnTunerSPR_CONFIRMDViewMsg = "6" Or blnTunerSPR_CONFIRMDViewMsg = "7" Then
                    ControlMsgForDifrMode(Mode, TypeMsg, REC)
                End If
            Case "EDIT"

                If blnTunerSPR_CONFIRMDViewMsg = "2" Or blnTunerSPR_CONFIRMDViewMsg = "3" Or blnTunerSPR_CONFIRMDViewMsg = "6" Or blnTunerSPR_CONFIRMDViewMsg = "7" Then
                    ControlMsgForDifrMode(Mode, TypeMsg, REC)
                End If

            Case "AUTOR"

                If blnTunerSPR_CONFIRMDViewMsg = "1" Or blnTunerSPR_CONFIRMDViewMsg = "3" Or blnTunerSPR_CONFIRMDViewMsg = "5" Or blnTunerSPR_CONFIRMDViewMsg = "7" Then
                    ControlMsgForDifrMode(Mode, TypeMsg, REC)
                End If
        End Select

    End Sub

End Class

' Event handlers and helper routines for the main fields of the confirming-document entry form.
' They filter and format typed dates and sums, keep each currency code box and its name box on the
' same item, and move focus when Enter is pressed. They also enable or clear dependent fields
' whenever the document code changes. The authorise button runs the checks in a fixed order and
' calls FrmMDI_PD.Authorise only if every check passes. ControlMsg decides, from a per-check
' setting digit, whether a check applies in ADD, EDIT or AUTOR mode.
Imports BCCAS.Convert.Date
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class FrmSPR_CONFIRMD_138I
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the form for the next document while keeping the header. The header fields are
    ''' disabled so they stay fixed, and N_KOR keeps its own trimmed text. Every per-document field,
    ''' code and flag is emptied.
    ''' </summary>
    Private Sub ClsFields()
        Dim tbN_KOR_Text As String = tbN_KOR.Text.Trim
        Text = "Добавление подтверждающего документа в СПД по форме Инструкции № 138-И"

        tbNumberSpravki.Enabled = False
        tbD_PRED.Enabled = False
        tbD_PRED_BANK.Enabled = False
        tbD_ACCEPT.Enabled = False
        chkKOR.Enabled = False

        tbN_KOR.Enabled = False
        tbN_KOR.Text = tbN_KOR_Text

        ' The sequence number moves to the next value, so "5" becomes "6". If the text is empty or
        ' not numeric, CInt throws and the field is cleared instead.
        Try
            tbNPP.Text = CInt(tbNPP.Text) + 1
        Catch ex As Exception
            tbNPP.Text = ""
        End Try

        tbD_DOC.Text = ""
        cmbKODD.SelectedIndex = -1
        tbN_GTD.Text = ""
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
        tbD_PRED_STAT.Text = ""
        tbKONTR_SROK_168T.Text = ""
        chkPR_PDT.Checked = False
        chkPR_PERERAB.Checked = False

        tbU_ISB_ID.Text = ""
        tbPRIM_VBK.Text = ""

        tbVEKSEL.Text = ""

        tbPR_DU.Text = ""
        tbPR1_DU.Text = ""
        tbPRIM_VBK_Full.Text = ""
    End Sub

    Private Sub tbD_PRED_TextChanged(sender As Object, e As EventArgs) Handles tbD_PRED.TextChanged
        FiltrInputDate(tbD_PRED)
    End Sub

    ''' <summary>
    ''' REC starts True, and the document code list is refilled only if it is still True after
    ''' FormatInputDate. The list of codes therefore depends on the accepted date.
    ''' </summary>
    Private Sub tbD_PRED_LostFocus(sender As Object, e As EventArgs) Handles tbD_PRED.LostFocus
        Dim REC As Boolean = True
        FormatInputDate(tbD_PRED, REC)
        If REC Then
            FillCmbKODD()
        End If
    End Sub

    Private Sub tbD_DOC_TextChanged(sender As Object, e As EventArgs) Handles tbD_DOC.TextChanged
        FiltrInputDate(tbD_DOC)
    End Sub

    ''' <summary>
    ''' After a date is accepted, the 168-I block is re-evaluated, because Enabled_gb168T compares
    ''' this date with its cutoff dates.
    ''' </summary>
    Private Sub tbD_DOC_LostFocus(sender As Object, e As EventArgs) Handles tbD_DOC.LostFocus
        Dim REC As Boolean = True
        FormatInputDate(tbD_DOC, REC)
        If REC Then
            Enabled_gb168T()
        End If
    End Sub


    Private Sub tbNumberSpravki_KeyDown(sender As Object, e As KeyEventArgs) Handles tbNumberSpravki.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            tbD_PRED.Focus()
        End If
    End Sub

    Private Sub tbD_PRED_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_PRED.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            tbD_PRED_BANK.Focus()
        End If
    End Sub

    Private Sub tbNPP_GotFocus(sender As Object, e As EventArgs) Handles tbNPP.GotFocus

    End Sub

    ''' <summary>
    ''' Enter acts like Tab here. SelectNextControl moves forward in tab order, only to tab-stop
    ''' controls, takes nested controls into account and wraps around after the last one.
    ''' </summary>
    Private Sub tbNPP_KeyDown(sender As Object, e As KeyEventArgs) Handles tbNPP.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            SelectNextControl(sender, True, True, True, True)
            Exit Sub
        End If
    End Sub

    Private Sub tbD_DOC_GotFocus(sender As Object, e As EventArgs) Handles tbD_DOC.GotFocus
        tbD_DOC.SelectionLength = 0
    End Sub

    Private Sub tbD_DOC_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_DOC.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            SelectNextControl(sender, True, True, True, True)
            Exit Sub
        End If
    End Sub

    Private Sub cmbKODD_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbKODD.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            SelectNextControl(sender, True, True, True, True)
            Exit Sub
        End If
    End Sub

    Private Sub tbN_GTD_GotFocus(sender As Object, e As EventArgs) Handles tbN_GTD.GotFocus
        tbN_GTD.SelectionLength = 0
    End Sub

    Private Sub tbN_GTD_KeyDown(sender As Object, e As KeyEventArgs) Handles tbN_GTD.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            SelectNextControl(sender, True, True, True, True)
            Exit Sub
        End If
    End Sub

    Private Sub cmbVALP_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbVALP.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            tbSUMP.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Swallowing the carriage return stops the combo box from acting on Enter itself. The KeyDown
    ''' handler has already moved focus.
    ''' </summary>
    Private Sub cmbVALP_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALP.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The code box and the name box are kept in step by index, so both lists must hold the
    ''' currencies in the same order. The mirrored assignment does not loop, because a ComboBox
    ''' raises SelectedIndexChanged only when the index actually changes.
    ''' </summary>
    Private Sub cmbVALP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbVALP.SelectedIndexChanged
        cmbNameVALP.SelectedIndex = cmbVALP.SelectedIndex
    End Sub

    ''' <summary>
    ''' Typed text is matched exactly against the list. FindStringExact returns -1 when nothing
    ''' matches, so an unknown code leaves no selection, shows a message and returns focus to the
    ''' box. If the text is blank, only the name box is cleared.
    ''' </summary>
    Private Sub cmbVALP_Validated(sender As Object, e As EventArgs) Handles cmbVALP.Validated
        If Len(cmbVALP.Text.Trim) <> 0 Then
            cmbVALP.SelectedIndex = cmbVALP.FindStringExact(cmbVALP.Text.Trim)
            If cmbVALP.SelectedIndex < 0 Then
                MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
                cmbVALP.Focus()
                cmbNameVALP.SelectedIndex = -1
                Exit Sub
            End If
        Else
            cmbNameVALP.SelectedIndex = -1
        End If
    End Sub

    Private Sub FrmSPR_CONFIRMD_138I_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub
    Private Sub tbSUMP_GotFocus(sender As Object, e As EventArgs) Handles tbSUMP.GotFocus
        tbSUMP.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Marking the key as handled before moving on keeps Enter from reaching the text box.
    ''' </summary>
    Private Sub tbSUMP_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSUMP.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
            Exit Sub
        End If
    End Sub

    Private Sub tbSUMK_GotFocus(sender As Object, e As EventArgs) Handles tbSUMK.GotFocus
        tbSUMK.SelectionLength = 0
    End Sub

    Private Sub tbSUMK_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSUMK.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
            Exit Sub
        End If
    End Sub

    Private Sub cmbKODD_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKODD.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbNameVALP_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNameVALP.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbNameVALP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNameVALP.SelectedIndexChanged
        cmbVALP.SelectedIndex = cmbNameVALP.SelectedIndex
    End Sub

    Private Sub tbSUMP_TextChanged(sender As Object, e As EventArgs) Handles tbSUMP.TextChanged
        FiltrInputSum(tbSUMP)
    End Sub

    Private Sub tbSUMP_LostFocus(sender As Object, e As EventArgs) Handles tbSUMP.LostFocus
        FormatInputSum(tbSUMP, 16)
    End Sub


    Private Sub tbSUMK_TextChanged(sender As Object, e As EventArgs) Handles tbSUMK.TextChanged
        FiltrInputSum(tbSUMK)
    End Sub

    ''' <summary>
    ''' The sum is formatted with the same width of 16 as the payment sum. When both currency texts
    ''' are equal, the expected amount is copied from the payment side. Two blank currencies also
    ''' count as equal.
    ''' </summary>
    Private Sub tbSUMK_LostFocus(sender As Object, e As EventArgs) Handles tbSUMK.LostFocus
        FormatInputSum(tbSUMK, 16)
        If Trim(cmbVALP.Text) = Trim(cmbVALK.Text) Then
            tbSUMK_OZHID.Text = tbSUMP_OZHID.Text
        End If

    End Sub

    Private Sub tbNPP_TextChanged(sender As Object, e As EventArgs) Handles tbNPP.TextChanged
        FiltrInputNumber(tbNPP)
    End Sub


    Private Sub tbNumberSpravki_TextChanged(sender As Object, e As EventArgs) Handles tbNumberSpravki.TextChanged
        FiltrInputNumber(tbNumberSpravki)

    End Sub

    Private Sub cmbVALK_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbVALK.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            tbSUMK.Focus()
        End If
    End Sub

    Private Sub cmbVALK_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALK.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' With the same currency on both sides, the contract sum is prefilled from the payment sum.
    ''' For example, VALP "840" and VALK "840" copy SUMP into SUMK. This also happens when both
    ''' currencies are blank.
    ''' </summary>
    Private Sub cmbVALK_LostFocus(sender As Object, e As EventArgs) Handles cmbVALK.LostFocus
        If Trim(cmbVALP.Text) = Trim(cmbVALK.Text) Then
            tbSUMK.Text = tbSUMP.Text
        End If
    End Sub

    Private Sub cmbVALK_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbVALK.SelectedIndexChanged
        cmbNameVALK.SelectedIndex = cmbVALK.SelectedIndex
    End Sub

    Private Sub cmbNameVALK_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNameVALK.SelectedIndexChanged
        cmbVALK.SelectedIndex = cmbNameVALK.SelectedIndex
    End Sub


    Private Sub cmbNameVALK_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbNameVALK.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            tbSUMK.Focus()
        End If

    End Sub

    Private Sub cmbNameVALK_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNameVALK.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same exact-match rule as the payment currency: an unknown code clears the name box and keeps
    ''' focus. A blank code only clears the name box.
    ''' </summary>
    Private Sub cmbVALK_Validated(sender As Object, e As EventArgs) Handles cmbVALK.Validated
        If Len(cmbVALK.Text.Trim) <> 0 Then
            cmbVALK.SelectedIndex = cmbVALK.FindStringExact(cmbVALK.Text.Trim)
            If cmbVALK.SelectedIndex < 0 Then
                MsgError("Код валюты отсутствует в списке.", "Сообщение")
                cmbVALK.Focus()
                cmbNameVALK.SelectedIndex = -1
                Exit Sub
            End If
        Else
            cmbNameVALK.SelectedIndex = -1
        End If
    End Sub

    Private Sub cmbTYPE_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Enter leaves the note field for the first reachable place. That is the extra-info tab if
    ''' chkPR_911 is enabled, otherwise the authorised-person tab. If neither is enabled, focus goes
    ''' to the certificate number, or to the sequence number when that field is also locked.
    ''' </summary>
    Private Sub tbPrim_KeyDown(sender As Object, e As KeyEventArgs) Handles tbPrim.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            If chkPR_911.Enabled Then
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                chkPR_911.Focus()
            Else
                If tbDOLUpolnomB.Enabled Then
                    TabSPR_CONFIRM.SelectedTab = TabUpolnom
                    tbDOLUpolnomB.Focus()
                Else
                    If tbNumberSpravki.Enabled Then
                        tbNumberSpravki.Focus()
                    Else
                        tbNPP.Focus()
                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' The tooltip text is taken from the data row at the same index as the selected item, so the
    ''' combo items must follow the row order of DS_CONFIRM_DOC.Tables(0). Toggling Active off and
    ''' on makes the new text take effect. Nothing is set when the selection is cleared.
    ''' </summary>
    Private Sub cmbKODD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbKODD.SelectedIndexChanged
        If cmbKODD.SelectedIndex >= 0 Then
            ToolTipKODD.Active = False
            ToolTipKODD.SetToolTip(cmbKODD, CType(DS_CONFIRM_DOC.Tables(0).Rows(cmbKODD.SelectedIndex).Item("NAMED"), String))
            ToolTipKODD.Active = True
        End If

        Dim KODD As String = cmbKODD.Text.Trim
        Dim Check_CUST_OR_REC As String = ""
        If LN_PS.Text.Trim.Length <> 0 Then
            Check_CUST_OR_REC = LN_PS.Text.Trim.Substring(19, 1)
        End If

        'Контрактный срок
        cmbKONTR_SROK.Enabled = True

        'проставление Признака пополнения счета КОД ДС
        'Не использовать при:
        '•	начислениях увеличения задолженности по товарному кредиту (КОД ДС 01_3), неначисленных процентов по товарному кредиту (КОД ДС 02_3), 
        '•	начислениях уменьшения задолженности по товарному кредиту (КОД ДС 01_4), неначисленных процентов по товарному кредиту (КОД ДС 02_4),
        '•	начислениях увеличения задолженности по коммерческому кредиту (КОД ДС 03_3) сроком до года, неначисленных процентов по коммерческому кредиту (КОД ДС 04_3), 
        '•	начислениях уменьшения задолженности по коммерческому кредиту (КОД ДС 03_4) сроком до года, неначисленных процентов по коммерческому кредиту (КОД ДС 04_4), 
        '•	операций в связи с оприходованием поступившей из-за рубежа денежной наличности и денежных обязательств (КОД ДС 15_3), 
        '•	операций в связи с оператированием средств по счету неторгового (некоммерческого) банка за рубежом (КОД ДС 15_4).
        If (cmbKODD.Text.Trim = "01_3" Or cmbKODD.Text.Trim = "01_4" Or
            cmbKODD.Text.Trim = "02_3" Or cmbKODD.Text.Trim = "02_4" Or
            cmbKODD.Text.Trim = "03_3" Or cmbKODD.Text.Trim = "03_4" Or
            cmbKODD.Text.Trim = "04_3" Or cmbKODD.Text.Trim = "04_4" Or
            cmbKODD.Text.Trim = "15_3" Or cmbKODD.Text.Trim = "15_4") Then
            ' The fill-in indicator is editable only for the ten listed codes. For any other code
            ' it is cleared and locked, so no value is left behind.
            cmbPRIZ_POST.Enabled = True

        Else
            cmbPRIZ_POST.SelectedIndex = -1
            cmbPRIZ_POST.Enabled = False
        End If

        ' The expected date is enabled only when the indicator text begins with "2". Because the
        ' indicator was just cleared for other codes, those codes always empty and lock the
        ' expected date.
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

        ' The KODS pair is used only with 02_3 and 02_4, and is cleared otherwise. This must
        ' happen before Enabled_gb168T, which reads cmbKODS.Text.
        If cmbKODD.Text.Trim = "02_3" Or cmbKODD.Text.Trim = "02_4" Then
            cmbKODS.Enabled = True
            cmbName_KODS.Enabled = True
        Else
            cmbKODS.SelectedIndex = -1
            cmbKODS.Enabled = False
            cmbName_KODS.Enabled = False
        End If

        'BLOCK OF ENABLED CONTROL Доп. показатели по форме Инструкции № 168-И
        Enabled_gb168T()

        If cmbKODD.Text.Trim = "02_3" Or cmbKODD.Text.Trim = "02_4" Then
            tbD_PRED_STAT.Enabled = True
        Else
            tbD_PRED_STAT.Enabled = False
        End If

        ' The bill-number button is offered only for 10_3 and 10_4. For other codes the stored
        ' bill numbers are emptied, so they cannot be saved with the wrong code.
        If cmbKODD.Text.Trim = "10_3" Or cmbKODD.Text.Trim = "10_4" Then
            'НОМЕРА ВЕКСЕЛЕЙ
            btnVEKSEL_Info.Enabled = True
        Else
            btnVEKSEL_Info.Enabled = False
            tbVEKSEL.Text = ""
        End If

        ' Runs last, once every dependent field above has its final state.
        MakePrimVBK() 'формирование текста Код суммы и примечание для вывода в ВБК

    End Sub

    ''' <summary>
    ''' True only for codes 01_3 or 01_4 that also have a last GTD load date filled in.
    ''' </summary>
    Private Function IsDT() As Boolean
        IsDT = False

        If (cmbKODD.Text.Trim = "01_3" Or cmbKODD.Text.Trim = "01_4") And tbLAST_D_LOAD_GTD.Text.Trim.Length > 0 Then
            IsDT = True
        End If

    End Function

    ''' <summary>
    ''' The block is enabled when all of these hold: the 20th character of the trimmed LN_PS is 1,
    ''' 2, 3, 4 or 9; the code is 02_4; and either KODS is 398 with a document date on or after the
    ''' first cutoff, or KODS is 051 or 417 with a date on or after the second cutoff. Mid returns
    ''' an empty string for short text, so a short LN_PS just fails the test.
    ''' </summary>
    Private Sub Enabled_gb168T()
        If (Mid(LN_PS.Text.Trim(), 20, 1) = "1" Or
            Mid(LN_PS.Text.Trim(), 20, 1) = "2" Or
            Mid(LN_PS.Text.Trim(), 20, 1) = "3" Or
            Mid(LN_PS.Text.Trim(), 20, 1) = "4" Or
            Mid(LN_PS.Text.Trim(), 20, 1) = "9") And
            cmbKODD.Text.Trim = "02_4" And ((cmbKODS.Text.Trim = "398" And
            IsDateDOC_168T()) Or ((cmbKODS.Text.Trim = "051" Or cmbKODS.Text.Trim = "417") And IsDateDOC_014_12_1_4609())) Then

            gb168T.Enabled = True
            ' The contract term is recalculated every time the block becomes enabled. When the
            ' block is disabled, the previous value is left in place.
            tbKONTR_SROK_168T.Text = CalcKONTR_SROK_168T()
        Else
            gb168T.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' An empty document date counts as not reaching the cutoff. Both dates go through
    ''' FormatDateForEqual so that they can be compared with &gt;=.
    ''' </summary>
    Private Function IsDateDOC_168T() As Boolean
        If tbD_DOC.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbD_DOC.Text.Trim) >= FormatDateForEqual("03.10.2014") Then
                IsDateDOC_168T = True
            Else
                IsDateDOC_168T = False
            End If
        Else
            IsDateDOC_168T = False
        End If
    End Function

    ''' <summary>
    ''' Same rule as IsDateDOC_168T, with a different cutoff. It is used for KODS 051 and 417.
    ''' </summary>
    Private Function IsDateDOC_014_12_1_4609() As Boolean
        If tbD_DOC.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbD_DOC.Text.Trim) >= FormatDateForEqual("14.06.2016") Then
                IsDateDOC_014_12_1_4609 = True
            Else
                IsDateDOC_014_12_1_4609 = False
            End If
        Else
            IsDateDOC_014_12_1_4609 = False
        End If
    End Function

    Private Sub tbD_PRED_BANK_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_PRED_BANK.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            tbD_ACCEPT.Focus()
        End If
    End Sub

    Private Sub tbD_PRED_BANK_TextChanged(sender As Object, e As EventArgs) Handles tbD_PRED_BANK.TextChanged
        FiltrInputDate(tbD_PRED_BANK)
    End Sub

    ''' <summary>
    ''' Only formats the date. Unlike the other date fields, the outcome in REC triggers nothing
    ''' afterwards.
    ''' </summary>
    Private Sub tbD_PRED_BANK_LostFocus(sender As Object, e As EventArgs) Handles tbD_PRED_BANK.LostFocus
        Dim REC As Boolean = True
        FormatInputDate(tbD_PRED_BANK, REC)
    End Sub

    ''' <summary>
    ''' Authorising and cancelling share this handler, and the button text says which one is meant.
    ''' </summary>
    Private Sub BtnAutor_Click(sender As Object, e As EventArgs) Handles BtnAutor.Click
        Dim REC As Boolean, cnt As Integer = 0
        ' Stays False unless CheckControlDouble runs. So if Check or CheckControlMsg fails, the If
        ' on REC_Violation_NOT_PRIZ_POST stops the whole action.
        Dim REC_Violation_NOT_PRIZ_POST As Boolean
        Dim lsPRIZ_POSTCheck As String = ""
        Dim objPRIZ_POST As Object

        REC = Check()
        If REC Then
            REC = CheckControlMsg("AUTOR")
            If REC Then
                REC_Violation_NOT_PRIZ_POST = CheckControlDouble("AUTOR")
            End If
        End If
        If REC And REC_Violation_NOT_PRIZ_POST Then
            objPRIZ_POST = Read_PD_REKV_by_ID(_resident_id, _pd_id, "PRIZ_POST")
            ' The stored indicator is turned into an SQL-style literal for the violation check: a
            ' database null becomes NULL, and any other value becomes the value in single quotes.
            If IsDBNull(objPRIZ_POST) Then
                lsPRIZ_POSTCheck = "NULL"
            Else
                lsPRIZ_POSTCheck = "'" + objPRIZ_POST.ToString + "'"
            End If

            cnt = CheckSPR_CONFIRMViolations(NPP_Saved.ToString, _pd_id.ToString, lsPRIZ_POSTCheck)
            ' A result of 3 blocks the action without any message from this code. Any other result
            ' goes on to Authorise. The last argument is True when the button asks to authorise.
            If cnt <> 3 Then
                If FrmMDI_PD.Authorise(_resident_id, _pd_id, tbN_GTD.Text.Trim(), FromString(tbD_DOC.Text, "dd.MM.yyyy"), BtnAutor.Text = "Авторизовать") Then
                    If BtnAutor.Text = "Авторизовать" Then
                        BtnAutor.Text = "Отменить авторизацию"
                        ' After authorising, the timestamp is read back from the stored record
                        ' rather than taken from the local clock.
                        tbD_AUTHORISE.Text = Format(CDate(Read_PD_REKV_by_ID(_resident_id, _pd_id, "D_AUTHORISE")), "dd.MM.yyyy HH:mm")
                    Else
                        BtnAutor.Text = "Авторизовать"
                        tbD_AUTHORISE.Text = ""
                    End If
                    ' A result of 1 lets the action through and also records a violation for this
                    ' document and passport.
                    If cnt = 1 Then
                        ViolationAdd(_pd_id.ToString, _ps_id.ToString)
                    End If

                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Tuner settings are exchanged through the form's tag, so the dialog result is not needed.
    ''' ShowDialog does not dispose the form when it closes, which is why Dispose is called
    ''' explicitly.
    ''' </summary>
    Private Sub btnTuner_Click(sender As Object, e As EventArgs) Handles btnTuner.Click
        Dim frm As New FrmTunerSPR_CONFIRMD("")
        frm.ShowDialog() 'здесь не требуется проверка на true так как форма модальная и мы работаем с ТЭГом
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' The checks run in a fixed order, and the first one that clears the flag stops the chain and
    ''' focuses the field it concerns. For each check, a setting decides whether it applies in this
    ''' mode. A check that does not apply leaves the flag True.
    ''' </summary>
    Private Function CheckControlMsg(ByVal Mode As String) As Boolean
        CheckControlMsg = True
        ControlMsg(Mode, "CHECK_D_END_PS", blnTunerSPR_CONFIRMDViewMsgCHECK_D_END_PS, CheckControlMsg)
        If Not CheckControlMsg Then
            tbD_DOC.Focus()
            Exit Function
        End If

        ControlMsg(Mode, "CHECK_D_CLOSE_PS", blnTunerSPR_CONFIRMDViewMsgCHECK_D_CLOSE_PS, CheckControlMsg)
        If Not CheckControlMsg Then
            tbD_DOC.Focus()
            Exit Function
        End If

        ControlMsg(Mode, "CHECK_SUMK_PS", blnTunerSPR_CONFIRMDViewMsgCHECK_SUMK_PS, CheckControlMsg)
        If Not CheckControlMsg Then
            tbSUMK.Focus()
            Exit Function
        End If

        ControlMsg(Mode, "CHECK_D_PS", blnTunerSPR_CONFIRMDViewMsgCHECK_D_PS, CheckControlMsg)
        If Not CheckControlMsg Then
            tbD_DOC.Focus()
            Exit Function
        End If

        ControlMsg(Mode, "PR_NOT_CALC", blnTunerSPR_CONFIRMDViewMsgPR_NOT_CALC, CheckControlMsg)
        If Not CheckControlMsg Then
            chkPR_NOT_CALC.Focus()
            Exit Function
        End If


    End Function

    ''' <summary>
    ''' The setting is a digit used as a bit set: 1 means AUTOR, 2 means EDIT and 4 means ADD. For
    ''' example, "5" enables the check for ADD and AUTOR but not EDIT, and "7" enables it
    ''' everywhere. An unknown mode or a digit outside these sets runs nothing and leaves REC
    ''' unchanged.
    ''' </summary>
    Private Sub ControlMsg(ByVal Mode As String, ByVal TypeMsg As String, ByVal blnTunerSPR_CONFIRMDViewMsg As String,
                           ByRef REC As Boolean)
        Select Case Mode
            Case "ADD"
                If blnTunerSPR_CONFIRMDViewMsg = "4" Or blnTunerSPR_CONFIRMDViewMsg = "5" Or
                    blnTunerSPR_CONFIRMDViewMsg = "6" Or blnTunerSPR_CONFIRMDViewMsg = "7" Then
                    ControlMsgForDifrMode(Mode, TypeMsg, REC)
                End If

            Case "EDIT"
                If blnTunerSPR_CONFIRMDViewMsg = "2" Or blnTunerSPR_CONFIRMDViewMsg = "3" Or
                    blnTunerSPR_CONFIRMDViewMsg = "6" Or blnTunerSPR_CONFIRMDViewMsg = "7" Then
                    ControlMsgForDifrMode(Mode, TypeMsg, REC)
                End If
            Case "AUTOR"
                If blnTunerSPR_CONFIRMDViewMsg = "1" Or blnTunerSPR_CONFIRMDViewMsg = "3" Or
                    blnTunerSPR_CONFIRMDViewMsg = "5" Or blnTunerSPR_CONFIRMDViewMsg = "7" Then
                    ControlMsgForDifrMode(Mode, TypeMsg, REC)
                End If
        End Select

    End Sub

End Class

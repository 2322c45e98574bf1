' Event handlers for the FrmPDD form, covering the document date, amount and currency fields, the
' document-type code and the authorise button. Date and amount boxes pass each edit through the
' shared filter helpers and are normalised when they lose focus. The code and name currency combos
' are kept in step by copying each other's SelectedIndex. Changing the document date or the
' document-type code re-runs the rules that enable or clear dependent fields:
' DefEnabledcmbTYPES_CONFIRM, Enabled_gb168T, cmbPRIZ_POST, tbD_OZHID and cmbKODS. Authorisation
' first runs Check, then the configurable message checks in CheckControlMsg, then an optional
' violation check, and only then calls FrmMDI_PD.Authorise.
Imports System.Data.SqlClient
Imports BCCAS.Data.DataConstants
Imports BCCAS

Partial Public Class FrmPDD
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' A non-blank cmbPS takes precedence, and IsNumberPSKontract alone decides. Only when cmbPS is
    ''' blank does a non-blank tbN_KONTR switch to IsKontractByID, which looks up by _resident_id,
    ''' _dog_id and _dog_npp. With both fields blank the result is False.
    ''' </summary>
    Private Function IsKontract() As Boolean

        If cmbPS.Text.Trim.Length > 0 Then
            'задано:  № ПС в счёте

            'есть такой № в списке и...
            If IsNumberPSKontract(cmbPS.Text.Trim) Then
                IsKontract = True

            Else
                IsKontract = False
            End If

        ElseIf tbN_KONTR.Text.Trim.Length > 0 Then
            'задано: № контракта
            'есть такой № в списке для конкретного Договора
            If IsKontractByID(_resident_id.ToString, _dog_id, _dog_npp) Then
                IsKontract = True
            Else
                IsKontract = False
            End If

        Else
            'не задано:  № ПС в счёте, № контракта в счёте
            IsKontract = False
        End If

    End Function

    ''' <summary>
    ''' Every edit of this date box goes through FiltrInputDate, the same helper used for tbD_DOC
    ''' and tbD_PRED_BANK.
    ''' </summary>
    Private Sub tbD_PRED_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        FiltrInputDate(tbD_PRED)
    End Sub

    Private Sub tbD_DOC_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_DOC.EnabledChanged


    End Sub

    ''' <summary>
    ''' FiltrInputDate runs first, so the length test below sees the filtered text.
    ''' </summary>
    Private Sub tbD_DOC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_DOC.TextChanged
        FiltrInputDate(tbD_DOC)

        ' Ten characters is a full date in the dd.MM.yyyy form that BtnAutor_Click parses, for
        ' example 10 characters such as "dd.MM.yyyy". Because of this test, the confirmation-type
        ' rule is re-checked only once the date is complete, not while it is half typed.
        If tbD_DOC.Text.Trim.Length = 10 Then
            DefEnabledcmbTYPES_CONFIRM()
        End If

    End Sub
    ''' <summary>
    ''' The date is normalised before any rule reads it, so every comparison below works on the
    ''' formatted text.
    ''' </summary>
    Private Sub tbD_DOC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_DOC.LostFocus
        ' Enabled_gb168T runs at the end only if this flag is still True after the call to
        ' FormatInputDate.
        Dim F_Enabled_gb168T As Boolean = True

        FormatInputDate(tbD_DOC, F_Enabled_gb168T)

        ' Called again here because FormatInputDate may have changed the text that TextChanged
        ' saw.
        Call DefEnabledcmbTYPES_CONFIRM()
        ' cmbPRIZ_138 is adjusted only when the document date is set and tbD_PRED is blank;
        ' otherwise its state is left alone. From the fixed cutoff onward, item 2 is forced and
        ' the combo is locked; before the cutoff, the user may choose.
        If tbD_DOC.Text.Trim.Length > 0 And tbD_PRED.Text.Trim.Length = 0 Then
            If FormatDateForEqual(tbD_DOC.Text.Trim) >= FormatDateForEqual("01.03.2018") Then
                cmbPRIZ_138.SelectedIndex = 2
                cmbPRIZ_138.Enabled = False
            Else
                cmbPRIZ_138.Enabled = True
            End If

        End If

        ' strD_DOC holds the text captured in GotFocus. The document-type list is rebuilt only
        ' when the date actually changed while the box had focus, and is not reloaded on every
        ' focus loss.
        If (strD_DOC = tbD_DOC.Text.Trim) = False Then
            Call FillCmbKODD()
        End If

        If F_Enabled_gb168T Then
            Call Enabled_gb168T()
        End If
    End Sub

    ''' <summary>
    ''' Enter jumps straight to tbD_PRED instead of following the tab order.
    ''' </summary>
    Private Sub tbNumberSpravki_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            tbD_PRED.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Saves the date as it was on entry, for the comparison in tbD_DOC_LostFocus.
    ''' </summary>
    Private Sub tbD_DOC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_DOC.GotFocus
        tbD_DOC.SelectionLength = 0
        strD_DOC = tbD_DOC.Text.Trim
    End Sub

    ''' <summary>
    ''' Arguments mean: move forward, tab stops only, include nested controls, and wrap from the
    ''' last control to the first.
    ''' </summary>
    Private Sub tbD_DOC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_DOC.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbKODD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODD.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbN_GTD_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_GTD.GotFocus
        tbN_GTD.SelectionLength = 0
    End Sub

    Private Sub tbN_GTD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_GTD.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Enter goes straight to the payment amount and skips the currency-name combo.
    ''' </summary>
    Private Sub cmbVALP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVALP.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbSUMP.Focus()
        End If


    End Sub

    ''' <summary>
    ''' Marking Enter as handled keeps the carriage return from being processed by the combo itself;
    ''' navigation is done in the KeyDown handler.
    ''' </summary>
    Private Sub cmbVALP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALP.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The code and name combos must list currencies in the same order, because only the index is
    ''' copied. Setting the same index back from the partner's handler raises no further change, so
    ''' the pair does not loop.
    ''' </summary>
    Private Sub cmbVALP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALP.SelectedIndexChanged
        cmbNameVALP.SelectedIndex = cmbVALP.SelectedIndex
    End Sub

    ''' <summary>
    ''' Runs after validation. It resolves typed text to a list entry, or rejects it.
    ''' </summary>
    Private Sub cmbVALP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALP.Validated
        If Len(cmbVALP.Text.Trim) <> 0 Then
            ' FindStringExact returns -1 when no item matches the whole trimmed text. For example,
            ' a code that is not in the list gives -1, which leads into the error branch below.
            cmbVALP.SelectedIndex = cmbVALP.FindStringExact(cmbVALP.Text.Trim)
            If cmbVALP.SelectedIndex < 0 Then
                MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
                ' Focus goes back to the code box and the name combo is cleared, so no currency
                ' name remains shown for a rejected code.
                cmbVALP.Focus()
                cmbNameVALP.SelectedIndex = -1
                Exit Sub
            End If
        Else
            ' An empty code also clears the name, keeping the pair consistent.
            cmbNameVALP.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Swallows Enter at form level as well, in the same way as the combo KeyPress handlers.
    ''' </summary>
    Private Sub FrmPDD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbSUMP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP.GotFocus
        tbSUMP.SelectionLength = 0
    End Sub

    Private Sub tbSUMP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMP.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbSUMK_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.GotFocus
        tbSUMK.SelectionLength = 0
    End Sub

    Private Sub tbSUMK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMK.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbKKURS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            chkKOR.Focus()
        End If
    End Sub

    Private Sub chkKOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkKOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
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


    ''' <summary>
    ''' Edits are filtered as they are typed; the final format is applied in LostFocus.
    ''' </summary>
    Private Sub tbSUMP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP.TextChanged
        FiltrInputSum(tbSUMP)
    End Sub

    ''' <summary>
    ''' The 16 passed here is the same value used for tbSUMK.
    ''' </summary>
    Private Sub tbSUMP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP.LostFocus
        FormatInputSum(tbSUMP, 16)
    End Sub

    Private Sub tbSUMK_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.TextChanged
        FiltrInputSum(tbSUMK)
    End Sub

    ''' <summary>
    ''' After formatting, when payment and contract currencies match, the expected contract sum is
    ''' copied from the expected payment sum.
    ''' </summary>
    Private Sub tbSUMK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.LostFocus
        FormatInputSum(tbSUMK, 16)
        If Trim(cmbVALP.Text) = Trim(cmbVALK.Text) Then
            Me.tbSUMK_OZHID.Text = Me.tbSUMP_OZHID.Text
        End If
    End Sub

    Private Sub tbNPP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        FiltrInputNumber(tbNPP)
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
    ''' With identical currency codes, the contract amount is taken over from the payment amount.
    ''' Any amount already in tbSUMK is overwritten.
    ''' </summary>
    Private Sub cmbVALK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK.LostFocus
        If Trim(cmbVALP.Text) = Trim(cmbVALK.Text) Then
            tbSUMK.Text = tbSUMP.Text
        End If
    End Sub

    ''' <summary>
    ''' Mirrors cmbVALP/cmbNameVALP: the two contract-currency combos are linked by index only.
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
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same resolve-or-reject logic as cmbVALP_Validated, with its own message text.
    ''' </summary>
    Private Sub cmbVALK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK.Validated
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
    Private Sub cmbTYPE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTYPE.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Enter moves to the additional-info tab and focuses the first enabled term field. If neither
    ''' is enabled, it falls back to the reference-info tab.
    ''' </summary>
    Private Sub tbPrim_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPrim.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabSPR_CONFIRM.SelectedTab = TabDopInfo
            If cmbKONTR_SROK.Enabled = True Then
                cmbKONTR_SROK.Focus()
            ElseIf tbD_KONTR_SROK.Enabled = True Then
                tbD_KONTR_SROK.Focus()
            Else
                TabSPR_CONFIRM.SelectedTab = TabSprInfo
                cmbNumberSpravki.Focus()
            End If
        End If
        ' This block also runs on Enter. It picks the first enabled target in this order:
        ' chkPR_911, the gb168T group, tbD_PRED_STAT, cmbNumberSpravki, then tbNPP.
        If e.KeyCode = Keys.Enter Then
            If chkPR_911.Enabled Then
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                chkPR_911.Focus()
            ElseIf gb168T.Enabled Then
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                tbD_VVOZ_TOV.Focus()
            ElseIf tbD_PRED_STAT.Enabled Then
                TabSPR_CONFIRM.SelectedTab = TabDopInfo
                tbD_PRED_STAT.Focus()
            ElseIf cmbNumberSpravki.Enabled Then
                cmbNumberSpravki.Focus()
            Else
                tbNPP.Focus()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Re-derives which dependent fields apply whenever the document-type code changes.
    ''' </summary>
    Private Sub cmbKODD_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODD.SelectedIndexChanged
        Dim tmpKD As String

        ' The tooltip reads row SelectedIndex of DS_CONFIRM_DOC's first table. This assumes the
        ' combo items are in the same order as that table's rows.
        If cmbKODD.SelectedIndex >= 0 Then
            Me.ToolTipKODD.Active = False
            Call Me.ToolTipKODD.SetToolTip(cmbKODD, DS_CONFIRM_DOC.Tables(0).Rows(cmbKODD.SelectedIndex).Item("NAMED"))
            ToolTipKODD.Active = True
        End If

        tmpKD = cmbKODD.Text.Trim
        ' The list is cleared before the Select, so a code with no direction options leaves the
        ' combo empty as well as disabled.
        cmbDIRECTION.Items.Clear()

        ' Matching is exact on the trimmed text. A code such as "01" matches here, but "01_3"
        ' falls to Case Else.
        Select Case tmpKD
            Case "01", "02"
                cmbDIRECTION.Enabled = True
                cmbDIRECTION.Items.Add("1 - ВВОЗ ТОВАРОВ НА ТАМОЖ.ТЕРРИТОРИЮ РФ")
                cmbDIRECTION.Items.Add("2 - ВЫВОЗ ТОВАРОВ С ТАМОЖ.ТЕРРИТОРИИ РФ")

            Case "04"
                cmbDIRECTION.Enabled = True
                cmbDIRECTION.Items.Add("1 - ПОЛУЧЕНИЕ РЕЗИДЕНТОМ УСЛУГ")
                cmbDIRECTION.Items.Add("2 - ОКАЗАНИЕ РЕЗИДЕНТОМ УСЛУГ")

            Case "14"
                cmbDIRECTION.Enabled = True
                cmbDIRECTION.Items.Add("1 - ИСПОЛНЕНИЕ ОБЯЗАТЕЛЬСТВ РЕЗИДЕНТОМ")
                cmbDIRECTION.Items.Add("2 - ИСПОЛНЕНИЕ ОБЯЗАТЕЛЬСТВ НЕРЕЗИДЕНТОМ")

            Case Else
                cmbDIRECTION.Enabled = False
        End Select

        Dim TmpResident_ID As Integer
        Dim TmpPs_ID As Integer
        Dim TmpN_PS As String
        ' Copies the current PS identity from MDI only when it belongs to this form's resident and
        ' has a non-zero PS_ID.
        If MDI.CurrentID.RESIDENT_ID = _resident_id And MDI.CurrentID.PS_ID <> 0 Then
            TmpResident_ID = MDI.CurrentID.RESIDENT_ID
            TmpPs_ID = MDI.CurrentID.PS_ID
            TmpN_PS = MDI.CurrentID.PS_N_PS
            TmpN_PS = TmpN_PS.Substring(19, 1)
        End If
        ' The direction is reset even when the list was just refilled, so the user must choose it
        ' again after a code change.
        cmbDIRECTION.SelectedIndex = -1

        cmbKONTR_SROK.Enabled = True
        Call DefEnabledcmbTYPES_CONFIRM()


        ' Only the listed "_3"/"_4" codes allow cmbPRIZ_POST. Any other code clears and disables
        ' it, which in turn blanks its text for the check below.
        If cmbKODD.Text.Trim = "01_3" Or cmbKODD.Text.Trim = "01_4" _
            Or cmbKODD.Text.Trim = "02_3" Or cmbKODD.Text.Trim = "02_4" _
            Or cmbKODD.Text.Trim = "03_3" Or cmbKODD.Text.Trim = "03_4" _
            Or cmbKODD.Text.Trim = "04_3" Or cmbKODD.Text.Trim = "04_4" _
            Or cmbKODD.Text.Trim = "15_3" Or cmbKODD.Text.Trim = "15_4" Then
            cmbPRIZ_POST.Enabled = True
        Else
            cmbPRIZ_POST.SelectedIndex = -1
            cmbPRIZ_POST.Enabled = False
        End If
        ' tbD_OZHID stays editable only when the PRIZ_POST text starts with "2". In every other
        ' case, including an empty PRIZ_POST, it is cleared and locked.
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

        ' cmbKODS is reset before Enabled_gb168T is called, because that method reads cmbKODS. A
        ' stale code from an earlier selection therefore cannot enable gb168T.
        If cmbKODD.Text.Trim = "02_3" Or cmbKODD.Text.Trim = "02_4" Then
            cmbKODS.Enabled = True
            cmbName_KODS.Enabled = True
        Else
            cmbKODS.SelectedIndex = -1
            cmbKODS.Enabled = False
            cmbName_KODS.Enabled = False
        End If



        Call Enabled_gb168T()

        'DT
        If cmbKODD.Text.Trim = "02_3" Or cmbKODD.Text.Trim = "02_4" Then
            ' tbD_PRED_STAT follows the same two codes that enable cmbKODS.
            tbD_PRED_STAT.Enabled = True
        Else
            tbD_PRED_STAT.Enabled = False
        End If


        ' Leaving the "10_3"/"10_4" codes also clears tbVEKSEL, so no stale value from that button
        ' stays.
        If cmbKODD.Text.Trim = "10_3" Or cmbKODD.Text.Trim = "10_4" Then
            btnVEKSEL_Info.Enabled = True
        Else
            btnVEKSEL_Info.Enabled = False
            tbVEKSEL.Text = ""
        End If

        ' MakePrimVBK and TunerFTSText run last, after every enable state above has been settled.
        Call MakePrimVBK()

        Call TunerFTSText()
    End Sub

    ''' <summary>
    ''' True only for codes "01_3" or "01_4" when tbLAST_D_LOAD_GTD is non-blank.
    ''' </summary>
    Private Function IsDT() As Boolean
        IsDT = False
        If (cmbKODD.Text.Trim = "01_3" Or cmbKODD.Text.Trim = "01_4") And tbLAST_D_LOAD_GTD.Text.Trim.Length > 0 Then
            IsDT = True
        End If
    End Function

    ''' <summary>
    ''' The gb168T group is enabled only for a contract-linked "02_4" document. In addition, either
    ''' cmbKODS is "398" with a date past the first cutoff, or cmbKODS is "051" or "417" with a date
    ''' past the second. VB And binds tighter than Or, and neither operator short-circuits, so
    ''' IsKontract and both date checks run on every call. Example: "02_4", code "417", a date at or
    ''' after the second cutoff and a known contract gives enabled, and the term is recalculated.
    ''' </summary>
    Private Sub Enabled_gb168T()
        If IsKontract() And cmbKODD.Text.Trim = "02_4" _
            And (cmbKODS.Text.Trim = "398" And IsDateDOC_168T() Or (cmbKODS.Text.Trim = "051" Or cmbKODS.Text.Trim = "417") And IsDateDOC_014_12_1_4609()) Then
            gb168T.Enabled = True
            tbKONTR_SROK_168T.Text = CalcKONTR_SROK_168T()
        Else
            gb168T.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' A blank date gives False. Otherwise both sides go through FormatDateForEqual, so the &gt;=
    ''' compares them in the same form.
    ''' </summary>
    Private Function IsDateDOC_168T() As Boolean
        IsDateDOC_168T = False
        If tbD_DOC.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbD_DOC.Text.Trim) >= FormatDateForEqual("03.10.2014") Then
                IsDateDOC_168T = True
            Else
                IsDateDOC_168T = False
            End If
        End If
    End Function
    ''' <summary>
    ''' Same pattern as IsDateDOC_168T, with a different cutoff.
    ''' </summary>
    Private Function IsDateDOC_014_12_1_4609() As Boolean
        IsDateDOC_014_12_1_4609 = False
        If tbD_DOC.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbD_DOC.Text.Trim) >= FormatDateForEqual("14.06.2016") Then
                IsDateDOC_014_12_1_4609 = True
            Else
                IsDateDOC_014_12_1_4609 = False
            End If
        End If
    End Function


    ''' <summary>
    ''' cmbTYPES_CONFIRM is enabled only when tbN_PS_DR and the date are filled, the code is exactly
    ''' "01", and the date is on or after sDateBeginInputTypesConfirm. Any failing condition also
    ''' clears the selection, so a hidden value is never kept.
    ''' </summary>
    Private Sub DefEnabledcmbTYPES_CONFIRM()
        If tbN_PS_DR.Text.Trim.Length > 0 And tbD_DOC.Text.Trim.Length > 0 _
            And cmbKODD.Text.Trim = "01" _
            And FormatDateForEqual(tbD_DOC.Text.Trim) >= FormatDateForEqual(sDateBeginInputTypesConfirm) Then
            cmbTYPES_CONFIRM.Enabled = True
        Else
            cmbTYPES_CONFIRM.Enabled = False
            cmbTYPES_CONFIRM.SelectedIndex = -1
        End If
    End Sub

    Private Sub cmbDIRECTION_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDIRECTION.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbDIRECTION_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbDIRECTION.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbD_PRED_BANK_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FiltrInputDate(tbD_PRED_BANK)
    End Sub

    ''' <summary>
    ''' The button caption doubles as the current state. "Авторизовать" means the record is not yet
    ''' authorised.
    ''' </summary>
    Private Sub BtnAutor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutor.Click
        Dim F_OK As Boolean
        Dim F_Control_OK As Boolean
        Const TypeMsg As Boolean = True
        Dim ViolationNumber As Integer = 0
        Dim tmpNppForSP As String
        Dim tmpPriz_Post As String = ""
        With Me
            ' CheckControlMsg runs only if Check passes. Its message order is described at that
            ' function.
            F_OK = Check
            If F_OK = True Then
                F_Control_OK = Me.CheckControlMsg("AUTOR")
            End If

        End With

        If F_OK And F_Control_OK And TypeMsg Then
            ' Both of the values below are built as SQL-style literals: the bare word NULL for
            ' missing values, and otherwise the value itself or the value wrapped in single
            ' quotes.
            If tbNPP.Text.Trim.Length = 0 Then
                tmpNppForSP = "NULL"
            Else
                tmpNppForSP = tbNPP.Text.Trim
            End If


            Dim objPRIZ_POST As Object
            objPRIZ_POST = Read_PD_REKV_by_ID(_resident_id, _pd_id, "PRIZ_POST")
            If IsDBNull(objPRIZ_POST) Then
                tmpPriz_Post = "NULL"
            Else
                tmpPriz_Post = "'" & objPRIZ_POST.ToString & "'"
            End If


            'Проверка нарушений для всех в части проверки дат и заданности кода вида документа
            If cmbPRIZ_138.SelectedIndex > 0 Then
                ' ViolationNumber stays 0 when cmbPRIZ_138 has index 0 or nothing selected, so
                ' authorisation then proceeds without the violation check.
                ViolationNumber = CheckSPR_CONFIRMViolations(tmpNppForSP, _pd_id.ToString, tmpPriz_Post)
            End If

            'Проверка нарушений для 138 подтверждающих документов
            If ViolationNumber <> 3 Then '1. нарушений нет 2. нарушения есть
                ' Authorisation is skipped only when the check returns 3.
                Dim RezultAutor As Boolean
                ' The last argument tells Authorise which direction to go, taken from the caption.
                RezultAutor = FrmMDI_PD.Authorise(_resident_id, _pd_id, tbN_GTD.Text.Trim, BCCAS.Convert.Date.FromString(tbD_DOC.Text, "dd.MM.yyyy"), BtnAutor.Text = "Авторизовать")
                If RezultAutor = True Then
                    ' On success the caption flips. After authorising, the stamp is read back from
                    ' the stored D_AUTHORISE and shown as dd.MM.yyyy HH:mm; after cancelling, it
                    ' is cleared.
                    If BtnAutor.Text = "Авторизовать" Then 'И авторизовали "Исправить" - т.е. Авторизовали
                        BtnAutor.Text = "Отменить авторизацию"
                        tbD_AUTHORISE.Text = Format(CDate(Read_PD_REKV_by_ID(_resident_id, _pd_id, "D_AUTHORISE")), "dd.MM.yyyy HH:mm")
                    Else
                        BtnAutor.Text = "Авторизовать"
                        tbD_AUTHORISE.Text = ""
                    End If
                End If

            End If

            ' A result of 1 writes a violation row, whether or not the authorisation call above
            ' succeeded.
            If ViolationNumber = 1 Then
                'Выполняем запись в таблицу нарушений
                ViolationAdd(_pd_id.ToString, gCurID_PS_ID_Saved.ToString)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Opens the message-settings dialog modally, passing "FrmPD".
    ''' </summary>
    Private Sub btnTuner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTuner.Click
        Dim tmpForm As FrmTunerSPR_CONFIRMD
        tmpForm = New FrmTunerSPR_CONFIRMD("FrmPD")
        tmpForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Five checks run in a fixed order. The first one that clears RezultControlMsg moves focus to
    ''' the related field and exits. Exit Function leaves the Boolean result at its default False.
    ''' </summary>
    Private Function CheckControlMsg(ByVal Mode As String) As Boolean
        Dim RezultControlMsg As Boolean = True

        'Проверка MsgTuner CHECK_D_END_PS
        ControlMsg(Mode, "CHECK_D_END_PS", blnTunerSPR_CONFIRMDViewMsgCHECK_D_END_PS, RezultControlMsg)
        If RezultControlMsg = False Then
            tbD_DOC.Focus()
            Exit Function
        End If

        'Проверка MsgTuner CHECK_D_CLOSE_PS
        ControlMsg(Mode, "CHECK_D_CLOSE_PS", blnTunerSPR_CONFIRMDViewMsgCHECK_D_CLOSE_PS, RezultControlMsg)
        If RezultControlMsg = False Then
            tbD_DOC.Focus()
            Exit Function
        End If

        'Проверка MsgTuner CHECK_SUMK_PS
        ControlMsg(Mode, "CHECK_SUMK_PS", blnTunerSPR_CONFIRMDViewMsgCHECK_SUMK_PS, RezultControlMsg)
        If RezultControlMsg = False Then
            tbSUMK.Focus()
            Exit Function
        End If

        'Проверка MsgTuner CHECK_D_PS
        ControlMsg(Mode, "CHECK_D_PS", blnTunerSPR_CONFIRMDViewMsgCHECK_D_PS, RezultControlMsg)
        If RezultControlMsg = False Then
            tbD_DOC.Focus()
            Exit Function
        End If

        'Проверка MsgTuner PR_NOT_CALC
        ControlMsg(Mode, "PR_NOT_CALC", blnTunerSPR_CONFIRMDViewMsgPR_NOT_CALC, RezultControlMsg)
        If RezultControlMsg = False Then
            chkPR_NOT_CALC.Focus()
            Exit Function
        End If

        ' Reached only when all five checks passed.
        CheckControlMsg = RezultControlMsg
    End Function
    ''' <summary>
    ''' The tuner value arrives as a string such as "3". Each mode accepts exactly the values whose
    ''' binary form has one bit set: 4 for ADD, 2 for EDIT, 1 for AUTOR. For example, "3" triggers
    ''' EDIT and AUTOR but not ADD. REC is passed by reference to ControlMsgForDifrMode, which may
    ''' clear it.
    ''' </summary>
    Private Sub ControlMsg(ByVal Mode As String, ByVal TypeMsg As String, ByVal blnTunerSPR_CONFIRMDViewMsg As String, ByRef REC As Boolean)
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

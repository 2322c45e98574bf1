' Handles the input events of the payment form's settlement tab and of the neighbouring
' service-type and extra-info fields. Most handlers build keyboard navigation: Enter in KeyDown
' moves focus along a fixed chain, switching tab pages where needed, and a matching KeyPress
' handler swallows the carriage-return character. Code and name combo boxes are paired by index,
' so picking either one updates the other. Validated handlers turn typed codes into exact list
' entries or report them as unknown. Date and sum boxes are filtered on every keystroke and
' formatted on leaving, and a complete ten-character date triggers dependent recalculation or list
' reloads.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports BCCAS
Imports BCCAS.Controls
Imports BCCAS.Message
Imports BCCAS.SupportLib
Imports BCCAS.MODULES.CACHE
Imports CrystalDecisions.CrystalReports.Engine
Imports ClosedXML.Excel

Partial Public Class FrmOplataD
    Inherits System.Windows.Forms.Form

#Region " ВКЛАДКА [РАСЧЕТЫ ПО ПЕРЕЧИСЛЕНИЯМ] "

    ''' <summary>
    ''' Opens the bank-entry dialog in insert mode for the partner currently chosen on the partner
    ''' tab. A SelectedValue of -1 counts as "no partner", and in that case no dialog is shown.
    ''' </summary>
    Private Sub btnAddIN_PART_BANK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddIN_PART_BANK.Click
        If (cmbListInPartner.SelectedValue <> -1) Then
            ' The dialog gets the resident id and the chosen partner id, so the new bank record is
            ' tied to that partner. The final argument is 0, the same value the other insert
            ' dialogs here pass.
            Using GetInPartnerBank As New FrmEDIT_IN_PART_BANKS(Action.Insert, _resident_id, cmbListInPartner.SelectedValue, 0)
                GetInPartnerBank.ShowDialog()
                ' A zero id is taken to mean no record was added, so the bank list is only
                ' refilled, with the new id passed along, when the dialog reports a nonzero id.
                If GetInPartnerBank.NewInPartBankID <> 0 Then
                    FillTabIn_Partner_Bank(GetInPartnerBank.NewInPartBankID)
                End If
            End Using
        Else
            BCCAS.Message.Warning("Не выбран получатель платежа (при списании) или плательщик (при зачислении).", Me.Text)
            ' The partner tab is selected before the combo is focused because a control on a
            ' hidden tab page cannot take focus.
            tabOPLATA_D.SelectedTab = tabIN_PART
            cmbListInPartner.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same insert-then-refill flow as the bank button, but it needs no partner, since the dialog
    ''' gets only the resident id.
    ''' </summary>
    Private Sub btnAddThirdParty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddThirdParty.Click
        Using GetTHIRD_PARTY As New FrmEDIT_THIRD_PARTY(Action.Insert, _resident_id, 0)
            GetTHIRD_PARTY.ShowDialog()
            If GetTHIRD_PARTY.NewThirdPartyID <> 0 Then
                FillTabThird_Party(GetTHIRD_PARTY.NewThirdPartyID)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Opens the account dialog in insert mode. The account list is re-read only when the dialog
    ''' returns a nonzero new id, and that id is passed on so the new account can be located.
    ''' </summary>
    Private Sub btnAddSCHET_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddSCHET.Click
        Using AddSchet As FrmEDIT_SCHET = New FrmEDIT_SCHET(Action.Insert, _resident_id, 0)
            AddSchet.ShowDialog()
            If AddSchet.NewSchetID <> 0 Then
                ' найдем счет и перечитаем его в справочник 
                VK.Read_Schet2(_resident_id, cmbNumSchet, btnFindSchet, AddSchet.NewSchetID)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' All five find buttons call the same FindInCmb helper with the same flags and differ only in
    ''' the target combo. A change to the search behaviour therefore has to be made once in the
    ''' helper, not here.
    ''' </summary>
    Private Sub btnFindSchet_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFindSchet.Click
        ELSANOR.REFRESH.FindInCmb(cmbNumSchet, True, False, "", Nothing)
    End Sub

    Private Sub btnZarubezhSchet_Find_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnZarubezhSchet_Find.Click
        ELSANOR.REFRESH.FindInCmb(cmbZARUBEZH_SCHET, True, False, "", Nothing)
    End Sub

    Private Sub btnFindInPartner_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFindInPartner.Click
        ELSANOR.REFRESH.FindInCmb(cmbListInPartner, True, False, "", Nothing)
    End Sub

    Private Sub btnFindInPartBank_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFindInPartBank.Click
        ELSANOR.REFRESH.FindInCmb(cmbIN_PART_BANK, True, False, "", Nothing)
    End Sub

    Private Sub btnFindThirdParty_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFindThirdParty.Click
        ELSANOR.REFRESH.FindInCmb(cmbTHIRD_PARTY, True, False, "", Nothing)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next tab-stop control in tab order, descending into containers and
    ''' wrapping at the end. Handled stops the key from also being processed by the combo itself.
    ''' </summary>
    Private Sub cmbKODOP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODOP.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' A KeyDown Handled flag does not stop the KeyPress for Enter. Without this paired KeyPress
    ''' handler the carriage return would still reach the control, so every Enter-navigating field
    ''' here has one.
    ''' </summary>
    Private Sub cmbKODOP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKODOP.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The code combo and the name combo are kept in step by index, so both lists must hold the
    ''' same items in the same order. A shorter name list would make this assignment throw for high
    ''' indexes.
    ''' </summary>
    Private Sub cmbVALP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALP.SelectedIndexChanged
        cmbNameVALP.SelectedIndex = cmbVALP.SelectedIndex
    End Sub

    Private Sub cmbVALK_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK.SelectedIndexChanged
        cmbNameVALK.SelectedIndex = cmbVALK.SelectedIndex
    End Sub

    ''' <summary>
    ''' Unlike most handlers, this one moves focus without marking the key handled; the carriage
    ''' return is swallowed only by the KeyPress handler below.
    ''' </summary>
    Private Sub cmbVALP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVALP.KeyDown
        If e.KeyCode = Keys.Enter Then tbSUMP.Focus()
    End Sub

    Private Sub cmbVALP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALP.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbNameVALP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNameVALP.SelectedIndexChanged
        cmbVALP.SelectedIndex = cmbNameVALP.SelectedIndex
    End Sub

    ''' <summary>
    ''' On an empty code the name combo is cleared. Otherwise the typed text must match a list entry
    ''' exactly, or the user gets an error, focus returns to the code box and the name is cleared.
    ''' </summary>
    Private Sub cmbVALP_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles cmbVALP.Validated
        If Len(cmbVALP.Text.Trim) = 0 Then
            cmbNameVALP.SelectedIndex = -1
        Else
            ' FindStringExact ignores case, so typing "abc" selects an entry "ABC". It returns -1
            ' when nothing matches, and that value is then assigned as the selection.
            cmbVALP.SelectedIndex = cmbVALP.FindStringExact(cmbVALP.Text.Trim)
            If cmbVALP.SelectedIndex < 0 Then
                Common.MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
                cmbVALP.Focus()
                cmbNameVALP.SelectedIndex = -1
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on every keystroke to filter the text as a sum. Final formatting waits until the box
    ''' loses focus, so partial input is not reformatted while typing.
    ''' </summary>
    Private Sub tbSUMP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP.TextChanged
        Common.FiltrInputSum(tbSUMP)
    End Sub

    ''' <summary>
    ''' Enter skips the contract currency combo when it is disabled and goes straight to the
    ''' contract sum.
    ''' </summary>
    Private Sub tbSUMP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMP.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmbVALK.Enabled Then
                cmbVALK.Focus()
            Else
                tbSUMK.Focus()
            End If
        End If
    End Sub

    Private Sub tbSUMP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP.LostFocus
        Common.FormatInputSum(tbSUMP, 16) ' форматируем  
    End Sub

    Private Sub cmbNameVALP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNameVALP.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbVALK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVALK.KeyDown
        If e.KeyCode = Keys.Enter Then tbSUMK.Focus()
    End Sub

    Private Sub cmbVALK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALK.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Same exact-match check as the payment currency, but the error wording depends on whether a
    ''' passport/contract context is set. The "reference book" text is used only when cmbPS is empty
    ''' and both _dog_id and _dog_npp are zero.
    ''' </summary>
    Private Sub cmbVALK_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles cmbVALK.Validated
        If (Len(cmbVALK.Text.Trim) = 0) Then
            cmbNameVALK.SelectedIndex = -1
        Else
            cmbVALK.SelectedIndex = cmbVALK.FindStringExact(cmbVALK.Text.Trim)
            If (cmbVALK.SelectedIndex < 0) Then
                ' And, not AndAlso, is used, so all three conditions are always evaluated. Any
                ' nonempty cmbPS or nonzero contract field selects the "list" message.
                If (Len(cmbPS.Text.Trim) = 0 And _dog_id = 0 And _dog_npp = 0) Then
                    Common.MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
                Else
                    Common.MsgError("Код валюты отсутствует в списке.", "Сообщение")
                End If
                cmbVALK.Focus()
                cmbNameVALK.SelectedIndex = -1
                Exit Sub
            End If
        End If
    End Sub

    Private Sub cmbNameVALK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNameVALK.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbNameVALK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNameVALK.KeyDown
        If e.KeyCode = Keys.Enter Then tbSUMK.Focus()
    End Sub

    Private Sub cmbNameVALP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNameVALP.KeyDown
        If e.KeyCode = Keys.Enter Then tbSUMP.Focus()
    End Sub

    Private Sub cmbNameVALK_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNameVALK.SelectedIndexChanged
        cmbVALK.SelectedIndex = cmbNameVALK.SelectedIndex
    End Sub

    Private Sub tbSUMK_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.TextChanged
        Common.FiltrInputSum(tbSUMK)
    End Sub

    Private Sub tbSUMK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMK.KeyDown
        If e.KeyCode = Keys.Enter Then Me.SelectNextControl(sender, True, True, True, True)
    End Sub

    ''' <summary>
    ''' The contract sum is formatted first, and then it is overwritten with the payment sum
    ''' whenever both currency codes match.
    ''' </summary>
    Private Sub tbSUMK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.LostFocus
        Common.FormatInputSum(tbSUMK, 16) ' форматируем  
        ' The codes are compared after trimming, so with both codes "X" and a payment sum of
        ' "100.00", leaving the contract sum puts "100.00" there, whatever was typed.
        If Trim(cmbVALP.Text) = Trim(cmbVALK.Text) Then
            tbSUMK.Text = tbSUMP.Text
        End If
    End Sub

    ''' <summary>
    ''' Enter here jumps past the country-name combo directly to the third-party combo.
    ''' </summary>
    Private Sub cmbKODS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODS.KeyDown
        If e.KeyCode = Keys.Enter Then cmbTHIRD_PARTY.Focus()
    End Sub

    Private Sub cmbKODS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKODS.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Setting SelectedIndex to its current value raises no SelectedIndexChanged, so this mutual
    ''' update between the code and name combos stops after one round.
    ''' </summary>
    Private Sub cmbKODS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS.SelectedIndexChanged
        cmbKODS_Name.SelectedIndex = cmbKODS.SelectedIndex
    End Sub

    ''' <summary>
    ''' Country codes follow the same rule as currency codes: an empty entry clears the name, and an
    ''' unmatched one raises an error, refocuses the box and clears the name.
    ''' </summary>
    Private Sub cmbKODS_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles cmbKODS.Validated
        If (Len(cmbKODS.Text.Trim) = 0) Then
            cmbKODS_Name.SelectedIndex = -1
        Else
            cmbKODS.SelectedIndex = cmbKODS.FindStringExact(cmbKODS.Text.Trim)
            If (cmbKODS.SelectedIndex < 0) Then
                Common.MsgError("Код страны отсутствует в справочнике.", "Сообщение")
                cmbKODS.Focus()
                cmbKODS_Name.SelectedIndex = -1
                Exit Sub
            End If
        End If
    End Sub

    Private Sub cmbKODS_Name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODS_Name.KeyDown
        If e.KeyCode = Keys.Enter Then tbD_REFER.Focus()
    End Sub

    Private Sub cmbKODS_Name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKODS_Name.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbKODS_Name_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS_Name.SelectedIndexChanged
        cmbKODS.SelectedIndex = cmbKODS_Name.SelectedIndex
    End Sub

    ''' <summary>
    ''' Keeps the reference date as it was when focus arrived, so other code can tell whether the
    ''' user changed it.
    ''' </summary>
    Private Sub tbD_REFER_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbD_REFER.GotFocus
        sD_REFER = tbD_REFER.Text.Trim
    End Sub

    ''' <summary>
    ''' Filters the text as a date on each keystroke and acts only once the text reaches full
    ''' length.
    ''' </summary>
    Private Sub tbD_REFER_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REFER.TextChanged
        Common.FiltrInputDate(tbD_REFER)
        ' The length test is true each time the text becomes ten characters long. Deleting and
        ' retyping a character therefore reruns the term calculation and the auto-fill.
        If tbD_REFER.Text.Trim.Length = 10 Then
            CalcKONTR_SROK()
            ' The auto-fill mode is "ADD" when the form was opened for insert and "EDIT"
            ' otherwise. A global tuner flag is passed along to control the D_SPR_PRED field.
            AutoFillFields(IIf(_userOperation = Action.Insert, "ADD", "EDIT"), "D_SPR_PRED", [GLOBAL].blnTunerOplataDAutoFillD_SPR_PRED)
        End If
    End Sub

    Private Sub tbD_REFER_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REFER.KeyDown
        If e.KeyCode = Keys.Enter Then tbN_REFER.Focus()
    End Sub

    ''' <summary>
    ''' Enter goes to the card flag if it is enabled. Otherwise it switches to the partner tab
    ''' first, then focuses the partner combo, since a control on a hidden page cannot take focus.
    ''' </summary>
    Private Sub tbN_REFER_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_REFER.KeyDown
        If e.KeyCode = Keys.Enter Then
            If chkPRIZ_BCARD.Enabled Then
                chkPRIZ_BCARD.Focus()
            Else
                tabOPLATA_D.SelectedTab = tabIN_PART
                cmbListInPartner.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The payment date is filtered while typing and formatted only on LostFocus, with True passed
    ''' to the shared date formatter.
    ''' </summary>
    Private Sub tbD_PLAT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PLAT.TextChanged
        Common.FiltrInputDate(tbD_PLAT)
    End Sub

    Private Sub tbD_PLAT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PLAT.KeyDown
        If e.KeyCode = Keys.Enter Then tbN_PLAT.Focus()
    End Sub

    Private Sub tbD_PLAT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PLAT.LostFocus
        Common.FormatInputDate(tbD_PLAT, True) ' форматируем  
    End Sub

    Private Sub tbN_PLAT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_PLAT.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbN_PS_OLD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_PS_OLD.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbPRIM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbNumSchet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNumSchet.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbNumSchet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNumSchet.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbDIRECTION_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDIRECTION.KeyDown
        If e.KeyCode = Keys.Enter Then cmbKODOP.Focus()
    End Sub

    Private Sub cmbDIRECTION_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbDIRECTION.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then cmbDIRECTION.Focus()
    End Sub

    Private Sub cmbPS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPS.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Swallows Enter at form level too, so a carriage return that reaches the form is not
    ''' processed further.
    ''' </summary>
    Private Sub FrmOplataD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Restricts the sequence-number box to numeric input on every change.
    ''' </summary>
    Private Sub tbNPP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNPP.TextChanged
        Common.FiltrInputNumber(tbNPP)
    End Sub

    Private Sub tbNPP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNPP.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbTYPE_99010_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTYPE_99010.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The bank-country code and name combos mirror each other by index, in the same way as the
    ''' currency and country pairs.
    ''' </summary>
    Private Sub cmbKODS_IN_BANK_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS_IN_BANK.SelectedIndexChanged
        cmbKodsInBank_CountryName.SelectedIndex = cmbKODS_IN_BANK.SelectedIndex
    End Sub

    Private Sub cmbNameCountry_IN_BANK_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKodsInBank_CountryName.SelectedIndexChanged
        cmbKODS_IN_BANK.SelectedIndex = cmbKodsInBank_CountryName.SelectedIndex
    End Sub

    ''' <summary>
    ''' Enter here jumps back to the reference-date box instead of following tab order.
    ''' </summary>
    Private Sub cmbKODS_IN_BANK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODS_IN_BANK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_REFER.Focus()
        End If
    End Sub

    Private Sub cmbKODS_IN_BANK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKODS_IN_BANK.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbNameCountry_IN_BANK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKodsInBank_CountryName.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbTYPE_99010_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbTYPE_99010.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub tbN_PLAT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbN_PLAT.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub tbNPP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbNPP.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub tbPRIM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbPRIM.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ChkPRIZ_OUT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPRIZ_OUT.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbNameCountry_IN_BANK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKodsInBank_CountryName.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbListInPartner_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbListInPartner.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbIN_PART_BANK.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on to the first enabled control among country code and third party. If both are
    ''' disabled, it switches to the services tab and focuses the service type.
    ''' </summary>
    Private Sub cmbIN_PART_BANKS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbIN_PART_BANK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If cmbKODS.Enabled Then
                cmbKODS.Focus()
            ElseIf cmbTHIRD_PARTY.Enabled Then
                cmbTHIRD_PARTY.Focus()
            Else
                tabOPLATA_D.SelectedTab = tabUSLUGI
                cmbVID_USLUG.Focus()
            End If
        End If
    End Sub

    Private Sub cmbListInPartner_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbListInPartner.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbIN_PART_BANKS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbIN_PART_BANK.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

#End Region   ' ВКЛАДКА [РАСЧЕТЫ ПО ПЕРЕЧИСЛЕНИЯМ] 

    ''' <summary>
    ''' The third-party combo is the last field of the settlement tab, so Enter switches to the
    ''' services tab before focusing the service type.
    ''' </summary>
    Private Sub cmbTHIRD_PARTY_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTHIRD_PARTY.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tabOPLATA_D.SelectedTab = tabUSLUGI
            cmbVID_USLUG.Focus()
        End If
    End Sub

    Private Sub cmbTHIRD_PARTY_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbTHIRD_PARTY.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub


    Private Sub cmbKODUSL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVID_USLUG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbKODUSL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVID_USLUG.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' On leaving, a typed service code is quietly matched to its list entry; an empty box is left
    ''' as is. The error for an unknown code is raised only in Validated.
    ''' </summary>
    Private Sub cmbKODUSL_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cmbVID_USLUG.LostFocus
        If Len(cmbVID_USLUG.Text.Trim) = 0 Then Exit Sub
        cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(cmbVID_USLUG.Text.Trim)
    End Sub

    ''' <summary>
    ''' An unmatched, nonempty code is reported, the services tab is reselected and focus goes back
    ''' to the combo. The steps after this block still run in that case.
    ''' </summary>
    Private Sub cmbKODUSL_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles cmbVID_USLUG.Validated
        If (cmbVID_USLUG.Text.Trim.Length > 0) Then
            cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(cmbVID_USLUG.Text.Trim)
            If (cmbVID_USLUG.SelectedIndex < 0) Then
                Common.MsgError("Код вида работ, услуг, результатов интеллектуальной деятельности отсутствует в справочнике.", "Сообщение")
                tabOPLATA_D.SelectedTab = tabUSLUGI
                cmbVID_USLUG.Focus()
            End If
        End If

        ' sender is typed Object, so the control name is read late-bound and passed to
        ' F402TunerFields on every validation, whether or not the code was found.
        F402TunerFields(sender.name)

        ' F402_VID_USLUG holds the last service code seen here. Changing it from "A" to "B" stores
        ' "B" and calls F402ClearPrim, while validating "B" again leaves the notes alone.
        If F402_VID_USLUG <> cmbVID_USLUG.Text.Trim Then
            F402_VID_USLUG = cmbVID_USLUG.Text.Trim
            F402ClearPrim()
        End If
    End Sub

    Private Sub cmbDIRECTION_USL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVID_DIRECTION.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbDIRECTION_USL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVID_DIRECTION.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Enter moves on to the first enabled notes field: country, debtor country, then debtor INN.
    ''' If all are disabled, it switches to the extra-info tab and tries the advance date, then the
    ''' expected date, then the old passport number.
    ''' </summary>
    Private Sub tbPRIM_USL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM_USL.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmbPRIM_KODS.Enabled Then
                cmbPRIM_KODS.Focus()
            ElseIf cmbPRIM_KODS_DOLG.Enabled Then
                cmbPRIM_KODS_DOLG.Focus()
            ElseIf tbPRIM_INN_DOLG.Enabled Then
                tbPRIM_INN_DOLG.Focus()
            Else
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                If tbD_AVANS.Enabled Then
                    tbD_AVANS.Focus()
                ElseIf tbD_OZHID.Enabled Then
                    tbD_OZHID.Focus()
                Else
                    tbN_PS_OLD.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub tbPRIM_USL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbPRIM_USL.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Stores the value date as it was on entry, so LostFocus can refill the directions only when
    ''' it actually changed.
    ''' </summary>
    Private Sub tbD_VAL_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbD_VAL.GotFocus
        sD_VAL_PREV = tbD_VAL.Text.Trim
    End Sub

    Private Sub tbD_VAL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_VAL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The date is formatted before the comparison, so the snapshot is checked against the
    ''' formatted text. A change that formatting alone causes also triggers a refill.
    ''' </summary>
    Private Sub tbD_VAL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_VAL.LostFocus
        Common.FormatInputDate(tbD_VAL, True) ' форматируем  

        If sD_VAL_PREV <> tbD_VAL.Text.Trim Then
            ' The refill mode is "2" when the F402 operation code box has text and "1" when it is
            ' empty.
            ReFillVID_DIRECTION(IIf(cmbF402_KODOP.Text.Trim.Length > 0, "2", "1"))
        End If
    End Sub

    ''' <summary>
    ''' When the value date reaches full length, the service list is reloaded for that date. The
    ''' typed service code is saved first and then put back, because the reload would otherwise lose
    ''' it.
    ''' </summary>
    Private Sub tbD_VAL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_VAL.TextChanged
        Common.FiltrInputDate(tbD_VAL)
        If tbD_VAL.Text.Trim.Length = 10 Then
            Dim strNN_DOC As String = cmbVID_USLUG.Text.Trim
            Read_VID_USLUG(tbD_VAL.Text.Trim)
            cmbVID_USLUG.Text = strNN_DOC
        End If
    End Sub

    ''' <summary>
    ''' Enter from the currency code continues in tab order, and the KeyPress handler below swallows
    ''' the carriage return.
    ''' </summary>
    Private Sub cmbKOD_VAL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKOD_VAL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbKOD_VAL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKOD_VAL.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

End Class

' Keeps the fields of the FrmSPR_VAL_OPRD_181I form consistent with each other while the user
' edits it. The account and bank-country pickers exclude each other: choosing one clears and
' disables the other. The direction, operation code and PS fields decide whether the
' expected-date, advance-date, card and bank-date fields are enabled. Disabling one of the
' dependent fields clears its value through its EnabledChanged handler, except while
' EnabledChangedByForm reports True. Date boxes are filtered as the user types and formatted when
' focus leaves them. Pressing Enter moves focus forward, and on the later tabs it follows a fixed
' chain of fields.
#Region "   Imports"
Imports BCCAS.Data
#End Region

Partial Public Class FrmSPR_VAL_OPRD_181I
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "Form events"

    Private Sub cmbNumSchet_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNumSchet.LostFocus
        ' Clearing the account text by hand leaves no account, so the currency code shown for the
        ' old account is wiped when focus leaves.
        If cmbNumSchet.Text.Trim.Length = 0 Then
            tbKodValwSchet.Text = ""
        End If
    End Sub

    Private Sub cmbNumSchet_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNumSchet.Validated
    End Sub

    Private Sub btnAddSCHET_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSCHET.Click
        ' Opens the account editor in insert mode for the current resident. A nonzero NewSchetID
        ' after the dialog closes means an account was created, and that id is passed to
        ' Read_Schet2 so the account combo can pick it up.
        Dim fSchet As New FrmEDIT_SCHET(Action.Insert, _resident_id, 0)
        fSchet.ShowDialog()
        If fSchet.NewSchetID <> 0 Then
            Read_Schet2(_resident_id, cmbNumSchet, btnFindSchet, fSchet.NewSchetID)
        End If
        ' Disposed only after NewSchetID has been read, because that value is taken from the
        ' dialog object itself.
        fSchet.Dispose()
    End Sub

    Private Sub btnFindSchet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindSchet.Click
        ELSANOR.REFRESH.FindInCmb(CObj(cmbNumSchet), True, False, "", Nothing)
    End Sub

    Private Sub btnSelectKODOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectKODOP.Click
        ' sKOD is form-level state that is read after the dialog closes. It is reset first so that
        ' a code left over from an earlier pick is not treated as this pick's result.
        Dim fKODOP As New FrmVidopOrVid_Uslug("01.10.2012", "")
        sKOD = ""
        If cmbKODOP.Text.Trim.Length > 0 Then
            fKODOP.sKODForFind = cmbKODOP.Text.Trim
        Else
            fKODOP.sKODForFind = ""
        End If
        ' The Tag and sKODForFind values are set before ShowDialog, so the dialog has them from
        ' the moment it opens.
        fKODOP.Tag = "List_KODOP"
        fKODOP.ShowDialog()
        fKODOP.Dispose()
        ' An empty sKOD means nothing was chosen, and the current code and name are left as they
        ' were.
        If sKOD.Trim.Length > 0 Then
            cmbKODOP.Text = sKOD
            tbKODOP.Text = KodopName(sKOD)
        End If
    End Sub

#Region "cmbKODS_IN_BANK"

    Private Sub cmbKODS_IN_BANK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODS_IN_BANK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' The key is marked handled, then focus moves to the next control in tab order, taking
            ' nested controls into account and wrapping at the end.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbKODS_IN_BANK_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS_IN_BANK.SelectedIndexChanged
        ' Mirrors the index into the country-name combo, so both lists must hold the same
        ' countries in the same order.
        cmbNameCountry_IN_BANK.SelectedIndex = cmbKODS_IN_BANK.SelectedIndex
        ' A bank country and an account exclude each other. A non-empty country code clears the
        ' account selection and locks the account controls, and an empty one unlocks them.
        If cmbKODS_IN_BANK.Text.Trim.Length = 0 Then
            cmbNumSchet.Enabled = True
            btnAddSCHET.Enabled = True
            btnFindSchet.Enabled = True
            BtnClrSchet.Enabled = True
        Else
            cmbNumSchet.SelectedIndex = -1
            cmbNumSchet.Enabled = False
            btnAddSCHET.Enabled = False
            btnFindSchet.Enabled = False
            BtnClrSchet.Enabled = False
        End If
        ' Rechecked here because this function depends on both the country code and the account
        ' text.
        tbD_SPR_DR_BANK.Enabled = D_SPR_DR_BANK_ENABLED()
    End Sub

    Private Sub cmbKODS_IN_BANK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS_IN_BANK.Validated
        If cmbKODS_IN_BANK.Text.Trim.Length <> 0 Then
            ' FindStringExact returns -1 when the typed code matches no item. Assigning that to
            ' SelectedIndex triggers the error message and sends focus back to the field.
            cmbKODS_IN_BANK.SelectedIndex = cmbKODS_IN_BANK.FindStringExact(cmbKODS_IN_BANK.Text.Trim)
            If cmbKODS_IN_BANK.SelectedIndex < 0 Then
                Common.MsgError("Код страны отсутствует в справочнике.", "Сообщение")
                cmbKODS_IN_BANK.Focus()
                cmbNameCountry_IN_BANK.SelectedIndex = -1
            End If
        Else
            cmbNameCountry_IN_BANK.SelectedIndex = -1
        End If
        ' This repeats the locking from SelectedIndexChanged because typing alone may not change
        ' the index. Text that failed the lookup still counts as non-empty, so the account
        ' controls stay locked.
        If cmbKODS_IN_BANK.Text.Trim.Length = 0 Then
            cmbNumSchet.Enabled = True
            btnAddSCHET.Enabled = True
            btnFindSchet.Enabled = True
            BtnClrSchet.Enabled = True
        Else
            cmbNumSchet.SelectedIndex = -1
            cmbNumSchet.Enabled = False
            btnAddSCHET.Enabled = False
            btnFindSchet.Enabled = False
            BtnClrSchet.Enabled = False
        End If
        tbD_SPR_DR_BANK.Enabled = D_SPR_DR_BANK_ENABLED()
    End Sub

#End Region

#Region "cmbNameCountry_IN_BANK"

    Private Sub cmbNameCountry_IN_BANK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNameCountry_IN_BANK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbNameCountry_IN_BANK_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNameCountry_IN_BANK.SelectedIndexChanged
        ' Reverse of the code-to-name mirroring, so picking a country by name also fills in its
        ' code.
        cmbKODS_IN_BANK.SelectedIndex = cmbNameCountry_IN_BANK.SelectedIndex
    End Sub

#End Region

#Region "tbD_UVED"

    Private Sub tbD_UVED_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_UVED.GotFocus
        ' Drops any selection that focus brought with it, so the first keystroke does not
        ' overwrite the whole date.
        tbD_UVED.SelectionLength = 0

    End Sub

    Private Sub tbD_UVED_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_UVED.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_UVED_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_UVED.LostFocus
        ' The date text is formatted only when focus leaves. While the user types, only
        ' FiltrInputDate runs.
        FormatInputDate(tbD_UVED, True)
    End Sub

    Private Sub tbD_UVED_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_UVED.TextChanged
        FiltrInputDate(tbD_UVED)
    End Sub

#End Region

#Region "tbD_SPR_DR_BANK"

    Private Sub tbD_SPR_DR_BANK_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_SPR_DR_BANK.GotFocus
        tbD_SPR_DR_BANK.SelectionLength = 0
    End Sub

    Private Sub tbD_SPR_DR_BANK_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_SPR_DR_BANK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_SPR_DR_BANK_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_SPR_DR_BANK.LostFocus
        FormatInputDate(tbD_SPR_DR_BANK, True)
    End Sub

    Private Sub tbD_SPR_DR_BANK_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SPR_DR_BANK.TextChanged
        FiltrInputDate(tbD_SPR_DR_BANK)
    End Sub

#End Region

#Region "tbD_IZM_FOR_KOR"

    Private Sub tbD_IZM_FOR_KOR_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_IZM_FOR_KOR.EnabledChanged
        ' While EnabledChangedByForm returns True, the value is kept even when the box is
        ' disabled.
        If EnabledChangedByForm() Then Exit Sub
        If tbD_IZM_FOR_KOR.Enabled = False Then
            tbD_IZM_FOR_KOR.Text = ""
        End If
    End Sub

    Private Sub tbD_IZM_FOR_KOR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_IZM_FOR_KOR.GotFocus
        tbD_IZM_FOR_KOR.SelectionLength = 0
    End Sub

    Private Sub tbD_IZM_FOR_KOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_IZM_FOR_KOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_IZM_FOR_KOR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_IZM_FOR_KOR.LostFocus
        FormatInputDate(tbD_IZM_FOR_KOR, True)
    End Sub

    Private Sub tbD_IZM_FOR_KOR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_IZM_FOR_KOR.TextChanged
        FiltrInputDate(tbD_IZM_FOR_KOR)
    End Sub

#End Region

#Region "cmbPRIZ_REASON_KOR"

    Private Sub cmbPRIZ_REASON_KOR_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPRIZ_REASON_KOR.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If cmbPRIZ_REASON_KOR.Enabled = False Then
            cmbPRIZ_REASON_KOR.SelectedIndex = -1
        End If
    End Sub

    Private Sub cmbPRIZ_REASON_KOR_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPRIZ_REASON_KOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

#End Region

#Region "cmbDIRECTION"
    Private Sub cmbDIRECTION_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDIRECTION.SelectedIndexChanged
        SetEnabled_D_OZHID()
        SetEnabled_D_AVANS()
        tbD_SPR_DR_BANK.Enabled = D_SPR_DR_BANK_ENABLED()
        ' The card checkbox is enabled only when the direction text starts with "2". For example,
        ' a direction starting with "1" unchecks the box and disables it.
        If cmbDIRECTION.Text.Trim.Length > 0 AndAlso cmbDIRECTION.Text.Trim.Substring(0, 1) = "2" Then
            chkPRIZ_BCARD.Enabled = True
        Else
            chkPRIZ_BCARD.Checked = False
            chkPRIZ_BCARD.Enabled = False
        End If
    End Sub

    Private Sub SetEnabled_D_OZHID()
        ' The expected date is enabled only when all of these hold: PS is filled, the direction's
        ' first character is not 1, 7 or 8, and the operation code is one of four listed codes.
        ' For example, PS filled, direction "2…" and code "21100" enable it, while direction "1…"
        ' clears and disables it. An empty direction passes the direction test, because Mid on an
        ' empty string returns "".
        If cmbPS.Text.Trim.Length > 0 And _
            Mid(cmbDIRECTION.Text.Trim, 1, 1) <> "1" And Mid(cmbDIRECTION.Text.Trim, 1, 1) <> "7" And Mid(cmbDIRECTION.Text.Trim, 1, 1) <> "8" And _
            (cmbKODOP.Text.Trim = "11100" Or _
            cmbKODOP.Text.Trim = "21100" Or _
            cmbKODOP.Text.Trim = "23100" Or _
            cmbKODOP.Text.Trim = "23110") Then
            tbD_OZHID.Enabled = True
        Else
            tbD_OZHID.Text = ""
            tbD_OZHID.Enabled = False
        End If

    End Sub

#End Region

#Region "tbN_DOG"

    Private Sub tbN_DOG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_DOG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbN_DOG_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbN_DOG.LostFocus
        tbN_DOG.SelectionLength = 0
    End Sub

    Private Sub tbN_DOG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbN_DOG.TextChanged
        ' PS can be chosen only while both the contract number and the contract date are empty.
        ' Typing into either one clears the PS selection and locks its controls.
        If tbN_DOG.Text.Trim.Length = 0 And tbD_DOG.Text.Trim.Length = 0 Then
            cmbPS.Enabled = True
            btnFindPS.Enabled = True
            BtnClrPS.Enabled = True
        Else
            cmbPS.SelectedIndex = -1
            cmbPS.Enabled = False
            btnFindPS.Enabled = False
            BtnClrPS.Enabled = False
        End If
    End Sub

#End Region

#Region "tbD_DOG"

    Private Sub tbD_DOG_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_DOG.GotFocus
        tbD_DOG.SelectionLength = 0
    End Sub

    Private Sub tbD_DOG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_DOG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_DOG_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_DOG.LostFocus
        FormatInputDate(tbD_DOG, True)
    End Sub

    Private Sub tbD_DOG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_DOG.TextChanged
        FiltrInputDate(tbD_DOG)
        ' Runs after FiltrInputDate, so the emptiness check sees the filtered date text. The rule
        ' is the same as the contract-number handler's.
        If tbN_DOG.Text.Trim.Length = 0 And tbD_DOG.Text.Trim.Length = 0 Then
            cmbPS.Enabled = True
            btnFindPS.Enabled = True
            BtnClrPS.Enabled = True
        Else
            cmbPS.SelectedIndex = -1
            cmbPS.Enabled = False
            btnFindPS.Enabled = False
            BtnClrPS.Enabled = False
        End If
    End Sub

#End Region

#Region "tbD_OZHID"

    Private Sub tbD_OZHID_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_OZHID.GotFocus
        tbD_OZHID.SelectionLength = 0
    End Sub

    Private Sub tbD_OZHID_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_OZHID.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_OZHID_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_OZHID.LostFocus
        ' Uses FormatInputDateDateTime, unlike the plain date boxes that call FormatInputDate.
        FormatInputDateDateTime(tbD_OZHID)
    End Sub

    Private Sub tbD_OZHID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_OZHID.TextChanged
        FiltrInputDate(tbD_OZHID)
    End Sub

#End Region

#Region "tbD_ACCEPT"

    Private Sub tbD_ACCEPT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ACCEPT.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_ACCEPT_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT.LostFocus
        FormatInputDate(tbD_ACCEPT, True)
    End Sub

    Private Sub tbD_ACCEPT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT.TextChanged
        FiltrInputDate(tbD_ACCEPT)
    End Sub

#End Region

#Region "chkKOR"
    Private Sub chkKOR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkKOR.CheckedChanged
        ' Unchecking disables the correction number and date, and their EnabledChanged handlers
        ' then clear them.
        If chkKOR.Checked = False Then
            tbN_KOR.Enabled = False
            tbD_IZM_FOR_KOR.Enabled = False
        Else
            tbD_IZM_FOR_KOR.Enabled = True
            ' When inserting with _spr_id greater than 0, only the correction date becomes
            ' available, and the correction number stays disabled.
            If _userOperation = Action.Insert AndAlso _spr_id > 0 Then
                tbN_KOR.Enabled = False
            Else
                tbN_KOR.Enabled = True
            End If
        End If
        ' The reason combo follows the checkbox, and disabling it clears its selection through its
        ' EnabledChanged handler.
        cmbPRIZ_REASON_KOR.Enabled = chkKOR.Checked
    End Sub

    Private Sub chkKOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkKOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

#End Region


#Region "cmbNumSchet"

    Private Sub BtnClrSchet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClrSchet.Click
        ' Setting the index to -1 raises SelectedValueChanged, which clears the currency code and
        ' unlocks the bank-country fields.
        cmbNumSchet.SelectedIndex = -1
    End Sub

#End Region

#Region "cmbPS"
    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        ELSANOR.REFRESH.FindInCmb(CObj(cmbPS), False, False, "", Nothing)
    End Sub

    Private Sub BtnClrPS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClrPS.Click
        ' Clearing PS leaves the selection empty. It does not re-run the expected-date or
        ' advance-date checks, which run from cmbDIRECTION_SelectedIndexChanged.
        cmbPS.SelectedIndex = -1
    End Sub
#End Region

#Region "chkPRIZ_BCARD"
    Private Sub chkPRIZ_BCARD_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPRIZ_BCARD.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter here leaves the main tab and starts the fixed chain on the other tabs:
            ' tbU_ISB_ID, then the authorized-person fields, then back to the main tab. Unlike the
            ' generic handlers, the key is not marked handled.
            Me.TabSPR_VAL_OPR.SelectedTab = TabDopInfo
            Me.tbU_ISB_ID.Focus()
        End If
    End Sub
#End Region

#Region "tbN_KOR"

    Private Sub tbN_KOR_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_KOR.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If tbN_KOR.Enabled = False Then
            tbN_KOR.Text = ""
        End If
    End Sub

    Private Sub tbN_KOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_KOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbN_KOR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_KOR.TextChanged
        ' Correction-number text is passed through FiltrInputNumber on every change.
        FiltrInputNumber(tbN_KOR)
    End Sub


#End Region


    Private Sub tbD_PRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED.Validated
    End Sub

    Private Sub tbD_PRED_BANK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_BANK.Validated

    End Sub

    Private Function D_SPR_DR_BANK_ENABLED()
        ' Only the first character of the direction is checked. It stays "" when the direction is
        ' empty, and "" is not "0".
        Dim iDir As String = ""
        If cmbDIRECTION.Text.Trim.Length > 0 Then
            iDir = cmbDIRECTION.Text.Trim.Substring(0, 1)
        End If
        ' The bank date is available only when there is no account, no bank country, and the
        ' direction does not start with "0". For example, an empty account, empty country and
        ' direction "2…" give True, while any account text gives False.
        If cmbNumSchet.Text.Trim.Length = 0 And cmbKODS_IN_BANK.Text.Trim.Length = 0 And iDir <> "0" Then
            Return True
        End If
        Return False
    End Function

    Private Sub tbD_SPR_DR_BANK_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SPR_DR_BANK.EnabledChanged
        ' Same guard as the other EnabledChanged handlers. Disabling from the form's own code
        ' keeps the bank date's text.
        If EnabledChangedByForm() Then Exit Sub
        If tbD_SPR_DR_BANK.Enabled = False Then
            tbD_SPR_DR_BANK.Text = ""
        End If
    End Sub

    Private Sub cmbFIOUpolnomB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomB.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbDOLUpolnomR1.Focus()
        End If
    End Sub

    Private Sub cmbFIOUpolnomB_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomB.SelectedIndexChanged
        ' The combo's index is used directly as a row number in DS_UpolnomBID.Tables(0), so the
        ' items must be in the same order as that table. A DBNull DOL value gives an empty
        ' position, and index -1 leaves the position text unchanged.
        Dim i As Integer = cmbFIOUpolnomB.SelectedIndex
        If i >= 0 Then
            If Convert.IsDBNull(Me.DS_UpolnomBID.Tables(0).Rows(i).Item("DOL")) = True Then
                Me.tbDOLUpolnomB.Text = ""
            Else
                Me.tbDOLUpolnomB.Text = Me.DS_UpolnomBID.Tables(0).Rows(i).Item("DOL").ToString.Trim
            End If
        End If
    End Sub

    Private Sub cmbFIOUpolnomR1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomR1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbDOLUpolnomR2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Both R1 and R2 read their positions from DS_UpolnomRID, so the two combos share one list of
    ''' persons.
    ''' </summary>
    Private Sub cmbFIOUpolnomR1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomR1.SelectedIndexChanged
        Dim i As Integer = cmbFIOUpolnomR1.SelectedIndex
        If i >= 0 Then
            If Convert.IsDBNull(Me.DS_UpolnomRID.Tables(0).Rows(i).Item("DOL")) = True Then
                Me.tbDOLUpolnomR1.Text = ""
            Else
                Me.tbDOLUpolnomR1.Text = Me.DS_UpolnomRID.Tables(0).Rows(i).Item("DOL").ToString.Trim
            End If
        End If
    End Sub

    Private Sub cmbFIOUpolnomR2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomR2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' End of the Enter chain. Focus returns to the main tab, landing on the certificate
            ' number when that field is enabled and on tbNPP otherwise.
            Me.TabSPR_VAL_OPR.SelectedTab = TabOSNOV
            If tbNumberSpravki.Enabled = True Then
                tbNumberSpravki.Focus()
            Else
                tbNPP.Focus()
            End If
        End If
    End Sub

    Private Sub cmbFIOUpolnomR2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomR2.SelectedIndexChanged
        Dim i As Integer = cmbFIOUpolnomR2.SelectedIndex
        If i >= 0 Then
            If Convert.IsDBNull(Me.DS_UpolnomRID.Tables(0).Rows(i).Item("DOL")) = True Then
                Me.tbDOLUpolnomR2.Text = ""
            Else
                Me.tbDOLUpolnomR2.Text = Me.DS_UpolnomRID.Tables(0).Rows(i).Item("DOL").ToString.Trim
            End If
        End If
    End Sub

    Private Sub tbU_ISB_ID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbU_ISB_ID.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Switches to the authorized-persons tab first, so that the Focus call is on a control
            ' that can be shown.
            Me.TabSPR_VAL_OPR.SelectedTab = TabUpolnom
            Me.tbDOLUpolnomB.Focus()
        End If
    End Sub

    Private Sub tbDOLUpolnomB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomB.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmbFIOUpolnomB.Focus()
        End If
    End Sub

    Private Sub tbDOLUpolnomR1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomR1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmbFIOUpolnomR1.Focus()
        End If
    End Sub

    Private Sub tbDOLUpolnomR2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomR2.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmbFIOUpolnomR2.Focus()
        End If
    End Sub

#Region "cmbPR_PRED_DOC"
    Private Sub cmbPR_PRED_DOC_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPR_PRED_DOC.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
#End Region


#Region "tbD_AVANS"
    Private Sub tbD_AVANS_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_AVANS.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If tbD_AVANS.Enabled = False Then
            tbD_AVANS.Text = ""
        End If
    End Sub

    Private Sub tbD_AVANS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_AVANS.LostFocus
        FormatInputDateDateTime(tbD_AVANS)
    End Sub

    Private Sub tbD_AVANS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_AVANS.TextChanged
        FiltrInputDate(tbD_AVANS)
    End Sub
#End Region

    ''' <summary>
    ''' The advance date and its label are shown only when three conditions hold: the operation code
    ''' passes IsOplataAdvance for the given date string, PS is filled, and VK.IsDirectionOUT
    ''' accepts the direction.
    ''' </summary>
    Private Sub SetEnabled_D_AVANS()
        If IsOplataAdvance(cmbKODOP.Text.Trim, "01.10.2012") AndAlso _
            cmbPS.Text.Trim.Length > 0 AndAlso _
            VK.IsDirectionOUT(cmbDIRECTION.Text.Trim) Then
            tbD_AVANS.Enabled = True
            lbD_AVANS.Visible = True
        Else
            tbD_AVANS.Enabled = False
            lbD_AVANS.Visible = False
        End If
        ' The text is cleared here as well, because setting Enabled to False on a box that is
        ' already disabled raises no EnabledChanged event. The guarded handler may also skip the
        ' clear.
        If tbD_AVANS.Enabled = False And tbD_AVANS.Text.Trim.Length > 0 Then
            tbD_AVANS.Text = ""
        End If
    End Sub

#Region "btnPRIZ_REASON_KOR_info"
    Private Sub btnPRIZ_REASON_KOR_info_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPRIZ_REASON_KOR_info.Click
        ' Shows an explanatory message about the correction reason and which rule points it helps
        ' check.
        BCCAS.Message.Information("Указание причины коррекировки позволяет выявлять нарушения валютного законодательства:" & vbNewLine & _
                                  "- 181-И пункт 2.20 при изменении кода ВО;" & vbNewLine & _
                                  "- 181-И пункт 2.24 при изменении ожидаемого срока;" & vbNewLine & _
                                  "- 181-И пункт 2.20 и пункт 2.24 при одновременном изменении кода ВО и ожидаемого срока.", _
                                  "Правило заполнения реквизита формы")
    End Sub

#End Region

    Private Sub cmbNumSchet_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNumSchet.SelectedValueChanged
        ' A Nothing SelectedValue is treated as -1, so both "no selection" and -1 mean no account.
        ' In that case the currency code is cleared and the bank-country fields are unlocked.
        If If(cmbNumSchet.SelectedValue, -1) = -1 Then
            tbKodValwSchet.Text = ""
            cmbKODS_IN_BANK.Enabled = True
            cmbNameCountry_IN_BANK.Enabled = True
        Else
            ' The currency code comes from the KODV column of the bound row, which requires the
            ' combo to be bound to DataRowView items.
            tbKodValwSchet.Text = DirectCast(cmbNumSchet.SelectedItem, System.Data.DataRowView)("KODV").ToString
            ' Choosing an account clears and locks the bank country, the other half of the
            ' account/country exclusion.
            cmbKODS_IN_BANK.SelectedIndex = -1
            cmbKODS_IN_BANK.Enabled = False
            cmbNameCountry_IN_BANK.Enabled = False
        End If
        ' Rechecked last, after the account and country fields have both been updated.
        tbD_SPR_DR_BANK.Enabled = D_SPR_DR_BANK_ENABLED()
    End Sub

#End Region


#Region "Controls"

#End Region

End Class

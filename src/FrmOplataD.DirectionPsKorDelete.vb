' Drives the field logic of the payment form: user edits to direction, operation code, passport
' and contract fields switch dependent controls on or off. Many fields share one pattern: their
' EnabledChanged handler clears the value when the field becomes disabled, unless
' EnabledChangedByForm returns true. So a Tuner routine that disables a field also wipes its data,
' and a cleared text box raises TextChanged again. Enter-key handlers move focus along the form or
' to another tab, and paired code/name combos keep their indexes in step. A shared routine deletes
' a payment through a stored procedure and reports its return code, and another loads the
' repatriation schedule grid.
Imports BCCAS.Data
Imports BCCAS.Security

Imports ClosedXML.Excel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmOplataD
    Inherits System.Windows.Forms.Form
#Disable Warning BC42105 ' Function doesn't return a value on all code paths


#Region "ОБРАБОТКА СОБЫТИЙ В ПОЛЯХ - В"

    ''' <summary>
    ''' Only the first character of the trimmed direction code matters here. For example, "2..."
    ''' keeps the account group enabled and unlocks the bank-card flag, while "9..." resets the
    ''' account combo to its first item and locks the group. The three Tuner calls run even when the
    ''' direction is empty.
    ''' </summary>
    Private Sub cmbDIRECTION_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbDIRECTION.SelectedIndexChanged
        If cmbDIRECTION.Text.Trim.Length > 0 Then
            ' All four tests are evaluated, because Or does not short-circuit; the Length check
            ' above keeps Substring in range.
            If cmbDIRECTION.Text.Trim.Substring(0, 1) = "9" Or cmbDIRECTION.Text.Trim.Substring(0, 1) = "0" Or cmbDIRECTION.Text.Trim.Substring(0, 1) = "7" Or cmbDIRECTION.Text.Trim.Substring(0, 1) = "8" Then
                cmbNumSchet.SelectedIndex = 0
                grbSchet.Enabled = False
            Else
                grbSchet.Enabled = True
            End If

            If cmbDIRECTION.Text.Trim.Substring(0, 1) = "2" Then
                chkPRIZ_BCARD.Enabled = True
            Else
                ' The box is unchecked before it is disabled, so a hidden bank-card flag is never
                ' left set.
                chkPRIZ_BCARD.Checked = False
                chkPRIZ_BCARD.Enabled = False
            End If

        End If

        Tuner_PRIZ_OUT()
        Tuner_D_AVANS()
        Tuner_CASH()
    End Sub

    ''' <summary>
    ''' Unlocks the first-payment reference, direction and operation-code fields only for a
    ''' whitelisted operation code; otherwise it clears and locks them. The whitelist depends on
    ''' cmbPRIZ_138. When cmbPRIZ_138 has no selection (-1), or has a selection above zero with an
    ''' empty code, neither block runs and the fields keep their current state.
    ''' </summary>
    Private Sub FIELDS_FIRST_ENABLED()
        Dim arr_KODOP As String() =
            {
            "10800",
            "11900",
            "12800",
            "12900",
            "13800",
            "13900",
            "20800",
            "21900",
            "22800",
            "23900",
            "30800",
            "30900",
            "35030",
            "35040",
            "40900",
            "41800",
            "42900",
            "42950",
            "43800",
            "43850",
            "50800",
            "50900",
            "51800",
            "52900",
            "55800",
            "55900",
            "56800",
            "56900",
            "57800",
            "57900",
            "58800",
            "58900",
            "70800",
            "70900",
            "99010",
            "99020"
            }

        Dim word_KODOP As String = ""
        Dim IsKnown As Boolean = False

        ' Example: with cmbPRIZ_138 at index 2, code "42950" finds a match and enables the fields,
        ' while "42951" runs the else branch and clears them.
        If (cmbPRIZ_138.SelectedIndex > 0) And (cmbKODOP.Text.Trim.Length > 0) Then
            For Each word_KODOP In arr_KODOP
                If cmbKODOP.Text.Trim = word_KODOP Then
                    IsKnown = True
                    Exit For
                End If
            Next word_KODOP

            If IsKnown Then
                tbD_REFER_FIRST.Enabled = True
                cmbVID_DIRECTION_FIRST.Enabled = True
                cmbKODOP_FIRST.Enabled = True
            Else
                tbD_REFER_FIRST.Text = ""
                tbD_REFER_FIRST.Enabled = False
                cmbVID_DIRECTION_FIRST.Enabled = False
                cmbVID_DIRECTION_FIRST.SelectedIndex = -1
                cmbKODOP_FIRST.Enabled = False
                cmbKODOP_FIRST.SelectedIndex = -1
            End If
        End If

        ' Index 0 uses its own three-code list instead of arr_KODOP; "99010" appears in both
        ' lists.
        If cmbPRIZ_138.SelectedIndex = 0 Then
            If cmbKODOP.Text.Trim = "35010" Or cmbKODOP.Text.Trim = "70020" Or cmbKODOP.Text.Trim = "99010" Then
                tbD_REFER_FIRST.Enabled = True
                cmbVID_DIRECTION_FIRST.Enabled = True
                cmbKODOP_FIRST.Enabled = True
            Else
                tbD_REFER_FIRST.Text = ""
                tbD_REFER_FIRST.Enabled = False
                cmbVID_DIRECTION_FIRST.Enabled = False
                cmbVID_DIRECTION_FIRST.SelectedIndex = -1
                cmbKODOP_FIRST.Enabled = False
                cmbKODOP_FIRST.SelectedIndex = -1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enables the fix flag only when cmbPRIZ_138 is past index 0 and the passport text is
    ''' non-empty and accepted by IsNumberPSKontract. Disabling it also unchecks it through
    ''' chkPRIZ_FIX_EnabledChanged.
    ''' </summary>
    Private Sub Tuner_PRIZ_FIX()
        ' The single-line If with ':' puts both the disable and the Exit Sub inside the condition.
        If cmbPRIZ_138.SelectedIndex = 0 Then chkPRIZ_FIX.Enabled = False : Exit Sub

        If cmbPS.Text.Trim.Length > 0 Then
            If IsNumberPSKontract(cmbPS.Text.Trim) Then
                chkPRIZ_FIX.Enabled = True
            Else
                chkPRIZ_FIX.Enabled = False
            End If

        Else
            chkPRIZ_FIX.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Wipes the date when the field is locked, unless EnabledChangedByForm returns true. The wipe
    ''' re-enters tbD_KONTR_OTHER_TextChanged and therefore Tuner_SELECT_PS_and_DOGOVOR.
    ''' </summary>
    Private Sub tbD_KONTR_OTHER_EnabledChanged(sender As Object, e As EventArgs) Handles tbD_KONTR_OTHER.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If tbD_KONTR_OTHER.Enabled = False Then tbD_KONTR_OTHER.Text = ""
    End Sub

    ''' <summary>
    ''' Enter jumps to the additional-info tab and focuses the first enabled field, in the order
    ''' tbD_AVANS, tbD_OZHID, then tbN_PS_OLD. e.Handled is not set here.
    ''' </summary>
    Private Sub tbD_KONTR_OTHER_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_KONTR_OTHER.KeyDown
        If e.KeyCode = Keys.Enter Then
            tabOPLATA_D.SelectedTab = tabDOP_INFO
            If tbD_AVANS.Enabled Then : tbD_AVANS.Focus()
            ElseIf tbD_OZHID.Enabled Then : tbD_OZHID.Focus()
            Else : tbN_PS_OLD.Focus()
            End If
        End If
    End Sub

    Private Sub tbD_KONTR_OTHER_LostFocus(sender As Object, e As EventArgs) Handles tbD_KONTR_OTHER.LostFocus
        ' The True argument is passed through to FormatInputDate unchanged; the same call is used
        ' for tbD_ACCEPT.
        FormatInputDate(tbD_KONTR_OTHER, True)
    End Sub

    Private Sub tbD_KONTR_OTHER_TextChanged(sender As Object, e As EventArgs) Handles tbD_KONTR_OTHER.TextChanged
        FiltrInputDate(tbD_KONTR_OTHER)

        ' Any edit to the other-contract date can change which reference source stays available.
        Tuner_SELECT_PS_and_DOGOVOR()
    End Sub

    Private Sub tbN_KONTR_OTHER_EnabledChanged(sender As Object, e As EventArgs) Handles tbN_KONTR_OTHER.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If tbN_KONTR_OTHER.Enabled = False Then tbN_KONTR_OTHER.Text = ""
    End Sub

    Private Sub tbN_KONTR_OTHER_KeyDown(sender As Object, e As KeyEventArgs) Handles tbN_KONTR_OTHER.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' The arguments are forward, tab stops only, nested controls included, and wrap around
            ' at the end.
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chkPRIZ_FIX_EnabledChanged(sender As Object, e As EventArgs) Handles chkPRIZ_FIX.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chkPRIZ_FIX.Enabled = False Then chkPRIZ_FIX.Checked = False
    End Sub

    Private Sub chkPRIZ_FIX_KeyDown(sender As Object, e As KeyEventArgs) Handles chkPRIZ_FIX.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub


    Private Sub btnFindPS_Click(sender As System.Object, e As System.EventArgs) Handles btnFindPS.Click
        FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

    Private Sub BtnClrPS_Click(sender As System.Object, e As System.EventArgs) Handles BtnClrPS.Click
        cmbPS.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Makes passport, contract number and other-contract fields mutually exclusive, with priority
    ''' in that order. The first non-empty source locks the others; only when all are empty is
    ''' everything unlocked. Locked other-contract fields are cleared by their EnabledChanged
    ''' handlers, which raises TextChanged and calls this method again. The second call then takes
    ''' the same branch.
    ''' </summary>
    Private Sub Tuner_SELECT_PS_and_DOGOVOR()
        If cmbPS.Text.Trim.Length > 0 Then
            ' The passport branch leaves cmbPS and its buttons enabled, so the user can still
            ' change or clear the passport.
            btnFindDogovor.Enabled = False
            BtnClrDogovor.Enabled = False

            tbN_KONTR_OTHER.Enabled = False
            tbD_KONTR_OTHER.Enabled = False

        ElseIf tbN_KONTR.Text.Trim.Length > 0 Then
            cmbPS.Enabled = False
            BtnClrPS.Enabled = False
            btnFindPS.Enabled = False

            tbN_KONTR_OTHER.Enabled = False
            tbD_KONTR_OTHER.Enabled = False

        ElseIf tbN_KONTR_OTHER.Text.Trim.Length > 0 Or tbD_KONTR_OTHER.Text.Trim.Length > 0 Then
            cmbPS.Enabled = False
            BtnClrPS.Enabled = False
            btnFindPS.Enabled = False

            btnFindDogovor.Enabled = False
            BtnClrDogovor.Enabled = False

        Else
            btnFindDogovor.Enabled = True
            BtnClrDogovor.Enabled = True

            tbN_KONTR_OTHER.Enabled = True
            tbD_KONTR_OTHER.Enabled = True

            cmbPS.Enabled = True
            BtnClrPS.Enabled = True
            btnFindPS.Enabled = True

        End If
    End Sub

    Private Sub btnFindDogovor_EnabledChanged(sender As Object, e As EventArgs) Handles btnFindDogovor.EnabledChanged
        ' Keeps btnFindDog in the same enabled state as btnFindDogovor, so both are switched by
        ' Tuner_SELECT_PS_and_DOGOVOR.
        btnFindDog.Enabled = btnFindDogovor.Enabled
    End Sub

    Private Sub tbN_KONTR_OTHER_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbN_KONTR_OTHER.TextChanged
        Tuner_SELECT_PS_and_DOGOVOR()
    End Sub

    Private Sub tbN_KONTR_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbN_KONTR.TextChanged
        Tuner_SELECT_PS_and_DOGOVOR()
    End Sub

    Private Sub tbFIO_OPER_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbFIO_OPER.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbU_ISB_ID.Focus()
        End If
    End Sub

    Private Sub tbD_ACCEPT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ACCEPT.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_ACCEPT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT.LostFocus
        FormatInputDate(tbD_ACCEPT, True)
    End Sub

    Private Sub tbD_ACCEPT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT.TextChanged
        FiltrInputDate(tbD_ACCEPT)
    End Sub

    Private Sub chkPRIZ_BCARD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPRIZ_BCARD.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the bank-card flag moves to the partner tab instead of the next control in
            ' tab order.
            tabOPLATA_D.SelectedTab = tabIN_PART
            Me.cmbListInPartner.Focus()
        End If
    End Sub

    Private Sub tbPRIM_INN_DOLG_EnabledChanged(sender As Object, e As EventArgs) Handles tbPRIM_INN_DOLG.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If tbPRIM_INN_DOLG.Enabled = False Then tbPRIM_INN_DOLG.Text = ""
    End Sub

    Private Sub tbPRIM_INN_DOLG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM_INN_DOLG.KeyDown
        If e.KeyCode = Keys.Enter Then
            tabOPLATA_D.SelectedTab = tabDOP_INFO
            If tbD_AVANS.Enabled Then : tbD_AVANS.Focus()
            ElseIf tbD_OZHID.Enabled Then : tbD_OZHID.Focus()
            Else : tbN_PS_OLD.Focus()
            End If
        End If
    End Sub

    Private Sub tbPRIM_INN_DOLG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPRIM_INN_DOLG.TextChanged
        FiltrInputNumber(tbPRIM_INN_DOLG)
    End Sub

    Private Sub cmbPRIM_KODS_DOLG_EnabledChanged(sender As Object, e As EventArgs) Handles cmbPRIM_KODS_DOLG.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If cmbPRIM_KODS_DOLG.Enabled = False Then cmbPRIM_KODS_DOLG.SelectedIndex = -1
    End Sub

    Private Sub cmbPRIM_KODS_DOLG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPRIM_KODS_DOLG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbPRIM_NAMES_DOLG.Focus()
        End If
    End Sub

    Private Sub cmbPRIM_KODS_DOLG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPRIM_KODS_DOLG.KeyPress
        ' Swallows the carriage-return character so only the KeyDown navigation reacts to Enter.
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The code and name combos share item order, so copying the index keeps them aligned. The
    ''' mirror handler does not loop, because setting an unchanged SelectedIndex raises no further
    ''' event.
    ''' </summary>
    Private Sub cmbPRIM_KODS_DOLG_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPRIM_KODS_DOLG.SelectedIndexChanged
        cmbPRIM_NAMES_DOLG.SelectedIndex = cmbPRIM_KODS_DOLG.SelectedIndex
    End Sub

    ''' <summary>
    ''' Typed text is resolved by exact match. A miss leaves SelectedIndex at -1, reports that the
    ''' code is absent from the reference list, returns focus and clears the name combo. Empty text
    ''' clears both combos.
    ''' </summary>
    Private Sub cmbPRIM_KODS_DOLG_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPRIM_KODS_DOLG.Validated
        If cmbPRIM_KODS_DOLG.Text.Trim.Length > 0 Then
            cmbPRIM_KODS_DOLG.SelectedIndex = cmbPRIM_KODS_DOLG.FindStringExact(cmbPRIM_KODS_DOLG.Text.Trim)

            If cmbPRIM_KODS_DOLG.SelectedIndex < 0 Then
                ' The tab is switched first so the combo is visible when it takes focus.
                tabOPLATA_D.SelectedTab = tabUSLUGI
                MsgError("Код страны отсутствует в справочнике.", "Сообщение")
                cmbPRIM_KODS_DOLG.Focus()
                cmbPRIM_NAMES_DOLG.SelectedIndex = -1
            End If

        Else
            cmbPRIM_KODS_DOLG.SelectedIndex = -1
            cmbPRIM_NAMES_DOLG.SelectedIndex = -1

        End If
    End Sub

    ''' <summary>
    ''' Skips the debtor INN when it is locked and then goes to the first enabled date on the
    ''' additional-info tab, with tbN_PS_OLD as the fallback.
    ''' </summary>
    Private Sub cmbPRIM_NAMES_DOLG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPRIM_NAMES_DOLG.KeyDown
        If e.KeyCode = Keys.Enter Then

            If tbPRIM_INN_DOLG.Enabled Then
                tbPRIM_INN_DOLG.Focus()
            ElseIf tbD_AVANS.Enabled Then
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                tbD_AVANS.Focus()
            ElseIf tbD_OZHID.Enabled Then
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                tbD_OZHID.Focus()
            Else
                tabOPLATA_D.SelectedTab = tabDOP_INFO
                tbN_PS_OLD.Focus()
            End If

        End If
    End Sub

    Private Sub cmbPRIM_NAMES_DOLG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPRIM_NAMES_DOLG.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub cmbPRIM_NAMES_DOLG_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPRIM_NAMES_DOLG.SelectedIndexChanged
        cmbPRIM_KODS_DOLG.SelectedIndex = cmbPRIM_NAMES_DOLG.SelectedIndex
    End Sub


    ''' <summary>
    ''' True when the trimmed service-type text starts with "УР" or "УН"; the _R and _N variants
    ''' below each test one prefix. The result is assigned to the function name rather than
    ''' returned.
    ''' </summary>
    Private Function IsVID_USLUG_USTUPKA() As Boolean
        If cmbVID_USLUG.Text.Trim.Length > 0 Then
            If cmbVID_USLUG.Text.Trim.Substring(0, 2) = "УР" Or cmbVID_USLUG.Text.Trim.Substring(0, 2) = "УН" Then
                IsVID_USLUG_USTUPKA = True
            Else
                IsVID_USLUG_USTUPKA = False
            End If
        Else
            IsVID_USLUG_USTUPKA = False
        End If
    End Function

    Private Function IsVID_USLUG_USTUPKA_R() As Boolean

        If cmbVID_USLUG.Text.Trim.Length > 0 Then
            If cmbVID_USLUG.Text.Trim.Substring(0, 2) = "УР" Then
                IsVID_USLUG_USTUPKA_R = True
            Else
                IsVID_USLUG_USTUPKA_R = False
            End If
        Else
            IsVID_USLUG_USTUPKA_R = False
        End If

    End Function

    Private Function IsVID_USLUG_USTUPKA_N() As Boolean
        If cmbVID_USLUG.Text.Trim.Length > 0 Then
            If cmbVID_USLUG.Text.Trim.Substring(0, 2) = "УН" Then
                IsVID_USLUG_USTUPKA_N = True
            Else
                IsVID_USLUG_USTUPKA_N = False
            End If
        Else
            IsVID_USLUG_USTUPKA_N = False
        End If
    End Function

    Private Sub tbN_KOR_EnabledChanged(sender As Object, e As EventArgs) Handles tbN_KOR.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If tbN_KOR.Enabled = False Then tbN_KOR.Text = ""
    End Sub

    Private Sub tbN_KOR_KeyDown(sender As Object, e As KeyEventArgs) Handles tbN_KOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbN_KOR_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbN_KOR.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub tbN_KOR_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbN_KOR.TextChanged
        FiltrInputNumber(tbN_KOR)
    End Sub

    Private Sub tbD_AVANS_EnabledChanged(sender As Object, e As EventArgs) Handles tbD_AVANS.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If tbD_AVANS.Enabled = False Then tbD_AVANS.Text = ""
    End Sub

    Private Sub tbD_AVANS_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_AVANS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other date fields, this one is formatted with FormatInputDateDateTime.
    ''' </summary>
    Private Sub tbD_AVANS_LostFocus(sender As Object, e As EventArgs) Handles tbD_AVANS.LostFocus
        FormatInputDateDateTime(tbD_AVANS)
    End Sub

    Private Sub tbD_AVANS_TextChanged(sender As Object, e As EventArgs) Handles tbD_AVANS.TextChanged
        FiltrInputDate(tbD_AVANS)
    End Sub


    ''' <summary>
    ''' Declared without a return type, so it returns Object holding a Boolean. True needs all four
    ''' conditions. For example, cmbPRIZ_138 at index 1, no account number, chkPRIZ_OUT unchecked
    ''' and direction "2..." give True, while direction "0..." gives False.
    ''' </summary>
    Private Function D_SPR_DR_BANK_ENABLED()
        Dim DR_TYPE As String

        ' An empty direction gives DR_TYPE "", which passes the "<> 0" test.
        DR_TYPE = If(cmbDIRECTION.Text <> "", cmbDIRECTION.Text(0), "")

        If cmbPRIZ_138.SelectedIndex = 1 And cmbNumSchet.Text.Trim.Length = 0 And chkPRIZ_OUT.Checked = False And DR_TYPE <> "0" Then
            D_SPR_DR_BANK_ENABLED = True
        Else
            D_SPR_DR_BANK_ENABLED = False
        End If
    End Function

    Private Sub cmbVID_DIRECTION_FIRST_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbVID_DIRECTION_FIRST.SelectedIndexChanged
        If cmbVID_DIRECTION_FIRST.SelectedIndex > 0 Then
            ' Item 0 of the combo has no table row, so combo index n maps to row n-1; selecting
            ' index 3 shows NAME_DIRECTION from row 2.
            TTKod402.SetToolTip(cmbVID_DIRECTION_FIRST, DS_VID_DIRECTION.Tables(0).Rows(cmbVID_DIRECTION_FIRST.SelectedIndex - 1).Item("NAME_DIRECTION").ToString)
        Else
            TTKod402.SetToolTip(cmbVID_DIRECTION_FIRST, "")
        End If
    End Sub

    Private Sub cmbKODOP_FIRST_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbKODOP_FIRST.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbKODOP_FIRST_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbKODOP_FIRST.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Refreshes the operation name display from whatever text is left when focus goes, including
    ''' free-typed text.
    ''' </summary>
    Private Sub cmbKODOP_FIRST_LostFocus(sender As Object, e As EventArgs) Handles cmbKODOP_FIRST.LostFocus
        If cmbKODOP_FIRST.Text.Trim.Length > 0 Then
            tbKODOP_FIRST.Text = KodopName(cmbKODOP_FIRST.Text.Trim())
        Else
            tbKODOP_FIRST.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The tooltip is set only for an exact list match. Toggling Active off and on makes the new
    ''' text take effect. The name box is refreshed on every selection change.
    ''' </summary>
    Private Sub cmbKODOP_FIRST_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbKODOP_FIRST.SelectedIndexChanged
        If cmbKODOP_FIRST.FindStringExact(cmbKODOP_FIRST.Text.Trim) >= 0 Then
            ToolTipKODOP.Active = False
            ToolTipKODOP.SetToolTip(cmbKODOP_FIRST, KodopName(cmbKODOP_FIRST.Text.Trim))
            ToolTipKODOP.Active = True
        End If

        tbKODOP_FIRST.Text = KodopName(cmbKODOP_FIRST.Text.Trim)
    End Sub

    Private Sub cmbKODOP_FIRST_TextChanged(sender As Object, e As EventArgs) Handles cmbKODOP_FIRST.TextChanged
        ' Blanks the tooltip while the user types, so the name of a previous code is not shown.
        ToolTipKODOP.SetToolTip(cmbKODOP_FIRST, "")
    End Sub

    ''' <summary>
    ''' Same exact-match check as the debtor code combo. On a miss, the message is shown before the
    ''' tab switch and the focus return, and empty text is left untouched.
    ''' </summary>
    Private Sub cmbKODOP_FIRST_Validated(sender As Object, e As EventArgs) Handles cmbKODOP_FIRST.Validated
        If cmbKODOP_FIRST.Text.Trim.Length > 0 Then
            cmbKODOP_FIRST.SelectedIndex = cmbKODOP_FIRST.FindStringExact(cmbKODOP_FIRST.Text.Trim)

            If cmbKODOP_FIRST.SelectedIndex < 0 Then
                MsgError("Код вида валютной операции первоначального платежа отсутствует в справочнике.", "Сообщение")
                tabOPLATA_D.SelectedTab = tabUSLUGI
                cmbKODOP_FIRST.Focus()
            End If
        End If
    End Sub

    Private Sub chkPR_NO_DOCUMENTS_EnabledChanged(sender As Object, e As EventArgs) Handles chkPR_NO_DOCUMENTS.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chkPR_NO_DOCUMENTS.Enabled = False Then chkPR_NO_DOCUMENTS.Checked = False
    End Sub

    Private Sub chkPR_NO_DOCUMENTS_KeyDown(sender As Object, e As KeyEventArgs) Handles chkPR_NO_DOCUMENTS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

#End Region ' "ОБРАБОТКА СОБЫТИЙ В ПОЛЯХ - В"

#Region "Ф У Н К Ц И И  -  П Р О Ц Е Д У Р Ы"


    ''' <summary>
    ''' Shared, so it can run without a form instance; the bank ID and user UID come from
    ''' BCCAS.Current. isMessageOK suppresses only the success notice, never the error messages.
    ''' </summary>
    Public Shared Sub OPLATA_DELETE(RESIDENT_ID As Integer, OPL_ID As Integer, Optional isMessageOK As Boolean = True)

        Dim cmd As SqlClient.SqlCommand
        Dim ei As BCCAS.Security.ExecuteInfo

        cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.OPLATA_DELETE", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", RESIDENT_ID)
            .AddWithValue("@OPL_ID", OPL_ID)
            .AddWithValue("@UID", BCCAS.Current.User.UID)
            .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
        End With

        ' A true Status marks an execution failure: the error is shown and @RC is not read.
        ei = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If ei.Status Then
            BCCAS.Message.Error("Ошибка удаления платежа.", ei.Error, "Удаление платежа")
            Exit Sub
        End If

        ' Each listed non-zero code shows its own message and exits. A code not listed here
        ' produces no message at all, and 0 is the only success value.
        Select Case cmd.Parameters("@RC").Value
            Case 10
                BCCAS.Message.Error("Ошибка удаления платежа.", "")
                Exit Sub

            Case 30
                BCCAS.Message.Error("Ошибка удаления ссылок в таблице нарушений при удалении платежа.", "")
                Exit Sub

            Case 50
                BCCAS.Message.Error("Ошибка удаления ссылок на графические документы при удалении платежа.", "")
                Exit Sub

            Case 51
                BCCAS.Message.Error("Ошибка удаления записей в Журнале формирования уведомлений о поступлении валюты РФ при удалении платежа.", "")
                Exit Sub

            Case 52
                BCCAS.Message.Error("Ошибка удаления записей в Журнале формирования уведомлений о поступлении иностранной валюты при удалении платежа.", "")
                Exit Sub

            Case 250
                BCCAS.Message.Error("Ошибка удаления ссылок в Журнале регистрации входящих и исходящих документов валютного контроля при удалении платежа.", "")
                Exit Sub

            Case 0
                If isMessageOK Then
                    BCCAS.Message.Information("Платёж удалён.", "")
                End If

        End Select

    End Sub

    Private Sub cmbPR_PRED_DOC_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbPR_PRED_DOC.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Loads the repatriation schedule for the current _resident_id and _opl_id. On failure the
    ''' message is shown and the grid keeps its previous data.
    ''' </summary>
    Private Sub FillGrafVozvr()
        Dim cmd As SqlClient.SqlCommand
        Dim eq As BCCAS.Security.ExecuteQueryInfo

        cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.OPLATA_GRAF_VOZVR_SELECT", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@OPL_ID", _opl_id)
        End With

        eq = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If eq.Status Then
            BCCAS.Message.Error("Произошла ошибка при считывании информации графика репатриации.", eq.Error, Text)
        Else
            gridGrafVozvr.UpdateDataSource(eq.DT)
        End If
    End Sub

    ''' <summary>
    ''' Both resident attributes are read on every call, before any condition is checked. Example:
    ''' direction "2...", empty passport, PR_REZ "R", TYPE "F" and code "40900" give True; the same
    ''' inputs with code "41800" give False.
    ''' </summary>
    Private Function IsEnabledGrafVozvr() As Boolean
        Dim resPR_REZ As String = VK.Read_RESIDENTS_REKV_by_ID(_resident_id, "PR_REZ").ToString()
        Dim resTYPE As String = VK.Read_RESIDENTS_REKV_by_ID(_resident_id, "TYPE").ToString()

        ' The Length > 2 check keeps Substring(0, 2) in range and requires at least three
        ' characters, so a bare "40" does not qualify.
        Return ((
            (cmbDIRECTION.Text.Trim.Length > 0 AndAlso (
            cmbDIRECTION.Text.Trim.Substring(0, 1) = "0" Or
            cmbDIRECTION.Text.Trim.Substring(0, 1) = "2" Or
            cmbDIRECTION.Text.Trim.Substring(0, 1) = "9"
            ))) AndAlso
            cmbPS.Text.Trim.Length = 0 AndAlso
            resPR_REZ = "R" AndAlso
            resTYPE = "F" AndAlso
            cmbKODOP.Text.Trim.Length > 2 AndAlso
            cmbKODOP.Text.Trim.Substring(0, 2) = "40"
            )

    End Function

#End Region ' "Ф У Н К Ц И И  -  П Р О Ц Е Д У Р Ы"


#Region "ОБЪЯВЛЕНИЕ ПЕРЕМЕННЫХ"

#End Region ' "ОБЪЯВЛЕНИЕ ПЕРЕМЕННЫХ"


#Region "ОБЪЯВЛЕНИЕ ПОЛЕЙ ФОРМЫ"

#End Region ' "ОБЪЯВЛЕНИЕ ПОЛЕЙ ФОРМЫ"

End Class

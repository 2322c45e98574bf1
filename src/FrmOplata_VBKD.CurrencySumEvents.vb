' Handles the input events of the payment form for operation codes, currencies, sums, dates,
' countries and related fields, keeping paired code and name combo boxes in step and enabling
' dependent fields from the values entered. Each code combo box and its name partner copy
' SelectedIndex to each other. The Validated handlers snap typed text to an exact list item, or
' report an error and return focus. The 20th character of tbN_PS, together with the cmbPRIZ_138
' selection, decides which operation codes Read_VIDOP_DS_2 loads and which bank-country, type and
' account controls are enabled. KodopName supplies the text placed in tbKODOP, and Enter moves
' focus from cmbVALP to tbSUMP to cmbVALK (when enabled) to tbSUMK.
Partial Public Class FrmOplata_VBKD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the NAMEOP text of the first DS_KODOP_ALL row whose KOD equals Kodop and whose
    ''' PRIZ_138 fits the current cmbPRIZ_138 selection, or an empty string when no row qualifies.
    ''' The loop runs over as many rows as cmbKODOP_ALL has items.
    ''' </summary>
    Private Function KodopName(ByVal Kodop As String) As String
        KodopName = ""
        For i As Integer = 0 To cmbKODOP_ALL.Items.Count - 1
            ' With any cmbPRIZ_138 entry past the first, only rows marked "1" or "2" qualify; with
            ' the first entry or no selection (-1), only rows marked "0" do. Example: Kodop
            ' "35010" at index 1 matches a row with KOD "35010" and PRIZ_138 "2", but not one with
            ' PRIZ_138 "0".
            If cmbPRIZ_138.SelectedIndex > 0 Then
                If (DS_KODOP_ALL.Tables(0).Rows(i)("PRIZ_138").ToString.Trim = "1" Or DS_KODOP_ALL.Tables(0).Rows(i)("PRIZ_138").ToString.Trim = "2") And _
                    DS_KODOP_ALL.Tables(0).Rows(i)("KOD").ToString.Trim = Kodop Then
                    KodopName = DS_KODOP_ALL.Tables(0).Rows(i)("NAMEOP").ToString.Trim
                    ' Stops at the first match, so when several rows qualify the earliest row's
                    ' name is returned.
                    Exit For
                End If
            Else
                If DS_KODOP_ALL.Tables(0).Rows(i)("PRIZ_138").ToString.Trim = "0" And _
                    DS_KODOP_ALL.Tables(0).Rows(i)("KOD").ToString.Trim = Kodop Then
                    KodopName = DS_KODOP_ALL.Tables(0).Rows(i)("NAMEOP").ToString.Trim
                    Exit For
                End If
            End If
        Next
    End Function

    Private Sub cmbKODOP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODOP.SelectedIndexChanged
        ' The tooltip is refreshed only when the trimmed text equals an item exactly; otherwise it
        ' keeps the blank value that cmbKODOP_TextChanged set.
        If cmbKODOP.FindStringExact(cmbKODOP.Text.Trim) >= 0 Then
            ToolTipKODOP.Active = False
            ToolTipKODOP.SetToolTip(cmbKODOP, KodopName(cmbKODOP.Text.Trim))
            ToolTipKODOP.Active = True
        End If

        'TYPE
        If (cmbKODOP.Text.Trim = "35010" Or cmbKODOP.Text.Trim = "35020") And Len(tbN_PS.Text.Trim) > 0 Then
            ' cmbTYPE is usable only for codes 35010 and 35020 and only once tbN_PS has text; in
            ' every other case its selection is cleared before it is disabled, so no stale type
            ' remains.
            cmbTYPE.Enabled = True
        Else
            cmbTYPE.SelectedIndex = -1
            cmbTYPE.Enabled = False
        End If

        'TYPE_99010
        If cmbKODOP.Text.Trim = "99010" And Len(tbN_PS.Text.Trim) > 0 And (Mid(tbN_PS.Text, 20, 1) = "5" Or Mid(tbN_PS.Text, 20, 1) = "6") Then
            ' cmbTYPE_99010 also needs the 20th character of the untrimmed tbN_PS to be 5 or 6.
            ' Mid returns an empty string for shorter text, so a short number keeps it cleared and
            ' disabled.
            cmbTYPE_99010.Enabled = True
        Else
            cmbTYPE_99010.SelectedIndex = -1
            cmbTYPE_99010.Enabled = False
        End If

        '7.2 ofplatah-na-prikamandirovki'
        If cmbPRIZ_138.SelectedIndex > 0 AndAlso IsOplataAdvance(cmbKODOP.Text.Trim, "01.10.2012") AndAlso IsDirectionOUT(cmbDIRECTION.Text.Trim) Then
            ' tbD_AVANS opens only for a cmbPRIZ_138 entry past the first, a code accepted by
            ' IsOplataAdvance and a direction accepted by IsDirectionOUT; within that case
            ' lbD_AVANS shows only when the entry at index 2 is selected.
            tbD_AVANS.Enabled = True
            lbD_AVANS.Visible = (cmbPRIZ_138.SelectedIndex = 2)
        Else
            tbD_AVANS.Enabled = False
            lbD_AVANS.Visible = False
        End If

        ' tbKODOP is set even when the text is not an exact item, and then receives whatever
        ' KodopName finds, possibly an empty string.
        tbKODOP.Text = KodopName(cmbKODOP.Text.Trim)
    End Sub

    Private Sub cmbKODOP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODOP.TextChanged
        ' Any change of text clears the tooltip; only cmbKODOP_SelectedIndexChanged sets it again,
        ' and only for an exact item.
        ToolTipKODOP.SetToolTip(cmbKODOP, "")
    End Sub

#Region "cmbVALP"

    ''' <summary>
    ''' Enter jumps straight to tbSUMP rather than to the next tab stop.
    ''' </summary>
    Private Sub cmbVALP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVALP.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Return Then
            tbSUMP.Focus()
        End If
    End Sub

    Private Sub cmbVALP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALP.KeyPress
        ' Marking the carriage return as handled keeps the Enter character from being processed by
        ' the combo box after KeyDown has already moved focus.
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbVALP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALP.SelectedIndexChanged
        ' Mirrors the selection into the name list. cmbNameVALP_SelectedIndexChanged copies it
        ' back, and the exchange ends there because setting a ComboBox to the index it already has
        ' raises no further change event.
        cmbNameVALP.SelectedIndex = cmbVALP.SelectedIndex
    End Sub

    Private Sub cmbVALP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALP.Validated
        ' Len gives a nonzero count for non-blank text, which VB treats as True. The typed text is
        ' then snapped to its exact item, or to -1 when it is absent.
        If Len(cmbVALP.Text.Trim) Then
            cmbVALP.SelectedIndex = cmbVALP.FindStringExact(cmbVALP.Text.Trim)
            ' An unknown code keeps its text, shows the error and takes focus back, and the name
            ' list is cleared so that it shows no name for a code missing from the list.
            If cmbVALP.SelectedIndex < 0 Then
                MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
                cmbVALP.Focus()
                cmbNameVALP.SelectedIndex = -1
            End If
        Else
            ' Blank text just clears the name list.
            cmbNameVALP.SelectedIndex = -1
        End If
    End Sub

#End Region

#Region "cmbNameVALP "

    Private Sub cmbNameVALP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNameVALP.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Return Then
            tbSUMP.Focus()
        End If
    End Sub

    Private Sub cmbNameVALP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNameVALP.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbNameVALP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNameVALP.SelectedIndexChanged
        ' Reverse half of the pairing with cmbVALP; picking a name selects the code at the same
        ' index.
        cmbVALP.SelectedIndex = cmbNameVALP.SelectedIndex
    End Sub

#End Region

#Region "tbSUMP"

    Private Sub tbSUMP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMP.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Return Then
            ' Skips cmbVALK when it is disabled and goes straight to tbSUMK.
            If cmbVALK.Enabled Then cmbVALK.Focus() Else tbSUMK.Focus()
        End If
    End Sub

    Private Sub tbSUMP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP.LostFocus
        ' Formatting happens once, on leaving the field, after FiltrInputSum has filtered each
        ' text change.
        FormatInputSum(tbSUMP, 16)
    End Sub

    Private Sub tbSUMP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP.TextChanged
        FiltrInputSum(tbSUMP)
    End Sub

#End Region

#Region "cmbVALK"

    Private Sub cmbVALK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVALK.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Return Then
            tbSUMK.Focus()
        End If
    End Sub

    Private Sub cmbVALK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALK.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbVALK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK.LostFocus
        ' When both currency codes match after trimming, tbSUMK takes tbSUMP's text, so the two
        ' sums cannot differ for the same currency.
        If Trim(cmbVALP.Text) = Trim(cmbVALK.Text) Then
            tbSUMK.Text = tbSUMP.Text
        End If
    End Sub

    Private Sub cmbVALK_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK.SelectedIndexChanged
        ' Same two-way index pairing as cmbVALP and cmbNameVALP.
        cmbNameVALK.SelectedIndex = cmbVALK.SelectedIndex
    End Sub

    Private Sub cmbVALK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK.Validated
        If Len(cmbVALK.Text.Trim) Then
            cmbVALK.SelectedIndex = cmbVALK.FindStringExact(cmbVALK.Text.Trim)
            ' The message depends only on whether tbN_PS is blank; in both cases focus returns
            ' here and the name list is cleared.
            If cmbVALK.SelectedIndex < 0 Then
                If tbN_PS.Text.Trim.Length = 0 Then
                    MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
                Else
                    MsgError("Код валюты отсутствует в списке.", "Сообщение")
                End If
                cmbVALK.Focus()
                cmbNameVALK.SelectedIndex = -1
            End If
        Else
            cmbNameVALK.SelectedIndex = -1
        End If
    End Sub

#End Region

#Region "cmbNameVALK"

    Private Sub cmbNameVALK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNameVALK.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbNameVALK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNameVALK.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Return Then
            tbSUMK.Focus()
        End If
    End Sub

    Private Sub cmbNameVALK_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNameVALK.SelectedIndexChanged
        ' Reverse half of the pairing with cmbVALK.
        cmbVALK.SelectedIndex = cmbNameVALK.SelectedIndex
    End Sub

#End Region

#Region "tbSUMK"

    Private Sub tbSUMK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMK.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Return Then
            ' Moves forward in tab order to the next tab-stop control, descending into containers
            ' and wrapping past the last control.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbSUMK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.LostFocus
        FormatInputSum(tbSUMK, 16)

        ' The formatted value is replaced by tbSUMP's text when both currency codes match, so the
        ' copy from tbSUMP overrides anything typed here.
        If Trim(cmbVALP.Text) = Trim(cmbVALK.Text) Then
            tbSUMK.Text = tbSUMP.Text
        End If
    End Sub

    Private Sub tbSUMK_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.TextChanged
        FiltrInputSum(tbSUMK)
    End Sub

#End Region

#Region "tbD_OZHID"

    Private Sub tbD_OZHID_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OZHID.EnabledChanged
        ' When EnabledChangedByForm returns True the handler does nothing; otherwise disabling the
        ' field also empties it, so a disabled date carries no value.
        If EnabledChangedByForm() Then Exit Sub
        If tbD_OZHID.Enabled = False Then
            tbD_OZHID.Text = ""
        End If
    End Sub

    Private Sub tbD_OZHID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_OZHID.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_OZHID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OZHID.LostFocus
        ' The date is formatted on leaving, after FiltrInputDate has filtered each change.
        FormatInputDateDateTime(tbD_OZHID)
    End Sub

    Private Sub tbD_OZHID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OZHID.TextChanged
        FiltrInputDate(tbD_OZHID)
    End Sub

#End Region

#Region "Country"

    Private Sub cmbCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbCountry.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub CmbCountry_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCountry.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub CmbCountry_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCountry.SelectedIndexChanged
        ' Pairs the country code with its name list by index, as the currency pairs do.
        CmbNameCountry.SelectedIndex = cmbCountry.SelectedIndex
    End Sub

    Private Sub CmbCountry_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCountry.Validated
        ' Same snap-or-error check as cmbVALP, against the country list.
        If Len(cmbCountry.Text.Trim) Then
            cmbCountry.SelectedIndex = cmbCountry.FindStringExact(cmbCountry.Text.Trim)
            If cmbCountry.SelectedIndex < 0 Then
                MsgError("Код страны отсутствует в справочнике.", "Сообщение")
                cmbCountry.Focus()
                CmbNameCountry.SelectedIndex = -1
            End If
        Else
            CmbNameCountry.SelectedIndex = -1
        End If
    End Sub

    Private Sub CmbNameCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameCountry.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub CmbNameCountry_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbNameCountry.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub CmbNameCountry_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameCountry.SelectedIndexChanged
        cmbCountry.SelectedIndex = CmbNameCountry.SelectedIndex
    End Sub

#End Region

#Region "cmbKODS_IN_BANK"
    Private Sub cmbKODS_IN_BANK_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS_IN_BANK.EnabledChanged
        ' Along with clearing its own selection and text, disabling clears and disables the paired
        ' name list; all of this is skipped when EnabledChangedByForm returns True.
        If EnabledChangedByForm() Then Exit Sub
        If cmbKODS_IN_BANK.Enabled = False Then
            cmbKODS_IN_BANK.SelectedIndex = -1
            cmbKODS_IN_BANK.Text = ""
            cmbKodsInBank_CountryName.SelectedIndex = -1
            cmbKodsInBank_CountryName.Enabled = False
        End If
    End Sub

    Private Sub cmbKODS_IN_BANK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS_IN_BANK.Validated
        If Len(cmbKODS_IN_BANK.Text.Trim) Then
            ' Same snap-or-error check as cmbCountry, clearing the paired name list on failure.
            cmbKODS_IN_BANK.SelectedIndex = cmbKODS_IN_BANK.FindStringExact(cmbKODS_IN_BANK.Text.Trim)
            If cmbKODS_IN_BANK.SelectedIndex < 0 Then
                MsgError("Код страны отсутствует в справочнике.", "Сообщение")
                cmbKODS_IN_BANK.Focus()
                cmbKodsInBank_CountryName.SelectedIndex = -1
            End If
        Else
            cmbKodsInBank_CountryName.SelectedIndex = -1
        End If
    End Sub

    Private Sub cmbKODS_IN_BANK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODS_IN_BANK.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbKODS_IN_BANK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKODS_IN_BANK.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbKODS_IN_BANK_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS_IN_BANK.SelectedIndexChanged
        ' Keeps the country name list at the same index as the bank country code.
        cmbKodsInBank_CountryName.SelectedIndex = cmbKODS_IN_BANK.SelectedIndex
    End Sub

#End Region

#Region "cmbKodsInBank_CountryName"

    Private Sub cmbNameCountry_IN_BANK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKodsInBank_CountryName.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbNameCountry_IN_BANK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKodsInBank_CountryName.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbNameCountry_IN_BANK_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKodsInBank_CountryName.SelectedIndexChanged
        ' Reverse half of the pairing with cmbKODS_IN_BANK.
        cmbKODS_IN_BANK.SelectedIndex = cmbKodsInBank_CountryName.SelectedIndex
    End Sub

#End Region

    Private Sub chkKOR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkKOR.CheckedChanged
        ' With the first cmbPRIZ_138 entry selected, tbN_KOR stays disabled whatever chkKOR shows;
        ' any other index, including -1, lets it follow the check box.
        If cmbPRIZ_138.SelectedIndex = 0 Then
            tbN_KOR.Enabled = False
        Else
            tbN_KOR.Enabled = chkKOR.Checked
        End If
    End Sub

    Private Sub chkKOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkKOR.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

#Region "tbPRIM"

    Private Sub tbPRIM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbPRIM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbPRIM.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

#End Region

    Private Sub tbN_PS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_PS.TextChanged

        Dim h As String = ""
        ' DefProvDate turns the cmbPRIZ_138 index and the tbD_REFER text into the value passed to
        ' Read_VIDOP_DS_2 for loading operation codes.
        h = DefProvDate(cmbPRIZ_138.SelectedIndex, tbD_REFER.Text.Trim)
        ' Both the items and the data set are emptied before the reload, so codes from a previous
        ' number never survive a change of tbN_PS.
        cmbKODOP.Items.Clear()

        DS_KODOP.Clear()
        ' Substring(19, 1) needs at least 20 characters after trimming. Shorter text skips the
        ' load and leaves the list empty. Character 20 is the same one Mid(tbN_PS.Text, 20, 1)
        ' reads (1-based), e.g. "7" in "1234567890123456789701".
        If tbN_PS.Text.Trim.Length >= 20 AndAlso Read_VIDOP_DS_2(cmbKODOP, DS_KODOP, tbN_PS.Text.Trim.Substring(19, 1), h) = 0 Then
            ' When Read_VIDOP_DS_2 returns 0 the selection is reset to none.
            cmbKODOP.SelectedIndex = -1
        End If
        ' The tuning button is enabled on every change of tbN_PS, whether or not any codes were
        ' loaded.
        btnTuningKODOP.Enabled = True

        '7.1. рaздел V «Kоды видов оплат»
        '18.02.2013
        If cmbPRIZ_138.SelectedIndex = 0 Then
            ' Only with the first cmbPRIZ_138 entry selected are the foreign-account controls
            ' disabled and the bank-country pair set from tbN_PS; any other selection leaves all
            ' of them as they were.
            txtZarubezhSchet.Enabled = False
            tbZarubezhSchet_BankName.Enabled = False
            tbZarubezhSchet_SWIFT.Enabled = False
            cmbZARUBEZH_SCHET.Enabled = False
            btnZarubezhSchet_Find.Enabled = False
            btnZarubezhSchet_Add.Enabled = False

            ' A 20th character of 5 or 6 enables both bank-country controls; any other character,
            ' or text too short for Mid to reach it, clears and disables them, as
            ' cmbKODS_IN_BANK_EnabledChanged does.
            If Mid(tbN_PS.Text, 20, 1) = "5" Or Mid(tbN_PS.Text, 20, 1) = "6" Then
                cmbKODS_IN_BANK.Enabled = True
                cmbKodsInBank_CountryName.Enabled = True
            Else
                cmbKODS_IN_BANK.SelectedIndex = -1
                cmbKODS_IN_BANK.Text = ""
                cmbKODS_IN_BANK.Enabled = False
                cmbKodsInBank_CountryName.SelectedIndex = -1
                cmbKodsInBank_CountryName.Enabled = False
            End If
        End If

    End Sub

    Private Sub btnTuningKODOP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTuningKODOP.Click
        Dim s_KODOP As String
        Dim trace_local As New FrmTunerVIDOP

        ' Tuning runs only for a number of exactly 22 characters after trimming; any other length
        ' shows no dialog, though trace_local is still created and disposed.
        If tbN_PS.Text.Trim.Length = 22 Then
            s_KODOP = tbN_PS.Text.Trim.Substring(19, 1)
            ' Character 20 picks the Tag given to FrmTunerVIDOP: 1, 2, 3, 4 or 9 give
            ' KODOP_FOR_KONTRAKT, while 5, 6 and every other character give KODOP_FOR_KREDIT.
            Select Case s_KODOP
                Case "1", "2", "3", "4", "9"
                    trace_local.Tag = "KODOP_FOR_KONTRAKT"
                Case "5", "6"
                    trace_local.Tag = "KODOP_FOR_KREDIT"
                Case Else
                    trace_local.Tag = "KODOP_FOR_KREDIT"
            End Select
            trace_local.ShowDialog()

            Dim h As String = ""
            ' After the modal dialog closes, the code list is rebuilt the same way
            ' tbN_PS_TextChanged builds it, so cmbKODOP is reloaded without retyping the number.
            h = DefProvDate(cmbPRIZ_138.SelectedIndex, tbD_REFER.Text.Trim)

            cmbKODOP.Items.Clear()
            DS_KODOP.Clear()
            If Read_VIDOP_DS_2(cmbKODOP, DS_KODOP, tbN_PS.Text.Trim.Substring(19, 1), h) = 0 Then
                cmbKODOP.SelectedIndex = -1
            End If
        End If
        trace_local.Dispose()

    End Sub

    Private Sub btnSelectKODOP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectKODOP.Click

        'Выбор кода вида платежа или вида услуги 
        Dim DataStart As String = ""
        Dim trace_local As FrmVidopOrVid_Uslug
        ' The dialog receives the same DefProvDate value that is used to load cmbKODOP.
        DataStart = DefProvDate(cmbPRIZ_138.SelectedIndex, tbD_REFER.Text.Trim)
        trace_local = New FrmVidopOrVid_Uslug(DataStart, "")
        ' sKOD is cleared before the dialog so that a value left from an earlier call is not taken
        ' as a new choice; only a non-empty sKOD after the dialog closes changes cmbKODOP.
        sKOD = ""

        ' The current code text, if there is any, is handed to the dialog as sKODForFind.
        If cmbKODOP.Text.Trim.Length > 0 Then
            trace_local.sKODForFind = cmbKODOP.Text.Trim
        Else
            trace_local.sKODForFind = ""
        End If

        trace_local.Tag = "List_KODOP"
        trace_local.ShowDialog()
        trace_local.Dispose()

        If sKOD.Trim.Length > 0 Then
            ' Setting Text does not depend on the code being an item of the loaded list, so
            ' tbKODOP is filled here directly through KodopName.
            cmbKODOP.Text = sKOD
            tbKODOP.Text = KodopName(sKOD)
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' An OPL_ID of 0 routes to AddOPLATA_VBK; any other value routes to EditOPLATA_VBK.
        If OPL_ID = 0 Then
            Me.AddOPLATA_VBK()
        Else
            Me.EditOPLATA_VBK()
        End If
    End Sub

End Class

' Event handlers for a foreign-counterparty form: they filter and format input, move focus on
' Enter, show tooltips looked up by combo index in loaded datasets, switch three 321P-related
' group boxes on and off, and check for duplicate counterparties. Choosing a type in cmbTYPE
' copies its text into tbTypeInPartner and unchecks chkInclude321P; changes to either of these go
' through ChangeEnabledObject321P, which enables groups by type. CheckEnabledgbAdrPlaceLoc then
' decides the place-of-stay group from the document code. Each group's EnabledChanged handler
' clears that group's fields unless EnabledChangedByForm returns True.
Imports BCCAS.Security
Imports System.Data.SqlClient

Partial Public Class FrmIn_PartnerD
    Inherits System.Windows.Forms.Form
    'Иностранный контрагент

#Region "оформление"

    ''' <summary>
    ''' Reformats the typed date once focus leaves tbMC_02.
    ''' </summary>
    Private Sub tbMC_02_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMC_02.LostFocus
        Common.FormatInputDate(tbMC_02, True)
    End Sub

    ''' <summary>
    ''' Filters tbMC_03 on every keystroke, while the date fields below are filtered and reformatted
    ''' separately.
    ''' </summary>
    Private Sub tbMC_03_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMC_03.TextChanged
        Common.FiltrInputDate(tbMC_03)
    End Sub

    ''' <summary>
    ''' Enter acts like Tab here: Handled stops the key reaching the text box, and SelectNextControl
    ''' moves forward through tab-stop controls, including nested ones, and wraps at the end. The
    ''' other KeyDown handlers in this file repeat this pattern.
    ''' </summary>
    Private Sub TxtRegion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRegion.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtPunkt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPunkt.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtStreet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtStreet.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtHouse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtHouse.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub


    Private Sub TxtKorpus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtKorpus.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtOffice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtOffice.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The handler name says OGRN, but the control it handles is TxtOGRNIP.
    ''' </summary>
    Private Sub TxtOGRN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtOGRNIP.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbKIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbKIO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbKIO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbKIO.TextChanged
        Common.FiltrInputNumber(tbKIO)
    End Sub

    Private Sub cmbOKATO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbOKATO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The tooltip is read from the row of DS_OKATO's first table at the same position as the
    ''' selected item, so the combo items must stay in the same order as those rows; for example,
    ''' SelectedIndex 3 shows row 3's NAMES.
    ''' </summary>
    Private Sub cmbOKATO_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOKATO.SelectedIndexChanged
        If cmbOKATO.SelectedIndex >= 0 Then
            TTKodCertif.SetToolTip(cmbOKATO, DS_OKATO.Tables(0).Rows(cmbOKATO.SelectedIndex)("NAMES").ToString)
        Else
            TTKodCertif.SetToolTip(cmbOKATO, "")
        End If
    End Sub

    ''' <summary>
    ''' Lets typed text show a tooltip before anything is selected: the trimmed text must equal an
    ''' item exactly, and that item's position then picks the DS_OKATO row.
    ''' </summary>
    Private Sub cmbOKATO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOKATO.TextChanged
        Dim StrTmp As String = cmbOKATO.Text.Trim
        If cmbOKATO.Items.IndexOf(StrTmp) >= 0 Then
            TTKodCertif.SetToolTip(cmbOKATO, DS_OKATO.Tables(0).Rows(cmbOKATO.Items.IndexOf(StrTmp))("NAMES").ToString)
        Else
            TTKodCertif.SetToolTip(cmbOKATO, "")
        End If
    End Sub

    ''' <summary>
    ''' FindString matches by prefix, so typing "45" selects the first code that starts with "45".
    ''' If nothing matches, SelectedIndex stays -1, an error is shown and focus returns, but the
    ''' typed text is left in place. Empty text is not checked.
    ''' </summary>
    Private Sub cmbOKATO_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOKATO.Validated
        If cmbOKATO.Text.Trim.Length > 0 Then
            cmbOKATO.SelectedIndex = cmbOKATO.FindString(cmbOKATO.Text.Trim)
            If cmbOKATO.SelectedIndex < 0 Then
                Common.MsgError("Код ОКАТО отсутствует в справочнике.", "Сообщение")
                cmbOKATO.Focus()
            End If
        End If
    End Sub

    Private Sub TxtOKPO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOKPO.TextChanged
        Common.FiltrInputNumber(TxtOKPO)
    End Sub

    Private Sub TxtOKPO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtOKPO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The handler names say DGREG, but the control they handle is TxtDGR.
    ''' </summary>
    Private Sub TxtDGREG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDGR.TextChanged
        Common.FiltrInputDate(TxtDGR)
    End Sub

    Private Sub TxtDGREG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDGR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtDGREG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDGR.LostFocus
        Common.FormatInputDate(TxtDGR, True)
    End Sub

    ''' <summary>
    ''' Unchecking forces the user to re-confirm 321P inclusion after a type change. The new text
    ''' reaches tbTypeInPartner_TextChanged first, and then the uncheck, if it changes anything,
    ''' disables all three groups through chkInclude321P_CheckedChanged.
    ''' </summary>
    Private Sub cmbTYPE_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTYPE.SelectedIndexChanged
        tbTypeInPartner.Text = cmbTYPE.Text.Trim
        chkInclude321P.Checked = False
    End Sub

#End Region

#Region "Адрес"

    Private Sub cmbTYPE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTYPE.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Inclusion is accepted only when a type is set and it is not "Банк" (compared
    ''' case-insensitively). In every other case the groups are disabled. If the box was being
    ''' checked, it is unchecked again, which re-enters this handler through the Else path with
    ''' Checked False, so the message appears once.
    ''' </summary>
    Private Sub chkInclude321P_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkInclude321P.CheckedChanged
        'КонтрагентНе является Банком
        If chkInclude321P.Checked = True And tbTypeInPartner.Text.Trim.Length > 0 And tbTypeInPartner.Text.Trim.ToUpper <> "Банк".ToUpper Then
            'Общие
            ChangeEnabledObject321P(tbTypeInPartner.Text.Trim.ToUpper)
        Else
            gbAdrLoc.Enabled = False
            grbCertif321P.Enabled = False
            gbAdrPlaceLoc.Enabled = False
            If chkInclude321P.Checked Then
                chkInclude321P.Checked = False
                MsgBox("Необходимо указать тип Иностранного Контрагента", MsgBoxStyle.Information, Me.Text)
                TabIn_Partner.SelectedTab = TabOsnRekv
                cmbTYPE.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the checkbox handler, this does not exclude "Банк". For that type
    ''' ChangeEnabledObject321P matches no case and leaves the groups unchanged.
    ''' </summary>
    Private Sub tbTypeInPartner_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbTypeInPartner.TextChanged
        If chkInclude321P.Checked = True And tbTypeInPartner.Text.Trim.Length > 0 Then
            'Общие
            ChangeEnabledObject321P(tbTypeInPartner.Text.Trim.ToUpper)
        Else
            gbAdrLoc.Enabled = False
            grbCertif321P.Enabled = False
            gbAdrPlaceLoc.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' TypeResident must already be upper-cased, because each case is the upper-cased type label.
    ''' Any other value changes nothing. Individuals and individual entrepreneurs get the location
    ''' and document groups, and place-of-stay depends on the document code. Legal entities get only
    ''' the location group.
    ''' </summary>
    Private Sub ChangeEnabledObject321P(ByVal TypeResident As String)
        Select Case TypeResident
            Case "Физическое лицо".ToUpper
                gbAdrLoc.Enabled = True
                grbCertif321P.Enabled = True
                ' Enabling grbCertif321P just above runs its EnabledChanged handler, which may
                ' clear cmbKD0, so this check then sees no code and keeps gbAdrPlaceLoc disabled.
                CheckEnabledgbAdrPlaceLoc()
            Case "Индивидуальный предприниматель".ToUpper
                gbAdrLoc.Enabled = True
                grbCertif321P.Enabled = True
                CheckEnabledgbAdrPlaceLoc()
            Case "Юридическое лицо".ToUpper
                gbAdrLoc.Enabled = True
                grbCertif321P.Enabled = False
                gbAdrPlaceLoc.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' This handler runs on both enabling and disabling, so any real change of Enabled wipes the
    ''' location address, unless EnabledChangedByForm returns True.
    ''' </summary>
    Private Sub gbAdrLoc_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gbAdrLoc.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        cmbKODCN0.Text = ""
        cmbKODCN0.SelectedIndex = -1
        cmbOKATO_LOC.Text = ""
        cmbOKATO_LOC.SelectedIndex = -1
        tbRegion_R0.Text = ""
        tbPunkt_G0.Text = ""
        tbStreet_U0.Text = ""
        tbHouse_D0.Text = ""
        tbKorpus_K0.Text = ""
        tbOffice_O0.Text = ""
    End Sub

    ''' <summary>
    ''' Document fields are wiped whenever this group's Enabled state changes, subject to the same
    ''' EnabledChangedByForm guard.
    ''' </summary>
    Private Sub grbCertif321P_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grbCertif321P.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        cmbKD0.Text = ""
        cmbKD0.SelectedIndex = -1
        tbSD0.Text = ""
        tbVD01.Text = ""
        tbVD02.Text = ""
        tbVD03.Text = ""
        tbGR0.Text = ""
        tbBP_0.Text = ""
    End Sub

    ''' <summary>
    ''' Place-of-stay fields are wiped on every Enabled change, subject to the same
    ''' EnabledChangedByForm guard.
    ''' </summary>
    Private Sub gbAdrPlaceLoc_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gbAdrPlaceLoc.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        cmbVD04.Text = ""
        cmbVD04.SelectedIndex = -1
        tbVD05.Text = ""
        tbVD06.Text = ""
        tbVD07.Text = ""
        tbMC_01.Text = ""
        tbMC_02.Text = ""
        tbMC_03.Text = ""
    End Sub

    ''' <summary>
    ''' This is the same exact-text tooltip lookup as for cmbOKATO, using the same DS_OKATO table.
    ''' </summary>
    Private Sub cmbOKATO_321P_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOKATO_LOC.TextChanged
        Dim StrTmp As String = cmbOKATO_LOC.Text.Trim
        If cmbOKATO_LOC.Items.IndexOf(StrTmp) >= 0 Then
            TTKodCertif.SetToolTip(cmbOKATO_LOC, DS_OKATO.Tables(0).Rows(cmbOKATO_LOC.Items.IndexOf(StrTmp))("NAMES").ToString)
        Else
            TTKodCertif.SetToolTip(cmbOKATO_LOC, "")
        End If
    End Sub

    ''' <summary>
    ''' Upper-cases the document series once it passes validation.
    ''' </summary>
    Private Sub tbSD0_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSD0.Validated
        tbSD0.Text = tbSD0.Text.ToUpper
    End Sub

    ''' <summary>
    ''' Document names come from DS_CERTIF_DOC_321P_ALL by matching row position. A new code can
    ''' switch the place-of-stay group, which then clears its fields.
    ''' </summary>
    Private Sub cmbKOD_CERTIF_KD0_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKD0.SelectedIndexChanged
        If cmbKD0.SelectedIndex >= 0 Then
            TTKodCertif.SetToolTip(cmbKD0, DS_CERTIF_DOC_321P_ALL.Tables(0).Rows(cmbKD0.SelectedIndex)("NAME").ToString)
        Else
            TTKodCertif.SetToolTip(cmbKD0, "")
        End If
        CheckEnabledgbAdrPlaceLoc()
    End Sub

    ''' <summary>
    ''' The first two characters of the code are read as an integer with Convert.ToInt32. For
    ''' example, "31..." gives 31 and enables the group, "21..." gives 21 and disables it, and text
    ''' shorter than two characters disables it.
    ''' </summary>
    Private Sub CheckEnabledgbAdrPlaceLoc()
        If cmbKD0.Text.Trim.Length >= 2 Then
            If Convert.ToInt32(cmbKD0.Text.Trim.Substring(0, 2)) >= 31 Then
                gbAdrPlaceLoc.Enabled = True
            Else
                gbAdrPlaceLoc.Enabled = False
            End If
        Else
            gbAdrPlaceLoc.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Upper-cases tbVD05 after validation, the same way as the series field.
    ''' </summary>
    Private Sub tbVD05_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbVD05.Validated
        tbVD05.Text = tbVD05.Text.ToUpper
    End Sub

    Private Sub btnFillFromOsnRekv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFillFromOsnRekv.Click
        FillAdressFromOsnRekv()
    End Sub

    ''' <summary>
    ''' Copies the main-tab address into the location group as text, so cmbKODCN0 and cmbOKATO_LOC
    ''' get the text without having an item selected. Only the locality value is trimmed.
    ''' </summary>
    Private Sub FillAdressFromOsnRekv()
        cmbKODCN0.Text = CmbCountry.Text
        cmbOKATO_LOC.Text = cmbOKATO.Text
        tbRegion_R0.Text = TxtRegion.Text
        tbPunkt_G0.Text = TxtPunkt.Text.Trim
        tbStreet_U0.Text = TxtStreet.Text
        tbHouse_D0.Text = TxtHouse.Text
        tbKorpus_K0.Text = TxtKorpus.Text
        tbOffice_O0.Text = TxtOffice.Text
    End Sub

#End Region

#Region "Проверка на ошибки"

    ''' <summary>
    ''' Unlike cmbOKATO, this needs an exact match, case-insensitive. On failure it switches to the
    ''' main tab so the focused control is visible.
    ''' </summary>
    Private Sub CmbCountry_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCountry.Validated
        If CmbCountry.Text.Trim.Length > 0 Then
            CmbCountry.SelectedIndex = CmbCountry.FindStringExact(CmbCountry.Text.Trim)
            If CmbCountry.SelectedIndex < 0 Then
                Common.MsgError("Код страны отсутствует в справочнике.", "Сообщение")
                TabIn_Partner.SelectedTab = TabOsnRekv
                CmbCountry.Focus()
            End If
        End If
    End Sub



    ''' <summary>
    ''' Keeps the tooltip in step with the selection, using the same index-to-row mapping as
    ''' cmbOKATO.
    ''' </summary>
    Private Sub cmbOKATO_LOC_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOKATO_LOC.SelectedIndexChanged
        If cmbOKATO_LOC.SelectedIndex >= 0 Then
            TTKodCertif.SetToolTip(cmbOKATO_LOC, DS_OKATO.Tables(0).Rows(cmbOKATO_LOC.SelectedIndex)("NAMES").ToString)
        Else
            TTKodCertif.SetToolTip(cmbOKATO_LOC, "")
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Resets the main-tab fields. Unchecking chkInclude321P, when it was checked, runs its handler
    ''' and so disables the 321P groups.
    ''' </summary>
    Private Sub ClearFields()

        TxtName.Text = ""
        CmbNameCountry.SelectedIndex = -1
        CmbCountry.SelectedIndex = -1
        TxtRegion.Text = ""
        TxtPunkt.Text = ""
        TxtStreet.Text = ""
        TxtHouse.Text = ""
        TxtKorpus.Text = ""
        TxtOffice.Text = ""
        TxtOGRNIP.Text = ""
        tbKIO.Text = ""
        tbINN.Text = ""
        cmbOKATO.Text = ""
        TxtDGR.Text = ""
        TxtOKPO.Text = ""
        cmbTYPE.SelectedIndex = -1
        chkInclude321P.Checked = False
    End Sub

    ''' <summary>
    ''' Returns an error message when another counterparty of the current bank with the same
    ''' _resident_id has the same name and country code, or an empty string otherwise. An empty
    ''' string is also returned when the query status is non-zero.
    ''' </summary>
    Private Function CheckDouble() As String

        Dim mySelectQuery As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT", CommandType.StoredProcedure)
        mySelectQuery.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        mySelectQuery.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)

        Dim retInfo As ExecuteQueryInfo = Sql.ExecuteQuery(mySelectQuery)
        If retInfo.Status <> 0 Then Return ""

        For Each R As DataRow In retInfo.DT.Rows
            Dim Name_Partner As String = R("NAMEP").ToString
            Dim KODS As String = R("KODS").ToString

            ' Skips the record being edited, so saving an existing counterparty does not find
            ' itself.
            If CInt(R("PARTNER_ID")) <> Me._partner_id Then
                ' The name comparison ignores case, and only the typed name is trimmed. The
                ' country code must equal CmbCountry.Text exactly. For example, "acme" typed with
                ' stored "ACME" and both codes "840" gives a match.
                If Name_Partner.ToUpper = TxtName.Text.Trim.ToUpper AndAlso KODS = CmbCountry.Text Then
                    Return String.Format("В базе данных уже существует контрагент с наименованием ""{0}"" и кодом страны ""{1}"".", Name_Partner, KODS)
                End If
            End If
        Next

        Return ""
    End Function

End Class

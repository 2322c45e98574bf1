' Event handlers for the credit transaction passport form, covering its tabs and the resident
' requisites form. Enter moves focus along a fixed route of fields and tabs. Code combos and name
' combos keep each other's SelectedIndex in step. Free text typed into a combo is checked against
' its list when focus leaves it. FillFields_ABN copies the module-level ABN_ values into the
' controls, and CheckResidentRekv gives a pass/fail check of the resident fields that stops at the
' first failing rule.
Imports System.Windows.Forms
Imports BCCAS.Client
Imports System.Data.OleDb
Imports BCCAS
Imports BCCAS.Data
Imports System.Drawing
Imports System.Runtime.InteropServices.Marshal

Partial Public Class FrmPS_Credit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter is marked handled at the KeyPress stage so the combo does not act on the
    ''' carriage-return character. Focus moves for Enter are done in KeyDown handlers, which fire
    ''' before KeyPress.
    ''' </summary>
    Private Sub cmbVALK64_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALK64.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Turns typed text into a list selection by exact match. On no match, FindStringExact returns
    ''' -1, which clears the selection. The handler then shows an error, sends focus back to the
    ''' combo, and clears the paired name combo. Blank text only clears the name combo.
    ''' </summary>
    Private Sub cmbVALK64_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK64.Validated
        If Len(cmbVALK64.Text.Trim) <> 0 Then
            cmbVALK64.SelectedIndex = cmbVALK64.FindStringExact(cmbVALK64.Text.Trim)
            If cmbVALK64.SelectedIndex < 0 Then
                MsgError("Код валюты отсутствует в списке.", "Сообщение")
                cmbVALK64.Focus()
                cmbNameVALK64.SelectedIndex = -1
                Exit Sub
            End If
        Else
            cmbNameVALK64.SelectedIndex = -1
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the name combo's index into the code combo, so both lists must hold their items in
    ''' the same order.
    ''' </summary>
    Private Sub cmbNameVALK64_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNameVALK64.SelectedIndexChanged
        cmbVALK64.SelectedIndex = cmbNameVALK64.SelectedIndex
    End Sub

    ''' <summary>
    ''' Enter in the name combo skips ahead to the loan sum field.
    ''' </summary>
    Private Sub cmbNameVALK64_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNameVALK64.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbSUMPZaim.Focus()
        End If
    End Sub

    Private Sub cmbNameVALK64_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNameVALK64.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    ''' <summary>
    ''' This handler and cmbNameVALK63_SelectedIndexChanged copy the index each way. The loop stops
    ''' because setting a ComboBox to the index it already has raises no further
    ''' SelectedIndexChanged.
    ''' </summary>
    Private Sub CmbVALK63_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbVALK63.SelectedIndexChanged
        cmbNameVALK63.SelectedIndex = CmbVALK63.SelectedIndex
    End Sub

    Private Sub CmbVALK63_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbVALK63.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbD_PLAT.Focus()
        End If
    End Sub

    Private Sub CmbVALK63_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbVALK63.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Same exact-match check as cmbVALK64_Validated, applied to the CmbVALK63 / cmbNameVALK63
    ''' pair.
    ''' </summary>
    Private Sub CmbVALK63_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbVALK63.Validated
        If Len(CmbVALK63.Text.Trim) <> 0 Then
            CmbVALK63.SelectedIndex = CmbVALK63.FindStringExact(CmbVALK63.Text.Trim)
            If CmbVALK63.SelectedIndex < 0 Then
                MsgError("Код валюты отсутствует в списке.", "Сообщение")
                CmbVALK63.Focus()
                cmbNameVALK63.SelectedIndex = -1
                Exit Sub
            End If
        Else
            cmbNameVALK63.SelectedIndex = -1
            Exit Sub
        End If
    End Sub

    Private Sub cmbNameVALK63_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNameVALK63.SelectedIndexChanged
        CmbVALK63.SelectedIndex = cmbNameVALK63.SelectedIndex
    End Sub

    Private Sub cmbNameVALK63_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNameVALK63.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbD_PLAT.Focus()
        End If
    End Sub

    Private Sub cmbNameVALK63_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNameVALK63.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Drops the select-all that a TextBox applies when entered by keyboard, so the first keystroke
    ''' does not replace the whole note.
    ''' </summary>
    Private Sub tbPRIM_GotFocus(sender As Object, e As EventArgs) Handles tbPRIM.GotFocus
        tbPRIM.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Enter in the last field of this tab switches to the TabInfClosePs tab and puts the caret in
    ''' tbD_CLOSE.
    ''' </summary>
    Private Sub tbPRIM_KeyDown(sender As Object, e As KeyEventArgs) Handles tbPRIM.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabPS_Credit.SelectedTab = TabInfClosePs
            tbD_CLOSE.Focus()
        End If
    End Sub

#Region " ТАБ -  'СВЕДЕНИЯ О КОНТРАКТЕ (СОГЛАШЕНИИ)' "

    ''' <summary>
    ''' Keeps cmbNameVALK4 on the same row as cmbVALK4. The reverse direction is handled by
    ''' cmbNameVALK4_SelectedIndexChanged.
    ''' </summary>
    Private Sub cmbVALK4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK4.SelectedIndexChanged
        cmbNameVALK4.SelectedIndex = cmbVALK4.SelectedIndex
    End Sub

    Private Sub cmbVALK4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVALK4.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbN_RAZR.Focus()
        End If
    End Sub

    Private Sub cmbVALK4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALK4.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Exact-match check for the cmbVALK4 pair. An unmatched code leaves cmbVALK4 at -1, clears
    ''' cmbNameVALK4 and keeps focus on cmbVALK4.
    ''' </summary>
    Private Sub cmbVALK4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK4.Validated
        If Len(cmbVALK4.Text.Trim) <> 0 Then
            cmbVALK4.SelectedIndex = cmbVALK4.FindStringExact(cmbVALK4.Text.Trim)
            If cmbVALK4.SelectedIndex < 0 Then
                MsgError("Код валюты отсутствует в списке.", "Сообщение")
                cmbVALK4.Focus()
                cmbNameVALK4.SelectedIndex = -1
                Exit Sub
            End If
        Else
            cmbNameVALK4.SelectedIndex = -1
            Exit Sub
        End If
    End Sub

    Private Sub cmbNameVALK4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNameVALK4.SelectedIndexChanged
        cmbVALK4.SelectedIndex = cmbNameVALK4.SelectedIndex
    End Sub

    Private Sub cmbNameVALK4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNameVALK4.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbN_RAZR.Focus()
        End If
    End Sub

    Private Sub cmbNameVALK4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNameVALK4.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Loads the form from the ABN_ values. These are the contract tab, the additional-information
    ''' tab and the resident requisites, in that order. Text fields are copied as they are. Flag
    ''' fields become checkbox states, and coded fields become combo selections.
    ''' </summary>
    Private Sub FillFields_ABN()
        'заполнение закладки Резидент:
        Select Case ABN_TYPE_PS
            ' Only ABN_TYPE_PS values "5" and "6" are mapped, to rows 0 and 1. Any other value
            ' leaves cmbKodContract as it was.
            Case "5"
                cmbKodContract.SelectedIndex = 0
            Case "6"
                cmbKodContract.SelectedIndex = 1
        End Select

        Dim ABPartner As String = ""
        Dim ABCountry As String = ""
        Dim ABKod As String = ""
        Dim ABPI_textError As String = ""
        ' The partner fields depend on the return code. For -16 an error message is shown and the
        ' fields stay unchanged. For -4 they are blanked, and for 0 they are filled from the
        ' output arguments. Any other code only raises a notice, again leaving the fields
        ' unchanged.
        Select Case VK.ReadPartnerInfo(ABN_RESIDENT_ID, ABN_PARTNER_ID, ABPartner, ABCountry, ABKod, ABPI_textError)
            Case -16
                Common.MsgError(ABPI_textError, "Сообщение об ошибке")
            Case -4
                tbInPartner.Text = ""
                tbCountry.Text = ""
                tbKod.Text = ""
            Case 0
                tbInPartner.Text = ABPartner
                tbCountry.Text = ABCountry
                tbKod.Text = ABKod
            Case Else
                MsgBox("Отсутствует обработка кода возврата из процедуры ReadPartnerInfo", MsgBoxStyle.Information, "Сообщение для программистов")
        End Select
        tbN_KONTR.Text = ABN_N_KONTR
        tbD_KONTR.Text = ABN_D_KONTR
        tbKVALK.Text = ABN_KVALK
        tbSUMK.Text = ABN_SUMK
        tbD_END.Text = ABN_D_END
        tbR3_G7.Text = ABN_R3_G7
        tbF2_R3_G8.Text = ABN_F2_R3_G8
        ' A flag counts as set when its trimmed value is non-blank. For example, "1" or "X" gives
        ' Checked = True, while "" or "   " gives False. The same rule is used for every checkbox
        ' below.
        If Len(Trim(ABN_F2_R3_G9)) = 0 Then
            chkF2_R3_G9.Checked = False
        Else
            chkF2_R3_G9.Checked = True
        End If
        tbF2_R3_G10.Text = ABN_F2_R3_G10
        tbF2_R61_G1.Text = ABN_F2_R61_G1
        If Len(Trim(ABN_F2_R61_G2)) = 0 Then
            Me.cmbF2_R61_G2.SelectedIndex = -1
        Else
            ' FindString matches by prefix, not exactly, so a stored value such as "1" selects the
            ' first item that begins with "1".
            Me.cmbF2_R61_G2.SelectedIndex = Me.cmbF2_R61_G2.FindString(ABN_F2_R61_G2)
        End If
        tbF2_R61_G3.Text = ABN_F2_R61_G3
        tbF2_R61_G4.Text = ABN_F2_R61_G4
        If Len(Trim(ABN_F2_R65_MFK)) = 0 Then
            chkF2_R65_MFK.Checked = False
        Else
            chkF2_R65_MFK.Checked = True
        End If
        If Len(Trim(ABN_F2_R65_EBRR)) = 0 Then
            chkF2_R65_EBRR.Checked = False
        Else
            chkF2_R65_EBRR.Checked = True
        End If
        If Len(Trim(ABN_F2_R65_MB)) = 0 Then
            chkF2_R65_MB.Checked = False
        Else
            chkF2_R65_MB.Checked = True
        End If
        If Len(Trim(ABN_F2_R65_DMFO)) = 0 Then
            chkF2_R65_DMFO.Checked = False
        Else
            chkF2_R65_DMFO.Checked = True
        End If
        If Len(Trim(ABN_F2_R65_KRED)) = 0 Then
            chkF2_R65_KRED.Checked = False
        Else
            chkF2_R65_KRED.Checked = True
        End If
        If Len(Trim(ABN_F2_R66_INVEST)) = 0 Then
            chkF2_R66_INVEST.Checked = False
        Else
            chkF2_R66_INVEST.Checked = True
        End If
        tbF2_R67_SUM.Text = ABN_F2_R67_SUM
        'заполнение таба Доп. информация:
        tbN_PS_DR.Text = ABN_N_PS
        tbD_CLOSE_DR.Text = ABN_D_CLOSE_DR
        'заполнение формы Реквизиты резидента:
        tbN_PS_MOD.Text = ""
        tbD_PS_MOD.Text = ""
        tbNameR.Text = ABN_NAMER
        tbINN.Text = ABN_INN
        tbKPP.Text = ABN_KPP
        tbOGRN.Text = ABN_OGRN
        tbDGR.Text = ABN_DGR
        tbSub.Text = ABN_SUB
        tbRegion.Text = ABN_REGION
        tbCity.Text = ABN_CITY
        tbPunkt.Text = ABN_PUNKT
        tbStreet.Text = ABN_STREET
        tbHouse.Text = ABN_HOUSE
        tbKorpus.Text = ABN_KORPUS
        tbOffice.Text = ABN_OFFICE
        ' An ABN_VID_USLUG value that is not in the list gives -1, which leaves the combo with no
        ' selection.
        cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(ABN_VID_USLUG)
    End Sub
#End Region

#Region " ТАБ ПАСПОРТ СДЕЛКИ (ОБЩИЕ СВЕДЕНИЯ О КОНТРАКТЕ)"
    Private Sub tbD_PS_GotFocus(sender As Object, e As System.EventArgs) Handles tbD_PS.GotFocus
        tbD_PS.SelectionLength = 0
    End Sub

    Private Sub tbD_PS_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_PS.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbN_PS.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Normalises the typed date first, then compares it with the fixed cutoff in the message.
    ''' FormatDateForEqual is applied to both sides so they are compared in the same form. A date on
    ''' or after the cutoff is rejected with a warning, and focus is pulled back into the field.
    ''' </summary>
    Private Sub tbD_PS_LostFocus(sender As Object, e As System.EventArgs) Handles tbD_PS.LostFocus
        FormatInputDate(tbD_PS, True)
        If tbD_PS.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbD_PS.Text) >= FormatDateForEqual("01.10.2012") Then
                Beep()
                MsgBox("Начиная с 01.10.2012 ПС оформляется по новой форме с учётом Инструкции Банка России № 138-И.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_PS.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each edit is passed through Common.FiltrInputDate while the user types. Final formatting is
    ''' left to the LostFocus handler.
    ''' </summary>
    Private Sub tbD_PS_TextChanged(sender As Object, e As System.EventArgs) Handles tbD_PS.TextChanged
        Common.FiltrInputDate(tbD_PS)
    End Sub

#End Region

#Region " БЛОК - 'УПРАВЛЕНИЕ ПАСПОРТОМ СДЕЛКИ' "

    ''' <summary>
    ''' The button caption holds the authorisation state. The last argument is True when the caption
    ''' reads "Авторизовать" and False when it offers to cancel. The passport number is built from
    ''' five trimmed fields joined by "/", for example "123/4567/0001/1/1". The caption only flips
    ''' when Authorise returns True. On False it exits early, so the state shown is unchanged.
    ''' </summary>
    Private Sub BtnAutor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutor.Click
        If Not FrmMDI_UK.Authorise(_resident_id, _ps_id, tbN_PS.Text.Trim + "/" + tbRegN1.Text.Trim + "/" + tbRegN2.Text.Trim + "/" + tbKodContract.Text.Trim + "/" + tbRezerv.Text.Trim, BtnAutor.Text = "Авторизовать") Then Exit Sub
        If BtnAutor.Text = "Авторизовать" Then
            BtnAutor.Text = "Отменить авторизацию"
        Else
            BtnAutor.Text = "Авторизовать"
        End If
    End Sub

#End Region

#Region " ТАБ РАЗРЕШЕНИЯ "
    ''' <summary>
    ''' Each repaint reselects the current row, keeping it highlighted after focus leaves the grid.
    ''' Without a current row (index -1) nothing is selected. The three grid Paint handlers below do
    ''' the same.
    ''' </summary>
    Private Sub gridRAZRESH_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles gridRAZRESH.Paint
        If gridRAZRESH.CurrentRowIndex >= 0 Then
            gridRAZRESH.Select(gridRAZRESH.CurrentRowIndex)
        End If
    End Sub
#End Region

#Region " ТАБ ГРАФИК ПЛАТЕЖЕЙ "
    Private Sub gridGRAF_PLAT_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles gridGRAF_PLAT.Paint
        If gridGRAF_PLAT.CurrentRowIndex >= 0 Then
            gridGRAF_PLAT.Select(gridGRAF_PLAT.CurrentRowIndex)
        End If
    End Sub
#End Region

#Region " ТАБ ГРАФИК ВОЗВРАТА ЗАЙМА / ПОГАШЕНИЯ ПРОЦЕНТОВ "
    Private Sub gridGRAF_VOZVR_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles gridGRAF_VOZVR.Paint
        If gridGRAF_VOZVR.CurrentRowIndex >= 0 Then
            gridGRAF_VOZVR.Select(gridGRAF_VOZVR.CurrentRowIndex)
        End If
    End Sub
#End Region

#Region " ТАБ ПРЕДОСТАВЛЕННЫЕ ЗАЙМЫ / ИНВЕСТИЦИИ В ИНОСТРАННУЮ КОМПАНИЮ "
    Private Sub gridZAIM_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles gridZAIM.Paint
        If gridZAIM.CurrentRowIndex >= 0 Then
            gridZAIM.Select(gridZAIM.CurrentRowIndex)
        End If
    End Sub
#End Region

#Region " ТАБ КОНТРАКТНЫЕ РЕКВИЗИТЫ "

    ''' <summary>
    ''' Where Enter goes next depends on btnTransh. When it is disabled, the permissions tab is
    ''' skipped and focus goes to the additional-information tab. Otherwise focus goes to the
    ''' permissions tab.
    ''' </summary>
    Private Sub cmbVID_USLUG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVID_USLUG.KeyDown
        If e.KeyCode = Keys.Enter Then
            If btnTransh.Enabled = False Then
                TabPS_Credit.SelectedTab = TabDopInformation
                tbN_PS_DR.Focus()
                Exit Sub
            End If
            TabPS_Credit.SelectedTab = TabRazreshenia
            tbN_RAZR.Focus()
        End If
    End Sub

    Private Sub cmbVID_USLUG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVID_USLUG.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Snaps typed text to an exact list match as focus leaves. The error for a non-match is shown
    ''' later by cmbVID_USLUG_Validated.
    ''' </summary>
    Private Sub cmbVID_USLUG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVID_USLUG.LostFocus
        If Len(cmbVID_USLUG.Text.Trim) <> 0 Then
            cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(cmbVID_USLUG.Text.Trim)
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Blank text is accepted and the current selection is left alone. Text with no exact match
    ''' brings back the contract requisites tab and puts focus on the combo, so the user can see
    ''' which field failed.
    ''' </summary>
    Private Sub cmbVID_USLUG_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVID_USLUG.Validated
        If cmbVID_USLUG.Text.Trim.Length = 0 Then
            Exit Sub
        Else
            cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(cmbVID_USLUG.Text.Trim)
            If cmbVID_USLUG.SelectedIndex < 0 Then
                MsgError("Код вида работ, услуг, результатов интеллектуальной деятельности отсутствует в справочнике.", "Сообщение")
                TabPS_Credit.SelectedTab = TabContractRekvizit
                cmbVID_USLUG.Focus()
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the service name as a tooltip. The item index is used directly as a row index in the
    ''' first table of DS_VID_USLUG. This relies on the combo items being in the same order as those
    ''' rows. Text with no matching item clears the tooltip.
    ''' </summary>
    Private Sub cmbVID_USLUG_TextChanged(sender As Object, e As System.EventArgs) Handles cmbVID_USLUG.TextChanged
        Dim i As Integer
        i = cmbVID_USLUG.Items.IndexOf(cmbVID_USLUG.Text.Trim)
        If i >= 0 Then
            TTKodUsl.SetToolTip(cmbVID_USLUG, DS_VID_USLUG.Tables(0).Rows(i)("NAME_USLUG").ToString)
        Else
            TTKodUsl.SetToolTip(cmbVID_USLUG, "")
        End If
    End Sub

#End Region

#Region " ФОРМА 'РЕКВИЗИТЫ РЕЗИДЕНТА' "

    ''' <summary>
    ''' Returns False at the first failing rule, after beeping, switching to the resident tab and
    ''' focusing the field at fault. Returns True only when every rule passes. The rules are: the
    ''' name is required; an OGRN, if given, must be 13 or 15 characters after trimming; and OGRN
    ''' and registry date must both be present or both absent.
    ''' </summary>
    Private Function CheckResidentRekv() As Boolean
        CheckResidentRekv = False
        If (tbNameR.Text.Trim.Length = 0) Then
            Beep()
            MsgBox("Отсутствует наименование Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Credit.SelectedTab = TabResidentRekvizit
            tbNameR.Focus()
            Exit Function
        End If
        If (tbOGRN.Text.Trim.Length <> 0) Then
            ' For example, a 14-character OGRN fails here, while 13 or 15 characters pass on to
            ' the pairing checks.
            If Not (tbOGRN.Text.Trim.Length = 13) And Not (tbOGRN.Text.Trim.Length = 15) Then
                Beep()
                MsgBox("ОГРН Клиента Банка указан не полностью." & vbCrLf & "ОГРН Клиента Банка должен быть 13 или 15 символов.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Credit.SelectedTab = TabResidentRekvizit
                tbOGRN.Focus()
                Exit Function
            End If
        End If
        If (tbOGRN.Text.Trim.Length > 0) And (tbDGR.Text.Trim.Length = 0) Then
            Beep()
            MsgBox("Отсутствует Дата внесения записи в государственный реестр.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Credit.SelectedTab = TabResidentRekvizit
            tbDGR.Focus()
            Exit Function
        End If
        If (tbOGRN.Text.Trim.Length = 0) And (tbDGR.Text.Trim.Length > 0) Then
            Beep()
            MsgBox("Отсутствует основной государственный регистрационный номер.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Credit.SelectedTab = TabResidentRekvizit
            tbOGRN.Focus()
            Exit Function
        End If
        CheckResidentRekv = True
    End Function

    Private Sub tbNameR_GotFocus(sender As Object, e As System.EventArgs) Handles tbNameR.GotFocus
        tbNameR.SelectionLength = 0
    End Sub

    Private Sub tbSub_GotFocus(sender As Object, e As System.EventArgs) Handles tbSub.GotFocus
        tbSub.SelectionLength = 0
    End Sub

    Private Sub tbRegion_GotFocus(sender As Object, e As System.EventArgs) Handles tbRegion.GotFocus
        tbRegion.SelectionLength = 0
    End Sub

    Private Sub tbCity_GotFocus(sender As Object, e As System.EventArgs) Handles tbCity.GotFocus
        tbCity.SelectionLength = 0
    End Sub

    Private Sub tbPunkt_GotFocus(sender As Object, e As System.EventArgs) Handles tbPunkt.GotFocus
        tbPunkt.SelectionLength = 0
    End Sub

    Private Sub tbStreet_GotFocus(sender As Object, e As System.EventArgs) Handles tbStreet.GotFocus
        tbStreet.SelectionLength = 0
    End Sub

    Private Sub tbHouse_GotFocus(sender As Object, e As System.EventArgs) Handles tbHouse.GotFocus
        tbHouse.SelectionLength = 0
    End Sub

    Private Sub tbKorpus_GotFocus(sender As Object, e As System.EventArgs) Handles tbKorpus.GotFocus
        tbKorpus.SelectionLength = 0
    End Sub

    Private Sub tbOffice_GotFocus(sender As Object, e As System.EventArgs) Handles tbOffice.GotFocus
        tbOffice.SelectionLength = 0
    End Sub

    Private Sub tbOGRN_GotFocus(sender As Object, e As System.EventArgs) Handles tbOGRN.GotFocus
        tbOGRN.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' TextChanged runs Common.FiltrInputNumber on every edit, so it also runs when text is set
    ''' from code.
    ''' </summary>
    Private Sub tbOGRN_TextChanged(sender As Object, e As System.EventArgs) Handles tbOGRN.TextChanged
        Common.FiltrInputNumber(tbOGRN)
    End Sub

    Private Sub tbDGR_GotFocus(sender As Object, e As System.EventArgs) Handles tbDGR.GotFocus
        tbDGR.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Normalises the registry date through FormatInputDate once editing ends. Unlike tbD_PS, no
    ''' date range is checked here.
    ''' </summary>
    Private Sub tbDGR_LostFocus(sender As Object, e As System.EventArgs) Handles tbDGR.LostFocus
        FormatInputDate(tbDGR, True)
    End Sub

    Private Sub tbDGR_TextChanged(sender As Object, e As System.EventArgs) Handles tbDGR.TextChanged
        Common.FiltrInputDate(tbDGR)
    End Sub

    Private Sub tbINN_GotFocus(sender As Object, e As System.EventArgs) Handles tbINN.GotFocus
        tbINN.SelectionLength = 0
    End Sub

    Private Sub tbINN_TextChanged(sender As Object, e As System.EventArgs) Handles tbINN.TextChanged
        Common.FiltrInputNumber(tbINN)
    End Sub

    Private Sub tbKPP_GotFocus(sender As Object, e As System.EventArgs) Handles tbKPP.GotFocus
        tbKPP.SelectionLength = 0
    End Sub

    Private Sub tbKPP_TextChanged(sender As Object, e As System.EventArgs) Handles tbKPP.TextChanged
        Common.FiltrInputNumber(tbKPP)
    End Sub

    ''' <summary>
    ''' Enter acts like Tab. SelectNextControl goes forward, only to tab stops, includes nested
    ''' controls, and wraps at the end. All the KeyDown handlers of this form use the same pattern.
    ''' </summary>
    Private Sub tbNameR_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbNameR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbSub_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbSub.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbRegion_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbRegion.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbCity_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbCity.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbPunkt_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbPunkt.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbStreet_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbStreet.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbHouse_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbHouse.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbKorpus_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbKorpus.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbOffice_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbOffice.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbOGRN_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbOGRN.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbDGR_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbDGR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbINN_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbINN.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The KPP field ends the chain of requisites. Enter leaves the resident tab for the contract
    ''' requisites tab and focuses btnFindDogovor.
    ''' </summary>
    Private Sub tbKPP_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbKPP.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabPS_Credit.SelectedTab = TabContractRekvizit
            btnFindDogovor.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the resident requisites through FillTabResidentRekvizit, replacing whatever was
    ''' typed on this tab.
    ''' </summary>
    Private Sub BtnRekvFromSprav_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRekvFromSprav.Click
        FillTabResidentRekvizit()
    End Sub

#End Region

#Region "Вкладка - Доп. информация"

    ''' <summary>
    ''' Shows the currency name for the selected code. This handler runs in every mode, including
    ''' View, whereas the Validated and TextChanged handlers below skip View mode.
    ''' </summary>
    Private Sub cmbF2_R62_G1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbF2_R62_G1.SelectedIndexChanged
        Dim Name As String = ""

        If cmbF2_R62_G1.Text.Trim.Length > 0 Then
            VALW_GetName(cmbF2_R62_G1.Text.Trim, Name)
            tbNAMEV.Text = Name
        Else
            tbNAMEV.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' In editing modes, an empty name from VALW_GetName counts as an unknown code. The name box is
    ''' left blank, an error is shown and focus goes back to the combo. Blank input simply clears
    ''' the name box.
    ''' </summary>
    Private Sub cmbF2_R62_G1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbF2_R62_G1.Validated
        If _userOperation <> Action.View Then
            Dim Name As String = ""
            If cmbF2_R62_G1.Text.Trim.Length > 0 Then
                VALW_GetName(cmbF2_R62_G1.Text.Trim, Name)
                tbNAMEV.Text = Name
                If Name.Trim.Length = 0 Then
                    MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
                    cmbF2_R62_G1.Focus()
                    Exit Sub
                End If
            Else
                tbNAMEV.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Updates the name on every keystroke, so a partly typed code can show an empty name until it
    ''' is complete.
    ''' </summary>
    Private Sub cmbF2_R62_G1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbF2_R62_G1.TextChanged
        If _userOperation <> Action.View Then
            Dim Name As String = ""
            If cmbF2_R62_G1.Text.Trim.Length > 0 Then
                VALW_GetName(cmbF2_R62_G1.Text.Trim, Name)
                tbNAMEV.Text = Name
            Else
                tbNAMEV.Text = ""
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Shared, so it can be called without a form instance. It works only on shared state:
    ''' ZadolCount and the psbtnEdit / psbtnDelete buttons.
    ''' </summary>
    Public Shared Sub DefButtonZadol()
        ' A count of zero or less disables editing and deleting, since there are no rows to act
        ' on. A positive count enables both.
        If ZadolCount <= 0 Then
            psbtnEdit.Enabled = False
            psbtnDelete.Enabled = False
        Else
            psbtnEdit.Enabled = True
            psbtnDelete.Enabled = True
        End If
        ' The audit check comes after the count check so it always wins. For example, with
        ' ZadolCount = 3, an audit user still gets both buttons disabled.
        If BCCAS.Current.User.IsAUDIT Then
            psbtnEdit.Enabled = False
            psbtnDelete.Enabled = False
        End If
    End Sub

End Class

' Event handlers for the contract form's tabs: requisites of the resident and contract, special
' information, the passport being closed, and additional information. Most handlers follow one
' pattern. TextChanged filters what is typed through a shared helper, LostFocus reformats the
' value, GotFocus clears the selection, and Enter moves focus along a fixed route that can cross
' tabs. The currency code and currency name combo boxes are kept in step by index. The shared flag
' RCFortbF1_R63_D_LIST2 is written by one date field's LostFocus and read by the LbForFocus relay
' to choose where focus goes next. FillFields_ABN copies the ABN_ values into the controls, and
' CheckResidentRekv validates the resident requisites before they are used.
Imports BCCAS.Data
Imports System.Data.SqlClient


Partial Public Class FrmPS_Contract
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter (character 13) is consumed here so the combo box does not process it as a typed
    ''' character; the same guard appears on the other combo boxes below.
    ''' </summary>
    Private Sub cmbFIOUpolnomB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomB.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbFIOUpolnomR1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomR1.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbFIOUpolnomR2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomR2.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Each amount field is filtered on every keystroke and reformatted only when it loses focus;
    ''' the second argument to FormatInputSum is passed as given, 22 here and 16 for the permission
    ''' amount.
    ''' </summary>
    Private Sub tbSUMK_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSUMK.TextChanged
        Call FiltrInputSum(tbSUMK)
    End Sub

    Private Sub tbSUMK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.LostFocus
        Call FormatInputSum(tbSUMK, 22)
    End Sub

    Private Sub tbR3_G7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbR3_G7.TextChanged
        Call FiltrInputSum(tbR3_G7)
    End Sub

    Private Sub tbR3_G7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbR3_G7.LostFocus
        Call FormatInputSum(tbR3_G7, 22)
    End Sub

    Private Sub tbSUM_RAZR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSUM_RAZR.TextChanged
        Call FiltrInputSum(tbSUM_RAZR)
    End Sub

    Private Sub tbSUM_RAZR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_RAZR.LostFocus
        Call FormatInputSum(tbSUM_RAZR, 16)
    End Sub

    ''' <summary>
    ''' The text is filtered before anything else so that CInt receives only what FiltrInputNumber
    ''' leaves. A non-blank value is shown in words in the label with a print-form suffix, and a
    ''' blank value clears the label. Refresh repaints the label at once instead of waiting for the
    ''' next paint cycle.
    ''' </summary>
    Private Sub tbN_PS_MOD_TextChanged(sender As Object, e As EventArgs) Handles tbN_PS_MOD.TextChanged
        Call FiltrInputNumber(tbN_PS_MOD)

        If tbN_PS_MOD.Text.Trim().Length > 0 Then
            lbN_PS_MOD.Text = ConvertN_PS_MOD_To_Str(CInt(tbN_PS_MOD.Text))
            lbN_PS_MOD.Text &= " - для печатной формы"
        Else
            lbN_PS_MOD.Text = ""
        End If

        lbN_PS_MOD.Refresh()
    End Sub


    ''' <summary>
    ''' Clearing the selection on entry keeps the first keystroke from replacing the whole text; the
    ''' caret stays where it is.
    ''' </summary>
    Private Sub tbPRIM_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPRIM.GotFocus
        tbPRIM.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Enter in the note field leaves the tab and starts the special information tab at its first
    ''' field.
    ''' </summary>
    Private Sub tbPRIM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabPS_Contract.SelectedTab = TabSpecInfo
            tbF1_R61_USL.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The code and name combo boxes mirror each other by index. This only holds if both are filled
    ''' in the same order, as PSVALWRead does for both. The mirroring does not loop, because
    ''' SelectedIndexChanged fires only when the index actually changes.
    ''' </summary>
    Private Sub cmbVALK4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVALK4.SelectedIndexChanged
        cmbNameVALK4.SelectedIndex = cmbVALK4.SelectedIndex
    End Sub

    Private Sub cmbVALK4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVALK4.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbN_RAZR.Focus()
        End If
    End Sub

    Private Sub cmbVALK4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALK4.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The typed code is resolved by exact match. Finding it sets SelectedIndex, and the mirror
    ''' handler then updates the name combo. If no match is found, the index becomes -1, an error is
    ''' shown, focus returns here and the name combo is cleared. A blank code also clears the name
    ''' combo.
    ''' </summary>
    Private Sub cmbVALK4_Validated(sender As Object, e As EventArgs) Handles cmbVALK4.Validated
        If (Len(cmbVALK4.Text.Trim()) <> 0) Then
            cmbVALK4.SelectedIndex = cmbVALK4.FindStringExact(cmbVALK4.Text.Trim())
            If cmbVALK4.SelectedIndex < 0 Then
                MsgError("Код валюты отсутствует в списке.", "Сообщение")
                cmbVALK4.Focus()
                cmbNameVALK4.SelectedIndex = -1
                Exit Sub
            End If
        Else
            cmbNameVALK4.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Reverse half of the index mirroring with cmbVALK4.
    ''' </summary>
    Private Sub cmbNameVALK4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNameVALK4.SelectedIndexChanged
        cmbVALK4.SelectedIndex = cmbNameVALK4.SelectedIndex
    End Sub

    Private Sub cmbNameVALK4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNameVALK4.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbN_RAZR.Focus()
        End If
    End Sub

    Private Sub cmbNameVALK4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNameVALK4.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub


    ''' <summary>
    ''' TabRazreshenia's TabIndex is reset on every tab switch. The currency lists are rebuilt only
    ''' when the tab at index 1 is selected and the permissions tab is enabled. Both lists are
    ''' cleared before PSVALWRead refills them, so entries do not pile up on repeated visits. When
    ''' PSVALWRead returns 0, any selection and text are cleared. Load_Razresh then runs in every
    ''' case.
    ''' </summary>
    Private Sub TabPS_Contract_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPS_Contract.SelectedIndexChanged

        TabRazreshenia.TabIndex = 1

        If TabPS_Contract.SelectedIndex = 1 And TabRazreshenia.Enabled = True Then
            cmbVALK4.Items.Clear()
            cmbNameVALK4.Items.Clear()
            If PSVALWRead(_resident_id, _ps_id, cmbVALK4, cmbNameVALK4) = 0 Then
                cmbVALK4.SelectedIndex = -1
                cmbVALK4.Text = ""
            End If
            Call Load_Razresh()
        End If

    End Sub

    ''' <summary>
    ''' Copies the ABN_ values into the form's controls. The type code maps "1" to "4" onto indexes
    ''' 0 to 3 and "9" onto index 4; for example, "9" selects the fifth entry. Any other code leaves
    ''' the current selection unchanged. The partner fields come from ReadPartnerInfo through ByRef
    ''' strings, and each of its return codes is handled separately.
    ''' </summary>
    Private Sub FillFields_ABN()

        Select Case ABN_TYPE_PS
            Case "1"
                cmbKodContract.SelectedIndex = 0
            Case "2"
                cmbKodContract.SelectedIndex = 1
            Case "3"
                cmbKodContract.SelectedIndex = 2
            Case "4"
                cmbKodContract.SelectedIndex = 3
            Case "9"
                cmbKodContract.SelectedIndex = 4
        End Select

        Dim InPartner As String = ""
        Dim Country As String = ""
        Dim Kod As String = ""
        Dim ERROR_MESSAGE As String = ""

        Select Case ReadPartnerInfo(ABN_RESIDENT_ID, ABN_PARTNER_ID, InPartner, Country, Kod, ERROR_MESSAGE)

            ' -4 blanks the three partner fields, 0 fills them from the out values, and -16 shows
            ' the message ReadPartnerInfo returned. Any other code only shows a notice and leaves
            ' the fields as they were.
            Case -4
                tbInPartner.Text = ""
                tbCountry.Text = ""
                tbKod.Text = ""

            Case 0
                tbInPartner.Text = InPartner
                tbCountry.Text = Country
                tbKod.Text = Kod

            Case -16
                MsgError(ERROR_MESSAGE, "Сообщение об ошибке")

            Case Else
                MsgBox("Отсутствует обработка кода возврата из процедуры ReadPartnerInfo", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Сообщение для программистов")

        End Select

        tbN_KONTR.Text = ABN_N_KONTR
        tbD_KONTR.Text = ABN_D_KONTR
        tbKVALK.Text = ABN_KVALK
        tbSUMK.Text = ABN_SUMK
        tbD_END.Text = ABN_D_END
        tbR3_G7.Text = ABN_R3_G7
        ' Each checkbox is ticked when its ABN_ string is non-blank after trimming, whatever its
        ' content.
        If Len(Trim(ABN_F1_R3_G8)) = 0 Then
            tbF1_R3_G8.Checked = False
        Else
            tbF1_R3_G8.Checked = True
        End If
        If Len(Trim(ABN_F1_R3_G9)) = 0 Then
            chkF1_R3_G9.Checked = False
        Else
            chkF1_R3_G9.Checked = True
        End If
        If Len(Trim(ABN_F1_R3_G10)) = 0 Then
            chkF1_R3_G10.Checked = False
        Else
            chkF1_R3_G10.Checked = True
        End If
        ' A non-blank condition or term also copies the passport date into the list date field.
        ' When both are present, the second copy writes the same value again.
        If Len(Trim(ABN_F1_R61_USL)) = 0 Then
            tbF1_R61_USL.Text = ""
        Else
            tbF1_R61_USL.Text = ABN_F1_R61_USL.Trim()
            tbF1_R63_D_LIST2.Text = tbD_PS.Text
        End If

        If Len(Trim(ABN_F1_R62_SROK)) = 0 Then
            cmbF1_R62_SROK.Text = ""
        Else
            cmbF1_R62_SROK.Text = ABN_F1_R62_SROK.Trim()
            tbF1_R63_D_LIST2.Text = tbD_PS.Text
        End If

        ' Clearing tbN_PS_MOD raises its TextChanged, which blanks the print-form label as well.
        tbN_PS_DR.Text = ABN_N_PS
        tbN_PS_MOD.Text = ""
        tbD_PS_MOD.Text = ""
        tbD_CLOSE_DR.Text = ABN_D_CLOSE_DR
        ' The balance amount and currency are overwritten only when the source is non-blank, so
        ' earlier contents survive otherwise. An unknown currency code gives FindStringExact -1,
        ' which clears the selection.
        If ABN_SALDO_SUMK_DR.Trim.Length > 0 Then
            tbSALDO_SUMK_DR.Text = ABN_SALDO_SUMK_DR
        End If
        If ABN_SALDO_VALK_DR.Trim.Length > 0 Then
            cmbSALDO_VALK.SelectedIndex = cmbSALDO_VALK.FindStringExact(ABN_SALDO_VALK_DR)
        End If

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
        ' FindStringExact returns -1 for a code that is not in the list, leaving the combo with no
        ' selection.
        cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(ABN_VID_USLUG)

    End Sub

    Private Sub tbD_PS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PS.KeyDown
        If e.KeyCode = Keys.Enter Then tbN_PS.Focus()
    End Sub

    Private Sub tbD_PS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PS.GotFocus
        tbD_PS.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' The date is first normalised by FormatInputDate, then compared through FormatDateForEqual
    ''' against the fixed cutoff. A date on or after the cutoff triggers a beep and a warning that
    ''' such passports use the new form, and focus is pulled back. The value itself is not cleared.
    ''' </summary>
    Private Sub tbD_PS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PS.LostFocus
        Call FormatInputDate(tbD_PS)

        If tbD_PS.Text.Trim.Length > 0 Then

            If FormatDateForEqual(tbD_PS.Text) >= FormatDateForEqual("01.10.2012") Then
                Beep()
                MsgBox("Начиная с " & "01.10.2012" & " ПС оформляется по новой форме с учётом Инструкции Банка России № 138-И.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Me.Text)
                Me.tbD_PS.Focus()
            End If

        End If
    End Sub


    Private Sub tbD_PS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_PS.TextChanged
        Call FiltrInputDate(tbD_PS)
    End Sub

    Private Sub tbF1_R61_USL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF1_R61_USL.GotFocus
        tbF1_R61_USL.SelectionLength = 0
    End Sub

    Private Sub tbF1_R61_USL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbF1_R61_USL.KeyDown
        If e.KeyCode = Keys.Enter Then cmbF1_R62_SROK.Focus()
    End Sub

    Private Sub tbF1_R62_SROK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then tbF1_R63_D_LIST2.Focus()
    End Sub

    Private Sub tbF1_R63_D_LIST2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF1_R63_D_LIST2.GotFocus
        tbF1_R63_D_LIST2.SelectionLength = 0
    End Sub

    Private Sub tbF1_R63_D_LIST2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbF1_R63_D_LIST2.KeyDown
        If e.KeyCode = Keys.Enter Then LbForFocus.Focus()
    End Sub

    Private Sub tbF1_R63_D_LIST2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbF1_R63_D_LIST2.TextChanged
        Call FiltrInputDate(tbF1_R63_D_LIST2)
    End Sub

    ''' <summary>
    ''' The result of FormatInputDateForTab is kept in RCFortbF1_R63_D_LIST2 for
    ''' LbForFocus_GotFocus. On False, focus is sent back so the date can be corrected.
    ''' </summary>
    Private Sub tbF1_R63_D_LIST2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF1_R63_D_LIST2.LostFocus

        RCFortbF1_R63_D_LIST2 = FormatInputDateForTab(tbF1_R63_D_LIST2)
        If RCFortbF1_R63_D_LIST2 = False Then tbF1_R63_D_LIST2.Focus()

    End Sub

    Private Sub cmbF1_R62_SROK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbF1_R62_SROK.KeyDown
        If e.KeyCode = Keys.Enter Then tbF1_R63_D_LIST2.Focus()
    End Sub

    Private Sub cmbF1_R62_SROK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbF1_R62_SROK.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' LbForFocus serves only as a relay target for Enter in the list date field. It reads the flag
    ''' set by that field's LostFocus. On True it moves on to the closing tab's date field;
    ''' otherwise it returns to the special information tab and the date field.
    ''' </summary>
    Private Sub LbForFocus_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LbForFocus.GotFocus
        If RCFortbF1_R63_D_LIST2 = True Then
            TabPS_Contract.SelectedTab = TabInfClosePs
            tbD_CLOSE.Focus()
        Else
            TabPS_Contract.SelectedTab = TabSpecInfo
            tbF1_R63_D_LIST2.Focus()
        End If

    End Sub

    ''' <summary>
    ''' A term of one to three characters is left-padded with zeros to four, for example "5" becomes
    ''' "0005" and "12" becomes "0012". Blank values and values of four or more characters are left
    ''' as they are. The text is then upper-cased in every case.
    ''' </summary>
    Private Sub cmbF1_R62_SROK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbF1_R62_SROK.LostFocus
        If cmbF1_R62_SROK.Text.Trim.Length > 0 And cmbF1_R62_SROK.Text.Trim.Length < 4 Then
            Dim F1_R62_SROK As String = cmbF1_R62_SROK.Text.PadLeft(4, CChar("0"))
            cmbF1_R62_SROK.Text = F1_R62_SROK
        End If

        cmbF1_R62_SROK.Text = cmbF1_R62_SROK.Text.ToUpper()  'Корректировка значения из-за применение форматировщиков
    End Sub

    ''' <summary>
    ''' The full contract number joins five trimmed parts with "/". For example, parts A, B, C, D
    ''' and E give "A/B/C/D/E", and an empty part leaves two slashes next to each other.
    ''' </summary>
    Private Sub BtnAutor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutor.Click
        Dim N_KONTRFull As String

        N_KONTRFull = tbN_PS.Text.Trim() & "/" & tbRegN1.Text.Trim() & "/" & tbRegN2.Text.Trim() & "/" & tbKodContract.Text.Trim() & "/" & tbRezerv.Text.Trim()

        ' The button caption doubles as the state: True asks FrmMDI_UK.Authorise to authorise,
        ' False to cancel. The caption is toggled only when Authorise returns True, so a failed
        ' call leaves the state unchanged. Changing either caption string would break this
        ' comparison.
        Dim sButton As Boolean ' авторизация ПС
        sButton = (BtnAutor.Text = "Авторизовать")
        If (FrmMDI_UK.Authorise(_resident_id, _ps_id, N_KONTRFull, sButton)) Then
            If (BtnAutor.Text = "Авторизовать") Then
                BtnAutor.Text = "Отменить авторизацию"
            Else
                BtnAutor.Text = "Авторизовать"
            End If

        End If
    End Sub

    ''' <summary>
    ''' Re-selects the current row on every repaint so its highlight follows the current row; -1 (no
    ''' row) is skipped.
    ''' </summary>
    Private Sub gridRAZRESH_Paint(sender As Object, e As PaintEventArgs) Handles gridRAZRESH.Paint
        If gridRAZRESH.CurrentRowIndex >= 0 Then gridRAZRESH.Select(gridRAZRESH.CurrentRowIndex)
    End Sub

    ''' <summary>
    ''' Enter goes to the permissions tab when it is enabled, and otherwise to the additional
    ''' information tab.
    ''' </summary>
    Private Sub cmbVID_USLUG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVID_USLUG.KeyDown
        If e.KeyCode = Keys.Enter Then
            If TabRazreshenia.Enabled = True Then
                TabPS_Contract.SelectedTab = TabRazreshenia
                tbN_RAZR.Focus()
            Else
                TabPS_Contract.SelectedTab = TabDopInformation
                tbN_PS_OLD.Focus()
            End If
        End If
    End Sub

    Private Sub cmbVID_USLUG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVID_USLUG.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Resolves typed text to an exact list entry when focus leaves. Text with no match gives index
    ''' -1. Reporting the error is left to the Validated handler.
    ''' </summary>
    Private Sub cmbVID_USLUG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVID_USLUG.LostFocus
        If (Len(cmbVID_USLUG.Text.Trim()) <> 0) Then
            cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(cmbVID_USLUG.Text.Trim())
        End If
    End Sub

    ''' <summary>
    ''' Runs after validation. An unknown code shows an error, switches back to the contract
    ''' requisites tab and returns focus to the combo. A blank code is accepted without a check.
    ''' </summary>
    Private Sub cmbVID_USLUG_Validated(sender As Object, e As EventArgs) Handles cmbVID_USLUG.Validated

        If cmbVID_USLUG.Text.Trim.Length <> 0 Then

            cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(cmbVID_USLUG.Text.Trim())

            If cmbVID_USLUG.SelectedIndex < 0 Then
                MsgError("Код вида работ, услуг, результатов интеллектуальной деятельности отсутствует в справочнике.", "Сообщение")
                TabPS_Contract.SelectedTab = TabContractRekvizit
                cmbVID_USLUG.Focus()
            End If

        End If

    End Sub

    ''' <summary>
    ''' The tooltip shows NAME_USLUG from the row of DS_VID_USLUG's first table that sits at the
    ''' same position as the matching item. For example, if the trimmed text "X" is item 3, row 3's
    ''' name is shown. This assumes the items and table rows share one order. Text with no exact
    ''' item match clears the tooltip.
    ''' </summary>
    Private Sub cmbVID_USLUG_TextChanged(sender As Object, e As EventArgs) Handles cmbVID_USLUG.TextChanged

        Dim curKodUslug As String = cmbVID_USLUG.Text.Trim
        Dim curKodUslugIndex As Integer = cmbVID_USLUG.Items.IndexOf(curKodUslug)

        If curKodUslugIndex >= 0 Then
            TTKodUsl.SetToolTip(cmbVID_USLUG, (DS_VID_USLUG.Tables(0).Rows(curKodUslugIndex))("NAME_USLUG").ToString)
        Else
            TTKodUsl.SetToolTip(cmbVID_USLUG, "")
        End If

    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure. Each failure beeps, shows a message,
    ''' opens the resident tab, focuses the field at fault and returns False; True is returned only
    ''' when every check passes. The rules are: a name is required; an OGRN, if given, has 13 or 15
    ''' characters; and the OGRN and registry date are both given or both blank. For example, a
    ''' 14-character OGRN fails the second check, and a 13-character OGRN with no date fails the
    ''' third.
    ''' </summary>
    Private Function CheckResidentRekv() As Boolean
        Dim StrRetern As Boolean = False

        If tbNameR.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует наименование Клиента Банка.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Text)
            TabPS_Contract.SelectedTab = TabResidentRekvizit
            tbNameR.Focus()

        ElseIf tbOGRN.Text.Trim.Length <> 0 AndAlso (tbOGRN.Text.Trim.Length <> 13 And tbOGRN.Text.Trim.Length <> 15) Then
            Beep()
            MsgBox("ОГРН Клиента Банка указан не полностью." & Chr(13) & Chr(10) &
                       "ОГРН Клиента Банка должен быть 13 или 15 символов.",
                       MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Text)
            TabPS_Contract.SelectedTab = TabResidentRekvizit
            tbOGRN.Focus()

        ElseIf tbOGRN.Text.Trim.Length > 0 And tbDGR.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата внесения записи в государственный реестр.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Text)
            TabPS_Contract.SelectedTab = TabResidentRekvizit
            tbDGR.Focus()

        ElseIf tbOGRN.Text.Trim.Length = 0 And tbDGR.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Отсутствует основной государственный регистрационный номер.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Text)
            TabPS_Contract.SelectedTab = TabResidentRekvizit
            tbOGRN.Focus()

        Else
            StrRetern = True
        End If

        Return StrRetern

    End Function


#Region " Реквизиты Резидентов "

#Region " Обработчики событий компонентов на TabPage Реквизиты резидента "

    Private Sub tbNameR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNameR.GotFocus
        tbNameR.SelectionLength = 0
    End Sub

    Private Sub tbSub_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSub.GotFocus
        tbSub.SelectionLength = 0
    End Sub

    Private Sub tbRegion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbRegion.GotFocus
        tbRegion.SelectionLength = 0
    End Sub

    Private Sub tbCity_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCity.GotFocus
        tbCity.SelectionLength = 0
    End Sub

    Private Sub tbPunkt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPunkt.GotFocus
        tbPunkt.SelectionLength = 0
    End Sub

    Private Sub tbStreet_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbStreet.GotFocus
        tbStreet.SelectionLength = 0
    End Sub

    Private Sub tbHouse_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbHouse.GotFocus
        tbHouse.SelectionLength = 0
    End Sub

    Private Sub tbKorpus_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbKorpus.GotFocus
        tbKorpus.SelectionLength = 0
    End Sub

    Private Sub tbOffice_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbOffice.GotFocus
        tbOffice.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' OGRN, INN and KPP are filtered as numbers while typing, and the registry date is filtered as
    ''' a date and formatted on leaving.
    ''' </summary>
    Private Sub tbOGRN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbOGRN.GotFocus
        tbOGRN.SelectionLength = 0
    End Sub

    Private Sub tbOGRN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbOGRN.TextChanged
        Call FiltrInputNumber(tbOGRN)
    End Sub

    Private Sub tbDGR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDGR.GotFocus
        tbDGR.SelectionLength = 0
    End Sub

    Private Sub tbDGR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDGR.LostFocus
        Call FormatInputDate(tbDGR)
    End Sub

    Private Sub tbDGR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDGR.TextChanged
        Call FiltrInputDate(tbDGR)
    End Sub

    Private Sub tbINN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbINN.GotFocus
        tbINN.SelectionLength = 0
    End Sub

    Private Sub tbINN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbINN.TextChanged
        Call FiltrInputNumber(tbINN)
    End Sub

    Private Sub tbKPP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbKPP.GotFocus
        tbKPP.SelectionLength = 0
    End Sub

    Private Sub tbKPP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbKPP.TextChanged
        Call FiltrInputNumber(tbKPP)
    End Sub

    ''' <summary>
    ''' Enter is marked handled and moves focus forward in tab order. Only tab stops are used,
    ''' nested containers are searched, and the search wraps past the last control.
    ''' </summary>
    Private Sub tbNameR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNameR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbSub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSub.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbRegion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbRegion.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbCity.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbPunkt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPunkt.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbStreet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbStreet.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbHouse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbHouse.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbKorpus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbKorpus.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub


    Private Sub tbOffice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbOffice.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbOGRN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbOGRN.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbDGR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDGR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbINN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbINN.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the KPP field leaves the tab order and jumps to the contract requisites tab's find
    ''' button.
    ''' </summary>
    Private Sub tbKPP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbKPP.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabPS_Contract.SelectedTab = TabContractRekvizit
            btnFindDogovor.Focus()
        End If
    End Sub

    Private Sub BtnRekvFromSprav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRekvFromSprav.Click
        FillTabResidentRekvizit()
    End Sub

#End Region

#End Region

#Region " Cведения о закрываемом ПС "

#Region " Обработчики событий компонентов на TabPage Cведения о закрываемом ПС "

    ''' <summary>
    ''' Enter in the closing date moves on to the balance currency.
    ''' </summary>
    Private Sub tbD_CLOSE_DR_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_CLOSE_DR.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbSALDO_VALK.Focus()

        End If
    End Sub


    Private Sub tbD_CLOSE_DR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE_DR.GotFocus
        tbD_CLOSE_DR.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' The closing date is filtered while typing and reformatted on leaving, the same pair used for
    ''' the other date fields.
    ''' </summary>
    Private Sub tbD_CLOSE_DR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_CLOSE_DR.TextChanged
        Call FiltrInputDate(tbD_CLOSE_DR)
    End Sub

    Private Sub tbD_CLOSE_DR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE_DR.LostFocus
        Call FormatInputDate(tbD_CLOSE_DR)
    End Sub

#End Region

#End Region

#Region " Дополнительная информация "

#Region " Обработчики событий компонентов на TabPage Дополнительная информация "

    ''' <summary>
    ''' Enter in this date field jumps back to the start of the resident requisites tab.
    ''' </summary>
    Private Sub tbD_PRED_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabPS_Contract.SelectedTab = TabResidentRekvizit
            tbNameR.Focus()
        End If
    End Sub

    Private Sub tbD_PRED_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED.GotFocus
        tbD_PRED.SelectionLength = 0
    End Sub

    Private Sub tbD_PRED_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED.LostFocus
        Call FormatInputDate(tbD_PRED)
    End Sub

    Private Sub tbD_PRED_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_PRED.TextChanged
        Call FiltrInputDate(tbD_PRED)
    End Sub


    Private Sub tbD_PRED_PEREOF_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_PEREOF.GotFocus
        tbD_PRED_PEREOF.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Enter goes to the note field, whose own Enter handler then continues to the special
    ''' information tab.
    ''' </summary>
    Private Sub tbD_PRED_PEREOF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED_PEREOF.KeyDown
        If e.KeyCode = Keys.Enter Then tbPRIM.Focus()
    End Sub

    Private Sub tbD_PRED_PEREOF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_PEREOF.LostFocus
        Call FormatInputDate(tbD_PRED_PEREOF)
    End Sub

#End Region

#End Region

End Class

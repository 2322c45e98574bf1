' Handles the balance and contract section of the contract form. Date and sum boxes are filtered
' on every change, reformatted when they lose focus, and chained by Enter into a fixed focus
' order. Filling tbN_PS_DR enables the closing date, currency and sum controls, and their
' EnabledChanged handlers wipe those values when they are disabled, unless EnabledChangedByForm
' says otherwise. Selecting, adding, editing and clearing a contract all work on the shared
' _dog_id/_dog_npp pair, and a changed pair is reloaded into the fields through
' Read_DOGOVOR(False).
Imports System.Data.SqlClient
Imports BCCAS.Data

Partial Public Class FrmPS_Contract
    Inherits System.Windows.Forms.Form

    'при нажатии кнопки "Добавить договор- зависит от выбранного в cmbKodContract.SelectedIndex
    '("1"-"Период")-договор для которого только дата подписания дополнительного соглашения или договора определяют пролонгацию последнего; 
    '("2"- "Бессрочный")-договор 

    Private Sub tbD_PRED_PEREOF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_PEREOF.TextChanged
        ' The date filter runs on every keystroke; final formatting of date boxes happens in their
        ' LostFocus handlers.
        Common.FiltrInputDate(tbD_PRED_PEREOF)
    End Sub

    ''' <summary>
    ''' Enter moves focus from the currency combo to the sum box; the KeyPress handler below marks
    ''' the carriage return as handled so the combo does not also process it.
    ''' </summary>
    Private Sub cmbSALDO_VALK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbSALDO_VALK.KeyDown
        If e.KeyCode = Keys.Return Then
            tbSALDO_SUMK_DR.Focus()
        End If
    End Sub

    Private Sub tbSALDO_SUMK_DR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSALDO_SUMK_DR.GotFocus
        ' Clearing the selection on entry keeps the first keystroke from replacing the whole
        ' existing value.
        tbSALDO_SUMK_DR.SelectionLength = 0
    End Sub

    Private Sub tbSALDO_SUMK_DR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSALDO_SUMK_DR.KeyDown
        If e.KeyCode = Keys.Return Then
            tbPRIM.Focus()
        End If
    End Sub

    Private Sub tbSALDO_SUMK_DR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSALDO_SUMK_DR.LostFocus
        ' Characters are only filtered while typing; the sum is reformatted once, when focus
        ' leaves the box.
        Common.FormatInputSum(tbSALDO_SUMK_DR, 16)
    End Sub

    Private Sub tbSALDO_SUMK_DR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSALDO_SUMK_DR.TextChanged
        Common.FiltrInputSumMinus(tbSALDO_SUMK_DR)
    End Sub

    Private Sub cmbSALDO_VALK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbSALDO_VALK.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbSALDO_VALK_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSALDO_VALK.SelectedIndexChanged
        Dim sName As String = ""
        ' A return of 0 means the lookup succeeded; on any other result the name box is emptied so
        ' a stale currency name never stays next to a new code.
        If VK.VALW_GetName(cmbSALDO_VALK.Text.Trim(), sName) = 0 Then
            tbSALDO_VALK.Text = sName
            Return
        End If
        tbSALDO_VALK.Text = ""
    End Sub

    Private Sub cmbSALDO_VALK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSALDO_VALK.Validated
        If cmbSALDO_VALK.Text.Trim().Length > 0 Then
            ' FindStringExact gives -1 when no item matches, so an unknown code leaves
            ' SelectedIndex negative, the error is shown and focus returns to the combo; blank
            ' text skips the check entirely.
            cmbSALDO_VALK.SelectedIndex = cmbSALDO_VALK.FindStringExact(cmbSALDO_VALK.Text.Trim())
            If cmbSALDO_VALK.SelectedIndex < 0 Then
                Common.MsgError("Код валюты отсутствует в списке.", "Сообщение")
                cmbSALDO_VALK.Focus()
            End If
        End If
    End Sub

    Private Sub tbN_PS_DR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_PS_DR.TextChanged
        ' Only a non-empty number unlocks the dependent fields; emptying it disables them, and
        ' their EnabledChanged handlers then clear what was typed.
        If tbN_PS_DR.Text.Trim().Length > 0 Then
            tbD_CLOSE_DR.Enabled = True
            cmbSALDO_VALK.Enabled = True
            tbSALDO_SUMK_DR.Enabled = True
            Return
        End If
        tbD_CLOSE_DR.Enabled = False
        cmbSALDO_VALK.Enabled = False
        tbSALDO_SUMK_DR.Enabled = False
    End Sub

    Private Sub tbD_CLOSE_DR_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE_DR.EnabledChanged
        ' When EnabledChangedByForm returns True the contents are kept, so a disable done by the
        ' form itself does not wipe loaded data.
        If EnabledChangedByForm() Then Exit Sub
        If Not tbD_CLOSE_DR.Enabled Then
            tbD_CLOSE_DR.Text = ""
        End If
    End Sub

    Private Sub cmbSALDO_VALK_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSALDO_VALK.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Not cmbSALDO_VALK.Enabled Then
            ' Both the code and its displayed name are cleared so they cannot disagree.
            cmbSALDO_VALK.Text = ""
            tbSALDO_VALK.Text = ""
        End If
    End Sub

    Private Sub tbSALDO_SUMK_DR_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSALDO_SUMK_DR.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Not tbSALDO_SUMK_DR.Enabled Then
            tbSALDO_SUMK_DR.Text = ""
        End If
    End Sub

    Private Sub BtnPS_MOD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPS_MOD.Click
        ' D_PS is assigned through the class name before the dialog opens; after it closes,
        ' Read_Last_Pereof_PS always refreshes, whatever was done in the dialog.
        Dim frm As New FrmPS_MOD(_resident_id, _ps_id, PrReadOnly, False)
        FrmPS_MOD.D_PS = tbD_PS.Text.Trim()
        frm.ShowDialog()
        Read_Last_Pereof_PS()
    End Sub

    Private Sub tbD_SIGN_PEREOF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SIGN_PEREOF.TextChanged
        Common.FiltrInputDate(tbD_SIGN_PEREOF)
    End Sub

    Private Sub tbD_SIGN_PEREOF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_SIGN_PEREOF.KeyDown
        If e.KeyCode = Keys.Return Then
            tbPRIM.Focus()
        End If
    End Sub

    Private Sub tbD_SIGN_PEREOF_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SIGN_PEREOF.GotFocus
        tbD_SIGN_PEREOF.SelectionLength = 0
    End Sub

    Private Sub tbD_SIGN_PEREOF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SIGN_PEREOF.LostFocus
        Common.FormatInputDate(tbD_SIGN_PEREOF, True)
    End Sub

    Private Sub btnFindDogovor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindDogovor.Click
        ' Zero is passed when no contract is set, and the last argument is the first character of
        ' cmbKodContract as a number (for example "1 - Период" gives 1), or -1 when the combo is
        ' empty.
        Dim frm As New FrmDogovorSelection(MDI.MDIForm.UK, _resident_id, _ps_id, CInt(IIf(_dog_id > 0, _dog_id, 0)), CInt(IIf(_dog_npp > 0, _dog_npp, 0)), If(cmbKodContract.Text.Length > 0, CInt(cmbKodContract.Text.Substring(0, 1)), -1))
        frm.ShowDialog()
        If frm.DOGOVOR_INFO IsNot Nothing Then
            Dim row As DataGridViewRow = frm.DOGOVOR_INFO
            ' The contract is reloaded only if none was set or the id or npp differs; for example,
            ' with 5/1 loaded, choosing 5/2 reloads, while choosing 5/1 again leaves the fields as
            ' they are.
            If _dog_id = 0 Or Not (CInt(row.Cells("DOG_ID").FormattedValue) = _dog_id) Or Not (CInt(row.Cells("DOG_NPP").FormattedValue) = _dog_npp) Then
                _dog_id = CInt(row.Cells("DOG_ID").FormattedValue)
                _dog_npp = CInt(row.Cells("DOG_NPP").FormattedValue)
                _dog_type = CStr(row.Cells("VID_KONTR").FormattedValue)
                Read_DOGOVOR(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter steps through the supplementary agreement number, its date, then the currency code.
    ''' </summary>
    Private Sub tbN_DOPSOGL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_DOPSOGL.KeyDown
        If e.KeyCode = Keys.Return Then
            tbD_DOPSOGL.Focus()
        End If
    End Sub

    Private Sub tbN_DOPSOGL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_DOPSOGL.GotFocus
        tbN_DOPSOGL.SelectionLength = 0
    End Sub

    Private Sub tbD_DOPSOGL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_DOPSOGL.GotFocus
        tbD_DOPSOGL.SelectionLength = 0
    End Sub

    Private Sub tbD_DOPSOGL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_DOPSOGL.KeyDown
        If e.KeyCode = Keys.Return Then
            tbKVALK.Focus()
        End If
    End Sub

    Private Sub tbD_DOPSOGL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_DOPSOGL.LostFocus
        Common.FormatInputDate(tbD_DOPSOGL, True)
    End Sub

    Private Sub tbD_DOPSOGL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_DOPSOGL.TextChanged
        Common.FiltrInputDate(tbD_DOPSOGL)
    End Sub

    Private Sub cmbO_CLOSE_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbO_CLOSE.SelectedIndexChanged
        If cmbO_CLOSE.SelectedIndex >= 0 Then
            ' ArrayOsnClosePS is indexed in step with the combo items, so each position must have
            ' a matching tooltip text.
            TTKodUsl.SetToolTip(cmbO_CLOSE, ArrayOsnClosePS(cmbO_CLOSE.SelectedIndex))
            Return
        End If
        TTKodUsl.SetToolTip(cmbO_CLOSE, "")
    End Sub

    Private Sub cmbO_CLOSE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbO_CLOSE.TextChanged
        Dim sText As String = cmbO_CLOSE.Text.Trim()
        ' Typed text that exactly matches an item gets that item's tooltip even without a
        ' selection change; anything else clears the tooltip.
        If cmbO_CLOSE.Items.IndexOf(sText) >= 0 Then
            TTKodUsl.SetToolTip(cmbO_CLOSE, ArrayOsnClosePS(cmbO_CLOSE.Items.IndexOf(sText)))
            Return
        End If
        TTKodUsl.SetToolTip(cmbO_CLOSE, "")
    End Sub

    Private Sub BtnClrDogovor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClrDogovor.Click
        ' Resetting the ids makes the next selection reload unconditionally; emptying tbN_KONTR
        ' also disables the edit and clear buttons through its TextChanged handler.
        _dog_id = 0
        _dog_npp = 0
        tbInPartner.Text = ""
        tbCountry.Text = ""
        tbKod.Text = ""
        tbN_KONTR.Text = ""
        tbD_KONTR.Text = ""
        tbN_DOPSOGL.Text = ""
        tbD_DOPSOGL.Text = ""
        tbKVALK.Text = ""
        tbNameValw.Text = ""
        tbSUMK.Text = ""
        tbD_END.Text = ""
        tbR3_G7.Text = ""
        tbF1_R3_G8.Checked = False
        chkF1_R3_G9.Checked = False
        chkF1_R3_G10.Checked = False
        cmbVID_USLUG.Text = ""
    End Sub

    Private Sub tbN_PS_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_PS.Validated
        ' The number is stored upper-cased once input is validated.
        tbN_PS.Text = tbN_PS.Text.ToUpper()
    End Sub

    Private Sub btnSelectVID_USLUG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectVID_USLUG.Click
        Dim frm As New FrmVidopOrVid_Uslug("28.10.2008", "")
        ' Common.sKOD is cleared before the dialog so that a still-empty value afterwards means
        ' nothing was picked, and the current service code is kept.
        Common.sKOD = ""
        If cmbVID_USLUG.Text.Trim().Length > 0 Then
            frm.sKODForFind = cmbVID_USLUG.Text.Trim()
        Else
            frm.sKODForFind = ""
        End If
        frm.Tag = "List_VID_USLUG"
        frm.ShowDialog()
        If Common.sKOD.Trim().Length > 0 Then
            cmbVID_USLUG.Text = Common.sKOD
        End If
    End Sub

    Private Sub btnAddDogovor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddDogovor.Click
        DOGOVORAdd()
    End Sub

    Private Sub DOGOVORAdd()
        ' New ids are accepted only when both are positive and the pair differs from the current
        ' one; for example, a dialog returning 7/1 while 7/1 is loaded causes no reload.
        Dim frm As New FrmDOGOVOR_Contract(Action.Insert, _resident_id, _dog_id, _dog_npp, True, tbKodContract.Text.Trim(), True)
        frm.ShowDialog()
        If frm.NewDOG_ID > 0 And frm.NewDOG_NPP > 0 And (Not (_dog_id = frm.NewDOG_ID) Or Not (_dog_npp = frm.NewDOG_NPP)) Then
            _dog_id = frm.NewDOG_ID
            _dog_npp = frm.NewDOG_NPP
            Read_DOGOVOR(False)
        End If
    End Sub

    Private Sub btnEditDogovor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditDogovor.Click
        DOGOVOREdit()
    End Sub

    Private Sub DOGOVOREdit()
        Dim frm As New FrmDOGOVOR_Contract(Action.Edit, _resident_id, _dog_id, _dog_npp, True, "", True)
        frm.ShowDialog()
        ' The contract is reloaded after every edit dialog, even if nothing was saved.
        Read_DOGOVOR(False)
    End Sub

    Private Sub tbN_KONTR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_KONTR.TextChanged
        ' Edit and clear are available only while a contract number is displayed.
        If tbN_KONTR.Text.Trim().Length > 0 Then
            btnEditDogovor.Enabled = True
            BtnClrDogovor.Enabled = True
            Return
        End If
        btnEditDogovor.Enabled = False
        BtnClrDogovor.Enabled = False
    End Sub

    Private Sub tbInPartner_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbInPartner.TextChanged
    End Sub

    Private Sub tbD_PS_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PS.Validated
    End Sub

    Private Sub tbKVALK_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbKVALK.TextChanged
        Dim sName As String = ""
        Dim sShortName As String = ""
        ' The name is emptied first, so a failed lookup or a partial code leaves it blank; unlike
        ' the balance currency, the code is looked up untrimmed.
        tbNameValw.Text = ""
        If VK.ReadValutaName(tbKVALK.Text, sName, sShortName) = 0 Then
            tbNameValw.Text = sName
        End If
    End Sub

    Private Sub cmbVID_USLUG_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVID_USLUG.SelectedIndexChanged
        If cmbVID_USLUG.SelectedIndex >= 0 Then
            ' Rows of the first table in DS_VID_USLUG are expected in the same order as the combo
            ' items, since the selected index is used as the row index.
            TTKodUsl.SetToolTip(cmbVID_USLUG, DS_VID_USLUG.Tables(0).Rows(cmbVID_USLUG.SelectedIndex)("NAME_USLUG").ToString())
            Return
        End If
        TTKodUsl.SetToolTip(cmbVID_USLUG, "")
    End Sub

End Class

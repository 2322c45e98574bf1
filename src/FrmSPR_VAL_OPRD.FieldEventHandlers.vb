' Event handlers for a partial Windows Forms entry form. The cmbPS selection drives most of the
' form: it reloads the operation-code list (cmbKODOP/DS_KODOP) with a filter taken from one
' character of the cmbPS text, and reloads the currency list (cmbVALK/cmbNameVALK). Each code
' combo and its name combo mirror each other's SelectedIndex, so each pair must hold matching
' items in the same order. Several datasets (DS_PS, DS_KODOP, DS_SPR, DS_UpolnomBID,
' DS_UpolnomRID) are read by combo index, so their row order must match their combo's item order.
' Leaving the amount fields recomputes the rate in tbKKURS. Enter-key handlers move focus along a
' fixed chain of fields.
Imports System.Data.SqlClient

Partial Public Class FrmSPR_VAL_OPRD
    Inherits System.Windows.Forms.Form

#Region " Объявление переменных "


#End Region 'Объявление переменных

#Region " Закрытие формы "
    ''' <summary>
    ''' Marking the carriage-return keypress as handled stops the combo from processing the Enter
    ''' character itself; no other key is affected.
    ''' </summary>
    Private Sub cmbPS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPS.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.vbCr Then
            e.Handled = True
        End If
    End Sub
#End Region 'Закрытие формы

#Region " Обработка полей кода операции "
    '--------------------------------------------------------------------------------
    Private Sub cmbKODOP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODOP.Validated

        ' The tooltip is cleared only when the code text is blank; non-blank text keeps whatever
        ' tooltip cmbKODOP_SelectedIndexChanged last set.
        If cmbKODOP.Text.Trim.Length > 0 Then

        Else
            ToolTipKODOP.SetToolTip(Me.cmbKODOP, "")
        End If

    End Sub

    Private Sub cmbKODOP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODOP.LostFocus
        ' Clearing the selection length keeps the text from staying highlighted after focus leaves
        ' the combo.
        cmbKODOP.SelectionLength = 0

        If Len(Trim(cmbKODOP.Text)) = 0 Then Exit Sub
        ' FindStringExact returns -1 when no item matches the trimmed text, so unmatched text
        ' leaves no item selected; a change of index also runs cmbKODOP_SelectedIndexChanged,
        ' which refreshes the tooltip.
        cmbKODOP.SelectedIndex = cmbKODOP.FindStringExact(cmbKODOP.Text.Trim)

    End Sub

    Private Sub cmbVALP_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbVALP.SelectedIndexChanged
        ' This handler and cmbNameVALP_SelectedIndexChanged call each other, but the loop stops
        ' after one step because assigning an unchanged SelectedIndex raises no event; an index
        ' past the name combo's item count would throw.
        cmbNameVALP.SelectedIndex = cmbVALP.SelectedIndex
    End Sub

    Private Sub cmbNameVALP_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbNameVALP.SelectedIndexChanged
        cmbVALP.SelectedIndex = cmbNameVALP.SelectedIndex
    End Sub

    ''' <summary>
    ''' Blank text clears the name combo; otherwise the text must match an item exactly, and
    ''' selecting it updates the name combo through cmbVALP_SelectedIndexChanged.
    ''' </summary>
    Private Sub cmbVALP_Validated(sender As Object, e As System.EventArgs) Handles cmbVALP.Validated
        If Len(Trim(cmbVALP.Text)) = 0 Then
            cmbNameVALP.SelectedIndex = -1
            Exit Sub
        End If

        cmbVALP.SelectedIndex = cmbVALP.FindStringExact(cmbVALP.Text.Trim)
        ' On no match an error is shown, focus is sent back to the code combo, and the name combo
        ' is cleared so it cannot show a name for an unknown code.
        If cmbVALP.SelectedIndex < 0 Then
            Common.MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
            cmbVALP.Focus()
            cmbNameVALP.SelectedIndex = -1
            Exit Sub
        End If

    End Sub
#End Region 'Обработка полей кода операции

    ''' <summary>
    ''' The selected index is also the row index into DS_PS.Tables(0), so the cmbPS items must be in
    ''' that table's row order.
    ''' </summary>
    Private Sub cmbPS_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbPS.SelectedIndexChanged


        Dim iRowCount As Integer
        Dim iRow As Integer

        iRow = cmbPS.SelectedIndex
        ' Both conditions must hold: a selected item whose trimmed text is exactly 22 characters
        ' long; for example, 21 characters with an item selected still falls into the Else branch.
        If iRow >= 0 And Len(cmbPS.Text.Trim) = 22 Then
            '=================================================================================================
            ' Для заполнения кодов операций
            cmbKODOP.Items.Clear()
            ' DS_KODOP is cleared together with the items so that row i of its first table stays
            ' aligned with item i, which cmbKODOP_SelectedIndexChanged relies on for the tooltip.
            DS_KODOP.Clear()
            ' Substring(19, 1) is the twentieth character of the trimmed text, which the length
            ' check above guarantees exists; it is the filter passed to Read_VIDOP_DS_2.
            iRowCount = VK.Read_VIDOP_DS_2(Me.cmbKODOP, DS_KODOP, cmbPS.Text.Trim.Substring(19, 1), "30.09.2012")
            If iRowCount = 0 Then cmbKODOP.SelectedIndex = -1
            ' The tuning button is enabled only here and in cmbPS_Validated, always together with
            ' a code list loaded through the same twentieth-character filter.
            btnTuningKODOP.Enabled = True
            '=================================================================================================
            ' Для заполнения валют
            cmbVALK.Items.Clear()
            cmbNameVALK.Items.Clear()
            ' The currency list is loaded for the PS_ID of the selected DS_PS row, replacing the
            ' full list loaded by cmbPS_Validated when cmbPS is blank.
            VK.PSVALWRead(_resident_id, CInt(DS_PS.Tables(0).Rows(iRow)("PS_ID")), Me.cmbVALK, Me.cmbNameVALK)

            ' A null KVALK clears the currency selection; otherwise the stored code is written
            ' into the combo text.
            If IsDBNull(DS_PS.Tables(0).Rows(iRow)("KVALK")) Then
                cmbVALK.SelectedIndex = -1
            Else
                cmbVALK.Text = DS_PS.Tables(0).Rows(iRow)("KVALK").ToString.Trim
            End If

            ' The name is copied from NAMEV on its own, so the name combo shows the row's stored
            ' name even if it is not among the loaded items.
            If IsDBNull(DS_PS.Tables(0).Rows(iRow)("NAMEV")) Then
                cmbNameVALK.Text = ""
            Else
                cmbNameVALK.Text = DS_PS.Tables(0).Rows(iRow)("NAMEV").ToString.Trim
            End If
            '=================================================================================================
        Else
            ' With no usable selection the code list is reloaded with the filter "0" and tuning is
            ' disabled, matching the blank-text path in cmbPS_Validated.
            cmbKODOP.Items.Clear()
            DS_KODOP.Clear()
            iRowCount = VK.Read_VIDOP_DS_2(Me.cmbKODOP, DS_KODOP, "0", "30.09.2012")
            If iRowCount = 0 Then cmbKODOP.SelectedIndex = -1
            btnTuningKODOP.Enabled = False

            '=================================================================================================
            ' Для Очистки валют
            cmbVALK.SelectedIndex = -1
        End If

    End Sub

    ''' <summary>
    ''' Three outcomes: blank text resets both lists to their unfiltered loads; text matching no
    ''' item shows an error and returns focus; a matching 22-character text reloads the operation
    ''' codes while keeping the code already entered.
    ''' </summary>
    Private Sub cmbPS_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPS.Validated
        Dim iRowCount As Integer

        If Len(Trim(cmbPS.Text)) = 0 Then
            cmbKODOP.Items.Clear()
            DS_KODOP.Clear()
            iRowCount = VK.Read_VIDOP_DS_2(Me.cmbKODOP, DS_KODOP, "0", "30.09.2012")
            If iRowCount = 0 Then cmbKODOP.SelectedIndex = -1
            btnTuningKODOP.Enabled = False

            '=================================================================================================
            ' Для очистки валют
            cmbVALK.Items.Clear()
            cmbNameVALK.Items.Clear()
            ' VALWRead_For_2 fills both currency combos without a cmbPS filter; the text is
            ' blanked only when it loads nothing.
            iRowCount = VK.VALWRead_For_2(Me.cmbVALK, Me.cmbNameVALK)
            If iRowCount = 0 Then
                cmbVALK.Text = ""
                cmbNameVALK.Text = ""

            End If

            Exit Sub
        End If

        ' If this changes the index, the assignment itself runs cmbPS_SelectedIndexChanged, so
        ' codes and currencies are already reloaded before the checks below.
        cmbPS.SelectedIndex = cmbPS.FindStringExact(Trim(cmbPS.Text))
        If cmbPS.SelectedIndex < 0 Then
            Common.MsgError("Паспорт сделки не найден.", "Сообщение")
            cmbPS.Focus()
            ' Clearing the currency selection also clears the name through
            ' cmbVALK_SelectedIndexChanged.
            cmbVALK.SelectedIndex = -1
            Exit Sub
        End If

        If cmbPS.SelectedIndex >= 0 And Len(cmbPS.Text.Trim) = 22 Then
            ' The entered code is saved before the list is rebuilt so it can be reselected in the
            ' new list.
            Dim sKODOP As String = cmbKODOP.Text.Trim
            cmbKODOP.Items.Clear()
            DS_KODOP.Clear()
            iRowCount = VK.Read_VIDOP_DS_2(Me.cmbKODOP, DS_KODOP, cmbPS.Text.Trim.Substring(19, 1), "30.09.2012")
            If iRowCount = 0 Then cmbKODOP.SelectedIndex = -1
            ' A saved code missing from the rebuilt list makes FindStringExact return -1, leaving
            ' no code selected.
            If sKODOP.Length > 0 Then cmbKODOP.SelectedIndex = cmbKODOP.FindStringExact(sKODOP)
            btnTuningKODOP.Enabled = True
        End If


        '*****************************************************************************************
    End Sub
    '--------------------------------------------------------------------------------
    '******************************************************************************************
    '
    'Программный код
    '
    '******************************************************************************************

#Region " Выход "
    '--------------------------------------------------------------------------------
    Private Sub cmbExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        Me.Close()
    End Sub
    '--------------------------------------------------------------------------------
#End Region ' Выход

#Region " Обработка полей даты "
    '--------------------------------------------------------------------------------
    Private Sub tbD_SPR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SPR.TextChanged
        ' Filtering runs on every text change, while FormatInputDate below runs only when focus
        ' leaves the box.
        FiltrInputDate(Me.tbD_SPR)
    End Sub

    Private Sub tbD_SPR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SPR.LostFocus
        FormatInputDate(Me.tbD_SPR, True)
    End Sub
    '--------------------------------------------------------------------------------
#End Region ' Обработка полей даты

    '--------------------------------------------------------------------------------
    Private Sub tbSUMP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP.TextChanged
        ' The sum fields follow the same split: FiltrInputSum on each change, FormatInputSum on
        ' leaving.
        FiltrInputSum(Me.tbSUMP)
    End Sub

    Private Sub tbSUMP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP.LostFocus
        FormatInputSum(Me.tbSUMP, 16)
    End Sub

    '-------------------------------------------------------------------
    Private Sub tbSUMK_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.TextChanged
        FiltrInputSum(Me.tbSUMK)
    End Sub

    Private Sub tbSUMK_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.GotFocus
        ' Entering the box with nothing selected means typing does not replace the whole existing
        ' amount.
        tbSUMK.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' After formatting, the rate is either forced to 1 for equal currencies or derived from the
    ''' two amounts; if either amount is blank the rate is left unchanged.
    ''' </summary>
    Private Sub tbSUMK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.LostFocus
        FormatInputSum(Me.tbSUMK, 16)

        ' Equal non-blank payment and contract currency codes make the contract amount equal to
        ' the payment amount, overwriting what was just typed.
        If Len(Trim(cmbVALP.Text)) > 0 And Trim(cmbVALP.Text) = Trim(cmbVALK.Text) Then
            tbKKURS.Text = CDec("1").ToString("N8")
            tbSUMK.Text = tbSUMP.Text
        Else
            If Len(tbSUMP.Text.Trim) > 0 And Len(tbSUMK.Text.Trim) > 0 Then
                ' Worked example: SUMP 1000 and SUMK 73500 give 73500 / 1000 = 73.5, shown as
                ' 73.50000000 with N8; a zero or negative SUMP gives a rate of 0 instead of
                ' dividing.
                If CDec(tbSUMP.Text.Trim) > 0 Then
                    tbKKURS.Text = (CDec(tbSUMK.Text) / CDec(tbSUMP.Text)).ToString("N8")
                Else
                    tbKKURS.Text = CDec("0").ToString("N8")
                End If
            End If
        End If
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub tbKKURS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbKKURS.GotFocus
        ' As with tbSUMK, no text is selected on entry, so typing does not replace the whole rate.
        tbKKURS.SelectionLength = 0
    End Sub

    Private Sub tbKKURS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbKKURS.TextChanged
        ' The rate box uses the KOEF variants of the filter and format helpers, unlike the sum
        ' boxes.
        FiltrInputSumKOEF(Me.tbKKURS)
    End Sub

    Private Sub tbKKURS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbKKURS.LostFocus
        FormatInputKOEF(tbKKURS)
    End Sub

    '---------------------------------------------------------------------------------------------------------------------

    Private Sub tbNumberSpravki_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNumberSpravki.TextChanged
        ' tbNumberSpravki and tbNPP share FiltrInputNumber on every text change.
        FiltrInputNumber(Me.tbNumberSpravki)
    End Sub

    Private Sub tbNPP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNPP.TextChanged
        FiltrInputNumber(Me.tbNPP)
    End Sub


    Private Sub cmbVALK_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbVALK.SelectedIndexChanged
        ' Paired with cmbNameVALK_SelectedIndexChanged in the same way as the cmbVALP pair, so
        ' both currency combos must be loaded with matching items in the same order.
        cmbNameVALK.SelectedIndex = cmbVALK.SelectedIndex
    End Sub

    Private Sub cmbVALK_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbVALK.KeyDown
        ' KeyCode 13 is Enter; it moves focus to the contract amount, while the KeyPress handler
        ' below suppresses the carriage-return character.
        If e.KeyCode = 13 Then
            tbSUMK.Focus()
        End If
    End Sub

    Private Sub cmbVALK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALK.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbVALK_LostFocus(sender As Object, e As System.EventArgs) Handles cmbVALK.LostFocus
        ' Leaving the currency code applies the same equal-currency rule as tbSUMK_LostFocus: rate
        ' 1 and the payment amount copied into the contract amount.
        If Trim(cmbVALP.Text) = Trim(cmbVALK.Text) Then
            tbKKURS.Text = CDec("1").ToString("N8")
            tbSUMK.Text = tbSUMP.Text
        End If
    End Sub

    ''' <summary>
    ''' Validation mirrors cmbVALP_Validated, but the message depends on cmbPS: blank cmbPS means
    ''' the full list from VALWRead_For_2 was searched, otherwise the cmbPS-bound list from
    ''' PSVALWRead.
    ''' </summary>
    Private Sub cmbVALK_Validated(sender As Object, e As System.EventArgs) Handles cmbVALK.Validated
        If Len(Trim(cmbVALK.Text)) = 0 Then
            cmbNameVALK.SelectedIndex = -1
            Exit Sub
        End If

        cmbVALK.SelectedIndex = cmbVALK.FindStringExact(cmbVALK.Text.Trim)
        If cmbVALK.SelectedIndex < 0 Then
            If Len(cmbPS.Text.Trim) = 0 Then
                Common.MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
            Else
                Common.MsgError("Код валюты отсутствует в списке.", "Сообщение")
            End If
            cmbVALK.Focus()
            cmbNameVALK.SelectedIndex = -1
            Exit Sub
        End If
    End Sub

    '------------------------------------------------------------------------------
    Private Sub cmbNameVALK_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbNameVALK.SelectedIndexChanged
        ' Completes the mirror with cmbVALK_SelectedIndexChanged; the second assignment raises no
        ' event because the index is already equal.
        cmbVALK.SelectedIndex = cmbNameVALK.SelectedIndex
    End Sub

    Private Sub cmbNameVALK_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbNameVALK.KeyDown
        If e.KeyCode = 13 Then
            tbSUMK.Focus()
        End If
    End Sub

    Private Sub cmbNameVALK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNameVALK.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.vbCr Then
            e.Handled = True
        End If
    End Sub
    '--------------------------------------------------------------------------------

    Private Sub cmbNumberSpravki_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbNumberSpravki.SelectedIndexChanged
        ' The selected index is used directly as a row index into DS_SPR.Tables(0), so the handler
        ' relies on a selected item and on item order matching row order.
        tbD_PRED.Text = Microsoft.VisualBasic.Format(DS_SPR.Tables(0).Rows(cmbNumberSpravki.SelectedIndex)("D_PRED"), "dd.MM.yyyy")
        ' A null D_PRED_BANK gives a blank box; otherwise both dates are written as dd.MM.yyyy,
        ' the pattern FormatInputDate fields on this form receive.
        If IsDBNull(DS_SPR.Tables(0).Rows(cmbNumberSpravki.SelectedIndex)("D_PRED_BANK")) Then
            Me.tbD_PRED_BANK.Text = ""
        Else
            Me.tbD_PRED_BANK.Text = Format(DS_SPR.Tables(0).Rows(cmbNumberSpravki.SelectedIndex)("D_PRED_BANK"), "dd.MM.yyyy")
        End If

        ' Choosing a record also proposes the next sequence number, computed by NextFreeNPP from
        ' that row's SPR_ID and the current resident.
        tbNPP.Text = VK.NextFreeNPP(CInt(DS_SPR.Tables(0).Rows(cmbNumberSpravki.SelectedIndex)("SPR_ID")), _resident_id).ToString
    End Sub

    Private Sub cmbNumberSpravki_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbNumberSpravki.KeyDown
        If e.KeyCode = 13 Then
            tbNPP.Focus()
        End If
    End Sub

    Private Sub cmbNumberSpravki_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNumberSpravki.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbKODOP_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbKODOP.SelectedIndexChanged
        Dim iRow As Integer
        ' The row index is found by exact text match and used as a row index into
        ' DS_KODOP.Tables(0); for example, text matching item 2 shows NAMEOP from row 2.
        iRow = cmbKODOP.FindStringExact(cmbKODOP.Text.Trim)
        If iRow >= 0 Then
            ToolTipKODOP.Active = False
            ToolTipKODOP.SetToolTip(Me.cmbKODOP, DS_KODOP.Tables(0).Rows(iRow).Item("NAMEOP").ToString)
            ToolTipKODOP.Active = True
        Else
            ToolTipKODOP.SetToolTip(Me.cmbKODOP, "")
        End If
    End Sub

    Private Sub cmbKODOP_TextChanged(sender As Object, e As System.EventArgs) Handles cmbKODOP.TextChanged
        ' Any edit of the code text clears the tooltip, so a stale description is not left on a
        ' changed code.
        ToolTipKODOP.SetToolTip(Me.cmbKODOP, "")
    End Sub

    Private Sub tbPrim_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPrim.KeyDown

        ' Enter goes to tbNumberSpravki when it is enabled and to tbNPP otherwise, the same
        ' routing as cmbFIOUpolnomR2_KeyDown.
        If e.KeyCode = Keys.Enter Then
            If tbNumberSpravki.Enabled = True Then
                tbNumberSpravki.Focus()
            Else
                tbNPP.Focus()
            End If
        End If
    End Sub

    Private Sub tbD_PRED_BANK_TextChanged(sender As Object, e As System.EventArgs) Handles tbD_PRED_BANK.TextChanged
        FiltrInputDate(Me.tbD_PRED_BANK)
    End Sub

    Private Sub tbD_PRED_BANK_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED_BANK.KeyDown
        ' Enter from the bank date moves straight to tbNPP.
        If e.KeyCode = 13 Then
            Me.tbNPP.Focus()
        End If
    End Sub

    Private Sub tbD_PRED_BANK_LostFocus(sender As Object, e As System.EventArgs) Handles tbD_PRED_BANK.LostFocus
        FormatInputDate(Me.tbD_PRED_BANK, True)
    End Sub

    Private Sub tbD_ZA_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ZA.GotFocus
        tbD_ZA.SelectionLength = 0
    End Sub

    'BP ======================================================================================================
    Private Sub btnTuningKODOP_Click(sender As Object, e As System.EventArgs) Handles btnTuningKODOP.Click
        ' The tuner form is created before the length check, so it is disposed at the end whether
        ' or not it was shown.
        Dim frmTunerVIDOP As New FrmTunerVIDOP

        Dim iRowCount As Integer


        '==================================================================================================
        'Дополнительный фильтр для ограничения перечня кодов операций среди исправляющих
        If cmbPS.Text.Trim.Length = 22 Then
            ' The twentieth character picks the Tag: "1", "2", "3", "4" or "9" give
            ' KODOP_FOR_KONTRAKT, "5" or "6" give KODOP_FOR_KREDIT, and any other character leaves
            ' the Tag unset.
            Select Case cmbPS.Text.Trim.Substring(19, 1)
                Case "1", "2", "3", "4", "9"
                    frmTunerVIDOP.Tag = "KODOP_FOR_KONTRAKT"
                Case "5", "6"
                    frmTunerVIDOP.Tag = "KODOP_FOR_KREDIT"
                Case Else
            End Select
            '==================================================================================================
            frmTunerVIDOP.ShowDialog()
            '==================================================================================================
            ' Для заполнения кодов операций
            cmbKODOP.Items.Clear()
            DS_KODOP.Clear()
            ' After the dialog closes the code list is reloaded with the same filter, so changes
            ' made in the tuner appear; unlike cmbPS_Validated, the previously entered code is not
            ' restored.
            iRowCount = VK.Read_VIDOP_DS_2(Me.cmbKODOP, DS_KODOP, cmbPS.Text.Trim.Substring(19, 1), "30.09.2012")
            If iRowCount = 0 Then cmbKODOP.SelectedIndex = -1
        End If
        frmTunerVIDOP.Dispose()

    End Sub
    'EP ======================================================================================================

#Region " Авторизация "
    '--------------------------------------------------------------------------------
    Private Sub BtnAutor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAutor.Click
        ' The button caption doubles as state: True is passed when the caption reads
        ' "Авторизовать", False otherwise, and the caption flips only when AuthoriseVO returns
        ' True, so a failed call leaves it unchanged.
        If FrmMDI_SVO.AuthoriseVO(_resident_id, _vo_id, tbN_UVED.Text.Trim, BCCAS.Convert.Date.FromString(tbD_SPR.Text, "dd.MM.yyyy"), BtnAutor.Text = "Авторизовать") Then
            If BtnAutor.Text = "Авторизовать" Then
                BtnAutor.Text = "Отменить авторизацию"
            Else
                BtnAutor.Text = "Авторизовать"
            End If
        End If
    End Sub
#End Region ' Авторизация

#Region " События для вкладки средства перевода "
    Private Sub cmbNumSchet_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNumSchet.LostFocus
        ' Blanking the account text also blanks the currency code shown for it.
        If cmbNumSchet.Text.Trim.Length = 0 Then
            tbKodValwSchet.Text = ""
        End If
    End Sub

    Private Sub cmbNumSchet_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNumSchet.Validated

    End Sub

    Private Sub btnAddSCHET_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddSCHET.Click


        ' The Using block disposes the dialog; a NewSchetID of 0 means no account was created, so
        ' the list is reloaded only for a new ID, which Read_Schet2 receives.
        Using frm As New FrmEDIT_SCHET(Action.Insert, MDI.CurrentID.RESIDENT_ID, 0)
            frm.ShowDialog()

            If frm.NewSchetID <> 0 Then
                Read_Schet2(_resident_id, cmbNumSchet, btnFindSchet, frm.NewSchetID)

            End If

        End Using

    End Sub

    Private Sub btnFindSchet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindSchet.Click
        ' Searching the account combo is delegated to FindInCmb.
        FindInCmb(cmbNumSchet, True, False, "", Nothing)
    End Sub
    Private Sub btnSelectKODOP_Click(sender As Object, e As System.EventArgs) Handles btnSelectKODOP.Click

        Dim FrmGrid As FrmVidopOrVid_Uslug

        ' Common.sKOD is the shared channel for the dialog's result: it is reset to an empty
        ' string before the dialog opens and read after it closes.
        FrmGrid = New FrmVidopOrVid_Uslug(tbD_SPR.Text.Trim, "")
        Common.sKOD = ""
        If cmbKODOP.Text.Trim.Length > 0 Then
            FrmGrid.sKODForFind = cmbKODOP.Text.Trim
        Else
            FrmGrid.sKODForFind = ""
        End If

        FrmGrid.Tag = "List_KODOP"
        FrmGrid.ShowDialog()
        FrmGrid.Dispose()

        ' Only a non-blank result replaces the code text, so cancelling or returning nothing keeps
        ' the current code.
        If Common.sKOD.Trim.Length > 0 Then
            cmbKODOP.Text = Common.sKOD
        End If

    End Sub
#End Region

#Region " Обработка вкладки Полномочия"

    ''' <summary>
    ''' VB's And binds tighter than Or, so the fields are filled for (Insert with _spr_id &gt; 0) or
    ''' for Edit; Insert with _spr_id of 0 leaves all six fields untouched.
    ''' </summary>
    Private Sub Fill_TabUpolnom(ByVal row As DataRow)

        ' Заполнение вкладки при режиме Insert использует данные по последнему документу
        If Me._userOperation = Action.Insert And Me._spr_id > 0 Or Me._userOperation = Action.Edit Then

            cmbFIOUpolnomB.Text = row("FIO_BANK").ToString
            tbDOLUpolnomB.Text = row("DOL_BANK").ToString

            cmbFIOUpolnomR1.Text = row("FIO_RES_1").ToString
            tbDOLUpolnomR1.Text = row("DOL_RES_1").ToString

            cmbFIOUpolnomR2.Text = row("FIO_RES_2").ToString
            tbDOLUpolnomR2.Text = row("DOL_RES_2").ToString

        End If

    End Sub

    '### Закладка "Банк"

    Private Sub cmbFIOUpolnomB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomB.KeyDown
        ' The Enter chain runs from tbDOLUpolnomB to cmbFIOUpolnomB, then tbDOLUpolnomR1,
        ' cmbFIOUpolnomR1, tbDOLUpolnomR2, cmbFIOUpolnomR2, and finally tbNumberSpravki or tbNPP.
        If e.KeyCode = 13 Then
            tbDOLUpolnomR1.Focus()
        End If
    End Sub
    Private Sub cmbFIOUpolnomB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomB.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbFIOUpolnomB_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomB.SelectedIndexChanged
        Dim iRow As Integer
        ' The index is a row index into DS_UpolnomBID.Tables(0), which FillTabPodpisi fills in the
        ' same order as the items; -1 leaves the position unchanged.
        iRow = cmbFIOUpolnomB.SelectedIndex
        If iRow < 0 Then Exit Sub

        ' A null DOL blanks the position; otherwise the trimmed value is shown.
        If IsDBNull(DS_UpolnomBID.Tables(0).Rows(iRow)("DOL")) Then
            Me.tbDOLUpolnomB.Text = ""
        Else
            Me.tbDOLUpolnomB.Text = DS_UpolnomBID.Tables(0).Rows(iRow)("DOL").ToString.Trim
        End If
    End Sub

    '### Закладка "Резидент 1"

    Private Sub cmbFIOUpolnomR1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomR1.KeyDown
        If e.KeyCode = 13 Then
            tbDOLUpolnomR2.Focus()
        End If
    End Sub
    Private Sub cmbFIOUpolnomR1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomR1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbFIOUpolnomR1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomR1.SelectedIndexChanged
        Dim iRow As Integer

        ' Both resident combos read DS_UpolnomRID, because FillTabPodpisi adds the same FIO list
        ' to each.
        iRow = cmbFIOUpolnomR1.SelectedIndex
        If iRow < 0 Then Exit Sub

        If IsDBNull(DS_UpolnomRID.Tables(0).Rows(iRow)("DOL")) Then
            Me.tbDOLUpolnomR1.Text = ""
        Else
            Me.tbDOLUpolnomR1.Text = DS_UpolnomRID.Tables(0).Rows(iRow)("DOL").ToString.Trim
        End If
    End Sub
    '### Закладка "Резидент 2"

    Private Sub tbDOLUpolnomR2_GotFocus(sender As Object, e As System.EventArgs) Handles tbDOLUpolnomR2.GotFocus
        tbDOLUpolnomR2.SelectionLength = 0
    End Sub

    Private Sub tbDOLUpolnomR2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomR2.KeyDown
        If e.KeyCode = 13 Then Me.cmbFIOUpolnomR2.Focus()
    End Sub

    Private Sub cmbFIOUpolnomR2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomR2.KeyDown
        If e.KeyCode = 13 Then
            If tbNumberSpravki.Enabled = True Then
                tbNumberSpravki.Focus()
            Else
                tbNPP.Focus()
            End If
        End If

    End Sub
    Private Sub cmbFIOUpolnomR2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomR2.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbFIOUpolnomR2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomR2.SelectedIndexChanged
        Dim iRow As Integer

        iRow = cmbFIOUpolnomR2.SelectedIndex
        If iRow < 0 Then Exit Sub

        ' Same lookup as cmbFIOUpolnomR1_SelectedIndexChanged, writing into the second resident's
        ' position box.
        If IsDBNull(DS_UpolnomRID.Tables(0).Rows(iRow)("DOL")) Then
            Me.tbDOLUpolnomR2.Text = ""
        Else
            Me.tbDOLUpolnomR2.Text = DS_UpolnomRID.Tables(0).Rows(iRow)("DOL").ToString.Trim
        End If
    End Sub

    Private Sub tbDOLUpolnomB_GotFocus(sender As Object, e As System.EventArgs) Handles tbDOLUpolnomB.GotFocus
        tbDOLUpolnomB.SelectionLength = 0
    End Sub

    Private Sub tbDOLUpolnomB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomB.KeyDown
        If e.KeyCode = 13 Then
            cmbFIOUpolnomB.Focus()
        End If
    End Sub

    Private Sub tbDOLUpolnomR1_GotFocus(sender As Object, e As System.EventArgs) Handles tbDOLUpolnomR1.GotFocus
        tbDOLUpolnomR1.SelectionLength = 0
    End Sub

    Private Sub tbDOLUpolnomR1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomR1.KeyDown
        If e.KeyCode = 13 Then
            cmbFIOUpolnomR1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The three signatory combos are cleared first, then filled from two stored procedures in
    ''' separate Try blocks, each closing the shared connection in its Finally.
    ''' </summary>
    Private Sub FillTabPodpisi()
        Dim isdb As SqlDataAdapter

        Dim iRowCount As Integer

        ' Заполнение полей для закладки "Банк"
        cmbFIOUpolnomB.Items.Clear()
        cmbFIOUpolnomR1.Items.Clear()
        cmbFIOUpolnomR2.Items.Clear()

        Try
            isdb = New SqlClient.SqlDataAdapter("EXECUTE UPOLNOMB_SELECT @BANK_ID = " + BCCAS.Current.Bank.ID.ToString + _
                                                ",                         @PR_SPR  = '*'" + _
                                                ",                         @BLOCK   = '*' ", gConString)

            ' Fill adds rows to an existing table, so clearing first keeps row indexes starting at
            ' 0 and aligned with the combo items added below.
            DS_UpolnomBID.Clear()

            isdb.SelectCommand.CommandTimeout = gCommandTimeout
            ' The rows are read back through Tables(0), so the handler relies on this fill
            ' producing the DataSet's first table.
            isdb.Fill(DS_UpolnomBID, "UPOLNOMB")

            If DS_UpolnomBID.Tables(0).Rows.Count > 0 Then
                For iRowCount = 0 To DS_UpolnomBID.Tables(0).Rows.Count - 1
                    cmbFIOUpolnomB.Items.Add(DS_UpolnomBID.Tables(0).Rows(iRowCount).Item("FIO"))
                Next
            End If

        Catch oExc As System.Exception
            ' After a bank-list failure, Exit Sub skips the resident block, leaving the resident
            ' combos empty; the Finally still closes the connection.
            MsgError("Ошибка чтения информации из таблицы UPOLNOMB." + vbNewLine + oExc.ToString, Me.Text)
            Exit Sub
        Finally
            gConString.Close()
        End Try

        ' Заполнение полей для закладки "Резидент 1"
        Try
            isdb = New SqlClient.SqlDataAdapter("EXECUTE UPOLNOMR_SELECT @BANK_ID       = " + BCCAS.Current.Bank.ID.ToString + _
                                                ",                         @RESIDENT_ID   = " + _resident_id.ToString + _
                                                ",                         @BLOCK         = '*' ", gConString)

            DS_UpolnomRID.Clear()

            isdb.SelectCommand.CommandTimeout = gCommandTimeout
            isdb.Fill(DS_UpolnomRID, "UPOLNOMR")

            If DS_UpolnomRID.Tables(0).Rows.Count > 0 Then
                ' Each FIO goes to both resident combos, so one row index serves cmbFIOUpolnomR1
                ' and cmbFIOUpolnomR2.
                For iRowCount = 0 To DS_UpolnomRID.Tables(0).Rows.Count - 1
                    cmbFIOUpolnomR1.Items.Add(DS_UpolnomRID.Tables(0).Rows(iRowCount).Item("FIO"))
                    cmbFIOUpolnomR2.Items.Add(DS_UpolnomRID.Tables(0).Rows(iRowCount).Item("FIO"))
                Next
            End If


        Catch oExc As System.Exception
            ' A resident-list failure only reports the error; the bank list loaded above stays in
            ' place.
            MsgError("Ошибка чтения информации из таблицы UPOLNOMR." + vbNewLine + oExc.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Sub



    Private Sub cmbNumSchet_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNumSchet.SelectedValueChanged
        ' A Nothing SelectedValue is treated as -1, so no selection and a value of -1 both blank
        ' the currency code; otherwise KODV is read from the selected DataRowView.
        If If(cmbNumSchet.SelectedValue, -1) = -1 Then
            tbKodValwSchet.Text = ""
        Else
            tbKodValwSchet.Text = CType(cmbNumSchet.SelectedItem, DataRowView).Item("KODV").ToString
        End If

    End Sub
#End Region

End Class

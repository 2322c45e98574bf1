' Handles keyboard, focus and selection events for a multi-tab credit form. Enter in each field
' moves focus along a fixed chain that crosses tab pages. A matching KeyPress handler swallows the
' carriage return so the key is not processed a second time. Paired combo boxes, and combos backed
' by DataSets, are linked by item index, so item order must match row order. Selecting a grid row
' copies its cells into edit boxes. Date and sum boxes are filtered through Common on every text
' change and reformatted when they lose focus.
Imports System.Windows.Forms
Imports Ts = BCCAS.TS
Imports Common = BCCAS.Common
Imports System.Drawing
Imports BCCAS

Partial Public Class FrmPS_Credit_138I
  Inherits System.Windows.Forms.Form

#Region "Control Events"

  'Проверка введенного кода услуги на присутствие в справочнике
  Private Sub cmbVID_USLUG_TextChanged(sender As Object, e As EventArgs) Handles cmbVID_USLUG.TextChanged
    ' The trimmed text is looked up as a whole item, so a partial or mistyped code finds nothing.
    Dim TekvalueTxt As String = cmbVID_USLUG.Text.Trim

    ' The position in Items doubles as the row number in DS_VID_USLUG.Tables(0), so the combo
    ' items must be listed in the same order as the table rows. For example, text matching item 3
    ' shows NAME_USLUG from row 3 as the tooltip.
    If cmbVID_USLUG.Items.IndexOf(TekvalueTxt) >= 0 Then
      TTKodUsl.SetToolTip(cmbVID_USLUG, DS_VID_USLUG.Tables(0).Rows(cmbVID_USLUG.Items.IndexOf(TekvalueTxt))("NAME_USLUG").ToString)
    Else
      ' Unknown or empty text clears the tooltip, so a name from an earlier match is not left
      ' showing.
      TTKodUsl.SetToolTip(cmbVID_USLUG, "")
    End If
  End Sub

  '64
  Private Sub cmbVALK64_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbVALK_VOZV.SelectedIndexChanged
    cmbNameVALK_VOZV.SelectedIndex = cmbVALK_VOZV.SelectedIndex
  End Sub
  Private Sub cmbVALK64_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbVALK_VOZV.KeyDown
    ' Starts the repayment-schedule Enter chain: cmbVALK_VOZV, then tbD_VOZV, tbSUM_VOZV,
    ' tbD_PROC, tbSUM_PROC and tbOS_USL.
    If e.KeyCode = Keys.Enter Then tbD_VOZV.Focus()
  End Sub
  Private Sub cmbVALK64_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbVALK_VOZV.KeyPress
    ' Swallows the carriage-return character that follows the Enter KeyDown, so it is not
    ' processed as text.
    If e.KeyChar = vbCr Then e.Handled = True
  End Sub
  Private Sub cmbVALK64_Validated(sender As Object, e As EventArgs) Handles cmbVALK_VOZV.Validated
    ' Empty text is accepted and only clears the name combo. Non-empty text must match an item
    ' exactly.
    If Len(cmbVALK_VOZV.Text.Trim) > 0 Then
      ' FindStringExact returns -1 when nothing matches, so a bad code also deselects the combo.
      cmbVALK_VOZV.SelectedIndex = cmbVALK_VOZV.FindStringExact(cmbVALK_VOZV.Text.Trim)
      If cmbVALK_VOZV.SelectedIndex < 0 Then
        ' The user is kept in the box until the code is valid or cleared, and the paired name is
        ' blanked.
        Common.MsgError("Код валюты отсутствует в списке.", "Сообщение")
        cmbVALK_VOZV.Focus()
        cmbNameVALK_VOZV.SelectedIndex = -1
      End If
    Else
      cmbNameVALK_VOZV.SelectedIndex = -1
    End If
  End Sub
  Private Sub cmbNameVALK64_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNameVALK_VOZV.SelectedIndexChanged
    cmbVALK_VOZV.SelectedIndex = cmbNameVALK_VOZV.SelectedIndex
  End Sub
  Private Sub cmbNameVALK64_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbNameVALK_VOZV.KeyDown
    ' Enter from the currency-name combo goes to tbSUMPZaim in the loan section. The chain then
    ' continues to tbSUM_PROCZaim, cmbInPartner and tbVALKZaim.
    If e.KeyCode = Keys.Enter Then tbSUMPZaim.Focus()
  End Sub
  Private Sub cmbNameVALK64_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbNameVALK_VOZV.KeyPress
    If e.KeyChar = vbCr Then e.Handled = True
  End Sub

  Private Sub tbPRIM_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbPRIM.GotFocus
    ' Entering the box leaves its text unselected, so the first keystroke does not overwrite the
    ' existing value. The same pattern is used on every GotFocus handler below.
    tbPRIM.SelectionLength = 0
  End Sub

  Private Sub tbPRIM_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM.KeyDown
    If e.KeyCode = Keys.Enter Then
      ' The tab page is switched before Focus is called, because a control on a hidden tab page is
      ' not visible and cannot take focus.
      TabPS_Credit.SelectedTab = TabResidentRekvizit
      cmbKodContract.Focus()
    End If
  End Sub

  '1-я вкладка
  Private Sub tbD_PS_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_PS.GotFocus
    tbD_PS.SelectionLength = 0
  End Sub
  Private Sub tbD_PS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PS.KeyDown
    If e.KeyCode = Keys.Enter Then
      tbN_PS.Focus()
    End If
  End Sub
  Private Sub tbD_PS_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_PS.LostFocus
    ' Dates are filtered on every edit and normalised by Common once the user leaves the box. The
    ' same pair of handlers is repeated for the other date boxes.
    Common.FormatInputDate(tbD_PS)
  End Sub
  Private Sub tbD_PS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_PS.TextChanged
    Common.FiltrInputDate(tbD_PS)
  End Sub

  Private Sub cmbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
    Me.Close()
  End Sub

  Private Sub cmbKodContract_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKodContract.KeyDown
    If e.KeyCode = Keys.Enter Then
      ' First-tab Enter chain: cmbKodContract, then tbD_PS, then tbN_PS, then the next control in
      ' tab order.
      tbD_PS.Focus()
    End If
  End Sub

  Private Sub tbN_PS_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbN_PS.GotFocus
    ' Selects four characters starting at zero-based index 4 (the 5th to 8th characters), so
    ' typing replaces just that segment of the number.
    tbN_PS.Select(4, 4)
  End Sub
  Private Sub tbN_PS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_PS.KeyDown
    If e.KeyCode = Keys.Enter Then
      ' Handled stops further default processing of Enter. SelectNextControl then moves forward in
      ' tab order, considers only tab stops, includes nested containers and wraps at the end.
      e.Handled = True
      SelectNextControl(sender, True, True, True, True)
    End If
  End Sub

  Private Sub btnTransh_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnTransh.KeyDown
    ' Enter opens the tranche form modally, with the same arguments as the Click handler.
    If e.KeyValue = Keys.Enter Then
      ' SuppressKeyPress also stops the KeyPress that would follow, so the Enter goes no further
      ' than this handler.
      e.Handled = True
      e.SuppressKeyPress = True
      ' The Using block disposes the tranche form once its modal dialog closes.
      Using FrmTransh_i As New FrmTRANSH(_resident_id, _ps_id, PrReadOnly, True)
        FrmTransh_i.ShowDialog()
      End Using
    End If
  End Sub

#End Region
#Region "Functions and Sub"

  Private Sub tbN_PS_DR_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbN_PS_DR.GotFocus
    ' Same no-selection rule as the other edit boxes.
    tbN_PS_DR.SelectionLength = 0
  End Sub
  Private Sub tbN_PS_DR_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_PS_DR.KeyDown
    If e.KeyCode = Keys.Enter Then
      ' Enter in tbN_PS_DR switches to the additional-information tab first, so cmbTYPE_DOC_PRED
      ' is visible when it is focused.
      TabPS_Credit.SelectedTab = TabDopInformation
      cmbTYPE_DOC_PRED.Focus()
    End If
  End Sub

  '2-я Вкладка
  Private Sub tbF2_R61_G1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbF2_R61_G1.GotFocus
    tbF2_R61_G1.SelectionLength = 0
  End Sub
  Private Sub tbF2_R61_G1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbF2_R61_G1.KeyDown
    If e.KeyCode = Keys.Enter Then
      ' Second-tab Enter chain: tbF2_R61_G1, then cmbF2_R61_G2, tbF2_R61_G3, tbF2_R61_G4 and
      ' tbF2_R8_2.
      cmbF2_R61_G2.Focus()
    End If
  End Sub
  Private Sub cmbF2_R61_G2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbF2_R61_G2.KeyDown
    If e.KeyCode = Keys.Enter Then
      tbF2_R61_G3.Focus()
    End If
  End Sub
  Private Sub tbF2_R61_G3_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbF2_R61_G3.GotFocus
    tbF2_R61_G3.SelectionLength = 0
  End Sub
  Private Sub tbF2_R61_G3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbF2_R61_G3.KeyDown
    If e.KeyCode = Keys.Enter Then
      tbF2_R61_G4.Focus()
    End If
  End Sub
  Private Sub tbF2_R61_G4_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbF2_R61_G4.GotFocus
    tbF2_R61_G4.SelectionLength = 0
  End Sub
  Private Sub tbF2_R61_G4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbF2_R61_G4.KeyDown
    If e.KeyCode = Keys.Enter Then
      tbF2_R8_2.Focus()
    End If
  End Sub

  Private Sub tbF2_R62_G2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbF2_R62_G2.GotFocus
    tbF2_R62_G2.SelectionLength = 0
  End Sub
  Private Sub tbF2_R62_G2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbF2_R62_G2.KeyDown
    If e.KeyCode = Keys.Enter Then
      ' Enter in tbF2_R62_G2 goes to tbF2_R62_G3_DATE.
      tbF2_R62_G3_DATE.Focus()
    End If
  End Sub

  Private Sub chkF2_R66_INVEST_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkF2_R66_INVEST.KeyDown
    If e.KeyCode = Keys.Enter Then
      ' Enter on the checkbox goes to tbF2_R67_SUM, the last field of this tab.
      tbF2_R67_SUM.Focus()
    End If
  End Sub
  Private Sub tbF2_R67_SUM_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbF2_R67_SUM.GotFocus
    tbF2_R67_SUM.SelectionLength = 0
  End Sub
  Private Sub tbF2_R67_SUM_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbF2_R67_SUM.KeyDown
    If e.KeyCode = Keys.Enter Then
      ' The next page depends on whether the loan tab is enabled. If it is, TabZAIM is only
      ' selected and no control in it is focused. Otherwise the chain skips to the signatures tab
      ' and focuses its first field.
      If TabZAIM.Enabled Then
        TabPS_Credit.SelectedTab = TabZAIM
      Else
        TabPS_Credit.SelectedTab = TabPodpisi
        tbDOLUpolnomB.Focus()
      End If
    End If
  End Sub

  '3-я вкладка
  Private Sub tbDatePodpisiB_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDatePodpisiB.GotFocus
    tbDatePodpisiB.SelectionLength = 0
  End Sub
  Private Sub tbDatePodpisiB_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDatePodpisiB.KeyDown
    If e.KeyCode = Keys.Enter Then
      ' Signatures Enter chain: tbDOLUpolnomB, cmbFIOUpolnomB, tbDatePodpisiB, then the same three
      ' fields for R1, then R2. After tbDatePodpisiR2, focus follows tab order.
      tbDOLUpolnomR1.Focus()
    End If
  End Sub

  Private Sub cmbFIOUpolnomR1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomR1.KeyDown
    If e.KeyCode = Keys.Enter Then
      tbDatePodpisiR1.Focus()
    End If
  End Sub
  Private Sub tbDatePodpisiR1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDatePodpisiR1.GotFocus
    tbDatePodpisiR1.SelectionLength = 0
  End Sub
  Private Sub tbDatePodpisiR1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDatePodpisiR1.KeyDown
    If e.KeyCode = Keys.Enter Then
      tbDOLUpolnomR2.Focus()
    End If
  End Sub

  Private Sub tbDOLUpolnomR2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDOLUpolnomR2.GotFocus
    tbDOLUpolnomR2.SelectionLength = 0
  End Sub
  Private Sub tbDOLUpolnomR2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomR2.KeyDown
    If e.KeyCode = Keys.Enter Then
      cmbFIOUpolnomR2.Focus()
    End If
  End Sub
  Private Sub cmbFIOUpolnomR2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomR2.KeyDown
    If e.KeyCode = Keys.Enter Then
      tbDatePodpisiR2.Focus()
    End If
  End Sub
  Private Sub tbDatePodpisiR2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDatePodpisiR2.GotFocus
    tbDatePodpisiR2.SelectionLength = 0
  End Sub
  Private Sub tbDatePodpisiR2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDatePodpisiR2.KeyDown
    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      ' This is the end of the signatures chain, so focus leaves by tab order and wraps if it is
      ' last.
      SelectNextControl(sender, True, True, True, True)
    End If
  End Sub

  Private Sub tbDOLUpolnomB_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDOLUpolnomB.GotFocus
    tbDOLUpolnomB.SelectionLength = 0
  End Sub
  Private Sub tbDOLUpolnomB_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomB.KeyDown
    If e.KeyCode = Keys.Enter Then
      cmbFIOUpolnomB.Focus()
    End If
  End Sub

  Private Sub tbDOLUpolnomR1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDOLUpolnomR1.GotFocus
    tbDOLUpolnomR1.SelectionLength = 0
  End Sub
  Private Sub tbDOLUpolnomR1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomR1.KeyDown
    If e.KeyCode = Keys.Enter Then
      cmbFIOUpolnomR1.Focus()
    End If
  End Sub

  Private Sub cmbFIOUpolnomB_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomB.KeyDown
    If e.KeyCode = Keys.Enter Then
      tbDatePodpisiB.Focus()
    End If
  End Sub

  Private Sub cmbFIOUpolnomB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomB.SelectedIndexChanged
    'ДОЛЖНОСТЬ
    Dim iPos As Integer = cmbFIOUpolnomB.SelectedIndex
    ' A cleared selection (-1) leaves the position box as it is rather than blanking it.
    If iPos < 0 Then
      Exit Sub
    ElseIf IsDBNull(DS_UpolnomBID.Tables(0).Rows(iPos)("DOL")) Then
      tbDOLUpolnomB.Text = ""
    Else
      tbDOLUpolnomB.Text = Trim(DS_UpolnomBID.Tables(0).Rows(iPos)("DOL"))
    End If
  End Sub
  Private Sub cmbFIOUpolnomR1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomR1.SelectedIndexChanged
    'ДОЛЖНОСТЬ
    Dim iPos As Integer = cmbFIOUpolnomR1.SelectedIndex
    If iPos < 0 Then
      Exit Sub
    ElseIf IsDBNull(DS_UpolnomRID.Tables(0).Rows(iPos)("DOL")) Then
      tbDOLUpolnomR1.Text = ""
    Else
      tbDOLUpolnomR1.Text = Trim(DS_UpolnomRID.Tables(0).Rows(iPos)("DOL"))
    End If
  End Sub
  Private Sub cmbFIOUpolnomR2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomR2.SelectedIndexChanged
    'ДОЛЖНОСТЬ
    Dim iPos As Integer = cmbFIOUpolnomR2.SelectedIndex
    If iPos < 0 Then
      Exit Sub
    ElseIf IsDBNull(DS_UpolnomRID.Tables(0).Rows(iPos)("DOL")) Then
      tbDOLUpolnomR2.Text = ""
    Else
      tbDOLUpolnomR2.Text = Trim(DS_UpolnomRID.Tables(0).Rows(iPos)("DOL"))
    End If
  End Sub

#End Region
#Region "Button"

  Private Sub btnTransh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransh.Click
    ' Opens the tranche form modally with the resident id, the record id and the read-only flag.
    ' Disposal happens when the dialog returns.
    Using FrmTransh_i As New FrmTRANSH(_resident_id, _ps_id, PrReadOnly, True)
      FrmTransh_i.ShowDialog()
    End Using
  End Sub

#End Region
#Region "Form Events"

  Private Sub FrmPS_Credit_138I_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    ' Swallows the carriage return at form level as well, matching the per-control KeyPress
    ' handlers.
    If e.KeyChar = vbCr Then e.Handled = True
  End Sub

#End Region
#Region "64"

  '64
  Private Sub gridGRAF_VOZVR_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridGRAF_VOZVR.CurrentCellChanged
    ' CurrentRowIndex is negative when the grid has no current row, and then the edit boxes keep
    ' their old values.
    If gridGRAF_VOZVR.CurrentRowIndex >= 0 Then
      ' Columns are located by name through TSGrids.GetColNumberByName, so the column order in the
      ' grid style does not matter here. Each DBNull cell becomes an empty box.
      If IsDBNull(gridGRAF_VOZVR(gridGRAF_VOZVR.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "D_VOZV"))) Then
        tbD_VOZV.Text = ""
      Else
        ' Dates are shown as dd.MM.yyyy. For example, day 5 of month 3 shows as 05.03 followed by
        ' the four-digit year, the same form the date filters work with.
        tbD_VOZV.Text = Format(CDate(gridGRAF_VOZVR(gridGRAF_VOZVR.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "D_VOZV"))), "dd.MM.yyyy")
      End If
      If IsDBNull(gridGRAF_VOZVR(gridGRAF_VOZVR.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "SUM_VOZV"))) Then
        tbSUM_VOZV.Text = ""
      Else
        ' Sums are copied as the cell's default string form, without formatting.
        tbSUM_VOZV.Text = gridGRAF_VOZVR(gridGRAF_VOZVR.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "SUM_VOZV"))
      End If
      If IsDBNull(gridGRAF_VOZVR(gridGRAF_VOZVR.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "D_PROC"))) Then
        tbD_PROC.Text = ""
      Else
        tbD_PROC.Text = Format(CDate(gridGRAF_VOZVR(gridGRAF_VOZVR.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "D_PROC"))), "dd.MM.yyyy")
      End If
      If IsDBNull(gridGRAF_VOZVR(gridGRAF_VOZVR.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "SUM_PROC"))) Then
        tbSUM_PROC.Text = ""
      Else
        tbSUM_PROC.Text = gridGRAF_VOZVR(gridGRAF_VOZVR.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "SUM_PROC"))
      End If
      If IsDBNull(gridGRAF_VOZVR(gridGRAF_VOZVR.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "VALK"))) Then
        cmbVALK_VOZV.SelectedIndex = -1
      Else
        cmbVALK_VOZV.SelectedIndex = cmbVALK_VOZV.FindStringExact(Trim(gridGRAF_VOZVR(gridGRAF_VOZVR.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "VALK"))))
      End If
      If IsDBNull(gridGRAF_VOZVR(gridGRAF_VOZVR.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "OS_USL"))) Then
        tbOS_USL.Text = ""
      Else
        tbOS_USL.Text = gridGRAF_VOZVR(gridGRAF_VOZVR.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "OS_USL"))
      End If
    End If
  End Sub

  Private Sub tbD_VOZV_GotFocus(sender As Object, e As EventArgs) Handles tbD_VOZV.GotFocus
    tbD_VOZV.SelectionLength = 0
  End Sub
  Private Sub tbD_VOZV_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_VOZV.KeyDown
    If e.KeyCode = Keys.Enter Then
      ' Enter in tbD_VOZV goes on to tbSUM_VOZV.
      tbSUM_VOZV.Focus()
    End If
  End Sub

  Private Sub tbSUM_VOZV_GotFocus(sender As Object, e As EventArgs) Handles tbSUM_VOZV.GotFocus
    tbSUM_VOZV.SelectionLength = 0
  End Sub
  Private Sub tbSUM_VOZV_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSUM_VOZV.KeyDown
    If e.KeyCode = Keys.Enter Then
      tbD_PROC.Focus()
    End If
  End Sub

  Private Sub tbD_PROC_GotFocus(sender As Object, e As EventArgs) Handles tbD_PROC.GotFocus
    tbD_PROC.SelectionLength = 0
  End Sub

  Private Sub tbD_PROC_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_PROC.KeyDown
    If e.KeyCode = Keys.Enter Then
      tbSUM_PROC.Focus()
    End If
  End Sub

  Private Sub tbSUM_PROC_GotFocus(sender As Object, e As EventArgs) Handles tbSUM_PROC.GotFocus
    tbSUM_PROC.SelectionLength = 0
  End Sub
  Private Sub tbSUM_PROC_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSUM_PROC.KeyDown
    If e.KeyCode = Keys.Enter Then
      ' Enter in tbSUM_PROC ends the schedule chain at tbOS_USL.
      tbOS_USL.Focus()
    End If
  End Sub

#End Region
#Region "60"

  '60
  Private Sub cmbInPartner_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbInPartner.SelectedIndexChanged
    ' cmbInPartner_ID holds partner ids at the same index as the names, so the two combos must
    ' stay in the same order as DS_InPartner.Tables(0).
    cmbInPartner_ID.SelectedIndex = cmbInPartner.SelectedIndex
    Dim iPos As Integer = cmbInPartner.SelectedIndex
    ' With no partner selected, both boxes are cleared and the method exits before the row lookup,
    ' which would fail on index -1.
    If iPos < 0 Then
      tbKODStrZaim.Text = ""
      tbNameSTRZaim.Text = "" : Exit Sub
    ElseIf IsDBNull(DS_InPartner.Tables(0).Rows(iPos)("NAMES")) Then
      tbNameSTRZaim.Text = ""
    Else
      tbNameSTRZaim.Text = Trim(DS_InPartner.Tables(0).Rows(iPos)("NAMES"))
    End If
    ' The code box is filled from KODS independently of NAMES, so a null in one column does not
    ' blank the other box.
    If IsDBNull(DS_InPartner.Tables(0).Rows(iPos)("KODS")) Then
      tbKODStrZaim.Text = ""
    Else
      tbKODStrZaim.Text = Trim(DS_InPartner.Tables(0).Rows(iPos)("KODS"))
    End If

  End Sub

  Private Sub cmbInPartner_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbInPartner.KeyDown
    If e.KeyCode = Keys.Enter Then
      ' Enter in cmbInPartner goes to tbVALKZaim.
      tbVALKZaim.Focus()
    End If
  End Sub
  Private Sub tbSUMPZaim_GotFocus(sender As Object, e As EventArgs) Handles tbSUMPZaim.GotFocus
    tbSUMPZaim.SelectionLength = 0
  End Sub
  Private Sub tbSUMPZaim_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSUMPZaim.KeyDown
    If e.KeyCode = Keys.Enter Then
      tbSUM_PROCZaim.Focus()
    End If
  End Sub
  Private Sub tbSUM_PROCZaim_GotFocus(sender As Object, e As EventArgs) Handles tbSUM_PROCZaim.GotFocus
    tbSUM_PROCZaim.SelectionLength = 0
  End Sub

  Private Sub tbSUM_PROCZaim_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSUM_PROCZaim.KeyDown
    If e.KeyCode = Keys.Enter Then
      ' Enter in tbSUM_PROCZaim goes back to the partner combo.
      cmbInPartner.Focus()
    End If
  End Sub
  Private Sub gridZAIM_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridZAIM.CurrentCellChanged
    If gridZAIM.CurrentRowIndex >= 0 Then
      cmbInPartner_ID.SelectedIndex = cmbInPartner_ID.FindStringExact(Trim(gridZAIM(gridZAIM.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "PARTNER_ID"))))
      cmbInPartner.SelectedIndex = cmbInPartner_ID.SelectedIndex
      ' The remaining loan columns are found by name, and DBNull becomes an empty box, as in the
      ' schedule grid above.
      If IsDBNull(gridZAIM(gridZAIM.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "SUMP"))) Then
        tbSUMPZaim.Text = ""
      Else
        tbSUMPZaim.Text = gridZAIM(gridZAIM.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "SUMP"))
      End If
      If IsDBNull(gridZAIM(gridZAIM.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "SUM_PROC"))) Then
        tbSUM_PROCZaim.Text = ""
      Else
        tbSUM_PROCZaim.Text = gridZAIM(gridZAIM.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "SUM_PROC"))
      End If
      If IsDBNull(gridZAIM(gridZAIM.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "VALK"))) Then
        tbVALKZaim.Text = ""
      Else
        tbVALKZaim.Text = gridZAIM(gridZAIM.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "VALK"))
      End If
    End If
  End Sub


#End Region

  Private Sub tbD_CLOSE_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_CLOSE.KeyDown
    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      SelectNextControl(sender, True, True, True, True)
    End If
  End Sub

  Private Sub tbD_CLOSE_TextChanged(sender As Object, e As EventArgs) Handles tbD_CLOSE.TextChanged
    ' The closing date uses the same filter-and-format pair as the first-tab date.
    Common.FiltrInputDate(tbD_CLOSE)
  End Sub

  Private Sub tbD_CLOSE_LostFocus(sender As Object, e As EventArgs) Handles tbD_CLOSE.LostFocus
    Common.FormatInputDate(tbD_CLOSE)
  End Sub

  Private Sub tbD_VOZV_TextChanged(sender As Object, e As EventArgs) Handles tbD_VOZV.TextChanged
    Common.FiltrInputDate(tbD_VOZV)
  End Sub

  Private Sub tbD_VOZV_LostFocus(sender As Object, e As EventArgs) Handles tbD_VOZV.LostFocus
    Common.FormatInputDateDateTime(tbD_VOZV)
  End Sub

  Private Sub tbD_PROC_TextChanged(sender As Object, e As EventArgs) Handles tbD_PROC.TextChanged
    Common.FiltrInputDate(tbD_PROC)
  End Sub

  Private Sub tbD_PROC_LostFocus(sender As Object, e As EventArgs) Handles tbD_PROC.LostFocus
    Common.FormatInputDateDateTime(tbD_PROC)
  End Sub

  Private Sub tbDatePodpisiB_TextChanged(sender As Object, e As EventArgs) Handles tbDatePodpisiB.TextChanged
    Common.FiltrInputDate(tbDatePodpisiB)
  End Sub

  Private Sub tbDatePodpisiB_LostFocus(sender As Object, e As EventArgs) Handles tbDatePodpisiB.LostFocus
    Common.FormatInputDate(tbDatePodpisiB)
  End Sub

  Private Sub tbDatePodpisiR1_TextChanged(sender As Object, e As EventArgs) Handles tbDatePodpisiR1.TextChanged
    Common.FiltrInputDate(tbDatePodpisiR1)
  End Sub

  Private Sub tbDatePodpisiR1_LostFocus(sender As Object, e As EventArgs) Handles tbDatePodpisiR1.LostFocus
    Common.FormatInputDate(tbDatePodpisiR1)
  End Sub

  Private Sub tbDatePodpisiR2_TextChanged(sender As Object, e As EventArgs) Handles tbDatePodpisiR2.TextChanged
    Common.FiltrInputDate(tbDatePodpisiR2)
  End Sub

  Private Sub tbDatePodpisiR2_LostFocus(sender As Object, e As EventArgs) Handles tbDatePodpisiR2.LostFocus
    Common.FormatInputDate(tbDatePodpisiR2)
  End Sub

  Private Sub cmbF2_R61_G2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbF2_R61_G2.KeyPress
    ' Swallows the Enter character after the KeyDown move, like the other combo KeyPress handlers
    ' below.
    If e.KeyChar = vbCr Then e.Handled = True
  End Sub

  Private Sub cmbInPartner_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbInPartner.KeyPress
    If e.KeyChar = vbCr Then e.Handled = True
  End Sub

  Private Sub cmbFIOUpolnomB_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbFIOUpolnomB.KeyPress
    If e.KeyChar = vbCr Then e.Handled = True
  End Sub

  Private Sub cmbFIOUpolnomR1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbFIOUpolnomR1.KeyPress
    If e.KeyChar = vbCr Then e.Handled = True
  End Sub

  Private Sub cmbFIOUpolnomR2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbFIOUpolnomR2.KeyPress
    If e.KeyChar = vbCr Then e.Handled = True
  End Sub


  Private Sub tbSUMK_TextChanged(sender As Object, e As EventArgs) Handles tbSUMK.TextChanged
    ' Sum boxes are filtered by Common.FiltrInputSum on each change.
    Common.FiltrInputSum(tbSUMK)
  End Sub

  Private Sub tbSUMK_LostFocus(sender As Object, e As EventArgs) Handles tbSUMK.LostFocus
    ' On leaving the box, the sum is formatted by Common.FormatInputSum with the argument 22.
    ' tbR3_G7 below uses the same value.
    Common.FormatInputSum(tbSUMK, 22)
  End Sub

  Private Sub tbR3_G7_TextChanged(sender As Object, e As EventArgs) Handles tbR3_G7.TextChanged
    Common.FiltrInputSum(tbR3_G7)
  End Sub

  Private Sub tbR3_G7_LostFocus(sender As Object, e As EventArgs) Handles tbR3_G7.LostFocus
    Common.FormatInputSum(tbR3_G7, 22)
  End Sub


End Class

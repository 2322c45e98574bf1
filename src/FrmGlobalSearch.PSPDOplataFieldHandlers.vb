' Filters and shapes the search form's criteria fields as the user types, pastes or leaves them. A
' composite number is entered across five boxes (tbN_PS, tbRegN1, tbRegN2, tbContractCode,
' tbPR_RES). In those boxes, KeyPress blocks disallowed characters and TextChanged repeats the
' filtering for pasted or assigned text. KeyUp moves focus to the first incomplete box or, on
' Ctrl+V, splits the clipboard text across all five. Each date criterion has a start box and an
' optional end box, shown by a link whose caption acts as the toggle; hiding the end box empties
' it. Currency code and name combo boxes follow each other only while the user is focused in one
' of them, and date, number and sum fields hand filtering and validation to Common.
Imports System.Text.RegularExpressions
Imports System.ComponentModel
Imports System.Windows.Forms
Imports BCCAS
Imports ClosedXML.Excel

Partial Public Class FrmGlobalSearch
  Inherits Form

  Private Sub tbN_PS_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbN_PS.KeyPress
    ' Typed characters other than control keys (Backspace, Ctrl+C and the like) must be a Latin
    ' letter, a Cyrillic letter in the А–Я/а–я ranges or a digit. Anything else is swallowed by
    ' setting Handled, and accepted letters are upper-cased before they reach the box.
    If Not Char.IsControl(e.KeyChar) AndAlso Not Regex.IsMatch(e.KeyChar, "[A-Za-zА-Яа-я0-9]") Then
      e.Handled = True
    Else
      e.KeyChar = Char.ToUpper(e.KeyChar)
    End If
  End Sub

  Private Sub tbN_PS_TextChanged(sender As Object, e As EventArgs) Handles tbN_PS.TextChanged
    ' KeyPress sees only typed keys, so text that arrives by paste or by assignment is stripped
    ' here of every character outside the same set and then upper-cased. Example: pasting "ab-12
    ' cd" leaves "AB12CD".
    If tbN_PS.Text.Length > 0 Then
      tbN_PS.Text = Regex.Replace(tbN_PS.Text, "[^A-Za-zА-Яа-я0-9]", "")
      tbN_PS.Text = tbN_PS.Text.ToUpper
    End If
  End Sub

  Private Sub tbRegN1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbRegN1.KeyPress
    ' Only digits and control characters get through; the TextChanged handler below removes any
    ' non-digit that arrives by paste.
    If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then e.Handled = True
  End Sub

  Private Sub tbRegN1_TextChanged(sender As Object, e As EventArgs) Handles tbRegN1.TextChanged
    If tbRegN1.Text.Length > 0 Then
      tbRegN1.Text = Regex.Replace(tbRegN1.Text, "[^0-9]", "")
    End If
  End Sub

  Private Sub tbRegN2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbRegN2.KeyPress
    ' Accepts digits and the letters G and U in either case, upper-casing them, so the box holds
    ' only 0–9, G and U.
    If Not Char.IsControl(e.KeyChar) AndAlso Not Regex.IsMatch(e.KeyChar, "[GUgu0-9]") Then
      e.Handled = True
    Else
      e.KeyChar = Char.ToUpper(e.KeyChar)
    End If
  End Sub

  Private Sub tbRegN2_TextChanged(sender As Object, e As EventArgs) Handles tbRegN2.TextChanged
    ' Reapplies the KeyPress character set to pasted or assigned text; for example "g1-2u" becomes
    ' "G12U".
    If tbRegN2.Text.Length > 0 Then
      tbRegN2.Text = Regex.Replace(tbRegN2.Text, "[^GUgu0-9]", "")
      tbRegN2.Text = tbRegN2.Text.ToUpper
    End If
  End Sub

  Private Sub tbContractCode_TextChanged(sender As Object, e As EventArgs) Handles tbContractCode.TextChanged
    ' tbContractCode and tbPR_RES each receive a single character when filled from the clipboard;
    ' their character filtering is left to Common.FiltrInputNumber.
    Call Common.FiltrInputNumber(CType(sender, TextBox))
  End Sub

  Private Sub tbPR_RES_TextChanged(sender As Object, e As EventArgs) Handles tbPR_RES.TextChanged
    Call Common.FiltrInputNumber(CType(sender, TextBox))
  End Sub

  ''' <summary>
  ''' Разделение строки с уникальным номером кредита
  ''' </summary>
  Private Sub SplitUNKFromClipboard()
    ' The clipboard text is cut into parts only when Check_Format_PS returns True for it. unkKONS
    ' starts with the same text and unkBSLK as Nothing, and both go to the check, while the
    ' slicing below still reads buf.
    Dim buf As String = GetClipboardText()

    Dim unkKONS As String = buf
    Dim unkBSLK As String = Nothing
    If Check_Format_PS(unkKONS, unkBSLK, True) Then
      ' Existing content is overwritten only when tbN_PS is blank or already holds exactly 8
      ' characters equal to the pasted prefix, so a paste never replaces a different number the
      ' user has typed. Or evaluates both sides, which does no harm here because the right side
      ' guards its own Substring with AndAlso.
      If (String.IsNullOrWhiteSpace(tbN_PS.Text) Or (tbN_PS.Text.Length = 8 AndAlso tbN_PS.Text.Substring(0, 8) = buf.Substring(0, 8))) Then
        ' Fixed layout reading indexes 0 to 21: 8 characters at 0–7, 4 at 9–12, 4 at 14–17, one at
        ' 19 and one at 21. Indexes 8, 13, 18 and 20 are skipped, so the boxes receive 8+4+4+1+1
        ' characters. Each Text assignment then runs that box's TextChanged filter.
        tbN_PS.Text = buf.Substring(0, 8)
        tbRegN1.Text = buf.Substring(9, 4)
        tbRegN2.Text = buf.Substring(14, 4)
        tbContractCode.Text = buf.Chars(19)
        tbPR_RES.Text = buf.Chars(21)
      End If
    End If
  End Sub

  Private Sub tbN_PS_KeyUp(sender As Object, e As KeyEventArgs) Handles tbN_PS.KeyUp
    ' KeyUp for Ctrl+V arrives after the paste has already gone into the box, so the clipboard is
    ' re-read and split across all five boxes. Exit Sub keeps the auto-advance below from acting
    ' on the same keystroke.
    If e.Control And e.KeyCode = Keys.V Then
      Call SplitUNKFromClipboard()
      Exit Sub
    End If
    ' Auto-advance needs three things: the released key's virtual-key code reads as a letter or
    ' digit (48–57 and 65–90 for the main keys), the box holds 8 characters, and the caret is at
    ' its end. So Backspace, arrows, Tab or edits in the middle never move focus. Focus then goes
    ' to the first part still incomplete: tbRegN1, then tbRegN2 if short of 4, then an empty
    ' tbContractCode, then an empty tbPR_RES. Example: tbRegN1 "1234", tbRegN2 "12" selects
    ' tbRegN2.
    If Char.IsLetterOrDigit(ChrW(e.KeyValue)) AndAlso tbN_PS.Text.Length = 8 And tbN_PS.SelectionStart = 8 Then
      If tbRegN1.Text.Length <> 4 Then tbRegN1.Select() : Exit Sub
      If tbRegN2.Text.Length <> 4 Then tbRegN2.Select() : Exit Sub
      If tbContractCode.Text.Length = 0 Then tbContractCode.Select() : Exit Sub
      If tbPR_RES.Text.Length = 0 Then tbPR_RES.Select()
    End If
  End Sub

  Private Sub tbRegN1_KeyUp(sender As Object, e As KeyEventArgs) Handles tbRegN1.KeyUp
    ' Same rule one step later: with 4 characters and the caret at the end, focus moves to the
    ' first of tbRegN2, tbContractCode or tbPR_RES that is incomplete. When all are filled, focus
    ' stays here.
    If Char.IsLetterOrDigit(ChrW(e.KeyValue)) AndAlso tbRegN1.Text.Length = 4 And tbRegN1.SelectionStart = 4 Then
      If tbRegN2.Text.Length <> 4 Then tbRegN2.Select() : Exit Sub
      If tbContractCode.Text.Length = 0 Then tbContractCode.Select() : Exit Sub
      If tbPR_RES.Text.Length = 0 Then tbPR_RES.Select()
    End If
  End Sub

  Private Sub tbRegN2_KeyUp(sender As Object, e As KeyEventArgs) Handles tbRegN2.KeyUp
    ' Uses IsDigit rather than IsLetterOrDigit, so releasing the G or U key does not advance even
    ' when it completes the 4 characters; only a digit key does.
    If Char.IsDigit(ChrW(e.KeyValue)) AndAlso tbRegN2.Text.Length = 4 And tbRegN2.SelectionStart = 4 Then
      If tbContractCode.Text.Length = 0 Then tbContractCode.Select() : Exit Sub
      If tbPR_RES.Text.Length = 0 Then tbPR_RES.Select()
    End If
  End Sub

  Private Sub tbContractCode_KeyUp(sender As Object, e As KeyEventArgs) Handles tbContractCode.KeyUp
    ' The one-character box hands focus to tbPR_RES once its character is in and tbPR_RES is still
    ' empty.
    If Char.IsDigit(ChrW(e.KeyValue)) AndAlso tbContractCode.Text.Length = 1 And tbContractCode.SelectionStart = 1 AndAlso tbPR_RES.Text.Length = 0 Then tbPR_RES.Select()
  End Sub

  Private Sub tbPS_D_KONTR_Validating(sender As Object, e As CancelEventArgs) Handles tbPS_D_KONTR.Validating
    ' Common.FormatInputDateWithValidating decides whether the text is acceptable. Cancelling on
    ' False makes WinForms keep focus in the box until the date is corrected. The same trio of
    ' TextChanged filter, Validating check and picker button repeats for every date box below.
    If Not Common.FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
  End Sub

  Private Sub tbPS_D_KONTR_TextChanged(sender As Object, e As EventArgs) Handles tbPS_D_KONTR.TextChanged
    ' Runs on every change, including the empty text written when an end box is cleared by hiding
    ' it.
    Call Common.FiltrInputDate(CType(sender, TextBox))
  End Sub

  Private Sub btnSelPS_D_KONTR_Click(sender As Object, e As EventArgs) Handles btnSelPS_D_KONTR.Click
    Call SelectDate(tbPS_D_KONTR)
  End Sub

  Private Sub tbPS_D_KONTR_END_Validating(sender As Object, e As CancelEventArgs) Handles tbPS_D_KONTR_END.Validating
    If Not Common.FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
  End Sub

  Private Sub tbPS_D_KONTR_END_TextChanged(sender As Object, e As EventArgs) Handles tbPS_D_KONTR_END.TextChanged
    Call Common.FiltrInputDate(CType(sender, TextBox))
  End Sub

  Private Sub btnSelPS_D_KONTR_END_Click(sender As Object, e As EventArgs) Handles btnSelPS_D_KONTR_END.Click
    Call SelectDate(tbPS_D_KONTR_END)
  End Sub

  Private Sub linkRangePS_D_KONTR_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkRangePS_D_KONTR.LinkClicked
    ' The link's own caption holds the toggle state. "указать диапазон" means collapsed and any
    ' other caption counts as expanded, so this literal must match the one assigned in the Else
    ' branch. Expanding shows the separator, end box and end picker and passes the end picker to
    ' ChangeLinkLocation; collapsing hides them and passes the start picker instead.
    If linkRangePS_D_KONTR.Text = "указать диапазон" Then
      lbSeparatorPS_D_KONTR.Visible = True
      tbPS_D_KONTR_END.Visible = True
      btnSelPS_D_KONTR_END.Visible = True
      Call ChangeLinkLocation(linkRangePS_D_KONTR, btnSelPS_D_KONTR_END)
      linkRangePS_D_KONTR.Text = "скрыть диапазон"
    Else
      lbSeparatorPS_D_KONTR.Visible = False
      ' Hiding the end box raises its VisibleChanged handler, which empties it.
      tbPS_D_KONTR_END.Visible = False
      btnSelPS_D_KONTR_END.Visible = False
      Call ChangeLinkLocation(linkRangePS_D_KONTR, btnSelPS_D_KONTR)
      linkRangePS_D_KONTR.Text = "указать диапазон"
    End If
  End Sub

  ''' <summary>
  ''' Hiding the end box clears it, so a collapsed range leaves no stale upper bound. Visible also
  ''' reads False when a parent container is hidden, so the end date is kept in that case.
  ''' </summary>
  Private Sub tbPS_D_KONTR_END_VisibleChanged(sender As Object, e As EventArgs) Handles tbPS_D_KONTR_END.VisibleChanged
    If Not tbPS_D_KONTR_END.Visible AndAlso tbPS_D_KONTR_END.Parent IsNot Nothing AndAlso tbPS_D_KONTR_END.Parent.Visible Then tbPS_D_KONTR_END.Text = ""
  End Sub

  Private Sub tbPS_D_END_Validating(sender As Object, e As CancelEventArgs) Handles tbPS_D_END.Validating
    If Not Common.FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
  End Sub

  Private Sub tbPS_D_END_TextChanged(sender As Object, e As EventArgs) Handles tbPS_D_END.TextChanged
    Call Common.FiltrInputDate(CType(sender, TextBox))
  End Sub

  Private Sub btnSelPS_D_END_Click(sender As Object, e As EventArgs) Handles btnSelPS_D_END.Click
    Call SelectDate(tbPS_D_END)
  End Sub

  Private Sub tbPS_D_END_END_Validating(sender As Object, e As CancelEventArgs) Handles tbPS_D_END_END.Validating
    If Not Common.FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
  End Sub

  Private Sub tbPS_D_END_END_TextChanged(sender As Object, e As EventArgs) Handles tbPS_D_END_END.TextChanged
    Call Common.FiltrInputDate(CType(sender, TextBox))
  End Sub

  Private Sub btnSelPS_D_END_END_Click(sender As Object, e As EventArgs) Handles btnSelPS_D_END_END.Click
    Call SelectDate(tbPS_D_END_END)
  End Sub

  Private Sub linkRangePS_D_END_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkRangePS_D_END.LinkClicked
    ' Same caption-driven toggle as the contract-date range, applied to the tbPS_D_END pair.
    If linkRangePS_D_END.Text = "указать диапазон" Then
      lbSeparatorPS_D_END.Visible = True
      tbPS_D_END_END.Visible = True
      btnSelPS_D_END_END.Visible = True
      Call ChangeLinkLocation(linkRangePS_D_END, btnSelPS_D_END_END)
      linkRangePS_D_END.Text = "скрыть диапазон"
    Else
      lbSeparatorPS_D_END.Visible = False
      tbPS_D_END_END.Visible = False
      btnSelPS_D_END_END.Visible = False
      Call ChangeLinkLocation(linkRangePS_D_END, btnSelPS_D_END)
      linkRangePS_D_END.Text = "указать диапазон"
    End If
  End Sub

  Private Sub tbPS_D_END_END_VisibleChanged(sender As Object, e As EventArgs) Handles tbPS_D_END_END.VisibleChanged
    ' Same clearing rule as tbPS_D_KONTR_END: the box is emptied only when it is hidden while its
    ' container is still visible.
    If Not tbPS_D_END_END.Visible AndAlso tbPS_D_END_END.Parent IsNot Nothing AndAlso tbPS_D_END_END.Parent.Visible Then tbPS_D_END_END.Text = ""
  End Sub

  Private Sub tbD_CLOSE_Validating(sender As Object, e As CancelEventArgs) Handles tbD_CLOSE.Validating
    If Not Common.FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
  End Sub

  Private Sub tbD_CLOSE_TextChanged(sender As Object, e As EventArgs) Handles tbD_CLOSE.TextChanged
    Call Common.FiltrInputDate(CType(sender, TextBox))
  End Sub

  Private Sub btnSelD_CLOSE_Click(sender As Object, e As EventArgs) Handles btnSelD_CLOSE.Click
    Call SelectDate(tbD_CLOSE)
  End Sub

  Private Sub tbD_CLOSE_END_Validating(sender As Object, e As CancelEventArgs) Handles tbD_CLOSE_END.Validating
    If Not Common.FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
  End Sub

  Private Sub tbD_CLOSE_END_TextChanged(sender As Object, e As EventArgs) Handles tbD_CLOSE_END.TextChanged
    Call Common.FiltrInputDate(CType(sender, TextBox))
  End Sub

  Private Sub btnSelD_CLOSE_END_Click(sender As Object, e As EventArgs) Handles btnSelD_CLOSE_END.Click
    Call SelectDate(tbD_CLOSE_END)
  End Sub

  Private Sub linkRangeD_CLOSE_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkRangeD_CLOSE.LinkClicked
    ' Same caption-driven toggle, for the tbD_CLOSE pair.
    If linkRangeD_CLOSE.Text = "указать диапазон" Then
      lbSeparatorD_CLOSE.Visible = True
      tbD_CLOSE_END.Visible = True
      btnSelD_CLOSE_END.Visible = True
      Call ChangeLinkLocation(linkRangeD_CLOSE, btnSelD_CLOSE_END)
      linkRangeD_CLOSE.Text = "скрыть диапазон"
    Else
      lbSeparatorD_CLOSE.Visible = False
      tbD_CLOSE_END.Visible = False
      btnSelD_CLOSE_END.Visible = False
      Call ChangeLinkLocation(linkRangeD_CLOSE, btnSelD_CLOSE)
      linkRangeD_CLOSE.Text = "указать диапазон"
    End If
  End Sub

  Private Sub tbD_CLOSE_END_VisibleChanged(sender As Object, e As EventArgs) Handles tbD_CLOSE_END.VisibleChanged
    ' Same clearing rule as the other end-date boxes.
    If Not tbD_CLOSE_END.Visible AndAlso tbD_CLOSE_END.Parent IsNot Nothing AndAlso tbD_CLOSE_END.Parent.Visible Then tbD_CLOSE_END.Text = ""
  End Sub

  Private Sub cmbPS_KVALK_TextChanged(sender As Object, e As EventArgs) Handles cmbPS_KVALK.TextChanged
    ' The Focused test limits syncing to user edits. When the name box's handler sets this box's
    ' selection, this box is not focused, so the change does not echo back. An unknown or partial
    ' code makes FirstOrDefault return Nothing, which clears the name selection.
    If cmbPS_KVALK.Focused Then
      cmbPS_NAMEV.SelectedItem = cmbPS_NAMEV.Items.Cast(Of DataRowView).FirstOrDefault(Function(r) r("KOD") = cmbPS_KVALK.Text)
    End If
  End Sub

  Private Sub cmbPS_KVALK_Validating(sender As Object, e As CancelEventArgs) Handles cmbPS_KVALK.Validating
    ' Blank text is allowed and sets no currency. Non-blank text must match the text of some item;
    ' FindStringExact makes that match without regard to case. Otherwise an error names the
    ' trimmed code and focus stays in the box. And also evaluates FindStringExact for blank text,
    ' which does not change the result.
    If cmbPS_KVALK.Text.Trim <> "" And cmbPS_KVALK.FindStringExact(cmbPS_KVALK.Text) = -1 Then
      BCCAS.Message.Error(String.Format("Код валюты «{0}» отсутствует в справочнике.", cmbPS_KVALK.Text.Trim), Me.Text)
      e.Cancel = True
    End If
  End Sub

  Private Sub cmbPS_NAMEV_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbPS_NAMEV.SelectedValueChanged
    If cmbPS_NAMEV.Focused Then
      ' First, unlike FirstOrDefault above, throws when no code item's KOD equals the name box's
      ' SelectedValue. Every entry of the name list therefore needs a matching entry in the code
      ' list.
      cmbPS_KVALK.SelectedItem = cmbPS_KVALK.Items.Cast(Of DataRowView).First(Function(r) r("KOD") = cmbPS_NAMEV.SelectedValue)
    End If
  End Sub

  Private Sub GridUK_CurrentRowDoubleClick(sender As Object, e As EventArgs) Handles GridUK.CurrentRowDoubleClick
    ' Row double-click goes to EditDocument, the same routine that GridPD's double-click calls.
    Call EditDocument()
  End Sub

  Private Sub tbPD_D_LOAD_Validating(sender As Object, e As CancelEventArgs) Handles tbPD_D_LOAD.Validating
    If Not Common.FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
  End Sub

  Private Sub tbPD_D_LOAD_TextChanged(sender As Object, e As EventArgs) Handles tbPD_D_LOAD.TextChanged
    Call Common.FiltrInputDate(CType(sender, TextBox))
  End Sub

  Private Sub btnSelPD_D_LOAD_Click(sender As Object, e As EventArgs) Handles btnSelPD_D_LOAD.Click
    Call SelectDate(tbPD_D_LOAD)
  End Sub

  Private Sub tbPD_D_LOAD_END_Validating(sender As Object, e As CancelEventArgs) Handles tbPD_D_LOAD_END.Validating
    If Not Common.FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
  End Sub

  Private Sub tbPD_D_LOAD_END_TextChanged(sender As Object, e As EventArgs) Handles tbPD_D_LOAD_END.TextChanged
    Call Common.FiltrInputDate(CType(sender, TextBox))
  End Sub

  Private Sub btnSelPD_D_LOAD_END_Click(sender As Object, e As EventArgs) Handles btnSelPD_D_LOAD_END.Click
    Call SelectDate(tbPD_D_LOAD_END)
  End Sub

  Private Sub linkRangePD_D_LOAD_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkRangePD_D_LOAD.LinkClicked
    ' Same caption-driven toggle, for the tbPD_D_LOAD pair.
    If linkRangePD_D_LOAD.Text = "указать диапазон" Then
      lbSeparatorPD_D_LOAD.Visible = True
      tbPD_D_LOAD_END.Visible = True
      btnSelPD_D_LOAD_END.Visible = True
      Call ChangeLinkLocation(linkRangePD_D_LOAD, btnSelPD_D_LOAD_END)
      linkRangePD_D_LOAD.Text = "скрыть диапазон"
    Else
      lbSeparatorPD_D_LOAD.Visible = False
      tbPD_D_LOAD_END.Visible = False
      btnSelPD_D_LOAD_END.Visible = False
      Call ChangeLinkLocation(linkRangePD_D_LOAD, btnSelPD_D_LOAD)
      linkRangePD_D_LOAD.Text = "указать диапазон"
    End If
  End Sub

  Private Sub tbPD_D_LOAD_END_VisibleChanged(sender As Object, e As EventArgs) Handles tbPD_D_LOAD_END.VisibleChanged
    ' Same clearing rule as the other end-date boxes.
    If Not tbPD_D_LOAD_END.Visible AndAlso tbPD_D_LOAD_END.Parent IsNot Nothing AndAlso tbPD_D_LOAD_END.Parent.Visible Then tbPD_D_LOAD_END.Text = ""
  End Sub

  Private Sub tbD_DOC_Validating(sender As Object, e As CancelEventArgs) Handles tbD_DOC.Validating
    If Not Common.FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
  End Sub

  Private Sub tbD_DOC_TextChanged(sender As Object, e As EventArgs) Handles tbD_DOC.TextChanged
    Call Common.FiltrInputDate(CType(sender, TextBox))
  End Sub

  Private Sub btnSelD_DOC_Click(sender As Object, e As EventArgs) Handles btnSelD_DOC.Click
    Call SelectDate(tbD_DOC)
  End Sub

  Private Sub tbD_DOC_END_Validating(sender As Object, e As CancelEventArgs) Handles tbD_DOC_END.Validating
    If Not Common.FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
  End Sub

  Private Sub tbD_DOC_END_TextChanged(sender As Object, e As EventArgs) Handles tbD_DOC_END.TextChanged
    Call Common.FiltrInputDate(CType(sender, TextBox))
  End Sub

  Private Sub btnSelD_DOC_END_Click(sender As Object, e As EventArgs) Handles btnSelD_DOC_END.Click
    Call SelectDate(tbD_DOC_END)
  End Sub

  Private Sub linkRangeD_DOC_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkRangeD_DOC.LinkClicked
    ' Same caption-driven toggle, for the tbD_DOC pair.
    If linkRangeD_DOC.Text = "указать диапазон" Then
      lbSeparatorD_DOC.Visible = True
      tbD_DOC_END.Visible = True
      btnSelD_DOC_END.Visible = True
      Call ChangeLinkLocation(linkRangeD_DOC, btnSelD_DOC_END)
      linkRangeD_DOC.Text = "скрыть диапазон"
    Else
      lbSeparatorD_DOC.Visible = False
      tbD_DOC_END.Visible = False
      btnSelD_DOC_END.Visible = False
      Call ChangeLinkLocation(linkRangeD_DOC, btnSelD_DOC)
      linkRangeD_DOC.Text = "указать диапазон"
    End If
  End Sub

  Private Sub tbD_DOC_END_VisibleChanged(sender As Object, e As EventArgs) Handles tbD_DOC_END.VisibleChanged
    ' Same clearing rule as the other end-date boxes.
    If Not tbD_DOC_END.Visible AndAlso tbD_DOC_END.Parent IsNot Nothing AndAlso tbD_DOC_END.Parent.Visible Then tbD_DOC_END.Text = ""
  End Sub

  Private Sub cmbPD_VAL_TextChanged(sender As Object, e As EventArgs) Handles cmbPD_VAL.TextChanged
    ' Same focus-guarded code-to-name sync as the cmbPS_KVALK pair, here for cmbPD_VAL and
    ' cmbPD_NAMEV.
    If cmbPD_VAL.Focused Then
      cmbPD_NAMEV.SelectedItem = cmbPD_NAMEV.Items.Cast(Of DataRowView).FirstOrDefault(Function(r) r("KOD") = cmbPD_VAL.Text)
    End If
  End Sub

  Private Sub cmbPD_VAL_Validating(sender As Object, e As CancelEventArgs) Handles cmbPD_VAL.Validating
    ' Same blank-or-listed rule as cmbPS_KVALK.
    If cmbPD_VAL.Text.Trim <> "" And cmbPD_VAL.FindStringExact(cmbPD_VAL.Text) = -1 Then
      BCCAS.Message.Error(String.Format("Код валюты «{0}» отсутствует в справочнике.", cmbPD_VAL.Text.Trim), Me.Text)
      e.Cancel = True
    End If
  End Sub

  Private Sub cmbPD_NAMEV_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbPD_NAMEV.SelectedValueChanged
    If cmbPD_NAMEV.Focused Then
      ' Same precondition as the cmbPS_NAMEV handler: First throws when the selected value has no
      ' matching code item.
      cmbPD_VAL.SelectedItem = cmbPD_VAL.Items.Cast(Of DataRowView).First(Function(r) r("KOD") = cmbPD_NAMEV.SelectedValue)
    End If
  End Sub

  Private Sub tbPD_SUM_Validating(sender As Object, e As CancelEventArgs) Handles tbPD_SUM.Validating
    ' Sum fields use Common's sum validation instead of the date one; a False result likewise
    ' keeps focus in the box.
    If Not Common.FormatInputSumWithValidating(CType(sender, TextBox)) Then e.Cancel = True
  End Sub

  Private Sub tbPD_SUM_TextChanged(sender As Object, e As EventArgs) Handles tbPD_SUM.TextChanged
    ' Sum text goes through Common.FiltrInputSum on every change, the sum counterpart of the date
    ' filter.
    Call Common.FiltrInputSum(CType(sender, TextBox))
  End Sub

  Private Sub GridPD_CurrentRowDoubleClick(sender As Object, e As EventArgs) Handles GridPD.CurrentRowDoubleClick
    ' Same EditDocument routine as GridUK's double-click.
    Call EditDocument()
  End Sub

  Private Sub tbOPL_D_LOAD_Validating(sender As Object, e As CancelEventArgs) Handles tbOPL_D_LOAD.Validating
    If Not Common.FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
  End Sub

  Private Sub tbOPL_D_LOAD_TextChanged(sender As Object, e As EventArgs) Handles tbOPL_D_LOAD.TextChanged
    Call Common.FiltrInputDate(CType(sender, TextBox))
  End Sub

  Private Sub btnSelOPL_D_LOAD_Click(sender As Object, e As EventArgs) Handles btnSelOPL_D_LOAD.Click
    Call SelectDate(tbOPL_D_LOAD)
  End Sub

  Private Sub tbOPL_D_LOAD_END_Validating(sender As Object, e As CancelEventArgs) Handles tbOPL_D_LOAD_END.Validating
    If Not Common.FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
  End Sub

  Private Sub tbOPL_D_LOAD_END_TextChanged(sender As Object, e As EventArgs) Handles tbOPL_D_LOAD_END.TextChanged
    Call Common.FiltrInputDate(CType(sender, TextBox))
  End Sub

  Private Sub btnSelOPL_D_LOAD_END_Click(sender As Object, e As EventArgs) Handles btnSelOPL_D_LOAD_END.Click
    Call SelectDate(tbOPL_D_LOAD_END)
  End Sub

  Private Sub linkRangeOPL_D_LOAD_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkRangeOPL_D_LOAD.LinkClicked
    ' Same caption-driven toggle, for the tbOPL_D_LOAD pair.
    If linkRangeOPL_D_LOAD.Text = "указать диапазон" Then
      lbSeparatorOPL_D_LOAD.Visible = True
      tbOPL_D_LOAD_END.Visible = True
      btnSelOPL_D_LOAD_END.Visible = True
      Call ChangeLinkLocation(linkRangeOPL_D_LOAD, btnSelOPL_D_LOAD_END)
      linkRangeOPL_D_LOAD.Text = "скрыть диапазон"
    Else
      lbSeparatorOPL_D_LOAD.Visible = False
      tbOPL_D_LOAD_END.Visible = False
      btnSelOPL_D_LOAD_END.Visible = False
      Call ChangeLinkLocation(linkRangeOPL_D_LOAD, btnSelOPL_D_LOAD)
      linkRangeOPL_D_LOAD.Text = "указать диапазон"
    End If
  End Sub

  Private Sub tbOPL_D_LOAD_END_VisibleChanged(sender As Object, e As EventArgs) Handles tbOPL_D_LOAD_END.VisibleChanged
    ' Same clearing rule as the other end-date boxes.
    If Not tbOPL_D_LOAD_END.Visible AndAlso tbOPL_D_LOAD_END.Parent IsNot Nothing AndAlso tbOPL_D_LOAD_END.Parent.Visible Then tbOPL_D_LOAD_END.Text = ""
  End Sub

  Private Sub tbD_REFER_Validating(sender As Object, e As CancelEventArgs) Handles tbD_REFER.Validating
    If Not Common.FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
  End Sub

  Private Sub tbD_REFER_TextChanged(sender As Object, e As EventArgs) Handles tbD_REFER.TextChanged
    Call Common.FiltrInputDate(CType(sender, TextBox))
  End Sub

  Private Sub btnSelD_REFER_Click(sender As Object, e As EventArgs) Handles btnSelD_REFER.Click
    Call SelectDate(tbD_REFER)
  End Sub

  Private Sub tbD_REFER_END_Validating(sender As Object, e As CancelEventArgs) Handles tbD_REFER_END.Validating
    If Not Common.FormatInputDateWithValidating(CType(sender, TextBox)) Then e.Cancel = True
  End Sub

  Private Sub tbD_REFER_END_TextChanged(sender As Object, e As EventArgs) Handles tbD_REFER_END.TextChanged
    Call Common.FiltrInputDate(CType(sender, TextBox))
  End Sub

  Private Sub btnSelD_REFER_END_Click(sender As Object, e As EventArgs) Handles btnSelD_REFER_END.Click
    Call SelectDate(tbD_REFER_END)
  End Sub

  Private Sub linkRangeD_REFER_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkRangeD_REFER.LinkClicked
    ' Same caption-driven toggle, for the tbD_REFER pair.
    If linkRangeD_REFER.Text = "указать диапазон" Then
      lbSeparatorD_REFER.Visible = True
      tbD_REFER_END.Visible = True
      btnSelD_REFER_END.Visible = True
      Call ChangeLinkLocation(linkRangeD_REFER, btnSelD_REFER_END)
      linkRangeD_REFER.Text = "скрыть диапазон"
    Else
      lbSeparatorD_REFER.Visible = False
      tbD_REFER_END.Visible = False
      btnSelD_REFER_END.Visible = False
      Call ChangeLinkLocation(linkRangeD_REFER, btnSelD_REFER)
      linkRangeD_REFER.Text = "указать диапазон"
    End If
  End Sub

  Private Sub tbD_REFER_END_VisibleChanged(sender As Object, e As EventArgs) Handles tbD_REFER_END.VisibleChanged
    ' Same clearing rule as the other end-date boxes.
    If Not tbD_REFER_END.Visible AndAlso tbD_REFER_END.Parent IsNot Nothing AndAlso tbD_REFER_END.Parent.Visible Then tbD_REFER_END.Text = ""
  End Sub

  Private Sub tbKODOP_TextChanged(sender As Object, e As EventArgs) Handles tbKODOP.TextChanged
    ' tbKODOP keeps only what Common.FiltrInputNumber allows, like tbContractCode and tbPR_RES.
    Call Common.FiltrInputNumber(CType(sender, TextBox))
  End Sub

  Private Sub cmbOPL_VAL_TextChanged(sender As Object, e As EventArgs) Handles cmbOPL_VAL.TextChanged
    ' While cmbOPL_VAL has focus, typing a code selects the matching row in cmbOPL_NAMEV, or
    ' clears it when FirstOrDefault finds none.
    If cmbOPL_VAL.Focused Then
      cmbOPL_NAMEV.SelectedItem = cmbOPL_NAMEV.Items.Cast(Of DataRowView).FirstOrDefault(Function(r) r("KOD") = cmbOPL_VAL.Text)
    End If
  End Sub

  Private Sub cmbOPL_VAL_Validating(sender As Object, e As CancelEventArgs) Handles cmbOPL_VAL.Validating
    ' Same blank-or-listed rule as the other currency code boxes: unlisted non-blank text shows
    ' the error and cancels leaving the box.
    If cmbOPL_VAL.Text.Trim <> "" And cmbOPL_VAL.FindStringExact(cmbOPL_VAL.Text) = -1 Then
      BCCAS.Message.Error(String.Format("Код валюты «{0}» отсутствует в справочнике.", cmbOPL_VAL.Text.Trim), Me.Text)
      e.Cancel = True
    End If
  End Sub

End Class

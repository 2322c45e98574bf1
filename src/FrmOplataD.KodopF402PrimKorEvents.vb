' Event handlers for one part of the payment document form FrmOplataD: the control term and
' control date, operation-code lookups, the 0409402 operation code, paired code and name lists,
' and the correction fields driven by cmbPRIZ_138. The control term (cmbKONTR_SROK) and control
' date (tbDATE_KONTR_SROK) are kept consistent in both directions around the payment date
' tbD_REFER. The lookup buttons open FrmVidopOrVid_Uslug modally and read its result from the
' shared field Common.sKOD, which is cleared before each dialog opens. Changing cmbPRIZ_138 runs
' TunerFields138I, which may force the index, switches fields on or off and reloads the direction
' and operation-code lists through VK. Most EnabledChanged handlers clear a field when it is
' disabled, but only when EnabledChangedByForm returns False.
Imports BCCAS.Data
Imports BCCAS.Common
Imports BCCAS.TextBase
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports BCCAS

Partial Public Class FrmOplataD
  Inherits System.Windows.Forms.Form

#Region "Sub - VALIDATE fields"

  ''' <summary>
  ''' Once the typed date has been normalised, the term is rebuilt from the two dates as a day count
  ''' padded to four digits. For example, D_REFER 01.03.2020 and a control date of 11.03.2020 give
  ''' 10, which becomes "0010". Both inner branches recompute the term whether or not the combo
  ''' already holds text, so a term typed earlier is overwritten. A date that is not later than
  ''' D_REFER triggers a beep and a message, then the DOP_INFO tab is opened and focus returns to
  ''' the date box.
  ''' </summary>
  Private Sub tbDATE_KONTR_SROK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) _
          Handles tbDATE_KONTR_SROK.Validated
    Common.FormatInputDate(Me.tbDATE_KONTR_SROK)
    Dim tmpDayDiff As Long
    If Me.tbDATE_KONTR_SROK.Text.Trim.Length > 0 And Me.cmbKONTR_SROK.Enabled And Me.tbD_REFER.Text.Trim.Length > 0 Then
      If Me.cmbKONTR_SROK.Text.Trim.Length = 0 Then
        ' The less-than test is strict, so a control date equal to D_REFER goes to the error
        ' branch.
        If Common.FormatDateForEqual(Me.tbD_REFER.Text.Trim) < Common.FormatDateForEqual(Me.tbDATE_KONTR_SROK.Text.Trim) Then
          tmpDayDiff = DateDiff(DateInterval.Day, Convert_DDdotMMdotYYYY_To_Date(Me.tbD_REFER.Text.Trim), Convert_DDdotMMdotYYYY_To_Date(Me.tbDATE_KONTR_SROK.Text.Trim))
          Me.cmbKONTR_SROK.Text = tmpDayDiff.ToString
          ' PadLeft only fills up to four characters. A day count of 12345 stays five digits long.
          Me.cmbKONTR_SROK.Text = Me.cmbKONTR_SROK.Text.PadLeft(4, "0")
        Else
          Beep()
          MsgBox("Контрольная дата не может быть меньше или равна Дате платежа.", MsgBoxStyle.Exclamation, Me.Text)
          Me.tabOPLATA_D.SelectedTab = Me.tabDOP_INFO
          Me.tbDATE_KONTR_SROK.Focus()
        End If
      Else
        If Common.FormatDateForEqual(Me.tbD_REFER.Text.Trim) < Common.FormatDateForEqual(Me.tbDATE_KONTR_SROK.Text.Trim) Then
          tmpDayDiff = DateDiff(DateInterval.Day, Convert_DDdotMMdotYYYY_To_Date(Me.tbD_REFER.Text.Trim), Convert_DDdotMMdotYYYY_To_Date(Me.tbDATE_KONTR_SROK.Text.Trim))
          Me.cmbKONTR_SROK.Text = tmpDayDiff.ToString
          Me.cmbKONTR_SROK.Text = Me.cmbKONTR_SROK.Text.PadLeft(4, "0")
        Else
          Beep()
          MsgBox("Контрольная дата не может быть меньше или равна Дате платежа.", MsgBoxStyle.Exclamation, Me.Text)
          Me.tabOPLATA_D.SelectedTab = Me.tabDOP_INFO
          Me.tbDATE_KONTR_SROK.Focus()
        End If

      End If
    Else
      ' This branch runs when the date is empty, the term combo is disabled, or D_REFER is empty.
      ' The term is cleared only when the date is empty and the term is not one of НДАН, СВТР or
      ' 0000, so those three values survive without a date.
      If Me.tbDATE_KONTR_SROK.Text.Trim.Length = 0 And Me.cmbKONTR_SROK.Text.Trim.ToUpper <> "НДАН" And Me.cmbKONTR_SROK.Text.Trim.ToUpper <> "СВТР" And Me.cmbKONTR_SROK.Text.Trim.ToUpper <> "0000" Then
        Me.cmbKONTR_SROK.Text = ""
      End If
    End If
  End Sub

  ''' <summary>
  ''' Focus is redirected according to the form flag RCFortbDATE_KONTR_SROK. When the flag is True,
  ''' focus goes to cmbPR_PRED_DOC on the OPLATA tab. Otherwise it goes back to the control date on
  ''' the DOP_INFO tab.
  ''' </summary>
  Private Sub LbForFocus_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LbForFocus.GotFocus
    If RCFortbDATE_KONTR_SROK = True Then
      Me.tabOPLATA_D.SelectedTab = Me.tabOPLATA
      Me.cmbPR_PRED_DOC.Focus()
    Else
      Me.tabOPLATA_D.SelectedTab = Me.tabDOP_INFO
      Me.tbDATE_KONTR_SROK.Focus()
    End If

  End Sub

#End Region

#Region "Sub"

  ''' <summary>
  ''' This is the reverse of tbDATE_KONTR_SROK_Validated: it derives the control date from the term
  ''' and D_REFER. For example, "0010" with D_REFER 01.03.2020 gives 11.03.2020. The trimmed term
  ''' must be exactly four characters, so an unpadded "10" clears the date. The special values, a
  ''' zero or negative term, and non-numeric text all clear it too; non-numeric text fails
  ''' Convert.ToInt32 and the date is cleared in the Catch.
  ''' </summary>
  Private Sub CalcKONTR_SROK()
    If Me.cmbKONTR_SROK.Text.Trim.Length = 4 And Me.tbD_REFER.Text.Trim.Length > 0 And Me.cmbKONTR_SROK.Text.Trim.ToUpper <> "НДАН" And Me.cmbKONTR_SROK.Text.Trim.ToUpper <> "СВТР" And Me.cmbKONTR_SROK.Text.Trim.ToUpper <> "0000" Then
      Try
        If Convert.ToInt32(Me.cmbKONTR_SROK.Text.Trim) > 0 Then
          ' DateAdd adds the term as whole days to the parsed payment date. The result is written
          ' back in dd.MM.yyyy form.
          Dim FutureDate As Date = DateAdd(DateInterval.Day, CType(Me.cmbKONTR_SROK.Text.Trim, Integer), Convert_DDdotMMdotYYYY_To_Date(Me.tbD_REFER.Text.Trim))
          Me.tbDATE_KONTR_SROK.Text = Format(FutureDate, "dd.MM.yyyy")
        Else
          Me.tbDATE_KONTR_SROK.Text = ""
        End If
      Catch ex As Exception
        Me.tbDATE_KONTR_SROK.Text = ""
      End Try
    Else
      Me.tbDATE_KONTR_SROK.Text = ""
    End If
  End Sub

#End Region

#Region "Sub - GotFocus"


#End Region

#Region "Sub - EnabledChanged"

  ''' <summary>
  ''' When the button becomes disabled through a user-driven change, the KODOP list and DS_KODOP are
  ''' emptied and reloaded with filter "0". The load date comes from DefProvDate, based on the
  ''' PRIZ_138 index and D_REFER. The selection is cleared when Read_VIDOP_DS_2 returns 0.
  ''' </summary>
  Private Sub btnTuningKODOP_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTuningKODOP.EnabledChanged
    If EnabledChangedByForm() Then Exit Sub
    If Me.btnTuningKODOP.Enabled = False Then
      Dim DefDate As String = ""
      DefDate = VK.DefProvDate(Me.cmbPRIZ_138.SelectedIndex, Me.tbD_REFER.Text.Trim)
      Me.cmbKODOP.Items.Clear()
      Me.DS_KODOP.Clear()
      If VK.Read_VIDOP_DS_2(Me.cmbKODOP, Me.DS_KODOP, "0", DefDate) = 0 Then
        Me.cmbKODOP.SelectedIndex = -1
      End If
    End If
  End Sub

#End Region

#Region "Sub - Click"

  ''' <summary>
  ''' The lookup form gets the provision date and the current code so it can position on it. Tag
  ''' "List_KODOP" tells the dialog which list to show. Common.sKOD is emptied first, so an empty
  ''' value after the dialog closes means nothing was chosen and the combo is left alone. A chosen
  ''' code is written as text, and its name is resolved through KodopName.
  ''' </summary>
  Private Sub btnSelectKODOP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectKODOP.Click
    Dim DefDate As String = ""
    DefDate = VK.DefProvDate(Me.cmbPRIZ_138.SelectedIndex, Me.tbD_REFER.Text.Trim)

    Dim FirstForm As FrmVidopOrVid_Uslug
    FirstForm = New FrmVidopOrVid_Uslug(DefDate, "")
    Common.sKOD = ""
    If Me.cmbKODOP.Text.Trim.Length > 0 Then
      FirstForm.sKODForFind = Me.cmbKODOP.Text.Trim
    Else
      FirstForm.sKODForFind = ""
    End If
    FirstForm.Tag = "List_KODOP"
    FirstForm.ShowDialog()
    FirstForm.Dispose()

    If Common.sKOD.Trim.Length > 0 Then
      Me.cmbKODOP.Text = Common.sKOD
      Me.tbKODOP.Text = KodopName(Common.sKOD)
    End If
  End Sub

  ''' <summary>
  ''' This uses the same dialog pattern with empty date arguments and Tag "List_VID_USLUG". The
  ''' chosen code is applied as a selection found by FindStringExact. A code missing from the
  ''' combo's items gives index -1, which clears the selection.
  ''' </summary>
  Private Sub btnSelectVID_USLUG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectVID_USLUG.Click
    Dim FirstForm As New FrmVidopOrVid_Uslug("", "")
    Common.sKOD = ""
    If Me.cmbVID_USLUG.Text.Trim.Length > 0 Then
      FirstForm.sKODForFind = Me.cmbVID_USLUG.Text.Trim
    Else
      FirstForm.sKODForFind = ""
    End If
    FirstForm.Tag = "List_VID_USLUG"
    FirstForm.ShowDialog()
    FirstForm.Dispose()

    If Common.sKOD.Trim.Length > 0 Then
      Me.cmbVID_USLUG.SelectedIndex = Me.cmbVID_USLUG.FindStringExact(Common.sKOD)
    End If
  End Sub

  ''' <summary>
  ''' Rows of DS_KODOP_ALL are scanned using the item count of cmbKODOP_ALL as the bound, so the
  ''' table and combo must hold the same rows in the same order. TunerFields138I fills them
  ''' together. When the PRIZ_138 index is above 0, only rows marked "1" or "2" can match;
  ''' otherwise, including index -1, only rows marked "0" can. The first matching NAMEOP is
  ''' returned, or "" when none matches. For example, with index 2, a code that exists only in a "0"
  ''' row yields "".
  ''' </summary>
  Private Function KodopName(ByVal Kodop As String) As String
    Dim arg As String = ""
    Dim i As Integer
    For i = 0 To Me.cmbKODOP_ALL.Items.Count - 1

      If Me.cmbPRIZ_138.SelectedIndex > 0 Then 'у нас здесь выбирается вторая часть списка - не используемые коды
        If (Me.DS_KODOP_ALL.Tables(0).Rows(i)("PRIZ_138").ToString.Trim = "1" Or Me.DS_KODOP_ALL.Tables(0).Rows(i)("PRIZ_138").ToString.Trim = "2") And Me.DS_KODOP_ALL.Tables(0).Rows(i)("KOD").ToString.Trim = Kodop Then
          arg = Me.DS_KODOP_ALL.Tables(0).Rows(i)("NAMEOP").ToString.Trim
          Exit For
        End If
      Else 'у нас здесь выбирается первая часть списка - используемые коды
        If Me.DS_KODOP_ALL.Tables(0).Rows(i)("PRIZ_138").ToString.Trim = "0" And Me.DS_KODOP_ALL.Tables(0).Rows(i)("KOD").ToString.Trim = Kodop Then
          arg = Me.DS_KODOP_ALL.Tables(0).Rows(i)("NAMEOP").ToString.Trim
          Exit For
        End If
      End If
    Next
    Return arg
  End Function

#End Region

#Region "Sub - KeyDown"

  ''' <summary>
  ''' Enter is consumed and focus moves to the next control in tab order, wrapping at the end. The
  ''' same pattern is used by the other KeyDown handlers in this file.
  ''' </summary>
  Private Sub cmbKONTR_SROK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKONTR_SROK.KeyDown
    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      Me.SelectNextControl(CType(sender, Control), True, True, True, True)
    End If
  End Sub

#End Region

#Region "Sub - LostFocus"

  ''' <summary>
  ''' A short term is left-padded to four digits when focus leaves, for example "7" becomes "0007".
  ''' Empty text and text of four or more characters are left unchanged. CalcKONTR_SROK requires
  ''' exactly four characters.
  ''' </summary>
  Private Sub cmbKONTR_SROK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKONTR_SROK.LostFocus
    If Me.cmbKONTR_SROK.Text.Trim.Length > 0 And Me.cmbKONTR_SROK.Text.Trim.Length < 4 Then
      Dim sDigit4 As String = Me.cmbKONTR_SROK.Text.PadLeft(4, "0")
      Me.cmbKONTR_SROK.Text = sDigit4
    End If
  End Sub

  Private Sub tbPRIM_IN_PART_BANK_USLUG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM_IN_PART_BANK_USLUG.KeyDown
    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      Me.SelectNextControl(CType(sender, Control), True, True, True, True)
    End If
  End Sub

  Private Sub tbU_ISB_ID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbU_ISB_ID.KeyDown
    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      Me.SelectNextControl(CType(sender, Control), True, True, True, True)
    End If
  End Sub

#End Region

#Region "Sub - VisibleChanged"


  ''' <summary>
  ''' The fill button's enabled state follows tbBIK_UPOLNOMB, so it is usable only while the target
  ''' BIK field can be edited.
  ''' </summary>
  Private Sub tbBIK_UPOLNOMB_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbBIK_UPOLNOMB.EnabledChanged
    Me.btnFillFromTabInPart.Enabled = tbBIK_UPOLNOMB.Enabled
  End Sub

  ''' <summary>
  ''' Each copy happens independently and only when its source has text and its target is enabled.
  ''' An empty source leaves the existing target value in place.
  ''' </summary>
  Private Sub btnFillFromTabInPart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFillFromTabInPart.Click
    If Me.tbBIK.Text.Trim.Length > 0 And Me.tbBIK_UPOLNOMB.Enabled = True Then
      Me.tbBIK_UPOLNOMB.Text = Me.tbBIK.Text
    End If
    If Me.cmbIN_PART_BANK.Text.Trim.Length > 0 And Me.tbPRIM_IN_PART_BANK_USLUG.Enabled = True Then
      Me.tbPRIM_IN_PART_BANK_USLUG.Text = Me.cmbIN_PART_BANK.Text
    End If
  End Sub

#End Region

#Region "Sub - Others"


#End Region

  ''' <summary>
  ''' The tooltip shows NAMEOP from the DS_F402_KODOP row at the same index, so the combo items and
  ''' the table rows must stay aligned. After F402TunerFields runs with the sender's name,
  ''' F402ClearPrim is called only when the code really differs from the stored F402_KODOP. Because
  ''' the Validated handler follows the same path, the stored value stops the clear from running
  ''' twice for one change.
  ''' </summary>
  Private Sub cmbF402_KODOP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbF402_KODOP.SelectedIndexChanged
    If Me.cmbF402_KODOP.SelectedIndex < 0 Then
      Me.TTKod402.SetToolTip(Me.cmbF402_KODOP, "")
    Else
      Me.TTKod402.SetToolTip(Me.cmbF402_KODOP, Me.DS_F402_KODOP.Tables(0).Rows(Me.cmbF402_KODOP.SelectedIndex).Item("NAMEOP").ToString)
    End If
    Me.F402TunerFields(sender.name())
    If Me.F402_KODOP <> Me.cmbF402_KODOP.Text.Trim Then
      Me.F402_KODOP = Me.cmbF402_KODOP.Text.Trim
      Me.F402ClearPrim()
    End If
  End Sub

  Private Sub cmbF402_KODOP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbF402_KODOP.KeyDown
    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      Me.SelectNextControl(CType(sender, Control), True, True, True, True)
    End If
  End Sub

  ''' <summary>
  ''' The Enter character is marked handled so the combo does not process it after KeyDown has
  ''' already moved focus.
  ''' </summary>
  Private Sub cmbF402_KODOP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbF402_KODOP.KeyPress
    If e.KeyChar = Chr(13) Then
      e.Handled = True
    End If
  End Sub

  ''' <summary>
  ''' An exact-match search turns typed text into a list selection when focus leaves.
  ''' </summary>
  Private Sub cmbF402_KODOP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbF402_KODOP.LostFocus
    If Me.cmbF402_KODOP.Text.Trim.Length > 0 Then
      Me.cmbF402_KODOP.SelectedIndex = Me.cmbF402_KODOP.FindStringExact(Me.cmbF402_KODOP.Text.Trim)
    End If
  End Sub

  ''' <summary>
  ''' This uses the dialog pattern with Tag "List_F402_KODOP". Only the text is set here.
  ''' TextChanged updates the tooltip, and LostFocus and Validated turn the text into a selection.
  ''' </summary>
  Private Sub btnSelectF402_KODOP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectF402_KODOP.Click
    Dim FirstForm As New FrmVidopOrVid_Uslug("", "")
    Common.sKOD = ""
    If Me.cmbF402_KODOP.Text.Trim.Length > 0 Then
      FirstForm.sKODForFind = Me.cmbF402_KODOP.Text.Trim
    Else
      FirstForm.sKODForFind = ""
    End If
    FirstForm.Tag = "List_F402_KODOP"
    FirstForm.ShowDialog()
    FirstForm.Dispose()
    If Common.sKOD.Trim.Length > 0 Then
      Me.cmbF402_KODOP.Text = Common.sKOD
    End If
  End Sub 'btnSelectF402_KODOP_Click

  ''' <summary>
  ''' Returns True when either the service type or the 0409402 operation code holds text other than
  ''' whitespace.
  ''' </summary>
  Private Function Exist402() As Boolean
    If Me.cmbVID_USLUG.Text.Trim.Length > 0 Or Me.cmbF402_KODOP.Text.Trim.Length > 0 Then
      Return True
    Else
      Return False
    End If
  End Function

  ''' <summary>
  ''' Items.IndexOf needs an exact match of the trimmed text. The index found is used directly as a
  ''' row number in DS_F402_KODOP.
  ''' </summary>
  Private Sub cmbF402_KODOP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbF402_KODOP.TextChanged
    Dim tmpS As String = Me.cmbF402_KODOP.Text.Trim
    Dim ItemPos As Integer = Me.cmbF402_KODOP.Items.IndexOf(tmpS)
    If ItemPos >= 0 Then
      Me.TTKod402.SetToolTip(Me.cmbF402_KODOP, Me.DS_F402_KODOP.Tables(0).Rows(ItemPos).Item("NAMEOP").ToString)
    Else
      Me.TTKod402.SetToolTip(Me.cmbF402_KODOP, "")
    End If
  End Sub

  ''' <summary>
  ''' An unknown code shows an error, opens the USLUGI tab and returns focus to the combo.
  ''' F402TunerFields and the change check still run afterwards, so an unknown code is stored in
  ''' F402_KODOP and F402ClearPrim is called for it as well.
  ''' </summary>
  Private Sub cmbF402_KODOP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbF402_KODOP.Validated

    If Me.cmbF402_KODOP.Text.Trim.Length > 0 Then
      Me.cmbF402_KODOP.SelectedIndex = Me.cmbF402_KODOP.FindStringExact(Me.cmbF402_KODOP.Text.Trim)
      If Me.cmbF402_KODOP.SelectedIndex < 0 Then
        Common.MsgError("Код вида операции для 0409402 формы отсутствует в справочнике.", "Сообщение")
        Me.tabOPLATA_D.SelectedTab = Me.tabUSLUGI
        Me.cmbF402_KODOP.Focus()
      End If
    End If
    Me.F402TunerFields(sender.name())
    If Me.F402_KODOP <> Me.cmbF402_KODOP.Text.Trim Then
      Me.F402_KODOP = Me.cmbF402_KODOP.Text.Trim
      Me.F402ClearPrim()
    End If

  End Sub

  ''' <summary>
  ''' When EnabledChangedByForm reports that the form itself caused the change, the value is kept.
  ''' Otherwise, disabling the field clears its text. The other EnabledChanged handlers in this file
  ''' follow the same rule.
  ''' </summary>
  Private Sub tbPRIM_USL_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPRIM_USL.EnabledChanged
    If EnabledChangedByForm() Then Exit Sub
    If Me.tbPRIM_USL.Enabled = False Then
      Me.tbPRIM_USL.Text = ""
    End If
  End Sub


#Region "Page PRIMEČANIE"

  ''' <summary>
  ''' Enter jumps straight to the matching name combo instead of following tab order.
  ''' </summary>
  Private Sub cmbPRIM_KODS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPRIM_KODS.KeyDown
    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      Me.cmbPRIM_NAMES.Focus()
    End If
  End Sub

  ''' <summary>
  ''' Focus goes to the first enabled control in a fixed chain, with tbN_PS_OLD as the last resort.
  ''' For targets on the DOP_INFO page, the tab is selected before Focus is called so the control is
  ''' on the visible page. Enter is not marked handled here; the KeyPress handler suppresses the
  ''' character instead.
  ''' </summary>
  Private Sub cmbPRIM_NAMES_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPRIM_NAMES.KeyDown
    If e.KeyCode = Keys.Enter Then
      If cmbPRIM_KODS_DOLG.Enabled Then
        Me.cmbPRIM_KODS_DOLG.Focus()
      ElseIf cmbPRIM_NAMES_DOLG.Enabled Then
        Me.cmbPRIM_NAMES_DOLG.Focus()
      ElseIf tbPRIM_INN_DOLG.Enabled Then
        tbPRIM_INN_DOLG.Focus()
      ElseIf tbD_AVANS.Enabled Then
        Me.tabOPLATA_D.SelectedTab = Me.tabDOP_INFO
        tbD_AVANS.Focus()
      ElseIf tbD_OZHID.Enabled Then
        Me.tabOPLATA_D.SelectedTab = Me.tabDOP_INFO
        tbD_OZHID.Focus()
      Else
        Me.tabOPLATA_D.SelectedTab = Me.tabDOP_INFO
        Me.tbN_PS_OLD.Focus()
      End If
    End If
  End Sub

  ''' <summary>
  ''' The code and name combos mirror each other by index, so both lists must hold the same entries
  ''' in the same order. The back-and-forth stops because the partner combo already has that index.
  ''' </summary>
  Private Sub cmbPRIM_KODS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPRIM_KODS.SelectedIndexChanged
    Me.cmbPRIM_NAMES.SelectedIndex = Me.cmbPRIM_KODS.SelectedIndex
  End Sub

  Private Sub cmbPRIM_KODS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPRIM_KODS.KeyPress
    If e.KeyChar = Chr(13) Then
      e.Handled = True
    End If
  End Sub

  Private Sub cmbPRIM_NAMES_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPRIM_NAMES.KeyPress
    If e.KeyChar = Chr(13) Then
      e.Handled = True
    End If
  End Sub

  ''' <summary>
  ''' Empty text clears both combos. Text that matches no item shows the error on the USLUGI tab,
  ''' returns focus to the code combo and clears the name combo.
  ''' </summary>
  Private Sub cmbPRIM_KODS_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPRIM_KODS.Validated
    If Me.cmbPRIM_KODS.Text.Trim.Length > 0 Then
      Me.cmbPRIM_KODS.SelectedIndex = Me.cmbPRIM_KODS.FindStringExact(Me.cmbPRIM_KODS.Text.Trim)
      If Me.cmbPRIM_KODS.SelectedIndex < 0 Then
        Me.tabOPLATA_D.SelectedTab = Me.tabUSLUGI
        Common.MsgError("Код страны отсутствует в справочнике.", "Сообщение")
        Me.cmbPRIM_KODS.Focus()
        Me.cmbPRIM_NAMES.SelectedIndex = -1
      End If
    Else
      Me.cmbPRIM_KODS.SelectedIndex = -1
      Me.cmbPRIM_NAMES.SelectedIndex = -1
    End If
  End Sub

  ''' <summary>
  ''' Clearing the code selection also clears the name combo through the shared SelectedIndexChanged
  ''' sync.
  ''' </summary>
  Private Sub cmbPRIM_KODS_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPRIM_KODS.EnabledChanged
    If EnabledChangedByForm() Then Exit Sub
    If Me.cmbPRIM_KODS.Enabled = False Then
      Me.cmbPRIM_KODS.SelectedIndex = -1
    End If
  End Sub

  Private Sub cmbPRIM_NAMES_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmbPRIM_NAMES.MouseDown

  End Sub

  Private Sub cmbPRIM_NAMES_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPRIM_NAMES.SelectedIndexChanged
    Me.cmbPRIM_KODS.SelectedIndex = Me.cmbPRIM_NAMES.SelectedIndex
  End Sub

#End Region

#Region "Page CORrektirovki"
  Private Sub cmbPRIZ_138_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPRIZ_138.KeyDown
    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      Me.SelectNextControl(CType(sender, Control), True, True, True, True)
    End If
  End Sub

#Region "Page CORrektirovki 2"
  ''' <summary>
  ''' Unchecking the box on disable raises CheckedChanged, which also disables the correction date,
  ''' correction number and reason fields.
  ''' </summary>
  Private Sub chkKOR_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkKOR.EnabledChanged
    If EnabledChangedByForm() Then Exit Sub
    If Me.chkKOR.Enabled = False Then
      Me.chkKOR.Checked = False
    End If
  End Sub

  Private Sub chkKOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkKOR.KeyDown
    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      Me.SelectNextControl(CType(sender, Control), True, True, True, True)
    End If
  End Sub

  Private Sub tbD_OZHID_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OZHID.EnabledChanged
    If EnabledChangedByForm() Then Exit Sub
    If Me.tbD_OZHID.Enabled = False Then
      Me.tbD_OZHID.Text = ""
    End If
  End Sub

  Private Sub tbD_OZHID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_OZHID.KeyDown
    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      Me.SelectNextControl(CType(sender, Control), True, True, True, True)
    End If
  End Sub

  ''' <summary>
  ''' Leaving the field normalises its text through Common.FormatInputDateDateTime, while
  ''' TextChanged filters each edit.
  ''' </summary>
  Private Sub tbD_OZHID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OZHID.LostFocus
    Common.FormatInputDateDateTime(Me.tbD_OZHID)
  End Sub

  Private Sub tbD_OZHID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OZHID.TextChanged
    Common.FiltrInputDate(Me.tbD_OZHID)
  End Sub
#End Region
  ''' <summary>
  ''' Tuner_PRIZ_FIX already runs at the end of TunerFields138I, so it runs a second time on each
  ''' index change.
  ''' </summary>
  Private Sub cmbPRIZ_138_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPRIZ_138.SelectedIndexChanged
    Me.TunerFields138I()
    Me.Tuner_PRIZ_FIX()

  End Sub

  ''' <summary>
  ''' When D_REFER is on or after 01.03.2018, the index is forced to 2. That assignment raises
  ''' SelectedIndexChanged and re-enters this method before the outer call goes on. The inner call
  ''' finds index 2 already set and does not assign again, so the nesting stops at one level. Both
  ''' the outer and inner passes then run the rest of the setup.
  ''' </summary>
  Private Sub TunerFields138I()
    If Me.tbD_REFER.Text.Trim.Length > 0 Then
      If Common.FormatDateForEqual(Me.tbD_REFER.Text.Trim) >= Common.FormatDateForEqual("01.03.2018") Then
        If Me.cmbPRIZ_138.SelectedIndex <> 2 Then
          Me.cmbPRIZ_138.SelectedIndex = 2
        End If
      End If
    End If
    ' The correction checkbox and the expected date are available only for indices 1 and 2. Index
    ' -1 disables them like index 0.
    Me.chkKOR.Enabled = (Me.cmbPRIZ_138.SelectedIndex > 0)
    Me.tbD_OZHID.Enabled = (Me.cmbPRIZ_138.SelectedIndex > 0)

    ' Indices 0 and 1 enable the no-documents checkbox, lock cmbPR_PRED_DOC on its first item, and
    ' clear and disable the cash group. Index 2 reverses this without changing existing values.
    ' Index -1 matches no case and leaves these controls as they were.
    Select Case cmbPRIZ_138.SelectedIndex
      Case 0
        chkPR_NO_DOCUMENTS.Enabled = True
        cmbPR_PRED_DOC.Enabled = False
        cmbPR_PRED_DOC.SelectedIndex = 0
        cmbPR_CASH.SelectedIndex = -1
        tbD_CASH_SCHET_KASSA.Text = ""
        Me.gbCASH.Enabled = False
      Case 1
        chkPR_NO_DOCUMENTS.Enabled = True
        cmbPR_PRED_DOC.Enabled = False
        cmbPR_PRED_DOC.SelectedIndex = 0
        cmbPR_CASH.SelectedIndex = -1
        tbD_CASH_SCHET_KASSA.Text = ""
        Me.gbCASH.Enabled = False
      Case 2
        chkPR_NO_DOCUMENTS.Enabled = False
        cmbPR_PRED_DOC.Enabled = True
        Me.gbCASH.Enabled = True
    End Select

    Me.Tuner_D_AVANS()
    Me.tbD_SPR_DR_BANK.Enabled = Me.D_SPR_DR_BANK_ENABLED

    Me.Tuner_PRIZ_OUT()

    ' The current direction text is saved before the list is rebuilt. The load date depends on the
    ' index: 1 uses 01.10.2012, 2 uses 01.10.2022, and 0 or -1 use 28.10.2008. The saved text is
    ' then restored by prefix search with FindString, not by exact match.
    Dim sDirectionText As String
    sDirectionText = Me.cmbDIRECTION.Text.Trim
    Me.cmbDIRECTION.Items.Clear()
    VK.Read_DIRECTION(Me.cmbDIRECTION, CType(IIf(Me.cmbPRIZ_138.SelectedIndex > 0, IIf(Me.cmbPRIZ_138.SelectedIndex = 2, "01.10.2022", "01.10.2012"), "28.10.2008"), String), Me.Name, True)
    If sDirectionText.Trim.Length > 0 Then
      Me.cmbDIRECTION.SelectedIndex = Me.cmbDIRECTION.FindString(sDirectionText)
    End If

    Dim DefDate As String = ""
    DefDate = VK.DefProvDate(Me.cmbPRIZ_138.SelectedIndex, Me.tbD_REFER.Text.Trim)

    Me.cmbKODOP.Items.Clear()
    Me.DS_KODOP.Clear()
    ' When cmbPS has text, the 20th character of its trimmed text is the filter, so that text must
    ' be at least 20 characters long or Substring throws. Without cmbPS, the unfiltered reader is
    ' used. In both cases a nonzero result clears the selection.
    If Me.cmbPS.Text.Trim.Length > 0 Then
      If VK.Read_VIDOP_DS_2(Me.cmbKODOP, Me.DS_KODOP, Me.cmbPS.Text.Trim.Substring(19, 1), DefDate) <> 0 Then
        Me.cmbKODOP.SelectedIndex = -1
      End If
    Else
      If VK.Read_VIDOP_DS(Me.cmbKODOP, Me.DS_KODOP, DefDate) <> 0 Then
        Me.cmbKODOP.SelectedIndex = -1
      End If
    End If

    Me.FIELDS_FIRST_ENABLED()
    Me.Tuner_PRIZ_FIX()

    ' The correction number is enabled only for indices 1 and 2, and then only while chkKOR is
    ' checked.
    If Me.cmbPRIZ_138.SelectedIndex = 0 Then
      Me.tbN_KOR.Enabled = False
    Else
      Me.tbN_KOR.Enabled = Me.chkKOR.Checked
    End If

    ' The full code list is reloaded with the same provision date on every run. KodopName depends
    ' on this combo and DS_KODOP_ALL staying row-aligned.
    Me.cmbKODOP_ALL.Items.Clear()
    Me.DS_KODOP_ALL.Clear()
    VK.Read_VIDOP_DS(Me.cmbKODOP_ALL, Me.DS_KODOP_ALL, DefDate)
  End Sub

  ''' <summary>
  ''' The current texts of both direction combos are saved, and the main list is rebuilt starting
  ''' with a blank entry. The load date is D_VAL, or Common.gBaseDate when D_VAL is empty. Only when
  ''' the reader returns 0 are both selections restored by exact match and the FIRST combo refilled
  ''' as a copy of the main list, including the blank entry. Otherwise the FIRST combo keeps its old
  ''' items.
  ''' </summary>
  Private Sub ReFillVID_DIRECTION(ByVal sType As String)
    Dim sVID_DIRECTIONText As String = cmbVID_DIRECTION.Text.Trim
    Dim sVID_DIRECTIONText_First As String = Me.cmbVID_DIRECTION_FIRST.Text.Trim
    cmbVID_DIRECTION.Items.Clear()
    cmbVID_DIRECTION.Items.Add("")
    If VK.Read_VID_DIRECTION(Me.cmbVID_DIRECTION, Me.DS_VID_DIRECTION, CType(IIf(Me.tbD_VAL.Text.Trim.Length > 0, Me.tbD_VAL.Text.Trim, Format(Common.gBaseDate, "dd.MM.yyyy")), String), sType) = 0 Then
      Me.cmbVID_DIRECTION.SelectedIndex = Me.cmbVID_DIRECTION.FindStringExact(sVID_DIRECTIONText)
      Me.cmbVID_DIRECTION_FIRST.Items.Clear()
      For i As Integer = 0 To cmbVID_DIRECTION.Items.Count - 1
        Me.cmbVID_DIRECTION_FIRST.Items.Add(Me.cmbVID_DIRECTION.Items(i))
      Next
      Me.cmbVID_DIRECTION_FIRST.SelectedIndex = Me.cmbVID_DIRECTION_FIRST.FindStringExact(sVID_DIRECTIONText_First)
    End If
  End Sub

#Region "Page CORrektirovki 2"
  Private Sub tbD_IZM_FOR_KOR_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_IZM_FOR_KOR.EnabledChanged
    If EnabledChangedByForm() Then Exit Sub
    If Me.tbD_IZM_FOR_KOR.Enabled = False Then
      Me.tbD_IZM_FOR_KOR.Text = ""
    End If
  End Sub

  Private Sub tbD_IZM_FOR_KOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_IZM_FOR_KOR.KeyDown
    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      Me.SelectNextControl(CType(sender, Control), True, True, True, True)
    End If
  End Sub

  Private Sub tbD_IZM_FOR_KOR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_IZM_FOR_KOR.LostFocus
    Common.FormatInputDate(Me.tbD_IZM_FOR_KOR)
  End Sub

  Private Sub tbD_IZM_FOR_KOR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_IZM_FOR_KOR.TextChanged
    Common.FiltrInputDate(Me.tbD_IZM_FOR_KOR)
  End Sub

  Private Sub cmbPRIZ_REASON_KOR_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPRIZ_REASON_KOR.EnabledChanged
    If EnabledChangedByForm() Then Exit Sub
    If Me.cmbPRIZ_REASON_KOR.Enabled = False Then
      Me.cmbPRIZ_REASON_KOR.SelectedIndex = -1
    End If
  End Sub

  Private Sub cmbPRIZ_REASON_KOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPRIZ_REASON_KOR.KeyDown
    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      Me.SelectNextControl(CType(sender, Control), True, True, True, True)
    End If
  End Sub

  ''' <summary>
  ''' With PRIZ_138 index 0, the correction date and number stay disabled whatever the checkbox
  ''' shows. The reason combo follows the checkbox for every index.
  ''' </summary>
  Private Sub chkKOR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkKOR.CheckedChanged
    If Me.cmbPRIZ_138.SelectedIndex = 0 Then
      Me.tbD_IZM_FOR_KOR.Enabled = False
      Me.tbN_KOR.Enabled = False
    Else
      Me.tbD_IZM_FOR_KOR.Enabled = Me.chkKOR.Checked
      Me.tbN_KOR.Enabled = Me.chkKOR.Checked
    End If
    Me.cmbPRIZ_REASON_KOR.Enabled = Me.chkKOR.Checked
  End Sub
#End Region

#End Region

#Region "Other Events"

#Region "Page DOP_INFO"

  Private Sub cmbTYPE_99010_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTYPE_99010.SelectedIndexChanged
  End Sub

  ''' <summary>
  ''' The same rule applies: a user-driven disable clears the date text, while a change made by the
  ''' form keeps it.
  ''' </summary>
  Private Sub tbD_SPR_DR_BANK_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SPR_DR_BANK.EnabledChanged
    If EnabledChangedByForm() Then Exit Sub
    If Me.tbD_SPR_DR_BANK.Enabled = False Then
      Me.tbD_SPR_DR_BANK.Text = ""
    End If
  End Sub

  Private Sub tbD_SPR_DR_BANK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_SPR_DR_BANK.KeyDown
    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      Me.SelectNextControl(CType(sender, Control), True, True, True, True)
    End If
  End Sub

  Private Sub tbD_SPR_DR_BANK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SPR_DR_BANK.LostFocus
    Common.FormatInputDate(Me.tbD_SPR_DR_BANK)
  End Sub

  Private Sub tbD_SPR_DR_BANK_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SPR_DR_BANK.TextChanged
    Common.FiltrInputDate(Me.tbD_SPR_DR_BANK)
  End Sub
#End Region
#End Region

#Region "Sub"
#End Region

End Class 'FrmOplataD

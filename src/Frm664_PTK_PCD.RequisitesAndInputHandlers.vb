' Handles the report form's input: it saves the signer and contact details to a per-bank INI file,
' and it keeps the bank grid to a single marked row. It also moves focus on Enter, fills position
' and phone fields from the selected person, and switches between month, decade and free-period
' modes. The radio buttons call DefButton to enable the matching group, and Dec_Enabled allows
' decade mode only from a cutoff date on. CheckPeriod and FillPeriod manage the start and end date
' boxes, and several dialogs return values through their properties or through shared fields.
Option Explicit On 

Imports BCCAS

Partial Public Class Frm664_PTK_PCD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each value is written in its own Try block, so a failed write for one key does not stop the
    ''' remaining keys from being saved. Every key starts with gBANK_ID, which keeps the settings of
    ''' different banks apart in the same section of gBCCASSETFileName.
    ''' </summary>
    Private Sub SaveRekvizite()

        Try
            Call INIFILES.SetPrivateIni(gAppName, gBANK_ID.ToString & "_FIO_PTK_PCD_664_OTV", _
                                     cmbFIO_BOSS.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception

        End Try

        Try
            Call INIFILES.SetPrivateIni(gAppName, gBANK_ID.ToString & "_DOL_PTK_PCD_664_OTV", _
                                     tbDOL_BOSS.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception

        End Try

        Try
            Call INIFILES.SetPrivateIni(gAppName, gBANK_ID.ToString & "_FIO_PTK_PCD_664_ISP", _
                                     cmbFIO_ISPOLNITEL.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception

        End Try

        Try
            Call INIFILES.SetPrivateIni(gAppName, gBANK_ID.ToString & "_DOL_PTK_PCD_664_ISP", _
                                     tbDOL_ISPOLNITEL.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception

        End Try

        Try
            Call INIFILES.SetPrivateIni(gAppName, gBANK_ID.ToString & "_FIO_PTK_PCD_664_ACC", _
                                     cmbFIO_ACC.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception

        End Try

        Try
            Call INIFILES.SetPrivateIni(gAppName, gBANK_ID.ToString & "_DOL_PTK_PCD_664_ACC", _
                                     tbDOL_ACC.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception

        End Try

        Try
            Call INIFILES.SetPrivateIni(gAppName, gBANK_ID.ToString & "_PTK_PCD_664_TEL", _
                                     tbTELEFON.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception

        End Try

        Try
            Call INIFILES.SetPrivateIni(gAppName, gBANK_ID.ToString & "_BIK_REGNB_PTK_PCD_664", _
                                     tbBIK_REGNB.Text.Trim, gBCCASSETFileName)
        Catch ex As Exception

        End Try

        ' The radio state is stored as a marker, not a Boolean: "*" when rbtnOther is checked, an
        ' empty string otherwise.
        Try
            Call INIFILES.SetPrivateIni(gAppName, gBANK_ID.ToString & "_OTHER_PTK_PCD_664", _
                                         IIf(rbtnOther.Checked = True, "*", ""), gBCCASSETFileName)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Re-selects the current row whenever the current cell moves, as long as the grid has rows, so
    ''' the whole row stays highlighted.
    ''' </summary>
    Private Sub grdBANKS_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdBANKS.CurrentCellChanged
        If lngBANKSCount > 0 Then grdBANKS.Select(grdBANKS.CurrentRowIndex)
    End Sub

    ''' <summary>
    ''' Runs on every repaint and selects the current row again, because the highlight can be lost
    ''' when the grid redraws.
    ''' </summary>
    Private Sub grdBANKS_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles grdBANKS.Paint
        If grdBANKS.CurrentRowIndex >= 0 Then grdBANKS.Select(grdBANKS.CurrentRowIndex)
    End Sub

    ''' <summary>
    ''' The dialog's result is not read here. Disposing the dialog raises its Disposed event, and
    ''' FolderBrowserDialog1_Disposed turns the chosen folder into the output file path.
    ''' </summary>
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        FolderBrowserDialog1.ShowDialog()
        FolderBrowserDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Fires when BtnFind_Click disposes the dialog. With no folder chosen, SelectedPath is blank
    ''' and tbPath keeps its old text.
    ''' </summary>
    Private Sub FolderBrowserDialog1_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles FolderBrowserDialog1.Disposed
        If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
            tbPath.Text = FolderBrowserDialog1.SelectedPath
            If Len(tbPath.Text.Trim) > 0 Then
                ' A folder path that already ends in a backslash, such as a drive root, only gets
                ' the file name appended; any other path gets a separator first, so the result
                ' never holds a double or missing backslash.
                If tbPath.Text.Trim.Substring(tbPath.Text.Trim.Length - 1, 1) = "\" Then
                    tbPath.Text = tbPath.Text.Trim & "F664_PTKPCD.txt"
                Else
                    tbPath.Text = tbPath.Text.Trim & "\F664_PTKPCD.txt"
                End If
            End If
            ' The selection is cleared so that a later Disposed event does not reapply the same
            ' folder.
            FolderBrowserDialog1.SelectedPath = ""

        End If
    End Sub

    ''' <summary>
    ''' Marks Enter (character 13) as handled so that it produces no character or default action;
    ''' the KeyDown handlers below move focus instead.
    ''' </summary>
    Private Sub Frm664_PTK_PCD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to the next control in tab order, wrapping at the end and including nested
    ''' controls; the same pattern repeats for the other inputs.
    ''' </summary>
    Private Sub cmbMonth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbMonth.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbYear.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the path box jumps straight to tbDOL_BOSS instead of the next control in tab order.
    ''' </summary>
    Private Sub tbFullPath_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPath.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDOL_BOSS.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Treats column 1 as a check mark that at most one bank can hold. A click on that column
    ''' toggles the clicked row and clears the mark on every other row. For example, clicking a row
    ''' that is already marked leaves no row marked and empties tbRegN.
    ''' </summary>
    Private Sub grdBANKS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdBANKS.Click
        Dim icol As Integer = 1
        Dim pt As Point = grdBANKS.PointToClient(Control.MousePosition)
        Dim hti As DataGrid.HitTestInfo = grdBANKS.HitTest(pt)
        Dim lngCurRow As Integer = grdBANKS.CurrentRowIndex

        Dim lng As Integer
        Dim bool As Boolean

        ' The hit test uses the mouse position turned into grid coordinates, so a click on a
        ' header or on another column changes nothing.
        If hti.Row >= 0 And hti.Column = icol Then
            ' The new value is read before the loop, because the loop clears every row, including
            ' the clicked one.
            bool = Not CBool(grdBANKS(hti.Row, icol))
            For lng = 0 To lngBANKSCount - 1
                grdBANKS(lng, icol) = False
                grdBANKS.UnSelect(lng)
            Next lng

            grdBANKS(hti.Row, icol) = bool

            If grdBANKS(hti.Row, icol) = True Then
                tbRegN.Text = FormatRegNumberBank(grdBANKS(hti.Row, GetColNumberByName(ts, tsColumnsCount, "REGNB")).ToString)
            Else
                tbRegN.Text = ""
            End If

            ' The current row saved before the loop is put back, so the toggle does not move the
            ' grid's position.
            grdBANKS.CurrentRowIndex = lngCurRow

        End If

    End Sub

    ''' <summary>
    ''' Turns a registration number into two numbers joined by a slash. It takes trimmed characters
    ''' 0 to 3 and 5 to 8 and strips leading zeros from each part. For example, "0123/0045" becomes
    ''' "123/45". If the second part is all zeros, "0" is kept, so "0123/0000" gives "123/0". After
    ''' trimming, the input must have at least nine characters, or Substring throws.
    ''' </summary>
    Private Function FormatRegNumberBank(ByVal RegNum As String) As String
        Dim s1, s2 As String
        Dim Result As String

        s1 = RegNum.Trim.Substring(0, 4)
        s2 = RegNum.Trim.Substring(5, 4)
        If s2.TrimStart("0"c).Length = 0 Then
            s2 = "0"
        Else
            s2 = s2.TrimStart("0"c)
        End If
        Result = s1.TrimStart("0"c) & "/" & s2.Trim

        FormatRegNumberBank = Result
    End Function

    Private Sub tbFIO_BOSS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIO_BOSS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbFIO_ISPOLNITEL_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIO_ISPOLNITEL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbTELEFON_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbTELEFON.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter here goes to cmbMonth directly rather than to the next control in tab order.
    ''' </summary>
    Private Sub tbDATA_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATA.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbMonth.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Every edit is passed to FiltrInputDate, and leaving the box passes it to FormatInputDate
    ''' with True; the same pair is used for tbD_BEG and tbD_END.
    ''' </summary>
    Private Sub tbDATA_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATA.TextChanged
        FiltrInputDate(tbDATA)
    End Sub

    Private Sub tbDATA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATA.LostFocus
        FormatInputDate(tbDATA, True)
    End Sub

    Private Sub tbDOL_BOSS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOL_BOSS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDOL_ISPOLNITEL_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOL_ISPOLNITEL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Assumes the combo items are in the same order as the rows of DS_FIO_BOSS.Tables(0), so the
    ''' selected index is used as the row index. The position box is cleared first, so a cleared
    ''' selection or a null DOL leaves it empty.
    ''' </summary>
    Private Sub cmbFIO_BOSS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIO_BOSS.SelectedIndexChanged
        tbDOL_BOSS.Text = ""
        Dim iRowPosition As Integer
        iRowPosition = cmbFIO_BOSS.SelectedIndex
        If iRowPosition >= 0 Then
            If IsDBNull(DS_FIO_BOSS.Tables(0).Rows(iRowPosition)("DOL")) = False Then
                tbDOL_BOSS.Text = DS_FIO_BOSS.Tables(0).Rows(iRowPosition)("DOL").ToString.Trim
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills both the position and the phone from the selected performer's row. Each is cleared
    ''' first and set only when its column is not DBNull.
    ''' </summary>
    Private Sub cmbFIO_ISPOLNITEL_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIO_ISPOLNITEL.SelectedIndexChanged
        tbDOL_ISPOLNITEL.Text = ""
        tbTELEFON.Text = ""
        Dim iRowPosition As Integer
        iRowPosition = cmbFIO_ISPOLNITEL.SelectedIndex
        If iRowPosition >= 0 Then
            If IsDBNull(DS_FIO_ISPOLNITEL.Tables(0).Rows(iRowPosition)("DOL")) = False Then
                tbDOL_ISPOLNITEL.Text = DS_FIO_ISPOLNITEL.Tables(0).Rows(iRowPosition)("DOL").ToString.Trim
            End If

            If IsDBNull(DS_FIO_ISPOLNITEL.Tables(0).Rows(iRowPosition)("TEL")) = False Then
                tbTELEFON.Text = DS_FIO_ISPOLNITEL.Tables(0).Rows(iRowPosition)("TEL").ToString.Trim
            End If

        End If
    End Sub

    ''' <summary>
    ''' A change of month or year can move the report period across the cutoff, so Dec_Enabled runs
    ''' again to re-check whether decade mode is allowed.
    ''' </summary>
    Private Sub cmbMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMonth.SelectedIndexChanged
        Dec_Enabled()
    End Sub

    Private Sub cmbYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbYear.SelectedIndexChanged
        Dec_Enabled()
    End Sub

    ''' <summary>
    ''' The BIK/registration box can be edited only while rbtnOther is checked.
    ''' </summary>
    Private Sub rbtnOther_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnOther.CheckedChanged
        tbBIK_REGNB.Enabled = rbtnOther.Checked
    End Sub

    ''' <summary>
    ''' Opens the calendar seeded with the current text. An empty sDate (nothing chosen) keeps the
    ''' existing value.
    ''' </summary>
    Private Sub btnMonth_DATA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATA.Click
        Dim FrmMonth As FrmMonth
        FrmMonth = New FrmMonth(tbDATA.Text.Trim, False)

        FrmMonth.ShowDialog()
        tbDATA.Text = IIf(FrmMonth.sDate.Trim.Length > 0, FrmMonth.sDate.Trim, tbDATA.Text)
    End Sub

    ''' <summary>
    ''' Builds a two-digit month from the combo index (index 0 gives "01", index 9 gives "10") and
    ''' stores month and year in the shared sMonth and sYear. It then compares the first day of that
    ''' month with a fixed cutoff through FormatDateForEqual. Before the cutoff, decade mode is
    ''' switched off and monthly mode is forced.
    ''' </summary>
    Private Sub Dec_Enabled()
        sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        sYear = cmbYear.Text.Trim

        If FormatDateForEqual("01." & sMonth & "." & sYear) < FormatDateForEqual("01.07.2015") Then
            rbtnDec.Checked = False
            rbtnDec.Enabled = False
            rbtnMon.Checked = True
        Else
            rbtnDec.Enabled = True
        End If

    End Sub


    Private Sub rbtnMon_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbtnMon.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub rbtnDec_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbtnDec.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub


    ''' <summary>
    ''' Checking or unchecking any mode radio runs DefButton again, so the enabled groups always
    ''' follow the checked mode.
    ''' </summary>
    Private Sub rbtnMon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnMon.CheckedChanged
        Call DefButton()
    End Sub

    Private Sub tbDOL_ACC_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOL_ACC.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbFIO_ACC_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIO_ACC.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Works like the BOSS handler, but reads DS_FIO_ACC; its rows must be in the same order as the
    ''' combo items.
    ''' </summary>
    Private Sub cmbFIO_ACC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIO_ACC.SelectedIndexChanged
        tbDOL_ACC.Text = ""
        Dim iRowPosition As Integer
        iRowPosition = cmbFIO_ACC.SelectedIndex
        If iRowPosition >= 0 Then
            If IsDBNull(DS_FIO_ACC.Tables(0).Rows(iRowPosition)("DOL")) = False Then
                tbDOL_ACC.Text = DS_FIO_ACC.Tables(0).Rows(iRowPosition)("DOL").ToString.Trim
            End If
        End If
    End Sub

    ''' <summary>
    ''' In month or decade mode, the chosen month and year go into the shared Tuner664_Year and
    ''' Tuner664_Month before FrmTuner664 opens, so they must be assigned before ShowDialog. In
    ''' period mode, both date boxes must be non-empty, and their texts are passed to
    ''' Frm664_PeriodTuner instead.
    ''' </summary>
    Private Sub btnFillRest_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFillRest.Click
        If Not rbtnPeriod.Checked Then
            sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
            sYear = cmbYear.Text.Trim
            Tuner664_Year = sYear
            Tuner664_Month = sMonth

            Dim FrmTuner664 As New FrmTuner664
            FrmTuner664.ShowDialog()
        Else
            If tbD_BEG.Text.Length = 0 Or tbD_END.Text.Length = 0 Then
                Message.Information("Укажите временной период.", Text)
                tbD_BEG.Focus()
                Exit Sub
            End If

            Dim frmPeriod As New Frm664_PeriodTuner(tbD_BEG.Text, tbD_END.Text)
            frmPeriod.ShowDialog()
        End If
    End Sub

    Private Sub rbtnREGNB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnREGNB.CheckedChanged

    End Sub

    Private Sub rbtnDec_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnDec.CheckedChanged
        Call DefButton()
    End Sub
    ''' <summary>
    ''' Fires both when the radio is checked and when it is unchecked. When checked, FillPeriod
    ''' loads the current period; when unchecked, it clears both date boxes.
    ''' </summary>
    Private Sub rbtnPeriod_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnPeriod.CheckedChanged
        Call DefButton()
        Call FillPeriod()
    End Sub
    ''' <summary>
    ''' Enables the groups for whichever mode radio is checked. In decade mode it also preselects a
    ''' decade from the day of gBaseDate. For example, day 20 falls in 16 to 25 and selects item
    ''' "2", and days 1 to 15 select "1".
    ''' </summary>
    Public Sub DefButton()

        If rbtnMon.Checked Then
            grMon.Enabled = True
            grDec.Enabled = False
            grbPeriod.Enabled = False
        End If
        If rbtnDec.Checked Then
            grMon.Enabled = True
            grDec.Enabled = True
            grbPeriod.Enabled = False
            ' FindStringExact returns -1 when the item text is missing, and that clears the
            ' combo's selection.
            If gBaseDate.Day >= 1 And gBaseDate.Day <= 15 Then
                cmbDec.SelectedIndex = cmbDec.FindStringExact("1")
            ElseIf gBaseDate.Day >= 16 And gBaseDate.Day <= 25 Then
                cmbDec.SelectedIndex = cmbDec.FindStringExact("2")
            ElseIf gBaseDate.Day >= 26 And gBaseDate.Day <= 31 Then
                cmbDec.SelectedIndex = cmbDec.FindStringExact("3")
            Else
                cmbDec.SelectedIndex = 0
            End If
        End If
        If rbtnPeriod.Checked Then
            grMon.Enabled = False
            grDec.Enabled = False
            grbPeriod.Enabled = True
        End If

    End Sub

    Private Sub btnMonth_D_C_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_D_C.Click
        Dim FrmMonth As FrmMonth
        FrmMonth = New FrmMonth(tbD_BEG.Text.Trim, False)

        FrmMonth.ShowDialog()
        tbD_BEG.Text = IIf(FrmMonth.sDate.Trim.Length > 0, FrmMonth.sDate.Trim, tbD_BEG.Text)
    End Sub

    Private Sub btnMonth_D_PO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_D_PO.Click
        Dim FrmMonth As FrmMonth
        FrmMonth = New FrmMonth(tbD_END.Text.Trim, False)

        FrmMonth.ShowDialog()
        tbD_END.Text = IIf(FrmMonth.sDate.Trim.Length > 0, FrmMonth.sDate.Trim, tbD_END.Text)
    End Sub

    ''' <summary>
    ''' When EnabledChangedByForm returns True, nothing happens. Otherwise disabling the box clears
    ''' it, so a date that is hidden is not kept.
    ''' </summary>
    Private Sub tbD_BEG_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_BEG.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If tbD_BEG.Enabled = False Then tbD_BEG.Text = ""
    End Sub
    Private Sub tbD_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_BEG.LostFocus
        Call FormatInputDate(tbD_BEG, True)
    End Sub

    Private Sub tbD_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_BEG.TextChanged
        Call FiltrInputDate(tbD_BEG)
    End Sub


    Private Sub tbD_END_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If tbD_END.Enabled = False Then tbD_END.Text = ""
    End Sub
    Private Sub tbD_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.LostFocus
        Call FormatInputDate(tbD_END, True)
    End Sub

    Private Sub tbD_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.TextChanged
        Call FiltrInputDate(tbD_END)
    End Sub

    ''' <summary>
    ''' Returns True at once unless period mode is on. The checks run in this order: start present,
    ''' end present, start not after end, start not before a fixed earliest date. The first check
    ''' that fails shows its message, focuses the box concerned and returns False.
    ''' </summary>
    Private Function CheckPeriod() As Boolean
        If rbtnPeriod.Checked Then
            If tbD_BEG.Text.Trim.Length = 0 Then
                Message.Information("Укажите дату начала временного периода.", "", Me.Text)
                tbD_BEG.Focus()
                Return (False)
            End If
            If tbD_END.Text.Trim.Length = 0 Then
                Message.Information("Укажите дату окончания временного периода.", "", Me.Text)
                tbD_END.Focus()
                Return (False)
            End If
            ' Both dates go through FormatDateForEqual before the comparison, so the order is
            ' checked on the formatted values rather than on the raw "dd.mm.yyyy" text.
            If FormatDateForEqual(tbD_BEG.Text.Trim) > FormatDateForEqual(tbD_END.Text.Trim) Then
                Message.Information("Начальная дата интервала превышает конечную.", "", Me.Text)
                tbD_BEG.Focus()
                Return (False)
            End If
            If FormatDateForEqual(tbD_BEG.Text.Trim) < FormatDateForEqual("28.02.2022") Then
                Message.Information("Согласно письму ЦБ № ИН-019-12/18 от 28.02.2022 г. начальный период возможен не ранее 28.02.2022 г.", "", Me.Text)
                tbD_BEG.Focus()
                Return (False)
            End If
        End If

        Return (True)

    End Function

    ''' <summary>
    ''' Empties both boxes outside period mode. In period mode it uses F664GetCurPeriod only when
    ''' that returns exactly two elements (start and end), and otherwise leaves the boxes as they
    ''' were.
    ''' </summary>
    Private Sub FillPeriod()
        Dim sPeriod() As String

        If Not rbtnPeriod.Checked Then
            tbD_BEG.Text = ""
            tbD_END.Text = ""
        Else
            sPeriod = F664GetCurPeriod()
            If sPeriod.Length = 2 Then
                tbD_BEG.Text = sPeriod(0)
                tbD_END.Text = sPeriod(1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A blank PERIOD_BEG means nothing was chosen, and the boxes stay unchanged; otherwise both
    ''' ends are copied from the dialog.
    ''' </summary>
    Private Sub btnPeriodSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPeriodSelect.Click
        Dim frm As New Frm664_PeriodSelect
        frm.ShowDialog()
        If frm.PERIOD_BEG.Length > 0 Then
            tbD_BEG.Text = frm.PERIOD_BEG
            tbD_END.Text = frm.PERIOD_END
        End If
        frm = Nothing
    End Sub

    ''' <summary>
    ''' Marks every row whose REGNB equals gBankRegNumber and unmarks and unselects all the others.
    ''' If several rows match, the last one becomes current. If none match, no row is marked and
    ''' tbRegN keeps its previous text.
    ''' </summary>
    Private Sub btnCurBank_Click(sender As Object, e As EventArgs) Handles btnCurBank.Click
        Dim lng As Integer
        Dim CurrentRow As Integer = -1
        For lng = 0 To lngBANKSCount - 1
            If grdBANKS(lng, GetColNumberByName(ts, tsColumnsCount, "REGNB")) = gBankRegNumber Then
                grdBANKS(lng, GetColNumberByName(ts, tsColumnsCount, "MARK")) = True
                CurrentRow = lng
                tbRegN.Text = FormatRegNumberBank(grdBANKS(lng, GetColNumberByName(ts, tsColumnsCount, "REGNB")).ToString)
            Else
                grdBANKS(lng, GetColNumberByName(ts, tsColumnsCount, "MARK")) = False
                grdBANKS.UnSelect(lng)
            End If
        Next lng
        ' CurrentRow stays -1 when nothing matched, so the grid position is left unchanged.
        If CurrentRow >= 0 Then grdBANKS.CurrentRowIndex = CurrentRow

    End Sub
End Class

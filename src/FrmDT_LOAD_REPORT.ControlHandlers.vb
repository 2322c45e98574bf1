' Event handlers for the load report form that move focus on Enter through the filter controls,
' enable a group of checkboxes for one result choice, fill four date boxes from a month dialog,
' enable the PD button from the current grid row, run the Excel export, and reload the residents
' list when the group changes. Enter moves focus from cmbVBK_RESULT through the checkboxes to
' chkPR1_DU and then to cmbResidents. FillResidents reads DS_Groups and refills DS_Residents and
' cmbResidents.
Partial Public Class FrmDT_LOAD_REPORT
    Inherits System.Windows.Forms.Form

    Private Sub cmbVBK_RESULT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVBK_RESULT.KeyDown
        ' A disabled gbNotVBK makes chkNotVBK11.Enabled False, so Enter skips the group and goes
        ' to chkPR1_DU.
        If e.KeyCode = Keys.Enter Then
            If chkNotVBK11.Enabled Then
                chkNotVBK11.Focus()
            Else
                chkPR1_DU.Focus()
            End If
        End If
    End Sub

    Private Sub btnExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        ' The button stays disabled while DTToExcel runs, so it cannot be clicked again during the
        ' export.
        btnExcel.Enabled = False
        DTToExcel()
        btnExcel.Enabled = True
        ' A full collection, plus a wait for pending finalizers, runs after every export.
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    Private Sub cmbVBK_RESULT_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVBK_RESULT.SelectedIndexChanged
        ' Only index 2 enables the group and checks all five boxes. Any other index disables the
        ' group but leaves each check state as it was.
        If cmbVBK_RESULT.SelectedIndex = 2 Then
            gbNotVBK.Enabled = True
            chkNotVBK10.Checked = True
            chkNotVBK11.Checked = True
            chkNotVBK12.Checked = True
            chkNotVBK13.Checked = True
            chkNotVBK14.Checked = True
        Else
            gbNotVBK.Enabled = False
        End If
    End Sub

    Private Sub chkNotVBK10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkNotVBK10.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled stops further processing of Enter by the checkbox.
            ' SelectNextControl then moves forward to the next tab stop, including nested
            ' controls, and wraps at the end.
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub chkNotVBK11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkNotVBK11.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub chkNotVBK12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkNotVBK12.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub chkNotVBK13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkNotVBK13.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub chkNotVBK14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkNotVBK14.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The last checkbox in the group jumps straight to chkPR1_DU instead of using the tab
            ' order.
            chkPR1_DU.Focus()
        End If
    End Sub

    Private Sub gridDT_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridDT.CurrentCellChanged
        ' With no current row the button state is left unchanged.
        If gridDT.CurrentRow Is Nothing Then
        Else
            ' The button is enabled if either ID cell shows non-empty text. For example, an empty
            ' PD_ID with a filled VBK_PD_VBK_ID still enables it.
            If gridDT.CurrentRow.Cells("SPR_CONFIRM_PD_ID").FormattedValue.ToString.Length > 0 Or gridDT.CurrentRow.Cells("SPR_CONFIRM_VBK_PD_VBK_ID").FormattedValue.ToString.Length > 0 Then
                btnShowPD.Enabled = True
            Else
                btnShowPD.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnShowPD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowPD.Click
        Call ShowPD()
    End Sub

    Private Sub btnShowGTD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowGTD.Click
        If gridDT.CurrentRow Is Nothing Then
        Else
            ' The GTD_ID cell's formatted text is passed to the dialog, which is shown modally and
            ' then disposed.
            Dim y As New FrmGTD_Info(CType(gridDT.CurrentRow.Cells("GTD_ID").FormattedValue, String))
            y.ShowDialog()
            y.Dispose()
        End If
    End Sub

    Private Sub btnMonth_D_LOAD_BEG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_D_LOAD_BEG.Click
        Dim sDate As String = tbD_LOAD_BEG.Text.Trim, fMonth As FrmMonth = New FrmMonth(sDate, False)
        fMonth.ShowDialog()
        ' If the dialog's sDate is blank after trimming, the box keeps its existing text.
        tbD_LOAD_BEG.Text = IIf(fMonth.sDate.Trim.Length > 0, fMonth.sDate.Trim, tbD_LOAD_BEG.Text)
        fMonth.Dispose()
    End Sub

    Private Sub btnMonth_D_DT_BEG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_D_DT_BEG.Click
        Dim sDate As String = tbD_DT_BEG.Text.Trim, fMonth As FrmMonth = New FrmMonth(sDate, False)
        fMonth.ShowDialog()
        tbD_DT_BEG.Text = IIf(fMonth.sDate.Trim.Length > 0, fMonth.sDate.Trim, tbD_DT_BEG.Text)
        fMonth.Dispose()
    End Sub

    Private Sub btnMonth_D_LOAD_END_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_D_LOAD_END.Click
        Dim sDate As String = tbD_LOAD_END.Text.Trim, fMonth As FrmMonth = New FrmMonth(sDate, False)
        fMonth.ShowDialog()
        tbD_LOAD_END.Text = IIf(fMonth.sDate.Trim.Length > 0, fMonth.sDate.Trim, tbD_LOAD_END.Text)
        fMonth.Dispose()
    End Sub

    Private Sub btnMonth_D_DT_END_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_D_DT_END.Click
        Dim sDate As String = tbD_DT_END.Text.Trim, fMonth As FrmMonth = New FrmMonth(sDate, False)
        fMonth.ShowDialog()
        tbD_DT_END.Text = IIf(fMonth.sDate.Trim.Length > 0, fMonth.sDate.Trim, tbD_DT_END.Text)
        fMonth.Dispose()
    End Sub

    Private Sub chkPR1_DU_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR1_DU.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        Call FillResidents()
    End Sub

    Private Sub FillResidents()
        Dim groupID As Integer = -1

        ' Index 0 of cmbGroups matches no row and leaves groupID at -1. Index k > 0 reads row k-1
        ' of DS_Groups, so index 1 gives row 0.
        If cmbGroups.SelectedIndex > 0 Then
            groupID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID")
        End If

        ' The list is reset to a single fixed first entry, and the cached residents are cleared
        ' before Read_Residents fills them again.
        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")

        DS_Residents.Clear()

        ' When Read_Residents returns True, the list is emptied, including the first entry, and
        ' the find button is disabled. Otherwise the first entry is selected and searching is
        ' allowed.
        If Read_Residents(cmbResidents, DS_Residents, True, groupID) Then
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
        Else
            cmbResidents.SelectedIndex = 0
            btnFindResident.Enabled = True
        End If
    End Sub

    Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub btnFindG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        ' The group combo's search goes through the shared FindInCmb helper with the arguments
        ' shown.
        FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub
End Class

' Fifteen month-picker buttons and the group-driven resident list of the form share this code.
' Each button handler follows one pattern: it passes the trimmed text of its paired text box to a
' modal FrmMonth, then writes back the dialog's sDate only when it is non-blank. The DEND pair
' passes True as the second constructor argument, and every other field passes False. Changing the
' group selection reloads the resident checklist through FillResidents, which then hands off to
' ResidentsChecked.
Imports BCCAS

Partial Public Class FrmPS_SALDO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The current text goes into the dialog as its starting value, and ShowDialog blocks until the
    ''' picker closes, so sDate is read only afterwards.
    ''' </summary>
    Private Sub btnMonth_D_PS_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_PS_C.Click
        Dim _date As String = tbD_PS_C.Text.Trim()
        Dim ffrmMonth As New FrmMonth(_date, False)
        ffrmMonth.ShowDialog()
        ' A blank sDate leaves the box unchanged, so closing the picker without choosing keeps the
        ' old value. IIf evaluates both branches before choosing, so sDate.Trim() runs in either
        ' case.
        tbD_PS_C.Text = IIf(ffrmMonth.sDate.Trim().Length > 0, ffrmMonth.sDate.Trim(), tbD_PS_C.Text)
    End Sub

    Private Sub btnMonth_D_PS_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_PS_PO.Click
        Dim _date As String = tbD_PS_PO.Text.Trim()
        Dim ffrmMonth As New FrmMonth(_date, False)
        ffrmMonth.ShowDialog()
        tbD_PS_PO.Text = IIf(ffrmMonth.sDate.Trim().Length > 0, ffrmMonth.sDate.Trim(), tbD_PS_PO.Text)
    End Sub

    Private Sub btnMonth_D_PRED_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_PRED_C.Click
        Dim _date As String = tbD_PRED_C.Text.Trim()
        Dim ffrmMonth As New FrmMonth(_date, False)
        ffrmMonth.ShowDialog()
        tbD_PRED_C.Text = IIf(ffrmMonth.sDate.Trim().Length > 0, ffrmMonth.sDate.Trim(), tbD_PRED_C.Text)
    End Sub

    Private Sub btnMonth_D_PRED_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_PRED_PO.Click
        Dim _date As String = tbD_PRED_PO.Text.Trim()
        Dim ffrmMonth As New FrmMonth(_date, False)
        ffrmMonth.ShowDialog()
        tbD_PRED_PO.Text = IIf(ffrmMonth.sDate.Trim().Length > 0, ffrmMonth.sDate.Trim(), tbD_PRED_PO.Text)
    End Sub

    Private Sub btnMonth_DKONTR_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DKONTR_C.Click
        Dim _date As String = tbDKONTR_C.Text.Trim()
        Dim ffrmMonth As New FrmMonth(_date, False)
        ffrmMonth.ShowDialog()
        tbDKONTR_C.Text = IIf(ffrmMonth.sDate.Trim().Length > 0, ffrmMonth.sDate.Trim(), tbDKONTR_C.Text)
    End Sub

    Private Sub btnMonth_DKONTR_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DKONTR_PO.Click
        Dim _date As String = tbDKONTR_PO.Text.Trim()
        Dim ffrmMonth As New FrmMonth(_date, False)
        ffrmMonth.ShowDialog()
        tbDKONTR_PO.Text = IIf(ffrmMonth.sDate.Trim().Length > 0, ffrmMonth.sDate.Trim(), tbDKONTR_PO.Text)
    End Sub

    ''' <summary>
    ''' Unlike the other month buttons, both DEND handlers build FrmMonth with True as the second
    ''' argument; copy the flag exactly when adding a field.
    ''' </summary>
    Private Sub btnMonth_DEND_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DEND_C.Click
        Dim _date As String = tbDEND_C.Text.Trim()
        Dim ffrmMonth As New FrmMonth(_date, True)
        ffrmMonth.ShowDialog()
        tbDEND_C.Text = IIf(ffrmMonth.sDate.Trim().Length > 0, ffrmMonth.sDate.Trim(), tbDEND_C.Text)
    End Sub

    Private Sub btnMonth_DEND_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DEND_PO.Click
        Dim _date As String = tbDEND_PO.Text.Trim()
        Dim ffrmMonth As New FrmMonth(_date, True)
        ffrmMonth.ShowDialog()
        tbDEND_PO.Text = IIf(ffrmMonth.sDate.Trim().Length > 0, ffrmMonth.sDate.Trim(), tbDEND_PO.Text)
    End Sub

    Private Sub btnMonth_D_PS_MOD_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_PS_MOD_C.Click
        Dim _date As String = tbD_PS_MOD_C.Text.Trim()
        Dim ffrmMonth As New FrmMonth(_date, False)
        ffrmMonth.ShowDialog()
        tbD_PS_MOD_C.Text = IIf(ffrmMonth.sDate.Trim().Length > 0, ffrmMonth.sDate.Trim(), tbD_PS_MOD_C.Text)
    End Sub

    Private Sub btnMonth_D_PS_MOD_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_PS_MOD_PO.Click
        Dim _date As String = tbD_PS_MOD_PO.Text.Trim()
        Dim ffrmMonth As New FrmMonth(_date, False)
        ffrmMonth.ShowDialog()
        tbD_PS_MOD_PO.Text = IIf(ffrmMonth.sDate.Trim().Length > 0, ffrmMonth.sDate.Trim(), tbD_PS_MOD_PO.Text)
    End Sub

    Private Sub btnMonth_D_DPRED_PEREOF_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_DPRED_PEREOF_C.Click
        Dim _date As String = tbD_DPRED_PEREOF_C.Text.Trim()
        Dim ffrmMonth As New FrmMonth(_date, False)
        ffrmMonth.ShowDialog()
        tbD_DPRED_PEREOF_C.Text = IIf(ffrmMonth.sDate.Trim().Length > 0, ffrmMonth.sDate.Trim(), tbD_DPRED_PEREOF_C.Text)
    End Sub

    Private Sub btnMonth_D_PRED_PEREOF_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_PRED_PEREOF_PO.Click
        Dim _date As String = tbD_PRED_PEREOF_PO.Text.Trim()
        Dim ffrmMonth As New FrmMonth(_date, False)
        ffrmMonth.ShowDialog()
        tbD_PRED_PEREOF_PO.Text = IIf(ffrmMonth.sDate.Trim().Length > 0, ffrmMonth.sDate.Trim(), tbD_PRED_PEREOF_PO.Text)
    End Sub

    Private Sub btnMonth_D_CLOSE_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_CLOSE_C.Click
        Dim _date As String = tbD_CLOSE_C.Text.Trim()
        Dim ffrmMonth As New FrmMonth(_date, False)
        ffrmMonth.ShowDialog()
        tbD_CLOSE_C.Text = IIf(ffrmMonth.sDate.Trim().Length > 0, ffrmMonth.sDate.Trim(), tbD_CLOSE_C.Text)
    End Sub

    Private Sub btnMonth_D_CLOSE_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_CLOSE_PO.Click
        Dim _date As String = tbD_CLOSE_PO.Text.Trim()
        Dim ffrmMonth As New FrmMonth(_date, False)
        ffrmMonth.ShowDialog()
        tbD_CLOSE_PO.Text = IIf(ffrmMonth.sDate.Trim().Length > 0, ffrmMonth.sDate.Trim(), tbD_CLOSE_PO.Text)
    End Sub

    Private Sub btnMonth_DSOST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DSOST.Click
        Dim _date As String = tbDSOST.Text.Trim()
        Dim ffrmMonth As New FrmMonth(_date, False)
        ffrmMonth.ShowDialog()
        tbDSOST.Text = IIf(ffrmMonth.sDate.Trim().Length > 0, ffrmMonth.sDate.Trim(), tbDSOST.Text)
    End Sub

    ''' <summary>
    ''' Every group change rebuilds the resident list from scratch instead of filtering the existing
    ''' items.
    ''' </summary>
    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        FillResidents()
    End Sub

    ''' <summary>
    ''' Any earlier resident items and rows are discarded before reloading. On success, the first
    ''' item is selected and the find button is enabled; on failure, the list is left empty and the
    ''' find button is disabled.
    ''' </summary>
    Private Sub FillResidents()
        ' The value -1 is kept whenever the combo sits at index 0 or has no selection, and that
        ' value is what gets passed to Read_Residents in those cases.
        Dim gr_id = -1
        If cmbGroups.SelectedIndex > 0 Then
            ' Combo item 0 sits ahead of the group rows, so the row index is shifted by one. For
            ' example, SelectedIndex 3 reads GROUP_ID from row 2 of DS_Groups.
            gr_id = CType(DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID"), Int32)
        End If
        ' Turning sorting off keeps the items in the order in which they are added.
        chkListResidents.Sorted = False
        chkListResidents.Items.Clear()
        ' The dataset is emptied together with the checklist so neither keeps rows from the
        ' previously selected group.
        DS_Residents.Clear()
        ' Any nonzero result counts as failure. Items that were added before the failure are
        ' cleared again, and the search button is disabled so it cannot act on an empty list.
        If VK.Read_Residents(chkListResidents, DS_Residents, True, gr_id) <> 0 Then
            chkListResidents.Items.Clear()
            btnFindResident.Enabled = False
            Return
        End If
        ' Selecting the first item gives the list a current entry before ResidentsChecked runs.
        chkListResidents.SelectedIndex = 0
        btnFindResident.Enabled = True
        ' ResidentsChecked runs only on the success path, after the list and the button state have
        ' been set.
        ResidentsChecked()
    End Sub

    Private Sub btnFindG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        ' The search is run against the group combo; a match it selects raises
        ' SelectedIndexChanged, which reloads the residents.
        ELSANOR.REFRESH.FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub
End Class

' Handles clicks on help buttons and Enabled changes on checkboxes, with no state of its own
' beyond the form's controls. Each help button's Click passes a fixed .htm file name, built from
' the button's own suffix, to VK.ViewHelp. Each listed checkbox's EnabledChanged handler copies
' the new Enabled value into Checked, so enabling a box ticks it and disabling it clears it. When
' EnabledChangedByForm returns True, the handler exits first and the box keeps its current Checked
' state.
Partial Public Class FrmListViolations_SVO_OPLATA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The file name must match the button's suffix, so a new help button needs its own handler
    ''' with its own .htm name.
    ''' </summary>
    Private Sub btnHelp_181_5_7_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_181_5_7_1.Click
        VK.ViewHelp("181_5_7_1.htm")
    End Sub
    Private Sub btnHelp_181_5_7_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_181_5_7_2.Click
        VK.ViewHelp("181_5_7_2.htm")
    End Sub
    Private Sub btnHelp_181_5_7_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_181_5_7_3.Click
        VK.ViewHelp("181_5_7_3.htm")
    End Sub
    Private Sub btnHelp_181_5_7_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_181_5_7_4.Click
        VK.ViewHelp("181_5_7_4.htm")
    End Sub
    Private Sub btnHelp_181_10_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_181_10_4.Click
        VK.ViewHelp("181_10_4.htm")
    End Sub
    Private Sub btnHelp_181_10_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_181_10_5.Click
        VK.ViewHelp("181_10_5.htm")
    End Sub
    Private Sub btnHelp_181_10_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_181_10_11.Click
        VK.ViewHelp("181_10_11.htm")
    End Sub
    Private Sub btnHelp_181_10_13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_181_10_13.Click
        VK.ViewHelp("181_10_13.htm")
    End Sub
    Private Sub btnHelp_181_14_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_181_14_2.Click
        VK.ViewHelp("181_14_2.htm")
    End Sub

    Private Sub chk79_1_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk79_1.EnabledChanged
        ' The guard has to run before the assignment; when it returns True, Checked is left
        ' exactly as it was.
        If EnabledChangedByForm() Then Exit Sub
        ' For example, enabling a cleared box sets Checked to True, and disabling a ticked box
        ' sets it to False.
        chk79_1.Checked = chk79_1.Enabled
    End Sub
    Private Sub chk79_2_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk79_2.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk79_2.Checked = chk79_2.Enabled
    End Sub

    Private Sub btnHelp_79_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp_79_1.Click
        VK.ViewHelp("79_1.htm")
    End Sub
    Private Sub btnHelp_79_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp_79_2.Click
        VK.ViewHelp("79_2.htm")
    End Sub
    ''' <summary>
    ''' This is the same guarded copy of Enabled into Checked as the two 79 boxes above.
    ''' </summary>
    Private Sub chk2433_3_V_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk2433_3_V.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk2433_3_V.Checked = chk2433_3_V.Enabled
    End Sub
    Private Sub chk2433_4_A_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk2433_4_A.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk2433_4_A.Checked = chk2433_4_A.Enabled
    End Sub
    ''' <summary>
    ''' This box follows the same rule, so its tick always tracks its Enabled state unless the guard
    ''' returns True.
    ''' </summary>
    Private Sub chk1681_1_B_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk1681_1_B.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk1681_1_B.Checked = chk1681_1_B.Enabled
    End Sub
    ''' <summary>
    ''' The help file names for these boxes keep the letter suffix along with the numbers.
    ''' </summary>
    Private Sub btnHelp_2433_3_V_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp_2433_3_V.Click
        VK.ViewHelp("2433_3_V.htm")
    End Sub
    Private Sub btnHelp_2433_4_A_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp_2433_4_A.Click
        VK.ViewHelp("2433_4_A.htm")
    End Sub
    Private Sub btnHelp_1681_1_B_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp_1681_1_B.Click
        VK.ViewHelp("1681_1_B.htm")
    End Sub
End Class

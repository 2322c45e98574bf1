''' <summary>
''' Shows a dialog of check boxes for legal-norm violations and keeps them in step with FLAG_
''' members on whichever form opened it. The caller sets NameFormFrom before showing the dialog, and
''' the load handler reads that caller's flags to enable the matching gb group boxes. The
''' EnabledChanged handlers then tick or untick check boxes as their Enabled state changes, and
''' btnInclude_Click writes the check boxes back into the same caller's flags. The dialog ends
''' through DialogResult: OK after a write-back, Cancel from btnNotInclude and Abort from BtnCancel.
''' The help buttons open a per-norm htm page through ViewHelp.
''' </summary>
Public Class FrmListViolations_PS

    ' Название форма, из которой вызвана форма FrmListViolations_PS
    Public NameFormFrom As String

    ''' <summary>
    ''' NameFormFrom must be set before the form loads, because a Nothing value throws at ToUpper.
    ''' It and each Case label are upper-cased and trimmed, so the match ignores case and
    ''' surrounding spaces: " frmuk_credit " becomes FRMUK_CREDIT and selects the FrmUK_Credit
    ''' branch. A False flag leaves its group box as it was, because nothing here sets Enabled to
    ''' False, so the only group boxes this method can enable are those of the matching caller.
    ''' </summary>
    Private Sub FrmListViolations_PS_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Select Case NameFormFrom.ToUpper.Trim
            Case "FrmPS_Contract_138I".ToUpper.Trim
                If FrmPS_Contract_138I.FLAG_138_6_12_1 Then gb138_6_12_1.Enabled = True
                If FrmPS_Contract_138I.FLAG_138_6_12_4 Then gb138_6_12_4.Enabled = True
                If FrmPS_Contract_138I.FLAG_138_14_2 Then gb138_14_2.Enabled = True

            Case "FrmPS_Credit_138I".ToUpper.Trim
                If FrmPS_Credit_138I.FLAG_138_6_12_1 Then gb138_6_12_1.Enabled = True
                If FrmPS_Credit_138I.FLAG_138_6_12_4 Then gb138_6_12_4.Enabled = True
                If FrmPS_Credit_138I.FLAG_138_14_2 Then gb138_14_2.Enabled = True

            ' FrmPS_MODD_138I uses only the two 138_8 groups, none of the 138_6 or 138_14 groups
            ' used by the other 138I callers.
            Case "FrmPS_MODD_138I".ToUpper.Trim
                If FrmPS_MODD_138I.FLAG_138_8_4 Then gb138_8_4.Enabled = True
                If FrmPS_MODD_138I.FLAG_138_8_8 Then gb138_8_8.Enabled = True

            ' The UK contract and credit callers share the widest set: ten groups for the 181
            ' norms plus the same three 138 groups used by the 138I contract and credit callers.
            Case "FrmUK_Contract".ToUpper.Trim
                If FrmUK_Contract.FLAG_181_5_7_1 Then gb181_5_7_1.Enabled = True
                If FrmUK_Contract.FLAG_181_5_7_2 Then gb181_5_7_2.Enabled = True
                If FrmUK_Contract.FLAG_181_5_7_3 Then gb181_5_7_3.Enabled = True
                If FrmUK_Contract.FLAG_181_5_7_5 Then gb181_5_7_5.Enabled = True
                If FrmUK_Contract.FLAG_181_5_7_6 Then gb181_5_7_6.Enabled = True
                If FrmUK_Contract.FLAG_181_5_7_7 Then gb181_5_7_7.Enabled = True
                If FrmUK_Contract.FLAG_181_5_7_8 Then gb181_5_7_8.Enabled = True
                If FrmUK_Contract.FLAG_181_5_10 Then gb181_5_10.Enabled = True
                If FrmUK_Contract.FLAG_181_10_2_5 Then gb181_10_2_5.Enabled = True
                If FrmUK_Contract.FLAG_181_12_1 Then gb181_12_1.Enabled = True
                If FrmUK_Contract.FLAG_138_6_12_1 Then gb138_6_12_1.Enabled = True
                If FrmUK_Contract.FLAG_138_6_12_4 Then gb138_6_12_4.Enabled = True
                If FrmUK_Contract.FLAG_138_14_2 Then gb138_14_2.Enabled = True

            Case "FrmUK_Credit".ToUpper.Trim
                If FrmUK_Credit.FLAG_181_5_7_1 Then gb181_5_7_1.Enabled = True
                If FrmUK_Credit.FLAG_181_5_7_2 Then gb181_5_7_2.Enabled = True
                If FrmUK_Credit.FLAG_181_5_7_3 Then gb181_5_7_3.Enabled = True
                If FrmUK_Credit.FLAG_181_5_7_5 Then gb181_5_7_5.Enabled = True
                If FrmUK_Credit.FLAG_181_5_7_6 Then gb181_5_7_6.Enabled = True
                If FrmUK_Credit.FLAG_181_5_7_7 Then gb181_5_7_7.Enabled = True
                If FrmUK_Credit.FLAG_181_5_7_8 Then gb181_5_7_8.Enabled = True
                If FrmUK_Credit.FLAG_181_5_10 Then gb181_5_10.Enabled = True
                If FrmUK_Credit.FLAG_181_10_2_5 Then gb181_10_2_5.Enabled = True
                If FrmUK_Credit.FLAG_181_12_1 Then gb181_12_1.Enabled = True
                If FrmUK_Credit.FLAG_138_6_12_1 Then gb138_6_12_1.Enabled = True
                If FrmUK_Credit.FLAG_138_6_12_4 Then gb138_6_12_4.Enabled = True
                If FrmUK_Credit.FLAG_138_14_2 Then gb138_14_2.Enabled = True

            ' FrmUK_Pereof combines the three 181_7 groups with the two 138_8 groups also used by
            ' FrmPS_MODD_138I.
            Case "FrmUK_Pereof".ToUpper.Trim
                If FrmUK_Pereof.FLAG_181_7_4 Then gb181_7_4.Enabled = True
                If FrmUK_Pereof.FLAG_181_7_8 Then gb181_7_8.Enabled = True
                If FrmUK_Pereof.FLAG_181_7_9 Then gb181_7_9.Enabled = True
                If FrmUK_Pereof.FLAG_138_8_4 Then gb138_8_4.Enabled = True
                If FrmUK_Pereof.FLAG_138_8_8 Then gb138_8_8.Enabled = True

            ' An unrecognised caller only gets a message for the developers, and no group box is
            ' enabled for it.
            Case Else
                MsgBox("Форма " + NameFormFrom.ToUpper.Trim + " не указана в процедуре FrmListViolations_PS_Load (сообщение для программистов).", MsgBoxStyle.Information, Text)
        End Select

    End Sub

    ''' <summary>
    ''' Requires at least one ticked norm, copies the ticked states back into the caller's flags and
    ''' closes the dialog with OK, in that order.
    ''' </summary>
    Private Sub btnInclude_Click(sender As Object, e As EventArgs) Handles btnInclude.Click

        ' Проверяем указаны ли нарушения
        If chk181_5_7_1.Checked = False And chk181_5_7_2.Checked = False And
           chk181_5_7_3.Checked = False And chk181_5_7_5.Checked = False And
           chk181_5_7_6.Checked = False And chk181_5_7_7.Checked = False And
           chk181_5_7_8.Checked = False And chk181_5_10.Checked = False And
           chk181_10_2_5.Checked = False And chk181_7_4.Checked = False And
           chk181_7_8.Checked = False And chk181_7_9.Checked = False And
           chk181_12_1.Checked = False And chk138_6_12_1.Checked = False And
           chk138_6_12_4.Checked = False And chk138_14_2.Checked = False And
           chk138_8_4.Checked = False And chk138_8_8.Checked = False Then
            ' The test covers all eighteen check boxes whatever the caller, and because it uses
            ' And every operand is evaluated. DialogResult is not set on this path, so the dialog
            ' stays open for the user to tick something.
            MsgBox("Не указаны нормы нормативных правовых актов.", MsgBoxStyle.Information, Text)
            Exit Sub
        End If

        ' Each flag is overwritten with its check box state, not only set when ticked, so
        ' unticking a box clears a flag that Load had used to enable its group. Only the flags
        ' belonging to the matching caller are written, and check boxes outside that caller's set
        ' are ignored here.
        Select Case NameFormFrom.ToUpper.Trim
            Case "FrmPS_Contract_138I".ToUpper.Trim
                FrmPS_Contract_138I.FLAG_138_6_12_1 = chk138_6_12_1.Checked
                FrmPS_Contract_138I.FLAG_138_6_12_4 = chk138_6_12_4.Checked
                FrmPS_Contract_138I.FLAG_138_14_2 = chk138_14_2.Checked

            Case "FrmPS_Credit_138I".ToUpper.Trim
                FrmPS_Credit_138I.FLAG_138_6_12_1 = chk138_6_12_1.Checked
                FrmPS_Credit_138I.FLAG_138_6_12_4 = chk138_6_12_4.Checked
                FrmPS_Credit_138I.FLAG_138_14_2 = chk138_14_2.Checked

            Case "FrmPS_MODD_138I".ToUpper.Trim
                FrmPS_MODD_138I.FLAG_138_8_4 = chk138_8_4.Checked
                FrmPS_MODD_138I.FLAG_138_8_8 = chk138_8_8.Checked

            Case "FrmUK_Contract".ToUpper.Trim
                FrmUK_Contract.FLAG_181_5_7_1 = chk181_5_7_1.Checked
                FrmUK_Contract.FLAG_181_5_7_2 = chk181_5_7_2.Checked
                FrmUK_Contract.FLAG_181_5_7_3 = chk181_5_7_3.Checked
                FrmUK_Contract.FLAG_181_5_7_5 = chk181_5_7_5.Checked
                FrmUK_Contract.FLAG_181_5_7_6 = chk181_5_7_6.Checked
                FrmUK_Contract.FLAG_181_5_7_7 = chk181_5_7_7.Checked
                FrmUK_Contract.FLAG_181_5_7_8 = chk181_5_7_8.Checked
                FrmUK_Contract.FLAG_181_5_10 = chk181_5_10.Checked
                FrmUK_Contract.FLAG_181_10_2_5 = chk181_10_2_5.Checked
                FrmUK_Contract.FLAG_181_12_1 = chk181_12_1.Checked
                FrmUK_Contract.FLAG_138_6_12_1 = chk138_6_12_1.Checked
                FrmUK_Contract.FLAG_138_6_12_4 = chk138_6_12_4.Checked
                FrmUK_Contract.FLAG_138_14_2 = chk138_14_2.Checked

            Case "FrmUK_Credit".ToUpper.Trim
                FrmUK_Credit.FLAG_181_5_7_1 = chk181_5_7_1.Checked
                FrmUK_Credit.FLAG_181_5_7_2 = chk181_5_7_2.Checked
                FrmUK_Credit.FLAG_181_5_7_3 = chk181_5_7_3.Checked
                FrmUK_Credit.FLAG_181_5_7_5 = chk181_5_7_5.Checked
                FrmUK_Credit.FLAG_181_5_7_6 = chk181_5_7_6.Checked
                FrmUK_Credit.FLAG_181_5_7_7 = chk181_5_7_7.Checked
                FrmUK_Credit.FLAG_181_5_7_8 = chk181_5_7_8.Checked
                FrmUK_Credit.FLAG_181_5_10 = chk181_5_10.Checked
                FrmUK_Credit.FLAG_181_10_2_5 = chk181_10_2_5.Checked
                FrmUK_Credit.FLAG_181_12_1 = chk181_12_1.Checked
                FrmUK_Credit.FLAG_138_6_12_1 = chk138_6_12_1.Checked
                FrmUK_Credit.FLAG_138_6_12_4 = chk138_6_12_4.Checked
                FrmUK_Credit.FLAG_138_14_2 = chk138_14_2.Checked

            Case "FrmUK_Pereof".ToUpper.Trim
                FrmUK_Pereof.FLAG_181_7_4 = chk181_7_4.Checked
                FrmUK_Pereof.FLAG_181_7_8 = chk181_7_8.Checked
                FrmUK_Pereof.FLAG_181_7_9 = chk181_7_9.Checked
                FrmUK_Pereof.FLAG_138_8_4 = chk138_8_4.Checked
                FrmUK_Pereof.FLAG_138_8_8 = chk138_8_8.Checked

            ' For an unknown caller nothing is written, but execution still reaches the
            ' DialogResult OK assignment below.
            Case Else
                MsgBox("Форма " + NameFormFrom.ToUpper.Trim + " не указана в процедуре btnInclude_Click (сообщение для программистов).", MsgBoxStyle.Information, Text)
        End Select

        ' Setting DialogResult on a form shown with ShowDialog closes it and returns this value to
        ' the caller, which can then read the flags written above.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Handles BtnCancel and returns Abort, which differs from the Cancel returned by
    ''' btnNotInclude, so the caller can tell the two exits apart. No flag is written on this path.
    ''' </summary>
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Abort
    End Sub

    ''' <summary>
    ''' Each help handler passes ViewHelp an htm file named after its norm, using the same suffix as
    ''' the matching group box and check box. None of them touch check boxes or flags, so they never
    ''' affect the result.
    ''' </summary>
    Private Sub btnHelp_138_14_2_Click(sender As Object, e As EventArgs) Handles btnHelp_138_14_2.Click
        ViewHelp("138_14_2.htm")
    End Sub

    ''' <summary>
    ''' Returns Cancel without writing any flag, so the caller's flags keep the values Load read
    ''' from them.
    ''' </summary>
    Private Sub btnNotInclude_Click(sender As Object, e As EventArgs) Handles btnNotInclude.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' For the 181 check boxes Checked mirrors Enabled: becoming enabled ticks the box and becoming
    ''' disabled unticks it. EnabledChanged can also fire when the effective Enabled state changes
    ''' through a parent container. When EnabledChangedByForm returns True the handler leaves
    ''' Checked untouched.
    ''' </summary>
    Private Sub chk181_5_7_1_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_5_7_1.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_5_7_1.Checked = chk181_5_7_1.Enabled
    End Sub

    Private Sub chk181_5_7_2_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_5_7_2.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_5_7_2.Checked = chk181_5_7_2.Enabled
    End Sub

    Private Sub chk181_5_7_3_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_5_7_3.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_5_7_3.Checked = chk181_5_7_3.Enabled
    End Sub

    ''' <summary>
    ''' The 138 check boxes follow a different rule from the 181 ones: enabling ticks the box, but
    ''' disabling leaves Checked as it was. A box ticked earlier therefore stays ticked after being
    ''' disabled and still satisfies the check in btnInclude_Click.
    ''' </summary>
    Private Sub chk138_14_2_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_14_2.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_14_2.Enabled Then chk138_14_2.Checked = True
    End Sub

    Private Sub btnHelp_138_6_12_1_Click(sender As Object, e As EventArgs) Handles btnHelp_138_6_12_1.Click
        ViewHelp("138_6_12_1.htm")
    End Sub

    Private Sub chk138_6_12_1_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_6_12_1.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_6_12_1.Enabled Then chk138_6_12_1.Checked = True
    End Sub

    Private Sub btnHelp_138_6_12_4_Click(sender As Object, e As EventArgs) Handles btnHelp_138_6_12_4.Click
        ViewHelp("138_6_12_4.htm")
    End Sub

    ''' <summary>
    ''' Same tick-only-on-enable rule as chk138_14_2; a later disable does not clear it.
    ''' </summary>
    Private Sub chk138_6_12_4_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_6_12_4.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_6_12_4.Enabled Then chk138_6_12_4.Checked = True
    End Sub

    Private Sub btnHelp_138_8_4_Click(sender As Object, e As EventArgs) Handles btnHelp_138_8_4.Click
        ViewHelp("138_8_4.htm")
    End Sub

    ''' <summary>
    ''' The 138_8 boxes keep the tick-only rule as well. btnInclude_Click writes them back only for
    ''' the FrmPS_MODD_138I and FrmUK_Pereof callers.
    ''' </summary>
    Private Sub chk138_8_4_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_8_4.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_8_4.Enabled Then chk138_8_4.Checked = True
    End Sub

    Private Sub btnHelp_138_8_8_Click(sender As Object, e As EventArgs) Handles btnHelp_138_8_8.Click
        ViewHelp("138_8_8.htm")
    End Sub

    Private Sub chk138_8_8_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_8_8.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_8_8.Enabled Then chk138_8_8.Checked = True
    End Sub

    ''' <summary>
    ''' Mirrors Enabled like chk181_5_7_1. If the box was ticked and then disabled, it becomes
    ''' unticked, and btnInclude_Click would then write False to the caller's FLAG_181_5_10.
    ''' </summary>
    Private Sub chk181_5_10_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_5_10.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_5_10.Checked = chk181_5_10.Enabled
    End Sub

    ''' <summary>
    ''' The 181_7 boxes are read back only for FrmUK_Pereof, which is the only caller whose Load
    ''' branch can enable their groups.
    ''' </summary>
    Private Sub chk181_7_4_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_7_4.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_7_4.Checked = chk181_7_4.Enabled
    End Sub

    Private Sub chk181_7_8_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_7_8.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_7_8.Checked = chk181_7_8.Enabled
    End Sub

    Private Sub chk181_7_9_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_7_9.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_7_9.Checked = chk181_7_9.Enabled
    End Sub

    ''' <summary>
    ''' 181_12_1 is written back only for the UK contract and credit callers.
    ''' </summary>
    Private Sub chk181_12_1_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_12_1.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_12_1.Checked = chk181_12_1.Enabled
    End Sub

    Private Sub chk181_5_7_5_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_5_7_5.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_5_7_5.Checked = chk181_5_7_5.Enabled
    End Sub

    Private Sub chk181_5_7_6_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_5_7_6.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_5_7_6.Checked = chk181_5_7_6.Enabled
    End Sub

    Private Sub chk181_5_7_7_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_5_7_7.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_5_7_7.Checked = chk181_5_7_7.Enabled
    End Sub

    Private Sub chk181_5_7_8_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_5_7_8.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_5_7_8.Checked = chk181_5_7_8.Enabled
    End Sub

    ''' <summary>
    ''' Same mirroring rule: disabling unticks the box, so it no longer counts toward the
    ''' at-least-one check in btnInclude_Click.
    ''' </summary>
    Private Sub chk181_10_2_5_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_10_2_5.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_10_2_5.Checked = chk181_10_2_5.Enabled
    End Sub

    ''' <summary>
    ''' Help handlers are independent of NameFormFrom, so a page can be opened even for a norm whose
    ''' group box is disabled for the current caller.
    ''' </summary>
    Private Sub btnHelp_181_5_7_5_Click(sender As Object, e As EventArgs) Handles btnHelp_181_5_7_5.Click
        ViewHelp("181_5_7_5.htm")
    End Sub

    Private Sub btnHelp_181_5_7_6_Click(sender As Object, e As EventArgs) Handles btnHelp_181_5_7_6.Click
        ViewHelp("181_5_7_6.htm")
    End Sub

    Private Sub btnHelp_181_5_7_7_Click(sender As Object, e As EventArgs) Handles btnHelp_181_5_7_7.Click
        ViewHelp("181_5_7_7.htm")
    End Sub

    Private Sub btnHelp_181_5_7_8_Click(sender As Object, e As EventArgs) Handles btnHelp_181_5_7_8.Click
        ViewHelp("181_5_7_8.htm")
    End Sub

    Private Sub btnHelp_181_5_10_Click(sender As Object, e As EventArgs) Handles btnHelp_181_5_10.Click
        ViewHelp("181_5_10.htm")
    End Sub

    Private Sub btnHelp_181_7_4_Click(sender As Object, e As EventArgs) Handles btnHelp_181_7_4.Click
        ViewHelp("181_7_4.htm")
    End Sub

    Private Sub btnHelp_181_7_8_Click(sender As Object, e As EventArgs) Handles btnHelp_181_7_8.Click
        ViewHelp("181_7_8.htm")
    End Sub

    Private Sub btnHelp_181_7_9_Click(sender As Object, e As EventArgs) Handles btnHelp_181_7_9.Click
        ViewHelp("181_7_9.htm")
    End Sub

    ''' <summary>
    ''' The name passed follows the pattern of the norm suffix plus .htm, so 181_12_1 gives
    ''' 181_12_1.htm.
    ''' </summary>
    Private Sub btnHelp_181_12_1_Click(sender As Object, e As EventArgs) Handles btnHelp_181_12_1.Click
        ViewHelp("181_12_1.htm")
    End Sub

    Private Sub btnHelp_181_10_2_5_Click(sender As Object, e As EventArgs) Handles btnHelp_181_10_2_5.Click
        ViewHelp("181_10_2_5.htm")
    End Sub

    Private Sub btnHelp_181_5_7_1_Click(sender As Object, e As EventArgs) Handles btnHelp_181_5_7_1.Click
        ViewHelp("181_5_7_1.htm")
    End Sub

    Private Sub btnHelp_181_5_7_2_Click(sender As Object, e As EventArgs) Handles btnHelp_181_5_7_2.Click
        ViewHelp("181_5_7_2.htm")
    End Sub

    ''' <summary>
    ''' Adding a norm means adding a matching group box, check box, EnabledChanged handler, help
    ''' handler, Load branch line, write-back line and an operand in the btnInclude_Click test,
    ''' because each of these is listed by name.
    ''' </summary>
    Private Sub btnHelp_181_5_7_3_Click(sender As Object, e As EventArgs) Handles btnHelp_181_5_7_3.Click
        ViewHelp("181_5_7_3.htm")
    End Sub

End Class

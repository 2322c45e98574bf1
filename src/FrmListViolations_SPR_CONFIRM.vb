''' <summary>
''' Dialog that lets the user pick which of seventeen numbered norms apply. It exchanges that
''' selection with the calling form through public Boolean FLAG_ fields on FrmSPR_CONFIRMD_138I,
''' FrmSPR_CONFIRMD_181I or FrmPDD, each referenced by its class name. The caller sets NameFormFrom
''' before the form loads. Load then reads that caller's flags and enables the matching group boxes,
''' and btnInclude_Click writes every checkbox state back into the same flags. The caller reads the
''' outcome from DialogResult: OK after Include, Cancel from btnNotInclude and Abort from BtnCancel.
''' </summary>
Public Class FrmListViolations_SPR_CONFIRM

    ''' <summary>
    ''' Name of the calling form, which must be assigned before Load runs, because Load and
    ''' btnInclude_Click call ToUpper on it and a Nothing value throws NullReferenceException.
    ''' Matching ignores case and surrounding spaces, so " frmpdd " selects the FrmPDD branch.
    ''' </summary>
    Public NameFormFrom As String

    ''' <summary>
    ''' Enables only the group boxes whose flag is True on the caller. A False flag leaves that
    ''' group box in its designer state, so this handler never disables anything. Each flag maps to
    ''' the group box with the same suffix, for example FLAG_138_9_7 to gb138_9_7.
    ''' </summary>
    Private Sub FrmListViolations_SPR_CONFIRM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'получим наименование формы, из которой была вызвана эта форма
        Select Case NameFormFrom.ToUpper.Trim
            ' Both sides of every Case are upper-cased and trimmed, so this branch compares
            ' against FRMSPR_CONFIRMD_138I.
            Case "FrmSPR_CONFIRMD_138I".ToUpper.Trim
                If FrmSPR_CONFIRMD_138I.FLAG_181_5_7_5 Then gb181_5_7_5.Enabled = True
                If FrmSPR_CONFIRMD_138I.FLAG_181_5_7_6 Then gb181_5_7_6.Enabled = True
                If FrmSPR_CONFIRMD_138I.FLAG_181_5_7_7 Then gb181_5_7_7.Enabled = True
                If FrmSPR_CONFIRMD_138I.FLAG_181_5_7_8 Then gb181_5_7_8.Enabled = True
                If FrmSPR_CONFIRMD_138I.FLAG_181_8_2_1 Then gb181_8_2_1.Enabled = True
                If FrmSPR_CONFIRMD_138I.FLAG_181_8_2_2 Then gb181_8_2_2.Enabled = True
                If FrmSPR_CONFIRMD_138I.FLAG_181_8_7 Then gb181_8_7.Enabled = True
                If FrmSPR_CONFIRMD_138I.FLAG_181_8_8 Then gb181_8_8.Enabled = True
                If FrmSPR_CONFIRMD_138I.FLAG_138_9_1_2 Then gb138_9_1_2.Enabled = True
                If FrmSPR_CONFIRMD_138I.FLAG_138_9_2_1 Then gb138_9_2_1.Enabled = True
                If FrmSPR_CONFIRMD_138I.FLAG_138_9_2_2 Then gb138_9_2_2.Enabled = True
                If FrmSPR_CONFIRMD_138I.FLAG_138_6_5_4 Then gb138_6_5_4.Enabled = True
                If FrmSPR_CONFIRMD_138I.FLAG_138_6_5_5 Then gb138_6_5_5.Enabled = True
                If FrmSPR_CONFIRMD_138I.FLAG_138_6_5_6 Then gb138_6_5_6.Enabled = True
                If FrmSPR_CONFIRMD_138I.FLAG_138_6_5_7 Then gb138_6_5_7.Enabled = True
                If FrmSPR_CONFIRMD_138I.FLAG_138_9_7 Then gb138_9_7.Enabled = True
                If FrmSPR_CONFIRMD_138I.FLAG_138_9_8 Then gb138_9_8.Enabled = True

            ' Same seventeen flags as the branch above, read from FrmSPR_CONFIRMD_181I instead. A
            ' new norm has to be added to all three branches here and to the matching branches in
            ' btnInclude_Click.
            Case "FrmSPR_CONFIRMD_181I".ToUpper.Trim
                If FrmSPR_CONFIRMD_181I.FLAG_181_5_7_5 Then gb181_5_7_5.Enabled = True
                If FrmSPR_CONFIRMD_181I.FLAG_181_5_7_6 Then gb181_5_7_6.Enabled = True
                If FrmSPR_CONFIRMD_181I.FLAG_181_5_7_7 Then gb181_5_7_7.Enabled = True
                If FrmSPR_CONFIRMD_181I.FLAG_181_5_7_8 Then gb181_5_7_8.Enabled = True
                If FrmSPR_CONFIRMD_181I.FLAG_181_8_2_1 Then gb181_8_2_1.Enabled = True
                If FrmSPR_CONFIRMD_181I.FLAG_181_8_2_2 Then gb181_8_2_2.Enabled = True
                If FrmSPR_CONFIRMD_181I.FLAG_181_8_7 Then gb181_8_7.Enabled = True
                If FrmSPR_CONFIRMD_181I.FLAG_181_8_8 Then gb181_8_8.Enabled = True
                If FrmSPR_CONFIRMD_181I.FLAG_138_9_1_2 Then gb138_9_1_2.Enabled = True
                If FrmSPR_CONFIRMD_181I.FLAG_138_9_2_1 Then gb138_9_2_1.Enabled = True
                If FrmSPR_CONFIRMD_181I.FLAG_138_9_2_2 Then gb138_9_2_2.Enabled = True
                If FrmSPR_CONFIRMD_181I.FLAG_138_6_5_4 Then gb138_6_5_4.Enabled = True
                If FrmSPR_CONFIRMD_181I.FLAG_138_6_5_5 Then gb138_6_5_5.Enabled = True
                If FrmSPR_CONFIRMD_181I.FLAG_138_6_5_6 Then gb138_6_5_6.Enabled = True
                If FrmSPR_CONFIRMD_181I.FLAG_138_6_5_7 Then gb138_6_5_7.Enabled = True
                If FrmSPR_CONFIRMD_181I.FLAG_138_9_7 Then gb138_9_7.Enabled = True
                If FrmSPR_CONFIRMD_181I.FLAG_138_9_8 Then gb138_9_8.Enabled = True

            ' FrmPDD exposes the same FLAG_ names, so both caller forms and this dialog have to
            ' keep those names in step.
            Case "FrmPDD".ToUpper.Trim
                If FrmPDD.FLAG_181_5_7_5 Then gb181_5_7_5.Enabled = True
                If FrmPDD.FLAG_181_5_7_6 Then gb181_5_7_6.Enabled = True
                If FrmPDD.FLAG_181_5_7_7 Then gb181_5_7_7.Enabled = True
                If FrmPDD.FLAG_181_5_7_8 Then gb181_5_7_8.Enabled = True
                If FrmPDD.FLAG_181_8_2_1 Then gb181_8_2_1.Enabled = True
                If FrmPDD.FLAG_181_8_2_2 Then gb181_8_2_2.Enabled = True
                If FrmPDD.FLAG_181_8_7 Then gb181_8_7.Enabled = True
                If FrmPDD.FLAG_181_8_8 Then gb181_8_8.Enabled = True
                If FrmPDD.FLAG_138_9_1_2 Then gb138_9_1_2.Enabled = True
                If FrmPDD.FLAG_138_9_2_1 Then gb138_9_2_1.Enabled = True
                If FrmPDD.FLAG_138_9_2_2 Then gb138_9_2_2.Enabled = True
                If FrmPDD.FLAG_138_6_5_4 Then gb138_6_5_4.Enabled = True
                If FrmPDD.FLAG_138_6_5_5 Then gb138_6_5_5.Enabled = True
                If FrmPDD.FLAG_138_6_5_6 Then gb138_6_5_6.Enabled = True
                If FrmPDD.FLAG_138_6_5_7 Then gb138_6_5_7.Enabled = True
                If FrmPDD.FLAG_138_9_7 Then gb138_9_7.Enabled = True
                If FrmPDD.FLAG_138_9_8 Then gb138_9_8.Enabled = True

            Case Else
                ' An unrecognised caller only gets an informational message, and the dialog still
                ' opens with no group box enabled by this handler.
                MsgBox("Форма " & NameFormFrom.ToUpper.Trim & " не указана в процедуре FrmListViolations_SPR_CONFIRM_Load " & _
                       "(сообщение для программистов).", MsgBoxStyle.Information, Me.Text)
        End Select
    End Sub

    ''' <summary>
    ''' Copies all seventeen checkbox states to the caller and closes with OK, but only when at
    ''' least one box is ticked.
    ''' </summary>
    Private Sub btnInclude_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInclude.Click
        'проверим наличие флагов
        If chk181_5_7_5.Checked = False And chk181_5_7_6.Checked = False And chk181_5_7_7.Checked = False And chk181_5_7_8.Checked = False And _
           chk181_8_2_1.Checked = False And chk181_8_2_2.Checked = False And chk181_8_7.Checked = False And chk181_8_8.Checked = False And _
           chk138_9_1_2.Checked = False And chk138_9_2_1.Checked = False And chk138_9_2_2.Checked = False And chk138_6_5_4.Checked = False And _
           chk138_6_5_5.Checked = False And chk138_6_5_6.Checked = False And chk138_6_5_7.Checked = False And chk138_9_7.Checked = False And _
           chk138_9_8.Checked = False Then

            ' Leaving before DialogResult is set keeps the modal dialog open, so the user can tick
            ' a box and press Include again.
            MsgBox("Не указаны нормы нормативных правовых актов.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        'определим, из какой формы была вызвана фиксация результатов и запишем 
        Select Case NameFormFrom.ToUpper.Trim
            ' Every flag is overwritten, not just the ticked ones. A flag that was True on entry
            ' becomes False if its box is now unchecked.
            Case "FrmSPR_CONFIRMD_138I".ToUpper.Trim
                FrmSPR_CONFIRMD_138I.FLAG_181_5_7_5 = chk181_5_7_5.Checked
                FrmSPR_CONFIRMD_138I.FLAG_181_5_7_6 = chk181_5_7_6.Checked
                FrmSPR_CONFIRMD_138I.FLAG_181_5_7_7 = chk181_5_7_7.Checked
                FrmSPR_CONFIRMD_138I.FLAG_181_5_7_8 = chk181_5_7_8.Checked
                FrmSPR_CONFIRMD_138I.FLAG_181_8_2_1 = chk181_8_2_1.Checked
                FrmSPR_CONFIRMD_138I.FLAG_181_8_2_2 = chk181_8_2_2.Checked
                FrmSPR_CONFIRMD_138I.FLAG_181_8_7 = chk181_8_7.Checked
                FrmSPR_CONFIRMD_138I.FLAG_181_8_8 = chk181_8_8.Checked
                FrmSPR_CONFIRMD_138I.FLAG_138_9_1_2 = chk138_9_1_2.Checked
                FrmSPR_CONFIRMD_138I.FLAG_138_9_2_1 = chk138_9_2_1.Checked
                FrmSPR_CONFIRMD_138I.FLAG_138_9_2_2 = chk138_9_2_2.Checked
                FrmSPR_CONFIRMD_138I.FLAG_138_6_5_4 = chk138_6_5_4.Checked
                FrmSPR_CONFIRMD_138I.FLAG_138_6_5_5 = chk138_6_5_5.Checked
                FrmSPR_CONFIRMD_138I.FLAG_138_6_5_6 = chk138_6_5_6.Checked
                FrmSPR_CONFIRMD_138I.FLAG_138_6_5_7 = chk138_6_5_7.Checked
                FrmSPR_CONFIRMD_138I.FLAG_138_9_7 = chk138_9_7.Checked
                FrmSPR_CONFIRMD_138I.FLAG_138_9_8 = chk138_9_8.Checked

            ' Writes the same seventeen values into FrmSPR_CONFIRMD_181I.
            Case "FrmSPR_CONFIRMD_181I".ToUpper.Trim
                FrmSPR_CONFIRMD_181I.FLAG_181_5_7_5 = chk181_5_7_5.Checked
                FrmSPR_CONFIRMD_181I.FLAG_181_5_7_6 = chk181_5_7_6.Checked
                FrmSPR_CONFIRMD_181I.FLAG_181_5_7_7 = chk181_5_7_7.Checked
                FrmSPR_CONFIRMD_181I.FLAG_181_5_7_8 = chk181_5_7_8.Checked
                FrmSPR_CONFIRMD_181I.FLAG_181_8_2_1 = chk181_8_2_1.Checked
                FrmSPR_CONFIRMD_181I.FLAG_181_8_2_2 = chk181_8_2_2.Checked
                FrmSPR_CONFIRMD_181I.FLAG_181_8_7 = chk181_8_7.Checked
                FrmSPR_CONFIRMD_181I.FLAG_181_8_8 = chk181_8_8.Checked
                FrmSPR_CONFIRMD_181I.FLAG_138_9_1_2 = chk138_9_1_2.Checked
                FrmSPR_CONFIRMD_181I.FLAG_138_9_2_1 = chk138_9_2_1.Checked
                FrmSPR_CONFIRMD_181I.FLAG_138_9_2_2 = chk138_9_2_2.Checked
                FrmSPR_CONFIRMD_181I.FLAG_138_6_5_4 = chk138_6_5_4.Checked
                FrmSPR_CONFIRMD_181I.FLAG_138_6_5_5 = chk138_6_5_5.Checked
                FrmSPR_CONFIRMD_181I.FLAG_138_6_5_6 = chk138_6_5_6.Checked
                FrmSPR_CONFIRMD_181I.FLAG_138_6_5_7 = chk138_6_5_7.Checked
                FrmSPR_CONFIRMD_181I.FLAG_138_9_7 = chk138_9_7.Checked
                FrmSPR_CONFIRMD_181I.FLAG_138_9_8 = chk138_9_8.Checked

            ' The FLAG_ names written here must match those read in Load, so reopening the dialog
            ' from FrmPDD enables the group boxes for this selection.
            Case "FrmPDD".ToUpper.Trim
                FrmPDD.FLAG_181_5_7_5 = chk181_5_7_5.Checked
                FrmPDD.FLAG_181_5_7_6 = chk181_5_7_6.Checked
                FrmPDD.FLAG_181_5_7_7 = chk181_5_7_7.Checked
                FrmPDD.FLAG_181_5_7_8 = chk181_5_7_8.Checked
                FrmPDD.FLAG_181_8_2_1 = chk181_8_2_1.Checked
                FrmPDD.FLAG_181_8_2_2 = chk181_8_2_2.Checked
                FrmPDD.FLAG_181_8_7 = chk181_8_7.Checked
                FrmPDD.FLAG_181_8_8 = chk181_8_8.Checked
                FrmPDD.FLAG_138_9_1_2 = chk138_9_1_2.Checked
                FrmPDD.FLAG_138_9_2_1 = chk138_9_2_1.Checked
                FrmPDD.FLAG_138_9_2_2 = chk138_9_2_2.Checked
                FrmPDD.FLAG_138_6_5_4 = chk138_6_5_4.Checked
                FrmPDD.FLAG_138_6_5_5 = chk138_6_5_5.Checked
                FrmPDD.FLAG_138_6_5_6 = chk138_6_5_6.Checked
                FrmPDD.FLAG_138_6_5_7 = chk138_6_5_7.Checked
                FrmPDD.FLAG_138_9_7 = chk138_9_7.Checked
                FrmPDD.FLAG_138_9_8 = chk138_9_8.Checked

            Case Else
                ' For an unrecognised caller nothing is written, yet execution continues after the
                ' message to the OK result below.
                MsgBox("Форма " & NameFormFrom.ToUpper.Trim & " не указана в процедуре btnInclude_Click " & _
                       "(сообщение для программистов).", MsgBoxStyle.Information, Me.Text)
        End Select

        ' Assigning DialogResult on a form shown with ShowDialog hides it and returns this value
        ' to the caller. OK is the only result that follows a write-back of the flags.
        Me.DialogResult = DialogResult.OK

    End Sub

    ''' <summary>
    ''' This handles BtnCancel. Returning Abort lets the caller tell it apart from btnNotInclude,
    ''' which returns Cancel, and neither path writes any flags.
    ''' </summary>
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.DialogResult = DialogResult.Abort
    End Sub


    ''' <summary>
    ''' Each help button passes ViewHelp a page name built from the same suffix as its checkbox,
    ''' here 138_9_2_1.htm.
    ''' </summary>
    Private Sub btnHelp_138_9_2_1_Click(sender As Object, e As EventArgs) Handles btnHelp_138_9_2_1.Click
        ViewHelp("138_9_2_1.htm")
    End Sub

    ''' <summary>
    ''' Closes without writing, so the caller's FLAG_ values stay exactly as they were before the
    ''' dialog opened.
    ''' </summary>
    Private Sub btnNotInclude_Click(sender As Object, e As EventArgs) Handles btnNotInclude.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Ticks the box when it becomes enabled. In Windows Forms this event also fires when a
    ''' disabled parent container is enabled, so it runs during Load if this checkbox sits inside a
    ''' group box that Load enables.
    ''' </summary>
    Private Sub chk138_9_2_1_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_9_2_1.EnabledChanged
        ' When EnabledChangedByForm() returns True, the automatic tick is skipped entirely.
        If EnabledChangedByForm() Then Exit Sub
        ' The 138 handlers only ever set Checked to True. Becoming disabled leaves an existing
        ' tick in place, and btnInclude_Click still counts and writes it.
        If chk138_9_2_1.Enabled = True Then
            chk138_9_2_1.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Page name follows the checkbox suffix: 138_9_2_2.htm.
    ''' </summary>
    Private Sub btnHelp_138_9_2_2_Click(sender As Object, e As EventArgs) Handles btnHelp_138_9_2_2.Click
        ViewHelp("138_9_2_2.htm")

    End Sub

    Private Sub chk138_9_2_2_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_9_2_2.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_9_2_2.Enabled = True Then
            chk138_9_2_2.Checked = True
        End If
    End Sub

    Private Sub btnHelp_138_6_5_4_Click(sender As Object, e As EventArgs) Handles btnHelp_138_6_5_4.Click
        ViewHelp("138_6_5_4.htm")
    End Sub

    ''' <summary>
    ''' Same rule as chk138_9_2_1: enabling ticks the box and disabling leaves Checked unchanged.
    ''' </summary>
    Private Sub chk138_6_5_4_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_6_5_4.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_6_5_4.Enabled = True Then
            chk138_6_5_4.Checked = True
        End If
    End Sub

    Private Sub btnHelp_138_6_5_5_Click(sender As Object, e As EventArgs) Handles btnHelp_138_6_5_5.Click
        ViewHelp("138_6_5_5.htm")
    End Sub

    Private Sub chk138_6_5_5_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_6_5_5.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_6_5_5.Enabled = True Then
            chk138_6_5_5.Checked = True
        End If
    End Sub

    Private Sub btnHelp_138_6_5_6_Click(sender As Object, e As EventArgs) Handles btnHelp_138_6_5_6.Click
        ViewHelp("138_6_5_6.htm")
    End Sub

    Private Sub chk138_6_5_6_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_6_5_6.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_6_5_6.Enabled = True Then
            chk138_6_5_6.Checked = True
        End If
    End Sub

    Private Sub btnHelp_138_6_5_7_Click(sender As Object, e As EventArgs) Handles btnHelp_138_6_5_7.Click
        ViewHelp("138_6_5_7.htm")
    End Sub

    Private Sub chk138_6_5_7_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_6_5_7.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_6_5_7.Enabled = True Then
            chk138_6_5_7.Checked = True
        End If
    End Sub

    Private Sub btnHelp_138_9_7_Click(sender As Object, e As EventArgs) Handles btnHelp_138_9_7.Click
        ViewHelp("138_9_7.htm")
    End Sub

    ''' <summary>
    ''' Same enable-to-tick rule as the other 138 checkboxes.
    ''' </summary>
    Private Sub chk138_9_7_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_9_7.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_9_7.Enabled = True Then
            chk138_9_7.Checked = True
        End If
    End Sub

    Private Sub btnHelp_138_9_8_Click(sender As Object, e As EventArgs) Handles btnHelp_138_9_8.Click
        ViewHelp("138_9_8.htm")
    End Sub

    Private Sub chk138_9_8_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_9_8.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_9_8.Enabled = True Then
            chk138_9_8.Checked = True
        End If
    End Sub

    Private Sub btnHelp_138_9_1_2_Click(sender As Object, e As EventArgs) Handles btnHelp_138_9_1_2.Click
        ViewHelp("138_9_1_2.htm")
    End Sub


    ''' <summary>
    ''' Same enable-to-tick rule as the other 138 checkboxes.
    ''' </summary>
    Private Sub chk138_9_1_2_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_9_1_2.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_9_1_2.Enabled = True Then
            chk138_9_1_2.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Unlike the 138 handlers, the 181 handlers copy Enabled into Checked in both directions.
    ''' Enabling ticks the box and disabling clears it, which removes that norm from the selection
    ''' btnInclude_Click writes back.
    ''' </summary>
    Private Sub chk181_5_7_5_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_5_7_5.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        ' For example, Enabled going from False to True sets Checked to True, and going from True
        ' to False sets Checked to False.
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
    ''' Same two-way mirror of Enabled into Checked as chk181_5_7_5.
    ''' </summary>
    Private Sub chk181_8_2_1_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_8_2_1.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_8_2_1.Checked = chk181_8_2_1.Enabled
    End Sub

    Private Sub chk181_8_2_2_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_8_2_2.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_8_2_2.Checked = chk181_8_2_2.Enabled
    End Sub

    Private Sub chk181_8_7_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_8_7.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_8_7.Checked = chk181_8_7.Enabled
    End Sub

    ''' <summary>
    ''' Same two-way mirror as the other 181 checkboxes, still skipped when EnabledChangedByForm()
    ''' returns True.
    ''' </summary>
    Private Sub chk181_8_8_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_8_8.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_8_8.Checked = chk181_8_8.Enabled
    End Sub

    ''' <summary>
    ''' The 181 help buttons follow the same pattern, passing the checkbox suffix plus .htm to
    ''' ViewHelp.
    ''' </summary>
    Private Sub btnHelp_181_8_2_1_Click(sender As Object, e As EventArgs) Handles btnHelp_181_8_2_1.Click
        ViewHelp("181_8_2_1.htm")
    End Sub

    Private Sub btnHelp_181_8_2_2_Click(sender As Object, e As EventArgs) Handles btnHelp_181_8_2_2.Click
        ViewHelp("181_8_2_2.htm")
    End Sub

    Private Sub btnHelp_181_8_7_Click(sender As Object, e As EventArgs) Handles btnHelp_181_8_7.Click
        ViewHelp("181_8_7.htm")
    End Sub

    Private Sub btnHelp_181_8_8_Click(sender As Object, e As EventArgs) Handles btnHelp_181_8_8.Click
        ViewHelp("181_8_8.htm")
    End Sub

    ''' <summary>
    ''' Page name for the first of the 181_5_7 group, 181_5_7_5.htm.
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

    ''' <summary>
    ''' Last of the seventeen help handlers. A further norm would need its own checkbox, group box,
    ''' EnabledChanged handler, help button and matching FLAG_ fields on all three caller forms.
    ''' </summary>
    Private Sub btnHelp_181_5_7_8_Click(sender As Object, e As EventArgs) Handles btnHelp_181_5_7_8.Click
        ViewHelp("181_5_7_8.htm")
    End Sub
End Class

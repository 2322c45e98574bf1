' Lets the user choose which regulatory norms apply, exchanging that choice with the form named by
' NameFormFrom through Boolean FLAG_ fields on that form. On load, each True flag enables the
' matching gb group box. The chk EnabledChanged handlers tick a checkbox when it becomes enabled,
' unless EnabledChangedByForm() returns True. btnInclude rejects an empty selection, copies the
' checkbox states back into the caller's flags and sets DialogResult to OK, while the other two
' buttons set Abort or Cancel without writing any flag. NameFormFrom must be set before the form
' loads, because both Load and btnInclude branch on it.
Imports BCCAS.Data
Imports System.Data.OleDb
Partial Public Class FrmListViolations_SVO_OPLATA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs before the form is first shown and only ever turns group boxes on. A False flag leaves
    ''' its group box in whatever state it already has, so this handler never disables anything.
    ''' Each Case reads only the flags that its caller exposes.
    ''' </summary>
    Private Sub FrmListViolations_SVO_OPLATA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both sides are upper-cased and trimmed, so the match ignores letter case and surrounding
        ' spaces: a NameFormFrom of " frmoplatad " selects the FrmOplataD branch. An empty
        ' NameFormFrom matches no Case and falls to Case Else.
        Select Case NameFormFrom.ToUpper.Trim
            ' Flags are read through the caller's class name, not through a reference handed to
            ' this dialog. This branch reads thirteen 181 flags and fifteen 138 flags, 28 in all.
            ' It has no FLAG_181_2_24 line, so gb181_2_24 is never enabled from here.
            Case "FrmSPR_VAL_OPRD_138I".ToUpper.Trim
                    If FrmSPR_VAL_OPRD_138I.FLAG_181_2_1 = True Then gb181_2_1.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_181_2_20 = True Then gb181_2_20.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_181_2_22 = True Then gb181_2_22.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_181_2_23 = True Then gb181_2_23.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_181_5_7_1 = True Then gb181_5_7_1.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_181_5_7_2 = True Then gb181_5_7_2.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_181_5_7_3 = True Then gb181_5_7_3.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_181_5_7_4 = True Then gb181_5_7_4.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_181_10_4 = True Then gb181_10_4.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_181_10_5 = True Then gb181_10_5.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_181_10_11 = True Then gb181_10_11.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_181_10_13 = True Then gb181_10_13.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_181_14_2 = True Then gb181_14_2.Enabled = True

                    ' Second block: the 138 norms, following the same pattern as the 181 block
                    ' above.
                    If FrmSPR_VAL_OPRD_138I.FLAG_138_2_3 = True Then gb138_2_3.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_138_2_5 = True Then gb138_2_5.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_138_2_6 = True Then gb138_2_6.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_138_2_9 = True Then gb138_2_9.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_138_3_8 = True Then gb138_3_8.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_138_3_10 = True Then gb138_3_10.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_138_3_11 = True Then gb138_3_11.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_138_3_15 = True Then gb138_3_15.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_138_6_5_1 = True Then gb138_6_5_1.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_138_6_5_2 = True Then gb138_6_5_2.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_138_6_5_3 = True Then gb138_6_5_3.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_138_11_10 = True Then gb138_11_10.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_138_12_5 = True Then gb138_12_5.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_138_12_6 = True Then gb138_12_6.Enabled = True
                    If FrmSPR_VAL_OPRD_138I.FLAG_138_16_3 = True Then gb138_16_3.Enabled = True

            ' Same as the 138I branch plus FLAG_181_2_24, so 14 + 15 = 29 flags are read.
            Case "FrmSPR_VAL_OPRD_181I".ToUpper.Trim
                If FrmSPR_VAL_OPRD_181I.FLAG_181_2_1 = True Then gb181_2_1.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_181_2_20 = True Then gb181_2_20.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_181_2_22 = True Then gb181_2_22.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_181_2_23 = True Then gb181_2_23.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_181_2_24 = True Then gb181_2_24.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_181_5_7_1 = True Then gb181_5_7_1.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_181_5_7_2 = True Then gb181_5_7_2.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_181_5_7_3 = True Then gb181_5_7_3.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_181_5_7_4 = True Then gb181_5_7_4.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_181_10_4 = True Then gb181_10_4.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_181_10_5 = True Then gb181_10_5.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_181_10_11 = True Then gb181_10_11.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_181_10_13 = True Then gb181_10_13.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_181_14_2 = True Then gb181_14_2.Enabled = True

                If FrmSPR_VAL_OPRD_181I.FLAG_138_2_3 = True Then gb138_2_3.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_138_2_5 = True Then gb138_2_5.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_138_2_6 = True Then gb138_2_6.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_138_2_9 = True Then gb138_2_9.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_138_3_8 = True Then gb138_3_8.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_138_3_10 = True Then gb138_3_10.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_138_3_11 = True Then gb138_3_11.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_138_3_15 = True Then gb138_3_15.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_138_6_5_1 = True Then gb138_6_5_1.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_138_6_5_2 = True Then gb138_6_5_2.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_138_6_5_3 = True Then gb138_6_5_3.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_138_11_10 = True Then gb138_11_10.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_138_12_5 = True Then gb138_12_5.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_138_12_6 = True Then gb138_12_6.Enabled = True
                If FrmSPR_VAL_OPRD_181I.FLAG_138_16_3 = True Then gb138_16_3.Enabled = True
            ' This is the only branch that reads the 79, 2433 and 1681 flags, so those five group
            ' boxes can be enabled only when NameFormFrom is FrmOplataD. In total it reads 5 + 14
            ' + 15 = 34 flags.
            Case "FrmOplataD".ToUpper.Trim
                If FrmOplataD.FLAG_79_1 = True Then gb79_1.Enabled = True
                If FrmOplataD.FLAG_79_2 = True Then gb79_2.Enabled = True
                If FrmOplataD.FLAG_2433_3_V = True Then gb2433_3_V.Enabled = True
                If FrmOplataD.FLAG_2433_4_A = True Then gb2433_4_A.Enabled = True
                If FrmOplataD.FLAG_1681_1_B = True Then gb1681_1_B.Enabled = True

                If FrmOplataD.FLAG_181_2_1 = True Then gb181_2_1.Enabled = True
                If FrmOplataD.FLAG_181_2_20 = True Then gb181_2_20.Enabled = True
                If FrmOplataD.FLAG_181_2_22 = True Then gb181_2_22.Enabled = True
                If FrmOplataD.FLAG_181_2_23 = True Then gb181_2_23.Enabled = True
                If FrmOplataD.FLAG_181_2_24 = True Then gb181_2_24.Enabled = True
                If FrmOplataD.FLAG_181_5_7_1 = True Then gb181_5_7_1.Enabled = True
                If FrmOplataD.FLAG_181_5_7_2 = True Then gb181_5_7_2.Enabled = True
                If FrmOplataD.FLAG_181_5_7_3 = True Then gb181_5_7_3.Enabled = True
                If FrmOplataD.FLAG_181_5_7_4 = True Then gb181_5_7_4.Enabled = True
                If FrmOplataD.FLAG_181_10_4 = True Then gb181_10_4.Enabled = True
                If FrmOplataD.FLAG_181_10_5 = True Then gb181_10_5.Enabled = True
                If FrmOplataD.FLAG_181_10_11 = True Then gb181_10_11.Enabled = True
                If FrmOplataD.FLAG_181_10_13 = True Then gb181_10_13.Enabled = True
                If FrmOplataD.FLAG_181_14_2 = True Then gb181_14_2.Enabled = True

                If FrmOplataD.FLAG_138_2_3 = True Then gb138_2_3.Enabled = True
                If FrmOplataD.FLAG_138_2_5 = True Then gb138_2_5.Enabled = True
                If FrmOplataD.FLAG_138_2_6 = True Then gb138_2_6.Enabled = True
                If FrmOplataD.FLAG_138_2_9 = True Then gb138_2_9.Enabled = True
                If FrmOplataD.FLAG_138_3_8 = True Then gb138_3_8.Enabled = True
                If FrmOplataD.FLAG_138_3_10 = True Then gb138_3_10.Enabled = True
                If FrmOplataD.FLAG_138_3_11 = True Then gb138_3_11.Enabled = True
                If FrmOplataD.FLAG_138_3_15 = True Then gb138_3_15.Enabled = True
                If FrmOplataD.FLAG_138_6_5_1 = True Then gb138_6_5_1.Enabled = True
                If FrmOplataD.FLAG_138_6_5_2 = True Then gb138_6_5_2.Enabled = True
                If FrmOplataD.FLAG_138_6_5_3 = True Then gb138_6_5_3.Enabled = True
                If FrmOplataD.FLAG_138_11_10 = True Then gb138_11_10.Enabled = True
                If FrmOplataD.FLAG_138_12_5 = True Then gb138_12_5.Enabled = True
                If FrmOplataD.FLAG_138_12_6 = True Then gb138_12_6.Enabled = True
                If FrmOplataD.FLAG_138_16_3 = True Then gb138_16_3.Enabled = True
            ' For an unrecognised caller, a developer-facing message names the form. No group box
            ' is enabled, and loading still completes.
            Case Else
                    MsgBox("Форма " & NameFormFrom.ToUpper.Trim & " не указана в процедуре FrmListViolations_SVO_OPLATA_Load (сообщение для программистов).", vbInformation, Me.Text)
        End Select
    End Sub
    ''' <summary>
    ''' Commits the selection, and the order of steps matters. The empty-selection guard runs first,
    ''' so a rejected click writes nothing to the caller and leaves DialogResult unset. The checked
    ''' state is then copied as-is, including False. A flag that was True when the dialog loaded is
    ''' therefore cleared if the user unticks its box.
    ''' </summary>
    Private Sub btnInclude_Click(sender As Object, e As EventArgs) Handles btnInclude.Click
        ' Tests all 34 checkboxes whatever the caller is: five for 79/2433/1681, fourteen for 181
        ' and fifteen for 138. And does not short-circuit, so every operand is evaluated; reading
        ' Checked has no side effects, so the result is the same as with AndAlso. One ticked box
        ' anywhere is enough to pass.
        If chk79_1.Checked = False And chk79_2.Checked = False And
            chk2433_3_V.Checked = False And chk2433_4_A.Checked = False And
            chk1681_1_B.Checked = False And
            chk181_2_1.Checked = False And chk181_2_20.Checked = False And
            chk181_2_22.Checked = False And chk181_2_23.Checked = False And chk181_2_24.Checked = False And
            chk181_5_7_1.Checked = False And chk181_5_7_2.Checked = False And chk181_5_7_3.Checked = False And chk181_5_7_4.Checked = False And
            chk181_10_4.Checked = False And chk181_10_5.Checked = False And chk181_10_11.Checked = False And chk181_10_13.Checked = False And
            chk181_14_2.Checked = False And
            chk138_3_10.Checked = False And chk138_3_11.Checked = False And chk138_3_15.Checked = False And chk138_2_3.Checked = False And
            chk138_2_5.Checked = False And chk138_2_6.Checked = False And chk138_2_9.Checked = False And chk138_3_8.Checked = False And
            chk138_6_5_1.Checked = False And chk138_6_5_2.Checked = False And chk138_6_5_3.Checked = False And chk138_11_10.Checked = False And
            chk138_12_5.Checked = False And chk138_12_6.Checked = False And chk138_16_3.Checked = False Then

            ' Leaves without touching DialogResult, so the dialog stays up and the user can tick a
            ' box and click again.
            MsgBox("Не указаны нормы нормативных правовых актов.", vbInformation, Me.Text)
            Exit Sub
        End If

        ' Uses the same case-insensitive, trimmed match as Load. The branches mirror Load's so
        ' that each flag Load read is written back.
        Select Case NameFormFrom.ToUpper.Trim
            Case "FrmSPR_VAL_OPRD_138I".ToUpper.Trim

                ' Overwrites the 28 flags this caller exposes with the current checkbox states.
                ' chk181_2_24 and the five 79/2433/1681 boxes are not copied for this caller.
                FrmSPR_VAL_OPRD_138I.FLAG_181_2_1 = chk181_2_1.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_181_2_20 = chk181_2_20.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_181_2_22 = chk181_2_22.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_181_2_23 = chk181_2_23.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_181_5_7_1 = chk181_5_7_1.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_181_5_7_2 = chk181_5_7_2.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_181_5_7_3 = chk181_5_7_3.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_181_5_7_4 = chk181_5_7_4.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_181_10_4 = chk181_10_4.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_181_10_5 = chk181_10_5.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_181_10_11 = chk181_10_11.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_181_10_13 = chk181_10_13.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_181_14_2 = chk181_14_2.Checked

                ' Each assignment is independent, so the order of the 181 and 138 blocks has no
                ' effect on the result.
                FrmSPR_VAL_OPRD_138I.FLAG_138_2_3 = chk138_2_3.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_138_2_5 = chk138_2_5.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_138_2_6 = chk138_2_6.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_138_2_9 = chk138_2_9.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_138_3_8 = chk138_3_8.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_138_3_10 = chk138_3_10.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_138_3_11 = chk138_3_11.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_138_3_15 = chk138_3_15.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_138_6_5_1 = chk138_6_5_1.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_138_6_5_2 = chk138_6_5_2.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_138_6_5_3 = chk138_6_5_3.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_138_11_10 = chk138_11_10.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_138_12_5 = chk138_12_5.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_138_12_6 = chk138_12_6.Checked
                FrmSPR_VAL_OPRD_138I.FLAG_138_16_3 = chk138_16_3.Checked

            ' Writes 29 flags: the 28 of the 138I branch plus FLAG_181_2_24.
            Case "FrmSPR_VAL_OPRD_181I".ToUpper.Trim

                FrmSPR_VAL_OPRD_181I.FLAG_181_2_1 = chk181_2_1.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_181_2_20 = chk181_2_20.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_181_2_22 = chk181_2_22.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_181_2_23 = chk181_2_23.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_181_2_24 = chk181_2_24.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_181_5_7_1 = chk181_5_7_1.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_181_5_7_2 = chk181_5_7_2.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_181_5_7_3 = chk181_5_7_3.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_181_5_7_4 = chk181_5_7_4.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_181_10_4 = chk181_10_4.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_181_10_5 = chk181_10_5.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_181_10_11 = chk181_10_11.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_181_10_13 = chk181_10_13.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_181_14_2 = chk181_14_2.Checked

                FrmSPR_VAL_OPRD_181I.FLAG_138_2_3 = chk138_2_3.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_138_2_5 = chk138_2_5.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_138_2_6 = chk138_2_6.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_138_2_9 = chk138_2_9.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_138_3_8 = chk138_3_8.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_138_3_10 = chk138_3_10.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_138_3_11 = chk138_3_11.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_138_3_15 = chk138_3_15.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_138_6_5_1 = chk138_6_5_1.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_138_6_5_2 = chk138_6_5_2.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_138_6_5_3 = chk138_6_5_3.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_138_11_10 = chk138_11_10.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_138_12_5 = chk138_12_5.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_138_12_6 = chk138_12_6.Checked
                FrmSPR_VAL_OPRD_181I.FLAG_138_16_3 = chk138_16_3.Checked

            ' Writes all 34 flags. This is the only branch that stores the 79, 2433 and 1681
            ' choices.
            Case "FrmOplataD".ToUpper.Trim

                FrmOplataD.FLAG_79_1 = chk79_1.Checked
                FrmOplataD.FLAG_79_2 = chk79_2.Checked
                FrmOplataD.FLAG_2433_3_V = chk2433_3_V.Checked
                FrmOplataD.FLAG_2433_4_A = chk2433_4_A.Checked
                FrmOplataD.FLAG_1681_1_B = chk1681_1_B.Checked

                FrmOplataD.FLAG_181_2_1 = chk181_2_1.Checked
                FrmOplataD.FLAG_181_2_20 = chk181_2_20.Checked
                FrmOplataD.FLAG_181_2_22 = chk181_2_22.Checked
                FrmOplataD.FLAG_181_2_23 = chk181_2_23.Checked
                FrmOplataD.FLAG_181_2_24 = chk181_2_24.Checked
                FrmOplataD.FLAG_181_5_7_1 = chk181_5_7_1.Checked
                FrmOplataD.FLAG_181_5_7_2 = chk181_5_7_2.Checked
                FrmOplataD.FLAG_181_5_7_3 = chk181_5_7_3.Checked
                FrmOplataD.FLAG_181_5_7_4 = chk181_5_7_4.Checked
                FrmOplataD.FLAG_181_10_4 = chk181_10_4.Checked
                FrmOplataD.FLAG_181_10_5 = chk181_10_5.Checked
                FrmOplataD.FLAG_181_10_11 = chk181_10_11.Checked
                FrmOplataD.FLAG_181_10_13 = chk181_10_13.Checked
                FrmOplataD.FLAG_181_14_2 = chk181_14_2.Checked

                FrmOplataD.FLAG_138_2_3 = chk138_2_3.Checked
                FrmOplataD.FLAG_138_2_5 = chk138_2_5.Checked
                FrmOplataD.FLAG_138_2_6 = chk138_2_6.Checked
                FrmOplataD.FLAG_138_2_9 = chk138_2_9.Checked
                FrmOplataD.FLAG_138_3_8 = chk138_3_8.Checked
                FrmOplataD.FLAG_138_3_10 = chk138_3_10.Checked
                FrmOplataD.FLAG_138_3_11 = chk138_3_11.Checked
                FrmOplataD.FLAG_138_3_15 = chk138_3_15.Checked
                FrmOplataD.FLAG_138_6_5_1 = chk138_6_5_1.Checked
                FrmOplataD.FLAG_138_6_5_2 = chk138_6_5_2.Checked
                FrmOplataD.FLAG_138_6_5_3 = chk138_6_5_3.Checked
                FrmOplataD.FLAG_138_11_10 = chk138_11_10.Checked
                FrmOplataD.FLAG_138_12_5 = chk138_12_5.Checked
                FrmOplataD.FLAG_138_12_6 = chk138_12_6.Checked
                FrmOplataD.FLAG_138_16_3 = chk138_16_3.Checked

            ' An unrecognised caller gets the developer message. Unlike the empty-selection case,
            ' execution then falls through and DialogResult is still set to OK, with no flag
            ' written.
            Case Else
                MsgBox("Форма " & NameFormFrom.ToUpper.Trim & " не указана в процедуре btnInclude_Click (сообщение для программистов).", vbInformation, Me.Text)
        End Select
        ' On a form shown with ShowDialog, assigning DialogResult closes it, and ShowDialog
        ' returns this value. OK is the only result after which caller flags have been updated.
        DialogResult = DialogResult.OK
    End Sub
    ''' <summary>
    ''' Bound by its Handles clause to BtnCancel and reports Abort. This lets the caller tell it
    ''' apart from btnNotInclude, which reports Cancel. Neither path writes any flag.
    ''' </summary>
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click

        DialogResult = DialogResult.Abort

    End Sub
    ''' <summary>
    ''' Each help button passes ViewHelp a page file named with the same norm suffix as its
    ''' checkbox, here 138_3_10.
    ''' </summary>
    Private Sub btnHelp_138_3_10_Click(sender As Object, e As EventArgs) Handles btnHelp_138_3_10.Click
        ViewHelp("138_3_10.htm")
    End Sub
    ''' <summary>
    ''' Reports Cancel rather than Abort. Caller flags keep exactly the values they had, because
    ''' only btnInclude writes them.
    ''' </summary>
    Private Sub btnNotInclude_Click(sender As Object, e As EventArgs) Handles btnNotInclude.Click
        DialogResult = DialogResult.Cancel
    End Sub
    ''' <summary>
    ''' Fires whenever the checkbox's effective Enabled changes, including a change inherited from
    ''' its parent container. The EnabledChangedByForm() guard comes first so that, while it returns
    ''' True, the box is left alone. Otherwise a box going from disabled to enabled becomes ticked,
    ''' while one going from enabled to disabled keeps its Checked value; no 138 handler ever
    ''' unticks.
    ''' </summary>
    Private Sub chk138_3_10_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_3_10.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_3_10.Enabled = True Then chk138_3_10.Checked = True
    End Sub
    Private Sub btnHelp_138_3_15_Click(sender As Object, e As EventArgs) Handles btnHelp_138_3_15.Click
        ViewHelp("138_3_15.htm")
    End Sub
    ''' <summary>
    ''' Same one-way rule: enabling ticks the box, and disabling never unticks it.
    ''' </summary>
    Private Sub chk138_3_15_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_3_15.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_3_15.Enabled = True Then chk138_3_15.Checked = True
    End Sub
    ''' <summary>
    ''' The Handles clause, not the method name, binds this to btnHelp_138_2_3, and the page opened
    ''' is 138_2_3.htm.
    ''' </summary>
    Private Sub btnHelp_138_138_2_3_Click(sender As Object, e As EventArgs) Handles btnHelp_138_2_3.Click
        ViewHelp("138_2_3.htm")
    End Sub
    ''' <summary>
    ''' When enabling a group box in Load makes this checkbox enabled, the box starts ticked.
    ''' Clicking btnInclude without changes then writes True back for that norm.
    ''' </summary>
    Private Sub chk138_2_3_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_2_3.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_2_3.Enabled = True Then chk138_2_3.Checked = True
    End Sub
    Private Sub btnHelp_138_2_5_Click(sender As Object, e As EventArgs) Handles btnHelp_138_2_5.Click
        ViewHelp("138_2_5.htm")
    End Sub
    ''' <summary>
    ''' Setting Checked from code raises CheckedChanged only when the value actually changes.
    ''' Enabling a box that is already ticked therefore causes no further event.
    ''' </summary>
    Private Sub chk138_2_5_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_2_5.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_2_5.Enabled = True Then chk138_2_5.Checked = True
    End Sub
    ''' <summary>
    ''' Bound by its Handles clause to btnHelp_138_2_9 despite the method name, and it opens
    ''' 138_2_9.htm.
    ''' </summary>
    Private Sub btnHelp_138_2_96_Click(sender As Object, e As EventArgs) Handles btnHelp_138_2_9.Click
        ViewHelp("138_2_9.htm")
    End Sub
    ''' <summary>
    ''' If EnabledChangedByForm() returns True, an enabled box keeps whatever Checked state it had,
    ''' ticked or not.
    ''' </summary>
    Private Sub chk138_2_9_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_2_9.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_2_9.Enabled = True Then chk138_2_9.Checked = True
    End Sub
    Private Sub btnHelp_138_3_8_Click(sender As Object, e As EventArgs) Handles btnHelp_138_3_8.Click
        ViewHelp("138_3_8.htm")
    End Sub
    Private Sub chk138_3_8_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_3_8.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_3_8.Enabled = True Then chk138_3_8.Checked = True
    End Sub
    Private Sub btnHelp_138_6_5_1_Click(sender As Object, e As EventArgs) Handles btnHelp_138_6_5_1.Click
        ViewHelp("138_6_5_1.htm")
    End Sub
    ''' <summary>
    ''' The three 6_5 checkboxes are handled independently; ticking one through enabling does not
    ''' affect the other two.
    ''' </summary>
    Private Sub chk138_6_5_1_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_6_5_1.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_6_5_1.Enabled = True Then chk138_6_5_1.Checked = True
    End Sub
    Private Sub btnHelp_138_6_5_2_Click(sender As Object, e As EventArgs) Handles btnHelp_138_6_5_2.Click
        ViewHelp("138_6_5_2.htm")
    End Sub
    Private Sub chk138_6_5_2_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_6_5_2.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_6_5_2.Enabled = True Then chk138_6_5_2.Checked = True
    End Sub
    Private Sub btnHelp_138_6_5_3_Click(sender As Object, e As EventArgs) Handles btnHelp_138_6_5_3.Click
        ViewHelp("138_6_5_3.htm")
    End Sub
    Private Sub chk138_6_5_3_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_6_5_3.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_6_5_3.Enabled = True Then chk138_6_5_3.Checked = True
    End Sub
    Private Sub btnHelp_138_11_10_Click(sender As Object, e As EventArgs) Handles btnHelp_138_11_10.Click
        ViewHelp("138_11_10.htm")
    End Sub
    ''' <summary>
    ''' 138_11_10 follows the same tick-on-enable rule; its flag is exchanged with all three
    ''' recognised callers.
    ''' </summary>
    Private Sub chk138_11_10_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_11_10.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_11_10.Enabled = True Then chk138_11_10.Checked = True
    End Sub
    Private Sub btnHelp_138_12_5_Click(sender As Object, e As EventArgs) Handles btnHelp_138_12_5.Click
        ViewHelp("138_12_5.htm")
    End Sub
    Private Sub chk138_12_5_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_12_5.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_12_5.Enabled = True Then chk138_12_5.Checked = True
    End Sub
    Private Sub btnHelp_138_12_6_Click(sender As Object, e As EventArgs) Handles btnHelp_138_12_6.Click
        ViewHelp("138_12_6.htm")
    End Sub
    Private Sub chk138_12_6_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_12_6.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_12_6.Enabled = True Then chk138_12_6.Checked = True
    End Sub
    Private Sub btnHelp_138_16_3_Click(sender As Object, e As EventArgs) Handles btnHelp_138_16_3.Click
        ViewHelp("138_16_3.htm")
    End Sub
    ''' <summary>
    ''' The disabled-to-enabled transition is the only one acted on here; a box already enabled when
    ''' the handler runs under the guard stays as it is.
    ''' </summary>
    Private Sub chk138_16_3_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_16_3.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_16_3.Enabled = True Then chk138_16_3.Checked = True
    End Sub
    Private Sub btnHelp_138_2_6_Click(sender As Object, e As EventArgs) Handles btnHelp_138_2_6.Click
        ViewHelp("138_2_6.htm")
    End Sub
    Private Sub chk138_2_6_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_2_6.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_2_6.Enabled = True Then chk138_2_6.Checked = True
    End Sub
    Private Sub btnHelp_138_3_11_Click(sender As Object, e As EventArgs) Handles btnHelp_138_3_11.Click
        ViewHelp("138_3_11.htm")
    End Sub
    ''' <summary>
    ''' Last of the 138 handlers; the fifteen 138 checkboxes all share this one-way behaviour.
    ''' </summary>
    Private Sub chk138_3_11_EnabledChanged(sender As Object, e As EventArgs) Handles chk138_3_11.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chk138_3_11.Enabled = True Then chk138_3_11.Checked = True
    End Sub
    ''' <summary>
    ''' Unlike the 138 handlers, each 181 handler makes Checked follow Enabled in both directions.
    ''' When Enabled becomes True, Checked becomes True; when Enabled becomes False, Checked becomes
    ''' False. So, outside the EnabledChangedByForm() case, this handler never leaves a disabled 181
    ''' box ticked.
    ''' </summary>
    Private Sub chk181_2_1_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_2_1.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_2_1.Checked = chk181_2_1.Enabled
    End Sub
    ''' <summary>
    ''' Mirrors Enabled into Checked, so disabling this box also clears the FLAG_181_2_20 value that
    ''' btnInclude would write.
    ''' </summary>
    Private Sub chk181_2_20_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_2_20.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_2_20.Checked = chk181_2_20.Enabled
    End Sub
    Private Sub chk181_2_22_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_2_22.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_2_22.Checked = chk181_2_22.Enabled
    End Sub
    Private Sub chk181_2_23_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_2_23.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_2_23.Checked = chk181_2_23.Enabled
    End Sub
    ''' <summary>
    ''' chk181_2_24 is written back only when NameFormFrom is FrmSPR_VAL_OPRD_181I or FrmOplataD;
    ''' for FrmSPR_VAL_OPRD_138I its state is ignored after the guard.
    ''' </summary>
    Private Sub chk181_2_24_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_2_24.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_2_24.Checked = chk181_2_24.Enabled
    End Sub

    ''' <summary>
    ''' The four 5_7 checkboxes each mirror their own Enabled state; none of them reads or changes
    ''' another.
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
    Private Sub chk181_5_7_4_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_5_7_4.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_5_7_4.Checked = chk181_5_7_4.Enabled
    End Sub

    ''' <summary>
    ''' Same two-way mirroring for the 10 group: an enabled box becomes ticked and a disabled one
    ''' becomes unticked.
    ''' </summary>
    Private Sub chk181_10_4_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_10_4.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_10_4.Checked = chk181_10_4.Enabled
    End Sub
    Private Sub chk181_10_5_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_10_5.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_10_5.Checked = chk181_10_5.Enabled
    End Sub
    Private Sub chk181_10_11_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_10_11.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_10_11.Checked = chk181_10_11.Enabled
    End Sub
    ''' <summary>
    ''' Example: if this box goes enabled and then disabled before btnInclude is clicked, Checked
    ''' ends False and FLAG_181_10_13 is written as False.
    ''' </summary>
    Private Sub chk181_10_13_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_10_13.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_10_13.Checked = chk181_10_13.Enabled
    End Sub
    ''' <summary>
    ''' 181_14_2 is the only 14 norm, and it is exchanged with all three recognised callers.
    ''' </summary>
    Private Sub chk181_14_2_EnabledChanged(sender As Object, e As EventArgs) Handles chk181_14_2.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        chk181_14_2.Checked = chk181_14_2.Enabled
    End Sub
    ''' <summary>
    ''' The 181 help buttons use the same page-naming scheme as the 138 ones, with the norm suffix
    ''' followed by .htm.
    ''' </summary>
    Private Sub btnHelp_181_2_1_Click(sender As Object, e As EventArgs) Handles btnHelp_181_2_1.Click
        ViewHelp("181_2_1.htm")
    End Sub
    Private Sub btnHelp_181_2_20_Click(sender As Object, e As EventArgs) Handles btnHelp_181_2_20.Click
        ViewHelp("181_2_20.htm")
    End Sub
    Private Sub btnHelp_181_2_22_Click(sender As Object, e As EventArgs) Handles btnHelp_181_2_22.Click
        ViewHelp("181_2_22.htm")
    End Sub
    Private Sub btnHelp_181_2_23_Click(sender As Object, e As EventArgs) Handles btnHelp_181_2_23.Click
        ViewHelp("181_2_23.htm")
    End Sub
    ''' <summary>
    ''' 181_2_24 has a help page like the others, even though only two of the three recognised
    ''' callers exchange its flag.
    ''' </summary>
    Private Sub btnHelp_181_2_24_Click(sender As Object, e As EventArgs) Handles btnHelp_181_2_24.Click
        ViewHelp("181_2_24.htm")
    End Sub
End Class

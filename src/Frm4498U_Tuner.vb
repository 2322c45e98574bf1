' Sets up a tuning form for violation-check rules. On load it limits editing for audit users,
' fills the mode selector and restores two date-shift checkboxes from stored tuner data. The same
' rule checkboxes and SPR/OPL radio pairs serve two modes. The PrepareFor routines repaint them
' from one of two parallel sets of Boolean flags: the _HANDE set or the _AUTO set. For a rule with
' a choice, its checkbox shows whether the rule is on, its radio pair is enabled only while the
' rule is on, and a separate _SPR_ flag picks which radio is selected. Each routine writes the
' controls directly, so the flags must hold their values before it runs, and whichever routine ran
' last decides what the user sees.
Imports BccasSqlClient
Imports System.Net.Sockets
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.FileIO
Imports BCCAS

Partial Public Class Frm4498U_Tuner
    Inherits System.Windows.Forms.Form

#Region "Frm4498U_Tuner_Load"
    ''' <summary>
    ''' Runs when the form opens. Audit users can still view every setting, but btnSave and
    ''' btnTunerVIDOP are turned off, so this form offers them no way to write changes.
    ''' </summary>
    Private Sub FrmTuner4498U_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Current.User.IsAUDIT Then
            btnSave.Enabled = False
            btnTunerVIDOP.Enabled = False
        End If
        '------------------------------------------
        Dim tmp_str As String

        ' The list is cleared before it is filled, so it always holds exactly two entries. Index 0
        ' is automatic violation detection and index 1 is adding, correcting and authorizing a
        ' document, and the form opens with index 0 selected.
        cmbMode.Items.Clear()
        cmbMode.Items.Add("автоматического выявления нарушений")
        cmbMode.Items.Add("добавления, коррекции и авторизации документа")
        cmbMode.SelectedIndex = 0
        '--------------------------------------------------
        tmp_str = ""
        ' A stored setting is applied only when the lookup returns 0 and the text is not blank.
        ' The text is trimmed first, so " 1 " turns the box on, while any other non-blank text,
        ' such as "0" or "2", turns it off. If the lookup returns non-zero or the text is blank,
        ' the checkbox keeps its designer state.
        If TUNER_DATA_GetValue("DATE_CHECK_MOVE_TO_NEAR_WORK_DAY", tmp_str) = 0 AndAlso tmp_str.Trim().Length > 0 Then
            If tmp_str.Trim() = "1" Then
                chkDATE_CHECK_MOVE_TO_NEAR_WORK_DAY.Checked = True
            Else
                chkDATE_CHECK_MOVE_TO_NEAR_WORK_DAY.Checked = False
            End If
        End If
        ' The violation-date key follows the same rule as the check-date key above, and the two
        ' settings are decided independently.
        If TUNER_DATA_GetValue("DATE_VIOLATION_MOVE_TO_NEAR_WORK_DAY", tmp_str) = 0 AndAlso tmp_str.Trim().Length > 0 Then
            If tmp_str.Trim() = "1" Then
                chkDATE_VIOLATION_MOVE_TO_NEAR_WORK_DAY.Checked = True
            Else
                chkDATE_VIOLATION_MOVE_TO_NEAR_WORK_DAY.Checked = False
            End If
        End If
    End Sub
#End Region 'Frm4498U_Tuner_Load


#Region "PrepareForHandeMode"
    ''' <summary>
    ''' Copies the hand-mode flags of the two 79 rules into their checkboxes. PrepareForAutoMode_UP
    ''' writes the same two controls from the _AUTO flags, so the displayed state belongs to
    ''' whichever mode was prepared last.
    ''' </summary>
    Private Sub PrepareForHandeMode_UP()
        chk79_1.Checked = bln79_1_HANDE
        chk79_2.Checked = bln79_2_HANDE


    End Sub 'PrepareForHandeMode_UP '
    ''' <summary>
    ''' Hand-mode values for the resolution checkboxes 2433_3_V, 2433_4_A and 1681_1_B. These rules
    ''' have no radio pair, so only the on/off flag is copied.
    ''' </summary>
    Private Sub PrepareForHandeMode_Resol()
        chk2433_3_V.Checked = bln2433_3_V_HANDE
        chk2433_4_A.Checked = bln2433_4_A_HANDE
        chk1681_1_B.Checked = bln1681_1_B_HANDE


    End Sub 'PrepareForHandeMode_Resol
    ''' <summary>
    ''' Prepares the 181 rule group for hand mode. The outer group box and every listed rule group
    ''' box are enabled first; a disabled container would keep the checkboxes and radios inside it
    ''' locked even after the flags below are applied.
    ''' </summary>
    Private Sub PrepareForHandeMode_181I()
        gb181I.Enabled = True
        grb181_2_1.Enabled = True
        grb181_2_20.Enabled = True
        grb181_2_22.Enabled = True
        grb181_2_23.Enabled = True
        grb181_2_24.Enabled = True
        grb181_5_7_1.Enabled = True
        grb181_5_7_2.Enabled = True
        grb181_5_7_3.Enabled = True
        grb181_5_7_5.Enabled = True
        grb181_5_7_6.Enabled = True
        grb181_5_7_7.Enabled = True
        grb181_5_7_8.Enabled = True
        grb181_5_10.Enabled = True
        grb181_7_4.Enabled = True
        grb181_7_8.Enabled = True
        grb181_7_9.Enabled = True
        grb181_8_2_1.Enabled = True
        grb181_8_2_2.Enabled = True
        grb181_8_7.Enabled = True
        grb181_8_8.Enabled = True
        grb181_10_2_5.Enabled = True
        grb181_10_4.Enabled = True
        grb181_10_5.Enabled = True
        grb181_10_11.Enabled = True
        grb181_10_13.Enabled = True
        grb181_12_1.Enabled = True
        grb181_14_2.Enabled = True

        ' This is the pattern for every rule with a choice. The checkbox mirrors the _HANDE flag,
        ' and both radios are enabled only while that flag is True. The _SPR_HANDE flag selects
        ' SPR when True and OPL otherwise, so exactly one radio is checked either way. For
        ' example, _HANDE False with _SPR_HANDE True gives an unchecked box with SPR selected but
        ' greyed out. The user can see the saved choice but cannot change it until the rule is
        ' switched on.
        chk181_2_1.Checked = bln181_2_1_HANDE
        rb181_2_1_SPR.Enabled = bln181_2_1_HANDE
        rb181_2_1_OPL.Enabled = bln181_2_1_HANDE
        If bln181_2_1_SPR_HANDE Then
            rb181_2_1_SPR.Checked = True
            rb181_2_1_OPL.Checked = False
        Else
            rb181_2_1_SPR.Checked = False
            rb181_2_1_OPL.Checked = True
        End If

        ' Rules 2_20, 2_22, 2_23 and 2_24 repeat the same three steps, each with its own pair of
        ' flags.
        chk181_2_20.Checked = bln181_2_20_HANDE
        rb181_2_20_SPR.Enabled = bln181_2_20_HANDE
        rb181_2_20_OPL.Enabled = bln181_2_20_HANDE
        If bln181_2_20_SPR_HANDE Then
            rb181_2_20_SPR.Checked = True
            rb181_2_20_OPL.Checked = False
        Else
            rb181_2_20_SPR.Checked = False
            rb181_2_20_OPL.Checked = True
        End If

        chk181_2_22.Checked = bln181_2_22_HANDE
        rb181_2_22_SPR.Enabled = bln181_2_22_HANDE
        rb181_2_22_OPL.Enabled = bln181_2_22_HANDE
        If bln181_2_22_SPR_HANDE Then
            rb181_2_22_SPR.Checked = True
            rb181_2_22_OPL.Checked = False
        Else
            rb181_2_22_SPR.Checked = False
            rb181_2_22_OPL.Checked = True
        End If


        chk181_2_23.Checked = bln181_2_23_HANDE
        rb181_2_23_SPR.Enabled = bln181_2_23_HANDE
        rb181_2_23_OPL.Enabled = bln181_2_23_HANDE
        If bln181_2_23_SPR_HANDE Then
            rb181_2_23_SPR.Checked = True
            rb181_2_23_OPL.Checked = False
        Else
            rb181_2_23_SPR.Checked = False
            rb181_2_23_OPL.Checked = True
        End If


        chk181_2_24.Checked = bln181_2_24_HANDE
        rb181_2_24_SPR.Enabled = bln181_2_24_HANDE
        rb181_2_24_OPL.Enabled = bln181_2_24_HANDE
        If bln181_2_24_SPR_HANDE Then
            rb181_2_24_SPR.Checked = True
            rb181_2_24_OPL.Checked = False
        Else
            rb181_2_24_SPR.Checked = False
            rb181_2_24_OPL.Checked = True
        End If


        ' The 5_7_1 to 5_7_4 rules also carry an SPR/OPL choice and use the same pattern.
        chk181_5_7_1.Checked = bln181_5_7_1_HANDE
        rb181_5_7_1_SPR.Enabled = bln181_5_7_1_HANDE
        rb181_5_7_1_OPL.Enabled = bln181_5_7_1_HANDE
        If bln181_5_7_1_SPR_HANDE Then
            rb181_5_7_1_SPR.Checked = True
            rb181_5_7_1_OPL.Checked = False
        Else
            rb181_5_7_1_SPR.Checked = False
            rb181_5_7_1_OPL.Checked = True
        End If

        chk181_5_7_2.Checked = bln181_5_7_2_HANDE
        rb181_5_7_2_SPR.Enabled = bln181_5_7_2_HANDE
        rb181_5_7_2_OPL.Enabled = bln181_5_7_2_HANDE
        If bln181_5_7_2_SPR_HANDE Then
            rb181_5_7_2_SPR.Checked = True
            rb181_5_7_2_OPL.Checked = False
        Else
            rb181_5_7_2_SPR.Checked = False
            rb181_5_7_2_OPL.Checked = True
        End If


        chk181_5_7_3.Checked = bln181_5_7_3_HANDE
        rb181_5_7_3_SPR.Enabled = bln181_5_7_3_HANDE
        rb181_5_7_3_OPL.Enabled = bln181_5_7_3_HANDE
        If bln181_5_7_3_SPR_HANDE Then
            rb181_5_7_3_SPR.Checked = True
            rb181_5_7_3_OPL.Checked = False
        Else
            rb181_5_7_3_SPR.Checked = False
            rb181_5_7_3_OPL.Checked = True
        End If

        chk181_5_7_4.Checked = bln181_5_7_4_HANDE
        rb181_5_7_4_SPR.Enabled = bln181_5_7_4_HANDE
        rb181_5_7_4_OPL.Enabled = bln181_5_7_4_HANDE
        If bln181_5_7_4_SPR_HANDE Then
            rb181_5_7_4_SPR.Checked = True
            rb181_5_7_4_OPL.Checked = False
        Else
            rb181_5_7_4_SPR.Checked = False
            rb181_5_7_4_OPL.Checked = True
        End If


        ' From 5_7_5 through 8_8 the rules have only an on/off checkbox with no radio pair, so a
        ' single assignment from the _HANDE flag is all that is needed.
        chk181_5_7_5.Checked = bln181_5_7_5_HANDE

        chk181_5_7_6.Checked = bln181_5_7_6_HANDE
        chk181_5_7_7.Checked = bln181_5_7_7_HANDE
        chk181_5_7_8.Checked = bln181_5_7_8_HANDE
        chk181_5_10.Checked = bln181_5_10_HANDE
        chk181_7_4.Checked = bln181_7_4_HANDE
        chk181_7_8.Checked = bln181_7_8_HANDE
        chk181_7_9.Checked = bln181_7_9_HANDE
        chk181_8_2_1.Checked = bln181_8_2_1_HANDE
        chk181_8_2_2.Checked = bln181_8_2_2_HANDE
        chk181_8_7.Checked = bln181_8_7_HANDE
        chk181_8_8.Checked = bln181_8_8_HANDE

        ' The radio-pair pattern resumes for 10_2_5, 10_4, 10_5, 10_11 and 10_13. In each, the
        ' enabled state of the radios follows the rule's own checkbox flag, not the SPR flag.
        chk181_10_2_5.Checked = bln181_10_2_5_HANDE
        rb181_10_2_5_SPR.Enabled = bln181_10_2_5_HANDE
        rb181_10_2_5_OPL.Enabled = bln181_10_2_5_HANDE
        If bln181_10_2_5_SPR_HANDE Then
            rb181_10_2_5_SPR.Checked = True
            rb181_10_2_5_OPL.Checked = False
        Else
            rb181_10_2_5_SPR.Checked = False
            rb181_10_2_5_OPL.Checked = True
        End If


        chk181_10_4.Checked = bln181_10_4_HANDE
        rb181_10_4_SPR.Enabled = bln181_10_4_HANDE
        rb181_10_4_OPL.Enabled = bln181_10_4_HANDE
        If bln181_10_4_SPR_HANDE Then
            rb181_10_4_SPR.Checked = True
            rb181_10_4_OPL.Checked = False
        Else
            rb181_10_4_SPR.Checked = False
            rb181_10_4_OPL.Checked = True
        End If

        chk181_10_5.Checked = bln181_10_5_HANDE
        rb181_10_5_SPR.Enabled = bln181_10_5_HANDE
        rb181_10_5_OPL.Enabled = bln181_10_5_HANDE
        If bln181_10_5_SPR_HANDE Then
            rb181_10_5_SPR.Checked = True
            rb181_10_5_OPL.Checked = False
        Else
            rb181_10_5_SPR.Checked = False
            rb181_10_5_OPL.Checked = True
        End If
        '----------------------------------------------
        chk181_10_11.Checked = bln181_10_11_HANDE
        rb181_10_11_SPR.Enabled = bln181_10_11_HANDE
        rb181_10_11_OPL.Enabled = bln181_10_11_HANDE
        If bln181_10_11_SPR_HANDE Then
            rb181_10_11_SPR.Checked = True
            rb181_10_11_OPL.Checked = False
        Else
            rb181_10_11_SPR.Checked = False
            rb181_10_11_OPL.Checked = True
        End If

        chk181_10_13.Checked = bln181_10_13_HANDE
        rb181_10_13_SPR.Enabled = bln181_10_13_HANDE
        rb181_10_13_OPL.Enabled = bln181_10_13_HANDE
        If bln181_10_13_SPR_HANDE Then
            rb181_10_13_SPR.Checked = True
            rb181_10_13_OPL.Checked = False
        Else
            rb181_10_13_SPR.Checked = False
            rb181_10_13_OPL.Checked = True
        End If

        ' 12_1 is on/off only, while 14_2, the last rule of the group, returns to the
        ' checkbox-plus-radio-pair pattern.
        chk181_12_1.Checked = bln181_12_1_HANDE

        chk181_14_2.Checked = bln181_14_2_HANDE
        rb181_14_2_SPR.Enabled = bln181_14_2_HANDE
        rb181_14_2_OPL.Enabled = bln181_14_2_HANDE
        If bln181_14_2_SPR_HANDE Then
            rb181_14_2_SPR.Checked = True
            rb181_14_2_OPL.Checked = False
        Else
            rb181_14_2_SPR.Checked = False
            rb181_14_2_OPL.Checked = True
        End If


    End Sub 'PrepareForHandeMode_181I
    ''' <summary>
    ''' Entry point for hand mode. The 79, resolution and 181 parts run first. Then the 117, 258 and
    ''' 173 group boxes are disabled, and finally the 138 rules are filled from their _HANDE flags.
    ''' Changing this order does not alter the result, because each step writes different controls.
    ''' </summary>
    Private Sub PrepareForHandeMode()
        'Назначение: перевод программы в режим ручного добавления
        '---------------------------------------
        PrepareForHandeMode_UP()
        PrepareForHandeMode_Resol()
        PrepareForHandeMode_181I()
        '---------------------------------------
        gb117_1_3.Enabled = False
        gb117_2_4.Enabled = False
        gb117_3_14.Enabled = False
        gb117_3_15.Enabled = False
        gb117_4_10.Enabled = False

        gb258_2_4.Enabled = False
        gb258_2_7.Enabled = False
        gb258_2_17.Enabled = False

        grb173_19_1_1.Enabled = False
        grb173_19_1_2.Enabled = False
        grb173_19_1_3.Enabled = False
        ' The 138 rules with an SPR/OPL choice follow the same pattern as the 181 rules. The
        ' checkbox takes _HANDE, the radios are enabled by _HANDE, and _SPR_HANDE decides between
        ' SPR and OPL.
        chk138_2_3.Checked = bln138_2_3_HANDE
        rb138_2_3_SPR.Enabled = bln138_2_3_HANDE
        rb138_2_3_OPL.Enabled = bln138_2_3_HANDE
        If bln138_2_3_SPR_HANDE Then
            rb138_2_3_SPR.Checked = True
            rb138_2_3_OPL.Checked = False
        Else
            rb138_2_3_SPR.Checked = False
            rb138_2_3_OPL.Checked = True
        End If
        chk138_2_5.Checked = bln138_2_5_HANDE
        rb138_2_5_SPR.Enabled = bln138_2_5_HANDE
        rb138_2_5_OPL.Enabled = bln138_2_5_HANDE
        If bln138_2_5_SPR_HANDE Then
            rb138_2_5_SPR.Checked = True
            rb138_2_5_OPL.Checked = False
        Else
            rb138_2_5_SPR.Checked = False
            rb138_2_5_OPL.Checked = True
        End If
        chk138_2_6.Checked = bln138_2_6_HANDE
        rb138_2_6_SPR.Enabled = bln138_2_6_HANDE
        rb138_2_6_OPL.Enabled = bln138_2_6_HANDE
        If bln138_2_6_SPR_HANDE Then
            rb138_2_6_SPR.Checked = True
            rb138_2_6_OPL.Checked = False
        Else
            rb138_2_6_SPR.Checked = False
            rb138_2_6_OPL.Checked = True
        End If
        chk138_2_9.Checked = bln138_2_9_HANDE
        rb138_2_9_SPR.Enabled = bln138_2_9_HANDE
        rb138_2_9_OPL.Enabled = bln138_2_9_HANDE
        If bln138_2_9_SPR_HANDE Then
            rb138_2_9_SPR.Checked = True
            rb138_2_9_OPL.Checked = False
        Else
            rb138_2_9_SPR.Checked = False
            rb138_2_9_OPL.Checked = True
        End If


        ' The 3_8, 3_10, 3_11 and 3_15 rules and the 6_5_1 to 6_5_3 rules all repeat the
        ' radio-pair pattern.
        chk138_3_8.Checked = bln138_3_8_HANDE
        rb138_3_8_SPR.Enabled = bln138_3_8_HANDE
        rb138_3_8_OPL.Enabled = bln138_3_8_HANDE
        If bln138_3_8_SPR_HANDE Then
            rb138_3_8_SPR.Checked = True
            rb138_3_8_OPL.Checked = False
        Else
            rb138_3_8_SPR.Checked = False
            rb138_3_8_OPL.Checked = True
        End If
        chk138_3_10.Checked = bln138_3_10_HANDE
        rb138_3_10_SPR.Enabled = bln138_3_10_HANDE
        rb138_3_10_OPL.Enabled = bln138_3_10_HANDE
        If bln138_3_10_SPR_HANDE Then
            rb138_3_10_SPR.Checked = True
            rb138_3_10_OPL.Checked = False
        Else
            rb138_3_10_SPR.Checked = False
            rb138_3_10_OPL.Checked = True
        End If

        chk138_3_11.Checked = bln138_3_11_HANDE
        rb138_3_11_SPR.Enabled = bln138_3_11_HANDE
        rb138_3_11_OPL.Enabled = bln138_3_11_HANDE
        If bln138_3_11_SPR_HANDE Then
            rb138_3_11_SPR.Checked = True
            rb138_3_11_OPL.Checked = False
        Else
            rb138_3_11_SPR.Checked = False
            rb138_3_11_OPL.Checked = True
        End If
        chk138_3_15.Checked = bln138_3_15_HANDE
        rb138_3_15_SPR.Enabled = bln138_3_15_HANDE
        rb138_3_15_OPL.Enabled = bln138_3_15_HANDE
        If bln138_3_15_SPR_HANDE Then
            rb138_3_15_SPR.Checked = True
            rb138_3_15_OPL.Checked = False
        Else
            rb138_3_15_SPR.Checked = False
            rb138_3_15_OPL.Checked = True
        End If
        chk138_6_5_1.Checked = bln138_6_5_1_HANDE
        rb138_6_5_1_SPR.Enabled = bln138_6_5_1_HANDE
        rb138_6_5_1_OPL.Enabled = bln138_6_5_1_HANDE
        If bln138_6_5_1_SPR_HANDE Then
            rb138_6_5_1_SPR.Checked = True
            rb138_6_5_1_OPL.Checked = False
        Else
            rb138_6_5_1_SPR.Checked = False
            rb138_6_5_1_OPL.Checked = True
        End If
        chk138_6_5_2.Checked = bln138_6_5_2_HANDE
        rb138_6_5_2_SPR.Enabled = bln138_6_5_2_HANDE
        rb138_6_5_2_OPL.Enabled = bln138_6_5_2_HANDE
        If bln138_6_5_2_SPR_HANDE Then
            rb138_6_5_2_SPR.Checked = True
            rb138_6_5_2_OPL.Checked = False
        Else
            rb138_6_5_2_SPR.Checked = False
            rb138_6_5_2_OPL.Checked = True
        End If
        chk138_6_5_3.Checked = bln138_6_5_3_HANDE
        rb138_6_5_3_SPR.Enabled = bln138_6_5_3_HANDE
        rb138_6_5_3_OPL.Enabled = bln138_6_5_3_HANDE
        If bln138_6_5_3_SPR_HANDE Then
            rb138_6_5_3_SPR.Checked = True
            rb138_6_5_3_OPL.Checked = False
        Else
            rb138_6_5_3_SPR.Checked = False
            rb138_6_5_3_OPL.Checked = True
        End If


        ' For 6_5_4 through 9_8 there is no radio pair. Each If/Else sets the checkbox to True
        ' when the flag is True and to False otherwise, which has the same effect as assigning the
        ' flag directly.
        If bln138_6_5_4_HANDE Then
            chk138_6_5_4.Checked = True
        Else
            chk138_6_5_4.Checked = False
        End If


        If bln138_6_5_5_HANDE Then
            chk138_6_5_5.Checked = True
        Else
            chk138_6_5_5.Checked = False
        End If


        If bln138_6_5_6_HANDE Then
            chk138_6_5_6.Checked = True
        Else
            chk138_6_5_6.Checked = False
        End If


        If bln138_6_5_7_HANDE Then
            chk138_6_5_7.Checked = True
        Else
            chk138_6_5_7.Checked = False
        End If


        If bln138_6_12_1_HANDE Then
            chk138_6_12_1.Checked = True
        Else
            chk138_6_12_1.Checked = False
        End If


        If bln138_6_12_4_HANDE Then
            chk138_6_12_4.Checked = True
        Else
            chk138_6_12_4.Checked = False
        End If


        If bln138_8_4_HANDE Then
            chk138_8_4.Checked = True
        Else
            chk138_8_4.Checked = False
        End If


        If bln138_8_8_HANDE Then
            chk138_8_8.Checked = True
        Else
            chk138_8_8.Checked = False
        End If

        If bln138_9_1_2_HANDE Then
            chk138_9_1_2.Checked = True
        Else
            chk138_9_1_2.Checked = False
        End If

        If bln138_9_2_1_HANDE Then
            chk138_9_2_1.Checked = True
        Else
            chk138_9_2_1.Checked = False
        End If

        If bln138_9_2_2_HANDE Then
            chk138_9_2_2.Checked = True
        Else
            chk138_9_2_2.Checked = False
        End If


        If bln138_9_7_HANDE Then
            chk138_9_7.Checked = True
        Else
            chk138_9_7.Checked = False
        End If


        If bln138_9_8_HANDE Then
            chk138_9_8.Checked = True
        Else
            chk138_9_8.Checked = False
        End If


        ' The radio-pair pattern is used again for 11_10, 12_5 and 12_6. A rule that is off still
        ' has one of its radios checked, chosen by its _SPR_HANDE flag.
        chk138_11_10.Checked = bln138_11_10_HANDE
        rb138_11_10_SPR.Enabled = bln138_11_10_HANDE
        rb138_11_10_OPL.Enabled = bln138_11_10_HANDE
        If bln138_11_10_SPR_HANDE Then
            rb138_11_10_SPR.Checked = True
            rb138_11_10_OPL.Checked = False
        Else
            rb138_11_10_SPR.Checked = False
            rb138_11_10_OPL.Checked = True
        End If
        '-------------------------------
        chk138_12_5.Checked = bln138_12_5_HANDE
        rb138_12_5_SPR.Enabled = bln138_12_5_HANDE
        rb138_12_5_OPL.Enabled = bln138_12_5_HANDE
        If bln138_12_5_SPR_HANDE Then
            rb138_12_5_SPR.Checked = True
            rb138_12_5_OPL.Checked = False
        Else
            rb138_12_5_SPR.Checked = False
            rb138_12_5_OPL.Checked = True
        End If


        chk138_12_6.Checked = bln138_12_6_HANDE
        rb138_12_6_SPR.Enabled = bln138_12_6_HANDE
        rb138_12_6_OPL.Enabled = bln138_12_6_HANDE
        If bln138_12_6_SPR_HANDE Then
            rb138_12_6_SPR.Checked = True
            rb138_12_6_OPL.Checked = False
        Else
            rb138_12_6_SPR.Checked = False
            rb138_12_6_OPL.Checked = True
        End If


        ' 14_2 in the 138 group is on/off only, so its checkbox simply takes the flag's value.
        If bln138_14_2_HANDE Then
            chk138_14_2.Checked = True
        Else
            chk138_14_2.Checked = False
        End If


        ' 16_3 is the last 138 rule and uses the radio-pair pattern. After this the form shows the
        ' full hand-mode state for the 79, resolution, 181 and 138 rules.
        chk138_16_3.Checked = bln138_16_3_HANDE
        rb138_16_3_SPR.Enabled = bln138_16_3_HANDE
        rb138_16_3_OPL.Enabled = bln138_16_3_HANDE
        If bln138_16_3_SPR_HANDE Then
            rb138_16_3_SPR.Checked = True
            rb138_16_3_OPL.Checked = False
        Else
            rb138_16_3_SPR.Checked = False
            rb138_16_3_OPL.Checked = True
        End If


    End Sub

#End Region 'PrepareForHandeMode

#Region "PrepareForAutoMode"
    ''' <summary>
    ''' Auto-mode counterpart of PrepareForAutoMode_UP's hand-mode twin, PrepareForHandeMode_UP. It
    ''' fills the same two 79 checkboxes, but from the _AUTO flags, and it changes neither enabled
    ''' state nor any group box.
    ''' </summary>
    Private Sub PrepareForAutoMode_UP()
        chk79_1.Checked = bln79_1_AUTO
        chk79_2.Checked = bln79_2_AUTO

    End Sub 'PrepareForAutoMode_UP
    ''' <summary>
    ''' Auto-mode counterpart for the three resolution checkboxes. As in hand mode, each box simply
    ''' takes its flag's value, here from the _AUTO set, with no radio pairs involved.
    ''' </summary>
    Private Sub PrepareForAutoMode_Resol()
        chk2433_3_V.Checked = bln2433_3_V_AUTO
        chk2433_4_A.Checked = bln2433_4_A_AUTO
        chk1681_1_B.Checked = bln1681_1_B_AUTO

    End Sub 'PrepareForAutoMode_Resol


#End Region

End Class

' Saves the tuner form's settings for automatic violation detection. SaveForAutoMode first runs
' three sibling save routines and stops at the first one that returns False. It then walks a long,
' fixed sequence of check boxes and radio buttons. For each control it writes "1" or "0" under
' gAppName into the file named by gBCCASSETFileName through SetPrivateIni, and copies the same
' choice into a matching global _AUTO flag, so the in-memory settings follow what was just
' written. One extra key encodes the 117/1/3 side choice as a digit, two date options go through
' TUNER_DATA_SaveValue instead, and an error inside an armed block ends the save at METKA_ERR with
' a warning that names the file.
Imports BCCAS.GlobalVariables
Imports BCCAS.Common
Imports BCCAS.ArchiveObject
Imports BCCAS.ArchivesObject
Imports BCCAS.Connector
Imports BCCAS.INIFILES
Imports BCCAS.WORK_TIME

Partial Public Class Frm4498U_Tuner
    Inherits System.Windows.Forms.Form

#Region "Sub SaveForAutoMode() - Сохранение настроек параметров программы для режима автоматического анализа нарушений"
    ''' <summary>
    ''' Saves every auto-mode option in a fixed order and reports the outcome only through a message
    ''' box, since it returns nothing. Writes are not batched: each key reaches the file as soon as
    ''' its block runs. So if an error occurs part way through, the earlier keys and their global
    ''' flags are already updated and the later ones keep their previous values.
    ''' </summary>
    Private Sub SaveForAutoMode()
        ' The three preliminary saves are checked in order and short-circuit. If
        ' SaveForAutoMode_UP returns False, neither _RESOL nor _181I runs and nothing below is
        ' written. They run before the error handler is armed, so an exception escaping any of
        ' them is not turned into the METKA_ERR message by this method.
        If (Not SaveForAutoMode_UP()) Then
            Return
        End If
        ' Reached only when the first preliminary save succeeded; a False here keeps whatever
        ' SaveForAutoMode_UP already stored but skips everything after it.
        If (Not SaveForAutoMode_RESOL()) Then
            Return
        End If
        ' Last gate: only when _181I also returns True do the per-control writes below begin, and
        ' a False return exits without the success message.
        If (Not SaveForAutoMode_181I()) Then
            Return
        End If

        ' From here on, a run-time error inside any armed stretch jumps to METKA_ERR, skipping the
        ' remaining writes and the success dialog.
        On Error GoTo METKA_ERR

        'ТКП
        '138/2/3
        If (chk138_2_3.Checked) Then
            ' Each block follows the same order: the key is written first and the global flag is
            ' set only afterwards. If SetPrivateIni raises, control leaves before the flag
            ' assignment, so a failed write never leaves the flag showing the new value.
            SetPrivateIni(gAppName, "I_138_2_3", "1", gBCCASSETFileName)
            bln138_2_3_AUTO = True
        Else
            ' The unchecked branch writes an explicit "0" rather than skipping the key, so a
            ' previously saved "1" does not survive in the file.
            SetPrivateIni(gAppName, "I_138_2_3", "0", gBCCASSETFileName)
            bln138_2_3_AUTO = False
        End If
        ' Disarming and at once re-arming the handler between blocks does not change behaviour: no
        ' statement runs between the two lines, so every write stays covered.
        On Error GoTo 0

        On Error GoTo METKA_ERR

        ' The SPR and OPL radio buttons are stored as two separate 0/1 keys rather than one choice
        ' value, and both are written whatever the state of chk138_2_3. For example, with the
        ' check box cleared, rb138_2_3_OPL checked and rb138_2_3_SPR not, the file gets
        ' I_138_2_3=0, I_138_2_3_SPR=0 and I_138_2_3_OPL=1.
        If (rb138_2_3_SPR.Checked) Then
            SetPrivateIni(gAppName, "I_138_2_3_SPR", "1", gBCCASSETFileName)
            bln138_2_3_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_2_3_SPR", "0", gBCCASSETFileName)
            bln138_2_3_SPR_AUTO = False
        End If
        On Error GoTo 0

        On Error GoTo METKA_ERR

        ' Nothing in this method forces exactly one of the _SPR and _OPL keys to be "1"; each
        ' simply copies its own control's Checked state.
        If (rb138_2_3_OPL.Checked) Then
            SetPrivateIni(gAppName, "I_138_2_3_OPL", "1", gBCCASSETFileName)
            bln138_2_3_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_2_3_OPL", "0", gBCCASSETFileName)
            bln138_2_3_OPL_AUTO = False
        End If
        On Error GoTo 0

        '117/1/3
        On Error GoTo METKA_ERR

        ' 117/1/3 uses the same trio of enable, SPR and OPL keys, followed by an extra direction
        ' key that depends on its OPL option.
        If (chk117_1_3.Checked) Then
            SetPrivateIni(gAppName, "I_117_1_3", "1", gBCCASSETFileName)
            bln117_1_3_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_117_1_3", "0", gBCCASSETFileName)
            bln117_1_3_AUTO = False
        End If
        On Error GoTo 0

        On Error GoTo METKA_ERR

        If (rb117_1_3_SPR.Checked) Then
            SetPrivateIni(gAppName, "I_117_1_3_SPR", "1", gBCCASSETFileName)
            bln117_1_3_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_117_1_3_SPR", "0", gBCCASSETFileName)
            bln117_1_3_SPR_AUTO = False
        End If
        On Error GoTo 0

        On Error GoTo METKA_ERR
        ' The direction block below does not test bln117_1_3_OPL_AUTO; it reads
        ' rb117_1_3_OPL.Checked again, so the key, the flag and the gate all come from the same
        ' control state.
        If (rb117_1_3_OPL.Checked) Then
            SetPrivateIni(gAppName, "I_117_1_3_OPL", "1", gBCCASSETFileName)
            bln117_1_3_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_117_1_3_OPL", "0", gBCCASSETFileName)
            bln117_1_3_OPL_AUTO = False
        End If
        On Error GoTo 0

        On Error GoTo METKA_ERR


        ' The direction key is written only while rb117_1_3_OPL is checked. Otherwise both
        ' I_117_1_3_DIRECTION and str117_1_3_DIRECTION_AUTO keep whatever value they already had,
        ' so a direction saved earlier stays stored while OPL is off.
        If (rb117_1_3_OPL.Checked) Then
            ' The four conditions cover every combination of the two side check boxes and exclude
            ' each other, so exactly one of them writes. Both checked gives "0", only chk117_1_3_1
            ' gives "1", only chk117_1_3_2 gives "2", and neither gives "3". Non-short-circuit And
            ' does no harm here because both operands are plain Boolean reads.
            If (chk117_1_3_1.Checked And chk117_1_3_2.Checked) Then
                SetPrivateIni(gAppName, "I_117_1_3_DIRECTION", "0", gBCCASSETFileName)   'по обеим сторонам	
                str117_1_3_DIRECTION_AUTO = "0"
            End If

            ' Having no side selected is saved as "3" rather than skipped, so while OPL is on the
            ' stored digit always matches the current pair of boxes.
            If (Not chk117_1_3_1.Checked And Not chk117_1_3_2.Checked) Then
                SetPrivateIni(gAppName, "I_117_1_3_DIRECTION", "3", gBCCASSETFileName)   'не выбрана ни одна
                str117_1_3_DIRECTION_AUTO = "3"
            End If

            ' Example: left box ticked and right box clear makes only this condition true, storing
            ' "1" in the file and the same text in str117_1_3_DIRECTION_AUTO.
            If (chk117_1_3_1.Checked And Not chk117_1_3_2.Checked) Then
                SetPrivateIni(gAppName, "I_117_1_3_DIRECTION", "1", gBCCASSETFileName)   'СЛЕВА
                str117_1_3_DIRECTION_AUTO = "1"
            End If

            ' The global receives the same digit text as the file, including "3" for no side, so
            ' readers of str117_1_3_DIRECTION_AUTO compare against these strings.
            If (Not chk117_1_3_1.Checked And chk117_1_3_2.Checked) Then
                SetPrivateIni(gAppName, "I_117_1_3_DIRECTION", "2", gBCCASSETFileName)   'СПРАВА
                str117_1_3_DIRECTION_AUTO = "2"
            End If


        End If

        ' The direction stretch had its own armed handler, so a failure in any of its four writes
        ' aborts the save just as in the other blocks.
        On Error GoTo 0

        '117/2/4
        On Error GoTo METKA_ERR

        ' 117/2/4 repeats the enable, SPR and OPL trio but has no direction key.
        If (chk117_2_4.Checked) Then
            SetPrivateIni(gAppName, "I_117_2_4", "1", gBCCASSETFileName)
            bln117_2_4_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_117_2_4", "0", gBCCASSETFileName)
            bln117_2_4_AUTO = False
        End If
        On Error GoTo 0

        On Error GoTo METKA_ERR
        If (rb117_2_4_SPR.Checked) Then
            SetPrivateIni(gAppName, "I_117_2_4_SPR", "1", gBCCASSETFileName)
            bln117_2_4_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_117_2_4_SPR", "0", gBCCASSETFileName)
            bln117_2_4_SPR_AUTO = False
        End If
        On Error GoTo 0

        On Error GoTo METKA_ERR

        If (rb117_2_4_OPL.Checked) Then
            SetPrivateIni(gAppName, "I_117_2_4_OPL", "1", gBCCASSETFileName)
            bln117_2_4_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_117_2_4_OPL", "0", gBCCASSETFileName)
            bln117_2_4_OPL_AUTO = False
        End If
        On Error GoTo 0

        '117/3/14
        On Error GoTo METKA_ERR
        ' 117/3/14 and 117/3/15 are lone check boxes with no SPR/OPL partners, so each produces
        ' one key and one flag.
        If (chk117_3_14.Checked) Then
            SetPrivateIni(gAppName, "I_117_3_14", "1", gBCCASSETFileName)
            bln117_3_14_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_117_3_14", "0", gBCCASSETFileName)
            bln117_3_14_AUTO = False
        End If
        On Error GoTo 0

        On Error GoTo METKA_ERR
        If (chk117_3_15.Checked) Then
            SetPrivateIni(gAppName, "I_117_3_15", "1", gBCCASSETFileName)
            bln117_3_15_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_117_3_15", "0", gBCCASSETFileName)
            bln117_3_15_AUTO = False
        End If
        On Error GoTo 0

        '117/4/10
        On Error GoTo METKA_ERR
        ' 117/4/10 is likewise a single key with a single flag.
        If (chk117_4_10.Checked) Then
            SetPrivateIni(gAppName, "I_117_4_10", "1", gBCCASSETFileName)
            bln117_4_10_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_117_4_10", "0", gBCCASSETFileName)
            bln117_4_10_AUTO = False
        End If
        On Error GoTo 0


        '258/2/4
        On Error GoTo METKA_ERR
        ' The 258 items are stored under keys with a P_ prefix rather than I_; the prefix is part
        ' of the key text passed to SetPrivateIni, so anything reading them back must use it too.
        If (chk258_2_4.Checked) Then
            SetPrivateIni(gAppName, "P_258_2_4", "1", gBCCASSETFileName)
            bln258_2_4_AUTO = True
        Else
            SetPrivateIni(gAppName, "P_258_2_4", "0", gBCCASSETFileName)
            bln258_2_4_AUTO = False
        End If
        On Error GoTo 0

        '258/2/7
        On Error GoTo METKA_ERR
        ' Within the 258 group, only 258/2/7 has SPR and OPL variants; 258/2/4 and 258/2/17 are
        ' single flags.
        If (chk258_2_7.Checked) Then
            SetPrivateIni(gAppName, "P_258_2_7", "1", gBCCASSETFileName)
            bln258_2_7_AUTO = True
        Else
            SetPrivateIni(gAppName, "P_258_2_7", "0", gBCCASSETFileName)
            bln258_2_7_AUTO = False
        End If
        On Error GoTo 0

        On Error GoTo METKA_ERR
        If (rb258_2_7_SPR.Checked) Then
            SetPrivateIni(gAppName, "P_258_2_7_SPR", "1", gBCCASSETFileName)
            bln258_2_7_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "P_258_2_7_SPR", "0", gBCCASSETFileName)
            bln258_2_7_SPR_AUTO = False
        End If
        On Error GoTo 0

        On Error GoTo METKA_ERR
        If (rb258_2_7_OPL.Checked) Then
            SetPrivateIni(gAppName, "P_258_2_7_OPL", "1", gBCCASSETFileName)
            bln258_2_7_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "P_258_2_7_OPL", "0", gBCCASSETFileName)
            bln258_2_7_OPL_AUTO = False
        End If
        On Error GoTo 0

        On Error GoTo METKA_ERR
        ' 258/2/17 is the last item under the ТКП heading.
        If (chk258_2_17.Checked) Then
            SetPrivateIni(gAppName, "P_258_2_17", "1", gBCCASSETFileName)
            bln258_2_17_AUTO = True
        Else
            SetPrivateIni(gAppName, "P_258_2_17", "0", gBCCASSETFileName)
            bln258_2_17_AUTO = False
        End If
        On Error GoTo 0

        'ПП
        On Error GoTo METKA_ERR
        ' The ПП heading starts with the 173/19/1 items: three independent check boxes, each
        ' mapped to its own I_ key and flag.
        If (chk173_19_1_1.Checked) Then
            SetPrivateIni(gAppName, "I_173_19_1_1", "1", gBCCASSETFileName)
            bln173_19_1_1_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_173_19_1_1", "0", gBCCASSETFileName)
            bln173_19_1_1_AUTO = False
        End If
        On Error GoTo 0

        On Error GoTo METKA_ERR
        If (chk173_19_1_2.Checked) Then
            SetPrivateIni(gAppName, "I_173_19_1_2", "1", gBCCASSETFileName)
            bln173_19_1_2_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_173_19_1_2", "0", gBCCASSETFileName)
            bln173_19_1_2_AUTO = False
        End If
        On Error GoTo 0

        On Error GoTo METKA_ERR
        If (chk173_19_1_3.Checked) Then
            SetPrivateIni(gAppName, "I_173_19_1_3", "1", gBCCASSETFileName)
            bln173_19_1_3_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_173_19_1_3", "0", gBCCASSETFileName)
            bln173_19_1_3_AUTO = False
        End If
        On Error GoTo 0

        On Error GoTo METKA_ERR
        If (chk138_2_3.Checked) Then
            SetPrivateIni(gAppName, "I_138_2_3", "1", gBCCASSETFileName)
            bln138_2_3_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_2_3", "0", gBCCASSETFileName)
            bln138_2_3_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_2_3_SPR.Checked) Then
            SetPrivateIni(gAppName, "I_138_2_3_SPR", "1", gBCCASSETFileName)
            bln138_2_3_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_2_3_SPR", "0", gBCCASSETFileName)
            bln138_2_3_SPR_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_2_3_OPL.Checked) Then
            SetPrivateIni(gAppName, "I_138_2_3_OPL", "1", gBCCASSETFileName)
            bln138_2_3_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_2_3_OPL", "0", gBCCASSETFileName)
            bln138_2_3_OPL_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        ' From here the 138 items mix trios (enable plus SPR and OPL, for example 138/2/5, 138/2/6
        ' and 138/2/9) with single-flag items. The key and flag names follow the control names
        ' exactly, so a new item needs all three names kept in step.
        If (chk138_2_5.Checked) Then
            SetPrivateIni(gAppName, "I_138_2_5", "1", gBCCASSETFileName)
            bln138_2_5_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_2_5", "0", gBCCASSETFileName)
            bln138_2_5_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_2_5_SPR.Checked) Then
            SetPrivateIni(gAppName, "I_138_2_5_SPR", "1", gBCCASSETFileName)
            bln138_2_5_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_2_5_SPR", "0", gBCCASSETFileName)
            bln138_2_5_SPR_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_2_5_OPL.Checked) Then
            SetPrivateIni(gAppName, "I_138_2_5_OPL", "1", gBCCASSETFileName)
            bln138_2_5_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_2_5_OPL", "0", gBCCASSETFileName)
            bln138_2_5_OPL_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (chk138_2_6.Checked) Then
            SetPrivateIni(gAppName, "I_138_2_6", "1", gBCCASSETFileName)
            bln138_2_6_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_2_6", "0", gBCCASSETFileName)
            bln138_2_6_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_2_6_SPR.Checked) Then
            SetPrivateIni(gAppName, "I_138_2_6_SPR", "1", gBCCASSETFileName)
            bln138_2_6_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_2_6_SPR", "0", gBCCASSETFileName)
            bln138_2_6_SPR_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_2_6_OPL.Checked) Then
            SetPrivateIni(gAppName, "I_138_2_6_OPL", "1", gBCCASSETFileName)
            bln138_2_6_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_2_6_OPL", "0", gBCCASSETFileName)
            bln138_2_6_OPL_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (chk138_2_9.Checked) Then
            SetPrivateIni(gAppName, "I_138_2_9", "1", gBCCASSETFileName)
            bln138_2_9_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_2_9", "0", gBCCASSETFileName)
            bln138_2_9_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_2_9_SPR.Checked) Then
            SetPrivateIni(gAppName, "I_138_2_9_SPR", "1", gBCCASSETFileName)
            bln138_2_9_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_2_9_SPR", "0", gBCCASSETFileName)
            bln138_2_9_SPR_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_2_9_OPL.Checked) Then
            SetPrivateIni(gAppName, "I_138_2_9_OPL", "1", gBCCASSETFileName)
            bln138_2_9_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_2_9_OPL", "0", gBCCASSETFileName)
            bln138_2_9_OPL_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        ' The 138/3 items (3/8, 3/10, 3/11, 3/15) are all trios, so each adds three keys and three
        ' flags.
        If (chk138_3_8.Checked) Then
            SetPrivateIni(gAppName, "I_138_3_8", "1", gBCCASSETFileName)
            bln138_3_8_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_3_8", "0", gBCCASSETFileName)
            bln138_3_8_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_3_8_SPR.Checked) Then
            SetPrivateIni(gAppName, "I_138_3_8_SPR", "1", gBCCASSETFileName)
            bln138_3_8_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_3_8_SPR", "0", gBCCASSETFileName)
            bln138_3_8_SPR_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_3_8_OPL.Checked) Then
            SetPrivateIni(gAppName, "I_138_3_8_OPL", "1", gBCCASSETFileName)
            bln138_3_8_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_3_8_OPL", "0", gBCCASSETFileName)
            bln138_3_8_OPL_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (chk138_3_10.Checked) Then
            SetPrivateIni(gAppName, "I_138_3_10", "1", gBCCASSETFileName)
            bln138_3_10_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_3_10", "0", gBCCASSETFileName)
            bln138_3_10_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_3_10_SPR.Checked) Then
            SetPrivateIni(gAppName, "I_138_3_10_SPR", "1", gBCCASSETFileName)
            bln138_3_10_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_3_10_SPR", "0", gBCCASSETFileName)
            bln138_3_10_SPR_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_3_10_OPL.Checked) Then
            SetPrivateIni(gAppName, "I_138_3_10_OPL", "1", gBCCASSETFileName)
            bln138_3_10_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_3_10_OPL", "0", gBCCASSETFileName)
            bln138_3_10_OPL_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (chk138_3_11.Checked) Then
            SetPrivateIni(gAppName, "I_138_3_11", "1", gBCCASSETFileName)
            bln138_3_11_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_3_11", "0", gBCCASSETFileName)
            bln138_3_11_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_3_11_SPR.Checked) Then
            SetPrivateIni(gAppName, "I_138_3_11_SPR", "1", gBCCASSETFileName)
            bln138_3_11_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_3_11_SPR", "0", gBCCASSETFileName)
            bln138_3_11_SPR_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_3_11_OPL.Checked) Then
            SetPrivateIni(gAppName, "I_138_3_11_OPL", "1", gBCCASSETFileName)
            bln138_3_11_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_3_11_OPL", "0", gBCCASSETFileName)
            bln138_3_11_OPL_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (chk138_3_15.Checked) Then
            SetPrivateIni(gAppName, "I_138_3_15", "1", gBCCASSETFileName)
            bln138_3_15_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_3_15", "0", gBCCASSETFileName)
            bln138_3_15_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_3_15_SPR.Checked) Then
            SetPrivateIni(gAppName, "I_138_3_15_SPR", "1", gBCCASSETFileName)
            bln138_3_15_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_3_15_SPR", "0", gBCCASSETFileName)
            bln138_3_15_SPR_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_3_15_OPL.Checked) Then
            SetPrivateIni(gAppName, "I_138_3_15_OPL", "1", gBCCASSETFileName)
            bln138_3_15_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_3_15_OPL", "0", gBCCASSETFileName)
            bln138_3_15_OPL_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        ' 138/6/5 splits into sub-items: _1, _2 and _3 each have SPR/OPL variants, while _4 to _7
        ' further down are single check boxes.
        If (chk138_6_5_1.Checked) Then
            SetPrivateIni(gAppName, "I_138_6_5_1", "1", gBCCASSETFileName)
            bln138_6_5_1_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_6_5_1", "0", gBCCASSETFileName)
            bln138_6_5_1_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_6_5_1_SPR.Checked) Then
            SetPrivateIni(gAppName, "I_138_6_5_1_SPR", "1", gBCCASSETFileName)
            bln138_6_5_1_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_6_5_1_SPR", "0", gBCCASSETFileName)
            bln138_6_5_1_SPR_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_6_5_1_OPL.Checked) Then
            SetPrivateIni(gAppName, "I_138_6_5_1_OPL", "1", gBCCASSETFileName)
            bln138_6_5_1_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_6_5_1_OPL", "0", gBCCASSETFileName)
            bln138_6_5_1_OPL_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (chk138_6_5_2.Checked) Then
            SetPrivateIni(gAppName, "I_138_6_5_2", "1", gBCCASSETFileName)
            bln138_6_5_2_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_6_5_2", "0", gBCCASSETFileName)
            bln138_6_5_2_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_6_5_2_SPR.Checked) Then
            SetPrivateIni(gAppName, "I_138_6_5_2_SPR", "1", gBCCASSETFileName)
            bln138_6_5_2_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_6_5_2_SPR", "0", gBCCASSETFileName)
            bln138_6_5_2_SPR_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_6_5_2_OPL.Checked) Then
            SetPrivateIni(gAppName, "I_138_6_5_2_OPL", "1", gBCCASSETFileName)
            bln138_6_5_2_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_6_5_2_OPL", "0", gBCCASSETFileName)
            bln138_6_5_2_OPL_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (chk138_6_5_3.Checked) Then
            SetPrivateIni(gAppName, "I_138_6_5_3", "1", gBCCASSETFileName)
            bln138_6_5_3_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_6_5_3", "0", gBCCASSETFileName)
            bln138_6_5_3_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_6_5_3_SPR.Checked) Then
            SetPrivateIni(gAppName, "I_138_6_5_3_SPR", "1", gBCCASSETFileName)
            bln138_6_5_3_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_6_5_3_SPR", "0", gBCCASSETFileName)
            bln138_6_5_3_SPR_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_6_5_3_OPL.Checked) Then
            SetPrivateIni(gAppName, "I_138_6_5_3_OPL", "1", gBCCASSETFileName)
            bln138_6_5_3_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_6_5_3_OPL", "0", gBCCASSETFileName)
            bln138_6_5_3_OPL_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        ' From 138/6/5/4 through 138/6/5/7 only the enable key is written, since these items have
        ' no radio-button pair.
        If (chk138_6_5_4.Checked) Then
            SetPrivateIni(gAppName, "I_138_6_5_4", "1", gBCCASSETFileName)
            bln138_6_5_4_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_6_5_4", "0", gBCCASSETFileName)
            bln138_6_5_4_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (chk138_6_5_5.Checked) Then
            SetPrivateIni(gAppName, "I_138_6_5_5", "1", gBCCASSETFileName)
            bln138_6_5_5_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_6_5_5", "0", gBCCASSETFileName)
            bln138_6_5_5_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (chk138_6_5_6.Checked) Then
            SetPrivateIni(gAppName, "I_138_6_5_6", "1", gBCCASSETFileName)
            bln138_6_5_6_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_6_5_6", "0", gBCCASSETFileName)
            bln138_6_5_6_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (chk138_6_5_7.Checked) Then
            SetPrivateIni(gAppName, "I_138_6_5_7", "1", gBCCASSETFileName)
            bln138_6_5_7_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_6_5_7", "0", gBCCASSETFileName)
            bln138_6_5_7_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        ' 138/6/12/1 and 138/6/12/4 are separate single keys; this method writes no key for the
        ' numbers between them.
        If (chk138_6_12_1.Checked) Then
            SetPrivateIni(gAppName, "I_138_6_12_1", "1", gBCCASSETFileName)
            bln138_6_12_1_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_6_12_1", "0", gBCCASSETFileName)
            bln138_6_12_1_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (chk138_6_12_4.Checked) Then
            SetPrivateIni(gAppName, "I_138_6_12_4", "1", gBCCASSETFileName)
            bln138_6_12_4_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_6_12_4", "0", gBCCASSETFileName)
            bln138_6_12_4_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        ' 138/8/4 and 138/8/8 are single flags.
        If (chk138_8_4.Checked) Then
            SetPrivateIni(gAppName, "I_138_8_4", "1", gBCCASSETFileName)
            bln138_8_4_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_8_4", "0", gBCCASSETFileName)
            bln138_8_4_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (chk138_8_8.Checked) Then
            SetPrivateIni(gAppName, "I_138_8_8", "1", gBCCASSETFileName)
            bln138_8_8_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_8_8", "0", gBCCASSETFileName)
            bln138_8_8_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        ' The 138/9 items (9/1/2, 9/2/1, 9/2/2, 9/7, 9/8) are all single flags with no SPR/OPL
        ' keys.
        If (chk138_9_1_2.Checked) Then
            SetPrivateIni(gAppName, "I_138_9_1_2", "1", gBCCASSETFileName)
            bln138_9_1_2_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_9_1_2", "0", gBCCASSETFileName)
            bln138_9_1_2_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (chk138_9_2_1.Checked) Then
            SetPrivateIni(gAppName, "I_138_9_2_1", "1", gBCCASSETFileName)
            bln138_9_2_1_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_9_2_1", "0", gBCCASSETFileName)
            bln138_9_2_1_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (chk138_9_2_2.Checked) Then
            SetPrivateIni(gAppName, "I_138_9_2_2", "1", gBCCASSETFileName)
            bln138_9_2_2_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_9_2_2", "0", gBCCASSETFileName)
            bln138_9_2_2_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (chk138_9_7.Checked) Then
            SetPrivateIni(gAppName, "I_138_9_7", "1", gBCCASSETFileName)
            bln138_9_7_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_9_7", "0", gBCCASSETFileName)
            bln138_9_7_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (chk138_9_8.Checked) Then
            SetPrivateIni(gAppName, "I_138_9_8", "1", gBCCASSETFileName)
            bln138_9_8_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_9_8", "0", gBCCASSETFileName)
            bln138_9_8_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        ' 138/11/10 returns to the trio form with SPR and OPL keys.
        If (chk138_11_10.Checked) Then
            SetPrivateIni(gAppName, "I_138_11_10", "1", gBCCASSETFileName)
            bln138_11_10_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_11_10", "0", gBCCASSETFileName)
            bln138_11_10_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_11_10_SPR.Checked) Then
            SetPrivateIni(gAppName, "I_138_11_10_SPR", "1", gBCCASSETFileName)
            bln138_11_10_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_11_10_SPR", "0", gBCCASSETFileName)
            bln138_11_10_SPR_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_11_10_OPL.Checked) Then
            SetPrivateIni(gAppName, "I_138_11_10_OPL", "1", gBCCASSETFileName)
            bln138_11_10_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_11_10_OPL", "0", gBCCASSETFileName)
            bln138_11_10_OPL_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        ' 138/12/5 and 138/12/6 are both trios, written enable first and then SPR and OPL.
        If (chk138_12_5.Checked) Then
            SetPrivateIni(gAppName, "I_138_12_5", "1", gBCCASSETFileName)
            bln138_12_5_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_12_5", "0", gBCCASSETFileName)
            bln138_12_5_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_12_5_SPR.Checked) Then
            SetPrivateIni(gAppName, "I_138_12_5_SPR", "1", gBCCASSETFileName)
            bln138_12_5_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_12_5_SPR", "0", gBCCASSETFileName)
            bln138_12_5_SPR_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_12_5_OPL.Checked) Then
            SetPrivateIni(gAppName, "I_138_12_5_OPL", "1", gBCCASSETFileName)
            bln138_12_5_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_12_5_OPL", "0", gBCCASSETFileName)
            bln138_12_5_OPL_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (chk138_12_6.Checked) Then
            SetPrivateIni(gAppName, "I_138_12_6", "1", gBCCASSETFileName)
            bln138_12_6_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_12_6", "0", gBCCASSETFileName)
            bln138_12_6_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_12_6_SPR.Checked) Then
            SetPrivateIni(gAppName, "I_138_12_6_SPR", "1", gBCCASSETFileName)
            bln138_12_6_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_12_6_SPR", "0", gBCCASSETFileName)
            bln138_12_6_SPR_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_12_6_OPL.Checked) Then
            SetPrivateIni(gAppName, "I_138_12_6_OPL", "1", gBCCASSETFileName)
            bln138_12_6_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_12_6_OPL", "0", gBCCASSETFileName)
            bln138_12_6_OPL_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        ' 138/14/2 is a single flag.
        If (chk138_14_2.Checked) Then
            SetPrivateIni(gAppName, "I_138_14_2", "1", gBCCASSETFileName)
            bln138_14_2_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_14_2", "0", gBCCASSETFileName)
            bln138_14_2_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        ' 138/16/3 is the last trio and the last group written through SetPrivateIni.
        If (chk138_16_3.Checked) Then
            SetPrivateIni(gAppName, "I_138_16_3", "1", gBCCASSETFileName)
            bln138_16_3_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_16_3", "0", gBCCASSETFileName)
            bln138_16_3_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_16_3_SPR.Checked) Then
            SetPrivateIni(gAppName, "I_138_16_3_SPR", "1", gBCCASSETFileName)
            bln138_16_3_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_16_3_SPR", "0", gBCCASSETFileName)
            bln138_16_3_SPR_AUTO = False
        End If
        On Error GoTo 0
        On Error GoTo METKA_ERR
        If (rb138_16_3_OPL.Checked) Then
            SetPrivateIni(gAppName, "I_138_16_3_OPL", "1", gBCCASSETFileName)
            bln138_16_3_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_138_16_3_OPL", "0", gBCCASSETFileName)
            bln138_16_3_OPL_AUTO = False
        End If
        ' The handler is turned off here and not turned back on. Errors from TUNER_DATA_SaveValue
        ' below therefore do not reach METKA_ERR; they pass up to the caller instead of showing
        ' the file-error message.
        On Error GoTo 0
        ' VAL is reused for both date options, but each branch assigns it before every call, so
        ' the first option's value never carries over into the second.
        Dim VAL As String = ""
        If chkDATE_CHECK_MOVE_TO_NEAR_WORK_DAY.Checked = True Then
            VAL = "1"
        Else
            VAL = "0"
        End If

        ' The date-shift options go through TUNER_DATA_SaveValue rather than SetPrivateIni, and
        ' this method updates no global _AUTO flag for them.
        TUNER_DATA_SaveValue("DATE_CHECK_MOVE_TO_NEAR_WORK_DAY", VAL)

        ' Example: with the first box ticked and this one cleared,
        ' DATE_CHECK_MOVE_TO_NEAR_WORK_DAY receives "1" and DATE_VIOLATION_MOVE_TO_NEAR_WORK_DAY
        ' receives "0".
        If chkDATE_VIOLATION_MOVE_TO_NEAR_WORK_DAY.Checked = True Then
            VAL = "1"
        Else
            VAL = "0"
        End If

        TUNER_DATA_SaveValue("DATE_VIOLATION_MOVE_TO_NEAR_WORK_DAY", VAL)

        ' Reached only when every step above ran without jumping to METKA_ERR. The explicit Return
        ' keeps execution from falling through into the error label.
        MsgBox("Cохранение настройки, для режима автоматического выявления нарушений, выполнено.", MsgBoxStyle.Information, Me.Text)
        Return

' Entered only by a jump from an armed block. Err still holds the failing call's description,
' which is shown together with the target file name.
METKA_ERR:
        Beep()
        MsgBox("Ошибка записи информации в файл " & vbNewLine & gBCCASSETFileName & vbNewLine & Err.Description, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        ' Clearing the handler before End Sub leaves none active. The method then ends normally,
        ' so the caller gets no exception and only the dialog signals the failure.
        On Error GoTo 0
    End Sub

#End Region

End Class

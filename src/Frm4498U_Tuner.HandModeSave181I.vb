' Saves the manual-mode settings of the 1.8.1 page of the tuner form. Each checkbox and radio
' button listed here becomes the string "1" or "0", which SetPrivateIni writes under the gAppName
' section of the file named by gBCCASSETFileName; the same state is then copied into a matching
' Boolean field of the form. The writes run in a fixed order, grouped by the numbered items in the
' Russian comments, and for each item the file is written before its field is set. One error label
' covers every write: the first failing call stops the run, shows a message and makes the function
' return False. The function returns True only when every key has been written.
Imports BCCAS.Framework

Partial Public Class Frm4498U_Tuner
    Inherits Form

#Region "Сохранение настроек"

    ' Запись настроек 1.8.1
    Private Function SaveForHandeMode_181I() As Boolean

        'Общее параметры
        'Рекламный план
        '1.8.1.2.1
        On Error GoTo ErrorOpenINIFile
        ' Every block below follows this pattern. The control's Checked state picks the string,
        ' the key is I_ plus the control's suffix plus _HANDE, and the Boolean field receives the
        ' same state. For example, chk181_2_1 checked writes "1" to I_181_2_1_HANDE and sets
        ' bln181_2_1_HANDE to True; unchecked writes "0" and sets False.
        If chk181_2_1.Checked = True Then
            ' The key is written before the field is assigned. If this call raises, control jumps
            ' to ErrorOpenINIFile and bln181_2_1_HANDE keeps its previous value, so the file and
            ' the field still match for this item.
            SetPrivateIni(gAppName, "I_181_2_1_HANDE", "1", gBCCASSETFileName)
            bln181_2_1_HANDE = True
        Else
            ' The unchecked branch also writes its key explicitly. A stored "1" from an earlier
            ' save is therefore overwritten with "0", not left in place.
            SetPrivateIni(gAppName, "I_181_2_1_HANDE", "0", gBCCASSETFileName)
            bln181_2_1_HANDE = False
        End If
        ' Switching the handler off and straight back on leaves the same label armed, so every
        ' write here is covered by ErrorOpenINIFile. A new block added after an On Error GoTo 0
        ' needs its own On Error GoTo ErrorOpenINIFile first. Without it, an error there reaches
        ' the caller as an exception instead of a False result.
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        ' The SPR and OPL radio buttons of an item are stored as two separate keys, each with its
        ' own "1" or "0". Nothing here checks that exactly one of the pair is "1", so whatever
        ' combination the form shows is what gets saved.
        If rb181_2_1_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_1_SPR_HANDE", "1", gBCCASSETFileName)
            bln181_2_1_SPR_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_2_1_SPR_HANDE", "0", gBCCASSETFileName)
            bln181_2_1_SPR_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        ' The variant tag sits between the item number and _HANDE. For item 1.8.1.2.1 this gives
        ' I_181_2_1_OPL_HANDE, mirrored into bln181_2_1_OPL_HANDE.
        If rb181_2_1_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_1_OPL_HANDE", "1", gBCCASSETFileName)
            bln181_2_1_OPL_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_2_1_OPL_HANDE", "0", gBCCASSETFileName)
            bln181_2_1_OPL_HANDE = False
        End If
        On Error GoTo 0
        '1.8.1.2.20
        On Error GoTo ErrorOpenINIFile
        ' Item 1.8.1.2.20 repeats the triple used for 1.8.1.2.1: checkbox key, then SPR key, then
        ' OPL key. The key numbers are the item number without its leading 1.8. and with dots
        ' turned into underscores, e.g. 1.8.1.2.20 becomes 181_2_20.
        If chk181_2_20.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_20_HANDE", "1", gBCCASSETFileName)
            bln181_2_20_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_2_20_HANDE", "0", gBCCASSETFileName)
            bln181_2_20_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        ' Same SPR rule as for 1.8.1.2.1, here writing I_181_2_20_SPR_HANDE and
        ' bln181_2_20_SPR_HANDE.
        If rb181_2_20_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_20_SPR_HANDE", "1", gBCCASSETFileName)
            bln181_2_20_SPR_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_2_20_SPR_HANDE", "0", gBCCASSETFileName)
            bln181_2_20_SPR_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        If rb181_2_20_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_20_OPL_HANDE", "1", gBCCASSETFileName)
            bln181_2_20_OPL_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_2_20_OPL_HANDE", "0", gBCCASSETFileName)
            bln181_2_20_OPL_HANDE = False
        End If
        On Error GoTo 0
        '1.8.1.2.22 
        On Error GoTo ErrorOpenINIFile
        ' Item 1.8.1.2.22 stores the full triple, like the two items before it.
        If chk181_2_22.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_22_HANDE", "1", gBCCASSETFileName)
            bln181_2_22_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_2_22_HANDE", "0", gBCCASSETFileName)
            bln181_2_22_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        If rb181_2_22_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_22_SPR_HANDE", "1", gBCCASSETFileName)
            bln181_2_22_SPR_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_2_22_SPR_HANDE", "0", gBCCASSETFileName)
            bln181_2_22_SPR_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        ' If this OPL write fails, the checkbox and SPR keys for 1.8.1.2.22 are already saved and
        ' only this key and everything after it are skipped.
        If rb181_2_22_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_22_OPL_HANDE", "1", gBCCASSETFileName)
            bln181_2_22_OPL_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_2_22_OPL_HANDE", "0", gBCCASSETFileName)
            bln181_2_22_OPL_HANDE = False
        End If
        On Error GoTo 0
        '1.8.1.2.23 
        On Error GoTo ErrorOpenINIFile
        ' Item 1.8.1.2.23 stores the same checkbox, SPR and OPL triple.
        If chk181_2_23.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_23_HANDE", "1", gBCCASSETFileName)
            bln181_2_23_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_2_23_HANDE", "0", gBCCASSETFileName)
            bln181_2_23_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        If rb181_2_23_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_23_SPR_HANDE", "1", gBCCASSETFileName)
            bln181_2_23_SPR_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_2_23_SPR_HANDE", "0", gBCCASSETFileName)
            bln181_2_23_SPR_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        If rb181_2_23_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_23_OPL_HANDE", "1", gBCCASSETFileName)
            bln181_2_23_OPL_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_2_23_OPL_HANDE", "0", gBCCASSETFileName)
            bln181_2_23_OPL_HANDE = False
        End If
        On Error GoTo 0
        '1.8.1.2.24 
        On Error GoTo ErrorOpenINIFile
        ' Item 1.8.1.2.24 is the last triple of the first group. After it the function moves on to
        ' the estimates items.
        If chk181_2_24.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_24_HANDE", "1", gBCCASSETFileName)
            bln181_2_24_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_2_24_HANDE", "0", gBCCASSETFileName)
            bln181_2_24_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        If rb181_2_24_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_24_SPR_HANDE", "1", gBCCASSETFileName)
            bln181_2_24_SPR_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_2_24_SPR_HANDE", "0", gBCCASSETFileName)
            bln181_2_24_SPR_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        If rb181_2_24_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_24_OPL_HANDE", "1", gBCCASSETFileName)
            bln181_2_24_OPL_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_2_24_OPL_HANDE", "0", gBCCASSETFileName)
            bln181_2_24_OPL_HANDE = False
        End If
        On Error GoTo 0

        'Сметы
        '1.8.1.5.7.1
        On Error GoTo ErrorOpenINIFile
        ' The estimates group starts here. Items 1.8.1.5.7.1 to 1.8.1.5.7.4 still write the
        ' checkbox key plus separate SPR and OPL keys.
        If chk181_5_7_1.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_1_HANDE", "1", gBCCASSETFileName)
            bln181_5_7_1_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_1_HANDE", "0", gBCCASSETFileName)
            bln181_5_7_1_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        If rb181_5_7_1_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_1_SPR_HANDE", "1", gBCCASSETFileName)
            bln181_5_7_1_SPR_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_1_SPR_HANDE", "0", gBCCASSETFileName)
            bln181_5_7_1_SPR_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        ' The OPL key for 1.8.1.5.7.1 is I_181_5_7_1_OPL_HANDE, following the same naming rule
        ' with the deeper item number.
        If rb181_5_7_1_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_1_OPL_HANDE", "1", gBCCASSETFileName)
            bln181_5_7_1_OPL_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_1_OPL_HANDE", "0", gBCCASSETFileName)
            bln181_5_7_1_OPL_HANDE = False
        End If
        On Error GoTo 0
        '1.8.1.5.7.2
        On Error GoTo ErrorOpenINIFile
        ' Item 1.8.1.5.7.2 stores the full triple.
        If chk181_5_7_2.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_2_HANDE", "1", gBCCASSETFileName)
            bln181_5_7_2_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_2_HANDE", "0", gBCCASSETFileName)
            bln181_5_7_2_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        If rb181_5_7_2_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_2_SPR_HANDE", "1", gBCCASSETFileName)
            bln181_5_7_2_SPR_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_2_SPR_HANDE", "0", gBCCASSETFileName)
            bln181_5_7_2_SPR_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        If rb181_5_7_2_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_2_OPL_HANDE", "1", gBCCASSETFileName)
            bln181_5_7_2_OPL_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_2_OPL_HANDE", "0", gBCCASSETFileName)
            bln181_5_7_2_OPL_HANDE = False
        End If
        On Error GoTo 0
        '1.8.1.5.7.3
        On Error GoTo ErrorOpenINIFile
        ' Item 1.8.1.5.7.3 stores the full triple.
        If chk181_5_7_3.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_3_HANDE", "1", gBCCASSETFileName)
            bln181_5_7_3_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_3_HANDE", "0", gBCCASSETFileName)
            bln181_5_7_3_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        If rb181_5_7_3_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_3_SPR_HANDE", "1", gBCCASSETFileName)
            bln181_5_7_3_SPR_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_3_SPR_HANDE", "0", gBCCASSETFileName)
            bln181_5_7_3_SPR_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        If rb181_5_7_3_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_3_OPL_HANDE", "1", gBCCASSETFileName)
            bln181_5_7_3_OPL_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_3_OPL_HANDE", "0", gBCCASSETFileName)
            bln181_5_7_3_OPL_HANDE = False
        End If
        On Error GoTo 0
        '1.8.1.5.7.4
        On Error GoTo ErrorOpenINIFile
        ' Item 1.8.1.5.7.4 is the last estimates item with SPR and OPL keys.
        If chk181_5_7_4.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_4_HANDE", "1", gBCCASSETFileName)
            bln181_5_7_4_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_4_HANDE", "0", gBCCASSETFileName)
            bln181_5_7_4_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        If rb181_5_7_4_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_4_SPR_HANDE", "1", gBCCASSETFileName)
            bln181_5_7_4_SPR_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_4_SPR_HANDE", "0", gBCCASSETFileName)
            bln181_5_7_4_SPR_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        If rb181_5_7_4_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_4_OPL_HANDE", "1", gBCCASSETFileName)
            bln181_5_7_4_OPL_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_4_OPL_HANDE", "0", gBCCASSETFileName)
            bln181_5_7_4_OPL_HANDE = False
        End If
        On Error GoTo 0
        '1.8.1.5.7.5
        On Error GoTo ErrorOpenINIFile
        ' From 1.8.1.5.7.5 onward, most items have only a checkbox key; the exceptions are the
        ' contract items and 1.8.1.14.2. No SPR or OPL key is written for checkbox-only items, so
        ' any such key already in the file keeps its old value.
        If chk181_5_7_5.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_5_HANDE", "1", gBCCASSETFileName)
            bln181_5_7_5_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_5_HANDE", "0", gBCCASSETFileName)
            bln181_5_7_5_HANDE = False
        End If
        On Error GoTo 0

        '1.8.1.5.7.6
        On Error GoTo ErrorOpenINIFile
        ' Item 1.8.1.5.7.6 is checkbox only; a single key and a single field are updated.
        If chk181_5_7_6.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_6_HANDE", "1", gBCCASSETFileName)
            bln181_5_7_6_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_6_HANDE", "0", gBCCASSETFileName)
            bln181_5_7_6_HANDE = False
        End If
        On Error GoTo 0
        '1.8.1.5.7.7
        On Error GoTo ErrorOpenINIFile
        If chk181_5_7_7.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_7_HANDE", "1", gBCCASSETFileName)
            bln181_5_7_7_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_7_HANDE", "0", gBCCASSETFileName)
            bln181_5_7_7_HANDE = False
        End If
        On Error GoTo 0
        '1.8.1.5.7.8
        On Error GoTo ErrorOpenINIFile
        ' Item 1.8.1.5.7.8 closes the run of checkbox-only estimates sub-items.
        If chk181_5_7_8.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_8_HANDE", "1", gBCCASSETFileName)
            bln181_5_7_8_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_8_HANDE", "0", gBCCASSETFileName)
            bln181_5_7_8_HANDE = False
        End If
        On Error GoTo 0


        '1.8.1.5.10 
        On Error GoTo ErrorOpenINIFile
        ' Item 1.8.1.5.10 is a single checkbox key, I_181_5_10_HANDE.
        If chk181_5_10.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_10_HANDE", "1", gBCCASSETFileName)
            bln181_5_10_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_5_10_HANDE", "0", gBCCASSETFileName)
            bln181_5_10_HANDE = False
        End If
        On Error GoTo 0

        '1.8.1.7.4 
        On Error GoTo ErrorOpenINIFile
        ' Items 1.8.1.7.4, 1.8.1.7.8 and 1.8.1.7.9 each store one checkbox key, in that order.
        If chk181_7_4.Checked = True Then
            SetPrivateIni(gAppName, "I_181_7_4_HANDE", "1", gBCCASSETFileName)
            bln181_7_4_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_7_4_HANDE", "0", gBCCASSETFileName)
            bln181_7_4_HANDE = False
        End If
        On Error GoTo 0
        '1.8.1.7.8 
        On Error GoTo ErrorOpenINIFile
        If chk181_7_8.Checked = True Then
            SetPrivateIni(gAppName, "I_181_7_8_HANDE", "1", gBCCASSETFileName)
            bln181_7_8_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_7_8_HANDE", "0", gBCCASSETFileName)
            bln181_7_8_HANDE = False
        End If
        On Error GoTo 0
        '1.8.1.7.9 
        On Error GoTo ErrorOpenINIFile
        If chk181_7_9.Checked = True Then
            SetPrivateIni(gAppName, "I_181_7_9_HANDE", "1", gBCCASSETFileName)
            bln181_7_9_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_7_9_HANDE", "0", gBCCASSETFileName)
            bln181_7_9_HANDE = False
        End If
        On Error GoTo 0

        'Результаты тендера
        '1.8.1.8.2.1 
        On Error GoTo ErrorOpenINIFile
        ' The tender-results items 1.8.1.8.2.1, 1.8.1.8.2.2, 1.8.1.8.7 and 1.8.1.8.8 are all
        ' checkbox only.
        If chk181_8_2_1.Checked = True Then
            SetPrivateIni(gAppName, "I_181_8_2_1_HANDE", "1", gBCCASSETFileName)
            bln181_8_2_1_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_8_2_1_HANDE", "0", gBCCASSETFileName)
            bln181_8_2_1_HANDE = False
        End If
        On Error GoTo 0
        '1.8.1.8.2.2 
        On Error GoTo ErrorOpenINIFile
        If chk181_8_2_2.Checked = True Then
            SetPrivateIni(gAppName, "I_181_8_2_2_HANDE", "1", gBCCASSETFileName)
            bln181_8_2_2_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_8_2_2_HANDE", "0", gBCCASSETFileName)
            bln181_8_2_2_HANDE = False
        End If
        On Error GoTo 0
        '1.8.1.8.7 
        On Error GoTo ErrorOpenINIFile
        If chk181_8_7.Checked = True Then
            SetPrivateIni(gAppName, "I_181_8_7_HANDE", "1", gBCCASSETFileName)
            bln181_8_7_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_8_7_HANDE", "0", gBCCASSETFileName)
            bln181_8_7_HANDE = False
        End If
        On Error GoTo 0
        '1.8.1.8.8
        On Error GoTo ErrorOpenINIFile
        ' Item 1.8.1.8.8 is the last tender-results key written before the contract items.
        If chk181_8_8.Checked = True Then
            SetPrivateIni(gAppName, "I_181_8_8_HANDE", "1", gBCCASSETFileName)
            bln181_8_8_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_8_8_HANDE", "0", gBCCASSETFileName)
            bln181_8_8_HANDE = False
        End If
        On Error GoTo 0

        'Заключение контракта
        '1.8.1.10.2.5 
        On Error GoTo ErrorOpenINIFile
        ' The contract-conclusion items 1.8.1.10.2.5, 10.4, 10.5, 10.11 and 10.13 each write the
        ' full triple again. For example, 1.8.1.10.2.5 gives I_181_10_2_5_HANDE,
        ' I_181_10_2_5_SPR_HANDE and I_181_10_2_5_OPL_HANDE.
        If chk181_10_2_5.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_2_5_HANDE", "1", gBCCASSETFileName)
            bln181_10_2_5_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_10_2_5_HANDE", "0", gBCCASSETFileName)
            bln181_10_2_5_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        ' SPR for 1.8.1.10.2.5 is saved independently of its OPL partner below.
        If rb181_10_2_5_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_2_5_SPR_HANDE", "1", gBCCASSETFileName)
            bln181_10_2_5_SPR_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_10_2_5_SPR_HANDE", "0", gBCCASSETFileName)
            bln181_10_2_5_SPR_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        If rb181_10_2_5_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_2_5_OPL_HANDE", "1", gBCCASSETFileName)
            bln181_10_2_5_OPL_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_10_2_5_OPL_HANDE", "0", gBCCASSETFileName)
            bln181_10_2_5_OPL_HANDE = False
        End If
        On Error GoTo 0
        '1.8.1.10.4
        On Error GoTo ErrorOpenINIFile
        ' Item 1.8.1.10.4 stores checkbox, SPR and OPL keys in that order.
        If chk181_10_4.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_4_HANDE", "1", gBCCASSETFileName)
            bln181_10_4_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_10_4_HANDE", "0", gBCCASSETFileName)
            bln181_10_4_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        If rb181_10_4_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_4_SPR_HANDE", "1", gBCCASSETFileName)
            bln181_10_4_SPR_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_10_4_SPR_HANDE", "0", gBCCASSETFileName)
            bln181_10_4_SPR_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        If rb181_10_4_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_4_OPL_HANDE", "1", gBCCASSETFileName)
            bln181_10_4_OPL_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_10_4_OPL_HANDE", "0", gBCCASSETFileName)
            bln181_10_4_OPL_HANDE = False
        End If
        On Error GoTo 0
        '1.8.1.10.5 
        On Error GoTo ErrorOpenINIFile
        ' Item 1.8.1.10.5 stores the full triple.
        If chk181_10_5.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_5_HANDE", "1", gBCCASSETFileName)
            bln181_10_5_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_10_5_HANDE", "0", gBCCASSETFileName)
            bln181_10_5_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        If rb181_10_5_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_5_SPR_HANDE", "1", gBCCASSETFileName)
            bln181_10_5_SPR_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_10_5_SPR_HANDE", "0", gBCCASSETFileName)
            bln181_10_5_SPR_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        If rb181_10_5_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_5_OPL_HANDE", "1", gBCCASSETFileName)
            bln181_10_5_OPL_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_10_5_OPL_HANDE", "0", gBCCASSETFileName)
            bln181_10_5_OPL_HANDE = False
        End If
        On Error GoTo 0
        '1.8.1.10.11 
        On Error GoTo ErrorOpenINIFile
        ' Item 1.8.1.10.11 stores the full triple.
        If chk181_10_11.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_11_HANDE", "1", gBCCASSETFileName)
            bln181_10_11_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_10_11_HANDE", "0", gBCCASSETFileName)
            bln181_10_11_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        If rb181_10_11_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_11_SPR_HANDE", "1", gBCCASSETFileName)
            bln181_10_11_SPR_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_10_11_SPR_HANDE", "0", gBCCASSETFileName)
            bln181_10_11_SPR_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        If rb181_10_11_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_11_OPL_HANDE", "1", gBCCASSETFileName)
            bln181_10_11_OPL_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_10_11_OPL_HANDE", "0", gBCCASSETFileName)
            bln181_10_11_OPL_HANDE = False
        End If
        On Error GoTo 0
        '1.8.1.10.13 
        On Error GoTo ErrorOpenINIFile
        ' Item 1.8.1.10.13 is the last contract-conclusion triple.
        If chk181_10_13.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_13_HANDE", "1", gBCCASSETFileName)
            bln181_10_13_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_10_13_HANDE", "0", gBCCASSETFileName)
            bln181_10_13_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        If rb181_10_13_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_13_SPR_HANDE", "1", gBCCASSETFileName)
            bln181_10_13_SPR_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_10_13_SPR_HANDE", "0", gBCCASSETFileName)
            bln181_10_13_SPR_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        If rb181_10_13_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_13_OPL_HANDE", "1", gBCCASSETFileName)
            bln181_10_13_OPL_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_10_13_OPL_HANDE", "0", gBCCASSETFileName)
            bln181_10_13_OPL_HANDE = False
        End If
        On Error GoTo 0

        '1.8.1.12.1 
        On Error GoTo ErrorOpenINIFile
        ' Item 1.8.1.12.1 stores only its checkbox key, I_181_12_1_HANDE.
        If chk181_12_1.Checked = True Then
            SetPrivateIni(gAppName, "I_181_12_1_HANDE", "1", gBCCASSETFileName)
            bln181_12_1_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_12_1_HANDE", "0", gBCCASSETFileName)
            bln181_12_1_HANDE = False
        End If
        On Error GoTo 0

        'Уведомление о завершении 
        '1.8.1.14.2
        On Error GoTo ErrorOpenINIFile
        ' Item 1.8.1.14.2 is the final item and again writes the checkbox, SPR and OPL keys. A
        ' failure here leaves every earlier key already written.
        If chk181_14_2.Checked = True Then
            SetPrivateIni(gAppName, "I_181_14_2_HANDE", "1", gBCCASSETFileName)
            bln181_14_2_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_14_2_HANDE", "0", gBCCASSETFileName)
            bln181_14_2_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        If rb181_14_2_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_14_2_SPR_HANDE", "1", gBCCASSETFileName)
            bln181_14_2_SPR_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_14_2_SPR_HANDE", "0", gBCCASSETFileName)
            bln181_14_2_SPR_HANDE = False
        End If
        On Error GoTo 0
        On Error GoTo ErrorOpenINIFile
        ' This OPL write is the last file access. Once it and the field assignment succeed, the
        ' function reports success.
        If rb181_14_2_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_14_2_OPL_HANDE", "1", gBCCASSETFileName)
            bln181_14_2_OPL_HANDE = True
        Else
            SetPrivateIni(gAppName, "I_181_14_2_OPL_HANDE", "0", gBCCASSETFileName)
            bln181_14_2_OPL_HANDE = False
        End If
        On Error GoTo 0

        ' This line is reached only after every write above has succeeded. The explicit Return
        ' keeps the normal path from falling through into the error label below.
        Return True

ErrorOpenINIFile:
        ' The description must be read first. Executing any On Error statement clears the Err
        ' object, so after the next line the text would no longer be available.
        Dim strErrDescription As String = Err.Description
        ' This disables error handling for the rest of the function. An error raised while the
        ' message is shown therefore goes to the caller rather than being handled here.
        On Error GoTo 0
        Beep()
        ' The message shows the settings file path on its own line, then the captured error text,
        ' so the user sees which file failed and why. MsgBox is modal, so the function returns
        ' only after the dialog is closed.
        MsgBox("Ошибка записи информации в файл " & vbNewLine & gBCCASSETFileName & vbNewLine & strErrDescription, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        ' False means the save stopped part way. Keys and fields for items before the failing
        ' write hold the new values, while the failing item and all later ones keep their old
        ' values. The caller cannot tell from the result which item failed.
        Return False

    End Function

#End Region


End Class

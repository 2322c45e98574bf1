' Saves the form's settings for adding, correcting and authorising documents, but only after three
' helper saves have each returned True. For each document type it copies a checkbox, and for some
' types a pair of SPR/OPL radio buttons, into the INI file gBCCASSETFileName under section
' gAppName as "1" or "0". Each value is mirrored into a matching bln field right after its write.
' Two date options are then stored through TUNER_DATA_SaveValue instead of the INI helper. A
' raised INI write error jumps to ErrorHandler, which reports the file and the error text;
' settings later in the list keep their old values.
Imports ClosedXML.Excel
Imports Microsoft.VisualBasic.FileIO
Partial Public Class Frm4498U_Tuner
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing, so it reports success or failure only through
    ''' message boxes. The three SaveForHandeMode_* functions are chained with AndAlso, so they run
    ''' in order and evaluation stops at the first that does not return True. For example, if
    ''' SaveForHandeMode_UP returns False, then SaveForHandeMode_RESOL and SaveForHandeMode_181I are
    ''' never called, nothing below is written and this method shows no message of its own. The
    ''' per-document-type save starts only when all three succeed.
    ''' </summary>
    Private Sub SaveForHandeMode()
        'Cохранение настройки для режима добавления, коррекции и авторизации документа
        If SaveForHandeMode_UP() = True _
            AndAlso SaveForHandeMode_RESOL() = True _
            AndAlso SaveForHandeMode_181I() = True Then
            ' Error trapping is switched on before each INI write and off after it. Every block
            ' switches it on with the same label, so an error raised by SetPrivateIni in any block
            ' lands in ErrorHandler. A new block needs the same On Error GoTo ErrorHandler and On
            ' Error GoTo 0 pair, or an error in it would propagate to the caller instead.
            On Error GoTo ErrorHandler
            'Формировать ПП 138-2-3 в ручную, введя номер резолюции
            If chk138_2_3.Checked = True Then
                ' The INI write runs before the field assignment. If SetPrivateIni raises, control
                ' leaves for ErrorHandler before bln138_2_3_HANDE changes, so the field keeps its
                ' previous value rather than holding a setting that never reached the file.
                INIFILES.SetPrivateIni(gAppName, "I_138_2_3_HANDE", "1", gBCCASSETFileName)
                ' The bln fields hold the saved values in memory, so code reading them sees the
                ' new setting at once without rereading the INI file.
                bln138_2_3_HANDE = True
            Else
                ' An unticked box writes an explicit "0" rather than leaving the key alone. A "1"
                ' from an earlier save is therefore overwritten, and after a successful write the
                ' key holds one of the two strings.
                INIFILES.SetPrivateIni(gAppName, "I_138_2_3_HANDE", "0", gBCCASSETFileName)
                bln138_2_3_HANDE = False
            End If
            ' Switching trapping off here does not change the flow, because the next block
            ' switches it on again at once. Any statement inserted between two blocks would run
            ' with trapping off.
            On Error GoTo 0

            'По умолчанию выбирать резолюцию СПР для ПП 138-2-3
            On Error GoTo ErrorHandler
            ' The default-resolution radio buttons are saved whatever the state of chk138_2_3. The
            ' SPR/OPL choice is therefore stored even while manual mode for this type is off.
            If rb138_2_3_SPR.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_2_3_SPR_HANDE", "1", gBCCASSETFileName)
                bln138_2_3_SPR_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_2_3_SPR_HANDE", "0", gBCCASSETFileName)
                bln138_2_3_SPR_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию ОПЛ для ПП 138-2-3
            On Error GoTo ErrorHandler
            ' SPR and OPL are stored as two separate keys, each taken from its own radio button's
            ' Checked state; nothing here forces exactly one of them to be "1". Worked example:
            ' chk138_2_3 ticked with the OPL button selected gives I_138_2_3_HANDE=1,
            ' I_138_2_3_SPR_HANDE=0 and I_138_2_3_OPL_HANDE=1, and the three fields become True,
            ' False, True.
            If rb138_2_3_OPL.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_2_3_OPL_HANDE", "1", gBCCASSETFileName)
                bln138_2_3_OPL_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_2_3_OPL_HANDE", "0", gBCCASSETFileName)
                bln138_2_3_OPL_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-2-5 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            ' Every group uses the same names: control chk<code>, INI key I_<code>_HANDE and field
            ' bln<code>_HANDE, where <code> is a value such as 138_2_5. The SPR and OPL pair
            ' insert _SPR or _OPL before _HANDE and read rb<code>_SPR or rb<code>_OPL. Nothing
            ' else in this method links the control, the key and the field, so a new group must
            ' keep the three names aligned by hand.
            If chk138_2_5.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_2_5_HANDE", "1", gBCCASSETFileName)
                bln138_2_5_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_2_5_HANDE", "0", gBCCASSETFileName)
                bln138_2_5_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию СПР для ПП 138-2-5
            On Error GoTo ErrorHandler
            ' Each branch of the If writes, so every pass through this block overwrites
            ' I_138_2_5_SPR_HANDE. The stored value depends only on the radio button at save time,
            ' never on what the file held before.
            If rb138_2_5_SPR.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_2_5_SPR_HANDE", "1", gBCCASSETFileName)
                bln138_2_5_SPR_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_2_5_SPR_HANDE", "0", gBCCASSETFileName)
                bln138_2_5_SPR_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию ОПЛ для ПП 138-2-5
            On Error GoTo ErrorHandler
            If rb138_2_5_OPL.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_2_5_OPL_HANDE", "1", gBCCASSETFileName)
                bln138_2_5_OPL_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_2_5_OPL_HANDE", "0", gBCCASSETFileName)
                bln138_2_5_OPL_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-2-6 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            ' Blocks run strictly in order, so a failure part way leaves a mix. If the write of
            ' I_138_2_6_HANDE raises, all keys for 138-2-3 and 138-2-5 are already in the file
            ' with their fields updated. The keys for 138-2-6 onward and both date options keep
            ' their old values, and the success message is not shown.
            If chk138_2_6.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_2_6_HANDE", "1", gBCCASSETFileName)
                bln138_2_6_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_2_6_HANDE", "0", gBCCASSETFileName)
                bln138_2_6_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию СПР для ПП 138-2-6
            On Error GoTo ErrorHandler
            ' Control leaves each block only through its write or through ErrorHandler. A key
            ' later in the list is therefore never written unless every key before it was written
            ' without a raised error.
            If rb138_2_6_SPR.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_2_6_SPR_HANDE", "1", gBCCASSETFileName)
                bln138_2_6_SPR_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_2_6_SPR_HANDE", "0", gBCCASSETFileName)
                bln138_2_6_SPR_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию ОПЛ для ПП 138-2-6
            On Error GoTo ErrorHandler
            If rb138_2_6_OPL.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_2_6_OPL_HANDE", "1", gBCCASSETFileName)
                bln138_2_6_OPL_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_2_6_OPL_HANDE", "0", gBCCASSETFileName)
                bln138_2_6_OPL_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-2-9 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            ' The form state is the only source here: no stored value is read back, so the Else
            ' branch is the only way bln138_2_9_HANDE becomes False in this method.
            If chk138_2_9.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_2_9_HANDE", "1", gBCCASSETFileName)
                bln138_2_9_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_2_9_HANDE", "0", gBCCASSETFileName)
                bln138_2_9_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию СПР для ПП 138-2-9
            On Error GoTo ErrorHandler
            If rb138_2_9_SPR.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_2_9_SPR_HANDE", "1", gBCCASSETFileName)
                bln138_2_9_SPR_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_2_9_SPR_HANDE", "0", gBCCASSETFileName)
                bln138_2_9_SPR_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию ОПЛ для ПП 138-2-9
            On Error GoTo ErrorHandler
            If rb138_2_9_OPL.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_2_9_OPL_HANDE", "1", gBCCASSETFileName)
                bln138_2_9_OPL_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_2_9_OPL_HANDE", "0", gBCCASSETFileName)
                bln138_2_9_OPL_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-3-8 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            ' Every group writes to the same file and the same gAppName section, so key names must
            ' be unique across the whole method. A duplicated key would let the later block
            ' silently overwrite the earlier block's value.
            If chk138_3_8.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_3_8_HANDE", "1", gBCCASSETFileName)
                bln138_3_8_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_3_8_HANDE", "0", gBCCASSETFileName)
                bln138_3_8_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию СПР для ПП 138-3-8
            On Error GoTo ErrorHandler
            If rb138_3_8_SPR.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_3_8_SPR_HANDE", "1", gBCCASSETFileName)
                bln138_3_8_SPR_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_3_8_SPR_HANDE", "0", gBCCASSETFileName)
                bln138_3_8_SPR_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию ОПЛ для ПП 138-3-8
            On Error GoTo ErrorHandler
            If rb138_3_8_OPL.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_3_8_OPL_HANDE", "1", gBCCASSETFileName)
                bln138_3_8_OPL_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_3_8_OPL_HANDE", "0", gBCCASSETFileName)
                bln138_3_8_OPL_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-3-10 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            ' 138-3-10 writes its three keys in full before 138-3-11 starts. A failure inside this
            ' group can therefore leave its manual flag saved while its SPR or OPL key is not.
            If chk138_3_10.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_3_10_HANDE", "1", gBCCASSETFileName)
                bln138_3_10_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_3_10_HANDE", "0", gBCCASSETFileName)
                bln138_3_10_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию СПР для ПП 138-3-10
            On Error GoTo ErrorHandler
            If rb138_3_10_SPR.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_3_10_SPR_HANDE", "1", gBCCASSETFileName)
                bln138_3_10_SPR_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_3_10_SPR_HANDE", "0", gBCCASSETFileName)
                bln138_3_10_SPR_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию ОПЛ для ПП 138-3-10
            On Error GoTo ErrorHandler
            If rb138_3_10_OPL.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_3_10_OPL_HANDE", "1", gBCCASSETFileName)
                bln138_3_10_OPL_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_3_10_OPL_HANDE", "0", gBCCASSETFileName)
                bln138_3_10_OPL_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-3-11 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            If chk138_3_11.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_3_11_HANDE", "1", gBCCASSETFileName)
                bln138_3_11_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_3_11_HANDE", "0", gBCCASSETFileName)
                bln138_3_11_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию СПР для ПП 138-3-11
            On Error GoTo ErrorHandler
            If rb138_3_11_SPR.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_3_11_SPR_HANDE", "1", gBCCASSETFileName)
                bln138_3_11_SPR_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_3_11_SPR_HANDE", "0", gBCCASSETFileName)
                bln138_3_11_SPR_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию ОПЛ для ПП 138-3-11
            On Error GoTo ErrorHandler
            If rb138_3_11_OPL.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_3_11_OPL_HANDE", "1", gBCCASSETFileName)
                bln138_3_11_OPL_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_3_11_OPL_HANDE", "0", gBCCASSETFileName)
                bln138_3_11_OPL_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-3-15 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            If chk138_3_15.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_3_15_HANDE", "1", gBCCASSETFileName)
                bln138_3_15_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_3_15_HANDE", "0", gBCCASSETFileName)
                bln138_3_15_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию СПР для ПП 138-3-15
            On Error GoTo ErrorHandler
            If rb138_3_15_SPR.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_3_15_SPR_HANDE", "1", gBCCASSETFileName)
                bln138_3_15_SPR_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_3_15_SPR_HANDE", "0", gBCCASSETFileName)
                bln138_3_15_SPR_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию ОПЛ для ПП 138-3-15
            On Error GoTo ErrorHandler
            If rb138_3_15_OPL.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_3_15_OPL_HANDE", "1", gBCCASSETFileName)
                bln138_3_15_OPL_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_3_15_OPL_HANDE", "0", gBCCASSETFileName)
                bln138_3_15_OPL_HANDE = False
            End If
            On Error GoTo 0


            'Формировать ПП 138-6-5-1 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            ' The 138-6-5 family is split: subtypes 1 to 3 carry SPR/OPL defaults, while subtypes
            ' 4 to 7 further down have only the manual flag, so no SPR/OPL key is written for
            ' those four.
            If chk138_6_5_1.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_1_HANDE", "1", gBCCASSETFileName)
                bln138_6_5_1_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_1_HANDE", "0", gBCCASSETFileName)
                bln138_6_5_1_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию СПР для ПП 138-6-5-1
            On Error GoTo ErrorHandler
            If rb138_6_5_1_SPR.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_1_SPR_HANDE", "1", gBCCASSETFileName)
                bln138_6_5_1_SPR_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_1_SPR_HANDE", "0", gBCCASSETFileName)
                bln138_6_5_1_SPR_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию ОПЛ для ПП 138-6-5-1
            On Error GoTo ErrorHandler
            If rb138_6_5_1_OPL.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_1_OPL_HANDE", "1", gBCCASSETFileName)
                bln138_6_5_1_OPL_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_1_OPL_HANDE", "0", gBCCASSETFileName)
                bln138_6_5_1_OPL_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-6-5-2 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            If chk138_6_5_2.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_2_HANDE", "1", gBCCASSETFileName)
                bln138_6_5_2_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_2_HANDE", "0", gBCCASSETFileName)
                bln138_6_5_2_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию СПР для ПП 138-6-5-2
            On Error GoTo ErrorHandler
            If rb138_6_5_2_SPR.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_2_SPR_HANDE", "1", gBCCASSETFileName)
                bln138_6_5_2_SPR_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_2_SPR_HANDE", "0", gBCCASSETFileName)
                bln138_6_5_2_SPR_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию ОПЛ для ПП 138-6-5-2
            On Error GoTo ErrorHandler
            If rb138_6_5_2_OPL.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_2_OPL_HANDE", "1", gBCCASSETFileName)
                bln138_6_5_2_OPL_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_2_OPL_HANDE", "0", gBCCASSETFileName)
                bln138_6_5_2_OPL_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-6-5-3 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            ' 138-6-5-3 is the last three-key group before the run of single-key groups, and it
            ' follows the same write-then-assign order for each key.
            If chk138_6_5_3.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_3_HANDE", "1", gBCCASSETFileName)
                bln138_6_5_3_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_3_HANDE", "0", gBCCASSETFileName)
                bln138_6_5_3_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию СПР для ПП 138-6-5-3
            On Error GoTo ErrorHandler
            If rb138_6_5_3_SPR.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_3_SPR_HANDE", "1", gBCCASSETFileName)
                bln138_6_5_3_SPR_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_3_SPR_HANDE", "0", gBCCASSETFileName)
                bln138_6_5_3_SPR_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию ОПЛ для ПП 138-6-5-3
            On Error GoTo ErrorHandler
            If rb138_6_5_3_OPL.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_3_OPL_HANDE", "1", gBCCASSETFileName)
                bln138_6_5_3_OPL_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_3_OPL_HANDE", "0", gBCCASSETFileName)
                bln138_6_5_3_OPL_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-6-5-4 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            ' From here to 138-9-8 each group is single-key: only the checkbox state is written,
            ' and no default-resolution radio pair is read or stored.
            If chk138_6_5_4.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_4_HANDE", "1", gBCCASSETFileName)
                bln138_6_5_4_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_4_HANDE", "0", gBCCASSETFileName)
                bln138_6_5_4_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-6-5-5 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            ' Example: with chk138_6_5_5 unticked, the block writes I_138_6_5_5_HANDE=0 and sets
            ' bln138_6_5_5_HANDE to False. Ticking the box and saving again rewrites the same key
            ' with 1 and sets the field to True.
            If chk138_6_5_5.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_5_HANDE", "1", gBCCASSETFileName)
                bln138_6_5_5_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_5_HANDE", "0", gBCCASSETFileName)
                bln138_6_5_5_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-6-5-6 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            If chk138_6_5_6.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_6_HANDE", "1", gBCCASSETFileName)
                bln138_6_5_6_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_6_HANDE", "0", gBCCASSETFileName)
                bln138_6_5_6_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-6-5-7 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            If chk138_6_5_7.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_7_HANDE", "1", gBCCASSETFileName)
                bln138_6_5_7_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_6_5_7_HANDE", "0", gBCCASSETFileName)
                bln138_6_5_7_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-6-12-1 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            If chk138_6_12_1.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_6_12_1_HANDE", "1", gBCCASSETFileName)
                bln138_6_12_1_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_6_12_1_HANDE", "0", gBCCASSETFileName)
                bln138_6_12_1_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-6-12-4 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            ' Only subtypes 1 and 4 of 138-6-12 appear here, each as its own key, so the two can
            ' be stored with any mix of 1 and 0.
            If chk138_6_12_4.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_6_12_4_HANDE", "1", gBCCASSETFileName)
                bln138_6_12_4_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_6_12_4_HANDE", "0", gBCCASSETFileName)
                bln138_6_12_4_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-8-4 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            If chk138_8_4.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_8_4_HANDE", "1", gBCCASSETFileName)
                bln138_8_4_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_8_4_HANDE", "0", gBCCASSETFileName)
                bln138_8_4_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-8-8 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            If chk138_8_8.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_8_8_HANDE", "1", gBCCASSETFileName)
                bln138_8_8_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_8_8_HANDE", "0", gBCCASSETFileName)
                bln138_8_8_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-9-1-2 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            ' The 138-9 settings (9-1-2, 9-2-1, 9-2-2, 9-7 and 9-8) are independent single keys.
            ' Their order in this method matters only for how far a failing save gets.
            If chk138_9_1_2.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_9_1_2_HANDE", "1", gBCCASSETFileName)
                bln138_9_1_2_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_9_1_2_HANDE", "0", gBCCASSETFileName)
                bln138_9_1_2_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-9-2-1 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            If chk138_9_2_1.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_9_2_1_HANDE", "1", gBCCASSETFileName)
                bln138_9_2_1_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_9_2_1_HANDE", "0", gBCCASSETFileName)
                bln138_9_2_1_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-9-2-2 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            If chk138_9_2_2.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_9_2_2_HANDE", "1", gBCCASSETFileName)
                bln138_9_2_2_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_9_2_2_HANDE", "0", gBCCASSETFileName)
                bln138_9_2_2_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-9-7 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            If chk138_9_7.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_9_7_HANDE", "1", gBCCASSETFileName)
                bln138_9_7_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_9_7_HANDE", "0", gBCCASSETFileName)
                bln138_9_7_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-9-8 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            If chk138_9_8.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_9_8_HANDE", "1", gBCCASSETFileName)
                bln138_9_8_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_9_8_HANDE", "0", gBCCASSETFileName)
                bln138_9_8_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-11-10 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            ' 138-11-10 returns to the three-key layout, so this group has three
            ' switch-on/switch-off pairs, one per key.
            If chk138_11_10.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_11_10_HANDE", "1", gBCCASSETFileName)
                bln138_11_10_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_11_10_HANDE", "0", gBCCASSETFileName)
                bln138_11_10_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию СПР для ПП 138_11_10
            On Error GoTo ErrorHandler
            If rb138_11_10_SPR.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_11_10_SPR_HANDE", "1", gBCCASSETFileName)
                bln138_11_10_SPR_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_11_10_SPR_HANDE", "0", gBCCASSETFileName)
                bln138_11_10_SPR_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию ОПЛ для ПП 138_11_10
            On Error GoTo ErrorHandler
            ' Removing only one of the SPR/OPL blocks would leave the other key's last written
            ' value in the file untouched, since each key is written only by its own block.
            If rb138_11_10_OPL.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_11_10_OPL_HANDE", "1", gBCCASSETFileName)
                bln138_11_10_OPL_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_11_10_OPL_HANDE", "0", gBCCASSETFileName)
                bln138_11_10_OPL_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-12-5 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            If chk138_12_5.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_12_5_HANDE", "1", gBCCASSETFileName)
                bln138_12_5_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_12_5_HANDE", "0", gBCCASSETFileName)
                bln138_12_5_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию СПР для ПП 138_12_5
            On Error GoTo ErrorHandler
            If rb138_12_5_SPR.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_12_5_SPR_HANDE", "1", gBCCASSETFileName)
                bln138_12_5_SPR_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_12_5_SPR_HANDE", "0", gBCCASSETFileName)
                bln138_12_5_SPR_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию ОПЛ для ПП 138_12_5
            On Error GoTo ErrorHandler
            If rb138_12_5_OPL.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_12_5_OPL_HANDE", "1", gBCCASSETFileName)
                bln138_12_5_OPL_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_12_5_OPL_HANDE", "0", gBCCASSETFileName)
                bln138_12_5_OPL_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-12-6 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            ' 138-12-6 is another three-key group. Its keys are written after those of 138-12-5
            ' and before the single key of 138-14-2.
            If chk138_12_6.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_12_6_HANDE", "1", gBCCASSETFileName)
                bln138_12_6_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_12_6_HANDE", "0", gBCCASSETFileName)
                bln138_12_6_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию СПР для ПП 138_12_6
            On Error GoTo ErrorHandler
            If rb138_12_6_SPR.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_12_6_SPR_HANDE", "1", gBCCASSETFileName)
                bln138_12_6_SPR_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_12_6_SPR_HANDE", "0", gBCCASSETFileName)
                bln138_12_6_SPR_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию ОПЛ для ПП 138_12_6
            On Error GoTo ErrorHandler
            If rb138_12_6_OPL.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_12_6_OPL_HANDE", "1", gBCCASSETFileName)
                bln138_12_6_OPL_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_12_6_OPL_HANDE", "0", gBCCASSETFileName)
                bln138_12_6_OPL_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138-14-2 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            ' 138-14-2 is single-key again, writing only I_138_14_2_HANDE and its field.
            If chk138_14_2.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_14_2_HANDE", "1", gBCCASSETFileName)
                bln138_14_2_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_14_2_HANDE", "0", gBCCASSETFileName)
                bln138_14_2_HANDE = False
            End If
            On Error GoTo 0

            'Формировать ПП 138_16_3 в ручную, введя номер резолюции
            On Error GoTo ErrorHandler
            If chk138_16_3.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_16_3_HANDE", "1", gBCCASSETFileName)
                bln138_16_3_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_16_3_HANDE", "0", gBCCASSETFileName)
                bln138_16_3_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию СПР для ПП 138_16_3
            On Error GoTo ErrorHandler
            If rb138_16_3_SPR.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_16_3_SPR_HANDE", "1", gBCCASSETFileName)
                bln138_16_3_SPR_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_16_3_SPR_HANDE", "0", gBCCASSETFileName)
                bln138_16_3_SPR_HANDE = False
            End If
            On Error GoTo 0

            'По умолчанию выбирать резолюцию ОПЛ для ПП 138_16_3
            On Error GoTo ErrorHandler
            ' This is the last INI write in the method. ErrorHandler is reachable only from the
            ' INI writes up to and including this one.
            If rb138_16_3_OPL.Checked = True Then
                INIFILES.SetPrivateIni(gAppName, "I_138_16_3_OPL_HANDE", "1", gBCCASSETFileName)
                bln138_16_3_OPL_HANDE = True
            Else
                INIFILES.SetPrivateIni(gAppName, "I_138_16_3_OPL_HANDE", "0", gBCCASSETFileName)
                bln138_16_3_OPL_HANDE = False
            End If
            ' Trapping stays off from here on. A raised error in TUNER_DATA_SaveValue or in the
            ' success MsgBox is not routed to ErrorHandler and propagates to the caller.
            On Error GoTo 0

            '********************************************************************************************
            Dim strINIVAL As String = ""
            'Подбор ближайшего возможного рабочего дня для  Дата "заявления" документа
            If chkDATE_CHECK_MOVE_TO_NEAR_WORK_DAY.Checked = True Then
                ' strINIVAL is reused for both date options. Each branch assigns it, so no value
                ' carries over from the first option to the second.
                strINIVAL = "1"
            Else
                strINIVAL = "0"
            End If
            ' These two options go through TUNER_DATA_SaveValue with plain key names, without the
            ' I_ prefix or _HANDE suffix. Unlike the INI settings above, no field is set for them
            ' in this method.
            TUNER_DATA_SaveValue("DATE_CHECK_MOVE_TO_NEAR_WORK_DAY", strINIVAL)

            'Подбор ближайшего возможного рабочего дня для  Дата нарушения документа
            If chkDATE_VIOLATION_MOVE_TO_NEAR_WORK_DAY.Checked = True Then
                strINIVAL = "1"
            Else
                strINIVAL = "0"
            End If
            ' Runs only after the first date option is saved, so if that call raises, this option
            ' is not saved.
            TUNER_DATA_SaveValue("DATE_VIOLATION_MOVE_TO_NEAR_WORK_DAY", strINIVAL)
            '********************************************************************************************
            MsgBox("Cохранение настройки для режима добавления, коррекции и авторизации документа, выполнено.", MsgBoxStyle.Information, Me.Text)
            ' Exit Sub stops the success path from falling through into ErrorHandler, which would
            ' otherwise beep and report a write error after a successful save.
            Exit Sub
' Reached only through an error raised while trapping is on, that is, from one of the INI writes.
' At that point the failing key's bln field has not been assigned, because the assignment follows
' the write in every block.
ErrorHandler: 'Error has occurred.
            ' Error trapping is switched off only after the message has read Err.Description,
            ' because any On Error statement clears Err.
            ' The beep comes before the modal message box, so the user gets an audible cue first.
            Beep()
            ' The message names gBCCASSETFileName and includes Err.Description, so the user sees
            ' which file could not be written and the runtime's reason.
            MsgBox("Ошибка записи информации в файл " & vbNewLine & gBCCASSETFileName & vbNewLine & Err.Description, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            ' After the handler, execution runs on to End If and End Sub, so the method returns
            ' normally. The caller gets no signal that the save stopped part way.
            On Error GoTo 0
        End If
    End Sub


End Class

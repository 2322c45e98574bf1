' Saves the administrator's choices for automatic generation of form 181 declaration rows. For
' each row it reads a checkbox and, for most rows, the SPR and OPL radio buttons. Each value is
' written as "1" or "0" under a fixed key through SetPrivateIni into the settings file named by
' gBCCASSETFileName, and then copied into a matching Boolean flag declared outside this file.
' Steps run top to bottom in a fixed order, and each file write happens before its flag changes.
' The first raised error skips every remaining step, reports the file path and error text, and
' returns False. Keys written before that error are not rolled back.
Option Strict Off
Option Explicit On

Imports BCCAS
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports BccasSaldo.Inidb
Imports BccasSaldo.db

Partial Public Class Frm4498U_Tuner
    Inherits System.Windows.Forms.Form

#Region "Прогноз на следующий год"
#Region "Для режима 181"
    ''' <summary>
    ''' Takes no parameters: every input comes from this form's controls, and every output goes to
    ''' the settings file and the bln..._AUTO flags. The function-name assignment near the end is
    ''' the return value. True means every block ran without an error. False means Err_ was reached,
    ''' so only a prefix of the keys was saved.
    ''' </summary>
    Private Function SaveForAutoMode_181I() As Boolean
        'обновление информации об  автоматическом формировании строк деклараций по форме 181
        '(только при работе в режиме администратора),
        '1 строка (2.1), столбец 1.1 - 
        On Error GoTo Err_

        ' Checked is compared to True directly, so each key ends up holding exactly "1" or "0" and
        ' is never removed. For example, ticking chk181_2_1 stores I_181_2_1 = "1" and sets
        ' bln181_2_1_AUTO to True.
        If Me.chk181_2_1.Checked = True Then
            ' The file write comes before the flag. If SetPrivateIni raises, control jumps to Err_
            ' before the flag below is assigned. The in-memory flag then keeps its previous value
            ' and does not report a setting the file may not hold.
            SetPrivateIni(gAppName, "I_181_2_1", "1", gBCCASSETFileName)
            bln181_2_1_AUTO = True
        Else
            ' Clearing the checkbox writes "0" instead of deleting the key. Whatever reads the
            ' file later finds an explicit value for this row either way.
            SetPrivateIni(gAppName, "I_181_2_1", "0", gBCCASSETFileName)
            bln181_2_1_AUTO = False
        End If
        ' On Error GoTo 0 turns the handler off between blocks. The next block turns it back on
        ' before its write, so each SetPrivateIni call here runs with Err_ as the active handler.
        On Error GoTo 0

        '1 строка (2.1), столбец 1.2 - 
        On Error GoTo Err_
        ' The SPR button has its own key, separate from the row's checkbox. It is saved whether or
        ' not the checkbox is ticked, so a row can hold I_181_2_1 = "0" together with
        ' I_181_2_1_SPR = "1".
        If Me.rb181_2_1_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_1_SPR", "1", gBCCASSETFileName)
            bln181_2_1_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_2_1_SPR", "0", gBCCASSETFileName)
            bln181_2_1_SPR_AUTO = False
        End If
        On Error GoTo 0

        ' OPL also gets its own key. Nothing here derives it from the SPR key or checks the two
        ' against each other. Both are stored exactly as read, so "1"/"0", "0"/"1", "0"/"0" and
        ' "1"/"1" are all possible in the file.
        On Error GoTo Err_
        '1 строка (2.1), столбец 1.3 - 
        If Me.rb181_2_1_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_1_OPL", "1", gBCCASSETFileName)
            bln181_2_1_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_2_1_OPL", "0", gBCCASSETFileName)
            bln181_2_1_OPL_AUTO = False
        End If
        On Error GoTo 0

        '2 строка (2.20), столбец 1.1 - 
        On Error GoTo Err_
        ' The second row repeats the three-key pattern: a checkbox key plus _SPR and _OPL keys,
        ' each paired with its own Boolean flag. The same holds for the next rows up to 5_7_4.
        If Me.chk181_2_20.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_20", "1", gBCCASSETFileName)
            bln181_2_20_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_2_20", "0", gBCCASSETFileName)
            bln181_2_20_AUTO = False
        End If
        On Error GoTo 0

        '2 строка (2.20), столбец 1.2 - 
        On Error GoTo Err_
        ' As in the first row, the SPR flag is set only after the SPR write has returned without
        ' error.
        If Me.rb181_2_20_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_20_SPR", "1", gBCCASSETFileName)
            bln181_2_20_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_2_20_SPR", "0", gBCCASSETFileName)
            bln181_2_20_SPR_AUTO = False
        End If
        On Error GoTo 0

        '2 строка (2.20), столбец 1.3 - 
        On Error GoTo Err_
        If Me.rb181_2_20_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_20_OPL", "1", gBCCASSETFileName)
            bln181_2_20_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_2_20_OPL", "0", gBCCASSETFileName)
            bln181_2_20_OPL_AUTO = False
        End If
        On Error GoTo 0

        '3 строка (2.22), столбец 1.1 - 
        On Error GoTo Err_
        ' If this write fails, rows one and two are already in the file with updated flags. This
        ' row and every later row keep their earlier file values and flags.
        If Me.chk181_2_22.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_22", "1", gBCCASSETFileName)
            bln181_2_22_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_2_22", "0", gBCCASSETFileName)
            bln181_2_22_AUTO = False
        End If
        On Error GoTo 0

        '3 строка (2.22), столбец 1.2 - 
        On Error GoTo Err_
        If Me.rb181_2_22_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_22_SPR", "1", gBCCASSETFileName)
            bln181_2_22_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_2_22_SPR", "0", gBCCASSETFileName)
            bln181_2_22_SPR_AUTO = False
        End If
        On Error GoTo 0

        '3 строка (2.22), столбец 1.3 - 
        On Error GoTo Err_
        If Me.rb181_2_22_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_22_OPL", "1", gBCCASSETFileName)
            bln181_2_22_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_2_22_OPL", "0", gBCCASSETFileName)
            bln181_2_22_OPL_AUTO = False
        End If
        On Error GoTo 0

        '4 строка (2.23), столбец 1.1 - 
        On Error GoTo Err_
        ' Key strings are literal text typed separately from the control names. Renaming a
        ' control, key or flag means changing all three together, or the file and flag no longer
        ' follow the control.
        If Me.chk181_2_23.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_23", "1", gBCCASSETFileName)
            bln181_2_23_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_2_23", "0", gBCCASSETFileName)
            bln181_2_23_AUTO = False
        End If
        On Error GoTo 0

        '4 строка (2.23), столбец 1.2 - 
        On Error GoTo Err_
        If Me.rb181_2_23_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_23_SPR", "1", gBCCASSETFileName)
            bln181_2_23_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_2_23_SPR", "0", gBCCASSETFileName)
            bln181_2_23_SPR_AUTO = False
        End If
        On Error GoTo 0

        '4 строка (2.23), столбец 1.3 - 
        On Error GoTo Err_
        If Me.rb181_2_23_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_23_OPL", "1", gBCCASSETFileName)
            bln181_2_23_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_2_23_OPL", "0", gBCCASSETFileName)
            bln181_2_23_OPL_AUTO = False
        End If
        On Error GoTo 0

        '5 строка (2.24), столбец 1.1 - 
        On Error GoTo Err_
        ' The fifth row is the last one in this run whose key follows the 2_x form. From here the
        ' key suffixes come from the control names (5_7_1 and so on), not from the row numbers in
        ' the comments.
        If Me.chk181_2_24.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_24", "1", gBCCASSETFileName)
            bln181_2_24_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_2_24", "0", gBCCASSETFileName)
            bln181_2_24_AUTO = False
        End If
        On Error GoTo 0

        '5 строка (2.24), столбец 1.2 - 
        On Error GoTo Err_
        If Me.rb181_2_24_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_24_SPR", "1", gBCCASSETFileName)
            bln181_2_24_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_2_24_SPR", "0", gBCCASSETFileName)
            bln181_2_24_SPR_AUTO = False
        End If
        On Error GoTo 0

        '5 строка (2.24), столбец 1.3 - 
        On Error GoTo Err_
        If Me.rb181_2_24_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_2_24_OPL", "1", gBCCASSETFileName)
            bln181_2_24_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_2_24_OPL", "0", gBCCASSETFileName)
            bln181_2_24_OPL_AUTO = False
        End If
        On Error GoTo 0

        '6 строка (2.5, из нее строка 2.5.2), столбец 1.1 - 
        On Error GoTo Err_
        ' From here on, the key suffixes do not match the row labels in the neighbouring comments.
        ' For example, the sixth row is stored as I_181_5_7_1. A reader of the file has to use
        ' these exact key strings.
        If Me.chk181_5_7_1.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_1", "1", gBCCASSETFileName)
            bln181_5_7_1_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_1", "0", gBCCASSETFileName)
            bln181_5_7_1_AUTO = False
        End If
        On Error GoTo 0

        '6 строка (2.5, из нее строка 2.5.2), столбец 1.2 - 
        On Error GoTo Err_
        If Me.rb181_5_7_1_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_1_SPR", "1", gBCCASSETFileName)
            bln181_5_7_1_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_1_SPR", "0", gBCCASSETFileName)
            bln181_5_7_1_SPR_AUTO = False
        End If
        On Error GoTo 0

        '6 строка (2.5, из нее строка 2.5.2), столбец 1.3 - 
        On Error GoTo Err_
        If Me.rb181_5_7_1_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_1_OPL", "1", gBCCASSETFileName)
            bln181_5_7_1_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_1_OPL", "0", gBCCASSETFileName)
            bln181_5_7_1_OPL_AUTO = False
        End If
        On Error GoTo 0

        '7 строка (2.5, из нее строка 2.5.1), столбец 1.1 - 
        On Error GoTo Err_
        ' Same three-key save for 5_7_2. The checkbox and radio values are read at the moment this
        ' block runs, not captured earlier.
        If Me.chk181_5_7_2.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_2", "1", gBCCASSETFileName)
            bln181_5_7_2_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_2", "0", gBCCASSETFileName)
            bln181_5_7_2_AUTO = False
        End If
        On Error GoTo 0

        '7 строка (2.5, из нее строка 2.5.1), столбец 1.2 - 
        On Error GoTo Err_
        If Me.rb181_5_7_2_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_2_SPR", "1", gBCCASSETFileName)
            bln181_5_7_2_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_2_SPR", "0", gBCCASSETFileName)
            bln181_5_7_2_SPR_AUTO = False
        End If
        On Error GoTo 0

        '7 строка (2.5, из нее строка 2.5.1), столбец 1.3 - 
        On Error GoTo Err_
        If Me.rb181_5_7_2_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_2_OPL", "1", gBCCASSETFileName)
            bln181_5_7_2_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_2_OPL", "0", gBCCASSETFileName)
            bln181_5_7_2_OPL_AUTO = False
        End If
        On Error GoTo 0

        '8 строка (2.5, из нее строка 2.5.2), столбец 1.1 - 
        On Error GoTo Err_
        ' The 5_7_3 row is handled like the rows before it. The three keys are independent, so one
        ' failing key stops the save without reverting the earlier keys of the same row.
        If Me.chk181_5_7_3.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_3", "1", gBCCASSETFileName)
            bln181_5_7_3_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_3", "0", gBCCASSETFileName)
            bln181_5_7_3_AUTO = False
        End If
        On Error GoTo 0

        '8 строка (2.5, из нее строка 2.5.2), столбец 1.2 - 
        On Error GoTo Err_
        If Me.rb181_5_7_3_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_3_SPR", "1", gBCCASSETFileName)
            bln181_5_7_3_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_3_SPR", "0", gBCCASSETFileName)
            bln181_5_7_3_SPR_AUTO = False
        End If
        On Error GoTo 0

        '8 строка (2.5, из нее строка 2.5.2), столбец 1.3 - 
        On Error GoTo Err_
        If Me.rb181_5_7_3_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_3_OPL", "1", gBCCASSETFileName)
            bln181_5_7_3_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_3_OPL", "0", gBCCASSETFileName)
            bln181_5_7_3_OPL_AUTO = False
        End If
        On Error GoTo 0

        '9 строка (2.5, из нее строка 2.5.4), столбец 1.1 - 
        On Error GoTo Err_
        ' 5_7_4 is the last row in this group with _SPR and _OPL keys. The rows after it store
        ' only a checkbox value.
        If Me.chk181_5_7_4.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_4", "1", gBCCASSETFileName)
            bln181_5_7_4_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_4", "0", gBCCASSETFileName)
            bln181_5_7_4_AUTO = False
        End If
        On Error GoTo 0

        '9 строка (2.5, из нее строка 2.5.4), столбец 1.2 - 
        On Error GoTo Err_
        If Me.rb181_5_7_4_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_4_SPR", "1", gBCCASSETFileName)
            bln181_5_7_4_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_4_SPR", "0", gBCCASSETFileName)
            bln181_5_7_4_SPR_AUTO = False
        End If
        On Error GoTo 0

        '9 строка (2.5, из нее строка 2.5.4), столбец 1.3 - 
        On Error GoTo Err_
        If Me.rb181_5_7_4_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_4_OPL", "1", gBCCASSETFileName)
            bln181_5_7_4_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_4_OPL", "0", gBCCASSETFileName)
            bln181_5_7_4_OPL_AUTO = False
        End If
        On Error GoTo 0

        '10 строка (2.5, из нее строка 2.5.5), столбец 1.1 - 
        On Error GoTo Err_
        ' From 5_7_5 through 8_8 only a checkbox is saved. These rows have no _SPR or _OPL keys,
        ' so each has exactly one key and one flag.
        If Me.chk181_5_7_5.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_5", "1", gBCCASSETFileName)
            bln181_5_7_5_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_5", "0", gBCCASSETFileName)
            bln181_5_7_5_AUTO = False
        End If
        On Error GoTo 0

        '11 строка (2.5, из нее строка 2.5.6), столбец 1.1 - 
        On Error GoTo Err_
        If Me.chk181_5_7_6.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_6", "1", gBCCASSETFileName)
            bln181_5_7_6_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_6", "0", gBCCASSETFileName)
            bln181_5_7_6_AUTO = False
        End If
        On Error GoTo 0

        '12 строка (2.5, из нее строка 2.5.7), столбец 1.1 - 
        On Error GoTo Err_
        If Me.chk181_5_7_7.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_7", "1", gBCCASSETFileName)
            bln181_5_7_7_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_7", "0", gBCCASSETFileName)
            bln181_5_7_7_AUTO = False
        End If
        On Error GoTo 0

        '13 строка (2.5, из нее строка 2.5.8), столбец 1.1 - 
        On Error GoTo Err_
        If Me.chk181_5_7_8.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_7_8", "1", gBCCASSETFileName)
            bln181_5_7_8_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_5_7_8", "0", gBCCASSETFileName)
            bln181_5_7_8_AUTO = False
        End If
        On Error GoTo 0

        '14 строка (2.9), столбец 1.1 - 
        On Error GoTo Err_
        ' The 5_10 row keeps the checkbox-only form. Its flag changes only after the write
        ' returns.
        If Me.chk181_5_10.Checked = True Then
            SetPrivateIni(gAppName, "I_181_5_10", "1", gBCCASSETFileName)
            bln181_5_10_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_5_10", "0", gBCCASSETFileName)
            bln181_5_10_AUTO = False
        End If
        On Error GoTo 0

        '15 строка (3.4), столбец 1.1 - 
        On Error GoTo Err_
        ' The 7_x keys continue the checkbox-only pattern. A failure here means every key from
        ' I_181_2_1 to I_181_5_10 is already saved.
        If Me.chk181_7_4.Checked = True Then
            SetPrivateIni(gAppName, "I_181_7_4", "1", gBCCASSETFileName)
            bln181_7_4_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_7_4", "0", gBCCASSETFileName)
            bln181_7_4_AUTO = False
        End If
        On Error GoTo 0

        '16 строка (3.8), столбец 1.1 - 
        On Error GoTo Err_
        If Me.chk181_7_8.Checked = True Then
            SetPrivateIni(gAppName, "I_181_7_8", "1", gBCCASSETFileName)
            bln181_7_8_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_7_8", "0", gBCCASSETFileName)
            bln181_7_8_AUTO = False
        End If
        On Error GoTo 0

        '17 строка (3.9), столбец 1.1 - 
        On Error GoTo Err_
        If Me.chk181_7_9.Checked = True Then
            SetPrivateIni(gAppName, "I_181_7_9", "1", gBCCASSETFileName)
            bln181_7_9_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_7_9", "0", gBCCASSETFileName)
            bln181_7_9_AUTO = False
        End If
        On Error GoTo 0


        '18 строка (5.2.1), столбец 1.1 - 
        On Error GoTo Err_
        ' The 8_x keys are also checkbox-only. The blank line before this block has no effect on
        ' the handler, because the block sets it again itself.
        If Me.chk181_8_2_1.Checked = True Then
            SetPrivateIni(gAppName, "I_181_8_2_1", "1", gBCCASSETFileName)
            bln181_8_2_1_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_8_2_1", "0", gBCCASSETFileName)
            bln181_8_2_1_AUTO = False
        End If
        On Error GoTo 0

        '19 строка (5.2.2), столбец 1.1 - 
        On Error GoTo Err_
        If Me.chk181_8_2_2.Checked = True Then
            SetPrivateIni(gAppName, "I_181_8_2_2", "1", gBCCASSETFileName)
            bln181_8_2_2_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_8_2_2", "0", gBCCASSETFileName)
            bln181_8_2_2_AUTO = False
        End If
        On Error GoTo 0

        '20 строка (5.7), столбец 1.1 - 
        On Error GoTo Err_
        ' Checkbox-only block for 8_7. The next block, 8_8, is the last checkbox-only row before
        ' the three-key rows start again.
        If Me.chk181_8_7.Checked = True Then
            SetPrivateIni(gAppName, "I_181_8_7", "1", gBCCASSETFileName)
            bln181_8_7_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_8_7", "0", gBCCASSETFileName)
            bln181_8_7_AUTO = False
        End If
        On Error GoTo 0

        '21 строка (5.8), столбец 1.1 - 
        On Error GoTo Err_
        If Me.chk181_8_8.Checked = True Then
            SetPrivateIni(gAppName, "I_181_8_8", "1", gBCCASSETFileName)
            bln181_8_8_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_8_8", "0", gBCCASSETFileName)
            bln181_8_8_AUTO = False
        End If
        On Error GoTo 0

        '22 строка (8.2.5), столбец 1.1 - 
        On Error GoTo Err_
        ' Three-key rows start again with 10_2_5 and continue through 10_4, 10_5, 10_11, 10_13 and
        ' 14_2. Each has a checkbox key plus _SPR and _OPL keys.
        If Me.chk181_10_2_5.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_2_5", "1", gBCCASSETFileName)
            bln181_10_2_5_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_10_2_5", "0", gBCCASSETFileName)
            bln181_10_2_5_AUTO = False
        End If
        On Error GoTo 0

        '22 строка (8.2.5), столбец 1.2 - 
        On Error GoTo Err_
        ' SPR for 10_2_5 is written after its checkbox key and before its OPL key. This order
        ' decides which keys are already saved if one of them fails.
        If Me.rb181_10_2_5_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_2_5_SPR", "1", gBCCASSETFileName)
            bln181_10_2_5_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_10_2_5_SPR", "0", gBCCASSETFileName)
            bln181_10_2_5_SPR_AUTO = False
        End If
        On Error GoTo 0

        '22 строка (8.2.5), столбец 1.3 - 
        On Error GoTo Err_
        ' OPL write for 10_2_5. The next block sets On Error GoTo Err_ again, so the handler stays
        ' the same in both blocks.
        If Me.rb181_10_2_5_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_2_5_OPL", "1", gBCCASSETFileName)
            bln181_10_2_5_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_10_2_5_OPL", "0", gBCCASSETFileName)
            bln181_10_2_5_OPL_AUTO = False
        End If

        '23 строка (8.4), столбец 1.1 - 
        On Error GoTo Err_
        ' Setting On Error GoTo Err_ while it is already active just keeps Err_ as the handler. An
        ' error in this block still lands in Err_.
        If Me.chk181_10_4.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_4", "1", gBCCASSETFileName)
            bln181_10_4_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_10_4", "0", gBCCASSETFileName)
            bln181_10_4_AUTO = False
        End If
        On Error GoTo 0

        '23 строка (8.4), столбец 1.2 - 
        On Error GoTo Err_
        If Me.rb181_10_4_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_4_SPR", "1", gBCCASSETFileName)
            bln181_10_4_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_10_4_SPR", "0", gBCCASSETFileName)
            bln181_10_4_SPR_AUTO = False
        End If
        On Error GoTo 0

        '23 строка (8.4), столбец 1.3 - 
        On Error GoTo Err_
        If Me.rb181_10_4_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_4_OPL", "1", gBCCASSETFileName)
            bln181_10_4_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_10_4_OPL", "0", gBCCASSETFileName)
            bln181_10_4_OPL_AUTO = False
        End If
        On Error GoTo 0

        '24 строка (8.5), столбец 1.1 - 
        On Error GoTo Err_
        ' Same three-key save for 10_5. Its flags are separate variables from those of 10_4, even
        ' though the controls look alike.
        If Me.chk181_10_5.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_5", "1", gBCCASSETFileName)
            bln181_10_5_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_10_5", "0", gBCCASSETFileName)
            bln181_10_5_AUTO = False
        End If
        On Error GoTo 0

        '24 строка (8.5), столбец 1.2 - 
        On Error GoTo Err_
        If Me.rb181_10_5_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_5_SPR", "1", gBCCASSETFileName)
            bln181_10_5_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_10_5_SPR", "0", gBCCASSETFileName)
            bln181_10_5_SPR_AUTO = False
        End If
        On Error GoTo 0

        '24 строка (8.5), столбец 1.3 - 
        On Error GoTo Err_
        If Me.rb181_10_5_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_5_OPL", "1", gBCCASSETFileName)
            bln181_10_5_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_10_5_OPL", "0", gBCCASSETFileName)
            bln181_10_5_OPL_AUTO = False
        End If
        On Error GoTo 0

        '25 строка (9.10.1), столбец 1.1 - 
        On Error GoTo Err_
        ' The 10_11 row gets its own three keys. The suffix in the key, not the label in the
        ' comment above, is what links it to its controls.
        If Me.chk181_10_11.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_11", "1", gBCCASSETFileName)
            bln181_10_11_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_10_11", "0", gBCCASSETFileName)
            bln181_10_11_AUTO = False
        End If
        On Error GoTo 0

        '25 строка (9.10.1), столбец 1.2 - 
        On Error GoTo Err_
        If Me.rb181_10_11_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_11_SPR", "1", gBCCASSETFileName)
            bln181_10_11_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_10_11_SPR", "0", gBCCASSETFileName)
            bln181_10_11_SPR_AUTO = False
        End If
        On Error GoTo 0

        '25 строка (9.10.1), столбец 1.3 - 
        On Error GoTo Err_
        If Me.rb181_10_11_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_11_OPL", "1", gBCCASSETFileName)
            bln181_10_11_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_10_11_OPL", "0", gBCCASSETFileName)
            bln181_10_11_OPL_AUTO = False
        End If
        On Error GoTo 0

        '26 строка (9.10.3), столбец 1.1 - 
        On Error GoTo Err_
        ' Three-key save for 10_13, built the same way as 10_11 above.
        If Me.chk181_10_13.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_13", "1", gBCCASSETFileName)
            bln181_10_13_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_10_13", "0", gBCCASSETFileName)
            bln181_10_13_AUTO = False
        End If
        On Error GoTo 0

        '26 строка (9.10.3), столбец 1.2 - 
        On Error GoTo Err_
        If Me.rb181_10_13_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_13_SPR", "1", gBCCASSETFileName)
            bln181_10_13_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_10_13_SPR", "0", gBCCASSETFileName)
            bln181_10_13_SPR_AUTO = False
        End If
        On Error GoTo 0

        '26 строка (9.10.3), столбец 1.3 - 
        On Error GoTo Err_
        If Me.rb181_10_13_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_10_13_OPL", "1", gBCCASSETFileName)
            bln181_10_13_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_10_13_OPL", "0", gBCCASSETFileName)
            bln181_10_13_OPL_AUTO = False
        End If
        On Error GoTo 0

        '27 строка (10.1), столбец 1.1 - 
        On Error GoTo Err_
        ' 12_1 stores only its checkbox. The 14_2 blocks that follow go back to three keys and are
        ' the last ones written.
        If Me.chk181_12_1.Checked = True Then
            SetPrivateIni(gAppName, "I_181_12_1", "1", gBCCASSETFileName)
            bln181_12_1_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_12_1", "0", gBCCASSETFileName)
            bln181_12_1_AUTO = False
        End If
        On Error GoTo 0

        '27 строка (10.2), столбец 1.1 - 
        On Error GoTo Err_
        ' 14_2 is saved after 12_1. If a write fails here, all earlier keys are already in the
        ' file.
        If Me.chk181_14_2.Checked = True Then
            SetPrivateIni(gAppName, "I_181_14_2", "1", gBCCASSETFileName)
            bln181_14_2_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_14_2", "0", gBCCASSETFileName)
            bln181_14_2_AUTO = False
        End If
        On Error GoTo 0

        '27 строка (10.2), столбец 1.2 - 
        On Error GoTo Err_
        If Me.rb181_14_2_SPR.Checked = True Then
            SetPrivateIni(gAppName, "I_181_14_2_SPR", "1", gBCCASSETFileName)
            bln181_14_2_SPR_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_14_2_SPR", "0", gBCCASSETFileName)
            bln181_14_2_SPR_AUTO = False
        End If
        On Error GoTo 0

        '27 строка (10.2), столбец 1.3 - 
        On Error GoTo Err_
        ' This is the final write. Only after it returns without error does execution reach the
        ' success assignment below.
        If Me.rb181_14_2_OPL.Checked = True Then
            SetPrivateIni(gAppName, "I_181_14_2_OPL", "1", gBCCASSETFileName)
            bln181_14_2_OPL_AUTO = True
        Else
            SetPrivateIni(gAppName, "I_181_14_2_OPL", "0", gBCCASSETFileName)
            bln181_14_2_OPL_AUTO = False
        End If
        On Error GoTo 0

        ' This line runs only when no write raised an error. Assigning the function name sets the
        ' result to True.
        SaveForAutoMode_181I = True
        ' Without this Exit Function, the success path would fall through into Err_. It would
        ' beep, show the error box and overwrite the result with False.
        Exit Function
' Every handled write failure arrives here. Keys written before the failure stay in the file with
' their flags updated. The failing key's flag and everything after it keep their earlier values.
' For example, a failure at I_181_7_4 leaves rows up to 5_10 saved and 7_4 onward unchanged.
Err_:
        ' Beep plays the system sound before the modal message box appears.
        Beep()
        ' Chr(13) & Chr(10) is a carriage return and line feed, which puts the file path and
        ' Err.Description on their own lines. Err still describes the failing call here, because
        ' no other statement has run since the jump.
        MsgBox("Ошибка записи информации в файл " & Chr(13) & Chr(10) & gBCCASSETFileName & Chr(13) & Chr(10) & Err.Description, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        ' Turns off the Err_ handler before leaving. The message box above has already shown the
        ' error text.
        On Error GoTo 0
        ' False tells the caller the save stopped partway. The return value alone does not say
        ' which keys were written before the failure.
        SaveForAutoMode_181I = False
        Exit Function
    End Function
#End Region
#End Region


End Class

' Loads the stored automatic-mode settings into the tuner form's controls, and saves two of them
' back to the settings file. PrepareForAutoMode is the entry point. It calls the section helpers,
' starting with PrepareForAutoMode_181I, and then fills the 173, 138, 117 and 258 areas itself. In
' every area, a checkbox mirrors a per-item _AUTO flag. Where the item has an SPR/OPL radio pair,
' the _SPR_AUTO flag picks the button, and the pair is enabled only while the _AUTO flag is True.
' SaveForAutoMode_UP works in the other direction: it writes the 79_1 and 79_2 checkboxes to the
' INI file and then updates their flags. It reports a failed write with a message box and a False
' result.
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Constants
Imports BCCAS.ErrorHandler
Imports BCCAS.FileOperations
Imports BCCAS.Announce
Imports BCCAS.Files
Imports BCCAS.Crmodule
Imports BCCAS.restoremess
Imports BCCAS.savemes
Imports BCCAS.srvkeycls
Imports BCCAS.systemconstants
Imports BCCAS.NewUserglobals
Imports BCCAS.InitVariables
Imports BCCAS.Frm4498U_Tuner.TunerMatrica

Partial Public Class Frm4498U_Tuner
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the 181 controls into auto-mode editing state from flags held outside this method. It
    ''' first enables the listed group boxes. Then it copies each item's _AUTO flag into the item's
    ''' checkbox. For items with an SPR/OPL pair, it also sets the pair from the flags. It only
    ''' writes to controls and changes no flag. Example: if bln181_2_1_AUTO is False and
    ''' bln181_2_1_SPR_AUTO is True, chk181_2_1 ends clear, both buttons are greyed out, and SPR is
    ''' selected.
    ''' </summary>
    Private Sub PrepareForAutoMode_181I()

        ' The outer 181 box is enabled first. A control inside a disabled container stays unusable
        ' whatever its own Enabled value, so the inner boxes below only respond once this is on.
        gb181I.Enabled = True

        ' Group boxes are switched on unconditionally. Whether the radio buttons inside them
        ' respond is decided later, per item, from the _AUTO flags.
        grb181_2_1.Enabled = True
        grb181_2_20.Enabled = True
        grb181_2_22.Enabled = True
        grb181_2_23.Enabled = True
        grb181_2_24.Enabled = True


        ' The 5_7 block enables its boxes here. The checkboxes and radio pairs inside them are set
        ' further down.
        grb181_5_7_1.Enabled = True
        grb181_5_7_2.Enabled = True
        grb181_5_7_3.Enabled = True
        grb181_5_7_5.Enabled = True
        grb181_5_7_6.Enabled = True
        grb181_5_7_7.Enabled = True
        grb181_5_7_8.Enabled = True
        grb181_5_10.Enabled = True

        ' The 7_x and 8_x boxes hold only a checkbox each. Their contents are set from flags
        ' alone, with no radio pair.
        grb181_7_4.Enabled = True
        grb181_7_8.Enabled = True
        grb181_7_9.Enabled = True

        grb181_8_2_1.Enabled = True
        grb181_8_2_2.Enabled = True
        grb181_8_7.Enabled = True
        grb181_8_8.Enabled = True


        ' The 10_x boxes each contain an SPR/OPL pair. Enabling the box does not make the pair
        ' usable; that is decided per item from its _AUTO flag.
        grb181_10_2_5.Enabled = True
        grb181_10_4.Enabled = True
        grb181_10_5.Enabled = True
        grb181_10_11.Enabled = True
        grb181_10_13.Enabled = True

        grb181_12_1.Enabled = True
        grb181_14_2.Enabled = True

        '==================================================================================================

        chk181_2_1.Checked = bln181_2_1_AUTO

        ' The SPR/OPL pair is usable only while the item is ticked for auto mode. Its selection is
        ' still loaded below even while disabled, so the stored choice shows on greyed-out
        ' buttons.
        rb181_2_1_SPR.Enabled = bln181_2_1_AUTO
        rb181_2_1_OPL.Enabled = bln181_2_1_AUTO

        ' Both buttons are assigned explicitly, so exactly one ends checked: SPR when the flag is
        ' True, OPL when it is False. There is no third state, so a False flag always shows as
        ' OPL.
        If bln181_2_1_SPR_AUTO Then
            rb181_2_1_SPR.Checked = True
            rb181_2_1_OPL.Checked = False
        Else
            rb181_2_1_SPR.Checked = False
            rb181_2_1_OPL.Checked = True
        End If

        '----------------------------------------------------------------------------------------------

        chk181_2_20.Checked = bln181_2_20_AUTO

        ' Same rule as item 2_1: the auto flag decides whether the pair is enabled, and the SPR
        ' flag decides which button is selected.
        rb181_2_20_SPR.Enabled = bln181_2_20_AUTO
        rb181_2_20_OPL.Enabled = bln181_2_20_AUTO

        If bln181_2_20_SPR_AUTO Then
            rb181_2_20_SPR.Checked = True
            rb181_2_20_OPL.Checked = False
        Else
            rb181_2_20_SPR.Checked = False
            rb181_2_20_OPL.Checked = True
        End If
        '----------------------------------------------------------------------------------------------
        chk181_2_22.Checked = bln181_2_22_AUTO

        ' Item 2_22 repeats the pattern. The enable step comes before the selection step, and
        ' either order gives the same final state.
        rb181_2_22_SPR.Enabled = bln181_2_22_AUTO
        rb181_2_22_OPL.Enabled = bln181_2_22_AUTO

        If bln181_2_22_SPR_AUTO Then
            rb181_2_22_SPR.Checked = True
            rb181_2_22_OPL.Checked = False
        Else
            rb181_2_22_SPR.Checked = False
            rb181_2_22_OPL.Checked = True
        End If
        '----------------------------------------------------------------------------------------------
        chk181_2_23.Checked = bln181_2_23_AUTO

        rb181_2_23_SPR.Enabled = bln181_2_23_AUTO
        rb181_2_23_OPL.Enabled = bln181_2_23_AUTO

        If bln181_2_23_SPR_AUTO Then
            rb181_2_23_SPR.Checked = True
            rb181_2_23_OPL.Checked = False
        Else
            rb181_2_23_SPR.Checked = False
            rb181_2_23_OPL.Checked = True
        End If
        '----------------------------------------------------------------------------------------------

        chk181_2_24.Checked = bln181_2_24_AUTO

        rb181_2_24_SPR.Enabled = bln181_2_24_AUTO
        rb181_2_24_OPL.Enabled = bln181_2_24_AUTO

        If bln181_2_24_SPR_AUTO Then
            rb181_2_24_SPR.Checked = True
            rb181_2_24_OPL.Checked = False
        Else
            rb181_2_24_SPR.Checked = False
            rb181_2_24_OPL.Checked = True
        End If

        '==================================================================================================
        chk181_5_7_1.Checked = bln181_5_7_1_AUTO

        ' Items 5_7_1 to 5_7_4 use the pair pattern. Items 5_7_5 to 5_7_8, which follow, have only
        ' a checkbox.
        rb181_5_7_1_SPR.Enabled = bln181_5_7_1_AUTO
        rb181_5_7_1_OPL.Enabled = bln181_5_7_1_AUTO

        If bln181_5_7_1_SPR_AUTO Then
            rb181_5_7_1_SPR.Checked = True
            rb181_5_7_1_OPL.Checked = False
        Else
            rb181_5_7_1_SPR.Checked = False
            rb181_5_7_1_OPL.Checked = True
        End If

        '----------------------------------------------------------------------------------------------
        chk181_5_7_2.Checked = bln181_5_7_2_AUTO

        rb181_5_7_2_SPR.Enabled = bln181_5_7_2_AUTO
        rb181_5_7_2_OPL.Enabled = bln181_5_7_2_AUTO

        If bln181_5_7_2_SPR_AUTO Then
            rb181_5_7_2_SPR.Checked = True
            rb181_5_7_2_OPL.Checked = False
        Else
            rb181_5_7_2_SPR.Checked = False
            rb181_5_7_2_OPL.Checked = True
        End If
        '----------------------------------------------------------------------------------------------

        chk181_5_7_3.Checked = bln181_5_7_3_AUTO

        rb181_5_7_3_SPR.Enabled = bln181_5_7_3_AUTO
        rb181_5_7_3_OPL.Enabled = bln181_5_7_3_AUTO

        If bln181_5_7_3_SPR_AUTO Then
            rb181_5_7_3_SPR.Checked = True
            rb181_5_7_3_OPL.Checked = False
        Else
            rb181_5_7_3_SPR.Checked = False
            rb181_5_7_3_OPL.Checked = True
        End If
        '----------------------------------------------------------------------------------------------

        chk181_5_7_4.Checked = bln181_5_7_4_AUTO


        ' The 5_7_4 pair follows the same rule as the other pairs in this block.
        rb181_5_7_4_SPR.Enabled = bln181_5_7_4_AUTO
        rb181_5_7_4_OPL.Enabled = bln181_5_7_4_AUTO

        If bln181_5_7_4_SPR_AUTO Then
            rb181_5_7_4_SPR.Checked = True
            rb181_5_7_4_OPL.Checked = False
        Else
            rb181_5_7_4_SPR.Checked = False
            rb181_5_7_4_OPL.Checked = True
        End If
        '----------------------------------------------------------------------------------------------

        chk181_5_7_5.Checked = bln181_5_7_5_AUTO
        ' These are checkbox-only items. The tick mirrors the flag, and no other control is
        ' enabled or disabled for them here.
        chk181_5_7_6.Checked = bln181_5_7_6_AUTO
        chk181_5_7_7.Checked = bln181_5_7_7_AUTO
        chk181_5_7_8.Checked = bln181_5_7_8_AUTO
        '==================================================================================================
        chk181_5_10.Checked = bln181_5_10_AUTO

        '==================================================================================================
        chk181_7_4.Checked = bln181_7_4_AUTO
        '==================================================================================================
        chk181_7_8.Checked = bln181_7_8_AUTO
        ' Items 7_8 and 7_9 are single checkboxes, set directly from their flags.
        chk181_7_9.Checked = bln181_7_9_AUTO
        '==================================================================================================

        chk181_8_2_1.Checked = bln181_8_2_1_AUTO
        ' Items 8_2_1 to 8_8 are also plain checkbox mirrors, with no SPR/OPL choice to load.
        chk181_8_2_2.Checked = bln181_8_2_2_AUTO
        chk181_8_7.Checked = bln181_8_7_AUTO
        chk181_8_8.Checked = bln181_8_8_AUTO

        '==================================================================================================
        chk181_10_2_5.Checked = bln181_10_2_5_AUTO

        ' The 10_x items return to the pair pattern, with the same enable and select rules as the
        ' 2_x group.
        rb181_10_2_5_SPR.Enabled = bln181_10_2_5_AUTO
        rb181_10_2_5_OPL.Enabled = bln181_10_2_5_AUTO

        If bln181_10_2_5_SPR_AUTO Then
            rb181_10_2_5_SPR.Checked = True
            rb181_10_2_5_OPL.Checked = False
        Else
            rb181_10_2_5_SPR.Checked = False
            rb181_10_2_5_OPL.Checked = True
        End If
        '----------------------------------------------------------------------------------------------
        chk181_10_4.Checked = bln181_10_4_AUTO

        rb181_10_4_SPR.Enabled = bln181_10_4_AUTO
        rb181_10_4_OPL.Enabled = bln181_10_4_AUTO

        If bln181_10_4_SPR_AUTO Then
            rb181_10_4_SPR.Checked = True
            rb181_10_4_OPL.Checked = False
        Else
            rb181_10_4_SPR.Checked = False
            rb181_10_4_OPL.Checked = True
        End If
        '----------------------------------------------------------------------------------------------
        chk181_10_5.Checked = bln181_10_5_AUTO

        rb181_10_5_SPR.Enabled = bln181_10_5_AUTO
        rb181_10_5_OPL.Enabled = bln181_10_5_AUTO

        If bln181_10_5_SPR_AUTO Then
            rb181_10_5_SPR.Checked = True
            rb181_10_5_OPL.Checked = False
        Else
            rb181_10_5_SPR.Checked = False
            rb181_10_5_OPL.Checked = True
        End If

        '----------------------------------------------------------------------------------------------

        chk181_10_11.Checked = bln181_10_11_AUTO

        ' Item 10_11 repeats the pattern. A False SPR flag selects OPL.
        rb181_10_11_SPR.Enabled = bln181_10_11_AUTO
        rb181_10_11_OPL.Enabled = bln181_10_11_AUTO

        If bln181_10_11_SPR_AUTO Then
            rb181_10_11_SPR.Checked = True
            rb181_10_11_OPL.Checked = False
        Else
            rb181_10_11_SPR.Checked = False
            rb181_10_11_OPL.Checked = True
        End If

        '----------------------------------------------------------------------------------------
        chk181_10_13.Checked = bln181_10_13_AUTO

        rb181_10_13_SPR.Enabled = bln181_10_13_AUTO
        rb181_10_13_OPL.Enabled = bln181_10_13_AUTO

        If bln181_10_13_SPR_AUTO Then
            rb181_10_13_SPR.Checked = True
            rb181_10_13_OPL.Checked = False
        Else
            rb181_10_13_SPR.Checked = False
            rb181_10_13_OPL.Checked = True
        End If



        '=======================================
        chk181_12_1.Checked = bln181_12_1_AUTO
        '=======================================

        chk181_14_2.Checked = bln181_14_2_AUTO

        ' Item 14_2 is the last one in the 181 section. The method ends here without touching any
        ' control outside the 181 area.
        rb181_14_2_SPR.Enabled = bln181_14_2_AUTO
        rb181_14_2_OPL.Enabled = bln181_14_2_AUTO

        If bln181_14_2_SPR_AUTO Then
            rb181_14_2_SPR.Checked = True
            rb181_14_2_OPL.Checked = False
        Else
            rb181_14_2_SPR.Checked = False
            rb181_14_2_OPL.Checked = True
        End If
        '==================================================================================================
    End Sub
    ''' <summary>
    ''' Entry point for showing the auto-mode settings. It calls three section helpers in order and
    ''' then enables and fills the 173, 138, 117 and 258 controls itself. Every value comes from the
    ''' _AUTO flags, and nothing is read from a file here. The flags therefore need their stored
    ''' values before this runs if the form is to show them.
    ''' </summary>
    Private Sub PrepareForAutoMode()

        ' The 181 helper runs first. It touches none of the controls set later in this method.
        PrepareForAutoMode_181I()
        PrepareForAutoMode_UP()
        PrepareForAutoMode_Resol()

        ' Containers for the remaining sections are enabled unconditionally. The per-item Enabled
        ' settings below then decide which inner controls respond.
        GroupBox1.Enabled = True
        grb173_19_1_1.Enabled = True
        grb173_19_1_2.Enabled = True
        grb173_19_1_3.Enabled = True


        grb138_2_3.Enabled = True
        grb138_2_5.Enabled = True
        grb138_2_6.Enabled = True
        grb138_2_9.Enabled = True

        grb138_3_8.Enabled = True
        grb138_3_10.Enabled = True
        grb138_3_11.Enabled = True
        grb138_3_15.Enabled = True

        grb138_6_5_1.Enabled = True
        grb138_6_5_2.Enabled = True
        grb138_6_5_3.Enabled = True
        grb138_6_5_4.Enabled = True
        grb138_6_5_5.Enabled = True
        grb138_6_5_6.Enabled = True
        grb138_6_5_7.Enabled = True

        grb138_6_12_1.Enabled = True
        grb138_6_12_4.Enabled = True

        grb138_8_4.Enabled = True
        grb138_8_8.Enabled = True

        grb138_9_1_2.Enabled = True

        grb138_9_2_1.Enabled = True
        grb138_9_2_2.Enabled = True
        grb138_9_7.Enabled = True
        grb138_9_8.Enabled = True

        grb138_11_10.Enabled = True

        grb138_12_5.Enabled = True
        grb138_12_6.Enabled = True

        grb138_14_2.Enabled = True

        grb138_16_3.Enabled = True

        gb117_1_3.Enabled = True
        gb117_2_4.Enabled = True


        gb117_3_14.Enabled = True
        gb117_3_15.Enabled = True

        gb117_4_10.Enabled = True

        gb258_2_4.Enabled = True
        gb258_2_7.Enabled = True
        gb258_2_17.Enabled = True


        ' These radio buttons and direction checkboxes are made visible before their state is set.
        ' Visible is independent of Enabled, so they appear even when the item's auto flag later
        ' disables them.
        rb117_1_3_SPR.Visible = True
        rb117_1_3_OPL.Visible = True
        chk117_1_3_1.Visible = True
        chk117_1_3_2.Visible = True

        rb117_2_4_SPR.Visible = True
        rb117_2_4_OPL.Visible = True

        rb258_2_7_SPR.Visible = True
        rb258_2_7_OPL.Visible = True


        '=======================================
        If bln117_1_3_AUTO = True Then


            ' Item 117_1_3 has three levels: the auto tick, the SPR/OPL choice, and two direction
            ' checkboxes. The direction checkboxes are enabled only when auto is on and OPL is
            ' chosen.
            chk117_1_3.Checked = True

            ' With SPR chosen, the direction boxes are disabled and their ticks are left as they
            ' were. Only the OPL branch and the auto-off branch load them from
            ' str117_1_3_DIRECTION_AUTO.
            If bln117_1_3_SPR_AUTO = True Then

                rb117_1_3_SPR.Checked = True
                rb117_1_3_OPL.Checked = False
                chk117_1_3_1.Enabled = False
                chk117_1_3_2.Enabled = False
            Else
                rb117_1_3_SPR.Checked = False
                rb117_1_3_OPL.Checked = True
                chk117_1_3_1.Enabled = True
                chk117_1_3_2.Enabled = True


                ' The direction code maps to the ticks as follows: 0 ticks both boxes, 1 ticks
                ' only chk117_1_3_1, 2 ticks only chk117_1_3_2, and any other value clears both.
                ' Example: a value of 2 leaves chk117_1_3_1 clear and chk117_1_3_2 ticked, with
                ' both enabled for editing.
                Select Case str117_1_3_DIRECTION_AUTO
                    Case 0
                        chk117_1_3_1.Checked = True
                        chk117_1_3_2.Checked = True
                    Case 1
                        chk117_1_3_1.Checked = True
                        chk117_1_3_2.Checked = False
                    Case 2
                        chk117_1_3_1.Checked = False
                        chk117_1_3_2.Checked = True
                    Case Else
                        chk117_1_3_1.Checked = False
                        chk117_1_3_2.Checked = False
                End Select
            End If

            ' The pair is enabled after either auto branch, so the user can switch between SPR and
            ' OPL whenever auto is on.
            rb117_1_3_SPR.Enabled = True
            rb117_1_3_OPL.Enabled = True

        Else

            ' With auto off, the stored SPR/OPL choice and direction are still shown, but every
            ' control of this item is disabled.
            chk117_1_3.Checked = False

            If bln117_1_3_SPR_AUTO = True Then
                rb117_1_3_SPR.Checked = True
                rb117_1_3_OPL.Checked = False
            Else
                rb117_1_3_SPR.Checked = False
                rb117_1_3_OPL.Checked = True
            End If

            rb117_1_3_SPR.Enabled = False
            rb117_1_3_OPL.Enabled = False
            chk117_1_3_1.Enabled = False
            chk117_1_3_2.Enabled = False

            ' This uses the same decoding as the OPL branch, including clearing both boxes for
            ' values outside 0 to 2. Here it runs whichever of SPR or OPL is stored.
            Select Case str117_1_3_DIRECTION_AUTO
                Case 0
                    chk117_1_3_1.Checked = True
                    chk117_1_3_2.Checked = True
                Case 1
                    chk117_1_3_1.Checked = True
                    chk117_1_3_2.Checked = False
                Case 2
                    chk117_1_3_1.Checked = False
                    chk117_1_3_2.Checked = True
                Case Else
                    chk117_1_3_1.Checked = False
                    chk117_1_3_2.Checked = False
            End Select


        End If

        '========================================

        If bln117_3_14_AUTO = True Then
            ' These checkbox-only items are written as If blocks. The result is the same as
            ' assigning the flag directly, as other items do.
            chk117_3_14.Checked = True
        Else
            chk117_3_14.Checked = False
        End If

        If bln117_3_15_AUTO = True Then
            chk117_3_15.Checked = True
        Else
            chk117_3_15.Checked = False
        End If

        If bln117_4_10_AUTO = True Then
            chk117_4_10.Checked = True
        Else
            chk117_4_10.Checked = False
        End If


        ' The 258_2_4 and 258_2_17 ticks mirror their flags. Their group boxes were enabled above
        ' with no further condition.
        If bln258_2_4_AUTO = True Then
            chk258_2_4.Checked = True
        Else
            chk258_2_4.Checked = False
        End If


        If bln258_2_17_AUTO = True Then
            chk258_2_17.Checked = True
        Else
            chk258_2_17.Checked = False
        End If


        ' Item 258_2_7 follows the pair rule: the choice is always loaded, and the pair is enabled
        ' only with auto on.
        If bln258_2_7_AUTO = True Then
            chk258_2_7.Checked = True

            If bln258_2_7_SPR_AUTO = True Then
                rb258_2_7_SPR.Checked = True
                rb258_2_7_OPL.Checked = False
            Else
                rb258_2_7_SPR.Checked = False
                rb258_2_7_OPL.Checked = True
            End If

            rb258_2_7_SPR.Enabled = True
            rb258_2_7_OPL.Enabled = True

        Else

            ' With auto off, the choice is still loaded before the pair is disabled, so the
            ' greyed-out buttons show the saved selection.
            chk258_2_7.Checked = False

            If bln258_2_7_SPR_AUTO = True Then
                rb258_2_7_SPR.Checked = True
                rb258_2_7_OPL.Checked = False
            Else
                rb258_2_7_SPR.Checked = False
                rb258_2_7_OPL.Checked = True
            End If

            rb258_2_7_SPR.Enabled = False
            rb258_2_7_OPL.Enabled = False

        End If


        '========================================

        If bln117_2_4_AUTO = True Then

            ' Item 117_2_4 uses the same structure as 258_2_7. It has no direction checkboxes,
            ' unlike 117_1_3.
            chk117_2_4.Checked = True

            If bln117_2_4_SPR_AUTO = True Then

                rb117_2_4_SPR.Checked = True
                rb117_2_4_OPL.Checked = False

            Else

                rb117_2_4_SPR.Checked = False
                rb117_2_4_OPL.Checked = True

            End If

            rb117_2_4_SPR.Enabled = True
            rb117_2_4_OPL.Enabled = True

        Else

            ' With auto off, the selection is loaded and the pair is left disabled.
            chk117_2_4.Checked = False

            If bln117_2_4_SPR_AUTO = True Then
                rb117_2_4_SPR.Checked = True
                rb117_2_4_OPL.Checked = False
            Else
                rb117_2_4_SPR.Checked = False
                rb117_2_4_OPL.Checked = True
            End If


            rb117_2_4_SPR.Enabled = False
            rb117_2_4_OPL.Enabled = False

        End If

        '========================================
        chk173_19_1_1.Checked = bln173_19_1_1_AUTO
        ' The 173_19_1 items are checkboxes only. Their group boxes were enabled at the start of
        ' this method.
        chk173_19_1_2.Checked = bln173_19_1_2_AUTO
        chk173_19_1_3.Checked = bln173_19_1_3_AUTO
        '==================================================================================================
        chk138_2_3.Checked = bln138_2_3_AUTO

        ' The 138 pairs use the same enable-then-select pattern as the 181 section.
        rb138_2_3_SPR.Enabled = bln138_2_3_AUTO
        rb138_2_3_OPL.Enabled = bln138_2_3_AUTO

        If bln138_2_3_SPR_AUTO Then
            rb138_2_3_SPR.Checked = True
            rb138_2_3_OPL.Checked = False
        Else
            rb138_2_3_SPR.Checked = False
            rb138_2_3_OPL.Checked = True
        End If


        chk138_2_5.Checked = bln138_2_5_AUTO

        rb138_2_5_SPR.Enabled = bln138_2_5_AUTO
        rb138_2_5_OPL.Enabled = bln138_2_5_AUTO

        If bln138_2_5_SPR_AUTO Then
            rb138_2_5_SPR.Checked = True
            rb138_2_5_OPL.Checked = False
        Else
            rb138_2_5_SPR.Checked = False
            rb138_2_5_OPL.Checked = True
        End If

        chk138_2_6.Checked = bln138_2_6_AUTO

        rb138_2_6_SPR.Enabled = bln138_2_6_AUTO
        rb138_2_6_OPL.Enabled = bln138_2_6_AUTO

        If bln138_2_6_SPR_AUTO Then
            rb138_2_6_SPR.Checked = True
            rb138_2_6_OPL.Checked = False
        Else
            rb138_2_6_SPR.Checked = False
            rb138_2_6_OPL.Checked = True
        End If


        ' Item 2_9 is the last pair in the 138_2 group.
        chk138_2_9.Checked = bln138_2_9_AUTO

        rb138_2_9_SPR.Enabled = bln138_2_9_AUTO
        rb138_2_9_OPL.Enabled = bln138_2_9_AUTO

        If bln138_2_9_SPR_AUTO Then
            rb138_2_9_SPR.Checked = True
            rb138_2_9_OPL.Checked = False
        Else
            rb138_2_9_SPR.Checked = False
            rb138_2_9_OPL.Checked = True
        End If
        '==================================================================================================
        chk138_3_8.Checked = bln138_3_8_AUTO

        ' Items 138_3_8 to 138_3_15 are all pairs with identical rules.
        rb138_3_8_SPR.Enabled = bln138_3_8_AUTO
        rb138_3_8_OPL.Enabled = bln138_3_8_AUTO

        If bln138_3_8_SPR_AUTO Then
            rb138_3_8_SPR.Checked = True
            rb138_3_8_OPL.Checked = False
        Else
            rb138_3_8_SPR.Checked = False
            rb138_3_8_OPL.Checked = True
        End If

        chk138_3_10.Checked = bln138_3_10_AUTO

        rb138_3_10_SPR.Enabled = bln138_3_10_AUTO
        rb138_3_10_OPL.Enabled = bln138_3_10_AUTO

        If bln138_3_10_SPR_AUTO Then
            rb138_3_10_SPR.Checked = True
            rb138_3_10_OPL.Checked = False
        Else
            rb138_3_10_SPR.Checked = False
            rb138_3_10_OPL.Checked = True
        End If

        chk138_3_11.Checked = bln138_3_11_AUTO

        rb138_3_11_SPR.Enabled = bln138_3_11_AUTO
        rb138_3_11_OPL.Enabled = bln138_3_11_AUTO

        If bln138_3_11_SPR_AUTO Then
            rb138_3_11_SPR.Checked = True
            rb138_3_11_OPL.Checked = False
        Else
            rb138_3_11_SPR.Checked = False
            rb138_3_11_OPL.Checked = True
        End If


        chk138_3_15.Checked = bln138_3_15_AUTO

        rb138_3_15_SPR.Enabled = bln138_3_15_AUTO
        rb138_3_15_OPL.Enabled = bln138_3_15_AUTO

        If bln138_3_15_SPR_AUTO Then
            rb138_3_15_SPR.Checked = True
            rb138_3_15_OPL.Checked = False
        Else
            rb138_3_15_SPR.Checked = False
            rb138_3_15_OPL.Checked = True
        End If


        '==================================================================================================
        chk138_6_5_1.Checked = bln138_6_5_1_AUTO

        ' Items 6_5_1 to 6_5_3 have pairs; items 6_5_4 to 6_5_7 below have only checkboxes.
        rb138_6_5_1_SPR.Enabled = bln138_6_5_1_AUTO
        rb138_6_5_1_OPL.Enabled = bln138_6_5_1_AUTO

        If bln138_6_5_1_SPR_AUTO Then
            rb138_6_5_1_SPR.Checked = True
            rb138_6_5_1_OPL.Checked = False
        Else
            rb138_6_5_1_SPR.Checked = False
            rb138_6_5_1_OPL.Checked = True
        End If


        chk138_6_5_2.Checked = bln138_6_5_2_AUTO

        rb138_6_5_2_SPR.Enabled = bln138_6_5_2_AUTO
        rb138_6_5_2_OPL.Enabled = bln138_6_5_2_AUTO

        If bln138_6_5_2_SPR_AUTO Then
            rb138_6_5_2_SPR.Checked = True
            rb138_6_5_2_OPL.Checked = False
        Else
            rb138_6_5_2_SPR.Checked = False
            rb138_6_5_2_OPL.Checked = True
        End If

        chk138_6_5_3.Checked = bln138_6_5_3_AUTO

        rb138_6_5_3_SPR.Enabled = bln138_6_5_3_AUTO
        rb138_6_5_3_OPL.Enabled = bln138_6_5_3_AUTO

        If bln138_6_5_3_SPR_AUTO Then
            rb138_6_5_3_SPR.Checked = True
            rb138_6_5_3_OPL.Checked = False
        Else
            rb138_6_5_3_SPR.Checked = False
            rb138_6_5_3_OPL.Checked = True
        End If


        ' The remaining 6_5 items are checkbox mirrors.
        If bln138_6_5_4_AUTO = True Then
            chk138_6_5_4.Checked = True
        Else
            chk138_6_5_4.Checked = False
        End If

        If bln138_6_5_5_AUTO = True Then
            chk138_6_5_5.Checked = True
        Else
            chk138_6_5_5.Checked = False
        End If


        If bln138_6_5_6_AUTO = True Then
            chk138_6_5_6.Checked = True
        Else
            chk138_6_5_6.Checked = False
        End If

        If bln138_6_5_7_AUTO = True Then
            chk138_6_5_7.Checked = True
        Else
            chk138_6_5_7.Checked = False
        End If

        '==================================================================================================
        If bln138_6_12_1_AUTO = True Then
            ' The 6_12 items are checkboxes only.
            chk138_6_12_1.Checked = True
        Else
            chk138_6_12_1.Checked = False
        End If

        If bln138_6_12_4_AUTO = True Then
            chk138_6_12_4.Checked = True
        Else
            chk138_6_12_4.Checked = False
        End If

        '==================================================================================================
        If bln138_8_4_AUTO = True Then
            ' The 8_x items in section 138 are checkboxes only.
            chk138_8_4.Checked = True
        Else
            chk138_8_4.Checked = False
        End If


        If bln138_8_8_AUTO = True Then
            chk138_8_8.Checked = True
        Else
            chk138_8_8.Checked = False
        End If

        '==================================================================================================
        If bln138_9_1_2_AUTO = True Then
            ' The 9_x items are checkboxes only. Their five group boxes were all enabled earlier.
            chk138_9_1_2.Checked = True
        Else
            chk138_9_1_2.Checked = False
        End If

        If bln138_9_2_1_AUTO = True Then
            chk138_9_2_1.Checked = True
        Else
            chk138_9_2_1.Checked = False
        End If

        If bln138_9_2_2_AUTO = True Then
            chk138_9_2_2.Checked = True
        Else
            chk138_9_2_2.Checked = False
        End If


        If bln138_9_7_AUTO = True Then
            chk138_9_7.Checked = True
        Else
            chk138_9_7.Checked = False
        End If


        If bln138_9_8_AUTO = True Then
            chk138_9_8.Checked = True
        Else
            chk138_9_8.Checked = False
        End If


        '==================================================================================================

        chk138_11_10.Checked = bln138_11_10_AUTO

        ' Item 138_11_10 returns to the pair pattern.
        rb138_11_10_SPR.Enabled = bln138_11_10_AUTO
        rb138_11_10_OPL.Enabled = bln138_11_10_AUTO

        If bln138_11_10_SPR_AUTO Then
            rb138_11_10_SPR.Checked = True
            rb138_11_10_OPL.Checked = False
        Else
            rb138_11_10_SPR.Checked = False
            rb138_11_10_OPL.Checked = True
        End If

        '==================================================================================================

        chk138_12_5.Checked = bln138_12_5_AUTO

        ' Items 12_5 and 12_6 are pairs, with the same rules as above.
        rb138_12_5_SPR.Enabled = bln138_12_5_AUTO
        rb138_12_5_OPL.Enabled = bln138_12_5_AUTO

        If bln138_12_5_SPR_AUTO Then
            rb138_12_5_SPR.Checked = True
            rb138_12_5_OPL.Checked = False
        Else
            rb138_12_5_SPR.Checked = False
            rb138_12_5_OPL.Checked = True
        End If


        chk138_12_6.Checked = bln138_12_6_AUTO

        rb138_12_6_SPR.Enabled = bln138_12_6_AUTO
        rb138_12_6_OPL.Enabled = bln138_12_6_AUTO

        If bln138_12_6_SPR_AUTO Then
            rb138_12_6_SPR.Checked = True
            rb138_12_6_OPL.Checked = False
        Else
            rb138_12_6_SPR.Checked = False
            rb138_12_6_OPL.Checked = True
        End If
        '==================================================================================================
        If bln138_14_2_AUTO = True Then
            ' Item 14_2 is a checkbox only.
            chk138_14_2.Checked = True
        Else
            chk138_14_2.Checked = False
        End If

        '==================================================================================================
        chk138_16_3.Checked = bln138_16_3_AUTO

        ' Item 138_16_3 is the last pair. This method has no error handling, so an exception from
        ' any assignment here goes straight to the caller.
        rb138_16_3_SPR.Enabled = bln138_16_3_AUTO
        rb138_16_3_OPL.Enabled = bln138_16_3_AUTO

        If bln138_16_3_SPR_AUTO Then
            rb138_16_3_SPR.Checked = True
            rb138_16_3_OPL.Checked = False
        Else
            rb138_16_3_SPR.Checked = False
            rb138_16_3_OPL.Checked = True
        End If
        '==================================================================================================

    End Sub
    ''' <summary>
    ''' Saves the 79_1 and 79_2 settings, the reverse of loading them. Each checkbox is written to
    ''' the settings file as "1" or "0" under key UP_79_1 or UP_79_2, in the section named by
    ''' Common.gAppName. The matching in-memory flag is set after the write. The function returns
    ''' True when both writes succeed and False after showing an error message.
    ''' </summary>
    Private Function SaveForAutoMode_UP() As Boolean
        ' Error trapping is armed before the first write, so any runtime error in the block jumps
        ' to ERROR_PROBLEM.
        On Error GoTo ERROR_PROBLEM
        'если спец режим ремонта перевода на приём не контролируется
        If chk79_1.Checked = True Then
            ' The file write comes before the flag update. If the write fails, the jump skips the
            ' assignment, and bln79_1_AUTO keeps its previous value.
            INIFILES.SetPrivateIni(Common.gAppName, "UP_79_1", "1", Common.gBCCASSETFileName)
            ' The flag is set only after the write returned, so memory matches what was just
            ' stored.
            bln79_1_AUTO = True
        Else
            INIFILES.SetPrivateIni(Common.gAppName, "UP_79_1", "0", Common.gBCCASSETFileName)
            bln79_1_AUTO = False
        End If
        ' The handler is switched off and then re-armed for the second item. Both items end up
        ' with the same error trap.
        On Error GoTo 0

        On Error GoTo ERROR_PROBLEM
        'если спец режим ремонта перевода на приём не контролируется
        If chk79_2.Checked = True Then
            ' If this second write fails, UP_79_1 has already been saved and its flag updated. A
            ' False result can therefore mean one of the two keys was stored.
            INIFILES.SetPrivateIni(Common.gAppName, "UP_79_2", "1", Common.gBCCASSETFileName)
            bln79_2_AUTO = True
        Else
            ' An unticked box is stored as "0", so the key is always written, never left absent.
            INIFILES.SetPrivateIni(Common.gAppName, "UP_79_2", "0", Common.gBCCASSETFileName)
            bln79_2_AUTO = False
        End If
        On Error GoTo 0

        ' This Return keeps the success path from falling into the error block below.
        Return True
ERROR_PROBLEM:
        ' The error text is kept, then the handler is cleared so that an error while beeping or
        ' showing the message goes to the caller instead of back to this label.
        Dim strErrDescription As String = VB.Err.Description
        On Error GoTo 0
        ' The message names the settings file and the captured error text. No retry is attempted.
        VB.Beep()
        VB.MsgBox("Ошибка записи информации в файл " & vbNewLine & Common.gBCCASSETFileName & vbNewLine & strErrDescription, VB.MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        ' False tells the caller the save did not fully complete. Any flag updated before the
        ' failure stays updated.
        Return False
    End Function

End Class

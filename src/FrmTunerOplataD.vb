''' <summary>
''' Settings dialog for payment-document options, where each option has its own setting for each of
''' three modes (ADD, EDIT, AUTOR). These settings are kept in variables declared outside these
''' methods and written to a private INI file. Each stored value is compared with the digits "0" to
''' "7" and read as three flags: 4 for ADD, 2 for EDIT and 1 for AUTOR. DefValueParam shows the flag
''' of the chosen mode on the checkboxes. Loading the form selects ADD, reports the state of the
''' currency-rate reference and fills the boxes, and each later change of cmbMode refills them for
''' the new mode. Saving passes each checkbox, the mode and the current value through
''' VK.CalcValueForSave, writes the result under its own INI key and copies it back into its
''' variable, so a later mode switch shows what was just saved.
''' </summary>
Public Class FrmTunerOplataD

    ''' <summary>
    ''' Opens FrmTunerVIDOP as a modal dialog. The Tag string set below is the only value this
    ''' handler gives that form, so changing its text changes what the dialog receives from this
    ''' caller.
    ''' </summary>
    Private Sub btnTunerVIDOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerVIDOP.Click
        Dim frm As New FrmTunerVIDOP()
        frm.Tag = "VODOP_FROM_PS"
        frm.ShowDialog()
        ' ShowDialog blocks until the dialog closes. A form shown modally is not disposed when it
        ' closes, so Dispose is called here to release its window and controls before the
        ' reference is dropped.
        frm.Dispose()
        frm = Nothing
    End Sub

    ''' <summary>
    ''' Sets up the form in a fixed order: save permission, starting mode, starting tab, the
    ''' currency-reference warning, and finally the checkbox states for ADD.
    ''' </summary>
    Private Sub FrmTunerOplataD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strValLoadMsg As String = ""
        ' Audit users can still open the dialog and switch modes to look at the flags, but the
        ' save button is disabled, so they cannot write any of the INI keys.
        If BCCAS.Current.User.IsAUDIT Then btnSave.Enabled = False
        ' Index 0 is ADD. If the index actually changes, setting it raises SelectedIndexChanged,
        ' which already runs the ADD mapping. The explicit DefValueParam call at the end fills the
        ' boxes even when no event fires.
        cmbMode.SelectedIndex = 0
        ' Opens on the auto-fill tab, which is enabled for ADD, the mode just selected.
        TabTuner.SelectedTab = TabAutoFill
        'проверка состояния справочника валют: наличия в нем данных
        strValLoadMsg = VK.LastLoadValuta()
        If strValLoadMsg.Trim.Length > 0 Then
            ' A non-empty result is appended to the fixed warning text as the time of the last
            ' update, and the label keeps its default color.
            lbValutaLoad.Text = "(*) Внимание! При расчете используется справочник курсов валют. Последнее обновление справочника производилось: " & strValLoadMsg
        Else
            ' An empty result turns the label red and warns that the currency-rate reference is
            ' empty and that the report data will be unreliable.
            lbValutaLoad.ForeColor = Color.Red
            lbValutaLoad.Text = "(*) Внимание! Справочник курсов валют пуст. Данные отчета будут недостоверные."
        End If
        ' Fills every checkbox from the ADD flag (value 4) of its stored value, matching index 0
        ' chosen above.
        DefValueParam("ADD")
    End Sub

    ''' <summary>
    ''' Writes every option for the mode shown in cmbMode. The mode name comes from the combo index
    ''' through the Select Case below. Any index outside 0 to 2, such as -1 with nothing selected,
    ''' leaves strRegim empty, and that empty string is then passed to every CalcValueForSave call.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim strRegim As String = ""
        Dim strValueForSave As String = ""
        ' The three names produced here are the same strings DefValueParam accepts, so the mode
        ' saved always matches the mode whose flags are on screen.
        Select Case cmbMode.SelectedIndex
            Case 0 : strRegim = "ADD"
            Case 1 : strRegim = "EDIT"
            Case 2 : strRegim = "AUTOR"
        End Select
        ' All writes share one Try. If any key fails, the sequence stops there: keys already
        ' written stay written and their variables stay updated, later keys keep their old file
        ' and memory values, and the success message is not shown.
        Try
            ' Every option goes through the same three steps. VK.CalcValueForSave gets the mode,
            ' the checkbox state and the option's current stored value, and returns the value to
            ' store. That value is written under a fixed key in the gAppName section of
            ' gBCCASSETFileName. Then it replaces the in-memory value, so DefValueParam shows it
            ' if the user switches modes without reopening the form.
            strValueForSave = VK.CalcValueForSave(strRegim, chkInPartner.Checked, blnTunerOplataDAutoFillInPartner)
            ' The key text is what ends up in the file. Renaming it here leaves any value already
            ' stored under the old key untouched, and this write goes to a new entry instead.
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_IN_PARTNER", strValueForSave, gBCCASSETFileName)
            ' The variable is updated only after SetPrivateIni returns. If that write throws, the
            ' variable keeps its old value, which still matches the file.
            blnTunerOplataDAutoFillInPartner = strValueForSave
            ' The control order here differs from the order in DefValueParam. This does no harm,
            ' because each option is written and read on its own without depending on the others.
            strValueForSave = VK.CalcValueForSave(strRegim, chkD_SPR_PRED.Checked, blnTunerOplataDAutoFillD_SPR_PRED)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_D_SPR_PRED", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDAutoFillD_SPR_PRED = strValueForSave
            strValueForSave = VK.CalcValueForSave(strRegim, chkRekv_DOGOVOR.Checked, blnTunerOplataDAutoFillRekvDogovor)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_REKV_DOGOVOR", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDAutoFillRekvDogovor = strValueForSave
            ' The message-display options start here and follow the same three steps. Only the
            ' control, the key and the variable change from block to block.
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgEditPS.Checked, blnTunerOplataDViewMsgEditPS)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_MSG_EDIT_PS", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDViewMsgEditPS = strValueForSave
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgCHECK_F2_R62_G3_DATE_PS.Checked, blnTunerOplataDViewMsgCHECK_F2_R62_G3_DATE_PS)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_MSG_CHECK_F2_R62_G3_DATE_PS", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDViewMsgCHECK_F2_R62_G3_DATE_PS = strValueForSave
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgCHECK_D_END_PS.Checked, blnTunerOplataDViewMsgCHECK_D_END_PS)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_MSG_CHECK_D_END_PS", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDViewMsgCHECK_D_END_PS = strValueForSave
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgCHECK_D_CLOSE_PS.Checked, blnTunerOplataDViewMsgCHECK_D_CLOSE_PS)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_MSG_CHECK_D_CLOSE_PS", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDViewMsgCHECK_D_CLOSE_PS = strValueForSave
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgCHECK_SUMK_PS.Checked, blnTunerOplataDViewMsgCHECK_SUMK_PS)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_MSG_CHECK_SUMK_PS", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDViewMsgCHECK_SUMK_PS = strValueForSave
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgCHECK_TYPE_SCHET.Checked, blnTunerOplataDViewMsgCHECK_TYPE_SCHET)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_MSG_CHECK_TYPE_SCHET", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDViewMsgCHECK_TYPE_SCHET = strValueForSave
            ' The key suffix CHECK_DIR_and_KODOP is mixed-case, unlike most keys, and the control
            ' name uses AND. Copy the key text exactly when editing, because INI key text is what
            ' identifies the entry.
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgCHECK_DIR_AND_KODOP.Checked, blnTunerOplataDViewMsgCHECK_DIR_and_KODOP)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_MSG_CHECK_DIR_and_KODOP", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDViewMsgCHECK_DIR_and_KODOP = strValueForSave
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgCHECK_D_PS.Checked, blnTunerOplataDViewMsgCHECK_D_PS)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_MSG_CHECK_D_PS", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDViewMsgCHECK_D_PS = strValueForSave
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgCHECK_CUR_MONTH.Checked, blnTunerOplataDViewMsgCHECK_CUR_MONTH)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_MSG_CHECK_CUR_MONTH", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDViewMsgCHECK_CUR_MONTH = strValueForSave
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgCHECK_00000.Checked, blnTunerOplataDViewMsgCHECK_00000)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_MSG_CHECK_00000", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDViewMsgCHECK_00000 = strValueForSave
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgCHECK_D_SPR_PRED.Checked, blnTunerOplataDViewMsgCHECK_D_SPR_PRED)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_MSG_CHECK_D_SPR_PRED", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDViewMsgCHECK_D_SPR_PRED = strValueForSave
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgCHECK_D_ACCEPT.Checked, blnTunerOplataDViewMsgCHECK_D_ACCEPT)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_MSG_CHECK_D_ACCEPT", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDViewMsgCHECK_D_ACCEPT = strValueForSave
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgCHECK_402.Checked, blnTunerOplataDViewMsgCHECK_402)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_MSG_CHECK_402", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDViewMsgCHECK_402 = strValueForSave
            ' The duplicate-check options below use keys of the form TUNER_OPLATAD_DOUBLE_CHECK_*,
            ' which do not follow the control names. Match each control to its key by these lines,
            ' not by name.
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgDoublePS.Checked, blnTunerOplataDDoublePS)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_DOUBLE_CHECK_PS", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDDoublePS = strValueForSave
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgDoubleDIRECTION.Checked, blnTunerOplataDDoubleDIRECTION)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_DOUBLE_CHECK_DIRECTION", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDDoubleDIRECTION = strValueForSave
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgDoubleKODOP.Checked, blnTunerOplataDDoubleKODOP)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_DOUBLE_CHECK_KODOP", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDDoubleKODOP = strValueForSave
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgDoubleVALP.Checked, blnTunerOplataDDoubleVALP)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_DOUBLE_CHECK_VALP", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDDoubleVALP = strValueForSave
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgDoubleSUMP.Checked, blnTunerOplataDDoubleSUMP)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_DOUBLE_CHECK_SUMP", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDDoubleSUMP = strValueForSave
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgDoubleVALK.Checked, blnTunerOplataDDoubleVALK)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_DOUBLE_CHECK_VALK", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDDoubleVALK = strValueForSave
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgDoubleSUMK.Checked, blnTunerOplataDDoubleSUMK)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_DOUBLE_CHECK_SUMK", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDDoubleSUMK = strValueForSave
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgDoubleD_REFER.Checked, blnTunerOplataDDoubleD_REFER)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_DOUBLE_CHECK_D_REFER", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDDoubleD_REFER = strValueForSave
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgDoubleVID_USLUG.Checked, blnTunerOplataDDoubleVID_USLUG)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_DOUBLE_CHECK_VID_USLUG", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDDoubleVID_USLUG = strValueForSave
            ' chkAutoFillVID_USLUG is stored under TUNER_OPLATAD_VID_USLUG, apart from the
            ' duplicate-check key for the same field just above. Mixing the two would swap an
            ' auto-fill setting with a duplicate check.
            strValueForSave = VK.CalcValueForSave(strRegim, chkAutoFillVID_USLUG.Checked, blnTunerOplataDAutoFillVID_USLUG)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_VID_USLUG", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDAutoFillVID_USLUG = strValueForSave
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgKONTR_SROK.Checked, blnTunerOplataDViewMsgKONTR_SROK)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_MSG_KONTR_SROK", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDViewMsgKONTR_SROK = strValueForSave
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgIN_PART_BANK.Checked, blnTunerOplataDViewMsgIN_PART_BANK)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_MSG_IN_PART_BANK", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDViewMsgIN_PART_BANK = strValueForSave
            ' SUM_LIMIT is written last here but read in the middle of each DefValueParam block.
            ' Any new option must be added both here and in all three DefValueParam cases, or it
            ' will be saved without being shown, or shown without being saved.
            strValueForSave = VK.CalcValueForSave(strRegim, chkViewMsgCHECK_SUM_LIMIT.Checked, blnTunerOplataDViewMsgCHECK_SUM_LIMIT)
            INIFILES.SetPrivateIni(gAppName, "TUNER_OPLATAD_MSG_CHECK_SUM_LIMIT", strValueForSave, gBCCASSETFileName)
            blnTunerOplataDViewMsgCHECK_SUM_LIMIT = strValueForSave
            ' Reached only when every write above succeeded. The message names the mode by the
            ' combo's visible text, trimmed, and says the settings for that mode were saved.
            MsgBox("Настройки для режима """ & cmbMode.Text.Trim & """ сохранены.", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            Beep()
            ' The error message shows the target file path and the full exception text from
            ' ToString, including the exception type and stack trace.
            MsgBox("Ошибка записи информации в файл " & vbCrLf & gBCCASSETFileName & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the help page for the SUMK check through VK.ViewHelp, passing only a bare file name.
    ''' </summary>
    Private Sub btnHelp_TunerOplataDCheckSUMK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_TunerOplataDCheckSUMK.Click
        VK.ViewHelp("TunerOplataDCheckSUMK.htm")
    End Sub
    ''' <summary>
    ''' Sets every checkbox from its stored value for the given mode. ADD checks the box for "4" to
    ''' "7" (flag 4), EDIT for "2", "3", "6" or "7" (flag 2), and AUTOR for the odd digits (flag 1).
    ''' For example, "6" = 4+2 checks the box in ADD and EDIT but not in AUTOR, and "5" = 4+1 checks
    ''' it in ADD and AUTOR only. Any other value, such as "0" or "8", leaves the box unchecked in
    ''' every mode. A Mode other than these three names changes no box.
    ''' </summary>
    Private Sub DefValueParam(ByVal Mode As String)
        Select Case Mode
            Case "ADD"
                ' Each line sets the box explicitly in both branches. A box left checked from the
                ' previous mode is therefore cleared when its flag is off in the new one.
                If blnTunerOplataDAutoFillInPartner = "4" Or blnTunerOplataDAutoFillInPartner = "5" Or blnTunerOplataDAutoFillInPartner = "6" Or blnTunerOplataDAutoFillInPartner = "7" Then chkInPartner.Checked = True Else chkInPartner.Checked = False
                If blnTunerOplataDAutoFillRekvDogovor = "4" Or blnTunerOplataDAutoFillRekvDogovor = "5" Or blnTunerOplataDAutoFillRekvDogovor = "6" Or blnTunerOplataDAutoFillRekvDogovor = "7" Then chkRekv_DOGOVOR.Checked = True Else chkRekv_DOGOVOR.Checked = False
                If blnTunerOplataDAutoFillD_SPR_PRED = "4" Or blnTunerOplataDAutoFillD_SPR_PRED = "5" Or blnTunerOplataDAutoFillD_SPR_PRED = "6" Or blnTunerOplataDAutoFillD_SPR_PRED = "7" Then chkD_SPR_PRED.Checked = True Else chkD_SPR_PRED.Checked = False

                ' Message-display options use the same flag-4 test as the auto-fill options above,
                ' only on other controls.
                If blnTunerOplataDViewMsgEditPS = "4" Or blnTunerOplataDViewMsgEditPS = "5" Or blnTunerOplataDViewMsgEditPS = "6" Or blnTunerOplataDViewMsgEditPS = "7" Then chkViewMsgEditPS.Checked = True Else chkViewMsgEditPS.Checked = False
                If blnTunerOplataDViewMsgCHECK_F2_R62_G3_DATE_PS = "4" Or blnTunerOplataDViewMsgCHECK_F2_R62_G3_DATE_PS = "5" Or blnTunerOplataDViewMsgCHECK_F2_R62_G3_DATE_PS = "6" Or blnTunerOplataDViewMsgCHECK_F2_R62_G3_DATE_PS = "7" Then chkViewMsgCHECK_F2_R62_G3_DATE_PS.Checked = True Else chkViewMsgCHECK_F2_R62_G3_DATE_PS.Checked = False
                If blnTunerOplataDViewMsgCHECK_D_END_PS = "4" Or blnTunerOplataDViewMsgCHECK_D_END_PS = "5" Or blnTunerOplataDViewMsgCHECK_D_END_PS = "6" Or blnTunerOplataDViewMsgCHECK_D_END_PS = "7" Then chkViewMsgCHECK_D_END_PS.Checked = True Else chkViewMsgCHECK_D_END_PS.Checked = False
                If blnTunerOplataDViewMsgCHECK_D_CLOSE_PS = "4" Or blnTunerOplataDViewMsgCHECK_D_CLOSE_PS = "5" Or blnTunerOplataDViewMsgCHECK_D_CLOSE_PS = "6" Or blnTunerOplataDViewMsgCHECK_D_CLOSE_PS = "7" Then chkViewMsgCHECK_D_CLOSE_PS.Checked = True Else chkViewMsgCHECK_D_CLOSE_PS.Checked = False
                If blnTunerOplataDViewMsgCHECK_SUMK_PS = "4" Or blnTunerOplataDViewMsgCHECK_SUMK_PS = "5" Or blnTunerOplataDViewMsgCHECK_SUMK_PS = "6" Or blnTunerOplataDViewMsgCHECK_SUMK_PS = "7" Then chkViewMsgCHECK_SUMK_PS.Checked = True Else chkViewMsgCHECK_SUMK_PS.Checked = False
                If blnTunerOplataDViewMsgCHECK_TYPE_SCHET = "4" Or blnTunerOplataDViewMsgCHECK_TYPE_SCHET = "5" Or blnTunerOplataDViewMsgCHECK_TYPE_SCHET = "6" Or blnTunerOplataDViewMsgCHECK_TYPE_SCHET = "7" Then chkViewMsgCHECK_TYPE_SCHET.Checked = True Else chkViewMsgCHECK_TYPE_SCHET.Checked = False
                If blnTunerOplataDViewMsgCHECK_DIR_and_KODOP = "4" Or blnTunerOplataDViewMsgCHECK_DIR_and_KODOP = "5" Or blnTunerOplataDViewMsgCHECK_DIR_and_KODOP = "6" Or blnTunerOplataDViewMsgCHECK_DIR_and_KODOP = "7" Then chkViewMsgCHECK_DIR_AND_KODOP.Checked = True Else chkViewMsgCHECK_DIR_AND_KODOP.Checked = False
                If blnTunerOplataDViewMsgCHECK_D_PS = "4" Or blnTunerOplataDViewMsgCHECK_D_PS = "5" Or blnTunerOplataDViewMsgCHECK_D_PS = "6" Or blnTunerOplataDViewMsgCHECK_D_PS = "7" Then chkViewMsgCHECK_D_PS.Checked = True Else chkViewMsgCHECK_D_PS.Checked = False
                If blnTunerOplataDViewMsgCHECK_SUM_LIMIT = "4" Or blnTunerOplataDViewMsgCHECK_SUM_LIMIT = "5" Or blnTunerOplataDViewMsgCHECK_SUM_LIMIT = "6" Or blnTunerOplataDViewMsgCHECK_SUM_LIMIT = "7" Then chkViewMsgCHECK_SUM_LIMIT.Checked = True Else chkViewMsgCHECK_SUM_LIMIT.Checked = False
                If blnTunerOplataDViewMsgCHECK_CUR_MONTH = "4" Or blnTunerOplataDViewMsgCHECK_CUR_MONTH = "5" Or blnTunerOplataDViewMsgCHECK_CUR_MONTH = "6" Or blnTunerOplataDViewMsgCHECK_CUR_MONTH = "7" Then chkViewMsgCHECK_CUR_MONTH.Checked = True Else chkViewMsgCHECK_CUR_MONTH.Checked = False
                If blnTunerOplataDViewMsgCHECK_00000 = "4" Or blnTunerOplataDViewMsgCHECK_00000 = "5" Or blnTunerOplataDViewMsgCHECK_00000 = "6" Or blnTunerOplataDViewMsgCHECK_00000 = "7" Then chkViewMsgCHECK_00000.Checked = True Else chkViewMsgCHECK_00000.Checked = False
                If blnTunerOplataDViewMsgCHECK_D_SPR_PRED = "4" Or blnTunerOplataDViewMsgCHECK_D_SPR_PRED = "5" Or blnTunerOplataDViewMsgCHECK_D_SPR_PRED = "6" Or blnTunerOplataDViewMsgCHECK_D_SPR_PRED = "7" Then chkViewMsgCHECK_D_SPR_PRED.Checked = True Else chkViewMsgCHECK_D_SPR_PRED.Checked = False
                If blnTunerOplataDViewMsgCHECK_D_ACCEPT = "4" Or blnTunerOplataDViewMsgCHECK_D_ACCEPT = "5" Or blnTunerOplataDViewMsgCHECK_D_ACCEPT = "6" Or blnTunerOplataDViewMsgCHECK_D_ACCEPT = "7" Then chkViewMsgCHECK_D_ACCEPT.Checked = True Else chkViewMsgCHECK_D_ACCEPT.Checked = False
                If blnTunerOplataDViewMsgCHECK_402 = "4" Or blnTunerOplataDViewMsgCHECK_402 = "5" Or blnTunerOplataDViewMsgCHECK_402 = "6" Or blnTunerOplataDViewMsgCHECK_402 = "7" Then chkViewMsgCHECK_402.Checked = True Else chkViewMsgCHECK_402.Checked = False
                ' Each duplicate-check box reads its own stored value, so turning one on for a
                ' mode leaves the other duplicate checks as they were.
                If blnTunerOplataDDoublePS = "4" Or blnTunerOplataDDoublePS = "5" Or blnTunerOplataDDoublePS = "6" Or blnTunerOplataDDoublePS = "7" Then chkViewMsgDoublePS.Checked = True Else chkViewMsgDoublePS.Checked = False
                If blnTunerOplataDDoubleDIRECTION = "4" Or blnTunerOplataDDoubleDIRECTION = "5" Or blnTunerOplataDDoubleDIRECTION = "6" Or blnTunerOplataDDoubleDIRECTION = "7" Then chkViewMsgDoubleDIRECTION.Checked = True Else chkViewMsgDoubleDIRECTION.Checked = False
                If blnTunerOplataDDoubleKODOP = "4" Or blnTunerOplataDDoubleKODOP = "5" Or blnTunerOplataDDoubleKODOP = "6" Or blnTunerOplataDDoubleKODOP = "7" Then chkViewMsgDoubleKODOP.Checked = True Else chkViewMsgDoubleKODOP.Checked = False
                If blnTunerOplataDDoubleVALP = "4" Or blnTunerOplataDDoubleVALP = "5" Or blnTunerOplataDDoubleVALP = "6" Or blnTunerOplataDDoubleVALP = "7" Then chkViewMsgDoubleVALP.Checked = True Else chkViewMsgDoubleVALP.Checked = False
                If blnTunerOplataDDoubleSUMP = "4" Or blnTunerOplataDDoubleSUMP = "5" Or blnTunerOplataDDoubleSUMP = "6" Or blnTunerOplataDDoubleSUMP = "7" Then chkViewMsgDoubleSUMP.Checked = True Else chkViewMsgDoubleSUMP.Checked = False
                If blnTunerOplataDDoubleVALK = "4" Or blnTunerOplataDDoubleVALK = "5" Or blnTunerOplataDDoubleVALK = "6" Or blnTunerOplataDDoubleVALK = "7" Then chkViewMsgDoubleVALK.Checked = True Else chkViewMsgDoubleVALK.Checked = False
                If blnTunerOplataDDoubleSUMK = "4" Or blnTunerOplataDDoubleSUMK = "5" Or blnTunerOplataDDoubleSUMK = "6" Or blnTunerOplataDDoubleSUMK = "7" Then chkViewMsgDoubleSUMK.Checked = True Else chkViewMsgDoubleSUMK.Checked = False
                If blnTunerOplataDDoubleD_REFER = "4" Or blnTunerOplataDDoubleD_REFER = "5" Or blnTunerOplataDDoubleD_REFER = "6" Or blnTunerOplataDDoubleD_REFER = "7" Then chkViewMsgDoubleD_REFER.Checked = True Else chkViewMsgDoubleD_REFER.Checked = False
                If blnTunerOplataDDoubleVID_USLUG = "4" Or blnTunerOplataDDoubleVID_USLUG = "5" Or blnTunerOplataDDoubleVID_USLUG = "6" Or blnTunerOplataDDoubleVID_USLUG = "7" Then chkViewMsgDoubleVID_USLUG.Checked = True Else chkViewMsgDoubleVID_USLUG.Checked = False
                ' The VID_USLUG auto-fill box reads its own value, separate from the VID_USLUG
                ' duplicate check on the line above, even though both concern the same field.
                If blnTunerOplataDAutoFillVID_USLUG = "4" Or blnTunerOplataDAutoFillVID_USLUG = "5" Or blnTunerOplataDAutoFillVID_USLUG = "6" Or blnTunerOplataDAutoFillVID_USLUG = "7" Then chkAutoFillVID_USLUG.Checked = True Else chkAutoFillVID_USLUG.Checked = False
                If blnTunerOplataDViewMsgKONTR_SROK = "4" Or blnTunerOplataDViewMsgKONTR_SROK = "5" Or blnTunerOplataDViewMsgKONTR_SROK = "6" Or blnTunerOplataDViewMsgKONTR_SROK = "7" Then chkViewMsgKONTR_SROK.Checked = True Else chkViewMsgKONTR_SROK.Checked = False
                If blnTunerOplataDViewMsgIN_PART_BANK = "4" Or blnTunerOplataDViewMsgIN_PART_BANK = "5" Or blnTunerOplataDViewMsgIN_PART_BANK = "6" Or blnTunerOplataDViewMsgIN_PART_BANK = "7" Then chkViewMsgIN_PART_BANK.Checked = True Else chkViewMsgIN_PART_BANK.Checked = False

            ' EDIT tests flag 2. Of the digits 0 to 7, exactly "2", "3", "6" and "7" have it. For
            ' example, "3" = 2+1 checks the box here and in AUTOR but not in ADD.
            Case "EDIT"
                If blnTunerOplataDAutoFillInPartner = "2" Or blnTunerOplataDAutoFillInPartner = "3" Or blnTunerOplataDAutoFillInPartner = "6" Or blnTunerOplataDAutoFillInPartner = "7" Then chkInPartner.Checked = True Else chkInPartner.Checked = False
                If blnTunerOplataDAutoFillRekvDogovor = "2" Or blnTunerOplataDAutoFillRekvDogovor = "3" Or blnTunerOplataDAutoFillRekvDogovor = "6" Or blnTunerOplataDAutoFillRekvDogovor = "7" Then chkRekv_DOGOVOR.Checked = True Else chkRekv_DOGOVOR.Checked = False
                If blnTunerOplataDAutoFillD_SPR_PRED = "2" Or blnTunerOplataDAutoFillD_SPR_PRED = "3" Or blnTunerOplataDAutoFillD_SPR_PRED = "6" Or blnTunerOplataDAutoFillD_SPR_PRED = "7" Then chkD_SPR_PRED.Checked = True Else chkD_SPR_PRED.Checked = False

                If blnTunerOplataDViewMsgEditPS = "2" Or blnTunerOplataDViewMsgEditPS = "3" Or blnTunerOplataDViewMsgEditPS = "6" Or blnTunerOplataDViewMsgEditPS = "7" Then chkViewMsgEditPS.Checked = True Else chkViewMsgEditPS.Checked = False
                If blnTunerOplataDViewMsgCHECK_F2_R62_G3_DATE_PS = "2" Or blnTunerOplataDViewMsgCHECK_F2_R62_G3_DATE_PS = "3" Or blnTunerOplataDViewMsgCHECK_F2_R62_G3_DATE_PS = "6" Or blnTunerOplataDViewMsgCHECK_F2_R62_G3_DATE_PS = "7" Then chkViewMsgCHECK_F2_R62_G3_DATE_PS.Checked = True Else chkViewMsgCHECK_F2_R62_G3_DATE_PS.Checked = False
                If blnTunerOplataDViewMsgCHECK_D_END_PS = "2" Or blnTunerOplataDViewMsgCHECK_D_END_PS = "3" Or blnTunerOplataDViewMsgCHECK_D_END_PS = "6" Or blnTunerOplataDViewMsgCHECK_D_END_PS = "7" Then chkViewMsgCHECK_D_END_PS.Checked = True Else chkViewMsgCHECK_D_END_PS.Checked = False
                If blnTunerOplataDViewMsgCHECK_D_CLOSE_PS = "2" Or blnTunerOplataDViewMsgCHECK_D_CLOSE_PS = "3" Or blnTunerOplataDViewMsgCHECK_D_CLOSE_PS = "6" Or blnTunerOplataDViewMsgCHECK_D_CLOSE_PS = "7" Then chkViewMsgCHECK_D_CLOSE_PS.Checked = True Else chkViewMsgCHECK_D_CLOSE_PS.Checked = False
                If blnTunerOplataDViewMsgCHECK_SUMK_PS = "2" Or blnTunerOplataDViewMsgCHECK_SUMK_PS = "3" Or blnTunerOplataDViewMsgCHECK_SUMK_PS = "6" Or blnTunerOplataDViewMsgCHECK_SUMK_PS = "7" Then chkViewMsgCHECK_SUMK_PS.Checked = True Else chkViewMsgCHECK_SUMK_PS.Checked = False
                If blnTunerOplataDViewMsgCHECK_TYPE_SCHET = "2" Or blnTunerOplataDViewMsgCHECK_TYPE_SCHET = "3" Or blnTunerOplataDViewMsgCHECK_TYPE_SCHET = "6" Or blnTunerOplataDViewMsgCHECK_TYPE_SCHET = "7" Then chkViewMsgCHECK_TYPE_SCHET.Checked = True Else chkViewMsgCHECK_TYPE_SCHET.Checked = False
                If blnTunerOplataDViewMsgCHECK_DIR_and_KODOP = "2" Or blnTunerOplataDViewMsgCHECK_DIR_and_KODOP = "3" Or blnTunerOplataDViewMsgCHECK_DIR_and_KODOP = "6" Or blnTunerOplataDViewMsgCHECK_DIR_and_KODOP = "7" Then chkViewMsgCHECK_DIR_AND_KODOP.Checked = True Else chkViewMsgCHECK_DIR_AND_KODOP.Checked = False
                If blnTunerOplataDViewMsgCHECK_D_PS = "2" Or blnTunerOplataDViewMsgCHECK_D_PS = "3" Or blnTunerOplataDViewMsgCHECK_D_PS = "6" Or blnTunerOplataDViewMsgCHECK_D_PS = "7" Then chkViewMsgCHECK_D_PS.Checked = True Else chkViewMsgCHECK_D_PS.Checked = False
                If blnTunerOplataDViewMsgCHECK_SUM_LIMIT = "2" Or blnTunerOplataDViewMsgCHECK_SUM_LIMIT = "3" Or blnTunerOplataDViewMsgCHECK_SUM_LIMIT = "6" Or blnTunerOplataDViewMsgCHECK_SUM_LIMIT = "7" Then chkViewMsgCHECK_SUM_LIMIT.Checked = True Else chkViewMsgCHECK_SUM_LIMIT.Checked = False
                If blnTunerOplataDViewMsgCHECK_CUR_MONTH = "2" Or blnTunerOplataDViewMsgCHECK_CUR_MONTH = "3" Or blnTunerOplataDViewMsgCHECK_CUR_MONTH = "6" Or blnTunerOplataDViewMsgCHECK_CUR_MONTH = "7" Then chkViewMsgCHECK_CUR_MONTH.Checked = True Else chkViewMsgCHECK_CUR_MONTH.Checked = False
                If blnTunerOplataDViewMsgCHECK_00000 = "2" Or blnTunerOplataDViewMsgCHECK_00000 = "3" Or blnTunerOplataDViewMsgCHECK_00000 = "6" Or blnTunerOplataDViewMsgCHECK_00000 = "7" Then chkViewMsgCHECK_00000.Checked = True Else chkViewMsgCHECK_00000.Checked = False
                If blnTunerOplataDViewMsgCHECK_D_SPR_PRED = "2" Or blnTunerOplataDViewMsgCHECK_D_SPR_PRED = "3" Or blnTunerOplataDViewMsgCHECK_D_SPR_PRED = "6" Or blnTunerOplataDViewMsgCHECK_D_SPR_PRED = "7" Then chkViewMsgCHECK_D_SPR_PRED.Checked = True Else chkViewMsgCHECK_D_SPR_PRED.Checked = False
                If blnTunerOplataDViewMsgCHECK_D_ACCEPT = "2" Or blnTunerOplataDViewMsgCHECK_D_ACCEPT = "3" Or blnTunerOplataDViewMsgCHECK_D_ACCEPT = "6" Or blnTunerOplataDViewMsgCHECK_D_ACCEPT = "7" Then chkViewMsgCHECK_D_ACCEPT.Checked = True Else chkViewMsgCHECK_D_ACCEPT.Checked = False
                If blnTunerOplataDViewMsgCHECK_402 = "2" Or blnTunerOplataDViewMsgCHECK_402 = "3" Or blnTunerOplataDViewMsgCHECK_402 = "6" Or blnTunerOplataDViewMsgCHECK_402 = "7" Then chkViewMsgCHECK_402.Checked = True Else chkViewMsgCHECK_402.Checked = False
                If blnTunerOplataDDoublePS = "2" Or blnTunerOplataDDoublePS = "3" Or blnTunerOplataDDoublePS = "6" Or blnTunerOplataDDoublePS = "7" Then chkViewMsgDoublePS.Checked = True Else chkViewMsgDoublePS.Checked = False
                If blnTunerOplataDDoubleDIRECTION = "2" Or blnTunerOplataDDoubleDIRECTION = "3" Or blnTunerOplataDDoubleDIRECTION = "6" Or blnTunerOplataDDoubleDIRECTION = "7" Then chkViewMsgDoubleDIRECTION.Checked = True Else chkViewMsgDoubleDIRECTION.Checked = False
                If blnTunerOplataDDoubleKODOP = "2" Or blnTunerOplataDDoubleKODOP = "3" Or blnTunerOplataDDoubleKODOP = "6" Or blnTunerOplataDDoubleKODOP = "7" Then chkViewMsgDoubleKODOP.Checked = True Else chkViewMsgDoubleKODOP.Checked = False
                If blnTunerOplataDDoubleVALP = "2" Or blnTunerOplataDDoubleVALP = "3" Or blnTunerOplataDDoubleVALP = "6" Or blnTunerOplataDDoubleVALP = "7" Then chkViewMsgDoubleVALP.Checked = True Else chkViewMsgDoubleVALP.Checked = False
                If blnTunerOplataDDoubleSUMP = "2" Or blnTunerOplataDDoubleSUMP = "3" Or blnTunerOplataDDoubleSUMP = "6" Or blnTunerOplataDDoubleSUMP = "7" Then chkViewMsgDoubleSUMP.Checked = True Else chkViewMsgDoubleSUMP.Checked = False
                If blnTunerOplataDDoubleVALK = "2" Or blnTunerOplataDDoubleVALK = "3" Or blnTunerOplataDDoubleVALK = "6" Or blnTunerOplataDDoubleVALK = "7" Then chkViewMsgDoubleVALK.Checked = True Else chkViewMsgDoubleVALK.Checked = False
                If blnTunerOplataDDoubleSUMK = "2" Or blnTunerOplataDDoubleSUMK = "3" Or blnTunerOplataDDoubleSUMK = "6" Or blnTunerOplataDDoubleSUMK = "7" Then chkViewMsgDoubleSUMK.Checked = True Else chkViewMsgDoubleSUMK.Checked = False
                If blnTunerOplataDDoubleD_REFER = "2" Or blnTunerOplataDDoubleD_REFER = "3" Or blnTunerOplataDDoubleD_REFER = "6" Or blnTunerOplataDDoubleD_REFER = "7" Then chkViewMsgDoubleD_REFER.Checked = True Else chkViewMsgDoubleD_REFER.Checked = False
                If blnTunerOplataDDoubleVID_USLUG = "2" Or blnTunerOplataDDoubleVID_USLUG = "3" Or blnTunerOplataDDoubleVID_USLUG = "6" Or blnTunerOplataDDoubleVID_USLUG = "7" Then chkViewMsgDoubleVID_USLUG.Checked = True Else chkViewMsgDoubleVID_USLUG.Checked = False
                If blnTunerOplataDAutoFillVID_USLUG = "2" Or blnTunerOplataDAutoFillVID_USLUG = "3" Or blnTunerOplataDAutoFillVID_USLUG = "6" Or blnTunerOplataDAutoFillVID_USLUG = "7" Then chkAutoFillVID_USLUG.Checked = True Else chkAutoFillVID_USLUG.Checked = False
                If blnTunerOplataDViewMsgKONTR_SROK = "2" Or blnTunerOplataDViewMsgKONTR_SROK = "3" Or blnTunerOplataDViewMsgKONTR_SROK = "6" Or blnTunerOplataDViewMsgKONTR_SROK = "7" Then chkViewMsgKONTR_SROK.Checked = True Else chkViewMsgKONTR_SROK.Checked = False
                If blnTunerOplataDViewMsgIN_PART_BANK = "2" Or blnTunerOplataDViewMsgIN_PART_BANK = "3" Or blnTunerOplataDViewMsgIN_PART_BANK = "6" Or blnTunerOplataDViewMsgIN_PART_BANK = "7" Then chkViewMsgIN_PART_BANK.Checked = True Else chkViewMsgIN_PART_BANK.Checked = False

            ' AUTOR tests flag 1, that is, the odd digits. They are listed as 1, 5, 3, 7, and the
            ' order inside the Or chain does not change the result. The four auto-fill boxes set
            ' at the top of this block are cleared again by cmbMode_SelectedIndexChanged right
            ' after this call, so their AUTOR flags are loaded but not left on screen.
            Case "AUTOR"
                If blnTunerOplataDAutoFillInPartner = "1" Or blnTunerOplataDAutoFillInPartner = "5" Or blnTunerOplataDAutoFillInPartner = "3" Or blnTunerOplataDAutoFillInPartner = "7" Then chkInPartner.Checked = True Else chkInPartner.Checked = False
                If blnTunerOplataDAutoFillRekvDogovor = "1" Or blnTunerOplataDAutoFillRekvDogovor = "5" Or blnTunerOplataDAutoFillRekvDogovor = "3" Or blnTunerOplataDAutoFillRekvDogovor = "7" Then chkRekv_DOGOVOR.Checked = True Else chkRekv_DOGOVOR.Checked = False
                If blnTunerOplataDAutoFillD_SPR_PRED = "1" Or blnTunerOplataDAutoFillD_SPR_PRED = "5" Or blnTunerOplataDAutoFillD_SPR_PRED = "3" Or blnTunerOplataDAutoFillD_SPR_PRED = "7" Then chkD_SPR_PRED.Checked = True Else chkD_SPR_PRED.Checked = False

                If blnTunerOplataDViewMsgEditPS = "1" Or blnTunerOplataDViewMsgEditPS = "5" Or blnTunerOplataDViewMsgEditPS = "3" Or blnTunerOplataDViewMsgEditPS = "7" Then chkViewMsgEditPS.Checked = True Else chkViewMsgEditPS.Checked = False
                If blnTunerOplataDViewMsgCHECK_F2_R62_G3_DATE_PS = "1" Or blnTunerOplataDViewMsgCHECK_F2_R62_G3_DATE_PS = "5" Or blnTunerOplataDViewMsgCHECK_F2_R62_G3_DATE_PS = "3" Or blnTunerOplataDViewMsgCHECK_F2_R62_G3_DATE_PS = "7" Then chkViewMsgCHECK_F2_R62_G3_DATE_PS.Checked = True Else chkViewMsgCHECK_F2_R62_G3_DATE_PS.Checked = False
                If blnTunerOplataDViewMsgCHECK_D_END_PS = "1" Or blnTunerOplataDViewMsgCHECK_D_END_PS = "5" Or blnTunerOplataDViewMsgCHECK_D_END_PS = "3" Or blnTunerOplataDViewMsgCHECK_D_END_PS = "7" Then chkViewMsgCHECK_D_END_PS.Checked = True Else chkViewMsgCHECK_D_END_PS.Checked = False
                If blnTunerOplataDViewMsgCHECK_D_CLOSE_PS = "1" Or blnTunerOplataDViewMsgCHECK_D_CLOSE_PS = "5" Or blnTunerOplataDViewMsgCHECK_D_CLOSE_PS = "3" Or blnTunerOplataDViewMsgCHECK_D_CLOSE_PS = "7" Then chkViewMsgCHECK_D_CLOSE_PS.Checked = True Else chkViewMsgCHECK_D_CLOSE_PS.Checked = False
                If blnTunerOplataDViewMsgCHECK_SUMK_PS = "1" Or blnTunerOplataDViewMsgCHECK_SUMK_PS = "5" Or blnTunerOplataDViewMsgCHECK_SUMK_PS = "3" Or blnTunerOplataDViewMsgCHECK_SUMK_PS = "7" Then chkViewMsgCHECK_SUMK_PS.Checked = True Else chkViewMsgCHECK_SUMK_PS.Checked = False
                If blnTunerOplataDViewMsgCHECK_TYPE_SCHET = "1" Or blnTunerOplataDViewMsgCHECK_TYPE_SCHET = "5" Or blnTunerOplataDViewMsgCHECK_TYPE_SCHET = "3" Or blnTunerOplataDViewMsgCHECK_TYPE_SCHET = "7" Then chkViewMsgCHECK_TYPE_SCHET.Checked = True Else chkViewMsgCHECK_TYPE_SCHET.Checked = False
                If blnTunerOplataDViewMsgCHECK_DIR_and_KODOP = "1" Or blnTunerOplataDViewMsgCHECK_DIR_and_KODOP = "5" Or blnTunerOplataDViewMsgCHECK_DIR_and_KODOP = "3" Or blnTunerOplataDViewMsgCHECK_DIR_and_KODOP = "7" Then chkViewMsgCHECK_DIR_AND_KODOP.Checked = True Else chkViewMsgCHECK_DIR_AND_KODOP.Checked = False
                If blnTunerOplataDViewMsgCHECK_D_PS = "1" Or blnTunerOplataDViewMsgCHECK_D_PS = "5" Or blnTunerOplataDViewMsgCHECK_D_PS = "3" Or blnTunerOplataDViewMsgCHECK_D_PS = "7" Then chkViewMsgCHECK_D_PS.Checked = True Else chkViewMsgCHECK_D_PS.Checked = False
                If blnTunerOplataDViewMsgCHECK_SUM_LIMIT = "1" Or blnTunerOplataDViewMsgCHECK_SUM_LIMIT = "5" Or blnTunerOplataDViewMsgCHECK_SUM_LIMIT = "3" Or blnTunerOplataDViewMsgCHECK_SUM_LIMIT = "7" Then chkViewMsgCHECK_SUM_LIMIT.Checked = True Else chkViewMsgCHECK_SUM_LIMIT.Checked = False
                If blnTunerOplataDViewMsgCHECK_CUR_MONTH = "1" Or blnTunerOplataDViewMsgCHECK_CUR_MONTH = "5" Or blnTunerOplataDViewMsgCHECK_CUR_MONTH = "3" Or blnTunerOplataDViewMsgCHECK_CUR_MONTH = "7" Then chkViewMsgCHECK_CUR_MONTH.Checked = True Else chkViewMsgCHECK_CUR_MONTH.Checked = False
                If blnTunerOplataDViewMsgCHECK_00000 = "1" Or blnTunerOplataDViewMsgCHECK_00000 = "5" Or blnTunerOplataDViewMsgCHECK_00000 = "3" Or blnTunerOplataDViewMsgCHECK_00000 = "7" Then chkViewMsgCHECK_00000.Checked = True Else chkViewMsgCHECK_00000.Checked = False
                If blnTunerOplataDViewMsgCHECK_D_SPR_PRED = "1" Or blnTunerOplataDViewMsgCHECK_D_SPR_PRED = "5" Or blnTunerOplataDViewMsgCHECK_D_SPR_PRED = "3" Or blnTunerOplataDViewMsgCHECK_D_SPR_PRED = "7" Then chkViewMsgCHECK_D_SPR_PRED.Checked = True Else chkViewMsgCHECK_D_SPR_PRED.Checked = False
                If blnTunerOplataDViewMsgCHECK_D_ACCEPT = "1" Or blnTunerOplataDViewMsgCHECK_D_ACCEPT = "5" Or blnTunerOplataDViewMsgCHECK_D_ACCEPT = "3" Or blnTunerOplataDViewMsgCHECK_D_ACCEPT = "7" Then chkViewMsgCHECK_D_ACCEPT.Checked = True Else chkViewMsgCHECK_D_ACCEPT.Checked = False
                If blnTunerOplataDViewMsgCHECK_402 = "1" Or blnTunerOplataDViewMsgCHECK_402 = "5" Or blnTunerOplataDViewMsgCHECK_402 = "3" Or blnTunerOplataDViewMsgCHECK_402 = "7" Then chkViewMsgCHECK_402.Checked = True Else chkViewMsgCHECK_402.Checked = False
                If blnTunerOplataDDoublePS = "1" Or blnTunerOplataDDoublePS = "5" Or blnTunerOplataDDoublePS = "3" Or blnTunerOplataDDoublePS = "7" Then chkViewMsgDoublePS.Checked = True Else chkViewMsgDoublePS.Checked = False
                If blnTunerOplataDDoubleDIRECTION = "1" Or blnTunerOplataDDoubleDIRECTION = "5" Or blnTunerOplataDDoubleDIRECTION = "3" Or blnTunerOplataDDoubleDIRECTION = "7" Then chkViewMsgDoubleDIRECTION.Checked = True Else chkViewMsgDoubleDIRECTION.Checked = False
                If blnTunerOplataDDoubleKODOP = "1" Or blnTunerOplataDDoubleKODOP = "5" Or blnTunerOplataDDoubleKODOP = "3" Or blnTunerOplataDDoubleKODOP = "7" Then chkViewMsgDoubleKODOP.Checked = True Else chkViewMsgDoubleKODOP.Checked = False
                If blnTunerOplataDDoubleVALP = "1" Or blnTunerOplataDDoubleVALP = "5" Or blnTunerOplataDDoubleVALP = "3" Or blnTunerOplataDDoubleVALP = "7" Then chkViewMsgDoubleVALP.Checked = True Else chkViewMsgDoubleVALP.Checked = False
                If blnTunerOplataDDoubleSUMP = "1" Or blnTunerOplataDDoubleSUMP = "5" Or blnTunerOplataDDoubleSUMP = "3" Or blnTunerOplataDDoubleSUMP = "7" Then chkViewMsgDoubleSUMP.Checked = True Else chkViewMsgDoubleSUMP.Checked = False
                If blnTunerOplataDDoubleVALK = "1" Or blnTunerOplataDDoubleVALK = "5" Or blnTunerOplataDDoubleVALK = "3" Or blnTunerOplataDDoubleVALK = "7" Then chkViewMsgDoubleVALK.Checked = True Else chkViewMsgDoubleVALK.Checked = False
                If blnTunerOplataDDoubleSUMK = "1" Or blnTunerOplataDDoubleSUMK = "5" Or blnTunerOplataDDoubleSUMK = "3" Or blnTunerOplataDDoubleSUMK = "7" Then chkViewMsgDoubleSUMK.Checked = True Else chkViewMsgDoubleSUMK.Checked = False
                If blnTunerOplataDDoubleD_REFER = "1" Or blnTunerOplataDDoubleD_REFER = "5" Or blnTunerOplataDDoubleD_REFER = "3" Or blnTunerOplataDDoubleD_REFER = "7" Then chkViewMsgDoubleD_REFER.Checked = True Else chkViewMsgDoubleD_REFER.Checked = False
                If blnTunerOplataDDoubleVID_USLUG = "1" Or blnTunerOplataDDoubleVID_USLUG = "5" Or blnTunerOplataDDoubleVID_USLUG = "3" Or blnTunerOplataDDoubleVID_USLUG = "7" Then chkViewMsgDoubleVID_USLUG.Checked = True Else chkViewMsgDoubleVID_USLUG.Checked = False
                If blnTunerOplataDAutoFillVID_USLUG = "1" Or blnTunerOplataDAutoFillVID_USLUG = "5" Or blnTunerOplataDAutoFillVID_USLUG = "3" Or blnTunerOplataDAutoFillVID_USLUG = "7" Then chkAutoFillVID_USLUG.Checked = True Else chkAutoFillVID_USLUG.Checked = False
                If blnTunerOplataDViewMsgKONTR_SROK = "1" Or blnTunerOplataDViewMsgKONTR_SROK = "5" Or blnTunerOplataDViewMsgKONTR_SROK = "3" Or blnTunerOplataDViewMsgKONTR_SROK = "7" Then chkViewMsgKONTR_SROK.Checked = True Else chkViewMsgKONTR_SROK.Checked = False
                If blnTunerOplataDViewMsgIN_PART_BANK = "1" Or blnTunerOplataDViewMsgIN_PART_BANK = "5" Or blnTunerOplataDViewMsgIN_PART_BANK = "3" Or blnTunerOplataDViewMsgIN_PART_BANK = "7" Then chkViewMsgIN_PART_BANK.Checked = True Else chkViewMsgIN_PART_BANK.Checked = False

        End Select

    End Sub

    ''' <summary>
    ''' Refills the checkboxes whenever the mode changes. Every branch sets TabAutoFill.Enabled, so
    ''' moving from AUTOR back to ADD or EDIT enables the auto-fill tab again. An index outside 0 to
    ''' 2 changes neither the boxes nor the tab.
    ''' </summary>
    Private Sub cmbMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMode.SelectedIndexChanged
        Select Case cmbMode.SelectedIndex
            Case 0 : DefValueParam("ADD") : TabAutoFill.Enabled = True
            Case 1 : DefValueParam("EDIT") : TabAutoFill.Enabled = True
            ' In AUTOR, the four auto-fill boxes are cleared after DefValueParam has set them, and
            ' their tab is disabled so the user cannot check them again. A save in this mode
            ' therefore passes False for these four options to VK.CalcValueForSave. Putting the
            ' clearing before the DefValueParam call would let the stored AUTOR flags show again.
            Case 2 : DefValueParam("AUTOR") : chkInPartner.Checked = False : chkD_SPR_PRED.Checked = False : chkAutoFillVID_USLUG.Checked = False : chkRekv_DOGOVOR.Checked = False : TabAutoFill.Enabled = False
        End Select
    End Sub

End Class

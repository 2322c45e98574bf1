' Click and drop-down handlers for the main form's report, warning, notice, informer and export
' menus. Nearly every handler builds a new dialog form and shows it modally with ShowDialog, so
' the main window waits until that dialog closes. Nothing is stored in fields here, so every
' opening starts from a fresh instance and keeps no state from earlier clicks. The notice-creation
' items, and the item that opens Frm321P, first check an option flag in Current.Bank.key.Options
' and stop with a warning if it is not set. A few items differ only in the constructor arguments
' they pass, and the rest of the behaviour depends on the current bank's REGNB value, the
' informer's open state and fixed interval codes.
Imports BCCAS
Imports BCCAS.Sprav


Partial Public Class FrmMainNew
    Inherits Form

    ''' <summary>
    ''' The handlers in this file follow one pattern. A new form instance is made on each click, and
    ''' ShowDialog blocks this handler until the user closes it. A filter or selection made in one
    ''' opening therefore cannot carry into the next one unless the opened form stores it somewhere
    ''' itself.
    ''' </summary>
    Private Sub mnuListOplata_Click(sender As Object, e As EventArgs) Handles mnuListOplata.Click
        Dim frm As New FrmOTCHET_OPLATA
        frm.ShowDialog()
    End Sub

    Private Sub mnuListOplataDop_Click(sender As Object, e As EventArgs) Handles mnuListOplataDop.Click
        Dim frm As New FrmOTСHET_OPLATA_2
        frm.ShowDialog()
    End Sub

    Private Sub mnuListOplataAdvance_Click(sender As Object, e As EventArgs) Handles mnuListOplataAdvance.Click
        Dim frm As New FrmOTCHET_OPLATA_ADVANCE
        frm.ShowDialog()
    End Sub

    Private Sub mnuListSprConfirm_Click(sender As Object, e As EventArgs) Handles mnuListSprConfirm.Click
        Dim frm As New FrmOTCHET_SPR_CONFIRM
        frm.ShowDialog()
    End Sub

    Private Sub mnuListPD_Click(sender As Object, e As EventArgs) Handles mnuListPD.Click
        Dim frm As New FrmOTCHET_CONFIRM_DOC
        frm.ShowDialog()
    End Sub

    Private Sub mnuListDoublePD_Click(sender As Object, e As EventArgs) Handles mnuListDoublePD.Click
        Dim frm As New FrmSPR_CONFIRM_DOUBLE
        frm.ShowDialog()
    End Sub

    Private Sub mnuListDoubleDT_Click(sender As Object, e As EventArgs) Handles mnuListDoubleDT.Click
        Dim frm As New FrmSPR_CONFIRM_DOUBLE_GTD
        frm.ShowDialog()
    End Sub
    ''' <summary>
    ''' This form type is also opened from mnuListUKToClose below, and both items pass their sender.
    ''' The clicked menu item is the only thing that differs between the two constructions, so any
    ''' difference in how the form behaves for these items has to come from this argument.
    ''' </summary>
    Private Sub mnuUK_CHECK_F2_R62_G3_DATE_Click(sender As Object, e As EventArgs) Handles mnuUK_CHECK_F2_R62_G3_DATE.Click
        Dim frm As New FrmOTCHET_RESIDENTS_SELECT(sender)
        frm.ShowDialog()
    End Sub

    Private Sub mnuCheckSumPD_Click(sender As Object, e As EventArgs) Handles mnuCheckSumPD.Click
        Dim frm As New FrmPS_CHECK_SUMK
        frm.ShowDialog()
    End Sub

    Private Sub mnuStatOVK_Click(sender As Object, e As EventArgs) Handles mnuStatOVK.Click
        Dim frm As New FrmSTAT_OVK
        frm.ShowDialog()
    End Sub

    Private Sub mnuReportDT_1459_Click(sender As Object, e As EventArgs) Handles mnuReportDT_1459.Click
        Dim frm As New FrmGTD_OTCHET
        frm.ShowDialog()
    End Sub

    Private Sub mnuReportDT_Click(sender As Object, e As EventArgs) Handles mnuReportDT.Click
        Dim frm As New FrmDT_LOAD_REPORT
        frm.ShowDialog()
    End Sub

    Private Sub mnuReportViolations_Click(sender As Object, e As EventArgs) Handles mnuReportViolations.Click
        Dim frm As New FrmOTCHET_VIOLATIONS
        frm.ShowDialog()
    End Sub

    Private Sub mnuSaldoUK_Click(sender As Object, e As EventArgs) Handles mnuSaldoUK.Click
        Dim frm As New FrmPS_SALDO
        frm.ShowDialog()
    End Sub

    Private Sub mnuSaldoDogovor_Click(sender As Object, e As EventArgs) Handles mnuSaldoDogovor.Click
        Dim frm As New FrmDOGOVOR_SALDO
        frm.ShowDialog()
    End Sub

    Private Sub mnuZadolUK_Click(sender As Object, e As EventArgs) Handles mnuZadolUK.Click
        Dim frm As New FrmPS_ZADOL
        frm.ShowDialog()
    End Sub

    Private Sub mnuZadolDogovor_Click(sender As Object, e As EventArgs) Handles mnuZadolDogovor.Click
        Dim frm As New FrmDOGOVOR_ZADOL
        frm.ShowDialog()
    End Sub

    Private Sub mnuReportUK_Click(sender As Object, e As EventArgs) Handles mnuReportUK.Click
        Dim frm As New FrmPS_REPORT
        frm.ShowDialog()
    End Sub

    Private Sub mnuReportDOG_Click(sender As Object, e As EventArgs) Handles mnuReportDOG.Click
        Dim frm As New FrmDOGOVOR_NOUK_REPORT
        frm.ShowDialog()
    End Sub

    Private Sub mnuListPS_Excel_Click(sender As Object, e As EventArgs) Handles mnuListPS_Excel.Click
        Dim frm As New FrmOTCHET_PS_EXCEL
        frm.ShowDialog()
    End Sub

    Private Sub mnuListPS_By_Date_Click(sender As Object, e As EventArgs) Handles mnuListPS_By_Date.Click
        Dim frm As New FrmOTCHET_PS_BY_DATE
        frm.ShowDialog()
    End Sub

    Private Sub mnuVIOLATIONS_173_19_1_EXCEL_Click(sender As Object, e As EventArgs) Handles mnuVIOLATIONS_173_19_1_EXCEL.Click
        Dim frm As New FrmOTCHET_VIOLATIONS_173_19_1_EXCEL
        frm.ShowDialog()
    End Sub

    Private Sub mnuInfOpen_Click(sender As Object, e As EventArgs) Handles mnuInfOpen.Click
        ' Application.OpenForms is searched by the Name property. If a form called FrmVK_INFORMER
        ' is already open, the handler returns without showing or activating anything. The check
        ' depends on the informer's Name staying equal to this literal. If the form is renamed in
        ' the designer, the match fails and a second instance opens.
        For Each f As Form In Application.OpenForms
            If f.Name = "FrmVK_INFORMER" Then
                Exit Sub
            End If
        Next
        ' The informer is reached only when the loop found no match, so at most one instance
        ' opened from this item exists at a time.
        Dim frm As New FrmVK_INFORMER
        frm.ShowDialog()
    End Sub

    Private Sub mnuInfMessages_Click(sender As Object, e As EventArgs) Handles mnuInfMessages.Click
        ' The document path is built by joining gAppBCCASPath and a fixed file name with a
        ' backslash. The folder value must be set before this menu is used, or the path points
        ' somewhere else.
        Dim fName As String = gAppBCCASPath & "\VK_INF_Messages.pdf"
        Try
            ' The viewer call is made with a zero window handle and False. Whatever it throws is
            ' handled below, so a missing file or viewer error never escapes the click event.
            ShowByViewerFromReestr(fName, IntPtr.Zero, False)
        Catch ex As Exception
            ' The failure message includes the full path that was tried, so the user can see which
            ' location was read. The main form's caption is used as the message title.
            BCCAS.Message.Error("Ошибка при открытии файла: " & fName & " .", ex, Me.Text)
        End Try
    End Sub



    ''' <summary>
    ''' The four interval items each pass a single-character code to SetVK_INF_Interval, from "0" to
    ''' "3" in the order they appear here. The code, not the item's caption, is what gets stored or
    ''' acted on. If items are reordered or a new period is added, the codes must stay consistent
    ''' with what SetVK_INF_Interval expects.
    ''' </summary>
    Private Sub mnuInf_30m_Click(sender As Object, e As EventArgs) Handles mnuInf_30m.Click
        SetVK_INF_Interval("0")
    End Sub
    Private Sub mnuInf_1h_Click(sender As Object, e As EventArgs) Handles mnuInf_1h.Click
        SetVK_INF_Interval("1")
    End Sub
    Private Sub mnuInf_1h30m_Click(sender As Object, e As EventArgs) Handles mnuInf_1h30m.Click
        SetVK_INF_Interval("2")
    End Sub

    Private Sub mnuInf3h_Click(sender As Object, e As EventArgs) Handles mnuInf_3h.Click
        SetVK_INF_Interval("3")
    End Sub
    ''' <summary>
    ''' Visibility of mnuWarn_181_8_8 is recalculated every time the warnings drop-down opens, so it
    ''' always reflects the bank that is current at that moment, not the bank at startup.
    ''' </summary>
    Private Sub mnuWarnViolations_DropDownOpening(sender As Object, e As EventArgs) Handles mnuWarnViolations.DropDownOpening
        ' The item is shown only when REGNB starts with the four characters 0436. For example,
        ' "0436..." shows it and "1234..." hides it. Substring(0, 4) needs REGNB to be non-null
        ' and at least four characters long. A shorter value throws ArgumentOutOfRangeException
        ' when the menu opens.
        If Current.Bank.REGNB.Substring(0, 4) = "0436" Then
            Me.mnuWarn_181_8_8.Visible = True
        Else
            Me.mnuWarn_181_8_8.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The warning forms open with no option-flag check, unlike the notice-creation items further
    ''' down.
    ''' </summary>
    Private Sub mnuWarn_173_19_1_Click(sender As Object, e As EventArgs) Handles mnuWarn_173_19_1.Click
        Dim frm As New FrmWARN_173_19_1
        frm.ShowDialog()
    End Sub

    Private Sub mnuWarn_168T_Click(sender As Object, e As EventArgs) Handles mnuWarn_168T.Click
        Dim frm As New FrmWARN_168T
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' This item can only be clicked while it is visible, which the drop-down handler above
    ''' controls. The handler itself does not check the bank code again.
    ''' </summary>
    Private Sub mnuWarn_181_8_8_Click(sender As Object, e As EventArgs) Handles mnuWarn_181_8_8.Click
        Dim frm As New FrmWARN_181_8_8
        frm.ShowDialog()
    End Sub
    Private Sub mnuCheckResidents12MR_Click(sender As Object, e As EventArgs) Handles mnuCheckResidents12MR.Click
        Dim frm As New FrmRESIDENTS_12MR
        frm.ShowDialog()
    End Sub
    Private Sub mnuCheckDT12M_Click(sender As Object, e As EventArgs) Handles mnuCheckDT12M.Click
        Dim frm As New FrmDT_12MR
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The same form type as the F2_R62_G3 date check above is used here. The sender passed in is
    ''' what separates this entry from that one.
    ''' </summary>
    Private Sub mnuListUKToClose_Click(sender As Object, e As EventArgs) Handles mnuListUKToClose.Click
        Dim frm As New FrmOTCHET_RESIDENTS_SELECT(sender)
        frm.ShowDialog()
    End Sub

    Private Sub mnuListUKToOpen_Click(sender As Object, e As EventArgs) Handles mnuListUKToOpen.Click
        Dim frm As New FrmListDogovorForOpenPS
        frm.ShowDialog()
    End Sub

    Private Sub mnuListUKToProlong_Click(sender As Object, e As EventArgs) Handles mnuListUKToProlong.Click
        Dim frm As New FrmOTCHET_PROLONG
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' This is the first of the notice-creation items. Each of them checks
    ''' Bank.OptionType.UVED_RUB_VAL before building its form, and when the flag is missing it shows
    ''' a warning and opens nothing.
    ''' </summary>
    Private Sub MnuUvedArrValRUB_Click_1(sender As Object, e As EventArgs) Handles MnuUvedArrValRUB.Click

        ' HasFlag returns True only when every bit of UVED_RUB_VAL is set in Options. If other
        ' options are set but this one is not, the item is still blocked.
        If Not Current.Bank.key.Options.HasFlag(Bank.OptionType.UVED_RUB_VAL) Then
            ' gOptionsNo is used as a format string, and the option's display name is filled into
            ' its first placeholder. The same name is also used as the warning's title, so the
            ' user sees which option is missing.
            Message.Warning(String.Format(gOptionsNo, Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL)), Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL))
            Exit Sub
        End If

        Dim frm As New FrmUVED_RUB
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The log form for these notices opens without the option check. Past results stay viewable
    ''' even when creation is blocked.
    ''' </summary>
    Private Sub MnuUvedArrValRUBLOG_Click(sender As Object, e As EventArgs) Handles MnuUvedArrValRUBLOG.Click
        Dim frm As New FrmUVED_RUB_LOG
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The tuner form is also not gated, so its settings can be prepared before the option is
    ''' enabled.
    ''' </summary>
    Private Sub MnuTunerUved_RUB_Click(sender As Object, e As EventArgs) Handles MnuTunerUved_RUB.Click
        Dim frm As New FrmTunerUVED_RUB
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The all-rouble notice item checks the same UVED_RUB_VAL flag as the single rouble notice.
    ''' Clearing that one flag therefore blocks every notice-creation item in this group, not just
    ''' the rouble ones.
    ''' </summary>
    Private Sub MnuUVED_ALLRUB_MAKE_Click(sender As Object, e As EventArgs) Handles MnuUVED_ALLRUB_MAKE.Click
        If Not Current.Bank.key.Options.HasFlag(Bank.OptionType.UVED_RUB_VAL) Then
            Message.Warning(String.Format(gOptionsNo, Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL)), Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL))
            Exit Sub
        End If
        Dim frm As New FrmUVED_ALL_RUB
        frm.ShowDialog()
    End Sub

    Private Sub MnuUVED_ALLRUB_LOG_Click(sender As Object, e As EventArgs) Handles MnuUVED_ALLRUB_LOG.Click
        Dim frm As New FrmUVED_ALL_RUB_LOG
        frm.ShowDialog()
    End Sub

    Private Sub MnuUVED_ALLRUB_TUNER_Click(sender As Object, e As EventArgs) Handles MnuUVED_ALLRUB_TUNER.Click
        Dim frm As New FrmTunerUVED_ALL_RUB
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The currency notice uses the same UVED_RUB_VAL gate. There is no separate flag for currency
    ''' notices in this code.
    ''' </summary>
    Private Sub MnuUved_VAL_Click(sender As Object, e As EventArgs) Handles MnuUved_VAL.Click
        If Not Current.Bank.key.Options.HasFlag(Bank.OptionType.UVED_RUB_VAL) Then
            Message.Warning(String.Format(gOptionsNo, Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL)), Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL))
            Exit Sub
        End If
        Dim frm As New FrmUVED_VAL
        frm.ShowDialog()
    End Sub

    Private Sub MnuUved_VAL_LOG_Click(sender As Object, e As EventArgs) Handles MnuUved_VAL_LOG.Click
        Dim frm As New FrmUVED_VAL_LOG
        frm.ShowDialog()
    End Sub

    Private Sub MnuTunerUved_VAL_Click(sender As Object, e As EventArgs) Handles MnuTunerUved_VAL.Click
        Dim frm As New FrmTunerUVED_VAL
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The bulk currency notice is gated the same way, while its log and tuner items below are not.
    ''' </summary>
    Private Sub MnuUVED_ALLVAL_MAKE_Click(sender As Object, e As EventArgs) Handles MnuUVED_ALLVAL_MAKE.Click
        If Not Current.Bank.key.Options.HasFlag(Bank.OptionType.UVED_RUB_VAL) Then
            Message.Warning(String.Format(gOptionsNo, Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL)), Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL))
            Exit Sub
        End If

        Dim frm As New FrmUVED_ALL_VAL
        frm.ShowDialog()
    End Sub

    Private Sub MnuUVED_ALLVAL_LOG_Click(sender As Object, e As EventArgs) Handles MnuUVED_ALLVAL_LOG.Click
        Dim frm As New FrmUVED_ALL_VAL_LOG
        frm.ShowDialog()
    End Sub

    Private Sub MnuUVED_ALLVAL_TUNER_Click(sender As Object, e As EventArgs) Handles MnuUVED_ALLVAL_TUNER.Click
        Dim frm As New FrmTunerUVED_ALL_VAL
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The saldo letter is also gated on UVED_RUB_VAL, and the warning text is built from that
    ''' option's name in the same way.
    ''' </summary>
    Private Sub MnuLetter_Saldo_Click(sender As Object, e As EventArgs) Handles MnuLetter_Saldo.Click
        If Not Current.Bank.key.Options.HasFlag(Bank.OptionType.UVED_RUB_VAL) Then
            Message.Warning(String.Format(gOptionsNo, Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL)), Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL))
            Exit Sub
        End If

        Dim frm As New FrmUVED_SALDO
        frm.ShowDialog()
    End Sub

    Private Sub MnuLetter_Saldo_Log_Click(sender As Object, e As EventArgs) Handles MnuLetter_Saldo_Log.Click
        Dim frm As New FrmUVED_SALDO_LOG
        frm.ShowDialog()
    End Sub

    Private Sub MnuTunerLetter_Saldo_Click(sender As Object, e As EventArgs) Handles MnuTunerLetter_Saldo.Click
        Dim frm As New FrmTunerUVED_SALDO
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The end-of-PS letter is gated the same way. Its log and tuner entries follow without a
    ''' check.
    ''' </summary>
    Private Sub MnuLetter_EndPS_Click(sender As Object, e As EventArgs) Handles MnuLetter_EndPS.Click
        If Not Current.Bank.key.Options.HasFlag(Bank.OptionType.UVED_RUB_VAL) Then
            Message.Warning(String.Format(gOptionsNo, Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL)), Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL))
            Exit Sub
        End If

        Dim frm As New FrmUVED_ENDPS
        frm.ShowDialog()
    End Sub

    Private Sub MnuLetter_EndPS_Log_Click(sender As Object, e As EventArgs) Handles MnuLetter_EndPS_Log.Click
        Dim frm As New FrmUVED_ENDPS_LOG
        frm.ShowDialog()
    End Sub

    Private Sub MnuTunerLetter_EndPS_Click(sender As Object, e As EventArgs) Handles MnuTunerLetter_EndPS.Click
        Dim frm As New FrmTunerUVED_ENDPS
        frm.ShowDialog()
    End Sub

    Private Sub MnuLetter_All_EndPS_Click(sender As Object, e As EventArgs) Handles MnuLetter_All_EndPS.Click
        If Not Current.Bank.key.Options.HasFlag(Bank.OptionType.UVED_RUB_VAL) Then
            Message.Warning(String.Format(gOptionsNo, Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL)), Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL))
            Exit Sub
        End If

        Dim frm As New FrmUVED_ALL_ENDPS
        frm.ShowDialog()
    End Sub

    Private Sub MnuLetter_All_EndPS_Log_Click(sender As Object, e As EventArgs) Handles MnuLetter_All_EndPS_Log.Click
        Dim frm As New FrmUVED_ALL_ENDPS_LOG
        frm.ShowDialog()
    End Sub

    Private Sub MnuTunerLetter_All_EndPS_Click(sender As Object, e As EventArgs) Handles MnuTunerLetter_All_EndPS.Click
        Dim frm As New FrmTunerUVED_ALL_ENDPS
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The violations notice uses the same gate and warning. It is the first of the two
    ''' violation-related groups.
    ''' </summary>
    Private Sub MnuUved_VIOLATIONS_Click(sender As Object, e As EventArgs) Handles MnuUved_VIOLATIONS.Click
        If Not Current.Bank.key.Options.HasFlag(Bank.OptionType.UVED_RUB_VAL) Then
            Message.Warning(String.Format(gOptionsNo, Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL)), Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL))
            Exit Sub
        End If
        Dim frm As New FrmUVED_VIOLATIONS
        frm.ShowDialog()
    End Sub
    Private Sub MnuUved_VIOLATIONS_LOG_Click(sender As Object, e As EventArgs) Handles MnuUved_VIOLATIONS_LOG.Click
        Dim frm As New FrmUVED_VIOLATIONS_LOG
        frm.ShowDialog()
    End Sub

    Private Sub MnuTunerUved_VIOLATIONS_Click(sender As Object, e As EventArgs) Handles MnuTunerUved_VIOLATIONS.Click
        Dim frm As New FrmTunerUVED_VIOLATIONS
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The no-violations notice is a separate form from the violations notice, with its own log and
    ''' tuner, but it shares the same option flag.
    ''' </summary>
    Private Sub MnuUved_NO_VIOLATIONS_Click(sender As Object, e As EventArgs) Handles MnuUved_NO_VIOLATIONS.Click
        If Not Current.Bank.key.Options.HasFlag(Bank.OptionType.UVED_RUB_VAL) Then
            Message.Warning(String.Format(gOptionsNo, Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL)), Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL))
            Exit Sub
        End If

        Dim frm As New FrmUVED_NO_VIOLATIONS
        frm.ShowDialog()
    End Sub

    Private Sub MnuUved_NO_VIOLATIONS_LOG_Click(sender As Object, e As EventArgs) Handles MnuUved_NO_VIOLATIONS_LOG.Click
        Dim frm As New FrmUVED_NO_VIOLATIONS_LOG
        frm.ShowDialog()
    End Sub

    Private Sub MnuTunerUved_NO_VIOLATIONS_Click(sender As Object, e As EventArgs) Handles MnuTunerUved_NO_VIOLATIONS.Click
        Dim frm As New FrmTunerUVED_NO_VIOLATIONS
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' MnuUved_DT opens FrmUVED_ALL_DT, the bulk form, even though the menu item name has no ALL in
    ''' it.
    ''' </summary>
    Private Sub MnuUved_DT_Click(sender As Object, e As EventArgs) Handles MnuUved_DT.Click
        If Not Current.Bank.key.Options.HasFlag(Bank.OptionType.UVED_RUB_VAL) Then
            Message.Warning(String.Format(gOptionsNo, Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL)), Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL))
            Exit Sub
        End If

        Dim frm As New FrmUVED_ALL_DT
        frm.ShowDialog()
    End Sub

    Private Sub MnuUVED_ALLDT_LOG_Click(sender As Object, e As EventArgs) Handles MnuUVED_ALLDT_LOG.Click
        Dim frm As New FrmUVED_ALL_DT_LOG
        frm.ShowDialog()
    End Sub

    Private Sub MnuUVED_ALLDT_TUNER_Click(sender As Object, e As EventArgs) Handles MnuUVED_ALLDT_TUNER.Click
        Dim frm As New FrmTunerUVED_ALL_DT
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' MnuUved_STAT likewise opens the bulk FrmUVED_ALL_STAT form after the same option check.
    ''' </summary>
    Private Sub MnuUved_STAT_Click(sender As Object, e As EventArgs) Handles MnuUved_STAT.Click
        If Not Current.Bank.key.Options.HasFlag(Bank.OptionType.UVED_RUB_VAL) Then
            Message.Warning(String.Format(gOptionsNo, Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL)), Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL))
            Exit Sub
        End If

        Dim frm As New FrmUVED_ALL_STAT
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The Handles clause names MnuUVED_AllSTAT_LOG, with different letter case from the method
    ''' name. VB identifiers are case-insensitive, so the binding still matches the control.
    ''' </summary>
    Private Sub MnuUVED_ALLSTAT_LOG_Click(sender As Object, e As EventArgs) Handles MnuUVED_AllSTAT_LOG.Click
        Dim frm As New FrmUVED_ALL_STAT_LOG
        frm.ShowDialog()
    End Sub

    Private Sub MnuUVED_ALLSTAT_TUNER_Click(sender As Object, e As EventArgs) Handles MnuUVED_AllSTAT_TUNER.Click
        Dim frm As New FrmTunerUVED_ALL_STAT
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The 173_19_1 notice is gated on UVED_RUB_VAL like the others. It opens the bulk
    ''' FrmUVED_ALL_173_19_1 form.
    ''' </summary>
    Private Sub MnuUved_173_19_1_Click(sender As Object, e As EventArgs) Handles MnuUved_173_19_1.Click
        If Not Current.Bank.key.Options.HasFlag(Bank.OptionType.UVED_RUB_VAL) Then
            Message.Warning(String.Format(gOptionsNo, Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL)), Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL))
            Exit Sub
        End If

        Dim frm As New FrmUVED_ALL_173_19_1
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Despite its name, this handler opens the log form FrmUVED_ALL_173_19_1_LOG. The Handles
    ''' clause, not the method name, decides which menu item triggers it.
    ''' </summary>
    Private Sub MnuUVED_ALL_173_19_1_Click(sender As Object, e As EventArgs) Handles MnuUVED_ALL_173_19_1.Click
        Dim frm As New FrmUVED_ALL_173_19_1_LOG
        frm.ShowDialog()
    End Sub

    Private Sub MnuUVED_ALL_173_19_1_TUNER_Click(sender As Object, e As EventArgs) Handles MnuUVED_ALL_173_19_1_TUNER.Click
        Dim frm As New FrmTunerUVED_ALL_173_19_1
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The SROK variant has its own form, log and tuner, but the same option gate.
    ''' </summary>
    Private Sub MnuUved_173_19_1_SROK_Click(sender As Object, e As EventArgs) Handles MnuUved_173_19_1_SROK.Click
        If Not Current.Bank.key.Options.HasFlag(Bank.OptionType.UVED_RUB_VAL) Then
            Message.Warning(String.Format(gOptionsNo, Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL)), Bank.GetOptionTypeName(Bank.OptionType.UVED_RUB_VAL))
            Exit Sub
        End If

        Dim frm As New FrmUVED_ALL_173_19_1_SROK
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' This handler also opens a log form, FrmUVED_ALL_173_19_1_SROK_LOG, even though its name has
    ''' no LOG in it.
    ''' </summary>
    Private Sub MnuUVED_ALL_173_19_1_SROK_Click(sender As Object, e As EventArgs) Handles MnuUVED_ALL_173_19_1_SROK.Click
        Dim frm As New FrmUVED_ALL_173_19_1_SROK_LOG
        frm.ShowDialog()
    End Sub

    Private Sub MnuUVED_ALL_173_19_1_SROK_TUNER_Click(sender As Object, e As EventArgs) Handles MnuUVED_ALL_173_19_1_SROK_TUNER.Click
        Dim frm As New FrmTunerUVED_ALL_173_19_1_SROK
        frm.ShowDialog()
    End Sub
    ''' <summary>
    ''' This item checks a different flag, V321_Verh, with the same warning pattern. Changing
    ''' UVED_RUB_VAL has no effect on it.
    ''' </summary>
    Private Sub mnu321P_Click(sender As Object, e As EventArgs) Handles mnu321P.Click
        If Not Current.Bank.key.Options.HasFlag(Bank.OptionType.V321_Verh) Then
            Message.Warning(String.Format(gOptionsNo, Bank.GetOptionTypeName(Bank.OptionType.V321_Verh)), Bank.GetOptionTypeName(Bank.OptionType.V321_Verh))
            Exit Sub
        End If
        Dim frm As New Frm321P
        frm.ShowDialog()
    End Sub

    Private Sub mnuVBKContract_s10a_Click(sender As Object, e As EventArgs) Handles mnuVBKContract_s10a.Click
        ' The integer argument is the only difference between each pair of VBK items. The Contract
        ' items pass 0 and the Credit items pass 1, and the s10a, s8A and s102 forms all follow
        ' this pattern.
        Dim frm As New FrmSendCB_s10a(0)
        frm.ShowDialog()
    End Sub

    Private Sub mnuVBKCredit_s10a_Click(sender As Object, e As EventArgs) Handles mnuVBKCredit_s10a.Click
        Dim frm As New FrmSendCB_s10a(1)
        frm.ShowDialog()
    End Sub

    Private Sub mnuVBKContract_s8A_Click(sender As Object, e As EventArgs) Handles mnuVBKContract_s8A.Click
        Dim frm As New FrmSendCB_s8A(0)
        frm.ShowDialog()
    End Sub

    Private Sub mnuVBKCredit_s8A_Click(sender As Object, e As EventArgs) Handles mnuVBKCredit_s8A.Click
        Dim frm As New FrmSendCB_s8A(1)
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The handler is named for s8A but is bound to mnuVBKLOG. It opens the shared log form with -1
    ''' for both constructor arguments, unlike the 0 or 1 passed to the sending forms.
    ''' </summary>
    Private Sub mnuVBKLOG_s8A_Click(sender As Object, e As EventArgs) Handles mnuVBKLOG.Click
        Dim frm As New FrmSendCB_LOG(-1, -1)
        frm.ShowDialog()
    End Sub

    Private Sub mnuVBKContract_s102_Click(sender As Object, e As EventArgs) Handles mnuVBKContract_s102.Click
        Dim frm As New FrmSendCB_s102(0)
        frm.ShowDialog()
    End Sub

    Private Sub mnuVBKCredit_s102_Click(sender As Object, e As EventArgs) Handles mnuVBKCredit_s102.Click
        Dim frm As New FrmSendCB_s102(1)
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The transport archive form takes no arguments and is shared by all the VBK sending variants
    ''' above.
    ''' </summary>
    Private Sub mnuVBKTransportArch_Click(sender As Object, e As EventArgs) Handles mnuVBKTransportArch.Click
        Dim frm As New FrmSendCB_ARJ
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The ESVT group has make, archive, journal, UV, receipt and receipt-journal items. Each one
    ''' opens its own Frm4512U_ESVT form class with no arguments.
    ''' </summary>
    Private Sub mnuESVT_Make_Click(sender As Object, e As EventArgs) Handles mnuESVT_Make.Click
        Dim frm As New Frm4512U_ESVT()
        frm.ShowDialog()
    End Sub

    Private Sub mnuESVT_Arj_Click(sender As Object, e As EventArgs) Handles mnuESVT_Arj.Click
        Dim frm As New Frm4512U_ESVT_ARJ()
        frm.ShowDialog()
    End Sub

    Private Sub mnuESVT_Journal_Click(sender As Object, e As EventArgs) Handles mnuESVT_Journal.Click
        Dim frm As New Frm4512U_ESVT_JOURNAL()
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The UV item opens the ..._ARJ_KVIT form, not a form with UV in its name. The same mapping is
    ''' used for the ESKR, ECVT, ECKR and 788P groups.
    ''' </summary>
    Private Sub mnuESVT_UV_Click(sender As Object, e As EventArgs) Handles mnuESVT_UV.Click
        Dim frm As New Frm4512U_ESVT_ARJ_KVIT()
        frm.ShowDialog()
    End Sub

    Private Sub mnuESVT_Kvit_Click(sender As Object, e As EventArgs) Handles mnuESVT_Kvit.Click
        Dim frm As New Frm4512U_ESVT_KVIT()
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Only the ESVT and ECVT groups have a receipt-journal item (JOURNAL_KVIT_RECEIVE). ESKR and
    ''' ECKR end with the plain receipt form.
    ''' </summary>
    Private Sub mnuESVT_Journal_Kvit_Click(sender As Object, e As EventArgs) Handles mnuESVT_Journal_Kvit.Click
        Dim frm As New Frm4512U_ESVT_JOURNAL_KVIT_RECEIVE()
        frm.ShowDialog()
    End Sub

    Private Sub mnuESKR_Make_Click(sender As Object, e As EventArgs) Handles mnuESKR_Make.Click
        Dim frm As New Frm4512U_ESKR()
        frm.ShowDialog()
    End Sub

    Private Sub mnuESKR_Arj_Click(sender As Object, e As EventArgs) Handles mnuESKR_Arj.Click
        Dim frm As New Frm4512U_ESKR_ARJ()
        frm.ShowDialog()
    End Sub

    Private Sub mnuESKR_Journal_Click(sender As Object, e As EventArgs) Handles mnuESKR_Journal.Click
        Dim frm As New Frm4512U_ESKR_JOURNAL()
        frm.ShowDialog()
    End Sub

    Private Sub mnuESKR_UV_Click(sender As Object, e As EventArgs) Handles mnuESKR_UV.Click
        Dim frm As New Frm4512U_ESKR_ARJ_KVIT()
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' This is the last ESKR entry. This group has no receipt-journal form.
    ''' </summary>
    Private Sub mnuESKR_Kvit_Click(sender As Object, e As EventArgs) Handles mnuESKR_Kvit.Click
        Dim frm As New Frm4512U_ESKR_KVIT()
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The ECVT group mirrors the ESVT layout item for item, using its own Frm4512U_ECVT form
    ''' classes.
    ''' </summary>
    Private Sub mnuECVT_Make_Click(sender As Object, e As EventArgs) Handles mnuECVT_Make.Click
        Dim frm As New Frm4512U_ECVT()
        frm.ShowDialog()
    End Sub

    Private Sub mnuECVT_Arj_Click(sender As Object, e As EventArgs) Handles mnuECVT_Arj.Click
        Dim frm As New Frm4512U_ECVT_ARJ()
        frm.ShowDialog()
    End Sub

    Private Sub mnuEСVT_Journal_Click(sender As Object, e As EventArgs) Handles mnuEСVT_Journal.Click
        Dim frm As New Frm4512U_ECVT_JOURNAL()
        frm.ShowDialog()
    End Sub

    Private Sub mnuECVT_UV_Click(sender As Object, e As EventArgs) Handles mnuECVT_UV.Click
        Dim frm As New Frm4512U_ECVT_ARJ_KVIT()
        frm.ShowDialog()
    End Sub

    Private Sub mnuECVT_Kvit_Click(sender As Object, e As EventArgs) Handles mnuECVT_Kvit.Click
        Dim frm As New Frm4512U_ECVT_KVIT()
        frm.ShowDialog()
    End Sub

    Private Sub mnuEСVT_Journal_Kvit_Click(sender As Object, e As EventArgs) Handles mnuEСVT_Journal_Kvit.Click
        Dim frm As New Frm4512U_ECVT_JOURNAL_KVIT_RECEIVE()
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The ECKR group mirrors ESKR, with make, archive, journal, UV and receipt items and no
    ''' receipt journal.
    ''' </summary>
    Private Sub mnuECKR_Make_Click(sender As Object, e As EventArgs) Handles mnuECKR_Make.Click
        Dim frm As New Frm4512U_ECKR()
        frm.ShowDialog()
    End Sub

    Private Sub mnuECKR_Arj_Click(sender As Object, e As EventArgs) Handles mnuECKR_Arj.Click
        Dim frm As New Frm4512U_ECKR_ARJ()
        frm.ShowDialog()
    End Sub

    Private Sub mnuEСKR_Journal_Click(sender As Object, e As EventArgs) Handles mnuEСKR_Journal.Click
        Dim frm As New Frm4512U_ECKR_JOURNAL()
        frm.ShowDialog()
    End Sub

    Private Sub mnuECKR_UV_Click(sender As Object, e As EventArgs) Handles mnuECKR_UV.Click
        Dim frm As New Frm4512U_ECKR_ARJ_KVIT()
        frm.ShowDialog()
    End Sub

    Private Sub mnuECKR_Kvit_Click(sender As Object, e As EventArgs) Handles mnuECKR_Kvit.Click
        Dim frm As New Frm4512U_ECKR_KVIT()
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The method name mentions ES, EVBK and ESPD, but the Handles clause binds it to mnu4498U_Calc
    ''' and it opens only Frm4498U.
    ''' </summary>
    Private Sub mnu4498_Make_ES_EVBK_ESPD_Click(sender As Object, e As EventArgs) Handles mnu4498U_Calc.Click
        Dim frm As New Frm4498U()
        frm.ShowDialog()
    End Sub

    Private Sub mnuARH_ES_Journal_Click(sender As Object, e As EventArgs) Handles mnu4498U_ARH_ES_Journal.Click
        Dim frm As New Frm4498U_ARHOS_JOURNAL()
        frm.ShowDialog()
    End Sub

    Private Sub mnu4498U_Types_Violations_Click(sender As Object, e As EventArgs) Handles mnu4498U_Types_Violations.Click
        ' All constructor arguments here are constants, so the violation-type list opens the same
        ' way every time, whatever is selected in the main form.
        Dim frm As New Frm4498U_List_TYPES_VIOLATIONS("", "", "", "", False)
        frm.ShowDialog()
    End Sub

    Private Sub mnu4498U_Tuner_Click(sender As Object, e As EventArgs) Handles mnu4498U_Tuner.Click
        Dim frm As New Frm4498U_Tuner()
        frm.ShowDialog()
    End Sub

    Private Sub mnu4498U_MakeVBK_Click(sender As Object, e As EventArgs) Handles mnu4498U_MakeVBK.Click
        ' EVBK, ESPD and ES are all constructed with three -1 arguments. From the menu, these
        ' forms never receive a specific record to start from.
        Dim frm As New Frm4498U_EVBK(-1, -1, -1)
        frm.ShowDialog()
    End Sub

    Private Sub mnu4498U_MakeESPD_Click(sender As Object, e As EventArgs) Handles mnu4498U_MakeESPD.Click
        Dim frm As New Frm4498U_ESPD(-1, -1, -1)
        frm.ShowDialog()
    End Sub

    Private Sub Mnu4498U_MakeES_Click(sender As Object, e As EventArgs) Handles Mnu4498U_MakeES.Click
        Dim frm As New Frm4498U_ES(-1, -1, -1)
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The 788P request group follows the same make, archive, journal, UV and receipt layout as the
    ''' 4512U groups. It has no receipt-journal item.
    ''' </summary>
    Private Sub mnu788P_Zapros_Make_Click(sender As Object, e As EventArgs) Handles mnu788P_Zapros_Make.Click
        Dim frm As New Frm788P_ZAPROS()
        frm.ShowDialog()
    End Sub

    Private Sub mnu788P_Zapros_Arj_Click(sender As Object, e As EventArgs) Handles mnu788P_Zapros_Arj.Click
        Dim frm As New Frm788P_ZAPROS_ARJ()
        frm.ShowDialog()
    End Sub

    Private Sub mnu788P_Zapros_Journal_Click(sender As Object, e As EventArgs) Handles mnu788P_Zapros_Journal.Click
        Dim frm As New Frm788P_ZAPROS_JOURNAL()
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' As in the 4512U groups, the UV item opens the _ARJ_KVIT form.
    ''' </summary>
    Private Sub mnu788P_Zapros_UV_Click(sender As Object, e As EventArgs) Handles mnu788P_Zapros_UV.Click
        Dim frm As New Frm788P_ZAPROS_ARJ_KVIT()
        frm.ShowDialog()
    End Sub

    Private Sub mnu788P_Zapros_Kvit_Click(sender As Object, e As EventArgs) Handles mnu788P_Zapros_Kvit.Click
        Dim frm As New Frm788P_ZAPROS_KVIT()
        frm.ShowDialog()
    End Sub
End Class

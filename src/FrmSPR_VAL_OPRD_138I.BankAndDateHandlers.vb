' Event handlers for one section of the FrmSPR_VAL_OPRD_138I form that keep its input fields
' consistent with each other. Picking a direction, PS, operation code, account or bank country
' code re-evaluates which dependent fields are enabled, and disabling a field usually clears it.
' Some pairs exclude each other: a bank country code versus an account (cmbNumSchet), and a
' contract number or date versus a PS selection, so filling one side clears and locks the other.
' Date boxes share one pattern: TextChanged filters input through FiltrInputDate and LostFocus
' reformats it. Enter usually moves focus forward, with explicit hops from chkPRIZ_BCARD through
' the TabDopInfo and TabUpolnom pages and back to TabOSNOV.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.Text

Partial Public Class FrmSPR_VAL_OPRD_138I
    Inherits System.Windows.Forms.Form

#Region "Сделан 16.01.2017 13:46"

    ''' <summary>
    ''' Opens the operation-code tuner and then reloads cmbKODOP, but only when the cmbPS text is
    ''' exactly 22 characters long, because the character at 1-based position 20 picks the tuner
    ''' mode and is also passed as the filter to Read_VIDOP_DS_2. For example, a 22-character PS
    ''' whose 20th character is "5" opens the tuner tagged KODOP_FOR_KREDIT and reloads codes for
    ''' "5". A "7" in that position leaves Tag unset but still opens the tuner and reloads.
    ''' </summary>
    Private Sub btnTuningKODOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTuningKODOP.Click
        Dim frmTunerVIDOP As New FrmTunerVIDOP
        Dim strPrizT As String
        Dim sDateForAdd As String
        If cmbPS.Text.Trim.Length = 22 Then
            strPrizT = Microsoft.VisualBasic.Mid(cmbPS.Text.Trim, 20, 1)
            Select Case strPrizT
                Case "1", "2", "3", "4", "9"
                    frmTunerVIDOP.Tag = "KODOP_FOR_KONTRAKT"
                Case "5", "6"
                    frmTunerVIDOP.Tag = "KODOP_FOR_KREDIT"
            End Select
            frmTunerVIDOP.ShowDialog()
            frmTunerVIDOP.Dispose()
            sDateForAdd = ""
            ' The date handed to DefProvDate is tbD_PRED when it has text and tbD_SPR otherwise.
            sDateForAdd = DefProvDate(1, IIf(tbD_PRED.Text.Trim.Length > 0, tbD_PRED.Text.Trim, tbD_SPR.Text.Trim))

            ' Both the combo items and DS_KODOP are emptied before reloading, so no entries from
            ' the previous load survive alongside the new ones.
            cmbKODOP.Items.Clear()

            DS_KODOP.Clear()

            ' A return of 0 from Read_VIDOP_DS_2 leaves no code preselected. Any other return
            ' value keeps whatever selection the load produced.
            If Read_VIDOP_DS_2(cmbKODOP, DS_KODOP, Mid(cmbPS.Text.Trim, 20, 1), sDateForAdd) = 0 Then
                cmbKODOP.SelectedIndex = -1

            End If

        End If
    End Sub

    ''' <summary>
    ''' Toggles authorisation of the current record. The same button both authorises and cancels,
    ''' chosen by comparing its caption with the authorise text, and the caption and tbD_AUTHORISE
    ''' switch only when AuthoriseVO reports success.
    ''' </summary>
    Private Sub BtnAutor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutor.Click
        Dim CheckEnabled As Integer = 1
        Dim ValidateResult As Integer = 0
        Dim Direction_PS As String = ""
        Dim PokazPS As String = ""
        Dim SchetId As String = "NULL"

        If CheckEnabled <> 0 Then
            ' Only the first character of the direction text is sent. An empty direction is sent
            ' as the literal string "NULL", and so is a missing account id.
            If cmbDIRECTION.Text.Trim.Length = 0 Then
                Direction_PS = "NULL"
            Else
                Direction_PS = cmbDIRECTION.Text.Trim.Substring(0, 1)
            End If

            If Len(Trim(cmbPS.Text)) > 0 Then
                ' PS_ID is read from the DS_PS row at the combo's SelectedIndex. This relies on
                ' cmbPS items being in the same order as the DS_PS.Tables(0) rows, and on an item
                ' being selected whenever text is present.
                PokazPS = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex).Item("PS_ID").ToString
            End If

            If (cmbNumSchet.SelectedIndex >= 0) Then
                SchetId = CStr(DirectCast(cmbNumSchet.SelectedValue, Integer))
            End If

            ' The CheckSPR_VAL_OPRViolations result decides what happens next. A result of 3 stops
            ' authorisation entirely, 1 lets it proceed but records the violation afterwards
            ' through ViolationAdd, and any other value proceeds with nothing recorded.
            ValidateResult = CheckSPR_VAL_OPRViolations(Direction_PS, PokazPS, _vo_id.ToString, SchetId)

            If ValidateResult <> 3 Then
                Dim act As Boolean
                ' The last argument is True when authorising and False when cancelling. The date
                ' is parsed from tbD_SPR as dd.MM.yyyy.
                act = FrmMDI_SVO.AuthoriseVO(_resident_id, _vo_id, tbN_UVED.Text.Trim, BCCAS.Convert.Date.FromString(tbD_SPR.Text, "dd.MM.yyyy"), BtnAutor.Text = "Авторизовать")

                If (act) Then
                    If BtnAutor.Text = "Авторизовать" Then
                        BtnAutor.Text = "Отменить авторизацию"
                        ' The authorisation timestamp is read back from the stored record rather
                        ' than taken from the clock, so the box shows what was saved.
                        tbD_AUTHORISE.Text = Format(CDate(VK.Read_VO_REKV_by_ID(_resident_id, _vo_id, "D_AUTHORISE")), "dd.MM.yyyy HH:mm")
                    Else
                        BtnAutor.Text = "Авторизовать"
                        tbD_AUTHORISE.Text = ""
                    End If
                    ' The violation is recorded only after a successful toggle, whether that
                    ' toggle authorised or cancelled.
                    If (ValidateResult = 1) Then
                        ViolationAdd(_vo_id.ToString)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' An account box left empty on leaving also clears the displayed account currency code.
    ''' </summary>
    Private Sub cmbNumSchet_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNumSchet.LostFocus
        If cmbNumSchet.Text.Trim.Length = 0 Then
            Me.tbKodValwSchet.Text = ""
        End If
    End Sub

    Private Sub cmbNumSchet_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNumSchet.Validated
    End Sub

    ''' <summary>
    ''' Opens the account editor in insert mode for MDI.CurrentID.RESIDENT_ID. A NewSchetID of 0
    ''' after the dialog means no account was created; otherwise the account list is reloaded
    ''' through Read_Schet2 with the new id.
    ''' </summary>
    Private Sub btnAddSCHET_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSCHET.Click
        Using frmEditSchet As New FrmEDIT_SCHET(Action.Insert, MDI.CurrentID.RESIDENT_ID, 0)
            frmEditSchet.ShowDialog()
            If frmEditSchet.NewSchetID <> 0 Then
                Call Read_Schet2(_resident_id, cmbNumSchet, btnFindSchet, frmEditSchet.NewSchetID)
            End If
        End Using
    End Sub

    Private Sub btnFindSchet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindSchet.Click
        Call FindInCmb(cmbNumSchet, True, False, "", Nothing)
    End Sub

    ''' <summary>
    ''' Lets the user pick an operation code from a list dialog. The pick comes back through the
    ''' shared Common.sKOD, which is cleared first so a value left by an earlier dialog is not taken
    ''' as a new choice. The current code, if any, is handed over as sKODForFind.
    ''' </summary>
    Private Sub btnSelectKODOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectKODOP.Click
        Dim frmVIDOP As New FrmVidopOrVid_Uslug("01.10.2012", "")

        Common.sKOD = ""
        If cmbKODOP.Text.Trim.Length > 0 Then
            frmVIDOP.sKODForFind = cmbKODOP.Text.Trim
        Else
            frmVIDOP.sKODForFind = ""
        End If

        frmVIDOP.Tag = "List_KODOP"
        frmVIDOP.ShowDialog()
        frmVIDOP.Dispose()

        ' An empty result leaves cmbKODOP and tbKODOP unchanged. Otherwise the code is set and its
        ' name is looked up through KodopName.
        If (Common.sKOD.Trim.Length > 0) Then
            Me.cmbKODOP.Text = Common.sKOD
            Me.tbKODOP.Text = KodopName(Common.sKOD)
        End If
    End Sub

    ''' <summary>
    ''' Enter is consumed and focus moves to the next tab stop, wrapping at the end. The other
    ''' KeyDown handlers that call SelectNextControl follow the same pattern.
    ''' </summary>
    Private Sub cmbKODS_IN_BANK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODS_IN_BANK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the name combo on the same index as the code combo, and
    ''' cmbNameCountry_IN_BANK_SelectedIndexChanged mirrors it back. The ping-pong stops because the
    ''' reverse assignment sets an index that is already current.
    ''' </summary>
    Private Sub cmbKODS_IN_BANK_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS_IN_BANK.SelectedIndexChanged
        Me.cmbNameCountry_IN_BANK.SelectedIndex = Me.cmbKODS_IN_BANK.SelectedIndex

        ' A bank country code and an account exclude each other. With a code present, the account
        ' is deselected and all account controls are locked; with none, they are unlocked.
        ' tbD_SPR_DR_BANK is then re-evaluated because it depends on both.
        If Me.cmbKODS_IN_BANK.Text.Trim.Length = 0 Then
            Me.cmbNumSchet.Enabled = True
            Me.btnAddSCHET.Enabled = True
            Me.btnFindSchet.Enabled = True
            Me.BtnClrSchet.Enabled = True
        Else

            Me.cmbNumSchet.SelectedIndex = -1
            Me.cmbNumSchet.Enabled = False
            Me.btnAddSCHET.Enabled = False
            Me.btnFindSchet.Enabled = False
            Me.BtnClrSchet.Enabled = False
        End If

        Me.tbD_SPR_DR_BANK.Enabled = D_SPR_DR_BANK_ENABLED()

    End Sub

    ''' <summary>
    ''' Checks typed text against the code list by exact match. For example, typing a code that is
    ''' not in the list gives index -1, an error message, focus back on the box and a cleared
    ''' country name.
    ''' </summary>
    Private Sub cmbKODS_IN_BANK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS_IN_BANK.Validated
        If cmbKODS_IN_BANK.Text.Trim.Length <> 0 Then
            Me.cmbKODS_IN_BANK.SelectedIndex = Me.cmbKODS_IN_BANK.FindStringExact(Me.cmbKODS_IN_BANK.Text.Trim)
            If Me.cmbKODS_IN_BANK.SelectedIndex < 0 Then
                MsgError("Код страны отсутствует в справочнике.", "Сообщение")
                cmbKODS_IN_BANK.Focus()
                cmbNameCountry_IN_BANK.SelectedIndex = -1
            End If
        Else
            Me.cmbNameCountry_IN_BANK.SelectedIndex = -1
        End If

        ' Repeats the locking done in SelectedIndexChanged, so text typed without changing the
        ' selection still governs the account controls and tbD_SPR_DR_BANK.
        If Me.cmbKODS_IN_BANK.Text.Trim.Length = 0 Then
            Me.cmbNumSchet.Enabled = True
            Me.btnAddSCHET.Enabled = True
            Me.btnFindSchet.Enabled = True
            Me.BtnClrSchet.Enabled = True
        Else

            Me.cmbNumSchet.SelectedIndex = -1
            Me.cmbNumSchet.Enabled = False
            Me.btnAddSCHET.Enabled = False
            Me.btnFindSchet.Enabled = False
            Me.BtnClrSchet.Enabled = False
        End If

        Me.tbD_SPR_DR_BANK.Enabled = D_SPR_DR_BANK_ENABLED()


    End Sub

    Private Sub cmbNameCountry_IN_BANK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNameCountry_IN_BANK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbNameCountry_IN_BANK_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNameCountry_IN_BANK.SelectedIndexChanged
        Me.cmbKODS_IN_BANK.SelectedIndex = Me.cmbNameCountry_IN_BANK.SelectedIndex
    End Sub

    ''' <summary>
    ''' Leaves no text highlighted on entry, so typing does not overwrite the whole date. The other
    ''' GotFocus handlers here do the same.
    ''' </summary>
    Private Sub tbD_UVED_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_UVED.GotFocus
        Me.tbD_UVED.SelectionLength = 0
    End Sub

    Private Sub tbD_UVED_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_UVED.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_UVED_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_UVED.LostFocus
        Call FormatInputDate(Me.tbD_UVED, True)
    End Sub

    Private Sub tbD_UVED_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_UVED.TextChanged
        Call FiltrInputDate(Me.tbD_UVED)
    End Sub

    Private Sub tbD_SPR_DR_BANK_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_SPR_DR_BANK.GotFocus
        Me.tbD_SPR_DR_BANK.SelectionLength = 0
    End Sub

    Private Sub tbD_SPR_DR_BANK_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_SPR_DR_BANK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_SPR_DR_BANK_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_SPR_DR_BANK.LostFocus
        Call FormatInputDate(Me.tbD_SPR_DR_BANK, True)
    End Sub

    Private Sub tbD_SPR_DR_BANK_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_SPR_DR_BANK.TextChanged
        Call FiltrInputDate(Me.tbD_SPR_DR_BANK)
    End Sub

    ''' <summary>
    ''' Clears the field when it becomes disabled, unless EnabledChangedByForm returns True, in
    ''' which case the value is kept. tbN_KOR, tbD_AVANS and tbD_SPR_DR_BANK use the same guard.
    ''' </summary>
    Private Sub tbD_IZM_FOR_KOR_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_IZM_FOR_KOR.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Me.tbD_IZM_FOR_KOR.Enabled = False Then
            Me.tbD_IZM_FOR_KOR.Text = ""
        End If
    End Sub

    Private Sub tbD_IZM_FOR_KOR_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_IZM_FOR_KOR.GotFocus
        Me.tbD_IZM_FOR_KOR.SelectionLength = 0
    End Sub

    Private Sub tbD_IZM_FOR_KOR_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_IZM_FOR_KOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_IZM_FOR_KOR_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_IZM_FOR_KOR.LostFocus
        Call FormatInputDate(Me.tbD_IZM_FOR_KOR, True)
    End Sub

    Private Sub tbD_IZM_FOR_KOR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_IZM_FOR_KOR.TextChanged
        Call FiltrInputDate(Me.tbD_IZM_FOR_KOR)
    End Sub

    ''' <summary>
    ''' A direction change re-evaluates the three dependent date fields. chkPRIZ_BCARD is usable
    ''' only when the direction text starts with "2"; otherwise it is unchecked and locked.
    ''' </summary>
    Private Sub cmbDIRECTION_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDIRECTION.SelectedIndexChanged
        Call SetEnabled_D_OZHID()
        Call SetEnabled_D_AVANS()
        Me.tbD_SPR_DR_BANK.Enabled = D_SPR_DR_BANK_ENABLED()

        If cmbDIRECTION.Text.Trim.Length > 0 AndAlso cmbDIRECTION.Text.Trim.Substring(0, 1) = "2" Then
            chkPRIZ_BCARD.Enabled = True
        Else
            chkPRIZ_BCARD.Checked = False
            chkPRIZ_BCARD.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' tbD_OZHID is enabled only when a PS is present, the direction's first character is not "1",
    ''' "7" or "8", and cmbKODOP holds one of the four listed codes. For example, a PS set, a
    ''' direction starting "2" and code "21100" enable it, while a direction starting "1" disables
    ''' and clears it. An empty direction passes the direction test.
    ''' </summary>
    Private Sub SetEnabled_D_OZHID()
        If Me.cmbPS.Text.Trim.Length > 0 And (Mid(Me.cmbDIRECTION.Text.Trim, 1, 1) <> "1" And _
                                              Mid(Me.cmbDIRECTION.Text.Trim, 1, 1) <> "7" And _
                                              Mid(Me.cmbDIRECTION.Text.Trim, 1, 1) <> "8") _
                                            And (Me.cmbKODOP.Text.Trim = "11100" Or _
                                                 Me.cmbKODOP.Text.Trim = "21100" Or _
                                                 Me.cmbKODOP.Text.Trim = "23100" Or _
                                                 Me.cmbKODOP.Text.Trim = "23110") Then
            Me.tbD_OZHID.Enabled = True
        Else
            Me.tbD_OZHID.Text = ""
            Me.tbD_OZHID.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' tbD_AVANS first needs an advance code per VK.IsOplataAdvance, a PS, and an outbound
    ''' direction per VK.IsDirectionOUT. Within that, it is enabled when chkKOR is checked and
    ''' tbD_PRED_BANK is empty, or when tbD_PRED_BANK is on or after the fixed cutoff date, or,
    ''' failing that, when tbD_PRED is on or after it.
    ''' </summary>
    Private Sub SetEnabled_D_AVANS()
        If VK.IsOplataAdvance(Me.cmbKODOP.Text.Trim, "01.10.2012") And Me.cmbPS.Text.Trim.Length > 0 And VK.IsDirectionOUT(Me.cmbDIRECTION.Text.Trim) Then
            If Me.chkKOR.Checked And Me.tbD_PRED_BANK.Text.Trim.Length = 0 Then
                Me.tbD_AVANS.Enabled = True
            Else
                If Me.tbD_PRED_BANK.Text.Trim.Length > 0 Then
                    ' Both sides of the comparison go through FormatDateForEqual. A tbD_PRED_BANK
                    ' date before the cutoff combined with a tbD_PRED date after it still enables
                    ' the field through the nested tbD_PRED check. Both dates before the cutoff,
                    ' or tbD_PRED empty, disables it.
                    If FormatDateForEqual(Me.tbD_PRED_BANK.Text.Trim) >= FormatDateForEqual("28.12.2015") Then
                        Me.tbD_AVANS.Enabled = True
                    Else
                        If Me.tbD_PRED.Text.Trim.Length > 0 Then
                            If FormatDateForEqual(Me.tbD_PRED.Text.Trim) >= FormatDateForEqual("28.12.2015") Then
                                Me.tbD_AVANS.Enabled = True
                            Else
                                Me.tbD_AVANS.Enabled = False
                            End If
                        Else
                            Me.tbD_AVANS.Enabled = False
                        End If
                    End If
                Else
                    If Me.tbD_PRED.Text.Trim.Length > 0 Then
                        If FormatDateForEqual(Me.tbD_PRED.Text.Trim) >= FormatDateForEqual("28.12.2015") Then
                            Me.tbD_AVANS.Enabled = True
                        Else
                            Me.tbD_AVANS.Enabled = False
                        End If
                    Else
                        Me.tbD_AVANS.Enabled = False
                    End If
                End If
            End If
        Else
            Me.tbD_AVANS.Enabled = False
        End If

        ' A disabled field is cleared here directly, independently of the guard in
        ' tbD_AVANS_EnabledChanged.
        If Not Me.tbD_AVANS.Enabled And Me.tbD_AVANS.Text.Trim.Length > 0 Then
            Me.tbD_AVANS.Text = ""
        End If
    End Sub

    Private Sub tbN_DOG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_DOG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbN_DOG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_DOG.LostFocus
        Me.tbN_DOG.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' A contract number or date excludes the PS selection. Any text in tbN_DOG or tbD_DOG
    ''' deselects cmbPS and locks it along with its find and clear buttons; both boxes empty unlocks
    ''' them. tbD_DOG_TextChanged applies the same rule.
    ''' </summary>
    Private Sub tbN_DOG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbN_DOG.TextChanged
        If Me.tbN_DOG.Text.Trim.Length = 0 And Me.tbD_DOG.Text.Trim.Length = 0 Then
            Me.cmbPS.Enabled = True
            Me.btnFindPS.Enabled = True
            Me.BtnClrPS.Enabled = True
        Else

            Me.cmbPS.SelectedIndex = -1
            Me.cmbPS.Enabled = False
            Me.btnFindPS.Enabled = False
            Me.BtnClrPS.Enabled = False
        End If
    End Sub

    Private Sub tbD_DOG_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_DOG.GotFocus
        Me.tbD_DOG.SelectionLength = 0

    End Sub

    Private Sub tbD_DOG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_DOG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_DOG_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_DOG.LostFocus
        Call FormatInputDate(Me.tbD_DOG, True)
    End Sub

    Private Sub tbD_DOG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_DOG.TextChanged
        Call FiltrInputDate(Me.tbD_DOG)
        If Me.tbN_DOG.Text.Trim.Length = 0 And Me.tbD_DOG.Text.Trim.Length = 0 Then
            Me.cmbPS.Enabled = True
            Me.btnFindPS.Enabled = True
            Me.BtnClrPS.Enabled = True
        Else

            Me.cmbPS.SelectedIndex = -1
            Me.cmbPS.Enabled = False
            Me.btnFindPS.Enabled = False
            Me.BtnClrPS.Enabled = False
        End If

    End Sub

    Private Sub tbD_OZHID_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_OZHID.GotFocus
        Me.tbD_OZHID.SelectionLength = 0
    End Sub

    Private Sub tbD_OZHID_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_OZHID.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' This field and tbD_AVANS are reformatted with FormatInputDateDateTime rather than the
    ''' FormatInputDate used by the other date boxes.
    ''' </summary>
    Private Sub tbD_OZHID_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_OZHID.LostFocus
        Call FormatInputDateDateTime(Me.tbD_OZHID)
    End Sub

    Private Sub tbD_OZHID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_OZHID.TextChanged
        Call FiltrInputDate(Me.tbD_OZHID)
    End Sub

    Private Sub tbD_ACCEPT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ACCEPT.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_ACCEPT_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT.LostFocus
        Call FormatInputDate(Me.tbD_ACCEPT, True)
    End Sub

    Private Sub tbD_ACCEPT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT.TextChanged
        Call FiltrInputDate(Me.tbD_ACCEPT)
    End Sub

    ''' <summary>
    ''' Unchecking chkKOR disables tbN_KOR and tbD_IZM_FOR_KOR, whose EnabledChanged handlers may
    ''' then clear them. When checked, tbN_KOR stays locked during an insert whose _spr_id is above
    ''' 0. tbD_AVANS is re-evaluated last because its rule reads chkKOR.
    ''' </summary>
    Private Sub chkKOR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkKOR.CheckedChanged
        If Me.chkKOR.Checked = False Then
            Me.tbN_KOR.Enabled = False
            Me.tbD_IZM_FOR_KOR.Enabled = False

        Else
            Me.tbD_IZM_FOR_KOR.Enabled = True
            If _userOperation = Action.Insert And _spr_id > 0 Then
                Me.tbN_KOR.Enabled = False
            Else
                Me.tbN_KOR.Enabled = True
            End If
        End If
        Call SetEnabled_D_AVANS()
    End Sub

    Private Sub chkKOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkKOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub BtnClrSchet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClrSchet.Click
        Me.cmbNumSchet.SelectedIndex = -1
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        Call FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

    Private Sub BtnClrPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClrPS.Click
        Me.cmbPS.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Enter here jumps to the TabDopInfo page and tbU_ISB_ID instead of the next tab stop, and
    ''' e.Handled is not set.
    ''' </summary>
    Private Sub chkPRIZ_BCARD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPRIZ_BCARD.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.TabSPR_VAL_OPR.SelectedTab = Me.TabDopInfo
            Me.tbU_ISB_ID.Focus()
        End If
    End Sub

    Private Sub tbN_KOR_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_KOR.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Me.tbN_KOR.Enabled = False Then
            Me.tbN_KOR.Text = ""
        End If
    End Sub

    Private Sub tbN_KOR_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_KOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbN_KOR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbN_KOR.TextChanged
        Call FiltrInputNumber(Me.tbN_KOR)
    End Sub

    Private Sub tbD_AVANS_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_AVANS.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Me.tbD_AVANS.Enabled = False Then
            Me.tbD_AVANS.Text = ""
        End If
    End Sub

    Private Sub tbD_AVANS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_AVANS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_AVANS_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_AVANS.LostFocus
        Call FormatInputDateDateTime(Me.tbD_AVANS)
    End Sub

    Private Sub tbD_AVANS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_AVANS.TextChanged
        Call FiltrInputDate(Me.tbD_AVANS)
    End Sub

    Private Sub tbD_PRED_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED.Validated
    End Sub

    Private Sub tbD_PRED_BANK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_BANK.Validated
    End Sub

    ''' <summary>
    ''' Returns True only when no account and no bank country code are entered and the direction's
    ''' first character is not "0". An empty direction counts as not "0", so with both boxes empty
    ''' and no direction the field is enabled.
    ''' </summary>
    Private Function D_SPR_DR_BANK_ENABLED()
        Dim Direction As String = ""

        If (cmbDIRECTION.Text.Trim.Length > 0) Then
            Direction = cmbDIRECTION.Text.Trim.Substring(0, 1)
        End If


        If Me.cmbNumSchet.Text.Trim.Length = 0 And Me.cmbKODS_IN_BANK.Text.Trim.Length = 0 And Direction <> "0" Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub tbD_SPR_DR_BANK_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SPR_DR_BANK.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Me.tbD_SPR_DR_BANK.Enabled = False Then
            Me.tbD_SPR_DR_BANK.Text = ""
        End If
    End Sub

    Private Sub cmbFIOUpolnomB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomB.KeyDown
        If e.KeyCode = Keys.Enter Then

            Me.tbDOLUpolnomR1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Fills the position text from the DOL column of the DS_UpolnomBID row at the selected index,
    ''' or empty when that column is DBNull. A negative index leaves the text unchanged. Both R
    ''' combos below read DS_UpolnomRID the same way.
    ''' </summary>
    Private Sub cmbFIOUpolnomB_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomB.SelectedIndexChanged
        Dim position As Integer = Me.cmbFIOUpolnomB.SelectedIndex
        If position >= 0 Then
            If Convert.IsDBNull(Me.DS_UpolnomBID.Tables(0).Rows(position).Item("DOL")) Then
                Me.tbDOLUpolnomB.Text = ""
            Else
                Me.tbDOLUpolnomB.Text = Me.DS_UpolnomBID.Tables(0).Rows(position).Item("DOL").ToString.Trim
            End If
        End If
    End Sub

    Private Sub cmbFIOUpolnomR1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomR1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbDOLUpolnomR2.Focus()
        End If
    End Sub

    Private Sub cmbFIOUpolnomR1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomR1.SelectedIndexChanged
        Dim position As Integer = Me.cmbFIOUpolnomR1.SelectedIndex
        If position >= 0 Then
            If Convert.IsDBNull(Me.DS_UpolnomRID.Tables(0).Rows(position).Item("DOL")) Then
                Me.tbDOLUpolnomR1.Text = ""
            Else
                Me.tbDOLUpolnomR1.Text = Me.DS_UpolnomRID.Tables(0).Rows(position).Item("DOL").ToString.Trim
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter ends the chain through the TabUpolnom fields by returning to TabOSNOV. It focuses
    ''' tbNumberSpravki when that box is enabled and tbNPP otherwise.
    ''' </summary>
    Private Sub cmbFIOUpolnomR2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomR2.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.TabSPR_VAL_OPR.SelectedTab = Me.TabOSNOV

            If Me.tbNumberSpravki.Enabled Then
                Me.tbNumberSpravki.Focus()
            Else
                Me.tbNPP.Focus()
            End If

        End If
    End Sub

    Private Sub cmbFIOUpolnomR2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomR2.SelectedIndexChanged
        Dim position As Integer = Me.cmbFIOUpolnomR2.SelectedIndex
        If position >= 0 Then
            If Convert.IsDBNull(Me.DS_UpolnomRID.Tables(0).Rows(position).Item("DOL")) Then
                Me.tbDOLUpolnomR2.Text = ""
            Else
                Me.tbDOLUpolnomR2.Text = Me.DS_UpolnomRID.Tables(0).Rows(position).Item("DOL").ToString.Trim
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to the TabUpolnom page. From there, each position box hands focus to its name
    ''' combo, and each combo hands it to the next position box.
    ''' </summary>
    Private Sub tbU_ISB_ID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbU_ISB_ID.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.TabSPR_VAL_OPR.SelectedTab = Me.TabUpolnom
            Me.tbDOLUpolnomB.Focus()
        End If
    End Sub
    Private Sub tbDOLUpolnomB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomB.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmbFIOUpolnomB.Focus()
        End If
    End Sub

    Private Sub tbDOLUpolnomR1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomR1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmbFIOUpolnomR1.Focus()
        End If
    End Sub

    Private Sub tbDOLUpolnomR2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomR2.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmbFIOUpolnomR2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A missing SelectedValue is treated as -1, meaning no account: the currency code is cleared
    ''' and the bank country combos are unlocked. With an account selected, its KODV column fills
    ''' tbKodValwSchet and the country code is deselected and locked, mirroring
    ''' cmbKODS_IN_BANK_SelectedIndexChanged.
    ''' </summary>
    Private Sub cmbNumSchet_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNumSchet.SelectedValueChanged
        If If(Me.cmbNumSchet.SelectedValue, -1) = -1 Then
            Me.tbKodValwSchet.Text = ""
            Me.cmbKODS_IN_BANK.Enabled = True
            Me.cmbNameCountry_IN_BANK.Enabled = True
        Else
            Me.tbKodValwSchet.Text = CType(cmbNumSchet.SelectedItem, DataRowView).Item("KODV").ToString
            Me.cmbKODS_IN_BANK.SelectedIndex = -1
            Me.cmbKODS_IN_BANK.Enabled = False
            Me.cmbNameCountry_IN_BANK.Enabled = False
        End If


        Me.tbD_SPR_DR_BANK.Enabled = D_SPR_DR_BANK_ENABLED()
    End Sub

#End Region
End Class

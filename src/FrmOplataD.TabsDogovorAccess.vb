' Handles the additional-requisites and contract tabs of FrmOplataD: it derives payment fields
' from each other, loads a contract's details into the form, clears them, and formats or validates
' date boxes as the user types and leaves them. Picking a contract goes from SelectDogovor, which
' stores _dog_id and _dog_npp, to Read_DOGOVOR, which reads them back. Read_DOGOVOR then runs a
' stored procedure and fills the contract controls. The [GLOBAL] auto-fill settings and
' _userOperation decide whether the PS number, VID_USLUG and partner are also copied into the
' editable combos. CLEAR_TAB_DOGOVOR resets the ids to 0, so a later BY_NPP read exits without
' querying. Date boxes are filtered on each change and reformatted when focus leaves.
Imports System.Data.SqlClient

Imports System

Imports BCCAS

Imports ELSANOR.MDI
Imports VK.Common


Partial Public Class FrmOplataD
    Inherits Form

#Region "TAB OPLATA_D, Добавочная вкладка"
    ''' <summary>
    ''' Derives cmbVID_DIRECTION from the currency and direction codes, then copies the reference
    ''' date and sum when they apply, then may put the PS number into tbPRIM1. Example: VALP "643",
    ''' direction starting "2" and KODS "643" selects the item starting "4". Any other VALP with a
    ''' direction starting "7" skips both three-code tests and selects "1".
    ''' </summary>
    Private Sub btnFillFromTabOPLATA_Click(sender As Object, e As EventArgs) Handles btnFillFromTabOPLATA.Click
        '-----------------------------------------------------
        Dim RC As Int16

        ' A negative SelectedIndex means no direction is chosen, so cmbVID_DIRECTION keeps its
        ' current selection.
        If Not (cmbDIRECTION.SelectedIndex < 0) Then

            ' The two tests that need all three codes equal to "643" come first. A direction
            ' starting "1" with both codes "643" therefore gives "3", not "1". If FindString finds
            ' no matching item it returns -1, which clears the selection.
            If cmbVALP.Text.Trim = "643" And cmbDIRECTION.Text.Trim.Substring(0, 1) = "1" And cmbKODS.Text.Trim = "643" Then
                cmbVID_DIRECTION.SelectedIndex = cmbVID_DIRECTION.FindString("3")
            ElseIf cmbVALP.Text.Trim = "643" And cmbDIRECTION.Text.Trim.Substring(0, 1) = "2" And cmbKODS.Text.Trim = "643" Then
                cmbVID_DIRECTION.SelectedIndex = cmbVID_DIRECTION.FindString("4")
            ElseIf cmbDIRECTION.Text.Trim.Substring(0, 1) = "1" Or cmbDIRECTION.Text.Trim.Substring(0, 1) = "7" Or cmbDIRECTION.Text.Trim.Substring(0, 1) = "8" Then
                cmbVID_DIRECTION.SelectedIndex = cmbVID_DIRECTION.FindString("1")
            Else
                cmbVID_DIRECTION.SelectedIndex = cmbVID_DIRECTION.FindString("2")
            End If
        End If

        ' The date is copied only when non-empty, so a blank reference date never wipes an
        ' existing D_VAL.
        If tbD_REFER.Text.Trim.Length > 0 Then tbD_VAL.Text = tbD_REFER.Text

        ' The sum is copied only when both the sum and the target currency are filled and cmbVALP
        ' equals cmbKOD_VAL.
        If tbSUMP.Text.Trim.Length > 0 AndAlso cmbKOD_VAL.Text.Trim.Length > 0 Then
            If cmbVALP.Text.Trim = cmbKOD_VAL.Text.Trim Then tbSUM_VAL.Text = tbSUMP.Text
        End If

        '------------------------------------------------------------------------------

        RC = CheckNeedPrimUslug()

        '--------------------------------------------------------------

        If RC = 1 And D_VALIs181I_5986U(IIf(tbD_VAL.Text.Trim.Length > 0, tbD_VAL.Text.Trim, Format(gBaseDate, "dd.MM.yyyy"))) And
           (cmbVID_USLUG.Text.Trim = "УР_Кр" Or cmbVID_USLUG.Text.Trim = "УН_Кр" Or
            cmbVID_USLUG.Text.Trim = "УР_Дг" Or cmbVID_USLUG.Text.Trim = "УН_Дг") Then
            '------------------------------------------------------------------------------
            If tbPRIM1.Enabled And cmbPS.Text.Trim.Length > 0 And tbPRIM1.Text.IndexOf(cmbPS.Text.Trim) < 0 Then
                ' This runs only when CheckNeedPrimUslug returned 1 and D_VALIs181I_5986U accepted
                ' D_VAL (or gBaseDate as dd.MM.yyyy when D_VAL is empty). VID_USLUG must also be
                ' one of the four listed codes. The IndexOf test keeps the PS text from being
                ' written again when tbPRIM1 already contains it.
                tbPRIM1.Text = cmbPS.Text
            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs FiltrInputDate on every change; tbD_SPR_PRED_LostFocus then formats the finished text.
    ''' </summary>
    Private Sub tbD_SPR_PRED_TextChanged(sender As Object, e As EventArgs) Handles tbD_SPR_PRED.TextChanged
        FiltrInputDate(tbD_SPR_PRED)
    End Sub

    ''' <summary>
    ''' Enter moves forward to the next tab-stop control (nested, wrapping). Handled stops the key's
    ''' default processing.
    ''' </summary>
    Private Sub tbD_SPR_PRED_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_SPR_PRED.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The date is formatted when focus leaves, after the per-keystroke filtering above.
    ''' </summary>
    Private Sub tbD_SPR_PRED_LostFocus(sender As Object, e As EventArgs) Handles tbD_SPR_PRED.LostFocus
        FormatInputDate(tbD_SPR_PRED, True)
    End Sub

    ''' <summary>
    ''' Auto-fills D_SPR_PRED in "ADD" mode for inserts and "EDIT" mode otherwise, governed by the
    ''' global tuner setting.
    ''' </summary>
    Private Sub tabDOP_INFO_GotFocus(sender As Object, e As EventArgs) Handles tabDOP_INFO.GotFocus
        AutoFillFields(IIf(_userOperation = Action.Insert, "ADD", "EDIT"), "D_SPR_PRED", [GLOBAL].blnTunerOplataDAutoFillD_SPR_PRED)
    End Sub

    Private Sub tabOPLATA_D_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabOPLATA_D.SelectedIndexChanged
        '------------------------------------------------------------------------
        If (tabOPLATA_D.SelectedTab Is tabDOP_INFO) Then
            ' Selecting the tab through the tab strip runs the same auto-fill as
            ' tabDOP_INFO_GotFocus, and also recalculates the control term.
            AutoFillFields(IIf(_userOperation = Action.Insert, "ADD", "EDIT"), "D_SPR_PRED", [GLOBAL].blnTunerOplataDAutoFillD_SPR_PRED)
            CalcKONTR_SROK()
        End If
    End Sub

    ''' <summary>
    ''' Enter jumps straight to tbFIO_OPER instead of following the tab order.
    ''' </summary>
    Private Sub tbPRIM_BANK_KeyDown(sender As Object, e As KeyEventArgs) Handles tbPRIM_BANK.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            tbFIO_OPER.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens the settings dialog modally; nothing on this form is reloaded after it closes.
    ''' </summary>
    Private Sub btnTuner_Click(sender As Object, e As EventArgs) Handles btnTuner.Click
        Dim frmTunerOplataD As New FrmTunerOplataD
        frmTunerOplataD.ShowDialog()
    End Sub
    ''' <summary>
    ''' Works only for a PS number of exactly 22 characters. The character at index 19 picks the
    ''' dialog's Tag, and after the dialog closes the KODOP list is rebuilt from that same character
    ''' and the date from VK.DefProvDate. Example: a 20th character of "3" gives KODOP_FOR_KONTRAKT,
    ''' and "5" gives KODOP_FOR_KREDIT.
    ''' </summary>
    Private Sub btnTuningKODOP_Click(sender As Object, e As EventArgs) Handles btnTuningKODOP.Click
        'BD_F402_CODE
        Dim sBD_F402_CODE As String
        Dim F402_DefProvDate As String
        Dim RC As Integer

        Dim frmTunerVIDOP As New FrmTunerVIDOP
        ' The length check also keeps Substring(19, 1) within range at both places it is used.
        If (cmbPS.Text.Trim.Length <> 22) Then
            Exit Sub
        End If

        '------------------------------------------------------
        sBD_F402_CODE = cmbPS.Text.Trim.Substring(19, 1)
        ' Case Else gives the same Tag as "5" and "6", so only "1", "2", "3", "4" and "9" yield
        ' KODOP_FOR_KONTRAKT.
        Select Case sBD_F402_CODE
            Case "1", "2", "3", "4", "9"
                frmTunerVIDOP.Tag = "KODOP_FOR_KONTRAKT"
            Case "5", "6"
                frmTunerVIDOP.Tag = "KODOP_FOR_KREDIT"
            Case Else
                frmTunerVIDOP.Tag = "KODOP_FOR_KREDIT"
        End Select
        '------------------------------------------------------
        frmTunerVIDOP.ShowDialog()
        '-------------------------------------------------------
        F402_DefProvDate = ""
        F402_DefProvDate = VK.DefProvDate(cmbPRIZ_138.SelectedIndex, tbD_REFER.Text.Trim)

        ' Both the combo items and DS_KODOP are cleared first, so reloading does not add to old
        ' entries.
        cmbKODOP.Items.Clear()
        DS_KODOP.Clear()
        RC = VK.Read_VIDOP_DS_2(cmbKODOP, DS_KODOP, cmbPS.Text.Trim.Substring(19, 1), F402_DefProvDate)
        ' When the load returns 0, the combo is left with no selection.
        If RC = 0 Then cmbKODOP.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Handles tbPRIM1: Enter moves to the next tab-stop control.
    ''' </summary>
    Private Sub tbBUILD_USLUG_KeyDown(sender As Object, e As KeyEventArgs) Handles tbPRIM1.KeyDown
        '------------------------------------------------------------------------
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Handles tbPRIM2 in the same way as tbPRIM1.
    ''' </summary>
    Private Sub tbBUILDSITE_USLUG_KeyDown(sender As Object, e As KeyEventArgs) Handles tbPRIM2.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' When tbPRIM1 becomes disabled its text is cleared, unless EnabledChangedByForm() returns
    ''' True, in which case the text is kept.
    ''' </summary>
    Private Sub tbBUILD_USLUG_EnabledChanged(sender As Object, e As EventArgs) Handles tbPRIM1.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If tbPRIM1.Enabled = False Then tbPRIM1.Text = ""
    End Sub

    ''' <summary>
    ''' Same rule for tbPRIM2: disabling clears it unless EnabledChangedByForm() returns True.
    ''' </summary>
    Private Sub tbBUILDSITE_USLUG_EnabledChanged(sender As Object, e As EventArgs) Handles tbPRIM2.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If tbPRIM2.Enabled = False Then tbPRIM2.Text = ""
    End Sub

    ''' <summary>
    ''' Acts only at exactly three characters: "998" enables CmbKOD_IO_USLUG and any other
    ''' three-character code disables it. Shorter or longer text, such as "99", leaves its state
    ''' unchanged.
    ''' </summary>
    Private Sub tbKODS_IN_PART_TextChanged(sender As Object, e As EventArgs) Handles tbKODS_IN_PART.TextChanged
        '------------------------------------------------------------------------
        If tbKODS_IN_PART.Text.Trim.Length = 3 Then
            If (tbKODS_IN_PART.Text.Trim = "998") Then CmbKOD_IO_USLUG.Enabled = True : Exit Sub
            CmbKOD_IO_USLUG.Enabled = False
        End If
    End Sub

#End Region
#Region "Access to DOGOVOR: Вкладка ДОГОВОР"
    ''' <summary>
    ''' Opens the contract picker seeded with the current resident and contract. If it returns no
    ''' DOGOVOR_INFO the current contract stays as it is; otherwise the chosen ids are stored and
    ''' the contract is read with field filling on.
    ''' </summary>
    Private Sub SelectDogovor()
        '=============================================================

        Dim Frm As New FrmDogovorSelection(MDI.MDIForm.Oplata, _resident_id, 0, _dog_id, _dog_npp, 0)

        Frm.ShowDialog()
        '------------------------------------------------------
        If (Frm.DOGOVOR_INFO Is Nothing) Then Exit Sub
        ' The ids must be stored before Read_DOGOVOR, because its BY_NPP branch reads _dog_id and
        ' _dog_npp rather than parameters.
        _dog_id = CInt(Frm.DOGOVOR_INFO.Cells("DOG_ID").Value)
        _dog_npp = CInt(Frm.DOGOVOR_INFO.Cells("DOG_NPP").Value)
        Read_DOGOVOR("BY_NPP", True, 0)
    End Sub

    '-------------------------------------------------------------------------------
    Private Sub Read_DOGOVOR(ByVal TypeSelect As String, ByVal PrFillFields As Boolean, ByVal PS_ID As Integer)

        ' TypeSelect "BY_NPP" looks the contract up by _dog_id and _dog_npp, and "BY_PS_ID" looks
        ' it up by the PS_ID argument. PrFillFields decides whether the PS, VID_USLUG and partner
        ' combos may be overwritten, while the read-only contract fields are always filled from
        ' the first row.
        Dim SqlStr As String
        Dim ds As New DataSet
        Dim sDAtaAdapter As SqlDataAdapter
        Dim RC As Integer
        Dim PrInsertFunctPS As Boolean
        Dim PrInsertFunctVID_USLUG As Boolean
        Dim PrInsertFunctPartner As Boolean

        ' All three copy flags start False, so only the settings checked below can turn copying
        ' on.
        PrInsertFunctPS = False
        PrInsertFunctPartner = False
        PrInsertFunctVID_USLUG = False

        Try
            '-----------------------------------------------------------------------
            If TypeSelect = "BY_NPP" Then
                ' Exits without querying when either id is not positive, for example after
                ' CLEAR_TAB_DOGOVOR has set both to 0.
                If Not (_dog_id > 0 And _dog_npp > 0) Then Exit Sub
                SqlStr = "EXECUTE DOGOVOR_SELECT_BY_NPP " &
                          " @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString &
                          ", @RESIDENT_ID = " & _resident_id.ToString &
                          ", @DOG_ID      = " & _dog_id.ToString &
                          ", @DOG_NPP     = " & _dog_npp.ToString
                sDAtaAdapter = New SqlDataAdapter(SqlStr, gConString)
                sDAtaAdapter.SelectCommand.CommandTimeout = gCommandTimeout
                sDAtaAdapter.Fill(ds)
                ' With no rows an error is shown and the form is closed and disposed before any
                ' field is touched; the Finally block still runs.
                If ds.Tables(0).Rows.Count <= 0 Then
                    MsgError("Контракт (Договор) не найден.", Me.Text)
                    Me.Close() : Me.Dispose(True) : Exit Sub
                End If
                '------------------------------------------------------
            ElseIf TypeSelect = "BY_PS_ID" Then
                SqlStr = "EXECUTE DOGOVOR_SELECT_BY_PS_ID " &
                               " @BANK_ID     = " & gBANK_ID.ToString &
                               ", @RESIDENT_ID = " & _resident_id.ToString &
                               ", @PS_ID       = " & PS_ID.ToString

                sDAtaAdapter = New SqlDataAdapter(SqlStr, gConString)
                sDAtaAdapter.SelectCommand.CommandTimeout = gCommandTimeout
                sDAtaAdapter.Fill(ds)
                If ds.Tables(0).Rows.Count <= 0 Then
                    MsgError("Контракт (Договор) не найден.", Me.Text)
                    Me.Close() : Me.Dispose(True) : Exit Sub
                End If
            End If
            If (PrFillFields = True) Then
                ' The insert set "4"–"7" is exactly the digits with bit value 4 set, and the edit
                ' set "2", "3", "6", "7" those with bit value 2 set. So "6" or "7" enables copying
                ' in both modes. Example: an Edit with setting "3" turns PS copying on.
                If _userOperation = Action.Insert And TypeSelect = "BY_NPP" And
                     ([GLOBAL].blnTunerOplataDAutoFillRekvDogovor = "4" Or
                      [GLOBAL].blnTunerOplataDAutoFillRekvDogovor = "5" Or
                      [GLOBAL].blnTunerOplataDAutoFillRekvDogovor = "6" Or
                      [GLOBAL].blnTunerOplataDAutoFillRekvDogovor = "7") Then
                    PrInsertFunctPS = True
                ElseIf _userOperation = Action.Edit And TypeSelect = "BY_NPP" And
                       ([GLOBAL].blnTunerOplataDAutoFillRekvDogovor = "2" Or
                        [GLOBAL].blnTunerOplataDAutoFillRekvDogovor = "3" Or
                        [GLOBAL].blnTunerOplataDAutoFillRekvDogovor = "6" Or
                        [GLOBAL].blnTunerOplataDAutoFillRekvDogovor = "7") Then
                    PrInsertFunctPS = True
                End If
                '----------------------------------------------------
                If _userOperation = Action.Insert And TypeSelect = "BY_PS_ID" And
                   ([GLOBAL].blnTunerOplataDAutoFillVID_USLUG = "4" Or
                    [GLOBAL].blnTunerOplataDAutoFillVID_USLUG = "5" Or
                    [GLOBAL].blnTunerOplataDAutoFillVID_USLUG = "6" Or
                    [GLOBAL].blnTunerOplataDAutoFillVID_USLUG = "7") Then
                    ' For BY_PS_ID, either the VID_USLUG setting or the partner setting below
                    ' turns PS copying on, each with its own extra flag.
                    PrInsertFunctPS = True
                    PrInsertFunctVID_USLUG = True
                ElseIf _userOperation = Action.Edit And TypeSelect = "BY_PS_ID" And
                    ([GLOBAL].blnTunerOplataDAutoFillVID_USLUG = "2" Or
                    [GLOBAL].blnTunerOplataDAutoFillVID_USLUG = "3" Or
                    [GLOBAL].blnTunerOplataDAutoFillVID_USLUG = "6" Or
                    [GLOBAL].blnTunerOplataDAutoFillVID_USLUG = "7") Then
                    PrInsertFunctPS = True
                    PrInsertFunctVID_USLUG = True
                End If
                '---------------------------------------------------
                If _userOperation = Action.Insert And TypeSelect = "BY_PS_ID" And
                   ([GLOBAL].blnTunerOplataDAutoFillInPartner = "4" Or
                    [GLOBAL].blnTunerOplataDAutoFillInPartner = "5" Or
                    [GLOBAL].blnTunerOplataDAutoFillInPartner = "6" Or
                    [GLOBAL].blnTunerOplataDAutoFillInPartner = "7") Then
                    PrInsertFunctPS = True
                    PrInsertFunctPartner = True
                ElseIf _userOperation = Action.Edit And TypeSelect = "BY_PS_ID" And
                    ([GLOBAL].blnTunerOplataDAutoFillInPartner = "2" Or
                    [GLOBAL].blnTunerOplataDAutoFillInPartner = "3" Or
                    [GLOBAL].blnTunerOplataDAutoFillInPartner = "6" Or
                    [GLOBAL].blnTunerOplataDAutoFillInPartner = "7") Then
                    PrInsertFunctPS = True
                    PrInsertFunctPartner = True
                End If
                '--------------------------------------------------------------------
            Else
                ' With PrFillFields False nothing is copied into the PS, VID_USLUG or partner
                ' combos; for BY_NPP the PS combo is then cleared below.
                PrInsertFunctPS = False
            End If
            '==================================
            If PrInsertFunctPS = True Then
                ' When PrAutiFillOnlyOpenPS is set, the PS number is copied only if VK.IsPSOpen
                ' returns True; otherwise the combo is emptied.
                If PrAutiFillOnlyOpenPS = False Then
                    If IsDBNull(ds.Tables(0).Rows(0).Item("N_PS")) Then cmbPS.Text = "" Else cmbPS.Text = ds.Tables(0).Rows(0).Item("N_PS").ToString.Trim
                Else
                    If VK.IsPSOpen(_resident_id, ds.Tables(0).Rows(0).Item("N_PS").ToString) Then
                        cmbPS.Text = ds.Tables(0).Rows(0).Item("N_PS").ToString.Trim
                    Else
                        cmbPS.Text = ""
                    End If
                End If
                'VID_USLUG
                If (PrInsertFunctVID_USLUG = True And TypeSelect = "BY_PS_ID") Or TypeSelect = "BY_NPP" Then
                    If Not IsDBNull(ds.Tables(0).Rows(0).Item("VID_USLUG")) Then
                        ' cmbVID_USLUG is filled only while both it and cmbF402_KODOP are empty,
                        ' so a value already chosen is not overwritten.
                        If (cmbF402_KODOP.Text.Trim.Length = 0) And (cmbVID_USLUG.Text.Trim.Length = 0) Then
                            cmbVID_USLUG.Text = ds.Tables(0).Rows(0).Item("VID_USLUG").ToString.Trim
                        End If
                    End If
                End If
                '---------------------------------------------------
                If (PrInsertFunctPartner = True And TypeSelect = "BY_PS_ID") Or TypeSelect = "BY_NPP" Then
                    cmbListInPartner.SelectedValue = CInt(ds.Tables(0).Rows(0).Item("PARTNER_ID"))
                    ' A null partner bank sets SelectedValue to -1 instead of converting the null.
                    If IsDBNull(ds.Tables(0).Rows(0).Item("IN_PART_BANK_ID")) Then
                        cmbIN_PART_BANK.SelectedValue = -1
                    Else
                        cmbIN_PART_BANK.SelectedValue = DirectCast(ds.Tables(0).Rows(0).Item("IN_PART_BANK_ID"), Integer)
                    End If
                End If
                '==========================================================================================
            ElseIf (TypeSelect = "BY_NPP") Then
                cmbPS.Text = ""
            End If
            '-------------------------------------------------
            _dog_id = CInt(ds.Tables(0).Rows(0).Item("DOG_ID").ToString)
            _dog_npp = CInt(ds.Tables(0).Rows(0).Item("DOG_NPP").ToString)
            tbIN_PART.Text = ds.Tables(0).Rows(0).Item("NAMEP").ToString
            tbIN_PART_BANK.Text = ds.Tables(0).Rows(0).Item("NAMEB").ToString
            tbN_KONTR.Text = ds.Tables(0).Rows(0).Item("N_KONTR").ToString.Trim

            tbVID_KONTR.Text = ds.Tables(0).Rows(0).Item("NAMEVID").ToString.Trim

            tbD_KONTR.Text = Format(Convert.ToDateTime(ds.Tables(0).Rows(0).Item("D_KONTR")), "dd.MM.yyyy")
            ' Optional columns are tested with IsDBNull and shown as empty text when null; dates
            ' use the dd.MM.yyyy format.
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("N_DOPSOGL")) Then
                tbN_DOPSOGL.Text = ds.Tables(0).Rows(0).Item("N_DOPSOGL").ToString.Trim
            Else
                tbN_DOPSOGL.Text = ""
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("D_DOPSOGL")) Then
                tbD_DOPSOGL.Text = Format(Convert.ToDateTime(ds.Tables(0).Rows(0).Item("D_DOPSOGL")), "dd.MM.yyyy")
            Else
                tbD_DOPSOGL.Text = ""
            End If

            tbKVALW.Text = ds.Tables(0).Rows(0).Item("KVALK").ToString.Trim
            ' The currency name is looked up only when the contract currency code is non-empty.
            If ds.Tables(0).Rows(0).Item("KVALK").ToString.Trim.Length > 0 Then
                If VK.ReadValutaName(ds.Tables(0).Rows(0).Item("KVALK").ToString.Trim,
                                      tbNameValw.Text,
                                      "") > 0 Then
                End If
            End If
            If IsDBNull(ds.Tables(0).Rows(0).Item("SUMK")) Then tbSUM.Text = "" Else tbSUM.Text = ds.Tables(0).Rows(0).Item("SUMK").ToString.Trim
            If IsDBNull(ds.Tables(0).Rows(0).Item("D_BEGIN")) Then
                tbD_BEGIN.Text = ""
            Else
                tbD_BEGIN.Text = Format(ds.Tables(0).Rows(0).Item("D_BEGIN"), "dd.MM.yyyy")
            End If
            If IsDBNull(ds.Tables(0).Rows(0).Item("D_END")) Then
                tbD_END.Text = ""
            Else
                tbD_END.Text = Format(ds.Tables(0).Rows(0).Item("D_END"), "dd.MM.yyyy")
            End If
            '-------------------------------------------------
            '-------------------------------------------------
            If IsDBNull(ds.Tables(0).Rows(0).Item("VID_USLUG")) Then tbVID_USLUG.Text = "" Else F402_VID_USLUG = ds.Tables(0).Rows(0).Item("VID_USLUG").ToString.Trim : tbVID_USLUG.Text = ds.Tables(0).Rows(0).Item("VID_USLUG").ToString.Trim

            If IsDBNull(ds.Tables(0).Rows(0).Item("N_PS")) Then tbN_PS.Text = "" Else tbN_PS.Text = ds.Tables(0).Rows(0).Item("N_PS").ToString.Trim
            cmbVALK.Items.Clear() : cmbNameVALK.Items.Clear()

            ' The currency combos are refilled with this contract's currencies; a result of 0
            ' leaves both without a selection.
            RC = VK.DogovorVALWReadForCmb_2(_resident_id, _dog_id, cmbVALK, cmbNameVALK)
            If RC = 0 Then
                cmbVALK.SelectedIndex = -1
                cmbNameVALK.SelectedIndex = -1
            End If
            ' This runs after the RC check and selects the row's KVALK by exact text. If that code
            ' is not in the list, FindStringExact returns -1 and nothing is selected.
            cmbVALK.SelectedIndex = cmbVALK.FindStringExact(ds.Tables(0).Rows(0).Item("KVALK").ToString.Trim)
            ' The PS control term is cleared only when no PS number ended up in cmbPS.
            If cmbPS.Text.Trim.Length = 0 Then
                tbKONTR_SROK_PS.Text = ""
            End If
            tbKONTR_SROK_DOGOVOR.Text = ds.Tables(0).Rows(0).Item("KONTR_SROK").ToString.Trim
            '--------------------------------------------------------
            '@CHECK_321P
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("CHECK_321P")) Then
                ' Each checkbox reflects only whether its column is non-null, not the value stored
                ' in it.
                chkCHECK_321P.Checked = True
            Else
                chkCHECK_321P.Checked = False
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0).Item("F1_R3_G9")) Then
                chkF1_R3_G9.Checked = True
            Else
                chkF1_R3_G9.Checked = False
            End If

            ' Runs after both checkboxes are set, so the enablement it computes sees the new
            ' values.
            SetEnadledcmbTYPE_99010()

        Catch ex As Exception
            ' Any failure shows the message; controls filled before the failing line keep their
            ' new values.
            MsgError("Ошибка чтения информации из таблицы DOGOVOR." & vbCrLf & ex.Message.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Clears the read-only contract fields and zeroes the ids. cmbPS, cmbVID_USLUG, the partner
    ''' combos and the currency combos are left alone.
    ''' </summary>
    Private Sub CLEAR_TAB_DOGOVOR()
        _dog_id = 0 : _dog_npp = 0
        tbN_KONTR.Text = ""

        tbD_KONTR.Text = ""
        tbN_DOPSOGL.Text = ""
        tbD_DOPSOGL.Text = ""

        tbVID_KONTR.Text = ""
        tbIN_PART.Text = ""
        tbIN_PART_BANK.Text = ""
        tbKVALW.Text = ""
        tbNameValw.Text = ""
        tbSUM.Text = ""
        tbD_BEGIN.Text = ""
        tbD_END.Text = ""
        tbVID_USLUG.Text = ""
        tbN_PS.Text = ""
        chkCHECK_321P.Checked = False
        chkF1_R3_G9.Checked = False
        SetEnadledcmbTYPE_99010()
    End Sub

    Private Sub BtnClrDogovor_Click(sender As Object, e As EventArgs) Handles BtnClrDogovor.Click
        '=========================================================
        CLEAR_TAB_DOGOVOR()

        ' With no PS number, the currency combos are cleared and reloaded through
        ' VK.VALWRead_For_2, replacing the contract's list loaded by Read_DOGOVOR.
        If (cmbPS.Text.Trim.Length = 0) Then
            cmbVALK.Items.Clear() : cmbNameVALK.Items.Clear()
            VK.VALWRead_For_2(cmbVALK, cmbNameVALK)
        End If
    End Sub

    ''' <summary>
    ''' Both find buttons run the same contract selection.
    ''' </summary>
    Private Sub btnFindDog_Click(sender As Object, e As EventArgs) Handles btnFindDog.Click
        SelectDogovor()
    End Sub

    Private Sub btnFindDogovor_Click(sender As Object, e As EventArgs) Handles btnFindDogovor.Click
        SelectDogovor()
    End Sub
#End Region
    '=========================================================================
#Region "Дополнительные реквизиты"
    ''' <summary>
    ''' Disabling the term combo clears it and its date. The date box's Enabled state follows the
    ''' combo only when EnabledChangedByForm() returns False.
    ''' </summary>
    Private Sub cmbKONTR_SROK_EnabledChanged(sender As Object, e As EventArgs) Handles cmbKONTR_SROK.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If cmbKONTR_SROK.Enabled = False Then
            cmbKONTR_SROK.Text = ""
            tbDATE_KONTR_SROK.Text = ""
        End If
        tbDATE_KONTR_SROK.Enabled = cmbKONTR_SROK.Enabled
    End Sub

    ''' <summary>
    ''' Emptying the partner clears its INN, country code and country name. The cleared code is
    ''' under three characters, so tbKODS_IN_PART_TextChanged leaves CmbKOD_IO_USLUG as it is.
    ''' </summary>
    Private Sub cmbListInPartner_TextChanged(sender As Object, e As EventArgs) Handles cmbListInPartner.TextChanged
        If cmbListInPartner.Text.Trim.Length = 0 Then
            tbIN_PART_INN.Text = ""
            tbKODS_IN_PART.Text = ""
            tbNameSTR_IN_PART.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Text of exactly four characters is upper-cased, and the control term is recalculated on
    ''' every change.
    ''' </summary>
    Private Sub cmbKONTR_SROK_TextChanged(sender As Object, e As EventArgs) Handles cmbKONTR_SROK.TextChanged
        If cmbKONTR_SROK.Text.Trim.Length = 4 Then
            cmbKONTR_SROK.Text = cmbKONTR_SROK.Text.ToUpper
        End If
        CalcKONTR_SROK()
    End Sub

    ''' <summary>
    ''' Filters each change to the date text the same way as tbD_SPR_PRED.
    ''' </summary>
    Private Sub tbDATE_KONTR_SROK_TextChanged(sender As Object, e As EventArgs) Handles tbDATE_KONTR_SROK.TextChanged
        FiltrInputDate(tbDATE_KONTR_SROK)
    End Sub

    Private Sub tbDATE_KONTR_SROK_LostFocus(sender As Object, e As EventArgs) Handles tbDATE_KONTR_SROK.LostFocus
        ' The result is kept in RCFortbDATE_KONTR_SROK; when it is False, focus is put back into
        ' the box.
        RCFortbDATE_KONTR_SROK = FormatInputDateForTab(tbDATE_KONTR_SROK)
        If RCFortbDATE_KONTR_SROK = False Then
            tbDATE_KONTR_SROK.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus to LbForFocus, which fires the LostFocus check above.
    ''' </summary>
    Private Sub tbDATE_KONTR_SROK_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDATE_KONTR_SROK.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            LbForFocus.Focus()
        End If
    End Sub

#End Region


End Class

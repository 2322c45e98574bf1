' Event handlers for the fields, grids and buttons of a credit form. Amount and date boxes are
' filtered by a Common helper on every text change and reformatted by another when they lose
' focus. Enter-key handlers chain focus across the tab pages, and two hidden labels act as focus
' traps that read the shared flag RCFortbDATE, which the debt date box sets when it loses focus.
' Currency codes are looked up to fill their names. Buttons and double-clicks open modal detail
' dialogs keyed by the form's _resident_id and _ps_id, and after each dialog closes the payment
' grids reload through stored-procedure calls on the shared gConString connection.
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Data
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmPS_Credit_138I
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each amount field has two handlers: the TextChanged one passes the box to
    ''' Common.FiltrInputSum on every edit, and the LostFocus one passes it to Common.FormatInputSum
    ''' once editing ends. The second argument is 22 for this field and 16 for the other amount
    ''' fields below.
    ''' </summary>
    Private Sub tbF2_R3_G8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R3_G8.TextChanged
        Common.FiltrInputSum(tbF2_R3_G8)
    End Sub

    Private Sub tbF2_R3_G8_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R3_G8.LostFocus
        Common.FormatInputSum(tbF2_R3_G8, 22)
    End Sub
    Private Sub tbF2_R61_G1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R61_G1.LostFocus

    End Sub
    Private Sub tbF2_R61_G4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R61_G4.LostFocus

    End Sub

    '=====================================================================
    Private Sub tbF2_R62_G2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R62_G2.TextChanged
        Common.FiltrInputSum(tbF2_R62_G2)
    End Sub

    Private Sub tbF2_R62_G2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R62_G2.LostFocus
        Common.FormatInputSum(tbF2_R62_G2, 16)
    End Sub
    '=======================================================
    Private Sub tbSUM_VOZV_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_VOZV.TextChanged
        Common.FiltrInputSum(tbSUM_VOZV)
    End Sub

    Private Sub tbSUM_VOZV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_VOZV.LostFocus
        Common.FormatInputSum(tbSUM_VOZV, 16)
    End Sub

    Private Sub tbSUM_PROC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_PROC.TextChanged
        Common.FiltrInputSum(tbSUM_PROC)
    End Sub

    Private Sub tbSUM_PROC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_PROC.LostFocus
        Common.FormatInputSum(tbSUM_PROC, 16)
    End Sub

    Private Sub tbF2_R67_SUM_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R67_SUM.TextChanged
        Common.FiltrInputSum(tbF2_R67_SUM)
    End Sub

    Private Sub tbF2_R67_SUM_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R67_SUM.LostFocus
        Common.FormatInputSum(tbF2_R67_SUM, 16)
    End Sub

    Private Sub tbSUMPZaim_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMPZaim.TextChanged
        Common.FiltrInputSum(tbSUMPZaim)
    End Sub

    Private Sub tbSUMPZaim_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMPZaim.LostFocus
        Common.FormatInputSum(tbSUMPZaim, 16)
    End Sub
    ''' <summary>
    ''' This field goes through the KURS variants of the filter and format helpers instead, and
    ''' neither call takes a numeric argument.
    ''' </summary>
    Private Sub tbSUM_PROCZaim_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_PROCZaim.TextChanged
        Common.FiltrInputSumKURS(tbSUM_PROCZaim)
    End Sub

    Private Sub tbSUM_PROCZaim_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_PROCZaim.LostFocus
        Common.FormatInputKURS(tbSUM_PROCZaim)
    End Sub


    ''' <summary>
    ''' The PS modification number is passed through the number filter on each change.
    ''' </summary>
    Private Sub tbN_PS_MOD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_PS_MOD.TextChanged
        Common.FiltrInputNumber(tbN_PS_MOD)
    End Sub

    ''' <summary>
    ''' Validated only fires after validation succeeds, so the number is upper-cased once, when the
    ''' user leaves the field, rather than on every keystroke.
    ''' </summary>
    Private Sub tbN_PS_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_PS.Validated
        tbN_PS.Text = tbN_PS.Text.ToUpper
    End Sub

    ''' <summary>
    ''' Enter on the closing-reason combo is marked handled and jumps to the TabPS_DR page, focusing
    ''' tbN_PS_DR instead of moving within the current tab.
    ''' </summary>
    Private Sub cmbO_CLOSE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbO_CLOSE.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            TabPS_Credit.SelectedTab = TabPS_DR
            tbN_PS_DR.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The tooltip text comes from ArrayOsnClosePS at the same position as the matching combo item,
    ''' so the array and the item list must stay in the same order. For example, if the trimmed text
    ''' equals item 2, the tooltip is ArrayOsnClosePS(2). Text that matches no item, including empty
    ''' text, clears the tooltip.
    ''' </summary>
    Private Sub cmbO_CLOSE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbO_CLOSE.TextChanged
        Dim KODOsnCLOSE As String = cmbO_CLOSE.Text.Trim
        If (cmbO_CLOSE.Items.IndexOf(KODOsnCLOSE) >= 0) Then
            TTKodUsl.SetToolTip(Me.cmbO_CLOSE, ArrayOsnClosePS(cmbO_CLOSE.Items.IndexOf(KODOsnCLOSE)))
        Else
            TTKodUsl.SetToolTip(Me.cmbO_CLOSE, "")
        End If
    End Sub

    Private Sub tbF2_R62_G3_DATE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R62_G3_DATE.TextChanged
        Common.FiltrInputDate(tbF2_R62_G3_DATE)
    End Sub

    ''' <summary>
    ''' Setting the selection length to zero on entry leaves no text highlighted, so typing inserts
    ''' characters instead of replacing the whole date. The other date boxes' GotFocus handlers do
    ''' the same.
    ''' </summary>
    Private Sub tbF2_R62_G3_DATE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R62_G3_DATE.GotFocus
        tbF2_R62_G3_DATE.SelectionLength = 0
    End Sub
    ''' <summary>
    ''' Enter sends focus to the hidden label lbForFocus8_3, whose GotFocus handler picks the next
    ''' tab. That handler depends on RCFortbDATE, which this box's LostFocus handler sets as focus
    ''' leaves it.
    ''' </summary>
    Private Sub tbF2_R62_G3_DATE_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tbF2_R62_G3_DATE.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            lbForFocus8_3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The Boolean result is kept in the form-level RCFortbDATE, which the two hidden-label
    ''' handlers also read. When the result is False, the debt tab is reselected and the date box
    ''' takes focus again, so the user stays here until the date is accepted.
    ''' </summary>
    Private Sub tbF2_R62_G3_DATE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R62_G3_DATE.LostFocus
        RCFortbDATE = Common.FormatInputDateForTab(tbF2_R62_G3_DATE)
        If Not RCFortbDATE Then
            TabPS_Credit.SelectedTab = TabZadolgnost
            tbF2_R62_G3_DATE.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Marking the carriage-return character handled keeps Enter's keypress from being processed by
    ''' the contract combo.
    ''' </summary>
    Private Sub cmbKodContract_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKodContract.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter on this field crosses to the debt tab and focuses its amount field.
    ''' </summary>
    Private Sub tbF2_R8_2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tbF2_R8_2.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabPS_Credit.SelectedTab = TabZadolgnost
            tbF2_R62_G2.Focus()
        End If
    End Sub

    Private Sub BtnRekvFromSprav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRekvFromSprav.Click
        FillTabResidentRekvizit()
    End Sub

    Private Sub FrmPS_Credit_138I_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
    End Sub

    ''' <summary>
    ''' The name comes back through the ByRef NameVal from VK.VALW_GetName. Unlike the Validated
    ''' handler, this one shows no error and also runs during Delete.
    ''' </summary>
    Private Sub cmbF2_R62_G1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF2_R62_G1.SelectedIndexChanged
        ' при обходе КОМБО тоже вылетает событие SelectedIndexChanged
        Dim NameVal As String = ""
        If (cmbF2_R62_G1.Text.Trim.Length > 0) Then
            VK.VALW_GetName(cmbF2_R62_G1.Text.Trim, NameVal)
            tbNAMEV.Text = NameVal
        Else
            tbNAMEV.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' This runs the same lookup, but when the code is non-blank and the lookup returns a blank
    ''' name, it shows an error and puts focus back on the combo. In Delete mode it does no lookup
    ''' and shows no message.
    ''' </summary>
    Private Sub cmbF2_R62_G1_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF2_R62_G1.Validated
        If (_userOperation <> Action.Delete) Then
            Dim NameVal As String = ""
            If (cmbF2_R62_G1.Text.Trim.Length > 0) Then
                VK.VALW_GetName(cmbF2_R62_G1.Text.Trim, NameVal)
                tbNAMEV.Text = NameVal
                If (NameVal.Trim.Length = 0) Then
                    Common.MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
                    cmbF2_R62_G1.Focus()
                End If
            Else
                tbNAMEV.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' The lookup is repeated here quietly and is skipped in Delete mode. Together, the three
    ''' handlers keep tbNAMEV in step with the code whichever of these events actually fires.
    ''' </summary>
    Private Sub cmbF2_R62_G1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF2_R62_G1.TextChanged
        ' при обходе КОМБО после изменения Состояиня Enabled на False  ГЕНЕРИРУЕТСЯ  cmbF2_R62_G1_TextChanged
        ' a cmbF2_R62_G1_SelectedIndexChanged - НЕТ!!!!!
        If (_userOperation <> Action.Delete) Then
            Dim NameVal As String = ""
            If (cmbF2_R62_G1.Text.Trim().Length > 0) Then
                VK.VALW_GetName(cmbF2_R62_G1.Text.Trim(), NameVal)
                tbNAMEV.Text = NameVal
            Else
                tbNAMEV.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every repaint re-selects the current row so it stays highlighted. The guard skips a negative
    ''' index, as when the grid has no current row.
    ''' </summary>
    Private Sub gridZADOL_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles gridZADOL.Paint
        If gridZADOL.CurrentRowIndex >= 0 Then
            gridZADOL.Select(gridZADOL.CurrentRowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Opens the debt detail dialog modally in insert mode, with 0 as the record id, passing the
    ''' resident and PS ids plus the trimmed PS and close dates. Nothing here reloads the debt grid
    ''' after the dialog closes.
    ''' </summary>
    Private Sub btnAddZadol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddZadol.Click

        Dim I As New FrmZADOLD(Action.Insert, _resident_id, _ps_id, _
                                         tbD_PS.Text.Trim, tbD_CLOSE.Text.Trim, 0)
        I.ShowDialog()
    End Sub

    ''' <summary>
    ''' Edit mode takes the record id from column 0 of FGridZadol's current row. CInt throws if that
    ''' cell does not hold a numeric value.
    ''' </summary>
    Private Sub btnEditZadol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditZadol.Click

        Dim I As New FrmZADOLD(Action.Edit, _resident_id, _ps_id, tbD_PS.Text.Trim, _
                                   tbD_CLOSE.Text.Trim, CInt(FGridZadol(FGridZadol.CurrentRowIndex, 0)))
        I.ShowDialog()
    End Sub

    ''' <summary>
    ''' Walks every row of GridPerevod and returns the D_CLOSE of the last row whose PR_PS cell is
    ''' non-blank, or an empty string if there is none. For example, with PR_PS values "", "*", "*",
    ''' the result is the third row's D_CLOSE.
    ''' </summary>
    Private Function DEF_D_CLOSE() As String

        DEF_D_CLOSE = ""

        For Each row As DataGridViewRow In GridPerevod.Rows
            If (row.Cells("PR_PS").FormattedValue.ToString.Trim.Length > 0) Then
                DEF_D_CLOSE = CStr(row.Cells("D_CLOSE").FormattedValue)

            End If
        Next

    End Function

    ''' <summary>
    ''' Deleting is handed to DeleteZadol.
    ''' </summary>
    Private Sub btnDelZadol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelZadol.Click
        DeleteZadol()
    End Sub

    ''' <summary>
    ''' A double-click reuses the edit button's code path through PerformClick, which raises Click
    ''' only when the button can be selected, so a disabled edit button also blocks the
    ''' double-click.
    ''' </summary>
    Private Sub gridZADOL_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridZADOL.DoubleClick
        btnEditZadol.PerformClick()
    End Sub

    ''' <summary>
    ''' Enter moves from the currency code to the amount field beside it.
    ''' </summary>
    Private Sub cmbF2_R62_G1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbF2_R62_G1.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            tbF2_R62_G2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter jumps to the requisites tab and focuses tbNameR.
    ''' </summary>
    Private Sub tbD_PRED_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabPS_Credit.SelectedTab = TabResidentRekvizit
            tbNameR.Focus()
        End If
    End Sub
    Private Sub tbD_PRED_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbD_PRED.GotFocus
        tbD_PRED.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Dates here follow one pattern: filter on TextChanged, format on LostFocus with True as the
    ''' second argument, and clear the selection on GotFocus.
    ''' </summary>
    Private Sub tbD_PRED_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED.LostFocus
        Common.FormatInputDate(tbD_PRED, True)
    End Sub

    Private Sub tbD_PRED_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED.TextChanged
        Common.FiltrInputDate(tbD_PRED)
    End Sub

    Private Sub tbD_PRED_PEREOF_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_PEREOF.GotFocus
        tbD_PRED_PEREOF.SelectionLength = 0

    End Sub

    ''' <summary>
    ''' The transfer date boxes chain on Enter: tbD_SIGN_PEREOF goes to tbD_PRED_PEREOF, which goes
    ''' to tbPRIM.
    ''' </summary>
    Private Sub tbD_PRED_PEREOF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED_PEREOF.KeyDown

        If e.KeyCode = Keys.Enter Then
            tbPRIM.Focus()
        End If

    End Sub

    Private Sub tbD_PRED_PEREOF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_PEREOF.LostFocus
        Common.FormatInputDate(tbD_PRED_PEREOF, True)

    End Sub

    Private Sub tbD_PRED_PEREOF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_PEREOF.TextChanged
        Common.FiltrInputDate(tbD_PRED_PEREOF)
    End Sub

    Private Sub tbD_SIGN_PEREOF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SIGN_PEREOF.TextChanged
        Common.FiltrInputDate(tbD_SIGN_PEREOF)
    End Sub

    Private Sub tbD_SIGN_PEREOF_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SIGN_PEREOF.GotFocus
        tbD_SIGN_PEREOF.SelectionLength = 0

    End Sub

    ''' <summary>
    ''' Enter here goes to the next date box in the chain.
    ''' </summary>
    Private Sub tbD_SIGN_PEREOF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_SIGN_PEREOF.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbD_PRED_PEREOF.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Using disposes the bank-selection dialog. The bank name is copied only when the dialog
    ''' returns OK, so Cancel leaves tbNAMEB_OFORM unchanged.
    ''' </summary>
    Private Sub btnFillNAMEB_OFORM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFillNAMEB_OFORM.Click
        Using F As New FrmBankSelectName()
            If F.ShowDialog() = Windows.Forms.DialogResult.OK Then
                tbNAMEB_OFORM.Text = F.NameBank
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Moves the current transfer row up by its index. The Down button below does the reverse.
    ''' </summary>
    Private Sub btnUpPerevod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpPerevod.Click
        GridPerevod.RowUp(GridPerevod.CurrentRow.Index)
    End Sub

    Private Sub btnDownPerevod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownPerevod.Click
        GridPerevod.RowDown(GridPerevod.CurrentRow.Index)
    End Sub

    Private Sub tbDATE_DOC_PRED_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_DOC_PRED.GotFocus
        tbDATE_DOC_PRED.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' SelectNextControl(sender, forward, tabStopOnly, nested, wrap) moves to the next tab stop
    ''' after sender and wraps to the first control after the last. Marking the key handled stops
    ''' the combo from processing Enter as well.
    ''' </summary>
    Private Sub cmbTYPE_PS_NAPRAV_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbTYPE_PS_NAPRAV.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_DOC_PRED_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_DOC_PRED.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_DOC_PRED_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_DOC_PRED.LostFocus
        Common.FormatInputDate(tbDATE_DOC_PRED, True)
    End Sub

    Private Sub tbDATE_DOC_PRED_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_DOC_PRED.TextChanged
        Common.FiltrInputDate(tbDATE_DOC_PRED)
    End Sub

    ''' <summary>
    ''' tbDATE_PS_NAPRAV's handlers follow the same date pattern, but Enter jumps directly to
    ''' tbD_PRED_PROJECT_DOG instead of using tab order.
    ''' </summary>
    Private Sub DATE_PS_NAPRAV_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_PS_NAPRAV.GotFocus
        tbDATE_PS_NAPRAV.SelectionLength = 0
    End Sub

    Private Sub DATE_PS_NAPRAV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_PS_NAPRAV.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            tbD_PRED_PROJECT_DOG.Focus()
        End If
    End Sub

    Private Sub DATE_PS_NAPRAV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_PS_NAPRAV.LostFocus
        Common.FormatInputDate(tbDATE_PS_NAPRAV, True)
    End Sub

    Private Sub DATE_PS_NAPRAV_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_PS_NAPRAV.TextChanged
        Common.FiltrInputDate(tbDATE_PS_NAPRAV)
    End Sub
    Private Sub tbD_OFORM_PEREVOD_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OFORM_PEREVOD.GotFocus
        tbD_OFORM_PEREVOD.SelectionLength = 0
    End Sub

    Private Sub tbD_OFORM_PEREVOD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_OFORM_PEREVOD.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_OFORM_PEREVOD_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OFORM_PEREVOD.LostFocus
        Common.FormatInputDate(tbD_OFORM_PEREVOD, True)
    End Sub

    Private Sub tbD_OFORM_PEREVOD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OFORM_PEREVOD.TextChanged
        Common.FiltrInputDate(tbD_OFORM_PEREVOD)
    End Sub

    ''' <summary>
    ''' When the transfer panel is enabled, Enter continues in tab order into the panel. Otherwise
    ''' it skips the disabled panel and goes to the TabPS_DR page.
    ''' </summary>
    Private Sub tbNAMEB_OFORM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNAMEB_OFORM.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            If PnlPerevod.Enabled Then
                e.Handled = True
                SelectNextControl(sender, True, True, True, True)
            Else
                TabPS_Credit.SelectedTab = TabPS_DR
                tbN_PS_DR.Focus()
            End If
        End If
    End Sub

    Private Sub mtbREGNB1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mtbREGNB1.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbREGNB2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbREGNB2.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbTYPE_DOC_PRED_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTYPE_DOC_PRED.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The KeyPress companion swallows the carriage-return character that KeyDown has already acted
    ''' on.
    ''' </summary>
    Private Sub cmbTYPE_DOC_PRED_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbTYPE_DOC_PRED.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbTYPE_PS_NAPRAV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbTYPE_PS_NAPRAV.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter on the reserve combo moves to the requisites tab's tbD_PRED. The KeyPress handler
    ''' below swallows the matching carriage return.
    ''' </summary>
    Private Sub cmbRezerv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbRezerv.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabPS_Credit.SelectedTab = TabResidentRekvizit
            tbD_PRED.Focus()
        End If
    End Sub

    Private Sub cmbRezerv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbRezerv.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' This hidden label is a focus trap: when the tab order reaches it, focus is redirected by
    ''' RCFortbDATE. False goes to the additional-information tab's date, and True goes to the
    ''' payment tab.
    ''' </summary>
    Private Sub LbForFocus_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LbForFocus_7.GotFocus
        If Not RCFortbDATE Then
            TabPS_Credit.SelectedTab = TabDopInformation
            tbDATE_PS_NAPRAV.Focus()
        Else
            TabPS_Credit.SelectedTab = TabPaymentCredit
            tbF2_R61_G1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' When RCFortbDATE is False this does nothing, which leaves the debt date box's LostFocus
    ''' handler to pull focus back. When it is True, the schedule tab is used if its checkbox is
    ''' enabled, and the investment tab otherwise.
    ''' </summary>
    Private Sub lbForFocus8_3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbForFocus8_3.GotFocus
        If RCFortbDATE Then
            If chkF2_R9_1_1.Enabled Then
                TabPS_Credit.SelectedTab = TabGRAF_VOZVRAT
                chkF2_R9_1_1.Focus()
            Else
                TabPS_Credit.SelectedTab = TabLabelInvestirovanie
                chkF2_R66_INVEST.Focus()
            End If
        End If
    End Sub

    Private Sub tbOS_USL_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbOS_USL.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            tbF2_R64_USL.Focus()
        End If
    End Sub

    Private Sub tbVALKZaim_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbVALKZaim.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            tbSUMPZaim.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The name is cleared first, so an unknown code leaves it empty. A return value of 0 from
    ''' ReadValutaName is treated as a successful lookup, and SOATOpfOut is not used afterwards.
    ''' </summary>
    Private Sub tbVALKZaim_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbVALKZaim.TextChanged
        Dim NameOut As String = ""
        Dim SOATOpfOut As String = ""

        tbNameVALKZaim.Text = ""
        If (VK.ReadValutaName(tbVALKZaim.Text, NameOut, SOATOpfOut) = 0) Then
            tbNameVALKZaim.Text = NameOut
        End If
    End Sub


    ''' <summary>
    ''' Runs OPLATA_VBK_SELECT with the bank, resident and PS ids as SQL parameters, fills a fresh
    ''' DataTable and hands it to the grid's UpdateDataSource. The cursor is reset before the error
    ''' box so it is not a wait cursor while the message shows. Finally closes the shared connection
    ''' and restores the cursor on both success and failure.
    ''' </summary>
    Private Sub READ_OPLATA_VBK()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Dt As DataTable = New DataTable
            Dim SQLquery As String = "EXECUTE OPLATA_VBK_SELECT " + _
                            " @BANK_ID      = @BANK_ID, " + _
                            "@RESIDENT_ID  = @RESIDENT_ID, " + _
                            "@PS_ID        = @PS_ID"
            Dim Adapter As New SqlDataAdapter(SQLquery, gConString)
            Adapter.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            Adapter.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
            Adapter.SelectCommand.Parameters.AddWithValue("@PS_ID", _ps_id)
            Adapter.SelectCommand.CommandTimeout = gCommandTimeout
            Adapter.Fill(Dt)
            gridOplata_VBK.UpdateDataSource(Dt)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgError("Ошибка при выполнении процедуры OPLATA_VBK_SELECT." & ControlChars.CrLf + ex.Message.ToString, Text)
        Finally
            gConString.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' This follows the same pattern as READ_OPLATA_VBK, but runs SPR_CONFIRM_VBK_SELECT and loads
    ''' gridSPR_CONFIRM_VBK.
    ''' </summary>
    Private Sub READ_SPR_CONFIRM_VBK()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Dt As DataTable = New DataTable
            Dim SQLquery As String = "EXECUTE SPR_CONFIRM_VBK_SELECT " + _
                            " @BANK_ID      = @BANK_ID, " + _
                            "@RESIDENT_ID  = @RESIDENT_ID, " + _
                            "@PS_ID        = @PS_ID"
            Dim Adapter As New SqlDataAdapter(SQLquery, gConString)
            Adapter.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            Adapter.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
            Adapter.SelectCommand.Parameters.AddWithValue("@PS_ID", _ps_id)
            Adapter.SelectCommand.CommandTimeout = gCommandTimeout
            Adapter.Fill(Dt)
            gridSPR_CONFIRM_VBK.UpdateDataSource(Dt)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgError("Ошибка при выполнении процедуры SPR_CONFIRM_VBK_SELECT." & ControlChars.CrLf + ex.Message.ToString, Text)
        Finally
            gConString.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the payment detail for the OPL_VBK_ID of the current row, then reloads the grid after
    ''' the dialog closes, whatever the dialog returned. The early exit covers a grid with no
    ''' current row.
    ''' </summary>
    Private Sub gridOplata_VBK_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridOplata_VBK.CellDoubleClick
        If gridOplata_VBK.CurrentRow Is Nothing Then Exit Sub
        Dim I As New FrmOplata_VBKD(_resident_id, _ps_id, CType(gridOplata_VBK.CurrentRow.Cells("OPL_VBK_ID").FormattedValue, Integer))
        I.ShowDialog()
        READ_OPLATA_VBK()
    End Sub

    ''' <summary>
    ''' This dialog takes the PS id as a string, hence the CStr, and the grid is reloaded after it
    ''' closes.
    ''' </summary>
    Private Sub gridSPR_CONFIRM_VBK_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridSPR_CONFIRM_VBK.CellDoubleClick
        If gridSPR_CONFIRM_VBK.CurrentRow Is Nothing Then Exit Sub
        Dim I As New FrmSPR_CONFIRM_VBKD(_resident_id, CStr(_ps_id), CType(gridSPR_CONFIRM_VBK.CurrentRow.Cells("PD_VBK_ID").FormattedValue, Integer))
        I.ShowDialog()
        READ_SPR_CONFIRM_VBK()
    End Sub

    Private Sub tbN_PS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbN_PS.TextChanged

    End Sub

    ''' <summary>
    ''' Enter moves to the next tab stop, as in the other registration fields.
    ''' </summary>
    Private Sub tbRegN1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbRegN1.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbRegN1_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles tbRegN1.MaskInputRejected
    End Sub

    Private Sub tbRegN2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbRegN2.GotFocus
        tbRegN2.SelectionLength = 0
    End Sub

    Private Sub tbRegN2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbRegN2.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The second registration part is upper-cased when the field loses focus.
    ''' </summary>
    Private Sub tbRegN2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbRegN2.LostFocus
        tbRegN2.Text = tbRegN2.Text.ToUpper
    End Sub

    Private Sub tbRegN2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbRegN2.TextChanged

    End Sub

    ''' <summary>
    ''' Checking the box enables only Add, with the other row buttons disabled. Unchecking it while
    ''' the grid holds more than one row selects row 0 and fires the delete button, which
    ''' PerformClick raises only if that button is enabled, then returns to row 0. Both paths end in
    ''' TunerADD_PEREVOD_PS.
    ''' </summary>
    Private Sub chkPerevod_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPerevod.CheckedChanged

        If (chkPerevod.Checked) Then
            btnAddPerevod.Enabled = True
            btnEditPerevod.Enabled = False
            btnDelPerevod.Enabled = False
            btnUpPerevod.Enabled = False
            btnDownPerevod.Enabled = False
        End If

        If ((Not chkPerevod.Checked) And (GridPerevod.Rows.Count > 1)) Then
            GridPerevod.SetCurrentRow(0)
            btnDelPerevod.PerformClick()
            GridPerevod.SetCurrentRow(0)
        End If

        TunerADD_PEREVOD_PS()

    End Sub

    ''' <summary>
    ''' After every checkbox change, the panel's Enabled state follows the checkbox, the grid moves
    ''' to its first row if any exist, the registration boxes are re-enabled with the date box
    ''' disabled, and the entry fields, the close date and both labels are cleared.
    ''' </summary>
    Private Sub TunerADD_PEREVOD_PS()
        PnlPerevod.Enabled = chkPerevod.Checked
        If (GridPerevod.Rows.Count > 0) Then
            GridPerevod.SetCurrentRow(0)
        End If
        mtbREGNB1.Enabled = True
        tbREGNB2.Enabled = True
        tbD_OFORM_PEREVOD.Enabled = False
        mtbREGNB1.Text = ""
        tbREGNB2.Text = ""
        tbD_OFORM_PEREVOD.Text = ""
        tbD_CLOSE.Text = ""
        lbStar.Text = ""
        lbPR_PS.Text = ""
    End Sub

    ''' <summary>
    ''' Deletes one payment through OPLATA_VBK_DELETE. The bank id comes from BCCAS.Current.Bank.ID,
    ''' not from gBANK_ID as in the reads. The status is read from the RC column of the first row of
    ''' the first result table. For RC = 0, a confirmation is shown and the grid reloads. Codes 10,
    ''' 100 and 200 each show their own error and exit. Any other code exits with no message and no
    ''' reload.
    ''' </summary>
    Private Sub DELETE_OPLATA_VBK(ByVal OPL_VBK_ID As String)
        Dim Dds As DataSet = New DataSet
        Dim RC As Integer
        Try
            ' The vbTab characters inside the SQL text only act as whitespace. @RC is passed as
            ' the literal 0, and the procedure's result set carries the real status.
            Dim SQLQuery As String = _
               "EXECUTE OPLATA_VBK_DELETE " + _
                      "@BANK_ID" & vbTab & "    = @BANK_ID,  " + _
                        "@RESIDENT_ID  = @RESIDENT_ID,  " + _
                        "@PS_ID        = @PS_ID,  " + _
                        "@OPL_VBK_ID   = @OPL_VBK_ID,  " + _
                        "@REGNB_KOR    = @REGNB_KOR,  " + _
                        "@UID" & vbTab & vbTab & "    = @UID, @RC           = 0"
            Dim Adapter As SqlDataAdapter = New SqlDataAdapter(SQLQuery, gConString)
            Adapter.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            Adapter.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
            Adapter.SelectCommand.Parameters.AddWithValue("@PS_ID", _ps_id)
            Adapter.SelectCommand.Parameters.AddWithValue("@OPL_VBK_ID", OPL_VBK_ID.Trim())
            Adapter.SelectCommand.Parameters.AddWithValue("@REGNB_KOR", gBankRegNumber)
            Adapter.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            Dds.Clear()
            Adapter.SelectCommand.CommandTimeout = gCommandTimeout
            Adapter.Fill(Dds)
            ' An empty result throws here, so it is reported by the Catch below, which exits
            ' before RC is checked.
            RC = Dds.Tables(0).Rows(0).Item("RC")
        Catch ex As Exception
            MsgError("Ошибка при удалении Платежа." & ControlChars.CrLf + ex.ToString, Text)
            Exit Sub
        Finally
            gConString.Close()
        End Try

        Select Case RC
            Case 10
                MsgError("Ошибка при удалении Платежа.", Text)
                Exit Sub
            Case 100
                MsgError("Ошибка при регистрации события.", Text)
                Exit Sub
            Case 200
                MsgError("Ошибка при обновлении поля DKOR в ПС.", Text)
                Exit Sub
            Case 0
                ' ничего не делаем 
            Case Else
                Exit Sub
        End Select

        ' This point is reached only for RC = 0, and the reload shows the grid without the deleted
        ' payment.
        MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Text)
        READ_OPLATA_VBK()
    End Sub

End Class

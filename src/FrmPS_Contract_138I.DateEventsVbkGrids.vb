' Event handlers for a contract form: keyboard navigation between fields and tabs, checking and
' formatting of date input, and two grids loaded from stored procedures. Enter either jumps to a
' fixed field, sometimes on another tab, or calls SelectNextControl, and a few combo boxes also
' discard the Enter character. The payment grid and the confirming-document grid load only when
' their tab opens while the grid is empty. They reload after each add, edit or delete dialog and
' after a successful delete. All database calls use _resident_id, _ps_id, the current bank and
' user, the shared gConString connection and gCommandTimeout.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports ClosedXML
Imports ClosedXML.Style
Imports Microsoft.VisualBasic.FileIO

Imports BCCAS
Imports BCCAS.BankCredit
Imports BCCAS.Data
Imports System.Reflection.Emit
Imports System.Web.UI.WebControls
Imports System.Drawing.Text
Imports System.Security.Policy
Imports System.Security.Cryptography

Partial Public Class FrmPS_Contract_138I
    Inherits Form

    ''' <summary>
    ''' Enter switches TabPS_Contract to the requisites tab before focusing cmbVID_USLUG. A control
    ''' on a tab page that is not selected is not visible, so Focus would have no effect.
    ''' </summary>
    Private Sub tbKPP_KeyDown(sender As Object, e As KeyEventArgs) Handles tbKPP.KeyDown

        If e.KeyCode = Keys.Enter Then

            TabPS_Contract.SelectedTab = TabContractRekvizit
            cmbVID_USLUG.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Fills the resident requisites tab through FillTabResidentRekvizit; this button is its only
    ''' trigger in this file.
    ''' </summary>
    Private Sub BtnRekvFromSprav_Click(sender As Object, e As EventArgs) Handles BtnRekvFromSprav.Click

        Call FillTabResidentRekvizit()

    End Sub

    ''' <summary>
    ''' Enter moves on to the resident requisites tab and puts the caret in tbNameR, continuing the
    ''' chain that cmbRezerv starts.
    ''' </summary>
    Private Sub tbD_PRED_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_PRED.KeyDown

        If e.KeyCode = Keys.Enter Then

            TabPS_Contract.SelectedTab = TabResidentRekvizit
            tbNameR.Focus()

        End If
    End Sub
    ''' <summary>
    ''' Setting SelectionLength to 0 on entry leaves the existing date unselected, so the first
    ''' typed key does not replace the whole value.
    ''' </summary>
    Private Sub tbD_PRED_GotFocus(sender As Object, e As EventArgs) Handles tbD_PRED.GotFocus

        Me.tbD_PRED.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Formats the date once editing ends. Each date LostFocus handler in this file passes True as
    ''' the second argument.
    ''' </summary>
    Private Sub tbD_PRED_LostFocus(sender As Object, e As System.EventArgs) Handles tbD_PRED.LostFocus

        Common.FormatInputDate(tbD_PRED, True)
    End Sub

    ''' <summary>
    ''' The date fields here use two helpers: FiltrInputDate runs on every text change, and
    ''' FormatInputDate runs once when the field loses focus.
    ''' </summary>
    Private Sub tbD_PRED_TextChanged(sender As Object, e As EventArgs) Handles tbD_PRED.TextChanged

        Common.FiltrInputDate(tbD_PRED)
    End Sub

    Private Sub tbD_PRED_PEREOF_GotFocus(sender As Object, e As EventArgs) Handles tbD_PRED_PEREOF.GotFocus

        Me.tbD_PRED_PEREOF.SelectionLength = 0
    End Sub
    ''' <summary>
    ''' Enter leaves the requisites tab for TabPS_DR and its first field tbN_PS_DR.
    ''' </summary>
    Private Sub tbD_PRED_PEREOF_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_PRED_PEREOF.KeyDown

        If e.KeyCode = Keys.Enter Then

            TabPS_Contract.SelectedTab = TabPS_DR
            tbN_PS_DR.Focus()

        End If
    End Sub
    ''' <summary>
    ''' This field is filtered as it changes, but no LostFocus formatting is wired for it here.
    ''' </summary>
    Private Sub tbD_SIGN_PEREOF_TextChanged(sender As Object, e As EventArgs) Handles tbD_SIGN_PEREOF.TextChanged

        Common.FiltrInputDate(tbD_SIGN_PEREOF)
    End Sub
    ''' <summary>
    ''' Enter goes to the note field tbPRIM, which ends the chain of fields on this tab.
    ''' </summary>
    Private Sub tbD_SIGN_PEREOF_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_SIGN_PEREOF.KeyDown

        If e.KeyCode = Keys.Enter Then

            tbPRIM.Focus()

        End If
    End Sub
    ''' <summary>
    ''' Enter moves from the supplementary agreement number to its date.
    ''' </summary>
    Private Sub tbN_DOPSOGL_KeyDown(sender As Object, e As KeyEventArgs) Handles tbN_DOPSOGL.KeyDown

        If e.KeyCode = Keys.Enter Then

            tbD_DOPSOGL.Focus()

        End If
    End Sub
    Private Sub tbN_DOPSOGL_GotFocus(sender As Object, e As EventArgs) Handles tbN_DOPSOGL.GotFocus

        Me.tbN_DOPSOGL.SelectionLength = 0
    End Sub
    Private Sub tbD_DOPSOGL_GotFocus(sender As Object, e As EventArgs) Handles tbD_DOPSOGL.GotFocus

        Me.tbD_DOPSOGL.SelectionLength = 0
    End Sub
    ''' <summary>
    ''' Enter moves from the agreement date to tbKVALK. Typing a code there fills the currency name
    ''' through tbKVALK_TextChanged.
    ''' </summary>
    Private Sub tbD_DOPSOGL_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_DOPSOGL.KeyDown

        If e.KeyCode = Keys.Enter Then

            tbKVALK.Focus()

        End If
    End Sub

    Private Sub tbD_DOPSOGL_LostFocus(sender As Object, e As System.EventArgs) Handles tbD_DOPSOGL.LostFocus

        Common.FormatInputDate(Me.tbD_DOPSOGL, True)

    End Sub

    Private Sub tbD_DOPSOGL_TextChanged(sender As Object, e As EventArgs) Handles tbD_DOPSOGL.TextChanged

        Common.FiltrInputDate(tbD_DOPSOGL)

    End Sub
    ''' <summary>
    ''' The position of the trimmed text in the combo's items is used as the index into
    ''' ArrayOsnClosePS, so the array must follow the item order. For example, text " B " trims to
    ''' "B"; if "B" is item 2, the tooltip becomes ArrayOsnClosePS(2). Text equal to no item clears
    ''' the tooltip.
    ''' </summary>
    Private Sub cmbO_CLOSE_TextChanged(sender As Object, e As EventArgs) Handles cmbO_CLOSE.TextChanged

        Dim tmpString As String = cmbO_CLOSE.Text.Trim

        If cmbO_CLOSE.Items.IndexOf(tmpString) >= 0 Then
            Me.TTKodUsl.SetToolTip(cmbO_CLOSE, ArrayOsnClosePS(cmbO_CLOSE.Items.IndexOf(tmpString)))
        Else
            Me.TTKodUsl.SetToolTip(cmbO_CLOSE, "")
        End If

    End Sub
    Private Sub tbD_OFORM_PEREVOD_GotFocus(sender As Object, e As EventArgs) Handles tbD_OFORM_PEREVOD.GotFocus

        Me.tbD_OFORM_PEREVOD.SelectionLength = 0
    End Sub
    ''' <summary>
    ''' Marking the key handled stops the text box from acting on Enter. SelectNextControl then
    ''' moves forward in tab order, stops only at tab stops, includes nested children and wraps past
    ''' the last control.
    ''' </summary>
    Private Sub tbD_OFORM_PEREVOD_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_OFORM_PEREVOD.KeyDown

        If e.KeyCode = Keys.Enter Then

            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)

        End If
    End Sub

    Private Sub tbD_OFORM_PEREVOD_LostFocus(sender As Object, e As System.EventArgs) Handles tbD_OFORM_PEREVOD.LostFocus

        Common.FormatInputDate(Me.tbD_OFORM_PEREVOD, True)
    End Sub

    Private Sub tbD_OFORM_PEREVOD_TextChanged(sender As Object, e As EventArgs) Handles tbD_OFORM_PEREVOD.TextChanged

        Common.FiltrInputDate(tbD_OFORM_PEREVOD)

    End Sub

    ''' <summary>
    ''' Enter on the days field moves to the signatures tab and its first field tbDOLUpolnomB.
    ''' </summary>
    Private Sub mchkF1_VBK_R7_2_2_DAYS_KeyDown(sender As Object, e As KeyEventArgs) Handles mchkF1_VBK_R7_2_2_DAYS.KeyDown

        If e.KeyCode = Keys.Enter Then

            TabPS_Contract.SelectedTab = TabPodpisi
            tbDOLUpolnomB.Focus()

        End If
    End Sub
    ''' <summary>
    ''' The same no-selection-on-entry rule as the other date fields.
    ''' </summary>
    Private Sub tbDATE_DOC_PRED_GotFocus(sender As Object, e As EventArgs) Handles tbDATE_DOC_PRED.GotFocus

        Me.tbDATE_DOC_PRED.SelectionLength = 0
    End Sub
    Private Sub tbDATE_DOC_PRED_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDATE_DOC_PRED.KeyDown

        If e.KeyCode = Keys.Enter Then

            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)

        End If
    End Sub

    Private Sub tbDATE_DOC_PRED_LostFocus(sender As Object, e As System.EventArgs) Handles tbDATE_DOC_PRED.LostFocus

        Common.FormatInputDate(Me.tbDATE_DOC_PRED, True)
    End Sub
    Private Sub tbDATE_DOC_PRED_TextChanged(sender As Object, e As EventArgs) Handles tbDATE_DOC_PRED.TextChanged

        Common.FiltrInputDate(Me.tbDATE_DOC_PRED)
    End Sub
    ''' <summary>
    ''' Enter on this combo moves on in tab order. Its KeyPress handler also discards the Enter
    ''' character.
    ''' </summary>
    Private Sub cmbTYPE_PS_NAPRAV_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbTYPE_PS_NAPRAV.KeyDown

        If e.KeyCode = Keys.Enter Then

            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)

        End If
    End Sub

    ''' <summary>
    ''' These DATE_PS_NAPRAV handlers are bound to tbDATE_PS_NAPRAV despite their names.
    ''' </summary>
    Private Sub DATE_PS_NAPRAV_GotFocus(sender As Object, e As EventArgs) Handles tbDATE_PS_NAPRAV.GotFocus

        Me.tbDATE_PS_NAPRAV.SelectionLength = 0
    End Sub
    ''' <summary>
    ''' Unlike the SelectNextControl handlers, Enter here goes straight to tbD_PRED_PROJECT_DOG,
    ''' whatever the tab order says.
    ''' </summary>
    Private Sub DATE_PS_NAPRAV_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDATE_PS_NAPRAV.KeyDown

        If e.KeyCode = Keys.Enter Then

            e.Handled = True

            tbD_PRED_PROJECT_DOG.Focus()

        End If
    End Sub

    Private Sub DATE_PS_NAPRAV_LostFocus(sender As Object, e As System.EventArgs) Handles tbDATE_PS_NAPRAV.LostFocus

        Common.FormatInputDate(tbDATE_PS_NAPRAV, True)
    End Sub

    Private Sub DATE_PS_NAPRAV_TextChanged(sender As Object, e As EventArgs) Handles tbDATE_PS_NAPRAV.TextChanged

        Common.FiltrInputDate(tbDATE_PS_NAPRAV)
    End Sub

    ''' <summary>
    ''' Unchecking the flag disables the days field and also clears it, so no day count is left
    ''' behind without the flag. Checking it again re-enables the field but does not restore the
    ''' cleared text.
    ''' </summary>
    Private Sub chkF1_VBK_R7_2_1_PRIZ_CheckedChanged(sender As Object, e As EventArgs) Handles chkF1_VBK_R7_2_1_PRIZ.CheckedChanged

        If chkF1_VBK_R7_2_1_PRIZ.Checked = False Then

            mchkF1_VBK_R7_2_2_DAYS.Enabled = False
            mchkF1_VBK_R7_2_2_DAYS.Text = ""

        Else

            mchkF1_VBK_R7_2_2_DAYS.Enabled = True

        End If
    End Sub
    Private Sub chkF1_VBK_R7_2_1_PRIZ_KeyDown(sender As Object, e As KeyEventArgs) Handles chkF1_VBK_R7_2_1_PRIZ.KeyDown

        If e.KeyCode = Keys.Enter Then

            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)

        End If
    End Sub

    ''' <summary>
    ''' The combo's SelectedIndex is used as a row index into DS_UpolnomBID.Tables(0), so the combo
    ''' items must be in the same order as the table rows. For example, index 2 copies the trimmed
    ''' DOL of Rows(2) into tbDOLUpolnomB, and a DBNull value clears it. Index -1 (no selection)
    ''' leaves the field as it is.
    ''' </summary>
    Private Sub cmbFIOUpolnomB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFIOUpolnomB.SelectedIndexChanged

        Dim id As Integer

        id = cmbFIOUpolnomB.SelectedIndex
        If id >= 0 Then
            If IsDBNull(DS_UpolnomBID.Tables(0).Rows(id).Item("DOL")) Then
                tbDOLUpolnomB.Text = ""
            Else
                tbDOLUpolnomB.Text = Trim(DS_UpolnomBID.Tables(0).Rows(id).Item("DOL"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same index-to-row rule as cmbFIOUpolnomB, using DS_UpolnomRID and tbDOLUpolnomR1.
    ''' </summary>
    Private Sub cmbFIOUpolnomR1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFIOUpolnomR1.SelectedIndexChanged

        Dim id As Integer

        id = cmbFIOUpolnomR1.SelectedIndex

        If id >= 0 Then
            If IsDBNull(DS_UpolnomRID.Tables(0).Rows(id).Item("DOL")) Then
                tbDOLUpolnomR1.Text = ""
            Else
                tbDOLUpolnomR1.Text = Trim(DS_UpolnomRID.Tables(0).Rows(id).Item("DOL"))
            End If
        End If

    End Sub

    ''' <summary>
    ''' PnlPerevod.Enabled follows chkPerevod, as set in TunerADD_PEREVOD_PS. With transfer enabled,
    ''' Enter continues in tab order; otherwise it skips straight to the TabPS_DR tab.
    ''' </summary>
    Private Sub tbNAMEB_OFORM_KeyDown(sender As Object, e As KeyEventArgs) Handles tbNAMEB_OFORM.KeyDown

        If e.KeyCode = Keys.Enter Then

            If PnlPerevod.Enabled = True Then

                e.Handled = True
                Me.SelectNextControl(sender, True, True, True, True)

            Else

                TabPS_Contract.SelectedTab = TabPS_DR
                tbN_PS_DR.Focus()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Bound to the masked box mtbREGNB1 despite the tbREGNB1 handler name.
    ''' </summary>
    Private Sub tbREGNB1_KeyDown(sender As Object, e As KeyEventArgs) Handles mtbREGNB1.KeyDown

        If e.KeyCode = Keys.Enter Then

            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)

        End If
    End Sub

    Private Sub tbREGNB2_KeyDown(sender As Object, e As KeyEventArgs) Handles tbREGNB2.KeyDown

        If e.KeyCode = Keys.Enter Then

            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)

        End If
    End Sub
    ''' <summary>
    ''' Enter on the reserve combo jumps to the requisites tab and tbD_PRED.
    ''' </summary>
    Private Sub cmbRezerv_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbRezerv.KeyDown

        If e.KeyCode = Keys.Enter Then

            TabPS_Contract.SelectedTab = TabResidentRekvizit
            tbD_PRED.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Paired with cmbRezerv_KeyDown: that handler moves focus on Enter, and this one only stops
    ''' the Enter character from being processed.
    ''' </summary>
    Private Sub cmbRezerv_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbRezerv.KeyPress

        'Если был нажат Enter, отменяем это действие.
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If

    End Sub

    Private Sub cmbTYPE_DOC_PRED_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbTYPE_DOC_PRED.KeyPress

        'Если был нажат Enter, отменяем это действие.
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If

    End Sub
    Private Sub cmbTYPE_PS_NAPRAV_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbTYPE_PS_NAPRAV.KeyPress

        'Если был нажат Enter, отменяем это действие.
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If

    End Sub

    Private Sub tbVALKRazr_KeyDown(sender As Object, e As KeyEventArgs) Handles tbVALKRazr.KeyDown

        If e.KeyCode = Keys.Enter Then

            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)

        End If
    End Sub

    ''' <summary>
    ''' The name box is cleared first, so a partial or unknown code leaves it empty. Only when
    ''' ReadValutaName returns 0 is the name it wrote into str_name_valw shown; str_form_namew is
    ''' read into but never used.
    ''' </summary>
    Private Sub tbVALKRazr_TextChanged(sender As Object, e As EventArgs) Handles tbVALKRazr.TextChanged

        Dim str_name_valw As String = ""
        Dim str_form_namew As String = ""

        tbNameVALKRazr.Text = ""

        If VK.ReadValutaName(Me.tbVALKRazr.Text, str_name_valw, str_form_namew) = 0 Then

            tbNameVALKRazr.Text = str_name_valw

        End If

    End Sub
    ''' <summary>
    ''' Same lookup as tbVALKRazr_TextChanged, with the result going into tbNameValw.
    ''' </summary>
    Private Sub tbKVALK_TextChanged(sender As Object, e As EventArgs) Handles tbKVALK.TextChanged

        Dim str_name_valw As String = ""
        Dim str_form_namew As String = ""

        tbNameValw.Text = ""

        If VK.ReadValutaName(Me.tbKVALK.Text, str_name_valw, str_form_namew) = 0 Then

            tbNameValw.Text = str_name_valw

        End If
    End Sub
    ''' <summary>
    ''' Reads the payment rows for the current bank, resident and contract through OPLATA_VBK_SELECT
    ''' and hands the table to the grid. If the call fails, UpdateDataSource is never reached and
    ''' the grid keeps its previous rows.
    ''' </summary>
    Private Sub READ_OPLATA_VBK()

        ' Режим ожидания
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dtblOPLATA_VBK As New DataTable
            Dim sdaOPLATA_VBK As New SqlDataAdapter("EXECUTE OPLATA_VBK_SELECT " + _
                                              " @BANK_ID      = " & BCCAS.Current.Bank.ID.ToString + _
                                              ", @RESIDENT_ID  = " & _resident_id.ToString + _
                                              ", @PS_ID        = " & _ps_id.ToString, gConString)

            ' A query timeout raises an exception, which the Catch below reports.
            sdaOPLATA_VBK.SelectCommand.CommandTimeout = gCommandTimeout
            sdaOPLATA_VBK.Fill(dtblOPLATA_VBK)

            gridOplata_VBK.UpdateDataSource(dtblOPLATA_VBK)

        Catch ex As Exception
            ' Обычный режим
            Me.Cursor = Cursors.Default
            ' The cursor is reset before the error box is shown, so the dialog does not appear
            ' under a wait cursor; Finally resets it again.
            MsgError("Ошибка при выполнении процедуры OPLATA_VBK_SELECT." & vbNewLine & ex.Message.ToString, Me.Text)
        Finally
            ' Finally closes the shared connection on both success and error, leaving it closed
            ' for the next caller.
            gConString.Close()
            ' Обычный режим
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Same load pattern as READ_OPLATA_VBK, using SPR_CONFIRM_VBK_SELECT and gridSPR_CONFIRM_VBK.
    ''' </summary>
    Private Sub READ_SPR_CONFIRM_VBK()

        ' Режим ожидания
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dtblSPR_CONFIRM_VBK As New DataTable
            Dim sdaSPR_CONFIRM_VBK As New SqlDataAdapter("EXECUTE SPR_CONFIRM_VBK_SELECT " + _
                   " @BANK_ID      = " & BCCAS.Current.Bank.ID.ToString + _
                   ", @RESIDENT_ID  = " & _resident_id.ToString + _
                   ", @PS_ID        = " & _ps_id.ToString, gConString)

            sdaSPR_CONFIRM_VBK.SelectCommand.CommandTimeout = gCommandTimeout
            sdaSPR_CONFIRM_VBK.Fill(dtblSPR_CONFIRM_VBK)

            gridSPR_CONFIRM_VBK.UpdateDataSource(dtblSPR_CONFIRM_VBK)

        Catch ex As Exception
            ' Обычный режим
            Me.Cursor = Cursors.Default
            MsgError("Ошибка при выполнении процедуры SPR_CONFIRM_VBK_SELECT." & vbNewLine & ex.Message.ToString, Me.Text)
        Finally
            gConString.Close()
            ' Обычный режим
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the payment dialog modally for the row's OPL_VBK_ID. The reload after ShowDialog runs
    ''' however the dialog was closed.
    ''' </summary>
    Private Sub gridOplata_VBK_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridOplata_VBK.CellDoubleClick

        If gridOplata_VBK.CurrentRow IsNot Nothing Then

            Dim frm As New FrmOplata_VBKD(_resident_id, _ps_id, gridOplata_VBK.CurrentRow.Cells("OPL_VBK_ID").FormattedValue)
            frm.ShowDialog()
            READ_OPLATA_VBK()

        End If

    End Sub

    ''' <summary>
    ''' Same open-then-reload pattern for confirming documents, keyed by PD_VBK_ID.
    ''' </summary>
    Private Sub gridSPR_CONFIRM_VBK_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridSPR_CONFIRM_VBK.CellDoubleClick

        If gridSPR_CONFIRM_VBK.CurrentRow IsNot Nothing Then

            Dim frm As New FrmSPR_CONFIRM_VBKD(_resident_id, _ps_id, gridSPR_CONFIRM_VBK.CurrentRow.Cells("PD_VBK_ID").FormattedValue)
            frm.ShowDialog()
            READ_SPR_CONFIRM_VBK()

        End If

    End Sub

    Private Sub tbRegN1_KeyDown(sender As Object, e As KeyEventArgs) Handles tbRegN1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbRegN2_GotFocus(sender As Object, e As EventArgs) Handles tbRegN2.GotFocus

        Me.tbRegN2.SelectionLength = 0

    End Sub

    Private Sub tbRegN2_KeyDown(sender As Object, e As KeyEventArgs) Handles tbRegN2.KeyDown

        If e.KeyCode = Keys.Enter Then

            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)

        End If
    End Sub

    ''' <summary>
    ''' Upper-cases the registration suffix when the field is left, so it is stored in one letter
    ''' case.
    ''' </summary>
    Private Sub tbRegN2_LostFocus(sender As Object, e As EventArgs) Handles tbRegN2.LostFocus

        tbRegN2.Text = tbRegN2.Text.ToUpper

    End Sub

    ''' <summary>
    ''' Checking the box enables only Add and disables the row buttons.
    ''' </summary>
    Private Sub chkPerevod_CheckedChanged(sender As Object, e As EventArgs) Handles chkPerevod.CheckedChanged

        ' Если выдано поручение на перевод средств, то должена быть разрешена корректировка сведений в ПС
        If (chkPerevod.Checked = True) Then
            btnAddPerevod.Enabled = True
            btnEditPerevod.Enabled = False
            btnDelPerevod.Enabled = False
            btnUpPerevod.Enabled = False
            btnDownPerevod.Enabled = False
        End If

        ' Unchecking with more than one grid row selects row 0 and triggers btnDelPerevod's Click
        ' once; the deletion itself happens in that handler. Row 0 is then selected again after
        ' the grid has changed.
        If chkPerevod.Checked = False And GridPerevod.Rows.Count > 1 Then
            GridPerevod.SetCurrentRow(0)
            Me.btnDelPerevod.PerformClick()
            GridPerevod.SetCurrentRow(0)
        End If

        ' Runs on every change of the checkbox, so toggling it also resets the fields cleared
        ' below.
        TunerADD_PEREVOD_PS()

    End Sub

    ''' <summary>
    ''' Enables the transfer panel to match chkPerevod, moves the grid to its first row, and clears
    ''' the registration fields, the dates, lbStar and lbPR_PS. tbD_OFORM_PEREVOD ends up disabled
    ''' after each call.
    ''' </summary>
    Private Sub TunerADD_PEREVOD_PS()

        PnlPerevod.Enabled = chkPerevod.Checked

        If GridPerevod.Rows.Count > 0 Then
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

    Private Sub btnEditOplata_VBK_Click(sender As Object, e As EventArgs)

        If gridOplata_VBK.CurrentRow IsNot Nothing Then

            Dim frm As New FrmOplata_VBKD(_resident_id, _ps_id, gridOplata_VBK.CurrentRow.Cells("OPL_VBK_ID").FormattedValue)
            frm.ShowDialog()
            READ_OPLATA_VBK()

        End If

    End Sub

    Private Sub chkPRIZ_NOT_USE_CheckedChanged(sender As Object, e As EventArgs) Handles chkPRIZ_NOT_USE.CheckedChanged

        If chkPRIZ_NOT_USE.Checked = True Then
            ' Red marks the not-used flag while it is set; dim gray shows it is off.
            Me.chkPRIZ_NOT_USE.ForeColor = Color.Red
        Else
            Me.chkPRIZ_NOT_USE.ForeColor = Color.DimGray
        End If

    End Sub
    ''' <summary>
    ''' Each grid loads only when its tab is shown while the grid is empty, so returning to a filled
    ''' tab does not query again. A grid whose procedure returned no rows stays empty and is queried
    ''' again on every visit. Saldo runs on every visit to TabSaldo, as long as _userOperation is
    ''' nonzero.
    ''' </summary>
    Private Sub TabPS_Contract_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabPS_Contract.SelectedIndexChanged

        If TabPS_Contract.SelectedTab Is TabOplata_VBK Then

            If gridOplata_VBK.RowCount = 0 Then
                READ_OPLATA_VBK()
            End If

        End If

        If TabPS_Contract.SelectedTab Is TabSPR_CONFIRM_VBK Then

            If gridSPR_CONFIRM_VBK.RowCount = 0 Then
                READ_SPR_CONFIRM_VBK()
            End If

        End If

        If TabPS_Contract.SelectedTab Is TabSaldo Then

            If _userOperation <> 0 Then
                Saldo()
            End If

        End If

    End Sub

    Private Sub btnEditOplataVBK_Click(sender As Object, e As EventArgs) Handles btnEditOplataVBK.Click

        If gridOplata_VBK.CurrentRow IsNot Nothing Then

            Dim frm As New FrmOplata_VBKD(_resident_id, _ps_id, gridOplata_VBK.CurrentRow.Cells("OPL_VBK_ID").FormattedValue)
            frm.ShowDialog()
            READ_OPLATA_VBK()

        End If

    End Sub

    ''' <summary>
    ''' The delete needs the user to answer Yes. The id is taken from the row that is current when
    ''' the button is pressed.
    ''' </summary>
    Private Sub btnDeleteOplataVBK_Click(sender As Object, e As EventArgs) Handles btnDeleteOplataVBK.Click
        If gridOplata_VBK.CurrentRow IsNot Nothing Then

            If BCCAS.Message.Question("Вы уверены, что хотите удалить платеж из другого Банка?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
                DELETE_OPLATA_VBK(gridOplata_VBK.CurrentRow.Cells("OPL_VBK_ID").FormattedValue)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Bank, resident, contract and user are written into the command text. The row id and the
    ''' correcting bank number are bound as parameters; a Nothing gBankRegNumber is sent as an empty
    ''' string. The procedure's outcome is read from column RC of the first row of the first result
    ''' set.
    ''' </summary>
    Private Sub DELETE_OPLATA_VBK(ByVal OPL_VBK_ID As String)

        Dim DS As New DataSet
        Dim sda As SqlDataAdapter
        Dim rc As Integer

        Try
            sda = New SqlDataAdapter("EXECUTE OPLATA_VBK_DELETE @BANK_ID	    = " & BCCAS.Current.Bank.ID.ToString + _
                                                            ",  @RESIDENT_ID  = " & _resident_id.ToString + _
                                                            ",  @PS_ID        = " & _ps_id.ToString + _
                                                            ",  @OPL_VBK_ID   = @OPL_VBK_ID" + _
                                                            ",  @REGNB_KOR    = @REGNB_KOR" + _
                                                            ",  @UID		    = " & BCCAS.Current.User.UID.ToString() & _
                                                            ", @RC           = 0", gConString)
            sda.SelectCommand.Parameters.AddWithValue("@OPL_VBK_ID", OPL_VBK_ID.Trim)
            sda.SelectCommand.Parameters.AddWithValue("@REGNB_KOR", If(gBankRegNumber, ""))

            DS.Clear()
            sda.SelectCommand.CommandTimeout = gCommandTimeout
            sda.Fill(DS)
            ' If the procedure returns no result set or no rows, this line throws and the Catch
            ' reports it. Exit Sub there still runs Finally before leaving.
            rc = CType(DS.Tables(0).Rows(0)("RC"), Integer)
        Catch ex As Exception
            MsgError("Ошибка при удалении Платежа." & vbNewLine & ex.ToString, [Text])
            Exit Sub
        Finally
            gConString.Close()
        End Try

        ' RC 10, 100 and 200 each give their own error message with no reload. 0 confirms the
        ' change and rereads the grid. Any other value passes through without a message or a
        ' reload.
        Select Case rc

            Case 10
                MsgError("Ошибка при удалении Платежа.", [Text])
                Exit Sub
            Case 100
                MsgError("Ошибка при регистрации события.", [Text])
                Exit Sub
            Case 200
                MsgError("Ошибка при обновлении поля DKOR в ПС.", [Text])
                Exit Sub
            Case 0
                MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, [Text])
                READ_OPLATA_VBK()
        End Select

    End Sub

    ''' <summary>
    ''' Passing 0 as the id is how the dialog is opened for a new payment; editing passes the row's
    ''' OPL_VBK_ID instead.
    ''' </summary>
    Private Sub btnAddOplataVBK_Click(sender As Object, e As EventArgs) Handles btnAddOplataVBK.Click

        Dim frm As New FrmOplata_VBKD(_resident_id, _ps_id, 0)
        frm.ShowDialog()
        READ_OPLATA_VBK()

    End Sub

    ''' <summary>
    ''' Edit and Delete follow whether the grid has a current row. Add stays disabled while _ps_id
    ''' is 0, and the same rule is applied to the confirming-document grid.
    ''' </summary>
    Private Sub gridOplata_VBK_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridOplata_VBK.CurrentCellChanged

        If CType(sender, DataGridView).CurrentRow Is Nothing Then
            Me.btnEditOplataVBK.Enabled = False
            Me.btnDeleteOplataVBK.Enabled = False
        Else
            Me.btnEditOplataVBK.Enabled = True
            Me.btnDeleteOplataVBK.Enabled = True
        End If

        If _ps_id = 0 Then
            btnAddOplataVBK.Enabled = False
        Else
            btnAddOplataVBK.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' New confirming document: the dialog gets id 0, then the grid is reread.
    ''' </summary>
    Private Sub btnAddSprConfirmVBK_Click(sender As Object, e As EventArgs) Handles btnAddSprConfirmVBK.Click

        Dim frm As New FrmSPR_CONFIRM_VBKD(_resident_id, _ps_id, 0)
        frm.ShowDialog()
        READ_SPR_CONFIRM_VBK()

    End Sub

    Private Sub btnEditSprConfirmVBK_Click(sender As Object, e As EventArgs) Handles btnEditSprConfirmVBK.Click

        If gridSPR_CONFIRM_VBK.CurrentRow IsNot Nothing Then

            Dim frm As New FrmSPR_CONFIRM_VBKD(_resident_id, _ps_id, gridSPR_CONFIRM_VBK.CurrentRow.Cells("PD_VBK_ID").FormattedValue)
            frm.ShowDialog()
            READ_SPR_CONFIRM_VBK()

        End If

    End Sub

    ''' <summary>
    ''' A row whose PRIM_VBK_GR12 cell shows any text is refused with an information message before
    ''' the confirmation question is asked. Only rows with that cell empty can reach
    ''' DELETE_SPR_CONFIRM_VBK.
    ''' </summary>
    Private Sub btnDeleteSprConfirmVBK_Click(sender As Object, e As EventArgs) Handles btnDeleteSprConfirmVBK.Click
        If gridSPR_CONFIRM_VBK.CurrentRow IsNot Nothing Then

            If gridSPR_CONFIRM_VBK.CurrentRow.Cells("PRIM_VBK_GR12").FormattedValue.ToString.Length > 0 Then
                BCCAS.Message.Information("Подтверждающие документы из другого Банка, информация которых основана на данных деклараций на товары, принятых из ФТС, не подлежат удалению.", Me.Text)
            ElseIf BCCAS.Message.Question("Вы уверены, что хотите удалить ПД из другого Банка?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
                DELETE_SPR_CONFIRM_VBK(gridSPR_CONFIRM_VBK.CurrentRow.Cells("PD_VBK_ID").FormattedValue)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same command shape and RC handling as DELETE_OPLATA_VBK, with PD_VBK_ID as the bound key.
    ''' </summary>
    Private Sub DELETE_SPR_CONFIRM_VBK(ByVal PD_VBK_ID As String)

        Dim DS As New DataSet
        Dim sda As SqlDataAdapter
        Dim rc As Integer

        Try
            sda = New SqlDataAdapter("EXECUTE SPR_CONFIRM_VBK_DELETE @BANK_ID	    = " & BCCAS.Current.Bank.ID.ToString + _
                                                            ",  @RESIDENT_ID  = " & _resident_id.ToString + _
                                                            ",  @PS_ID        = " & _ps_id.ToString + _
                                                            ",  @PD_VBK_ID    = @PD_VBK_ID" + _
                                                            ",  @REGNB_KOR    = @REGNB_KOR" + _
                                                            ",  @UID		    = " & BCCAS.Current.User.UID.ToString() & _
                                                            ", @RC           = 0", gConString)
            sda.SelectCommand.Parameters.AddWithValue("@PD_VBK_ID", PD_VBK_ID.Trim)
            sda.SelectCommand.Parameters.AddWithValue("@REGNB_KOR", If(gBankRegNumber, ""))

            DS.Clear()
            sda.SelectCommand.CommandTimeout = gCommandTimeout
            sda.Fill(DS)
            rc = CType(DS.Tables(0).Rows(0)("RC"), Integer)
        Catch ex As Exception
            MsgError("Ошибка при удалении ПД." & vbNewLine & ex.ToString, [Text])
            Exit Sub
        Finally
            gConString.Close()
        End Try

        ' RC 0 rereads the confirming documents; 10, 100 and 200 only report an error, and other
        ' values do nothing.
        Select Case rc

            Case 10
                MsgError("Ошибка при удалении ПД.", [Text])
                Exit Sub
            Case 100
                MsgError("Ошибка при регистрации события.", [Text])
                Exit Sub
            Case 200
                MsgError("Ошибка при обновлении поля DKOR в ПС.", [Text])
                Exit Sub
            Case 0
                MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, [Text])
                READ_SPR_CONFIRM_VBK()
        End Select

    End Sub

    ''' <summary>
    ''' Button states follow the current row and _ps_id, as in gridOplata_VBK_CurrentCellChanged.
    ''' </summary>
    Private Sub gridSPR_CONFIRM_VBK_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridSPR_CONFIRM_VBK.CurrentCellChanged

        If CType(sender, DataGridView).CurrentRow Is Nothing Then
            Me.btnEditSprConfirmVBK.Enabled = False
            Me.btnDeleteSprConfirmVBK.Enabled = False
        Else
            Me.btnEditSprConfirmVBK.Enabled = True
            Me.btnDeleteSprConfirmVBK.Enabled = True
        End If

        If _ps_id = 0 Then
            btnAddSprConfirmVBK.Enabled = False
        Else
            btnAddSprConfirmVBK.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' This field receives focus on Enter from tbDATE_PS_NAPRAV; clearing the selection keeps its
    ''' existing text from being overwritten.
    ''' </summary>
    Private Sub tbD_PRED_PROJECT_DOG_GotFocus(sender As Object, e As EventArgs) Handles tbD_PRED_PROJECT_DOG.GotFocus
        Me.tbD_PRED_PROJECT_DOG.SelectionLength = 0
    End Sub

End Class

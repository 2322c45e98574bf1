' Wires the report form's filter controls and buttons to their handlers. Choosing an item in
' cmbVBK_RESULT switches a group of three check boxes on or off, and changing cmbGroups reloads
' cmbResidents. Enter moves focus through the filter fields, either to the next tab stop or along
' fixed jumps from cmbResidents to cmbPS to tbD_LOAD_BEG. Each of the four date boxes runs
' FiltrInputDate on every text change and FormatInputDate when it loses focus, and each has a
' button that opens FrmMonth. The grid's current row decides whether btnShowPD is enabled, and
' btnExcel is disabled while SFToExcel runs.
Imports ELSANOR.Common
Imports ELSANOR.Messages
Imports ELSANOR.REFRESH
Imports BCCAS.Data
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic

Partial Public Class FrmSF_LOAD_REPORT
    Inherits System.Windows.Forms.Form

#Region "Подготовка данных"

#End Region

#Region "События формы"

#Region "VBK"
    ''' <summary>
    ''' Only index 2 enables gbNotVBK, and every time it does, all three check boxes are set back to
    ''' checked, so earlier unchecking is lost. Any other index disables the group and leaves the
    ''' check states as they were.
    ''' </summary>
    Private Sub cmbVBK_RESULT_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVBK_RESULT.SelectedIndexChanged

        If cmbVBK_RESULT.SelectedIndex = 2 Then
            gbNotVBK.Enabled = True
            chkNotVBK10.Checked = True
            chkNotVBK11.Checked = True
            chkNotVBK12.Checked = True
        Else
            gbNotVBK.Enabled = False
        End If

    End Sub
#End Region

#Region "Показатьa"
    ''' <summary>
    ''' Handles btnShowSF.Click despite its name. It passes the current row's STAT_ID cell text, as
    ''' displayed, to a modal FrmSTAT_Info and does nothing when no row is current.
    ''' </summary>
    Private Sub btnShowSTAT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowSF.Click
        If gridSF.CurrentRow Is Nothing Then Exit Sub

        Dim frm = New FrmSTAT_Info(CStr(gridSF.CurrentRow.Cells("STAT_ID").FormattedValue))
        frm.ShowDialog()

    End Sub
#End Region

#Region "Отбор "
    ''' <summary>
    ''' cmbGroups has a leading entry at index 0 that has no DS_Groups row, so the row used is
    ''' SelectedIndex - 1. For example, index 3 reads row 2. Index 0, or no selection (-1), leaves
    ''' GROUP_ID at -1.
    ''' </summary>
    Private Sub FillResidents()

        Dim GROUP_ID As Integer = -1
        If cmbGroups.SelectedIndex > 0 Then GROUP_ID = CInt(DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID"))

        ' The "< все >" entry is added before Read_Residents fills the combo, so it stays at index
        ' 0 ahead of the loaded residents.
        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")

        DS_Residents.Clear()
        ' A nonzero result is treated as failure: the combo is emptied, placeholder included, and
        ' searching is disabled until a later reload succeeds.
        If Read_Residents(cmbResidents, DS_Residents, True, GROUP_ID) <> 0 Then
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
            Exit Sub
        End If

        ' On success the selection is reset to the placeholder, so any resident chosen earlier is
        ' dropped whenever the group changes.
        cmbResidents.SelectedIndex = 0
        btnFindResident.Enabled = True

    End Sub

#Region "VBK"
    ''' <summary>
    ''' Enter goes to chkNotVBK11 when that box is enabled and otherwise jumps straight to
    ''' cmbGroups. The key is not marked handled here.
    ''' </summary>
    Private Sub cmbVBK_RESULT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVBK_RESULT.KeyDown
        If e.KeyCode = Keys.Enter Then
            If chkNotVBK11.Enabled = True Then
                chkNotVBK11.Focus()
            Else
                cmbGroups.Focus()
            End If
        End If
    End Sub
#End Region

#End Region

#Region "Кнопки"
    ''' <summary>
    ''' The button stays disabled for the length of SFToExcel, so a second click cannot start
    ''' another export while one is running.
    ''' </summary>
    Private Sub btnExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        btnExcel.Enabled = False
        SFToExcel()
        btnExcel.Enabled = True
        ' Forces a full collection and waits for pending finalizers, so objects the export left
        ' unreachable are finalized before the handler returns.
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub
#End Region

#Region "Проверки на нажатия"
    ''' <summary>
    ''' Handled stops further processing of Enter. SelectNextControl then moves forward to the next
    ''' tab stop, including nested controls, and wraps around after the last one.
    ''' </summary>
    Private Sub chkNotVBK10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkNotVBK10.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chkNotVBK11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkNotVBK11.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chkNotVBK12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkNotVBK12.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
#End Region

#Region "Проверка во выделении строки"
    ''' <summary>
    ''' Handles gridSF. The button is enabled when either id cell has non-empty display text, and
    ''' disabled only when both are blank.
    ''' </summary>
    Private Sub gridDT_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridSF.CurrentCellChanged
        If gridSF.CurrentRow Is Nothing Then Exit Sub

        If (gridSF.CurrentRow.Cells("SPR_CONFIRM_PD_ID").FormattedValue.ToString.Length > 0) Or _
           (gridSF.CurrentRow.Cells("SPR_CONFIRM_VBK_PD_VBK_ID").FormattedValue.ToString.Length > 0) Then
            btnShowPD.Enabled = True
        Else
            btnShowPD.Enabled = False
        End If
    End Sub
#End Region

#End Region

#Region "Кнопки событий"
    ''' <summary>
    ''' Reached when gridDT_CurrentCellChanged has left btnShowPD enabled for the current row.
    ''' </summary>
    Private Sub btnShowPD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowPD.Click

        Call ShowPD()

    End Sub
#Region "Период"
    ''' <summary>
    ''' FrmMonth starts from the trimmed current text. After the dialog closes, the text is replaced
    ''' only by a non-blank sDate, so a blank result such as "  " keeps the old value. A new value
    ''' also passes through FiltrInputDate through the TextChanged handler.
    ''' </summary>
    Private Sub btnMonth_D_LOAD_BEG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_D_LOAD_BEG.Click
        Dim frm = New FrmMonth(tbD_LOAD_BEG.Text.Trim, False)
        frm.ShowDialog()
        tbD_LOAD_BEG.Text = CStr(IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbD_LOAD_BEG.Text))

    End Sub

    ''' <summary>
    ''' Fires on every selection change, including programmatic ones, and each one reloads
    ''' cmbResidents from the database.
    ''' </summary>
    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        Call FillResidents()
    End Sub

    Private Sub btnFindG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        ' Same helper as the resident search, but with both flags False and no field name.
        Call FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub

    Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as btnMonth_D_LOAD_BEG_Click, applied to tbD_SF_BEG.
    ''' </summary>
    Private Sub btnMonth_D_SF_BEG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_D_SF_BEG.Click
        Dim frm = New FrmMonth(tbD_SF_BEG.Text.Trim, False)
        frm.ShowDialog()
        tbD_SF_BEG.Text = CStr(IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbD_SF_BEG.Text))

    End Sub

    Private Sub btnMonth_D_LOAD_END_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_D_LOAD_END.Click
        Dim frm = New FrmMonth(tbD_LOAD_END.Text.Trim, False)
        frm.ShowDialog()
        tbD_LOAD_END.Text = CStr(IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbD_LOAD_END.Text))

    End Sub

    Private Sub btnMonth_D_SF_END_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_D_SF_END.Click
        Dim frm = New FrmMonth(tbD_SF_END.Text.Trim, False)
        frm.ShowDialog()
        tbD_SF_END.Text = CStr(IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbD_SF_END.Text))

    End Sub

    ''' <summary>
    ''' Enter jumps directly to cmbPS instead of the next tab stop. Handled is not set, so the key
    ''' continues through normal processing.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbPS.Focus()
        End If
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ' Unlike the group and PS searches, this call passes both flags True and the field name
        ' "RESIDENT".
        Call FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        Call FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

#End Region

#End Region

#Region "Проверка на нажатия"

#Region "Период"
    Private Sub tbD_LOAD_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_LOAD_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' FormatInputDate runs once, when the box is left, while FiltrInputDate runs on every edit.
    ''' Any text that formatting assigns therefore goes through FiltrInputDate again.
    ''' </summary>
    Private Sub tbD_LOAD_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_LOAD_BEG.LostFocus
        Call FormatInputDate(tbD_LOAD_BEG, True)
    End Sub

    Private Sub tbD_LOAD_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_LOAD_BEG.TextChanged
        Call FiltrInputDate(tbD_LOAD_BEG)
    End Sub

    Private Sub tbD_LOAD_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_LOAD_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_LOAD_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_LOAD_END.LostFocus
        Call FormatInputDate(tbD_LOAD_END, True)
    End Sub

    Private Sub tbD_LOAD_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_LOAD_END.TextChanged
        Call FiltrInputDate(tbD_LOAD_END)
    End Sub

    ''' <summary>
    ''' These handlers serve tbD_SF_BEG and tbD_SF_END despite their DT names, and follow the same
    ''' Enter, format and filter pattern as the load-date boxes.
    ''' </summary>
    Private Sub tbD_DT_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_SF_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_DT_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SF_BEG.LostFocus
        Call FormatInputDate(tbD_SF_BEG, True)
    End Sub

    Private Sub tbD_DT_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SF_BEG.TextChanged
        Call FiltrInputDate(tbD_SF_BEG)
    End Sub

    Private Sub tbD_DT_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_SF_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_DT_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SF_END.LostFocus
        Call FormatInputDate(tbD_SF_END, True)
    End Sub

    Private Sub tbD_DT_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SF_END.TextChanged
        Call FiltrInputDate(tbD_SF_END)
    End Sub
#End Region


    ''' <summary>
    ''' Enter on cmbPS sends focus back to tbD_LOAD_BEG, closing the fixed chain that starts at
    ''' cmbResidents.
    ''' </summary>
    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbD_LOAD_BEG.Focus()
        End If
    End Sub
#End Region

End Class

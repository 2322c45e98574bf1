' Handles keyboard, focus and text events for the contract form's date boxes, the saldo checkbox
' and two lookup combos. Pressing Enter moves focus along a fixed chain: project date, then signed
' date, then the saldo checkbox, then tbU_ISB_ID, and finally LbForFocus_7. Each date box passes
' its text through Common helpers on every change and again when it loses focus. The signed-date
' box stores its helper result in the shared field RCFortbDATE, and LbForFocus_7 reads it later to
' choose where focus goes next.
Imports BCCAS
Imports BCCAS.ExportOffice
Imports BCCAS.Settings
Imports BCCAS.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ELSANOR.GlobalVariables
Imports BCCAS.Constants

Partial Public Class FrmPS_Contract_138I
    Inherits System.Windows.Forms.Form

#Region "Переменные"

#End Region

#Region "Обрабочики событий"
#Region "_10_blz"
    ''' <summary>
    ''' Enter is marked handled before focus moves, so the box does not process the key itself.
    ''' </summary>
    Private Sub tbD_PRED_PROJECT_DOG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED_PROJECT_DOG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_PRED_SIGNED_DOG.Focus()
        End If
    End Sub
    Private Sub tbD_PRED_PROJECT_DOG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_PROJECT_DOG.LostFocus
        Common.FormatInputDate(tbD_PRED_PROJECT_DOG, True)
    End Sub
    Private Sub tbD_PRED_PROJECT_DOG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_PROJECT_DOG.TextChanged
        Common.FiltrInputDate(tbD_PRED_PROJECT_DOG)
    End Sub
    Private Sub tbD_PRED_SIGNED_DOG_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_SIGNED_DOG.GotFocus
        ' Clearing the selection on entry means typing does not replace the whole highlighted
        ' date.
        tbD_PRED_SIGNED_DOG.SelectionLength = 0
    End Sub
    Private Sub tbD_PRED_SIGNED_DOG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED_SIGNED_DOG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            chkPR_SALDO.Focus()
        End If
    End Sub
    Private Sub tbD_PRED_SIGNED_DOG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_SIGNED_DOG.LostFocus
        ' The result is kept in a form-level field rather than a local because
        ' LbForFocus_7_GotFocus reads it later.
        RCFortbDATE = Common.FormatInputDateForTab(tbD_PRED_SIGNED_DOG)
        ' On False the tab holding this box is reselected and focus is returned to it, so the user
        ' stays on the date.
        If RCFortbDATE = False Then
            TabPS_Contract.SelectedTab = TabDopInformation
            tbD_PRED_SIGNED_DOG.Focus()
        End If
    End Sub
    Private Sub tbD_PRED_SIGNED_DOG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_SIGNED_DOG.TextChanged
        Common.FiltrInputDate(tbD_PRED_SIGNED_DOG)
    End Sub
    ''' <summary>
    ''' Ends the Enter chain. When RCFortbDATE is True, focus moves to tbVALKRazr on the VBK tab.
    ''' Otherwise it goes back to the signed date.
    ''' </summary>
    Private Sub LbForFocus_7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LbForFocus_7.GotFocus
        If RCFortbDATE = True Then
            TabPS_Contract.SelectedTab = TabVBK
            tbVALKRazr.Focus()
        Else
            TabPS_Contract.SelectedTab = TabDopInformation
            tbD_PRED_SIGNED_DOG.Focus()
        End If
    End Sub

    Private Sub chkPR_SALDO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_SALDO.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbU_ISB_ID.Focus()
        End If
    End Sub
#Region "Доп информация"
    Private Sub tbDGR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDGR.GotFocus
        tbDGR.SelectionLength = 0
    End Sub

    Private Sub tbDGR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDGR.LostFocus
        Common.FormatInputDate(tbDGR, True)
    End Sub

    Private Sub tbDGR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDGR.TextChanged
        Common.FiltrInputDate(tbDGR)
    End Sub

    Private Sub tbDGR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDGR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Moves forward through tab-stop controls, including nested ones, and wraps from the
            ' last control to the first.
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

#End Region

#Region "Смена вида."
    Private Sub cmbO_CLOSE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbO_CLOSE.SelectedIndexChanged
        If cmbO_CLOSE.SelectedIndex >= 0 Then
            ' The combo index addresses ArrayOsnClosePS directly, so the array order must match
            ' the combo items. Index -1 (no selection) clears the tooltip.
            TTKodUsl.SetToolTip(cmbO_CLOSE, ArrayOsnClosePS(cmbO_CLOSE.SelectedIndex))
        Else
            TTKodUsl.SetToolTip(cmbO_CLOSE, "")
        End If
    End Sub
    Private Sub cmbO_CLOSE_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbO_CLOSE.MouseEnter
    End Sub
    Private Sub cmbVID_USLUG_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVID_USLUG.SelectedIndexChanged
        If cmbVID_USLUG.SelectedIndex >= 0 Then
            ' For example, selecting item 2 shows NAME_USLUG from row 2 of the first table in
            ' DS_VID_USLUG, so the combo items must follow table row order.
            TTKodUsl.SetToolTip(cmbVID_USLUG, DS_VID_USLUG.Tables(0).Rows(cmbVID_USLUG.SelectedIndex).Item("NAME_USLUG").ToString)
        Else
            TTKodUsl.SetToolTip(cmbVID_USLUG, "")
        End If
    End Sub
    Private Sub tbU_ISB_ID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbU_ISB_ID.KeyDown
        If e.KeyCode = Keys.Enter Then
            LbForFocus_7.Focus()
        End If
    End Sub
    'Таб "Сальдо"

    Private Sub TabSaldo_Click(sender As Object, e As EventArgs) Handles TabSaldo.Click

    End Sub
#End Region

#End Region

#End Region

End Class

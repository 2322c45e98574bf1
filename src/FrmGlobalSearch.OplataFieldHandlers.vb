' Keeps the form's search controls in step: a user's pick in cmbOPL_NAMEV selects the cmbOPL_VAL
' row with the same KOD, tbOPL_SUM text is filtered as it changes and checked on leaving, and
' double-clicking GridOplata calls EditDocument.
Imports BCCAS.Data

Partial Public Class FrmGlobalSearch
    Inherits System.Windows.Forms.Form

    Private Sub cmbOPL_NAMEV_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles cmbOPL_NAMEV.SelectedValueChanged
        ' The Focused check limits syncing to changes the user makes, so code that sets the value
        ' does not trigger it.
        If cmbOPL_NAMEV.Focused Then
            ' First throws if no row's KOD matches.
            cmbOPL_VAL.SelectedItem = cmbOPL_VAL.Items.Cast(Of DataRowView).First(Function(r) r.Item("KOD") = cmbOPL_NAMEV.SelectedValue)
        End If
    End Sub

    Private Sub tbOPL_SUM_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles tbOPL_SUM.Validating
        ' Setting Cancel keeps focus in the box until the check succeeds.
        If Not FormatInputSumWithValidating(sender) Then
            e.Cancel = True
        End If

    End Sub

    Private Sub tbOPL_SUM_TextChanged(sender As Object, e As System.EventArgs) Handles tbOPL_SUM.TextChanged
        FiltrInputSum(sender)
    End Sub

    Private Sub GridOplata_CurrentRowDoubleClick(sender As Object, e As System.EventArgs) Handles GridOplata.CurrentRowDoubleClick
        EditDocument()
    End Sub

End Class

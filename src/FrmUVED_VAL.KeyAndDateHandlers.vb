' Handles the form's small UI events. One button opens a modal resident-settings dialog, passes it
' the form's values and reloads after it closes. Three buttons open a month picker that fills a
' date field. Pressing Enter moves focus to the next control, and the date fields are filtered on
' every text change and formatted when focus leaves. Grid row changes refresh the position and
' name labels, and a checkbox enables the file-format choices.
Imports CrystalDecisions.Shared
Imports BCCAS.Data

Partial Public Class FrmUVED_VAL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Convert.ToInt16 turns a Nothing string into 0 but throws on text that is not a whole
    ''' number in the Int16 range.
    ''' </summary>
    Private Sub btnTunerRekvResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerRekvResident.Click

        ' The dialog is built, filled and shown inside one With block, so nothing touches it after
        ' it closes.
        With New FrmUVED_TunerRekvResident

            .Parent_Form = Name
            .PR_NOTREZ = Convert.ToInt16(PR_NOTREZ)
            .PR_REZ = Convert.ToInt16(PR_REZ)
            .TYPE_B = Convert.ToInt16(TYPE_B)
            .TYPE_F = Convert.ToInt16(TYPE_F)
            .TYPE_I = Convert.ToInt16(TYPE_I)
            .TYPE_P = Convert.ToInt16(TYPE_P)
            .TYPE_U = Convert.ToInt16(TYPE_U)
            ' NameReport must not be Nothing here, because Trim is called on it directly.
            .NameReport = NameReport.Trim
            .ShowDialog()

        End With

        ' Runs only after ShowDialog returns, so whatever it reloads reflects what the dialog left
        ' behind.
        ReadFromIniRekvResident()

    End Sub


    Private Sub btnMonth_DATE_MAKE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE.Click

        ' The field's current text is handed to the picker as its starting value.
        Dim sDateTime As String = TxtDATE_MAKE.Text.Trim

        Dim FrmMonth As New FrmMonth(sDateTime, False)

        FrmMonth.ShowDialog()
        ' An empty or blank picker result keeps the existing text, so closing the picker without a
        ' choice changes nothing. Any new value raises TextChanged, which runs the date filter.
        TxtDATE_MAKE.Text = IIf(FrmMonth.sDate.Trim.Length > 0, FrmMonth.sDate.Trim, TxtDATE_MAKE.Text)
    End Sub

    Private Sub btnMonth_D_REFER_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_REFER_C.Click

        Dim sDateTime As String = txtD_REFER_BEG.Text.Trim

        Dim FrmMonth As New FrmMonth(sDateTime, False)

        FrmMonth.ShowDialog()
        ' Same pattern as the make-date picker, applied to the period start field.
        txtD_REFER_BEG.Text = IIf(FrmMonth.sDate.Trim.Length > 0, FrmMonth.sDate.Trim, txtD_REFER_BEG.Text)
    End Sub

    Private Sub btnMonth_D_REFER_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_REFER_PO.Click

        Dim sDateTime As String = txtD_REFER_END.Text.Trim

        Dim FrmMonth As New FrmMonth(sDateTime, False)

        FrmMonth.ShowDialog()
        ' Same pattern, applied to the period end field.
        txtD_REFER_END.Text = IIf(FrmMonth.sDate.Trim.Length > 0, FrmMonth.sDate.Trim, txtD_REFER_END.Text)
    End Sub

    Private Sub chkboxToFile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxToFile.CheckedChanged
        ' The DOC and PDF choices can only be changed while output to file is checked.
        rbtnDOC.Enabled = chkboxToFile.Checked
        rbtnPDF.Enabled = chkboxToFile.Checked
    End Sub
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged

        ' CurrentRow can be Nothing, for example while the grid is empty or rebinding, so both
        ' labels are left as they were.
        If GridDoc.CurrentRow IsNot Nothing Then
            ' Shows a 1-based position. With GridDocCount 5 and CurrentRowIndex 2 the label reads
            ' "3 / 5", and with a count of 0 it reads "0 / 0".
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
            ' Shows the formatted NAMER cell of the current row, or blank when the count is zero.
            LbNAMER.Text = IIf(GridDocCount = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString)
        End If

    End Sub

    Private Sub TxtDATE_Z_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDATE_MAKE.KeyDown

        ' Enter is consumed and focus moves forward through tab-stop controls, including nested
        ' ones, wrapping to the first control after the last.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)

        End If

    End Sub

    Private Sub TxtFIO_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFIO.KeyDown
        ' Same Enter-to-next-control handling as the make-date field.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)

        End If

    End Sub

    Private Sub TxtDOLGNOST_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDOLGNOST.KeyDown
        ' Same Enter-to-next-control handling.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)

        End If

    End Sub


    Private Sub txtTELEFON_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTELEFON.KeyDown
        ' Same Enter-to-next-control handling.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)

        End If

    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        ' Same Enter-to-next-control handling, applied to the residents combo box.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)

        End If

    End Sub


    Private Sub txtD_DOC_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD_REFER_BEG.KeyDown
        ' Same Enter-to-next-control handling for the period start field.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)

        End If

    End Sub

    Private Sub txtD_DOC_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD_REFER_END.KeyDown
        ' Same Enter-to-next-control handling for the period end field.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)

        End If

    End Sub

    Private Sub txtD_REFER_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_REFER_BEG.LostFocus
        ' Formatting runs only when focus leaves, while filtering runs on every change, including
        ' text set by the picker button.
        Common.FormatInputDate(txtD_REFER_BEG, True)
    End Sub

    Private Sub txtD_REFER_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_REFER_BEG.TextChanged
        Common.FiltrInputDate(txtD_REFER_BEG)
    End Sub

    Private Sub txtD_REFER_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_REFER_END.LostFocus
        Common.FormatInputDate(txtD_REFER_END, True)
    End Sub

    Private Sub txtD_REFER_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_REFER_END.TextChanged
        Common.FiltrInputDate(txtD_REFER_END)
    End Sub
    Private Sub TxtDATE_MAKE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDATE_MAKE.LostFocus
        ' Same filter-on-change and format-on-leave pairing as the period fields.
        Common.FormatInputDate(TxtDATE_MAKE, True)
    End Sub

    Private Sub TxtDATE_MAKE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDATE_MAKE.TextChanged
        Common.FiltrInputDate(TxtDATE_MAKE)
    End Sub
    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ' Searches the residents combo box against DS_Residents using the RESIDENT column.
        ELSANOR.REFRESH.FindInCmb(cmbResidents, True, True, "RESIDENT", DS_Residents)
    End Sub
End Class

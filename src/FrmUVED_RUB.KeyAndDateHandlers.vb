' Wires keyboard, grid and date-field events on this form. Pressing Enter in most of the listed
' fields and checkboxes moves focus on through the tab order, but chkMore6M sends focus straight
' to TxtFIO. Each of the three date boxes is screened by FiltrInputDate on every text change and
' reformatted by FormatInputDate when it loses focus. Moving through GridDoc refreshes a position
' counter and the NAMER label, and the file-output checkbox controls whether the DOC and PDF
' choices can be used.
Imports ELSANOR.Common

Partial Public Class FrmUVED_RUB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter here ignores the tab order and always lands on TxtFIO; setting e.Handled marks the key
    ''' as dealt with so it is not processed further.
    ''' </summary>
    Private Sub chkMore6M_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles chkMore6M.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            TxtFIO.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Both radio buttons follow the checkbox, so they can be used only while file output is
    ''' checked; unchecking disables them without changing which one is selected.
    ''' </summary>
    Private Sub chkboxToFile_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkboxToFile.CheckedChanged
        rbtnDOC.Enabled = chkboxToFile.Checked
        rbtnPDF.Enabled = chkboxToFile.Checked
    End Sub

    Private Sub GridDoc_CurrentCellChanged(sender As Object, e As EventArgs) Handles GridDoc.CurrentCellChanged
        ' This guard also protects the cell read below, because IIf evaluates both of its branches
        ' even when GridDocCount is 0.
        If GridDoc.CurrentRow Is Nothing Then Exit Sub

        ' Shows a one-based position over the total: the third of 10 rows gives "3 / 10", and an
        ' empty grid reads "0 / 0".
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

        LbNAMER.Text = IIf(GridDocCount = 0, "",
                    GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString())
    End Sub


    Private Sub CmbStatusUved_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbStatusUved.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Moves forward through tab stops only, entering nested containers and wrapping, so
            ' Enter on the last tab stop returns to the first; the handlers below repeat this
            ' pattern.
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub chkbBezPS_KeyDown(sender As Object, e As KeyEventArgs) Handles chkbBezPS.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub chkbBezKODOP_KeyDown(sender As Object, e As KeyEventArgs) Handles chkbBezKODOP.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    ''' <summary>
    ''' The Handles clause attaches this to TxtDATE_MAKE, whatever the method name says.
    ''' </summary>
    Private Sub TxtDATE_Z_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtDATE_MAKE.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub TxtFIO_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtFIO.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub TxtDOLGNOST_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtDOLGNOST.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub txtTELEFON_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTELEFON.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub cmbResidents_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbResidents.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    ''' <summary>
    ''' The Handles clause attaches this to txtD_REFER_BEG, and the next handler to txtD_REFER_END.
    ''' </summary>
    Private Sub txtD_DOC_BEG_KeyDown(sender As Object, e As KeyEventArgs) Handles txtD_REFER_BEG.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub txtD_DOC_END_KeyDown(sender As Object, e As KeyEventArgs) Handles txtD_REFER_END.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub txtD_REFER_BEG_LostFocus(sender As Object, e As EventArgs) Handles txtD_REFER_BEG.LostFocus
        ' Formatting runs on focus loss, after FiltrInputDate has checked each edit through
        ' TextChanged; the same pair is wired for txtD_REFER_END and TxtDATE_MAKE.
        FormatInputDate(txtD_REFER_BEG, True)
    End Sub

    Private Sub txtD_REFER_BEG_TextChanged(sender As Object, e As EventArgs) Handles txtD_REFER_BEG.TextChanged
        FiltrInputDate(txtD_REFER_BEG)
    End Sub

    Private Sub txtD_REFER_END_LostFocus(sender As Object, e As EventArgs) Handles txtD_REFER_END.LostFocus
        FormatInputDate(txtD_REFER_END, True)
    End Sub

    Private Sub txtD_REFER_END_TextChanged(sender As Object, e As EventArgs) Handles txtD_REFER_END.TextChanged
        FiltrInputDate(txtD_REFER_END)
    End Sub

    Private Sub TxtDATE_MAKE_LostFocus(sender As Object, e As EventArgs) Handles TxtDATE_MAKE.LostFocus
        FormatInputDate(TxtDATE_MAKE, True)
    End Sub

    Private Sub TxtDATE_MAKE_TextChanged(sender As Object, e As EventArgs) Handles TxtDATE_MAKE.TextChanged
        FiltrInputDate(TxtDATE_MAKE)
    End Sub

    Private Sub btnFindResident_Click(sender As Object, e As EventArgs) Handles btnFindResident.Click
        ' Searches cmbResidents, passing the "RESIDENT" key and the DS_Residents data set along
        ' with two True flags as given.
        ELSANOR.REFRESH.FindInCmb(cmbResidents, True, True, "RESIDENT", DS_Residents)
    End Sub

End Class

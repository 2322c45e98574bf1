' Handlers of the payment entry form that react to typing in, or leaving, single fields. An
' operation code gets its name looked up, and equal currencies copy the payment sum into the other
' sum. A country code is checked against its list, a newly added account abroad is selected, and
' Enter in the type list moves focus to the next control instead of being typed.
Partial Class FrmOplataD

    ' The handlers below are those of the twin form FrmOplata_VBKD, joined to the same controls here.

    Private Sub cmbKODOP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODOP.LostFocus
        If cmbKODOP.Text.Trim.Length > 0 Then
            ' The name is looked up only for a non-blank code. Clearing the code clears the name.
            tbKODOP.Text = KodopName(cmbKODOP.Text.Trim)
        Else
            tbKODOP.Text = ""
        End If
    End Sub

    Private Sub cmbKODOP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODOP.TextChanged
        ' Any typing in the code removes the tooltip text, so an old hint is not shown for a new
        ' code.
        ToolTipKODOP.SetToolTip(cmbKODOP, "")
    End Sub

    Private Sub cmbVALK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK.LostFocus
        ' When both currencies read the same after trimming, the payment sum is copied. Otherwise
        ' SUMK keeps what was typed.
        If Trim(cmbVALP.Text) = Trim(cmbVALK.Text) Then
            tbSUMK.Text = tbSUMP.Text
        End If
    End Sub

    Private Sub cmbKODS_IN_BANK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS_IN_BANK.Validated
        ' Len is used as a truth value here, so any non-blank text counts as true.
        If Len(cmbKODS_IN_BANK.Text.Trim) Then
            ' FindStringExact gives -1 for a code not in the list, and that clears the selection
            ' before the message is shown.
            cmbKODS_IN_BANK.SelectedIndex = cmbKODS_IN_BANK.FindStringExact(cmbKODS_IN_BANK.Text.Trim)
            If cmbKODS_IN_BANK.SelectedIndex < 0 Then
                MsgError("Код страны отсутствует в справочнике.", "Сообщение")
                cmbKODS_IN_BANK.Focus()
                cmbKodsInBank_CountryName.SelectedIndex = -1
            End If
        Else
            cmbKodsInBank_CountryName.SelectedIndex = -1
        End If
    End Sub

    Private Sub btnZarubezhSchet_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZarubezhSchet_Add.Click
        Using frmZARUBEZH_SCHETd As New FrmZARUBEZH_SCHETD(Action.Insert, _resident_id, 0) ' Открытие формы добавления зарубежного счета
            frmZARUBEZH_SCHETd.ShowDialog()
            ' NewSchetID is an Integer, so Nothing means 0. Any other id refills the list and
            ' selects the new account.
            If frmZARUBEZH_SCHETd.NewSchetID <> Nothing Then
                FillTab_ZarubezhSchet(frmZARUBEZH_SCHETd.NewSchetID)
            End If
        End Using
    End Sub

    Private Sub cmbTYPE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTYPE.KeyDown
        ' Enter is marked handled and moves focus forward through tab stops, wrapping after the
        ' last control.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbTYPE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbTYPE.KeyPress
        ' This swallows the carriage return that follows the KeyDown above, so the combo box gets
        ' no Enter character.
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

End Class

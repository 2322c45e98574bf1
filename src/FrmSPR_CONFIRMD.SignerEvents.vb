Imports System.Data.SqlClient
Imports BCCAS


Partial Public Class FrmSPR_CONFIRMD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uses the label as a focus waypoint. When the label gets focus, it hands focus on to the
    ''' signer tab or to the additional-info tab, depending on RCFortbDATE_KONTR_SROK.
    ''' </summary>
    Private Sub LbForFocus_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LbForFocus.GotFocus

        If RCFortbDATE_KONTR_SROK Then
            TabSPR_CONFIRM.SelectedTab = TabUpolnom


            ' Starts the Enter-key chain through the signer fields at the bank signer's position
            ' box.
            tbDOLUpolnomB.Focus()
        Else
            TabSPR_CONFIRM.SelectedTab = TabDopInfo
            tbD_KONTR_SROK.Focus()
        End If


    End Sub
    ''' <summary>
    ''' Reloads the three signer combo boxes from two stored procedures. Item i of each combo is
    ''' added from row i of its dataset, and the SelectedIndexChanged handlers rely on that to look
    ''' up the DOL value for a selection.
    ''' </summary>
    Private Sub FillTabPodpisi()
        Dim i As Integer

        ' Clears the combos before the datasets are refilled, so stale items cannot point past the
        ' end of the new rows.
        cmbFIOUpolnomB.Items.Clear()
        cmbFIOUpolnomR1.Items.Clear()
        cmbFIOUpolnomR2.Items.Clear()

        Try
            ' Passes '*' for both PR_SPR and BLOCK, and the bank id is joined straight into the
            ' SQL text.
            Dim cmdUpolnomBID As String = "EXECUTE UPOLNOMB_SELECT @BANK_ID = " & Current.Bank.ID.ToString & _
                                          ",                         @PR_SPR  = '*'," & _
                                          "                         @BLOCK   = '*' "
            Dim DA_UpolnomBID As New SqlClient.SqlDataAdapter(cmdUpolnomBID, gConString)

            ' Clears the dataset first because Fill would otherwise add rows after the old ones
            ' and break the index match with the combo.
            DS_UpolnomBID.Clear()
            DA_UpolnomBID.SelectCommand.CommandTimeout = gCommandTimeout
            DA_UpolnomBID.Fill(DS_UpolnomBID, "UPOLNOMB")

            ' If the procedure returns no rows, the bank combo is left empty.
            If DS_UpolnomBID.Tables(0).Rows.Count > 0 Then
                For i = 0 To DS_UpolnomBID.Tables(0).Rows.Count - 1
                    cmbFIOUpolnomB.Items.Add(DS_UpolnomBID.Tables(0).Rows(i).Item("FIO"))

                Next
            End If
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UPOLNOMB." & vbCrLf & ex.ToString, Me.Text)
            ' A failed bank-signer read skips the resident-signer read as well. The Finally block
            ' still runs before the method returns.
            Exit Sub
        Finally
            gConString.Close()
        End Try

        Try

            ' Filters by the current bank and by _resident_id, so the resident signer lists depend
            ' on which resident this form is showing.
            Dim Cmd As String = "EXECUTE UPOLNOMR_SELECT @BANK_ID       = " & Current.Bank.ID.ToString & _
                                ",                         @RESIDENT_ID   = " & _resident_id.ToString & _
                                ",                         @BLOCK         = '*' "
            Dim DA_UpolnomRID As New SqlClient.SqlDataAdapter(Cmd, gConString)

            DS_UpolnomRID.Clear()
            DA_UpolnomRID.SelectCommand.CommandTimeout = gCommandTimeout
            DA_UpolnomRID.Fill(DS_UpolnomRID, "UPOLNOMR")

            ' Both resident combos are filled from the same rows, so one dataset serves both
            ' SelectedIndexChanged handlers.
            If DS_UpolnomRID.Tables(0).Rows.Count > 0 Then
                For i = 0 To DS_UpolnomRID.Tables(0).Rows.Count - 1
                    cmbFIOUpolnomR1.Items.Add(DS_UpolnomRID.Tables(0).Rows(i).Item("FIO"))
                    cmbFIOUpolnomR2.Items.Add(DS_UpolnomRID.Tables(0).Rows(i).Item("FIO"))
                Next
            End If
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UPOLNOMR." & vbCrLf & ex.ToString, Me.Text)

        Finally
            gConString.Close()
        End Try
    End Sub

    Private Sub cmbFIOUpolnomB_KeyDown(ByVal sender As Object, _
     ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomB.KeyDown
        ' Enter moves on to the first resident signer's position box rather than to the next
        ' control in tab order.
        If e.KeyCode = Keys.Enter Then
            tbDOLUpolnomR1.Focus()
        End If
    End Sub

    Private Sub cmbFIOUpolnomB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomB.KeyPress
        ' Marks the Enter character as handled so the combo box does not process it after KeyDown
        ' has already moved focus. The same pattern is used for the other two combos.
        If CType(e.KeyChar, String) = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbFIOUpolnomB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomB.SelectedIndexChanged
        Dim iSelect As Integer = cmbFIOUpolnomB.SelectedIndex
        ' SelectedIndex is -1 when nothing is chosen, and the position box is then left as it is.
        If iSelect >= 0 Then
            ' A NULL DOL clears the position box. Otherwise the stored text is trimmed before it
            ' is shown.
            If IsDBNull(DS_UpolnomBID.Tables(0).Rows(iSelect).Item("DOL")) Then
                tbDOLUpolnomB.Text = ""
            Else
                tbDOLUpolnomB.Text = DS_UpolnomBID.Tables(0).Rows(iSelect).Item("DOL").ToString.Trim

            End If
        End If
    End Sub
    Private Sub cmbFIOUpolnomR1_KeyDown(ByVal sender As Object, _
           ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomR1.KeyDown
        ' Enter moves on to the second resident signer's position box.
        If e.KeyCode = Keys.Enter Then
            tbDOLUpolnomR2.Focus()
        End If

    End Sub

    Private Sub cmbFIOUpolnomR1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomR1.KeyPress
        If CType(e.KeyChar, String) = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbFIOUpolnomR1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomR1.SelectedIndexChanged
        Dim iSelect As Integer = cmbFIOUpolnomR1.SelectedIndex
        If iSelect >= 0 Then
            ' Reads DS_UpolnomRID, the same table that FillTabPodpisi used to fill this combo.
            If IsDBNull(DS_UpolnomRID.Tables(0).Rows(iSelect).Item("DOL")) Then
                tbDOLUpolnomR1.Text = ""
            Else
                tbDOLUpolnomR1.Text = DS_UpolnomRID.Tables(0).Rows(iSelect).Item("DOL").ToString.Trim

            End If
        End If
    End Sub

    Private Sub tbDOLUpolnomR2_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbDOLUpolnomR2.GotFocus
        ' Removes any selection made on focus, so typing adds to the existing position text
        ' instead of replacing it. The two other position boxes below do the same.
        tbDOLUpolnomR2.SelectionLength = 0


    End Sub
    Private Sub tbDOLUpolnomR2_KeyDown(ByVal sender As Object, _
  ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomR2.KeyDown
        ' Within each signer, focus goes from the position box to its name combo.
        If e.KeyCode = Keys.Enter Then
            cmbFIOUpolnomR2.Focus()
        End If
    End Sub

    Private Sub cmbFIOUpolnomR2_KeyDown(ByVal sender As Object, _
     ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomR2.KeyDown
        ' Enter on the last signer leaves the signer tab and returns to the main tab.
        If e.KeyCode = Keys.Enter Then
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            ' The certificate number box may be disabled. In that case focus goes to tbNPP
            ' instead.
            If tbNumberSpravki.Enabled Then
                tbNumberSpravki.Focus()
            Else
                tbNPP.Focus()
            End If
        End If
    End Sub

    Private Sub cmbFIOUpolnomR2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomR2.KeyPress
        If CType(e.KeyChar, String) = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbFIOUpolnomR2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomR2.SelectedIndexChanged
        Dim iSelect As Integer = cmbFIOUpolnomR2.SelectedIndex
        If iSelect >= 0 Then
            ' DS_UpolnomRID is shared with the first resident combo.
            If IsDBNull(DS_UpolnomRID.Tables(0).Rows(iSelect).Item("DOL")) Then
                tbDOLUpolnomR2.Text = ""
            Else
                tbDOLUpolnomR2.Text = DS_UpolnomRID.Tables(0).Rows(iSelect).Item("DOL").ToString.Trim

            End If
        End If
    End Sub
    Private Sub tbDOLUpolnomB_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbDOLUpolnomB.GotFocus
        tbDOLUpolnomB.SelectionLength = 0


    End Sub
    Private Sub tbDOLUpolnomB_KeyDown(ByVal sender As Object, _
  ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomB.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The full Enter order is: bank position, bank name, resident 1 position, resident 1
            ' name, resident 2 position, resident 2 name, then the main tab.
            cmbFIOUpolnomB.Focus()
        End If
    End Sub
    Private Sub tbDOLUpolnomR1_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbDOLUpolnomR1.GotFocus
        tbDOLUpolnomR1.SelectionLength = 0


    End Sub
    Private Sub tbDOLUpolnomR1_KeyDown(ByVal sender As Object, _
 ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomR1.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbFIOUpolnomR1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shows the full NAME_TYPE of the chosen confirmation type as a tooltip.
    ''' </summary>
    Private Sub cmbTYPES_CONFIRM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTYPES_CONFIRM.SelectedIndexChanged
        ' The combo has one leading item with no dataset row, so the row index is SelectedIndex
        ' minus one. For example, selecting index 3 reads row 2. Index 0 or -1 takes the Else
        ' branch.
        If cmbTYPES_CONFIRM.SelectedIndex > 0 Then
            ToolTip.SetToolTip(cmbTYPES_CONFIRM, DS_TYPES_CONFIRM_DOC.Tables(0).Rows(cmbTYPES_CONFIRM.SelectedIndex - 1).Item("NAME_TYPE"))
        Else
            ' An empty string clears the tooltip when nothing or the leading item is selected.
            ToolTip.SetToolTip(cmbTYPES_CONFIRM, "")
        End If

    End Sub

End Class

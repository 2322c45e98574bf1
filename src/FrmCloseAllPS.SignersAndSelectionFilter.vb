' Fills signer position boxes and builds the selection filter for the form. Picking a signer
' copies the DOL column of the dataset row at the same index into the matching position box. Enter
' moves focus forward, and some fields jump to the print tab or to a set control instead. Choosing
' a group reloads residents, and btnSelect confirms a slow saldo run, validates the number range
' in CheckUslOtbora, then calls FillGridPS. SaveParam stores a snapshot of the filter in the Old_
' fields, and ChangeFilter builds the same snapshot from the controls and reports any difference.
Imports System.ComponentModel

Partial Public Class FrmCloseAllPS
    Inherits System.Windows.Forms.Form

    'old filter value

    Private Sub cmbFIOUpolnomB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFIOUpolnomB.SelectedIndexChanged
        Dim pos As Integer

        ' Combo index maps directly to row index in DS_UpolnomBID. A DBNull position gives an
        ' empty box, and no selection (-1) leaves the box unchanged.
        pos = cmbFIOUpolnomB.SelectedIndex
        If pos >= 0 Then
            If IsDBNull(DS_UpolnomBID.Tables(0).Rows(pos)("DOL")) Then
                tbDOLUpolnomB.Text = ""
            Else
                tbDOLUpolnomB.Text = Trim(DS_UpolnomBID.Tables(0).Rows(pos)("DOL"))
            End If
        End If

    End Sub

    Private Sub cmbFIOUpolnomR1_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbFIOUpolnomR1.KeyDown
        ' Setting Handled stops the default Enter processing; SelectNextControl then moves forward
        ' through tab stops, including nested controls, wrapping at the end.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub cmbFIOUpolnomR1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFIOUpolnomR1.SelectedIndexChanged
        Dim pos As Integer

        pos = cmbFIOUpolnomR1.SelectedIndex
        If pos >= 0 Then
            ' R1 and R2 both read DS_UpolnomRID, so both combos must list its rows in the same
            ' order.
            If IsDBNull(DS_UpolnomRID.Tables(0).Rows(pos)("DOL")) Then
                tbDOLUpolnomR1.Text = ""
            Else
                tbDOLUpolnomR1.Text = Trim(DS_UpolnomRID.Tables(0).Rows(pos)("DOL"))
            End If
        End If

    End Sub

    Private Sub cmbFIOUpolnomR2_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbFIOUpolnomR2.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub cmbFIOUpolnomR2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFIOUpolnomR2.SelectedIndexChanged
        Dim pos As Integer

        pos = cmbFIOUpolnomR2.SelectedIndex
        If pos >= 0 Then
            If IsDBNull(DS_UpolnomRID.Tables(0).Rows(pos)("DOL")) Then
                tbDOLUpolnomR2.Text = ""
            Else
                tbDOLUpolnomR2.Text = Trim(DS_UpolnomRID.Tables(0).Rows(pos)("DOL"))
            End If
        End If

    End Sub


    Private Sub tbDOLUpolnomB_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDOLUpolnomB.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDOLUpolnomR1_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDOLUpolnomR1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub tbDOLUpolnomR2_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDOLUpolnomR2.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDatePodpisiB_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDatePodpisiB.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' When the first R signer block is disabled, Enter skips the remaining signer fields
            ' and goes straight to the print tab.
            If tbDOLUpolnomR1.Enabled = False Then
                TabPS_Close.SelectedTab = TabPrint
                ChkPrintToPrinter.Focus()
                Exit Sub
            End If

            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub tbDatePodpisiR1_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDatePodpisiR1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDatePodpisiR2_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDatePodpisiR2.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' This is the last date field in the signer sequence, so Enter always leaves for the
            ' print tab instead of moving to the next control.
            TabPS_Close.SelectedTab = TabPrint
            ChkPrintToPrinter.Focus()
        End If
    End Sub

    Private Sub tbDatePodpisiB_TextChanged(sender As Object, e As EventArgs) Handles tbDatePodpisiB.TextChanged
        ' FiltrInputDate runs on every text change, including changes made in code.
        Call FiltrInputDate(tbDatePodpisiB)

    End Sub

    Private Sub tbDatePodpisiB_Validating(sender As Object, e As CancelEventArgs) Handles tbDatePodpisiB.Validating
        ' Cancelling Validating keeps focus in the box until FormatInputDateWithValidating accepts
        ' the text.
        If FormatInputDateWithValidating(sender) = False Then e.Cancel = True

    End Sub

    Private Sub tbDatePodpisiR1_TextChanged(sender As Object, e As EventArgs) Handles tbDatePodpisiR1.TextChanged
        Call FiltrInputDate(tbDatePodpisiR1)

    End Sub

    Private Sub tbDatePodpisiR1_Validating(sender As Object, e As CancelEventArgs) Handles tbDatePodpisiR1.Validating
        If FormatInputDateWithValidating(sender) = False Then e.Cancel = True

    End Sub

    Private Sub tbDatePodpisiR2_TextChanged(sender As Object, e As EventArgs) Handles tbDatePodpisiR2.TextChanged
        Call FiltrInputDate(tbDatePodpisiR2)

    End Sub

    Private Sub tbDatePodpisiR2_Validating(sender As Object, e As CancelEventArgs) Handles tbDatePodpisiR2.Validating
        If FormatInputDateWithValidating(sender) = False Then e.Cancel = True

    End Sub

    Private Sub btnFindG_Click(sender As Object, e As EventArgs) Handles btnFindG.Click
        Call FindInCmb(cmbGroups, False, False, "", Nothing)

    End Sub

    Private Sub cmbGroups_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGroups.SelectedIndexChanged
        ' Changing the group rebuilds the resident list, which also resets the resident choice to
        ' the "all" item.
        Call FillResidents()

    End Sub


    Private Sub FillResidents()
        ' -1 is passed when "all" (index 0) or nothing (-1) is selected. Otherwise the row is one
        ' less than the combo index, so SelectedIndex 3 reads row 2.
        Dim GROUP_ID As Int32 = -1

        If cmbGroups.SelectedIndex > 0 Then
            GROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID")
        End If

        cmbResidents.Items.Clear()
        ' The placeholder goes in first so that resident item k matches DS_Residents row k-1,
        ' which ChangeFilter and SaveParam rely on.
        cmbResidents.Items.Add("< все >")

        DS_Residents.Clear()
        ' A nonzero result from Read_Residents is treated as failure: the list is emptied,
        ' including the placeholder, and the find button is disabled.
        If Read_Residents(cmbResidents, DS_Residents, True, GROUP_ID) <> 0 Then
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
        Else
            cmbResidents.SelectedIndex = 0
            btnFindResident.Enabled = True
        End If

    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        ' Setting the group to index 0 raises SelectedIndexChanged when the index actually
        ' changes, so residents are reloaded before the resident index is reset.
        cmbGroups.SelectedIndex = 0
        cmbResidents.SelectedIndex = 0
        tbN_PS_C.Text = ""
        tbN_PS_PO.Text = ""
        ' The integers convert implicitly to Boolean: 0 gives False and 1 gives True.
        chk90days.Checked = 0
        chkNoDoc.Checked = 0
        chkSaldo.Checked = 0
        rbtnAll.Checked = 1

    End Sub

    Private Sub tbN_PS_C_KeyDown(sender As Object, e As KeyEventArgs) Handles tbN_PS_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub tbN_PS_C_Validated(sender As Object, e As EventArgs) Handles tbN_PS_C.Validated
        ' Uppercasing happens after validation succeeds, so CheckUslOtbora and the filter snapshot
        ' see the uppercased text.
        tbN_PS_C.Text = tbN_PS_C.Text.ToUpper

    End Sub

    Private Sub tbN_PS_PO_KeyDown(sender As Object, e As KeyEventArgs) Handles tbN_PS_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub tbN_PS_PO_Validated(sender As Object, e As EventArgs) Handles tbN_PS_PO.Validated
        tbN_PS_PO.Text = tbN_PS_PO.Text.ToUpper

    End Sub

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        ' Answering No to the saldo warning aborts before any validation or grid fill.
        If chkSaldo.Checked = True Then
            If BCCAS.Message.Question("В условиях отбора информации указана опция ""Выводить информацию о сальдо расчётов / задолженности по основному долгу""." & vbCrLf &
                "Расчёт и вывод информации о сальдо расчётов / задолженности по основному долгу может занять продолжительное время." & vbCrLf & vbCrLf &
                "Продолжить выполнение операции ?", Me.Text, True) = DialogResult.No Then
                Exit Sub
            End If
        End If

        If CheckUslOtbora() = False Then
            Exit Sub
        End If

        Call FillGridPS()

    End Sub

    ''' <summary>
    ''' Returns False at the first failing check, after a beep, a message and focus on the offending
    ''' box. A blank box skips all checks for that bound.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean
        Dim r As Boolean = False
        Dim S_Err As String

        If tbN_PS_C.Text.Trim.Length <> 0 Then
            ' Only the trimmed length is checked here, so seven characters fail and eight or more
            ' pass on to the format check.
            If tbN_PS_C.Text.Trim.Length < 8 Then
                Beep()
                MsgBox("Укажите 8 разрядов в № УК.", MsgBoxStyle.Exclamation, Me.Text)
                tbN_PS_C.Focus()
                Exit Function
            End If
        End If

        If tbN_PS_PO.Text.Trim.Length <> 0 Then
            If tbN_PS_PO.Text.Trim.Length < 8 Then
                Beep()
                MsgBox("Укажите 8 разрядов в № УК.", MsgBoxStyle.Exclamation, Me.Text)
                tbN_PS_PO.Focus()
                Exit Function
            End If
        End If

        ' S_Err is reset once and shared by both format checks. The second check runs only if the
        ' first passed, so it never shows a stale message.
        S_Err = ""
        If tbN_PS_C.Text.Trim.Length > 0 Then
            If Check_Format_PS_by_Part(tbN_PS_C.Text, "N_PS", S_Err) = False Then
                Beep()
                MsgBox(S_Err & ".", MsgBoxStyle.Exclamation, Me.Text)
                tbN_PS_C.Focus()
                Exit Function
            End If
        End If

        If tbN_PS_PO.Text.Trim.Length > 0 Then
            If Check_Format_PS_by_Part(tbN_PS_PO.Text, "N_PS", S_Err) = False Then
                Beep()
                MsgBox(S_Err & ".", MsgBoxStyle.Exclamation, Me.Text)
                tbN_PS_PO.Focus()
                Exit Function
            End If
        End If

        If tbN_PS_C.Text.Trim.Length > 0 And tbN_PS_PO.Text.Trim.Length > 0 Then
            Try
                ' Example: from "00001000" to "00000999" gives 1000 > 999 and is rejected. If
                ' either text can't be converted to Int32, the exception is caught, this
                ' comparison is skipped, and the function returns True.
                If Convert.ToInt32(tbN_PS_C.Text) > Convert.ToInt32(tbN_PS_PO.Text) Then
                    Beep()
                    MsgBox("Неверный диапазон номеров УК (1-8 разряд).", MsgBoxStyle.Exclamation, Me.Text)
                    tbN_PS_C.Focus()
                    Exit Function
                End If
            Catch ex As Exception
            End Try
        End If

        r = True

        CheckUslOtbora = r
    End Function

    Private Sub chk90days_KeyDown(sender As Object, e As KeyEventArgs) Handles chk90days.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub chkNoDoc_KeyDown(sender As Object, e As KeyEventArgs) Handles chkNoDoc.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter on chkNoDoc goes directly to chkSaldo instead of following tab order.
            chkSaldo.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Returns True when the current filter differs from the snapshot last stored by SaveParam.
    ''' Blank boxes, unchecked options and "all" items all become empty strings.
    ''' </summary>
    Private Function ChangeFilter() As Boolean
        Dim GROUP_ID As String
        Dim RESIDENT_ID As String
        Dim N_PS_C As String
        Dim N_PS_PO As String
        Dim f90days As String
        Dim fNoDoc As String
        Dim Saldo As Int32
        Dim r As Boolean

        GROUP_ID = ""
        RESIDENT_ID = ""
        N_PS_C = ""
        N_PS_PO = ""
        f90days = ""
        fNoDoc = ""
        Saldo = -1
        r = False

        If cmbGroups.SelectedIndex > 0 Then
            GROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID").ToString
        End If

        If cmbResidents.SelectedIndex > 0 Then
            RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString
        End If

        If tbN_PS_C.Text.Trim.Length > 0 Then
            N_PS_C = tbN_PS_C.Text.Trim
        End If

        If tbN_PS_PO.Text.Trim.Length > 0 Then
            N_PS_PO = tbN_PS_PO.Text.Trim
        End If

        If chk90days.Checked = True Then
            f90days = "*"
        End If

        If chkNoDoc.Checked = True Then
            fNoDoc = "*"
        End If

        If chkSaldo.Checked = True Then
            If rbtnAll.Checked = True Then
                ' The string literals convert implicitly to Int32. When chkSaldo is unchecked,
                ' Saldo stays -1 whatever radio button is set; when it is checked, rbtnPol gives
                ' 2. If several buttons were checked, the last test wins.
                Saldo = "0"
            End If

            If rbtnNull.Checked = True Then
                Saldo = "1"
            End If

            If rbtnPol.Checked = True Then
                Saldo = "2"
            End If
            If rbtnOtr.Checked = True Then
                Saldo = "3"
            End If

            If rbtnNotNull.Checked = True Then
                Saldo = "4"
            End If
        End If

        ' A difference in any single field is enough to report a change.
        If Old_GROUP_ID <> GROUP_ID Or Old_RESIDENT_ID <> RESIDENT_ID Or Old_N_PS_C <> N_PS_C Or Old_N_PS_PO <> N_PS_PO Or Old_90days <> f90days Or Old_NoDoc <> fNoDoc Or Old_Saldo <> Saldo Then
            r = True
        End If

        ChangeFilter = r

    End Function

    ''' <summary>
    ''' Must derive every value exactly as ChangeFilter does. Any mismatch would make ChangeFilter
    ''' report a change even when nothing was edited.
    ''' </summary>
    Private Sub SaveParam()
        ' Resetting first ensures that options now blank or unchecked don't keep values from the
        ' previous snapshot.
        Old_GROUP_ID = ""
        Old_RESIDENT_ID = ""
        Old_N_PS_C = ""
        Old_N_PS_PO = ""
        Old_90days = ""
        Old_NoDoc = ""
        Old_Saldo = -1

        If cmbGroups.SelectedIndex > 0 Then
            Old_GROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID").ToString
        End If

        If cmbResidents.SelectedIndex > 0 Then
            Old_RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString
        End If

        If tbN_PS_C.Text.Trim.Length > 0 Then
            Old_N_PS_C = tbN_PS_C.Text.Trim
        End If

        If tbN_PS_PO.Text.Trim.Length > 0 Then
            Old_N_PS_PO = tbN_PS_PO.Text.Trim
        End If

        If chk90days.Checked = True Then
            Old_90days = "*"
        End If

        If chkNoDoc.Checked = True Then
            Old_NoDoc = "*"
        End If

        If chkSaldo.Checked = True Then
            If rbtnAll.Checked = True Then
                Old_Saldo = "0"
            End If

            If rbtnNull.Checked = True Then
                Old_Saldo = "1"
            End If

            If rbtnPol.Checked = True Then
                Old_Saldo = "2"
            End If
            If rbtnOtr.Checked = True Then
                Old_Saldo = "3"
            End If

            If rbtnNotNull.Checked = True Then
                Old_Saldo = "4"
            End If
        End If

    End Sub

    Private Sub chkSaldo_CheckedChanged(sender As Object, e As EventArgs) Handles chkSaldo.CheckedChanged
        ' Disabled radio buttons keep their Checked state. ChangeFilter and SaveParam ignore them
        ' anyway while chkSaldo is unchecked.
        rbtnAll.Enabled = chkSaldo.Checked
        rbtnNull.Enabled = chkSaldo.Checked
        rbtnNotNull.Enabled = chkSaldo.Checked
        rbtnPol.Enabled = chkSaldo.Checked
        rbtnOtr.Enabled = chkSaldo.Checked
    End Sub

    Private Sub chkSaldo_KeyDown(sender As Object, e As KeyEventArgs) Handles chkSaldo.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter skips the saldo radio buttons and moves straight to cmbO_CLOSE.
            cmbO_CLOSE.Focus()
        End If

    End Sub

End Class

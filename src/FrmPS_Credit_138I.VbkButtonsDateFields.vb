' Handles a credit form's buttons for another bank's payments and confirming documents, plus its
' date and code fields. Add and edit open a modal dialog with the resident id, _ps_id and a record
' id (0 for a new record), then reload the matching grid once the dialog closes. Deleting a
' confirming document runs a stored procedure and turns its RC return code into a message. Grid
' cell-change handlers keep the buttons in step with the current row and _ps_id. Date boxes filter
' text as it is typed, reformat when focus leaves, and move focus on Enter.
Imports BCCAS, Microsoft.VisualBasic.ControlChars, System.Data.SqlClient, BCCAS.Common, BCCAS.BCC_Connection, System.IO
Imports System.Drawing

Partial Public Class FrmPS_Credit_138I
    Inherits System.Windows.Forms.Form

#Region "Бабки"
    ''' <summary>
    ''' Deletes one confirming document of another bank through SPR_CONFIRM_VBK_DELETE, keyed by
    ''' bank, resident, _ps_id, the trimmed document id, the bank registration number and the
    ''' current user, then reloads the grid on success.
    ''' </summary>
    Private Sub DELETE_SPR_CONFIRM_VBK(ByVal PD_VBK_ID As String)
        Dim ds As New DataSet
        Dim RC As Integer

        Try

            Dim da As SqlClient.SqlDataAdapter
            ' @RC is passed as the literal 0, so the outcome is read from the "RC" column of the
            ' returned rows rather than from an output parameter.
            da = New SqlClient.SqlDataAdapter("EXECUTE SPR_CONFIRM_VBK_DELETE @BANK_ID	    = @BANK_ID" & _
                                              ",  @RESIDENT_ID  = @RESIDENT_ID" & _
                                              ",  @PS_ID        = @PS_ID" & _
                                              ",  @PD_VBK_ID    = @PD_VBK_ID" & _
                                              ",  @REGNB_KOR    = @REGNB_KOR" & _
                                              ",  @UID		    = @UID" & _
                                              ", @RC           = 0", gConString)
            ds.Clear()

            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            da.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
            da.SelectCommand.Parameters.AddWithValue("@PS_ID", _ps_id)
            da.SelectCommand.Parameters.AddWithValue("@PD_VBK_ID", PD_VBK_ID.Trim)
            da.SelectCommand.Parameters.AddWithValue("@REGNB_KOR", gBankRegNumber)
            da.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            da.Fill(ds)
            ' If the procedure returns no table or no row, this throws and lands in the Catch, so
            ' the user sees the exception text instead of an RC code.
            RC = ds.Tables(0).Rows(0).Item("RC")
        Catch ex As Exception
            ' On an exception the grid is not reloaded; the Finally block still runs before the
            ' method exits.
            MsgError("Ошибка при удалении ПД." & CrLf & CrLf & ex.ToString, Me.Text)
            Exit Sub
        Finally
            ' The connection is closed whether Fill succeeded or failed.
            gConString.Close()
        End Try

        ' RC codes: 10 is a delete failure, 100 an event-registration failure and 200 a failure
        ' updating DKOR in the PS. 0 falls through to success. Any other value exits silently,
        ' with no message and no reload. For example, RC = 200 shows the DKOR message and leaves
        ' the grid as it was.
        Select Case RC
            Case 10
                MsgError("Ошибка при удалении ПД.", Me.Text)
                Exit Sub
            Case 100
                MsgError("Ошибка при регистрации события.", Me.Text)
                Exit Sub
            Case 200
                MsgError("Ошибка при обновлении поля DKOR в ПС.", Me.Text)
                Exit Sub
            Case 0
            Case Else
                Exit Sub
        End Select

        ' Only reached when RC is 0.
        MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
        READ_SPR_CONFIRM_VBK()
    End Sub
#End Region

    Private Sub chkPRIZ_NOT_USE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPRIZ_NOT_USE.CheckedChanged
        ' Red when checked and dim gray when unchecked, so the flag stands out when it is set.
        If chkPRIZ_NOT_USE.Checked Then
            chkPRIZ_NOT_USE.ForeColor = Color.Red
        Else
            chkPRIZ_NOT_USE.ForeColor = Color.DimGray
        End If
    End Sub

    ' добавление платежа другого банка выполненного по ранее закрытому КД 
    Private Sub btnAddOplataVBK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddOplataVBK.Click
        ' Id 0 opens the dialog for a new payment; the grid is reloaded however the dialog was
        ' closed.
        Dim OPLATA_VBK As New FrmOplata_VBKD(_resident_id, _ps_id, 0)
        OPLATA_VBK.ShowDialog()
        READ_OPLATA_VBK()
    End Sub
    ' редактирование выбранного платежа другого банка
    Private Sub btnEditOplataVBK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditOplataVBK.Click
        If gridOplata_VBK.CurrentRow IsNot Nothing Then
            ' The id comes from the formatted OPL_VBK_ID cell, so CInt fails if that cell is empty
            ' or not numeric.
            Dim OPLATA_VBK As New FrmOplata_VBKD(_resident_id, _ps_id, CInt(gridOplata_VBK.CurrentRow.Cells("OPL_VBK_ID").FormattedValue))
            OPLATA_VBK.ShowDialog()
            READ_OPLATA_VBK()
        End If
    End Sub
    ' удаление выбранного платежа другого банка
    Private Sub btnDeleteOplataVBK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteOplataVBK.Click
        If gridOplata_VBK.CurrentRow IsNot Nothing Then
            If Message.Question("Вы уверены, что хотите удалить платеж из другого Банка?", Me.Text, True) = DialogResult.Yes Then
                ' The delete runs only after a Yes answer, and the id is passed as a string.
                DELETE_OPLATA_VBK(CStr(gridOplata_VBK.CurrentRow.Cells("OPL_VBK_ID").FormattedValue))
            End If
        End If
    End Sub
    ' при переходе к другой строке в табл. платежей другого банка изменяется состояние кнопок
    Private Sub gridOplata_VBK_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridOplata_VBK.CurrentCellChanged
        ' Edit and delete are enabled only while a row is current, so the click handlers rarely
        ' see an empty selection.
        If DirectCast(sender, DataGridView).CurrentRow Is Nothing Then
            btnEditOplataVBK.Enabled = False
            btnDeleteOplataVBK.Enabled = False
        Else
            btnEditOplataVBK.Enabled = True
            btnDeleteOplataVBK.Enabled = True
        End If
        ' Adding is allowed only when _ps_id is nonzero, because that value is handed to the
        ' new-record dialog.
        If _ps_id = 0 Then
            btnAddOplataVBK.Enabled = False
        Else
            btnAddOplataVBK.Enabled = True
        End If
    End Sub
    ' добавление подтверждающего документа другого банка по ранее закрытому КД
    Private Sub btnAddSprConfirmVBK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSprConfirmVBK.Click
        ' Unlike the payment dialog, this dialog gets _ps_id as a string.
        Dim SPR_CONFIRM_VBK As New FrmSPR_CONFIRM_VBKD(_resident_id, CStr(_ps_id), 0)
        SPR_CONFIRM_VBK.ShowDialog()
        READ_SPR_CONFIRM_VBK()
    End Sub
    ' редактирование выбранного подтверждающего документа другого банка
    Private Sub btnEditSprConfirmVBK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditSprConfirmVBK.Click
        If gridSPR_CONFIRM_VBK.CurrentRow IsNot Nothing Then
            Dim SPR_CONFIRM_VBK As New FrmSPR_CONFIRM_VBKD(_resident_id, CStr(_ps_id), CInt(gridSPR_CONFIRM_VBK.CurrentRow.Cells("PD_VBK_ID").FormattedValue))
            SPR_CONFIRM_VBK.ShowDialog()
            READ_SPR_CONFIRM_VBK()
        End If
    End Sub
    ' удаление выбранного подтверждающего документа другого банка
    Private Sub btnDeleteSprConfirmVBK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteSprConfirmVBK.Click
        If gridSPR_CONFIRM_VBK.CurrentRow IsNot Nothing Then
            If Message.Question("Вы уверены, что хотите удалить ПД из другого Банка?", Me.Text, True) = DialogResult.Yes Then
                ' The id is sent as a string and trimmed inside DELETE_SPR_CONFIRM_VBK.
                DELETE_SPR_CONFIRM_VBK(CStr(gridSPR_CONFIRM_VBK.CurrentRow.Cells("PD_VBK_ID").FormattedValue))
            End If
        End If
    End Sub
    ' при переходе к другой строке в табл. подтверждающих документов изменяется состояние кнопок
    Private Sub gridSPR_CONFIRM_VBK_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridSPR_CONFIRM_VBK.CurrentCellChanged
        ' Same enabling rules as the payment grid, applied to the confirming-document buttons.
        If DirectCast(sender, DataGridView).CurrentRow Is Nothing Then
            btnEditSprConfirmVBK.Enabled = False
            btnDeleteSprConfirmVBK.Enabled = False
        Else
            btnEditSprConfirmVBK.Enabled = True
            btnDeleteSprConfirmVBK.Enabled = True
        End If
        If _ps_id = 0 Then
            btnAddSprConfirmVBK.Enabled = False
        Else
            btnAddSprConfirmVBK.Enabled = True
        End If
    End Sub
#Region "ПД"
    Private Sub tbD_PRED_PROJECT_DOG_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_PROJECT_DOG.GotFocus
        ' Clears any selection on entry, so typing does not overwrite the whole date.
        tbD_PRED_PROJECT_DOG.SelectionLength = 0
    End Sub
    Private Sub tbD_PRED_PROJECT_DOG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED_PROJECT_DOG.KeyDown
        ' Enter is marked handled, so it only moves focus to the signed-date field.
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            tbD_PRED_SIGNED_DOG.Focus()
        End If
    End Sub
    Private Sub tbD_PRED_PROJECT_DOG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_PROJECT_DOG.LostFocus
        ' The date text is normalised once the user leaves the field.
        FormatInputDate(tbD_PRED_PROJECT_DOG, True)
    End Sub
    ''' <summary>
    ''' Each edit passes through FiltrInputDate, so the box only keeps date-style input.
    ''' </summary>
    Private Sub tbD_PRED_PROJECT_DOG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_PROJECT_DOG.TextChanged
        FiltrInputDate(tbD_PRED_PROJECT_DOG)
    End Sub
    Private Sub tbD_PRED_SIGNED_DOG_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_SIGNED_DOG.GotFocus
        tbD_PRED_SIGNED_DOG.SelectionLength = 0
    End Sub
    Private Sub tbD_PRED_SIGNED_DOG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED_SIGNED_DOG.KeyDown
        ' Here Enter is not marked handled before focus moves to tbU_ISB_ID.
        If (e.KeyCode = Keys.Return) Then
            tbU_ISB_ID.Focus()
        End If
    End Sub
    Private Sub tbD_PRED_SIGNED_DOG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_SIGNED_DOG.LostFocus
        ' The check result is also kept in the RCFortbDATE field. On failure the form switches to
        ' the TabDopInformation tab and puts focus back, so an invalid date cannot be left behind.
        RCFortbDATE = FormatInputDateForTab(tbD_PRED_SIGNED_DOG)
        If RCFortbDATE = False Then
            TabPS_Credit.SelectedTab = TabDopInformation
            tbD_PRED_SIGNED_DOG.Focus()
            Exit Sub
        End If
    End Sub
    Private Sub tbD_PRED_SIGNED_DOG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_SIGNED_DOG.TextChanged
        FiltrInputDate(tbD_PRED_SIGNED_DOG)
    End Sub

#End Region

    ''' <summary>
    ''' Empty handler; changing tbOS_USL triggers nothing.
    ''' </summary>
    Private Sub tbOS_USL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbOS_USL.TextChanged

    End Sub

    Private Sub tbF2_R64_USL_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbF2_R64_USL.KeyDown
        ' Enter moves focus to the return-currency combo; the key is not marked handled.
        If e.KeyCode = Keys.Return Then cmbVALK_VOZV.Focus()
    End Sub

    Private Sub tbDGR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDGR.GotFocus
        tbDGR.SelectionLength = 0
    End Sub
    Private Sub tbDGR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDGR.LostFocus
        ' Formats the date on leaving, in the same way as the contract date fields.
        FormatInputDate(tbDGR, True)
    End Sub
    Private Sub tbDGR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDGR.TextChanged
        FiltrInputDate(tbDGR)
    End Sub

    Private Sub tbDGR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDGR.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            ' Moves to the next tab stop in forward order, including nested controls and wrapping
            ' at the end, so Enter behaves like Tab.
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbO_CLOSE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbO_CLOSE.SelectedIndexChanged
        ' The tooltip text comes from ArrayOsnClosePS at the selected index, so the array order
        ' must match the combo items. Index -1 (nothing selected) clears the tooltip.
        If cmbO_CLOSE.SelectedIndex >= 0 Then
            TTKodUsl.SetToolTip(cmbO_CLOSE, ArrayOsnClosePS(cmbO_CLOSE.SelectedIndex))
        Else
            TTKodUsl.SetToolTip(cmbO_CLOSE, "")
        End If
    End Sub

    Private Sub cmbVID_USLUG_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVID_USLUG.SelectedIndexChanged
        If cmbVID_USLUG.SelectedIndex >= 0 Then
            ' The tooltip is NAME_USLUG from the DS_VID_USLUG row at the same index, which assumes
            ' the combo items follow the table rows in order.
            TTKodUsl.SetToolTip(cmbVID_USLUG, DS_VID_USLUG.Tables(0).Rows(cmbVID_USLUG.SelectedIndex)("NAME_USLUG").ToString())
        Else
            TTKodUsl.SetToolTip(cmbVID_USLUG, "")
        End If
    End Sub

    Private Sub tbU_ISB_ID_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbU_ISB_ID.KeyDown
        If (e.KeyCode = Keys.Return) Then
            ' Enter moves focus to LbForFocus_7.
            LbForFocus_7.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Empty handler; changing tbU_ISB_ID triggers nothing.
    ''' </summary>
    Private Sub tbU_ISB_ID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbU_ISB_ID.TextChanged

    End Sub

End Class

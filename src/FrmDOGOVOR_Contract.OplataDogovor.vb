' Drives the contract form's partner and payment tabs: partner-grid button states, a tooltip for
' the chosen service, refreshing contract kinds after one is added, and the list of payments tied
' to the contract. Payments are loaded by READ_OPLATA_DOGOVOR through a stored procedure filtered
' by bank, resident and contract, and optionally narrowed to the current sequence number. The two
' radio buttons choose that filter. After each add, edit or delete, the list reloads with the same
' filter so the grid shows the change. Payment buttons combine the user's access rights with
' whether the grid has any rows.
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Security

Partial Public Class FrmDOGOVOR_Contract
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Up is off on the first row and Down is off on the last. For example, with 3 rows and the
    ''' current index at 2, Up is on and Down is off because 2 &lt; 2 is false. With no current row,
    ''' all three buttons are disabled.
    ''' </summary>
    Private Sub gridPartners_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridPartners.CurrentCellChanged
        If gridPartners.CurrentRow IsNot Nothing Then
            btnUpPartner.Enabled = IIf(gridPartners.CurrentRow.Index = 0, False, True)
            btnDownPartner.Enabled = IIf(gridPartners.CurrentRow.Index < gridPartners.RowCount - 1, True, False)
            btnDelPartner.Enabled = True
        Else
            btnUpPartner.Enabled = False
            btnDownPartner.Enabled = False
            btnDelPartner.Enabled = False
        End If
    End Sub

    Private Sub cmbVID_USLUG_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbVID_USLUG.SelectedIndexChanged
        If cmbVID_USLUG.SelectedIndex >= 0 Then
            ' The combo's selected index is used directly as a row index into the first table of
            ' DS_VID_USLUG, so the combo items must keep the same order as the table rows.
            TTKodUsl.SetToolTip(cmbVID_USLUG, DS_VID_USLUG.Tables(0).Rows(cmbVID_USLUG.SelectedIndex)("NAME_USLUG").ToString())
        Else
            TTKodUsl.SetToolTip(cmbVID_USLUG, "")
        End If
    End Sub

    Private Sub btnAddKodContract_Click(sender As Object, e As EventArgs) Handles btnAddKodContract.Click
        Dim frm As New FrmVID_KONTR_ADD
        frm.ShowDialog()
        ' The selected key is captured before Items.Clear, because clearing the items loses the
        ' current selection.
        Dim save_KOD As String = If(cmbKodContract.SelectedIndex >= 0, CStr(DS_VID_KONTR.Tables(0).Rows(cmbKodContract.SelectedIndex)("KOD")), "")
        cmbKodContract.Items.Clear()
        ' Reselection happens only when the reload returns 0. A kind added in the dialog takes
        ' priority; otherwise the previously selected key is restored.
        If Vid_KontrRead_DS(cmbKodContract, 3, DS_VID_KONTR) = 0 Then
            If frm.NewVID_KONTR.Length > 0 Then
                FindVID_KONTRInCmbKodContract(frm.NewVID_KONTR)
            Else
                FindVID_KONTRInCmbKodContract(save_KOD)
            End If
        End If
        frm.Dispose()
    End Sub

    Private Sub READ_OPLATA_DOGOVOR(Optional _curDOG_NPP As Boolean = False)
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.OPLATA_DOGOVOR_SELECT", CommandType.StoredProcedure)
        Dim pc = cmd.Parameters

        pc.AddWithValue("@BANK_ID", Current.Bank.ID)
        pc.AddWithValue("@RESIDENT_ID", _resident_id)
        pc.AddWithValue("@DOG_ID", _dog_id)
        ' When the filter is not narrowed, DBNull is sent for @DOG_NPP instead of the current
        ' sequence number.
        pc.AddWithValue("@DOG_NPP", If(_curDOG_NPP, _dog_npp, DBNull.Value))

        Dim ei As ExecuteQueryInfo = Sql.ExecuteQuery(cmd)
        ' A true Status marks failure. In that case the error is shown and the grid keeps its
        ' previous rows.
        If ei.Status Then
            Message.Error("Ошибка чтения информации платежей другого Банка.", ei.[Error], Me.Text)
        Else
            gridOPLATA_DOGOVOR.UpdateDataSource(ei.DT)
        End If
    End Sub

    ''' <summary>
    ''' Switching radios raises CheckedChanged on both buttons, so reloading only for the checked
    ''' one avoids running the query twice.
    ''' </summary>
    Private Sub rbOD_ForDOG_ID_CheckedChanged(sender As Object, e As EventArgs) Handles rbOD_ForDOG_ID.CheckedChanged
        If rbOD_ForDOG_ID.Checked Then
            READ_OPLATA_DOGOVOR()
        End If
    End Sub

    Private Sub rbOD_ForDOG_NPP_CheckedChanged(sender As Object, e As EventArgs) Handles rbOD_ForDOG_NPP.CheckedChanged
        If rbOD_ForDOG_NPP.Checked Then
            READ_OPLATA_DOGOVOR(True)
        End If
    End Sub

    Private Sub gridOPLATA_DOGOVOR_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridOPLATA_DOGOVOR.CurrentCellChanged
        ' Rights are applied first. Edit and Remove are then forced off for an empty grid, while
        ' Add depends on rights alone.
        btnAddOplata.Enabled = MDI.IsAccess(MDI.MDIForm.Oplata, User.Access.Write)
        btnEditOplata.Enabled = MDI.IsAccess(MDI.MDIForm.Oplata, User.Access.Modify)
        btnRemoveOplata.Enabled = MDI.IsAccess(MDI.MDIForm.Oplata, User.Access.Delete)
        If gridOPLATA_DOGOVOR.RowCount = 0 Then
            btnEditOplata.Enabled = False
            btnRemoveOplata.Enabled = False
        End If
    End Sub

    Private Sub gridOPLATA_DOGOVOR_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridOPLATA_DOGOVOR.CellDoubleClick
        If gridOPLATA_DOGOVOR.CurrentRow IsNot Nothing Then
            ' The payment's sequence number and id are taken from the current row's formatted cell
            ' values. The list reloads after the dialog closes, whatever its result, and keeps the
            ' filter chosen by the radio buttons.
            Dim frm As New FrmOPLATA_DOGOVORD(Action.Edit, _resident_id, _dog_id,
                                           CInt(gridOPLATA_DOGOVOR.CurrentRow.Cells("OPL_DOG_NPP").FormattedValue),
                                           CInt(gridOPLATA_DOGOVOR.CurrentRow.Cells("OPL_ID").FormattedValue), Nothing)
            frm.ShowDialog()
            READ_OPLATA_DOGOVOR(rbOD_ForDOG_NPP.Checked)
        End If
    End Sub

    Private Sub btnEditOplata_Click(sender As Object, e As EventArgs) Handles btnEditOplata.Click
        If gridOPLATA_DOGOVOR.CurrentRow IsNot Nothing Then
            Dim frm As New FrmOPLATA_DOGOVORD(Action.Edit, _resident_id, _dog_id,
                                           CInt(gridOPLATA_DOGOVOR.CurrentRow.Cells("OPL_DOG_NPP").FormattedValue),
                                           CInt(gridOPLATA_DOGOVOR.CurrentRow.Cells("OPL_ID").FormattedValue), Nothing)
            frm.ShowDialog()
            READ_OPLATA_DOGOVOR(rbOD_ForDOG_NPP.Checked)
        End If
    End Sub

    Private Sub btnAddOplata_Click(sender As Object, e As EventArgs) Handles btnAddOplata.Click
        ' A new payment uses the current sequence number with id 0, and passes the contract's
        ' number, dates, type and currency text to the dialog.
        Dim frm As New FrmOPLATA_DOGOVORD(Action.Insert, _resident_id, _dog_id, _dog_npp, 0,
                                       {tbN_KONTR.Text, tbD_KONTR.Text, tbN_DOPSOGL.Text, tbD_DOPSOGL.Text, strVID_DOG, cmbKVALK.Text})
        frm.ShowDialog()
        READ_OPLATA_DOGOVOR(rbOD_ForDOG_NPP.Checked)
    End Sub

    Private Sub btnRemoveOplata_Click(sender As Object, e As EventArgs) Handles btnRemoveOplata.Click
        If gridOPLATA_DOGOVOR.CurrentRow IsNot Nothing Then
            Dim ms As DialogResult = Message.Question("Платёж будет удалён без возможности восстановления.",
                                                       "Вы уверены, что хотите удалить платёж?",
                                                       "Удаление платежа", True)
            ' Only an explicit No stops the deletion; any other dialog result goes ahead with it.
            If ms <> DialogResult.No Then
                FrmOPLATA_DOGOVORD.DeleteOplataDogovor(_resident_id, _dog_id,
                                    CInt(gridOPLATA_DOGOVOR.CurrentRow.Cells("OPL_DOG_NPP").FormattedValue),
                                    CInt(gridOPLATA_DOGOVOR.CurrentRow.Cells("OPL_ID").FormattedValue), True)
                READ_OPLATA_DOGOVOR(rbOD_ForDOG_NPP.Checked)
            End If
        End If
    End Sub

End Class

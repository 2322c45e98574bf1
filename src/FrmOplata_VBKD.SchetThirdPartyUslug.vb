' Fills and drives the payment form's controls for foreign accounts, third parties and the kinds
' of works and services. Each list is loaded from a stored procedure into a DataTable, with a
' placeholder row inserted at the top to mean "nothing chosen". The table is then bound to its
' combo box. SelectedValueChanged handlers copy details of the chosen row into read-only text
' boxes. Add and select dialogs return a new ID or code, which is then selected in the matching
' combo. Pressing Enter in the listed controls moves focus to the next tab stop.
Imports BCCAS
Imports BCCAS.Data
Imports ELSANOR.REFRESH
Imports BCCAS.Security
Imports System.Data.SqlClient

Partial Public Class FrmOplata_VBKD
    Inherits System.Windows.Forms.Form

#Region "Переход ниже по первому Enter"

    ''' <summary>
    ''' Enter moves focus forward to the next tab-stop control, wrapping at the end; marking the key
    ''' handled stops any further default processing.
    ''' </summary>
    Private Sub cmbZARUBEZH_SCHET_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbZARUBEZH_SCHET.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

#End Region

#Region "Зарубежный счет"

    Private Sub btnZarubezhSchet_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZarubezhSchet_Find.Click
        FindInCmb(cmbZARUBEZH_SCHET, True, False, "", Nothing)
    End Sub

    Private Sub btnZarubezhSchet_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZarubezhSchet_Add.Click
        ' The insert dialog is opened for the current resident. A NewSchetID other than the
        ' default value means an account was created, and FillZarubezhSchet receives that ID.
        Using frmZARUBEZH_SCHETd As New FrmZARUBEZH_SCHETD(Action.Insert, RESIDENT_ID, 0) ' Открытие формы добавления зарубежного счета
            frmZARUBEZH_SCHETd.ShowDialog()

            If frmZARUBEZH_SCHETd.NewSchetID <> Nothing Then
                FillZarubezhSchet(frmZARUBEZH_SCHETd.NewSchetID)
            End If

        End Using
    End Sub


#End Region

#Region "Третьи лица"

    Private Sub FillThird_Party(Optional ByVal thirdPartyID As Integer = Nothing)
        ' Loads the third parties for the current bank and resident.
        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.THIRD_PARTY_SELECT", CommandType.StoredProcedure)     'SLC_1
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)

        Dim qi As ExecuteQueryInfo = Sql.ExecuteQuery(cmd)
        ' A non-zero status shows an error box, and execution then continues with qi.DT.
        If qi.Status <> 0 Then
            BCCAS.Message.Error("Ошибка чтения информации Третьих лиц.", qi.Error, "Третьи лица")
        End If

        Dim dr As DataRow
        ' The placeholder row with ID -1 and an empty name gives the combo a "no third party"
        ' entry, which the SelectedValueChanged handler treats as empty.
        dr = qi.DT.NewRow
        dr("THIRD_PARTY_ID") = -1
        dr("NAME") = ""
        qi.DT.Rows.InsertAt(dr, 0)

        ' The current selection is captured before rebinding replaces the list; a null value
        ' becomes 0.
        Dim tmp_id As Integer = If(cmbTHIRD_PARTY.SelectedValue, 0)
        cmbTHIRD_PARTY.DataSource = qi.DT

        ' The combo is reset to the placeholder before any requested or previous ID is applied.
        cmbTHIRD_PARTY.SelectedIndex = -1
        cmbTHIRD_PARTY.SelectedValue = -1

        ' An explicit ID takes priority, and otherwise the previous selection is restored. For
        ' example, with 15 selected, FillThird_Party() reselects 15, while FillThird_Party(42)
        ' selects 42. With nothing selected before and no argument, the combo stays on the
        ' placeholder.
        If thirdPartyID = Nothing Then
            If tmp_id = Nothing Then
            Else
                cmbTHIRD_PARTY.SelectedValue = tmp_id
            End If
        Else
            cmbTHIRD_PARTY.SelectedValue = thirdPartyID
        End If

        ' Search is enabled only when at least one real row exists besides the placeholder.
        btnFindThirdParty.Enabled = cmbTHIRD_PARTY.Items.Count > 1
    End Sub

    Private Sub btnAddThirdParty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddThirdParty.Click
        Using frm3rdpartyEdit As New FrmEDIT_THIRD_PARTY(Action.Insert, Me.RESIDENT_ID, 0)
            frm3rdpartyEdit.ShowDialog()

            ' The integer ID is converted to Boolean here, so any non-zero ID reloads the list and
            ' selects the new record.
            If frm3rdpartyEdit.NewThirdPartyID Then
                FillThird_Party(frm3rdpartyEdit.NewThirdPartyID)
            End If
        End Using
    End Sub

    Private Sub btnFindThirdParty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindThirdParty.Click
        FindInCmb(cmbTHIRD_PARTY, True, False, "", Nothing)
    End Sub

    Private Sub cmbTHIRD_PARTY_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTHIRD_PARTY.SelectedValueChanged
        ' A null value or -1 clears the three boxes. Any other value copies KODS, KODS_NAME and
        ' INN from the bound DataRowView.
        If If(cmbTHIRD_PARTY.SelectedValue, -1) = -1 Then
            tbTHIRD_PARTY_KODS.Text = ""
            tbTHIRD_PARTY_KODS_NAME.Text = ""
            tbTHIRD_PARTY_INN.Text = ""
        Else
            tbTHIRD_PARTY_KODS.Text = CType(cmbTHIRD_PARTY.SelectedItem, DataRowView).Item("KODS").ToString
            tbTHIRD_PARTY_KODS_NAME.Text = CType(cmbTHIRD_PARTY.SelectedItem, DataRowView).Item("KODS_NAME").ToString
            tbTHIRD_PARTY_INN.Text = CType(cmbTHIRD_PARTY.SelectedItem, DataRowView).Item("INN").ToString
        End If
    End Sub

#End Region

#Region "U_ISB_ID"

    ''' <summary>
    ''' Uses the same Enter-to-next-control behaviour as the other combo boxes.
    ''' </summary>
    Private Sub tbU_ISB_ID_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbU_ISB_ID.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

#End Region

#Region "Справочник видов работ, услуг, результатов интеллектуальной деятельности"

    Private Sub FillVidUslug()
        ' Loads the service-kind reference for gBaseDate, passing "*" as @PR_VBK.
        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.VID_USLUG_SELECT", CommandType.StoredProcedure)     'SLC_1
        cmd.Parameters.AddWithValue("@D_DOC", gBaseDate)
        cmd.Parameters.AddWithValue("@PR_VBK", "*")

        Dim qi As ExecuteQueryInfo = Sql.ExecuteQuery(cmd)
        If qi.Status <> 0 Then
            BCCAS.Message.Error("Ошибка чтения справочника видов работ, услуг, результатов интеллектуальной деятельности.", qi.Error, "")
        End If

        Dim dr As DataRow
        dr = qi.DT.NewRow
        ' The placeholder row has an empty code, so setting SelectedValue to "" lands on it and
        ' the name box is cleared.
        dr("KOD") = ""
        dr("NAME_USLUG") = ""
        qi.DT.Rows.InsertAt(dr, 0)

        cmbVID_USLUG.DataSource = qi.DT

        cmbVID_USLUG.SelectedIndex = -1
        cmbVID_USLUG.SelectedValue = ""

    End Sub

    Private Sub cmbVID_USLUG_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVID_USLUG.SelectedValueChanged
        If If(cmbVID_USLUG.SelectedValue, "") = "" Then
            tbNAME_USLUG.Text = ""
        Else
            tbNAME_USLUG.Text = CType(cmbVID_USLUG.SelectedItem, DataRowView).Item("NAME_USLUG").ToString
        End If
    End Sub

    Private Sub btnSelectVID_USLUG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectVID_USLUG.Click
        Dim FrmVidopOrVid_Uslug As FrmVidopOrVid_Uslug = New FrmVidopOrVid_Uslug("", "*")
        ' sKOD is cleared first so that a code left from an earlier selection is not reapplied.
        ' The typed text is passed as sKODForFind, and only a non-empty sKOD after the dialog
        ' closes changes the combo.
        sKOD = ""
        If (cmbVID_USLUG.Text.Trim.Length > 0) Then
            FrmVidopOrVid_Uslug.sKODForFind = (cmbVID_USLUG.Text.Trim)
        Else
            FrmVidopOrVid_Uslug.sKODForFind = ""
        End If
        FrmVidopOrVid_Uslug.Tag = ("List_VID_USLUG")
        ' Вызов формы справочника видов работ, услуг
        FrmVidopOrVid_Uslug.ShowDialog()
        FrmVidopOrVid_Uslug.Dispose()
        If (sKOD.Trim.Length > 0) Then
            cmbVID_USLUG.SelectedValue = sKOD
        End If

    End Sub

    ''' <summary>
    ''' Uses the same Enter navigation as the other combo boxes.
    ''' </summary>
    Private Sub cmbVID_USLUG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVID_USLUG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

#End Region

End Class

' Lets a user choose a source and a target resident in two combo boxes and view the source
' resident's records by mode. The constructor fills both lists and preselects the source resident.
' Changing the source, or checking a mode radio button, reloads only the grid for the checked
' mode. TunerForm resizes the form, shows or hides the tab control, keeps only the tab for that
' mode and reads its data. Both readers call stored procedures with the current bank ID and the
' source ID held in _resident_id_from.
Partial Public Class FrmTransferInformationCl_to_Cl
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal _residentIDfrom As Integer)
        MyBase.New()
        Me.InitializeComponent()
        _resident_id_from = _residentIDfrom

        ' Audit users get the form with the transfer button disabled.
        If BCCAS.Current.User.IsAUDIT Then
            btnTransfer.Enabled = False
        End If
        ' If either list cannot be read, that list is cleared and the constructor returns early,
        ' so no mode is checked and the protocol button keeps its designer state.
        If Not VK.Read_Residents_2(cmbResidentsFrom, -1, False, True) Then
            cmbResidentsFrom.Items.Clear()
            Return
        End If
        If Not VK.Read_Residents_2(cmbResidentsTo, -1, False, True) Then
            cmbResidentsTo.Items.Clear()
            Return
        End If
        cmbResidentsFrom.SelectedValue = _resident_id_from
        ' Selecting index 0 and then -1 leaves the target combo with no selection, so the user
        ' must pick a target explicitly.
        cmbResidentsTo.SelectedIndex = 0
        cmbResidentsTo.SelectedIndex = -1

        ' Checking rbAll runs TunerForm through its CheckedChanged handler, which hides the tabs.
        Me.rbAll.Checked = True
        btnProtocol.Enabled = False
    End Sub

    Private Sub cmbResidentsFrom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbResidentsFrom.SelectedIndexChanged
        _resident_id_from = cmbResidentsFrom.SelectedValue
        ' In All mode neither reader runs, so changing the source issues no query.
        If rbUK.Checked Then Me.ReadUK()
        If rbDogovor.Checked Then Me.ReadDogovor()

    End Sub

    Private Sub cmbResidentsTo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbResidentsTo.SelectedIndexChanged
        _resident_id_to = cmbResidentsTo.SelectedValue

    End Sub


    Private Sub btnFindResidentFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResidentFrom.Click
        ELSANOR.REFRESH.FindInCmb(cmbResidentsFrom, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindResidentTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResidentTo.Click
        ELSANOR.REFRESH.FindInCmb(cmbResidentsTo, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub TunerForm()
        rbAll.Font = New Drawing.Font(rbAll.Font, If(rbAll.Checked, FontStyle.Bold, FontStyle.Regular))
        rbUK.Font = New Drawing.Font(rbUK.Font, If(rbUK.Checked, FontStyle.Bold, FontStyle.Regular))
        rbDogovor.Font = New Drawing.Font(rbDogovor.Font, If(rbDogovor.Checked, FontStyle.Bold, FontStyle.Regular))


        ' Example: switching from All to a tab mode with hidden tabs 200 pixels high grows the
        ' form by 115 pixels, so the tabs get at least 315. Returning to All shrinks the form by
        ' the tab height. A maximized form is not resized.
        If WindowState <> System.Windows.Forms.FormWindowState.Maximized Then
            If rbAll.Checked Then
                Me.Height -= tabs.Height
            Else
                If Not tabs.Visible Then Me.Height += IIf(tabs.Height < 315, 315 - tabs.Height, 0)
            End If

        End If
        tabs.Visible = Not rbAll.Checked

        ' Layout is suspended while the pages are cleared and re-added, so only the page for the
        ' checked mode remains.
        tabs.SuspendLayout()
        tabs.TabPages.Clear()

        Cursor = Cursors.WaitCursor
        If rbUK.Checked Then
            tabs.TabPages.Add(tabUK)
            Me.ReadUK()
        End If

        If rbDogovor.Checked Then
            tabs.TabPages.Add(tabDogovor)
            Me.ReadDogovor()
        End If
        Cursor = Cursors.Default
        tabs.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' Each handler acts only when its button becomes checked, so one mode switch runs TunerForm
    ''' once rather than also for the button being unchecked.
    ''' </summary>
    Private Sub rbAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAll.CheckedChanged
        If rbAll.Checked Then TunerForm()
    End Sub
    Private Sub rbDogovor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDogovor.CheckedChanged
        If rbDogovor.Checked Then TunerForm()
    End Sub
    Private Sub rbUK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbUK.CheckedChanged
        If rbUK.Checked Then TunerForm()
    End Sub

    Private Sub btnProtocol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProtocol.Click
        ' Tag holds a file path that Notepad opens without focus, and the form does not wait for
        ' it. An empty Tag does nothing.
        If btnProtocol.Tag.ToString.Length > 0 Then
            Shell("notepad.exe " & btnProtocol.Tag.ToString, AppWinStyle.NormalNoFocus, False, -1)
        End If
    End Sub

    Private Sub ReadUK()
        Dim cmdUK As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.UK_SELECT_181", CommandType.StoredProcedure)
        With cmdUK.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id_from)
        End With

        Dim eqUK As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmdUK)
        ' A true Status means the query failed. On failure the grid is emptied.
        If eqUK.Status Then : GridUK.UpdateDataSource(New DataTable()) : BCCAS.Message.Error("Ошибка чтения информации Учтённых контрактов и договоров.", eqUK.Error, Me.Text) : Return
        Else : GridUK.UpdateDataSource(eqUK.DT)
        End If
    End Sub

    Private Function DOGOVOR_SELECT(ByVal _resident_id As Integer, Optional ByVal _flag_All As Boolean = False) As DataTable
        Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_SELECT_LAST_NPP", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            ' False sends 0 for @FLAG_UK and True sends DBNull. ReadDogovor relies on the default
            ' False.
            .AddWithValue("@FLAG_UK", If(_flag_All, DBNull.Value, CObj(0)))
        End With
        Dim eq As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
        ' After showing the error it returns Nothing, so ReadDogovor keeps the grid's previous
        ' rows, while ReadUK empties its grid on failure.
        If eq.Status Then BCCAS.Message.Error("Ошибка чтения информации контрактов и договоров.", eq.Error, Me.Text) : Return Nothing
        Return eq.DT
    End Function

    Private Sub ReadDogovor()
        Dim t As DataTable = DOGOVOR_SELECT(_resident_id_from)
        If Not t Is Nothing Then GridDogovor.UpdateDataSource(t)
    End Sub

End Class

' Shows payments for one bank in a grid and lets the user open one of two distribution dialogs for
' the selected payment. The payments can be narrowed by client group, client, contract and unique
' code. The combo boxes form a cascade: the constructor selects a group, whose handler fills
' clients, whose handler fills contracts, whose handler fills codes and reloads the grid.
' pRESIDENT_ID and pDOG_ID are the shared filter state that FillGrid reads. After either dialog
' closes, the grid is reloaded. Pressing Enter in inputs moves focus to the next control instead.
Imports BCCAS.Data

Public Class FrmRaspOplata
    Private pRESIDENT_ID As Integer
    Private pDOG_ID As Integer

    Private DS_Groups As New DataSet
    Private DS_Residents As New DataSet
    Private DS_Dogovor As New DataSet
    Private DS_PS As New DataSet

    Sub New(ByVal resident_id As Integer)

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

        ' Добавьте необходимый код инициализации после вызова InitializeComponent().
        pRESIDENT_ID = resident_id

        'Заполнение списка групп клиентов
        cmbGroups.Items.Clear()
        DS_Groups.Clear()
        cmbGroups.Items.Add("< все >")
        VK.Read_Groups(cmbGroups, DS_Groups)
        ' Resetting to -1 before 0 forces a SelectedIndexChanged event, so the group handler runs
        ' and starts the cascade that fills the remaining lists and the grid.
        cmbGroups.SelectedIndex = -1
        cmbGroups.SelectedIndex = 0
        '------------------

        AddHandlerKeyDown(Me)
        Call SetLabelsBold(Me)
    End Sub

    Private Sub FillGrid()

        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.OPLATA_SELECT_FOR_RASPRED", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
            ' A zero pDOG_ID means "all contracts" and is sent as NULL. The value -1, set when a
            ' client has no contracts, is sent as -1.
            .AddWithValue("@DOG_ID", If(pDOG_ID = 0, DBNull.Value, CType(pDOG_ID, Object)))
        End With

        Dim out = BCCAS.Security.Sql.ExecuteQuery(cmd)
        ' On any non-success status the grid keeps its previous rows and only an error message is
        ' shown.
        If out.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Произошла ошибка при считывании информации платежей из базы данных.", out.Error, Me.Text)
            Exit Sub
        End If

        gridOplata.UpdateDataSource(out.DT)
    End Sub

    Private Sub cntGridMnu_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cntGridMnu.Opening

        ' Both items start disabled so the menu offers nothing on an empty grid; each is then
        ' enabled by its own check on the current row.
        Me.mnuPD.Enabled = False
        Me.mnuOpl.Enabled = False

        If gridOplata.RowCount > 0 Then

            Dim sVidKontr As String = gridOplata.CurrentRow.Cells("VID_KONTR").FormattedValue
            Dim sKodop As String = gridOplata.CurrentRow.Cells("KODOP").FormattedValue
            Dim sDirection As String = gridOplata.CurrentRow.Cells("DIRECTION").FormattedValue
            Dim sType As String = gridOplata.CurrentRow.Cells("TYPE").FormattedValue
            Dim sPriz138 As String = gridOplata.CurrentRow.Cells("PRIZ_138").FormattedValue

            If VK.CheckOplataForRaspredToSPR_CONFIRM(sKodop, sDirection, sType, sPriz138, sVidKontr) Then
                Me.mnuPD.Enabled = True
            End If

            If VK.CheckOplataForRaspredToOPLATA(sKodop, sDirection, sType, sPriz138, sVidKontr) Then
                Me.mnuOpl.Enabled = True
            End If
        End If
    End Sub

    Private Sub mnuPD_Click(sender As Object, e As System.EventArgs) Handles mnuPD.Click

        ' Both ids are taken from the current row's displayed text, so the RESIDENT_ID and OPL_ID
        ' columns must format as plain integers.
        Dim residentId As Integer = CInt(gridOplata.CurrentRow.Cells("RESIDENT_ID").FormattedValue)
        Dim oplId As Integer = CInt(gridOplata.CurrentRow.Cells("OPL_ID").FormattedValue)

        Dim frmRaspOplSPR_CONFIRM As New FrmRaspOplataSPR_CONFIRM(residentId, oplId)
        frmRaspOplSPR_CONFIRM.ShowDialog()
        frmRaspOplSPR_CONFIRM.Dispose()

        ' Reloads after the modal dialog closes so any distribution made in it shows up in the
        ' grid.
        FillGrid()
    End Sub

    Private Sub mnuOpl_Click(sender As Object, e As System.EventArgs) Handles mnuOpl.Click

        Dim residentId As Integer = CInt(gridOplata.CurrentRow.Cells("RESIDENT_ID").FormattedValue)
        Dim oplId As Integer = CInt(gridOplata.CurrentRow.Cells("OPL_ID").FormattedValue)

        Dim frmRaspOpl As New FrmRaspOplataOplata(residentId, oplId)
        frmRaspOpl.ShowDialog()
        frmRaspOpl.Dispose()

        FillGrid()
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGroups.SelectedIndexChanged
        ' The value -1 is passed on when the "< все >" item at index 0 is chosen.
        Dim group_id As Integer = -1

        'Если в списке выбрана не пустая строка
        If cmbGroups.SelectedIndex > 0 Then
            ' Item 0 is the added "< все >" entry, so combo index 3 maps to table row 2.
            group_id = CType(DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID"), Integer)
        End If

        'Заполнение списка клиентов
        cmbResidents.Items.Clear()
        DS_Residents.Clear()
        Dim Ret As Integer = VK.Read_Residents(cmbResidents, DS_Residents, True, group_id)
        ' A nonzero return is treated as failure. The lists are emptied and the grid is reloaded
        ' with resident id -1.
        If Ret <> 0 Then
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
            pRESIDENT_ID = -1
            cmbDogovor.Items.Clear()
            cmbUK.Items.Clear()
            Call FillGrid()
            Exit Sub
        End If

        ' Cleared first so the check below can tell whether the loop found a match.
        cmbResidents.SelectedIndex = -1

        ' The client list has no "all" entry, so combo index equals table row. The loop keeps the
        ' constructor's client, or the previously chosen one, when it belongs to the new group.
        For Ind As Integer = 0 To DS_Residents.Tables(0).Rows.Count - 1 Step 1
            If CInt(DS_Residents.Tables(0).Rows(Ind).Item("RESIDENT_ID")) = pRESIDENT_ID Then
                cmbResidents.SelectedIndex = Ind
                Exit For
            End If
        Next

        If cmbResidents.SelectedIndex = -1 Then
            ' Falls back to the first client; the change event then loads that client's contracts.
            cmbResidents.SelectedIndex = 0
        End If
        btnFindResident.Enabled = True
        '--------------------------------------------------------------
    End Sub

    Private Sub cmbResidents_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbResidents.SelectedIndexChanged
        If cmbResidents.SelectedIndex < 0 Then
            Exit Sub
        End If

        ' The client list has no "all" entry, so the index is used directly, unlike the other
        ' lists.
        pRESIDENT_ID = CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex).Item("RESIDENT_ID"))

        'Заполнение списка контрактов
        cmbDogovor.Items.Clear()
        cmbDogovor.Items.Add("< все >")
        Dim Ret As Integer = VK.Read_DOGOVORS_BY_RESIDENT_ID2(cmbDogovor, DS_Dogovor, pRESIDENT_ID, "1")
        If Ret <> 0 Then
            cmbDogovor.Items.Clear()
        Else
            cmbDogovor.SelectedIndex = -1
            ' Forces the contract handler to run for index 0, which loads all of the client's
            ' codes and calls FillGrid.
            cmbDogovor.SelectedIndex = 0
        End If

        ' A count of 1 means only "< все >" is present, so the client has no contracts. The grid
        ' is then loaded with contract id -1.
        If cmbDogovor.Items.Count > 1 Then
            btnFindDogovor.Enabled = True
        Else
            btnFindDogovor.Enabled = False
            pDOG_ID = -1
            cmbDogovor.Items.Clear()
            cmbUK.Items.Clear()
            Call FillGrid()
            Exit Sub
        End If

        'Заполнение списка Уникальных Кодов
        cmbUK.Items.Clear()
        cmbUK.Items.Add("< все >")
        Ret = VK.Read_PS_By_Resident2(cmbUK, DS_PS, pRESIDENT_ID, 1)
        If Ret <> 0 Then
            cmbUK.Items.Clear()
        Else
            cmbUK.SelectedIndex = 0
        End If
        If cmbUK.Items.Count > 1 Then
            btnFindUK.Enabled = True
        Else
            btnFindUK.Enabled = False
        End If
    End Sub

    Private Sub cmbDogovor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDogovor.SelectedIndexChanged
        ' Nothing is loaded while no client is selected, but the button state and the grid refresh
        ' below still run.
        If cmbResidents.SelectedIndex >= 0 Then
            'Заполнение списка уникальных кодов (по выбранному контракту)
            If cmbDogovor.SelectedIndex > 0 Then
                'Заполнение уникальных кодов
                cmbUK.Items.Clear()
                cmbUK.Items.Add("< все >")
                cmbUK.SelectedIndex = 0
                ' Offset by one for the "< все >" item, as in the group list.
                pDOG_ID = CInt(DS_Dogovor.Tables(0).Rows(cmbDogovor.SelectedIndex - 1).Item("DOG_ID"))
                Dim Ret As Integer
                If CInt(DS_Dogovor.Tables(0).Rows(cmbDogovor.SelectedIndex - 1).Item("DOG_ID")) > 0 Then
                    Ret = VK.Read_PS_BY_DOG_ID(cmbUK, DS_PS, pRESIDENT_ID, pDOG_ID)
                Else
                    cmbUK.Items.Clear()
                    ' For a contract id of zero or less, the code list is left empty and the
                    ' method returns before the grid is refreshed.
                    Exit Sub
                End If

                If Ret = 0 Then
                    cmbUK.SelectedIndex = 0
                Else
                    cmbUK.Items.Clear()
                End If
            Else
                ' Choosing "< все >" clears the contract filter and lists every code of the
                ' client.
                pDOG_ID = 0
                cmbUK.Items.Clear()
                cmbUK.Items.Add("< все >")
                cmbUK.SelectedIndex = 0
                Dim Ret As Integer = VK.Read_PS_By_Resident2(cmbUK, DS_PS, pRESIDENT_ID, 1)
                If Ret = 0 Then
                    cmbUK.SelectedIndex = 0
                Else
                    cmbUK.Items.Clear()
                End If
            End If
        End If

        If cmbUK.Items.Count > 1 Then
            btnFindUK.Enabled = True
        Else
            btnFindUK.Enabled = False
        End If

        ' The grid is refreshed only when some contract item, including "< все >", is selected.
        If cmbDogovor.SelectedIndex >= 0 Then
            Call FillGrid()
        End If

    End Sub

    Private Sub cmbUK_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbUK.SelectedIndexChanged
        ' Acts only when a specific code is picked while contracts are on "all". It then selects
        ' the contract that owns that code.
        If cmbUK.SelectedIndex <= 0 Or cmbDogovor.SelectedIndex <> 0 Then
            Exit Sub
        End If

        ' Saved because selecting the contract reruns its handler, which rebuilds cmbUK and resets
        ' its text.
        Dim s1 As String = cmbUK.Text.Trim

        Dim DOG_ID As String = VK.Read_DOG_ID_by_PS_ID(pRESIDENT_ID, CInt(DS_PS.Tables(0).Rows(cmbUK.SelectedIndex - 1).Item("PS_ID")))

        For Ind As Integer = 0 To DS_Dogovor.Tables(0).Rows.Count - 1 Step 1
            If DS_Dogovor.Tables(0).Rows(Ind).Item("DOG_ID") = DOG_ID Then
                ' Plus one skips the "< все >" item; e.g. table row 0 is combo index 1.
                cmbDogovor.SelectedIndex = Ind + 1
                cmbUK.Text = s1
                Exit For
            End If
        Next
    End Sub

    Private Sub btnFindGroup_Click(sender As Object, e As EventArgs) Handles btnFindGroup.Click
        FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub

    Private Sub btnFindResident_Click(sender As Object, e As EventArgs) Handles btnFindResident.Click
        ' Only the client search passes the extra flags and the "RESIDENT" tag; the other lists
        ' are searched with defaults.
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindDogovor_Click(sender As Object, e As EventArgs) Handles btnFindDogovor.Click
        FindInCmb(cmbDogovor, False, False, "", Nothing)
    End Sub

    Private Sub btnFindUK_Click(sender As Object, e As EventArgs) Handles btnFindUK.Click
        FindInCmb(cmbUK, False, False, "", Nothing)
    End Sub

    Private Sub gridOplata_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridOplata.CurrentCellChanged
        ' Mirrors cntGridMnu_Opening so the buttons and the context menu allow the same actions
        ' for the current row.
        Me.btnRaspPD.Enabled = False
        Me.btnRaspOpl.Enabled = False

        ' CurrentRow is Nothing when the grid is emptied or reloaded, and both buttons then stay
        ' disabled.
        If gridOplata.CurrentRow Is Nothing Then Exit Sub

        Dim sVidKontr As String = gridOplata.CurrentRow.Cells("VID_KONTR").FormattedValue
        Dim sKodop As String = gridOplata.CurrentRow.Cells("KODOP").FormattedValue
        Dim sDirection As String = gridOplata.CurrentRow.Cells("DIRECTION").FormattedValue
        Dim sType As String = gridOplata.CurrentRow.Cells("TYPE").FormattedValue
        Dim sPriz138 As String = gridOplata.CurrentRow.Cells("PRIZ_138").FormattedValue

        If VK.CheckOplataForRaspredToSPR_CONFIRM(sKodop, sDirection, sType, sPriz138, sVidKontr) Then
            Me.btnRaspPD.Enabled = True
        End If

        If VK.CheckOplataForRaspredToOPLATA(sKodop, sDirection, sType, sPriz138, sVidKontr) Then
            Me.btnRaspOpl.Enabled = True
        End If
    End Sub

    Private Sub btnRaspPD_Click(sender As Object, e As EventArgs) Handles btnRaspPD.Click
        Dim residentId As Integer = CInt(gridOplata.CurrentRow.Cells("RESIDENT_ID").FormattedValue)
        Dim oplId As Integer = CInt(gridOplata.CurrentRow.Cells("OPL_ID").FormattedValue)

        Dim frmRaspOplSPR_CONFIRM As New FrmRaspOplataSPR_CONFIRM(residentId, oplId)
        frmRaspOplSPR_CONFIRM.ShowDialog()
        frmRaspOplSPR_CONFIRM.Dispose()

        FillGrid()
    End Sub

    Private Sub btnRaspOpl_Click(sender As Object, e As EventArgs) Handles btnRaspOpl.Click
        Dim residentId As Integer = CInt(gridOplata.CurrentRow.Cells("RESIDENT_ID").FormattedValue)
        Dim oplId As Integer = CInt(gridOplata.CurrentRow.Cells("OPL_ID").FormattedValue)

        Dim frmRaspOpl As New FrmRaspOplataOplata(residentId, oplId)
        frmRaspOpl.ShowDialog()
        frmRaspOpl.Dispose()

        FillGrid()
    End Sub

    ''' <summary>
    ''' Walks nested containers recursively. Buttons are skipped so Enter still presses them. It
    ''' must run only once, because each call attaches another handler.
    ''' </summary>
    Private Sub AddHandlerKeyDown(ByVal parent As Control)
        For Each ctrl As Control In parent.Controls
            If ctrl.TabStop And Not TypeOf ctrl Is Button Then
                AddHandler ctrl.KeyDown, AddressOf Control_KeyDown
            End If
            If ctrl.Controls.Count > 0 Then
                Call AddHandlerKeyDown(ctrl)
            End If
        Next
    End Sub

    Public Sub Control_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Moves forward through tab stops, including nested controls, and wraps from the last to
        ' the first. Handled stops the key from reaching the control.
        If TypeOf sender Is Button = False AndAlso e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

End Class

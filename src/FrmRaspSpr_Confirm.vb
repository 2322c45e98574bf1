' Shows a bank's confirmation documents that can be allocated, filtered by cascading combo boxes
' for group, resident, contract and UK, and lets the user open an allocation dialog for the
' selected row. The group combo's SelectedIndexChanged fills the residents combo, the resident
' handler fills contracts and UK, and the contract handler fills UK and reloads the grid. All of
' them share the current resident and contract IDs through pRESIDENT_ID and pDOG_ID. FillGrid
' reads these IDs into the stored-procedure call. After the allocation dialog closes, the grid is
' reloaded.
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Objects
Imports BCCAS.Security
Imports System.Data.SqlClient
Imports BCCAS.Current

Public Class FrmRaspSpr_Confirm
    ''' <summary>
    ''' Starts as the resident passed to the constructor, so the group handler can preselect that
    ''' resident. It is set to -1 when a group has no residents.
    ''' </summary>
    Private pRESIDENT_ID As Integer
    ''' <summary>
    ''' 0 means all contracts and is sent to the procedure as NULL. -1 is set when a resident has no
    ''' contracts. Otherwise it holds a real DOG_ID.
    ''' </summary>
    Private pDOG_ID As Integer
    ''' <summary>
    ''' Each DataSet holds the rows behind one combo. Combos with a leading "&lt; все &gt;" item map
    ''' combo index i to row i-1, while cmbResidents maps index i to row i.
    ''' </summary>
    Private DS_Groups As New DataSet
    Private DS_Residents As New DataSet
    Private DS_Dogovor As New DataSet
    Private DS_PS As New DataSet

    Public Sub New(ByVal resident_id As Integer)
        InitializeComponent()
        pRESIDENT_ID = resident_id

        ' The "< все >" item goes in first, so the group rows loaded after it start at index 1.
        cmbGroups.Items.Clear()
        DS_Groups.Clear()
        cmbGroups.Items.Add("< все >")
        Read_Groups(cmbGroups, DS_Groups)
        ' Going from -1 to 0 makes SelectedIndexChanged fire even if the index was already 0. That
        ' starts the group → resident → contract → grid cascade.
        cmbGroups.SelectedIndex = -1
        cmbGroups.SelectedIndex = 0

        ' Called after InitializeComponent, so every child control already exists when the
        ' Enter-key handlers are attached.
        AddHandlerKeyDown(Me)
        SetLabelsBold(Me)
    End Sub
    Private Sub FillGrid()
        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_FOR_RASPRED", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
            ' IIf evaluates both branches and returns Object, so the value is either DBNull or the
            ' boxed ID.
            .AddWithValue("@DOG_ID", IIf(pDOG_ID = 0, DBNull.Value, pDOG_ID))
        End With

        Dim rez = BCCAS.Security.Sql.ExecuteQuery(cmd)
        ' A true Status is treated here as a read failure: an error message is shown and the grid
        ' keeps its old rows.
        If rez.Status Then
            Message.Error("Произошла ошибка при считывании информации ПД из базы данных.", rez.Error, Me.Text)
            Exit Sub
        End If
        gridPD.UpdateDataSource(rez.DT)
    End Sub

    Private Sub cntGridMnu_Opening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles cntGridMnu.Opening
        mnuOplata.Enabled = False
        ' RowCount > 0 is checked first so that CurrentRow is read only when the grid has rows.
        ' The conditions match gridPD_CurrentCellChanged, so the menu item and btnRasp agree.
        If gridPD.RowCount > 0 AndAlso IsVidDogovorKontract(gridPD.CurrentRow.Cells("VID_KONTR").FormattedValue) AndAlso _
           CheckSPR_CONFIRMForRaspredToOplata(gridPD.CurrentRow.Cells("KODD").FormattedValue, _
                                              gridPD.CurrentRow.Cells("DIRECTION").FormattedValue, _
                                              gridPD.CurrentRow.Cells("TYPE").FormattedValue, _
                                              gridPD.CurrentRow.Cells("PR_NOT_CALC").FormattedValue, _
                                              gridPD.CurrentRow.Cells("VID_KONTR").FormattedValue, _
                                              gridPD.CurrentRow.Cells("PR_PERERAB").FormattedValue) Then
            mnuOplata.Enabled = True
        End If
    End Sub

    Private Sub mnuOplata_Click(sender As System.Object, e As System.EventArgs) Handles mnuOplata.Click
        Dim rez As New FrmRaspSPR_CONFIRMOplata(gridPD.CurrentRow.Cells("RESIDENT_ID").FormattedValue, _
                                                gridPD.CurrentRow.Cells("PD_ID").FormattedValue)

        ' The grid is reloaded after the modal dialog closes, so it reflects whatever the dialog
        ' changed.
        rez.ShowDialog()
        rez.Dispose()
        FillGrid()
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
      Dim id As Integer = -1
      If cmbGroups.SelectedIndex > 0 Then
         ' Index 0 is "< все >", so id stays -1 for all groups. For example, index 3 reads row 2.
         id = CType(DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID"), Integer)
      End If

      cmbResidents.Items.Clear()
      DS_Residents.Clear()

      ' A True result is handled as "nothing loaded": the dependent combos are emptied and the
      ' grid is queried with resident -1.
      If Read_Residents(cmbResidents, DS_Residents, True, id) Then
         cmbResidents.Items.Clear()
         btnFindResident.Enabled = False
         pRESIDENT_ID = -1

         cmbDogovor.Items.Clear()
         cmbUK.Items.Clear()
         FillGrid()
         Exit Sub
      End If

      cmbResidents.SelectedIndex = -1

      For i As Integer = 0 To DS_Residents.Tables(0).Rows.Count - 1
         If CType(DS_Residents.Tables(0).Rows(i).Item("RESIDENT_ID"), Integer) = pRESIDENT_ID Then
            cmbResidents.SelectedIndex = i
            Exit For
         End If
      Next
      If cmbResidents.SelectedIndex = -1 Then
         cmbResidents.SelectedIndex = 0
      End If

      btnFindResident.Enabled = True
    End Sub

   Private Sub cmbResidents_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        If cmbResidents.SelectedIndex >= 0 Then 'если уже были выбраны значения в cmbResidents 
            ' No "< все >" item exists in this combo, so the index maps directly to the row.
            pRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex).Item("RESIDENT_ID")


         cmbDogovor.Items.Clear()
         cmbDogovor.Items.Add("< все >")
         If Read_DOGOVORS_BY_RESIDENT_ID2(cmbDogovor, DS_Dogovor, pRESIDENT_ID, "1") Then
            cmbDogovor.Items.Clear()
         Else
            cmbDogovor.SelectedIndex = -1
            ' Setting the index fires cmbDogovor_SelectedIndexChanged with index 0, which sets
            ' pDOG_ID to 0 and reloads the grid.
            cmbDogovor.SelectedIndex = 0
         End If

         ' Only "< все >" or nothing means the resident has no contracts. The filters are cleared
         ' and the grid is refreshed with pDOG_ID -1.
         If cmbDogovor.Items.Count > 1 Then
            btnFindDogovor.Enabled = True

         Else
            btnFindDogovor.Enabled = False

            pDOG_ID = -1

            cmbDogovor.Items.Clear()

            cmbUK.Items.Clear()

            FillGrid()
            Exit Sub

         End If

         'выбиранием договоров выбираем и УК по резиденту
         cmbUK.Items.Clear()
         ' Rebuilt after the contract handler already filled cmbUK, so the final UK list covers
         ' all the resident's contracts.
         cmbUK.Items.Add("< все >")
         'UK
         If Read_PS_By_Resident2(cmbUK, DS_PS, pRESIDENT_ID, 1) Then
            cmbUK.Items.Clear()
         Else
            cmbUK.SelectedIndex = 0
         End If

         If cmbUK.Items.Count > 1 Then
            btnFindUK.Enabled = True
         Else
            btnFindUK.Enabled = False
         End If


         End If

    End Sub

    Private Sub cmbDogovor_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbDogovor.SelectedIndexChanged

        ' The handler also fires while the combo is cleared or rebuilt. It works only once a
        ' resident is selected.
        If cmbResidents.SelectedIndex >= 0 Then
            If cmbDogovor.SelectedIndex > 0 Then
                'выбиранием договоров выбираем и УК по резиденту
                cmbUK.Items.Clear()
                cmbUK.Items.Add("< все >")
                cmbUK.SelectedIndex = 0
                'UK
                pDOG_ID = DS_Dogovor.Tables(0).Rows(cmbDogovor.SelectedIndex - 1).Item("DOG_ID")
                If CType(DS_Dogovor.Tables(0).Rows(cmbDogovor.SelectedIndex - 1).Item("DOG_ID"), Integer) > 0 Then

                    If Read_PS_BY_DOG_ID(cmbUK, DS_PS, pRESIDENT_ID, pDOG_ID) Then
                        cmbUK.Items.Clear()
                    Else
                        cmbUK.SelectedIndex = 0
                    End If
                Else '-1 create new dogovor label


                    cmbUK.Items.Clear()
                    Exit Sub
                End If
            Else
                ' "< все >" selected: the grid is queried with a NULL contract, and UK lists every
                ' UK of the resident.
                pDOG_ID = 0

                cmbUK.Items.Clear()
                cmbUK.Items.Add("< все >")
                cmbUK.SelectedIndex = 0
                'выбиранием договоров выбираем и УК по резиденту
                'UK
                If Read_PS_By_Resident2(cmbUK, DS_PS, pRESIDENT_ID, 1) Then
                    cmbUK.Items.Clear()
                Else
                    cmbUK.SelectedIndex = 0
                End If

            End If
        End If

        If cmbUK.Items.Count > 1 Then
            btnFindUK.Enabled = True
        Else
            btnFindUK.Enabled = False
        End If

        ' Clearing the list leaves SelectedIndex at -1, so the grid is not refreshed then.
        If cmbDogovor.SelectedIndex >= 0 Then 'если очищаем cmbDogovor то не надо заполнять гриды
            FillGrid()
            End If


    End Sub

    Private Sub cmbUK_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbUK.SelectedIndexChanged
        ' Works only when a specific UK is chosen under "< все >" contracts. It jumps the contract
        ' combo to the contract that owns that UK.
        If cmbUK.SelectedIndex > 0 And cmbDogovor.SelectedIndex = 0 Then
            'ищем номер договора по УК и ставим его в cmbDogovor.SelectedIndex
            Dim saveStr As String
            Dim oneDogId As String
            saveStr = cmbUK.Text.Trim
            ' UK index i maps to DS_PS row i-1, matching the "< все >" offset.
            oneDogId = Read_DOG_ID_by_PS_ID(pRESIDENT_ID, DS_PS.Tables(0).Rows(cmbUK.SelectedIndex - 1).Item("PS_ID"))

            For i As Integer = 0 To DS_Dogovor.Tables(0).Rows.Count - 1
                If DS_Dogovor.Tables(0).Rows(i).Item("DOG_ID") = oneDogId Then
                    ' The +1 accounts for the "< все >" item. The change fires the contract
                    ' handler, which rebuilds cmbUK, so the saved text is then written back.
                    cmbDogovor.SelectedIndex = i + 1
                    cmbUK.Text = saveStr

                    Exit Sub
                End If
            Next
        End If
    End Sub

    Private Sub btnFindGroup_Click(sender As System.Object, e As System.EventArgs) Handles btnFindGroup.Click
        FindInCmb(cmbGroups, False)
    End Sub
    Private Sub btnFindResident_Click(sender As System.Object, e As System.EventArgs) Handles btnFindResident.Click
        ' Only the residents search passes the extra arguments.
        FindInCmb(cmbResidents, True, True, "RESIDENT")
    End Sub
    Private Sub btnFindDogovor_Click(sender As System.Object, e As System.EventArgs) Handles btnFindDogovor.Click
        FindInCmb(cmbDogovor, False)
    End Sub
    Private Sub btnFindUK_Click(sender As System.Object, e As System.EventArgs) Handles btnFindUK.Click
        FindInCmb(cmbUK, False)
    End Sub
    ''' <summary>
    ''' Fires on every cell move. btnRasp is enabled only for a current row of a contract type that
    ''' passes CheckSPR_CONFIRMForRaspredToOplata.
    ''' </summary>
    Private Sub gridPD_CurrentCellChanged(sender As System.Object, e As System.EventArgs) Handles gridPD.CurrentCellChanged
        If Not gridPD.CurrentRow Is Nothing AndAlso _
           IsVidDogovorKontract(gridPD.CurrentRow.Cells("VID_KONTR").FormattedValue) AndAlso _
           CheckSPR_CONFIRMForRaspredToOplata(gridPD.CurrentRow.Cells("KODD").FormattedValue, _
                                              gridPD.CurrentRow.Cells("DIRECTION").FormattedValue, _
                                              gridPD.CurrentRow.Cells("TYPE").FormattedValue, _
                                              gridPD.CurrentRow.Cells("PR_NOT_CALC").FormattedValue, _
                                              gridPD.CurrentRow.Cells("VID_KONTR").FormattedValue, _
                                              gridPD.CurrentRow.Cells("PR_PERERAB").FormattedValue) Then
            btnRasp.Enabled = True
        Else
            btnRasp.Enabled = False
        End If
    End Sub

    Private Sub btnRasp_Click(sender As System.Object, e As System.EventArgs) Handles btnRasp.Click
        ' Same flow as mnuOplata_Click: the dialog uses the current row's resident and PD IDs, and
        ' the grid reloads afterwards.
        Dim rez As New FrmRaspSPR_CONFIRMOplata(gridPD.CurrentRow.Cells("RESIDENT_ID").FormattedValue, _
                                                gridPD.CurrentRow.Cells("PD_ID").FormattedValue)

        rez.ShowDialog()
        rez.Dispose()
        FillGrid()
    End Sub


    Private Sub AddHandlerKeyDown(ByVal parent As Control)
        ' Recurses into containers so that nested inputs get the handler too. Buttons are skipped
        ' so that Enter still clicks them.
        For Each ctrl As Control In parent.Controls
            If ctrl.TabStop And Not TypeOf ctrl Is Button Then AddHandler ctrl.KeyDown, AddressOf Control_KeyDown
            If ctrl.Controls.Count > 0 Then AddHandlerKeyDown(ctrl)
        Next
    End Sub
    Sub Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If TypeOf sender Is Button Then Exit Sub
        ' Enter is marked handled and moves focus to the next tab-stop control. It searches nested
        ' controls and wraps around from the last control to the first.
        If e.KeyCode = System.Windows.Forms.Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), _
                                 True, True, True, True)
        End If
    End Sub
End Class

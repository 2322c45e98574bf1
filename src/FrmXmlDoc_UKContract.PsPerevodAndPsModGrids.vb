' Handles the contract form's two editable grids and its section selector. Each grid's Add and
' Edit buttons and its double click open a modal editor with the action and the grid itself, then
' return focus to the grid. Remove and the Up/Down buttons act on the grid's current row.
' CurrentCellChanged turns these buttons on and off, so the row handlers can only be clicked while
' a row is current. Choosing an item in cbR12345 swaps the visible tab pages and remembers the
' selected tab for each item, and typing a code into cbD107 fills txtD106 with a looked-up name.
Imports BCCAS.Data
Imports System.Linq

Partial Public Class FrmXmlDoc_UKContract
    Inherits System.Windows.Forms.Form

#Region "Страны отправления/назначения (плательщики по прямым перевод)D115 Ps_Perevod_Strana_R5"

    Private Sub bAdd_PsPerevod_Click(sender As Object, e As EventArgs) Handles bAdd_PsPerevod.Click
        ' The editor receives the grid rather than a row, so adding the row is left to that form.
        Using f As New FrmXmlDoc_PsPerevod(Action.Add, gvPS_PEREVOD)

            f.ShowDialog()

        End Using

        gvPS_PEREVOD.Focus()

    End Sub

    Private Sub bEdit_PsPerevod_Click(sender As Object, e As EventArgs) Handles bEdit_PsPerevod.Click
        Using f As New FrmXmlDoc_PsPerevod(Action.Edit, gvPS_PEREVOD)

            f.ShowDialog()

        End Using

        gvPS_PEREVOD.Focus()

    End Sub

    Private Sub bRemove_PsPerevod_Click(sender As Object, e As EventArgs) Handles bRemove_PsPerevod.Click

        gvPS_PEREVOD.RemoveCurrentRow()

        gvPS_PEREVOD.Focus()

    End Sub

    Private Sub bUp_PsPerevod_Click(sender As Object, e As EventArgs) Handles bUp_PsPerevod.Click

        ' CurrentRow is not checked here, because CurrentCellChanged disables Up and Down whenever
        ' no row is current.
        gvPS_PEREVOD.RowUp(gvPS_PEREVOD.CurrentRow.Index)

        gvPS_PEREVOD.Focus()

    End Sub

    Private Sub bDown_PsPerevod_Click(sender As Object, e As EventArgs) Handles bDown_PsPerevod.Click

        gvPS_PEREVOD.RowDown(gvPS_PEREVOD.CurrentRow.Index)

        gvPS_PEREVOD.Focus()

    End Sub

    Private Sub gvPS_PEREVOD_CurrentCellChanged(sender As Object, e As EventArgs) Handles gvPS_PEREVOD.CurrentCellChanged

        ' With no current row, every row action is disabled, so no click handler reads a
        ' CurrentRow that is Nothing.
        If gvPS_PEREVOD.CurrentRow Is Nothing Then

            bEdit_PsPerevod.Enabled = False
            bRemove_PsPerevod.Enabled = False

            bUp_PsPerevod.Enabled = False
            bDown_PsPerevod.Enabled = False

            Return
        End If

        bEdit_PsPerevod.Enabled = True
        bRemove_PsPerevod.Enabled = True

        Dim i As Integer = gvPS_PEREVOD.CurrentRow.Index

        ' Case 0 is tested before the last-row case, so a one-row grid (index 0, RowCount 1) lands
        ' there and gets both Up and Down disabled. With three rows, index 2 matches RowCount - 1
        ' and enables only Up, and index 1 enables both.
        Select Case (i)
            Case 0
                bUp_PsPerevod.Enabled = False
                bDown_PsPerevod.Enabled = gvPS_PEREVOD.RowCount > 1
            Case gvPS_PEREVOD.RowCount - 1
                bDown_PsPerevod.Enabled = False
                bUp_PsPerevod.Enabled = gvPS_PEREVOD.RowCount > 1
            Case Else
                bUp_PsPerevod.Enabled = True
                bDown_PsPerevod.Enabled = True
        End Select

    End Sub

    Private Sub gvPS_PEREVOD_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvPS_PEREVOD.CellDoubleClick
        If Not gvPS_PEREVOD Is Nothing Then

            Using f As New FrmXmlDoc_PsPerevod(Action.Edit, gvPS_PEREVOD)
                f.ShowDialog()
            End Using

            gvPS_PEREVOD.Focus()
        End If
    End Sub

#End Region

#Region "Доверители (лица, в интересах которых переведены денежные средства)PS_MOD"

    Private Sub bAdd_PsMod_Click(sender As Object, e As EventArgs) Handles bAdd_PsMod.Click

        Using f As New FrmXmlDoc_PsMod(Action.Add, gvPS_MOD)

            f.ShowDialog()

        End Using

        gvPS_MOD.Focus()

    End Sub

    Private Sub bEdit_PsMod_Click(sender As Object, e As EventArgs) Handles bEdit_PsMod.Click

        Using f As New FrmXmlDoc_PsMod(Action.Edit, gvPS_MOD)

            f.ShowDialog()

        End Using

        gvPS_MOD.Focus()

    End Sub

    Private Sub bRemove_PsMod_Click(sender As Object, e As EventArgs) Handles bRemove_PsMod.Click

        gvPS_MOD.RemoveCurrentRow()

        gvPS_MOD.Focus()

    End Sub

    ''' <summary>
    ''' This grid has no Up/Down buttons, so only Edit and Remove follow the current row.
    ''' </summary>
    Private Sub gvPS_MOD_CurrentCellChanged(sender As Object, e As EventArgs) Handles gvPS_MOD.CurrentCellChanged

        If gvPS_MOD.CurrentRow Is Nothing Then

            bEdit_PsMod.Enabled = False
            bRemove_PsMod.Enabled = False

            Return

        End If

        bEdit_PsMod.Enabled = True
        bRemove_PsMod.Enabled = True

    End Sub

    Private Sub gvPS_MOD_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvPS_MOD.CellDoubleClick
        If Not gvPS_MOD Is Nothing Then

            Using f As New FrmXmlDoc_PsMod(Action.Edit, gvPS_MOD)
                f.ShowDialog()
            End Using

            gvPS_MOD.Focus()
        End If
    End Sub

#End Region

    Private Sub cbR12345_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbR12345.SelectedIndexChanged

        ' Tag holds the index that was selected before this change. It is Nothing only on the
        ' first call, when no tab has been saved yet.
        Dim cb As ComboBox = CType(sender, ComboBox)

        If cb.Tag IsNot Nothing Then

            ' Reselecting the same index keeps the current pages.
            If cb.Tag = cb.SelectedIndex Then Return

            ' Before the pages are replaced, the tab open under the previous index is stored in
            ' currentTabs, keyed by that index.
            If currentTabs.ContainsKey(CInt(cb.Tag)) Then
                currentTabs(CInt(cb.Tag)) = tabs.SelectedTab
            Else
                currentTabs.Add(CInt(cb.Tag), tabs.SelectedTab)
            End If

            cb.Tag = cb.SelectedIndex
        End If

        tabs.SuspendLayout()
        ' The page set is rebuilt from scratch for each index, and an index outside 0 to 5 leaves
        ' no pages.
        tabs.TabPages.Clear()

        Select Case cb.SelectedIndex
            Case 0
                tabs.TabPages.Add(tabPS_7)
            Case 1
                tabs.TabPages.AddRange(New TabPage() {tabResident, tabInPart, tabDogovor, tabPsPerevod, tabPsMod, tabPasport0, tabRazresh, tabP_Resident, tabPsThirdParty})
            Case 2
                tabs.TabPages.Add(tabOplata)
            Case 3
                tabs.TabPages.AddRange(New TabPage() {tabSprConfirm1, tabSprConfirm2})
            Case 4
                tabs.TabPages.AddRange(New TabPage() {tabR_IV_I, tabR_IV_II})
            Case 5
                tabs.TabPages.Add(tabR_V)

        End Select

        ' On the first call Tag only records the index. Later, a tab saved for the new index is
        ' reselected, so switching from 1 to 3 and back to 1 returns to the tab last open under 1.
        If cb.Tag Is Nothing Then
            cb.Tag = cb.SelectedIndex
        ElseIf currentTabs.ContainsKey(cb.SelectedIndex) Then

            tabs.SelectedTab = currentTabs(cb.SelectedIndex)
        End If

        tabs.ResumeLayout(False)

    End Sub

    Private Sub cbD107_TextChanged(sender As Object, e As EventArgs) Handles cbD107.TextChanged

        ' Focused skips Text changes made while the combo has no focus, such as those set from
        ' code.
        If cbD107.Focused Then

            Dim sName As String = ""
            ' A zero return is treated as found and shows the returned name, and any other return
            ' clears txtD106.
            If VK.VALW_GetName(cbD107.Text.Trim(), sName) = 0 Then
                txtD106.Text = sName
            Else
                txtD106.Text = ""
            End If

        End If

    End Sub

End Class

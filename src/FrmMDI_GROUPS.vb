' Shows the bank's client groups in an MDI child window and carries out add, edit and delete for
' them through the IMDI members the main form calls. The shared RefreshGroups loads the groups
' from a stored procedure into the main form's group combo box and, when this window is open, into
' its grid, then restores a selection in both. Changing the grid's current row pushes the group id
' back into the combo, which keeps the two in step. Single and mass delete both go through one
' private shared function that checks rights, refuses the standard group -1 and turns
' stored-procedure return codes into messages. Load copies the combo's DataTable, so the combo
' must already be filled before the window opens.
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Security
Imports ELSANOR.MDI
Imports System.ComponentModel

Partial Public Class FrmMDI_GROUPS : Implements IMDI

    Public ReadOnly Property MDIType As MDIForm Implements IMDI.MDIType
        Get
            Return MDIForm.Groups
        End Get
    End Property
    Public ReadOnly Property Table As GridView Implements IMDI.Table
        Get
            Return Me.GridGroups
        End Get
    End Property
    Public ReadOnly Property FilterMenu As ContextMenuStrip Implements IMDI.FilterMenu
        Get
            ' This window has no filter menu.
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Reloads the group list. The type flags decide how the selection is restored afterwards, and
    ''' groupID, when given, is the preferred key.
    ''' </summary>
    Public Shared Sub RefreshGroups(type As RowSelect, Optional groupID As Integer? = Nothing)
        With FFrmMain.cmbGroups
            ' The old selection is read before DataSource is replaced. An empty selection becomes
            ' id -1.
            Dim groupId_old As Integer = CInt(If(.SelectedValue, -1)), groupIndex_old As Integer = .SelectedIndex
            If FFrmMain.IsMdiFormOpen(MDIForm.Groups) Then
                ' When the groups window is open, its grid's row index replaces the combo's index
                ' as the position to fall back to.
                groupIndex_old = CType(FFrmMain.GetMDIForm(MDIForm.Groups), FrmMDI_GROUPS).GridGroups.CurrentRowIndex
            End If

            Dim queryGetGroups As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.RESIDENTS_GROUP_SELECT_181", CommandType.StoredProcedure)
            queryGetGroups.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
            queryGetGroups.Parameters.AddWithValue("@UID", Current.User.UID)
            Dim resultGetGroups As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(queryGetGroups)
            ' On failure the table gets the two columns anyway. Later code reads GROUP_ID and
            ' GROUP_NAME, and it then sees an empty list instead of missing columns.
            If resultGetGroups.Status <> Security.ExecuteCommandStatus.Success Then
                Message.Error("Произошла ошибка при получении списка групп Клиентов Банка.", resultGetGroups.Error, "Группы Клиентов Банка")
                resultGetGroups.DT.Columns.Add("GROUP_ID", GetType(Integer))
                resultGetGroups.DT.Columns.Add("GROUP_NAME", GetType(String))
            End If
            .DataSource = resultGetGroups.DT
            ' Clears the automatic selection so that the steps below alone decide which row ends
            ' up selected.
            .SelectedIndex = -1

            Dim rowsCount As Integer = resultGetGroups.DT.Rows.Count
            If FFrmMain.IsMdiFormOpen(MDIForm.Groups) Then
                With CType(FFrmMain.GetMDIForm(MDIForm.Groups), IMDI).Table
                    ' The grid gets its own copy of the table, apart from the combo's, and it
                    ' looks for groupID only when one was passed.
                    .UpdateDataSource(resultGetGroups.DT.Copy(), type, If(groupID.HasValue, New PrimaryKey From {{"GROUP_ID", groupID}}, Nothing), UpdateSettings.DefaultSettings)

                    ' Once the grid has chosen its row, that row's id becomes the target and the
                    ' mode becomes Key, so the combo follows the grid.
                    If rowsCount > 0 Then
                        groupID = CInt(.CurrentRow.Cells("GROUP_ID").Value)
                        type = RowSelect.Key
                    End If
                End With
            End If

            If rowsCount = 0 Then Return

            ' With no group id given, the previous value is used. An empty previous selection
            ' gives -1, the id of the standard group, so that group is picked if it is listed.
            ' Return (in Список, «Обновить») keeps the group current before the reload.
            If type.HasFlag(RowSelect.First) Or type.HasFlag(RowSelect.Key) Or type.HasFlag(RowSelect.Return) Then
                .SelectedValue = If(groupID, groupId_old)
            End If
            ' The id may not be in the new list, or the mode may not look up by value. In both
            ' cases the index is left at -1 and one of these fallbacks chooses the row. Example:
            ' old index 5 with 4 rows now gives Math.Min(5, 3) = 3. An old index of -1 stays -1,
            ' so nothing is selected.
            If .SelectedIndex = -1 Then
                If type.HasFlag(RowSelect.SameIndex) Then
                    .SelectedIndex = Math.Min(groupIndex_old, rowsCount - 1)
                Else
                    .SelectedIndex = 0
                End If
            End If

            FFrmMain.FFrmDebug.AddText("MDI: ГРУППЫ (BANK_ID=" & queryGetGroups.Parameters("@BANK_ID").Value & ")")
        End With
    End Sub

    Private Sub FrmMDI_GROUPS_Load(sender As Object, e As EventArgs) Handles Me.Load
        With GridGroups
            ' Selects the row of CurrentID.GROUP_ID in a copy of the combo's table.
            .UpdateDataSource(CType(FFrmMain.cmbGroups.DataSource, DataTable).Copy(), RowSelect.Key, New PrimaryKey From {{"GROUP_ID", CurrentID.GROUP_ID}}, UpdateSettings.DefaultSettings)
        End With
    End Sub

    Public Sub Add() Implements IMDI.Add
        ' A new group is opened with id 0 in Insert mode.
        Using FrmEditResidentGroup As New FrmEDIT_GROUP(Action.Insert, 0)
            If FrmEditResidentGroup.CanShow Then
                FrmEditResidentGroup.ShowDialog()
            End If
        End Using
    End Sub
    Public Sub Edit() Implements IMDI.Edit
        ' CurrentRow is read below, so an empty grid returns first.
        If GridGroups.RowCount = 0 Then Return

        Using FrmEditResidentGroup As New FrmEDIT_GROUP(Action.Edit, CInt(Table.CurrentRow.Cells("GROUP_ID").Value))
            If FrmEditResidentGroup.CanShow Then
                FrmEditResidentGroup.ShowDialog()
            End If
        End Using
    End Sub
    Public Sub Delete() Implements IMDI.Delete
        ' Rights are checked here before the confirmation question, and the shared Delete checks
        ' them again.
        If GridGroups.RowCount = 0 Or Not IsAccess(MDIForm.Groups, User.Access.Delete) Then Return
        If Message.Question("Вы действительно хотите удалить группу Клиентов Банка?", "Удаление группы Клиентов Банка", True) <> DialogResult.Yes Then Return

        Dim errorMsg As String = Nothing, canIgnore As Boolean = Nothing
        ' canIgnore is not used here. Every failure, including "not found", is shown to the user.
        Dim result As OperationStatus = Delete(CInt(Table.CurrentRow.Cells("GROUP_ID").Value), CStr(Table.CurrentRow.Cells("GROUP_NAME").Value), canIgnore, errorMsg)
        If result = OperationStatus.Success Then
            DeleteDocument(MDIForm.Groups)
        Else
            Message.ByType(result, errorMsg, Me.Text)
        End If
    End Sub
    ''' <summary>
    ''' Deletes every row chosen in the given grid and shows a progress bar while it runs.
    ''' </summary>
    Public Sub Delete(checkedTable As GridView)
        If Message.Question("Вы действительно хотите удалить выбранные группы Клиентов Банка?", "Массовое удаление групп Клиентов Банка", True) <> DialogResult.Yes Then Return

        Dim allRow As List(Of DataGridViewRow) = checkedTable.ChosenRows

        Dim i As Integer = Nothing, canIgnore As Boolean = Nothing
        Cursor = Cursors.WaitCursor
        Progress.Value = Nothing
        Progress.Maximum = allRow.Count - 1
        Progress.Visible = True
        ' i moves forward only after a success, an ignorable failure or an Ignore answer. Retry
        ' runs the same row again and Abort leaves the loop.
        While i < allRow.Count
            Dim errorMsg As String = Nothing
            Dim result As OperationStatus = Delete(DirectCast(allRow(i).Cells("GROUP_ID").Value, Integer), DirectCast(allRow(i).Cells("GROUP_NAME").Value, String), canIgnore, errorMsg)
            If result <> OperationStatus.Success AndAlso Not canIgnore Then
                ' Moves the grid to the failed row so the user can see which group the dialog is
                ' about.
                checkedTable.SetCurrentRow(allRow(i).Index)

                Select Case Message.AbortRetryIgnore(errorMsg, Me.Text, result)
                    Case DialogResult.Retry
                        Continue While
                    Case DialogResult.Abort
                        Exit While
                End Select
            End If

            i += 1
            Progress.PerformStep()
        End While
        Cursor = Cursors.Default
        Progress.Visible = False

        ' Runs however the loop ended, Abort included, so the rows deleted before the abort are
        ' handled too.
        DeleteDocument(MDIForm.Groups)
    End Sub
    ''' <summary>
    ''' Returns Success only when the procedure returns code 0. A missing right and every database
    ''' failure give Error, and the standard group gives Fail.
    ''' </summary>
    Private Shared Function Delete(groupID As Integer, groupName As String, ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        Dim result As OperationStatus
        Dim errorStatus As OperationStatus = OperationStatus.Error
        ' The outputs are reset on each call because mass delete passes the same canIgnore for
        ' every row. Without the reset, a True left over from one row would carry into the next.
        canIgnore = False
        errorMsg = Nothing

        If Not IsAccess(MDIForm.Groups, User.Access.Delete) Then
            errorMsg = "У пользователя отсутствуют права на удаление групп Клиентов Банка."
            result = OperationStatus.Error
        ElseIf groupID = -1 Then
            errorMsg = "Невозможно удалить стандартную группу «Все Клиенты Банка»."
            result = OperationStatus.Fail
        Else
            Dim queryGroupDelete As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.RESIDENTS_GROUP_DELETE", CommandType.StoredProcedure)
            queryGroupDelete.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
            queryGroupDelete.Parameters.AddWithValue("@GROUP_ID", groupID)
            queryGroupDelete.Parameters.AddWithValue("@UID", Current.User.UID)
            Dim resultGroupDelete As ExecuteInfo = Security.Sql.ExecuteCommand(queryGroupDelete)
            Select Case resultGroupDelete.Status
                Case ExecuteCommandStatus.Success
                    Select Case resultGroupDelete.ReturnValue
                        Case 0
                            result = OperationStatus.Success
                            ' Returns early, so the error wrapping below applies to failures only.
                            Return result
                        Case 10
                            errorMsg = "Внутренняя ошибка"
                        Case 15
                            errorMsg = "Группа не найдена"
                            ' The group is already gone, so the mass delete moves on without
                            ' asking.
                            canIgnore = True
                        Case 20
                            errorMsg = "Пользователю запрещена коррекция информации группы"
                        Case Else
                            errorMsg = "Необработанный код возврата: " & resultGroupDelete.ReturnValue
                    End Select
                Case ExecuteCommandStatus.NoConnect
                    errorMsg = Message.Text.NoConnect & " " & resultGroupDelete.Error.Message
                Case ExecuteCommandStatus.ExecuteError
                    errorMsg = Message.Text.ExecuteError & " " & resultGroupDelete.Error.Message
            End Select

            ' Wraps the group name and the reason into one sentence. A status that matches no case
            ' leaves errorMsg as Nothing, which gives an empty reason.
            errorMsg = String.Format("Невозможно удалить группу Клиентов Банка «{0}». {1}.", groupName, errorMsg)

            result = errorStatus
        End If

        Return result
    End Function

    ''' <summary>
    ''' These IMDI members do nothing for this window.
    ''' </summary>
    Public Sub Authorise() Implements IMDI.Authorise
    End Sub
    Public Sub Lock() Implements IMDI.Lock
    End Sub
    Public Sub View() Implements IMDI.View
    End Sub
    Public Sub Print() Implements IMDI.Print
    End Sub

    Private Sub GridGroups_CurrentRowChanged(sender As Object, e As GridView.ChangesArgs) Handles GridGroups.CurrentRowChanged
        ' Row changes are ignored while the grid is not active, so only changes in the active grid
        ' update the main combo.
        If Not GridGroups.IsActive Then Exit Sub

        With FFrmMain
            If CType(.GetMDIForm(MDIForm.Groups), FrmMDI_GROUPS).GridGroups.RowCount > 0 Then
                .cmbGroups.SelectedValue = CType(.GetMDIForm(MDIForm.Groups), FrmMDI_GROUPS).GridGroups.CurrentRow.Cells("GROUP_ID").Value
            End If
        End With
        SelectDocument(MDIForm.Groups)
    End Sub
    Private Sub GridGroups_CurrentRowDoubleClick(sender As Object, e As EventArgs) Handles GridGroups.CurrentRowDoubleClick
        Edit()
    End Sub
    ''' <summary>
    ''' One bold font is created when first needed, shared by the standard group's rows and released
    ''' in Disposed.
    ''' </summary>
    Private boldFont As Font

    Private Sub FrmMDI_GROUPS_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If boldFont IsNot Nothing Then
            boldFont.Dispose()
            boldFont = Nothing
        End If
    End Sub

    Private Sub GridGroups_RowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs) Handles GridGroups.RowPrePaint
        ' The standard group (-1) is drawn in bold. The font is assigned only when it differs, so
        ' the row style is not set again on every paint.
        If GridGroups.Rows(e.RowIndex).Cells("GROUP_ID").Value = -1 Then
            If boldFont Is Nothing Then boldFont = New Font(GridGroups.DefaultCellStyle.Font, FontStyle.Bold)
            If GridGroups.Rows(e.RowIndex).DefaultCellStyle.Font IsNot boldFont Then
                GridGroups.Rows(e.RowIndex).DefaultCellStyle.Font = boldFont
            End If
        End If
    End Sub
    Private Sub GridGroups_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GridGroups.ColumnHeaderMouseClick
        If e.Button <> MouseButtons.Left Then Exit Sub
    End Sub

    Private Sub DocumentsContextMenu_Opening(sender As Object, e As CancelEventArgs) Handles DocumentsContextMenu.Opening
        ' Copies the enabled state, text and images from the main toolbar so the context menu
        ' offers the same actions.
        menuAdd.Enabled = FFrmMain.btnAdd.Enabled
        menuEdit.Enabled = FFrmMain.btnEdit.Enabled
        menuEdit.Text = FFrmMain.btnEdit.Text
        menuDelete.Enabled = FFrmMain.btnDelete.Enabled

        menuAdd.Image = FFrmMain.btnAdd.Image
        menuEdit.Image = FFrmMain.btnEdit.Image
        menuDelete.Image = FFrmMain.btnDelete.Image

        ' The mass submenu shows how many rows are chosen. Its delete item depends on the delete
        ' right.
        If Table.ChosenRowCount > 0 Then
            menuMass.Text = "Операции с выбранными объектами (" & Table.ChosenRowCount & ")"
            menuMass.Enabled = True
            menuMassDelete.Enabled = IsAccess(MDIForm.Groups, User.Access.Delete)
        Else
            menuMass.Text = "Операции с выбранными объектами"
            menuMass.Enabled = False
        End If

        ' The menu position is in screen coordinates, so it is converted to grid coordinates
        ' before the hit test.
        Dim position As Point = Table.PointToClient(DocumentsContextMenu.Location)
        Dim hi As DataGridView.HitTestInfo = Table.HitTest(position.X, position.Y)
        ' The copy item appears only when the menu opens over a cell and the current cell is a
        ' text cell with visible text.
        If hi.ColumnIndex >= 0 AndAlso hi.RowIndex >= 0 AndAlso Table.RowCount > 0 AndAlso TypeOf Table.CurrentCell Is DataGridViewTextBoxCell AndAlso Not String.IsNullOrWhiteSpace(CStr(Table.CurrentCell.FormattedValue)) Then
            Dim value As String = Table.CurrentCell.FormattedValue.ToString()
            ' Long values are shortened in the caption only. An 80-character value shows its first
            ' 50 characters followed by " ... ", and Tag keeps the full text for copying.
            If value.Length <= 50 Then
                menuCopyValue.Text = String.Format("Копировать «{0}»", value)
            Else
                menuCopyValue.Text = String.Format("Копировать «{0} ... »", value.Substring(0, 50))
            End If
            menuCopyValue.Tag = value
            menuCopyValue.Visible = True
        Else
            menuCopyValue.Visible = False
        End If

        menuSearch.Enabled = Table.RowCount > 0
    End Sub
    Private Sub DocumentsContextMenu_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles DocumentsContextMenu.ItemClicked, menuMass.DropDownItemClicked
        ' The menu stays open when the clicked item has a submenu, such as the mass operations
        ' item, so that the submenu can open.
        If Not TypeOf e.ClickedItem Is ToolStripMenuItem OrElse Not CType(e.ClickedItem, ToolStripMenuItem).HasDropDownItems Then
            DocumentsContextMenu.Hide()
        End If

        Select Case e.ClickedItem.Name
            Case menuAdd.Name
                Add()
            Case menuEdit.Name
                Edit()
            Case menuDelete.Name
                Delete()
            Case menuMassDelete.Name
                ' Mass delete works on the rows chosen in this window's grid.
                Delete(Table)
            Case menuCopyValue.Name
                Clipboard.SetText(menuCopyValue.Tag.ToString())
            Case menuSearch.Name
                Table.OpenFindForm()
        End Select
    End Sub

End Class

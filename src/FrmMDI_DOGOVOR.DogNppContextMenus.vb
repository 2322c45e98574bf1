' Builds the right-click menus for the contract grid and the grid of NPP documents on this MDI
' child form, and routes the NPP menu clicks. Each Opening handler first copies enabled state,
' labels and images from the main window's toolbar buttons, then adjusts items to the current row.
' The bulk-operation submenus depend on how many rows are chosen and on the user's access checks.
' A "copy value" item keeps the text of the relevant cell in its Tag. The NPP click handler picks
' an action by item name and calls either the single-row or the bulk version of add, edit, delete,
' lock or authorise; double-clicking a row in either grid opens it for editing.
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Security

Partial Public Class FrmMDI_DOGOVOR
    Inherits System.Windows.Forms.Form
    Implements MDI.IMDI

#Region "Контекстное меню дговоров"

    ''' <summary>
    ''' Runs each time the contract menu opens, so the items reflect the current row and the toolbar
    ''' state at that moment.
    ''' </summary>
    Private Sub DOGContextMenu_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles DOGContextMenu.Opening

        ' Both values check RowCount first, so an empty grid gives False and an empty string
        ' without CurrentRow being read.
        Dim is_contract As Boolean = (Table.RowCount > 0 AndAlso DirectCast(Table.CurrentRow.Cells("IS_CONTRACT").Value, Integer) = 1)
        Dim descr_vid_kontr As String = If(Table.RowCount > 0, Table.CurrentRow.Cells("VID_KONTR").Value.ToString, String.Empty)

        '-- Настриваем пункты на основе главного меню
        '
        DOGMenuAdd.Enabled = FFrmMain.btnAdd.Enabled
        ' The label is copied as well as the enabled state, so the item shows whatever wording the
        ' main toolbar currently gives the edit action.
        DOGMenuEdit.Enabled = FFrmMain.btnEdit.Enabled
        DOGMenuEdit.Text = FFrmMain.btnEdit.Text
        DOGMenuDelete.Enabled = FFrmMain.btnDelete.Enabled
        DOGMenuAdd.Image = FFrmMain.btnAdd.Image
        DOGMenuEdit.Image = FFrmMain.btnEdit.Image
        DOGMenuDelete.Image = FFrmMain.btnDelete.Image
        DOGMenuLock.Enabled = FFrmMain.btnCloseOpen.Enabled
        DOGMenuLock.Text = FFrmMain.btnCloseOpen.Text
        ' Authorisation is hidden, not just disabled, when the toolbar button is disabled.
        DOGMenuAuthorisation.Visible = FFrmMain.btnAuthorization.Enabled
        DOGMenuAuthorisation.Text = FFrmMain.btnAuthorization.Text
        DOGMenuLock.Image = FFrmMain.btnCloseOpen.Image
        DOGMenuAuthorisation.Image = FFrmMain.btnAuthorization.Image

        ' ChosenRowCount counts rows marked for bulk work, separate from the current row. With 3
        ' chosen rows the submenu reads "... (3)", and each bulk item is enabled only by the
        ' matching delete, open/close or authorisation right.
        If Table.ChosenRowCount > 0 Then
            DOGMenuMass.Text = "Операции с выбранными объектами (" & Table.ChosenRowCount & ")"
            DOGMenuMass.Enabled = True

            DOGMenuMassDelete.Enabled = MDI.IsAccess(MDI.MDIForm.Dogovor, User.Access.Delete)
            DOGMenuMassLock.Enabled = Current.User.CanOpenClose
            DOGMenuMassUnlock.Enabled = Current.User.CanOpenClose
            DOGMenuMassAuthorisation.Enabled = MDI.IsAccess(MDI.MDIForm.Dogovor, User.Access.Authorisation)
            DOGMenuMassUnauthorisation.Enabled = MDI.IsAccess(MDI.MDIForm.Dogovor, User.Access.Authorisation)
        Else
            DOGMenuMass.Text = "Операции с выбранными объектами"
            DOGMenuMass.Enabled = False
        End If

        ' An empty grid falls back to the contract wording; otherwise IS_CONTRACT = 1 selects the
        ' contract titles and any other value selects the credit-agreement titles.
        DOGMenuReportSaldo.Text = If(is_contract Or Table.RowCount = 0, "Сальдо расчётов по Контракту", "Задолженность по основному долгу")
        DOGMenuReportSaldo.Enabled = Table.RowCount > 0
        DOGMenuReportMain.Text = If(is_contract Or Table.RowCount = 0, "Основная информация по Контракту", "Основная информация по Кредитному договору")
        DOGMenuReportMain.Enabled = Table.RowCount > 0
        DOGMenuReportMain.Image = FFrmMain.btnView.Image

        ' The menu's screen position is converted to grid coordinates and hit-tested, so the copy
        ' item appears only when the menu opens over a data cell, not a header. The value offered
        ' is still that of CurrentCell.
        Dim t As Point = Table.PointToClient(DOGContextMenu.Location)
        Dim hti As DataGridView.HitTestInfo = Table.HitTest(t.X, t.Y)
        If hti.ColumnIndex >= 0 AndAlso hti.RowIndex >= 0 AndAlso Table.RowCount > 0 AndAlso
           TypeOf Table.CurrentCell Is DataGridViewTextBoxCell AndAlso
           Not String.IsNullOrWhiteSpace(Table.CurrentCell.FormattedValue) Then

            Dim val As String = Table.CurrentCell.FormattedValue.ToString
            ' Only the label is shortened. A 120-character value shows its first 50 characters
            ' plus an ellipsis.
            If val.Length <= 50 Then
                DOGMenuCopyValue.Text = String.Format("Копировать «{0}»", val)
            Else
                DOGMenuCopyValue.Text = String.Format("Копировать «{0} ... »", val.Substring(0, 50))
            End If

            ' The full value is kept in Tag, so copying does not depend on the shortened label.
            DOGMenuCopyValue.Tag = val
            DOGMenuCopyValue.Visible = True

        Else
            DOGMenuCopyValue.Visible = False

        End If

        DOGMenuFilter.Enabled = True
        DOGMenuSearch.Enabled = Table.RowCount > 0
        DOGMenuHistory.Enabled = True
        ' History shows as checked while the split container's lower panel is visible.
        DOGMenuHistory.Checked = Not SplitContainerDogovor.Panel2Collapsed

        DOGMenuSearch.Image = FFrmMain.btnFind.Image
        DOGMenuFilter.Image = FFrmMain.btnFilter.Image
    End Sub

    ''' <summary>
    ''' A double-click runs the same Edit path as the menu item.
    ''' </summary>
    Private Sub GridDogovor_CurrentRowDoubleClick(sender As Object, e As EventArgs) Handles GridDogovor.CurrentRowDoubleClick
        Edit()
    End Sub

#End Region
#Region "Контекстное меню для НПП"

    ''' <summary>
    ''' The named flags are single bits that can be combined with Or. All and NoFilter are zero and
    ''' add nothing to a combination. Empty is -1, which has every bit set, so it must be tested
    ''' with = rather than by masking.
    ''' </summary>
    <Flags()> _
    Public Enum FilterDogovor
        All = 0
        NoFilter = All
        ' No menu item matched (not a filter value).
        Empty = -1

        NoUK = 8
        UK = 16
        CurrentUK = 32

        ContractType1 = 64
        ContractType2 = 128
        ContractType3 = 256
        ContractType4 = 512
        ContractType5 = 1024
        ContractType6 = 2048
        ContractType9 = 4096
        ContractType0 = 8192
        'Группы типов
        ContractType12349 = ContractType1 Or ContractType2 Or ContractType3 Or ContractType4 Or ContractType9
        ''' <summary>
        ''' The group values are sums of bits: ContractType12349 = 64+128+256+512+4096 = 5056,
        ''' ContractType56 = 1024+2048 = 3072, and ContractType12345690 = 5056+3072+8192 = 16320.
        ''' </summary>
        ContractType56 = ContractType5 Or ContractType6
        ContractType12345690 = ContractType12349 Or ContractType56 Or ContractType0

        NoAuthorise = 32768
    End Enum


    ''' <summary>
    ''' An empty NPP grid cancels the menu entirely, so every later read of CurrentRow can assume a
    ''' row exists.
    ''' </summary>
    Private Sub NPPContextMenu_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles NPPContextMenu.Opening
        If GridNPP.RowCount = 0 Then
            e.Cancel = True
            Exit Sub
        End If

        '-- Настриваем пункты на основе главного меню
        NPPMenuAdd.Enabled = FFrmMain.btnAdd.Enabled
        NPPMenuEdit.Enabled = FFrmMain.btnEdit.Enabled
        ' Only two labels are used: the view wording when the toolbar edit text starts with it,
        ' and the change wording otherwise.
        NPPMenuEdit.Text = If(FFrmMain.btnEdit.Text.StartsWith("Просмотреть"), "Просмотреть", "Изменить")
        ' Delete needs both delete access and an empty NPP_PR_CLOSE, so a closed document cannot
        ' be deleted here.
        NPPMenuDelete.Enabled = MDI.IsAccess(MDI.MDIForm.Dogovor, User.Access.Delete) And IsDBNull(GridNPP.CurrentRow.Cells("NPP_PR_CLOSE").Value)
        NPPMenuAdd.Image = FFrmMain.btnAdd.Image
        NPPMenuEdit.Image = FFrmMain.btnEdit.Image
        NPPMenuDelete.Image = FFrmMain.btnDelete.Image
        NPPMenuLock.Enabled = FFrmMain.btnCloseOpen.Enabled

        ' A non-null NPP_PR_CLOSE means the document is closed, so the item offers to open it, and
        ' the reverse when it is null.
        NPPMenuLock.Text =
            If(Not IsDBNull(GridNPP.CurrentRow.Cells("NPP_PR_CLOSE").Value),
               "Открыть документ для редактирования",
               "Закрыть документ для редактирования")


        ' Authorisation is shown only for rows with an NPP_D_LOAD value. Its label depends on
        ' whether NPP_D_AUTHORISE is set.
        NPPMenuAuthorisation.Visible = FFrmMain.btnAuthorization.Enabled And Not IsDBNull(GridNPP.CurrentRow.Cells("NPP_D_LOAD").Value)

        NPPMenuAuthorisation.Text =
            If(IsDBNull(GridNPP.CurrentRow.Cells("NPP_D_AUTHORISE").Value),
               "Авторизовать документ",
               "Отменить авторизацию документа")

        ' Icons are chosen from the labels just set, so any rewording must keep the "Открыть" and
        ' "Отменить" prefixes or the icons swap.
        NPPMenuLock.Image =
            If(NPPMenuLock.Text.StartsWith("Открыть"),
               My.Resources.img_actionUNLOCK_24x24,
               My.Resources.img_actionLOCK_24x24)

        NPPMenuAuthorisation.Image =
            If(NPPMenuAuthorisation.Text.StartsWith("Отменить"), My.Resources.img_actionUNVERIFY_24x24, My.Resources.img_actionVERIFY_24x24)

        If GridNPP.ChosenRowCount > 0 Then
            NPPMenuMass.Text = "Операции с выбранными объектами (" & GridNPP.ChosenRowCount & ")"
            NPPMenuMass.Enabled = True

            NPPMenuMassDelete.Enabled = MDI.IsAccess(MDI.MDIForm.Dogovor, User.Access.Delete)
            NPPMenuMassLock.Enabled = Current.User.CanOpenClose
            NPPMenuMassUnlock.Enabled = Current.User.CanOpenClose
            NPPMenuMassAuthorisation.Enabled = MDI.IsAccess(MDI.MDIForm.Dogovor, User.Access.Authorisation)
            NPPMenuMassUnauthorisation.Enabled = MDI.IsAccess(MDI.MDIForm.Dogovor, User.Access.Authorisation)
        Else
            NPPMenuMass.Text = "Операции с выбранными объектами"
            NPPMenuMass.Enabled = False
        End If

        ' Unlike the contract menu, this uses the last cell clicked with the mouse rather than the
        ' current cell.
        If GridNPP.LastCellMouseClick IsNot Nothing AndAlso
          TypeOf GridNPP.LastCellMouseClick Is DataGridViewTextBoxCell AndAlso
          Not String.IsNullOrWhiteSpace(GridNPP.LastCellMouseClick.FormattedValue) Then

            Dim val As String = GridNPP.LastCellMouseClick.FormattedValue.ToString

            If val.Length <= 50 Then
                NPPMenuCopyValue.Text = String.Format("Копировать «{0}»", val)
            Else
                NPPMenuCopyValue.Text = String.Format("Копировать «{0} ... »", val.Substring(0, 50))
            End If

            NPPMenuCopyValue.Tag = val
            NPPMenuCopyValue.Visible = True

        Else
            NPPMenuCopyValue.Visible = False

        End If

        ' These are always True at this point, because an empty grid already cancelled the menu.
        NPPMenuSearch.Enabled = GridNPP.RowCount > 0
        NPPMenuLog.Enabled = GridNPP.RowCount > 0

        NPPMenuSearch.Image = FFrmMain.btnFind.Image
    End Sub


    ''' <summary>
    ''' Handles clicks on the menu and on its bulk submenu. An item with its own dropdown leaves the
    ''' menu open so the submenu can be used; any other click hides the menu before its action runs.
    ''' </summary>
    Private Sub NPPContextMenu_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles NPPContextMenu.ItemClicked, NPPMenuMass.DropDownItemClicked
        If TypeOf e.ClickedItem IsNot ToolStripMenuItem OrElse Not CType(e.ClickedItem, ToolStripMenuItem).HasDropDownItems Then NPPContextMenu.Hide()

        ' Items are matched by name. Calls without arguments act on the current row; calls given
        ' GridNPP act on its chosen rows, and the Boolean selects lock versus unlock or authorise
        ' versus revoke.
        Select Case e.ClickedItem.Name
            Case NPPMenuAdd.Name : AddNPP()
            Case NPPMenuEdit.Name : EditNPP()
            Case NPPMenuDelete.Name : DeleteNPP()
            Case NPPMenuLock.Name : LockNPP()
            Case NPPMenuAuthorisation.Name : AuthoriseNPP()
            Case NPPMenuMassDelete.Name : DeleteNPP(GridNPP)
            Case NPPMenuMassLock.Name : LockNPP(GridNPP, True)
            Case NPPMenuMassUnlock.Name : LockNPP(GridNPP, False)
            Case NPPMenuMassAuthorisation.Name : AuthoriseNPP(GridNPP, True)
            Case NPPMenuMassUnauthorisation.Name : AuthoriseNPP(GridNPP, False)
            ' The clipboard receives the full value saved in Tag during Opening, not the shortened
            ' label.
            Case NPPMenuCopyValue.Name : Clipboard.SetText(NPPMenuCopyValue.Tag.ToString)
            Case NPPMenuSearch.Name : GridNPP.OpenFindForm()
            Case NPPMenuLog.Name : MDI.OpenLog(MDI.MDIForm.Dogovor)
        End Select
    End Sub

    Private Sub GridNPP_CurrentRowDoubleClick(sender As Object, e As EventArgs) Handles GridNPP.CurrentRowDoubleClick
        EditNPP()
    End Sub

#End Region

    ''' <summary>
    ''' A change of the current NPP row re-selects this form's document in MDI only while the grid
    ''' reports itself active.
    ''' </summary>
    Private Sub GridNPP_CurrentRowChanged(sender As Object, e As GridView.ChangesArgs) Handles GridNPP.CurrentRowChanged
        If GridNPP.IsActive Then MDI.SelectDocument(MDI.MDIForm.Dogovor)
    End Sub

End Class

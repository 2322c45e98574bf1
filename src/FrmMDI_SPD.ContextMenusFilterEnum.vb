' Routes clicks from the PD context menu and its mass submenu to the matching PD actions, shows
' the add-PD entry only when the SPD grid has rows, and defines combinable filter flags for SPDs.
Imports System.ComponentModel
Imports MDI

Partial Public Class FrmMDI_SPD
    Inherits System.Windows.Forms.Form
    Implements IMDI

#Region " SPDs "

    Private Sub PDContextMenu_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles PDContextMenu.ItemClicked, PDMenuMass.DropDownItemClicked
        ' Items that open a submenu keep the menu open; every other click closes it first.
        If Not TypeOf e.ClickedItem Is ToolStripMenuItem OrElse Not DirectCast(e.ClickedItem, ToolStripMenuItem).HasDropDownItems Then
            PDContextMenu.Hide()
        End If

        ' Both handled events arrive here, so items are matched by Name.
        Select Case e.ClickedItem.Name
            Case PDMenuAdd.Name : AddPD()
            Case PDMenuEdit.Name : Edit()
            Case PDMenuExclude.Name : ExcludePD()
            Case PDMenuDelete.Name : DeletePD()
            Case PDMenuLock.Name : LockPD()
            Case PDMenuAuthorisation.Name : AuthorisePD()
            ' Mass entries pass GridPD; True sets the lock or authorisation and False clears it.
            Case PDMenuMassExclude.Name : ExcludePD(GridPD)
            Case PDMenuMassDelete.Name : DeletePD(GridPD)
            Case PDMenuMassLock.Name : LockPD(GridPD, True)
            Case PDMenuMassUnlock.Name : LockPD(GridPD, False)
            Case PDMenuMassAuthorisation.Name : AuthorisePD(GridPD, True)
            Case PDMenuMassUnauthorisation.Name : AuthorisePD(GridPD, False)
            ' Tag must be non-null here, or ToString throws.
            Case PDMenuCopyValue.Name : Clipboard.SetText(PDMenuCopyValue.Tag.ToString)
            Case PDMenuSearch.Name : GridPD.OpenFindForm()
            Case PDMenuLog.Name : OpenLog(MDI.MDIForm.SPD)
        End Select
    End Sub

    Private Sub SPDContextMenuAdd_Opening(sender As Object, e As CancelEventArgs) Handles SPDContextMenuAdd.Opening
        SPDMenuAddPD.Available = GridSPD.RowCount > 0
        ' The separator follows the item, so it never appears alone.
        SPDMenuAddSeparatorPD.Available = SPDMenuAddPD.Available
    End Sub

    ''' <summary>
    ''' Each nonzero value is a single bit, so filters combine with Or: CurrentUK Or KOR gives 544,
    ''' and All (0) sets none.
    ''' </summary>
    <Flags()>
    Public Enum FilterSPD
        All = 0
        CurrentUK = 32
        I_181 = 64
        I_138 = 128
        P_258 = 256
        KOR = 512
        NoAuthorise = 32768
    End Enum


#End Region

End Class

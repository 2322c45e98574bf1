' Handles the payments window's context menus and grid events around a shared bit-flag Filter
' value. A filter click clears one group of flags in Filter, optionally sets the clicked flag,
' then reloads the list, and GetFormName turns the same Filter value into the window title. The
' groups are identification, contract type, direction, authorisation and advanced; because each
' click first clears its group, each group holds one option or none. The document menu sends each
' item to a single-row action, a mass action over Table, or the clipboard, search, sort, totals or
' log. The grid events re-sum the chosen rows and open the editor on double-click.
Imports BCCAS.Data

Partial Public Class FrmMDI_OPLATA
    Inherits Form
    Implements MDI.IMDI

    ''' <summary>
    ''' Each single flag is its own bit, so values combine with Or; the composite members are unions
    ''' of contract-type bits: ContractType12349 = 128+256+512+1024+8192 = 10112, ContractType56 =
    ''' 2048+4096 = 6144, and ContractType1234569 = 10112+6144 = 16256, which covers every
    ''' contract-type bit.
    ''' </summary>
    <Flags()> Enum FilterOplata
        ''' <summary>
        ''' Zero means no filter, and GetFormName returns the plain title for it.
        ''' </summary>
        All = 0

        NoIdentification = 1
        OtherDocument = 2
        Contract = 4
        CurrentContract = 8
        CurrentContractNpp = 16
        UK = 32
        CurrentUK = 64
        ContractType1 = 128
        ContractType2 = 256
        ContractType3 = 512
        ContractType4 = 1024
        ContractType5 = 2048
        ContractType6 = 4096
        ContractType9 = 8192

        ContractType12349 = 10112
        ContractType56 = 6144
        ContractType1234569 = 16256
        ''' <summary>
        ''' Direction, authorisation and advanced bits lie above the contract-type range, so
        ''' clearing one group's mask never removes bits from another group.
        ''' </summary>
        DirectionIN = 131072
        DirectionOUT = 262144
        NoAuthorise = 524288
        Advanced = 1048576
    End Enum

    Private Sub DocumentsContextMenuFilter_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles DocumentsContextMenuFilter.ItemClicked, menuFilterContractOptions.DropDownItemClicked, menuFilterUKOptions.DropDownItemClicked, menuFilterContractTypeOptions.DropDownItemClicked
        ' Each group has its own mask, and a click strips that whole mask from Filter so the
        ' clicked option can be the only one left in its group.
        Dim identificationFilter As FilterOplata = FilterOplata.NoIdentification Or FilterOplata.OtherDocument Or FilterOplata.Contract Or FilterOplata.CurrentContract Or FilterOplata.CurrentContractNpp Or FilterOplata.UK Or FilterOplata.CurrentUK
        Dim contracttypeFilter As FilterOplata = FilterOplata.ContractType1234569
        Dim directionFilter As FilterOplata = FilterOplata.DirectionIN Or FilterOplata.DirectionOUT
        Dim authoriseFilter As FilterOplata = FilterOplata.NoAuthorise
        ' This stays All for the reset item, the advanced item and any unmatched item, which stops
        ' the final Or step from adding a bit.
        Dim filterTemp As FilterOplata = FilterOplata.All
        Select Case e.ClickedItem.Name

            Case menuFilterAll.Name
                ' Resets every group at once.
                Filter = 0
            Case menuFilterNoIdentification.Name
                filterTemp = FilterOplata.NoIdentification
                Filter = Filter And Not identificationFilter
            Case menuFilterOtherDocument.Name
                filterTemp = FilterOplata.OtherDocument
                Filter = Filter And Not identificationFilter
            Case menuFilterContract.Name
                filterTemp = FilterOplata.Contract
                Filter = Filter And Not identificationFilter
            Case menuFilterCurrentContract.Name
                filterTemp = FilterOplata.CurrentContract
                Filter = Filter And Not identificationFilter
            Case menuFilterCurrentContractNpp.Name
                filterTemp = FilterOplata.CurrentContractNpp
                Filter = Filter And Not identificationFilter
            Case menuFilterUK.Name
                filterTemp = FilterOplata.UK
                Filter = Filter And Not identificationFilter
            Case menuFilterCurrentUK.Name
                filterTemp = FilterOplata.CurrentUK
                Filter = Filter And Not identificationFilter
            Case menuFilterContractType_12349.Name
                ' A composite choice sets several type bits together; the whole type mask is
                ' cleared first, so switching from ContractType56 leaves exactly 10112.
                filterTemp = FilterOplata.ContractType12349
                Filter = Filter And Not contracttypeFilter
            Case menuFilterContractType_56.Name
                filterTemp = FilterOplata.ContractType56
                Filter = Filter And Not contracttypeFilter
            Case menuFilterContractType_1.Name
                filterTemp = FilterOplata.ContractType1
                Filter = Filter And Not contracttypeFilter
            Case menuFilterContractType_2.Name
                filterTemp = FilterOplata.ContractType2
                Filter = Filter And Not contracttypeFilter
            Case menuFilterContractType_3.Name
                filterTemp = FilterOplata.ContractType3
                Filter = Filter And Not contracttypeFilter
            Case menuFilterContractType_4.Name
                filterTemp = FilterOplata.ContractType4
                Filter = Filter And Not contracttypeFilter
            Case menuFilterContractType_5.Name
                filterTemp = FilterOplata.ContractType5
                Filter = Filter And Not contracttypeFilter
            Case menuFilterContractType_6.Name
                filterTemp = FilterOplata.ContractType6
                Filter = Filter And Not contracttypeFilter
            Case menuFilterContractType_9.Name
                filterTemp = FilterOplata.ContractType9
                Filter = Filter And Not contracttypeFilter
            Case menuFilterDirectionIN.Name
                filterTemp = FilterOplata.DirectionIN
                Filter = Filter And Not directionFilter
            Case menuFilterDirectionOUT.Name
                filterTemp = FilterOplata.DirectionOUT
                Filter = Filter And Not directionFilter
            Case menuFilterNoAuthorise.Name
                filterTemp = FilterOplata.NoAuthorise
                Filter = Filter And Not authoriseFilter
            Case menuFilterAdvanced.Name
                ' The dialog's result replaces Filter entirely instead of merging with other
                ' groups. On cancel, Filter keeps its previous value.
                Using f As New FrmMDI_OPLATA_FILTER
                    f.ShowDialog()
                    If f.Accepted Then
                        If Not f.IsEmptyFilter Then
                            Filter = FilterOplata.Advanced
                        Else
                            Filter = FilterOplata.All
                        End If
                    End If
                End Using
        End Select

        ' The new bit is added only when the item is not reported as checked, so clicking an
        ' already checked option leaves its group cleared. Example: Filter = Contract Or
        ' DirectionIN = 131076; clicking an unchecked UK item clears the identification bits to
        ' give 131072, then adds 32, giving 131104.
        If TypeOf e.ClickedItem Is ToolStripMenuItem AndAlso filterTemp <> 0 AndAlso Not DirectCast(e.ClickedItem, ToolStripMenuItem).Checked Then Filter = Filter Or filterTemp

        ' The list is reloaded after every click, even one that left Filter unchanged, and then
        ' the payments document is brought forward.
        RefreshOplata(CType(10, RowSelect), Nothing)
        MDI.SelectDocument(MDI.MDIForm.Oplata)
    End Sub
    ''' <summary>
    ''' Builds the title from the shared Filter. Each group names only its first matching flag in
    ''' ElseIf order, and composite contract types are tested before single ones, so 10112 reads as
    ''' the 1, 2, 3, 4, 9 group rather than type 1.
    ''' </summary>
    Public Shared Function GetFormName() As String
        If Filter = 0 Then Return "Платежи"
        Dim ret As String = ""

        If Filter.HasFlag(FilterOplata.NoIdentification) Then
            ret += "без идентификации,  "
        ElseIf Filter.HasFlag(FilterOplata.OtherDocument) Then
            ret += "по иным документам,  "
        ElseIf Filter.HasFlag(FilterOplata.Contract) Then
            ret += "по контрактам (договорам),  "
        ElseIf Filter.HasFlag(FilterOplata.CurrentContract) Then
            ret += "по текущему контракту (договору) и всем доп. соглашениям,  "
        ElseIf Filter.HasFlag(FilterOplata.CurrentContractNpp) Then
            ret += "по текущему контракту (договору) / доп. соглашению,  "
        ElseIf Filter.HasFlag(FilterOplata.UK) Then
            ret += "по УК,  "
        ElseIf Filter.HasFlag(FilterOplata.CurrentUK) Then
            ret += "по текущему УК,  "
        End If
        If Filter.HasFlag(FilterOplata.ContractType12349) Then
            ret += "код вида контракта 1, 2, 3, 4, 9,  "
        ElseIf Filter.HasFlag(FilterOplata.ContractType56) Then
            ret += "код вида договора 5, 6,  "
        ElseIf Filter.HasFlag(FilterOplata.ContractType1) Then
            ret += "код вида контракта 1,  "
        ElseIf Filter.HasFlag(FilterOplata.ContractType2) Then
            ret += "код вида контракта 2,  "
        ElseIf Filter.HasFlag(FilterOplata.ContractType3) Then
            ret += "код вида контракта 3,  "
        ElseIf Filter.HasFlag(FilterOplata.ContractType4) Then
            ret += "код вида контракта 4,  "
        ElseIf Filter.HasFlag(FilterOplata.ContractType5) Then
            ret += "код вида договора 5,  "
        ElseIf Filter.HasFlag(FilterOplata.ContractType6) Then
            ret += "код вида договора 6,  "
        ElseIf Filter.HasFlag(FilterOplata.ContractType9) Then
            ret += "код вида контракта 9,  "
        End If
        If Filter.HasFlag(FilterOplata.DirectionIN) Then
            ret += "зачисление,  "
        ElseIf Filter.HasFlag(FilterOplata.DirectionOUT) Then
            ret += "списание,  "
        End If
        If Filter.HasFlag(FilterOplata.NoAuthorise) Then
            ret += "неавторизованные,  "
        End If
        ' This uses equality, not HasFlag, so the advanced label appears only when Advanced is the
        ' sole bit, which is how the advanced dialog sets it.
        If Filter = FilterOplata.Advanced Then
            ret += "расширенный фильтр,  "
        End If

        ' Every fragment ends in a comma and two spaces, so cutting the last three characters
        ' drops the trailing separator: ContractType56 Or DirectionOUT gives "Платежи  -  код вида
        ' договора 5, 6,  списание".
        Return "Платежи  -  " + ret.Substring(0, ret.Length - 3)
    End Function
    Private Sub DocumentsContextMenu_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles DocumentsContextMenu.ItemClicked, menuMass.DropDownItemClicked
        ' Closes the menu for leaf items; an item with its own drop-down keeps the menu open so
        ' its submenu can be used.
        If TypeOf e.ClickedItem IsNot ToolStripMenuItem OrElse CType(e.ClickedItem, ToolStripMenuItem).HasDropDownItems = False Then DocumentsContextMenu.Hide()
        Select Case e.ClickedItem.Name
            Case menuAdd.Name
                Add()
            Case menuEdit.Name
                Edit()
            Case menuDelete.Name
                Delete()
            Case menuLock.Name
                Lock()
            Case menuDublicate.Name
                Dublicate()
            Case menuAuthorisation.Name
                Authorise()
            ' Mass variants pass Table, and for lock and authorise they also pass a Boolean that
            ' chooses set or clear; the single-row variants take no arguments.
            Case menuMassDelete.Name
                Delete(Table)
            Case menuMassLock.Name
                Lock(Table, True)
            Case menuMassUnlock.Name
                Lock(Table, False)
            Case menuMassAuthorisation.Name
                Authorise(Table, True)
            Case menuMassUnauthorisation.Name
                Authorise(Table, False)
            Case menuCopyValue.Name
                ' Copies the text held in the item's Tag.
                Clipboard.SetText(menuCopyValue.Tag.ToString)
            Case menuSearch.Name
                Table.OpenFindForm()
            Case menuSort.Name
                Sort()
            Case menuTotalSum.Name
                OplataTotalSum()
            Case menuLog.Name
                MDI.OpenLog(MDI.MDIForm.Oplata)
        End Select
    End Sub

    Private Sub GridOplata_ChosenRowsChanged(sender As Object, e As EventArgs) Handles GridOplata.ChosenRowsChanged
        ' Skips re-summing while the split container's second panel is collapsed, so selection
        ' changes trigger no total work then.
        If SplitContainerOplata.Panel2Collapsed Then Exit Sub
        RefreshOplataTotalSum()
    End Sub

    Private Sub GridOplata_CurrentRowDoubleClick(sender As Object, e As EventArgs) Handles GridOplata.CurrentRowDoubleClick
        ' Double-clicking a row takes the same edit path as the menu's Edit item.
        Edit()
    End Sub
End Class

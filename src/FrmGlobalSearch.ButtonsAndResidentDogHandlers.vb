' Event handlers for the global search form, which searches residents and several document kinds
' on separate tabs. Switching tabs hides or shows the resident picker strip and slides the tab
' control to match. Every Find and Clear button delegates to the shared Search and ClearFields
' routines. The grid context menu works out, each time it opens, which actions the current row
' allows from the user's rights and the row's close, load and authorisation columns. Date fields
' filter keystrokes, validate on leave and can open a second box to form a range, while the
' currency code and name combos mirror each other.
Imports BCCAS
Imports BCCAS.Security
Imports System.ComponentModel

Partial Public Class FrmGlobalSearch
    Inherits Form

#Region "TabGlobalSearch"

    ''' <summary>
    ''' Runs ChangeAcceptButtonAndFocus before the layout is rearranged and TunerButtonShowDocument
    ''' after it, so the latter sees the tab control in its final position and size.
    ''' </summary>
    Private Sub tabGlobalSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabGlobalSearch.SelectedIndexChanged

        ChangeAcceptButtonAndFocus()

        ' The two target Y offsets differ by 25, the same amount the height changes, so the bottom
        ' edge stays fixed. For example, with lbResidents at Y 8 the tabs sit at Y 18 on the
        ' Resident tab and at Y 43 elsewhere, and the height differs by 25 between the two. The Y
        ' checks make each move idempotent, so moving between two non-resident tabs does not
        ' shrink the control twice.
        If tabGlobalSearch.SelectedTab Is tabResident Then

            'Скрываем элементы поиска клиента
            lbResidents.Visible = False
            cmbResidents.Visible = False
            btnResidentFindInCmb.Visible = False
            btnResidentCurrent.Visible = False
            btnResidentClear.Visible = False

            'Смещаем наверх вкладки
            If tabGlobalSearch.Location.Y <> lbResidents.Location.Y + 10 Then
                ' Moving up also aligns X with lbResidents, which puts the tabs where the hidden
                ' picker label was.
                tabGlobalSearch.Location = New System.Drawing.Point(lbResidents.Location.X,
                                                                    lbResidents.Location.Y + 10)
                tabGlobalSearch.Size = New System.Drawing.Size(tabGlobalSearch.Width,
                                                               tabGlobalSearch.Height + 25)
            End If

        Else

            'Отображаем элементы поиска клиента
            lbResidents.Visible = True
            cmbResidents.Visible = True
            btnResidentFindInCmb.Visible = True
            btnResidentCurrent.Visible = True
            btnResidentClear.Visible = True

            'Смещаем вниз вкладки
            If tabGlobalSearch.Location.Y <> lbResidents.Location.Y + 35 Then
                ' Moving down keeps the current X and changes only the vertical position.
                tabGlobalSearch.Location = New System.Drawing.Point(tabGlobalSearch.Location.X,
                                                                    lbResidents.Location.Y + 35)
                tabGlobalSearch.Size = New System.Drawing.Size(tabGlobalSearch.Width,
                                                               tabGlobalSearch.Height - 25)
            End If

        End If

        TunerButtonShowDocument()

    End Sub

#End Region

#Region "cmbGroups"

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user changes the selection, not when code sets
    ''' SelectedValue. btnResidentCurrent_Click therefore has to reload the resident list itself
    ''' after it resets the group.
    ''' </summary>
    Private Sub cmbGroups_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbGroups.SelectionChangeCommitted
        'устанавливаем соответствующие объекты в cmbResidents
        If cmbGroups.SelectedIndex >= 0 Then
            Read_Residents_2(cmbResidents, cmbGroups.SelectedValue, True, False)
        End If
    End Sub

#End Region

#Region "btnResidentFindInCmb"

    Private Sub btnResidentFindInCmb_Click(sender As Object, e As EventArgs) Handles btnResidentFindInCmb.Click
        ' Searches inside cmbResidents using the shared FindInCmb helper with the "RESIDENT" key.
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

#End Region

#Region "cmbResidents"

    Private Sub cmbResidents_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbResidents.SelectedIndexChanged
        ' Clear is enabled only from index 1 upwards. Both no selection (-1) and the first list
        ' item (0) leave it disabled.
        If cmbResidents.SelectedIndex > 0 Then
            btnResidentClear.Enabled = True
        Else
            btnResidentClear.Enabled = False
        End If
    End Sub

#End Region

#Region "btnResidentCurrent"

    ''' <summary>
    ''' Selects the current resident from MDI.CurrentID. If the current group's list does not
    ''' contain that resident, the selection does not take, the values differ, and the group is
    ''' reset to -1.
    ''' </summary>
    Private Sub btnResidentCurrent_Click(sender As Object, e As EventArgs) Handles btnResidentCurrent.Click
        cmbResidents.SelectedValue = MDI.CurrentID.RESIDENT_ID

        If cmbResidents.SelectedValue <> MDI.CurrentID.RESIDENT_ID Then
            cmbGroups.SelectedValue = -1
            ' This reload passes True as the last argument, while the group-change path passes
            ' False. After the reload the combo is not given the resident again here.
            Read_Residents_2(cmbResidents, cmbGroups.SelectedValue, True, True)
        End If

    End Sub

#End Region

#Region "btnResidentClear"

    Private Sub btnResidentClear_Click(sender As Object, e As EventArgs) Handles btnResidentClear.Click
        ' Clearing works by value, not by index, so the list must contain an item whose value is
        ' 0. Otherwise the selection does not change.
        cmbResidents.SelectedValue = 0
    End Sub

#End Region

#Region "btnShowDoc"

    Private Sub btnShowDoc_Click(sender As Object, e As EventArgs) Handles btnShowDoc.Click
        ShowDocument()
    End Sub

#End Region

#Region "btnClose"

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Runs on every close path, not only on the Close button. The resident history is saved first,
    ''' and only then is the form reference in FFrmSearch released.
    ''' </summary>
    Private Sub FrmGlobalSearch_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        'Формируем историю проживания
        SaveResidentHistory()

        FFrmSearch = Nothing
    End Sub

#End Region

#Region "Клиент"

#Region "btnFindResident"

    ''' <summary>
    ''' The Find buttons on all five tabs call the same parameterless Search, and the Clear buttons
    ''' all call ClearFields. No handler tells them which tab was used.
    ''' </summary>
    Private Sub btnFindResident_Click(sender As Object, e As EventArgs) Handles btnFindResident.Click
        Search()
    End Sub

#End Region

#Region "btnClearResident"

    Private Sub btnClearResident_Click(sender As Object, e As EventArgs) Handles btnClearResident.Click
        ClearFields()
    End Sub

#End Region

#End Region

#Region "Договор"

#Region "btnFindDogovor"

    Private Sub btnFindDogovor_Click(sender As Object, e As EventArgs) Handles btnFindDogovor.Click
        Search()
    End Sub

#End Region

#Region "btnClearDogovor"

    Private Sub btnClearDogovor_Click(sender As Object, e As EventArgs) Handles btnClearDogovor.Click
        ClearFields()
    End Sub

#End Region

#End Region

#Region "Договор на УК"

#Region "btnFindPS"

    Private Sub btnFindPS_Click(sender As Object, e As EventArgs) Handles btnFindPS.Click
        Search()
    End Sub

#End Region

#Region "btnClearPS"

    Private Sub btnClearPS_Click(sender As Object, e As EventArgs) Handles btnClearPS.Click
        ClearFields()
    End Sub

#End Region

#End Region

#Region "Договор на ПД"

#Region "btnFindPD"

    Private Sub btnFindPD_Click(sender As Object, e As EventArgs) Handles btnFindPD.Click
        Search()
    End Sub

#End Region

#Region "btnClearPD"

    Private Sub btnClearPD_Click(sender As Object, e As EventArgs) Handles btnClearPD.Click
        ClearFields()
    End Sub

#End Region

#End Region

#Region "Оплата"

#Region "btnFindOplata"

    Private Sub btnFindOplata_Click(sender As Object, e As EventArgs) Handles btnFindOplata.Click
        Search()
    End Sub

#End Region

#Region "btnClearOplata"

    Private Sub btnClearOplata_Click(sender As Object, e As EventArgs) Handles btnClearOplata.Click
        ClearFields()
    End Sub

#End Region

#End Region

#Region "cntMnuGrid"

#Region "cntMnuGrid_ItemClicked"

    ''' <summary>
    ''' Items that own a submenu keep the menu open so the submenu can unfold. Leaf items and
    ''' non-menu items close it before their action is dispatched below.
    ''' </summary>
    Private Sub cntMnuGrid_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles cntMnuGrid.ItemClicked
        If TypeOf e.ClickedItem Is ToolStripMenuItem Then
            If Not DirectCast(e.ClickedItem, ToolStripMenuItem).HasDropDownItems Then
                cntMnuGrid.Hide() ' Hide menu when an action is performed.
            End If
        Else
            cntMnuGrid.Hide() ' Hide menu even if clicked item is not a menuitem.
        End If

        ' Dispatches on the item's Name. ActionDocument codes are 0 for Delete, 1 for Lock, 2 for
        ' Authorization and 3 for DeleteAll. A clicked item that matches none of these does
        ' nothing beyond the hide above.
        Select Case e.ClickedItem.Name
            Case mnuShow.Name
                ShowDocument()
            Case mnuEdit.Name
                EditDocument()
            Case mnuDelete.Name
                ActionDocument(0)
            Case mnuDeleteAll.Name
                ActionDocument(3)
            Case mnuLock.Name
                ActionDocument(1)
            Case mnuAuthorization.Name
                ActionDocument(2)
        End Select

    End Sub

#End Region

#Region "cntMnuGrid_Opening"
    ''' <summary>
    ''' Rebuilds the menu state every time it opens. The selected tab chooses the MDI form kind used
    ''' for access checks, the grid whose current row is inspected, and a column prefix. The prefix
    ''' is prepended to PR_CLOSE, PR_LOAD and D_AUTHORISE, so on tabDogovor the close flag is read
    ''' from "DOGOVOR_PR_CLOSE", while the Resident tab's empty prefix reads plain "PR_CLOSE".
    ''' </summary>
    Private Sub cntMnuGrid_Opening(sender As Object, e As CancelEventArgs) Handles cntMnuGrid.Opening

        Dim MDIForm As MDI.MDIForm = MDI.MDIForm.None
        Dim dgvr As DataGridViewRow = Nothing
        Dim strPrefix As String = ""

        'Подготавливаем переменные
        mnuShow.Text = "Перейти к документу"

        ' A tab not listed here leaves dgvr as Nothing, which sends execution to the branch that
        ' disables the row actions.
        Select Case tabGlobalSearch.SelectedTab.Name

            Case tabResident.Name
                mnuShow.Text = "Выбрать Клиента"
                MDIForm = MDI.MDIForm.Residents
                dgvr = GridResidents.CurrentRow
                strPrefix = ""

            Case tabDogovor.Name
                MDIForm = MDI.MDIForm.Dogovor
                dgvr = GridDogovor.CurrentRow
                strPrefix = "DOGOVOR_"

            Case tabUK.Name
                MDIForm = MDI.MDIForm.UK
                dgvr = GridUK.CurrentRow
                strPrefix = "PS_"

            Case tabPD.Name
                MDIForm = MDI.MDIForm.PD
                dgvr = GridPD.CurrentRow
                strPrefix = "PD_"

            Case tabOplata.Name
                MDIForm = MDI.MDIForm.Oplata
                dgvr = GridOplata.CurrentRow
                strPrefix = "OPL_"

        End Select

        ' If there is no current row, as in an empty grid, the Show caption is reset and the
        ' row actions are disabled or hidden.
        If dgvr IsNot Nothing Then

            mnuShow.Enabled = True

            ' Edit stays enabled for any row, and only its caption changes between viewing and
            ' editing.
            mnuEdit.Enabled = True
            ' The view caption is chosen when the user is an auditor, or lacks Update access, or
            ' the row's PR_CLOSE is set, or on the UK tab when PRIZ_138 is not "2". For example,
            ' an operator with Update access on a Dogovor row whose DOGOVOR_PR_CLOSE is DBNull
            ' gets the edit caption, and the same row once closed gets the view caption. PRIZ_138
            ' is read only on the UK tab, because AndAlso short-circuits.
            mnuEdit.Text = If((Current.User.IsAUDIT OrElse Not IsAccess(MDIForm, User.Access.Update)) Or
                              Not IsDBNull(dgvr.Cells(strPrefix & "PR_CLOSE").Value) Or
                              (MDIForm = MDI.MDIForm.UK AndAlso Not dgvr.Cells("PRIZ_138").Value.ToString = "2"),
                              "Просмотреть", "Изменить")

            ' Delete requires an operator with Delete access on this form kind and a row that is
            ' not closed (PR_CLOSE is DBNull).
            mnuDelete.Enabled = Current.User.IsOPER AndAlso IsAccess(MDIForm, User.Access.Delete) AndAlso
                                IsDBNull(dgvr.Cells(strPrefix & "PR_CLOSE").Value)

            ' The item is shown only if Shift is held at the moment the menu opens, and only on
            ' the Residents or UK tabs. Its enabling follows the same rule as Delete.
            mnuDeleteAll.Visible = If((Control.ModifierKeys = Keys.Shift) AndAlso
                                       ((MDIForm = MDI.MDIForm.Residents) Or (MDIForm = MDI.MDIForm.UK)), True, False)
            mnuDeleteAll.Text = If(MDIForm = MDI.MDIForm.UK, "Удалить досье УК", "Удалить досье")
            mnuDeleteAll.Enabled = Current.User.IsOPER AndAlso IsAccess(MDIForm, User.Access.Delete) AndAlso
                                IsDBNull(dgvr.Cells(strPrefix & "PR_CLOSE").Value)

            ' Whether Lock is enabled depends only on the user, but its caption and icon follow
            ' the row: a closed row offers to open it with the unlock image, and an open row
            ' offers to close it with the lock image.
            mnuLock.Enabled = Current.User.IsOPER AndAlso Current.User.CanOpenClose
            mnuLock.Text = If(Not IsDBNull(dgvr.Cells(strPrefix & "PR_CLOSE").Value), "Открыть для редактирования", "Закрыть для редактирования")
            mnuLock.Image = If(Not IsDBNull(dgvr.Cells(strPrefix & "PR_CLOSE").Value), My.Resources.img_actionUNLOCK_24x24, My.Resources.img_actionLOCK_24x24)

            ' Authorization is offered only off the Residents tab, to operators with Update
            ' access, and only for rows whose PR_LOAD is set. The caption then depends on
            ' D_AUTHORISE: DBNull offers to authorise, any value offers to cancel authorisation.
            mnuAuthorization.Visible = (Not (MDIForm = MDI.MDIForm.Residents)) AndAlso (Current.User.IsOPER) AndAlso IsAccess(MDIForm, User.Access.Update) AndAlso
                                       Not IsDBNull(dgvr.Cells(strPrefix & "PR_LOAD").Value)
            ' On the Residents tab, or when PR_LOAD is DBNull, the combined caption and the verify
            ' icon are used, even though the item is hidden in that case.
            mnuAuthorization.Text = If(Not (MDIForm = MDI.MDIForm.Residents) AndAlso Not IsDBNull(dgvr.Cells(strPrefix & "PR_LOAD").Value), If(IsDBNull(dgvr.Cells(strPrefix & "D_AUTHORISE").Value), "Авторизовать", "Отменить авторизацию"), "Авторизовать / Отменить авторизацию")
            mnuAuthorization.Image = If(Not (MDIForm = MDI.MDIForm.Residents) AndAlso Not IsDBNull(dgvr.Cells(strPrefix & "PR_LOAD").Value), If(IsDBNull(dgvr.Cells(strPrefix & "D_AUTHORISE").Value), My.Resources.img_actionVERIFY_24x24, My.Resources.img_actionUNVERIFY_24x24), My.Resources.img_actionVERIFY_24x24)

        Else

            ' No current row, as in an empty grid. DeleteAll is disabled here but keeps whatever
            ' visibility the previous opening gave it.
            mnuShow.Enabled = False
            mnuEdit.Enabled = False
            mnuDelete.Enabled = False
            mnuDeleteAll.Enabled = False
            mnuLock.Enabled = False
            mnuAuthorization.Visible = False

        End If

    End Sub

#End Region

#End Region

#Region "Клиент"

#Region "tbRES_D_LOAD"

#Region "tbRES_D_LOAD_Validating"

    ''' <summary>
    ''' Returning False from FormatInputDateWithValidating cancels validation, which keeps focus in
    ''' the box until the date is corrected or cleared. Every date box below follows this pattern.
    ''' </summary>
    Private Sub tbRES_D_LOAD_Validating(sender As Object, e As CancelEventArgs) Handles tbRES_D_LOAD.Validating
        If Not FormatInputDateWithValidating(DirectCast(sender, TextBox)) Then e.Cancel = True
    End Sub

#End Region

#Region "tbRES_D_LOAD_TextChanged"

    Private Sub tbRES_D_LOAD_TextChanged(sender As Object, e As EventArgs) Handles tbRES_D_LOAD.TextChanged
        ' Filters the text on every change, so typed characters are checked as they arrive rather
        ' than only on leave.
        FiltrInputDate(DirectCast(sender, TextBox))
    End Sub

#End Region

#Region "btnSelRES_D_LOAD"

    Private Sub btnSelRES_D_LOAD_Click(sender As Object, e As EventArgs) Handles btnSelRES_D_LOAD.Click
        ' Opens the shared date picker for this box, and the chosen date is written back into
        ' tbRES_D_LOAD.
        SelectDate(tbRES_D_LOAD)
    End Sub

#End Region

#End Region

#Region "tbRES_D_LOAD_END"

#Region "tbRES_D_LOAD_END_Validating"

    Private Sub tbRES_D_LOAD_END_Validating(sender As Object, e As CancelEventArgs) Handles tbRES_D_LOAD_END.Validating
        ' End-of-range box, validated the same way as the start box.
        If Not FormatInputDateWithValidating(DirectCast(sender, TextBox)) Then e.Cancel = True
    End Sub

#End Region

#Region "tbRES_D_LOAD_END_TextChanged"

    Private Sub tbRES_D_LOAD_END_TextChanged(sender As Object, e As EventArgs) Handles tbRES_D_LOAD_END.TextChanged
        FiltrInputDate(DirectCast(sender, TextBox))
    End Sub

#End Region

#Region "btnSelRES_D_LOAD_END"

    Private Sub btnSelRES_D_LOAD_END_Click(sender As Object, e As EventArgs) Handles btnSelRES_D_LOAD_END.Click
        SelectDate(tbRES_D_LOAD_END)
    End Sub

#End Region

#End Region

#Region "linkRangeRES_D_LOAD"

    ''' <summary>
    ''' The link's caption is the only record of whether the range is shown, and it is compared as
    ''' an exact string. Changing either caption text without changing the other spot breaks the
    ''' toggle. ChangeLinkLocation moves the link next to whichever date button ends the visible
    ''' row.
    ''' </summary>
    Private Sub linkRangeRES_D_LOAD_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkRangeRES_D_LOAD.LinkClicked
        If linkRangeRES_D_LOAD.Text = "указать диапазон" Then
            lbSeparatorRES_D_LOAD.Visible = True
            tbRES_D_LOAD_END.Visible = True
            btnSelRES_D_LOAD_END.Visible = True
            ChangeLinkLocation(linkRangeRES_D_LOAD, btnSelRES_D_LOAD_END)
            linkRangeRES_D_LOAD.Text = "скрыть диапазон"
        Else
            lbSeparatorRES_D_LOAD.Visible = False
            tbRES_D_LOAD_END.Visible = False
            btnSelRES_D_LOAD_END.Visible = False
            ChangeLinkLocation(linkRangeRES_D_LOAD, btnSelRES_D_LOAD)
            linkRangeRES_D_LOAD.Text = "указать диапазон"
        End If
    End Sub

#End Region

#Region "tbRES_D_LOAD_END_VisibleChanged"

    ''' <summary>
    ''' Visible also reads False when a parent tab is hidden, such as after switching tabs. The
    ''' Parent.Visible check therefore clears the end date only when the range itself is hidden via
    ''' the link, and a tab switch keeps it.
    ''' </summary>
    Private Sub tbRES_D_LOAD_END_VisibleChanged(sender As Object, e As EventArgs) Handles tbRES_D_LOAD_END.VisibleChanged
        If tbRES_D_LOAD_END.Visible = False AndAlso tbRES_D_LOAD_END.Parent IsNot Nothing AndAlso tbRES_D_LOAD_END.Parent.Visible Then
            tbRES_D_LOAD_END.Text = ""
        End If
    End Sub

#End Region

#End Region

#Region "Договор на УК"


#Region "tbINN"

    ''' <summary>
    ''' INN, KPP and OKPOR accept only what FiltrInputNumber lets through, checked on each text
    ''' change.
    ''' </summary>
    Private Sub tbINN_TextChanged(sender As Object, e As EventArgs) Handles tbINN.TextChanged
        FiltrInputNumber(DirectCast(sender, TextBox))
    End Sub

#End Region

#Region "tbKPP"

    Private Sub tbKPP_TextChanged(sender As Object, e As EventArgs) Handles tbKPP.TextChanged
        FiltrInputNumber(DirectCast(sender, TextBox))
    End Sub

#End Region

#Region "tbOKPOR"

    Private Sub tbOKPOR_TextChanged(sender As Object, e As EventArgs) Handles tbOKPOR.TextChanged
        FiltrInputNumber(DirectCast(sender, TextBox))
    End Sub

#End Region

#End Region

#Region "Договор"

    ''' <summary>
    ''' Double-clicking a resident row does the same as the Edit menu item, so the view-or-edit
    ''' choice is left to EditDocument.
    ''' </summary>
    Private Sub GridResidents_CurrentRowDoubleClick(sender As Object, e As EventArgs) Handles GridResidents.CurrentRowDoubleClick
        EditDocument()
    End Sub

#Region "tbDOG_D_LOAD"

#Region "tbDOG_D_LOAD_Validating"

    ''' <summary>
    ''' Contract load date, validated and filtered like the resident dates above.
    ''' </summary>
    Private Sub tbDOG_D_LOAD_Validating(sender As Object, e As CancelEventArgs) Handles tbDOG_D_LOAD.Validating
        If Not FormatInputDateWithValidating(DirectCast(sender, TextBox)) Then e.Cancel = True
    End Sub

#End Region

#Region "tbDOG_D_LOAD_TextChanged"

    Private Sub tbDOG_D_LOAD_TextChanged(sender As Object, e As EventArgs) Handles tbDOG_D_LOAD.TextChanged
        FiltrInputDate(DirectCast(sender, TextBox))
    End Sub

#End Region

#Region "btnSelDOG_D_LOAD"

    Private Sub btnSelDOG_D_LOAD_Click(sender As Object, e As EventArgs) Handles btnSelDOG_D_LOAD.Click
        SelectDate(tbDOG_D_LOAD)
    End Sub

#End Region

#End Region

#Region "tbDOG_D_LOAD_END"

#Region "tbDOG_D_LOAD_END_Validating"

    Private Sub tbDOG_D_LOAD_END_Validating(sender As Object, e As CancelEventArgs) Handles tbDOG_D_LOAD_END.Validating
        If Not FormatInputDateWithValidating(DirectCast(sender, TextBox)) Then e.Cancel = True
    End Sub

#End Region

#Region "tbDOG_D_LOAD_END_TextChanged"

    Private Sub tbDOG_D_LOAD_END_TextChanged(sender As Object, e As EventArgs) Handles tbDOG_D_LOAD_END.TextChanged
        FiltrInputDate(DirectCast(sender, TextBox))
    End Sub

#End Region

#Region "btnSelDOG_D_LOAD_END"

    Private Sub btnSelDOG_D_LOAD_END_Click(sender As Object, e As EventArgs) Handles btnSelDOG_D_LOAD_END.Click
        SelectDate(tbDOG_D_LOAD_END)
    End Sub

#End Region

#End Region

#Region "linkRangeDOG_D_LOAD"

    ''' <summary>
    ''' Same caption-driven range toggle as for the resident load date, applied to the contract load
    ''' date pair.
    ''' </summary>
    Private Sub linkRangeDOG_D_LOAD_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkRangeDOG_D_LOAD.LinkClicked
        If linkRangeDOG_D_LOAD.Text = "указать диапазон" Then
            lbSeparatorDOG_D_LOAD.Visible = True
            tbDOG_D_LOAD_END.Visible = True
            btnSelDOG_D_LOAD_END.Visible = True
            ChangeLinkLocation(linkRangeDOG_D_LOAD, btnSelDOG_D_LOAD_END)
            linkRangeDOG_D_LOAD.Text = "скрыть диапазон"
        Else
            lbSeparatorDOG_D_LOAD.Visible = False
            tbDOG_D_LOAD_END.Visible = False
            btnSelDOG_D_LOAD_END.Visible = False
            ChangeLinkLocation(linkRangeDOG_D_LOAD, btnSelDOG_D_LOAD)
            linkRangeDOG_D_LOAD.Text = "указать диапазон"
        End If
    End Sub

#End Region

#Region "tbDOG_D_LOAD_END_VisibleChanged"

    Private Sub tbDOG_D_LOAD_END_VisibleChanged(sender As Object, e As EventArgs) Handles tbDOG_D_LOAD_END.VisibleChanged
        ' Clears the contract end-of-range date only when the link hides it, not when the tab page
        ' is hidden.
        If tbDOG_D_LOAD_END.Visible = False AndAlso tbDOG_D_LOAD_END.Parent IsNot Nothing AndAlso tbDOG_D_LOAD_END.Parent.Visible Then
            tbDOG_D_LOAD_END.Text = ""
        End If
    End Sub

#End Region

#Region "cmbKVALK_TextChanged"

    ''' <summary>
    ''' Typing a code selects the cmbNAMEV row whose KOD equals the text, and an unknown code clears
    ''' that selection because FirstOrDefault yields Nothing. The Focused checks here and in
    ''' cmbNAMEV_SelectedValueChanged stop the two handlers from triggering each other, since each
    ''' programmatic change happens while the other combo has focus.
    ''' </summary>
    Private Sub cmbKVALK_TextChanged(sender As Object, e As EventArgs) Handles cmbKVALK.TextChanged
        If cmbKVALK.Focused Then
            Me.cmbNAMEV.SelectedItem = Me.cmbNAMEV.Items.Cast(Of DataRowView)().FirstOrDefault(Function(r) r("KOD") = Me.cmbKVALK.Text)
        End If
    End Sub

#End Region

#Region "cmbKVALK_Validating"

    Private Sub cmbKVALK_Validating(sender As Object, e As CancelEventArgs) Handles cmbKVALK.Validating
        ' A blank code is accepted. A non-blank one must match an item text via FindStringExact,
        ' which ignores case, or an error is shown and focus stays. Both sides of And are always
        ' evaluated.
        If Me.cmbKVALK.Text.Trim <> "" And Me.cmbKVALK.FindStringExact(Me.cmbKVALK.Text) = -1 Then
            Message.Error($"Код валюты «{Me.cmbKVALK.Text.Trim}» отсутствует в справочнике.", Me.Text)
            e.Cancel = True
        End If
    End Sub

#End Region

#Region "cmbNAMEV_SelectedValueChanged"

    Private Sub cmbNAMEV_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbNAMEV.SelectedValueChanged
        If cmbNAMEV.Focused Then
            ' Uses First, not FirstOrDefault, so every value in cmbNAMEV must have a KOD row in
            ' cmbKVALK, or First throws InvalidOperationException.
            Me.cmbKVALK.SelectedItem = Me.cmbKVALK.Items.Cast(Of DataRowView)().First(Function(r) r("KOD") = Me.cmbNAMEV.SelectedValue)
        End If
    End Sub

#End Region

#Region "tbD_KONTR"

#Region "tbD_KONTR_Validating"

    ''' <summary>
    ''' Counterparty date start box, validated on leave and filtered while typing.
    ''' </summary>
    Private Sub tbD_KONTR_Validating(sender As Object, e As CancelEventArgs) Handles tbD_KONTR.Validating
        If Not FormatInputDateWithValidating(DirectCast(sender, TextBox)) Then e.Cancel = True
    End Sub

#End Region

#Region "tbD_KONTR_TextChanged"

    Private Sub tbD_KONTR_TextChanged(sender As Object, e As EventArgs) Handles tbD_KONTR.TextChanged
        FiltrInputDate(DirectCast(sender, TextBox))
    End Sub

#End Region

#Region "btnSelD_KONTR"

    Private Sub btnSelD_KONTR_Click(sender As Object, e As EventArgs) Handles btnSelD_KONTR.Click
        SelectDate(tbD_KONTR)
    End Sub

#End Region

#End Region

#Region "tbD_KONTR_END"

#Region "tbD_KONTR_END_Validating"

    Private Sub tbD_KONTR_END_Validating(sender As Object, e As CancelEventArgs) Handles tbD_KONTR_END.Validating
        If Not FormatInputDateWithValidating(DirectCast(sender, TextBox)) Then e.Cancel = True
    End Sub

#End Region

#Region "tbD_KONTR_END_TextChanged"

    Private Sub tbD_KONTR_END_TextChanged(sender As Object, e As EventArgs) Handles tbD_KONTR_END.TextChanged
        FiltrInputDate(DirectCast(sender, TextBox))
    End Sub

#End Region

#Region "btnSelD_KONTR_END"

    Private Sub btnSelD_KONTR_END_Click(sender As Object, e As EventArgs) Handles btnSelD_KONTR_END.Click
        SelectDate(tbD_KONTR_END)
    End Sub

#End Region

#End Region

#Region "linkRangeD_KONTR"

    ''' <summary>
    ''' Toggles the end box for the counterparty date range and moves the link after the last
    ''' visible button.
    ''' </summary>
    Private Sub linkRangeD_KONTR_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkRangeD_KONTR.LinkClicked
        If linkRangeD_KONTR.Text = "указать диапазон" Then
            lbSeparatorD_KONTR.Visible = True
            tbD_KONTR_END.Visible = True
            btnSelD_KONTR_END.Visible = True
            ChangeLinkLocation(linkRangeD_KONTR, btnSelD_KONTR_END)
            linkRangeD_KONTR.Text = "скрыть диапазон"
        Else
            lbSeparatorD_KONTR.Visible = False
            tbD_KONTR_END.Visible = False
            btnSelD_KONTR_END.Visible = False
            ChangeLinkLocation(linkRangeD_KONTR, btnSelD_KONTR)
            linkRangeD_KONTR.Text = "указать диапазон"
        End If
    End Sub

#End Region

#Region "tbD_KONTR_END_VisibleChanged"

    Private Sub tbD_KONTR_END_VisibleChanged(sender As Object, e As EventArgs) Handles tbD_KONTR_END.VisibleChanged
        ' Clears the counterparty end date only when it is hidden while its parent stays visible.
        If tbD_KONTR_END.Visible = False AndAlso tbD_KONTR_END.Parent IsNot Nothing AndAlso tbD_KONTR_END.Parent.Visible Then
            tbD_KONTR_END.Text = ""
        End If
    End Sub

#End Region

#Region "tbD_DOPSOGL"

#Region "tbD_DOPSOGL_Validating"

    ''' <summary>
    ''' Supplementary agreement date start box, handled like the other date boxes.
    ''' </summary>
    Private Sub tbD_DOPSOGL_Validating(sender As Object, e As CancelEventArgs) Handles tbD_DOPSOGL.Validating
        If Not FormatInputDateWithValidating(DirectCast(sender, TextBox)) Then e.Cancel = True
    End Sub

#End Region

#Region "tbD_DOPSOGL_TextChanged"

    Private Sub tbD_DOPSOGL_TextChanged(sender As Object, e As EventArgs) Handles tbD_DOPSOGL.TextChanged
        FiltrInputDate(DirectCast(sender, TextBox))
    End Sub

#End Region

#Region "btnSelD_DOPSOGL"

    Private Sub btnSelD_DOPSOGL_Click(sender As Object, e As EventArgs) Handles btnSelD_DOPSOGL.Click
        SelectDate(tbD_DOPSOGL)
    End Sub

#End Region

#End Region

#Region "tbD_DOPSOGL_END"

#Region "tbD_DOPSOGL_END_Validating"

    Private Sub tbD_DOPSOGL_END_Validating(sender As Object, e As CancelEventArgs) Handles tbD_DOPSOGL_END.Validating
        If Not FormatInputDateWithValidating(DirectCast(sender, TextBox)) Then e.Cancel = True
    End Sub

#End Region

#Region "tbD_DOPSOGL_END_TextChanged"

    Private Sub tbD_DOPSOGL_END_TextChanged(sender As Object, e As EventArgs) Handles tbD_DOPSOGL_END.TextChanged
        FiltrInputDate(DirectCast(sender, TextBox))
    End Sub

#End Region

#Region "btnSelD_DOPSOGL_END"

    Private Sub btnSelD_DOPSOGL_END_Click(sender As Object, e As EventArgs) Handles btnSelD_DOPSOGL_END.Click
        SelectDate(tbD_DOPSOGL_END)
    End Sub

#End Region

#End Region

#Region "linkRangeD_DOPSOGL"

    ''' <summary>
    ''' Toggles the supplementary agreement date range using the same caption comparison.
    ''' </summary>
    Private Sub linkRangeD_DOPSOGL_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkRangeD_DOPSOGL.LinkClicked
        If linkRangeD_DOPSOGL.Text = "указать диапазон" Then
            lbSeparatorD_DOPSOGL.Visible = True
            tbD_DOPSOGL_END.Visible = True
            btnSelD_DOPSOGL_END.Visible = True
            ChangeLinkLocation(linkRangeD_DOPSOGL, btnSelD_DOPSOGL_END)
            linkRangeD_DOPSOGL.Text = "скрыть диапазон"
        Else
            lbSeparatorD_DOPSOGL.Visible = False
            tbD_DOPSOGL_END.Visible = False
            btnSelD_DOPSOGL_END.Visible = False
            ChangeLinkLocation(linkRangeD_DOPSOGL, btnSelD_DOPSOGL)
            linkRangeD_DOPSOGL.Text = "указать диапазон"
        End If
    End Sub

#End Region

#Region "tbD_DOPSOGL_END_VisibleChanged"

    Private Sub tbD_DOPSOGL_END_VisibleChanged(sender As Object, e As EventArgs) Handles tbD_DOPSOGL_END.VisibleChanged
        ' Clears the supplementary agreement end date only when the range is hidden via the link.
        If tbD_DOPSOGL_END.Visible = False AndAlso tbD_DOPSOGL_END.Parent IsNot Nothing AndAlso tbD_DOPSOGL_END.Parent.Visible Then
            tbD_DOPSOGL_END.Text = ""
        End If
    End Sub

#End Region

#Region "tbD_END"

#Region "tbD_END_Validating"

    ''' <summary>
    ''' End date start box. Its range partner is tbD_END_END.
    ''' </summary>
    Private Sub tbD_END_Validating(sender As Object, e As CancelEventArgs) Handles tbD_END.Validating
        If Not FormatInputDateWithValidating(DirectCast(sender, TextBox)) Then e.Cancel = True
    End Sub

#End Region

#Region "tbD_END_TextChanged"

    Private Sub tbD_END_TextChanged(sender As Object, e As EventArgs) Handles tbD_END.TextChanged
        FiltrInputDate(DirectCast(sender, TextBox))
    End Sub

#End Region

#Region "btnSelD_END"

    Private Sub btnSelD_END_Click(sender As Object, e As EventArgs) Handles btnSelD_END.Click
        SelectDate(tbD_END)
    End Sub

#End Region

#End Region

#Region "tbD_END_END"

#Region "tbD_END_END_Validating"

    Private Sub tbD_END_END_Validating(sender As Object, e As CancelEventArgs) Handles tbD_END_END.Validating
        If Not FormatInputDateWithValidating(DirectCast(sender, TextBox)) Then e.Cancel = True
    End Sub

#End Region

#Region "tbD_END_END_TextChanged"

    Private Sub tbD_END_END_TextChanged(sender As Object, e As EventArgs) Handles tbD_END_END.TextChanged
        FiltrInputDate(DirectCast(sender, TextBox))
    End Sub

#End Region

#Region "btnSelD_END_END"

    Private Sub btnSelD_END_END_Click(sender As Object, e As EventArgs) Handles btnSelD_END_END.Click
        SelectDate(tbD_END_END)
    End Sub

#End Region

#End Region

#Region "linkRangeD_END"

    ''' <summary>
    ''' Toggles the end date range, placing the link after btnSelD_END_END when shown and after
    ''' btnSelD_END when hidden.
    ''' </summary>
    Private Sub linkRangeD_END_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkRangeD_END.LinkClicked
        If linkRangeD_END.Text = "указать диапазон" Then
            lbSeparatorD_END.Visible = True
            tbD_END_END.Visible = True
            btnSelD_END_END.Visible = True
            ChangeLinkLocation(linkRangeD_END, btnSelD_END_END)
            linkRangeD_END.Text = "скрыть диапазон"
        Else
            lbSeparatorD_END.Visible = False
            tbD_END_END.Visible = False
            btnSelD_END_END.Visible = False
            ChangeLinkLocation(linkRangeD_END, btnSelD_END)
            linkRangeD_END.Text = "указать диапазон"
        End If
    End Sub

#End Region

#Region "tbD_END_END_VisibleChanged"

    Private Sub tbD_END_END_VisibleChanged(sender As Object, e As EventArgs) Handles tbD_END_END.VisibleChanged
        ' Clears tbD_END_END only when it is hidden while its parent stays visible.
        If tbD_END_END.Visible = False AndAlso tbD_END_END.Parent IsNot Nothing AndAlso tbD_END_END.Parent.Visible Then
            tbD_END_END.Text = ""
        End If
    End Sub

#End Region

#Region "tbSUMK"

#Region "tbSUMK_Validating"

    Private Sub tbSUMK_Validating(sender As Object, e As CancelEventArgs) Handles tbSUMK.Validating
        ' The sum field uses the sum-specific formatter, which cancels leaving the box when it
        ' returns False.
        If Not FormatInputSumWithValidating(DirectCast(sender, TextBox)) Then e.Cancel = True
    End Sub

#End Region

#Region "tbSUMK_TextChanged"

    Private Sub tbSUMK_TextChanged(sender As Object, e As EventArgs) Handles tbSUMK.TextChanged
        ' Filters the sum text on every change with FiltrInputSum rather than the date filter.
        FiltrInputSum(DirectCast(sender, TextBox))
    End Sub

#End Region

#End Region

#End Region

#Region "Договор на УК"

#Region "GridDogovor"

#Region "GridDogovor_CurrentRowDoubleClick"

    ''' <summary>
    ''' Double-clicking a contract row opens it via EditDocument, like the Edit menu item.
    ''' </summary>
    Private Sub GridDogovor_CurrentRowDoubleClick(sender As Object, e As EventArgs) Handles GridDogovor.CurrentRowDoubleClick
        EditDocument()
    End Sub

#End Region

#End Region

#Region "tbPS_D_LOAD"

#Region "tbPS_D_LOAD_Validating"

    ''' <summary>
    ''' Contract load date on the UK tab, validated and filtered like the other date boxes.
    ''' </summary>
    Private Sub tbPS_D_LOAD_Validating(sender As Object, e As CancelEventArgs) Handles tbPS_D_LOAD.Validating
        If Not FormatInputDateWithValidating(DirectCast(sender, TextBox)) Then e.Cancel = True
    End Sub

#End Region

#Region "tbPS_D_LOAD_TextChanged"

    Private Sub tbPS_D_LOAD_TextChanged(sender As Object, e As EventArgs) Handles tbPS_D_LOAD.TextChanged
        FiltrInputDate(DirectCast(sender, TextBox))
    End Sub

#End Region

#Region "btnSelPS_D_LOAD"

    Private Sub btnSelPS_D_LOAD_Click(sender As Object, e As EventArgs) Handles btnSelPS_D_LOAD.Click
        SelectDate(tbPS_D_LOAD)
    End Sub

#End Region

#End Region

#Region "tbPS_D_LOAD_END"

#Region "tbPS_D_LOAD_END_Validating"

    Private Sub tbPS_D_LOAD_END_Validating(sender As Object, e As CancelEventArgs) Handles tbPS_D_LOAD_END.Validating
        If Not FormatInputDateWithValidating(DirectCast(sender, TextBox)) Then e.Cancel = True
    End Sub

#End Region

#Region "tbPS_D_LOAD_END_TextChanged"

    Private Sub tbPS_D_LOAD_END_TextChanged(sender As Object, e As EventArgs) Handles tbPS_D_LOAD_END.TextChanged
        FiltrInputDate(DirectCast(sender, TextBox))
    End Sub

#End Region

#Region "btnSelPS_D_LOAD_END"

    Private Sub btnSelPS_D_LOAD_END_Click(sender As Object, e As EventArgs) Handles btnSelPS_D_LOAD_END.Click
        SelectDate(tbPS_D_LOAD_END)
    End Sub

#End Region

#End Region

#Region "linkRangePS_D_LOAD"

    ''' <summary>
    ''' Toggles the load date range on the UK tab, with the same caption-as-state rule as the other
    ''' range links.
    ''' </summary>
    Private Sub linkRangePS_D_LOAD_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkRangePS_D_LOAD.LinkClicked
        If linkRangePS_D_LOAD.Text = "указать диапазон" Then
            lbSeparatorPS_D_LOAD.Visible = True
            tbPS_D_LOAD_END.Visible = True
            btnSelPS_D_LOAD_END.Visible = True
            ChangeLinkLocation(linkRangePS_D_LOAD, btnSelPS_D_LOAD_END)
            linkRangePS_D_LOAD.Text = "скрыть диапазон"
        Else
            lbSeparatorPS_D_LOAD.Visible = False
            tbPS_D_LOAD_END.Visible = False
            btnSelPS_D_LOAD_END.Visible = False
            ChangeLinkLocation(linkRangePS_D_LOAD, btnSelPS_D_LOAD)
            linkRangePS_D_LOAD.Text = "указать диапазон"
        End If
    End Sub

#End Region

#Region "tbPS_D_LOAD_END_VisibleChanged"

    Private Sub tbPS_D_LOAD_END_VisibleChanged(sender As Object, e As EventArgs) Handles tbPS_D_LOAD_END.VisibleChanged
        ' Clears the UK tab's end-of-range date only when the link hides it, so switching tabs
        ' keeps the value.
        If tbPS_D_LOAD_END.Visible = False AndAlso tbPS_D_LOAD_END.Parent IsNot Nothing AndAlso tbPS_D_LOAD_END.Parent.Visible Then
            tbPS_D_LOAD_END.Text = ""
        End If
    End Sub

#End Region

#End Region

End Class

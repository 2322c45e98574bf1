' Handles editing, closing or opening for editing, viewing and printing of the certificate rows in
' this MDI form, plus the context menus that route clicks to those actions. Single-row actions
' read RESIDENT_ID, PS_ID and SPR_ID from the current row. Bulk actions walk the grid's chosen
' rows and call the same shared Lock function for each row, prompting on errors. PD-level lock and
' authorise calls are passed on to FrmMDI_PD. The menus copy the enabled state, text and images
' from the main form's toolbar buttons, and the filter menu edits the shared Filter flags that
' GetFormName also reads to build the caption.
Imports BCCAS
Imports BCCAS.Security
Imports BCCAS.Data

Partial Public Class FrmMDI_SPD
    Inherits System.Windows.Forms.Form
    Implements MDI.IMDI


#Region " ПД "
    ''' <summary>
    ''' An empty grid does nothing; otherwise the whole bulk operation over the grid is handed to
    ''' FrmMDI_PD.Lock.
    ''' </summary>
    Public Sub LockPD(ByVal checkedTable As GridView, ByVal lockRecord As Boolean)
        If checkedTable.RowCount = 0 Then Exit Sub
        FrmMDI_PD.Lock(checkedTable, lockRecord)
    End Sub
    ''' <summary>
    ''' Builds the arguments from two grids: the resident comes from Table's current row, and the PD
    ''' fields come from GridPD's current row. DirectCast needs the cells to hold exactly Integer
    ''' and Date, so a DBNull in PD_ID or D_DOC would throw.
    ''' </summary>
    Public Sub AuthorisePD()

        If GridPD.RowCount = 0 Then Exit Sub

        Dim flagLoadPD_rep As Boolean
        ' True when the row has no authorisation date, False when it has one; this value is passed
        ' as the final argument to FrmMDI_PD.Authorise.
        flagLoadPD_rep = IsDBNull(GridPD.CurrentRow.Cells("PD_D_AUTHORISE").Value)


        FrmMDI_PD.Authorise(DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer),
                            DirectCast(GridPD.CurrentRow.Cells("PD_ID").Value, Integer),
                            GridPD.CurrentRow.Cells("N_GTD").Value.ToString,
                            DirectCast(GridPD.CurrentRow.Cells("D_DOC").Value, Date),
                            flagLoadPD_rep)

    End Sub

    ''' <summary>
    ''' Bulk overload: authoriseRecord is passed through unchanged, and an empty grid is a no-op.
    ''' </summary>
    Public Sub AuthorisePD(ByVal checkedTable As GridView, ByVal authoriseRecord As Boolean)
        If checkedTable.RowCount = 0 Then Exit Sub
        FrmMDI_PD.Authorise(checkedTable, authoriseRecord)
    End Sub
#End Region

    ''' <summary>
    ''' Both grids must have rows, because the PD id comes from GridPD while the other ids come from
    ''' GridSPD. The `Or` evaluates both counts, and either count being zero exits.
    ''' </summary>
    Public Sub Edit() Implements MDI.IMDI.Edit
        If GridSPD.RowCount = 0 Or GridPD.RowCount = 0 Then Exit Sub
        Dim residentID As Integer = DirectCast(GridSPD.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
        Dim psID As Integer = DirectCast(GridSPD.CurrentRow.Cells("PS_ID").Value, Integer)
        Dim sprID As Integer = DirectCast(GridSPD.CurrentRow.Cells("SPR_ID").Value, Integer)
        Dim pdID As Integer = DirectCast(GridPD.CurrentRow.Cells("PD_ID").Value, Integer)

        Dim frm As Form = Nothing

        ' Compares the ToString form, so a numeric or text column both match. The codes agree with
        ' the Add calls in the context menu: "0", "1" and "2" are passed by the 258, 138 and 181
        ' menu items.
        Select Case GridSPD.CurrentRow.Cells("PRIZ_138").Value.ToString()
            Case "0"
                frm = New FrmSPR_CONFIRMD(Action.Edit, residentID, psID, sprID, pdID)
            Case "1"
                frm = New FrmSPR_CONFIRMD_138I(Action.Edit, residentID, psID, sprID, pdID)
            Case "2"
                ' This form type receives 0 for both psID and sprID; only the resident and PD ids
                ' are passed from the row.
                frm = New FrmSPR_CONFIRMD_181I(Action.Edit, residentID, 0, 0, pdID)
            Case Else
                Throw New InvalidOperationException("Неизвестная форма СПД: " & GridSPD.CurrentRow.Cells("PRIZ_138").Value & ".")
        End Select

        ' ShowDialog does not dispose the form when it closes, so Using releases it after the
        ' modal dialog returns.
        Using frm
            frm.ShowDialog()
        End Using

    End Sub

    Public Sub Lock() Implements MDI.IMDI.Lock
        If Table.RowCount = 0 Then Exit Sub
        ' A null PR_CLOSE means the row is currently open, so this call closes it; a non-null
        ' value makes it open the row instead. The menu item is therefore a toggle.
        Dim lockRecord As Boolean = IsDBNull(Table.CurrentRow.Cells("PR_CLOSE").Value)
        Dim status As OperationStatus
        Dim errorMsg As String = Nothing

        Dim residentID As Integer = DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
        Dim psID As Integer = DirectCast(Table.CurrentRow.Cells("PS_ID").Value, Integer)
        Dim sprID As Integer = DirectCast(Table.CurrentRow.Cells("SPR_ID").Value, Integer)
        Dim sprDate As Date = DirectCast(Table.CurrentRow.Cells("D_PRED").Value, Date)

        ' A literal False is passed for the ByRef canIgnore, so VB uses a temporary and the ignore
        ' flag is lost. As a result, the single-row path reports every failure, including the
        ' ignorable one.
        status = Lock(residentID, psID, sprID, sprDate, lockRecord, False, errorMsg)
        If status = OperationStatus.OK Then
            MDI.EditDocument(MDI.MDIForm.SPD)
        Else
            Message.ByType(status, errorMsg, Text)
        End If
    End Sub
    ''' <summary>
    ''' Processes each chosen row in list order with a progress bar. Retry repeats the same row,
    ''' Abort stops the loop, and Ignore (or a status the shared Lock marks as ignorable) moves on.
    ''' The cursor, progress bar and EditDocument refresh run after the loop whichever way it ends.
    ''' </summary>
    Public Sub Lock(ByVal checkedTable As GridView, ByVal lockRecord As Boolean)


        Dim checkedRows As List(Of DataGridViewRow) = checkedTable.ChosenRows
        Dim index As Integer = 0
        Dim status As OperationStatus

        Dim isIgnore As Boolean
        Dim errorMsg As String

        Cursor = Cursors.WaitCursor
        Progress.Value = 0
        Progress.Maximum = checkedRows.Count - 1
        Progress.Visible = True

        While index < checkedRows.Count
            ' Reset on every pass so a message from an earlier row cannot carry over into this
            ' row's prompt.
            errorMsg = Nothing
            status = Lock(DirectCast(checkedRows(index).Cells("RESIDENT_ID").Value, Integer),
                          DirectCast(checkedRows(index).Cells("PS_ID").Value, Integer),
                          DirectCast(checkedRows(index).Cells("SPR_ID").Value, Integer),
                          DirectCast(checkedRows(index).Cells("D_PRED").Value, Date),
                          lockRecord, isIgnore, errorMsg)

            ' isIgnore comes back True only for return code 20. Such rows are skipped silently,
            ' with no prompt.
            If status <> OperationStatus.OK AndAlso isIgnore = False Then
                ' Moves the grid's current row to the failing record so the user can see which one
                ' the prompt refers to.
                checkedTable.SetCurrentRow(checkedRows(index).Index)
                ' Ignore has no branch here, so it falls through to advance the index just like a
                ' success.
                Select Case Message.AbortRetryIgnore(errorMsg, Text, status)
                    Case DialogResult.Retry
                        ' Continue While skips the increment below, so the same row is sent to the
                        ' procedure again and the progress bar does not step.
                        Continue While
                    Case DialogResult.Abort
                        Exit While
                End Select
            End If
            index += 1
            Progress.PerformStep()
        End While
        Cursor = Cursors.Default
        Progress.Visible = False
        MDI.EditDocument(MDI.MDIForm.SPD)

    End Sub
    ''' <summary>
    ''' Returns OperationStatus.OK only when the stored procedure returns 0. Any other outcome
    ''' leaves the Error result set on the first line and fills errorMsg. The permission check runs
    ''' before any database call.
    ''' </summary>
    Private Shared Function Lock(ByVal residentID As Integer,
                                 ByVal psID As Integer,
                                 ByVal sprID As Integer,
                                 ByVal sprDate As Date,
                                 ByVal lockRecord As Boolean,
                                 ByRef canIgnore As Boolean,
                                 ByRef errorMsg As String) As OperationStatus

        Lock = OperationStatus.Error
        canIgnore = False
        errorMsg = Nothing

        If Current.User.CanOpenClose = False Then
            errorMsg = "У пользователя отсутствуют права на открытие / закрытие документов для редактирования."
            ' This early exit returns the bare message, without the prefix that is built at the
            ' end of the function.
            Return OperationStatus.Error
        End If

        Dim cmd As SqlClient.SqlCommand
        cmd = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_CLOSE_OPEN_SPD", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        cmd.Parameters.AddWithValue("@PS_ID", psID)
        cmd.Parameters.AddWithValue("@SPR_ID", sprID)
        cmd.Parameters.AddWithValue("@UID", Current.User.UID)
        ' CObj makes both branches of If share the Object type. "*" is sent to close the record,
        ' and DBNull is sent to open it.
        cmd.Parameters.AddWithValue("@PR_CLOSE", If(lockRecord, "*", CObj(DBNull.Value)))

        Dim info As ExecuteInfo = Sql.ExecuteCommand(cmd)

        Select Case info.Status
            Case ExecuteCommandStatus.OK
                ' Code 20 is the only case that sets canIgnore. Any code not listed falls to Case
                ' Else, which includes the number in the message.
                Select Case info.ReturnValue
                    Case 0
                        Return OperationStatus.OK

                    Case 10
                        errorMsg = "Внутренняя ошибка"

                    Case 15
                        errorMsg = "Справка не найдена"

                    Case 20
                        errorMsg = "Справка была удалена"
                        canIgnore = True

                    Case 100
                        errorMsg = "Ошибка при регистрации события"

                    Case Else
                        errorMsg = "Необработанный код возврата: " + CStr(info.ReturnValue)

                End Select
            Case ExecuteCommandStatus.NotConnected
                errorMsg = Message.Text.NoConnect + " " + info.Error.Message
            Case ExecuteCommandStatus.ExceptionOnExecuteCommand
                errorMsg = Message.Text.ExecuteError + " " + info.Error.Message
        End Select


        ' Every failure after the database call ends here, and the detail text becomes {3}.
        ' Example: closing sprID 57 with return code 15 gives "Ошибка при закрытии информации ...
        ' № 57 от <sprDate>. Справка не найдена.". An ExecuteCommandStatus not listed above leaves
        ' {3} empty. The function then returns the Error value assigned at entry.
        errorMsg = String.Format("Ошибка при {0} информации для редактирования Справки о подтверждающих документах № {1} от {2:dd.MM.yyyy}. {3}.",
                                 If(lockRecord, "закрытии", "открытии"),
                                 sprID,
                                 sprDate,
                                 errorMsg)

    End Function

    ''' <summary>
    ''' Shows a viewer window without blocking, then asks the shared report routine for the same
    ''' row. View passes 0 as the first argument and Print passes 1; the other arguments are
    ''' identical.
    ''' </summary>
    Public Sub View() Implements MDI.IMDI.View
        If Table.RowCount = 0 Then Exit Sub
        Dim residentID As Integer = DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
        Dim psID As Integer = DirectCast(Table.CurrentRow.Cells("PS_ID").Value, Integer)
        Dim sprID As Integer = DirectCast(Table.CurrentRow.Cells("SPR_ID").Value, Integer)

        Dim viewer As New FrmReportViewer
        viewer.Text = "Справка о подтверждающих документах"
        viewer.Show()

        FrmReportViewer.Print_SPR_CONFIRM(0, residentID, psID, sprID, "", "", 1)
    End Sub
    Public Sub Print() Implements MDI.IMDI.Print
        If Table.RowCount = 0 Then Exit Sub
        Dim residentID As Integer = DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
        Dim psID As Integer = DirectCast(Table.CurrentRow.Cells("PS_ID").Value, Integer)
        Dim sprID As Integer = DirectCast(Table.CurrentRow.Cells("SPR_ID").Value, Integer)
        FrmReportViewer.Print_SPR_CONFIRM(1, residentID, psID, sprID, "", "", 1)
    End Sub
    ''' <summary>
    ''' Syncs the check marks from the shared Filter flags each time the menu opens, so the click
    ''' handler can rely on Checked matching the current Filter.
    ''' </summary>
    Private Sub SPDContextMenuFilter_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles SPDContextMenuFilter.Opening
        menuFilterAll.Checked = (Filter = FilterSPD.All)
        menuFilterCurrentUK.Checked = Filter.HasFlag(FilterSPD.CurrentUK)
        ' The law-options parent shows as checked when any one of its three flags is set.
        menuFilterLawOptions.Checked = (Filter And (FilterSPD.I_181 Or FilterSPD.I_138 Or FilterSPD.P_258)) <> 0
        menuFilter181.Checked = Filter.HasFlag(FilterSPD.I_181)
        menuFilter138.Checked = Filter.HasFlag(FilterSPD.I_138)
        menuFilter258.Checked = Filter.HasFlag(FilterSPD.P_258)
        menuFilterKOR.Checked = Filter.HasFlag(FilterSPD.KOR)
        menuFilterNoAuthorise.Checked = Filter.HasFlag(FilterSPD.NoAuthorise)
    End Sub
    ''' <summary>
    ''' Handles clicks from the top-level filter menu and from the law-options submenu. Flags are
    ''' grouped so that a click replaces only the flags in its own group.
    ''' </summary>
    Private Sub SPDContextMenuFilter_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles SPDContextMenuFilter.ItemClicked, menuFilterLawOptions.DropDownItemClicked


        ' -1 marks "no recognised item", for example the law-options parent itself. When it stays
        ' -1, nothing is changed or refreshed.
        Dim filterActionMask As FilterSPD = CType(-1, FilterSPD)
        Dim FILTER_AVTOMAT As FilterSPD = FilterSPD.CurrentUK
        Dim FILTER_LAW_OPTIONS As FilterSPD = FilterSPD.I_181 Or FilterSPD.I_138 Or FilterSPD.P_258
        Dim FILTER_KOR As FilterSPD = FilterSPD.KOR
        Dim FILTER_NO_AUTHORISE As FilterSPD = FilterSPD.NoAuthorise

        Select Case e.ClickedItem.Name
            Case menuFilterAll.Name
                filterActionMask = FilterSPD.All

            Case menuFilterCurrentUK.Name
                filterActionMask = FilterSPD.CurrentUK

            Case menuFilter181.Name
                filterActionMask = FilterSPD.I_181

            Case menuFilter138.Name
                filterActionMask = FilterSPD.I_138

            Case menuFilter258.Name
                filterActionMask = FilterSPD.P_258

            Case menuFilterKOR.Name
                filterActionMask = FilterSPD.KOR

            Case menuFilterNoAuthorise.Name
                filterActionMask = FilterSPD.NoAuthorise
        End Select

        If filterActionMask <> CType(-1, FilterSPD) Then
            If filterActionMask = FilterSPD.All Then
                Filter = FilterSPD.All
            Else

                ' Finds the group that contains the clicked flag. The And result is converted to
                ' Boolean, so any nonzero overlap counts as a match. Every flag a menu item can
                ' set belongs to one of these four groups, and All is handled before this point.
                Dim FILTER_ORDER As FilterSPD = {FILTER_AVTOMAT,
                               FILTER_LAW_OPTIONS,
                               FILTER_KOR,
                               FILTER_NO_AUTHORISE}.First(Function(filterFlag) filterActionMask And filterFlag)

                ' Checked still holds the state that the Opening handler set, so clicking an
                ' already checked item clears its whole group.
                If CType(e.ClickedItem, ToolStripMenuItem).Checked Then
                    Filter = Filter And Not FILTER_ORDER
                Else
                    ' Example: Filter = CurrentUK Or I_138 and the user clicks 181; the group is
                    ' the law options, so Filter becomes I_181 Or CurrentUK. The three law forms
                    ' are therefore mutually exclusive.
                    Filter = filterActionMask Or (Filter And Not FILTER_ORDER)
                End If
            End If

            ' The grid is reloaded with the new Filter before the document is reselected in the
            ' MDI.
            RefreshSPD(RowSelect.DoNotSelect, Nothing, Nothing, Nothing)
            MDI.SelectDocument(MDI.MDIForm.SPD)
        End If

    End Sub
    ''' <summary>
    ''' Builds the caption from Filter. Every fragment ends with a comma and two spaces, which the
    ''' final Substring removes.
    ''' </summary>
    Public Shared Function GetFormName() As String
        Dim formName As String = Nothing
        If Filter = FilterSPD.All Then
            formName = "Справки о подтверждающих документах"
        Else
            Dim filterName As String = ""
            If Filter.HasFlag(FilterSPD.CurrentUK) = True Then
                filterName &= "по текущему УК,  "
            End If
            ' The ElseIf chain takes only one law form, checked in the order 181, 138, 258,
            ' matching the exclusive grouping in the click handler.
            If Filter.HasFlag(FilterSPD.I_181) = True Then
                filterName &= "по форме 181-И,  "
            ElseIf Filter.HasFlag(FilterSPD.I_138) = True Then
                filterName &= "по форме 138-И,  "
            ElseIf Filter.HasFlag(FilterSPD.P_258) = True Then
                filterName &= "по форме 258-П,  "
            End If
            If Filter.HasFlag(FilterSPD.KOR) = True Then
                filterName &= "с корректировкой,  "
            End If
            If Filter.HasFlag(FilterSPD.NoAuthorise) = True Then
                filterName &= "неавторизованные,  "
            End If
            ' Example: CurrentUK Or KOR builds "по текущему УК,  с корректировкой,  " and trimming
            ' 3 characters gives "СПД  -  по текущему УК,  с корректировкой".
            formName = "СПД  -  " + filterName.Substring(0, filterName.Length - 3)
        End If
        Return formName
    End Function


    ''' <summary>
    ''' Copies the state of the main toolbar buttons, so the context menu offers exactly what the
    ''' toolbar currently allows for the selected row.
    ''' </summary>
    Private Sub SPDContextMenu_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles SPDContextMenu.Opening

        SPDMenuAdd.Enabled = VK.FFrmMain.btnAdd.Enabled
        SPDMenuEdit.Enabled = VK.FFrmMain.btnEdit.Enabled
        SPDMenuEdit.Text = VK.FFrmMain.btnEdit.Text
        SPDMenuDelete.Enabled = VK.FFrmMain.btnDelete.Enabled

        SPDMenuAdd.Image = VK.FFrmMain.btnAdd.Image
        SPDMenuEdit.Image = VK.FFrmMain.btnEdit.Image
        SPDMenuDelete.Image = VK.FFrmMain.btnDelete.Image

        SPDMenuLock.Enabled = VK.FFrmMain.btnCloseOpen.Enabled
        SPDMenuLock.Text = VK.FFrmMain.btnCloseOpen.Text

        SPDMenuAuthorisation.Visible = VK.FFrmMain.btnAuthorization.Enabled

        SPDMenuAuthorisation.Text = VK.FFrmMain.btnAuthorization.Text

        SPDMenuLock.Image = VK.FFrmMain.btnCloseOpen.Image
        SPDMenuAuthorisation.Image = VK.FFrmMain.btnAuthorization.Image

        ' The bulk submenu checks permissions directly rather than reading the toolbar, since bulk
        ' operations do not depend on the current row.
        If Table.ChosenRowCount > 0 Then
            SPDMenuMass.Text = "Операции с выбранными объектами (" & Table.ChosenRowCount & ")"
            SPDMenuMass.Enabled = True

            SPDMenuMassDelete.Enabled = MDI.IsAccess(MDI.MDIForm.SPD, User.Access.Delete)
            SPDMenuMassLock.Enabled = Current.User.CanOpenClose
            SPDMenuMassUnlock.Enabled = Current.User.CanOpenClose
            SPDMenuMassAuthorisation.Enabled = MDI.IsAccess(MDI.MDIForm.SPD, User.Access.Authorise)
            SPDMenuMassUnauthorisation.Enabled = MDI.IsAccess(MDI.MDIForm.SPD, User.Access.Authorise)

        Else
            SPDMenuMass.Text = "Операции с выбранными объектами"
            SPDMenuMass.Enabled = False
        End If

        SPDMenuView.Enabled = VK.FFrmMain.btnView.Enabled
        SPDMenuPrint.Enabled = VK.FFrmMain.btnPrint.Enabled

        SPDMenuView.Image = VK.FFrmMain.btnView.Image
        SPDMenuPrint.Image = VK.FFrmMain.btnPrint.Image

        ' The hit test only decides whether the copy item appears. The text that is copied is
        ' taken from CurrentCell, not from the cell under the menu.
        Dim clientPoint = Table.PointToClient(SPDContextMenu.Location) 'координата ТОЧКИ 0,0  относительно ЭКРАНА
        Dim hti As DataGridView.HitTestInfo = Table.HitTest(clientPoint.X, clientPoint.Y)
        If hti.ColumnIndex >= 0 AndAlso hti.RowIndex >= 0 AndAlso Table.RowCount > 0 AndAlso (TypeOf Table.CurrentCell Is DataGridViewTextBoxCell) AndAlso Not String.IsNullOrWhiteSpace(Table.CurrentCell.FormattedValue) Then
            Dim value As String = Table.CurrentCell.FormattedValue.ToString
            ' Only the caption is cut to 50 characters. Tag keeps the full value, and the click
            ' handler copies that full value to the clipboard.
            If value.Length <= 50 Then
                SPDMenuCopyValue.Text = $"Копировать «{value}»"
            Else
                SPDMenuCopyValue.Text = $"Копировать «{value.Substring(0, 50)} ... »"
            End If
            SPDMenuCopyValue.Tag = value
            SPDMenuCopyValue.Visible = True
        Else
            SPDMenuCopyValue.Visible = False
        End If


        SPDMenuFilter.Enabled = True

        SPDMenuSearch.Enabled = Table.RowCount > 0
        SPDMenuSearch.Image = VK.FFrmMain.btnFind.Image

        SPDMenuFilter.Image = VK.FFrmMain.btnFilter.Image

    End Sub

    ''' <summary>
    ''' Setting Cancel on an empty grid stops the menu from opening. This matters because the lines
    ''' below read cells of CurrentRow.
    ''' </summary>
    Private Sub PDContextMenu_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles PDContextMenu.Opening
        If GridPD.RowCount = 0 Then
            e.Cancel = True
            Exit Sub
        End If


        PDMenuAdd.Enabled = VK.FFrmMain.btnAdd.Enabled
        PDMenuEdit.Enabled = VK.FFrmMain.btnEdit.Enabled
        ' The edit caption follows the prefix of the toolbar text. PDMenuExclude is enabled only
        ' when that toolbar text begins with the edit wording.
        PDMenuEdit.Text = If(VK.FFrmMain.btnEdit.Text.StartsWith("Просмотреть"), "Просмотреть документ", "Изменить документ")
        PDMenuExclude.Enabled = VK.FFrmMain.btnEdit.Text.StartsWith("Изменить")
        ' Delete needs Delete access and a PD that is not closed. `And` evaluates both sides, and
        ' CurrentRow is safe here because of the empty-grid check above.
        PDMenuDelete.Enabled = MDI.IsAccess(MDI.MDIForm.PD, User.Access.Delete) And
                               IsDBNull(GridPD.CurrentRow.Cells("PD_PR_CLOSE").Value)

        PDMenuAdd.Image = VK.FFrmMain.btnAdd.Image
        PDMenuEdit.Image = VK.FFrmMain.btnEdit.Image
        PDMenuDelete.Image = VK.FFrmMain.btnDelete.Image

        PDMenuLock.Enabled = VK.FFrmMain.btnCloseOpen.Enabled
        PDMenuLock.Text = If(Not IsDBNull(GridPD.CurrentRow.Cells("PD_PR_CLOSE").Value), "Открыть документ для редактирования", "Закрыть документ для редактирования")

        ' Authorisation is offered only for a PD that has a load date, on top of the toolbar
        ' button being enabled.
        PDMenuAuthorisation.Visible = (VK.FFrmMain.btnAuthorization.Enabled And
                                      Not IsDBNull(GridPD.CurrentRow.Cells("PD_D_LOAD").Value))

        PDMenuAuthorisation.Text = If(IsDBNull(GridPD.CurrentRow.Cells("PD_D_AUTHORISE").Value), "Авторизовать документ", "Отменить авторизацию документа")


        ' The icons are chosen from the captions just set, so they always match the lock and
        ' authorise direction shown to the user.
        PDMenuLock.Image = If(PDMenuLock.Text.StartsWith("Открыть"), My.Resources.img_actionUNLOCK_24x24, My.Resources.img_actionLOCK_24x24)
        PDMenuAuthorisation.Image = If(PDMenuAuthorisation.Text.StartsWith("Отменить"), My.Resources.img_actionUNVERIFY_24x24, My.Resources.img_actionVERIFY_24x24)

        If GridPD.ChosenRowCount > 0 Then
            PDMenuMass.Text = "Операции с выбранными объектами (" & GridPD.ChosenRowCount & ")"
            PDMenuMass.Enabled = True
            ' When rows are chosen, this replaces the earlier Exclude state with an
            ' Authorise-permission check.
            PDMenuExclude.Enabled = MDI.IsAccess(MDI.MDIForm.PD, User.Access.Authorise)
            PDMenuMassDelete.Enabled = MDI.IsAccess(MDI.MDIForm.PD, User.Access.Delete)
            PDMenuMassLock.Enabled = Current.User.CanOpenClose
            PDMenuMassUnlock.Enabled = Current.User.CanOpenClose
            PDMenuMassAuthorisation.Enabled = MDI.IsAccess(MDI.MDIForm.PD, User.Access.Authorise)
            PDMenuMassUnauthorisation.Enabled = MDI.IsAccess(MDI.MDIForm.PD, User.Access.Authorise)

        Else
            PDMenuMass.Text = "Операции с выбранными объектами"
            PDMenuMass.Enabled = False
        End If

        ' Unlike the certificate menu, this uses the grid's last clicked cell rather than a hit
        ' test at the menu's position.
        If Not GridPD.LastCellMouseClick Is Nothing AndAlso
           TypeOf GridPD.LastCellMouseClick Is DataGridViewTextBoxCell AndAlso
           Not String.IsNullOrWhiteSpace(GridPD.LastCellMouseClick.FormattedValue) Then
            Dim value As String = GridPD.LastCellMouseClick.FormattedValue.ToString
            If value.Length <= 50 Then
                PDMenuCopyValue.Text = $"Копировать «{value}»"
            Else
                PDMenuCopyValue.Text = $"Копировать «{value.Substring(0, 50)} ... »"
            End If
            PDMenuCopyValue.Tag = value
            PDMenuCopyValue.Visible = True
        Else
            PDMenuCopyValue.Visible = False
        End If


        PDMenuSearch.Enabled = GridPD.RowCount > 0
        PDMenuLog.Enabled = GridPD.RowCount > 0

        PDMenuSearch.Image = VK.FFrmMain.btnFind.Image
    End Sub

    Private Sub SPDContextMenu_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles SPDContextMenu.ItemClicked, SPDContextMenuAdd.ItemClicked, SPDMenuMass.DropDownItemClicked
        ' The menu is hidden only for leaf items; an item that opens a submenu leaves the menu
        ' open so the submenu stays visible.
        If Not TypeOf e.ClickedItem Is ToolStripMenuItem OrElse Not CType(e.ClickedItem, ToolStripMenuItem).HasDropDownItems Then
            SPDContextMenu.Hide()
        End If

        Select Case e.ClickedItem.Name

            ' The codes passed to Add are the same PRIZ_138 values that Edit uses to choose the
            ' editing form.
            Case SPDMenuAdd181.Name
                Add("2")
            Case SPDMenuAdd138.Name
                Add("1")
            Case SPDMenuAdd258.Name
                Add("0")
            Case SPDMenuAddPD.Name
                AddPD()
            Case SPDMenuEdit.Name
                Edit()
            Case SPDMenuDelete.Name
                Delete()

            Case SPDMenuLock.Name
                Lock()
            Case SPDMenuAuthorisation.Name
                Authorise()

            Case SPDMenuMassDelete.Name
                Delete(Table)
            Case SPDMenuMassLock.Name
                Lock(Table, True)
            Case SPDMenuMassUnlock.Name
                Lock(Table, False)
            Case SPDMenuMassAuthorisation.Name
                Authorise(Table, True)
            Case SPDMenuMassUnauthorisation.Name
                Authorise(Table, False)

            Case SPDMenuView.Name
                View()
            Case SPDMenuPrint.Name
                Print()


            ' Copies the full cell value kept in Tag, not the caption, which may have been cut to
            ' 50 characters.
            Case SPDMenuCopyValue.Name
                Clipboard.SetText(SPDMenuCopyValue.Tag.ToString)

            Case SPDMenuSearch.Name
                Table.OpenFindForm()

        End Select

    End Sub
End Class

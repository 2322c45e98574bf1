' Handles document actions for the confirming-documents window: closing and opening records for
' editing (singly and in bulk), excluding a document from its certificate, viewing and printing
' that certificate, the list filter menu, and the grid context menu. Each record operation calls a
' stored procedure and turns its return code into an OperationStatus plus a message. Single-row
' actions show that message directly. The bulk loop asks Abort/Retry/Ignore on each failure. The
' filter handlers keep the shared Filter flags in step with the menu checks, then reload the grid.
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Security

Partial Public Class FrmMDI_PD
    Inherits System.Windows.Forms.Form
    Implements MDI.IMDI

    ''' <summary>
    ''' Excludes one document from its certificate through dbo.SPR_CONFIRM_EXCLUDE_PD_FROM_SPR. On
    ''' return code 0 it returns Success at once, leaving errorMsg Nothing. Codes 20 and 30 give
    ''' Warning. Every other outcome stays Error. Any non-success result replaces errorMsg with a
    ''' sentence naming the document number and date, with the specific reason appended. canIgnore
    ''' is set for codes 15 and 20 so a bulk caller can skip those rows silently.
    ''' </summary>
    Private Shared Function Exclude(residentID As Integer,
                                    pdID As Integer,
                                    pdNumber As String,
                                    pdDate As Date,
                                    ByRef canIgnore As Boolean,
                                    ByRef errorMsg As String) As OperationStatus

        ' Defaults are set first so that every early exit and every unlisted return code reports
        ' Error with canIgnore False.
        Exclude = OperationStatus.Error
        canIgnore = False
        errorMsg = Nothing

        ' Checks edit rights before any database call, so a user without them never reaches the
        ' procedure.
        If (Not MDI.IsAccess(MDI.MDIForm.PD, User.Access.Edit)) Then
            errorMsg = "У пользователя отсутствуют права на изменение сведений Подтверждающих документов Клиентов Банка."
            Exclude = OperationStatus.Error
            Exit Function
        End If

        Dim command As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_EXCLUDE_PD_FROM_SPR", CommandType.StoredProcedure)
        command.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        command.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        command.Parameters.AddWithValue("@PD_ID", pdID)
        command.Parameters.AddWithValue("@UID", Current.User.UID)

        Dim info As ExecuteInfo = Sql.ExecuteCommand(command)
        Select Case info.Status
            Case ExecuteCommandStatus.Success
                ' ReturnValue is compared without CInt here, unlike the locking routine below.
                Select Case info.ReturnValue
                    Case 0
                        'Успешно
                        Return OperationStatus.Success

                    Case 10 'Внутренняя ошибка
                        errorMsg = "Внутренняя ошибка"

                    Case 15 '"Документ не найден"
                        errorMsg = "Документ не найден"
                        ' Status stays Error, but canIgnore lets a bulk run treat a missing
                        ' document as done.
                        canIgnore = True

                    Case 20 'Документ не входит в справку
                        errorMsg = "Документ не входит в справку"
                        Exclude = OperationStatus.Warning
                        canIgnore = True

                    Case 30 'Документ закрыт для редактирования
                        errorMsg = "Документ закрыт для редактирования"
                        Exclude = OperationStatus.Warning

                    Case 100 'Ошибка при регистрации события
                        errorMsg = "Ошибка при регистрации события"

                    Case Else
                        errorMsg = "Необработанный код возврата: " & info.ReturnValue
                End Select

            Case ExecuteCommandStatus.NoConnect
                errorMsg = Message.Text.NoConnect & " " & info.Error.Message

            Case ExecuteCommandStatus.ExecuteError
                errorMsg = Message.Text.ExecuteError & " " & info.Error.Message
        End Select
        ' Wraps whatever reason was set above. For example, number "123" dated 5 March 2021 with
        ' code 30 yields "…документ «123» от 05.03.2021. Документ закрыт для редактирования.". An
        ' empty number drops the quoted part.
        errorMsg = $"Невозможно исключить из справки Подтверждающий документ{If(String.IsNullOrEmpty(pdNumber), "", " «" & pdNumber & "»")} от {pdDate:dd.MM.yyyy}. {errorMsg}."
    End Function

    '----- Блокировка / разблокировка для редактирования ----- начало
    Public Sub Lock() Implements MDI.IMDI.Lock
        ' Nothing to toggle on an empty grid.
        If Table.RowCount = 0 Then Exit Sub
        ' PR_CLOSE being DBNull means the row is currently open, so this action closes it; a
        ' non-null value reopens it. The single menu command therefore toggles the state.
        Dim lockRecord = IsDBNull(Table.CurrentRow.Cells("PR_CLOSE").Value)
        Lock(DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer), DirectCast(Table.CurrentRow.Cells("PD_ID").Value, Integer), Table.CurrentRow.Cells("N_GTD").Value.ToString, DirectCast(Table.CurrentRow.Cells("D_DOC").Value, Date), lockRecord)
    End Sub
    ''' <summary>
    ''' Single-row wrapper. On Success it asks the MDI to refresh the document view. Otherwise it
    ''' shows the message with a severity that matches the returned status.
    ''' </summary>
    Public Function Lock(residentID As Integer, pdID As Integer, pdNumber As String, pdDate As Date, lockRecord As Boolean) As Boolean
        Dim status As OperationStatus, errorMsg As String = Nothing
        ' The ignore flag is irrelevant for one row, so a literal is passed and its result
        ' discarded.
        status = Lock(residentID, pdID, pdNumber, pdDate, lockRecord, False, errorMsg)
        If (status = OperationStatus.Success) Then
            MDI.EditDocument(MDI.MDIForm.PD)
            Lock = True
        Else
            Message.ByType(status, errorMsg, Text)
            Lock = False
        End If
    End Function
    ''' <summary>
    ''' Bulk close/open over the rows chosen in checkedTable. Rows are processed in order. A failed
    ''' row becomes the current row and the user picks Abort (stop here), Retry (same row again,
    ''' because row is not advanced) or Ignore (move on). Rows the server reports as not found pass
    ''' without a prompt.
    ''' </summary>
    Public Sub Lock(checkedTable As GridView, lockRecord As Boolean)
        Dim rows As System.Collections.Generic.List(Of DataGridViewRow) = checkedTable.ChosenRows

        Dim row As Integer = 0, canIgnore As Boolean
        Cursor = Cursors.WaitCursor
        Progress.Value = 0
        ' The bar's range is zero-based, so with 5 chosen rows Maximum is 4 and each completed row
        ' steps it once.
        Progress.Maximum = rows.Count - 1
        Progress.Visible = True
        While row < rows.Count
            Dim errorMsg As String = Nothing
            ' The resident comes from the MDI's current selection rather than from the row, so
            ' every chosen row is sent under the same resident.
            Dim status As OperationStatus = Lock(MDI.CurrentID.RESIDENT_ID, DirectCast(rows(row).Cells("PD_ID").Value, Integer), rows(row).Cells("N_GTD").Value.ToString, DirectCast(rows(row).Cells("D_DOC").Value, Date), lockRecord, canIgnore, errorMsg)
            If status = OperationStatus.Success OrElse canIgnore Then
                'Успешно
            Else
                checkedTable.SetCurrentRow(rows(row).Index)
                ' Only Abort and Retry are handled; Ignore and any other result fall through to
                ' advance to the next row.
                Select Case Message.AbortRetryIgnore(errorMsg, Text, status)
                    Case DialogResult.Abort
                        Exit While
                    Case DialogResult.Retry
                        Continue While
                End Select
            End If
            row += 1
            Progress.PerformStep()
        End While
        Cursor = Cursors.Default
        Progress.Visible = False
        ' The view is refreshed once after the whole run, whether it finished or was aborted.
        MDI.EditDocument(MDI.MDIForm.PD)
    End Sub

    ''' <summary>
    ''' Sets or clears the edit lock through dbo.SPR_CONFIRM_CLOSE_OPEN. The flow mirrors Exclude: a
    ''' rights check, then return code mapping, then a wrapped message. There are no Warning
    ''' outcomes, and only code 15 is ignorable.
    ''' </summary>
    Private Shared Function Lock(residentID As Integer,
                                    pdID As Integer,
                                    pdNumber As String,
                                    pdDate As Date,
                                    lockRecord As Boolean,
                                    ByRef canIgnore As Boolean,
                                    ByRef errorMsg As String) As OperationStatus

        Lock = OperationStatus.Error
        canIgnore = False
        errorMsg = Nothing

        ' Closing and opening need their own permission, separate from the edit right that Exclude
        ' checks.
        If (Not Current.User.CanOpenClose) Then
            errorMsg = "У пользователя отсутствуют права на открытие / закрытие документов для редактирования."
            Lock = OperationStatus.Error
            Exit Function
        End If

        Dim command As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_CLOSE_OPEN", CommandType.StoredProcedure)
        command.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        command.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        command.Parameters.AddWithValue("@PD_ID", pdID)
        command.Parameters.AddWithValue("@UID", Current.User.UID)
        ' "*" marks the record closed and DBNull opens it, matching how the grid's PR_CLOSE column
        ' is read in Lock().
        command.Parameters.AddWithValue("@PR_CLOSE", If(lockRecord, "*", System.DBNull.Value))

        Dim info As ExecuteInfo = Sql.ExecuteCommand(command)
        Select Case info.Status
            Case ExecuteCommandStatus.Success
                Select Case CInt(info.ReturnValue)
                    Case 0
                        'Успешно
                        Return OperationStatus.Success

                    Case 10 'Внутренняя ошибка
                        errorMsg = "Внутренняя ошибка"

                    Case 15 '"Документ не найден"
                        errorMsg = "Документ не найден"
                        canIgnore = True

                    Case 100 'Ошибка при регистрации события
                        errorMsg = "Ошибка при регистрации события"

                    Case Else
                        errorMsg = "Необработанный код возврата: " & info.ReturnValue
                End Select

            Case ExecuteCommandStatus.NoConnect
                errorMsg = Message.Text.NoConnect & " " & info.Error.Message

            Case ExecuteCommandStatus.ExecuteError
                errorMsg = Message.Text.ExecuteError & " " & info.Error.Message
        End Select
        ' The verb in the message follows the requested direction, so a failed close reads
        ' "закрытии" and a failed open reads "открытии".
        errorMsg = $"Ошибка при {If(lockRecord, "закрытии", "открытии")} информации для редактирования Подтверждающего документа{If(String.IsNullOrEmpty(pdNumber), "", " «" & pdNumber & "»")} от {pdDate:dd.MM.yyyy}. {errorMsg}."
    End Function

    '----- Блокировка / разблокировка для редактирования ----- конец

    '----- Просмотр -----начало
    Public Sub View() Implements MDI.IMDI.View

        ' Viewing needs a current row that belongs to a certificate, shown by a non-null SPR_ID.
        ' Otherwise there is no report to build.
        If Table.RowCount = 0 Then Exit Sub
        If IsDBNull(Table.CurrentRow.Cells("SPR_ID").Value) Then Exit Sub

        Dim resident_id As Integer = DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
        Dim PS_ID As Integer = DirectCast(Table.CurrentRow.Cells("PS_ID").Value, Integer)
        Dim SPR_ID As Integer = DirectCast(Table.CurrentRow.Cells("SPR_ID").Value, Integer)

        ' The viewer window is shown before the report is requested. The report call itself goes
        ' through a shared member, not through the RV instance.
        Dim RV As New FrmReportViewer
        RV.Text = "Справка о подтверждающих документах"
        RV.Show()
        FrmReportViewer.Print_SPR_CONFIRM(0, resident_id, PS_ID, SPR_ID, "", "", 1)

    End Sub
    '----- Просмотр -----конец

    '----- Печать -----начало
    Public Sub Print() Implements MDI.IMDI.Print

        If Table.RowCount = 0 Then Exit Sub
        If IsDBNull(Table.CurrentRow.Cells("SPR_ID").Value) Then Exit Sub

        Dim resident_id As Integer = DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
        Dim PS_ID As Integer = DirectCast(Table.CurrentRow.Cells("PS_ID").Value, Integer)
        Dim SPR_ID As Integer = DirectCast(Table.CurrentRow.Cells("SPR_ID").Value, Integer)

        ' Uses the same identifiers as View and differs only in the first argument. No viewer form
        ' is created here.
        FrmReportViewer.Print_SPR_CONFIRM(1, resident_id, PS_ID, SPR_ID, "", "", 1)

    End Sub

    '----- Печать -----конец

#Region "Фильтры документов"
    '--- Формирование фильтра списка документов --- начало
    Private Sub DocumentsContextMenuFilter_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles DocumentsContextMenuFilter.Opening
        ' Checked states are rebuilt from Filter every time the menu opens, so the menu always
        ' reflects the shared value even if it was changed elsewhere.
        menuFilterAll.Checked = Filter = FilterPD.All
        ' A parent option is checked when any flag of its group is set, so the user can see which
        ' submenu holds the active choice.
        menuFilterContractOptions.Checked = (Filter And (FilterPD.Contract Or FilterPD.CurrentContract Or FilterPD.CurrentContractNpp)) <> 0
        menuFilterContract.Checked = Filter.HasFlag(FilterPD.Contract)
        menuFilterCurrentContract.Checked = Filter.HasFlag(FilterPD.CurrentContract)
        menuFilterCurrentContractNpp.Checked = Filter.HasFlag(FilterPD.CurrentContractNpp)
        menuFilterUKOptions.Checked = (Filter And (FilterPD.UK Or FilterPD.CurrentUK)) <> 0
        menuFilterUK.Checked = Filter.HasFlag(FilterPD.UK)
        menuFilterCurrentUK.Checked = Filter.HasFlag(FilterPD.CurrentUK)
        menuFilterContractTypeOptions.Checked = (Filter And FilterPD.ContractType1234569) <> 0
        menuFilterContractType_12349.Checked = Filter.HasFlag(FilterPD.ContractType12349)
        menuFilterContractType_56.Checked = Filter.HasFlag(FilterPD.ContractType56)
        ' A single contract type shows as checked only when the combined 1-2-3-4-9 entry is not
        ' set, so choosing the combined entry does not also tick its members.
        menuFilterContractType_1.Checked = (Filter.HasFlag(FilterPD.ContractType1) And Not Filter.HasFlag(FilterPD.ContractType12349))
        menuFilterContractType_2.Checked = (Filter.HasFlag(FilterPD.ContractType2) And Not Filter.HasFlag(FilterPD.ContractType12349))
        menuFilterContractType_3.Checked = (Filter.HasFlag(FilterPD.ContractType3) And Not Filter.HasFlag(FilterPD.ContractType12349))
        menuFilterContractType_4.Checked = (Filter.HasFlag(FilterPD.ContractType4) And Not Filter.HasFlag(FilterPD.ContractType12349))
        menuFilterContractType_5.Checked = (Filter.HasFlag(FilterPD.ContractType5) And Not Filter.HasFlag(FilterPD.ContractType56))
        menuFilterContractType_6.Checked = (Filter.HasFlag(FilterPD.ContractType6) And Not Filter.HasFlag(FilterPD.ContractType56))
        menuFilterContractType_9.Checked = (Filter.HasFlag(FilterPD.ContractType9) And Not Filter.HasFlag(FilterPD.ContractType12349))
        menuFilterInSPD.Checked = Filter.HasFlag(FilterPD.InSPD)
        menuFilterOutSPD.Checked = Filter.HasFlag(FilterPD.OutSPD)
        menuFilterNoAuthorise.Checked = Filter.HasFlag(FilterPD.NoAuthorise)

        ' The "current" filters are usable only while the MDI has a current contract, contract
        ' number or UK id, meaning one not equal to the default value.
        menuFilterCurrentContract.Enabled = MDI.CurrentID.DOG_ID <> Nothing
        menuFilterCurrentContractNpp.Enabled = MDI.CurrentID.DOG_NPP <> Nothing
        menuFilterCurrentUK.Enabled = MDI.CurrentID.PS_ID <> Nothing
    End Sub

    ''' <summary>
    ''' Applies a clicked filter item. The same handler serves the root menu and the three submenus,
    ''' so parent items also arrive here and are ignored through the -1 marker.
    ''' </summary>
    Private Sub DocumentsContextMenuFilter_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles DocumentsContextMenuFilter.ItemClicked, menuFilterContractOptions.DropDownItemClicked, menuFilterUKOptions.DropDownItemClicked, menuFilterContractTypeOptions.DropDownItemClicked

        ' Contract and UK choices share one group, so they exclude each other: selecting a UK
        ' filter drops any contract filter.
        Dim contractFilterGroup = FilterPD.Contract Or FilterPD.CurrentContract Or FilterPD.CurrentContractNpp Or FilterPD.UK Or FilterPD.CurrentUK
        Dim contractTypeFilterGroup = FilterPD.ContractType1234569
        Dim spdFilterGroup = FilterPD.InSPD Or FilterPD.OutSPD
        Dim authoriseFilterGrpoup = FilterPD.NoAuthorise

        ' -1 marks "not a filter item", for example a submenu parent or separator, and stops
        ' before Filter changes.
        Dim filterValue As FilterPD = -1
        Select Case e.ClickedItem.Name
            Case menuFilterAll.Name
                filterValue = FilterPD.All
            Case menuFilterContract.Name
                filterValue = FilterPD.Contract
            Case menuFilterCurrentContract.Name
                filterValue = FilterPD.CurrentContract
            Case menuFilterCurrentContractNpp.Name
                filterValue = FilterPD.CurrentContractNpp
            Case menuFilterUK.Name
                filterValue = FilterPD.UK
            Case menuFilterCurrentUK.Name
                filterValue = FilterPD.CurrentUK

            Case menuFilterContractType_12349.Name
                filterValue = FilterPD.ContractType12349
            Case menuFilterContractType_56.Name
                filterValue = FilterPD.ContractType56
            Case menuFilterContractType_1.Name
                filterValue = FilterPD.ContractType1
            Case menuFilterContractType_2.Name
                filterValue = FilterPD.ContractType2
            Case menuFilterContractType_3.Name
                filterValue = FilterPD.ContractType3
            Case menuFilterContractType_4.Name
                filterValue = FilterPD.ContractType4
            Case menuFilterContractType_5.Name
                filterValue = FilterPD.ContractType5
            Case menuFilterContractType_6.Name
                filterValue = FilterPD.ContractType6
            Case menuFilterContractType_9.Name
                filterValue = FilterPD.ContractType9

            Case menuFilterInSPD.Name
                filterValue = FilterPD.InSPD
            Case menuFilterOutSPD.Name
                filterValue = FilterPD.OutSPD
            Case menuFilterNoAuthorise.Name
                filterValue = FilterPD.NoAuthorise
        End Select
        If filterValue = -1 Then Exit Sub

        If filterValue = FilterPD.All Then
            Filter = FilterPD.All
        Else
            ' Finds the group whose mask contains the clicked flag. Every non-All value assigned
            ' above belongs to exactly one of these four groups.
            Dim filterGRoup = { _
                contractFilterGroup,
                contractTypeFilterGroup,
                spdFilterGroup,
                authoriseFilterGrpoup
                }.First(Function(g) g.HasFlag(filterValue))
            ' Checked still holds the state set when the menu opened. Clicking an active item
            ' clears its whole group. Clicking an inactive item replaces the group's bits with
            ' this value and keeps the other groups. Example: Filter = Contract Or InSPD, click
            ' unchecked UK → UK Or InSPD; click checked InSPD → Contract.
            If DirectCast(e.ClickedItem, ToolStripMenuItem).Checked Then
                Filter = Filter And Not filterGRoup
            Else
                Filter = filterValue Or (Filter And Not filterGRoup)
            End If
        End If
        ' Reloads the list keeping the current row, then tells the MDI to re-select this form so
        ' toolbar state and caption follow the new filter.
        RefreshPD(RowSelect.Current)
        MDI.SelectDocument(MDI.MDIForm.PD)
    End Sub

    ''' <summary>
    ''' Builds the window caption from Filter. At most one label per group is added, chosen by the
    ''' ElseIf order, so a combined contract type wins over a single one.
    ''' </summary>
    Public Shared Function GetFormName() As String
        If Filter = FilterPD.All Then
            Return "Подтверждающие документы"
        End If

        Dim t As String = ""
        If Filter.HasFlag(FilterPD.Contract) Then
            t &= "по контрактам (договорам),  "
        ElseIf Filter.HasFlag(FilterPD.CurrentContract) Then
            t &= "по текущему контракту (договору) и всем доп. соглашениям,  "
        ElseIf Filter.HasFlag(FilterPD.CurrentContractNpp) Then
            t &= "по текущему контракту (договору) / доп. соглашению,  "
        ElseIf Filter.HasFlag(FilterPD.UK) Then
            t &= "по УК,  "
        ElseIf Filter.HasFlag(FilterPD.CurrentUK) Then
            t &= "по текущему УК,  "
        End If
        If Filter.HasFlag(FilterPD.ContractType12349) Then
            t &= "код вида контракта 1, 2, 3, 4, 9,  "
        ElseIf Filter.HasFlag(FilterPD.ContractType56) Then
            t &= "код вида договора 5, 6,  "
        ElseIf Filter.HasFlag(FilterPD.ContractType1) Then
            t &= "код вида контракта 1,  "
        ElseIf Filter.HasFlag(FilterPD.ContractType2) Then
            t &= "код вида контракта 2,  "
        ElseIf Filter.HasFlag(FilterPD.ContractType3) Then
            t &= "код вида контракта 3,  "
        ElseIf Filter.HasFlag(FilterPD.ContractType4) Then
            t &= "код вида контракта 4,  "
        ElseIf Filter.HasFlag(FilterPD.ContractType5) Then
            t &= "код вида договора 5,  "
        ElseIf Filter.HasFlag(FilterPD.ContractType6) Then
            t &= "код вида договора 6,  "
        ElseIf Filter.HasFlag(FilterPD.ContractType9) Then
            t &= "код вида контракта 9,  "
        End If
        If Filter.HasFlag(FilterPD.InSPD) Then
            t &= "включены в СПД,  "
        ElseIf Filter.HasFlag(FilterPD.OutSPD) Then
            t &= "не включены в СПД,  "
        End If
        If Filter.HasFlag(FilterPD.NoAuthorise) Then
            t &= "неавторизованные,  "
        End If
        ' Each fragment ends with a comma and two spaces. Dropping the last three characters
        ' removes the final comma and its spaces, so "по УК,  неавторизованные,  " becomes "ПД  -
        ' по УК,  неавторизованные".
        Return "ПД  -  " & t.Substring(0, t.Length - 3)
    End Function
    '--- Формирование фильтра списка документов --- конец

#End Region

    '--- Контекстное меню --- начало
    Private Sub DocumentsContextMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DocumentsContextMenu.Opening

        ' Menu items copy enabled state, text and image from the main form's toolbar buttons, so
        ' both entry points always offer the same actions.
        menuAdd.Enabled = FFrmMain.btnAdd.Enabled
        menuEdit.Enabled = FFrmMain.btnEdit.Enabled
        menuEdit.Text = FFrmMain.btnEdit.Text
        ' Exclude is offered only when the edit button is in its "Изменить…" form and the current
        ' row belongs to a certificate (non-null SPR_ID).
        menuExclude.Enabled = FFrmMain.btnEdit.Text.StartsWith("Изменить") And (GridPD.RowCount > 0 AndAlso Not IsDBNull(GridPD.CurrentRow.Cells("SPR_ID").Value))
        menuDelete.Enabled = FFrmMain.btnDelete.Enabled
        menuAdd.Image = FFrmMain.btnAdd.Image
        menuEdit.Image = FFrmMain.btnEdit.Image
        menuDelete.Image = FFrmMain.btnDelete.Image

        menuLock.Enabled = FFrmMain.btnCloseOpen.Enabled
        menuLock.Text = FFrmMain.btnCloseOpen.Text
        menuAuthorisation.Visible = FFrmMain.btnAuthorization.Enabled
        menuAuthorisation.Text = FFrmMain.btnAuthorization.Text
        menuLock.Image = FFrmMain.btnCloseOpen.Image
        menuAuthorisation.Image = FFrmMain.btnAuthorization.Image

        ' The bulk submenu shows how many rows are chosen and is disabled when none are.
        If Table.ChosenRowCount > 0 Then
            menuMass.Text = "Операции с выбранными объектами (" & Table.ChosenRowCount & ")"
            menuMass.Enabled = True
        Else
            menuMass.Text = "Операции с выбранными объектами"
            menuMass.Enabled = False
        End If

        ' Checks that the menu opened over a real cell. The copied text, however, is taken from
        ' the current cell, not from the hit-tested one.
        Dim clientLocation As Point = Table.PointToClient(DocumentsContextMenu.Location)
        Dim cellInfo As DataGridView.HitTestInfo = Table.HitTest(clientLocation.X, clientLocation.Y)
        If cellInfo.ColumnIndex >= 0 AndAlso cellInfo.RowIndex >= 0 AndAlso Table.RowCount > 0 AndAlso TypeOf Table.CurrentCell Is DataGridViewTextBoxCell AndAlso Not String.IsNullOrWhiteSpace(Table.CurrentCell.FormattedValue) Then
            Dim v As String = Table.CurrentCell.FormattedValue.ToString
            ' Long values are cut to 50 characters in the caption only. The full text is kept in
            ' Tag for the clipboard.
            If v.Length <= 50 Then
                menuCopyValue.Text = $"Копировать «{v}»"
            Else
                menuCopyValue.Text = $"Копировать «{v.Substring(0, 50)} ... »"
            End If
            menuCopyValue.Tag = v
            menuCopyValue.Visible = True
        Else
            menuCopyValue.Visible = False
        End If
        menuSearch.Enabled = Table.RowCount > 0
        menuFilter.Enabled = True
        menuTotalSum.Enabled = True
        ' The check mark mirrors whether the totals panel is showing.
        menuTotalSum.Checked = Not SplitContainerPD.Panel2Collapsed
        menuLog.Enabled = Table.RowCount > 0
        menuSearch.Image = FFrmMain.btnFind.Image
        menuFilter.Image = FFrmMain.btnFilter.Image
    End Sub

    Private Sub DocumentsContextMenu_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles DocumentsContextMenu.ItemClicked, menuMass.DropDownItemClicked
        ' Closes the menu explicitly unless the clicked item opens a submenu, so clicking
        ' "Операции с выбранными объектами" leaves its dropdown open.
        If TypeOf e.ClickedItem IsNot ToolStripMenuItem OrElse DirectCast(e.ClickedItem, ToolStripMenuItem).HasDropDownItems = False Then
            DocumentsContextMenu.Hide()
        End If
        ' Bulk items pass the grid so the overloads act on its chosen rows; plain items act on the
        ' current row.
        Select Case e.ClickedItem.Name
            Case menuAdd.Name
                Add()
            Case menuEdit.Name
                Edit()
            Case menuExclude.Name
                Exclude()
            Case menuDelete.Name
                Delete()

            Case menuLock.Name
                Lock()
            Case menuAuthorisation.Name
                Authorise()
            Case menuMassExclude.Name
                Exclude(Table)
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
                Windows.Forms.Clipboard.SetText(menuCopyValue.Tag.ToString())
            Case menuSearch.Name
                Table.OpenFindForm()
            Case menuTotalSum.Name
                PDTotalSum()
            Case menuLog.Name
                MDI.OpenLog(MDI.MDIForm.PD)
        End Select
    End Sub

    '--- Контекстное меню --- конец

    Private Sub GridPD_ChosenRowsChanged(sender As Object, e As EventArgs) Handles GridPD.ChosenRowsChanged
        ' Totals are recomputed only while their panel is visible; a hidden panel skips the work.
        If Not SplitContainerPD.Panel2Collapsed Then
            RefreshPDTotalSum()
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a row runs the same Edit action as the menu and toolbar.
    ''' </summary>
    Private Sub GridPD_CurrentRowDoubleClick(sender As Object, e As EventArgs) Handles GridPD.CurrentRowDoubleClick
        Edit()
    End Sub

End Class

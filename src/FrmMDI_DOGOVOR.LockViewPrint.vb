' Toggles the editing lock on contracts and on their supplementary agreements, either for one row
' or for a set of chosen grid rows. It also drives the filter menu, context menu and row-change
' behaviour of the contracts form. The public Lock and LockNPP entry points read key values from
' the grids and pass them to shared functions. Those functions check the user's open/close right
' and call a stored procedure. The caller then either refreshes the document through
' MDI.EditDocument or shows the composed error. The shared Filter flag value is rewritten by
' filter menu clicks, mirrored into check marks when the menu opens, and turned into a caption by
' GetFormName.
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Security
Imports System.ComponentModel

Partial Public Class FrmMDI_DOGOVOR
    Inherits System.Windows.Forms.Form
    Implements MDI.IMDI
    ''' <summary>
    ''' Works on the current row only; an empty grid does nothing.
    ''' </summary>
    Public Sub Lock() Implements MDI.IMDI.Lock
        If Table.RowCount = 0 Then Return
        Dim prClose As Boolean
        ' The lock direction is the opposite of the row's state. A DBNull PR_CLOSE means the
        ' record is open, so prClose becomes True and the call closes it; any non-null value makes
        ' the call open it.
        prClose = IsDBNull(Table.CurrentRow.Cells("PR_CLOSE").Value)
        Dim status As OperationStatus
        Dim msg As String = Nothing
        ' The ByRef canIgnore argument receives the literal False here, so the ignorable flag set
        ' by the shared function is dropped and every single-row failure is reported.
        status = Lock(CInt(Table.CurrentRow.Cells("RESIDENT_ID").Value),
                      CInt(Table.CurrentRow.Cells("DOG_ID").Value),
                      CStr(Table.CurrentRow.Cells("VID_KONTR").Value),
                      CStr(Table.CurrentRow.Cells("N_KONTR").Value),
                      CDate(Table.CurrentRow.Cells("D_KONTR").Value),
                      prClose, False, msg)
        ' On success the form is refreshed through MDI.EditDocument; otherwise Message.ByType
        ' shows the composed text with the form caption as title.
        If status = OperationStatus.Complete Then
            MDI.EditDocument(MDI.MDIForm.Dogovor)
        Else
            Message.ByType(status, msg, Text)
        End If
    End Sub
    ''' <summary>
    ''' Applies one lock direction to every row in checkedTable.ChosenRows, in order. The index
    ''' advances only after a row is finished, so Retry repeats the same row, Abort stops the batch
    ''' at once, and Ignore moves on to the next row. Rows whose failure is flagged ignorable are
    ''' skipped without asking. The cursor, the progress bar and the final document refresh are
    ''' handled after the loop, including after Abort.
    ''' </summary>
    Public Sub Lock(ByVal checkedTable As GridView, ByVal lockRecord As Boolean)
        Dim chosenRows = checkedTable.ChosenRows
        Dim chosenIndex As Integer = 0
        Dim ignore As Boolean
        Cursor = Cursors.WaitCursor
        Progress.Value = 0
        ' Maximum is one less than the row count, and one step is performed per finished row; a
        ' retried row adds no step.
        Progress.Maximum = chosenRows.Count - 1
        Progress.Visible = True
        Do While chosenIndex < chosenRows.Count
            Dim msg As String = Nothing
            Dim status As OperationStatus
            status = Lock(CInt(chosenRows.Item(chosenIndex).Cells("RESIDENT_ID").Value),
                          CInt(chosenRows.Item(chosenIndex).Cells("DOG_ID").Value),
                          CStr(chosenRows.Item(chosenIndex).Cells("VID_KONTR").Value),
                          CStr(chosenRows.Item(chosenIndex).Cells("N_KONTR").Value),
                          CDate(chosenRows.Item(chosenIndex).Cells("D_KONTR").Value),
                          lockRecord, ignore, msg)
            ' The shared function resets ignore to False on each call, so the flag reflects only
            ' the current row's result.
            If status <> OperationStatus.Complete AndAlso Not ignore Then
                ' Moving the grid's current row to the failed record shows the user which row the
                ' dialog refers to.
                checkedTable.SetCurrentRow(chosenRows.Item(chosenIndex).Index)
                Select Case Message.AbortRetryIgnore(msg, Text, status)
                    Case DialogResult.Abort
                        Exit Do
                    Case DialogResult.Retry
                        Continue Do
                End Select
            End If
            chosenIndex += 1
            Progress.PerformStep()
        Loop
        Cursor = Cursors.Default
        Progress.Visible = False
        MDI.EditDocument(MDI.MDIForm.Dogovor)
    End Sub
    ''' <summary>
    ''' Shared worker behind both Lock overloads. It returns Complete only when the procedure ran
    ''' and returned 0; every other path returns Error with errorMsg filled. The right is checked
    ''' first, so a user without CanOpenClose never reaches the database. canIgnore becomes True
    ''' only for return code 20, the record having been deleted.
    ''' </summary>
    Private Shared Function Lock(ByVal residentID As Integer, ByVal dogovorID As Integer, ByVal dogovorVID As String, ByVal dogovorNumber As String, ByVal dogovorDate As Date,
                                 ByVal lockRecord As Boolean, ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        ' Kind codes "5" and "6" select the word "договор"; any other code, including Nothing,
        ' selects "контракт".
        Dim docName As String = If({"5", "6"}.Contains(dogovorVID), "договор", "контракт")
        Dim errResult = OperationStatus.Error
        canIgnore = False
        errorMsg = Nothing
        If Not Current.User.CanOpenClose Then
            errorMsg = "У пользователя отсутствуют права на открытие / закрытие документов для редактирования."
            Return OperationStatus.Error
        End If
        Dim com As System.Data.SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.DOGOVOR_CLOSE_OPEN_DOG", CommandType.StoredProcedure)
        com.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        com.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        com.Parameters.AddWithValue("@DOG_ID", dogovorID)
        com.Parameters.AddWithValue("@UID", Current.User.UID)
        ' "*" asks the procedure to close the record and DBNull asks it to open it, matching the
        ' PR_CLOSE values the callers read.
        com.Parameters.AddWithValue("@PR_CLOSE", If(lockRecord, CObj("*"), DBNull.Value))
        Dim cmd = Security.Sql.ExecuteCommand(com)
        Select Case cmd.Status
            Case Security.ExecuteCommandStatus.Complete
                ' Return codes map to fixed texts. An unknown code is shown with its number; for
                ' example, 42 gives "Необработанный код возврата: 42".
                Select Case cmd.ReturnValue
                    Case 0
                        Return OperationStatus.Complete
                    Case 10
                        errorMsg = "Внутренняя ошибка"
                    Case 15
                        errorMsg = "Документ не найден"
                    Case 20
                        errorMsg = "Документ был удален" : canIgnore = True
                    Case 100
                        errorMsg = "Ошибка при регистрации события"
                    Case Else
                        errorMsg = "Необработанный код возврата: " & CStr(cmd.ReturnValue)
                End Select
            ' For connection and execution failures, the library's standard text is followed by
            ' the exception message.
            Case Security.ExecuteCommandStatus.ErrorConnect
                errorMsg = Message.Text.NoConnect & " " & cmd.Error.Message
            Case Security.ExecuteCommandStatus.ErrorExecute
                errorMsg = Message.Text.ExecuteError & " " & cmd.Error.Message
        End Select
        ' Every failure text is wrapped in one sentence naming the action, the document, its
        ' number and its date as dd.MM.yyyy; the appended "а" gives the genitive form. For
        ' example, closing kind "1" number "A-7" with return code 15 reads "Ошибка при закрытии
        ' информации для редактирования контракта № A-7 от …. Документ не найден.".
        errorMsg = $"Ошибка при {If(lockRecord, "закрытии", "открытии")} информации для редактирования {docName}а № {dogovorNumber} от {dogovorDate:dd.MM.yyyy}. {errorMsg}."
        Return errResult
    End Function
    ''' <summary>
    ''' The same toggle as Lock, for the agreement in the NPP grid. Both grids must have rows, and
    ''' the direction comes from NPP_PR_CLOSE. The agreement number is read with ToString, so a
    ''' DBNull number becomes an empty string, which the shared function treats as naming the
    ''' contract itself. A DBNull agreement date becomes a null Nullable(Of Date).
    ''' </summary>
    Public Sub LockNPP()
        If GridDogovor.RowCount = 0 Or GridNPP.RowCount = 0 Then Return
        Dim prClose As Boolean
        prClose = IsDBNull(GridNPP.CurrentRow.Cells("NPP_PR_CLOSE").Value)
        LockNPP(CInt(GridDogovor.CurrentRow.Cells("RESIDENT_ID").Value),
                CInt(GridDogovor.CurrentRow.Cells("DOG_ID").Value),
                CInt(GridNPP.CurrentRow.Cells("DOG_NPP").Value),
                CStr(GridDogovor.CurrentRow.Cells("VID_KONTR").Value),
                CStr(GridDogovor.CurrentRow.Cells("N_KONTR").Value),
                CDate(GridDogovor.CurrentRow.Cells("D_KONTR").Value),
                GridNPP.CurrentRow.Cells("N_DOPSOGL").Value.ToString,
                If(Not IsDBNull(GridNPP.CurrentRow.Cells("D_DOPSOGL").Value), CDate(GridNPP.CurrentRow.Cells("D_DOPSOGL").Value), CType(Nothing, Nullable(Of Date))),
                prClose)
    End Sub
    ''' <summary>
    ''' Returns True after a successful change and refresh, and False after showing the error, so
    ''' callers can react to the outcome. Like Lock, it passes the literal False as canIgnore, so no
    ''' failure is silently skipped.
    ''' </summary>
    Public Function LockNPP(ByVal residentID As Integer,
                            ByVal dogovorID As Integer,
                            ByVal dogovorNPP As Integer,
                            ByVal dogovorVID As String,
                            ByVal dogovorNumber As String,
                            ByVal dogovorDate As Date,
                            ByVal dogovorNppNumber As String,
                            ByVal dogovorNppDate As Nullable(Of Date),
                            ByVal lockRecord As Boolean) As Boolean
        Dim status As OperationStatus
        Dim msg As String = Nothing
        status = LockNPP(residentID, dogovorID, dogovorNPP, dogovorVID,
                         dogovorNumber, dogovorDate, dogovorNppNumber, dogovorNppDate,
                         lockRecord, False, msg)
        If status = OperationStatus.Complete Then
            MDI.EditDocument(MDI.MDIForm.Dogovor)
            Return True
        Else
            Message.ByType(status, msg, Text)
            Return False
        End If
    End Function
    ''' <summary>
    ''' Batch form of LockNPP over the chosen agreement rows, using the same Abort/Retry/Ignore loop
    ''' as the batch Lock. On each pass the contract fields come from Table.CurrentRow, while the
    ''' NPP key, agreement number and agreement date come from the chosen row.
    ''' </summary>
    Public Sub LockNPP(ByVal checkedTable As GridView, ByVal lockRecord As Boolean)
        Dim chosenRows = checkedTable.ChosenRows
        Dim chosenIndex As Integer = 0
        Dim ignore As Boolean
        Cursor = Cursors.WaitCursor
        Progress.Value = 0
        Progress.Maximum = chosenRows.Count - 1
        Progress.Visible = True
        Do While chosenIndex < chosenRows.Count
            Dim msg As String = Nothing
            Dim status As OperationStatus
            status = LockNPP(CInt(Table.CurrentRow.Cells("RESIDENT_ID").Value),
                             CInt(Table.CurrentRow.Cells("DOG_ID").Value),
                             CInt(chosenRows.Item(chosenIndex).Cells("DOG_NPP").Value),
                             CStr(Table.CurrentRow.Cells("VID_KONTR").Value),
                             CStr(Table.CurrentRow.Cells("N_KONTR").Value),
                             CDate(Table.CurrentRow.Cells("D_KONTR").Value),
                             chosenRows.Item(chosenIndex).Cells("N_DOPSOGL").Value.ToString,
                             If(Not IsDBNull(chosenRows.Item(chosenIndex).Cells("D_DOPSOGL").Value), CDate(chosenRows.Item(chosenIndex).Cells("D_DOPSOGL").Value), CType(Nothing, Nullable(Of Date))),
                             lockRecord, ignore, msg)
            If status <> OperationStatus.Complete AndAlso Not ignore Then
                checkedTable.SetCurrentRow(chosenRows.Item(chosenIndex).Index)
                Select Case Message.AbortRetryIgnore(msg, Text, status)
                    Case DialogResult.Abort
                        Exit Do
                    Case DialogResult.Retry
                        Continue Do
                End Select
            End If
            chosenIndex += 1
            Progress.PerformStep()
        Loop
        Cursor = Cursors.Default
        Progress.Visible = False
        MDI.EditDocument(MDI.MDIForm.Dogovor)
    End Sub
    Private Shared Function LockNPP(ByVal residentID As Integer,
                                    ByVal dogovorID As Integer,
                                    ByVal dogovorNPP As Integer,
                                    ByVal dogovorVID As String,
                                    ByVal dogovorNumber As String,
                                    ByVal dogovorDate As Date,
                                    ByVal dogovorNppNumber As String,
                                    ByVal dogovorNppDate As Nullable(Of Date),
                                    ByVal lockRecord As Boolean,
                                    ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        Dim docName As String = If({"5", "6"}.Contains(dogovorVID), "договор", "контракт")
        ' nppExists decides whether the error message names the agreement or the contract.
        Dim nppExists As Boolean = Not String.IsNullOrEmpty(dogovorNppNumber)
        Dim errResult = OperationStatus.Error
        canIgnore = False
        errorMsg = Nothing
        If Not Current.User.CanOpenClose Then
            errorMsg = "У пользователя отсутствуют права на открытие / закрытие документов для редактирования."
            Return OperationStatus.Error
        End If
        Dim com As System.Data.SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.DOGOVOR_CLOSE_OPEN", CommandType.StoredProcedure)
        com.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        com.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        com.Parameters.AddWithValue("@DOG_ID", dogovorID)
        com.Parameters.AddWithValue("@DOG_NPP", dogovorNPP)
        com.Parameters.AddWithValue("@UID", Current.User.UID)
        com.Parameters.AddWithValue("@PR_CLOSE", If(lockRecord, CObj("*"), DBNull.Value))
        Dim cmd = Security.Sql.ExecuteCommand(com)
        Select Case cmd.Status
            Case Security.ExecuteCommandStatus.Complete
                Select Case cmd.ReturnValue
                    Case 0
                        Return OperationStatus.Complete
                    Case 10
                        errorMsg = "Внутренняя ошибка"
                    Case 15
                        errorMsg = "Документ не найден" : canIgnore = True
                    Case 100
                        errorMsg = "Ошибка при регистрации события"
                    Case Else
                        errorMsg = "Необработанный код возврата: " & CStr(cmd.ReturnValue)
                End Select
            Case Security.ExecuteCommandStatus.ErrorConnect
                errorMsg = Message.Text.NoConnect & " " & cmd.Error.Message
            Case Security.ExecuteCommandStatus.ErrorExecute
                errorMsg = Message.Text.ExecuteError & " " & cmd.Error.Message
        End Select
        ' With agreement number "2", the text reads "…доп. соглашения № 2 от …" and uses the
        ' agreement date. With an empty number it falls back to the contract word, number and
        ' date, as in Lock.
        errorMsg = $"Ошибка при {If(lockRecord, "закрытии", "открытии")} информации для редактирования {If(nppExists, "доп. соглашения", docName & "а")}" &
                   $" № {If(nppExists, dogovorNppNumber, dogovorNumber)} от {If(nppExists, dogovorNppDate, dogovorDate):dd.MM.yyyy}. {errorMsg}."
        Return errResult
    End Function
    ''' <summary>
    ''' View and Print both delegate to the main report routines.
    ''' </summary>
    Public Sub View() Implements MDI.IMDI.View
        ReportMain()
    End Sub
#Region "Отчеты"
    Public Sub Print() Implements MDI.IMDI.Print
        PrintReportMain()
    End Sub
    ''' <summary>
    ''' Handles clicks in the filter menu and its two submenus. Each filter value belongs to one of
    ''' three groups: UK, contract type or authorisation. Choosing an item replaces whatever its
    ''' group held, clicking an already checked item clears that group, and the other groups are
    ''' untouched. Items not listed, such as the submenu headers, leave newFilter at Empty, so
    ''' nothing happens.
    ''' </summary>
    Private Sub DocumentsContextMenuFilter_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles DOGContextMenuFilter.ItemClicked, menuFilterUKOptions.DropDownItemClicked, menuFilterContractTypeOptions.DropDownItemClicked
        Dim newFilter As FilterDogovor = FilterDogovor.Empty
        Dim filterGroupUK As FilterDogovor = FilterDogovor.NoUK Or FilterDogovor.UK Or FilterDogovor.CurrentUK
        Dim filterGroupContractType As FilterDogovor = FilterDogovor.ContractType12345690
        Dim filterGroupAuthorise As FilterDogovor = FilterDogovor.NoAuthorise
        Dim currentFilterGroup As FilterDogovor
        Select Case e.ClickedItem.Name
            Case menuFilterAll.Name : newFilter = FilterDogovor.All
            Case menuFilterUK.Name : newFilter = FilterDogovor.UK
            Case menuFilterCurrentUK.Name : newFilter = FilterDogovor.CurrentUK
            Case menuFilterNoUK.Name : newFilter = FilterDogovor.NoUK

            Case menuFilterContractType_12349.Name : newFilter = FilterDogovor.ContractType12349
            Case menuFilterContractType_56.Name : newFilter = FilterDogovor.ContractType56
            Case menuFilterContractType_1.Name : newFilter = FilterDogovor.ContractType1
            Case menuFilterContractType_2.Name : newFilter = FilterDogovor.ContractType2
            Case menuFilterContractType_3.Name : newFilter = FilterDogovor.ContractType3
            Case menuFilterContractType_4.Name : newFilter = FilterDogovor.ContractType4
            Case menuFilterContractType_5.Name : newFilter = FilterDogovor.ContractType5
            Case menuFilterContractType_6.Name : newFilter = FilterDogovor.ContractType6
            Case menuFilterContractType_9.Name : newFilter = FilterDogovor.ContractType9
            Case menuFilterContractType_0.Name : newFilter = FilterDogovor.ContractType0

            Case menuFilterNoAuthorise.Name : newFilter = FilterDogovor.NoAuthorise
        End Select
        If newFilter <> FilterDogovor.Empty Then
            ' A zero value resets Filter to All instead of being combined with the current flags.
            If newFilter = 0 Then
                Filter = FilterDogovor.All
            Else
                ' First picks the group whose flags contain every bit of newFilter; a value
                ' outside all three groups would make First throw.
                currentFilterGroup = {filterGroupUK, filterGroupContractType, filterGroupAuthorise}.First(Function(x) x.HasFlag(newFilter))
                If CType(e.ClickedItem, ToolStripMenuItem).Checked Then
                    ' Example: with Filter = UK Or ContractType56, clicking the checked
                    ' ContractType56 item clears the type group and leaves only UK.
                    Filter = Filter And (Not currentFilterGroup)
                Else
                    ' Example: with Filter = UK Or ContractType56, clicking the unchecked
                    ' CurrentUK item drops UK and adds CurrentUK, giving CurrentUK Or
                    ' ContractType56.
                    Filter = newFilter Or (Filter And (Not currentFilterGroup))
                End If
            End If
            ' The list is reloaded keeping the current row, then the MDI is told the contracts
            ' document is selected.
            RefreshDogovor(RowSelect.Current, Nothing, Nothing, False)
            MDI.SelectDocument(MDI.MDIForm.Dogovor)
        End If
    End Sub
    ''' <summary>
    ''' Recomputes every check mark from Filter each time the menu opens. A submenu header is
    ''' checked when any flag of its group is set. A single contract-type item stays unchecked while
    ''' a combined flag covering it is set, so only the combined item appears checked.
    ''' </summary>
    Private Sub DocumentsContextMenuFilter_Opening(ByVal sender As Object, ByVal e As CancelEventArgs) Handles DOGContextMenuFilter.Opening
        menuFilterAll.Checked = Filter = FilterDogovor.All
        menuFilterUKOptions.Checked = (Filter And (FilterDogovor.UK Or FilterDogovor.CurrentUK)) <> 0
        menuFilterUK.Checked = Filter.HasFlag(FilterDogovor.UK)
        menuFilterCurrentUK.Checked = Filter.HasFlag(FilterDogovor.CurrentUK)
        menuFilterNoUK.Checked = Filter.HasFlag(FilterDogovor.NoUK)

        menuFilterContractTypeOptions.Checked = (Filter And FilterDogovor.ContractType12345690) <> 0
        menuFilterContractType_12349.Checked = Filter.HasFlag(FilterDogovor.ContractType12349)
        menuFilterContractType_56.Checked = Filter.HasFlag(FilterDogovor.ContractType56)
        menuFilterContractType_0.Checked = Filter.HasFlag(FilterDogovor.ContractType0)
        menuFilterContractType_1.Checked = Filter.HasFlag(FilterDogovor.ContractType1) And Not Filter.HasFlag(FilterDogovor.ContractType12349)
        menuFilterContractType_2.Checked = Filter.HasFlag(FilterDogovor.ContractType2) And Not Filter.HasFlag(FilterDogovor.ContractType12349)
        menuFilterContractType_3.Checked = Filter.HasFlag(FilterDogovor.ContractType3) And Not Filter.HasFlag(FilterDogovor.ContractType12349)
        menuFilterContractType_4.Checked = Filter.HasFlag(FilterDogovor.ContractType4) And Not Filter.HasFlag(FilterDogovor.ContractType12349)
        menuFilterContractType_5.Checked = Filter.HasFlag(FilterDogovor.ContractType5) And Not Filter.HasFlag(FilterDogovor.ContractType56)
        menuFilterContractType_6.Checked = Filter.HasFlag(FilterDogovor.ContractType6) And Not Filter.HasFlag(FilterDogovor.ContractType56)
        menuFilterContractType_9.Checked = Filter.HasFlag(FilterDogovor.ContractType9) And Not Filter.HasFlag(FilterDogovor.ContractType12349)

        menuFilterNoAuthorise.Checked = Filter.HasFlag(FilterDogovor.NoAuthorise)
    End Sub
    ''' <summary>
    ''' Builds the caption from Filter, taking at most one phrase per group; when several flags of a
    ''' group are set, the first in the If chain wins. Each phrase ends with a comma and two spaces,
    ''' and the final Substring drops those three characters. Example: UK Or NoAuthorise gives
    ''' "Контракты (Договоры)  -  с присвоенным УНК,  неавторизованные".
    ''' </summary>
    Public Shared Function GetFormName() As String
        If Filter = 0 Then Return "Контракты (Договоры)"
        Dim nameDoc As String = "Контракты (Договоры)"
        Dim nameFilter As String = ""
        If Filter.HasFlag(FilterDogovor.UK) Then
            nameFilter = nameFilter & "с присвоенным УНК,  "
        ElseIf Filter.HasFlag(FilterDogovor.CurrentUK) Then
            nameFilter = nameFilter & "по текущему УК,  "
        ElseIf Filter.HasFlag(FilterDogovor.NoUK) Then
            nameFilter = nameFilter & "без УНК,  "
        End If

        ' Type flags also pick the document word: kinds 5 and 6 give "Договоры", the other listed
        ' kinds give "Контракты", and ContractType0 keeps the combined name.
        If Filter.HasFlag(FilterDogovor.ContractType12349) Then
            nameDoc = "Контракты"
            nameFilter = nameFilter & "с кодом вида 1, 2, 3, 4, 9,  "
        ElseIf Filter.HasFlag(FilterDogovor.ContractType56) Then
            nameDoc = "Договоры"
            nameFilter = nameFilter & "с кодом вида 5, 6,  "
        ElseIf Filter.HasFlag(FilterDogovor.ContractType1) Then
            nameDoc = "Контракты"
            nameFilter = nameFilter & "с кодом вида 1,  "
        ElseIf Filter.HasFlag(FilterDogovor.ContractType2) Then
            nameDoc = "Контракты"
            nameFilter = nameFilter & "с кодом вида 2,  "
        ElseIf Filter.HasFlag(FilterDogovor.ContractType3) Then
            nameDoc = "Контракты"
            nameFilter = nameFilter & "с кодом вида 3,  "
        ElseIf Filter.HasFlag(FilterDogovor.ContractType4) Then
            nameDoc = "Контракты"
            nameFilter = nameFilter & "с кодом вида 4,  "
        ElseIf Filter.HasFlag(FilterDogovor.ContractType5) Then
            nameDoc = "Договоры"
            nameFilter = nameFilter & "с кодом вида 5,  "
        ElseIf Filter.HasFlag(FilterDogovor.ContractType6) Then
            nameDoc = "Договоры"
            nameFilter = nameFilter & "с кодом вида 6,  "
        ElseIf Filter.HasFlag(FilterDogovor.ContractType9) Then
            nameDoc = "Контракты"
            nameFilter = nameFilter & "с кодом вида 9,  "
        ElseIf Filter.HasFlag(FilterDogovor.ContractType0) Then
            nameFilter = nameFilter & "прочие (с кодом вида, отличным от 1, 2, 3, 4, 5, 6, 9),  "
        End If

        If Filter.HasFlag(FilterDogovor.NoAuthorise) Then
            nameFilter = nameFilter & "неавторизованные,  "
        End If

        If nameFilter = "" Then
            Return nameDoc
        Else
            Return nameDoc & "  -  " & nameFilter.Substring(0, nameFilter.Length - 3)
        End If
    End Function
#End Region
#Region "Контекстное меню"
    ''' <summary>
    ''' The add-agreement item and its separator are shown only when there is a contract to attach
    ''' an agreement to.
    ''' </summary>
    Private Sub DocumentsContextMenuAdd_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DOGContextMenuAdd.Opening
        DOGMenuAddNPP.Available = GridDogovor.RowCount > 0
        DOGMenuAddSeparatorNPP.Available = DOGMenuAddNPP.Available
    End Sub
    Private Sub DocumentsContextMenu_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles DOGContextMenu.ItemClicked, DOGContextMenuAdd.ItemClicked, DOGMenuMass.DropDownItemClicked
        ' The menu closes on any click except on an item that opens a submenu, so the mass-action
        ' submenu stays open for its choice.
        If Not (TypeOf e.ClickedItem Is ToolStripMenuItem AndAlso CType(e.ClickedItem, ToolStripMenuItem).HasDropDownItems) Then DOGContextMenu.Hide()
        Select Case e.ClickedItem.Name
            Case DOGMenuAddContract.Name : Add(True)
            Case DOGMenuAddDogovor.Name : Add(False)
            Case DOGMenuAddNPP.Name : AddNPP()
            Case DOGMenuEdit.Name : Edit()
            Case DOGMenuDelete.Name : Delete()
            Case DOGMenuLock.Name : Lock()
            Case DOGMenuAuthorisation.Name : Authorise()
            ' Mass actions work on the chosen rows of Table; lock and unlock call the batch Lock
            ' with True or False.
            Case DOGMenuMassDelete.Name : Delete(Table)
            Case DOGMenuMassLock.Name : Lock(Table, True)
            Case DOGMenuMassUnlock.Name : Lock(Table, False)
            Case DOGMenuMassAuthorisation.Name : Authorise(Table, True)
            Case DOGMenuMassUnauthorisation.Name : Authorise(Table, False)

            Case DOGMenuReportSaldo.Name : ReportSaldoZadol()
            Case DOGMenuReportMain.Name : ReportMain()
            ' Copies the text stored in the item's Tag.
            Case DOGMenuCopyValue.Name : Clipboard.SetText(DOGMenuCopyValue.Tag.ToString)

            Case DOGMenuSearch.Name : Table.OpenFindForm()
            Case DOGMenuHistory.Name : DogovorHistory()
        End Select
    End Sub
#End Region
#Region "Изменение выбранного контракта (по договору)"
    ''' <summary>
    ''' Keeps the agreement grid in step with the contract grid. When the contract row changes,
    ''' agreements are reloaded and the row keyed by LAST_DOG_NPP is selected; with no contracts,
    ''' the reload skips selection. Row changes while the grid is inactive are ignored.
    ''' </summary>
    Private Sub GridDogovor_CurrentRowChanged(ByVal sender As Object, ByVal e As GridView.ChangesArgs) Handles GridDogovor.CurrentRowChanged
        If GridDogovor.IsActive = False Then Return
        If Table.RowCount > 0 Then
            RefreshNPP(RowSelect.ByKey, CInt(Table.CurrentRow.Cells("LAST_DOG_NPP").Value))
        Else
            RefreshNPP(RowSelect.Skip, Nothing)
        End If
        MDI.SelectDocument(MDI.MDIForm.Dogovor)
    End Sub
#End Region
End Class

' Keeps the record-list window of accounted contracts and deal passports: it holds the list
' filter, shows the matching title and menu check marks, routes context-menu commands, and carries
' out authorisation and full-dossier deletion. Filter menu clicks change the shared Filter flags,
' and GetFormName and the filter menu's Opening handler read that same value back. Each
' authorisation or deletion runs one stored procedure per record and turns the procedure's return
' code into an OperationStatus and a message. The single-row, mass and by-ID deletion routines all
' call the private core DeleteCascade, report failures to the user, and then call
' DeleteDocument(MDIForm.UK).
Imports System.ComponentModel
Imports BCCAS
Imports BCCAS.Current
Imports BCCAS.Message
Imports BCCAS.Security
Imports BCCAS.Security.User.Access
Imports ELSANOR.MDI

Partial Public Class FrmMDI_UK
    Inherits System.Windows.Forms.Form
    Implements IMDI

#Region " КОНСТАНТЫ ИФОРМАЦИЯ ФОРМЫ "

    ''' <summary>
    ''' Filter bits fall into five groups: type (1, 2), status (4, 8), accepted (32), form (64, 128,
    ''' 256) and not authorised (32768). Values from different groups are OR-ed together, and All =
    ''' 0 means no restriction.
    ''' </summary>
    <Flags> Public Enum FilterUK
        All = 0
        ''' <summary>
        ''' None is another name for All, so both compare equal to an empty filter of 0.
        ''' </summary>
        None = All
        TypeContract = 1
        TypeCredit = 2
        StatusOpen = 4
        StatusClose = 8
        Accept = 32
        I_181 = 64
        I_138 = 128
        I_117 = 256
        NoAuthorise = 32768
    End Enum

#End Region

#Region " ПЕРЕМЕННЫЕ ОСНОВНОЙ ФОРМЫ "

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " ФУНКЦИИ "

    ' Разрешение на изменение сведений УК и ПС
    Private Shared Function Authorise(ByVal residentID As Integer, ByVal psID As Integer, ByVal psNumber As String, ByVal authoriseRecord As Boolean,
                                      ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        ' The default result is Error, so every path that does not reach Return OperationStatus.OK
        ' reports a failure.
        Authorise = OperationStatus.Error
        canIgnore = False
        errorMsg = Nothing

        ' Проверка прав доступа
        If Not IsAccess(MDIForm.UK, BCCAS.Security.User.Access.RightsA) Then
            ' The rights check comes before any database call, so a user without RightsA never
            ' reaches the stored procedure.
            errorMsg = "У пользователя отсутствуют права на изменение сведений Учтенных контрактов и договоров Клиентов Банка."
            Exit Function
        End If

        Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.UK_AUTHORISE_UNAUTHORISE", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        cmd.Parameters.AddWithValue("@PS_ID", psID)
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        ' The same procedure handles both directions; @AUTHORISE is 1 to authorise and 0 to remove
        ' authorisation.
        cmd.Parameters.AddWithValue("@AUTHORISE", If(authoriseRecord, 1, 0))

        Dim ei As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        Select Case ei.Status

            Case ExecuteCommandStatus.OK
                ' Only a return code of 0 counts as success; every other code leaves the result at
                ' Error and only chooses the message text.
                Select Case ei.ReturnValue

                    Case 0 ' Операция выполнена успешно'
                        Return OperationStatus.OK

                    Case 5 ' УК не загружен из внешнего справочника
                        errorMsg = "УК не был загружен из внешней системы"
                        ' Codes 5 and 20 still return Error but set canIgnore, so a mass caller
                        ' can move on without asking the user.
                        canIgnore = True

                    Case 10
                        errorMsg = "Внутренняя ошибка"

                    Case 15 ' УК не найден
                        errorMsg = "УК не найден"

                    Case 20 ' УК был удален
                        errorMsg = "УК был удален"
                        canIgnore = True

                    Case 100 ' ошибка при регистрации события по действию
                        errorMsg = "Ошибка при регистрации события"

                    Case Else
                        errorMsg = "Необработанный код возврата: " & ei.ReturnValue

                End Select

            Case ExecuteCommandStatus.SqlError
                errorMsg = BCCAS.Message.Text.NoConnect & " " & ei.Error.Message

            Case ExecuteCommandStatus.AppError
                errorMsg = BCCAS.Message.Text.ExecuteError & " " & ei.Error.Message

        End Select

        ' Every failure message is wrapped with the action and the record number. Character index
        ' 19 of psNumber chooses the noun: '5' or '6' gives "договора" and anything else gives
        ' "контракта".
        errorMsg = String.Format("Ошибка при {0} Учтенного {1} {2}. {3}.",
                                 If(authoriseRecord, "авторизации", "отмене авторизации"), If({"5"c, "6"c}.Contains(psNumber(19)), "договора", "контракта"),
                                 psNumber, errorMsg)

    End Function

#End Region

#Region "СОБЫТИЯ ПЕРЕХВАТЧИКИ ОБЪЕКТОВ ИЗМЕНЕНИЯ СОСТОЯНИЯ ДОКУМЕНТА"

    Private Sub GridUK_CurrentRowDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridUK.CurrentRowDoubleClick
        Edit()
    End Sub

    Private Sub DocumentsContextMenuFilter_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) _
        Handles menuFilterLawOptions.DropDownItemClicked, DocumentsContextMenuFilter.ItemClicked
        ' -1 is a marker for a clicked item that matches none of the filter entries, such as the
        ' submenu parent itself; in that case nothing changes.
        Dim itemFilterNew As FilterUK = -1
        ' Each group lists the bits that cannot be combined with one another. Choosing one bit
        ' from a group clears the other bits of that group.
        Dim GroupFilter1 As ELSANOR.FrmMDI_UK.FilterUK = ELSANOR.FrmMDI_UK.FilterUK.TypeContract Or ELSANOR.FrmMDI_UK.FilterUK.TypeCredit
        Dim GroupFilter2 As ELSANOR.FrmMDI_UK.FilterUK = ELSANOR.FrmMDI_UK.FilterUK.I_181 Or ELSANOR.FrmMDI_UK.FilterUK.I_138 Or ELSANOR.FrmMDI_UK.FilterUK.I_117
        Dim GroupFilter3 As ELSANOR.FrmMDI_UK.FilterUK = ELSANOR.FrmMDI_UK.FilterUK.StatusOpen Or ELSANOR.FrmMDI_UK.FilterUK.StatusClose
        Dim GroupFilter4 As ELSANOR.FrmMDI_UK.FilterUK = ELSANOR.FrmMDI_UK.FilterUK.Accept
        Dim GroupFilter5 As ELSANOR.FrmMDI_UK.FilterUK = ELSANOR.FrmMDI_UK.FilterUK.NoAuthorise

        ' Определение выбранного элемента меню
        Select Case e.ClickedItem.Name
            Case menuFilterAll.Name
                itemFilterNew = ELSANOR.FrmMDI_UK.FilterUK.All
            Case menuFilterContract.Name
                itemFilterNew = ELSANOR.FrmMDI_UK.FilterUK.TypeContract
            Case menuFilterCredit.Name
                itemFilterNew = ELSANOR.FrmMDI_UK.FilterUK.TypeCredit
            Case menuFilter181.Name
                itemFilterNew = ELSANOR.FrmMDI_UK.FilterUK.I_181
            Case menuFilter138.Name
                itemFilterNew = ELSANOR.FrmMDI_UK.FilterUK.I_138
            Case menuFilter117.Name
                itemFilterNew = ELSANOR.FrmMDI_UK.FilterUK.I_117
            Case menuFilterOpen.Name
                itemFilterNew = ELSANOR.FrmMDI_UK.FilterUK.StatusOpen
            Case menuFilterClose.Name
                itemFilterNew = ELSANOR.FrmMDI_UK.FilterUK.StatusClose
            Case menuFilterAccept.Name
                itemFilterNew = ELSANOR.FrmMDI_UK.FilterUK.Accept
            Case menuFilterNoAuthorise.Name
                itemFilterNew = ELSANOR.FrmMDI_UK.FilterUK.NoAuthorise
        End Select


        If itemFilterNew <> -1 Then
            If itemFilterNew = ELSANOR.FrmMDI_UK.FilterUK.All Then
                Filter = ELSANOR.FrmMDI_UK.FilterUK.All
            Else
                ' Определение фильтра из текущей группы
                Dim itemFilter As FilterUK
                ' First finds the group that contains the chosen bit. Each single bit belongs to
                ' exactly one group, so the lookup cannot come back empty.
                itemFilter = {GroupFilter1, GroupFilter2, GroupFilter3, GroupFilter4, GroupFilter5}.First(Function(g) g.HasFlag(itemFilterNew))

                ' Двоичные операции с фильтрами
                ' Если выбранный фильтр выделен, то его надо отменить, используем побитовую операцию И с частичной инверсией
                If CType(e.ClickedItem, ToolStripMenuItem).Checked Then
                    ' Unchecking an item clears its whole group. For example, with Filter = 5
                    ' (TypeContract|StatusOpen), unchecking Contract leaves 5 And Not 3 = 4.
                    Filter = Filter And (Not itemFilter)
                Else
                    ' Объединяем фильтр из текущей групы с фильтрами из других групп
                    Filter = itemFilterNew Or (Filter And (Not itemFilter))
                End If
            End If

            ' After the filter changes, the list is reloaded and the window is brought forward, so
            ' the new title and rows appear together.
            RefreshUK(BCCAS.Data.RowSelect.Current, Nothing)
            MDI.SelectDocument(MDI.MDIForm.UK)
        End If
    End Sub

    ''' <summary>
    ''' Builds the window title from the shared Filter value alone, with no database access.
    ''' </summary>
    Public Shared Function GetFormName() As String
        If Filter = 0 Then
            Return "Учтённые контракты (договоры) и Паспорта сделок"
        End If

        Const N_Full As String = "УК и ПС"

        ' The section title narrows to "УК" for form 181 and to "ПС" for forms 138 and 117.
        ' Otherwise it stays as the combined name.
        Dim SectionTitle As String = N_Full
        Dim textFilter As String = ""
        If Filter.HasFlag(FilterUK.TypeContract) Then
            ' Every fragment ends in a comma followed by two spaces. The final Substring removes
            ' those three characters from the last fragment.
            textFilter += "контракты,  "
        ElseIf Filter.HasFlag(FilterUK.TypeCredit) Then
            textFilter += "кредитные договоры,  "
        End If

        If Filter.HasFlag(FilterUK.I_181) Then
            SectionTitle = "УК"
        ElseIf Filter.HasFlag(FilterUK.I_138) Then
            SectionTitle = "ПС"
            textFilter += "по форме 138-И,  "
        ElseIf Filter.HasFlag(FilterUK.I_117) Then
            SectionTitle = "ПС"
            textFilter += "по форме 117-И,  "
        End If

        If Filter.HasFlag(FilterUK.StatusOpen) Then
            textFilter += "стоящие на учете,  "
        ElseIf Filter.HasFlag(FilterUK.StatusClose) Then
            textFilter += "снятые с учета,  "
        End If

        If Filter.HasFlag(FilterUK.Accept) Then
            textFilter += "принятые на обслуживание,  "
        End If

        If Filter.HasFlag(FilterUK.NoAuthorise) Then
            textFilter += "неавторизованные,  "
        End If

        If textFilter = "" Then
            Return SectionTitle
        Else
            ' For example, Filter = TypeCredit|StatusClose gives "УК и ПС  -  кредитные договоры,
            ' снятые с учета".
            Return SectionTitle & "  -  " & textFilter.Substring(0, textFilter.Length - 3)
        End If
    End Function

    ''' <summary>
    ''' Sets the check marks from Filter each time the menu opens, so the marks always match the
    ''' filter currently in force.
    ''' </summary>
    Private Sub DocumentsContextMenuFilter_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
        Handles DocumentsContextMenuFilter.Opening
        MenuFilterAll.Checked = (Filter = ELSANOR.FrmMDI_UK.FilterUK.All)

        MenuFilterContract.Checked = Filter.HasFlag(FilterUK.TypeContract)
        MenuFilterCredit.Checked = Filter.HasFlag(FilterUK.TypeCredit)

        ' The parent form item is checked when any of the three form bits is set; AndAlso turns
        ' the non-zero masked value into True.
        menuFilterLawOptions.Checked = (Filter And (FilterUK.I_181 Or FilterUK.I_138 Or FilterUK.I_117)) AndAlso True
        MenuFilter181.Checked = Filter.HasFlag(FilterUK.I_181)
        MenuFilter138.Checked = Filter.HasFlag(FilterUK.I_138)
        MenuFilter117.Checked = Filter.HasFlag(FilterUK.I_117)

        MenuFilterOpen.Checked = Filter.HasFlag(FilterUK.StatusOpen)
        MenuFilterClose.Checked = Filter.HasFlag(FilterUK.StatusClose)

        MenuFilterAccept.Checked = Filter.HasFlag(FilterUK.Accept)

        MenuFilterNoAuthorise.Checked = Filter.HasFlag(FilterUK.NoAuthorise)
    End Sub

    Private Sub DocumentsContextMenu_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) _
            Handles menuMass.DropDownItemClicked, DocumentsContextMenu.ItemClicked, DocumentsContextMenuAdd.ItemClicked
        ' При нажатии на дочерние элементы не являющиеся ToolStripMenuItem с дочерними элементами DropDownItems меню скрывается
        If Not (TypeOf e.ClickedItem Is ToolStripMenuItem AndAlso CType(e.ClickedItem, ToolStripMenuItem).HasDropDownItems) Then
            DocumentsContextMenu.Hide()
        End If

        ' Commands are matched by item name. Single-record commands act on the current row, and
        ' the mass commands receive the whole Table so they can use its chosen rows.
        Select Case e.ClickedItem.Name

            Case menuAddUK_Contract.Name
                Add(True)
            Case menuAddUK_Credit.Name
                Add(False)

            Case menuEdit.Name
                Edit()
            Case menuDelete.Name
                Delete()
            Case menuDeleteAll.Name
                DeleteCascade()
            Case menuLock.Name
                Lock()
            Case menuAuthorisation.Name
                Authorise()

            Case menuMassDelete.Name
                Delete(Table)
            Case menuMassDeleteAll.Name
                DeleteCascade(Table)
            Case menuMassLock.Name
                Lock(Table, True)
            Case menuMassUnlock.Name
                Lock(Table, False)
            Case menuMassAuthorisation.Name
                Authorise(Table, True)
            Case menuMassUnauthorisation.Name
                Authorise(Table, False)

            Case menuViewVBK_R1.Name
                ViewVBK_R1()
            Case menuPrintVBK_R1.Name
                PrintVBK_R1()
            Case menuViewVBK.Name
                ViewVBK()
            Case menuPrintVBK.Name
                PrintVBK()
            Case menuReportMain.Name
                ViewReportMain()

            Case menuMakeXmlESKR.Name
                MakeXML(True)
            Case menuMakeXmlVBK.Name
                MakeXML(False)

            Case menuClose.Name
                Deregistration()
            Case menuToUK_ToPS.Name
                ToUK_ToPS()
            Case menuCopyValue.Name
                ' The copied text comes from the item's Tag, which must already hold the value to
                ' copy.
                Clipboard.SetText(menuCopyValue.Tag.ToString)

            Case menuSearch.Name
                Table.OpenFindForm()

            Case menuLog.Name
                OpenLog(MDIForm.UK)

        End Select
    End Sub

#End Region

#Region " ПОДПРОГРАММЫ ОКОННОЙ ОБРАБОТКИ ВВОДА ДАННЫХ "

#End Region

#Region " ПОДПРОГРАММЫ ОБРАБОТКИ ТАБЛИЦ "

    ''' <summary>
    ''' Deletes one record together with everything that refers to it, through dbo.UK_DELETE_ALL,
    ''' and returns OK, Warning or Error with a ready-to-show message.
    ''' </summary>
    Private Function DeleteCascade(ByVal residentID As Integer, ByVal psID As Integer, ByVal psNumber As String,
                                   ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
        ' Error is the default, so the rights check and any unexpected outcome both leave a
        ' failure status behind.
        DeleteCascade = OperationStatus.Error
        canIgnore = False
        errorMsg = Nothing

        ' Проверка прав доступа
        If Not IsAccess(MDIForm.UK, BCCAS.Security.User.Access.RightsD) Then
            errorMsg = "У пользователя отсутствуют права на удаление Учтенных контрактов и договоров Клиентов Банка."
            Exit Function
        End If

        Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.UK_DELETE_ALL", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        cmd.Parameters.AddWithValue("@PS_ID", psID)
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        ' The procedure returns its own explanation through @ERR_MSG, up to 1000 characters; it is
        ' read only after execution.
        cmd.Parameters.Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output

        Dim ei As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        Select Case ei.Status

            Case ExecuteCommandStatus.OK
                Select Case ei.ReturnValue

                    Case 0 ' Операция выполнена успешно'
                        Return OperationStatus.OK

                    ' Code 2 is reported as a Warning rather than an Error, and the procedure's
                    ' own message is passed through.
                    Case 2
                        errorMsg = cmd.Parameters("@ERR_MSG").Value.ToString()
                        DeleteCascade = OperationStatus.Warning

                    Case Else
                        ' For other non-zero codes, the procedure's message is preferred. The
                        ' numeric code is shown only when @ERR_MSG comes back empty.
                        If cmd.Parameters("@ERR_MSG").Value.ToString().Length > 0 Then
                            errorMsg = cmd.Parameters("@ERR_MSG").Value.ToString()
                        Else
                            errorMsg = "Необработанный код возврата: " & ei.ReturnValue
                        End If
                End Select

            Case ExecuteCommandStatus.SqlError
                errorMsg = BCCAS.Message.Text.NoConnect & " " & ei.Error.Message

            Case ExecuteCommandStatus.AppError
                errorMsg = BCCAS.Message.Text.ExecuteError & " " & ei.Error.Message

        End Select

        ' As in Authorise, character index 19 of psNumber chooses between "договора" and
        ' "контракта" in the final message.
        errorMsg = String.Format("Невозможно удалить досье Учтенного {0} {1}. {2}",
                                 If({"5"c, "6"c}.Contains(psNumber(19)), "договора", "контракта"), psNumber, errorMsg)
    End Function

    ''' <summary>
    ''' Deletes the dossier for the current grid row after a confirmation prompt. An empty grid
    ''' skips the prompt entirely.
    ''' </summary>
    Public Sub DeleteCascade()
        If Table.RowCount <> 0 Then
            Const message1 As String = "При удалении досье произойдёт удаление УК и всей ссылающейся на УК информации."
            Const message2 As String = "Вы действительно хотите удалить досье УК?"
            Const caption As String = "Удаление досье УК"
            If Question(message1, message2, caption, True) = DialogResult.Yes Then
                Dim errorMsg As String = Nothing
                ' The cell values are cast directly, so RESIDENT_ID and PS_ID must be Integer and
                ' N_PS must be String in the current row.
                Dim residentID As Integer = DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
                Dim psID As Integer = DirectCast(Table.CurrentRow.Cells("PS_ID").Value, Integer)
                Dim psNumber As String = DirectCast(Table.CurrentRow.Cells("N_PS").Value, String)
                Dim canIgnore = False
                Dim status As OperationStatus = DeleteCascade(residentID, psID, psNumber, canIgnore, errorMsg)
                If status = OperationStatus.OK Then
                    ' The list is refreshed only on success; a Warning or Error is shown through
                    ' ByType and the list is left as it is.
                    DeleteDocument(MDIForm.UK)
                Else
                    ByType(status, errorMsg, Me.Text)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the dossiers of the chosen rows one at a time and lets the user abort, retry or skip
    ''' each failed row.
    ''' </summary>
    Public Sub DeleteCascade(ByVal checkedTable As BCCAS.Data.GridView)
        If Question("При удалении досье УК произойдёт удаление УК и всей ссылающейся на УК информации.",
                    "Вы действительно хотите удалить досье выбранных УК?", "Массовое удаление досье УК", True) = DialogResult.Yes Then
            Dim rows As List(Of DataGridViewRow) = checkedTable.ChosenRows
            Dim i As Integer = 0
            Dim errorMsg As String
            Dim canIgnore As Boolean
            Dim status As OperationStatus

            ' The wait cursor and progress bar stay up for the whole loop and are reset after it
            ' ends, including after an abort.
            Cursor = Cursors.WaitCursor

            Progress.Value = 0
            Progress.Maximum = Math.Max(rows.Count - 1, 0)
            Progress.Visible = True

            ' A While loop with a manual index is used so that Retry can repeat the same row
            ' without moving on.
            While i < rows.Count
                errorMsg = Nothing
                status = DeleteCascade(DirectCast(rows(i).Cells("RESIDENT_ID").Value, Integer), DirectCast(rows(i).Cells("PS_ID").Value, Integer),
                                       DirectCast(rows(i).Cells("N_PS").Value, String), canIgnore, errorMsg)

                ' A failed row that is not marked as ignorable becomes the current row, so the
                ' user can see which record the prompt refers to.
                If status <> OperationStatus.OK AndAlso Not canIgnore Then
                    checkedTable.SetCurrentRow(rows(i).Index)

                    Select Case AbortRetryIgnore(errorMsg, Me.Text, status)
                        Case DialogResult.Abort
                            Exit While
                        Case DialogResult.Retry
                            ' Retry goes back to the top without increasing i, so the same row is
                            ' sent to the procedure again.
                            Continue While
                    End Select
                End If

                ' Ignore, or any other answer apart from Abort and Retry, falls through to here
                ' and moves on to the next row.
                i += 1
                Progress.PerformStep()
            End While

            Cursor = Cursors.Default
            Progress.Visible = False

            ' The list is refreshed once after the loop, even after an abort, so rows already
            ' deleted disappear from the view.
            DeleteDocument(MDIForm.UK)
        End If
    End Sub

    ''' <summary>
    ''' Deletes one dossier by its identifiers without asking for confirmation. It shows any failure
    ''' and returns True only when the procedure reported success.
    ''' </summary>
    Public Function DeleteCascade(ByVal residentID As Integer, ByVal psID As Integer, ByVal psNumber As String) As Boolean
        Dim errorMsg As String = Nothing
        Dim canIgnore = False
        Dim status As OperationStatus = DeleteCascade(residentID, psID, psNumber, canIgnore, errorMsg)
        If status = OperationStatus.OK Then
            DeleteDocument(MDIForm.UK)
            Return True
        End If
        ByType(status, errorMsg, Me.Text)
        Return False
    End Function

#End Region

End Class

''' <summary>
''' An MDI child window lists currency operations of the current bank client in a grid and lets the
''' user filter, add, edit, delete, lock, authorise, print and view them. The shared Filter field
''' and RefreshVO are the centre: the filter menus change Filter, RefreshVO turns it into
''' stored-procedure parameters, reloads the grid of the open form and retitles it with GetFormName.
''' Single-row actions read the current grid row, pick the dialog by its PRIZ_138 code, or hand the
''' row's keys to the shared FrmMDI_SVO routines. The context menus copy their enabled state, text
''' and images from the main form's toolbar, so both show the same state.
''' </summary>
Public Class FrmMDI_VO
    Implements MDI.IMDI

#Region "VO Implements"

    ''' <summary>
    ''' Identifies this window to the MDI code, which uses the value with IsMdiFormOpen and
    ''' GetMDIForm to find it.
    ''' </summary>
    Public ReadOnly Property MDIType As MDI.MDIForm Implements MDI.IMDI.MDIType
        Get
            Return MDI.MDIForm.VO
        End Get
    End Property


    ''' <summary>
    ''' Exposes the grid through the interface, so the shared code works on GridVO without knowing
    ''' this form.
    ''' </summary>
    Public ReadOnly Property Table As BCCAS.Data.GridView Implements MDI.IMDI.Table
        Get
            Return GridVO
        End Get
    End Property

    Public ReadOnly Property FilterMenu As System.Windows.Forms.ContextMenuStrip Implements MDI.IMDI.FilterMenu
        Get
            Return DocumentsContextMenuFilter
        End Get
    End Property

    ''' <summary>
    ''' Not part of the interface; the add menu is wired to the same item-click handler as the main
    ''' context menu.
    ''' </summary>
    Public ReadOnly Property AddMenu As System.Windows.Forms.ContextMenuStrip
        Get
            Return DocumentsContextMenuAdd
        End Get
    End Property

#End Region

#Region "VO Filter"

    ''' <summary>
    ''' Flag values are combined with Or. All is zero, so HasFlag(All) is true for any value; that
    ''' is why the code tests Filter = FilterVO.All instead.
    ''' </summary>
    <Flags>
    Public Enum FilterVO
        All = 0
        Contract = 2
        UK = 16
        CurrentUK = 32
        NoAuthorise = 32768
    End Enum

    ''' <summary>
    ''' Shared, so the chosen filter belongs to the class and is kept when the form is closed and
    ''' opened again.
    ''' </summary>
    Public Shared Filter As FilterVO = FilterVO.All

    ''' <summary>
    ''' Shared so other windows can reload this list. When voID is given, it becomes a VO_ID primary
    ''' key for the grid update so that row can be selected.
    ''' </summary>
    Public Shared Sub RefreshVO(ByVal type As BCCAS.Data.RowSelect, Optional ByVal voID As Integer? = Nothing)
        ' Does nothing while the VO window is closed, because the data goes to that open form's
        ' grid.
        If Not VK.FFrmMain.IsMdiFormOpen(MDI.MDIForm.VO) Then Return
        Dim dateStart As Date = Date.Now
        Dim sqlCmd As System.Data.SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_SELECT_VO", System.Data.CommandType.StoredProcedure)
        ' Bank and client are always sent; filter parameters are added only when their flags are
        ' set.
        sqlCmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        sqlCmd.Parameters.AddWithValue("@RESIDENT_ID", MDI.CurrentID.RESIDENT_ID)
        'Установки фильтров
        If Filter <> FilterVO.All Then
            ' The ElseIf chain lets only one of Contract, UK and CurrentUK apply, in that order of
            ' priority. The filter menu keeps them mutually exclusive anyway.
            If Filter.HasFlag(FilterVO.Contract) Then
                sqlCmd.Parameters.AddWithValue("@FLAG_DOGOVOR", 1)
            ElseIf Filter.HasFlag(FilterVO.UK) Then
                sqlCmd.Parameters.AddWithValue("@FLAG_UK", 1)
            ElseIf Filter.HasFlag(FilterVO.CurrentUK) Then
                ' Filtering by the current UK sends the current PS_ID, not a flag.
                sqlCmd.Parameters.AddWithValue("@PS_ID", MDI.CurrentID.PS_ID)
            End If
            ' NoAuthorise is in a separate group, so it combines with any of the three above.
            If Filter.HasFlag(FilterVO.NoAuthorise) Then
                sqlCmd.Parameters.AddWithValue("@FLAG_NO_AUTHORISE", 1)
            End If
        End If

        'Выборка данных
        Dim Query As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(sqlCmd)
        ' On failure an error is shown and the grid keeps its old rows and title.
        If Query.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then BCCAS.Message.Error("Ошибка чтения информации ВО.", Query.Error, "Валютные операции") : Exit Sub
        ' KeepSelection lets the grid keep the selected rows across the reload. The optional key
        ' picks the row to make current.
        DirectCast(VK.FFrmMain.GetMDIForm(MDI.MDIForm.VO), MDI.IMDI).Table.UpdateDataSource(Query.DT, type, If(voID.HasValue, New BCCAS.Data.PrimaryKey From {{"VO_ID", voID}}, Nothing), BCCAS.Data.UpdateSettings.KeepSelection)
        ' The title is rebuilt every time, so it always matches the filter that produced the rows.
        VK.FFrmMain.GetMDIForm(MDI.MDIForm.VO).Text = GetFormName()
        VK.FFrmMain.FFrmDebug.AddText("MDI: ВО (RESIDENT_ID=" & sqlCmd.Parameters("@RESIDENT_ID").Value & ")")
    End Sub

    ''' <summary>
    ''' Sets up the legend and row colouring before the first load, so the rows are drawn with their
    ''' colours at once.
    ''' </summary>
    Private Sub FrmMDI_VO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim LegendVO As New Dictionary(Of Color, String)
        LegendVO.Add(Color.Black, "Авторизованные документы (операции)")
        LegendVO.Add(Color.Blue, "Документы (операции) загруженные и неавторизованные")
        Me.GridVO.Legend = LegendVO
        ' Called for each row by index. Blue marks a row with a load date and no authorisation
        ' date, which matches the legend's second entry; any other row is black.
        Me.GridVO.GetRowColor = Function(ByVal index As Integer) As Color
                                    If Not IsDBNull(GridVO("D_LOAD", index).Value) And
                                           IsDBNull(GridVO("D_AUTHORISE", index).Value) Then
                                        Return Color.Blue
                                    Else
                                        Return Color.Black
                                    End If
                                End Function
        ' When a VO id is already known in the current context, the first load uses it as the key
        ' so that operation is selected.
        If MDI.CurrentID.SVO_VO_ID <> 0 Then
            RefreshVO(1, MDI.CurrentID.SVO_VO_ID)
        Else
            RefreshVO(8)
        End If
    End Sub

    Private Sub GridVO_CurrentRowChanged(sender As Object, e As BCCAS.Data.GridView.ChangesArgs) Handles GridVO.CurrentRowChanged
        ' Only reacts when the grid is the active one, so row changes caused by loading do not
        ' select the document.
        If GridVO.IsActive Then
            MDI.SelectDocument(MDI.MDIForm.VO)
        End If
    End Sub

    Private Sub GridVO_CurrentRowDoubleClick(sender As Object, e As EventArgs) Handles GridVO.CurrentRowDoubleClick
        Me.Edit()
    End Sub

    ''' <summary>
    ''' The interface's add uses code "2", the same as the 181I menu item.
    ''' </summary>
    Public Sub Add() Implements MDI.IMDI.Add
        Me.Add("2")
    End Sub

    ''' <summary>
    ''' PRIZ_138 picks the entry form: "2" is FrmSPR_VAL_OPRD_181I, "1" is FrmSPR_VAL_OPRD_138I, "0"
    ''' is FrmSPR_VAL_OPRD. Any other code throws.
    ''' </summary>
    Public Sub Add(ByVal PRIZ_138 As String)
        If MDI.IsAccess(MDI.MDIForm.VO, BCCAS.Security.User.Access.Modify) Then
            ' A new operation must belong to a client, so a RESIDENT_ID of 0 stops here with a
            ' warning.
            If MDI.CurrentID.RESIDENT_ID = 0 Then
                BCCAS.Message.Warning("Создайте Клиента Банка, чтобы добавить валютные операции.", "Добавление ВО")
                Exit Sub
            End If
            Dim ff As Form = Nothing
            Select Case PRIZ_138
                Case "2"
                    ff = New FrmSPR_VAL_OPRD_181I(Action.Insert, MDI.CurrentID.RESIDENT_ID, Nothing, Nothing)
                Case "1"
                    ff = New FrmSPR_VAL_OPRD_138I(Action.Insert, MDI.CurrentID.RESIDENT_ID, Nothing, Nothing)
                Case "0"
                    ff = New FrmSPR_VAL_OPRD(Action.Insert, MDI.CurrentID.RESIDENT_ID, Nothing, Nothing)
                Case Else
                    Throw New InvalidOperationException("Неизвестная форма ВО: " & PRIZ_138 & ".")
            End Select
            ' The modal dialog is disposed when it closes.
            Using (ff)
                ff.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Adds an operation under the current row's SPR_ID as the parent. The form type comes from
    ''' that row's PRIZ_138, not from a menu choice.
    ''' </summary>
    Public Sub AddVO() 'Add VO to SVO
        ' Needs at least one row, because SPR_ID and PRIZ_138 come from the current row, and needs
        ' modify access.
        If Not (Me.Table.RowCount = 0 Or
                Not MDI.IsAccess(MDI.MDIForm.VO, BCCAS.Security.User.Access.Modify)) Then
            Dim residentID As Integer = MDI.CurrentID.RESIDENT_ID
            Dim sprID As Integer = DirectCast(Table.CurrentRow.Cells("SPR_ID").Value, Integer)
            Dim ff As Form = Nothing
            Select Case Table.CurrentRow.Cells("PRIZ_138").Value.ToString
                Case "0"
                    ff = New FrmSPR_VAL_OPRD(Action.Insert, residentID, sprID, Nothing)
                Case "1"
                    ff = New FrmSPR_VAL_OPRD_138I(Action.Insert, residentID, sprID, Nothing)
                Case "2"
                    ff = New FrmSPR_VAL_OPRD_181I(Action.Insert, residentID, sprID, Nothing)
            End Select
            Using (ff)
                ff.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Works as a toggle: a row with no D_AUTHORISE date is authorised, a row with a date is
    ''' unauthorised. The change itself is done by FrmMDI_SVO.AuthoriseVO.
    ''' </summary>
    Public Sub Authorise() Implements MDI.IMDI.Authorise
        If Me.Table.RowCount = 0 Then Exit Sub
        Dim onAuthorise As Boolean = IsDBNull(Me.Table.CurrentRow.Cells("D_AUTHORISE").Value)
        FrmMDI_SVO.AuthoriseVO(DirectCast(Me.Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer), DirectCast(Me.Table.CurrentRow.Cells("VO_ID").Value, Integer), Me.Table.CurrentRow.Cells("N_UVED").Value.ToString, DirectCast(Me.Table.CurrentRow.Cells("D_SPR").Value, Date), onAuthorise)
    End Sub

    Public Sub Delete() Implements MDI.IMDI.Delete
        ' Asks for confirmation first. The row's client, VO_ID, N_UVED and D_SPR are passed on to
        ' FrmMDI_SVO.DeleteVO.
        If Me.Table.RowCount <> 0 AndAlso BCCAS.Message.Question("Вы действительно хотите удалить валютную операцию?", "Удаление валютной операции", True) = System.Windows.Forms.DialogResult.Yes Then
            FrmMDI_SVO.DeleteVO(DirectCast(Me.Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer), DirectCast(Me.Table.CurrentRow.Cells("VO_ID").Value, Integer), Me.Table.CurrentRow.Cells("N_UVED").Value.ToString, DirectCast(Me.Table.CurrentRow.Cells("D_SPR").Value, Date))
        End If
    End Sub

    ''' <summary>
    ''' Same PRIZ_138 mapping as Add, but opens the form in Edit mode with the row's VO_ID as the
    ''' last argument and no parent id.
    ''' </summary>
    Public Sub Edit() Implements MDI.IMDI.Edit
        If Me.Table.RowCount = 0 Then Exit Sub
        Dim residentID As Integer = DirectCast(Me.Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
        Dim svoVOID As Integer = DirectCast(Me.Table.CurrentRow.Cells("VO_ID").Value, Integer)
        Dim ff As Form = Nothing
        Select Case Me.Table.CurrentRow.Cells("PRIZ_138").Value.ToString
            Case "0"
                ff = New FrmSPR_VAL_OPRD(Action.Edit, residentID, Nothing, svoVOID)
            Case "1"
                ff = New FrmSPR_VAL_OPRD_138I(Action.Edit, residentID, Nothing, svoVOID)
            Case "2"
                ff = New FrmSPR_VAL_OPRD_181I(Action.Edit, residentID, Nothing, svoVOID)
            Case Else
                Throw New InvalidOperationException("Неизвестная форма СВО: " & Me.Table.CurrentRow.Cells("PRIZ_138").Value & ".")
        End Select
        Using (ff)
            ff.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Toggle like Authorise: a null PR_CLOSE asks FrmMDI_SVO.LockVO to lock, any other value to
    ''' unlock.
    ''' </summary>
    Public Sub Lock() Implements MDI.IMDI.Lock
        If Me.Table.RowCount = 0 Then Exit Sub
        Dim onLock As Boolean = IsDBNull(Me.Table.CurrentRow.Cells("PR_CLOSE").Value)
        FrmMDI_SVO.LockVO(DirectCast(Me.Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer), DirectCast(Me.Table.CurrentRow.Cells("VO_ID").Value, Integer), Me.Table.CurrentRow.Cells("N_UVED").Value.ToString, DirectCast(Me.Table.CurrentRow.Cells("D_SPR").Value, Date), onLock)
    End Sub

    ''' <summary>
    ''' Prints the report for the current row's client and SPR_ID. First argument is 1; View uses 0.
    ''' </summary>
    Public Sub Print() Implements MDI.IMDI.Print
        If Me.Table.RowCount <> 0 Then
            Dim resID As Integer = DirectCast(Me.Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
            Dim vID As String = DirectCast(Me.Table.CurrentRow.Cells("SPR_ID").Value, Integer)
            FrmReportViewer.Print_SPR_VAL_OPR(1, resID, vID, "", "", 1)
        End If
    End Sub

    Public Sub View() Implements MDI.IMDI.View
        If Me.Table.RowCount <> 0 Then
            Dim resID As Integer = DirectCast(Me.Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
            Dim vID As String = DirectCast(Me.Table.CurrentRow.Cells("SPR_ID").Value, Integer)
            ' View first opens a separate report viewer window, then builds the same report with
            ' first argument 0.
            Dim ff As New FrmReportViewer
            ff.Text = "Справка о валютных операциях"
            ff.Show()
            FrmReportViewer.Print_SPR_VAL_OPR(0, resID, vID, "", "", 1)
        End If
    End Sub

    ''' <summary>
    ''' Opens an insert dialog of FrmOplataD tied to the current row's client and VO_ID.
    ''' </summary>
    Public Sub ToOplata()
        If Me.Table.RowCount <> 0 Then
            Dim residentID As Integer = DirectCast(Me.Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
            Dim vo As String = DirectCast(Me.Table.CurrentRow.Cells("VO_ID").Value, Integer)
            Using ff As New FrmOplataD(Action.Insert, residentID, Nothing, Nothing, vo)
                ff.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Builds the title from the same flags and in the same priority order as RefreshVO. Each part
    ''' ends with a comma and two spaces.
    ''' </summary>
    Public Shared Function GetFormName() As String
        If Filter = 0 Then
            Return "Валютные операции"
        Else
            Dim Tmp As String = ""
            If Filter.HasFlag(FilterVO.Contract) Then
                Tmp += "по контрактам (договорам),  "
            ElseIf Filter.HasFlag(FilterVO.UK) Then
                Tmp += "по УК,  "
            ElseIf Filter.HasFlag(FilterVO.CurrentUK) Then
                Tmp += "по текущему УК,  "
            End If
            If Filter.HasFlag(FilterVO.NoAuthorise) Then
                Tmp += "неавторизованные,  "
            End If
            ' Removes the last three characters, the trailing comma and two spaces. Example: UK
            ' plus NoAuthorise gives "по УК,  неавторизованные,  ", which becomes "ВО  -  по УК,
            ' неавторизованные".
            Return "ВО  -  " & Tmp.Substring(0, Tmp.Length - 3)
        End If
    End Function

#End Region

#Region "menuFilter"

    ''' <summary>
    ''' Check marks are rebuilt from Filter each time the menu opens, so they show the current
    ''' filter.
    ''' </summary>
    Private Sub DocumentsContextMenuFilter_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles DocumentsContextMenuFilter.Opening
        Me.menuFilterAll.Checked = (Filter = FilterVO.All)
        Me.menuFilterContractOptions.Checked = Filter.HasFlag(FilterVO.Contract)
        Me.menuFilterContract.Checked = Filter.HasFlag(FilterVO.Contract)
        ' A group's parent item is checked when any flag of its group is set.
        Me.menuFilterUKOptions.Checked = (Filter And (FilterVO.UK Or FilterVO.CurrentUK)) <> 0
        Me.menuFilterUK.Checked = Filter.HasFlag(FilterVO.UK)
        Me.menuFilterCurrentUK.Checked = Filter.HasFlag(FilterVO.CurrentUK)
        Me.menuFilterNoAuthorise.Checked = Filter.HasFlag(FilterVO.NoAuthorise)
        ' Filtering by the current UK needs a PS_ID, so the item is off without one.
        Me.menuFilterCurrentUK.Enabled = (MDI.CurrentID.PS_ID <> Nothing)
    End Sub

    ''' <summary>
    ''' Also handles clicks inside the two submenus. Items that are not filter choices, such as the
    ''' submenu parents, leave flagClicked at -1 and are ignored.
    ''' </summary>
    Private Sub DocumentsContextMenuFilter_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles DocumentsContextMenuFilter.ItemClicked, menuFilterContractOptions.DropDownItemClicked, menuFilterUKOptions.DropDownItemClicked
        Dim flagClicked As FilterVO = -1
        Select Case e.ClickedItem.Name
            Case menuFilterAll.Name : flagClicked = FilterVO.All
            Case menuFilterContract.Name : flagClicked = FilterVO.Contract
            Case menuFilterUK.Name : flagClicked = FilterVO.UK
            Case menuFilterCurrentUK.Name : flagClicked = FilterVO.CurrentUK
            Case menuFilterNoAuthorise.Name : flagClicked = FilterVO.NoAuthorise
        End Select
        If flagClicked <> -1 Then
            If flagClicked = 0 Then
                Filter = FilterVO.All
            Else
                ' Two groups: Contract, UK and CurrentUK are mutually exclusive (2 Or 16 Or 32 =
                ' 50), NoAuthorise is on its own. First picks the group that contains the clicked
                ' flag.
                Dim allFlagsInGroup As FilterVO = {FilterVO.Contract Or FilterVO.UK Or FilterVO.CurrentUK, FilterVO.NoAuthorise}.First(Function(g) g.HasFlag(flagClicked))
                ' A checked item is switched off by clearing its whole group. An unchecked one
                ' clears the group and sets just its own flag.
                If (DirectCast(e.ClickedItem, ToolStripMenuItem).Checked) Then
                    Filter = Filter And Not allFlagsInGroup
                Else
                    ' Not binds before And, and And before Or. Example: Filter = UK Or NoAuthorise
                    ' = 32784; clicking Contract gives 32784 And Not 50 = 32768, then Or 2 =
                    ' 32770.
                    Filter = flagClicked Or Filter And Not allFlagsInGroup
                End If
            End If
            ' Reloads with the new filter and reselects the document so the rest of the window
            ' follows the new list.
            RefreshVO(10)
            MDI.SelectDocument(MDI.MDIForm.VO)
        End If
    End Sub

#End Region

#Region "ContextMenu"

    ''' <summary>
    ''' Items mirror the main toolbar buttons in enabled state, text and image, so the menu offers
    ''' exactly what the toolbar does.
    ''' </summary>
    Private Sub DocumentsContextMenu_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles DocumentsContextMenu.Opening
        Me.menuAdd.Enabled = FFrmMain.btnAdd.Enabled
        Me.menuEdit.Enabled = FFrmMain.btnEdit.Enabled
        Me.menuEdit.Text = FFrmMain.btnEdit.Text
        Me.menuDelete.Enabled = FFrmMain.btnDelete.Enabled
        Me.menuAdd.Image = FFrmMain.btnAdd.Image
        Me.menuEdit.Image = FFrmMain.btnEdit.Image
        Me.menuDelete.Image = FFrmMain.btnDelete.Image
        Me.menuLock.Enabled = FFrmMain.btnCloseOpen.Enabled
        Me.menuLock.Text = FFrmMain.btnCloseOpen.Text
        Me.menuAuthorisation.Visible = FFrmMain.btnAuthorization.Enabled
        Me.menuAuthorisation.Text = FFrmMain.btnAuthorization.Text
        Me.menuLock.Image = FFrmMain.btnCloseOpen.Image
        Me.menuAuthorisation.Image = FFrmMain.btnAuthorization.Image

        ' The mass-operations submenu works on the chosen rows and shows their count; it is
        ' disabled when none are chosen.
        If Me.Table.ChosenRowCount > 0 Then
            Me.menuMass.Text = "Операции с выбранными объектами (" & Me.Table.ChosenRowCount & ")"
            Me.menuMass.Enabled = True
        Else
            Me.menuMass.Text = "Операции с выбранными объектами"
            Me.menuMass.Enabled = False
        End If

        ' Hit-tests where the menu opened to find whether it was over a cell. The copied text
        ' comes from the current cell.
        Dim pntKontr As Point = Me.Table.PointToClient(Me.DocumentsContextMenu.Location)
        Dim hti As DataGridView.HitTestInfo = Me.Table.HitTest(pntKontr.X, pntKontr.Y)
        If hti.ColumnIndex >= 0 AndAlso hti.RowIndex >= 0 AndAlso 'setting it to true if click was done inside any cell value and the cell is visible for user.
           Me.Table.RowCount > 0 AndAlso
           TypeOf Me.Table.CurrentCell Is DataGridViewTextBoxCell AndAlso
           Not String.IsNullOrWhiteSpace(Me.Table.CurrentCell.FormattedValue) Then
            Dim strColumnValue As String = Me.Table.CurrentCell.FormattedValue.ToString
            ' The label shows at most 50 characters: an 80-character value shows its first 50
            ' followed by "...". Tag keeps the full text for copying.
            If strColumnValue.Length <= 50 Then
                Me.menuCopyValue.Text = String.Format("Копировать «{0}»", strColumnValue)
            Else
                Me.menuCopyValue.Text = String.Format("Копировать «{0} ... »", strColumnValue.Substring(0, 50))
            End If
            Me.menuCopyValue.Tag = strColumnValue
            Me.menuCopyValue.Visible = True
        Else
            Me.menuCopyValue.Visible = False
        End If

        Me.menuSearch.Enabled = Me.Table.RowCount > 0
        Me.menuFilter.Enabled = True
        Me.menuLog.Enabled = Me.Table.RowCount > 0

        Me.menuSearch.Image = FFrmMain.btnFind.Image
        Me.menuFilter.Image = FFrmMain.btnFilter.Image
    End Sub

    ''' <summary>
    ''' One dispatcher for the main menu, the add menu and the mass submenu, matched by item name.
    ''' </summary>
    Private Sub DocumentsContextMenu_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles DocumentsContextMenu.ItemClicked,
                                                                                                                                    DocumentsContextMenuAdd.ItemClicked,
                                                                                                                                    menuMass.DropDownItemClicked
        ' Items that open a submenu leave the menu open so the submenu can show.
        If Not (TypeOf e.ClickedItem Is ToolStripMenuItem AndAlso DirectCast(e.ClickedItem, ToolStripMenuItem).HasDropDownItems) Then
            Me.DocumentsContextMenu.Hide()
        End If
        Select Case e.ClickedItem.Name
            Case Me.menuAdd181.Name
                Me.Add("2")
            Case Me.menuAdd138.Name
                Me.Add("1")
            Case Me.menuAdd117.Name
                Me.Add("0")
            Case Me.menuAddVO.Name
                Me.AddVO()
            Case Me.menuEdit.Name
                Me.Edit()
            Case Me.menuDelete.Name
                Me.Delete()
            Case Me.menuLock.Name
                Me.Lock()
            Case Me.menuAuthorisation.Name
                Me.Authorise()
            Case Me.menuMassDelete.Name
                ' Mass operations hand the whole grid to FrmMDI_SVO, which works on its chosen
                ' rows.
                FrmMDI_SVO.DeleteVO(Me.Table)
            Case Me.menuMassLock.Name
                FrmMDI_SVO.LockVO(Me.Table, True)
            Case Me.menuMassUnlock.Name
                FrmMDI_SVO.LockVO(Me.Table, False)
            Case Me.menuMassAuthorisation.Name
                FrmMDI_SVO.AuthoriseVO(Me.Table, True)
            Case Me.menuMassUnauthorisation.Name
                FrmMDI_SVO.AuthoriseVO(Me.Table, False)
            Case Me.menuView.Name
                Me.View()
            Case Me.menuPrint.Name
                Me.Print()
            Case Me.menuToOplata.Name
                Me.ToOplata()
            Case Me.menuCopyValue.Name
                ' Copies the full value kept in Tag, not the shortened label.
                Clipboard.SetText(Me.menuCopyValue.Tag.ToString)
            Case Me.menuSearch.Name
                Me.Table.OpenFindForm()
            Case Me.menuLog.Name
                MDI.OpenLog(MDI.MDIForm.VO)
        End Select
    End Sub

    ''' <summary>
    ''' Adding under an existing operation reads the current row, so that item and its separator
    ''' appear only when the grid has rows.
    ''' </summary>
    Private Sub DocumentsContextMenuAdd_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles DocumentsContextMenuAdd.Opening
        Me.menuAddVO.Available = Me.Table.RowCount > 0
        Me.menuAddSeparatorVO.Available = Me.menuAddVO.Available
    End Sub

#End Region

End Class

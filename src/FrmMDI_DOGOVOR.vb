' Shows a client's contracts in an upper grid and the numbered records of the selected contract in
' a lower grid that can be collapsed. RefreshDogovor loads the upper grid through a stored
' procedure. Its parameters come from the shared Filter flags and from which balance columns are
' visible. It then picks a row and calls RefreshNPP, which loads the lower grid for
' MDI.CurrentID.DOG_ID and resizes the split through AutoSizeBottomTable. The refresh and sizing
' methods reach the grids through the open form registered with VK.FFrmMain, not through Me. The
' report, Add and Authorise members all read cells of the upper grid's current row.
Partial Public Class FrmMDI_DOGOVOR
    Inherits System.Windows.Forms.Form
    Implements MDI.IMDI

#Region "Interface"
    ''' <summary>
    ''' Returns the same key that RefreshDogovor, RefreshNPP and AutoSizeBottomTable pass to
    ''' VK.FFrmMain to find the open instance of this form.
    ''' </summary>
    Public ReadOnly Property MDIType As MDI.MDIForm Implements MDI.IMDI.MDIType
        Get
            Return MDI.MDIForm.Dogovor
        End Get
    End Property
    ''' <summary>
    ''' The report, Add and Authorise members read the upper grid's current row through this
    ''' property.
    ''' </summary>
    Public ReadOnly Property Table As BCCAS.Data.GridView Implements MDI.IMDI.Table
        Get
            Return GridDogovor
        End Get
    End Property
    Public ReadOnly Property FilterMenu As ContextMenuStrip Implements MDI.IMDI.FilterMenu
        Get
            Return DOGContextMenuFilter
        End Get
    End Property
    Public ReadOnly Property AddMenu As ContextMenuStrip
        Get
            Return DOGContextMenuAdd
        End Get
    End Property
#End Region

    ''' <summary>
    ''' A single shared value holds all filter flags for every instance and is read only when
    ''' RefreshDogovor reloads. Flags from different groups combine, and NoFilter sends no filter
    ''' parameters at all.
    ''' </summary>
    Public Shared Filter As FilterDogovor

    ''' <summary>
    ''' Works in two modes. With noRefresh, a dogID and a non-empty grid, it only moves the
    ''' selection and never reloads the upper grid. Otherwise it queries the server again, reselects
    ''' a row and then reloads the lower grid with the same type and dogNPP.
    ''' </summary>
    Public Sub RefreshDogovor(ByVal type As BCCAS.Data.RowSelect, Optional ByVal dogID As Int32? = Nothing, Optional ByVal dogNPP As Int32? = Nothing, Optional ByVal noRefresh As Boolean = False)
        ' Does nothing unless the form is open. The grids are taken from the registered instance,
        ' so this works even when it is called on another object.
        If VK.FFrmMain.IsMdiFormOpen(MDI.MDIForm.Dogovor) Then
            Dim start As DateTime = DateTime.Now
            Dim table As BCCAS.Data.GridView = CType(VK.FFrmMain.GetMDIForm(MDI.MDIForm.Dogovor), FrmMDI_DOGOVOR).GridDogovor
            Dim tableNPP As BCCAS.Data.GridView = CType(VK.FFrmMain.GetMDIForm(MDI.MDIForm.Dogovor), FrmMDI_DOGOVOR).GridNPP
            ' Gives the grid an empty data source before its first use, so the RowCount and column
            ' checks below operate on a bound grid.
            If IsNothing(table.DataSource) Then table.UpdateDataSource(New DataTable, BCCAS.Data.RowSelect.First)

            ' These are non-short-circuit And operands, so all three are evaluated. Each one is
            ' harmless to evaluate even when the others fail.
            If noRefresh And dogID.HasValue And table.RowCount > 0 Then
                If MDI.CurrentID.DOG_ID <> dogID Then table.SetCurrentRow(New BCCAS.Data.PrimaryKey From {{"DOG_ID", dogID}})
                ' After the attempted move, a match reloads only the lower grid. If dogID is not
                ' among the listed rows, the ids still differ and the method ends without
                ' reloading anything.
                If MDI.CurrentID.DOG_ID = dogID Then
                    RefreshNPP(BCCAS.Data.RowSelect.Number, dogNPP)
                    Exit Sub
                End If
            Else
                ' Stays 0 when the grid is empty. The key then holds 0 unless dogID is supplied.
                Dim currentDogID As Int32
                ' Remembers the selected contract so the reload can select it again.
                If table.RowCount > 0 Then currentDogID = DirectCast(table.CurrentRow.Cells("DOG_ID").Value, Integer)

                Dim maxNPP_SQL As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_SELECT_LAST_NPP", CommandType.StoredProcedure)
                maxNPP_SQL.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                maxNPP_SQL.Parameters.AddWithValue("@RESIDENT_ID", MDI.CurrentID.RESIDENT_ID)
                ' Sends 1 when any one of the four balance columns is visible and 0 otherwise, so
                ' the query depends on the user's current column layout.
                If table.Columns("SALDO").Visible Or table.Columns("SALDO_OPL").Visible Or table.Columns("SALDO_PD").Visible Or table.Columns("ZADOL_DEBT").Visible Then
                    maxNPP_SQL.Parameters.AddWithValue("@FLAG_SALDO", 1)
                Else
                    maxNPP_SQL.Parameters.AddWithValue("@FLAG_SALDO", 0)
                End If

                ' Within each group the first matching flag wins. For example, CurrentUK plus UK
                ' sends only @PS_ID. ContractType12349 and ContractType56 are tested before the
                ' single types. A group with no matching flag adds no parameter.
                If Filter <> FilterDogovor.NoFilter Then
                    If Filter.HasFlag(FilterDogovor.CurrentUK) Then
                        maxNPP_SQL.Parameters.AddWithValue("@PS_ID", MDI.CurrentID.PS_ID)
                    ElseIf Filter.HasFlag(FilterDogovor.UK) Then
                        maxNPP_SQL.Parameters.AddWithValue("@FLAG_UK", 1)
                    ElseIf Filter.HasFlag(FilterDogovor.NoUK) Then
                        maxNPP_SQL.Parameters.AddWithValue("@FLAG_UK", 0)
                    End If
                    If Filter.HasFlag(FilterDogovor.ContractType12349) Then
                        maxNPP_SQL.Parameters.AddWithValue("@VID_KONTR", "12349")
                    ElseIf Filter.HasFlag(FilterDogovor.ContractType56) Then
                        maxNPP_SQL.Parameters.AddWithValue("@VID_KONTR", "56")
                    ElseIf Filter.HasFlag(FilterDogovor.ContractType0) Then
                        maxNPP_SQL.Parameters.AddWithValue("@VID_KONTR", "")
                    ElseIf Filter.HasFlag(FilterDogovor.ContractType1) Then
                        maxNPP_SQL.Parameters.AddWithValue("@VID_KONTR", "1")
                    ElseIf Filter.HasFlag(FilterDogovor.ContractType2) Then
                        maxNPP_SQL.Parameters.AddWithValue("@VID_KONTR", "2")
                    ElseIf Filter.HasFlag(FilterDogovor.ContractType3) Then
                        maxNPP_SQL.Parameters.AddWithValue("@VID_KONTR", "3")
                    ElseIf Filter.HasFlag(FilterDogovor.ContractType4) Then
                        maxNPP_SQL.Parameters.AddWithValue("@VID_KONTR", "4")
                    ElseIf Filter.HasFlag(FilterDogovor.ContractType5) Then
                        maxNPP_SQL.Parameters.AddWithValue("@VID_KONTR", "5")
                    ElseIf Filter.HasFlag(FilterDogovor.ContractType6) Then
                        maxNPP_SQL.Parameters.AddWithValue("@VID_KONTR", "6")
                    ElseIf Filter.HasFlag(FilterDogovor.ContractType9) Then
                        maxNPP_SQL.Parameters.AddWithValue("@VID_KONTR", "9")
                    End If
                    ' Checked separately from the other groups, so it can combine with any of
                    ' them.
                    If Filter.HasFlag(FilterDogovor.NoAuthorise) Then maxNPP_SQL.Parameters.AddWithValue("@FLAG_NO_AUTHORISE", 1)
                End If


                Dim ref As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(maxNPP_SQL)
                ' On failure it shows the error and exits. The grid, the window title and the
                ' lower grid keep their previous contents.
                If ref.Status <> BCCAS.Security.ExecuteCommandStatus.Successful Then BCCAS.Message.Error("Ошибка чтения информации Контрактов и Договоров.", ref.Error, "Контракты (Договоры)") : Exit Sub
                ' A given dogID selects that contract. Otherwise the contract current before the reload
                ' stays current while it is listed; else the row is chosen by type.
                table.UpdateDataSource(ref.DT, type, New BCCAS.Data.PrimaryKey From {{"DOG_ID", If(dogID, currentDogID)}}, BCCAS.Data.UpdateSettings.All)
                ' Updates the caption of the registered form, not Me, to match the reloaded list.
                VK.FFrmMain.GetMDIForm(MDI.MDIForm.Dogovor).Text = GetFormName()
                ' Writes the resident id actually sent to the server into the debug window.
                VK.FFrmMain.FFrmDebug.AddText("MDI: ДОГОВОРЫ (RESIDENT_ID=" & maxNPP_SQL.Parameters("@RESIDENT_ID").Value & ")")

                RefreshNPP(type, dogNPP)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Skips everything while the lower panel is collapsed. Rows are loaded for
    ''' MDI.CurrentID.DOG_ID, not for the grid's selected row, so the two must already agree. A
    ''' given NPP selects the matching DOG_NPP row; without one, the row is chosen by type.
    ''' </summary>
    Public Sub RefreshNPP(ByVal type As BCCAS.Data.RowSelect, Optional ByVal NPP As Int32? = Nothing)
        If Not CType(VK.FFrmMain.GetMDIForm(MDI.MDIForm.Dogovor), FrmMDI_DOGOVOR).SplitContainerDogovor.Panel2Collapsed Then
            Dim table As BCCAS.Data.GridView = CType(VK.FFrmMain.GetMDIForm(MDI.MDIForm.Dogovor), FrmMDI_DOGOVOR).GridDogovor
            Dim tableNPP As BCCAS.Data.GridView = CType(VK.FFrmMain.GetMDIForm(MDI.MDIForm.Dogovor), FrmMDI_DOGOVOR).GridNPP

            Dim maxNPP_SQL As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_SELECT_BY_ID_181", CommandType.StoredProcedure)

            maxNPP_SQL.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            maxNPP_SQL.Parameters.AddWithValue("@RESIDENT_ID", MDI.CurrentID.RESIDENT_ID)
            maxNPP_SQL.Parameters.AddWithValue("@DOG_ID", MDI.CurrentID.DOG_ID)

            Dim ref As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(maxNPP_SQL)
            If ref.Status <> BCCAS.Security.ExecuteCommandStatus.Successful Then BCCAS.Message.Error("Ошибка чтения информации Контракта (Договора) и его доп. соглашений.", ref.Error, "Контракты (Договоры)") : Exit Sub
            tableNPP.UpdateDataSource(ref.DT, type, If(NPP.HasValue, New BCCAS.Data.PrimaryKey From {{"DOG_NPP", NPP}}, Nothing))
            AutoSizeBottomTable()
        End If
    End Sub
    ''' <summary>
    ''' Fits the lower panel to the number of NPP rows. It gives up when the form is missing,
    ''' minimised or has the lower panel collapsed.
    ''' </summary>
    Private Sub AutoSizeBottomTable()
        Dim mdiDogovor As Form = VK.FFrmMain.GetMDIForm(MDI.MDIForm.Dogovor)
        If mdiDogovor Is Nothing Then Exit Sub
        If mdiDogovor.WindowState = FormWindowState.Minimized Then Exit Sub
        If CType(mdiDogovor, FrmMDI_DOGOVOR).SplitContainerDogovor.Panel2Collapsed Then Exit Sub
        Dim _frm = CType(mdiDogovor, FrmMDI_DOGOVOR)
        Dim _grid As BCCAS.Data.GridView = _frm.GridNPP
        Dim _split As SplitContainer = _frm.SplitContainerDogovor
        ' Adds the header height to the row height multiplied by the row count, counting at least
        ' one row. Example: a header of 23 with rows of 22 and 3 rows gives 23 + 66 = 89.
        Dim height As Object = _grid.ColumnHeadersHeight + _grid.RowTemplate.Height * Math.Max(_grid.RowCount, 1)

        ' Example: a split of 600, a splitter of 4 and a grid at Y 0 give 600 - 4 - 0 - 2 - 89 =
        ' 505, which beats the half height of 300. With many rows the half height takes over, so
        ' the upper panel keeps at least half the space.
        Dim newDistance As Integer = Math.Max(_split.Size.Height - _split.SplitterWidth - _grid.Location.Y - 2 - height, _split.Size.Height / 2)

        ' The distance is applied only when both panels keep their minimum sizes. Otherwise the
        ' split stays as it was.
        If newDistance >= _split.Panel1MinSize And newDistance <= _split.Height - _split.Panel2MinSize Then

            _split.SplitterDistance = newDistance
            ' When the grid shows its horizontal scrollbar, the upper panel gives up the
            ' scrollbar's height so the last row is not covered. This happens only if the upper
            ' panel still meets its minimum size.
            If _grid.Controls.OfType(Of HScrollBar)().First.Visible And ((newDistance - SystemInformation.HorizontalScrollBarHeight) >= _split.Panel1MinSize) Then
                _split.SplitterDistance -= SystemInformation.HorizontalScrollBarHeight
            End If
        End If

    End Sub
    ''' <summary>
    ''' Refits the lower panel whenever the window size changes.
    ''' </summary>
    Private Sub FrmMDI_DOGOVOR_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        AutoSizeBottomTable()
    End Sub

    ''' <summary>
    ''' Sets up the legends and row-colour rules before the first refresh, so the first load is
    ''' already coloured.
    ''' </summary>
    Private Sub FrmMDI_DOGOVOR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim legend As Dictionary(Of Drawing.Color, String)
        legend = New Dictionary(Of Drawing.Color, String)
        legend.Add(Drawing.Color.Black, "Контракты (Договоры) с присвоенным УНК")
        legend.Add(Drawing.Color.Green, "Контракты (Договоры) без УНК")
        legend.Add(Drawing.Color.Red, "Контракты (Договоры) находятся под особым контролем")
        legend.Add(Drawing.Color.Blue, "Контракты (Договоры) загруженные и неавторизованные")
        GridDogovor.Legend = legend
        ' The order of the tests sets precedence. A loaded row with a null D_AUTHORISE is blue
        ' even if LAST_CHECK_321P is set. Otherwise LAST_CHECK_321P gives red, LAST_N_PS gives
        ' black, and anything else is green.
        GridDogovor.GetRowColor = Function(index As Integer) As Drawing.Color
                                      If Not IsDBNull(GridDogovor.Item("D_LOAD", index).Value) And IsDBNull(GridDogovor.Item("D_AUTHORISE", index).Value) Then
                                          Return Drawing.Color.Blue
                                      ElseIf Not IsDBNull(GridDogovor.Item("LAST_CHECK_321P", index).Value) Then
                                          Return Drawing.Color.Red
                                      ElseIf Not IsDBNull(GridDogovor.Item("LAST_N_PS", index).Value) Then
                                          Return Drawing.Color.Black
                                      Else
                                          Return Drawing.Color.Green
                                      End If
                                  End Function
        legend = New Dictionary(Of Drawing.Color, String)
        legend.Add(Drawing.Color.Black, "Контракты (Договоры) и доп. соглашения, ссылающиеся на УК")
        legend.Add(Drawing.Color.Green, "Контракты (Договоры) и доп. соглашения, не ссылающиеся на УК")
        legend.Add(Drawing.Color.Blue, "Контракты (Договоры) и доп. соглашения загруженные и неавторизованные")
        GridNPP.Legend = legend
        ' Uses the same precedence for the lower grid: loaded but unauthorised gives blue, a
        ' non-null N_PS gives black, and anything else is green.
        GridNPP.GetRowColor = Function(index As Integer) As Drawing.Color
                                  If Not IsDBNull(GridNPP.Item("NPP_D_LOAD", index).Value) And IsDBNull(GridNPP.Item("NPP_D_AUTHORISE", index).Value) Then
                                      Return Drawing.Color.Blue
                                  ElseIf Not IsDBNull(GridNPP.Item("N_PS", index).Value) Then
                                      Return Drawing.Color.Black
                                  Else
                                      Return Drawing.Color.Green
                                  End If
                              End Function

        ' When a PS_ID is current, the form opens on that PS's contract and numbered record. The
        ' last row is the fallback if the contract is not listed; otherwise the form starts on the
        ' first row.
        If MDI.CurrentID.PS_ID <> 0 Then
            RefreshDogovor(BCCAS.Data.RowSelect.Last, MDI.CurrentID.PS_DOG_ID, MDI.CurrentID.PS_DOG_NPP)
        Else
            RefreshDogovor(BCCAS.Data.RowSelect.First)
        End If
    End Sub

    ''' <summary>
    ''' Toggles the lower panel. Expanding it loads the records, and collapsing it unbinds them.
    ''' </summary>
    Private Sub DogovorHistory()
        If SplitContainerDogovor.Panel2Collapsed Then
            SplitContainerDogovor.Panel2Collapsed = False
            ' Lets pending window messages, such as the layout from expanding the panel, run
            ' before the lower grid is loaded and sized.
            Application.DoEvents()
            ' Selects the numbered record whose DOG_NPP equals the current contract's LAST_DOG_NPP
            ' cell.
            If Table.CurrentRow IsNot Nothing Then RefreshNPP(BCCAS.Data.RowSelect.Last, DirectCast(Table.CurrentRow.Cells("LAST_DOG_NPP").Value, Integer))
        Else
            SplitContainerDogovor.Panel2Collapsed = True
            ' Replaces the rows with an empty table so no stale records remain while the panel is
            ' hidden.
            GridNPP.UpdateDataSource(New DataTable)
        End If
    End Sub

    ''' <summary>
    ''' Shows a balance report when IS_CONTRACT is 1 and a principal-debt report otherwise. The
    ''' DOG_ID integer is converted to a string for the call.
    ''' </summary>
    Public Sub ReportSaldoZadol()
        If Table.RowCount = 0 Then Exit Sub
        Dim isContract As Boolean = DirectCast(Table.CurrentRow.Cells("IS_CONTRACT").Value, Integer) = 1
        Dim ResidentID As Int32 = DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
        Dim DogovorID As String = DirectCast(Table.CurrentRow.Cells("DOG_ID").Value, Integer)
        Dim form As New FrmReportViewer

        If isContract = True Then
            form.Text = "Сальдо расчётов по Контракту"
            form.Show()
            ' Сальдо расчётов по Контракту 
            FrmReportViewer.Print_DOGOVOR_SALDO(0, "", ResidentID, DogovorID, "0", "", "", DateTime.Now.ToString("dd'.'MM'.'yyyy"), "0", "")
        Else
            form.Text = "Задолженность по основному долгу"
            form.Show()
            ' Задолженность по основному долгу
            FrmReportViewer.Print_DOGOVOR_ZADOL(0, "", ResidentID, DogovorID, "0", "", "", DateTime.Now.ToString("dd'.'MM'.'yyyy"), "0", "")
        End If
    End Sub
    ''' <summary>
    ''' Opens the main contract or credit report, chosen by the IS_CONTRACT cell just as in
    ''' ReportSaldoZadol.
    ''' </summary>
    Public Sub ReportMain()
        If Table.RowCount = 0 Then Exit Sub
        Dim isContract As Boolean = DirectCast(Table.CurrentRow.Cells("IS_CONTRACT").Value, Integer) = 1
        Dim ResidentID As Int32 = DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
        Dim DogovorID As String = DirectCast(Table.CurrentRow.Cells("DOG_ID").Value, Integer)
        Dim form As New FrmReportViewer

        If isContract = True Then
            form.Text = "Основная информация по Контракту"
            form.Show()
            FrmReportViewer.Print_DOGOVOR_CONTRACT_REPORT(0, ResidentID, DogovorID)
        Else
            form.Text = "Основная информация по Кредитному договору"
            form.Show()
            FrmReportViewer.Print_DOGOVOR_CREDIT_REPORT(0, ResidentID, DogovorID)
        End If
    End Sub
    ''' <summary>
    ''' Calls the same report methods as ReportMain but passes 1 instead of 0 as the first argument
    ''' and never shows the viewer form.
    ''' </summary>
    Public Sub PrintReportMain()
        If Table.RowCount = 0 Then Exit Sub
        Dim isContract As Boolean = DirectCast(Table.CurrentRow.Cells("IS_CONTRACT").Value, Integer) = 1
        Dim ResidentID As Int32 = DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
        Dim DogovorID As String = DirectCast(Table.CurrentRow.Cells("DOG_ID").Value, Integer)
        Dim form As New FrmReportViewer

        If isContract = True Then
            FrmReportViewer.Print_DOGOVOR_CONTRACT_REPORT(1, ResidentID, DogovorID)
        Else
            FrmReportViewer.Print_DOGOVOR_CREDIT_REPORT(1, ResidentID, DogovorID)
        End If
    End Sub

    ''' <summary>
    ''' The interface's Add has an empty body. Adding is done through the Boolean overload below.
    ''' </summary>
    Public Sub Add() Implements MDI.IMDI.Add
    End Sub
    ''' <summary>
    ''' Checks insert access first and then requires a current resident. The dialog is disposed by
    ''' Using once it closes.
    ''' </summary>
    Public Sub Add(ByVal IsContract As Boolean)
        If Not MDI.IsAccess(MDI.MDIForm.Dogovor, BCCAS.Security.User.Access.Insert) Then Exit Sub
        If MDI.CurrentID.RESIDENT_ID = 0 Then
            BCCAS.Message.Warning("Создайте Клиента Банка, чтобы добавить Контракты (Договоры).", "Добавление Контракта (Договора)")
        Else
            Dim frm As Form = Nothing
            If IsContract Then
                frm = New FrmDOGOVOR_Contract(Action.Insert, MDI.CurrentID.RESIDENT_ID)
            Else
                frm = New FrmDOGOVOR_Credit(Action.Insert, MDI.CurrentID.RESIDENT_ID)
            End If
            Using frm
                frm.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' The Or evaluates the access check even on an empty grid, but either condition still exits.
    ''' </summary>
    Public Sub AddNPP()
        If Table.RowCount = 0 Or Not MDI.IsAccess(MDI.MDIForm.Dogovor, BCCAS.Security.User.Access.Insert) Then Exit Sub
        ' A VID_KONTR of "5" or "6" opens the credit form, and any other value opens the contract
        ' form. For example, "5" makes Contains true, so isContract is False.
        Dim isContract As Boolean = Not ({"5", "6"}.Contains(DirectCast(Table.CurrentRow.Cells("VID_KONTR").Value, String)))
        Dim ResidentID As Int32 = DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
        Dim DogovorID As Int32 = DirectCast(Table.CurrentRow.Cells("DOG_ID").Value, Integer)
        Dim TypeDogovor As String = DirectCast(Table.CurrentRow.Cells("VID_KONTR").Value, String)

        Dim Create As Form = Nothing
        If isContract Then
            Create = New FrmDOGOVOR_Contract(Action.Insert, ResidentID, DogovorID, , , TypeDogovor)
        Else
            Create = New FrmDOGOVOR_Credit(Action.Insert, ResidentID, DogovorID, , TypeDogovor)
        End If
        Using Create
            Create.ShowDialog()
        End Using
    End Sub
    ''' <summary>
    ''' Passes True when D_AUTHORISE is null and False otherwise, so the current row's state decides
    ''' which way the call goes. On Completed the MDI document is refreshed; any other status is
    ''' shown with the returned message.
    ''' </summary>
    Public Sub Authorise() Implements MDI.IMDI.Authorise
        If Table.RowCount = 0 Then Exit Sub
        Dim IsAuthorise As Boolean = IsDBNull(Table.CurrentRow.Cells("D_AUTHORISE").Value)
        Dim mes As String = Nothing
        Dim ResidentID As Int32 = DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
        Dim DogovorID As Int32 = DirectCast(Table.CurrentRow.Cells("DOG_ID").Value, Integer)
        Dim TypeDogovor As String = DirectCast(Table.CurrentRow.Cells("VID_KONTR").Value, String)
        Dim Num As String = DirectCast(Table.CurrentRow.Cells("N_KONTR").Value, String)
        Dim D_KONTR As Date = DirectCast(Table.CurrentRow.Cells("D_KONTR").Value, Date)
        Dim res As BCCAS.OperationStatus = Authorise(ResidentID, DogovorID, TypeDogovor, Num, D_KONTR, IsAuthorise, Nothing, mes)
        If res = BCCAS.OperationStatus.Completed Then
            MDI.EditDocument(MDI.MDIForm.Dogovor)
        Else
            BCCAS.Message.ByType(res, mes, Text)
        End If
    End Sub
    ''' <summary>
    ''' The row index advances only on success, on Ignore or when the call reports abort. Retry
    ''' repeats the same row, and Abort ends the loop early. The MDI document is refreshed once
    ''' after the loop ends.
    ''' </summary>
    Public Sub Authorise(ByVal checkedTable As BCCAS.Data.GridView, ByVal authoriseRecord As Boolean)
        Dim chosenRows As List(Of DataGridViewRow) = checkedTable.ChosenRows

        Dim i As Integer = 0
        Cursor = Cursors.WaitCursor
        Progress.Value = 0
        ' The Math.Max floor keeps the maximum at 0 for an empty selection. Example: 5 chosen rows
        ' give a maximum of 4.
        Progress.Maximum = Math.Max(chosenRows.Count - 1, 0)
        Progress.Visible = True
        Do While i < chosenRows.Count
            Dim mes As String = Nothing
            Dim abort As Boolean
            Dim res As BCCAS.OperationStatus = Authorise(DirectCast(chosenRows(i).Cells("RESIDENT_ID").Value, Integer),
                                    DirectCast(chosenRows(i).Cells("DOG_ID").Value, Integer),
                                    DirectCast(chosenRows(i).Cells("VID_KONTR").Value, String),
                                    DirectCast(chosenRows(i).Cells("N_KONTR").Value, String),
                                    DirectCast(chosenRows(i).Cells("D_KONTR").Value, Date),
                                    authoriseRecord, abort, mes)
            If res <> BCCAS.OperationStatus.Completed AndAlso Not abort Then
                ' Moves the selection to the failing row so the prompt refers to a visible record.
                checkedTable.SetCurrentRow(chosenRows(i).Index)
                Select Case BCCAS.Message.AbortRetryIgnore(mes, Text, res)
                    Case DialogResult.Abort
                        Exit Do
                    Case DialogResult.Retry
                        Continue Do
                End Select
            End If
            i += 1
            Progress.PerformStep()
        Loop

        Cursor = Cursors.Default
        Progress.Visible = False
        MDI.EditDocument(MDI.MDIForm.Dogovor)
    End Sub
End Class

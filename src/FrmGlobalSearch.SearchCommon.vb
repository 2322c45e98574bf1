' Runs a search over five kinds of bank documents (clients, contracts, UK/PS records, confirming
' documents and payments), each on its own tab with its own grid. Search first checks SELECT
' access for the document type that the constructor stores in each tab's Tag. It then runs that
' tab's search routine and opens the document straight away when exactly one row comes back.
' ShowDocument, EditDocument and ActionDocument all pick their branch from the selected tab's name
' and read key columns from the current row of that tab's grid. ActionDocument reruns Search after
' it changes data. CheckMaxRowCount and the WarningMaxRow flag let the user abandon a result that
' exceeds iMaxRowCount rows.
Imports BCCAS
Imports BCCAS.Data

Partial Public Class FrmGlobalSearch
    Inherits System.Windows.Forms.Form

#Region "Common"

    ''' <summary>
    ''' Opens the selected grid row in its MDI document window, passing the row's key columns in the
    ''' positional order that MDI.OpenDocument expects for each document type. It reads CurrentRow
    ''' without checking it, so it must only run when the grid has a current row. Search guarantees
    ''' this by calling it only when exactly one row was found.
    ''' </summary>
    Private Sub ShowDocument()
        Select Case tabGlobalSearch.SelectedTab.Name
            Case tabResident.Name
                MDI.OpenDocument(MDI.MDIForm.Residents, GridResidents.CurrentRow.Cells("RESIDENT_ID").Value)
            Case tabDogovor.Name
                MDI.OpenDocument(MDI.MDIForm.Dogovor, GridDogovor.CurrentRow.Cells("DOGOVOR_RESIDENT_ID").Value, GridDogovor.CurrentRow.Cells("DOG_ID").Value, GridDogovor.CurrentRow.Cells("DOG_NPP").Value)
            Case tabUK.Name
                ' The zeros fill the contract id and number slots so that PS_ID lands in the UK
                ' position of OpenDocument's argument list.
                MDI.OpenDocument(MDI.MDIForm.UK, GridUK.CurrentRow.Cells("PS_RESIDENT_ID").Value, 0, 0, GridUK.CurrentRow.Cells("PS_ID").Value)
            Case tabPD.Name
                ' PD_PS_ID and SPR_ID may be empty in the data, so DBNull is turned into 0 before
                ' it reaches OpenDocument. The other keys are passed as they are.
                MDI.OpenDocument(MDI.MDIForm.PD, GridPD.CurrentRow.Cells("PD_RESIDENT_ID").Value, 0, 0, (If(IsDBNull(GridPD.CurrentRow.Cells("PD_PS_ID").Value), 0, GridPD.CurrentRow.Cells("PD_PS_ID").Value)), 0, GridPD.CurrentRow.Cells("PD_ID").Value, (If(IsDBNull(GridPD.CurrentRow.Cells("SPR_ID").Value), 0, GridPD.CurrentRow.Cells("SPR_ID").Value)))
            Case tabOplata.Name
                MDI.OpenDocument(MDI.MDIForm.Oplata, GridOplata.CurrentRow.Cells("OPL_RESIDENT_ID").Value, 0, 0, 0, GridOplata.CurrentRow.Cells("OPL_ID").Value)
        End Select
        ' Brings the main window forward after the document has been opened.
        FFrmMain.Select()

    End Sub

    ''' <summary>
    ''' Opens a modal edit dialog for the current row of the selected tab. Every branch first checks
    ''' that the grid has rows, so an empty grid does nothing. Each dialog is disposed by Using when
    ''' it closes.
    ''' </summary>
    Private Sub EditDocument()
        Select Case tabGlobalSearch.SelectedTab.Name
            Case tabResident.Name
                If GridResidents.RowCount <> 0 Then
                    Using f As New FrmRESIDENT(Action.Edit, GridResidents.CurrentRow.Cells("RESIDENT_ID").Value)
                        f.ShowDialog()
                    End Using
                End If
            Case tabDogovor.Name
                If GridDogovor.RowCount <> 0 Then
                    Dim strVID_KONTR As String = GridDogovor.CurrentRow.Cells("VID_KONTR").Value.ToString
                    Dim iRESIDENT_ID As Integer = GridDogovor.CurrentRow.Cells("DOGOVOR_RESIDENT_ID").Value
                    Dim DOG_ID As Integer = GridDogovor.CurrentRow.Cells("DOG_ID").Value
                    Dim DOG_NPP As Integer = GridDogovor.CurrentRow.Cells("DOG_NPP").Value
                    Dim f As System.Windows.Forms.Form = Nothing
                    ' The contract type decides the editor: type "5" or "6" opens the credit form,
                    ' and any other value, including an empty cell, opens the contract form.
                    If strVID_KONTR = "5" Or strVID_KONTR = "6" Then
                        f = New FrmDOGOVOR_Credit(Action.Edit, iRESIDENT_ID, DOG_ID, DOG_NPP)
                    Else
                        f = New FrmDOGOVOR_Contract(Action.Edit, iRESIDENT_ID, DOG_ID, DOG_NPP, False)
                    End If
                    ' Using on an already-built variable still disposes whichever form was chosen
                    ' once ShowDialog returns.
                    Using f
                        f.ShowDialog()
                    End Using
                End If
            Case tabUK.Name()
                If GridUK.RowCount <> 0 Then
                    Dim strPRIZ_138 As String = GridUK.CurrentRow.Cells("PRIZ_138").Value.ToString
                    ' IS_CONTRACT is compared as an integer, so the cell must hold a value that
                    ' CInt can convert.
                    Dim bIS_CONTRACT As Boolean = (CInt(GridUK.CurrentRow.Cells("IS_CONTRACT").Value) = 1)
                    Dim iPS_RESIDENT_ID As Integer = GridUK.CurrentRow.Cells("PS_RESIDENT_ID").Value
                    Dim iPS_ID As Integer = GridUK.CurrentRow.Cells("PS_ID").Value
                    Dim f As System.Windows.Forms.Form = Nothing
                    ' PRIZ_138 picks the form family, and IS_CONTRACT picks credit or contract
                    ' inside that family. For example, PRIZ_138 "1" with IS_CONTRACT 1 opens
                    ' FrmPS_Contract_138I, and "2" with IS_CONTRACT 0 opens FrmUK_Credit.
                    Select Case strPRIZ_138
                        Case "0"
                            If bIS_CONTRACT = False Then
                                f = New FrmPS_Credit(Action.Edit, iPS_RESIDENT_ID, iPS_ID)
                            Else
                                f = New FrmPS_Contract(Action.Edit, iPS_RESIDENT_ID, iPS_ID)
                            End If
                        Case "1"
                            If bIS_CONTRACT = False Then
                                f = New FrmPS_Credit_138I(Action.Edit, iPS_RESIDENT_ID, iPS_ID)
                            Else
                                f = New FrmPS_Contract_138I(Action.Edit, iPS_RESIDENT_ID, iPS_ID, False)
                            End If
                        Case "2"
                            If bIS_CONTRACT = False Then
                                f = New FrmUK_Credit(Action.Edit, iPS_RESIDENT_ID, iPS_ID)
                            Else
                                f = New FrmUK_Contract(Action.Edit, iPS_RESIDENT_ID, iPS_ID)
                            End If
                    End Select
                    Using f
                        f.ShowDialog()
                    End Using
                End If
            Case tabPD.Name()
                If GridPD.RowCount <> 0 Then
                    Using f As New FrmPDD(Action.Edit, GridPD.CurrentRow.Cells("PD_RESIDENT_ID").Value, GridPD.CurrentRow.Cells("PD_ID").Value, Nothing)
                        f.ShowDialog()
                    End Using
                End If
            Case tabOplata.Name
                If GridOplata.RowCount <> 0 Then
                    Using f As New FrmOplataD(Action.Edit, GridOplata.CurrentRow.Cells("OPL_RESIDENT_ID").Value, GridOplata.CurrentRow.Cells("OPL_ID").Value, Nothing, Nothing)
                        f.ShowDialog()
                    End Using
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Runs a record action on the current row of the selected tab; the codes are labelled inline.
    ''' Resident has no authorise case, and only Resident and UK have the cascade-delete case 3. A
    ''' code with no matching case changes nothing, but Search still runs. An empty grid or a
    ''' declined confirmation leaves the sub early, so Search is skipped in those cases.
    ''' </summary>
    Private Sub ActionDocument(ByVal actionType As Integer)
        Select Case tabGlobalSearch.SelectedTab.Name
            Case tabResident.Name
                If GridResidents.RowCount = 0 Then Exit Sub
                Select Case actionType
                    Case 0 'Удаление
                        If Message.Question("Вы действительно хотите удалить сведения о Клиенте Банка?", "Удаление Клиента Банка") <> Windows.Forms.DialogResult.Yes Then Exit Sub
                        FrmMDI_RESIDENTS.Delete(GridResidents.CurrentRow.Cells("RESIDENT_ID").Value, GridResidents.CurrentRow.Cells("NAMER_FOR_LIST").Value.ToString)
                    Case 1 'Блокировать/Разблок
                        ' The last argument is True when PR_CLOSE is empty. This tells Lock the
                        ' record's current state, so the same action can either lock or unlock it.
                        FrmMDI_RESIDENTS.Lock(GridResidents.CurrentRow.Cells("RESIDENT_ID").Value, GridResidents.CurrentRow.Cells("NAMER_FOR_LIST").Value.ToString, (IsDBNull(GridResidents.CurrentRow.Cells("PR_CLOSE").Value)))
                    Case 3 'Удалить досье
                        If Message.Question("При удалении досье произойдёт удаление сведений о Клиенте Банка и всей ссылающейся на него информации.", "Вы действительно хотите удалить досье Клиента Банка?", "Удаление досье Клиента Банка") <> Windows.Forms.DialogResult.Yes Then Exit Sub
                        FrmMDI_RESIDENTS.DeleteCascade(GridResidents.CurrentRow.Cells("RESIDENT_ID").Value, GridResidents.CurrentRow.Cells("NAMER_FOR_LIST").Value.ToString)
                End Select
            Case tabDogovor.Name
                If GridDogovor.RowCount = 0 Then Exit Sub
                Select Case actionType
                    Case 0 'Удаление
                        If Message.Question("Вы действительно хотите удалить запись о контракте (договоре)?", "Удаление записи о контракте (договоре)") <> Windows.Forms.DialogResult.Yes Then Exit Sub
                        ' An empty supplementary-agreement date is passed as Nothing rather than
                        ' DBNull. D_KONTR is passed through without that conversion.
                        FrmMDI_DOGOVOR.DeleteNPP(GridDogovor.CurrentRow.Cells("DOGOVOR_RESIDENT_ID").Value, GridDogovor.CurrentRow.Cells("DOG_ID").Value, GridDogovor.CurrentRow.Cells("DOG_NPP").Value, GridDogovor.CurrentRow.Cells("VID_KONTR").Value.ToString, GridDogovor.CurrentRow.Cells("VALK").Value.ToString, GridDogovor.CurrentRow.Cells("N_KONTR").Value.ToString, GridDogovor.CurrentRow.Cells("D_KONTR").Value, GridDogovor.CurrentRow.Cells("N_DOPSOGL").Value.ToString, If(IsDBNull(GridDogovor.CurrentRow.Cells("D_DOPSOGL").Value), Nothing, GridDogovor.CurrentRow.Cells("D_DOPSOGL").Value))
                    Case 1 'Блокировать/Разблок
                        FrmMDI_DOGOVOR.LockNPP(GridDogovor.CurrentRow.Cells("DOGOVOR_RESIDENT_ID").Value, GridDogovor.CurrentRow.Cells("DOG_ID").Value, GridDogovor.CurrentRow.Cells("DOG_NPP").Value, GridDogovor.CurrentRow.Cells("VID_KONTR").Value.ToString, GridDogovor.CurrentRow.Cells("N_KONTR").Value.ToString, GridDogovor.CurrentRow.Cells("D_KONTR").Value, GridDogovor.CurrentRow.Cells("N_DOPSOGL").Value.ToString, If(IsDBNull(GridDogovor.CurrentRow.Cells("D_DOPSOGL").Value), Nothing, GridDogovor.CurrentRow.Cells("D_DOPSOGL").Value), (IsDBNull(GridDogovor.CurrentRow.Cells("DOGOVOR_PR_CLOSE").Value)))
                    Case 2 'Авторизовать
                        ' The final flag is True when DOGOVOR_D_AUTHORISE is empty, which tells
                        ' AuthoriseNPP whether the row is already authorised.
                        FrmMDI_DOGOVOR.AuthoriseNPP(GridDogovor.CurrentRow.Cells("DOGOVOR_RESIDENT_ID").Value, GridDogovor.CurrentRow.Cells("DOG_ID").Value, GridDogovor.CurrentRow.Cells("DOG_NPP").Value, GridDogovor.CurrentRow.Cells("VID_KONTR").Value.ToString, GridDogovor.CurrentRow.Cells("N_KONTR").Value.ToString, GridDogovor.CurrentRow.Cells("D_KONTR").Value, GridDogovor.CurrentRow.Cells("N_DOPSOGL").Value.ToString, If(IsDBNull(GridDogovor.CurrentRow.Cells("D_DOPSOGL").Value), Nothing, GridDogovor.CurrentRow.Cells("D_DOPSOGL").Value), (IsDBNull(GridDogovor.CurrentRow.Cells("DOGOVOR_D_AUTHORISE").Value)))
                End Select
            Case tabUK.Name
                If GridUK.RowCount = 0 Then Exit Sub
                Select Case actionType
                    Case 0 'Удаление
                        If Message.Question("Вы действительно хотите удалить УК?", "Удаление УК") <> Windows.Forms.DialogResult.Yes Then Exit Sub
                        FrmMDI_UK.Delete(GridUK.CurrentRow.Cells("PS_RESIDENT_ID").Value, GridUK.CurrentRow.Cells("PS_ID").Value, GridUK.CurrentRow.Cells("PS_N_PS").Value.ToString)
                    Case 1 'Блокировать/Разблок
                        FrmMDI_UK.Lock(GridUK.CurrentRow.Cells("PS_RESIDENT_ID").Value, GridUK.CurrentRow.Cells("PS_ID").Value, GridUK.CurrentRow.Cells("PS_N_PS").Value.ToString, (IsDBNull(GridUK.CurrentRow.Cells("PS_PR_CLOSE").Value)))
                    Case 2 'Авторизовать
                        FrmMDI_UK.Authorise(GridUK.CurrentRow.Cells("PS_RESIDENT_ID").Value, GridUK.CurrentRow.Cells("PS_ID").Value, GridUK.CurrentRow.Cells("PS_N_PS").Value.ToString, (IsDBNull(GridUK.CurrentRow.Cells("PS_D_AUTHORISE").Value)))
                    Case 3 'Удалить досье
                        If Message.Question("При удалении досье произойдёт удаление УК и всей ссылающейся на УК информации.", "Вы действительно хотите удалить досье УК?", "Удаление досье УК") <> Windows.Forms.DialogResult.Yes Then Exit Sub
                        FrmMDI_UK.DeleteCascade(GridUK.CurrentRow.Cells("PS_RESIDENT_ID").Value, GridUK.CurrentRow.Cells("PS_ID").Value, GridUK.CurrentRow.Cells("PS_N_PS").Value.ToString)
                End Select
            Case tabPD.Name
                If GridPD.RowCount = 0 Then Exit Sub
                Select Case actionType
                    Case 0 'Удаление
                        If Message.Question("Вы действительно хотите удалить подтверждающий документ?", "Удаление подтверждающего документа") <> Windows.Forms.DialogResult.Yes Then Exit Sub
                        FrmMDI_PD.Delete(GridPD.CurrentRow.Cells("PD_RESIDENT_ID").Value, GridPD.CurrentRow.Cells("PD_ID").Value, GridPD.CurrentRow.Cells("N_GTD").Value.ToString, GridPD.CurrentRow.Cells("D_DOC").Value)
                    Case 1 'Блокировать/Разблок
                        FrmMDI_PD.Lock(GridPD.CurrentRow.Cells("PD_RESIDENT_ID").Value, GridPD.CurrentRow.Cells("PD_ID").Value, GridPD.CurrentRow.Cells("N_GTD").Value.ToString, GridPD.CurrentRow.Cells("D_DOC").Value, (IsDBNull(GridPD.CurrentRow.Cells("PD_PR_CLOSE").Value)))
                    Case 2 'Авторизовать
                        FrmMDI_PD.Authorise(GridPD.CurrentRow.Cells("PD_RESIDENT_ID").Value, GridPD.CurrentRow.Cells("PD_ID").Value, GridPD.CurrentRow.Cells("N_GTD").Value.ToString, GridPD.CurrentRow.Cells("D_DOC").Value, (IsDBNull(GridPD.CurrentRow.Cells("PD_D_AUTHORISE").Value)))
                End Select
            Case tabOplata.Name
                If GridOplata.RowCount = 0 Then Exit Sub
                Select Case actionType
                    Case 0 'Удаление
                        If Message.Question("Вы действительно хотите удалить платёж?", "Удаление платежа") <> Windows.Forms.DialogResult.Yes Then Exit Sub
                        FrmMDI_OPLATA.Delete(GridOplata.CurrentRow.Cells("OPL_RESIDENT_ID").Value, GridOplata.CurrentRow.Cells("OPL_ID").Value, GridOplata.CurrentRow.Cells("OPL_NPP").Value, GridOplata.CurrentRow.Cells("D_REFER").Value)
                    Case 1 'Блокировать/Разблок
                        FrmMDI_OPLATA.Lock(GridOplata.CurrentRow.Cells("OPL_RESIDENT_ID").Value, GridOplata.CurrentRow.Cells("OPL_ID").Value, GridOplata.CurrentRow.Cells("OPL_NPP").Value, GridOplata.CurrentRow.Cells("D_REFER").Value, (IsDBNull(GridOplata.CurrentRow.Cells("OPL_PR_CLOSE").Value)))
                    Case 2 'Авторизовать
                        FrmMDI_OPLATA.Authorise(GridOplata.CurrentRow.Cells("OPL_RESIDENT_ID").Value, GridOplata.CurrentRow.Cells("OPL_ID").Value, GridOplata.CurrentRow.Cells("OPL_NPP").Value, GridOplata.CurrentRow.Cells("D_REFER").Value, (IsDBNull(GridOplata.CurrentRow.Cells("OPL_D_AUTHORISE").Value)))
                End Select
        End Select
        ' Refreshes the grid after the action. Because Search opens a lone result automatically,
        ' an action that leaves a single matching row will also open that row's document.
        Search()

    End Sub

    ''' <summary>
    ''' Returns True when the caller should go on and bind the rows. With iMaxRowCount 10000 and
    ''' 12000 rows found while the warning is on, answering Yes (abort) empties the grid and returns
    ''' False. Answering No clears WarningMaxRow and returns True. Exactly 10000 rows never trigger
    ''' the question.
    ''' </summary>
    Private Function CheckMaxRowCount(ByVal grid As GridView, ByVal iRowCount As Integer) As Boolean
        If WarningMaxRow = True AndAlso iRowCount > iMaxRowCount Then
            If Message.Question("Найдено документов: " & iRowCount.ToString & "." & vbCrLf & "Обработка может занять длительное время.", "Прервать поиск и задать дополнительные критерии отбора?", Text) = Windows.Forms.DialogResult.No Then
                WarningMaxRow = False
            Else
                ' Empties the grid so the results of an earlier search are not left on screen
                ' after this one has been abandoned.
                grid.UpdateDataSource(New DataTable)
                Return False
            End If
        End If
        Return True

    End Function

#End Region

#Region "Main"

    ''' <summary>
    ''' Gates the large-result question in CheckMaxRowCount. It is cleared once the user chooses to
    ''' continue, so later oversized results are bound without asking again.
    ''' </summary>
    Private WarningMaxRow As Boolean
    ''' <summary>
    ''' Row count above which CheckMaxRowCount asks whether to abort the search.
    ''' </summary>
    Private iMaxRowCount As Integer = 10000

    ''' <summary>
    ''' Prepares the lookup lists and controls and pre-fills the registration number from the
    ''' current bank. It binds empty tables to every grid, tags each tab with its document type, and
    ''' then selects the starting document through SetCurrentDocument. The tab layout is adjusted
    ''' only after that call, because the adjustment depends on which tab ended up selected.
    ''' </summary>
    Public Sub New(ByVal DocumentType As MDI.MDIForm, Optional ByVal _group_id As Integer = -1, Optional ByVal _resident_id As Integer = 0)
        InitializeComponent()
        FillResidentHistory()
        FillGroups()
        FillVALW()
        ResetControls(Me)
        ' Splits REGNB into characters 0–3 and 5–8, skipping index 4. REGNB therefore needs at
        ' least nine characters, or Substring throws.
        tbRegN1.Text = Current.Bank.REGNB.Substring(0, 4)
        tbRegN2.Text = Current.Bank.REGNB.Substring(5, 4)
        SetGridColorLegend()
        ' One shared empty DataTable gives every grid a data source, and so a RowCount of zero,
        ' before any search has run.
        Dim dt As New DataTable
        GridResidents.UpdateDataSource(dt)
        GridDogovor.UpdateDataSource(dt)
        GridUK.UpdateDataSource(dt)
        GridPD.UpdateDataSource(dt)
        GridOplata.UpdateDataSource(dt)
        ' Search reads these tags to check access, so they must be set before any search can run.
        tabResident.Tag = MDI.MDIForm.Residents
        tabDogovor.Tag = MDI.MDIForm.Dogovor
        tabUK.Tag = MDI.MDIForm.UK
        tabPD.Tag = MDI.MDIForm.PD
        tabOplata.Tag = MDI.MDIForm.Oplata
        SetCurrentDocument(DocumentType, _group_id, _resident_id)
        ' Starting on the client tab makes the client picker pointless, so its controls are
        ' hidden. The tab control moves up to 10 pixels below the hidden label and grows 25 pixels
        ' taller to fill the space.
        If tabGlobalSearch.SelectedTab Is tabResident Then
            lbResidents.Visible = False
            cmbResidents.Visible = False
            btnResidentFindInCmb.Visible = False
            btnResidentCurrent.Visible = False
            btnResidentClear.Visible = False
            tabGlobalSearch.Location = New Point(lbResidents.Location.X, lbResidents.Location.Y + 10)
            tabGlobalSearch.Size = New Size(tabGlobalSearch.Width, tabGlobalSearch.Height + 25)
        End If
        TunerButtonShowDocument()
        Common.SetLabelsBold(Me)

    End Sub

    ''' <summary>
    ''' Dispatches to the search routine of the selected tab, refused outright when the user lacks
    ''' SELECT access to that tab's document type. After searching it updates the show-document
    ''' button. A single hit is opened directly with ShowDocument.
    ''' </summary>
    Private Sub Search()
        If Not MDI.IsAccess(tabGlobalSearch.SelectedTab.Tag, Security.User.Access.SELECT) Then
            Message.Information("Вам запрещён просмотр документов типа """ & tabGlobalSearch.SelectedTab.Text & """.", Text)
            Exit Sub
        End If
        Dim VisualGrid As GridView = Nothing
        Cursor = Cursors.WaitCursor
        Select Case tabGlobalSearch.SelectedTab.Name
            Case tabResident.Name
                ' Only non-empty names are added to the name history.
                If cmbNAMER.Text.Length > 0 Then AddResidentHistory(cmbNAMER.Text)
                SearchResidents()
                VisualGrid = GridResidents
            Case tabDogovor.Name
                SearchDogovor()
                VisualGrid = GridDogovor
            Case tabUK.Name
                SearchPS()
                VisualGrid = GridUK
            Case tabPD.Name
                SearchPD()
                VisualGrid = GridPD
            Case tabOplata.Name
                SearchOplata()
                VisualGrid = GridOplata
        End Select
        TunerButtonShowDocument()
        Cursor = Cursors.Default
        ' A lone match skips the list step and opens the document directly.
        If VisualGrid.RowCount = 1 Then
            ShowDocument()
        End If

    End Sub

    ''' <summary>
    ''' Builds the FIND_RESIDENTS call from the filter controls. The text fields are trimmed and
    ''' written back, so the length checks below ignore surrounding spaces and the user sees what
    ''' was actually searched.
    ''' </summary>
    Private Sub SearchResidents()
        tbTELEX.Text = tbTELEX.Text.Trim
        cmbNAMER.Text = cmbNAMER.Text.Trim
        tbINN.Text = tbINN.Text.Trim
        tbKPP.Text = tbKPP.Text.Trim
        tbOKPOR.Text = tbOKPOR.Text.Trim
        tbOGRN.Text = tbOGRN.Text.Trim
        ' At least one criterion is required. A missing group selection is treated as -1, the "no
        ' group" value, so a search with only spaces typed in the fields is refused here.
        If If(cmbGroups.SelectedValue, -1) = -1 AndAlso tbTELEX.Text.Length = 0 AndAlso tbRES_D_LOAD.Text.Length = 0 AndAlso tbRES_D_LOAD_END.Text.Length = 0 AndAlso cmbNAMER.Text.Length = 0 AndAlso tbINN.Text.Length = 0 AndAlso tbKPP.Text.Length = 0 AndAlso tbOKPOR.Text.Length = 0 AndAlso tbOGRN.Text.Length = 0 Then
            Message.Information("Задайте критерии отбора для поиска информации.")
            Exit Sub
        End If
        Dim sqlCmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.FIND_RESIDENTS", CommandType.StoredProcedure)
        With sqlCmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@UID", Current.User.UID)
            ' Only a positive group id filters the search; any other value is sent as NULL.
            .AddWithValue("@GROUP_ID", If(cmbGroups.SelectedValue > 0, cmbGroups.SelectedValue, DBNull.Value))
            .AddWithValue("@TELEX", If(tbTELEX.Text.Length > 0, tbTELEX.Text, DBNull.Value))
            ' Dates are parsed in the dd.MM.yyyy format; an empty field is sent as NULL.
            .AddWithValue("@D_LOAD", If(tbRES_D_LOAD.Text.Length > 0, Convert.Date.FromString(tbRES_D_LOAD.Text, "dd.MM.yyyy"), DBNull.Value))
            ' If the end date is entered, it is used. If the end field is hidden and a start date
            ' is given, the start date is also sent as the end, which limits the search to that
            ' single day. Otherwise the end is left open as NULL.
            .AddWithValue("@D_LOAD_END", If(tbRES_D_LOAD_END.Text.Length > 0,
                Convert.Date.FromString(tbRES_D_LOAD_END.Text, "dd.MM.yyyy"),
                If(Not tbRES_D_LOAD_END.Visible AndAlso tbRES_D_LOAD.Text.Length > 0,
                Convert.Date.FromString(tbRES_D_LOAD.Text, "dd.MM.yyyy"),
                DBNull.Value)))
            .AddWithValue("@NAMER", If(cmbNAMER.Text.Length > 0, cmbNAMER.Text, DBNull.Value))
            .AddWithValue("@INN", If(tbINN.Text.Length > 0, tbINN.Text, DBNull.Value))
            .AddWithValue("@KPP", If(tbKPP.Text.Length > 0, tbKPP.Text, DBNull.Value))
            .AddWithValue("@OKPOR", If(tbOKPOR.Text.Length > 0, tbOKPOR.Text, DBNull.Value))
            .AddWithValue("@OGRN", If(tbOGRN.Text.Length > 0, tbOGRN.Text, DBNull.Value))

            ' The query returns a status together with a DataTable; the table is used only when
            ' the status is OK.
            Dim sqlRes As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(sqlCmd)
            If Not sqlRes.Status = Security.ExecuteCommandStatus.OK Then
                Message.Error("Ошибка поиска информации Клиентов Банка.", sqlRes.Error, Text)
                Exit Sub
            End If
            ' The row count is checked before binding. If the user abandons an oversized result,
            ' the grid is already empty and no "nothing found" message is shown.
            If CheckMaxRowCount(GridResidents, sqlRes.DT.Rows.Count) Then
                GridResidents.UpdateDataSource(sqlRes.DT)
                If GridResidents.RowCount = 0 Then Message.Information("По заданным условиям информации не найдено.", Text)
            End If
        End With

    End Sub

#End Region

End Class

' Keeps the MDI list windows in step with each other around the current client. CurrentID reads
' every id on demand through ListForm, ListGrid, RowValue and ID, falling back to the main
' window's combos for the groups, clients and UK lists, so it holds no state of its own.
' AddDocument, EditDocument, DeleteDocument, OpenDocument, AcceptXML and RefreshOpenForms first
' reload the affected lists through the list windows' Refresh methods and then call
' SelectDocument. SelectDocument runs Cascade under the _selecting guard. Cascade compares a key
' built from the current ids with the one stored in _cascaded, so a row that did not change
' reloads nothing. These entry points do nothing while FFrmMain is Nothing.
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Security

''' <summary>
''' The document-window layer: the types of the MDI list windows, the ids of the current row of
''' each list (CurrentID), the user's rights per list, and what follows when a document is added,
''' edited, deleted or selected in a list (the dependent lists, the main window's combos and
''' toolbar). The windows themselves are created by FrmMainNew.OpenMDIForm.
''' </summary>
Public Module MDI

    ''' <summary>
    ''' Types of the MDI list windows (flags: each list has its own bit). The other names stand for
    ''' the list their document goes to.
    ''' </summary>
    <Flags>
    Public Enum MDIForm
        ''' <summary>
        ''' GetMDIFormType returns None for a form that does not implement IMDI. IsAccess then gives
        ''' False and GetMDIFormName an empty string.
        ''' </summary>
        None = 0
        UpolnomB = 1
        Groups = 2
        Residents = 4
        UpolnomR = 8
        Scheta = 16
        InPart = 32
        InPartBanks = 64
        ThirdParty = 128
        ZarubezhScheta = 256
        Dogovor = 512
        UK = 1024
        Oplata = 2048
        PD = 4096
        SPD = 8192
        VO = 16384
        SVO = 32768
        ''' <summary>
        ''' Each list's value is its own power of two, from 1 up to 65536, so the flags of different
        ''' lists never overlap.
        ''' </summary>
        GraficFiles = 65536
        ''' <summary>
        ''' The aliases share the value of their list, so they take that list's branch in IsAccess,
        ''' GetMDIFormName and Cascade. For example, frmDOGOVOR_CREDIT is 512 and gets the rights
        ''' and name of Dogovor.
        ''' </summary>
        FrmDOGOVOR_CONTRACT_VIEW = Dogovor
        frmDOGOVOR_CREDIT = Dogovor
        ADD_PS = UK
        Document_PassportSdelki = UK
        PDD = PD
    End Enum

    Public Enum TypeUserOperation
        Add = Action.Insert
    End Enum

    ''' <summary>What the main window calls on the active list window.</summary>
    Public Interface IMDI
        ''' <summary>
        ''' GetMDIFormType reads this to tell which list a child window shows.
        ''' </summary>
        ReadOnly Property MDIType As MDIForm
        ''' <summary>
        ''' This is the grid that every CurrentID lookup for the list reads, through ListGrid.
        ''' </summary>
        ReadOnly Property Table As GridView
        ReadOnly Property FilterMenu As ContextMenuStrip
        Sub Add()
        Sub Edit()
        Sub Delete()
        Sub Lock()
        Sub Authorise()
        Sub View()
        Sub Print()
    End Interface

    Public Interface ISortableMDI
        Sub Sort()
    End Interface

    Public Interface IEditMDI
        Sub Edit()
        Sub Dublicate()
    End Interface

    Public Interface ILockMDI
        ''' <summary>
        ''' The first overload acts on one document given by its keys and reports success. The
        ''' second takes a grid and a flag instead.
        ''' </summary>
        Function Lock(residentID As Integer, documentID As Integer, documentNumber As Integer, documentDate As Date, lockRecord As Boolean) As Boolean
        Sub Lock(checkedTable As GridView, lockRecord As Boolean)
    End Interface

    Public Interface IDeleteMDI
        Function Delete(residentID As Integer, documentID As Integer, documentNumber As Integer, documentDate As Date) As Boolean
    End Interface

    Public Interface IAuthoriselMDI
        Function Authorise(residentID As Integer, documentID As Integer, documentNumber As Integer, documentDate As Date, authoriseRecord As Boolean) As Boolean
        Sub Authorise(checkedTable As GridView, authoriseRecord As Boolean)
    End Interface

#Region " Current ids "

    ''' <summary>
    ''' Ids of the current row of each list. They are read from the open windows when asked for, so
    ''' they always follow the grids and the main window's combos; a closed or empty list gives 0.
    ''' The prefix names the list a related id is read from (PS_ = УК, OPL_ = payments, VO_, SVO_,
    ''' PD_, SPD_, DOG_ = contracts).
    ''' </summary>
    Public Class DocumentID
        Public ReadOnly Property BANK_ID As Integer
            Get
                ' This is the only id that is not read from a list window or a combo.
                Return Current.Bank.ID
            End Get
        End Property

        Public ReadOnly Property GROUP_ID As Integer
            Get
                ' The value is read through MainListValue, so it still comes from the main
                ' window's combo while the groups window is closed.
                Return ID(MainListValue(MDIForm.Groups, "GROUP_ID"))
            End Get
        End Property
        Public ReadOnly Property RESIDENT_ID As Integer
            Get
                Return ID(MainListValue(MDIForm.Residents, "RESIDENT_ID"))
            End Get
        End Property
        Public ReadOnly Property RESIDENT_NAME As String
            Get
                Return Text(MainListValue(MDIForm.Residents, "NAMER_FOR_LIST"))
            End Get
        End Property

        Public ReadOnly Property UPOLNOMB_ID As Integer
            Get
                ' Lists without a main-window combo, like this one, give 0 while their window is
                ' closed or has no current row.
                Return RowID(ListGrid(MDIForm.UpolnomB), "UPOLNOMB_ID")
            End Get
        End Property
        Public ReadOnly Property UPOLNOMR_ID As Integer
            Get
                Return RowID(ListGrid(MDIForm.UpolnomR), "UPOLNOMR_ID")
            End Get
        End Property
        Public ReadOnly Property SCHET_ID As Integer
            Get
                Return RowID(ListGrid(MDIForm.Scheta), "SCHET_ID")
            End Get
        End Property
        ''' <summary>The partners list, or the partner chosen in the partner banks window.</summary>
        Public ReadOnly Property PARTNER_ID As Integer
            Get
                ' The partners list takes precedence when it is open. Otherwise the partner
                ' selected in cmbInPart of the partner banks window is used, and 0 is returned
                ' when neither window is open.
                If ListGrid(MDIForm.InPart) IsNot Nothing Then Return RowID(ListGrid(MDIForm.InPart), "PARTNER_ID")
                Dim banks = TryCast(ListForm(MDIForm.InPartBanks), FrmMDI_IN_PART_BANKS)
                Return If(banks Is Nothing, 0, ComboID(banks.cmbInPart))
            End Get
        End Property
        Public ReadOnly Property PARTNER_BANK_ID As Integer
            Get
                Return RowID(ListGrid(MDIForm.InPartBanks), "IN_PART_BANK_ID")
            End Get
        End Property
        Public ReadOnly Property THIRD_PARTY_ID As Integer
            Get
                Return RowID(ListGrid(MDIForm.ThirdParty), "THIRD_PARTY_ID")
            End Get
        End Property

        Public ReadOnly Property DOG_ID As Integer
            Get
                Return RowID(ListGrid(MDIForm.Dogovor), "DOG_ID")
            End Get
        End Property
        ''' <summary>The current amendment while the amendments panel is shown, else the last one.</summary>
        Public ReadOnly Property DOG_NPP As Integer
            Get
                Dim dogovor = TryCast(ListForm(MDIForm.Dogovor), FrmMDI_DOGOVOR)
                If dogovor Is Nothing Then Return 0
                ' With the amendments panel open and a row current in GridNPP, for example
                ' amendment 3 of a contract whose LAST_DOG_NPP is 5, the result is 3. With the
                ' panel collapsed it is 5.
                If Not dogovor.SplitContainerDogovor.Panel2Collapsed AndAlso dogovor.GridNPP.CurrentRow IsNot Nothing Then Return RowID(dogovor.GridNPP, "DOG_NPP")
                Return RowID(dogovor.GridDogovor, "LAST_DOG_NPP")
            End Get
        End Property
        Public ReadOnly Property DOG_PARTNER_ID As Integer
            Get
                Return RowID(ListGrid(MDIForm.Dogovor), "PARTNER_ID")
            End Get
        End Property

        Public ReadOnly Property PS_ID As Integer
            Get
                ' All PS_ ids come from the current row of the UK list. When that list is closed
                ' or still loading, they come from the item selected in cmbUK, so a UK can be
                ' current even without its window.
                Return ID(MainListValue(MDIForm.UK, "PS_ID"))
            End Get
        End Property
        Public ReadOnly Property PS_N_PS As String
            Get
                Return Text(MainListValue(MDIForm.UK, "N_PS"))
            End Get
        End Property
        Public ReadOnly Property PS_DOG_ID As Integer
            Get
                Return ID(MainListValue(MDIForm.UK, "DOG_ID"))
            End Get
        End Property
        Public ReadOnly Property PS_DOG_NPP As Integer
            Get
                Return ID(MainListValue(MDIForm.UK, "DOG_NPP"))
            End Get
        End Property
        Public ReadOnly Property PS_PARTNER_ID As Integer
            Get
                Return ID(MainListValue(MDIForm.UK, "PARTNER_ID"))
            End Get
        End Property
        Public ReadOnly Property PS_UPOLNOMB_ID As Integer
            Get
                Return ID(MainListValue(MDIForm.UK, "UPOLNOMB_ID"))
            End Get
        End Property
        Public ReadOnly Property PS_UPOLNOMR_1_ID As Integer
            Get
                Return ID(MainListValue(MDIForm.UK, "UPOLNOMR_ID1"))
            End Get
        End Property

        Public ReadOnly Property OPL_ID As Integer
            Get
                ' The OPL_ ids are columns of the payment row itself. A payment with no linked
                ' account, partner, bank or third party gives 0 for that id, because ID maps
                ' DBNull to 0.
                Return RowID(ListGrid(MDIForm.Oplata), "OPL_ID")
            End Get
        End Property
        Public ReadOnly Property OPL_IN_PART_BANK_ID As Integer
            Get
                Return RowID(ListGrid(MDIForm.Oplata), "IN_PART_BANK_ID")
            End Get
        End Property
        Public ReadOnly Property OPL_PARTNER_ID As Integer
            Get
                Return RowID(ListGrid(MDIForm.Oplata), "PARTNER_ID")
            End Get
        End Property
        Public ReadOnly Property OPL_SCHET_ID As Integer
            Get
                Return RowID(ListGrid(MDIForm.Oplata), "SCHET_ID")
            End Get
        End Property
        Public ReadOnly Property OPL_THIRD_PARTY_ID As Integer
            Get
                Return RowID(ListGrid(MDIForm.Oplata), "THIRD_PARTY_ID")
            End Get
        End Property

        Public ReadOnly Property VO_ID As Integer
            Get
                Return RowID(ListGrid(MDIForm.VO), "VO_ID")
            End Get
        End Property
        Public ReadOnly Property VO_SCHET_ID As Integer
            Get
                Return RowID(ListGrid(MDIForm.VO), "SCHET_ID")
            End Get
        End Property
        Public ReadOnly Property VO_SPR_ID As Integer
            Get
                Return RowID(ListGrid(MDIForm.VO), "SPR_ID")
            End Get
        End Property

        Public ReadOnly Property SVO_VO_ID As Integer
            Get
                ' SVO_VO_ID and SVO_SCHET_ID are read from GridVO of the SVO window, not from its
                ' main grid. The SVO_UPOLNOM ids below use the main grid.
                Dim svo = TryCast(ListForm(MDIForm.SVO), FrmMDI_SVO)
                Return If(svo Is Nothing, 0, RowID(svo.GridVO, "VO_ID"))
            End Get
        End Property
        Public ReadOnly Property SVO_SCHET_ID As Integer
            Get
                Dim svo = TryCast(ListForm(MDIForm.SVO), FrmMDI_SVO)
                Return If(svo Is Nothing, 0, RowID(svo.GridVO, "SCHET_ID"))
            End Get
        End Property
        Public ReadOnly Property SVO_UPOLNOMB_ID As Integer
            Get
                Return RowID(ListGrid(MDIForm.SVO), "UPOLNOMB_ID")
            End Get
        End Property
        Public ReadOnly Property SVO_UPOLNOMR_1_ID As Integer
            Get
                Return RowID(ListGrid(MDIForm.SVO), "UPOLNOMR_ID1")
            End Get
        End Property

        Public ReadOnly Property PD_ID As Integer
            Get
                Return RowID(ListGrid(MDIForm.PD), "PD_ID")
            End Get
        End Property
        Public ReadOnly Property PD_PS_ID As Integer
            Get
                Return RowID(ListGrid(MDIForm.PD), "PS_ID")
            End Get
        End Property
        Public ReadOnly Property PD_SPR_ID As Integer
            Get
                Return RowID(ListGrid(MDIForm.PD), "SPR_ID")
            End Get
        End Property
        Public ReadOnly Property PD_THIRD_PARTY_ID As Integer
            Get
                Return RowID(ListGrid(MDIForm.PD), "THIRD_PARTY_ID")
            End Get
        End Property

        Public ReadOnly Property SPD_PD_ID As Integer
            Get
                ' The SPD_PD ids come from GridPD of the SPD window. Its authorised-person ids
                ' come from the main grid.
                Dim spd = TryCast(ListForm(MDIForm.SPD), FrmMDI_SPD)
                Return If(spd Is Nothing, 0, RowID(spd.GridPD, "PD_ID"))
            End Get
        End Property
        Public ReadOnly Property SPD_PD_THIRD_PARTY_ID As Integer
            Get
                Dim spd = TryCast(ListForm(MDIForm.SPD), FrmMDI_SPD)
                Return If(spd Is Nothing, 0, RowID(spd.GridPD, "THIRD_PARTY_ID"))
            End Get
        End Property
        Public ReadOnly Property SPD_UPOLNOMB_ID As Integer
            Get
                Return RowID(ListGrid(MDIForm.SPD), "UPOLNOMB_ID")
            End Get
        End Property
        Public ReadOnly Property SPD_UPOLNOMR_1_ID As Integer
            Get
                Return RowID(ListGrid(MDIForm.SPD), "UPOLNOMR_ID1")
            End Get
        End Property
    End Class

    ''' <summary>
    ''' This is the one shared instance. Every property read goes back to the windows, so two reads
    ''' can differ if a grid has moved in between.
    ''' </summary>
    Public ReadOnly CurrentID As New DocumentID

    ''' <summary>The open window of a list, or Nothing.</summary>
    Private Function ListForm(form As MDIForm) As Form
        ' While FFrmMain is Nothing, every list counts as closed and every id read from a list or
        ' combo is 0.
        If FFrmMain Is Nothing Then Return Nothing
        Return FFrmMain.GetMDIForm(form)
    End Function

    ''' <summary>The main grid of an open list, or Nothing.</summary>
    Private Function ListGrid(form As MDIForm) As GridView
        ' A window that does not implement IMDI gives no grid, just as a closed one does.
        Dim frm = TryCast(ListForm(form), IMDI)
        Return If(frm Is Nothing, Nothing, frm.Table)
    End Function

    ''' <summary>The main window's combo of the groups, clients and UK lists.</summary>
    Private Function MainCombo(form As MDIForm) As ComboBox
        ' Only the groups, clients and UK lists have a combo in the main window; any other list
        ' gets Nothing.
        If FFrmMain Is Nothing Then Return Nothing
        Select Case form
            Case MDIForm.Groups : Return FFrmMain.cmbGroups
            Case MDIForm.Residents : Return FFrmMain.cmbResidents
            Case MDIForm.UK : Return FFrmMain.cmbUK
        End Select
        Return Nothing
    End Function

    Private Function ID(value As Object) As Integer
        ' Nothing and DBNull both give 0, so an empty cell, a missing column and a closed window
        ' all look the same. For example, a DBNull PARTNER_ID on a payment gives 0, and the
        ' partners list is then not moved.
        If value Is Nothing OrElse IsDBNull(value) Then Return 0
        Return CInt(value)
    End Function

    ''' <summary>A column of the grid's current row (a grid column, else a column of its data row).</summary>
    Private Function RowValue(grid As GridView, column As String) As Object
        If grid Is Nothing OrElse grid.CurrentRow Is Nothing Then Return Nothing
        ' A grid column with that name takes precedence. Otherwise a field of the bound
        ' DataRowView is used, so columns the grid does not show can still be read.
        If grid.Columns.Contains(column) Then Return grid.CurrentRow.Cells(column).Value
        Dim view = TryCast(grid.CurrentRow.DataBoundItem, DataRowView)
        If view IsNot Nothing AndAlso view.Row.Table.Columns.Contains(column) Then Return view.Row(column)
        Return Nothing
    End Function

    Private Function RowID(grid As GridView, column As String) As Integer
        Return ID(RowValue(grid, column))
    End Function

    Private Function ComboID(cmb As ComboBox) As Integer
        ' A SelectedIndex of -1 means nothing is selected, and 0 is returned without reading
        ' SelectedValue.
        If cmb Is Nothing OrElse cmb.SelectedIndex = -1 Then Return 0
        Return ID(cmb.SelectedValue)
    End Function

    Private Function ComboValue(cmb As ComboBox, column As String) As Object
        If cmb Is Nothing Then Return Nothing
        ' The selected item must be a DataRowView. A combo filled any other way gives Nothing for
        ' every column.
        Dim view = TryCast(cmb.SelectedItem, DataRowView)
        If view Is Nothing OrElse Not view.Row.Table.Columns.Contains(column) Then Return Nothing
        Return view.Row(column)
    End Function

    ''' <summary>
    ''' A column of the current row of the groups, clients or UK list: from the list window when it is
    ''' open and filled (not while it loads), else from the main window's combo of that list.
    ''' </summary>
    Private Function MainListValue(form As MDIForm, column As String) As Object
        Dim grid = ListGrid(form)
        ' A list window that is open but has no DataSource yet is skipped, so the combo's
        ' selection answers while the window loads. A closed window has no grid and also falls
        ' back to the combo.
        Return If(grid IsNot Nothing AndAlso grid.DataSource IsNot Nothing, RowValue(grid, column), ComboValue(MainCombo(form), column))
    End Function

    Private Function Text(value As Object) As String
        ' Nothing and DBNull give an empty string, for example for RESIDENT_NAME when no client is
        ' current.
        Return If(value Is Nothing OrElse IsDBNull(value), "", value.ToString)
    End Function

#End Region

#Region " Rights, names "

    ''' <summary>The user's right of the given kind for a type of document.</summary>
    Public Function IsAccess(form As MDIForm, access As User.Access) As Boolean
        ' Each list maps to one of the user's document rights. Groups shares the client rights,
        ' and ZarubezhScheta shares the account rights. HasFlag is True only when every bit of
        ' access is set in that right.
        With Current.User.Documents
            Select Case form
                Case MDIForm.UpolnomB : Return .UpolnomB.HasFlag(access)
                Case MDIForm.Groups, MDIForm.Residents : Return .Residents.HasFlag(access)
                Case MDIForm.UpolnomR : Return .UpolnomR.HasFlag(access)
                Case MDIForm.Scheta, MDIForm.ZarubezhScheta : Return .Scheta.HasFlag(access)
                Case MDIForm.InPart : Return .InPart.HasFlag(access)
                Case MDIForm.InPartBanks : Return .InPartBanks.HasFlag(access)
                Case MDIForm.ThirdParty : Return .ThirdParty.HasFlag(access)
                Case MDIForm.Dogovor : Return .Dogovor.HasFlag(access)
                Case MDIForm.UK : Return .UK.HasFlag(access)
                Case MDIForm.Oplata : Return .Oplata.HasFlag(access)
                Case MDIForm.VO : Return .VO.HasFlag(access)
                Case MDIForm.SVO : Return .SVO.HasFlag(access)
                Case MDIForm.PD : Return .PD.HasFlag(access)
                Case MDIForm.SPD : Return .SPD.HasFlag(access)
                Case MDIForm.GraficFiles : Return .GraficFiles.HasFlag(access)
            End Select
        End With
        ' None, and any value that matches no case, gives no right.
        Return False
    End Function

    Public Function GetMDIFormType(frm As Form) As MDIForm
        Return If(TypeOf frm Is IMDI, DirectCast(frm, IMDI).MDIType, MDIForm.None)
    End Function

    Public Function GetMDIFormName(form As MDIForm) As String
        Select Case form
            Case MDIForm.UpolnomB : Return "Уполномоченные лица Банка"
            Case MDIForm.Groups : Return "Группы Клиентов Банка"
            Case MDIForm.Residents : Return "Клиенты Банка"
            Case MDIForm.UpolnomR : Return "Уполномоченные лица Клиента Банка"
            Case MDIForm.Scheta : Return "Счета Клиента Банка"
            Case MDIForm.ZarubezhScheta : Return "Счета за рубежом"
            Case MDIForm.InPart : Return "Иностранные Контрагенты"
            Case MDIForm.InPartBanks : Return "Банки Иностранного Контрагента"
            Case MDIForm.ThirdParty : Return "Третьи лица"
            Case MDIForm.Dogovor : Return "Контракты (Договоры)"
            Case MDIForm.UK : Return "Учтённые контракты и договоры"
            Case MDIForm.Oplata : Return "Платежи"
            Case MDIForm.VO : Return "Валютные операции"
            Case MDIForm.SVO : Return "СВО"
            Case MDIForm.PD : Return "Подтверждающие документы"
            Case MDIForm.SPD : Return "СПД"
            Case MDIForm.GraficFiles : Return "Электронные копии документов"
        End Select
        ' Values with no name, such as None, give an empty string.
        Return ""
    End Function

#End Region

#Region " Documents "

    ' True while a selection runs its cascade: row changes it causes in other lists are part of it.
    Private _selecting As Boolean
    ' The key of the row each list last cascaded from, so an unchanged row reloads nothing.
    Private ReadOnly _cascaded As New Dictionary(Of MDIForm, String)

    ''' <summary>
    ''' A row was selected in a list (or in the main window's combo of that list): the lists that
    ''' depend on it are reloaded, the reference lists move to the rows the document refers to, and
    ''' the electronic copies and the toolbar follow.
    ''' </summary>
    Public Sub SelectDocument(form As MDIForm)
        ' A call made while a cascade is running returns at once, for example one raised by a row
        ' change during a reload, so the cascade does not restart itself.
        If _selecting OrElse FFrmMain Is Nothing Then Return
        _selecting = True
        Try
            Cascade(form, False)
        Finally
            ' The flag is reset in Finally, so an exception in a refresh does not block every
            ' later selection.
            _selecting = False
        End Try
        ' These calls run after the guard is released, and also when Cascade returned early, so
        ' the electronic copies and the toolbar follow every selection.
        FrmMDI_GRAFIC_FILES.RefreshGraficFiles(RowSelect.Current, Nothing, False)
        FFrmMain.REFRESH_ACTION_MENU()
    End Sub

    ''' <summary>
    ''' Each key holds the ids the dependent lists are filtered on. For example, client 5 with
    ''' payment 12 gives "5/12", so the same payment id under another client counts as a change.
    ''' Lists with no case here get an empty key.
    ''' </summary>
    Private Function CascadeKey(form As MDIForm) As String
        With CurrentID
            Select Case form
                Case MDIForm.Groups : Return CStr(.GROUP_ID)
                Case MDIForm.Residents : Return CStr(.RESIDENT_ID)
                Case MDIForm.InPart : Return .RESIDENT_ID & "/" & .PARTNER_ID
                Case MDIForm.Dogovor : Return .RESIDENT_ID & "/" & .DOG_ID & "/" & .DOG_NPP
                Case MDIForm.UK : Return .RESIDENT_ID & "/" & .PS_ID
                Case MDIForm.Oplata : Return .RESIDENT_ID & "/" & .OPL_ID
                Case MDIForm.VO : Return .RESIDENT_ID & "/" & .VO_ID
                ' The SVO and SPD keys also carry the authorised persons of the current row. A row
                ' with other persons therefore cascades even when its document id is unchanged.
                Case MDIForm.SVO : Return .RESIDENT_ID & "/" & .SVO_VO_ID & "/" & .SVO_UPOLNOMB_ID & "/" & .SVO_UPOLNOMR_1_ID
                Case MDIForm.PD : Return .RESIDENT_ID & "/" & .PD_ID
                Case MDIForm.SPD : Return .RESIDENT_ID & "/" & .SPD_PD_ID & "/" & .SPD_UPOLNOMB_ID & "/" & .SPD_UPOLNOMR_1_ID
            End Select
        End With
        Return ""
    End Function

    Private Sub Cascade(form As MDIForm, force As Boolean)
        Dim key = CascadeKey(form), last As String = Nothing
        ' force bypasses the comparison. Otherwise an unchanged key ends the cascade before
        ' anything is reloaded.
        If Not force AndAlso _cascaded.TryGetValue(form, last) AndAlso last = key Then Return
        ' The key is stored before the reloads, so nested cascades and later selections compare
        ' against the row this cascade started from.
        _cascaded(form) = key

        With CurrentID
            Select Case form
                Case MDIForm.Groups
                    ' The client stays when the new group holds it, else the group's first client.
                    FrmMDI_RESIDENTS.RefreshResidents(RowSelect.Down)
                    ' Going on to the client with the same force means that a new group keeping
                    ' the same client reloads nothing below it, because the client's key has not
                    ' changed.
                    Cascade(MDIForm.Residents, force)

                Case MDIForm.Residents
                    ' Everything below belongs to the client.
                    FrmMDI_UPOLNOM_R.RefreshUpolnomR(RowSelect.First)
                    FrmMDI_SCHET.RefreshSchet(RowSelect.First)
                    FrmMDI_THIRD_PARTY.RefreshThirdParty(RowSelect.First)
                    FrmMDI_IN_PART.RefreshInPart(RowSelect.First)
                    FrmMDI_IN_PART_BANKS.RefreshInPartBanks(RowSelect.First)
                    ' The keys of the lists reloaded here are taken from the rows those reloads
                    ' chose. Selecting those rows afterwards therefore does not cascade from them
                    ' a second time.
                    _cascaded(MDIForm.InPart) = CascadeKey(MDIForm.InPart)
                    FrmMDI_UK.RefreshUK(RowSelect.First)
                    _cascaded(MDIForm.UK) = CascadeKey(MDIForm.UK)
                    RefreshDogovor(RowSelect.First)
                    _cascaded(MDIForm.Dogovor) = CascadeKey(MDIForm.Dogovor)
                    FrmMDI_OPLATA.RefreshOplata(RowSelect.First)
                    FrmMDI_VO.RefreshVO(RowSelect.First)
                    RefreshSVO(RowSelect.First)
                    FrmMDI_PD.RefreshPD(RowSelect.First)
                    FrmMDI_SPD.RefreshSPD(RowSelect.First)
                    For Each document In {MDIForm.Oplata, MDIForm.VO, MDIForm.SVO, MDIForm.PD, MDIForm.SPD}
                        _cascaded(document) = CascadeKey(document)
                    Next

                ' A partner change reloads only that partner's banks, on the first bank.
                Case MDIForm.InPart
                    FrmMDI_IN_PART_BANKS.RefreshInPartBanks(RowSelect.First)

                Case MDIForm.UK
                    ' Lists filtered on the current UK are reloaded; the others move to the UK's
                    ' contract, partner and authorised persons.
                    If FrmMDI_DOGOVOR.Filter.HasFlag(FrmMDI_DOGOVOR.FilterDogovor.CurrentUK) Then
                        RefreshDogovor(RowSelect.First)
                    ' When the contracts list is not filtered on the UK and the UK has no
                    ' contract, the contracts list stays as it is.
                    ElseIf .PS_DOG_ID <> 0 Then
                        RefreshDogovor(RowSelect.Current, .PS_DOG_ID, .PS_DOG_NPP, True)
                    End If
                    ' The contract key is stored whichever branch ran, so the contract row reached
                    ' here does not start its own cascade later.
                    _cascaded(MDIForm.Dogovor) = CascadeKey(MDIForm.Dogovor)
                    ' Reference lists move only for ids the UK actually carries; an id of 0 leaves
                    ' the list where it is.
                    If .PS_PARTNER_ID <> 0 Then FrmMDI_IN_PART.RefreshInPart(RowSelect.Current, .PS_PARTNER_ID, True)
                    If .PS_UPOLNOMB_ID <> 0 Then FrmMDI_UPOLNOM_B.RefreshUpolnomB(RowSelect.Current, .PS_UPOLNOMB_ID, True)
                    If .PS_UPOLNOMR_1_ID <> 0 Then FrmMDI_UPOLNOM_R.RefreshUpolnomR(RowSelect.Current, .PS_UPOLNOMR_1_ID, True)
                    ' Of the document lists, only those filtered on the current UK are reloaded,
                    ' each on its first row.
                    If FrmMDI_OPLATA.Filter.HasFlag(FrmMDI_OPLATA.FilterOplata.CurrentUK) Then FrmMDI_OPLATA.RefreshOplata(RowSelect.First)
                    If FrmMDI_VO.Filter.HasFlag(FrmMDI_VO.FilterVO.CurrentUK) Then FrmMDI_VO.RefreshVO(RowSelect.First)
                    If FrmMDI_SVO.Filter.HasFlag(FrmMDI_SVO.FilterSVO.CurrentUK) Then RefreshSVO(RowSelect.First)
                    If FrmMDI_PD.Filter.HasFlag(FrmMDI_PD.FilterPD.CurrentUK) Then FrmMDI_PD.RefreshPD(RowSelect.First)
                    If FrmMDI_SPD.Filter.HasFlag(FrmMDI_SPD.FilterSPD.CurrentUK) Then FrmMDI_SPD.RefreshSPD(RowSelect.First)

                Case MDIForm.Dogovor
                    If .DOG_PARTNER_ID <> 0 Then FrmMDI_IN_PART.RefreshInPart(RowSelect.Current, .DOG_PARTNER_ID, True)
                    ' The payments and PD lists reload when they are filtered on the current
                    ' contract or on its current amendment.
                    If FrmMDI_OPLATA.Filter.HasFlag(FrmMDI_OPLATA.FilterOplata.CurrentContract) OrElse FrmMDI_OPLATA.Filter.HasFlag(FrmMDI_OPLATA.FilterOplata.CurrentContractNpp) Then FrmMDI_OPLATA.RefreshOplata(RowSelect.First)
                    If FrmMDI_PD.Filter.HasFlag(FrmMDI_PD.FilterPD.CurrentContract) OrElse FrmMDI_PD.Filter.HasFlag(FrmMDI_PD.FilterPD.CurrentContractNpp) Then FrmMDI_PD.RefreshPD(RowSelect.First)

                Case MDIForm.Oplata
                    ' Each reference list moves to the id the payment row carries. An empty or
                    ' missing column gives 0 and leaves that list alone.
                    If .OPL_SCHET_ID <> 0 Then FrmMDI_SCHET.RefreshSchet(RowSelect.Current, .OPL_SCHET_ID, True)
                    If .OPL_PARTNER_ID <> 0 Then FrmMDI_IN_PART.RefreshInPart(RowSelect.Current, .OPL_PARTNER_ID, True)
                    If .OPL_IN_PART_BANK_ID <> 0 Then FrmMDI_IN_PART_BANKS.RefreshInPartBanks(RowSelect.Current, .OPL_IN_PART_BANK_ID, True)
                    If .OPL_THIRD_PARTY_ID <> 0 Then FrmMDI_THIRD_PARTY.RefreshThirdParty(RowSelect.Current, .OPL_THIRD_PARTY_ID, True)

                Case MDIForm.VO
                    If .VO_SCHET_ID <> 0 Then FrmMDI_SCHET.RefreshSchet(RowSelect.Current, .VO_SCHET_ID, True)

                Case MDIForm.SVO
                    If .SVO_SCHET_ID <> 0 Then FrmMDI_SCHET.RefreshSchet(RowSelect.Current, .SVO_SCHET_ID, True)
                    If .SVO_UPOLNOMB_ID <> 0 Then FrmMDI_UPOLNOM_B.RefreshUpolnomB(RowSelect.Current, .SVO_UPOLNOMB_ID, True)
                    If .SVO_UPOLNOMR_1_ID <> 0 Then FrmMDI_UPOLNOM_R.RefreshUpolnomR(RowSelect.Current, .SVO_UPOLNOMR_1_ID, True)

                Case MDIForm.PD
                    If .PD_THIRD_PARTY_ID <> 0 Then FrmMDI_THIRD_PARTY.RefreshThirdParty(RowSelect.Current, .PD_THIRD_PARTY_ID, True)

                Case MDIForm.SPD
                    If .SPD_PD_THIRD_PARTY_ID <> 0 Then FrmMDI_THIRD_PARTY.RefreshThirdParty(RowSelect.Current, .SPD_PD_THIRD_PARTY_ID, True)
                    If .SPD_UPOLNOMB_ID <> 0 Then FrmMDI_UPOLNOM_B.RefreshUpolnomB(RowSelect.Current, .SPD_UPOLNOMB_ID, True)
                    If .SPD_UPOLNOMR_1_ID <> 0 Then FrmMDI_UPOLNOM_R.RefreshUpolnomR(RowSelect.Current, .SPD_UPOLNOMR_1_ID, True)
            End Select
        End With
    End Sub

    ' The contracts and SVO lists refresh through their open window.
    Private Sub RefreshDogovor(type As RowSelect, Optional dogID As Integer? = Nothing, Optional dogNPP As Integer? = Nothing, Optional noRefresh As Boolean = False)
        Dim frm = TryCast(ListForm(MDIForm.Dogovor), FrmMDI_DOGOVOR)
        ' While its window is closed, the list is not reloaded.
        If frm IsNot Nothing Then frm.RefreshDogovor(type, dogID, dogNPP, noRefresh)
    End Sub

    Private Sub RefreshSVO(type As RowSelect, Optional sprID As Integer? = Nothing, Optional voID As Integer? = Nothing)
        Dim frm = TryCast(ListForm(MDIForm.SVO), FrmMDI_SVO)
        If frm IsNot Nothing Then frm.RefreshSVO(type, sprID, voID)
    End Sub

    ''' <summary>
    ''' A document was added: its list is reloaded on the new record (switching to its client
    ''' first), and the selection follows.
    ''' </summary>
    Public Sub AddDocument(form As MDIForm, Optional UPOLNOMB_ID As Integer? = Nothing, Optional GROUP_ID As Integer? = Nothing,
                           Optional RESIDENT_ID As Integer? = Nothing, Optional UPOLNOMR_ID As Integer? = Nothing, Optional SCHET_ID As Integer? = Nothing,
                           Optional PARTNER_ID As Integer? = Nothing, Optional IN_PART_BANK_ID As Integer? = Nothing, Optional THIRD_PARTY_ID As Integer? = Nothing,
                           Optional DOG_ID As Integer? = Nothing, Optional DOG_NPP As Integer? = Nothing, Optional PS_ID As Integer? = Nothing,
                           Optional OPL_ID As Integer? = Nothing, Optional VO_SPR_ID As Integer? = Nothing, Optional VO_ID As Integer? = Nothing,
                           Optional PD_ID As Integer? = Nothing, Optional SPD_SPR_ID As Integer? = Nothing, Optional SPD_PD_ID As Integer? = Nothing,
                           Optional FILES_ID As Integer? = Nothing)
        If FFrmMain Is Nothing Then Return
        ' The client is switched first when the new document belongs to another client, for
        ' example a payment added for client 7 while client 3 is current. A new client is handled
        ' in its own case below.
        If form <> MDIForm.Residents AndAlso RESIDENT_ID.HasValue AndAlso RESIDENT_ID.Value <> CurrentID.RESIDENT_ID Then SelectResident(RESIDENT_ID.Value)

        Select Case form
            Case MDIForm.UpolnomB : FrmMDI_UPOLNOM_B.RefreshUpolnomB(RowSelect.NewRow, UPOLNOMB_ID)
            Case MDIForm.Groups : FrmMDI_GROUPS.RefreshGroups(RowSelect.Key, GROUP_ID)
            ' The new client is made current, with 0 when no id was given, and the groups list is
            ' then reloaded on that client's group.
            Case MDIForm.Residents : SelectResident(RESIDENT_ID.GetValueOrDefault) : FrmMDI_GROUPS.RefreshGroups(RowSelect.Key, CurrentID.GROUP_ID)
            Case MDIForm.UpolnomR : FrmMDI_UPOLNOM_R.RefreshUpolnomR(RowSelect.NewRow, UPOLNOMR_ID)
            Case MDIForm.Scheta : FrmMDI_SCHET.RefreshSchet(RowSelect.NewRow, SCHET_ID)
            Case MDIForm.InPart : FrmMDI_IN_PART.RefreshInPart(RowSelect.NewRow, PARTNER_ID)
            Case MDIForm.InPartBanks
                FrmMDI_IN_PART_BANKS.RefreshInPartBanks(RowSelect.NewRow, IN_PART_BANK_ID)
            Case MDIForm.ThirdParty : FrmMDI_THIRD_PARTY.RefreshThirdParty(RowSelect.NewRow, THIRD_PARTY_ID)
            Case MDIForm.Dogovor : RefreshDogovor(RowSelect.NewRow, DOG_ID, DOG_NPP)
            Case MDIForm.UK : FrmMDI_UK.RefreshUK(RowSelect.Custom, PS_ID)
            Case MDIForm.Oplata : FrmMDI_OPLATA.RefreshOplata(RowSelect.NewRow, OPL_ID)
            Case MDIForm.VO, MDIForm.SVO
                FrmMDI_VO.RefreshVO(RowSelect.NewRow, VO_ID)
                ' A new record in either list reloads both the VO list and the SVO window on the
                ' new row.
                RefreshSVO(RowSelect.NewRow, VO_SPR_ID, VO_ID)
            Case MDIForm.PD, MDIForm.SPD
                ' If takes the first id that has a value: with PD_ID Nothing and SPD_PD_ID 40,
                ' both lists get 40.
                FrmMDI_PD.RefreshPD(RowSelect.NewRow, If(PD_ID, SPD_PD_ID))
                FrmMDI_SPD.RefreshSPD(RowSelect.NewRow, PS_ID, SPD_SPR_ID, If(SPD_PD_ID, PD_ID))
            Case MDIForm.GraficFiles : FrmMDI_GRAFIC_FILES.RefreshGraficFiles(RowSelect.NewRow, FILES_ID, True)
        End Select
        ' The cascade then runs from the new row.
        SelectDocument(form)
    End Sub

    ''' <summary>A document was changed: its list is reloaded on the same record.</summary>
    Public Sub EditDocument(form As MDIForm)
        If FFrmMain Is Nothing Then Return
        With CurrentID
            Select Case form
                Case MDIForm.UpolnomB : FrmMDI_UPOLNOM_B.RefreshUpolnomB(RowSelect.Current, .UPOLNOMB_ID)
                ' Dropping the groups key makes the following SelectDocument cascade even though
                ' the group id has not changed.
                Case MDIForm.Groups : FrmMDI_GROUPS.RefreshGroups(RowSelect.Key, .GROUP_ID) : _cascaded.Remove(form) ' its clients are read again
                Case MDIForm.Residents : FrmMDI_RESIDENTS.RefreshResidents(RowSelect.Down, .RESIDENT_ID)
                Case MDIForm.UpolnomR : FrmMDI_UPOLNOM_R.RefreshUpolnomR(RowSelect.Current, .UPOLNOMR_ID)
                Case MDIForm.Scheta : FrmMDI_SCHET.RefreshSchet(RowSelect.Current, .SCHET_ID)
                Case MDIForm.InPart : FrmMDI_IN_PART.RefreshInPart(RowSelect.ByPK, .PARTNER_ID)
                Case MDIForm.InPartBanks : FrmMDI_IN_PART_BANKS.RefreshInPartBanks(RowSelect.Current, .PARTNER_BANK_ID)
                Case MDIForm.ThirdParty : FrmMDI_THIRD_PARTY.RefreshThirdParty(RowSelect.Current, .THIRD_PARTY_ID)
                Case MDIForm.Dogovor : RefreshDogovor(RowSelect.Current, .DOG_ID, .DOG_NPP)
                Case MDIForm.UK : FrmMDI_UK.RefreshUK(RowSelect.Restore, .PS_ID)
                Case MDIForm.Oplata : FrmMDI_OPLATA.RefreshOplata(RowSelect.Current, .OPL_ID)
                Case MDIForm.VO, MDIForm.SVO
                    ' The document id is taken from the list that was edited, and it is read
                    ' before either list reloads.
                    Dim voID = If(form = MDIForm.VO, .VO_ID, .SVO_VO_ID)
                    FrmMDI_VO.RefreshVO(RowSelect.Current, voID)
                    RefreshSVO(RowSelect.Current, ID(RowValue(ListGrid(MDIForm.SVO), "SPR_ID")), voID)
                Case MDIForm.PD, MDIForm.SPD
                    Dim pdID = If(form = MDIForm.PD, .PD_ID, .SPD_PD_ID)
                    FrmMDI_PD.RefreshPD(RowSelect.Current, pdID)
                    ' The SPD window's PS_ID and SPR_ID are read from its current row after the PD
                    ' list has reloaded but before the SPD window reloads.
                    FrmMDI_SPD.RefreshSPD(RowSelect.EditRow, ID(RowValue(ListGrid(MDIForm.SPD), "PS_ID")), ID(RowValue(ListGrid(MDIForm.SPD), "SPR_ID")), pdID)
                Case MDIForm.GraficFiles : FrmMDI_GRAFIC_FILES.RefreshGraficFiles(RowSelect.Current, ID(RowValue(ListGrid(MDIForm.GraficFiles), "FILES_ID")), True)
            End Select
        End With
        SelectDocument(form)
    End Sub

    ''' <summary>A document was deleted: its list is reloaded at the same position.</summary>
    Public Sub DeleteDocument(form As MDIForm)
        If FFrmMain Is Nothing Then Return
        Select Case form
            Case MDIForm.UpolnomB : FrmMDI_UPOLNOM_B.RefreshUpolnomB(RowSelect.SameIndex)
            Case MDIForm.Groups : FrmMDI_GROUPS.RefreshGroups(RowSelect.SameIndex)
            ' After a client is deleted, the groups list is reloaded on the group of whichever
            ' client is then current.
            Case MDIForm.Residents : FrmMDI_RESIDENTS.RefreshResidents(RowSelect.Return) : FrmMDI_GROUPS.RefreshGroups(RowSelect.Key, CurrentID.GROUP_ID)
            Case MDIForm.UpolnomR : FrmMDI_UPOLNOM_R.RefreshUpolnomR(RowSelect.SameIndex)
            Case MDIForm.Scheta : FrmMDI_SCHET.RefreshSchet(RowSelect.SameIndex)
            Case MDIForm.InPart : FrmMDI_IN_PART.RefreshInPart(RowSelect.SameIndex)
            Case MDIForm.InPartBanks : FrmMDI_IN_PART_BANKS.RefreshInPartBanks(RowSelect.SameIndex)
            Case MDIForm.ThirdParty : FrmMDI_THIRD_PARTY.RefreshThirdParty(RowSelect.SameIndex)
            Case MDIForm.Dogovor : RefreshDogovor(RowSelect.SameIndex)
            Case MDIForm.UK : FrmMDI_UK.RefreshUK(RowSelect.Deleted)
            Case MDIForm.Oplata : FrmMDI_OPLATA.RefreshOplata(RowSelect.SameIndex)
            Case MDIForm.VO, MDIForm.SVO
                FrmMDI_VO.RefreshVO(RowSelect.SameIndex)
                RefreshSVO(RowSelect.SameIndex)
            Case MDIForm.PD, MDIForm.SPD
                FrmMDI_PD.RefreshPD(RowSelect.SameIndex)
                FrmMDI_SPD.RefreshSPD(RowSelect.SameIndex)
            Case MDIForm.GraficFiles : FrmMDI_GRAFIC_FILES.RefreshGraficFiles(RowSelect.SameIndex, Nothing, True)
        End Select
        SelectDocument(form)
    End Sub

    ''' <summary>
    ''' Makes the client current in the main window: the client's group is left for the standard
    ''' group (-1, all clients) when the current group does not hold the client.
    ''' </summary>
    Private Sub SelectResident(residentID As Integer)
        ' The client is first looked for in the current group. If it is still not current
        ' afterwards, that group does not hold it, so the groups list goes to -1 and the search is
        ' repeated.
        FrmMDI_RESIDENTS.RefreshResidents(RowSelect.Down, residentID)
        If CurrentID.RESIDENT_ID <> residentID Then
            FrmMDI_GROUPS.RefreshGroups(RowSelect.Key, -1)
            FrmMDI_RESIDENTS.RefreshResidents(RowSelect.Down, residentID)
        End If
        ' The group cascade already reaches the client. The second call does the work when the
        ' group key did not change, and is otherwise skipped because its key is unchanged.
        SelectDocument(MDIForm.Groups)
        SelectDocument(MDIForm.Residents)
    End Sub

    ''' <summary>
    ''' Opens the list of a document type on a document (from the global search): the client is
    ''' made current, the list window is opened and moved to the document.
    ''' </summary>
    Public Sub OpenDocument(form As MDIForm, residentID As Integer, Optional dogID As Integer = 0, Optional dogNPP As Integer = 0,
                            Optional psID As Integer = 0, Optional oplID As Integer = 0, Optional pdID As Integer = 0, Optional sprID As Integer = 0)
        If FFrmMain Is Nothing Then Return
        If residentID <> CurrentID.RESIDENT_ID Then SelectResident(residentID)
        ' A psID of 0 leaves the UK list alone. Any other UK is selected and cascaded before the
        ' target window opens, so the lists filtered on it are already current.
        If psID <> 0 AndAlso psID <> CurrentID.PS_ID Then
            FrmMDI_UK.RefreshUK(RowSelect.Custom, psID)
            SelectDocument(MDIForm.UK)
        End If
        ' Only the contracts, payments and PD lists are then moved to a given document; other
        ' lists open on their current row.
        FFrmMain.OpenMDIForm(form)
        Select Case form
            Case MDIForm.Dogovor : RefreshDogovor(RowSelect.Current, dogID, dogNPP)
            Case MDIForm.Oplata : FrmMDI_OPLATA.RefreshOplata(RowSelect.Current, oplID)
            Case MDIForm.PD : FrmMDI_PD.RefreshPD(RowSelect.Current, pdID)
        End Select
        SelectDocument(form)
    End Sub

    ''' <summary>An XML passport was accepted: its client and UK become current.</summary>
    Public Sub AcceptXML(residentID As Integer, psID As Integer)
        If FFrmMain Is Nothing Then Return
        ' SelectResident runs even when the client is already current, and the UK list then goes
        ' to the accepted UK.
        SelectResident(residentID)
        FrmMDI_UK.RefreshUK(RowSelect.Custom, psID)
        SelectDocument(MDIForm.UK)
    End Sub

    ''' <summary>
    ''' Reloads the open lists after a mass operation, each on its current record; refreshAll also
    ''' reloads the groups, clients and reference lists.
    ''' </summary>
    Public Sub RefreshOpenForms(refreshAll As Boolean)
        If FFrmMain Is Nothing Then Return
        With CurrentID
            ' Without refreshAll, only the lists below, from the UK list on, are reloaded.
            If refreshAll Then
                FrmMDI_GROUPS.RefreshGroups(RowSelect.Key, .GROUP_ID)
                FrmMDI_RESIDENTS.RefreshResidents(RowSelect.Down, .RESIDENT_ID)
                FrmMDI_UPOLNOM_B.RefreshUpolnomB(RowSelect.Current, .UPOLNOMB_ID)
                FrmMDI_UPOLNOM_R.RefreshUpolnomR(RowSelect.Current, .UPOLNOMR_ID)
                FrmMDI_SCHET.RefreshSchet(RowSelect.Current, .SCHET_ID)
                FrmMDI_IN_PART.RefreshInPart(RowSelect.ByPK, .PARTNER_ID)
                FrmMDI_IN_PART_BANKS.RefreshInPartBanks(RowSelect.Current, .PARTNER_BANK_ID)
                FrmMDI_THIRD_PARTY.RefreshThirdParty(RowSelect.Current, .THIRD_PARTY_ID)
            End If
            FrmMDI_UK.RefreshUK(RowSelect.Restore, .PS_ID)
            RefreshDogovor(RowSelect.Current, .DOG_ID, .DOG_NPP)
            FrmMDI_OPLATA.RefreshOplata(RowSelect.Current, .OPL_ID)
            ' This id is read before the VO list reloads, so the SVO window gets the VO id it
            ' showed before the reload.
            Dim svoVO = .SVO_VO_ID
            FrmMDI_VO.RefreshVO(RowSelect.Current, .VO_ID)
            RefreshSVO(RowSelect.Current, ID(RowValue(ListGrid(MDIForm.SVO), "SPR_ID")), svoVO)
            ' Likewise, this id is read before the PD list reloads.
            Dim spdPD = .SPD_PD_ID
            FrmMDI_PD.RefreshPD(RowSelect.Current, .PD_ID)
            FrmMDI_SPD.RefreshSPD(RowSelect.EditRow, ID(RowValue(ListGrid(MDIForm.SPD), "PS_ID")), ID(RowValue(ListGrid(MDIForm.SPD), "SPR_ID")), spdPD)
        End With
        FrmMDI_GRAFIC_FILES.RefreshGraficFiles(RowSelect.Current, Nothing, True)
        ' All keys are forgotten, so the selection below cascades fully from the reloaded rows.
        _cascaded.Clear()
        ' The active child's list leads, or the clients list when no child is open. A child that
        ' is not an IMDI list gives None, which only refreshes the electronic copies and the
        ' toolbar.
        SelectDocument(If(FFrmMain.ActiveMdiChild Is Nothing, MDIForm.Residents, GetMDIFormType(FFrmMain.ActiveMdiChild)))
    End Sub

    ''' <summary>Shows the event log of the current document of a list.</summary>
    Public Sub OpenLog(form As MDIForm)
        With CurrentID
            Dim log As FrmLOG
            Select Case form
                Case MDIForm.UpolnomB : log = New FrmLOG(form, .BANK_ID, upolnombID:= .UPOLNOMB_ID)
                Case MDIForm.Residents : log = New FrmLOG(form, .BANK_ID, residentID:= .RESIDENT_ID)
                Case MDIForm.UpolnomR : log = New FrmLOG(form, .BANK_ID, residentID:= .RESIDENT_ID, upolnomrID:= .UPOLNOMR_ID)
                Case MDIForm.Scheta : log = New FrmLOG(form, .BANK_ID, residentID:= .RESIDENT_ID, schetID:= .SCHET_ID)
                Case MDIForm.InPart : log = New FrmLOG(form, .BANK_ID, residentID:= .RESIDENT_ID, partnerID:= .PARTNER_ID)
                Case MDIForm.InPartBanks : log = New FrmLOG(form, .BANK_ID, residentID:= .RESIDENT_ID, partnerID:= .PARTNER_ID, partnerBankID:= .PARTNER_BANK_ID)
                Case MDIForm.ThirdParty : log = New FrmLOG(form, .BANK_ID, residentID:= .RESIDENT_ID, thirdPartyID:= .THIRD_PARTY_ID)
                Case MDIForm.Dogovor : log = New FrmLOG(form, .BANK_ID, residentID:= .RESIDENT_ID, dogovorID:= .DOG_ID, dogovorNPP:= .DOG_NPP)
                Case MDIForm.UK : log = New FrmLOG(form, .BANK_ID, residentID:= .RESIDENT_ID, ukID:= .PS_ID)
                Case MDIForm.Oplata : log = New FrmLOG(form, .BANK_ID, residentID:= .RESIDENT_ID, oplataID:= .OPL_ID)
                Case MDIForm.VO : log = New FrmLOG(MDIForm.VO, .BANK_ID, residentID:= .RESIDENT_ID, voID:= .VO_ID)
                ' SVO and SPD rows show the log of their VO and PD documents, under the VO and PD
                ' types.
                Case MDIForm.SVO : log = New FrmLOG(MDIForm.VO, .BANK_ID, residentID:= .RESIDENT_ID, voID:= .SVO_VO_ID)
                Case MDIForm.PD : log = New FrmLOG(MDIForm.PD, .BANK_ID, residentID:= .RESIDENT_ID, pdID:= .PD_ID)
                Case MDIForm.SPD : log = New FrmLOG(MDIForm.PD, .BANK_ID, residentID:= .RESIDENT_ID, pdID:= .SPD_PD_ID)
                Case MDIForm.GraficFiles : log = New FrmLOG(form, .BANK_ID, residentID:= .RESIDENT_ID, graficID:=RowID(ListGrid(MDIForm.GraficFiles), "FILES_ID"))
                ' Lists that have no log here, such as Groups, show nothing.
                Case Else : Return
            End Select
            Using log
                ' The Using block disposes the dialog whether or not CanShow let it appear.
                If log.CanShow Then log.ShowDialog()
            End Using
        End With
    End Sub

#End Region

End Module

' Drives the main window's action and document toolbars, and keeps them in step with whichever MDI
' child is active. REFRESH_ACTION_MENU sets each action button's enabled state, caption and icon
' from three inputs: the child's form kind, the status of its current row and the user's rights.
' The click handlers send each action back to the active child through IMDI. SelectBank reloads
' the bank context and checks the saved start resident and group before calling
' RefreshChangeFilial. The combo handlers move an open list form to the chosen record. The
' tooltips shown on the strip follow the button texts set here.
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Security

Partial Public Class FrmMainNew
    Inherits System.Windows.Forms.Form

    Public Sub REFRESH_ACTION_MENU()
        Call FFrmMain.FFrmDebug.AddText("MDI: REFRESH_ACTION_MENU")

        ' ActiveMdiChild is Nothing when no child is open. In that case every action except
        ' Refresh is disabled, and Add loses its split arrow.
        Dim f = ActiveMdiChild

        If f Is Nothing Then
            btnAdd.Visible = True
            btnAdd.Enabled = False
            ' An empty menu with a zero arrow width turns Add into a plain button.
            ' toolActions_ItemClicked checks DropDownButtonWidth = 0 to decide whether to call Add
            ' directly.
            btnAdd.DropDown = New ToolStripDropDownMenu()
            btnAdd.DropDownButtonWidth = 0
            btnEdit.Enabled = False
            btnDelete.Enabled = False
            btnCopy.Enabled = False
            btnAuthorization.Enabled = False
            btnCloseOpen.Enabled = False
            btnView.Enabled = False
            btnPrint.Enabled = False
            btnFind.Enabled = False
            btnFilter.Enabled = False
            btnRefresh.Enabled = True
            lbInfo.Text = ""
            Exit Sub
        End If

        ' A child that does not implement IMDI gets a message for the programmer. The buttons keep
        ' whatever state they had before.
        If Not TypeOf f Is IMDI Then
            BCCAS.Message.Error("Для MDI формы " & f.Name & " (" & f.Text & ") не реализован обязательный интерфейс IMDI.", "Сообщение для программиста")
            Exit Sub
        End If

        Dim mdi_form = GetMDIFormType(f)
        Dim row_stat = GetActiveMDIRowStatus(DirectCast(f, IMDI).Table)  'Получить состояние текущей строки

        ' Add needs an operator with insert rights. It is also disabled for InPartBanks when no
        ' partner is selected. For GraficFiles it is disabled when refreshMDI is 0, or when the
        ' parent ID for that context is 0. For example, refreshMDI = Dogovor with DOG_ID = 0
        ' disables Add.
        btnAdd.Enabled = (Current.User.IsOPER AndAlso IsAccess(mdi_form, User.Access.Vstavka)) And Not (mdi_form = MDIForm.InPartBanks And CurrentID.PARTNER_ID = 0) And Not (mdi_form = MDIForm.GraficFiles And ((FrmMDI_GRAFIC_FILES.refreshMDI = 0 OrElse (FrmMDI_GRAFIC_FILES.refreshMDI = MDIForm.Residents And CurrentID.RESIDENT_ID = 0)) Or (FrmMDI_GRAFIC_FILES.refreshMDI = MDIForm.Dogovor And CurrentID.DOG_ID = 0) Or (FrmMDI_GRAFIC_FILES.refreshMDI = MDIForm.UK And CurrentID.PS_ID = 0) Or (FrmMDI_GRAFIC_FILES.refreshMDI = MDIForm.Oplata And CurrentID.OPL_ID = 0) Or (FrmMDI_GRAFIC_FILES.refreshMDI = MDIForm.VO And CurrentID.VO_ID = 0) Or (FrmMDI_GRAFIC_FILES.refreshMDI = MDIForm.SVO And CurrentID.SVO_VO_ID = 0) Or (FrmMDI_GRAFIC_FILES.refreshMDI = MDIForm.PD And CurrentID.PD_ID = 0) Or (FrmMDI_GRAFIC_FILES.refreshMDI = MDIForm.SPD And CurrentID.SPD_PD_ID = 0)))
        ' These five kinds get the child's own AddMenu as a split drop-down with a 10-pixel arrow.
        ' Every other kind falls back to the plain button.
        If mdi_form = MDIForm.Dogovor Then
            btnAdd.Text = "Добавить"
            btnAdd.DropDown = DirectCast(f, FrmMDI_DOGOVOR).AddMenu
            btnAdd.DropDownButtonWidth = 10
        ElseIf mdi_form = MDIForm.UK Then
            btnAdd.Text = "Добавить"
            btnAdd.DropDown = DirectCast(f, FrmMDI_UK).AddMenu
            btnAdd.DropDownButtonWidth = 10
        ElseIf mdi_form = MDIForm.VO Then
            btnAdd.Text = "Добавить"
            btnAdd.DropDown = DirectCast(f, FrmMDI_VO).AddMenu
            btnAdd.DropDownButtonWidth = 10
        ElseIf mdi_form = MDIForm.SVO Then
            btnAdd.Text = "Добавить справку"
            btnAdd.DropDown = DirectCast(f, FrmMDI_SVO).AddMenu
            btnAdd.DropDownButtonWidth = 10
        ElseIf mdi_form = MDIForm.SPD Then
            btnAdd.Text = "Добавить справку"
            btnAdd.DropDown = DirectCast(f, FrmMDI_SPD).AddMenu
            btnAdd.DropDownButtonWidth = 10
        Else
            btnAdd.Text = "Добавить"
            btnAdd.DropDown = New ToolStripDropDownMenu()
            btnAdd.DropDownButtonWidth = 0
        End If

        btnEdit.Enabled = (row_stat.Count > 0)
        ' The caption switches to the view wording for an auditor, a user without edit rights, a
        ' locked row, or a UK row whose PRIZ_138 is not "2". AndAlso keeps the cell read from
        ' running unless rows exist.
        btnEdit.Text = If(btnEdit.Enabled AndAlso ((Current.User.IsAUDIT OrElse Not IsAccess(mdi_form, User.Access.Redaktirovanie)) Or (row_stat.IsLOCK) Or (mdi_form = MDIForm.UK AndAlso DirectCast(GetMDIForm(MDIForm.UK), IMDI).Table.CurrentRow.Cells("PRIZ_138").Value.ToString <> "2")), "Просмотреть", "Изменить")
        If mdi_form = MDIForm.SPD Then
            Dim gr As GridView = DirectCast(f, FrmMDI_SPD).GridPD
            ' For SPD the caption follows the current PD row rather than the main table. A
            ' non-null PD_PR_CLOSE marks that row as closed. The CurrentRowIndex > -1 guard stops
            ' CurrentRow from being read when the grid has no current row.
            btnEdit.Text = If(btnEdit.Enabled And ((Current.User.IsAUDIT OrElse Not IsAccess(mdi_form, User.Access.Redaktirovanie)) Or (gr.CurrentRowIndex > -1 AndAlso Not IsDBNull(gr.CurrentRow.Cells("PD_PR_CLOSE").Value))), "Просмотреть справку (текущую строку)", "Изменить справку (текущую строку)")
        End If
        If mdi_form = MDIForm.SVO Then
            Dim gr As GridView = DirectCast(f, FrmMDI_SVO).GridVO
            btnEdit.Text = If(btnEdit.Enabled And ((Current.User.IsAUDIT OrElse Not IsAccess(mdi_form, User.Access.Redaktirovanie)) Or (gr.CurrentRowIndex > -1 AndAlso Not IsDBNull(gr.CurrentRow.Cells("VO_PR_CLOSE").Value))), "Просмотреть справку (текущую строку)", "Изменить справку (текущую строку)")
        End If

        ' Delete needs delete rights and at least one row, and the row must not be locked.
        btnDelete.Enabled = (Current.User.IsOPER AndAlso IsAccess(mdi_form, User.Access.Udalenie)) And (row_stat.Count > 0) And Not row_stat.IsLOCK
        btnDelete.Text = "Удалить"
        If mdi_form = MDIForm.SPD Then
            Dim gr As GridView = DirectCast(f, FrmMDI_SPD).GridPD
            ' Deleting a certificate also requires every row in GridPD to have a null PD_PR_CLOSE.
            ' An empty grid passes, because All returns True on no rows. The If only runs the scan
            ' when Delete is already enabled.
            btnDelete.Enabled = If(btnDelete.Enabled, gr.Rows.Cast(Of DataGridViewRow)().All(Function(r) IsDBNull(r.Cells("PD_PR_CLOSE").Value)), False)
            btnDelete.Text = "Удалить справку"
        End If
        If mdi_form = MDIForm.SVO Then
            Dim gr As GridView = DirectCast(f, FrmMDI_SVO).GridVO
            btnDelete.Enabled = If(btnDelete.Enabled, gr.Rows.Cast(Of DataGridViewRow)().All(Function(r) IsDBNull(r.Cells("VO_PR_CLOSE").Value)), False)
            btnDelete.Text = "Удалить справку"
        End If

        btnCopy.Visible = (mdi_form = MDIForm.Oplata)
        btnCopy.Enabled = (Current.User.IsOPER AndAlso IsAccess(mdi_form, User.Access.Vstavka)) And (row_stat.Count > 0) And (mdi_form = MDIForm.Oplata)

        btnAuthorization.Enabled = (row_stat.SupportsAUTH And Current.User.IsOPER AndAlso IsAccess(mdi_form, User.Access.Redaktirovanie)) And (row_stat.Count > 0)
        ' The caption names the action that applies to the current row when the table supports
        ' authorization and has rows. Otherwise it shows both actions.
        btnAuthorization.Text = If(row_stat.SupportsAUTH And (row_stat.Count > 0), If(row_stat.IsAUTH, "Отменить авторизацию", "Авторизовать"), "Авторизовать / Отменить авторизацию")
        btnAuthorization.Image = If(row_stat.IsAUTH, My.Resources.img_actionUNVERIFY_24x24, My.Resources.img_actionVERIFY_24x24)
        If mdi_form = MDIForm.SPD Or mdi_form = MDIForm.SVO Then
            ' The suffix depends on which caption was chosen. "Авторизовать" gets " справку", and
            ' both the cancel caption and the combined caption get " справки".
            btnAuthorization.Text &= If(btnAuthorization.Text = "Авторизовать", " справку", " справки")
        End If

        ' Besides operator status, opening and closing rows needs the separate CanOpenClose right.
        btnCloseOpen.Enabled = row_stat.SupportsLOCK And Current.User.IsOPER And Current.User.CanOpenClose And (row_stat.Count > 0)
        btnCloseOpen.Text = If(row_stat.SupportsLOCK And (row_stat.Count > 0), If(row_stat.IsLOCK, "Открыть для редактирования", "Закрыть для редактирования"), "Открыть / Закрыть для редактирования")
        btnCloseOpen.Image = If(row_stat.IsLOCK, My.Resources.img_actionUNLOCK_24x24, My.Resources.img_actionLOCK_24x24)
        If mdi_form = MDIForm.SPD Or mdi_form = MDIForm.SVO Then
            ' For certificates the caption is chosen from Enabled rather than SupportsLOCK. A user
            ' without the right therefore sees the combined wording.
            btnCloseOpen.Text = If(btnCloseOpen.Enabled, If(row_stat.IsLOCK, "Открыть справку для редактирования", "Закрыть справку для редактирования"), "Открыть / Закрыть справку для редактирования")
        End If

        ' For PD, viewing needs a linked certificate (SPR_ID not null). The Count check comes
        ' first so CurrentRow is never read on an empty table. Print takes the value itself, not btnView.Enabled:
        ' that getter reads False while the strip's window is disabled (under Mono, by a modal card still open).
        Dim canView As Boolean =
            (row_stat.Count > 0) AndAlso
            (
            (mdi_form = MDIForm.UK OrElse mdi_form = MDIForm.SPD OrElse mdi_form = MDIForm.VO OrElse mdi_form = MDIForm.SVO OrElse mdi_form = MDIForm.GraficFiles OrElse mdi_form = MDIForm.Dogovor) OrElse
            (mdi_form = MDIForm.PD AndAlso Not IsDBNull(DirectCast(GetMDIForm(MDIForm.PD), IMDI).Table.CurrentRow.Cells("SPR_ID").Value))
            )
        btnView.Enabled = canView
        btnPrint.Enabled = canView AndAlso Not (mdi_form = MDIForm.GraficFiles)

        btnFind.Enabled = (row_stat.Count > 0)
        ' Filtering is offered only for these list kinds. Each of them supplies its own
        ' FilterMenu.
        btnFilter.Enabled = (mdi_form = MDIForm.UpolnomB OrElse mdi_form = MDIForm.UpolnomR OrElse mdi_form = MDIForm.Dogovor OrElse
                             mdi_form = MDIForm.UK OrElse mdi_form = MDIForm.Oplata OrElse mdi_form = MDIForm.VO OrElse mdi_form = MDIForm.SVO OrElse
                             mdi_form = MDIForm.PD OrElse mdi_form = MDIForm.SPD)
        If btnFilter.Enabled Then btnFilter.DropDown = DirectCast(f, IMDI).FilterMenu
        btnRefresh.Enabled = True

        ' Подсказки для кнопок
        For Each itm As ToolStripItem In toolActions.Items
            ' Tooltips copy the captions. This loop must run after every text above has been set,
            ' or tooltips would show the previous form's wording.
            itm.ToolTipText = itm.Text
        Next

        ' Index is zero-based. Index 2 with Count 10 shows "3 / 10", and an empty table shows "0".
        lbInfo.Text = If(row_stat.Count = 0, "0", CStr(row_stat.Index + 1) & " / " & CStr(row_stat.Count))
    End Sub

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        ' Tooltips are hidden while a drop-down menu is open so they do not cover it. The matching
        ' DropDownClosed handler turns them back on.
        toolActions.ShowItemToolTips = False
    End Sub
    Private Sub btnFilter_DropDownClosed(sender As Object, e As EventArgs) Handles btnFilter.DropDownClosed
        toolActions.ShowItemToolTips = True
    End Sub

    Private Sub btnAdd_DropDownOpening(sender As Object, e As EventArgs) Handles btnAdd.DropDownOpening
        toolActions.ShowItemToolTips = False
    End Sub
    Private Sub btnAdd_DropDownClosed(sender As Object, e As EventArgs) Handles btnAdd.DropDownClosed
        toolActions.ShowItemToolTips = True
    End Sub

    Private Sub btnCSVLoad_DropDownOpening(sender As Object, e As EventArgs) Handles btnCSVLoad.DropDownOpening
        toolActions.ShowItemToolTips = False
    End Sub
    Private Sub btnCSVLoad_DropDownClosed(sender As Object, e As EventArgs) Handles btnCSVLoad.DropDownClosed
        toolActions.ShowItemToolTips = True
    End Sub

    ''' <summary>
    ''' With appStart False this is a bank switch: start documents are saved before ChangeFilial
    ''' runs. If ChangeFilial returns False, the method stops and nothing in the window changes.
    ''' </summary>
    Private Sub SelectBank(appStart As Boolean)

        ' CLOSE:
        If appStart = False Then
            SaveStartDocuments()
            If Not Bank.ChangeFilial() Then Exit Sub
            ' The search form is closed because its results belong to the previous bank.
            If FFrmSearch IsNot Nothing Then FFrmSearch.Close()
            ReadTunerPath()
        End If

        ' OPEN:
        If Current.Bank.Key.Type = Bank.KeyType.Demo Then
            Me.Text = Current.Application.Name & " ( Демонстрационная версия )"
        Else
            Me.Text = Current.Application.Name
        End If
        lbBankName.Text = gBankName
        lbRegNum.Text = gBankRegNumber.Replace("/", " / ")

        ' Turning the timer off and on around the check restarts its interval. The next tick
        ' therefore comes a full interval after CheckErrorsInBD finishes.
        Me.TimerVK_INFORMER.Enabled = False
        CheckErrorsInBD(False)
        Me.TimerVK_INFORMER.Enabled = True

        ' The start IDs are stored per bank under keys prefixed with the bank ID. For bank 7 the
        ' resident is read from "7_StartKlient", and a missing key gives 0.
        Dim start_group_id As Integer = Current.Inifile.ReadInt(CStr(Current.Bank.ID) & "_StartGroup", 0)
        Dim start_res_id As Integer = Current.Inifile.ReadInt(CStr(Current.Bank.ID) & "_StartKlient", 0)
        Dim start_ps_id As Integer = Current.Inifile.ReadInt(CStr(Current.Bank.ID) & "_StartPS", 0)

        ' The saved resident is checked against the database before use. Only StartKlient and
        ' StartGroup are checked; StartPS is passed on as read.
        If start_res_id > 0 Then
            Dim cmd As SqlClient.SqlCommand
            cmd = Current.Sql.NewSqlCommand("dbo.RESIDENTS_GROUP_SELECT_BY_RESIDENT_ID", CommandType.StoredProcedure)
            cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
            cmd.Parameters.AddWithValue("@RESIDENT_ID", start_res_id)
            cmd.Parameters.AddWithValue("@UID", Current.User.UID)
            Dim res = Sql.ExecuteQuery(cmd)

            If res.Status = ExecuteCommandStatus.ok Then
                ' A return value of 0 keeps the resident. The group is kept only if its GROUP_ID
                ' is among the groups the procedure returned for that resident. For example, group
                ' 5 is dropped if only groups 3 and 4 come back.
                If res.ReturnValue = 0 Then
                    If Not res.DT.Rows.Cast(Of DataRow).Any(Function(r) CInt(r("GROUP_ID")) = start_group_id) Then start_group_id = 0
                Else
                    ' A non-zero return value drops only the resident. The group ID read from the
                    ' ini file stays as it was.
                    start_res_id = 0
                End If
            Else
                ' If the query fails, both IDs are reset, so the refresh starts with no selection.
                start_res_id = 0
                start_group_id = 0
            End If
        End If

        Call RefreshChangeFilial(start_group_id, start_res_id, start_ps_id)


    End Sub
    Private Sub cmbGroups_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbGroups.SelectionChangeCommitted
        ' If the Groups list is open, its grid moves to the chosen group. SelectDocument runs
        ' either way.
        If IsMdiFormOpen(MDIForm.Groups) Then
            Dim gr As GridView = DirectCast(GetMDIForm(MDIForm.Groups), FrmMDI_GROUPS).GridGroups
            gr.SetCurrentRow(New PrimaryKey From {{"GROUP_ID", cmbGroups.SelectedValue}})
        End If
        Call SelectDocument(MDIForm.Groups)

    End Sub
    Private Sub cmbResidents_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbResidents.SelectionChangeCommitted
        If IsMdiFormOpen(MDIForm.Residents) Then
            Dim gr As GridView = DirectCast(GetMDIForm(MDIForm.Residents), FrmMDI_RESIDENTS).GridResidents
            gr.SetCurrentRow(New PrimaryKey From {{"RESIDENT_ID", cmbResidents.SelectedValue}})
        End If
        Call SelectDocument(MDIForm.Residents)

    End Sub

    Private Sub cmbUK_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbUK.SelectionChangeCommitted
        If IsMdiFormOpen(MDIForm.UK) Then
            Dim gr As GridView = DirectCast(GetMDIForm(MDIForm.UK), FrmMDI_UK).GridUK
            gr.SetCurrentRow(New PrimaryKey From {{"PS_ID", cmbUK.SelectedValue}})
        End If
        Call SelectDocument(MDIForm.UK)

    End Sub

    Private Sub toolDocuments_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles toolDocuments.ItemClicked
        ' Items are matched by Name, so each button's name must be unique within the strip.
        Select Case e.ClickedItem.Name
            Case btnBank.Name
                Call SelectBank(False)
            Case btnResidents.Name
                Call OpenMDIForm(MDIForm.Residents)
            Case btnSchet.Name
                Call OpenMDIForm(MDIForm.Scheta)
            Case btnInPart.Name
                Call OpenMDIForm(MDIForm.InPart)
            Case btnInPartBanks.Name
                Call OpenMDIForm(MDIForm.InPartBanks)
            Case btnDogovor.Name
                Call OpenMDIForm(MDIForm.Dogovor)
            Case btnUK.Name
                Call OpenMDIForm(MDIForm.UK)
            Case btnOplata.Name
                Call OpenMDIForm(MDIForm.Oplata)
            Case btnVO.Name
                Call OpenMDIForm(MDIForm.VO)
            Case btnSVO.Name
                Call OpenMDIForm(MDIForm.SVO)
            Case btnPD.Name
                Call OpenMDIForm(MDIForm.PD)
            Case btnSPD.Name
                Call OpenMDIForm(MDIForm.SPD)
            Case btnGraficFiles.Name
                Call OpenMDIForm(MDIForm.GraficFiles)
            Case btnVK.Name
                ' OpenVKApp receives a key and a window title. The same routine serves all five
                ' separate applications.
                Call OpenVKApp("VK", "Валютный контроль")
            Case btnVK_138.Name
                Call OpenVKApp("VK_138", "Валютный контроль (138-И)")
            Case btnNSI.Name
                Call OpenVKApp("NSI", "Нормативно-справочная информация")
            Case btnQuery.Name
                Call OpenVKApp("Query", "Генератор запросов")
            Case btnJOBS.Name
                Call OpenVKApp("JOBS_ADMIN", "Настройка заданий для выполнения по расписанию")
        End Select
    End Sub

    Private Sub toolActions_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles toolActions.ItemClicked
        ' Every case except Refresh, CSV load and Add's drop-down path casts the active child to
        ' IMDI. These cases rely on REFRESH_ACTION_MENU having disabled the buttons when no child
        ' is open.
        Dim f As Form = ActiveMdiChild
        Select Case e.ClickedItem.Name
            Case btnAdd.Name
                ' A click on the arrow opens the menu by itself, so only a click on the button
                ' body is handled here.
                If Not btnAdd.DropDownButtonPressed Then
                    ' SVO and SPD call Add directly even though they have a menu, so their extra
                    ' items are reached only through the arrow.
                    If btnAdd.DropDownButtonWidth = 0 OrElse {MDIForm.SVO, MDIForm.SPD}.Contains(GetMDIFormType(ActiveMdiChild)) Then
                        DirectCast(f, MDI.IMDI).Add()
                    Else
                        btnAdd.ShowDropDown()
                    End If
                End If
            Case btnEdit.Name
                DirectCast(f, MDI.IMDI).Edit()
            Case btnDelete.Name
                DirectCast(f, MDI.IMDI).Delete()
            Case btnCopy.Name
                If GetMDIFormType(ActiveMdiChild) = MDIForm.Oplata Then DirectCast(f, FrmMDI_OPLATA).Dublicate()
            Case btnAuthorization.Name
                DirectCast(f, MDI.IMDI).Authorise()
            Case btnCloseOpen.Name
                DirectCast(f, MDI.IMDI).Lock()
            Case btnView.Name
                DirectCast(f, IMDI).View()
            Case btnPrint.Name
                DirectCast(f, IMDI).Print()
            Case btnFind.Name
                DirectCast(f, MDI.IMDI).Table.OpenFindForm()
            Case btnRefresh.Name
                ' Refresh reloads every list kind through static calls, not just the active child.
                ' The toolbar is then rebuilt from the new row status.
                FrmMDI_GROUPS.RefreshGroups(RowSelect.Список, Nothing)
                FrmMDI_RESIDENTS.RefreshResidents(RowSelect.Список, Nothing)
                FrmMDI_SCHET.RefreshSchet(RowSelect.Список, Nothing, False)
                FrmMDI_IN_PART.RefreshInPart(RowSelect.Список, Nothing, False)
                FrmMDI_IN_PART_BANKS.RefreshInPartBanks(RowSelect.BRO_ID, Nothing, False)
                FrmMDI_THIRD_PARTY.RefreshThirdParty(RowSelect.Список, Nothing, False)
                FrmMDI_UK.RefreshUK(RowSelect.Список, Nothing)
                FrmMDI_DOGOVOR.RefreshDogovor(RowSelect.Список, Nothing, Nothing, False)
                FrmMDI_OPLATA.RefreshOplata(RowSelect.Список, Nothing)
                FrmMDI_VO.RefreshVO(RowSelect.Список, Nothing)
                FrmMDI_SVO.RefreshSVO(RowSelect.Список, Nothing, Nothing)
                FrmMDI_PD.RefreshPD(RowSelect.Список, Nothing)
                FrmMDI_SPD.RefreshSPD(RowSelect.Список, Nothing, Nothing, Nothing)
                FrmMDI_GRAFIC_FILES.RefreshGraficFiles(RowSelect.Список, Nothing, True)
                FFrmMain.REFRESH_ACTION_MENU()
            Case btnCSVLoad.Name
                ' An empty TypeCsv means no import type has been chosen yet, so the menu opens to
                ' pick one. Otherwise the import dialog runs modally and is disposed once it
                ' closes.
                If Not btnCSVLoad.DropDownButtonPressed Then
                    If String.IsNullOrEmpty(TypeCsv) Then
                        btnCSVLoad.ShowDropDown()
                    Else
                        Using frm = New FrmImportCSV()
                            Call frm.ShowDialog()
                        End Using


                    End If
                End If
        End Select
    End Sub

    Private Sub btnFindResident_Click(sender As Object, e As EventArgs) Handles btnFindResident.Click
        ' Both search buttons open the same global search, scoped to residents or to UK records.
        Call ShowGlobalSearch(MDIForm.Residents)
    End Sub

    Private Sub btnFindUK_Click(sender As Object, e As EventArgs) Handles btnFindUK.Click
        Call ShowGlobalSearch(MDIForm.UK)
    End Sub

End Class

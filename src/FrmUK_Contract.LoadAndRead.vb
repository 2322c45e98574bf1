' Loads a contract-registration form from SQL Server stored procedures and refreshes its grids.
' The constructor stores the action, resident id and contract id, fills the lookup combos, and
' reads the contract. In Add mode it then seeds defaults. The Load handler sets the title, button
' states and row colouring from the action, the user's access rights and _pr_close. Every Read and
' Fill method passes Current.Bank.ID and the instance fields _resident_id, _ps_id, _dog_id or
' _dog_npp to one procedure. On a non-success status it shows Message.Error and leaves the target
' control as it was. DocumentsDelete removes the chosen rows and then calls ReadOplata or ReadPD
' to reload the grid.
Imports System.Runtime.InteropServices
Imports BCCAS.Data
Imports BCCAS.Security
Imports BCCAS

Partial Public Class FrmUK_Contract
    Inherits Form

    ''' <summary>
    ''' The grid is handled by its Name. "gridOplata" deletes payments through Oplata_Delete.
    ''' "gridPD" deletes through PD_Delete using the PD_ columns. Any other grid uses the
    ''' II_-prefixed columns. Nothing happens when no rows are chosen.
    ''' </summary>
    Private Sub DocumentsDelete(grid As GridView)
        If grid.ChosenRowCount <> 0 Then
            ' Example: a grid named "gridPD_Dop" gives gridKind 1, so it takes the ПД branch and,
            ' being neither "gridOplata" nor "gridPD", reads the II_ columns.
            Dim gridKind = If(grid.Name = "gridOplata", 0, 1)
            ' Deletion continues on any dialog result other than DialogResult.No, and the
            ' question, caption and counts are built from gridKind.
            If Message.Question("Выбранные " & If(gridKind = 0, "платежи", "ПД") & " (кол-во: " & grid.ChosenRowCount.ToString & ") будут удалены без возможности восстановления.",
                                "Вы уверены, что хотите удалить " & If(gridKind = 0, "платежи", "ПД") & "?", "Удаление " & If(gridKind = 0, "платежей", "ПД "), False) <> Windows.Forms.DialogResult.No Then
                If gridKind = 0 Then
                    ' Rows are deleted one at a time, using the type and id read from the cells'
                    ' formatted values.
                    For Each row As Windows.Forms.DataGridViewRow In grid.ChosenRows
                        Oplata_Delete(row.Cells("OPLATA_TYPE").FormattedValue, row.Cells("OPL_ID").FormattedValue, False, False)
                    Next
                    Message.Information("Удаление платежей выполнено.", "")
                    ' The payments grid is re-read from the database after deleting, so it shows
                    ' the stored state rather than the in-memory rows.
                    ReadOplata()
                Else
                    If grid.Name = "gridPD" Then
                        For Each row As Windows.Forms.DataGridViewRow In grid.ChosenRows
                            ' The row is skipped, with a message for each such row, when the type
                            ' is 1 and PRIM_VBK_GR12 is not empty. Example: type 1 with
                            ' PRIM_VBK_GR12 "X" is kept. Type 1 with an empty value, or type 0, is
                            ' deleted.
                            If row.Cells("PD_TYPE").FormattedValue = 1 AndAlso row.Cells("PRIM_VBK_GR12").FormattedValue.ToString.Length > 0 Then
                                Message.Information("Подтверждающие документы из переводной ВБК, информация которых основана на данных деклараций на товары, принятых из ФТС, не подлежат удалению.", "")
                            Else
                                PD_Delete(row.Cells("PD_TYPE").FormattedValue, row.Cells("PD_ID").FormattedValue, False, False)
                            End If
                        Next
                    Else
                        For Each row As Windows.Forms.DataGridViewRow In grid.ChosenRows
                            ' Same protection rule as the gridPD branch, applied to the
                            ' II_-prefixed columns of the other ПД grid.
                            If row.Cells("II_PD_TYPE").FormattedValue = 1 AndAlso row.Cells("II_PRIM_VBK_GR12").FormattedValue.ToString.Length > 0 Then
                                Message.Information("Подтверждающие документы из переводной ВБК, информация которых основана на данных деклараций на товары, принятых из ФТС, не подлежат удалению.", "")
                            Else
                                PD_Delete(row.Cells("II_PD_TYPE").FormattedValue, row.Cells("II_PD_ID").FormattedValue, False, False)
                            End If
                        Next
                    End If
                    ' The completion message is shown even when some rows were skipped by the rule
                    ' above.
                    Message.Information("Удаление ПД выполнено.", "")
                    ReadPD()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Address fields are locked and cleared when tbD_UK holds a date on or after the fixed cutoff
    ''' in the code. Both sides are normalised by Common.FormatDateForEqual before comparing. An
    ''' empty tbD_UK keeps the fields editable.
    ''' </summary>
    Private Sub CheckAddress()
        If tbD_UK.Text.Length > 0 AndAlso Common.FormatDateForEqual(tbD_UK.Text) >= Common.FormatDateForEqual("31.05.2022") Then
            EnabledAddress(False)
        Else
            EnabledAddress(True)
        End If
    End Sub
    ''' <summary>
    ''' Disabling also clears every address box. Enabling leaves the text untouched, so previously
    ''' cleared values come back only when FilltabResidentDetails refills them.
    ''' </summary>
    Private Sub EnabledAddress(_enabled As Boolean)
        tbSub.Enabled = _enabled
        tbRegion.Enabled = _enabled
        tbCity.Enabled = _enabled
        tbPunkt.Enabled = _enabled
        tbStreet.Enabled = _enabled
        tbHouse.Enabled = _enabled
        tbKorpus.Enabled = _enabled
        tbOffice.Enabled = _enabled
        If Not _enabled Then
            tbSub.Text = ""
            tbRegion.Text = ""
            tbCity.Text = ""
            tbPunkt.Text = ""
            tbStreet.Text = ""
            tbHouse.Text = ""
            tbKorpus.Text = ""
            tbOffice.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Each item is a display string joining KOD and NAMEVID with a fixed separator. On a failed
    ''' query the old items are not cleared.
    ''' </summary>
    Private Sub FillKodContract()
        Dim sqlCmd = Current.Sql.NewSqlCommand("dbo.VID_KONTR_SELECT", CommandType.StoredProcedure)
        ' @TYPE is fixed at 1 for this form's list of contract kinds.
        sqlCmd.Parameters.AddWithValue("@TYPE", 1)
        Dim info = Sql.ExecuteQuery(sqlCmd)
        If info.Status <> ExecuteCommandStatus.SUCCESSFULL Then
            Message.Error("Ошибка чтения кодов вида контракта.", info.Error, Text)
        Else
            cmbContractCode.Items.Clear()
            For Each row As DataRow In info.DT.Rows
                cmbContractCode.Items.Add(row.Item("KOD") & "    -  " & row.Item("NAMEVID"))
            Next
        End If
    End Sub
    ''' <summary>
    ''' Copies the resident's name, address, registration numbers and registration date from the
    ''' first returned row. The procedure is expected to return at least one row, because Rows(0) is
    ''' read without a count check.
    ''' </summary>
    Private Sub FilltabResidentDetails()
        Dim sqlCmd = Current.Sql.NewSqlCommand("dbo.RESIDENTS_SELECT_BY_ID", CommandType.StoredProcedure)
        With sqlCmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@NSET", gUserNSet)
        End With
        Dim info = Sql.ExecuteQuery(sqlCmd)
        If info.Status <> ExecuteCommandStatus.SUCCESSFULL Then
            Message.Error("Ошибка чтения информации Клиента Банка.", info.Error, Text)
        Else
            With info.DT.Rows(0)
                tbNameR.Text = .Item("NAMER").ToString
                tbSub.Text = .Item("SUB").ToString
                tbRegion.Text = .Item("REGION").ToString
                tbCity.Text = .Item("CITY").ToString
                tbPunkt.Text = .Item("PUNKT").ToString
                tbStreet.Text = .Item("STREET").ToString
                tbHouse.Text = .Item("HOUSE").ToString
                tbKorpus.Text = .Item("KORPUS").ToString
                tbOffice.Text = .Item("OFFICE").ToString
                tbOGRN.Text = .Item("OGRN").ToString
                ' DGR and DGREG become "dd.MM.yyyy" text, or an empty string when DBNull.
                ' FrmRESIDENT.GetPS14RegDate138I then receives them with the resident TYPE and
                ' returns the text shown in tbDGR.
                tbDGR.Text = FrmRESIDENT.GetPS14RegDate138I(.Item("TYPE").ToString, If(Not IsDBNull(.Item("DGR")), Format(.Item("DGR"), "dd.MM.yyyy"), ""), If(Not IsDBNull(.Item("DGREG")), Format(.Item("DGREG"), "dd.MM.yyyy"), ""))
                tbINN.Text = .Item("INN").ToString
                tbKPP.Text = .Item("KPP").ToString
            End With
            ' Runs after the address boxes are filled, so a contract date at or after the cutoff
            ' immediately clears what was just loaded.
            CheckAddress()
        End If
    End Sub
    ''' <summary>
    ''' Table 0 holds the agreement row and table 1 the partners. With fillonlypartners True, only
    ''' the partners are refreshed and the agreement fields keep their values.
    ''' </summary>
    Private Sub ReadDogovor(Optional fillonlypartners As Boolean = False)
        Dim sqlDogovor = Current.Sql.NewSqlCommand("dbo.UK_DOGOVOR_SELECT", CommandType.StoredProcedure)
        With sqlDogovor.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@DOG_ID", _dog_id)
            .AddWithValue("@DOG_NPP", _dog_npp)
        End With
        Dim result = Sql.ExecuteQuery(sqlDogovor)
        If result.Status = ExecuteCommandStatus.SUCCESSFULL Then
            If Not fillonlypartners Then
                FillDogovorInfo(result.DS.Tables(0).Rows(0))
            End If
            FillPartners(result.DS.Tables(1))
        Else
            Message.Error("Ошибка чтения информации нерезидента (нерезидентов).", result.Error, Text)
        End If
    End Sub
    ''' <summary>
    ''' Fills the resident's authorised-person combos and the bank's authorised-person combo.
    ''' </summary>
    Private Sub FilltabSignatures()
        'Уполномоченные лица КБ
        Dim sqlCmdRes = Current.Sql.NewSqlCommand("dbo.UPOLNOMR_SELECT", CommandType.StoredProcedure)
        With sqlCmdRes.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            ' In Add mode "*" is sent as @BLOCK. Otherwise DBNull is sent, so the filter parameter
            ' is left null.
            .AddWithValue("@BLOCK", If(_userOperation = Action.Add, "*", DBNull.Value))
        End With
        Dim result = Sql.ExecuteQuery(sqlCmdRes)
        If result.Status = ExecuteCommandStatus.SUCCESSFULL Then
            cmbFIOUpolnomR1.DataSource = result.DT
            ' The second combo gets a copy of the table. Two controls bound to the same DataTable
            ' would share one CurrencyManager, and choosing a person in one combo would change the
            ' other.
            cmbFIOUpolnomR2.DataSource = result.DT.Copy
        Else
            Message.Error("Ошибка чтения информации уполномоченных лиц Клиента Банка.", result.Error, Text)
        End If
        'Уполномоченные лица Банка
        Dim sqlCmdBank = Current.Sql.NewSqlCommand("dbo.UPOLNOMB_SELECT_181", CommandType.StoredProcedure)
        With sqlCmdBank.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            ' In Add mode the bank list is queried with block status 0 and PR_PS "*". In Edit mode
            ' both parameters are DBNull.
            .AddWithValue("@BLOCK_STATUS", If(_userOperation = Action.Add, 0, DBNull.Value))
            .AddWithValue("@PR_PS", If(_userOperation = Action.Add, "*", DBNull.Value))
        End With
        result = Sql.ExecuteQuery(sqlCmdBank)
        If result.Status = ExecuteCommandStatus.SUCCESSFULL Then
            cmbFIOUpolnomB.DataSource = result.DT
        Else
            Message.Error("Ошибка чтения информации уполномоченных лиц Банка.", result.Error, Text)
        End If
    End Sub
    ''' <summary>
    ''' Expects five result tables in a fixed order: contract, partners, transfers, re-registrations
    ''' and third parties. Fill_PS runs only when table 0 has a row, but the other four fill methods
    ''' always run, even with empty tables.
    ''' </summary>
    Private Sub ReadUKInfo()
        Dim sqlCmd = Current.Sql.NewSqlCommand("dbo.UK_INFO_SELECT_BY_ID", CommandType.StoredProcedure)
        With sqlCmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PS_ID", _ps_id)
        End With
        Dim info = Sql.ExecuteQuery(sqlCmd)
        If info.Status = ExecuteCommandStatus.SUCCESSFULL Then
            If info.DS.Tables(0).Rows.Count > 0 Then
                Fill_PS(info.DS.Tables(0).Rows(0))
            End If
            FillPartners(info.DS.Tables(1))
            FillPerevod(info.DS.Tables(2))
            FillPereof(info.DS.Tables(3))
            FillThirdParty(info.DS.Tables(4))
        Else
            Message.Error("Произошла ошибка при считывании информации учтённого контракта из базы данных.", info.Error, Text)
        End If
    End Sub
    ''' <summary>
    ''' Re-reads all payments of the current contract (_ps_id) into the payments grid.
    ''' DocumentsDelete relies on it after deleting payments.
    ''' </summary>
    Private Sub ReadOplata()
        Dim sqlCmd = Current.Sql.NewSqlCommand("dbo.UK_OPLATA_SELECT", CommandType.StoredProcedure)
        With sqlCmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PS_ID", _ps_id)
        End With
        Dim info = Sql.ExecuteQuery(sqlCmd)
        If info.Status <> ExecuteCommandStatus.SUCCESSFULL Then
            Message.Error("Произошла ошибка при считывании информации платежей из базы данных.", info.Error, Text)
        Else
            Me.FillOplata(info.DT)
        End If
    End Sub
    ''' <summary>
    ''' Re-reads the supporting documents of the current contract through FillPD. DocumentsDelete
    ''' relies on it after deleting ПД rows.
    ''' </summary>
    Private Sub ReadPD()
        Dim sqlCmd = Current.Sql.NewSqlCommand("dbo.UK_PD_SELECT", CommandType.StoredProcedure)
        With sqlCmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PS_ID", _ps_id)
        End With
        Dim info = Sql.ExecuteQuery(sqlCmd)
        If info.Status <> ExecuteCommandStatus.SUCCESSFULL Then
            Message.Error("Произошла ошибка при считывании информации ПД из базы данных.", info.Error, Text)
        Else
            Me.FillPD(info.DT)
        End If
    End Sub
    ''' <summary>
    ''' Loads the contract totals computed by the procedure straight into gridSaldo.
    ''' </summary>
    Private Sub ReadSaldo()
        Dim sqlCmd = Current.Sql.NewSqlCommand("dbo.PS_SALDO_138", CommandType.StoredProcedure)
        With sqlCmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PS_ID", _ps_id)
        End With
        Dim info = Sql.ExecuteQuery(sqlCmd)
        If info.Status <> ExecuteCommandStatus.SUCCESSFULL Then
            Message.Error("Произошла ошибка при считывании итоговых данных по контракту из базы данных.", info.Error, Text)
        Else
            gridSaldo.UpdateDataSource(info.DT)
        End If
    End Sub
    ''' <summary>
    ''' The procedure returns two tables, which fill the two section IV grids in that order.
    ''' </summary>
    Private Sub ReadViolations()
        Dim sqlCmd = Current.Sql.NewSqlCommand("dbo.UK_RIV_SELECT", CommandType.StoredProcedure)
        With sqlCmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PS_ID", _ps_id)
        End With
        Dim info = Sql.ExecuteQuery(sqlCmd)
        If info.Status <> ExecuteCommandStatus.SUCCESSFULL Then
            Message.Error("Произошла ошибка при считывании информации IV раздела ВБК.", info.Error, Text)
        Else
            gridVIOLATIONS_IV_I.UpdateDataSource(info.DS.Tables(0))
            gridVIOLATIONS_IV_II.UpdateDataSource(info.DS.Tables(1))
        End If
    End Sub
    ''' <summary>
    ''' Table 0 fills gridES and table 1 fills gridEC, so the procedure's result order must match.
    ''' </summary>
    Private Sub Read4512U()
        Dim sqlCmd = Current.Sql.NewSqlCommand("dbo.UK_U4512_SELECT", CommandType.StoredProcedure)
        With sqlCmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PS_ID", _ps_id)
        End With
        Dim info = Sql.ExecuteQuery(sqlCmd)
        If info.Status <> ExecuteCommandStatus.SUCCESSFULL Then
            Message.Error("Произошла ошибка при считывании информации о передаче в рамках 4512-У из базы данных.", info.Error, Text)
        Else
            gridES.UpdateDataSource(info.DS.Tables(0))
            gridEC.UpdateDataSource(info.DS.Tables(1))
        End If

    End Sub
    ''' <summary>
    ''' Both country combos show the same reference list, one sorted by KOD and one by NAMES.
    ''' </summary>
    Private Sub FillKODS()
        Dim sqlCmd = Current.Sql.NewSqlCommand("dbo.OKSMT_SELECT", CommandType.StoredProcedure)
        Dim info = Sql.ExecuteQuery(sqlCmd)
        If info.Status = ExecuteCommandStatus.SUCCESSFULL Then
            Dim bs As New BindingSource(info.DT, "")
            bs.Sort = "KOD ASC"
            cmbP_KODS.DataSource = bs

            ' The name-sorted source wraps a copy of the table. Each combo then has its own sort
            ' order and position instead of sharing one view.
            Dim bs_name As New BindingSource(info.DT.Copy, "")
            bs_name.Sort = "NAMES ASC"
            cmbP_KODS_Name.DataSource = bs_name
        Else
            Message.Error("Ошибка чтения справочника стран мира.", info.Error, Text)
        End If
    End Sub
    ''' <summary>
    ''' Order matters. The lookup lists and signature sources are filled first, then the resident
    ''' type is read, then ResetControls runs, then ReadUKInfo loads the stored contract. Add mode
    ''' defaults are applied last and overwrite what was loaded.
    ''' </summary>
    Sub New(action As BCCAS.Action, resident_id As Integer, Optional ps_id As Integer = 0)
        InitializeComponent()
        _userOperation = action
        _resident_id = resident_id
        _ps_id = ps_id

        FillKodContract()

        FillResidentTypes()
        Fillcmb7_2()
        FilltabSignatures()
        FillKODS()

        'Получаем тип резидента для использования при заполнении Общих сведений о внешнеторговом контракте 
        sResidentType = Read_PR_Residents_by_ID(_resident_id).Trim()

        ResetControls(Me)

        ReadUKInfo()

        If _userOperation = Action.Add Then
            tbNAMEB_OFORM.Text = gBankName
            tbD_UK.Text = Format(gBaseDate, "dd.MM.yyyy")
            ' gBankRegNumber must be at least 9 characters long. Example: "1234/5678" gives "1234"
            ' and "5678", and the character at index 4 is skipped.
            tbRegN1.Text = gBankRegNumber.Substring(0, 4)
            tbRegN2.Text = gBankRegNumber.Substring(5, 4)

            'Устанавливаем тип резидента, полученный из учетной записи Резидента 
            If sResidentType.Length > 0 Then
                ' FindString returns -1 when no item starts with the stored type, which leaves the
                ' combo without a selection.
                cmbPR_RES.SelectedIndex = cmbPR_RES.FindString(sResidentType)
            Else
                cmbPR_RES.SelectedIndex = -1
            End If

            ' Resident details are pulled in automatically only for a new contract. Otherwise they
            ' come from the stored contract.
            FilltabResidentDetails()

            ' A new contract starts with one transfer row carrying PEREVOD_ID 1 and the current
            ' bank's registration number. gridPerevod_Check requires exactly this for the first
            ' and last rows.
            FillFirstRowPerevod()

            ' Zero ids mean that no agreement is linked yet for a new contract.
            _dog_id = 0
            _dog_npp = 0
            cmbContractCode.Focus()
        End If

        'AddHandlers for Keys
        Me.AddHandlerKeyDown(Me)
    End Sub
    ''' <summary>
    ''' False by default. When True, Load treats the contract as closed: it switches to view mode
    ''' and hides or disables the edit buttons.
    ''' </summary>
    Dim _pr_close As Boolean = False
    Dim _dog_type As String = ""
    ''' <summary>
    ''' Applies mode- and rights-dependent UI state after the constructor has loaded the data. It
    ''' reads _pr_close and the authorisation and load dates already placed in the text boxes.
    ''' </summary>
    Private Sub FrmUK_Contract_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        FillSections()
        ' Example: in Edit mode with Edit rights and _pr_close False, the title is the editing
        ' one. If _pr_close is True, the title is the view one plus a "closed" suffix.
        Me.Text = If(_userOperation = Action.Add, "Добавление учтённого контракта",
            If(Not _pr_close AndAlso MDI.IsAccess(MDI.MDIForm.UK, Security.User.Access.Edit), "Редактирование учтённого контракта", "Просмотр учтённого контракта" & If(_pr_close, " (информация закрыта для редактирования)", "")))
        btnSave.Text = If(_userOperation = Action.Add, "Добавить", "Сохранить")
        ' Save is enabled for Add only with Create rights, and for Edit only with Edit rights on a
        ' contract that is not closed.
        btnSave.Enabled = (_userOperation = Action.Add AndAlso MDI.IsAccess(MDI.MDIForm.UK, Security.User.Access.Create)) Or (_userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.UK, Security.User.Access.Edit) AndAlso Not _pr_close)
        ' The caption toggles by whether tbD_AUTHORISE holds a date. The button is usable only in
        ' Edit mode, with Edit rights, once tbD_LOAD is filled.
        btnAuthor.Text = If(tbD_AUTHORISE.Text.Length > 0, "Отменить авторизацию", "Авторизовать")
        btnAuthor.Enabled = (_userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.UK, Security.User.Access.Edit) AndAlso tbD_LOAD.Text.Length > 0)

        ' Transfer and re-registration edit buttons are hidden while adding, because those rows
        ' belong to an existing contract.
        If _userOperation = Action.Add Then
            btnAddPerevod.Visible = False
            btnEditPerevod.Visible = False
            btnRemovePerevod.Visible = False
            btnUpPerevod.Visible = False
            btnDownPerevod.Visible = False
            btnAddPereof.Visible = False
            btnEditPereof.Visible = False
            btnRemovePereof.Visible = False
        Else
            ' A closed contract, or a user without Edit rights, gets every editing button for
            ' agreements, transfers, payments and both ПД grids hidden or disabled.
            If _pr_close Or Not MDI.IsAccess(MDI.MDIForm.UK, Security.User.Access.Edit) Then
                btnFillResidentDetails.Enabled = False
                btnDogovorSelect.Enabled = False
                btnAddDogovor.Enabled = False
                btnEditDogovor.Enabled = False
                BtnClrDogovor.Enabled = False
                btnAddPerevod.Visible = False
                btnEditPerevod.Visible = False
                btnRemovePerevod.Visible = False
                btnUpPerevod.Visible = False
                btnDownPerevod.Visible = False
                btnAddPereof.Visible = False
                btnEditPereof.Visible = False
                btnRemovePereof.Visible = False
                btnAddOplata.Visible = False
                btnEditOplata.Visible = False
                btnRemoveOplata.Visible = False
                btnAddPD.Visible = False
                btnEditPD.Visible = False
                btnRemovePD.Visible = False
                btnEditPD_Dop.Visible = False
                btnRemovePD_Dop.Visible = False
            End If
        End If


        SetLabelsBold(Me)
        ' Clears the violations dataset each time the form loads.
        DS_VIOLATIONS_PS_MOD.Clear()

        Call DailyTransferEnabled()

        ' Audit users keep view access, but the request-related controls are disabled.
        If Current.User.IsAUDIT Then
            btnU172Check.Enabled = False                'Кнопка "Проверить период предоставления справки".
            cmbU172InfoResult.Enabled = False           'Результат направления запросов (Комбик на первой вкладке).
            btnU172CreateRequest.Enabled = False        'Запрос на предоставление справки о валютных операциях/справки (Кнопка на второй вкладке).
            mnuRequestDelete.Enabled = False            'Кнопка "Удаление" из Контекстного меню.
        End If

        mnuSum.DropDown = cntMnuSum

        'Раскраска Платежей из переводных ВБК зелёным цветом
        Dim legend = New Dictionary(Of Color, String)
        legend.Add(Color.Black, "Платежи")
        legend.Add(Color.Green, "Платежи из переводной ВБК")
        gridOplata.Legend = legend
        ' The colour is decided per row from the formatted OPLATA_TYPE. Only "1" gives green, and
        ' any other value, including empty, gives black.
        gridOplata.GetRowColor = Function(index As Integer) As Color
                                     If gridOplata.Item("OPLATA_TYPE", index).FormattedValue = "1" Then
                                         Return Color.Green
                                     Else
                                         Return Color.Black
                                     End If
                                 End Function

        'Раскраска ПД из переводных ВБК зелёным цветом
        Dim legend_pd = New Dictionary(Of Color, String)
        legend_pd.Add(Color.Black, "Подтверждающие документы")
        legend_pd.Add(Color.Green, "Подтверждающие документы из переводной ВБК")
        gridPD.Legend = legend_pd
        gridPD.GetRowColor = Function(index As Integer) As Color
                                 If gridPD.Item("PD_TYPE", index).FormattedValue = "1" Then
                                     Return Color.Green
                                 Else
                                     Return Color.Black
                                 End If
                             End Function

        'Раскраска ПД из переводных ВБК зелёным цветом
        gridPD_Dop.Legend = legend_pd
        gridPD_Dop.GetRowColor = Function(index As Integer) As Color
                                     If gridPD_Dop.Item("II_PD_TYPE", index).FormattedValue = "1" Then
                                         Return Color.Green
                                     Else
                                         Return Color.Black
                                     End If
                                 End Function
    End Sub
    Private Sub FillPerevod(ByVal DT As DataTable)
        gridPerevod.UpdateDataSource(DT)
    End Sub
    ''' <summary>
    ''' Adds the first transfer row with only the id and the current bank's registration number set.
    ''' All dates, the closing basis and the link ids are DBNull.
    ''' </summary>
    Private Sub FillFirstRowPerevod()
        Dim row As New Dictionary(Of String, Object) From {
            {"PEREVOD_ID", 1},
            {"REGNB", gBankRegNumber},
            {"D_OFORM_PEREVOD", DBNull.Value},
            {"D_CLOSE", DBNull.Value},
            {"O_CLOSE", DBNull.Value},
            {"UNI_ID", DBNull.Value},
            {"MIGRATE_SURROGAT", DBNull.Value}
        }
        gridPerevod.AddRow(row)
    End Sub
    ''' <summary>
    ''' Validates the transfer grid and returns False on the first failing rule, after showing a
    ''' message and switching to the transfer tab on that row. Example with three rows: row 1 must
    ''' have no acceptance date, and rows 2 and 3 must have one. Rows 1 and 2 need a closing basis
    ''' and closing date. Row 3 must carry the current bank's number and pass
    ''' Check_ResidentDetails_8.
    ''' </summary>
    Private Function gridPerevod_Check() As Boolean
        ' Kept outside the loop so the catch block can select the row that failed.
        Dim rowIndex As Integer = 0
        Try
            For Each row As DataGridViewRow In gridPerevod.Rows

                rowIndex = row.Index
                If row.Index = 0 AndAlso row.Cells("D_OFORM_PEREVOD").FormattedValue.ToString().Trim().Length > 0 Then
                    Throw (New Exception("Дата принятия на обслуживание контракта при его переводе в первой строке должна отсутствовать."))
                ElseIf row.Index > 0 AndAlso row.Cells("D_OFORM_PEREVOD").FormattedValue.ToString().Trim().Length = 0 Then
                    Throw (New Exception("Укажите дату принятия на обслуживание контракта при его переводе в строке №" & (row.Index + 1).ToString & " ."))
                End If

                ' Closing data is required on every row except the last, and only when there is
                ' more than one row. A single row is never checked for closing data.
                If gridPerevod.RowCount > 1 AndAlso row.Index <> gridPerevod.RowCount - 1 Then
                    If row.Cells("O_CLOSE").FormattedValue.ToString.Trim().Length = 0 Then
                        Throw (New Exception("Должно быть заполнено основание снятия с учёта контракта."))
                    End If
                    If row.Cells("D_CLOSE").FormattedValue.ToString.Trim().Length = 0 Then
                        Throw (New Exception("Должна быть заполнена дата снятия с учёта контракта."))
                    End If
                End If

                If row.Index = gridPerevod.RowCount - 1 Then
                    If row.Cells("REGNB").FormattedValue.ToString <> BCCAS.Current.Bank.REGNB Then
                        Throw (New Exception("В строке №" & (row.Index + 1).ToString & " должен быть указан регистрационный / порядковый номер текущего Банка: " & BCCAS.Current.Bank.REGNB & " ."))
                    End If
                    If Not Check_ResidentDetails_8(row.Cells("O_CLOSE").FormattedValue.ToString, row.Cells("D_CLOSE").FormattedValue.ToString) Then
                        ' This failure returns directly without passing through the catch, so no
                        ' warning is shown here. The form switches to the resident details tab
                        ' instead of the transfer tab.
                        Me.tabs.SelectedTab = Me.tabResidentDetails_8 : Return False
                    End If
                End If
            Next
        Catch ex As Exception
            ' An exception with an empty message still moves to the failing row but shows no
            ' warning.
            If Not String.IsNullOrEmpty(ex.Message) Then Message.Warning(ex.Message, Me.Text)
            Me.tabs.SelectedTab = Me.tabPerevodInfo : Me.gridPerevod.SetCurrentRow(rowIndex)
            Return False
        End Try

        Return True
    End Function

    Dim DS_VIOLATIONS As New DataSet
    Dim listDeleteMOD_ID As New List(Of Integer)
    Dim listDeletePS_THIRD_PARTY_ID As New List(Of Integer)

    Dim currentTabs As New Dictionary(Of Integer, Windows.Forms.TabPage)
End Class

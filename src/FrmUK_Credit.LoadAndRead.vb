' Loads a credit contract record into this form from stored procedures and binds the results to
' its grids, combo boxes and text boxes. The constructor fills the lookup lists first, then reads
' the saved contract. After that it either seeds defaults for a new record or loads the currency
' combo for an existing one. The Load handler then sets the title, button states and grid row
' colours from the action, the user's access rights and the _pr_close flag. The transh handlers
' open a dialog that is given the transh grid. gridPerevod_Check validates the transfer history
' rows before saving.
Imports ELSANOR.Common
Imports BCCAS.Data
Imports BCCAS.Message
Imports BCCAS.Security
Imports BCCAS.TryConvert
Imports BCCAS

Partial Public Class FrmUK_Credit

    Private Sub FilltabResidentDetails()
        ' Reads the client's details by bank, resident and gUserNSet. Only the first returned row
        ' is used to fill the name, address and registration boxes.
        Dim sqlQuery As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.RESIDENTS_SELECT_BY_ID", CommandType.StoredProcedure)
        With sqlQuery.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@NSET", gUserNSet)
        End With
        Dim execute As ExecuteQueryInfo = Sql.ExecuteQuery(sqlQuery)

        If execute.Status <> ExecuteCommandStatus.Success Then
            ' On failure the boxes keep their previous text and CheckAddress is skipped.
            [Error]("Ошибка чтения информации Клиента Банка.", execute.Error, Text)
            Exit Sub
        End If

        With execute.DT.Rows(0)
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
            ' Empty date columns become "" before being passed on. Otherwise dates are formatted
            ' as dd.MM.yyyy, so 5 March 2020 is passed as "05.03.2020". GetPS14RegDate138I picks
            ' the text shown, based on the TYPE column.
            tbDGR.Text = FrmRESIDENT.GetPS14RegDate138I(.Item("TYPE").ToString,
                                                        If(IsDBNull(.Item("DGR")), "", Format(.Item("DGR"), "dd.MM.yyyy")),
                                                        If(IsDBNull(.Item("DGREG")), "", Format(.Item("DGREG"), "dd.MM.yyyy")))
            tbINN.Text = .Item("INN").ToString
            tbKPP.Text = .Item("KPP").ToString
        End With

        ' Runs only after all address boxes are filled, because it works from their current
        ' contents.
        CheckAddress()
    End Sub

    ''' <summary>
    ''' Reads the contract identified by _dog_id and _dog_npp. Passing True refreshes only the
    ''' partner list and leaves the contract fields untouched.
    ''' </summary>
    Private Sub ReadDogovor(Optional fillonlypartners As Boolean = False) '_dog_id, _dog_npp
        Dim sqlQuery As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.UK_DOGOVOR_SELECT", CommandType.StoredProcedure)
        With sqlQuery.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@DOG_ID", _dog_id)
            .AddWithValue("@DOG_NPP", _dog_npp)
        End With
        Dim execute As ExecuteQueryInfo = Sql.ExecuteQuery(sqlQuery)

        If execute.Status = ExecuteCommandStatus.Success Then
            ' Contract fields come from the first row of the first result table, and partners come
            ' from the second table.
            If Not fillonlypartners Then FillDogovorInfo(execute.DS.Tables(0).Rows(0))
            FillPartners(execute.DS.Tables(1))
        Else
            [Error]("Ошибка чтения информации нерезидента (нерезидентов).", execute.Error, Text)
        End If

    End Sub

    ''' <summary>
    ''' Fills the client signer combos and the bank signer combo from two separate procedures. A
    ''' failure in the first query does not stop the second one.
    ''' </summary>
    Private Sub FilltabSignatures()
        'Заполняем комбобоксы ФИО Уполномоченных лиц клиента
        Dim sqlQuery As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.UPOLNOMR_SELECT", CommandType.StoredProcedure)
        With sqlQuery.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            ' The "*" marker is sent only when adding. For edit and view, NULL is sent.
            .AddWithValue("@BLOCK", If(_userOperation = Action.Add, "*", DBNull.Value))
        End With
        Dim execute As ExecuteQueryInfo = Sql.ExecuteQuery(sqlQuery)

        If execute.Status = ExecuteCommandStatus.Success Then
            cmbFIOUpolnomR1.DataSource = execute.DT
            ' The second combo gets its own copy of the table so it does not share the first
            ' combo's binding position. Otherwise, picking a signer in one box would move the
            ' other.
            cmbFIOUpolnomR2.DataSource = execute.DT.Copy()
        Else
            [Error]("Ошибка чтения информации уполномоченных лиц Клиента Банка.", execute.Error, Text)
        End If

        'Заполняем комбобоксы ФИО Уполномоченных лиц Банка
        sqlQuery = Current.Sql.NewSqlCommand("dbo.UPOLNOMB_SELECT_181", CommandType.StoredProcedure)
        With sqlQuery.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            ' In Add mode the bank signer query gets a block status of 0 and the "*" marker. In
            ' other modes both are NULL.
            .AddWithValue("@BLOCK_STATUS", If(_userOperation = Action.Add, 0, DBNull.Value))
            .AddWithValue("@PR_PS", If(_userOperation = Action.Add, "*", DBNull.Value))
        End With
        execute = Sql.ExecuteQuery(sqlQuery)

        If execute.Status = ExecuteCommandStatus.Success Then
            cmbFIOUpolnomB.DataSource = execute.DT
        Else
            [Error]("Ошибка чтения информации уполномоченных лиц Банка.", execute.Error, Text)
        End If
    End Sub

    ''' <summary>
    ''' The procedure returns eight tables in a fixed order, and each table goes to its own filler.
    ''' Changing the order in the procedure would feed the wrong data to each grid.
    ''' </summary>
    Private Sub ReadUKInfo()
        Dim sqlQuery As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.UK_INFO_SELECT_BY_ID", CommandType.StoredProcedure)
        With sqlQuery.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PS_ID", _ps_id)
        End With
        Dim execute As ExecuteQueryInfo = Sql.ExecuteQuery(sqlQuery)

        If execute.Status = ExecuteCommandStatus.Success Then
            ' The contract header is filled only when a row exists. The other seven fillers run
            ' even when their tables are empty.
            If execute.DS.Tables(0).Rows.Count > 0 Then Fill_PS(execute.DS.Tables(0).Rows(0))
            FillPartners(execute.DS.Tables(1))
            FillPerevod(execute.DS.Tables(2))
            FillPereof(execute.DS.Tables(3))
            FillThirdParty(execute.DS.Tables(4))
            FillTransh(execute.DS.Tables(5))
            FillGrafVozvr(execute.DS.Tables(6))
            FillZaim(execute.DS.Tables(7))
        Else
            [Error]("Произошла ошибка при считывании информации учтённого договора из базы данных.", execute.Error, Me.Text)
        End If

    End Sub

    ''' <summary>
    ''' Loads payments for the current _ps_id. On failure the payment grid is left as it was.
    ''' </summary>
    Private Sub ReadOplata()
        Dim sqlQuery As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.UK_OPLATA_SELECT", CommandType.StoredProcedure)
        With sqlQuery.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PS_ID", _ps_id)
        End With
        Dim execute As ExecuteQueryInfo = Sql.ExecuteQuery(sqlQuery)

        If execute.Status <> ExecuteCommandStatus.Success Then
            [Error]("Произошла ошибка при считывании информации платежей из базы данных.", execute.Error, Me.Text)
            Exit Sub
        End If

        FillOplata(execute.DT)
    End Sub

    ''' <summary>
    ''' Loads the supporting documents for the current _ps_id. On failure FillPD is not called.
    ''' </summary>
    Private Sub ReadPD()
        Dim sqlQuery As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.UK_PD_SELECT", CommandType.StoredProcedure)
        With sqlQuery.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PS_ID", _ps_id)
        End With
        Dim execute As ExecuteQueryInfo = Sql.ExecuteQuery(sqlQuery)

        If execute.Status <> ExecuteCommandStatus.Success Then
            [Error]("Произошла ошибка при считывании информации ПД из базы данных.", execute.Error, Me.Text)
            Exit Sub
        End If

        FillPD(execute.DT)
    End Sub

    ''' <summary>
    ''' Loads the principal debt calculation straight into gridZadol without further processing.
    ''' </summary>
    Private Sub ReadZadol()
        Dim sqlQuery As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_ZADOL_138", CommandType.StoredProcedure)
        With sqlQuery.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PS_ID", _ps_id)
        End With
        Dim execute As ExecuteQueryInfo = Sql.ExecuteQuery(sqlQuery)

        If execute.Status <> ExecuteCommandStatus.Success Then
            [Error]("Произошла ошибка при считывании данных о расчёте задолженности по основному долгу.", execute.Error, Me.Text)
            Exit Sub
        End If

        gridZadol.UpdateDataSource(execute.DT)
    End Sub

    ''' <summary>
    ''' The procedure returns two tables, one for each part of the violations section. They go to
    ''' their two grids in that order.
    ''' </summary>
    Private Sub ReadViolations()
        Dim sqlQuery As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.UK_RIV_SELECT", CommandType.StoredProcedure)
        With sqlQuery.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PS_ID", _ps_id)
        End With
        Dim execute As ExecuteQueryInfo = Sql.ExecuteQuery(sqlQuery)

        If execute.Status <> ExecuteCommandStatus.Success Then
            [Error]("Произошла ошибка при считывании информации V раздела ВБК.", execute.Error, Me.Text)
            Exit Sub
        End If
        gridVIOLATIONS_V_I.UpdateDataSource(execute.DS.Tables(0))
        gridVIOLATIONS_V_II.UpdateDataSource(execute.DS.Tables(1))
    End Sub

    ''' <summary>
    ''' The first result table goes to gridES and the second to gridEC.
    ''' </summary>
    Private Sub Read4512U()
        Dim sqlQuery As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.UK_U4512_SELECT", CommandType.StoredProcedure)
        With sqlQuery.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PS_ID", _ps_id)
        End With
        Dim execute As ExecuteQueryInfo = Sql.ExecuteQuery(sqlQuery)

        If execute.Status <> ExecuteCommandStatus.Success Then
            [Error]("Произошла ошибка при считывании информации о передаче в рамках 4512-У из базы данных.", execute.Error, Me.Text)
            Exit Sub
        End If

        gridES.UpdateDataSource(execute.DS.Tables(0))
        gridEC.UpdateDataSource(execute.DS.Tables(1))
    End Sub

    ''' <summary>
    ''' Fills the country code combo and the country name combo from the same lookup.
    ''' </summary>
    Private Sub FillKODS()
        Dim sqlQuery As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.OKSMT_SELECT", CommandType.StoredProcedure)
        Dim execute As ExecuteQueryInfo = Sql.ExecuteQuery(sqlQuery)

        If execute.Status = ExecuteCommandStatus.Success Then
            ' Each combo gets its own BindingSource over its own table. This lets one list sort by
            ' KOD and the other by NAMES independently.
            Dim bs = New BindingSource(execute.DT, "")
            bs.Sort = "KOD ASC"
            cmbP_KODS.DataSource = bs
            Dim bs2 = New BindingSource(execute.DT.Copy, "")
            bs2.Sort = "NAMES ASC"
            cmbP_KODS_Name.DataSource = bs2

        Else
            [Error]("Ошибка чтения справочника стран мира.", execute.Error, Text)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the initial debt code list for a contract type. A type of 0 is sent as NULL.
    ''' </summary>
    Private Sub FillTypesInitialDebt(TypeDog As Integer)
        Dim sqlQuery As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.TYPES_INITIAL_DEBT_SELECT", CommandType.StoredProcedure)
        With sqlQuery.Parameters
            .AddWithValue("@TYPE_DOG", If(TypeDog = 0, DBNull.Value, TypeDog))
        End With


        Dim execute As ExecuteQueryInfo = Sql.ExecuteQuery(sqlQuery)

        If execute.Status = ExecuteCommandStatus.Success Then
            ' Items are plain strings rather than bound rows. A leading empty item allows clearing
            ' the choice, and each entry reads "KOD - NAME_KOD", for example code 01 with name X
            ' gives "01 - X".
            cmbINITIAL_DEBT_KOD.Items.Clear()
            cmbINITIAL_DEBT_KOD.Items.Add("")
            For Each dr As DataRow In execute.DT.Rows
                cmbINITIAL_DEBT_KOD.Items.Add(dr("KOD").ToString + " - " + dr("NAME_KOD").ToString)
            Next
            ' Leaves nothing selected after a rebuild, so an old choice never carries over to a
            ' different type's list.
            cmbINITIAL_DEBT_KOD.SelectedIndex = -1
        Else
            [Error]("Ошибка чтения кодов основания возникновения задолженности.", execute.Error, "")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Stores the action, resident and contract ids before anything reads them. ps_id defaults to 0
    ''' when not given.
    ''' </summary>
    Public Sub New(ByVal action As Action, ByVal resident_id As Integer, Optional ps_id As Integer = 0)
        InitializeComponent()

        _userOperation = action
        _resident_id = resident_id
        _ps_id = ps_id

        ' The lookup lists are filled before ResetControls and ReadUKInfo. This way the saved
        ' values have list entries to match when the record is loaded.
        FillKodContract()

        FillResidentTypes()

        FillLIBOR("")

        FilltabSignatures()

        FillKODS()

        FillTypesInitialDebt(0)

        ' Read early because the Add branch below uses it to preselect the residency combo.
        sResidentType = Read_PR_Residents_by_ID(_resident_id).Trim()

        ResetControls(Me)

        ' Runs in both modes; in Add mode it uses the ps_id passed to the constructor, which
        ' defaults to 0.
        ReadUKInfo()

        'Действия, выполняемые при иницилизации формы
        If _userOperation = Action.Add Then
            tbNAMEB_OFORM.Text = gBankName
            tbD_UK.Text = Format(gBaseDate, "dd.MM.yyyy")
            ' Splits the bank registration number into two four-character parts, skipping the
            ' character at index 4. For example, "1234/5678" gives "1234" and "5678". The string
            ' must have at least 9 characters or Substring throws.
            tbRegN1.Text = gBankRegNumber.Substring(0, 4)
            tbRegN2.Text = gBankRegNumber.Substring(5, 4)


            'Устанавливаем значения по умолчанию
            If sResidentType.Length > 0 Then
                ' FindString returns -1 when no item starts with the text, which leaves the combo
                ' empty.
                cmbPR_RES.SelectedIndex = cmbPR_RES.FindString(sResidentType)
            Else
                cmbPR_RES.SelectedIndex = -1
            End If
            FilltabResidentDetails()
            ' Seeds the transfer history with a first row for this bank, which gridPerevod_Check
            ' later validates.
            FillFirstRowPerevod()
            ' Clears the contract reference so that nothing from ReadUKInfo counts as a chosen
            ' contract in a new record.
            _dog_id = 0
            _dog_npp = 0
            _dog_valk = ""
            cmbContractCode.Focus()
        Else
            PSVALWReadForCmb(_resident_id, _ps_id, cmbF2_R62_G1)
            ' Taken after ReadUKInfo has run, so it reflects the currency text in tbKVALK at that
            ' point.
            _dog_valk = tbKVALK.Text.Trim
        End If

        ' Called last so that key handlers are attached to every control created and filled above.
        AddHandlerKeyDown(Me)

    End Sub

    ''' <summary>
    ''' Only declared with a default here. _pr_close marks the record as closed, and Load reads it
    ''' for the title, save button and edit buttons.
    ''' </summary>
    Private _dog_type As String = ""
    Private _pr_close As Boolean = False

    Private Sub FrmUK_Credit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FillSections()

        'Устанавливаем Тайтл формы в зависимости от действия (добавление / редактирование)
        Me.Text = If(
            _userOperation = Action.Add,
        "Добавление учтённого договора",
        If(Not _pr_close AndAlso MDI.IsAccess(MDI.MDIForm.UK, User.Access.Edit),
        "Редактирование учтённого договора",
        "Просмотр учтённого договора" + If(_pr_close, " (информация закрыта для редактирования)", "")
                ))

        btnSave.Text = If(_userOperation = Action.Add, "Добавить", "Сохранить")

        ' Saving is allowed for Add with Add rights, or for Edit with Edit rights on an open
        ' record. View mode never enables it.
        btnSave.Enabled = ((_userOperation = Action.Add AndAlso MDI.IsAccess(MDI.MDIForm.UK, User.Access.Add)) _
                            Or (_userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.UK, User.Access.Edit) AndAlso Not _pr_close))

        ' The caption toggles between authorise and cancel, depending on whether an authorisation
        ' date is shown.
        btnAuthor.Text = If(tbD_AUTHORISE.Text.Length > 0, "Отменить авторизацию", "Авторизовать")
        ' Authorisation needs Edit mode, Edit rights and a non-empty load date, whatever the
        ' _pr_close flag is.
        btnAuthor.Enabled = (_userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.UK, User.Access.Edit)) AndAlso
                          tbD_LOAD.Text.Length > 0

        ' In Add mode only the transfer and re-registration row buttons are hidden. The read-only
        ' branch below applies only to non-Add actions.
        If _userOperation = Action.Add Then
            btnAddPerevod.Visible = False
            btnEditPerevod.Visible = False
            btnRemovePerevod.Visible = False
            btnUpPerevod.Visible = False
            btnDownPerevod.Visible = False

            btnAddPereof.Visible = False
            btnEditPereof.Visible = False
            btnRemovePereof.Visible = False

        ElseIf _pr_close Or Not MDI.IsAccess(MDI.MDIForm.UK, User.Access.Edit) Then

            ' For closed records or users without Edit rights, contract selection buttons are
            ' disabled and every grid editing button is hidden.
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


            btnTranshAdd.Visible = False
            btnTranshEdit.Visible = False
            btnTranshRemove.Visible = False

            btnGrafAdd.Visible = False
            btnGrafEdit.Visible = False
            btnGrafRemove.Visible = False

            btnZaimAdd.Visible = False
            btnZaimEdit.Visible = False
            btnZaimRemove.Visible = False

            btnAddOplata.Visible = False
            btnEditOplata.Visible = False
            btnRemoveOplata.Visible = False

            btnAddPD.Visible = False
            btnEditPD.Visible = False
            btnRemovePD.Visible = False
        End If

        SetLabelsBold(Me)

        'Очищаем таблицу нарушений
        DS_VIOLATIONS_PS_MOD.Clear()
        ' Runs after the violations table is cleared.
        DailyTransferEnabled()

        mnuSum.DropDown = cntMnuSum

        Dim legend As New Dictionary(Of Color, String)
        legend.Add(Color.Black, "Платежи")
        legend.Add(Color.Green, "Платежи из переводной ВБК")
        gridOplata.Legend = legend
        ' Rows are coloured per index when drawn. Green marks rows whose formatted OPLATA_TYPE is
        ' the text "1", matching the legend entry.
        gridOplata.GetRowColor =
        Function(index As Integer) As Color
            If gridOplata("OPLATA_TYPE", index).FormattedValue = "1" Then
                Return Color.Green
            Else
                Return Color.Black
            End If
        End Function

        Dim legendPD As New Dictionary(Of Color, String)
        legendPD.Add(Color.Black, "Подтверждающие документы")
        legendPD.Add(Color.Green, "Подтверждающие документы из переводной ВБК")
        gridPD.Legend = legendPD
        gridPD.GetRowColor =
        Function(index As Integer) As Color
            ' The same scheme applies to documents, but here the marker value is the text "3" in
            ' PD_TYPE.
            If gridPD("PD_TYPE", index).FormattedValue = "3" Then
                Return Color.Green
            Else
                Return Color.Black
            End If
        End Function

    End Sub


    ''' <summary>
    ''' The transh table is handed straight to the grid without filtering.
    ''' </summary>
    Private Sub FillTransh(DT As DataTable)
        gridTransh.UpdateDataSource(DT)
    End Sub

    Private Function gridTransh_Check() As Boolean
    End Function

    Private Sub gridTransh_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridTransh.CellDoubleClick
        If gridTransh.CurrentRow Is Nothing Then Exit Sub

        ' The dialog gets the grid itself and the contract currency text, not a copy of the row.
        Dim transhform As New FrmUK_Transh(Action.Edit, gridTransh, tbKVALK.Text)
        transhform.ShowDialog()
    End Sub

    Private Sub gridTransh_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridTransh.CurrentCellChanged
        If gridTransh.CurrentRow Is Nothing Then Exit Sub

        ' All three buttons are enabled first. Edit and Remove are then turned off again when the
        ' grid has no rows.
        btnTranshAdd.Enabled = True
        btnTranshEdit.Enabled = True
        btnTranshRemove.Enabled = True

        If gridTransh.RowCount = 0 Then
            btnTranshEdit.Enabled = False
            btnTranshRemove.Enabled = False
        End If
    End Sub

    Private Sub btnTranshAdd_Click(sender As Object, e As EventArgs) Handles btnTranshAdd.Click
        Dim transhform As New FrmUK_Transh(Action.Add, gridTransh, tbKVALK.Text)
        transhform.ShowDialog()

    End Sub

    Private Sub btnTranshEdit_Click(sender As Object, e As EventArgs) Handles btnTranshEdit.Click
        If gridTransh.CurrentRow Is Nothing Then Exit Sub

        Dim transhform As New FrmUK_Transh(Action.Edit, gridTransh, tbKVALK.Text)
        transhform.ShowDialog()
    End Sub

    Private Sub btnTranshRemove_Click(sender As Object, e As EventArgs) Handles btnTranshRemove.Click
        If gridTransh.CurrentRow Is Nothing Then Exit Sub

        ' The row is removed for any answer other than No.
        If Question("Удалить информацию о сумме и сроке привлечения (предоставления) транша?", "", True) <> DialogResult.No Then
            gridTransh.RemoveCurrentRow()
        End If
    End Sub

    Private Sub FillPerevod(DT As DataTable)
        gridPerevod.UpdateDataSource(DT)
    End Sub

    ''' <summary>
    ''' The first row always uses transfer id 1 and this bank's registration number, with every
    ''' other column set to NULL. The first-row rule in gridPerevod_Check requires D_OFORM_PEREVOD
    ''' to stay empty here.
    ''' </summary>
    Private Sub FillFirstRowPerevod()
        'Заполняет первую строку таблицы перевода
        Dim pereProperty As New Dictionary(Of String, Object) From
            {
                {"PEREVOD_ID", 1},                          'перевода
                {"REGNB", gBankRegNumber},                'регистрационный / порядковый номер Банка, осуществлявшего перевод ВБК при ее переводе
                {"D_OFORM_PEREVOD", DBNull.Value},                           'дата принятия на обслуживание ВБК
                {"D_CLOSE", DBNull.Value},                           'дата снятия с учета ВБК
                {"O_CLOSE", DBNull.Value},                           'основание снятия с учета ВБК
                {"UNI_ID", DBNull.Value},                          'номер ВБК
                {"MIGRATE_SURROGAT", DBNull.Value}                          'Суррогатная пара для миграции данных'
            }

        gridPerevod.AddRow(pereProperty)

    End Sub

    ''' <summary>
    ''' Checks rows in order and stops at the first broken rule. rowindex records the row being
    ''' checked, so the catch block can move the cursor to that row.
    ''' </summary>
    Private Function gridPerevod_Check() As Boolean
        Dim rowindex As Integer = 0

        Try
            For Each row As DataGridViewRow In gridPerevod.Rows
                rowindex = row.Index

                ' The first row must not have an acceptance date, and every later row must have
                ' one. In a three-row history, row 1 is blank while rows 2 and 3 carry dates.
                If row.Index = 0 AndAlso row.Cells("D_OFORM_PEREVOD").FormattedValue.ToString.Trim.Length > 0 Then
                    Throw New Exception("Дата принятия на обслуживание кредитного договора при его переводе в первой строке должна отсутствовать.")
                ElseIf row.Index > 0 AndAlso row.Cells("D_OFORM_PEREVOD").FormattedValue.ToString.Trim.Length = 0 Then
                    Throw New Exception("Укажите дату принятия на обслуживание кредитного договора при его переводе в строке №" + (row.Index + 1).ToString + " .")
                End If

                ' When there is more than one row, every row except the last one needs a close
                ' reason and a close date. In a three-row history, rows 1 and 2 must be closed and
                ' row 3 may stay open. A single row is both first and last, so it is never
                ' required to be closed.
                If gridPerevod.RowCount > 1 AndAlso Not row.Index = gridPerevod.RowCount - 1 Then
                    If row.Cells("O_CLOSE").FormattedValue.ToString.Trim.Length = 0 Then
                        Throw New Exception("Должно быть заполнено основание снятия с учёта кредитного договора.")
                    End If

                    If row.Cells("D_CLOSE").FormattedValue.ToString.Trim.Length = 0 Then
                        Throw New Exception("Должна быть заполнена дата снятия с учёта кредитного договора.")
                    End If
                End If

                ' The last row must belong to this bank. Its close fields are then checked against
                ' the client details tab.
                If row.Index = gridPerevod.RowCount - 1 Then
                    If row.Cells("REGNB").FormattedValue.ToString <> Current.Bank.REGNB Then
                        Throw New Exception("В строке №" + (row.Index + 1).ToString +
                                            " должен быть указан регистрационный / порядковый номер текущего Банка: " + Current.Bank.REGNB + " .")
                    ElseIf Not Check_ResidentDetails_8(row.Cells("O_CLOSE").FormattedValue.ToString,
                        row.Cells("D_CLOSE").FormattedValue.ToString) Then
                        Me.tabs.SelectedTab = tabResidentDetails_9
                        ' This failure returns directly without an exception, so no warning is
                        ' shown here and the tab switch to the client details tab stands.
                        Return False
                    End If

                End If
            Next
        Catch ex As Exception
            ' Every rule message is shown as a warning. Then the transfer tab is opened and the
            ' offending row is selected before returning False.
            If Not String.IsNullOrEmpty(ex.Message) Then
                Warning(ex.Message, Text)
            End If
            tabs.SelectedTab = tabPerevodInfo
            gridPerevod.SetCurrentRow(rowindex)
            Return False
        End Try

        Return True
    End Function

 End Class

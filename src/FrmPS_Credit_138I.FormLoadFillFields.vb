' Prepares the credit-contract transaction passport form (Instruction 138-I) when it opens. Load
' fills the lookup combo boxes, then branches on _userOperation. Adding a new record seeds the
' transfer grid with a starter row and zeroes the record ids. Editing loads the stored record
' through FillFields. The caption, save and authorise buttons, and the visibility of every editing
' button are then set from the operation, PrReadOnly and the user's access rights. Zadol runs a
' stored procedure and shows the debt calculation in its own grid.
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Security

Partial Public Class FrmPS_Credit_138I
    Inherits System.Windows.Forms.Form

    '--- Задолженность по оставшейся сумме долга ---
    '-----------------------------------------------

    Private Sub FrmPS_Credit_138I_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TabPS_Credit.SelectedTab = TabResidentRekvizit
        ' Disposing a tab page also removes it from its tab control, so TabNULL never appears to
        ' the user.
        TabNULL.Dispose()
        '--- Задолженность по оставшейся сумме долга ---
        FGridZadol = gridZADOL
        ' Keeping the debt grid and its edit and delete buttons in form-level fields lets code
        ' that works through FGridZadol, psbtnEdit and psbtnDelete act on this tab.
        psbtnEdit = btnEditZadol
        psbtnDelete = btnDelZadol
        '-----------------------------------------------
        tbD_PS.Text = Format(gBaseDate, "dd.MM.yyyy")
        ' gBankRegNumber must be at least 9 characters: indexes 0–3 and 5–8 are taken and index 4
        ' is skipped, so "1234/0005" gives "1234" and "0005"; a shorter value throws here.
        tbRegN1.Text = gBankRegNumber.Substring(0, 4)
        tbRegN2.Text = gBankRegNumber.Substring(5, 4)

        cmbKodContract.Items.Clear()
        ' A nonzero result from this reader ends Load at once, leaving every later combo, caption
        ' and button in its designer state.
        If Vid_KontrRead(cmbKodContract, 2) <> 0 Then Return
        ' The prompt at index 0 is selected so no real contract kind is chosen by default.
        cmbKodContract.Items.Insert(0, "< Укажите код вида кредитного договора >")
        cmbKodContract.SelectedIndex = 0
        cmbKodContract.Focus()
        FillTabPodpisi()
        cmbVID_USLUG.Items.Clear()
        If Read_VID_USLUG_DS(cmbVID_USLUG, DS_VID_USLUG, "") = 0 Then cmbVID_USLUG.SelectedIndex = -1

        cmbF2_R61_G2.Items.Clear()
        ' A failure here also stops the rest of Load.
        If LIBORRead(cmbF2_R61_G2, "") <> 0 Then Return
        cmbF2_R61_G2.SelectedIndex = -1

        ' Adding offers the combined 117-I/138-I closing reasons, while editing offers the 138-I
        ' list. ArrayOsnClosePS receives the description array that matches the list shown, so the
        ' two keep the same indexes.
        If _userOperation = Action.Add Then
            Dim i As Integer
            For i = 0 To constant.O_CLOSE_117I_and_138I.Count - 1
                cmbO_CLOSE.Items.Add(constant.O_CLOSE_117I_and_138I(i))
            Next
            cmbO_CLOSE.Text = ""
            ArrayOsnClosePS = constant.O_CLOSE_117I_and_138I_DESC
        Else
            Dim i As Integer
            For i = 0 To constant.O_CLOSE_138I.Count - 1
                cmbO_CLOSE.Items.Add(constant.O_CLOSE_138I(i))
            Next
            cmbO_CLOSE.Text = ""
            ArrayOsnClosePS = constant.O_CLOSE_138I_DESC
        End If

        ' The client type is read before the branch so both modes have it; in 138-I modification
        ' mode the combo is locked.
        sRezerv = Read_PR_Residents_by_ID(_resident_id)
        If PR_PS_MOD_138I Then 'pr138I
            cmbRezerv.Enabled = False      '-- Код VID SD
        End If

        If _userOperation = Action.Add Then

            ' With no client type on file the user may cancel, which closes the form, or carry on
            ' with nothing selected.
            If sRezerv.Trim.Length = 0 Then
                If MsgBox("Для удобства ввода ПС в справочнике Клиентов банка укажите тип Клиента банка, в соответствии с Инструкцией Банка России № 138-И." + vbNewLine + "Продолжить ввод ПС?", MsgBoxStyle.OkCancel, Text) = MsgBoxResult.Cancel Then
                    Me.Close()
                Else
                    cmbRezerv.SelectedIndex = -1
                End If
            Else
                ' FindStringExact returns -1 when the stored text is not in the list, which also
                ' leaves nothing selected.
                cmbRezerv.SelectedIndex = cmbRezerv.FindStringExact(sRezerv.ToString())
            End If

            FillTabResidentRekvizit()
            tbNAMEB_OFORM.Text = gBankName '----- Наименование банка оформившего ПС

            ' An id of 0 marks an unsaved passport; FILL_TAB_PS_PEREVOD reads transfers with the
            ' same 0.
            _ps_id = 0

            FILL_TAB_PS_PEREVOD()
            chkPerevod.Visible = True
            chkPerevod.Enabled = True

            _dog_id = 0
            _dog_npp = 0

        Else   ''----- _userOperation = Action.Edit

            ' PrReadOnly is set before FillFields and is tested below by the caption, the save
            ' button and the hiding of editing buttons.
            PrReadOnly = True

            cmbVALK_VOZV.Items.Clear()
            cmbNameVALK_VOZV.Items.Clear()
            ' The first currency is preselected only when the read reports success.
            If VK.PSVALWRead(_resident_id, _ps_id, cmbVALK_VOZV, cmbNameVALK_VOZV) = 0 Then cmbVALK_VOZV.SelectedIndex = 0

            cmbF2_R62_G1.Enabled = True
            VK.PSVALWReadForCmb(_resident_id, _ps_id, cmbF2_R62_G1)

            cmbInPartner.Items.Clear()
            cmbInPartner_ID.Items.Clear()
            FillIn_PartnerZaim(cmbInPartner)
            cmbInPartner.SelectedIndex = -1

            FillFields()

            If PR_PS_MOD_138I Then '' - - -- IF for PR_PS_MOD_138I = 1 при выборе ПС об оформлении Кред. договора из кредитной линии 138-И
                '' Наименование банка, оформившего ПС 
                tbNAMEB_OFORM.Text = gBankName
            End If

            BtnPS_MOD.Enabled = True

        End If

        ' A new record gets the add caption. An edit gets the edit caption only when it is not
        ' read-only and the user holds edit rights; otherwise it gets the view caption.
        Me.Text = If(_userOperation = Action.Add,
                        "Добавление Паспорта сделки (кредитный договор) по форме Инструкции № 138-И",
                         If(Not PrReadOnly AndAlso (MDI.IsAccess(MDI.MDIForm.UK, User.Access.Edit)), "Редактирование Паспорта сделки (кредитный договор) по форме Инструкции № 138-И", "Просмотр Паспорта сделки (кредитный договор) по форме Инструкции № 138-И"))

        cmbSave.Text = If(_userOperation = Action.Add, "Добавить", "Сохранить")
        cmbSave.Enabled = (_userOperation = Action.Add AndAlso (MDI.IsAccess(MDI.MDIForm.UK, User.Access.Add))) Or (_userOperation = Action.Edit AndAlso (MDI.IsAccess(MDI.MDIForm.UK, User.Access.Edit)) AndAlso Not PrReadOnly)

        ' The button text follows whether an authorisation date is present. It is usable only
        ' while editing, with edit rights, once a load date has been filled.
        BtnAutor.Text = If(tbD_AUTHORISE.Text.Length > 0, "Отменить авторизацию", "Авторизовать")
        BtnAutor.Enabled = (_userOperation = Action.Edit) AndAlso (MDI.IsAccess(MDI.MDIForm.UK, User.Access.Edit)) AndAlso (tbD_LOAD.Text.Length > 0)

        If _userOperation = Action.Add Then btnTransh.Enabled = False   '' Кнопка "Потраншевое предоставление"
        ' In add mode no passport row exists yet, so tabs and panels that depend on it are
        ' disabled.
        If _userOperation = Action.Add Then

            PnlPerevod.Enabled = False

            BtnPS_MOD.Enabled = False

            PnlZadol.Enabled = False

            TabGRAF_VOZVRAT.Enabled = False
            TabZAIM.Enabled = False

            cmbF2_R62_G1.Enabled = False

        ElseIf PrReadOnly Or Not MDI.IsAccess(MDI.MDIForm.UK, User.Access.Edit) Then

            ' A read-only record, or a user without edit rights, gets every add, edit, delete and
            ' move button hidden.
            cmbSave.Visible = False
            BtnAutor.Visible = False
            BtnRekvFromSprav.Visible = False

            btnAddDogovor.Visible = False
            btnEditDogovor.Visible = False
            BtnClrDogovor.Visible = False
            btnFindDogovor.Visible = False

            btnAddPerevod.Visible = False
            btnEditPerevod.Visible = False
            btnDelPerevod.Visible = False
            btnUpPerevod.Visible = False
            btnDownPerevod.Visible = False

            btnAddZadol.Visible = False
            btnEditZadol.Visible = False
            btnDelZadol.Visible = False

            btnAddVozv.Visible = False
            btnEditVozv.Visible = False
            btnDelVozv.Visible = False

            btnAddZaim.Visible = False
            btnEditZaim.Visible = False
            btnDelZaim.Visible = False

            btnAddOplataVBK.Visible = False
            btnEditOplataVBK.Visible = False
            btnDeleteOplataVBK.Visible = False

            btnAddSprConfirmVBK.Visible = False
            btnEditSprConfirmVBK.Visible = False
            btnDeleteSprConfirmVBK.Visible = False

        End If

        ' Make labels in the form bold
        Common.SetLabelsBold(Me)

    End Sub

    ''' <summary>
    ''' Builds two transfer rows for a new passport: one with the base date as the transfer date and
    ''' one with DBNull. Only the dateless row goes into the grid at position 0; both stay in fields
    ''' for later use. Trim is applied to the registration number here, unlike in Load.
    ''' </summary>
    Private Sub FILL_TAB_PS_PEREVOD()
        READ_PS_PEREVOD(0)
        mtbREGNB1.Text = gBankRegNumber.Trim.Substring(0, 4)
        tbREGNB2.Text = gBankRegNumber.Trim.Substring(5, 4)

        Dim row As New Dictionary(Of String, Object)

        row.Add("PEREVOD_ID", 1)
        row.Add("PR_PS", "*")
        row.Add("REGNB", gBankRegNumber)
        row.Add("D_OFORM_PEREVOD", DBNull.Value)
        row.Add("D_CLOSE", DBNull.Value)
        row.Add("O_CLOSE", DBNull.Value)

        RowWithD_PEREVOD.Add("PEREVOD_ID", 1)
        RowWithD_PEREVOD.Add("PR_PS", "*")
        RowWithD_PEREVOD.Add("REGNB", gBankRegNumber)
        RowWithD_PEREVOD.Add("D_OFORM_PEREVOD", gBaseDate)
        RowWithD_PEREVOD.Add("D_CLOSE", DBNull.Value)
        RowWithD_PEREVOD.Add("O_CLOSE", DBNull.Value)

        RowWithoutD_PEREVOD = row

        GridPerevod.InsertRow(row, 0)

    End Sub

    ''' <summary>
    ''' Readers run in order: the passport, then the contract and a snapshot of its values, then
    ''' transfers, authorised persons, debt, repayment schedule and loans.
    ''' </summary>
    Private Sub FillFields()

        Read_PS()
        Read_DOGOVOR(True)
        SaveValueFieldsDogovor()  'Сохраняем значения полей договора из таблицы FOND_DOGOVOR для проверки в "Контроли при нажатии кнопки "Добавить""
        READ_PS_PEREVOD(_ps_id)
        Read_UpolnomB()
        Read_UpolnomR()
        Read_ZADOL()
        Read_GRAF_VOZVR()
        Read_ZAIM()
    End Sub

    ''' <summary>
    ''' Passes the bank, resident and passport ids to PS_ZADOL_138 and binds the result to
    ''' gridZadolCalc. On failure an error message appears and the grid is left unchanged.
    ''' </summary>
    Private Sub Zadol()
        Me.Cursor = Cursors.WaitCursor
        Dim dtZADOL As New DataTable
        Try
            Dim adapter As New SqlDataAdapter(
         "EXECUTE PS_ZADOL_138  @BANK_ID     = @BANK_ID" +
                              ", @RESIDENT_ID = @RESIDENT_ID" +
                              ", @PS_ID       = @PS_ID", gConString)
            adapter.SelectCommand.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
            adapter.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
            adapter.SelectCommand.Parameters.AddWithValue("@PS_ID", _ps_id)

            ' gCommandTimeout is converted with CInt, so it must hold a value that fits an
            ' integer.
            adapter.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            adapter.Fill(dtZADOL)
            gridZadolCalc.UpdateDataSource(dtZADOL)

        Catch ex As Exception
            Me.Cursor = Cursors.Default

            Common.MsgError("Ошибка при выполнении процедуры PS_ZADOL_138." + vbNewLine +
                                ex.Message.ToString, Text)
        Finally
            ' Fill opens and closes a closed connection itself; the explicit Close and cursor
            ' reset run whether or not the call failed.
            gConString.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
